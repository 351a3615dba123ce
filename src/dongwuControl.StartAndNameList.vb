Partial Public Class dongwuControl
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Gives the companion panel UserDongwuLock1 the chat window and a back-reference to this
    ''' panel, then starts its two timers. The references and the timestamp are set before either
    ''' timer is enabled. The panel then hides itself and loads its saved settings.
    ''' </summary>
    Public Sub FormStart(win As FormChat)
        formchat = win
        UserDongwuLock1.formchat = win
        UserDongwuLock1.Timer1.Enabled = True
        UserDongwuLock1.dwcontrol = Me
        ' huifangEventLasttime gets the current time immediately before huifangInterval is
        ' enabled.
        UserDongwuLock1.huifangEventLasttime = Now
        UserDongwuLock1.huifangInterval.Enabled = True

        ' The panel stays hidden until something sets Visible back to True; a double-click hides
        ' it again.
        Me.Visible = False
        oninit()

    End Sub
    ''' <summary>
    ''' Fills the controls from the settings file. Each key is "dongwu_control_hotkey_" plus the
    ''' lower-cased control name, so TextBox10039 reads "dongwu_control_hotkey_textbox10039".
    ''' Missing keys leave text boxes and combo boxes empty and checkboxes unchecked. Checkbox
    ''' values are strings converted implicitly to Boolean, so a stored value other than True or
    ''' False text raises an InvalidCastException.
    ''' </summary>
    Sub oninit()
        ' Only direct children of GroupBox4 are visited; controls nested in another container
        ' inside it are skipped.
        For Each ctrl As Control In GroupBox4.Controls
            If TypeOf ctrl Is TextBox Then
                Dim textBox As TextBox = CType(ctrl, TextBox)
                textBox.Text = ini_r("dongwu_control_hotkey_" & LCase(textBox.Name), "", False)
                ' The handler is attached after the stored value is assigned, so loading the value
                ' does not run TextBox1_TextChanged for this box.
                AddHandler textBox.TextChanged, AddressOf TextBox1_TextChanged
            ElseIf TypeOf ctrl Is CheckBox Then
                Dim checkBox As CheckBox = CType(ctrl, CheckBox)
                checkBox.Checked = ini_r("dongwu_control_hotkey_" & LCase(checkBox.Name), "False", False)
                AddHandler checkBox.CheckedChanged, AddressOf CheckBox1_CheckedChanged
            ElseIf TypeOf ctrl Is ComboBox Then
                Dim comboBox As ComboBox = CType(ctrl, ComboBox)
                ' Setting Text rather than SelectedIndex restores free-typed values too;
                ' SelectedIndexChanged is hooked only afterwards.
                comboBox.Text = ini_r("dongwu_control_hotkey_" & LCase(comboBox.Name), "", False)
                AddHandler comboBox.SelectedIndexChanged, AddressOf ComboBox1_SelectedIndexChanged
            End If
        Next

        ' Uses the same key prefix as GroupBox4, so a control name shared by both groups would
        ' read the same key.
        For Each ctrl As Control In GroupBox5.Controls
            If TypeOf ctrl Is TextBox Then
                Dim textBox As TextBox = CType(ctrl, TextBox)
                textBox.Text = ini_r("dongwu_control_hotkey_" & LCase(textBox.Name), "", False)
                AddHandler textBox.TextChanged, AddressOf TextBox1_TextChanged
            ElseIf TypeOf ctrl Is CheckBox Then
                Dim checkBox As CheckBox = CType(ctrl, CheckBox)
                checkBox.Checked = ini_r("dongwu_control_hotkey_" & LCase(checkBox.Name), "False", False)
                AddHandler checkBox.CheckedChanged, AddressOf CheckBox1_CheckedChanged
            ElseIf TypeOf ctrl Is ComboBox Then
                Dim comboBox As ComboBox = CType(ctrl, ComboBox)
                comboBox.Text = ini_r("dongwu_control_hotkey_" & LCase(comboBox.Name), "", False)
                AddHandler comboBox.SelectedIndexChanged, AddressOf ComboBox1_SelectedIndexChanged
            End If
        Next

        ' These controls are assigned by name with literal keys that match the lower-cased-name
        ' scheme above. Unlike the loops, no handlers are attached here.
        TextBox1.Text = ini_r("dongwu_control_hotkey_textbox1", "", False)
        TextBox2.Text = ini_r("dongwu_control_hotkey_textbox2", "", False)
        TextBox3.Text = ini_r("dongwu_control_hotkey_textbox3", "", False)
        TextBox4.Text = ini_r("dongwu_control_hotkey_textbox4", "", False)
        TextBox5.Text = ini_r("dongwu_control_hotkey_textbox5", "", False)
        TextBox6.Text = ini_r("dongwu_control_hotkey_textbox6", "", False)
        TextBox7.Text = ini_r("dongwu_control_hotkey_textbox7", "", False)
        TextBox8.Text = ini_r("dongwu_control_hotkey_textbox8", "", False)
        TextBox9.Text = ini_r("dongwu_control_hotkey_textbox9", "", False)
        TextBox10.Text = ini_r("dongwu_control_hotkey_textbox10", "", False)
        TextBox11.Text = ini_r("dongwu_control_hotkey_textbox11", "", False)
        TextBox12.Text = ini_r("dongwu_control_hotkey_textbox12", "", False)
        TextBox13.Text = ini_r("dongwu_control_hotkey_textbox13", "", False)
        TextBox14.Text = ini_r("dongwu_control_hotkey_textbox14", "", False)
        TextBox15.Text = ini_r("dongwu_control_hotkey_textbox15", "", False)
        TextBox16.Text = ini_r("dongwu_control_hotkey_textbox16", "", False)
        TextBox17.Text = ini_r("dongwu_control_hotkey_textbox17", "", False)
        TextBox18.Text = ini_r("dongwu_control_hotkey_textbox18", "", False)
        TextBox19.Text = ini_r("dongwu_control_hotkey_textbox19", "", False)
        TextBox20.Text = ini_r("dongwu_control_hotkey_textbox20", "", False)
        TextBox21.Text = ini_r("dongwu_control_hotkey_textbox21", "", False)
        TextBox22.Text = ini_r("dongwu_control_hotkey_textbox22", "", False)
        TextBox23.Text = ini_r("dongwu_control_hotkey_textbox23", "", False)
        TextBox24.Text = ini_r("dongwu_control_hotkey_textbox24", "", False)
        TextBox25.Text = ini_r("dongwu_control_hotkey_textbox25", "", False)
        ' The same string-to-Boolean conversion applies as in the loops.
        CheckBox1.Checked = ini_r("dongwu_control_hotkey_checkbox1", "False", False)
        CheckBox2.Checked = ini_r("dongwu_control_hotkey_checkbox2", "False", False)
        CheckBox3.Checked = ini_r("dongwu_control_hotkey_checkbox3", "False", False)
        CheckBox4.Checked = ini_r("dongwu_control_hotkey_checkbox4", "False", False)
        CheckBox5.Checked = ini_r("dongwu_control_hotkey_checkbox5", "False", False)
        CheckBox6.Checked = ini_r("dongwu_control_hotkey_checkbox6", "False", False)
        CheckBox7.Checked = ini_r("dongwu_control_hotkey_checkbox7", "False", False)
        CheckBox8.Checked = ini_r("dongwu_control_hotkey_checkbox8", "False", False)
        CheckBox9.Checked = ini_r("dongwu_control_hotkey_checkbox9", "False", False)
        CheckBox10.Checked = ini_r("dongwu_control_hotkey_checkbox10", "False", False)
        CheckBox11.Checked = ini_r("dongwu_control_hotkey_checkbox11", "False", False)
        CheckBox12.Checked = ini_r("dongwu_control_hotkey_checkbox12", "False", False)
        ComboBox1.Text = ini_r("dongwu_control_hotkey_combobox1", "", False)
        ComboBox2.Text = ini_r("dongwu_control_hotkey_combobox2", "", False)
        ComboBox3.Text = ini_r("dongwu_control_hotkey_combobox3", "", False)
        ComboBox4.Text = ini_r("dongwu_control_hotkey_combobox4", "", False)
        ComboBox5.Text = ini_r("dongwu_control_hotkey_combobox5", "", False)
        ComboBox6.Text = ini_r("dongwu_control_hotkey_combobox6", "", False)
        ComboBox7.Text = ini_r("dongwu_control_hotkey_combobox7", "", False)
        ComboBox8.Text = ini_r("dongwu_control_hotkey_combobox8", "", False)
        ComboBox9.Text = ini_r("dongwu_control_hotkey_combobox9", "", False)
        ComboBox10.Text = ini_r("dongwu_control_hotkey_combobox10", "", False)
        ComboBox11.Text = ini_r("dongwu_control_hotkey_combobox11", "", False)
        ComboBox12.Text = ini_r("dongwu_control_hotkey_combobox12", "", False)


        ' isInit becomes True only after every stored value has been applied.
        isInit = True
    End Sub

    ''' <summary>
    ''' Copies the labels from TextBox13 through TextBox24 onto Button2 through Button13 of the
    ''' companion panel, with each button number 11 lower than its text box. For example, TextBox18
    ''' labels Button7. The code touches controls directly, so it must run on the UI thread.
    ''' </summary>
    Sub updateButtName()
        UserDongwuLock1.Button2.Text = TextBox13.Text
        UserDongwuLock1.Button3.Text = TextBox14.Text
        UserDongwuLock1.Button4.Text = TextBox15.Text
        UserDongwuLock1.Button5.Text = TextBox16.Text
        UserDongwuLock1.Button6.Text = TextBox17.Text
        UserDongwuLock1.Button7.Text = TextBox18.Text
        UserDongwuLock1.Button8.Text = TextBox19.Text
        UserDongwuLock1.Button9.Text = TextBox20.Text
        UserDongwuLock1.Button10.Text = TextBox21.Text
        UserDongwuLock1.Button11.Text = TextBox22.Text
        UserDongwuLock1.Button12.Text = TextBox23.Text
        UserDongwuLock1.Button13.Text = TextBox24.Text
    End Sub
    Private Sub dongwuControl_DoubleClick(sender As Object, e As EventArgs) Handles Me.DoubleClick
        Me.Visible = False
    End Sub

    Private Sub dongwuControl_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
    ''' <summary>
    ''' A drag starts only with the left button. The control's location and the cursor's screen
    ''' position are recorded at this moment.
    ''' </summary>
    Private Sub dongwuControl_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        If e.Button = MouseButtons.Left Then
            isMouseDown = True
            FormLocation = Me.Location
            mouseOffset = Control.MousePosition
        End If
    End Sub

    ''' <summary>
    ''' While dragging, the new location is the starting location plus how far the cursor has moved
    ''' on screen. Screen coordinates are used because they do not shift as the control moves under
    ''' the cursor. For example, start (100,50) with the mouse pressed at (400,300) and now at
    ''' (410,295) gives offsets -10 and 5, so the location becomes (110,45).
    ''' </summary>
    Private Sub dongwuControl_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        Dim offsetX As Integer = 0
        Dim offsetY As Integer = 0
        If isMouseDown Then
            Try
                Dim currentMousePosition As Point = Control.MousePosition
                offsetX = mouseOffset.X - currentMousePosition.X
                offsetY = mouseOffset.Y - currentMousePosition.Y
                ' Any exception from moving the control is swallowed, and the drag continues on
                ' the next move.
                Me.Location = New Point(FormLocation.X - offsetX, FormLocation.Y - offsetY)
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Releasing any mouse button ends the drag.
    ''' </summary>
    Private Sub dongwuControl_MouseUp(sender As Object, e As MouseEventArgs) Handles Me.MouseUp
        isMouseDown = False
    End Sub

    ''' <summary>
    ''' Puts the clicked name into the companion panel's TextBox1. If a click leaves nothing
    ''' selected, SelectedItem is Nothing and that text box becomes empty.
    ''' </summary>
    Private Sub ListBox1_Click(sender As Object, e As EventArgs) Handles ListBox1.Click
        UserDongwuLock1.TextBox1.Text = ListBox1.SelectedItem
    End Sub
    ''' <summary>
    ''' Treats i as a 1-based position. With three items, i=3 returns the item at index 2 and i=4
    ''' returns an empty string. i of 0 or below reaches Items(i - 1) and throws
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Private Function getNameListDo(i As Integer) As String
        Dim outstr As String = ""
        If i > ListBox1.Items.Count Then

        Else
            outstr = ListBox1.Items(i - 1)

        End If
        Return outstr
    End Function
    ''' <summary>
    ''' Invoke runs getNameListDo on the thread that owns this control and blocks the caller until
    ''' it returns, so other threads can read ListBox1. It needs the control's handle to exist. The
    ''' returned Object is converted to String.
    ''' </summary>
    Public Function getNameList(i As Integer) As String
        Return Me.Invoke(New getNameListDele(AddressOf getNameListDo), i)
    End Function
End Class
