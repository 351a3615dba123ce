'' 复活中继的替身（stand-in for the revive relay, a server that commands other machines）：
'' TCP 上的 UTF-8 文本行，字段用 Tab 分开。"HELLO<Tab>名字" 登记连接；"to<Tab>cmd<Tab>data"
'' 转成 "from<Tab>cmd<Tab>data" 发给登记为 to 的连接，to 为 大家 时发给所有登记的连接。
Imports System.Net.Sockets

Public Class JhRelay
    Private listener As TcpListener
    Private ReadOnly Conns As New Dictionary(Of TcpClient, String) ''连接 → 登记的名字

    Public Shared Function Start(port As Integer) As JhRelay
        Dim r As New JhRelay
        r.listener = New TcpListener(IPAddress.Loopback, port)
        r.listener.Start()
        Dim th As New Thread(AddressOf r.AcceptLoop)
        th.IsBackground = True
        th.Start()
        Return r
    End Function

    Public Sub StopRelay()
        listener.Stop()
        SyncLock Conns
            For Each c As TcpClient In Conns.Keys.ToList
                c.Close()
            Next
            Conns.Clear()
        End SyncLock
    End Sub

    Private Sub AcceptLoop()
        Do
            Dim c As TcpClient
            Try
                c = listener.AcceptTcpClient()
            Catch ex As Exception
                Exit Do ''已关闭
            End Try
            Dim th As New Thread(AddressOf Serve)
            th.IsBackground = True
            th.Start(c)
        Loop
    End Sub

    Private Sub Serve(o As Object)
        Dim c As TcpClient = o
        Try
            Dim rd As New StreamReader(c.GetStream, New UTF8Encoding(False))
            Do
                Dim line As String = rd.ReadLine()
                If line Is Nothing Then Exit Do
                Dim f() As String = Split(Replace(line, vbCr, ""), vbTab, 3)
                If UBound(f) < 1 Then Continue Do
                If f(0) = "HELLO" Then
                    SyncLock Conns
                        Conns(c) = f(1)
                    End SyncLock
                    Console.WriteLine("[relay] HELLO " & f(1))
                    Continue Do
                End If
                Dim from As String = Nothing
                SyncLock Conns
                    Conns.TryGetValue(c, from)
                End SyncLock
                If from Is Nothing Then
                    Console.WriteLine("[relay] 未登记的连接发来：" & line)
                    Continue Do
                End If
                Dim out() As Byte = Encoding.UTF8.GetBytes(from & vbTab & f(1) & vbTab & IIf(UBound(f) >= 2, f(2), "") & vbLf)
                Dim n As Integer = 0
                SyncLock Conns
                    For Each kv As KeyValuePair(Of TcpClient, String) In Conns
                        If f(0) = "大家" Or kv.Value = f(0) Then
                            Try
                                kv.Key.GetStream.Write(out, 0, out.Length)
                                n += 1
                            Catch ex As Exception
                            End Try
                        End If
                    Next
                End SyncLock
                Console.WriteLine("[relay] " & from & " → " & f(0) & "（" & n & " 个连接）：" & f(1) & " " & IIf(UBound(f) >= 2, f(2), ""))
            Loop
        Catch ex As Exception
        End Try
        SyncLock Conns
            Conns.Remove(c)
        End SyncLock
        c.Close()
    End Sub
End Class
