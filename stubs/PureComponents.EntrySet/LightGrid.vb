' Stand-in for PureComponents.EntrySet.Lists.LightGrid and its style/localization classes: a small working
' replacement written from the callers in src/. The grid hosts a DataGridView: the rows of the DataSource
' (DataTable) are shown in the defined columns; Rows(i) keeps the DataSource order (Index), DrawedRows the
' rows as shown (after sorting). A mouse click on a cell raises CellClick/CellDoubleClick, a keyboard move
' to another row raises RowSelected. Setting CurrentRow/Selected from code raises no event.
Imports System.Collections
Imports System.ComponentModel
Imports System.Data
Imports System.Drawing
Imports System.Windows.Forms

Namespace PureComponents.EntrySet.Lists

    Public Enum LightGridSelectionMode
        FullRow
        Row
        MultipleRows
    End Enum

    Public Enum LightGridTrackingMode
        FullRow
    End Enum

    Public Enum LightGridStatusRowMode
        ActiveRow
    End Enum

    ''' <summary>Sortierrichtung einer Spalte (LastSortState).</summary>
    Public Enum LightGridSortState
        Ascending
        Descending
    End Enum

#Region "Stile und Texte (nur Ablage; AlternatingRowBackColor wird gezeigt)"
    Public Class LightGridBackgroundStyle
    End Class
    Public Class LightGridBandStyle
    End Class
    Public Class LightGridColumnHeaderStyle
    End Class
    Public Class LightGridFilterStyle
    End Class
    Public Class LightGridHeaderStyle
    End Class
    Public Class LightGridListNavigatorStyle
    End Class
    Public Class LightGridRowHeaderStyle
    End Class
    Public Class LightGridStatusRowStyle
    End Class
    Public Class LightGridImageResources
    End Class
    Public Class LightGridFxRowStyle
        Public Property FxForeColor As Color
    End Class
    Public Class LightGridInsertStyle
        Public Property LineColor As Color
    End Class
    Public Class LightGridTotalRowStyle
        Public Property Width As Integer
    End Class
    Public Class LightGridListStyle
        Public Property AlternatingRowBackColor As Color
        Public Property TrackingMode As LightGridTrackingMode
    End Class

    Public Class LightGridStyle
        Public Property BackgroundStyle As LightGridBackgroundStyle
        Public Property BandStyle As LightGridBandStyle
        Public Property ColumnHeaderStyle As LightGridColumnHeaderStyle
        Public Property FilterStyle As LightGridFilterStyle
        Public Property FxRowStyle As LightGridFxRowStyle
        Public Property GridHeaderStyle As LightGridHeaderStyle
        Public Property InsertStyle As LightGridInsertStyle
        Public Property ListNavigatorStyle As LightGridListNavigatorStyle
        Public Property ListStyle As LightGridListStyle = New LightGridListStyle
        Public Property RowHeaderStyle As LightGridRowHeaderStyle
        Public Property StatusRowStyle As LightGridStatusRowStyle
        Public Property TotalRowStyle As LightGridTotalRowStyle
    End Class

    Public Class LightGridLocalizationEditorValidation
    End Class
    Public Class LightGridLocalizationFilterRow
    End Class
    Public Class LightGridLocalizationListNavigatorRow
    End Class
    Public Class LightGridLocalizationTotalRow
    End Class
    Public Class LightGridLocalizationFilterMenu
        Public Property FxRow As String
    End Class

    Public Class LightGridLocalization
        Public Property EditorValidation As LightGridLocalizationEditorValidation
        Public Property FilterMenu As LightGridLocalizationFilterMenu
        Public Property FilterRow As LightGridLocalizationFilterRow
        Public Property ListNavigatorRow As LightGridLocalizationListNavigatorRow
        Public Property TotalRow As LightGridLocalizationTotalRow
    End Class
#End Region

    ''' <summary>Spalte: zeigt das Feld DataField der Datenquelle unter der Überschrift Text.</summary>
    Public Class LightGridColumn
        Friend ReadOnly Spalte As New DataGridViewTextBoxColumn
        Private _Visible As Boolean = True
        Private _Breite0 As Boolean
        Private _Band As Integer
        Private _Sortierung As LightGridSortState

        ''' <summary>Name des Feldes (Spalte der DataTable), das die Spalte zeigt.</summary>
        Public Property DataField As String = ""
        Public Property BandVerticalIndex As Integer
        Public Property BandName As String = ""
        Public Property Expanded As Boolean = True

        Public Property Text As String
            Get
                Return Spalte.HeaderText
            End Get
            Set(value As String)
                Spalte.HeaderText = value
            End Set
        End Property

        ''' <summary>Breite in Pixeln; 0 blendet die Spalte aus (Visible bleibt unverändert).</summary>
        Public Property Width As Integer
            Get
                Return If(_Breite0, 0, Spalte.Width)
            End Get
            Set(value As Integer)
                _Breite0 = value <= 0
                If Not _Breite0 Then Spalte.Width = Math.Max(value, Spalte.MinimumWidth)
                Spalte.Visible = _Visible And Not _Breite0
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _Visible
            End Get
            Set(value As Boolean)
                _Visible = value
                Spalte.Visible = _Visible And Not _Breite0
            End Set
        End Property

        ''' <summary>Anzeigeposition der Spalte.</summary>
        Public Property BandHorizontalIndex As Integer
            Get
                Return If(Spalte.DataGridView Is Nothing, _Band, Spalte.DisplayIndex)
            End Get
            Set(value As Integer)
                _Band = value
                If Spalte.DataGridView IsNot Nothing Then Spalte.DisplayIndex = value
            End Set
        End Property

        Public ReadOnly Property Index As Integer
            Get
                Return Spalte.Index
            End Get
        End Property

        Public Property IsSorted As Boolean
            Get
                Return Spalte.DataGridView IsNot Nothing AndAlso Spalte.DataGridView.SortedColumn Is Spalte
            End Get
            Set(value As Boolean)
                If value Then Sortieren()
            End Set
        End Property

        Public Property LastSortState As LightGridSortState
            Get
                If IsSorted Then Return If(Spalte.DataGridView.SortOrder = SortOrder.Descending, LightGridSortState.Descending, LightGridSortState.Ascending)
                Return _Sortierung
            End Get
            Set(value As LightGridSortState)
                Dim war = IsSorted
                _Sortierung = value
                If war Then Sortieren()
            End Set
        End Property

        Private Sub Sortieren()
            If Spalte.DataGridView Is Nothing OrElse Spalte.SortMode = DataGridViewColumnSortMode.NotSortable Then Return
            Spalte.DataGridView.Sort(Spalte, If(_Sortierung = LightGridSortState.Descending, ListSortDirection.Descending, ListSortDirection.Ascending))
        End Sub
    End Class

    Public Class LightGridColumnCollection
        Private ReadOnly _Grid As LightGrid
        Private ReadOnly _Liste As New List(Of LightGridColumn)

        Friend Sub New(grid As LightGrid)
            _Grid = grid
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _Liste.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(i As Integer) As LightGridColumn
            Get
                Return _Liste(i)
            End Get
        End Property

        Public Sub Add(c As LightGridColumn)
            _Liste.Add(c)
            _Grid.SpalteAnfuegen(c)
        End Sub

        Public Sub Clear()
            _Liste.Clear()
            _Grid.SpaltenLeeren()
        End Sub
    End Class

    Public Class LightGridCellStyle
        Private ReadOnly _Zelle As LightGridCell

        Friend Sub New(z As LightGridCell)
            _Zelle = z
        End Sub

        ''' <summary>Hintergrund der Zelle; Transparent = Farbe des Grids.</summary>
        Public Property BackColor As Color
            Get
                Return _Zelle.GridZelle.Style.BackColor
            End Get
            Set(value As Color)
                _Zelle.GridZelle.Style.BackColor = If(value = Color.Transparent, Color.Empty, value)
            End Set
        End Property
    End Class

    Public Class LightGridCell
        Private ReadOnly _Spalte As Integer

        Friend Sub New(r As LightGridRow, spalte As Integer)
            Row = r
            _Spalte = spalte
            Style = New LightGridCellStyle(Me)
        End Sub

        Public ReadOnly Property Row As LightGridRow
        Public ReadOnly Property Style As LightGridCellStyle
        Public Property UseLocalStyle As Boolean

        Friend ReadOnly Property GridZelle As DataGridViewCell
            Get
                Return Row.Zeile.Cells(_Spalte)
            End Get
        End Property

        Public ReadOnly Property Text As String
            Get
                Return If(GridZelle.Value Is Nothing, "", GridZelle.Value.ToString)
            End Get
        End Property

        ''' <summary>True macht die Zelle (und ihre Zeile) zur aktuellen.</summary>
        Public Property Selected As Boolean
            Get
                Return GridZelle.Selected
            End Get
            Set(value As Boolean)
                If value Then Row.Grid.ZelleWaehlen(Row, _Spalte) Else GridZelle.Selected = False
            End Set
        End Property
    End Class

    Public Class LightGridCellCollection
        Friend ReadOnly Liste As New List(Of LightGridCell)

        Public ReadOnly Property Count As Integer
            Get
                Return Liste.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(i As Object) As LightGridCell
            Get
                Return Liste(CInt(i))
            End Get
        End Property
    End Class

    Public Class LightGridRow
        Friend ReadOnly Grid As LightGrid
        Friend ReadOnly DatenZeile As DataRow
        Friend Zeile As DataGridViewRow

        Friend Sub New(g As LightGrid, i As Integer, dr As DataRow, spalten As Integer)
            Grid = g
            Index = i
            DatenZeile = dr
            For s = 0 To spalten - 1
                Cells.Liste.Add(New LightGridCell(Me, s))
            Next
        End Sub

        ''' <summary>Position in Rows (Reihenfolge der Datenquelle).</summary>
        Public ReadOnly Property Index As Integer
        Public ReadOnly Property Cells As New LightGridCellCollection

        Public Property Selected As Boolean
            Get
                Return Zeile.Selected
            End Get
            Set(value As Boolean)
                If value Then Grid.ZelleWaehlen(Me, -1) Else Zeile.Selected = False
            End Set
        End Property
    End Class

    Public Class LightGridRowCollection
        Private ReadOnly _Grid As LightGrid
        Friend ReadOnly Liste As New List(Of LightGridRow)

        Friend Sub New(grid As LightGrid)
            _Grid = grid
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return Liste.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(i As Integer) As LightGridRow
            Get
                Return Liste(i)
            End Get
        End Property

        ''' <summary>Indizes (in Rows) der markierten Zeilen.</summary>
        Public ReadOnly Property SelectedIndicies As ICollection
            Get
                Dim l As New List(Of Integer)
                For Each c As DataGridViewCell In _Grid.Tabelle.SelectedCells
                    Dim i = CType(c.OwningRow.Tag, LightGridRow).Index
                    If Not l.Contains(i) Then l.Add(i)
                Next
                Return l
            End Get
        End Property
    End Class

    Public Class LightGrid
        Inherits Control
        Implements ISupportInitialize

        Friend WithEvents Tabelle As New DataGridView
        Private ReadOnly _Kopf As New System.Windows.Forms.Label
        Private _Quelle As Object
        Private _Daten As DataTable
        Private _Letzte As LightGridRow
        Private _SelectionMode As LightGridSelectionMode
        Private _AllowSorting As Boolean = True

        Public Event CellClick(source As Object, e As CellClickEventArgs)
        Public Event CellDoubleClick(source As Object, e As CellDoubleClickEventArgs)
        Public Event RowSelected(sender As Object, e As RowSelectedEventArgs)

        Public Class CellClickEventArgs
            Inherits EventArgs
            Public Sub New(c As LightGridCell)
                Cell = c
            End Sub
            Public ReadOnly Property Cell As LightGridCell
        End Class

        Public Class CellDoubleClickEventArgs
            Inherits EventArgs
            Public Sub New(c As LightGridCell)
                Cell = c
            End Sub
            Public ReadOnly Property Cell As LightGridCell
        End Class

        Public Class RowSelectedEventArgs
            Inherits EventArgs
            Public Sub New(c As LightGridCell)
                Cell = c
            End Sub
            Public ReadOnly Property Cell As LightGridCell
        End Class

        Public Sub New()
            Columns = New LightGridColumnCollection(Me)
            Rows = New LightGridRowCollection(Me)
            Tabelle.Dock = DockStyle.Fill
            Tabelle.AllowUserToAddRows = False
            Tabelle.AllowUserToDeleteRows = False
            Tabelle.ReadOnly = True
            Tabelle.MultiSelect = False
            Tabelle.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            Tabelle.RowHeadersVisible = False
            Tabelle.BackgroundColor = SystemColors.Window
            _Kopf.Dock = DockStyle.Top
            _Kopf.Height = 20
            _Kopf.TextAlign = ContentAlignment.MiddleLeft
            _Kopf.BackColor = SystemColors.ActiveCaption
            _Kopf.ForeColor = SystemColors.ActiveCaptionText
            Controls.Add(Tabelle)
            Controls.Add(_Kopf)
        End Sub

        Public ReadOnly Property Columns As LightGridColumnCollection
        Public ReadOnly Property Rows As LightGridRowCollection

        Public Property Style As LightGridStyle = New LightGridStyle
        Public Property ImageResources As LightGridImageResources
        Public Property Localization As LightGridLocalization
        Public Property AllowBanding As Boolean
        Public Property AllowFixedColumnChange As Boolean
        Public Property FixedColumns As Integer
        Public Property ShowAlternateRows As Boolean
        Public Property ShowFilterRow As Boolean
        Public Property ShowFxRow As Boolean
        Public Property ShowInsertRow As Boolean
        Public Property ShowListNavigator As Boolean
        Public Property ShowSelectedCellBorder As Boolean
        Public Property ShowStatusRow As Boolean
        Public Property ShowTotalRow As Boolean
        Public Property StatusRowMode As LightGridStatusRowMode
        Public Property StatusRowText As String

        ''' <summary>Überschrift über dem Grid.</summary>
        Public Property HeaderText As String
            Get
                Return _Kopf.Text
            End Get
            Set(value As String)
                _Kopf.Text = value
            End Set
        End Property

        Public Property ShowGridHeader As Boolean
            Get
                Return _Kopf.Visible
            End Get
            Set(value As Boolean)
                _Kopf.Visible = value
            End Set
        End Property

        Public Property AllowEditing As Boolean
            Get
                Return Not Tabelle.ReadOnly
            End Get
            Set(value As Boolean)
                Tabelle.ReadOnly = Not value
            End Set
        End Property

        Public Property AllowColumnWidthChange As Boolean
            Get
                Return Tabelle.AllowUserToResizeColumns
            End Get
            Set(value As Boolean)
                Tabelle.AllowUserToResizeColumns = value
            End Set
        End Property

        Public Property AllowRowHeightChange As Boolean
            Get
                Return Tabelle.AllowUserToResizeRows
            End Get
            Set(value As Boolean)
                Tabelle.AllowUserToResizeRows = value
            End Set
        End Property

        ''' <summary>Sortieren per Klick auf den Spaltenkopf.</summary>
        Public Property AllowSorting As Boolean
            Get
                Return _AllowSorting
            End Get
            Set(value As Boolean)
                _AllowSorting = value
                For Each c As DataGridViewColumn In Tabelle.Columns
                    c.SortMode = If(value, DataGridViewColumnSortMode.Automatic, DataGridViewColumnSortMode.NotSortable)
                Next
            End Set
        End Property

        Public Property SelectionMode As LightGridSelectionMode
            Get
                Return _SelectionMode
            End Get
            Set(value As LightGridSelectionMode)
                _SelectionMode = value
                Tabelle.MultiSelect = (value = LightGridSelectionMode.MultipleRows)
            End Set
        End Property

        ''' <summary>Datenquelle (DataTable); jedes Setzen füllt die Zeilen neu.</summary>
        Public Property DataSource As Object
            Get
                Return _Quelle
            End Get
            Set(value As Object)
                If _Daten IsNot Nothing Then RemoveHandler _Daten.RowChanged, AddressOf DatenGeaendert
                _Quelle = value
                _Daten = TryCast(value, DataTable)
                If _Daten IsNot Nothing Then AddHandler _Daten.RowChanged, AddressOf DatenGeaendert
                Fuellen()
            End Set
        End Property

        ''' <summary>Zeile der aktuellen Zelle; Setzen wählt die Zeile (ohne Ereignis).</summary>
        Public Property CurrentRow As LightGridRow
            Get
                If Tabelle.CurrentRow Is Nothing Then Return Nothing
                Return CType(Tabelle.CurrentRow.Tag, LightGridRow)
            End Get
            Set(value As LightGridRow)
                If value Is Nothing Then Tabelle.CurrentCell = Nothing Else ZelleWaehlen(value, -1)
            End Set
        End Property

        ''' <summary>Die gerade sichtbaren Zeilen in angezeigter Reihenfolge (ohne Anzeige: alle).</summary>
        Public ReadOnly Property DrawedRows As LightGridRow()
            Get
                Dim erste = Tabelle.FirstDisplayedScrollingRowIndex
                Dim n = Tabelle.DisplayedRowCount(True)
                If erste < 0 OrElse n = 0 Then
                    erste = 0
                    n = Tabelle.Rows.Count
                End If
                n = Math.Min(n, Tabelle.Rows.Count - erste)
                Dim l(n - 1) As LightGridRow
                For i = 0 To n - 1
                    l(i) = CType(Tabelle.Rows(erste + i).Tag, LightGridRow)
                Next
                Return l
            End Get
        End Property

        Public Sub ScrollToRow(i As Integer)
            Tabelle.FirstDisplayedScrollingRowIndex = Rows(i).Zeile.Index
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Friend Sub SpalteAnfuegen(c As LightGridColumn)
            c.Spalte.SortMode = If(_AllowSorting, DataGridViewColumnSortMode.Automatic, DataGridViewColumnSortMode.NotSortable)
            Tabelle.Columns.Add(c.Spalte)
            If Rows.Count > 0 Then Fuellen()
        End Sub

        Friend Sub SpaltenLeeren()
            Rows.Liste.Clear()
            Tabelle.Rows.Clear()
            Tabelle.Columns.Clear()
        End Sub

        ''' <summary>Macht die Zelle (Spalte -1: erste sichtbare) der Zeile zur aktuellen, ohne Ereignis.</summary>
        Friend Sub ZelleWaehlen(r As LightGridRow, spalte As Integer)
            Dim c As DataGridViewColumn = Nothing
            If spalte >= 0 AndAlso Tabelle.Columns(spalte).Visible Then c = Tabelle.Columns(spalte)
            For Each k As DataGridViewColumn In Tabelle.Columns
                If c Is Nothing AndAlso k.Visible Then c = k
                If k.Visible AndAlso k.DisplayIndex < c.DisplayIndex Then c = k
            Next
            If c Is Nothing Then Return
            _Letzte = r
            Try
                Tabelle.CurrentCell = r.Zeile.Cells(c.Index)
            Catch ex As ArgumentOutOfRangeException
                ' Mono fails scrolling to the row when the grid is too low for one row; the cell is current by then.
            End Try
            r.Zeile.Cells(c.Index).Selected = True
        End Sub

        Private Sub Fuellen()
            Rows.Liste.Clear()
            Tabelle.Rows.Clear()
            _Letzte = Nothing
            Tabelle.AlternatingRowsDefaultCellStyle.BackColor = If(ShowAlternateRows AndAlso Style IsNot Nothing AndAlso Style.ListStyle IsNot Nothing, Style.ListStyle.AlternatingRowBackColor, Color.Empty)
            If _Daten Is Nothing OrElse Tabelle.Columns.Count = 0 Then Return
            For Each dr As DataRow In _Daten.Rows
                If dr.RowState = DataRowState.Deleted Then Continue For
                Dim r As New LightGridRow(Me, Rows.Count, dr, Columns.Count)
                r.Zeile = Tabelle.Rows(Tabelle.Rows.Add())
                r.Zeile.Tag = r
                Werte(r)
                Rows.Liste.Add(r)
            Next
            If Tabelle.SortedColumn IsNot Nothing Then
                Tabelle.Sort(Tabelle.SortedColumn, If(Tabelle.SortOrder = SortOrder.Descending, ListSortDirection.Descending, ListSortDirection.Ascending))
            End If
        End Sub

        Private Sub Werte(r As LightGridRow)
            For i = 0 To Columns.Count - 1
                Dim f = Columns(i).DataField
                Dim v As Object = Nothing
                If f <> "" AndAlso _Daten.Columns.Contains(f) Then v = r.DatenZeile(f)
                r.Zeile.Cells(i).Value = If(v Is Nothing OrElse IsDBNull(v), "", v.ToString)
            Next
        End Sub

        ''' <summary>Eine geänderte Zeile der Datenquelle wird im Grid nachgezogen.</summary>
        Private Sub DatenGeaendert(sender As Object, e As DataRowChangeEventArgs)
            If e.Action <> DataRowAction.Change Then Return
            For Each r In Rows.Liste
                If r.DatenZeile Is e.Row Then Werte(r)
            Next
        End Sub

        Private Function Zelle(rowIndex As Integer, columnIndex As Integer) As LightGridCell
            If rowIndex < 0 OrElse columnIndex < 0 Then Return Nothing
            Return CType(Tabelle.Rows(rowIndex).Tag, LightGridRow).Cells(columnIndex)
        End Function

        Private Sub Tabelle_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles Tabelle.CellClick
            Dim z = Zelle(e.RowIndex, e.ColumnIndex)
            If z Is Nothing Then Return
            _Letzte = z.Row
            RaiseEvent CellClick(Me, New CellClickEventArgs(z))
        End Sub

        Private Sub Tabelle_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Tabelle.CellDoubleClick
            Dim z = Zelle(e.RowIndex, e.ColumnIndex)
            If z IsNot Nothing Then RaiseEvent CellDoubleClick(Me, New CellDoubleClickEventArgs(z))
        End Sub

        Private Sub Tabelle_KeyUp(sender As Object, e As KeyEventArgs) Handles Tabelle.KeyUp
            If Tabelle.CurrentCell Is Nothing Then Return
            Dim z = Zelle(Tabelle.CurrentCell.RowIndex, Tabelle.CurrentCell.ColumnIndex)
            If z Is Nothing OrElse z.Row Is _Letzte Then Return
            _Letzte = z.Row
            RaiseEvent RowSelected(Me, New RowSelectedEventArgs(z))
        End Sub

        ' Doppelklick außerhalb der Zellen und das Mausrad gelten als Ereignisse des LightGrid selbst.
        Private Sub Tabelle_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles Tabelle.MouseDoubleClick
            If Tabelle.HitTest(e.X, e.Y).Type <> DataGridViewHitTestType.Cell Then OnDoubleClick(EventArgs.Empty)
        End Sub

        Private Sub Tabelle_MouseWheel(sender As Object, e As MouseEventArgs) Handles Tabelle.MouseWheel
            OnMouseWheel(e)
        End Sub
    End Class

End Namespace
