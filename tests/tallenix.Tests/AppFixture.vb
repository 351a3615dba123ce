Imports tallenix.Site
Imports Microsoft.Web.WebView2.Core

''' <summary>
''' 所有测试共用一个程序：用发布的设置文件，开游戏网站替身（含复活中继），在自己的界面线程上像程序一样启动 FormIco。
''' </summary>
Public Class AppFixture
    Implements IDisposable

    Public Site As GameSite
    Public Ico As FormIco
    Public Chat As FormChat

    Public Sub New()
        IO.File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "config.shipped.ini"), IniPath, True)
        ' The relay port falls back to 0 when the key is missing.
        Site = GameSite.Start("http://127.0.0.1:80/", CInt(ini_r("jhserver_port", "0", False)))
        Dim ready As New ManualResetEvent(False)
        ' FormIco gets its own message loop on this thread, so the tests can block on their own
        ' thread while the app keeps pumping messages. The thread is STA because WinForms needs
        ' it, and it is a background thread so it does not keep the test process alive.
        Dim th As New Thread(Sub()
                                 Ico = New FormIco
                                 AddHandler Ico.Shown, Sub() ready.Set()
                                 Application.Run(Ico)
                             End Sub)
        th.SetApartmentState(ApartmentState.STA)
        th.IsBackground = True
        th.Start()
        ' Waits up to 60 s for the form to be shown. The result is not checked, so a slow start
        ' shows up as the WaitFor below failing or timing out.
        ready.WaitOne(60000)
        ' The fixture is ready only once the first chat window's browser has its core. That core
        ' is read on the UI thread because it belongs to that window.
        WaitFor(Function() windowlist.Count > 0 AndAlso UI(Function() windowlist(0).webbe1.CoreWebView2 IsNot Nothing))
        Chat = windowlist(0)
    End Sub

    ''' <summary>在界面线程上执行。</summary>
    Public Function UI(Of T)(ByVal f As Func(Of T)) As T
        ' Control.Invoke runs f synchronously on FormIco's thread and hands back its result. It
        ' needs FormIco's handle, which exists once Shown has fired.
        Return Ico.Invoke(f)
    End Function

    Public Sub UI(ByVal a As Action)
        Ico.Invoke(a)
    End Sub

    ''' <summary>等到条件成立（最多 seconds 秒），返回它最后的值。</summary>
    Public Function WaitFor(ByVal cond As Func(Of Boolean), Optional ByVal seconds As Integer = 15) As Boolean
        ' Polls every 100 ms. The condition is checked before the deadline, so a condition that is
        ' already true returns True at once. False comes only after the condition has failed past
        ' the deadline.
        Dim until As Date = Now.AddSeconds(seconds)
        Do Until cond()
            If Now > until Then Return False
            Thread.Sleep(100)
        Loop
        Return True
    End Function

    ''' <summary>网站替身收到的、路径含 path 的请求数。</summary>
    Public Function Hits(ByVal path As String) As Integer
        ' Requests is read under a lock on the list itself, the same object every reader in these
        ' tests locks.
        SyncLock Site.Requests
            Return Site.Requests.Where(Function(r) r.Path.Contains(path)).Count()
        End SyncLock
    End Function

    Public Function LastRequest(ByVal path As String) As SiteRequest
        SyncLock Site.Requests
            Return Site.Requests.LastOrDefault(Function(r) r.Path.Contains(path))
        End SyncLock
    End Function

    ''' <summary>
    ''' Returns a copy, so callers can take Length as a baseline and later Skip(n) to see only the
    ''' scripts run since then.
    ''' </summary>
    Public Function Scripts() As String()
        SyncLock CoreWebView2Frame.ScriptLog
            Return CoreWebView2Frame.ScriptLog.ToArray()
        End SyncLock
    End Function

    Public Function LogText() As String
        Return UI(Function() Chat.TextBox_logbox.Text)
    End Function

    ''' <summary>点聊天窗口的"进入"，等页面和 talk 框架都好了。</summary>
    Public Sub Enter()
        ' Counts talk1 requests before the click, so only a new one satisfies the wait. The
        ' WaitFor result is ignored: after 15 s Enter returns even if the page never came.
        Dim n As Integer = Hits("/chat/talk1.asp")
        UI(Sub() Chat.Button_jinru.PerformClick())
        WaitFor(Function() Hits("/chat/talk1.asp") > n AndAlso UI(Function() Chat.webbe1.Source.ToString.Contains("jhchat.asp")))
        Thread.Sleep(300)
    End Sub

    ''' <summary>打开设置面板的第 tab 页，做 a，再关上面板。</summary>
    Public Sub OnSettings(ByVal tab As Integer, ByVal a As Action)
        ' Button35 is clicked before and after the action, opening and then closing the settings
        ' panel. Everything runs in one UI call, so no other UI work can happen between the steps.
        UI(Sub()
               Chat.Button35.PerformClick()
               Chat.DongwuControl1.TabControl1.SelectedIndex = tab
               a()
               Chat.Button35.PerformClick()
           End Sub)
    End Sub

    ''' <summary>点设置面板"热键1"页上的按钮，返回它打开的对话框（对话框关了才关面板）。</summary>
    Public Function OpenDialog(Of T As Form)(ByVal button As Button) As T
        UI(Sub()
               Chat.Button35.PerformClick()
               Chat.DongwuControl1.TabControl1.SelectedIndex = 1
               ' The click is queued with BeginInvoke so that this Invoke returns first. If the
               ' button shows a modal dialog, the second Button35 click runs only after that
               ' dialog closes.
               button.BeginInvoke(New MethodInvoker(Sub()
                                                        button.PerformClick()
                                                        Chat.Button35.PerformClick()
                                                    End Sub))
           End Sub)
        WaitFor(Function() UI(Function() Application.OpenForms.OfType(Of T).Any()))
        Return UI(Function() Application.OpenForms.OfType(Of T).First())
    End Function

    ''' <summary>另一个帐号从网页进入聊天室，返回它的 cookie（jhsid=...）。</summary>
    Public Function OtherLogin(ByVal name As String) As String
        ' A bare request with no cookie store. The first name=value pair of its Set-Cookie header
        ' is what later OtherGet calls send back.
        Dim req As Net.HttpWebRequest = Net.WebRequest.Create("http://" & JH_Data.host & "/chat/jhchat.asp?name=" & Uri.EscapeDataString(name))
        Using resp As Net.WebResponse = req.GetResponse()
            Return Split(resp.Headers("Set-Cookie"), ";")(0)
        End Using
    End Function

    ''' <summary>另一个帐号带着 cookie 请求 path（有 body 时 POST）。</summary>
    Public Function OtherGet(ByVal cookie As String, ByVal path As String, Optional ByVal body As String = Nothing) As String
        ' Replies are decoded as GB2312. With a body the request becomes a form-encoded POST,
        ' otherwise a GET.
        Using wc As New Net.WebClient
            wc.Encoding = Text.Encoding.GetEncoding("GB2312")
            wc.Headers.Add("Cookie", cookie)
            If body Is Nothing Then Return wc.DownloadString("http://" & JH_Data.host & path)
            wc.Headers.Add("Content-Type", "application/x-www-form-urlencoded")
            Return wc.UploadString("http://" & JH_Data.host & path, body)
        End Using
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Site.StopSite()
    End Sub
End Class

''' <summary>
''' xUnit gives every class marked Collection("app") the same AppFixture instance and does not run
''' those classes in parallel, so all the tests share one running app and one site.
''' </summary>
<CollectionDefinition("app")>
Public Class AppCollection
    Implements ICollectionFixture(Of AppFixture)
End Class
