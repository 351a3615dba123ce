' Stand-in for the WebView2 runtime (a renderer): WebView2 runs only on Windows, so builds elsewhere use this file.
' WebView2 运行库替身（只实现程序调用到的成员）。
Namespace Microsoft.Web.WebView2.Core
    Public Class CoreWebView2Profile
        Private ReadOnly _cookieManager As CoreWebView2CookieManager

        Friend Sub New(cookieManager As CoreWebView2CookieManager)
            _cookieManager = cookieManager
        End Sub

        ''' <summary>
        ''' The stand-in keeps no cache or history, so clearing browsing data empties the
        ''' environment's cookie store (shared by every view bound to it).
        ''' </summary>
        Public Function ClearBrowsingDataAsync() As Task
            _cookieManager.DeleteAllCookies()
            Return Task.CompletedTask
        End Function
    End Class
End Namespace
