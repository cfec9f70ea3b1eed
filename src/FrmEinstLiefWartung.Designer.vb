Imports PureComponents.EntrySet
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEinstLiefWartung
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
        Dim ButtonStyle1 As PureComponents.EntrySet.Controls.ButtonStyle = New PureComponents.EntrySet.Controls.ButtonStyle()
        Dim LabelStyle1 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Me.chkWartungAlleArtikelEinlesen = New PureComponents.EntrySet.Controls.CheckBox()
        Me.cmdVKKalkLeeren = New PureComponents.EntrySet.Controls.Button()
        Me.lblVKKalkLeeren = New PureComponents.EntrySet.Controls.Label()
        Me.PBarFortschritt = New System.Windows.Forms.ProgressBar()
        CType(Me.cmdVKKalkLeeren, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblVKKalkLeeren, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkWartungAlleArtikelEinlesen
        '
        Me.chkWartungAlleArtikelEinlesen.Description = Nothing
        Me.chkWartungAlleArtikelEinlesen.Location = New System.Drawing.Point(12, 12)
        Me.chkWartungAlleArtikelEinlesen.Name = "chkWartungAlleArtikelEinlesen"
        Me.chkWartungAlleArtikelEinlesen.Size = New System.Drawing.Size(393, 18)
        CheckBoxStyle1.CheckStyle = CheckSignStyle1
        CheckBoxStyle1.LabelStyle = CheckBoxLabelStyle1
        Me.chkWartungAlleArtikelEinlesen.Style = CheckBoxStyle1
        Me.chkWartungAlleArtikelEinlesen.TabIndex = 2
        Me.chkWartungAlleArtikelEinlesen.Text = "Alle Artikeldaten neu einlesen"
        '
        'cmdVKKalkLeeren
        '
        Me.cmdVKKalkLeeren.Description = Nothing
        Me.cmdVKKalkLeeren.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdVKKalkLeeren.Location = New System.Drawing.Point(12, 48)
        Me.cmdVKKalkLeeren.Name = "cmdVKKalkLeeren"
        Me.cmdVKKalkLeeren.Size = New System.Drawing.Size(94, 24)
        ButtonStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdVKKalkLeeren.Style = ButtonStyle1
        Me.cmdVKKalkLeeren.TabIndex = 3
        Me.cmdVKKalkLeeren.Text = "VK Kalk leeren"
        Me.cmdVKKalkLeeren.Visible = False
        '
        'lblVKKalkLeeren
        '
        Me.lblVKKalkLeeren.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVKKalkLeeren.BackColor = System.Drawing.Color.Transparent
        Me.lblVKKalkLeeren.ForeColor = System.Drawing.Color.Black
        Me.lblVKKalkLeeren.Location = New System.Drawing.Point(26, 78)
        Me.lblVKKalkLeeren.Name = "lblVKKalkLeeren"
        Me.lblVKKalkLeeren.Size = New System.Drawing.Size(565, 101)
        LabelStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        LabelStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVKKalkLeeren.Style = LabelStyle1
        Me.lblVKKalkLeeren.TabIndex = 4
        Me.lblVKKalkLeeren.TabStop = False
        Me.lblVKKalkLeeren.Text = "VKKalkLeeren"
        Me.lblVKKalkLeeren.Visible = False
        '
        'PBarFortschritt
        '
        Me.PBarFortschritt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PBarFortschritt.Location = New System.Drawing.Point(26, 185)
        Me.PBarFortschritt.Name = "PBarFortschritt"
        Me.PBarFortschritt.Size = New System.Drawing.Size(565, 15)
        Me.PBarFortschritt.TabIndex = 5
        Me.PBarFortschritt.Visible = False
        '
        'FrmEinstLiefWartung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(629, 380)
        Me.Controls.Add(Me.PBarFortschritt)
        Me.Controls.Add(Me.lblVKKalkLeeren)
        Me.Controls.Add(Me.cmdVKKalkLeeren)
        Me.Controls.Add(Me.chkWartungAlleArtikelEinlesen)
        Me.Name = "FrmEinstLiefWartung"
        Me.Text = "FrmEinstLiefWartung"
        CType(Me.cmdVKKalkLeeren, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblVKKalkLeeren, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chkWartungAlleArtikelEinlesen As PureComponents.EntrySet.Controls.CheckBox
    Friend WithEvents lblVKKalkLeeren As PureComponents.EntrySet.Controls.Label
    Friend WithEvents cmdVKKalkLeeren As PureComponents.EntrySet.Controls.Button
    Friend WithEvents PBarFortschritt As System.Windows.Forms.ProgressBar
End Class
