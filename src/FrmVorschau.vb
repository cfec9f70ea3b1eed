''' <summary>
''' Preview of the supplier file that a settings page has just read ("Vorschau" buttons) into
''' FBDataset as table LIEFERANT. The formula previews of the open page are evaluated against the
''' selected row; a column header dragged into a formula box inserts the column name.
''' </summary>
Public Class FrmVorschau

    Private Sub FrmVorschau_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Position and size as left last time. 0 (never stored) keeps the designer value.
        Dim wert As Integer
        wert = FBGetProgrammParameter("frmVorschau_width", FBProgramParameterType.INTEGER, "APPPARAMETER", Nothing)
        If wert > 0 Then Width = wert
        wert = FBGetProgrammParameter("frmVorschau_height", FBProgramParameterType.INTEGER, "APPPARAMETER", Nothing)
        If wert > 0 Then Height = wert
        Left = FBGetProgrammParameter("frmVorschau_left", FBProgramParameterType.INTEGER, "APPPARAMETER", Nothing)
        Top = FBGetProgrammParameter("frmVorschau_top", FBProgramParameterType.INTEGER, "APPPARAMETER", Nothing)

        If FBDataset.Tables.Contains("LIEFERANT") Then
            DGVVorschau.DataSource = FBDataset.Tables("LIEFERANT")
            Text = "Vorschau Preisliste (" & FBDataset.Tables("LIEFERANT").Rows.Count & " Datensätze)"
        Else
            DGVVorschau.DataSource = Nothing
            Text = "Vorschau Preisliste (keine Daten)"
        End If
    End Sub

    Private Sub FrmVorschau_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' A minimised window would store nonsense, so only the normal state is kept.
        If WindowState = FormWindowState.Normal Then
            FBSetProgrammParameter("frmVorschau_left", FBProgramParameterType.INTEGER, Left, "APPPARAMETER", Nothing)
            FBSetProgrammParameter("frmVorschau_top", FBProgramParameterType.INTEGER, Top, "APPPARAMETER", Nothing)
            FBSetProgrammParameter("frmVorschau_height", FBProgramParameterType.INTEGER, Height, "APPPARAMETER", Nothing)
            FBSetProgrammParameter("frmVorschau_width", FBProgramParameterType.INTEGER, Width, "APPPARAMETER", Nothing)
        End If
    End Sub

    ''' <summary>
    ''' The data row of the selected preview line, or Nothing when no line is selected.
    ''' </summary>
    Public Function GetCurrentVorschauDataRow() As DataRow
        If IsNothing(DGVVorschau.CurrentRow) Then Return Nothing
        Dim drv As DataRowView = TryCast(DGVVorschau.CurrentRow.DataBoundItem, DataRowView)
        If IsNothing(drv) Then Return Nothing
        Return drv.Row
    End Function

    ' Another line selected: the open settings page evaluates its formula again.
    Private Sub DGVVorschau_CurrentCellChanged(sender As Object, e As EventArgs) Handles DGVVorschau.CurrentCellChanged
        If Not Visible Or IsNothing(DGVVorschau.CurrentRow) Then Exit Sub
        Try
            If TypeOf Einstform Is FrmEinstLiefFelder Then
                CType(Einstform, FrmEinstLiefFelder).Vorschau_Reihe_geändert()
            ElseIf TypeOf Einstform Is FrmEinstLiefDokumente Then
                CType(Einstform, FrmEinstLiefDokumente).TXTLTabellenfeld_Textchange()
            ElseIf TypeOf Einstform Is FrmEinstLiefZubehoer Then
                CType(Einstform, FrmEinstLiefZubehoer).TXTLTabellenfeld_Textchange()
            ElseIf TypeOf Einstform Is FrmEinstLiefBilder Then
                CType(Einstform, FrmEinstLiefBilder).Vorschau_aktualisieren()
            End If
        Catch ex As Exception
            Protokoll.WriteErrorEntry("FrmVorschau: " & ex.Message)
        End Try
    End Sub

    ' A column header is dragged as text; the formula boxes accept DataFormats.Text.
    Private Sub DGVVorschau_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DGVVorschau.CellMouseDown
        If e.RowIndex = -1 And e.ColumnIndex >= 0 And e.Button = MouseButtons.Left Then
            DGVVorschau.DoDragDrop(DGVVorschau.Columns(e.ColumnIndex).DataPropertyName, DragDropEffects.Copy)
        End If
    End Sub
End Class
