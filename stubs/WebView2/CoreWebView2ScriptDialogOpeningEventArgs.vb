' Stand-in for the WebView2 runtime (a renderer): WebView2 runs only on Windows, so builds elsewhere use this file.
' WebView2 运行库替身（只实现程序调用到的成员）。
Namespace Microsoft.Web.WebView2.Core
    ''' <summary>
    ''' One alert/confirm/prompt found in a loaded page. Uri is the URL of the page (or frame)
    ''' whose text held the call.
    ''' </summary>
    Public Class CoreWebView2ScriptDialogOpeningEventArgs
        Inherits EventArgs

        Private ReadOnly _uri As String
        Private ReadOnly _kind As CoreWebView2ScriptDialogKind
        Private ReadOnly _message As String
        Private ReadOnly _defaultText As String

        Friend Sub New(uri As String, kind As CoreWebView2ScriptDialogKind, message As String, defaultText As String)
            _uri = uri
            _kind = kind
            _message = message
            _defaultText = defaultText
            ResultText = ""
        End Sub

        Public ReadOnly Property Uri As String
            Get
                Return _uri
            End Get
        End Property

        Public ReadOnly Property Kind As CoreWebView2ScriptDialogKind
            Get
                Return _kind
            End Get
        End Property

        Public ReadOnly Property Message As String
            Get
                Return _message
            End Get
        End Property

        Public ReadOnly Property DefaultText As String
            Get
                Return _defaultText
            End Get
        End Property

        Public Property ResultText As String

        ' 没有脚本引擎等待答复，接受与否都不改变什么
        Public Sub Accept()
        End Sub

        Public Function GetDeferral() As CoreWebView2Deferral
            Return New CoreWebView2Deferral()
        End Function
    End Class
End Namespace
