Imports System.IO
Imports FirebirdSql.Data.FirebirdClient
Imports FirebirdSql.Data.Isql
Imports FirebirdSql.Data.Services

''' <summary>
''' Firebird-Zugriff: Hauptdatenbank (FB_Tabellen), Programmparameter (eine Zeile je Parameter in
''' APPPARAMETER bzw. LIEFPARAMETER), Tabellen, Felder, Indizes und Generatoren. Ohne Verbindung
''' (Nothing) arbeiten alle Routinen auf FB_Tabellen.
''' </summary>
Module mdlFBDatenbank

    Public FBcsb As FbConnectionStringBuilder
    Public FBserver As String = ""
    ''' <summary>
    ''' Main connection, opened by FBConnectToDatabase. Every routine that gets Con = Nothing works
    ''' on it through FBVerbindung, so it must be set before any of them runs without an explicit
    ''' connection.
    ''' </summary>
    Public FB_Tabellen As FbConnection
    Public FB_EXECUTE As Boolean = False
    ''' <summary>
    ''' Holds one DataTable per name passed to FBFillDataset; each call empties and refills only the
    ''' table of that name.
    ''' </summary>
    Public FBDataset As New DataSet
    Public FBEQWP As FBEQWPResult
    Public FBHashProgrammParameter As New Hashtable
    ''' <summary>Gefundene Felder als "TABELLE.FELD"; wird je Lieferant geleert.</summary>
    Public FBExistsField_List As New List(Of String)

    ''' <summary>
    ''' FBParameterSpalte maps each member to a value column of the parameter table. STRING and
    ''' PASSWORD both fall through to STRINGVALUE, and FBGetProgrammParameter returns them as
    ''' String.
    ''' </summary>
    Public Enum FBProgramParameterType
        [STRING]
        [INTEGER]
        [BOOLEAN]
        [DOUBLE]
        [LONG]
        [DATE]
        PASSWORD
    End Enum

    ''' <summary>
    ''' FBFeldtyp turns these into SQL types. TEXT, MEMO and DOUBLE get their own spelling; every
    ''' other member is written under its enum name, e.g. SMALLINT as "SMALLINT" and TIMESTAMP as
    ''' "TIMESTAMP".
    ''' </summary>
    Public Enum FBFeldtypen
        TEXT
        MEMO
        [INTEGER]
        SMALLINT
        BIGINT
        [DOUBLE]
        [BOOLEAN]
        TIMESTAMP
    End Enum

    ''' <summary>
    ''' Input of FBDaSiScript_erstellen: Datenbankdateiname is the file name without extension, and
    ''' ProgrammName names the batch file.
    ''' </summary>
    Public Structure FBDasiScriptStruct
        Public Datenbankdateiname As String
        Public ProgrammName As String
    End Structure

    ''' <summary>
    ''' Returned by FBExecuteQueryWithParameter: Message is "" on success, otherwise the command
    ''' text followed by the error text.
    ''' </summary>
    Public Structure FBEQWPResult
        Public Result As Boolean
        Public Message As String
    End Structure

#Region "Verbindung und Datenbankprüfung"
    ''' <summary>
    ''' FB_Database_Check: legt im Embedded-Betrieb eine fehlende SellaTix.FDB an, legt immer eine
    ''' fehlende Lieferantenvorlage CommonAppDataFolder\DATENBANK\BLANKOLIEFERANT.FDB an (beide aus
    ''' den SQL-Dateien im Programmordner Datenbank) und öffnet dann FB_Tabellen.
    ''' </summary>
    Public Function FBConnectToDatabase(ByVal ConnectionString As String) As Boolean
        ' The connection string is parsed only to learn the server type and database path before
        ' any connection exists.
        Dim csb As New FbConnectionStringBuilder(ConnectionString)
        ' Only an embedded database is created here from the script; with a server the main
        ' database file is not created by this code.
        If csb.ServerType = FbServerType.Embedded Then
            FBDatenbankAnlegen(csb.Database, "SellaTix.sql")
        End If
        ' The supplier template is created whatever the server type, but only when its file is
        ' missing.
        FBDatenbankAnlegen(CommonAppDataFolder & "\DATENBANK\BLANKOLIEFERANT.FDB", "BLANKOLIEFERANT.sql")
        Try
            FB_Tabellen = New FbConnection(ConnectionString)
            FB_Tabellen.Open()
        Catch ex As Exception
            ' Meldung is left for the caller to show. A failed Open leaves FB_Tabellen holding the
            ' unopened connection object.
            Meldung = "Die Verbindung zur Datenbank: " & csb.Database & " konnte nicht hergestellt werden: " & ex.Message
            Protokoll.WriteErrorEntry("FBConnectToDatabase: " & Meldung)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>Embedded-Verbindungstext für eine Datenbankdatei (SYSDBA, Dialekt 3, Zeichensatz NONE).</summary>
    Private Function FBEmbeddedConnectionString(ByVal Datei As String) As String
        ' Pooling is off, so closing a connection releases the database file; FBDatenbankAnlegen
        ' needs that to delete a half-built file.
        Dim csb As New FbConnectionStringBuilder
        csb.Database = Datei
        csb.ServerType = FbServerType.Embedded
        csb.UserID = "SYSDBA"
        csb.Password = "masterkey"
        csb.Dialect = 3
        csb.Charset = "NONE"
        csb.Pooling = False
        Return csb.ToString
    End Function

    ''' <summary>Legt eine fehlende Datenbankdatei an und spielt das SQL-Skript ein; misslingt das, wird die Datei wieder gelöscht.</summary>
    Private Sub FBDatenbankAnlegen(ByVal Datei As String, ByVal Skriptname As String)
        ' An existing file is left untouched, even if it is empty or was never filled by the
        ' script.
        If File.Exists(Datei) Then Exit Sub
        Dim Verbindung As String = FBEmbeddedConnectionString(Datei)
        Try
            Directory.CreateDirectory(Path.GetDirectoryName(Datei))
            ' Page size 8192 and forced writes on; overwrite is off, which is harmless because the
            ' file was just checked to be missing.
            FbConnection.CreateDatabase(Verbindung, 8192, True, False)
            Using Con As New FbConnection(Verbindung)
                Con.Open()
                ' The script is read from the folder Datenbank beside the running program. A
                ' missing script throws, which leads to the cleanup below.
                Dim Skript As New FbScript(File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Datenbank", Skriptname)))
                ' Parse splits the script text into statements, which the batch then runs in order
                ' on the new connection.
                Skript.Parse()
                Dim Ausfuehrung As New FbBatchExecution(Con)
                Ausfuehrung.AppendSqlStatements(Skript)
                Ausfuehrung.Execute()
            End Using
            Protokoll.WriteEntry("FBDatenbankAnlegen: Die Datenbank " & Datei & " wurde angelegt.", 999)
        Catch ex As Exception
            Meldung = "Die Datenbank: " & Datei & " konnte nicht angelegt werden: " & ex.Message
            Protokoll.WriteErrorEntry("FBDatenbankAnlegen: " & Meldung)
            ' The half-built file is deleted, because the File.Exists test above would otherwise
            ' skip it on every later start and it would never be rebuilt.
            Try
                FbConnection.ClearAllPools()
                If File.Exists(Datei) Then File.Delete(Datei)
            Catch ex2 As Exception
            End Try
        End Try
    End Sub

    ''' <summary>Nothing steht für FB_Tabellen; eine geschlossene Verbindung wird geöffnet.</summary>
    Private Function FBVerbindung(ByVal Con As FbConnection) As FbConnection
        ' Nothing stands for FB_Tabellen. A closed connection is opened here and stays open after
        ' the call; this method does not close it.
        If Con Is Nothing Then Con = FB_Tabellen
        If Con.State = ConnectionState.Closed Then Con.Open()
        Return Con
    End Function
#End Region

#Region "SQL ausführen und lesen"
    ''' <summary>Führt SQL aus. Fehler (z.B. ein Trigger, den es schon gibt) werden nur protokolliert und in Info zurückgegeben.</summary>
    Public Sub FBExecuteSQLNonQuery(ByVal SQL As String, Optional ByVal Con As FbConnection = Nothing, Optional ByRef Info As String = "")
        ' Errors are not rethrown. Info receives the message only on failure, so a caller that
        ' passes "" can test for "" to detect success, as FBDDL does.
        Try
            Using Cmd As New FbCommand(SQL, FBVerbindung(Con))
                Cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            Info = ex.Message
            Protokoll.WriteEntry("FBExecuteSQLNonQuery: " & SQL & vbCrLf & ex.Message, 999)
        End Try
    End Sub

    ''' <summary>
    ''' A command without a connection runs on FB_Tabellen. The caller keeps ownership of Cmd and
    ''' must dispose it, as FBInitField does.
    ''' </summary>
    Public Function FBExecuteQueryWithParameter(ByVal Cmd As FbCommand) As FBEQWPResult
        Dim Ergebnis As FBEQWPResult
        Try
            Cmd.Connection = FBVerbindung(Cmd.Connection)
            Cmd.ExecuteNonQuery()
            Ergebnis.Result = True
            Ergebnis.Message = ""
        Catch ex As Exception
            Ergebnis.Result = False
            Ergebnis.Message = "FBExecuteQueryWithParameter: " & Cmd.CommandText & vbCrLf & ex.Message
            Protokoll.WriteErrorEntry(Ergebnis.Message)
        End Try
        Return Ergebnis
    End Function

    ''' <summary>
    ''' Füllt FBDataset.Tables(Tabellenname) neu, mit Primärschlüssel (für Rows.Find). Leeres SQL
    ''' liest die ganze Tabelle. Die Adapternummer und die übrigen Argumente werden nicht gebraucht.
    ''' </summary>
    Public Sub FBFillDataset(ByVal Tabellenname As String, ByVal AdapterNr As Integer, ByVal a As String, ByVal SQL As String, Optional ByVal b As String = "", Optional ByVal Con As FbConnection = Nothing, Optional ByVal c As Object = Nothing)
        ' An empty SQL reads the whole named table, e.g. Tabellenname "APPPARAMETER" gives "SELECT
        ' * FROM APPPARAMETER".
        If SQL = "" Then SQL = "SELECT * FROM " & Tabellenname
        Try
            ' Rows are cleared first, because Fill with a primary key only adds or updates rows;
            ' rows deleted in the database would otherwise stay in the DataTable.
            If FBDataset.Tables.Contains(Tabellenname) Then FBDataset.Tables(Tabellenname).Clear()
            Using Adapter As New FbDataAdapter(SQL, FBVerbindung(Con))
                ' AddWithKey loads the primary key into the schema, which Rows.Find needs. After a
                ' failed Fill the table may be empty or partly filled.
                Adapter.MissingSchemaAction = MissingSchemaAction.AddWithKey
                Adapter.Fill(FBDataset, Tabellenname)
            End Using
        Catch ex As Exception
            Protokoll.WriteErrorEntry("FBFillDataset: " & SQL & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>Erster Wert der ersten Zeile; Nothing ohne Zeile, bei NULL oder bei einem Fehler.</summary>
    Private Function FBErsterWert(ByVal SQL As String, ByVal Con As FbConnection) As Object
        Try
            Using Cmd As New FbCommand(SQL, FBVerbindung(Con))
                ' ExecuteScalar gives Nothing when there is no row and DBNull for a NULL value.
                ' Both become Nothing, as does an error, so callers cannot tell the three cases
                ' apart.
                Dim Wert As Object = Cmd.ExecuteScalar()
                If IsDBNull(Wert) Then Return Nothing
                Return Wert
            End Using
        Catch ex As Exception
            Protokoll.WriteEntry("FBErsterWert: " & SQL & vbCrLf & ex.Message, 999)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Vorgabe covers no row, NULL and error; any other value is returned as its ToString, e.g. 12
    ''' gives "12".
    ''' </summary>
    Public Function FBGetOneStringValue(ByVal SQL As String, ByVal Vorgabe As String, Optional ByVal Con As FbConnection = Nothing) As String
        Dim Wert As Object = FBErsterWert(SQL, Con)
        If Wert Is Nothing Then Return Vorgabe
        Return Wert.ToString
    End Function

    Public Function FBGetIDVALUE(ByVal SQL As String, Optional ByVal Con As FbConnection = Nothing) As Long
        Return FBGetLongVALUE(SQL, Con)
    End Function

    ''' <summary>
    ''' No row, NULL or an error gives 0. The CLng conversion runs outside FBErsterWert's Try, so a
    ''' value CLng cannot convert throws to the caller.
    ''' </summary>
    Public Function FBGetLongVALUE(ByVal SQL As String, Optional ByVal Con As FbConnection = Nothing) As Long
        Dim Wert As Object = FBErsterWert(SQL, Con)
        If Wert Is Nothing Then Return 0
        Return CLng(Wert)
    End Function

    Public Function FBGetIntegerVALUE(ByVal SQL As String, Optional ByVal Con As FbConnection = Nothing) As Integer
        Dim Wert As Object = FBErsterWert(SQL, Con)
        If Wert Is Nothing Then Return 0
        Return CInt(Wert)
    End Function

    ''' <summary>Zeilenzahl der Tabelle oder, wenn SQL angegeben ist, der Zeilen dieser Abfrage; 0 bei einem Fehler.</summary>
    Public Function FBGetRecordcount(ByVal Tabelle As String, Optional ByVal SQL As String = "", Optional ByVal Con As FbConnection = Nothing) As Integer
        ' Without SQL the table is counted with COUNT(*). With SQL the rows are read and counted
        ' one by one, so any SELECT works and the whole result is read. An error logs and returns
        ' the count reached so far.
        If SQL = "" Then Return FBGetIntegerVALUE("SELECT COUNT(*) FROM " & Tabelle, Con)
        Dim Anzahl As Integer = 0
        Try
            Using Cmd As New FbCommand(SQL, FBVerbindung(Con))
                Using Reader As FbDataReader = Cmd.ExecuteReader()
                    While Reader.Read()
                        Anzahl += 1
                    End While
                End Using
            End Using
        Catch ex As Exception
            Protokoll.WriteEntry("FBGetRecordcount: " & SQL & vbCrLf & ex.Message, 999)
        End Try
        Return Anzahl
    End Function

    Public Function FBGetMaxNummer(ByVal Tabelle As String, ByVal Feld As String, Optional ByVal Con As FbConnection = Nothing) As Long
        ' MAX over an empty table is NULL, which FBGetLongVALUE turns into 0.
        Return FBGetLongVALUE("SELECT MAX(" & Feld & ") FROM " & Tabelle, Con)
    End Function

    ''' <summary>Nächster Wert des Generators; ohne Generator MAX(Feld)+1.</summary>
    Public Function FBGetAutoInc(ByVal Tabelle As String, ByVal Feld As String, ByVal Generator As String, Optional ByVal Con As FbConnection = Nothing) As String
        ' GEN_ID(…, 1) advances the generator, so each call uses up a value even if it is never
        ' stored. If the query fails, e.g. because the generator does not exist, the result is
        ' MAX(Feld)+1: a maximum of 41 gives "42".
        Dim Wert As Object = FBErsterWert("SELECT GEN_ID(" & Generator & ", 1) FROM RDB$DATABASE", Con)
        If Wert Is Nothing Then Return (FBGetMaxNummer(Tabelle, Feld, Con) + 1).ToString
        Return Wert.ToString
    End Function
#End Region

#Region "Programmparameter"
    ''' <summary>
    ''' STRING, PASSWORD and any other unmatched type use STRINGVALUE.
    ''' </summary>
    Private Function FBParameterSpalte(ByVal Typ As FBProgramParameterType) As String
        Select Case Typ
            Case FBProgramParameterType.INTEGER : Return "INTVALUE"
            Case FBProgramParameterType.BOOLEAN : Return "BOOLVALUE"
            Case FBProgramParameterType.DOUBLE : Return "DBLVALUE"
            Case FBProgramParameterType.LONG : Return "LONGVALUE"
            Case FBProgramParameterType.DATE : Return "DATEVALUE"
            Case Else : Return "STRINGVALUE"
        End Select
    End Function

    ''' <summary>
    ''' Wert des Parameters (Name ohne Rücksicht auf Groß-/Kleinschreibung) aus der typgerechten
    ''' Spalte. Fehlt Tabelle, Zeile oder Wert: "", 0, False bzw. Date.MinValue.
    ''' </summary>
    Public Function FBGetProgrammParameter(ByVal Paraname As String, ByVal Typ As FBProgramParameterType, Optional ByVal Tabelle As String = "APPPARAMETER", Optional ByVal Con As FbConnection = Nothing) As Object
        Dim Wert As Object = Nothing
        Try
            ' The name is passed upper case, and FBSetProgrammParameter stores names upper case
            ' too. Lookup is therefore case-insensitive for every row written through that method.
            Using Cmd As New FbCommand("SELECT " & FBParameterSpalte(Typ) & " FROM " & Tabelle & " WHERE PARANAME = @PARANAME", FBVerbindung(Con))
                Cmd.Parameters.AddWithValue("@PARANAME", Paraname.ToUpper)
                Wert = Cmd.ExecuteScalar()
            End Using
        Catch ex As Exception
            Protokoll.WriteEntry("FBGetProgrammParameter: " & Paraname & " aus " & Tabelle & ": " & ex.Message, 999)
        End Try
        ' Leer covers no row, a NULL column and a failed query alike; the default for the type is
        ' then returned.
        Dim Leer As Boolean = Wert Is Nothing OrElse IsDBNull(Wert)
        Select Case Typ
            ' Example: an INTEGER parameter stored as 5 gives 5, and a missing one gives 0. A
            ' value the conversion cannot handle throws to the caller, since this Select is
            ' outside the Try.
            Case FBProgramParameterType.INTEGER : Return If(Leer, 0, CInt(Wert))
            Case FBProgramParameterType.BOOLEAN : Return If(Leer, False, CBool(Wert))
            Case FBProgramParameterType.DOUBLE : Return If(Leer, 0.0, CDbl(Wert))
            Case FBProgramParameterType.LONG : Return If(Leer, 0L, CLng(Wert))
            Case FBProgramParameterType.DATE : Return If(Leer, Date.MinValue, CDate(Wert))
            Case Else : Return If(Leer, "", CStr(Wert))
        End Select
    End Function

    ''' <summary>Schreibt den Wert in die Zeile des Parameters (Name groß); gibt es sie nicht, wird sie angelegt.</summary>
    Public Sub FBSetProgrammParameter(ByVal Paraname As String, ByVal Typ As FBProgramParameterType, ByVal Wert As Object, Optional ByVal Tabelle As String = "APPPARAMETER", Optional ByVal Con As FbConnection = Nothing)
        Dim Spalte As String = FBParameterSpalte(Typ)
        Try
            ' Nothing is written as SQL NULL.
            If Wert Is Nothing Then Wert = DBNull.Value
            ' The value is converted to the column's type before the write, e.g. BOOLEAN with
            ' "True" gives True. A failed conversion jumps to the Catch, and nothing is written.
            If Not IsDBNull(Wert) Then
                Select Case Typ
                    Case FBProgramParameterType.INTEGER : Wert = CInt(Wert)
                    Case FBProgramParameterType.BOOLEAN : Wert = CBool(Wert)
                    Case FBProgramParameterType.DOUBLE : Wert = CDbl(Wert)
                    Case FBProgramParameterType.LONG : Wert = CLng(Wert)
                    Case FBProgramParameterType.DATE : Wert = CDate(Wert)
                    Case Else : Wert = CStr(Wert)
                End Select
            End If
            Dim Verbindung As FbConnection = FBVerbindung(Con)
            Dim Anzahl As Integer
            ' An UPDATE is tried first; an affected-row count of 0 means there is no row with that
            ' name yet. Only the column of the given type is set, so a row created by the INSERT
            ' has NULL in the other value columns.
            Using Cmd As New FbCommand("UPDATE " & Tabelle & " SET " & Spalte & " = @WERT WHERE PARANAME = @PARANAME", Verbindung)
                Cmd.Parameters.AddWithValue("@WERT", Wert)
                Cmd.Parameters.AddWithValue("@PARANAME", Paraname.ToUpper)
                Anzahl = Cmd.ExecuteNonQuery()
            End Using
            If Anzahl = 0 Then
                Using Cmd As New FbCommand("INSERT INTO " & Tabelle & " (PARANAME, " & Spalte & ") VALUES (@PARANAME, @WERT)", Verbindung)
                    Cmd.Parameters.AddWithValue("@PARANAME", Paraname.ToUpper)
                    Cmd.Parameters.AddWithValue("@WERT", Wert)
                    Cmd.ExecuteNonQuery()
                End Using
            End If
        Catch ex As Exception
            Protokoll.WriteErrorEntry("FBSetProgrammParameter: " & Paraname & " in " & Tabelle & ": " & ex.Message)
        End Try
    End Sub
#End Region

#Region "Tabellen, Felder, Indizes, Generatoren"
    Public Function FBExistsTable(ByVal Tabelle As String, Optional ByVal Con As FbConnection = Nothing) As Boolean
        ' Firebird stores unquoted object names in upper case, which is why FBSystemAnzahl
        ' upper-cases the name. A failed query returns -1 and so gives False.
        Return FBSystemAnzahl("SELECT COUNT(*) FROM RDB$RELATIONS WHERE RDB$RELATION_NAME = @NAME", Tabelle, "", Con) > 0
    End Function

    ''' <summary>Neu = True fragt die Datenbank, sonst gilt ein Treffer aus FBExistsField_List.</summary>
    Public Function FBExistsField(ByVal Tabelle As String, ByVal Feld As String, Optional ByVal Con As FbConnection = Nothing, Optional ByVal Neu As Boolean = False) As Boolean
        ' Cache key, e.g. table Artikel and field Nr give "ARTIKEL.NR".
        Dim Schluessel As String = Tabelle.ToUpper & "." & Feld.ToUpper
        ' Only fields found to exist are cached, so a missing field is asked of the database again
        ' on every call.
        If Not Neu AndAlso FBExistsField_List.Contains(Schluessel) Then Return True
        ' Only a count of exactly 0 reports the field as missing. A failed query (-1) goes on to
        ' the True branch and is cached.
        If FBSystemAnzahl("SELECT COUNT(*) FROM RDB$RELATION_FIELDS WHERE RDB$RELATION_NAME = @NAME AND RDB$FIELD_NAME = @NAME2", Tabelle, Feld, Con) = 0 Then
            FBExistsField_List.Remove(Schluessel)
            Return False
        End If
        If Not FBExistsField_List.Contains(Schluessel) Then FBExistsField_List.Add(Schluessel)
        Return True
    End Function

    ''' <summary>Zählt Zeilen einer Systemtabelle zu (großgeschriebenen) Objektnamen; -1 bei einem Fehler.</summary>
    Private Function FBSystemAnzahl(ByVal SQL As String, ByVal Name As String, ByVal Name2 As String, ByVal Con As FbConnection) As Integer
        Try
            ' @NAME2 is added only for a non-empty Name2, so a query that uses @NAME2 must be
            ' given one.
            Using Cmd As New FbCommand(SQL, FBVerbindung(Con))
                Cmd.Parameters.AddWithValue("@NAME", Name.ToUpper)
                If Name2 <> "" Then Cmd.Parameters.AddWithValue("@NAME2", Name2.ToUpper)
                Return CInt(Cmd.ExecuteScalar())
            End Using
        Catch ex As Exception
            Protokoll.WriteEntry("FBSystemAnzahl: " & Name & " " & Name2 & ": " & ex.Message, 999)
            Return -1
        End Try
    End Function

    ''' <summary>Führt DDL aus; True bei Erfolg, ein Fehler wird protokolliert.</summary>
    Private Function FBDDL(ByVal SQL As String, ByVal Con As FbConnection) As Boolean
        ' Info starts as "", so it stays "" only when the statement ran without an exception.
        Dim Info As String = ""
        FBExecuteSQLNonQuery(SQL, Con, Info)
        Return Info = ""
    End Function

    ''' <summary>
    ''' Legt die Tabelle mit dem Schlüsselfeld, den Generator G&lt;Kuerzel&gt;_&lt;IDFeld&gt; und einen
    ''' Trigger an, der den Schlüssel beim Einfügen füllt. Gibt es die Tabelle schon: True.
    ''' </summary>
    Public Function FBCreateTable(ByVal Tabelle As String, ByVal Kuerzel As String, ByVal IDFeld As String, Optional ByVal Con As FbConnection = Nothing) As Boolean
        ' An existing table counts as success; its key field, generator and trigger are not
        ' checked.
        If FBExistsTable(Tabelle, Con) Then Return True
        If Not FBDDL("CREATE TABLE " & Tabelle & " (" & IDFeld & " INTEGER NOT NULL PRIMARY KEY)", Con) Then Return False
        ' The generator must exist before the trigger, whose body calls it; its result is not
        ' checked. Example: table LIEF, Kuerzel LF, IDFeld ID give generator GLF_ID and trigger
        ' TG_FOR_LIEF_ID.
        FBCreateGenerator(IDFeld, Kuerzel, Con)
        ' The trigger fills the key only when it is NULL, so an ID given explicitly on insert is
        ' kept.
        Return FBDDL("CREATE TRIGGER TG_FOR_" & Tabelle & "_" & IDFeld & " FOR " & Tabelle & " ACTIVE BEFORE INSERT POSITION 0 AS" & vbCrLf &
                     "BEGIN IF (NEW." & IDFeld & " IS NULL) THEN NEW." & IDFeld & " = GEN_ID(G" & Kuerzel & "_" & IDFeld & ", 1); END", Con)
    End Function

    Public Sub FBCreateGenerator(ByVal Feld As String, ByVal Kuerzel As String, Optional ByVal Con As FbConnection = Nothing)
        Dim Generator As String = "G" & Kuerzel & "_" & Feld
        ' The sequence is created only when the count is exactly 0; a failed query (-1) also skips
        ' the creation.
        If FBSystemAnzahl("SELECT COUNT(*) FROM RDB$GENERATORS WHERE RDB$GENERATOR_NAME = @NAME", Generator, "", Con) <> 0 Then Exit Sub
        FBDDL("CREATE SEQUENCE " & Generator, Con)
    End Sub

    Private Function FBFeldtyp(ByVal Typ As FBFeldtypen, ByVal Laenge As Integer) As String
        Select Case Typ
            ' A length of 0 or less gives VARCHAR(255); 40 gives VARCHAR(40).
            Case FBFeldtypen.TEXT : Return "VARCHAR(" & If(Laenge > 0, Laenge, 255) & ")"
            Case FBFeldtypen.MEMO : Return "BLOB SUB_TYPE TEXT"
            Case FBFeldtypen.DOUBLE : Return "DOUBLE PRECISION"
            Case Else : Return Typ.ToString
        End Select
    End Function

    ''' <summary>
    ''' Fügt das Feld an, wenn es fehlt. True, wenn es das Feld danach gibt; eine fehlende Tabelle
    ''' wird nicht angelegt (False). Die beiden Schalter werden nicht gebraucht.
    ''' </summary>
    Public Function FBCreateTableField(ByVal Tabelle As String, ByVal Feld As String, ByVal Typ As FBFeldtypen, ByVal b As Boolean, Optional ByVal Laenge As Integer = 0, Optional ByVal b2 As Boolean = False, Optional ByVal Con As FbConnection = Nothing) As Boolean
        ' A missing table gives False; nothing is created.
        If Not FBExistsTable(Tabelle, Con) Then Return False
        ' Neu = True bypasses the cache. A newly added field reaches the cache on the next
        ' FBExistsField call that finds it.
        If FBExistsField(Tabelle, Feld, Con, True) Then Return True
        Return FBDDL("ALTER TABLE " & Tabelle & " ADD " & Feld & " " & FBFeldtyp(Typ, Laenge), Con)
    End Function

    ''' <summary>Legt den Index an, wenn es ihn noch nicht gibt.</summary>
    Public Sub FBCreateTableFieldIndex(ByVal Tabelle As String, ByVal Feld As String, ByVal Indexname As String, ByVal Unique As Boolean, Optional ByVal Con As FbConnection = Nothing)
        ' Only the index name is checked; the table and field of an existing index with that name
        ' are not compared.
        If FBSystemAnzahl("SELECT COUNT(*) FROM RDB$INDICES WHERE RDB$INDEX_NAME = @NAME", Indexname, "", Con) <> 0 Then Exit Sub
        FBDDL("CREATE " & If(Unique, "UNIQUE ", "") & "INDEX " & Indexname & " ON " & Tabelle & " (" & Feld & ")", Con)
    End Sub

    ''' <summary>Setzt das Feld in allen Zeilen, in denen es NULL ist, auf Wert.</summary>
    Public Sub FBInitField(ByVal Tabelle As String, ByVal Feld As String, ByVal Typ As FBFeldtypen, ByVal Wert As Object, Optional ByVal Con As FbConnection = Nothing)
        If Not FBExistsField(Tabelle, Feld, Con, True) Then Exit Sub
        ' Con is passed as given; FBExecuteQueryWithParameter replaces Nothing with FB_Tabellen.
        ' Rows that already have a value are not changed.
        Dim Cmd As New FbCommand("UPDATE " & Tabelle & " SET " & Feld & " = @WERT WHERE " & Feld & " IS NULL", Con)
        Cmd.Parameters.AddWithValue("@WERT", Wert)
        FBExecuteQueryWithParameter(Cmd)
        ' The command is disposed here, because FBExecuteQueryWithParameter leaves that to its
        ' caller.
        Cmd.Dispose()
    End Sub

    Public Sub FBDeleteTable(ByVal Tabelle As String, Optional ByVal Con As FbConnection = Nothing)
        ' The dot in the prefix limits the removal to this table: dropping ART removes "ART.X" but
        ' not "ARTIKEL.NR". The cache is cleared even if the DROP fails.
        FBExistsField_List.RemoveAll(Function(s) s.StartsWith(Tabelle.ToUpper & "."))
        FBDDL("DROP TABLE " & Tabelle, Con)
    End Sub

    ''' <summary>Löscht das Feld, wenn es vorhanden ist.</summary>
    Public Sub FBDeleteTableField(ByVal Tabelle As String, ByVal Feld As String, Optional ByVal Con As FbConnection = Nothing)
        If Not FBExistsField(Tabelle, Feld, Con, True) Then Exit Sub
        ' The cache entry is removed before the DROP, so it is gone even if the DROP fails.
        FBExistsField_List.Remove(Tabelle.ToUpper & "." & Feld.ToUpper)
        FBDDL("ALTER TABLE " & Tabelle & " DROP " & Feld, Con)
    End Sub

    Public Sub FBDeleteTableContent(ByVal Tabelle As String, Optional ByVal Con As FbConnection = Nothing)
        ' Deletes every row. An error is only logged.
        FBExecuteSQLNonQuery("DELETE FROM " & Tabelle, Con)
    End Sub
#End Region

#Region "Sicherung und Komprimierung"
    ''' <summary>
    ''' Komprimiert eine Embedded-Datenbank: Sicherung nach Ziel (ist Ziel gleich Quelle, nach
    ''' Quelle.FBK), Rücksicherung über Quelle, Sicherungsdatei löschen. "-----" bei Erfolg, sonst
    ''' die Fehlermeldung. Keine Verbindung darf die Datei offen halten.
    ''' </summary>
    Public Function FBCompact_alt_nicht_mehr_verwenden(ByVal Quelle As String, ByVal Ziel As String) As String
        ' Example: Quelle = Ziel = C:\DB\A.FDB gives the backup file C:\DB\A.FDB.FBK.
        Dim Sicherung As String = If(Ziel = Quelle, Quelle & ".FBK", Ziel)
        Dim Verbindung As String = FBEmbeddedConnectionString(Quelle)
        Try
            ' Pooled connections are dropped so that none keeps the file open during backup and
            ' restore.
            FbConnection.ClearAllPools()
            Dim Backup As New FbBackup(Verbindung)
            Backup.BackupFiles.Add(New FbBackupFile(Sicherung))
            ' Verbose lässt Execute bis zum Ende des Dienstes warten.
            Backup.Verbose = True
            Backup.Execute()
            Dim Restore As New FbRestore(Verbindung)
            Restore.BackupFiles.Add(New FbBackupFile(Sicherung))
            ' Replace lets the restore overwrite Quelle in place.
            Restore.Options = FbRestoreFlags.Replace
            ' Uses the same page size that FBDatenbankAnlegen gives new databases.
            Restore.PageSize = 8192
            Restore.Verbose = True
            Restore.Execute()
            ' The backup file, and so Ziel as well when it differs from Quelle, is deleted only
            ' after a successful restore. On failure it stays on disk.
            File.Delete(Sicherung)
        Catch ex As Exception
            Meldung = "Die Datenbank: " & Quelle & " konnte nicht komprimiert werden: " & ex.Message
            Protokoll.WriteErrorEntry("FBCompact: " & Meldung)
            Return Meldung
        End Try
        Protokoll.WriteEntry("FBCompact: Die Datenbank " & Quelle & " wurde komprimiert.", 999)
        ' "-----" is the success marker; any other text is the error message.
        Return "-----"
    End Function

    ''' <summary>
    ''' Schreibt CommonAppDataFolder\Datenbank\&lt;ProgrammName&gt;_DaSi.bat: sichert die Datenbank
    ''' &lt;Datenbankdateiname&gt;.FDB (bzw. den Alias auf dem Server) mit gbak nach &lt;Datenbankdateiname&gt;.FBK.
    ''' </summary>
    Public Sub FBDaSiScript_erstellen(ByVal S As FBDasiScriptStruct)
        Dim Ordner As String = CommonAppDataFolder & "\Datenbank\"
        Dim Quelle As String = Ordner & S.Datenbankdateiname & ".FDB"
        ' For a server connection gbak gets the form host:path from the connection settings;
        ' otherwise it backs up the local file.
        If FBcsb IsNot Nothing AndAlso FBcsb.ServerType = FbServerType.Default Then Quelle = FBcsb.DataSource & ":" & FBcsb.Database
        ' The doubled quotes put quotes around both paths in the batch file, so paths with blanks
        ' work.
        Dim Skript As String = "@ECHO OFF" & vbCrLf &
            "REM Datensicherung " & S.ProgrammName & " - erstellt am " & Now.ToString & vbCrLf &
            "gbak -b -user SYSDBA -password masterkey """ & Quelle & """ """ & Ordner & S.Datenbankdateiname & ".FBK""" & vbCrLf
        Try
            ' The batch file is overwritten on every call. The folder is not created here, and a
            ' failed write is only logged.
            File.WriteAllText(Ordner & S.ProgrammName & "_DaSi.bat", Skript)
        Catch ex As Exception
            Protokoll.WriteErrorEntry("FBDaSiScript_erstellen: Das Datensicherungsskript konnte nicht geschrieben werden: " & ex.Message)
        End Try
    End Sub
#End Region

End Module
