<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEinstLiefDokumente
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
        Dim LabelStyle7 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim LabelStyle8 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim LabelStyle9 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim MarkStyle7 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim MarkStyle8 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim ScreenTip3 As PureComponents.EntrySet.Controls.ScreenTip = New PureComponents.EntrySet.Controls.ScreenTip()
        Dim StickyLabel3 As PureComponents.EntrySet.Controls.StickyLabel = New PureComponents.EntrySet.Controls.StickyLabel()
        Dim EditBoxStyle3 As PureComponents.EntrySet.Controls.EditBoxStyle = New PureComponents.EntrySet.Controls.EditBoxStyle()
        Dim ControlProgressStyle3 As PureComponents.EntrySet.Controls.ControlProgressStyle = New PureComponents.EntrySet.Controls.ControlProgressStyle()
        Dim LabelStyle13 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim LabelStyle14 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim LabelStyle15 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim LabelStyle16 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim LabelStyle17 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim LabelStyle18 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim LabelStyle19 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim ButtonStyle4 As PureComponents.EntrySet.Controls.ButtonStyle = New PureComponents.EntrySet.Controls.ButtonStyle()
        Dim CheckBoxStyle5 As PureComponents.EntrySet.Controls.CheckBoxStyle = New PureComponents.EntrySet.Controls.CheckBoxStyle()
        Dim CheckSignStyle5 As PureComponents.EntrySet.Controls.CheckSignStyle = New PureComponents.EntrySet.Controls.CheckSignStyle()
        Dim CheckBoxLabelStyle5 As PureComponents.EntrySet.Controls.CheckBoxLabelStyle = New PureComponents.EntrySet.Controls.CheckBoxLabelStyle()
        Dim MarkStyle9 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim MarkStyle10 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim ScreenTip4 As PureComponents.EntrySet.Controls.ScreenTip = New PureComponents.EntrySet.Controls.ScreenTip()
        Dim StickyLabel4 As PureComponents.EntrySet.Controls.StickyLabel = New PureComponents.EntrySet.Controls.StickyLabel()
        Dim EditBoxStyle4 As PureComponents.EntrySet.Controls.EditBoxStyle = New PureComponents.EntrySet.Controls.EditBoxStyle()
        Dim ControlProgressStyle4 As PureComponents.EntrySet.Controls.ControlProgressStyle = New PureComponents.EntrySet.Controls.ControlProgressStyle()
        Dim ButtonStyle5 As PureComponents.EntrySet.Controls.ButtonStyle = New PureComponents.EntrySet.Controls.ButtonStyle()
        Dim MarkStyle11 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim MarkStyle12 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim ScreenTip5 As PureComponents.EntrySet.Controls.ScreenTip = New PureComponents.EntrySet.Controls.ScreenTip()
        Dim StickyLabel5 As PureComponents.EntrySet.Controls.StickyLabel = New PureComponents.EntrySet.Controls.StickyLabel()
        Dim EditBoxStyle5 As PureComponents.EntrySet.Controls.EditBoxStyle = New PureComponents.EntrySet.Controls.EditBoxStyle()
        Dim ControlProgressStyle5 As PureComponents.EntrySet.Controls.ControlProgressStyle = New PureComponents.EntrySet.Controls.ControlProgressStyle()
        Dim CheckBoxStyle6 As PureComponents.EntrySet.Controls.CheckBoxStyle = New PureComponents.EntrySet.Controls.CheckBoxStyle()
        Dim CheckSignStyle6 As PureComponents.EntrySet.Controls.CheckSignStyle = New PureComponents.EntrySet.Controls.CheckSignStyle()
        Dim CheckBoxLabelStyle6 As PureComponents.EntrySet.Controls.CheckBoxLabelStyle = New PureComponents.EntrySet.Controls.CheckBoxLabelStyle()
        Dim TabControlStyle7 As PureComponents.EntrySet.Controls.TabControlStyle = New PureComponents.EntrySet.Controls.TabControlStyle()
        Dim TabButtonStyle7 As PureComponents.EntrySet.Controls.TabButtonStyle = New PureComponents.EntrySet.Controls.TabButtonStyle()
        Dim TabControlStyle8 As PureComponents.EntrySet.Controls.TabControlStyle = New PureComponents.EntrySet.Controls.TabControlStyle()
        Dim TabButtonStyle8 As PureComponents.EntrySet.Controls.TabButtonStyle = New PureComponents.EntrySet.Controls.TabButtonStyle()
        Dim DividerStyle3 As PureComponents.EntrySet.Controls.DividerStyle = New PureComponents.EntrySet.Controls.DividerStyle()
        Dim DividerStyle4 As PureComponents.EntrySet.Controls.DividerStyle = New PureComponents.EntrySet.Controls.DividerStyle()
        Dim LabelStyle22 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim LabelStyle23 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim LabelStyle24 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim LabelStyle25 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim LabelStyle26 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim LabelStyle27 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim TabControlStyle9 As PureComponents.EntrySet.Controls.TabControlStyle = New PureComponents.EntrySet.Controls.TabControlStyle()
        Dim TabButtonStyle9 As PureComponents.EntrySet.Controls.TabButtonStyle = New PureComponents.EntrySet.Controls.TabButtonStyle()
        Dim LabelStyle29 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim DividerStyle5 As PureComponents.EntrySet.Controls.DividerStyle = New PureComponents.EntrySet.Controls.DividerStyle()
        Dim LabelStyle30 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim DividerStyle6 As PureComponents.EntrySet.Controls.DividerStyle = New PureComponents.EntrySet.Controls.DividerStyle()
        Dim LabelStyle31 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim LabelStyle32 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim LabelStyle33 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim LabelStyle34 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim TabControlStyle10 As PureComponents.EntrySet.Controls.TabControlStyle = New PureComponents.EntrySet.Controls.TabControlStyle()
        Dim TabButtonStyle10 As PureComponents.EntrySet.Controls.TabButtonStyle = New PureComponents.EntrySet.Controls.TabButtonStyle()
        Dim DividerStyle7 As PureComponents.EntrySet.Controls.DividerStyle = New PureComponents.EntrySet.Controls.DividerStyle()
        Dim DividerStyle8 As PureComponents.EntrySet.Controls.DividerStyle = New PureComponents.EntrySet.Controls.DividerStyle()
        Dim LabelStyle36 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim LabelStyle37 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim LabelStyle38 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim LabelStyle39 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim LabelStyle40 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim LabelStyle41 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim TabControlStyle11 As PureComponents.EntrySet.Controls.TabControlStyle = New PureComponents.EntrySet.Controls.TabControlStyle()
        Dim TabButtonStyle11 As PureComponents.EntrySet.Controls.TabButtonStyle = New PureComponents.EntrySet.Controls.TabButtonStyle()
        Dim DividerStyle9 As PureComponents.EntrySet.Controls.DividerStyle = New PureComponents.EntrySet.Controls.DividerStyle()
        Dim DividerStyle10 As PureComponents.EntrySet.Controls.DividerStyle = New PureComponents.EntrySet.Controls.DividerStyle()
        Dim LabelStyle43 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim LabelStyle44 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim LabelStyle45 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim LabelStyle46 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim LabelStyle47 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim LabelStyle48 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim TabControlStyle12 As PureComponents.EntrySet.Controls.TabControlStyle = New PureComponents.EntrySet.Controls.TabControlStyle()
        Dim TabButtonStyle12 As PureComponents.EntrySet.Controls.TabButtonStyle = New PureComponents.EntrySet.Controls.TabButtonStyle()
        Dim LabelStyle42 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim ButtonStyle6 As PureComponents.EntrySet.Controls.ButtonStyle = New PureComponents.EntrySet.Controls.ButtonStyle()
        Dim ButtonStyle7 As PureComponents.EntrySet.Controls.ButtonStyle = New PureComponents.EntrySet.Controls.ButtonStyle()
        Dim CheckBoxStyle7 As PureComponents.EntrySet.Controls.CheckBoxStyle = New PureComponents.EntrySet.Controls.CheckBoxStyle()
        Dim CheckSignStyle7 As PureComponents.EntrySet.Controls.CheckSignStyle = New PureComponents.EntrySet.Controls.CheckSignStyle()
        Dim CheckBoxLabelStyle7 As PureComponents.EntrySet.Controls.CheckBoxLabelStyle = New PureComponents.EntrySet.Controls.CheckBoxLabelStyle()
        Dim ButtonStyle8 As PureComponents.EntrySet.Controls.ButtonStyle = New PureComponents.EntrySet.Controls.ButtonStyle()
        Me.lblHinweis = New PureComponents.EntrySet.Controls.Label()
        Me.LBLLOKALDATEIDokumenteVar = New PureComponents.EntrySet.Controls.Label()
        Me.lblLOKALDATEIDokumenteQuote = New PureComponents.EntrySet.Controls.Label()
        Me.txtLOKALDATEIDokumenteQuote = New PureComponents.EntrySet.Controls.EditBox()
        Me.txtLokaldateiDokumenteArtNr = New System.Windows.Forms.TextBox()
        Me.lblLOKALDATEIDokumenteCode = New PureComponents.EntrySet.Controls.Label()
        Me.lblWebDokumente_Überschrift = New PureComponents.EntrySet.Controls.Label()
        Me.lblLokaldateiDokumenteArtNr = New PureComponents.EntrySet.Controls.Label()
        Me.lblLOKALDATEIDokumenteTRENNER = New PureComponents.EntrySet.Controls.Label()
        Me.lblLokaldateiDokumenteTyp = New PureComponents.EntrySet.Controls.Label()
        Me.lblLokaldateiDokumente = New PureComponents.EntrySet.Controls.Label()
        Me.lblDokumentekuerzel = New PureComponents.EntrySet.Controls.Label()
        Me.cmdDokumenteVorschau = New PureComponents.EntrySet.Controls.Button()
        Me.chkLokaldateiDokumenteHasHeader = New PureComponents.EntrySet.Controls.CheckBox()
        Me.txtLOKALDATEIDokumenteTRENNER = New PureComponents.EntrySet.Controls.EditBox()
        Me.cmdLokaldateiDokumente = New PureComponents.EntrySet.Controls.Button()
        Me.txtLokaldateiDokumente = New PureComponents.EntrySet.Controls.EditBox()
        Me.chkImportDokumente = New PureComponents.EntrySet.Controls.CheckBox()
        Me.TC_Dokumente = New PureComponents.EntrySet.Controls.TabControl()
        Me.TP_Dokumente_10_12 = New PureComponents.EntrySet.Controls.TabPage()
        Me.Divider10_2 = New PureComponents.EntrySet.Controls.Divider()
        Me.Divider10_1 = New PureComponents.EntrySet.Controls.Divider()
        Me.lbllokaldok12 = New PureComponents.EntrySet.Controls.Label()
        Me.lblWebDok12 = New PureComponents.EntrySet.Controls.Label()
        Me.lbllokaldok11 = New PureComponents.EntrySet.Controls.Label()
        Me.lblWebDok11 = New PureComponents.EntrySet.Controls.Label()
        Me.lbllokaldok10 = New PureComponents.EntrySet.Controls.Label()
        Me.lblWebDok10 = New PureComponents.EntrySet.Controls.Label()
        Me.txtLokalDok12 = New System.Windows.Forms.TextBox()
        Me.txtWebDok12 = New System.Windows.Forms.TextBox()
        Me.txtLokalDok11 = New System.Windows.Forms.TextBox()
        Me.txtWebDok11 = New System.Windows.Forms.TextBox()
        Me.txtLokalDok10 = New System.Windows.Forms.TextBox()
        Me.txtWebDok10 = New System.Windows.Forms.TextBox()
        Me.TP_Dokumente_1_3 = New PureComponents.EntrySet.Controls.TabPage()
        Me.lbllokaldok3 = New PureComponents.EntrySet.Controls.Label()
        Me.Divider1_2 = New PureComponents.EntrySet.Controls.Divider()
        Me.txtLokalDok3 = New System.Windows.Forms.TextBox()
        Me.txtLokalDok2 = New System.Windows.Forms.TextBox()
        Me.lbllokaldok2 = New PureComponents.EntrySet.Controls.Label()
        Me.Divider1_1 = New PureComponents.EntrySet.Controls.Divider()
        Me.lbllokaldok1 = New PureComponents.EntrySet.Controls.Label()
        Me.txtLokalDok1 = New System.Windows.Forms.TextBox()
        Me.lblWebDok3 = New PureComponents.EntrySet.Controls.Label()
        Me.lblWebDok2 = New PureComponents.EntrySet.Controls.Label()
        Me.lblWebDok1 = New PureComponents.EntrySet.Controls.Label()
        Me.txtWebDok3 = New System.Windows.Forms.TextBox()
        Me.txtWebDok2 = New System.Windows.Forms.TextBox()
        Me.txtWebDok1 = New System.Windows.Forms.TextBox()
        Me.TP_Dokumente_4_6 = New PureComponents.EntrySet.Controls.TabPage()
        Me.txtLokalDok6 = New System.Windows.Forms.TextBox()
        Me.txtWebDok6 = New System.Windows.Forms.TextBox()
        Me.txtLokalDok5 = New System.Windows.Forms.TextBox()
        Me.txtWebDok5 = New System.Windows.Forms.TextBox()
        Me.txtLokalDok4 = New System.Windows.Forms.TextBox()
        Me.txtWebDok4 = New System.Windows.Forms.TextBox()
        Me.Divider4_2 = New PureComponents.EntrySet.Controls.Divider()
        Me.Divider4_1 = New PureComponents.EntrySet.Controls.Divider()
        Me.lbllokaldok6 = New PureComponents.EntrySet.Controls.Label()
        Me.lblWebDok6 = New PureComponents.EntrySet.Controls.Label()
        Me.lbllokaldok5 = New PureComponents.EntrySet.Controls.Label()
        Me.lblWebDok5 = New PureComponents.EntrySet.Controls.Label()
        Me.lbllokaldok4 = New PureComponents.EntrySet.Controls.Label()
        Me.lblWebDok4 = New PureComponents.EntrySet.Controls.Label()
        Me.TP_Dokumente_7_9 = New PureComponents.EntrySet.Controls.TabPage()
        Me.txtLokalDok9 = New System.Windows.Forms.TextBox()
        Me.txtWebDok9 = New System.Windows.Forms.TextBox()
        Me.txtLokalDok8 = New System.Windows.Forms.TextBox()
        Me.txtWebDok8 = New System.Windows.Forms.TextBox()
        Me.txtLokalDok7 = New System.Windows.Forms.TextBox()
        Me.txtWebDok7 = New System.Windows.Forms.TextBox()
        Me.Divider7_2 = New PureComponents.EntrySet.Controls.Divider()
        Me.Divider7_1 = New PureComponents.EntrySet.Controls.Divider()
        Me.lbllokaldok9 = New PureComponents.EntrySet.Controls.Label()
        Me.lblWebDok9 = New PureComponents.EntrySet.Controls.Label()
        Me.lbllokaldok8 = New PureComponents.EntrySet.Controls.Label()
        Me.lblWebDok8 = New PureComponents.EntrySet.Controls.Label()
        Me.lbllokaldok7 = New PureComponents.EntrySet.Controls.Label()
        Me.lblWebDok7 = New PureComponents.EntrySet.Controls.Label()
        Me.TP_Dokumente10_12 = New PureComponents.EntrySet.Controls.TabPage()
        Me.lblVorschauLabel = New PureComponents.EntrySet.Controls.Label()
        Me.lblVorschau = New System.Windows.Forms.Label()
        Me.cmdDateieinstellungübernehmen = New PureComponents.EntrySet.Controls.Button()
        Me.cmdDokVorschau = New PureComponents.EntrySet.Controls.Button()
        Me.chkDokWebShopKz = New PureComponents.EntrySet.Controls.CheckBox()
        Me.cmdFX_LL = New PureComponents.EntrySet.Controls.Button()
        Me.ComboLOKALDATEIDokumenteVar = New System.Windows.Forms.ComboBox()
        Me.ComboLOKALDATEIDokumenteCode = New System.Windows.Forms.ComboBox()
        Me.ComboLokaldateiDokumenteTyp = New System.Windows.Forms.ComboBox()
        CType(Me.lblHinweis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LBLLOKALDATEIDokumenteVar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLOKALDATEIDokumenteQuote, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLOKALDATEIDokumenteQuote, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLOKALDATEIDokumenteCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWebDokumente_Überschrift, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLokaldateiDokumenteArtNr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLOKALDATEIDokumenteTRENNER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLokaldateiDokumenteTyp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLokaldateiDokumente, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDokumentekuerzel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdDokumenteVorschau, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLOKALDATEIDokumenteTRENNER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdLokaldateiDokumente, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLokaldateiDokumente, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TC_Dokumente, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TC_Dokumente.SuspendLayout()
        Me.TP_Dokumente_10_12.SuspendLayout()
        CType(Me.lbllokaldok12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWebDok12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbllokaldok11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWebDok11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbllokaldok10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWebDok10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TP_Dokumente_1_3.SuspendLayout()
        CType(Me.lbllokaldok3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbllokaldok2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbllokaldok1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWebDok3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWebDok2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWebDok1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TP_Dokumente_4_6.SuspendLayout()
        CType(Me.lbllokaldok6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWebDok6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbllokaldok5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWebDok5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbllokaldok4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWebDok4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TP_Dokumente_7_9.SuspendLayout()
        CType(Me.lbllokaldok9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWebDok9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbllokaldok8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWebDok8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbllokaldok7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWebDok7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblVorschauLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdDateieinstellungübernehmen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdDokVorschau, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdFX_LL, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.lblHinweis.Size = New System.Drawing.Size(616, 44)
        LabelStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        LabelStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHinweis.Style = LabelStyle7
        Me.lblHinweis.TabIndex = 5
        Me.lblHinweis.TabStop = False
        Me.lblHinweis.Text = "Einstellungen für die Dokumente"
        '
        'LBLLOKALDATEIDokumenteVar
        '
        Me.LBLLOKALDATEIDokumenteVar.BackColor = System.Drawing.Color.Transparent
        Me.LBLLOKALDATEIDokumenteVar.ForeColor = System.Drawing.Color.Black
        Me.LBLLOKALDATEIDokumenteVar.Location = New System.Drawing.Point(465, 122)
        Me.LBLLOKALDATEIDokumenteVar.Name = "LBLLOKALDATEIDokumenteVar"
        Me.LBLLOKALDATEIDokumenteVar.Size = New System.Drawing.Size(54, 18)
        LabelStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLLOKALDATEIDokumenteVar.Style = LabelStyle8
        Me.LBLLOKALDATEIDokumenteVar.TabIndex = 75
        Me.LBLLOKALDATEIDokumenteVar.TabStop = False
        Me.LBLLOKALDATEIDokumenteVar.Text = "Variante"
        '
        'lblLOKALDATEIDokumenteQuote
        '
        Me.lblLOKALDATEIDokumenteQuote.BackColor = System.Drawing.Color.Transparent
        Me.lblLOKALDATEIDokumenteQuote.ForeColor = System.Drawing.Color.Black
        Me.lblLOKALDATEIDokumenteQuote.Location = New System.Drawing.Point(268, 125)
        Me.lblLOKALDATEIDokumenteQuote.Name = "lblLOKALDATEIDokumenteQuote"
        Me.lblLOKALDATEIDokumenteQuote.Size = New System.Drawing.Size(90, 18)
        LabelStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLOKALDATEIDokumenteQuote.Style = LabelStyle9
        Me.lblLOKALDATEIDokumenteQuote.TabIndex = 73
        Me.lblLOKALDATEIDokumenteQuote.TabStop = False
        Me.lblLOKALDATEIDokumenteQuote.Text = "Feldbegrenzung"
        '
        'txtLOKALDATEIDokumenteQuote
        '
        Me.txtLOKALDATEIDokumenteQuote.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.txtLOKALDATEIDokumenteQuote.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.txtLOKALDATEIDokumenteQuote.Description = Nothing
        Me.txtLOKALDATEIDokumenteQuote.HintText = ""
        Me.txtLOKALDATEIDokumenteQuote.LeftMark.Style = MarkStyle7
        Me.txtLOKALDATEIDokumenteQuote.Location = New System.Drawing.Point(268, 144)
        Me.txtLOKALDATEIDokumenteQuote.Name = "txtLOKALDATEIDokumenteQuote"
        Me.txtLOKALDATEIDokumenteQuote.RightMark.Style = MarkStyle8
        ScreenTip3.BackColor = System.Drawing.Color.WhiteSmoke
        ScreenTip3.BorderColor = System.Drawing.Color.DarkGray
        ScreenTip3.FadeColor = System.Drawing.Color.White
        ScreenTip3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        ScreenTip3.ForeColor = System.Drawing.Color.Black
        Me.txtLOKALDATEIDokumenteQuote.ScreenTip = ScreenTip3
        Me.txtLOKALDATEIDokumenteQuote.Size = New System.Drawing.Size(80, 20)
        Me.txtLOKALDATEIDokumenteQuote.StickyLabel = StickyLabel3
        EditBoxStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ControlProgressStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(187, Byte), Integer))
        ControlProgressStyle3.FadeColor = System.Drawing.Color.White
        EditBoxStyle3.ProgressStyle = ControlProgressStyle3
        Me.txtLOKALDATEIDokumenteQuote.Style = EditBoxStyle3
        Me.txtLOKALDATEIDokumenteQuote.TabIndex = 72
        '
        'txtLokaldateiDokumenteArtNr
        '
        Me.txtLokaldateiDokumenteArtNr.AllowDrop = True
        Me.txtLokaldateiDokumenteArtNr.Location = New System.Drawing.Point(93, 193)
        Me.txtLokaldateiDokumenteArtNr.Name = "txtLokaldateiDokumenteArtNr"
        Me.txtLokaldateiDokumenteArtNr.Size = New System.Drawing.Size(255, 20)
        Me.txtLokaldateiDokumenteArtNr.TabIndex = 71
        '
        'lblLOKALDATEIDokumenteCode
        '
        Me.lblLOKALDATEIDokumenteCode.BackColor = System.Drawing.Color.Transparent
        Me.lblLOKALDATEIDokumenteCode.ForeColor = System.Drawing.Color.Black
        Me.lblLOKALDATEIDokumenteCode.Location = New System.Drawing.Point(357, 122)
        Me.lblLOKALDATEIDokumenteCode.Name = "lblLOKALDATEIDokumenteCode"
        Me.lblLOKALDATEIDokumenteCode.Size = New System.Drawing.Size(102, 18)
        LabelStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLOKALDATEIDokumenteCode.Style = LabelStyle13
        Me.lblLOKALDATEIDokumenteCode.TabIndex = 68
        Me.lblLOKALDATEIDokumenteCode.TabStop = False
        Me.lblLOKALDATEIDokumenteCode.Text = "Codierung"
        Me.lblLOKALDATEIDokumenteCode.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblWebDokumente_Überschrift
        '
        Me.lblWebDokumente_Überschrift.BackColor = System.Drawing.Color.Transparent
        Me.lblWebDokumente_Überschrift.ForeColor = System.Drawing.Color.Black
        Me.lblWebDokumente_Überschrift.Location = New System.Drawing.Point(12, 219)
        Me.lblWebDokumente_Überschrift.Name = "lblWebDokumente_Überschrift"
        Me.lblWebDokumente_Überschrift.Size = New System.Drawing.Size(170, 18)
        LabelStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWebDokumente_Überschrift.Style = LabelStyle14
        Me.lblWebDokumente_Überschrift.TabIndex = 64
        Me.lblWebDokumente_Überschrift.TabStop = False
        Me.lblWebDokumente_Überschrift.Text = "Dokumentepfad zu den Dateien"
        '
        'lblLokaldateiDokumenteArtNr
        '
        Me.lblLokaldateiDokumenteArtNr.BackColor = System.Drawing.Color.Transparent
        Me.lblLokaldateiDokumenteArtNr.ForeColor = System.Drawing.Color.Black
        Me.lblLokaldateiDokumenteArtNr.Location = New System.Drawing.Point(93, 171)
        Me.lblLokaldateiDokumenteArtNr.Name = "lblLokaldateiDokumenteArtNr"
        Me.lblLokaldateiDokumenteArtNr.Size = New System.Drawing.Size(170, 18)
        LabelStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLokaldateiDokumenteArtNr.Style = LabelStyle15
        Me.lblLokaldateiDokumenteArtNr.TabIndex = 63
        Me.lblLokaldateiDokumenteArtNr.TabStop = False
        Me.lblLokaldateiDokumenteArtNr.Text = "Feld für Artikelnummerverweis"
        '
        'lblLOKALDATEIDokumenteTRENNER
        '
        Me.lblLOKALDATEIDokumenteTRENNER.BackColor = System.Drawing.Color.Transparent
        Me.lblLOKALDATEIDokumenteTRENNER.ForeColor = System.Drawing.Color.Black
        Me.lblLOKALDATEIDokumenteTRENNER.Location = New System.Drawing.Point(93, 125)
        Me.lblLOKALDATEIDokumenteTRENNER.Name = "lblLOKALDATEIDokumenteTRENNER"
        Me.lblLOKALDATEIDokumenteTRENNER.Size = New System.Drawing.Size(81, 18)
        LabelStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLOKALDATEIDokumenteTRENNER.Style = LabelStyle16
        Me.lblLOKALDATEIDokumenteTRENNER.TabIndex = 62
        Me.lblLOKALDATEIDokumenteTRENNER.TabStop = False
        Me.lblLOKALDATEIDokumenteTRENNER.Text = "Spaltentrenner"
        '
        'lblLokaldateiDokumenteTyp
        '
        Me.lblLokaldateiDokumenteTyp.BackColor = System.Drawing.Color.Transparent
        Me.lblLokaldateiDokumenteTyp.ForeColor = System.Drawing.Color.Black
        Me.lblLokaldateiDokumenteTyp.Location = New System.Drawing.Point(12, 125)
        Me.lblLokaldateiDokumenteTyp.Name = "lblLokaldateiDokumenteTyp"
        Me.lblLokaldateiDokumenteTyp.Size = New System.Drawing.Size(53, 18)
        LabelStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLokaldateiDokumenteTyp.Style = LabelStyle17
        Me.lblLokaldateiDokumenteTyp.TabIndex = 61
        Me.lblLokaldateiDokumenteTyp.TabStop = False
        Me.lblLokaldateiDokumenteTyp.Text = "Dateityp"
        '
        'lblLokaldateiDokumente
        '
        Me.lblLokaldateiDokumente.BackColor = System.Drawing.Color.Transparent
        Me.lblLokaldateiDokumente.ForeColor = System.Drawing.Color.Black
        Me.lblLokaldateiDokumente.Location = New System.Drawing.Point(12, 79)
        Me.lblLokaldateiDokumente.Name = "lblLokaldateiDokumente"
        Me.lblLokaldateiDokumente.Size = New System.Drawing.Size(337, 18)
        LabelStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLokaldateiDokumente.Style = LabelStyle18
        Me.lblLokaldateiDokumente.TabIndex = 60
        Me.lblLokaldateiDokumente.TabStop = False
        Me.lblLokaldateiDokumente.Text = "lokale Dokumentedatei (meistens die gleiche Datei wie für Preise)"
        '
        'lblDokumentekuerzel
        '
        Me.lblDokumentekuerzel.BackColor = System.Drawing.Color.Transparent
        Me.lblDokumentekuerzel.ForeColor = System.Drawing.Color.Black
        Me.lblDokumentekuerzel.Location = New System.Drawing.Point(12, 193)
        Me.lblDokumentekuerzel.Name = "lblDokumentekuerzel"
        Me.lblDokumentekuerzel.Size = New System.Drawing.Size(69, 18)
        LabelStyle19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDokumentekuerzel.Style = LabelStyle19
        Me.lblDokumentekuerzel.TabIndex = 57
        Me.lblDokumentekuerzel.TabStop = False
        Me.lblDokumentekuerzel.Text = "WT-"
        '
        'cmdDokumenteVorschau
        '
        Me.cmdDokumenteVorschau.Description = Nothing
        Me.cmdDokumenteVorschau.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdDokumenteVorschau.Image = My.Resources.Resources.monitor
        Me.cmdDokumenteVorschau.Location = New System.Drawing.Point(543, 144)
        Me.cmdDokumenteVorschau.Name = "cmdDokumenteVorschau"
        Me.cmdDokumenteVorschau.Size = New System.Drawing.Size(128, 20)
        ButtonStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDokumenteVorschau.Style = ButtonStyle4
        Me.cmdDokumenteVorschau.TabIndex = 56
        Me.cmdDokumenteVorschau.Text = "Vorschau und Test"
        Me.cmdDokumenteVorschau.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkLokaldateiDokumenteHasHeader
        '
        Me.chkLokaldateiDokumenteHasHeader.Description = Nothing
        Me.chkLokaldateiDokumenteHasHeader.Location = New System.Drawing.Point(180, 144)
        Me.chkLokaldateiDokumenteHasHeader.Name = "chkLokaldateiDokumenteHasHeader"
        Me.chkLokaldateiDokumenteHasHeader.Size = New System.Drawing.Size(82, 20)
        CheckBoxStyle5.CheckStyle = CheckSignStyle5
        CheckBoxStyle5.LabelStyle = CheckBoxLabelStyle5
        Me.chkLokaldateiDokumenteHasHeader.Style = CheckBoxStyle5
        Me.chkLokaldateiDokumenteHasHeader.TabIndex = 55
        Me.chkLokaldateiDokumenteHasHeader.Text = "Kopfzeile?"
        '
        'txtLOKALDATEIDokumenteTRENNER
        '
        Me.txtLOKALDATEIDokumenteTRENNER.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.txtLOKALDATEIDokumenteTRENNER.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.txtLOKALDATEIDokumenteTRENNER.Description = Nothing
        Me.txtLOKALDATEIDokumenteTRENNER.HintText = ""
        Me.txtLOKALDATEIDokumenteTRENNER.LeftMark.Style = MarkStyle9
        Me.txtLOKALDATEIDokumenteTRENNER.Location = New System.Drawing.Point(93, 144)
        Me.txtLOKALDATEIDokumenteTRENNER.Name = "txtLOKALDATEIDokumenteTRENNER"
        Me.txtLOKALDATEIDokumenteTRENNER.RightMark.Style = MarkStyle10
        ScreenTip4.BackColor = System.Drawing.Color.WhiteSmoke
        ScreenTip4.BorderColor = System.Drawing.Color.DarkGray
        ScreenTip4.FadeColor = System.Drawing.Color.White
        ScreenTip4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        ScreenTip4.ForeColor = System.Drawing.Color.Black
        Me.txtLOKALDATEIDokumenteTRENNER.ScreenTip = ScreenTip4
        Me.txtLOKALDATEIDokumenteTRENNER.Size = New System.Drawing.Size(80, 20)
        Me.txtLOKALDATEIDokumenteTRENNER.StickyLabel = StickyLabel4
        EditBoxStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ControlProgressStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(187, Byte), Integer))
        ControlProgressStyle4.FadeColor = System.Drawing.Color.White
        EditBoxStyle4.ProgressStyle = ControlProgressStyle4
        Me.txtLOKALDATEIDokumenteTRENNER.Style = EditBoxStyle4
        Me.txtLOKALDATEIDokumenteTRENNER.TabIndex = 54
        '
        'cmdLokaldateiDokumente
        '
        Me.cmdLokaldateiDokumente.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdLokaldateiDokumente.Description = Nothing
        Me.cmdLokaldateiDokumente.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdLokaldateiDokumente.Location = New System.Drawing.Point(748, 101)
        Me.cmdLokaldateiDokumente.Name = "cmdLokaldateiDokumente"
        Me.cmdLokaldateiDokumente.Size = New System.Drawing.Size(20, 20)
        ButtonStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLokaldateiDokumente.Style = ButtonStyle5
        Me.cmdLokaldateiDokumente.TabIndex = 52
        Me.cmdLokaldateiDokumente.Text = "..."
        '
        'txtLokaldateiDokumente
        '
        Me.txtLokaldateiDokumente.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLokaldateiDokumente.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.txtLokaldateiDokumente.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.txtLokaldateiDokumente.Description = Nothing
        Me.txtLokaldateiDokumente.HintText = ""
        Me.txtLokaldateiDokumente.LeftMark.Style = MarkStyle11
        Me.txtLokaldateiDokumente.Location = New System.Drawing.Point(12, 99)
        Me.txtLokaldateiDokumente.Name = "txtLokaldateiDokumente"
        Me.txtLokaldateiDokumente.RightMark.Style = MarkStyle12
        ScreenTip5.BackColor = System.Drawing.Color.WhiteSmoke
        ScreenTip5.BorderColor = System.Drawing.Color.DarkGray
        ScreenTip5.FadeColor = System.Drawing.Color.White
        ScreenTip5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        ScreenTip5.ForeColor = System.Drawing.Color.Black
        Me.txtLokaldateiDokumente.ScreenTip = ScreenTip5
        Me.txtLokaldateiDokumente.Size = New System.Drawing.Size(730, 20)
        Me.txtLokaldateiDokumente.StickyLabel = StickyLabel5
        EditBoxStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ControlProgressStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(187, Byte), Integer))
        ControlProgressStyle5.FadeColor = System.Drawing.Color.White
        EditBoxStyle5.ProgressStyle = ControlProgressStyle5
        Me.txtLokaldateiDokumente.Style = EditBoxStyle5
        Me.txtLokaldateiDokumente.TabIndex = 51
        '
        'chkImportDokumente
        '
        Me.chkImportDokumente.Description = Nothing
        Me.chkImportDokumente.Location = New System.Drawing.Point(12, 60)
        Me.chkImportDokumente.Name = "chkImportDokumente"
        Me.chkImportDokumente.Size = New System.Drawing.Size(83, 18)
        CheckBoxStyle6.CheckStyle = CheckSignStyle6
        CheckBoxStyle6.LabelStyle = CheckBoxLabelStyle6
        Me.chkImportDokumente.Style = CheckBoxStyle6
        Me.chkImportDokumente.TabIndex = 48
        Me.chkImportDokumente.Text = "importieren"
        '
        'TC_Dokumente
        '
        Me.TC_Dokumente.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TC_Dokumente.Controls.Add(Me.TP_Dokumente_1_3)
        Me.TC_Dokumente.Location = New System.Drawing.Point(12, 241)
        Me.TC_Dokumente.Name = "TC_Dokumente"
        Me.TC_Dokumente.Pages.AddRange(New PureComponents.EntrySet.Controls.TabPage() {Me.TP_Dokumente_1_3, Me.TP_Dokumente_4_6, Me.TP_Dokumente_7_9, Me.TP_Dokumente_10_12})
        Me.TC_Dokumente.Size = New System.Drawing.Size(756, 257)
        TabControlStyle7.TabButtonStyle = TabButtonStyle7
        Me.TC_Dokumente.Style = TabControlStyle7
        Me.TC_Dokumente.TabIndex = 76
        '
        'TP_Dokumente_10_12
        '
        Me.TP_Dokumente_10_12.Controls.Add(Me.Divider10_2)
        Me.TP_Dokumente_10_12.Controls.Add(Me.Divider10_1)
        Me.TP_Dokumente_10_12.Controls.Add(Me.lbllokaldok12)
        Me.TP_Dokumente_10_12.Controls.Add(Me.lblWebDok12)
        Me.TP_Dokumente_10_12.Controls.Add(Me.lbllokaldok11)
        Me.TP_Dokumente_10_12.Controls.Add(Me.lblWebDok11)
        Me.TP_Dokumente_10_12.Controls.Add(Me.lbllokaldok10)
        Me.TP_Dokumente_10_12.Controls.Add(Me.lblWebDok10)
        Me.TP_Dokumente_10_12.Controls.Add(Me.txtLokalDok12)
        Me.TP_Dokumente_10_12.Controls.Add(Me.txtWebDok12)
        Me.TP_Dokumente_10_12.Controls.Add(Me.txtLokalDok11)
        Me.TP_Dokumente_10_12.Controls.Add(Me.txtWebDok11)
        Me.TP_Dokumente_10_12.Controls.Add(Me.txtLokalDok10)
        Me.TP_Dokumente_10_12.Controls.Add(Me.txtWebDok10)
        Me.TP_Dokumente_10_12.Location = New System.Drawing.Point(1, 22)
        Me.TP_Dokumente_10_12.Name = "TP_Dokumente_10_12"
        Me.TP_Dokumente_10_12.Size = New System.Drawing.Size(859, 234)
        TabControlStyle8.TabButtonStyle = TabButtonStyle8
        Me.TP_Dokumente_10_12.Style = TabControlStyle8
        Me.TP_Dokumente_10_12.TabIndex = 4
        Me.TP_Dokumente_10_12.Text = "Dokumente 10-12"
        '
        'Divider10_2
        '
        Me.Divider10_2.Location = New System.Drawing.Point(104, 129)
        Me.Divider10_2.Name = "Divider10_2"
        Me.Divider10_2.Size = New System.Drawing.Size(250, 10)
        Me.Divider10_2.Style = DividerStyle3
        Me.Divider10_2.TabIndex = 15
        Me.Divider10_2.TabStop = False
        '
        'Divider10_1
        '
        Me.Divider10_1.Location = New System.Drawing.Point(104, 61)
        Me.Divider10_1.Name = "Divider10_1"
        Me.Divider10_1.Size = New System.Drawing.Size(250, 10)
        Me.Divider10_1.Style = DividerStyle4
        Me.Divider10_1.TabIndex = 14
        Me.Divider10_1.TabStop = False
        '
        'lbllokaldok12
        '
        Me.lbllokaldok12.BackColor = System.Drawing.Color.Transparent
        Me.lbllokaldok12.ForeColor = System.Drawing.Color.Black
        Me.lbllokaldok12.Location = New System.Drawing.Point(18, 172)
        Me.lbllokaldok12.Name = "lbllokaldok12"
        Me.lbllokaldok12.Size = New System.Drawing.Size(80, 17)
        LabelStyle22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbllokaldok12.Style = LabelStyle22
        Me.lbllokaldok12.TabIndex = 12
        Me.lbllokaldok12.TabStop = False
        Me.lbllokaldok12.Text = "Dok 12 (lokal)"
        '
        'lblWebDok12
        '
        Me.lblWebDok12.BackColor = System.Drawing.Color.Transparent
        Me.lblWebDok12.ForeColor = System.Drawing.Color.Black
        Me.lblWebDok12.Location = New System.Drawing.Point(18, 145)
        Me.lblWebDok12.Name = "lblWebDok12"
        Me.lblWebDok12.Size = New System.Drawing.Size(80, 17)
        LabelStyle23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWebDok12.Style = LabelStyle23
        Me.lblWebDok12.TabIndex = 11
        Me.lblWebDok12.TabStop = False
        Me.lblWebDok12.Text = "Dok 12 (Web)"
        '
        'lbllokaldok11
        '
        Me.lbllokaldok11.BackColor = System.Drawing.Color.Transparent
        Me.lbllokaldok11.ForeColor = System.Drawing.Color.Black
        Me.lbllokaldok11.Location = New System.Drawing.Point(18, 103)
        Me.lbllokaldok11.Name = "lbllokaldok11"
        Me.lbllokaldok11.Size = New System.Drawing.Size(80, 17)
        LabelStyle24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbllokaldok11.Style = LabelStyle24
        Me.lbllokaldok11.TabIndex = 10
        Me.lbllokaldok11.TabStop = False
        Me.lbllokaldok11.Text = "Dok 11 (lokal)"
        '
        'lblWebDok11
        '
        Me.lblWebDok11.BackColor = System.Drawing.Color.Transparent
        Me.lblWebDok11.ForeColor = System.Drawing.Color.Black
        Me.lblWebDok11.Location = New System.Drawing.Point(18, 77)
        Me.lblWebDok11.Name = "lblWebDok11"
        Me.lblWebDok11.Size = New System.Drawing.Size(80, 17)
        LabelStyle25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWebDok11.Style = LabelStyle25
        Me.lblWebDok11.TabIndex = 9
        Me.lblWebDok11.TabStop = False
        Me.lblWebDok11.Text = "Dok 11 (Web)"
        '
        'lbllokaldok10
        '
        Me.lbllokaldok10.BackColor = System.Drawing.Color.Transparent
        Me.lbllokaldok10.ForeColor = System.Drawing.Color.Black
        Me.lbllokaldok10.Location = New System.Drawing.Point(18, 36)
        Me.lbllokaldok10.Name = "lbllokaldok10"
        Me.lbllokaldok10.Size = New System.Drawing.Size(80, 17)
        LabelStyle26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbllokaldok10.Style = LabelStyle26
        Me.lbllokaldok10.TabIndex = 8
        Me.lbllokaldok10.TabStop = False
        Me.lbllokaldok10.Text = "Dok 10 (lokal)"
        '
        'lblWebDok10
        '
        Me.lblWebDok10.BackColor = System.Drawing.Color.Transparent
        Me.lblWebDok10.ForeColor = System.Drawing.Color.Black
        Me.lblWebDok10.Location = New System.Drawing.Point(18, 9)
        Me.lblWebDok10.Name = "lblWebDok10"
        Me.lblWebDok10.Size = New System.Drawing.Size(80, 17)
        LabelStyle27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWebDok10.Style = LabelStyle27
        Me.lblWebDok10.TabIndex = 7
        Me.lblWebDok10.TabStop = False
        Me.lblWebDok10.Text = "Dok 10 (Web)"
        '
        'txtLokalDok12
        '
        Me.txtLokalDok12.AllowDrop = True
        Me.txtLokalDok12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLokalDok12.Location = New System.Drawing.Point(104, 172)
        Me.txtLokalDok12.Name = "txtLokalDok12"
        Me.txtLokalDok12.Size = New System.Drawing.Size(731, 20)
        Me.txtLokalDok12.TabIndex = 6
        '
        'txtWebDok12
        '
        Me.txtWebDok12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWebDok12.Location = New System.Drawing.Point(104, 145)
        Me.txtWebDok12.Name = "txtWebDok12"
        Me.txtWebDok12.Size = New System.Drawing.Size(731, 20)
        Me.txtWebDok12.TabIndex = 5
        '
        'txtLokalDok11
        '
        Me.txtLokalDok11.AllowDrop = True
        Me.txtLokalDok11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLokalDok11.Location = New System.Drawing.Point(104, 103)
        Me.txtLokalDok11.Name = "txtLokalDok11"
        Me.txtLokalDok11.Size = New System.Drawing.Size(731, 20)
        Me.txtLokalDok11.TabIndex = 4
        '
        'txtWebDok11
        '
        Me.txtWebDok11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWebDok11.Location = New System.Drawing.Point(104, 77)
        Me.txtWebDok11.Name = "txtWebDok11"
        Me.txtWebDok11.Size = New System.Drawing.Size(731, 20)
        Me.txtWebDok11.TabIndex = 3
        '
        'txtLokalDok10
        '
        Me.txtLokalDok10.AllowDrop = True
        Me.txtLokalDok10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLokalDok10.Location = New System.Drawing.Point(104, 36)
        Me.txtLokalDok10.Name = "txtLokalDok10"
        Me.txtLokalDok10.Size = New System.Drawing.Size(731, 20)
        Me.txtLokalDok10.TabIndex = 2
        '
        'txtWebDok10
        '
        Me.txtWebDok10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWebDok10.Location = New System.Drawing.Point(104, 9)
        Me.txtWebDok10.Name = "txtWebDok10"
        Me.txtWebDok10.Size = New System.Drawing.Size(731, 20)
        Me.txtWebDok10.TabIndex = 1
        '
        'TP_Dokumente_1_3
        '
        Me.TP_Dokumente_1_3.Controls.Add(Me.lbllokaldok3)
        Me.TP_Dokumente_1_3.Controls.Add(Me.Divider1_2)
        Me.TP_Dokumente_1_3.Controls.Add(Me.txtLokalDok3)
        Me.TP_Dokumente_1_3.Controls.Add(Me.txtLokalDok2)
        Me.TP_Dokumente_1_3.Controls.Add(Me.lbllokaldok2)
        Me.TP_Dokumente_1_3.Controls.Add(Me.Divider1_1)
        Me.TP_Dokumente_1_3.Controls.Add(Me.lbllokaldok1)
        Me.TP_Dokumente_1_3.Controls.Add(Me.txtLokalDok1)
        Me.TP_Dokumente_1_3.Controls.Add(Me.lblWebDok3)
        Me.TP_Dokumente_1_3.Controls.Add(Me.lblWebDok2)
        Me.TP_Dokumente_1_3.Controls.Add(Me.lblWebDok1)
        Me.TP_Dokumente_1_3.Controls.Add(Me.txtWebDok3)
        Me.TP_Dokumente_1_3.Controls.Add(Me.txtWebDok2)
        Me.TP_Dokumente_1_3.Controls.Add(Me.txtWebDok1)
        Me.TP_Dokumente_1_3.Location = New System.Drawing.Point(1, 22)
        Me.TP_Dokumente_1_3.Name = "TP_Dokumente_1_3"
        Me.TP_Dokumente_1_3.Size = New System.Drawing.Size(754, 234)
        TabControlStyle9.TabButtonStyle = TabButtonStyle9
        Me.TP_Dokumente_1_3.Style = TabControlStyle9
        Me.TP_Dokumente_1_3.TabIndex = 0
        Me.TP_Dokumente_1_3.Text = "Dokumente 1-3"
        '
        'lbllokaldok3
        '
        Me.lbllokaldok3.BackColor = System.Drawing.Color.Transparent
        Me.lbllokaldok3.ForeColor = System.Drawing.Color.Black
        Me.lbllokaldok3.Location = New System.Drawing.Point(18, 172)
        Me.lbllokaldok3.Name = "lbllokaldok3"
        Me.lbllokaldok3.Size = New System.Drawing.Size(80, 17)
        LabelStyle29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbllokaldok3.Style = LabelStyle29
        Me.lbllokaldok3.TabIndex = 100
        Me.lbllokaldok3.TabStop = False
        Me.lbllokaldok3.Text = "Dok 3 (lokal)"
        '
        'Divider1_2
        '
        Me.Divider1_2.Location = New System.Drawing.Point(104, 129)
        Me.Divider1_2.Name = "Divider1_2"
        Me.Divider1_2.Size = New System.Drawing.Size(250, 10)
        Me.Divider1_2.Style = DividerStyle5
        Me.Divider1_2.TabIndex = 98
        Me.Divider1_2.TabStop = False
        '
        'txtLokalDok3
        '
        Me.txtLokalDok3.AllowDrop = True
        Me.txtLokalDok3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLokalDok3.Location = New System.Drawing.Point(104, 172)
        Me.txtLokalDok3.Name = "txtLokalDok3"
        Me.txtLokalDok3.Size = New System.Drawing.Size(626, 20)
        Me.txtLokalDok3.TabIndex = 97
        '
        'txtLokalDok2
        '
        Me.txtLokalDok2.AllowDrop = True
        Me.txtLokalDok2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLokalDok2.Location = New System.Drawing.Point(104, 103)
        Me.txtLokalDok2.Name = "txtLokalDok2"
        Me.txtLokalDok2.Size = New System.Drawing.Size(626, 20)
        Me.txtLokalDok2.TabIndex = 97
        '
        'lbllokaldok2
        '
        Me.lbllokaldok2.BackColor = System.Drawing.Color.Transparent
        Me.lbllokaldok2.ForeColor = System.Drawing.Color.Black
        Me.lbllokaldok2.Location = New System.Drawing.Point(18, 103)
        Me.lbllokaldok2.Name = "lbllokaldok2"
        Me.lbllokaldok2.Size = New System.Drawing.Size(80, 17)
        LabelStyle30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbllokaldok2.Style = LabelStyle30
        Me.lbllokaldok2.TabIndex = 96
        Me.lbllokaldok2.TabStop = False
        Me.lbllokaldok2.Text = "Dok 2 (lokal)"
        '
        'Divider1_1
        '
        Me.Divider1_1.Location = New System.Drawing.Point(104, 61)
        Me.Divider1_1.Name = "Divider1_1"
        Me.Divider1_1.Size = New System.Drawing.Size(250, 10)
        Me.Divider1_1.Style = DividerStyle6
        Me.Divider1_1.TabIndex = 95
        Me.Divider1_1.TabStop = False
        '
        'lbllokaldok1
        '
        Me.lbllokaldok1.BackColor = System.Drawing.Color.Transparent
        Me.lbllokaldok1.ForeColor = System.Drawing.Color.Black
        Me.lbllokaldok1.Location = New System.Drawing.Point(18, 36)
        Me.lbllokaldok1.Name = "lbllokaldok1"
        Me.lbllokaldok1.Size = New System.Drawing.Size(80, 17)
        LabelStyle31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbllokaldok1.Style = LabelStyle31
        Me.lbllokaldok1.TabIndex = 94
        Me.lbllokaldok1.TabStop = False
        Me.lbllokaldok1.Text = "Dok 1 (lokal)"
        '
        'txtLokalDok1
        '
        Me.txtLokalDok1.AllowDrop = True
        Me.txtLokalDok1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLokalDok1.Location = New System.Drawing.Point(104, 36)
        Me.txtLokalDok1.Name = "txtLokalDok1"
        Me.txtLokalDok1.Size = New System.Drawing.Size(626, 20)
        Me.txtLokalDok1.TabIndex = 93
        '
        'lblWebDok3
        '
        Me.lblWebDok3.BackColor = System.Drawing.Color.Transparent
        Me.lblWebDok3.ForeColor = System.Drawing.Color.Black
        Me.lblWebDok3.Location = New System.Drawing.Point(18, 145)
        Me.lblWebDok3.Name = "lblWebDok3"
        Me.lblWebDok3.Size = New System.Drawing.Size(80, 17)
        LabelStyle32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWebDok3.Style = LabelStyle32
        Me.lblWebDok3.TabIndex = 88
        Me.lblWebDok3.TabStop = False
        Me.lblWebDok3.Text = "Dok 3 (Web)"
        '
        'lblWebDok2
        '
        Me.lblWebDok2.BackColor = System.Drawing.Color.Transparent
        Me.lblWebDok2.ForeColor = System.Drawing.Color.Black
        Me.lblWebDok2.Location = New System.Drawing.Point(18, 77)
        Me.lblWebDok2.Name = "lblWebDok2"
        Me.lblWebDok2.Size = New System.Drawing.Size(80, 17)
        LabelStyle33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWebDok2.Style = LabelStyle33
        Me.lblWebDok2.TabIndex = 87
        Me.lblWebDok2.TabStop = False
        Me.lblWebDok2.Text = "Dok 2 (Web)"
        '
        'lblWebDok1
        '
        Me.lblWebDok1.BackColor = System.Drawing.Color.Transparent
        Me.lblWebDok1.ForeColor = System.Drawing.Color.Black
        Me.lblWebDok1.Location = New System.Drawing.Point(18, 9)
        Me.lblWebDok1.Name = "lblWebDok1"
        Me.lblWebDok1.Size = New System.Drawing.Size(80, 17)
        LabelStyle34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWebDok1.Style = LabelStyle34
        Me.lblWebDok1.TabIndex = 86
        Me.lblWebDok1.TabStop = False
        Me.lblWebDok1.Text = "Dok 1 (Web)"
        '
        'txtWebDok3
        '
        Me.txtWebDok3.AllowDrop = True
        Me.txtWebDok3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWebDok3.Location = New System.Drawing.Point(104, 145)
        Me.txtWebDok3.Name = "txtWebDok3"
        Me.txtWebDok3.Size = New System.Drawing.Size(626, 20)
        Me.txtWebDok3.TabIndex = 80
        '
        'txtWebDok2
        '
        Me.txtWebDok2.AllowDrop = True
        Me.txtWebDok2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWebDok2.Location = New System.Drawing.Point(104, 77)
        Me.txtWebDok2.Name = "txtWebDok2"
        Me.txtWebDok2.Size = New System.Drawing.Size(626, 20)
        Me.txtWebDok2.TabIndex = 76
        '
        'txtWebDok1
        '
        Me.txtWebDok1.AllowDrop = True
        Me.txtWebDok1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWebDok1.BackColor = System.Drawing.Color.LightGreen
        Me.txtWebDok1.Location = New System.Drawing.Point(104, 9)
        Me.txtWebDok1.Name = "txtWebDok1"
        Me.txtWebDok1.Size = New System.Drawing.Size(626, 20)
        Me.txtWebDok1.TabIndex = 73
        '
        'TP_Dokumente_4_6
        '
        Me.TP_Dokumente_4_6.Controls.Add(Me.txtLokalDok6)
        Me.TP_Dokumente_4_6.Controls.Add(Me.txtWebDok6)
        Me.TP_Dokumente_4_6.Controls.Add(Me.txtLokalDok5)
        Me.TP_Dokumente_4_6.Controls.Add(Me.txtWebDok5)
        Me.TP_Dokumente_4_6.Controls.Add(Me.txtLokalDok4)
        Me.TP_Dokumente_4_6.Controls.Add(Me.txtWebDok4)
        Me.TP_Dokumente_4_6.Controls.Add(Me.Divider4_2)
        Me.TP_Dokumente_4_6.Controls.Add(Me.Divider4_1)
        Me.TP_Dokumente_4_6.Controls.Add(Me.lbllokaldok6)
        Me.TP_Dokumente_4_6.Controls.Add(Me.lblWebDok6)
        Me.TP_Dokumente_4_6.Controls.Add(Me.lbllokaldok5)
        Me.TP_Dokumente_4_6.Controls.Add(Me.lblWebDok5)
        Me.TP_Dokumente_4_6.Controls.Add(Me.lbllokaldok4)
        Me.TP_Dokumente_4_6.Controls.Add(Me.lblWebDok4)
        Me.TP_Dokumente_4_6.Location = New System.Drawing.Point(1, 22)
        Me.TP_Dokumente_4_6.Name = "TP_Dokumente_4_6"
        Me.TP_Dokumente_4_6.Size = New System.Drawing.Size(859, 234)
        TabControlStyle10.TabButtonStyle = TabButtonStyle10
        Me.TP_Dokumente_4_6.Style = TabControlStyle10
        Me.TP_Dokumente_4_6.TabIndex = 2
        Me.TP_Dokumente_4_6.Text = "Dokumente 4-6"
        '
        'txtLokalDok6
        '
        Me.txtLokalDok6.AllowDrop = True
        Me.txtLokalDok6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLokalDok6.Location = New System.Drawing.Point(104, 172)
        Me.txtLokalDok6.Name = "txtLokalDok6"
        Me.txtLokalDok6.Size = New System.Drawing.Size(731, 20)
        Me.txtLokalDok6.TabIndex = 14
        '
        'txtWebDok6
        '
        Me.txtWebDok6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWebDok6.Location = New System.Drawing.Point(104, 145)
        Me.txtWebDok6.Name = "txtWebDok6"
        Me.txtWebDok6.Size = New System.Drawing.Size(731, 20)
        Me.txtWebDok6.TabIndex = 13
        '
        'txtLokalDok5
        '
        Me.txtLokalDok5.AllowDrop = True
        Me.txtLokalDok5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLokalDok5.Location = New System.Drawing.Point(104, 103)
        Me.txtLokalDok5.Name = "txtLokalDok5"
        Me.txtLokalDok5.Size = New System.Drawing.Size(731, 20)
        Me.txtLokalDok5.TabIndex = 12
        '
        'txtWebDok5
        '
        Me.txtWebDok5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWebDok5.Location = New System.Drawing.Point(104, 77)
        Me.txtWebDok5.Name = "txtWebDok5"
        Me.txtWebDok5.Size = New System.Drawing.Size(731, 20)
        Me.txtWebDok5.TabIndex = 11
        '
        'txtLokalDok4
        '
        Me.txtLokalDok4.AllowDrop = True
        Me.txtLokalDok4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLokalDok4.Location = New System.Drawing.Point(104, 36)
        Me.txtLokalDok4.Name = "txtLokalDok4"
        Me.txtLokalDok4.Size = New System.Drawing.Size(731, 20)
        Me.txtLokalDok4.TabIndex = 10
        '
        'txtWebDok4
        '
        Me.txtWebDok4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWebDok4.Location = New System.Drawing.Point(104, 9)
        Me.txtWebDok4.Name = "txtWebDok4"
        Me.txtWebDok4.Size = New System.Drawing.Size(731, 20)
        Me.txtWebDok4.TabIndex = 9
        '
        'Divider4_2
        '
        Me.Divider4_2.Location = New System.Drawing.Point(104, 129)
        Me.Divider4_2.Name = "Divider4_2"
        Me.Divider4_2.Size = New System.Drawing.Size(250, 10)
        Me.Divider4_2.Style = DividerStyle7
        Me.Divider4_2.TabIndex = 8
        Me.Divider4_2.TabStop = False
        '
        'Divider4_1
        '
        Me.Divider4_1.Location = New System.Drawing.Point(104, 61)
        Me.Divider4_1.Name = "Divider4_1"
        Me.Divider4_1.Size = New System.Drawing.Size(250, 10)
        Me.Divider4_1.Style = DividerStyle8
        Me.Divider4_1.TabIndex = 7
        Me.Divider4_1.TabStop = False
        '
        'lbllokaldok6
        '
        Me.lbllokaldok6.BackColor = System.Drawing.Color.Transparent
        Me.lbllokaldok6.ForeColor = System.Drawing.Color.Black
        Me.lbllokaldok6.Location = New System.Drawing.Point(18, 172)
        Me.lbllokaldok6.Name = "lbllokaldok6"
        Me.lbllokaldok6.Size = New System.Drawing.Size(80, 17)
        LabelStyle36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbllokaldok6.Style = LabelStyle36
        Me.lbllokaldok6.TabIndex = 6
        Me.lbllokaldok6.TabStop = False
        Me.lbllokaldok6.Text = "Dok 6 (lokal)"
        '
        'lblWebDok6
        '
        Me.lblWebDok6.BackColor = System.Drawing.Color.Transparent
        Me.lblWebDok6.ForeColor = System.Drawing.Color.Black
        Me.lblWebDok6.Location = New System.Drawing.Point(18, 145)
        Me.lblWebDok6.Name = "lblWebDok6"
        Me.lblWebDok6.Size = New System.Drawing.Size(80, 17)
        LabelStyle37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWebDok6.Style = LabelStyle37
        Me.lblWebDok6.TabIndex = 5
        Me.lblWebDok6.TabStop = False
        Me.lblWebDok6.Text = "Dok 6 (Web)"
        '
        'lbllokaldok5
        '
        Me.lbllokaldok5.BackColor = System.Drawing.Color.Transparent
        Me.lbllokaldok5.ForeColor = System.Drawing.Color.Black
        Me.lbllokaldok5.Location = New System.Drawing.Point(18, 103)
        Me.lbllokaldok5.Name = "lbllokaldok5"
        Me.lbllokaldok5.Size = New System.Drawing.Size(80, 17)
        LabelStyle38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbllokaldok5.Style = LabelStyle38
        Me.lbllokaldok5.TabIndex = 4
        Me.lbllokaldok5.TabStop = False
        Me.lbllokaldok5.Text = "Dok 5 (lokal)"
        '
        'lblWebDok5
        '
        Me.lblWebDok5.BackColor = System.Drawing.Color.Transparent
        Me.lblWebDok5.ForeColor = System.Drawing.Color.Black
        Me.lblWebDok5.Location = New System.Drawing.Point(18, 77)
        Me.lblWebDok5.Name = "lblWebDok5"
        Me.lblWebDok5.Size = New System.Drawing.Size(80, 17)
        LabelStyle39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWebDok5.Style = LabelStyle39
        Me.lblWebDok5.TabIndex = 3
        Me.lblWebDok5.TabStop = False
        Me.lblWebDok5.Text = "Dok 5 (Web)"
        '
        'lbllokaldok4
        '
        Me.lbllokaldok4.BackColor = System.Drawing.Color.Transparent
        Me.lbllokaldok4.ForeColor = System.Drawing.Color.Black
        Me.lbllokaldok4.Location = New System.Drawing.Point(18, 36)
        Me.lbllokaldok4.Name = "lbllokaldok4"
        Me.lbllokaldok4.Size = New System.Drawing.Size(80, 17)
        LabelStyle40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbllokaldok4.Style = LabelStyle40
        Me.lbllokaldok4.TabIndex = 2
        Me.lbllokaldok4.TabStop = False
        Me.lbllokaldok4.Text = "Dok 4 (lokal)"
        '
        'lblWebDok4
        '
        Me.lblWebDok4.BackColor = System.Drawing.Color.Transparent
        Me.lblWebDok4.ForeColor = System.Drawing.Color.Black
        Me.lblWebDok4.Location = New System.Drawing.Point(18, 9)
        Me.lblWebDok4.Name = "lblWebDok4"
        Me.lblWebDok4.Size = New System.Drawing.Size(80, 17)
        LabelStyle41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWebDok4.Style = LabelStyle41
        Me.lblWebDok4.TabIndex = 1
        Me.lblWebDok4.TabStop = False
        Me.lblWebDok4.Text = "Dok 4 (Web)"
        '
        'TP_Dokumente_7_9
        '
        Me.TP_Dokumente_7_9.Controls.Add(Me.txtLokalDok9)
        Me.TP_Dokumente_7_9.Controls.Add(Me.txtWebDok9)
        Me.TP_Dokumente_7_9.Controls.Add(Me.txtLokalDok8)
        Me.TP_Dokumente_7_9.Controls.Add(Me.txtWebDok8)
        Me.TP_Dokumente_7_9.Controls.Add(Me.txtLokalDok7)
        Me.TP_Dokumente_7_9.Controls.Add(Me.txtWebDok7)
        Me.TP_Dokumente_7_9.Controls.Add(Me.Divider7_2)
        Me.TP_Dokumente_7_9.Controls.Add(Me.Divider7_1)
        Me.TP_Dokumente_7_9.Controls.Add(Me.lbllokaldok9)
        Me.TP_Dokumente_7_9.Controls.Add(Me.lblWebDok9)
        Me.TP_Dokumente_7_9.Controls.Add(Me.lbllokaldok8)
        Me.TP_Dokumente_7_9.Controls.Add(Me.lblWebDok8)
        Me.TP_Dokumente_7_9.Controls.Add(Me.lbllokaldok7)
        Me.TP_Dokumente_7_9.Controls.Add(Me.lblWebDok7)
        Me.TP_Dokumente_7_9.Location = New System.Drawing.Point(1, 22)
        Me.TP_Dokumente_7_9.Name = "TP_Dokumente_7_9"
        Me.TP_Dokumente_7_9.Size = New System.Drawing.Size(859, 234)
        TabControlStyle11.TabButtonStyle = TabButtonStyle11
        Me.TP_Dokumente_7_9.Style = TabControlStyle11
        Me.TP_Dokumente_7_9.TabIndex = 3
        Me.TP_Dokumente_7_9.Text = "Dokumente 7-9"
        '
        'txtLokalDok9
        '
        Me.txtLokalDok9.AllowDrop = True
        Me.txtLokalDok9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLokalDok9.Location = New System.Drawing.Point(104, 172)
        Me.txtLokalDok9.Name = "txtLokalDok9"
        Me.txtLokalDok9.Size = New System.Drawing.Size(731, 20)
        Me.txtLokalDok9.TabIndex = 14
        '
        'txtWebDok9
        '
        Me.txtWebDok9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWebDok9.Location = New System.Drawing.Point(104, 145)
        Me.txtWebDok9.Name = "txtWebDok9"
        Me.txtWebDok9.Size = New System.Drawing.Size(731, 20)
        Me.txtWebDok9.TabIndex = 13
        '
        'txtLokalDok8
        '
        Me.txtLokalDok8.AllowDrop = True
        Me.txtLokalDok8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLokalDok8.Location = New System.Drawing.Point(104, 103)
        Me.txtLokalDok8.Name = "txtLokalDok8"
        Me.txtLokalDok8.Size = New System.Drawing.Size(731, 20)
        Me.txtLokalDok8.TabIndex = 12
        '
        'txtWebDok8
        '
        Me.txtWebDok8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWebDok8.Location = New System.Drawing.Point(104, 77)
        Me.txtWebDok8.Name = "txtWebDok8"
        Me.txtWebDok8.Size = New System.Drawing.Size(731, 20)
        Me.txtWebDok8.TabIndex = 11
        '
        'txtLokalDok7
        '
        Me.txtLokalDok7.AllowDrop = True
        Me.txtLokalDok7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLokalDok7.Location = New System.Drawing.Point(104, 36)
        Me.txtLokalDok7.Name = "txtLokalDok7"
        Me.txtLokalDok7.Size = New System.Drawing.Size(731, 20)
        Me.txtLokalDok7.TabIndex = 10
        '
        'txtWebDok7
        '
        Me.txtWebDok7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWebDok7.Location = New System.Drawing.Point(104, 9)
        Me.txtWebDok7.Name = "txtWebDok7"
        Me.txtWebDok7.Size = New System.Drawing.Size(731, 20)
        Me.txtWebDok7.TabIndex = 9
        '
        'Divider7_2
        '
        Me.Divider7_2.Location = New System.Drawing.Point(104, 129)
        Me.Divider7_2.Name = "Divider7_2"
        Me.Divider7_2.Size = New System.Drawing.Size(250, 10)
        Me.Divider7_2.Style = DividerStyle9
        Me.Divider7_2.TabIndex = 8
        Me.Divider7_2.TabStop = False
        '
        'Divider7_1
        '
        Me.Divider7_1.Location = New System.Drawing.Point(104, 61)
        Me.Divider7_1.Name = "Divider7_1"
        Me.Divider7_1.Size = New System.Drawing.Size(250, 10)
        Me.Divider7_1.Style = DividerStyle10
        Me.Divider7_1.TabIndex = 7
        Me.Divider7_1.TabStop = False
        '
        'lbllokaldok9
        '
        Me.lbllokaldok9.BackColor = System.Drawing.Color.Transparent
        Me.lbllokaldok9.ForeColor = System.Drawing.Color.Black
        Me.lbllokaldok9.Location = New System.Drawing.Point(18, 172)
        Me.lbllokaldok9.Name = "lbllokaldok9"
        Me.lbllokaldok9.Size = New System.Drawing.Size(80, 17)
        LabelStyle43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbllokaldok9.Style = LabelStyle43
        Me.lbllokaldok9.TabIndex = 6
        Me.lbllokaldok9.TabStop = False
        Me.lbllokaldok9.Text = "Dok 9 (lokal)"
        '
        'lblWebDok9
        '
        Me.lblWebDok9.BackColor = System.Drawing.Color.Transparent
        Me.lblWebDok9.ForeColor = System.Drawing.Color.Black
        Me.lblWebDok9.Location = New System.Drawing.Point(18, 145)
        Me.lblWebDok9.Name = "lblWebDok9"
        Me.lblWebDok9.Size = New System.Drawing.Size(80, 17)
        LabelStyle44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWebDok9.Style = LabelStyle44
        Me.lblWebDok9.TabIndex = 5
        Me.lblWebDok9.TabStop = False
        Me.lblWebDok9.Text = "Dok 9 (Web)"
        '
        'lbllokaldok8
        '
        Me.lbllokaldok8.BackColor = System.Drawing.Color.Transparent
        Me.lbllokaldok8.ForeColor = System.Drawing.Color.Black
        Me.lbllokaldok8.Location = New System.Drawing.Point(18, 103)
        Me.lbllokaldok8.Name = "lbllokaldok8"
        Me.lbllokaldok8.Size = New System.Drawing.Size(80, 17)
        LabelStyle45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbllokaldok8.Style = LabelStyle45
        Me.lbllokaldok8.TabIndex = 4
        Me.lbllokaldok8.TabStop = False
        Me.lbllokaldok8.Text = "Dok 8 (lokal)"
        '
        'lblWebDok8
        '
        Me.lblWebDok8.BackColor = System.Drawing.Color.Transparent
        Me.lblWebDok8.ForeColor = System.Drawing.Color.Black
        Me.lblWebDok8.Location = New System.Drawing.Point(18, 77)
        Me.lblWebDok8.Name = "lblWebDok8"
        Me.lblWebDok8.Size = New System.Drawing.Size(80, 17)
        LabelStyle46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWebDok8.Style = LabelStyle46
        Me.lblWebDok8.TabIndex = 3
        Me.lblWebDok8.TabStop = False
        Me.lblWebDok8.Text = "Dok 8 (Web)"
        '
        'lbllokaldok7
        '
        Me.lbllokaldok7.BackColor = System.Drawing.Color.Transparent
        Me.lbllokaldok7.ForeColor = System.Drawing.Color.Black
        Me.lbllokaldok7.Location = New System.Drawing.Point(18, 36)
        Me.lbllokaldok7.Name = "lbllokaldok7"
        Me.lbllokaldok7.Size = New System.Drawing.Size(80, 17)
        LabelStyle47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbllokaldok7.Style = LabelStyle47
        Me.lbllokaldok7.TabIndex = 2
        Me.lbllokaldok7.TabStop = False
        Me.lbllokaldok7.Text = "Dok 7 (lokal)"
        '
        'lblWebDok7
        '
        Me.lblWebDok7.BackColor = System.Drawing.Color.Transparent
        Me.lblWebDok7.ForeColor = System.Drawing.Color.Black
        Me.lblWebDok7.Location = New System.Drawing.Point(18, 9)
        Me.lblWebDok7.Name = "lblWebDok7"
        Me.lblWebDok7.Size = New System.Drawing.Size(80, 17)
        LabelStyle48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWebDok7.Style = LabelStyle48
        Me.lblWebDok7.TabIndex = 1
        Me.lblWebDok7.TabStop = False
        Me.lblWebDok7.Text = "Dok 7 (Web)"
        '
        'TP_Dokumente10_12
        '
        Me.TP_Dokumente10_12.Location = New System.Drawing.Point(1, 22)
        Me.TP_Dokumente10_12.Name = "TP_Dokumente10_12"
        Me.TP_Dokumente10_12.Size = New System.Drawing.Size(948, 186)
        TabControlStyle12.TabButtonStyle = TabButtonStyle12
        Me.TP_Dokumente10_12.Style = TabControlStyle12
        Me.TP_Dokumente10_12.TabIndex = 3
        Me.TP_Dokumente10_12.Text = "Dokumente 10-12"
        '
        'lblVorschauLabel
        '
        Me.lblVorschauLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblVorschauLabel.ForeColor = System.Drawing.Color.Black
        Me.lblVorschauLabel.Location = New System.Drawing.Point(365, 194)
        Me.lblVorschauLabel.Name = "lblVorschauLabel"
        Me.lblVorschauLabel.Size = New System.Drawing.Size(62, 19)
        LabelStyle42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVorschauLabel.Style = LabelStyle42
        Me.lblVorschauLabel.TabIndex = 167
        Me.lblVorschauLabel.TabStop = False
        Me.lblVorschauLabel.Text = "Vorschau"
        Me.lblVorschauLabel.Visible = False
        '
        'lblVorschau
        '
        Me.lblVorschau.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVorschau.BackColor = System.Drawing.Color.Pink
        Me.lblVorschau.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVorschau.Location = New System.Drawing.Point(433, 191)
        Me.lblVorschau.Name = "lblVorschau"
        Me.lblVorschau.Size = New System.Drawing.Size(310, 22)
        Me.lblVorschau.TabIndex = 166
        Me.lblVorschau.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblVorschau.Visible = False
        '
        'cmdDateieinstellungübernehmen
        '
        Me.cmdDateieinstellungübernehmen.Description = Nothing
        Me.cmdDateieinstellungübernehmen.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdDateieinstellungübernehmen.Location = New System.Drawing.Point(357, 62)
        Me.cmdDateieinstellungübernehmen.Name = "cmdDateieinstellungübernehmen"
        Me.cmdDateieinstellungübernehmen.Size = New System.Drawing.Size(245, 17)
        ButtonStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDateieinstellungübernehmen.Style = ButtonStyle6
        Me.cmdDateieinstellungübernehmen.TabIndex = 168
        Me.cmdDateieinstellungübernehmen.Text = "von Feldeinstellung übernehmen"
        '
        'cmdDokVorschau
        '
        Me.cmdDokVorschau.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDokVorschau.Description = Nothing
        Me.cmdDokVorschau.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdDokVorschau.Image = My.Resources.Resources.world
        Me.cmdDokVorschau.Location = New System.Drawing.Point(747, 193)
        Me.cmdDokVorschau.Name = "cmdDokVorschau"
        Me.cmdDokVorschau.Size = New System.Drawing.Size(20, 20)
        ButtonStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDokVorschau.Style = ButtonStyle7
        Me.cmdDokVorschau.TabIndex = 169
        Me.cmdDokVorschau.Visible = False
        '
        'chkDokWebShopKz
        '
        Me.chkDokWebShopKz.Description = Nothing
        Me.chkDokWebShopKz.Location = New System.Drawing.Point(433, 219)
        Me.chkDokWebShopKz.Name = "chkDokWebShopKz"
        Me.chkDokWebShopKz.Size = New System.Drawing.Size(389, 20)
        CheckBoxStyle7.CheckStyle = CheckSignStyle7
        CheckBoxStyle7.LabelStyle = CheckBoxLabelStyle7
        Me.chkDokWebShopKz.Style = CheckBoxStyle7
        Me.chkDokWebShopKz.TabIndex = 170
        Me.chkDokWebShopKz.Text = "Haken ""Dokument für Webshop bereitstellen"" setzen"
        '
        'cmdFX_LL
        '
        Me.cmdFX_LL.Description = Nothing
        Me.cmdFX_LL.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdFX_LL.Enabled = False
        Me.cmdFX_LL.Image = My.Resources.Resources.FunctionHS
        Me.cmdFX_LL.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdFX_LL.Location = New System.Drawing.Point(357, 219)
        Me.cmdFX_LL.Name = "cmdFX_LL"
        Me.cmdFX_LL.Size = New System.Drawing.Size(53, 20)
        ButtonStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFX_LL.Style = ButtonStyle8
        Me.cmdFX_LL.TabIndex = 180
        '
        'ComboLOKALDATEIDokumenteVar
        '
        Me.ComboLOKALDATEIDokumenteVar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboLOKALDATEIDokumenteVar.FormattingEnabled = True
        Me.ComboLOKALDATEIDokumenteVar.Items.AddRange(New Object() {"Var 1", "Var 2"})
        Me.ComboLOKALDATEIDokumenteVar.Location = New System.Drawing.Point(466, 144)
        Me.ComboLOKALDATEIDokumenteVar.Name = "ComboLOKALDATEIDokumenteVar"
        Me.ComboLOKALDATEIDokumenteVar.Size = New System.Drawing.Size(72, 21)
        Me.ComboLOKALDATEIDokumenteVar.TabIndex = 188
        '
        'ComboLOKALDATEIDokumenteCode
        '
        Me.ComboLOKALDATEIDokumenteCode.FormattingEnabled = True
        Me.ComboLOKALDATEIDokumenteCode.Location = New System.Drawing.Point(358, 143)
        Me.ComboLOKALDATEIDokumenteCode.Name = "ComboLOKALDATEIDokumenteCode"
        Me.ComboLOKALDATEIDokumenteCode.Size = New System.Drawing.Size(102, 21)
        Me.ComboLOKALDATEIDokumenteCode.TabIndex = 187
        '
        'ComboLokaldateiDokumenteTyp
        '
        Me.ComboLokaldateiDokumenteTyp.FormattingEnabled = True
        Me.ComboLokaldateiDokumenteTyp.Items.AddRange(New Object() {"csv", "dbf", "xls"})
        Me.ComboLokaldateiDokumenteTyp.Location = New System.Drawing.Point(13, 144)
        Me.ComboLokaldateiDokumenteTyp.Name = "ComboLokaldateiDokumenteTyp"
        Me.ComboLokaldateiDokumenteTyp.Size = New System.Drawing.Size(74, 21)
        Me.ComboLokaldateiDokumenteTyp.TabIndex = 186
        '
        'FrmEinstLiefDokumente
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(803, 506)
        Me.Controls.Add(Me.ComboLOKALDATEIDokumenteVar)
        Me.Controls.Add(Me.ComboLOKALDATEIDokumenteCode)
        Me.Controls.Add(Me.ComboLokaldateiDokumenteTyp)
        Me.Controls.Add(Me.cmdFX_LL)
        Me.Controls.Add(Me.chkDokWebShopKz)
        Me.Controls.Add(Me.cmdDokVorschau)
        Me.Controls.Add(Me.cmdDateieinstellungübernehmen)
        Me.Controls.Add(Me.lblVorschau)
        Me.Controls.Add(Me.TC_Dokumente)
        Me.Controls.Add(Me.LBLLOKALDATEIDokumenteVar)
        Me.Controls.Add(Me.lblLOKALDATEIDokumenteQuote)
        Me.Controls.Add(Me.txtLOKALDATEIDokumenteQuote)
        Me.Controls.Add(Me.txtLokaldateiDokumenteArtNr)
        Me.Controls.Add(Me.lblLOKALDATEIDokumenteCode)
        Me.Controls.Add(Me.lblWebDokumente_Überschrift)
        Me.Controls.Add(Me.lblLokaldateiDokumenteArtNr)
        Me.Controls.Add(Me.lblLOKALDATEIDokumenteTRENNER)
        Me.Controls.Add(Me.lblLokaldateiDokumenteTyp)
        Me.Controls.Add(Me.lblLokaldateiDokumente)
        Me.Controls.Add(Me.lblDokumentekuerzel)
        Me.Controls.Add(Me.cmdDokumenteVorschau)
        Me.Controls.Add(Me.chkLokaldateiDokumenteHasHeader)
        Me.Controls.Add(Me.txtLOKALDATEIDokumenteTRENNER)
        Me.Controls.Add(Me.cmdLokaldateiDokumente)
        Me.Controls.Add(Me.txtLokaldateiDokumente)
        Me.Controls.Add(Me.chkImportDokumente)
        Me.Controls.Add(Me.lblHinweis)
        Me.Controls.Add(Me.lblVorschauLabel)
        Me.Name = "FrmEinstLiefDokumente"
        Me.Text = "FrmEinstLiefDokumente"
        CType(Me.lblHinweis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LBLLOKALDATEIDokumenteVar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLOKALDATEIDokumenteQuote, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLOKALDATEIDokumenteQuote, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLOKALDATEIDokumenteCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWebDokumente_Überschrift, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLokaldateiDokumenteArtNr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLOKALDATEIDokumenteTRENNER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLokaldateiDokumenteTyp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLokaldateiDokumente, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDokumentekuerzel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdDokumenteVorschau, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLOKALDATEIDokumenteTRENNER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdLokaldateiDokumente, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLokaldateiDokumente, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TC_Dokumente, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TC_Dokumente.ResumeLayout(False)
        Me.TP_Dokumente_10_12.ResumeLayout(False)
        Me.TP_Dokumente_10_12.PerformLayout()
        CType(Me.lbllokaldok12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWebDok12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbllokaldok11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWebDok11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbllokaldok10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWebDok10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TP_Dokumente_1_3.ResumeLayout(False)
        Me.TP_Dokumente_1_3.PerformLayout()
        CType(Me.lbllokaldok3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbllokaldok2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbllokaldok1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWebDok3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWebDok2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWebDok1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TP_Dokumente_4_6.ResumeLayout(False)
        Me.TP_Dokumente_4_6.PerformLayout()
        CType(Me.lbllokaldok6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWebDok6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbllokaldok5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWebDok5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbllokaldok4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWebDok4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TP_Dokumente_7_9.ResumeLayout(False)
        Me.TP_Dokumente_7_9.PerformLayout()
        CType(Me.lbllokaldok9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWebDok9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbllokaldok8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWebDok8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbllokaldok7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWebDok7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblVorschauLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdDateieinstellungübernehmen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdDokVorschau, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdFX_LL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblHinweis As PureComponents.EntrySet.Controls.Label
    Friend WithEvents LBLLOKALDATEIDokumenteVar As PureComponents.EntrySet.Controls.Label
    Friend WithEvents lblLOKALDATEIDokumenteQuote As PureComponents.EntrySet.Controls.Label
    Friend WithEvents txtLOKALDATEIDokumenteQuote As PureComponents.EntrySet.Controls.EditBox
    Friend WithEvents txtLokaldateiDokumenteArtNr As System.Windows.Forms.TextBox
    Friend WithEvents lblLOKALDATEIDokumenteCode As PureComponents.EntrySet.Controls.Label
    Friend WithEvents lblWebDokumente_Überschrift As PureComponents.EntrySet.Controls.Label
    Friend WithEvents lblLokaldateiDokumenteArtNr As PureComponents.EntrySet.Controls.Label
    Friend WithEvents lblLOKALDATEIDokumenteTRENNER As PureComponents.EntrySet.Controls.Label
    Friend WithEvents lblLokaldateiDokumenteTyp As PureComponents.EntrySet.Controls.Label
    Friend WithEvents lblLokaldateiDokumente As PureComponents.EntrySet.Controls.Label
    Friend WithEvents lblDokumentekuerzel As PureComponents.EntrySet.Controls.Label
    Friend WithEvents cmdDokumenteVorschau As PureComponents.EntrySet.Controls.Button
    Friend WithEvents chkLokaldateiDokumenteHasHeader As PureComponents.EntrySet.Controls.CheckBox
    Friend WithEvents txtLOKALDATEIDokumenteTRENNER As PureComponents.EntrySet.Controls.EditBox
    Friend WithEvents cmdLokaldateiDokumente As PureComponents.EntrySet.Controls.Button
    Friend WithEvents txtLokaldateiDokumente As PureComponents.EntrySet.Controls.EditBox
    Friend WithEvents chkImportDokumente As PureComponents.EntrySet.Controls.CheckBox
    Friend WithEvents TC_Dokumente As PureComponents.EntrySet.Controls.TabControl
    Friend WithEvents TP_Dokumente_1_3 As PureComponents.EntrySet.Controls.TabPage
    Friend WithEvents TP_Dokumente10_12 As PureComponents.EntrySet.Controls.TabPage
    Friend WithEvents txtWebDok3 As System.Windows.Forms.TextBox
    Friend WithEvents txtWebDok2 As System.Windows.Forms.TextBox
    Friend WithEvents txtWebDok1 As System.Windows.Forms.TextBox
    Friend WithEvents lblWebDok1 As PureComponents.EntrySet.Controls.Label
    Friend WithEvents lblWebDok3 As PureComponents.EntrySet.Controls.Label
    Friend WithEvents lblWebDok2 As PureComponents.EntrySet.Controls.Label
    Friend WithEvents lblVorschauLabel As PureComponents.EntrySet.Controls.Label
    Friend WithEvents lblVorschau As System.Windows.Forms.Label
    Friend WithEvents cmdDateieinstellungübernehmen As PureComponents.EntrySet.Controls.Button
    Friend WithEvents TP_Dokumente_4_6 As PureComponents.EntrySet.Controls.TabPage
    Friend WithEvents TP_Dokumente_7_9 As PureComponents.EntrySet.Controls.TabPage
    Friend WithEvents Divider1_2 As PureComponents.EntrySet.Controls.Divider
    Friend WithEvents txtLokalDok2 As System.Windows.Forms.TextBox
    Friend WithEvents lbllokaldok2 As PureComponents.EntrySet.Controls.Label
    Friend WithEvents Divider1_1 As PureComponents.EntrySet.Controls.Divider
    Friend WithEvents lbllokaldok1 As PureComponents.EntrySet.Controls.Label
    Friend WithEvents txtLokalDok1 As System.Windows.Forms.TextBox
    Friend WithEvents lbllokaldok3 As PureComponents.EntrySet.Controls.Label
    Friend WithEvents TP_Dokumente_10_12 As PureComponents.EntrySet.Controls.TabPage
    Friend WithEvents lbllokaldok6 As PureComponents.EntrySet.Controls.Label
    Friend WithEvents lblWebDok6 As PureComponents.EntrySet.Controls.Label
    Friend WithEvents lbllokaldok5 As PureComponents.EntrySet.Controls.Label
    Friend WithEvents lblWebDok5 As PureComponents.EntrySet.Controls.Label
    Friend WithEvents lbllokaldok4 As PureComponents.EntrySet.Controls.Label
    Friend WithEvents lblWebDok4 As PureComponents.EntrySet.Controls.Label
    Friend WithEvents txtLokalDok6 As System.Windows.Forms.TextBox
    Friend WithEvents txtWebDok6 As System.Windows.Forms.TextBox
    Friend WithEvents txtLokalDok5 As System.Windows.Forms.TextBox
    Friend WithEvents txtWebDok5 As System.Windows.Forms.TextBox
    Friend WithEvents txtLokalDok4 As System.Windows.Forms.TextBox
    Friend WithEvents txtWebDok4 As System.Windows.Forms.TextBox
    Friend WithEvents Divider4_2 As PureComponents.EntrySet.Controls.Divider
    Friend WithEvents Divider4_1 As PureComponents.EntrySet.Controls.Divider
    Friend WithEvents txtLokalDok9 As System.Windows.Forms.TextBox
    Friend WithEvents txtWebDok9 As System.Windows.Forms.TextBox
    Friend WithEvents txtLokalDok8 As System.Windows.Forms.TextBox
    Friend WithEvents txtWebDok8 As System.Windows.Forms.TextBox
    Friend WithEvents txtLokalDok7 As System.Windows.Forms.TextBox
    Friend WithEvents txtWebDok7 As System.Windows.Forms.TextBox
    Friend WithEvents Divider7_2 As PureComponents.EntrySet.Controls.Divider
    Friend WithEvents Divider7_1 As PureComponents.EntrySet.Controls.Divider
    Friend WithEvents lbllokaldok9 As PureComponents.EntrySet.Controls.Label
    Friend WithEvents lblWebDok9 As PureComponents.EntrySet.Controls.Label
    Friend WithEvents lbllokaldok8 As PureComponents.EntrySet.Controls.Label
    Friend WithEvents lblWebDok8 As PureComponents.EntrySet.Controls.Label
    Friend WithEvents lbllokaldok7 As PureComponents.EntrySet.Controls.Label
    Friend WithEvents lblWebDok7 As PureComponents.EntrySet.Controls.Label
    Friend WithEvents txtLokalDok12 As System.Windows.Forms.TextBox
    Friend WithEvents txtWebDok12 As System.Windows.Forms.TextBox
    Friend WithEvents txtLokalDok11 As System.Windows.Forms.TextBox
    Friend WithEvents txtWebDok11 As System.Windows.Forms.TextBox
    Friend WithEvents txtLokalDok10 As System.Windows.Forms.TextBox
    Friend WithEvents txtWebDok10 As System.Windows.Forms.TextBox
    Friend WithEvents lbllokaldok12 As PureComponents.EntrySet.Controls.Label
    Friend WithEvents lblWebDok12 As PureComponents.EntrySet.Controls.Label
    Friend WithEvents lbllokaldok11 As PureComponents.EntrySet.Controls.Label
    Friend WithEvents lblWebDok11 As PureComponents.EntrySet.Controls.Label
    Friend WithEvents lbllokaldok10 As PureComponents.EntrySet.Controls.Label
    Friend WithEvents lblWebDok10 As PureComponents.EntrySet.Controls.Label
    Friend WithEvents Divider10_2 As PureComponents.EntrySet.Controls.Divider
    Friend WithEvents Divider10_1 As PureComponents.EntrySet.Controls.Divider
    Friend WithEvents cmdDokVorschau As PureComponents.EntrySet.Controls.Button
    Friend WithEvents chkDokWebShopKz As PureComponents.EntrySet.Controls.CheckBox
    Friend WithEvents cmdFX_LL As PureComponents.EntrySet.Controls.Button
    Friend WithEvents ComboLOKALDATEIDokumenteVar As System.Windows.Forms.ComboBox
    Friend WithEvents ComboLOKALDATEIDokumenteCode As System.Windows.Forms.ComboBox
    Friend WithEvents ComboLokaldateiDokumenteTyp As System.Windows.Forms.ComboBox
    Friend WithEvents txtLokalDok3 As System.Windows.Forms.TextBox
End Class
