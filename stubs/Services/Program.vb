' Stand-in for the nine web services that Micro Shortener asks (tinyurl.com, api.bit.ly,
' www.googleapis.com, clicky.me, ow.ly, tiny.cc, is.gd, mcaf.ee and api.longurl.org), which
' can't be reached here. It is an HTTP proxy on 127.0.0.1 (port 8118, or the first argument)
' that answers each request by its host, as that service does; the program is pointed at it with
' http_proxy=http://127.0.0.1:8118. For https it makes a certificate for www.googleapis.com at
' start with openssl and has Mono trust it with cert-sync --user.
Module Program

    ''' <summary>Each service's codes, by long URL.</summary>
    Private ReadOnly codes As New Dictionary(Of String, Dictionary(Of String, String))
    ''' <summary>The long URLs, by service and code ("is.gd/3").</summary>
    Private ReadOnly longUrls As New Dictionary(Of String, String)
    Private certificate As X509Certificate2

    Sub Main(ByVal args As String())
        certificate = MakeCertificate("www.googleapis.com")
        Dim listener As New TcpListener(IPAddress.Loopback, If(args.Length > 0, CInt(args(0)), 8118))
        listener.Start()
        Console.WriteLine("Listening on " & listener.LocalEndpoint.ToString())
        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            ThreadPool.QueueUserWorkItem(Sub() Serve(client))
        Loop
    End Sub

    Private Function MakeCertificate(ByVal host As String) As X509Certificate2
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        Dim key = Path.Combine(folder, "key.pem"), pem = Path.Combine(folder, "cert.pem"), pfx = Path.Combine(folder, "cert.pfx")
        Run("openssl", $"req -x509 -newkey rsa:2048 -nodes -days 30 -subj /CN={host}/OU={Path.GetFileName(folder)} -addext subjectAltName=DNS:{host} -keyout {key} -out {pem}")
        Run("openssl", $"pkcs12 -export -legacy -passout pass: -inkey {key} -in {pem} -out {pfx}")
        Run("cert-sync", "--quiet --user " & pem)
        Return New X509Certificate2(pfx, "")
    End Function

    Private Sub Run(ByVal program As String, ByVal arguments As String)
        Using p As Process = Process.Start(New ProcessStartInfo(program, arguments) With {.UseShellExecute = False})
            p.WaitForExit()
            If p.ExitCode <> 0 Then Throw New Exception(program & " " & arguments & " failed")
        End Using
    End Sub

    ''' <summary>Answers one request: a proxy request in absolute form, or a CONNECT tunnel
    ''' that carries one request inside TLS.</summary>
    Private Sub Serve(ByVal client As TcpClient)
        Try
            Using client
                Dim stream As Stream = client.GetStream()
                Dim method As String = Nothing, target As String = Nothing, body As String = Nothing
                Dim host As String = ReadRequest(stream, method, target, body)
                If method = "CONNECT" Then
                    Send(stream, "HTTP/1.1 200 Connection established" & vbCrLf & vbCrLf)
                    Dim tls As New SslStream(stream)
                    tls.AuthenticateAsServer(certificate)
                    stream = tls
                    host = ReadRequest(stream, method, target, body)
                    target = "https://" & host & target
                End If
                Console.WriteLine(method & " " & target)
                Dim reply = Answer(New Uri(target), body)
                Dim bytes As Byte() = Encoding.UTF8.GetBytes(reply.Text)
                Send(stream, $"HTTP/1.1 {reply.Status} {If(reply.Status = 200, "OK", "Refused")}{vbCrLf}" &
                    $"Content-Type: text/plain; charset=utf-8{vbCrLf}Content-Length: {bytes.Length}{vbCrLf}Connection: close{vbCrLf}{vbCrLf}")
                stream.Write(bytes, 0, bytes.Length)
                stream.Flush()
            End Using
        Catch ex As Exception
            Console.Error.WriteLine(ex.Message)
        End Try
    End Sub

    ''' <summary>Reads the request line, the headers and the body; returns the Host header.</summary>
    Private Function ReadRequest(ByVal stream As Stream, ByRef method As String, ByRef target As String, ByRef body As String) As String
        Dim head As New StringBuilder()
        Do Until head.ToString().EndsWith(vbCrLf & vbCrLf)
            Dim b As Integer = stream.ReadByte()
            If b < 0 Then Throw New IOException("connection closed")
            head.Append(ChrW(b))
        Loop
        Dim lines As String() = head.ToString().Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
        Dim parts As String() = lines(0).Split(" "c)
        method = parts(0)
        target = parts(1)
        Dim headers As New NameValueCollection()
        For Each line As String In lines.Skip(1)
            headers(line.Substring(0, line.IndexOf(":"c))) = line.Substring(line.IndexOf(":"c) + 1).Trim()
        Next
        If headers("Expect") = "100-continue" Then Send(stream, "HTTP/1.1 100 Continue" & vbCrLf & vbCrLf)
        Dim content(CInt(If(headers("Content-Length"), "0")) - 1) As Byte
        Dim read As Integer = 0
        Do While read < content.Length
            Dim n As Integer = stream.Read(content, read, content.Length - read)
            If n = 0 Then Throw New IOException("connection closed")
            read += n
        Loop
        body = Encoding.UTF8.GetString(content)
        Return headers("Host")
    End Function

    Private Sub Send(ByVal stream As Stream, ByVal text As String)
        Dim bytes As Byte() = Encoding.ASCII.GetBytes(text)
        stream.Write(bytes, 0, bytes.Length)
    End Sub

    Private Function Answer(ByVal url As Uri, ByVal body As String) As (Status As Integer, Text As String)
        Dim q As NameValueCollection = HttpUtility.ParseQueryString(url.Query)
        Select Case url.Host
            Case "tinyurl.com" : Return Plain(url.Host, q("url"), 400)
            Case "clicky.me" : Return Plain(url.Host, q("url"), 400)
            Case "is.gd" : Return Plain(url.Host, q("url"), 406)
            Case "mcaf.ee" : Return Plain(url.Host, q("input_url"), 400)
            Case "www.googleapis.com"
                Dim parsed As Match = Regex.Match(body, "^\{\s*'longUrl':\s*'((?:[^'\\]|\\.)*)'\s*\}$")
                If Not parsed.Success Then Return (400, "{""error"":""Parse Error""}")
                Dim longUrl As String = Regex.Replace(parsed.Groups(1).Value, "\\(.)", "$1")
                If Not Valid(longUrl) Then Return (400, "{""error"":""Invalid value""}")
                ' The reply carries only id; the Google API's reply also carries kind and longUrl.
                Return (200, "{""id"": ""http://goo.gl/" & Code("goo.gl", longUrl) & """}")
            Case "ow.ly"
                If Not Valid(q("longUrl")) Then Return (200, "{""error"":""Invalid longUrl""}")
                Dim c As String = Code(url.Host, q("longUrl"))
                Return (200, "{""results"":{""hash"":""" & c & """,""longUrl"":""" & Json(q("longUrl")).Replace("/", "\/") &
                    """,""shortUrl"":""http:\/\/ow.ly\/" & c & """}}")
            Case "tiny.cc"
                If Not Valid(q("longUrl")) Then Return (200, "{""errorCode"":""1"",""errorMessage"":""Invalid longUrl"",""results"":[],""statusCode"":""ERROR""}")
                Dim c As String = Code(url.Host, q("longUrl"))
                Return (200, "{""errorCode"":""0"",""errorMessage"":"""",""results"":{""short_url"":""http://tiny.cc/" & c &
                    """,""hash"":""" & c & """},""statusCode"":""OK""}")
            Case "api.bit.ly" : Return (200, Bitly(q))
            Case "api.longurl.org" : Return (200, "{""long-url"":""" & Json(Expand(q("url"))) & """}")
        End Select
        Return (404, "Unknown host " & url.Host)
    End Function

    ''' <summary>A service that answers with the short URL as text, or refuses with a status.</summary>
    Private Function Plain(ByVal service As String, ByVal longUrl As String, ByVal refusal As Integer) As (Status As Integer, Text As String)
        If Not Valid(longUrl) Then Return (refusal, "Error: invalid URL")
        Return (200, "http://" & service & "/" & Code(service, longUrl))
    End Function

    Private Function Bitly(ByVal q As NameValueCollection) As String
        Dim domain As String = If(q("domain"), "bit.ly")
        Dim problem As String = Nothing
        ' Any non-empty login and apiKey pass here, whereas bit.ly refuses a login or key it does
        ' not know.
        If q("login") = "" Then
            problem = "MISSING_ARG_LOGIN"
        ElseIf q("apiKey") = "" Then
            problem = "MISSING_ARG_APIKEY"
        ElseIf q("longUrl") = "" Then
            problem = "MISSING_ARG_LONGURL"
        ElseIf domain <> "bit.ly" And domain <> "j.mp" Then
            problem = "INVALID_DOMAIN"
        ElseIf Not Valid(q("longUrl")) Then
            problem = "INVALID_URI"
        End If
        Dim data As New XElement("data")
        If problem Is Nothing Then
            Dim isNew As Boolean
            Dim hash As String = Code("bit.ly", q("longUrl"), isNew)
            data.Add(New XElement("url", "http://" & domain & "/" & hash), New XElement("hash", hash), New XElement("global_hash", hash),
                     New XElement("long_url", q("longUrl")), New XElement("new_hash", If(isNew, 1, 0)))
        End If
        Return New XElement("response", New XElement("status_code", If(problem Is Nothing, 200, 500)),
                            New XElement("status_txt", If(problem, "OK")), data).ToString()
    End Function

    ''' <summary>The long URL behind a short URL that one of the services made; any other URL as it is.</summary>
    Private Function Expand(ByVal shortUrl As String) As String
        Dim u As Uri = Nothing, longUrl As String = Nothing
        If Uri.TryCreate(shortUrl, UriKind.Absolute, u) Then
            SyncLock longUrls
                longUrls.TryGetValue(If(u.Host = "j.mp", "bit.ly", u.Host) & u.AbsolutePath, longUrl)
            End SyncLock
        End If
        Return If(longUrl, shortUrl)
    End Function

    ''' <summary>A long URL is http:// or https:// followed by a host.</summary>
    Private Function Valid(ByVal longUrl As String) As Boolean
        Dim u As Uri = Nothing
        Return Uri.TryCreate(longUrl, UriKind.Absolute, u) AndAlso (u.Scheme = "http" OrElse u.Scheme = "https") AndAlso u.Host <> ""
    End Function

    ''' <summary>The service's code for a long URL: the one it had, or the next from its counter.</summary>
    Private Function Code(ByVal service As String, ByVal longUrl As String, Optional ByRef isNew As Boolean = False) As String
        SyncLock longUrls
            If Not codes.ContainsKey(service) Then codes(service) = New Dictionary(Of String, String)
            Dim table As Dictionary(Of String, String) = codes(service)
            isNew = Not table.ContainsKey(longUrl)
            If isNew Then
                ' Codes are decimal counters kept for each service, so the first long URL gets "1"
                ' and the second gets "2", unlike the real services, which hand out codes of
                ' letters and digits.
                table(longUrl) = (table.Count + 1).ToString()
                longUrls(service & "/" & table(longUrl)) = longUrl
            End If
            Return table(longUrl)
        End SyncLock
    End Function

    Private Function Json(ByVal text As String) As String
        Return text.Replace("\", "\\").Replace("""", "\""")
    End Function
End Module
