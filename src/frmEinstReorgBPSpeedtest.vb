' Measures how fast the connected article table can create and then delete a chosen number of
' numbered test records, and shows the timing on a form. The start button hands the record count
' to a BackgroundWorker, whose DoWork removes leftover test records, times the create phase and
' the delete phase separately, and reports messages and percentages back through ProgressChanged.
' RunWorkerCompleted logs the outcome and resets the controls. The cancel button and closing the
' form both request cancellation. On cancellation the worker deletes the records it has already
' created, and FormClosing also removes a fixed-number test record.
Imports System.ComponentModel
Imports BpNT

Public Class FrmEinstReorgBPSpeedtest
    Private Sub FrmEinstReorgBPSpeedtest_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        'Laufenden Test zuerst abbrechen und sein Ende abwarten
        If (BGWSpeedtest.IsBusy) Then
            BGWSpeedtest.CancelAsync()
            While BGWSpeedtest.IsBusy
                Application.DoEvents()
            End While
        End If
        'Testartikel löschen falls noch nicht gelöscht
        If (BPArtikel.IsRanged()) Then
            BPArtikel.CancelRange()
        End If
        ' Any failure during this cleanup is swallowed so that closing the form is never blocked.
        Try
            BPArtikel.First()
            BPArtikel.Indices("Nr").Select()
            BPArtikel.SetKey()
            BPARTIKEL_ARTNR.AsString = "CSSPEEDTEST1234"
            If (BPArtikel.GotoKey) Then
                BPArtikel.Edit()
                BPArtikel.Delete()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FrmEinstReorgBPSpeedtest_Load(sender As Object, e As EventArgs) Handles Me.Load
        Meldung = "Hier haben Sie die Möglichkeit einen Geschwindigkeitstest zu der büro+ Datenbank zu machen." + vbCrLf
        Meldung += "Es ist normal, dass die Geschwindigkeit nicht immer 100%ig identisch ist aber eine grobe Einschätzung können Sie hier schon erkennen." + vbCrLf
        Meldung += "In der büro+ Datenbank werden neue Artikeldatensätze angelegt und diese gleich wieder gelöscht." + vbCrLf
        LblHinweis.Text = Meldung

        Meldung = "Referenzgeschwindigkeiten:" + vbCrLf
        Meldung += "büro+Version 6499" + vbCrLf
        Meldung += "Intel i7 - 12700H, 16GB, lokaler bpServer, 250 Artikel:  3841ms" + vbCrLf
        Meldung += "Intel i7 - 12700H, 16GB, lokaler bpServer, 500 Artikel:  8584ms" + vbCrLf
        Meldung += "AMD Ryzen 7, 4800H, 16GB, lok. bpServer, NVMe HDD, 500 Artikel: 17202ms" + vbCrLf
        LblReferenzgeschwindigkeit.Text = Meldung

        ' Default record count; the combo text is later passed unparsed to the worker.
        ComboAnzahlDatensätze.Text = "500"
    End Sub

    Private Sub CmdTestStart_Click(sender As Object, e As EventArgs) Handles CmdTestStart.Click
        ' The guard keeps a second click from starting a parallel run while the worker is still
        ' busy.
        If (BGWSpeedtest.IsBusy <> True) Then
            CmdAbbruch.Enabled = True
            Me.Refresh()
            Cursor.Current = Cursors.WaitCursor
            'BG-Worker starten
            BGWSpeedtest.RunWorkerAsync(ComboAnzahlDatensätze.Text)
        End If
    End Sub

    ''' <summary>
    ''' Runs on the worker thread and touches the form only through ReportProgress. It cleans up,
    ''' creates bpAnzahl records, then deletes them, timing each phase with the same Stopwatch.
    ''' </summary>
    Private Sub BGWSpeedtest_DoWork(sender As Object, e As DoWorkEventArgs) Handles BGWSpeedtest.DoWork
        Dim worker As BackgroundWorker = CType(sender, BackgroundWorker)
        Dim Progress As New BGWProgress
        Dim i As Integer
        Dim sw As New Stopwatch()
        Dim bpSpeedtestAngelegt As Long
        Dim bpSpeedtestLoeschen As Long
        Dim bpSpeedtestGesamt As Double
        Dim bpAnzahl As Integer
        Dim bpLoeschFehler As Integer

        bpAnzahl = CInt(e.Argument)

        'Meldung an Programmausgabe
        Meldung = "BPSpeedtest mit " + bpAnzahl.ToString + " Datensätzen gestartet: " + CStr(Now) + vbCrLf + "--------------"
        Progress.Art = BGWProgressArt.MELDUNG
        Progress.Meldung = Meldung
        worker.ReportProgress(0, Progress)

        'Bevor wir beginnen, auch sicherstellen, dass keine Testdatensätze mehr existieren
        If (BPArtikel.IsRanged()) Then
            BPArtikel.CancelRange()
        End If
        Try
            'Nummerierte Testdatensätze eines abgebrochenen Laufs löschen
            i = 1
            ' Deletes CSSPEEDTEST1, 2, 3… in order and stops at the first number that is not
            ' found, so if 1–3 exist and 4 is missing, 5 and above stay.
            Do
                BPArtikel.Indices("Nr").Select()
                BPArtikel.SetKey()
                BPArtikel.Fields("ARTNR").AsString = "CSSPEEDTEST" + i.ToString
                If (BPArtikel.GotoKey() = False) Then Exit Do
                BPArtikel.Delete()
                i += 1
            Loop
            BPArtikel.Indices("Nr").Select()
            BPArtikel.SetKey()
            BPARTIKEL_ARTNR.AsString = "CSSPEEDTEST1234"
            If (BPArtikel.GotoKey) Then
                BPArtikel.Delete()
            End If
        Catch ex As Exception
        End Try

        'Nur Testanlage ausführen, wenn keine Abbruch
        If (worker.CancellationPending = True) Then
            e.Cancel = True
            Exit Sub
        Else
            'Speedtest beginnen:

            'Zunächst Testdatensätze anlegen
            sw.Reset()
            sw.Start()
            ' Each number is recorded before Append, so the cancel cleanup also tries numbers
            ' whose insert failed; GotoKey simply finds nothing for those.
            Dim liOfTestdaten As New List(Of String)
            For i = 1 To bpAnzahl
                Try
                    liOfTestdaten.Add("CSSPEEDTEST" + i.ToString)
                    BPArtikel.Append()
                    BPArtikel.Fields("ArtNr").Text = "CSSPEEDTEST" + i.ToString
                    BPArtikel.Fields("BEZ1").Text = "CSSPEEDTEST" + i.ToString
                    BPArtikel.Post()
                Catch ex As Exception
                End Try
                'Fortschritt für BGW ausgeben
                If (i Mod 100 = 0) Then
                    Progress.Art = BGWProgressArt.FORTSCHRITTSANZEIGE
                    Progress.Counter = i
                    Progress.Rekordanzahl = bpAnzahl
                    worker.ReportProgress(CInt((i * 100) / bpAnzahl), Progress)
                    'Abbruch
                    If (worker.CancellationPending = True) Then
                        ' Records created so far are removed before the worker reports
                        ' cancellation, so an aborted run leaves no test data behind.
                        TestdatenLoeschen(liOfTestdaten)
                        e.Cancel = True
                        Exit Sub
                    End If
                End If
            Next
            ' The create time includes the list handling and any swallowed insert exceptions, not
            ' only the database calls.
            bpSpeedtestAngelegt = sw.ElapsedMilliseconds
            Protokoll.WriteEntry("Zeit zum Anlegen: " + bpSpeedtestAngelegt.ToString + " ms", 999)

            'Testdatensätze löschen
            sw.Reset()
            sw.Start()

            ' The counter restarts at 0 so the delete phase reports its own 0–100% progress.
            i = 0
            For Each Eintrag As String In liOfTestdaten
                i += 1
                Try
                    BPArtikel.Indices("Nr").Select()
                    BPArtikel.SetKey()
                    BPArtikel.Fields("ARTNR").AsString = Eintrag
                    If (BPArtikel.GotoKey() = True) Then
                        BPArtikel.Delete()
                    End If
                Catch ex As Exception
                    ' Only exceptions are counted; a key that is not found is skipped without
                    ' raising the error count.
                    bpLoeschFehler += 1
                End Try
                'Fortschritt für BGW ausgeben
                If (i Mod 100 = 0) Then
                    Progress.Art = BGWProgressArt.FORTSCHRITTSANZEIGE
                    Progress.Counter = i
                    Progress.Rekordanzahl = bpAnzahl
                    worker.ReportProgress(CInt((i * 100) / bpAnzahl), Progress)
                    'Abbruch
                    If (worker.CancellationPending = True) Then
                        ' On cancel, the full list is passed again; entries already deleted fail
                        ' GotoKey and are skipped.
                        TestdatenLoeschen(liOfTestdaten)
                        e.Cancel = True
                        Exit Sub
                    End If
                End If
            Next
            bpSpeedtestLoeschen = sw.ElapsedMilliseconds
            Protokoll.WriteEntry("Zeit zum Löschen: " + bpSpeedtestLoeschen.ToString + " ms", 999)

            'Meldung an Programmausgabe und Debug
            bpSpeedtestGesamt = bpSpeedtestAngelegt + bpSpeedtestLoeschen
            Meldung = bpAnzahl.ToString + " Artikeldatensätze angelegt und gleich wieder gelöscht: " + bpSpeedtestGesamt.ToString + " ms"

            Progress.Art = BGWProgressArt.MELDUNG
            Progress.Meldung = Meldung
            worker.ReportProgress(0, Progress)

            'Test beendet
            Meldung = "BPSpeedtest beendet - Testdaten gelöscht."
            If (bpLoeschFehler > 0) Then
                Meldung = "BPSpeedtest beendet - " + bpLoeschFehler.ToString + " Testdatensätze konnten nicht gelöscht werden."
            End If
            Progress.Art = BGWProgressArt.MELDUNG
            Progress.Meldung = Meldung
            worker.ReportProgress(0, Progress)
        End If

        'Abbruch
        If (worker.CancellationPending = True) Then
            e.Cancel = True
        Else
            'Erfolgreich beendet
            e.Result = 100
        End If
    End Sub

    ''' <summary>
    ''' Runs on the UI thread. Progress reports are sent only at multiples of 100, which all pass
    ''' the Mod 50 filter, so each one moves the bar.
    ''' </summary>
    Private Sub BGWSpeedtest_ProgressChanged(sender As Object, e As ProgressChangedEventArgs) Handles BGWSpeedtest.ProgressChanged
        Dim Progress As BGWProgress
        Progress = CType(e.UserState, BGWProgress)

        If (Progress.Art = BGWProgressArt.FEHLER) Then
            txtAblauf.Text = txtAblauf.Text + vbCrLf + CStr(0)
        ElseIf (Progress.Art = BGWProgressArt.FORTSCHRITTSANZEIGE _
            AndAlso (Progress.Counter = 1 Or Progress.Counter Mod 50 = 0 _
            Or Progress.Counter = Progress.Rekordanzahl)) Then
            ' The bar is set up once per run, because RunWorkerCompleted hides it again.
            If (PBarFortschritt.Visible = False) Then
                'Nur Balken mit min. 1, max. Rekordanzahl-Anzahl, wenn weniger als 100%
                PBarFortschritt.Visible = True
                PBarFortschritt.Minimum = 0
                PBarFortschritt.Maximum = 100
            End If
            PBarFortschritt.Value = e.ProgressPercentage
        ElseIf (Progress.Art = BGWProgressArt.MELDUNG) Then
            'Code für oben!
            txtAblauf.Text = Progress.Meldung + vbCrLf + txtAblauf.Text
        End If
    End Sub

    Private Sub BGWSpeedtest_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles BGWSpeedtest.RunWorkerCompleted
        ' Errors take priority over cancellation, and a run only counts as finished when DoWork
        ' set e.Result to 100.
        If Not e.Error Is Nothing Then
            'Fehler
            Meldung = "Ein Fehler ist beim BPSpeedtest aufgetreten." + vbCrLf
            Meldung += e.Error.Message
            txtAblauf.Text = "Fehler!" + vbCrLf + txtAblauf.Text
            Protokoll.WriteErrorEntry("BGWBPSpeedtest: " + Meldung)
            MessageBox.Show(Meldung, "FEHLER", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf (e.Cancelled = True) Then
            'Abbruch
            Protokoll.WriteEntry("BGWBPSpeedtest: ABBRUCH", 999)
            txtAblauf.Text = "Abbruch" + vbCrLf + txtAblauf.Text
        ElseIf (CInt(e.Result) = 100) Then
            Protokoll.WriteEntry("BGWBPSpeedtest: FERTIG", 999)
        Else
            Meldung = "Ein Fehler ist beim BPSpeedtest aufgetreten." + vbCrLf
            Meldung += e.Error.Message
            txtAblauf.Text = "Fehler!" + vbCrLf + txtAblauf.Text
            Protokoll.WriteErrorEntry("BGWBPSpeedtest: " + Meldung)
            MessageBox.Show(Meldung, "FEHLER", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        ' The controls and cursor are reset whatever the outcome, so the next run starts from the
        ' same state.
        PBarFortschritt.Visible = False
        CmdAbbruch.Enabled = False
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub CmdAbbruch_Click(sender As Object, e As EventArgs) Handles CmdAbbruch.Click
        ' This only sets the cancel flag; DoWork acts on it at its next 100-record checkpoint.
        BGWSpeedtest.CancelAsync()
    End Sub

    ''' <summary>
    ''' Deletes each listed article number by key, skipping numbers that are not found. Per-record
    ''' exceptions are swallowed so one failure does not stop the rest.
    ''' </summary>
    Private Sub TestdatenLoeschen(liOfTestdaten As List(Of String))
        For Each Eintrag As String In liOfTestdaten
            Try
                BPArtikel.Indices("Nr").Select()
                BPArtikel.SetKey()
                BPArtikel.Fields("ARTNR").AsString = Eintrag
                If (BPArtikel.GotoKey() = True) Then
                    BPArtikel.Delete()
                End If
            Catch ex As Exception
            End Try
        Next
    End Sub

    Private Sub FrmEinstReorgBPSpeedtest_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Logs each opening of the form once it is displayed.
        Protokoll.WriteEntry("Modul: Einstellungen->Reorg BPSpeedtest wurde aufgerufen", 999)
    End Sub
End Class
