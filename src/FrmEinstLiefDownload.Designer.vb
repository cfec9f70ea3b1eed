<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEinstLiefDownload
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
        Dim ButtonStyle1 As PureComponents.EntrySet.Controls.ButtonStyle = New PureComponents.EntrySet.Controls.ButtonStyle()
        Dim MarkStyle1 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim MarkStyle2 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim ScreenTip1 As PureComponents.EntrySet.Controls.ScreenTip = New PureComponents.EntrySet.Controls.ScreenTip()
        Dim StickyLabel1 As PureComponents.EntrySet.Controls.StickyLabel = New PureComponents.EntrySet.Controls.StickyLabel()
        Dim EditBoxStyle1 As PureComponents.EntrySet.Controls.EditBoxStyle = New PureComponents.EntrySet.Controls.EditBoxStyle()
        Dim ControlProgressStyle1 As PureComponents.EntrySet.Controls.ControlProgressStyle = New PureComponents.EntrySet.Controls.ControlProgressStyle()
        Dim LabelStyle2 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim LabelStyle3 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim LabelStyle4 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim ButtonStyle2 As PureComponents.EntrySet.Controls.ButtonStyle = New PureComponents.EntrySet.Controls.ButtonStyle()
        Dim MarkStyle3 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim MarkStyle4 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim ScreenTip2 As PureComponents.EntrySet.Controls.ScreenTip = New PureComponents.EntrySet.Controls.ScreenTip()
        Dim StickyLabel2 As PureComponents.EntrySet.Controls.StickyLabel = New PureComponents.EntrySet.Controls.StickyLabel()
        Dim EditBoxStyle2 As PureComponents.EntrySet.Controls.EditBoxStyle = New PureComponents.EntrySet.Controls.EditBoxStyle()
        Dim ControlProgressStyle2 As PureComponents.EntrySet.Controls.ControlProgressStyle = New PureComponents.EntrySet.Controls.ControlProgressStyle()
        Dim MarkStyle5 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim MarkStyle6 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim ScreenTip3 As PureComponents.EntrySet.Controls.ScreenTip = New PureComponents.EntrySet.Controls.ScreenTip()
        Dim StickyLabel3 As PureComponents.EntrySet.Controls.StickyLabel = New PureComponents.EntrySet.Controls.StickyLabel()
        Dim EditBoxStyle3 As PureComponents.EntrySet.Controls.EditBoxStyle = New PureComponents.EntrySet.Controls.EditBoxStyle()
        Dim ControlProgressStyle3 As PureComponents.EntrySet.Controls.ControlProgressStyle = New PureComponents.EntrySet.Controls.ControlProgressStyle()
        Dim ButtonStyle3 As PureComponents.EntrySet.Controls.ButtonStyle = New PureComponents.EntrySet.Controls.ButtonStyle()
        Dim ButtonStyle4 As PureComponents.EntrySet.Controls.ButtonStyle = New PureComponents.EntrySet.Controls.ButtonStyle()
        Dim LabelStyle5 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim MarkStyle7 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim MarkStyle8 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim ScreenTip4 As PureComponents.EntrySet.Controls.ScreenTip = New PureComponents.EntrySet.Controls.ScreenTip()
        Dim StickyLabel4 As PureComponents.EntrySet.Controls.StickyLabel = New PureComponents.EntrySet.Controls.StickyLabel()
        Dim EditBoxStyle4 As PureComponents.EntrySet.Controls.EditBoxStyle = New PureComponents.EntrySet.Controls.EditBoxStyle()
        Dim ControlProgressStyle4 As PureComponents.EntrySet.Controls.ControlProgressStyle = New PureComponents.EntrySet.Controls.ControlProgressStyle()
        Dim ButtonStyle5 As PureComponents.EntrySet.Controls.ButtonStyle = New PureComponents.EntrySet.Controls.ButtonStyle()
        Dim LabelStyle6 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Me.lblHinweis = New PureComponents.EntrySet.Controls.Label()
        Me.cmdWebDownloadPreislisteBatch = New PureComponents.EntrySet.Controls.Button()
        Me.txtwebdownloadpreislistebatch = New PureComponents.EntrySet.Controls.EditBox()
        Me.lblwebdownloadpreislistebatchlabel = New PureComponents.EntrySet.Controls.Label()
        Me.lblLokalordnerPreise = New PureComponents.EntrySet.Controls.Label()
        Me.lblWebDownloadPreisliste = New PureComponents.EntrySet.Controls.Label()
        Me.cmdLokalordnerPreise = New PureComponents.EntrySet.Controls.Button()
        Me.txtLokalordnerPreise = New PureComponents.EntrySet.Controls.EditBox()
        Me.txtWebDownloadPreisliste = New PureComponents.EntrySet.Controls.EditBox()
        Me.cmdWebDownloadOrdneroeffnen = New PureComponents.EntrySet.Controls.Button()
        Me.cmdPreislisteDownload = New PureComponents.EntrySet.Controls.Button()
        Me.lblwebdownloadpreislistebatch = New PureComponents.EntrySet.Controls.Label()
        Me.txtwebdownloadpreislistebatchvorher = New PureComponents.EntrySet.Controls.EditBox()
        Me.cmdwebdownloadpreislistebatchvorher = New PureComponents.EntrySet.Controls.Button()
        Me.lblwebdownloadpreislistebatchvorher = New PureComponents.EntrySet.Controls.Label()
        CType(Me.lblHinweis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdWebDownloadPreislisteBatch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtwebdownloadpreislistebatch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblwebdownloadpreislistebatchlabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLokalordnerPreise, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWebDownloadPreisliste, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdLokalordnerPreise, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLokalordnerPreise, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWebDownloadPreisliste, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdWebDownloadOrdneroeffnen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdPreislisteDownload, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblwebdownloadpreislistebatch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtwebdownloadpreislistebatchvorher, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdwebdownloadpreislistebatchvorher, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblwebdownloadpreislistebatchvorher, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.lblHinweis.Size = New System.Drawing.Size(702, 44)
        LabelStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        LabelStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHinweis.Style = LabelStyle1
        Me.lblHinweis.TabIndex = 4
        Me.lblHinweis.TabStop = False
        Me.lblHinweis.Text = "Einstellungen für den Download der Preisdateien"
        '
        'cmdWebDownloadPreislisteBatch
        '
        Me.cmdWebDownloadPreislisteBatch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdWebDownloadPreislisteBatch.Description = Nothing
        Me.cmdWebDownloadPreislisteBatch.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdWebDownloadPreislisteBatch.Location = New System.Drawing.Point(690, 383)
        Me.cmdWebDownloadPreislisteBatch.Name = "cmdWebDownloadPreislisteBatch"
        Me.cmdWebDownloadPreislisteBatch.Size = New System.Drawing.Size(23, 20)
        ButtonStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdWebDownloadPreislisteBatch.Style = ButtonStyle1
        Me.cmdWebDownloadPreislisteBatch.TabIndex = 28
        Me.cmdWebDownloadPreislisteBatch.Text = "..."
        '
        'txtwebdownloadpreislistebatch
        '
        Me.txtwebdownloadpreislistebatch.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtwebdownloadpreislistebatch.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.txtwebdownloadpreislistebatch.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.txtwebdownloadpreislistebatch.Description = Nothing
        Me.txtwebdownloadpreislistebatch.HintText = ""
        Me.txtwebdownloadpreislistebatch.LeftMark.Style = MarkStyle1
        Me.txtwebdownloadpreislistebatch.Location = New System.Drawing.Point(78, 383)
        Me.txtwebdownloadpreislistebatch.Name = "txtwebdownloadpreislistebatch"
        Me.txtwebdownloadpreislistebatch.RightMark.Style = MarkStyle2
        ScreenTip1.BackColor = System.Drawing.Color.WhiteSmoke
        ScreenTip1.BorderColor = System.Drawing.Color.DarkGray
        ScreenTip1.FadeColor = System.Drawing.Color.White
        ScreenTip1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        ScreenTip1.ForeColor = System.Drawing.Color.Black
        Me.txtwebdownloadpreislistebatch.ScreenTip = ScreenTip1
        Me.txtwebdownloadpreislistebatch.Size = New System.Drawing.Size(606, 20)
        Me.txtwebdownloadpreislistebatch.StickyLabel = StickyLabel1
        EditBoxStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ControlProgressStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(187, Byte), Integer))
        ControlProgressStyle1.FadeColor = System.Drawing.Color.White
        EditBoxStyle1.ProgressStyle = ControlProgressStyle1
        Me.txtwebdownloadpreislistebatch.Style = EditBoxStyle1
        Me.txtwebdownloadpreislistebatch.TabIndex = 27
        '
        'lblwebdownloadpreislistebatchlabel
        '
        Me.lblwebdownloadpreislistebatchlabel.BackColor = System.Drawing.Color.Transparent
        Me.lblwebdownloadpreislistebatchlabel.ForeColor = System.Drawing.Color.Black
        Me.lblwebdownloadpreislistebatchlabel.Location = New System.Drawing.Point(11, 329)
        Me.lblwebdownloadpreislistebatchlabel.Name = "lblwebdownloadpreislistebatchlabel"
        Me.lblwebdownloadpreislistebatchlabel.Size = New System.Drawing.Size(347, 17)
        LabelStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwebdownloadpreislistebatchlabel.Style = LabelStyle2
        Me.lblwebdownloadpreislistebatchlabel.TabIndex = 33
        Me.lblwebdownloadpreislistebatchlabel.TabStop = False
        Me.lblwebdownloadpreislistebatchlabel.Text = "Script-Datei, die vor / nach dem Download gestartet werden soll"
        '
        'lblLokalordnerPreise
        '
        Me.lblLokalordnerPreise.BackColor = System.Drawing.Color.Transparent
        Me.lblLokalordnerPreise.ForeColor = System.Drawing.Color.Black
        Me.lblLokalordnerPreise.Location = New System.Drawing.Point(11, 271)
        Me.lblLokalordnerPreise.Name = "lblLokalordnerPreise"
        Me.lblLokalordnerPreise.Size = New System.Drawing.Size(621, 16)
        LabelStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLokalordnerPreise.Style = LabelStyle3
        Me.lblLokalordnerPreise.TabIndex = 32
        Me.lblLokalordnerPreise.TabStop = False
        Me.lblLokalordnerPreise.Text = "Ordner, in dem die heruntergeladenen Dateien gespeichert werden sollen"
        '
        'lblWebDownloadPreisliste
        '
        Me.lblWebDownloadPreisliste.BackColor = System.Drawing.Color.Transparent
        Me.lblWebDownloadPreisliste.ForeColor = System.Drawing.Color.Black
        Me.lblWebDownloadPreisliste.Location = New System.Drawing.Point(12, 63)
        Me.lblWebDownloadPreisliste.Name = "lblWebDownloadPreisliste"
        Me.lblWebDownloadPreisliste.Size = New System.Drawing.Size(621, 16)
        LabelStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWebDownloadPreisliste.Style = LabelStyle4
        Me.lblWebDownloadPreisliste.TabIndex = 31
        Me.lblWebDownloadPreisliste.TabStop = False
        Me.lblWebDownloadPreisliste.Text = "Downloadlink(s) für Preisliste - jede Zeile eigene Downloaddatei. Format: ZIELDA" & _
            "TEINAME;DOWNLOADLINK"
        '
        'cmdLokalordnerPreise
        '
        Me.cmdLokalordnerPreise.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdLokalordnerPreise.Description = Nothing
        Me.cmdLokalordnerPreise.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdLokalordnerPreise.Location = New System.Drawing.Point(691, 287)
        Me.cmdLokalordnerPreise.Name = "cmdLokalordnerPreise"
        Me.cmdLokalordnerPreise.Size = New System.Drawing.Size(23, 20)
        ButtonStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLokalordnerPreise.Style = ButtonStyle2
        Me.cmdLokalordnerPreise.TabIndex = 30
        Me.cmdLokalordnerPreise.Text = "..."
        '
        'txtLokalordnerPreise
        '
        Me.txtLokalordnerPreise.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLokalordnerPreise.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.txtLokalordnerPreise.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.txtLokalordnerPreise.Description = Nothing
        Me.txtLokalordnerPreise.HintText = ""
        Me.txtLokalordnerPreise.LeftMark.Style = MarkStyle3
        Me.txtLokalordnerPreise.Location = New System.Drawing.Point(11, 287)
        Me.txtLokalordnerPreise.Name = "txtLokalordnerPreise"
        Me.txtLokalordnerPreise.RightMark.Style = MarkStyle4
        ScreenTip2.BackColor = System.Drawing.Color.WhiteSmoke
        ScreenTip2.BorderColor = System.Drawing.Color.DarkGray
        ScreenTip2.FadeColor = System.Drawing.Color.White
        ScreenTip2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        ScreenTip2.ForeColor = System.Drawing.Color.Black
        Me.txtLokalordnerPreise.ScreenTip = ScreenTip2
        Me.txtLokalordnerPreise.Size = New System.Drawing.Size(674, 20)
        Me.txtLokalordnerPreise.StickyLabel = StickyLabel2
        EditBoxStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ControlProgressStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(187, Byte), Integer))
        ControlProgressStyle2.FadeColor = System.Drawing.Color.White
        EditBoxStyle2.ProgressStyle = ControlProgressStyle2
        Me.txtLokalordnerPreise.Style = EditBoxStyle2
        Me.txtLokalordnerPreise.TabIndex = 29
        '
        'txtWebDownloadPreisliste
        '
        Me.txtWebDownloadPreisliste.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWebDownloadPreisliste.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.txtWebDownloadPreisliste.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.txtWebDownloadPreisliste.Description = Nothing
        Me.txtWebDownloadPreisliste.HintText = ""
        Me.txtWebDownloadPreisliste.LeftMark.Style = MarkStyle5
        Me.txtWebDownloadPreisliste.Location = New System.Drawing.Point(12, 81)
        Me.txtWebDownloadPreisliste.Multiline = True
        Me.txtWebDownloadPreisliste.Name = "txtWebDownloadPreisliste"
        Me.txtWebDownloadPreisliste.RightMark.Style = MarkStyle6
        ScreenTip3.BackColor = System.Drawing.Color.WhiteSmoke
        ScreenTip3.BorderColor = System.Drawing.Color.DarkGray
        ScreenTip3.FadeColor = System.Drawing.Color.White
        ScreenTip3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        ScreenTip3.ForeColor = System.Drawing.Color.Black
        Me.txtWebDownloadPreisliste.ScreenTip = ScreenTip3
        Me.txtWebDownloadPreisliste.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtWebDownloadPreisliste.Size = New System.Drawing.Size(702, 174)
        Me.txtWebDownloadPreisliste.StickyLabel = StickyLabel3
        EditBoxStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ControlProgressStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(187, Byte), Integer))
        ControlProgressStyle3.FadeColor = System.Drawing.Color.White
        EditBoxStyle3.ProgressStyle = ControlProgressStyle3
        Me.txtWebDownloadPreisliste.Style = EditBoxStyle3
        Me.txtWebDownloadPreisliste.TabIndex = 26
        '
        'cmdWebDownloadOrdneroeffnen
        '
        Me.cmdWebDownloadOrdneroeffnen.Description = Nothing
        Me.cmdWebDownloadOrdneroeffnen.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdWebDownloadOrdneroeffnen.Image = My.Resources.Resources.folder_table
        Me.cmdWebDownloadOrdneroeffnen.Location = New System.Drawing.Point(118, 409)
        Me.cmdWebDownloadOrdneroeffnen.Name = "cmdWebDownloadOrdneroeffnen"
        Me.cmdWebDownloadOrdneroeffnen.Size = New System.Drawing.Size(22, 23)
        ButtonStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdWebDownloadOrdneroeffnen.Style = ButtonStyle3
        Me.cmdWebDownloadOrdneroeffnen.TabIndex = 35
        '
        'cmdPreislisteDownload
        '
        Me.cmdPreislisteDownload.Description = Nothing
        Me.cmdPreislisteDownload.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdPreislisteDownload.Image = My.Resources.Resources.world
        Me.cmdPreislisteDownload.Location = New System.Drawing.Point(11, 409)
        Me.cmdPreislisteDownload.Name = "cmdPreislisteDownload"
        Me.cmdPreislisteDownload.Size = New System.Drawing.Size(96, 22)
        ButtonStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPreislisteDownload.Style = ButtonStyle4
        Me.cmdPreislisteDownload.TabIndex = 34
        Me.cmdPreislisteDownload.Text = "jetzt laden..."
        Me.cmdPreislisteDownload.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblwebdownloadpreislistebatch
        '
        Me.lblwebdownloadpreislistebatch.BackColor = System.Drawing.Color.Transparent
        Me.lblwebdownloadpreislistebatch.ForeColor = System.Drawing.Color.Black
        Me.lblwebdownloadpreislistebatch.Location = New System.Drawing.Point(12, 384)
        Me.lblwebdownloadpreislistebatch.Name = "lblwebdownloadpreislistebatch"
        Me.lblwebdownloadpreislistebatch.Size = New System.Drawing.Size(60, 15)
        LabelStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwebdownloadpreislistebatch.Style = LabelStyle5
        Me.lblwebdownloadpreislistebatch.TabIndex = 36
        Me.lblwebdownloadpreislistebatch.TabStop = False
        Me.lblwebdownloadpreislistebatch.Text = "nachher:"
        '
        'txtwebdownloadpreislistebatchvorher
        '
        Me.txtwebdownloadpreislistebatchvorher.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtwebdownloadpreislistebatchvorher.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.txtwebdownloadpreislistebatchvorher.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.txtwebdownloadpreislistebatchvorher.Description = Nothing
        Me.txtwebdownloadpreislistebatchvorher.HintText = ""
        Me.txtwebdownloadpreislistebatchvorher.LeftMark.Style = MarkStyle7
        Me.txtwebdownloadpreislistebatchvorher.Location = New System.Drawing.Point(78, 352)
        Me.txtwebdownloadpreislistebatchvorher.Name = "txtwebdownloadpreislistebatchvorher"
        Me.txtwebdownloadpreislistebatchvorher.RightMark.Style = MarkStyle8
        ScreenTip4.BackColor = System.Drawing.Color.WhiteSmoke
        ScreenTip4.BorderColor = System.Drawing.Color.DarkGray
        ScreenTip4.FadeColor = System.Drawing.Color.White
        ScreenTip4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        ScreenTip4.ForeColor = System.Drawing.Color.Black
        Me.txtwebdownloadpreislistebatchvorher.ScreenTip = ScreenTip4
        Me.txtwebdownloadpreislistebatchvorher.Size = New System.Drawing.Size(606, 20)
        Me.txtwebdownloadpreislistebatchvorher.StickyLabel = StickyLabel4
        EditBoxStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ControlProgressStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(187, Byte), Integer))
        ControlProgressStyle4.FadeColor = System.Drawing.Color.White
        EditBoxStyle4.ProgressStyle = ControlProgressStyle4
        Me.txtwebdownloadpreislistebatchvorher.Style = EditBoxStyle4
        Me.txtwebdownloadpreislistebatchvorher.TabIndex = 37
        '
        'cmdwebdownloadpreislistebatchvorher
        '
        Me.cmdwebdownloadpreislistebatchvorher.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdwebdownloadpreislistebatchvorher.Description = Nothing
        Me.cmdwebdownloadpreislistebatchvorher.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdwebdownloadpreislistebatchvorher.Location = New System.Drawing.Point(690, 352)
        Me.cmdwebdownloadpreislistebatchvorher.Name = "cmdwebdownloadpreislistebatchvorher"
        Me.cmdwebdownloadpreislistebatchvorher.Size = New System.Drawing.Size(23, 20)
        ButtonStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdwebdownloadpreislistebatchvorher.Style = ButtonStyle5
        Me.cmdwebdownloadpreislistebatchvorher.TabIndex = 38
        Me.cmdwebdownloadpreislistebatchvorher.Text = "..."
        '
        'lblwebdownloadpreislistebatchvorher
        '
        Me.lblwebdownloadpreislistebatchvorher.BackColor = System.Drawing.Color.Transparent
        Me.lblwebdownloadpreislistebatchvorher.ForeColor = System.Drawing.Color.Black
        Me.lblwebdownloadpreislistebatchvorher.Location = New System.Drawing.Point(12, 355)
        Me.lblwebdownloadpreislistebatchvorher.Name = "lblwebdownloadpreislistebatchvorher"
        Me.lblwebdownloadpreislistebatchvorher.Size = New System.Drawing.Size(60, 15)
        LabelStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwebdownloadpreislistebatchvorher.Style = LabelStyle6
        Me.lblwebdownloadpreislistebatchvorher.TabIndex = 39
        Me.lblwebdownloadpreislistebatchvorher.TabStop = False
        Me.lblwebdownloadpreislistebatchvorher.Text = "vorher:"
        '
        'FrmEinstLiefDownload
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(744, 439)
        Me.Controls.Add(Me.lblwebdownloadpreislistebatchvorher)
        Me.Controls.Add(Me.cmdwebdownloadpreislistebatchvorher)
        Me.Controls.Add(Me.txtwebdownloadpreislistebatchvorher)
        Me.Controls.Add(Me.lblwebdownloadpreislistebatch)
        Me.Controls.Add(Me.cmdWebDownloadOrdneroeffnen)
        Me.Controls.Add(Me.cmdPreislisteDownload)
        Me.Controls.Add(Me.cmdWebDownloadPreislisteBatch)
        Me.Controls.Add(Me.txtwebdownloadpreislistebatch)
        Me.Controls.Add(Me.lblwebdownloadpreislistebatchlabel)
        Me.Controls.Add(Me.lblLokalordnerPreise)
        Me.Controls.Add(Me.lblWebDownloadPreisliste)
        Me.Controls.Add(Me.cmdLokalordnerPreise)
        Me.Controls.Add(Me.txtLokalordnerPreise)
        Me.Controls.Add(Me.txtWebDownloadPreisliste)
        Me.Controls.Add(Me.lblHinweis)
        Me.Name = "FrmEinstLiefDownload"
        Me.Text = "FrmEinstLiefDownload"
        CType(Me.lblHinweis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdWebDownloadPreislisteBatch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtwebdownloadpreislistebatch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblwebdownloadpreislistebatchlabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLokalordnerPreise, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWebDownloadPreisliste, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdLokalordnerPreise, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLokalordnerPreise, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWebDownloadPreisliste, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdWebDownloadOrdneroeffnen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdPreislisteDownload, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblwebdownloadpreislistebatch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtwebdownloadpreislistebatchvorher, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdwebdownloadpreislistebatchvorher, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblwebdownloadpreislistebatchvorher, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblHinweis As PureComponents.EntrySet.Controls.Label
    Friend WithEvents cmdWebDownloadPreislisteBatch As PureComponents.EntrySet.Controls.Button
    Friend WithEvents txtwebdownloadpreislistebatch As PureComponents.EntrySet.Controls.EditBox
    Friend WithEvents lblwebdownloadpreislistebatchlabel As PureComponents.EntrySet.Controls.Label
    Friend WithEvents lblLokalordnerPreise As PureComponents.EntrySet.Controls.Label
    Friend WithEvents lblWebDownloadPreisliste As PureComponents.EntrySet.Controls.Label
    Friend WithEvents cmdLokalordnerPreise As PureComponents.EntrySet.Controls.Button
    Friend WithEvents txtLokalordnerPreise As PureComponents.EntrySet.Controls.EditBox
    Friend WithEvents txtWebDownloadPreisliste As PureComponents.EntrySet.Controls.EditBox
    Friend WithEvents cmdWebDownloadOrdneroeffnen As PureComponents.EntrySet.Controls.Button
    Friend WithEvents cmdPreislisteDownload As PureComponents.EntrySet.Controls.Button
    Friend WithEvents lblwebdownloadpreislistebatchvorher As PureComponents.EntrySet.Controls.Label
    Friend WithEvents cmdwebdownloadpreislistebatchvorher As PureComponents.EntrySet.Controls.Button
    Friend WithEvents txtwebdownloadpreislistebatchvorher As PureComponents.EntrySet.Controls.EditBox
    Friend WithEvents lblwebdownloadpreislistebatch As PureComponents.EntrySet.Controls.Label
End Class
