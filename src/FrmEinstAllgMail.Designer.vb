<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEinstAllgMail
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LblMAILSMTPPORT = New System.Windows.Forms.Label()
        Me.LblMAILSMTPAUTHPASSWORD = New System.Windows.Forms.Label()
        Me.LblMAILSMTPAUTHUSER = New System.Windows.Forms.Label()
        Me.LblMAILSMTPSERVER = New System.Windows.Forms.Label()
        Me.LblMAILSMTPEMPFAENGER = New System.Windows.Forms.Label()
        Me.LblMAILSMTPABSENDER = New System.Windows.Forms.Label()
        Me.txtMAILSMTPSERVER = New System.Windows.Forms.TextBox()
        Me.txtMAILSMTPAUTHUSER = New System.Windows.Forms.TextBox()
        Me.txtMAILSMTPAUTHPASSWORD = New System.Windows.Forms.TextBox()
        Me.txtMAILSMTPPORT = New System.Windows.Forms.TextBox()
        Me.txtMAILSMTPABSENDER = New System.Windows.Forms.TextBox()
        Me.txtMAILSMTPEMPFAENGER = New System.Windows.Forms.TextBox()
        Me.lblHinweis = New System.Windows.Forms.Label()
        Me.chkSMTPEnableSSL = New System.Windows.Forms.CheckBox()
        Me.chkMAILSENDNOTIFICATION = New System.Windows.Forms.CheckBox()
        Me.lblSMTPVerbindungMeldung = New System.Windows.Forms.Label()
        Me.cmdMailTest = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LblMAILSMTPPORT
        '
        Me.LblMAILSMTPPORT.AutoSize = True
        Me.LblMAILSMTPPORT.Location = New System.Drawing.Point(146, 144)
        Me.LblMAILSMTPPORT.Name = "LblMAILSMTPPORT"
        Me.LblMAILSMTPPORT.Size = New System.Drawing.Size(26, 13)
        Me.LblMAILSMTPPORT.TabIndex = 103
        Me.LblMAILSMTPPORT.Text = "Port"
        '
        'LblMAILSMTPAUTHPASSWORD
        '
        Me.LblMAILSMTPAUTHPASSWORD.AutoSize = True
        Me.LblMAILSMTPAUTHPASSWORD.Location = New System.Drawing.Point(92, 118)
        Me.LblMAILSMTPAUTHPASSWORD.Name = "LblMAILSMTPAUTHPASSWORD"
        Me.LblMAILSMTPAUTHPASSWORD.Size = New System.Drawing.Size(80, 13)
        Me.LblMAILSMTPAUTHPASSWORD.TabIndex = 102
        Me.LblMAILSMTPAUTHPASSWORD.Text = "Auth. Kennwort"
        '
        'LblMAILSMTPAUTHUSER
        '
        Me.LblMAILSMTPAUTHUSER.AutoSize = True
        Me.LblMAILSMTPAUTHUSER.Location = New System.Drawing.Point(69, 93)
        Me.LblMAILSMTPAUTHUSER.Name = "LblMAILSMTPAUTHUSER"
        Me.LblMAILSMTPAUTHUSER.Size = New System.Drawing.Size(103, 13)
        Me.LblMAILSMTPAUTHUSER.TabIndex = 101
        Me.LblMAILSMTPAUTHUSER.Text = "Auth. Benutzername"
        '
        'LblMAILSMTPSERVER
        '
        Me.LblMAILSMTPSERVER.AutoSize = True
        Me.LblMAILSMTPSERVER.Location = New System.Drawing.Point(27, 66)
        Me.LblMAILSMTPSERVER.Name = "LblMAILSMTPSERVER"
        Me.LblMAILSMTPSERVER.Size = New System.Drawing.Size(145, 13)
        Me.LblMAILSMTPSERVER.TabIndex = 100
        Me.LblMAILSMTPSERVER.Text = "SMTP Server (IP oder Name)"
        '
        'LblMAILSMTPEMPFAENGER
        '
        Me.LblMAILSMTPEMPFAENGER.AutoSize = True
        Me.LblMAILSMTPEMPFAENGER.Location = New System.Drawing.Point(45, 222)
        Me.LblMAILSMTPEMPFAENGER.Name = "LblMAILSMTPEMPFAENGER"
        Me.LblMAILSMTPEMPFAENGER.Size = New System.Drawing.Size(127, 13)
        Me.LblMAILSMTPEMPFAENGER.TabIndex = 105
        Me.LblMAILSMTPEMPFAENGER.Text = "Empfänger Email Adresse"
        '
        'LblMAILSMTPABSENDER
        '
        Me.LblMAILSMTPABSENDER.AutoSize = True
        Me.LblMAILSMTPABSENDER.Location = New System.Drawing.Point(51, 196)
        Me.LblMAILSMTPABSENDER.Name = "LblMAILSMTPABSENDER"
        Me.LblMAILSMTPABSENDER.Size = New System.Drawing.Size(121, 13)
        Me.LblMAILSMTPABSENDER.TabIndex = 104
        Me.LblMAILSMTPABSENDER.Text = "Absender Email Adresse"
        '
        'txtMAILSMTPSERVER
        '
        Me.txtMAILSMTPSERVER.Location = New System.Drawing.Point(178, 63)
        Me.txtMAILSMTPSERVER.Name = "txtMAILSMTPSERVER"
        Me.txtMAILSMTPSERVER.Size = New System.Drawing.Size(200, 20)
        Me.txtMAILSMTPSERVER.TabIndex = 0
        '
        'txtMAILSMTPAUTHUSER
        '
        Me.txtMAILSMTPAUTHUSER.Location = New System.Drawing.Point(178, 89)
        Me.txtMAILSMTPAUTHUSER.Name = "txtMAILSMTPAUTHUSER"
        Me.txtMAILSMTPAUTHUSER.Size = New System.Drawing.Size(200, 20)
        Me.txtMAILSMTPAUTHUSER.TabIndex = 1
        '
        'txtMAILSMTPAUTHPASSWORD
        '
        Me.txtMAILSMTPAUTHPASSWORD.Location = New System.Drawing.Point(178, 115)
        Me.txtMAILSMTPAUTHPASSWORD.Name = "txtMAILSMTPAUTHPASSWORD"
        Me.txtMAILSMTPAUTHPASSWORD.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtMAILSMTPAUTHPASSWORD.Size = New System.Drawing.Size(200, 20)
        Me.txtMAILSMTPAUTHPASSWORD.TabIndex = 2
        '
        'txtMAILSMTPPORT
        '
        Me.txtMAILSMTPPORT.Location = New System.Drawing.Point(178, 141)
        Me.txtMAILSMTPPORT.Name = "txtMAILSMTPPORT"
        Me.txtMAILSMTPPORT.Size = New System.Drawing.Size(62, 20)
        Me.txtMAILSMTPPORT.TabIndex = 3
        '
        'txtMAILSMTPABSENDER
        '
        Me.txtMAILSMTPABSENDER.Location = New System.Drawing.Point(178, 189)
        Me.txtMAILSMTPABSENDER.Name = "txtMAILSMTPABSENDER"
        Me.txtMAILSMTPABSENDER.Size = New System.Drawing.Size(200, 20)
        Me.txtMAILSMTPABSENDER.TabIndex = 5
        '
        'txtMAILSMTPEMPFAENGER
        '
        Me.txtMAILSMTPEMPFAENGER.Location = New System.Drawing.Point(178, 218)
        Me.txtMAILSMTPEMPFAENGER.Name = "txtMAILSMTPEMPFAENGER"
        Me.txtMAILSMTPEMPFAENGER.Size = New System.Drawing.Size(200, 20)
        Me.txtMAILSMTPEMPFAENGER.TabIndex = 6
        '
        'lblHinweis
        '
        Me.lblHinweis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHinweis.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblHinweis.Location = New System.Drawing.Point(12, 9)
        Me.lblHinweis.Name = "lblHinweis"
        Me.lblHinweis.Size = New System.Drawing.Size(662, 44)
        Me.lblHinweis.TabIndex = 106
        Me.lblHinweis.Text = "Hier sind die Einstellungen für den Versand von Mails aus SellaTix zu hinterlegen" &
    "."
        '
        'chkSMTPEnableSSL
        '
        Me.chkSMTPEnableSSL.AutoSize = True
        Me.chkSMTPEnableSSL.Location = New System.Drawing.Point(113, 167)
        Me.chkSMTPEnableSSL.Name = "chkSMTPEnableSSL"
        Me.chkSMTPEnableSSL.Size = New System.Drawing.Size(318, 17)
        Me.chkSMTPEnableSSL.TabIndex = 4
        Me.chkSMTPEnableSSL.Text = "SSL (STARTTLS) ? - Für Office 365 beispielsweise ntowendig"
        Me.chkSMTPEnableSSL.UseVisualStyleBackColor = True
        '
        'chkMAILSENDNOTIFICATION
        '
        Me.chkMAILSENDNOTIFICATION.AutoSize = True
        Me.chkMAILSENDNOTIFICATION.Location = New System.Drawing.Point(113, 244)
        Me.chkMAILSENDNOTIFICATION.Name = "chkMAILSENDNOTIFICATION"
        Me.chkMAILSENDNOTIFICATION.Size = New System.Drawing.Size(187, 17)
        Me.chkMAILSENDNOTIFICATION.TabIndex = 7
        Me.chkMAILSENDNOTIFICATION.Text = "Mail bei Ausnahmefehler schicken"
        Me.chkMAILSENDNOTIFICATION.UseVisualStyleBackColor = True
        '
        'lblSMTPVerbindungMeldung
        '
        Me.lblSMTPVerbindungMeldung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSMTPVerbindungMeldung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSMTPVerbindungMeldung.Location = New System.Drawing.Point(12, 315)
        Me.lblSMTPVerbindungMeldung.Name = "lblSMTPVerbindungMeldung"
        Me.lblSMTPVerbindungMeldung.Size = New System.Drawing.Size(439, 55)
        Me.lblSMTPVerbindungMeldung.TabIndex = 108
        Me.lblSMTPVerbindungMeldung.Text = "SMTP Verbindung"
        Me.lblSMTPVerbindungMeldung.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSMTPVerbindungMeldung.Visible = False
        '
        'cmdMailTest
        '
        Me.cmdMailTest.Image = My.Resources.Resources.Wizard
        Me.cmdMailTest.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdMailTest.Location = New System.Drawing.Point(178, 267)
        Me.cmdMailTest.Name = "cmdMailTest"
        Me.cmdMailTest.Size = New System.Drawing.Size(141, 31)
        Me.cmdMailTest.TabIndex = 8
        Me.cmdMailTest.Text = "testen"
        Me.cmdMailTest.UseVisualStyleBackColor = True
        '
        'FrmEinstAllgMail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(701, 444)
        Me.Controls.Add(Me.cmdMailTest)
        Me.Controls.Add(Me.lblSMTPVerbindungMeldung)
        Me.Controls.Add(Me.chkMAILSENDNOTIFICATION)
        Me.Controls.Add(Me.chkSMTPEnableSSL)
        Me.Controls.Add(Me.lblHinweis)
        Me.Controls.Add(Me.txtMAILSMTPEMPFAENGER)
        Me.Controls.Add(Me.txtMAILSMTPABSENDER)
        Me.Controls.Add(Me.txtMAILSMTPPORT)
        Me.Controls.Add(Me.txtMAILSMTPAUTHPASSWORD)
        Me.Controls.Add(Me.txtMAILSMTPAUTHUSER)
        Me.Controls.Add(Me.txtMAILSMTPSERVER)
        Me.Controls.Add(Me.LblMAILSMTPEMPFAENGER)
        Me.Controls.Add(Me.LblMAILSMTPABSENDER)
        Me.Controls.Add(Me.LblMAILSMTPPORT)
        Me.Controls.Add(Me.LblMAILSMTPAUTHPASSWORD)
        Me.Controls.Add(Me.LblMAILSMTPAUTHUSER)
        Me.Controls.Add(Me.LblMAILSMTPSERVER)
        Me.Name = "FrmEinstAllgMail"
        Me.Text = "frmEinstAllgMail"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LblMAILSMTPPORT As Label
    Friend WithEvents LblMAILSMTPAUTHPASSWORD As Label
    Friend WithEvents LblMAILSMTPAUTHUSER As Label
    Friend WithEvents LblMAILSMTPSERVER As Label
    Friend WithEvents LblMAILSMTPEMPFAENGER As Label
    Friend WithEvents LblMAILSMTPABSENDER As Label
    Friend WithEvents txtMAILSMTPSERVER As TextBox
    Friend WithEvents txtMAILSMTPAUTHUSER As TextBox
    Friend WithEvents txtMAILSMTPAUTHPASSWORD As TextBox
    Friend WithEvents txtMAILSMTPPORT As TextBox
    Friend WithEvents txtMAILSMTPABSENDER As TextBox
    Friend WithEvents txtMAILSMTPEMPFAENGER As TextBox
    Friend WithEvents lblHinweis As Label
    Friend WithEvents chkSMTPEnableSSL As CheckBox
    Friend WithEvents chkMAILSENDNOTIFICATION As CheckBox
    Friend WithEvents lblSMTPVerbindungMeldung As Label
    Friend WithEvents cmdMailTest As Button
End Class
