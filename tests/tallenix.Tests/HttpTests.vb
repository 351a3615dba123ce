Imports System.Text

<Collection("app")>
Public Class HttpTests
    Private ReadOnly app As AppFixture

    Public Sub New(ByVal app As AppFixture)
        Me.app = app
    End Sub

    ''' <summary>把回复分成几段交给 ClassEncode，除了最后一段，每段之后都还没收完。</summary>
    Private Function Feed(ByVal reply() As Byte, ByVal ParamArray cuts() As Integer) As ClassEncode
        ' cuts are absolute offsets, with reply.Length appended as the last one, so each part is
        ' bytes start to cut-1. For example, Feed(r, 70, 93, 100) gives parts 0–69, 70–92, 93–99
        ' and 100 to the end. Finish must stay False after every part but the last, and be True
        ' after it.
        Dim enc As New ClassEncode
        Dim start As Integer = 0
        For Each cut As Integer In cuts.Concat({reply.Length})
            Dim part(cut - start - 1) As Byte
            Array.Copy(reply, start, part, 0, part.Length)
            enc.Add(part, part.Length)
            If cut < reply.Length Then Assert.False(enc.Finish)
            start = cut
        Next
        Assert.True(enc.Finish)
        Return enc
    End Function

    Private Function Bytes(ByVal ParamArray parts() As Object) As Byte()
        Dim ms As New IO.MemoryStream
        For Each p As Object In parts
            ' Strings become ASCII bytes, and any other part is taken as a byte array.
            Dim b() As Byte = If(TypeOf p Is String, Encoding.ASCII.GetBytes(p), p)
            ms.Write(b, 0, b.Length)
        Next
        Return ms.ToArray()
    End Function

    <Fact>
    Public Sub ChunkedReplyIsJoinedAndReadAsGB2312()
        Dim gb As Encoding = Encoding.GetEncoding("GB2312")
        ' Headers take 72 bytes. Chunk "5" is the 4 GB2312 bytes of 你好 plus "x". Chunk "4;ext=1"
        ' carries a chunk extension and the 4 bytes of 江湖. Chunk "0" ends the body, for 102 bytes
        ' in all.
        Dim reply() As Byte = Bytes("HTTP/1.1 200 OK" & vbCrLf & "Content-Type: text/html" & vbCrLf & "Transfer-Encoding: chunked" & vbCrLf & vbCrLf,
                                    "5" & vbCrLf, gb.GetBytes("你好"), "x" & vbCrLf, "4;ext=1" & vbCrLf, gb.GetBytes("江湖"), vbCrLf, "0" & vbCrLf & vbCrLf)
        ' Cut 70 falls just before the blank line that ends the headers, cut 93 falls between the
        ' two characters of 江湖, and cut 100 falls inside the final terminator.
        Dim enc As ClassEncode = Feed(reply, 70, 93, 100)
        Assert.Contains("Transfer-Encoding: chunked", enc.GetbufString())
        ' The result keeps the head, then the body with the chunk framing removed and decoded as
        ' GB2312, since the head names no charset.
        Assert.EndsWith(vbCrLf & vbCrLf & "你好x江湖", enc.GetbufString())
        Assert.StartsWith("HTTP/1.1 200 OK", enc.httphead)
    End Sub

    <Fact>
    Public Sub GzipReplyEndsAtContentLengthInItsCharset()
        Dim ms As New IO.MemoryStream
        Using z As New IO.Compression.GZipStream(ms, IO.Compression.CompressionMode.Compress)
            Dim b() As Byte = Encoding.UTF8.GetBytes("<html>存点成功</html>")
            z.Write(b, 0, b.Length)
        End Using
        Dim body() As Byte = ms.ToArray()
        ' Content-Length is the size of the compressed body, and the body is decoded with the
        ' declared UTF-8 after unzipping.
        Dim reply() As Byte = Bytes("HTTP/1.1 200 OK" & vbCrLf & "Content-Type: text/html; charset=utf-8" & vbCrLf & "Content-Encoding: gzip" & vbCrLf & "Content-Length: " & body.Length & vbCrLf & vbCrLf, body)
        ' Cut 20 falls inside the header lines. The last 10 bytes are withheld, so the reply must
        ' not count as finished before Content-Length is reached.
        Dim enc As ClassEncode = Feed(reply, 20, reply.Length - 10)
        Assert.EndsWith("<html>存点成功</html>", enc.GetbufString())
    End Sub

    <Fact>
    Public Sub PlainReplyWithoutCharsetIsGB2312AndWaitsForContentLength()
        Dim body() As Byte = Encoding.GetEncoding("GB2312").GetBytes("alert('退出')")
        Dim reply() As Byte = Bytes("HTTP/1.1 200 OK" & vbCrLf & "Content-Length: " & body.Length & vbCrLf & vbCrLf, body)
        ' Without a Content-Type or charset the body is read as GB2312. Holding back the last 3
        ' bytes must keep the reply unfinished.
        Dim enc As ClassEncode = Feed(reply, reply.Length - 3)
        Assert.EndsWith("alert('退出')", enc.GetbufString())
    End Sub

    <Fact>
    Public Sub SockExe2GetsThePageFromTheSite()
        ' %host% in the referer is a placeholder. The reply must hold the page's alert, and the
        ' site must have seen a GET.
        Dim page As String = app.Chat.SockExe2("/chat/chaterr.asp?id=001", "GET", "", "http://%host%/chat/jhchat.asp", "", 5)
        Assert.StartsWith("HTTP/1.1 200", page)
        Assert.Contains("alert('", page)
        Assert.Equal("GET", app.LastRequest("/chat/chaterr.asp?id=001").Method)
    End Sub

    <Fact>
    Public Sub CookieEndingWithALineBreakEndsTheHeaderOnce()
        ' The cookie ends with one or two line breaks. For both endings the site must still read
        ' the POST body as exactly a=1.
        For Each ending As String In {vbCrLf, vbCrLf & vbCrLf}
            Dim sock As New Winsock
            sock.Url = "/cookie-test.asp"
            sock.method = "POST"
            sock.InputData = "a=1"
            sock.cookies = "jhsid=x" & ending
            sock.SockExe()
            Assert.Equal("a=1", app.LastRequest("/cookie-test.asp").Body)
        Next
    End Sub

    <Fact>
    Public Sub FailedHttpsHandshakeEndsTheRequest()
        ' The listener accepts and closes at once, so the HTTPS handshake fails. Port 443 on
        ' loopback must be free for this test.
        Dim server As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 443)
        server.Start()
        Dim th As New Thread(Sub() server.AcceptTcpClient().Close())
        th.IsBackground = True
        th.Start()
        Dim sock As New Winsock
        sock.Url = "/chat/online.asp?https"
        sock.method = "GET"
        ' isHTTPS is shared state. The Finally sets it back so later requests use plain HTTP
        ' again.
        isHTTPS = True
        Try
            sock.SockExe()
        Finally
            isHTTPS = False
            server.Stop()
        End Try
        ' A failed handshake must leave an error text and no page.
        Assert.NotEqual("", sock.errtext)
        Assert.Equal("", sock.strRetPage)
    End Sub

    <Fact>
    Public Sub ChatLinesArePolledAndItemOffersAnswered()
        app.Enter()
        Dim other As String = app.OtherLogin("玩家乙")
        Dim n As Integer = app.Hits("/chat/action.asp")
        ' The second account says a line that carries a parent.chatfunc offer of 宝剑 to 玩家甲. The
        ' app must log the chat line and answer the offer on its own.
        app.OtherGet(other, "/chat/say.asp", "towho=" & URLEncode("大家") & "&addsays=" & URLEncode("对") & "&sy=" & URLEncode("送你宝剑 parent.chatfunc('玩家乙','玩家甲','赠送','宝剑','1','1','1')"))
        Assert.True(app.WaitFor(Function() app.LogText().Contains("【聊天】玩家乙对大家：送你宝剑")), app.LogText())
        Assert.True(app.WaitFor(Function() app.Hits("/chat/action.asp") > n))
        ' %u5B9D%u5251 is the %u escape of the code points of 宝剑.
        Assert.Contains("s4=%u5B9D%u5251", app.LastRequest("/chat/action.asp").Path)
        ' The body is lowercased, so the hex digits of the percent escapes may be in either case.
        Assert.Contains("submit=%c8%b7%b6%a8", app.LastRequest("/chat/action.asp").Body.ToLower)
        app.OtherGet(other, "/chat/exitlt.asp")
    End Sub
End Class
