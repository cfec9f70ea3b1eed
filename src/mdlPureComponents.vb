Imports PureComponents.EntrySet.Controls
Imports PureComponents.EntrySet.Lists
Imports PureComponents.EntrySet.Messages
Module mdlPureComponents

    ''' <summary>
    ''' Scrollen des Grid mit dem MouseWheel (Hoch/Runter)
    ''' </summary>
    Public Function PureLightGridMouseScroll(ByVal e As System.Windows.Forms.MouseEventArgs, ByVal Grid As PureComponents.EntrySet.Lists.LightGrid) As Integer

        ' A missing grid or a grid with no rows returns -1, which callers get as "nothing
        ' changed", the same value used for the boundary and zero-delta cases below.
        If Grid Is Nothing Then Return -1
        If Grid.Rows.Count = 0 Then Return -1

        'automatisches Selektieren

        Dim Automatisch_Selektieren As Boolean = True

        ' In Row or MultipleRows selection mode no cell is selected after moving; only CurrentRow
        ' is set at the end.
        If Grid.SelectionMode = LightGridSelectionMode.Row Or Grid.SelectionMode = LightGridSelectionMode.MultipleRows Then
            Automatisch_Selektieren = False
        End If

        Dim Zeile As Integer = -1

        ' The start row is the current row if there is one. Otherwise it is the selected row at
        ' the far end in the scroll direction. If neither exists it falls back to 0 below.
        If Not Grid.CurrentRow Is Nothing Then
            Zeile = Grid.CurrentRow.Index
        ElseIf Grid.Rows.SelectedIndicies.Count > 0 Then
            Dim sel As List(Of Integer) = Grid.Rows.SelectedIndicies.Cast(Of Integer).ToList

            ' Example: selected rows {2, 5, 7}; scrolling down starts from 7 and moves to 8,
            ' scrolling up starts from 2 and moves to 1.
            If e.Delta < 0 Then
                Zeile = sel.Max
            Else
                Zeile = sel.Min
            End If

        End If

        If Zeile = -1 Then Zeile = 0

        Dim neuZeile As Integer = Zeile

        ' A negative Delta (wheel turned toward the user) moves one row down and a positive Delta
        ' moves one row up. Leaving the first or last row, or a Delta of zero, returns -1 without
        ' scrolling or changing the current row.
        If e.Delta < 0 Then
            If Zeile >= (Grid.Rows.Count - 1) Then
                Return -1
            Else
                neuZeile = Zeile + 1 'Runterscrollen
            End If
        ElseIf e.Delta > 0 Then
            If Zeile <= 0 Then
                Return -1
            Else
                neuZeile = Zeile - 1  'Hochscrollen
            End If
        Else
            Return -1
        End If

        'Bei JustifyzeileNachHochscrollen wir die neu selectierte Zeile
        'so justiert, dass die Hervorgehoben Zeile in der Mitte steht

        Dim zeilenvorZeileHigh As Integer = Math.Floor(If((Grid.DrawedRows IsNot Nothing AndAlso Grid.DrawedRows.Length > 0), Grid.DrawedRows.Length, 10) / 2)
        ' The number of rows to keep above the new row is half the drawn rows, or 5 when
        ' DrawedRows is empty. Example: 20 drawn rows give 10, so new row 15 scrolls the grid to
        ' row 5 and row 15 sits near the middle; any new row up to 10 scrolls to the top.
        Dim ScrollZeile As Integer = 0

        If (neuZeile > zeilenvorZeileHigh) Then
            ScrollZeile = neuZeile - zeilenvorZeileHigh
        End If

        ' Clamped so the scroll target is never past the last row index.
        ScrollZeile = Math.Min(ScrollZeile, Grid.Rows.Count - 1)

        ' If the target row is rejected as out of range, the grid scrolls to the top instead; a
        ' failure of that fallback is ignored so the row change still happens.
        Try
            If ScrollZeile <= 0 Then
                Grid.ScrollToRow(0)
            Else
                Grid.ScrollToRow(ScrollZeile)
            End If

        Catch ex As ArgumentOutOfRangeException
            Try
                Grid.ScrollToRow(0)
            Catch
            End Try
        End Try

        'bei nicht aktiviertem AutomatischenSelektieren wird die nächste Zeile nicht selectiert);macht sonst keinen Sinn
        If Automatisch_Selektieren = True Then
            ' Cell 1 rather than cell 0 is selected, and only when the row has more than one cell.
            If Grid.Rows(neuZeile).Cells.Count > 1 Then
                Grid.Rows(neuZeile).Cells(1).Selected = True
            End If
        End If

        ' The current row is set after scrolling and selecting; the return value is the new row
        ' index.
        Grid.CurrentRow = Grid.Rows(neuZeile)

        Return neuZeile

    End Function

    Public Function LightGrid_SaveColumnLayoutOrder(ByVal LG As PureComponents.EntrySet.Lists.LightGrid) As String
        Dim _Ergebnis As String = ""

        For i As Integer = 0 To LG.Columns.Count - 1
            _Ergebnis &= "Text:" & LG.Columns(i).Text & "@@@"
            _Ergebnis &= "Width:" & LG.Columns(i).Width.ToString & "@@@"
            _Ergebnis &= "BandVerticalIndex:" & LG.Columns(i).BandVerticalIndex.ToString & "@@@"
            _Ergebnis &= "BandHorizontalIndex:" & LG.Columns(i).BandHorizontalIndex.ToString & "@@@"
            _Ergebnis &= "Expanded:" & LG.Columns(i).Expanded.ToString & "@@@"
            _Ergebnis &= "IsSorted:" & LG.Columns(i).IsSorted.ToString & "@@@"
            _Ergebnis &= "LastSortState:" & LG.Columns(i).LastSortState.ToString & "@@@"
            _Ergebnis &= "BandName:" & LG.Columns(i).BandName.ToString & "@@@"
            _Ergebnis &= "Visible:" & LG.Columns(i).Visible.ToString & "@@@"
            _Ergebnis &= "Index:" & LG.Columns(i).Index.ToString & vbNewLine
        Next

        Return _Ergebnis

    End Function
    ''' <summary>
    ''' For each grid column it searches the saved lines for one whose Text field equals the
    ''' column's Text, ignoring case. It applies that line's values, and the first matching line
    ''' wins. Columns without a matching line keep their current layout. The result is always an
    ''' empty string.
    ''' </summary>
    Public Function LightGrid_LoadColumnLayoutOrder(ByVal lg As PureComponents.EntrySet.Lists.LightGrid, ByVal Eingabestring As String) As String

        Dim propsarray As String()
        Dim strkeyvalue As String
        Dim strggg As String()
        Dim _Vokabel As String
        Dim _antwort As String

        Dim wrt As New Hashtable
        propsarray = Split(Eingabestring, vbNewLine)

        wrt.Clear()

        For scom As Integer = 0 To lg.Columns.Count - 1

            If scom > lg.Columns.Count - 1 Then Exit For

            For propcount As Integer = 0 To propsarray.Length - 1

                strkeyvalue = propsarray(propcount)

                Try
                    ' If a column's Text cannot be read, the whole load stops and returns, so
                    ' later columns are not restored.
                    _Vokabel = lg.Columns(scom).Text.ToUpper
                Catch ex As Exception
                    Return ""
                End Try

                ' The match includes the trailing "@@@", so column "Name" matches
                ' "TEXT:NAME@@@..." but not "TEXT:NAMES@@@...". Two columns with the same Text
                ' both take the first matching line.
                If strkeyvalue.ToUpper.StartsWith((("TEXT:" & _Vokabel)) & "@@@") Then
                    strggg = Split(strkeyvalue, "@@@")

                    Try
                        ' The value is everything after the first colon: "Width:120" has its colon
                        ' at position 6, so Mid starts at 7 and gives "120". A field with no colon
                        ' gives InStr 0 and the whole field is used.
                        _Vokabel = Mid(strggg(1), InStr(strggg(1), ":") + 1)
                        lg.Columns(scom).Width = CType(_Vokabel, Integer)
                    Catch ex As Exception
                    End Try

                    ' Each property has its own Try, so a missing or non-numeric field leaves only
                    ' that property unchanged.
                    Try
                        _Vokabel = Mid(strggg(2), InStr(strggg(2), ":") + 1)
                        lg.Columns(scom).BandVerticalIndex = CType(_Vokabel, Integer)
                    Catch ex As Exception
                    End Try

                    Try
                        _Vokabel = Mid(strggg(3), InStr(strggg(3), ":") + 1)
                        Try
                            lg.Columns(scom).BandHorizontalIndex = CType(_Vokabel, Integer)
                        Catch ex As Exception
                        End Try
                    Catch ex As Exception
                    End Try

                    ' Any value other than "True" in any case collapses Expanded to False.
                    Try
                        _Vokabel = Mid(strggg(4), InStr(strggg(4), ":") + 1)
                        Select Case _Vokabel.ToUpper
                            Case "TRUE"
                                lg.Columns(scom).Expanded = True
                            Case Else
                                lg.Columns(scom).Expanded = False
                        End Select
                    Catch ex As Exception
                    End Try

                    Try
                        _Vokabel = Mid(strggg(5), InStr(strggg(5), ":") + 1)
                        Select Case _Vokabel.ToUpper
                            Case "TRUE"
                                lg.Columns(scom).IsSorted = True
                                ' LastSortState is read only when IsSorted is true. "Descending"
                                ' in any case sets it to 1 and anything else sets it to 0;
                                ' unsorted columns keep their previous sort state.
                                _Vokabel = Mid(strggg(6), InStr(strggg(6), ":") + 1)
                                Select Case _Vokabel.ToUpper
                                    Case "DESCENDING"
                                        lg.Columns(scom).LastSortState = 1
                                    Case Else
                                        lg.Columns(scom).LastSortState = 0
                                End Select
                            Case Else
                                lg.Columns(scom).IsSorted = False
                        End Select
                    Catch ex As Exception

                    End Try


                    Try
                        _Vokabel = Mid(strggg(7), InStr(strggg(7), ":") + 1)
                        ' An empty saved band name leaves the column's current band in place.
                        If Not _Vokabel = "" Then
                            lg.Columns(scom).BandName = _Vokabel
                        End If
                    Catch ex As Exception
                    End Try

                    ' Visible is read outside any Try, so a line with fewer than nine fields
                    ' raises an exception to the caller here.
                    _Vokabel = Mid(strggg(8), InStr(strggg(8), ":") + 1)
                    Select Case _Vokabel.ToUpper
                        Case "TRUE"
                            lg.Columns(scom).Visible = True
                        Case Else
                            lg.Columns(scom).Visible = False
                    End Select

                    If strggg.Length > 9 Then
                        Try

                            _Vokabel = Mid(strggg(9), InStr(strggg(9), ":") + 1)
                            If Not _Vokabel = "" Then
                                wrt.Add(propcount, _Vokabel)
                            End If

                        Catch ex As Exception

                        End Try
                    End If


                    Exit For
                End If


            Next
        Next


        Return ""
    End Function

    ''' <summary>
    ''' Compares two columns row by row and marks the Vorgabe_Spalte cell orange where the texts
    ''' differ, or transparent where they match. Without case sensitivity both sides are also
    ''' trimmed, so " abc" and "ABC" count as equal. Any exception, such as a bad column index, ends
    ''' the loop silently and leaves earlier rows coloured.
    ''' </summary>
    Public Sub LightGrid_Unterschiede_einfaerben(ByVal LG As PureComponents.EntrySet.Lists.LightGrid, ByVal Feldzuweisung_Spalte As Integer, ByVal Vorgabe_Spalte As Integer, Optional ByVal CaseSensitiv As Boolean = True)
        Try
            Dim i As Integer
            For i = 0 To LG.Rows.Count - 1
                ' Local style is switched on for every row so the cell's own BackColor is applied,
                ' both when it is set to orange and when it is reset to transparent.
                LG.Rows(i).Cells(Vorgabe_Spalte).UseLocalStyle = True
                If CaseSensitiv = True Then
                    If Not LG.Rows(i).Cells(Feldzuweisung_Spalte).Text = LG.Rows(i).Cells(Vorgabe_Spalte).Text Then
                        LG.Rows(i).Cells(Vorgabe_Spalte).Style.BackColor = Color.Orange
                    Else
                        LG.Rows(i).Cells(Vorgabe_Spalte).Style.BackColor = Color.Transparent
                    End If
                Else
                    If Not LG.Rows(i).Cells(Feldzuweisung_Spalte).Text.ToUpper.Trim = LG.Rows(i).Cells(Vorgabe_Spalte).Text.ToUpper.Trim Then
                        LG.Rows(i).Cells(Vorgabe_Spalte).Style.BackColor = Color.Orange
                    Else
                        LG.Rows(i).Cells(Vorgabe_Spalte).Style.BackColor = Color.Transparent
                    End If
                End If
            Next

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Greys the Feldname_Spalte cell of each row whose GESPERRT_Spalte text is "true" in any case
    ''' and ignoring surrounding spaces, and resets the others to transparent. Errors stop the loop
    ''' silently.
    ''' </summary>
    Public Sub LightGrid_Gesperrt_einfaerben(ByVal LG As PureComponents.EntrySet.Lists.LightGrid, ByVal GESPERRT_Spalte As Integer, ByVal Feldname_Spalte As Integer)
        Try
            Dim i As Integer
            For i = 0 To LG.Rows.Count - 1
                LG.Rows(i).Cells(Feldname_Spalte).UseLocalStyle = True
                If LG.Rows(i).Cells(GESPERRT_Spalte).Text.ToUpper.Trim = "TRUE" Then
                    LG.Rows(i).Cells(Feldname_Spalte).Style.BackColor = Color.LightGray
                Else
                    LG.Rows(i).Cells(Feldname_Spalte).Style.BackColor = Color.Transparent
                End If
            Next

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns every control below the form as one flat list, filled depth-first with each parent
    ''' before its children; the form itself is not included.
    ''' </summary>
    Public Function PureAllControls(ByVal frm As Form) As ArrayList
        Dim res As New ArrayList
        PureAddContainerControls(frm, res)

        Return res

    End Function
    Public Sub PureAddContainerControls(ByVal ctlContainer As Control, ByVal colControls As ArrayList)

        For Each Ctrl As Control In ctlContainer.Controls
            ' For tab controls, the tab control and its pages are not added; only the controls
            ' placed on each page are added, each followed by its own children.
            If TypeOf Ctrl Is TabControl Then

                For Each pge As TabPage In CType(Ctrl, TabControl).Pages
                    For Each PgeCtrl As Control In pge.Controls
                        colControls.Add(PgeCtrl)

                        PureAddContainerControls(PgeCtrl, colControls)
                    Next
                Next

            ElseIf TypeOf Ctrl Is System.Windows.Forms.TabControl Then

                For Each pge As System.Windows.Forms.TabPage In CType(Ctrl, System.Windows.Forms.TabControl).TabPages
                    For Each PgeCtrl As Control In pge.Controls
                        colControls.Add(PgeCtrl)

                        PureAddContainerControls(PgeCtrl, colControls)
                    Next
                Next

            Else
                ' Every other control is added and then searched for its own children.
                colControls.Add(Ctrl)
                PureAddContainerControls(Ctrl, colControls)
            End If

        Next Ctrl

    End Sub


End Module
