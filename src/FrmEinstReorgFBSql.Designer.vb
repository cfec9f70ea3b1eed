<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEinstReorgFBSql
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
        Me.lblDatenbank = New System.Windows.Forms.Label()
        Me.lstTabellen = New System.Windows.Forms.ListBox()
        Me.txtSQL = New System.Windows.Forms.TextBox()
        Me.cmdSQLAusfuehren = New System.Windows.Forms.Button()
        Me.lblErgebnis = New System.Windows.Forms.Label()
        Me.DGVDaten = New System.Windows.Forms.DataGridView()
        CType(Me.DGVDaten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblDatenbank
        '
        Me.lblDatenbank.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDatenbank.Location = New System.Drawing.Point(12, 9)
        Me.lblDatenbank.Name = "lblDatenbank"
        Me.lblDatenbank.Size = New System.Drawing.Size(710, 17)
        Me.lblDatenbank.TabIndex = 0
        Me.lblDatenbank.Text = "Datenbank:"
        '
        'lstTabellen
        '
        Me.lstTabellen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lstTabellen.FormattingEnabled = True
        Me.lstTabellen.IntegralHeight = False
        Me.lstTabellen.Location = New System.Drawing.Point(12, 32)
        Me.lstTabellen.Name = "lstTabellen"
        Me.lstTabellen.Size = New System.Drawing.Size(180, 420)
        Me.lstTabellen.TabIndex = 1
        '
        'txtSQL
        '
        Me.txtSQL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSQL.Location = New System.Drawing.Point(200, 32)
        Me.txtSQL.Multiline = True
        Me.txtSQL.Name = "txtSQL"
        Me.txtSQL.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSQL.Size = New System.Drawing.Size(522, 60)
        Me.txtSQL.TabIndex = 2
        '
        'cmdSQLAusfuehren
        '
        Me.cmdSQLAusfuehren.Image = Global.SellaTix.My.Resources.Resources.accept
        Me.cmdSQLAusfuehren.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSQLAusfuehren.Location = New System.Drawing.Point(200, 98)
        Me.cmdSQLAusfuehren.Name = "cmdSQLAusfuehren"
        Me.cmdSQLAusfuehren.Size = New System.Drawing.Size(130, 25)
        Me.cmdSQLAusfuehren.TabIndex = 3
        Me.cmdSQLAusfuehren.Text = "SQL ausführen"
        Me.cmdSQLAusfuehren.UseVisualStyleBackColor = True
        '
        'lblErgebnis
        '
        Me.lblErgebnis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblErgebnis.Location = New System.Drawing.Point(340, 103)
        Me.lblErgebnis.Name = "lblErgebnis"
        Me.lblErgebnis.Size = New System.Drawing.Size(382, 17)
        Me.lblErgebnis.TabIndex = 4
        '
        'DGVDaten
        '
        Me.DGVDaten.AllowUserToAddRows = False
        Me.DGVDaten.AllowUserToDeleteRows = False
        Me.DGVDaten.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVDaten.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVDaten.Location = New System.Drawing.Point(200, 129)
        Me.DGVDaten.Name = "DGVDaten"
        Me.DGVDaten.ReadOnly = True
        Me.DGVDaten.Size = New System.Drawing.Size(522, 323)
        Me.DGVDaten.TabIndex = 5
        '
        'FrmEinstReorgFBSql
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(734, 464)
        Me.Controls.Add(Me.DGVDaten)
        Me.Controls.Add(Me.lblErgebnis)
        Me.Controls.Add(Me.cmdSQLAusfuehren)
        Me.Controls.Add(Me.txtSQL)
        Me.Controls.Add(Me.lstTabellen)
        Me.Controls.Add(Me.lblDatenbank)
        Me.Name = "FrmEinstReorgFBSql"
        Me.Text = "DBView"
        CType(Me.DGVDaten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblDatenbank As System.Windows.Forms.Label
    Friend WithEvents lstTabellen As System.Windows.Forms.ListBox
    Friend WithEvents txtSQL As System.Windows.Forms.TextBox
    Friend WithEvents cmdSQLAusfuehren As System.Windows.Forms.Button
    Friend WithEvents lblErgebnis As System.Windows.Forms.Label
    Friend WithEvents DGVDaten As System.Windows.Forms.DataGridView
End Class
