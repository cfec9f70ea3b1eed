Imports System.IO
Imports SellaTix.mdlAllgemein
Imports SellaTix.mdlFBDatenbank

''' <summary>Einstellungen ▸ Programmeinstellungen (FrmEinstAllgemein) and its pages.</summary>
Public Class ProgrammeinstellungenTests

    ''' <summary>The suppliers page with the grid row of this supplier selected.</summary>
    Private Function Lieferantenseite(ID As Integer) As FrmEinstAllgLief
        ' The suppliers page is opened on its own, outside the settings window.
        Dim Seite As New FrmEinstAllgLief
        Seite.Show()
        ' Setting CurrentCell to the name cell of the row whose first cell equals the ID selects
        ' that supplier. The page then fills txtID, which is checked before the page is used.
        Seite.DGVLieferanten.CurrentCell = Seite.DGVLieferanten.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value) = ID.ToString).Cells("LIEFERANTNAME")
        Assert.Equal(ID.ToString, Seite.txtID.Text)
        Return Seite
    End Function

    Private Function Vorhanden(Tabelle As String, Index As String, Feld As String, Wert As Object) As Boolean
        ' A fresh dataset is made on each call, so the key search never moves the datasets held by
        ' the tests. GotoKey is true when a record with that value exists under the given index.
        Dim ds = mdlBPNext.BPapp.DataSetInfos(Tabelle).CreateDataSet()
        ds.Indices(Index).Select()
        ds.SetKey()
        ds.Fields(Feld).Value = Wert
        Return ds.GotoKey()
    End Function

    ''' <summary>
    ''' Clicks the start button once more at the worker's first progress report, while it still runs,
    ''' and gives what that click threw.
    ''' </summary>
    Private Function Zweiter_Klick(Seite As Form, Worker As ComponentModel.BackgroundWorker, Klick As String) As Func(Of Exception)
        ' Fehler starts as a non-null exception. If the worker never reports progress, the
        ' returned function yields it and Assert.Null fails.
        Dim Fehler As Exception = New Exception("Kein Fortschritt gemeldet.")
        Dim Geklickt = False
        AddHandler Worker.ProgressChanged, Sub()
                                               ' Geklickt lets only the first progress report click
                                               ' again; later reports return at once.
                                               If Geklickt Then Exit Sub
                                               Geklickt = True
                                               Fehler = Nothing
                                               Try
                                                   ' Whatever the repeated click handler throws is
                                                   ' captured into Fehler instead of escaping from the
                                                   ' ProgressChanged event.
                                                   Aufrufen(Seite, Klick, Seite, EventArgs.Empty)
                                               Catch ex As Exception
                                                   Fehler = ex
                                               End Try
                                           End Sub
        ' A function is returned rather than the value, because Fehler is set only later, while
        ' the worker runs.
        Return Function() Fehler
    End Function

    ''' <summary>Answers one SMTP session on the listener and gives what the client sent.</summary>
    Private Function Smtp_Sitzung(Listener As Net.Sockets.TcpListener) As String
        Dim Text As New Text.StringBuilder
        ' The session greets with 220, answers each command with 250, answers DATA with 354, and
        ' stays silent on message lines until the closing ".". Every line before QUIT is recorded.
        Using Client = Listener.AcceptTcpClient(), Strom = Client.GetStream(), Leser As New StreamReader(Strom), Schreiber As New StreamWriter(Strom) With {.AutoFlush = True, .NewLine = vbCrLf}
            Schreiber.WriteLine("220 localhost")
            Dim Daten = False
            Dim Zeile = Leser.ReadLine()
            ' ReadLine gives Nothing when the client closes the connection, which also ends the
            ' session.
            Do Until Zeile Is Nothing OrElse Zeile.StartsWith("QUIT")
                Text.AppendLine(Zeile)
                ' Trace: on "DATA" the reply is 354 and Daten becomes true. Message lines get no
                ' reply. On "." the reply is 250, and Daten turns false again.
                If Not Daten Or Zeile = "." Then Schreiber.WriteLine(If(Zeile.StartsWith("DATA"), "354 weiter", "250 OK"))
                Daten = Zeile.StartsWith("DATA") Or (Daten And Zeile <> ".")
                Zeile = Leser.ReadLine()
            Loop
            Schreiber.WriteLine("221 bye")
        End Using
        Return Text.ToString
    End Function

    <Fact>
    Public Sub Programmeinstellungen_zeigen_jede_Seite()
        Angemeldet()
        ' The demo flag is set so the window shows lblDEMO.
        SelvolioLizenz.IST_Demoversion = True
        Dim Hauptform = SellaTix.My.MyProject.Forms.FrmHauptform
        Aufrufen(Hauptform, "ToolStripMenuItem_Programmeinstellungen_Click", Hauptform, EventArgs.Empty)
        Dim f = CType(AnzeigeFormular, FrmEinstAllgemein)
        Assert.True(f.lblDEMO.Visible)
        ' The mail page is the one shown when the window opens.
        Assert.IsType(Of FrmEinstAllgMail)(Einstform)
        Meldungen.Clear()
        ' Each button is paired with the page type it must put into Einstform. The loop clicks
        ' them in turn and checks each page.
        Dim Seiten As (Knopf As Object, Typ As Type)() = {(f.cmdSelvoLio, GetType(FrmEinstAllgSellaTix)), (f.cmdLieferanten, GetType(FrmEinstAllgLief)),
            (f.cmdWartung, GetType(FrmEinstAllgWartung)), (f.CmdCleanup, GetType(FrmEinstAllgCleanup)), (f.cmdBPSpeedtest, GetType(FrmEinstReorgBPSpeedtest)),
            (f.cmdFBDBView, GetType(FrmEinstReorgFBSql)), (f.CMDBPFelder, GetType(FrmEinstAllgBPFelder))}
        For Each Seite In Seiten
            Seite.Knopf.PerformClick()
            Assert.IsType(Seite.Typ, Einstform)
        Next
        ' Reading the ERP's field list must fill the grid with at least one row.
        CType(Einstform, FrmEinstAllgBPFelder).cmdBPFelderEinlesen.PerformClick()
        Assert.NotEqual(0, CType(Einstform, FrmEinstAllgBPFelder).DGVBPFelder.RowCount)
        f.cmdFBDBView.PerformClick()
        Dim Sicht = CType(Einstform, FrmEinstReorgFBSql)
        ' Selecting a table runs a query on it, and the result label ends with the record count
        ' text.
        Sicht.lstTabellen.SelectedItem = "APPPARAMETER"
        Assert.EndsWith(" Datensätze", Sicht.lblErgebnis.Text)
        ' The whole walk through the pages must raise no message at all.
        Assert.Empty(Meldungen)
        f.Close()
        Assert.True(Hauptform.Visible)
        ' A fresh main window for later tests, as after a new sign-in.
        SellaTix.My.MyProject.Forms.FrmHauptform = Nothing
    End Sub

    <Fact>
    Public Sub Mail_testen_prueft_Empfaenger_Port_und_Absender()
        Datenbank_Bereit()
        Dim Seite As New FrmEinstAllgMail
        Seite.Show()
        ' All three fields are emptied, so each click stops at the first missing value, in the
        ' order recipient, port, sender.
        Seite.txtMAILSMTPEMPFAENGER.Text = ""
        Seite.txtMAILSMTPPORT.Text = ""
        Seite.txtMAILSMTPABSENDER.Text = ""
        Meldungen.Clear()
        Aufrufen(Seite, "CmdMailTest_Click", Seite, EventArgs.Empty)
        Assert.True(Gemeldet("Kein Empfänger angegeben."))
        Seite.txtMAILSMTPEMPFAENGER.Text = "admin@example.com"
        Aufrufen(Seite, "CmdMailTest_Click", Seite, EventArgs.Empty)
        Assert.True(Gemeldet("Kein SMTP Port angegeben. Der Standard Port ist 25"))
        Seite.txtMAILSMTPPORT.Text = "25"
        Aufrufen(Seite, "CmdMailTest_Click", Seite, EventArgs.Empty)
        Assert.True(Gemeldet("Kein Absender angegeben."))
        Assert.False(Seite.lblSMTPVerbindungMeldung.Visible)
        Seite.Close()
    End Sub

    <Fact>
    Public Sub Mail_testen_speichert_die_Felder_und_schickt_die_Testmail()
        Datenbank_Bereit()
        ' Port 0 lets the system pick a free port, which is read back from LocalEndpoint for the
        ' page.
        Dim Listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        Listener.Start()
        ' The SMTP session runs on its own task so it can answer the mail the handler sends from
        ' this thread.
        Dim Sitzung = Threading.Tasks.Task.Run(Function() Smtp_Sitzung(Listener))
        Dim Seite As New FrmEinstAllgMail
        Seite.Show()
        Seite.txtMAILSMTPSERVER.Text = "127.0.0.1"
        Seite.txtMAILSMTPPORT.Text = CType(Listener.LocalEndpoint, Net.IPEndPoint).Port.ToString
        ' With no auth user and SSL off, the client holds a plain session that Smtp_Sitzung can
        ' answer.
        Seite.txtMAILSMTPAUTHUSER.Text = ""
        Seite.txtMAILSMTPABSENDER.Text = "sellatix@example.com"
        Seite.txtMAILSMTPEMPFAENGER.Text = "admin@example.com"
        Seite.chkSMTPEnableSSL.Checked = False
        Aufrufen(Seite, "CmdMailTest_Click", Seite, EventArgs.Empty)
        Listener.Stop()
        Assert.Equal("Mail wurde verschickt.", Seite.lblSMTPVerbindungMeldung.Text)
        ' The wait is bounded at 5000 ms, so a stuck session fails the test instead of hanging it.
        Assert.True(Sitzung.Wait(5000))
        Assert.Contains("RCPT TO:<admin@example.com>", Sitzung.Result)
        Assert.Contains("Subject: Testnachricht von SelvoLio", Sitzung.Result)
        Seite.Close()
        ' A fresh page shows the sender typed before the test click, so the click also stores the
        ' fields.
        Seite = New FrmEinstAllgMail
        Seite.Show()
        Assert.Equal("sellatix@example.com", Seite.txtMAILSMTPABSENDER.Text)
        Seite.Close()
    End Sub

    <Fact>
    Public Sub Feedback_wird_vom_gespeicherten_Absender_verschickt()
        Datenbank_Bereit()
        Dim Listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        Listener.Start()
        Dim Sitzung = Threading.Tasks.Task.Run(Function() Smtp_Sitzung(Listener))
        ' The mail settings are written as program parameters, so the feedback form must use
        ' stored values. "MAILSMTPAUTHUSER=" splits into the name and an empty value.
        For Each p In {"MAILSMTPSERVER=127.0.0.1", "MAILSMTPPORT=" & CType(Listener.LocalEndpoint, Net.IPEndPoint).Port, "MAILSMTPABSENDER=feedback@example.com", "MAILSMTPAUTHUSER="}
            FBSetProgrammParameter(p.Split("="c)(0), FBProgramParameterType.STRING, p.Split("="c)(1))
        Next
        FBSetProgrammParameter("SMTPENABLESSL", FBProgramParameterType.BOOLEAN, False)
        Dim Hauptform = SellaTix.My.MyProject.Forms.FrmHauptform
        Aufrufen(Hauptform, "ToolStripMenuItem_AnregungenProblemeMelden_Click", Hauptform, EventArgs.Empty)
        Dim Feedback = SellaTix.My.MyProject.Forms.FrmFeedback
        Feedback.txtNachricht.Text = "Bitte prüfen"
        Meldungen.Clear()
        Aufrufen(Feedback, "CmdSenden_Click", Feedback, EventArgs.Empty)
        Listener.Stop()
        Assert.True(Gemeldet("Mail wurde verschickt."))
        Assert.True(Sitzung.Wait(5000))
        ' The session must show the stored sender in MAIL FROM.
        Assert.Contains("MAIL FROM:<feedback@example.com>", Sitzung.Result)
    End Sub

    <Fact>
    Public Sub Allgemeine_Einstellungen_werden_gespeichert_und_der_Hintergrund_gezeigt()
        Datenbank_Bereit()
        Dim Bild = Path.Combine(CommonAppDataFolder, "Hintergrund.bmp")
        ' A 4×4 bitmap is enough for the main window to have a background image later.
        Using b As New Drawing.Bitmap(4, 4)
            b.Save(Bild, Drawing.Imaging.ImageFormat.Bmp)
        End Using
        Dim Seite As New FrmEinstAllgSellaTix
        Seite.Show()
        Seite.txtHintergrundbild.Text = Bild
        Seite.txtBATCHANMELDENAME.Text = "Stapel"
        ' Choosing server access enables the server address field.
        Seite.RadDBZugriffFBServer.PerformClick()
        Assert.True(Seite.txtDBServerIP.Enabled)
        Seite.txtDBServerPort.Text = "3050"
        ' Typing "x" into the port box is rejected, and the text stays "3050".
        Tippen(Seite.txtDBServerPort, "x")
        Assert.Equal("3050", Seite.txtDBServerPort.Text)
        ' Access is switched back to embedded, which is stored as EMBEDDED when the page closes.
        Seite.radDBZugriffEmbedded.PerformClick()
        Seite.chkMaxDebug.Checked = True
        ' Ticking maximum debug sets the log level to 10. The box is unticked again so later tests
        ' are not affected.
        Assert.Equal(10, Protokoll_Protokollierstufe)
        Seite.chkMaxDebug.Checked = False
        Meldungen.Clear()
        Aufrufen(Seite, "CmdVorschaufensterposition_Click", Seite, EventArgs.Empty)
        Assert.True(Gemeldet("Die Position für das Vorschaufenster wurde zurückgesetzt."))
        Seite.Close()
        ' After the preview position reset, the stored preview width is 200.
        Assert.Equal(200, CInt(FBGetProgrammParameter("frmVorschau_width", FBProgramParameterType.INTEGER)))
        Assert.Equal("EMBEDDED", CStr(FBGetProgrammParameter("DBZUGRIFFSART", FBProgramParameterType.STRING)))
        Dim Hauptform = SellaTix.My.MyProject.Forms.FrmHauptform
        ' The main window loads the background from the stored path.
        Hauptform.Hintergrundbild_laden()
        Assert.NotNull(Hauptform.BackgroundImage)
        Seite = New FrmEinstAllgSellaTix
        Seite.Show()
        Assert.Equal("Stapel", Seite.txtBATCHANMELDENAME.Text)
        Seite.Close()
    End Sub

    <Fact>
    Public Sub Neuer_Lieferant_bekommt_Zeile_Datenbank_und_Menueeintrag()
        Dim ID = Lieferant_Anlegen("QUITTE")
        Dim ID2 = Lieferant_Anlegen("QUARK")
        ' Worked example: QUITTE gets "QU". QUARK would get "QU" as well, so it receives "QU0"
        ' instead.
        Assert.Equal("QU", Abfragen("Select Kuerzel from Lieferanten where ID=@W0", Nothing, ID))
        Assert.Equal("QU0", Abfragen("Select Kuerzel from Lieferanten where ID=@W0", Nothing, ID2))
        Dim Pfad = Abfragen("Select Datenbankpfad from Lieferanten where ID=@W0", Nothing, ID)
        ' The supplier's database is created under DATENBANK and named after the supplier, with
        ' the .FDB extension.
        Assert.Equal(CommonAppDataFolder & "\DATENBANK\QUITTE.FDB", Pfad)
        Assert.True(File.Exists(Pfad))
        Dim Hauptform = SellaTix.My.MyProject.Forms.FrmHauptform
        ' After the menus are rebuilt, both the supplier settings menu and the import menu carry
        ' an item with Name "ID,QU" and text "QU-QUITTE".
        Hauptform.Menueleistefuellen()
        For Each Menue In {Hauptform.ToolStripMenuItem_EinstellungenLieferanten, Hauptform.ToolStripMenuItem_Import}
            Assert.Contains(Menue.DropDownItems.Cast(Of ToolStripItem), Function(m) m.Name = ID & ",QU" AndAlso m.Text = "QU-QUITTE")
        Next
    End Sub

    <Fact>
    Public Sub Lieferant_speichern_DB_Test_und_Loeschen()
        Lieferant_Anlegen("QUITTE")
        Dim ID = Lieferant_Anlegen("LOESCHMICH")
        Dim Seite = Lieferantenseite(ID)
        Meldungen.Clear()
        ' The focus handlers run around the edit. Lowercase "qu" is reported as the taken code
        ' "QU" belonging to QUITTE.
        Aufrufen(Seite, "TxtLiefKuerzel_GotFocus", Seite, EventArgs.Empty)
        Seite.txtLiefKuerzel.Text = "qu"
        Aufrufen(Seite, "TxtLiefKuerzel_LostFocus", Seite, EventArgs.Empty)
        Assert.True(Gemeldet("Das Kürzel: QU ist bereits vergeben"))
        ' With no code wanted, saving stores the flag and keeps the code "LO" for this supplier.
        Seite.chkKeinKuerzel.Checked = True
        Aufrufen(Seite, "CmdSpeichern_Click", Seite, EventArgs.Empty)
        Assert.Equal("1", Abfragen("Select count(*) from Lieferanten where KEINKUERZEL and Kuerzel=@W0 and ID=@W1", Nothing, "LO", ID))
        Aufrufen(Seite, "CmdDBTest_Click", Seite, EventArgs.Empty)
        Assert.Equal("Die Datenbank konnte problemlos geöffnet werden.", Seite.lblDBTest.Text)
        Meldungen.Clear()
        ' Deletion is confirmed with Yes. The supplier's row goes, but its database file stays on
        ' disk.
        Antwort = DialogResult.Yes
        Aufrufen(Seite, "CmdLoeschen_Click", Seite, EventArgs.Empty)
        Antwort = DialogResult.OK
        Seite.Close()
        Assert.True(Gemeldet("Der Lieferant wurde entfernt"))
        Assert.Equal("0", Abfragen("Select count(*) from Lieferanten where ID=@W0", Nothing, ID))
        Assert.True(File.Exists(CommonAppDataFolder & "\DATENBANK\LOESCHMICH.FDB"))
    End Sub

    <Fact>
    Public Sub Altes_Lieferantenformat_wird_konvertiert()
        Dim ID = Lieferant_Anlegen("ALTFORMAT")
        Assert.True(mdlSellaTix.FBLieferantTabelleOeffnen(ID))
        ' An old-format table LTABELLENFELDER is built in the supplier database with one row: BEZ1
        ' of ARTIKEL, import field NAME, mandatory 1.
        FBExecuteSQLNonQuery("Create table LTABELLENFELDER (ID integer, BPFELDNAME varchar(100), BPTABELLENNAME varchar(100), IMPORTFELD varchar(255), PFLICHT integer, IMPORTFELDNOUPDATE varchar(5), BPFELDTYP varchar(20))", FB_CON_LieferantTabelle)
        Abfragen("Insert into LTABELLENFELDER values (@W0, @W1, @W2, @W3, @W4, @W5, @W6)", FB_CON_LieferantTabelle, 1, "BEZ1", "ARTIKEL", "NAME", 1, "true", "STRING")
        ' The connection is closed before conversion and reopened only to check the result.
        FB_CON_LieferantTabelle.Close()
        Dim Seite = Lieferantenseite(ID)
        Aufrufen(Seite, "CmdConvertUL2UL3_Click", Seite, EventArgs.Empty)
        Seite.Close()
        Assert.True(mdlSellaTix.FBLieferantTabelleOeffnen(ID))
        Assert.False(FBExistsTable("LTABELLENFELDER", FB_CON_LieferantTabelle))
        ' The conversion moved IMPORTFELD into Feldzuweisung, turned PFLICHT 1 into True, and
        ' dropped the old table.
        Assert.Equal("NAME|True", Abfragen("Select Feldzuweisung || '|' || Pflicht from Feldzuweisungen where Feldname=@W0 and Zieltabelle=@W1", FB_CON_LieferantTabelle, "BEZ1", "ARTIKEL"))
    End Sub

    <Fact>
    Public Sub Wartung_loescht_genau_die_lange_gesperrten_Artikel()
        Angemeldet()
        Dim ID = Lieferant_Anlegen("WARTUNG")
        Dim K = Abfragen("Select Kuerzel from Lieferanten where ID=@W0", Nothing, ID).Trim
        Dim Artikel = mdlBPNext.BPapp.DataSetInfos("Artikel").CreateDataSet()
        ' Each tuple holds the article number, the blocked flag, days since blocking, and the
        ' block info. Only K-1 (200 days) and K-1A (101) go. K-2 (99 days), unblocked K-3, K-4
        ' with block info, and ZZ-5 with another prefix all stay.
        Dim Daten = {(K & "-1", True, 200, ""), (K & "-1A", True, 101, ""), (K & "-2", True, 99, ""), (K & "-3", False, 200, ""),
                     (K & "-4", True, 200, "Stücklistenartikel zu 1"), ("ZZ-5", True, 200, "")}
        For Each a In Daten
            Artikel.Append()
            Artikel.Fields("ArtNr").Text = a.Item1
            Artikel.Fields("GspKz").Value = a.Item2
            Artikel.Fields("GspDat").Value = Now.AddDays(-a.Item3)
            Artikel.Fields("GspInfo").Text = a.Item4
            Artikel.Post()
        Next
        ' The ERP refuses to delete an article with stock: it stays, and stays blocked.
        Artikel.Append()
        Artikel.Fields("ArtNr").Text = K & "-6"
        Artikel.Fields("GspKz").Value = True
        Artikel.Fields("GspDat").Value = Now.AddDays(-200)
        Artikel.Fields("LagMge").Value = 5
        Artikel.Post()
        ' The shared BPArtikel dataset is set to an unranged state on the Nr index before the
        ' maintenance worker runs.
        If BPArtikel.IsRanged Then BPArtikel.CancelRange()
        BPArtikel.Indices("Nr").Select()
        Dim Seite As New FrmEinstAllgWartung
        Seite.Show()
        ' The second click is hooked before the first starts, so it lands while the worker runs.
        ' Null afterwards means that click threw nothing.
        Dim Zweiter = Zweiter_Klick(Seite, Seite.BGWGesperrteLoeschen, "CmdGesperrteLoeschen_Click")
        Meldungen.Clear()
        Antwort = DialogResult.Yes
        Aufrufen(Seite, "CmdGesperrteLoeschen_Click", Seite, EventArgs.Empty)
        Antwort = DialogResult.OK
        Seite.Close()
        Assert.Null(Zweiter())
        ' The backup question appears exactly once, so the second click raised no second prompt.
        Assert.Single(Meldungen.Where(Function(m) m.Contains("Haben Sie eine aktuelle Datensicherung?")))
        ' Only the articles expected to survive remain. K-6 is not in Daten and is checked
        ' separately below.
        Assert.Equal({K & "-2", K & "-3", K & "-4", "ZZ-5"}, Daten.Select(Function(a) a.Item1).Where(Function(n) Vorhanden("Artikel", "Nr", "ArtNr", n)))
        Artikel.Indices("Nr").Select()
        Artikel.SetKey()
        Artikel.Fields("ArtNr").Text = K & "-6"
        Assert.True(Artikel.GotoKey())
        Assert.True(CBool(Artikel.Fields("GspKz").Value))
    End Sub

    <Fact>
    Public Sub Speedtest_legt_Artikel_an_und_loescht_sie_wieder()
        Angemeldet()
        Dim Artikel = mdlBPNext.BPapp.DataSetInfos("Artikel").CreateDataSet()
        ' The probe posts and deletes one record to read the next ID. Worked example: if Vorher is
        ' 1000, the 250 test records push the next probe above 1250.
        Dim NaechsteID = Function()
                             Artikel.Append()
                             Artikel.Fields("ArtNr").Text = "EINST-ID"
                             Artikel.Post()
                             Dim Nr = Artikel.Fields("ID").AsInteger
                             Artikel.Delete()
                             Return Nr
                         End Function
        Dim Vorher = NaechsteID()
        Dim Seite As New FrmEinstReorgBPSpeedtest
        Seite.Show()
        Seite.ComboAnzahlDatensätze.Text = "250"
        Aufrufen(Seite, "CmdTestStart_Click", Seite, EventArgs.Empty)
        ' The page is polled every 50 until its worker finishes, since the start handler returns
        ' while the worker still runs.
        Do
            Warten(50)
        Loop While Seite.BGWSpeedtest.IsBusy
        Assert.Contains("250 Artikeldatensätze angelegt und gleich wieder gelöscht: ", Seite.txtAblauf.Text)
        Seite.Close()
        Assert.True(NaechsteID() > Vorher + 250)
        ' The first and last test records, CSSPEEDTEST1 and CSSPEEDTEST250, must both be gone.
        Assert.False(Vorhanden("Artikel", "Nr", "ArtNr", "CSSPEEDTEST1"))
        Assert.False(Vorhanden("Artikel", "Nr", "ArtNr", "CSSPEEDTEST250"))
    End Sub

    <Fact>
    Public Sub Aufraeumen_loescht_Dokumente_ohne_Masterdatensatz()
        Angemeldet()
        Dim Ordner = Path.Combine(CommonAppDataFolder, "Ungueltig")
        Directory.CreateDirectory(Ordner)
        Dim Datei = Path.Combine(CommonAppDataFolder, "waise.pdf")
        File.WriteAllText(Datei, "x")
        Dim Dok = mdlBPNext.BPapp.DataSetInfos("Dokumente").CreateDataSet()
        Dim IDs As New List(Of Integer)
        ' One document points to an article that does not exist and has a file. The other points
        ' to the existing address 70001 and has no file name.
        For Each d In {("ART", "GIBTSNICHT-1", Datei), ("ADR", "70001", "")}
            Dok.Append()
            Dok.Fields("DBBkzBez").Text = d.Item1
            Dok.Fields("Nr").Text = d.Item2
            Dok.Fields("DateiName").Text = d.Item3
            Dok.Post()
            IDs.Add(Dok.Fields("ID").AsInteger)
        Next
        Dim Seite As New FrmEinstAllgCleanup
        Seite.Show()
        Seite.TxtDokumenteLoeschenOrdner.Text = Ordner
        ' As in the maintenance test, a second click lands while the worker runs and must throw
        ' nothing.
        Dim Zweiter = Zweiter_Klick(Seite, Seite.BGWMasterdatensatz, "CmdMasterdatensatz_Click")
        Aufrufen(Seite, "CmdMasterdatensatz_Click", Seite, EventArgs.Empty)
        Assert.Null(Zweiter())
        Assert.Equal("fertig", Seite.LblBgwMeldungMaster.Text)
        Seite.Close()
        ' Only the orphaned record is deleted. Its file leaves its original place and turns up in
        ' the folder given on the page.
        Assert.False(Vorhanden("Dokumente", "ID", "ID", IDs(0)))
        Assert.True(Vorhanden("Dokumente", "ID", "ID", IDs(1)))
        Assert.False(File.Exists(Datei))
        Assert.True(File.Exists(Ordner & "\waise.pdf"))
    End Sub

End Class
