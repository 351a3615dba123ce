' 替身 (stand-in)：IE 的空文档（没有 DOM：集合都是空的，cookie 为 ""）。
Namespace mshtml

    Public Class HTMLDocument
        Implements IHTMLDocument2

        Public ReadOnly Property frames As FramesCollection Implements IHTMLDocument2.frames
        Public ReadOnly Property all As IHTMLElementCollection = New HTMLElementCollection() Implements IHTMLDocument2.all
        ''' <summary>
        ''' Assignment replaces the whole string here, whereas a real document.cookie assignment
        ''' adds one cookie.
        ''' </summary>
        Public Property cookie As String = "" Implements IHTMLDocument2.cookie
        Public ReadOnly Property parentWindow As IHTMLWindow2 = New HTMLWindow2() Implements IHTMLDocument2.parentWindow

        Public Sub New()
            _frames = New FramesCollection(Me)
        End Sub
    End Class

End Namespace
