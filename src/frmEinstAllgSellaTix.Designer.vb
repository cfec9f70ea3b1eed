<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEinstAllgSellaTix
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
        Dim LS1 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim CS1 As PureComponents.EntrySet.Controls.CheckBoxStyle = New PureComponents.EntrySet.Controls.CheckBoxStyle()
        Dim CSS1 As PureComponents.EntrySet.Controls.CheckSignStyle = New PureComponents.EntrySet.Controls.CheckSignStyle()
        Dim CheckBoxLabelStyle1 As PureComponents.EntrySet.Controls.CheckBoxLabelStyle = New PureComponents.EntrySet.Controls.CheckBoxLabelStyle()
        Dim LS2 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim GBS1 As PureComponents.EntrySet.Controls.GroupBoxStyle = New PureComponents.EntrySet.Controls.GroupBoxStyle()
        Dim GBHS1 As PureComponents.EntrySet.Controls.GroupBoxHeaderStyle = New PureComponents.EntrySet.Controls.GroupBoxHeaderStyle()
        Dim LS3 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim MarkStyle1 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim MarkStyle2 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim ScreenTip1 As PureComponents.EntrySet.Controls.ScreenTip = New PureComponents.EntrySet.Controls.ScreenTip()
        Dim StickyLabel1 As PureComponents.EntrySet.Controls.StickyLabel = New PureComponents.EntrySet.Controls.StickyLabel()
        Dim EBS1 As PureComponents.EntrySet.Controls.EditBoxStyle = New PureComponents.EntrySet.Controls.EditBoxStyle()
        Dim CPS1 As PureComponents.EntrySet.Controls.ControlProgressStyle = New PureComponents.EntrySet.Controls.ControlProgressStyle()
        Dim MarkStyle3 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim MarkStyle4 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim ScreenTip2 As PureComponents.EntrySet.Controls.ScreenTip = New PureComponents.EntrySet.Controls.ScreenTip()
        Dim StickyLabel2 As PureComponents.EntrySet.Controls.StickyLabel = New PureComponents.EntrySet.Controls.StickyLabel()
        Dim EBS2 As PureComponents.EntrySet.Controls.EditBoxStyle = New PureComponents.EntrySet.Controls.EditBoxStyle()
        Dim CPS2 As PureComponents.EntrySet.Controls.ControlProgressStyle = New PureComponents.EntrySet.Controls.ControlProgressStyle()
        Dim LS4 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim LS5 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim MarkStyle5 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim MarkStyle6 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim ScreenTip3 As PureComponents.EntrySet.Controls.ScreenTip = New PureComponents.EntrySet.Controls.ScreenTip()
        Dim StickyLabel3 As PureComponents.EntrySet.Controls.StickyLabel = New PureComponents.EntrySet.Controls.StickyLabel()
        Dim EBS3 As PureComponents.EntrySet.Controls.EditBoxStyle = New PureComponents.EntrySet.Controls.EditBoxStyle()
        Dim CPS3 As PureComponents.EntrySet.Controls.ControlProgressStyle = New PureComponents.EntrySet.Controls.ControlProgressStyle()
        Dim MarkStyle7 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim MarkStyle8 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim ScreenTip4 As PureComponents.EntrySet.Controls.ScreenTip = New PureComponents.EntrySet.Controls.ScreenTip()
        Dim StickyLabel4 As PureComponents.EntrySet.Controls.StickyLabel = New PureComponents.EntrySet.Controls.StickyLabel()
        Dim EBS4 As PureComponents.EntrySet.Controls.EditBoxStyle = New PureComponents.EntrySet.Controls.EditBoxStyle()
        Dim CPS4 As PureComponents.EntrySet.Controls.ControlProgressStyle = New PureComponents.EntrySet.Controls.ControlProgressStyle()
        Dim BS1 As PureComponents.EntrySet.Controls.ButtonStyle = New PureComponents.EntrySet.Controls.ButtonStyle()
        Dim LS6 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim LS7 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim MarkStyle9 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim MarkStyle10 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim ScreenTip5 As PureComponents.EntrySet.Controls.ScreenTip = New PureComponents.EntrySet.Controls.ScreenTip()
        Dim StickyLabel5 As PureComponents.EntrySet.Controls.StickyLabel = New PureComponents.EntrySet.Controls.StickyLabel()
        Dim EBS5 As PureComponents.EntrySet.Controls.EditBoxStyle = New PureComponents.EntrySet.Controls.EditBoxStyle()
        Dim CPS5 As PureComponents.EntrySet.Controls.ControlProgressStyle = New PureComponents.EntrySet.Controls.ControlProgressStyle()
        Dim MarkStyle11 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim MarkStyle12 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim ScreenTip6 As PureComponents.EntrySet.Controls.ScreenTip = New PureComponents.EntrySet.Controls.ScreenTip()
        Dim StickyLabel6 As PureComponents.EntrySet.Controls.StickyLabel = New PureComponents.EntrySet.Controls.StickyLabel()
        Dim EBS6 As PureComponents.EntrySet.Controls.EditBoxStyle = New PureComponents.EntrySet.Controls.EditBoxStyle()
        Dim CPS6 As PureComponents.EntrySet.Controls.ControlProgressStyle = New PureComponents.EntrySet.Controls.ControlProgressStyle()
        Dim MarkStyle13 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim MarkStyle14 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim ScreenTip7 As PureComponents.EntrySet.Controls.ScreenTip = New PureComponents.EntrySet.Controls.ScreenTip()
        Dim StickyLabel7 As PureComponents.EntrySet.Controls.StickyLabel = New PureComponents.EntrySet.Controls.StickyLabel()
        Dim EBS7 As PureComponents.EntrySet.Controls.EditBoxStyle = New PureComponents.EntrySet.Controls.EditBoxStyle()
        Dim CPS7 As PureComponents.EntrySet.Controls.ControlProgressStyle = New PureComponents.EntrySet.Controls.ControlProgressStyle()
        Dim CS2 As PureComponents.EntrySet.Controls.CheckBoxStyle = New PureComponents.EntrySet.Controls.CheckBoxStyle()
        Dim CSS2 As PureComponents.EntrySet.Controls.CheckSignStyle = New PureComponents.EntrySet.Controls.CheckSignStyle()
        Dim CheckBoxLabelStyle2 As PureComponents.EntrySet.Controls.CheckBoxLabelStyle = New PureComponents.EntrySet.Controls.CheckBoxLabelStyle()
        Dim CS3 As PureComponents.EntrySet.Controls.CheckBoxStyle = New PureComponents.EntrySet.Controls.CheckBoxStyle()
        Dim CSS3 As PureComponents.EntrySet.Controls.CheckSignStyle = New PureComponents.EntrySet.Controls.CheckSignStyle()
        Dim CheckBoxLabelStyle3 As PureComponents.EntrySet.Controls.CheckBoxLabelStyle = New PureComponents.EntrySet.Controls.CheckBoxLabelStyle()
        Dim GBS2 As PureComponents.EntrySet.Controls.GroupBoxStyle = New PureComponents.EntrySet.Controls.GroupBoxStyle()
        Dim GBHS2 As PureComponents.EntrySet.Controls.GroupBoxHeaderStyle = New PureComponents.EntrySet.Controls.GroupBoxHeaderStyle()
        Dim CS4 As PureComponents.EntrySet.Controls.CheckBoxStyle = New PureComponents.EntrySet.Controls.CheckBoxStyle()
        Dim CSS4 As PureComponents.EntrySet.Controls.CheckSignStyle = New PureComponents.EntrySet.Controls.CheckSignStyle()
        Dim CheckBoxLabelStyle4 As PureComponents.EntrySet.Controls.CheckBoxLabelStyle = New PureComponents.EntrySet.Controls.CheckBoxLabelStyle()
        Dim LS8 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim BS2 As PureComponents.EntrySet.Controls.ButtonStyle = New PureComponents.EntrySet.Controls.ButtonStyle()
        Me.lblHinweis = New PureComponents.EntrySet.Controls.Label()
        Me.chkNOTIFYUPDATE = New PureComponents.EntrySet.Controls.CheckBox()
        Me.lblHintergrundbild = New PureComponents.EntrySet.Controls.Label()
        Me.grpAnmeldename = New PureComponents.EntrySet.Controls.GroupBox()
        Me.lblBATCHANMELDEDOMAENE = New PureComponents.EntrySet.Controls.Label()
        Me.txtBATCHANMELDEDOMAENE = New PureComponents.EntrySet.Controls.EditBox()
        Me.txtBATCHANMELDEKENNWORT = New PureComponents.EntrySet.Controls.EditBox()
        Me.lblBATCHANMELDEKENNWORT = New PureComponents.EntrySet.Controls.Label()
        Me.lblBATCHANMELDENAME = New PureComponents.EntrySet.Controls.Label()
        Me.txtBATCHANMELDENAME = New PureComponents.EntrySet.Controls.EditBox()
        Me.txtHintergrundbild = New PureComponents.EntrySet.Controls.EditBox()
        Me.cmdSLHintergrundbild = New PureComponents.EntrySet.Controls.Button()
        Me.lblDBServerPort = New PureComponents.EntrySet.Controls.Label()
        Me.lblDBServerIP = New PureComponents.EntrySet.Controls.Label()
        Me.txtDBServerPort = New PureComponents.EntrySet.Controls.EditBox()
        Me.txtDBServerIP = New PureComponents.EntrySet.Controls.EditBox()
        Me.txtDBZugriffsart = New PureComponents.EntrySet.Controls.EditBox()
        Me.radDBZugriffEmbedded = New PureComponents.EntrySet.Controls.RadioButton()
        Me.RadDBZugriffFBServer = New PureComponents.EntrySet.Controls.RadioButton()
        Me.grpBoxDBZugriff = New PureComponents.EntrySet.Controls.GroupBox()
        Me.chkMaxDebug = New PureComponents.EntrySet.Controls.CheckBox()
        Me.lblVorschaufensterposition = New PureComponents.EntrySet.Controls.Label()
        Me.cmdVorschaufensterposition = New PureComponents.EntrySet.Controls.Button()
        CType(Me.lblHinweis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHintergrundbild, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpAnmeldename.SuspendLayout()
        CType(Me.lblBATCHANMELDEDOMAENE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBATCHANMELDEDOMAENE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBATCHANMELDEKENNWORT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBATCHANMELDEKENNWORT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBATCHANMELDENAME, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBATCHANMELDENAME, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHintergrundbild, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdSLHintergrundbild, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDBServerPort, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDBServerIP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDBServerPort, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDBServerIP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDBZugriffsart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.radDBZugriffEmbedded, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadDBZugriffFBServer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpBoxDBZugriff.SuspendLayout()
        CType(Me.lblVorschaufensterposition, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdVorschaufensterposition, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.lblHinweis.Size = New System.Drawing.Size(569, 44)
        LS1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        LS1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHinweis.Style = LS1
        Me.lblHinweis.TabIndex = 2
        Me.lblHinweis.TabStop = False
        Me.lblHinweis.Text = "Allgemeine Einstellungen für SelvoLio"
        '
        'chkNOTIFYUPDATE
        '
        Me.chkNOTIFYUPDATE.Description = Nothing
        Me.chkNOTIFYUPDATE.Location = New System.Drawing.Point(18, 62)
        Me.chkNOTIFYUPDATE.Name = "chkNOTIFYUPDATE"
        Me.chkNOTIFYUPDATE.Size = New System.Drawing.Size(237, 20)
        CS1.CheckStyle = CSS1
        CS1.LabelStyle = CheckBoxLabelStyle1
        Me.chkNOTIFYUPDATE.Style = CS1
        Me.chkNOTIFYUPDATE.TabIndex = 6
        Me.chkNOTIFYUPDATE.Text = "beim Starten auf Online Updates prüfen"
        '
        'lblHintergrundbild
        '
        Me.lblHintergrundbild.BackColor = System.Drawing.Color.Transparent
        Me.lblHintergrundbild.ForeColor = System.Drawing.Color.Black
        Me.lblHintergrundbild.Location = New System.Drawing.Point(14, 90)
        Me.lblHintergrundbild.Name = "lblHintergrundbild"
        Me.lblHintergrundbild.Size = New System.Drawing.Size(93, 20)
        LS2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHintergrundbild.Style = LS2
        Me.lblHintergrundbild.TabIndex = 15
        Me.lblHintergrundbild.TabStop = False
        Me.lblHintergrundbild.Text = "Hintergrundbild"
        Me.lblHintergrundbild.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpAnmeldename
        '
        Me.grpAnmeldename.Controls.Add(Me.lblBATCHANMELDEDOMAENE)
        Me.grpAnmeldename.Controls.Add(Me.txtBATCHANMELDEDOMAENE)
        Me.grpAnmeldename.Controls.Add(Me.txtBATCHANMELDEKENNWORT)
        Me.grpAnmeldename.Controls.Add(Me.lblBATCHANMELDEKENNWORT)
        Me.grpAnmeldename.Controls.Add(Me.lblBATCHANMELDENAME)
        Me.grpAnmeldename.Controls.Add(Me.txtBATCHANMELDENAME)
        Me.grpAnmeldename.Location = New System.Drawing.Point(14, 291)
        Me.grpAnmeldename.Name = "grpAnmeldename"
        Me.grpAnmeldename.Size = New System.Drawing.Size(316, 115)
        GBS1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        GBS1.HeaderStyle = GBHS1
        Me.grpAnmeldename.Style = GBS1
        Me.grpAnmeldename.TabIndex = 16
        Me.grpAnmeldename.Text = "Admin Zugang für Batch-Dateien"
        '
        'lblBATCHANMELDEDOMAENE
        '
        Me.lblBATCHANMELDEDOMAENE.BackColor = System.Drawing.Color.Transparent
        Me.lblBATCHANMELDEDOMAENE.ForeColor = System.Drawing.Color.Black
        Me.lblBATCHANMELDEDOMAENE.Location = New System.Drawing.Point(7, 81)
        Me.lblBATCHANMELDEDOMAENE.Name = "lblBATCHANMELDEDOMAENE"
        Me.lblBATCHANMELDEDOMAENE.Size = New System.Drawing.Size(105, 18)
        LS3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBATCHANMELDEDOMAENE.Style = LS3
        Me.lblBATCHANMELDEDOMAENE.TabIndex = 6
        Me.lblBATCHANMELDEDOMAENE.TabStop = False
        Me.lblBATCHANMELDEDOMAENE.Text = "Domäne"
        Me.lblBATCHANMELDEDOMAENE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBATCHANMELDEDOMAENE
        '
        Me.txtBATCHANMELDEDOMAENE.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.txtBATCHANMELDEDOMAENE.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.txtBATCHANMELDEDOMAENE.Description = Nothing
        Me.txtBATCHANMELDEDOMAENE.HintText = ""
        Me.txtBATCHANMELDEDOMAENE.LeftMark.Style = MarkStyle1
        Me.txtBATCHANMELDEDOMAENE.Location = New System.Drawing.Point(119, 82)
        Me.txtBATCHANMELDEDOMAENE.Name = "txtBATCHANMELDEDOMAENE"
        Me.txtBATCHANMELDEDOMAENE.RightMark.Style = MarkStyle2
        ScreenTip1.BackColor = System.Drawing.Color.WhiteSmoke
        ScreenTip1.BorderColor = System.Drawing.Color.DarkGray
        ScreenTip1.FadeColor = System.Drawing.Color.White
        ScreenTip1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        ScreenTip1.ForeColor = System.Drawing.Color.Black
        Me.txtBATCHANMELDEDOMAENE.ScreenTip = ScreenTip1
        Me.txtBATCHANMELDEDOMAENE.Size = New System.Drawing.Size(188, 20)
        Me.txtBATCHANMELDEDOMAENE.StickyLabel = StickyLabel1
        EBS1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CPS1.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(187, Byte), Integer))
        CPS1.FadeColor = System.Drawing.Color.White
        EBS1.ProgressStyle = CPS1
        Me.txtBATCHANMELDEDOMAENE.Style = EBS1
        Me.txtBATCHANMELDEDOMAENE.TabIndex = 5
        '
        'txtBATCHANMELDEKENNWORT
        '
        Me.txtBATCHANMELDEKENNWORT.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.txtBATCHANMELDEKENNWORT.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.txtBATCHANMELDEKENNWORT.Description = Nothing
        Me.txtBATCHANMELDEKENNWORT.HintText = ""
        Me.txtBATCHANMELDEKENNWORT.LeftMark.Style = MarkStyle3
        Me.txtBATCHANMELDEKENNWORT.Location = New System.Drawing.Point(118, 56)
        Me.txtBATCHANMELDEKENNWORT.Name = "txtBATCHANMELDEKENNWORT"
        Me.txtBATCHANMELDEKENNWORT.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtBATCHANMELDEKENNWORT.RightMark.Style = MarkStyle4
        ScreenTip2.BackColor = System.Drawing.Color.WhiteSmoke
        ScreenTip2.BorderColor = System.Drawing.Color.DarkGray
        ScreenTip2.FadeColor = System.Drawing.Color.White
        ScreenTip2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        ScreenTip2.ForeColor = System.Drawing.Color.Black
        Me.txtBATCHANMELDEKENNWORT.ScreenTip = ScreenTip2
        Me.txtBATCHANMELDEKENNWORT.Size = New System.Drawing.Size(189, 20)
        Me.txtBATCHANMELDEKENNWORT.StickyLabel = StickyLabel2
        EBS2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CPS2.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(187, Byte), Integer))
        CPS2.FadeColor = System.Drawing.Color.White
        EBS2.ProgressStyle = CPS2
        Me.txtBATCHANMELDEKENNWORT.Style = EBS2
        Me.txtBATCHANMELDEKENNWORT.TabIndex = 4
        Me.txtBATCHANMELDEKENNWORT.Tag = ""
        '
        'lblBATCHANMELDEKENNWORT
        '
        Me.lblBATCHANMELDEKENNWORT.BackColor = System.Drawing.Color.Transparent
        Me.lblBATCHANMELDEKENNWORT.ForeColor = System.Drawing.Color.Black
        Me.lblBATCHANMELDEKENNWORT.Location = New System.Drawing.Point(7, 57)
        Me.lblBATCHANMELDEKENNWORT.Name = "lblBATCHANMELDEKENNWORT"
        Me.lblBATCHANMELDEKENNWORT.Size = New System.Drawing.Size(105, 18)
        LS4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBATCHANMELDEKENNWORT.Style = LS4
        Me.lblBATCHANMELDEKENNWORT.TabIndex = 3
        Me.lblBATCHANMELDEKENNWORT.TabStop = False
        Me.lblBATCHANMELDEKENNWORT.Text = "Anmeldekennwort"
        Me.lblBATCHANMELDEKENNWORT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBATCHANMELDENAME
        '
        Me.lblBATCHANMELDENAME.BackColor = System.Drawing.Color.Transparent
        Me.lblBATCHANMELDENAME.ForeColor = System.Drawing.Color.Black
        Me.lblBATCHANMELDENAME.Location = New System.Drawing.Point(6, 31)
        Me.lblBATCHANMELDENAME.Name = "lblBATCHANMELDENAME"
        Me.lblBATCHANMELDENAME.Size = New System.Drawing.Size(106, 17)
        LS5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBATCHANMELDENAME.Style = LS5
        Me.lblBATCHANMELDENAME.TabIndex = 1
        Me.lblBATCHANMELDENAME.TabStop = False
        Me.lblBATCHANMELDENAME.Text = "Anmeldename"
        Me.lblBATCHANMELDENAME.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBATCHANMELDENAME
        '
        Me.txtBATCHANMELDENAME.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.txtBATCHANMELDENAME.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.txtBATCHANMELDENAME.Description = Nothing
        Me.txtBATCHANMELDENAME.HintText = ""
        Me.txtBATCHANMELDENAME.LeftMark.Style = MarkStyle5
        Me.txtBATCHANMELDENAME.Location = New System.Drawing.Point(118, 30)
        Me.txtBATCHANMELDENAME.Name = "txtBATCHANMELDENAME"
        Me.txtBATCHANMELDENAME.RightMark.Style = MarkStyle6
        ScreenTip3.BackColor = System.Drawing.Color.WhiteSmoke
        ScreenTip3.BorderColor = System.Drawing.Color.DarkGray
        ScreenTip3.FadeColor = System.Drawing.Color.White
        ScreenTip3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        ScreenTip3.ForeColor = System.Drawing.Color.Black
        Me.txtBATCHANMELDENAME.ScreenTip = ScreenTip3
        Me.txtBATCHANMELDENAME.Size = New System.Drawing.Size(189, 20)
        Me.txtBATCHANMELDENAME.StickyLabel = StickyLabel3
        EBS3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CPS3.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(187, Byte), Integer))
        CPS3.FadeColor = System.Drawing.Color.White
        EBS3.ProgressStyle = CPS3
        Me.txtBATCHANMELDENAME.Style = EBS3
        Me.txtBATCHANMELDENAME.TabIndex = 2
        '
        'txtHintergrundbild
        '
        Me.txtHintergrundbild.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.txtHintergrundbild.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.txtHintergrundbild.Description = Nothing
        Me.txtHintergrundbild.HintText = ""
        Me.txtHintergrundbild.LeftMark.Style = MarkStyle7
        Me.txtHintergrundbild.Location = New System.Drawing.Point(113, 90)
        Me.txtHintergrundbild.Name = "txtHintergrundbild"
        Me.txtHintergrundbild.RightMark.Style = MarkStyle8
        ScreenTip4.BackColor = System.Drawing.Color.WhiteSmoke
        ScreenTip4.BorderColor = System.Drawing.Color.DarkGray
        ScreenTip4.FadeColor = System.Drawing.Color.White
        ScreenTip4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        ScreenTip4.ForeColor = System.Drawing.Color.Black
        Me.txtHintergrundbild.ScreenTip = ScreenTip4
        Me.txtHintergrundbild.Size = New System.Drawing.Size(398, 20)
        Me.txtHintergrundbild.StickyLabel = StickyLabel4
        EBS4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CPS4.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(187, Byte), Integer))
        CPS4.FadeColor = System.Drawing.Color.White
        EBS4.ProgressStyle = CPS4
        Me.txtHintergrundbild.Style = EBS4
        Me.txtHintergrundbild.TabIndex = 17
        '
        'cmdSLHintergrundbild
        '
        Me.cmdSLHintergrundbild.Description = Nothing
        Me.cmdSLHintergrundbild.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdSLHintergrundbild.Location = New System.Drawing.Point(517, 92)
        Me.cmdSLHintergrundbild.Name = "cmdSLHintergrundbild"
        Me.cmdSLHintergrundbild.Size = New System.Drawing.Size(23, 20)
        BS1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSLHintergrundbild.Style = BS1
        Me.cmdSLHintergrundbild.TabIndex = 18
        Me.cmdSLHintergrundbild.Text = "..."
        '
        'lblDBServerPort
        '
        Me.lblDBServerPort.BackColor = System.Drawing.Color.Transparent
        Me.lblDBServerPort.ForeColor = System.Drawing.Color.Black
        Me.lblDBServerPort.Location = New System.Drawing.Point(248, 79)
        Me.lblDBServerPort.Name = "lblDBServerPort"
        Me.lblDBServerPort.Size = New System.Drawing.Size(83, 20)
        LS6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDBServerPort.Style = LS6
        Me.lblDBServerPort.TabIndex = 25
        Me.lblDBServerPort.TabStop = False
        Me.lblDBServerPort.Text = "Firebird Port"
        Me.lblDBServerPort.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDBServerIP
        '
        Me.lblDBServerIP.BackColor = System.Drawing.Color.Transparent
        Me.lblDBServerIP.ForeColor = System.Drawing.Color.Black
        Me.lblDBServerIP.Location = New System.Drawing.Point(18, 78)
        Me.lblDBServerIP.Name = "lblDBServerIP"
        Me.lblDBServerIP.Size = New System.Drawing.Size(118, 19)
        LS7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDBServerIP.Style = LS7
        Me.lblDBServerIP.TabIndex = 24
        Me.lblDBServerIP.TabStop = False
        Me.lblDBServerIP.Text = "Firebird Servername"
        Me.lblDBServerIP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDBServerPort
        '
        Me.txtDBServerPort.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.txtDBServerPort.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.txtDBServerPort.Description = Nothing
        Me.txtDBServerPort.HintText = ""
        Me.txtDBServerPort.LeftMark.Style = MarkStyle9
        Me.txtDBServerPort.Location = New System.Drawing.Point(337, 80)
        Me.txtDBServerPort.MaxLength = 0
        Me.txtDBServerPort.Name = "txtDBServerPort"
        Me.txtDBServerPort.RightMark.Style = MarkStyle10
        ScreenTip5.BackColor = System.Drawing.Color.WhiteSmoke
        ScreenTip5.BorderColor = System.Drawing.Color.DarkGray
        ScreenTip5.FadeColor = System.Drawing.Color.White
        ScreenTip5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        ScreenTip5.ForeColor = System.Drawing.Color.Black
        Me.txtDBServerPort.ScreenTip = ScreenTip5
        Me.txtDBServerPort.Size = New System.Drawing.Size(48, 20)
        Me.txtDBServerPort.StickyLabel = StickyLabel5
        EBS5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CPS5.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(187, Byte), Integer))
        CPS5.FadeColor = System.Drawing.Color.White
        EBS5.ProgressStyle = CPS5
        Me.txtDBServerPort.Style = EBS5
        Me.txtDBServerPort.TabIndex = 23
        '
        'txtDBServerIP
        '
        Me.txtDBServerIP.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.txtDBServerIP.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.txtDBServerIP.Description = Nothing
        Me.txtDBServerIP.HintText = ""
        Me.txtDBServerIP.LeftMark.Style = MarkStyle11
        Me.txtDBServerIP.Location = New System.Drawing.Point(142, 78)
        Me.txtDBServerIP.Name = "txtDBServerIP"
        Me.txtDBServerIP.RightMark.Style = MarkStyle12
        ScreenTip6.BackColor = System.Drawing.Color.WhiteSmoke
        ScreenTip6.BorderColor = System.Drawing.Color.DarkGray
        ScreenTip6.FadeColor = System.Drawing.Color.White
        ScreenTip6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        ScreenTip6.ForeColor = System.Drawing.Color.Black
        Me.txtDBServerIP.ScreenTip = ScreenTip6
        Me.txtDBServerIP.Size = New System.Drawing.Size(94, 20)
        Me.txtDBServerIP.StickyLabel = StickyLabel6
        EBS6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CPS6.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(187, Byte), Integer))
        CPS6.FadeColor = System.Drawing.Color.White
        EBS6.ProgressStyle = CPS6
        Me.txtDBServerIP.Style = EBS6
        Me.txtDBServerIP.TabIndex = 22
        '
        'txtDBZugriffsart
        '
        Me.txtDBZugriffsart.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.txtDBZugriffsart.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.txtDBZugriffsart.Description = Nothing
        Me.txtDBZugriffsart.HintText = ""
        Me.txtDBZugriffsart.LeftMark.Style = MarkStyle13
        Me.txtDBZugriffsart.Location = New System.Drawing.Point(168, 17)
        Me.txtDBZugriffsart.Name = "txtDBZugriffsart"
        Me.txtDBZugriffsart.RightMark.Style = MarkStyle14
        ScreenTip7.BackColor = System.Drawing.Color.WhiteSmoke
        ScreenTip7.BorderColor = System.Drawing.Color.DarkGray
        ScreenTip7.FadeColor = System.Drawing.Color.White
        ScreenTip7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        ScreenTip7.ForeColor = System.Drawing.Color.Black
        Me.txtDBZugriffsart.ScreenTip = ScreenTip7
        Me.txtDBZugriffsart.Size = New System.Drawing.Size(68, 20)
        Me.txtDBZugriffsart.StickyLabel = StickyLabel7
        EBS7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CPS7.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(187, Byte), Integer))
        CPS7.FadeColor = System.Drawing.Color.White
        EBS7.ProgressStyle = CPS7
        Me.txtDBZugriffsart.Style = EBS7
        Me.txtDBZugriffsart.TabIndex = 21
        '
        'radDBZugriffEmbedded
        '
        Me.radDBZugriffEmbedded.Description = Nothing
        Me.radDBZugriffEmbedded.Location = New System.Drawing.Point(9, 26)
        Me.radDBZugriffEmbedded.Name = "radDBZugriffEmbedded"
        Me.radDBZugriffEmbedded.Size = New System.Drawing.Size(153, 20)
        CS2.CheckStyle = CSS2
        CS2.LabelStyle = CheckBoxLabelStyle2
        Me.radDBZugriffEmbedded.Style = CS2
        Me.radDBZugriffEmbedded.TabIndex = 19
        Me.radDBZugriffEmbedded.Text = "integrierte Datenbank"
        '
        'RadDBZugriffFBServer
        '
        Me.RadDBZugriffFBServer.Description = Nothing
        Me.RadDBZugriffFBServer.Location = New System.Drawing.Point(9, 52)
        Me.RadDBZugriffFBServer.Name = "RadDBZugriffFBServer"
        Me.RadDBZugriffFBServer.Size = New System.Drawing.Size(153, 20)
        CS3.CheckStyle = CSS3
        CS3.LabelStyle = CheckBoxLabelStyle3
        Me.RadDBZugriffFBServer.Style = CS3
        Me.RadDBZugriffFBServer.TabIndex = 20
        Me.RadDBZugriffFBServer.Text = "Firebird Datenbankserver"
        '
        'grpBoxDBZugriff
        '
        Me.grpBoxDBZugriff.Controls.Add(Me.radDBZugriffEmbedded)
        Me.grpBoxDBZugriff.Controls.Add(Me.lblDBServerPort)
        Me.grpBoxDBZugriff.Controls.Add(Me.RadDBZugriffFBServer)
        Me.grpBoxDBZugriff.Controls.Add(Me.lblDBServerIP)
        Me.grpBoxDBZugriff.Controls.Add(Me.txtDBZugriffsart)
        Me.grpBoxDBZugriff.Controls.Add(Me.txtDBServerPort)
        Me.grpBoxDBZugriff.Controls.Add(Me.txtDBServerIP)
        Me.grpBoxDBZugriff.Location = New System.Drawing.Point(14, 116)
        Me.grpBoxDBZugriff.Name = "grpBoxDBZugriff"
        Me.grpBoxDBZugriff.Size = New System.Drawing.Size(497, 116)
        GBS2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        GBS2.HeaderStyle = GBHS2
        Me.grpBoxDBZugriff.Style = GBS2
        Me.grpBoxDBZugriff.TabIndex = 26
        Me.grpBoxDBZugriff.Text = "Datenbankzugriff"
        '
        'chkMaxDebug
        '
        Me.chkMaxDebug.Description = Nothing
        Me.chkMaxDebug.Location = New System.Drawing.Point(18, 238)
        Me.chkMaxDebug.Name = "chkMaxDebug"
        Me.chkMaxDebug.Size = New System.Drawing.Size(232, 18)
        CS4.CheckStyle = CSS4
        CS4.LabelStyle = CheckBoxLabelStyle4
        Me.chkMaxDebug.Style = CS4
        Me.chkMaxDebug.TabIndex = 33
        Me.chkMaxDebug.Text = "erweiterte Protokollierung aktivieren"
        '
        'lblVorschaufensterposition
        '
        Me.lblVorschaufensterposition.BackColor = System.Drawing.Color.Transparent
        Me.lblVorschaufensterposition.ForeColor = System.Drawing.Color.Black
        Me.lblVorschaufensterposition.Location = New System.Drawing.Point(18, 265)
        Me.lblVorschaufensterposition.Name = "lblVorschaufensterposition"
        Me.lblVorschaufensterposition.Size = New System.Drawing.Size(203, 20)
        LS8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVorschaufensterposition.Style = LS8
        Me.lblVorschaufensterposition.TabIndex = 35
        Me.lblVorschaufensterposition.TabStop = False
        Me.lblVorschaufensterposition.Text = "Vorschaufensterposition zurücksetzen"
        '
        'cmdVorschaufensterposition
        '
        Me.cmdVorschaufensterposition.Description = Nothing
        Me.cmdVorschaufensterposition.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdVorschaufensterposition.Location = New System.Drawing.Point(227, 262)
        Me.cmdVorschaufensterposition.Name = "cmdVorschaufensterposition"
        Me.cmdVorschaufensterposition.Size = New System.Drawing.Size(94, 22)
        BS2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdVorschaufensterposition.Style = BS2
        Me.cmdVorschaufensterposition.TabIndex = 34
        Me.cmdVorschaufensterposition.Text = "zurücksetzen"
        '
        'FrmEinstAllgSellaTix
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(608, 476)
        Me.Controls.Add(Me.lblVorschaufensterposition)
        Me.Controls.Add(Me.cmdVorschaufensterposition)
        Me.Controls.Add(Me.chkMaxDebug)
        Me.Controls.Add(Me.grpBoxDBZugriff)
        Me.Controls.Add(Me.cmdSLHintergrundbild)
        Me.Controls.Add(Me.txtHintergrundbild)
        Me.Controls.Add(Me.grpAnmeldename)
        Me.Controls.Add(Me.lblHintergrundbild)
        Me.Controls.Add(Me.chkNOTIFYUPDATE)
        Me.Controls.Add(Me.lblHinweis)
        Me.Name = "frmEinstAllgSellaTix"
        Me.Text = "frmEinstAllgSellaTix"
        CType(Me.lblHinweis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHintergrundbild, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpAnmeldename.ResumeLayout(False)
        CType(Me.lblBATCHANMELDEDOMAENE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBATCHANMELDEDOMAENE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBATCHANMELDEKENNWORT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBATCHANMELDEKENNWORT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBATCHANMELDENAME, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBATCHANMELDENAME, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHintergrundbild, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdSLHintergrundbild, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDBServerPort, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDBServerIP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDBServerPort, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDBServerIP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDBZugriffsart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.radDBZugriffEmbedded, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadDBZugriffFBServer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBoxDBZugriff.ResumeLayout(False)
        CType(Me.lblVorschaufensterposition, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdVorschaufensterposition, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblHinweis As PureComponents.EntrySet.Controls.Label
    Friend WithEvents chkNOTIFYUPDATE As PureComponents.EntrySet.Controls.CheckBox
    Friend WithEvents lblHintergrundbild As PureComponents.EntrySet.Controls.Label
    Friend WithEvents grpAnmeldename As PureComponents.EntrySet.Controls.GroupBox
    Friend WithEvents lblBATCHANMELDEDOMAENE As PureComponents.EntrySet.Controls.Label
    Friend WithEvents txtBATCHANMELDEDOMAENE As PureComponents.EntrySet.Controls.EditBox
    Friend WithEvents txtBATCHANMELDEKENNWORT As PureComponents.EntrySet.Controls.EditBox
    Friend WithEvents lblBATCHANMELDEKENNWORT As PureComponents.EntrySet.Controls.Label
    Friend WithEvents lblBATCHANMELDENAME As PureComponents.EntrySet.Controls.Label
    Friend WithEvents txtBATCHANMELDENAME As PureComponents.EntrySet.Controls.EditBox
    Friend WithEvents txtHintergrundbild As PureComponents.EntrySet.Controls.EditBox
    Friend WithEvents cmdSLHintergrundbild As PureComponents.EntrySet.Controls.Button
    Friend WithEvents grpBoxDBZugriff As PureComponents.EntrySet.Controls.GroupBox
    Friend WithEvents radDBZugriffEmbedded As PureComponents.EntrySet.Controls.RadioButton
    Friend WithEvents lblDBServerPort As PureComponents.EntrySet.Controls.Label
    Friend WithEvents RadDBZugriffFBServer As PureComponents.EntrySet.Controls.RadioButton
    Friend WithEvents lblDBServerIP As PureComponents.EntrySet.Controls.Label
    Friend WithEvents txtDBZugriffsart As PureComponents.EntrySet.Controls.EditBox
    Friend WithEvents txtDBServerPort As PureComponents.EntrySet.Controls.EditBox
    Friend WithEvents txtDBServerIP As PureComponents.EntrySet.Controls.EditBox
    Friend WithEvents chkMaxDebug As PureComponents.EntrySet.Controls.CheckBox
    Friend WithEvents lblVorschaufensterposition As PureComponents.EntrySet.Controls.Label
    Friend WithEvents cmdVorschaufensterposition As PureComponents.EntrySet.Controls.Button
End Class
