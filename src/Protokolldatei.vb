' Writes a timestamped text log to a single file and can send a notification mail for exception
' entries. The constructor replaces any existing file and opens an auto-flushing writer.
' WriteEntry, WriteEntryProcedure and WriteErrorEntry format and append lines, and Close releases
' the writer and then the stream. The first two do nothing while the shared Protokollfunktion is
' False, filter by the shared Protokoll_Protokollierstufe, and skip a line that equals the
' previous one through the shared Protokoll_LetzterEintrag. WriteErrorEntry counts mails in
' SMTPProtokollParameter_EmailNoticeCounter and reports a failed send back through the shared
' Protokoll instance.
Imports System.IO
Imports System.Reflection

Public Class Protokolldatei

    ''' <summary>
    ''' Both fields stay Nothing when the constructor gets an empty path. Each write method then
    ''' returns without output through its Nothing check.
    ''' </summary>
    Private ReadOnly ProtokollFilestream As System.IO.FileStream
    Private ReadOnly ProtokollStreamWriter As System.IO.StreamWriter

    Public Sub New(Pfad As String)
        If Pfad <> "" Then

            'Wenn alte Datei vorhanden, dann diese löschen
            Try

                ' Deleting first means every run starts with an empty log. If the file cannot be
                ' deleted, a message box is shown and End stops the whole process.
                If System.IO.File.Exists(Pfad) Then
                    System.IO.File.Delete(Pfad) ' alte version überschreiben 
                End If
            Catch ex As Exception
                MsgBox("Die Protokolldatei ist durch ein anderes Programm gesperrt und kann nicht überschrieben werden. Das Programm wird beendet.", vbCritical, "Protokolldatei kann nicht erstellt werden.")
                End
            End Try

            ' Mail notices for exception entries start switched off and stay off until this flag
            ' is set after construction.
            SMTPProtokollParameter.EmailNotice_Hard_Error = False
            ' FileShare.Read lets other programs read the log while it is being written.
            ProtokollFilestream = New System.IO.FileStream(Pfad, System.IO.FileMode.OpenOrCreate, FileAccess.Write, FileShare.Read)
            ProtokollStreamWriter = New System.IO.StreamWriter(ProtokollFilestream)
            ProtokollStreamWriter.AutoFlush = True 'hilft, dass das Protokoll in Echtzeit geschrieben wird
            Protokoll_AktuellerProtokollDateiname = Pfad
        End If

    End Sub

    ''' <summary>
    ''' Only levels 10, 987 and 999 get past the first check, and any other level returns at once.
    ''' Level 10 is also compared with Protokoll_Protokollierstufe: with a configured level of 5 it
    ''' is dropped. Levels 987 and 999 skip that comparison, and 987 lines get no timestamp.
    ''' </summary>
    Public Sub WriteEntry(message As String, Optional ByVal Protokollstufe As Integer = 999)
        If Protokollfunktion = False Then Exit Sub
        If Protokollstufe <> 10 AndAlso Protokollstufe <> 987 And Protokollstufe <> 999 Then Exit Sub
        ' For an Integer, Nothing compares equal to 0, so this rejects level 0.
        If Protokollstufe = Nothing Then Exit Sub
        If Protokollstufe = 987 Then
            'nichts machen, mit dieser Protokollstufe wird das Trennzeichen-Längen etc. geschrieben, also kein Zeitstempel davor
        ElseIf Protokollstufe = 999 Then
            'nichts machen, 999 wird z.B. beim Start des Programms abgefeuert
        Else
            If Protokollstufe = 0 Then Exit Sub
        End If
        If ProtokollStreamWriter Is Nothing OrElse ProtokollStreamWriter.BaseStream Is Nothing Then
            'Protokollausgabe deaktivert
        Else
            If Protokollstufe <> 999 Then
                If Protokollstufe <> 987 Then
                    If Protokollstufe > Protokoll_Protokollierstufe Then Exit Sub
                End If
            End If
            ' Continuation lines of a multi-line message are indented by 22 spaces, which sets
            ' them apart from the timestamped first line.
            If message.Contains(vbCrLf) Then
                message = message.Replace(vbCrLf, vbCrLf & "                      ")
            End If
            If Protokollstufe <> 987 Then
                message = Now.ToString & " - " & message ' Zeitstempel einfügen
            End If
            ' The comparison includes the timestamp, so the same text is suppressed only while
            ' Now.ToString gives the same value. Untimestamped 987 lines are suppressed whenever
            ' they match the previous line. The last entry is shared with WriteEntryProcedure.
            If Protokoll_LetzterEintrag <> message Then 'Abgleich mit Letzten Eintrag , oft geloggte Matches Verkürzen!
                Protokoll_LetzterEintrag = message
                Try
                    ' Write failures are swallowed, so logging never throws to the caller.
                    ProtokollStreamWriter.WriteLine(message)
                Catch ex As Exception

                End Try
            End If
        End If

    End Sub

    ''' <summary>
    ''' Accepts any level, unlike WriteEntry. 999 always passes and 0 is dropped. Other levels pass
    ''' only when they are not above Protokoll_Protokollierstufe: with a configured level of 5,
    ''' level 3 is written and level 7 is not.
    ''' </summary>
    Public Sub WriteEntryProcedure(message As String, Optional ByVal Protokollstufe As Integer = 999)
        If Protokollfunktion = False Then Exit Sub
        If ProtokollStreamWriter Is Nothing OrElse IsNothing(ProtokollStreamWriter.BaseStream) Then Exit Sub

        ' A Nothing message becomes an empty string, so Contains below does not throw.
        If IsDBNull(message) OrElse IsNothing(message) Then message = ""

        If Protokollstufe <> 999 Then
            If Protokollstufe = 0 Then Exit Sub
            If Protokollstufe > Protokoll_Protokollierstufe Then Exit Sub
        End If

        If message.Contains(vbCrLf) Then
            message = message.Replace(vbCrLf, vbCrLf & "                      ")
        End If
        ' If the caller's name cannot be found, the message is logged without it.
        Try
            message = GetCallingProcedure() & ":" & message
        Catch ex As Exception
        End Try

        message = Now.ToString & " - " & message ' Zeitstempel einfügen
        If Protokoll_LetzterEintrag <> message Then 'Abgleich mit Letzten Eintrag , oft geloggte Matches Verkürzen!
            Protokoll_LetzterEintrag = message
            Try
                ProtokollStreamWriter.WriteLine(message)
            Catch ex As Exception

            End Try
        End If

    End Sub
    ''' <summary>
    ''' Writes regardless of the log level and without the duplicate check. The mail notification
    ''' runs even when Protokollfunktion is False.
    ''' </summary>
    Public Sub WriteErrorEntry(message As String)
        If ProtokollStreamWriter Is Nothing OrElse IsNothing(ProtokollStreamWriter.BaseStream) Then Exit Sub
        If message.Contains(vbCrLf) Then
            message = message.Replace(vbCrLf, vbCrLf & "                      ")
        End If
        message = Now.ToString & " - !!! AUSNAHMEFEHLER - " & GetCallingProcedure() & ":" & message ' Zeitstempel einfügen
        If Protokollfunktion Then
            Try
                ProtokollStreamWriter.WriteLine(message)
            Catch ex As Exception
            End Try
        End If
        ' The counter is raised before the branch, so the first exception is mail number 1. With
        ' EmailNotice_10Plus, every exception is mailed. Without it, exceptions 1 to 9 send a
        ' normal mail, number 10 sends one with a closing note, and from 11 on nothing is sent.
        If Not IsNothing(SMTPProtokollParameter) Then
            If SMTPProtokollParameter.EmailNotice_Hard_Error Then
                'Hier ergänzt wegen Mailflut

                SMTPProtokollParameter_EmailNoticeCounter = SMTPProtokollParameter_EmailNoticeCounter + 1

                Dim s_sendSMTPResult As String = ""
                Dim SMTP_emailinhalt As String = message
                If SMTPProtokollParameter.EmailNotice_10Plus Then
                    'Bei jedem Ausnahmefehler Mail verschicken
                    s_sendSMTPResult = SendSMTPeMail(
                                SMTPProtokollParameter.Mailto,
                                SMTPProtokollParameter.Mailfrom,
                                SMTPProtokollParameter_EmailNoticeCounter.ToString & ". Ausnahmefehler im " & Reflection.Assembly.GetExecutingAssembly.GetName.Name,
                                SMTP_emailinhalt,
                                SMTPProtokollParameter.SMTPServer,
                                SMTPProtokollParameter.Prio,
                                Nothing,
                                SMTPProtokollParameter.AuthUser,
                                SMTPProtokollParameter.AuthPassword,
                                SMTPProtokollParameter.SMTPPort,
                                "", SMTPProtokollParameter.EnableSSL)
                ElseIf SMTPProtokollParameter_EmailNoticeCounter < 10 Then 'bis 10  dann aufhören
                    s_sendSMTPResult = SendSMTPeMail(
                                SMTPProtokollParameter.Mailto,
                                SMTPProtokollParameter.Mailfrom,
                                SMTPProtokollParameter_EmailNoticeCounter.ToString & ". Ausnahmefehler im " & Reflection.Assembly.GetExecutingAssembly.GetName.Name,
                                SMTP_emailinhalt,
                                SMTPProtokollParameter.SMTPServer,
                                SMTPProtokollParameter.Prio,
                                Nothing,
                                SMTPProtokollParameter.AuthUser,
                                SMTPProtokollParameter.AuthPassword,
                                SMTPProtokollParameter.SMTPPort,
                                "", SMTPProtokollParameter.EnableSSL)
                ElseIf SMTPProtokollParameter_EmailNoticeCounter = 10 Then 'Dann aufhören Mails zu versenden und einen Schlusshinweis senden                   
                    SMTP_emailinhalt = SMTP_emailinhalt & vbCrLf & vbCrLf & "Es wurden nun 10 Mails bzgl. Ausnahmefehler verschickt - es werden bis zum Neustart der Anwendung keine weiteren Mails verschickt - im Protokoll werden die Fehler aber wie gewohnt protokolliert."
                    s_sendSMTPResult = SendSMTPeMail(
                                SMTPProtokollParameter.Mailto,
                                SMTPProtokollParameter.Mailfrom,
                                SMTPProtokollParameter_EmailNoticeCounter.ToString & ". Ausnahmefehler im " & Reflection.Assembly.GetExecutingAssembly.GetName.Name,
                                SMTP_emailinhalt,
                                SMTPProtokollParameter.SMTPServer,
                                SMTPProtokollParameter.Prio,
                                Nothing,
                                SMTPProtokollParameter.AuthUser,
                                SMTPProtokollParameter.AuthPassword,
                                SMTPProtokollParameter.SMTPPort,
                                "", SMTPProtokollParameter.EnableSSL)
                Else
                    ' Setting the success text prevents the failure entry below for a suppressed
                    ' mail.
                    s_sendSMTPResult = "Mail wurde verschickt." 'Lasse alles weiterer Mails aussen vor  - 
                    ' und setze s_sendSMTPResult = "Mail wurde verschickt." damit nicht noch eine Warnung getippt wird
                End If


                ' Any other result text is logged through the shared Protokoll at level 999, which
                ' bypasses the configured log level.
                If s_sendSMTPResult <> "Mail wurde verschickt." Then
                    If Not IsNothing(Protokoll) Then Protokoll.WriteEntry("Ausnahmefehler - Protokoll Emailversand: " & s_sendSMTPResult, 999)
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' The writer is closed before the stream it wraps.
    ''' </summary>
    Public Sub Close()
        If Not ProtokollStreamWriter Is Nothing Then ProtokollStreamWriter.Close()
        If Not ProtokollFilestream Is Nothing Then ProtokollFilestream.Close()

    End Sub

End Class
