<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEinstAllgLief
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
        Dim LabelStyle2 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim MarkStyle1 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim MarkStyle2 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim ScreenTip1 As PureComponents.EntrySet.Controls.ScreenTip = New PureComponents.EntrySet.Controls.ScreenTip()
        Dim StickyLabel1 As PureComponents.EntrySet.Controls.StickyLabel = New PureComponents.EntrySet.Controls.StickyLabel()
        Dim EditBoxStyle1 As PureComponents.EntrySet.Controls.EditBoxStyle = New PureComponents.EntrySet.Controls.EditBoxStyle()
        Dim ControlProgressStyle1 As PureComponents.EntrySet.Controls.ControlProgressStyle = New PureComponents.EntrySet.Controls.ControlProgressStyle()
        Dim MarkStyle3 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim MarkStyle4 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim ScreenTip2 As PureComponents.EntrySet.Controls.ScreenTip = New PureComponents.EntrySet.Controls.ScreenTip()
        Dim StickyLabel2 As PureComponents.EntrySet.Controls.StickyLabel = New PureComponents.EntrySet.Controls.StickyLabel()
        Dim EditBoxStyle2 As PureComponents.EntrySet.Controls.EditBoxStyle = New PureComponents.EntrySet.Controls.EditBoxStyle()
        Dim ControlProgressStyle2 As PureComponents.EntrySet.Controls.ControlProgressStyle = New PureComponents.EntrySet.Controls.ControlProgressStyle()
        Dim LabelStyle3 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim LabelStyle4 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim MarkStyle5 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim MarkStyle6 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim ScreenTip3 As PureComponents.EntrySet.Controls.ScreenTip = New PureComponents.EntrySet.Controls.ScreenTip()
        Dim StickyLabel3 As PureComponents.EntrySet.Controls.StickyLabel = New PureComponents.EntrySet.Controls.StickyLabel()
        Dim EditBoxStyle3 As PureComponents.EntrySet.Controls.EditBoxStyle = New PureComponents.EntrySet.Controls.EditBoxStyle()
        Dim ControlProgressStyle3 As PureComponents.EntrySet.Controls.ControlProgressStyle = New PureComponents.EntrySet.Controls.ControlProgressStyle()
        Dim LabelStyle5 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim MarkStyle7 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim MarkStyle8 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim ScreenTip4 As PureComponents.EntrySet.Controls.ScreenTip = New PureComponents.EntrySet.Controls.ScreenTip()
        Dim StickyLabel4 As PureComponents.EntrySet.Controls.StickyLabel = New PureComponents.EntrySet.Controls.StickyLabel()
        Dim EditBoxStyle4 As PureComponents.EntrySet.Controls.EditBoxStyle = New PureComponents.EntrySet.Controls.EditBoxStyle()
        Dim ControlProgressStyle4 As PureComponents.EntrySet.Controls.ControlProgressStyle = New PureComponents.EntrySet.Controls.ControlProgressStyle()
        Dim ButtonStyle1 As PureComponents.EntrySet.Controls.ButtonStyle = New PureComponents.EntrySet.Controls.ButtonStyle()
        Dim ButtonStyle2 As PureComponents.EntrySet.Controls.ButtonStyle = New PureComponents.EntrySet.Controls.ButtonStyle()
        Dim ButtonStyle3 As PureComponents.EntrySet.Controls.ButtonStyle = New PureComponents.EntrySet.Controls.ButtonStyle()
        Dim ButtonStyle4 As PureComponents.EntrySet.Controls.ButtonStyle = New PureComponents.EntrySet.Controls.ButtonStyle()
        Dim ButtonStyle5 As PureComponents.EntrySet.Controls.ButtonStyle = New PureComponents.EntrySet.Controls.ButtonStyle()
        Dim LabelStyle6 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim MarkStyle9 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim MarkStyle10 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim ScreenTip5 As PureComponents.EntrySet.Controls.ScreenTip = New PureComponents.EntrySet.Controls.ScreenTip()
        Dim StickyLabel5 As PureComponents.EntrySet.Controls.StickyLabel = New PureComponents.EntrySet.Controls.StickyLabel()
        Dim EditBoxStyle5 As PureComponents.EntrySet.Controls.EditBoxStyle = New PureComponents.EntrySet.Controls.EditBoxStyle()
        Dim ControlProgressStyle5 As PureComponents.EntrySet.Controls.ControlProgressStyle = New PureComponents.EntrySet.Controls.ControlProgressStyle()
        Dim LabelStyle7 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim ButtonStyle6 As PureComponents.EntrySet.Controls.ButtonStyle = New PureComponents.EntrySet.Controls.ButtonStyle()
        Dim ButtonStyle7 As PureComponents.EntrySet.Controls.ButtonStyle = New PureComponents.EntrySet.Controls.ButtonStyle()
        Dim LabelStyle8 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmEinstAllgLief))
        Dim CheckBoxStyle1 As PureComponents.EntrySet.Controls.CheckBoxStyle = New PureComponents.EntrySet.Controls.CheckBoxStyle()
        Dim CheckSignStyle1 As PureComponents.EntrySet.Controls.CheckSignStyle = New PureComponents.EntrySet.Controls.CheckSignStyle()
        Dim CheckBoxLabelStyle1 As PureComponents.EntrySet.Controls.CheckBoxLabelStyle = New PureComponents.EntrySet.Controls.CheckBoxLabelStyle()
        Me.lblHinweis = New PureComponents.EntrySet.Controls.Label()
        Me.DGVLieferanten = New System.Windows.Forms.DataGridView()
        Me.txtID = New PureComponents.EntrySet.Controls.EditBox()
        Me.txtLiefName = New PureComponents.EntrySet.Controls.EditBox()
        Me.lblLiefName = New PureComponents.EntrySet.Controls.Label()
        Me.lblLiefKuerzel = New PureComponents.EntrySet.Controls.Label()
        Me.txtLiefKuerzel = New PureComponents.EntrySet.Controls.EditBox()
        Me.lblDBPfad = New PureComponents.EntrySet.Controls.Label()
        Me.txtDBPfad = New PureComponents.EntrySet.Controls.EditBox()
        Me.cmdDBPfad = New PureComponents.EntrySet.Controls.Button()
        Me.cmdSpeichern = New PureComponents.EntrySet.Controls.Button()
        Me.cmdDBTest = New PureComponents.EntrySet.Controls.Button()
        Me.cmdLoeschen = New PureComponents.EntrySet.Controls.Button()
        Me.cmdNeu = New PureComponents.EntrySet.Controls.Button()
        Me.lblDBAlias = New PureComponents.EntrySet.Controls.Label()
        Me.txtDBAlias = New PureComponents.EntrySet.Controls.EditBox()
        Me.lblDBTest = New PureComponents.EntrySet.Controls.Label()
        Me.cmdKuerzel = New System.Windows.Forms.Button()
        Me.cmdDBCompact = New PureComponents.EntrySet.Controls.Button()
        Me.cmdConvertUL2UL3 = New PureComponents.EntrySet.Controls.Button()
        Me.pbarFortschritt = New System.Windows.Forms.ProgressBar()
        Me.lblLiefKeinKuerzel = New PureComponents.EntrySet.Controls.Label()
        Me.chkKeinKuerzel = New PureComponents.EntrySet.Controls.CheckBox()
        Me.BGWLTabellenfelderSwitch = New System.ComponentModel.BackgroundWorker()
        CType(Me.lblHinweis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVLieferanten, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLiefName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLiefName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLiefKuerzel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLiefKuerzel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDBPfad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDBPfad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdDBPfad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdSpeichern, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdDBTest, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdLoeschen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdNeu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDBAlias, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDBAlias, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDBTest, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdDBCompact, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdConvertUL2UL3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLiefKeinKuerzel, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.lblHinweis.Size = New System.Drawing.Size(715, 44)
        LabelStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        LabelStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHinweis.Style = LabelStyle2
        Me.lblHinweis.TabIndex = 2
        Me.lblHinweis.TabStop = False
        Me.lblHinweis.Text = "Hier sind die Einstellungen für die Lieferanten zu hinterlegen."
        '
        'DGVLieferanten
        '
        Me.DGVLieferanten.AllowUserToAddRows = False
        Me.DGVLieferanten.AllowUserToDeleteRows = False
        Me.DGVLieferanten.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DGVLieferanten.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVLieferanten.Location = New System.Drawing.Point(12, 62)
        Me.DGVLieferanten.Name = "DGVLieferanten"
        Me.DGVLieferanten.ReadOnly = True
        Me.DGVLieferanten.Size = New System.Drawing.Size(205, 233)
        Me.DGVLieferanten.TabIndex = 7
        '
        'txtID
        '
        Me.txtID.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.txtID.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.txtID.Description = Nothing
        Me.txtID.HintText = ""
        Me.txtID.LeftMark.Style = MarkStyle1
        Me.txtID.Location = New System.Drawing.Point(474, 126)
        Me.txtID.Name = "txtID"
        Me.txtID.RightMark.Style = MarkStyle2
        ScreenTip1.BackColor = System.Drawing.Color.WhiteSmoke
        ScreenTip1.BorderColor = System.Drawing.Color.DarkGray
        ScreenTip1.FadeColor = System.Drawing.Color.White
        ScreenTip1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        ScreenTip1.ForeColor = System.Drawing.Color.Black
        Me.txtID.ScreenTip = ScreenTip1
        Me.txtID.Size = New System.Drawing.Size(60, 20)
        Me.txtID.StickyLabel = StickyLabel1
        EditBoxStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        EditBoxStyle1.FillStyle = PureComponents.EntrySet.FillStyle.Solid
        EditBoxStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ControlProgressStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(187, Byte), Integer))
        ControlProgressStyle1.FadeColor = System.Drawing.Color.White
        EditBoxStyle1.ProgressStyle = ControlProgressStyle1
        Me.txtID.Style = EditBoxStyle1
        Me.txtID.TabIndex = 10
        '
        'txtLiefName
        '
        Me.txtLiefName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.txtLiefName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.txtLiefName.Description = Nothing
        Me.txtLiefName.HintText = ""
        Me.txtLiefName.LeftMark.Style = MarkStyle3
        Me.txtLiefName.Location = New System.Drawing.Point(319, 101)
        Me.txtLiefName.Name = "txtLiefName"
        Me.txtLiefName.RightMark.Style = MarkStyle4
        ScreenTip2.BackColor = System.Drawing.Color.WhiteSmoke
        ScreenTip2.BorderColor = System.Drawing.Color.DarkGray
        ScreenTip2.FadeColor = System.Drawing.Color.White
        ScreenTip2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        ScreenTip2.ForeColor = System.Drawing.Color.Black
        Me.txtLiefName.ScreenTip = ScreenTip2
        Me.txtLiefName.Size = New System.Drawing.Size(215, 20)
        Me.txtLiefName.StickyLabel = StickyLabel2
        EditBoxStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ControlProgressStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(187, Byte), Integer))
        ControlProgressStyle2.FadeColor = System.Drawing.Color.White
        EditBoxStyle2.ProgressStyle = ControlProgressStyle2
        Me.txtLiefName.Style = EditBoxStyle2
        Me.txtLiefName.TabIndex = 11
        '
        'lblLiefName
        '
        Me.lblLiefName.BackColor = System.Drawing.Color.Transparent
        Me.lblLiefName.ForeColor = System.Drawing.Color.Black
        Me.lblLiefName.Location = New System.Drawing.Point(223, 103)
        Me.lblLiefName.Name = "lblLiefName"
        Me.lblLiefName.Size = New System.Drawing.Size(90, 15)
        LabelStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLiefName.Style = LabelStyle3
        Me.lblLiefName.TabIndex = 12
        Me.lblLiefName.TabStop = False
        Me.lblLiefName.Text = "Lieferantname"
        '
        'lblLiefKuerzel
        '
        Me.lblLiefKuerzel.BackColor = System.Drawing.Color.Transparent
        Me.lblLiefKuerzel.ForeColor = System.Drawing.Color.Black
        Me.lblLiefKuerzel.Location = New System.Drawing.Point(223, 130)
        Me.lblLiefKuerzel.Name = "lblLiefKuerzel"
        Me.lblLiefKuerzel.Size = New System.Drawing.Size(90, 15)
        LabelStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLiefKuerzel.Style = LabelStyle4
        Me.lblLiefKuerzel.TabIndex = 14
        Me.lblLiefKuerzel.TabStop = False
        Me.lblLiefKuerzel.Text = "Lieferantkürzel"
        '
        'txtLiefKuerzel
        '
        Me.txtLiefKuerzel.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.txtLiefKuerzel.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.txtLiefKuerzel.Description = Nothing
        Me.txtLiefKuerzel.HintText = ""
        Me.txtLiefKuerzel.LeftMark.Style = MarkStyle5
        Me.txtLiefKuerzel.Location = New System.Drawing.Point(319, 127)
        Me.txtLiefKuerzel.Name = "txtLiefKuerzel"
        Me.txtLiefKuerzel.ReadOnly = True
        Me.txtLiefKuerzel.RightMark.Style = MarkStyle6
        ScreenTip3.BackColor = System.Drawing.Color.WhiteSmoke
        ScreenTip3.BorderColor = System.Drawing.Color.DarkGray
        ScreenTip3.FadeColor = System.Drawing.Color.White
        ScreenTip3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        ScreenTip3.ForeColor = System.Drawing.Color.Black
        Me.txtLiefKuerzel.ScreenTip = ScreenTip3
        Me.txtLiefKuerzel.Size = New System.Drawing.Size(62, 20)
        Me.txtLiefKuerzel.StickyLabel = StickyLabel3
        EditBoxStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ControlProgressStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(187, Byte), Integer))
        ControlProgressStyle3.FadeColor = System.Drawing.Color.White
        EditBoxStyle3.ProgressStyle = ControlProgressStyle3
        Me.txtLiefKuerzel.Style = EditBoxStyle3
        Me.txtLiefKuerzel.TabIndex = 13
        '
        'lblDBPfad
        '
        Me.lblDBPfad.BackColor = System.Drawing.Color.Transparent
        Me.lblDBPfad.ForeColor = System.Drawing.Color.Black
        Me.lblDBPfad.Location = New System.Drawing.Point(223, 227)
        Me.lblDBPfad.Name = "lblDBPfad"
        Me.lblDBPfad.Size = New System.Drawing.Size(402, 31)
        LabelStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDBPfad.Style = LabelStyle5
        Me.lblDBPfad.TabIndex = 16
        Me.lblDBPfad.TabStop = False
        Me.lblDBPfad.Text = "Firebird Datenbankdateiname, die SelvoLio für diesen Lieferanten verwendet. Das is" &
    "t NICHT die CSV / XLS oder sonstige Artikeltabelle des Lieferanten!"
        '
        'txtDBPfad
        '
        Me.txtDBPfad.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.txtDBPfad.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.txtDBPfad.Description = Nothing
        Me.txtDBPfad.HintText = ""
        Me.txtDBPfad.LeftMark.Style = MarkStyle7
        Me.txtDBPfad.Location = New System.Drawing.Point(223, 264)
        Me.txtDBPfad.Name = "txtDBPfad"
        Me.txtDBPfad.RightMark.Style = MarkStyle8
        ScreenTip4.BackColor = System.Drawing.Color.WhiteSmoke
        ScreenTip4.BorderColor = System.Drawing.Color.DarkGray
        ScreenTip4.FadeColor = System.Drawing.Color.White
        ScreenTip4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        ScreenTip4.ForeColor = System.Drawing.Color.Black
        Me.txtDBPfad.ScreenTip = ScreenTip4
        Me.txtDBPfad.Size = New System.Drawing.Size(368, 20)
        Me.txtDBPfad.StickyLabel = StickyLabel4
        EditBoxStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ControlProgressStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(187, Byte), Integer))
        ControlProgressStyle4.FadeColor = System.Drawing.Color.White
        EditBoxStyle4.ProgressStyle = ControlProgressStyle4
        Me.txtDBPfad.Style = EditBoxStyle4
        Me.txtDBPfad.TabIndex = 15
        '
        'cmdDBPfad
        '
        Me.cmdDBPfad.Description = Nothing
        Me.cmdDBPfad.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdDBPfad.Location = New System.Drawing.Point(597, 263)
        Me.cmdDBPfad.Name = "cmdDBPfad"
        Me.cmdDBPfad.Size = New System.Drawing.Size(28, 20)
        ButtonStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDBPfad.Style = ButtonStyle1
        Me.cmdDBPfad.TabIndex = 19
        Me.cmdDBPfad.Text = "..."
        '
        'cmdSpeichern
        '
        Me.cmdSpeichern.Description = Nothing
        Me.cmdSpeichern.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdSpeichern.Image = My.Resources.Resources.save_all
        Me.cmdSpeichern.Location = New System.Drawing.Point(301, 62)
        Me.cmdSpeichern.Name = "cmdSpeichern"
        Me.cmdSpeichern.Size = New System.Drawing.Size(80, 33)
        ButtonStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpeichern.Style = ButtonStyle2
        Me.cmdSpeichern.TabIndex = 21
        Me.cmdSpeichern.Text = "speichern"
        Me.cmdSpeichern.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdDBTest
        '
        Me.cmdDBTest.Description = Nothing
        Me.cmdDBTest.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdDBTest.Image = My.Resources.Resources.database_add
        Me.cmdDBTest.Location = New System.Drawing.Point(465, 62)
        Me.cmdDBTest.Name = "cmdDBTest"
        Me.cmdDBTest.Size = New System.Drawing.Size(72, 33)
        ButtonStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDBTest.Style = ButtonStyle3
        Me.cmdDBTest.TabIndex = 20
        Me.cmdDBTest.Text = "DB Test"
        Me.cmdDBTest.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdLoeschen
        '
        Me.cmdLoeschen.Description = Nothing
        Me.cmdLoeschen.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdLoeschen.Image = My.Resources.Resources.Abbruch
        Me.cmdLoeschen.Location = New System.Drawing.Point(387, 62)
        Me.cmdLoeschen.Name = "cmdLoeschen"
        Me.cmdLoeschen.Size = New System.Drawing.Size(72, 33)
        ButtonStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLoeschen.Style = ButtonStyle4
        Me.cmdLoeschen.TabIndex = 9
        Me.cmdLoeschen.Text = "löschen"
        Me.cmdLoeschen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdNeu
        '
        Me.cmdNeu.Description = Nothing
        Me.cmdNeu.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdNeu.Image = My.Resources.Resources.bookmark
        Me.cmdNeu.Location = New System.Drawing.Point(223, 62)
        Me.cmdNeu.Name = "cmdNeu"
        Me.cmdNeu.Size = New System.Drawing.Size(72, 33)
        ButtonStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNeu.Style = ButtonStyle5
        Me.cmdNeu.TabIndex = 8
        Me.cmdNeu.Text = "neu    ."
        Me.cmdNeu.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDBAlias
        '
        Me.lblDBAlias.BackColor = System.Drawing.Color.Transparent
        Me.lblDBAlias.ForeColor = System.Drawing.Color.Black
        Me.lblDBAlias.Location = New System.Drawing.Point(223, 290)
        Me.lblDBAlias.Name = "lblDBAlias"
        Me.lblDBAlias.Size = New System.Drawing.Size(343, 15)
        LabelStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDBAlias.Style = LabelStyle6
        Me.lblDBAlias.TabIndex = 23
        Me.lblDBAlias.TabStop = False
        Me.lblDBAlias.Text = "Datenbankalias bei Benutzung eines Firebird Servers"
        '
        'txtDBAlias
        '
        Me.txtDBAlias.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.txtDBAlias.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.txtDBAlias.Description = Nothing
        Me.txtDBAlias.HintText = ""
        Me.txtDBAlias.LeftMark.Style = MarkStyle9
        Me.txtDBAlias.Location = New System.Drawing.Point(223, 317)
        Me.txtDBAlias.Name = "txtDBAlias"
        Me.txtDBAlias.RightMark.Style = MarkStyle10
        ScreenTip5.BackColor = System.Drawing.Color.WhiteSmoke
        ScreenTip5.BorderColor = System.Drawing.Color.DarkGray
        ScreenTip5.FadeColor = System.Drawing.Color.White
        ScreenTip5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        ScreenTip5.ForeColor = System.Drawing.Color.Black
        Me.txtDBAlias.ScreenTip = ScreenTip5
        Me.txtDBAlias.Size = New System.Drawing.Size(368, 20)
        Me.txtDBAlias.StickyLabel = StickyLabel5
        EditBoxStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ControlProgressStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(187, Byte), Integer))
        ControlProgressStyle5.FadeColor = System.Drawing.Color.White
        EditBoxStyle5.ProgressStyle = ControlProgressStyle5
        Me.txtDBAlias.Style = EditBoxStyle5
        Me.txtDBAlias.TabIndex = 22
        '
        'lblDBTest
        '
        Me.lblDBTest.BackColor = System.Drawing.Color.Transparent
        Me.lblDBTest.ForeColor = System.Drawing.Color.Black
        Me.lblDBTest.Location = New System.Drawing.Point(223, 354)
        Me.lblDBTest.Name = "lblDBTest"
        Me.lblDBTest.Size = New System.Drawing.Size(402, 79)
        LabelStyle7.BorderStyle = PureComponents.EntrySet.BorderStyle.SingleLine
        LabelStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDBTest.Style = LabelStyle7
        Me.lblDBTest.TabIndex = 24
        Me.lblDBTest.TabStop = False
        Me.lblDBTest.Text = "Hinweis"
        Me.lblDBTest.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblDBTest.Visible = False
        '
        'cmdKuerzel
        '
        Me.cmdKuerzel.Location = New System.Drawing.Point(387, 127)
        Me.cmdKuerzel.Name = "cmdKuerzel"
        Me.cmdKuerzel.Size = New System.Drawing.Size(72, 19)
        Me.cmdKuerzel.TabIndex = 25
        Me.cmdKuerzel.Text = "Kürzel"
        Me.cmdKuerzel.UseVisualStyleBackColor = True
        '
        'cmdDBCompact
        '
        Me.cmdDBCompact.Description = Nothing
        Me.cmdDBCompact.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdDBCompact.Enabled = False
        Me.cmdDBCompact.Image = My.Resources.Resources.compress
        Me.cmdDBCompact.Location = New System.Drawing.Point(655, 290)
        Me.cmdDBCompact.Name = "cmdDBCompact"
        Me.cmdDBCompact.Size = New System.Drawing.Size(72, 33)
        ButtonStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDBCompact.Style = ButtonStyle6
        Me.cmdDBCompact.TabIndex = 27
        Me.cmdDBCompact.Text = "compact"
        Me.cmdDBCompact.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdDBCompact.Visible = False
        '
        'cmdConvertUL2UL3
        '
        Me.cmdConvertUL2UL3.Description = Nothing
        Me.cmdConvertUL2UL3.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdConvertUL2UL3.Location = New System.Drawing.Point(553, 99)
        Me.cmdConvertUL2UL3.Name = "cmdConvertUL2UL3"
        Me.cmdConvertUL2UL3.Size = New System.Drawing.Size(174, 24)
        ButtonStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdConvertUL2UL3.Style = ButtonStyle7
        Me.cmdConvertUL2UL3.TabIndex = 28
        Me.cmdConvertUL2UL3.Text = "von UL2 auf UL3 konvertieren ?"
        '
        'pbarFortschritt
        '
        Me.pbarFortschritt.Location = New System.Drawing.Point(553, 127)
        Me.pbarFortschritt.Name = "pbarFortschritt"
        Me.pbarFortschritt.Size = New System.Drawing.Size(174, 19)
        Me.pbarFortschritt.TabIndex = 29
        Me.pbarFortschritt.Visible = False
        '
        'lblLiefKeinKuerzel
        '
        Me.lblLiefKeinKuerzel.BackColor = System.Drawing.Color.Transparent
        Me.lblLiefKeinKuerzel.ForeColor = System.Drawing.Color.Black
        Me.lblLiefKeinKuerzel.Location = New System.Drawing.Point(223, 175)
        Me.lblLiefKeinKuerzel.Name = "lblLiefKeinKuerzel"
        Me.lblLiefKeinKuerzel.Size = New System.Drawing.Size(504, 46)
        LabelStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        LabelStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLiefKeinKuerzel.Style = LabelStyle8
        Me.lblLiefKeinKuerzel.TabIndex = 30
        Me.lblLiefKeinKuerzel.TabStop = False
        Me.lblLiefKeinKuerzel.Text = resources.GetString("lblLiefKeinKuerzel.Text")
        '
        'chkKeinKuerzel
        '
        Me.chkKeinKuerzel.Description = Nothing
        Me.chkKeinKuerzel.Location = New System.Drawing.Point(319, 153)
        Me.chkKeinKuerzel.Name = "chkKeinKuerzel"
        Me.chkKeinKuerzel.Size = New System.Drawing.Size(408, 16)
        CheckBoxStyle1.CheckStyle = CheckSignStyle1
        CheckBoxStyle1.LabelStyle = CheckBoxLabelStyle1
        Me.chkKeinKuerzel.Style = CheckBoxStyle1
        Me.chkKeinKuerzel.TabIndex = 31
        Me.chkKeinKuerzel.Text = "Diesen Lieferant ohne Präfix bei der Artikelnummer in büro+ übernehmen"
        '
        'BGWLTabellenfelderSwitch
        '
        Me.BGWLTabellenfelderSwitch.WorkerReportsProgress = True
        '
        'FrmEinstAllgLief
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(754, 481)
        Me.Controls.Add(Me.chkKeinKuerzel)
        Me.Controls.Add(Me.lblLiefKeinKuerzel)
        Me.Controls.Add(Me.pbarFortschritt)
        Me.Controls.Add(Me.cmdConvertUL2UL3)
        Me.Controls.Add(Me.cmdDBCompact)
        Me.Controls.Add(Me.cmdKuerzel)
        Me.Controls.Add(Me.lblDBTest)
        Me.Controls.Add(Me.lblDBAlias)
        Me.Controls.Add(Me.txtDBAlias)
        Me.Controls.Add(Me.cmdSpeichern)
        Me.Controls.Add(Me.cmdDBTest)
        Me.Controls.Add(Me.cmdDBPfad)
        Me.Controls.Add(Me.lblDBPfad)
        Me.Controls.Add(Me.txtDBPfad)
        Me.Controls.Add(Me.lblLiefKuerzel)
        Me.Controls.Add(Me.txtLiefKuerzel)
        Me.Controls.Add(Me.lblLiefName)
        Me.Controls.Add(Me.txtLiefName)
        Me.Controls.Add(Me.txtID)
        Me.Controls.Add(Me.cmdLoeschen)
        Me.Controls.Add(Me.cmdNeu)
        Me.Controls.Add(Me.DGVLieferanten)
        Me.Controls.Add(Me.lblHinweis)
        Me.Name = "FrmEinstAllgLief"
        Me.Text = "frmEinstAllgLief"
        CType(Me.lblHinweis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVLieferanten, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLiefName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLiefName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLiefKuerzel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLiefKuerzel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDBPfad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDBPfad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdDBPfad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdSpeichern, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdDBTest, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdLoeschen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdNeu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDBAlias, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDBAlias, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDBTest, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdDBCompact, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdConvertUL2UL3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLiefKeinKuerzel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblHinweis As PureComponents.EntrySet.Controls.Label
    Friend WithEvents DGVLieferanten As DataGridView
    Friend WithEvents cmdNeu As PureComponents.EntrySet.Controls.Button
    Friend WithEvents cmdLoeschen As PureComponents.EntrySet.Controls.Button
    Friend WithEvents lblLiefName As PureComponents.EntrySet.Controls.Label
    Friend WithEvents txtLiefName As PureComponents.EntrySet.Controls.EditBox
    Friend WithEvents txtID As PureComponents.EntrySet.Controls.EditBox
    Friend WithEvents lblDBPfad As PureComponents.EntrySet.Controls.Label
    Friend WithEvents txtDBPfad As PureComponents.EntrySet.Controls.EditBox
    Friend WithEvents lblLiefKuerzel As PureComponents.EntrySet.Controls.Label
    Friend WithEvents txtLiefKuerzel As PureComponents.EntrySet.Controls.EditBox
    Friend WithEvents cmdDBPfad As PureComponents.EntrySet.Controls.Button
    Friend WithEvents cmdDBTest As PureComponents.EntrySet.Controls.Button
    Friend WithEvents cmdSpeichern As PureComponents.EntrySet.Controls.Button
    Friend WithEvents lblDBAlias As PureComponents.EntrySet.Controls.Label
    Friend WithEvents txtDBAlias As PureComponents.EntrySet.Controls.EditBox
    Friend WithEvents lblDBTest As PureComponents.EntrySet.Controls.Label
    Friend WithEvents cmdKuerzel As Button
    Friend WithEvents cmdDBCompact As PureComponents.EntrySet.Controls.Button
    Friend WithEvents cmdConvertUL2UL3 As PureComponents.EntrySet.Controls.Button
    Friend WithEvents pbarFortschritt As ProgressBar
    Friend WithEvents BGWLTabellenfelderSwitch As System.ComponentModel.BackgroundWorker
    Friend WithEvents lblLiefKeinKuerzel As PureComponents.EntrySet.Controls.Label
    Friend WithEvents chkKeinKuerzel As PureComponents.EntrySet.Controls.CheckBox
End Class
