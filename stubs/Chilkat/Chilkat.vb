' Stand-in for the Chilkat .NET library (HTTP, FTP, JSON): a small working replacement written from
' the callers in src/. Only the members the code calls; transfers go through .NET's own WebClient.
Imports System.Net

Namespace Chilkat

    ' JSON object and array: src/ only holds them in structures (clsChilkatElement.vb), no member is called.
    Public Class JsonObject
    End Class

    Public Class JsonArray
    End Class

    ' HTTP object behind the global ChilKatHTTP (mdlSellaTix.PreislisteDownload).
    Public Class Http
        Public Property Login As String = ""
        Public Property Password As String = ""

        ' Fetches url into localPath. True after success, False after any failure.
        Public Function Download(url As String, localPath As String) As Boolean
            Try
                Using Client As New WebClient
                    If Login <> "" Then Client.Credentials = New NetworkCredential(Login, Password)
                    Client.DownloadFile(url, localPath)
                End Using
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function
    End Class

    ' FTP object behind the global ChilkatFTP: the download code only clears its sign-in data.
    Public Class Ftp2
        Public Property Username As String = ""
        Public Property Password As String = ""
    End Class

End Namespace
