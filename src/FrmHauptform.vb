' Runs the application's main window. It restores and saves its own size and position through
' stored program parameters. It builds two supplier submenus from the Lieferanten table, and swaps
' in child forms for supplier settings, supplier import, general settings and info. The current
' child form is held in the shared AnzeigeFormular variable. Settings forms open as separate
' windows over the main window while the main window hides. Import and info are embedded below the
' menu bar and kept sized by ResizeFormular. On first start a timer can open the import for a
' supplier passed as a start parameter by clicking its menu entry, and closing saves the geometry,
' closes open child forms and calls Programm_beenden.
Imports BpNT
Imports FirebirdSql.Data.FirebirdClient
Imports System.ComponentModel
Imports FirebirdSql.Data

Public Class FrmHauptform
    Private bgwrueckmeldung As BGWProgress
    ''' <summary>
    ''' Its DoWork handler appends 1000 test articles through BPArtikel and logs the elapsed
    ''' milliseconds; BGWNEXTtest2 does the same through BPArtikel2.
    ''' </summary>
    Public WithEvents BGWNEXTtest As System.ComponentModel.BackgroundWorker = New System.ComponentModel.BackgroundWorker
    Public WithEvents BGWNEXTtest2 As System.ComponentModel.BackgroundWorker = New System.ComponentModel.BackgroundWorker

    ''' <summary>
    ''' Works as a two-step exit: if any of the listed child forms is open, that form and
    ''' AnzeigeFormular are closed and the main window stays, so the first click returns to the main
    ''' view. Only when none of them was open does the main window itself close.
    ''' </summary>
    Private Sub ToolStripMenuItem_Beenden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Beenden.Click
        Dim FormularGeschlossen As Boolean = False

        ' Each Close on AnzeigeFormular sits in its own Try because the variable may be Nothing or
        ' point to a form already closed; a failure there must not stop the remaining checks.
        If FormIsLoaded("FrmEinstAllgemein") = True Then
            Try
                FrmEinstAllgemein.Close()
            Catch ex As Exception
            End Try
            Try
                AnzeigeFormular.Close()
            Catch ex As Exception
            End Try
            FormularGeschlossen = True
        End If

        If FormIsLoaded("FrmVorschau") = True Then
            FrmVorschau.Close()
            Try
                AnzeigeFormular.Close()
            Catch ex As Exception
            End Try
            FormularGeschlossen = True
        End If
        If FormIsLoaded("FrmEinstLieferanten") = True Then
            FrmEinstLieferanten.Close()
            Try
                AnzeigeFormular.Close()
            Catch ex As Exception
            End Try
            FormularGeschlossen = True
        End If
        If FormIsLoaded("FrmInfo") = True Then
            FrmInfo.Close()
            Try
                AnzeigeFormular.Close()
            Catch ex As Exception
            End Try
            FormularGeschlossen = True
        End If

        ' Reached only when no listed child form was open; the half-second pause happens whether
        ' or not closing AnzeigeFormular threw.
        If FormularGeschlossen = False Then
            Try
                If IsNothing(AnzeigeFormular) = False Then
                    AnzeigeFormular.Close()
                End If
                System.Threading.Thread.Sleep(500)
            Catch ex As Exception
                System.Threading.Thread.Sleep(500)
            End Try
            ' Closing raises FormClosing, which saves the window geometry and ends the program.
            Me.Close()
        End If
    End Sub

    Private Sub FrmHauptform_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' A stored height or width of 0 is treated as unset and replaced by 300 pixels.
        Dim wert As Integer = FBGetProgrammParameter("frmHauptform_height", FBProgramParameterType.INTEGER, "APPPARAMETER", Nothing)
        If wert = 0 Then
            wert = 300
        End If
        Me.Height = wert

        wert = FBGetProgrammParameter("frmHauptform_width", FBProgramParameterType.INTEGER, "APPPARAMETER", Nothing)
        If wert = 0 Then
            wert = 300
        End If
        Me.Width = wert
        Me.StartPosition = FormStartPosition.Manual ' else Mono centres the window after Load
        ' Top and Left are taken as stored with no fallback, so a value of 0 puts the window at
        ' the top-left corner of the screen.
        Me.Top = FBGetProgrammParameter("frmHauptform_top", FBProgramParameterType.INTEGER, "APPPARAMETER", Nothing)
        Me.Left = FBGetProgrammParameter("frmHauptform_left", FBProgramParameterType.INTEGER, "APPPARAMETER", Nothing)

        ' Menus are filled before the timer handler can look up a start-parameter supplier among
        ' the import entries.
        Menueleistefuellen()
        Status_Eintragen()

        NeueDBFelder_Lieferanten()
        ' The diagnostic button, which deletes articles, is shown only when IsIde returns True.
        cmdDiag.Visible = IsIde()
        Hintergrundbild_laden()

    End Sub
    ''' <summary>
    ''' Fills the status bar with the BP version as main.build number, the program version, and
    ''' either the demo marker or the licence end date in short date format.
    ''' </summary>
    Public Sub Status_Eintragen()
        lblStatus_BPversion.Text = "BP: " & BPProgrammversionHauptnummer.ToString & "." & BPProgrammversionBuildNummer.ToString
        lblStatus_ULProgrammversion.Text = GetProgrammversion(False)

        If SelvolioLizenz.IST_Demoversion = True Then
            lblStatus_Lizenzbis.Text = "DEMOVERSION"
        Else
            lblStatus_Lizenzbis.Text = "Lizenz bis: " & Trim(SelvolioLizenz.Endedatum.ToShortDateString)
        End If

    End Sub
    ''' <summary>
    ''' Background image: the parameter value "&lt;STANDARD&gt;", compared case-insensitively,
    ''' selects the built-in resource; any other value is used as a file path, and a path that does
    ''' not exist clears the background. Any exception is swallowed, leaving the previous background
    ''' in place.
    ''' </summary>
    Public Sub Hintergrundbild_laden()
        Dim hg As String
        hg = FBGetProgrammParameter("HINTERGRUNDBILD", FBProgramParameterType.STRING, "APPPARAMETER", Nothing).ToString
        Try
            If hg.ToUpper = "<STANDARD>" Then
                Me.BackgroundImage = My.Resources.Sellatix
                Me.BackgroundImageLayout = ImageLayout.Zoom
            Else

                If System.IO.File.Exists(hg) = True Then
                    Dim mypic As Image
                    ' The image is copied into a new Bitmap while the stream is still open,
                    ' because an Image loaded from a stream depends on that stream; the copy lets
                    ' both Using blocks release the file.
                    Using fs As System.IO.FileStream = System.IO.File.Open(hg, System.IO.FileMode.Open)
                        Using tmp As Image = System.Drawing.Image.FromStream(fs)
                            mypic = New Bitmap(tmp)
                        End Using
                    End Using
                    Me.BackgroundImage = mypic
                    Me.BackgroundImageLayout = ImageLayout.Zoom
                    Me.Refresh()
                Else
                    Me.BackgroundImage = Nothing
                End If
            End If

        Catch ex As Exception
        End Try


    End Sub
    ''' <summary>
    ''' Geometry is saved first, while Left, Top, Height and Width still describe the window as the
    ''' user left it. Each open child form is then closed with a one-second pause after it, and
    ''' Programm_beenden runs last.
    ''' </summary>
    Private Sub FrmHauptform_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        FBSetProgrammParameter("frmHauptform_left", FBProgramParameterType.INTEGER, Me.Left, "APPPARAMETER", Nothing)
        FBSetProgrammParameter("frmHauptform_top", FBProgramParameterType.INTEGER, Me.Top, "APPPARAMETER", Nothing)

        FBSetProgrammParameter("frmHauptform_height", FBProgramParameterType.INTEGER, Me.Height, "APPPARAMETER", Nothing)
        FBSetProgrammParameter("frmHauptform_width", FBProgramParameterType.INTEGER, Me.Width, "APPPARAMETER", Nothing)

        Cursor.Current = Cursors.WaitCursor

        If FormIsLoaded("FrmEinstAllgemein") = True Then
            FrmEinstAllgemein.Close()
            System.Threading.Thread.Sleep(1000)
        End If

        If FormIsLoaded("FrmEinstLieferanten") = True Then
            FrmEinstLieferanten.Close()
            System.Threading.Thread.Sleep(1000)
        End If

        If FormIsLoaded("FrmInfo") = True Then
            FrmInfo.Close()
            System.Threading.Thread.Sleep(1000)
        End If
        If FormIsLoaded("FrmLieferantImport") = True Then
            FrmLieferantImport.Close()
            System.Threading.Thread.Sleep(1000)
        End If
        If FormIsLoaded("frmVorschau") = True Then
            FrmVorschau.Close()
            System.Threading.Thread.Sleep(1000)
        End If

        Cursor.Current = Cursors.Default
        Programm_beenden()

    End Sub

    ''' <summary>
    ''' Rebuilds both supplier submenus from scratch. Each supplier row yields one entry under the
    ''' settings menu and one under the import menu. Both entries are named "ID,KUERZEL", which the
    ''' click handlers split at the comma, and both show "KUERZEL-name". The import menu is disabled
    ''' when the query returns no rows.
    ''' </summary>
    Public Sub Menueleistefuellen()
        Dim ToolStripItem As ToolStripMenuItem = Nothing
        Dim tooleinstellungen As ToolStripMenuItem
        Dim toolImport As ToolStripMenuItem
        Dim SuchCommand As FbCommand
        Dim Reader As FbDataReader
        Dim anzahlnachher As Integer = 0


        tooleinstellungen = ToolStripMenuItem_EinstellungenLieferanten
        toolImport = ToolStripMenuItem_Import

        ' Removing index 0 until the collection is empty clears both submenus, so calling this
        ' again after suppliers change does not duplicate entries.
        If tooleinstellungen.DropDownItems.Count > 0 Then
            While tooleinstellungen.DropDownItems.Count > 0
                tooleinstellungen.DropDownItems.RemoveAt(0)
            End While
        End If

        If toolImport.DropDownItems.Count > 0 Then
            While toolImport.DropDownItems.Count > 0
                toolImport.DropDownItems.RemoveAt(0)
            End While
        End If

        Dim SQL As String = ""
        SQL = "Select id,Lieferantname,kuerzel from Lieferanten order by lieferantname;"
        SuchCommand = New FbCommand(SQL, FB_Tabellen)

        Dim i As Integer = 0

        ' FB_EXECUTE is a shared busy flag. The loop polls every 10 ms for at most 500 rounds,
        ' about 5 seconds, then proceeds regardless and claims the flag for this query.
        While FB_EXECUTE And i < 500
            System.Threading.Thread.Sleep(10)
            i += 1
        End While

        FB_EXECUTE = True
        i = 0
        Reader = Nothing
        Try
            Reader = SuchCommand.ExecuteReader

            While Reader.Read
                ' Both variables are reset to the top-level menus for every row because the
                ' assignments after each Add point them at the new entry; without this reset each
                ' supplier would nest under the previous one.
                tooleinstellungen = ToolStripMenuItem_EinstellungenLieferanten
                toolImport = ToolStripMenuItem_Import

                ToolStripItem = New ToolStripMenuItem()
                Dim VersionsID As String = (Reader.Item("ID").ToString)
                ToolStripItem.Name = Reader.Item("ID").ToString & "," & Reader.Item("KUERZEL").ToString
                ToolStripItem.Text = Reader.Item("KUERZEL").ToString.Trim & "-" & StringNOTDBNull(Reader.Item("Lieferantname"), "")
                AddHandler ToolStripItem.Click, AddressOf LieferantEinstellungen_Click
                tooleinstellungen.DropDownItems.Add(ToolStripItem)
                tooleinstellungen = ToolStripItem


                ToolStripItem = New ToolStripMenuItem()

                VersionsID = (Reader.Item("ID").ToString)
                ToolStripItem.Name = Reader.Item("ID").ToString & "," & Reader.Item("KUERZEL").ToString
                ToolStripItem.Text = Reader.Item("KUERZEL").ToString.Trim & "-" & StringNOTDBNull(Reader.Item("Lieferantname"), "")
                AddHandler ToolStripItem.Click, AddressOf LieferantImport_Click
                toolImport.DropDownItems.Add(ToolStripItem)
                toolImport = ToolStripItem
                anzahlnachher = anzahlnachher + 1

            End While
        Finally
            ' Runs even when the query throws, so the busy flag is released and later callers do
            ' not wait the full 5 seconds.
            FB_EXECUTE = False

            If Reader IsNot Nothing Then Reader.Close()
            SuchCommand.Dispose()
        End Try

        If anzahlnachher = 0 Then
            ToolStripMenuItem_Import.Enabled = False
        Else
            ToolStripMenuItem_Import.Enabled = True
        End If
    End Sub

    Private Sub ToolStripMenuItem_Einstellungen_Lieferanten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_EinstellungenLieferanten.Click

    End Sub


    ''' <summary>
    ''' Opens supplier settings for the clicked entry. A name such as "7,ABC" splits into ID "7" and
    ''' code "ABC". The form opens as a sizable separate window given the main window's bounds, and
    ''' the main window is hidden behind it. FBHashProgrammParameter is cleared first, and the menus
    ''' are disabled through MenueDarstellung.
    ''' </summary>
    Private Sub LieferantEinstellungen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Daten() As String
        Daten = Split(CType(sender, ToolStripMenuItem).Name, ",")

        Cursor.Current = Cursors.WaitCursor
        FBHashProgrammParameter.Clear()
        MenueDarstellung(False)
        AktuellerLieferantKuerzel = Daten(1).Trim
        AktuellerLieferantID = Daten(0)
        AnzeigeFormular = New FrmEinstLieferanten
        AnzeigeFormular.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
        AnzeigeFormular.Show()
        AnzeigeFormular.Left = Left
        AnzeigeFormular.Width = Width
        AnzeigeFormular.Top = Top
        AnzeigeFormular.Height = Height
        Me.Visible = False
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the supplier import the same way, but embeds the form inside the main window as a
    ''' borderless, non-top-level child. ResizeFormular then fits it below the menu bar, and the
    ''' main window stays visible.
    ''' </summary>
    Private Sub LieferantImport_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Daten() As String
        Daten = Split(CType(sender, ToolStripMenuItem).Name, ",")
        Cursor.Current = Cursors.WaitCursor
        FBHashProgrammParameter.Clear()
        MenueDarstellung(False)

        AktuellerLieferantKuerzel = Daten(1).Trim
        AktuellerLieferantID = Daten(0)
        AnzeigeFormular = New FrmLieferantImport
        AnzeigeFormular.TopLevel = False
        AnzeigeFormular.Parent = Me
        AnzeigeFormular.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        AnzeigeFormular.WindowState = FormWindowState.Normal
        AnzeigeFormular.Show()
        Me.ResizeFormular()
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens general settings as a separate window over the main window, like supplier settings,
    ''' but without clearing FBHashProgrammParameter or setting a current supplier.
    ''' </summary>
    Private Sub ToolStripMenuItem_Programmeinstellungen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Programmeinstellungen.Click
        MenueDarstellung(False)
        AnzeigeFormular = New FrmEinstAllgemein

        AnzeigeFormular.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
        AnzeigeFormular.Show()
        AnzeigeFormular.Left = Left
        AnzeigeFormular.Width = Width
        AnzeigeFormular.Top = Top
        AnzeigeFormular.Height = Height

        Me.Visible = False
    End Sub

    Private Sub FrmHauptform_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Move
    End Sub

    ''' <summary>
    ''' Switches five top-level menu entries on or off together; MenueDarstellung handles a
    ''' different set of three.
    ''' </summary>
    Public Sub HauptformMenueDarstellung(ByVal Darstellen As Boolean)
        ToolStripMenuItem_Beenden.Enabled = Darstellen
        ToolStripMenuItem_EinstellungenLieferanten.Enabled = Darstellen
        ToolStripMenuItem_Import.Enabled = Darstellen
        ToolStripMenuItem_Programmeinstellungen.Enabled = Darstellen
        ToolStripMenuItem_Wartung.Enabled = Darstellen
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Deletes every article whose number falls between "WI-" and "WI-" followed by Z's, first from
    ''' BPArtikel on index "Nr" and then from BPArtikelLieferanten on index "ArtNrAdrNr". The field
    ''' value assigned after SetRangeStart sets the lower bound, the one after SetRangeEnd sets the
    ''' upper bound, and ApplyRange restricts the table to that span.
    ''' </summary>
    Private Sub CmdDiag_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDiag.Click

        BPArtikel.Indices("Nr").Select()
        BPArtikel.First()
        ' Any existing range is cancelled before the new bounds are set so they do not combine
        ' with an earlier filter.
        If BPArtikel.IsRanged() Then
            BPArtikel.CancelRange()
        End If
        BPArtikel.Indices("nr").Select()
        BPArtikel.SetRangeStart()
        BPARTIKEL_ARTNR.AsString = "WI-"
        BPArtikel.SetRangeEnd()
        BPARTIKEL_ARTNR.AsString = "WI-ZZZZZZZZZZZZZZZZZZZZZZZZZZ"
        BPArtikel.ApplyRange()

        While BPArtikel.Eof = False
            BPArtikel.Delete()
            BPArtikel.Next()
        End While

        If BPArtikelLieferanten.IsRanged() Then
            BPArtikelLieferanten.CancelRange()
        End If
        BPArtikelLieferanten.Indices("ArtNrAdrNr").Select()
        BPArtikelLieferanten.SetRangeStart()
        BPArtikelLieferanten_ArtNr.AsString = "WI-"
        BPArtikelLieferanten.SetRangeEnd()
        BPArtikelLieferanten_ArtNr.AsString = "WI-ZZZZZZZZZZZZZZZZZZZZZZZZZZ"
        BPArtikelLieferanten.ApplyRange()
        While BPArtikelLieferanten.Eof = False
            BPArtikelLieferanten.Delete()
            BPArtikelLieferanten.Next()
        End While


    End Sub

    Private Sub ToolStripMenuItem_FernwartungStarten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_FernwartungStarten.Click
        FrmDownload.Fernwartung_starten()
    End Sub

    ''' <summary>
    ''' Does nothing while Gerade_Gestartet is True, then stops itself so the rest runs once. If a
    ''' start-parameter supplier is given, its ID is looked up by code and the import entry named
    ''' "ID,CODE" is clicked. For example, parameter "abc" with ID 7 matches the entry "7,ABC", so a
    ''' match requires the stored code to be upper case.
    ''' </summary>
    Private Sub ErstStartTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ErstStartTimer.Tick
        If Gerade_Gestartet = True Then
            Exit Sub
        End If


        ErstStartTimer.Stop()

        FrmLogin.Hide()

        If Not Programmstartparameter.Lieferant = "" Then
            Dim ID As Long
            Dim eintrag As ToolStripMenuItem
            ID = FBGetIDVALUE("Select id from LIEFERANTEN where kuerzel='" & Programmstartparameter.Lieferant.Replace("'", "''") & "'", Nothing)
            ' Stops at the first matching entry; when none matches, the main window simply stays
            ' open with no child form.
            For Each eintrag In ToolStripMenuItem_Import.DropDownItems
                If eintrag.Name = ID.ToString & "," & Programmstartparameter.Lieferant.ToUpper Then
                    eintrag.PerformClick()
                    Exit Sub
                End If
            Next
        End If

    End Sub
    ''' <summary>
    ''' Expects the manual as a PDF beside the executable. A missing file is logged with code 999
    ''' and reported in a message box; otherwise the file is opened by the shell's default handler,
    ''' and a failure to start it is ignored.
    ''' </summary>
    Private Sub ToolStripMenuItemHilfedateiAufrufen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemHilfedateiAufrufen.Click

        Dim _AcrobatPfad As String
        _AcrobatPfad = Application.StartupPath & "\UniObdetix3 Anleitung.pdf"
        If System.IO.File.Exists(_AcrobatPfad) = False Then
            Meldung = "Kann Hilfedatei: " & _AcrobatPfad & " nicht finden."
            Protokoll.WriteEntry("ToolStripMenuItemHilfedateiAufrufen: " & Meldung, 999)
            MsgBox(Meldung)
        Else
            Try
                System.Diagnostics.Process.Start(_AcrobatPfad)
            Catch ex As Exception

            End Try
        End If

    End Sub

    ''' <summary>
    ''' Sets up the update check for full releases only, with 3613 as the current version and
    ''' non-silent output, then runs it in a modal dialog.
    ''' </summary>
    Private Sub ToolStripMenuItemAufNeueProgrammversionpruefen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemAufNeueProgrammversionpruefen.Click
        mdlCheckForUpdates.Updatecheck.CheckforBeta = False
        mdlCheckForUpdates.Updatecheck.CheckforFull = True
        mdlCheckForUpdates.Updatecheck.URL_PHP_BETA = ""
        mdlCheckForUpdates.Updatecheck.URL_PHP_FULL = "http://www.vendor.example/Dateien/V5/SellaTix/SellaTixVersion.php"
        mdlCheckForUpdates.Updatecheck.CurrentFullVersion = 3613
        mdlCheckForUpdates.Updatecheck.ChangeURLPath = "http://www.vendor.example/Dateien/V5/SellaTix/SellaTixChange.TXT"
        mdlCheckForUpdates.Updatecheck.Silent = False
        Dim updcheck As New FrmCheckforUpdates
        updcheck.ShowDialog()

    End Sub

    Private Sub ToolStripMenuItem_ProtokollordnerÖffnen_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_ProtokollordnerÖffnen.Click
        Protokollordneröffnen()
    End Sub

    ''' <summary>
    ''' Shows the info form embedded below the menu bar, as the import form is, with the menus
    ''' disabled.
    ''' </summary>
    Private Sub ToolStripMenuItem_Info_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Info.Click
        MenueDarstellung(False)
        AnzeigeFormular = New FrmInfo
        AnzeigeFormular.TopLevel = False
        AnzeigeFormular.Parent = Me
        AnzeigeFormular.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        AnzeigeFormular.WindowState = FormWindowState.Normal
        AnzeigeFormular.Show()
        Me.ResizeFormular()

    End Sub

    ''' <summary>
    ''' When MatchingJoinTabelle_Pruefen returns True for the error file in the common application
    ''' data folder, that file is opened in Notepad through ShellandWait; otherwise a message
    ''' reports that no errors were found.
    ''' </summary>
    Private Sub MatchingfehlerAnzeigenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MatchingfehlerAnzeigenToolStripMenuItem.Click
        If MatchingJoinTabelle_Pruefen(CommonAppDataFolder & "\MatchingJoinFehler.txt") = True Then
            ShellandWait("notepad", CommonAppDataFolder & "\MatchingJoinFehler.txt")
        Else
            MessageBox.Show("Keine Matchingfehler gefunden.")
        End If
    End Sub

    ''' <summary>
    ''' Copies the mail settings from stored parameters into FeedbackReceiver before showing the
    ''' feedback form. The recipient differs when IsIde is True, and the port comes from
    ''' IntegerNotDBNull with 25 as its default.
    ''' </summary>
    Private Sub ToolStripMenuItem_AnregungenProblemeMelden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_AnregungenProblemeMelden.Click
        FeedbackReceiver.SMTPAbsender = FBGetProgrammParameter("MAILSMTPABSENDER", FBProgramParameterType.STRING, "APPPARAMETER", Nothing)
        FeedbackReceiver.SMTPAuthPassword = FBGetProgrammParameter("MAILSMTPAUTHPASSWORD", FBProgramParameterType.PASSWORD, "APPPARAMETER", Nothing)
        FeedbackReceiver.SMTPAuthUser = FBGetProgrammParameter("MAILSMTPAUTHUSER", FBProgramParameterType.STRING, "APPPARAMETER", Nothing)
        If IsIde() Then
            FeedbackReceiver.SMTPEmpfaenger = "service@vendor.example"
        Else
            FeedbackReceiver.SMTPEmpfaenger = "info@vendor.example"
        End If
        FeedbackReceiver.SMTPPort = IntegerNotDBNull(CStr(FBGetProgrammParameter("MAILSMTPPort", FBProgramParameterType.STRING, "APPPARAMETER", Nothing)), 25)
        FeedbackReceiver.SMTPServer = FBGetProgrammParameter("MAILSMTPSERVER", FBProgramParameterType.STRING, "APPPARAMETER", Nothing)

        FrmFeedback.Show()
        FrmFeedback.BringToFront()

    End Sub


    ''' <summary>
    ''' Timing run without a transaction: each of the 1000 articles gets the same generated text as
    ''' number and both descriptions, and the total milliseconds are logged.
    ''' </summary>
    Private Sub BGWNEXTtest_DoWork(sender As Object, e As DoWorkEventArgs) Handles BGWNEXTtest.DoWork

        Dim dummypos As Integer = 0

        Dim stopuhr As New Stopwatch
        stopuhr.Start()

        Dim newbarcode As String = ""
        dummypos = 1
        Do
            ' Int(DateAndTime.Timer) is whole seconds since midnight, recomputed on every pass. At
            ' 36000.5 seconds the first number is "BGWT36000_1", and the prefix can change partway
            ' through the run.
            newbarcode = "BGWT" & Int(DateAndTime.Timer) & "_" & dummypos.ToString
            BPArtikel.Append()

            BPARTIKEL_ARTNR.Text = newbarcode
            BPARTIKEL_BEZ1.Text = newbarcode
            BPARTIKEL_BEZ2.Text = newbarcode
            BPArtikel.Post()
            dummypos = dummypos + 1

        Loop While dummypos <= 1000

        Protokoll.WriteEntry("Stopuhr anlegen ohne Transaktion: " & stopuhr.ElapsedMilliseconds, 999)

    End Sub
    Private Sub BGWNEXTtest_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles BGWNEXTtest.RunWorkerCompleted
    End Sub

    ''' <summary>
    ''' Same timing run against BPArtikel2, using prefix "BGWT_" and filling only number and Bez1.
    ''' </summary>
    Private Sub BGWNEXTtest2_DoWork(sender As Object, e As DoWorkEventArgs) Handles BGWNEXTtest2.DoWork
        Dim dummypos As Integer = 0


        Dim stopuhr As New Stopwatch
        stopuhr.Start()

        Dim newbarcode As String = ""
        dummypos = 1
        Do
            newbarcode = "BGWT_" & Int(DateAndTime.Timer) & "_" & dummypos.ToString
            BPArtikel2.Append()

            BPArtikel2_ArtNr.Text = newbarcode
            BPArtikel2.Fields("Bez1").Text = newbarcode
            BPArtikel2.Post()
            dummypos = dummypos + 1

        Loop While dummypos <= 1000
        Protokoll.WriteEntry("Stopuhr anlegen bpapp 2: " & stopuhr.ElapsedMilliseconds, 999)

    End Sub


    Private Sub FrmHauptform_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ResizeFormular()
    End Sub

    ''' <summary>
    ''' Places AnzeigeFormular at the left edge directly under the menu bar and stretches it to the
    ''' window's width and the remaining client height. Errors are ignored, for example when the
    ''' child form has already been disposed.
    ''' </summary>
    Public Sub ResizeFormular()
        Try
            If IsNothing(AnzeigeFormular) = False Then
                AnzeigeFormular.Left = 0
                AnzeigeFormular.Top = Menuleiste.Height

                ' Example: a client height of 320 and a menu bar of 24 give a child 296 high, placed
                ' 24 below the top.
                AnzeigeFormular.Height = Me.ClientSize.Height - Menuleiste.Height
                AnzeigeFormular.Width = Me.Width
                AnzeigeFormular.Refresh()
            End If
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Switches Import, Einstellungen and Info together; child-form handlers call it with False so
    ''' no second child can be opened over the first.
    ''' </summary>
    Public Sub MenueDarstellung(ByVal wirdDargestellt As Boolean)
        ToolStripMenuItem_Import.Enabled = wirdDargestellt
        ToolStripMenuItem_Einstellungen.Enabled = wirdDargestellt
        ToolStripMenuItem_Info.Enabled = wirdDargestellt
    End Sub

    Private Sub ToolStripMenuItem_StatistikordnerÖffnen_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_StatistikordnerÖffnen.Click
        Statistikordner_Öffnen()

    End Sub

    ''' <summary>
    ''' Builds a dataset with an ARTIKEL table of ten rows, "item 0" to "item 9", and writes it as
    ''' XML to a file under c:\temp. It then loads a second XML file through a text reader over its
    ''' contents and passes the result to ShowDSInOutputWindow with the label "Data" and 100.
    ''' </summary>
    Private Sub DemonstrateReadWriteXMLDocumentWithStreamReader()
        ' Create an in-memory DataSet
        Dim DataSet As New DataSet("BPXMLDATASET")

        ' Set the namespace for the XML
        ' DataSet using the namespace URI.
        DataSet.Namespace = "NetFrameWork"

        Dim artikelTabelle As New DataTable("ARTIKEL")

        ' Create an IDENTITY column.
        Dim IDColumn As New DataColumn("id",
            Type.GetType("System.Int32"))

        ' With the default seed 0 and step 1, the ten rows added below receive ids 0 to 9 without
        ' the loop setting them.
        IDColumn.AutoIncrement = True

        ' Create a second DataColumn object and add
        ' both to the DataTable.
        Dim XMLSTRING As String = ""

        Dim strColumnArtNr As New DataColumn("item")

        artikelTabelle.Columns.Add(IDColumn)
        artikelTabelle.Columns.Add(strColumnArtNr)


        ' Add the DataTable to the DataSet.
        DataSet.Tables.Add(artikelTabelle)

        ' Create ten new DataRow objects and add
        ' them to the DataTable
        For i As Integer = 0 To 9
            Dim row As DataRow = artikelTabelle.NewRow()


            ' Column 1 is an IDENTITY column,
            ' no need to set.
            row("item") = "item " & i.ToString


            artikelTabelle.Rows.Add(row)
        Next

        ' Call AcceptChanges to set the RowState of
        ' all the DataRow objects in the DataTable
        ' to Unchanged.
        DataSet.AcceptChanges()

        Call PrintValues(DataSet, "Original DataSet")

        ' Write out the XML document to disk and
        ' free up and resources.

        Dim Filename As String = "c:\temp\XmlDocument.xml"
        ' The dataset is disposed after writing; the second half works only on NewDataSet.
        DataSet.WriteXml(Filename)
        DataSet.Dispose()

        ' Create a new DataSet.
        Dim NewDataSet As New DataSet("NewDataSet")

        NewDataSet.Clear()
        Filename = "C:\temp\xmlbp.xml"
        XMLSTRING = My.Computer.FileSystem.ReadAllText(Filename)

        NewDataSet.ReadXml(New System.Xml.XmlTextReader(New System.IO.StringReader(XMLSTRING)))

        Call PrintValues(NewDataSet, "NewDataset")

        ShowDSInOutputWindow(NewDataSet, "Data", 100)

    End Sub

    Private Sub PrintValues(
                ds As DataSet, label As String)

        For Each table As DataTable In ds.Tables


            For Each row As DataRow In table.Rows

                For Each column As DataColumn In table.Columns()
                Next
            Next
        Next
    End Sub


    ''' <summary>
    ''' Opens the "Lizenz" folder under the common application data folder through the shell; any
    ''' error, such as a missing folder, is ignored.
    ''' </summary>
    Private Sub ToolStripMenuItemLizenzordnerÖffnen_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemLizenzordnerÖffnen.Click

        Dim _p As New ProcessStartInfo
        Try

            _p.FileName = CommonAppDataFolder & "\Lizenz"
            _p.WindowStyle = ProcessWindowStyle.Normal
            Process.Start(_p)
        Catch ex As Exception

        End Try

    End Sub
End Class
