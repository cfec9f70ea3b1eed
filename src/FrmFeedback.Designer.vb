<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmFeedback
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblName = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.lblBetreff = New System.Windows.Forms.Label()
        Me.txtBetreff = New System.Windows.Forms.TextBox()
        Me.txtNachricht = New System.Windows.Forms.TextBox()
        Me.cmdSenden = New System.Windows.Forms.Button()
        Me.cmdAbbrechen = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblName
        '
        Me.lblName.Location = New System.Drawing.Point(12, 15)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(100, 20)
        Me.lblName.Text = "Ihr Name:"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(115, 12)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(400, 20)
        Me.txtName.TabIndex = 0
        '
        'lblBetreff
        '
        Me.lblBetreff.Location = New System.Drawing.Point(12, 41)
        Me.lblBetreff.Name = "lblBetreff"
        Me.lblBetreff.Size = New System.Drawing.Size(100, 20)
        Me.lblBetreff.Text = "Betreff:"
        '
        'txtBetreff
        '
        Me.txtBetreff.Location = New System.Drawing.Point(115, 38)
        Me.txtBetreff.Name = "txtBetreff"
        Me.txtBetreff.Size = New System.Drawing.Size(400, 20)
        Me.txtBetreff.TabIndex = 1
        '
        'txtNachricht
        '
        Me.txtNachricht.Location = New System.Drawing.Point(12, 66)
        Me.txtNachricht.Multiline = True
        Me.txtNachricht.Name = "txtNachricht"
        Me.txtNachricht.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNachricht.Size = New System.Drawing.Size(503, 250)
        Me.txtNachricht.TabIndex = 2
        '
        'cmdSenden
        '
        Me.cmdSenden.Location = New System.Drawing.Point(305, 325)
        Me.cmdSenden.Name = "cmdSenden"
        Me.cmdSenden.Size = New System.Drawing.Size(100, 28)
        Me.cmdSenden.TabIndex = 3
        Me.cmdSenden.Text = "Senden"
        '
        'cmdAbbrechen
        '
        Me.cmdAbbrechen.Location = New System.Drawing.Point(415, 325)
        Me.cmdAbbrechen.Name = "cmdAbbrechen"
        Me.cmdAbbrechen.Size = New System.Drawing.Size(100, 28)
        Me.cmdAbbrechen.TabIndex = 4
        Me.cmdAbbrechen.Text = "Abbrechen"
        '
        'FrmFeedback
        '
        Me.ClientSize = New System.Drawing.Size(527, 365)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.lblBetreff)
        Me.Controls.Add(Me.txtBetreff)
        Me.Controls.Add(Me.txtNachricht)
        Me.Controls.Add(Me.cmdSenden)
        Me.Controls.Add(Me.cmdAbbrechen)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmFeedback"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Anregungen und Probleme melden"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblName As Label
    Friend WithEvents txtName As TextBox
    Friend WithEvents lblBetreff As Label
    Friend WithEvents txtBetreff As TextBox
    Friend WithEvents txtNachricht As TextBox
    Friend WithEvents cmdSenden As Button
    Friend WithEvents cmdAbbrechen As Button
End Class
