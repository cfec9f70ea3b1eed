<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCheckforUpdates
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
        Me.lblErgebnis = New System.Windows.Forms.Label()
        Me.txtAenderungen = New System.Windows.Forms.TextBox()
        Me.cmdSchliessen = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblErgebnis
        '
        Me.lblErgebnis.Location = New System.Drawing.Point(12, 12)
        Me.lblErgebnis.Name = "lblErgebnis"
        Me.lblErgebnis.Size = New System.Drawing.Size(503, 40)
        '
        'txtAenderungen
        '
        Me.txtAenderungen.Location = New System.Drawing.Point(12, 56)
        Me.txtAenderungen.Multiline = True
        Me.txtAenderungen.Name = "txtAenderungen"
        Me.txtAenderungen.ReadOnly = True
        Me.txtAenderungen.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAenderungen.Size = New System.Drawing.Size(503, 260)
        Me.txtAenderungen.TabIndex = 1
        '
        'cmdSchliessen
        '
        Me.cmdSchliessen.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdSchliessen.Location = New System.Drawing.Point(415, 325)
        Me.cmdSchliessen.Name = "cmdSchliessen"
        Me.cmdSchliessen.Size = New System.Drawing.Size(100, 28)
        Me.cmdSchliessen.TabIndex = 0
        Me.cmdSchliessen.Text = "Schließen"
        '
        'FrmCheckforUpdates
        '
        Me.AcceptButton = Me.cmdSchliessen
        Me.ClientSize = New System.Drawing.Size(527, 365)
        Me.Controls.Add(Me.lblErgebnis)
        Me.Controls.Add(Me.txtAenderungen)
        Me.Controls.Add(Me.cmdSchliessen)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmCheckforUpdates"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Auf neue Programmversion prüfen"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblErgebnis As Label
    Friend WithEvents txtAenderungen As TextBox
    Friend WithEvents cmdSchliessen As Button
End Class
