Imports System.Net
Imports AxSHDocVw

Imports Microsoft.Web.WebView2.Core
Imports Microsoft.Web.WebView2.WinForms

Partial Public Class FormChat
    Inherits System.Windows.Forms.Form

#Region "窗体光标拖动"

#End Region

    'chromium内核默认无法捕获键盘事件，只能采用键盘钩子来监控了
    'webbrowser，ie内核可以采用在webbrowser控件的onkeydown事件中模拟tab按键获取csharp的键盘事件，可惜chromium内核webview2-1.0取消了对tab键的返回
    Private Sub MyKeyBoardHook_KeyDown(sender As Object, e As KeyEventArgs) Handles MyKeyBoardHook.KeyDown
        keyDownDo(e)
    End Sub

    ''' <summary>
    ''' Runs on the keyboard hook's callback. Nothing in it is awaited, so it finishes synchronously
    ''' and e.Handled is already set when the hook handler returns. It looks the pressed key up in
    ''' the hotkey table and hands the matching quick action's script to BackWork.
    ''' </summary>
    Async Sub keyDownDo(e As KeyEventArgs)
        ' Builds the same text form that the hotkey entries are compared against, for example
        ' "Ctrl+小键盘3".
        Dim keystr = GetKeyChineseName(e.KeyData)
        '文本框/输入框/搜索框
        Dim iscurrinputobj As Boolean = False
        ' Focus inside the WebView2 page cannot be seen as a form control, so the page is asked
        ' through JH_Data.checkInputFocus whether one of its inputs holds focus.
        Dim fm As Control = Me.GetActiveControl()
        Dim ismyforminput = False
        If TypeOf fm Is WebView2 Then
            'WebView2内部框架获取不到焦点
            Dim isipu = JH_Data.checkInputFocus()
            iscurrinputobj = isipu
        End If

        ' Hotkeys are skipped while a TextBox, RichTextBox or ComboBox of this form, or an input
        ' in the page, has focus, so typing in them never fires an action. With no focused
        ' control, hotkeys stay active.
        If (fm Is Nothing OrElse (TypeOf fm IsNot TextBox AndAlso TypeOf fm IsNot RichTextBox AndAlso TypeOf fm IsNot ComboBox) AndAlso iscurrinputobj = False) Then
            Dim listkj As String = ini_r("dongwu_control_hotkey", "", 1)


            Dim gg As String() = Split(listkj, vbCrLf)
            Dim kjfile = ""
            ' Each line of dongwu_control_hotkey is an id. The first id whose stored key name
            ' equals keystr wins, and the rest are not checked.
            For Each oneline In gg
                If ini_r("dongwu_control_hotkey_temp" & oneline, "", 1) = keystr Then
                    kjfile = ini_r("dongwu_control_hotkey_do" & oneline, "", 1)
                    Exit For
                End If
            Next
            ' An empty kjfile means no hotkey matched, so the key is left to pass on unchanged.
            If kjfile <> "" Then
                e.Handled = True '有些键，会触发默认的浏览效果，可以采用这个处理，设置handle为ture来阻止其传播
                Dim kjdo = ini_r("dongwu_kjs" & kjfile, "", 1)
                BackWork(kjdo)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Modifier flags are appended in the fixed order Ctrl, Shift, Alt and then masked out, so the
    ''' Select below sees only the base key. For example, Ctrl+Shift+NumPad3 gives
    ''' "Ctrl+Shift+小键盘3".
    ''' </summary>
    Function GetKeyChineseName(ByVal key As Keys) As String
        Dim kcn_String As String
        Dim ksb As New System.Text.StringBuilder
        If (key And Keys.Control) = Keys.Control Then
            ksb.Append("Ctrl+")
            key = key And (Not Keys.Control)
        End If
        If (key And Keys.Shift) = Keys.Shift Then
            ksb.Append("Shift+")
            key = key And (Not Keys.Shift)
        End If
        If (key And Keys.Alt) = Keys.Alt Then
            ksb.Append("Alt+")
            key = key And (Not Keys.Alt)
        End If

        Select Case key
            Case Keys.Enter
                kcn_String = "回车"
            Case Keys.Back
                kcn_String = "退格"
            Case Keys.Tab
                kcn_String = "Tab"
            Case Keys.Space
                kcn_String = "空格"
            Case Keys.Escape
                kcn_String = "ESC"
            Case Keys.Left
                kcn_String = "←"
            Case Keys.Up
                kcn_String = "↑"
            Case Keys.Right
                kcn_String = "→"
            Case Keys.Down
                kcn_String = "↓"
            Case Keys.Home
                kcn_String = "Home"
            Case Keys.End
                kcn_String = "End"
            Case Keys.PageUp
                kcn_String = "PageUp"
            Case Keys.PageDown
                kcn_String = "PageDown"
            Case Keys.Delete
                kcn_String = "Delete"
            Case Keys.Insert
                kcn_String = "Insert"
            ' The digit is the offset from NumPad0, so NumPad7 gives "小键盘7".
            Case Keys.NumPad0 To Keys.NumPad9
                kcn_String = "小键盘" & (key - Keys.NumPad0).ToString
            Case Keys.F1 To Keys.F12
                kcn_String = key.ToString
            Case Else
                kcn_String = key.ToString
        End Select
        ksb.Append(kcn_String)
        Return ksb.ToString
    End Function

    ''' <summary>
    ''' Parses a "name=value; name=value" header string and adds each pair to the WebView2 cookie
    ''' store for JH_Data.host at path "/". webbe1.CoreWebView2 must already be initialised. It
    ''' undoes the format written by GetWebViewAllCookies, removing the leading CRLF that was saved
    ''' with it.
    ''' </summary>
    Sub setCookies2(cookie As String)
        Dim i As Long = 0
        cookie = Replace(Replace(cookie, "Cookie:", ""), vbCrLf, "")
        Dim cookies() As String = Split(cookie, ";")
        Dim cookieline As String = ""
        Dim cookiename As String = ""
        Dim cookievalue As String = ""
        Dim posi2 As Long = 0
        Dim j As Long = 0
        Dim cookieManager As CoreWebView2CookieManager = webbe1.CoreWebView2.CookieManager
        If UBound(cookies) >= 0 Then
            For i = 0 To UBound(cookies)
                cookieline = Trim(cookies(i))
                If cookieline <> "" Then
                    posi2 = InStr(cookieline, "=")
                    ' Pieces with no name ("=x") or no value ("b=") are skipped, and so is the
                    ' empty piece after a trailing ";".
                    If posi2 > 1 And posi2 < Len(cookieline) Then
                        ' The split is at the first "=" only, so "t=a=b" gives the name t and the
                        ' value a=b.
                        cookiename = Mid(cookieline, 1, posi2 - 1)
                        cookievalue = Mid(cookieline, posi2 + 1, Len(cookieline) - posi2)
                        Dim ck As CoreWebView2Cookie = cookieManager.CreateCookie(cookiename, cookievalue, JH_Data.host, "/")
                        cookieManager.AddOrUpdateCookie(ck)
                    End If
                End If
            Next

        End If
    End Sub

    Private Sub tool_butt_hide_Click(sender As Object, e As EventArgs) Handles tool_butt_hide.Click
        Panel5.Visible = False
        ' Puts the restore icon at the bottom edge of the browser, 310 px plus the icon's width in
        ' from its right edge.
        PictureBox1.Location = New Drawing.Point(webbe1.Width - 310 - PictureBox1.Width, webbe1.Height - PictureBox1.Height)
        PictureBox1.Visible = True
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        ' Pict_isMove is set by any drag, so releasing after a drag does not reopen the panel.
        ' Only a still click does.
        If Pict_isMove = False Then
            Panel5.Visible = True
            PictureBox1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Saves the icon's location and the screen-space mouse position as the base for the drag
    ''' arithmetic in MouseMove.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDown
        If e.Button = MouseButtons.Left Then
            Pict_isMouseDown = True
            Pict_isMove = False
            Pict_FormLocation = PictureBox1.Location
            Pict_mouseOffset = Control.MousePosition
        End If
    End Sub

    Private Sub PictureBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseMove
        Dim xOffset As Integer = 0
        Dim yOffset As Integer = 0
        If Pict_isMouseDown Then
            Try
                Dim mp = Control.MousePosition
                ' Screen coordinates are used so the result does not depend on the moving box. For
                ' example, pressing at (500,300) with the icon at (100,50) and moving to (520,290)
                ' gives offsets -20 and 10, so the icon goes to (120,40).
                xOffset = Pict_mouseOffset.X - mp.X
                yOffset = Pict_mouseOffset.Y - mp.Y
                PictureBox1.Location = New Point(Pict_FormLocation.X - xOffset, Pict_FormLocation.Y - yOffset)
                Pict_isMove = True
            Catch ex As Exception

            End Try

        End If
    End Sub

    Private Sub PictureBox1_MouseUp(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseUp
        Pict_isMouseDown = False
    End Sub

    Private Sub PictureBox1_Paint(sender As Object, e As PaintEventArgs) Handles PictureBox1.Paint
        Dim borderColor As Color = System.Drawing.Color.FromArgb(51, 142, 255)
        Dim borderWidth As Integer = 1
        Using pen As System.Drawing.Pen = New System.Drawing.Pen(borderColor, borderWidth)
            ' The rectangle is inset by the pen width, so the 1 px border's right and bottom edges
            ' are drawn inside the box.
            Dim rect As System.Drawing.Rectangle = New System.Drawing.Rectangle(borderWidth / 2, borderWidth / 2, sender.Width - borderWidth, sender.Height - borderWidth)
            e.Graphics.DrawRectangle(pen, rect)
        End Using
    End Sub

    Private Sub WebView2_FrameCreated(sender As Object, e As CoreWebView2FrameCreatedEventArgs)
        ' 检查是否有名称为 "talk" 的框架
        If e.Frame.Name = "talk" Then
            targetFrame = e.Frame
            AddHandler targetFrame.NavigationCompleted, AddressOf TargetFrame_NavigationCompleted
            ' 处理目标框架的逻辑
        End If
    End Sub

    ' 弹窗拦截器
    Private Sub WebView2_ScriptDialogOpening(sender As Object, e As CoreWebView2ScriptDialogOpeningEventArgs)
        Dim surl = e.Uri
        Dim isneedproc As Boolean = False
        ' Only dialogs from these URL paths are shown to the user. Dialogs from any other page are
        ' just logged.
        If InStr(surl, "/hcjs/myzb/") > 0 OrElse InStr(surl, "/work/") > 0 Then
            isneedproc = True
        ElseIf InStr(surl, "/twt/") > 0 Then
            isneedproc = True
        ElseIf InStr(surl, "/jhma/") > 0 Then
            isneedproc = True
        End If
        If isneedproc = True Then

            ' 获取 Deferral 对象
            Dim deferral As CoreWebView2Deferral = e.GetDeferral()
            Select Case e.Kind
                Case CoreWebView2ScriptDialogKind.Alert
                    MessageBox.Show(e.Message, "提示", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    e.Accept()
                Case CoreWebView2ScriptDialogKind.Confirm
                    Dim result As DialogResult = MessageBox.Show(e.Message, "确认", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
                    ' Leaving Accept uncalled on Cancel makes the page's confirm return false.
                    If result = DialogResult.OK Then
                        e.Accept()
                    End If
                Case CoreWebView2ScriptDialogKind.Prompt
                    Dim input As String = InputBox(e.Message, "输入", e.DefaultText)
                    If input IsNot Nothing Then
                        e.ResultText = input
                        e.Accept()
                    End If
            End Select
            deferral.Complete()
        Else
            '其他弹窗拦截，自动关闭
            addLog("【弹窗拦截】" & e.Message & "")
        End If
    End Sub

    Private Async Sub TargetFrame_NavigationCompleted(sender As Object, e As CoreWebView2NavigationCompletedEventArgs)
        ' 目标框架加载完成的逻辑

    End Sub

    ''' <summary>
    ''' Turns ExecuteScriptAsync's JSON text into a plain string. For example, "\"abc\"" gives abc,
    ''' and "null" or an empty value gives an empty string. Escape sequences inside the quotes are
    ''' left as they are.
    ''' </summary>
    Private Function ParseWebView2Result(ByVal jsonValue As String) As String
        ' 检查空值  
        If String.IsNullOrEmpty(jsonValue) Then
            Return String.Empty
        End If

        ' 移除 WebView2 附加的引号  
        If jsonValue.StartsWith("""") AndAlso jsonValue.EndsWith("""") Then
            Return jsonValue.Substring(1, jsonValue.Length - 2)
        End If

        ' 处理常见的 JavaScript 空值表示  
        If jsonValue = "null" Then
            Return String.Empty
        End If

        Return jsonValue
    End Function

    Sub execHTML_Invoke(htmlstr As String)
        ' Backslashes, single quotes and line breaks are escaped so the HTML fits inside the
        ' single-quoted write('...') literal.
        htmlstr = EscapeJsString(htmlstr)
        execJS_Invoke("parent.song.document.open();parent.song.document.write('" & htmlstr & "');parent.song.document.close();")
    End Sub

    Sub execJS_Invoke(ss As String)
        ' Marshals onto the UI thread, where WebView2 must be used. Invoke blocks only until
        ' execJS has started the script, not until the script finishes.
        Me.Invoke(New execJS_dele(AddressOf execJS), New Object() {ss})
    End Sub

    Function execJSret_Invoke(ss As String) As Object
        ' The script is started on the UI thread; this (worker) thread then waits for its result.
        Dim ret As Task(Of String) = Me.Invoke(New execJSret_dele(AddressOf execJSret), ss)
        Return ret.Result
    End Function

    Function execJSret(script As String) As Task(Of String)
        Return Me.ExecuteScriptAsync(script)
    End Function

    Async Sub execJS(script As String)
        Me.ExecuteScriptAsync(script)
    End Sub

    Private Function EscapeJsString(s As String) As String
        ' Backslashes are doubled first, so the backslashes added for quotes and line breaks are
        ' not doubled again. For example, a'b\c becomes a\'b\\c. Nothing becomes "".
        If s Is Nothing Then Return ""
        Return s.Replace("\", "\\").Replace("'", "\'").Replace(vbCr, "\r").Replace(vbLf, "\n")
    End Function


#Region "发言"
    Function sayEnable() As Boolean
        ' Milliseconds since the last message. With the last send 1200 ms ago this is 1200, so the
        ' result is False until 3000 ms have passed.
        Dim mis = ((DateDiff("s", #1/1/1970 8:00:00 AM#, Date.Now) * 1000) + Date.Now.Millisecond - sayMilsec)
        sayEnable = (mis >= 3000)
    End Function
    Sub SayASP_new(towho As String, sy As String)
        If targetFrame IsNot Nothing Then
            Dim mis As Long = ((DateDiff("s", #1/1/1970 8:00:00 AM#, Date.Now) * 1000) + Date.Now.Millisecond)
            ' A message within 3 s of the last one is refused and sayMilsec is left as it was. For
            ' example, after 1200 ms the text says to wait 1.8 seconds.
            If mis - sayMilsec < 3000 Then
                Dim Mess = "发言速度过快！请等待【" & (3000 - (mis - sayMilsec)) / 1000 & "】秒后再发言！"
                Show_Mess(Mess)
                addLog("【发言】内容[" & sy & "]失败，" & Mess & "")
                Exit Sub
            End If
            sayMilsec = mis
            ' Turning the timer off and on again restarts its countdown from this send, and the
            ' quick buttons are disabled with it.
            Timer_kjbutt.Enabled = False
            Timer_kjbutt.Enabled = True
            setKjButtsEnable(False)

            ' The text goes into both the sytemp and sy fields, and then form "af" is submitted.
            Dim script As String = "var sytmp='" & EscapeJsString(sy) & "';document.querySelector('input[name=""sytemp""]').value=sytmp;document.querySelector('input[name=""sy""]').value=sytmp;"
            ' An empty towho leaves whatever target the page's towho field already holds.
            If towho <> "" Then
                script &= "document.querySelector('input[name=""towho""]').value='" & EscapeJsString(towho) & "';"
            End If
            script &= "document.af.submit();"
            execJS_Invoke(script)
            ' This is logged once the script has been queued, not after the server has answered.
            addLog("【发言】[" & sy & "]发送完成！")
        Else
            addLog("【发言】[" & sy & "]发送失败！框架未找到或未初始化！")
        End If
    End Sub

    ''' <summary>
    ''' Calls execJS directly, without Invoke, so callers must already be on the UI thread, as the
    ''' click handlers are.
    ''' </summary>
    Sub setTowho(towho As String)
        Dim script As String = "document.querySelector('input[name=""towho""]').value='" & EscapeJsString(towho) & "';"
        execJS(script)
    End Sub

#End Region


#Region "快捷按钮和焚香"
    Private Sub Button35_Click(sender As Object, e As EventArgs) Handles Button35.Click
        ' Toggles the settings control that holds the quick-button texts and scripts.
        If DongwuControl1.Visible = False Then
            DongwuControl1.Visible = True
        Else
            DongwuControl1.Visible = False
        End If
    End Sub

    Sub updateButtName()
        DongwuControl1.updateButtName()
        Dim zbut() = ControlExtensions.Descendants(Panel5).Where(Function(c) TypeOf c Is Button AndAlso c.Name.StartsWith("Button_kj")).ToArray
        For Each cc In zbut
            If TypeOf cc Is Button Then
                Dim butt As Button = cc
                Dim idc = Replace(butt.Name, "Button_kj", "")
                ' Each Button in Panel5 is matched to its settings boxes by the number after
                ' "Button_kj". For example, Button_kj5 takes its text from TextBox17 and its
                ' script from TextBox5, while Button_kj15 uses TextBox20015 and TextBox10015.
                ' Row 1's scripts are looked up in GroupBox2: the fight tab's target box is also TextBox1.
                Dim tmpTextBox As TextBox = FindControlByName(Of TextBox)(IIf(CInt(idc) > 12, "TextBox200" & idc, "TextBox" & (12 + idc)), DongwuControl1.TabControl1)
                If tmpTextBox IsNot Nothing Then
                    butt.Text = tmpTextBox.Text
                End If
                Dim tmpTextBox2 As TextBox = FindControlByName(Of TextBox)(IIf(CInt(idc) > 12, "TextBox100" & idc, "TextBox" & idc), IIf(CInt(idc) > 12, DongwuControl1.TabControl1, DongwuControl1.GroupBox2))
                If tmpTextBox2 IsNot Nothing Then
                    butt.Tag = tmpTextBox2.Text
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Searches nested children when chd is True and returns the first match, or Nothing when there
    ''' is none.
    ''' </summary>
    Public Function FindControlByName(Of T As Control)(ByVal controlName As String, ByVal parent As Control, Optional chd As Boolean = True) As T
        Dim controls As Control() = parent.Controls.Find(controlName, chd)
        If controls.Length > 0 Then
            Return controls(0)
        End If
        Return Nothing
    End Function

    Sub updateKjmdName()
        Dim kjmd = ini_r("dongwu_lock_kjmdstr", "", False)
        ' Each line of the ini value is one target user. An empty value still gives one empty
        ' line, which shows as a single blank label.
        Dim gg As String() = Split(kjmd, vbCrLf)
        updateKJmdList(gg)
    End Sub

    ''' <summary>
    ''' Reuses the LinkLabels it created before. olLinklableList must exist before the first call.
    ''' </summary>
    Sub updateKJmdList(strlist() As String)

        For i = 0 To UBound(strlist)
            ' New labels are added only when the list grows past the labels made so far.
            If i > olLinklableList.Count - 1 Then
                Dim lb As New LinkLabel
                lb.Text = strlist(i)
                lb.Parent = Panel8
                lb.LinkColor = SystemColors.MenuHighlight
                lb.VisitedLinkColor = SystemColors.MenuHighlight
                lb.Visible = True
                lb.AutoSize = True
                ' Labels are stacked 20 px apart from y = 10, so the third one (i = 2) sits at y =
                ' 50.
                lb.Location = New Drawing.Point(5 + 0, i * 20 + 10)
                lb.LinkBehavior = LinkBehavior.NeverUnderline
                AddHandler lb.Click, AddressOf olLinklb_Click
                olLinklableList.Add(lb)
            Else
                Dim lb As LinkLabel = olLinklableList(i)
                lb.Text = strlist(i)
                lb.Visible = True
            End If
        Next
        ' Labels beyond the current list are hidden rather than removed, so a longer list later
        ' can reuse them.
        For i = UBound(strlist) + 1 To olLinklableList.Count - 1
            olLinklableList(i).Visible = False
        Next
    End Sub

    Private Sub olLinklb_Click(sender As Object, e As EventArgs)
        Dim lb As LinkLabel = sender
        setTowho(lb.Text)
    End Sub

    Private Sub LinkLabel3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        Dim lb As LinkLabel = sender
        setTowho(lb.Text)
    End Sub

    Private Sub Button_kj1_Click(sender As Object, e As EventArgs) Handles Button_kj1.Click, Button_kj2.Click, Button_kj3.Click, Button_kj4.Click, Button_kj5.Click, Button_kj6.Click, Button_kj7.Click, Button_kj8.Click, Button_kj9.Click, Button_kj10.Click, Button_kj11.Click, Button_kj12.Click, Button_kj33.Click, Button_kj34.Click, Button_kj35.Click, Button_kj36.Click, Button_kj37.Click, Button_kj38.Click, Button_kj39.Click, Button_kj40.Click, Button_kj46.Click, Button_kj96.Click, Button_kj97.Click, Button_kj98.Click, Button_kj99.Click, Button_kj100.Click, Button_kj101.Click, Button_kj102.Click, Button_kj103.Click, Button_kj104.Click, Button_kj105.Click, Button_kj106.Click, Button_kj107.Click, Button_kj109.Click, Button_kj110.Click, Button_kj111.Click
        Dim kjbutt As Button = sender
        ' A handler shared by every quick button, which takes its id from the button name.
        Dim id = Replace(kjbutt.Name, "Button_kj", "")
        addLog("【快捷按钮】[" & kjbutt.Text & "]触发！")
        ' When checkKJzidong has just switched this button's auto-repeat off, the click ends
        ' there. Otherwise the action runs once right away, including when auto-repeat was just
        ' switched on.
        If checkKJzidong(id) Then
            Return
        End If
        doKuaijie(id)
    End Sub

    Sub huifangInit()
        ' The scripts for the two room buttons are kept in their Tags and read from the user's
        ' ini.
        Button_huifang.Tag = ini_r_user("dongwu_huifang", "", False)
        Button_huanfang.Tag = ini_r_user("dongwu_huanfang", "", False)
    End Sub

    Private Sub Button_huifang_Click(sender As Object, e As EventArgs) Handles Button_huifang.Click, Button_huanfang.Click
        Dim butt As Button = sender
        ' Runs the button's own Tag script, then the optional follow-up script chosen by the
        ' button name.
        BackWork(butt.Tag)
        Dim dosk As String = ""
        If butt.Name = "Button_huifang" Then
            dosk = "dongwu_huifangdo"
        Else
            dosk = "dongwu_huanfangdo"
        End If
        Dim huifang1 As String = ini_r_user(dosk, "", False)
        If huifang1 <> "" Then
            BackWork(huifang1)
        End If
    End Sub
#End Region


#Region "进入离开"
    Sub EnterChat_Invoke(isfh As Boolean)
        Me.Invoke(New EnterChat_dele(AddressOf EnterChat), New Object() {isfh})
    End Sub
    ''' <summary>
    ''' Cookies must be in the store before Navigate, so the chat request carries the saved login.
    ''' </summary>
    Sub EnterChat(Optional isfh As Boolean = False)
        FormICO.load_configdata()
        OL.cookies = ini_r_user("cookies", "", False)
        setCookies2(OL.cookies)
        Dim ishttps As Boolean = ini_r("sjjh_ishttps", "False", False)
        webbe1.CoreWebView2.Navigate("http" & IIf(ishttps, "s", "") & "://" & JH_Data.host & GetINI("jh_loginchaturl", ""))
        ' The training command is sent right after navigation starts, without waiting for the page
        ' to load.
        If isfh AndAlso CheckBox5.Checked Then setBiguan()
    End Sub

    Async Sub saveCookies()
        ' Fire-and-forget: the cookies are written whenever the asynchronous read completes.
        Me.GetWebViewAllCookies(webbe1)
    End Sub
    Private Async Function GetWebViewAllCookies(wv As WebView2) As System.Threading.Tasks.Task(Of String)
        Dim sb As New System.Text.StringBuilder()
        For Each ck In Await wv.CoreWebView2.CookieManager.GetCookiesAsync(JH_Data.host)
            sb.Append(ck.Name & "=" & ck.Value & ";")
        Next
        ' Written as CRLF followed by "a=1;b=2;", the form that setCookies2 reads back.
        ini_w_user("cookies", vbCrLf & sb.ToString)
        OL.cookies = sb.ToString
    End Function
    Private Sub Button_jinru_Click(sender As Object, e As EventArgs) Handles Button_jinru.Click
        EnterChat()
    End Sub
    Private Sub Button_xiaotui_Click(sender As Object, e As EventArgs) Handles Button_xiaotui.Click
        ' Sends the leave command, then blanks the page so the room is no longer shown.
        BackWork("/退聊天室$")
        webbe1.CoreWebView2.Navigate("about:blank")
    End Sub

    Private Sub webbe1_NavigationCompleted(sender As Object, e As CoreWebView2NavigationCompletedEventArgs) Handles webbe1.NavigationCompleted
        Dim urlstr = webbe1.Source.ToString
        ' A landing on either error page, with auto-revive checked, sends a revive request through
        ' jhserver.
        If CheckBox4.Checked AndAlso (InStr(urlstr, "error.asp") > 0 OrElse InStr(urlstr, "chaterr.asp") > 0) Then
            '发送复活
            addLog("【自动复活】触发！")
            FormICO.jhserver.AddSend(OL.name, "fuhuo", "")
        End If
        ' Reaching the chat URL means login worked, so the current cookies are saved. If
        ' jh_loginchaturl is empty, InStr returns 1 and every navigation saves.
        If InStr(urlstr, ini_r("jh_loginchaturl", "", False)) > 0 Then
            '进入房间了
            saveCookies()
        End If
    End Sub
    Private Sub Button28_Click(sender As Object, e As EventArgs) Handles Button28.Click
        FormICO.jhserver.AddSend(OL.name, "fuhuo", "")
    End Sub

    Sub setBiguan()
        BackWork("/练功$ 出关")
    End Sub
    Private Sub Button29_Click(sender As Object, e As EventArgs) Handles Button29.Click
        setBiguan()
    End Sub
    Private Sub CheckBox4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox4.CheckedChanged
        ' The isInit guard keeps the initial loading of the checkbox from writing its value back.
        If isInit = True Then
            ini_r_w("", "fromchat_autofuhuo", "", CheckBox4.Checked, 1)
        End If
    End Sub

    Private Sub CheckBox5_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox5.CheckedChanged
        If isInit = True Then
            ini_r_w("", "fromchat_autofuhuo_chuguan", "", CheckBox5.Checked, 1)
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Toggles auto-repeat for quick button eq and runs Timer_kj for it. It returns True only when
    ''' a running auto-repeat for eq was just stopped.
    ''' </summary>
    Function checkKJzidong(eq As String) As Boolean
        checkKJzidong = False
        Dim Timer_kj_isenable = Timer_kj.Enabled
        Dim Timer_kj_lasteq As String = Timer_kj.Tag
        Dim cur As Control = Nothing
        Dim zbut() = ControlExtensions.Descendants(Panel5).Where(Function(c) TypeOf c Is Button).ToArray
        For Each cc In zbut
            If cc.Name = "Button_kj" & eq Then
                cur = cc
            End If
            ' All buttons are reset to the default colour first, so at most the newly started
            ' button shows red.
            cc.BackColor = SystemColors.Menu
        Next
        If ini_r("dongwu_control_hotkey_checkbox" & eq, "False", False) Then
            ' Clicking the button that is already repeating stops it.
            If Timer_kj.Tag = eq Then
                Timer_kj.Enabled = False
                checkKJzidong = True
                Timer_kj.Tag = ""
                If Timer_kj_isenable Then addLog("【自动快捷关闭】" & FindControlByName(Of Button)("Button_kj" & Timer_kj_lasteq, Panel5).Text)
            Else
                If cur IsNot Nothing Then
                    cur.BackColor = Color.Red
                End If
                Timer_kj.Tag = eq
                Timer_kj.Enabled = False
                ' The first tick is timed for the end of the 3 s send limit. For example, 1200 ms
                ' after a send the interval is 1800, and when the limit is already over the
                ' interval goes down to 50 ms.
                Dim sjj = 3000 - ((DateDiff("s", #1/1/1970 8:00:00 AM#, Date.Now) * 1000) + Date.Now.Millisecond - sayMilsec)
                Timer_kj.Interval = IIf(sjj <= 50, 50, sjj)
                Timer_kj.Enabled = True
                addLog("【自动快捷开启】" & FindControlByName(Of Button)("Button_kj" & eq, Panel5).Text)
            End If
        Else
            ' When the button is not set to auto-repeat, any repeat that was running stops, and it
            ' is logged under the previous button's text.
            Timer_kj.Enabled = False
            Timer_kj.Tag = ""
            If Timer_kj_isenable Then addLog("【自动快捷关闭】" & FindControlByName(Of Button)("Button_kj" & Timer_kj_lasteq, Panel5).Text)
        End If
    End Function

End Class
