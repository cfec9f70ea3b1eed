Imports System.IO
Imports System.Runtime.InteropServices

Public Class INIAccess

    Public Sub New()
    End Sub
    ' speichert einen Wert in eine Ini-Datei
    Private Declare Unicode Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringW" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer
    ' liest einen Wert aus einer Ini-Datei
    Private Declare Unicode Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringW" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String,
    ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer

    ' liest einen Wert aus einer Ini-Datei
    Public Function INIRead(ByVal INIPath As String, ByVal SectionName As String, ByVal KeyName As String, ByVal DefaultValue As String) As String
        Dim rv As Integer
        ' Wert wird gelesen, rv sollte die Zahl der gelesenen Zeichen sein, ansonsten ist ein Fehler aufgetreten:
        Dim TheRes As String = Space(1024)
        Try
            rv = GetPrivateProfileString(SectionName, KeyName, DefaultValue, TheRes, TheRes.Length, INIPath)
        Catch ex As SystemException
            ' Only SystemException is caught. rv then stays 0 and an empty string is returned.
            Console.WriteLine(ex.Message)
        End Try
        ' rv counts the characters copied, without the terminating null. A missing key yields the
        ' default, so "" means an empty value, an empty default or a failed call.
        If rv > 0 Then ' wenn Zeichenfolge länger als 0 Zeichen, gelesen Wert zurückgeben
            Return TheRes.Substring(0, rv)
        Else
            Return ""
        End If
    End Function
    Public Function INIRead(ByVal INIPath As String, ByVal SectionName As String, ByVal KeyName As String) As String
        Return INIRead(INIPath, SectionName, KeyName, "")
    End Function
    Public Function INIRead(ByVal INIPath As String, ByVal SectionName As String) As String
        ' With no key name the API returns all key names of the section, separated by null
        ' characters.
        Return INIRead(INIPath, SectionName, Nothing, "")
    End Function
    Public Function INIRead(ByVal INIPath As String) As String
        ' With no section name the API returns all section names, separated by null characters.
        Return INIRead(INIPath, Nothing, Nothing, "")
    End Function

    ' speichert einen Wert in eine Ini-Datei
    Public Sub INIWrite(ByVal INIPath As String, ByVal SectionName As String, ByVal KeyName As String, ByVal TheValue As String)
        WritePrivateProfileString(SectionName, KeyName, TheValue, INIPath)
    End Sub
    ' leert einen Bereich in einer Ini-Datei
    Public Sub INIDelete(ByVal INIPath As String, ByVal SectionName As String, ByVal KeyName As String)
        ' A Nothing value removes the key.
        WritePrivateProfileString(SectionName, KeyName, Nothing, INIPath)
    End Sub
    ' leert einen Abschnitt in einer Ini-Datei
    Public Sub INIDelete(ByVal INIPath As String, ByVal SectionName As String)
        ' A Nothing key removes the whole section with all its keys.
        WritePrivateProfileString(SectionName, Nothing, Nothing, INIPath)
    End Sub


    'entfernt den Schreibschutz von sFile
    Public Function RemoveWriteProtection(ByVal sFile As String) As Boolean

        ' wird schreibgeschützt?
        RemoveWriteProtection = True
        ' gibt es überhaupt die datei?
        If IO.File.Exists(sFile) = False Then
            ' True is also returned when the file was not read-only. False means a missing file or
            ' a failed change.
            RemoveWriteProtection = False
        Else

            ' das File holen und ReadOnly checken
            Dim fi As New FileInfo(sFile)

            Try
                ' ReadOnly?
                If ((fi.Attributes And FileAttributes.ReadOnly) <> 0) Then
                    ' Xor clears only the ReadOnly bit, which the check above proved is set; other
                    ' attributes stay.
                    fi.Attributes = (fi.Attributes Xor FileAttributes.ReadOnly)
                    If Not IsNothing(Protokoll) Then
                        Protokoll.WriteEntry("Schreibschutz wurde von der Datei: " & sFile & " entfernt.", 999)
                    End If

                End If

            Catch
                If Not IsNothing(Protokoll) Then
                    Protokoll.WriteEntry("Schreibschutz konnte von der Datei: " & sFile & " nicht entfernt werden.", 999)
                End If
                RemoveWriteProtection = False
            End Try

            fi = Nothing
        End If
    End Function

End Class
