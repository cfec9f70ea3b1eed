' Runs a supplier import as a fixed sequence of optional stages: download, price list, pictures,
' documents, bill of materials and accessories. The click handler first checks the field
' assignments stored in the Firebird table and the license, then starts each ticked stage on its
' own BackgroundWorker. While that worker runs, the UI thread keeps pumping messages until the
' stage's status field leaves LAEUFT. The status fields and Abbruch_Angefordert_Counter are shared
' between the handler and the workers, and the handler itself only ever sets a status to LAEUFT.
' The download worker reads its settings from LIEFPARAMETER, runs an optional batch file before
' and after fetching the files, and reports each step through a BGWProgress value.
Imports FirebirdSql.Data.FirebirdClient
Imports PureComponents.EntrySet

Partial Public Class FrmLieferantImport
    Inherits System.Windows.Forms.Form

#Region "Steuerung, Benutzerschnittstelle"

    ''' <summary>
    ''' Orchestrates one whole import run on the UI thread. A stage that ends in any status other
    ''' than FERTIG, or any cancel request, jumps to komplett_fertig. That jump skips the final
    ''' "Komplett abgearbeitet" log and the shutdown done in start-parameter mode, but the buttons
    ''' are still re-enabled.
    ''' </summary>
    Private Sub CmdStartImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdStartImport.Click
        Dim fbcmd As New FbCommand

        ' Resets the cancel counter so a cancel request from an earlier run cannot abort this one
        ' at the first stage check.
        Abbruch_Angefordert_Counter = 0

        ' Stage boxes are reset here and turned LawnGreen as each stage is passed, so the colours
        ' show how far this run got.
        chkDownload.BackColor = Color.Transparent
        chkReorgMatching.BackColor = Color.Transparent
        chkPreisliste.BackColor = Color.Transparent
        chkBilder.BackColor = Color.Transparent
        chkDokumente.BackColor = Color.Transparent
        chkStueckliste.BackColor = Color.Transparent
        chkZubehoer.BackColor = Color.Transparent

        ' Closing stays disabled during the checks below; every early Exit Sub re-enables it
        ' before leaving.
        CmdSchliessen.Enabled = False

        If chkDokumente.Checked = False _
        And chkReorgMatching.Checked = False _
        And chkPreisliste.Checked = False _
        And chkBilder.Checked = False _
        And chkDokumente.Checked = False _
        And chkStueckliste.Checked = False _
        And chkDownload.Checked = False _
        And chkZubehoer.Checked = False Then
            ' With a supplier start parameter there is no user to ask, so the error is only
            ' logged. The jump to komplett_abbrechen then takes the normal finishing path,
            ' including closing the login and splash forms.
            If Programmstartparameter.Lieferant <> "" Then
                Meldung = "Es ist nichts angehakt, bzw. der Startparameter ist falsch - bitte Protokoll beachten."
                Protokoll.WriteErrorEntry(Meldung)
                GoTo komplett_abbrechen
            Else
                MessageBox.Show("Es ist nichts angehakt, was getan werden soll... Bitte mind. 1 Auswahl treffen.", "Nichts ausgewählt...", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                CmdSchliessen.Enabled = True
                Exit Sub
            End If
        End If

        ' Flags are stored as text and compared in upper case, so 'true' and 'TRUE' both count.
        ' Any active field that must react to a difference but has no assignment blocks the start.
        Dim anz1 As Long = FBGetIntegerVALUE("select count(*) as anz from feldzuweisungen where trim(feldzuweisungen.feldzuweisung)='' and upper(feldzuweisungen.unterschied)='TRUE' AND upper(feldzuweisungen.inaktiv)='FALSE';", FB_CON_LieferantTabelle)

        ' Feldzuweisungen checken...
        If anz1 > 0 Then
            Meldung = "ACHTUNG - bei der Feldzuweisung stimmt was nicht. Es gibt Felder, die auf 'Unterschied' reagieren sollen - da ist aber keine Feldzuweisung hinterlegt." & vbNewLine
            Meldung = Meldung & "Prüfen Sie die Felder !"
            MessageBox.Show(Meldung, "FEHLER!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            CmdSchliessen.Enabled = True
            Exit Sub
        End If

        ' At least one assigned field must be flagged for difference checking. Unlike the query
        ' above, this count does not filter on inaktiv.
        Dim anz As Long = FBGetIntegerVALUE("select count(*) as anz from feldzuweisungen where trim(feldzuweisungen.feldzuweisung)<>'' and upper(feldzuweisungen.unterschied)='TRUE';", FB_CON_LieferantTabelle)
        ' Feldzuweisungen checken...
        If anz = 0 Then
            Meldung = "ACHTUNG - bei der Feldzuweisung stimmt was nicht. Es gibt kein Feld, das auf Unterschied geprüft werden soll." & vbNewLine
            Meldung = Meldung & "Prüfen Sie die Felder !"
            MessageBox.Show(Meldung, "FEHLER!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            CmdSchliessen.Enabled = True
            Exit Sub
        End If

        ' Check Feldzuweisungen
        If Not Feldzuweisungcheck() Then
            Meldung = "ACHTUNG - bei den Feldzuweisungen stimmt was nicht." & vbNewLine
            Meldung = Meldung & "Folgende Felder MÜSSEN zugewiesen sein - sonst funktioniert kein Import:" & vbNewLine
            Meldung = Meldung & "ARTNR (Bestell bzw. Artikelnummer beim Lieferant)" & vbNewLine
            MessageBox.Show(Meldung, "FEHLER!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            CmdSchliessen.Enabled = True
            Exit Sub
        End If

        ' *****************************************************************************************************************
        ' Lizenz prüfen bzw. anzeigen:
        If Lizenz = False Then
            Meldung = "Es konnte keine gültige Lizenz für SellaTix gefunden werden." & vbNewLine
            Meldung = Meldung & "Bitte fordern Sie eine Lizenz oder DEMO Lizenz bei Allerex an." & vbNewLine
            Meldung = Meldung & "Der Vorgang kann hier nicht fortgesetzt werden."
            MessageBox.Show(Meldung, "Keine Lizenz...", MessageBoxButtons.OK, MessageBoxIcon.Question)
            CmdSchliessen.Enabled = True
            Exit Sub
        End If

        ' In demo mode the user must confirm explicitly; the default button is No, so pressing
        ' Enter cancels.
        If SelvolioLizenz.IST_Demoversion = True Then
            Meldung = "Es wurde nur eine DEMO Lizenz erkannt." & vbNewLine
            Meldung = Meldung & "Wenn Sie nun fortsetzen werden max. 50 Artikel aus Ihrer Quelldatei synchronisiert." & vbNewLine
            Meldung = Meldung & "Bitte beachten Sie:" & vbNewLine
            Meldung = Meldung & "Haben Sie bereits mehr als 50 Artikel mit diesem Lieferantenpräfix im büro+ werden unter Umständen Artikel gesperrt." & vbNewLine
            Meldung = Meldung & "Fortfahren?"
            Dim Ergebnis As DialogResult = MessageBox.Show(Meldung, "DEMO LIZENZ erkannt", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            CmdSchliessen.Enabled = True
            If Ergebnis = System.Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
        End If

        Meldung = ""
        If Meldung <> "" Then
            Meldung = Meldung & vbNewLine & "Wie ein Index Feld anzulegen ist, ist in der Anleitung von SellaTix bebildert beschrieben."
            MessageBox.Show("Folgende Index Felder müssen freigeschaltet werden: " & vbNewLine & Meldung, "Indices fehlen", MessageBoxButtons.OK, MessageBoxIcon.Error)
            CmdSchliessen.Enabled = True
            Exit Sub
        End If

        ' *****************************************************************************************************************

        DGVStatus.Visible = True

        PBar1.Maximum = 100
        PBar1.Minimum = 0
        PBar1.Value = 0
        PBar1.Visible = False

        ' Start is disabled and Abbruch enabled for the duration of the run. The labels at the end
        ' reverse this.
        CmdStartImport.Enabled = False
        TimerStartImport.Stop()
        CmdAbbruch.Enabled = True
        CmdSchliessen.Enabled = False
        CmdZwischenablage.Enabled = False
        Me.Refresh()

        ' The checkbox state is copied into a field before any worker starts, so the value is
        ' fixed for the whole run.
        PreislisteMitSperren = chkPreislisteSperren.Checked

        Meldung = "Der Preisimport wurde gestartet. *********************************************  "
        Meldung = Meldung & lblLiefname.Text & " - " & lblLiefKuerzel.Text & " - " & FB_CON_LieferantTabelle.Database.ToString
        Protokoll.WriteEntry(Meldung, 999)

        ' Häkchen zählen
        Dim anz2 As Integer = 0
        ' Counts every ticked control whose name starts with chk, including option boxes such as
        ' chkPreislisteSperren, not only stage boxes. Every such control must be a CheckBox or the
        ' CType throws.
        For Each ctl In AllControls(Me)
            If ctl.Name.ToLower.StartsWith("chk") Then
                If CType(ctl, CheckBox).Checked Then
                    anz2 += 1
                End If
            End If
        Next

        ' PBar2 advances by one per completed stage, so with three boxes ticked, Maximum is 3 and
        ' each finished stage adds 1.
        PBar2.Maximum = anz2
        PBar2.Minimum = 0
        PBar2.Value = 0
        PBar2.Visible = True
        lblPBar2.Visible = True
        Me.Refresh()

        LL_Define_Fields_LastField = ""

#Region "Download"
        ' Stage pattern repeated below: log, mark the status LAEUFT, start the worker, wait, then
        ' either count progress or abort the run.
        If chkDownload.Checked = True Then

            Meldung = "Die Preisdateien werden heruntergeladen."
            Protokoll.WriteEntry("1. --------------------------------------------" & vbNewLine &
                                 Meldung, 999)
            lblPBar2.Text = Meldung
            Me.Refresh()

            DGVStatus_Eintragen(DGVStatustabelle.ARTIKEL, Lettericon.DGREEN, "Download der Preislisten läuft")

            BGWDownload_Status = BGW_Status.LAEUFT

            ' BGW Download
            If BGWDownload.IsBusy = True Then
                BGWDownload.Dispose()
                BGWDownload = New System.ComponentModel.BackgroundWorker
                BGWDownload.WorkerReportsProgress = True
                BGWDownload.WorkerSupportsCancellation = True
            End If
            BGWDownload.RunWorkerAsync()

            ' Busy-waits with DoEvents so the Abbruch button and progress events keep working. Any
            ' cancel request triggers CancelAsync on each pass. Once the counter exceeds 3, for
            ' example after four clicks, the loop is left even though the worker may still be
            ' running.
            Do Until BGWDownload_Status <> BGW_Status.LAEUFT
                If Abbruch_Angefordert_Counter > 0 Then
                    BGWDownload.CancelAsync()
                End If
                If Abbruch_Angefordert_Counter > 3 Then
                    Exit Do
                End If
                Application.DoEvents()
            Loop

            ' Or evaluates both sides. A forced exit leaves the status at LAEUFT, which is not
            ' FERTIG, so the run stops here just as it does after an error or cancellation.
            If BGWDownload_Status <> BGW_Status.FERTIG Or Abbruch_Angefordert_Counter > 0 Then
                GoTo komplett_fertig
            End If

            PBar2.Value += 1
            lblPBar2.Text = "Preislisten komplett eingelesen."
            Me.Refresh()
        Else

            Meldung = "Die Preisdateien sollen nicht heruntergeladen werden."
            Protokoll.WriteEntry("1. --------------------------------------------" & vbNewLine &
                                 Meldung, 999)
        End If
        ' Marked green whether or not the stage ran, meaning only that this point was passed.
        chkDownload.BackColor = Color.LawnGreen
#End Region

#Region "Preisliste"
        ' Same wait-and-abort pattern as the download stage, using BGWPreislisteImport and its own
        ' status field.
        If chkPreisliste.Checked = True Then

            Meldung = "Artikel werden synchronisiert..."
            Protokoll.WriteEntry("4. --------------------------------------------" & vbNewLine &
                                 Meldung, 999)
            lblPBar2.Text = Meldung
            Me.Refresh()

            DGVStatus_Eintragen(DGVStatustabelle.ARTIKEL, Lettericon.DGREEN, "Preisliste wird synchronisiert...")

            BGWPreislisteimport_Status = BGW_Status.LAEUFT

            ' BGW Preislisteimport
            If BGWPreislisteImport.IsBusy = True Then
                BGWPreislisteImport.Dispose()
                BGWPreislisteImport = New System.ComponentModel.BackgroundWorker
                BGWPreislisteImport.WorkerReportsProgress = True
                BGWPreislisteImport.WorkerSupportsCancellation = True
            End If
            ' The replacement check above lets RunWorkerAsync run without an
            ' InvalidOperationException even if an older price-list worker is still busy.
            BGWPreislisteImport.RunWorkerAsync()

            Do Until BGWPreislisteimport_Status <> BGW_Status.LAEUFT
                If Abbruch_Angefordert_Counter > 0 Then
                    BGWPreislisteImport.CancelAsync()
                End If
                If Abbruch_Angefordert_Counter > 3 Then
                    Exit Do
                End If
                Application.DoEvents()
            Loop

            ' Stopping here also skips the picture, document, bill-of-materials and accessory
            ' stages that follow.
            If BGWPreislisteimport_Status <> BGW_Status.FERTIG Or Abbruch_Angefordert_Counter > 0 Then
                GoTo komplett_fertig
            End If

            PBar2.Value += 1
            lblPBar2.Text = "Preisliste wurde synchronisiert."
            Protokoll.WriteEntryProcedure("Preisliste wurde synchronisiert", 999)
            Me.Refresh()
        Else

            Meldung = "Die Preisliste soll nicht synchronisiert werden."
            Protokoll.WriteEntry("4. --------------------------------------------" & vbNewLine &
                                 Meldung, 999)
        End If
        chkPreisliste.BackColor = Color.LawnGreen
#End Region

#Region "Bilder"
        ' A disabled box skips both the work and the "not loaded" log entry, yet its colour is
        ' still set to green below.
        If chkBilder.Checked = True And chkBilder.Enabled = True Then

            Meldung = "Bilder werden geladen..."
            Protokoll.WriteEntry("5. --------------------------------------------" & vbNewLine &
                                 Meldung, 999)
            lblPBar2.Text = Meldung
            Me.Refresh()
            DGVStatus_Eintragen(DGVStatustabelle.ARTIKEL, Lettericon.BGREEN, "Bilder werden geladen...")
            BGWBilderimport_Status = BGW_Status.LAEUFT

            ' BGW Bilderimport
            If BGWBilder.IsBusy = True Then
                BGWBilder.Dispose()
                BGWBilder = New System.ComponentModel.BackgroundWorker
                BGWBilder.WorkerReportsProgress = True
                BGWBilder.WorkerSupportsCancellation = True
            End If
            BGWBilder.RunWorkerAsync()

            Do Until BGWBilderimport_Status <> BGW_Status.LAEUFT
                If Abbruch_Angefordert_Counter > 0 Then
                    BGWBilder.CancelAsync()
                End If
                If Abbruch_Angefordert_Counter > 3 Then
                    Exit Do
                End If
                Application.DoEvents()
            Loop

            If BGWBilderimport_Status <> BGW_Status.FERTIG Or Abbruch_Angefordert_Counter > 0 Then
                GoTo komplett_fertig
            End If

            PBar2.Value += 1
            lblPBar2.Text = "Bilder wurden geladen."
            Me.Refresh()
        ElseIf chkBilder.Enabled = True Then
            Meldung = "Die Bilder sollen nicht geladen werden."
            Protokoll.WriteEntry("5. --------------------------------------------" & vbNewLine &
                                 Meldung, 999)
        End If
        ' Any exception from setting the colour is swallowed, so it can never stop the remaining
        ' stages.
        Try
            chkBilder.BackColor = Color.LawnGreen
        Catch ex As Exception

        End Try
#End Region

#Region "Dokumente"
        ' Same pattern for documents, with BGWDokumente and BGWDokumente_Status.
        If chkDokumente.Checked = True And chkDokumente.Enabled = True Then

            Meldung = "Dokumente werden geladen..."
            Protokoll.WriteEntry("6. --------------------------------------------" & vbNewLine &
                                 Meldung, 999)
            lblPBar2.Text = Meldung
            Me.Refresh()

            DGVStatus_Eintragen(DGVStatustabelle.ARTIKEL, Lettericon.DGREEN, "Dokumente werden geladen...")

            BGWDokumente_Status = BGW_Status.LAEUFT

            ' BGW Dokumente
            If BGWDokumente.IsBusy = True Then
                BGWDokumente.Dispose()
                BGWDokumente = New System.ComponentModel.BackgroundWorker
                BGWDokumente.WorkerReportsProgress = True
                BGWDokumente.WorkerSupportsCancellation = True
            End If
            BGWDokumente.RunWorkerAsync()

            Do Until BGWDokumente_Status <> BGW_Status.LAEUFT
                If Abbruch_Angefordert_Counter > 0 Then
                    BGWDokumente.CancelAsync()
                End If
                If Abbruch_Angefordert_Counter > 3 Then
                    Exit Do
                End If
                Application.DoEvents()
            Loop

            ' A failed or cancelled document stage ends the run before the bill-of-materials and
            ' accessory stages.
            If BGWDokumente_Status <> BGW_Status.FERTIG Or Abbruch_Angefordert_Counter > 0 Then
                GoTo komplett_fertig
            End If

            PBar2.Value += 1
            lblPBar2.Text = "Dokumente wurden geladen."
            Me.Refresh()
        ElseIf chkDokumente.Enabled = True Then
            Meldung = "Die Dokumente sollen nicht geladen werden."
            Protokoll.WriteEntry("6. --------------------------------------------" & vbNewLine &
                                 Meldung, 999)
        End If
        Try
            chkDokumente.BackColor = Color.LawnGreen
        Catch ex As Exception

        End Try
#End Region

        ' Bill-of-materials stage. It follows the same pattern as the regions above but sits
        ' outside any region.
        If chkStueckliste.Checked = True And chkStueckliste.Enabled = True Then
            ' Stücklisten Import
            Meldung = "Stückliste wird eingelesen..."
            Protokoll.WriteEntry("8. --------------------------------------------" & vbNewLine & Meldung, 999)
            lblPBar2.Text = Meldung
            Me.Refresh()

            DGVStatus_Eintragen(DGVStatustabelle.ARTIKEL, Lettericon.DGREEN, "Stückliste wird eingelesen...")

            BGWStückliste_Status = BGW_Status.LAEUFT

            ' BGW Stückliste
            If BGWStueckliste.IsBusy = True Then
                BGWStueckliste.Dispose()
                BGWStueckliste = New System.ComponentModel.BackgroundWorker
                BGWStueckliste.WorkerReportsProgress = True
                BGWStueckliste.WorkerSupportsCancellation = True
            End If
            BGWStueckliste.RunWorkerAsync()

            Do Until BGWStückliste_Status <> BGW_Status.LAEUFT
                If Abbruch_Angefordert_Counter > 0 Then
                    BGWStueckliste.CancelAsync()
                End If
                If Abbruch_Angefordert_Counter > 3 Then
                    Exit Do
                End If
                Application.DoEvents()
            Loop

            ' The check uses the umlaut-named status field BGWStückliste_Status, which differs
            ' from the worker's name BGWStueckliste.
            If BGWStückliste_Status <> BGW_Status.FERTIG Or Abbruch_Angefordert_Counter > 0 Then
                GoTo komplett_fertig
            End If

            PBar2.Value += 1
            lblPBar2.Text = "Stücklisten wurden eingelesen."
            Me.Refresh()
        ElseIf chkStueckliste.Enabled = True Then
            Meldung = "Stücklisten sollen nicht eingelesen werden."
            Protokoll.WriteEntry("8. --------------------------------------------" & vbNewLine & Meldung, 999)
        End If
        Try
            chkStueckliste.BackColor = Color.LawnGreen
        Catch ex As Exception

        End Try

#Region "Zubehör"
        ' Last stage; success here falls straight through to komplett_abbrechen.
        If chkZubehoer.Checked = True And chkZubehoer.Enabled = True Then
            ' Zubehörlisten Import
            Meldung = "Zubehör wird eingelesen..."
            Protokoll.WriteEntry("9. --------------------------------------------" & vbNewLine & Meldung, 999)
            lblPBar2.Text = Meldung
            Me.Refresh()

            DGVStatus_Eintragen(DGVStatustabelle.ARTIKEL, Lettericon.DGREEN, "Zubehör wird eingelesen...")

            BGWZubehör_Status = BGW_Status.LAEUFT

            ' BGW Zubehör
            If BGWZubehoer.IsBusy = True Then
                BGWZubehoer.Dispose()
                BGWZubehoer = New System.ComponentModel.BackgroundWorker
                BGWZubehoer.WorkerReportsProgress = True
                BGWZubehoer.WorkerSupportsCancellation = True
            End If
            BGWZubehoer.RunWorkerAsync()

            ' The status field is BGWZubehör_Status, with an umlaut, while the worker is
            ' BGWZubehoer.
            Do Until BGWZubehör_Status <> BGW_Status.LAEUFT
                If Abbruch_Angefordert_Counter > 0 Then
                    BGWZubehoer.CancelAsync()
                End If
                If Abbruch_Angefordert_Counter > 3 Then
                    Exit Do
                End If
                Application.DoEvents()
            Loop

            If BGWZubehör_Status <> BGW_Status.FERTIG Or Abbruch_Angefordert_Counter > 0 Then
                GoTo komplett_fertig
            End If

            PBar2.Value += 1
            lblPBar2.Text = "Zubehör wurde eingelesen."
            Me.Refresh()
        ElseIf chkZubehoer.Enabled = True Then
            Meldung = "Zubehör soll nicht eingelesen werden."
            Protokoll.WriteEntry("9. --------------------------------------------" & vbNewLine & Meldung, 999)
        End If
        Try
            chkZubehoer.BackColor = Color.LawnGreen
        Catch ex As Exception

        End Try

#End Region

        ' --------------------------------------------------
komplett_abbrechen:

        ' Blocks the UI thread for one second before the final status entry is written.
        Threading.Thread.Sleep(1000)

        ' Fenster bezüglich Status unten links updaten
        DGVStatus_Eintragen(DGVStatustabelle.ARTIKEL, Lettericon.DGREEN, "Alle Punkte abgearbeitet - FERTIG!")

        Meldung = "Komplett abgearbeitet."
        Protokoll.WriteEntry("FERTIG --------------------------------------------" & vbNewLine &
                             Meldung, 999)
        lblPBar2.Visible = False
        PBar2.Visible = False

        ' Bei Aufruf mit Startparameter Protokoll schließen und Fenster beenden:
        If Programmstartparameter.Lieferant <> "" Then
            BPAPP_ComObject_loeschen(True)
            Protokoll.Close()
            Cursor.Current = Cursors.Default
            FrmLogin.Close()
            FrmSplashScreen.Close()
        End If

        ' gleich wieder zuschalten.
komplett_fertig:
        ' Reached after success, abort or early failure; restores the buttons so another run can
        ' be started.
        PBar2.Visible = False
        lblPBar2.Visible = False
        CmdStartImport.Enabled = True
        CmdAbbruch.Enabled = False
        CmdZwischenablage.Enabled = True
        CmdSchliessen.Enabled = True
        Me.Refresh()

    End Sub

    ''' <summary>
    ''' Runs on a worker thread. Meldung is the same member the click handler uses, so both threads
    ''' write it. Every ReportProgress passes 0 as the percentage and carries the real information
    ''' in the BGWProgress object.
    ''' </summary>
    Private Sub BGWDownload_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BGWDownload.DoWork

        ' Download 
        Dim PORUW As String = FBGetProgrammParameter("WebDownloadPreisliste", FBProgramParameterType.STRING, "LIEFPARAMETER", FB_CON_LieferantTabelle)
        ' The folder, download source and both batch settings are read from LIEFPARAMETER over
        ' FB_CON_LieferantTabelle each time the worker starts.
        Dim Li_PreisOrdner As String = FBGetProgrammParameter("LokalOrdnerPreise", FBProgramParameterType.STRING, "LIEFPARAMETER", FB_CON_LieferantTabelle)
        Dim WebDownloadPreislisteBatch As String = FBGetProgrammParameter("webdownloadpreislistebatch", FBProgramParameterType.STRING, "LIEFPARAMETER", FB_CON_LieferantTabelle)
        Dim WebDownloadPreislisteBatchVorher As String = FBGetProgrammParameter("webdownloadpreislistebatchvorher", FBProgramParameterType.STRING, "LIEFPARAMETER", FB_CON_LieferantTabelle)
        Dim ProgressInfo As BGWProgress = Nothing

        Dim BGW As System.ComponentModel.BackgroundWorker = CType(sender, System.ComponentModel.BackgroundWorker)

        ' Preislistenordner
        If Strings.Right(Li_PreisOrdner, 1) <> IO.Path.DirectorySeparatorChar Then
            Li_PreisOrdner = Li_PreisOrdner & IO.Path.DirectorySeparatorChar
        End If

        ' A missing target folder is reported with Art FEHLER, and e.Cancel makes the worker
        ' finish as cancelled before anything is run or downloaded.
        If System.IO.Directory.Exists(Li_PreisOrdner) = False Then
            ProgressInfo.Art = BGWProgressArt.FEHLER
            Meldung = "Der Zielordner: " & Li_PreisOrdner & " existiert nicht - bitte prüfen."
            ProgressInfo.Counter = 0
            ProgressInfo.Meldung = Meldung
            BGW.ReportProgress(0, ProgressInfo)
            e.Cancel = True
            Exit Sub
        End If

        ProgressInfo.Art = BGWProgressArt.MELDUNG
        Meldung = "Dateien werden geladen."
        ProgressInfo.Counter = 0
        ProgressInfo.Meldung = Meldung
        BGW.ReportProgress(0, ProgressInfo)

        ' The pre-download batch is optional. Its failure is only logged and reported; the
        ' download still proceeds.
        If WebDownloadPreislisteBatchVorher <> "" Then
            Meldung = "Batchdatei (vorher) läuft..."
            ProgressInfo.Meldung = Meldung
            ProgressInfo.Art = BGWProgressArt.MELDUNG
            BGW.ReportProgress(0, ProgressInfo)
            If BatchDateiAusführen(WebDownloadPreislisteBatchVorher) = True Then
                Meldung = "Batchdatei (vorher) fertig..."
            Else
                Meldung = "Fehler bei Batchdatei (vorher) ..."
                Protokoll.WriteErrorEntry(Meldung)
            End If
            ProgressInfo.Meldung = Meldung
            ProgressInfo.Art = BGWProgressArt.MELDUNG
            BGW.ReportProgress(0, ProgressInfo)
        End If

        ' Checken ob abgebrochen wurde:
        If BGW.CancellationPending Then
            e.Cancel = True
            Exit Sub
        End If

        ' Preisliste WEB Download
        Dim PreislisteDownload_stat As PreislisteDownloadStat = PreislisteDownload(PORUW, Li_PreisOrdner)
        ' Zero downloaded files counts as failure. The message includes the reason returned by
        ' PreislisteDownload, and the worker ends as cancelled.
        If PreislisteDownload_stat.Anzahl = 0 Then
            Meldung = "Es konnten keine Dateien geladen werden. " & PreislisteDownload_stat.Meldung
            ProgressInfo.Meldung = Meldung
            ProgressInfo.Art = BGWProgressArt.FEHLER
            BGW.ReportProgress(0, ProgressInfo)
            e.Cancel = True
            Exit Sub
        Else
            ' Chooses the singular wording for exactly one file, for example "1 Datei"; 3 files
            ' give "3 Dateien erfolgreich geladen."
            If PreislisteDownload_stat.Anzahl = 1 Then
                Meldung = "1 Datei erfolgreich geladen."
            Else
                Meldung = PreislisteDownload_stat.Anzahl & " Dateien erfolgreich geladen."
            End If
            ProgressInfo.Meldung = Meldung
            ProgressInfo.Art = BGWProgressArt.MELDUNG
            BGW.ReportProgress(0, ProgressInfo)
        End If

        ' Checken ob abgebrochen wurde:
        If BGW.CancellationPending Then
            e.Cancel = True
            Exit Sub
        End If

        ' The post-download batch runs only after at least one file was loaded, and like the
        ' pre-download batch, its failure does not fail the stage.
        If WebDownloadPreislisteBatch <> "" Then
            Meldung = "Batchdatei (nachher) läuft..."
            ProgressInfo.Meldung = Meldung
            ProgressInfo.Art = BGWProgressArt.MELDUNG
            BGW.ReportProgress(0, ProgressInfo)
            If BatchDateiAusführen(WebDownloadPreislisteBatch) = True Then
                Meldung = "Batchdatei (nachher) fertig..."
            Else
                Meldung = "Fehler bei Batchdatei (nachher) ..."
                Protokoll.WriteErrorEntry(Meldung)
            End If
            ProgressInfo.Meldung = Meldung
            ProgressInfo.Art = BGWProgressArt.MELDUNG
            BGW.ReportProgress(0, ProgressInfo)
        End If

        ' Checken ob abgebrochen wurde:
        If BGW.CancellationPending Then
            e.Cancel = True
            Exit Sub
        End If

        ' Set only on the success path; every earlier Exit Sub ends the worker with e.Cancel set
        ' instead.
        e.Result = 100
    End Sub

#End Region

End Class
