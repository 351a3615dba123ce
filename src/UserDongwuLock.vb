Imports System.Threading

''' <summary>
''' 打架页：目标(TextBox1)、十二个快捷按钮(Button2..Button13 执行快捷 1..12)、体力查看(在线名单)和定时回房。
''' </summary>
Public Class UserDongwuLock
    Public formchat As FormChat
    Public dwcontrol As dongwuControl
    Public Property huifangInterval As New IntervalCls
    ''' <summary>
    ''' Starts when the control is created, so the first timed return comes one full interval after
    ''' that.
    ''' </summary>
    Public huifangEventLasttime As Date = Now
    Private updateTL As Boolean = False

    ''' <summary>
    ''' 重新读回房间隔（秒，设置 &lt;帐号&gt;_dongwu_huifang_interval，0 为不定时回房）。
    ''' </summary>
    Public Sub huifangInit()
        ' Val of a non-numeric setting gives 0, which turns timed returns off.
        huifangInterval.Interval = Val(ini_r_user("dongwu_huifang_interval", "0", False))
    End Sub

    ''' <summary>
    ''' 同一条消息经中继发给所有帐号。
    ''' </summary>
    Public Sub sendAllCmd(ByVal cmd As String, ByVal data As String)
        formchat.FormICO.jhserver.AddSend("大家", cmd, data)
    End Sub

    Private Sub Button_kj_Click(sender As Object, e As EventArgs) Handles Button2.Click, Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click, Button10.Click, Button11.Click, Button12.Click, Button13.Click
        Dim butt As Button = sender
        ' Subtracting one maps Button2 to Button13 onto indices 1 to 12; Button5 calls
        ' doKuaijie(4).
        formchat.doKuaijie(CInt(Replace(butt.Name, "Button", "")) - 1)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        dwcontrol.GroupBoxShow()
    End Sub

    ''' <summary>
    ''' 到了回房间隔就回房一次，从 huifangEventLasttime 算起。
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Fires only when Enabled is set, the interval is positive and that many whole seconds
        ' have passed; interval 60 fires once 60 seconds have elapsed.
        If huifangInterval.Enabled AndAlso huifangInterval.Interval > 0 AndAlso DateDiff(DateInterval.Second, huifangEventLasttime, Now) >= huifangInterval.Interval Then
            ' Resetting the time before the click keeps the next return a full interval away.
            huifangEventLasttime = Now
            formchat.addLog("【定时回房】触发！")
            formchat.Button_huifang.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' 开始每5秒按站点的在线名单更新体力查看（"大家:n" 为人数）。
    ''' </summary>
    Public Sub startUpdateTL()
        ' The flag stops a second call from starting another loop thread.
        If updateTL Then Exit Sub
        updateTL = True
        Dim th As New Thread(AddressOf UpdateTLLoop)
        th.IsBackground = True
        th.Start()
    End Sub

    Public Sub stopUpdateTL()
        ' The loop sees this only after its current pass and sleep, up to about five seconds
        ' later.
        updateTL = False
    End Sub

    Private Sub UpdateTLLoop()
        Do While updateTL
            Try
                Dim names() As String = dwcontrol.getOnlineNameList()
                ' The first entry is the count, so three names give "大家:3".
                dwcontrol.setTLList("大家:" & names.Length)
                For Each n As String In names
                    dwcontrol.setTLList(n & ":")
                Next
                ' All the names, joined by ":", go to clearTLlist after the updates.
                dwcontrol.clearTLlist(Join(names, ":"))
            Catch ex As Exception
                ' Errors are printed, and the loop keeps running.
                Console.WriteLine(ex.Message)
            End Try
            Thread.Sleep(5000)
        Loop
    End Sub
End Class
