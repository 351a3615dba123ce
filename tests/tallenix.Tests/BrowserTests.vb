<Collection("app")>
Public Class BrowserTests
    Private ReadOnly app As AppFixture

    Public Sub New(ByVal app As AppFixture)
        Me.app = app
    End Sub

    <Fact>
    Public Sub EnterLoadsTheConfiguredUrlWithTheSavedCookies()
        ' The saved cookie string starts with a line break. The test expects saved=1 to still be
        ' sent.
        ini_w_user("cookies", vbCrLf & "saved=1;")
        app.Enter()
        Assert.Contains("saved=1", app.LastRequest("/chat/jhchat.asp").Cookie)
        ' The source is unescaped before comparing, so a configured URL holding non-ASCII text
        ' still matches its ending.
        Assert.EndsWith(GetINI("jh_loginchaturl", ""), app.UI(Function() Uri.UnescapeDataString(app.Chat.webbe1.Source.ToString)))
        ' 进入后存下的 cookie 也用在程序自己的 http 请求上
        Assert.True(app.WaitFor(Function() ini_r_user("cookies", "", False).Contains("jhsid=")))
        ' SockExe2 is the app's own HTTP path, not the browser's. Its request must carry the jhsid
        ' cookie the browser saved to the ini.
        app.Chat.SockExe2("/chat/online.asp?1", "GET", "", "", "", 5)
        Assert.Contains("jhsid=", app.LastRequest("/chat/online.asp").Cookie)
    End Sub

    <Fact>
    Public Sub XiaotuiSendsTheLeaveCommandAndBlanksThePage()
        app.Enter()
        Dim n As Integer = app.Hits("/chat/exitlt.asp")
        app.UI(Sub() app.Chat.Button_xiaotui.PerformClick())
        Assert.True(app.WaitFor(Function() app.Hits("/chat/exitlt.asp") > n))
        Assert.True(app.WaitFor(Function() app.UI(Function() app.Chat.webbe1.Source.ToString) = "about:blank"))
    End Sub

    <Fact>
    Public Sub TrainingButtonsHandTheTalkFrameTheFormScript()
        app.Enter()
        Dim n As Integer = app.Scripts().Length
        app.UI(Sub() app.Chat.Button36.PerformClick())
        ' The script is HTML-decoded before matching 拼命, since the button value may arrive as
        ' character entities.
        Assert.True(app.WaitFor(Function() app.Scripts().Skip(n).Any(Function(s) s.Contains("action=""lg.asp""") AndAlso Net.WebUtility.HtmlDecode(s).Contains("value=""拼命""") AndAlso s.Contains("parent.song.document.form.submit()"))))
        app.UI(Sub() app.Chat.Button12.PerformClick())
        Assert.True(app.WaitFor(Function() app.Scripts().Skip(n).Any(Function(s) Net.WebUtility.HtmlDecode(s).Contains("value=""出关"""))))
        ' 脚本的结果交回给调用的线程
        Assert.Equal("null", app.Chat.execJSret_Invoke("document.title"))
    End Sub

    <Fact>
    Public Sub DialogOfAnotherPageIsLoggedNotShown()
        ' Navigating straight to the error page, whose text contains an alert, must only log the
        ' dialog.
        app.UI(Sub() app.Chat.webbe1.CoreWebView2.Navigate("http://" & JH_Data.host & "/chat/chaterr.asp?id=001"))
        Assert.True(app.WaitFor(Function() app.LogText().Contains("【弹窗拦截】")))
        ' FormIco is the only form besides the chat windows, so a difference of 1 means no dialog
        ' was opened.
        Assert.Equal(1, app.UI(Function() Application.OpenForms.Count - windowlist.Count))
    End Sub

    <Fact>
    Public Sub ClearingTheCacheEmptiesTheBrowserCookies()
        app.Enter()
        ' GetCookiesAsync is started on the UI thread, and its Result is awaited on the test
        ' thread so the UI thread is not blocked.
        Dim cookies = Function() app.UI(Function() app.Chat.webbe1.CoreWebView2.CookieManager.GetCookiesAsync(JH_Data.host)).Result.Count
        Assert.True(cookies() > 0)
        app.OnSettings(1, Sub() app.Chat.DongwuControl1.Button_clearWeb.PerformClick())
        Assert.True(app.WaitFor(Function() cookies() = 0))
        Assert.Contains("【浏览器】缓存已清理", app.LogText())
    End Sub
End Class
