' Stand-in for the WebView2 runtime (a renderer): WebView2 runs only on Windows, so builds elsewhere use this file.
' WebView2 运行库替身（只实现程序调用到的成员）。
Namespace Microsoft.Web.WebView2.Core
    Public Enum CoreWebView2ScriptDialogKind
        Alert = 0
        Confirm = 1
        Prompt = 2
        Beforeunload = 3
    End Enum
End Namespace
