' 替身 (stand-in)：IE 文档的框架集合，空的。
Namespace mshtml

    Public Class FramesCollection
        Public ReadOnly Property Document As Object
        ''' <summary>
        ''' Always zero here. A real document reports its frame count.
        ''' </summary>
        Public ReadOnly Property length As Integer = 0

        Public Sub New(ByVal doc As HTMLDocument)
            _Document = doc
        End Sub
    End Class

End Namespace
