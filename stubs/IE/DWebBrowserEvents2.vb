' 替身 (stand-in)：IE 浏览器控件的事件参数和事件类型（Windows 的 COM，这里没有）。
Namespace AxSHDocVw

    Public Delegate Sub DWebBrowserEvents2_BeforeNavigate2EventHandler(ByVal sender As Object, ByVal e As DWebBrowserEvents2_BeforeNavigate2Event)
    Public Delegate Sub DWebBrowserEvents2_NavigateComplete2EventHandler(ByVal sender As Object, ByVal e As DWebBrowserEvents2_NavigateComplete2Event)
    Public Delegate Sub DWebBrowserEvents2_DocumentCompleteEventHandler(ByVal sender As Object, ByVal e As DWebBrowserEvents2_DocumentCompleteEvent)
    Public Delegate Sub DWebBrowserEvents2_TitleChangeEventHandler(ByVal sender As Object, ByVal e As DWebBrowserEvents2_TitleChangeEvent)
    Public Delegate Sub DWebBrowserEvents2_NewWindow2EventHandler(ByVal sender As Object, ByVal e As DWebBrowserEvents2_NewWindow2Event)
    Public Delegate Sub DWebBrowserEvents2_WindowClosingEventHandler(ByVal sender As Object, ByVal e As DWebBrowserEvents2_WindowClosingEvent)

    ''' <summary>
    ''' Only pDisp, uRL and cancel exist here. The interop class also carries flags,
    ''' targetFrameName, postData and headers.
    ''' </summary>
    Public Class DWebBrowserEvents2_BeforeNavigate2Event
        Public pDisp As Object
        Public uRL As Object
        Public cancel As Boolean
        Public Sub New(ByVal pDisp As Object, ByVal uRL As Object)
            Me.pDisp = pDisp
            Me.uRL = uRL
        End Sub
    End Class

    Public Class DWebBrowserEvents2_NavigateComplete2Event
        Public pDisp As Object
        Public uRL As Object
        Public Sub New(ByVal pDisp As Object, ByVal uRL As Object)
            Me.pDisp = pDisp
            Me.uRL = uRL
        End Sub
    End Class

    Public Class DWebBrowserEvents2_DocumentCompleteEvent
        Public pDisp As Object
        Public uRL As Object
        Public Sub New(ByVal pDisp As Object, ByVal uRL As Object)
            Me.pDisp = pDisp
            Me.uRL = uRL
        End Sub
    End Class

    Public Class DWebBrowserEvents2_TitleChangeEvent
        Public text As String
        Public Sub New(ByVal text As String)
            Me.text = text
        End Sub
    End Class

    Public Class DWebBrowserEvents2_NewWindow2Event
        Public ppDisp As Object
        Public cancel As Boolean
    End Class

    Public Class DWebBrowserEvents2_WindowClosingEvent
        Public isChildWindow As Boolean
        Public cancel As Boolean
    End Class

End Namespace
