''' <summary>
''' 输入一个值的小对话框（Label1 提示，TextBox1 输入，Button1 确定）。
''' </summary>
Public Class FormInputBox

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
