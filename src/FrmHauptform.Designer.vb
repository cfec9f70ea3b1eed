<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmHauptform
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmHauptform))
        Me.Menuleiste = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem_Beenden = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Einstellungen = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Programmeinstellungen = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_EinstellungenLieferanten = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Import = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Wartung = New System.Windows.Forms.ToolStripMenuItem()
        Me.MatchingfehlerAnzeigenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemFragezeichen = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemHilfedateiAufrufen = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_FernwartungStarten = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemAufNeueProgrammversionpruefen = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_ProtokollordnerÖffnen = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Info = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_AnregungenProblemeMelden = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_StatistikordnerÖffnen = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemLizenzordnerÖffnen = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdDiag = New System.Windows.Forms.Button()
        Me.ErstStartTimer = New System.Windows.Forms.Timer(Me.components)
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.lblStatus_ULProgrammversion = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblStatus_BPversion = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblStatus_Lizenzbis = New System.Windows.Forms.ToolStripStatusLabel()
        Me.CMDToolStripDropDownShopOeffnen = New System.Windows.Forms.ToolStripDropDownButton()
        Me.Menuleiste.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'Menuleiste
        '
        Me.Menuleiste.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_Beenden, Me.ToolStripMenuItem_Einstellungen, Me.ToolStripMenuItem_Import, Me.ToolStripMenuItem_Wartung, Me.ToolStripMenuItemFragezeichen})
        Me.Menuleiste.Location = New System.Drawing.Point(0, 0)
        Me.Menuleiste.Name = "Menuleiste"
        Me.Menuleiste.Size = New System.Drawing.Size(864, 24)
        Me.Menuleiste.TabIndex = 1
        Me.Menuleiste.Text = "MenuStrip"
        '
        'ToolStripMenuItem_Beenden
        '
        Me.ToolStripMenuItem_Beenden.Image = Global.SellaTix.My.Resources.Resources.door_out
        Me.ToolStripMenuItem_Beenden.Name = "ToolStripMenuItem_Beenden"
        Me.ToolStripMenuItem_Beenden.Size = New System.Drawing.Size(81, 20)
        Me.ToolStripMenuItem_Beenden.Text = "Beenden"
        '
        'ToolStripMenuItem_Einstellungen
        '
        Me.ToolStripMenuItem_Einstellungen.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_Programmeinstellungen, Me.ToolStripMenuItem_EinstellungenLieferanten})
        Me.ToolStripMenuItem_Einstellungen.Image = Global.SellaTix.My.Resources.Resources.plugin
        Me.ToolStripMenuItem_Einstellungen.Name = "ToolStripMenuItem_Einstellungen"
        Me.ToolStripMenuItem_Einstellungen.Size = New System.Drawing.Size(106, 20)
        Me.ToolStripMenuItem_Einstellungen.Text = "Einstellungen"
        '
        'ToolStripMenuItem_Programmeinstellungen
        '
        Me.ToolStripMenuItem_Programmeinstellungen.Name = "ToolStripMenuItem_Programmeinstellungen"
        Me.ToolStripMenuItem_Programmeinstellungen.Size = New System.Drawing.Size(202, 22)
        Me.ToolStripMenuItem_Programmeinstellungen.Text = "Programmeinstellungen"
        '
        'ToolStripMenuItem_EinstellungenLieferanten
        '
        Me.ToolStripMenuItem_EinstellungenLieferanten.Name = "ToolStripMenuItem_EinstellungenLieferanten"
        Me.ToolStripMenuItem_EinstellungenLieferanten.Size = New System.Drawing.Size(202, 22)
        Me.ToolStripMenuItem_EinstellungenLieferanten.Text = "Lieferanten"
        '
        'ToolStripMenuItem_Import
        '
        Me.ToolStripMenuItem_Import.Image = Global.SellaTix.My.Resources.Resources.arrow_refresh
        Me.ToolStripMenuItem_Import.Name = "ToolStripMenuItem_Import"
        Me.ToolStripMenuItem_Import.Size = New System.Drawing.Size(71, 20)
        Me.ToolStripMenuItem_Import.Text = "&Import"
        '
        'ToolStripMenuItem_Wartung
        '
        Me.ToolStripMenuItem_Wartung.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MatchingfehlerAnzeigenToolStripMenuItem})
        Me.ToolStripMenuItem_Wartung.Image = Global.SellaTix.My.Resources.Resources.wrench
        Me.ToolStripMenuItem_Wartung.Name = "ToolStripMenuItem_Wartung"
        Me.ToolStripMenuItem_Wartung.Size = New System.Drawing.Size(81, 20)
        Me.ToolStripMenuItem_Wartung.Text = "Wartung"
        '
        'MatchingfehlerAnzeigenToolStripMenuItem
        '
        Me.MatchingfehlerAnzeigenToolStripMenuItem.Name = "MatchingfehlerAnzeigenToolStripMenuItem"
        Me.MatchingfehlerAnzeigenToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.MatchingfehlerAnzeigenToolStripMenuItem.Text = "Matchingfehler anzeigen"
        '
        'ToolStripMenuItemFragezeichen
        '
        Me.ToolStripMenuItemFragezeichen.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItemHilfedateiAufrufen, Me.ToolStripMenuItem_FernwartungStarten, Me.ToolStripMenuItemAufNeueProgrammversionpruefen, Me.ToolStripMenuItem_ProtokollordnerÖffnen, Me.ToolStripMenuItem_Info, Me.ToolStripMenuItem_AnregungenProblemeMelden, Me.ToolStripMenuItem_StatistikordnerÖffnen, Me.ToolStripMenuItemLizenzordnerÖffnen})
        Me.ToolStripMenuItemFragezeichen.Name = "ToolStripMenuItemFragezeichen"
        Me.ToolStripMenuItemFragezeichen.Size = New System.Drawing.Size(24, 20)
        Me.ToolStripMenuItemFragezeichen.Text = "?"
        '
        'ToolStripMenuItemHilfedateiAufrufen
        '
        Me.ToolStripMenuItemHilfedateiAufrufen.Image = CType(resources.GetObject("ToolStripMenuItemHilfedateiAufrufen.Image"), System.Drawing.Image)
        Me.ToolStripMenuItemHilfedateiAufrufen.Name = "ToolStripMenuItemHilfedateiAufrufen"
        Me.ToolStripMenuItemHilfedateiAufrufen.Size = New System.Drawing.Size(258, 22)
        Me.ToolStripMenuItemHilfedateiAufrufen.Text = "Hilfedatei aufrufen"
        '
        'ToolStripMenuItem_FernwartungStarten
        '
        Me.ToolStripMenuItem_FernwartungStarten.Image = CType(resources.GetObject("ToolStripMenuItem_FernwartungStarten.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem_FernwartungStarten.Name = "ToolStripMenuItem_FernwartungStarten"
        Me.ToolStripMenuItem_FernwartungStarten.Size = New System.Drawing.Size(258, 22)
        Me.ToolStripMenuItem_FernwartungStarten.Text = "Fernwartung starten"
        '
        'ToolStripMenuItemAufNeueProgrammversionpruefen
        '
        Me.ToolStripMenuItemAufNeueProgrammversionpruefen.Image = Global.SellaTix.My.Resources.Resources.world
        Me.ToolStripMenuItemAufNeueProgrammversionpruefen.Name = "ToolStripMenuItemAufNeueProgrammversionpruefen"
        Me.ToolStripMenuItemAufNeueProgrammversionpruefen.Size = New System.Drawing.Size(258, 22)
        Me.ToolStripMenuItemAufNeueProgrammversionpruefen.Text = "Auf neue Programmversion prüfen"
        '
        'ToolStripMenuItem_ProtokollordnerÖffnen
        '
        Me.ToolStripMenuItem_ProtokollordnerÖffnen.Image = Global.SellaTix.My.Resources.Resources.folder_table
        Me.ToolStripMenuItem_ProtokollordnerÖffnen.Name = "ToolStripMenuItem_ProtokollordnerÖffnen"
        Me.ToolStripMenuItem_ProtokollordnerÖffnen.Size = New System.Drawing.Size(258, 22)
        Me.ToolStripMenuItem_ProtokollordnerÖffnen.Text = "Protokollordner öffnen"
        '
        'ToolStripMenuItem_Info
        '
        Me.ToolStripMenuItem_Info.Image = Global.SellaTix.My.Resources.Resources.info
        Me.ToolStripMenuItem_Info.Name = "ToolStripMenuItem_Info"
        Me.ToolStripMenuItem_Info.Size = New System.Drawing.Size(258, 22)
        Me.ToolStripMenuItem_Info.Text = "Info"
        '
        'ToolStripMenuItem_AnregungenProblemeMelden
        '
        Me.ToolStripMenuItem_AnregungenProblemeMelden.Image = Global.SellaTix.My.Resources.Resources.email
        Me.ToolStripMenuItem_AnregungenProblemeMelden.Name = "ToolStripMenuItem_AnregungenProblemeMelden"
        Me.ToolStripMenuItem_AnregungenProblemeMelden.Size = New System.Drawing.Size(258, 22)
        Me.ToolStripMenuItem_AnregungenProblemeMelden.Text = "Anregungen / Probleme melden"
        '
        'ToolStripMenuItem_StatistikordnerÖffnen
        '
        Me.ToolStripMenuItem_StatistikordnerÖffnen.Image = Global.SellaTix.My.Resources.Resources.chart_line
        Me.ToolStripMenuItem_StatistikordnerÖffnen.Name = "ToolStripMenuItem_StatistikordnerÖffnen"
        Me.ToolStripMenuItem_StatistikordnerÖffnen.Size = New System.Drawing.Size(258, 22)
        Me.ToolStripMenuItem_StatistikordnerÖffnen.Text = "Statistikordner öffnen"
        '
        'ToolStripMenuItemLizenzordnerÖffnen
        '
        Me.ToolStripMenuItemLizenzordnerÖffnen.Image = Global.SellaTix.My.Resources.Resources.color_swatch
        Me.ToolStripMenuItemLizenzordnerÖffnen.Name = "ToolStripMenuItemLizenzordnerÖffnen"
        Me.ToolStripMenuItemLizenzordnerÖffnen.Size = New System.Drawing.Size(258, 22)
        Me.ToolStripMenuItemLizenzordnerÖffnen.Text = "&Lizenzordner öffnen"
        '
        'cmdDiag
        '
        Me.cmdDiag.Location = New System.Drawing.Point(751, 44)
        Me.cmdDiag.Name = "cmdDiag"
        Me.cmdDiag.Size = New System.Drawing.Size(72, 22)
        Me.cmdDiag.TabIndex = 3
        Me.cmdDiag.Text = "Diagnose"
        Me.cmdDiag.UseVisualStyleBackColor = True
        '
        'ErstStartTimer
        '
        Me.ErstStartTimer.Enabled = True
        Me.ErstStartTimer.Interval = 1000
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblStatus_ULProgrammversion, Me.lblStatus_BPversion, Me.lblStatus_Lizenzbis, Me.CMDToolStripDropDownShopOeffnen})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 296)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(864, 24)
        Me.StatusStrip.TabIndex = 5
        Me.StatusStrip.Text = "StatusStrip"
        '
        'lblStatus_ULProgrammversion
        '
        Me.lblStatus_ULProgrammversion.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.lblStatus_ULProgrammversion.Name = "lblStatus_ULProgrammversion"
        Me.lblStatus_ULProgrammversion.Size = New System.Drawing.Size(172, 19)
        Me.lblStatus_ULProgrammversion.Text = "Version: 4.0.0.0 vom 30.04.2013"
        '
        'lblStatus_BPversion
        '
        Me.lblStatus_BPversion.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.lblStatus_BPversion.Name = "lblStatus_BPversion"
        Me.lblStatus_BPversion.Size = New System.Drawing.Size(115, 19)
        Me.lblStatus_BPversion.Text = "Büro+ Version: 4000"
        '
        'lblStatus_Lizenzbis
        '
        Me.lblStatus_Lizenzbis.Name = "lblStatus_Lizenzbis"
        Me.lblStatus_Lizenzbis.Size = New System.Drawing.Size(60, 19)
        Me.lblStatus_Lizenzbis.Text = "Lizenz bis:"
        '
        'CMDToolStripDropDownShopOeffnen
        '
        Me.CMDToolStripDropDownShopOeffnen.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.CMDToolStripDropDownShopOeffnen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CMDToolStripDropDownShopOeffnen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CMDToolStripDropDownShopOeffnen.Name = "CMDToolStripDropDownShopOeffnen"
        Me.CMDToolStripDropDownShopOeffnen.ShowDropDownArrow = False
        Me.CMDToolStripDropDownShopOeffnen.Size = New System.Drawing.Size(4, 22)
        Me.CMDToolStripDropDownShopOeffnen.Text = "Shop öffnen"
        '
        'FrmHauptform
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(864, 320)
        Me.Controls.Add(Me.Menuleiste)
        Me.Controls.Add(Me.StatusStrip)
        Me.Controls.Add(Me.cmdDiag)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.Menuleiste
        Me.Name = "FrmHauptform"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SellaTix"
        Me.Menuleiste.ResumeLayout(False)
        Me.Menuleiste.PerformLayout()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Menuleiste As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripMenuItem_Beenden As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_Einstellungen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_EinstellungenLieferanten As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemFragezeichen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_Programmeinstellungen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_Import As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdDiag As System.Windows.Forms.Button
    Friend WithEvents ToolStripMenuItem_FernwartungStarten As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ErstStartTimer As System.Windows.Forms.Timer
    Friend WithEvents ToolStripMenuItemHilfedateiAufrufen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemAufNeueProgrammversionpruefen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_ProtokollordnerÖffnen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_Wartung As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_Info As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MatchingfehlerAnzeigenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_AnregungenProblemeMelden As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents lblStatus_ULProgrammversion As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblStatus_BPversion As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblStatus_Lizenzbis As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents CMDToolStripDropDownShopOeffnen As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripMenuItem_StatistikordnerÖffnen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemLizenzordnerÖffnen As ToolStripMenuItem
End Class
