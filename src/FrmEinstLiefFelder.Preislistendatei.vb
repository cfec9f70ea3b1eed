' Drives the supplier field-mapping settings form: choosing a local source file, previewing it,
' and editing each target field's assignment. A file picked in the dialog sets the path box and
' the type combo, and then Dateitypfelder_aktivieren adjusts the form for that type. The preview
' button saves the form to LIEFPARAMETER, reads the source file and unlocks the take-over
' controls. CmdArtikUebernehmen_Click only edits the take-over condition while FrmVorschau is
' visible. Changing lblFeldname redefines the List & Label fields and recolours DGVFelder. The
' handlers share the Meldung text, the LL19 instance and the column lookup HashSpaltenindex.
Option Explicit On

Imports System.IO
Imports System.ComponentModel
Imports PureComponents.EntrySet
Imports FirebirdSql.Data.FirebirdClient
Imports combit.ListLabel19


Partial Public Class FrmEinstLiefFelder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens a file dialog whose filter list and default extension put the type of the current path
    ''' first, starting in that path's folder.
    ''' </summary>
    Private Sub CmdLokaldateiFelder_Click(sender As Object, e As EventArgs) Handles cmdLokaldateiFelder.Click

        Dim fdlg As New OpenFileDialog
        Cursor.Current = Cursors.WaitCursor

        Dim Dateiendung = ""
        Try
            ' GetExtension keeps the dot, so "C:\Listen\preise.xlsx" gives ".XLSX". The fallback
            ' "CSV" has no dot, matches no Case and lands in Case Else, which is CSV-first as
            ' well.
            Dateiendung = Path.GetExtension(txtLokaldateiFelder.Text).ToUpper
        Catch ex As Exception
            Dateiendung = "CSV"
        End Try

        Try
            ' Every branch offers the same types plus all files, and only the order changes. The
            ' first entry is the one the dialog preselects, so the matching type comes first.
            Select Case Dateiendung
                Case ".DBF"
                    fdlg.Filter = "DBF Dateien (.dbf)|*.dbf|CSV Dateien (.csv)|*.csv|TXT Dateien (.txt)|*.txt|XLS Dateien (.xls)|*.xls|XLSX Dateien (.xlsx)|*.xlsx|MDB Dateien (.mdb)|*.mdb|Alle Dateien (*.*)|*.*"
                    fdlg.DefaultExt = ".dbf"
                Case ".CSV"
                    fdlg.Filter = "CSV Dateien (.csv)|*.csv|DBF Dateien (.dbf)|*.dbf|TXT Dateien (.txt)|*.txt|XLS Dateien (.xls)|*.xls|XLSX Dateien (.xlsx)|*.xlsx|MDB Dateien (.mdb)|*.mdb|Alle Dateien (*.*)|*.*"
                    fdlg.DefaultExt = ".csv"
                Case ".TXT"
                    fdlg.Filter = "TXT Dateien (.txt)|*.txt|DBF Dateien (.dbf)|*.dbf|CSV Dateien (.csv)|*.csv|XLS Dateien (.xls)|*.xls|XLSX Dateien (.xlsx)|*.xlsx|MDB Dateien (.mdb)|*.mdb|Alle Dateien (*.*)|*.*"
                    fdlg.DefaultExt = ".txt"
                Case ".XLS"
                    fdlg.Filter = "XLS Dateien (.xls)|*.xls|XLSX Dateien (.xlsx)|*.xlsx|DBF Dateien (.dbf)|*.dbf|CSV Dateien (.csv)|*.csv|TXT Dateien (.txt)|*.txt|MDB Dateien (.mdb)|*.mdb|Alle Dateien (*.*)|*.*"
                    fdlg.DefaultExt = ".xls"
                Case ".XLSX"
                    fdlg.Filter = "XLSX Dateien (.xlsx)|*.xlsx|XLS Dateien (.xls)|*.xls|DBF Dateien (.dbf)|*.dbf|CSV Dateien (.csv)|*.csv|TXT Dateien (.txt)|*.txt|MDB Dateien (.mdb)|*.mdb|Alle Dateien (*.*)|*.*"
                    fdlg.DefaultExt = ".xlsx"
                Case ".MDB"
                    fdlg.Filter = "MDB Dateien (.mdb)|*.mdb|XLS Dateien (.xls)|*.xls|XLSX Dateien (.xlsx)|*.xlsx|DBF Dateien (.dbf)|*.dbf|CSV Dateien (.csv)|*.csv|TXT Dateien (.txt)|*.txt|Alle Dateien (*.*)|*.*"
                    fdlg.DefaultExt = ".mdb"
                Case Else
                    fdlg.Filter = "CSV Dateien (.csv)|*.csv|DBF Dateien (.dbf)|*.dbf|TXT Dateien (.txt)|*.txt|XLS Dateien (.xls)|*.xls|XLSX Dateien (.xlsx)|*.xlsx|MDB Dateien (.mdb)|*.mdb|Alle Dateien (*.*)|*.*"
                    fdlg.DefaultExt = ".csv"
            End Select

        Catch ex As Exception
            fdlg.Filter = "CSV Dateien (.csv)|*.csv|DBF Dateien (.dbf)|*.dbf|TXT Dateien (.txt)|*.txt|XLS Dateien (.xls)|*.xls|XLSX Dateien (.xlsx)|*.xlsx|MDB Dateien (.mdb)|*.mdb|Alle Dateien (*.*)|*.*"
            fdlg.DefaultExt = ".csv"
        End Try

        ' An existing file opens the dialog in its own folder.
        If File.Exists(txtLokaldateiFelder.Text) Then
            fdlg.InitialDirectory = Path.GetDirectoryName(txtLokaldateiFelder.Text)
        Else
            Try
                ' When the file does not exist, everything up to and including the last backslash
                ' is used, so "D:\Listen\neu.csv" gives "D:\Listen\". A path without any backslash
                ' makes InStrRev return 0, and Left then yields an empty directory.
                fdlg.InitialDirectory = Strings.Left(txtLokaldateiFelder.Text, InStrRev(txtLokaldateiFelder.Text, "\")) 'Pfad holen
            Catch ex As Exception
                fdlg.InitialDirectory = "C:\"
            End Try
        End If

        fdlg.Multiselect = False
        ' The wait cursor is reset before the modal dialog, so the user does not see it while
        ' choosing.
        Cursor.Current = Cursors.Default

        If fdlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtLokaldateiFelder.Text = fdlg.FileName
            ' The type combo gets the extension upper-cased without its dot, so ".xlsx" becomes
            ' "XLSX". Dateitypfelder_aktivieren then runs for that type, just as a manual change
            ' of the combo would trigger it.
            ComboLokaldateiFelderTyp.Text = Replace(Path.GetExtension(fdlg.FileName).ToUpper, ".", "")
            Dateitypfelder_aktivieren(Me)
        End If

    End Sub

    ''' <summary>
    ''' A preview that is already open is only brought forward and is not read again.
    ''' </summary>
    Private Sub CmdPreislisteVorschau_Click(sender As Object, e As EventArgs) Handles cmdPreislisteVorschau.Click
        'Lieferantenliste auf Vorschau einlesen
        If FrmVorschau.Visible Then
            FrmVorschau.BringToFront()
            Exit Sub
        End If

        ' The form's fields are written to LIEFPARAMETER before the read parameters for
        ' FELDER/LIEFERANT are fetched.
        Pure_Formularfelder_Schreiben(Me, "LIEFPARAMETER", FB_CON_LieferantTabelle, Nothing)

        Dim SylvanParams = GetQuelldateiCSVIWerte("FELDER", "LIEFERANT")

        Dim stpw As New Stopwatch
        stpw.Restart()

        ' The preview label, the take-over controls and FrmVorschau are only enabled after a
        ' successful read. A failed read only shows a message.
        If Sylvan_Dateieinlesen(SylvanParams) = True Then
            Cursor.Current = Cursors.Default
            lblVorschau.Text = ""
            lblVorschau.Visible = True
            lblVorschau_Hinweis.Visible = True

            Feldzuweisung_Textchange()

            cmdLL_FX.Enabled = True
            cmdArtikUebernehmen.Enabled = True
            txtArtikUebernehmen.Enabled = True

            ' An empty take-over condition becomes the expression True. This is the text
            ' CmdArtikUebernehmen_Click opens in the boolean editor.
            If txtArtikUebernehmen.Text.Trim = "" Then txtArtikUebernehmen.Text = "True"
            FrmVorschau.Show()
        Else
            MessageBox.Show("Es gab einen Fehler die Quelldatei einzulesen.")
        End If
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' While text is dragged over the assignment box, the caret follows the mouse, so a drop
    ''' inserts at that point. TextBoxCursorPos turns the drag's screen coordinates into a character
    ''' index with an empty selection.
    ''' </summary>
    Private Sub TxtFeldzuweisung_DragOver(sender As Object, e As DragEventArgs) Handles txtFeldzuweisung.DragOver
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = e.AllowedEffect
            txtFeldzuweisung.Select(CInt(TextBoxCursorPos(txtFeldzuweisung, e.X, e.Y)), 0)
            txtFeldzuweisung.SelectionLength = 0
            txtFeldzuweisung.Focus()
        End If
    End Sub

    Private Sub ComboLokaldateiFelderTyp_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboLokaldateiFelderTyp.SelectedIndexChanged
        Dateitypfelder_aktivieren(Me)
    End Sub

    ''' <summary>
    ''' Fills the assignment of the selected field with an automatic value. ADRNR asks first, with
    ''' No as the default button. AENDDAT and ARTIKELART are filled without a question, and every
    ''' other field returns at once.
    ''' </summary>
    Private Sub CmdMagicButton_Click(sender As Object, e As EventArgs) Handles cmdMagicButton.Click
        Meldung = ""

        Dim Feldinhalt As String

        Select Case lblFeldname.Text.ToUpper
            Case "ADRNR"
                Meldung = "Soll die Adressnummer des Lieferanten automatisch gesetzt werde?"
            Case "AENDDAT"
            Case "ARTIKELART"
                'nichts anzeigen, da die Aktualisierung immer erfolgt.
            Case Else
                Exit Sub
        End Select

        If Meldung <> "" Then
            If MessageBox.Show(Meldung,
                     "Automatisch setzen?",
                     MessageBoxButtons.YesNo,
                     MessageBoxIcon.Question,
                      MessageBoxDefaultButton.Button2) = DialogResult.No Then
                Exit Sub
            End If
        End If

        Select Case lblFeldname.Text.ToUpper
            Case "ADRNR"
                ' The second argument is the value treated as "nothing found". When it comes back,
                ' it is mapped to "", so the Length check below leaves the assignment unchanged.
                Feldinhalt = FBGetOneStringValue("Select stringvalue from Liefparameter where paraname='BPADRNR';", "FEHLERFEHLERFEHLER", FB_CON_LieferantTabelle)
                If Feldinhalt = "FEHLERFEHLERFEHLER" Then Feldinhalt = ""
            Case "AENDDAT"
                Feldinhalt = "now()"
            Case "ARTIKELART"
                Feldinhalt = "0"
            Case Else
                Feldinhalt = ""
        End Select

        ' Only a non-empty value is written. It clears the no-update and inactive flags, because
        ' the inactive message in this file says an inactive assignment leaves the target field
        ' untouched.
        If Feldinhalt.Length > 0 Then
            chkFeldNoUpdate.Checked = False
            chkInaktiv.Checked = False
            txtFeldzuweisung.Text = Feldinhalt
            txtFeldzuweisung.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Runs whenever the selected field changes. The magic button is shown only for ADRNR and
    ''' ARTIKELART, even though the click handler also accepts AENDDAT.
    ''' </summary>
    Private Sub LblFeldname_TextChanged(sender As Object, e As EventArgs) Handles lblFeldname.TextChanged

        Select Case lblFeldname.Text.ToUpper
            Case "ADRNR", "ARTIKELART"
                cmdMagicButton.Visible = True
            Case Else
                cmdMagicButton.Visible = False
        End Select

        ' The List & Label fields and LL_Define_Fields_LastField are cleared before the
        ' definition, so the new field starts from an empty set.
        LL19.LL.Fields.Clear()
        LL_Define_Fields_LastField = ""

        LL_Define_Fields(lblFeldname.Text, True)

        If LupenFeldercheck = False Then
            ' Recolouring compares the FELDZUWEISUNG and VORGABE columns, whose indexes are looked
            ' up by name. It is skipped while LupenFeldercheck is True.
            LightGrid_Unterschiede_einfaerben(DGVFelder, CInt(HashSpaltenindex.Item("FELDZUWEISUNG")), CInt(HashSpaltenindex.Item("VORGABE")), False)
        End If
    End Sub

    ''' <summary>
    ''' Edits the take-over condition in the List &amp; Label boolean dialog. Without a visible
    ''' preview, the label shows a warning and the take-over buttons are disabled instead.
    ''' </summary>
    Private Sub CmdArtikUebernehmen_Click(sender As Object, e As EventArgs) Handles cmdArtikUebernehmen.Click

        If FormIsVisible("frmVorschau") = False Then
            lblVorschau.Text = "<KEINE TABELLE GEÖFFNET!>"
            lblVorschau.Style.BackColor = Color.LightPink
            lblVorschau.Visible = False
            lblVorschau_Hinweis.Visible = False
            cmdLL_FX.Enabled = False
            cmdArtikUebernehmen.Enabled = False
            Exit Sub
        End If

        ' The preview is disabled for the duration of the modal dialog.
        FrmVorschau.Enabled = False

        LL19.LL.Core.LlSetOption(LlOption.HelpAvailable, 0)
        LL19.LL.Core.LlSetOption(LlOption.SortVariables, 0)
        Dim haupt_ergebnis As Boolean = Nothing

        ' Any exception from the dialog is swallowed, so the next line still enables the preview
        ' again.
        Try
            LL19.LL.Core.LlDlgEditLine(Me.Handle, txtArtikUebernehmen.Text, LlFieldType.Boolean, "Artikel übernehmen?", haupt_ergebnis)
        Catch ex As Exception

        End Try

        FrmVorschau.Enabled = True
    End Sub

    ''' <summary>
    ''' After confirmation, marks every assignment row with an empty trimmed value as inactive, not
    ''' only the row shown on screen.
    ''' </summary>
    Private Sub Cmdinaktivsetzen_Click(sender As Object, e As EventArgs) Handles cmdinaktivsetzen.Click
        Meldung = "Wenn eine Feldzuweisung leer ist, dann wird beim Synchronisieren ein vorhandener Wert im büro+ mit einem leeren Wert überschrieben." + vbCrLf
        Meldung += "Es sei denn, die Feldzuweisung ist inaktiv geschaltet - dann bleibt das Feld im büro+ unangetastet." + vbCrLf
        Meldung += "Diese Funktion setzt alle Feldzuweisungen auf 'inaktiv', die eine leere Feldzuweisung haben." + vbCrLf
        Meldung += "normalerweise ist das eine sinnvolle Sache..." + vbCrLf
        Meldung += "sollen alle auf inaktiv gesetzt werden, die keine Feldzuweisung haben?"

        If MessageBox.Show(Meldung,
                           "alle ohne Feldzuweisung inaktiv setzen?",
                           MessageBoxButtons.YesNo,
                           MessageBoxIcon.Question,
                            MessageBoxDefaultButton.Button2) = DialogResult.No Then
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor

        ' Rows whose feldzuweisung is NULL do not match, since trim(NULL)='' is not true in SQL.
        Dim sql = "Update feldzuweisungen set inaktiv='True' where trim(feldzuweisungen.feldzuweisung)='';"
        FBExecuteSQLNonQuery(sql, FB_CON_LieferantTabelle, "")

        ' The database update does not reach the open editor, so its checkbox is set here to match
        ' before the grid is reloaded and recoloured.
        If txtFeldzuweisung.Text.Trim = "" Then
            chkInaktiv.Checked = True
        End If

        DGVFuellen()
        LightGrid_Unterschiede_einfaerben(DGVFelder, CInt(HashSpaltenindex.Item("FELDZUWEISUNG")), CInt(HashSpaltenindex.Item("VORGABE")), True)
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Double-clicking the grid restores a fixed layout of 15 columns. Each line describes one
    ''' column as key:value pairs separated by "@@@", and ID and USEDIDENTIFIERS get width 0.
    ''' </summary>
    Private Sub DGVFelder_DoubleClick(sender As Object, e As EventArgs) Handles DGVFelder.DoubleClick
        Dim Spalte = "Text:Feldname@@@Width:100@@@BandVerticalIndex:0@@@BandHorizontalIndex:0@@@Expanded:True@@@IsSorted:False@@@LastSortState:Descending@@@BandName:@@@Visible:True" + vbCrLf
        Spalte += "Text:Feldbeschreibung@@@Width:100@@@BandVerticalIndex:0@@@BandHorizontalIndex:1@@@Expanded:True@@@IsSorted:False@@@LastSortState:Descending@@@BandName:@@@Visible:True" + vbCrLf
        Spalte += "Text:Zieltabelle@@@Width:100@@@BandVerticalIndex:0@@@BandHorizontalIndex:2@@@Expanded:True@@@IsSorted:False@@@LastSortState:Descending@@@BandName:@@@Visible:True" + vbCrLf
        Spalte += "Text:Feldzuweisung@@@Width:100@@@BandVerticalIndex:0@@@BandHorizontalIndex:3@@@Expanded:True@@@IsSorted:False@@@LastSortState:Descending@@@BandName:@@@Visible:True" + vbCrLf
        Spalte += "Text:Vorgabe@@@Width:100@@@BandVerticalIndex:0@@@BandHorizontalIndex:4@@@Expanded:True@@@IsSorted:False@@@LastSortState:Descending@@@BandName:@@@Visible:True" + vbCrLf
        Spalte += "Text:Pflicht@@@Width:65@@@BandVerticalIndex:0@@@BandHorizontalIndex:5@@@Expanded:True@@@IsSorted:False@@@LastSortState:Descending@@@BandName:@@@Visible:True" + vbCrLf
        Spalte += "Text:inaktiv@@@Width:65@@@BandVerticalIndex:0@@@BandHorizontalIndex:6@@@Expanded:True@@@IsSorted:False@@@LastSortState:Descending@@@BandName:@@@Visible:True" + vbCrLf
        Spalte += "Text:gesperrt@@@Width:65@@@BandVerticalIndex:0@@@BandHorizontalIndex:7@@@Expanded:True@@@IsSorted:False@@@LastSortState:Descending@@@BandName:@@@Visible:True" + vbCrLf
        Spalte += "Text:Unterschied@@@Width:65@@@BandVerticalIndex:0@@@BandHorizontalIndex:8@@@Expanded:True@@@IsSorted:False@@@LastSortState:Descending@@@BandName:@@@Visible:True" + vbCrLf
        Spalte += "Text:nicht aktualisieren@@@Width:100@@@BandVerticalIndex:0@@@BandHorizontalIndex:9@@@Expanded:True@@@IsSorted:False@@@LastSortState:Descending@@@BandName:@@@Visible:True" + vbCrLf
        Spalte += "Text:Feldlänge@@@Width:70@@@BandVerticalIndex:0@@@BandHorizontalIndex:10@@@Expanded:True@@@IsSorted:False@@@LastSortState:Descending@@@BandName:@@@Visible:True" + vbCrLf
        Spalte += "Text:Feldtyp@@@Width:80@@@BandVerticalIndex:0@@@BandHorizontalIndex:11@@@Expanded:True@@@IsSorted:False@@@LastSortState:Descending@@@BandName:@@@Visible:True" + vbCrLf
        Spalte += "Text:ID@@@Width:0@@@BandVerticalIndex:0@@@BandHorizontalIndex:12@@@Expanded:True@@@IsSorted:False@@@LastSortState:Descending@@@BandName:@@@Visible:True" + vbCrLf
        Spalte += "Text:geändert@@@Width:100@@@BandVerticalIndex:0@@@BandHorizontalIndex:13@@@Expanded:True@@@IsSorted:False@@@LastSortState:Descending@@@BandName:@@@Visible:True" + vbCrLf
        Spalte += "Text:USEDIDENTIFIERS@@@Width:0@@@BandVerticalIndex:0@@@BandHorizontalIndex:14@@@Expanded:True@@@IsSorted:False@@@LastSortState:Descending@@@BandName:@@@Visible:True" + vbCrLf

        LightGrid_LoadColumnLayoutOrder(DGVFelder, Spalte)
    End Sub

    ''' <summary>
    ''' Toggles the file panel. Tag "MACHGROSS" sets height 34, Tag "MACHKLEIN" and image 1. Any
    ''' other Tag sets height 107, Tag "MACHGROSS" and image 0.
    ''' </summary>
    Private Sub CmdKleinGroß_Click(sender As Object, e As EventArgs) Handles cmdKleinGroß.Click
        If cmdKleinGroß.Tag.ToString = "MACHGROSS" Then
            PanelDatei.Height = 34
            cmdKleinGroß.Tag = "MACHKLEIN"
            cmdKleinGroß.Image = ImageListKleinGroß.Images.Item(1)
        Else
            PanelDatei.Height = 107
            cmdKleinGroß.Tag = "MACHGROSS"
            cmdKleinGroß.Image = ImageListKleinGroß.Images.Item(0)
        End If
    End Sub

    Private Sub lblVorgabe_DoubleClick(sender As Object, e As EventArgs) Handles lblVorgabe.DoubleClick
        ' Labels containing "<" are not copied.
        If lblVorgabe.Text.Contains("<") Then Exit Sub
        ' Mid is 1-based, so the first nine characters are dropped. A label reading "Vorgabe: 0"
        ' would put "0" into the assignment.
        txtFeldzuweisung.Text = Mid(lblVorgabe.Text, 10)
    End Sub
End Class
