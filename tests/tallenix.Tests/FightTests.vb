''' <summary>
''' Checks the fight tab of the settings panel: the stamina list following who is online, the quick
''' action buttons, the name list dialog and the timed return to the room. A second account, made
''' with OtherLogin and OtherGet, joins and leaves to change the online list. Settings written to
''' the ini are reset at the end of a test, and panels or toggles opened by a test are clicked again
''' before it ends, so later tests in the shared app see the same state.
''' </summary>
<Collection("app")>
Public Class FightTests
    Private ReadOnly app As AppFixture

    Public Sub New(ByVal app As AppFixture)
        Me.app = app
    End Sub

    ''' <summary>
    ''' The list is read on the UI thread because ListView items belong to the chat window.
    ''' </summary>
    Private Function Names() As String()
        Return app.UI(Function() app.Chat.DongwuControl1.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray())
    End Function

    <Fact>
    Public Sub StaminaListFollowsTheOnlineList()
        app.Enter()
        ' The same Button1 is clicked again at the end of the test.
        app.OnSettings(0, Sub() app.Chat.DongwuControl1.UserDongwuLock1.Button1.PerformClick())
        Dim other As String = app.OtherLogin("玩家丁")
        Assert.True(app.WaitFor(Function() Names().Contains("玩家甲") AndAlso Names().Contains("玩家丁")))
        ' The count label must equal the number of names listed.
        Assert.Equal(CStr(Names().Length), app.UI(Function() app.Chat.DongwuControl1.Label27.Text))
        ' The second account leaves the room, and its name must drop out of the list.
        app.OtherGet(other, "/chat/exitlt.asp")
        Assert.True(app.WaitFor(Function() Not Names().Contains("玩家丁")))
        app.OnSettings(0, Sub() app.Chat.DongwuControl1.UserDongwuLock1.Button1.PerformClick())
    End Sub

    <Fact>
    Public Sub FightTabButtonsRunTheQuickActions()
        Dim n As Integer = app.Hits("/chat/save.asp")
        app.OnSettings(0, Sub() app.Chat.DongwuControl1.UserDongwuLock1.Button3.PerformClick())
        ' After the click the button must show the save action's caption.
        Assert.Equal("存点", app.UI(Function() app.Chat.DongwuControl1.UserDongwuLock1.Button3.Text))
        Assert.True(app.WaitFor(Function() app.Hits("/chat/save.asp") > n))
    End Sub

    <Fact>
    Public Sub NameListIsSavedShownAndSetsTheReceiver()
        app.Enter()
        Dim dlg As Formkjmd = app.OpenDialog(Of Formkjmd)(app.Chat.DongwuControl1.Button0)
        app.UI(Sub()
                   dlg.TextBox1.Text = "张三" & vbCrLf & "李四"
                   dlg.Button1.PerformClick()
               End Sub)
        app.UI(Sub()
                   ' Button10 toggles Panel8, so it is clicked only when the panel is hidden. It
                   ' is clicked again at the end to put the panel back.
                   If Not app.Chat.Panel8.Visible Then app.Chat.Button10.PerformClick()
               End Sub)
        Dim links = Function() app.UI(Function() app.Chat.Panel8.Controls.OfType(Of LinkLabel).Where(Function(l) l.Visible).ToArray())
        Assert.True(app.WaitFor(Function() links().Select(Function(l) l.Text).SequenceEqual({"张三", "李四"})))
        ' The two names must be saved under dongwu_lock_kjmdstr exactly as typed, line break
        ' included.
        Assert.Equal("张三" & vbCrLf & "李四", ini_r("dongwu_lock_kjmdstr", "", False))
        Dim n As Integer = app.Scripts().Length
        ' LinkLabel has no public PerformClick, so the protected OnClick is called through
        ' reflection on the second link, the one for 李四.
        app.UI(Sub() GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(links()(1), {EventArgs.Empty}))
        ' Clicking a name must put it into the receiver field of the talk frame's form.
        Assert.True(app.WaitFor(Function() app.Scripts().Skip(n).Any(Function(s) s.Contains("input[name=""towho""]').value='李四'"))))
        app.UI(Sub() app.Chat.Button10.PerformClick())
    End Sub

    <Fact>
    Public Sub TimedReturnToTheRoomFiresOnceItsIntervalHasPassed()
        Dim n As Integer = app.Hits("/chat/say.asp")
        ' Sets the interval to 2 and, below, marks the last trigger as now. No trigger may appear
        ' after 0.5 s, but one must appear within 10 s.
        ini_r_w_user("", "dongwu_huifang_interval", "", "2", 1)
        app.UI(Sub()
                   app.Chat.DongwuControl1.UserDongwuLock1.huifangInit()
                   app.Chat.DongwuControl1.UserDongwuLock1.huifangEventLasttime = Now
               End Sub)
        Thread.Sleep(500)
        Assert.DoesNotContain("【定时回房】", app.LogText())
        Assert.True(app.WaitFor(Function() app.LogText().Contains("【定时回房】触发！"), 10))
        Assert.True(app.WaitFor(Function() app.Hits("/chat/say.asp") > n))
        ' Setting the interval back to 0 and re-initializing leaves the timed return off for later
        ' tests.
        ini_r_w_user("", "dongwu_huifang_interval", "", "0", 1)
        app.UI(Sub() app.Chat.DongwuControl1.UserDongwuLock1.huifangInit())
    End Sub
End Class
