''' <summary>
''' 写日志文件：调试信息追加到程序目录的 debug.log，WriteFile 写整个文件。
''' </summary>
Public Class WriteLogCls
    ''' <summary>
    ''' Shared, so appends from every instance to debug.log happen one at a time.
    ''' </summary>
    Private Shared LogLock As New Object

    Public Sub WriteDebugInfo(ByVal text As String)
        SyncLock LogLock
            ' Each entry gets a local-time stamp and ends with CRLF.
            System.IO.File.AppendAllText(System.IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "debug.log"), "[" & Date.Now.ToString() & "] " & text & vbCrLf, System.Text.Encoding.UTF8)
        End SyncLock
    End Sub

    Public Sub WriteFile(ByVal path As String, ByVal text As String)
        ' Replaces the whole file and takes no lock.
        System.IO.File.WriteAllText(path, text, System.Text.Encoding.UTF8)
    End Sub
End Class
