''' <summary>
''' Checks the state the fixture's start leaves behind. The chat window is open and named chat, and
''' its quick buttons carry labels and commands from settings. The tray menu lists that window
''' exactly once and shows it again after it has been hidden.
''' </summary>
<Collection("app")>
Public Class StartTests
    Private ReadOnly app As AppFixture

    Public Sub New(ByVal app As AppFixture)
        Me.app = app
    End Sub

    <Fact>
    Public Sub StartOpensChatWindowWithQuickButtonsFromSettings()
        Assert.Equal("chat", app.Chat.WindowName)
        Assert.True(app.UI(Function() app.Chat.Visible))
        Assert.Equal("拼命", app.UI(Function() app.Chat.Button_kj1.Text))
        ' The label is shown on the button, while the Tag holds the full command it sends.
        Assert.Equal("/练功$ 拼命", app.UI(Function() CStr(app.Chat.Button_kj1.Tag)))
        Assert.Equal("拼命", app.UI(Function() app.Chat.DongwuControl1.UserDongwuLock1.Button2.Text))
    End Sub

    <Fact>
    Public Sub WindowMenuShowsAHiddenWindowAgain()
        Assert.Equal(1, app.UI(Function() app.Ico.窗口ToolStripMenuItem.DropDownItems.Count))
        app.UI(Sub() app.Chat.Visible = False)
        app.UI(Sub() app.Ico.窗口ToolStripMenuItem.DropDownItems(0).PerformClick())
        Assert.True(app.WaitFor(Function() app.UI(Function() app.Chat.Visible)))
    End Sub
End Class
