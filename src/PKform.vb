''' <summary>
''' 打架工具条，FormChat_Resize 按 WindowStutse（顶部、左边、右边、底部）摆放它。
''' </summary>
Public Class PKform
    Inherits System.Windows.Forms.UserControl

    Public WindowStutse As String = "底部"
End Class
