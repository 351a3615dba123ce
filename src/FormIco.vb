''' <summary>
''' 主窗口：读设置，打开聊天窗口，菜单"窗口"里每个打开的窗口一项（点它显示并激活那个窗口），
''' 连接复活中继(jhserver)，并让发言计数 OL.say_timeout 每100毫秒加1。
''' </summary>
Partial Public Class FormIco
    Public jhserver As New JhServerClient
    ''' <summary>
    ''' Maps each chat window to its menu item so MenuItem_Settitle can rename it; a window's entry
    ''' is dropped when that window closes.
    ''' </summary>
    Private menulist As New Dictionary(Of Form, ToolStripMenuItem)

    Private Sub FormIco_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Settings must load first, because jhserver.Start on the next line uses OL.name, which
        ' load_configdata fills from jh_name.
        load_configdata()
        jhserver.Start(OL.name)
        Dim chat As New FormChat
        chat.WindowName = "chat"
        chat.FormICO = Me
        AddWindow(chat)
        addnewmenu(chat)
        chat.Show()
    End Sub

    ''' <summary>
    ''' 读设置到 JH_Data、OL、isHTTPS，再读帐号的用户数据。
    ''' </summary>
    Public Sub load_configdata()
        JH_Data.host = ini_r("jh_host", "", False)
        JH_Data.ip = ini_r("jh_ip", "", False)
        OL.name = ini_r("jh_name", "", False)
        isHTTPS = ini_r("sjjh_ishttps", "False", False)
        OL.system_debug = ini_r("system_debug", "False", False)
        OL.hide_windows = ini_r("hide_windows", "False", False)
        OL.jian_xiantian = ini_r("jian_xiantian", "False", False)
        OL.jian_hudei = ini_r("jian_hudei", "False", False)
        WebView2Loader.pJH_name = OL.name
        userdata.Load_userdata(OL.name)
    End Sub

    Public Sub addnewmenu(ByVal form As FormChat)
        ' When Text is blank or only spaces, the item uses WindowName instead, so the first window
        ' shows "chat" until it gets a title.
        Dim item As New ToolStripMenuItem(If(Trim(form.Text) = "", form.WindowName, form.Text))
        AddHandler item.Click, Sub()
                                   form.Visible = True
                                   ' A minimized window is restored first, because Activate alone
                                   ' would leave it minimized.
                                   If form.WindowState = FormWindowState.Minimized Then form.WindowState = FormWindowState.Normal
                                   form.Activate()
                               End Sub
        ' Closing a window removes both its menu item and its dictionary entry, so later title
        ' updates for it are ignored.
        AddHandler form.FormClosed, Sub()
                                        窗口ToolStripMenuItem.DropDownItems.Remove(item)
                                        menulist.Remove(form)
                                    End Sub
        窗口ToolStripMenuItem.DropDownItems.Add(item)
        menulist(form) = item
    End Sub

    Public Sub MenuItem_Settitle(ByVal form As FormChat, ByVal title As String)
        ' Forms without a registered item are silently skipped.
        If menulist.ContainsKey(form) Then menulist(form).Text = title
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        SyncLock OL.Say_timeoutLock
            ' The count stops at 30, and the lock keeps each increment from overlapping other code
            ' that holds OL.Say_timeoutLock.
            If OL.say_timeout < 30 Then OL.say_timeout += 1
        End SyncLock
    End Sub
End Class
