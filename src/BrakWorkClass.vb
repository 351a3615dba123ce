''' <summary>
''' 后台执行脚本：每行交给 winchat.Do_backWork（"/休息$ n" 行等 n 秒），全部做完 finished 为 True。
''' "/脚本结束$" 清空 OL.script 后，没做的行不再执行。
''' </summary>
Public Class BrakWorkClass
    ''' <summary>
    ''' winchat must be set before BackWork is called, because _run passes every line to
    ''' winchat.Do_backWork.
    ''' </summary>
    Public winchat As FormChat
    Public finished As Boolean = False
    Private work As String = ""

    Public Sub BackWork(ByVal work As String)
        Me.work = work
        SyncLock OL.script : OL.script = work : End SyncLock
        Dim th As New Threading.Thread(AddressOf _run)
        th.IsBackground = True
        th.Start()
    End Sub

    Private Sub _run()
        Try
            ' CRLF is turned into LF before splitting, so either line ending works. Lines are
            ' trimmed, and blank lines are skipped.
            For Each line As String In Split(Replace(work, vbCrLf, vbLf), vbLf)
                If OL.script = "" Then Exit For
                If Trim(line) <> "" Then winchat.Do_backWork(Trim(line))
            Next
        Catch ex As Exception
            Console.WriteLine(ex.Message)
        End Try
        ' finished is also set after an exception, so a caller polling it still sees the run end.
        finished = True
    End Sub
End Class
