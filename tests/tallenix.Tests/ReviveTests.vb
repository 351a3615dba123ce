Imports System.Net.Sockets

<Collection("app")>
Public Class ReviveTests
    Private ReadOnly app As AppFixture

    Public Sub New(ByVal app As AppFixture)
        Me.app = app
    End Sub

    ''' <summary>
    ''' Only requests recorded after the index before are counted, so an entry made by an earlier
    ''' test or by Enter cannot satisfy the wait. The list is locked because the fake site adds to
    ''' it while the test reads it.
    ''' </summary>
    Private Function EnteredSince(ByVal before As Integer) As Boolean
        SyncLock app.Site.Requests
            Return app.Site.Requests.Skip(before).Any(Function(r) r.Path.StartsWith("/chat/jhchat.asp"))
        End SyncLock
    End Function

    <Fact>
    Public Sub ReviveButtonReentersThroughTheRelayAndLeavesTraining()
        app.Enter()
        app.UI(Sub() app.Chat.CheckBox5.Checked = True)
        ' Both baselines are taken before the click, so each wait sees only new traffic and new
        ' page scripts.
        Dim before As Integer = app.Site.Requests.Count
        Dim n As Integer = app.Scripts().Length
        app.UI(Sub() app.Chat.Button28.PerformClick())
        Assert.True(app.WaitFor(Function() EnteredSince(before)))
        ' Scripts are HTML-decoded first, so an entity-encoded 出关 button value still matches.
        Assert.True(app.WaitFor(Function() app.Scripts().Skip(n).Any(Function(s) Net.WebUtility.HtmlDecode(s).Contains("value=""出关"""))))
        Assert.Contains("【复活】", app.LogText())
        ' Unchecking the box is what writes the setting that is read back below as the string
        ' False.
        app.UI(Sub() app.Chat.CheckBox5.Checked = False)
        Assert.Equal("False", ini_r("fromchat_autofuhuo_chuguan", "", False))
    End Sub

    <Fact>
    Public Sub ErrorPageWithAutoReviveReenters()
        app.UI(Sub() app.Chat.CheckBox4.Checked = True)
        Dim before As Integer = app.Site.Requests.Count
        ' Navigating straight to the error page with id=003 is the condition the auto-revive
        ' checkbox reacts to.
        app.UI(Sub() app.Chat.webbe1.CoreWebView2.Navigate("http://" & JH_Data.host & "/chat/chaterr.asp?id=003"))
        Assert.True(app.WaitFor(Function() app.LogText().Contains("【自动复活】触发！")))
        Assert.True(app.WaitFor(Function() EnteredSince(before)))
        app.UI(Sub() app.Chat.CheckBox4.Checked = False)
    End Sub

    <Fact>
    Public Sub SettingsReloadReachesEveryConnectedAccount()
        ' A second client joins the relay at the host and port from settings and greets it as
        ' another player. The pause gives the relay time to register it before the broadcast.
        Using other As New TcpClient(ini_r("jhserver_ip", "", False), CInt(ini_r("jhserver_port", "0", False)))
            Dim w As New IO.StreamWriter(other.GetStream(), New Text.UTF8Encoding(False))
            w.NewLine = vbLf
            w.WriteLine("HELLO" & vbTab & "玩家乙")
            w.Flush()
            Thread.Sleep(300)
            ' Mode 1 writes the quick-button setting that the ini broadcast should make every
            ' account reload.
            ini_r_w_user("", "dongwu_huanfang", "", "/说话$ 大家&reloaded", 1)
            app.UI(Sub() app.Chat.DongwuControl1.UserDongwuLock1.sendAllCmd("ini", ""))
            other.ReceiveTimeout = 10000
            Dim r As New IO.StreamReader(other.GetStream(), Text.Encoding.UTF8)
            ' The other client receives one LF-terminated line: the sender's name, a tab, ini, a
            ' tab and the empty argument.
            Assert.Equal(OL.name & vbTab & "ini" & vbTab, r.ReadLine())
            ' The local account reloads too, so the new command shows up in the button's Tag.
            Assert.True(app.WaitFor(Function() app.UI(Function() CStr(app.Chat.Button_huanfang.Tag)) = "/说话$ 大家&reloaded"))
        End Using
    End Sub
End Class
