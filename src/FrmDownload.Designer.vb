<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDownload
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblQuelle = New System.Windows.Forms.Label()
        Me.lblQuelldatei = New System.Windows.Forms.Label()
        Me.lblZiel = New System.Windows.Forms.Label()
        Me.lblZieldatei = New System.Windows.Forms.Label()
        Me.lblBenutzer = New System.Windows.Forms.Label()
        Me.lblBenutzername = New System.Windows.Forms.Label()
        Me.lblKennwort = New System.Windows.Forms.Label()
        Me.chkAutostartDownload = New System.Windows.Forms.CheckBox()
        Me.chkDownload_ist_Bilddatei = New System.Windows.Forms.CheckBox()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.cmdDownload = New System.Windows.Forms.Button()
        Me.cmdIgnorieren = New System.Windows.Forms.Button()
        Me.cmdAbbrechen = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblQuelle
        '
        Me.lblQuelle.Location = New System.Drawing.Point(12, 12)
        Me.lblQuelle.Name = "lblQuelle"
        Me.lblQuelle.Size = New System.Drawing.Size(80, 20)
        Me.lblQuelle.Text = "Quelle:"
        '
        'lblQuelldatei
        '
        Me.lblQuelldatei.Location = New System.Drawing.Point(95, 12)
        Me.lblQuelldatei.Name = "lblQuelldatei"
        Me.lblQuelldatei.Size = New System.Drawing.Size(480, 20)
        '
        'lblZiel
        '
        Me.lblZiel.Location = New System.Drawing.Point(12, 36)
        Me.lblZiel.Name = "lblZiel"
        Me.lblZiel.Size = New System.Drawing.Size(80, 20)
        Me.lblZiel.Text = "Ziel:"
        '
        'lblZieldatei
        '
        Me.lblZieldatei.Location = New System.Drawing.Point(95, 36)
        Me.lblZieldatei.Name = "lblZieldatei"
        Me.lblZieldatei.Size = New System.Drawing.Size(480, 20)
        '
        'lblBenutzer
        '
        Me.lblBenutzer.Location = New System.Drawing.Point(12, 60)
        Me.lblBenutzer.Name = "lblBenutzer"
        Me.lblBenutzer.Size = New System.Drawing.Size(80, 20)
        Me.lblBenutzer.Text = "Benutzer:"
        '
        'lblBenutzername
        '
        Me.lblBenutzername.Location = New System.Drawing.Point(95, 60)
        Me.lblBenutzername.Name = "lblBenutzername"
        Me.lblBenutzername.Size = New System.Drawing.Size(200, 20)
        '
        'lblKennwort
        '
        Me.lblKennwort.Location = New System.Drawing.Point(300, 60)
        Me.lblKennwort.Name = "lblKennwort"
        Me.lblKennwort.Size = New System.Drawing.Size(10, 20)
        Me.lblKennwort.Visible = False
        '
        'chkAutostartDownload
        '
        Me.chkAutostartDownload.Location = New System.Drawing.Point(12, 86)
        Me.chkAutostartDownload.Name = "chkAutostartDownload"
        Me.chkAutostartDownload.Size = New System.Drawing.Size(250, 20)
        Me.chkAutostartDownload.TabIndex = 3
        Me.chkAutostartDownload.Text = "Download automatisch starten"
        '
        'chkDownload_ist_Bilddatei
        '
        Me.chkDownload_ist_Bilddatei.Location = New System.Drawing.Point(280, 86)
        Me.chkDownload_ist_Bilddatei.Name = "chkDownload_ist_Bilddatei"
        Me.chkDownload_ist_Bilddatei.Size = New System.Drawing.Size(250, 20)
        Me.chkDownload_ist_Bilddatei.TabIndex = 4
        Me.chkDownload_ist_Bilddatei.Text = "Download ist eine Bilddatei"
        '
        'lblStatus
        '
        Me.lblStatus.Location = New System.Drawing.Point(12, 112)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(563, 40)
        '
        'cmdDownload
        '
        Me.cmdDownload.Location = New System.Drawing.Point(255, 160)
        Me.cmdDownload.Name = "cmdDownload"
        Me.cmdDownload.Size = New System.Drawing.Size(100, 28)
        Me.cmdDownload.TabIndex = 0
        Me.cmdDownload.Text = "Download"
        '
        'cmdIgnorieren
        '
        Me.cmdIgnorieren.DialogResult = System.Windows.Forms.DialogResult.Ignore
        Me.cmdIgnorieren.Location = New System.Drawing.Point(365, 160)
        Me.cmdIgnorieren.Name = "cmdIgnorieren"
        Me.cmdIgnorieren.Size = New System.Drawing.Size(100, 28)
        Me.cmdIgnorieren.TabIndex = 1
        Me.cmdIgnorieren.Text = "Überspringen"
        '
        'cmdAbbrechen
        '
        Me.cmdAbbrechen.DialogResult = System.Windows.Forms.DialogResult.Abort
        Me.cmdAbbrechen.Location = New System.Drawing.Point(475, 160)
        Me.cmdAbbrechen.Name = "cmdAbbrechen"
        Me.cmdAbbrechen.Size = New System.Drawing.Size(100, 28)
        Me.cmdAbbrechen.TabIndex = 2
        Me.cmdAbbrechen.Text = "Abbrechen"
        '
        'FrmDownload
        '
        Me.ClientSize = New System.Drawing.Size(590, 200)
        Me.Controls.Add(Me.lblQuelle)
        Me.Controls.Add(Me.lblQuelldatei)
        Me.Controls.Add(Me.lblZiel)
        Me.Controls.Add(Me.lblZieldatei)
        Me.Controls.Add(Me.lblBenutzer)
        Me.Controls.Add(Me.lblBenutzername)
        Me.Controls.Add(Me.lblKennwort)
        Me.Controls.Add(Me.chkAutostartDownload)
        Me.Controls.Add(Me.chkDownload_ist_Bilddatei)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.cmdDownload)
        Me.Controls.Add(Me.cmdIgnorieren)
        Me.Controls.Add(Me.cmdAbbrechen)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmDownload"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Download"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblQuelle As Label
    Friend WithEvents lblQuelldatei As Label
    Friend WithEvents lblZiel As Label
    Friend WithEvents lblZieldatei As Label
    Friend WithEvents lblBenutzer As Label
    Friend WithEvents lblBenutzername As Label
    Friend WithEvents lblKennwort As Label
    Friend WithEvents chkAutostartDownload As CheckBox
    Friend WithEvents chkDownload_ist_Bilddatei As CheckBox
    Friend WithEvents lblStatus As Label
    Friend WithEvents cmdDownload As Button
    Friend WithEvents cmdIgnorieren As Button
    Friend WithEvents cmdAbbrechen As Button
End Class
