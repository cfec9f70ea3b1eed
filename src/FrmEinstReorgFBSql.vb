Imports FirebirdSql.Data.FirebirdClient

''' <summary>
''' DBView: the tables of a Firebird database, the rows of a chosen table and any SQL statement
''' run on it. The database is FBDataBaseConnection_for_Reorg (a supplier database, set by
''' FrmEinstLieferanten) or the main database when that is Nothing (FrmEinstAllgemein).
''' </summary>
Public Class FrmEinstReorgFBSql

    ''' <summary>
    ''' The connection chosen in Load and used by every query and statement on this form; while it
    ''' is Nothing the execute handler does nothing.
    ''' </summary>
    Private Verbindung As FbConnection

    Private Sub FrmEinstReorgFBSql_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' FBDataBaseConnection_for_Reorg takes precedence, and FB_Tabellen is used only when it is
        ' Nothing.
        If IsNothing(FBDataBaseConnection_for_Reorg) Then
            Verbindung = FB_Tabellen
        Else
            Verbindung = FBDataBaseConnection_for_Reorg
        End If
        If IsNothing(Verbindung) Then
            lblDatenbank.Text = "Datenbank: keine Verbindung"
            Exit Sub
        End If
        lblDatenbank.Text = "Datenbank: " & New FbConnectionStringBuilder(Verbindung.ConnectionString).Database

        ' Firebird marks system relations with a nonzero rdb$system_flag (null counts as 0) and
        ' gives views a rdb$view_blr, so only user tables remain; trim removes the padding of the
        ' fixed-width name column.
        Dim Tabellen As DataTable = Abfrage("Select trim(rdb$relation_name) as TABELLE from rdb$relations where coalesce(rdb$system_flag, 0) = 0 and rdb$view_blr is null order by 1")
        ' Abfrage has already shown and logged the error when it returns Nothing, so the list
        ' simply stays empty.
        If IsNothing(Tabellen) Then Exit Sub
        For Each dr As DataRow In Tabellen.Rows
            lstTabellen.Items.Add(dr("TABELLE").ToString)
        Next
    End Sub

    Private Sub LstTabellen_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstTabellen.SelectedIndexChanged
        ' The event also fires when the selection is cleared, giving index -1, which is ignored.
        If lstTabellen.SelectedIndex < 0 Then Exit Sub
        txtSQL.Text = "Select * from " & lstTabellen.SelectedItem.ToString
        ' PerformClick runs the same path as the button, so choosing a table loads its rows into
        ' the grid at once.
        cmdSQLAusfuehren.PerformClick()
    End Sub

    ' A SELECT fills the grid; any other statement is executed and its row count shown.
    Private Sub CmdSQLAusfuehren_Click(sender As Object, e As EventArgs) Handles cmdSQLAusfuehren.Click
        Dim SQL As String = txtSQL.Text.Trim
        If SQL = "" Or IsNothing(Verbindung) Then Exit Sub
        lblErgebnis.Text = ""
        Cursor.Current = Cursors.WaitCursor
        ' The test runs on the trimmed text and ignores case, so " select" also fills the grid,
        ' while anything else goes through ExecuteNonQuery.
        If SQL.ToUpper.StartsWith("SELECT") Then
            Dim Ergebnis As DataTable = Abfrage(SQL)
            DGVDaten.DataSource = Ergebnis
            If Not IsNothing(Ergebnis) Then lblErgebnis.Text = Ergebnis.Rows.Count & " Datensätze"
        Else
            ' The earlier state is kept so Finally closes only a connection opened here and leaves
            ' an already open one open for other code.
            Dim WarOffen As Boolean = (Verbindung.State = ConnectionState.Open)
            Try
                If Not WarOffen Then Verbindung.Open()
                Using Cmd As New FbCommand(SQL, Verbindung)
                    Dim Anzahl As Integer = Cmd.ExecuteNonQuery()
                    ' A negative count is shown as plain "ausgeführt" instead of a number.
                    lblErgebnis.Text = If(Anzahl >= 0, Anzahl & " Datensätze geändert", "ausgeführt")
                End Using
                ' Only statements that succeeded reach this normal log entry; failures go to the
                ' error log together with the message.
                Protokoll.WriteEntry("DBView: " & SQL, 999)
            Catch ex As Exception
                Meldung = "Der SQL-Befehl konnte nicht ausgeführt werden:" & vbNewLine & ex.Message
                Protokoll.WriteErrorEntry("DBView: " & SQL & vbNewLine & Meldung)
                MessageBox.Show(Meldung)
            Finally
                If Not WarOffen Then Verbindung.Close()
            End Try
        End If
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Fill opens a closed connection itself and closes it again, so no explicit Open is needed
    ''' here. On failure the message is shown and logged, and Nothing is returned, which both
    ''' callers test for.
    ''' </summary>
    Private Function Abfrage(SQL As String) As DataTable
        Dim Tabelle As New DataTable
        Try
            Using Adapter As New FbDataAdapter(SQL, Verbindung)
                Adapter.Fill(Tabelle)
            End Using
        Catch ex As Exception
            Meldung = "Die Abfrage konnte nicht ausgeführt werden:" & vbNewLine & ex.Message
            Protokoll.WriteErrorEntry("DBView: " & SQL & vbNewLine & Meldung)
            MessageBox.Show(Meldung)
            Return Nothing
        End Try
        Return Tabelle
    End Function
End Class
