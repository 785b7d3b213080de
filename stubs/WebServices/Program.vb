' Stand-in for the three web services of the program's maker that X-StreamLoader calls over HTTPS
' (stream info, update, online check), which can't be had here. It is reached as an HTTP proxy
' (http_proxy=http://127.0.0.1:PORT): it answers CONNECT and serves TLS with the certificate that
' the start script makes for the service host names.
'   /api/<platform>.php?streamid=ID  -> the stream's divs from streaminfo.txt, or status ERROR
'   /update/current_version.txt      -> the version written in current_version.txt
'   /api/ocv2/<code>.php             -> status token_error: this stand-in issues and accepts no key
' Usage: WebServices PORT CERT.pfx DATAFOLDER
Imports System.IO
Imports System.Net
Imports System.Net.Security
Imports System.Net.Sockets
Imports System.Security.Cryptography.X509Certificates
Imports System.Text
Imports System.Threading.Tasks

Module Program

    Private certificate As X509Certificate2
    Private dataFolder As String

    Sub Main(args As String())
        Dim listener As New TcpListener(IPAddress.Loopback, Integer.Parse(args(0)))
        certificate = X509CertificateLoader.LoadPkcs12FromFile(args(1), "")
        dataFolder = args(2)
        listener.Start()
        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            Task.Run(Sub() Serve(client))
        Loop
    End Sub

    Private Sub Serve(client As TcpClient)
        Try
            Using client
                Dim plain As NetworkStream = client.GetStream()
                Dim connect As String = ReadHead(plain)
                If Not connect.StartsWith("CONNECT ") Then Return
                Dim established As Byte() = Encoding.ASCII.GetBytes("HTTP/1.1 200 Connection established" & vbCrLf & vbCrLf)
                plain.Write(established, 0, established.Length)
                Using tls As New SslStream(plain)
                    tls.AuthenticateAsServer(certificate)
                    Dim requestLine As String = ReadHead(tls).Split(ControlChars.Cr)(0)
                    Dim target As New Uri(New Uri("https://service"), requestLine.Split(" "c)(1))
                    Send(tls, "200 OK", Answer(target.AbsolutePath, Query(target.Query)))
                End Using
            End Using
        Catch ex As Exception
            Console.Error.WriteLine("WebServices: " & ex.Message)
        End Try
    End Sub

    Private Function Answer(path As String, query As Dictionary(Of String, String)) As String
        If path = "/update/current_version.txt" Then
            Return File.ReadAllText(IO.Path.Combine(dataFolder, "current_version.txt")).Trim()
        End If
        If path.StartsWith("/api/ocv2/") Then
            Return Div("status", "token_error")
        End If
        Dim platform As String = IO.Path.GetFileNameWithoutExtension(path)
        Dim streamId As String = If(query.ContainsKey("streamid"), query("streamid"), "")
        ' streaminfo.txt: platform|id|title|description|viewers|status, one stream a line.
        For Each line As String In File.ReadAllLines(IO.Path.Combine(dataFolder, "streaminfo.txt"))
            Dim fields As String() = line.Split("|"c)
            If fields.Length = 6 AndAlso fields(0) = platform AndAlso String.Equals(fields(1), streamId, StringComparison.OrdinalIgnoreCase) Then
                Return Div("gametitle", fields(2)) & Div("description", fields(3)) & Div("viewer", fields(4)) & Div("status", fields(5))
            End If
        Next
        Return Div("status", "ERROR")
    End Function

    Private Function Div(id As String, value As String) As String
        Return "<div id=""" & id & """>" & value & "</div>" & vbLf
    End Function

    Private Function Query(text As String) As Dictionary(Of String, String)
        Dim values As New Dictionary(Of String, String)
        For Each pair As String In text.TrimStart("?"c).Split("&"c)
            Dim parts As String() = pair.Split("="c, 2)
            If parts.Length = 2 Then values(parts(0)) = Uri.UnescapeDataString(parts(1).Replace("+", " "))
        Next
        Return values
    End Function

    ''' <summary>Reads a request's head, up to the blank line that ends it.</summary>
    Private Function ReadHead(stream As Stream) As String
        Dim head As New StringBuilder()
        Do Until head.ToString().EndsWith(vbCrLf & vbCrLf)
            Dim b As Integer = stream.ReadByte()
            If b < 0 Then Exit Do
            head.Append(ChrW(b))
        Loop
        Return head.ToString()
    End Function

    Private Sub Send(stream As Stream, status As String, body As String)
        Dim content As Byte() = Encoding.UTF8.GetBytes(body)
        Dim head As Byte() = Encoding.ASCII.GetBytes("HTTP/1.1 " & status & vbCrLf & "Content-Type: text/html; charset=utf-8" & vbCrLf &
                                                    "Content-Length: " & content.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
        stream.Write(head, 0, head.Length)
        stream.Write(content, 0, content.Length)
        stream.Flush()
    End Sub

End Module
