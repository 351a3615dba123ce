'' 游戏网站的替身（stand-in for the game's web site, a game's server that can't be had）：
'' 在 HTTP 上回答程序请求的页面，答案都从它自己记的状态（谁在线、说过什么、各账号的状态）算出。
Imports System.IO.Compression
Imports System.Web

Public Class GameSite
    Public ReadOnly Requests As New List(Of SiteRequest)
    Private listener As HttpListener
    Private relay As JhRelay
    Private ReadOnly Gb As Encoding = Encoding.GetEncoding("GB2312")
    Private ReadOnly StateLock As New Object
    Private ReadOnly Accounts As New Dictionary(Of String, SiteAccount)
    Private ReadOnly Lines As New List(Of ChatLine)
    Private LastLineId As Long = 0
    Private ReadOnly Modes As String = "|拼命|轻功|闭关|出关|"
    ''要登录才能用的页面
    Private ReadOnly AccountPaths As String = "|/chat/say.asp|/chat/xajhttnew.asp|/chat/online.asp|/chat/action.asp|/chat/rndsj.asp|/chat/exitlt.asp|/chat/lg.asp|/chat/zt.asp|/work/adv/mjh.asp|/jhmp/mympjj.asp|/jhmp/mp1.asp|"

    ''relayPort<=0 时不开中继
    Public Shared Function Start(httpPrefix As String, relayPort As Integer) As GameSite
        Dim site As New GameSite
        site.listener = New HttpListener
        site.listener.Prefixes.Add(httpPrefix)
        site.listener.Start()
        If relayPort > 0 Then site.relay = JhRelay.Start(relayPort)
        Dim th As New Thread(AddressOf site.Listen)
        th.IsBackground = True
        th.Start()
        Return site
    End Function

    Public Sub StopSite()
        Try
            listener.Close()
        Catch ex As Exception
        End Try
        If relay IsNot Nothing Then relay.StopRelay()
    End Sub

    Private Sub Listen()
        Do
            Dim ctx As HttpListenerContext
            Try
                ctx = listener.GetContext()
            Catch ex As Exception
                Exit Do ''已关闭
            End Try
            ThreadPool.QueueUserWorkItem(AddressOf Serve, ctx)
        Loop
    End Sub

    Private Sub Serve(o As Object)
        Dim ctx As HttpListenerContext = o
        Try
            Dim body As String = ""
            If ctx.Request.HasEntityBody Then
                Using ms As New MemoryStream
                    ctx.Request.InputStream.CopyTo(ms)
                    body = Gb.GetString(ms.ToArray)
                End Using
            End If
            Dim r As New SiteRequest
            r.Method = ctx.Request.HttpMethod
            r.Path = ctx.Request.RawUrl
            r.Body = body
            r.Cookie = ctx.Request.Headers("Cookie") & ""
            SyncLock Requests
                Requests.Add(r)
            End SyncLock
            Console.WriteLine("[site] " & r.Method & " " & r.Path & IIf(r.Cookie <> "", "  Cookie: " & r.Cookie, "") & IIf(body <> "", "  Body: " & body, ""))
            Dim page As String, status As Integer = 200, newSid As String = ""
            SyncLock StateLock
                page = Route(r, status, newSid)
            End SyncLock
            Send(ctx, page, status, newSid)
        Catch ex As Exception
            Console.WriteLine("[site] 出错：" & ex.Message)
            Try
                ctx.Response.Abort()
            Catch ex2 As Exception
            End Try
        End Try
    End Sub

    Private Sub Send(ctx As HttpListenerContext, page As String, status As Integer, newSid As String)
        Dim res As HttpListenerResponse = ctx.Response
        res.StatusCode = status
        res.ContentType = "text/html; charset=gb2312"
        res.AddHeader("Expires", DateTime.UtcNow.ToString("r"))
        res.AddHeader("Cache-Control", "private")
        If newSid <> "" Then res.AddHeader("Set-Cookie", "jhsid=" & newSid & "; path=/")
        Dim data() As Byte = Gb.GetBytes(page)
        If InStr(LCase(ctx.Request.Headers("Accept-Encoding") & ""), "gzip") > 0 Then
            Using ms As New MemoryStream
                Using gz As New GZipStream(ms, CompressionMode.Compress, True)
                    gz.Write(data, 0, data.Length)
                End Using
                data = ms.ToArray
            End Using
            res.AddHeader("Content-Encoding", "gzip")
        End If
        res.ContentLength64 = data.Length
        res.OutputStream.Write(data, 0, data.Length)
        res.Close()
    End Sub

    Private Function Route(r As SiteRequest, ByRef status As Integer, ByRef newSid As String) As String
        Dim path As String = r.Path, q As String = ""
        Dim p As Integer = InStr(path, "?")
        If p > 0 Then
            q = Mid(path, p + 1)
            path = Left(path, p - 1)
        End If
        path = LCase(path)
        Dim me1 As SiteAccount = FindAccount(r.Cookie)
        Select Case path
            Case "/", "/index.asp"
                Return Html("<form action=""/chat/jhchat.asp"" method=""get"">名字：<input name=""name""><input type=""submit"" value=""进入江湖""></form>")
            Case "/chat/jhchat.asp" : Return Login(Arg(q, "name", True), newSid)
            Case "/chat/talk1.asp" : Return TalkPage()
            Case "/chat/work.asp" : Return Html("在线 " & Accounts.Values.Where(Function(a) a.Online).Count & " 人 <a href=""/chat/zt.asp"" target=""_blank"">状态</a>")
            Case "/chat/chaterr.asp" : Return ErrPage(Arg(q, "id"))
            Case "/chat/save.asp"
                If me1 Is Nothing Then Return Alert("存储失败，你还没有登录")
                me1.Saved += 1
                Return Html("<script>alert('存储成功');</script>存储成功")
            Case "/exit.asp"
                If me1 IsNot Nothing Then
                    me1.Online = False
                    me1.Sid = ""
                End If
                Return Html("<script>top.location.href='/index.asp';</script>你已退出江湖，<a href=""/index.asp"">返回首页</a>")
        End Select
        If InStr(AccountPaths, "|" & path & "|") = 0 Then
            status = 404
            Return Html("404 页面不存在：" & HttpUtility.HtmlEncode(path))
        End If
        If me1 Is Nothing Then
            Return Html("<script>top.location.href='chaterr.asp?id=003';alert('提示:Session变量超时退出,请你重新登录');</script>")
        End If
        Select Case path
            Case "/chat/say.asp" : Return Say(me1, r.Body)
            Case "/chat/xajhttnew.asp" : Return Ttnew(me1)
            Case "/chat/online.asp"
                Dim s As String = ""
                For Each a As SiteAccount In Accounts.Values
                    If a.Online Then s = s & "parent.sw('(" & a.Name & ")');" & vbCrLf
                Next
                Return Html("<script>" & vbCrLf & s & "</script>")
            Case "/chat/action.asp"
                Dim wp As String = Arg(q, "s4")
                If wp = "" Then Return Alert("没有这件物品")
                me1.Items.Add(wp)
                Return Alert("你得到了" & wp & "（" & Arg(q, "s1") & "给" & Arg(q, "s2") & "）")
            Case "/chat/rndsj.asp"
                Dim id As String = Arg(q, "rndid")
                If id = "" Then Return Alert("没有这个事件")
                me1.Events.Add(id)
                Return Alert("你参加了随机事件[" & id & "]，选择" & Arg(q, "rndvalue"))
            Case "/chat/exitlt.asp"
                me1.Online = False
                Return Html("<script>alert('" & me1.Name & "离开了聊天室');top.location.href='/index.asp';</script><a href=""/index.asp"">返回首页</a>")
            Case "/chat/lg.asp"
                Dim bhfs As String = Arg(r.Body, "bhfs")
                If bhfs = "" Or InStr(Modes, "|" & bhfs & "|") = 0 Then Return Alert("没有这种练功方式")
                me1.Mode = bhfs
                Return Alert("你现在的练功方式：" & bhfs)
            Case "/chat/zt.asp" : Return ZtPage(me1)
            Case "/work/adv/mjh.asp"
                me1.Xunbao += 1
                If me1.Xunbao Mod 2 = 1 Then
                    me1.Yl += 500
                    Return Html("恭喜！你找到了宝藏，得到银两500，现有银两" & me1.Yl)
                End If
                Return Html("唉！！你找了半天，什么也没有找到")
            Case "/jhmp/mympjj.asp"
                Dim n As Long = Val(Arg(r.Body, "money"))
                If n <= 0 Then Return Alert("请输入捐款数目")
                If me1.Yl < n Then Return Alert("你的银两只有" & me1.Yl & "，不够捐" & n)
                me1.Yl -= n
                me1.Jj += n
                Return Alert("你向门派捐了" & n & "两基金，共捐" & me1.Jj)
            Case "/jhmp/mp1.asp"
                Dim my As String = Arg(q, "my"), mp As String = Arg(q, "id")
                If my <> "" And my <> me1.Name Then Return Alert("你只能为自己加入门派")
                If mp = "" Then Return Alert("没有这个门派")
                me1.Menpai = mp
                Return Alert("你加入了" & mp)
        End Select
        Return ""
    End Function

    Private Function Login(name As String, ByRef newSid As String) As String
        name = Trim(name)
        If name = "" Then Return ErrPage("002")
        Dim a As SiteAccount = Nothing
        If Not Accounts.TryGetValue(name, a) Then
            a = New SiteAccount
            a.Name = name
            Accounts.Add(name, a)
        End If
        a.Sid = Guid.NewGuid.ToString("N")
        a.Online = True
        a.LastId = LastLineId ''只看进来以后的发言
        newSid = a.Sid
        Dim jsn As String = Replace(Replace(name, "\", "\\"), "'", "\'")
        Return "<html><head><meta http-equiv=""Content-Type"" content=""text/html; charset=gb2312""><title>江湖聊天室 - " & HttpUtility.HtmlEncode(name) & "</title>" & vbCrLf &
            "<script>var myn='" & jsn & "';" & vbCrLf &
            "function sh(a,b,c,d,e,f,g,h){msg1.document.write('<div style=""color:#'+a+'"">'+c+d+e+'说：<font color=#'+b+'>'+f+'</font></div>');}" & vbCrLf &
            "function sw(n){talk.document.af.towho.value=n.replace(/[()]/g,'');}</script></head>" & vbCrLf &
            "<frameset rows=""*,80,0,0"" border=""0"">" & vbCrLf &
            "<frame name=""msg1"" src=""about:blank""><frame name=""talk"" src=""/chat/talk1.asp"">" & vbCrLf &
            "<frame name=""song"" src=""about:blank""><frame name=""work"" src=""/chat/work.asp"">" & vbCrLf &
            "</frameset></html>"
    End Function

    Private Function TalkPage() As String
        Return Html("<form name=""af"" method=""post"" action=""/chat/say.asp"" target=""song"" accept-charset=""GB2312"">" & vbCrLf &
            "<input type=""text"" name=""sytemp"" size=""40""><input type=""hidden"" name=""sy"">" & vbCrLf &
            "对<input type=""text"" name=""towho"" value=""大家"" size=""10"">" & vbCrLf &
            "<input type=""hidden"" name=""addsays"" value=""对""><input type=""hidden"" name=""saycolor"" value=""000000""><input type=""hidden"" name=""wordcolor"" value=""0000FF""><input type=""hidden"" name=""towhoway"" value=""0"">" & vbCrLf &
            "<input type=""checkbox"" name=""jhxx"">江湖信息" & vbCrLf &
            "<input type=""submit"" name=""subsay"" value=""发言"" onclick=""this.form.sy.value=this.form.sytemp.value;"">" & vbCrLf &
            "</form>")
    End Function

    Private Function Say(me1 As SiteAccount, body As String) As String
        Dim sy As String = Arg(body, "sy")
        If sy = "" Then sy = Arg(body, "sytemp")
        Dim towho As String = Trim(Arg(body, "towho"))
        If towho = "" Then towho = "大家"
        If Not me1.Online Then Return Alert("你不在聊天室中，请重新进入")
        If Left(Trim(sy), 4) = "/取钱$" Then
            Dim n As Long = Val(Mid(Trim(sy), 5))
            If n > me1.Ck Then n = me1.Ck
            If n < 0 Then n = 0
            me1.Ck -= n
            me1.Yl += n
            Return Alert("你从钱庄取出了" & n & "两银子，现有银两" & me1.Yl & "，存款" & me1.Ck)
        End If
        If Trim(sy) = "" Then Return Alert("请输入发言内容")
        If towho <> "大家" Then
            Dim t As SiteAccount = Nothing
            If Not Accounts.TryGetValue(towho, t) OrElse Not t.Online Then Return Alert(towho & "不在聊天室中，不能对其发言")
        End If
        Dim l As New ChatLine
        LastLineId += 1
        l.Id = LastLineId
        l.SayColor = Arg(body, "saycolor")
        l.WordColor = Arg(body, "wordcolor")
        l.From = me1.Name
        l.AddSays = Arg(body, "addsays")
        l.Towho = towho
        l.Text = sy
        l.TowhoWay = Arg(body, "towhoway")
        Lines.Add(l)
        Return Html(l.ToSh())
    End Function

    ''上次轮询以来别人对大家或对自己说的，以及自己说的
    Private Function Ttnew(me1 As SiteAccount) As String
        Dim s As String = ""
        If me1.Online Then
            For Each l As ChatLine In Lines
                If l.Id > me1.LastId AndAlso (l.From = me1.Name OrElse l.Towho = "大家" OrElse l.Towho = me1.Name) Then
                    s = s & l.ToJh() & vbCrLf
                End If
            Next
        End If
        me1.LastId = LastLineId
        Return Html(s)
    End Function

    Private Function ZtPage(a As SiteAccount) As String
        Dim names() As String = Split("体力,内力,武功,银两,金币,道德,魅力,存款,杀人", ",")
        Dim vals() As Long = {a.Tl, a.Nl, a.Wg, a.Yl, a.Jb, a.Dd, a.Ml, a.Ck, a.Srs}
        Dim s As String = "<table><tr><td>姓名：</td><td>" & HttpUtility.HtmlEncode(a.Name) & "</td></tr>" & vbCrLf
        For i As Integer = 0 To UBound(names)
            s = s & "<tr><td>" & names(i) & "：</td><td>" & vals(i) & "</td></tr>" & vbCrLf
        Next
        s = s & "<tr><td>门派：</td><td>" & IIf(a.Menpai = "", "无", a.Menpai) & "</td></tr><tr><td>练功：</td><td>" & a.Mode & "</td></tr></table>"
        Return Html(s)
    End Function

    Private Function ErrPage(id As String) As String
        Dim msg As String
        Select Case id
            Case "001" : msg = "存储失败，请重新进入江湖"
            Case "002" : msg = "请输入你的江湖名字"
            Case "003" : msg = "提示:Session变量超时退出,请你重新登录"
            Case Else : msg = "江湖出错了，错误代码" & id
        End Select
        Return Html("<script>alert('" & msg & "');</script>" & msg & "，<a href=""/index.asp"" target=""_top"">重新登录</a>")
    End Function

    Private Function Alert(msg As String) As String
        Return Html("<script>alert('" & Replace(msg, "'", "\'") & "');</script>")
    End Function

    Private Function Html(inner As String) As String
        Return "<html><head><meta http-equiv=""Content-Type"" content=""text/html; charset=gb2312""></head><body>" & vbCrLf & inner & vbCrLf & "</body></html>"
    End Function

    ''从 Cookie 头里找 jhsid（容忍 "Cookie: ;jhsid=abc;" 这样的写法）
    Private Function FindAccount(cookie As String) As SiteAccount
        For Each part As String In Split(cookie, ";")
            part = Trim(part)
            If LCase(Left(part, 6)) = "jhsid=" Then
                Dim sid As String = Trim(Mid(part, 7))
                For Each a As SiteAccount In Accounts.Values
                    If sid <> "" And a.Sid = sid Then Return a
                Next
            End If
        Next
        Return Nothing
    End Function

    ''取查询串或表单里的值：程序发 GB2312 的 %XX 或 escape() 的 %uXXXX；浏览器登录时发 UTF-8
    Private Function Arg(data As String, key As String, Optional utf8 As Boolean = False) As String
        For Each part As String In Split(data, "&")
            Dim p As Integer = InStr(part, "=")
            If p > 1 AndAlso LCase(Trim(Left(part, p - 1))) = LCase(key) Then
                Dim v As String = Mid(part, p + 1)
                If utf8 Then
                    Dim u As String = HttpUtility.UrlDecode(v, Encoding.UTF8)
                    If InStr(u, ChrW(&HFFFD)) = 0 Then Return u
                End If
                Return HttpUtility.UrlDecode(v, Gb)
            End If
        Next
        Return ""
    End Function
End Class
