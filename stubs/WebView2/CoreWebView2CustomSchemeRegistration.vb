' Stand-in for the WebView2 runtime (a renderer): WebView2 runs only on Windows, so builds elsewhere use this file.
' WebView2 运行库替身（只实现程序调用到的成员）。
Namespace Microsoft.Web.WebView2.Core
    ''' <summary>
    ''' Only the type of CoreWebView2EnvironmentOptions' customSchemeRegistrations parameter, which
    ''' the program passes as Nothing; the stand-in registers no schemes.
    ''' </summary>
    Public Class CoreWebView2CustomSchemeRegistration
        Friend Sub New()
        End Sub
    End Class
End Namespace
