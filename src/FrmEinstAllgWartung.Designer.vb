<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEinstAllgWartung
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
        Dim DividerStyle1 As PureComponents.EntrySet.Controls.DividerStyle = New PureComponents.EntrySet.Controls.DividerStyle()
        Dim Mark1 As PureComponents.EntrySet.Mark = New PureComponents.EntrySet.Mark()
        Dim MarkStyle1 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim Mark2 As PureComponents.EntrySet.Mark = New PureComponents.EntrySet.Mark()
        Dim MarkStyle2 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim ScreenTip1 As PureComponents.EntrySet.Controls.ScreenTip = New PureComponents.EntrySet.Controls.ScreenTip()
        Dim StickyLabel1 As PureComponents.EntrySet.Controls.StickyLabel = New PureComponents.EntrySet.Controls.StickyLabel()
        Dim SpinEditBoxStyle1 As PureComponents.EntrySet.Controls.SpinEditBoxStyle = New PureComponents.EntrySet.Controls.SpinEditBoxStyle()
        Dim ControlProgressStyle1 As PureComponents.EntrySet.Controls.ControlProgressStyle = New PureComponents.EntrySet.Controls.ControlProgressStyle()
        Dim ButtonStyle2 As PureComponents.EntrySet.Controls.ButtonStyle = New PureComponents.EntrySet.Controls.ButtonStyle()
        Dim DividerStyle2 As PureComponents.EntrySet.Controls.DividerStyle = New PureComponents.EntrySet.Controls.DividerStyle()
        Dim LabelStyle2 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim ButtonStyle3 As PureComponents.EntrySet.Controls.ButtonStyle = New PureComponents.EntrySet.Controls.ButtonStyle()
        Me.lblHinweis = New PureComponents.EntrySet.Controls.Label()
        Me.cmdDBCompact = New PureComponents.EntrySet.Controls.Button()
        Me.Divider1 = New PureComponents.EntrySet.Controls.Divider()
        Me.nudLoeschtage = New PureComponents.EntrySet.Controls.SpinEditBox()
        Me.cmdGesperrteLoeschen = New PureComponents.EntrySet.Controls.Button()
        Me.Divider2 = New PureComponents.EntrySet.Controls.Divider()
        Me.lblStatus = New PureComponents.EntrySet.Controls.Label()
        Me.pBarFortschritt = New System.Windows.Forms.ProgressBar()
        Me.cmdAbbruch = New PureComponents.EntrySet.Controls.Button()
        Me.BGWGesperrteLoeschen = New System.ComponentModel.BackgroundWorker()
        Me.lblLoeschtage = New System.Windows.Forms.Label()
        Me.LblDBCompact = New System.Windows.Forms.Label()
        CType(Me.lblHinweis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdDBCompact, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudLoeschtage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdGesperrteLoeschen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdAbbruch, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.lblHinweis.Size = New System.Drawing.Size(562, 44)
        LabelStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        LabelStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHinweis.Style = LabelStyle1
        Me.lblHinweis.TabIndex = 3
        Me.lblHinweis.TabStop = False
        Me.lblHinweis.Text = "Wartungseinstellungen für SelvoLio"
        '
        'cmdDBCompact
        '
        Me.cmdDBCompact.Description = Nothing
        Me.cmdDBCompact.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdDBCompact.Image = My.Resources.Resources.application_view_detail
        Me.cmdDBCompact.Location = New System.Drawing.Point(449, 60)
        Me.cmdDBCompact.Name = "cmdDBCompact"
        Me.cmdDBCompact.Size = New System.Drawing.Size(125, 20)
        ButtonStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDBCompact.Style = ButtonStyle1
        Me.cmdDBCompact.TabIndex = 5
        Me.cmdDBCompact.Text = "jetzt komprimieren"
        Me.cmdDBCompact.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdDBCompact.Visible = False
        '
        'Divider1
        '
        Me.Divider1.Location = New System.Drawing.Point(12, 88)
        Me.Divider1.Name = "Divider1"
        Me.Divider1.Size = New System.Drawing.Size(562, 10)
        Me.Divider1.Style = DividerStyle1
        Me.Divider1.TabIndex = 6
        Me.Divider1.TabStop = False
        Me.Divider1.Visible = False
        '
        'nudLoeschtage
        '
        Me.nudLoeschtage.DecimalPlaces = 0
        Me.nudLoeschtage.Description = Nothing
        Me.nudLoeschtage.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Mark1.Style = MarkStyle1
        Me.nudLoeschtage.LeftMark = Mark1
        Me.nudLoeschtage.Location = New System.Drawing.Point(388, 104)
        Me.nudLoeschtage.Maximum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.nudLoeschtage.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudLoeschtage.Name = "nudLoeschtage"
        Me.nudLoeschtage.Prefix = ""
        Mark2.Style = MarkStyle2
        Me.nudLoeschtage.RightMark = Mark2
        ScreenTip1.BackColor = System.Drawing.Color.WhiteSmoke
        ScreenTip1.BorderColor = System.Drawing.Color.DarkGray
        ScreenTip1.FadeColor = System.Drawing.Color.White
        ScreenTip1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        ScreenTip1.ForeColor = System.Drawing.Color.Black
        Me.nudLoeschtage.ScreenTip = ScreenTip1
        Me.nudLoeschtage.Size = New System.Drawing.Size(49, 20)
        Me.nudLoeschtage.StickyLabel = StickyLabel1
        ControlProgressStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(187, Byte), Integer))
        ControlProgressStyle1.FadeColor = System.Drawing.Color.White
        SpinEditBoxStyle1.ProgressStyle = ControlProgressStyle1
        Me.nudLoeschtage.Style = SpinEditBoxStyle1
        Me.nudLoeschtage.Suffix = ""
        Me.nudLoeschtage.TabIndex = 8
        Me.nudLoeschtage.Text = "100"
        Me.nudLoeschtage.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudLoeschtage.ThousandsSeparator = False
        Me.nudLoeschtage.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'cmdGesperrteLoeschen
        '
        Me.cmdGesperrteLoeschen.Description = Nothing
        Me.cmdGesperrteLoeschen.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdGesperrteLoeschen.Image = My.Resources.Resources.weather_rain
        Me.cmdGesperrteLoeschen.Location = New System.Drawing.Point(449, 104)
        Me.cmdGesperrteLoeschen.Name = "cmdGesperrteLoeschen"
        Me.cmdGesperrteLoeschen.Size = New System.Drawing.Size(125, 20)
        ButtonStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGesperrteLoeschen.Style = ButtonStyle2
        Me.cmdGesperrteLoeschen.TabIndex = 9
        Me.cmdGesperrteLoeschen.Text = "jetzt löschen"
        '
        'Divider2
        '
        Me.Divider2.Location = New System.Drawing.Point(12, 130)
        Me.Divider2.Name = "Divider2"
        Me.Divider2.Size = New System.Drawing.Size(562, 10)
        Me.Divider2.Style = DividerStyle2
        Me.Divider2.TabIndex = 10
        Me.Divider2.TabStop = False
        '
        'lblStatus
        '
        Me.lblStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblStatus.ForeColor = System.Drawing.Color.Black
        Me.lblStatus.Location = New System.Drawing.Point(12, 159)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(425, 41)
        LabelStyle2.BorderStyle = PureComponents.EntrySet.BorderStyle.Simple
        LabelStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.Style = LabelStyle2
        Me.lblStatus.TabIndex = 11
        Me.lblStatus.TabStop = False
        Me.lblStatus.Text = "Status"
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pBarFortschritt
        '
        Me.pBarFortschritt.Location = New System.Drawing.Point(12, 206)
        Me.pBarFortschritt.Name = "pBarFortschritt"
        Me.pBarFortschritt.Size = New System.Drawing.Size(562, 19)
        Me.pBarFortschritt.TabIndex = 12
        '
        'cmdAbbruch
        '
        Me.cmdAbbruch.Description = Nothing
        Me.cmdAbbruch.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdAbbruch.Image = My.Resources.Resources.Abbruch
        Me.cmdAbbruch.Location = New System.Drawing.Point(449, 180)
        Me.cmdAbbruch.Name = "cmdAbbruch"
        Me.cmdAbbruch.Size = New System.Drawing.Size(125, 20)
        ButtonStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAbbruch.Style = ButtonStyle3
        Me.cmdAbbruch.TabIndex = 13
        Me.cmdAbbruch.Text = "Abbruch"
        '
        'BGWGesperrteLoeschen
        '
        Me.BGWGesperrteLoeschen.WorkerReportsProgress = True
        Me.BGWGesperrteLoeschen.WorkerSupportsCancellation = True
        '
        'lblLoeschtage
        '
        Me.lblLoeschtage.AutoSize = True
        Me.lblLoeschtage.Location = New System.Drawing.Point(12, 108)
        Me.lblLoeschtage.Name = "lblLoeschtage"
        Me.lblLoeschtage.Size = New System.Drawing.Size(339, 13)
        Me.lblLoeschtage.TabIndex = 14
        Me.lblLoeschtage.Text = "Wieviel Tage lang soll ein Artikel gesperrt sein  bevor er gelöscht wird?"
        '
        'LblDBCompact
        '
        Me.LblDBCompact.AutoSize = True
        Me.LblDBCompact.Location = New System.Drawing.Point(12, 65)
        Me.LblDBCompact.Name = "LblDBCompact"
        Me.LblDBCompact.Size = New System.Drawing.Size(369, 13)
        Me.LblDBCompact.TabIndex = 14
        Me.LblDBCompact.Text = "Alle Lieferantendatenbanken komprimieren - das steigert die Geschwindigkeit"
        '
        'FrmEinstAllgWartung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(661, 403)
        Me.Controls.Add(Me.LblDBCompact)
        Me.Controls.Add(Me.lblLoeschtage)
        Me.Controls.Add(Me.cmdAbbruch)
        Me.Controls.Add(Me.pBarFortschritt)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.Divider2)
        Me.Controls.Add(Me.cmdGesperrteLoeschen)
        Me.Controls.Add(Me.nudLoeschtage)
        Me.Controls.Add(Me.Divider1)
        Me.Controls.Add(Me.cmdDBCompact)
        Me.Controls.Add(Me.lblHinweis)
        Me.Name = "FrmEinstAllgWartung"
        Me.Text = "FrmEinstAllgWartung"
        CType(Me.lblHinweis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdDBCompact, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudLoeschtage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdGesperrteLoeschen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdAbbruch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblHinweis As PureComponents.EntrySet.Controls.Label
    Friend WithEvents cmdDBCompact As PureComponents.EntrySet.Controls.Button
    Friend WithEvents Divider1 As PureComponents.EntrySet.Controls.Divider
    Friend WithEvents nudLoeschtage As PureComponents.EntrySet.Controls.SpinEditBox
    Friend WithEvents cmdGesperrteLoeschen As PureComponents.EntrySet.Controls.Button
    Friend WithEvents cmdAbbruch As PureComponents.EntrySet.Controls.Button
    Friend WithEvents pBarFortschritt As System.Windows.Forms.ProgressBar
    Friend WithEvents lblStatus As PureComponents.EntrySet.Controls.Label
    Friend WithEvents Divider2 As PureComponents.EntrySet.Controls.Divider
    Friend WithEvents BGWGesperrteLoeschen As System.ComponentModel.BackgroundWorker
    Friend WithEvents lblLoeschtage As Label
    Friend WithEvents LblDBCompact As Label
End Class
