<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEinstLiefZuschlagKalk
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
        Dim LabelStyle1 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim LabelStyle2 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim GroupBoxStyle1 As PureComponents.EntrySet.Controls.GroupBoxStyle = New PureComponents.EntrySet.Controls.GroupBoxStyle()
        Dim GroupBoxHeaderStyle1 As PureComponents.EntrySet.Controls.GroupBoxHeaderStyle = New PureComponents.EntrySet.Controls.GroupBoxHeaderStyle()
        Dim LabelStyle3 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim CheckBoxStyle1 As PureComponents.EntrySet.Controls.CheckBoxStyle = New PureComponents.EntrySet.Controls.CheckBoxStyle()
        Dim CheckSignStyle1 As PureComponents.EntrySet.Controls.CheckSignStyle = New PureComponents.EntrySet.Controls.CheckSignStyle()
        Dim CheckBoxLabelStyle1 As PureComponents.EntrySet.Controls.CheckBoxLabelStyle = New PureComponents.EntrySet.Controls.CheckBoxLabelStyle()
        Dim CheckBoxStyle2 As PureComponents.EntrySet.Controls.CheckBoxStyle = New PureComponents.EntrySet.Controls.CheckBoxStyle()
        Dim CheckSignStyle2 As PureComponents.EntrySet.Controls.CheckSignStyle = New PureComponents.EntrySet.Controls.CheckSignStyle()
        Dim CheckBoxLabelStyle2 As PureComponents.EntrySet.Controls.CheckBoxLabelStyle = New PureComponents.EntrySet.Controls.CheckBoxLabelStyle()
        Dim CheckBoxStyle3 As PureComponents.EntrySet.Controls.CheckBoxStyle = New PureComponents.EntrySet.Controls.CheckBoxStyle()
        Dim CheckSignStyle3 As PureComponents.EntrySet.Controls.CheckSignStyle = New PureComponents.EntrySet.Controls.CheckSignStyle()
        Dim CheckBoxLabelStyle3 As PureComponents.EntrySet.Controls.CheckBoxLabelStyle = New PureComponents.EntrySet.Controls.CheckBoxLabelStyle()
        Dim MarkStyle1 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim MarkStyle2 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim ScreenTip1 As PureComponents.EntrySet.Controls.ScreenTip = New PureComponents.EntrySet.Controls.ScreenTip()
        Dim StickyLabel1 As PureComponents.EntrySet.Controls.StickyLabel = New PureComponents.EntrySet.Controls.StickyLabel()
        Dim EditBoxStyle1 As PureComponents.EntrySet.Controls.EditBoxStyle = New PureComponents.EntrySet.Controls.EditBoxStyle()
        Dim ControlProgressStyle1 As PureComponents.EntrySet.Controls.ControlProgressStyle = New PureComponents.EntrySet.Controls.ControlProgressStyle()
        Dim ButtonStyle1 As PureComponents.EntrySet.Controls.ButtonStyle = New PureComponents.EntrySet.Controls.ButtonStyle()
        Dim MarkStyle3 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim MarkStyle4 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim ScreenTip2 As PureComponents.EntrySet.Controls.ScreenTip = New PureComponents.EntrySet.Controls.ScreenTip()
        Dim StickyLabel2 As PureComponents.EntrySet.Controls.StickyLabel = New PureComponents.EntrySet.Controls.StickyLabel()
        Dim EditBoxStyle2 As PureComponents.EntrySet.Controls.EditBoxStyle = New PureComponents.EntrySet.Controls.EditBoxStyle()
        Dim ControlProgressStyle2 As PureComponents.EntrySet.Controls.ControlProgressStyle = New PureComponents.EntrySet.Controls.ControlProgressStyle()
        Dim ButtonStyle2 As PureComponents.EntrySet.Controls.ButtonStyle = New PureComponents.EntrySet.Controls.ButtonStyle()
        Dim ButtonStyle3 As PureComponents.EntrySet.Controls.ButtonStyle = New PureComponents.EntrySet.Controls.ButtonStyle()
        Dim Mark1 As PureComponents.EntrySet.Mark = New PureComponents.EntrySet.Mark()
        Dim MarkStyle5 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim Mark2 As PureComponents.EntrySet.Mark = New PureComponents.EntrySet.Mark()
        Dim MarkStyle6 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim ScreenTip3 As PureComponents.EntrySet.Controls.ScreenTip = New PureComponents.EntrySet.Controls.ScreenTip()
        Dim StickyLabel3 As PureComponents.EntrySet.Controls.StickyLabel = New PureComponents.EntrySet.Controls.StickyLabel()
        Dim ComboBoxStyle1 As PureComponents.EntrySet.Controls.ComboBoxStyle = New PureComponents.EntrySet.Controls.ComboBoxStyle()
        Dim ComboBoxStyleList1 As PureComponents.EntrySet.Controls.ComboBoxStyleList = New PureComponents.EntrySet.Controls.ComboBoxStyleList()
        Dim ComboBoxStyleListItem1 As PureComponents.EntrySet.Controls.ComboBoxStyleListItem = New PureComponents.EntrySet.Controls.ComboBoxStyleListItem()
        Dim ControlProgressStyle3 As PureComponents.EntrySet.Controls.ControlProgressStyle = New PureComponents.EntrySet.Controls.ControlProgressStyle()
        Dim MarkStyle7 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim MarkStyle8 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim ScreenTip4 As PureComponents.EntrySet.Controls.ScreenTip = New PureComponents.EntrySet.Controls.ScreenTip()
        Dim StickyLabel4 As PureComponents.EntrySet.Controls.StickyLabel = New PureComponents.EntrySet.Controls.StickyLabel()
        Dim EditBoxStyle3 As PureComponents.EntrySet.Controls.EditBoxStyle = New PureComponents.EntrySet.Controls.EditBoxStyle()
        Dim ControlProgressStyle4 As PureComponents.EntrySet.Controls.ControlProgressStyle = New PureComponents.EntrySet.Controls.ControlProgressStyle()
        Dim LabelStyle4 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim LabelStyle5 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim LabelStyle6 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim Mark3 As PureComponents.EntrySet.Mark = New PureComponents.EntrySet.Mark()
        Dim MarkStyle9 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim Mark4 As PureComponents.EntrySet.Mark = New PureComponents.EntrySet.Mark()
        Dim MarkStyle10 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim ScreenTip5 As PureComponents.EntrySet.Controls.ScreenTip = New PureComponents.EntrySet.Controls.ScreenTip()
        Dim StickyLabel5 As PureComponents.EntrySet.Controls.StickyLabel = New PureComponents.EntrySet.Controls.StickyLabel()
        Dim ComboBoxStyle2 As PureComponents.EntrySet.Controls.ComboBoxStyle = New PureComponents.EntrySet.Controls.ComboBoxStyle()
        Dim ComboBoxStyleList2 As PureComponents.EntrySet.Controls.ComboBoxStyleList = New PureComponents.EntrySet.Controls.ComboBoxStyleList()
        Dim ComboBoxStyleListItem2 As PureComponents.EntrySet.Controls.ComboBoxStyleListItem = New PureComponents.EntrySet.Controls.ComboBoxStyleListItem()
        Dim ControlProgressStyle5 As PureComponents.EntrySet.Controls.ControlProgressStyle = New PureComponents.EntrySet.Controls.ControlProgressStyle()
        Dim MarkStyle11 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim MarkStyle12 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim ScreenTip6 As PureComponents.EntrySet.Controls.ScreenTip = New PureComponents.EntrySet.Controls.ScreenTip()
        Dim StickyLabel6 As PureComponents.EntrySet.Controls.StickyLabel = New PureComponents.EntrySet.Controls.StickyLabel()
        Dim EditBoxStyle4 As PureComponents.EntrySet.Controls.EditBoxStyle = New PureComponents.EntrySet.Controls.EditBoxStyle()
        Dim ControlProgressStyle6 As PureComponents.EntrySet.Controls.ControlProgressStyle = New PureComponents.EntrySet.Controls.ControlProgressStyle()
        Dim Mark5 As PureComponents.EntrySet.Mark = New PureComponents.EntrySet.Mark()
        Dim MarkStyle13 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim Mark6 As PureComponents.EntrySet.Mark = New PureComponents.EntrySet.Mark()
        Dim MarkStyle14 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim ScreenTip7 As PureComponents.EntrySet.Controls.ScreenTip = New PureComponents.EntrySet.Controls.ScreenTip()
        Dim StickyLabel7 As PureComponents.EntrySet.Controls.StickyLabel = New PureComponents.EntrySet.Controls.StickyLabel()
        Dim ComboBoxStyle3 As PureComponents.EntrySet.Controls.ComboBoxStyle = New PureComponents.EntrySet.Controls.ComboBoxStyle()
        Dim ComboBoxStyleList3 As PureComponents.EntrySet.Controls.ComboBoxStyleList = New PureComponents.EntrySet.Controls.ComboBoxStyleList()
        Dim ComboBoxStyleListItem3 As PureComponents.EntrySet.Controls.ComboBoxStyleListItem = New PureComponents.EntrySet.Controls.ComboBoxStyleListItem()
        Dim ControlProgressStyle7 As PureComponents.EntrySet.Controls.ControlProgressStyle = New PureComponents.EntrySet.Controls.ControlProgressStyle()
        Dim MarkStyle15 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim MarkStyle16 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim ScreenTip8 As PureComponents.EntrySet.Controls.ScreenTip = New PureComponents.EntrySet.Controls.ScreenTip()
        Dim StickyLabel8 As PureComponents.EntrySet.Controls.StickyLabel = New PureComponents.EntrySet.Controls.StickyLabel()
        Dim EditBoxStyle5 As PureComponents.EntrySet.Controls.EditBoxStyle = New PureComponents.EntrySet.Controls.EditBoxStyle()
        Dim ControlProgressStyle8 As PureComponents.EntrySet.Controls.ControlProgressStyle = New PureComponents.EntrySet.Controls.ControlProgressStyle()
        Me.lblHinweis = New PureComponents.EntrySet.Controls.Label()
        Me.lblKalkZuschlagkalkulation = New PureComponents.EntrySet.Controls.Label()
        Me.grpBoxLagerverhalten = New PureComponents.EntrySet.Controls.GroupBox()
        Me.lblLagerverhaltenVKNORMAL = New PureComponents.EntrySet.Controls.Label()
        Me.RadLagerverhaltenVKanheben = New PureComponents.EntrySet.Controls.RadioButton()
        Me.RadLagerverhaltenVKbelassen = New PureComponents.EntrySet.Controls.RadioButton()
        Me.RadLagerverhaltenVKNORMAL = New PureComponents.EntrySet.Controls.RadioButton()
        Me.txtLagerverhalten = New PureComponents.EntrySet.Controls.EditBox()
        Me.cmdKalkSpeichern = New PureComponents.EntrySet.Controls.Button()
        Me.txtKalkID = New PureComponents.EntrySet.Controls.EditBox()
        Me.cmdKalkLoeschen = New PureComponents.EntrySet.Controls.Button()
        Me.cmdKalkNeu = New PureComponents.EntrySet.Controls.Button()
        Me.ComboKalkZuschlagkalkulation = New PureComponents.EntrySet.Controls.ComboBox()
        Me.txtKalkPreisab = New PureComponents.EntrySet.Controls.EditBox()
        Me.lblPreisAb = New PureComponents.EntrySet.Controls.Label()
        Me.DGVLKalkulation = New System.Windows.Forms.DataGridView()
        Me.lblArtikEKKalkschl = New PureComponents.EntrySet.Controls.Label()
        Me.lblArtikEkRohSchl = New PureComponents.EntrySet.Controls.Label()
        Me.ComboArtikEkRohSchl = New PureComponents.EntrySet.Controls.ComboBox()
        Me.TXTArtikEkRohSchl = New PureComponents.EntrySet.Controls.EditBox()
        Me.ComboArtikEKKalkschl = New PureComponents.EntrySet.Controls.ComboBox()
        Me.txtArtikEKKalkSchl = New PureComponents.EntrySet.Controls.EditBox()
        CType(Me.lblHinweis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKalkZuschlagkalkulation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpBoxLagerverhalten.SuspendLayout()
        CType(Me.lblLagerverhaltenVKNORMAL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLagerverhaltenVKanheben, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLagerverhaltenVKbelassen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLagerverhaltenVKNORMAL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLagerverhalten, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdKalkSpeichern, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKalkID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdKalkLoeschen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdKalkNeu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboKalkZuschlagkalkulation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKalkPreisab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPreisAb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVLKalkulation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblArtikEKKalkschl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblArtikEkRohSchl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboArtikEkRohSchl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TXTArtikEkRohSchl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboArtikEKKalkschl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtArtikEKKalkSchl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblHinweis
        '
        Me.lblHinweis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHinweis.BackColor = System.Drawing.Color.Transparent
        Me.lblHinweis.ForeColor = System.Drawing.Color.Black
        Me.lblHinweis.Location = New System.Drawing.Point(12, 12)
        Me.lblHinweis.Name = "lblHinweis"
        Me.lblHinweis.Size = New System.Drawing.Size(782, 44)
        LabelStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        LabelStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHinweis.Style = LabelStyle1
        Me.lblHinweis.TabIndex = 4
        Me.lblHinweis.TabStop = False
        Me.lblHinweis.Text = "Einstellungen für die Zuschlagskalkulation - betrifft den normalen VK Preis ohne P" & _
            "reisstaffeln"
        '
        'lblKalkZuschlagkalkulation
        '
        Me.lblKalkZuschlagkalkulation.BackColor = System.Drawing.Color.Transparent
        Me.lblKalkZuschlagkalkulation.ForeColor = System.Drawing.Color.Black
        Me.lblKalkZuschlagkalkulation.Location = New System.Drawing.Point(317, 137)
        Me.lblKalkZuschlagkalkulation.Name = "lblKalkZuschlagkalkulation"
        Me.lblKalkZuschlagkalkulation.Size = New System.Drawing.Size(117, 15)
        LabelStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKalkZuschlagkalkulation.Style = LabelStyle2
        Me.lblKalkZuschlagkalkulation.TabIndex = 28
        Me.lblKalkZuschlagkalkulation.TabStop = False
        Me.lblKalkZuschlagkalkulation.Text = "Zuschlagkalkulation"
        Me.lblKalkZuschlagkalkulation.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpBoxLagerverhalten
        '
        Me.grpBoxLagerverhalten.Controls.Add(Me.lblLagerverhaltenVKNORMAL)
        Me.grpBoxLagerverhalten.Controls.Add(Me.RadLagerverhaltenVKanheben)
        Me.grpBoxLagerverhalten.Controls.Add(Me.RadLagerverhaltenVKbelassen)
        Me.grpBoxLagerverhalten.Controls.Add(Me.RadLagerverhaltenVKNORMAL)
        Me.grpBoxLagerverhalten.Controls.Add(Me.txtLagerverhalten)
        Me.grpBoxLagerverhalten.Location = New System.Drawing.Point(317, 182)
        Me.grpBoxLagerverhalten.Name = "grpBoxLagerverhalten"
        Me.grpBoxLagerverhalten.Size = New System.Drawing.Size(418, 125)
        GroupBoxStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        GroupBoxStyle1.HeaderStyle = GroupBoxHeaderStyle1
        Me.grpBoxLagerverhalten.Style = GroupBoxStyle1
        Me.grpBoxLagerverhalten.TabIndex = 27
        Me.grpBoxLagerverhalten.Text = "Lagerverhalten"
        '
        'lblLagerverhaltenVKNORMAL
        '
        Me.lblLagerverhaltenVKNORMAL.BackColor = System.Drawing.Color.Transparent
        Me.lblLagerverhaltenVKNORMAL.ForeColor = System.Drawing.Color.Black
        Me.lblLagerverhaltenVKNORMAL.Location = New System.Drawing.Point(3, 22)
        Me.lblLagerverhaltenVKNORMAL.Name = "lblLagerverhaltenVKNORMAL"
        Me.lblLagerverhaltenVKNORMAL.Size = New System.Drawing.Size(341, 15)
        LabelStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLagerverhaltenVKNORMAL.Style = LabelStyle3
        Me.lblLagerverhaltenVKNORMAL.TabIndex = 19
        Me.lblLagerverhaltenVKNORMAL.TabStop = False
        Me.lblLagerverhaltenVKNORMAL.Text = "Ist der Artikel auf Lager, dann wird der VK Preis wie folgt kalkuliert"
        Me.lblLagerverhaltenVKNORMAL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RadLagerverhaltenVKanheben
        '
        Me.RadLagerverhaltenVKanheben.Description = Nothing
        Me.RadLagerverhaltenVKanheben.Location = New System.Drawing.Point(3, 94)
        Me.RadLagerverhaltenVKanheben.Name = "RadLagerverhaltenVKanheben"
        Me.RadLagerverhaltenVKanheben.Size = New System.Drawing.Size(385, 16)
        CheckBoxStyle1.CheckStyle = CheckSignStyle1
        CheckBoxStyle1.LabelStyle = CheckBoxLabelStyle1
        Me.RadLagerverhaltenVKanheben.Style = CheckBoxStyle1
        Me.RadLagerverhaltenVKanheben.TabIndex = 4
        Me.RadLagerverhaltenVKanheben.Tag = "indirekt"
        Me.RadLagerverhaltenVKanheben.Text = "VK Preis anheben, wenn EK teurer wurde"
        '
        'RadLagerverhaltenVKbelassen
        '
        Me.RadLagerverhaltenVKbelassen.Description = Nothing
        Me.RadLagerverhaltenVKbelassen.Location = New System.Drawing.Point(3, 68)
        Me.RadLagerverhaltenVKbelassen.Name = "RadLagerverhaltenVKbelassen"
        Me.RadLagerverhaltenVKbelassen.Size = New System.Drawing.Size(385, 16)
        CheckBoxStyle2.CheckStyle = CheckSignStyle2
        CheckBoxStyle2.LabelStyle = CheckBoxLabelStyle2
        Me.RadLagerverhaltenVKbelassen.Style = CheckBoxStyle2
        Me.RadLagerverhaltenVKbelassen.TabIndex = 3
        Me.RadLagerverhaltenVKbelassen.Tag = "indirekt"
        Me.RadLagerverhaltenVKbelassen.Text = "VK Preis belassen"
        '
        'RadLagerverhaltenVKNORMAL
        '
        Me.RadLagerverhaltenVKNORMAL.Description = Nothing
        Me.RadLagerverhaltenVKNORMAL.Location = New System.Drawing.Point(3, 44)
        Me.RadLagerverhaltenVKNORMAL.Name = "RadLagerverhaltenVKNORMAL"
        Me.RadLagerverhaltenVKNORMAL.Size = New System.Drawing.Size(385, 16)
        CheckBoxStyle3.CheckStyle = CheckSignStyle3
        CheckBoxStyle3.LabelStyle = CheckBoxLabelStyle3
        Me.RadLagerverhaltenVKNORMAL.Style = CheckBoxStyle3
        Me.RadLagerverhaltenVKNORMAL.TabIndex = 2
        Me.RadLagerverhaltenVKNORMAL.Tag = "indirekt"
        Me.RadLagerverhaltenVKNORMAL.Text = "VK Preis normal kalkulieren"
        '
        'txtLagerverhalten
        '
        Me.txtLagerverhalten.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.txtLagerverhalten.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.txtLagerverhalten.Description = Nothing
        Me.txtLagerverhalten.HintText = ""
        Me.txtLagerverhalten.LeftMark.Style = MarkStyle1
        Me.txtLagerverhalten.Location = New System.Drawing.Point(362, 14)
        Me.txtLagerverhalten.Name = "txtLagerverhalten"
        Me.txtLagerverhalten.RightMark.Style = MarkStyle2
        ScreenTip1.BackColor = System.Drawing.Color.WhiteSmoke
        ScreenTip1.BorderColor = System.Drawing.Color.DarkGray
        ScreenTip1.FadeColor = System.Drawing.Color.White
        ScreenTip1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        ScreenTip1.ForeColor = System.Drawing.Color.Black
        Me.txtLagerverhalten.ScreenTip = ScreenTip1
        Me.txtLagerverhalten.Size = New System.Drawing.Size(43, 20)
        Me.txtLagerverhalten.StickyLabel = StickyLabel1
        EditBoxStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ControlProgressStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(187, Byte), Integer))
        ControlProgressStyle1.FadeColor = System.Drawing.Color.White
        EditBoxStyle1.ProgressStyle = ControlProgressStyle1
        Me.txtLagerverhalten.Style = EditBoxStyle1
        Me.txtLagerverhalten.TabIndex = 1
        '
        'cmdKalkSpeichern
        '
        Me.cmdKalkSpeichern.Description = Nothing
        Me.cmdKalkSpeichern.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdKalkSpeichern.Image = My.Resources.Resources.drive_disk
        Me.cmdKalkSpeichern.Location = New System.Drawing.Point(378, 62)
        Me.cmdKalkSpeichern.Name = "cmdKalkSpeichern"
        Me.cmdKalkSpeichern.Size = New System.Drawing.Size(79, 24)
        ButtonStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdKalkSpeichern.Style = ButtonStyle1
        Me.cmdKalkSpeichern.TabIndex = 26
        Me.cmdKalkSpeichern.Text = "speichern"
        Me.cmdKalkSpeichern.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtKalkID
        '
        Me.txtKalkID.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.txtKalkID.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.txtKalkID.Description = Nothing
        Me.txtKalkID.HintText = ""
        Me.txtKalkID.LeftMark.Style = MarkStyle3
        Me.txtKalkID.Location = New System.Drawing.Point(601, 114)
        Me.txtKalkID.Name = "txtKalkID"
        Me.txtKalkID.RightMark.Style = MarkStyle4
        ScreenTip2.BackColor = System.Drawing.Color.WhiteSmoke
        ScreenTip2.BorderColor = System.Drawing.Color.DarkGray
        ScreenTip2.FadeColor = System.Drawing.Color.White
        ScreenTip2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        ScreenTip2.ForeColor = System.Drawing.Color.Black
        Me.txtKalkID.ScreenTip = ScreenTip2
        Me.txtKalkID.Size = New System.Drawing.Size(56, 20)
        Me.txtKalkID.StickyLabel = StickyLabel2
        EditBoxStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ControlProgressStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(187, Byte), Integer))
        ControlProgressStyle2.FadeColor = System.Drawing.Color.White
        EditBoxStyle2.ProgressStyle = ControlProgressStyle2
        Me.txtKalkID.Style = EditBoxStyle2
        Me.txtKalkID.TabIndex = 25
        Me.txtKalkID.Tag = "indirekt"
        '
        'cmdKalkLoeschen
        '
        Me.cmdKalkLoeschen.Description = Nothing
        Me.cmdKalkLoeschen.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdKalkLoeschen.Image = My.Resources.Resources.delete
        Me.cmdKalkLoeschen.Location = New System.Drawing.Point(509, 62)
        Me.cmdKalkLoeschen.Name = "cmdKalkLoeschen"
        Me.cmdKalkLoeschen.Size = New System.Drawing.Size(64, 23)
        ButtonStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdKalkLoeschen.Style = ButtonStyle2
        Me.cmdKalkLoeschen.TabIndex = 24
        Me.cmdKalkLoeschen.Text = "löschen"
        Me.cmdKalkLoeschen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdKalkNeu
        '
        Me.cmdKalkNeu.Description = Nothing
        Me.cmdKalkNeu.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdKalkNeu.Image = My.Resources.Resources.bookmark
        Me.cmdKalkNeu.Location = New System.Drawing.Point(317, 62)
        Me.cmdKalkNeu.Name = "cmdKalkNeu"
        Me.cmdKalkNeu.Size = New System.Drawing.Size(55, 23)
        ButtonStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdKalkNeu.Style = ButtonStyle3
        Me.cmdKalkNeu.TabIndex = 23
        Me.cmdKalkNeu.Text = "neu"
        Me.cmdKalkNeu.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboKalkZuschlagkalkulation
        '
        Me.ComboKalkZuschlagkalkulation.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.ComboKalkZuschlagkalkulation.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.ComboKalkZuschlagkalkulation.Description = Nothing
        Me.ComboKalkZuschlagkalkulation.DropDownVisibleItems = 8
        Mark1.Style = MarkStyle5
        Me.ComboKalkZuschlagkalkulation.LeftMark = Mark1
        Me.ComboKalkZuschlagkalkulation.Location = New System.Drawing.Point(317, 156)
        Me.ComboKalkZuschlagkalkulation.Name = "ComboKalkZuschlagkalkulation"
        Mark2.Style = MarkStyle6
        Me.ComboKalkZuschlagkalkulation.RightMark = Mark2
        ScreenTip3.BackColor = System.Drawing.Color.WhiteSmoke
        ScreenTip3.BorderColor = System.Drawing.Color.DarkGray
        ScreenTip3.FadeColor = System.Drawing.Color.White
        ScreenTip3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        ScreenTip3.ForeColor = System.Drawing.Color.Black
        Me.ComboKalkZuschlagkalkulation.ScreenTip = ScreenTip3
        Me.ComboKalkZuschlagkalkulation.Size = New System.Drawing.Size(256, 20)
        Me.ComboKalkZuschlagkalkulation.StickyLabel = StickyLabel3
        ComboBoxStyleList1.ItemStyle = ComboBoxStyleListItem1
        ComboBoxStyle1.ListStyle = ComboBoxStyleList1
        ControlProgressStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(187, Byte), Integer))
        ControlProgressStyle3.FadeColor = System.Drawing.Color.White
        ComboBoxStyle1.ProgressStyle = ControlProgressStyle3
        Me.ComboKalkZuschlagkalkulation.Style = ComboBoxStyle1
        Me.ComboKalkZuschlagkalkulation.TabIndex = 22
        Me.ComboKalkZuschlagkalkulation.Tag = "indirekt"
        '
        'txtKalkPreisab
        '
        Me.txtKalkPreisab.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.txtKalkPreisab.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.txtKalkPreisab.Description = Nothing
        Me.txtKalkPreisab.HintText = ""
        Me.txtKalkPreisab.LeftMark.Style = MarkStyle7
        Me.txtKalkPreisab.Location = New System.Drawing.Point(317, 111)
        Me.txtKalkPreisab.Name = "txtKalkPreisab"
        Me.txtKalkPreisab.RightMark.Style = MarkStyle8
        ScreenTip4.BackColor = System.Drawing.Color.WhiteSmoke
        ScreenTip4.BorderColor = System.Drawing.Color.DarkGray
        ScreenTip4.FadeColor = System.Drawing.Color.White
        ScreenTip4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        ScreenTip4.ForeColor = System.Drawing.Color.Black
        Me.txtKalkPreisab.ScreenTip = ScreenTip4
        Me.txtKalkPreisab.Size = New System.Drawing.Size(94, 20)
        StickyLabel4.Alignment = System.Drawing.ContentAlignment.TopLeft
        StickyLabel4.AutoSize = False
        StickyLabel4.Size = 300
        Me.txtKalkPreisab.StickyLabel = StickyLabel4
        EditBoxStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ControlProgressStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(187, Byte), Integer))
        ControlProgressStyle4.FadeColor = System.Drawing.Color.White
        EditBoxStyle3.ProgressStyle = ControlProgressStyle4
        Me.txtKalkPreisab.Style = EditBoxStyle3
        Me.txtKalkPreisab.TabIndex = 21
        Me.txtKalkPreisab.Tag = "indirekt"
        Me.txtKalkPreisab.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblPreisAb
        '
        Me.lblPreisAb.BackColor = System.Drawing.Color.Transparent
        Me.lblPreisAb.ForeColor = System.Drawing.Color.Black
        Me.lblPreisAb.Location = New System.Drawing.Point(317, 93)
        Me.lblPreisAb.Name = "lblPreisAb"
        Me.lblPreisAb.Size = New System.Drawing.Size(243, 23)
        LabelStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPreisAb.Style = LabelStyle4
        Me.lblPreisAb.TabIndex = 20
        Me.lblPreisAb.TabStop = False
        Me.lblPreisAb.Text = "Zuschlagkalkulation gilt ab EK Preis von..."
        '
        'DGVLKalkulation
        '
        Me.DGVLKalkulation.AllowUserToAddRows = False
        Me.DGVLKalkulation.AllowUserToDeleteRows = False
        Me.DGVLKalkulation.AllowUserToResizeRows = False
        Me.DGVLKalkulation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVLKalkulation.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGVLKalkulation.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVLKalkulation.DefaultCellStyle = DataGridViewCellStyle2
        Me.DGVLKalkulation.Location = New System.Drawing.Point(12, 62)
        Me.DGVLKalkulation.Name = "DGVLKalkulation"
        Me.DGVLKalkulation.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVLKalkulation.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGVLKalkulation.RowHeadersVisible = False
        Me.DGVLKalkulation.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVLKalkulation.Size = New System.Drawing.Size(299, 328)
        Me.DGVLKalkulation.TabIndex = 19
        '
        'lblArtikEKKalkschl
        '
        Me.lblArtikEKKalkschl.BackColor = System.Drawing.Color.Transparent
        Me.lblArtikEKKalkschl.ForeColor = System.Drawing.Color.Black
        Me.lblArtikEKKalkschl.Location = New System.Drawing.Point(321, 356)
        Me.lblArtikEKKalkschl.Name = "lblArtikEKKalkschl"
        Me.lblArtikEKKalkschl.Size = New System.Drawing.Size(123, 18)
        LabelStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArtikEKKalkschl.Style = LabelStyle5
        Me.lblArtikEKKalkschl.TabIndex = 38
        Me.lblArtikEKKalkschl.TabStop = False
        Me.lblArtikEKKalkschl.Text = "EK für VK-Kalkulation"
        Me.lblArtikEKKalkschl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblArtikEkRohSchl
        '
        Me.lblArtikEkRohSchl.BackColor = System.Drawing.Color.Transparent
        Me.lblArtikEkRohSchl.ForeColor = System.Drawing.Color.Black
        Me.lblArtikEkRohSchl.Location = New System.Drawing.Point(321, 330)
        Me.lblArtikEkRohSchl.Name = "lblArtikEkRohSchl"
        Me.lblArtikEkRohSchl.Size = New System.Drawing.Size(123, 18)
        LabelStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArtikEkRohSchl.Style = LabelStyle6
        Me.lblArtikEkRohSchl.TabIndex = 37
        Me.lblArtikEkRohSchl.TabStop = False
        Me.lblArtikEkRohSchl.Text = "EK für Roherlös"
        Me.lblArtikEkRohSchl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboArtikEkRohSchl
        '
        Me.ComboArtikEkRohSchl.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.ComboArtikEkRohSchl.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.ComboArtikEkRohSchl.Description = Nothing
        Mark3.Style = MarkStyle9
        Me.ComboArtikEkRohSchl.LeftMark = Mark3
        Me.ComboArtikEkRohSchl.Location = New System.Drawing.Point(450, 329)
        Me.ComboArtikEkRohSchl.Name = "ComboArtikEkRohSchl"
        Mark4.Style = MarkStyle10
        Me.ComboArtikEkRohSchl.RightMark = Mark4
        ScreenTip5.BackColor = System.Drawing.Color.WhiteSmoke
        ScreenTip5.BorderColor = System.Drawing.Color.DarkGray
        ScreenTip5.FadeColor = System.Drawing.Color.White
        ScreenTip5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        ScreenTip5.ForeColor = System.Drawing.Color.Black
        Me.ComboArtikEkRohSchl.ScreenTip = ScreenTip5
        Me.ComboArtikEkRohSchl.Size = New System.Drawing.Size(255, 20)
        Me.ComboArtikEkRohSchl.StickyLabel = StickyLabel5
        ComboBoxStyleList2.ItemStyle = ComboBoxStyleListItem2
        ComboBoxStyle2.ListStyle = ComboBoxStyleList2
        ControlProgressStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(187, Byte), Integer))
        ControlProgressStyle5.FadeColor = System.Drawing.Color.White
        ComboBoxStyle2.ProgressStyle = ControlProgressStyle5
        Me.ComboArtikEkRohSchl.Style = ComboBoxStyle2
        Me.ComboArtikEkRohSchl.TabIndex = 36
        Me.ComboArtikEkRohSchl.Tag = "indirekt"
        '
        'TXTArtikEkRohSchl
        '
        Me.TXTArtikEkRohSchl.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.TXTArtikEkRohSchl.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.TXTArtikEkRohSchl.Description = Nothing
        Me.TXTArtikEkRohSchl.HintText = ""
        Me.TXTArtikEkRohSchl.LeftMark.Style = MarkStyle11
        Me.TXTArtikEkRohSchl.Location = New System.Drawing.Point(723, 329)
        Me.TXTArtikEkRohSchl.Name = "TXTArtikEkRohSchl"
        Me.TXTArtikEkRohSchl.RightMark.Style = MarkStyle12
        ScreenTip6.BackColor = System.Drawing.Color.WhiteSmoke
        ScreenTip6.BorderColor = System.Drawing.Color.DarkGray
        ScreenTip6.FadeColor = System.Drawing.Color.White
        ScreenTip6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        ScreenTip6.ForeColor = System.Drawing.Color.Black
        Me.TXTArtikEkRohSchl.ScreenTip = ScreenTip6
        Me.TXTArtikEkRohSchl.Size = New System.Drawing.Size(30, 20)
        Me.TXTArtikEkRohSchl.StickyLabel = StickyLabel6
        EditBoxStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ControlProgressStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(187, Byte), Integer))
        ControlProgressStyle6.FadeColor = System.Drawing.Color.White
        EditBoxStyle4.ProgressStyle = ControlProgressStyle6
        Me.TXTArtikEkRohSchl.Style = EditBoxStyle4
        Me.TXTArtikEkRohSchl.TabIndex = 35
        '
        'ComboArtikEKKalkschl
        '
        Me.ComboArtikEKKalkschl.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.ComboArtikEKKalkschl.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.ComboArtikEKKalkschl.Description = Nothing
        Mark5.Style = MarkStyle13
        Me.ComboArtikEKKalkschl.LeftMark = Mark5
        Me.ComboArtikEKKalkschl.Location = New System.Drawing.Point(450, 355)
        Me.ComboArtikEKKalkschl.Name = "ComboArtikEKKalkschl"
        Mark6.Style = MarkStyle14
        Me.ComboArtikEKKalkschl.RightMark = Mark6
        ScreenTip7.BackColor = System.Drawing.Color.WhiteSmoke
        ScreenTip7.BorderColor = System.Drawing.Color.DarkGray
        ScreenTip7.FadeColor = System.Drawing.Color.White
        ScreenTip7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        ScreenTip7.ForeColor = System.Drawing.Color.Black
        Me.ComboArtikEKKalkschl.ScreenTip = ScreenTip7
        Me.ComboArtikEKKalkschl.Size = New System.Drawing.Size(255, 20)
        Me.ComboArtikEKKalkschl.StickyLabel = StickyLabel7
        ComboBoxStyleList3.ItemStyle = ComboBoxStyleListItem3
        ComboBoxStyle3.ListStyle = ComboBoxStyleList3
        ControlProgressStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(187, Byte), Integer))
        ControlProgressStyle7.FadeColor = System.Drawing.Color.White
        ComboBoxStyle3.ProgressStyle = ControlProgressStyle7
        Me.ComboArtikEKKalkschl.Style = ComboBoxStyle3
        Me.ComboArtikEKKalkschl.TabIndex = 34
        Me.ComboArtikEKKalkschl.Tag = "indirekt"
        '
        'txtArtikEKKalkSchl
        '
        Me.txtArtikEKKalkSchl.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.txtArtikEKKalkSchl.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.txtArtikEKKalkSchl.Description = Nothing
        Me.txtArtikEKKalkSchl.HintText = ""
        Me.txtArtikEKKalkSchl.LeftMark.Style = MarkStyle15
        Me.txtArtikEKKalkSchl.Location = New System.Drawing.Point(723, 355)
        Me.txtArtikEKKalkSchl.Name = "txtArtikEKKalkSchl"
        Me.txtArtikEKKalkSchl.RightMark.Style = MarkStyle16
        ScreenTip8.BackColor = System.Drawing.Color.WhiteSmoke
        ScreenTip8.BorderColor = System.Drawing.Color.DarkGray
        ScreenTip8.FadeColor = System.Drawing.Color.White
        ScreenTip8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        ScreenTip8.ForeColor = System.Drawing.Color.Black
        Me.txtArtikEKKalkSchl.ScreenTip = ScreenTip8
        Me.txtArtikEKKalkSchl.Size = New System.Drawing.Size(30, 20)
        Me.txtArtikEKKalkSchl.StickyLabel = StickyLabel8
        EditBoxStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ControlProgressStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(187, Byte), Integer))
        ControlProgressStyle8.FadeColor = System.Drawing.Color.White
        EditBoxStyle5.ProgressStyle = ControlProgressStyle8
        Me.txtArtikEKKalkSchl.Style = EditBoxStyle5
        Me.txtArtikEKKalkSchl.TabIndex = 33
        '
        'FrmEinstLiefZuschlagKalk
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(806, 467)
        Me.Controls.Add(Me.lblArtikEKKalkschl)
        Me.Controls.Add(Me.lblArtikEkRohSchl)
        Me.Controls.Add(Me.ComboArtikEkRohSchl)
        Me.Controls.Add(Me.TXTArtikEkRohSchl)
        Me.Controls.Add(Me.ComboArtikEKKalkschl)
        Me.Controls.Add(Me.txtArtikEKKalkSchl)
        Me.Controls.Add(Me.lblKalkZuschlagkalkulation)
        Me.Controls.Add(Me.grpBoxLagerverhalten)
        Me.Controls.Add(Me.cmdKalkSpeichern)
        Me.Controls.Add(Me.txtKalkID)
        Me.Controls.Add(Me.cmdKalkLoeschen)
        Me.Controls.Add(Me.cmdKalkNeu)
        Me.Controls.Add(Me.ComboKalkZuschlagkalkulation)
        Me.Controls.Add(Me.txtKalkPreisab)
        Me.Controls.Add(Me.lblPreisAb)
        Me.Controls.Add(Me.DGVLKalkulation)
        Me.Controls.Add(Me.lblHinweis)
        Me.Name = "frmEinstLiefZuschlagKalk"
        Me.Text = "frmEinstLiefKalk"
        CType(Me.lblHinweis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblKalkZuschlagkalkulation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBoxLagerverhalten.ResumeLayout(False)
        CType(Me.lblLagerverhaltenVKNORMAL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLagerverhaltenVKanheben, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLagerverhaltenVKbelassen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLagerverhaltenVKNORMAL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLagerverhalten, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdKalkSpeichern, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKalkID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdKalkLoeschen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdKalkNeu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboKalkZuschlagkalkulation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKalkPreisab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPreisAb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVLKalkulation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblArtikEKKalkschl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblArtikEkRohSchl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboArtikEkRohSchl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TXTArtikEkRohSchl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboArtikEKKalkschl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtArtikEKKalkSchl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblHinweis As PureComponents.EntrySet.Controls.Label
    Friend WithEvents lblKalkZuschlagkalkulation As PureComponents.EntrySet.Controls.Label
    Friend WithEvents grpBoxLagerverhalten As PureComponents.EntrySet.Controls.GroupBox
    Friend WithEvents lblLagerverhaltenVKNORMAL As PureComponents.EntrySet.Controls.Label
    Friend WithEvents RadLagerverhaltenVKanheben As PureComponents.EntrySet.Controls.RadioButton
    Friend WithEvents RadLagerverhaltenVKbelassen As PureComponents.EntrySet.Controls.RadioButton
    Friend WithEvents RadLagerverhaltenVKNORMAL As PureComponents.EntrySet.Controls.RadioButton
    Friend WithEvents txtLagerverhalten As PureComponents.EntrySet.Controls.EditBox
    Friend WithEvents cmdKalkSpeichern As PureComponents.EntrySet.Controls.Button
    Friend WithEvents txtKalkID As PureComponents.EntrySet.Controls.EditBox
    Friend WithEvents cmdKalkLoeschen As PureComponents.EntrySet.Controls.Button
    Friend WithEvents cmdKalkNeu As PureComponents.EntrySet.Controls.Button
    Friend WithEvents ComboKalkZuschlagkalkulation As PureComponents.EntrySet.Controls.ComboBox
    Friend WithEvents txtKalkPreisab As PureComponents.EntrySet.Controls.EditBox
    Friend WithEvents lblPreisAb As PureComponents.EntrySet.Controls.Label
    Friend WithEvents DGVLKalkulation As DataGridView
    Friend WithEvents lblArtikEKKalkschl As PureComponents.EntrySet.Controls.Label
    Friend WithEvents lblArtikEkRohSchl As PureComponents.EntrySet.Controls.Label
    Friend WithEvents ComboArtikEkRohSchl As PureComponents.EntrySet.Controls.ComboBox
    Friend WithEvents TXTArtikEkRohSchl As PureComponents.EntrySet.Controls.EditBox
    Friend WithEvents ComboArtikEKKalkschl As PureComponents.EntrySet.Controls.ComboBox
    Friend WithEvents txtArtikEKKalkSchl As PureComponents.EntrySet.Controls.EditBox
End Class
