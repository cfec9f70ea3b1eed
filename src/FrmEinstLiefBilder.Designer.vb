<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEinstLiefBilder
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
        Me.chkImportBilder = New System.Windows.Forms.CheckBox()
        Me.lblLokaldateiBilder = New System.Windows.Forms.Label()
        Me.txtLokaldateiBilder = New System.Windows.Forms.TextBox()
        Me.cmdLokaldateiBilder = New System.Windows.Forms.Button()
        Me.lblLokaldateiBilderTyp = New System.Windows.Forms.Label()
        Me.ComboLokaldateiBilderTyp = New System.Windows.Forms.ComboBox()
        Me.lblLokaldateiBilderTrenner = New System.Windows.Forms.Label()
        Me.txtLokaldateiBilderTrenner = New System.Windows.Forms.TextBox()
        Me.lblLokaldateiBilderQuote = New System.Windows.Forms.Label()
        Me.txtLokaldateiBilderQuote = New System.Windows.Forms.TextBox()
        Me.chkLokaldateiBilderHasHeader = New System.Windows.Forms.CheckBox()
        Me.lblLokaldateiBilderCode = New System.Windows.Forms.Label()
        Me.ComboLokaldateiBilderCode = New System.Windows.Forms.ComboBox()
        Me.lblLokaldateiBilderArtNr = New System.Windows.Forms.Label()
        Me.txtLokaldateiBilderArtNr = New System.Windows.Forms.TextBox()
        Me.lblWebBild1 = New System.Windows.Forms.Label()
        Me.txtWebBild1 = New System.Windows.Forms.TextBox()
        Me.lblLokalBild1 = New System.Windows.Forms.Label()
        Me.txtLokalBild1 = New System.Windows.Forms.TextBox()
        Me.lblWebBild2 = New System.Windows.Forms.Label()
        Me.txtWebBild2 = New System.Windows.Forms.TextBox()
        Me.lblLokalBild2 = New System.Windows.Forms.Label()
        Me.txtLokalBild2 = New System.Windows.Forms.TextBox()
        Me.lblWebBild3 = New System.Windows.Forms.Label()
        Me.txtWebBild3 = New System.Windows.Forms.TextBox()
        Me.lblLokalBild3 = New System.Windows.Forms.Label()
        Me.txtLokalBild3 = New System.Windows.Forms.TextBox()
        Me.lblWebBild4 = New System.Windows.Forms.Label()
        Me.txtWebBild4 = New System.Windows.Forms.TextBox()
        Me.lblLokalBild4 = New System.Windows.Forms.Label()
        Me.txtLokalBild4 = New System.Windows.Forms.TextBox()
        Me.lblWebBild5 = New System.Windows.Forms.Label()
        Me.txtWebBild5 = New System.Windows.Forms.TextBox()
        Me.lblLokalBild5 = New System.Windows.Forms.Label()
        Me.txtLokalBild5 = New System.Windows.Forms.TextBox()
        Me.lblWebBild6 = New System.Windows.Forms.Label()
        Me.txtWebBild6 = New System.Windows.Forms.TextBox()
        Me.lblLokalBild6 = New System.Windows.Forms.Label()
        Me.txtLokalBild6 = New System.Windows.Forms.TextBox()
        Me.cmdBilderVorschau = New System.Windows.Forms.Button()
        Me.lblVorschauLabel = New System.Windows.Forms.Label()
        Me.lblVorschau = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'chkImportBilder
        '
        Me.chkImportBilder.Location = New System.Drawing.Point(12, 12)
        Me.chkImportBilder.Name = "chkImportBilder"
        Me.chkImportBilder.Size = New System.Drawing.Size(300, 20)
        Me.chkImportBilder.TabIndex = 0
        Me.chkImportBilder.Text = "Bilder beim Import übernehmen"
        '
        'lblLokaldateiBilder
        '
        Me.lblLokaldateiBilder.Location = New System.Drawing.Point(12, 47)
        Me.lblLokaldateiBilder.Name = "lblLokaldateiBilder"
        Me.lblLokaldateiBilder.Size = New System.Drawing.Size(150, 17)
        Me.lblLokaldateiBilder.TabIndex = 1
        Me.lblLokaldateiBilder.Text = "Bilderdatei (lokal)"
        '
        'txtLokaldateiBilder
        '
        Me.txtLokaldateiBilder.Location = New System.Drawing.Point(170, 44)
        Me.txtLokaldateiBilder.Name = "txtLokaldateiBilder"
        Me.txtLokaldateiBilder.Size = New System.Drawing.Size(420, 20)
        Me.txtLokaldateiBilder.TabIndex = 2
        '
        'cmdLokaldateiBilder
        '
        Me.cmdLokaldateiBilder.UseVisualStyleBackColor = True
        Me.cmdLokaldateiBilder.Location = New System.Drawing.Point(596, 43)
        Me.cmdLokaldateiBilder.Name = "cmdLokaldateiBilder"
        Me.cmdLokaldateiBilder.Size = New System.Drawing.Size(32, 22)
        Me.cmdLokaldateiBilder.TabIndex = 3
        Me.cmdLokaldateiBilder.Text = "..."
        '
        'lblLokaldateiBilderTyp
        '
        Me.lblLokaldateiBilderTyp.Location = New System.Drawing.Point(12, 75)
        Me.lblLokaldateiBilderTyp.Name = "lblLokaldateiBilderTyp"
        Me.lblLokaldateiBilderTyp.Size = New System.Drawing.Size(150, 17)
        Me.lblLokaldateiBilderTyp.TabIndex = 4
        Me.lblLokaldateiBilderTyp.Text = "Dateityp"
        '
        'ComboLokaldateiBilderTyp
        '
        Me.ComboLokaldateiBilderTyp.FormattingEnabled = True
        Me.ComboLokaldateiBilderTyp.Location = New System.Drawing.Point(170, 72)
        Me.ComboLokaldateiBilderTyp.Name = "ComboLokaldateiBilderTyp"
        Me.ComboLokaldateiBilderTyp.Size = New System.Drawing.Size(80, 21)
        Me.ComboLokaldateiBilderTyp.TabIndex = 5
        '
        'lblLokaldateiBilderTrenner
        '
        Me.lblLokaldateiBilderTrenner.Location = New System.Drawing.Point(270, 75)
        Me.lblLokaldateiBilderTrenner.Name = "lblLokaldateiBilderTrenner"
        Me.lblLokaldateiBilderTrenner.Size = New System.Drawing.Size(80, 17)
        Me.lblLokaldateiBilderTrenner.TabIndex = 6
        Me.lblLokaldateiBilderTrenner.Text = "Trennzeichen"
        '
        'txtLokaldateiBilderTrenner
        '
        Me.txtLokaldateiBilderTrenner.Location = New System.Drawing.Point(350, 72)
        Me.txtLokaldateiBilderTrenner.Name = "txtLokaldateiBilderTrenner"
        Me.txtLokaldateiBilderTrenner.Size = New System.Drawing.Size(50, 20)
        Me.txtLokaldateiBilderTrenner.TabIndex = 7
        '
        'lblLokaldateiBilderQuote
        '
        Me.lblLokaldateiBilderQuote.Location = New System.Drawing.Point(415, 75)
        Me.lblLokaldateiBilderQuote.Name = "lblLokaldateiBilderQuote"
        Me.lblLokaldateiBilderQuote.Size = New System.Drawing.Size(45, 17)
        Me.lblLokaldateiBilderQuote.TabIndex = 8
        Me.lblLokaldateiBilderQuote.Text = "Quote"
        '
        'txtLokaldateiBilderQuote
        '
        Me.txtLokaldateiBilderQuote.Location = New System.Drawing.Point(460, 72)
        Me.txtLokaldateiBilderQuote.Name = "txtLokaldateiBilderQuote"
        Me.txtLokaldateiBilderQuote.Size = New System.Drawing.Size(30, 20)
        Me.txtLokaldateiBilderQuote.TabIndex = 9
        '
        'chkLokaldateiBilderHasHeader
        '
        Me.chkLokaldateiBilderHasHeader.Location = New System.Drawing.Point(505, 72)
        Me.chkLokaldateiBilderHasHeader.Name = "chkLokaldateiBilderHasHeader"
        Me.chkLokaldateiBilderHasHeader.Size = New System.Drawing.Size(130, 20)
        Me.chkLokaldateiBilderHasHeader.TabIndex = 10
        Me.chkLokaldateiBilderHasHeader.Text = "Kopfzeile vorhanden"
        '
        'lblLokaldateiBilderCode
        '
        Me.lblLokaldateiBilderCode.Location = New System.Drawing.Point(640, 75)
        Me.lblLokaldateiBilderCode.Name = "lblLokaldateiBilderCode"
        Me.lblLokaldateiBilderCode.Size = New System.Drawing.Size(40, 17)
        Me.lblLokaldateiBilderCode.Text = "Code"
        '
        'ComboLokaldateiBilderCode
        '
        Me.ComboLokaldateiBilderCode.Location = New System.Drawing.Point(680, 72)
        Me.ComboLokaldateiBilderCode.Name = "ComboLokaldateiBilderCode"
        Me.ComboLokaldateiBilderCode.Size = New System.Drawing.Size(70, 21)
        '
        'lblLokaldateiBilderArtNr
        '
        Me.lblLokaldateiBilderArtNr.Location = New System.Drawing.Point(12, 111)
        Me.lblLokaldateiBilderArtNr.Name = "lblLokaldateiBilderArtNr"
        Me.lblLokaldateiBilderArtNr.Size = New System.Drawing.Size(150, 17)
        Me.lblLokaldateiBilderArtNr.TabIndex = 11
        Me.lblLokaldateiBilderArtNr.Text = "Artikelnummer-Verweis"
        '
        'txtLokaldateiBilderArtNr
        '
        Me.txtLokaldateiBilderArtNr.AllowDrop = True
        Me.txtLokaldateiBilderArtNr.Location = New System.Drawing.Point(170, 108)
        Me.txtLokaldateiBilderArtNr.Name = "txtLokaldateiBilderArtNr"
        Me.txtLokaldateiBilderArtNr.Size = New System.Drawing.Size(458, 20)
        Me.txtLokaldateiBilderArtNr.TabIndex = 12
        '
        'lblWebBild1
        '
        Me.lblWebBild1.Location = New System.Drawing.Point(12, 147)
        Me.lblWebBild1.Name = "lblWebBild1"
        Me.lblWebBild1.Size = New System.Drawing.Size(150, 17)
        Me.lblWebBild1.TabIndex = 13
        Me.lblWebBild1.Text = "Bild 1: Quelle (Web)"
        '
        'txtWebBild1
        '
        Me.txtWebBild1.AllowDrop = True
        Me.txtWebBild1.Location = New System.Drawing.Point(170, 144)
        Me.txtWebBild1.Name = "txtWebBild1"
        Me.txtWebBild1.Size = New System.Drawing.Size(458, 20)
        Me.txtWebBild1.TabIndex = 14
        '
        'lblLokalBild1
        '
        Me.lblLokalBild1.Location = New System.Drawing.Point(12, 171)
        Me.lblLokalBild1.Name = "lblLokalBild1"
        Me.lblLokalBild1.Size = New System.Drawing.Size(150, 17)
        Me.lblLokalBild1.TabIndex = 15
        Me.lblLokalBild1.Text = "Bild 1: lokale Datei"
        '
        'txtLokalBild1
        '
        Me.txtLokalBild1.AllowDrop = True
        Me.txtLokalBild1.Location = New System.Drawing.Point(170, 168)
        Me.txtLokalBild1.Name = "txtLokalBild1"
        Me.txtLokalBild1.Size = New System.Drawing.Size(458, 20)
        Me.txtLokalBild1.TabIndex = 16
        '
        'lblWebBild2
        '
        Me.lblWebBild2.Location = New System.Drawing.Point(12, 201)
        Me.lblWebBild2.Name = "lblWebBild2"
        Me.lblWebBild2.Size = New System.Drawing.Size(150, 17)
        Me.lblWebBild2.TabIndex = 17
        Me.lblWebBild2.Text = "Bild 2: Quelle (Web)"
        '
        'txtWebBild2
        '
        Me.txtWebBild2.AllowDrop = True
        Me.txtWebBild2.Location = New System.Drawing.Point(170, 198)
        Me.txtWebBild2.Name = "txtWebBild2"
        Me.txtWebBild2.Size = New System.Drawing.Size(458, 20)
        Me.txtWebBild2.TabIndex = 18
        '
        'lblLokalBild2
        '
        Me.lblLokalBild2.Location = New System.Drawing.Point(12, 225)
        Me.lblLokalBild2.Name = "lblLokalBild2"
        Me.lblLokalBild2.Size = New System.Drawing.Size(150, 17)
        Me.lblLokalBild2.TabIndex = 19
        Me.lblLokalBild2.Text = "Bild 2: lokale Datei"
        '
        'txtLokalBild2
        '
        Me.txtLokalBild2.AllowDrop = True
        Me.txtLokalBild2.Location = New System.Drawing.Point(170, 222)
        Me.txtLokalBild2.Name = "txtLokalBild2"
        Me.txtLokalBild2.Size = New System.Drawing.Size(458, 20)
        Me.txtLokalBild2.TabIndex = 20
        '
        'lblWebBild3
        '
        Me.lblWebBild3.Location = New System.Drawing.Point(12, 255)
        Me.lblWebBild3.Name = "lblWebBild3"
        Me.lblWebBild3.Size = New System.Drawing.Size(150, 17)
        Me.lblWebBild3.TabIndex = 21
        Me.lblWebBild3.Text = "Bild 3: Quelle (Web)"
        '
        'txtWebBild3
        '
        Me.txtWebBild3.AllowDrop = True
        Me.txtWebBild3.Location = New System.Drawing.Point(170, 252)
        Me.txtWebBild3.Name = "txtWebBild3"
        Me.txtWebBild3.Size = New System.Drawing.Size(458, 20)
        Me.txtWebBild3.TabIndex = 22
        '
        'lblLokalBild3
        '
        Me.lblLokalBild3.Location = New System.Drawing.Point(12, 279)
        Me.lblLokalBild3.Name = "lblLokalBild3"
        Me.lblLokalBild3.Size = New System.Drawing.Size(150, 17)
        Me.lblLokalBild3.TabIndex = 23
        Me.lblLokalBild3.Text = "Bild 3: lokale Datei"
        '
        'txtLokalBild3
        '
        Me.txtLokalBild3.AllowDrop = True
        Me.txtLokalBild3.Location = New System.Drawing.Point(170, 276)
        Me.txtLokalBild3.Name = "txtLokalBild3"
        Me.txtLokalBild3.Size = New System.Drawing.Size(458, 20)
        Me.txtLokalBild3.TabIndex = 24
        '
        'lblWebBild4
        '
        Me.lblWebBild4.Location = New System.Drawing.Point(12, 309)
        Me.lblWebBild4.Name = "lblWebBild4"
        Me.lblWebBild4.Size = New System.Drawing.Size(150, 17)
        Me.lblWebBild4.TabIndex = 25
        Me.lblWebBild4.Text = "Bild 4: Quelle (Web)"
        '
        'txtWebBild4
        '
        Me.txtWebBild4.AllowDrop = True
        Me.txtWebBild4.Location = New System.Drawing.Point(170, 306)
        Me.txtWebBild4.Name = "txtWebBild4"
        Me.txtWebBild4.Size = New System.Drawing.Size(458, 20)
        Me.txtWebBild4.TabIndex = 26
        '
        'lblLokalBild4
        '
        Me.lblLokalBild4.Location = New System.Drawing.Point(12, 333)
        Me.lblLokalBild4.Name = "lblLokalBild4"
        Me.lblLokalBild4.Size = New System.Drawing.Size(150, 17)
        Me.lblLokalBild4.TabIndex = 27
        Me.lblLokalBild4.Text = "Bild 4: lokale Datei"
        '
        'txtLokalBild4
        '
        Me.txtLokalBild4.AllowDrop = True
        Me.txtLokalBild4.Location = New System.Drawing.Point(170, 330)
        Me.txtLokalBild4.Name = "txtLokalBild4"
        Me.txtLokalBild4.Size = New System.Drawing.Size(458, 20)
        Me.txtLokalBild4.TabIndex = 28
        '
        'lblWebBild5
        '
        Me.lblWebBild5.Location = New System.Drawing.Point(12, 363)
        Me.lblWebBild5.Name = "lblWebBild5"
        Me.lblWebBild5.Size = New System.Drawing.Size(150, 17)
        Me.lblWebBild5.TabIndex = 29
        Me.lblWebBild5.Text = "Bild 5: Quelle (Web)"
        '
        'txtWebBild5
        '
        Me.txtWebBild5.AllowDrop = True
        Me.txtWebBild5.Location = New System.Drawing.Point(170, 360)
        Me.txtWebBild5.Name = "txtWebBild5"
        Me.txtWebBild5.Size = New System.Drawing.Size(458, 20)
        Me.txtWebBild5.TabIndex = 30
        '
        'lblLokalBild5
        '
        Me.lblLokalBild5.Location = New System.Drawing.Point(12, 387)
        Me.lblLokalBild5.Name = "lblLokalBild5"
        Me.lblLokalBild5.Size = New System.Drawing.Size(150, 17)
        Me.lblLokalBild5.TabIndex = 31
        Me.lblLokalBild5.Text = "Bild 5: lokale Datei"
        '
        'txtLokalBild5
        '
        Me.txtLokalBild5.AllowDrop = True
        Me.txtLokalBild5.Location = New System.Drawing.Point(170, 384)
        Me.txtLokalBild5.Name = "txtLokalBild5"
        Me.txtLokalBild5.Size = New System.Drawing.Size(458, 20)
        Me.txtLokalBild5.TabIndex = 32
        '
        'lblWebBild6
        '
        Me.lblWebBild6.Location = New System.Drawing.Point(12, 417)
        Me.lblWebBild6.Name = "lblWebBild6"
        Me.lblWebBild6.Size = New System.Drawing.Size(150, 17)
        Me.lblWebBild6.TabIndex = 33
        Me.lblWebBild6.Text = "Bild 6: Quelle (Web)"
        '
        'txtWebBild6
        '
        Me.txtWebBild6.AllowDrop = True
        Me.txtWebBild6.Location = New System.Drawing.Point(170, 414)
        Me.txtWebBild6.Name = "txtWebBild6"
        Me.txtWebBild6.Size = New System.Drawing.Size(458, 20)
        Me.txtWebBild6.TabIndex = 34
        '
        'lblLokalBild6
        '
        Me.lblLokalBild6.Location = New System.Drawing.Point(12, 441)
        Me.lblLokalBild6.Name = "lblLokalBild6"
        Me.lblLokalBild6.Size = New System.Drawing.Size(150, 17)
        Me.lblLokalBild6.TabIndex = 35
        Me.lblLokalBild6.Text = "Bild 6: lokale Datei"
        '
        'txtLokalBild6
        '
        Me.txtLokalBild6.AllowDrop = True
        Me.txtLokalBild6.Location = New System.Drawing.Point(170, 438)
        Me.txtLokalBild6.Name = "txtLokalBild6"
        Me.txtLokalBild6.Size = New System.Drawing.Size(458, 20)
        Me.txtLokalBild6.TabIndex = 36
        '
        'cmdBilderVorschau
        '
        Me.cmdBilderVorschau.Image = Global.SellaTix.My.Resources.Resources.monitor
        Me.cmdBilderVorschau.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdBilderVorschau.UseVisualStyleBackColor = True
        Me.cmdBilderVorschau.Location = New System.Drawing.Point(12, 474)
        Me.cmdBilderVorschau.Name = "cmdBilderVorschau"
        Me.cmdBilderVorschau.Size = New System.Drawing.Size(150, 25)
        Me.cmdBilderVorschau.TabIndex = 37
        Me.cmdBilderVorschau.Text = "Vorschau und Test"
        '
        'lblVorschauLabel
        '
        Me.lblVorschauLabel.Location = New System.Drawing.Point(170, 479)
        Me.lblVorschauLabel.Name = "lblVorschauLabel"
        Me.lblVorschauLabel.Size = New System.Drawing.Size(458, 17)
        Me.lblVorschauLabel.TabIndex = 38
        Me.lblVorschauLabel.Text = "Vorschau des markierten (grünen) Feldes:"
        '
        'lblVorschau
        '
        Me.lblVorschau.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVorschau.Location = New System.Drawing.Point(170, 504)
        Me.lblVorschau.Name = "lblVorschau"
        Me.lblVorschau.Size = New System.Drawing.Size(458, 40)
        Me.lblVorschau.TabIndex = 39
        Me.lblVorschau.Text = ""
        '
        'FrmEinstLiefBilder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(650, 556)
        Me.Controls.Add(Me.lblVorschau)
        Me.Controls.Add(Me.lblVorschauLabel)
        Me.Controls.Add(Me.cmdBilderVorschau)
        Me.Controls.Add(Me.txtLokalBild6)
        Me.Controls.Add(Me.lblLokalBild6)
        Me.Controls.Add(Me.txtWebBild6)
        Me.Controls.Add(Me.lblWebBild6)
        Me.Controls.Add(Me.txtLokalBild5)
        Me.Controls.Add(Me.lblLokalBild5)
        Me.Controls.Add(Me.txtWebBild5)
        Me.Controls.Add(Me.lblWebBild5)
        Me.Controls.Add(Me.txtLokalBild4)
        Me.Controls.Add(Me.lblLokalBild4)
        Me.Controls.Add(Me.txtWebBild4)
        Me.Controls.Add(Me.lblWebBild4)
        Me.Controls.Add(Me.txtLokalBild3)
        Me.Controls.Add(Me.lblLokalBild3)
        Me.Controls.Add(Me.txtWebBild3)
        Me.Controls.Add(Me.lblWebBild3)
        Me.Controls.Add(Me.txtLokalBild2)
        Me.Controls.Add(Me.lblLokalBild2)
        Me.Controls.Add(Me.txtWebBild2)
        Me.Controls.Add(Me.lblWebBild2)
        Me.Controls.Add(Me.txtLokalBild1)
        Me.Controls.Add(Me.lblLokalBild1)
        Me.Controls.Add(Me.txtWebBild1)
        Me.Controls.Add(Me.lblWebBild1)
        Me.Controls.Add(Me.txtLokaldateiBilderArtNr)
        Me.Controls.Add(Me.lblLokaldateiBilderArtNr)
        Me.Controls.Add(Me.chkLokaldateiBilderHasHeader)
        Me.Controls.Add(Me.lblLokaldateiBilderCode)
        Me.Controls.Add(Me.ComboLokaldateiBilderCode)
        Me.Controls.Add(Me.txtLokaldateiBilderQuote)
        Me.Controls.Add(Me.lblLokaldateiBilderQuote)
        Me.Controls.Add(Me.txtLokaldateiBilderTrenner)
        Me.Controls.Add(Me.lblLokaldateiBilderTrenner)
        Me.Controls.Add(Me.ComboLokaldateiBilderTyp)
        Me.Controls.Add(Me.lblLokaldateiBilderTyp)
        Me.Controls.Add(Me.cmdLokaldateiBilder)
        Me.Controls.Add(Me.txtLokaldateiBilder)
        Me.Controls.Add(Me.lblLokaldateiBilder)
        Me.Controls.Add(Me.chkImportBilder)
        Me.Name = "FrmEinstLiefBilder"
        Me.Text = "Bilder"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents chkImportBilder As System.Windows.Forms.CheckBox
    Friend WithEvents lblLokaldateiBilder As System.Windows.Forms.Label
    Friend WithEvents txtLokaldateiBilder As System.Windows.Forms.TextBox
    Friend WithEvents cmdLokaldateiBilder As System.Windows.Forms.Button
    Friend WithEvents lblLokaldateiBilderTyp As System.Windows.Forms.Label
    Friend WithEvents ComboLokaldateiBilderTyp As System.Windows.Forms.ComboBox
    Friend WithEvents lblLokaldateiBilderTrenner As System.Windows.Forms.Label
    Friend WithEvents txtLokaldateiBilderTrenner As System.Windows.Forms.TextBox
    Friend WithEvents lblLokaldateiBilderQuote As System.Windows.Forms.Label
    Friend WithEvents txtLokaldateiBilderQuote As System.Windows.Forms.TextBox
    Friend WithEvents chkLokaldateiBilderHasHeader As System.Windows.Forms.CheckBox
    Friend WithEvents lblLokaldateiBilderCode As System.Windows.Forms.Label
    Friend WithEvents ComboLokaldateiBilderCode As System.Windows.Forms.ComboBox
    Friend WithEvents lblLokaldateiBilderArtNr As System.Windows.Forms.Label
    Friend WithEvents txtLokaldateiBilderArtNr As System.Windows.Forms.TextBox
    Friend WithEvents lblWebBild1 As System.Windows.Forms.Label
    Friend WithEvents txtWebBild1 As System.Windows.Forms.TextBox
    Friend WithEvents lblLokalBild1 As System.Windows.Forms.Label
    Friend WithEvents txtLokalBild1 As System.Windows.Forms.TextBox
    Friend WithEvents lblWebBild2 As System.Windows.Forms.Label
    Friend WithEvents txtWebBild2 As System.Windows.Forms.TextBox
    Friend WithEvents lblLokalBild2 As System.Windows.Forms.Label
    Friend WithEvents txtLokalBild2 As System.Windows.Forms.TextBox
    Friend WithEvents lblWebBild3 As System.Windows.Forms.Label
    Friend WithEvents txtWebBild3 As System.Windows.Forms.TextBox
    Friend WithEvents lblLokalBild3 As System.Windows.Forms.Label
    Friend WithEvents txtLokalBild3 As System.Windows.Forms.TextBox
    Friend WithEvents lblWebBild4 As System.Windows.Forms.Label
    Friend WithEvents txtWebBild4 As System.Windows.Forms.TextBox
    Friend WithEvents lblLokalBild4 As System.Windows.Forms.Label
    Friend WithEvents txtLokalBild4 As System.Windows.Forms.TextBox
    Friend WithEvents lblWebBild5 As System.Windows.Forms.Label
    Friend WithEvents txtWebBild5 As System.Windows.Forms.TextBox
    Friend WithEvents lblLokalBild5 As System.Windows.Forms.Label
    Friend WithEvents txtLokalBild5 As System.Windows.Forms.TextBox
    Friend WithEvents lblWebBild6 As System.Windows.Forms.Label
    Friend WithEvents txtWebBild6 As System.Windows.Forms.TextBox
    Friend WithEvents lblLokalBild6 As System.Windows.Forms.Label
    Friend WithEvents txtLokalBild6 As System.Windows.Forms.TextBox
    Friend WithEvents cmdBilderVorschau As System.Windows.Forms.Button
    Friend WithEvents lblVorschauLabel As System.Windows.Forms.Label
    Friend WithEvents lblVorschau As System.Windows.Forms.Label
End Class
