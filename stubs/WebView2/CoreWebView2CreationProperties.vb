' Stand-in for the WebView2 runtime (a renderer): WebView2 runs only on Windows, so builds elsewhere use this file.
' WebView2 运行库替身（只实现程序调用到的成员）。
Namespace Microsoft.Web.WebView2.WinForms
    ''' <summary>The designer sets the control's CreationProperties to Nothing; no member is used.</summary>
    Public Class CoreWebView2CreationProperties
    End Class
End Namespace
