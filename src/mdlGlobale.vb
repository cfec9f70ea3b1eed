' Gathers program-wide state in one module whose public members the whole project shares. It holds
' fixed numeric keys for Firebird data adapters, a status DataSet, per-client lookup tables,
' background job states, the current supplier, form references and watermark settings. Fields with
' initialisers get their values when the module is first used, and the rest start as Nothing or
' their type's default.
Imports SellaTix.mdlAllgemein

Module mdlGlobale

    Public Einstform As System.Windows.Forms.Form

    ''' <summary>
    ''' These are distinct integer keys, mostly spaced by ten, with 10 to 12 grouped together; new
    ''' keys must use unused values so that each key still names one adapter.
    ''' </summary>
    Public Const FBDataAdapter_BPParameter = 10
    Public Const FBDataAdapter_UsedIdentifiers = 11
    Public Const FBDataAdapter_ShowTables = 12
    Public Const FBDataAdapter_Lieferanten = 20
    Public Const FBDataAdapter_LFeldzuweisungen = 30
    Public Const FBdataadapter_VKVORGABE = 40
    Public Const FBDataAdapter_LKalkulation = 50

    Public Const FBDataAdapter_Importartikel = 60
    Public Const FBDataAdapter_Liefauswahl = 70
    Public Const FBDataAdapter_LIEFKUERZEL = 80
    Public Const FBDataAdapter_Sperrartikel = 90
    Public Const FBDataAdapter_Liefparameter = 100
    Public Const FBDataAdapter_Feldzuweisungen = 110
    Public Const FBDataAdapter_FELDZUWEISUNGEN_Einzel = 120
    Public Const FBDataAdapter_Feldzuweisungen_Unterschied = 130
    Public Const FBDataAdapter_BPFelder = 140

    Public DGVStatusDataset As New DataSet
    Public Abbruch_Angefordert_Counter As Integer = 0

    Public Wasserzeichen As Wasserzeichen_Felder
    ''' <summary>
    ''' It starts as Nothing, so code must assign an open connection before using it.
    ''' </summary>
    Public FBDataBaseConnection_for_Reorg As FirebirdSql.Data.FirebirdClient.FbConnection = Nothing
    ''' <summary>
    ''' These Hashtables take untyped keys and values, and looking up a missing key returns Nothing
    ''' rather than throwing an exception.
    ''' </summary>
    Public BPMandant_Ust_Hash As New Hashtable
    Public BPMAndant_ZKL_Hash As New Hashtable
    Public BPMandant_Einh_Hash As New Hashtable
    Public BPMandant_FRW_Hash As New Hashtable
    ''' <summary>
    ''' Every background job status starts as AUS.
    ''' </summary>
    Public BGWDownload_Status As BGW_Status = BGW_Status.AUS
    Public BGWPreislisteimport_Status As BGW_Status = BGW_Status.AUS
    Public BGWBilderimport_Status As BGW_Status = BGW_Status.AUS
    Public BGWDokumente_Status As BGW_Status = BGW_Status.AUS
    Public BGWStückliste_Status As BGW_Status = BGW_Status.AUS
    Public BGWZubehör_Status As BGW_Status = BGW_Status.AUS
    Public BGWReorganisieren_Status As BGW_Status = BGW_Status.AUS
    Public BGWReorgMatching_Status As BGW_Status = BGW_Status.AUS

    Public AktuellerLieferantName As String
    Public AktuellerLieferantKuerzel As String
    Public AktuellerLieferantID As Integer

    Public AnzeigeFormular As Form
    Public BPMasterTabelle As BpNT.AutoDataSet
    Public MediaQueueFormular As Form

    Public Const ProgrammPräfix As String = "UL3:"

    Public Const Lizenzschlüssel_Individuell As String = ""

    ''' <summary>
    ''' The bitmaps and the edit box are references, so copying this structure shares the same
    ''' images and control; WATERMARK_TEXT holds a control, not the text itself.
    ''' </summary>
    Public Structure Wasserzeichen_Felder
        Public Originalbild As Drawing.Bitmap
        Public LOGOBILD As Drawing.Bitmap
        Public GRAPHIC_AUTOTRANSPARENCY As Boolean
        Public GRAPHIC_CONVERT2GREY As Boolean
        Public GRAPHIC_POSITION As String
        Public GRAPHIC_SCALE As Integer
        Public GRAPHIC_TRANSPARENCY As String
        Public GRAPHIC_TRANSPARENCY_COLOR As Drawing.Color
        Public USE_GRAPHIC As Boolean
        Public WATERMARK_TEXT As PureComponents.EntrySet.Controls.EditBox
        Public TEXT_POSITION As String
        Public TEXT_TRANSPARENCY As String
        Public USE_TEXT As Boolean
    End Structure

End Module
