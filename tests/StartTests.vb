Imports System.IO
Imports System.Runtime.InteropServices
Imports SellaTix.mdlAllgemein
Imports SellaTix.mdlFBDatenbank

Public Class StartTests

    ' Mono keeps the command line that Environment.GetCommandLineArgs returns in the runtime; this
    ' sets it, so that FrmLogin.Startparameter reads a start with other arguments than the test
    ' runner's (which would end the process through "KEIN LIEFERANT ANGEGEBEN!").
    <DllImport("__Internal")>
    Private Shared Function mono_runtime_set_main_args(argc As Integer, argv As String()) As Integer
    End Function

    ''' <summary>
    ''' Replaces the runtime's command line with exactly these arguments, the first being the
    ''' program path as GetCommandLineArgs reports it. The Assert makes a test fail here, and not
    ''' later inside the form, when the runtime did not take the new array.
    ''' </summary>
    Private Shared Sub Befehlszeile(ParamArray Argumente As String())
        mono_runtime_set_main_args(Argumente.Length, Argumente)
        Assert.Equal(Argumente, Environment.GetCommandLineArgs)
    End Sub

    <Fact>
    Public Sub Erster_Start_legt_Hauptdatenbank_an_und_erreicht_die_Anmeldung()
        ' Datenbank_Bereit creates and connects the data folder only on its first call in the run,
        ' so both database files are checked in whichever folder that call made.
        Datenbank_Bereit()
        Assert.True(File.Exists(CommonAppDataFolder & "\Datenbank\SellaTix.FDB"))
        Assert.True(File.Exists(CommonAppDataFolder & "\DATENBANK\BLANKOLIEFERANT.FDB"))
        ' Both parameters are stored before the form is created, so the test can check that the
        ' login form shows the stored mandant "DEMO".
        FBSetProgrammParameter("BPMANDANT", FBProgramParameterType.STRING, "DEMO")
        FBSetProgrammParameter("NOTIFYUPDATE", FBProgramParameterType.BOOLEAN, False)
        Dim Vorher = Environment.GetCommandLineArgs
        Try
            ' Only element 0, the program path, is kept, so the test runner's own arguments are
            ' not read as start switches.
            Befehlszeile(Vorher(0))
            Using Login As New FrmLogin
                Login.Show()
                Assert.Equal("DEMO", Login.TxtBPMandant.Text)
                Assert.True(Login.CmdOK.Enabled)
            End Using
        Finally
            ' Restoring in Finally puts the runner's arguments back even when an assertion in the
            ' form block fails, so later tests see the original command line.
            Befehlszeile(Vorher)
        End Try
        Assert.True(FBExistsField("MATCHINGJOIN", "SLAVE_ARTNR"))
        Assert.True(FBExistsField("LIEFERANTEN", "KEINKUERZEL"))
    End Sub

    <Fact>
    Public Sub Anmeldung_im_Demomodus_oeffnet_das_Hauptfenster_mit_dem_Mandanten()
        ' Lieferant_Anlegen returns the existing ID when the supplier is already there, so a rerun
        ' in the same data folder adds no duplicate. The import menu is later searched,
        ' upper-cased, for an entry ending in "-STARTLIEFERANT".
        Lieferant_Anlegen("Startlieferant")
        FBSetProgrammParameter("HINTERGRUNDBILD", FBProgramParameterType.STRING, "<standard>")
        SellaTix.My.MyProject.Forms.FrmHauptform = Nothing ' a new main window, whose Load runs on Show
        Using Login As New FrmLogin
            Login.TxtBPAnmeldename.Text = "Admin"
            Login.TxtBPMandant.Text = "DEMO"
            Login.TxtBPFirmenname.Text = "Demo GmbH"
            ' With Antwort set to OK and Meldungen emptied, the watcher presses OK in each message
            ' box that CmdOK_Click raises, and Gemeldet sees only the texts from this sign-in.
            Antwort = DialogResult.OK
            Meldungen.Clear()
            Aufrufen(Login, "CmdOK_Click", Login, EventArgs.Empty)
        End Using
        Dim Hauptform = SellaTix.My.MyProject.Forms.FrmHauptform
        Assert.True(Gemeldet("DEMO VERSION"))
        Assert.True(File.Exists(CommonAppDataFolder & "\Lizenz\In diesen Ordner kopieren Sie die SelvoLio Lizenzdatei.txt"))
        Assert.True(Hauptform.Visible)
        Assert.Equal("SellaTix - Mandant: DEMO", Hauptform.Text)
        Assert.Equal("DEMOVERSION", Hauptform.lblStatus_Lizenzbis.Text)
        Assert.Contains(Hauptform.ToolStripMenuItem_Import.DropDownItems.Cast(Of ToolStripItem), Function(m) m.Text.ToUpper.EndsWith("-STARTLIEFERANT"))
        Assert.NotNull(Hauptform.BackgroundImage)
        ' Hidden, not disposed, so the same main window object stays in My.Forms for the later
        ' tests that call its handlers.
        Hauptform.Hide()
    End Sub

    <Fact>
    Public Sub Firmenname_kommt_aus_den_Kundendaten_des_ERP()
        Using Login As New FrmLogin
            Aufrufen(Login, "CmdFirmenname_Click", Login, EventArgs.Empty)
            Assert.Equal("Demo GmbH", Login.TxtBPFirmenname.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Startparameter_liest_Lieferant_und_Schalter()
        Dim Vorher = Environment.GetCommandLineArgs
        Try
            ' "/L:WT" carries the supplier after the colon, and "/P" and "/B" are single switches.
            ' No download switch is given, so Download must stay False.
            Befehlszeile(Vorher(0), "/L:WT", "/P", "/B")
            Using Login As New FrmLogin
                Login.Startparameter()
            End Using
            Assert.Equal("WT", Programmstartparameter.Lieferant)
            Assert.True(Programmstartparameter.PreislisteImportieren)
            Assert.True(Programmstartparameter.Bilder)
            Assert.False(Programmstartparameter.Download)
        Finally
            Befehlszeile(Vorher)
            ' Resetting the parsed parameters keeps this test's values from reaching other tests.
            Programmstartparameter = Nothing
        End Try
    End Sub

    <Fact>
    Public Sub SSL_der_Maileinstellungen_gilt_fuer_die_Protokollmails()
        Datenbank_Bereit()
        Dim Seite As New FrmEinstAllgMail
        Seite.Show()
        ' The page is closed right after the box is ticked. The assertion holds only if the page
        ' has stored the setting by then, because the protocol mail parameters are put together
        ' afterwards.
        Seite.chkSMTPEnableSSL.Checked = True
        Seite.Close()
        EmailProtokollParameter_Zusammenstellen()
        Assert.True(SMTPProtokollParameter.EnableSSL)
    End Sub

    <Fact>
    Public Sub Matchingfehler_anzeigen_schreibt_die_Fehlerdatei()
        Angemeldet()
        Using Login As New FrmLogin
            ' Run first so that MATCHINGJOIN has the SLAVE_ARTNR column that the insert below
            ' uses.
            Login.NeueTabellenFelder()
        End Using
        Dim Hauptform = SellaTix.My.MyProject.Forms.FrmHauptform
        Dim Datei = CommonAppDataFolder & "\MatchingJoinFehler.txt"
        ' With the table empty, the handler only reports "Keine Matchingfehler gefunden.". One row
        ' M1/S1 is then inserted so that the second call writes the error file. The row is deleted
        ' before the assertion, so a failing assert leaves the table empty.
        FBExecuteSQLNonQuery("Delete from MATCHINGJOIN")
        Meldungen.Clear()
        Aufrufen(Hauptform, "MatchingfehlerAnzeigenToolStripMenuItem_Click", Hauptform, EventArgs.Empty)
        Assert.True(Gemeldet("Keine Matchingfehler gefunden."))
        Abfragen("Insert into MATCHINGJOIN (MASTER_ARTNR, SLAVE_ARTNR) values (@W0, @W1)", Nothing, "M1", "S1")
        Aufrufen(Hauptform, "MatchingfehlerAnzeigenToolStripMenuItem_Click", Hauptform, EventArgs.Empty)
        FBExecuteSQLNonQuery("Delete from MATCHINGJOIN")
        Assert.Contains("SLAVEArtikelnummer --> MasterArtikelnummer", File.ReadAllText(Datei))
    End Sub

    <Fact>
    Public Sub Updatepruefung_zeigt_die_Version_des_Updateservers()
        Datenbank_Bereit()
        ' Freier_Port releases the port before the server thread binds it. The 500 ms wait gives
        ' UpdateServer.Main time to start listening.
        Dim Port = Freier_Port()
        Dim Server As New Threading.Thread(Sub() UpdateServer.Main({Port.ToString})) With {.IsBackground = True}
        Server.Start()
        Warten(500)
        Dim Ergebnis = "", Aenderungen = ""
        ' Its Tick runs on this thread's message loop. It can therefore copy the update window's
        ' texts and close that window while the handler is still running. The timer is stopped
        ' once the handler returns.
        Dim Schliessen As New Timer With {.Interval = 200, .Enabled = True}
        AddHandler Schliessen.Tick, Sub()
                                        For Each Fenster In Application.OpenForms.OfType(Of FrmCheckforUpdates).ToList
                                            Ergebnis = Fenster.lblErgebnis.Text
                                            Aenderungen = Fenster.txtAenderungen.Text
                                            Fenster.Close()
                                        Next
                                    End Sub
        Dim Vorher = Net.WebRequest.DefaultWebProxy
        Net.WebRequest.DefaultWebProxy = New Net.WebProxy("http://127.0.0.1:" & Port) ' as http_proxy does for the program
        Try
            Dim Hauptform = SellaTix.My.MyProject.Forms.FrmHauptform
            Aufrufen(Hauptform, "ToolStripMenuItemAufNeueProgrammversionpruefen_Click", Hauptform, EventArgs.Empty)
        Finally
            Net.WebRequest.DefaultWebProxy = Vorher
            Schliessen.Stop()
        End Try
        ' The expected version is read from SellaTixVersion.txt beside the test binaries and
        ' trimmed of line ends. The installed number 3613 is fixed in the expected text.
        Dim Version = File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SellaTixVersion.txt")).Trim
        Assert.Equal("Eine neue Programmversion ist verfügbar: " & Version & " (installiert: 3613).", Ergebnis)
        Assert.StartsWith("Version " & Version, Aenderungen)
    End Sub

End Class
