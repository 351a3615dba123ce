Namespace uWindows

    ''' <summary>
    ''' 键盘钩子：挂在本程序自己的窗口上（Application.AddMessageFilter），按键时带上 Ctrl/Shift/Alt 发出 KeyDown。
    ''' 全局钩子要 user32，这里没有，所以 isGlobal 为 True 时也只挂本程序。
    ''' </summary>
    Public Class KeyboardHook
        Implements IMessageFilter

        Private Const WM_KEYDOWN As Integer = &H100
        Private Const WM_SYSKEYDOWN As Integer = &H104

        Public Event KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)

        Public Sub New(ByVal isGlobal As Boolean)
            ' Only messages from the message loop of the thread that creates the hook reach
            ' PreFilterMessage.
            Application.AddMessageFilter(Me)
        End Sub

        Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
            If m.Msg <> WM_KEYDOWN AndAlso m.Msg <> WM_SYSKEYDOWN Then Return False
            ' The low 16 bits of WParam give the key, and the current modifier state is ORed in,
            ' so Ctrl+S gives Keys.S Or Keys.Control.
            Dim e As New KeyEventArgs(CType(m.WParam.ToInt32() And &HFFFF, Keys) Or Control.ModifierKeys)
            RaiseEvent KeyDown(Me, e)
            ' A handler that sets Handled swallows the key; any other message passes through.
            Return e.Handled
        End Function
    End Class

End Namespace
