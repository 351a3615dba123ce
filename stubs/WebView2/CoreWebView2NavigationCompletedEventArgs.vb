' Stand-in for the WebView2 runtime (a renderer): WebView2 runs only on Windows, so builds elsewhere use this file.
' WebView2 运行库替身（只实现程序调用到的成员）。
Namespace Microsoft.Web.WebView2.Core
    Public Class CoreWebView2NavigationCompletedEventArgs
        Inherits EventArgs

        Private ReadOnly _isSuccess As Boolean
        Private ReadOnly _httpStatusCode As Integer
        Private ReadOnly _navigationId As ULong

        Friend Sub New(isSuccess As Boolean, httpStatusCode As Integer, navigationId As ULong)
            _isSuccess = isSuccess
            _httpStatusCode = httpStatusCode
            _navigationId = navigationId
        End Sub

        Public ReadOnly Property IsSuccess As Boolean
            Get
                Return _isSuccess
            End Get
        End Property

        ''' <summary>The reply's status, 0 when no reply came (or nothing was requested).</summary>
        Public ReadOnly Property HttpStatusCode As Integer
            Get
                Return _httpStatusCode
            End Get
        End Property

        Public ReadOnly Property NavigationId As ULong
            Get
                Return _navigationId
            End Get
        End Property
    End Class
End Namespace
