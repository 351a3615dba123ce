' 替身 (stand-in)：mshtml 的接口（IE 的文档对象，Windows 的 COM，这里没有）。只有程序用到的成员。
Namespace mshtml

    ''' <summary>
    ''' These interfaces declare a small subset of the real mshtml interfaces, which have many more
    ''' members.
    ''' </summary>
    Public Interface IHTMLDocument2
        ReadOnly Property frames As FramesCollection
        ReadOnly Property all As IHTMLElementCollection
        Property cookie As String
        ReadOnly Property parentWindow As IHTMLWindow2
    End Interface

    Public Interface IHTMLElementCollection
        Inherits IEnumerable
        ReadOnly Property length As Integer
        Default ReadOnly Property item(ByVal index As Object) As Object
        Function tags(ByVal tagName As Object) As Object
    End Interface

    Public Interface IHTMLWindow2
        Property name As String
        Function execScript(ByVal code As String, ByVal language As String) As Object
    End Interface

    Public Interface IHTMLElement
        Property id As String
        Property innerHTML As String
        Property outerHTML As String
    End Interface

    Public Interface IHTMLInputElement
        Property name As String
        Property value As String
        Property disabled As Boolean
        Property outerHTML As String
        Sub click()
    End Interface

    Public Interface IHTMLAnchorElement
        Property href As String
        Sub click()
    End Interface

    Public Interface IHTMLScriptElement
        Property text As String
    End Interface

End Namespace
