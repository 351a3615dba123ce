' Stand-in for the WebView2 runtime (a renderer): WebView2 runs only on Windows, so builds elsewhere use this file.
' WebView2 运行库替身（只实现程序调用到的成员）。
Namespace Microsoft.Web.WebView2.Core
    ''' <summary>
    ''' Returned by GetDeferral. No page script waits for the dialog's answer here, so Complete has
    ''' nothing to release.
    ''' </summary>
    Public Class CoreWebView2Deferral
        Friend Sub New()
        End Sub

        Public Sub Complete()
        End Sub
    End Class
End Namespace
