<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEinstAllgCleanup
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Divider1_Style1 As PureComponents.EntrySet.Controls.DividerStyle = New PureComponents.EntrySet.Controls.DividerStyle()
        Me.lblHinweis = New System.Windows.Forms.Label()
        Me.LblDokumenteZuordnungPrüfen = New System.Windows.Forms.Label()
        Me.CmdMasterdatensatz = New System.Windows.Forms.Button()
        Me.PanelOben = New System.Windows.Forms.Panel()
        Me.PBarFortschrittMaster = New System.Windows.Forms.ProgressBar()
        Me.BGWMasterdatensatz = New System.ComponentModel.BackgroundWorker()
        Me.CmdAbbruch = New System.Windows.Forms.Button()
        Me.LblBgwMeldungMaster = New System.Windows.Forms.Label()
        Me.Divider1 = New PureComponents.EntrySet.Controls.Divider()
        Me.GrpBoxFolderCleanup = New System.Windows.Forms.GroupBox()
        Me.RadDokumente = New System.Windows.Forms.RadioButton()
        Me.RadBilder = New System.Windows.Forms.RadioButton()
        Me.LblFolderAchtung = New System.Windows.Forms.Label()
        Me.LblScanOrdner = New System.Windows.Forms.Label()
        Me.TxtScanOrdner = New System.Windows.Forms.TextBox()
        Me.CmdScanOrdner = New System.Windows.Forms.Button()
        Me.CmdScanOrdnerOeffnen = New System.Windows.Forms.Button()
        Me.CmdScanOrdnerStart = New System.Windows.Forms.Button()
        Me.CmdScanOrdnerAbbruch = New System.Windows.Forms.Button()
        Me.BGWOrdner = New System.ComponentModel.BackgroundWorker()
        Me.PBarFortschrittOrdner = New System.Windows.Forms.ProgressBar()
        Me.LblBGWOrdner = New System.Windows.Forms.Label()
        Me.LblDokumenteLoeschenOrdner = New System.Windows.Forms.Label()
        Me.TxtDokumenteLoeschenOrdner = New System.Windows.Forms.TextBox()
        Me.CmdDokumenteLoeschenOrdner = New System.Windows.Forms.Button()
        Me.CmdDokumenteLoeschenOrdnerOeffnen = New System.Windows.Forms.Button()
        Me.PanelOben.SuspendLayout()
        Me.GrpBoxFolderCleanup.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblHinweis
        '
        Me.lblHinweis.BackColor = System.Drawing.Color.SteelBlue
        Me.lblHinweis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHinweis.ForeColor = System.Drawing.Color.White
        Me.lblHinweis.Location = New System.Drawing.Point(9, 9)
        Me.lblHinweis.Name = "lblHinweis"
        Me.lblHinweis.Size = New System.Drawing.Size(565, 36)
        Me.lblHinweis.TabIndex = 106
        Me.lblHinweis.Text = "Mit der Zeit sammeln sich Dokument an, deren Artikel es evtl. gar nicht mehr gibt." &
    " Hier kann man aufräumen"
        Me.lblHinweis.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblDokumenteZuordnungPrüfen
        '
        Me.LblDokumenteZuordnungPrüfen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblDokumenteZuordnungPrüfen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblDokumenteZuordnungPrüfen.Location = New System.Drawing.Point(12, 66)
        Me.LblDokumenteZuordnungPrüfen.Name = "LblDokumenteZuordnungPrüfen"
        Me.LblDokumenteZuordnungPrüfen.Size = New System.Drawing.Size(666, 78)
        Me.LblDokumenteZuordnungPrüfen.TabIndex = 0
        Me.LblDokumenteZuordnungPrüfen.Text = "Geprüft wird, ob die in der Tabelle 'Dokumente' benannten Datensätze überhaupt Ma" &
    "sterdatensätze haben."
        '
        'CmdMasterdatensatz
        '
        Me.CmdMasterdatensatz.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdMasterdatensatz.Location = New System.Drawing.Point(540, 147)
        Me.CmdMasterdatensatz.Name = "CmdMasterdatensatz"
        Me.CmdMasterdatensatz.Size = New System.Drawing.Size(138, 30)
        Me.CmdMasterdatensatz.TabIndex = 4
        Me.CmdMasterdatensatz.Text = "Masterdatensatz prüfen"
        Me.CmdMasterdatensatz.UseVisualStyleBackColor = True
        '
        'PanelOben
        '
        Me.PanelOben.BackColor = System.Drawing.Color.SteelBlue
        Me.PanelOben.Controls.Add(Me.lblHinweis)
        Me.PanelOben.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelOben.Location = New System.Drawing.Point(0, 0)
        Me.PanelOben.Name = "PanelOben"
        Me.PanelOben.Size = New System.Drawing.Size(690, 63)
        Me.PanelOben.TabIndex = 111
        '
        'PBarFortschrittMaster
        '
        Me.PBarFortschrittMaster.Location = New System.Drawing.Point(12, 209)
        Me.PBarFortschrittMaster.Name = "PBarFortschrittMaster"
        Me.PBarFortschrittMaster.Size = New System.Drawing.Size(138, 23)
        Me.PBarFortschrittMaster.TabIndex = 107
        Me.PBarFortschrittMaster.Visible = False
        '
        'BGWMasterdatensatz
        '
        Me.BGWMasterdatensatz.WorkerReportsProgress = True
        Me.BGWMasterdatensatz.WorkerSupportsCancellation = True
        '
        'CmdAbbruch
        '
        Me.CmdAbbruch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdAbbruch.Location = New System.Drawing.Point(540, 183)
        Me.CmdAbbruch.Name = "CmdAbbruch"
        Me.CmdAbbruch.Size = New System.Drawing.Size(138, 23)
        Me.CmdAbbruch.TabIndex = 5
        Me.CmdAbbruch.Text = "Abbruch"
        Me.CmdAbbruch.UseVisualStyleBackColor = True
        '
        'LblBgwMeldungMaster
        '
        Me.LblBgwMeldungMaster.AutoSize = True
        Me.LblBgwMeldungMaster.Location = New System.Drawing.Point(156, 214)
        Me.LblBgwMeldungMaster.Name = "LblBgwMeldungMaster"
        Me.LblBgwMeldungMaster.Size = New System.Drawing.Size(62, 13)
        Me.LblBgwMeldungMaster.TabIndex = 113
        Me.LblBgwMeldungMaster.Text = "Fortschritt..."
        Me.LblBgwMeldungMaster.Visible = False
        '
        'Divider1
        '
        Me.Divider1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Divider1.Location = New System.Drawing.Point(12, 238)
        Me.Divider1.Name = "Divider1"
        Me.Divider1.Size = New System.Drawing.Size(666, 18)
        Me.Divider1.Style = Divider1_Style1
        Me.Divider1.TabIndex = 114
        Me.Divider1.TabStop = False
        '
        'GrpBoxFolderCleanup
        '
        Me.GrpBoxFolderCleanup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrpBoxFolderCleanup.Controls.Add(Me.RadDokumente)
        Me.GrpBoxFolderCleanup.Controls.Add(Me.RadBilder)
        Me.GrpBoxFolderCleanup.Location = New System.Drawing.Point(12, 262)
        Me.GrpBoxFolderCleanup.Name = "GrpBoxFolderCleanup"
        Me.GrpBoxFolderCleanup.Size = New System.Drawing.Size(666, 79)
        Me.GrpBoxFolderCleanup.TabIndex = 6
        Me.GrpBoxFolderCleanup.TabStop = False
        Me.GrpBoxFolderCleanup.Text = "Ordner auf Platte scannen und prüfen, ob die Dokumente zugewiesen sind, wenn nich" &
    "t Dokument löschen"
        '
        'RadDokumente
        '
        Me.RadDokumente.AutoSize = True
        Me.RadDokumente.Location = New System.Drawing.Point(20, 48)
        Me.RadDokumente.Name = "RadDokumente"
        Me.RadDokumente.Size = New System.Drawing.Size(284, 17)
        Me.RadDokumente.TabIndex = 1
        Me.RadDokumente.Text = "in dem Ordner befinden sich ausschließlich Dokumente"
        Me.RadDokumente.UseVisualStyleBackColor = True
        '
        'RadBilder
        '
        Me.RadBilder.AutoSize = True
        Me.RadBilder.Checked = True
        Me.RadBilder.Location = New System.Drawing.Point(20, 25)
        Me.RadBilder.Name = "RadBilder"
        Me.RadBilder.Size = New System.Drawing.Size(255, 17)
        Me.RadBilder.TabIndex = 0
        Me.RadBilder.TabStop = True
        Me.RadBilder.Text = "in dem Ordner befinden sich ausschließlich Bilder"
        Me.RadBilder.UseVisualStyleBackColor = True
        '
        'LblFolderAchtung
        '
        Me.LblFolderAchtung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblFolderAchtung.BackColor = System.Drawing.Color.MistyRose
        Me.LblFolderAchtung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblFolderAchtung.Location = New System.Drawing.Point(12, 344)
        Me.LblFolderAchtung.Name = "LblFolderAchtung"
        Me.LblFolderAchtung.Size = New System.Drawing.Size(666, 131)
        Me.LblFolderAchtung.TabIndex = 116
        Me.LblFolderAchtung.Text = "ACHTUNG !"
        '
        'LblScanOrdner
        '
        Me.LblScanOrdner.AutoSize = True
        Me.LblScanOrdner.Location = New System.Drawing.Point(12, 485)
        Me.LblScanOrdner.Name = "LblScanOrdner"
        Me.LblScanOrdner.Size = New System.Drawing.Size(39, 13)
        Me.LblScanOrdner.TabIndex = 117
        Me.LblScanOrdner.Text = "Ordner"
        '
        'TxtScanOrdner
        '
        Me.TxtScanOrdner.Location = New System.Drawing.Point(57, 482)
        Me.TxtScanOrdner.Name = "TxtScanOrdner"
        Me.TxtScanOrdner.Size = New System.Drawing.Size(340, 20)
        Me.TxtScanOrdner.TabIndex = 7
        '
        'CmdScanOrdner
        '
        Me.CmdScanOrdner.Location = New System.Drawing.Point(403, 482)
        Me.CmdScanOrdner.Name = "CmdScanOrdner"
        Me.CmdScanOrdner.Size = New System.Drawing.Size(29, 20)
        Me.CmdScanOrdner.TabIndex = 8
        Me.CmdScanOrdner.Text = "..."
        Me.CmdScanOrdner.UseVisualStyleBackColor = True
        '
        'CmdScanOrdnerOeffnen
        '
        Me.CmdScanOrdnerOeffnen.Image = My.Resources.Resources.folder_star
        Me.CmdScanOrdnerOeffnen.Location = New System.Drawing.Point(438, 482)
        Me.CmdScanOrdnerOeffnen.Name = "CmdScanOrdnerOeffnen"
        Me.CmdScanOrdnerOeffnen.Size = New System.Drawing.Size(29, 20)
        Me.CmdScanOrdnerOeffnen.TabIndex = 9
        Me.CmdScanOrdnerOeffnen.Text = "..."
        Me.CmdScanOrdnerOeffnen.UseVisualStyleBackColor = True
        '
        'CmdScanOrdnerStart
        '
        Me.CmdScanOrdnerStart.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdScanOrdnerStart.Location = New System.Drawing.Point(540, 485)
        Me.CmdScanOrdnerStart.Name = "CmdScanOrdnerStart"
        Me.CmdScanOrdnerStart.Size = New System.Drawing.Size(138, 30)
        Me.CmdScanOrdnerStart.TabIndex = 10
        Me.CmdScanOrdnerStart.Text = "Ordner prüfen"
        Me.CmdScanOrdnerStart.UseVisualStyleBackColor = True
        '
        'CmdScanOrdnerAbbruch
        '
        Me.CmdScanOrdnerAbbruch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdScanOrdnerAbbruch.Location = New System.Drawing.Point(540, 521)
        Me.CmdScanOrdnerAbbruch.Name = "CmdScanOrdnerAbbruch"
        Me.CmdScanOrdnerAbbruch.Size = New System.Drawing.Size(138, 23)
        Me.CmdScanOrdnerAbbruch.TabIndex = 11
        Me.CmdScanOrdnerAbbruch.Text = "Abbruch"
        Me.CmdScanOrdnerAbbruch.UseVisualStyleBackColor = True
        '
        'BGWOrdner
        '
        Me.BGWOrdner.WorkerReportsProgress = True
        Me.BGWOrdner.WorkerSupportsCancellation = True
        '
        'PBarFortschrittOrdner
        '
        Me.PBarFortschrittOrdner.Location = New System.Drawing.Point(15, 508)
        Me.PBarFortschrittOrdner.Name = "PBarFortschrittOrdner"
        Me.PBarFortschrittOrdner.Size = New System.Drawing.Size(138, 23)
        Me.PBarFortschrittOrdner.TabIndex = 122
        Me.PBarFortschrittOrdner.Visible = False
        '
        'LblBGWOrdner
        '
        Me.LblBGWOrdner.AutoSize = True
        Me.LblBGWOrdner.Location = New System.Drawing.Point(159, 518)
        Me.LblBGWOrdner.Name = "LblBGWOrdner"
        Me.LblBGWOrdner.Size = New System.Drawing.Size(62, 13)
        Me.LblBGWOrdner.TabIndex = 123
        Me.LblBGWOrdner.Text = "Fortschritt..."
        Me.LblBGWOrdner.Visible = False
        '
        'LblDokumenteLoeschenOrdner
        '
        Me.LblDokumenteLoeschenOrdner.AutoSize = True
        Me.LblDokumenteLoeschenOrdner.Location = New System.Drawing.Point(15, 149)
        Me.LblDokumenteLoeschenOrdner.Name = "LblDokumenteLoeschenOrdner"
        Me.LblDokumenteLoeschenOrdner.Size = New System.Drawing.Size(349, 13)
        Me.LblDokumenteLoeschenOrdner.TabIndex = 124
        Me.LblDokumenteLoeschenOrdner.Text = "ungültige Dokumente hierhin schieben (leer lassen für nicht verschieben)"
        '
        'TxtDokumenteLoeschenOrdner
        '
        Me.TxtDokumenteLoeschenOrdner.Location = New System.Drawing.Point(12, 165)
        Me.TxtDokumenteLoeschenOrdner.Name = "TxtDokumenteLoeschenOrdner"
        Me.TxtDokumenteLoeschenOrdner.Size = New System.Drawing.Size(385, 20)
        Me.TxtDokumenteLoeschenOrdner.TabIndex = 12
        '
        'CmdDokumenteLoeschenOrdner
        '
        Me.CmdDokumenteLoeschenOrdner.Location = New System.Drawing.Point(403, 165)
        Me.CmdDokumenteLoeschenOrdner.Name = "CmdDokumenteLoeschenOrdner"
        Me.CmdDokumenteLoeschenOrdner.Size = New System.Drawing.Size(29, 20)
        Me.CmdDokumenteLoeschenOrdner.TabIndex = 2
        Me.CmdDokumenteLoeschenOrdner.Text = "..."
        Me.CmdDokumenteLoeschenOrdner.UseVisualStyleBackColor = True
        '
        'CmdDokumenteLoeschenOrdnerOeffnen
        '
        Me.CmdDokumenteLoeschenOrdnerOeffnen.Image = My.Resources.Resources.folder_star
        Me.CmdDokumenteLoeschenOrdnerOeffnen.Location = New System.Drawing.Point(438, 165)
        Me.CmdDokumenteLoeschenOrdnerOeffnen.Name = "CmdDokumenteLoeschenOrdnerOeffnen"
        Me.CmdDokumenteLoeschenOrdnerOeffnen.Size = New System.Drawing.Size(29, 20)
        Me.CmdDokumenteLoeschenOrdnerOeffnen.TabIndex = 3
        Me.CmdDokumenteLoeschenOrdnerOeffnen.UseVisualStyleBackColor = True
        '
        'FrmEinstAllgCleanup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(690, 552)
        Me.Controls.Add(Me.CmdDokumenteLoeschenOrdnerOeffnen)
        Me.Controls.Add(Me.CmdDokumenteLoeschenOrdner)
        Me.Controls.Add(Me.TxtDokumenteLoeschenOrdner)
        Me.Controls.Add(Me.LblDokumenteLoeschenOrdner)
        Me.Controls.Add(Me.LblBGWOrdner)
        Me.Controls.Add(Me.PBarFortschrittOrdner)
        Me.Controls.Add(Me.CmdScanOrdnerAbbruch)
        Me.Controls.Add(Me.CmdScanOrdnerStart)
        Me.Controls.Add(Me.CmdScanOrdnerOeffnen)
        Me.Controls.Add(Me.CmdScanOrdner)
        Me.Controls.Add(Me.TxtScanOrdner)
        Me.Controls.Add(Me.LblScanOrdner)
        Me.Controls.Add(Me.LblFolderAchtung)
        Me.Controls.Add(Me.GrpBoxFolderCleanup)
        Me.Controls.Add(Me.Divider1)
        Me.Controls.Add(Me.LblBgwMeldungMaster)
        Me.Controls.Add(Me.CmdAbbruch)
        Me.Controls.Add(Me.PBarFortschrittMaster)
        Me.Controls.Add(Me.PanelOben)
        Me.Controls.Add(Me.CmdMasterdatensatz)
        Me.Controls.Add(Me.LblDokumenteZuordnungPrüfen)
        Me.Name = "FrmEinstAllgCleanup"
        Me.Text = "Aufräumen"
        Me.PanelOben.ResumeLayout(False)
        Me.GrpBoxFolderCleanup.ResumeLayout(False)
        Me.GrpBoxFolderCleanup.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblHinweis As Label
    Friend WithEvents LblDokumenteZuordnungPrüfen As Label
    Friend WithEvents CmdMasterdatensatz As Button
    Friend WithEvents PanelOben As Panel
    Friend WithEvents PBarFortschrittMaster As ProgressBar
    Friend WithEvents BGWMasterdatensatz As System.ComponentModel.BackgroundWorker
    Friend WithEvents CmdAbbruch As Button
    Friend WithEvents LblBgwMeldungMaster As Label
    Friend WithEvents Divider1 As PureComponents.EntrySet.Controls.Divider
    Friend WithEvents GrpBoxFolderCleanup As GroupBox
    Friend WithEvents RadDokumente As RadioButton
    Friend WithEvents RadBilder As RadioButton
    Friend WithEvents LblFolderAchtung As Label
    Friend WithEvents LblScanOrdner As Label
    Friend WithEvents TxtScanOrdner As TextBox
    Friend WithEvents CmdScanOrdner As Button
    Friend WithEvents CmdScanOrdnerOeffnen As Button
    Friend WithEvents CmdScanOrdnerStart As Button
    Friend WithEvents CmdScanOrdnerAbbruch As Button
    Friend WithEvents BGWOrdner As System.ComponentModel.BackgroundWorker
    Friend WithEvents PBarFortschrittOrdner As ProgressBar
    Friend WithEvents LblBGWOrdner As Label
    Friend WithEvents LblDokumenteLoeschenOrdner As Label
    Friend WithEvents TxtDokumenteLoeschenOrdner As TextBox
    Friend WithEvents CmdDokumenteLoeschenOrdner As Button
    Friend WithEvents CmdDokumenteLoeschenOrdnerOeffnen As Button
End Class
