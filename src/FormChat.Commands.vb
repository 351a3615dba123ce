Imports System.Threading
Imports mshtml
Imports System.Data.SqlClient

Partial Public Class FormChat
    Inherits System.Windows.Forms.Form

    Function CmdDo(ByVal sy As String) As String
        Dim Cs As FunctypeClass, sa() As String, flag As Boolean, cmd$, r$, sy1$, sayw$, l&, sayold$, pa4$, pa5$, psss$(), taskno&, list1, aa$, myurl$, methon$, referurl$, data$
        Dim s As String = ""
        ' The whole line is lowercased before parsing, so the message text of a chat command is
        ' also sent in lower case.
        sy = LCase(Trim(sy))
        cmd = Getcmdforstr(sy)
        Dim j As Long, k As Long
        Dim pa1$ = "", pa2$ = ""
        Dim ds12 As Long = 0, ds13 As Long = 0
        j = 0 : k = 0
        ' Only the first "$" splits the line: with cmd "say" and sy "/say$bob&hi", pa2 becomes
        ' "bob&hi" and pa1 keeps the full line for the fallback branch.
        l = InStr(sy, "$")
        If cmd <> "" And l > 1 Then
            If Len(sy) > l Then pa2 = Mid(sy, l + 1, Len(sy) - l)
        End If
        addLog("【命令执行】" & sy)
        pa1 = sy
        sy = pa2
        sy = Replace(Replace(sy, vbCr, ""), vbLf, "")
        ' A script function registered under the same name takes precedence over every built-in
        ' command below.
        Cs = ScriptFuncData.find(cmd)
        If Not IsNothing(Cs) Then
            data = Cs.data
            If data = "无" Then data = ""
            data = DataForMat(data)
            myurl = Cs.Url
            ' For GET requests the formatted data moves into the query string, so SockExe2
            ' receives an empty body.
            If UCase(Cs.Methon) = "GET" And data <> "" Then
                myurl = myurl & "?" & data
                data = ""
            End If
            s = SockExe2(myurl, Cs.Methon, data, Cs.refeter, Cs.keyword, 5)
        Else
            Select Case cmd
                Case "休息"
                    sy = Separation(sy)
                    OL.timeout = Val(sy)
                    ''''各种说话指令
                Case "say", "说话", "发言"
                    ' "bob&hi" gives recipient "bob" and text "hi"; with no "&" (j = 0) the whole
                    ' argument is spoken to "大家", and a leading "&" also falls back to "大家".
                    j = InStr(sy, "&")
                    pa2 = ""
                    If j > 1 Then pa2 = Mid(sy, 1, j - 1)
                    If pa2 = "" Then pa2 = "大家"
                    sy = Mid(sy, j + 1, Len(sy) - j)
                    Say(sy, pa2, 0)
                Case "存点"
                    ' On a failed save the error page is requested and OL.timeout is set to 3.
                    If Save_Value() = False Then
                        SockExe2("/chat/chaterr.asp?id=001", "GET", "", "", "", 10)
                        mydown = 0 : OL.timeout = 3
                    End If
                Case "解定"
                    CldsOk()
                Case "脚本结束"
                    ' Clearing both the pending work string and the script under their locks stops
                    ' a running script from issuing further lines.
                    SyncLock OL.workstr : OL.workstr = "" : End SyncLock
                    SyncLock OL.script : OL.script = "" : End SyncLock
                Case "寻宝"
                    SockExe2("/work/adv/mjh.asp", "POST", "sh=XX", "http://%host%/work/adv/index.asp", "唉！！##恭喜##</html>##", 10)
                Case "下线", "离线" : SockExe2("/exit.asp", "GET", "", "", "index.asp", 10)
                Case "退聊天室" : r = SockExe2("/chat/exitlt.asp", "GET", "", "", "index.asp", 10) : Show_alertMess(r)
                Case "基金"
                    Get_zt()
                    ' A balance strictly between 0 and 1,000,000 first triggers a withdrawal
                    ' command through Talk; the form post for 1,000,000 is sent whatever the
                    ' balance.
                    If JHZT.yl > 0 And JHZT.yl < 1000000 Then Talk("/取钱$ 1000000", "对", "大家", "", "", 0)
                    r = "money=1000000&submit=" & URLEncode("好了就这样")
                    SockExe2("/jhmp/mympjj.asp", "POST", r, "http://%host%/jhmp/mympjj.asp", "</html>##</script>", 10)
                ' Get_zt refreshes JHZT so the condition compares current values.
                Case "if", "如果" : Get_zt() : Case_todo(sy)
                Case "掉线" : Close1()
                Case Else
                    If OL.towho = "" Then OL.towho = "大家"
                    ' Unrecognised input passes the original full line, not just the argument, so
                    ' Say can parse it again as a slash command.
                    s = Say(pa1, OL.towho, 0)
            End Select
        End If
        CmdDo = s
    End Function

    ''' <summary>
    ''' Expects an argument such as "(银两&gt;500){hi}": the stat name before the operator, an integer
    ''' limit after it, and the text between braces. With yl = 800 the test 800 &gt; 500 holds and
    ''' "hi" is said to "大家".
    ''' </summary>
    Sub Case_todo(ByVal Sy As String)
        'If = 条件 begin {命令} end
        Dim a As Long = 0, B As Long = 0, c As Long = 0, zt As Double, pa1& = 0, str As String = "", cmd As String = "", todo As String = ""
        zt = 0 : str = "" : cmd = ""
        a = InStr(Sy, "(")
        If a <= 0 Then Exit Sub
        B = InStr(CInt(a), Sy, ")", CompareMethod.Text)
        ' "<" is searched first, so it wins when both operators appear; an operator after the
        ' closing parenthesis aborts.
        c = InStr(CInt(a), Sy, "<", CompareMethod.Text)
        If c <= 0 Then c = InStr(CInt(a), Sy, ">", CompareMethod.Text)
        If c <= 0 Or c > B Then Exit Sub
        cmd = Mid(Sy, c, 1)
        str = Mid(Sy, a + 1, c - a - 1)
        pa1 = Val(Mid(Sy, c + 1, B - c - 1))
        ' Negative limits are clamped to 0.
        If pa1 < 0 Then pa1 = 0
        a = InStr(Sy, "{")
        B = InStr(Sy, "}")
        If a <= 0 Or B <= a Then Exit Sub
        todo = Mid(Sy, a + 1, B - a - 1)
        If todo = "" Then Exit Sub
        ' Only these nine stat names are accepted; any other name ends the check silently.
        Select Case str
            Case "体力" : zt = JHZT.Tl
            Case "内力" : zt = JHZT.Nl
            Case "武功" : zt = JHZT.wg
            Case "银两" : zt = JHZT.yl
            Case "金币" : zt = JHZT.jb
            Case "道德" : zt = JHZT.dd
            Case "魅力" : zt = JHZT.ml
            Case "存款" : zt = JHZT.ck
            Case "杀人" : zt = JHZT.srs
            Case Else : Exit Sub
        End Select
        If cmd = ">" Then
            ' A stat value of exactly 0 never fires the command, whichever operator is used.
            If zt > pa1 And zt <> 0 Then Call Say(todo, "大家", 0)
        Else
            If zt < pa1 And zt <> 0 Then Call Say(todo, "大家", 0)
        End If
    End Sub
    ''' <summary>
    ''' URL, method and referer come from INI keys prefixed "jh_savevalue"; success means only that
    ''' ChatClass.CheckErrWords found none of the configured failure words in the reply.
    ''' </summary>
    Function Save_Value() As Boolean
        Dim h As String = "", url As String, methon As String, referurl As String, data As String, rst As String, act As String = "jh_savevalue", keywords As String, chat As ChatClass
        url = GetINI(act & "Url", "") : methon = GetINI(act & "Methon", "") : referurl = GetINI(act & "Refererurl", "") : keywords = GetINI(act & "failwords", "")
        h = SockExe2(url, methon, "", "http://%host%" & referurl, "</html>##>升级计算公式:等级##error.asp?id=##", 30)
        chat = New ChatClass
        If chat.CheckErrWords(h, act & "failwords") Then '检测存储失败关键字
            Return False
        End If
        Return True
    End Function
    '发言命令执行


    Function Getcmdforstr(ByVal str As String) As String
        Dim j As Short, k As Short
        Getcmdforstr = ""
        ' "/say$x" gives j = 1 and k = 5, so Mid(str, 2, 3) returns "say"; a missing "/" or "$"
        ' directly after it yields "".
        j = InStr(str, "/")
        If j <= 0 Then Exit Function
        k = InStr(j, str, "$", CompareMethod.Text)
        j = j + 1
        If k <= j Then Exit Function
        Getcmdforstr = Mid(str, j, k - j)
    End Function

    ''' <summary>
    ''' Errors reaching the browser document are shown in a message box, not raised.
    ''' </summary>
    Sub SET_windowname(ByVal name As String)
        Try
            Dim b As IHTMLDocument2 = webbe.Document
            b.parentWindow.name = name
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Slash commands handled here end without posting chat; every other input, including unknown
    ''' slash commands and "//" lines, is posted through Talk.
    ''' </summary>
    Function Say(ByVal SayTmp As String, ByVal toWho As String, ByVal si%) As String
        'si=0对自己说，1对所有人说
        '分析输入的字符串指令，如果是指令则分析执行，不是则对toWho说
        Dim a1 As Integer, s$ = "", pa3$ = "", pa1$ = "", pa2$ = "", sy = "", name As String = "", y$, h%, xx$, pa4$
        Dim action As String = "", l&
        Say = ""
        name = Trim(OL.name)
        h = Int(Rnd() * 10)
        If h >= 5 Then
            y = ini_r_w("", "att_str1", "system", "", 0)
        Else
            y = ini_r_w("", "att_str2", "system", "", 0)
        End If
        If Trim(y) = "" Then y = "对"
        toWho = Trim(toWho) : action = ""
        If toWho = "" Then toWho = "大家"
        y = URLEncode(y)
        name = URLEncode(name)
        SayTmp = Trim(SayTmp)
        If Mid(SayTmp, 1, 1) = "/" And Not Mid(SayTmp, 2, 1) = "/" Then
            a1 = InStr(SayTmp, "$")
            ' A "$" at position 2 or missing entirely means no command name, so nothing is sent
            ' and "" is returned.
            If a1 <= 2 Then Exit Function
            pa1 = Trim(Mid(SayTmp, 2, a1 - 2))
            If a1 < Len(SayTmp) Then pa4 = Trim(Mid(SayTmp, a1 + 1, Len(SayTmp) - a1))
            '此处加入功能指令代码
            Select Case pa1
                Case "练功保护", "练功" : LG_baohu_func2(pa4) : Exit Function
                ' Character 7 is the first one after "/加入门派$", so pa4 holds the rest of the line.
                Case "加入门派" : pa4 = Trim(Mid(SayTmp, 7, Len(SayTmp) - 6)) : s = "/jhmp/mp1.asp?my=" & URLEncode(Trim(OL.name)) & "&id=" & URLEncode(pa4) : Say = SockExe2(s, "GET", "", "", "", 5) : Exit Function
                Case "更换房间" : pa4 = Trim(Mid(SayTmp, 7, Len(SayTmp) - 6)) : l = GetRoom_ID(Trim(pa4))
                    ' A negative room id skips the navigation; the change happens by pointing the
                    ' page's work frame at the room URL.
                    If l >= 0 Then s = "/chat/changeroom.asp?roomsn=" & l & "&chatroomname=" & URLEncode(pa4) : execJS_Invoke("parent.work.location.href='" & JsStringEscape(s) & "'") : action = ReplaceAlertMess(action)
                    Exit Function
                Case "掉线自救" : Close1() : Exit Function
                ' With no argument the move text saved in the INI under the player's name replaces
                ' SayTmp and is then posted by Talk.
                Case "发招" : If pa4 = "" Then
                        '读取ini文件中的武功招式
                        SayTmp = ini_r_w("", OL.name & "_chatwin_wgactt", "", "", 0)
                        If SayTmp = "" Then
                            addmsg("你没有设置武功招式，请先设置再使用") : Exit Function
                        End If
                    End If
            End Select
        End If
        Call Talk(SayTmp, "对", toWho, OL.SayLimit.saycolor, OL.SayLimit.wordcolor, 0)
    End Function
    ''' <summary>
    ''' Repeatedly removes every text span that starts at "alert('" and ends just before the next
    ''' "');", then writes the remaining text to the console.
    ''' </summary>
    Function ReplaceAlertMess(ByVal msg As String) As String
        Dim a1 As Long, b1 As Long, tt$
        a1 = 0 : b1 = 0 : ReplaceAlertMess = "" : tt = ""
        a1 = InStr(msg, "alert('", CompareMethod.Text)
        Do While a1 > 0
            b1 = InStr(CInt(a1), msg, "');", CompareMethod.Text)
            If b1 > 0 Then
                Try
                    tt = Mid(msg, a1, b1 - a1)
                    msg = Replace(msg, tt, "")
                Catch ex As Exception

                End Try
            Else
                Exit Do
            End If
            a1 = InStr(msg, "alert('", CompareMethod.Text)
        Loop
        Console.Write(msg)
        ReplaceAlertMess = msg
    End Function

    ''' <summary>
    ''' Fills the INI template "jh_chatData" by replacing the %SayTmp%, %sy%, %addsays%, %toWho%,
    ''' %SayColor%, %Addwordcolor% and %towhoway% placeholders, ignoring case.
    ''' </summary>
    Function Talk(ByVal SayTmp As String, ByVal addsays As String, ByVal toWho As String, ByVal SayColor As String, ByVal Addwordcolor As String, Optional ByVal towhoway As Integer = 0) As String
        'towhoway意识为toWho的发言方式，towhoway默认为0为悄悄话，非0（非悄悄话，菜场悄悄话）
        Dim html As String, taskno As Long, Send_Str As String, key_word As String, aa$
        Dim url As String, methon As String, referurl As String, data As String
        Talk = ""
        If Trim(SayTmp) = "" Then Exit Function
        If addsays = "" Then addsays = "对"
        ' Default colours are also written back to OL.SayLimit, so later calls reuse them.
        If SayColor = "" Then SayColor = "000000" : OL.SayLimit.saycolor = SayColor
        If Addwordcolor = "" Then Addwordcolor = "0000FF" : OL.SayLimit.wordcolor = Addwordcolor
        ' Any non-zero way is normalised to 1, so the placeholder only ever receives 0 or 1.
        If towhoway <> 0 Then towhoway = 1
        data = "" : url = "" : methon = "" : referurl = ""
        url = GetINI("jh_chatUrl", "") : methon = GetINI("jh_chatMethon", "") : referurl = GetINI("jh_chatRefererurl", "")
        data = GetINI("jh_chatData", "")
        data = Replace(data, "%SayTmp%", SayTmp, compare:=CompareMethod.Text)
        data = Replace(data, "%sy%", SayTmp, compare:=CompareMethod.Text)
        data = Replace(data, "%addsays%", addsays, compare:=CompareMethod.Text)
        data = Replace(data, "%toWho%", toWho, compare:=CompareMethod.Text)
        data = Replace(data, "%SayColor%", SayColor, compare:=CompareMethod.Text)
        data = Replace(data, "%Addwordcolor%", Addwordcolor, compare:=CompareMethod.Text)
        data = Replace(data, "%towhoway%", towhoway, compare:=CompareMethod.Text)
        data = DataForMat(data)
        ' Polls every 50 ms until OL.say_timeout reaches 30 and resets it to 0 after sending, so
        ' each message waits for the counter to climb again.
        Do While OL.say_timeout < 30
            Thread.Sleep(50)
        Loop
        html = SockExe2(url, methon, data, "http://%host%" & referurl, "", 10)
        SyncLock OL.Say_timeoutLock : OL.say_timeout = 0 : End SyncLock
        ' The seconds read from the reply are stored first, then the reply is scanned for alerts
        ' and chat lines.
        Call Html_gettime(html) : Call TTnew_Pro(html) : Talk = html
    End Function
    ''' <summary>
    ''' For "…12:34:56 GMT" the last colon before "GMT" gives clock "56", stored in OL.time_Second.
    ''' Conversion errors are ignored and the return value is always 0.
    ''' </summary>
    Function Html_gettime(ByVal htm As String) As Long
        Dim start As Long, last As Long, KeepStr As String, Istr As Long, clock As String
        Html_gettime = 0 : start = InStr(htm, "Expires:", CompareMethod.Text)
        If start > 0 Then
            last = InStr(start, htm, "GMT", CompareMethod.Text)
            If last > 0 Then
                KeepStr = Mid(htm, start, last - start + 3)
                Istr = InStrRev(KeepStr, ":", -1, CompareMethod.Text)
                If Istr > 0 Then
                    clock = Mid(KeepStr, Istr + 1, 2)
                    Try
                        OL.time_Second = Trim(clock)
                    Catch ex As Exception

                    End Try
                End If
            End If
        End If
    End Function
    ''' <summary>
    ''' Runs on the UI thread through Me.Invoke in TTnew_Pro, because it changes checkbox state.
    ''' </summary>
    Public Sub StopAutoSay22()
        CheckBox3.Checked = 0
        CheckBoxBGsend.Checked = 0
    End Sub
    Private Sub LG_baohu_func(ByVal lg As String)
        '聊天室练功保护的动作处理
        Dim DATA As String, s As String
        DATA = Trim(lg)
        DATA = "bhfs=" & URLEncode(DATA) & "&Submit=" & URLEncode("提交")
        s = SockExe2("/chat/lg.asp", "POST", DATA, "http://%host%/chat/lg.asp", "</html>##</script>##", 5)
        Show_alertMess(s) : Call execHTML_Invoke(s)
    End Sub
    Private Sub LG_baohu_func2(ByVal lg As String)
        '使用客户端做动态修改js来代写html
        Dim jscmd As String
        ' Writing a hidden form into the "song" frame and submitting it makes the browser send the
        ' request itself. The value is HTML-encoded for the attribute, then escaped for the
        ' single-quoted JS string.
        jscmd = "parent.song.document.open();parent.song.document.write('<form action=""lg.asp"" method=""post"" name=""form"" accept-charset=""GB2312""><input type=""hidden"" name=""bhfs"" id=""bhfs"" value=""" & JsStringEscape(System.Net.WebUtility.HtmlEncode(lg)) & """></form>');parent.song.document.close();parent.song.document.form.submit()"
        execJS_Invoke(jscmd)
    End Sub
    Private Function JsStringEscape(ByVal text As String) As String
        If text Is Nothing Then Return ""
        ' Backslashes are escaped first so the later replacements' own backslashes are not
        ' doubled; "<" becomes \x3C so a "</script>" inside the text cannot end an enclosing
        ' script block.
        Return text.Replace("\", "\\").Replace("'", "\'").Replace("""", "\""").Replace(vbCr, "\r").Replace(vbLf, "\n").Replace(ChrW(&H2028), "\u2028").Replace(ChrW(&H2029), "\u2029").Replace("<", "\x3C")
    End Function
    Sub TTnew_Pro(ByVal htmlstr As String)
        Dim Log As New WriteLogCls
        Log.WriteDebugInfo(htmlstr)
        If InStr(htmlstr, "alert('", CompareMethod.Text) > 0 Then
            Show_alertMess(htmlstr)
            ' When auto-run is on and the reply says the target is not in the room or does not
            ' exist, both auto-send checkboxes are cleared.
            If OL.autosay_Sw Then
                If InStr(htmlstr, "不在聊天室中，不能对其发言", CompareMethod.Text) > 0 Or InStr(htmlstr, "你所操作的人在江湖上不存在", CompareMethod.Text) > 0 Then
                    addmsg("自动运行结束，" & "2" & "秒后关闭") : Me.Invoke(New StopAutoSay(AddressOf StopAutoSay22)) : Exit Sub
                End If
            End If
        Else
            Dim a1 As Long = 0, b1 As Long = 0, tmp$ = ""
            a1 = InStr(htmlstr, "parent.sh(", CompareMethod.Text)
            Do While a1 > 0
                a1 = a1 + Len("parent.sh(")
                b1 = InStr(CInt(a1), htmlstr, ");</script>", CompareMethod.Text)
                If b1 > 0 Then
                    ' Takes text from one character after the opening parenthesis up to the
                    ' character just before ");</script>", and each extracted call goes to
                    ' Addchatsay in page order.
                    tmp = Mid(htmlstr, a1 + 1, b1 - a1 - 1)
                    Addchatsay(tmp)
                Else
                    Exit Do
                End If
                ' The next search starts at the previous terminator, so every sh call in the reply
                ' is handled once.
                a1 = InStr(CInt(b1), htmlstr, "parent.sh(", CompareMethod.Text)
            Loop

        End If



    End Sub
    Public Function JSremoveUnicode(ByVal msg As String) As String
        '将JS的Escape编码的unicode常见的转换为可读的unicode
        msg = Replace(Replace(Replace(msg, "\'", "'"), "\script", "script"), "\""", """")
        ' Turns the three-character sequences "\\n" and "\\r" into the two-character "\n" and
        ' "\r"; no real newline is produced.
        msg = Replace(Replace(msg, "\\n", "\n"), "\\r", "\r")
        Return msg
    End Function
    Public Sub Addtotitle(ByVal title As String)
        Try
            Dim c As IHTMLDocument2, d As FramesCollection, frames As Object, f As IHTMLDocument2, col As IHTMLElementCollection, col2 As IHTMLElementCollection, ele As IHTMLElement
            c = CType(webbe.Document, IHTMLDocument2)
            d = c.frames : frames = d.Document.frames
            ' The target is frame index 3 of the inner frame set; any error while walking the
            ' frames is ignored.
            If frames.length < 3 Then Exit Sub
            f = frames(3).Document
            col = f.all
            For Each ele In col
                ' Every element with id "zt" gets the given HTML.
                If ele.id = "zt" Then ele.innerHTML = title
            Next
        Catch ex As Exception

        End Try
    End Sub

End Class
