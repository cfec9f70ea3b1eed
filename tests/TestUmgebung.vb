Imports System.IO
Imports System.Reflection
Imports SellaTix.mdlAllgemein
Imports SellaTix.mdlFBDatenbank

''' <summary>
''' Shared set-up of the tests: a fresh data folder with its main database, the sign-in to the ERP
''' stand-in, and a watcher that answers the program's message boxes and keeps their texts.
''' </summary>
Public Module TestUmgebung

    Public ReadOnly Meldungen As New List(Of String)
    ''' <summary>The button that the watcher presses in the next message boxes (if the box has it).</summary>
    Public Antwort As DialogResult = DialogResult.OK
    ''' <summary>The text that the watcher types into the next input box (InputBox).</summary>
    Public Eingabe As String = ""
    Private Waechter As Threading.Thread
    Private Datenordner As String

    ''' <summary>A data folder of its own for this test run, with the main database connected.</summary>
    Public Sub Datenbank_Bereit()
        If Datenordner Is Nothing Then
            Datenordner = Path.Combine(Path.GetTempPath, "SellaTixTest_" & Guid.NewGuid.ToString("N"))
            Directory.CreateDirectory(Datenordner)
            CommonAppDataFolder = Datenordner
            mdlSellaTix.FB_Database_Connectionstring()
            Assert.True(FBConnectToDatabase(FBcsb.ToString))
        End If
        Meldungsfenster_Beantworten()
    End Sub

    ''' <summary>Signs in to the ERP stand-in as the login form does.</summary>
    Public Sub Angemeldet()
        Datenbank_Bereit()
        If mdlBPNext.BPapp Is Nothing Then
            Assert.True(mdlBPNext.BPInitialisieren("Admin", "", "DEMO", "Demo GmbH", "NEXT"))
            Assert.True(mdlSellaTix.BPTabellen_Initialisieren())
        End If
    End Sub

    ''' <summary>
    ''' Presses <see cref="Antwort"/> (or the first button) in every message box that the program
    ''' shows and keeps its text in <see cref="Meldungen"/>.
    ''' </summary>
    Public Sub Meldungsfenster_Beantworten()
        If Waechter IsNot Nothing Then Exit Sub
        ' A background thread (not a timer) so that unloading the test domain does not wait for it.
        Waechter = New Threading.Thread(Sub()
                                            Do
                                                Threading.Thread.Sleep(200)
                                                Meldungsfenster_Pruefen()
                                            Loop
                                        End Sub) With {.IsBackground = True}
        Waechter.Start()
    End Sub

    Private Sub Meldungsfenster_Pruefen()
        Dim Offen As Form() = {}
        Try
            Offen = Application.OpenForms.Cast(Of Form).ToArray
        Catch ex As Exception
        End Try
        For Each frm In Offen
            If frm.GetType Is GetType(Form) AndAlso frm.Visible AndAlso frm.Controls.OfType(Of TextBox).Any Then
                Dim Feld = frm.Controls.OfType(Of TextBox).First
                frm.BeginInvoke(New MethodInvoker(Sub()
                                                      Feld.Text = Eingabe
                                                      CType(frm.AcceptButton, Button).PerformClick()
                                                  End Sub))
                Continue For
            End If
            If frm.GetType.Name <> "MessageBoxForm" OrElse Not frm.IsHandleCreated Then Continue For
            Dim Typ = frm.GetType
            Dim Text = CStr(Typ.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm))
            Dim Knoepfe = CType(Typ.GetField("buttons", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm), Button())
            Dim Knopf = Knoepfe.FirstOrDefault(Function(b) b IsNot Nothing AndAlso b.DialogResult = Antwort)
            If Knopf Is Nothing Then Knopf = Knoepfe.First(Function(b) b IsNot Nothing)
            SyncLock Meldungen
                If Meldungen.Count = 0 OrElse Not Meldungen.Last Is Text Then Meldungen.Add(Text)
            End SyncLock
            frm.BeginInvoke(New MethodInvoker(AddressOf Knopf.PerformClick))
        Next
    End Sub

    ''' <summary>Calls a (private) member of a form, as its event would.</summary>
    Public Function Aufrufen(Ziel As Object, Name As String, ParamArray Argumente As Object()) As Object
        Return Ziel.GetType.GetMethod(Name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.Static).Invoke(Ziel, Argumente)
    End Function

    ''' <summary>
    ''' Creates a supplier through the programme settings ("Neu" on the suppliers page), unless one
    ''' with this name exists, and returns its ID.
    ''' </summary>
    Public Function Lieferant_Anlegen(Name As String) As Integer
        Datenbank_Bereit()
        Dim ID = Val(Abfragen("Select ID from Lieferanten where Lieferantname=@W0", Nothing, Name))
        If ID = 0 Then
            Dim Seite As New FrmEinstAllgLief
            Seite.Show()
            Eingabe = Name
            Aufrufen(Seite, "CmdNeu_Click", Seite, EventArgs.Empty)
            Seite.Close()
            ID = Val(Abfragen("Select ID from Lieferanten where Lieferantname=@W0", Nothing, Name))
        End If
        Return CInt(ID)
    End Function

    ''' <summary>
    ''' Runs the SQL with its values as parameters @W0, @W1 ... on the connection (Nothing: the main
    ''' database) and returns the first value of the first row as text ("" when there is none).
    ''' </summary>
    Public Function Abfragen(SQL As String, Con As FirebirdSql.Data.FirebirdClient.FbConnection, ParamArray Werte As Object()) As String
        Using Cmd As New FirebirdSql.Data.FirebirdClient.FbCommand(SQL, If(Con, FB_Tabellen))
            For i = 0 To Werte.Length - 1
                Cmd.Parameters.AddWithValue("@W" & i, Werte(i))
            Next
            Return Convert.ToString(Cmd.ExecuteScalar())
        End Using
    End Function

    ''' <summary>True when a message box with this text part was shown since the list was cleared.</summary>
    Public Function Gemeldet(Textteil As String) As Boolean
        SyncLock Meldungen
            Return Meldungen.Any(Function(m) m.Contains(Textteil))
        End SyncLock
    End Function

    ''' <summary>Types the text into the box key by key (WM_CHAR; vbCr is the Enter key), as the user does.</summary>
    Public Sub Tippen(Feld As Control, Text As String)
        Dim WndProc = GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance)
        For Each Zeichen In Text
            WndProc.Invoke(Feld, New Object() {Message.Create(Feld.Handle, &H102, New IntPtr(AscW(Zeichen)), IntPtr.Zero)})
        Next
    End Sub

    ''' <summary>A port on 127.0.0.1 that is free now, for a test's own server.</summary>
    Public Function Freier_Port() As Integer
        Dim Frei As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        Frei.Start()
        Freier_Port = CType(Frei.LocalEndpoint, Net.IPEndPoint).Port
        Frei.Stop()
    End Function

    ''' <summary>Lets queued window messages run, for this many milliseconds.</summary>
    Public Sub Warten(Millisekunden As Integer)
        Dim Ende = Now.AddMilliseconds(Millisekunden)
        Do While Now < Ende
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

End Module
