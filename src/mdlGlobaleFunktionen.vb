Imports System.IO
Imports FirebirdSql.Data.FirebirdClient

Module mdlGlobaleFunktionen

#Region "Werte umwandeln"
    ''' <summary>
    ''' Nothing and DBNull give the Vorgabe, every other value its text.
    ''' </summary>
    Public Function StringNOTDBNull(Wert As Object, Optional Vorgabe As String = "") As String
        If IsNothing(Wert) OrElse IsDBNull(Wert) Then Return Vorgabe
        Return Wert.ToString
    End Function

    Public Function StringNotNothing(Wert As Object, Vorgabe As String) As String
        If IsNothing(Wert) Then Return Vorgabe
        Return Wert.ToString
    End Function

    ''' <summary>
    ''' Nothing, DBNull, an empty text and a value that does not convert (e.g. "abc") give the
    ''' Vorgabe. Texts "True"/"False" and numbers convert as CBool does (0 = False, else True).
    ''' </summary>
    Public Function BooleanNotDBnull(Wert As Object, Optional Vorgabe As Boolean = False) As Boolean
        If IsLeer(Wert) Then Return Vorgabe
        Try
            Return CBool(Wert)
        Catch ex As Exception
            Return Vorgabe
        End Try
    End Function

    ''' <summary>
    ''' Like BooleanNotDBnull; CInt rounds a fraction to the nearest even number (2.5 gives 2).
    ''' </summary>
    Public Function IntegerNotDBNull(Wert As Object, Optional Vorgabe As Integer = 0) As Integer
        If IsLeer(Wert) Then Return Vorgabe
        Try
            Return CInt(Wert)
        Catch ex As Exception
            Return Vorgabe
        End Try
    End Function

    ''' <summary>
    ''' Like BooleanNotDBnull; a text is read with the current culture's decimal separator.
    ''' </summary>
    Public Function DoubleNOTDBNull(Wert As Object, Optional Vorgabe As Double = 0) As Double
        If IsLeer(Wert) Then Return Vorgabe
        Try
            Return CDbl(Wert)
        Catch ex As Exception
            Return Vorgabe
        End Try
    End Function

    Public Function DateNOTDBNull(Wert As Object, Vorgabe As Date) As Date
        If IsLeer(Wert) Then Return Vorgabe
        Try
            Return CDate(Wert)
        Catch ex As Exception
            Return Vorgabe
        End Try
    End Function

    Private Function IsLeer(Wert As Object) As Boolean
        Return IsNothing(Wert) OrElse IsDBNull(Wert)
    End Function

    ''' <summary>
    ''' Replaces every occurrence in one pass, so "EEE" with "EE" → "E" gives "EE". Nothing gives "".
    ''' </summary>
    Public Function Replacestr(Text As String, Suchen As String, Ersetzen As String) As String
        If Text Is Nothing Then Return ""
        If String.IsNullOrEmpty(Suchen) Then Return Text
        Return Text.Replace(Suchen, Ersetzen)
    End Function

    Public Function ConvertString2SecureString(s As String) As System.Security.SecureString
        Dim Ergebnis As New System.Security.SecureString
        For Each c As Char In StringNotNothing(s, "")
            Ergebnis.AppendChar(c)
        Next
        Return Ergebnis
    End Function

    ''' <summary>
    ''' 270 seconds with "HH:mm:ss" give "00:04:30". Negative values count as 0; a day or more
    ''' wraps round, as the format shows only the time of day.
    ''' </summary>
    Public Function SekundenInZeit2(Sekunden As Double, Format As String) As String
        Return Date.MinValue.AddSeconds(Math.Max(0, Sekunden)).ToString(Format)
    End Function

    ''' <summary>
    ''' The program's licence text is not decoded here: the result holds no licence data, so the
    ''' licence check ends in demo mode.
    ''' </summary>
    Public Function Text_Entschluesseln(Schluessel As String, Text As String, b As Boolean) As String
        Return ""
    End Function
#End Region

#Region "Programm und Umgebung"
    ''' <summary>
    ''' True only while a debugger is attached.
    ''' </summary>
    Public Function IsIde() As Boolean
        Return Debugger.IsAttached
    End Function

    ''' <summary>
    ''' Name (Typ.Methode) of the procedure that called the procedure calling this function, or ""
    ''' at the top of the stack.
    ''' </summary>
    <Runtime.CompilerServices.MethodImpl(Runtime.CompilerServices.MethodImplOptions.NoInlining)>
    Public Function GetCallingProcedure() As String
        Dim Stapel As New StackTrace(2, False)
        If Stapel.FrameCount = 0 Then Return ""
        Dim Methode = Stapel.GetFrame(0).GetMethod
        If Methode.DeclaringType Is Nothing Then Return Methode.Name
        Return Methode.DeclaringType.Name & "." & Methode.Name
    End Function

    ''' <summary>
    ''' GITHUB makes no difference; the text is the internal version number.
    ''' </summary>
    Public Function GetProgrammversion(GITHUB As Boolean) As String
        Return "Version " & InterneProgrammVersionNummer_Lang.ToString
    End Function

    ''' <summary>
    ''' Office Access, detected by its registered ProgID.
    ''' </summary>
    Public Function CheckIfAccessIsInstalled() As Boolean
        Return ProgIDVorhanden("Access.Application")
    End Function

    ''' <summary>
    ''' The Access Database Engine (ACE OLE DB provider, version 12 or 16).
    ''' </summary>
    Public Function DataAccessConnectivityIsInstalled() As Boolean
        Return ProgIDVorhanden("Microsoft.ACE.OLEDB.16.0") OrElse ProgIDVorhanden("Microsoft.ACE.OLEDB.12.0")
    End Function

    Private Function ProgIDVorhanden(ProgID As String) As Boolean
        Try
            Using Schluessel = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey(ProgID)
                Return Schluessel IsNot Nothing
            End Using
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Prices in the files and in büro+ are read with ',' as decimal separator; another setting of
    ''' the system is written to the log.
    ''' </summary>
    Public Sub Dezimaltrennerzeichen_Pruefen()
        Dim Trenner As String = Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
        If Trenner <> "," Then
            Meldung = "Achtung: Das Dezimaltrennzeichen des Systems ist '" & Trenner & "' und nicht ','. Preise werden evtl. falsch eingelesen."
            Protokoll.WriteEntry("Dezimaltrennerzeichen_Pruefen: " & Meldung, 999)
        End If
    End Sub

    ''' <summary>
    ''' Opens the folder of the current log file (CommonAppDataFolder when no log file is open).
    ''' </summary>
    Public Sub Protokollordneröffnen()
        Dim StartInfo As New ProcessStartInfo
        Try
            StartInfo.FileName = CommonAppDataFolder
            If Protokoll_AktuellerProtokollDateiname <> "" Then StartInfo.FileName = Path.GetDirectoryName(Protokoll_AktuellerProtokollDateiname)
            StartInfo.WindowStyle = ProcessWindowStyle.Normal
            Process.Start(StartInfo)
        Catch ex As Exception
            ' Meldung stays as the caller set it: the callers show it right after.
            Dim Fehlermeldung As String = "Der Protokollordner konnte nicht geöffnet werden: " & vbCrLf & ex.Message
            Protokoll.WriteEntry(Fehlermeldung, 999)
            MessageBox.Show(Fehlermeldung)
        End Try
    End Sub

    ''' <summary>
    ''' Starts the program with the arguments and waits until it has ended.
    ''' </summary>
    Public Sub ShellandWait(Programm As String, Argumente As String)
        Try
            Using Prozess = Process.Start(Programm, Argumente)
                Prozess.WaitForExit()
            End Using
        Catch ex As Exception
            Meldung = "Das Programm: " & Programm & " konnte nicht gestartet werden: " & vbCrLf & ex.Message
            Protokoll.WriteErrorEntry(Meldung)
            MessageBox.Show(Meldung)
        End Try
    End Sub

    ''' <summary>
    ''' Writes every table of the DataSet, at most MaxZeilen rows each, to the trace output.
    ''' </summary>
    Public Sub ShowDSInOutputWindow(ds As DataSet, Titel As String, MaxZeilen As Integer)
        Trace.WriteLine("---- " & Titel & " ----")
        For Each Tabelle As DataTable In ds.Tables
            Trace.WriteLine("Tabelle: " & Tabelle.TableName)
            Trace.WriteLine(String.Join(vbTab, Tabelle.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName)))
            For Each Zeile As DataRow In Tabelle.Rows.Cast(Of DataRow).Take(MaxZeilen)
                Trace.WriteLine(String.Join(vbTab, Zeile.ItemArray.Select(Function(w) StringNOTDBNull(w))))
            Next
        Next
    End Sub

    ''' <summary>
    ''' See INIAccess.RemoveWriteProtection: False for a missing file or a failed change.
    ''' </summary>
    Public Function RemoveWriteProtection(Datei As String) As Boolean
        Return New INIAccess().RemoveWriteProtection(Datei)
    End Function

    ''' <summary>
    ''' True when a file can be created (and is deleted again) in the folder.
    ''' </summary>
    Public Function Schreibrechte_in_Ordner(Ordner As String) As Boolean
        Dim Testdatei As String = Path.Combine(Ordner, "SellaTix_Schreibtest_" & Guid.NewGuid.ToString("N") & ".tmp")
        Try
            File.WriteAllText(Testdatei, "")
            File.Delete(Testdatei)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' "Mail wurde verschickt." on success, otherwise the error text. The priority is always Normal
    ''' (the only one), Anhang and x are not used by any caller.
    ''' </summary>
    Public Function SendSMTPeMail(Mailto As String, Mailfrom As String, Betreff As String, Text As String, SMTPServer As String, Prio As MailPriorityEnum, Anhang As Object, AuthUser As String, AuthPassword As String, SMTPPort As Integer, x As String, EnableSSL As Boolean) As String
        Try
            Using Nachricht As New System.Net.Mail.MailMessage(Mailfrom, Mailto, Betreff, Text),
                  Client As New System.Net.Mail.SmtpClient(SMTPServer, SMTPPort)
                Client.EnableSsl = EnableSSL
                If StringNotNothing(AuthUser, "") <> "" Then Client.Credentials = New System.Net.NetworkCredential(AuthUser, AuthPassword)
                Client.Send(Nachricht)
            End Using
            Return "Mail wurde verschickt."
        Catch ex As Exception
            Dim Fehler As String = "Fehler beim Mailversand: " & ex.Message
            If ex.InnerException IsNot Nothing Then Fehler &= " (" & ex.InnerException.Message & ")"
            Return Fehler
        End Try
    End Function
#End Region

#Region "Formulare"
    ''' <summary>
    ''' Every control of the container and, recursively, of its child controls; of a TabControl
    ''' (PureComponents or WinForms) the controls of all its pages (as PureAllControls).
    ''' </summary>
    Public Function AllControls(Container As Control) As List(Of Control)
        Dim Liste As New ArrayList
        PureAddContainerControls(Container, Liste)
        Return Liste.Cast(Of Control).ToList
    End Function

    ''' <summary>
    ''' An open form whose Name or class name equals Formularname, ignoring case.
    ''' </summary>
    Private Function OffenesFormular(Formularname As String) As Form
        For Each Formular As Form In Application.OpenForms
            If String.Equals(Formular.Name, Formularname, StringComparison.OrdinalIgnoreCase) OrElse
               String.Equals(Formular.GetType.Name, Formularname, StringComparison.OrdinalIgnoreCase) Then Return Formular
        Next
        Return Nothing
    End Function

    Public Function FormIsLoaded(Formularname As String) As Boolean
        Return OffenesFormular(Formularname) IsNot Nothing
    End Function

    Public Function FormIsVisible(Formularname As String) As Boolean
        Dim Formular = OffenesFormular(Formularname)
        Return Formular IsNot Nothing AndAlso Formular.Visible
    End Function

    ''' <summary>
    ''' Character index under the screen point (X, Y), e.g. from DragEventArgs; right of the last
    ''' character it is the text length, so the caret goes to the end.
    ''' </summary>
    Public Function TextBoxCursorPos(Box As TextBox, X As Integer, Y As Integer) As Integer
        Dim Punkt As Point = Box.PointToClient(New Point(X, Y))
        Dim Index As Integer = Box.GetCharIndexFromPosition(Punkt)
        If Box.TextLength > 0 AndAlso Index = Box.TextLength - 1 AndAlso Punkt.X > Box.GetPositionFromCharIndex(Index).X Then Return Box.TextLength
        Return Index
    End Function

    ''' <summary>
    ''' Puts Feldname at the caret of Box, with a "+" between it and any text before or after it.
    ''' </summary>
    Public Sub Feldname_einfuegen(Box As TextBox, Feldname As String)
        If Box.Text.Substring(0, Box.SelectionStart).Trim <> "" Then Feldname = "+" & Feldname
        If Box.Text.Substring(Box.SelectionStart + Box.SelectionLength).Trim <> "" Then Feldname = Feldname & "+"
        Box.SelectedText = Feldname
    End Sub

    ''' <summary>
    ''' Fills the form's fields from the parameter rows of Tabelle (APPPARAMETER or LIEFPARAMETER)
    ''' over Con. Row name = control name without its prefix, upper-cased (txtBPAdrNR → BPADRNR):
    ''' combo…/txt… STRING (a txt box with password character PASSWORD), chk… BOOLEAN, nud…
    ''' INTEGER. Not stored: other prefixes, chkListbox…, a Tag containing "indirekt" (any case).
    ''' The fourth argument is not used.
    ''' </summary>
    Public Sub Pure_Formularfelder_Laden(Formular As Form, Tabelle As String, Optional Con As FbConnection = Nothing, Optional x As Object = Nothing)
        Formularfelder_Uebertragen(Formular, Tabelle, Con, False)
    End Sub

    ''' <summary>
    ''' Stores the form's fields in the parameter rows of Tabelle, by the rule of
    ''' Pure_Formularfelder_Laden.
    ''' </summary>
    Public Sub Pure_Formularfelder_Schreiben(Formular As Form, Tabelle As String, Optional Con As FbConnection = Nothing, Optional x As Object = Nothing)
        Formularfelder_Uebertragen(Formular, Tabelle, Con, True)
    End Sub

    Private Sub Formularfelder_Uebertragen(Formular As Form, Tabelle As String, Con As FbConnection, Schreiben As Boolean)
        For Each ctl As Control In AllControls(Formular)
            If InStr(StringNotNothing(ctl.Tag, "").ToLower, "indirekt") > 0 Then Continue For
            Dim Name As String = ctl.Name.ToUpper
            Dim Paraname As String
            Dim Typ As FBProgramParameterType
            Dim Wert As Object = ctl.Text
            If Name.StartsWith("COMBO") Then
                Paraname = Name.Substring(5)
                Typ = FBProgramParameterType.STRING
            ElseIf Name.StartsWith("TXT") Then
                Paraname = Name.Substring(3)
                Typ = FBProgramParameterType.STRING
                If TypeOf ctl Is TextBox AndAlso (CType(ctl, TextBox).PasswordChar <> ChrW(0) OrElse CType(ctl, TextBox).UseSystemPasswordChar) Then Typ = FBProgramParameterType.PASSWORD
            ElseIf Name.StartsWith("NUD") AndAlso TypeOf ctl Is NumericUpDown Then
                Paraname = Name.Substring(3)
                Typ = FBProgramParameterType.INTEGER
                Wert = CInt(CType(ctl, NumericUpDown).Value)
            ElseIf Name.StartsWith("CHK") AndAlso Not Name.StartsWith("CHKLISTBOX") AndAlso TypeOf ctl Is CheckBox Then
                Paraname = Name.Substring(3)
                Typ = FBProgramParameterType.BOOLEAN
                Wert = CType(ctl, CheckBox).Checked
            Else
                Continue For
            End If
            If Paraname = "" Then Continue For
            Try
                If Schreiben Then
                    FBSetProgrammParameter(Paraname, Typ, Wert, Tabelle, Con)
                Else
                    Wert = FBGetProgrammParameter(Paraname, Typ, Tabelle, Con)
                    Select Case Typ
                        Case FBProgramParameterType.BOOLEAN
                            CType(ctl, CheckBox).Checked = BooleanNotDBnull(Wert, False)
                        Case FBProgramParameterType.INTEGER
                            Dim Nud = CType(ctl, NumericUpDown)
                            Nud.Value = Math.Min(Nud.Maximum, Math.Max(Nud.Minimum, IntegerNotDBNull(Wert, 0)))
                        Case Else
                            ctl.Text = StringNOTDBNull(Wert, "")
                    End Select
                End If
            Catch ex As Exception
                Meldung = "Das Feld: " & ctl.Name & " konnte nicht " & If(Schreiben, "in ", "aus ") & Tabelle & If(Schreiben, " gespeichert", " geladen") & " werden: " & ex.Message
                Protokoll.WriteErrorEntry("Pure_Formularfelder: " & Meldung)
            End Try
        Next
    End Sub
#End Region

End Module
