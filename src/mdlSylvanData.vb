' Reads a tabular file into a DataTable named by the caller and adds it to the caller's DataSet,
' replacing any table of that name. Sylvan_Dateieinlesen is the entry point: it checks that the
' file exists, shows a wait cursor and branches on Dateityp, handing CSV/TXT to
' Sylvan_ImportTabCsvFast and XLS/XLSX to Sylvan_ImportTabExcelFast, while DBF and MDB are filled
' directly through Jet OLE DB. The two helpers return a text that starts with "Datensatzanzahl" on
' success, and the entry point decides success only by that prefix. Status and error texts go to
' the shared Meldung and, when set, to Protokoll; every failure ends in a message box and a False
' result.
Imports Sylvan.Data.Csv
Imports Sylvan.Data.Excel
Imports System.Data.OleDb
Imports System.Text
Imports System.IO
Imports System.Data.SqlClient
Module mdlSylvanData
    ''' <summary>
    ''' Parameter für das Sylvan CSV-Importmodul
    ''' </summary>
    Public Structure Sylvan_CSVImportDateiParams
        ''' <summary>
        ''' Dateiname der CSV-Datei inklusive Pfad
        ''' </summary>
        Public Quelldateiname As String
        ''' <summary>
        ''' Field delimiter for CSV/TXT; an unset Char (Chr(0)) makes Sylvan_ImportTabCsvFast use a
        ''' comma.
        ''' </summary>
        Public TRENNER As Char
        ''' <summary>
        ''' Wenn die CSV-Datei Felder hat, die durch Anführungszeichen gekennzeichnet sind, dann hier das Anführungszeichen (Quote, meist '"') setzen, sonst leer lassen
        ''' </summary>
        Public Quote As Char
        ''' <summary>
        ''' Chooses the branch in Sylvan_Dateieinlesen after ToUpper, so "csv" and "CSV" are equal;
        ''' only CSV, TXT, XLS, XLSX, DBF and MDB are accepted.
        ''' </summary>
        Public Dateityp As String
        ''' <summary>
        ''' Read by the CSV reader options, by the Excel schema choice and by Sylvan_CSVCountLines,
        ''' which subtracts one line for the header.
        ''' </summary>
        Public HasHeader As Boolean
        ''' <summary>
        ''' Must be set by the caller; every import path first removes a table named
        ''' ZielTabellenname from it and then adds the new one.
        ''' </summary>
        Public Zieldataset As DataSet
        ''' <summary>
        ''' Name der gewünschten Tabelle im DataSet (Im Kopfsatz der Access-Datei steht der Tabellenname)
        ''' </summary>
        Public ZielTabellenname As String
        ''' <summary>
        ''' Used only by the Excel import; when blank, no sheet is selected and the reader stays on
        ''' the sheet it starts with.
        ''' </summary>
        Public ExcelArbeitsblattname As String
        ''' <summary>
        ''' Enkodierung der CSV (UTF8, default, ...) oder Nothing
        ''' </summary>
        Public Encodierung As Encoding
        Public ImportVariante As Sylvan_CSVImportVariante
        ''' <summary>
        ''' Row limit for CSV only: 0 or less reads every row, a positive value stops after that
        ''' many rows and adds a full line count to the result text.
        ''' </summary>
        Public NurMaximal_Anzahl_Einlesen As Integer
        ''' <summary>
        ''' Used only by the Excel import: cleans header names and turns every column into a String
        ''' column.
        ''' </summary>
        Public Ersetze_Kopfspalten_Sonderzeichen_mit_Leerzeichen As Boolean
    End Structure

    Public Enum Sylvan_CSVImportVariante
        VARIANTE1 = 0
        VARIANTE2 = 1
    End Enum


#Region "Oldie-Ersatz-Methoden"

    ''' <summary>
    ''' Einlesen einer kommaseparierten Datei in eine DataTable form
    ''' </summary>
    ''' <param name="CSVStruktur">Sylvan_CSVImportDateiParams Objekt</param>
    ''' <returns>Meldung mit der Datensatzanzahl oder Fehlermeldung</returns>
    Public Function Sylvan_ImportTabCsvFast(ByVal CSVStruktur As Sylvan_CSVImportDateiParams) As String
        ' The structure arrives ByVal, so these defaults change only this call's copy and not the
        ' caller's variable.
        If CSVStruktur.Encodierung Is Nothing Then
            CSVStruktur.Encodierung = System.Text.Encoding.Default
        End If

        Dim csvReaderOptions As New CsvDataReaderOptions

        ' Comparing a Char with Nothing tests for Chr(0), the value of a field that was never
        ' assigned.
        If CSVStruktur.TRENNER = Nothing Then
            CSVStruktur.TRENNER = ","c
        End If
        csvReaderOptions.Delimiter = CSVStruktur.TRENNER

        If IsNothing(CSVStruktur.HasHeader) Then
            CSVStruktur.HasHeader = False
        End If
        csvReaderOptions.HasHeaders = CSVStruktur.HasHeader

        If IsNothing(CSVStruktur.Quote) Then
            CSVStruktur.Quote = Nothing
        End If

        csvReaderOptions.Quote = CSVStruktur.Quote
        ' 131072 bytes = 128 × 1024, the same buffer size as the StreamReader opened below.
        csvReaderOptions.BufferSize = 131072
        If IsNothing(CSVStruktur.NurMaximal_Anzahl_Einlesen) Then
            CSVStruktur.NurMaximal_Anzahl_Einlesen = -1
        End If


        Dim import_data_tab As New DataTable()
        import_data_tab.TableName = CSVStruktur.ZielTabellenname

        Dim zaehler_non_zero_cells As Integer = 0
        ' The old table is removed before reading, so if the read fails the DataSet is left
        ' without any table of this name.
        If CSVStruktur.Zieldataset.Tables.Contains(CSVStruktur.ZielTabellenname) Then
            CSVStruktur.Zieldataset.Tables.Remove(CSVStruktur.ZielTabellenname)
        End If
        Try

            ' The True argument lets a byte order mark at the start of the file override the given
            ' encoding.
            Using reader = New StreamReader(CSVStruktur.Quelldateiname, CSVStruktur.Encodierung, True, 131072)
                Using csv = CsvDataReader.Create(reader, csvReaderOptions)
                    ' Spalteninformationen werden automatisch aus der Kopfzeile bezogen.
                    For i = 0 To csv.FieldCount - 1
                        ' Every column is created as String, so all values are stored as text
                        ' regardless of their content.
                        import_data_tab.Columns.Add(csv.GetName(i), GetType(String))
                    Next

                    ' BeginLoadData suspends notifications, index upkeep and constraints while
                    ' rows are added; EndLoadData below turns them back on.
                    import_data_tab.BeginLoadData()

                    ' One array is reused for every record; Rows.Add copies its values into a new
                    ' row, so overwriting it on the next Read does not change earlier rows.
                    Dim values(csv.FieldCount - 1) As Object ' Platzhalter für jede Spalte.

                    Do While csv.Read()

                        csv.GetValues(values)
                        import_data_tab.Rows.Add(values)
                        ' Example: with a limit of 3 the counter reaches 3 after the third added
                        ' row and the loop ends, leaving exactly 3 rows.
                        If CSVStruktur.NurMaximal_Anzahl_Einlesen > 0 Then
                            zaehler_non_zero_cells = zaehler_non_zero_cells + 1
                            If zaehler_non_zero_cells = CSVStruktur.NurMaximal_Anzahl_Einlesen Then Exit Do
                        End If

                    Loop
                    import_data_tab.EndLoadData()
                End Using
            End Using

            CSVStruktur.Zieldataset.Tables.Add(import_data_tab)

        Catch ex As Exception
            ' Any exception yields a text without the "Datensatzanzahl" prefix, which the caller
            ' treats as failure; the table is then not added.
            Return "Ein Fehler ist aufgetreten beim Versuch die Excel Datei zu lesen: " & ex.Message
        End Try

        ' Without a limit the text holds only the row count; with a limit it also shows the file's
        ' total, e.g. "Datensatzanzahl: 3 / 1200".
        If CSVStruktur.NurMaximal_Anzahl_Einlesen < 1 Then

            Try
                Return "Datensatzanzahl: " & import_data_tab.Rows.Count
            Catch ex As Exception
                Return "Es gab einen Fehler die Anzahl an eingelesenen Datensätzen zu bekommen: " & ex.Message
            End Try
        Else
            ' Reads the whole file a second time just to count it, so a limit saves table memory
            ' but not reading time.
            Dim gesamt_selekt As Long = Sylvan_CSVCountLines(CSVStruktur)
            Return "Datensatzanzahl: " & import_data_tab.Rows.Count.ToString & " / " & gesamt_selekt.ToString
        End If


    End Function

    ''' <summary>
    ''' Counts text lines with ReadLine rather than parsed records, so a quoted field that spans
    ''' lines raises the count. Example: 5 lines with HasHeader = True gives 4.
    ''' </summary>
    Function Sylvan_CSVCountLines(ByVal CSVStruktur As Sylvan_CSVImportDateiParams) As Long
        Dim zeilenzahl As Long = 0

        If CSVStruktur.Encodierung Is Nothing Then
            CSVStruktur.Encodierung = System.Text.Encoding.Default
        End If

        Using metric = New StreamReader(CSVStruktur.Quelldateiname, CSVStruktur.Encodierung, True, 131072)
            Dim line As String
            line = metric.ReadLine

            Do Until line Is Nothing
                zeilenzahl = zeilenzahl + 1
                line = metric.ReadLine()

            Loop
        End Using

        If CSVStruktur.HasHeader = True Then zeilenzahl = zeilenzahl - 1

        Return zeilenzahl
    End Function

    Function Sylvan_ImportTabExcelFast(ByVal ExcelStruktur As Sylvan_CSVImportDateiParams) As String
        Dim excelReaderOptions As New ExcelDataReaderOptions
        Try
            ' The removal is wrapped so that any error here is ignored; an unset Zieldataset then
            ' fails at Tables.Add below and is reported through the Catch.
            If ExcelStruktur.Zieldataset.Tables.Contains(ExcelStruktur.ZielTabellenname) Then
                ExcelStruktur.Zieldataset.Tables.Remove(ExcelStruktur.ZielTabellenname)
            End If
        Catch ex As Exception

        End Try


        If IsNothing(ExcelStruktur.HasHeader) Then ExcelStruktur.HasHeader = False
        ' Without NoHeaders the reader's default schema takes the first row as column names.
        If Not ExcelStruktur.HasHeader Then excelReaderOptions.Schema = ExcelSchema.NoHeaders

        Dim import_data_tab As New DataTable()
        import_data_tab.TableName = ExcelStruktur.ZielTabellenname

        Try
            Using reader = ExcelDataReader.Create(ExcelStruktur.Quelldateiname, excelReaderOptions)

                ' A blank sheet name skips the lookup; a name that is not found raises an
                ' ArgumentException, which the outer Catch turns into the error text.
                If Not String.IsNullOrWhiteSpace(ExcelStruktur.ExcelArbeitsblattname) AndAlso Not reader.TryOpenWorksheet(ExcelStruktur.ExcelArbeitsblattname) Then
                    Throw New ArgumentException($"Das Worksheet '{ExcelStruktur.ExcelArbeitsblattname}' wurde in der Datei nicht gefunden.")
                End If

                ' DataTable.Load takes columns and rows from the reader in one pass.
                import_data_tab.Load(reader)
            End Using


            If ExcelStruktur.Ersetze_Kopfspalten_Sonderzeichen_mit_Leerzeichen Then
                For Each col As DataColumn In import_data_tab.Columns
                    Dim colName = col.ColumnName
                    ' Replaces space . : % $ ' " & and Chr(147) with an underscore, e.g. "Preis in
                    ' $" becomes "Preis_in__".
                    colName = colName.Replace(" "c, "_"c).Replace("."c, "_"c).Replace(":"c, "_"c).Replace("%"c, "_"c).Replace("$"c, "_"c).Replace("'"c, "_"c).Replace(""""c, "_"c).Replace("&"c, "_"c).Replace(Chr(147), "_"c)

                    ' If another column already carries the cleaned name, _1, _2 and so on are
                    ' appended until the name is free; e.g. "A.B" after an already renamed "A B"
                    ' becomes "A_B_1". Contains compares names case-insensitively.
                    Dim basename = colName
                    Dim x = 1
                    While import_data_tab.Columns.Contains(colName) AndAlso import_data_tab.Columns(colName) IsNot col
                        colName = $"{basename}_{x}"
                        x += 1
                    End While

                    ' hier kann man eventuell Datentypen setzen
                    col.DataType = GetType(String)
                    ' Renaming happens after the uniqueness loop, so the column never collides
                    ' with a sibling at the moment of assignment.
                    col.ColumnName = colName
                Next
            End If
            ' Marks the loaded rows as unchanged, so GetChanges or a later adapter update does not
            ' see them as new.
            import_data_tab.AcceptChanges()
            ExcelStruktur.Zieldataset.Tables.Add(import_data_tab)
            ' The "Datensatzanzahl" prefix is what Sylvan_Dateieinlesen checks to detect success.
            Return "Datensatzanzahl: " & import_data_tab.Rows.Count
        Catch ex As Exception
            Return "Ein Fehler ist aufgetreten beim Versuch die Excel Datei zu lesen: " & ex.Message
        End Try

    End Function


    ''' <summary>
    ''' Die Daten der ImportDateiParameter werden in der DataTable-Form eingelesen
    ''' </summary>
    ''' <param name="ImportDateiParameter">Siehe Sylvan_CSVImportDateiParams</param>
    Public Function Sylvan_Dateieinlesen(ByVal ImportDateiParameter As Sylvan_CSVImportDateiParams) As Boolean
        ' Index for the colon-replacing loop at Malende.
        Dim i As Integer

        'Die Datei existiert nicht,
        'Kehre wieder zurück und melde die Variablen
        'einen Fehler
        If Not File.Exists(ImportDateiParameter.Quelldateiname) Then

            ' Missing files go straight to malende2, where this text is shown in a message box and
            ' False is returned.
            Meldung = "Die Datei: " & vbCrLf & ImportDateiParameter.Quelldateiname & vbCrLf &
                      "existiert nicht.(Typ:" & ImportDateiParameter.Dateityp & ", Tabellenname:" & ImportDateiParameter.ZielTabellenname & ")"

            If Not IsNothing(Protokoll) Then Protokoll.WriteEntry("Dateieinlesen: " & Meldung, 999)

            GoTo malende2

        End If

        ' Every exit below, through Malende or malende2, resets the cursor to Default.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        ' Cleared so that malende2 shows a message box only when a step has set an error text.
        Meldung = ""

        ' A type not listed here is reported as an error with no import done.
        Select Case ImportDateiParameter.Dateityp.ToUpper

            'Import einer CSV-Datei
            Case "CSV", "TXT"

                ' Import settings are logged only when Protokoll is set; 999 is passed to
                ' WriteEntry in every call of this module.
                If Not IsNothing(Protokoll) Then

                    Meldung = "Einlesen: " & ImportDateiParameter.Quelldateiname & vbCrLf
                    Meldung = Meldung & "Trennzeichen: " & ImportDateiParameter.TRENNER & vbCrLf
                    Meldung = Meldung & "Hat Kopfzeile: " & IIf(ImportDateiParameter.HasHeader, "Ja", "Nein").ToString & vbCrLf
                    If StringNOTDBNull(ImportDateiParameter.Quote, "") <> "" Then
                        Meldung = Meldung & "Quote: " & ImportDateiParameter.Quote
                    End If

                    Protokoll.WriteEntry("Dateieinlesen: " & Meldung, 999)

                End If

                Dim resultmsg As String = Sylvan_ImportTabCsvFast(ImportDateiParameter)
                ' Success is judged only by the prefix of the helper's text, not by an exception
                ' or a flag.
                If resultmsg.StartsWith("Datensatzanzahl") Then
                    Meldung = "Erfolgreich: " & resultmsg
                    If Not IsNothing(Protokoll) Then
                        Protokoll.WriteEntry("Dateieinlesen: " & Meldung, 999)
                    End If
                Else
                    ' The hints name delimiter and header setting, the usual reasons for a CSV
                    ' read to fail.
                    Meldung = "Beim Importieren gab es eine Fehlermeldung: " & vbCrLf & "Stimmt das Trennzeichen?" & vbCrLf & "Ist die Einstellung bzgl. Kopfzeile korrekt?" & vbCrLf & resultmsg
                    If Not IsNothing(Protokoll) Then
                        Protokoll.WriteEntry("Dateieinlesen: " & Meldung, 999)
                    End If

                    GoTo malende2
                End If

            Case "XLS", "XLSX"


                If Not IsNothing(Protokoll) Then

                    Meldung = "Einlesen: " & ImportDateiParameter.Quelldateiname & vbCrLf

                    Protokoll.WriteEntry("Dateieinlesen: " & Meldung, 999)

                End If

                ' Same prefix test as for CSV; the Excel helper has already replaced the target
                ' table when it succeeds.
                Dim resultmsg As String = Sylvan_ImportTabExcelFast(ImportDateiParameter)
                If resultmsg.StartsWith("Datensatzanzahl") Then
                    Meldung = "Erfolgreich: " & resultmsg
                    If Not IsNothing(Protokoll) Then
                        Protokoll.WriteEntry("Dateieinlesen: " & Meldung, 999)
                    End If
                Else
                    Meldung = "Beim Importieren gab es eine Fehlermeldung: " & vbCrLf & resultmsg
                    If Not IsNothing(Protokoll) Then
                        Protokoll.WriteEntry("Dateieinlesen: " & Meldung, 999)
                    End If

                    GoTo malende2
                End If

            ' The Jet dBASE driver treats a folder as the database and each file in it as a table,
            ' hence the folder as Data Source and the file name in FROM.
            Case "DBF"

                If Not IsNothing(Protokoll) Then

                    Meldung = "Einlesen: " & ImportDateiParameter.Quelldateiname & vbCrLf

                    Protokoll.WriteEntry("Dateieinlesen: " & Meldung, 999)

                End If

                Dim verzeichnis As String = Path.GetDirectoryName(ImportDateiParameter.Quelldateiname)
                Dim dateiname As String = Path.GetFileName(ImportDateiParameter.Quelldateiname)
                Dim dateiname_nur As String = Path.GetFileNameWithoutExtension(ImportDateiParameter.Quelldateiname)

                '' oleDB-Datenbankverbindung aufbauen.

                Dim oledb_conn As OleDbConnection
                Dim oledb_adapt As OleDbDataAdapter
                Dim verbindung2 As String

                verbindung2 = "Provider=Microsoft.Jet.OLEDB.4.0;" &
                             "Data Source=" & verzeichnis & ";" &
                             "Extended Properties=dBASE IV;" &
                             "User ID=Admin;" &
                             "Password="

                Dim strFeld As String

                oledb_conn = New OleDbConnection(verbindung2)
                strFeld = "Select * From [" & dateiname & "]"

                oledb_adapt = New OleDbDataAdapter(strFeld, oledb_conn)

                Dim builder As New OleDbCommandBuilder(oledb_adapt)

                ' AddWithKey also takes key columns from the source into the schema of the filled
                ' table.
                oledb_adapt.MissingSchemaAction = MissingSchemaAction.AddWithKey

                Try
                    ' Removal errors are ignored; the empty table added next gives Fill a target
                    ' by name.
                    If ImportDateiParameter.Zieldataset.Tables.Contains(ImportDateiParameter.ZielTabellenname) Then
                        ImportDateiParameter.Zieldataset.Tables.Remove(ImportDateiParameter.ZielTabellenname)
                    End If

                Catch ex As Exception

                End Try

                Try
                    ImportDateiParameter.Zieldataset.Tables.Add(ImportDateiParameter.ZielTabellenname)
                Catch ex As Exception
                    Meldung = "Beim Importieren gab es eine Fehlermeldung beim Hinzufügen einer leeren Tabelle: " & vbCrLf & ex.Message
                    If Not IsNothing(Protokoll) Then Protokoll.WriteEntry("Dateieinlesen (DBF): " & Meldung, 999)

                    GoTo malende2
                End Try


                Try
                    ' The connection is not opened here; Fill opens and closes a closed connection
                    ' itself.
                    Dim numRowsUpdated As Integer = oledb_adapt.Fill(ImportDateiParameter.Zieldataset, ImportDateiParameter.ZielTabellenname)
                Catch ex As Exception
                    Meldung = "Beim Importieren gab es eine Fehlermeldung: " & vbCrLf & ex.Message & vbCrLf
                    ' The hint refers to the 8.3 file name limit of dBASE files under Jet.
                    Meldung = Meldung & "Hinweis: DBASE Dateinamen dürfen nur 8 Zeichen lang sein!"
                    If Not IsNothing(Protokoll) Then Protokoll.WriteEntry("Dateieinlesen (DBF): " & Meldung, 999)

                    GoTo malende2
                End Try

                'Die Verbindung wird geschlossen
                oledb_conn.Close()

            ' Unlike DBF, the connection is opened by hand here, because the table name must first
            ' be read from the file's schema.
            Case "MDB"


                Dim strFeld As String

                'Access-Datei einlesen
                Dim dateiname_nur As String = Path.GetFileNameWithoutExtension(ImportDateiParameter.Quelldateiname)

                ' oleDB-Datenbankverbindung aufbauen.
                Dim oledb_conn As OleDbConnection
                Dim oledb_adapt As OleDbDataAdapter
                Dim verbindung2 As String

                verbindung2 = "Provider=Microsoft.Jet.OLEDB.4.0;" &
                             "Data Source=" & ImportDateiParameter.Quelldateiname & ";"

                oledb_conn = New OleDbConnection(verbindung2)

                Try
                    oledb_conn.Open()
                Catch ex As Exception

                    oledb_conn.Dispose()

                    Meldung = "Fehler beim Versuch die Datei zu öffnen: " & vbCrLf
                    Meldung = Meldung & ex.Message

                    If Not IsNothing(Protokoll) Then Protokoll.WriteEntry("Dateieinlesen (MDB): " & Meldung, 999)

                    GoTo malende2
                End Try


                ' Den Namen der Tabelle aus dem Schema bekommen:
                Dim table As DataTable

                strFeld = ""

                Try

                    ' The fourth restriction "TABLE" limits the list to user tables, excluding
                    ' system tables and views.
                    table = oledb_conn.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})

                    Dim j As Integer
                    ' Each pass overwrites strFeld with TABLE_NAME (column 2), so with several
                    ' tables the last listed one is imported; with none strFeld stays empty and
                    ' the query fails at Fill.
                    For j = 0 To table.Rows.Count - 1
                        strFeld = table.Rows(j).ItemArray(2).ToString
                    Next

                Catch ex As Exception

                    oledb_conn.Dispose()

                    Meldung = "Fehler beim Versuch die Datei zu öffnen: " & vbCrLf
                    Meldung = Meldung & ex.Message

                    If Not IsNothing(Protokoll) Then Protokoll.WriteEntry("Dateieinlesen (MDB): " & Meldung, 999)

                    GoTo malende2
                Finally

                    ' Closing here lets Fill below open and close the connection on its own.
                    oledb_conn.Close()

                End Try

                Dim suchstr As String

                ' Table name in brackets, so names with spaces still work in the SELECT.
                suchstr = "SELECT * FROM([" & strFeld & "]);"
                oledb_adapt = New OleDbDataAdapter(suchstr, oledb_conn)

                Dim builder As New OleDbCommandBuilder(oledb_adapt)

                oledb_adapt.MissingSchemaAction = MissingSchemaAction.AddWithKey

                Try
                    If ImportDateiParameter.Zieldataset.Tables.Contains(ImportDateiParameter.ZielTabellenname) Then
                        ImportDateiParameter.Zieldataset.Tables.Remove(ImportDateiParameter.ZielTabellenname)
                    End If

                Catch ex As Exception

                End Try

                Try
                    ImportDateiParameter.Zieldataset.Tables.Add(ImportDateiParameter.ZielTabellenname)
                Catch ex As Exception
                    Meldung = "Beim Importieren gab es eine Fehlermeldung beim Hinzufügen einer leeren Tabelle: " & vbCrLf & ex.Message
                    If Not IsNothing(Protokoll) Then Protokoll.WriteEntry("Dateieinlesen (MDB): " & Meldung, 999)

                    GoTo malende2
                End Try

                Try
                    Dim numRowsUpdated As Integer = oledb_adapt.Fill(ImportDateiParameter.Zieldataset, ImportDateiParameter.ZielTabellenname)
                Catch ex As Exception
                    Meldung = "Beim Importieren gab es eine Fehlermeldung: " & vbCrLf & ex.Message
                    If Not IsNothing(Protokoll) Then Protokoll.WriteEntry("Dateieinlesen (MDB): " & Meldung, 999)

                    GoTo malende2
                End Try

                'Die Verbindung wird geschlossen
                oledb_conn.Close()

            ' Any other type ends in the error path with no import done.
            Case Else
                Meldung = "Unbekannter Dateityp: " & ImportDateiParameter.Dateityp
                GoTo malende2

        End Select

' Reached only by falling through after a successful branch; colons in column names are replaced
' with underscores, and errors for a single column are ignored.
Malende:

        'Doppelpunkte in den Spaltennamen durch Unterstriche ersetzen,
        'da sie Probleme bereiten
        For i = 0 To ImportDateiParameter.Zieldataset.Tables(ImportDateiParameter.ZielTabellenname).Columns.Count - 1

            Try

                'Prüfen, ob ein Doppelpunkt im Feldnamen ist
                If CType((ImportDateiParameter.Zieldataset.Tables(ImportDateiParameter.ZielTabellenname).Columns(i).ColumnName), System.String).Contains(":") = True Then

                    'Ersetzen des Doppelpunktes
                    ImportDateiParameter.Zieldataset.Tables(ImportDateiParameter.ZielTabellenname).Columns(i).ColumnName = Replacestr(ImportDateiParameter.Zieldataset.Tables(ImportDateiParameter.ZielTabellenname).Columns(i).ColumnName, ":", "_")

                End If

            Catch ex As Exception

            End Try

        Next

        ' Success path: cursor back to normal and True returned.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        Return True

' Shared failure exit reached by every GoTo above.
malende2:

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        ' An empty Meldung means no message is shown, although False is still returned.
        If Meldung <> "" Then
            MessageBox.Show(Meldung, "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End If

        Return False

    End Function

#End Region

End Module
