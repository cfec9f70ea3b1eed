''' <summary>
''' Settings form that loads its field values from the "APPPARAMETER" parameter store when it opens
''' and writes them back when it closes. The hidden text field txtDBZugriffsart holds the database
''' access mode. The two radio buttons write "EMBEDDED" or "FBSERVER" into that field, so the chosen
''' mode is saved along with the other fields. Server IP and port are enabled only in FBSERVER mode.
''' Other handlers pick a background image, reset the stored preview window geometry and switch the
''' log level.
''' </summary>
Public Class FrmEinstAllgSellaTix
    Private Sub FrmEinstShopObdeTix_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        Pure_Formularfelder_Schreiben(Me, "APPPARAMETER", Nothing, Nothing)

    End Sub

    Private Sub FrmEinstShopObdeTix_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Pure_Formularfelder_Laden(Me, "APPPARAMETER", Nothing, Nothing)
        ' Attached in code rather than with Handles, so the port box accepts only digits.
        AddHandler txtDBServerPort.KeyPress, AddressOf TxtDBServerPort_KeyPress

        ' Outside the IDE the mode field is shrunk to zero size, so it stays on the form and is
        ' still loaded and saved, but it is not visible.
        If IsIde() = False Then
            txtDBZugriffsart.Size = New Size(0, 0)
        End If

        ' Any value other than "FBSERVER", including an empty one, falls back to embedded mode
        ' with the server fields disabled.
        Select Case txtDBZugriffsart.Text.ToUpper
            Case "FBSERVER"
                radDBZugriffEmbedded.Checked = False
                RadDBZugriffFBServer.Checked = True
                txtDBServerIP.Enabled = True
                txtDBServerPort.Enabled = True
            Case Else
                radDBZugriffEmbedded.Checked = True
                RadDBZugriffFBServer.Checked = False
                txtDBServerIP.Enabled = False
                txtDBServerPort.Enabled = False
        End Select

        cmdVorschaufensterposition.Style.BackColor = SystemColors.Control

        Protokoll.WriteEntry("Modul Einstellungen SellaTix wurde aufgerufen", 999)

    End Sub

    Private Sub CmdSLHintergrundbild_Click(sender As Object, e As EventArgs) Handles cmdSLHintergrundbild.Click

        Dim dlg As OpenFileDialog = New OpenFileDialog
        dlg.DefaultExt = txtHintergrundbild.Text

        ' The dialog opens in the folder of the current image if that file exists, otherwise in
        ' C:\.
        If IO.File.Exists(txtHintergrundbild.Text) Then
            dlg.InitialDirectory = IO.Path.GetDirectoryName(txtHintergrundbild.Text)
        Else
            dlg.InitialDirectory = "C:\"
        End If

        dlg.Filter = "JPG Dateien (*.jpg)|*.jpg|BMP Dateien (*.bmp)|*.bmp"
        dlg.Multiselect = False
        If dlg.ShowDialog = DialogResult.OK Then
            txtHintergrundbild.Text = dlg.FileName
        End If

    End Sub

    Private Sub RadDBZugriffEmbedded_Click(sender As Object, e As EventArgs) Handles radDBZugriffEmbedded.Click
        txtDBZugriffsart.Text = "EMBEDDED"
        txtDBServerIP.Enabled = False
        txtDBServerPort.Enabled = False
    End Sub

    Private Sub RadDBZugriffFBServer_Click(sender As Object, e As EventArgs) Handles RadDBZugriffFBServer.Click
        txtDBZugriffsart.Text = "FBSERVER"
        txtDBServerIP.Enabled = True
        txtDBServerPort.Enabled = True
    End Sub

    Private Sub TxtDBServerPort_KeyPress(sender As Object, e As Windows.Forms.KeyPressEventArgs)
        Dim tintASCII As Integer
        ' The port is capped at five characters. Once the text is five long, only backspace (code
        ' 8) passes. For example, "3050" accepts a fifth digit, and the next digit is rejected.
        If Len(txtDBServerPort.Text) = 5 Then
            If Asc(e.KeyChar) <> 8 Then
                e.Handled = True
                Exit Sub
            End If
        End If
        tintASCII = Asc(e.KeyChar)
        If tintASCII = 8 Then
            e.Handled = False
            Exit Sub
        End If
        ' Only codes 48 to 57, the characters "0" to "9", get past these checks.
        If tintASCII < 48 Then
            e.Handled = True
            Exit Sub
        End If
        If tintASCII > 57 Then
            e.Handled = True
            Exit Sub
        End If
        e.Handled = False
    End Sub

    Private Sub CmdVorschaufensterposition_Click(sender As Object, e As EventArgs) Handles cmdVorschaufensterposition.Click

        ' Resets the preview window to left 10, top 10 and a size of 200 by 200. This is stored at
        ' once, independently of the form-close save.
        FBSetProgrammParameter("frmVorschau_left", FBProgramParameterType.INTEGER, 10, "APPPARAMETER", Nothing)
        FBSetProgrammParameter("frmVorschau_top", FBProgramParameterType.INTEGER, 10, "APPPARAMETER", Nothing)
        FBSetProgrammParameter("frmVorschau_height", FBProgramParameterType.INTEGER, 200, "APPPARAMETER", Nothing)
        FBSetProgrammParameter("frmVorschau_width", FBProgramParameterType.INTEGER, 200, "APPPARAMETER", Nothing)

        MessageBox.Show("Die Position für das Vorschaufenster wurde zurückgesetzt.")

        ' The green colour marks that the reset was done. Load restores the normal colour.
        cmdVorschaufensterposition.Style.BackColor = Color.LightGreen

    End Sub

    Private Sub ChkMaxDebug_CheckedChanged(sender As Object, e As EventArgs) Handles chkMaxDebug.CheckedChanged

        ' Sets the session log level directly: 10 when checked, otherwise 0.
        If chkMaxDebug.Checked = True Then
            Protokoll_Protokollierstufe = 10
        Else
            Protokoll_Protokollierstufe = 0
        End If

    End Sub
End Class
