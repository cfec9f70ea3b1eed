Imports System.IO
Imports System.Net

Public Class FrmDownload

    ' Download dialog of the picture and document jobs (FrmLieferantImport.PreislisteBilder/.BilderDokumente). Result:
    ' OK = file loaded, Abort = download failed or cancelled, Ignore = skipped by the user.
    Private Sub FrmDownload_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If chkAutostartDownload.Checked Then
            cmdDownload.PerformClick()
        End If
    End Sub

    Private Sub CmdDownload_Click(sender As Object, e As EventArgs) Handles cmdDownload.Click
        Cursor = Cursors.WaitCursor
        lblStatus.Text = "Datei wird geladen..."
        Application.DoEvents()

        Try
            Using Client As New WebClient
                If lblBenutzername.Text <> "" Then
                    Client.Credentials = New NetworkCredential(lblBenutzername.Text, lblKennwort.Text)
                End If
                Client.DownloadFile(lblQuelldatei.Text, lblZieldatei.Text)
            End Using

            ' A picture must be readable as one; anything else (e.g. an error page) is removed.
            If chkDownload_ist_Bilddatei.Checked Then
                Using Bild As Image = Image.FromFile(lblZieldatei.Text)
                End Using
            End If
            DialogResult = DialogResult.OK
        Catch ex As Exception
            Meldung = "Fehler beim Versuch die Datei: " & lblQuelldatei.Text & " nach " & lblZieldatei.Text & " zu laden: " & ex.Message
            Protokoll.WriteEntry("FrmDownload: " & Meldung, 999)
            Try
                If File.Exists(lblZieldatei.Text) Then File.Delete(lblZieldatei.Text)
            Catch ex2 As Exception
            End Try
            DialogResult = DialogResult.Abort
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Starts the remote-support program that is installed next to SellaTix.
    ''' </summary>
    Public Sub Fernwartung_starten()
        Dim Programm As String = Application.StartupPath & "\Fernwartung.exe"

        If File.Exists(Programm) = False Then
            Meldung = "Kann Fernwartungsprogramm: " & Programm & " nicht finden."
            Protokoll.WriteEntry("Fernwartung_starten: " & Meldung, 999)
            MsgBox(Meldung)
            Exit Sub
        End If
        Try
            Process.Start(Programm)
        Catch ex As Exception
            Meldung = "Das Fernwartungsprogramm lässt sich nicht starten: " & ex.Message
            Protokoll.WriteEntry("Fernwartung_starten: " & Meldung, 999)
            MsgBox(Meldung)
        End Try
    End Sub

End Class
