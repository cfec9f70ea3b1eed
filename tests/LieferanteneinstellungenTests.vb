Imports System.IO
Imports SellaTix.mdlAllgemein
Imports SellaTix.mdlFBDatenbank

''' <summary>
''' Each test creates its own supplier, opens that supplier's settings window, drives one page
''' through its controls, and then checks what the page shows or what was stored in the supplier
''' database.
''' </summary>
Public Class LieferanteneinstellungenTests

    ''' <summary>Opens Einstellungen ▸ Lieferanten ▸ ‹supplier› as the main window's menu does.</summary>
    Private Function Einstellungen(Name As String) As FrmEinstLieferanten
        Angemeldet()
        Dim ID = Lieferant_Anlegen(Name)
        ' The Kuerzel is read back because the menu handler expects the item's Name in the form
        ' "ID,Kuerzel".
        Dim Kuerzel = Abfragen("Select Kuerzel from Lieferanten where ID=@W0", Nothing, ID)
        ' A new menu item is built whose Name joins ID and Kuerzel with a comma, for example
        ' "7,QU". This is the same shape as the supplier items the main window's menus carry, so
        ' the handler takes the same path as a user's menu click.
        Aufrufen(SellaTix.My.MyProject.Forms.FrmHauptform, "LieferantEinstellungen_Click", New ToolStripMenuItem With {.Name = ID & "," & Kuerzel}, EventArgs.Empty)
        ' The handler leaves the window it opened in AnzeigeFormular. The cast throws
        ' InvalidCastException if that is some other form.
        Return CType(AnzeigeFormular, FrmEinstLieferanten)
    End Function

    ''' <summary>
    ''' Typ defaults to STRING, so flags such as STAMMLAGERNICHTANLEGEN must pass BOOLEAN. Reads go
    ''' to the LIEFPARAMETER table over the supplier database connection.
    ''' </summary>
    Private Function Parameter(Name As String, Optional Typ As FBProgramParameterType = FBProgramParameterType.STRING) As Object
        Return FBGetProgrammParameter(Name, Typ, "LIEFPARAMETER", FB_CON_LieferantTabelle)
    End Function

    ''' <summary>A UTF-8 price list (Artikelnummer;Bezeichnung) in the test's data folder.</summary>
    Private Function Preisliste() As String
        ' Every call rewrites the same preise.csv in CommonAppDataFolder, so all pages in a test
        ' read identical content.
        Dim Datei = Path.Combine(CommonAppDataFolder, "preise.csv")
        ' File.WriteAllLines writes UTF-8 without a byte order mark. Pages that read this file
        ' must choose UTF8 to keep "Größe" intact. The header plus two data lines later give a
        ' LIEFERANT table of two rows.
        File.WriteAllLines(Datei, {"Artikelnummer;Bezeichnung", "4711;Größe M4", "4712;Mutter"})
        Return Datei
    End Function

    ''' <summary>The Feldliste page with the field list refreshed from the ERP (answer Yes).</summary>
    Private Function Feldliste(f As FrmEinstLieferanten) As FrmEinstLiefFelder
        f.cmdFeldliste.PerformClick()
        ' Clicking the Feldliste button makes the page the current Einstform, which is why it can
        ' be read right after.
        Dim s = CType(Einstform, FrmEinstLiefFelder)
        ' Antwort is set to Yes only around the refresh click and put back to OK at once, so later
        ' prompts in the same test are not also answered Yes.
        Antwort = DialogResult.Yes
        s.cmdFeldlisteAktualisieren.PerformClick()
        Antwort = DialogResult.OK
        Return s
    End Function

    ''' <summary>Enters the price list on the Feldliste page and opens its preview.</summary>
    Private Sub Vorschau_oeffnen(s As FrmEinstLiefFelder)
        ' Path, type, separator ";", header flag and UTF8 all match the file that Preisliste
        ' writes. The preview click comes last so it reads these settings.
        s.txtLokaldateiFelder.Text = Preisliste()
        s.ComboLokaldateiFelderTyp.Text = "csv"
        s.txtLOKALDATEIFelderTRENNER.Text = ";"
        s.chkLokaldateiFelderHasHeader.Checked = True
        s.ComboLOKALDATEIFelderCode.Text = "UTF8"
        s.cmdPreislisteVorschau.PerformClick()
        ' Callers read FBDataset and lblVorschau right after this returns, so the 200 wait follows
        ' the preview click.
        Warten(200)
    End Sub

    ''' <summary>Clicks the grid row of this field (ARTIKEL table) as the user does.</summary>
    Private Sub Zeile_waehlen(s As FrmEinstLiefFelder, Feldname As String)
        ' Rows are matched on both the field name (column 0) and the target table (column 2).
        ' Feldzuweisungen keys a field by Feldname and Zieltabelle, so one name can occur for
        ' several tables. First throws if no row matches.
        Dim z = Enumerable.Range(0, s.DGVFelder.Rows.Count).Select(Function(i) s.DGVFelder.Rows(i)).First(Function(r) r.Cells(0).Text = Feldname AndAlso r.Cells(2).Text = "ARTIKEL")
        ' A user's click both moves the current row and raises CellClick, so the test does both:
        ' it sets CurrentRow, then calls the handler with cell 0 of that row.
        s.DGVFelder.CurrentRow = z
        Aufrufen(s, "DgvFelder_CellClick", s.DGVFelder, New PureComponents.EntrySet.Lists.LightGrid.CellClickEventArgs(z.Cells(0)))
    End Sub

    <Fact>
    Public Sub Allgemein_speichert_und_sucht_Adresse()
        Dim f = Einstellungen("ALLGEMEIN")
        Dim s = CType(Einstform, FrmEinstLiefAllgemein)
        ' The address preview follows each text change without any button: an unknown number shows
        ' the not-found label, and 70001 resolves to the test supplier's name.
        s.txtBPAdrNR.Text = "99999"
        Assert.Equal("<ADRESSE NICHT GEFUNDEN>", s.lblBPAdrNR_Vorschau.Text)
        s.txtBPAdrNR.Text = "70001"
        Assert.Equal("MUSTERLIEFERANT", s.lblBPAdrNR_Vorschau.Text)
        ' Nothing is checked until the switch to the Download page below, after which the three
        ' values are read from LIEFPARAMETER. The page switch is the step that stores the values.
        s.RadStdLieferantBillig.PerformClick()
        s.chkStammlagerNichtAnlegen.Checked = True
        f.cmdDownload.PerformClick()
        Assert.Equal("70001", Parameter("BPADRNR"))
        Assert.Equal("BILLIG", Parameter("STDLIEFERANT"))
        Assert.True(Parameter("STAMMLAGERNICHTANLEGEN", FBProgramParameterType.BOOLEAN))
        ' Reopening the Allgemein page must show the BILLIG option loaded back from the stored
        ' value.
        f.cmdAllgemein.PerformClick()
        Assert.True(CType(Einstform, FrmEinstLiefAllgemein).RadStdLieferantBillig.Checked)
        f.Close()
    End Sub

    <Fact>
    Public Sub Download_laedt_zwei_Preislisten_vom_HTTP_Server()
        Dim f = Einstellungen("LADEN")
        Dim Ordner = Path.Combine(CommonAppDataFolder, "preise") ' a plain folder, typed without a trailing separator
        Directory.CreateDirectory(Ordner)
        ' The listener gets a free port of its own, so its prefix cannot clash with another
        ' listener.
        Dim Port = Freier_Port()
        Dim Server As New Net.HttpListener
        Server.Prefixes.Add("http://127.0.0.1:" & Port & "/")
        Server.Start()
        ' The server task answers exactly two requests. Each body ends with the requested path, so
        ' "/preise.csv" yields "Artikelnummer;Preis", a line break, and "4711;0,12/preise.csv".
        ' The saved file then shows which URL it came from.
        Threading.Tasks.Task.Run(Sub()
                                     For i = 1 To 2
                                         Dim c = Server.GetContext()
                                         Dim b = Text.Encoding.UTF8.GetBytes("Artikelnummer;Preis" & vbCrLf & "4711;0,12" & c.Request.Url.AbsolutePath)
                                         c.Response.OutputStream.Write(b, 0, b.Length)
                                         c.Response.Close()
                                     Next
                                 End Sub)
        f.cmdDownload.PerformClick()
        Dim d = CType(Einstform, FrmEinstLiefDownload)
        ' The box is cleared before typing. The two "name;url" entries are separated by vbCr, and
        ' each download is saved under its name in the local folder.
        d.txtWebDownloadPreisliste.Text = ""
        Tippen(d.txtWebDownloadPreisliste, "p.csv;http://127.0.0.1:" & Port & "/preise.csv" & vbCr & "z.csv;http://127.0.0.1:" & Port & "/zubehoer.csv")
        d.txtLokalordnerPreise.Text = Ordner
        Meldungen.Clear()
        Aufrufen(d, "CmdPreislisteDownload_Click", d.cmdPreislisteDownload, EventArgs.Empty)
        ' Stop follows the handler's return. If fewer than two requests arrived, it also ends the
        ' server task waiting in GetContext.
        Server.Stop()
        ' On failure, the joined Meldungen become the assertion message, showing what was reported
        ' instead.
        Assert.True(Gemeldet("2 Dateien erfolgreich geladen."), String.Join(" | ", Meldungen))
        Assert.EndsWith("/preise.csv", File.ReadAllText(Path.Combine(Ordner, "p.csv")))
        Assert.EndsWith("/zubehoer.csv", File.ReadAllText(Path.Combine(Ordner, "z.csv")))
        ' The folder was typed without a trailing separator, but it is stored with one: "…\preise"
        ' becomes "…\preise\".
        Assert.Equal(Ordner & Path.DirectorySeparatorChar, Parameter("LOKALORDNERPREISE"))
        f.Close()
    End Sub

    <Fact>
    Public Sub Feldliste_aktualisieren_Vorschau_und_Formel()
        Dim f = Einstellungen("FELDER")
        Dim s = Feldliste(f)
        ' After the refresh, BEZ1 for ARTIKEL exists exactly once and is visible (invisible = 0).
        Assert.Equal("1", Abfragen("Select count(*) from Feldzuweisungen where Feldname=@W0 and Zieltabelle=@W1 and invisible=@W2", FB_CON_LieferantTabelle, "BEZ1", "ARTIKEL", 0))
        ' The ERP's description keeps its umlaut in the supplier's database (needs the C library's German locale).
        Assert.Equal("GEÄNDERT VON", Abfragen("Select Feldbeschreibung from Feldzuweisungen where Feldname=@W0 and Zieltabelle=@W1", FB_CON_LieferantTabelle, "AENDBZR", "ARTIKEL"))
        Assert.True(s.DGVFelder.Rows.Count > 40)
        ' Mandatory fields are marked when the supplier settings open.
        f.Close()
        ' The second opening starts from the stored field list, without a refresh.
        f = Einstellungen("FELDER")
        f.cmdFeldliste.PerformClick()
        s = CType(Einstform, FrmEinstLiefFelder)
        Vorschau_oeffnen(s)
        ' The header plus two data lines of Preisliste give exactly two rows in the LIEFERANT
        ' table.
        Assert.Equal(2, FBDataset.Tables("LIEFERANT").Rows.Count)
        Zeile_waehlen(s, "BEZ1")
        ' Worked example: "WT-" + "4711" + Left$("Größe M4", 3) gives "WT-4711Grö". The umlaut
        ' survives only because the preview read the file as UTF8.
        s.txtFeldzuweisung.Text = """WT-"" + Artikelnummer + Left$(Bezeichnung, 3)"
        Assert.Equal("WT-4711Grö", s.lblVorschau.Text)
        ' The formula's fields are stored without its functions and texts.
        Assert.Equal("Artikelnummer;Bezeichnung", Abfragen("Select UsedIdentifiers from Feldzuweisungen where Feldname=@W0 and Zieltabelle=@W1", FB_CON_LieferantTabelle, "BEZ1", "ARTIKEL"))
        ' Price-list columns are variables under their own names, without a table prefix.
        s.txtFeldzuweisung.Text = "LIEFERANT.Artikelnummer"
        ' "LIEFERANT.Artikelnummer" names no variable, so the preview reports an error instead of
        ' a value.
        Assert.StartsWith("FEHLER:", s.lblVorschau.Text)
        ' The BEZ1 formula is cleared before leaving the row. ARTNR is then selected with no
        ' formula, which yields the mandatory-field error.
        s.txtFeldzuweisung.Text = ""
        Zeile_waehlen(s, "ARTNR")
        Assert.StartsWith("FEHLER: Pflichtfeld nicht gefüllt", s.lblVorschau.Text)
        ' Four copies of Bezeichnung give a value longer than ARTNR accepts, which the preview
        ' flags as too long.
        s.txtFeldzuweisung.Text = "Bezeichnung + Bezeichnung + Bezeichnung + Bezeichnung"
        Assert.Contains("FELD ZU LANG", s.lblVorschau.Text)
        s.txtFeldzuweisung.Text = "Artikelnummer"
        ' Switching to the Wartung page stores the page's state. The ARTNR formula is then found
        ' under ARTIKELLIEFERANTEN, and the encoding chosen in Vorschau_oeffnen is kept as a
        ' parameter.
        f.cmdWartung.PerformClick()
        Assert.Equal("Artikelnummer", Abfragen("Select Feldzuweisung from Feldzuweisungen where Feldname=@W0 and Zieltabelle=@W1", FB_CON_LieferantTabelle, "ARTNR", "ARTIKELLIEFERANTEN"))
        Assert.Equal("UTF8", Parameter("LOKALDATEIFELDERCODE"))
        f.Close()
    End Sub

    <Fact>
    Public Sub Feldliste_Werkzeuge()
        Dim f = Einstellungen("WERKZEUGE")
        Dim s = Feldliste(f)
        Zeile_waehlen(s, "BEZ2")
        ' The unfinished "Left$(" is left on BEZ2 when the next row is selected. The error check
        ' later reports exactly this field.
        s.txtFeldzuweisung.Text = "Left$("
        Zeile_waehlen(s, "ARTIKELART")
        ' For ARTIKELART the magic button fills the formula with "0".
        s.cmdMagicButton.PerformClick()
        Assert.Equal("0", s.txtFeldzuweisung.Text)
        Zeile_waehlen(s, "WAEHR")
        ' Double-clicking the default label copies the default value into the formula as a quoted
        ' literal, here 'EUR'.
        Aufrufen(s, "lblVorgabe_DoubleClick", s.lblVorgabe, EventArgs.Empty)
        Assert.Equal("'EUR'", s.txtFeldzuweisung.Text)
        Vorschau_oeffnen(s)
        ' The check runs after the preview is loaded, so formulas are evaluated against the price
        ' list. The message lists BEZ2 alone.
        s.cmdCheckAllForErrors.PerformClick()
        Assert.True(Gemeldet("Folgende Felder enthalten Fehler:" & vbNewLine & "BEZ2" & vbNewLine & vbNewLine))
        Antwort = DialogResult.Yes
        ' Confirmed with Yes, setting fields inactive marks BEZ1 inactive but leaves ARTIKELART,
        ' which now has a formula, active.
        s.cmdinaktivsetzen.PerformClick()
        Antwort = DialogResult.OK
        ' The Inaktiv column comes back as text, so the assertions compare with "True" and
        ' "False".
        Dim Inaktiv = Function(Feld As String) Abfragen("Select Inaktiv from Feldzuweisungen where Feldname=@W0 and Zieltabelle=@W1", FB_CON_LieferantTabelle, Feld, "ARTIKEL")
        Assert.Equal("True", Inaktiv("BEZ1"))
        Assert.Equal("False", Inaktiv("ARTIKELART"))
        f.Close()
    End Sub

    <Fact>
    Public Sub Dokumente_mit_eigener_Codierung_und_Formel()
        Dim f = Einstellungen("DOKUMENTE")
        ' Each entry is split at its first "=" into name and value, so the value keeps everything
        ' after it. These four settings are the Feldliste page's file settings, with ASCII as the
        ' encoding.
        For Each p In {"LOKALDATEIFELDER=" & Preisliste(), "LOKALDATEIFELDERTYP=csv", "LOKALDATEIFELDERTRENNER=;", "LOKALDATEIFELDERCODE=ASCII"}
            FBSetProgrammParameter(p.Split("="c)(0), FBProgramParameterType.STRING, p.Substring(p.IndexOf("=") + 1), "LIEFPARAMETER", FB_CON_LieferantTabelle)
        Next
        ' The header flag is a BOOLEAN, so it is stored by its own call outside the string loop.
        FBSetProgrammParameter("LOKALDATEIFELDERHASHEADER", FBProgramParameterType.BOOLEAN, True, "LIEFPARAMETER", FB_CON_LieferantTabelle)
        f.cmdDokumente.PerformClick()
        Dim s = CType(Einstform, FrmEinstLiefDokumente)
        s.chkImportDokumente.Checked = True
        Antwort = DialogResult.Yes
        ' Answering Yes copies the Feldliste file settings onto the Dokumente page; the ASCII
        ' encoding arriving there shows the copy took place.
        s.cmdDateieinstellungübernehmen.PerformClick()
        Antwort = DialogResult.OK
        Assert.Equal("ASCII", s.ComboLOKALDATEIDokumenteCode.Text)
        ' ASCII would not give "Größe", so the encoding is switched to UTF8 before the preview.
        ' Row 0 is checked to confirm it.
        s.ComboLOKALDATEIDokumenteCode.Text = "UTF8"
        s.cmdDokumenteVorschau.PerformClick()
        Assert.Equal("Größe M4", FBDataset.Tables("LIEFERANT").Rows(0)("Bezeichnung"))
        s.txtWebDok1.Text = """http://x/"" + Artikelnummer + "".pdf"""
        Assert.Equal("http://x/4711.pdf", s.lblVorschau.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub Zubehoer_Vorschau_und_Ausdruck()
        Dim f = Einstellungen("ZUBEHOER")
        f.cmdZubehoer.PerformClick()
        Dim s = CType(Einstform, FrmEinstLiefZubehoer)
        s.chkImportZubehoer.Checked = True
        s.txtLokaldateiZubehoer.Text = Preisliste()
        s.ComboLokaldateiZubehoerTyp.Text = "csv"
        s.txtLOKALDATEIZubehoerTRENNER.Text = ";"
        s.chkLokaldateiZubehoerHasHeader.Checked = True
        s.cmdZubehoerVorschau.PerformClick()
        ' Focusing the group-name box replaces the help label with the instructions for that box.
        Aufrufen(s, "TextboxGotFocus", s.TxtZubehoerGrpBez, EventArgs.Empty)
        Assert.StartsWith("Geben Sie hier an, welche Gruppenbezeichnung", s.LblAnleitung.Text)
        s.TxtZubehoerGrpBez.Text = "Artikelnummer"
        ' The caret is placed at position 0, so the dropped column name is inserted in front with
        ' a "+": "Bezeichnung+Artikelnummer".
        s.TxtZubehoerGrpBez.Select(0, 0)
        Aufrufen(s, "ZubDRAGDROP", s.TxtZubehoerGrpBez, New DragEventArgs(New DataObject(DataFormats.StringFormat, "Bezeichnung"), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
        Assert.Equal("Bezeichnung+Artikelnummer", s.TxtZubehoerGrpBez.Text)
        ' The preview uses the first row: "Gruppe " + "4711".
        s.TxtZubehoerGrpBez.Text = """Gruppe "" + Artikelnummer"
        Assert.Equal("Gruppe 4711", s.lblVorschau.Text)
        ' Switching to the Wartung page stores the formula exactly as typed, quotes included.
        f.cmdWartung.PerformClick()
        Assert.Equal("""Gruppe "" + Artikelnummer", Parameter("ZUBEHOERGRPBEZ"))
        f.Close()
    End Sub

    <Fact>
    Public Sub Bilder_Vorschau_und_Ausdruck()
        Dim f = Einstellungen("BILDER")
        f.cmdBilder.PerformClick()
        Dim s = CType(Einstform, FrmEinstLiefBilder)
        s.chkImportBilder.Checked = True
        s.txtLokaldateiBilder.Text = Preisliste()
        s.ComboLokaldateiBilderTyp.Text = "csv"
        s.txtLokaldateiBilderTrenner.Text = ";"
        s.chkLokaldateiBilderHasHeader.Checked = True
        s.ComboLokaldateiBilderCode.Text = "UTF8"
        s.cmdBilderVorschau.PerformClick()
        ' The article-number source is set to the Bezeichnung column. The preview shows row 0's
        ' value, which keeps its umlaut because UTF8 was chosen.
        s.txtLokaldateiBilderArtNr.Text = "Bezeichnung"
        Assert.Equal("Größe M4", s.lblVorschau.Text)
        f.Close()
    End Sub

End Class
