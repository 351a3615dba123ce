' Stand-in for the WebView2 runtime (a renderer): WebView2 runs only on Windows, so builds elsewhere use this file.
' WebView2 运行库替身（只实现程序调用到的成员）。
Namespace Microsoft.Web.WebView2.Core
    Public Class CoreWebView2FrameCreatedEventArgs
        Inherits EventArgs

        Private ReadOnly _frame As CoreWebView2Frame

        Friend Sub New(frame As CoreWebView2Frame)
            _frame = frame
        End Sub

        Public ReadOnly Property Frame As CoreWebView2Frame
            Get
                Return _frame
            End Get
        End Property
    End Class
End Namespace
