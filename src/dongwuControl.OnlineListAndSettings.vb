Partial Public Class dongwuControl
    Inherits System.Windows.Forms.UserControl

    Public Delegate Function getNameListDele(i As Integer) As String

    ''' <summary>
    ''' Shared signature for the add-or-update and prune routines, so either can be passed to
    ''' Invoke.
    ''' </summary>
    Delegate Sub setTLListDele(lis As String)
    ''' <summary>
    ''' Takes "name:value", for example "alice:3". If alice already has a row, its second column
    ''' becomes 3; otherwise a new row is added.
    ''' </summary>
    Private Sub setTLListDo(lis As String)
        Dim info As String() = Split(lis, ":")

        ' The special name 大家 does not go into the list; its value is shown in Label27.
        If info(0) = "大家" Then
            Label27.Text = info(1)
        Else
            'updateTL
            For Each item In ListView1.Items
                If item.SubItems(0).Text = info(0) Then
                    item.SubItems(1).Text = info(1)
                    Exit Sub
                End If
            Next

            Dim LvItem As New ListViewItem
            LvItem.SubItems(0).Text = info(0)     '第一列
            LvItem.SubItems.Add(info(1))          '第二列

            ListView1.Items.Add(LvItem)

        End If

    End Sub

    ''' <summary>
    ''' Invoke runs the update on the control's UI thread and waits for it to finish, so other
    ''' threads can call this.
    ''' </summary>
    Public Sub setTLList(lis As String)
        Dim d1 = New setTLListDele(AddressOf setTLListDo)
        Me.Invoke(d1, {lis})
    End Sub

    ''' <summary>
    ''' Passes a colon-separated list of names that are still online to clearTLlistDo on the UI
    ''' thread.
    ''' </summary>
    Public Sub clearTLlist(online As String)
        Dim d1 = New setTLListDele(AddressOf clearTLlistDo)
        Me.Invoke(d1, {online})
    End Sub

    Public Sub clearTLlistDo(lis As String)
        Dim info As String() = Split(lis, ":")

        ' The loop runs backwards so that removing a row does not shift the rows not yet checked.
        ' With online "a:b", rows a, c and b become a and b.
        For i = ListView1.Items.Count - 1 To 0 Step -1
            Dim str As String
            str = ListView1.Items(i).SubItems(0).Text
            Dim find As Boolean = False
            For Each s In info
                If str = s Then
                    find = True
                    Exit For
                End If
            Next
            If find = False Then
                ListView1.Items.Remove(ListView1.Items.Item(i))
            End If

        Next
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox13.TextChanged, TextBox12.TextChanged, TextBox11.TextChanged, TextBox10.TextChanged, TextBox9.TextChanged, TextBox8.TextChanged, TextBox7.TextChanged, TextBox6.TextChanged, TextBox5.TextChanged, TextBox4.TextChanged, TextBox3.TextChanged, TextBox2.TextChanged, TextBox1.TextChanged, TextBox24.TextChanged, TextBox23.TextChanged, TextBox22.TextChanged, TextBox21.TextChanged, TextBox20.TextChanged, TextBox19.TextChanged, TextBox18.TextChanged, TextBox17.TextChanged, TextBox16.TextChanged, TextBox15.TextChanged, TextBox14.TextChanged, TextBox25.TextChanged
        Try


            If isInit = False Then Exit Sub
            Dim txtBox As TextBox = CType(sender, TextBox)
            Dim n As String = txtBox.Text
            ' Saves the text under "dongwu_control_hotkey_" plus the box name, then refreshes the
            ' chat form's button names. Any exception is caught and ignored.
            ini_r_w("", "dongwu_control_hotkey_" & txtBox.Name.ToString, 0, n, 1)
            formchat.updateButtName()
        Catch ex As Exception


        End Try
    End Sub
    ''' <summary>
    ''' Downloads the online page and returns every name found between "parent.sw('(" and ")')". An
    ''' empty page yields an empty array.
    ''' </summary>
    Function getOnlineNameList() As String()
        Dim infoM() As String = {}
        Randomize()
        Dim randm = Int(Rnd() * 1000000)

        ' A random query number makes each request URL differ.
        Dim data As String = formchat.SockExe2("/chat/online.asp?" & randm, "GET", "", "http://%host%/chat/jhchat.asp", "", 5)
        Dim i As Integer = 1
        While i > 0
            i = InStr(i, data, "parent.sw('(")
            If i > 0 Then
                Dim j = InStr(i, data, ")')")
                ' The name starts just after the 12-character marker. With the marker at position
                ' 5, it starts at 17 and runs up to j.
                Dim name As String = Mid(data, i + "parent.sw('(".Length, j - (i + "parent.sw('(".Length))
                ' Grows the array by one slot and keeps the earlier names.
                ReDim Preserve infoM(infoM.Length)
                infoM(infoM.Length - 1) = name
                ' The next search starts at the closing marker, so each entry is read once.
                i = j
            End If
        End While
        Return infoM
    End Function

    ''' <summary>
    ''' Copies the first selected user's name into the lock panel's text box.
    ''' </summary>
    Private Sub ListView1_Click(sender As Object, e As EventArgs) Handles ListView1.Click
        For Each item As ListViewItem In ListView1.SelectedItems
            UserDongwuLock1.TextBox1.Text = item.SubItems(0).Text
            Exit For
        Next
    End Sub

    Private Sub ListView1_ColumnWidthChanging(sender As Object, e As ColumnWidthChangingEventArgs) Handles ListView1.ColumnWidthChanging
        ' Cancels every resize and restores the current width, so column widths stay fixed.
        e.Cancel = True
        e.NewWidth = ListView1.Columns(e.ColumnIndex).Width
    End Sub

    ''' <summary>
    ''' Toggles the group box, widens or narrows the control by its width, and starts or stops the
    ''' lock panel's updates to match.
    ''' </summary>
    Sub GroupBoxShow()
        If Me.GroupBox1.Visible = False Then
            GroupBox1.Visible = True
            Me.Width += GroupBox1.Width
            UserDongwuLock1.startUpdateTL()
        Else
            GroupBox1.Visible = False
            Me.Width -= GroupBox1.Width
            UserDongwuLock1.stopUpdateTL()

        End If
    End Sub
    Private Sub GroupBox1_Enter(sender As Object, e As EventArgs) Handles GroupBox1.Enter

    End Sub
    Private Sub Button0_Click(sender As Object, e As EventArgs) Handles Button0.Click
        ' Opens the dialog modally; the chat form refreshes only after it closes.
        Dim k = New Formkjmd
        k.ShowDialog()
        formchat.updateKjmdName()
    End Sub

    Private Sub Button17_Click(sender As Object, e As EventArgs) Handles Button17.Click
        Dim k = New FormHuifangSet
        k.dongwulock = UserDongwuLock1
        k.ShowDialog()
        formchat.huifangInit()
    End Sub


    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged, CheckBox2.CheckedChanged, CheckBox3.CheckedChanged, CheckBox4.CheckedChanged, CheckBox5.CheckedChanged, CheckBox6.CheckedChanged, CheckBox7.CheckedChanged, CheckBox8.CheckedChanged, CheckBox9.CheckedChanged, CheckBox10.CheckedChanged, CheckBox11.CheckedChanged, CheckBox12.CheckedChanged
        If isInit = False Then Exit Sub
        Dim c As CheckBox = CType(sender, CheckBox)
        ' A Boolean converted to a String is stored as "True" or "False".
        Dim n As String = c.Checked
        Dim name As String = c.Name.ToString
        ini_r_w("", "dongwu_control_hotkey_" & name, 0, n, 1)
        ' Names that start with "CheckBox_kjyc" refresh that feature only. Other boxes refresh
        ' button names and, when unchecked, pass the name minus "CheckBox" (for example "5" from
        ' "CheckBox5") to tryStopKjzd.
        If Microsoft.VisualBasic.Left(name, 13) = "CheckBox_kjyc" Then
            formchat.updateKjyc()
        Else
            formchat.updateButtName()
            If c.Checked = False Then
                formchat.tryStopKjzd(Replace(name, "CheckBox", ""))
            End If
        End If
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged, ComboBox2.SelectedIndexChanged, ComboBox3.SelectedIndexChanged, ComboBox4.SelectedIndexChanged, ComboBox5.SelectedIndexChanged, ComboBox6.SelectedIndexChanged, ComboBox7.SelectedIndexChanged, ComboBox8.SelectedIndexChanged, ComboBox9.SelectedIndexChanged, ComboBox10.SelectedIndexChanged, ComboBox11.SelectedIndexChanged, ComboBox12.SelectedIndexChanged
        If isInit = False Then Exit Sub
        Dim txtBox As ComboBox = CType(sender, ComboBox)
        Dim n As String = txtBox.Text
        ini_r_w("", "dongwu_control_hotkey_" & txtBox.Name.ToString, 0, n, 1)

    End Sub

    Private Sub Button_clearWeb_Click(sender As Object, e As EventArgs) Handles Button_clearWeb.Click
        formchat.ClearWebView2Cache()
    End Sub
End Class
