Imports mshtml
Imports System.Data.OleDb
Imports System.Threading
Partial Public Class FormChat
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Adds url to the address list once, comparing trimmed lowercase text so "A.asp " and "a.asp"
    ''' count as the same. Nothing happens while the address bar is hidden. The selection always
    ''' moves to the last item, even when url matched an earlier entry, and any error is swallowed.
    ''' </summary>
    Public Sub AddmyurlOK(url As String)
        Try

            If Panel2.Visible = False Then
                Exit Sub
            End If
            url = Trim(LCase(url))
            Dim i As Long
            If ComboBoxAddr.Items.Count <= 0 Then
                ComboBoxAddr.Items.Add(url)
            Else
                Dim be As Boolean = False
                For i = 0 To ComboBoxAddr.Items.Count - 1
                    If LCase(Trim(ComboBoxAddr.Items.Item(i))) = url Then
                        be = True
                        Exit For
                    End If
                Next

                If be = False Then
                    ComboBoxAddr.Items.Add(url)
                End If
            End If
            ComboBoxAddr.SelectedIndex = ComboBoxAddr.Items.Count - 1
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' An empty message returns before any thread switch; otherwise the two arguments are packed in
    ''' order and run on the UI thread through Invoke, which blocks the caller until SayASP_new
    ''' returns.
    ''' </summary>
    Public Sub SayASPdo(towho As String, sy As String)

        If sy = "" Then
            Exit Sub
        End If
        Dim myary() As Object = New Object() {towho, sy}
        Me.Invoke(New SayAspDel(AddressOf SayASP_new), myary)
    End Sub

    Public Sub SayASP(towho As String, sy As String)
        Exit Sub

        Try
            Dim KK As String
            Dim doc As IHTMLDocument2 = webbe.Document
            Dim frames As FramesCollection = doc.frames
            Dim myobjs As Object = frames.Document.frames
            If myobjs.length > 5 Then
                If frameIndex = 0 Then
                    frameIndex = findframe()
                End If
                Dim kdoc As IHTMLDocument2 = myobjs(frameIndex).Document
                Dim objs As IHTMLInputElement
                Dim myoo As IHTMLInputElement
                Dim names As String

                ' Each known input gets its value by name: an empty recipient becomes "大家", and
                ' "大家" itself is never written into the towho field.
                For Each objs In kdoc.all.tags("INPUT")
                    names = Trim(LCase(objs.name))
                    Select Case names
                        Case "towho"
                            If towho = "" Then
                                towho = "大家"
                            End If
                            If towho <> "大家" Then
                                objs.value = towho
                            End If
                        Case "sy"
                            objs.value = sy
                        Case "sytemp"
                            objs.value = sy
                            myoo = objs

                        Case "subsay"
                        Case "clock"
                            objs.value = "2000"
                        Case "oldsays"
                            objs.value = "  "
                    End Select
                Next
                If sy = "" Then
                    Exit Sub
                End If
                Dim zz As String = "subsay"
                If KK = "天地江湖" Then
                    zz = "subhowsay"
                End If
                ' Clicks every input whose name matches the chosen submit button, not only the
                ' first.
                For Each subobj As IHTMLInputElement In kdoc.all.tags("INPUT")
                    If Trim(LCase(subobj.name)) = zz Then
                        subobj.click()
                    End If
                Next
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Scans the frames in order and returns the index of the first one whose document has an input
    ''' named "sytemp". When none has it the result is 0, which cannot be told apart from a match in
    ''' frame 0.
    ''' </summary>
    Private Function findframe() As Integer
        Dim k As Integer = 0
        Dim doc As IHTMLDocument2 = webbe.Document
        Dim frames As FramesCollection = doc.frames
        Dim myobjs As Object = frames.Document.frames
        Dim temp1 As Integer
        For temp1 = 0 To myobjs.length - 1
            Dim kdoc As IHTMLDocument2 = myobjs(temp1).Document
            For Each objs As IHTMLInputElement In kdoc.all.tags("INPUT")
                Dim inputname As String = Trim(LCase(objs.name))
                If inputname = "sytemp" Then
                    k = temp1
                    Return k
                End If
            Next
        Next
        Return k
    End Function

    ''' <summary>
    ''' Pulls a name out of a link's script text. Example: "javascript:parent.sw('[abc]')" finds the
    ''' marker at 1, adds its length 23 to get 24, finds "]'" at 27 and returns Mid(text, 24, 3) =
    ''' "abc". If that pattern fails, the text between "javascript:parent.mdshow('" and the next "|"
    ''' is tried. Matching ignores case, and the result is "" when neither pattern matches.
    ''' </summary>
    Public Function Get_SW_Name(text As String) As String
        Get_SW_Name = ""
        Try
            Dim n1 As Long = 0
            Dim n2 As Long = 0
            Dim ny As Long = Len("javascript:parent.sw('[")
            n1 = InStr(text, "javascript:parent.sw('[", vbTextCompare)
            If n1 > 0 Then
                n1 = n1 + ny

                n2 = InStr(CInt(n1), text, "]'", vbTextCompare)
                If n2 > n1 Then
                    Dim swname As String = Mid(text, CInt(n1), CInt(n2 - n1))

                    Return swname
                End If
            End If

            n1 = InStr(text, "javascript:parent.mdshow('", vbTextCompare)
            ny = Len("javascript:parent.mdshow('")

            If n1 > 0 Then
                n1 = n1 + ny

                n2 = InStr(CInt(n1), text, "|", vbTextCompare)
                If n2 > n1 Then
                    Dim swname As String = Mid(text, CInt(n1), CInt(n2 - n1))

                    Return swname
                End If
            End If
        Catch ex As Exception

        End Try
    End Function

    Public Sub GetCookies()

    End Sub

    Public Function ADD_html() As Boolean
        Dim yn As Boolean = False

        Return yn
    End Function


    ''' <summary>
    ''' Order matters: the page scripts are rewritten, and polling is possibly started, before the
    ''' periodic NoSay thread begins.
    ''' </summary>
    Public Sub ChatWinSet()

        NogetTTnew()
        Dim nosayThread As New Thread(New ThreadStart(AddressOf NoSay))
        nosayThread.IsBackground = True
        nosayThread.Start()


        '-------显示或隐藏话题窗口.
        If ini_r_w("", OL.name & "_zt_window_show", "", "", 0) = "1" Then
            ' The topic panel is shown only when the per-user setting named OL.name &
            ' "_zt_window_show" is exactly "1".
            MyZTControl1.Visible = True
        Else
            MyZTControl1.Visible = False
        End If

    End Sub


    ''' <summary>
    ''' Loop on its own thread: after 501 one-second sleeps (gg must exceed 500) it resets
    ''' the counter and marshals FnosayOK onto the UI thread, so the call repeats about every 501
    ''' seconds, until the window is closed.
    ''' </summary>
    Public Sub NoSay()
        Dim gg As Long = 0
        Do While True
            Thread.Sleep(1000)
            gg = gg + 1
            If gg > 500 Then
                gg = 0
                Try
                    Me.Invoke(New Fnosay(AddressOf FnosayOK))
                Catch ex As InvalidOperationException
                    Exit Do ''窗口已关闭（ObjectDisposedException 也在这里）
                End Try
            End If
        Loop
    End Sub

    Public Sub FnosayOK()
        SayASP("", "")
    End Sub


    ''' <summary>
    ''' Endless polling loop: the shared counter OL.ttnewtimeout rises once per second, and on
    ''' reaching 3 it is reset and TTnew_func runs on this same worker thread, so one fetch happens
    ''' roughly every three seconds plus the time the fetch takes.
    ''' </summary>
    Public Sub GetTTnew()
        OL.ttnewtimeout = 0
        Dim gg As Long = 0
        Do While True
            Thread.Sleep(1000)
            OL.ttnewtimeout = OL.ttnewtimeout + 1
            If OL.ttnewtimeout >= 3 Then
                OL.ttnewtimeout = 0
                TTnew_func()
            End If

        Loop

    End Sub

    ''' <summary>
    ''' Fetches new messages with a five-argument-plus-timeout request and rewrites each tagged
    ''' record into a script call before handing it to TTnew_Pro. Example:
    ''' "&lt;JH&gt;&lt;A&gt;a&lt;/A&gt;&lt;B&gt;b&lt;/B&gt;…&lt;G&gt;g&lt;/G&gt;&lt;H&gt;h&lt;/H&gt;&lt;/JH&gt;"
    ''' becomes parent.sh("a","b",…,"g",h);&lt;/script&gt;, with the last field left unquoted.
    ''' </summary>
    Public Sub TTnew_func()
        Dim st As String = ""

        st = SockExe2("/chat/xajhttnew.asp", "GET", "", "Referer: http://%host%/chat/jhchat.asp", "", 5)
        If OL.system_debug = True Then
            Dim st1 As New WriteLogCls
            st1.WriteDebugInfo(st)
        End If
        If InStr(st, "top.location.href='chaterr.asp?id=003';alert('提示:Session变量超时退出,请你", vbTextCompare) > 0 Or InStr(st, "error.asp?id=") > 0 Then
        End If
        If OL.system_debug = True Then
            Dim st2 As New WriteLogCls
            st2.WriteDebugInfo(st & vbNewLine)
        End If
        st = Replace(st, "<JH><A>", "parent.sh(""", , , vbTextCompare)
        st = Replace(st, "</H></JH>", ");</script>", , , vbTextCompare)
        st = Replace(st, "</A><B>", """,""", , , vbTextCompare)
        st = Replace(st, "</B><C>", """,""", , , vbTextCompare)
        st = Replace(st, "</C><D>", """,""", , , vbTextCompare)
        st = Replace(st, "</D><E>", """,""", , , vbTextCompare)
        st = Replace(st, "</E><F>", """,""", , , vbTextCompare)
        st = Replace(st, "</F><G>", """,""", , , vbTextCompare)
        st = Replace(st, "</G><H>", """,", , , vbTextCompare)
        st = Replace(st, "≤", "<", , , vbTextCompare)
        st = Replace(st, "≥", ">", , , vbTextCompare)
        st = Replace(st, "∮", "&", , , vbTextCompare)
        TTnew_Pro(st)
    End Sub

    Public Sub login_5ajh()

    End Sub
    ''' <summary>
    ''' Writes 1800 into the frame field named "clock".
    ''' </summary>
    Public Sub NosayTimeOut()
        SetFrameFSValue("clock", "1800")

    End Sub

    ''' <summary>
    ''' Rewrites the text of every script in the top document. When sjjh_nogetttnew is "true",
    ''' references to xajhttnew.asp and xajhtt.asp are pointed at about:blank and GetTTnew is
    ''' started on its own thread to fetch new messages in their place.
    ''' </summary>
    Public Sub NogetTTnew()
        Dim doc As IHTMLDocument2 = webbe.Document
        Dim scripts As IHTMLElementCollection = doc.all.tags("SCRIPT")
        Dim frames As FramesCollection = doc.frames
        Dim obj As Object = frames.Document.frames
        Dim sjjh_nogetttnew As String
        Dim nogettttitle As String
        Dim nogetttinnertext As String
        sjjh_nogetttnew = Trim(LCase(ini_r_w("", "sjjh_nogetttnew", "", "", 0)))
        nogetttinnertext = "this.ttshow.location.href=""about:blank"";"
        nogettttitle = "this.msg1.document.writeln(""</style></head>"");"
        Dim m As Long = 0
        Dim n As Long = 0

        Dim firsttime As Boolean = False
        Dim netstring As String
        Dim cookieform As String
        Dim nofirsttime As Boolean = False
        For Each script As IHTMLScriptElement In scripts
            netstring = script.text
            If sjjh_nogetttnew = "true" Then
                netstring = Replace(netstring, "xajhttnew.asp", "about:blank", , , vbTextCompare)
                netstring = Replace(netstring, "xajhtt.asp", "about:blank", , , vbTextCompare)

            End If

            If firsttime = False Then
                firsttime = True
                cookieform = "<form   method=GET  name=cookiesfrm><textarea name=cookie  style=\'display:none\' ></textarea></form>"
            End If
            ' Changes one display condition so that it depends on the jhxx checkbox in the talk
            ' frame's af form.
            netstring = Replace(netstring, "if (s3!=myn && s5!=myn && s7 ==1 && slbox==0)", "if (s3!=myn && s5!=myn && this.talk.document.af.jhxx.checked == true)", , , vbTextCompare)
            script.text = netstring
        Next
        If sjjh_nogetttnew = "true" Then
            TTnewThread = New Thread(New ThreadStart(AddressOf GetTTnew))
            TTnewThread.IsBackground = True
            TTnewThread.Start()
        End If
        clear_jhchat0 = 15
        Timer3.Enabled = True

    End Sub

    ''' <summary>
    ''' Lays out all panels from the current form size. A minimized window is only hidden, and only
    ''' when OL.hide_windows is set. Any error during layout is swallowed, so a failed pass leaves
    ''' the earlier layout in place.
    ''' </summary>
    Private Sub FormChat_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        If Me.WindowState = FormWindowState.Minimized Then

            If OL.hide_windows = True Then
                Me.Visible = False

            End If

            Exit Sub '取消处理窗体为最小化模式.
        End If

        OldWinState = WindowState
        If Me.CheckBox_Htm_Auto.Checked = False Then
            ' With automatic layout unchecked the address bar is forced to 29 pixels, and the
            ' height below is computed from that value.
            Panel2.Height = 29
        End If
        Panel4.Location = New Point(0, 0)
        Panel4.Width = ClientSize.Width
        Panel4.Height = ClientSize.Height

        Try
            Dim obj As Short = 0
            If ShowMenuTool = True Then

                Panel2.Visible = True
                Panel2.Width = Me.Width
                Panel1.Location = New Point(0, 27)
                ' Example: form height 600 with the bar shown gives 600 − 29 − 29 = 542 for
                ' Panel1. obj is a Short, so a value beyond its range throws and ends the whole
                ' pass in the Catch.
                obj = Me.Height - Panel2.Height - 29

            Else
                Panel2.Visible = False
                Panel1.Location = New Point(0, 0)
                obj = Me.Height - 29
            End If
            Panel1.Width = Me.Width - 5
            Dim y As Integer = obj
            Panel1.Height = obj


            Dim x1 As Long = 0
            Dim y1 As Long = 0
            Dim w As Long = Panel1.Width

            If WindowName = "chat" Then
                Dim leftw As Long = 0
                Dim topy As Long = 0
                ' VB "/" divides as floating point, and the result is rounded when stored in the
                ' Long. Negative offsets are clamped to 0 so the control stays on screen when it
                ' is larger than the form.
                leftw = Me.Width / 2 - NpCcontrol1.Width / 2
                topy = Me.Height / 2 - NpCcontrol1.Height / 2
                If topy < 0 Then
                    topy = 0
                End If
                If leftw < 0 Then
                    leftw = 0
                End If
                NpCcontrol1.Location = New Point(leftw, topy)
                DongwuControl1.Location = New Point(leftw, topy - 100)
            End If

            If IsNothing(pkcontrol) = False Then
                ' Space is reserved for Panel3 plus a 10-pixel gap. Example: obj 542 and Panel3 30
                ' pixels high give y = 502; the top layout then moves the web area down by 38
                ' pixels and shrinks it to 464.
                y = y - Panel3.Height - 10

                If pkcontrol.Visible = True Then
                    Select Case pkcontrol.WindowStutse
                        Case "顶部"
                            pkcontrol.Location = New Point(0, 0)
                            pkcontrol.Width = w
                            pkcontrol.Height = 38
                            Panel3.Location = New Point(0, y)
                            Panel3.Width = w
                            y = y - pkcontrol.Height
                            y1 = y1 + pkcontrol.Height
                        Case "左边"
                            pkcontrol.Location = New Point(0, 0)
                            pkcontrol.Width = 50
                            pkcontrol.Height = y
                            Panel3.Location = New Point(0, y)
                            ' This width is overwritten below, because Panel3.Width is set to w
                            ' again after the Select.
                            Panel3.Width = Panel1.Width + 50
                            x1 = x1 + 50
                            w = w - 50
                        Case "右边"
                            pkcontrol.Location = New Point(w - 50, 0)
                            pkcontrol.Width = 50
                            pkcontrol.Height = y
                            Panel3.Location = New Point(0, y)
                            Panel3.Width = Panel1.Width + 50
                            w = w - 50
                        Case Else
                            pkcontrol.Height = 38
                            ' The bottom layout recomputes y from obj, so pkcontrol sits just
                            ' above Panel3 and the web area ends above both.
                            y = obj - pkcontrol.Height - Panel3.Height - 10
                            pkcontrol.Location = New Point(0, y)
                            Panel3.Location = New Point(0, y + pkcontrol.Height)
                            pkcontrol.Width = w
                            Panel3.Width = w
                    End Select
                    Try
                        LabelMsg.Width = Me.Width - LabelMsg.Left - 20
                    Catch ex As Exception
                        LabelMsg.Width = 200
                    End Try
                Else
                    Panel3.Location = New Point(0, y)
                    Panel3.Width = w
                End If
                Panel3.Width = w
            End If
            PanelWeb.Location = New Point(x1, y1)
            ' A 10-pixel margin is kept on the right only when more than 20 pixels are available,
            ' so the width never goes negative from the margin.
            If w > 20 Then
                w = w - 10
            End If
            PanelWeb.Width = w
            PanelWeb.Height = y
            webbe.Location = New Point(0, 0)
            webbe.Width = PanelWeb.Width
            webbe.Height = PanelWeb.Height

        Catch ex As Exception

        End Try
    End Sub

    Public Sub Add_MSGOK2(msg As String)
        LabelMsg.Text = msg
    End Sub


    ''' <summary>
    ''' Runs the label update on the UI thread with Invoke, so worker threads such as the
    ''' Do_backWork callers can report progress; the caller waits until the text is set.
    ''' </summary>
    Public Sub addmsg(ss As String)
        Me.Invoke(New Add_MsgOK(AddressOf Add_MSGOK2), ss)

    End Sub


    ''' <summary>
    ''' Opens a second chat window with the address bar shown and a blank page, and registers it in
    ''' windowlist.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs)
        Dim a As New FormChat

        a.ShowMenuTool = True
        a.webbe.Navigate("about:blank")
        windowlist.Add(a)
        a.Show()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        webbe.GoForward()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        webbe.GoBack()
    End Sub


    Private Sub ButtonGo_Click(sender As Object, e As EventArgs) Handles ButtonGo.Click
        ShowAddrToIE()
    End Sub

    ''' <summary>
    ''' Unlike AddmyurlOK, this duplicate check compares the exact trimmed text and keeps its case,
    ''' so entries differing only in case are added separately. The browser navigates even when the
    ''' text was already listed.
    ''' </summary>
    Public Sub ShowAddrToIE()
        Dim nn As String = Trim(ComboBoxAddr.Text)
        If ComboBoxAddr.Items.Count > 0 Then
            Dim yne As Boolean = False
            For i As Short = 0 To ComboBoxAddr.Items.Count - 1
                If ComboBoxAddr.Items(i) = nn Then
                    yne = True
                    Exit For
                End If
            Next
            If yne = False Then
                ComboBoxAddr.Items.Add(nn)
            End If
        Else
            ComboBoxAddr.Items.Add(nn)
        End If

        webbe.Navigate(nn)
    End Sub

    Private Sub ComboBoxAddr_KeyDown(sender As Object, e As KeyEventArgs) Handles ComboBoxAddr.KeyDown

        If e.KeyCode = Keys.Enter Then
            ShowAddrToIE()

        End If
    End Sub

    Public Sub PKform_MouseDown()

    End Sub

    Public Sub PKform_Mouseup()

    End Sub

    Public Sub PKform_Mousemove(x As Short, y As Short)

        Dim t1 As Long = Me.Location.X
        Dim t2 As Long = Me.Location.Y
        Dim t3 As Long = 0
        Dim t4 As Long = 0
        Try
            t3 = t2 + Me.Height / 2
            t4 = t1 + Me.Width / 2
        Catch ex As Exception
        End Try


        If t3 > 300 And t4 > 400 Then

        End If
    End Sub

    ''' <summary>
    ''' Calls OnResize, which raises Resize and so runs FormChat_Resize with the stored event
    ''' arguments.
    ''' </summary>
    Public Sub Form_Resize()
        OnResize(Form_System_EventArgs)
    End Sub

    ''' <summary>
    ''' Hands the command text to a new BrakWorkClass object that gets a reference to this window.
    ''' </summary>
    Public Sub BackWork(work As String)
        Dim bak As New BrakWorkClass
        bak.winchat = Me
        bak.BackWork(work)

    End Sub

    ''' <summary>
    ''' A command containing "/休息$" is a pause: the marker is removed and the remaining text is read
    ''' as a number, so "5/休息$" gives backdelay(5). Text that is not a number becomes −1, and any
    ''' value of zero or less skips the pause. Any other command is shown in LabelMsg and then
    ''' passed to CmdDo.
    ''' </summary>
    Public Sub Do_backWork(work As String)

        If InStr(work, "/休息$") > 0 Then
            work = Trim(Replace(work, "/休息$", ""))
            Dim delaytime As Long = 0
            Try
                delaytime = CLng(work)
            Catch ex As Exception
                delaytime = -1
            End Try
            If delaytime > 0 Then
                backdelay(delaytime)

            End If

        Else
            addmsg(work)
            CmdDo(work)

        End If


    End Sub

    ''' <summary>
    ''' Waits tt seconds; values of zero or below are raised to 1.
    ''' </summary>
    Public Sub backdelay(tt As Long)
        If tt <= 0 Then
            tt = 1
        End If
        Thread.Sleep(tt * 1000)

    End Sub


End Class
