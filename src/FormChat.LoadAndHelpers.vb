Imports mshtml

Partial Public Class FormChat
    Inherits System.Windows.Forms.Form

#Region "窗体启动和关闭"
    ''' <summary>
    ''' Load restores the two revive checkboxes, sets up the controls and refills ComboBox3. Only
    ''' after BuildSingleton has been awaited does it attach the WebView2 handlers, because both of
    ''' them go through webbe1.CoreWebView2.
    ''' </summary>
    Private Async Sub FormChat_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' 先读出两个复活选项，再置 isInit，读的时候不写回设置
        CheckBox4.Checked = ini_r("fromchat_autofuhuo", "False", False)
        CheckBox5.Checked = ini_r("fromchat_autofuhuo_chuguan", "False", False)
        isInit = True
        DongwuControl1.FormStart(Me)
        updateButtName()
        updateKjmdName()
        huifangInit()
        DongwuControl1.UserDongwuLock1.huifangInit()
        updateKjyc()
        ' The list is saved with a trailing comma, so splitting "a,b," gives a last element that
        ' is empty. The cmd <> "" test drops it, and only a and b are added.
        For Each cmd As String In Split(ini_r_w("", "jhchat_act_cmd_list", "", "", 0), ",")
            If cmd <> "" Then ComboBox3.Items.Add(cmd)
        Next
        ' ChatWinSet runs before the first Await, while Load is still running synchronously.
        If WindowName = "chat" Then ChatWinSet()
        Await webbe1.BuildSingleton()
        AddHandler webbe1.CoreWebView2.FrameCreated, AddressOf WebView2_FrameCreated
        AddHandler webbe1.CoreWebView2.ScriptDialogOpening, AddressOf WebView2_ScriptDialogOpening
    End Sub

    ''' <summary>
    ''' 关聊天窗口就退出程序；其它窗口只从 windowlist 中去掉。
    ''' </summary>
    Private Sub FormChat_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If WindowName = "chat" Then
            ' Closing the chat window ends the application. The CloseReason test skips calling
            ' Application.Exit again when this close was itself caused by Application.Exit.
            If e.CloseReason <> CloseReason.ApplicationExitCall Then Application.Exit()
        Else
            windowlist.Remove(Me)
        End If
    End Sub
#End Region

#Region "http"
    ''' <summary>
    ''' 用一个 Winsock 发出请求（带上帐号的 cookie），返回回复的文字（含头部）。
    ''' </summary>
    Public Function SockExe2(ByVal url As String, ByVal method As String, ByVal data As String, ByVal referer As String, ByVal keyword As String, ByVal timeout As Integer) As String
        ' A new Winsock is built for each call, and the function returns only after SockExe does.
        ' Its referer may hold %host% and is passed on unchanged.
        Dim sock As New Winsock
        sock.Url = url
        sock.method = method
        sock.InputData = data
        sock.ReFerer = referer
        sock.KeyWord = keyword
        sock.timeout = timeout
        ' 存 cookie 时前面带的换行不能进 http 头
        sock.cookies = Trim(Replace(OL.cookies, vbCrLf, ""))
        sock.SockExe()
        Return sock.strRetPage
    End Function

    ''' <summary>
    ''' 和 js 的 escape 一样：字母数字和 @*_+-./ 不变，其它 256 以下为 %XX，以上为 %uXXXX。
    ''' </summary>
    Public Function escape(ByVal ss As String) As String
        Dim sb As New System.Text.StringBuilder
        For Each c As Char In ss
            Dim n As Integer = AscW(c)
            ' The n < 128 test lets only ASCII letters and digits through, even if Like would
            ' accept others.
            If (c Like "[A-Za-z0-9]" AndAlso n < 128) OrElse InStr("@*_+-./", c) > 0 Then
                sb.Append(c)
            ElseIf n < 256 Then
                ' For example, a space becomes "%20" and "é" (233) becomes "%E9", while "中" (above
                ' 255) becomes "%u4E2D".
                sb.Append("%" & n.ToString("X2"))
            Else
                sb.Append("%u" & n.ToString("X4"))
            End If
        Next
        Return sb.ToString
    End Function
#End Region

#Region "提示"
    ''' <summary>
    ''' 回复里每个 alert('...') 的文字记入日志，并在界面线程上显示。
    ''' </summary>
    Public Sub Show_alertMess(ByVal html As String)
        ' a1 is 1-based. In "x alert('hi')", alert(' is found at 3 and a1 becomes 10. The closing
        ' "')" is found at 12, so Mid(html, 10, 2) gives "hi". A quote that is never closed ends
        ' the scan.
        Dim a1 As Long = InStr(html, "alert('", CompareMethod.Text)
        Do While a1 > 0
            a1 = a1 + Len("alert('")
            Dim b1 As Long = InStr(CInt(a1), html, "')", CompareMethod.Text)
            If b1 <= 0 Then Exit Do
            Dim mess As String = JSremoveUnicode(Mid(html, a1, b1 - a1))
            addLog("【提示】" & mess)
            ' Invoke runs Show_Mess on the UI thread and blocks this thread until it finishes,
            ' once for each message.
            Me.Invoke(New Show_alertMessOK(AddressOf Show_Mess), mess)
            a1 = InStr(CInt(b1), html, "alert('", CompareMethod.Text)
        Loop
    End Sub

    Public Sub Show_Mess(ByVal msg As String)
        ShowMessControl1.ShowMess(msg)
    End Sub

    ''' <summary>
    ''' 把 html 写进 IE 页面名为 msg1 的框架。
    ''' </summary>
    Public Sub WritetoMsg1OK(ByVal html As String)
        Try
            ' The write goes to the IE control webbe, not webbe1. Only the first frame named
            ' exactly "msg1" is written, and any error is ignored.
            Dim doc As IHTMLDocument2 = webbe.Document
            Dim frl As Object = doc.frames.Document.frames
            For i As Integer = 0 To frl.length - 1
                If frl(i).name = "msg1" Then
                    frl(i).document.write(html)
                    Exit For
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' 一条 parent.sh 记录（字段：颜色、字色、谁、对、对谁、内容…）记入日志；有物品(parent.chatfunc)时交给 WpJianClass。
    ''' </summary>
    Public Sub Addchatsay(ByVal says As String)
        ' The separator is the three characters quote, comma, quote. For
        ' "red","blue","A","x","B","hi", f(2) to f(5) are A, x, B and hi". A record with fewer
        ' than six fields is logged whole.
        Dim f() As String = Split(says, """,""")
        If UBound(f) >= 5 Then
            addLog("【聊天】" & f(2) & f(3) & f(4) & "：" & f(5))
        Else
            addLog("【聊天】" & says)
        End If
        ' A fresh WpJianClass is made for each record that contains parent.chatfunc(.
        If InStr(says, "parent.chatfunc(", CompareMethod.Text) > 0 Then
            Dim wp As New WpJianClass
            wp.rndsj_pro(OL.name, IIf(UBound(f) >= 2, f(2), ""), says, Me)
        End If
    End Sub
#End Region

#Region "状态和房间"
    ''' <summary>
    ''' 取状态页（地址在 dongwu_control_hotkey_textbox25）的 体力、内力 … 放进 JHZT。
    ''' </summary>
    Public Sub Get_zt()
        Dim url As String = ini_r("dongwu_control_hotkey_textbox25", "", False)
        ' With no status URL set, JHZT keeps its old values and no request is sent.
        If url = "" Then Exit Sub
        Dim h As String = SockExe2(url, "GET", "", "http://%host%/chat/jhchat.asp", "</html>", 5)
        JHZT.Tl = ZtValue(h, "体力")
        JHZT.Nl = ZtValue(h, "内力")
        JHZT.wg = ZtValue(h, "武功")
        JHZT.yl = ZtValue(h, "银两")
        JHZT.jb = ZtValue(h, "金币")
        JHZT.dd = ZtValue(h, "道德")
        JHZT.ml = ZtValue(h, "魅力")
        JHZT.ck = ZtValue(h, "存款")
        JHZT.srs = ZtValue(h, "杀人")
    End Sub

    ''' <summary>
    ''' "名称：" 后面的第一个数，没有为 0。
    ''' </summary>
    Private Function ZtValue(ByVal h As String, ByVal name As String) As Double
        ' The search is a binary compare for the label followed by a full-width colon. For
        ' "体力：120", p is 1 and Mid starts at 1 + 2 + 1 = 4, the "1". Up to 60 characters then go
        ' through Separation and Val, which gives 0 when there is no leading number.
        Dim p As Long = InStr(h, name & "：")
        If p <= 0 Then Return 0
        Return Val(Separation(Mid(h, p + Len(name) + 1, 60)))
    End Function

    ''' <summary>
    ''' 解定：重新进入聊天室。
    ''' </summary>
    Public Sub CldsOk()
        Close1()
    End Sub

    ''' <summary>
    ''' 掉线自救：重新进入聊天室。
    ''' </summary>
    Public Sub Close1()
        EnterChat_Invoke(False)
    End Sub

    ''' <summary>
    ''' 房间在设置 jh_roomlist（逗号分开）里的序号，没有为 -1。
    ''' </summary>
    Public Function GetRoom_ID(ByVal name As String) As Long
        ' The room list is read from the settings only while roomNameList is empty, so later
        ' changes to jh_roomlist are not seen. Indexes are 0-based and trimmed, so "a, b" gives 1
        ' for "b". An empty name always gives -1.
        If roomNameList = "" Then roomNameList = GetINI("jh_roomlist", "")
        Dim rooms() As String = Split(roomNameList, ",")
        For i As Integer = 0 To UBound(rooms)
            If name <> "" AndAlso Trim(rooms(i)) = name Then Return i
        Next
        Return -1
    End Function
#End Region

#Region "快捷"
    ''' <summary>
    ''' 快捷 id：先做它的动作(dongwu_control_hotkey_combobox&lt;id&gt;)，再后台执行按钮上的脚本(Tag)。
    ''' </summary>
    Public Sub doKuaijie(ByVal id As String)
        ' An empty or unknown action does nothing here, but the button script below still runs. 回房
        ' and 换房 share Button_huifang_Click and differ only in the sender passed.
        Select Case ini_r("dongwu_control_hotkey_combobox" & id, "", False)
            Case "出关" : Button12_Click(Button12, EventArgs.Empty)
            Case "闭关" : Button11_Click(Button11, EventArgs.Empty)
            Case "拼命" : Button8_Click(Button36, EventArgs.Empty)
            Case "轻功" : Button9_Click(Button37, EventArgs.Empty)
            Case "回房" : Button_huifang_Click(Button_huifang, EventArgs.Empty)
            Case "换房" : Button_huifang_Click(Button_huanfang, EventArgs.Empty)
            Case "进入" : Button_jinru_Click(Button_jinru, EventArgs.Empty)
            Case "小退" : Button_xiaotui_Click(Button_xiaotui, EventArgs.Empty)
            Case "自动复活" : Button28_Click(Button28, EventArgs.Empty)
            Case "复活出关" : Button29_Click(Button29, EventArgs.Empty)
        End Select
        Dim butt As Button = FindControlByName(Of Button)("Button_kj" & id, Panel5)
        ' If Panel5 has no Button_kj<id> button, or its Tag is empty, BackWork is skipped.
        If butt IsNot Nothing AndAlso butt.Tag <> "" Then BackWork(butt.Tag)
    End Sub
#End Region

#Region "浏览器"
    ''' <summary>
    ''' 在页面的 talk 框架里执行脚本（脚本从那里找 document.af、parent.song）。
    ''' </summary>
    Public Function ExecuteScriptAsync(ByVal script As String) As Task(Of String)
        If targetFrame Is Nothing Then
            ' Without a talk frame, the call returns a task already completed with "". Callers
            ' that await it get an empty result instead of an exception.
            addLog("【脚本】框架未找到，没有执行：" & script)
            Return Task.FromResult("")
        End If
        Return targetFrame.ExecuteScriptAsync(script)
    End Function

    ''' <summary>
    ''' 真正有焦点的控件，会找进容器里面。
    ''' </summary>
    Public Function GetActiveControl() As Control
        Dim c As Control = Me.ActiveControl
        ' The loop walks down through nested container controls to the innermost focused one. It
        ' returns Nothing when the form has no active control.
        Do While TypeOf c Is ContainerControl AndAlso CType(c, ContainerControl).ActiveControl IsNot Nothing
            c = CType(c, ContainerControl).ActiveControl
        Loop
        Return c
    End Function

    Public Async Function ClearWebView2Cache() As Task
        ' Called without arguments, ClearBrowsingDataAsync clears all kinds of browsing data in
        ' the profile, not only the cache.
        Await webbe1.CoreWebView2.Profile.ClearBrowsingDataAsync()
        addLog("【浏览器】缓存已清理")
    End Function
#End Region

End Class
