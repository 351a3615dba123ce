' 替身 (stand-in)：IE 文档的窗口，没有脚本引擎，execScript 什么都不做。
Namespace mshtml

    Public Class HTMLWindow2
        Implements IHTMLWindow2

        Public Property name As String = "" Implements IHTMLWindow2.name

        ''' <summary>
        ''' Only logs the code; nothing runs.
        ''' </summary>
        Public Function execScript(ByVal code As String, ByVal language As String) As Object Implements IHTMLWindow2.execScript
            Console.WriteLine("IE替身 execScript: " & code)
            Return Nothing
        End Function
    End Class

End Namespace
