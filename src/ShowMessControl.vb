''' <summary>
''' 浮在页面上的提示，显示几秒后自己隐藏。
''' </summary>
Public Class ShowMessControl

    Public Sub ShowMess(ByVal msg As String)
        Label1.Text = msg
        Me.Visible = True
        Me.BringToFront()
        ' Switching the timer off and on restarts its interval, so each new message gets the full
        ' display time.
        Timer1.Enabled = False
        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        Me.Visible = False
    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click
        ' Clicking the text hides it before the timer fires.
        Me.Visible = False
    End Sub
End Class
