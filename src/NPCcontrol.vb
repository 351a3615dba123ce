''' <summary>
''' 任务面板：武功设置(TextBoxWg)和聊天/任务两页(liaotianF)。
''' </summary>
Public Class NPCcontrol

    Public Sub StartHnpc()
        Me.Visible = True
        ' Shows the panel and raises it above sibling controls.
        Me.BringToFront()
    End Sub
End Class
