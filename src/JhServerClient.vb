Imports System.Threading

''' <summary>
''' 复活中继的客户端（一个帐号一个进程，帐号之间经中继传消息）。中继地址在设置 jhserver_ip / jhserver_port。
''' 收到 fuhuo 时聊天窗口重新进入（复活）；收到 ini 时重读换/回房设置。
''' </summary>
Public Class JhServerClient
    Private client As Net.Sockets.TcpClient
    Private writer As IO.StreamWriter

    ''' <summary>
    ''' 连上中继并登记帐号名，连不上时下次发送再试。
    ''' </summary>
    Public Sub Start(ByVal name As String)
        Try
            ' Host and port come from the settings, and a missing port becomes 0; any failure goes
            ' to the Catch, which leaves client Nothing.
            client = New Net.Sockets.TcpClient(ini_r("jhserver_ip", "", False), CInt(Val(ini_r("jhserver_port", "0", False))))
            writer = New IO.StreamWriter(client.GetStream(), New Text.UTF8Encoding(False))
            ' LF line endings together with AutoFlush send each WriteLine at once as one complete
            ' message line.
            writer.NewLine = vbLf
            writer.AutoFlush = True
            ' Registers the account name before any other line is sent.
            writer.WriteLine("HELLO" & vbTab & name)
            Dim th As New Thread(AddressOf ReadLoop)
            th.IsBackground = True
            ' The background reader shares the same stream with writer and won't keep the process
            ' alive.
            th.Start(New IO.StreamReader(client.GetStream(), Text.Encoding.UTF8))
        Catch ex As Exception
            client = Nothing
            Console.WriteLine("jhserver 连接失败：" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' 给帐号 name（"大家" 为所有帐号）发一条消息。
    ''' </summary>
    Public Sub AddSend(ByVal name As String, ByVal cmd As String, ByVal data As String)
        ' A dropped connection is reopened under the current account name; if that also fails, the
        ' message is dropped.
        If client Is Nothing OrElse Not client.Connected Then Start(OL.name)
        If client Is Nothing Then Exit Sub
        ' The lock stops lines written from different threads from interleaving.
        SyncLock writer
            writer.WriteLine(name & vbTab & cmd & vbTab & data)
        End SyncLock
    End Sub

    Private Sub ReadLoop(ByVal reader As Object)
        ' A read error, or end of stream (ReadLine returns Nothing), ends the loop quietly.
        Try
            Dim line As String = reader.ReadLine()
            Do While line IsNot Nothing
                ' At most three fields, so tabs inside the data stay in f(2); only the command
                ' f(1) is dispatched.
                Dim f() As String = Split(line, vbTab, 3)
                If UBound(f) >= 1 Then DoCmd(f(1))
                line = reader.ReadLine()
            Loop
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DoCmd(ByVal cmd As String)
        Dim win As FormChat = windowlist.Find(Function(f) f.WindowName = "chat")
        If win Is Nothing Then Exit Sub
        Select Case cmd
            Case "fuhuo"
                win.addLog("【复活】已复活，重新进入")
                win.EnterChat_Invoke(True)
            Case "ini"
                ' DoCmd runs on the reader thread, so the settings reload goes through Invoke onto
                ' the window's thread.
                win.Invoke(New MethodInvoker(Sub()
                                                 win.huifangInit()
                                                 win.DongwuControl1.UserDongwuLock1.huifangInit()
                                             End Sub))
        End Select
    End Sub
End Class
