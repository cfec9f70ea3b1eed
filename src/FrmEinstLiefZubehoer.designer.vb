<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEinstLiefZubehoer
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
        Dim styleTabControl1 As PureComponents.EntrySet.Controls.TabControlStyle = New PureComponents.EntrySet.Controls.TabControlStyle()
        Dim styleTabButton1 As PureComponents.EntrySet.Controls.TabButtonStyle = New PureComponents.EntrySet.Controls.TabButtonStyle()
        Me.txtLokaldateiZubehoerArtNr = New System.Windows.Forms.TextBox()
        Me.TP_Zubehoer10_12 = New PureComponents.EntrySet.Controls.TabPage()
        Me.lblVorschau = New System.Windows.Forms.Label()
        Me.txtLokaldateiZubehoerHartnr = New System.Windows.Forms.TextBox()
        Me.ComboLOKALDATEIZubehoerVar = New System.Windows.Forms.ComboBox()
        Me.ComboLOKALDATEIZubehoerCode = New System.Windows.Forms.ComboBox()
        Me.ComboLokaldateiZubehoerTyp = New System.Windows.Forms.ComboBox()
        Me.TxtZubehoerFaktEkKz = New System.Windows.Forms.TextBox()
        Me.chkImportZubehoer = New System.Windows.Forms.CheckBox()
        Me.txtLokaldateiZubehoer = New System.Windows.Forms.TextBox()
        Me.txtLOKALDATEIZubehoerTRENNER = New System.Windows.Forms.TextBox()
        Me.txtLOKALDATEIZubehoerQuote = New System.Windows.Forms.TextBox()
        Me.chkLokaldateiZubehoerHasHeader = New System.Windows.Forms.CheckBox()
        Me.lblLokaldateiZubehoerTyp = New System.Windows.Forms.Label()
        Me.lblLOKALDATEIZubehoerTRENNER = New System.Windows.Forms.Label()
        Me.lblLOKALDATEIZubehoerQuote = New System.Windows.Forms.Label()
        Me.lblLOKALDATEIZubehoerCode = New System.Windows.Forms.Label()
        Me.LBLLOKALDATEIZubehoerVar = New System.Windows.Forms.Label()
        Me.LblHinweis = New System.Windows.Forms.Label()
        Me.lblVorschauLabel = New System.Windows.Forms.Label()
        Me.lblLokaldateiZubehoerHartnr = New System.Windows.Forms.Label()
        Me.LblLokaldateiZubehoerArtNr = New System.Windows.Forms.Label()
        Me.lblZubehoerkuerzel = New System.Windows.Forms.Label()
        Me.lblZubehoerkuerzel2 = New System.Windows.Forms.Label()
        Me.cmdLokaldateiZubehoer = New System.Windows.Forms.Button()
        Me.cmdZubehoerVorschau = New System.Windows.Forms.Button()
        Me.cmdFX_LL = New System.Windows.Forms.Button()
        Me.LblZubehoerFaktEkKz = New System.Windows.Forms.Label()
        Me.LblZubehoerFaktVkKz = New System.Windows.Forms.Label()
        Me.LblZubehoerVgbEinfKz = New System.Windows.Forms.Label()
        Me.LblZubehoerGrpBez = New System.Windows.Forms.Label()
        Me.TxtZubehoerFaktVkKz = New System.Windows.Forms.TextBox()
        Me.TxtZubehoerVgbEinfKz = New System.Windows.Forms.TextBox()
        Me.TxtZubehoerFaktAbfKz = New System.Windows.Forms.TextBox()
        Me.LblZubehoerFaktAbfKz = New System.Windows.Forms.Label()
        Me.TxtZubehoerGrpBez = New System.Windows.Forms.TextBox()
        Me.LblAnleitung = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'txtLokaldateiZubehoerArtNr
        '
        Me.txtLokaldateiZubehoerArtNr.AllowDrop = True
        Me.txtLokaldateiZubehoerArtNr.Location = New System.Drawing.Point(311, 189)
        Me.txtLokaldateiZubehoerArtNr.Name = "txtLokaldateiZubehoerArtNr"
        Me.txtLokaldateiZubehoerArtNr.Size = New System.Drawing.Size(256, 20)
        Me.txtLokaldateiZubehoerArtNr.TabIndex = 11
        '
        'TP_Zubehoer10_12
        '
        Me.TP_Zubehoer10_12.Location = New System.Drawing.Point(1, 22)
        Me.TP_Zubehoer10_12.Name = "TP_Zubehoer10_12"
        Me.TP_Zubehoer10_12.Size = New System.Drawing.Size(948, 186)
        styleTabControl1.TabButtonStyle = styleTabButton1
        Me.TP_Zubehoer10_12.Style = styleTabControl1
        Me.TP_Zubehoer10_12.TabIndex = 3
        Me.TP_Zubehoer10_12.Text = "Zubehoer 10-12"
        '
        'lblVorschau
        '
        Me.lblVorschau.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVorschau.BackColor = System.Drawing.Color.Pink
        Me.lblVorschau.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVorschau.Location = New System.Drawing.Point(78, 361)
        Me.lblVorschau.Name = "lblVorschau"
        Me.lblVorschau.Size = New System.Drawing.Size(336, 22)
        Me.lblVorschau.TabIndex = 166
        Me.lblVorschau.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblVorschau.Visible = False
        '
        'txtLokaldateiZubehoerHartnr
        '
        Me.txtLokaldateiZubehoerHartnr.AllowDrop = True
        Me.txtLokaldateiZubehoerHartnr.BackColor = System.Drawing.Color.LightGreen
        Me.txtLokaldateiZubehoerHartnr.Location = New System.Drawing.Point(311, 163)
        Me.txtLokaldateiZubehoerHartnr.Name = "txtLokaldateiZubehoerHartnr"
        Me.txtLokaldateiZubehoerHartnr.Size = New System.Drawing.Size(256, 20)
        Me.txtLokaldateiZubehoerHartnr.TabIndex = 10
        '
        'ComboLOKALDATEIZubehoerVar
        '
        Me.ComboLOKALDATEIZubehoerVar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboLOKALDATEIZubehoerVar.FormattingEnabled = True
        Me.ComboLOKALDATEIZubehoerVar.Items.AddRange(New Object() {"Var 1", "Var 2"})
        Me.ComboLOKALDATEIZubehoerVar.Location = New System.Drawing.Point(465, 125)
        Me.ComboLOKALDATEIZubehoerVar.Name = "ComboLOKALDATEIZubehoerVar"
        Me.ComboLOKALDATEIZubehoerVar.Size = New System.Drawing.Size(72, 21)
        Me.ComboLOKALDATEIZubehoerVar.TabIndex = 8
        '
        'ComboLOKALDATEIZubehoerCode
        '
        Me.ComboLOKALDATEIZubehoerCode.FormattingEnabled = True
        Me.ComboLOKALDATEIZubehoerCode.Location = New System.Drawing.Point(357, 125)
        Me.ComboLOKALDATEIZubehoerCode.Name = "ComboLOKALDATEIZubehoerCode"
        Me.ComboLOKALDATEIZubehoerCode.Size = New System.Drawing.Size(102, 21)
        Me.ComboLOKALDATEIZubehoerCode.TabIndex = 7
        '
        'ComboLokaldateiZubehoerTyp
        '
        Me.ComboLokaldateiZubehoerTyp.FormattingEnabled = True
        Me.ComboLokaldateiZubehoerTyp.Items.AddRange(New Object() {"csv", "dbf", "xls"})
        Me.ComboLokaldateiZubehoerTyp.Location = New System.Drawing.Point(12, 124)
        Me.ComboLokaldateiZubehoerTyp.Name = "ComboLokaldateiZubehoerTyp"
        Me.ComboLokaldateiZubehoerTyp.Size = New System.Drawing.Size(74, 21)
        Me.ComboLokaldateiZubehoerTyp.TabIndex = 3
        '
        'TxtZubehoerFaktEkKz
        '
        Me.TxtZubehoerFaktEkKz.Location = New System.Drawing.Point(271, 215)
        Me.TxtZubehoerFaktEkKz.Name = "TxtZubehoerFaktEkKz"
        Me.TxtZubehoerFaktEkKz.Size = New System.Drawing.Size(296, 20)
        Me.TxtZubehoerFaktEkKz.TabIndex = 12
        '
        'chkImportZubehoer
        '
        Me.chkImportZubehoer.AutoSize = True
        Me.chkImportZubehoer.Location = New System.Drawing.Point(12, 62)
        Me.chkImportZubehoer.Name = "chkImportZubehoer"
        Me.chkImportZubehoer.Size = New System.Drawing.Size(77, 17)
        Me.chkImportZubehoer.TabIndex = 0
        Me.chkImportZubehoer.Text = "importieren"
        Me.chkImportZubehoer.UseVisualStyleBackColor = True
        '
        'txtLokaldateiZubehoer
        '
        Me.txtLokaldateiZubehoer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLokaldateiZubehoer.Location = New System.Drawing.Point(12, 85)
        Me.txtLokaldateiZubehoer.Name = "txtLokaldateiZubehoer"
        Me.txtLokaldateiZubehoer.Size = New System.Drawing.Size(729, 20)
        Me.txtLokaldateiZubehoer.TabIndex = 1
        '
        'txtLOKALDATEIZubehoerTRENNER
        '
        Me.txtLOKALDATEIZubehoerTRENNER.Location = New System.Drawing.Point(92, 125)
        Me.txtLOKALDATEIZubehoerTRENNER.Name = "txtLOKALDATEIZubehoerTRENNER"
        Me.txtLOKALDATEIZubehoerTRENNER.Size = New System.Drawing.Size(80, 20)
        Me.txtLOKALDATEIZubehoerTRENNER.TabIndex = 4
        '
        'txtLOKALDATEIZubehoerQuote
        '
        Me.txtLOKALDATEIZubehoerQuote.Location = New System.Drawing.Point(271, 125)
        Me.txtLOKALDATEIZubehoerQuote.Name = "txtLOKALDATEIZubehoerQuote"
        Me.txtLOKALDATEIZubehoerQuote.Size = New System.Drawing.Size(80, 20)
        Me.txtLOKALDATEIZubehoerQuote.TabIndex = 6
        '
        'chkLokaldateiZubehoerHasHeader
        '
        Me.chkLokaldateiZubehoerHasHeader.AutoSize = True
        Me.chkLokaldateiZubehoerHasHeader.Location = New System.Drawing.Point(178, 126)
        Me.chkLokaldateiZubehoerHasHeader.Name = "chkLokaldateiZubehoerHasHeader"
        Me.chkLokaldateiZubehoerHasHeader.Size = New System.Drawing.Size(75, 17)
        Me.chkLokaldateiZubehoerHasHeader.TabIndex = 5
        Me.chkLokaldateiZubehoerHasHeader.Text = "Kopfzeile?"
        Me.chkLokaldateiZubehoerHasHeader.UseVisualStyleBackColor = True
        '
        'lblLokaldateiZubehoerTyp
        '
        Me.lblLokaldateiZubehoerTyp.AutoSize = True
        Me.lblLokaldateiZubehoerTyp.Location = New System.Drawing.Point(12, 108)
        Me.lblLokaldateiZubehoerTyp.Name = "lblLokaldateiZubehoerTyp"
        Me.lblLokaldateiZubehoerTyp.Size = New System.Drawing.Size(46, 13)
        Me.lblLokaldateiZubehoerTyp.TabIndex = 195
        Me.lblLokaldateiZubehoerTyp.Text = "Dateityp"
        '
        'lblLOKALDATEIZubehoerTRENNER
        '
        Me.lblLOKALDATEIZubehoerTRENNER.AutoSize = True
        Me.lblLOKALDATEIZubehoerTRENNER.Location = New System.Drawing.Point(91, 108)
        Me.lblLOKALDATEIZubehoerTRENNER.Name = "lblLOKALDATEIZubehoerTRENNER"
        Me.lblLOKALDATEIZubehoerTRENNER.Size = New System.Drawing.Size(76, 13)
        Me.lblLOKALDATEIZubehoerTRENNER.TabIndex = 195
        Me.lblLOKALDATEIZubehoerTRENNER.Text = "Spaltentrenner"
        '
        'lblLOKALDATEIZubehoerQuote
        '
        Me.lblLOKALDATEIZubehoerQuote.AutoSize = True
        Me.lblLOKALDATEIZubehoerQuote.Location = New System.Drawing.Point(268, 108)
        Me.lblLOKALDATEIZubehoerQuote.Name = "lblLOKALDATEIZubehoerQuote"
        Me.lblLOKALDATEIZubehoerQuote.Size = New System.Drawing.Size(83, 13)
        Me.lblLOKALDATEIZubehoerQuote.TabIndex = 195
        Me.lblLOKALDATEIZubehoerQuote.Text = "Feldbegrenzung"
        '
        'lblLOKALDATEIZubehoerCode
        '
        Me.lblLOKALDATEIZubehoerCode.AutoSize = True
        Me.lblLOKALDATEIZubehoerCode.Location = New System.Drawing.Point(379, 108)
        Me.lblLOKALDATEIZubehoerCode.Name = "lblLOKALDATEIZubehoerCode"
        Me.lblLOKALDATEIZubehoerCode.Size = New System.Drawing.Size(55, 13)
        Me.lblLOKALDATEIZubehoerCode.TabIndex = 195
        Me.lblLOKALDATEIZubehoerCode.Text = "Codierung"
        '
        'LBLLOKALDATEIZubehoerVar
        '
        Me.LBLLOKALDATEIZubehoerVar.AutoSize = True
        Me.LBLLOKALDATEIZubehoerVar.Location = New System.Drawing.Point(476, 108)
        Me.LBLLOKALDATEIZubehoerVar.Name = "LBLLOKALDATEIZubehoerVar"
        Me.LBLLOKALDATEIZubehoerVar.Size = New System.Drawing.Size(46, 13)
        Me.LBLLOKALDATEIZubehoerVar.TabIndex = 195
        Me.LBLLOKALDATEIZubehoerVar.Text = "Variante"
        '
        'LblHinweis
        '
        Me.LblHinweis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblHinweis.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblHinweis.Location = New System.Drawing.Point(9, 9)
        Me.LblHinweis.Name = "LblHinweis"
        Me.LblHinweis.Size = New System.Drawing.Size(770, 44)
        Me.LblHinweis.TabIndex = 195
        Me.LblHinweis.Text = "Einstellungen für Zubehör"
        '
        'lblVorschauLabel
        '
        Me.lblVorschauLabel.AutoSize = True
        Me.lblVorschauLabel.Location = New System.Drawing.Point(9, 366)
        Me.lblVorschauLabel.Name = "lblVorschauLabel"
        Me.lblVorschauLabel.Size = New System.Drawing.Size(52, 13)
        Me.lblVorschauLabel.TabIndex = 195
        Me.lblVorschauLabel.Text = "Vorschau"
        Me.lblVorschauLabel.Visible = False
        '
        'lblLokaldateiZubehoerHartnr
        '
        Me.lblLokaldateiZubehoerHartnr.AutoSize = True
        Me.lblLokaldateiZubehoerHartnr.Location = New System.Drawing.Point(12, 166)
        Me.lblLokaldateiZubehoerHartnr.Name = "lblLokaldateiZubehoerHartnr"
        Me.lblLokaldateiZubehoerHartnr.Size = New System.Drawing.Size(241, 13)
        Me.lblLokaldateiZubehoerHartnr.TabIndex = 195
        Me.lblLokaldateiZubehoerHartnr.Text = "Feld in dem Artikelnummer des Hauptartikels steht"
        '
        'LblLokaldateiZubehoerArtNr
        '
        Me.LblLokaldateiZubehoerArtNr.AutoSize = True
        Me.LblLokaldateiZubehoerArtNr.Location = New System.Drawing.Point(12, 192)
        Me.LblLokaldateiZubehoerArtNr.Name = "LblLokaldateiZubehoerArtNr"
        Me.LblLokaldateiZubehoerArtNr.Size = New System.Drawing.Size(212, 13)
        Me.LblLokaldateiZubehoerArtNr.TabIndex = 195
        Me.LblLokaldateiZubehoerArtNr.Text = "Feld in dem die Zubehörartikelnummer steht"
        '
        'lblZubehoerkuerzel
        '
        Me.lblZubehoerkuerzel.AutoSize = True
        Me.lblZubehoerkuerzel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZubehoerkuerzel.Location = New System.Drawing.Point(268, 164)
        Me.lblZubehoerkuerzel.Name = "lblZubehoerkuerzel"
        Me.lblZubehoerkuerzel.Size = New System.Drawing.Size(31, 13)
        Me.lblZubehoerkuerzel.TabIndex = 196
        Me.lblZubehoerkuerzel.Text = "WT-"
        '
        'lblZubehoerkuerzel2
        '
        Me.lblZubehoerkuerzel2.AutoSize = True
        Me.lblZubehoerkuerzel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZubehoerkuerzel2.Location = New System.Drawing.Point(268, 193)
        Me.lblZubehoerkuerzel2.Name = "lblZubehoerkuerzel2"
        Me.lblZubehoerkuerzel2.Size = New System.Drawing.Size(31, 13)
        Me.lblZubehoerkuerzel2.TabIndex = 196
        Me.lblZubehoerkuerzel2.Text = "WT-"
        '
        'cmdLokaldateiZubehoer
        '
        Me.cmdLokaldateiZubehoer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdLokaldateiZubehoer.Location = New System.Drawing.Point(747, 84)
        Me.cmdLokaldateiZubehoer.Name = "cmdLokaldateiZubehoer"
        Me.cmdLokaldateiZubehoer.Size = New System.Drawing.Size(32, 20)
        Me.cmdLokaldateiZubehoer.TabIndex = 2
        Me.cmdLokaldateiZubehoer.Text = "..."
        Me.cmdLokaldateiZubehoer.UseVisualStyleBackColor = True
        '
        'cmdZubehoerVorschau
        '
        Me.cmdZubehoerVorschau.Image = My.Resources.Resources.monitor
        Me.cmdZubehoerVorschau.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdZubehoerVorschau.Location = New System.Drawing.Point(543, 126)
        Me.cmdZubehoerVorschau.Name = "cmdZubehoerVorschau"
        Me.cmdZubehoerVorschau.Size = New System.Drawing.Size(128, 20)
        Me.cmdZubehoerVorschau.TabIndex = 9
        Me.cmdZubehoerVorschau.Text = "Vorschau und Test"
        Me.cmdZubehoerVorschau.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdZubehoerVorschau.UseVisualStyleBackColor = True
        '
        'cmdFX_LL
        '
        Me.cmdFX_LL.Image = My.Resources.Resources.FunctionHS
        Me.cmdFX_LL.Location = New System.Drawing.Point(573, 163)
        Me.cmdFX_LL.Name = "cmdFX_LL"
        Me.cmdFX_LL.Size = New System.Drawing.Size(48, 175)
        Me.cmdFX_LL.TabIndex = 17
        Me.cmdFX_LL.UseVisualStyleBackColor = True
        '
        'LblZubehoerFaktEkKz
        '
        Me.LblZubehoerFaktEkKz.AutoSize = True
        Me.LblZubehoerFaktEkKz.Location = New System.Drawing.Point(13, 218)
        Me.LblZubehoerFaktEkKz.Name = "LblZubehoerFaktEkKz"
        Me.LblZubehoerFaktEkKz.Size = New System.Drawing.Size(223, 13)
        Me.LblZubehoerFaktEkKz.TabIndex = 195
        Me.LblZubehoerFaktEkKz.Text = "Zusatz ist für Einkauf (bei Vorgangserfassung)"
        '
        'LblZubehoerFaktVkKz
        '
        Me.LblZubehoerFaktVkKz.AutoSize = True
        Me.LblZubehoerFaktVkKz.Location = New System.Drawing.Point(12, 244)
        Me.LblZubehoerFaktVkKz.Name = "LblZubehoerFaktVkKz"
        Me.LblZubehoerFaktVkKz.Size = New System.Drawing.Size(224, 13)
        Me.LblZubehoerFaktVkKz.TabIndex = 195
        Me.LblZubehoerFaktVkKz.Text = "Zusatz ist für Verkauf (bei Vorgangserfassung)"
        '
        'LblZubehoerVgbEinfKz
        '
        Me.LblZubehoerVgbEinfKz.AutoSize = True
        Me.LblZubehoerVgbEinfKz.Location = New System.Drawing.Point(13, 270)
        Me.LblZubehoerVgbEinfKz.Name = "LblZubehoerVgbEinfKz"
        Me.LblZubehoerVgbEinfKz.Size = New System.Drawing.Size(127, 13)
        Me.LblZubehoerVgbEinfKz.TabIndex = 195
        Me.LblZubehoerVgbEinfKz.Text = "immer einfügen (Vorgabe)"
        '
        'LblZubehoerGrpBez
        '
        Me.LblZubehoerGrpBez.AutoSize = True
        Me.LblZubehoerGrpBez.Location = New System.Drawing.Point(12, 322)
        Me.LblZubehoerGrpBez.Name = "LblZubehoerGrpBez"
        Me.LblZubehoerGrpBez.Size = New System.Drawing.Size(109, 13)
        Me.LblZubehoerGrpBez.TabIndex = 195
        Me.LblZubehoerGrpBez.Text = "Gruppenbezeichnung"
        '
        'TxtZubehoerFaktVkKz
        '
        Me.TxtZubehoerFaktVkKz.Location = New System.Drawing.Point(271, 241)
        Me.TxtZubehoerFaktVkKz.Name = "TxtZubehoerFaktVkKz"
        Me.TxtZubehoerFaktVkKz.Size = New System.Drawing.Size(296, 20)
        Me.TxtZubehoerFaktVkKz.TabIndex = 13
        '
        'TxtZubehoerVgbEinfKz
        '
        Me.TxtZubehoerVgbEinfKz.Location = New System.Drawing.Point(271, 267)
        Me.TxtZubehoerVgbEinfKz.Name = "TxtZubehoerVgbEinfKz"
        Me.TxtZubehoerVgbEinfKz.Size = New System.Drawing.Size(296, 20)
        Me.TxtZubehoerVgbEinfKz.TabIndex = 14
        '
        'TxtZubehoerFaktAbfKz
        '
        Me.TxtZubehoerFaktAbfKz.Location = New System.Drawing.Point(271, 293)
        Me.TxtZubehoerFaktAbfKz.Name = "TxtZubehoerFaktAbfKz"
        Me.TxtZubehoerFaktAbfKz.Size = New System.Drawing.Size(296, 20)
        Me.TxtZubehoerFaktAbfKz.TabIndex = 15
        '
        'LblZubehoerFaktAbfKz
        '
        Me.LblZubehoerFaktAbfKz.AutoSize = True
        Me.LblZubehoerFaktAbfKz.Location = New System.Drawing.Point(12, 296)
        Me.LblZubehoerFaktAbfKz.Name = "LblZubehoerFaktAbfKz"
        Me.LblZubehoerFaktAbfKz.Size = New System.Drawing.Size(191, 13)
        Me.LblZubehoerFaktAbfKz.TabIndex = 195
        Me.LblZubehoerFaktAbfKz.Text = "Bei der Erfassung im Vorgang abfragen"
        '
        'TxtZubehoerGrpBez
        '
        Me.TxtZubehoerGrpBez.Location = New System.Drawing.Point(271, 319)
        Me.TxtZubehoerGrpBez.Name = "TxtZubehoerGrpBez"
        Me.TxtZubehoerGrpBez.Size = New System.Drawing.Size(296, 20)
        Me.TxtZubehoerGrpBez.TabIndex = 16
        '
        'LblAnleitung
        '
        Me.LblAnleitung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblAnleitung.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblAnleitung.Location = New System.Drawing.Point(627, 162)
        Me.LblAnleitung.Name = "LblAnleitung"
        Me.LblAnleitung.Size = New System.Drawing.Size(152, 176)
        Me.LblAnleitung.TabIndex = 197
        Me.LblAnleitung.Text = "Anleitung"
        '
        'FrmEinstLiefZubehoer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(791, 506)
        Me.Controls.Add(Me.LblAnleitung)
        Me.Controls.Add(Me.cmdZubehoerVorschau)
        Me.Controls.Add(Me.cmdFX_LL)
        Me.Controls.Add(Me.cmdLokaldateiZubehoer)
        Me.Controls.Add(Me.lblZubehoerkuerzel2)
        Me.Controls.Add(Me.lblZubehoerkuerzel)
        Me.Controls.Add(Me.LblHinweis)
        Me.Controls.Add(Me.LBLLOKALDATEIZubehoerVar)
        Me.Controls.Add(Me.LblZubehoerGrpBez)
        Me.Controls.Add(Me.LblZubehoerFaktAbfKz)
        Me.Controls.Add(Me.LblZubehoerVgbEinfKz)
        Me.Controls.Add(Me.LblZubehoerFaktVkKz)
        Me.Controls.Add(Me.LblZubehoerFaktEkKz)
        Me.Controls.Add(Me.lblLOKALDATEIZubehoerCode)
        Me.Controls.Add(Me.LblLokaldateiZubehoerArtNr)
        Me.Controls.Add(Me.lblLokaldateiZubehoerHartnr)
        Me.Controls.Add(Me.lblLOKALDATEIZubehoerQuote)
        Me.Controls.Add(Me.lblLOKALDATEIZubehoerTRENNER)
        Me.Controls.Add(Me.lblLokaldateiZubehoerTyp)
        Me.Controls.Add(Me.chkLokaldateiZubehoerHasHeader)
        Me.Controls.Add(Me.txtLOKALDATEIZubehoerQuote)
        Me.Controls.Add(Me.txtLOKALDATEIZubehoerTRENNER)
        Me.Controls.Add(Me.txtLokaldateiZubehoer)
        Me.Controls.Add(Me.chkImportZubehoer)
        Me.Controls.Add(Me.TxtZubehoerGrpBez)
        Me.Controls.Add(Me.TxtZubehoerFaktAbfKz)
        Me.Controls.Add(Me.TxtZubehoerVgbEinfKz)
        Me.Controls.Add(Me.TxtZubehoerFaktVkKz)
        Me.Controls.Add(Me.TxtZubehoerFaktEkKz)
        Me.Controls.Add(Me.ComboLOKALDATEIZubehoerVar)
        Me.Controls.Add(Me.ComboLOKALDATEIZubehoerCode)
        Me.Controls.Add(Me.ComboLokaldateiZubehoerTyp)
        Me.Controls.Add(Me.txtLokaldateiZubehoerHartnr)
        Me.Controls.Add(Me.lblVorschau)
        Me.Controls.Add(Me.txtLokaldateiZubehoerArtNr)
        Me.Controls.Add(Me.lblVorschauLabel)
        Me.Name = "FrmEinstLiefZubehoer"
        Me.Text = "FrmEinstLiefZubehoer"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtLokaldateiZubehoerArtNr As System.Windows.Forms.TextBox
    Friend WithEvents TP_Zubehoer10_12 As PureComponents.EntrySet.Controls.TabPage
    Friend WithEvents lblVorschau As Label
    Friend WithEvents txtLokaldateiZubehoerHartnr As TextBox
    Friend WithEvents ComboLOKALDATEIZubehoerVar As ComboBox
    Friend WithEvents ComboLOKALDATEIZubehoerCode As ComboBox
    Friend WithEvents ComboLokaldateiZubehoerTyp As ComboBox
    Friend WithEvents TxtZubehoerFaktEkKz As TextBox
    Friend WithEvents chkImportZubehoer As CheckBox
    Friend WithEvents txtLokaldateiZubehoer As TextBox
    Friend WithEvents txtLOKALDATEIZubehoerTRENNER As TextBox
    Friend WithEvents txtLOKALDATEIZubehoerQuote As TextBox
    Friend WithEvents chkLokaldateiZubehoerHasHeader As CheckBox
    Friend WithEvents lblLokaldateiZubehoerTyp As Label
    Friend WithEvents lblLOKALDATEIZubehoerTRENNER As Label
    Friend WithEvents lblLOKALDATEIZubehoerQuote As Label
    Friend WithEvents lblLOKALDATEIZubehoerCode As Label
    Friend WithEvents LBLLOKALDATEIZubehoerVar As Label
    Friend WithEvents LblHinweis As Label
    Friend WithEvents lblVorschauLabel As Label
    Friend WithEvents lblLokaldateiZubehoerHartnr As Label
    Friend WithEvents LblLokaldateiZubehoerArtNr As Label
    Friend WithEvents lblZubehoerkuerzel As Label
    Friend WithEvents lblZubehoerkuerzel2 As Label
    Friend WithEvents cmdLokaldateiZubehoer As Button
    Friend WithEvents cmdZubehoerVorschau As Button
    Friend WithEvents cmdFX_LL As Button
    Friend WithEvents LblZubehoerFaktEkKz As Label
    Friend WithEvents LblZubehoerFaktVkKz As Label
    Friend WithEvents LblZubehoerVgbEinfKz As Label
    Friend WithEvents LblZubehoerGrpBez As Label
    Friend WithEvents TxtZubehoerFaktVkKz As TextBox
    Friend WithEvents TxtZubehoerVgbEinfKz As TextBox
    Friend WithEvents TxtZubehoerFaktAbfKz As TextBox
    Friend WithEvents LblZubehoerFaktAbfKz As Label
    Friend WithEvents TxtZubehoerGrpBez As TextBox
    Friend WithEvents LblAnleitung As Label
End Class
