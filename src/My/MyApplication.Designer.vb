Namespace My

    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = True
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = True
            Me.ShutDownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.SellaTix.FrmSplashScreen
        End Sub

        Private Sub MyApplication_StartupNextInstance(sender As Object, e As Global.Microsoft.VisualBasic.ApplicationServices.StartupNextInstanceEventArgs) Handles Me.StartupNextInstance
            MsgBox("Die Anwendung läuft bereits." & vbCrLf & "Es wird versucht auf die laufende Anwendung umzuschalten." & vbCrLf & "Wenn das nicht funktioniert, dann die laufende Anwendung die nicht mehr reagiert über den Taskmanager beenden.", MsgBoxStyle.OkOnly)
        End Sub
    End Class
End Namespace
