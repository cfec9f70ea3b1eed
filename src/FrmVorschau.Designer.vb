<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmVorschau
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
        Me.DGVVorschau = New System.Windows.Forms.DataGridView()
        Me.lblAnzahl = New System.Windows.Forms.Label()
        CType(Me.DGVVorschau, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DGVVorschau
        '
        Me.DGVVorschau.AllowUserToAddRows = False
        Me.DGVVorschau.AllowUserToDeleteRows = False
        Me.DGVVorschau.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVVorschau.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVVorschau.Location = New System.Drawing.Point(0, 0)
        Me.DGVVorschau.MultiSelect = False
        Me.DGVVorschau.Name = "DGVVorschau"
        Me.DGVVorschau.ReadOnly = True
        Me.DGVVorschau.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVVorschau.Size = New System.Drawing.Size(584, 338)
        Me.DGVVorschau.TabIndex = 0
        '
        'lblAnzahl
        '
        Me.lblAnzahl.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblAnzahl.Location = New System.Drawing.Point(0, 338)
        Me.lblAnzahl.Name = "lblAnzahl"
        Me.lblAnzahl.Size = New System.Drawing.Size(584, 23)
        Me.lblAnzahl.TabIndex = 1
        Me.lblAnzahl.Text = "Spaltenkopf in ein Formelfeld ziehen, um den Feldnamen einzufügen."
        Me.lblAnzahl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrmVorschau
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 361)
        Me.Controls.Add(Me.DGVVorschau)
        Me.Controls.Add(Me.lblAnzahl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Name = "FrmVorschau"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Vorschau Preisliste"
        CType(Me.DGVVorschau, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DGVVorschau As System.Windows.Forms.DataGridView
    Friend WithEvents lblAnzahl As System.Windows.Forms.Label
End Class
