' 替身 (stand-in)：IE 浏览器控件（Windows 的 COM 控件，这里没有）。没有渲染：导航时只按顺序发出事件，文档是空的。
Namespace AxSHDocVw

    Public Class AxWebBrowser
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Private history As New List(Of String)
        Private pos As Integer = -1

        Public Event BeforeNavigate2 As DWebBrowserEvents2_BeforeNavigate2EventHandler
        Public Event NavigateComplete2 As DWebBrowserEvents2_NavigateComplete2EventHandler
        Public Event DocumentComplete As DWebBrowserEvents2_DocumentCompleteEventHandler
        Public Event TitleChange As DWebBrowserEvents2_TitleChangeEventHandler
        Public Event NewWindow2 As DWebBrowserEvents2_NewWindow2EventHandler
        Public Event WindowClosing As DWebBrowserEvents2_WindowClosingEventHandler

        Public Property OcxState As AxHost.State
        Public Property RegisterAsBrowser As Boolean
        Public ReadOnly Property LocationURL As String = ""
        Public ReadOnly Property Document As Object = New mshtml.HTMLDocument()

        Public ReadOnly Property Application As Object
            Get
                Return Me
            End Get
        End Property

        Public Sub Navigate(ByVal URL As String)
            If Go(URL) Then
                If pos < history.Count - 1 Then history.RemoveRange(pos + 1, history.Count - pos - 1)
                history.Add(URL)
                pos = history.Count - 1
            End If
        End Sub

        Public Sub Navigate2(ByVal URL As Object)
            Navigate(CStr(URL))
        End Sub

        Public Sub GoBack()
            If pos > 0 AndAlso Go(history(pos - 1)) Then pos -= 1
        End Sub

        Public Sub GoForward()
            If pos < history.Count - 1 AndAlso Go(history(pos + 1)) Then pos += 1
        End Sub

        Public Overrides Sub Refresh()
            If pos >= 0 Then Go(history(pos))
            MyBase.Refresh()
        End Sub

        ''' <summary>
        ''' BeforeNavigate2（可取消），然后 NavigateComplete2、DocumentComplete、TitleChange，文档换成新的空文档。
        ''' </summary>
        Private Function Go(ByVal url As String) As Boolean
            ' Everything here runs synchronously before Navigate returns, and nothing is fetched
            ' or rendered. The real control loads pages asynchronously and raises
            ' NavigateComplete2 and DocumentComplete later, and its TitleChange carries the page
            ' title rather than the URL.
            Dim e As New DWebBrowserEvents2_BeforeNavigate2Event(Me, url)
            RaiseEvent BeforeNavigate2(Me, e)
            If e.cancel Then Return False
            _LocationURL = url
            _Document = New mshtml.HTMLDocument()
            RaiseEvent NavigateComplete2(Me, New DWebBrowserEvents2_NavigateComplete2Event(Me, url))
            RaiseEvent DocumentComplete(Me, New DWebBrowserEvents2_DocumentCompleteEvent(Me, url))
            RaiseEvent TitleChange(Me, New DWebBrowserEvents2_TitleChangeEvent(url))
            Return True
        End Function

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
