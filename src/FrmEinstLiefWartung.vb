''' <summary>
''' Fills this form's fields from the LIEFPARAMETER supplier parameters when it loads and writes
''' them back there when it closes, using the shared form-field helpers.
''' </summary>
Public Class FrmEinstLiefWartung

    Private Sub FrmEinstLiefWartung_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Pure_Formularfelder_Schreiben(Me, "LIEFPARAMETER", FB_CON_LieferantTabelle, Nothing)
    End Sub

    Private Sub FrmEinstLiefWartung_Load(sender As Object, e As EventArgs) Handles Me.Load
        Pure_Formularfelder_Laden(Me, "LIEFPARAMETER", FB_CON_LieferantTabelle, Nothing)
    End Sub
End Class
