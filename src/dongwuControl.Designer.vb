Partial Class dongwuControl
    Inherits System.Windows.Forms.UserControl

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim IntervalCls1 As tallenix.IntervalCls = New tallenix.IntervalCls()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button0 = New System.Windows.Forms.Button()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ComboBox12 = New System.Windows.Forms.ComboBox()
        Me.ComboBox11 = New System.Windows.Forms.ComboBox()
        Me.ComboBox10 = New System.Windows.Forms.ComboBox()
        Me.ComboBox9 = New System.Windows.Forms.ComboBox()
        Me.ComboBox8 = New System.Windows.Forms.ComboBox()
        Me.ComboBox7 = New System.Windows.Forms.ComboBox()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.CheckBox12 = New System.Windows.Forms.CheckBox()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.CheckBox_kjqy2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_kjyc2 = New System.Windows.Forms.CheckBox()
        Me.ComboBox111 = New System.Windows.Forms.ComboBox()
        Me.ComboBox106 = New System.Windows.Forms.ComboBox()
        Me.ComboBox105 = New System.Windows.Forms.ComboBox()
        Me.ComboBox104 = New System.Windows.Forms.ComboBox()
        Me.ComboBox103 = New System.Windows.Forms.ComboBox()
        Me.ComboBox102 = New System.Windows.Forms.ComboBox()
        Me.ComboBox101 = New System.Windows.Forms.ComboBox()
        Me.ComboBox100 = New System.Windows.Forms.ComboBox()
        Me.ComboBox99 = New System.Windows.Forms.ComboBox()
        Me.ComboBox98 = New System.Windows.Forms.ComboBox()
        Me.ComboBox97 = New System.Windows.Forms.ComboBox()
        Me.ComboBox96 = New System.Windows.Forms.ComboBox()
        Me.CheckBox111 = New System.Windows.Forms.CheckBox()
        Me.CheckBox106 = New System.Windows.Forms.CheckBox()
        Me.CheckBox105 = New System.Windows.Forms.CheckBox()
        Me.CheckBox104 = New System.Windows.Forms.CheckBox()
        Me.CheckBox103 = New System.Windows.Forms.CheckBox()
        Me.CheckBox102 = New System.Windows.Forms.CheckBox()
        Me.CheckBox101 = New System.Windows.Forms.CheckBox()
        Me.CheckBox100 = New System.Windows.Forms.CheckBox()
        Me.CheckBox99 = New System.Windows.Forms.CheckBox()
        Me.CheckBox98 = New System.Windows.Forms.CheckBox()
        Me.CheckBox97 = New System.Windows.Forms.CheckBox()
        Me.CheckBox96 = New System.Windows.Forms.CheckBox()
        Me.TextBox200111 = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TextBox200106 = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TextBox200105 = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TextBox200104 = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TextBox200103 = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TextBox200102 = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TextBox200101 = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TextBox200100 = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TextBox20099 = New System.Windows.Forms.TextBox()
        Me.TextBox20098 = New System.Windows.Forms.TextBox()
        Me.TextBox20097 = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.TextBox20096 = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.TextBox100111 = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.TextBox100106 = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.TextBox100105 = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.TextBox100104 = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.TextBox100103 = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.TextBox100102 = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.TextBox100101 = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.TextBox100100 = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.TextBox10099 = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.TextBox10098 = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.TextBox10097 = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.TextBox10096 = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.CheckBox_kjqy3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_kjyc3 = New System.Windows.Forms.CheckBox()
        Me.ComboBox39 = New System.Windows.Forms.ComboBox()
        Me.ComboBox37 = New System.Windows.Forms.ComboBox()
        Me.ComboBox40 = New System.Windows.Forms.ComboBox()
        Me.ComboBox38 = New System.Windows.Forms.ComboBox()
        Me.ComboBox34 = New System.Windows.Forms.ComboBox()
        Me.ComboBox33 = New System.Windows.Forms.ComboBox()
        Me.ComboBox35 = New System.Windows.Forms.ComboBox()
        Me.ComboBox36 = New System.Windows.Forms.ComboBox()
        Me.ComboBox46 = New System.Windows.Forms.ComboBox()
        Me.ComboBox110 = New System.Windows.Forms.ComboBox()
        Me.ComboBox109 = New System.Windows.Forms.ComboBox()
        Me.ComboBox107 = New System.Windows.Forms.ComboBox()
        Me.CheckBox39 = New System.Windows.Forms.CheckBox()
        Me.CheckBox37 = New System.Windows.Forms.CheckBox()
        Me.CheckBox40 = New System.Windows.Forms.CheckBox()
        Me.CheckBox38 = New System.Windows.Forms.CheckBox()
        Me.CheckBox34 = New System.Windows.Forms.CheckBox()
        Me.CheckBox33 = New System.Windows.Forms.CheckBox()
        Me.CheckBox35 = New System.Windows.Forms.CheckBox()
        Me.CheckBox36 = New System.Windows.Forms.CheckBox()
        Me.CheckBox46 = New System.Windows.Forms.CheckBox()
        Me.CheckBox110 = New System.Windows.Forms.CheckBox()
        Me.CheckBox109 = New System.Windows.Forms.CheckBox()
        Me.CheckBox107 = New System.Windows.Forms.CheckBox()
        Me.TextBox20039 = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.TextBox20037 = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.TextBox20040 = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.TextBox20038 = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.TextBox20034 = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.TextBox20033 = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.TextBox20035 = New System.Windows.Forms.TextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.TextBox20036 = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.TextBox20046 = New System.Windows.Forms.TextBox()
        Me.TextBox200110 = New System.Windows.Forms.TextBox()
        Me.TextBox200109 = New System.Windows.Forms.TextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.TextBox200107 = New System.Windows.Forms.TextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.TextBox10039 = New System.Windows.Forms.TextBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.TextBox10037 = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.TextBox10040 = New System.Windows.Forms.TextBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.TextBox10038 = New System.Windows.Forms.TextBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.TextBox10034 = New System.Windows.Forms.TextBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.TextBox10033 = New System.Windows.Forms.TextBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.TextBox10035 = New System.Windows.Forms.TextBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.TextBox10036 = New System.Windows.Forms.TextBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.TextBox10046 = New System.Windows.Forms.TextBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.TextBox100110 = New System.Windows.Forms.TextBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.TextBox100109 = New System.Windows.Forms.TextBox()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.TextBox100107 = New System.Windows.Forms.TextBox()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Button_clearWeb = New System.Windows.Forms.Button()
        Me.UserDongwuLock1 = New tallenix.UserDongwuLock()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Location = New System.Drawing.Point(3, 3)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(728, 505)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.UserDongwuLock1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(720, 476)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "打架"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Menu
        Me.TabPage2.Controls.Add(Me.Panel1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(720, 476)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "热键1"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Menu
        Me.Panel1.Controls.Add(Me.GroupBox3)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Location = New System.Drawing.Point(-4, -1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(724, 481)
        Me.Panel1.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Button_clearWeb)
        Me.GroupBox3.Controls.Add(Me.Button17)
        Me.GroupBox3.Controls.Add(Me.Button0)
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Controls.Add(Me.TextBox25)
        Me.GroupBox3.Location = New System.Drawing.Point(10, 406)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(711, 68)
        Me.GroupBox3.TabIndex = 25
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "其他"
        '
        'Button17
        '
        Me.Button17.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button17.Location = New System.Drawing.Point(139, 26)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(108, 25)
        Me.Button17.TabIndex = 51
        Me.Button17.Text = "换/回房设置"
        Me.Button17.UseVisualStyleBackColor = True
        '
        'Button0
        '
        Me.Button0.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button0.Location = New System.Drawing.Point(33, 26)
        Me.Button0.Name = "Button0"
        Me.Button0.Size = New System.Drawing.Size(100, 25)
        Me.Button0.TabIndex = 50
        Me.Button0.Text = "名单设置"
        Me.Button0.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(6, 26)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(105, 15)
        Me.Label25.TabIndex = 49
        Me.Label25.Text = "获取状态地址:"
        Me.Label25.Visible = False
        '
        'TextBox25
        '
        Me.TextBox25.Location = New System.Drawing.Point(118, 23)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(262, 25)
        Me.TextBox25.TabIndex = 48
        Me.TextBox25.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ComboBox12)
        Me.GroupBox2.Controls.Add(Me.ComboBox11)
        Me.GroupBox2.Controls.Add(Me.ComboBox10)
        Me.GroupBox2.Controls.Add(Me.ComboBox9)
        Me.GroupBox2.Controls.Add(Me.ComboBox8)
        Me.GroupBox2.Controls.Add(Me.ComboBox7)
        Me.GroupBox2.Controls.Add(Me.ComboBox6)
        Me.GroupBox2.Controls.Add(Me.ComboBox5)
        Me.GroupBox2.Controls.Add(Me.ComboBox4)
        Me.GroupBox2.Controls.Add(Me.ComboBox3)
        Me.GroupBox2.Controls.Add(Me.ComboBox2)
        Me.GroupBox2.Controls.Add(Me.ComboBox1)
        Me.GroupBox2.Controls.Add(Me.CheckBox12)
        Me.GroupBox2.Controls.Add(Me.CheckBox11)
        Me.GroupBox2.Controls.Add(Me.CheckBox10)
        Me.GroupBox2.Controls.Add(Me.CheckBox9)
        Me.GroupBox2.Controls.Add(Me.CheckBox8)
        Me.GroupBox2.Controls.Add(Me.CheckBox7)
        Me.GroupBox2.Controls.Add(Me.CheckBox6)
        Me.GroupBox2.Controls.Add(Me.CheckBox5)
        Me.GroupBox2.Controls.Add(Me.CheckBox4)
        Me.GroupBox2.Controls.Add(Me.CheckBox3)
        Me.GroupBox2.Controls.Add(Me.CheckBox2)
        Me.GroupBox2.Controls.Add(Me.CheckBox1)
        Me.GroupBox2.Controls.Add(Me.TextBox24)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.TextBox23)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.TextBox22)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.TextBox21)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.TextBox20)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.TextBox19)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.TextBox18)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.TextBox17)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.TextBox16)
        Me.GroupBox2.Controls.Add(Me.TextBox15)
        Me.GroupBox2.Controls.Add(Me.TextBox14)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.TextBox13)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.TextBox12)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.TextBox11)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.TextBox10)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.TextBox9)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.TextBox8)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.TextBox7)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.TextBox6)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.TextBox5)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.TextBox4)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.TextBox3)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.TextBox2)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.TextBox1)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Location = New System.Drawing.Point(10, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(711, 397)
        Me.GroupBox2.TabIndex = 24
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "一键设置"
        '
        'ComboBox12
        '
        Me.ComboBox12.FormattingEnabled = True
        Me.ComboBox12.Items.AddRange(New Object() {"无", "出关", "闭关", "拼命", "轻功", "回房", "换房", "进入", "小退", "自动复活", "复活出关"})
        Me.ComboBox12.Location = New System.Drawing.Point(603, 367)
        Me.ComboBox12.Name = "ComboBox12"
        Me.ComboBox12.Size = New System.Drawing.Size(75, 23)
        Me.ComboBox12.TabIndex = 95
        Me.ComboBox12.Text = "无"
        '
        'ComboBox11
        '
        Me.ComboBox11.FormattingEnabled = True
        Me.ComboBox11.Items.AddRange(New Object() {"无", "出关", "闭关", "拼命", "轻功", "回房", "换房", "进入", "小退", "自动复活", "复活出关"})
        Me.ComboBox11.Location = New System.Drawing.Point(603, 336)
        Me.ComboBox11.Name = "ComboBox11"
        Me.ComboBox11.Size = New System.Drawing.Size(75, 23)
        Me.ComboBox11.TabIndex = 94
        Me.ComboBox11.Text = "无"
        '
        'ComboBox10
        '
        Me.ComboBox10.FormattingEnabled = True
        Me.ComboBox10.Items.AddRange(New Object() {"无", "出关", "闭关", "拼命", "轻功", "回房", "换房", "进入", "小退", "自动复活", "复活出关"})
        Me.ComboBox10.Location = New System.Drawing.Point(603, 306)
        Me.ComboBox10.Name = "ComboBox10"
        Me.ComboBox10.Size = New System.Drawing.Size(75, 23)
        Me.ComboBox10.TabIndex = 93
        Me.ComboBox10.Text = "无"
        '
        'ComboBox9
        '
        Me.ComboBox9.FormattingEnabled = True
        Me.ComboBox9.Items.AddRange(New Object() {"无", "出关", "闭关", "拼命", "轻功", "回房", "换房", "进入", "小退", "自动复活", "复活出关"})
        Me.ComboBox9.Location = New System.Drawing.Point(603, 274)
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox9.Size = New System.Drawing.Size(75, 23)
        Me.ComboBox9.TabIndex = 92
        Me.ComboBox9.Text = "无"
        '
        'ComboBox8
        '
        Me.ComboBox8.FormattingEnabled = True
        Me.ComboBox8.Items.AddRange(New Object() {"无", "出关", "闭关", "拼命", "轻功", "回房", "换房", "进入", "小退", "自动复活", "复活出关"})
        Me.ComboBox8.Location = New System.Drawing.Point(603, 243)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.Size = New System.Drawing.Size(75, 23)
        Me.ComboBox8.TabIndex = 91
        Me.ComboBox8.Text = "无"
        '
        'ComboBox7
        '
        Me.ComboBox7.FormattingEnabled = True
        Me.ComboBox7.Items.AddRange(New Object() {"无", "出关", "闭关", "拼命", "轻功", "回房", "换房", "进入", "小退", "自动复活", "复活出关"})
        Me.ComboBox7.Location = New System.Drawing.Point(603, 212)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(75, 23)
        Me.ComboBox7.TabIndex = 90
        Me.ComboBox7.Text = "无"
        '
        'ComboBox6
        '
        Me.ComboBox6.FormattingEnabled = True
        Me.ComboBox6.Items.AddRange(New Object() {"无", "出关", "闭关", "拼命", "轻功", "回房", "换房", "进入", "小退", "自动复活", "复活出关"})
        Me.ComboBox6.Location = New System.Drawing.Point(603, 182)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(75, 23)
        Me.ComboBox6.TabIndex = 89
        Me.ComboBox6.Text = "无"
        '
        'ComboBox5
        '
        Me.ComboBox5.FormattingEnabled = True
        Me.ComboBox5.Items.AddRange(New Object() {"无", "出关", "闭关", "拼命", "轻功", "回房", "换房", "进入", "小退", "自动复活", "复活出关"})
        Me.ComboBox5.Location = New System.Drawing.Point(603, 151)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(75, 23)
        Me.ComboBox5.TabIndex = 88
        Me.ComboBox5.Text = "无"
        '
        'ComboBox4
        '
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Items.AddRange(New Object() {"无", "出关", "闭关", "拼命", "轻功", "回房", "换房", "进入", "小退", "自动复活", "复活出关"})
        Me.ComboBox4.Location = New System.Drawing.Point(603, 119)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(75, 23)
        Me.ComboBox4.TabIndex = 87
        Me.ComboBox4.Text = "无"
        '
        'ComboBox3
        '
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Items.AddRange(New Object() {"无", "出关", "闭关", "拼命", "轻功", "回房", "换房", "进入", "小退", "自动复活", "复活出关"})
        Me.ComboBox3.Location = New System.Drawing.Point(603, 88)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(75, 23)
        Me.ComboBox3.TabIndex = 86
        Me.ComboBox3.Text = "无"
        '
        'ComboBox2
        '
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Items.AddRange(New Object() {"无", "出关", "闭关", "拼命", "轻功", "回房", "换房", "进入", "小退", "自动复活", "复活出关"})
        Me.ComboBox2.Location = New System.Drawing.Point(603, 57)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(75, 23)
        Me.ComboBox2.TabIndex = 85
        Me.ComboBox2.Text = "无"
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"无", "出关", "闭关", "拼命", "轻功", "回房", "换房", "进入", "小退", "自动复活", "复活出关"})
        Me.ComboBox1.Location = New System.Drawing.Point(603, 27)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(75, 23)
        Me.ComboBox1.TabIndex = 84
        Me.ComboBox1.Text = "无"
        '
        'CheckBox12
        '
        Me.CheckBox12.AutoSize = True
        Me.CheckBox12.Location = New System.Drawing.Point(523, 369)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(59, 19)
        Me.CheckBox12.TabIndex = 83
        Me.CheckBox12.Text = "自动"
        Me.CheckBox12.UseVisualStyleBackColor = True
        '
        'CheckBox11
        '
        Me.CheckBox11.AutoSize = True
        Me.CheckBox11.Location = New System.Drawing.Point(523, 338)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(59, 19)
        Me.CheckBox11.TabIndex = 82
        Me.CheckBox11.Text = "自动"
        Me.CheckBox11.UseVisualStyleBackColor = True
        '
        'CheckBox10
        '
        Me.CheckBox10.AutoSize = True
        Me.CheckBox10.Location = New System.Drawing.Point(523, 307)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(59, 19)
        Me.CheckBox10.TabIndex = 81
        Me.CheckBox10.Text = "自动"
        Me.CheckBox10.UseVisualStyleBackColor = True
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.Location = New System.Drawing.Point(523, 276)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(59, 19)
        Me.CheckBox9.TabIndex = 80
        Me.CheckBox9.Text = "自动"
        Me.CheckBox9.UseVisualStyleBackColor = True
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.Location = New System.Drawing.Point(523, 246)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(59, 19)
        Me.CheckBox8.TabIndex = 79
        Me.CheckBox8.Text = "自动"
        Me.CheckBox8.UseVisualStyleBackColor = True
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.Location = New System.Drawing.Point(523, 215)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(59, 19)
        Me.CheckBox7.TabIndex = 78
        Me.CheckBox7.Text = "自动"
        Me.CheckBox7.UseVisualStyleBackColor = True
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Location = New System.Drawing.Point(523, 183)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(59, 19)
        Me.CheckBox6.TabIndex = 77
        Me.CheckBox6.Text = "自动"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Location = New System.Drawing.Point(523, 152)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(59, 19)
        Me.CheckBox5.TabIndex = 76
        Me.CheckBox5.Text = "自动"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(523, 121)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(59, 19)
        Me.CheckBox4.TabIndex = 75
        Me.CheckBox4.Text = "自动"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(523, 91)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(59, 19)
        Me.CheckBox3.TabIndex = 74
        Me.CheckBox3.Text = "自动"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(523, 59)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(59, 19)
        Me.CheckBox2.TabIndex = 73
        Me.CheckBox2.Text = "自动"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(523, 30)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(59, 19)
        Me.CheckBox1.TabIndex = 72
        Me.CheckBox1.Text = "自动"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'TextBox24
        '
        Me.TextBox24.Location = New System.Drawing.Point(417, 367)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(95, 25)
        Me.TextBox24.TabIndex = 70
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(369, 371)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(52, 15)
        Me.Label24.TabIndex = 71
        Me.Label24.Text = "名称："
        '
        'TextBox23
        '
        Me.TextBox23.Location = New System.Drawing.Point(417, 336)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(95, 25)
        Me.TextBox23.TabIndex = 68
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(369, 340)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(52, 15)
        Me.Label23.TabIndex = 69
        Me.Label23.Text = "名称："
        '
        'TextBox22
        '
        Me.TextBox22.Location = New System.Drawing.Point(417, 305)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(95, 25)
        Me.TextBox22.TabIndex = 66
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(369, 309)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(52, 15)
        Me.Label22.TabIndex = 67
        Me.Label22.Text = "名称："
        '
        'TextBox21
        '
        Me.TextBox21.Location = New System.Drawing.Point(417, 274)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(95, 25)
        Me.TextBox21.TabIndex = 64
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(369, 278)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(52, 15)
        Me.Label21.TabIndex = 65
        Me.Label21.Text = "名称："
        '
        'TextBox20
        '
        Me.TextBox20.Location = New System.Drawing.Point(417, 243)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(95, 25)
        Me.TextBox20.TabIndex = 62
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(369, 247)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(52, 15)
        Me.Label20.TabIndex = 63
        Me.Label20.Text = "名称："
        '
        'TextBox19
        '
        Me.TextBox19.Location = New System.Drawing.Point(417, 212)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(95, 25)
        Me.TextBox19.TabIndex = 60
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(369, 216)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(52, 15)
        Me.Label19.TabIndex = 61
        Me.Label19.Text = "名称："
        '
        'TextBox18
        '
        Me.TextBox18.Location = New System.Drawing.Point(417, 181)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(95, 25)
        Me.TextBox18.TabIndex = 58
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(369, 185)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(52, 15)
        Me.Label18.TabIndex = 59
        Me.Label18.Text = "名称："
        '
        'TextBox17
        '
        Me.TextBox17.Location = New System.Drawing.Point(417, 150)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(95, 25)
        Me.TextBox17.TabIndex = 56
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(369, 154)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(52, 15)
        Me.Label17.TabIndex = 57
        Me.Label17.Text = "名称："
        '
        'TextBox16
        '
        Me.TextBox16.Location = New System.Drawing.Point(417, 119)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(95, 25)
        Me.TextBox16.TabIndex = 52
        '
        'TextBox15
        '
        Me.TextBox15.Location = New System.Drawing.Point(417, 88)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(95, 25)
        Me.TextBox15.TabIndex = 51
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(417, 57)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(95, 25)
        Me.TextBox14.TabIndex = 50
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(369, 123)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(52, 15)
        Me.Label16.TabIndex = 55
        Me.Label16.Text = "名称："
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(369, 91)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(52, 15)
        Me.Label15.TabIndex = 54
        Me.Label15.Text = "名称："
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(369, 61)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(52, 15)
        Me.Label14.TabIndex = 53
        Me.Label14.Text = "名称："
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(417, 26)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(95, 25)
        Me.TextBox13.TabIndex = 49
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(369, 30)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(52, 15)
        Me.Label13.TabIndex = 48
        Me.Label13.Text = "名称："
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(101, 367)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(262, 25)
        Me.TextBox12.TabIndex = 47
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(27, 371)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(76, 15)
        Me.Label12.TabIndex = 46
        Me.Label12.Text = "热键F12："
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(101, 336)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(262, 25)
        Me.TextBox11.TabIndex = 45
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(27, 340)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(76, 15)
        Me.Label11.TabIndex = 44
        Me.Label11.Text = "热键F11："
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(101, 305)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(262, 25)
        Me.TextBox10.TabIndex = 43
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(27, 309)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(76, 15)
        Me.Label10.TabIndex = 42
        Me.Label10.Text = "热键F10："
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(101, 274)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(262, 25)
        Me.TextBox9.TabIndex = 41
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(27, 278)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(68, 15)
        Me.Label9.TabIndex = 40
        Me.Label9.Text = "热键F9："
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(101, 243)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(262, 25)
        Me.TextBox8.TabIndex = 39
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(27, 247)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(68, 15)
        Me.Label8.TabIndex = 38
        Me.Label8.Text = "热键F8："
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(101, 212)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(262, 25)
        Me.TextBox7.TabIndex = 37
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(27, 216)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(68, 15)
        Me.Label7.TabIndex = 36
        Me.Label7.Text = "热键F7："
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(101, 181)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(262, 25)
        Me.TextBox6.TabIndex = 35
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(27, 185)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(68, 15)
        Me.Label6.TabIndex = 34
        Me.Label6.Text = "热键F6："
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(101, 150)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(262, 25)
        Me.TextBox5.TabIndex = 33
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(27, 154)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(68, 15)
        Me.Label5.TabIndex = 32
        Me.Label5.Text = "热键F5："
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(101, 119)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(262, 25)
        Me.TextBox4.TabIndex = 31
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(27, 123)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(68, 15)
        Me.Label4.TabIndex = 30
        Me.Label4.Text = "热键F4："
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(101, 88)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(262, 25)
        Me.TextBox3.TabIndex = 29
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(27, 92)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(68, 15)
        Me.Label3.TabIndex = 28
        Me.Label3.Text = "热键F3："
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(101, 57)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(262, 25)
        Me.TextBox2.TabIndex = 27
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(27, 61)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 15)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = "热键F2："
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(101, 26)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(262, 25)
        Me.TextBox1.TabIndex = 25
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(27, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 15)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "热键F1："
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.Menu
        Me.TabPage3.Controls.Add(Me.GroupBox4)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(720, 476)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "热键2"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.CheckBox_kjqy2)
        Me.GroupBox4.Controls.Add(Me.CheckBox_kjyc2)
        Me.GroupBox4.Controls.Add(Me.ComboBox111)
        Me.GroupBox4.Controls.Add(Me.ComboBox106)
        Me.GroupBox4.Controls.Add(Me.ComboBox105)
        Me.GroupBox4.Controls.Add(Me.ComboBox104)
        Me.GroupBox4.Controls.Add(Me.ComboBox103)
        Me.GroupBox4.Controls.Add(Me.ComboBox102)
        Me.GroupBox4.Controls.Add(Me.ComboBox101)
        Me.GroupBox4.Controls.Add(Me.ComboBox100)
        Me.GroupBox4.Controls.Add(Me.ComboBox99)
        Me.GroupBox4.Controls.Add(Me.ComboBox98)
        Me.GroupBox4.Controls.Add(Me.ComboBox97)
        Me.GroupBox4.Controls.Add(Me.ComboBox96)
        Me.GroupBox4.Controls.Add(Me.CheckBox111)
        Me.GroupBox4.Controls.Add(Me.CheckBox106)
        Me.GroupBox4.Controls.Add(Me.CheckBox105)
        Me.GroupBox4.Controls.Add(Me.CheckBox104)
        Me.GroupBox4.Controls.Add(Me.CheckBox103)
        Me.GroupBox4.Controls.Add(Me.CheckBox102)
        Me.GroupBox4.Controls.Add(Me.CheckBox101)
        Me.GroupBox4.Controls.Add(Me.CheckBox100)
        Me.GroupBox4.Controls.Add(Me.CheckBox99)
        Me.GroupBox4.Controls.Add(Me.CheckBox98)
        Me.GroupBox4.Controls.Add(Me.CheckBox97)
        Me.GroupBox4.Controls.Add(Me.CheckBox96)
        Me.GroupBox4.Controls.Add(Me.TextBox200111)
        Me.GroupBox4.Controls.Add(Me.Label28)
        Me.GroupBox4.Controls.Add(Me.TextBox200106)
        Me.GroupBox4.Controls.Add(Me.Label29)
        Me.GroupBox4.Controls.Add(Me.TextBox200105)
        Me.GroupBox4.Controls.Add(Me.Label30)
        Me.GroupBox4.Controls.Add(Me.TextBox200104)
        Me.GroupBox4.Controls.Add(Me.Label31)
        Me.GroupBox4.Controls.Add(Me.TextBox200103)
        Me.GroupBox4.Controls.Add(Me.Label32)
        Me.GroupBox4.Controls.Add(Me.TextBox200102)
        Me.GroupBox4.Controls.Add(Me.Label33)
        Me.GroupBox4.Controls.Add(Me.TextBox200101)
        Me.GroupBox4.Controls.Add(Me.Label34)
        Me.GroupBox4.Controls.Add(Me.TextBox200100)
        Me.GroupBox4.Controls.Add(Me.Label35)
        Me.GroupBox4.Controls.Add(Me.TextBox20099)
        Me.GroupBox4.Controls.Add(Me.TextBox20098)
        Me.GroupBox4.Controls.Add(Me.TextBox20097)
        Me.GroupBox4.Controls.Add(Me.Label36)
        Me.GroupBox4.Controls.Add(Me.Label37)
        Me.GroupBox4.Controls.Add(Me.Label38)
        Me.GroupBox4.Controls.Add(Me.TextBox20096)
        Me.GroupBox4.Controls.Add(Me.Label39)
        Me.GroupBox4.Controls.Add(Me.TextBox100111)
        Me.GroupBox4.Controls.Add(Me.Label40)
        Me.GroupBox4.Controls.Add(Me.TextBox100106)
        Me.GroupBox4.Controls.Add(Me.Label41)
        Me.GroupBox4.Controls.Add(Me.TextBox100105)
        Me.GroupBox4.Controls.Add(Me.Label42)
        Me.GroupBox4.Controls.Add(Me.TextBox100104)
        Me.GroupBox4.Controls.Add(Me.Label43)
        Me.GroupBox4.Controls.Add(Me.TextBox100103)
        Me.GroupBox4.Controls.Add(Me.Label44)
        Me.GroupBox4.Controls.Add(Me.TextBox100102)
        Me.GroupBox4.Controls.Add(Me.Label45)
        Me.GroupBox4.Controls.Add(Me.TextBox100101)
        Me.GroupBox4.Controls.Add(Me.Label46)
        Me.GroupBox4.Controls.Add(Me.TextBox100100)
        Me.GroupBox4.Controls.Add(Me.Label47)
        Me.GroupBox4.Controls.Add(Me.TextBox10099)
        Me.GroupBox4.Controls.Add(Me.Label48)
        Me.GroupBox4.Controls.Add(Me.TextBox10098)
        Me.GroupBox4.Controls.Add(Me.Label49)
        Me.GroupBox4.Controls.Add(Me.TextBox10097)
        Me.GroupBox4.Controls.Add(Me.Label50)
        Me.GroupBox4.Controls.Add(Me.TextBox10096)
        Me.GroupBox4.Controls.Add(Me.Label51)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 3)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(711, 397)
        Me.GroupBox4.TabIndex = 25
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "一键设置"
        '
        'CheckBox_kjqy2
        '
        Me.CheckBox_kjqy2.AutoSize = True
        Me.CheckBox_kjqy2.Location = New System.Drawing.Point(101, 1)
        Me.CheckBox_kjqy2.Name = "CheckBox_kjqy2"
        Me.CheckBox_kjqy2.Size = New System.Drawing.Size(59, 19)
        Me.CheckBox_kjqy2.TabIndex = 97
        Me.CheckBox_kjqy2.Text = "启用"
        Me.CheckBox_kjqy2.UseVisualStyleBackColor = True
        '
        'CheckBox_kjyc2
        '
        Me.CheckBox_kjyc2.AutoSize = True
        Me.CheckBox_kjyc2.Location = New System.Drawing.Point(166, 0)
        Me.CheckBox_kjyc2.Name = "CheckBox_kjyc2"
        Me.CheckBox_kjyc2.Size = New System.Drawing.Size(89, 19)
        Me.CheckBox_kjyc2.TabIndex = 96
        Me.CheckBox_kjyc2.Text = "是否隐藏"
        Me.CheckBox_kjyc2.UseVisualStyleBackColor = True
        '
        'ComboBox111
        '
        Me.ComboBox111.FormattingEnabled = True
        Me.ComboBox111.Items.AddRange(New Object() {"无", "出关", "闭关", "拼命", "轻功", "回房", "换房", "进入", "小退", "自动复活", "复活出关"})
        Me.ComboBox111.Location = New System.Drawing.Point(603, 367)
        Me.ComboBox111.Name = "ComboBox111"
        Me.ComboBox111.Size = New System.Drawing.Size(75, 23)
        Me.ComboBox111.TabIndex = 95
        Me.ComboBox111.Text = "无"
        '
        'ComboBox106
        '
        Me.ComboBox106.FormattingEnabled = True
        Me.ComboBox106.Items.AddRange(New Object() {"无", "出关", "闭关", "拼命", "轻功", "回房", "换房", "进入", "小退", "自动复活", "复活出关"})
        Me.ComboBox106.Location = New System.Drawing.Point(603, 336)
        Me.ComboBox106.Name = "ComboBox106"
        Me.ComboBox106.Size = New System.Drawing.Size(75, 23)
        Me.ComboBox106.TabIndex = 94
        Me.ComboBox106.Text = "无"
        '
        'ComboBox105
        '
        Me.ComboBox105.FormattingEnabled = True
        Me.ComboBox105.Items.AddRange(New Object() {"无", "出关", "闭关", "拼命", "轻功", "回房", "换房", "进入", "小退", "自动复活", "复活出关"})
        Me.ComboBox105.Location = New System.Drawing.Point(603, 306)
        Me.ComboBox105.Name = "ComboBox105"
        Me.ComboBox105.Size = New System.Drawing.Size(75, 23)
        Me.ComboBox105.TabIndex = 93
        Me.ComboBox105.Text = "无"
        '
        'ComboBox104
        '
        Me.ComboBox104.FormattingEnabled = True
        Me.ComboBox104.Items.AddRange(New Object() {"无", "出关", "闭关", "拼命", "轻功", "回房", "换房", "进入", "小退", "自动复活", "复活出关"})
        Me.ComboBox104.Location = New System.Drawing.Point(603, 274)
        Me.ComboBox104.Name = "ComboBox104"
        Me.ComboBox104.Size = New System.Drawing.Size(75, 23)
        Me.ComboBox104.TabIndex = 92
        Me.ComboBox104.Text = "无"
        '
        'ComboBox103
        '
        Me.ComboBox103.FormattingEnabled = True
        Me.ComboBox103.Items.AddRange(New Object() {"无", "出关", "闭关", "拼命", "轻功", "回房", "换房", "进入", "小退", "自动复活", "复活出关"})
        Me.ComboBox103.Location = New System.Drawing.Point(603, 243)
        Me.ComboBox103.Name = "ComboBox103"
        Me.ComboBox103.Size = New System.Drawing.Size(75, 23)
        Me.ComboBox103.TabIndex = 91
        Me.ComboBox103.Text = "无"
        '
        'ComboBox102
        '
        Me.ComboBox102.FormattingEnabled = True
        Me.ComboBox102.Items.AddRange(New Object() {"无", "出关", "闭关", "拼命", "轻功", "回房", "换房", "进入", "小退", "自动复活", "复活出关"})
        Me.ComboBox102.Location = New System.Drawing.Point(603, 212)
        Me.ComboBox102.Name = "ComboBox102"
        Me.ComboBox102.Size = New System.Drawing.Size(75, 23)
        Me.ComboBox102.TabIndex = 90
        Me.ComboBox102.Text = "无"
        '
        'ComboBox101
        '
        Me.ComboBox101.FormattingEnabled = True
        Me.ComboBox101.Items.AddRange(New Object() {"无", "出关", "闭关", "拼命", "轻功", "回房", "换房", "进入", "小退", "自动复活", "复活出关"})
        Me.ComboBox101.Location = New System.Drawing.Point(603, 182)
        Me.ComboBox101.Name = "ComboBox101"
        Me.ComboBox101.Size = New System.Drawing.Size(75, 23)
        Me.ComboBox101.TabIndex = 89
        Me.ComboBox101.Text = "无"
        '
        'ComboBox100
        '
        Me.ComboBox100.FormattingEnabled = True
        Me.ComboBox100.Items.AddRange(New Object() {"无", "出关", "闭关", "拼命", "轻功", "回房", "换房", "进入", "小退", "自动复活", "复活出关"})
        Me.ComboBox100.Location = New System.Drawing.Point(603, 151)
        Me.ComboBox100.Name = "ComboBox100"
        Me.ComboBox100.Size = New System.Drawing.Size(75, 23)
        Me.ComboBox100.TabIndex = 88
        Me.ComboBox100.Text = "无"
        '
        'ComboBox99
        '
        Me.ComboBox99.FormattingEnabled = True
        Me.ComboBox99.Items.AddRange(New Object() {"无", "出关", "闭关", "拼命", "轻功", "回房", "换房", "进入", "小退", "自动复活", "复活出关"})
        Me.ComboBox99.Location = New System.Drawing.Point(603, 119)
        Me.ComboBox99.Name = "ComboBox99"
        Me.ComboBox99.Size = New System.Drawing.Size(75, 23)
        Me.ComboBox99.TabIndex = 87
        Me.ComboBox99.Text = "无"
        '
        'ComboBox98
        '
        Me.ComboBox98.FormattingEnabled = True
        Me.ComboBox98.Items.AddRange(New Object() {"无", "出关", "闭关", "拼命", "轻功", "回房", "换房", "进入", "小退", "自动复活", "复活出关"})
        Me.ComboBox98.Location = New System.Drawing.Point(603, 88)
        Me.ComboBox98.Name = "ComboBox98"
        Me.ComboBox98.Size = New System.Drawing.Size(75, 23)
        Me.ComboBox98.TabIndex = 86
        Me.ComboBox98.Text = "无"
        '
        'ComboBox97
        '
        Me.ComboBox97.FormattingEnabled = True
        Me.ComboBox97.Items.AddRange(New Object() {"无", "出关", "闭关", "拼命", "轻功", "回房", "换房", "进入", "小退", "自动复活", "复活出关"})
        Me.ComboBox97.Location = New System.Drawing.Point(603, 57)
        Me.ComboBox97.Name = "ComboBox97"
        Me.ComboBox97.Size = New System.Drawing.Size(75, 23)
        Me.ComboBox97.TabIndex = 85
        Me.ComboBox97.Text = "无"
        '
        'ComboBox96
        '
        Me.ComboBox96.FormattingEnabled = True
        Me.ComboBox96.Items.AddRange(New Object() {"无", "出关", "闭关", "拼命", "轻功", "回房", "换房", "进入", "小退", "自动复活", "复活出关"})
        Me.ComboBox96.Location = New System.Drawing.Point(603, 27)
        Me.ComboBox96.Name = "ComboBox96"
        Me.ComboBox96.Size = New System.Drawing.Size(75, 23)
        Me.ComboBox96.TabIndex = 84
        Me.ComboBox96.Text = "无"
        '
        'CheckBox111
        '
        Me.CheckBox111.AutoSize = True
        Me.CheckBox111.Location = New System.Drawing.Point(523, 369)
        Me.CheckBox111.Name = "CheckBox111"
        Me.CheckBox111.Size = New System.Drawing.Size(59, 19)
        Me.CheckBox111.TabIndex = 83
        Me.CheckBox111.Text = "自动"
        Me.CheckBox111.UseVisualStyleBackColor = True
        '
        'CheckBox106
        '
        Me.CheckBox106.AutoSize = True
        Me.CheckBox106.Location = New System.Drawing.Point(523, 338)
        Me.CheckBox106.Name = "CheckBox106"
        Me.CheckBox106.Size = New System.Drawing.Size(59, 19)
        Me.CheckBox106.TabIndex = 82
        Me.CheckBox106.Text = "自动"
        Me.CheckBox106.UseVisualStyleBackColor = True
        '
        'CheckBox105
        '
        Me.CheckBox105.AutoSize = True
        Me.CheckBox105.Location = New System.Drawing.Point(523, 307)
        Me.CheckBox105.Name = "CheckBox105"
        Me.CheckBox105.Size = New System.Drawing.Size(59, 19)
        Me.CheckBox105.TabIndex = 81
        Me.CheckBox105.Text = "自动"
        Me.CheckBox105.UseVisualStyleBackColor = True
        '
        'CheckBox104
        '
        Me.CheckBox104.AutoSize = True
        Me.CheckBox104.Location = New System.Drawing.Point(523, 276)
        Me.CheckBox104.Name = "CheckBox104"
        Me.CheckBox104.Size = New System.Drawing.Size(59, 19)
        Me.CheckBox104.TabIndex = 80
        Me.CheckBox104.Text = "自动"
        Me.CheckBox104.UseVisualStyleBackColor = True
        '
        'CheckBox103
        '
        Me.CheckBox103.AutoSize = True
        Me.CheckBox103.Location = New System.Drawing.Point(523, 246)
        Me.CheckBox103.Name = "CheckBox103"
        Me.CheckBox103.Size = New System.Drawing.Size(59, 19)
        Me.CheckBox103.TabIndex = 79
        Me.CheckBox103.Text = "自动"
        Me.CheckBox103.UseVisualStyleBackColor = True
        '
        'CheckBox102
        '
        Me.CheckBox102.AutoSize = True
        Me.CheckBox102.Location = New System.Drawing.Point(523, 215)
        Me.CheckBox102.Name = "CheckBox102"
        Me.CheckBox102.Size = New System.Drawing.Size(59, 19)
        Me.CheckBox102.TabIndex = 78
        Me.CheckBox102.Text = "自动"
        Me.CheckBox102.UseVisualStyleBackColor = True
        '
        'CheckBox101
        '
        Me.CheckBox101.AutoSize = True
        Me.CheckBox101.Location = New System.Drawing.Point(523, 183)
        Me.CheckBox101.Name = "CheckBox101"
        Me.CheckBox101.Size = New System.Drawing.Size(59, 19)
        Me.CheckBox101.TabIndex = 77
        Me.CheckBox101.Text = "自动"
        Me.CheckBox101.UseVisualStyleBackColor = True
        '
        'CheckBox100
        '
        Me.CheckBox100.AutoSize = True
        Me.CheckBox100.Location = New System.Drawing.Point(523, 152)
        Me.CheckBox100.Name = "CheckBox100"
        Me.CheckBox100.Size = New System.Drawing.Size(59, 19)
        Me.CheckBox100.TabIndex = 76
        Me.CheckBox100.Text = "自动"
        Me.CheckBox100.UseVisualStyleBackColor = True
        '
        'CheckBox99
        '
        Me.CheckBox99.AutoSize = True
        Me.CheckBox99.Location = New System.Drawing.Point(523, 121)
        Me.CheckBox99.Name = "CheckBox99"
        Me.CheckBox99.Size = New System.Drawing.Size(59, 19)
        Me.CheckBox99.TabIndex = 75
        Me.CheckBox99.Text = "自动"
        Me.CheckBox99.UseVisualStyleBackColor = True
        '
        'CheckBox98
        '
        Me.CheckBox98.AutoSize = True
        Me.CheckBox98.Location = New System.Drawing.Point(523, 91)
        Me.CheckBox98.Name = "CheckBox98"
        Me.CheckBox98.Size = New System.Drawing.Size(59, 19)
        Me.CheckBox98.TabIndex = 74
        Me.CheckBox98.Text = "自动"
        Me.CheckBox98.UseVisualStyleBackColor = True
        '
        'CheckBox97
        '
        Me.CheckBox97.AutoSize = True
        Me.CheckBox97.Location = New System.Drawing.Point(523, 59)
        Me.CheckBox97.Name = "CheckBox97"
        Me.CheckBox97.Size = New System.Drawing.Size(59, 19)
        Me.CheckBox97.TabIndex = 73
        Me.CheckBox97.Text = "自动"
        Me.CheckBox97.UseVisualStyleBackColor = True
        '
        'CheckBox96
        '
        Me.CheckBox96.AutoSize = True
        Me.CheckBox96.Location = New System.Drawing.Point(523, 30)
        Me.CheckBox96.Name = "CheckBox96"
        Me.CheckBox96.Size = New System.Drawing.Size(59, 19)
        Me.CheckBox96.TabIndex = 72
        Me.CheckBox96.Text = "自动"
        Me.CheckBox96.UseVisualStyleBackColor = True
        '
        'TextBox200111
        '
        Me.TextBox200111.Location = New System.Drawing.Point(417, 367)
        Me.TextBox200111.Name = "TextBox200111"
        Me.TextBox200111.Size = New System.Drawing.Size(95, 25)
        Me.TextBox200111.TabIndex = 70
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(369, 371)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(52, 15)
        Me.Label28.TabIndex = 71
        Me.Label28.Text = "名称："
        '
        'TextBox200106
        '
        Me.TextBox200106.Location = New System.Drawing.Point(417, 336)
        Me.TextBox200106.Name = "TextBox200106"
        Me.TextBox200106.Size = New System.Drawing.Size(95, 25)
        Me.TextBox200106.TabIndex = 68
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(369, 340)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(52, 15)
        Me.Label29.TabIndex = 69
        Me.Label29.Text = "名称："
        '
        'TextBox200105
        '
        Me.TextBox200105.Location = New System.Drawing.Point(417, 305)
        Me.TextBox200105.Name = "TextBox200105"
        Me.TextBox200105.Size = New System.Drawing.Size(95, 25)
        Me.TextBox200105.TabIndex = 66
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(369, 309)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(52, 15)
        Me.Label30.TabIndex = 67
        Me.Label30.Text = "名称："
        '
        'TextBox200104
        '
        Me.TextBox200104.Location = New System.Drawing.Point(417, 274)
        Me.TextBox200104.Name = "TextBox200104"
        Me.TextBox200104.Size = New System.Drawing.Size(95, 25)
        Me.TextBox200104.TabIndex = 64
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(369, 278)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(52, 15)
        Me.Label31.TabIndex = 65
        Me.Label31.Text = "名称："
        '
        'TextBox200103
        '
        Me.TextBox200103.Location = New System.Drawing.Point(417, 243)
        Me.TextBox200103.Name = "TextBox200103"
        Me.TextBox200103.Size = New System.Drawing.Size(95, 25)
        Me.TextBox200103.TabIndex = 62
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(369, 247)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(52, 15)
        Me.Label32.TabIndex = 63
        Me.Label32.Text = "名称："
        '
        'TextBox200102
        '
        Me.TextBox200102.Location = New System.Drawing.Point(417, 212)
        Me.TextBox200102.Name = "TextBox200102"
        Me.TextBox200102.Size = New System.Drawing.Size(95, 25)
        Me.TextBox200102.TabIndex = 60
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(369, 216)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(52, 15)
        Me.Label33.TabIndex = 61
        Me.Label33.Text = "名称："
        '
        'TextBox200101
        '
        Me.TextBox200101.Location = New System.Drawing.Point(417, 181)
        Me.TextBox200101.Name = "TextBox200101"
        Me.TextBox200101.Size = New System.Drawing.Size(95, 25)
        Me.TextBox200101.TabIndex = 58
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(369, 185)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(52, 15)
        Me.Label34.TabIndex = 59
        Me.Label34.Text = "名称："
        '
        'TextBox200100
        '
        Me.TextBox200100.Location = New System.Drawing.Point(417, 150)
        Me.TextBox200100.Name = "TextBox200100"
        Me.TextBox200100.Size = New System.Drawing.Size(95, 25)
        Me.TextBox200100.TabIndex = 56
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(369, 154)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(52, 15)
        Me.Label35.TabIndex = 57
        Me.Label35.Text = "名称："
        '
        'TextBox20099
        '
        Me.TextBox20099.Location = New System.Drawing.Point(417, 119)
        Me.TextBox20099.Name = "TextBox20099"
        Me.TextBox20099.Size = New System.Drawing.Size(95, 25)
        Me.TextBox20099.TabIndex = 52
        '
        'TextBox20098
        '
        Me.TextBox20098.Location = New System.Drawing.Point(417, 88)
        Me.TextBox20098.Name = "TextBox20098"
        Me.TextBox20098.Size = New System.Drawing.Size(95, 25)
        Me.TextBox20098.TabIndex = 51
        '
        'TextBox20097
        '
        Me.TextBox20097.Location = New System.Drawing.Point(417, 57)
        Me.TextBox20097.Name = "TextBox20097"
        Me.TextBox20097.Size = New System.Drawing.Size(95, 25)
        Me.TextBox20097.TabIndex = 50
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(369, 123)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(52, 15)
        Me.Label36.TabIndex = 55
        Me.Label36.Text = "名称："
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(369, 91)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(52, 15)
        Me.Label37.TabIndex = 54
        Me.Label37.Text = "名称："
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(369, 61)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(52, 15)
        Me.Label38.TabIndex = 53
        Me.Label38.Text = "名称："
        '
        'TextBox20096
        '
        Me.TextBox20096.Location = New System.Drawing.Point(417, 26)
        Me.TextBox20096.Name = "TextBox20096"
        Me.TextBox20096.Size = New System.Drawing.Size(95, 25)
        Me.TextBox20096.TabIndex = 49
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(369, 30)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(52, 15)
        Me.Label39.TabIndex = 48
        Me.Label39.Text = "名称："
        '
        'TextBox100111
        '
        Me.TextBox100111.Location = New System.Drawing.Point(101, 367)
        Me.TextBox100111.Name = "TextBox100111"
        Me.TextBox100111.Size = New System.Drawing.Size(262, 25)
        Me.TextBox100111.TabIndex = 47
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(27, 371)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(68, 15)
        Me.Label40.TabIndex = 46
        Me.Label40.Text = "热键 /："
        '
        'TextBox100106
        '
        Me.TextBox100106.Location = New System.Drawing.Point(101, 336)
        Me.TextBox100106.Name = "TextBox100106"
        Me.TextBox100106.Size = New System.Drawing.Size(262, 25)
        Me.TextBox100106.TabIndex = 45
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(27, 340)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(68, 15)
        Me.Label41.TabIndex = 44
        Me.Label41.Text = "热键 *："
        '
        'TextBox100105
        '
        Me.TextBox100105.Location = New System.Drawing.Point(101, 305)
        Me.TextBox100105.Name = "TextBox100105"
        Me.TextBox100105.Size = New System.Drawing.Size(262, 25)
        Me.TextBox100105.TabIndex = 43
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(27, 309)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(68, 15)
        Me.Label42.TabIndex = 42
        Me.Label42.Text = "热键 9："
        '
        'TextBox100104
        '
        Me.TextBox100104.Location = New System.Drawing.Point(101, 274)
        Me.TextBox100104.Name = "TextBox100104"
        Me.TextBox100104.Size = New System.Drawing.Size(262, 25)
        Me.TextBox100104.TabIndex = 41
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(27, 278)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(68, 15)
        Me.Label43.TabIndex = 40
        Me.Label43.Text = "热键 8："
        '
        'TextBox100103
        '
        Me.TextBox100103.Location = New System.Drawing.Point(101, 243)
        Me.TextBox100103.Name = "TextBox100103"
        Me.TextBox100103.Size = New System.Drawing.Size(262, 25)
        Me.TextBox100103.TabIndex = 39
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(27, 247)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(68, 15)
        Me.Label44.TabIndex = 38
        Me.Label44.Text = "热键 7："
        '
        'TextBox100102
        '
        Me.TextBox100102.Location = New System.Drawing.Point(101, 212)
        Me.TextBox100102.Name = "TextBox100102"
        Me.TextBox100102.Size = New System.Drawing.Size(262, 25)
        Me.TextBox100102.TabIndex = 37
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(27, 216)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(68, 15)
        Me.Label45.TabIndex = 36
        Me.Label45.Text = "热键 6："
        '
        'TextBox100101
        '
        Me.TextBox100101.Location = New System.Drawing.Point(101, 181)
        Me.TextBox100101.Name = "TextBox100101"
        Me.TextBox100101.Size = New System.Drawing.Size(262, 25)
        Me.TextBox100101.TabIndex = 35
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(27, 185)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(68, 15)
        Me.Label46.TabIndex = 34
        Me.Label46.Text = "热键 5："
        '
        'TextBox100100
        '
        Me.TextBox100100.Location = New System.Drawing.Point(101, 150)
        Me.TextBox100100.Name = "TextBox100100"
        Me.TextBox100100.Size = New System.Drawing.Size(262, 25)
        Me.TextBox100100.TabIndex = 33
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(27, 154)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(68, 15)
        Me.Label47.TabIndex = 32
        Me.Label47.Text = "热键 4："
        '
        'TextBox10099
        '
        Me.TextBox10099.Location = New System.Drawing.Point(101, 119)
        Me.TextBox10099.Name = "TextBox10099"
        Me.TextBox10099.Size = New System.Drawing.Size(262, 25)
        Me.TextBox10099.TabIndex = 31
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(27, 123)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(68, 15)
        Me.Label48.TabIndex = 30
        Me.Label48.Text = "热键 3："
        '
        'TextBox10098
        '
        Me.TextBox10098.Location = New System.Drawing.Point(101, 88)
        Me.TextBox10098.Name = "TextBox10098"
        Me.TextBox10098.Size = New System.Drawing.Size(262, 25)
        Me.TextBox10098.TabIndex = 29
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(27, 92)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(68, 15)
        Me.Label49.TabIndex = 28
        Me.Label49.Text = "热键 2："
        '
        'TextBox10097
        '
        Me.TextBox10097.Location = New System.Drawing.Point(101, 57)
        Me.TextBox10097.Name = "TextBox10097"
        Me.TextBox10097.Size = New System.Drawing.Size(262, 25)
        Me.TextBox10097.TabIndex = 27
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(27, 61)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(68, 15)
        Me.Label50.TabIndex = 26
        Me.Label50.Text = "热键 1："
        '
        'TextBox10096
        '
        Me.TextBox10096.Location = New System.Drawing.Point(101, 26)
        Me.TextBox10096.Name = "TextBox10096"
        Me.TextBox10096.Size = New System.Drawing.Size(262, 25)
        Me.TextBox10096.TabIndex = 25
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(27, 30)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(68, 15)
        Me.Label51.TabIndex = 24
        Me.Label51.Text = "热键 0："
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.SystemColors.Menu
        Me.TabPage4.Controls.Add(Me.GroupBox5)
        Me.TabPage4.Location = New System.Drawing.Point(4, 25)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(720, 476)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "热键3"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.CheckBox_kjqy3)
        Me.GroupBox5.Controls.Add(Me.CheckBox_kjyc3)
        Me.GroupBox5.Controls.Add(Me.ComboBox39)
        Me.GroupBox5.Controls.Add(Me.ComboBox37)
        Me.GroupBox5.Controls.Add(Me.ComboBox40)
        Me.GroupBox5.Controls.Add(Me.ComboBox38)
        Me.GroupBox5.Controls.Add(Me.ComboBox34)
        Me.GroupBox5.Controls.Add(Me.ComboBox33)
        Me.GroupBox5.Controls.Add(Me.ComboBox35)
        Me.GroupBox5.Controls.Add(Me.ComboBox36)
        Me.GroupBox5.Controls.Add(Me.ComboBox46)
        Me.GroupBox5.Controls.Add(Me.ComboBox110)
        Me.GroupBox5.Controls.Add(Me.ComboBox109)
        Me.GroupBox5.Controls.Add(Me.ComboBox107)
        Me.GroupBox5.Controls.Add(Me.CheckBox39)
        Me.GroupBox5.Controls.Add(Me.CheckBox37)
        Me.GroupBox5.Controls.Add(Me.CheckBox40)
        Me.GroupBox5.Controls.Add(Me.CheckBox38)
        Me.GroupBox5.Controls.Add(Me.CheckBox34)
        Me.GroupBox5.Controls.Add(Me.CheckBox33)
        Me.GroupBox5.Controls.Add(Me.CheckBox35)
        Me.GroupBox5.Controls.Add(Me.CheckBox36)
        Me.GroupBox5.Controls.Add(Me.CheckBox46)
        Me.GroupBox5.Controls.Add(Me.CheckBox110)
        Me.GroupBox5.Controls.Add(Me.CheckBox109)
        Me.GroupBox5.Controls.Add(Me.CheckBox107)
        Me.GroupBox5.Controls.Add(Me.TextBox20039)
        Me.GroupBox5.Controls.Add(Me.Label52)
        Me.GroupBox5.Controls.Add(Me.TextBox20037)
        Me.GroupBox5.Controls.Add(Me.Label53)
        Me.GroupBox5.Controls.Add(Me.TextBox20040)
        Me.GroupBox5.Controls.Add(Me.Label54)
        Me.GroupBox5.Controls.Add(Me.TextBox20038)
        Me.GroupBox5.Controls.Add(Me.Label55)
        Me.GroupBox5.Controls.Add(Me.TextBox20034)
        Me.GroupBox5.Controls.Add(Me.Label56)
        Me.GroupBox5.Controls.Add(Me.TextBox20033)
        Me.GroupBox5.Controls.Add(Me.Label57)
        Me.GroupBox5.Controls.Add(Me.TextBox20035)
        Me.GroupBox5.Controls.Add(Me.Label58)
        Me.GroupBox5.Controls.Add(Me.TextBox20036)
        Me.GroupBox5.Controls.Add(Me.Label59)
        Me.GroupBox5.Controls.Add(Me.TextBox20046)
        Me.GroupBox5.Controls.Add(Me.TextBox200110)
        Me.GroupBox5.Controls.Add(Me.TextBox200109)
        Me.GroupBox5.Controls.Add(Me.Label60)
        Me.GroupBox5.Controls.Add(Me.Label61)
        Me.GroupBox5.Controls.Add(Me.Label62)
        Me.GroupBox5.Controls.Add(Me.TextBox200107)
        Me.GroupBox5.Controls.Add(Me.Label63)
        Me.GroupBox5.Controls.Add(Me.TextBox10039)
        Me.GroupBox5.Controls.Add(Me.Label64)
        Me.GroupBox5.Controls.Add(Me.TextBox10037)
        Me.GroupBox5.Controls.Add(Me.Label65)
        Me.GroupBox5.Controls.Add(Me.TextBox10040)
        Me.GroupBox5.Controls.Add(Me.Label66)
        Me.GroupBox5.Controls.Add(Me.TextBox10038)
        Me.GroupBox5.Controls.Add(Me.Label67)
        Me.GroupBox5.Controls.Add(Me.TextBox10034)
        Me.GroupBox5.Controls.Add(Me.Label68)
        Me.GroupBox5.Controls.Add(Me.TextBox10033)
        Me.GroupBox5.Controls.Add(Me.Label69)
        Me.GroupBox5.Controls.Add(Me.TextBox10035)
        Me.GroupBox5.Controls.Add(Me.Label70)
        Me.GroupBox5.Controls.Add(Me.TextBox10036)
        Me.GroupBox5.Controls.Add(Me.Label71)
        Me.GroupBox5.Controls.Add(Me.TextBox10046)
        Me.GroupBox5.Controls.Add(Me.Label72)
        Me.GroupBox5.Controls.Add(Me.TextBox100110)
        Me.GroupBox5.Controls.Add(Me.Label73)
        Me.GroupBox5.Controls.Add(Me.TextBox100109)
        Me.GroupBox5.Controls.Add(Me.Label74)
        Me.GroupBox5.Controls.Add(Me.TextBox100107)
        Me.GroupBox5.Controls.Add(Me.Label75)
        Me.GroupBox5.Location = New System.Drawing.Point(7, 3)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(711, 397)
        Me.GroupBox5.TabIndex = 26
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "一键设置"
        '
        'CheckBox_kjqy3
        '
        Me.CheckBox_kjqy3.AutoSize = True
        Me.CheckBox_kjqy3.Location = New System.Drawing.Point(101, 1)
        Me.CheckBox_kjqy3.Name = "CheckBox_kjqy3"
        Me.CheckBox_kjqy3.Size = New System.Drawing.Size(59, 19)
        Me.CheckBox_kjqy3.TabIndex = 98
        Me.CheckBox_kjqy3.Text = "启用"
        Me.CheckBox_kjqy3.UseVisualStyleBackColor = True
        '
        'CheckBox_kjyc3
        '
        Me.CheckBox_kjyc3.AutoSize = True
        Me.CheckBox_kjyc3.Location = New System.Drawing.Point(166, 0)
        Me.CheckBox_kjyc3.Name = "CheckBox_kjyc3"
        Me.CheckBox_kjyc3.Size = New System.Drawing.Size(89, 19)
        Me.CheckBox_kjyc3.TabIndex = 97
        Me.CheckBox_kjyc3.Text = "是否隐藏"
        Me.CheckBox_kjyc3.UseVisualStyleBackColor = True
        '
        'ComboBox39
        '
        Me.ComboBox39.FormattingEnabled = True
        Me.ComboBox39.Items.AddRange(New Object() {"无", "出关", "闭关", "拼命", "轻功", "回房", "换房", "进入", "小退", "自动复活", "复活出关"})
        Me.ComboBox39.Location = New System.Drawing.Point(603, 367)
        Me.ComboBox39.Name = "ComboBox39"
        Me.ComboBox39.Size = New System.Drawing.Size(75, 23)
        Me.ComboBox39.TabIndex = 95
        Me.ComboBox39.Text = "无"
        '
        'ComboBox37
        '
        Me.ComboBox37.FormattingEnabled = True
        Me.ComboBox37.Items.AddRange(New Object() {"无", "出关", "闭关", "拼命", "轻功", "回房", "换房", "进入", "小退", "自动复活", "复活出关"})
        Me.ComboBox37.Location = New System.Drawing.Point(603, 336)
        Me.ComboBox37.Name = "ComboBox37"
        Me.ComboBox37.Size = New System.Drawing.Size(75, 23)
        Me.ComboBox37.TabIndex = 94
        Me.ComboBox37.Text = "无"
        '
        'ComboBox40
        '
        Me.ComboBox40.FormattingEnabled = True
        Me.ComboBox40.Items.AddRange(New Object() {"无", "出关", "闭关", "拼命", "轻功", "回房", "换房", "进入", "小退", "自动复活", "复活出关"})
        Me.ComboBox40.Location = New System.Drawing.Point(603, 306)
        Me.ComboBox40.Name = "ComboBox40"
        Me.ComboBox40.Size = New System.Drawing.Size(75, 23)
        Me.ComboBox40.TabIndex = 93
        Me.ComboBox40.Text = "无"
        '
        'ComboBox38
        '
        Me.ComboBox38.FormattingEnabled = True
        Me.ComboBox38.Items.AddRange(New Object() {"无", "出关", "闭关", "拼命", "轻功", "回房", "换房", "进入", "小退", "自动复活", "复活出关"})
        Me.ComboBox38.Location = New System.Drawing.Point(603, 274)
        Me.ComboBox38.Name = "ComboBox38"
        Me.ComboBox38.Size = New System.Drawing.Size(75, 23)
        Me.ComboBox38.TabIndex = 92
        Me.ComboBox38.Text = "无"
        '
        'ComboBox34
        '
        Me.ComboBox34.FormattingEnabled = True
        Me.ComboBox34.Items.AddRange(New Object() {"无", "出关", "闭关", "拼命", "轻功", "回房", "换房", "进入", "小退", "自动复活", "复活出关"})
        Me.ComboBox34.Location = New System.Drawing.Point(603, 243)
        Me.ComboBox34.Name = "ComboBox34"
        Me.ComboBox34.Size = New System.Drawing.Size(75, 23)
        Me.ComboBox34.TabIndex = 91
        Me.ComboBox34.Text = "无"
        '
        'ComboBox33
        '
        Me.ComboBox33.FormattingEnabled = True
        Me.ComboBox33.Items.AddRange(New Object() {"无", "出关", "闭关", "拼命", "轻功", "回房", "换房", "进入", "小退", "自动复活", "复活出关"})
        Me.ComboBox33.Location = New System.Drawing.Point(603, 212)
        Me.ComboBox33.Name = "ComboBox33"
        Me.ComboBox33.Size = New System.Drawing.Size(75, 23)
        Me.ComboBox33.TabIndex = 90
        Me.ComboBox33.Text = "无"
        '
        'ComboBox35
        '
        Me.ComboBox35.FormattingEnabled = True
        Me.ComboBox35.Items.AddRange(New Object() {"无", "出关", "闭关", "拼命", "轻功", "回房", "换房", "进入", "小退", "自动复活", "复活出关"})
        Me.ComboBox35.Location = New System.Drawing.Point(603, 182)
        Me.ComboBox35.Name = "ComboBox35"
        Me.ComboBox35.Size = New System.Drawing.Size(75, 23)
        Me.ComboBox35.TabIndex = 89
        Me.ComboBox35.Text = "无"
        '
        'ComboBox36
        '
        Me.ComboBox36.FormattingEnabled = True
        Me.ComboBox36.Items.AddRange(New Object() {"无", "出关", "闭关", "拼命", "轻功", "回房", "换房", "进入", "小退", "自动复活", "复活出关"})
        Me.ComboBox36.Location = New System.Drawing.Point(603, 151)
        Me.ComboBox36.Name = "ComboBox36"
        Me.ComboBox36.Size = New System.Drawing.Size(75, 23)
        Me.ComboBox36.TabIndex = 88
        Me.ComboBox36.Text = "无"
        '
        'ComboBox46
        '
        Me.ComboBox46.FormattingEnabled = True
        Me.ComboBox46.Items.AddRange(New Object() {"无", "出关", "闭关", "拼命", "轻功", "回房", "换房", "进入", "小退", "自动复活", "复活出关"})
        Me.ComboBox46.Location = New System.Drawing.Point(603, 119)
        Me.ComboBox46.Name = "ComboBox46"
        Me.ComboBox46.Size = New System.Drawing.Size(75, 23)
        Me.ComboBox46.TabIndex = 87
        Me.ComboBox46.Text = "无"
        '
        'ComboBox110
        '
        Me.ComboBox110.FormattingEnabled = True
        Me.ComboBox110.Items.AddRange(New Object() {"无", "出关", "闭关", "拼命", "轻功", "回房", "换房", "进入", "小退", "自动复活", "复活出关"})
        Me.ComboBox110.Location = New System.Drawing.Point(603, 88)
        Me.ComboBox110.Name = "ComboBox110"
        Me.ComboBox110.Size = New System.Drawing.Size(75, 23)
        Me.ComboBox110.TabIndex = 86
        Me.ComboBox110.Text = "无"
        '
        'ComboBox109
        '
        Me.ComboBox109.FormattingEnabled = True
        Me.ComboBox109.Items.AddRange(New Object() {"无", "出关", "闭关", "拼命", "轻功", "回房", "换房", "进入", "小退", "自动复活", "复活出关"})
        Me.ComboBox109.Location = New System.Drawing.Point(603, 57)
        Me.ComboBox109.Name = "ComboBox109"
        Me.ComboBox109.Size = New System.Drawing.Size(75, 23)
        Me.ComboBox109.TabIndex = 85
        Me.ComboBox109.Text = "无"
        '
        'ComboBox107
        '
        Me.ComboBox107.FormattingEnabled = True
        Me.ComboBox107.Items.AddRange(New Object() {"无", "出关", "闭关", "拼命", "轻功", "回房", "换房", "进入", "小退", "自动复活", "复活出关"})
        Me.ComboBox107.Location = New System.Drawing.Point(603, 27)
        Me.ComboBox107.Name = "ComboBox107"
        Me.ComboBox107.Size = New System.Drawing.Size(75, 23)
        Me.ComboBox107.TabIndex = 84
        Me.ComboBox107.Text = "无"
        '
        'CheckBox39
        '
        Me.CheckBox39.AutoSize = True
        Me.CheckBox39.Location = New System.Drawing.Point(523, 369)
        Me.CheckBox39.Name = "CheckBox39"
        Me.CheckBox39.Size = New System.Drawing.Size(59, 19)
        Me.CheckBox39.TabIndex = 83
        Me.CheckBox39.Text = "自动"
        Me.CheckBox39.UseVisualStyleBackColor = True
        '
        'CheckBox37
        '
        Me.CheckBox37.AutoSize = True
        Me.CheckBox37.Location = New System.Drawing.Point(523, 338)
        Me.CheckBox37.Name = "CheckBox37"
        Me.CheckBox37.Size = New System.Drawing.Size(59, 19)
        Me.CheckBox37.TabIndex = 82
        Me.CheckBox37.Text = "自动"
        Me.CheckBox37.UseVisualStyleBackColor = True
        '
        'CheckBox40
        '
        Me.CheckBox40.AutoSize = True
        Me.CheckBox40.Location = New System.Drawing.Point(523, 307)
        Me.CheckBox40.Name = "CheckBox40"
        Me.CheckBox40.Size = New System.Drawing.Size(59, 19)
        Me.CheckBox40.TabIndex = 81
        Me.CheckBox40.Text = "自动"
        Me.CheckBox40.UseVisualStyleBackColor = True
        '
        'CheckBox38
        '
        Me.CheckBox38.AutoSize = True
        Me.CheckBox38.Location = New System.Drawing.Point(523, 276)
        Me.CheckBox38.Name = "CheckBox38"
        Me.CheckBox38.Size = New System.Drawing.Size(59, 19)
        Me.CheckBox38.TabIndex = 80
        Me.CheckBox38.Text = "自动"
        Me.CheckBox38.UseVisualStyleBackColor = True
        '
        'CheckBox34
        '
        Me.CheckBox34.AutoSize = True
        Me.CheckBox34.Location = New System.Drawing.Point(523, 246)
        Me.CheckBox34.Name = "CheckBox34"
        Me.CheckBox34.Size = New System.Drawing.Size(59, 19)
        Me.CheckBox34.TabIndex = 79
        Me.CheckBox34.Text = "自动"
        Me.CheckBox34.UseVisualStyleBackColor = True
        '
        'CheckBox33
        '
        Me.CheckBox33.AutoSize = True
        Me.CheckBox33.Location = New System.Drawing.Point(523, 215)
        Me.CheckBox33.Name = "CheckBox33"
        Me.CheckBox33.Size = New System.Drawing.Size(59, 19)
        Me.CheckBox33.TabIndex = 78
        Me.CheckBox33.Text = "自动"
        Me.CheckBox33.UseVisualStyleBackColor = True
        '
        'CheckBox35
        '
        Me.CheckBox35.AutoSize = True
        Me.CheckBox35.Location = New System.Drawing.Point(523, 183)
        Me.CheckBox35.Name = "CheckBox35"
        Me.CheckBox35.Size = New System.Drawing.Size(59, 19)
        Me.CheckBox35.TabIndex = 77
        Me.CheckBox35.Text = "自动"
        Me.CheckBox35.UseVisualStyleBackColor = True
        '
        'CheckBox36
        '
        Me.CheckBox36.AutoSize = True
        Me.CheckBox36.Location = New System.Drawing.Point(523, 152)
        Me.CheckBox36.Name = "CheckBox36"
        Me.CheckBox36.Size = New System.Drawing.Size(59, 19)
        Me.CheckBox36.TabIndex = 76
        Me.CheckBox36.Text = "自动"
        Me.CheckBox36.UseVisualStyleBackColor = True
        '
        'CheckBox46
        '
        Me.CheckBox46.AutoSize = True
        Me.CheckBox46.Location = New System.Drawing.Point(523, 121)
        Me.CheckBox46.Name = "CheckBox46"
        Me.CheckBox46.Size = New System.Drawing.Size(59, 19)
        Me.CheckBox46.TabIndex = 75
        Me.CheckBox46.Text = "自动"
        Me.CheckBox46.UseVisualStyleBackColor = True
        '
        'CheckBox110
        '
        Me.CheckBox110.AutoSize = True
        Me.CheckBox110.Location = New System.Drawing.Point(523, 91)
        Me.CheckBox110.Name = "CheckBox110"
        Me.CheckBox110.Size = New System.Drawing.Size(59, 19)
        Me.CheckBox110.TabIndex = 74
        Me.CheckBox110.Text = "自动"
        Me.CheckBox110.UseVisualStyleBackColor = True
        '
        'CheckBox109
        '
        Me.CheckBox109.AutoSize = True
        Me.CheckBox109.Location = New System.Drawing.Point(523, 59)
        Me.CheckBox109.Name = "CheckBox109"
        Me.CheckBox109.Size = New System.Drawing.Size(59, 19)
        Me.CheckBox109.TabIndex = 73
        Me.CheckBox109.Text = "自动"
        Me.CheckBox109.UseVisualStyleBackColor = True
        '
        'CheckBox107
        '
        Me.CheckBox107.AutoSize = True
        Me.CheckBox107.Location = New System.Drawing.Point(523, 30)
        Me.CheckBox107.Name = "CheckBox107"
        Me.CheckBox107.Size = New System.Drawing.Size(59, 19)
        Me.CheckBox107.TabIndex = 72
        Me.CheckBox107.Text = "自动"
        Me.CheckBox107.UseVisualStyleBackColor = True
        '
        'TextBox20039
        '
        Me.TextBox20039.Location = New System.Drawing.Point(417, 367)
        Me.TextBox20039.Name = "TextBox20039"
        Me.TextBox20039.Size = New System.Drawing.Size(95, 25)
        Me.TextBox20039.TabIndex = 70
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(369, 371)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(52, 15)
        Me.Label52.TabIndex = 71
        Me.Label52.Text = "名称："
        '
        'TextBox20037
        '
        Me.TextBox20037.Location = New System.Drawing.Point(417, 336)
        Me.TextBox20037.Name = "TextBox20037"
        Me.TextBox20037.Size = New System.Drawing.Size(95, 25)
        Me.TextBox20037.TabIndex = 68
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(369, 340)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(52, 15)
        Me.Label53.TabIndex = 69
        Me.Label53.Text = "名称："
        '
        'TextBox20040
        '
        Me.TextBox20040.Location = New System.Drawing.Point(417, 305)
        Me.TextBox20040.Name = "TextBox20040"
        Me.TextBox20040.Size = New System.Drawing.Size(95, 25)
        Me.TextBox20040.TabIndex = 66
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(369, 309)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(52, 15)
        Me.Label54.TabIndex = 67
        Me.Label54.Text = "名称："
        '
        'TextBox20038
        '
        Me.TextBox20038.Location = New System.Drawing.Point(417, 274)
        Me.TextBox20038.Name = "TextBox20038"
        Me.TextBox20038.Size = New System.Drawing.Size(95, 25)
        Me.TextBox20038.TabIndex = 64
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(369, 278)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(52, 15)
        Me.Label55.TabIndex = 65
        Me.Label55.Text = "名称："
        '
        'TextBox20034
        '
        Me.TextBox20034.Location = New System.Drawing.Point(417, 243)
        Me.TextBox20034.Name = "TextBox20034"
        Me.TextBox20034.Size = New System.Drawing.Size(95, 25)
        Me.TextBox20034.TabIndex = 62
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(369, 247)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(52, 15)
        Me.Label56.TabIndex = 63
        Me.Label56.Text = "名称："
        '
        'TextBox20033
        '
        Me.TextBox20033.Location = New System.Drawing.Point(417, 212)
        Me.TextBox20033.Name = "TextBox20033"
        Me.TextBox20033.Size = New System.Drawing.Size(95, 25)
        Me.TextBox20033.TabIndex = 60
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(369, 216)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(52, 15)
        Me.Label57.TabIndex = 61
        Me.Label57.Text = "名称："
        '
        'TextBox20035
        '
        Me.TextBox20035.Location = New System.Drawing.Point(417, 181)
        Me.TextBox20035.Name = "TextBox20035"
        Me.TextBox20035.Size = New System.Drawing.Size(95, 25)
        Me.TextBox20035.TabIndex = 58
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(369, 185)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(52, 15)
        Me.Label58.TabIndex = 59
        Me.Label58.Text = "名称："
        '
        'TextBox20036
        '
        Me.TextBox20036.Location = New System.Drawing.Point(417, 150)
        Me.TextBox20036.Name = "TextBox20036"
        Me.TextBox20036.Size = New System.Drawing.Size(95, 25)
        Me.TextBox20036.TabIndex = 56
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(369, 154)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(52, 15)
        Me.Label59.TabIndex = 57
        Me.Label59.Text = "名称："
        '
        'TextBox20046
        '
        Me.TextBox20046.Location = New System.Drawing.Point(417, 119)
        Me.TextBox20046.Name = "TextBox20046"
        Me.TextBox20046.Size = New System.Drawing.Size(95, 25)
        Me.TextBox20046.TabIndex = 52
        '
        'TextBox200110
        '
        Me.TextBox200110.Location = New System.Drawing.Point(417, 88)
        Me.TextBox200110.Name = "TextBox200110"
        Me.TextBox200110.Size = New System.Drawing.Size(95, 25)
        Me.TextBox200110.TabIndex = 51
        '
        'TextBox200109
        '
        Me.TextBox200109.Location = New System.Drawing.Point(417, 57)
        Me.TextBox200109.Name = "TextBox200109"
        Me.TextBox200109.Size = New System.Drawing.Size(95, 25)
        Me.TextBox200109.TabIndex = 50
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(369, 123)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(52, 15)
        Me.Label60.TabIndex = 55
        Me.Label60.Text = "名称："
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(369, 91)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(52, 15)
        Me.Label61.TabIndex = 54
        Me.Label61.Text = "名称："
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(369, 61)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(52, 15)
        Me.Label62.TabIndex = 53
        Me.Label62.Text = "名称："
        '
        'TextBox200107
        '
        Me.TextBox200107.Location = New System.Drawing.Point(417, 26)
        Me.TextBox200107.Name = "TextBox200107"
        Me.TextBox200107.Size = New System.Drawing.Size(95, 25)
        Me.TextBox200107.TabIndex = 49
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(369, 30)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(52, 15)
        Me.Label63.TabIndex = 48
        Me.Label63.Text = "名称："
        '
        'TextBox10039
        '
        Me.TextBox10039.Location = New System.Drawing.Point(101, 367)
        Me.TextBox10039.Name = "TextBox10039"
        Me.TextBox10039.Size = New System.Drawing.Size(262, 25)
        Me.TextBox10039.TabIndex = 47
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(11, 371)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(75, 15)
        Me.Label64.TabIndex = 46
        Me.Label64.Text = "热键 →："
        '
        'TextBox10037
        '
        Me.TextBox10037.Location = New System.Drawing.Point(101, 336)
        Me.TextBox10037.Name = "TextBox10037"
        Me.TextBox10037.Size = New System.Drawing.Size(262, 25)
        Me.TextBox10037.TabIndex = 45
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(11, 340)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(75, 15)
        Me.Label65.TabIndex = 44
        Me.Label65.Text = "热键 ←："
        '
        'TextBox10040
        '
        Me.TextBox10040.Location = New System.Drawing.Point(101, 305)
        Me.TextBox10040.Name = "TextBox10040"
        Me.TextBox10040.Size = New System.Drawing.Size(262, 25)
        Me.TextBox10040.TabIndex = 43
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(11, 309)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(75, 15)
        Me.Label66.TabIndex = 42
        Me.Label66.Text = "热键 ↓："
        '
        'TextBox10038
        '
        Me.TextBox10038.Location = New System.Drawing.Point(101, 274)
        Me.TextBox10038.Name = "TextBox10038"
        Me.TextBox10038.Size = New System.Drawing.Size(262, 25)
        Me.TextBox10038.TabIndex = 41
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(11, 278)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(75, 15)
        Me.Label67.TabIndex = 40
        Me.Label67.Text = "热键 ↑："
        '
        'TextBox10034
        '
        Me.TextBox10034.Location = New System.Drawing.Point(101, 243)
        Me.TextBox10034.Name = "TextBox10034"
        Me.TextBox10034.Size = New System.Drawing.Size(262, 25)
        Me.TextBox10034.TabIndex = 39
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(11, 247)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(92, 15)
        Me.Label68.TabIndex = 38
        Me.Label68.Text = "热键 Pgdn："
        '
        'TextBox10033
        '
        Me.TextBox10033.Location = New System.Drawing.Point(101, 212)
        Me.TextBox10033.Name = "TextBox10033"
        Me.TextBox10033.Size = New System.Drawing.Size(262, 25)
        Me.TextBox10033.TabIndex = 37
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(11, 216)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(92, 15)
        Me.Label69.TabIndex = 36
        Me.Label69.Text = "热键 PgUp："
        '
        'TextBox10035
        '
        Me.TextBox10035.Location = New System.Drawing.Point(101, 181)
        Me.TextBox10035.Name = "TextBox10035"
        Me.TextBox10035.Size = New System.Drawing.Size(262, 25)
        Me.TextBox10035.TabIndex = 35
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(11, 185)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(84, 15)
        Me.Label70.TabIndex = 34
        Me.Label70.Text = "热键 end："
        '
        'TextBox10036
        '
        Me.TextBox10036.Location = New System.Drawing.Point(101, 150)
        Me.TextBox10036.Name = "TextBox10036"
        Me.TextBox10036.Size = New System.Drawing.Size(262, 25)
        Me.TextBox10036.TabIndex = 33
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(11, 154)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(92, 15)
        Me.Label71.TabIndex = 32
        Me.Label71.Text = "热键 home："
        '
        'TextBox10046
        '
        Me.TextBox10046.Location = New System.Drawing.Point(101, 119)
        Me.TextBox10046.Name = "TextBox10046"
        Me.TextBox10046.Size = New System.Drawing.Size(262, 25)
        Me.TextBox10046.TabIndex = 31
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(11, 123)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(84, 15)
        Me.Label72.TabIndex = 30
        Me.Label72.Text = "热键 del："
        '
        'TextBox100110
        '
        Me.TextBox100110.Location = New System.Drawing.Point(101, 88)
        Me.TextBox100110.Name = "TextBox100110"
        Me.TextBox100110.Size = New System.Drawing.Size(262, 25)
        Me.TextBox100110.TabIndex = 29
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(11, 92)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(68, 15)
        Me.Label73.TabIndex = 28
        Me.Label73.Text = "热键 .："
        '
        'TextBox100109
        '
        Me.TextBox100109.Location = New System.Drawing.Point(101, 57)
        Me.TextBox100109.Name = "TextBox100109"
        Me.TextBox100109.Size = New System.Drawing.Size(262, 25)
        Me.TextBox100109.TabIndex = 27
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(11, 61)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(68, 15)
        Me.Label74.TabIndex = 26
        Me.Label74.Text = "热键 -："
        '
        'TextBox100107
        '
        Me.TextBox100107.Location = New System.Drawing.Point(101, 26)
        Me.TextBox100107.Name = "TextBox100107"
        Me.TextBox100107.Size = New System.Drawing.Size(262, 25)
        Me.TextBox100107.TabIndex = 25
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(11, 30)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(68, 15)
        Me.Label75.TabIndex = 24
        Me.Label75.Text = "热键 +："
        '
        'ListBox1
        '
        Me.ListBox1.BackColor = System.Drawing.SystemColors.Window
        Me.ListBox1.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 20
        Me.ListBox1.Items.AddRange(New Object() {"1", "2", "3"})
        Me.ListBox1.Location = New System.Drawing.Point(3, 3)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(120, 424)
        Me.ListBox1.TabIndex = 4
        Me.ListBox1.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Menu
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.ListView1)
        Me.GroupBox1.Location = New System.Drawing.Point(737, 13)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(212, 501)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "体力查看："
        Me.GroupBox1.Visible = False
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(85, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(0, 15)
        Me.Label27.TabIndex = 9
        '
        'ListView1
        '
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True
        Me.ListView1.Location = New System.Drawing.Point(6, 15)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(198, 478)
        Me.ListView1.TabIndex = 1
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "姓名"
        Me.ColumnHeader1.Width = 72
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "剩余体力"
        Me.ColumnHeader2.Width = 95
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label26.Location = New System.Drawing.Point(3, 3)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(109, 20)
        Me.Label26.TabIndex = 7
        Me.Label26.Text = "敌人列表："
        Me.Label26.Visible = False
        '
        'Button_clearWeb
        '
        Me.Button_clearWeb.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_clearWeb.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_clearWeb.Location = New System.Drawing.Point(253, 26)
        Me.Button_clearWeb.Name = "Button_clearWeb"
        Me.Button_clearWeb.Size = New System.Drawing.Size(166, 25)
        Me.Button_clearWeb.TabIndex = 52
        Me.Button_clearWeb.Text = "一键清理浏览器缓存"
        Me.Button_clearWeb.UseVisualStyleBackColor = True
        '
        'UserDongwuLock1
        '
        IntervalCls1.Enabled = False
        Me.UserDongwuLock1.huifangInterval = IntervalCls1
        Me.UserDongwuLock1.Location = New System.Drawing.Point(3, 3)
        Me.UserDongwuLock1.Name = "UserDongwuLock1"
        Me.UserDongwuLock1.Size = New System.Drawing.Size(548, 467)
        Me.UserDongwuLock1.TabIndex = 1
        '
        'dongwuControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Menu
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.Label26)
        Me.Name = "dongwuControl"
        Me.Size = New System.Drawing.Size(952, 513)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
