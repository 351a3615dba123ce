' 替身 (stand-in)：IE 文档的元素集合，空的。
Namespace mshtml

    Public Class HTMLElementCollection
        Implements IHTMLElementCollection

        ''' <summary>
        ''' Always empty here: length is 0, item gives Nothing, and tags gives another empty
        ''' collection.
        ''' </summary>
        Public ReadOnly Property length As Integer Implements IHTMLElementCollection.length
            Get
                Return 0
            End Get
        End Property

        Default Public ReadOnly Property item(ByVal index As Object) As Object Implements IHTMLElementCollection.item
            Get
                Return Nothing
            End Get
        End Property

        Public Function tags(ByVal tagName As Object) As Object Implements IHTMLElementCollection.tags
            Return New HTMLElementCollection()
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return New List(Of Object)().GetEnumerator()
        End Function
    End Class

End Namespace
