<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmEinstAllgemein
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
		Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(FrmEinstAllgemein))
		Dim DividerStyle4 As PureComponents.EntrySet.Controls.DividerStyle = New PureComponents.EntrySet.Controls.DividerStyle()
		Dim DividerStyle3 As PureComponents.EntrySet.Controls.DividerStyle = New PureComponents.EntrySet.Controls.DividerStyle()
		Dim DividerStyle2 As PureComponents.EntrySet.Controls.DividerStyle = New PureComponents.EntrySet.Controls.DividerStyle()
		Dim DividerStyle1 As PureComponents.EntrySet.Controls.DividerStyle = New PureComponents.EntrySet.Controls.DividerStyle()
		Me.Paneloben = New System.Windows.Forms.Panel()
		Me.lblDEMO = New System.Windows.Forms.Label()
		Me.lblUeberschrift = New System.Windows.Forms.Label()
		Me.PBoxCS = New System.Windows.Forms.PictureBox()
		Me.cmdExit = New System.Windows.Forms.Button()
		Me.Panellinks = New System.Windows.Forms.Panel()
		Me.CmdCleanup = New System.Windows.Forms.Button()
		Me.cmdBPSpeedtest = New System.Windows.Forms.Button()
		Me.Divider4 = New PureComponents.EntrySet.Controls.Divider()
		Me.cmdFBDBView = New System.Windows.Forms.Button()
		Me.CMDBPFelder = New System.Windows.Forms.Button()
		Me.cmdWartung = New System.Windows.Forms.Button()
		Me.Divider3 = New PureComponents.EntrySet.Controls.Divider()
		Me.Divider2 = New PureComponents.EntrySet.Controls.Divider()
		Me.Divider1 = New PureComponents.EntrySet.Controls.Divider()
		Me.cmdLieferanten = New System.Windows.Forms.Button()
		Me.cmdSelvoLio = New System.Windows.Forms.Button()
		Me.cmdMail = New System.Windows.Forms.Button()
		Me.Paneloben.SuspendLayout()
		CType(Me.PBoxCS, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panellinks.SuspendLayout()
		Me.SuspendLayout()
		'
		'Paneloben
		'
		Me.Paneloben.BackColor = System.Drawing.Color.SteelBlue
		Me.Paneloben.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Paneloben.Controls.Add(Me.PBoxCS)
		Me.Paneloben.Controls.Add(Me.lblDEMO)
		Me.Paneloben.Controls.Add(Me.cmdExit)
		Me.Paneloben.Controls.Add(Me.lblUeberschrift)
		Me.Paneloben.Dock = System.Windows.Forms.DockStyle.Top
		Me.Paneloben.Location = New System.Drawing.Point(0, 0)
		Me.Paneloben.Name = "Paneloben"
		Me.Paneloben.Size = New System.Drawing.Size(689, 50)
		Me.Paneloben.TabIndex = 4
		'
		'lblDEMO
		'
		Me.lblDEMO.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.lblDEMO.BackColor = System.Drawing.Color.Red
		Me.lblDEMO.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
		Me.lblDEMO.ForeColor = System.Drawing.Color.Black
		Me.lblDEMO.Location = New System.Drawing.Point(479, 8)
		Me.lblDEMO.Name = "lblDEMO"
		Me.lblDEMO.Size = New System.Drawing.Size(96, 35)
		Me.lblDEMO.TabIndex = 5
		Me.lblDEMO.Text = "DEMO"
		Me.lblDEMO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lblUeberschrift
		'
		Me.lblUeberschrift.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
		Me.lblUeberschrift.ForeColor = System.Drawing.Color.White
		Me.lblUeberschrift.Location = New System.Drawing.Point(50, 8)
		Me.lblUeberschrift.Name = "lblUeberschrift"
		Me.lblUeberschrift.Size = New System.Drawing.Size(392, 28)
		Me.lblUeberschrift.TabIndex = 5
		Me.lblUeberschrift.Text = "Allgemeine Programmeinstellungen"
		Me.lblUeberschrift.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'PBoxCS
		'
		Me.PBoxCS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.PBoxCS.Image = CType(resources.GetObject("PBoxCS.Image"), System.Drawing.Image)
		Me.PBoxCS.Location = New System.Drawing.Point(581, 4)
		Me.PBoxCS.Name = "PBoxCS"
		Me.PBoxCS.Size = New System.Drawing.Size(48, 41)
		Me.PBoxCS.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
		Me.PBoxCS.TabIndex = 20
		Me.PBoxCS.TabStop = False
		'
		'cmdExit
		'
		Me.cmdExit.Image = Global.SellaTix.My.Resources.Resources.door_out
		Me.cmdExit.Location = New System.Drawing.Point(3, 3)
		Me.cmdExit.Name = "cmdExit"
		Me.cmdExit.Size = New System.Drawing.Size(41, 41)
		Me.cmdExit.TabIndex = 1
		Me.cmdExit.UseVisualStyleBackColor = True
		'
		'Panellinks
		'
		Me.Panellinks.BackColor = System.Drawing.Color.SteelBlue
		Me.Panellinks.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Panellinks.Controls.Add(Me.CmdCleanup)
		Me.Panellinks.Controls.Add(Me.cmdBPSpeedtest)
		Me.Panellinks.Controls.Add(Me.Divider4)
		Me.Panellinks.Controls.Add(Me.cmdFBDBView)
		Me.Panellinks.Controls.Add(Me.CMDBPFelder)
		Me.Panellinks.Controls.Add(Me.cmdWartung)
		Me.Panellinks.Controls.Add(Me.Divider3)
		Me.Panellinks.Controls.Add(Me.Divider2)
		Me.Panellinks.Controls.Add(Me.Divider1)
		Me.Panellinks.Controls.Add(Me.cmdLieferanten)
		Me.Panellinks.Controls.Add(Me.cmdSelvoLio)
		Me.Panellinks.Controls.Add(Me.cmdMail)
		Me.Panellinks.Dock = System.Windows.Forms.DockStyle.Left
		Me.Panellinks.Location = New System.Drawing.Point(0, 50)
		Me.Panellinks.Name = "Panellinks"
		Me.Panellinks.Size = New System.Drawing.Size(192, 437)
		Me.Panellinks.TabIndex = 3
		'
		'CmdCleanup
		'
		Me.CmdCleanup.Image = CType(resources.GetObject("CmdCleanup.Image"), System.Drawing.Image)
		Me.CmdCleanup.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.CmdCleanup.Location = New System.Drawing.Point(11, 238)
		Me.CmdCleanup.Name = "CmdCleanup"
		Me.CmdCleanup.Size = New System.Drawing.Size(172, 32)
		Me.CmdCleanup.TabIndex = 15
		Me.CmdCleanup.Text = "aufräumen"
		Me.CmdCleanup.UseVisualStyleBackColor = True
		'
		'cmdBPSpeedtest
		'
		Me.cmdBPSpeedtest.Image = Global.SellaTix.My.Resources.Resources.Run
		Me.cmdBPSpeedtest.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.cmdBPSpeedtest.Location = New System.Drawing.Point(11, 328)
		Me.cmdBPSpeedtest.Name = "cmdBPSpeedtest"
		Me.cmdBPSpeedtest.Size = New System.Drawing.Size(172, 32)
		Me.cmdBPSpeedtest.TabIndex = 14
		Me.cmdBPSpeedtest.Text = "büro+ Speedtest"
		Me.cmdBPSpeedtest.UseVisualStyleBackColor = True
		'
		'Divider4
		'
		Me.Divider4.Location = New System.Drawing.Point(11, 276)
		Me.Divider4.Name = "Divider4"
		Me.Divider4.Size = New System.Drawing.Size(172, 8)
		DividerStyle4.Fading = PureComponents.EntrySet.Controls.DividerFading.Middle
		Me.Divider4.Style = DividerStyle4
		Me.Divider4.TabIndex = 13
		Me.Divider4.TabStop = False
		'
		'cmdFBDBView
		'
		Me.cmdFBDBView.Image = Global.SellaTix.My.Resources.Resources.application_view_detail
		Me.cmdFBDBView.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.cmdFBDBView.Location = New System.Drawing.Point(11, 290)
		Me.cmdFBDBView.Name = "cmdFBDBView"
		Me.cmdFBDBView.Size = New System.Drawing.Size(172, 32)
		Me.cmdFBDBView.TabIndex = 12
		Me.cmdFBDBView.Text = "DBView"
		Me.cmdFBDBView.UseVisualStyleBackColor = True
		'
		'CMDBPFelder
		'
		Me.CMDBPFelder.Image = Global.SellaTix.My.Resources.Resources.microtechKlein
		Me.CMDBPFelder.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.CMDBPFelder.Location = New System.Drawing.Point(11, 162)
		Me.CMDBPFelder.Name = "CMDBPFelder"
		Me.CMDBPFelder.Size = New System.Drawing.Size(172, 32)
		Me.CMDBPFelder.TabIndex = 11
		Me.CMDBPFelder.Text = "büro+ Felder"
		Me.CMDBPFelder.UseVisualStyleBackColor = True
		'
		'cmdWartung
		'
		Me.cmdWartung.Image = Global.SellaTix.My.Resources.Resources.pilcrow
		Me.cmdWartung.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.cmdWartung.Location = New System.Drawing.Point(11, 200)
		Me.cmdWartung.Name = "cmdWartung"
		Me.cmdWartung.Size = New System.Drawing.Size(172, 32)
		Me.cmdWartung.TabIndex = 11
		Me.cmdWartung.Text = "Wartung"
		Me.cmdWartung.UseVisualStyleBackColor = True
		'
		'Divider3
		'
		Me.Divider3.Location = New System.Drawing.Point(11, 148)
		Me.Divider3.Name = "Divider3"
		Me.Divider3.Size = New System.Drawing.Size(172, 8)
		DividerStyle3.Fading = PureComponents.EntrySet.Controls.DividerFading.Middle
		Me.Divider3.Style = DividerStyle3
		Me.Divider3.TabIndex = 10
		Me.Divider3.TabStop = False
		'
		'Divider2
		'
		Me.Divider2.Location = New System.Drawing.Point(11, 96)
		Me.Divider2.Name = "Divider2"
		Me.Divider2.Size = New System.Drawing.Size(172, 8)
		Me.Divider2.Style = DividerStyle2
		Me.Divider2.TabIndex = 9
		Me.Divider2.TabStop = False
		'
		'Divider1
		'
		Me.Divider1.Location = New System.Drawing.Point(11, 44)
		Me.Divider1.Name = "Divider1"
		Me.Divider1.Size = New System.Drawing.Size(172, 8)
		DividerStyle1.Fading = PureComponents.EntrySet.Controls.DividerFading.Middle
		Me.Divider1.Style = DividerStyle1
		Me.Divider1.TabIndex = 8
		Me.Divider1.TabStop = False
		'
		'cmdLieferanten
		'
		Me.cmdLieferanten.Image = Global.SellaTix.My.Resources.Resources.shellscript
		Me.cmdLieferanten.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.cmdLieferanten.Location = New System.Drawing.Point(11, 110)
		Me.cmdLieferanten.Name = "cmdLieferanten"
		Me.cmdLieferanten.Size = New System.Drawing.Size(172, 32)
		Me.cmdLieferanten.TabIndex = 6
		Me.cmdLieferanten.Text = "Lieferanten"
		Me.cmdLieferanten.UseVisualStyleBackColor = True
		'
		'cmdSelvoLio
		'
		Me.cmdSelvoLio.Image = Global.SellaTix.My.Resources.Resources.monitor
		Me.cmdSelvoLio.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.cmdSelvoLio.Location = New System.Drawing.Point(11, 58)
		Me.cmdSelvoLio.Name = "cmdSelvoLio"
		Me.cmdSelvoLio.Size = New System.Drawing.Size(172, 32)
		Me.cmdSelvoLio.TabIndex = 5
		Me.cmdSelvoLio.Text = "SelvoLio"
		Me.cmdSelvoLio.UseVisualStyleBackColor = True
		'
		'cmdMail
		'
		Me.cmdMail.Image = Global.SellaTix.My.Resources.Resources.email
		Me.cmdMail.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.cmdMail.Location = New System.Drawing.Point(11, 6)
		Me.cmdMail.Name = "cmdMail"
		Me.cmdMail.Size = New System.Drawing.Size(172, 32)
		Me.cmdMail.TabIndex = 4
		Me.cmdMail.Text = "Mail"
		Me.cmdMail.UseVisualStyleBackColor = True
		'
		'FrmEinstAllgemein
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(689, 487)
		Me.Controls.Add(Me.Panellinks)
		Me.Controls.Add(Me.Paneloben)
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.IsMdiContainer = True
		Me.Name = "FrmEinstAllgemein"
		Me.Text = "Allgemeine Programmeinstellungen - SelvoLio 3"
		Me.Paneloben.ResumeLayout(False)
		CType(Me.PBoxCS, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Panellinks.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub

	Friend WithEvents Paneloben As Panel
	Friend WithEvents cmdExit As Button
	Friend WithEvents Panellinks As Panel
	Friend WithEvents Divider1 As PureComponents.EntrySet.Controls.Divider
	Friend WithEvents cmdLieferanten As Button
	Friend WithEvents cmdSelvoLio As Button
	Friend WithEvents cmdMail As Button
	Friend WithEvents Divider2 As PureComponents.EntrySet.Controls.Divider
	Friend WithEvents cmdWartung As Button
	Friend WithEvents Divider3 As PureComponents.EntrySet.Controls.Divider
	Friend WithEvents Divider4 As PureComponents.EntrySet.Controls.Divider
	Friend WithEvents cmdFBDBView As Button
	Friend WithEvents PBoxCS As PictureBox
	Friend WithEvents cmdBPSpeedtest As Button
	Friend WithEvents CMDBPFelder As Button
	Friend WithEvents lblDEMO As Label
	Friend WithEvents lblUeberschrift As Label
	Friend WithEvents CmdCleanup As Button
End Class
