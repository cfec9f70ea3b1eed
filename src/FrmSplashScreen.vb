''' <summary>
''' Start window. It shows itself as soon as it is created, which is the first use of its default
''' instance (FrmLogin_Load, "FrmSplashScreen.Left = 2"). The login only hides it on success, and
''' every path that closes it means the end of the program, so closing it ends the program.
''' </summary>
Public Class FrmSplashScreen

    ' Programm_beenden closes this form again; the flag stops that second close from running the
    ' end twice.
    Private Beendet As Boolean = False

    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        Show()
        Refresh()
    End Sub

    ''' <summary>
    ''' One step on the progress bar (one supplier database checked, NeueDBFelder_Lieferanten).
    ''' </summary>
    Public Sub PBarFortschrittPlus()
        If PBarFortschritt.Value < PBarFortschritt.Maximum Then
            PBarFortschritt.Value += 1
        End If
        PBarFortschritt.Refresh()
    End Sub

    Private Sub FrmSplashScreen_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If Beendet Then Exit Sub
        Beendet = True
        Programm_beenden()
    End Sub
End Class
