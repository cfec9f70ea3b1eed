<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEinstAllgBPFelder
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
        Me.lblHinweis = New System.Windows.Forms.Label()
        Me.cmdBPFelderEinlesen = New System.Windows.Forms.Button()
        Me.DGVBPFelder = New System.Windows.Forms.DataGridView()
        CType(Me.DGVBPFelder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblHinweis
        '
        Me.lblHinweis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHinweis.Location = New System.Drawing.Point(12, 9)
        Me.lblHinweis.Name = "lblHinweis"
        Me.lblHinweis.Size = New System.Drawing.Size(530, 32)
        Me.lblHinweis.TabIndex = 0
        Me.lblHinweis.Text = "Die Feldliste von büro+, gegen die vor jedem Import geprüft wird. Nach einem büro+ Update bitte neu einlesen."
        '
        'cmdBPFelderEinlesen
        '
        Me.cmdBPFelderEinlesen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdBPFelderEinlesen.Image = Global.SellaTix.My.Resources.Resources.arrow_refresh
        Me.cmdBPFelderEinlesen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdBPFelderEinlesen.Location = New System.Drawing.Point(548, 9)
        Me.cmdBPFelderEinlesen.Name = "cmdBPFelderEinlesen"
        Me.cmdBPFelderEinlesen.Size = New System.Drawing.Size(174, 27)
        Me.cmdBPFelderEinlesen.TabIndex = 1
        Me.cmdBPFelderEinlesen.Text = "büro+ Felder neu einlesen"
        Me.cmdBPFelderEinlesen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdBPFelderEinlesen.UseVisualStyleBackColor = True
        '
        'DGVBPFelder
        '
        Me.DGVBPFelder.AllowUserToAddRows = False
        Me.DGVBPFelder.AllowUserToDeleteRows = False
        Me.DGVBPFelder.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVBPFelder.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBPFelder.Location = New System.Drawing.Point(12, 44)
        Me.DGVBPFelder.Name = "DGVBPFelder"
        Me.DGVBPFelder.ReadOnly = True
        Me.DGVBPFelder.Size = New System.Drawing.Size(710, 408)
        Me.DGVBPFelder.TabIndex = 2
        '
        'FrmEinstAllgBPFelder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(734, 464)
        Me.Controls.Add(Me.DGVBPFelder)
        Me.Controls.Add(Me.cmdBPFelderEinlesen)
        Me.Controls.Add(Me.lblHinweis)
        Me.Name = "FrmEinstAllgBPFelder"
        Me.Text = "büro+ Felder"
        CType(Me.DGVBPFelder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblHinweis As System.Windows.Forms.Label
    Friend WithEvents cmdBPFelderEinlesen As System.Windows.Forms.Button
    Friend WithEvents DGVBPFelder As System.Windows.Forms.DataGridView
End Class
