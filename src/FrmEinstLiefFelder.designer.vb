Partial Class FrmEinstLiefFelder
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim LabelStyle1 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim LabelStyle2 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim LabelStyle3 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim MarkStyle1 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim MarkStyle2 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim ScreenTip1 As PureComponents.EntrySet.Controls.ScreenTip = New PureComponents.EntrySet.Controls.ScreenTip()
        Dim StickyLabel1 As PureComponents.EntrySet.Controls.StickyLabel = New PureComponents.EntrySet.Controls.StickyLabel()
        Dim EditBoxStyle1 As PureComponents.EntrySet.Controls.EditBoxStyle = New PureComponents.EntrySet.Controls.EditBoxStyle()
        Dim ControlProgressStyle1 As PureComponents.EntrySet.Controls.ControlProgressStyle = New PureComponents.EntrySet.Controls.ControlProgressStyle()
        Dim LabelStyle19 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim LabelStyle20 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim LabelStyle21 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim LabelStyle22 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim CheckBoxStyle1 As PureComponents.EntrySet.Controls.CheckBoxStyle = New PureComponents.EntrySet.Controls.CheckBoxStyle()
        Dim CheckSignStyle1 As PureComponents.EntrySet.Controls.CheckSignStyle = New PureComponents.EntrySet.Controls.CheckSignStyle()
        Dim CheckBoxLabelStyle1 As PureComponents.EntrySet.Controls.CheckBoxLabelStyle = New PureComponents.EntrySet.Controls.CheckBoxLabelStyle()
        Dim ButtonStyle10 As PureComponents.EntrySet.Controls.ButtonStyle = New PureComponents.EntrySet.Controls.ButtonStyle()
        Dim MarkStyle3 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim MarkStyle4 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim ScreenTip2 As PureComponents.EntrySet.Controls.ScreenTip = New PureComponents.EntrySet.Controls.ScreenTip()
        Dim StickyLabel2 As PureComponents.EntrySet.Controls.StickyLabel = New PureComponents.EntrySet.Controls.StickyLabel()
        Dim EditBoxStyle23 As PureComponents.EntrySet.Controls.EditBoxStyle = New PureComponents.EntrySet.Controls.EditBoxStyle()
        Dim ControlProgressStyle22 As PureComponents.EntrySet.Controls.ControlProgressStyle = New PureComponents.EntrySet.Controls.ControlProgressStyle()
        Dim ButtonStyle11 As PureComponents.EntrySet.Controls.ButtonStyle = New PureComponents.EntrySet.Controls.ButtonStyle()
        Dim MarkStyle5 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim MarkStyle6 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim ScreenTip3 As PureComponents.EntrySet.Controls.ScreenTip = New PureComponents.EntrySet.Controls.ScreenTip()
        Dim StickyLabel3 As PureComponents.EntrySet.Controls.StickyLabel = New PureComponents.EntrySet.Controls.StickyLabel()
        Dim EditBoxStyle24 As PureComponents.EntrySet.Controls.EditBoxStyle = New PureComponents.EntrySet.Controls.EditBoxStyle()
        Dim ControlProgressStyle23 As PureComponents.EntrySet.Controls.ControlProgressStyle = New PureComponents.EntrySet.Controls.ControlProgressStyle()
        Dim LabelStyle23 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim CheckBoxStyle2 As PureComponents.EntrySet.Controls.CheckBoxStyle = New PureComponents.EntrySet.Controls.CheckBoxStyle()
        Dim CheckSignStyle2 As PureComponents.EntrySet.Controls.CheckSignStyle = New PureComponents.EntrySet.Controls.CheckSignStyle()
        Dim CheckBoxLabelStyle2 As PureComponents.EntrySet.Controls.CheckBoxLabelStyle = New PureComponents.EntrySet.Controls.CheckBoxLabelStyle()
        Dim LabelStyle24 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim ButtonStyle12 As PureComponents.EntrySet.Controls.ButtonStyle = New PureComponents.EntrySet.Controls.ButtonStyle()
        Dim LightGridImageResources1 As PureComponents.EntrySet.Lists.LightGridImageResources = New PureComponents.EntrySet.Lists.LightGridImageResources()
        Dim LightGridLocalization1 As PureComponents.EntrySet.Lists.LightGridLocalization = New PureComponents.EntrySet.Lists.LightGridLocalization()
        Dim LightGridLocalizationEditorValidation1 As PureComponents.EntrySet.Lists.LightGridLocalizationEditorValidation = New PureComponents.EntrySet.Lists.LightGridLocalizationEditorValidation()
        Dim LightGridLocalizationFilterMenu1 As PureComponents.EntrySet.Lists.LightGridLocalizationFilterMenu = New PureComponents.EntrySet.Lists.LightGridLocalizationFilterMenu()
        Dim LightGridLocalizationFilterRow1 As PureComponents.EntrySet.Lists.LightGridLocalizationFilterRow = New PureComponents.EntrySet.Lists.LightGridLocalizationFilterRow()
        Dim LightGridLocalizationListNavigatorRow1 As PureComponents.EntrySet.Lists.LightGridLocalizationListNavigatorRow = New PureComponents.EntrySet.Lists.LightGridLocalizationListNavigatorRow()
        Dim LightGridLocalizationTotalRow1 As PureComponents.EntrySet.Lists.LightGridLocalizationTotalRow = New PureComponents.EntrySet.Lists.LightGridLocalizationTotalRow()
        Dim LightGridStyle1 As PureComponents.EntrySet.Lists.LightGridStyle = New PureComponents.EntrySet.Lists.LightGridStyle()
        Dim LightGridBackgroundStyle1 As PureComponents.EntrySet.Lists.LightGridBackgroundStyle = New PureComponents.EntrySet.Lists.LightGridBackgroundStyle()
        Dim LightGridBandStyle1 As PureComponents.EntrySet.Lists.LightGridBandStyle = New PureComponents.EntrySet.Lists.LightGridBandStyle()
        Dim LightGridColumnHeaderStyle1 As PureComponents.EntrySet.Lists.LightGridColumnHeaderStyle = New PureComponents.EntrySet.Lists.LightGridColumnHeaderStyle()
        Dim LightGridFilterStyle1 As PureComponents.EntrySet.Lists.LightGridFilterStyle = New PureComponents.EntrySet.Lists.LightGridFilterStyle()
        Dim LightGridFxRowStyle1 As PureComponents.EntrySet.Lists.LightGridFxRowStyle = New PureComponents.EntrySet.Lists.LightGridFxRowStyle()
        Dim LightGridHeaderStyle1 As PureComponents.EntrySet.Lists.LightGridHeaderStyle = New PureComponents.EntrySet.Lists.LightGridHeaderStyle()
        Dim LightGridInsertStyle1 As PureComponents.EntrySet.Lists.LightGridInsertStyle = New PureComponents.EntrySet.Lists.LightGridInsertStyle()
        Dim LightGridListNavigatorStyle1 As PureComponents.EntrySet.Lists.LightGridListNavigatorStyle = New PureComponents.EntrySet.Lists.LightGridListNavigatorStyle()
        Dim LightGridListStyle1 As PureComponents.EntrySet.Lists.LightGridListStyle = New PureComponents.EntrySet.Lists.LightGridListStyle()
        Dim LightGridRowHeaderStyle1 As PureComponents.EntrySet.Lists.LightGridRowHeaderStyle = New PureComponents.EntrySet.Lists.LightGridRowHeaderStyle()
        Dim LightGridStatusRowStyle1 As PureComponents.EntrySet.Lists.LightGridStatusRowStyle = New PureComponents.EntrySet.Lists.LightGridStatusRowStyle()
        Dim LightGridTotalRowStyle1 As PureComponents.EntrySet.Lists.LightGridTotalRowStyle = New PureComponents.EntrySet.Lists.LightGridTotalRowStyle()
        Dim ButtonStyle13 As PureComponents.EntrySet.Controls.ButtonStyle = New PureComponents.EntrySet.Controls.ButtonStyle()
        Dim LabelStyle25 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim CheckBoxStyle3 As PureComponents.EntrySet.Controls.CheckBoxStyle = New PureComponents.EntrySet.Controls.CheckBoxStyle()
        Dim CheckSignStyle3 As PureComponents.EntrySet.Controls.CheckSignStyle = New PureComponents.EntrySet.Controls.CheckSignStyle()
        Dim CheckBoxLabelStyle3 As PureComponents.EntrySet.Controls.CheckBoxLabelStyle = New PureComponents.EntrySet.Controls.CheckBoxLabelStyle()
        Dim LabelStyle26 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim LabelStyle27 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim LabelStyle28 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim LabelStyle29 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim LabelStyle30 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim LabelStyle31 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim ButtonStyle14 As PureComponents.EntrySet.Controls.ButtonStyle = New PureComponents.EntrySet.Controls.ButtonStyle()
        Dim CheckBoxStyle4 As PureComponents.EntrySet.Controls.CheckBoxStyle = New PureComponents.EntrySet.Controls.CheckBoxStyle()
        Dim CheckSignStyle4 As PureComponents.EntrySet.Controls.CheckSignStyle = New PureComponents.EntrySet.Controls.CheckSignStyle()
        Dim CheckBoxLabelStyle4 As PureComponents.EntrySet.Controls.CheckBoxLabelStyle = New PureComponents.EntrySet.Controls.CheckBoxLabelStyle()
        Dim LabelStyle32 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim MarkStyle7 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim MarkStyle8 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim ScreenTip4 As PureComponents.EntrySet.Controls.ScreenTip = New PureComponents.EntrySet.Controls.ScreenTip()
        Dim StickyLabel4 As PureComponents.EntrySet.Controls.StickyLabel = New PureComponents.EntrySet.Controls.StickyLabel()
        Dim EditBoxStyle25 As PureComponents.EntrySet.Controls.EditBoxStyle = New PureComponents.EntrySet.Controls.EditBoxStyle()
        Dim ControlProgressStyle24 As PureComponents.EntrySet.Controls.ControlProgressStyle = New PureComponents.EntrySet.Controls.ControlProgressStyle()
        Dim ButtonStyle15 As PureComponents.EntrySet.Controls.ButtonStyle = New PureComponents.EntrySet.Controls.ButtonStyle()
        Dim CheckBoxStyle5 As PureComponents.EntrySet.Controls.CheckBoxStyle = New PureComponents.EntrySet.Controls.CheckBoxStyle()
        Dim CheckSignStyle5 As PureComponents.EntrySet.Controls.CheckSignStyle = New PureComponents.EntrySet.Controls.CheckSignStyle()
        Dim CheckBoxLabelStyle5 As PureComponents.EntrySet.Controls.CheckBoxLabelStyle = New PureComponents.EntrySet.Controls.CheckBoxLabelStyle()
        Dim ButtonStyle16 As PureComponents.EntrySet.Controls.ButtonStyle = New PureComponents.EntrySet.Controls.ButtonStyle()
        Dim LabelStyle33 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim ButtonStyle17 As PureComponents.EntrySet.Controls.ButtonStyle = New PureComponents.EntrySet.Controls.ButtonStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmEinstLiefFelder))
        Me.lblHinweis = New PureComponents.EntrySet.Controls.Label()
        Me.lblLOKALDATEIFelderVar = New PureComponents.EntrySet.Controls.Label()
        Me.lblLOKALDATEIFelderQUOTE = New PureComponents.EntrySet.Controls.Label()
        Me.txtLOKALDATEIFelderQUOTE = New PureComponents.EntrySet.Controls.EditBox()
        Me.lblLOKALDATEIFelderCode = New PureComponents.EntrySet.Controls.Label()
        Me.lblLOKALDATEIFelderTRENNER = New PureComponents.EntrySet.Controls.Label()
        Me.lblLokaldateiFelderTyp = New PureComponents.EntrySet.Controls.Label()
        Me.lblLokaldateiFelder = New PureComponents.EntrySet.Controls.Label()
        Me.chkLokaldateiFelderHasHeader = New PureComponents.EntrySet.Controls.CheckBox()
        Me.cmdPreislisteVorschau = New PureComponents.EntrySet.Controls.Button()
        Me.txtLOKALDATEIFelderTRENNER = New PureComponents.EntrySet.Controls.EditBox()
        Me.cmdLokaldateiFelder = New PureComponents.EntrySet.Controls.Button()
        Me.txtLokaldateiFelder = New PureComponents.EntrySet.Controls.EditBox()
        Me.txtFeldzuweisung = New System.Windows.Forms.TextBox()
        Me.lblFunktionen = New PureComponents.EntrySet.Controls.Label()
        Me.chkFeldNoUpdate = New PureComponents.EntrySet.Controls.CheckBox()
        Me.lblVorschau = New PureComponents.EntrySet.Controls.Label()
        Me.cmdLL_FX = New PureComponents.EntrySet.Controls.Button()
        Me.DGVFelder = New PureComponents.EntrySet.Lists.LightGrid()
        Me.cmdFeldlisteAktualisieren = New PureComponents.EntrySet.Controls.Button()
        Me.lblID = New PureComponents.EntrySet.Controls.Label()
        Me.chkInaktiv = New PureComponents.EntrySet.Controls.CheckBox()
        Me.lblVorschau_Hinweis = New PureComponents.EntrySet.Controls.Label()
        Me.PanelOben = New System.Windows.Forms.Panel()
        Me.cmdCheckAllForErrors = New System.Windows.Forms.Button()
        Me.lblFeldname = New PureComponents.EntrySet.Controls.Label()
        Me.lblFeldtyp = New PureComponents.EntrySet.Controls.Label()
        Me.lblFeldbeschreibung = New PureComponents.EntrySet.Controls.Label()
        Me.lblZieltabelle = New PureComponents.EntrySet.Controls.Label()
        Me.lblFeldlaenge = New PureComponents.EntrySet.Controls.Label()
        Me.cmdMagicButton = New PureComponents.EntrySet.Controls.Button()
        Me.chkGesperrt = New PureComponents.EntrySet.Controls.CheckBox()
        Me.lblArtikUebernehmen = New PureComponents.EntrySet.Controls.Label()
        Me.txtArtikUebernehmen = New PureComponents.EntrySet.Controls.EditBox()
        Me.cmdArtikUebernehmen = New PureComponents.EntrySet.Controls.Button()
        Me.chkUnterschied = New PureComponents.EntrySet.Controls.CheckBox()
        Me.cmdinaktivsetzen = New PureComponents.EntrySet.Controls.Button()
        Me.lblVorgabe = New PureComponents.EntrySet.Controls.Label()
        Me.cmdKleinGroß = New PureComponents.EntrySet.Controls.Button()
        Me.ImageListKleinGroß = New System.Windows.Forms.ImageList(Me.components)
        Me.ComboLOKALDATEIFelderVar = New System.Windows.Forms.ComboBox()
        Me.ComboLOKALDATEIFelderCode = New System.Windows.Forms.ComboBox()
        Me.ComboLokaldateiFelderTyp = New System.Windows.Forms.ComboBox()
        Me.PanelDatei = New System.Windows.Forms.Panel()
        Me.PanelGrid = New System.Windows.Forms.Panel()
        CType(Me.lblHinweis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLOKALDATEIFelderVar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLOKALDATEIFelderQUOTE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLOKALDATEIFelderQUOTE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLOKALDATEIFelderCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLOKALDATEIFelderTRENNER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLokaldateiFelderTyp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLokaldateiFelder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdPreislisteVorschau, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLOKALDATEIFelderTRENNER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdLokaldateiFelder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLokaldateiFelder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFunktionen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblVorschau, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdLL_FX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVFelder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdFeldlisteAktualisieren, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblVorschau_Hinweis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelOben.SuspendLayout()
        CType(Me.lblFeldname, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFeldtyp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFeldbeschreibung, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblZieltabelle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFeldlaenge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdMagicButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblArtikUebernehmen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtArtikUebernehmen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdArtikUebernehmen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdinaktivsetzen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblVorgabe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdKleinGroß, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelDatei.SuspendLayout()
        Me.PanelGrid.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblHinweis
        '
        Me.lblHinweis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHinweis.BackColor = System.Drawing.Color.Transparent
        Me.lblHinweis.ForeColor = System.Drawing.Color.Black
        Me.lblHinweis.Location = New System.Drawing.Point(70, 10)
        Me.lblHinweis.Name = "lblHinweis"
        Me.lblHinweis.Size = New System.Drawing.Size(635, 25)
        LabelStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        LabelStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHinweis.Style = LabelStyle1
        Me.lblHinweis.TabIndex = 5
        Me.lblHinweis.TabStop = False
        Me.lblHinweis.Text = "Einstellungen für die Feldzuweisung"
        '
        'lblLOKALDATEIFelderVar
        '
        Me.lblLOKALDATEIFelderVar.BackColor = System.Drawing.Color.Transparent
        Me.lblLOKALDATEIFelderVar.ForeColor = System.Drawing.Color.Black
        Me.lblLOKALDATEIFelderVar.Location = New System.Drawing.Point(466, 34)
        Me.lblLOKALDATEIFelderVar.Name = "lblLOKALDATEIFelderVar"
        Me.lblLOKALDATEIFelderVar.Size = New System.Drawing.Size(69, 18)
        LabelStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLOKALDATEIFelderVar.Style = LabelStyle2
        Me.lblLOKALDATEIFelderVar.TabIndex = 63
        Me.lblLOKALDATEIFelderVar.TabStop = False
        Me.lblLOKALDATEIFelderVar.Text = "Variante"
        Me.lblLOKALDATEIFelderVar.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblLOKALDATEIFelderQUOTE
        '
        Me.lblLOKALDATEIFelderQUOTE.BackColor = System.Drawing.Color.Transparent
        Me.lblLOKALDATEIFelderQUOTE.ForeColor = System.Drawing.Color.Black
        Me.lblLOKALDATEIFelderQUOTE.Location = New System.Drawing.Point(262, 33)
        Me.lblLOKALDATEIFelderQUOTE.Name = "lblLOKALDATEIFelderQUOTE"
        Me.lblLOKALDATEIFelderQUOTE.Size = New System.Drawing.Size(90, 18)
        LabelStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLOKALDATEIFelderQUOTE.Style = LabelStyle3
        Me.lblLOKALDATEIFelderQUOTE.TabIndex = 61
        Me.lblLOKALDATEIFelderQUOTE.TabStop = False
        Me.lblLOKALDATEIFelderQUOTE.Text = "Feldbegrenzung"
        Me.lblLOKALDATEIFelderQUOTE.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtLOKALDATEIFelderQUOTE
        '
        Me.txtLOKALDATEIFelderQUOTE.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.txtLOKALDATEIFelderQUOTE.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.txtLOKALDATEIFelderQUOTE.Description = Nothing
        Me.txtLOKALDATEIFelderQUOTE.HintText = ""
        Me.txtLOKALDATEIFelderQUOTE.LeftMark.Style = MarkStyle1
        Me.txtLOKALDATEIFelderQUOTE.Location = New System.Drawing.Point(272, 54)
        Me.txtLOKALDATEIFelderQUOTE.Name = "txtLOKALDATEIFelderQUOTE"
        Me.txtLOKALDATEIFelderQUOTE.RightMark.Style = MarkStyle2
        ScreenTip1.BackColor = System.Drawing.Color.WhiteSmoke
        ScreenTip1.BorderColor = System.Drawing.Color.DarkGray
        ScreenTip1.FadeColor = System.Drawing.Color.White
        ScreenTip1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        ScreenTip1.ForeColor = System.Drawing.Color.Black
        Me.txtLOKALDATEIFelderQUOTE.ScreenTip = ScreenTip1
        Me.txtLOKALDATEIFelderQUOTE.Size = New System.Drawing.Size(80, 20)
        Me.txtLOKALDATEIFelderQUOTE.StickyLabel = StickyLabel1
        EditBoxStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ControlProgressStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(187, Byte), Integer))
        ControlProgressStyle1.FadeColor = System.Drawing.Color.White
        EditBoxStyle1.ProgressStyle = ControlProgressStyle1
        Me.txtLOKALDATEIFelderQUOTE.Style = EditBoxStyle1
        Me.txtLOKALDATEIFelderQUOTE.TabIndex = 60
        '
        'lblLOKALDATEIFelderCode
        '
        Me.lblLOKALDATEIFelderCode.BackColor = System.Drawing.Color.Transparent
        Me.lblLOKALDATEIFelderCode.ForeColor = System.Drawing.Color.Black
        Me.lblLOKALDATEIFelderCode.Location = New System.Drawing.Point(358, 33)
        Me.lblLOKALDATEIFelderCode.Name = "lblLOKALDATEIFelderCode"
        Me.lblLOKALDATEIFelderCode.Size = New System.Drawing.Size(102, 18)
        LabelStyle19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLOKALDATEIFelderCode.Style = LabelStyle19
        Me.lblLOKALDATEIFelderCode.TabIndex = 59
        Me.lblLOKALDATEIFelderCode.TabStop = False
        Me.lblLOKALDATEIFelderCode.Text = "Codierung"
        Me.lblLOKALDATEIFelderCode.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblLOKALDATEIFelderTRENNER
        '
        Me.lblLOKALDATEIFelderTRENNER.BackColor = System.Drawing.Color.Transparent
        Me.lblLOKALDATEIFelderTRENNER.ForeColor = System.Drawing.Color.Black
        Me.lblLOKALDATEIFelderTRENNER.Location = New System.Drawing.Point(97, 33)
        Me.lblLOKALDATEIFelderTRENNER.Name = "lblLOKALDATEIFelderTRENNER"
        Me.lblLOKALDATEIFelderTRENNER.Size = New System.Drawing.Size(81, 16)
        LabelStyle20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLOKALDATEIFelderTRENNER.Style = LabelStyle20
        Me.lblLOKALDATEIFelderTRENNER.TabIndex = 57
        Me.lblLOKALDATEIFelderTRENNER.TabStop = False
        Me.lblLOKALDATEIFelderTRENNER.Text = "Spaltentrenner"
        Me.lblLOKALDATEIFelderTRENNER.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblLokaldateiFelderTyp
        '
        Me.lblLokaldateiFelderTyp.BackColor = System.Drawing.Color.Transparent
        Me.lblLokaldateiFelderTyp.ForeColor = System.Drawing.Color.Black
        Me.lblLokaldateiFelderTyp.Location = New System.Drawing.Point(9, 31)
        Me.lblLokaldateiFelderTyp.Name = "lblLokaldateiFelderTyp"
        Me.lblLokaldateiFelderTyp.Size = New System.Drawing.Size(73, 18)
        LabelStyle21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLokaldateiFelderTyp.Style = LabelStyle21
        Me.lblLokaldateiFelderTyp.TabIndex = 56
        Me.lblLokaldateiFelderTyp.TabStop = False
        Me.lblLokaldateiFelderTyp.Text = "Dateityp"
        Me.lblLokaldateiFelderTyp.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblLokaldateiFelder
        '
        Me.lblLokaldateiFelder.BackColor = System.Drawing.Color.Transparent
        Me.lblLokaldateiFelder.ForeColor = System.Drawing.Color.Black
        Me.lblLokaldateiFelder.Location = New System.Drawing.Point(6, 8)
        Me.lblLokaldateiFelder.Name = "lblLokaldateiFelder"
        Me.lblLokaldateiFelder.Size = New System.Drawing.Size(121, 17)
        LabelStyle22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLokaldateiFelder.Style = LabelStyle22
        Me.lblLokaldateiFelder.TabIndex = 55
        Me.lblLokaldateiFelder.TabStop = False
        Me.lblLokaldateiFelder.Text = "lokale Preislistendatei"
        '
        'chkLokaldateiFelderHasHeader
        '
        Me.chkLokaldateiFelderHasHeader.Description = Nothing
        Me.chkLokaldateiFelderHasHeader.Location = New System.Drawing.Point(184, 54)
        Me.chkLokaldateiFelderHasHeader.Name = "chkLokaldateiFelderHasHeader"
        Me.chkLokaldateiFelderHasHeader.Size = New System.Drawing.Size(82, 20)
        CheckBoxStyle1.CheckStyle = CheckSignStyle1
        CheckBoxStyle1.LabelStyle = CheckBoxLabelStyle1
        Me.chkLokaldateiFelderHasHeader.Style = CheckBoxStyle1
        Me.chkLokaldateiFelderHasHeader.TabIndex = 54
        Me.chkLokaldateiFelderHasHeader.Text = "Kopfzeile?"
        '
        'cmdPreislisteVorschau
        '
        Me.cmdPreislisteVorschau.Description = Nothing
        Me.cmdPreislisteVorschau.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdPreislisteVorschau.Image = My.Resources.Resources.monitor
        Me.cmdPreislisteVorschau.Location = New System.Drawing.Point(544, 54)
        Me.cmdPreislisteVorschau.Name = "cmdPreislisteVorschau"
        Me.cmdPreislisteVorschau.Size = New System.Drawing.Size(86, 20)
        ButtonStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPreislisteVorschau.Style = ButtonStyle10
        Me.cmdPreislisteVorschau.TabIndex = 53
        Me.cmdPreislisteVorschau.Text = "Vorschau"
        Me.cmdPreislisteVorschau.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtLOKALDATEIFelderTRENNER
        '
        Me.txtLOKALDATEIFelderTRENNER.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.txtLOKALDATEIFelderTRENNER.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.txtLOKALDATEIFelderTRENNER.Description = Nothing
        Me.txtLOKALDATEIFelderTRENNER.HintText = ""
        Me.txtLOKALDATEIFelderTRENNER.LeftMark.Style = MarkStyle3
        Me.txtLOKALDATEIFelderTRENNER.Location = New System.Drawing.Point(97, 54)
        Me.txtLOKALDATEIFelderTRENNER.Name = "txtLOKALDATEIFelderTRENNER"
        Me.txtLOKALDATEIFelderTRENNER.RightMark.Style = MarkStyle4
        ScreenTip2.BackColor = System.Drawing.Color.WhiteSmoke
        ScreenTip2.BorderColor = System.Drawing.Color.DarkGray
        ScreenTip2.FadeColor = System.Drawing.Color.White
        ScreenTip2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        ScreenTip2.ForeColor = System.Drawing.Color.Black
        Me.txtLOKALDATEIFelderTRENNER.ScreenTip = ScreenTip2
        Me.txtLOKALDATEIFelderTRENNER.Size = New System.Drawing.Size(80, 20)
        Me.txtLOKALDATEIFelderTRENNER.StickyLabel = StickyLabel2
        EditBoxStyle23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ControlProgressStyle22.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(187, Byte), Integer))
        ControlProgressStyle22.FadeColor = System.Drawing.Color.White
        EditBoxStyle23.ProgressStyle = ControlProgressStyle22
        Me.txtLOKALDATEIFelderTRENNER.Style = EditBoxStyle23
        Me.txtLOKALDATEIFelderTRENNER.TabIndex = 52
        '
        'cmdLokaldateiFelder
        '
        Me.cmdLokaldateiFelder.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdLokaldateiFelder.Description = Nothing
        Me.cmdLokaldateiFelder.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdLokaldateiFelder.Location = New System.Drawing.Point(710, 7)
        Me.cmdLokaldateiFelder.Name = "cmdLokaldateiFelder"
        Me.cmdLokaldateiFelder.Size = New System.Drawing.Size(20, 20)
        ButtonStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLokaldateiFelder.Style = ButtonStyle11
        Me.cmdLokaldateiFelder.TabIndex = 50
        Me.cmdLokaldateiFelder.Text = "..."
        '
        'txtLokaldateiFelder
        '
        Me.txtLokaldateiFelder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLokaldateiFelder.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.txtLokaldateiFelder.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.txtLokaldateiFelder.Description = Nothing
        Me.txtLokaldateiFelder.HintText = ""
        Me.txtLokaldateiFelder.LeftMark.Style = MarkStyle5
        Me.txtLokaldateiFelder.Location = New System.Drawing.Point(133, 7)
        Me.txtLokaldateiFelder.Name = "txtLokaldateiFelder"
        Me.txtLokaldateiFelder.RightMark.Style = MarkStyle6
        ScreenTip3.BackColor = System.Drawing.Color.WhiteSmoke
        ScreenTip3.BorderColor = System.Drawing.Color.DarkGray
        ScreenTip3.FadeColor = System.Drawing.Color.White
        ScreenTip3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        ScreenTip3.ForeColor = System.Drawing.Color.Black
        Me.txtLokaldateiFelder.ScreenTip = ScreenTip3
        Me.txtLokaldateiFelder.Size = New System.Drawing.Size(571, 20)
        Me.txtLokaldateiFelder.StickyLabel = StickyLabel3
        EditBoxStyle24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ControlProgressStyle23.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(187, Byte), Integer))
        ControlProgressStyle23.FadeColor = System.Drawing.Color.White
        EditBoxStyle24.ProgressStyle = ControlProgressStyle23
        Me.txtLokaldateiFelder.Style = EditBoxStyle24
        Me.txtLokaldateiFelder.TabIndex = 49
        '
        'txtFeldzuweisung
        '
        Me.txtFeldzuweisung.AllowDrop = True
        Me.txtFeldzuweisung.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtFeldzuweisung.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtFeldzuweisung.Location = New System.Drawing.Point(67, 508)
        Me.txtFeldzuweisung.Multiline = True
        Me.txtFeldzuweisung.Name = "txtFeldzuweisung"
        Me.txtFeldzuweisung.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtFeldzuweisung.Size = New System.Drawing.Size(737, 55)
        Me.txtFeldzuweisung.TabIndex = 75
        Me.txtFeldzuweisung.Tag = "indirekt"
        '
        'lblFunktionen
        '
        Me.lblFunktionen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblFunktionen.BackColor = System.Drawing.Color.Transparent
        Me.lblFunktionen.ForeColor = System.Drawing.Color.Black
        Me.lblFunktionen.Location = New System.Drawing.Point(6, 491)
        Me.lblFunktionen.Name = "lblFunktionen"
        Me.lblFunktionen.Size = New System.Drawing.Size(122, 14)
        LabelStyle23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFunktionen.Style = LabelStyle23
        Me.lblFunktionen.TabIndex = 73
        Me.lblFunktionen.TabStop = False
        Me.lblFunktionen.Text = "Funktionen"
        '
        'chkFeldNoUpdate
        '
        Me.chkFeldNoUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkFeldNoUpdate.Description = Nothing
        Me.chkFeldNoUpdate.Location = New System.Drawing.Point(9, 593)
        Me.chkFeldNoUpdate.Name = "chkFeldNoUpdate"
        Me.chkFeldNoUpdate.Size = New System.Drawing.Size(124, 15)
        CheckBoxStyle2.CheckStyle = CheckSignStyle2
        CheckBoxStyle2.LabelStyle = CheckBoxLabelStyle2
        Me.chkFeldNoUpdate.Style = CheckBoxStyle2
        Me.chkFeldNoUpdate.TabIndex = 70
        Me.chkFeldNoUpdate.Tag = "indirekt"
        Me.chkFeldNoUpdate.Text = "nicht aktualisieren"
        '
        'lblVorschau
        '
        Me.lblVorschau.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblVorschau.BackColor = System.Drawing.Color.Transparent
        Me.lblVorschau.ForeColor = System.Drawing.Color.Black
        Me.lblVorschau.Location = New System.Drawing.Point(155, 614)
        Me.lblVorschau.Name = "lblVorschau"
        Me.lblVorschau.Size = New System.Drawing.Size(649, 61)
        LabelStyle24.BorderStyle = PureComponents.EntrySet.BorderStyle.Thin
        LabelStyle24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVorschau.Style = LabelStyle24
        Me.lblVorschau.TabIndex = 69
        Me.lblVorschau.TabStop = False
        Me.lblVorschau.Text = "lblTabellenfeld_Import_Vorschau"
        Me.lblVorschau.Visible = False
        '
        'cmdLL_FX
        '
        Me.cmdLL_FX.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdLL_FX.Description = Nothing
        Me.cmdLL_FX.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdLL_FX.Enabled = False
        Me.cmdLL_FX.Image = My.Resources.Resources.FunctionHS
        Me.cmdLL_FX.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdLL_FX.Location = New System.Drawing.Point(9, 511)
        Me.cmdLL_FX.Name = "cmdLL_FX"
        Me.cmdLL_FX.Size = New System.Drawing.Size(27, 52)
        ButtonStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLL_FX.Style = ButtonStyle12
        Me.cmdLL_FX.TabIndex = 78
        '
        'DGVFelder
        '
        Me.DGVFelder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVFelder.HeaderText = "Felder werden geladen..."
        Me.DGVFelder.ImageResources = LightGridImageResources1
        LightGridLocalization1.EditorValidation = LightGridLocalizationEditorValidation1
        LightGridLocalizationFilterMenu1.FxRow = "Fx Row"
        LightGridLocalization1.FilterMenu = LightGridLocalizationFilterMenu1
        LightGridLocalization1.FilterRow = LightGridLocalizationFilterRow1
        LightGridLocalization1.ListNavigatorRow = LightGridLocalizationListNavigatorRow1
        LightGridLocalization1.TotalRow = LightGridLocalizationTotalRow1
        Me.DGVFelder.Localization = LightGridLocalization1
        Me.DGVFelder.Location = New System.Drawing.Point(0, 0)
        Me.DGVFelder.Name = "DGVFelder"
        Me.DGVFelder.ShowStatusRow = False
        Me.DGVFelder.ShowTotalRow = False
        Me.DGVFelder.Size = New System.Drawing.Size(864, 325)
        Me.DGVFelder.StatusRowText = "Felder werden geladen..."
        LightGridStyle1.BackgroundStyle = LightGridBackgroundStyle1
        LightGridStyle1.BandStyle = LightGridBandStyle1
        LightGridStyle1.ColumnHeaderStyle = LightGridColumnHeaderStyle1
        LightGridStyle1.FilterStyle = LightGridFilterStyle1
        LightGridFxRowStyle1.FxForeColor = System.Drawing.Color.LightSlateGray
        LightGridStyle1.FxRowStyle = LightGridFxRowStyle1
        LightGridStyle1.GridHeaderStyle = LightGridHeaderStyle1
        LightGridInsertStyle1.LineColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        LightGridStyle1.InsertStyle = LightGridInsertStyle1
        LightGridStyle1.ListNavigatorStyle = LightGridListNavigatorStyle1
        LightGridStyle1.ListStyle = LightGridListStyle1
        LightGridStyle1.RowHeaderStyle = LightGridRowHeaderStyle1
        LightGridStyle1.StatusRowStyle = LightGridStatusRowStyle1
        LightGridTotalRowStyle1.Width = 90
        LightGridStyle1.TotalRowStyle = LightGridTotalRowStyle1
        Me.DGVFelder.Style = LightGridStyle1
        Me.DGVFelder.TabIndex = 80
        '
        'cmdFeldlisteAktualisieren
        '
        Me.cmdFeldlisteAktualisieren.Description = Nothing
        Me.cmdFeldlisteAktualisieren.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdFeldlisteAktualisieren.Image = My.Resources.Resources.arrow_refresh
        Me.cmdFeldlisteAktualisieren.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdFeldlisteAktualisieren.Location = New System.Drawing.Point(12, 12)
        Me.cmdFeldlisteAktualisieren.Name = "cmdFeldlisteAktualisieren"
        Me.cmdFeldlisteAktualisieren.Size = New System.Drawing.Size(23, 23)
        ButtonStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFeldlisteAktualisieren.Style = ButtonStyle13
        Me.cmdFeldlisteAktualisieren.TabIndex = 81
        '
        'lblID
        '
        Me.lblID.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblID.BackColor = System.Drawing.Color.Transparent
        Me.lblID.ForeColor = System.Drawing.Color.Black
        Me.lblID.Location = New System.Drawing.Point(725, 593)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(36, 19)
        LabelStyle25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblID.Style = LabelStyle25
        Me.lblID.TabIndex = 82
        Me.lblID.TabStop = False
        Me.lblID.Text = "lblID"
        '
        'chkInaktiv
        '
        Me.chkInaktiv.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkInaktiv.Description = Nothing
        Me.chkInaktiv.Location = New System.Drawing.Point(9, 569)
        Me.chkInaktiv.Name = "chkInaktiv"
        Me.chkInaktiv.Size = New System.Drawing.Size(84, 18)
        CheckBoxStyle3.CheckStyle = CheckSignStyle3
        CheckBoxStyle3.LabelStyle = CheckBoxLabelStyle3
        Me.chkInaktiv.Style = CheckBoxStyle3
        Me.chkInaktiv.TabIndex = 85
        Me.chkInaktiv.Tag = "INDIREKT"
        Me.chkInaktiv.Text = "Inaktiv"
        '
        'lblVorschau_Hinweis
        '
        Me.lblVorschau_Hinweis.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblVorschau_Hinweis.BackColor = System.Drawing.Color.Transparent
        Me.lblVorschau_Hinweis.ForeColor = System.Drawing.Color.Black
        Me.lblVorschau_Hinweis.Location = New System.Drawing.Point(9, 614)
        Me.lblVorschau_Hinweis.Name = "lblVorschau_Hinweis"
        Me.lblVorschau_Hinweis.Size = New System.Drawing.Size(144, 16)
        LabelStyle26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVorschau_Hinweis.Style = LabelStyle26
        Me.lblVorschau_Hinweis.TabIndex = 87
        Me.lblVorschau_Hinweis.TabStop = False
        Me.lblVorschau_Hinweis.Text = "Wert, der übertragen wird:"
        '
        'PanelOben
        '
        Me.PanelOben.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PanelOben.Controls.Add(Me.cmdCheckAllForErrors)
        Me.PanelOben.Controls.Add(Me.lblHinweis)
        Me.PanelOben.Controls.Add(Me.cmdFeldlisteAktualisieren)
        Me.PanelOben.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelOben.Location = New System.Drawing.Point(0, 0)
        Me.PanelOben.Name = "PanelOben"
        Me.PanelOben.Size = New System.Drawing.Size(867, 45)
        Me.PanelOben.TabIndex = 88
        '
        'cmdCheckAllForErrors
        '
        Me.cmdCheckAllForErrors.Image = My.Resources.Resources.magnifier
        Me.cmdCheckAllForErrors.Location = New System.Drawing.Point(41, 12)
        Me.cmdCheckAllForErrors.Name = "cmdCheckAllForErrors"
        Me.cmdCheckAllForErrors.Size = New System.Drawing.Size(23, 23)
        Me.cmdCheckAllForErrors.TabIndex = 90
        Me.cmdCheckAllForErrors.UseVisualStyleBackColor = True
        '
        'lblFeldname
        '
        Me.lblFeldname.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblFeldname.BackColor = System.Drawing.Color.Transparent
        Me.lblFeldname.ForeColor = System.Drawing.Color.Black
        Me.lblFeldname.Location = New System.Drawing.Point(76, 483)
        Me.lblFeldname.Name = "lblFeldname"
        Me.lblFeldname.Size = New System.Drawing.Size(144, 19)
        LabelStyle27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFeldname.Style = LabelStyle27
        Me.lblFeldname.TabIndex = 83
        Me.lblFeldname.TabStop = False
        Me.lblFeldname.Text = "Feldname"
        '
        'lblFeldtyp
        '
        Me.lblFeldtyp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblFeldtyp.BackColor = System.Drawing.Color.Transparent
        Me.lblFeldtyp.ForeColor = System.Drawing.Color.Black
        Me.lblFeldtyp.Location = New System.Drawing.Point(766, 592)
        Me.lblFeldtyp.Name = "lblFeldtyp"
        Me.lblFeldtyp.Size = New System.Drawing.Size(59, 17)
        LabelStyle28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFeldtyp.Style = LabelStyle28
        Me.lblFeldtyp.TabIndex = 84
        Me.lblFeldtyp.TabStop = False
        Me.lblFeldtyp.Text = "Feldtyp"
        '
        'lblFeldbeschreibung
        '
        Me.lblFeldbeschreibung.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFeldbeschreibung.BackColor = System.Drawing.Color.Transparent
        Me.lblFeldbeschreibung.ForeColor = System.Drawing.Color.Black
        Me.lblFeldbeschreibung.Location = New System.Drawing.Point(777, 58)
        Me.lblFeldbeschreibung.Name = "lblFeldbeschreibung"
        Me.lblFeldbeschreibung.Size = New System.Drawing.Size(46, 19)
        LabelStyle29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFeldbeschreibung.Style = LabelStyle29
        Me.lblFeldbeschreibung.TabIndex = 86
        Me.lblFeldbeschreibung.TabStop = False
        Me.lblFeldbeschreibung.Text = "Feldbeschreibung"
        '
        'lblZieltabelle
        '
        Me.lblZieltabelle.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblZieltabelle.BackColor = System.Drawing.Color.Transparent
        Me.lblZieltabelle.ForeColor = System.Drawing.Color.Black
        Me.lblZieltabelle.Location = New System.Drawing.Point(777, 36)
        Me.lblZieltabelle.Name = "lblZieltabelle"
        Me.lblZieltabelle.Size = New System.Drawing.Size(62, 16)
        LabelStyle30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZieltabelle.Style = LabelStyle30
        Me.lblZieltabelle.TabIndex = 89
        Me.lblZieltabelle.TabStop = False
        Me.lblZieltabelle.Text = "Zieltabelle"
        '
        'lblFeldlaenge
        '
        Me.lblFeldlaenge.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblFeldlaenge.BackColor = System.Drawing.Color.Transparent
        Me.lblFeldlaenge.ForeColor = System.Drawing.Color.Black
        Me.lblFeldlaenge.Location = New System.Drawing.Point(673, 593)
        Me.lblFeldlaenge.Name = "lblFeldlaenge"
        Me.lblFeldlaenge.Size = New System.Drawing.Size(46, 15)
        LabelStyle31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFeldlaenge.Style = LabelStyle31
        Me.lblFeldlaenge.TabIndex = 90
        Me.lblFeldlaenge.TabStop = False
        Me.lblFeldlaenge.Text = "Feldlaenge"
        '
        'cmdMagicButton
        '
        Me.cmdMagicButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdMagicButton.Description = Nothing
        Me.cmdMagicButton.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdMagicButton.Image = My.Resources.Resources.Wizard
        Me.cmdMagicButton.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdMagicButton.Location = New System.Drawing.Point(41, 543)
        Me.cmdMagicButton.Name = "cmdMagicButton"
        Me.cmdMagicButton.Size = New System.Drawing.Size(20, 20)
        ButtonStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMagicButton.Style = ButtonStyle14
        Me.cmdMagicButton.TabIndex = 91
        '
        'chkGesperrt
        '
        Me.chkGesperrt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkGesperrt.Description = Nothing
        Me.chkGesperrt.Location = New System.Drawing.Point(155, 588)
        Me.chkGesperrt.Name = "chkGesperrt"
        Me.chkGesperrt.Size = New System.Drawing.Size(466, 20)
        CheckBoxStyle4.CheckStyle = CheckSignStyle4
        CheckBoxLabelStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CheckBoxStyle4.LabelStyle = CheckBoxLabelStyle4
        Me.chkGesperrt.Style = CheckBoxStyle4
        Me.chkGesperrt.TabIndex = 92
        Me.chkGesperrt.Tag = "INDIREKT"
        Me.chkGesperrt.Text = "Gesperrt - Die Eingabe einer anderen Zuweisung ist bei diesem Feld nicht möglich"
        Me.chkGesperrt.Visible = False
        '
        'lblArtikUebernehmen
        '
        Me.lblArtikUebernehmen.BackColor = System.Drawing.Color.Transparent
        Me.lblArtikUebernehmen.ForeColor = System.Drawing.Color.Black
        Me.lblArtikUebernehmen.Location = New System.Drawing.Point(18, 84)
        Me.lblArtikUebernehmen.Name = "lblArtikUebernehmen"
        Me.lblArtikUebernehmen.Size = New System.Drawing.Size(291, 15)
        LabelStyle32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArtikUebernehmen.Style = LabelStyle32
        Me.lblArtikUebernehmen.TabIndex = 93
        Me.lblArtikUebernehmen.TabStop = False
        Me.lblArtikUebernehmen.Text = "Artikel übernehmen, wenn folgende Bedingung 'true' ist:"
        '
        'txtArtikUebernehmen
        '
        Me.txtArtikUebernehmen.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.txtArtikUebernehmen.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.txtArtikUebernehmen.Description = Nothing
        Me.txtArtikUebernehmen.Enabled = False
        Me.txtArtikUebernehmen.HintText = ""
        Me.txtArtikUebernehmen.LeftMark.Style = MarkStyle7
        Me.txtArtikUebernehmen.Location = New System.Drawing.Point(315, 81)
        Me.txtArtikUebernehmen.Name = "txtArtikUebernehmen"
        Me.txtArtikUebernehmen.RightMark.Style = MarkStyle8
        ScreenTip4.BackColor = System.Drawing.Color.WhiteSmoke
        ScreenTip4.BorderColor = System.Drawing.Color.DarkGray
        ScreenTip4.FadeColor = System.Drawing.Color.White
        ScreenTip4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        ScreenTip4.ForeColor = System.Drawing.Color.Black
        Me.txtArtikUebernehmen.ScreenTip = ScreenTip4
        Me.txtArtikUebernehmen.Size = New System.Drawing.Size(289, 20)
        Me.txtArtikUebernehmen.StickyLabel = StickyLabel4
        EditBoxStyle25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ControlProgressStyle24.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(187, Byte), Integer))
        ControlProgressStyle24.FadeColor = System.Drawing.Color.White
        EditBoxStyle25.ProgressStyle = ControlProgressStyle24
        Me.txtArtikUebernehmen.Style = EditBoxStyle25
        Me.txtArtikUebernehmen.TabIndex = 94
        '
        'cmdArtikUebernehmen
        '
        Me.cmdArtikUebernehmen.Description = Nothing
        Me.cmdArtikUebernehmen.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdArtikUebernehmen.Enabled = False
        Me.cmdArtikUebernehmen.Image = My.Resources.Resources.FunctionHS
        Me.cmdArtikUebernehmen.Location = New System.Drawing.Point(610, 80)
        Me.cmdArtikUebernehmen.Name = "cmdArtikUebernehmen"
        Me.cmdArtikUebernehmen.Size = New System.Drawing.Size(20, 20)
        ButtonStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdArtikUebernehmen.Style = ButtonStyle15
        Me.cmdArtikUebernehmen.TabIndex = 95
        '
        'chkUnterschied
        '
        Me.chkUnterschied.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkUnterschied.Description = Nothing
        Me.chkUnterschied.Location = New System.Drawing.Point(155, 567)
        Me.chkUnterschied.Name = "chkUnterschied"
        Me.chkUnterschied.Size = New System.Drawing.Size(670, 20)
        CheckBoxStyle5.CheckStyle = CheckSignStyle5
        CheckBoxStyle5.LabelStyle = CheckBoxLabelStyle5
        Me.chkUnterschied.Style = CheckBoxStyle5
        Me.chkUnterschied.TabIndex = 96
        Me.chkUnterschied.Tag = "INDIREKT"
        Me.chkUnterschied.Text = "Unterschied bei diesem Feld bedeutet Änderung des Artikels, mehrere Unterschiedfel" &
    "der werden mit 'oder' verknüpft"
        '
        'cmdinaktivsetzen
        '
        Me.cmdinaktivsetzen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdinaktivsetzen.Description = Nothing
        Me.cmdinaktivsetzen.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdinaktivsetzen.Image = My.Resources.Resources.newspaper
        Me.cmdinaktivsetzen.Location = New System.Drawing.Point(41, 511)
        Me.cmdinaktivsetzen.Name = "cmdinaktivsetzen"
        Me.cmdinaktivsetzen.Size = New System.Drawing.Size(20, 20)
        ButtonStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdinaktivsetzen.Style = ButtonStyle16
        Me.cmdinaktivsetzen.TabIndex = 97
        '
        'lblVorgabe
        '
        Me.lblVorgabe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblVorgabe.BackColor = System.Drawing.Color.Transparent
        Me.lblVorgabe.ForeColor = System.Drawing.Color.Black
        Me.lblVorgabe.Location = New System.Drawing.Point(226, 483)
        Me.lblVorgabe.Name = "lblVorgabe"
        Me.lblVorgabe.Size = New System.Drawing.Size(606, 19)
        LabelStyle33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVorgabe.Style = LabelStyle33
        Me.lblVorgabe.TabIndex = 98
        Me.lblVorgabe.TabStop = False
        Me.lblVorgabe.Text = "Vorgabe:"
        '
        'cmdKleinGroß
        '
        Me.cmdKleinGroß.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdKleinGroß.Description = Nothing
        Me.cmdKleinGroß.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdKleinGroß.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdKleinGroß.Location = New System.Drawing.Point(750, 6)
        Me.cmdKleinGroß.Name = "cmdKleinGroß"
        Me.cmdKleinGroß.Size = New System.Drawing.Size(30, 23)
        ButtonStyle17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        ButtonStyle17.FillStyle = PureComponents.EntrySet.FillStyle.Solid
        ButtonStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ButtonStyle17.Theme = PureComponents.EntrySet.Controls.ButtonTheme.Xp
        Me.cmdKleinGroß.Style = ButtonStyle17
        Me.cmdKleinGroß.TabIndex = 99
        Me.cmdKleinGroß.Text = "!"
        '
        'ImageListKleinGroß
        '
        Me.ImageListKleinGroß.ImageStream = CType(resources.GetObject("ImageListKleinGroß.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListKleinGroß.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListKleinGroß.Images.SetKeyName(0, "2uparrow.png")
        Me.ImageListKleinGroß.Images.SetKeyName(1, "2downarrow.png")
        '
        'ComboLOKALDATEIFelderVar
        '
        Me.ComboLOKALDATEIFelderVar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboLOKALDATEIFelderVar.FormattingEnabled = True
        Me.ComboLOKALDATEIFelderVar.Items.AddRange(New Object() {"Var 1", "Var 2"})
        Me.ComboLOKALDATEIFelderVar.Location = New System.Drawing.Point(466, 54)
        Me.ComboLOKALDATEIFelderVar.Name = "ComboLOKALDATEIFelderVar"
        Me.ComboLOKALDATEIFelderVar.Size = New System.Drawing.Size(72, 21)
        Me.ComboLOKALDATEIFelderVar.TabIndex = 188
        '
        'ComboLOKALDATEIFelderCode
        '
        Me.ComboLOKALDATEIFelderCode.FormattingEnabled = True
        Me.ComboLOKALDATEIFelderCode.Location = New System.Drawing.Point(358, 54)
        Me.ComboLOKALDATEIFelderCode.Name = "ComboLOKALDATEIFelderCode"
        Me.ComboLOKALDATEIFelderCode.Size = New System.Drawing.Size(102, 21)
        Me.ComboLOKALDATEIFelderCode.TabIndex = 187
        '
        'ComboLokaldateiFelderTyp
        '
        Me.ComboLokaldateiFelderTyp.FormattingEnabled = True
        Me.ComboLokaldateiFelderTyp.Items.AddRange(New Object() {"csv", "dbf", "xls"})
        Me.ComboLokaldateiFelderTyp.Location = New System.Drawing.Point(8, 54)
        Me.ComboLokaldateiFelderTyp.Name = "ComboLokaldateiFelderTyp"
        Me.ComboLokaldateiFelderTyp.Size = New System.Drawing.Size(74, 21)
        Me.ComboLokaldateiFelderTyp.TabIndex = 186
        '
        'PanelDatei
        '
        Me.PanelDatei.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PanelDatei.Controls.Add(Me.ComboLOKALDATEIFelderCode)
        Me.PanelDatei.Controls.Add(Me.ComboLOKALDATEIFelderVar)
        Me.PanelDatei.Controls.Add(Me.txtLokaldateiFelder)
        Me.PanelDatei.Controls.Add(Me.cmdLokaldateiFelder)
        Me.PanelDatei.Controls.Add(Me.ComboLokaldateiFelderTyp)
        Me.PanelDatei.Controls.Add(Me.txtLOKALDATEIFelderTRENNER)
        Me.PanelDatei.Controls.Add(Me.cmdKleinGroß)
        Me.PanelDatei.Controls.Add(Me.cmdPreislisteVorschau)
        Me.PanelDatei.Controls.Add(Me.chkLokaldateiFelderHasHeader)
        Me.PanelDatei.Controls.Add(Me.lblLokaldateiFelder)
        Me.PanelDatei.Controls.Add(Me.lblLokaldateiFelderTyp)
        Me.PanelDatei.Controls.Add(Me.cmdArtikUebernehmen)
        Me.PanelDatei.Controls.Add(Me.lblLOKALDATEIFelderTRENNER)
        Me.PanelDatei.Controls.Add(Me.txtArtikUebernehmen)
        Me.PanelDatei.Controls.Add(Me.lblLOKALDATEIFelderCode)
        Me.PanelDatei.Controls.Add(Me.lblArtikUebernehmen)
        Me.PanelDatei.Controls.Add(Me.txtLOKALDATEIFelderQUOTE)
        Me.PanelDatei.Controls.Add(Me.lblLOKALDATEIFelderQUOTE)
        Me.PanelDatei.Controls.Add(Me.lblLOKALDATEIFelderVar)
        Me.PanelDatei.Controls.Add(Me.lblFeldbeschreibung)
        Me.PanelDatei.Controls.Add(Me.lblZieltabelle)
        Me.PanelDatei.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelDatei.Location = New System.Drawing.Point(0, 45)
        Me.PanelDatei.Name = "PanelDatei"
        Me.PanelDatei.Size = New System.Drawing.Size(867, 107)
        Me.PanelDatei.TabIndex = 189
        '
        'PanelGrid
        '
        Me.PanelGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelGrid.Controls.Add(Me.DGVFelder)
        Me.PanelGrid.Location = New System.Drawing.Point(0, 152)
        Me.PanelGrid.Name = "PanelGrid"
        Me.PanelGrid.Size = New System.Drawing.Size(864, 325)
        Me.PanelGrid.TabIndex = 191
        '
        'FrmEinstLiefFelder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(867, 687)
        Me.Controls.Add(Me.lblFeldname)
        Me.Controls.Add(Me.PanelGrid)
        Me.Controls.Add(Me.txtFeldzuweisung)
        Me.Controls.Add(Me.lblFunktionen)
        Me.Controls.Add(Me.chkUnterschied)
        Me.Controls.Add(Me.lblVorgabe)
        Me.Controls.Add(Me.PanelDatei)
        Me.Controls.Add(Me.cmdLL_FX)
        Me.Controls.Add(Me.cmdinaktivsetzen)
        Me.Controls.Add(Me.lblVorschau)
        Me.Controls.Add(Me.cmdMagicButton)
        Me.Controls.Add(Me.PanelOben)
        Me.Controls.Add(Me.chkGesperrt)
        Me.Controls.Add(Me.chkInaktiv)
        Me.Controls.Add(Me.chkFeldNoUpdate)
        Me.Controls.Add(Me.lblFeldlaenge)
        Me.Controls.Add(Me.lblID)
        Me.Controls.Add(Me.lblFeldtyp)
        Me.Controls.Add(Me.lblVorschau_Hinweis)
        Me.Name = "FrmEinstLiefFelder"
        Me.Text = "FrmEinstLiefFelder"
        CType(Me.lblHinweis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLOKALDATEIFelderVar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLOKALDATEIFelderQUOTE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLOKALDATEIFelderQUOTE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLOKALDATEIFelderCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLOKALDATEIFelderTRENNER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLokaldateiFelderTyp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLokaldateiFelder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdPreislisteVorschau, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLOKALDATEIFelderTRENNER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdLokaldateiFelder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLokaldateiFelder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFunktionen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblVorschau, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdLL_FX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVFelder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdFeldlisteAktualisieren, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblVorschau_Hinweis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelOben.ResumeLayout(False)
        CType(Me.lblFeldname, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFeldtyp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFeldbeschreibung, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblZieltabelle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFeldlaenge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdMagicButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblArtikUebernehmen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtArtikUebernehmen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdArtikUebernehmen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdinaktivsetzen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblVorgabe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdKleinGroß, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelDatei.ResumeLayout(False)
        Me.PanelGrid.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
