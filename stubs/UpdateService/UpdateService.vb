' Stand-in for the update service (spc_beldera.SPCUpdSvc, SOAP 1.1 on 127.0.0.1): UpdateCheck and UpdateCheckExt
' answer the newest version given on the command line. A GET of any address gets the update file, also when the
' request comes as to a proxy, so a download from the program's fixed update address can be sent here with http_proxy.
' Usage: UpdateService.exe <newest version> [port, 8731] [update file, CALRENEXUpdate.exe beside this program]
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Xml

Module UpdateService
    Sub Main(ByVal args As String())
        Dim version As String = args(0)
        Dim port As Integer = If(args.Length > 1, CInt(args(1)), 8731)
        Dim updateFile As String = If(args.Length > 2, args(2), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "CALRENEXUpdate.exe"))
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("Update service at http://127.0.0.1:" & port & "/SPCUpdSvc.asmx answers " & version)
        Do
            Using client As TcpClient = listener.AcceptTcpClient(), stream As NetworkStream = client.GetStream()
                Try
                    Answer(stream, version, updateFile)
                Catch ex As Exception
                    Console.WriteLine(ex.Message)
                End Try
            End Using
        Loop
    End Sub

    Private Function ReadLine(ByVal stream As Stream) As String
        Dim line As New StringBuilder
        Do
            Dim b As Integer = stream.ReadByte()
            If b < 0 OrElse b = 10 Then Return line.ToString().TrimEnd(ChrW(13))
            line.Append(ChrW(b))
        Loop
    End Function

    Private Sub Answer(ByVal stream As Stream, ByVal version As String, ByVal updateFile As String)
        Dim request As String = ReadLine(stream), header As String, length As Integer = 0, read As Integer = 0
        Do
            header = ReadLine(stream)
            If header = "" Then Exit Do
            If header.StartsWith("Content-Length:", StringComparison.OrdinalIgnoreCase) Then length = CInt(header.Substring(15).Trim())
            If header.StartsWith("Expect:", StringComparison.OrdinalIgnoreCase) Then Send(stream, "HTTP/1.1 100 Continue" & vbCrLf & vbCrLf)
        Loop
        Console.WriteLine(request)
        Dim body(Math.Max(length, 1) - 1) As Byte
        Do While read < length
            Dim n As Integer = stream.Read(body, read, length - read)
            If n <= 0 Then Exit Do
            read += n
        Loop
        If request.StartsWith("POST ") Then
            Dim doc As New XmlDocument
            doc.LoadXml(Encoding.UTF8.GetString(body, 0, read))
            Dim method As String = doc.GetElementsByTagName("Body", "http://schemas.xmlsoap.org/soap/envelope/")(0).FirstChild.LocalName
            If method = "UpdateCheck" OrElse method = "UpdateCheckExt" Then
                Reply(stream, "200 OK", "text/xml; charset=utf-8", Encoding.UTF8.GetBytes("<?xml version=""1.0"" encoding=""utf-8""?>" &
                    "<soap:Envelope xmlns:soap=""http://schemas.xmlsoap.org/soap/envelope/""><soap:Body><" & method & "Response xmlns=""http://tempuri.org/"">" &
                    "<" & method & "Result>" & System.Security.SecurityElement.Escape(version) & "</" & method & "Result></" & method & "Response></soap:Body></soap:Envelope>"))
                Return
            End If
        ElseIf request.StartsWith("GET ") AndAlso File.Exists(updateFile) Then
            Reply(stream, "200 OK", "application/octet-stream", File.ReadAllBytes(updateFile))
            Return
        End If
        Reply(stream, "404 Not Found", "text/plain", Encoding.ASCII.GetBytes("Not found"))
    End Sub

    Private Sub Send(ByVal stream As Stream, ByVal text As String)
        Dim bytes As Byte() = Encoding.ASCII.GetBytes(text)
        stream.Write(bytes, 0, bytes.Length)
    End Sub

    Private Sub Reply(ByVal stream As Stream, ByVal status As String, ByVal type As String, ByVal content As Byte())
        Send(stream, "HTTP/1.1 " & status & vbCrLf & "Content-Type: " & type & vbCrLf & "Content-Length: " & content.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
        stream.Write(content, 0, content.Length)
    End Sub
End Module
