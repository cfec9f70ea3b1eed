Imports System.IO
Imports System.Net

Public Class FrmCheckforUpdates

    ''' <summary>
    ''' Asks Updatecheck.URL_PHP_FULL for the newest version (digits of the answer, e.g. "3614" or
    ''' "3.6.1.4") and compares it with CurrentFullVersion. Silent: answers Yes when a newer version
    ''' exists, else No, without showing the form. Otherwise shows the result and the change text
    ''' from ChangeURLPath. An unreachable server gives No (silent) or its message in the form.
    ''' The same instance may be shown again (FrmLogin: first silent, then not).
    ''' </summary>
    Public Shadows Function ShowDialog() As DialogResult
        Dim NeuesteVersion As Integer = 0

        lblErgebnis.Text = ""
        Try
            Dim Antwort As String = New String(Webtext_Laden(Updatecheck.URL_PHP_FULL).Where(AddressOf Char.IsDigit).ToArray())
            Integer.TryParse(Antwort, NeuesteVersion)
        Catch ex As Exception
            Meldung = "Der Updateserver ist nicht erreichbar: " & ex.Message
            Protokoll.WriteEntry("FrmCheckforUpdates: " & Meldung, 999)
            lblErgebnis.Text = Meldung
        End Try

        If Updatecheck.Silent Then
            Return If(NeuesteVersion > Updatecheck.CurrentFullVersion, DialogResult.Yes, DialogResult.No)
        End If

        If NeuesteVersion = 0 Then
            If lblErgebnis.Text = "" Then lblErgebnis.Text = "Der Updateserver hat keine Versionsnummer geliefert."
        ElseIf NeuesteVersion > Updatecheck.CurrentFullVersion Then
            lblErgebnis.Text = "Eine neue Programmversion ist verfügbar: " & NeuesteVersion & " (installiert: " & Updatecheck.CurrentFullVersion & ")."
        Else
            lblErgebnis.Text = "Sie verwenden die aktuelle Programmversion (" & Updatecheck.CurrentFullVersion & ")."
        End If

        Try
            txtAenderungen.Text = Webtext_Laden(Updatecheck.ChangeURLPath)
        Catch ex As Exception
            txtAenderungen.Text = "Die Änderungsliste konnte nicht geladen werden: " & ex.Message
        End Try
        Return MyBase.ShowDialog()
    End Function

    Private Function Webtext_Laden(ByVal URL As String) As String
        Dim Anfrage As HttpWebRequest = CType(WebRequest.Create(URL), HttpWebRequest)
        Anfrage.Timeout = 10000
        Using Antwort As WebResponse = Anfrage.GetResponse(), Leser As New StreamReader(Antwort.GetResponseStream())
            Return Leser.ReadToEnd()
        End Using
    End Function

End Class
