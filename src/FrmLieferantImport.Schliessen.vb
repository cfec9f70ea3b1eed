' The close button requests cancellation of whichever background worker is busy and logs a status
' row instead of closing; the form closes only when neither worker is running, and closing
' restores the main form's background, menu and exit item.
Partial Public Class FrmLieferantImport
    Inherits System.Windows.Forms.Form

    Private Sub CmdSchliessen_Click(sender As Object, e As EventArgs) Handles CmdSchliessen.Click
        ' CancelAsync only flags the request, so the form stays open until a later click finds
        ' both workers idle.
        If BGWDownload.IsBusy Then
            DGVStatus_Eintragen(mdlLL_Felder.DGVStatustabelle.ARTIKEL, Lettericon.ARED, "Abbruch - bitte warten...")
            BGWDownload.CancelAsync()
        ElseIf BGWReorganisieren.IsBusy Then
            DGVStatus_Eintragen(mdlLL_Felder.DGVStatustabelle.ARTIKEL, Lettericon.ARED, "Abbruch - bitte warten...")
            BGWReorganisieren.CancelAsync()
        Else
            Try
                Me.Close()
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub FrmLieferantImport_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        FrmHauptform.Hintergrundbild_laden()
        FrmHauptform.Menueleistefuellen()
        FrmHauptform.MenueDarstellung(True)
        FrmHauptform.ToolStripMenuItem_Beenden.Enabled = True
    End Sub

End Class
