''' <summary>
''' 控件的扩展方法。
''' </summary>
Public Module ControlExtensions

    ''' <summary>
    ''' 所有层级的子控件（先父后子）。
    ''' </summary>
    <Runtime.CompilerServices.Extension()>
    Public Function Descendants(ByVal parent As Control) As IEnumerable(Of Control)
        Dim list As New List(Of Control)
        ' Each child is added before its own descendants and before its next sibling. A control
        ' with no children yields an empty list.
        For Each c As Control In parent.Controls
            list.Add(c)
            list.AddRange(c.Descendants())
        Next
        Return list
    End Function

End Module
