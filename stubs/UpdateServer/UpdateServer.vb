' Stand-in for the vendor's update server (www.vendor.example), which cannot be had here: the menu
' item "Auf neue Programmversion prüfen" (FrmHauptform, FrmCheckforUpdates) asks it for
' .../SellaTixVersion.php and .../SellaTixChange.TXT. It listens on 127.0.0.1 at the port given on
' its command line and is reached through the proxy setting (http_proxy=http://127.0.0.1:PORT), so
' a request arrives with its full address. It answers SellaTixVersion.php with the file
' SellaTixVersion.txt and SellaTixChange.TXT with SellaTixChange.txt, both beside it; anything
' else gets 404.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Public Module UpdateServer

    ''' <summary>The file beside the server that answers a requested file name.</summary>
    Private ReadOnly Antwortdateien As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
        {"SellaTixVersion.php", "SellaTixVersion.txt"}, {"SellaTixChange.TXT", "SellaTixChange.txt"}}

    Public Sub Main(Argumente As String())
        Dim Listener As New TcpListener(IPAddress.Loopback, Integer.Parse(Argumente(0)))
        Listener.Start()
        Console.WriteLine("Update-Server wartet auf 127.0.0.1:" & Argumente(0))
        Do
            Using Client = Listener.AcceptTcpClient(), Strom = Client.GetStream()
                Beantworten(Strom)
            End Using
        Loop
    End Sub

    ''' <summary>Reads one request ("GET http://host/path HTTP/1.1" and its header lines) and answers it.</summary>
    Private Sub Beantworten(Strom As NetworkStream)
        Dim Leser As New StreamReader(Strom, Encoding.ASCII)
        Dim Anfrage = If(Leser.ReadLine(), "")
        Do While Leser.ReadLine() <> ""
        Loop
        Dim Adresse = If(Anfrage.Split(" "c).Length > 1, Anfrage.Split(" "c)(1), "")
        Dim Name = Adresse.Split("?"c)(0).Split("/"c).Last()
        Dim Datei = If(Antwortdateien.ContainsKey(Name), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, Antwortdateien(Name)), "")
        Dim Inhalt As Byte(), Status As String
        If Datei <> "" AndAlso File.Exists(Datei) Then
            Inhalt = File.ReadAllBytes(Datei)
            Status = "200 OK"
        Else
            Inhalt = Encoding.ASCII.GetBytes("Nicht gefunden: " & Adresse)
            Status = "404 Not Found"
        End If
        Console.WriteLine(Anfrage & " -> " & Status)
        Dim Kopf = Encoding.ASCII.GetBytes("HTTP/1.1 " & Status & vbCrLf & "Content-Type: text/plain; charset=utf-8" & vbCrLf &
                                           "Content-Length: " & Inhalt.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
        Strom.Write(Kopf, 0, Kopf.Length)
        Strom.Write(Inhalt, 0, Inhalt.Length)
    End Sub

End Module
