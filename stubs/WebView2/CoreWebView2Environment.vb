' Stand-in for the WebView2 runtime (a renderer): WebView2 runs only on Windows, so builds elsewhere use this file.
' WebView2 运行库替身（只实现程序调用到的成员）。
Namespace Microsoft.Web.WebView2.Core
    ''' <summary>
    ''' One environment is one in-memory cookie store, shared by every view bound to it. There is
    ''' no browser process or disk profile, so the folders and options are not used.
    ''' </summary>
    Public Class CoreWebView2Environment
        Friend ReadOnly CookieManager As New CoreWebView2CookieManager()

        Friend Sub New()
        End Sub

        Public Shared Function CreateAsync(Optional browserExecutableFolder As String = Nothing, Optional userDataFolder As String = Nothing, Optional options As CoreWebView2EnvironmentOptions = Nothing) As Task(Of CoreWebView2Environment)
            Return Task.FromResult(New CoreWebView2Environment())
        End Function
    End Class
End Namespace
