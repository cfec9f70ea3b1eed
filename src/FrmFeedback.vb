''' <summary>
''' Collects a feedback message and mails it through SendSMTPeMail, putting the entered name and the
''' program version in front of the text. Recipient, server, sender and sign-in come from
''' FeedbackReceiver. EmailProtokollParameter_Zusammenstellen is called before
''' SMTPProtokollParameter is read for the port fallback and the SSL flag. The returned text is
''' logged and shown in every case.
''' </summary>
Public Class FrmFeedback

    ''' <summary>
    ''' Sends the message to FeedbackReceiver (set by the caller: recipient, server, port, sender and
    ''' sign-in). SSL comes from the stored mail settings. The form stays open when sending fails.
    ''' </summary>
    Private Sub CmdSenden_Click(sender As Object, e As EventArgs) Handles cmdSenden.Click
        Dim sRet As String
        Dim Port As Integer = FeedbackReceiver.SMTPPort

        If Trim(txtNachricht.Text) = "" Then
            Meldung = "Bitte geben Sie eine Nachricht ein."
            MessageBox.Show(Meldung, "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Exit Sub
        End If

        EmailProtokollParameter_Zusammenstellen()
        ' A port of 0 on FeedbackReceiver counts as unset, so the stored SMTP port is used
        ' instead.
        If Port = 0 Then Port = SMTPProtokollParameter.SMTPPort

        ' This check comes after the empty-message test, so a missing server or sender is reported
        ' only once a message has been entered.
        If String.IsNullOrEmpty(FeedbackReceiver.SMTPServer) Or String.IsNullOrEmpty(FeedbackReceiver.SMTPAbsender) Then
            Meldung = "Kein SMTP-Server oder kein Absender angegeben (Einstellungen - Programmeinstellungen - Mail)."
            Protokoll.WriteEntryProcedure(Meldung, 999)
            MessageBox.Show(Meldung, "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor
        sRet = SendSMTPeMail(FeedbackReceiver.SMTPEmpfaenger, FeedbackReceiver.SMTPAbsender,
                             "Feedback SellaTix: " & txtBetreff.Text,
                             "Name: " & txtName.Text & vbCrLf & "Programmversion: " & GetProgrammversion(GITHUB:=False) & vbCrLf & vbCrLf & txtNachricht.Text,
                             FeedbackReceiver.SMTPServer, MailPriorityEnum.Normal, Nothing,
                             FeedbackReceiver.SMTPAuthUser, FeedbackReceiver.SMTPAuthPassword, Port, "",
                             SMTPProtokollParameter.EnableSSL)
        Cursor = Cursors.Default
        Protokoll.WriteEntryProcedure(sRet, 999)
        MessageBox.Show(sRet, "Mailversand...", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

        ' Success is recognised only by this exact returned text, and any other text leaves the
        ' form open.
        If sRet = "Mail wurde verschickt." Then
            Close()
        End If
    End Sub

    Private Sub CmdAbbrechen_Click(sender As Object, e As EventArgs) Handles cmdAbbrechen.Click
        Close()
    End Sub

End Class
