Public Class FormHuifangSet
    ''' <summary>
    ''' Set by whoever opens the dialog; when it is left Nothing, Save only writes the four settings
    ''' and skips the reload.
    ''' </summary>
    Public dongwulock As UserDongwuLock
    Private Sub FormHuifangSet_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TextBox1.Text = ini_r_user("dongwu_huifang", "", False)
        TextBox2.Text = ini_r_user("dongwu_huanfang", "", False)
        ' These key names match the ones Button1_Click writes. Only the two command fields fall
        ' back to preset commands when no value is stored.
        TextBox3.Text = ini_r_user("dongwu_huifangdo", "/练功$ 拼命", False)
        TextBox4.Text = ini_r_user("dongwu_huanfangdo", "/练功$ 闭关", False)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ini_r_w_user("", "dongwu_huifang", "0", TextBox1.Text, 1)
        ini_r_w_user("", "dongwu_huanfang", "0", TextBox2.Text, 1)
        ini_r_w_user("", "dongwu_huifangdo", "0", TextBox3.Text, 1)
        ini_r_w_user("", "dongwu_huanfangdo", "0", TextBox4.Text, 1)
        ' All four values are written before this reload so that it picks up the new settings.
        If dongwulock IsNot Nothing Then
            dongwulock.huifangInit()
            dongwulock.sendAllCmd("ini", "")
        End If

        Me.Close()
    End Sub
End Class
