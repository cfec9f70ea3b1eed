Partial Class FrmLieferantImport
    Inherits System.Windows.Forms.Form

    'HINWEIS: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim BorderStyle1 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim LblHinweisStyle As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim Label3Style As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim lblLieferantenname1Style As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim lblLiefKuerzelLabelStyle As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim lblLiefKuerzelStyle As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim lblLiefIDLabelStyle As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim lblLiefIDStyle As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmLieferantImport))
        Me.lblStartparameter = New PureComponents.EntrySet.Controls.Label()
        Me.DGVStatus = New System.Windows.Forms.DataGridView()
        Me.PBar1 = New PureComponents.EntrySet.Controls.SystemProgressBar()
        Me.PBar2 = New PureComponents.EntrySet.Controls.SystemProgressBar()
        Me.lblPBar1 = New System.Windows.Forms.Label()
        Me.lblPBar2 = New System.Windows.Forms.Label()
        Me.lblHinweis = New PureComponents.EntrySet.Controls.Label()
        Me.lblLieferantnameLabel = New PureComponents.EntrySet.Controls.Label()
        Me.lblLiefname = New PureComponents.EntrySet.Controls.Label()
        Me.lblLiefKuerzelLabel = New PureComponents.EntrySet.Controls.Label()
        Me.lblLiefKuerzel = New PureComponents.EntrySet.Controls.Label()
        Me.lblLiefIDLabel = New PureComponents.EntrySet.Controls.Label()
        Me.lblLiefID = New PureComponents.EntrySet.Controls.Label()
        Me.TimerStartImport = New System.Windows.Forms.Timer(Me.components)
        Me.ILAblauf = New System.Windows.Forms.ImageList(Me.components)
        Me.BGWDownload = New System.ComponentModel.BackgroundWorker()
        Me.BGWReorganisieren = New System.ComponentModel.BackgroundWorker()
        Me.BGWPreislisteImport = New System.ComponentModel.BackgroundWorker()
        Me.BGWBilder = New System.ComponentModel.BackgroundWorker()
        Me.BGWDokumente = New System.ComponentModel.BackgroundWorker()
        Me.BGWStueckliste = New System.ComponentModel.BackgroundWorker()
        Me.BGWZubehoer = New System.ComponentModel.BackgroundWorker()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.BGWReorgMatching = New System.ComponentModel.BackgroundWorker()
        Me.CmdSchliessen = New System.Windows.Forms.Button()
        Me.CmdZwischenablage = New System.Windows.Forms.Button()
        Me.CmdStartImport = New System.Windows.Forms.Button()
        Me.CmdAbbruch = New System.Windows.Forms.Button()
        Me.Paneloben = New System.Windows.Forms.Panel()
        Me.LblAbbruch = New System.Windows.Forms.Label()
        Me.chkDownload = New System.Windows.Forms.CheckBox()
        Me.chkReorgMatching = New System.Windows.Forms.CheckBox()
        Me.chkPreisliste = New System.Windows.Forms.CheckBox()
        Me.chkPreislisteSperren = New System.Windows.Forms.CheckBox()
        Me.chkBilder = New System.Windows.Forms.CheckBox()
        Me.chkDokumente = New System.Windows.Forms.CheckBox()
        Me.chkStueckliste = New System.Windows.Forms.CheckBox()
        Me.chkZubehoer = New System.Windows.Forms.CheckBox()
        CType(Me.lblStartparameter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHinweis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLieferantnameLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLiefname, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLiefKuerzelLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLiefKuerzel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLiefIDLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLiefID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Paneloben.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblStartparameter
        '
        Me.lblStartparameter.BackColor = System.Drawing.Color.Transparent
        Me.lblStartparameter.ForeColor = System.Drawing.Color.Black
        Me.lblStartparameter.Location = New System.Drawing.Point(12, 68)
        Me.lblStartparameter.Name = "lblStartparameter"
        Me.lblStartparameter.Size = New System.Drawing.Size(678, 39)
        BorderStyle1.BorderStyle = PureComponents.EntrySet.BorderStyle.FixedSingle
        BorderStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStartparameter.Style = BorderStyle1
        Me.lblStartparameter.TabIndex = 18
        Me.lblStartparameter.TabStop = False
        Me.lblStartparameter.Text = "lblStartparameter"
        '
        'DGVStatus
        '
        Me.DGVStatus.AllowUserToAddRows = False
        Me.DGVStatus.AllowUserToDeleteRows = False
        Me.DGVStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DGVStatus.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVStatus.Location = New System.Drawing.Point(366, 117)
        Me.DGVStatus.Name = "DGVStatus"
        Me.DGVStatus.ReadOnly = True
        Me.DGVStatus.RowHeadersVisible = False
        Me.DGVStatus.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVStatus.Size = New System.Drawing.Size(324, 114)
        Me.DGVStatus.TabIndex = 27
        Me.DGVStatus.Visible = False
        '
        'PBar1
        '
        Me.PBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PBar1.BackColor = System.Drawing.Color.Transparent
        Me.PBar1.Location = New System.Drawing.Point(366, 261)
        Me.PBar1.Name = "PBar1"
        Me.PBar1.Size = New System.Drawing.Size(324, 18)
        Me.PBar1.TabIndex = 28
        Me.PBar1.Text = "SystemProgressBar1"
        Me.PBar1.Visible = False
        '
        'PBar2
        '
        Me.PBar2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PBar2.BackColor = System.Drawing.Color.Transparent
        Me.PBar2.Location = New System.Drawing.Point(366, 303)
        Me.PBar2.Name = "PBar2"
        Me.PBar2.Size = New System.Drawing.Size(324, 18)
        Me.PBar2.TabIndex = 29
        Me.PBar2.Text = "SystemProgressBar1"
        Me.PBar2.Visible = False
        '
        'lblPBar1
        '
        Me.lblPBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPBar1.BackColor = System.Drawing.Color.Transparent
        Me.lblPBar1.Location = New System.Drawing.Point(366, 242)
        Me.lblPBar1.Name = "lblPBar1"
        Me.lblPBar1.Size = New System.Drawing.Size(324, 16)
        Me.lblPBar1.TabIndex = 30
        Me.lblPBar1.Text = "-----"
        Me.lblPBar1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblPBar1.Visible = False
        '
        'lblPBar2
        '
        Me.lblPBar2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPBar2.BackColor = System.Drawing.Color.Transparent
        Me.lblPBar2.Location = New System.Drawing.Point(366, 284)
        Me.lblPBar2.Name = "lblPBar2"
        Me.lblPBar2.Size = New System.Drawing.Size(324, 16)
        Me.lblPBar2.TabIndex = 31
        Me.lblPBar2.Text = "-----"
        Me.lblPBar2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblPBar2.Visible = False
        '
        'lblHinweis
        '
        Me.lblHinweis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHinweis.BackColor = System.Drawing.Color.Transparent
        Me.lblHinweis.ForeColor = System.Drawing.Color.Black
        Me.lblHinweis.Location = New System.Drawing.Point(49, 3)
        Me.lblHinweis.Name = "lblHinweis"
        Me.lblHinweis.Size = New System.Drawing.Size(740, 42)
        LblHinweisStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        LblHinweisStyle.BorderStyle = PureComponents.EntrySet.BorderStyle.FixedSingle
        LblHinweisStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHinweis.Style = LblHinweisStyle
        Me.lblHinweis.TabIndex = 32
        Me.lblHinweis.TabStop = False
        Me.lblHinweis.Text = "Lieferant Import"
        Me.lblHinweis.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLieferantnameLabel
        '
        Me.lblLieferantnameLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblLieferantnameLabel.ForeColor = System.Drawing.Color.Black
        Me.lblLieferantnameLabel.Location = New System.Drawing.Point(254, 16)
        Me.lblLieferantnameLabel.Name = "lblLieferantnameLabel"
        Me.lblLieferantnameLabel.Size = New System.Drawing.Size(86, 20)
        Label3Style.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label3Style.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLieferantnameLabel.Style = Label3Style
        Me.lblLieferantnameLabel.TabIndex = 33
        Me.lblLieferantnameLabel.TabStop = False
        Me.lblLieferantnameLabel.Text = "Lieferantname:"
        '
        'lblLiefname
        '
        Me.lblLiefname.BackColor = System.Drawing.Color.Transparent
        Me.lblLiefname.ForeColor = System.Drawing.Color.Black
        Me.lblLiefname.Location = New System.Drawing.Point(346, 16)
        Me.lblLiefname.Name = "lblLiefname"
        Me.lblLiefname.Size = New System.Drawing.Size(150, 18)
        lblLieferantenname1Style.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        lblLieferantenname1Style.BorderStyle = PureComponents.EntrySet.BorderStyle.FixedSingle
        lblLieferantenname1Style.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLiefname.Style = lblLieferantenname1Style
        Me.lblLiefname.TabIndex = 34
        Me.lblLiefname.TabStop = False
        Me.lblLiefname.Text = "Lieferantname"
        '
        'lblLiefKuerzelLabel
        '
        Me.lblLiefKuerzelLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblLiefKuerzelLabel.ForeColor = System.Drawing.Color.Black
        Me.lblLiefKuerzelLabel.Location = New System.Drawing.Point(502, 18)
        Me.lblLiefKuerzelLabel.Name = "lblLiefKuerzelLabel"
        Me.lblLiefKuerzelLabel.Size = New System.Drawing.Size(49, 20)
        lblLiefKuerzelLabelStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        lblLiefKuerzelLabelStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLiefKuerzelLabel.Style = lblLiefKuerzelLabelStyle
        Me.lblLiefKuerzelLabel.TabIndex = 35
        Me.lblLiefKuerzelLabel.TabStop = False
        Me.lblLiefKuerzelLabel.Text = "Kürzel:"
        '
        'lblLiefKuerzel
        '
        Me.lblLiefKuerzel.BackColor = System.Drawing.Color.Transparent
        Me.lblLiefKuerzel.ForeColor = System.Drawing.Color.Black
        Me.lblLiefKuerzel.Location = New System.Drawing.Point(557, 18)
        Me.lblLiefKuerzel.Name = "lblLiefKuerzel"
        Me.lblLiefKuerzel.Size = New System.Drawing.Size(46, 18)
        lblLiefKuerzelStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        lblLiefKuerzelStyle.BorderStyle = PureComponents.EntrySet.BorderStyle.FixedSingle
        lblLiefKuerzelStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLiefKuerzel.Style = lblLiefKuerzelStyle
        Me.lblLiefKuerzel.TabIndex = 36
        Me.lblLiefKuerzel.TabStop = False
        Me.lblLiefKuerzel.Text = "WT-"
        '
        'lblLiefIDLabel
        '
        Me.lblLiefIDLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblLiefIDLabel.ForeColor = System.Drawing.Color.Black
        Me.lblLiefIDLabel.Location = New System.Drawing.Point(609, 18)
        Me.lblLiefIDLabel.Name = "lblLiefIDLabel"
        Me.lblLiefIDLabel.Size = New System.Drawing.Size(26, 20)
        lblLiefIDLabelStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        lblLiefIDLabelStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLiefIDLabel.Style = lblLiefIDLabelStyle
        Me.lblLiefIDLabel.TabIndex = 37
        Me.lblLiefIDLabel.TabStop = False
        Me.lblLiefIDLabel.Text = "ID:"
        '
        'lblLiefID
        '
        Me.lblLiefID.BackColor = System.Drawing.Color.Transparent
        Me.lblLiefID.ForeColor = System.Drawing.Color.Black
        Me.lblLiefID.Location = New System.Drawing.Point(641, 18)
        Me.lblLiefID.Name = "lblLiefID"
        Me.lblLiefID.Size = New System.Drawing.Size(26, 20)
        lblLiefIDStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        lblLiefIDStyle.BorderStyle = PureComponents.EntrySet.BorderStyle.FixedSingle
        lblLiefIDStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLiefID.Style = lblLiefIDStyle
        Me.lblLiefID.TabIndex = 38
        Me.lblLiefID.TabStop = False
        Me.lblLiefID.Text = "ID"
        '
        'TimerStartImport
        '
        Me.TimerStartImport.Interval = 1000
        '
        'ILAblauf
        '
        Me.ILAblauf.ImageStream = CType(resources.GetObject("ILAblauf.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ILAblauf.TransparentColor = System.Drawing.Color.Transparent
        Me.ILAblauf.Images.SetKeyName(0, "agreen.ico")
        Me.ILAblauf.Images.SetKeyName(1, "ared.ico")
        Me.ILAblauf.Images.SetKeyName(2, "bgreen.ico")
        Me.ILAblauf.Images.SetKeyName(3, "bred.ico")
        Me.ILAblauf.Images.SetKeyName(4, "cgreen.ico")
        Me.ILAblauf.Images.SetKeyName(5, "cred.ico")
        Me.ILAblauf.Images.SetKeyName(6, "dgreen.ico")
        Me.ILAblauf.Images.SetKeyName(7, "dred.ico")
        Me.ILAblauf.Images.SetKeyName(8, "egreen.ico")
        Me.ILAblauf.Images.SetKeyName(9, "ered.ico")
        Me.ILAblauf.Images.SetKeyName(10, "fgreen.ico")
        Me.ILAblauf.Images.SetKeyName(11, "fred.ico")
        Me.ILAblauf.Images.SetKeyName(12, "ggreen.ico")
        Me.ILAblauf.Images.SetKeyName(13, "gred.ico")
        Me.ILAblauf.Images.SetKeyName(14, "hgreen.ico")
        Me.ILAblauf.Images.SetKeyName(15, "hred.ico")
        Me.ILAblauf.Images.SetKeyName(16, "igreen.ico")
        Me.ILAblauf.Images.SetKeyName(17, "ired.ico")
        Me.ILAblauf.Images.SetKeyName(18, "jgreen.ico")
        Me.ILAblauf.Images.SetKeyName(19, "jred.ico")
        Me.ILAblauf.Images.SetKeyName(20, "kgreen.ico")
        Me.ILAblauf.Images.SetKeyName(21, "kred.ico")
        Me.ILAblauf.Images.SetKeyName(22, "lgreen.ico")
        Me.ILAblauf.Images.SetKeyName(23, "lred.ico")
        Me.ILAblauf.Images.SetKeyName(24, "Mgreen.ico")
        Me.ILAblauf.Images.SetKeyName(25, "mred.ico")
        Me.ILAblauf.Images.SetKeyName(26, "ngreen.ico")
        Me.ILAblauf.Images.SetKeyName(27, "nred.ico")
        Me.ILAblauf.Images.SetKeyName(28, "ogreen.ico")
        Me.ILAblauf.Images.SetKeyName(29, "ored.ico")
        Me.ILAblauf.Images.SetKeyName(30, "pgreen.ico")
        Me.ILAblauf.Images.SetKeyName(31, "pred.ico")
        Me.ILAblauf.Images.SetKeyName(32, "qgreen.ico")
        Me.ILAblauf.Images.SetKeyName(33, "qred.ico")
        Me.ILAblauf.Images.SetKeyName(34, "rgreen.ico")
        Me.ILAblauf.Images.SetKeyName(35, "rred.ico")
        Me.ILAblauf.Images.SetKeyName(36, "sgreen.ico")
        Me.ILAblauf.Images.SetKeyName(37, "sred.ico")
        Me.ILAblauf.Images.SetKeyName(38, "tgreen.ico")
        Me.ILAblauf.Images.SetKeyName(39, "tred.ico")
        Me.ILAblauf.Images.SetKeyName(40, "ugreen.ico")
        Me.ILAblauf.Images.SetKeyName(41, "ured.ico")
        Me.ILAblauf.Images.SetKeyName(42, "vgreen.ico")
        Me.ILAblauf.Images.SetKeyName(43, "vred.ico")
        Me.ILAblauf.Images.SetKeyName(44, "wgreen.ico")
        Me.ILAblauf.Images.SetKeyName(45, "wred.ico")
        Me.ILAblauf.Images.SetKeyName(46, "xgreen.ico")
        Me.ILAblauf.Images.SetKeyName(47, "xred.ico")
        Me.ILAblauf.Images.SetKeyName(48, "ygreen.ico")
        Me.ILAblauf.Images.SetKeyName(49, "yred.ico")
        Me.ILAblauf.Images.SetKeyName(50, "zgreen.ico")
        Me.ILAblauf.Images.SetKeyName(51, "zred.ico")
        '
        'BGWDownload
        '
        Me.BGWDownload.WorkerReportsProgress = True
        Me.BGWDownload.WorkerSupportsCancellation = True
        '
        'BGWReorganisieren
        '
        Me.BGWReorganisieren.WorkerReportsProgress = True
        Me.BGWReorganisieren.WorkerSupportsCancellation = True
        '
        'BGWPreislisteImport
        '
        Me.BGWPreislisteImport.WorkerReportsProgress = True
        Me.BGWPreislisteImport.WorkerSupportsCancellation = True
        '
        'BGWBilder
        '
        Me.BGWBilder.WorkerReportsProgress = True
        Me.BGWBilder.WorkerSupportsCancellation = True
        '
        'BGWDokumente
        '
        Me.BGWDokumente.WorkerReportsProgress = True
        Me.BGWDokumente.WorkerSupportsCancellation = True
        '
        'BGWStueckliste
        '
        Me.BGWStueckliste.WorkerReportsProgress = True
        Me.BGWStueckliste.WorkerSupportsCancellation = True
        '
        'BGWZubehoer
        '
        Me.BGWZubehoer.WorkerReportsProgress = True
        Me.BGWZubehoer.WorkerSupportsCancellation = True
        '
        'BGWReorgMatching
        '
        Me.BGWReorgMatching.WorkerReportsProgress = True
        Me.BGWReorgMatching.WorkerSupportsCancellation = True
        '
        'CmdSchliessen
        '
        Me.CmdSchliessen.Image = My.Resources.Resources.door_out
        Me.CmdSchliessen.Location = New System.Drawing.Point(3, 3)
        Me.CmdSchliessen.Name = "CmdSchliessen"
        Me.CmdSchliessen.Size = New System.Drawing.Size(40, 40)
        Me.CmdSchliessen.TabIndex = 0
        Me.CmdSchliessen.UseVisualStyleBackColor = True
        '
        'CmdZwischenablage
        '
        Me.CmdZwischenablage.Image = My.Resources.Resources.duplizieren
        Me.CmdZwischenablage.Location = New System.Drawing.Point(650, 67)
        Me.CmdZwischenablage.Name = "CmdZwischenablage"
        Me.CmdZwischenablage.Size = New System.Drawing.Size(40, 40)
        Me.CmdZwischenablage.TabIndex = 10
        Me.CmdZwischenablage.UseVisualStyleBackColor = True
        '
        'CmdStartImport
        '
        Me.CmdStartImport.Image = My.Resources.Resources.accept
        Me.CmdStartImport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdStartImport.Location = New System.Drawing.Point(12, 326)
        Me.CmdStartImport.Name = "CmdStartImport"
        Me.CmdStartImport.Size = New System.Drawing.Size(160, 32)
        Me.CmdStartImport.TabIndex = 8
        Me.CmdStartImport.Text = "Import &starten"
        Me.CmdStartImport.UseVisualStyleBackColor = True
        '
        'CmdAbbruch
        '
        Me.CmdAbbruch.Image = My.Resources.Resources.Abbruch
        Me.CmdAbbruch.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdAbbruch.Location = New System.Drawing.Point(180, 326)
        Me.CmdAbbruch.Name = "CmdAbbruch"
        Me.CmdAbbruch.Size = New System.Drawing.Size(160, 32)
        Me.CmdAbbruch.TabIndex = 9
        Me.CmdAbbruch.Text = "&Abbruch"
        Me.CmdAbbruch.UseVisualStyleBackColor = True
        '
        'Paneloben
        '
        Me.Paneloben.BackColor = System.Drawing.Color.SteelBlue
        Me.Paneloben.Controls.Add(Me.CmdSchliessen)
        Me.Paneloben.Controls.Add(Me.lblLieferantnameLabel)
        Me.Paneloben.Controls.Add(Me.lblLiefname)
        Me.Paneloben.Controls.Add(Me.lblLiefKuerzelLabel)
        Me.Paneloben.Controls.Add(Me.lblLiefKuerzel)
        Me.Paneloben.Controls.Add(Me.lblLiefID)
        Me.Paneloben.Controls.Add(Me.lblLiefIDLabel)
        Me.Paneloben.Controls.Add(Me.lblHinweis)
        Me.Paneloben.Dock = System.Windows.Forms.DockStyle.Top
        Me.Paneloben.Location = New System.Drawing.Point(0, 0)
        Me.Paneloben.Name = "Paneloben"
        Me.Paneloben.Size = New System.Drawing.Size(801, 52)
        Me.Paneloben.TabIndex = 41
        '
        'LblAbbruch
        '
        Me.LblAbbruch.Location = New System.Drawing.Point(180, 307)
        Me.LblAbbruch.Name = "LblAbbruch"
        Me.LblAbbruch.Size = New System.Drawing.Size(160, 19)
        Me.LblAbbruch.TabIndex = 42
        Me.LblAbbruch.Text = "LblAbbruch"
        '
        'chkDownload
        '
        Me.chkDownload.AutoSize = True
        Me.chkDownload.Location = New System.Drawing.Point(14, 117)
        Me.chkDownload.Name = "chkDownload"
        Me.chkDownload.Size = New System.Drawing.Size(235, 17)
        Me.chkDownload.TabIndex = 0
        Me.chkDownload.Text = "Download der Dateien (Startparameter: /DL)"
        Me.chkDownload.UseVisualStyleBackColor = True
        '
        'chkReorgMatching
        '
        Me.chkReorgMatching.AutoSize = True
        Me.chkReorgMatching.Location = New System.Drawing.Point(14, 140)
        Me.chkReorgMatching.Name = "chkReorgMatching"
        Me.chkReorgMatching.Size = New System.Drawing.Size(281, 17)
        Me.chkReorgMatching.TabIndex = 1
        Me.chkReorgMatching.Text = "Reorganisieren Matchingtabelle (Startparameter: /RM)"
        Me.chkReorgMatching.UseVisualStyleBackColor = True
        '
        'chkPreisliste
        '
        Me.chkPreisliste.AutoSize = True
        Me.chkPreisliste.Location = New System.Drawing.Point(14, 163)
        Me.chkPreisliste.Name = "chkPreisliste"
        Me.chkPreisliste.Size = New System.Drawing.Size(217, 17)
        Me.chkPreisliste.TabIndex = 2
        Me.chkPreisliste.Text = "Preisliste importieren (Startparameter: /P)"
        Me.chkPreisliste.UseVisualStyleBackColor = True
        '
        'chkPreislisteSperren
        '
        Me.chkPreislisteSperren.AutoSize = True
        Me.chkPreislisteSperren.Location = New System.Drawing.Point(24, 186)
        Me.chkPreislisteSperren.Name = "chkPreislisteSperren"
        Me.chkPreislisteSperren.Size = New System.Drawing.Size(262, 17)
        Me.chkPreislisteSperren.TabIndex = 3
        Me.chkPreislisteSperren.Text = "unverfügbare Artikel sperren (Startparameter: /PS)"
        Me.chkPreislisteSperren.UseVisualStyleBackColor = True
        '
        'chkBilder
        '
        Me.chkBilder.AutoSize = True
        Me.chkBilder.Location = New System.Drawing.Point(14, 209)
        Me.chkBilder.Name = "chkBilder"
        Me.chkBilder.Size = New System.Drawing.Size(148, 17)
        Me.chkBilder.TabIndex = 4
        Me.chkBilder.Text = "Bilder (Startparameter: /B)"
        Me.chkBilder.UseVisualStyleBackColor = True
        '
        'chkDokumente
        '
        Me.chkDokumente.AutoSize = True
        Me.chkDokumente.Location = New System.Drawing.Point(14, 232)
        Me.chkDokumente.Name = "chkDokumente"
        Me.chkDokumente.Size = New System.Drawing.Size(178, 17)
        Me.chkDokumente.TabIndex = 5
        Me.chkDokumente.Text = "Dokumente (Startparameter: /D)"
        Me.chkDokumente.UseVisualStyleBackColor = True
        '
        'chkStueckliste
        '
        Me.chkStueckliste.AutoSize = True
        Me.chkStueckliste.Location = New System.Drawing.Point(14, 255)
        Me.chkStueckliste.Name = "chkStueckliste"
        Me.chkStueckliste.Size = New System.Drawing.Size(168, 17)
        Me.chkStueckliste.TabIndex = 6
        Me.chkStueckliste.Text = "Stückliste (Startparameter: /S)"
        Me.chkStueckliste.UseVisualStyleBackColor = True
        '
        'chkZubehoer
        '
        Me.chkZubehoer.AutoSize = True
        Me.chkZubehoer.Location = New System.Drawing.Point(14, 278)
        Me.chkZubehoer.Name = "chkZubehoer"
        Me.chkZubehoer.Size = New System.Drawing.Size(162, 17)
        Me.chkZubehoer.TabIndex = 7
        Me.chkZubehoer.Text = "Zubehör (Startparameter: /Z)"
        Me.chkZubehoer.UseVisualStyleBackColor = True
        '
        'FrmLieferantImport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(801, 466)
        Me.ControlBox = False
        Me.Controls.Add(Me.chkZubehoer)
        Me.Controls.Add(Me.chkStueckliste)
        Me.Controls.Add(Me.chkDokumente)
        Me.Controls.Add(Me.chkBilder)
        Me.Controls.Add(Me.chkPreislisteSperren)
        Me.Controls.Add(Me.chkPreisliste)
        Me.Controls.Add(Me.chkReorgMatching)
        Me.Controls.Add(Me.chkDownload)
        Me.Controls.Add(Me.LblAbbruch)
        Me.Controls.Add(Me.Paneloben)
        Me.Controls.Add(Me.CmdAbbruch)
        Me.Controls.Add(Me.CmdStartImport)
        Me.Controls.Add(Me.CmdZwischenablage)
        Me.Controls.Add(Me.lblPBar2)
        Me.Controls.Add(Me.lblPBar1)
        Me.Controls.Add(Me.PBar2)
        Me.Controls.Add(Me.PBar1)
        Me.Controls.Add(Me.DGVStatus)
        Me.Controls.Add(Me.lblStartparameter)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmLieferantImport"
        Me.Text = "Lieferant Import"
        CType(Me.lblStartparameter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHinweis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLieferantnameLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLiefname, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLiefKuerzelLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLiefKuerzel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLiefIDLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLiefID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Paneloben.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblStartparameter As PureComponents.EntrySet.Controls.Label

End Class
