'' 游戏网站的替身（stand-in for the game's web site, a game's server that can't be had）：一句发言
Public Class ChatLine
    Public Id As Long
    Public SayColor As String = ""
    Public WordColor As String = ""
    Public From As String = ""
    Public AddSays As String = ""
    Public Towho As String = ""
    Public Text As String = ""
    Public TowhoWay As String = ""

    ''发言的回复：parent.sh("A","B","C","D","E","F","G",H);
    Public Function ToSh() As String
        Dim f() As String = {SayColor, WordColor, From, AddSays, Towho, Text, TowhoWay}
        Dim s As String = ""
        For Each v As String In f
            v = Replace(Replace(Q(v), "<", "&lt;"), ">", "&gt;")
            s = s & """" & v & ""","
        Next
        Return "<script>parent.sh(" & s & Id & ");</script>"
    End Function

    ''轮询的回复：<JH><A>..</A>..<H>id</H></JH>，< > & 写作 ≤ ≥ ∮
    Public Function ToJh() As String
        Dim f() As String = {SayColor, WordColor, From, AddSays, Towho, Text, TowhoWay}
        Dim s As String = "<JH>"
        For i As Integer = 0 To 6
            Dim v As String = Replace(Replace(Replace(Q(f(i)), "&", "∮"), "<", "≤"), ">", "≥")
            s = s & "<" & Chr(65 + i) & ">" & v & "</" & Chr(65 + i) & ">"
        Next
        Return s & "<H>" & Id & "</H></JH>"
    End Function

    ''JS 双引号串里的转义
    Private Function Q(v As String) As String
        v = Replace(Replace(v, "\", "\\"), """", "\""")
        Return Replace(Replace(v, vbCr, ""), vbLf, "")
    End Function
End Class
