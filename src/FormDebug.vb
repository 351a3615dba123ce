''' <summary>
''' Debug output window whose text can be appended or cleared, and whose SSADD flag is toggled from
''' its context menu.
''' </summary>
Public Class FormDebug
    ''' <summary>
    ''' Set by the pause and allow menu items; addmsg and addmsgok2 do not read it.
    ''' </summary>
    Public SSADD As Boolean = True

    Public Delegate Sub addmsgok(ByVal msg As String)

    Private Sub 清除ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 清除ToolStripMenuItem.Click
        RichTextBox1.Text = ""
    End Sub

    Public Sub addmsgok2(ByVal msg As String)
        RichTextBox1.AppendText(msg)
    End Sub

    Public Sub addmsg(ByVal msg As String)
        RichTextBox1.AppendText(msg)
    End Sub

    ''' <summary>
    ''' Cancels the close and only hides the window, so the same instance and its text remain
    ''' available to show again.
    ''' </summary>
    Private Sub FormDebug_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        e.Cancel = True
        Me.Visible = False
    End Sub

    Private Sub FormDebug_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub 暂停添加ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 暂停添加ToolStripMenuItem.Click
        SSADD = False
    End Sub

    Private Sub 允许添加ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 允许添加ToolStripMenuItem.Click
        SSADD = True
    End Sub
End Class
