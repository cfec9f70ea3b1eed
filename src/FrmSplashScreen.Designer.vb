<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSplashScreen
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
        Me.PBoxLogo = New System.Windows.Forms.PictureBox()
        Me.lblProductname = New System.Windows.Forms.Label()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.PBarFortschritt = New System.Windows.Forms.ProgressBar()
        CType(Me.PBoxLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PBoxLogo
        '
        Me.PBoxLogo.Image = Global.SellaTix.My.Resources.Resources.Sellatix
        Me.PBoxLogo.Location = New System.Drawing.Point(12, 12)
        Me.PBoxLogo.Name = "PBoxLogo"
        Me.PBoxLogo.Size = New System.Drawing.Size(120, 120)
        Me.PBoxLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PBoxLogo.TabIndex = 0
        Me.PBoxLogo.TabStop = False
        '
        'lblProductname
        '
        Me.lblProductname.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProductname.Location = New System.Drawing.Point(145, 20)
        Me.lblProductname.Name = "lblProductname"
        Me.lblProductname.Size = New System.Drawing.Size(240, 40)
        Me.lblProductname.TabIndex = 1
        Me.lblProductname.Text = "SellaTix"
        '
        'lblStatus
        '
        Me.lblStatus.Location = New System.Drawing.Point(147, 70)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(240, 20)
        Me.lblStatus.TabIndex = 2
        Me.lblStatus.Text = "Das Programm wird gestartet..."
        '
        'PBarFortschritt
        '
        Me.PBarFortschritt.Location = New System.Drawing.Point(147, 105)
        Me.PBarFortschritt.Name = "PBarFortschritt"
        Me.PBarFortschritt.Size = New System.Drawing.Size(240, 19)
        Me.PBarFortschritt.TabIndex = 3
        Me.PBarFortschritt.Visible = False
        '
        'FrmSplashScreen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(400, 144)
        Me.Controls.Add(Me.PBarFortschritt)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.lblProductname)
        Me.Controls.Add(Me.PBoxLogo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ControlBox = False
        Me.Name = "FrmSplashScreen"
        Me.ShowInTaskbar = False
        Me.Location = New System.Drawing.Point(2, 2)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "SellaTix"
        CType(Me.PBoxLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PBoxLogo As System.Windows.Forms.PictureBox
    Friend WithEvents lblProductname As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents PBarFortschritt As System.Windows.Forms.ProgressBar
End Class
