''' <summary>
''' 脚本窗口（FormChat.ScriptForm）。
''' </summary>
Public Class FormScript
    Inherits System.Windows.Forms.Form
End Class
