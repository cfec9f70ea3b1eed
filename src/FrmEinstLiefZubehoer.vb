''' <summary>
''' Dialog page that configures how an accessories file is imported for the current supplier, and
''' shows a live result for each field-mapping expression. Field values are loaded from and saved
''' back to the LIEFPARAMETER settings and the supplier table on load, on close and before a preview
''' is opened. The preview form supplies a current data row, and LL evaluates the marked text box's
''' expression against it. MarkierteTextbox is the shared state that ties focus, drag-and-drop, the
''' help text, the preview label and the expression editor button together. Only the mapping text
''' boxes carry the dynamically attached handlers.
''' </summary>
Public Class FrmEinstLiefZubehoer
    ''' <summary>
    ''' Text box that is currently highlighted; the preview, the help text and the expression editor
    ''' all work on it. TextboxGotFocus resets its colour before replacing it, so it must never be
    ''' Nothing once focus events can fire.
    ''' </summary>
    Dim MarkierteTextbox As TextBox

    Private Sub FrmEinstLiefZubehoer_FormClosing(sender As Object, e As FormClosingEventArgs) _
        Handles Me.FormClosing
        'Alle Formfelder in INI-Datei schreiben
        Pure_Formularfelder_Schreiben(Me, "LIEFPARAMETER", FB_CON_LieferantTabelle, Nothing)
        If FrmVorschau.Visible Then FrmVorschau.Close()
    End Sub

    ''' <summary>
    ''' Fields are loaded first so that chkImportZubehoer has its saved state before the
    ''' enable/disable pass reads it.
    ''' </summary>
    Private Sub FrmEinstLiefZubehoer_Load(sender As Object, e As EventArgs) Handles Me.Load
        'Alle Formularfelder mit Daten aus der INI-Datei oder Lieferantentabelle laden
        Pure_Formularfelder_Laden(Me, "LIEFPARAMETER", FB_CON_LieferantTabelle, Nothing)
        'Alle Steuerelemente dieser Seite anpassen
        ZubehoerTabDarstellen(chkImportZubehoer.Checked)
        'Je nachdem ob ein Kürzel vorhanden ist oder nicht, das Kürzel zu den Feldern voransetzen oder nicht
        If Not KeinKuerzelgewuenscht(AktuellerLieferantKuerzel) Then
            lblZubehoerkuerzel.Text = AktuellerLieferantKuerzel & " - "
            lblZubehoerkuerzel2.Text = AktuellerLieferantKuerzel & " - "
        Else
            lblZubehoerkuerzel.Text = ""
            lblZubehoerkuerzel2.Text = ""
        End If

        'Markierte Textbox setzen, damit sie beim Einfügen immer ein Ziel hat
        MarkierteTextbox = txtLokaldateiZubehoerHartnr

        For Each ctl In AllControls(Me) ' auf dieser Tabseite gibt es keine Kontrollkästchen
            ' Both txtLokaldateiZubehoerHartnr and txtLokaldateiZubehoerArtNr match here, since
            ' "HARTNR" also ends with "ARTNR". The file path box txtLokaldateiZubehoer does not
            ' match and gets no handlers. Every matching control must be a TextBox, because each
            ' handler casts its sender to TextBox.
            If ctl.Name.ToUpper.StartsWith("TXTLOKALDATEIZUBEHOER") And ctl.Name.ToUpper.EndsWith("ARTNR") Then
                AddHandler ctl.DragDrop, AddressOf ZubDRAGDROP
                AddHandler ctl.DragOver, AddressOf ZubDRAGOVER
                AddHandler ctl.TextChanged, AddressOf ZubTextchanged
                AddHandler ctl.GotFocus, AddressOf TextboxGotFocus
            End If
            ' Names with this prefix cannot also match the test above, so no control receives the
            ' same handler twice.
            If ctl.Name.ToUpper.StartsWith("TXTZUBEHOER") Then
                AddHandler ctl.DragDrop, AddressOf ZubDRAGDROP
                AddHandler ctl.DragOver, AddressOf ZubDRAGOVER
                AddHandler ctl.TextChanged, AddressOf ZubTextchanged
                AddHandler ctl.GotFocus, AddressOf TextboxGotFocus
            End If
        Next ctl

        'Das kleine Feld für das Dropdownfeld mit vorhanden Dateien im gleichen Ordnern bestückten
        CSVDateicombo_setzen(Me)
        'Die Funktionstaste-Hilfsseite deaktivieren
        cmdFX_LL.Enabled = False

        'Cursor starten
        txtLokaldateiZubehoerHartnr.Select()

    End Sub

    Private Sub CmdLokaldateiZubehoer_Click(sender As Object, e As EventArgs) Handles cmdLokaldateiZubehoer.Click
        Dim FrmDIALOG1 As New OpenFileDialog
        Dim strDefExt As String

        Cursor.Current = Cursors.WaitCursor

        'Standardmäßig einen Dialog öffnen, der die richtigen Dateien anzeigt
        ' je nach dem, ob schon eine Datei ausgewählt wurde oder nicht
        strDefExt = ""
        ' GetExtension includes the dot, so the cases below compare against ".DBF" and similar.
        ' Empty text yields "", and the catch value "CSV" has no dot. Both fall through to Case
        ' Else, so the CSV filter is used.
        Try
            strDefExt = IO.Path.GetExtension(txtLokaldateiZubehoer.Text).ToUpper
        Catch ex As Exception
            strDefExt = "CSV"
        End Try

        ' The current file's type is listed first in each filter, which makes it the preselected
        ' entry. For example, "C:\daten\liste.xlsx" gives ".XLSX", so XLSX is offered first and
        ' XLS second.
        Select Case strDefExt
            Case ".DBF"
                FrmDIALOG1.Filter =
                    "DBF Dateien (.dbf)|*.dbf|CSV Dateien (.csv)|*.csv|" &
                    "TXT Dateien (.txt)|*.txt|XLS Dateien (.xls)|*.xls|" & "XLSX Dateien (.xlsx)|*.xlsx|" &
                    "MDB Dateien (.mdb)|*.mdb|" & "Alle Dateien (*.*)|*.*"
                FrmDIALOG1.DefaultExt = ".dbf"
            Case ".CSV"
                FrmDIALOG1.Filter =
                    "CSV Dateien (.csv)|*.csv|" & "DBF Dateien (.dbf)|*.dbf|" & "TXT Dateien (.txt)|*.txt|" &
                    "XLS Dateien (.xls)|*.xls|" & "XLSX Dateien (.xlsx)|*.xlsx|" & "MDB Dateien (.mdb)|*.mdb|" &
                    "Alle Dateien (*.*)|*.*"
                FrmDIALOG1.DefaultExt = ".csv"
            Case ".TXT"
                FrmDIALOG1.Filter =
                    "TXT Dateien (.txt)|*.txt|" & "DBF Dateien (.dbf)|*.dbf|" & "CSV Dateien (.csv)|*.csv|" &
                    "XLS Dateien (.xls)|*.xls|" & "XLSX Dateien (.xlsx)|*.xlsx|" & "MDB Dateien (.mdb)|*.mdb|" &
                    "Alle Dateien (*.*)|*.*"
                FrmDIALOG1.DefaultExt = ".txt"
            Case ".XLS"
                FrmDIALOG1.Filter =
                    "XLS Dateien (.xls)|*.xls|" & "XLSX Dateien (.xlsx)|*.xlsx|" & "DBF Dateien (.dbf)|*.dbf|" &
                    "CSV Dateien (.csv)|*.csv|" & "TXT Dateien (.txt)|*.txt|" & "MDB Dateien (.mdb)|*.mdb|" &
                    "Alle Dateien (*.*)|*.*"
                FrmDIALOG1.DefaultExt = ".xls"
            Case ".XLSX"
                FrmDIALOG1.Filter =
                    "XLSX Dateien (.xlsx)|*.xlsx|" & "XLS Dateien (.xls)|*.xls|" & "DBF Dateien (.dbf)|*.dbf|" &
                    "CSV Dateien (.csv)|*.csv|" & "TXT Dateien (.txt)|*.txt|" & "MDB Dateien (.mdb)|*.mdb|" &
                    "Alle Dateien (*.*)|*.*"
                FrmDIALOG1.DefaultExt = ".xlsx"
            Case ".MDB"
                FrmDIALOG1.Filter =
                    "MDB Dateien (.mdb)|*.mdb|" & "XLS Dateien (.xls)|*.xls|" & "XLSX Dateien (.xlsx)|*.xlsx|" &
                    "DBF Dateien (.dbf)|*.dbf|" & "CSV Dateien (.csv)|*.csv|" & "TXT Dateien (.txt)|*.txt|" &
                    "Alle Dateien (*.*)|*.*"
                FrmDIALOG1.DefaultExt = ".mdb"
            Case Else
                FrmDIALOG1.Filter =
                    "CSV Dateien (.csv)|*.csv|" & "DBF Dateien (.dbf)|*.dbf|" & "TXT Dateien (.txt)|*.txt|" &
                    "XLS Dateien (.xls)|*.xls|" & "XLSX Dateien (.xlsx)|*.xlsx|" & "MDB Dateien (.mdb)|*.mdb|" &
                    "Alle Dateien (*.*)|*.*"
                FrmDIALOG1.DefaultExt = ".csv"
        End Select

        If IO.File.Exists(txtLokaldateiZubehoer.Text) Then
            FrmDIALOG1.InitialDirectory = IO.Path.GetDirectoryName(txtLokaldateiZubehoer.Text)
        Else
            'Dialogfeld auf übergeordneten Ordner stellen 
            Try 'Fehler beim InStrRev umgehen
                ' For a path that does not exist, the dialog opens in its folder part, including
                ' the trailing backslash. "D:\import\neu.csv" becomes "D:\import\". Text without
                ' any backslash gives InStrRev 0, and therefore an empty directory.
                FrmDIALOG1.InitialDirectory =
                    Microsoft.VisualBasic.Left(txtLokaldateiZubehoer.Text, InStrRev(txtLokaldateiZubehoer.Text, "\"))
            Catch
                FrmDIALOG1.InitialDirectory = "C:\"
            End Try
        End If


        FrmDIALOG1.Multiselect = False

        Cursor.Current = Cursors.Default

        If FrmDIALOG1.ShowDialog() = DialogResult.OK Then
            txtLokaldateiZubehoer.Text = FrmDIALOG1.FileName

            Try
                strDefExt = IO.Path.GetExtension(txtLokaldateiZubehoer.Text).ToUpper
                ' The dot is stripped so that the values match the combo entries. ".XLS" becomes
                ' "XLS" and is then stored as "xls". Any unlisted extension, for example ".dat",
                ' falls back to "csv".
                If Microsoft.VisualBasic.Left(strDefExt, 1) = "." Then strDefExt = Mid(strDefExt, 2)
                Select Case strDefExt.ToLower
                    Case "mdb", "csv", "dbf", "txt", "xls", "xlsx"
                        ComboLokaldateiZubehoerTyp.Text = strDefExt.ToLower
                    Case Else
                        ComboLokaldateiZubehoerTyp.Text = "csv"
                End Select
            Catch
            End Try

            'Dateitypfelder Aktivieren und Texte setzen 
            Dateitypfelder_aktivieren(Me)
        End If

    End Sub

    Private Sub ComboLokaldateiZubehoerTyp_SelectedIndexChanged(sender As Object,
                                                                e As EventArgs) _
        Handles ComboLokaldateiZubehoerTyp.SelectedIndexChanged
        'Dateitypfelder Aktivieren und Texte setzen 
        Dateitypfelder_aktivieren(Me)
    End Sub

    Private Sub ChkImportZubehoer_CheckedChanged(sender As Object, e As EventArgs) _
        Handles chkImportZubehoer.CheckedChanged
        ' When the import is switched off, an open preview is closed, so that no stale table stays
        ' attached to the disabled fields.
        If Not chkImportZubehoer.Checked And FrmVorschau.Visible _
            Then FrmVorschau.Close()
        ZubehoerTabDarstellen(chkImportZubehoer.Checked)
    End Sub

    ''' <summary>
    ''' Controls are switched by name prefix (TXT, COMBO, CMD, CHK, TC), so labels are never
    ''' affected. The import checkbox itself is excluded so that it can always be re-checked.
    ''' </summary>
    Sub ZubehoerTabDarstellen(Darstellen As Boolean)
        'Alle Textboxen anan oder ausschalten
        Dim Sname As String
        For Each ctl As Control In AllControls(Me)
            Sname = ctl.Name.ToUpper
            If (Sname.StartsWith("TXT") _
               Or Sname.StartsWith("COMBO") _
               Or Sname.StartsWith("CMD") _
               Or Sname.StartsWith("CHK") _
               Or Sname.StartsWith("TC")) _
               AndAlso Sname <> "CHKIMPORTZUBEHOER" _
                Then
                ctl.Enabled = Darstellen
            End If
        Next ctl
        'Abhängige Felder aufdatieren
        If chkImportZubehoer.Checked Then Dateitypfelder_aktivieren(Me)
    End Sub

    ''' <summary>
    ''' LightGreen marks the box chosen in TextboxGotFocus. Only edits in that box re-evaluate the
    ''' preview, and edits in other boxes are ignored.
    ''' </summary>
    Private Sub ZubTextchanged(sender As Object, e As EventArgs)
        'Wenn eine Textbox gewählt ist, dann Kontextvariable anpassen
        If CType(sender, TextBox).BackColor = Color.LightGreen _
            Then TXTLTabellenfeld_Textchange()
    End Sub

    ''' <summary>
    ''' While text is dragged over the box, the caret follows the mouse position, so the drop lands
    ''' where it is shown. Focus() raises GotFocus, which marks this box and refreshes the help and
    ''' the preview.
    ''' </summary>
    Private Sub ZubDRAGOVER(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs)
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = e.AllowedEffect
            CType(sender, TextBox).Select(TextBoxCursorPos(CType(sender, TextBox), e.X, e.Y), 0)
            CType(sender, TextBox).SelectionLength = 0
            CType(sender, TextBox).Focus()
        End If
    End Sub

    Private Sub TextboxGotFocus(sender As Object, e As EventArgs)
        'Wenn eine Textbox einen Fokus bekommt, dann soll die Box grün markiert werden
        MarkierteTextbox.BackColor = Color.White
        CType(sender, TextBox).BackColor = Color.LightGreen
        MarkierteTextbox = CType(sender, TextBox)
        Dim strHelp As String
        ' The names are matched exactly as written. A mapping box not listed here clears the help
        ' label.
        Select Case (MarkierteTextbox.Name)
            Case "txtLokaldateiZubehoerHartnr"
                strHelp =
                    "Geben Sie hier das Feld an, aus dem die Artikelnummer des Artikels hervorgeht, zu dem dieses Zubehör zugewiesen werden soll. Die Vorschau muss eine Artikelnummer zeigen."

            Case "txtLokaldateiZubehoerArtNr"
                strHelp =
                    "Geben Sie hier das Feld an, in dem die Artikelnummer dieses Zubehörartikels steht. Die Vorschau muss eine Artikelnummer zeigen."

            Case "TxtZubehoerFaktEkKz"
                strHelp =
                    "Geben Sie hier an, ob der Haken 'Zusatz ist für Einkauf' gesetzt sein soll. Das Ergebnis muss true oder false ergeben." &
                    vbCrLf & "Lassen Sie die Feldzuweisung leer, dann bleibt der Wert, den Sie manuell im büro+ hinterlegen unangetastet."

            Case "TxtZubehoerFaktVkKz"
                strHelp =
                    "Geben Sie hier an, ob der Haken 'Zusatz ist für Verkauf' gesetzt sein soll. Das Ergebnis muss true oder false ergeben." &
                    vbCrLf & "Lassen Sie die Feldzuweisung leer, dann bleibt der Wert, den Sie manuell im büro+ hinterlegen unangetastet."

            Case "TxtZubehoerVgbEinfKz"
                strHelp =
                    "Geben Sie hier an, ob der Haken 'immer einfügen' gesetzt sein soll. Das Ergebnis muss true oder false ergeben." &
                    vbCrLf & "Lassen Sie die Feldzuweisung leer, dann bleibt der Wert, den Sie manuell im büro+ hinterlegen unangetastet."

            Case "TxtZubehoerFaktAbfKz"
                strHelp =
                    "Geben Sie hier an, ob der Haken 'Bei der Erfassung im Vorgang abfragen' gesetzt sein soll. Das Ergebnis muss true oder false ergeben." &
                    vbCrLf & "Lassen Sie die Feldzuweisung leer, dann bleibt der Wert, den Sie manuell im büro+ hinterlegen unangetastet."

            Case "TxtZubehoerGrpBez"
                strHelp =
                    "Geben Sie hier an, welche Gruppenbezeichnung diese Zuweisung erhalten soll. Die Bezeichnung darf auch nichts ergeben." &
                    vbCrLf & "Lassen Sie die Feldzuweisung leer, dann bleibt der Wert, den Sie manuell im büro+ hinterlegen unangetastet."

            Case Else
                strHelp = ""
        End Select
        LblAnleitung.Text = strHelp

        'Kontextvariablen aktualisieren
        TXTLTabellenfeld_Textchange()
    End Sub

    Private Sub ZubDRAGDROP(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs)
        If e.Data.GetDataPresent(DataFormats.Text) Then
            ' The data is read as StringFormat after it has been checked as DataFormats.Text.
            Dim myString As String = e.Data.GetData(DataFormats.StringFormat)
            'Wenn ein Feld schon belegt ist, dann immer ein + als Trennzeichen dazwischenstellen
            Feldname_einfuegen(CType(sender, TextBox), myString)
        End If
    End Sub

    ''' <summary>
    ''' Evaluates the marked box's expression against the preview's current row and shows the result
    ''' in lblVorschau. If no preview is open, a notice is shown and the editor button is disabled.
    ''' If the preview has no current row, the label and the button keep their previous state.
    ''' </summary>
    Sub TXTLTabellenfeld_Textchange()

        lblVorschau.Visible = True
        lblVorschauLabel.Visible = True

        If Not FormIsVisible("frmVorschau") Then
            lblVorschau.Text = "<KEINE PREISTABELLE GEÖFFNET!>"
            cmdFX_LL.Enabled = False
            Exit Sub
        End If

        ' LL_CurrentDataRow is shared state, and LL_Define_Vars below reads it to supply the row's
        ' values to LL.
        LL_CurrentDataRow = FrmVorschau.GetCurrentVorschauDataRow()

        If Not IsNothing(LL_CurrentDataRow) Then
            cmdFX_LL.Enabled = True
            Dim strNewCtlText As String = MarkierteTextbox.Text
            ' With empty text, the label is only cleared and its background colour stays as it
            ' was.
            If strNewCtlText = "" Then
                lblVorschau.Text = ""
                Exit Sub
            End If

            LL_Define_Vars()
            Try
                ' On success the label turns green. Any evaluation error is shown as text on a
                ' pink background instead of being raised.
                lblVorschau.Text = LL.EvaluateExpression(strNewCtlText, False)
                lblVorschau.BackColor = Color.LightGreen
            Catch ex As Exception
                lblVorschau.Text = "FEHLER:" & ex.Message
                lblVorschau.BackColor = Color.LightPink
                Exit Sub
            End Try
            lblVorschau.Visible = True
            lblVorschauLabel.Visible = True
        End If

    End Sub

    Private Sub CmdZubehoerVorschau_Click(sender As Object, e As EventArgs) Handles cmdZubehoerVorschau.Click
        ' The settings are written first, before GetQuelldateiCSVIWerte supplies the source file
        ' for Sylvan_Dateieinlesen. A new preview is shown only if that reading succeeds; on
        ' failure the old preview is already closed.
        If FrmVorschau.Visible Then FrmVorschau.Close()
        'Alle Formfelder in INI-Datei schreiben
        Pure_Formularfelder_Schreiben(Me, "LIEFPARAMETER", FB_CON_LieferantTabelle, Nothing)
        If Sylvan_Dateieinlesen(GetQuelldateiCSVIWerte("Zubehoer", "LIEFERANT")) Then
            FrmVorschau.Show()
            lblVorschau.Visible = True
            lblVorschauLabel.Visible = True
            cmdFX_LL.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Opens LL's line editor for the marked box's expression and writes the result back. The same
    ''' guard as in TXTLTabellenfeld_Textchange applies when no preview is open.
    ''' </summary>
    Private Sub CmdFX_LL_Click(sender As Object, e As EventArgs) Handles cmdFX_LL.Click
        Dim LLValue As String
        Dim FeldName As String
        Dim FeldTyp As combit.ListLabel19.LlFieldType

        If Not FormIsVisible("frmVorschau") Then
            lblVorschau.Text = "<KEINE PREISTABELLE GEÖFFNET!>"
            lblVorschau.BackColor = Color.LightPink
            lblVorschau.Visible = True
            cmdFX_LL.Enabled = False
            Exit Sub
        End If

        ' Two LL options are set to 0 before the editor dialog is opened.
        LL.Core.LlSetOption(CType(8, combit.ListLabel19.LlOption), 0)
        LL.Core.LlSetOption(CType(9, combit.ListLabel19.LlOption), 0)

        LLValue = MarkierteTextbox.Text

        'Feldname und Feldtyp, abhängig von der Kontrollbox bestimmen
        FeldName = MarkierteTextbox.Name
        ' Maps the control name to the caption and field type passed to the editor. An unknown box
        ' keeps its control name as the caption, and FeldTyp keeps its default value.
        Select Case FeldName.ToUpper
            Case "TXTLOKALDATEIZUBEHOERARTNR"
                FeldName = "Zubehör Artikelnummer"
                FeldTyp = CType(268435456, combit.ListLabel19.LlFieldType)
            Case "TXTLOKALDATEIZUBEHOERHARTNR"
                FeldName = "Hauptartikelnummer für Zubehör"
                FeldTyp = CType(268435456, combit.ListLabel19.LlFieldType)
            Case "TXTZUBEHOERFAKTEKKZ"
                FeldName = "Zusatz ist für Einkauf (bei Vorgangserfassung) (muss true oder false ergeben)"
                FeldTyp = CType(33554432, combit.ListLabel19.LlFieldType)
            Case "TXTZUBEHOERFAKTVKKZ"
                FeldName = "Zusatz ist für Verkauf (bei Vorgangserfassung) (muss true oder false ergeben)"
                FeldTyp = CType(33554432, combit.ListLabel19.LlFieldType)
            Case "TXTZUBEHOERVGBEINFKZ"
                FeldName = "immer einfügen (Vorgabe) (muss true oder false ergeben)"
                FeldTyp = CType(33554432, combit.ListLabel19.LlFieldType)
            Case "TXTZUBEHOERFAKTABFKZ"
                FeldName = "Bei der Erfassung im Vorgang abfragen (muss true oder false ergeben)"
                FeldTyp = CType(33554432, combit.ListLabel19.LlFieldType)
            Case "TXTZUBEHOERGRPBEZ"
                FeldName = "Gruppenbezeichnung (muss eine Bezeichnung ergeben - kann auch leer sein)"
                FeldTyp = CType(268435456, combit.ListLabel19.LlFieldType)
            Case Else
                FeldName = FeldName

        End Select

        Dim bRet As Boolean = False

        Try
            ' LLValue receives the edited expression, and it is written back to the box. That
            ' raises TextChanged, and because the box is green, the preview is evaluated again. If
            ' the editor throws, the exception is swallowed and the text is left unchanged.
            LL.Core.LlDlgEditLine(Me.Handle, LLValue, FeldTyp, FeldName, bRet)
            MarkierteTextbox.Text = LLValue
        Catch ex As Exception
        End Try

    End Sub
End Class
