' Handles the UI-thread side of two background import workers, one for documents and one for parts
' lists. When either worker finishes, the progress bar and label are hidden, its Firebird dataset
' table is cleared and disposed, and the outcome is checked in a fixed order: exception, then
' cancellation, then result code 100 as success, with anything else treated as failure. Each
' outcome writes a coloured row to the article status grid through DGVStatus_Eintragen and sets
' that worker's status field to FERTIG or ABBRUCH. Failures also open the log folder and show a
' modal message box. The parts-list worker's progress reports show or hide the bar, add grid rows
' and update the label text.
Imports FirebirdSql.Data.FirebirdClient

Partial Public Class FrmLieferantImport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Dokumentenimport
    ''' BGWDokumente
    ''' </summary>
    Private Sub BGWDokumente_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BGWDokumente.RunWorkerCompleted
        ' Hidden first so the progress display disappears whichever outcome follows.
        PBar1.Visible = False
        lblPBar1.Visible = False

        ' Each table step has its own Try with the exception swallowed, so a missing table or a
        ' failed clear cannot stop the outcome below from being reported or the status field from
        ' being set.
        Try
            FBDataset.Tables("DOKUMENTE").Clear()
        Catch ex As Exception

        End Try

        Try
            FBDataset.Tables("DOKUMENTE").Dispose()
        Catch ex As Exception

        End Try

        ' Error is checked before Cancelled and Result because reading e.Result on a worker that
        ' threw or was cancelled raises an exception instead of returning a value.
        If e.Error IsNot Nothing Then
            Meldung = "Ein Fehler ist bei BGWDokumente aufgetreten. " _
                    & "Bitte mailen Sie das Protokoll zur Überprüfung an Allerex."
            ' The short text goes to the grid before the technical details are appended, so the
            ' grid row stays readable while the log and message box get the full text.
            DGVStatus_Eintragen(DGVStatustabelle.ARTIKEL, Lettericon.PRED, Meldung)
            Meldung &= vbNewLine

            Meldung &= $"Message: {e.Error.Message}{vbNewLine}"
            Meldung &= $"Stacktrace: {e.Error.StackTrace.ToString}{vbNewLine}"
            Meldung &= $"Source: {e.Error.Source}{vbNewLine}"
            ' The inner exception is appended only when one exists.
            If IsNothing(e.Error.InnerException) = False Then
                Meldung &= $"InnerException: { e.Error.InnerException.ToString}{vbNewLine}"
            End If

            Protokoll.WriteErrorEntry("BGWDokumente_" & "RunWorkerCompleted: " & Meldung)
            Protokollordneröffnen()

            MessageBox.Show(Meldung, "FEHLER", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, CType(0, MessageBoxOptions), False)

            ' Every branch ends with Exit Sub, so each run records exactly one outcome and sets
            ' the status field once.
            BGWDokumente_Status = BGW_Status.ABBRUCH
            Exit Sub
        End If

        If e.Cancelled Then
            Meldung = "Abbruch"
            DGVStatus_Eintragen(DGVStatustabelle.ARTIKEL, Lettericon.DRED, Meldung)
            BGWDokumente_Status = BGW_Status.ABBRUCH
            Exit Sub
        End If

        ' 100 is the success code the worker places in e.Result; CInt turns a Nothing result into
        ' 0, which falls through to the failure path.
        If CInt(e.Result) = 100 Then
            Meldung = "Alle Dokumente eingelesen."
            Protokoll.WriteEntry("BGWDokumente_" & "RunWorkerCompleted: " & Meldung, 999)
            DGVStatus_Eintragen(DGVStatustabelle.ARTIKEL, Lettericon.DGREEN, Meldung)
            BGWDokumente_Status = BGW_Status.FERTIG
            Exit Sub
        End If

        ' Reached when the worker neither threw nor was cancelled but returned a value other than
        ' 100; there are no exception details, and unlike the other branches nothing is written to
        ' the log here.
        Meldung = "Ein Fehler ist bei BGWDokumente aufgetreten. " _
                    & "Bitte mailen Sie das Protokoll zur Überprüfung an Allerex."
        DGVStatus_Eintragen(DGVStatustabelle.ARTIKEL, Lettericon.DRED, Meldung)

        Protokollordneröffnen()

        MessageBox.Show(Meldung, "FEHLER", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, CType(0, MessageBoxOptions), False)

        BGWDokumente_Status = BGW_Status.ABBRUCH
        Exit Sub
    End Sub

    ''' <summary>
    ''' Stücklistenimport
    ''' BGWStueckliste
    ''' </summary>
    Private Sub BGWStueckliste_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BGWStueckliste.DoWork
        ' Sets the success code at once without reporting progress, so the completion handler
        ' reaches its 100 branch.
        e.Result = 100
    End Sub

    Private Sub BGWStueckliste_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles BGWStueckliste.ProgressChanged
        ' ReportProgress must pass a BGWProgress as UserState, because Art is read from it
        ' directly.
        Dim myBGWProzess As BGWProgress = e.UserState

        Select Case myBGWProzess.Art
            Case BGWProgressArt.FORTSCHRITTSANZEIGE
                ' Visibility changes and the repaint happen only when the control was hidden, so
                ' repeated progress reports do not force a refresh each time.
                If PBar1.Visible = False Then
                    PBar1.Visible = True
                    Me.Refresh()
                End If

                If lblPBar1.Visible = False Then
                    lblPBar1.Visible = True
                    Me.Refresh()
                End If
            Case BGWProgressArt.FEHLER
                ' Errors reported during the run only add a red grid row; the final status is
                ' still decided in RunWorkerCompleted.
                DGVStatus_Eintragen(DGVStatustabelle.ARTIKEL, Lettericon.DRED, myBGWProzess.Meldung)

            Case BGWProgressArt.MELDUNG
                DGVStatus_Eintragen(DGVStatustabelle.ARTIKEL, Lettericon.DGREEN, myBGWProzess.Meldung)
                ' The same message becomes the label text, and Refresh repaints the form
                ' immediately so it shows at once.
                lblPBar1.Text = myBGWProzess.Meldung

                lblPBar1.Visible = True

                Me.Refresh()


        End Select
    End Sub

    Private Sub BGWStueckliste_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BGWStueckliste.RunWorkerCompleted
        PBar1.Visible = False
        lblPBar1.Visible = False

        Try
            FBDataset.Tables("LIEFERANTSTUECKLISTE").Clear()
        Catch ex As Exception

        End Try

        Try
            FBDataset.Tables("LIEFERANTSTUECKLISTE").Dispose()
        Catch ex As Exception

        End Try


        ' Same order of checks as the documents handler; only the table name, the wording and the
        ' BGWStückliste_Status field differ.
        If e.Error IsNot Nothing Then
            Meldung = "Ein Fehler ist bei BGWStueckliste aufgetreten. " _
                    & "Bitte mailen Sie das Protokoll zur Überprüfung an Allerex."
            DGVStatus_Eintragen(DGVStatustabelle.ARTIKEL, Lettericon.PRED, Meldung)
            Meldung &= vbNewLine

            Meldung &= $"Message: {e.Error.Message}{vbNewLine}"
            Meldung &= $"Stacktrace: {e.Error.StackTrace.ToString}{vbNewLine}"
            Meldung &= $"Source: {e.Error.Source}{vbNewLine}"
            If IsNothing(e.Error.InnerException) = False Then
                Meldung &= $"InnerException: { e.Error.InnerException.ToString}{vbNewLine}"
            End If

            Protokoll.WriteErrorEntry("BGWStueckliste_" & "RunWorkerCompleted: " & Meldung)
            Protokollordneröffnen()

            MessageBox.Show(Meldung, "FEHLER", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, CType(0, MessageBoxOptions), False)

            BGWStückliste_Status = BGW_Status.ABBRUCH
            Exit Sub
        End If

        If e.Cancelled Then
            Meldung = "Abbruch"
            DGVStatus_Eintragen(DGVStatustabelle.ARTIKEL, Lettericon.DRED, Meldung)
            BGWStückliste_Status = BGW_Status.ABBRUCH
            Exit Sub
        End If

        If CInt(e.Result) = 100 Then
            Meldung = "Alle Stücklisten eingelesen."
            Protokoll.WriteEntry("BGWStueckliste_" & "RunWorkerCompleted: " & Meldung, 999)
            DGVStatus_Eintragen(DGVStatustabelle.ARTIKEL, Lettericon.DGREEN, Meldung)
            BGWStückliste_Status = BGW_Status.FERTIG
            Exit Sub
        End If


        Meldung = "Ein Fehler ist bei BGWStueckliste aufgetreten. " _
                 & "Bitte mailen Sie das Protokoll zur Überprüfung an Allerex."
        DGVStatus_Eintragen(DGVStatustabelle.ARTIKEL, Lettericon.DRED, Meldung)

        Protokollordneröffnen()

        MessageBox.Show(Meldung, "FEHLER", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, CType(0, MessageBoxOptions), False)

        BGWStückliste_Status = BGW_Status.ABBRUCH
        Exit Sub
    End Sub
End Class
