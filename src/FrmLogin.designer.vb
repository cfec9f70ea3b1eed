<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmLogin
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmLogin))
        Me.LblVersion = New System.Windows.Forms.Label()
        Me.PBoxCS = New System.Windows.Forms.PictureBox()
        Me.LblLizenzordnerOeffnen = New System.Windows.Forms.Label()
        Me.CmdDiag = New System.Windows.Forms.Button()
        Me.LblBPAnmeldename = New System.Windows.Forms.Label()
        Me.LblBPKennwort = New System.Windows.Forms.Label()
        Me.LblBPMandant = New System.Windows.Forms.Label()
        Me.LblBPFirmenname = New System.Windows.Forms.Label()
        Me.CmdAbbruch = New System.Windows.Forms.Button()
        Me.CmdOK = New System.Windows.Forms.Button()
        Me.CmdFirmenname = New System.Windows.Forms.Button()
        Me.TxtBPAnmeldename = New System.Windows.Forms.TextBox()
        Me.TxtBPKennwort = New System.Windows.Forms.TextBox()
        Me.TxtBPMandant = New System.Windows.Forms.TextBox()
        Me.TxtBPFirmenname = New System.Windows.Forms.TextBox()
        Me.LblAccessGefunden = New System.Windows.Forms.Label()
        CType(Me.PBoxCS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblVersion
        '
        Me.LblVersion.AutoSize = True
        Me.LblVersion.BackColor = System.Drawing.Color.Transparent
        Me.LblVersion.Location = New System.Drawing.Point(12, 126)
        Me.LblVersion.Name = "LblVersion"
        Me.LblVersion.Size = New System.Drawing.Size(106, 13)
        Me.LblVersion.TabIndex = 33
        Me.LblVersion.Text = "GetProgrammVersion"
        '
        'PBoxCS
        '
        Me.PBoxCS.Image = My.Resources.Resources.Sellatix
        Me.PBoxCS.Location = New System.Drawing.Point(12, 12)
        Me.PBoxCS.Name = "PBoxCS"
        Me.PBoxCS.Size = New System.Drawing.Size(121, 102)
        Me.PBoxCS.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PBoxCS.TabIndex = 36
        Me.PBoxCS.TabStop = False
        '
        'LblLizenzordnerOeffnen
        '
        Me.LblLizenzordnerOeffnen.BackColor = System.Drawing.Color.Transparent
        Me.LblLizenzordnerOeffnen.Image = My.Resources.Resources.folder_star
        Me.LblLizenzordnerOeffnen.Location = New System.Drawing.Point(124, 117)
        Me.LblLizenzordnerOeffnen.Name = "LblLizenzordnerOeffnen"
        Me.LblLizenzordnerOeffnen.Size = New System.Drawing.Size(25, 24)
        Me.LblLizenzordnerOeffnen.TabIndex = 7
        '
        'CmdDiag
        '
        Me.CmdDiag.Location = New System.Drawing.Point(145, 58)
        Me.CmdDiag.Name = "CmdDiag"
        Me.CmdDiag.Size = New System.Drawing.Size(31, 22)
        Me.CmdDiag.TabIndex = 37
        Me.CmdDiag.Text = "D"
        Me.CmdDiag.UseVisualStyleBackColor = True
        Me.CmdDiag.Visible = False
        '
        'LblBPAnmeldename
        '
        Me.LblBPAnmeldename.AutoSize = True
        Me.LblBPAnmeldename.Location = New System.Drawing.Point(155, 16)
        Me.LblBPAnmeldename.Name = "LblBPAnmeldename"
        Me.LblBPAnmeldename.Size = New System.Drawing.Size(74, 13)
        Me.LblBPAnmeldename.TabIndex = 38
        Me.LblBPAnmeldename.Text = "Anmeldename"
        '
        'LblBPKennwort
        '
        Me.LblBPKennwort.AutoSize = True
        Me.LblBPKennwort.Location = New System.Drawing.Point(177, 42)
        Me.LblBPKennwort.Name = "LblBPKennwort"
        Me.LblBPKennwort.Size = New System.Drawing.Size(52, 13)
        Me.LblBPKennwort.TabIndex = 38
        Me.LblBPKennwort.Text = "Kennwort"
        '
        'LblBPMandant
        '
        Me.LblBPMandant.AutoSize = True
        Me.LblBPMandant.Location = New System.Drawing.Point(180, 67)
        Me.LblBPMandant.Name = "LblBPMandant"
        Me.LblBPMandant.Size = New System.Drawing.Size(49, 13)
        Me.LblBPMandant.TabIndex = 38
        Me.LblBPMandant.Text = "Mandant"
        '
        'LblBPFirmenname
        '
        Me.LblBPFirmenname.AutoSize = True
        Me.LblBPFirmenname.Location = New System.Drawing.Point(165, 94)
        Me.LblBPFirmenname.Name = "LblBPFirmenname"
        Me.LblBPFirmenname.Size = New System.Drawing.Size(64, 13)
        Me.LblBPFirmenname.TabIndex = 38
        Me.LblBPFirmenname.Text = "Firmenname"
        '
        'CmdAbbruch
        '
        Me.CmdAbbruch.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdAbbruch.Image = My.Resources.Resources.Abbruch
        Me.CmdAbbruch.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdAbbruch.Location = New System.Drawing.Point(235, 116)
        Me.CmdAbbruch.Name = "CmdAbbruch"
        Me.CmdAbbruch.Size = New System.Drawing.Size(78, 31)
        Me.CmdAbbruch.TabIndex = 5
        Me.CmdAbbruch.Text = "&Abbruch"
        Me.CmdAbbruch.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CmdAbbruch.UseVisualStyleBackColor = True
        '
        'CmdOK
        '
        Me.CmdOK.Image = My.Resources.Resources.accept
        Me.CmdOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdOK.Location = New System.Drawing.Point(401, 117)
        Me.CmdOK.Name = "CmdOK"
        Me.CmdOK.Size = New System.Drawing.Size(78, 31)
        Me.CmdOK.TabIndex = 6
        Me.CmdOK.Text = "&OK"
        Me.CmdOK.UseVisualStyleBackColor = True
        '
        'CmdFirmenname
        '
        Me.CmdFirmenname.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdFirmenname.Location = New System.Drawing.Point(447, 89)
        Me.CmdFirmenname.Name = "CmdFirmenname"
        Me.CmdFirmenname.Size = New System.Drawing.Size(30, 21)
        Me.CmdFirmenname.TabIndex = 4
        Me.CmdFirmenname.Text = "..."
        Me.CmdFirmenname.UseVisualStyleBackColor = True
        '
        'TxtBPAnmeldename
        '
        Me.TxtBPAnmeldename.Location = New System.Drawing.Point(235, 12)
        Me.TxtBPAnmeldename.Name = "TxtBPAnmeldename"
        Me.TxtBPAnmeldename.Size = New System.Drawing.Size(242, 20)
        Me.TxtBPAnmeldename.TabIndex = 0
        '
        'TxtBPKennwort
        '
        Me.TxtBPKennwort.Location = New System.Drawing.Point(235, 39)
        Me.TxtBPKennwort.Name = "TxtBPKennwort"
        Me.TxtBPKennwort.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtBPKennwort.Size = New System.Drawing.Size(242, 20)
        Me.TxtBPKennwort.TabIndex = 1
        '
        'TxtBPMandant
        '
        Me.TxtBPMandant.Location = New System.Drawing.Point(235, 63)
        Me.TxtBPMandant.Name = "TxtBPMandant"
        Me.TxtBPMandant.Size = New System.Drawing.Size(242, 20)
        Me.TxtBPMandant.TabIndex = 2
        '
        'TxtBPFirmenname
        '
        Me.TxtBPFirmenname.Enabled = False
        Me.TxtBPFirmenname.Location = New System.Drawing.Point(235, 89)
        Me.TxtBPFirmenname.Name = "TxtBPFirmenname"
        Me.TxtBPFirmenname.Size = New System.Drawing.Size(206, 20)
        Me.TxtBPFirmenname.TabIndex = 3
        '
        'LblAccessGefunden
        '
        Me.LblAccessGefunden.BackColor = System.Drawing.Color.LightPink
        Me.LblAccessGefunden.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAccessGefunden.Location = New System.Drawing.Point(12, 157)
        Me.LblAccessGefunden.Name = "LblAccessGefunden"
        Me.LblAccessGefunden.Size = New System.Drawing.Size(465, 34)
        Me.LblAccessGefunden.TabIndex = 39
        Me.LblAccessGefunden.Text = "weder Access noch die Access ConnectivityEngine wurden gefunden! (Klick hier)"
        Me.LblAccessGefunden.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrmLogin
        '
        Me.AcceptButton = Me.CmdOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CancelButton = Me.CmdAbbruch
        Me.ClientSize = New System.Drawing.Size(489, 198)
        Me.Controls.Add(Me.LblAccessGefunden)
        Me.Controls.Add(Me.TxtBPFirmenname)
        Me.Controls.Add(Me.TxtBPMandant)
        Me.Controls.Add(Me.TxtBPKennwort)
        Me.Controls.Add(Me.TxtBPAnmeldename)
        Me.Controls.Add(Me.CmdFirmenname)
        Me.Controls.Add(Me.CmdOK)
        Me.Controls.Add(Me.CmdAbbruch)
        Me.Controls.Add(Me.LblBPFirmenname)
        Me.Controls.Add(Me.LblBPMandant)
        Me.Controls.Add(Me.LblBPKennwort)
        Me.Controls.Add(Me.LblBPAnmeldename)
        Me.Controls.Add(Me.CmdDiag)
        Me.Controls.Add(Me.PBoxCS)
        Me.Controls.Add(Me.LblVersion)
        Me.Controls.Add(Me.LblLizenzordnerOeffnen)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmLogin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Login - SellaTix"
        CType(Me.PBoxCS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblLizenzordnerOeffnen As System.Windows.Forms.Label
    Friend WithEvents LblVersion As System.Windows.Forms.Label
    Friend WithEvents PBoxCS As System.Windows.Forms.PictureBox
    Friend WithEvents CmdDiag As System.Windows.Forms.Button
    Friend WithEvents LblBPFirmenname As System.Windows.Forms.Label
    Friend WithEvents LblBPMandant As System.Windows.Forms.Label
    Friend WithEvents LblBPKennwort As System.Windows.Forms.Label
    Friend WithEvents LblBPAnmeldename As System.Windows.Forms.Label
    Friend WithEvents CmdOK As System.Windows.Forms.Button
    Friend WithEvents CmdAbbruch As System.Windows.Forms.Button
    Friend WithEvents CmdFirmenname As System.Windows.Forms.Button
    Friend WithEvents TxtBPFirmenname As System.Windows.Forms.TextBox
    Friend WithEvents TxtBPMandant As System.Windows.Forms.TextBox
    Friend WithEvents TxtBPKennwort As System.Windows.Forms.TextBox
    Friend WithEvents TxtBPAnmeldename As System.Windows.Forms.TextBox
    Friend WithEvents LblAccessGefunden As System.Windows.Forms.Label
End Class
