''' <summary>
''' 话题窗口，ChatWinSet 按设置 &lt;帐号&gt;_zt_window_show 显示或隐藏。
''' </summary>
Public Class MyZTControl
    Inherits System.Windows.Forms.UserControl
End Class
