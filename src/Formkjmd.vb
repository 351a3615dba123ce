''' <summary>
''' 名单设置：快捷名单一行一个名字，存在设置 dongwu_lock_kjmdstr，聊天窗口的 Panel8 显示它。
''' </summary>
Public Class Formkjmd

    ''' <summary>
    ''' Shows the saved list, or an empty box when the setting is absent.
    ''' </summary>
    Private Sub Formkjmd_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TextBox1.Text = ini_r("dongwu_lock_kjmdstr", "", False)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' 各行统一用 vbCrLf 分开，updateKjmdName 按它拆分
        Dim names As String = Replace(Replace(Trim(TextBox1.Text), vbCrLf, vbLf), vbLf, vbCrLf)
        ' Goes into the part of config.ini before any section header, which is where Load reads it
        ' back from.
        ini_r_w("", "dongwu_lock_kjmdstr", "", names, 1)
        Me.Close()
    End Sub
End Class
