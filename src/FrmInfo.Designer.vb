<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmInfo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmInfo))
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.lblProductname = New System.Windows.Forms.Label()
        Me.PBoxLogo = New System.Windows.Forms.PictureBox()
        Me.cmdSchliessen = New System.Windows.Forms.Button()
        Me.txtBoxDescription = New System.Windows.Forms.TextBox()
        CType(Me.PBoxLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblVersion
        '
        Me.lblVersion.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVersion.BackColor = System.Drawing.Color.Transparent
        Me.lblVersion.Location = New System.Drawing.Point(345, 20)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(255, 33)
        Me.lblVersion.TabIndex = 1
        Me.lblVersion.Text = "Version"
        '
        'lblProductname
        '
        Me.lblProductname.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblProductname.BackColor = System.Drawing.Color.Transparent
        Me.lblProductname.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblProductname.Location = New System.Drawing.Point(345, 62)
        Me.lblProductname.Name = "lblProductname"
        Me.lblProductname.Size = New System.Drawing.Size(345, 139)
        Me.lblProductname.TabIndex = 2
        Me.lblProductname.Text = "Productname"
        Me.lblProductname.UseMnemonic = False
        '
        'PBoxLogo
        '
        Me.PBoxLogo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PBoxLogo.BackColor = System.Drawing.Color.Transparent
        Me.PBoxLogo.Image = Global.SellaTix.My.Resources.Resources.Sellatix
        Me.PBoxLogo.Location = New System.Drawing.Point(11, 62)
        Me.PBoxLogo.Name = "PBoxLogo"
        Me.PBoxLogo.Size = New System.Drawing.Size(328, 271)
        Me.PBoxLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PBoxLogo.TabIndex = 0
        Me.PBoxLogo.TabStop = False
        '
        'cmdSchliessen
        '
        Me.cmdSchliessen.Image = Global.SellaTix.My.Resources.Resources.door_out
        Me.cmdSchliessen.Location = New System.Drawing.Point(12, 12)
        Me.cmdSchliessen.Name = "cmdSchliessen"
        Me.cmdSchliessen.Size = New System.Drawing.Size(41, 41)
        Me.cmdSchliessen.TabIndex = 20
        Me.cmdSchliessen.UseVisualStyleBackColor = True
        '
        'txtBoxDescription
        '
        Me.txtBoxDescription.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBoxDescription.Location = New System.Drawing.Point(348, 204)
        Me.txtBoxDescription.Multiline = True
        Me.txtBoxDescription.Name = "txtBoxDescription"
        Me.txtBoxDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtBoxDescription.Size = New System.Drawing.Size(342, 131)
        Me.txtBoxDescription.TabIndex = 21
        '
        'FrmInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(744, 452)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtBoxDescription)
        Me.Controls.Add(Me.cmdSchliessen)
        Me.Controls.Add(Me.lblProductname)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.PBoxLogo)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmInfo"
        Me.Text = "Info"
        CType(Me.PBoxLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PBoxLogo As PictureBox
    Friend WithEvents lblVersion As Label
    Friend WithEvents lblProductname As Label
    Friend WithEvents cmdSchliessen As Button
    Friend WithEvents txtBoxDescription As TextBox
End Class
