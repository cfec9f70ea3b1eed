<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEinstLiefMatching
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
        Me.components = New System.ComponentModel.Container()
        Dim LabelStyle1 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim CheckBoxStyle1 As PureComponents.EntrySet.Controls.CheckBoxStyle = New PureComponents.EntrySet.Controls.CheckBoxStyle()
        Dim CheckSignStyle1 As PureComponents.EntrySet.Controls.CheckSignStyle = New PureComponents.EntrySet.Controls.CheckSignStyle()
        Dim CheckBoxLabelStyle1 As PureComponents.EntrySet.Controls.CheckBoxLabelStyle = New PureComponents.EntrySet.Controls.CheckBoxLabelStyle()
        Dim CheckBoxStyle2 As PureComponents.EntrySet.Controls.CheckBoxStyle = New PureComponents.EntrySet.Controls.CheckBoxStyle()
        Dim CheckSignStyle2 As PureComponents.EntrySet.Controls.CheckSignStyle = New PureComponents.EntrySet.Controls.CheckSignStyle()
        Dim CheckBoxLabelStyle2 As PureComponents.EntrySet.Controls.CheckBoxLabelStyle = New PureComponents.EntrySet.Controls.CheckBoxLabelStyle()
        Dim GroupBoxStyle1 As PureComponents.EntrySet.Controls.GroupBoxStyle = New PureComponents.EntrySet.Controls.GroupBoxStyle()
        Dim GroupBoxHeaderStyle1 As PureComponents.EntrySet.Controls.GroupBoxHeaderStyle = New PureComponents.EntrySet.Controls.GroupBoxHeaderStyle()
        Dim CheckBoxStyle3 As PureComponents.EntrySet.Controls.CheckBoxStyle = New PureComponents.EntrySet.Controls.CheckBoxStyle()
        Dim CheckSignStyle3 As PureComponents.EntrySet.Controls.CheckSignStyle = New PureComponents.EntrySet.Controls.CheckSignStyle()
        Dim CheckBoxLabelStyle3 As PureComponents.EntrySet.Controls.CheckBoxLabelStyle = New PureComponents.EntrySet.Controls.CheckBoxLabelStyle()
        Dim CheckBoxStyle4 As PureComponents.EntrySet.Controls.CheckBoxStyle = New PureComponents.EntrySet.Controls.CheckBoxStyle()
        Dim CheckSignStyle4 As PureComponents.EntrySet.Controls.CheckSignStyle = New PureComponents.EntrySet.Controls.CheckSignStyle()
        Dim CheckBoxLabelStyle4 As PureComponents.EntrySet.Controls.CheckBoxLabelStyle = New PureComponents.EntrySet.Controls.CheckBoxLabelStyle()
        Dim GroupBoxStyle2 As PureComponents.EntrySet.Controls.GroupBoxStyle = New PureComponents.EntrySet.Controls.GroupBoxStyle()
        Dim GroupBoxHeaderStyle2 As PureComponents.EntrySet.Controls.GroupBoxHeaderStyle = New PureComponents.EntrySet.Controls.GroupBoxHeaderStyle()
        Dim CheckBoxStyle5 As PureComponents.EntrySet.Controls.CheckBoxStyle = New PureComponents.EntrySet.Controls.CheckBoxStyle()
        Dim CheckSignStyle5 As PureComponents.EntrySet.Controls.CheckSignStyle = New PureComponents.EntrySet.Controls.CheckSignStyle()
        Dim CheckBoxLabelStyle5 As PureComponents.EntrySet.Controls.CheckBoxLabelStyle = New PureComponents.EntrySet.Controls.CheckBoxLabelStyle()
        Dim CheckBoxStyle6 As PureComponents.EntrySet.Controls.CheckBoxStyle = New PureComponents.EntrySet.Controls.CheckBoxStyle()
        Dim CheckSignStyle6 As PureComponents.EntrySet.Controls.CheckSignStyle = New PureComponents.EntrySet.Controls.CheckSignStyle()
        Dim CheckBoxLabelStyle6 As PureComponents.EntrySet.Controls.CheckBoxLabelStyle = New PureComponents.EntrySet.Controls.CheckBoxLabelStyle()
        Dim CheckBoxStyle7 As PureComponents.EntrySet.Controls.CheckBoxStyle = New PureComponents.EntrySet.Controls.CheckBoxStyle()
        Dim CheckSignStyle7 As PureComponents.EntrySet.Controls.CheckSignStyle = New PureComponents.EntrySet.Controls.CheckSignStyle()
        Dim CheckBoxLabelStyle7 As PureComponents.EntrySet.Controls.CheckBoxLabelStyle = New PureComponents.EntrySet.Controls.CheckBoxLabelStyle()
        Dim CheckBoxStyle8 As PureComponents.EntrySet.Controls.CheckBoxStyle = New PureComponents.EntrySet.Controls.CheckBoxStyle()
        Dim CheckSignStyle8 As PureComponents.EntrySet.Controls.CheckSignStyle = New PureComponents.EntrySet.Controls.CheckSignStyle()
        Dim CheckBoxLabelStyle8 As PureComponents.EntrySet.Controls.CheckBoxLabelStyle = New PureComponents.EntrySet.Controls.CheckBoxLabelStyle()
        Dim CheckBoxStyle9 As PureComponents.EntrySet.Controls.CheckBoxStyle = New PureComponents.EntrySet.Controls.CheckBoxStyle()
        Dim CheckSignStyle9 As PureComponents.EntrySet.Controls.CheckSignStyle = New PureComponents.EntrySet.Controls.CheckSignStyle()
        Dim CheckBoxLabelStyle9 As PureComponents.EntrySet.Controls.CheckBoxLabelStyle = New PureComponents.EntrySet.Controls.CheckBoxLabelStyle()
        Dim Mark11 As PureComponents.EntrySet.Mark = New PureComponents.EntrySet.Mark()
        Dim MarkStyle11 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim Mark12 As PureComponents.EntrySet.Mark = New PureComponents.EntrySet.Mark()
        Dim MarkStyle12 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim ScreenTip4 As PureComponents.EntrySet.Controls.ScreenTip = New PureComponents.EntrySet.Controls.ScreenTip()
        Dim StickyLabel4 As PureComponents.EntrySet.Controls.StickyLabel = New PureComponents.EntrySet.Controls.StickyLabel()
        Dim ComboBoxStyle4 As PureComponents.EntrySet.Controls.ComboBoxStyle = New PureComponents.EntrySet.Controls.ComboBoxStyle()
        Dim ComboBoxStyleList4 As PureComponents.EntrySet.Controls.ComboBoxStyleList = New PureComponents.EntrySet.Controls.ComboBoxStyleList()
        Dim ComboBoxStyleListItem4 As PureComponents.EntrySet.Controls.ComboBoxStyleListItem = New PureComponents.EntrySet.Controls.ComboBoxStyleListItem()
        Dim ControlProgressStyle4 As PureComponents.EntrySet.Controls.ControlProgressStyle = New PureComponents.EntrySet.Controls.ControlProgressStyle()
        Dim Mark9 As PureComponents.EntrySet.Mark = New PureComponents.EntrySet.Mark()
        Dim MarkStyle9 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim Mark10 As PureComponents.EntrySet.Mark = New PureComponents.EntrySet.Mark()
        Dim MarkStyle10 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim ScreenTip3 As PureComponents.EntrySet.Controls.ScreenTip = New PureComponents.EntrySet.Controls.ScreenTip()
        Dim StickyLabel3 As PureComponents.EntrySet.Controls.StickyLabel = New PureComponents.EntrySet.Controls.StickyLabel()
        Dim ComboBoxStyle3 As PureComponents.EntrySet.Controls.ComboBoxStyle = New PureComponents.EntrySet.Controls.ComboBoxStyle()
        Dim ComboBoxStyleList3 As PureComponents.EntrySet.Controls.ComboBoxStyleList = New PureComponents.EntrySet.Controls.ComboBoxStyleList()
        Dim ComboBoxStyleListItem3 As PureComponents.EntrySet.Controls.ComboBoxStyleListItem = New PureComponents.EntrySet.Controls.ComboBoxStyleListItem()
        Dim ControlProgressStyle3 As PureComponents.EntrySet.Controls.ControlProgressStyle = New PureComponents.EntrySet.Controls.ControlProgressStyle()
        Dim Mark7 As PureComponents.EntrySet.Mark = New PureComponents.EntrySet.Mark()
        Dim MarkStyle7 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim Mark8 As PureComponents.EntrySet.Mark = New PureComponents.EntrySet.Mark()
        Dim MarkStyle8 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim ScreenTip2 As PureComponents.EntrySet.Controls.ScreenTip = New PureComponents.EntrySet.Controls.ScreenTip()
        Dim StickyLabel2 As PureComponents.EntrySet.Controls.StickyLabel = New PureComponents.EntrySet.Controls.StickyLabel()
        Dim ComboBoxStyle2 As PureComponents.EntrySet.Controls.ComboBoxStyle = New PureComponents.EntrySet.Controls.ComboBoxStyle()
        Dim ComboBoxStyleList2 As PureComponents.EntrySet.Controls.ComboBoxStyleList = New PureComponents.EntrySet.Controls.ComboBoxStyleList()
        Dim ComboBoxStyleListItem2 As PureComponents.EntrySet.Controls.ComboBoxStyleListItem = New PureComponents.EntrySet.Controls.ComboBoxStyleListItem()
        Dim ControlProgressStyle2 As PureComponents.EntrySet.Controls.ControlProgressStyle = New PureComponents.EntrySet.Controls.ControlProgressStyle()
        Dim ButtonStyle1 As PureComponents.EntrySet.Controls.ButtonStyle = New PureComponents.EntrySet.Controls.ButtonStyle()
        Dim Mark5 As PureComponents.EntrySet.Mark = New PureComponents.EntrySet.Mark()
        Dim MarkStyle5 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim Mark6 As PureComponents.EntrySet.Mark = New PureComponents.EntrySet.Mark()
        Dim MarkStyle6 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim ScreenTip1 As PureComponents.EntrySet.Controls.ScreenTip = New PureComponents.EntrySet.Controls.ScreenTip()
        Dim StickyLabel1 As PureComponents.EntrySet.Controls.StickyLabel = New PureComponents.EntrySet.Controls.StickyLabel()
        Dim ComboBoxStyle1 As PureComponents.EntrySet.Controls.ComboBoxStyle = New PureComponents.EntrySet.Controls.ComboBoxStyle()
        Dim ComboBoxStyleList1 As PureComponents.EntrySet.Controls.ComboBoxStyleList = New PureComponents.EntrySet.Controls.ComboBoxStyleList()
        Dim ComboBoxStyleListItem1 As PureComponents.EntrySet.Controls.ComboBoxStyleListItem = New PureComponents.EntrySet.Controls.ComboBoxStyleListItem()
        Dim ControlProgressStyle1 As PureComponents.EntrySet.Controls.ControlProgressStyle = New PureComponents.EntrySet.Controls.ControlProgressStyle()
        Dim CheckBoxStyle10 As PureComponents.EntrySet.Controls.CheckBoxStyle = New PureComponents.EntrySet.Controls.CheckBoxStyle()
        Dim CheckSignStyle10 As PureComponents.EntrySet.Controls.CheckSignStyle = New PureComponents.EntrySet.Controls.CheckSignStyle()
        Dim CheckBoxLabelStyle10 As PureComponents.EntrySet.Controls.CheckBoxLabelStyle = New PureComponents.EntrySet.Controls.CheckBoxLabelStyle()
        Dim Mark3 As PureComponents.EntrySet.Mark = New PureComponents.EntrySet.Mark()
        Dim MarkStyle3 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim Mark4 As PureComponents.EntrySet.Mark = New PureComponents.EntrySet.Mark()
        Dim MarkStyle4 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim ScreenTip As PureComponents.EntrySet.Controls.ScreenTip = New PureComponents.EntrySet.Controls.ScreenTip()
        Dim StickyLabel As PureComponents.EntrySet.Controls.StickyLabel = New PureComponents.EntrySet.Controls.StickyLabel()
        Dim ComboBoxStyle As PureComponents.EntrySet.Controls.ComboBoxStyle = New PureComponents.EntrySet.Controls.ComboBoxStyle()
        Dim ComboBoxStyleList As PureComponents.EntrySet.Controls.ComboBoxStyleList = New PureComponents.EntrySet.Controls.ComboBoxStyleList()
        Dim ComboBoxStyleListItem As PureComponents.EntrySet.Controls.ComboBoxStyleListItem = New PureComponents.EntrySet.Controls.ComboBoxStyleListItem()
        Dim ControlProgressStyle As PureComponents.EntrySet.Controls.ControlProgressStyle = New PureComponents.EntrySet.Controls.ControlProgressStyle()
        Me.lblHinweis = New PureComponents.EntrySet.Controls.Label()
        Me.chkMatchingOhneMaster = New PureComponents.EntrySet.Controls.CheckBox()
        Me.chkMatchingNeuMatch = New PureComponents.EntrySet.Controls.CheckBox()
        Me.lblMatchingHinweis = New System.Windows.Forms.Label()
        Me.grpBoxMatchingPreisgleichheit = New PureComponents.EntrySet.Controls.GroupBox()
        Me.txtMatchingPreisgleichheit = New System.Windows.Forms.TextBox()
        Me.RadMatchingPreisgleichUnveraendert = New PureComponents.EntrySet.Controls.RadioButton()
        Me.RadMatchingPreisgleichAktuell = New PureComponents.EntrySet.Controls.RadioButton()
        Me.grpBoxMatchingStandardlieferant = New PureComponents.EntrySet.Controls.GroupBox()
        Me.RadMatchingUnveraendert = New PureComponents.EntrySet.Controls.RadioButton()
        Me.txtMatchingKalkulation = New System.Windows.Forms.TextBox()
        Me.RadMatchingTeuerster = New PureComponents.EntrySet.Controls.RadioButton()
        Me.RadMatchingGuenstigster = New PureComponents.EntrySet.Controls.RadioButton()
        Me.RadMatchingAktuellerLieferant = New PureComponents.EntrySet.Controls.RadioButton()
        Me.RadMatchingMaster = New PureComponents.EntrySet.Controls.RadioButton()
        Me.lblMatchingMasterGleich4 = New System.Windows.Forms.Label()
        Me.lblMatchingMasterFeld4 = New System.Windows.Forms.Label()
        Me.ComboMatchingMasterFeld4 = New PureComponents.EntrySet.Controls.ComboBox()
        Me.lblMatchingMasterGleich3 = New System.Windows.Forms.Label()
        Me.lblMatchingMasterFeld3 = New System.Windows.Forms.Label()
        Me.ComboMatchingMasterFeld3 = New PureComponents.EntrySet.Controls.ComboBox()
        Me.lblMatchingMasterGleich2 = New System.Windows.Forms.Label()
        Me.lblMatchingMasterFeld2 = New System.Windows.Forms.Label()
        Me.ComboMatchingMasterFeld2 = New PureComponents.EntrySet.Controls.ComboBox()
        Me.cmdMatchingRefresh = New PureComponents.EntrySet.Controls.Button()
        Me.lblMatchingMasterGleich1 = New System.Windows.Forms.Label()
        Me.lblMatchingMasterFeld1 = New System.Windows.Forms.Label()
        Me.lblMatchingBPProgrammversion = New System.Windows.Forms.Label()
        Me.lblMatchingMaster = New System.Windows.Forms.Label()
        Me.lblMatchingSuchreihenfolge = New System.Windows.Forms.Label()
        Me.ComboMatchingMasterFeld1 = New PureComponents.EntrySet.Controls.ComboBox()
        Me.chkMatchingAktiv = New PureComponents.EntrySet.Controls.CheckBox()
        Me.ComboMatchingMaster = New PureComponents.EntrySet.Controls.ComboBox()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.lblHinweis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpBoxMatchingPreisgleichheit.SuspendLayout()
        CType(Me.RadMatchingPreisgleichUnveraendert, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadMatchingPreisgleichAktuell, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpBoxMatchingStandardlieferant.SuspendLayout()
        CType(Me.RadMatchingUnveraendert, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadMatchingTeuerster, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadMatchingGuenstigster, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadMatchingAktuellerLieferant, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadMatchingMaster, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboMatchingMasterFeld4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboMatchingMasterFeld3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboMatchingMasterFeld2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdMatchingRefresh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboMatchingMasterFeld1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboMatchingMaster, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.lblHinweis.Size = New System.Drawing.Size(907, 44)
        LabelStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        LabelStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHinweis.Style = LabelStyle1
        Me.lblHinweis.TabIndex = 5
        Me.lblHinweis.TabStop = False
        Me.lblHinweis.Text = "Einstellungen für das Matching von Lieferantendaten"
        '
        'chkMatchingOhneMaster
        '
        Me.chkMatchingOhneMaster.Description = Nothing
        Me.chkMatchingOhneMaster.Location = New System.Drawing.Point(314, 91)
        Me.chkMatchingOhneMaster.Name = "chkMatchingOhneMaster"
        Me.chkMatchingOhneMaster.Size = New System.Drawing.Size(193, 18)
        CheckBoxStyle1.CheckStyle = CheckSignStyle1
        CheckBoxStyle1.LabelStyle = CheckBoxLabelStyle1
        Me.chkMatchingOhneMaster.Style = CheckBoxStyle1
        Me.chkMatchingOhneMaster.TabIndex = 59
        Me.chkMatchingOhneMaster.Text = "Matching auf alle Artikel beziehen"
        Me.ToolTip.SetToolTip(Me.chkMatchingOhneMaster, "Matching kann man auf nur einen ""Masterlieferant"" prüfen lassen oder wenn dieser H" & _
        "aken gesetzt ist wird über alle im büro+ hinterlegten Artikel versucht das Match" & _
        "ing zu realisieren.")
        '
        'chkMatchingNeuMatch
        '
        Me.chkMatchingNeuMatch.Description = Nothing
        Me.chkMatchingNeuMatch.Location = New System.Drawing.Point(159, 66)
        Me.chkMatchingNeuMatch.Name = "chkMatchingNeuMatch"
        Me.chkMatchingNeuMatch.Size = New System.Drawing.Size(348, 18)
        CheckBoxStyle2.CheckStyle = CheckSignStyle2
        CheckBoxStyle2.LabelStyle = CheckBoxLabelStyle2
        Me.chkMatchingNeuMatch.Style = CheckBoxStyle2
        Me.chkMatchingNeuMatch.TabIndex = 58
        Me.chkMatchingNeuMatch.Text = "Matching auch für vorhandene Einzelartikel neu versuchen"
        Me.ToolTip.SetToolTip(Me.chkMatchingNeuMatch, "Ist ein Artikel zunächst ein ""Einzelartikel"" kann in einem späteren Synchronisatio" & _
        "nslauf immer wieder geprüft werden, ob geänderte Datensätze nicht doch gematcht " & _
        "werden können.")
        '
        'lblMatchingHinweis
        '
        Me.lblMatchingHinweis.BackColor = System.Drawing.Color.Yellow
        Me.lblMatchingHinweis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMatchingHinweis.Location = New System.Drawing.Point(556, 76)
        Me.lblMatchingHinweis.Name = "lblMatchingHinweis"
        Me.lblMatchingHinweis.Size = New System.Drawing.Size(247, 136)
        Me.lblMatchingHinweis.TabIndex = 57
        Me.lblMatchingHinweis.Text = "Achtung - bei dem ausgewählten Selektionsfeld ist bislang KEIN Index angelegt - da" & _
    "s ist aber Voraussetzung!"
        Me.lblMatchingHinweis.Visible = False
        '
        'grpBoxMatchingPreisgleichheit
        '
        Me.grpBoxMatchingPreisgleichheit.Controls.Add(Me.txtMatchingPreisgleichheit)
        Me.grpBoxMatchingPreisgleichheit.Controls.Add(Me.RadMatchingPreisgleichUnveraendert)
        Me.grpBoxMatchingPreisgleichheit.Controls.Add(Me.RadMatchingPreisgleichAktuell)
        Me.grpBoxMatchingPreisgleichheit.Location = New System.Drawing.Point(272, 247)
        Me.grpBoxMatchingPreisgleichheit.Name = "grpBoxMatchingPreisgleichheit"
        Me.grpBoxMatchingPreisgleichheit.Size = New System.Drawing.Size(250, 122)
        GroupBoxStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        GroupBoxStyle1.HeaderStyle = GroupBoxHeaderStyle1
        Me.grpBoxMatchingPreisgleichheit.Style = GroupBoxStyle1
        Me.grpBoxMatchingPreisgleichheit.TabIndex = 56
        Me.grpBoxMatchingPreisgleichheit.Text = "bei gleichem EK ist Standard:"
        Me.grpBoxMatchingPreisgleichheit.Visible = False
        '
        'txtMatchingPreisgleichheit
        '
        Me.txtMatchingPreisgleichheit.BackColor = System.Drawing.Color.Red
        Me.txtMatchingPreisgleichheit.Location = New System.Drawing.Point(169, 51)
        Me.txtMatchingPreisgleichheit.Name = "txtMatchingPreisgleichheit"
        Me.txtMatchingPreisgleichheit.Size = New System.Drawing.Size(48, 20)
        Me.txtMatchingPreisgleichheit.TabIndex = 6
        '
        'RadMatchingPreisgleichUnveraendert
        '
        Me.RadMatchingPreisgleichUnveraendert.Description = Nothing
        Me.RadMatchingPreisgleichUnveraendert.Location = New System.Drawing.Point(14, 51)
        Me.RadMatchingPreisgleichUnveraendert.Name = "RadMatchingPreisgleichUnveraendert"
        Me.RadMatchingPreisgleichUnveraendert.Size = New System.Drawing.Size(119, 18)
        CheckBoxStyle3.CheckStyle = CheckSignStyle3
        CheckBoxStyle3.LabelStyle = CheckBoxLabelStyle3
        Me.RadMatchingPreisgleichUnveraendert.Style = CheckBoxStyle3
        Me.RadMatchingPreisgleichUnveraendert.TabIndex = 2
        Me.RadMatchingPreisgleichUnveraendert.Text = "unverändert lassen"
        '
        'RadMatchingPreisgleichAktuell
        '
        Me.RadMatchingPreisgleichAktuell.Description = Nothing
        Me.RadMatchingPreisgleichAktuell.Location = New System.Drawing.Point(14, 27)
        Me.RadMatchingPreisgleichAktuell.Name = "RadMatchingPreisgleichAktuell"
        Me.RadMatchingPreisgleichAktuell.Size = New System.Drawing.Size(233, 18)
        CheckBoxStyle4.CheckStyle = CheckSignStyle4
        CheckBoxStyle4.LabelStyle = CheckBoxLabelStyle4
        Me.RadMatchingPreisgleichAktuell.Style = CheckBoxStyle4
        Me.RadMatchingPreisgleichAktuell.TabIndex = 1
        Me.RadMatchingPreisgleichAktuell.Text = "aktueller Lieferant"
        '
        'grpBoxMatchingStandardlieferant
        '
        Me.grpBoxMatchingStandardlieferant.Controls.Add(Me.RadMatchingUnveraendert)
        Me.grpBoxMatchingStandardlieferant.Controls.Add(Me.txtMatchingKalkulation)
        Me.grpBoxMatchingStandardlieferant.Controls.Add(Me.RadMatchingTeuerster)
        Me.grpBoxMatchingStandardlieferant.Controls.Add(Me.RadMatchingGuenstigster)
        Me.grpBoxMatchingStandardlieferant.Controls.Add(Me.RadMatchingAktuellerLieferant)
        Me.grpBoxMatchingStandardlieferant.Controls.Add(Me.RadMatchingMaster)
        Me.grpBoxMatchingStandardlieferant.Location = New System.Drawing.Point(13, 247)
        Me.grpBoxMatchingStandardlieferant.Name = "grpBoxMatchingStandardlieferant"
        Me.grpBoxMatchingStandardlieferant.Size = New System.Drawing.Size(251, 142)
        GroupBoxStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        GroupBoxStyle2.HeaderStyle = GroupBoxHeaderStyle2
        Me.grpBoxMatchingStandardlieferant.Style = GroupBoxStyle2
        Me.grpBoxMatchingStandardlieferant.TabIndex = 55
        Me.grpBoxMatchingStandardlieferant.Text = "Standardlieferant (für Kalkulation)"
        '
        'RadMatchingUnveraendert
        '
        Me.RadMatchingUnveraendert.Description = Nothing
        Me.RadMatchingUnveraendert.Location = New System.Drawing.Point(13, 113)
        Me.RadMatchingUnveraendert.Name = "RadMatchingUnveraendert"
        Me.RadMatchingUnveraendert.Size = New System.Drawing.Size(233, 15)
        CheckBoxStyle5.CheckStyle = CheckSignStyle5
        CheckBoxStyle5.LabelStyle = CheckBoxLabelStyle5
        Me.RadMatchingUnveraendert.Style = CheckBoxStyle5
        Me.RadMatchingUnveraendert.TabIndex = 7
        Me.RadMatchingUnveraendert.Text = "nicht kalkulieren / unverändert lassen"
        '
        'txtMatchingKalkulation
        '
        Me.txtMatchingKalkulation.BackColor = System.Drawing.Color.Red
        Me.txtMatchingKalkulation.Location = New System.Drawing.Point(156, 87)
        Me.txtMatchingKalkulation.Name = "txtMatchingKalkulation"
        Me.txtMatchingKalkulation.Size = New System.Drawing.Size(48, 20)
        Me.txtMatchingKalkulation.TabIndex = 5
        '
        'RadMatchingTeuerster
        '
        Me.RadMatchingTeuerster.Description = Nothing
        Me.RadMatchingTeuerster.Location = New System.Drawing.Point(11, 92)
        Me.RadMatchingTeuerster.Name = "RadMatchingTeuerster"
        Me.RadMatchingTeuerster.Size = New System.Drawing.Size(136, 15)
        CheckBoxStyle6.CheckStyle = CheckSignStyle6
        CheckBoxStyle6.LabelStyle = CheckBoxLabelStyle6
        Me.RadMatchingTeuerster.Style = CheckBoxStyle6
        Me.RadMatchingTeuerster.TabIndex = 4
        Me.RadMatchingTeuerster.Text = "teuerster Lieferant"
        '
        'RadMatchingGuenstigster
        '
        Me.RadMatchingGuenstigster.Description = Nothing
        Me.RadMatchingGuenstigster.Location = New System.Drawing.Point(11, 69)
        Me.RadMatchingGuenstigster.Name = "RadMatchingGuenstigster"
        Me.RadMatchingGuenstigster.Size = New System.Drawing.Size(136, 15)
        CheckBoxStyle7.CheckStyle = CheckSignStyle7
        CheckBoxStyle7.LabelStyle = CheckBoxLabelStyle7
        Me.RadMatchingGuenstigster.Style = CheckBoxStyle7
        Me.RadMatchingGuenstigster.TabIndex = 3
        Me.RadMatchingGuenstigster.Text = "günstigster Lieferant"
        '
        'RadMatchingAktuellerLieferant
        '
        Me.RadMatchingAktuellerLieferant.Description = Nothing
        Me.RadMatchingAktuellerLieferant.Location = New System.Drawing.Point(11, 48)
        Me.RadMatchingAktuellerLieferant.Name = "RadMatchingAktuellerLieferant"
        Me.RadMatchingAktuellerLieferant.Size = New System.Drawing.Size(203, 15)
        CheckBoxStyle8.CheckStyle = CheckSignStyle8
        CheckBoxStyle8.LabelStyle = CheckBoxLabelStyle8
        Me.RadMatchingAktuellerLieferant.Style = CheckBoxStyle8
        Me.RadMatchingAktuellerLieferant.TabIndex = 2
        Me.RadMatchingAktuellerLieferant.Text = "aktueller Lieferant"
        '
        'RadMatchingMaster
        '
        Me.RadMatchingMaster.Description = Nothing
        Me.RadMatchingMaster.Location = New System.Drawing.Point(11, 27)
        Me.RadMatchingMaster.Name = "RadMatchingMaster"
        Me.RadMatchingMaster.Size = New System.Drawing.Size(136, 15)
        CheckBoxStyle9.CheckStyle = CheckSignStyle9
        CheckBoxStyle9.LabelStyle = CheckBoxLabelStyle9
        Me.RadMatchingMaster.Style = CheckBoxStyle9
        Me.RadMatchingMaster.TabIndex = 1
        Me.RadMatchingMaster.Text = "Masterlieferant"
        '
        'lblMatchingMasterGleich4
        '
        Me.lblMatchingMasterGleich4.AutoSize = True
        Me.lblMatchingMasterGleich4.Location = New System.Drawing.Point(246, 221)
        Me.lblMatchingMasterGleich4.Name = "lblMatchingMasterGleich4"
        Me.lblMatchingMasterGleich4.Size = New System.Drawing.Size(13, 13)
        Me.lblMatchingMasterGleich4.TabIndex = 54
        Me.lblMatchingMasterGleich4.Text = "="
        '
        'lblMatchingMasterFeld4
        '
        Me.lblMatchingMasterFeld4.AutoSize = True
        Me.lblMatchingMasterFeld4.Location = New System.Drawing.Point(112, 221)
        Me.lblMatchingMasterFeld4.Name = "lblMatchingMasterFeld4"
        Me.lblMatchingMasterFeld4.Size = New System.Drawing.Size(16, 13)
        Me.lblMatchingMasterFeld4.TabIndex = 53
        Me.lblMatchingMasterFeld4.Text = "4."
        '
        'ComboMatchingMasterFeld4
        '
        Me.ComboMatchingMasterFeld4.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.ComboMatchingMasterFeld4.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.ComboMatchingMasterFeld4.Description = Nothing
        Mark11.Style = MarkStyle11
        Me.ComboMatchingMasterFeld4.LeftMark = Mark11
        Me.ComboMatchingMasterFeld4.Location = New System.Drawing.Point(134, 217)
        Me.ComboMatchingMasterFeld4.Name = "ComboMatchingMasterFeld4"
        Mark12.Style = MarkStyle12
        Me.ComboMatchingMasterFeld4.RightMark = Mark12
        ScreenTip4.BackColor = System.Drawing.Color.WhiteSmoke
        ScreenTip4.BorderColor = System.Drawing.Color.DarkGray
        ScreenTip4.FadeColor = System.Drawing.Color.White
        ScreenTip4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        ScreenTip4.ForeColor = System.Drawing.Color.Black
        Me.ComboMatchingMasterFeld4.ScreenTip = ScreenTip4
        Me.ComboMatchingMasterFeld4.Size = New System.Drawing.Size(102, 20)
        Me.ComboMatchingMasterFeld4.StickyLabel = StickyLabel4
        ComboBoxStyleList4.ItemStyle = ComboBoxStyleListItem4
        ComboBoxStyle4.ListStyle = ComboBoxStyleList4
        ControlProgressStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(187, Byte), Integer))
        ControlProgressStyle4.FadeColor = System.Drawing.Color.White
        ComboBoxStyle4.ProgressStyle = ControlProgressStyle4
        Me.ComboMatchingMasterFeld4.Style = ComboBoxStyle4
        Me.ComboMatchingMasterFeld4.TabIndex = 52
        '
        'lblMatchingMasterGleich3
        '
        Me.lblMatchingMasterGleich3.AutoSize = True
        Me.lblMatchingMasterGleich3.Location = New System.Drawing.Point(246, 195)
        Me.lblMatchingMasterGleich3.Name = "lblMatchingMasterGleich3"
        Me.lblMatchingMasterGleich3.Size = New System.Drawing.Size(13, 13)
        Me.lblMatchingMasterGleich3.TabIndex = 51
        Me.lblMatchingMasterGleich3.Text = "="
        '
        'lblMatchingMasterFeld3
        '
        Me.lblMatchingMasterFeld3.AutoSize = True
        Me.lblMatchingMasterFeld3.Location = New System.Drawing.Point(112, 195)
        Me.lblMatchingMasterFeld3.Name = "lblMatchingMasterFeld3"
        Me.lblMatchingMasterFeld3.Size = New System.Drawing.Size(16, 13)
        Me.lblMatchingMasterFeld3.TabIndex = 50
        Me.lblMatchingMasterFeld3.Text = "3."
        '
        'ComboMatchingMasterFeld3
        '
        Me.ComboMatchingMasterFeld3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.ComboMatchingMasterFeld3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.ComboMatchingMasterFeld3.Description = Nothing
        Mark9.Style = MarkStyle9
        Me.ComboMatchingMasterFeld3.LeftMark = Mark9
        Me.ComboMatchingMasterFeld3.Location = New System.Drawing.Point(134, 191)
        Me.ComboMatchingMasterFeld3.Name = "ComboMatchingMasterFeld3"
        Mark10.Style = MarkStyle10
        Me.ComboMatchingMasterFeld3.RightMark = Mark10
        ScreenTip3.BackColor = System.Drawing.Color.WhiteSmoke
        ScreenTip3.BorderColor = System.Drawing.Color.DarkGray
        ScreenTip3.FadeColor = System.Drawing.Color.White
        ScreenTip3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        ScreenTip3.ForeColor = System.Drawing.Color.Black
        Me.ComboMatchingMasterFeld3.ScreenTip = ScreenTip3
        Me.ComboMatchingMasterFeld3.Size = New System.Drawing.Size(102, 20)
        Me.ComboMatchingMasterFeld3.StickyLabel = StickyLabel3
        ComboBoxStyleList3.ItemStyle = ComboBoxStyleListItem3
        ComboBoxStyle3.ListStyle = ComboBoxStyleList3
        ControlProgressStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(187, Byte), Integer))
        ControlProgressStyle3.FadeColor = System.Drawing.Color.White
        ComboBoxStyle3.ProgressStyle = ControlProgressStyle3
        Me.ComboMatchingMasterFeld3.Style = ComboBoxStyle3
        Me.ComboMatchingMasterFeld3.TabIndex = 49
        '
        'lblMatchingMasterGleich2
        '
        Me.lblMatchingMasterGleich2.AutoSize = True
        Me.lblMatchingMasterGleich2.Location = New System.Drawing.Point(246, 169)
        Me.lblMatchingMasterGleich2.Name = "lblMatchingMasterGleich2"
        Me.lblMatchingMasterGleich2.Size = New System.Drawing.Size(13, 13)
        Me.lblMatchingMasterGleich2.TabIndex = 48
        Me.lblMatchingMasterGleich2.Text = "="
        '
        'lblMatchingMasterFeld2
        '
        Me.lblMatchingMasterFeld2.AutoSize = True
        Me.lblMatchingMasterFeld2.Location = New System.Drawing.Point(112, 169)
        Me.lblMatchingMasterFeld2.Name = "lblMatchingMasterFeld2"
        Me.lblMatchingMasterFeld2.Size = New System.Drawing.Size(16, 13)
        Me.lblMatchingMasterFeld2.TabIndex = 47
        Me.lblMatchingMasterFeld2.Text = "2."
        '
        'ComboMatchingMasterFeld2
        '
        Me.ComboMatchingMasterFeld2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.ComboMatchingMasterFeld2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.ComboMatchingMasterFeld2.Description = Nothing
        Mark7.Style = MarkStyle7
        Me.ComboMatchingMasterFeld2.LeftMark = Mark7
        Me.ComboMatchingMasterFeld2.Location = New System.Drawing.Point(134, 165)
        Me.ComboMatchingMasterFeld2.Name = "ComboMatchingMasterFeld2"
        Mark8.Style = MarkStyle8
        Me.ComboMatchingMasterFeld2.RightMark = Mark8
        ScreenTip2.BackColor = System.Drawing.Color.WhiteSmoke
        ScreenTip2.BorderColor = System.Drawing.Color.DarkGray
        ScreenTip2.FadeColor = System.Drawing.Color.White
        ScreenTip2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        ScreenTip2.ForeColor = System.Drawing.Color.Black
        Me.ComboMatchingMasterFeld2.ScreenTip = ScreenTip2
        Me.ComboMatchingMasterFeld2.Size = New System.Drawing.Size(102, 20)
        Me.ComboMatchingMasterFeld2.StickyLabel = StickyLabel2
        ComboBoxStyleList2.ItemStyle = ComboBoxStyleListItem2
        ComboBoxStyle2.ListStyle = ComboBoxStyleList2
        ControlProgressStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(187, Byte), Integer))
        ControlProgressStyle2.FadeColor = System.Drawing.Color.White
        ComboBoxStyle2.ProgressStyle = ControlProgressStyle2
        Me.ComboMatchingMasterFeld2.Style = ComboBoxStyle2
        Me.ComboMatchingMasterFeld2.TabIndex = 46
        '
        'cmdMatchingRefresh
        '
        Me.cmdMatchingRefresh.Description = Nothing
        Me.cmdMatchingRefresh.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdMatchingRefresh.Image = My.Resources.Resources.arrow_refresh
        Me.cmdMatchingRefresh.Location = New System.Drawing.Point(12, 135)
        Me.cmdMatchingRefresh.Name = "cmdMatchingRefresh"
        Me.cmdMatchingRefresh.Size = New System.Drawing.Size(23, 24)
        ButtonStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMatchingRefresh.Style = ButtonStyle1
        Me.cmdMatchingRefresh.TabIndex = 45
        '
        'lblMatchingMasterGleich1
        '
        Me.lblMatchingMasterGleich1.AutoSize = True
        Me.lblMatchingMasterGleich1.Location = New System.Drawing.Point(247, 142)
        Me.lblMatchingMasterGleich1.Name = "lblMatchingMasterGleich1"
        Me.lblMatchingMasterGleich1.Size = New System.Drawing.Size(13, 13)
        Me.lblMatchingMasterGleich1.TabIndex = 44
        Me.lblMatchingMasterGleich1.Text = "="
        '
        'lblMatchingMasterFeld1
        '
        Me.lblMatchingMasterFeld1.AutoSize = True
        Me.lblMatchingMasterFeld1.Location = New System.Drawing.Point(112, 143)
        Me.lblMatchingMasterFeld1.Name = "lblMatchingMasterFeld1"
        Me.lblMatchingMasterFeld1.Size = New System.Drawing.Size(16, 13)
        Me.lblMatchingMasterFeld1.TabIndex = 43
        Me.lblMatchingMasterFeld1.Text = "1."
        '
        'lblMatchingBPProgrammversion
        '
        Me.lblMatchingBPProgrammversion.AutoSize = True
        Me.lblMatchingBPProgrammversion.Location = New System.Drawing.Point(142, 121)
        Me.lblMatchingBPProgrammversion.Name = "lblMatchingBPProgrammversion"
        Me.lblMatchingBPProgrammversion.Size = New System.Drawing.Size(34, 13)
        Me.lblMatchingBPProgrammversion.TabIndex = 42
        Me.lblMatchingBPProgrammversion.Text = "büro+"
        '
        'lblMatchingMaster
        '
        Me.lblMatchingMaster.AutoSize = True
        Me.lblMatchingMaster.Location = New System.Drawing.Point(52, 93)
        Me.lblMatchingMaster.Name = "lblMatchingMaster"
        Me.lblMatchingMaster.Size = New System.Drawing.Size(76, 13)
        Me.lblMatchingMaster.TabIndex = 41
        Me.lblMatchingMaster.Text = "Masterlieferant"
        '
        'lblMatchingSuchreihenfolge
        '
        Me.lblMatchingSuchreihenfolge.AutoSize = True
        Me.lblMatchingSuchreihenfolge.Location = New System.Drawing.Point(52, 121)
        Me.lblMatchingSuchreihenfolge.Name = "lblMatchingSuchreihenfolge"
        Me.lblMatchingSuchreihenfolge.Size = New System.Drawing.Size(84, 13)
        Me.lblMatchingSuchreihenfolge.TabIndex = 40
        Me.lblMatchingSuchreihenfolge.Text = "Suchreihenfolge"
        '
        'ComboMatchingMasterFeld1
        '
        Me.ComboMatchingMasterFeld1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.ComboMatchingMasterFeld1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.ComboMatchingMasterFeld1.Description = Nothing
        Mark5.Style = MarkStyle5
        Me.ComboMatchingMasterFeld1.LeftMark = Mark5
        Me.ComboMatchingMasterFeld1.Location = New System.Drawing.Point(134, 139)
        Me.ComboMatchingMasterFeld1.Name = "ComboMatchingMasterFeld1"
        Mark6.Style = MarkStyle6
        Me.ComboMatchingMasterFeld1.RightMark = Mark6
        ScreenTip1.BackColor = System.Drawing.Color.WhiteSmoke
        ScreenTip1.BorderColor = System.Drawing.Color.DarkGray
        ScreenTip1.FadeColor = System.Drawing.Color.White
        ScreenTip1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        ScreenTip1.ForeColor = System.Drawing.Color.Black
        Me.ComboMatchingMasterFeld1.ScreenTip = ScreenTip1
        Me.ComboMatchingMasterFeld1.Size = New System.Drawing.Size(102, 20)
        Me.ComboMatchingMasterFeld1.StickyLabel = StickyLabel1
        ComboBoxStyleList1.ItemStyle = ComboBoxStyleListItem1
        ComboBoxStyle1.ListStyle = ComboBoxStyleList1
        ControlProgressStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(187, Byte), Integer))
        ControlProgressStyle1.FadeColor = System.Drawing.Color.White
        ComboBoxStyle1.ProgressStyle = ControlProgressStyle1
        Me.ComboMatchingMasterFeld1.Style = ComboBoxStyle1
        Me.ComboMatchingMasterFeld1.TabIndex = 39
        '
        'chkMatchingAktiv
        '
        Me.chkMatchingAktiv.Description = Nothing
        Me.chkMatchingAktiv.Location = New System.Drawing.Point(13, 66)
        Me.chkMatchingAktiv.Name = "chkMatchingAktiv"
        Me.chkMatchingAktiv.Size = New System.Drawing.Size(121, 18)
        CheckBoxStyle10.CheckStyle = CheckSignStyle10
        CheckBoxStyle10.LabelStyle = CheckBoxLabelStyle10
        Me.chkMatchingAktiv.Style = CheckBoxStyle10
        Me.chkMatchingAktiv.TabIndex = 38
        Me.chkMatchingAktiv.Text = "Matching aktivieren"
        '
        'ComboMatchingMaster
        '
        Me.ComboMatchingMaster.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.ComboMatchingMaster.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.ComboMatchingMaster.Description = Nothing
        Mark3.Style = MarkStyle3
        Me.ComboMatchingMaster.LeftMark = Mark3
        Me.ComboMatchingMaster.Location = New System.Drawing.Point(134, 90)
        Me.ComboMatchingMaster.Name = "ComboMatchingMaster"
        Mark4.Style = MarkStyle4
        Me.ComboMatchingMaster.RightMark = Mark4
        ScreenTip.BackColor = System.Drawing.Color.WhiteSmoke
        ScreenTip.BorderColor = System.Drawing.Color.DarkGray
        ScreenTip.FadeColor = System.Drawing.Color.White
        ScreenTip.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        ScreenTip.ForeColor = System.Drawing.Color.Black
        Me.ComboMatchingMaster.ScreenTip = ScreenTip
        Me.ComboMatchingMaster.Size = New System.Drawing.Size(168, 20)
        Me.ComboMatchingMaster.StickyLabel = StickyLabel
        ComboBoxStyleList.ItemStyle = ComboBoxStyleListItem
        ComboBoxStyle.ListStyle = ComboBoxStyleList
        ControlProgressStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(187, Byte), Integer))
        ControlProgressStyle.FadeColor = System.Drawing.Color.White
        ComboBoxStyle.ProgressStyle = ControlProgressStyle
        Me.ComboMatchingMaster.Style = ComboBoxStyle
        Me.ComboMatchingMaster.TabIndex = 37
        '
        'ToolTip
        '
        Me.ToolTip.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        '
        'frmEinstLiefMatching
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(931, 547)
        Me.Controls.Add(Me.chkMatchingOhneMaster)
        Me.Controls.Add(Me.chkMatchingNeuMatch)
        Me.Controls.Add(Me.lblMatchingHinweis)
        Me.Controls.Add(Me.grpBoxMatchingPreisgleichheit)
        Me.Controls.Add(Me.grpBoxMatchingStandardlieferant)
        Me.Controls.Add(Me.lblMatchingMasterGleich4)
        Me.Controls.Add(Me.lblMatchingMasterFeld4)
        Me.Controls.Add(Me.ComboMatchingMasterFeld4)
        Me.Controls.Add(Me.lblMatchingMasterGleich3)
        Me.Controls.Add(Me.lblMatchingMasterFeld3)
        Me.Controls.Add(Me.ComboMatchingMasterFeld3)
        Me.Controls.Add(Me.lblMatchingMasterGleich2)
        Me.Controls.Add(Me.lblMatchingMasterFeld2)
        Me.Controls.Add(Me.ComboMatchingMasterFeld2)
        Me.Controls.Add(Me.cmdMatchingRefresh)
        Me.Controls.Add(Me.lblMatchingMasterGleich1)
        Me.Controls.Add(Me.lblMatchingMasterFeld1)
        Me.Controls.Add(Me.lblMatchingBPProgrammversion)
        Me.Controls.Add(Me.lblMatchingMaster)
        Me.Controls.Add(Me.lblMatchingSuchreihenfolge)
        Me.Controls.Add(Me.ComboMatchingMasterFeld1)
        Me.Controls.Add(Me.chkMatchingAktiv)
        Me.Controls.Add(Me.ComboMatchingMaster)
        Me.Controls.Add(Me.lblHinweis)
        Me.Name = "frmEinstLiefMatching"
        Me.Text = "frmEinstLiefMatching"
        CType(Me.lblHinweis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBoxMatchingPreisgleichheit.ResumeLayout(False)
        Me.grpBoxMatchingPreisgleichheit.PerformLayout()
        CType(Me.RadMatchingPreisgleichUnveraendert, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadMatchingPreisgleichAktuell, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBoxMatchingStandardlieferant.ResumeLayout(False)
        Me.grpBoxMatchingStandardlieferant.PerformLayout()
        CType(Me.RadMatchingUnveraendert, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadMatchingTeuerster, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadMatchingGuenstigster, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadMatchingAktuellerLieferant, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadMatchingMaster, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboMatchingMasterFeld4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboMatchingMasterFeld3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboMatchingMasterFeld2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdMatchingRefresh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboMatchingMasterFeld1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboMatchingMaster, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblHinweis As PureComponents.EntrySet.Controls.Label
    Friend WithEvents chkMatchingOhneMaster As PureComponents.EntrySet.Controls.CheckBox
    Friend WithEvents chkMatchingNeuMatch As PureComponents.EntrySet.Controls.CheckBox
    Friend WithEvents lblMatchingHinweis As System.Windows.Forms.Label
    Friend WithEvents grpBoxMatchingPreisgleichheit As PureComponents.EntrySet.Controls.GroupBox
    Friend WithEvents txtMatchingPreisgleichheit As System.Windows.Forms.TextBox
    Friend WithEvents RadMatchingPreisgleichUnveraendert As PureComponents.EntrySet.Controls.RadioButton
    Friend WithEvents RadMatchingPreisgleichAktuell As PureComponents.EntrySet.Controls.RadioButton
    Friend WithEvents grpBoxMatchingStandardlieferant As PureComponents.EntrySet.Controls.GroupBox
    Friend WithEvents RadMatchingUnveraendert As PureComponents.EntrySet.Controls.RadioButton
    Friend WithEvents txtMatchingKalkulation As System.Windows.Forms.TextBox
    Friend WithEvents RadMatchingTeuerster As PureComponents.EntrySet.Controls.RadioButton
    Friend WithEvents RadMatchingGuenstigster As PureComponents.EntrySet.Controls.RadioButton
    Friend WithEvents RadMatchingAktuellerLieferant As PureComponents.EntrySet.Controls.RadioButton
    Friend WithEvents RadMatchingMaster As PureComponents.EntrySet.Controls.RadioButton
    Friend WithEvents lblMatchingMasterGleich4 As System.Windows.Forms.Label
    Friend WithEvents lblMatchingMasterFeld4 As System.Windows.Forms.Label
    Friend WithEvents ComboMatchingMasterFeld4 As PureComponents.EntrySet.Controls.ComboBox
    Friend WithEvents lblMatchingMasterGleich3 As System.Windows.Forms.Label
    Friend WithEvents lblMatchingMasterFeld3 As System.Windows.Forms.Label
    Friend WithEvents ComboMatchingMasterFeld3 As PureComponents.EntrySet.Controls.ComboBox
    Friend WithEvents lblMatchingMasterGleich2 As System.Windows.Forms.Label
    Friend WithEvents lblMatchingMasterFeld2 As System.Windows.Forms.Label
    Friend WithEvents ComboMatchingMasterFeld2 As PureComponents.EntrySet.Controls.ComboBox
    Friend WithEvents cmdMatchingRefresh As PureComponents.EntrySet.Controls.Button
    Friend WithEvents lblMatchingMasterGleich1 As System.Windows.Forms.Label
    Friend WithEvents lblMatchingMasterFeld1 As System.Windows.Forms.Label
    Friend WithEvents lblMatchingBPProgrammversion As System.Windows.Forms.Label
    Friend WithEvents lblMatchingMaster As System.Windows.Forms.Label
    Friend WithEvents lblMatchingSuchreihenfolge As System.Windows.Forms.Label
    Friend WithEvents ComboMatchingMasterFeld1 As PureComponents.EntrySet.Controls.ComboBox
    Friend WithEvents chkMatchingAktiv As PureComponents.EntrySet.Controls.CheckBox
    Friend WithEvents ComboMatchingMaster As PureComponents.EntrySet.Controls.ComboBox
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip

End Class
