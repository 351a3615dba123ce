''' <summary>
''' 脚本面板（Button4 打开），可以挂一个键盘钩子。
''' </summary>
Public Class UserScriptCtr
    Inherits System.Windows.Forms.UserControl

    Public Property MyKeyBoardHook As uWindows.KeyboardHook
End Class
