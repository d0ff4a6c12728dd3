' A small working replacement for the upload site http://www.multiupload.com, which can't be reached here.
' It listens on 127.0.0.1 at the port given (8123 by default) and the program reaches it through http_proxy.
' GET / is the upload page; its startupload() posts the file input file_0; the upload is kept under a new id
' and answered with the upload page and its link; GET /<id> and the mirror forms GET /<XX>_<id> answer the kept bytes.
Imports System.Net
Imports System.Text
Imports System.Text.RegularExpressions

Public Module Site
    Private ReadOnly Files As New Concurrent.ConcurrentDictionary(Of String, Byte())
    Const Page As String = "<form id=""upload"" method=""post"" action=""/upload"" enctype=""multipart/form-data""><input type=""file"" id=""file_0"" name=""file_0""></form>" &
        "<script>function startupload() { document.getElementById('upload').submit(); }</script>"

    Sub Main(ByVal args As String())
        Dim listener As New Sockets.TcpListener(IPAddress.Loopback, If(args.Length > 0, CInt(args(0)), 8123))
        listener.Start()
        Do
            Using client As Sockets.TcpClient = listener.AcceptTcpClient(), stream As Sockets.NetworkStream = client.GetStream()
                Try
                    Answer(stream)
                Catch ex As Exception
                    Console.Error.WriteLine(ex)
                End Try
            End Using
        Loop
    End Sub

    ' Reads one request, as a proxy gets it (GET http://host/path), and writes its answer.
    Private Sub Answer(ByVal stream As IO.Stream)
        Dim head As String = "", status As String = "200 OK", body As Byte() = Nothing
        Do Until head.EndsWith(vbCrLf & vbCrLf)
            Dim b As Integer = stream.ReadByte()
            If b < 0 Then Return
            head &= ChrW(b)
        Loop
        Dim request As String() = head.Split(" "c), path As String = New Uri(New Uri("http://www.multiupload.com"), request(1)).AbsolutePath
        If request(0) = "POST" Then
            Dim data(CInt(Match(head, "Content-Length: *(\d+)")) - 1) As Byte, read As Integer = 0
            Do While read < data.Length
                read += stream.Read(data, read, data.Length - read)
            Loop
            Dim id As String = Guid.NewGuid().ToString("N").Substring(0, 10)
            Files(id) = Upload(data, Match(head, "boundary=""?([^""\r]+)"))
            body = Encoding.UTF8.GetBytes(Page & "<a href=""http://www.multiupload.com/" & id & """ target=""_blank"">http://www.multiupload.com/" & id & "</a>")
        ElseIf path = "/" Then
            body = Encoding.UTF8.GetBytes(Page)
        ElseIf Not Files.TryGetValue(Regex.Replace(path, "^/([A-Z]{2}_)?", ""), body) Then
            status = "404 Not Found"
            body = New Byte() {}
        End If
        Dim answer As Byte() = Encoding.ASCII.GetBytes("HTTP/1.1 " & status & vbCrLf & "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
        stream.Write(answer, 0, answer.Length)
        stream.Write(body, 0, body.Length)
    End Sub

    Private Function Match(ByVal text As String, ByVal pattern As String) As String
        Return Regex.Match(text, pattern, RegexOptions.IgnoreCase).Groups(1).Value
    End Function

    ' The bytes of the multipart body's file_0 part; Latin-1 keeps every byte as one character.
    Private Function Upload(ByVal data As Byte(), ByVal boundary As String) As Byte()
        Dim latin As Encoding = Encoding.GetEncoding(28591)
        For Each part As String In latin.GetString(data).Split({"--" & boundary}, StringSplitOptions.None)
            Dim split As Integer = part.IndexOf(vbCrLf & vbCrLf)
            If split > 0 AndAlso part.Substring(0, split).Contains("name=""file_0""") Then Return latin.GetBytes(part.Substring(split + 4, part.Length - split - 6))
        Next
        Return New Byte() {}
    End Function
End Module
