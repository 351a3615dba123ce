''' <summary>
''' 处理页面上的随机事件：npc 物品交给 WpJianClass，parent.rndsj(...) 链接去访问 rndsj.asp。
''' </summary>
Public Class chatRNDSJ

    ''' <summary>
    ''' npc 物品的 outerHTML 里的 parent.chatfunc(...) 交给 WpJianClass 去拣。
    ''' </summary>
    Public Sub Run_WPJ(ByVal html As String, ByVal win As FormChat)
        Dim wp As New WpJianClass
        wp.rndsj_pro(OL.name, "", html, win)
    End Sub

    ''' <summary>
    ''' "javascript:parent.rndsj('1','abc')" 的参数 "1,abc" 交给 Do_RndSJ_，由它访问 rndsj.asp。
    ''' </summary>
    Public Sub Me_Run(ByVal href As String, ByVal win As FormChat)
        Dim a1 As Long = InStr(href, "parent.rndsj(", CompareMethod.Text)
        If a1 <= 0 Then Exit Sub
        a1 = a1 + Len("parent.rndsj(")
        Dim b1 As Long = InStr(CInt(a1), href, ")")
        If b1 <= a1 Then Exit Sub
        win.Do_RndSJ_(Replace(Replace(Mid(href, a1, b1 - a1), "'", ""), """", ""))
    End Sub

End Class
