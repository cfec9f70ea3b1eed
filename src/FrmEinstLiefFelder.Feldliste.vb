' Lists the import field assignments for the ARTIKEL and ARTIKELLIEFERANTEN target tables in a
' grid, and lets the user edit one row's assignment expression and flags at a time. When the form
' is shown, DGVFuellen loads the FELDZUWEISUNGEN table into the shared FBDataset and builds the
' grid columns. It records each column's position in HashSpaltenindex, which every other method
' uses to read cells by field name. Selecting a row goes through DgvFelder_CellClick to
' DGVTabellenfelderClick, which first writes the previously shown row back with
' FeldzuweisungSpeichern and then copies the new row into the labels, check boxes and text box.
' The lblID label carries the ID of the row being edited between these steps, and the expression
' can be typed, dropped in, or built in the List & Label editor opened by CmdFX_LL_Click.
Imports System.ComponentModel
Imports FirebirdSql.Data.FirebirdClient
Imports PureComponents.EntrySet.Lists
Partial Public Class FrmEinstLiefFelder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Order matters here: the saved layout text is read first, the grid is filled and its columns
    ''' built, the layout is applied, and only then is the top row copied into the edit controls.
    ''' </summary>
    Private Sub FrmEinstLiefFelder_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Dim gespeichertes_Layout As String

        Cursor.Current = Cursors.WaitCursor
        gespeichertes_Layout = FBGetProgrammParameter("LAYOUT_ARTIKEL", FBProgramParameterType.STRING, "APPPARAMETER", Nothing)

        GetAlleFormularControls(Me)

        ' Outside the IDE the detail labels are shrunk to zero size rather than hidden, so they
        ' take no space but still carry the selected row's values; lblID in particular is read
        ' when saving.
        If IsIde() = False Then
            lblID.Size = New Size(0, 0)
            lblFeldbeschreibung.Size = New Size(0, 0)
            lblFeldname.Size = New Size(0, 0)
            lblFeldtyp.Size = New Size(0, 0)
            lblFeldlaenge.Size = New Size(0, 0)
            lblZieltabelle.Size = New Size(0, 0)
            Refresh()
        End If

        DGVFuellen()

        ' The saved layout is applied only when the parameter text is neither empty nor the marker
        ' string FEHLERFEHLERFEHLER.
        If (gespeichertes_Layout <> "FEHLERFEHLERFEHLER") And (gespeichertes_Layout <> "") Then LightGrid_LoadColumnLayoutOrder(DGVFelder, gespeichertes_Layout)
        DGVFelder.Refresh()
        ' The first row in display order (DrawedRows(0)) is used rather than Rows(0), because
        ' sorting or a loaded layout can change which row appears on top.
        If DGVFelder.Rows.Count > 0 Then
            ' Any failure while copying the top row is swallowed, so the form still opens, with
            ' the edit controls only partly filled.
            Try
                DGVFelder.Rows(DGVFelder.DrawedRows(0).Index).Selected = True
                lblID.Text = StringNOTDBNull(DGVFelder.Rows(DGVFelder.DrawedRows(0).Index).Cells(HashSpaltenindex.Item("ID")).Text, "")
                lblFeldname.Text = StringNOTDBNull(DGVFelder.Rows(DGVFelder.DrawedRows(0).Index).Cells(HashSpaltenindex.Item("FELDNAME")).Text, "")
                lblFeldtyp.Text = StringNOTDBNull(DGVFelder.Rows(DGVFelder.DrawedRows(0).Index).Cells(HashSpaltenindex.Item("FELDTYP")).Text, "")
                lblFeldlaenge.Text = StringNOTDBNull(DGVFelder.Rows(DGVFelder.DrawedRows(0).Index).Cells(HashSpaltenindex.Item("FELDLAENGE")).Text, "")
                lblFeldbeschreibung.Text = StringNOTDBNull(DGVFelder.Rows(DGVFelder.DrawedRows(0).Index).Cells(HashSpaltenindex.Item("FELDBESCHREIBUNG")).Text, "")
                ' lblVorgabe is only set when the row has a non-blank default; otherwise it keeps
                ' its current text.
                If StringNOTDBNull(DGVFelder.Rows(DGVFelder.DrawedRows(0).Index).Cells(HashSpaltenindex.Item("VORGABE")).Text, "").Trim <> "" Then lblVorgabe.Text = "Vorgabe: " & StringNOTDBNull(DGVFelder.Rows(DGVFelder.DrawedRows(0).Index).Cells(HashSpaltenindex.Item("VORGABE")).Text, "")
                chkFeldNoUpdate.Checked = BooleanNotDBnull(DGVFelder.Rows(DGVFelder.DrawedRows(0).Index).Cells(HashSpaltenindex.Item("FELDNOUPDATE")).Text, False)
                chkInaktiv.Checked = BooleanNotDBnull(DGVFelder.Rows(DGVFelder.DrawedRows(0).Index).Cells(HashSpaltenindex.Item("INAKTIV")).Text, False)
                chkUnterschied.Checked = BooleanNotDBnull(DGVFelder.Rows(DGVFelder.DrawedRows(0).Index).Cells(HashSpaltenindex.Item("UNTERSCHIED")).Text, False)

                'der benötigt anscheinend den Rowindex und nicht den DrawedRowindex, zumindest bei definierten Sortierungen...
                txtFeldzuweisung.AllowDrop = True
                ' Stored assignments use Chr(164) where the text box shows a line break, so each
                ' such character becomes CRLF; a stored value with two of them shows as three
                ' lines.
                txtFeldzuweisung.Text = Replacestr(StringNOTDBNull(DGVFelder.Rows(DGVFelder.DrawedRows(0).Index).Cells(HashSpaltenindex.Item("FELDZUWEISUNG")).Text, ""), Chr(164), vbCrLf)
                ' Calls Feldzuweisung_Textchange explicitly after loading the text, just as
                ' DGVTabellenfelderClick does after filling the controls.
                Feldzuweisung_Textchange()
            Catch ex As Exception
            End Try
        End If

        ' Passes the positions of the FELDZUWEISUNG and VORGABE columns from HashSpaltenindex, so
        ' the call does not depend on fixed column numbers.
        LightGrid_Unterschiede_einfaerben(DGVFelder, HashSpaltenindex.Item("FELDZUWEISUNG"), HashSpaltenindex.Item("VORGABE"), True)

        Formular_CheckGesperrt()

        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Reloads FELDZUWEISUNGEN into FBDataset and rebuilds every grid column from scratch before
    ''' binding.
    ''' </summary>
    Sub DGVFuellen()
        Dim sSQL As String

        ' Cleared first because HashSpaltenindex.Add below throws on an existing key, which a
        ' second call would otherwise hit.
        HashSpaltenindex.Clear()

        ' Only visible assignments (invisible=0) for the two target tables are loaded, sorted by
        ' field name, so a field defined for both tables appears twice, once per target table.
        sSQL = "Select * from Feldzuweisungen where "
        sSQL = sSQL & "("
        sSQL = sSQL & " ZIELTabelle='ARTIKEL'"
        sSQL = sSQL & " or ZIELTabelle='ARTIKELLIEFERANTEN'"
        sSQL = sSQL & ") AND "
        sSQL = sSQL & "invisible=0 order by feldname;"

        ' The result is stored in FBDataset under the name FELDZUWEISUNGEN, which the grid binding
        ' and FeldzuweisungSpeichern read later.
        FBFillDataset("FELDZUWEISUNGEN", 110, "", sSQL, "", FB_CON_LieferantTabelle, Nothing)

        '''DGVFELDER
        DGVFelder.ShowFilterRow = False
        DGVFelder.ShowFxRow = False
        DGVFelder.ShowGridHeader = False
        DGVFelder.AllowBanding = True
        DGVFelder.ShowListNavigator = False
        DGVFelder.ShowTotalRow = False
        DGVFelder.ShowAlternateRows = True
        DGVFelder.AllowEditing = False
        DGVFelder.ShowInsertRow = False
        DGVFelder.ShowSelectedCellBorder = False
        DGVFelder.SelectionMode = LightGridSelectionMode.FullRow
        DGVFelder.Style.ListStyle.TrackingMode = LightGridTrackingMode.FullRow
        DGVFelder.AllowColumnWidthChange = True
        DGVFelder.AllowSorting = True
        DGVFelder.AllowRowHeightChange = False
        DGVFelder.AllowFixedColumnChange = False
        DGVFelder.ShowStatusRow = False
        DGVFelder.StatusRowMode = LightGridStatusRowMode.ActiveRow
        DGVFelder.ShowGridHeader = True
        DGVFelder.HeaderText = "Feldzuweisung"
        DGVFelder.StatusRowText = "Feldzuweisung"
        DGVFelder.Style.ListStyle.AlternatingRowBackColor = Color.LightYellow

        ' Each HashSpaltenindex entry records the index the column just received, so the numbers 0
        ' to 14 must follow the Add order; inserting or moving a column means renumbering every
        ' later entry.
        DGVFelder.Columns.Clear()
        DGVFelder.Columns.Add(DefineDGVFelderCol("FELDNAME"))
        HashSpaltenindex.Add("FELDNAME", 0)

        DGVFelder.Columns.Add(DefineDGVFelderCol("FELDBESCHREIBUNG"))
        HashSpaltenindex.Add("FELDBESCHREIBUNG", 1)

        DGVFelder.Columns.Add(DefineDGVFelderCol("ZIELTABELLE"))
        HashSpaltenindex.Add("ZIELTABELLE", 2)

        DGVFelder.Columns.Add(DefineDGVFelderCol("FELDZUWEISUNG"))
        HashSpaltenindex.Add("FELDZUWEISUNG", 3)

        DGVFelder.Columns.Add(DefineDGVFelderCol("VORGABE"))
        HashSpaltenindex.Add("VORGABE", 4)

        DGVFelder.Columns.Add(DefineDGVFelderCol("PFLICHT"))
        HashSpaltenindex.Add("PFLICHT", 5)

        DGVFelder.Columns.Add(DefineDGVFelderCol("INAKTIV"))
        HashSpaltenindex.Add("INAKTIV", 6)

        DGVFelder.Columns.Add(DefineDGVFelderCol("CHANGETIME"))
        HashSpaltenindex.Add("CHANGETIME", 7)

        DGVFelder.Columns.Add(DefineDGVFelderCol("ID"))
        HashSpaltenindex.Add("ID", 8)

        DGVFelder.Columns.Add(DefineDGVFelderCol("GESPERRT"))
        HashSpaltenindex.Add("GESPERRT", 9)

        DGVFelder.Columns.Add(DefineDGVFelderCol("USEDIDENTIFIERS"))
        HashSpaltenindex.Add("USEDIDENTIFIERS", 10)

        DGVFelder.Columns.Add(DefineDGVFelderCol("FELDNOUPDATE"))
        HashSpaltenindex.Add("FELDNOUPDATE", 11)

        DGVFelder.Columns.Add(DefineDGVFelderCol("FELDLAENGE"))
        HashSpaltenindex.Add("FELDLAENGE", 12)

        DGVFelder.Columns.Add(DefineDGVFelderCol("FELDTYP"))
        HashSpaltenindex.Add("FELDTYP", 13)

        DGVFelder.Columns.Add(DefineDGVFelderCol("UNTERSCHIED"))
        HashSpaltenindex.Add("UNTERSCHIED", 14)

        DGVFelder.FixedColumns = 0
        ' Binding happens after the columns exist, so each column picks up its values through its
        ' DataField.
        DGVFelder.DataSource = FBDataset.Tables("FELDZUWEISUNGEN")
        ' DataSet table lookup ignores case when only one table matches, so Feldzuweisungen finds
        ' the same table; with 42 loaded rows the header reads Feldzuweisung (42 Felder).
        If Not IsNothing(FBDataset.Tables("Feldzuweisungen")) Then DGVFelder.HeaderText = "Feldzuweisung (" & FBDataset.Tables("Feldzuweisungen").Rows.Count.ToString & " Felder)"
    End Sub

    ''' <summary>
    ''' Negative row indexes are ignored, so clicks outside the data rows neither save nor load
    ''' anything.
    ''' </summary>
    Private Sub DgvFelder_CellClick(source As Object, e As LightGrid.CellClickEventArgs) Handles DGVFelder.CellClick
        If e.Cell.Row.Index >= 0 Then
            DGVTabellenfelderClick(e)
            ' With LupenFeldercheck off, the editor button is enabled only while frmVorschau is
            ' loaded, and that form is brought to the front.
            If LupenFeldercheck = False Then
                If FormIsLoaded("frmVorschau") = True Then
                    FrmVorschau.BringToFront()
                    cmdLL_FX.Enabled = True
                Else
                    cmdLL_FX.Enabled = False
                End If
            End If

        End If
    End Sub

    Private Sub DgvLTabellenfelder_CellDoubleClick(source As Object, e As LightGrid.CellDoubleClickEventArgs) Handles DGVFelder.CellDoubleClick
        cmdLL_FX.PerformClick()
    End Sub
    ''' <summary>
    ''' Selection by keyboard or by code is routed through the click handler, so it saves and loads
    ''' exactly as a mouse click does.
    ''' </summary>
    Private Sub DgvLTabellenfelder_RowSelected(sender As Object, e As LightGrid.RowSelectedEventArgs) Handles DGVFelder.RowSelected
        DgvFelder_CellClick(DGVFelder, New LightGrid.CellClickEventArgs(e.Cell))
    End Sub

    ''' <summary>
    ''' Order matters here: the row still shown in the controls is saved before they are
    ''' overwritten; reversing the steps would write the new row's values under the old ID.
    ''' </summary>
    Sub DGVTabellenfelderClick(Zelle As LightGrid.CellClickEventArgs)
        Dim HeaderString As String
        Dim Beschreibungstrings(2) As String

        HeaderString = ""
        If LupenFeldercheck = False Then
            ' An empty lblID or its design-time text ID means no row has been loaded yet, so
            ' nothing is saved.
            If lblID.Text <> "" And lblID.Text <> "ID" Then
                FeldzuweisungSpeichern()
            End If
        End If

        ' With LupenFeldercheck on, an inactive row is not loaded, and the controls keep the
        ' previously shown row.
        If LupenFeldercheck = False Or Not BooleanNotDBnull(DGVFelder.Rows(Zelle.Cell.Row.Index).Cells(HashSpaltenindex.Item("INAKTIV")).Text, False) Then

            ' The handlers are detached while the controls are filled, so values set from the row
            ' do not run the change and lost-focus handling, and they are reattached below.
            ' Detaching first also keeps them from being attached twice.
            RemoveHandler txtFeldzuweisung.TextChanged, AddressOf TxtFeldzuweisung_TextChanged
            RemoveHandler chkInaktiv.LostFocus, AddressOf Chkinaktiv_LostFocus
            RemoveHandler chkFeldNoUpdate.LostFocus, AddressOf ChkFeldNoUpdate_LostFocus
            RemoveHandler chkUnterschied.LostFocus, AddressOf ChkUnterschied_LostFocus
            Ist_Pflichtfeld = BooleanNotDBnull(DGVFelder.Rows(Zelle.Cell.Row.Index).Cells(HashSpaltenindex.Item("PFLICHT")).Text, False)
            lblFeldname.Text = StringNOTDBNull(DGVFelder.Rows(Zelle.Cell.Row.Index).Cells(HashSpaltenindex.Item("FELDNAME")).Text, "")
            lblFeldtyp.Text = StringNOTDBNull(DGVFelder.Rows(Zelle.Cell.Row.Index).Cells(HashSpaltenindex.Item("FELDTYP")).Text, "")
            lblFeldlaenge.Text = StringNOTDBNull(DGVFelder.Rows(Zelle.Cell.Row.Index).Cells(HashSpaltenindex.Item("FELDLAENGE")).Text, "")
            lblFeldbeschreibung.Text = StringNOTDBNull(DGVFelder.Rows(Zelle.Cell.Row.Index).Cells(HashSpaltenindex.Item("FELDBESCHREIBUNG")).Text, "")
            If StringNOTDBNull(DGVFelder.Rows(Zelle.Cell.Row.Index).Cells(HashSpaltenindex.Item("VORGABE")).Text, "").Trim <> "" Then lblVorgabe.Text = "Vorgabe: " & StringNOTDBNull(DGVFelder.Rows(Zelle.Cell.Row.Index).Cells(HashSpaltenindex.Item("VORGABE")).Text, "") Else lblVorgabe.Text = ""
            lblID.Text = StringNOTDBNull(DGVFelder.Rows(Zelle.Cell.Row.Index).Cells(HashSpaltenindex.Item("ID")).Text, "")
            lblZieltabelle.Text = StringNOTDBNull(DGVFelder.Rows(Zelle.Cell.Row.Index).Cells(HashSpaltenindex.Item("ZIELTABELLE")).Text, "")
            txtFeldzuweisung.Text = Replacestr(StringNOTDBNull(DGVFelder.Rows(Zelle.Cell.Row.Index).Cells(HashSpaltenindex.Item("FELDZUWEISUNG")).Text, ""), Chr(164), vbCrLf)
            chkInaktiv.Checked = BooleanNotDBnull(DGVFelder.Rows(Zelle.Cell.Row.Index).Cells(HashSpaltenindex.Item("INAKTIV")).Text, False)
            HeaderString = lblFeldname.Text
            HeaderString = HeaderString & " : " & lblFeldbeschreibung.Text
            ' Example: FELDNAME EINH, description Einheit and length 10 give the header EINH :
            ' Einheit (10 Zeichen); a length of 0 leaves the length part out.
            If IntegerNotDBNull(lblFeldlaenge.Text, 0) > 0 Then HeaderString = HeaderString & " (" & lblFeldlaenge.Text & " Zeichen)"
            chkFeldNoUpdate.Checked = BooleanNotDBnull(DGVFelder.Rows(Zelle.Cell.Row.Index).Cells(HashSpaltenindex.Item("FELDNOUPDATE")).Text, False)
            chkGesperrt.Checked = BooleanNotDBnull(DGVFelder.Rows(Zelle.Cell.Row.Index).Cells(HashSpaltenindex.Item("GESPERRT")).Text, False)
            chkUnterschied.Checked = BooleanNotDBnull(DGVFelder.Rows(Zelle.Cell.Row.Index).Cells(HashSpaltenindex.Item("UNTERSCHIED")).Text, False)
            ' A mandatory field with an empty expression is flagged in the preview label, and
            ' mandatory fields can never be inactive, so that box is cleared and hidden. For an
            ' optional field with an empty expression, the preview is cleared and shown green.
            Select Case Ist_Pflichtfeld
                Case True
                    If txtFeldzuweisung.Text.Trim = "" Then

                        lblVorschau.Text = "FEHLER: Pflichtfeld nicht gefüllt"
                        lblVorschau.Style.BackColor = Color.LightPink
                    End If
                    chkInaktiv.Checked = False
                    chkInaktiv.Visible = False
                Case False
                    If txtFeldzuweisung.Text.Trim = "" Then
                        lblVorschau.Text = ""
                        lblVorschau.Style.BackColor = Color.LightGreen
                    End If
                    chkInaktiv.Visible = True
            End Select

            ' The ARTNR field can never carry the Unterschied flag, so its box is cleared and
            ' locked for that field.
            If lblFeldname.Text = "ARTNR" Then
                chkUnterschied.Enabled = False
                chkUnterschied.Value = 0
                chkUnterschied.Checked = False
            Else
                chkUnterschied.Enabled = True
            End If

            ' The lock state is applied only after chkGesperrt has been set from the new row.
            Formular_CheckGesperrt()
            AddHandler txtFeldzuweisung.TextChanged, AddressOf TxtFeldzuweisung_TextChanged
            AddHandler chkInaktiv.LostFocus, AddressOf Chkinaktiv_LostFocus
            AddHandler chkFeldNoUpdate.LostFocus, AddressOf ChkFeldNoUpdate_LostFocus
            AddHandler chkUnterschied.LostFocus, AddressOf ChkUnterschied_LostFocus

            DGVFelder.HeaderText = HeaderString
            Feldzuweisung_Textchange()
        End If
    End Sub
    ''' <summary>
    ''' Writes the edited expression and the three flags of the row in lblID to the database, then
    ''' copies them into the cached FELDZUWEISUNGEN row so the grid shows them without a reload.
    ''' </summary>
    Sub FeldzuweisungSpeichern()
        Dim sSQL As String
        Dim Zaehler As Long
        Dim FB_Adapter As FbCommand
        Dim dRow As DataRow
        ' Val returns 0 for empty or non-numeric text, so when no row is loaded nothing is
        ' written.
        If Val(lblID.Text) = 0.0 Then Exit Sub
        sSQL = "Update Feldzuweisungen set "
        sSQL = sSQL & " Feldzuweisung=@Feldzuweisung,INAKTIV=@INAKTIV,FELDNOUPDATE=@FELDNOUPDATE,UNTERSCHIED=@UNTERSCHIED "
        sSQL = sSQL & " where id=@id;"

        FB_Adapter = New FbCommand(sSQL, FB_CON_LieferantTabelle)
        FB_Adapter.Parameters.AddWithValue("@Feldzuweisung", txtFeldzuweisung.Text)
        ' The flags are sent to the database and cached as the strings True or False produced by
        ' Boolean.ToString.
        FB_Adapter.Parameters.AddWithValue("@INAKTIV", chkInaktiv.Checked.ToString)
        FB_Adapter.Parameters.AddWithValue("@FELDNOUPDATE", chkFeldNoUpdate.Checked.ToString)
        FB_Adapter.Parameters.AddWithValue("@UNTERSCHIED", chkUnterschied.Checked.ToString)
        FB_Adapter.Parameters.AddWithValue("@ID", CInt(lblID.Text))

        ' If the update fails, the cached row is left unchanged and the ARTNR and EINH steps are
        ' skipped.
        If FBExecuteQueryWithParameter(FB_Adapter).Result = False Then
            FB_Adapter.Dispose()
            Exit Sub
        End If
        FB_Adapter.Dispose()
        ' Rows.Find looks the row up by the table's primary key; when no cached row matches, only
        ' the database is changed.
        dRow = FBDataset.Tables("FELDZUWEISUNGEN").Rows.Find(CInt(lblID.Text))
        If IsNothing(dRow) = False Then
            dRow.BeginEdit()
            dRow.Item("FELDZUWEISUNG") = txtFeldzuweisung.Text
            dRow.Item("INAKTIV") = chkInaktiv.Checked.ToString
            dRow.Item("FELDNOUPDATE") = chkFeldNoUpdate.Checked.ToString
            ' A failure while setting UNTERSCHIED is swallowed, so CHANGETIME and EndEdit still
            ' run.
            Try
                dRow.Item("UNTERSCHIED") = chkUnterschied.Checked.ToString
            Catch ex As Exception
            End Try
            ' The cached CHANGETIME gets the local clock time; it is not read back from the
            ' database.
            dRow.Item("CHANGETIME") = Now
            dRow.EndEdit()
        End If
        'Handling, falls eine Artnr-Zuordnung geändert wurde
        'Gleichzeitig wird ein Eintrag für die Artikel-Lieferanten Tabelle erstellt!
        If lblFeldname.Text = "ARTNR" Then
            ' The expression is written to every ARTNR row whatever its target table. The
            ' ARTIKELLIEFERANTEN copy is then looked up by ID, where a value of 0 or less means
            ' not found, and updated in the cache as well.
            sSQL = "Update Feldzuweisungen set Feldzuweisung=@Feldzuweisung where Feldname='ARTNR';"
            FB_Adapter = New FbCommand(sSQL, FB_CON_LieferantTabelle)
            FB_Adapter.Parameters.AddWithValue("@Feldzuweisung", txtFeldzuweisung.Text)
            If FBExecuteQueryWithParameter(FB_Adapter).Result = False Then
                FB_Adapter.Dispose()
                Exit Sub
            End If
            FB_Adapter.Dispose()
            sSQL = "Select ID from Feldzuweisungen where Feldzuweisungen.feldname='ARTNR' and Zieltabelle='ARTIKELLIEFERANTEN';"
            Zaehler = FBGetIDVALUE(sSQL, FB_CON_LieferantTabelle)

            If Zaehler > 0 Then
                dRow = FBDataset.Tables("FELDZUWEISUNGEN").Rows.Find(Zaehler)
                If IsNothing(dRow) = False Then
                    dRow.BeginEdit()
                    dRow.Item("FELDZUWEISUNG") = txtFeldzuweisung.Text
                    dRow.Item("INAKTIV") = chkInaktiv.Checked.ToString
                    dRow.Item("FELDNOUPDATE") = chkFeldNoUpdate.Checked.ToString
                    dRow.Item("UNTERSCHIED") = chkUnterschied.Checked.ToString
                    dRow.Item("CHANGETIME") = Now
                    dRow.EndEdit()
                End If
            End If
        End If
        'Handling, falls eine Einheiten-Zuordnung geändert wurde
        'Gleichzeitig wird ein Eintrag für die Artikel-Lieferanten Tabelle erstellt!
        If lblFeldname.Text = "EINH" Then
            ' Same handling as for ARTNR, applied to the EINH rows of both target tables.
            sSQL = "Update Feldzuweisungen set Feldzuweisung=@Feldzuweisung where Feldname='EINH';"
            FB_Adapter = New FbCommand(sSQL, FB_CON_LieferantTabelle)
            FB_Adapter.Parameters.AddWithValue("@Feldzuweisung", txtFeldzuweisung.Text)
            If FBExecuteQueryWithParameter(FB_Adapter).Result = False Then
                FB_Adapter.Dispose()
                Exit Sub
            End If
            FB_Adapter.Dispose()
            sSQL = "Select ID from Feldzuweisungen where Feldzuweisungen.feldname='EINH' and Zieltabelle='ARTIKELLIEFERANTEN';"
            Zaehler = FBGetIDVALUE(sSQL, FB_CON_LieferantTabelle)

            If Zaehler > 0 Then
                dRow = FBDataset.Tables("FELDZUWEISUNGEN").Rows.Find(Zaehler)
                If IsNothing(dRow) = False Then
                    dRow.BeginEdit()
                    dRow.Item("FELDZUWEISUNG") = txtFeldzuweisung.Text
                    dRow.Item("INAKTIV") = chkInaktiv.Checked.ToString
                    dRow.Item("FELDNOUPDATE") = chkFeldNoUpdate.Checked.ToString
                    dRow.Item("UNTERSCHIED") = chkUnterschied.Checked.ToString
                    dRow.Item("CHANGETIME") = Now
                    dRow.EndEdit()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the List &amp; Label formula editor on the current expression and puts the edited
    ''' result back into the text box. A visible frmVorschau is required; it is disabled while the
    ''' editor runs and re-enabled on every exit after that point.
    ''' </summary>
    Private Sub CmdFX_LL_Click(sender As Object, e As EventArgs) Handles cmdLL_FX.Click
        Dim sTemp As String
        Dim Feld As String
        Dim Feldtyp As combit.ListLabel19.LlFieldType
        Dim FeldExistiert As Boolean

        ' Without a visible preview form the editor does not open, the preview labels are hidden,
        ' and the button stays disabled until a row click enables it again.
        If FormIsVisible("frmVorschau") = False Then
            lblVorschau.Text = "<KEINE TABELLE GEÖFFNET!>"
            lblVorschau.Style.BackColor = Color.LightPink
            lblVorschau.Visible = False
            lblVorschau_Hinweis.Visible = False
            cmdLL_FX.Enabled = False
            Exit Sub
        Else
            FrmVorschau.Enabled = False
        End If

        If IsNothing(DGVFelder.CurrentRow) Then
            Meldung = "Bitte eine gültige Zeile aus der Vorschautabelle auswählen!"
            MessageBox.Show(Meldung)
            FrmVorschau.Enabled = True
            Exit Sub
        End If
        ' Turns off the help button and variable sorting in the editor dialog before it opens.
        LL19.LL.Core.LlSetOption(combit.ListLabel19.LlOption.HelpAvailable, 0)
        LL19.LL.Core.LlSetOption(combit.ListLabel19.LlOption.SortVariables, 0)
        sTemp = txtFeldzuweisung.Text
        Feld = lblFeldname.Text
        ' If the field type text cannot be mapped, the error is logged and Feldtyp keeps its
        ' default value, so the editor still opens.
        Try
            Feldtyp = LL19.LL_GET_Feldtyp(lblFeldtyp.Text.ToUpper)
        Catch ex As Exception
            Meldung = "Feldtyp kann nicht bestimmt werden: " & ex.Message
            Protokoll.WriteErrorEntry(Meldung)
        End Try
        ' FeldExistiert is true whenever the List & Label object already holds any fields.
        If LL19.LL.Fields.Count > 0 Then
            FeldExistiert = True
        Else
            FeldExistiert = False
        End If
        Feld = Feld & " - " & lblFeldbeschreibung.Text
        Try
            ' The code relies on sTemp coming back holding the edited expression, and converts
            ' Chr(164) to CRLF as when loading a row. An exception from the dialog leaves the text
            ' box unchanged.
            LL19.LL.Core.LlDlgEditLine(Me.Handle, sTemp, Feldtyp, Feld, FeldExistiert)
            sTemp = sTemp.Replace(Chr(164), vbCrLf)
            txtFeldzuweisung.Text = sTemp
        Catch ex As Exception
        End Try
        FrmVorschau.Enabled = True
    End Sub

    ''' <summary>
    ''' Dropped text replaces the selection or goes in at the caret. When the box already holds
    ''' text, a plus sign is put in front: with NAME1 in the box, dropping NAME2 inserts " + NAME2".
    ''' </summary>
    Private Sub TxtFeldzuweisung_DragDrop(sender As Object, e As DragEventArgs) Handles txtFeldzuweisung.DragDrop

        If e.Data.GetDataPresent(DataFormats.Text) = True Then
            Dim txt As String = CType(e.Data.GetData(DataFormats.StringFormat), String)
            If txtFeldzuweisung.Text.Trim <> "" Then txt = " + " & txt
            txtFeldzuweisung.SelectedText = txt
        End If
    End Sub
    ''' <summary>
    ''' Called when the form is shown. Nothing on this form keeps a list of its controls (they are
    ''' reached through AllControls when needed), so there is nothing to collect.
    ''' </summary>
    Sub GetAlleFormularControls(Formular As Form)
    End Sub

    ''' <summary>
    ''' A locked assignment (GESPERRT) cannot be changed: the notice check box shows and the
    ''' assignment box takes no typing or dropping.
    ''' </summary>
    Sub Formular_CheckGesperrt()
        ' Every setting here follows chkGesperrt as it currently stands, so this must be called
        ' after that box has been set.
        chkGesperrt.Visible = chkGesperrt.Checked
        txtFeldzuweisung.ReadOnly = chkGesperrt.Checked
        txtFeldzuweisung.AllowDrop = Not chkGesperrt.Checked
    End Sub

    ''' <summary>
    ''' Grid column showing the FELDZUWEISUNGEN field Spaltenname, with the header text and width of
    ''' the built-in layout (DGVFelder_DoubleClick), so a saved layout finds its columns by text.
    ''' </summary>
    Function DefineDGVFelderCol(Spaltenname As String) As LightGridColumn
        ' By default the header text is the field name and the width is 100; the cases below
        ' override these.
        Dim Spalte As New LightGridColumn With {.DataField = Spaltenname, .Text = Spaltenname, .Width = 100}
        Select Case Spaltenname
            Case "FELDNAME" : Spalte.Text = "Feldname"
            Case "FELDBESCHREIBUNG" : Spalte.Text = "Feldbeschreibung"
            Case "ZIELTABELLE" : Spalte.Text = "Zieltabelle"
            Case "FELDZUWEISUNG" : Spalte.Text = "Feldzuweisung"
            Case "VORGABE" : Spalte.Text = "Vorgabe"
            Case "PFLICHT" : Spalte.Text = "Pflicht" : Spalte.Width = 65
            Case "INAKTIV" : Spalte.Text = "inaktiv" : Spalte.Width = 65
            Case "GESPERRT" : Spalte.Text = "gesperrt" : Spalte.Width = 65
            Case "UNTERSCHIED" : Spalte.Text = "Unterschied" : Spalte.Width = 65
            Case "FELDNOUPDATE" : Spalte.Text = "nicht aktualisieren"
            Case "FELDLAENGE" : Spalte.Text = "Feldlänge" : Spalte.Width = 70
            Case "FELDTYP" : Spalte.Text = "Feldtyp" : Spalte.Width = 80
            Case "CHANGETIME" : Spalte.Text = "geändert"
            ' ID and USEDIDENTIFIERS get width 0, so they are not seen, but their cells stay
            ' readable through HashSpaltenindex; this is how lblID gets the row ID.
            Case "ID", "USEDIDENTIFIERS" : Spalte.Width = 0
        End Select
        Return Spalte
    End Function
End Class
