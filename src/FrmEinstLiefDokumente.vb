' Edits a supplier's document import settings and previews document expressions against a row of
' an open price table. Form fields are restored from "LIEFPARAMETER" on load and saved on closing
' and before a preview. At load, each document textbox gets drag-drop, double-click, text-change
' and key handlers. Double-clicking a box marks it green; that box's text is evaluated against
' FrmVorschau's current row, and the result is shown in lblVorschau. A preview only works after
' cmdDokumenteVorschau has read the source file and opened FrmVorschau.
Option Strict Off
Option Explicit On
Imports System.IO
Imports FirebirdSql.Data.FirebirdClient
Imports Sylvan.Data.Excel
Imports Sylvan.Data.Csv
Imports System.Data.Common
Imports combit.ListLabel19

Public Class FrmEinstLiefDokumente

    ''' <summary>
    ''' The textbox whose text is evaluated for the preview and edited by cmdFX_LL; only a
    ''' double-click changes it.
    ''' </summary>
    Dim MarkierteTextbox As TextBox
    Private Sub FrmEinstLiefDokumente_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Fields are saved on every close, and the preview window is closed with this form.
        Pure_Formularfelder_Schreiben(Me, "LIEFPARAMETER", FB_CON_LieferantTabelle, Nothing)
        If FrmVorschau.Visible Then
            FrmVorschau.Close()
        End If

    End Sub
    Private Sub FrmEinstLiefDokumente_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Fields are loaded before DokumenteTabDarstellen runs, so the enable state follows the
        ' stored chkImportDokumente value.
        Pure_Formularfelder_Laden(Me, "LIEFPARAMETER", FB_CON_LieferantTabelle, Nothing)

        DokumenteTabDarstellen(chkImportDokumente.Checked)


        If Not KeinKuerzelgewuenscht(AktuellerLieferantKuerzel) Then
            ' Prefixes the abbreviation with " - ", e.g. "ABC" shows as "ABC - "; it is left empty
            ' when KeinKuerzelgewuenscht returns True.
            lblDokumentekuerzel.Text = AktuellerLieferantKuerzel & " - "
        Else
            lblDokumentekuerzel.Text = ""
        End If

        ' txtWebDok1 starts as the marked box but is not coloured green, so typing in it does not
        ' refresh the preview until it is double-clicked.
        MarkierteTextbox = txtWebDok1
        For Each ctl In AllControls(Me)
            ' Matching uses upper-cased name prefixes, so any control named TXTWEBDOK… or
            ' TXTLOKALDOK… is wired automatically; the handlers cast sender to TextBox.
            If ctl.Name.ToUpper.StartsWith("TXTWEBDOK") Or ctl.Name.ToUpper.StartsWith("TXTLOKALDOK") Or ctl.Name.ToUpper = "TXTLOKALDATEIDOKUMENTEARTNR" Then
                ' brauchen wir für Drop-Drop-Sache
                AddHandler ctl.DragDrop, AddressOf WebDokDRAGDROP
                AddHandler ctl.DragOver, AddressOf WebDokDRAGOVER
                AddHandler ctl.MouseDoubleClick, AddressOf DokumenteMouseDoubleClick
                AddHandler ctl.TextChanged, AddressOf WebDokTextchanged
                AddHandler ctl.KeyDown, AddressOf Pure_FeldKeyDown
            End If
        Next
        CSVDateicombo_setzen(Me)

        Meldung = "Vorschau" & vbNewLine & vbNewLine
        Meldung &= "Ist das Dokument lokal nicht vorhanden wird es beim Import der Preisliste automatisch von der unten angegebenen Quelle geladen."
        lblVorschauLabel.Text = Meldung
        ' Stays disabled until the preview is opened or a preview row is found in
        ' TXTLTabellenfeld_Textchange.
        cmdFX_LL.Enabled = False
    End Sub
    Private Sub CmdLokaldateiDokumente_Click(sender As Object, e As EventArgs) Handles cmdLokaldateiDokumente.Click
        Dim Dia As New OpenFileDialog
        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Dim ext As String = ""
        Try
            ' The extension comes back upper-cased with its dot, e.g. "C:\x\liste.xlsx" gives
            ' ".XLSX"; if GetExtension throws, "CSV" (no dot) falls to Case Else, which gives the
            ' same CSV-first filter.
            ext = Path.GetExtension(txtLokaldateiDokumente.Text).ToUpper
        Catch ex As Exception
            ext = "CSV"
        End Try
        ' Each case only moves the current file's type to the front of the filter list; the set of
        ' types is the same in all of them.
        Select Case ext
            Case ".DBF"
                Dia.Filter = "DBF Dateien (.dbf)|*.dbf|CSV Dateien (.csv)|*.csv|TXT Dateien (.txt)|*.txt|XLS Dateien (.xls)|*.xls|XLSX Dateien (.xlsx)|*.xlsx|MDB Dateien (.mdb)|*.mdb|Alle Dateien (*.*)|*.*"
                Dia.DefaultExt = ".dbf"
            Case ".CSV"
                Dia.Filter = "CSV Dateien (.csv)|*.csv|DBF Dateien (.dbf)|*.dbf|TXT Dateien (.txt)|*.txt|XLS Dateien (.xls)|*.xls|XLSX Dateien (.xlsx)|*.xlsx|MDB Dateien (.mdb)|*.mdb|Alle Dateien (*.*)|*.*"
                Dia.DefaultExt = ".csv"
            Case ".TXT"
                Dia.Filter = "TXT Dateien (.txt)|*.txt|DBF Dateien (.dbf)|*.dbf|CSV Dateien (.csv)|*.csv|XLS Dateien (.xls)|*.xls|XLSX Dateien (.xlsx)|*.xlsx|MDB Dateien (.mdb)|*.mdb|Alle Dateien (*.*)|*.*"
                Dia.DefaultExt = ".txt"
            Case ".XLS"
                Dia.Filter = "XLS Dateien (.xls)|*.xls|XLSX Dateien (.xlsx)|*.xlsx|DBF Dateien (.dbf)|*.dbf|CSV Dateien (.csv)|*.csv|TXT Dateien (.txt)|*.txt|MDB Dateien (.mdb)|*.mdb|Alle Dateien (*.*)|*.*"
                Dia.DefaultExt = ".xls"
            Case ".XLSX"
                Dia.Filter = "XLSX Dateien (.xlsx)|*.xlsx|XLS Dateien (.xls)|*.xls|DBF Dateien (.dbf)|*.dbf|CSV Dateien (.csv)|*.csv|TXT Dateien (.txt)|*.txt|MDB Dateien (.mdb)|*.mdb|Alle Dateien (*.*)|*.*"
                Dia.DefaultExt = ".xlsx"
            Case ".MDB"
                Dia.Filter = "MDB Dateien (.mdb)|*.mdb|XLS Dateien (.xls)|*.xls|XLSX Dateien (.xlsx)|*.xlsx|DBF Dateien (.dbf)|*.dbf|CSV Dateien (.csv)|*.csv|TXT Dateien (.txt)|*.txt|Alle Dateien (*.*)|*.*"
                Dia.DefaultExt = ".mdb"
            Case Else
                Dia.Filter = "CSV Dateien (.csv)|*.csv|DBF Dateien (.dbf)|*.dbf|TXT Dateien (.txt)|*.txt|XLS Dateien (.xls)|*.xls|XLSX Dateien (.xlsx)|*.xlsx|MDB Dateien (.mdb)|*.mdb|Alle Dateien (*.*)|*.*"
                Dia.DefaultExt = ".csv"
        End Select
        If (File.Exists(txtLokaldateiDokumente.Text)) Then
            Dia.InitialDirectory = Path.GetDirectoryName(txtLokaldateiDokumente.Text)
        Else
            Try
                ' For a missing file, the text up to and including the last backslash is used,
                ' e.g. "D:\Daten\fehlt.csv" gives "D:\Daten\"; with no backslash, InStrRev returns
                ' 0 and Left yields "".
                Dia.InitialDirectory = Microsoft.VisualBasic.Left(txtLokaldateiDokumente.Text, InStrRev(txtLokaldateiDokumente.Text, "\"))
            Catch ex As Exception
                Dia.InitialDirectory = "C:\"
            End Try
        End If
        Dia.Multiselect = False
        Windows.Forms.Cursor.Current = Cursors.Default
        If Dia.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtLokaldateiDokumente.Text = Dia.FileName
            Try
                ext = Path.GetExtension(txtLokaldateiDokumente.Text).ToUpper
                ' The dot is removed and the extension lower-cased for the combo, e.g. ".XLSX"
                ' becomes "xlsx"; an unknown extension such as ".dat" sets "csv".
                If Microsoft.VisualBasic.Left(ext, 1) = "." Then ext = Mid(ext, 2)
                Select Case ext.ToLower
                    Case "mdb", "csv", "dbf", "txt", "xls", "xlsx"
                        ComboLokaldateiDokumenteTyp.Text = ext.ToLower
                    Case Else
                        ComboLokaldateiDokumenteTyp.Text = "csv"
                End Select
            Catch ex As Exception

            End Try

            ' Runs only after the type combo has been set, so it sees the newly chosen type.
            Dateitypfelder_aktivieren(Me)
        End If

    End Sub

    Private Sub ComboLokaldateiDokumenteTyp_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboLokaldateiDokumenteTyp.SelectedIndexChanged
        Dateitypfelder_aktivieren(Me)
    End Sub

    Private Sub ChkImportDokumente_CheckedChanged(sender As Object, e As EventArgs) Handles chkImportDokumente.CheckedChanged
        ' Unchecking closes an open preview before the controls are disabled.
        If Not chkImportDokumente.Checked And FrmVorschau.Visible Then
            FrmVorschau.Close()
        End If
        DokumenteTabDarstellen(chkImportDokumente.Checked)
    End Sub
    ''' <summary>
    ''' Enables or disables every control named TXT…, COMBO…, CMD…, CHK… or TC…, leaving labels
    ''' alone. chkImportDokumente is skipped so it can always switch the state back.
    ''' Dateitypfelder_aktivieren runs after the loop, so the loop cannot overwrite its per-type
    ''' settings.
    ''' </summary>
    Sub DokumenteTabDarstellen(Darstellen As Boolean)
        Dim Feldname As String
        For Each ctl As Control In AllControls(Me)
            Feldname = ctl.Name.ToUpper
            If Feldname.StartsWith("TXT") Or Feldname.StartsWith("COMBO") Or Feldname.StartsWith("CMD") Or Feldname.StartsWith("CHK") Or Feldname.StartsWith("TC") Then
                If Feldname <> "CHKIMPORTDOKUMENTE" Then ctl.Enabled = Darstellen
            End If
        Next
        If chkImportDokumente.Checked Then Dateitypfelder_aktivieren(Me)
    End Sub
    Private Sub WebDokTextchanged(sender As Object, e As EventArgs)
        Dim Dok As TextBox
        Dok = sender
        ' Only the green marked box refreshes the preview while typing; edits in other boxes do
        ' not.
        If Dok.BackColor = Color.LightGreen Then
            TXTLTabellenfeld_Textchange()
        End If
    End Sub
    Private Sub WebDokDRAGOVER(sender As Object, e As DragEventArgs)
        ' Only text drags are accepted; the caret moves to the point under the mouse with an empty
        ' selection, so the drop lands there.
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = e.AllowedEffect
            ' Auf diese Weise lässt sich der Inhalt der Textbox mit der Maus
            ' sowohl kopieren als auch verschieben (Entsprechend den Konstanten der
            ' DragDropEffect-Enumeration)
            CType(sender, TextBox).Select(TextBoxCursorPos(sender, e.X, e.Y), 0)
            CType(sender, TextBox).SelectionLength = 0
            CType(sender, TextBox).Focus()
        End If
    End Sub
    Private Sub DokumenteMouseDoubleClick(sender As Object, e As MouseEventArgs)
        ' zweimal links klicken = Textbox markieren und Vorschau aktualisieren
        MarkierteTextbox.BackColor = System.Drawing.Color.White
        CType(sender, TextBox).BackColor = System.Drawing.Color.LightGreen
        MarkierteTextbox = CType(sender, TextBox)
        TXTLTabellenfeld_Textchange()
    End Sub
    Private Sub WebDokDRAGDROP(sender As Object, e As DragEventArgs)

        If e.Data.GetDataPresent(DataFormats.Text) Then
            ' The dragged text is read as a string and handed to Feldname_einfuegen together with
            ' the target box.
            Dim feldname As String = CType(e.Data.GetData(DataFormats.StringFormat), String)
            ' A "+" goes between the dropped field name and any text before or after it, so an
            ' expression "ARTNR" plus a dropped "BILD" at the end becomes "ARTNR+BILD".
            Feldname_einfuegen(CType(sender, TextBox), feldname)
        End If
    End Sub

    Sub TXTLTabellenfeld_Textchange()

        lblVorschau.Visible = True
        lblVorschauLabel.Visible = True

        ' Without a visible frmVorschau there is no data row to evaluate against, so a placeholder
        ' is shown and cmdFX_LL is disabled.
        If Not FormIsVisible("frmVorschau") Then
            lblVorschau.Text = "<KEINE PREISTABELLE GEÖFFNET!>"
            lblVorschau.Visible = True
            lblVorschauLabel.Visible = True
            cmdFX_LL.Enabled = False
            Exit Sub
        End If
        LL_CurrentDataRow = FrmVorschau.GetCurrentVorschauDataRow

        ' If the preview form returns no row, the labels and buttons are left unchanged.
        If Not IsNothing(LL_CurrentDataRow) Then
            cmdFX_LL.Enabled = True
            Dim Inhalt As String = MarkierteTextbox.Text
            ' An empty expression clears the preview and exits before LL_Define_Vars is called.
            If Inhalt = "" Then lblVorschau.Text = "" : Exit Sub
            LL_Define_Vars()
            ' cmdDokVorschau is hidden before evaluation and shown again only on success, so it
            ' never tries to open an error message.
            cmdDokVorschau.Visible = False
            Try
                lblVorschau.Text = LL.EvaluateExpression(Inhalt, False)
                cmdDokVorschau.Visible = True
            Catch ex As Exception
                lblVorschau.Text = "FEHLER:" & ex.Message
            End Try

            lblVorschau.Visible = True
            lblVorschauLabel.Visible = True
        End If


    End Sub

    Private Sub CmdDokumenteVorschau_Click(sender As Object, e As EventArgs) Handles cmdDokumenteVorschau.Click
        If FrmVorschau.Visible Then
            FrmVorschau.Close()
        End If

        ' The form fields are stored before the source file is read through GetQuelldateiCSVIWerte
        ' for "DOKUMENTE" and "LIEFERANT".
        Pure_Formularfelder_Schreiben(Me, "LIEFPARAMETER", FB_CON_LieferantTabelle, Nothing)

        If Sylvan_Dateieinlesen(GetQuelldateiCSVIWerte("DOKUMENTE", "LIEFERANT")) Then

            FrmVorschau.Show()
            lblVorschau.Visible = True
            lblVorschauLabel.Visible = True

            cmdFX_LL.Enabled = True
        End If

    End Sub

    Private Sub CmdDateieinstellungübernehmen_Click(sender As Object, e As EventArgs) Handles cmdDateieinstellungübernehmen.Click
        ' The default button is No, so pressing Enter leaves the current values unchanged.
        If MessageBox.Show("Sollen die gleichen Werte wie bei der Feldzuweisung verwendet werden?", "Werte übernehmen?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then Exit Sub

        ' Copies the LOKALDATEIFELDER… parameters stored in "LIEFPARAMETER" into this form's
        ' matching document fields.
        txtLokaldateiDokumente.Text = FBGetProgrammParameter("LOKALDATEIFELDER", FBProgramParameterType.STRING, "LIEFPARAMETER", FB_CON_LieferantTabelle)
        ComboLokaldateiDokumenteTyp.Text = FBGetProgrammParameter("LOKALDATEIFELDERTYP", FBProgramParameterType.STRING, "LIEFPARAMETER", FB_CON_LieferantTabelle)
        txtLOKALDATEIDokumenteTRENNER.Text = FBGetProgrammParameter("LOKALDATEIFELDERTRENNER", FBProgramParameterType.STRING, "LIEFPARAMETER", FB_CON_LieferantTabelle)
        chkLokaldateiDokumenteHasHeader.Value = CBool(FBGetProgrammParameter("LOKALDATEIFELDERHASHEADER", FBProgramParameterType.BOOLEAN, "LIEFPARAMETER", FB_CON_LieferantTabelle))
        txtLOKALDATEIDokumenteQuote.Text = FBGetProgrammParameter("LOKALDATEIFELDERQUOTE", FBProgramParameterType.STRING, "LIEFPARAMETER", FB_CON_LieferantTabelle)
        ComboLOKALDATEIDokumenteCode.Text = FBGetProgrammParameter("LOKALDATEIFELDERCODE", FBProgramParameterType.STRING, "LIEFPARAMETER", FB_CON_LieferantTabelle)
        ComboLOKALDATEIDokumenteVar.Text = FBGetProgrammParameter("LOKALDATEIFELDERVAR", FBProgramParameterType.STRING, "LIEFPARAMETER", FB_CON_LieferantTabelle)
        ' The article-number expression is taken from the ARTNR assignment for target table
        ' ARTIKEL.
        Dim Sql As String = "Select Feldzuweisung from Feldzuweisungen where Feldname='ARTNR' and Zieltabelle='ARTIKEL';"
        txtLokaldateiDokumenteArtNr.Text = FBGetOneStringValue(Sql, "FEHLERFEHLERFEHLER", FB_CON_LieferantTabelle)
        Dateitypfelder_aktivieren(Me)

    End Sub

    Private Sub CmdDokVorschau_Click(sender As Object, e As EventArgs) Handles cmdDokVorschau.Click
        Try
            ' Process.Start opens the evaluated text as a file or URL with its associated program;
            ' any failure is ignored.
            Process.Start(lblVorschau.Text)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub CmdFX_LL_Click(sender As Object, e As EventArgs) Handles cmdFX_LL.Click
        Dim Multiline As Boolean = False
        Dim strInhalt As String = ""
        Dim strFeldname As String = ""
        ' Without the preview form, the label is tinted pink and the button is disabled.
        If Not FormIsVisible("frmVorschau") Then
            lblVorschau.Text = "<KEINE PREISTABELLE GEÖFFNET!>"
            lblVorschau.BackColor = Color.LightPink
            lblVorschau.Visible = True
            cmdFX_LL.Enabled = False
            Exit Sub
        End If

        LL.Core.LlSetOption(CType(8, LlOption), 0)
        LL.Core.LlSetOption(CType(9, LlOption), 0)

        'z.B. alter Inhalt:
        strInhalt = MarkierteTextbox.Text
        ' Muss Feldnamen rausschneiden txt10azbz
        strFeldname = MarkierteTextbox.Name.ToString
        ' Falls Formularobjektname ohne Feldname mit "Objektname" aufrufen
        If strFeldname.ToUpper.StartsWith("TXT") Then strFeldname = Mid(strFeldname, 4)
        ' Feldtyp angeben
        Dim iFeldtyp As LlFieldType
        iFeldtyp = CType(&H10000000, LlFieldType)

        ' Multiline True, wenn mehrere Zeilen zugelassen sind, sonst False
        Multiline = False

        ' >>> Aufruf des Editierdialogs <<<
        Try
            ' strInhalt is written back only if the call does not throw; because the box is green,
            ' the write triggers WebDokTextchanged and refreshes the preview.
            LL.Core.LlDlgEditLine(Me.Handle, strInhalt, iFeldtyp, strFeldname, Multiline)
            ' neuen Inhalt übernehmen
            MarkierteTextbox.Text = strInhalt
        Catch ex As Exception

        End Try
    End Sub
End Class
