' Keeps one program-wide set of SMTP sender, recipient, server and login settings in a public
' module field.
Imports FirebirdSql.Data.FirebirdClient

Module mdlFeedback


    ''' <summary>
    ''' Until it is assigned, its strings are Nothing, its port is 0 and SSL is False.
    ''' </summary>
    Public FeedbackReceiver As FeedbackStruct


    Public Structure FeedbackStruct
        Dim SMTPAbsender As String
        Dim SMTPPort As Integer
        Dim SMTPEmpfaenger As String
        Dim SMTPAuthPassword As String
        Dim SMTPAuthUser As String
        Dim SMTPServer As String
        Dim SMTPEnableSSL As Boolean
    End Structure
End Module
