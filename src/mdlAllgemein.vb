Module mdlAllgemein

    ''' <summary>Meldungstext, den fast jede Routine zusammensetzt und anzeigt oder protokolliert.</summary>
    Public Meldung As String = ""

    ''' <summary>
    ''' Gemeinsamer Datenordner des Programms: CommonApplicationData\SellaTix, beim ersten Zugriff
    ''' angelegt. Die Aufrufer hängen \Datenbank, \DATENBANK, \Lizenz, \Statistik an.
    ''' </summary>
    Public CommonAppDataFolder As String = CommonAppDataFolder_Anlegen()

    ''' <summary>Schalter für Protokolldatei.WriteEntry/WriteEntryProcedure; nichts schaltet ihn aus.</summary>
    Public Protokollfunktion As Boolean = True
    ''' <summary>10 mit MAXDEBUG, sonst 0: Einträge der Stufe 10 werden nur mit MAXDEBUG geschrieben.</summary>
    Public Protokoll_Protokollierstufe As Integer = 0
    Public Protokoll_LetzterEintrag As String = ""
    Public Protokoll_AktuellerProtokollDateiname As String = ""
    Public SMTPProtokollParameter As SMTPParameter
    Public SMTPProtokollParameter_EmailNoticeCounter As Integer = 0

    ''' <summary>
    ''' Das Programmprotokoll. Es entsteht beim ersten Zugriff auf dieses Modul (also bevor FrmLogin
    ''' es benutzt), nach den Protokoll_* Variablen, die Protokolldatei.New setzt.
    ''' </summary>
    Public Protokoll As Protokolldatei = Protokoll_Anlegen()

    Public Formular_FX_LetztesZielFeld As String = ""
    Public MDLErgebnis As Object
    Public FTPStatusAnzeigen As Boolean = False
    Public ChilKatHTTP As New Chilkat.Http
    Public ChilkatFTP As New Chilkat.Ftp2

    ''' <summary>Mailversand bei Ausnahmefehlern (EmailProtokollParameter_Zusammenstellen, Protokolldatei.WriteErrorEntry).</summary>
    Public Structure SMTPParameter
        Public Mailto As String
        Public Mailfrom As String
        Public SMTPServer As String
        Public SMTPPort As Integer
        Public AuthUser As String
        Public AuthPassword As String
        Public EnableSSL As Boolean
        Public Prio As MailPriorityEnum
        Public EmailNotice_Hard_Error As Boolean
        Public EmailNotice_10Plus As Boolean
    End Structure

    ''' <summary>Normal = 1, the value FrmEinstAllgMail passes as a literal.</summary>
    Public Enum MailPriorityEnum
        Normal = 1
    End Enum

    ''' <summary>Protokollstufe 10: written only when Protokoll_Protokollierstufe is 10 (MAXDEBUG).</summary>
    Public Enum ProtokollEreignisTyp
        Info = 10
    End Enum

    ''' <summary>Protokollstufe 10, like ProtokollEreignisTyp.Info.</summary>
    Public Enum BPLogLevel
        DebugInfo = 10
    End Enum

    ''' <summary>Zustand einer Hintergrundverarbeitung (BackgroundWorker).</summary>
    Public Enum BGW_Status
        AUS
        LAEUFT
        FERTIG
        ABBRUCH
    End Enum

    ''' <summary>Was das Formular mit einer Fortschrittsmeldung (BGWProgress) anfangen soll.</summary>
    Public Enum BGWProgressArt
        KEINE_ANZEIGE
        FORTSCHRITTSANZEIGE
        MELDUNG
        FEHLER
        MESSAGEBOX
        HINWEISFORMULAR
        DGVSTATUSMELDUNG
    End Enum

    ''' <summary>UserState von BackgroundWorker.ReportProgress.</summary>
    Public Structure BGWProgress
        Public Art As BGWProgressArt
        Public Counter As Integer
        Public Rekordanzahl As Integer
        Public Meldung As String
        Public DGVStatusmeldung As String
    End Structure

    Private Function CommonAppDataFolder_Anlegen() As String
        Dim Ordner As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "SellaTix")
        Try
            IO.Directory.CreateDirectory(Ordner)
        Catch ex As Exception
        End Try
        Return Ordner
    End Function

    ''' <summary>
    ''' A new log file per start: CommonAppDataFolder\Protokoll\SellaTix_Protokoll.txt, or in the
    ''' temp folder when that one cannot be created.
    ''' </summary>
    Private Function Protokoll_Anlegen() As Protokolldatei
        For Each Ordner In {IO.Path.Combine(CommonAppDataFolder, "Protokoll"), IO.Path.GetTempPath}
            Try
                IO.Directory.CreateDirectory(Ordner)
                Return New Protokolldatei(IO.Path.Combine(Ordner, "SellaTix_Protokoll.txt"))
            Catch ex As Exception
            End Try
        Next
        Return New Protokolldatei("")
    End Function

End Module
