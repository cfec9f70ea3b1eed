''' <summary>
''' Field magnifier (Pure_FeldKeyDown): F2 edits a formula box in txtFeld and OK writes it back;
''' F3 shows the preview text. The caller fills txtFeld and the title before ShowDialog.
''' </summary>
Public Class FrmFeldlupe

    Private Sub FrmFeldlupe_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The caret goes to the end, so a long formula can be extended at once.
        txtFeld.SelectionStart = txtFeld.Text.Length
        txtFeld.SelectionLength = 0
        txtFeld.Focus()
    End Sub
End Class
