''' <summary>
''' Edits mail (SMTP) settings stored under the key APPPARAMETER and sends a test message with them.
''' Loading fills the form from that key. Closing the form writes the fields back to it. The test
''' button first checks that the recipient, port and sender are filled in. It then saves the fields,
''' rebuilds the protocol mail parameters, parses the port and sends one message, showing the
''' returned text to the user.
''' </summary>
Public Class FrmEinstAllgMail


    Private Sub FrmEinstMySQL_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' Fields are written back on every close, whether or not a test mail was sent.
        Pure_Formularfelder_Schreiben(Me, "APPPARAMETER", Nothing, Nothing)

    End Sub
    Private Sub FrmEinstMySQL_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Reads the same key that closing and the test button write to.
        Pure_Formularfelder_Laden(Me, "APPPARAMETER", Nothing, Nothing)

        Protokoll.WriteEntry("Modul Einstellungen Mail wurde aufgerufen", 999)
    End Sub

    Private Sub CmdMailTest_Click(sender As Object, e As EventArgs) Handles cmdMailTest.Click
        Dim sRet As String

        ' The checks run in this order: recipient, port, sender. The first empty one stops the
        ' click, so only one error is shown.
        If txtMAILSMTPEMPFAENGER.Text = "" Then
            Meldung = "Kein Empfänger angegeben."
            Protokoll.WriteEntryProcedure(Meldung, 999)

            MessageBox.Show(Meldung, "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If
        If txtMAILSMTPPORT.Text = "" Then
            Meldung = "Kein SMTP Port angegeben. Der Standard Port ist 25"
            Protokoll.WriteEntryProcedure(Meldung, 999)

            MessageBox.Show(Meldung, "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If

        If txtMAILSMTPABSENDER.Text = "" Then
            Meldung = "Kein Absender angegeben."
            Protokoll.WriteEntryProcedure(Meldung, 999)

            MessageBox.Show(Meldung, "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If

        ' Saving comes before the port parse, so a port such as "25a" is still stored before the
        ' parse rejects it.
        Pure_Formularfelder_Schreiben(Me, "APPPARAMETER", Nothing, Nothing)
        EmailProtokollParameter_Zusammenstellen()
        Dim iPort As Integer
        ' Only whole numbers in Integer range pass, for example "587" gives 587.
        If Not Integer.TryParse(txtMAILSMTPPORT.Text, iPort) Then
            Meldung = "Ungültiger SMTP Port angegeben. Der Standard Port ist 25"
            Protokoll.WriteEntryProcedure(Meldung, 999)

            MessageBox.Show(Meldung, "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor

        ' The port text is converted above before the wait cursor is set.
        ' The result text is logged, shown in the label and in a message box.
        sRet = SendSMTPeMail(txtMAILSMTPEMPFAENGER.Text, txtMAILSMTPABSENDER.Text, "Testnachricht von SelvoLio", "Testnachricht von SelvoLio", txtMAILSMTPSERVER.Text, 1, Nothing, txtMAILSMTPAUTHUSER.Text, txtMAILSMTPAUTHPASSWORD.Text, iPort, "", chkSMTPEnableSSL.Checked)
        Cursor = Cursors.Default
        Protokoll.WriteEntryProcedure(sRet, 999)

        ' The label stays hidden until a send attempt has returned.
        lblSMTPVerbindungMeldung.Text = sRet
        lblSMTPVerbindungMeldung.Visible = True

        MessageBox.Show(sRet, "Mailversand...", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1)

    End Sub

End Class
