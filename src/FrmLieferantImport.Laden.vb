' Prepares the supplier import dialog when it opens. It shows the current supplier, checks that
' the supplier table opens and that the field list passes a plausibility check, and then either
' locks the form or presets the option checkboxes and starts a countdown that clicks the start
' button itself. Each checkbox change rebuilds a command line shown in a label, and any user click
' on a checkbox stops the countdown. The cancel button asks every busy background worker to stop.
' Once it has been clicked more than three times, it replaces each worker that is still busy with
' a new one.
Option Explicit On
Imports System.ComponentModel

Partial Public Class FrmLieferantImport
    Inherits System.Windows.Forms.Form

    Private Sub FrmLieferantImport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Countdown in timer ticks. TimerStartImport_Tick subtracts one per tick and clicks the
        ' start button at zero, so 20 means twenty ticks before the import starts.
        StartCounter = 20
        Dim SQL As String = ""
        Cursor = Cursors.WaitCursor
        ' The main form's exit menu item is disabled before any check, so it is off on every path
        ' through this method, including both failure paths.
        With FrmHauptform
            .ToolStripMenuItem_Beenden.Enabled = False
        End With


        lblLiefKuerzel.Text = AktuellerLieferantKuerzel
        ' This text is parsed back with CInt for the table check, so AktuellerLieferantID must
        ' convert to an integer or the load throws.
        lblLiefID.Text = AktuellerLieferantID
        LblAbbruch.Text = "Import startet in " & StartCounter & " Sekunden..."

        ToolTip.SetToolTip(CmdZwischenablage, "Kopiert die Aufrufbefehlszeile in die Zwischenablage.")

        '---- Initialisieren der Optionsfelder----
        chkDownload.BackColor = Color.Transparent
        chkPreisliste.BackColor = Color.Transparent
        chkBilder.BackColor = Color.Transparent
        chkDokumente.BackColor = Color.Transparent
        chkStueckliste.BackColor = Color.Transparent
        chkZubehoer.BackColor = Color.Transparent
        chkReorgMatching.BackColor = Color.Transparent

        '---- Prüfen, ob Lieferantentabelle geöffnet werden kann 
        If FBLieferantTabelleOeffnen(CInt(lblLiefID.Text)) = False Then
            ' Failure path: every control whose name starts with chk is disabled, import and
            ' cancel are turned off, only close and clipboard stay usable, and the countdown timer
            ' is never started.
            Cursor = Cursors.Default
            Meldung = "Die Bearbeitung kann nicht fortgesetzt werden - die Datenbankdatei kann nicht geöffnet werden."
            For Each ctl As Control In AllControls(Me)
                ' Matching uses the lower-cased name, so a control named Chk or CHK counts the
                ' same as chk.
                If ctl.Name.ToLower.StartsWith("chk") Then ctl.Enabled = False
            Next
            CmdAbbruch.Enabled = False
            CmdSchliessen.Enabled = True
            CmdZwischenablage.Enabled = True
            CmdStartImport.Enabled = False
            Exit Sub
        End If
        ' Repaints the form so the supplier labels show before the plausibility check and the
        ' database reads that follow.
        Me.Refresh()

        '---- Prüfen der Büro+ Felder 
        Meldung = MdlBPFelderFB.BPFelder_Plausibelprüfung()
        ' A non-empty result from the plausibility check counts as failure, and its text is
        ' replaced by a fixed instruction. On this path the checkboxes keep their designer state
        ' and the timer stays off.
        If Meldung <> "" Then
            Meldung = "Die Büro+ Feldliste scheint nicht zu stimmen - bitte lesen Sie unter Einstellungen --> Programmeinstellungen bei 'büro+ Felder' die Feldliste neu ein."
            MessageBox.Show(Meldung)
            CmdStartImport.Enabled = False
            CmdAbbruch.Enabled = False
        Else
            '---- Start-Button aktivieren
            For Each ctl As Control In AllControls(Me)
                If ctl.Name.ToLower.StartsWith("chk") Then ctl.Enabled = True
            Next
            CmdAbbruch.Enabled = True
            CmdStartImport.Enabled = True
            CmdZwischenablage.Enabled = True
            CmdSchliessen.Enabled = True
            ' Single quotes in the Kürzel are doubled for the SQL literal, so O'Neil becomes
            ' 'O''Neil'.
            SQL = "Select Lieferantname from Lieferanten where Kuerzel = '" & Replace(lblLiefKuerzel.Text, "'", "''") & "';"
            lblLiefname.Text = FBGetOneStringValue(SQL, "FEHLERFEHLERFEHLER", Nothing)

            '---- Eventhandler für die CheckBox 
            For Each ctl In AllControls(Me)
                If ctl.Name.ToLower.StartsWith("chk") Then
                    AddHandler CType(ctl, CheckBox).CheckedChanged, AddressOf CHKChange
                    AddHandler CType(ctl, CheckBox).Click, AddressOf ChkClick
                End If
            Next

            '---- Checkbox aktivieren, wenn sich dort Bilder, Dokumente oder Stücklisten zum Importieren befinden

            chkBilder.Enabled = FBGetProgrammParameter("IMPORTBILDER", FBProgramParameterType.BOOLEAN, "LIEFPARAMETER", FB_CON_LieferantTabelle)
            ' Per-supplier flags from LIEFPARAMETER set only Enabled. The startup parameters below
            ' set Checked regardless, so a disabled box can still be checked and still add its
            ' switch to the command line.
            chkDokumente.Enabled = FBGetProgrammParameter("IMPORTDOKUMENTE", FBProgramParameterType.BOOLEAN, "LIEFPARAMETER", FB_CON_LieferantTabelle)
            chkStueckliste.Enabled = FBGetProgrammParameter("IMPORTSTUECKLISTEN", FBProgramParameterType.BOOLEAN, "LIEFPARAMETER", FB_CON_LieferantTabelle)
            chkZubehoer.Enabled = FBGetProgrammParameter("IMPORTZUBEHOER", FBProgramParameterType.BOOLEAN, "LIEFPARAMETER", FB_CON_LieferantTabelle)
            chkReorgMatching.Enabled = FBGetProgrammParameter("MATCHINGAKTIV", FBProgramParameterType.BOOLEAN, "LIEFPARAMETER", FB_CON_LieferantTabelle)

            chkBilder.Checked = Programmstartparameter.Bilder
            chkDokumente.Checked = Programmstartparameter.Dokument
            chkDownload.Checked = Programmstartparameter.Download
            ' A true PreislisteImportieren checks the box, but a false one leaves the designer
            ' value unchanged.
            If Programmstartparameter.PreislisteImportieren Then chkPreisliste.Checked = Programmstartparameter.PreislisteImportieren
            ' A locked price list forces both boxes on, because Startparameter_Label emits /PS
            ' only when both are checked.
            If Programmstartparameter.PreislisteMitSperren Then
                chkPreislisteSperren.Checked = True
                chkPreisliste.Checked = True
            End If

            '---- Preisliste importieren , wenn im TarifMatrix-Kürzel kein KEIN vorhanden ist.
            If KeinKuerzelgewuenscht(AktuellerLieferantKuerzel) Then
                ' When KeinKuerzelgewuenscht is true, locking and matching reorganisation are
                ' cleared and disabled. In the Else branch both are enabled, which overrides the
                ' MATCHINGAKTIV value assigned to chkReorgMatching.Enabled above.
                chkPreislisteSperren.Checked = False
                chkPreislisteSperren.Enabled = False
                chkReorgMatching.Checked = False
                chkReorgMatching.Enabled = False
            Else
                chkPreislisteSperren.Enabled = True
                chkReorgMatching.Enabled = True
            End If


            ' MAXDEBUG raises Protokoll_Protokollierstufe to 10 and writes a three-line banner at
            ' level 10. Otherwise the level is set to 0.
            If FBGetProgrammParameter("MAXDEBUG", FBProgramParameterType.BOOLEAN, "APPPARAMETER", Nothing) Then
                Protokoll_Protokollierstufe = 10
                Protokoll.WriteEntry("******************************************************", 10)
                Protokoll.WriteEntry("*** Die maximale Protokollierung ist eingeschaltet ***", 10)
                Protokoll.WriteEntry("******************************************************", 10)
            Else
                Protokoll_Protokollierstufe = 0
            End If

            chkStueckliste.Checked = Programmstartparameter.Stueckliste
            chkZubehoer.Checked = Programmstartparameter.Zubehoer
            ' This runs after the KeinKuerzelgewuenscht block, so here Checked follows only the
            ' startup parameter. The IsIde check below then has the final say.
            chkReorgMatching.Checked = Programmstartparameter.ReorgMatching

            ' Called explicitly because CheckedChanged fires only on a real change. If every
            ' preset matched the designer state, the label would otherwise stay empty.
            Startparameter_Label()
            DGV_ImportStatusInitialisieren()
            ' Outside the IDE, matching reorganisation ends up unchecked and disabled, whatever
            ' the parameters above set.
            If IsIde() = False Then
                chkReorgMatching.Checked = False
                chkReorgMatching.Enabled = False
            End If
            Cursor = Cursors.Default

            ' The countdown starts only here, at the end of the success path.
            TimerStartImport.Start()
        End If
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Uses the form-wide Meldung field as its buffer, so any message stored there earlier is
    ''' overwritten each time a checkbox changes. The path comes from Application.StartupPath, with
    ''' quotes added for paths that contain spaces.
    ''' </summary>
    Sub Startparameter_Label()
        Meldung = "Programmstartparameter: " & vbCrLf
        Meldung = Meldung & Chr(34) & Application.StartupPath & "\SellaTix.exe" & Chr(34)
        Meldung = Meldung & " /L:" & lblLiefKuerzel.Text
        If chkDownload.Checked = True Then Meldung = Meldung & " /DL"
        ' /P and /PS exclude each other, and /PS needs both boxes checked. Example: Kürzel ABC
        ' with download and locked price list gives "...\SellaTix.exe" /L:ABC /DL /PS.
        If chkPreisliste.Checked = True And chkPreislisteSperren.Checked = False Then Meldung = Meldung & " /P"
        If chkPreislisteSperren.Checked = True And chkPreisliste.Checked Then Meldung = Meldung & " /PS"
        ' The remaining switches are independent and are always appended in the order /B, /D, /S,
        ' /Z, /RM.
        If chkBilder.Checked = True Then Meldung = Meldung & " /B"
        If chkDokumente.Checked = True Then Meldung = Meldung & " /D"
        If chkStueckliste.Checked = True Then Meldung = Meldung & " /S"
        If chkZubehoer.Checked = True Then Meldung = Meldung & " /Z"
        If chkReorgMatching.Checked = True Then Meldung = Meldung & " /RM"
        lblStartparameter.Text = Meldung
    End Sub

    ''' <summary>
    ''' Attached in the load handler to every control whose name starts with chk, so any checkbox
    ''' change refreshes the command line.
    ''' </summary>
    Private Sub CHKChange(sender As Object, e As EventArgs)
        Startparameter_Label()
    End Sub

    ''' <summary>
    ''' Any user click on any checkbox stops the countdown and disables cancel. Nothing in this
    ''' handler restarts the timer, so the user must then start the import with CmdStartImport.
    ''' </summary>
    Private Sub ChkClick(sender As Object, e As EventArgs)
        '---- Timer stoppen
        TimerStartImport.Stop()
        LblAbbruch.Text = ""
        CmdAbbruch.Enabled = False
        CmdZwischenablage.Enabled = True
        CmdSchliessen.Enabled = True

    End Sub

    ''' <summary>
    ''' CancelAsync only sets CancellationPending, so each worker stops only when its own work code
    ''' checks that flag. Workers that are not busy are left alone.
    ''' </summary>
    Private Sub CmdAbbruch_Click(sender As Object, e As EventArgs) Handles CmdAbbruch.Click
        TimerStartImport.Stop()
        LblAbbruch.Text = ""
        PBar2.Visible = False
        lblPBar2.Visible = False
        If BGWDownload.IsBusy = True Then BGWDownload.CancelAsync()
        If BGWReorganisieren.IsBusy = True Then BGWReorganisieren.CancelAsync()
        If BGWPreislisteImport.IsBusy = True Then BGWPreislisteImport.CancelAsync()
        If BGWBilder.IsBusy = True Then BGWBilder.CancelAsync()
        If BGWDokumente.IsBusy = True Then BGWDokumente.CancelAsync()
        If BGWStueckliste.IsBusy = True Then BGWStueckliste.CancelAsync()
        If BGWZubehoer.IsBusy = True Then BGWZubehoer.CancelAsync()
        If BGWReorgMatching.IsBusy = True Then BGWReorgMatching.CancelAsync()
        ' The counter grows on every click and is shown in the status grid and logged at level
        ' 999, giving a running count of cancel requests.
        Abbruch_Angefordert_Counter += 1
        DGVStatus_Eintragen(DGVStatustabelle.ARTIKEL, Lettericon.AGREEN, "Abbruch geklickt (" & Abbruch_Angefordert_Counter.ToString & ")")
        Protokoll.WriteEntry("Abbruch geklickt: " & Abbruch_Angefordert_Counter.ToString, 999)


        ' Forced path: once the counter passes 3 (the fourth click if it starts at 0), each worker
        ' that is still busy is disposed and replaced. Its status is also set to ABBRUCH.
        If Abbruch_Angefordert_Counter > 3 Then
            Protokoll.WriteEntry("Abbruch mehr als 3x geklickt...", 999)
            If BGWDownload.IsBusy Then
                Protokoll.WriteEntry("Download war aktiv - abgebrochen.", 999)
                ' Dispose does not stop work code that is already running on the old worker. The
                ' field now points to a fresh worker whose IsBusy is False, with progress
                ' reporting and cancellation turned on again.
                BGWDownload.Dispose()
                BGWDownload = New BackgroundWorker
                BGWDownload.WorkerReportsProgress = True
                BGWDownload.WorkerSupportsCancellation = True
                BGWDownload_Status = BGW_Status.ABBRUCH
            End If
            If BGWReorganisieren.IsBusy Then
                Protokoll.WriteEntry("Reorganisieren war aktiv - abgebrochen.", 999)
                BGWReorganisieren.Dispose()
                BGWReorganisieren = New BackgroundWorker
                BGWReorganisieren.WorkerReportsProgress = True
                BGWReorganisieren.WorkerSupportsCancellation = True
                BGWReorganisieren_Status = BGW_Status.ABBRUCH
            End If
            If BGWPreislisteImport.IsBusy Then
                Protokoll.WriteEntry("Preislisteimport war aktiv - abgebrochen.", 999)
                BGWPreislisteImport.Dispose()
                BGWPreislisteImport = New BackgroundWorker
                BGWPreislisteImport.WorkerReportsProgress = True
                BGWPreislisteImport.WorkerSupportsCancellation = True
                BGWPreislisteimport_Status = BGW_Status.ABBRUCH
            End If
            If BGWBilder.IsBusy Then
                Protokoll.WriteEntry("Bilderimport war aktiv - abgebrochen.", 999)
                BGWBilder.Dispose()
                BGWBilder = New BackgroundWorker
                BGWBilder.WorkerReportsProgress = True
                BGWBilder.WorkerSupportsCancellation = True
                BGWBilderimport_Status = BGW_Status.ABBRUCH
            End If
            If BGWDokumente.IsBusy Then
                Protokoll.WriteEntry("Dokumente war aktiv - abgebrochen.", 999)
                BGWDokumente.Dispose()
                BGWDokumente = New BackgroundWorker
                BGWDokumente.WorkerReportsProgress = True
                BGWDokumente.WorkerSupportsCancellation = True
                BGWDokumente_Status = BGW_Status.ABBRUCH
            End If
            If BGWStueckliste.IsBusy Then
                Protokoll.WriteEntry("Stückliste war aktiv - abgebrochen.", 999)
                BGWStueckliste.Dispose()
                BGWStueckliste = New BackgroundWorker
                BGWStueckliste.WorkerReportsProgress = True
                BGWStueckliste.WorkerSupportsCancellation = True
                BGWStückliste_Status = BGW_Status.ABBRUCH
            End If
            If BGWZubehoer.IsBusy Then
                Protokoll.WriteEntry("Zubehör war aktiv - abgebrochen.", 999)
                BGWZubehoer.Dispose()
                BGWZubehoer = New BackgroundWorker
                BGWZubehoer.WorkerReportsProgress = True
                BGWZubehoer.WorkerSupportsCancellation = True
                BGWZubehör_Status = BGW_Status.ABBRUCH
            End If
            If BGWReorgMatching.IsBusy Then
                Protokoll.WriteEntry("ReorgMatching war aktiv - abgebrochen.", 999)
                BGWReorgMatching.Dispose()
                BGWReorgMatching = New BackgroundWorker
                BGWReorgMatching.WorkerReportsProgress = True
                BGWReorgMatching.WorkerSupportsCancellation = True
                BGWReorgMatching_Status = BGW_Status.ABBRUCH
            End If
            ' Only the forced path hides both progress bars and their labels. An ordinary cancel
            ' click hides only PBar2 and lblPBar2.
            PBar1.Visible = False
            PBar2.Visible = False
            lblPBar1.Visible = False
            lblPBar2.Visible = False

        End If
    End Sub

    ''' <summary>
    ''' The label shows the remaining count after each decrement. Starting from 20 it shows 19 after
    ''' the first tick, and on the twentieth tick the count reaches 0.
    ''' </summary>
    Private Sub TimerStartImport_Tick(sender As Object, e As EventArgs) Handles TimerStartImport.Tick
        StartCounter -= 1
        If StartCounter = 0 Then
            LblAbbruch.Text = "Import startet..."
            CmdAbbruch.Enabled = True
            CmdSchliessen.Enabled = True
            Me.TimerStartImport.Stop()
            ' PerformClick runs the same handler as a manual click on the start button. The timer
            ' is stopped first, so the import is triggered once.
            Me.CmdStartImport.PerformClick()
        Else
            LblAbbruch.Text = "Import startet in " & StartCounter & " Sekunden..."
        End If
    End Sub

    ''' <summary>
    ''' Builds the two-column event log grid. It is called once, on the load success path.
    ''' </summary>
    Private Sub DGV_ImportStatusInitialisieren()
        Dim dgvC As System.Windows.Forms.DataGridViewTextBoxColumn

        dgvC = New DataGridViewTextBoxColumn
        DGVStatus.Columns.Add(dgvC)
        With dgvC
            .HeaderText = "Uhrzeit"
            .Name = "Uhrzeit"
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            ' Applies only to DateTime values, so 5 March at 14:07:09 shows as 05.03. 14:07:09.
            .DefaultCellStyle.Format = "dd.MM. HH:mm:ss"
            .SortMode = DataGridViewColumnSortMode.NotSortable
        End With
        dgvC = New DataGridViewTextBoxColumn
        DGVStatus.Columns.Add(dgvC)
        With dgvC
            .HeaderText = "Ereignis"
            .Name = "Ereignis"
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .DefaultCellStyle.Format = "dd.MM. HH:mm:ss"
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .DefaultCellStyle.WrapMode = DataGridViewTriState.True

        End With
        ' Descending order on Uhrzeit is meant to keep the newest event at the top.
        DGVStatus.Sort(DGVStatus.Columns("Uhrzeit"), ListSortDirection.Descending)
        DGVStatus.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVStatus.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        DGVStatus.RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        ' Users cannot add, delete or reorder rows or columns, and copying to the clipboard is
        ' disabled, so the grid serves only as a display log.
        DGVStatus.AllowUserToAddRows = False
        DGVStatus.AllowUserToDeleteRows = False
        DGVStatus.AllowUserToOrderColumns = False
        DGVStatus.ShowEditingIcon = False
        DGVStatus.ClipboardCopyMode = DataGridViewClipboardCopyMode.Disable
    End Sub


End Class
