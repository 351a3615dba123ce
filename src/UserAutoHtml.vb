''' <summary>
''' 聊天窗口上的自动页面面板。
''' </summary>
Public Class UserAutoHtml
    Inherits System.Windows.Forms.UserControl
End Class
