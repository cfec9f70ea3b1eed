' Edits a table of price thresholds, where each LKalkulation row pairs a starting purchase price
' with a surcharge calculation number, and edits supplier settings kept in hidden text boxes. On
' load, the form fields are filled by Pure_Formularfelder_Laden from LIEFPARAMETER. The surcharge
' list is built from the BPMandant_Zkl records, and the grid is loaded and sorted by PREISAB.
' Clicking a grid row copies its values into the edit fields, which New, Save and Delete then act
' on by ID, reloading the grid afterwards. Radio buttons and the two price-basis combos write
' codes into hidden text boxes, and the form is handed to Pure_Formularfelder_Schreiben for
' LIEFPARAMETER when it closes.
Imports PureComponents.EntrySet

Public Class FrmEinstLiefZuschlagKalk
    ''' <summary>
    ''' Prepares a new row without saving it. The threshold becomes the current one plus 10, so 50
    ''' gives 60, and text that DoubleNOTDBNull turns into its fallback of 0 gives 10. The surcharge
    ''' is reset to the "0 - (Keine)" entry, and a fresh ID is taken from the LKalkulation
    ''' generator.
    ''' </summary>
    Private Sub CmdKalkNeu_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdKalkNeu.Click
        Dim laufzahl As Double
        laufzahl = DoubleNOTDBNull(txtKalkPreisab.Text, 0)
        laufzahl = laufzahl + 10
        txtKalkPreisab.Text = laufzahl
        ComboKalkZuschlagkalkulation.SelectedIndex = 0
        txtKalkID.Text = FBGetAutoInc("LKalkulation", "ID", "GEN_LKALKULATION_ID", FB_CON_LieferantTabelle)
    End Sub

    Private Sub CmdKalkSpeichern_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdKalkSpeichern.Click
        Dim strSQL As String = ""
        Dim BookMark As Integer = 0
        Dim ZuschlagKalkAnzeige As String = ""
        ' Firebird's UPDATE OR INSERT ... MATCHING (ID) updates the row with this ID if it exists
        ' and inserts it otherwise, so the same statement saves both new and edited rows.
        strSQL = "Update OR Insert into LKalkulation (ID,PREISAB,ZUSCHLAGKALKULATION) "
        strSQL += " values (@ID,@PREISAB,@ZUSCHLAGKALKULATION) matching (ID);"

        Dim FBCmdupdkalk As New FirebirdSql.Data.FirebirdClient.FbCommand(strSQL, FB_CON_LieferantTabelle)
        FBCmdupdkalk.Parameters.AddWithValue("@ID", txtKalkID.Text)
        ' Val only understands a dot as the decimal separator, so "12,50" becomes "12.50" and then
        ' 12.5; without the Replace it would read as 12.
        FBCmdupdkalk.Parameters.AddWithValue("@PREISAB", Val(Replace(txtKalkPreisab.Text, ",", ".")))
        ZuschlagKalkAnzeige = ComboKalkZuschlagkalkulation.Text
        ' Keeps only the number before the first space of the item text: for "3  -  Text", InStr
        ' gives 2, Left gives "3 " and Trim gives "3". When the text has no space, InStr returns 0
        ' and an empty string is stored.
        ZuschlagKalkAnzeige = Trim(Microsoft.VisualBasic.Left(ZuschlagKalkAnzeige, InStr(ZuschlagKalkAnzeige, " ")))
        FBCmdupdkalk.Parameters.AddWithValue("@ZUSCHLAGKALKULATION", ZuschlagKalkAnzeige)
        FBExecuteQueryWithParameter(FBCmdupdkalk)
        FBCmdupdkalk.Dispose()
        ' Remembers the selected row index so the selection can be put back on the same position
        ' after the grid is reloaded.
        If DGVLKalkulation.CurrentRow IsNot Nothing Then
            BookMark = DGVLKalkulation.CurrentRow.Index
        End If
        FBFillDataset("LKALKULATION", 50, "", "", "", FB_CON_LieferantTabelle, Nothing)
        DGVLKalkulation.DataSource = FBDataset.Tables("LKALKULATION")
        ' Column 1 is used because it is the price column read in DGVLKalkulationCellClick, while
        ' column 0 (ID) is hidden.
        DGVLKalkulation.CurrentCell = DGVLKalkulation.Item(1, BookMark)
    End Sub

    Private Sub CmdKalkLoeschen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdKalkLoeschen.Click
        ' The zero threshold cannot be deleted. The text is parsed as in Save and then converted
        ' to Integer, so "0,4" becomes 0.4, then 0, and is refused, as is empty text.
        If CType(Val(Replace(txtKalkPreisab.Text, ",", ".")), Integer) = 0 Then
            Meldung = "Die Zuschlaggruppe 'ab 0,- Euro' kann nicht gelöscht werden."
            System.Windows.Forms.MessageBox.Show(Meldung, "Hinweis", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information, System.Windows.Forms.MessageBoxDefaultButton.Button1, 0, False)
            Exit Sub
        End If
        Dim strsql As String
        strsql = "Delete from LKALKULATION where id=@ID"
        Dim fbcmddel2 As New FirebirdSql.Data.FirebirdClient.FbCommand(strsql, FB_CON_LieferantTabelle)
        fbcmddel2.Parameters.AddWithValue("@ID", txtKalkID.Text)
        ' Any exception from the delete is caught and ignored, so the grid is reloaded whether or
        ' not the row was removed.
        Try
            fbcmddel2.ExecuteNonQuery()
        Catch fbex As Exception
        End Try
        fbcmddel2.Dispose()
        FBFillDataset("LKALKULATION", 50, "", "", "", FB_CON_LieferantTabelle, Nothing)
        DGVLKalkulation.DataSource = FBDataset.Tables("LKALKULATION")
        ' Selecting the first row fails when the table is empty, and that exception is swallowed.
        Try
            DGVLKalkulation.CurrentCell = DGVLKalkulation.Item(1, 0)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DGVLKalkulation_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DGVLKalkulation.CellClick
        ' Header clicks report RowIndex -1 and are ignored.
        If e.RowIndex < 0 Then
            Exit Sub
        End If
        DGVLKalkulationCellClick(e.RowIndex, e.ColumnIndex)
    End Sub

    ''' <summary>
    ''' Fills the edit fields from a grid row, using cells 0, 1 and 2 as ID, threshold and surcharge
    ''' number. The combo entry is found by comparing the number before the first space of each item
    ''' with the row's surcharge value. If no item matches, the combo keeps its previous selection.
    ''' </summary>
    Private Sub DGVLKalkulationCellClick(ByVal rowindex As Integer, ByVal columnindex As Integer)
        Dim intlaufrow As Integer = 0
        txtKalkID.Text = DGVLKalkulation.Rows(rowindex).Cells(0).Value
        txtKalkPreisab.Text = DGVLKalkulation.Rows(rowindex).Cells(1).Value
        For intlaufrow = 0 To ComboKalkZuschlagkalkulation.Items.Count - 1
            Dim temp As String = CType(ComboKalkZuschlagkalkulation.Items(intlaufrow), String)
            ' For "12  -  Text", InStr gives 3, so Left returns "12 " and Val gives 12. For "0 -
            ' (Keine)", Val gives 0.
            If Val(Microsoft.VisualBasic.Left(temp, InStr(temp, " "))) = Val(DGVLKalkulation.Rows(rowindex).Cells(2).Value) Then
                ComboKalkZuschlagkalkulation.SelectedIndex = intlaufrow
                Exit For
            End If
        Next
    End Sub

    Private Sub FrmEinstLiefKalk_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        Pure_Formularfelder_Schreiben(Me, "LIEFPARAMETER", FB_CON_LieferantTabelle, Nothing)
    End Sub

    Private Sub FrmEinstLiefKalk_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Pure_Formularfelder_Laden(Me, "LIEFPARAMETER", FB_CON_LieferantTabelle, Nothing)
        ' Unless IsIde() is True, these text boxes are shrunk to nothing so they stay invisible
        ' but still carry the values loaded and written with the form fields.
        If IsIde() = False Then
            txtKalkID.Size = New Size(0, 0)
            txtArtikEKKalkSchl.Size = New Size(0, 0)
            TXTArtikEkRohSchl.Size = New Size(0, 0)
            txtLagerverhalten.Size = New Size(0, 0)
        End If
        ' Backs the grid's combo column with a number-to-label mapping, while the edit combo gets
        ' parallel "number - label" strings whose leading number is parsed back in Save and
        ' CellClick.
        Dim ComboboxTable = New DataTable()
        ComboboxTable.TableName = "ComboboxTable"
        ComboboxTable.Columns.Add("ZuschlagkalkulationCombo", GetType(Integer))
        ComboboxTable.Columns.Add("Bezeichnung", GetType(String))

        ComboKalkZuschlagkalkulation.Items.Clear()
        Dim row As DataRow
        row = ComboboxTable.NewRow
        row("ZuschlagkalkulationCombo") = 0
        row("Bezeichnung") = "(Keine)"
        ComboboxTable.Rows.Add(row)
        ComboKalkZuschlagkalkulation.Items.Add("0 - (Keine)")

        ' Both record sets are moved to their first record, and then each BPMandant_Zkl record
        ' adds one table row and one combo item until Eof.
        BPMandant.First()
        BPMandant_Zkl.First()
        While BPMandant_Zkl.Eof = False
            row = ComboboxTable.NewRow
            row("ZuschlagkalkulationCombo") = BPMandant_Zkl_Nr.Text
            row("Bezeichnung") = BPMandant_Zkl_Bez.Text
            ComboboxTable.Rows.Add(row)
            ComboKalkZuschlagkalkulation.Items.Add(BPMandant_Zkl_Nr.Text & "  -  " & BPMandant_Zkl_Bez.Text)
            BPMandant_Zkl.Next()
        End While
        ComboboxTable.AcceptChanges()
        FBFillDataset("LKALKULATION", 50, "", "", "", FB_CON_LieferantTabelle, Nothing)
        DGVLKalkulation.DataSource = FBDataset.Tables("LKALKULATION")
        ' Replaces the bound surcharge column with a combo column at the same display position,
        ' bound to the same field, so the grid shows the label instead of the number. DisplayStyle
        ' Nothing draws it as plain text without a drop-down button.
        Dim intZuschlagIndex As Integer = DGVLKalkulation.Columns("ZUSCHLAGKALKULATION").Index
        DGVLKalkulation.Columns.RemoveAt(intZuschlagIndex)
        Dim combocol As New DataGridViewComboBoxColumn()
        combocol.DataSource = ComboboxTable
        combocol.DisplayMember = "Bezeichnung"
        combocol.ValueMember = "ZuschlagkalkulationCombo"
        combocol.DataPropertyName = "Zuschlagkalkulation"
        combocol.DisplayIndex = intZuschlagIndex
        combocol.DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing
        combocol.HeaderText = "Zuschlagkalkulation"
        combocol.Name = "Zuschlagkalkulation"
        DGVLKalkulation.Columns.Add(combocol)

        DGVLKalkulation.Columns(intZuschlagIndex).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        DGVLKalkulation.Columns("PREISAB").HeaderText = "ab EK Preis..."
        DGVLKalkulation.Columns("ID").Visible = False
        DGVLKalkulation.Columns("PREISAB").SortMode = DataGridViewColumnSortMode.Automatic
        ' Rows are shown in ascending threshold order.
        DGVLKalkulation.Sort(DGVLKalkulation.Columns("PREISAB"), System.ComponentModel.ListSortDirection.Ascending)
        DGVLKalkulation.Columns("Zuschlagkalkulation").SortMode = DataGridViewColumnSortMode.NotSortable
        ' Loads the first row into the edit fields when the grid has any rows.
        If DGVLKalkulation.RowCount > 0 Then
            DGVLKalkulationCellClick(0, 0)
        End If
        ' A value other than the three codes below leaves the radio buttons as they are.
        Select Case txtLagerverhalten.Text
            Case "ANHEBEN"
                RadLagerverhaltenVKanheben.Checked = True
                RadLagerverhaltenVKbelassen.Checked = False
                RadLagerverhaltenVKNORMAL.Checked = False
            Case "NORMAL"
                RadLagerverhaltenVKanheben.Checked = False
                RadLagerverhaltenVKbelassen.Checked = False
                RadLagerverhaltenVKNORMAL.Checked = True
            Case "BELASSEN"
                RadLagerverhaltenVKanheben.Checked = False
                RadLagerverhaltenVKbelassen.Checked = True
                RadLagerverhaltenVKNORMAL.Checked = False
        End Select

        ' The item order matters. The stored codes 0, 1, 3, 4, 6, 9, 10 and 11 are not contiguous,
        ' so they map to indices 0–7; code "6", for example, selects index 4, "Vorgabe
        ' Kalkulations-Ek". ComboArtikEKKalkschl gets only the first five entries.
        ComboArtikEkRohSchl.Items.Clear()
        ComboArtikEkRohSchl.Items.Add("Mittlerer-Ek")
        ComboArtikEkRohSchl.Items.Add("Vorgabe Roherlös-Ek")
        ComboArtikEkRohSchl.Items.Add("Standard-Ek vom Standard-Lieferanten")
        ComboArtikEkRohSchl.Items.Add("Erster Ek vom Standard-Lieferanten")
        ComboArtikEkRohSchl.Items.Add("Vorgabe Kalkulations-Ek")

        ComboArtikEkRohSchl.Items.Add("Selbstkosten der Kalkulation")
        ComboArtikEkRohSchl.Items.Add("Barverkaufspreis der Kalkulation")
        ComboArtikEkRohSchl.Items.Add("Zielverkaufspreis der Kalkulation")
        ComboArtikEKKalkschl.Items.Clear()
        ComboArtikEKKalkschl.Items.Add("Mittlerer-Ek")
        ComboArtikEKKalkschl.Items.Add("Vorgabe Roherlös-Ek")
        ComboArtikEKKalkschl.Items.Add("Standard-Ek vom Standard-Lieferanten")
        ComboArtikEKKalkschl.Items.Add("Erster Ek vom Standard-Lieferanten")
        ComboArtikEKKalkschl.Items.Add("Vorgabe Kalkulations-Ek")


        ' Setting SelectedIndex raises SelectedIndexChanged, which writes the same code back into
        ' the text box. A code not listed leaves the combo unselected.
        Select Case TXTArtikEkRohSchl.Text
            Case "0"
                ComboArtikEkRohSchl.SelectedIndex = 0
            Case "1"
                ComboArtikEkRohSchl.SelectedIndex = 1
            Case "3"
                ComboArtikEkRohSchl.SelectedIndex = 2
            Case "4"
                ComboArtikEkRohSchl.SelectedIndex = 3
            Case "6"
                ComboArtikEkRohSchl.SelectedIndex = 4

            Case "9"
                ComboArtikEkRohSchl.SelectedIndex = 5
            Case "10"
                ComboArtikEkRohSchl.SelectedIndex = 6
            Case "11"
                ComboArtikEkRohSchl.SelectedIndex = 7
        End Select
        Select Case txtArtikEKKalkSchl.Text
            Case "0"
                ComboArtikEKKalkschl.SelectedIndex = 0
            Case "1"
                ComboArtikEKKalkschl.SelectedIndex = 1
            Case "3"
                ComboArtikEKKalkschl.SelectedIndex = 2
            Case "4"
                ComboArtikEKKalkschl.SelectedIndex = 3
            Case "6"
                ComboArtikEKKalkschl.SelectedIndex = 4
        End Select
    End Sub

    ''' <summary>
    ''' Each radio handler stores its code in txtLagerverhalten, in the strings Load reads back, and
    ''' sets all three Checked states explicitly.
    ''' </summary>
    Private Sub RadLagerverhaltenVKanheben_Click(sender As Object, e As EventArgs) Handles RadLagerverhaltenVKanheben.Click
        txtLagerverhalten.Text = "ANHEBEN"
        RadLagerverhaltenVKbelassen.Checked = False
        RadLagerverhaltenVKNORMAL.Checked = False
        RadLagerverhaltenVKanheben.Checked = True
    End Sub

    Private Sub RadLagerverhaltenVKbelassen_Click(sender As Object, e As EventArgs) Handles RadLagerverhaltenVKbelassen.Click
        txtLagerverhalten.Text = "BELASSEN"
        RadLagerverhaltenVKbelassen.Checked = True
        RadLagerverhaltenVKNORMAL.Checked = False
        RadLagerverhaltenVKanheben.Checked = False
    End Sub

    Private Sub RadLagerverhaltenVKNORMAL_Click(sender As Object, e As EventArgs) Handles RadLagerverhaltenVKNORMAL.Click
        txtLagerverhalten.Text = "NORMAL"
        RadLagerverhaltenVKbelassen.Checked = False
        RadLagerverhaltenVKNORMAL.Checked = True
        RadLagerverhaltenVKanheben.Checked = False
    End Sub

    ''' <summary>
    ''' Cancels grid data errors, such as a surcharge number that is not in ComboboxTable, so no
    ''' default error dialog appears.
    ''' </summary>
    Private Sub DGVLKalkulation_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVLKalkulation.DataError
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' Reverses the code-to-index mapping in Load by matching the exact item text, so renaming an
    ''' item there requires the same change here.
    ''' </summary>
    Private Sub ComboArtikEkRohSchl_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboArtikEkRohSchl.SelectedIndexChanged
        Select Case ComboArtikEkRohSchl.Text
            Case "Mittlerer-Ek"
                TXTArtikEkRohSchl.Text = "0"
            Case "Vorgabe Roherlös-Ek"
                TXTArtikEkRohSchl.Text = "1"
            Case "Standard-Ek vom Standard-Lieferanten"
                TXTArtikEkRohSchl.Text = "3"
            Case "Erster Ek vom Standard-Lieferanten"
                TXTArtikEkRohSchl.Text = "4"
            Case "Vorgabe Kalkulations-Ek"
                TXTArtikEkRohSchl.Text = "6"
            Case "Selbstkosten der Kalkulation"
                TXTArtikEkRohSchl.Text = "9"
            Case "Barverkaufspreis der Kalkulation"
                TXTArtikEkRohSchl.Text = "10"
            Case "Zielverkaufspreis der Kalkulation"
                TXTArtikEkRohSchl.Text = "11"
        End Select
    End Sub

    ''' <summary>
    ''' The texts are compared upper-cased, so differences in letter case do not stop a match.
    ''' </summary>
    Private Sub ComboArtikEKKalkschl_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboArtikEKKalkschl.SelectedIndexChanged
        Select Case ComboArtikEKKalkschl.Text.ToUpper
            Case "Mittlerer-Ek".ToUpper
                txtArtikEKKalkSchl.Text = "0"
            Case "Vorgabe Roherlös-Ek".ToUpper
                txtArtikEKKalkSchl.Text = "1"
            Case "Standard-Ek vom Standard-Lieferanten".ToUpper
                txtArtikEKKalkSchl.Text = "3"
            Case "Erster Ek vom Standard-Lieferanten".ToUpper
                txtArtikEKKalkSchl.Text = "4"
            Case "Vorgabe Kalkulations-Ek".ToUpper
                txtArtikEKKalkSchl.Text = "6"
        End Select
    End Sub

End Class
