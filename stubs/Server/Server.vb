' Stand-in for the launcher's web servers, which cannot be reached from here. Started as
' "Server.exe PORT FOLDER", it listens on 127.0.0.1 at PORT and answers as the proxy that Mono is
' pointed at (http_proxy=http://127.0.0.1:PORT): a GET for http://HOST/PATH answers the file
' FOLDER/PATH, whatever the host, and 404 where there is none. launcher.php answers one line made from
' its ID and addon values.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Module Server
    Sub Main(ByVal Args As String())
        Dim Listener As New TcpListener(IPAddress.Loopback, CInt(Args(0)))
        Listener.Start()
        Do
            Using Client As TcpClient = Listener.AcceptTcpClient(), Stream As NetworkStream = Client.GetStream()
                Dim Reader As New StreamReader(Stream, Encoding.ASCII)
                Dim Request As String() = Split(Reader.ReadLine(), " ")
                Do Until String.IsNullOrEmpty(Reader.ReadLine())
                Loop
                ' A client that leaves during the answer, as the launcher does when it ends mid-download, ends only its own request.
                Try
                    If Request.Length > 1 Then Answer(Stream, New Uri(New Uri("http://localhost/"), Request(1)), Args(1))
                Catch ex As IOException
                End Try
            End Using
        Loop
    End Sub

    Private Sub Answer(ByVal Stream As Stream, ByVal Url As Uri, ByVal Folder As String)
        Dim Status As String = "200 OK"
        Dim Body As Byte()
        Dim Datei As String = Path.Combine(Folder, Uri.UnescapeDataString(Url.AbsolutePath).TrimStart("/"c))
        If Url.AbsolutePath.EndsWith("/launcher.php") Then
            Dim Values As New Dictionary(Of String, String)
            For Each Pair As String In Url.Query.TrimStart("?"c).Split("&"c)
                Dim Parts As String() = Split(Pair, "=", 2)
                If Parts.Length = 2 Then Values(Parts(0)) = Uri.UnescapeDataString(Parts(1))
            Next
            Body = Encoding.UTF8.GetBytes("Willkommen " & Values("ID") & ", " & Values("addon") & " Addons installiert")
        ElseIf File.Exists(Datei) Then
            Body = File.ReadAllBytes(Datei)
        Else
            Status = "404 Not Found"
            Body = Encoding.UTF8.GetBytes(Status)
        End If
        Dim Head As Byte() = Encoding.ASCII.GetBytes("HTTP/1.0 " & Status & vbCrLf & "Content-Length: " & Body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
        Stream.Write(Head, 0, Head.Length)
        Stream.Write(Body, 0, Body.Length)
    End Sub
End Module
