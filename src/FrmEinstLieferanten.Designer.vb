<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEinstLieferanten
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
        Dim DividerStyle1 As PureComponents.EntrySet.Controls.DividerStyle = New PureComponents.EntrySet.Controls.DividerStyle()
        Dim DividerStyle2 As PureComponents.EntrySet.Controls.DividerStyle = New PureComponents.EntrySet.Controls.DividerStyle()
        Dim DividerStyle3 As PureComponents.EntrySet.Controls.DividerStyle = New PureComponents.EntrySet.Controls.DividerStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmEinstLieferanten))
        Me.Panellinks = New System.Windows.Forms.Panel()
        Me.Divider3 = New PureComponents.EntrySet.Controls.Divider()
        Me.cmdFBDBView = New System.Windows.Forms.Button()
        Me.Divider1 = New PureComponents.EntrySet.Controls.Divider()
        Me.cmdWartung = New System.Windows.Forms.Button()
        Me.cmdMatching = New System.Windows.Forms.Button()
        Me.Divider2 = New PureComponents.EntrySet.Controls.Divider()
        Me.cmdZubehoer = New System.Windows.Forms.Button()
        Me.cmdDokumente = New System.Windows.Forms.Button()
        Me.cmdBilder = New System.Windows.Forms.Button()
        Me.cmdFeldliste = New System.Windows.Forms.Button()
        Me.cmdAllgemein = New System.Windows.Forms.Button()
        Me.cmdDownload = New System.Windows.Forms.Button()
        Me.Paneloben = New System.Windows.Forms.Panel()
        Me.lblUeberschrift = New System.Windows.Forms.Label()
        Me.lblLiefID = New System.Windows.Forms.Label()
        Me.lblLiefKuerzel = New System.Windows.Forms.Label()
        Me.PBoxCS = New System.Windows.Forms.PictureBox()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.Panellinks.SuspendLayout()
        Me.Paneloben.SuspendLayout()
        CType(Me.PBoxCS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panellinks
        '
        Me.Panellinks.BackColor = System.Drawing.Color.SteelBlue
        Me.Panellinks.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panellinks.Controls.Add(Me.Divider3)
        Me.Panellinks.Controls.Add(Me.cmdFBDBView)
        Me.Panellinks.Controls.Add(Me.Divider1)
        Me.Panellinks.Controls.Add(Me.cmdWartung)
        Me.Panellinks.Controls.Add(Me.cmdMatching)
        Me.Panellinks.Controls.Add(Me.Divider2)
        Me.Panellinks.Controls.Add(Me.cmdZubehoer)
        Me.Panellinks.Controls.Add(Me.cmdDokumente)
        Me.Panellinks.Controls.Add(Me.cmdBilder)
        Me.Panellinks.Controls.Add(Me.cmdFeldliste)
        Me.Panellinks.Controls.Add(Me.cmdAllgemein)
        Me.Panellinks.Controls.Add(Me.cmdDownload)
        Me.Panellinks.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panellinks.Location = New System.Drawing.Point(0, 50)
        Me.Panellinks.Name = "Panellinks"
        Me.Panellinks.Size = New System.Drawing.Size(192, 468)
        Me.Panellinks.TabIndex = 0
        '
        'Divider3
        '
        Me.Divider3.Location = New System.Drawing.Point(11, 328)
        Me.Divider3.Name = "Divider3"
        Me.Divider3.Size = New System.Drawing.Size(172, 8)
        DividerStyle1.Fading = PureComponents.EntrySet.Controls.DividerFading.Medium
        Me.Divider3.Style = DividerStyle1
        Me.Divider3.TabIndex = 24
        Me.Divider3.TabStop = False
        '
        'cmdFBDBView
        '
        Me.cmdFBDBView.Image = My.Resources.Resources.application_view_detail
        Me.cmdFBDBView.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdFBDBView.Location = New System.Drawing.Point(11, 342)
        Me.cmdFBDBView.Name = "cmdFBDBView"
        Me.cmdFBDBView.Size = New System.Drawing.Size(172, 32)
        Me.cmdFBDBView.TabIndex = 23
        Me.cmdFBDBView.Text = "DBView"
        Me.cmdFBDBView.UseVisualStyleBackColor = True
        '
        'Divider1
        '
        Me.Divider1.Location = New System.Drawing.Point(11, 280)
        Me.Divider1.Name = "Divider1"
        Me.Divider1.Size = New System.Drawing.Size(172, 8)
        DividerStyle2.Fading = PureComponents.EntrySet.Controls.DividerFading.Medium
        Me.Divider1.Style = DividerStyle2
        Me.Divider1.TabIndex = 22
        Me.Divider1.TabStop = False
        '
        'cmdWartung
        '
        Me.cmdWartung.Image = My.Resources.Resources.key
        Me.cmdWartung.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdWartung.Location = New System.Drawing.Point(11, 294)
        Me.cmdWartung.Name = "cmdWartung"
        Me.cmdWartung.Size = New System.Drawing.Size(172, 30)
        Me.cmdWartung.TabIndex = 21
        Me.cmdWartung.Text = "Wartung"
        Me.cmdWartung.UseVisualStyleBackColor = True
        '
        'cmdMatching
        '
        Me.cmdMatching.Enabled = False
        Me.cmdMatching.Image = My.Resources.Resources.wand
        Me.cmdMatching.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdMatching.Location = New System.Drawing.Point(11, 136)
        Me.cmdMatching.Name = "cmdMatching"
        Me.cmdMatching.Size = New System.Drawing.Size(172, 30)
        Me.cmdMatching.TabIndex = 17
        Me.cmdMatching.Text = "Matching"
        Me.cmdMatching.UseVisualStyleBackColor = True
        '
        'Divider2
        '
        Me.Divider2.Location = New System.Drawing.Point(11, 50)
        Me.Divider2.Name = "Divider2"
        Me.Divider2.Size = New System.Drawing.Size(172, 8)
        DividerStyle3.Fading = PureComponents.EntrySet.Controls.DividerFading.Medium
        Me.Divider2.Style = DividerStyle3
        Me.Divider2.TabIndex = 16
        Me.Divider2.TabStop = False
        '
        'cmdZubehoer
        '
        Me.cmdZubehoer.Image = My.Resources.Resources.plugin
        Me.cmdZubehoer.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdZubehoer.Location = New System.Drawing.Point(11, 244)
        Me.cmdZubehoer.Name = "cmdZubehoer"
        Me.cmdZubehoer.Size = New System.Drawing.Size(172, 30)
        Me.cmdZubehoer.TabIndex = 14
        Me.cmdZubehoer.Text = "Zubehör"
        Me.cmdZubehoer.UseVisualStyleBackColor = True
        '
        'cmdDokumente
        '
        Me.cmdDokumente.Image = My.Resources.Resources.newspaper
        Me.cmdDokumente.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdDokumente.Location = New System.Drawing.Point(11, 208)
        Me.cmdDokumente.Name = "cmdDokumente"
        Me.cmdDokumente.Size = New System.Drawing.Size(172, 30)
        Me.cmdDokumente.TabIndex = 13
        Me.cmdDokumente.Text = "Dokumente"
        Me.cmdDokumente.UseVisualStyleBackColor = True
        '
        'cmdBilder
        '
        Me.cmdBilder.Image = My.Resources.Resources.photo
        Me.cmdBilder.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdBilder.Location = New System.Drawing.Point(11, 172)
        Me.cmdBilder.Name = "cmdBilder"
        Me.cmdBilder.Size = New System.Drawing.Size(172, 30)
        Me.cmdBilder.TabIndex = 12
        Me.cmdBilder.Text = "Bilder"
        Me.cmdBilder.UseVisualStyleBackColor = True
        '
        'cmdFeldliste
        '
        Me.cmdFeldliste.Image = My.Resources.Resources.application_view_detail
        Me.cmdFeldliste.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdFeldliste.Location = New System.Drawing.Point(11, 100)
        Me.cmdFeldliste.Name = "cmdFeldliste"
        Me.cmdFeldliste.Size = New System.Drawing.Size(172, 30)
        Me.cmdFeldliste.TabIndex = 11
        Me.cmdFeldliste.Text = "Feldliste"
        Me.cmdFeldliste.UseVisualStyleBackColor = True
        '
        'cmdAllgemein
        '
        Me.cmdAllgemein.Image = My.Resources.Resources.chart_line
        Me.cmdAllgemein.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAllgemein.Location = New System.Drawing.Point(11, 12)
        Me.cmdAllgemein.Name = "cmdAllgemein"
        Me.cmdAllgemein.Size = New System.Drawing.Size(172, 32)
        Me.cmdAllgemein.TabIndex = 10
        Me.cmdAllgemein.Text = "Allgemein"
        Me.cmdAllgemein.UseVisualStyleBackColor = True
        '
        'cmdDownload
        '
        Me.cmdDownload.Image = My.Resources.Resources.world
        Me.cmdDownload.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdDownload.Location = New System.Drawing.Point(11, 64)
        Me.cmdDownload.Name = "cmdDownload"
        Me.cmdDownload.Size = New System.Drawing.Size(172, 30)
        Me.cmdDownload.TabIndex = 8
        Me.cmdDownload.Text = "Download"
        Me.cmdDownload.UseVisualStyleBackColor = True
        '
        'Paneloben
        '
        Me.Paneloben.BackColor = System.Drawing.Color.SteelBlue
        Me.Paneloben.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Paneloben.Controls.Add(Me.lblLiefID)
        Me.Paneloben.Controls.Add(Me.lblLiefKuerzel)
        Me.Paneloben.Controls.Add(Me.PBoxCS)
        Me.Paneloben.Controls.Add(Me.cmdExit)
        Me.Paneloben.Controls.Add(Me.lblUeberschrift)
        Me.Paneloben.Dock = System.Windows.Forms.DockStyle.Top
        Me.Paneloben.Location = New System.Drawing.Point(0, 0)
        Me.Paneloben.Name = "Paneloben"
        Me.Paneloben.Size = New System.Drawing.Size(689, 50)
        Me.Paneloben.TabIndex = 2
        '
        'lblUeberschrift
        '
        Me.lblUeberschrift.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblUeberschrift.ForeColor = System.Drawing.Color.White
        Me.lblUeberschrift.Location = New System.Drawing.Point(50, 10)
        Me.lblUeberschrift.Name = "lblUeberschrift"
        Me.lblUeberschrift.Size = New System.Drawing.Size(392, 28)
        Me.lblUeberschrift.TabIndex = 3
        Me.lblUeberschrift.Text = "Lieferanten Einstellungen:"
        Me.lblUeberschrift.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLiefID
        '
        Me.lblLiefID.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLiefID.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblLiefID.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblLiefID.Location = New System.Drawing.Point(522, 10)
        Me.lblLiefID.Name = "lblLiefID"
        Me.lblLiefID.Size = New System.Drawing.Size(37, 28)
        Me.lblLiefID.TabIndex = 3
        Me.lblLiefID.Text = "ID"
        Me.lblLiefID.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLiefKuerzel
        '
        Me.lblLiefKuerzel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLiefKuerzel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblLiefKuerzel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblLiefKuerzel.Location = New System.Drawing.Point(448, 10)
        Me.lblLiefKuerzel.Name = "lblLiefKuerzel"
        Me.lblLiefKuerzel.Size = New System.Drawing.Size(68, 28)
        Me.lblLiefKuerzel.TabIndex = 3
        Me.lblLiefKuerzel.Text = "Kürzel"
        Me.lblLiefKuerzel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PBoxCS
        '
        Me.PBoxCS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PBoxCS.Image = CType(resources.GetObject("PBoxCS.Image"), System.Drawing.Image)
        Me.PBoxCS.Location = New System.Drawing.Point(582, 4)
        Me.PBoxCS.Name = "PBoxCS"
        Me.PBoxCS.Size = New System.Drawing.Size(48, 41)
        Me.PBoxCS.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PBoxCS.TabIndex = 21
        Me.PBoxCS.TabStop = False
        '
        'cmdExit
        '
        Me.cmdExit.Image = My.Resources.Resources.door_out
        Me.cmdExit.Location = New System.Drawing.Point(5, 3)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(41, 41)
        Me.cmdExit.TabIndex = 1
        Me.cmdExit.UseVisualStyleBackColor = True
        '
        'FrmEinstLieferanten
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(689, 518)
        Me.Controls.Add(Me.Panellinks)
        Me.Controls.Add(Me.Paneloben)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.Name = "FrmEinstLieferanten"
        Me.Text = "Lieferanten Einstellungen"
        Me.Panellinks.ResumeLayout(False)
        Me.Paneloben.ResumeLayout(False)
        CType(Me.PBoxCS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panellinks As Panel
    Friend WithEvents Paneloben As Panel
    Friend WithEvents cmdExit As Button
    Friend WithEvents cmdDownload As Button
    Friend WithEvents cmdAllgemein As Button
    Friend WithEvents cmdFeldliste As Button
    Friend WithEvents cmdBilder As Button
    Friend WithEvents cmdDokumente As Button
    Friend WithEvents cmdZubehoer As Button
    Friend WithEvents Divider2 As PureComponents.EntrySet.Controls.Divider
    Friend WithEvents cmdMatching As Button
    Friend WithEvents cmdWartung As Button
    Friend WithEvents Divider1 As PureComponents.EntrySet.Controls.Divider
    Friend WithEvents PBoxCS As PictureBox
    Friend WithEvents Divider3 As PureComponents.EntrySet.Controls.Divider
    Friend WithEvents cmdFBDBView As Button
    Friend WithEvents lblLiefKuerzel As Label
    Friend WithEvents lblUeberschrift As Label
    Friend WithEvents lblLiefID As Label
End Class
