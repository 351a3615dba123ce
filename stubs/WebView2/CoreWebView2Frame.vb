' Stand-in for the WebView2 runtime (a renderer): WebView2 runs only on Windows, so builds elsewhere use this file.
' WebView2 运行库替身（只实现程序调用到的成员）。
Namespace Microsoft.Web.WebView2.Core
    ''' <summary>
    ''' A named frame of the loaded page. It lives until the view navigates again. There is no
    ''' script engine: a script is only recorded (console and ScriptLog) and gives "null".
    ''' </summary>
    Public Class CoreWebView2Frame
        ''' <summary>Every script handed to ExecuteScriptAsync (frames and views), in order. Lock it to read.</summary>
        Public Shared ReadOnly ScriptLog As New List(Of String)

        Private ReadOnly _name As String
        Private _destroyed As Boolean

        Public Event NavigationCompleted As EventHandler(Of CoreWebView2NavigationCompletedEventArgs)
        Public Event Destroyed As EventHandler(Of Object)

        Friend Sub New(name As String)
            _name = name
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return _name
            End Get
        End Property

        Public Function ExecuteScriptAsync(javaScript As String) As Task(Of String)
            Return Record("frame " & _name, javaScript)
        End Function

        ''' <summary>1 once the frame's page is gone (as the real runtime, an Integer), else 0.</summary>
        Public Function IsDestroyed() As Integer
            Return IIf(_destroyed, 1, 0)
        End Function

        Friend Shared Function Record(where As String, javaScript As String) As Task(Of String)
            Console.WriteLine("[WebView2 stand-in] script in " & where & ": " & javaScript)
            SyncLock ScriptLog
                ScriptLog.Add(javaScript)
            End SyncLock
            Return Task.FromResult("null")
        End Function

        Friend Sub Destroy()
            _destroyed = True
            RaiseEvent Destroyed(Me, Nothing)
        End Sub

        Friend Sub OnNavigationCompleted(e As CoreWebView2NavigationCompletedEventArgs)
            RaiseEvent NavigationCompleted(Me, e)
        End Sub
    End Class
End Namespace
