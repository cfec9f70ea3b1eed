''' <summary>
''' Shows program, contact, data-folder, version and license details in a dialog, filling them on
''' load and having the main form rebuild its background and menus whenever the dialog closes.
''' </summary>
Public Class FrmInfo

    ' InfoFormular schließen
    '
    Private Sub FrmInfo_FormClosing(ByVal sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' Runs on every close path, so the main form's background and menu bar are always reloaded
        ' and its menus shown again.
        FrmHauptform.Hintergrundbild_laden()
        FrmHauptform.Menueleistefuellen()
        FrmHauptform.MenueDarstellung(True)

    End Sub

    ' Laden Infoform.
    '
    Private Sub FrmInfo_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Text für die FormularLeiste
        Text = "Info über SellaTix"

        ' Produktinfo zusammenstellen
        lblProductname.Text = "SellaTix"
        ' Each line ends with vbNewLine except the final data-folder path.
        lblProductname.Text += vbNewLine
        lblProductname.Text += "Musterfirma KG" & vbNewLine
        lblProductname.Text += "Beispielweg 1" & vbNewLine
        lblProductname.Text += "12345 Musterstadt" & vbNewLine
        lblProductname.Text += "Tel. +49 0000 00000-0" & vbNewLine
        lblProductname.Text += "Fax +49 0000 00000-100" & vbNewLine
        lblProductname.Text += "http://www.musterfirma.example" & vbNewLine
        lblProductname.Text += "Datenverzeichnis: " & vbNewLine
        lblProductname.Text += CommonAppDataFolder

        ' Programmversion anzeigen
        lblVersion.Text = GetProgrammversion(False)

        Dim txtLizenz As String = ""
        Dim txtDateiname As String = ""

        ' The license file sits in the Lizenz subfolder of the shared data folder.
        txtDateiname = CommonAppDataFolder & "\Lizenz\SelvoLio.CS"

        ' Prüfen, ob Lizenzdatei vorhanden ist.
        If IO.File.Exists(txtDateiname) Then

            txtLizenz = My.Computer.FileSystem.ReadAllText(txtDateiname)
            ' The decrypted text replaces the raw file content before display.
            txtLizenz = Text_Entschluesseln("<LIZENZ_SCHLUESSEL>", txtLizenz, True)

        Else
            ' A missing file only changes the displayed text; no error is raised.
            txtLizenz = "Keine Lizenzdatei gefunden."
        End If

        ' Informationstext zusammensetzen
        Meldung = "SellaTix" & vbNewLine & vbNewLine

        Meldung += "Informationen aus der Lizenzdatei: " & vbNewLine & txtLizenz

        ' Textbox für die Anzeige der Lizenzdaten
        txtBoxDescription.Text = Meldung

    End Sub

    Private Sub CmdSchliessen_Click(sender As Object, e As EventArgs) Handles cmdSchliessen.Click
        ' Close raises FormClosing, which restores the main form.
        Close()
    End Sub
End Class
