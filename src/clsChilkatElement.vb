' Declares plain data shapes with no behaviour of their own. They pair a JSON field name with a
' Chilkat JSON array or object, and describe one FTP directory entry, FTP connection settings,
' HTTP shop access data, SSH tunnel settings and the outcomes of an upload. Because all of them
' are Structures, assignment copies their fields, but the Chilkat objects and the Uri inside them
' are references and stay shared.
Imports FirebirdSql.Data.FirebirdClient
Imports System.Diagnostics.CodeAnalysis
Imports System.Web
Imports Chilkat

Friend Structure ChilkatJSonArrayFeldNameInhaltStrukt
    Dim JsonFeldname As String
    Dim JSonArray As Chilkat.JsonArray
End Structure
Friend Structure ChilkatJSonObjectFeldNameInhaltStrukt
    Dim JsonFeldname As String
    Dim JSonobjekt As Chilkat.JsonObject
End Structure

Public Structure Chilkat_FTPDatei_struktur
    Dim FullFileName As String
    Dim Pathname As String
    Dim Filename As String
    Dim FileLength As Long
    Dim Permissions As String
    Dim IsDirectory As Boolean
    Dim LastWriteTime As Date
End Structure

Friend Structure Chilkat_FTPZugang_Struktur
    Dim FTP_Benutzername As String
    Dim FTP_Kennwort As String
    Dim FTP_Ordneradresse As Uri
    Dim FTP_Rootfolder As String
    Dim FTP_UsePassive As Boolean
    Dim FTP_Hostname As String
    Dim FTP_Port As Integer
    Dim FTP_SSLArt As String
    Dim FTP_TimeOut As Integer
    Dim FTP_SSH As Boolean
End Structure

Friend Structure Chilkat_HTTPDaten_Struktur
    Dim Shopadresse As String
    Dim APIUser As String
    Dim APIPassword As String
    Dim UseDigestAuth As Boolean
    Dim UseBasicAuth As Boolean
End Structure

Friend Structure Chilkat_SSHTunnel_Struktur
    Dim SSHTunnelUsername As String
    Dim SSHTunnelPassword As String
    Dim SSHTunnelHost As String
    Dim SSHTunnelListenIP As String
    Dim SSHTunnelRemotePort As Integer
    Dim SSHTunnelPort As Integer
    Dim SSHTunnelLocalPort As Integer
End Structure

''' <summary>
''' The values are fixed explicitly, so code that stores or compares them as integers keeps working
''' even if the members are reordered.
''' </summary>
Public Enum Chilkat_Upload_Result
    empty = 0
    sourcenotfound = 1
    success = 2
    existing = 3
    [error] = 4
End Enum
