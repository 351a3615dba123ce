' Stand-in for the WebView2 runtime (a renderer): WebView2 runs only on Windows, so builds elsewhere use this file.
' WebView2 运行库替身（只实现程序调用到的成员）。
Namespace Microsoft.Web.WebView2.Core
    ''' <summary>
    ''' Kept values only: the stand-in starts no browser process, so the language, version and
    ''' scheme parameters are taken and dropped.
    ''' </summary>
    Public Class CoreWebView2EnvironmentOptions
        Public Sub New(Optional additionalBrowserArguments As String = Nothing, Optional language As String = Nothing, Optional targetCompatibleBrowserVersion As String = Nothing, Optional allowSingleSignOnUsingOSPrimaryAccount As Boolean = False, Optional customSchemeRegistrations As List(Of CoreWebView2CustomSchemeRegistration) = Nothing)
            Me.AdditionalBrowserArguments = additionalBrowserArguments
            Me.AllowSingleSignOnUsingOSPrimaryAccount = allowSingleSignOnUsingOSPrimaryAccount
        End Sub

        Public Property AdditionalBrowserArguments As String
        Public Property AllowSingleSignOnUsingOSPrimaryAccount As Boolean
    End Class
End Namespace
