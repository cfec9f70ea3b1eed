' Settings form for supplier parameters: on load it fills its fields from the "LIEFPARAMETER"
' store and on closing writes them back. A text box, txtStdLieferant, holds the default-supplier
' mode as text, and four radio buttons mirror it. RadClick copies the clicked button's name suffix
' into the box, and CheckRadButton checks the matching button. Each change to the address number
' is looked up in BPAdressen and previewed in a label.
Imports PureComponents.EntrySet.Controls
Public Class FrmEinstLiefAllgemein

    Private Sub FrmEinstLiefBueroPlus_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        Pure_Formularfelder_Schreiben(Me, "LIEFPARAMETER", FB_CON_LieferantTabelle, Nothing)

    End Sub

    Private Sub FrmEinstLiefAllgemein_Load(sender As Object, e As EventArgs) Handles Me.Load
        'BUG 5439
        If Not IsIde() Then
            ' Outside the IDE the box is shrunk to zero size so only the radio buttons show, but
            ' it still carries the value that is loaded and saved with the form fields.
            txtStdLieferant.Size = New Size(0, 0)
        End If

        Pure_Formularfelder_Laden(Me, "LIEFPARAMETER", FB_CON_LieferantTabelle, Nothing)

        ' The variants checkbox is enabled only when at least one article variant is enabled;
        ' otherwise it is disabled and its caption gets a note.
        If BPAnzahl_freigeschalteter_Artikelvarianten > 0 Then
            chkArtikelSperrenNotHauptartikel.Enabled = True
        Else
            chkArtikelSperrenNotHauptartikel.Enabled = False
            chkArtikelSperrenNotHauptartikel.Text &= " (Keine Microtech Varianten gefunden)"
        End If
        '3.6.1.3
        If txtStdLieferant.Text.Trim() = "" Then
            ' An empty stored value falls back to AKTUELL, so the Aktuell button is checked below.
            txtStdLieferant.Text = "AKTUELL"
        End If
        'Handler zuweisen
        AddHandler RadStdLieferantAktuell.Click, AddressOf RadClick
        AddHandler RadStdLieferantBillig.Click, AddressOf RadClick
        AddHandler RadStdLieferantTeuer.Click, AddressOf RadClick
        AddHandler RadStdLieferantUnverändert.Click, AddressOf RadClick

        'Setzen des dazugehörigen Radiobuttons
        CheckRadButton(txtStdLieferant.Text.ToUpper())
        Lieferantname_Setzen()
    End Sub

    Private Sub RadClick(sender As Object, e As EventArgs) Handles RadStdLieferantAktuell.Click
        'Handler entfernen
        Dim Letzter_Wert As String = ""

        ' The handlers are detached while the text box and checked states are rewritten, and are
        ' attached again at the end.
        RemoveHandler RadStdLieferantAktuell.Click, AddressOf RadClick
        RemoveHandler RadStdLieferantBillig.Click, AddressOf RadClick
        RemoveHandler RadStdLieferantTeuer.Click, AddressOf RadClick
        RemoveHandler RadStdLieferantUnverändert.Click, AddressOf RadClick

        'Setzen des letzten Radiobuttons im Textfeld
        Letzter_Wert = CType(sender, PureComponents.EntrySet.Controls.RadioButton).Name
        ' Mid from position 16 drops the 15-character prefix "RadStdLieferant", e.g.
        ' "RadStdLieferantBillig" becomes "BILLIG", one of the keys CheckRadButton matches.
        Letzter_Wert = Mid(Letzter_Wert, 16).ToUpper()
        txtStdLieferant.Text = Letzter_Wert
        CheckRadButton(Letzter_Wert)

        'Handler wieder zuweisen
        AddHandler RadStdLieferantAktuell.Click, AddressOf RadClick
        AddHandler RadStdLieferantBillig.Click, AddressOf RadClick
        AddHandler RadStdLieferantTeuer.Click, AddressOf RadClick
        AddHandler RadStdLieferantUnverändert.Click, AddressOf RadClick
    End Sub

    Public Sub CheckRadButton(Radwert As String)
        ' The match is case-sensitive, which is why callers upper-case the value; any other value
        ' matches no case and leaves the buttons as they are.
        Select Case Radwert
            Case "AKTUELL"
                RadStdLieferantAktuell.Checked = True
                RadStdLieferantBillig.Checked = False
                RadStdLieferantTeuer.Checked = False
                RadStdLieferantUnverändert.Checked = False
            Case "BILLIG"
                RadStdLieferantAktuell.Checked = False
                RadStdLieferantBillig.Checked = True
                RadStdLieferantTeuer.Checked = False
                RadStdLieferantUnverändert.Checked = False
            Case "TEUER"
                RadStdLieferantAktuell.Checked = False
                RadStdLieferantBillig.Checked = False
                RadStdLieferantTeuer.Checked = True
                RadStdLieferantUnverändert.Checked = False
            Case "UNVERÄNDERT"
                RadStdLieferantAktuell.Checked = False
                RadStdLieferantBillig.Checked = False
                RadStdLieferantTeuer.Checked = False
                RadStdLieferantUnverändert.Checked = True
        End Select
    End Sub

    Private Sub TxtBPAdrNR_Leave(sender As Object, e As EventArgs) Handles txtBPAdrNR.Leave
        Lieferantname_Setzen()
    End Sub

    Public Sub Lieferantname_Setzen()
        ' Selects the Nr index, starts a key search and fills the key field with the typed number;
        ' GotoKey's result decides between the search-term preview and the not-found marker.
        BPAdressen.Indices("Nr").Select()
        BPAdressen.SetKey()
        BPAdressen_AdrNr.AsString = txtBPAdrNR.Text

        If BPAdressen.GotoKey Then
            lblBPAdrNR_Vorschau.Text = BPAdressen_Suchbeg.Text
            lblBPAdrNR_Vorschau.Style.BackColor = Color.LightGreen
        Else
            lblBPAdrNR_Vorschau.Text = "<ADRESSE NICHT GEFUNDEN>"
            lblBPAdrNR_Vorschau.Style.BackColor = Color.LightPink
        End If
    End Sub

    ''' <summary>
    ''' Runs the lookup on each text change, so the preview follows typing.
    ''' </summary>
    Private Sub TxtBPAdrNR_TextChanged(sender As Object, e As EventArgs) Handles txtBPAdrNR.TextChanged
        Lieferantname_Setzen()
    End Sub
End Class
