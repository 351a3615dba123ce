' Stand-in for the WebView2 runtime (a renderer): WebView2 runs only on Windows, so builds elsewhere use this file.
' WebView2 运行库替身（只实现程序调用到的成员）。
Namespace Microsoft.Web.WebView2.Core
    Public Class CoreWebView2Cookie
        Private ReadOnly _name As String
        Private ReadOnly _domain As String
        Private ReadOnly _path As String

        Friend Sub New(name As String, value As String, domain As String, path As String)
            _name = name
            Me.Value = value
            _domain = domain
            _path = path
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return _name
            End Get
        End Property

        Public Property Value As String

        Public ReadOnly Property Domain As String
            Get
                Return _domain
            End Get
        End Property

        Public ReadOnly Property Path As String
            Get
                Return _path
            End Get
        End Property
    End Class
End Namespace
