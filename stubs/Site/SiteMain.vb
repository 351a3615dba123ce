'' 游戏网站与复活中继的替身（stand-in for the game's web site and the revive relay）：入口。
'' 用法：tallenix.Site.exe <设置文件>，从设置文件读 jhserver_port，HTTP 在 127.0.0.1:80。
Module SiteMain
    Sub Main(args As String())
        Dim port As Integer = 0
        If args.Length > 0 Then port = Val(ReadIni(args(0), "jhserver_port"))
        If port <= 0 Then Console.WriteLine("设置里没有 jhserver_port，不开复活中继")
        GameSite.Start("http://127.0.0.1:80/", port)
        Console.WriteLine("游戏网站替身：http://127.0.0.1:80/  复活中继：127.0.0.1:" & port)
        Thread.Sleep(Timeout.Infinite)
    End Sub

    ''INI 的 key=value 行，键不分大小写，; 开头是注释
    Function ReadIni(path As String, key As String) As String
        For Each line As String In File.ReadAllLines(path)
            line = Trim(line)
            Dim p As Integer = InStr(line, "=")
            If Left(line, 1) <> ";" And p > 1 AndAlso LCase(Trim(Left(line, p - 1))) = LCase(key) Then
                Return Trim(Mid(line, p + 1))
            End If
        Next
        Return ""
    End Function
End Module
