' Stand-in for the forum's web server, which can't be had here. The programs reach it as their
' HTTP proxy (http_proxy=http://127.0.0.1:PORT/), so the forum URLs fixed in their code stay.
' Usage: mono forum.exe PORT user=password [user=password ...]
' Sessions, private messages and topics live in memory; every page is made from the request.
Module Forum
    Private ReadOnly Users As New Dictionary(Of String, String)
    Private ReadOnly Sessions As New Dictionary(Of String, String)
    ' Private messages: recipient, text, read flag.
    Private ReadOnly Messages As New List(Of String())
    ' Topics: section, subject, message, author.
    Private ReadOnly Topics As New List(Of String())

    Sub Main(ByVal args() As String)
        For Each pair As String In args.Skip(1)
            Dim parts() As String = pair.Split(New Char() {"="c}, 2)
            Users(parts(0)) = parts(1)
        Next
        Dim listener As New TcpListener(IPAddress.Loopback, CInt(args(0)))
        listener.Start()
        Do
            Using client As TcpClient = listener.AcceptTcpClient(), stream As NetworkStream = client.GetStream()
                Try
                    Answer(stream)
                Catch ex As IOException
                End Try
            End Using
        Loop
    End Sub

    Private Sub Answer(ByVal stream As Stream)
        Dim head As New StringBuilder
        Do Until head.ToString().EndsWith(vbCrLf & vbCrLf)
            Dim b As Integer = stream.ReadByte()
            If b < 0 Then Exit Sub
            head.Append(Chr(b))
        Loop
        Dim lines() As String = head.ToString().Split(New String() {vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
        Dim target As New Uri(New Uri("http://localhost/"), lines(0).Split(" "c)(1))
        Dim length As Integer = 0
        For Each line As String In lines
            ' In this stub only Content-Length sets the size of the body. A chunked request body,
            ' which an HTTP/1.1 server must accept, is left unread here.
            If line.ToLowerInvariant().StartsWith("content-length:") Then length = CInt(line.Substring(15).Trim())
        Next
        Dim body(length - 1) As Byte
        Dim got As Integer = 0
        Do While got < length
            Dim n As Integer = stream.Read(body, got, length - got)
            If n <= 0 Then Exit Do
            got += n
        Loop
        Dim fields As Dictionary(Of String, String) = Parse(target.Query.TrimStart("?"c))
        For Each entry In Parse(Encoding.UTF8.GetString(body, 0, got))
            fields(entry.Key) = entry.Value
        Next
        Dim reply As Byte() = Encoding.UTF8.GetBytes(Page(target.AbsolutePath, fields))
        ' Mono's client behind a proxy keeps the connection for the next request unless Proxy-Connection says close.
        Dim header As Byte() = Encoding.ASCII.GetBytes("HTTP/1.1 200 OK" & vbCrLf & "Content-Type: text/html; charset=utf-8" & vbCrLf &
            "Content-Length: " & reply.Length & vbCrLf & "Connection: close" & vbCrLf & "Proxy-Connection: close" & vbCrLf & vbCrLf)
        stream.Write(header, 0, header.Length)
        stream.Write(reply, 0, reply.Length)
    End Sub

    Private Function Parse(ByVal data As String) As Dictionary(Of String, String)
        Dim fields As New Dictionary(Of String, String)
        For Each pair As String In data.Split("&"c)
            Dim parts() As String = pair.Split(New Char() {"="c}, 2)
            If parts.Length = 2 Then fields(WebUtility.UrlDecode(parts(0))) = WebUtility.UrlDecode(parts(1))
        Next
        Return fields
    End Function

    Private Function Field(ByVal fields As Dictionary(Of String, String), ByVal name As String) As String
        Dim value As String = ""
        fields.TryGetValue(name, value)
        Return If(value, "")
    End Function

    Private Function Page(ByVal path As String, ByVal fields As Dictionary(Of String, String)) As String
        Dim user As String = ""
        Sessions.TryGetValue(Field(fields, "sid"), user)
        Select Case path
            Case "/tlconnectingusers.php"
                Return If(Valid(Field(fields, "psredna"), Field(fields, "passredna")), "OK", "NO")
            Case "/login.php"
                If Not Valid(Field(fields, "username"), Field(fields, "password")) Then Return LoginPage()
                Dim sid As String = Guid.NewGuid().ToString("N")
                Sessions(sid) = Field(fields, "username")
                Dim unread As Integer = Messages.Where(Function(m) m(0) = Sessions(sid) AndAlso m(2) = "0").Count()
                Dim news As String = If(unread = 0, "Vous n'avez pas de nouveaux messages",
                    If(unread = 1, "Vous avez 1 nouveau message", "Vous avez " & unread & " nouveaux messages"))
                Return "<html><body><a href='index.php?sid=" & sid & "'>Index</a> <a href=""faq.php?sid=" & sid & """>FAQ</a>" &
                    "<p>Connecté : " & WebUtility.HtmlEncode(Sessions(sid)) & "</p><p>" & news & "</p></body></html>"
            Case "/privmsg.php"
                If Field(fields, "mode") = "post" Then
                    If Not Users.ContainsKey(Field(fields, "to")) Then Return "<html><body>Utilisateur inconnu</body></html>"
                    Messages.Add(New String() {Field(fields, "to"), Field(fields, "message"), "0"})
                    Return "<html><body>Message envoyé à " & WebUtility.HtmlEncode(Field(fields, "to")) & "</body></html>"
                End If
                If user Is Nothing Then Return LoginPage()
                Dim inbox As New StringBuilder("<html><body><h2>Boîte de réception de " & WebUtility.HtmlEncode(user) & "</h2>")
                For Each message As String() In Messages.Where(Function(m) m(0) = user)
                    inbox.Append("<p>" & WebUtility.HtmlEncode(message(1)) & "</p>")
                    message(2) = "1"
                Next
                Return inbox.Append("</body></html>").ToString()
            Case "/posting.php"
                If user Is Nothing OrElse Field(fields, "mode") <> "newtopic" Then Return LoginPage()
                Topics.Add(New String() {Field(fields, "f"), Field(fields, "subject"), Field(fields, "message"), user})
                Return "<html><body>Message enregistré avec succès.</body></html>"
            Case "/viewforum.php"
                Dim section As New StringBuilder("<html><body><h2>Section " & WebUtility.HtmlEncode(Field(fields, "f")) & "</h2>")
                For Each topic As String() In Topics.Where(Function(t) t(0) = Field(fields, "f"))
                    section.Append("<h3>" & WebUtility.HtmlEncode(topic(1)) & "</h3><p>par " & WebUtility.HtmlEncode(topic(3)) &
                        "</p><pre>" & WebUtility.HtmlEncode(topic(2)) & "</pre>")
                Next
                Return section.Append("</body></html>").ToString()
        End Select
        Return "<html><body>Page introuvable : " & WebUtility.HtmlEncode(path) & "</body></html>"
    End Function

    Private Function Valid(ByVal user As String, ByVal password As String) As Boolean
        Return Users.ContainsKey(user) AndAlso Users(user) = password
    End Function

    Private Function LoginPage() As String
        Return "<html><body><form action='login.php' method='post'><h2>Connexion</h2>" &
            "<input name='username'/><input type='password' name='password'/><input type='submit' name='login'/></form></body></html>"
    End Function
End Module
