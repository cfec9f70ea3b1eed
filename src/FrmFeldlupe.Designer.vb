<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmFeldlupe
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
        Me.txtFeld = New System.Windows.Forms.TextBox()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmdAbbruch = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'txtFeld
        '
        Me.txtFeld.AcceptsReturn = True
        Me.txtFeld.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFeld.Font = New System.Drawing.Font("Courier New", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFeld.Location = New System.Drawing.Point(12, 12)
        Me.txtFeld.Multiline = True
        Me.txtFeld.Name = "txtFeld"
        Me.txtFeld.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtFeld.Size = New System.Drawing.Size(660, 250)
        Me.txtFeld.TabIndex = 0
        '
        'cmdOK
        '
        Me.cmdOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdOK.Image = Global.SellaTix.My.Resources.Resources.accept
        Me.cmdOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdOK.Location = New System.Drawing.Point(476, 272)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(95, 27)
        Me.cmdOK.TabIndex = 1
        Me.cmdOK.Text = "&OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'cmdAbbruch
        '
        Me.cmdAbbruch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAbbruch.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdAbbruch.Image = Global.SellaTix.My.Resources.Resources.Abbruch
        Me.cmdAbbruch.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAbbruch.Location = New System.Drawing.Point(577, 272)
        Me.cmdAbbruch.Name = "cmdAbbruch"
        Me.cmdAbbruch.Size = New System.Drawing.Size(95, 27)
        Me.cmdAbbruch.TabIndex = 2
        Me.cmdAbbruch.Text = "&Abbruch"
        Me.cmdAbbruch.UseVisualStyleBackColor = True
        '
        'FrmFeldlupe
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdAbbruch
        Me.ClientSize = New System.Drawing.Size(684, 311)
        Me.Controls.Add(Me.cmdAbbruch)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.txtFeld)
        Me.MinimizeBox = False
        Me.Name = "FrmFeldlupe"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Feldlupe"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtFeld As System.Windows.Forms.TextBox
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdAbbruch As System.Windows.Forms.Button
End Class
