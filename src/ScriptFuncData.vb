''' <summary>
''' 设置文件里的脚本命令：jh_&lt;命令&gt;Url、Methon、Data、Refererurl、keyword。
''' </summary>
Public Module ScriptFuncData

    ''' <summary>
    ''' 命令有设置地址时返回它，否则 Nothing。
    ''' </summary>
    Public Function find(ByVal cmd As String) As FunctypeClass
        If cmd = "" Then Return Nothing
        Dim act As String = "jh_" & cmd
        Dim url As String = GetINI(act & "Url", "")
        ' Only Url decides whether the command exists; the other keys fall back to defaults, with
        ' Methon defaulting to GET.
        If url = "" Then Return Nothing
        Dim cs As New FunctypeClass
        cs.Url = url
        cs.Methon = GetINI(act & "Methon", "GET")
        cs.data = GetINI(act & "Data", "")
        cs.refeter = "http://%host%" & GetINI(act & "Refererurl", "")
        cs.keyword = GetINI(act & "keyword", "")
        Return cs
    End Function

End Module
