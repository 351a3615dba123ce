''' <summary>
''' 聊天回复的检查。
''' </summary>
Public Class ChatClass

    ''' <summary>
    ''' 设置 key 里用 ## 分开的任一个词出现在 html 里时为 True。
    ''' </summary>
    Public Function CheckErrWords(ByVal html As String, ByVal key As String) As Boolean
        For Each word As String In Split(GetINI(key, ""), "##")
            If word <> "" AndAlso InStr(html, word, CompareMethod.Text) > 0 Then Return True
        Next
        Return False
    End Function

End Class
