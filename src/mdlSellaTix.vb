' Holds the program's global state and its shared helper routines: startup, Firebird connection
' setup, the licence check, price list downloads, batch execution, per-supplier schema migration,
' syncing field assignments from the ERP tables, and List & Label lookup fields. The main database
' is configured once into the shared builder FBcsb. Each supplier database is opened into
' FB_CON_LieferantTabelle by FBLieferantTabelleOeffnen. Several later helpers
' (GetImportFeldNoUpdateValue, GetFXFormel_Wunsch, GetKalkZuschlagKalkulation,
' GetQuelldateiCSVIWerte, Feldzuweisungsliste_BP_aktualisieren) query that connection, so it must
' be opened first. Main starts the message loop without a main form, so the process ends only
' through Programm_beenden, whose End statement stops it outright.
Imports System.Threading
Imports BpNT
Imports System.Data.Common
Imports System.IO
Imports System.Net
Imports System.Data.OleDb
Imports System.Text
Imports combit.ListLabel19
Imports System.Environment
Imports FirebirdSql.Data.FirebirdClient
Imports System.Web.HttpUtility
Imports Sylvan.Data.Csv

Module mdlSellaTix

    Public Const InterneProgrammVersionNummer_Lang = 3613001
    Public Const InterneProgrammVersionNummerKurz = 3613
    Public Const LieferantDBVersion = 1
    ''' <summary>
    ''' Remembers the target field for which LL_Define_Fields last built its lookup list. A repeated
    ''' call for the same field then returns at once. Only the names LL_Define_Fields accepts are
    ''' ever stored here.
    ''' </summary>
    Public LL_Define_Fields_LastField As String
    Public LL_Define_Fields_LastRow As DataRow
    Public Const MindestDatum As String = "03.08.2025"
    Public BPParameter_ID As Long
    Public BPParameter2_ID As Long
    ''' <summary>
    ''' One green and one red member for each letter A to Z, 52 members in all, declared in letter
    ''' order. DGVStatus_Eintragen takes one as its Bildnummer argument.
    ''' </summary>
    Enum Lettericon
        AGREEN
        ARED
        BGREEN
        BRED
        CGREEN
        CRED
        DGREEN
        DRED
        EGREEN
        ERED
        FGREEN
        FRED
        GGREEN
        GRED
        HGREEN
        HRED
        IGREEN
        IRED
        JGREEN
        JRED
        KGREEN
        KRED
        LGREEN
        LRED
        MGREEN
        MRED
        NGREEN
        NRED
        OGREEN
        ORED
        PGREEN
        PRED
        QGREEN
        QRED
        RGREEN
        RRED
        SGREEN
        SRED
        TGREEN
        TRED
        UGREEN
        URED
        VGREEN
        VRED
        WGREEN
        WRED
        XGREEN
        XRED
        YGREEN
        YRED
        ZGREEN
        ZRED
    End Enum
    ''' <summary>
    ''' Result of PreislisteDownload. Meldung carries the text of the error that aborted the call
    ''' and is empty once the loop has finished. Anzahl counts the files that downloaded
    ''' successfully.
    ''' </summary>
    Structure PreislisteDownloadStat
        Dim Meldung As String
        Dim Anzahl As Integer
    End Structure

    ''' <summary>
    ''' Licence data. Lizenzcheck fills Endedatum, Mindestversion and IST_Demoversion from the
    ''' decrypted licence file.
    ''' </summary>
    Structure Lizenzdaten
        Dim KdNr As String
        Dim KdName As String
        Dim KDOrt As String
        Dim Programmversion As String
        Dim Endedatum As DateTime
        Dim Programmname As String
        Dim IST_Demoversion As Boolean
        Dim Mindestversion As Integer
    End Structure
    ''' <summary>
    ''' Start options for one program run. The module keeps a single instance in
    ''' Programmstartparameter.
    ''' </summary>
    Structure ProgrammstartPrms
        Dim Download As Boolean
        Dim Reorganisieren As Boolean
        Dim PreislisteImportieren As Boolean
        Dim PreislisteMitSperren As Boolean
        Dim Bilder As Boolean
        Dim Dokument As Boolean
        Dim Realtimelink As Boolean
        Dim Stueckliste As Boolean
        Dim Zubehoer As Boolean
        Dim Lieferant As String

        Dim Compact As Boolean
        Dim ReorgMatching As Boolean
    End Structure
    ''' <summary>
    ''' Created along with the module's other field initialisers, so one download form instance
    ''' exists for the module's whole lifetime.
    ''' </summary>
    Public frmdownload As FrmDownload = New FrmDownload

    Public Gerade_Gestartet As Boolean = True
    Public Programmstartparameter As ProgrammstartPrms
    Public SelvolioLizenz As Lizenzdaten
    ''' <summary>
    ''' Result of the licence check. Lizenzcheck sets this to True only when company name, postcode,
    ''' customer number and end date in the licence file all pass. Every other path leaves it False.
    ''' </summary>
    Public Lizenz As Boolean = False
    Public frmhauptform As FrmHauptform
    Public frmlogin As FrmLogin
    Public frmVorschau As FrmVorschau
    Public frmSplashscreennn As FrmSplashScreen
    Public DS_PREISLISTE As DataSet
    ''' <summary>
    ''' Connection to the supplier database currently in use. FBLieferantTabelleOeffnen assigns a
    ''' new connection on every successful call. NeueDBFelder_Lieferanten closes it after each
    ''' supplier.
    ''' </summary>
    Public FB_CON_LieferantTabelle As FbConnection
    ''' <summary>
    ''' Used only inside FBGetMasterAdrNr, which opens, reads from, closes and disposes it in one
    ''' call.
    ''' </summary>
    Public FB_CON_LieferantTabelle2 As FbConnection
    Public FBDataset_Lieferant As DataSet = New DataSet
    ''' <summary>
    ''' A VB array bound of 100 gives 101 adapters, indexed 0 to 100.
    ''' </summary>
    Public FBDataAdapter_Lieferant(100) As FbDataAdapter
    Public DGV_ImportStatusTable As DataTable
    Public DGVDataset As DataSet = New DataSet

    Public DebugMax As Boolean = False
#Region "Launch, Ende ..."
    ''' <summary>
    ''' Startet die Applikation.
    ''' </summary>
    Public Sub Main()

        Application.EnableVisualStyles()
        Application.DoEvents()

        ' The login form is shown modelessly and Application.Run is called without a form. Closing
        ' a window therefore does not end the message loop; the process ends through
        ' Programm_beenden.
        Dim Loginformular As New FrmLogin
        Loginformular.Show()
        Application.Run()

    End Sub
    ''' <summary>
    ''' Fills the shared builder FBcsb for the main database. Without the INI file, or with an empty
    ''' FBServer entry, it uses the embedded file under CommonAppDataFolder. Otherwise it uses
    ''' server mode, and only after the server answers a ping. A failed or throwing ping calls
    ''' Programm_Abbruch, which ends the process, so server settings are applied only after a
    ''' successful ping.
    ''' </summary>
    Public Sub FB_Database_Connectionstring()

        Dim checkserver As Boolean
        Dim DatabaseAlias As String

        FBcsb = New FirebirdSql.Data.FirebirdClient.FbConnectionStringBuilder

        ' The INI decides between server and embedded mode. Its absence is not an error; it simply
        ' selects the embedded database.
        Dim DBFile = CommonAppDataFolder + "\Datenbank\SellaTix.INI"

        Dim Zugriffsart As String

        DatabaseAlias = ""
        ' Without the file, DatabaseAlias stays empty and FBserver keeps whatever value it already
        ' had. Neither is used on the embedded branch.
        If File.Exists(DBFile) = False Then
            Zugriffsart = "EMBEDDED"
            Protokoll.WriteEntry("FB_Database_Connectionstring: Datenbankzugriff erfolgt über Embedded Database", 999)
        Else
            Dim INI As INIAccess = New INIAccess
            FBserver = INI.INIRead(DBFile, "Database", "FBServer", "")
            DatabaseAlias = INI.INIRead(DBFile, "Database", "DATABASEALIAS", "")
            ' An INI that exists but has an empty FBServer in section Database is treated exactly
            ' like a missing INI.
            If FBserver = "" Then
                Zugriffsart = "EMBEDDED"
                Protokoll.WriteEntry("FB_Database_Connectionstring: Ini Datei gefunden - aber kein Datenbankserver hinterlegt. Datenbankzugriff erfolgt über Embedded Database", 999)
            Else

                Try
                    ' The ping waits 250 milliseconds. A host that blocks ICMP counts as
                    ' unreachable here even when Firebird itself would accept connections.
                    checkserver = My.Computer.Network.Ping(FBserver, 250)
                    If checkserver = False Then
                        Meldung = "Der FBSERVER: " + FBserver + " kann nicht angepingt werden - evtl. besteht kein Zugriff auf den Rechner." & vbCrLf & "Prüfen Sie die INI Datei."
                        Protokoll.WriteErrorEntry("FB_Database_Connectionstring: " + Meldung)
                        MessageBox.Show(Meldung)
                        ' Programm_Abbruch reaches the End statement in Programm_beenden, so the
                        ' process stops here and Zugriffsart is never set to SERVER.
                        Programm_Abbruch()
                    End If
                Catch ex As Exception
                    Meldung = "Der FBSERVER: " + FBserver + " kann nicht angepingt werden - evtl. besteht kein Zugriff auf den Rechner." & vbCrLf & "Prüfen Sie die INI Datei."
                    Protokoll.WriteErrorEntry("FB_Database_Connectionstring: " + Meldung)
                    MessageBox.Show(Meldung)
                    Programm_Abbruch()
                End Try

                Zugriffsart = "SERVER"
            End If
        End If

        If Zugriffsart = "SERVER" Then
            If DatabaseAlias = "" Then
                ' Without DATABASEALIAS in the INI, the alias SellaTix is used.
                DatabaseAlias = "SellaTix"
            End If
            FBcsb.Database = DatabaseAlias
            FBcsb.ServerType = FirebirdSql.Data.FirebirdClient.FbServerType.Default
            FBcsb.DataSource = FBserver
            ' The main database always uses port 3050. Supplier databases, in contrast, take their
            ' port from the DBServerPort parameter in FBLieferantTabelleOeffnen.
            FBcsb.Port = 3050
            FBcsb.Charset = "NONE"
            ' With pooling on, the 30-second ConnectionLifeTime limits how long a returned pooled
            ' connection may be reused.
            FBcsb.ConnectionLifeTime = 30
            FBcsb.Pooling = True
            Meldung = "Datenbankserver: " + FBserver + " - Alias: " + DatabaseAlias
            Protokoll.WriteEntry("FB_Database_Connectionstring: " + Meldung, 999)

        Else

            ' Embedded mode opens the file directly from the data folder, with pooling off, and
            ' sets no server, port or charset.
            FBcsb.Database = CommonAppDataFolder + "\Datenbank\SellaTix.FDB"
            FBcsb.ServerType = FirebirdSql.Data.FirebirdClient.FbServerType.Embedded
            FBcsb.Pooling = False
            Meldung = "Embedded Datenbank wird verwendet."
            Protokoll.WriteEntry("FB_Database_Connectionstring: " + Meldung, 999)
        End If


        ' The same fixed SYSDBA login and SQL dialect 3 apply to both server and embedded mode.
        FBcsb.UserID = "SYSDBA"
        FBcsb.Password = "masterkey"
        FBcsb.Dialect = 3

    End Sub
#End Region
    ''' <summary>
    ''' Kept as a separate name for the abort paths. It does nothing beyond Programm_beenden, which
    ''' ends the process.
    ''' </summary>
    Public Sub Programm_Abbruch()
        Programm_beenden()
    End Sub
    ''' <summary>
    ''' Opens the database of the supplier with the given ID into FB_CON_LieferantTabelle. Returns
    ''' True only when Open succeeds. An unreachable server, a missing embedded file or an Open
    ''' exception each show a message box, log the reason and return False. A successful call
    ''' replaces the shared connection, and the caller closes it when finished, as
    ''' NeueDBFelder_Lieferanten does.
    ''' </summary>
    Public Function FBLieferantTabelleOeffnen(ByVal LieferantID As Integer) As Boolean

        Dim AktZugriffsart As String = ""
        Dim IDBAlias As String = ""
        Dim checkserver As Boolean
        Dim FBServerIP As String = ""
        Dim FBServerPort As String = ""
        Dim DBFilename As String = ""
        ' Access mode, server IP and port come from the main database's program parameters; alias
        ' and file path come from the supplier's row. Only the exact text FBSERVER, in any case,
        ' selects server mode. Any other value, including empty, selects embedded mode.
        AktZugriffsart = FBGetProgrammParameter("DBZugriffsart", FBProgramParameterType.STRING)
        AktZugriffsart = AktZugriffsart.ToUpper
        FBServerIP = FBGetProgrammParameter("DBServerIP", FBProgramParameterType.STRING)
        FBServerPort = FBGetProgrammParameter("DBServerPort", FBProgramParameterType.STRING)
        ' The ID is an Integer, so concatenating it into the SQL needs no quoting. The second
        ' argument is what FBGetOneStringValue falls back to, as FBGetMasterAdrNr's prefix check
        ' shows.
        IDBAlias = FBGetOneStringValue("Select Lieferanten.Datenbankalias from Lieferanten where Lieferanten.id=" & LieferantID.ToString & ";", "FEHLERFEHLERFEHLER")
        DBFilename = FBGetOneStringValue("Select Lieferanten.Datenbankpfad from Lieferanten where Lieferanten.id=" & LieferantID.ToString & ";", "FEHLERFEHLERFEHLER")

        Dim FBcsb As New FirebirdSql.Data.FirebirdClient.FbConnectionStringBuilder
        If AktZugriffsart = "FBSERVER" Then
            Try
                checkserver = My.Computer.Network.Ping(FBServerIP, 250)
                If checkserver = False Then
                    Meldung = "Der Datenbankserver: " + FBServerIP + " kann nicht angepingt werden - evtl. besteht kein Zugriff auf den Rechner." & vbCrLf & "Prüfen Sie die Einstellungen in den Programmoptionen."
                    Protokoll.WriteErrorEntry("FBLieferantTabelleOeffnen: " + Meldung)
                    MessageBox.Show(Meldung, "DATENBANKSERVER nicht erreichbar.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                    Return False
                End If
            Catch ex As Exception
                Meldung = "Der Datenbankserver: " + FBServerIP + " kann nicht angepingt werden - evtl. besteht kein Zugriff auf den Rechner." & vbCrLf & "Prüfen Sie die Einstellungen in den Programmoptionen."
                Protokoll.WriteErrorEntry("FBLieferantTabelleOeffnen: " + Meldung)
                MessageBox.Show(Meldung, "DATENBANKSERVER nicht erreichbar.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                Return False
            End Try

            FBcsb.Database = IDBAlias
            FBcsb.ServerType = FirebirdSql.Data.FirebirdClient.FbServerType.Default
            FBcsb.DataSource = FBServerIP
            ' CInt throws on an empty or non-numeric DBServerPort. This line lies outside any Try,
            ' so such an exception reaches the caller instead of producing False.
            FBcsb.Port = CInt(FBServerPort)
            FBcsb.Charset = "NONE"
            FBcsb.ConnectionLifeTime = 30
            FBcsb.Pooling = True
            Meldung = "Datenbankserver: " + FBServerIP + " - Alias: " + IDBAlias
            Protokoll.WriteEntry("FBLieferantTabelleOeffnen: " + Meldung, 999)
        Else
            ' Embedded mode requires the stored path to exist. Any value that is not an existing
            ' file, including the lookup's fallback text, ends here with False.
            If Not File.Exists(DBFilename) Then
                Meldung = "Die Datenbankdatei: " + DBFilename + " existiert nicht. Bitte prüfen Sie die Einstellungen bei dem entsprechenden Lieferant."
                Protokoll.WriteErrorEntry("FBLieferantTabelleOeffnen: " + Meldung)
                MessageBox.Show(Meldung, "Datenbankdatei nicht vorhanden.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                Return False
            End If

            FBcsb.Database = DBFilename
            FBcsb.ServerType = FirebirdSql.Data.FirebirdClient.FbServerType.Embedded
            FBcsb.Pooling = False
            FBcsb.Charset = "NONE"
            Meldung = "Embedded Datenbank wird verwendet."
            Protokoll.WriteEntry("FBLieferantTabelleOeffnen: " + Meldung, 999)
        End If
        FBcsb.UserID = "SYSDBA"
        FBcsb.Password = "masterkey"
        FBcsb.Dialect = 3
        Try
            ' A new connection object is created for each call, with the builder settings from the
            ' selected branch.
            FB_CON_LieferantTabelle = New FirebirdSql.Data.FirebirdClient.FbConnection(FBcsb.ToString)
            FB_CON_LieferantTabelle.Open()
        Catch sysex As System.SystemException

            Meldung = "Beim Versuch, eine Verbindung zur Datenbank herzustellen, ist ein Fehler aufgetreten: " & vbCrLf
            ' Messages containing this Firebird error number get extra hints about a locked file
            ' and a stopped server service. The raw message and the calling procedure are appended
            ' in every case.
            If InStr(sysex.Message, "335544344") > 0 Then
                Meldung = Meldung & vbCrLf & "IO Fehler - Evtl. ist die Datei gerade von einem anderen Programm in Benutzung..."
                Meldung = Meldung & vbCrLf & "Beim Einsatz eines Firebird Servers prüfen Sie bitte, ob der Serverdienst gestartet ist."
            End If
            Meldung = Meldung & vbCrLf & sysex.Message & vbCrLf & GetCallingProcedure()
            Protokoll.WriteEntry("FBLieferantTabelleOeffnen: " + Meldung, 999)
            MessageBox.Show(Meldung, "Keine Verbindung zur DB möglich", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Return False

        End Try

        Return True
    End Function
    ''' <summary>
    ''' Looks up a supplier by its short code, opens that supplier's database into
    ''' FB_CON_LieferantTabelle2, and returns the BPADRNR value from its LIEFPARAMETER table. The
    ''' connection is closed and disposed again before returning. Every failure before the read
    ''' shows a message and returns an empty string, so callers must treat an empty result as
    ''' failure.
    ''' </summary>
    Public Function FBGetMasterAdrNr(ByVal Masterkuerzel As String) As String

        Dim Select_Statement As String
        Dim AktZugriffsart As String = ""
        Dim IDBAlias As String = ""
        Dim checkserver As Boolean
        Dim FBServerIP As String = ""
        Dim FBServerPort As String = ""
        Dim DBFilename As String = ""
        Dim Fehlermeldung As String = ""
        ' Single quotes are doubled because the code is placed inside quoted SQL literals. For
        ' example, O'Neil becomes O''Neil.
        Dim KuerzelSQL As String = Replace(Masterkuerzel, "'", "''")


        AktZugriffsart = FBGetProgrammParameter("DBZUGRIFFSART", FBProgramParameterType.STRING)
        AktZugriffsart = AktZugriffsart.ToUpper
        FBServerIP = FBGetProgrammParameter("DBSERVERIP", FBProgramParameterType.STRING)
        FBServerPort = FBGetProgrammParameter("DBSERVERPORT", FBProgramParameterType.STRING)


        ' The error text doubles as the lookup's fallback value. The checks further down recognise
        ' a failed lookup by its leading words.
        Fehlermeldung = "Kann den Datenbankalias für den Lieferant mit dem Kürzel: " + Masterkuerzel + " nicht finden."
        IDBAlias = FBGetOneStringValue("Select Lieferanten.Datenbankalias from Lieferanten where Lieferanten.kuerzel='" + KuerzelSQL + "';", Fehlermeldung)
        Fehlermeldung = "Kann den Datenbankpfad für den Lieferant mit dem Kürzel: " + Masterkuerzel + " nicht finden."
        DBFilename = FBGetOneStringValue("Select Lieferanten.Datenbankpfad from Lieferanten where Lieferanten.kuerzel='" + KuerzelSQL + "';", Fehlermeldung)

        Dim FBcsb As New FirebirdSql.Data.FirebirdClient.FbConnectionStringBuilder
        If AktZugriffsart = "FBSERVER" Then
            ' Server mode only checks the alias lookup, and embedded mode only checks the path
            ' lookup. A missing value for the unused mode does no harm.
            If IDBAlias.StartsWith("Kann den Daten") Then
                Meldung = IDBAlias
                Protokoll.WriteErrorEntry("FBLieferantTabelleOeffnen: " + Meldung)
                MessageBox.Show(Meldung, "Datenbankdatei nicht vorhanden.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                Return ""
            End If

            Try
                checkserver = My.Computer.Network.Ping(FBServerIP, 250)
                If checkserver = False Then
                    Meldung = "Der Datenbankserver: " + FBServerIP + " kann nicht angepingt werden - evtl. besteht kein Zugriff auf den Rechner." & vbCrLf & "Prüfen Sie die Einstellungen in den Programmoptionen."
                    Protokoll.WriteErrorEntry("FBLieferantTabelleOeffnen: " + Meldung)
                    MessageBox.Show(Meldung, "DATENBANKSERVER nicht erreichbar.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                    Return ""
                End If
            Catch ex As Exception
                Meldung = "Der Datenbankserver: " + FBServerIP + " kann nicht angepingt werden - evtl. besteht kein Zugriff auf den Rechner." & vbCrLf & "Prüfen Sie die Einstellungen in den Programmoptionen."
                Protokoll.WriteErrorEntry("FBLieferantTabelleOeffnen: " + Meldung)
                MessageBox.Show(Meldung, "DATENBANKSERVER nicht erreichbar.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                Return ""
            End Try


            FBcsb.Database = IDBAlias
            FBcsb.ServerType = FirebirdSql.Data.FirebirdClient.FbServerType.Default
            FBcsb.DataSource = FBServerIP
            FBcsb.Port = CInt(FBServerPort)
            FBcsb.Charset = "NONE"
            FBcsb.ConnectionLifeTime = 30
            FBcsb.Pooling = True
            Meldung = "Datenbankserver: " + FBServerIP + " - Alias: " + IDBAlias
            Protokoll.WriteEntry("FBLieferantTabelleOeffnen: " + Meldung, 999)
        Else
            ' A failed path lookup is caught by its prefix before File.Exists, so the user sees
            ' the lookup message rather than a file-not-found message.
            If DBFilename.StartsWith("Kann den Daten") Then
                Meldung = DBFilename
                Protokoll.WriteErrorEntry("FBLieferantTabelleOeffnen: " + Meldung)
                MessageBox.Show(Meldung, "Datenbankdatei nicht vorhanden.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                Return ""
            End If

            If Not File.Exists(DBFilename) Then
                Meldung = "Die Datenbankdatei: " + DBFilename + " existiert nicht. Bitte prüfen Sie die Einstellungen bei dem entsprechenden Lieferant."
                Protokoll.WriteErrorEntry("FBLieferantTabelleOeffnen: " + Meldung)
                MessageBox.Show(Meldung, "Datenbankdatei nicht vorhanden.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                Return ""
            End If

            FBcsb.Database = DBFilename
            FBcsb.ServerType = FirebirdSql.Data.FirebirdClient.FbServerType.Embedded
            FBcsb.Pooling = False
            Meldung = "Embedded Datenbank wird verwendet."
            Protokoll.WriteEntry("FBLieferantTabelleOeffnen: " + Meldung, 999)
        End If
        FBcsb.UserID = "SYSDBA"
        FBcsb.Password = "masterkey"
        FBcsb.Dialect = 3
        Try
            ' A separate connection field is used so that an open FB_CON_LieferantTabelle
            ' belonging to another supplier is not replaced.
            FB_CON_LieferantTabelle2 = New FirebirdSql.Data.FirebirdClient.FbConnection(FBcsb.ToString)
            FB_CON_LieferantTabelle2.Open()
        Catch sysex As System.SystemException

            Meldung = "Beim Versuch, eine Verbindung zur Datenbank herzustellen, ist ein Fehler aufgetreten: " & vbCrLf
            If InStr(sysex.Message, "335544344") > 0 Then
                Meldung = Meldung & vbCrLf & "IO Fehler - Evtl. ist die Datei gerade von einem anderen Programm in Benutzung..."
                Meldung = Meldung & vbCrLf & "Beim Einsatz eines Firebird Servers prüfen Sie bitte, ob der Serverdienst gestartet ist."
            End If
            Meldung = Meldung & vbCrLf & sysex.Message & vbCrLf & GetCallingProcedure()
            Protokoll.WriteEntry("FBLieferantTabelleOeffnen: " + Meldung, 999)
            MessageBox.Show(Meldung, "Keine Verbindung zur DB möglich", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Return ""

        End Try
        ' The table name and connection arguments direct the parameter read to this supplier's
        ' LIEFPARAMETER table rather than to the main database.
        Dim AdrNr As String = CStr(FBGetProgrammParameter("BPADRNR", FBProgramParameterType.STRING, "LIEFPARAMETER", FB_CON_LieferantTabelle2))
        FB_CON_LieferantTabelle2.Close()
        FB_CON_LieferantTabelle2.Dispose()

        Return AdrNr
    End Function
    ''' <summary>
    ''' Initialises the ERP tables in a fixed order. AndAlso stops at the first one that returns
    ''' False, so later tables are not initialised and the ERP COM object is released. On success, a
    ''' lower-case copy of the initialised table names is built, minus helper entries.
    ''' </summary>
    Public Function BPTabellen_Initialisieren() As Boolean
        If BPAdressen_Initialisieren(True, False) AndAlso
           BPArtikel_Initialisieren(True) AndAlso
           BPArtikel2_Initialisieren(False) AndAlso
           BPArtikelLieferanten_Initialisieren(False) AndAlso
           BPArtikelLieferanten2_Initialisieren() AndAlso
           BPArtikelStueckliste_Initialisieren(True) AndAlso
           BPArtikelzusaetze_Initialisieren(True) AndAlso
           BPbilder_initialisieren(True) AndAlso
           BPDokumente_Initialisieren(True) AndAlso
           BPLager_Initialisieren(True) AndAlso
           BPMandant_Initialisieren(False) AndAlso
           BPMandant_Abbez_Initialisieren() AndAlso
           BPMandant_AKAT_Initialisieren() AndAlso
           BPMandant_AVkBez_Initialisieren(True) AndAlso
           BPMandant_Einh_Initialisieren(True) AndAlso
           BPMandant_FRW_Initialisieren(True) AndAlso
           BPMandant_Lags_Initialisieren(True) AndAlso
           BPMandant_RDG_Initialisieren() AndAlso
           BPMandant_UST_Initialisieren(False) AndAlso
           BPMandant_Zkl_Initialisieren() AndAlso
           BPMandant_Zkl_ZklSz_Initialisieren() AndAlso
           BPWarengruppen_Initialisieren(True) Then

            ' Cleared first so that repeated successful calls do not add the names a second time.
            BPTabelleInitialisiert_Lower.Clear()
            For Each name In BPTabelleInitialisiert
                BPTabelleInitialisiert_Lower.Add(name.ToLower)
            Next
            ' Helper entries ending in _init or ftp, and the second article and article-supplier
            ' sets, are taken out. The lower-case list then keeps only the other names.
            BPTabelleInitialisiert_Lower.Remove("adressen_init")
            BPTabelleInitialisiert_Lower.Remove("adressenftp")
            BPTabelleInitialisiert_Lower.Remove("artikel2")
            BPTabelleInitialisiert_Lower.Remove("artikelftp")
            BPTabelleInitialisiert_Lower.Remove("artikel_init")
            BPTabelleInitialisiert_Lower.Remove("artikellieferanten2")
            BPTabelleInitialisiert_Lower.Remove("artikelstueckliste_init")
            BPTabelleInitialisiert_Lower.Remove("artikelzusaetze_init")
            BPTabelleInitialisiert_Lower.Remove("bilder_init")
            BPTabelleInitialisiert_Lower.Remove("bilderftp")
            BPTabelleInitialisiert_Lower.Remove("dokumente_init")
            BPTabelleInitialisiert_Lower.Remove("dokumenteftp")
            BPTabelleInitialisiert_Lower.Remove("lager_init")
            BPTabelleInitialisiert_Lower.Remove("mandant_avkbez_init")
            BPTabelleInitialisiert_Lower.Remove("mandant_einh_init")
            BPTabelleInitialisiert_Lower.Remove("mandant_frw_init")
            BPTabelleInitialisiert_Lower.Remove("mandant_lags_init")
            BPTabelleInitialisiert_Lower.Remove("warengruppen_init")
            Return True
        Else
            Protokoll.WriteEntry("Fehler beim Initialisieren!", 999)
            BPAPP_ComObject_loeschen(True)
            Return False
        End If

    End Function

    ''' <summary>
    ''' Writes a time-stamped line into the status grid of the supplier import form. Only the
    ''' ARTIKEL case is handled; any other table value leaves the grid untouched. AnzeigeFormular
    ''' must currently be a FrmLieferantImport, or the casts throw.
    ''' </summary>
    Public Sub DGVStatus_Eintragen(ByVal Tabellenname As DGVStatustabelle, ByVal Bildnummer As Lettericon, ByVal Eintrag As String)

        ' The row's first cell is the local time text and the second is the event. These match the
        ' Uhrzeit and Ereignis columns used below.
        Dim d() As String = {Trim(Now.ToString), Eintrag}


        Select Case Tabellenname
            Case DGVStatustabelle.ARTIKEL
                ' Trimming happens before the new row is added. At 101 rows, one row is removed
                ' and one added, so the grid stays at 101 rows or fewer. The removed row is the
                ' last one, which after the descending sort is the lowest Uhrzeit text.
                If CType(AnzeigeFormular, FrmLieferantImport).DGVStatus.Rows.Count > 100 Then
                    CType(AnzeigeFormular, FrmLieferantImport).DGVStatus.Rows.RemoveAt(CType(AnzeigeFormular, FrmLieferantImport).DGVStatus.Rows.Count - 1)
                End If

                Try
                    CType(AnzeigeFormular, FrmLieferantImport).DGVStatus.Rows.Add(d)
                    ' The sort compares Uhrzeit as the text produced by Now.ToString, and puts the
                    ' highest value on top.
                    CType(AnzeigeFormular, FrmLieferantImport).DGVStatus.Sort(CType(AnzeigeFormular, FrmLieferantImport).DGVStatus.Columns("Uhrzeit"), System.ComponentModel.ListSortDirection.Descending)
                    CType(AnzeigeFormular, FrmLieferantImport).DGVStatus.Columns("Uhrzeit").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                    CType(AnzeigeFormular, FrmLieferantImport).DGVStatus.Columns("Ereignis").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                    CType(AnzeigeFormular, FrmLieferantImport).DGVStatus.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells

                Catch ex As Exception
                    Meldung = "Ein Fehler ist aufgetreten bei DGVSTatus (LieferantImport)." & vbCrLf
                    Meldung = Meldung & "Dieser Fehler dürfte nicht passieren. Bitte mailen Sie das Protokoll an Allerex - Danke für Ihre Unterstützung." & vbCrLf
                    Meldung = Meldung & ex.Message
                    Protokoll.WriteErrorEntry("DGVSTATUS: " + Meldung)
                    Protokollordneröffnen()
                    MessageBox.Show(Meldung, "FEHLER", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

                End Try
                ' Refresh runs even after a failed add, so the grid repaints whatever state it
                ' reached.
                CType(AnzeigeFormular, FrmLieferantImport).DGVStatus.Refresh()

        End Select

    End Sub

#Region "Download der Preisliste ftp/http/https"
    ''' <summary>
    ''' Downloads each listed file into Lokalordner. Each line has the form target;source. HTTP and
    ''' HTTPS sources go through ChilKatHTTP; every other source goes through WebClient. A malformed
    ''' line aborts the whole call with that line's message and Anzahl 0. Files that cannot be
    ''' deleted or downloaded show a message and are skipped, while the loop continues.
    ''' </summary>
    Public Function PreislisteDownload(ByVal Dateien As String, ByVal Lokalordner As String) As PreislisteDownloadStat
        '   Dateien: Zeilenweise getrennt - pro Zeile das Laufwerk getrennt durch Semikolon (;)
        ' Lokalordner: Wohin sollen die Dateien kopiert werden.
        Dim i As Integer
        Dim j As Integer
        Dim pos As Integer
        Dim pos1 As Integer
        Dim Zieldatei As String = ""
        Dim Quelldatei As String
        Dim Benutzername As String
        Dim Pass As String
        Dim ErrorFlagDel As Boolean
        Dim ErrorFlagDownload As Boolean
        Dim AnzahlGeladenerDateien As Integer = 0
        Dim AnzahlFehlgeschlagenerDateien As Integer = 0
        Dim Protokolltext As String = ""

        Dim f() As String
        Dim d() As String
        Dim Client As New Net.WebClient

        ' Trailing line breaks are removed so that the final split does not produce empty lines
        ' that would fail the semicolon check.
        While Right(Dateien, 2) = vbCrLf
            Dateien = Left(Dateien, Len(Dateien) - 2)
        End While

        f = Split(Dateien, vbCrLf)
        Dim ret As PreislisteDownloadStat
        If f.Length = 0 Then
            Meldung = "Keine DownloadDateien angegeben."
            ret.Meldung = Meldung
            ret.Anzahl = 0
            Return ret
        End If
        For i = 0 To f.Length - 1
            Benutzername = ""
            Pass = ""
            d = Split(f(i), ";")
            ' A line without a semicolon yields one part. It ends the whole call with Anzahl 0,
            ' even if earlier lines already downloaded.
            If d.Length = 0 Or d.Length = 1 Then
                Meldung = "Da stimmt was nicht mit der Downloadzeile: " & vbCrLf
                Meldung = Meldung & f(i) & vbCrLf
                Meldung = Meldung & "Keine Zieldatei oder keine Quelldatei angegeben." & vbCrLf
                Meldung = Meldung & "Zieldatei und Quelldatei müssen mit ; voneinander getrennt sein."
                Protokoll.WriteEntry("PreislisteDownload: " + Meldung, 999)
                ret.Meldung = Meldung
                ret.Anzahl = 0
                Return ret
            End If
            ' Plain concatenation, so Lokalordner must already end with a path separator. For
            ' example, C:\Temp\ plus preise.csv gives C:\Temp\preise.csv.
            Zieldatei = Lokalordner + d(0)

            Quelldatei = ""
            For j = 1 To d.Length - 1
                Quelldatei = Quelldatei + d(j)
            Next
            If InStr(Quelldatei, "@") > 0 Then
                ' User runs up to the first colon after the scheme, and password up to the first @
                ' after that. A password that itself contains @ is therefore split at its first @.
                If Left(Quelldatei.ToLower, 7) = "http://" Or Left(Quelldatei.ToLower, 7) = "http:\\" Then
                    Quelldatei = Mid(Quelldatei, 8)
                    Benutzername = Left(Quelldatei, InStr(Quelldatei, ":") - 1)
                    Quelldatei = Mid(Quelldatei, InStr(Quelldatei, ":") + 1)
                    Pass = Left(Quelldatei, InStr(Quelldatei, "@") - 1)
                    Quelldatei = Mid(Quelldatei, InStr(Quelldatei, "@") + 1)
                    Quelldatei = "http://" + Quelldatei
                ElseIf Left(Quelldatei.ToLower, 8) = "https://" Or Left(Quelldatei.ToLower, 8) = "https:\\" Then
                    Quelldatei = Mid(Quelldatei, 9)
                    Benutzername = Left(Quelldatei, InStr(Quelldatei, ":") - 1)
                    Quelldatei = Mid(Quelldatei, InStr(Quelldatei, ":") + 1)
                    Pass = Left(Quelldatei, InStr(Quelldatei, "@") - 1)
                    Quelldatei = Mid(Quelldatei, InStr(Quelldatei, "@") + 1)
                    Quelldatei = "https://" + Quelldatei
                ElseIf Left(Quelldatei.ToLower, 6) = "ftp://" Or Left(Quelldatei.ToLower, 6) = "ftp:\\" Then
                    Quelldatei = Mid(Quelldatei, 7)
                    Benutzername = Left(Quelldatei, InStr(Quelldatei, ":") - 1)
                    Quelldatei = Mid(Quelldatei, InStr(Quelldatei, ":") + 1)
                    Pass = Left(Quelldatei, InStr(Quelldatei, "@") - 1)
                    Quelldatei = Mid(Quelldatei, InStr(Quelldatei, "@") + 1)
                    Quelldatei = "ftp://" + Quelldatei
                End If
            End If

            ' An existing target is deleted first. If deletion fails, that file is reported and
            ' skipped but the loop goes on.
            ErrorFlagDel = False

            If System.IO.File.Exists(Zieldatei) Then
                Try
                    System.IO.File.Delete(Zieldatei)
                Catch ex As Exception
                    ErrorFlagDel = True
                    Meldung = "Die Zieldatei: " & vbCrLf
                    Meldung = Meldung + Zieldatei + vbCrLf
                    Meldung = Meldung + " ist bereits vorhanden, lässt sich aber nicht löschen." & vbCrLf
                    Meldung = Meldung + ex.Message
                    MessageBox.Show(Meldung)
                End Try
            End If
            ' FTPStatusAnzeigen is set before each download and is not reset in this method.
            If ErrorFlagDel = False Then
                FTPStatusAnzeigen = True
                ' StartsWith("http") matches both http and https. The ChilKatHTTP result is stored
                ' directly, so True there also means success.
                If Quelldatei.ToLower.StartsWith("http") Then
                    If Benutzername <> "" Then
                        ChilKatHTTP.Login = Benutzername
                        ChilKatHTTP.Password = Pass
                    Else
                        ChilKatHTTP.Login = ""
                        ChilKatHTTP.Password = ""
                    End If

                    ErrorFlagDownload = ChilKatHTTP.Download(Quelldatei, Zieldatei)

                Else
                    ' Credentials are set per line. Without a user, they are reset to Nothing so
                    ' that a previous line's login is not reused.
                    If Benutzername <> "" Then
                        Client.Credentials = New NetworkCredential(Benutzername, Pass)
                    Else
                        Client.Credentials = Nothing
                        ChilkatFTP.Username = ""
                        ChilkatFTP.Password = ""
                    End If
                    Try
                        Client.DownloadFile(Quelldatei, Zieldatei)
                        ErrorFlagDownload = True   'Hier Trick - da System.Net.Webclient noch funktioniert.
                    Catch ex As Exception
                        ErrorFlagDownload = False
                        Protokoll.WriteErrorEntry("Ein Fehler ist beim FTP Download aufgetreten: " + ex.Message)

                    End Try
                End If
                ' A failed download shows a message and does not count. The loop continues with
                ' the next line.
                If ErrorFlagDownload = False Then
                    ret.Anzahl = 0
                    Meldung = "Fehler beim Versuch die Datei: " + Quelldatei + " zu laden."
                    MessageBox.Show(Meldung)
                Else
                    AnzahlGeladenerDateien = AnzahlGeladenerDateien + 1
                End If

            End If
        Next
        ' After the loop, Meldung is empty and Anzahl is the success count. For example, three
        ' lines with one failed download give Anzahl 2.
        ret.Meldung = ""
        ret.Anzahl = AnzahlGeladenerDateien
        Return ret
    End Function
#End Region

    ''' <summary>
    ''' Runs a batch file under the account stored in the BATCHANMELDE parameters and blocks until
    ''' it exits. Returns False only when the process cannot be started or the wait throws. The
    ''' process's exit code is not checked, so a batch file that fails internally still gives True.
    ''' </summary>
    Public Function BatchDateiAusführen(ByVal Dateiname As String) As Boolean
        Dim BatchProc As Process
        Dim start As ProcessStartInfo
        Dim kennwort As String


        start = New ProcessStartInfo
        start.FileName = Dateiname
        start.WindowStyle = ProcessWindowStyle.Normal
        ' Running under another user's credentials with ProcessStartInfo requires UseShellExecute
        ' to be False.
        start.UseShellExecute = False

        ' Both branches produce a SecureString. An empty stored password leads to an empty
        ' password being passed.
        kennwort = StringNOTDBNull(FBGetProgrammParameter("BATCHANMELDEKENNWORT", FBProgramParameterType.PASSWORD), "")
        If kennwort <> "" Then
            start.Password = ConvertString2SecureString(kennwort)
        Else
            start.Password = ConvertString2SecureString("")
        End If

        start.UserName = StringNOTDBNull(FBGetProgrammParameter("BATCHANMELDENAME", FBProgramParameterType.STRING), "")
        ' The batch file runs in its own folder, so its relative paths resolve there and not in
        ' the program's folder.
        start.WorkingDirectory = Path.GetDirectoryName(Dateiname)
        start.Domain = StringNOTDBNull(FBGetProgrammParameter("BATCHANMELDEDOMAENE", FBProgramParameterType.STRING), "")

        Try
            BatchProc = Process.Start(start)
        Catch ex As Exception
            Meldung = "Beim Ausführen der Batch-Datei ist ein Fehler aufgetreten." & vbCrLf
            Meldung = Meldung + "Bitte darauf achten, dass sowohl die Batch-Datei als auch der Aufruf ausschließlich UNC Netzwerknamen enthalten darf." & vbCrLf
            Meldung = Meldung + "Stimmen Benutzername und Kennwort (Einstellungen --> SelvoLio) ?" & vbCrLf & ex.Message
            Protokoll.WriteEntry("Batchdateiausführen: " + Meldung, 999)
            MessageBox.Show(Meldung)
            Return False
        End Try

        ' WaitForExit has no timeout, so the calling thread, usually the UI thread, waits for as
        ' long as the batch runs.
        Try
            BatchProc.WaitForExit()
        Catch ex As Exception
            Return False
        End Try

        Return True
    End Function
    ''' <summary>
    ''' Reads the IMPORTFELDNOUPDATE flag of one field from the open supplier database's
    ''' LTabellenfelder table. The field name is sent as a parameter. A missing row, a NULL value or
    ''' a query error all result in False.
    ''' </summary>
    Public Function GetImportFeldNoUpdateValue(ByVal Feldname As String) As Boolean
        Dim SQLString As String

        SQLString = "Select IMPORTFELDNOUPDATE from LTabellenfelder where ltabellenfelder.bpfeldname=@Feldname;"
        Dim command As New FbCommand(SQLString, FB_CON_LieferantTabelle)
        command.Parameters.AddWithValue("@Feldname", Feldname)
        Dim res As Boolean
        Try
            res = BooleanNotDBnull(command.ExecuteScalar, False)
        Catch ex As Exception
            res = False
        End Try
        Return res
    End Function
    ''' <summary>
    ''' Returns False only when the customer data cannot be read from the ERP. Every other path
    ''' returns True, and the actual outcome is in the global Lizenz and in SelvolioLizenz.
    ''' </summary>
    Public Function Lizenzcheck() As Boolean
        Dim LizenzFilename As String
        Dim Licence As String
        Dim Position As Integer
        Dim FirmenName As String = ""
        Dim Postleitzahl As String = ""
        Dim KundenNummer As String = ""
        Dim Ort As String = ""

        Dim Endedatum As String = ""

        ' An empty Version means the customer data has not been loaded yet. It is loaded once
        ' here; failure to load is the only case that returns False.
        If BPKundendaten.Version = "" Then
            If BPGetKundendaten() = False Then
                Lizenz = False
                Return False
            End If
        End If

        ' Setting the function name here gives the value that Exit Function returns further down
        ' on the valid-licence path.
        Lizenzcheck = True
        Dim falscherfirmenname As Boolean = False
        Dim falschePLZ As Boolean = False
        Dim falscheKdNr As Boolean = False
        Dim EndeDatum_abgelaufen = False

        ' The licence starts as a demo and leaves that state only when every check below passes.
        SelvolioLizenz.IST_Demoversion = True
        'Lizenzdatei aufmachen
        LizenzFilename = CommonAppDataFolder + "\Lizenz\SelvoLio.CS"
        ' With no licence file, no mismatch flag is set. The method shows no message, leaves
        ' Lizenz False and returns True.
        If File.Exists(LizenzFilename) Then
            Licence = My.Computer.FileSystem.ReadAllText(LizenzFilename)
            Licence = Text_Entschluesseln("LICENSE_KEY_PLACEHOLDER", Licence, True)
            ' Each entry is found by its label and read up to the next carriage return. 11 is the
            ' length of FIRMENNAME:. For example, FIRMENNAME:Muster GmbH followed by a line break
            ' gives Muster GmbH. A missing label counts as a mismatch.
            Position = InStr(Licence, "FIRMENNAME:")
            If Position > 0 Then
                FirmenName = Mid(Licence, Position + 11)
                Position = InStr(FirmenName, vbCr)
                FirmenName = Left(FirmenName, Position - 1)
                ' The comparison is exact, including case and spaces. This is why the mismatch
                ' message wraps values in asterisks.
                If Not FirmenName = StringNOTDBNull(BPKundendaten.Firmenname, "") Then
                    falscherfirmenname = True
                End If
            Else
                falscherfirmenname = True
            End If

            ' 13 is the length of POSTLEITZAHL:, the same scheme as the company name.
            Position = InStr(Licence, "POSTLEITZAHL:")
            If Position > 0 Then
                Postleitzahl = Mid(Licence, Position + 13)
                Position = InStr(Postleitzahl, vbCr)
                Postleitzahl = Left(Postleitzahl, Position - 1)
                If Not Postleitzahl = StringNOTDBNull(BPKundendaten.Postleitzahl, "") Then
                    falschePLZ = True
                End If
            Else
                falschePLZ = True
            End If


            ' 13 is also the length of KUNDENNUMMER:.
            Position = InStr(Licence, "KUNDENNUMMER:")
            If Position > 0 Then
                KundenNummer = Mid(Licence, Position + 13)
                Position = InStr(KundenNummer, vbCr)
                KundenNummer = Left(KundenNummer, Position - 1)
                If Not KundenNummer = StringNOTDBNull(BPKundendaten.Kundennummer, "") Then
                    falscheKdNr = True
                End If
            Else
                falscheKdNr = True
            End If

            ' 10 is the length of ENDEDATUM:. An empty or missing end date counts as expired
            ' without showing any message.
            Position = InStr(Licence, "ENDEDATUM:")
            If Position > 0 Then
                Endedatum = Mid(Licence, Position + 10)
                Position = InStr(Endedatum, vbCr)
                Endedatum = Left(Endedatum, Position - 1)
                If Len(Endedatum) = 0 Then
                    EndeDatum_abgelaufen = True
                Else
                    ' Adding one day keeps the licence valid through the whole end date. An end
                    ' date of the 31st expires only once Now passes midnight at the start of the
                    ' following day. DateValue parses the text with the current culture.
                    If DateAdd(DateInterval.Day, 1, DateValue(Endedatum)) < Date.Now Then
                        MessageBox.Show("Ihre SellaTix Lizenz ist abgelaufen.")
                        Lizenz = False
                        EndeDatum_abgelaufen = True
                    End If
                    ' The end date is stored even when it has expired, so SelvolioLizenz shows it
                    ' in either case.
                    SelvolioLizenz.Endedatum = CDate(Endedatum)
                End If
            Else
                EndeDatum_abgelaufen = True
            End If

            ' 15 is the length of MINDESTVERSION:. Unlike the fields above, a missing line break
            ' keeps the rest of the text. Val reads only the leading digits. A missing entry gives
            ' 1000.
            Position = InStr(Licence, "MINDESTVERSION:")
            Dim Mindestversion As String = ""
            If Position > 0 Then
                Mindestversion = Mid(Licence, Position + 15)
                Position = InStr(Mindestversion, vbCr)
                If Position > 0 Then
                    Mindestversion = Left(Mindestversion, Position - 1)
                End If
                SelvolioLizenz.Mindestversion = CInt(Val(Mindestversion))
            Else
                SelvolioLizenz.Mindestversion = 1000
            End If
            ' All four checks must pass. Then the licence counts as full unless a DEMO: entry
            ' reads exactly JA.
            If falscherfirmenname = False AndAlso falschePLZ = False AndAlso falscheKdNr = False AndAlso EndeDatum_abgelaufen = False Then
                SelvolioLizenz.IST_Demoversion = False
                Position = InStr(Licence, "DEMO:")
                If Position > 0 Then
                    Dim Demo As String = Mid(Licence, Position + 5)
                    Position = InStr(Demo, vbCr)
                    ' 5 is the length of DEMO:. Only the exact upper-case text JA before the line
                    ' break marks a demo; any other value keeps the full version.
                    If Left(Demo, Position - 1) = "JA" Then
                        SelvolioLizenz.IST_Demoversion = True
                    End If
                End If

                Lizenz = True
                Exit Function
            End If
        End If
        ' This message covers only identity mismatches. Expiry has its own message above, and a
        ' missing end date gets none.
        If falschePLZ Or falscheKdNr Or falscherfirmenname Then
            Meldung = "Die Lizenzdatei passt nicht zu den Kundendaten im büro+" & vbCr
            Meldung = Meldung + "Folgende Informationen sind hinterlegt:" & vbCr
            Meldung = Meldung + "Die zusätzlichen * Zeichen dienen nur der Abgrenzung um eventuell Leerzeichen zu finden." & vbCr
            Meldung = Meldung + "Lizenzdatei" + Space(40) + "büro+ Kundendaten" & vbCr
            Meldung = Meldung + "-------------" + Space(40) + "-------------------------" & vbCr
            Meldung = Meldung + "*" + KundenNummer + "*" + Space(47) + "*" + CStr(BPKundendaten.Kundennummer) + "*" + vbCr
            Meldung = Meldung + "*" + Postleitzahl + "*" + Space(47) + "*" + CStr(BPKundendaten.Postleitzahl) + "*" + vbCr
            Meldung = Meldung + "*" + FirmenName + "*" + Space(10) + "*" + CStr(BPKundendaten.Firmenname) + "*" + vbCr
            Protokoll.WriteEntry("Lizenzcheck: " + Meldung, 999)
            MessageBox.Show(Meldung)
        End If
        ' Every path that does not pass all checks ends here with Lizenz False yet returns True.
        ' Callers must read Lizenz rather than the return value.
        Lizenz = False
        Return True
    End Function
    ''' <summary>
    ''' True when an assignment formula exists for ARTNR in the ARTIKEL target. No row, an empty
    ''' formula and a query error all give False.
    ''' </summary>
    Public Function Feldzuweisungcheck() As Boolean
        If GetFXFormel_Wunsch("ARTNR", "ARTIKEL").Length = 0 Then
            Return False
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' Reads the assignment formula for one field of one target table from the open supplier
    ''' database. Both values are sent as parameters. Any failure yields an empty string.
    ''' </summary>
    Public Function GetFXFormel_Wunsch(ByVal Feldname As String, ByVal Tabellenname As String) As String
        Dim SQLString As String

        SQLString = "Select Feldzuweisung from Feldzuweisungen where Feldzuweisungen.Zieltabelle=@Zieltabelle and Feldzuweisungen.Feldname=@Feldname;"
        Dim command As New FbCommand(SQLString, FB_CON_LieferantTabelle)
        command.Parameters.AddWithValue("@Zieltabelle", Tabellenname)
        command.Parameters.AddWithValue("@Feldname", Feldname)
        Dim res As String
        Try
            res = StringNOTDBNull(command.ExecuteScalar, "")
        Catch ex As Exception
            res = ""
        End Try
        Return res
    End Function
    ''' <summary>
    ''' Upgrades every supplier database step by step. The LIEFPARAMETER_CONVERT value is a string
    ''' of letters, and each letter marks a finished step: A copies the old LParameter row, B is
    ''' only recorded, C adds columns, D drops old IMPORTARTIKEL columns, E records the removal of
    ''' LParameter, F widens EK0BSTNR and H adds UNTERSCHIED. A missing letter makes its step run,
    ''' so unfinished steps are retried on the next start.
    ''' </summary>
    Public Sub NeueDBFelder_Lieferanten()
        Dim Abfrage As String
        Dim command As FbCommand
        Dim lfdnummer As Integer
        Dim Liste As List(Of Integer) = New List(Of Integer)
        Dim reader As FbDataReader
        Dim LieferantenAnzahl As Integer = 0

        Dim LieferantenParmeter2 As String = ""
        Dim objValue As String
        Dim LParameterTable As DataTable
        Dim spalte As Integer
        Dim LieferantParameterDR As DataRow
        Dim FBDataReader As FbDataReader

        Dim FBCmd As FbCommand
        Dim LieferantAnzahl As Integer


        ' The splash screen's progress bar gets one step per supplier. Access is wrapped in Try
        ' because the splash form may already be closed.
        LieferantAnzahl = FBGetRecordcount("Lieferanten")
        Try
            If FrmSplashScreen.Visible = True Then
                FrmSplashScreen.PBarFortschritt.Minimum = 0
                FrmSplashScreen.PBarFortschritt.Maximum = LieferantAnzahl
                FrmSplashScreen.PBarFortschritt.Visible = True
            End If
        Catch ex As Exception

        End Try


        Abfrage = "Select id from Lieferanten order by lieferantname;"
        command = New FbCommand(Abfrage, FB_Tabellen)
        spalte = 0
        ' Waits for the shared FB_EXECUTE busy flag, at most 500 times 10 ms, about 5 seconds.
        ' After that it proceeds anyway and sets the flag itself for the duration of the read.
        ' spalte only serves as the wait counter here.
        While FB_EXECUTE = True And spalte < 500
            Thread.Sleep(10)
            spalte = spalte + 1
        End While
        FB_EXECUTE = True
        reader = command.ExecuteReader()
        While reader.Read()
            Liste.Add(reader("id"))
        End While
        FB_EXECUTE = False
        reader.Close()
        command.Dispose()

        ' All IDs are read first so that the reader on FB_Tabellen is closed before each supplier
        ' database is opened.
        For Each lfdnummer In Liste
            ' Cleared for each supplier so entries gathered for the previous database do not carry
            ' over to this one.
            FBExistsField_List.Clear()
            ' A supplier that cannot be opened gets a message and is skipped. The progress bar
            ' still advances for it.
            If Not FBLieferantTabelleOeffnen(lfdnummer) Then
                MessageBox.Show("Da stimmt was nicht beim Öffnen der Tabelle.")
            Else
                LieferantenParmeter2 = ""
                LieferantenParmeter2 = FBGetProgrammParameter("LIEFPARAMETER_CONVERT", FBProgramParameterType.STRING, "LIEFPARAMETER", FB_CON_LieferantTabelle)

                ' The Replacestr calls map the sequences EE, HH, EHEH and EGE to E, H, EH and EG
                ' before any letter is checked.
                LieferantenParmeter2 = Replacestr(LieferantenParmeter2, "EE", "E")
                LieferantenParmeter2 = Replacestr(LieferantenParmeter2, "HH", "H")
                LieferantenParmeter2 = Replacestr(LieferantenParmeter2, "EHEH", "EH")
                LieferantenParmeter2 = Replacestr(LieferantenParmeter2, "EGE", "EG")

                ' InStr returns 0 when the letter is absent. The nested Ifs require every
                ' LIEFPARAMETER column to be created successfully. If any creation fails, step A
                ' is not marked and runs again on the next start.
                If InStr(LieferantenParmeter2, "A") <= 0 Then  'LieferantenParmeter umziehen

                    '----------------------------------------------------------------------------
                    '1.) Komplette 'Lieferantenparameter' Tabelle nach 'LIEFPARAMETER' konvertieren


                    'Tabelle LIEFPARAMETER anlegen
                    If Not FBExistsTable("LIEFPARAMETER", FB_CON_LieferantTabelle) Then
                        FBCreateTable("LIEFPARAMETER", "LP", "ID", FB_CON_LieferantTabelle)
                    End If

                    ' The table stores one row per parameter: a name plus one value column per
                    ' type. The PARANAME index speeds up lookups by name.
                    If FBCreateTableField("LIEFPARAMETER", "PARANAME", FBFeldtypen.TEXT, True, 255, False, FB_CON_LieferantTabelle) = True Then
                        If FBCreateTableField("LIEFPARAMETER", "STRINGVALUE", FBFeldtypen.MEMO, True, 250, False, FB_CON_LieferantTabelle) = True Then
                            If FBCreateTableField("LIEFPARAMETER", "INTVALUE", FBFeldtypen.INTEGER, True, 250, False, FB_CON_LieferantTabelle) = True Then
                                If FBCreateTableField("LIEFPARAMETER", "DBLVALUE", FBFeldtypen.DOUBLE, True, 250, False, FB_CON_LieferantTabelle) = True Then
                                    If FBCreateTableField("LIEFPARAMETER", "BOOLVALUE", FBFeldtypen.BOOLEAN, True, 250, False, FB_CON_LieferantTabelle) = True Then
                                        If FBCreateTableField("LIEFPARAMETER", "LONGVALUE", FBFeldtypen.BIGINT, True, 250, False, FB_CON_LieferantTabelle) = True Then
                                            If FBCreateTableField("LIEFPARAMETER", "DATEVALUE", FBFeldtypen.TIMESTAMP, True, 250, False, FB_CON_LieferantTabelle) = True Then
                                                If FBCreateTableField("LIEFPARAMETER", "CHANGETIME", FBFeldtypen.TIMESTAMP, True, 250, False, FB_CON_LieferantTabelle) = True Then

                                                    FBCreateTableFieldIndex("LIEFPARAMETER", "PARANAME", "LIEFPARAMETER_PARANAME", False, FB_CON_LieferantTabelle)
                                                    ' The trigger stamps CHANGETIME on every insert and
                                                    ' update of a parameter row.
                                                    Abfrage = "CREATE TRIGGER LIEFPARAMETER_CHANGETIME FOR LIEFPARAMETER "
                                                    Abfrage = Abfrage + " ACTIVE BEFORE INSERT OR UPDATE POSITION 0 "
                                                    Abfrage = Abfrage + " AS "
                                                    Abfrage = Abfrage + " BEGIN " + vbCrLf
                                                    Abfrage = Abfrage + " new.changetime = current_timestamp; " + vbCrLf
                                                    Abfrage = Abfrage + "END;"
                                                    FBExecuteSQLNonQuery(Abfrage, FB_CON_LieferantTabelle)
                                                    Abfrage = "Select * from LParameter;"
                                                    If FBExistsTable("LParameter", FB_CON_LieferantTabelle) = True Then
                                                        Try
                                                            ' The old LParameter table is loaded into the shared
                                                            ' FBDataset under the name LPARAMETER. A load error
                                                            ' is ignored here and shows up when row 0 is read.
                                                            FBFillDataset("LPARAMETER", 31, "", Abfrage, "", FB_CON_LieferantTabelle)
                                                        Catch ex0 As Exception
                                                        End Try
                                                        Try
                                                            LParameterTable = FBDataset.Tables("LPARAMETER")
                                                            ' LParameter holds its settings as the columns of
                                                            ' one row. With no row, step A is marked done and
                                                            ' the renames and the immediate write-back are
                                                            ' skipped; the letter is still saved at the end.
                                                            LieferantParameterDR = LParameterTable.Rows.Item(0)
                                                        Catch exx As Exception
                                                            LieferantenParmeter2 = LieferantenParmeter2 + "A"
                                                            GoTo LParameterFertig
                                                        End Try
                                                        Try
                                                            FBCmd = New FbCommand(Abfrage, FB_CON_LieferantTabelle)
                                                        Catch ex3 As Exception
                                                            Protokoll.WriteErrorEntry(ex3.Message)
                                                            GoTo LParameterFertig
                                                        End Try
                                                        Try
                                                            FBDataReader = FBCmd.ExecuteReader()
                                                        Catch ex4 As Exception
                                                            Protokoll.WriteErrorEntry(ex4.Message)
                                                            GoTo LParameterFertig
                                                        End Try

                                                        Try
                                                            With FBDataReader
                                                                ' The reader supplies only the column names and
                                                                ' types. Values are taken from the already loaded
                                                                ' row 0. Each column becomes one named parameter in
                                                                ' LIEFPARAMETER.
                                                                Dim tbl As System.Data.DataTable = FBDataReader.GetSchemaTable()
                                                                Dim row As DataRow
                                                                For Each row In tbl.Rows
                                                                    objValue = row("DataType").ToString.ToUpper
                                                                    Select Case objValue
                                                                        Case "SYSTEM.STRING"
                                                                            FBSetProgrammParameter(row("ColumnName").ToString, FBProgramParameterType.STRING, LieferantParameterDR(row("ColumnName").ToString), "LIEFPARAMETER", FB_CON_LieferantTabelle)
                                                                        Case "SYSTEM.INT32"
                                                                            ' Int32 columns are stored as LONG parameters,
                                                                            ' except the ID key column.
                                                                            If row("ColumnName").ToString.ToUpper = "ID" Then
                                                                                Continue For
                                                                            End If
                                                                            FBSetProgrammParameter(row("ColumnName").ToString, FBProgramParameterType.LONG, LieferantParameterDR(row("ColumnName").ToString), "LIEFPARAMETER", FB_CON_LieferantTabelle)
                                                                        Case "SYSTEM.INT16"
                                                                            ' Int16 columns are treated as flags: exactly 1
                                                                            ' becomes True and any other value False. Columns of
                                                                            ' other types are not copied.
                                                                            If CInt(LieferantParameterDR(row("ColumnName").ToString)) = 1 Then
                                                                                FBSetProgrammParameter(row("ColumnName").ToString, FBProgramParameterType.BOOLEAN, True, "LIEFPARAMETER", FB_CON_LieferantTabelle)
                                                                            Else
                                                                                FBSetProgrammParameter(row("ColumnName").ToString, FBProgramParameterType.BOOLEAN, False, "LIEFPARAMETER", FB_CON_LieferantTabelle)
                                                                            End If
                                                                    End Select
                                                                Next
                                                            End With
                                                        Catch ex21 As Exception

                                                        End Try
                                                        FBDataReader.Close()
                                                        FBCmd.Dispose()
                                                    End If

                                                    ' Old parameter names are renamed to their current
                                                    ' names, so LIEFPARAMETER uses the same keys that
                                                    ' GetQuelldateiCSVIWerte builds, such as
                                                    ' LOKALDATEIFELDERTRENNER.
                                                    Abfrage = "Update Liefparameter set Paraname='WEBBILD1' where Paraname='WEBBILDER'"
                                                    FBExecuteSQLNonQuery(Abfrage, FB_CON_LieferantTabelle)
                                                    Abfrage = "Update Liefparameter set Paraname='LOKALDATEIFELDER' where Paraname='LOKALDATEIPREISE'"
                                                    FBExecuteSQLNonQuery(Abfrage, FB_CON_LieferantTabelle)
                                                    Abfrage = "Update Liefparameter set Paraname='LOKALDATEIFELDERCODE' where Paraname='LOKALDATEIPREISECODE'"
                                                    FBExecuteSQLNonQuery(Abfrage, FB_CON_LieferantTabelle)
                                                    Abfrage = "Update Liefparameter set Paraname='LOKALDATEIFELDERHASHEADER' where Paraname='LOKALDATEIPREISEHASHEADER'"
                                                    FBExecuteSQLNonQuery(Abfrage, FB_CON_LieferantTabelle)
                                                    Abfrage = "Update Liefparameter set Paraname='LOKALDATEIFELDERQUOTE' where Paraname='LOKALDATEIPREISEQUOTE'"
                                                    FBExecuteSQLNonQuery(Abfrage, FB_CON_LieferantTabelle)
                                                    Abfrage = "Update Liefparameter set Paraname='LOKALDATEIFELDERTRENNER' where Paraname='LOKALDATEIPREISETRENNER'"
                                                    FBExecuteSQLNonQuery(Abfrage, FB_CON_LieferantTabelle)
                                                    Abfrage = "Update Liefparameter set Paraname='LOKALDATEIFELDERTYP' where Paraname='LOKALDATEIPREISETYP'"
                                                    FBExecuteSQLNonQuery(Abfrage, FB_CON_LieferantTabelle)
                                                    Abfrage = "Update Liefparameter set Paraname='LOKALDATEIFELDERVAR' where Paraname='LOKALDATEIPREISEVAR'"
                                                    FBExecuteSQLNonQuery(Abfrage, FB_CON_LieferantTabelle)
                                                    Abfrage = "Update Liefparameter set Paraname='WEBDOKUMENT1' where Paraname='WEBDOKUKEMTE'"
                                                    FBExecuteSQLNonQuery(Abfrage, FB_CON_LieferantTabelle)

                                                    LieferantenParmeter2 = LieferantenParmeter2 + "A"

                                                    ' The updated letter string is saved as soon as step
                                                    ' A is done, not only at the end of the steps.
                                                    FBSetProgrammParameter("LIEFPARAMETER_CONVERT", FBProgramParameterType.STRING, LieferantenParmeter2, "LIEFPARAMETER", FB_CON_LieferantTabelle)

                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If


                End If
LParameterFertig:

                ' Step B does no work; it only adds its letter.
                If InStr(LieferantenParmeter2, "B") <= 0 Then

                    LieferantenParmeter2 = LieferantenParmeter2 + "B"

                End If


                If InStr(LieferantenParmeter2, "C") <= 0 Then

                    ' The new BPFELDTYP column is filled with ----- in every row. U_EK0BSTNR is
                    ' added to IMPORTARTIKEL only when that table exists, but always to TKARTIKEL.
                    FBCreateTableField("LTABELLENFELDER", "BPFELDTYP", FBFeldtypen.TEXT, True, 20, False, FB_CON_LieferantTabelle)
                    FBInitField("LTABELLENFELDER", "BPFELDTYP", FBFeldtypen.TEXT, "-----", FB_CON_LieferantTabelle)
                    If FBExistsTable("IMPORTARTIKEL", FB_CON_LieferantTabelle) Then
                        'Versuchen in Importartikel
                        FBCreateTableField("IMPORTARTIKEL", "U_EK0BSTNR", FBFeldtypen.TEXT, True, 255, False, FB_CON_LieferantTabelle)
                    End If

                    'Versuchen in Tkartikel
                    FBCreateTableField("TKARTIKEL", "U_EK0BSTNR", FBFeldtypen.TEXT, True, 255, False, FB_CON_LieferantTabelle)
                    LieferantenParmeter2 = LieferantenParmeter2 + "C"

                End If

                If InStr(LieferantenParmeter2, "D") <= 0 Then  'Felder im LiefArtikel löschen.

                    ' Without IMPORTARTIKEL nothing is dropped, yet step D is still marked as
                    ' done.
                    If FBExistsTable("IMPORTARTIKEL", FB_CON_LieferantTabelle) Then
                        ' Drops BEZ0 to BEZ20, KUBEZ0 to KUBEZ20 and VK0RABKZ to VK20RABKZ (21
                        ' each), then SEL1 to SEL50 and ARTKAT1 to ARTKAT50.
                        For i As Integer = 0 To 20
                            FBDeleteTableField("IMPORTARTIKEL", "BEZ" + i.ToString, FB_CON_LieferantTabelle)
                            FBDeleteTableField("IMPORTARTIKEL", "KUBEZ" + i.ToString, FB_CON_LieferantTabelle)
                            FBDeleteTableField("IMPORTARTIKEL", "VK" + i.ToString + "RABKZ", FB_CON_LieferantTabelle)
                        Next
                        For i As Integer = 1 To 50
                            FBDeleteTableField("IMPORTARTIKEL", "SEL" + i.ToString, FB_CON_LieferantTabelle)
                            FBDeleteTableField("IMPORTARTIKEL", "ARTKAT" + i.ToString, FB_CON_LieferantTabelle)
                        Next
                        FBDeleteTableField("IMPORTARTIKEL", "CHARGEKZ", FB_CON_LieferantTabelle)
                        FBDeleteTableField("IMPORTARTIKEL", "EINH", FB_CON_LieferantTabelle)
                        FBDeleteTableField("IMPORTARTIKEL", "EK0ZUSZ", FB_CON_LieferantTabelle)
                        FBDeleteTableField("IMPORTARTIKEL", "GEW", FB_CON_LieferantTabelle)
                        FBDeleteTableField("IMPORTARTIKEL", "HISTKZ", FB_CON_LieferantTabelle)
                        FBDeleteTableField("IMPORTARTIKEL", "LAGKZ", FB_CON_LieferantTabelle)
                        FBDeleteTableField("IMPORTARTIKEL", "MEMO", FB_CON_LieferantTabelle)
                        FBDeleteTableField("IMPORTARTIKEL", "PROVKZ", FB_CON_LieferantTabelle)
                        FBDeleteTableField("IMPORTARTIKEL", "SERIENNRKZ", FB_CON_LieferantTabelle)
                        FBDeleteTableField("IMPORTARTIKEL", "SKTOKZ", FB_CON_LieferantTabelle)
                        FBDeleteTableField("IMPORTARTIKEL", "STSCHL", FB_CON_LieferantTabelle)
                        FBDeleteTableField("IMPORTARTIKEL", "SUCHBEG", FB_CON_LieferantTabelle)
                        FBDeleteTableField("IMPORTARTIKEL", "UMSKZ", FB_CON_LieferantTabelle)
                        FBDeleteTableField("IMPORTARTIKEL", "VERKAUFT", FB_CON_LieferantTabelle)
                        FBDeleteTableField("IMPORTARTIKEL", "WAEHR", FB_CON_LieferantTabelle)
                        FBDeleteTableField("IMPORTARTIKEL", "EVKNETTO", FB_CON_LieferantTabelle)
                        FBDeleteTableField("IMPORTARTIKEL", "EVKBRUTTO", FB_CON_LieferantTabelle)
                        FBDeleteTableField("IMPORTARTIKEL", "HSTARTNR", FB_CON_LieferantTabelle)
                        FBDeleteTableField("IMPORTARTIKEL", "KABWADKZ", FB_CON_LieferantTabelle)
                        FBDeleteTableField("IMPORTARTIKEL", "REF", FB_CON_LieferantTabelle)

                        'Hier die Felder löschen.
                        Abfrage = "DROP INDEX IA_BARCD;"
                        ' The IA_BARCD index is dropped before the BARCD column, because Firebird
                        ' refuses to drop a column that is still part of an index.
                        FBExecuteSQLNonQuery(Abfrage, FB_CON_LieferantTabelle)
                        FBDeleteTableField("IMPORTARTIKEL", "BARCD", FB_CON_LieferantTabelle)
                        FBDeleteTableField("IMPORTARTIKEL", "EK0ZUSSZ", FB_CON_LieferantTabelle)
                        FBDeleteTableField("IMPORTARTIKEL", "STDEKNR", FB_CON_LieferantTabelle)
                        FBDeleteTableField("IMPORTARTIKEL", "HSTADRNR", FB_CON_LieferantTabelle)
                        FBDeleteTableField("IMPORTARTIKEL", "WEITARTNR", FB_CON_LieferantTabelle)
                        FBDeleteTableField("IMPORTARTIKEL", "WGRNR", FB_CON_LieferantTabelle)
                        FBDeleteTableField("IMPORTARTIKEL", "FRACHTBET", FB_CON_LieferantTabelle)
                        FBDeleteTableField("IMPORTARTIKEL", "WSHOPKZ", FB_CON_LieferantTabelle)
                    End If

                    LieferantenParmeter2 = LieferantenParmeter2 + "D"
                End If

                'LParameter löschen

                If InStr(LieferantenParmeter2, "A") > 0 And InStr(LieferantenParmeter2, "B") > 0 And InStr(LieferantenParmeter2, "C") > 0 And InStr(LieferantenParmeter2, "D") > 0 Then   'Tabelle LParameter löschen

                    'Die Tabelle "Lparameter" loeschen

                    If FBExistsTable("LPARAMETER", FB_CON_LieferantTabelle) Then
                        ' LParameter is dropped only when A, B, C and D are all present. E is then
                        ' added once.
                        Abfrage = "DROP TABLE LPARAMETER;"
                        FBExecuteSQLNonQuery(Abfrage, FB_CON_LieferantTabelle)
                    End If

                    If InStr(LieferantenParmeter2, "E") = 0 Then
                        LieferantenParmeter2 = LieferantenParmeter2 + "E"
                    End If

                End If


                If InStr(LieferantenParmeter2, "F") <= 0 Then

                    ' Without IMPORTARTIKEL the F letter is not added, so this step is tried again
                    ' for that supplier on every start.
                    If FBExistsTable("IMPORTARTIKEL", FB_CON_LieferantTabelle) Then
                        Abfrage = "ALTER TABLE IMPORTARTIKEL  ALTER COLUMN EK0BSTNR TYPE VARCHAR(50);"
                        FBExecuteSQLNonQuery(Abfrage, FB_CON_LieferantTabelle)

                        If InStr(LieferantenParmeter2, "F") = 0 Then
                            LieferantenParmeter2 = LieferantenParmeter2 + "F"
                        End If
                    End If

                End If

                ' Unterschiedfeld_hinzufügen works on FB_CON_LieferantTabelle, which at this point
                ' is this supplier's open connection.
                If InStr(LieferantenParmeter2, "H") <= 0 Then  'UNTERSCHIED
                    Unterschiedfeld_hinzufügen()

                    If InStr(LieferantenParmeter2, "H") = 0 Then
                        LieferantenParmeter2 = LieferantenParmeter2 + "H"
                    End If

                End If

                ' The letter string is saved and the supplier connection is closed before the next
                ' supplier is opened.
                FBSetProgrammParameter("LIEFPARAMETER_CONVERT", FBProgramParameterType.STRING, LieferantenParmeter2, "LIEFPARAMETER", FB_CON_LieferantTabelle)

                FB_CON_LieferantTabelle.Close()
            End If

            LieferantenAnzahl = LieferantenAnzahl + 1

            Try
                If FrmSplashScreen.Visible = True Then
                    FrmSplashScreen.PBarFortschrittPlus()
                End If
            Catch ex As Exception

            End Try

        Next lfdnummer

        Try
            If FrmSplashScreen.Visible = True Then
                FrmSplashScreen.PBarFortschritt.Visible = False
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' When MatchingJoin has rows, lists the slave-to-master article pairs whose numbers both exist
    ''' in the ERP article table, writes them to Dateiname and returns True. Returns False when
    ''' MatchingJoin is empty or when the old file cannot be deleted.
    ''' </summary>
    Public Function MatchingJoinTabelle_Pruefen(ByVal Dateiname As String) As Boolean
        ' Sollte es nach SYLVAN nicht mehr benötigt werden!

        Dim Select_statement As String = ""
        Dim reader As FbDataReader
        Dim command As FbCommand
        If FBGetRecordcount("MatchingJoin", "", FB_Tabellen) > 0 Then
            Select_statement = "Select * from MatchingJoin;"
            command = New FbCommand(Select_statement, FB_Tabellen)
            reader = command.ExecuteReader
            Try
                ' File.Delete does not throw for a missing file, so this only fails for a file
                ' that exists but cannot be removed, for example because it is locked.
                File.Delete(Dateiname)
            Catch ex As Exception
                Meldung = "Es gibt einige Matching-Fehler, die manuell korrigiert werden müssen." & vbCrLf
                Meldung = Meldung & "Leider kann die Datei, die Ihnen Aufschluß gibt, welche Artikel zusammengeführt werden nicht generiert werden." & vbCrLf
                Meldung = Meldung & Dateiname & vbCrLf
                Meldung = Meldung & "Hier die Fehlermeldung: " & vbCrLf & ex.Message
                MessageBox.Show(Meldung)
                reader.Close()
                command.Dispose()
                Return False
            End Try
            Meldung = CStr(Now) & vbCrLf
            Meldung = Meldung & "Folgende Artikel können zusammengeführt werden." & vbCrLf
            Meldung = Meldung & "SLAVEArtikelnummer --> MasterArtikelnummer" & vbCrLf
            Meldung = Meldung & "D.h. die SLAVEArtikelnummer wird in die MasterArtikelnummer integriert." & vbCrLf
            Meldung = Meldung & "Nach der Korrektur muss SellaTix nochmals gestartet werden so dass der Artikel dem Masterartikel zugeordnet werden kann." & vbCrLf
            Meldung = Meldung & "-------------------------------------------------------------------------------------" & vbCrLf
            ' The Nr index is selected once. Each lookup then sets the article number as the key
            ' and calls GotoKey. A pair is written only when both the slave and the master number
            ' are found.
            BPArtikel.Indices("Nr").Select()
            While reader.Read()
                BPArtikel.SetKey()
                BPARTIKEL_ARTNR.AsString = reader("slave_artnr").ToString()
                If BPArtikel.GotoKey Then
                    BPArtikel.SetKey()
                    BPARTIKEL_ARTNR.AsString = reader("Master_Artnr").ToString()
                    If BPArtikel.GotoKey Then
                        Meldung = Meldung & reader("slave_artnr").ToString() & " --> " & reader("Master_Artnr").ToString() & vbCrLf
                    End If
                End If
            End While
            reader.Close()
            command.Dispose()
            Try
                ' Write errors are ignored, so True is returned even when the file could not be
                ' written.
                My.Computer.FileSystem.WriteAllText(Dateiname, Meldung, False)
            Catch ex As Exception
            End Try


            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Finds the surcharge calculation for a purchase price in the supplier's LKALKULATION table:
    ''' the row with the largest preisab strictly below the price. A non-zero I_EK0ZUSSZ first
    ''' raises the price by that percentage. No match or an error gives 0 and an error log entry.
    ''' </summary>
    Public Function GetKalkZuschlagKalkulation(ByVal I_EK0ZUSSZ As Double, ByVal I_EK0PREIS As Double, ByVal I_ArtNr As String) As Integer
        Dim SQL As String
        Dim command As FbCommand
        If Not I_EK0ZUSSZ = 0 Then
            Dim EK0Preis2 As Double
            ' For example, a price of 80 with 25 percent gives 80 × 125 / 100 = 100, so the rows
            ' below 100 are considered.
            EK0Preis2 = I_EK0PREIS * ((100 + I_EK0ZUSSZ) / 100)
            ' Double.ToString follows the current culture and may use a comma as the decimal
            ' separator. The comma is replaced so that SQL receives, for example, 12.5 instead of
            ' 12,5.
            SQL = "Select first(1) ZUSCHLAGKALKULATION from lkalkulation where lkalkulation.preisab < " + Replace(EK0Preis2.ToString, ",", ".") + "  order by lkalkulation.preisab descending;"
        Else
            SQL = "Select first(1) ZUSCHLAGKALKULATION from lkalkulation where lkalkulation.preisab < " + Replace(I_EK0PREIS.ToString, ",", ".") + "  order by lkalkulation.preisab descending;"
        End If
        command = New FbCommand(SQL, FB_CON_LieferantTabelle)
        Dim Zuschlagsberechnung As Integer
        Try
            ' IntegerNotDBNull with 0 also covers a NULL result. Since 0 is treated as not found,
            ' a stored calculation number of 0 is reported as missing.
            Zuschlagsberechnung = IntegerNotDBNull(command.ExecuteScalar, 0)
        Catch ex As Exception
            Zuschlagsberechnung = 0
        End Try
        If Zuschlagsberechnung = 0 Then
            Meldung = "Für den Artikel: " + I_ArtNr + " kann für den EK0Preis: " + CStr(I_EK0PREIS) + " keine Zuschlagkalkulation gefunden werden!"
            Protokoll.WriteErrorEntry("PreislisteImport: " + Meldung)
        End If
        Return Zuschlagsberechnung
    End Function

    ''' <summary>
    ''' Ends the program: releases the ERP COM object, closes the login and splash forms while
    ''' ignoring errors, and writes a final log entry.
    ''' </summary>
    Public Sub Programm_beenden()
        ' The COM object is released first, before the forms close and before End stops the
        ' process.
        BPAPP_ComObject_loeschen(True)
        Try
            If Not IsNothing(frmlogin) Then
                frmlogin.Close()
            End If
        Catch ex As Exception
        End Try

        Try
            FrmSplashScreen.Close()
        Catch ex As Exception

        End Try
        ' After the log is closed, End terminates the process at once. Code waiting in other
        ' threads or in Finally blocks does not get to run.
        If Protokollfunktion = True Then
            Protokoll.WriteEntry("Das Programm wurde beendet.", 999)
            Protokoll.Close()
        End If

        End 'Beenden bestimmter Threads
    End Sub
    ''' <summary>
    ''' Moves the single-row BPPARAMETER table into the name/value table APPPARAMETER in two program
    ''' starts. The first start copies the columns, sets the convert flag to 1 and returns False.
    ''' The next start sees 1, drops BPPARAMETER, sets 2 and returns True. After that, every call
    ''' returns True at once.
    ''' </summary>
    Public Function ConvertBPParameter2AppParameter(ByVal Quelltabelle As String, ByVal Zieltabelle As String, Optional ByVal FB_Connection As FirebirdSql.Data.FirebirdClient.FbConnection = Nothing) As Boolean

        ' Quelltabelle= BPPARAMETER
        ' Zieltabelle = APPPARAMETER
        Dim Select_Statement As String
        Dim LieferantParameterDR As DataRow = Nothing
        Dim LParameterTable As DataTable
        Dim Port As Long

        If IsNothing(FB_Connection) Then
            FB_Connection = FB_Tabellen
        End If

        ' State 1 means the copy is done. State 2 means the source table is gone. Any other value
        ' starts the copy below.
        Dim AktKonvertScript As Integer = CInt(FBGetProgrammParameter("BPPARAMETER_2_APPARAMETER_CONVERT", FBProgramParameterType.INTEGER))

        Try
            If AktKonvertScript = 1 Then
                Select_Statement = "DROP TABLE BPPARAMETER;"
                FBExecuteSQLNonQuery(Select_Statement)
                FBSetProgrammParameter("BPPARAMETER_2_APPARAMETER_CONVERT", FBProgramParameterType.INTEGER, 2)
                Return True 'nach dem Löschen der Tabelle BPPARAMETER = 2
            ElseIf AktKonvertScript = 2 Then
                Return True
            End If

        Catch ex As Exception

        End Try


        ' A missing source table counts as nothing to convert and returns True.
        If Not FBExistsTable(Quelltabelle, FB_Connection) Then
            Return True
        End If

        If Not FBExistsTable(Zieltabelle, FB_Connection) Then
            FBCreateTable(Zieltabelle, "APP", "ID", FB_Connection)
        End If

        ' Only FBExistsTable, FBCreateTable, the index and the FbCommand receive FB_Connection.
        ' The field, trigger, load and parameter calls pass no connection and use their own
        ' default.
        If FBCreateTableField(Zieltabelle, "PARANAME", FBFeldtypen.TEXT, True, 255) = True Then
            If FBCreateTableField(Zieltabelle, "STRINGVALUE", FBFeldtypen.MEMO, True, 250) = True Then
                If FBCreateTableField(Zieltabelle, "INTVALUE", FBFeldtypen.INTEGER, True, 250) = True Then
                    If FBCreateTableField(Zieltabelle, "DBLVALUE", FBFeldtypen.DOUBLE, True, 250) = True Then
                        If FBCreateTableField(Zieltabelle, "BOOLVALUE", FBFeldtypen.BOOLEAN, True, 250) = True Then
                            If FBCreateTableField(Zieltabelle, "LONGVALUE", FBFeldtypen.BIGINT, True, 250) = True Then
                                If FBCreateTableField(Zieltabelle, "DATEVALUE", FBFeldtypen.TIMESTAMP, True, 250) = True Then
                                    If FBCreateTableField(Zieltabelle, "CHANGETIME", FBFeldtypen.TIMESTAMP, True, 250) = True Then
                                        FBCreateTableFieldIndex(Zieltabelle, "PARANAME", "APPPARAMETER_PARANAME", False, FB_Connection)
                                        Select_Statement = "CREATE TRIGGER APPARAMETER_CHANGETIME FOR APPPARAMETER "
                                        Select_Statement = Select_Statement + " ACTIVE BEFORE INSERT OR UPDATE POSITION 0 "
                                        Select_Statement = Select_Statement + " AS "
                                        Select_Statement = Select_Statement + " BEGIN " + vbCrLf
                                        Select_Statement = Select_Statement + " new.changetime = current_timestamp; " + vbCrLf
                                        Select_Statement = Select_Statement + "END;"
                                        FBExecuteSQLNonQuery(Select_Statement)
                                        Select_Statement = "Select * from " + Quelltabelle + ";"
                                        Try
                                            FBFillDataset("QUELLTABELLE", 31, "", Select_Statement)
                                        Catch ex0 As Exception

                                        End Try
                                        Try
                                            LParameterTable = FBDataset.Tables("QUELLTABELLE")
                                            ' With no source row, the exception is swallowed and
                                            ' the row stays Nothing. Every column access below
                                            ' then throws inside the Try, so nothing is copied,
                                            ' yet the flag still becomes 1.
                                            LieferantParameterDR = LParameterTable.Rows.Item(0)
                                        Catch exx As Exception
                                        End Try
                                        Dim FBCmd As FbCommand
                                        Try
                                            FBCmd = New FbCommand(Select_Statement, FB_Connection)
                                        Catch ex3 As Exception
                                            Protokoll.WriteErrorEntry(ex3.Message)
                                            Return False
                                        End Try
                                        Dim FBDataReader As FbDataReader
                                        Try
                                            FBDataReader = FBCmd.ExecuteReader()
                                        Catch ex4 As Exception
                                            Protokoll.WriteErrorEntry(ex4.Message)
                                            Return False
                                        End Try

                                        Dim objValue As String
                                        Try
                                            With FBDataReader
                                                Dim tbl As System.Data.DataTable = FBDataReader.GetSchemaTable()
                                                Dim row As DataRow
                                                For Each row In tbl.Rows
                                                    objValue = row("DataType").ToString.ToUpper
                                                    Select Case objValue
                                                        Case "SYSTEM.STRING"
                                                            FBSetProgrammParameter(row("ColumnName").ToString, FBProgramParameterType.STRING, LieferantParameterDR(row("ColumnName").ToString))
                                                        Case "SYSTEM.INT32"
                                                            If row("ColumnName").ToString.ToUpper = "ID" Then
                                                                Continue For
                                                            End If
                                                            FBSetProgrammParameter(row("ColumnName").ToString, FBProgramParameterType.LONG, LieferantParameterDR(row("ColumnName").ToString))
                                                        Case "SYSTEM.INT16"
                                                            ' Int16 columns go in as INTEGER parameters here.
                                                            ' The supplier migration in NeueDBFelder_Lieferanten
                                                            ' turns them into BOOLEAN instead.
                                                            FBSetProgrammParameter(row("ColumnName").ToString, FBProgramParameterType.INTEGER, LieferantParameterDR(row("ColumnName").ToString))
                                                    End Select
                                                Next
                                            End With
                                        Catch ex21 As Exception

                                        End Try
                                        Try
                                            FBDataReader.Close()
                                        Catch ex22 As Exception

                                        End Try
                                        Try
                                            FBCmd.Dispose()
                                        Catch ex23 As Exception

                                        End Try
                                        ' Setting state 1 means the next call drops BPPARAMETER,
                                        ' even if some columns were not copied.
                                        FBSetProgrammParameter("BPPARAMETER_2_APPARAMETER_CONVERT", FBProgramParameterType.INTEGER, 1)

                                        ' The port moves from a LONG to a STRING parameter, which
                                        ' is the type FBLieferantTabelleOeffnen and
                                        ' FBGetMasterAdrNr read.
                                        Port = FBGetProgrammParameter("DBSERVERPORT", FBProgramParameterType.LONG)
                                        FBSetProgrammParameter("DBSERVERPORT", FBProgramParameterType.STRING, Port.ToString)

                                        ' Both flags move from integer to boolean storage: 0
                                        ' becomes False and any other value True.
                                        ' EmailProtokollParameter_Zusammenstellen reads
                                        ' MailSendNotification as a boolean.
                                        If CInt(FBGetProgrammParameter("MAILSENDNOTIFICATION", FBProgramParameterType.INTEGER)) = 0 Then
                                            FBSetProgrammParameter("MAILSENDNOTIFICATION", FBProgramParameterType.BOOLEAN, False)
                                        Else
                                            FBSetProgrammParameter("MAILSENDNOTIFICATION", FBProgramParameterType.BOOLEAN, True)
                                        End If

                                        If CInt(FBGetProgrammParameter("NOTIFYUPDATE", FBProgramParameterType.INTEGER)) = 0 Then
                                            FBSetProgrammParameter("NOTIFYUPDATE", FBProgramParameterType.BOOLEAN, False)
                                        Else
                                            FBSetProgrammParameter("NOTIFYUPDATE", FBProgramParameterType.BOOLEAN, True)
                                        End If

                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
        ' Reached after a successful copy as well as when a field cannot be created. Both return
        ' False.
        Return False

    End Function
    ''' <summary>
    ''' Fills the shared SMTPProtokollParameter from program parameters. The assignments run in
    ''' order inside one Try, so an error, for example a non-numeric port, is logged and the fields
    ''' after it keep their previous values.
    ''' </summary>
    Public Sub EmailProtokollParameter_Zusammenstellen()

        Dim SMTPport As String

        SMTPport = FBGetProgrammParameter("MailSMTPport", FBProgramParameterType.STRING)
        ' An empty port parameter falls back to 25 before the numeric conversion below.
        If SMTPport = "" Then
            SMTPport = "25"
        End If

        Try


            SMTPProtokollParameter.AuthPassword = FBGetProgrammParameter("Mailsmtpauthpassword", FBProgramParameterType.PASSWORD)
            SMTPProtokollParameter.AuthUser = FBGetProgrammParameter("MailsmtpAuthUser", FBProgramParameterType.STRING)
            SMTPProtokollParameter.EmailNotice_Hard_Error = FBGetProgrammParameter("MailSendNotification", FBProgramParameterType.BOOLEAN)

            SMTPProtokollParameter.SMTPServer = FBGetProgrammParameter("Mailsmtpserver", FBProgramParameterType.STRING)
            ' CInt throws on text such as abc. The Catch then logs it, and sender, recipient,
            ' priority and SSL remain unset.
            SMTPProtokollParameter.SMTPPort = CInt(SMTPport)
            SMTPProtokollParameter.Mailfrom = FBGetProgrammParameter("MailSMTPAbsender", FBProgramParameterType.STRING)

            SMTPProtokollParameter.Mailto = FBGetProgrammParameter("MailSMTPEmpfaenger", FBProgramParameterType.STRING)

            SMTPProtokollParameter.Prio = MailPriorityEnum.Normal
            SMTPProtokollParameter.EnableSSL = BooleanNotDBnull(FBGetProgrammParameter("SMTPEnableSSL", FBProgramParameterType.BOOLEAN), False)

        Catch ex As Exception
            Meldung = "Ein Fehler ist beim Zusammenstellen der Protokollparameter aufgetreten: " + ex.Message
            Protokoll.WriteErrorEntry(Meldung)
        End Try

    End Sub

    ''' <summary>
    ''' Enables or disables the local-file option controls on frm to match the chosen file type.
    ''' Each flag is assigned directly to Enabled, so True enables the control. The controls are
    ''' found by name prefix and suffix, not by reference.
    ''' </summary>
    Public Sub Dateitypfelder_aktivieren(ByVal frm As Form)
        Dim Delimiter_disabled As Boolean
        Dim Quote_disabled As Boolean
        Dim Code_disabled As Boolean
        Dim HasHeader_disabled As Boolean
        Dim var_disabled As Boolean
        Dim contr As Control
        Dim aktdateityp As String
        Dim index As Integer = 0

        ' The type is read from the first combo whose name starts with combolokaldatei and ends
        ' with typ. Without such a combo, CSV is assumed.
        aktdateityp = "CSV"
        For Each contr In AllControls(frm)
            If contr.Name.ToLower.StartsWith("combolokaldatei") And contr.Name.ToLower.EndsWith("typ") Then
                aktdateityp = CType(contr, ComboBox).Text
                Exit For
            End If
        Next
        ' CSV and TXT enable all five controls. DBF and MDB disable all of them. XLS and XLSX
        ' enable only the header checkbox. Any other text, including empty, matches no case, so
        ' all flags stay False and everything is disabled.
        Select Case aktdateityp.ToUpper
            Case "DBF"
                Delimiter_disabled = False
                HasHeader_disabled = False
                Code_disabled = False
                Quote_disabled = False
                var_disabled = False
            Case "MDB"
                Delimiter_disabled = False
                HasHeader_disabled = False
                Code_disabled = False
                Quote_disabled = False
                var_disabled = False
            Case "CSV"
                Delimiter_disabled = True
                HasHeader_disabled = True
                Code_disabled = True
                Quote_disabled = True
                var_disabled = True
            Case "TXT"
                Delimiter_disabled = True
                HasHeader_disabled = True
                Code_disabled = True
                Quote_disabled = True
                var_disabled = True
            Case "XLS"
                Delimiter_disabled = False
                HasHeader_disabled = True
                Code_disabled = False
                Quote_disabled = False
                var_disabled = False
            Case "XLSX"
                Delimiter_disabled = False
                HasHeader_disabled = True
                Code_disabled = False
                Quote_disabled = False
                var_disabled = False
        End Select
        ' Delimiter and quote boxes may be standard TextBoxes or EditBoxes, and header boxes
        ' standard or PureComponents checkboxes. The exact type name decides which cast is used.
        For Each contr In AllControls(frm)
            If contr.Name.ToLower.StartsWith("txtlokaldatei") And contr.Name.ToLower.EndsWith("trenner") Then
                If contr.GetType.FullName = "System.Windows.Forms.TextBox" Then
                    CType(contr, TextBox).Enabled = Delimiter_disabled
                Else
                    CType(contr, PureComponents.EntrySet.Controls.EditBox).Enabled = Delimiter_disabled
                End If
                index = index + 1
            End If
            If contr.Name.ToLower.StartsWith("chklokaldatei") And contr.Name.ToLower.EndsWith("hasheader") Then
                If contr.GetType.FullName = "System.Windows.Forms.CheckBox" Then
                    CType(contr, CheckBox).Enabled = HasHeader_disabled
                Else
                    CType(contr, PureComponents.EntrySet.Controls.CheckBox).Enabled = HasHeader_disabled
                End If
                index = index + 1
            End If
            If contr.Name.ToLower.StartsWith("txtlokaldatei") And contr.Name.ToLower.EndsWith("quote") Then
                If contr.GetType.FullName = "System.Windows.Forms.TextBox" Then
                    CType(contr, TextBox).Enabled = Quote_disabled
                Else
                    CType(contr, PureComponents.EntrySet.Controls.EditBox).Enabled = Quote_disabled
                End If
                index = index + 1
            End If
            If contr.Name.ToLower.StartsWith("combolokaldatei") And contr.Name.ToLower.EndsWith("code") Then
                CType(contr, ComboBox).Enabled = Code_disabled
                index = index + 1
            End If
            If contr.Name.ToLower.StartsWith("combolokaldatei") And contr.Name.ToLower.EndsWith("var") Then
                CType(contr, ComboBox).Enabled = var_disabled
                index = index + 1
            End If
            ' The scan stops after five matches, assuming one control of each kind. On a form with
            ' option sets for several files, only the first five matches in AllControls order are
            ' set.
            If index = 5 Then
                Exit For
            End If
        Next

    End Sub
    ''' <summary>
    ''' Reads the import settings for the file kind in Tabelle from the open supplier database. File
    ''' name, delimiter, type, header, quote, variant and code page use keys built from Tabelle.
    ''' </summary>
    Public Function GetQuelldateiCSVIWerte(ByVal Tabelle As String, Optional Zieltabellname As String = "LIEFERANT") As Sylvan_CSVImportDateiParams
        ' Every key is LOKALDATEI plus the upper-cased Tabelle plus a suffix. For example, Tabelle
        ' felder reads LOKALDATEIFELDER, LOKALDATEIFELDERTRENNER, LOKALDATEIFELDERTYP and so on,
        ' the names the supplier migration renames to.
        Dim dd As String
        Dim ret As Sylvan_CSVImportDateiParams

        Tabelle = Tabelle.ToUpper
        Cursor.Current = Cursors.WaitCursor

        ret.Quelldateiname = FBGetProgrammParameter("LOKALDATEI" + Tabelle, FBProgramParameterType.STRING, "LIEFPARAMETER", FB_CON_LieferantTabelle)
        dd = FBGetProgrammParameter("LOKALDATEI" + Tabelle + "TRENNER", FBProgramParameterType.STRING, "LIEFPARAMETER", FB_CON_LieferantTabelle)
        ' A delimiter written as chr(n) becomes that character code. For example, CHR(9) leaves 9
        ' after the parenthesis handling, and Chr(9) gives a tab character. Any other text is used
        ' as the delimiter as it stands.
        If InStr(dd.ToLower, "chr") > 0 Then
            dd = Mid(dd, InStr(dd, "(") + 1)
            dd = dd.Replace(")", "")
            ret.TRENNER = Chr(CInt(Val(dd)))
        Else
            ret.TRENNER = dd
        End If

        ret.Dateityp = CStr(FBGetProgrammParameter("LOKALDATEI" + Tabelle + "TYP", FBProgramParameterType.STRING, "LIEFPARAMETER", FB_CON_LieferantTabelle)).ToUpper
        ret.HasHeader = FBGetProgrammParameter("LOKALDATEI" + Tabelle + "HASHEADER", FBProgramParameterType.BOOLEAN, "LIEFPARAMETER", FB_CON_LieferantTabelle)
        ret.Quote = CStr(FBGetProgrammParameter("LOKALDATEI" + Tabelle + "QUOTE", FBProgramParameterType.STRING, "LIEFPARAMETER", FB_CON_LieferantTabelle))
        Dim Variante As String
        Variante = FBGetProgrammParameter("LOKALDATEI" + Tabelle + "VAR", FBProgramParameterType.STRING, "LIEFPARAMETER", FB_CON_LieferantTabelle)
        Variante = Variante.ToUpper
        ' Only the exact text VAR 2, in any case, selects VARIANTE2. Everything else, including
        ' empty, selects VARIANTE1.
        If Variante = "VAR 2" Then
            ret.ImportVariante = Sylvan_CSVImportVariante.VARIANTE2
        Else
            ret.ImportVariante = Sylvan_CSVImportVariante.VARIANTE1
        End If

        Dim CodeSeite As String
        CodeSeite = FBGetProgrammParameter("LOKALDATEI" + Tabelle + "CODE", FBProgramParameterType.STRING, "LIEFPARAMETER", FB_CON_LieferantTabelle)
        CodeSeite = CodeSeite.ToUpper
        ' Recognises 437, 1250, UTF8 and ASCII, the entries CSVDateicombo_setzen offers. The
        ' placeholder ----- and any unknown value fall back to ASCII.
        Select Case CodeSeite
            Case "437"
                ret.Encodierung = System.Text.Encoding.GetEncoding(437)
            Case "1250"
                ret.Encodierung = System.Text.Encoding.GetEncoding(1250)
            Case "UTF8"
                ret.Encodierung = System.Text.Encoding.UTF8
            Case "ASCII"
                ret.Encodierung = System.Text.Encoding.ASCII
            Case Else
                ret.Encodierung = System.Text.Encoding.ASCII
        End Select

        ' The import target is the shared FBDataset, and the target table name defaults to
        ' LIEFERANT.
        ret.Zieldataset = FBDataset
        ret.ZielTabellenname = Zieltabellname
        ret.Ersetze_Kopfspalten_Sonderzeichen_mit_Leerzeichen = True
        Cursor.Current = Cursors.Default
        Return ret
    End Function
    ''' <summary>
    ''' Fills the code-page and file-type combos on frm with the values that GetQuelldateiCSVIWerte
    ''' and Dateitypfelder_aktivieren recognise. Existing items are cleared first.
    ''' </summary>
    Public Sub CSVDateicombo_setzen(ByVal frm As Form)
        Dim contr As Control
        Dim index As Integer = 0
        For Each contr In AllControls(frm)
            If contr.Name.ToUpper.StartsWith("COMBOLOKALDATEI") And contr.Name.ToUpper.EndsWith("CODE") Then

                CType(contr, ComboBox).Items.Clear()
                CType(contr, ComboBox).Items.Add("-----")
                CType(contr, ComboBox).Items.Add("437")
                CType(contr, ComboBox).Items.Add("ASCII")
                CType(contr, ComboBox).Items.Add("UTF8")
                CType(contr, ComboBox).Items.Add("1250")
                CType(contr, ComboBox).MaxDropDownItems = 6
                index = index + 1
            End If
            If contr.Name.ToUpper.StartsWith("COMBOLOKALDATEI") And contr.Name.ToUpper.EndsWith("TYP") Then
                CType(contr, ComboBox).Items.Clear()
                CType(contr, ComboBox).Items.Add("csv")
                CType(contr, ComboBox).Items.Add("dbf")
                CType(contr, ComboBox).Items.Add("txt")
                CType(contr, ComboBox).Items.Add("xls")
                CType(contr, ComboBox).Items.Add("xlsx")
                CType(contr, ComboBox).Items.Add("mdb")
                CType(contr, ComboBox).MaxDropDownItems = 7
                index = index + 1
            End If
            ' Stops after two filled combos, so only the first code combo and the first type combo
            ' found are filled.
            If index = 2 Then
                Exit For
            End If
        Next

    End Sub
    ''' <summary>
    ''' Returns all supplier codes from the main database, in the order Firebird delivers them. The
    ''' rows pass through the shared FBDataset under the name LIEFKUERZEL.
    ''' </summary>
    Public Function GetAlleLieferantenKuerzel() As List(Of String)
        Dim liste As List(Of String)
        Dim Select_Statement As String
        Select_Statement = "Select Kuerzel from Lieferanten"
        liste = New List(Of String)
        liste.Clear()
        FBFillDataset("LIEFKUERZEL", 80, "", Select_Statement)
        For Each dr As DataRow In FBDataset.Tables("LIEFKUERZEL").Rows
            liste.Add(dr("KUERZEL"))
        Next
        Return liste
    End Function
    Public Sub Statistikordner_Öffnen()
        Dim StartInfo As New ProcessStartInfo

        Try
            ' A missing Statistik folder only produces a message. An error while opening the
            ' folder is logged and shown.
            StartInfo.FileName = CommonAppDataFolder + "\Statistik"
            If Not Directory.Exists(StartInfo.FileName) Then
                Meldung = "den Statistik-Ordner gibt es nicht..."
                MessageBox.Show(Meldung)
                Exit Sub
            End If

            StartInfo.WindowStyle = ProcessWindowStyle.Normal
            Process.Start(StartInfo)
        Catch ex As Exception
            Meldung = "Der Statistik-Ordner konnte nicht geöffnet werden: " & vbCrLf
            Meldung = Meldung & ex.Message
            Protokoll.WriteErrorEntry(Meldung)
            MessageBox.Show(Meldung)
        End Try
    End Sub
    ''' <summary>
    ''' Sets the Pflicht column of one field assignment. The column stores the text True or False,
    ''' not a number. Quotes in both names are doubled before being inserted into the SQL. Without a
    ''' connection argument, FB_Tabellen is used.
    ''' </summary>
    Public Function SetPflichtFeld(ByVal IstPflichtfeld As Boolean, ByVal Feldname As String, ByVal BPTabellenname As String, Optional ByVal FB_Connection As FirebirdSql.Data.FirebirdClient.FbConnection = Nothing) As Boolean

        If IsNothing(FB_Connection) Then
            FB_Connection = FB_Tabellen
        End If
        Dim sqlst_2 As String = ""
        sqlst_2 = "Update Feldzuweisungen set Pflicht = "
        ' The flag is written as the text 'True' or 'False'. Feldzuweisungsliste_BP_aktualisieren
        ' converts older '1' and '0' entries to this form.
        If IstPflichtfeld Then
            sqlst_2 = sqlst_2 + "'True'"
        Else
            sqlst_2 = sqlst_2 + "'False'"
        End If
        sqlst_2 = sqlst_2 + " where Feldname='" + Replace(Feldname, "'", "''") + "' and Zieltabelle='" + Replace(BPTabellenname, "'", "''") + "';"
        FBExecuteSQLNonQuery(sqlst_2, FB_Connection)
    End Function
    ''' <summary>
    ''' Rebuilds the LL variables from the columns of LL_CurrentDataRow, using the column name as
    ''' the variable name and the cell as its value. With no current row, the variables are simply
    ''' left empty.
    ''' </summary>
    Public Sub LL_Define_Vars()

        LL.Variables.Clear()
        If IsNothing(LL_CurrentDataRow) = False Then
            For Each column As DataColumn In LL_CurrentDataRow.Table.Columns
                ' The Contains check keeps only the first of any duplicate column names.
                If LL.Variables.Contains(column.ColumnName) = False Then
                    LL.Variables.Add(column.ColumnName, LL_CurrentDataRow.Item(column.ColumnName))
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Syncs the Feldzuweisungen table of the open supplier database with the current fields of
    ''' each named ERP table. New fields are inserted, known ones are refreshed and made visible,
    ''' vanished ones are hidden, and hidden rows without a type are deleted. Finally the matching
    ''' key fields are hidden. Always returns True.
    ''' </summary>
    Public Function Feldzuweisungsliste_BP_aktualisieren(ByVal Tabellennamen As List(Of String)) As Boolean

        Dim lst As New List(Of String)
        Dim FeldZuweisungsID As Long
        Dim FieldList As New List(Of String)
        Dim seplist() As String
        Dim Tabelle As BpNT.AutoDataSet = Nothing
        Dim BPFeld As BpNT.IAutoField
        Dim SQLSTRING As String
        Dim Inhalt As String
        Dim spalte As Integer
        Dim fortschrittdialog As FrmFortschrittsanzeige
        Dim Punktpos As Point
        Dim scrarea As Rectangle

        Punktpos = New Point

        'Update der Datenbank für den Feldzuweisungsdialog mit der aktuellen Feldliste des BPs.

        'Einlesen der TabellenFelder vom BP => Tabelle Feldzuweisungen

        lst.Clear()
        FieldList.Clear()

        Cursor.Current = Cursors.WaitCursor
        For Each s As String In Tabellennamen

            ' Only ARTIKEL and ARTIKELLIEFERANTEN select a table. Any other name keeps the table
            ' from the previous iteration, or Nothing on the first one.
            Select Case s
                Case "ARTIKEL"
                    Tabelle = BPArtikel
                Case "ARTIKELLIEFERANTEN"
                    Tabelle = BPArtikelLieferanten
            End Select


            Meldung = "büro+ Feldliste für Tabelle: " + s + " wird neu eingelesen."
            Protokoll.WriteEntryProcedure(Meldung, 999)

            ' The progress window opens at the mouse position, moved 100 pixels left or up when it
            ' would come within 100 pixels of the working area's edge. For example, with a width
            ' of 1920 and X at 1850, it opens at 1750.
            Punktpos.X = Control.MousePosition.X
            scrarea = Screen.PrimaryScreen.WorkingArea
            If Punktpos.X + 100 > scrarea.Width Then
                Punktpos.X = Punktpos.X - 100
            End If
            Punktpos.Y = Control.MousePosition.Y
            scrarea = Screen.PrimaryScreen.WorkingArea
            If Punktpos.Y + 100 > scrarea.Height Then
                Punktpos.Y = Punktpos.Y - 100
            End If

            fortschrittdialog = New FrmFortschrittsanzeige
            fortschrittdialog.lblFortschritt.Text = s
            fortschrittdialog.PBarFortschritt.Minimum = 0
            ' One more step than the field count, so the bar never quite reaches its maximum
            ' during the field loop.
            fortschrittdialog.PBarFortschritt.Maximum = Tabelle.Fields.Count() + 1
            fortschrittdialog.PBarFortschritt.Value = 0
            fortschrittdialog.Visible = True
            fortschrittdialog.Left = Punktpos.X
            fortschrittdialog.Top = Punktpos.Y
            fortschrittdialog.BringToFront()
            spalte = 0
            ' Moving to the first record lets field text be read below. An empty table or an error
            ' is ignored here.
            Try
                Tabelle.First()
            Catch ex As Exception

            End Try

            For Each BPFeld In Tabelle.Fields
                ' The marker text stays in place when reading the field throws. Those fields are
                ' then skipped entirely, so unreadable fields are neither inserted nor updated.
                Inhalt = "(Zugriff verwährt!)"
                Try
                    Inhalt = StringNOTDBNull(CType(Tabelle.Fields(BPFeld.Name), BpNT.IAutoField5).Text, "")
                Catch ex As Exception
                End Try

                If Not Inhalt = "(Zugriff verwährt!)" Then

                    ' Seven field types are excluded from assignment: TABLE, BLOBTABLE, BILD,
                    ' ARRAY, BLOB, STRINGLIST and AUTOINC.
                    If Not BPFeld.FieldInfo.FieldType.ToString.ToUpper = "TABLE" Then
                        If Not BPFeld.FieldInfo.FieldType.ToString.ToUpper = "BLOBTABLE" Then
                            If Not BPFeld.FieldInfo.FieldType.ToString.ToUpper = "BILD" Then
                                If Not BPFeld.FieldInfo.FieldType.ToString.ToUpper = "ARRAY" Then
                                    If Not BPFeld.FieldInfo.FieldType.ToString.ToUpper = "BLOB" Then
                                        If Not BPFeld.FieldInfo.FieldType.ToString.ToUpper = "STRINGLIST" Then
                                            If Not BPFeld.FieldInfo.FieldType.ToString.ToUpper = "AUTOINC" Then

                                                SQLSTRING = "Select ID from Feldzuweisungen where Feldname='"
                                                SQLSTRING = SQLSTRING + BPFeld.Name.ToUpper
                                                SQLSTRING = SQLSTRING + "' and "
                                                SQLSTRING = SQLSTRING + "ZIELTABELLE='"
                                                SQLSTRING = SQLSTRING + s.ToUpper
                                                SQLSTRING = SQLSTRING + "';"

                                                ' An ID of 0 is treated as no existing row for this
                                                ' field and table, which leads to an insert.
                                                FeldZuweisungsID = FBGetIDVALUE(SQLSTRING, FB_CON_LieferantTabelle)

                                                If FeldZuweisungsID = 0 Then
                                                    SQLSTRING = "Insert into Feldzuweisungen "
                                                    SQLSTRING = SQLSTRING + "("
                                                    SQLSTRING = SQLSTRING + " FELDNAME, FELDTYP, Feldbeschreibung, Zieltabelle,Feldlaenge, Feldzuweisung, "
                                                    SQLSTRING = SQLSTRING + " Gesperrt,History,Inaktiv,FeldNoUpdate,Pflicht"
                                                    SQLSTRING = SQLSTRING + ") values ("
                                                    SQLSTRING = SQLSTRING + "'" + BPFeld.Name.ToString.ToUpper + "',"
                                                    ' ERP types are collapsed into six assignment types.
                                                    ' TIME counts as DATETIME, SINGLE and FLOAT as
                                                    ' DOUBLE, BYTE and SMALLINT as INTEGER, and every
                                                    ' other type as STRING.
                                                    Select Case BPFeld.FieldInfo.FieldType.ToString.ToUpper
                                                        Case "BOOLEAN"
                                                            SQLSTRING = SQLSTRING + "'" + "BOOLEAN" + "',"
                                                        Case "DATE"
                                                            SQLSTRING = SQLSTRING + "'" + "DATE" + "',"
                                                        Case "DATETIME", "TIME"
                                                            SQLSTRING = SQLSTRING + "'" + "DATETIME" + "',"
                                                        Case "DOUBLE", "SINGLE", "FLOAT"
                                                            SQLSTRING = SQLSTRING + "'" + "DOUBLE" + "',"
                                                        Case "INTEGER", "BYTE", "SMALLINT"
                                                            SQLSTRING = SQLSTRING + "'" + "INTEGER" + "',"
                                                        Case Else
                                                            SQLSTRING = SQLSTRING + "'" + "STRING" + "',"
                                                    End Select

                                                    SQLSTRING = SQLSTRING + "'" + BPFeld.Info.ToUpper.Replace("'", "''") + "',"
                                                    SQLSTRING = SQLSTRING + "'" + s.ToUpper + "',"
                                                    SQLSTRING = SQLSTRING + BPFeld.FieldInfo.Size.ToString + ","
                                                    SQLSTRING = SQLSTRING + "'',"    'FELDZUWEISUNG - wird bewusst leergelassen
                                                    SQLSTRING = SQLSTRING + "'False',"  'Gesperrt
                                                    SQLSTRING = SQLSTRING + "'False',"  'History
                                                    SQLSTRING = SQLSTRING + "'False',"  'Inaktiv
                                                    SQLSTRING = SQLSTRING + "'False',"  'No Update
                                                    SQLSTRING = SQLSTRING + "'False');" 'Pflichtfeld
                                                    FBExecuteSQLNonQuery(SQLSTRING, FB_CON_LieferantTabelle)
                                                Else

                                                    ' Existing rows get a fresh description, type and
                                                    ' length and become visible again. The user's
                                                    ' formula and the flag columns are left unchanged.
                                                    SQLSTRING = "Update Feldzuweisungen set "
                                                    SQLSTRING = SQLSTRING + " Feldbeschreibung='" + BPFeld.Info.ToUpper.Replace("'", "''") + "',"
                                                    Select Case BPFeld.FieldInfo.FieldType.ToString.ToUpper
                                                        Case "BOOLEAN"
                                                            SQLSTRING = SQLSTRING + "Feldtyp='" + "BOOLEAN" + "',"
                                                        Case "DATE"
                                                            SQLSTRING = SQLSTRING + "Feldtyp='" + "DATE" + "',"
                                                        Case "DATETIME", "TIME"
                                                            SQLSTRING = SQLSTRING + "Feldtyp='" + "DATETIME" + "',"
                                                        Case "DOUBLE", "SINGLE", "FLOAT"
                                                            SQLSTRING = SQLSTRING + "Feldtyp='" + "DOUBLE" + "',"
                                                        Case "INTEGER", "BYTE", "SMALLINT"
                                                            SQLSTRING = SQLSTRING + "Feldtyp='" + "INTEGER" + "',"
                                                        Case Else
                                                            SQLSTRING = SQLSTRING + "Feldtyp='" + "STRING" + "',"
                                                    End Select
                                                    SQLSTRING = SQLSTRING + "Feldlaenge=" + BPFeld.FieldInfo.Size.ToString + ","
                                                    SQLSTRING = SQLSTRING + "invisible=0"

                                                    SQLSTRING = SQLSTRING + " where Feldzuweisungen.id=" + CStr(FeldZuweisungsID) + ";"
                                                    FBExecuteSQLNonQuery(SQLSTRING, FB_CON_LieferantTabelle)

                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
                spalte += 1
                fortschrittdialog.PBarFortschritt.Value = spalte
            Next

            ' Fills NULLs so that later comparisons on usedidentifiers and invisible do not meet
            ' NULL values.
            SQLSTRING = "Update Feldzuweisungen set usedidentifiers='' where usedidentifiers is null;"
            FBExecuteSQLNonQuery(SQLSTRING, FB_CON_LieferantTabelle)

            SQLSTRING = "Update Feldzuweisungen set invisible=0 where invisible is null;"
            FBExecuteSQLNonQuery(SQLSTRING, FB_CON_LieferantTabelle)
            ' Hier das Problem mit dem Update wegen Boolean.

            SQLSTRING = "Update Feldzuweisungen set Pflicht='True' where Pflicht='1';"
            ' Older rows store Pflicht as '1' or '0'. These are converted to the 'True' or 'False'
            ' text that SetPflichtFeld writes.
            FBExecuteSQLNonQuery(SQLSTRING, FB_CON_LieferantTabelle)
            SQLSTRING = "Update Feldzuweisungen set Pflicht='False' where Pflicht='0';"
            FBExecuteSQLNonQuery(SQLSTRING, FB_CON_LieferantTabelle)

            ' Reloads the whole Feldzuweisungen table from the supplier database into the shared
            ' FBDataset after the inserts and updates above.
            FBFillDataset("Feldzuweisungen", 30, "", "", "", FB_CON_LieferantTabelle)

            For Each row As DataRow In FBDataset.Tables("Feldzuweisungen").Rows
                ' Only rows whose name has no lower-case letters and whose target is the current
                ' table are checked. If the ERP table no longer has the field, the row is hidden
                ' and the event logged.
                If row("Feldname").ToString.ToUpper = row("Feldname").ToString And row("ZIELTABELLE").ToString = s Then
                    'Diese Felder sollen nun noch unsichtbar gemacht werden, weil sie nicht mehr aktuell sind
                    Try
                        Inhalt = StringNOTDBNull(CType(Tabelle.Fields(row("Feldname").ToString), BpNT.IAutoField5).Text, "")
                    Catch ex As Exception
                        Meldung = "Das Feld: '" + row("Feldname").ToString + "' aus der Tabelle: '" + s + "' gibt es im büro+ nicht mehr - es wird unsichtbar gemacht." + ex.Message
                        Protokoll.WriteEntry(Meldung, 999)  ' Kein ErrorProtokoll weil dies kein Ist-Fehler ist - da diese Felder eigentlich nicht vorkommen sollten.
                        SQLSTRING = "Update Feldzuweisungen set invisible=1 where Feldname='" + row("Feldname").ToString + "' and ZielTabelle='" + row("ZIELTabelle").ToString + "';"
                        FBExecuteSQLNonQuery(SQLSTRING, FB_CON_LieferantTabelle)
                    End Try
                End If
            Next


            'Alle Felder die keinen Feldtyp haben (d.h. fremde Einträge) werden gelöscht
            SQLSTRING = "Delete from Feldzuweisungen where Feldzuweisungen.invisible=1 and CHAR_LENGTH(Feldzuweisungen.Feldtyp)<2 and Zieltabelle='" + s + "';"
            ' Only hidden rows whose type is shorter than two characters are deleted. CHAR_LENGTH
            ' of NULL is NULL, so rows with a NULL type are kept.
            FBExecuteSQLNonQuery(SQLSTRING, FB_CON_LieferantTabelle)
            fortschrittdialog.Visible = False
        Next


        'Hier die Felder, die für Matching benötigt werden auch gegen das Löschen sperren Feldzuweisung.invisible=1
        FieldList.Clear()

        ' These key fields of ARTIKEL and ARTIKELLIEFERANTEN are hidden after the per-table delete
        ' has already run. The delete does not touch them in this call, and since they keep a type
        ' of two or more characters, a later delete does not remove them either.
        For Each s As String In Tabellennamen
            Select Case s
                Case "ARTIKEL"
                    FieldList.Add("ARTIKEL,ID")
                    FieldList.Add("ARTIKEL,EKROH")
                    FieldList.Add("ARTIKEL,EKKALK")
                Case "ARTIKELLIEFERANTEN"
                    FieldList.Add("ARTIKELLIEFERANTEN,ID")
                Case Else
                    Continue For

            End Select
        Next

        ' Each entry is table,field. The LIKE pattern contains no wildcard, so it matches the
        ' field name exactly.
        For Each str As String In FieldList
            seplist = str.Split(","c)
            SQLSTRING = "Update Feldzuweisungen set invisible=1 where Feldzuweisungen.Zieltabelle='" + seplist(0).ToString + "' AND Feldzuweisungen.Feldname like '" + seplist(1).ToString + "';"
            FBExecuteSQLNonQuery(SQLSTRING, FB_CON_LieferantTabelle)
        Next

        Cursor.Current = Cursors.Default

        Return True

    End Function

    ''' <summary>
    ''' Fills the LL field list with the selectable values for one ERP target field: article kinds,
    ''' units, cost keys, tax keys, variant flags, currencies and surcharge calculations. ALLEFELDER
    ''' adds all of these. Other names, or a repeat of the last field, change nothing. Leeren clears
    ''' the list first.
    ''' </summary>
    Public Sub LL_Define_Fields(ByVal ZielFeldname As String, ByVal Leeren As Boolean)

        Dim FeldListe As List(Of String) = New List(Of String)
        Dim textval As String

        ZielFeldname = UCase(ZielFeldname)
        ' The name is upper-cased first, so the comparison with the last field and the list lookup
        ' ignore case.
        If ZielFeldname <> "" AndAlso ZielFeldname <> LL_Define_Fields_LastField Then

            'Bei Download_allefelder wird das Feld auf  leer gesetzt.
            FeldListe.Add("ALLEFELDER")
            FeldListe.Add("ARTIKELART")
            FeldListe.Add("EINH")
            FeldListe.Add("STSCHL")
            FeldListe.Add("ZKALKSCHL")
            FeldListe.Add("EKKALKSCHL")
            FeldListe.Add("EKROHSCHL")
            FeldListe.Add("WAEHR")
            FeldListe.Add("VARFLAGS")


            ' LL_Define_Fields_LastField is updated only inside this block, so an unknown name
            ' leaves the previous value in place.
            If FeldListe.Contains(ZielFeldname) Then
                If Leeren = True Then
                    LL.Fields.Clear()
                End If

                'ARTIKELART
                If ZielFeldname.ToUpper = "ARTIKELART" Or ZielFeldname.ToUpper = "ALLEFELDER" Then
                    LL.Fields.Add("Artikelart:Standardartikel", 0)
                    LL.Fields.Add("Artikelart:ArtikelMitStückliste", 1)
                    LL.Fields.Add("Artikelart:ArtikelMitVariantenUndStückliste", 2)
                    LL.Fields.Add("Artikelart:Variantenartikel", 5)
                    LL.Fields.Add("Artikelart:Frachtartikel", 10)
                    LL.Fields.Add("Artikelart:FloskelTextartikel", 20)
                    LL.Fields.Add("Artikelart:Servicevertragsartikel", 30)
                    LL.Fields.Add("Artikelart:Gutscheinartikel", 40)
                    LL.Fields.Add("Artikelart:Pfandartikel", 50)
                    LL.Fields.Add("Artikelart:Rabattartikel", 70)
                    LL.Fields.Add("Artikelart:Zuschlagsartikel", 80)
                    LL.Fields.Add("Artikelart:Teilzahlungsartikel", 90)
                End If

                '2.) Tabelle Mandant_EINH

                If ZielFeldname = "EINH" Or ZielFeldname = "ALLEFELDER" Then
                    ' The unit table is read only while the cache is empty. Later calls reuse the
                    ' cached keys, even if units in the ERP have changed since.
                    If BPMandant_Einh_Hash.Count = 0 Then
                        BPMandant_Einh.First()
                        While Not BPMandant_Einh.Eof
                            textval = Trim(StringNOTDBNull(BPMandant_Einh_bez.Text, ""))
                            ' Keys lose dots and spaces, so Stk. becomes Stk and kg netto becomes
                            ' kgnetto. When two names collapse to the same key, the first one
                            ' wins.
                            textval = textval.Replace(".", "")
                            textval = textval.Replace(" ", "")
                            If Not BPMandant_Einh_Hash.ContainsKey(textval) Then
                                BPMandant_Einh_Hash.Add(textval, StringNOTDBNull(BPMandant_Einh_Kubez.Text, ""))
                            End If
                            BPMandant_Einh.Next()
                        End While

                    End If

                    Try
                        For Each key As DictionaryEntry In BPMandant_Einh_Hash
                            LL.Fields.Add("Einheit:" + CStr(key.Key), key.Value)
                        Next
                    Catch ex As Exception
                        Protokoll.WriteEntry("Fehler beim Versuch auf EINH im büro+ zuzugreifen: " + ex.Message, 999)
                    End Try

                End If

                If ZielFeldname = "EKKALKSCHL" Or ZielFeldname = "ALLEFELDER" Then
                    LL.Fields.Add("EKKALKSCHL:Mittlerer-Ek", 0)
                    LL.Fields.Add("EKKALKSCHL:VorgabeRoherlös-Ek", 1)
                    LL.Fields.Add("EKKALKSCHL:Standard-EkvomStandard-Lieferanten", 3)

                    LL.Fields.Add("EKKALKSCHL:ErsterEkvomStandard-Lieferanten", 4)

                    LL.Fields.Add("EKKALKSCHL:VorgabeKalkulations-Ek", 6)
                End If

                If ZielFeldname = "EKROHSCHL" Or ZielFeldname = "ALLEFELDER" Then

                    LL.Fields.Add("EKROHSCHL:Mittlerer-Ek", 0)
                    LL.Fields.Add("EKROHSCHL:VorgabeRoherlös-Ek", 1)
                    LL.Fields.Add("EKROHSCHL:Standard-EkvomStandard-Lieferanten", 3)
                    LL.Fields.Add("EKROHSCHL:ErsterEkvomStandard-Lieferanten", 4)
                    LL.Fields.Add("EKROHSCHL:SelbstkostenDerKalkulation", 9)
                    LL.Fields.Add("EKROHSCHL:BarverkaufspreisDerKalkulation", 10)
                    LL.Fields.Add("EKROHSCHL:ZielverkaufspreisDerKalkulation", 11)
                End If

                'Hier die Steuerschlüssel eintragen
                ' Erst die Tabelle MANDANT_UST besetzen


                If ZielFeldname = "STSCHL" Or ZielFeldname = "ALLEFELDER" Then

                    If BPMandant_Ust_Hash.Count = 0 Then
                        BPMandant_Ust.First()
                        While Not BPMandant_Ust.Eof
                            textval = Trim(StringNOTDBNull(CType(BPMandant_Ust.Fields("Bez"), BpNT.IAutoField5).Text, ""))
                            textval = textval.Replace(".", "")
                            textval = textval.Replace(" ", "")
                            Try
                                If Not BPMandant_Ust_Hash.ContainsKey(textval) Then
                                    BPMandant_Ust_Hash.Add(textval, StringNOTDBNull(CType(BPMandant_Ust.Fields("STschl"), BpNT.IAutoField5).Value, ""))
                                End If
                            Catch ex As Exception

                            End Try
                            BPMandant_Ust.Next()
                        End While

                    End If
                    Try
                        For Each key As DictionaryEntry In BPMandant_Ust_Hash
                            LL.Fields.Add("Steuerschlüssel:" + CStr(key.Key), key.Value)
                        Next
                    Catch ex As Exception
                        Protokoll.WriteEntry("Fehler beim Versuch auf STSCHL im büro+ zuzugreifen: " + ex.Message, 999)
                    End Try
                End If

                ' The variant flags are distinct powers of two from 1 to 8192, so each takes its
                ' own bit.
                If ZielFeldname = "VARFLAGS" Or ZielFeldname = "ALLEFELDER" Then
                    LL.Fields.Add("Warengruppenrabatt", 1)
                    LL.Fields.Add("Steuer, Einheit, Gewicht", 2)
                    LL.Fields.Add("Fakturierungsvorgaben", 4)
                    LL.Fields.Add("Arbeitszeit", 8)
                    LL.Fields.Add("VK-Preise", 16)
                    LL.Fields.Add("Gebinde", 32)
                    LL.Fields.Add("Selektionen", 64)
                    LL.Fields.Add("Herstellerangaben", 128)
                    LL.Fields.Add("Provisionierung", 256)
                    LL.Fields.Add("Beschreibung", 512)
                    LL.Fields.Add("Bilder", 1024)
                    LL.Fields.Add("ebay-Vorgaben", 2048)
                    LL.Fields.Add("WebShop Vorgaben", 4096)
                    LL.Fields.Add("Lieferanten und EK-Preise", 8192)
                End If

                If ZielFeldname = "WAEHR" Or ZielFeldname = "ALLEFELDER" Then
                    If BPMandant_FRW_Hash.Count = 0 Then
                        BPMandant_Frw.First()
                        While Not BPMandant_Frw.Eof
                            ' Currency keys are only trimmed. Unlike units and tax keys, inner
                            ' spaces and dots are kept.
                            textval = Trim(StringNOTDBNull(CType(BPMandant_Frw.Fields("Bez"), BpNT.IAutoField5).Text, ""))
                            If Not BPMandant_FRW_Hash.ContainsKey(textval) Then
                                BPMandant_FRW_Hash.Add(textval, StringNOTDBNull(CType(BPMandant_Frw.Fields("ISOBEZ"), BpNT.IAutoField5).Text, ""))
                            End If
                            BPMandant_Frw.Next()
                        End While
                    End If
                    Try
                        For Each key As DictionaryEntry In BPMandant_FRW_Hash
                            LL.Fields.Add("Währung:" + CStr(key.Key), key.Value)
                        Next
                    Catch ex As Exception
                        Protokoll.WriteEntry("Fehler beim Versuch auf WAEHR im büro+ zuzugreifen: " + ex.Message, 999)
                    End Try
                End If

                If ZielFeldname = "ZKALKSCHL" Or ZielFeldname = "ALLEFELDER" Then
                    ' The surcharge table is read on every call. Outside the IDE the cache is not
                    ' cleared, and ContainsKey leaves existing entries as they are; in the IDE it
                    ' is rebuilt from scratch.
                    If IsIde() Then
                        BPMAndant_ZKL_Hash.Clear()
                    End If
                    BPMandant.First()
                    BPMandant_Zkl.First()
                    While Not BPMandant_Zkl.Eof
                        textval = CType(BPMandant_Zkl.Fields("Bez"), BpNT.IAutoField5).Text

                        textval = textval.Replace(".", "")
                        textval = textval.Replace(" ", "")
                        Try
                            If Not BPMAndant_ZKL_Hash.ContainsKey(textval) Then
                                BPMAndant_ZKL_Hash.Add(textval, StringNOTDBNull(CType(BPMandant_Zkl.Fields("Nr"), BpNT.IAutoField5).Text, ""))
                            End If
                        Catch ex As Exception
                        End Try
                        BPMandant_Zkl.Next()
                    End While
                    Try
                        For Each key As DictionaryEntry In BPMAndant_ZKL_Hash
                            LL.Fields.Add("Zuschlagskalkulation:" + CStr(key.Key), key.Value)
                        Next
                    Catch ex As Exception
                        Protokoll.WriteEntry("Fehler beim Versuch auf ZKALKSCHL im büro+ zuzugreifen: " + ex.Message, 999)
                    End Try
                End If

                ' Stored only after the list is built, so the next call with the same name skips
                ' the rebuild.
                LL_Define_Fields_LastField = ZielFeldname
            End If
        End If
        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Shared KeyDown handler for edit fields. F2 opens the field zoom window on the field's text
    ''' and writes the text back on OK. F3 on TXTFELDZUWEISUNG shows the visible preview label in
    ''' the same window. Ctrl+A selects all text. A sender that is neither an EditBox nor a TextBox
    ''' makes the casts throw.
    ''' </summary>
    Public Sub Pure_FeldKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)

        ' The default FrmFeldlupe instance is disposed after each use, so the next access to
        ' FrmFeldlupe creates a new window.
        If e.KeyCode = Keys.F2 Then
            If sender.GetType.ToString = "PureComponents.EntrySet.Controls.EditBox" Then
                FrmFeldlupe.txtFeld.Text = CType(sender, PureComponents.EntrySet.Controls.EditBox).Text
            Else
                FrmFeldlupe.txtFeld.Text = CType(sender, TextBox).Text
            End If
            FrmFeldlupe.Text = "Feldzuweisung: Feldlupe (Dieses Fenster öffnet sich durch Drücken der F2 Taste)"
            If FrmFeldlupe.ShowDialog = DialogResult.OK Then
                If sender.GetType.ToString = "PureComponents.EntrySet.Controls.EditBox" Then
                    CType(sender, PureComponents.EntrySet.Controls.EditBox).Text = FrmFeldlupe.txtFeld.Text
                Else
                    CType(sender, TextBox).Text = FrmFeldlupe.txtFeld.Text
                End If
            End If
            FrmFeldlupe.Dispose()
        End If

        ' F3 opens the window only when Einstform has a visible LBLVORSCHAU. The window's result
        ' is ignored, so this view never changes the field.
        If e.KeyCode = Keys.F3 Then
            Dim contr As Control
            Dim Verarbeiten As Boolean = False
            Dim Name As String
            If sender.GetType.ToString = "PureComponents.EntrySet.Controls.EditBox" Then
                Name = CType(sender, PureComponents.EntrySet.Controls.EditBox).Name
            Else
                Name = CType(sender, TextBox).Name
            End If

            ' Only the field named TXTFELDZUWEISUNG offers the preview. F3 in any other field does
            ' nothing.
            If Name.ToUpper = "TXTFELDZUWEISUNG" Then

                For Each contr In AllControls(Einstform)
                    If contr.Name.ToUpper = "LBLVORSCHAU" Then
                        If contr.Visible = True Then
                            FrmFeldlupe.txtFeld.Text = CType(contr, Label).Text
                            Verarbeiten = True
                        Else
                            Verarbeiten = False
                        End If
                        Exit For
                    End If
                Next
            End If
            If Verarbeiten = True Then
                FrmFeldlupe.Text = "Vorschau: Feldlupe (Dieses Fenster öffnet sich durch Drücken der F3 Taste)"
                FrmFeldlupe.ShowDialog()
                FrmFeldlupe.Dispose()
            End If
        End If

        ' In VB the comparison binds tighter than And, so this reads as Control held and key A.
        If e.Control And e.KeyCode = Keys.A Then
            If sender.GetType.ToString = "PureComponents.EntrySet.Controls.EditBox" Then
                CType(sender, PureComponents.EntrySet.Controls.EditBox).SelectAll()
            Else
                Try
                    CType(sender, TextBox).SelectionStart = 0
                    CType(sender, TextBox).SelectionLength = CType(sender, TextBox).Text.Length
                Catch ex As Exception

                End Try
            End If
        End If

    End Sub
    ''' <summary>
    ''' True when the supplier with this code has a non-zero KeinKuerzel value in the main database.
    ''' The code is trimmed and sent as a parameter. A missing row, NULL or a query error give
    ''' False.
    ''' </summary>
    Public Function KeinKuerzelgewuenscht(ByVal AktuellerLieferantKuerzel As String) As Boolean
        Dim SQLSTRING As String
        Dim command As FbCommand
        Dim res As Integer
        SQLSTRING = "Select KeinKuerzel from Lieferanten where Lieferanten.Kuerzel=@Kuerzel;"
        command = New FbCommand(SQLSTRING, FB_Tabellen)
        command.Parameters.AddWithValue("@Kuerzel", AktuellerLieferantKuerzel.Trim)
        Try
            res = IntegerNotDBNull(command.ExecuteScalar, 0)
        Catch ex As Exception
            res = 0
        End Try
        If Not res = 0 Then
            KeinKuerzelgewuenscht = True
        Else
            KeinKuerzelgewuenscht = False
        End If
        Try
            command.Dispose()
        Catch ex As Exception
        End Try

    End Function

    Public Function ChilkatFtp_Verbindung_Aufbauen(ByVal Komplett As Boolean) As String

        Return ""

    End Function
    Public Sub MediaQueueFormularupdate(ByVal Anzeigebild As Image, ByVal Prozent As Integer)
        If IsNothing(Anzeigebild) Then
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Adds the UNTERSCHIED column to FELDZUWEISUNGEN when it is missing and sets FALSE in every
    ''' existing row. The update runs only together with the column's creation, so values written
    ''' later are not reset.
    ''' </summary>
    Public Sub Unterschiedfeld_hinzufügen()
        If Not FBExistsField("FELDZUWEISUNGEN", "UNTERSCHIED", FB_CON_LieferantTabelle, True) Then
            FBCreateTableField("FELDZUWEISUNGEN", "UNTERSCHIED", FBFeldtypen.TEXT, True, 5, False, FB_CON_LieferantTabelle)
            Dim Sqlst_2 As String = "Update Feldzuweisungen set Unterschied='FALSE';"
            FBExecuteSQLNonQuery(Sqlst_2, FB_CON_LieferantTabelle)

        End If
    End Sub
End Module
