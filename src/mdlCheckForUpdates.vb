Module mdlCheckForUpdates

    ''' <summary>
    ''' Set by the callers (FrmLogin, FrmHauptform) right before FrmCheckforUpdates is shown.
    ''' </summary>
    Public Updatecheck As UpdatecheckStruktur

    Public Structure UpdatecheckStruktur
        Dim CheckforBeta As Boolean
        Dim CheckforFull As Boolean
        Dim URL_PHP_BETA As String
        Dim URL_PHP_FULL As String
        Dim CurrentFullVersion As Integer
        Dim ChangeURLPath As String
        Dim Silent As Boolean
    End Structure
End Module
