' Stand-in for the WebView2 runtime (a renderer): WebView2 runs only on Windows, so builds elsewhere use this file.
' WebView2 运行库替身（只实现程序调用到的成员）。
Namespace Microsoft.Web.WebView2.Core
    ''' <summary>Kept values only: the stand-in has no dev tools, autofill or status bar to switch.</summary>
    Public Class CoreWebView2Settings
        Friend Sub New()
            AreDevToolsEnabled = True
            IsPasswordAutosaveEnabled = False
            IsGeneralAutofillEnabled = True
            IsStatusBarEnabled = True
        End Sub

        Public Property AreDevToolsEnabled As Boolean
        Public Property IsPasswordAutosaveEnabled As Boolean
        Public Property IsGeneralAutofillEnabled As Boolean
        Public Property IsStatusBarEnabled As Boolean
    End Class
End Namespace
