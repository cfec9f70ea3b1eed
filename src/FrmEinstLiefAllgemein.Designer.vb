<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEinstLiefAllgemein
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
        Dim CheckBoxStyle1 As PureComponents.EntrySet.Controls.CheckBoxStyle = New PureComponents.EntrySet.Controls.CheckBoxStyle()
        Dim CheckSignStyle1 As PureComponents.EntrySet.Controls.CheckSignStyle = New PureComponents.EntrySet.Controls.CheckSignStyle()
        Dim CheckBoxLabelStyle1 As PureComponents.EntrySet.Controls.CheckBoxLabelStyle = New PureComponents.EntrySet.Controls.CheckBoxLabelStyle()
        Dim CheckBoxStyle2 As PureComponents.EntrySet.Controls.CheckBoxStyle = New PureComponents.EntrySet.Controls.CheckBoxStyle()
        Dim CheckSignStyle2 As PureComponents.EntrySet.Controls.CheckSignStyle = New PureComponents.EntrySet.Controls.CheckSignStyle()
        Dim CheckBoxLabelStyle2 As PureComponents.EntrySet.Controls.CheckBoxLabelStyle = New PureComponents.EntrySet.Controls.CheckBoxLabelStyle()
        Dim CheckBoxStyle3 As PureComponents.EntrySet.Controls.CheckBoxStyle = New PureComponents.EntrySet.Controls.CheckBoxStyle()
        Dim CheckSignStyle3 As PureComponents.EntrySet.Controls.CheckSignStyle = New PureComponents.EntrySet.Controls.CheckSignStyle()
        Dim CheckBoxLabelStyle3 As PureComponents.EntrySet.Controls.CheckBoxLabelStyle = New PureComponents.EntrySet.Controls.CheckBoxLabelStyle()
        Dim CheckBoxStyle4 As PureComponents.EntrySet.Controls.CheckBoxStyle = New PureComponents.EntrySet.Controls.CheckBoxStyle()
        Dim CheckSignStyle4 As PureComponents.EntrySet.Controls.CheckSignStyle = New PureComponents.EntrySet.Controls.CheckSignStyle()
        Dim CheckBoxLabelStyle4 As PureComponents.EntrySet.Controls.CheckBoxLabelStyle = New PureComponents.EntrySet.Controls.CheckBoxLabelStyle()
        Dim CheckBoxStyle5 As PureComponents.EntrySet.Controls.CheckBoxStyle = New PureComponents.EntrySet.Controls.CheckBoxStyle()
        Dim CheckSignStyle5 As PureComponents.EntrySet.Controls.CheckSignStyle = New PureComponents.EntrySet.Controls.CheckSignStyle()
        Dim CheckBoxLabelStyle5 As PureComponents.EntrySet.Controls.CheckBoxLabelStyle = New PureComponents.EntrySet.Controls.CheckBoxLabelStyle()
        Dim CheckBoxStyle6 As PureComponents.EntrySet.Controls.CheckBoxStyle = New PureComponents.EntrySet.Controls.CheckBoxStyle()
        Dim CheckSignStyle6 As PureComponents.EntrySet.Controls.CheckSignStyle = New PureComponents.EntrySet.Controls.CheckSignStyle()
        Dim CheckBoxLabelStyle6 As PureComponents.EntrySet.Controls.CheckBoxLabelStyle = New PureComponents.EntrySet.Controls.CheckBoxLabelStyle()
        Dim GroupBoxStyle1 As PureComponents.EntrySet.Controls.GroupBoxStyle = New PureComponents.EntrySet.Controls.GroupBoxStyle()
        Dim GroupBoxHeaderStyle1 As PureComponents.EntrySet.Controls.GroupBoxHeaderStyle = New PureComponents.EntrySet.Controls.GroupBoxHeaderStyle()
        Dim LabelStyle2 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim MarkStyle1 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim MarkStyle2 As PureComponents.EntrySet.MarkStyle = New PureComponents.EntrySet.MarkStyle()
        Dim ScreenTip1 As PureComponents.EntrySet.Controls.ScreenTip = New PureComponents.EntrySet.Controls.ScreenTip()
        Dim StickyLabel1 As PureComponents.EntrySet.Controls.StickyLabel = New PureComponents.EntrySet.Controls.StickyLabel()
        Dim EditBoxStyle1 As PureComponents.EntrySet.Controls.EditBoxStyle = New PureComponents.EntrySet.Controls.EditBoxStyle()
        Dim ControlProgressStyle1 As PureComponents.EntrySet.Controls.ControlProgressStyle = New PureComponents.EntrySet.Controls.ControlProgressStyle()
        Dim LabelStyle3 As PureComponents.EntrySet.Controls.LabelStyle = New PureComponents.EntrySet.Controls.LabelStyle()
        Dim CheckBoxStyle7 As PureComponents.EntrySet.Controls.CheckBoxStyle = New PureComponents.EntrySet.Controls.CheckBoxStyle()
        Dim CheckSignStyle7 As PureComponents.EntrySet.Controls.CheckSignStyle = New PureComponents.EntrySet.Controls.CheckSignStyle()
        Dim CheckBoxLabelStyle7 As PureComponents.EntrySet.Controls.CheckBoxLabelStyle = New PureComponents.EntrySet.Controls.CheckBoxLabelStyle()
        Me.lblHinweis = New PureComponents.EntrySet.Controls.Label()
        Me.chkArtikelSperrenNotMitBestand = New PureComponents.EntrySet.Controls.CheckBox()
        Me.chkArtikelSperrenNotHauptartikel = New PureComponents.EntrySet.Controls.CheckBox()
        Me.RadStdLieferantBillig = New PureComponents.EntrySet.Controls.RadioButton()
        Me.RadStdLieferantTeuer = New PureComponents.EntrySet.Controls.RadioButton()
        Me.RadStdLieferantAktuell = New PureComponents.EntrySet.Controls.RadioButton()
        Me.RadStdLieferantUnverändert = New PureComponents.EntrySet.Controls.RadioButton()
        Me.grpBoxStandardlieferant = New PureComponents.EntrySet.Controls.GroupBox()
        Me.txtStdLieferant = New System.Windows.Forms.TextBox()
        Me.lblBPAdrNr = New PureComponents.EntrySet.Controls.Label()
        Me.txtBPAdrNR = New PureComponents.EntrySet.Controls.EditBox()
        Me.lblBPAdrNR_Vorschau = New PureComponents.EntrySet.Controls.Label()
        Me.chkStammlagerNichtAnlegen = New PureComponents.EntrySet.Controls.CheckBox()
        CType(Me.lblHinweis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadStdLieferantBillig, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadStdLieferantTeuer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadStdLieferantAktuell, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadStdLieferantUnverändert, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpBoxStandardlieferant.SuspendLayout()
        CType(Me.lblBPAdrNr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBPAdrNR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBPAdrNR_Vorschau, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.lblHinweis.Size = New System.Drawing.Size(666, 44)
        LabelStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        LabelStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHinweis.Style = LabelStyle1
        Me.lblHinweis.TabIndex = 3
        Me.lblHinweis.TabStop = False
        Me.lblHinweis.Text = "Allgemeine Einstellungen"
        '
        'chkArtikelSperrenNotMitBestand
        '
        Me.chkArtikelSperrenNotMitBestand.Description = Nothing
        Me.chkArtikelSperrenNotMitBestand.Location = New System.Drawing.Point(12, 114)
        Me.chkArtikelSperrenNotMitBestand.Name = "chkArtikelSperrenNotMitBestand"
        Me.chkArtikelSperrenNotMitBestand.Size = New System.Drawing.Size(257, 20)
        CheckBoxStyle1.CheckStyle = CheckSignStyle1
        CheckBoxStyle1.LabelStyle = CheckBoxLabelStyle1
        Me.chkArtikelSperrenNotMitBestand.Style = CheckBoxStyle1
        Me.chkArtikelSperrenNotMitBestand.TabIndex = 29
        Me.chkArtikelSperrenNotMitBestand.Text = "Artikel mit Lagerbestand nicht sperren."
        '
        'chkArtikelSperrenNotHauptartikel
        '
        Me.chkArtikelSperrenNotHauptartikel.Description = Nothing
        Me.chkArtikelSperrenNotHauptartikel.Location = New System.Drawing.Point(12, 140)
        Me.chkArtikelSperrenNotHauptartikel.Name = "chkArtikelSperrenNotHauptartikel"
        Me.chkArtikelSperrenNotHauptartikel.Size = New System.Drawing.Size(553, 20)
        CheckBoxStyle2.CheckStyle = CheckSignStyle2
        CheckBoxStyle2.LabelStyle = CheckBoxLabelStyle2
        Me.chkArtikelSperrenNotHauptartikel.Style = CheckBoxStyle2
        Me.chkArtikelSperrenNotHauptartikel.TabIndex = 30
        Me.chkArtikelSperrenNotHauptartikel.Text = "Hauptartikel von Varianten niemals sperren"
        '
        'RadStdLieferantBillig
        '
        Me.RadStdLieferantBillig.Description = Nothing
        Me.RadStdLieferantBillig.Location = New System.Drawing.Point(13, 30)
        Me.RadStdLieferantBillig.Name = "RadStdLieferantBillig"
        Me.RadStdLieferantBillig.Size = New System.Drawing.Size(225, 20)
        CheckBoxStyle3.CheckStyle = CheckSignStyle3
        CheckBoxStyle3.LabelStyle = CheckBoxLabelStyle3
        Me.RadStdLieferantBillig.Style = CheckBoxStyle3
        Me.RadStdLieferantBillig.TabIndex = 31
        Me.RadStdLieferantBillig.Tag = "INDIREKT"
        Me.RadStdLieferantBillig.Text = "der Billigste ist Standardlieferant"
        '
        'RadStdLieferantTeuer
        '
        Me.RadStdLieferantTeuer.Description = Nothing
        Me.RadStdLieferantTeuer.Location = New System.Drawing.Point(13, 56)
        Me.RadStdLieferantTeuer.Name = "RadStdLieferantTeuer"
        Me.RadStdLieferantTeuer.Size = New System.Drawing.Size(225, 20)
        CheckBoxStyle4.CheckStyle = CheckSignStyle4
        CheckBoxStyle4.LabelStyle = CheckBoxLabelStyle4
        Me.RadStdLieferantTeuer.Style = CheckBoxStyle4
        Me.RadStdLieferantTeuer.TabIndex = 32
        Me.RadStdLieferantTeuer.Tag = "INDIREKT"
        Me.RadStdLieferantTeuer.Text = "der Teuerste ist Standardlieferant"
        '
        'RadStdLieferantAktuell
        '
        Me.RadStdLieferantAktuell.Description = Nothing
        Me.RadStdLieferantAktuell.Location = New System.Drawing.Point(13, 82)
        Me.RadStdLieferantAktuell.Name = "RadStdLieferantAktuell"
        Me.RadStdLieferantAktuell.Size = New System.Drawing.Size(370, 20)
        CheckBoxStyle5.CheckStyle = CheckSignStyle5
        CheckBoxStyle5.LabelStyle = CheckBoxLabelStyle5
        Me.RadStdLieferantAktuell.Style = CheckBoxStyle5
        Me.RadStdLieferantAktuell.TabIndex = 33
        Me.RadStdLieferantAktuell.Tag = "INDIREKT"
        Me.RadStdLieferantAktuell.Text = "der aktuell einzulesende Lieferant wird als Standardlieferant gesetzt"
        '
        'RadStdLieferantUnverändert
        '
        Me.RadStdLieferantUnverändert.Description = Nothing
        Me.RadStdLieferantUnverändert.Location = New System.Drawing.Point(13, 108)
        Me.RadStdLieferantUnverändert.Name = "RadStdLieferantUnverändert"
        Me.RadStdLieferantUnverändert.Size = New System.Drawing.Size(291, 20)
        CheckBoxStyle6.CheckStyle = CheckSignStyle6
        CheckBoxStyle6.LabelStyle = CheckBoxLabelStyle6
        Me.RadStdLieferantUnverändert.Style = CheckBoxStyle6
        Me.RadStdLieferantUnverändert.TabIndex = 34
        Me.RadStdLieferantUnverändert.Tag = "INDIREKT"
        Me.RadStdLieferantUnverändert.Text = "Der Haken ""Standardlieferant"" wird nicht verändert."
        '
        'grpBoxStandardlieferant
        '
        Me.grpBoxStandardlieferant.Controls.Add(Me.txtStdLieferant)
        Me.grpBoxStandardlieferant.Controls.Add(Me.RadStdLieferantBillig)
        Me.grpBoxStandardlieferant.Controls.Add(Me.RadStdLieferantUnverändert)
        Me.grpBoxStandardlieferant.Controls.Add(Me.RadStdLieferantTeuer)
        Me.grpBoxStandardlieferant.Controls.Add(Me.RadStdLieferantAktuell)
        Me.grpBoxStandardlieferant.Location = New System.Drawing.Point(39, 166)
        Me.grpBoxStandardlieferant.Name = "grpBoxStandardlieferant"
        Me.grpBoxStandardlieferant.Size = New System.Drawing.Size(412, 138)
        GroupBoxStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        GroupBoxStyle1.HeaderStyle = GroupBoxHeaderStyle1
        Me.grpBoxStandardlieferant.Style = GroupBoxStyle1
        Me.grpBoxStandardlieferant.TabIndex = 35
        Me.grpBoxStandardlieferant.Text = "Verhalten, wenn es mehr als einen Lieferant für den Artikel gibt..."
        '
        'txtStdLieferant
        '
        Me.txtStdLieferant.Location = New System.Drawing.Point(297, 29)
        Me.txtStdLieferant.Name = "txtStdLieferant"
        Me.txtStdLieferant.Size = New System.Drawing.Size(99, 20)
        Me.txtStdLieferant.TabIndex = 35
        '
        'lblBPAdrNr
        '
        Me.lblBPAdrNr.BackColor = System.Drawing.Color.Transparent
        Me.lblBPAdrNr.ForeColor = System.Drawing.Color.Black
        Me.lblBPAdrNr.Location = New System.Drawing.Point(12, 62)
        Me.lblBPAdrNr.Name = "lblBPAdrNr"
        Me.lblBPAdrNr.Size = New System.Drawing.Size(166, 20)
        LabelStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBPAdrNr.Style = LabelStyle2
        Me.lblBPAdrNr.TabIndex = 36
        Me.lblBPAdrNr.TabStop = False
        Me.lblBPAdrNr.Text = "Adressnummer des Lieferanten"
        '
        'txtBPAdrNR
        '
        Me.txtBPAdrNR.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.txtBPAdrNR.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.txtBPAdrNR.Description = Nothing
        Me.txtBPAdrNR.HintText = ""
        Me.txtBPAdrNR.LeftMark.Style = MarkStyle1
        Me.txtBPAdrNR.Location = New System.Drawing.Point(184, 61)
        Me.txtBPAdrNR.Name = "txtBPAdrNR"
        Me.txtBPAdrNR.RightMark.Style = MarkStyle2
        ScreenTip1.BackColor = System.Drawing.Color.WhiteSmoke
        ScreenTip1.BorderColor = System.Drawing.Color.DarkGray
        ScreenTip1.FadeColor = System.Drawing.Color.White
        ScreenTip1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        ScreenTip1.ForeColor = System.Drawing.Color.Black
        Me.txtBPAdrNR.ScreenTip = ScreenTip1
        Me.txtBPAdrNR.Size = New System.Drawing.Size(93, 20)
        Me.txtBPAdrNR.StickyLabel = StickyLabel1
        EditBoxStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ControlProgressStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(187, Byte), Integer))
        ControlProgressStyle1.FadeColor = System.Drawing.Color.White
        EditBoxStyle1.ProgressStyle = ControlProgressStyle1
        Me.txtBPAdrNR.Style = EditBoxStyle1
        Me.txtBPAdrNR.TabIndex = 37
        '
        'lblBPAdrNR_Vorschau
        '
        Me.lblBPAdrNR_Vorschau.BackColor = System.Drawing.Color.Transparent
        Me.lblBPAdrNR_Vorschau.ForeColor = System.Drawing.Color.Black
        Me.lblBPAdrNR_Vorschau.Location = New System.Drawing.Point(283, 63)
        Me.lblBPAdrNR_Vorschau.Name = "lblBPAdrNR_Vorschau"
        Me.lblBPAdrNR_Vorschau.Size = New System.Drawing.Size(220, 15)
        LabelStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBPAdrNR_Vorschau.Style = LabelStyle3
        Me.lblBPAdrNR_Vorschau.TabIndex = 38
        Me.lblBPAdrNR_Vorschau.TabStop = False
        Me.lblBPAdrNR_Vorschau.Text = "<Büro+ Adresse>"
        '
        'chkStammlagerNichtAnlegen
        '
        Me.chkStammlagerNichtAnlegen.Description = Nothing
        Me.chkStammlagerNichtAnlegen.Location = New System.Drawing.Point(12, 88)
        Me.chkStammlagerNichtAnlegen.Name = "chkStammlagerNichtAnlegen"
        Me.chkStammlagerNichtAnlegen.Size = New System.Drawing.Size(257, 20)
        CheckBoxStyle7.CheckStyle = CheckSignStyle7
        CheckBoxStyle7.LabelStyle = CheckBoxLabelStyle7
        Me.chkStammlagerNichtAnlegen.Style = CheckBoxStyle7
        Me.chkStammlagerNichtAnlegen.TabIndex = 39
        Me.chkStammlagerNichtAnlegen.Text = "kein Stammlager bei neuen Artikeln anlegen"
        '
        'FrmEinstLiefAllgemein
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(690, 475)
        Me.Controls.Add(Me.chkStammlagerNichtAnlegen)
        Me.Controls.Add(Me.lblBPAdrNR_Vorschau)
        Me.Controls.Add(Me.txtBPAdrNR)
        Me.Controls.Add(Me.lblBPAdrNr)
        Me.Controls.Add(Me.grpBoxStandardlieferant)
        Me.Controls.Add(Me.chkArtikelSperrenNotHauptartikel)
        Me.Controls.Add(Me.chkArtikelSperrenNotMitBestand)
        Me.Controls.Add(Me.lblHinweis)
        Me.Name = "FrmEinstLiefAllgemein"
        Me.Text = "FrmEinstLiefAllgemein"
        CType(Me.lblHinweis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadStdLieferantBillig, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadStdLieferantTeuer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadStdLieferantAktuell, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadStdLieferantUnverändert, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBoxStandardlieferant.ResumeLayout(False)
        Me.grpBoxStandardlieferant.PerformLayout()
        CType(Me.lblBPAdrNr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBPAdrNR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBPAdrNR_Vorschau, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblHinweis As PureComponents.EntrySet.Controls.Label
    Friend WithEvents chkArtikelSperrenNotMitBestand As PureComponents.EntrySet.Controls.CheckBox
    Friend WithEvents chkArtikelSperrenNotHauptartikel As PureComponents.EntrySet.Controls.CheckBox
    Friend WithEvents RadStdLieferantBillig As PureComponents.EntrySet.Controls.RadioButton
    Friend WithEvents grpBoxStandardlieferant As PureComponents.EntrySet.Controls.GroupBox
    Friend WithEvents RadStdLieferantUnverändert As PureComponents.EntrySet.Controls.RadioButton
    Friend WithEvents RadStdLieferantTeuer As PureComponents.EntrySet.Controls.RadioButton
    Friend WithEvents RadStdLieferantAktuell As PureComponents.EntrySet.Controls.RadioButton
    Friend WithEvents txtStdLieferant As TextBox
    Friend WithEvents txtBPAdrNR As PureComponents.EntrySet.Controls.EditBox
    Friend WithEvents lblBPAdrNr As PureComponents.EntrySet.Controls.Label
    Friend WithEvents lblBPAdrNR_Vorschau As PureComponents.EntrySet.Controls.Label
    Friend WithEvents chkStammlagerNichtAnlegen As PureComponents.EntrySet.Controls.CheckBox
End Class
