<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEinstLiefVKPreisgruppe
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
        Dim CheckBoxStyle1 As PureComponents.EntrySet.Controls.CheckBoxStyle = New PureComponents.EntrySet.Controls.CheckBoxStyle()
        Dim CheckSignStyle1 As PureComponents.EntrySet.Controls.CheckSignStyle = New PureComponents.EntrySet.Controls.CheckSignStyle()
        Dim CheckBoxLabelStyle1 As PureComponents.EntrySet.Controls.CheckBoxLabelStyle = New PureComponents.EntrySet.Controls.CheckBoxLabelStyle()
        Dim LabelStyle2 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Me.DGVVKPreisvorgabe = New System.Windows.Forms.DataGridView()
        Me.chkEVKNullKALK = New PureComponents.EntrySet.Controls.CheckBox()
        Me.lblHinweis = New PureComponents.EntrySet.Controls.Label()
        CType(Me.DGVVKPreisvorgabe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHinweis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DGVVKPreisvorgabe
        '
        Me.DGVVKPreisvorgabe.AllowUserToAddRows = False
        Me.DGVVKPreisvorgabe.AllowUserToDeleteRows = False
        Me.DGVVKPreisvorgabe.AllowUserToOrderColumns = True
        Me.DGVVKPreisvorgabe.AllowUserToResizeColumns = False
        Me.DGVVKPreisvorgabe.AllowUserToResizeRows = False
        Me.DGVVKPreisvorgabe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DGVVKPreisvorgabe.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVVKPreisvorgabe.Location = New System.Drawing.Point(12, 69)
        Me.DGVVKPreisvorgabe.Name = "DGVVKPreisvorgabe"
        Me.DGVVKPreisvorgabe.RowHeadersVisible = False
        Me.DGVVKPreisvorgabe.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGVVKPreisvorgabe.Size = New System.Drawing.Size(310, 286)
        Me.DGVVKPreisvorgabe.TabIndex = 2
        '
        'chkEVKNullKALK
        '
        Me.chkEVKNullKALK.Description = Nothing
        Me.chkEVKNullKALK.Location = New System.Drawing.Point(12, 12)
        Me.chkEVKNullKALK.Name = "chkEVKNullKALK"
        Me.chkEVKNullKALK.Size = New System.Drawing.Size(484, 36)
        CheckBoxStyle1.CheckStyle = CheckSignStyle1
        CheckBoxStyle1.LabelStyle = CheckBoxLabelStyle1
        Me.chkEVKNullKALK.Style = CheckBoxStyle1
        Me.chkEVKNullKALK.TabIndex = 4
        Me.chkEVKNullKALK.Text = "Wenn EVK Preise als Verkaufspreisgruppe eingetragen werden sollen und der Lieferan" & _
    "t hat keine EVK Preise, dann den Preis nach Vorgabe kalkulieren"
        '
        'lblHinweis
        '
        Me.lblHinweis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblHinweis.BackColor = System.Drawing.Color.Transparent
        Me.lblHinweis.ForeColor = System.Drawing.Color.Black
        Me.lblHinweis.Location = New System.Drawing.Point(328, 69)
        Me.lblHinweis.Name = "lblHinweis"
        Me.lblHinweis.Size = New System.Drawing.Size(355, 286)
        LabelStyle2.BorderStyle = PureComponents.EntrySet.BorderStyle.FixedSingle
        LabelStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHinweis.Style = LabelStyle2
        Me.lblHinweis.TabIndex = 5
        Me.lblHinweis.TabStop = False
        Me.lblHinweis.Text = "lblHinweis"
        '
        'frmEinstLiefVKPreisgruppe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(695, 428)
        Me.Controls.Add(Me.lblHinweis)
        Me.Controls.Add(Me.chkEVKNullKALK)
        Me.Controls.Add(Me.DGVVKPreisvorgabe)
        Me.Name = "frmEinstLiefVKPreisgruppe"
        Me.Text = "frmEinstLiefVKPreisgruppe"
        CType(Me.DGVVKPreisvorgabe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHinweis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DGVVKPreisvorgabe As System.Windows.Forms.DataGridView
    Friend WithEvents chkEVKNullKALK As PureComponents.EntrySet.Controls.CheckBox
    Friend WithEvents lblHinweis As PureComponents.EntrySet.Controls.Label
End Class
