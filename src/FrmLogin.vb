' Runs the login window, which prepares the database, reads the command-line switches and, on OK,
' checks the client installation, licence and versions before it opens the main form. Load builds
' the connection, loads the stored field values, adds any missing matching tables and parses the
' switches. When a supplier code or /compact is given, Load presses OK itself, so an automated run
' goes through the same checks as a user. CmdOK_Click writes the fields back, signs in and
' prepares the tables, then shows FrmHauptform and hides this form and the splash. A failed
' licence check, sign-in or table setup falls through to a closing block, and the splash form is
' shared state that closing the login also closes.
Imports System.Text.RegularExpressions

Public Class FrmLogin

    'für die Kundendaten
    Private Sub CmdFirmenname_Click(sender As Object, e As EventArgs) Handles CmdFirmenname.Click
        Me.Cursor = Cursors.WaitCursor
        'Kundendaten einlesen und Firmenname eintragen
        If BPGetKundendaten() = False Then
            ' The wait cursor set above has to be reset on this early exit as well, or it would
            ' stay after the failed lookup.
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        'Firmenname eintragen
        TxtBPFirmenname.Enabled = True
        TxtBPFirmenname.Text = StringNOTDBNull(BPKundendaten.Firmenname, "")
        TxtBPFirmenname.Enabled = False

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub FrmLogin_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            ' Closing the login (also by its window's close box) ends the program with the splash.
            ' The splash may already be closed when the login closes, so any exception is ignored.
            FrmSplashScreen.Close()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FrmLogin_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The diagnosis button is shown only when IsIde reports a development run; CmdDiag_Click
        ' picks its recipient by the same test.
        CmdDiag.Visible = IsIde()

        ' The base height ends above LblAccessGefunden. It is shown only when neither Access nor
        ' the connectivity component is found. Measured from the controls, as the font may have
        ' scaled them.
        Me.ClientSize = New Size(CmdOK.Right + 10, LblAccessGefunden.Top)
        If CheckIfAccessIsInstalled() = False AndAlso DataAccessConnectivityIsInstalled() = False Then
            Me.ClientSize = New Size(CmdOK.Right + 10, LblAccessGefunden.Bottom + 10)
        End If

        ' Gerade_Gestartet stays True while the database, parameter and update steps below run,
        ' and it is reset only at the very end of Load.
        Gerade_Gestartet = True
        If IsIde() = True Then
            DebugMax = True
        End If

        'Datenbankverbindung festlegen
        FB_Database_Connectionstring()

        'hier findet FB_Database_Check statt... und das allererste Einclippen bei SQL!
        If FBConnectToDatabase(FBcsb.ToString()) = False Then
            ' The message collects the connection target. DataSource and Port are each read in
            ' their own Try, so if one read fails the other parts are still added.
            Meldung = "Fehler beim Versuch die Datenbank zu initialisieren."
            Try
                Meldung += FBcsb.DataSource & vbNewLine
            Catch ex As Exception

            End Try
            Try
                Meldung += FBcsb.Port & vbNewLine
            Catch ex As Exception

            End Try
            Meldung += FBcsb.Database & vbNewLine
            ' Failures are logged with level 999 here, as the licence and closing entries in
            ' CmdOK_Click are.
            Protokoll.WriteEntry("frmHauptform_Load: " & Meldung, 999)
            MsgBox(Meldung, vbInformation, "FEHLER!")
            Me.Close()
            Programm_beenden()

        End If

        'Programmparameter laden und setzen
        EmailProtokollParameter_Zusammenstellen()

        'Programm in Taskleiste anzeigen
        ShowInTaskbar = True

        'Version holen und anzeigen
        LblVersion.Text = GetProgrammversion(GITHUB:=False)

        'Felder laden - diese Funktion gibt es auch noch auf dem hauptformular
        Pure_Formularfelder_Laden(Me, "APPPARAMETER")


        ' Refresh draws the form before the table and field creation below, which may take a
        ' while.
        Me.Refresh()
        'hier kommt das mit neuere MATCHING-Tabellenfelder
        NeueTabellenFelder()

        'Dezimaltrennzeichen prüfen
        Dezimaltrennerzeichen_Pruefen()


        'Splashscreen oben links platzieren
        FrmSplashScreen.Left = 2

        'Parameter auslesen und setzen
        Startparameter()

        'Für die Automation
        If Not Programmstartparameter.Lieferant = "" Or Programmstartparameter.Compact = True Then
            ' Automated runs press OK in code, so the same login path runs without user input and
            ' the update check in the ElseIf branch is skipped.
            Call CmdOK.PerformClick()
        ElseIf FBGetProgrammParameter("NOTIFYUPDATE", FBProgramParameterType.BOOLEAN, "APPPARAMETER") Then
            Updatecheck.CheckforBeta = False
            Updatecheck.CheckforFull = True

            Updatecheck.URL_PHP_BETA = ""
            Updatecheck.URL_PHP_FULL = "https://updates.example/Dateien/V5/SellaTix/SellaTixVersion.php"

            ' The same build number, 3613, is the limit that CmdOK_Click compares with the
            ' licence's minimum version, so the two values belong together.
            Updatecheck.CurrentFullVersion = 3613
            Updatecheck.ChangeURLPath = "https://updates.example/Dateien/V5/SellaTix/SellaTixChange.TXT"

            ' The check first runs silently, and only if that dialog returns Yes is it shown a
            ' second time with Silent off.
            Updatecheck.Silent = True

            Dim checkupdate As New FrmCheckforUpdates

            If checkupdate.ShowDialog = DialogResult.Yes Then
                Updatecheck.Silent = False
                checkupdate.ShowDialog()
            End If
        End If

        ' Load ends here on every path that does not end the program earlier.
        Gerade_Gestartet = False
    End Sub

    Private Sub CmdOK_Click(sender As Object, e As EventArgs) Handles CmdOK.Click
        Dim BPStartmodulScriptversion As String = ""
        Dim BPVersion As String = ""

        ' OK stays disabled during the long sign-in to stop a second click; it is enabled again on
        ' success and in the closing block.
        CmdOK.Enabled = False

        ' The entered values are saved to APPPARAMETER before any check, so they are stored even
        ' when a check below fails.
        Pure_Formularfelder_Schreiben(Me, "APPPARAMETER")

        Me.Cursor = Cursors.WaitCursor

        'prüfen, ob BP silent installiert wurde
        If BPCheckIfClientisInstalled() = False Then
            Me.Cursor = Cursors.Default
            Meldung = "BüroPlus / Topkontor ERP scheint nicht installiert zu sein. Das Programm wird beendet."
            MessageBox.Show(Meldung, "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, CType(0, MessageBoxOptions), False)
            ' Close followed by End stops the process at once, so none of the checks below run.
            Me.Close()
            End
        End If

        'Lizenzcheck
        If Lizenzcheck() = True Then
            ' When Lizenzcheck returns False, everything up to the closing block is skipped. When
            ' it returns True, Lizenz = False means no valid licence, and the user may still go on
            ' in demo mode.
            If Lizenz = False Then
                Meldung = "Entweder ist das Lizenzdatum überschritten oder es wurde keine gültige Lizenzdatei gefunden." & vbCrLf
                Meldung += vbCrLf
                Meldung += vbCrLf & "Bitte setzen Sie sich mit der Firma Beispiel Systemhaus GmbH in Verbindung." & vbCrLf
                Meldung += vbCrLf & "Die Lizenzdatei muss in folgenden Ordner kopiert werden: "
                Meldung += vbCrLf & CommonAppDataFolder & "\Lizenz"
                Meldung += vbCrLf & vbCrLf
                Meldung += "Das Programm startet als DEMO VERSION - alle Einstellungen können vorgenommen werden." & vbCrLf
                Meldung += "Ein Abgleich der Preisdateien ist nur mit einer Lizenz möglich." & vbCrLf & vbCrLf
                Meldung += "Sie können eine auf 50 Artikel beschränkte DEMO Lizenz kostenlos bei Beispiel Systemhaus anfordern."

                ' Before the message appears, the licence folder is opened in the shell. An empty
                ' hint file, whose name tells the user what to copy there, is written only if it
                ' is not there yet.
                Dim explorer As New ProcessStartInfo
                explorer.FileName = CommonAppDataFolder & "\Lizenz"
                If Not System.IO.File.Exists(explorer.FileName & "\" & "In diesen Ordner kopieren Sie die SelvoLio Lizenzdatei.txt") Then
                    My.Computer.FileSystem.WriteAllText(explorer.FileName & "\" & "In diesen Ordner kopieren Sie die SelvoLio Lizenzdatei.txt", String.Empty, False)
                End If
                explorer.WindowStyle = ProcessWindowStyle.Normal

                ' A failure to open the folder is ignored, so the licence message is still shown.
                Try
                    Process.Start(explorer)
                Catch ex As Exception
                End Try

                Protokoll.WriteEntry("frmlogin_cmdOK: " & Meldung, 999)
                ' Cancel jumps straight to the closing block, while OK continues in demo mode
                ' through the version checks below.
                If MessageBox.Show(Meldung, "Ungültige Lizenz", MessageBoxButtons.OKCancel, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, CType(0, MessageBoxOptions), False) = DialogResult.Cancel Then
                    Protokoll.WriteEntry("Das Programm wurde beendet.", 999)
                    GoTo FehleraufgetretenClosing
                Else
                    Protokoll.WriteEntry("Das Programm startet im DEMO Modus - das wurde bestätigt.", 999)
                End If
            ElseIf SelvolioLizenz.IST_Demoversion = True Then
                Meldung = "Das Programm läuft als DEMO Version - der Abgleich funktioniert nur für max. 50 Artikel."
                Protokoll.WriteEntry("DEMO VERSION", 999)
                MessageBox.Show(Meldung)
            End If

            'prüfen, ob die Mindestversion aktuell ist
            BPVersion = BPVersion_Registry()
            ' The registry value is split at the first "|". For "A|7200", the left part "A" is the
            ' script version shown in the message, and "7200" is the number checked below.
            BPStartmodulScriptversion = Strings.Left(BPVersion, (InStr(BPVersion, "|") - 1))
            BPVersion = Mid(BPVersion, (InStr(BPVersion, "|") + 1))


            ' Val compares the two as numbers. "7200" passes, while "7114" fails and the program
            ' is ended; text that Val cannot read gives 0 and fails as well.
            If Val(BPVersion) < Val("7115") Then
                Meldung = "ACHTUNG - Ihre Version vom " & BPStartmodulScriptversion & " ist zu alt." & vbCrLf
                Meldung += "Ihr Versionsstand: " & BPVersion & vbCrLf
                Meldung += "Mindestversionsstand: " & "7115" & vbCrLf
                Meldung += "Das Programm kann nicht fortgesetzt werden."
                MessageBox.Show(Meldung, "Programmversion zu alt!", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, CType(0, MessageBoxOptions), False)
                Programm_beenden()
            End If


            'BP-Daten auslesen
            If BPInitialisieren(TxtBPAnmeldename.Text, TxtBPKennwort.Text, TxtBPMandant.Text, TxtBPFirmenname.Text, "NEXT") = False Then
                ' A failed sign-in, like a failed table setup below, only writes an error and then
                ' falls through to the closing block.
                Protokoll.WriteErrorEntry("Fehler beim BPInitialisieren!")
            Else
                If BPTabellen_Initialisieren() = False Then
                    Protokoll.WriteErrorEntry("Fehler beim Initialisieren der BP Tabellen!")
                Else

                    'erst Lizenzen ignorieren, wenn DEMO-Lizenz
                    If (SelvolioLizenz.Mindestversion) > Int(3613) And SelvolioLizenz.IST_Demoversion = False Then
                        ' Only a non-demo licence whose minimum version is above 3613 reaches this
                        ' branch; demo licences skip this test.
                        Meldung = "Ihre aktuelle Sellatix Programmversion ist zu alt - bitte aktualisieren Sie die Programmversion. Das Programm wird nun beendet."
                        MessageBox.Show(Meldung, "Programm veraltet...", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, 0, False)
                        Protokoll.WriteEntry("Das Programm wurde beendet.", 999)
                        Protokoll.Close()
                        FrmSplashScreen.Close()
                        Me.Close()
                    End If

                    ' The warning applies when the licence ends within 15 days. tage is the day
                    ' difference plus one, so an end date 10 days from now gives 11. The message
                    ' is shown only when a supplier code was given.
                    If DateAdd(DateInterval.Day, 15, Now) > SelvolioLizenz.Endedatum Then
                        Dim tage As Long = DateDiff(DateInterval.Day, Now, SelvolioLizenz.Endedatum) + 1
                        'wird nur angezeigt, wenn Lieferant <> ""
                        If Not Programmstartparameter.Lieferant = "" Then
                            Meldung = "Die Lizenz von Sellatix läuft in " & tage & " Tagen ab - bitte setzen Sie sich rechtzeitig mit der Firma Beispiel Systemhaus GmbH in Verbindung." & vbCrLf
                            Meldung += "Das Programm wird sonst nicht starten."
                            Protokoll.WriteEntry("frmlogin_cmdOK: " & Meldung, 999)
                            MessageBox.Show(Meldung, "Lizenzablauf...", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, 0, False)
                        End If
                    End If

                    BPMandant_Rundungsgruppe_einlesen()


                    ' SELLATIX is the database file name given to the script, and SellaTix is
                    ' the program name.
                    Dim DaSiScriptStruct As FBDasiScriptStruct
                    With DaSiScriptStruct
                        .Datenbankdateiname = "SELLATIX"
                        .ProgrammName = "SellaTix"
                    End With
                    FBDaSiScript_erstellen(DaSiScriptStruct)


                    ' On success the main form is titled with the entered client. The login and
                    ' splash are only hidden, not closed, so FormClosing does not run and the
                    ' splash form remains. Exit Sub keeps the closing block from running.
                    FrmHauptform.Show()
                    FrmHauptform.Text = "SellaTix - Mandant: " & TxtBPMandant.Text
                    Me.Cursor = Cursors.Default
                    CmdOK.Enabled = True
                    Me.Hide()
                    FrmSplashScreen.Hide()
                    Exit Sub
                End If
            End If
        End If
' This label is reached both by falling through after a failed check and by the Cancel jump in the
' licence dialog.
FehleraufgetretenClosing:
        Protokoll.WriteEntry("Fehler erkannt.", 999)
        BPAPP_ComObject_loeschen(True)

        'Form neu aufbauen
        Me.Cursor = Cursors.Default
        ' Only the password is cleared, while the other fields keep their values.
        TxtBPKennwort.Text = ""
        CmdOK.Enabled = True
        CmdAbbruch.Enabled = True
        ' Close runs FrmLogin_FormClosing, which also tries to close the splash, and the splash is
        ' then closed here again.
        Try
            Close()
        Catch ex As Exception

        End Try
        FrmSplashScreen.Close()
    End Sub


    ''' <summary>
    ''' Resets Programmstartparameter, then fills it from switches of the form /name or /name:value.
    ''' Names are matched without regard to case, and unknown names are ignored. The help text is
    ''' shown and the program ends when /? is given, or when arguments exist without /L and without
    ''' /compact.
    ''' </summary>
    Sub Startparameter()
        Dim werteangegeben As Boolean = False

        ' /L=Lieferant, Kürzel ist max. 3-stellig
        ' /R    Reorgamodus, keine Formulareingabe
        ' /I    Import, Datenimport per Mailupdate

        Dim rxValueParam As Regex = New Regex("^/(?<name>\w+)(?:\:(?<value>.+)$|\:$|$)", RegexOptions.Compiled)
        ' Nothing resets the whole structure first, and then each field is set to its default
        ' explicitly.
        Programmstartparameter = Nothing
        Programmstartparameter.Bilder = False
        Programmstartparameter.Dokument = False
        Programmstartparameter.Download = False
        Programmstartparameter.PreislisteImportieren = False
        Programmstartparameter.PreislisteMitSperren = False
        Programmstartparameter.Realtimelink = False
        Programmstartparameter.Reorganisieren = False
        Programmstartparameter.Stueckliste = False
        Programmstartparameter.Zubehoer = False
        Programmstartparameter.Lieferant = ""
        Programmstartparameter.Compact = False
        Programmstartparameter.ReorgMatching = False

        For Each arg As String In Environment.GetCommandLineArgs()
            If arg.StartsWith("/") Then
                ' The argument is split at its first colon: "/L:WT" gives the name "L" and the
                ' value "WT", and "/B" gives "B" with an empty value. Any later colon stays in the
                ' value.
                Dim split As Integer = arg.IndexOf(":"c)
                Dim name As String
                Dim value As String

                If split <> -1 Then
                    name = arg.Substring(1, split - 1)
                    value = arg.Substring(split + 1)
                Else
                    name = arg.Substring(1)
                    value = String.Empty
                End If

                Select Case name.ToLower()
                    Case "?"
                        werteangegeben = True
                    Case "l"
                        Programmstartparameter.Lieferant = value
                    Case "b"
                        Programmstartparameter.Bilder = True
                    Case "dl"
                        Programmstartparameter.Download = True
                    Case "d"
                        Programmstartparameter.Dokument = True
                    Case "p"
                        Programmstartparameter.PreislisteImportieren = True
                    Case "ps"
                        Programmstartparameter.PreislisteMitSperren = True
                    Case "rtl"
                        Programmstartparameter.Realtimelink = True
                    Case "r"
                        Programmstartparameter.Reorganisieren = True
                    Case "rm"
                        Programmstartparameter.ReorgMatching = True
                    Case "s"
                        Programmstartparameter.Stueckliste = True
                    Case "z"
                        Programmstartparameter.Zubehoer = True
                    Case "compact"
                        Programmstartparameter.Compact = True
                End Select
            End If
        Next


        Meldung = ""
        ' Element 0 of GetCommandLineArgs is the program path, so Length > 1 means at least one
        ' real argument. Any argument at all, even an unknown one, brings up the help when no
        ' supplier code and no /compact were given.
        If Programmstartparameter.Lieferant = "" And Environment.GetCommandLineArgs.Length > 1 And Not Programmstartparameter.Compact = True Then
            werteangegeben = True
            Meldung = "KEIN LIEFERANT ANGEGEBEN!" & vbNewLine & vbNewLine
        End If

        If werteangegeben Then
            Meldung += "Folgende Parameter sind möglich:" & vbNewLine
            Meldung += "/L:<KUERZEL> - Kuerzel ist das Kürzel des Lieferanten, den Obdetix abarbeitet." & vbNewLine
            Meldung += "/B             Bilder werden eingelesen" & vbNewLine
            Meldung += "/DL            Die Lieferantendaten werden zunächst heruntergeladen" & vbNewLine
            Meldung += "/RM            Matchingtabelle wird reorganisiert" & vbNewLine
            Meldung += "/D             Dokumente werden eingelesen" & vbNewLine
            Meldung += "/P             Preise werden eingelesen" & vbNewLine
            Meldung += "/PS             Preise einlesen und unverfügbare Artikel sperren" & vbNewLine
            Meldung += "/RTL           Realtimelinks werden gesetzt" & vbNewLine
            Meldung += "/R             Daten werden reorganisiert" & vbNewLine
            Meldung += "/S             Stücklisten werden bearbeitet" & vbNewLine
            Meldung += "/Z             Zubehör wird importiert" & vbNewLine
            Meldung += "/compact       Lieferantendatenbanken werden komprimiert" & vbNewLine & vbNewLine
            Meldung += "Der Aufruf des Programmes sieht dann beispielsweise so aus:" & vbNewLine
            ' The example call is built from the running program's own path in quotes.
            Meldung += Chr(34) & Application.ExecutablePath & Chr(34) & " /L:WT /P /B /D"

            MessageBox.Show(Meldung, "Mögliche Startparameter", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, CType(0, MessageBoxOptions), False)
            Programm_beenden()
        End If
    End Sub

    ''' <summary>
    ''' Cancel closes both this form and the splash, as the close box does through FormClosing.
    ''' </summary>
    Private Sub CmdAbbruch_Click(sender As Object, e As EventArgs) Handles CmdAbbruch.Click
        Close()
        FrmSplashScreen.Close()
    End Sub

    ''' <summary>
    ''' The component licence and LL19 are set up before InitializeComponent, which creates the
    ''' form's controls.
    ''' </summary>
    Public Sub New()

        PureComponents.EntrySet.Licensing.RunTimeLicenseKey = "YOUR-ENTRYSET-RUNTIME-LICENSE-KEY"
        LL19.LL_Initialisieren()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
    End Sub
    ''' <summary>
    ''' Creates the MATCHING and MATCHINGJOIN tables and adds the fields this program needs to them
    ''' and to LIEFERANTEN. The results of FBCreateTable are not checked. The first failed
    ''' FBCreateTableField jumps to FehlerAufgetreten, which skips the remaining fields and
    ''' BPFelder_TabelleAnlegen.
    ''' </summary>
    Sub NeueTabellenFelder()

        'MatchingTabelle
        FBCreateTable("MATCHING", "MTCH", "ID", FB_Tabellen)

        If Not FBCreateTableField("MATCHING", "MASTER_ARTNR", FBFeldtypen.TEXT, True) Then GoTo FehlerAufgetreten
        If Not FBCreateTableField("MATCHING", "MASTER_KUERZEL", FBFeldtypen.TEXT, True) Then GoTo FehlerAufgetreten
        If Not FBCreateTableField("MATCHING", "SLAVE_ARTNR", FBFeldtypen.TEXT, True) Then GoTo FehlerAufgetreten
        If Not FBCreateTableField("MATCHING", "SLAVE_ADRNR", FBFeldtypen.TEXT, True) Then GoTo FehlerAufgetreten
        If Not FBCreateTableField("MATCHING", "CHANGE", FBFeldtypen.SMALLINT, True) Then GoTo FehlerAufgetreten
        If Not FBCreateTableField("MATCHING", "SLAVE_LIEFZT", FBFeldtypen.INTEGER, True) Then GoTo FehlerAufgetreten
        If Not FBCreateTableField("MATCHING", "SLAVE_EKPREIS", FBFeldtypen.DOUBLE, True) Then GoTo FehlerAufgetreten

        'MatchingHEADER fürs Join kommt auch hierher - wird für die Stücklisten benötigt

        FBCreateTable("MATCHINGJOIN", "MTCHJ", "ID", FB_Tabellen)

        If Not FBCreateTableField("MATCHINGJOIN", "MASTER_ARTNR", FBFeldtypen.TEXT, True) Then GoTo FehlerAufgetreten
        If Not FBCreateTableField("MATCHINGJOIN", "SLAVE_ARTNR", FBFeldtypen.TEXT, True) Then GoTo FehlerAufgetreten
        'Liefeltabelle
        Protokoll.WriteEntry("Das Feld: 'Kein Kürzel' wird in der Lieferantenliste hinterlegt.", 10)
        If Not FBCreateTableField("LIEFERANTEN", "KEINKUERZEL", FBFeldtypen.BOOLEAN, True) Then GoTo FehlerAufgetreten

        'BP-Variablenfelder-Tablle anlegen
        BPFelder_TabelleAnlegen()


        Exit Sub
FehlerAufgetreten:
        ' A disabled OK button blocks the login after a table failure. The automated PerformClick
        ' in Load then does nothing, since a disabled button cannot be clicked.
        CmdOK.Enabled = False

    End Sub
    ''' <summary>
    ''' Opens the licence folder. If that fails, a message is shown and the parent application-data
    ''' folder is opened instead, and a second failure is ignored.
    ''' </summary>
    Private Sub LblLizenzordnerOeffnen_Click(sender As System.Object, e As System.EventArgs) Handles LblLizenzordnerOeffnen.Click
        Dim Explorer As New ProcessStartInfo
        Explorer.FileName = CommonAppDataFolder & "\Lizenz"
        Explorer.WindowStyle = ProcessWindowStyle.Normal
        Try
            Process.Start(Explorer)
        Catch ex As Exception
            Meldung = "Der Ordner 'LIZENZ' existiert nicht."
            MessageBox.Show(Meldung, "Ordner fehlt", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, CType(0, MessageBoxOptions), False)

            Explorer.FileName = CommonAppDataFolder
            Explorer.WindowStyle = ProcessWindowStyle.Normal

            Try
                Process.Start(Explorer)
            Catch
            End Try

        End Try

    End Sub

    Private Sub CmdDiag_Click(sender As Object, e As EventArgs) Handles CmdDiag.Click
        ' The SMTP settings are copied from APPPARAMETER into FeedbackReceiver before the feedback
        ' form opens, so it sends with the values stored at this moment.
        FeedbackReceiver.SMTPAbsender = FBGetProgrammParameter("MAILSMTPABSENDER", FBProgramParameterType.STRING, "APPPARAMETER").ToString()
        FeedbackReceiver.SMTPAuthPassword = FBGetProgrammParameter("MAILSMTPAUTHPASSWORD", FBProgramParameterType.STRING, "APPPARAMETER").ToString()
        FeedbackReceiver.SMTPAuthUser = FBGetProgrammParameter("MAILSMTPAUTHUSER", FBProgramParameterType.STRING, "APPPARAMETER").ToString()

        If IsIde() = True Then
            ' The recipient depends on IsIde, the same test that decides whether this button is
            ' visible at all.
            FeedbackReceiver.SMTPEmpfaenger = "entwicklung@vendor.example"
        Else
            FeedbackReceiver.SMTPEmpfaenger = "info@vendor.example"
        End If
        ' The port is read as an INTEGER parameter and assigned without ToString, unlike the
        ' string settings around it.
        FeedbackReceiver.SMTPPort = FBGetProgrammParameter("MAILSMTPPort", FBProgramParameterType.INTEGER, "APPPARAMETER")
        FeedbackReceiver.SMTPServer = FBGetProgrammParameter("MAILSMTPSERVER", FBProgramParameterType.STRING, "APPPARAMETER").ToString()

        ' The feedback form is shown modelessly and brought to the front, so the login stays
        ' usable.
        Dim feed As New FrmFeedback
        feed.Show()
        feed.BringToFront()
    End Sub

    ''' <summary>
    ''' The label is visible only when the form was enlarged in Load, that is, when both
    ''' installation checks failed.
    ''' </summary>
    Private Sub LblAccessGefunden_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblAccessGefunden.Click
        Meldung = ("Die notwendige Komponente zum Einlesen von Office 2016 Dateiformaten wurde nicht gefunden." & vbNewLine)
        Meldung &= ("Bitte laden Sie die Komponente unter folgender Adresse herunter und installieren Sie diese: " & vbNewLine & vbNewLine)
        Meldung &= ("https://www.microsoft.com/de-DE/download/details.aspx?id=54920" & vbNewLine)
        Meldung &= ("Laden Sie die deutsche Version als 32bit Version!" & vbNewLine)
        Meldung &= ("Beim Bestätigen wird sich der Standardinternetbrowser öffnen." & vbNewLine)
        Meldung &= ("Der Link steht auch in der Zwischenablage zur Verfügung.")

        MessageBox.Show(Meldung, "Office 2016 Konverter fehlt...", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, CType(0, MessageBoxOptions), False)
        Try
            ' The download page opens in the default browser after the message is confirmed, and
            ' any error is shown with its message text.
            Process.Start("https://www.microsoft.com/de-DE/download/details.aspx?id=54920")
        Catch ex As Exception
            Meldung = "Ein Fehler ist aufgetreten: " & ex.Message & vbNewLine
            MessageBox.Show(Meldung, "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, CType(0, MessageBoxOptions), False)
        End Try
    End Sub

    Private Sub FrmLogin_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
    End Sub
End Class
