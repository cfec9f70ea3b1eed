Imports System.IO
Imports SellaTix.mdlAllgemein
Imports SellaTix.mdlFBDatenbank

''' <summary>Import screen: pictures, documents, bill of material and accessories of a configured supplier.</summary>
Public Class ImportMedienTests

    ''' <summary>
    ''' The fields are Shared because xUnit builds a new instance for every test. The supplier, its
    ''' short code and its folder are therefore created once and reused; ID 0 and Kuerzel Nothing
    ''' mean "not yet created".
    ''' </summary>
    Private Shared ID As Integer
    Private Shared Kuerzel As String
    Private Shared Ordner As String

    ''' <summary>
    ''' Supplier MEDIEN with its database open, ARTNR mapped, ERP articles &lt;K&gt;-4711 and &lt;K&gt;-4712
    ''' and a folder for its files.
    ''' </summary>
    Private Sub Lieferant_Bereit()
        Angemeldet()
        If ID = 0 Then ID = Lieferant_Anlegen("MEDIEN")
        ' The supplier's table is opened on every call, not only on the first setup.
        Assert.True(mdlSellaTix.FBLieferantTabelleOeffnen(ID))
        If Kuerzel Is Nothing Then
            ' The trimmed short code prefixes every ERP article number, e.g. <K>-4711.
            Kuerzel = Abfragen("Select Kuerzel from Lieferanten where ID=@W0", Nothing, ID).Trim
            ' This maps the ERP field ARTNR to the BESTNR column. That is why the picture and
            ' document lists below use BESTNR as their key column.
            Abfragen("Insert into Feldzuweisungen (Feldname, Zieltabelle, Feldzuweisung, Feldtyp, Unterschied, Inaktiv) values (@W0, @W1, @W2, @W3, @W4, @W5)", FB_CON_LieferantTabelle, "ARTNR", "ARTIKEL", "BESTNR", "STRING", "TRUE", "FALSE")
            For Each Nr In {"4711", "4712"}
                BPArtikel.Append()
                ' Both articles get the unit Stk, which the accessory test later expects on the
                ' accessory link.
                BPARTIKEL_ARTNR.AsString = Kuerzel & "-" & Nr
                BPArtikel.Fields("Einh").Text = "Stk"
                BPArtikel.Post()
            Next
            Ordner = Path.Combine(CommonAppDataFolder, "Medien")
            Directory.CreateDirectory(Ordner)
        End If
    End Sub

    Private Sub Setzen(Name As String, Wert As Object)
        ' Boolean values are stored as BOOLEAN parameters and everything else as STRING. So
        ' Setzen("X", True) and Setzen("X", "csv") write different kinds of value.
        Dim Typ = If(TypeOf Wert Is Boolean, FBProgramParameterType.BOOLEAN, FBProgramParameterType.STRING)
        ' The parameters go into LIEFPARAMETER through the supplier's own connection, not the main
        ' database.
        FBSetProgrammParameter(Name, Typ, Wert, "LIEFPARAMETER", FB_CON_LieferantTabelle)
    End Sub

    ''' <summary>Writes the list file of a job (csv, ';', header) and points the supplier's parameters at it.</summary>
    Private Sub Liste(Tabelle As String, ParamArray Zeilen As String())
        ' The file name is the lower-cased job name: BILDER gives bilder.csv in Ordner.
        Dim Datei = Path.Combine(Ordner, Tabelle.ToLower & ".csv")
        File.WriteAllLines(Datei, Zeilen)
        ' Every parameter name is built from one prefix: for BILDER this gives LOKALDATEIBILDER,
        ' LOKALDATEIBILDERTYP, LOKALDATEIBILDERTRENNER, LOKALDATEIBILDERHASHEADER and
        ' LOKALDATEIBILDERQUOTE.
        Setzen("LOKALDATEI" & Tabelle, Datei)
        Setzen("LOKALDATEI" & Tabelle & "TYP", "csv")
        Setzen("LOKALDATEI" & Tabelle & "TRENNER", ";")
        Setzen("LOKALDATEI" & Tabelle & "HASHEADER", True)
        ' The literal """" is a single double-quote character, used as the quote sign of the list.
        Setzen("LOKALDATEI" & Tabelle & "QUOTE", """")
    End Sub

    ''' <summary>Opens the import screen, ticks the boxes and presses "Import starten" behind a licence.</summary>
    Private Function Importieren(ParamArray Haken As String()) As FrmLieferantImport
        ' These settings put a full licence in place, turn off demo mode and clear the start
        ' parameters, so the import is neither refused nor limited.
        Lizenz = True
        SelvolioLizenz.IST_Demoversion = False
        Programmstartparameter = Nothing
        AktuellerLieferantKuerzel = Kuerzel
        AktuellerLieferantID = ID
        Dim Maske As New FrmLieferantImport
        AnzeigeFormular = Maske
        Maske.Show()
        ' The start countdown is stopped so the import runs only through the explicit click
        ' handler call below.
        Maske.TimerStartImport.Stop()
        For Each Name In Haken
            ' CType throws if the named control is not a CheckBox, and Find(...)(0) throws if no
            ' control has the name.
            CType(Maske.Controls.Find(Name, True)(0), CheckBox).Checked = True
        Next
        ' The handler is called by its name, with the form as sender, instead of clicking the
        ' button.
        Aufrufen(Maske, "CmdStartImport_Click", Maske, EventArgs.Empty)
        Return Maske
    End Function

    Private Function Zeilen(Maske As FrmLieferantImport) As String
        ' The second cell of each status row is joined with |. CStr turns an empty cell (Nothing)
        ' into "".
        Return String.Join("|", Maske.DGVStatus.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(1).Value)))
    End Function

    Private Function Artikel(Nr As String) As BpNT.AutoDataSet
        BPArtikel.Indices("Nr").Select()
        BPArtikel.SetKey()
        BPARTIKEL_ARTNR.AsString = Kuerzel & "-" & Nr
        ' The test fails right here if no ERP article has that number.
        Assert.True(BPArtikel.GotoKey())
        Return BPArtikel
    End Function

    <Fact>
    Public Sub Bilder_werden_beim_Artikel_verknuepft()
        Lieferant_Bereit()
        Directory.CreateDirectory(Path.Combine(Ordner, "bilder"))
        Dim Bild = Path.Combine(Ordner, "bilder", "4711.jpg")
        File.WriteAllBytes(Bild, {1, 2, 3})
        Liste("BILDER", "BESTNR", "4711")
        Setzen("IMPORTBILDER", True)
        Setzen("LokaldateiBilderArtNr", "BESTNR")
        ' LokalBild1 is a formula: the quoted folder path, then BESTNR, then ".jpg". For row 4711
        ' it yields Ordner/bilder/4711.jpg, which the next assert expects in the article's Bild
        ' field.
        Setzen("LokalBild1", """" & Ordner & "/bilder/"" + BESTNR + "".jpg""")
        Dim Maske = Importieren("chkBilder")
        Assert.Contains("Alle Bilder wurden eingelesen.", Zeilen(Maske))
        Assert.Equal(Bild, Artikel("4711").Fields("Bild").Text)
        Maske.Close()
    End Sub

    <Fact>
    Public Sub Dokumente_werden_einmal_beim_Artikel_angelegt()
        Lieferant_Bereit()
        Directory.CreateDirectory(Path.Combine(Ordner, "dok"))
        Dim Dok = Path.Combine(Ordner, "dok", "4711.pdf")
        File.WriteAllBytes(Dok, {1, 2, 3})
        Liste("DOKUMENTE", "BESTNR", "4711")
        Setzen("IMPORTDOKUMENTE", True)
        Setzen("LokaldateiDokumenteArtNr", "BESTNR")
        Setzen("LokalDok1", """" & Ordner & "/dok/"" + BESTNR + "".pdf""")
        ' The import runs twice to show that a second run adds no second document; after each run
        ' the DOKUMENTE table in FBDataset must be empty.
        For Lauf = 1 To 2
            Dim Maske = Importieren("chkDokumente")
            Assert.Contains("Alle Dokumente eingelesen.", Zeilen(Maske))
            Assert.Equal(0, FBDataset.Tables("DOKUMENTE").Rows.Count)
            Maske.Close()
        Next
        BPDokumente.Indices("Nr").Select()
        BPDokumente.SetKey()
        BPDokumente_Nr.AsString = Kuerzel & "-4711"
        Assert.True(BPDokumente.GotoKey())
        Assert.Equal(Dok, BPDokumente.Fields("DateiName").Text)
        ' Na receives the BESTNR of the list row, and DBBkzBez the text Artikel.
        Assert.Equal("4711", BPDokumente.Fields("Na").Text)
        Assert.Equal("Artikel", BPDokumente_DBBkzBez.Text)
        BPDokumente.Next()
        ' After Next, the cursor must be at the end or on another article, so 4711 has exactly one
        ' document.
        Assert.True(BPDokumente.Eof OrElse BPDokumente_Nr.Text <> Kuerzel & "-4711")
    End Sub

    <Fact>
    Public Sub Zubehoer_wird_dem_Hauptartikel_zugeordnet()
        Lieferant_Bereit()
        ' In the row 4711;4712, HAUPT names the main article 4711 and ZUB the accessory 4712.
        Liste("ZUBEHOER", "HAUPT;ZUB", "4711;4712")
        Setzen("IMPORTZUBEHOER", True)
        Setzen("IMPORTSTUECKLISTEN", True)
        Setzen("LokaldateiZubehoerHartnr", "HAUPT")
        Setzen("LokaldateiZubehoerArtnr", "ZUB")
        ' The group formula is a quoted literal, so every link gets the group name Montage.
        Setzen("ZubehoerGrpBez", """Montage""")
        Dim Maske = Importieren("chkStueckliste", "chkZubehoer")
        Assert.Contains("Alle Stücklisten eingelesen.", Zeilen(Maske))
        Assert.Contains("Zubehör komplett eingelesen.", Zeilen(Maske))
        Assert.Equal(0, FBDataset.Tables("ZUBEHOER").Rows.Count)
        Maske.Close()
        ' Importing the accessory must set ZusaetzeKz on the main article.
        Assert.True(CBool(Artikel("4711").Fields("ZusaetzeKz").Value))
        BPArtikelZusaetze.SetKey()
        ' The link is expected under the accessory's number in ARTNR, with the main article in
        ' ZARTNR.
        BPArtikelZusaetze_ARTNR.AsString = Kuerzel & "-4712"
        BPArtikelZusaetze_ZARTNR.AsString = Kuerzel & "-4711"
        Assert.True(BPArtikelZusaetze.GotoKey())
        Assert.Equal(1.0, CDbl(BPArtikelZusaetze_MGE.Value))
        Assert.Equal("Stk", BPArtikelZusaetze_EINH.Text)
        Assert.Equal("Montage", BPArtikelZusaetze.Fields("GrpBez").Text)
    End Sub

    <Fact>
    Public Sub Zubehoer_ohne_Hauptartikelverweis_bricht_mit_Meldung_ab()
        Lieferant_Bereit()
        Setzen("IMPORTZUBEHOER", True)
        ' No list file is written here. The empty main-article column alone must stop the run with
        ' a message and an Abbruch status row, and without a FERTIG row.
        Setzen("LokaldateiZubehoerHartnr", "")
        Meldungen.Clear()
        Dim Maske = Importieren("chkZubehoer")
        Assert.True(Gemeldet("Feld für Hauptartikelnummerverweis ist leer"))
        Assert.Contains("Abbruch", Zeilen(Maske))
        Assert.DoesNotContain("FERTIG", Zeilen(Maske))
        Maske.Close()
    End Sub

End Class
