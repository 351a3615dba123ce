''' <summary>
''' Checks the quick buttons, hotkeys, the return and change room buttons, and the script commands
''' that BrakWorkClass and Case_todo carry out. Each test sets ini keys and reads the outcome from
''' the site's request log, the browser script log or the log box. Many tests put their keys back at
''' the end, because the app and the site are shared by every test. Said counts say.asp posts whose
''' body holds a given text.
''' </summary>
<Collection("app")>
Public Class QuickTests
    Private ReadOnly app As AppFixture

    Public Sub New(ByVal app As AppFixture)
        Me.app = app
    End Sub

    Private Function Said(ByVal text As String) As Integer
        SyncLock app.Site.Requests
            ' The path must match exactly, and the text is URL-encoded, so it must be encoded the
            ' same way the app posts it.
            Return app.Site.Requests.Where(Function(r) r.Path = "/chat/say.asp" AndAlso r.Body.Contains("sy=" & URLEncode(text))).Count()
        End SyncLock
    End Function

    <Fact>
    Public Sub QuickButtonRunsItsActionAndScript()
        app.Enter()
        ' Setting combobox2 to 闭关 makes Button_kj2 also hand the talk frame a form with that
        ' value. The key is set back to 无 at the end.
        ini_r_w("", "dongwu_control_hotkey_combobox2", "", "闭关", 1)
        Dim n As Integer = app.Hits("/chat/save.asp")
        Dim s As Integer = app.Scripts().Length
        app.UI(Sub() app.Chat.Button_kj2.PerformClick())
        Assert.True(app.WaitFor(Function() app.Hits("/chat/save.asp") > n))
        Assert.True(app.WaitFor(Function() app.Scripts().Skip(s).Any(Function(x) Net.WebUtility.HtmlDecode(x).Contains("value=""闭关"""))))
        Assert.Contains("【快捷按钮】[存点]触发！", app.LogText())
        ini_r_w("", "dongwu_control_hotkey_combobox2", "", "无", 1)
    End Sub

    <Fact>
    Public Sub AutoQuickButtonRepeatsUntilClickedAgain()
        ' With checkbox2 on, the click starts Timer_kj and turns the button red. At least 3 save
        ' requests must come within 20 s, and a second click must stop the timer and log that auto
        ' mode is off.
        ini_r_w("", "dongwu_control_hotkey_checkbox2", "", "True", 1)
        Dim n As Integer = app.Hits("/chat/save.asp")
        app.UI(Sub() app.Chat.Button_kj2.PerformClick())
        Assert.True(app.UI(Function() app.Chat.Timer_kj.Enabled AndAlso app.Chat.Button_kj2.BackColor = Drawing.Color.Red))
        Assert.True(app.WaitFor(Function() app.Hits("/chat/save.asp") >= n + 3, 20))
        app.UI(Sub() app.Chat.Button_kj2.PerformClick())
        Assert.False(app.UI(Function() app.Chat.Timer_kj.Enabled))
        Assert.Contains("【自动快捷关闭】存点", app.LogText())
        ini_r_w("", "dongwu_control_hotkey_checkbox2", "", "False", 1)
    End Sub

    <Fact>
    Public Sub HotkeyFromTheSettingsRunsItsScript()
        ' Hotkey slot 2 is bound to F9 and runs 寻宝, whose script /寻宝$ must reach /work/adv/mjh.asp
        ' exactly once.
        ini_r_w("", "dongwu_control_hotkey", "", "1" & vbCrLf & "2", 1)
        ini_r_w("", "dongwu_control_hotkey_temp2", "", "F9", 1)
        ini_r_w("", "dongwu_control_hotkey_do2", "", "寻宝", 1)
        ini_r_w("", "dongwu_kjs寻宝", "", "/寻宝$", 1)
        Dim n As Integer = app.Hits("/work/adv/mjh.asp")
        ' The key press is a WM_KEYDOWN (&H100) for F9, handed straight to the hook's
        ' PreFilterMessage on the UI thread.
        Dim press = Sub() app.UI(Sub() app.Chat.MyKeyBoardHook.PreFilterMessage(Message.Create(app.Chat.Handle, &H100, New IntPtr(Keys.F9), IntPtr.Zero)))
        app.UI(Sub() app.Chat.Button_jinru.Focus())
        press()
        Assert.True(app.WaitFor(Function() app.Hits("/work/adv/mjh.asp") = n + 1))
        ' 焦点在本窗口的文本框里时热键不起作用
        app.UI(Sub()
                   ' Panel9 is shown so the log box can take focus. With focus in that text box
                   ' the second press must add no request, which the 1 s sleep gives time to show.
                   app.Chat.Panel9.Visible = True
                   app.Chat.TextBox_logbox.Focus()
               End Sub)
        press()
        Thread.Sleep(1000)
        Assert.Equal(n + 1, app.Hits("/work/adv/mjh.asp"))
        app.UI(Sub() app.Chat.Panel9.Visible = False)
        ini_r_w("", "dongwu_control_hotkey", "", "1", 1)
    End Sub

    <Fact>
    Public Sub HuifangAndHuanfangRunTheScriptsSetInTheDialog()
        app.Enter()
        Dim dlg As FormHuifangSet = app.OpenDialog(Of FormHuifangSet)(app.Chat.DongwuControl1.Button17)
        app.UI(Sub()
                   dlg.TextBox1.Text = "/说话$ 大家&huifang-test"
                   dlg.TextBox2.Text = "/说话$ 大家&huanfang-test"
                   dlg.TextBox3.Text = "/寻宝$"
                   dlg.TextBox4.Text = "/存点$"
                   dlg.Button1.PerformClick()
               End Sub)
        ' The Tag of Button_huanfang becoming the second script shows the dialog's save has
        ' reached the chat window.
        Assert.True(app.WaitFor(Function() app.UI(Function() CStr(app.Chat.Button_huanfang.Tag)) = "/说话$ 大家&huanfang-test"))
        Dim hunt As Integer = app.Hits("/work/adv/mjh.asp")
        Dim save As Integer = app.Hits("/chat/save.asp")
        app.UI(Sub() app.Chat.Button_huifang.PerformClick())
        app.UI(Sub() app.Chat.Button_huanfang.PerformClick())
        ' Each button must post its own say text and also send the requests of the /寻宝$ and /存点$
        ' lines.
        Assert.True(app.WaitFor(Function() Said("huifang-test") > 0 AndAlso Said("huanfang-test") > 0, 20))
        Assert.True(app.WaitFor(Function() app.Hits("/work/adv/mjh.asp") > hunt AndAlso app.Hits("/chat/save.asp") > save))
    End Sub

    <Fact>
    Public Sub ScriptCommandsReachTheSite()
        app.Enter()
        ' The 门派 command takes its URL, method and data from these keys. The expected path shows
        ' %name% filled in and both values percent-encoded.
        ini_r_w("", "jh_门派Url", "", "/jhmp/mp1.asp", 1)
        ini_r_w("", "jh_门派Methon", "", "GET", 1)
        ini_r_w("", "jh_门派Data", "", "my=%name%&id=少林", 1)
        Dim before As Integer = app.Site.Requests.Count
        ' One script line per command, joined with CRLF, is run by BrakWorkClass in the background
        ' until finished is set.
        Dim script As String = Join({"/说话$ 大家&cmd-test", "/存点$", "/寻宝$", "/基金$", "/门派$", "/退聊天室$", "/下线$", "/掉线$"}, vbCrLf)
        Dim bg As New BrakWorkClass
        bg.winchat = app.Chat
        bg.BackWork(script)
        Assert.True(app.WaitFor(Function() bg.finished, 40))
        Dim paths As String()
        SyncLock app.Site.Requests
            paths = app.Site.Requests.Skip(before).Select(Function(r) r.Path).ToArray()
        End SyncLock
        Assert.Equal(1, Said("cmd-test"))
        For Each p As String In {"/chat/save.asp", "/work/adv/mjh.asp", "/chat/zt.asp", "/jhmp/mympjj.asp", "/jhmp/mp1.asp?my=%cd%e6%bc%d2%bc%d7&id=%c9%d9%c1%d6", "/chat/exitlt.asp", "/exit.asp"}
            Assert.Contains(p, paths)
        Next
        ' The jhchat.asp request may come after finished is set, so it gets its own wait.
        Assert.True(app.WaitFor(Function() app.Site.Requests.Skip(before).Any(Function(r) r.Path.StartsWith("/chat/jhchat.asp"))))
    End Sub

    <Fact>
    Public Sub RestWaitsAndScriptEndStopsTheRest()
        Dim n As Integer = app.Hits("/work/adv/mjh.asp")
        Dim start As Date = Now
        Dim bg As New BrakWorkClass
        bg.winchat = app.Chat
        ' /休息$ 2 must pause at least 2 s, and /脚本结束$ must stop the script, so only the first /寻宝$
        ' reaches the site: n+1 hits.
        bg.BackWork("/休息$ 2" & vbCrLf & "/寻宝$" & vbCrLf & "/脚本结束$" & vbCrLf & "/寻宝$")
        Assert.True(app.WaitFor(Function() bg.finished, 20))
        Assert.True((Now - start).TotalSeconds >= 2)
        Assert.Equal(n + 1, app.Hits("/work/adv/mjh.asp"))
    End Sub

    <Fact>
    Public Sub IfSaysOnlyWhenTheStatusMeetsTheCondition()
        app.Enter()
        app.Chat.Get_zt()
        ' Get_zt must read the site's status, where stamina is 1000.
        Assert.Equal(1000, app.Chat.JHZT.Tl)
        ' A new Zt_Type holds only silver 800, so 体力>1 is false here. 力气 is not a field the
        ' conditions know.
        Dim zt As New Zt_Type
        zt.yl = 800
        app.Chat.JHZT = zt
        app.Chat.Case_todo("(银两>500){if-yes}")
        app.Chat.Case_todo("(银两<500){if-no}")
        app.Chat.Case_todo("(体力>1){if-zero}")
        app.Chat.Case_todo("(力气>1){if-unknown}")
        ' Each of the last three lines is malformed, with no parentheses, no braces or reversed
        ' braces, and must say nothing. Only if-yes is posted, once.
        app.Chat.Case_todo("银两>1{if-noparen}")
        app.Chat.Case_todo("(银两>500)if-nobrace")
        app.Chat.Case_todo("(银两>500)}if-reversed{")
        Assert.Equal(1, Said("if-yes"))
        Assert.Equal(0, Said("if-no") + Said("if-zero") + Said("if-unknown") + Said("if-noparen") + Said("if-nobrace") + Said("if-reversed"))
    End Sub

    <Fact>
    Public Sub CommandNameIsBetweenSlashAndDollar()
        ' The command is the text between the first '/' and the next '$'. So "a/b$c" gives "b",
        ' and an empty name, a missing slash or a missing dollar each give "".
        Assert.Equal("存点", app.Chat.Getcmdforstr("/存点$"))
        Assert.Equal("say", app.Chat.Getcmdforstr("/say$bob&hi"))
        Assert.Equal("b", app.Chat.Getcmdforstr("a/b$c"))
        Assert.Equal("", app.Chat.Getcmdforstr("/$x"))
        Assert.Equal("", app.Chat.Getcmdforstr("存点"))
        Assert.Equal("", app.Chat.Getcmdforstr("/存点"))
    End Sub
End Class
