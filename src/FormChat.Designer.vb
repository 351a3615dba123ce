Partial Class FormChat
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormChat))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.webbe1 = New Microsoft.Web.WebView2.WinForms.WebView2()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Button_rizhi = New System.Windows.Forms.Button()
        Me.Panel_kj3 = New System.Windows.Forms.Panel()
        Me.Button_kj35 = New System.Windows.Forms.Button()
        Me.Button_kj36 = New System.Windows.Forms.Button()
        Me.Button_kj46 = New System.Windows.Forms.Button()
        Me.Button_kj110 = New System.Windows.Forms.Button()
        Me.Button_kj109 = New System.Windows.Forms.Button()
        Me.Button_kj107 = New System.Windows.Forms.Button()
        Me.Button_kj39 = New System.Windows.Forms.Button()
        Me.Button_kj37 = New System.Windows.Forms.Button()
        Me.Button_kj40 = New System.Windows.Forms.Button()
        Me.Button_kj38 = New System.Windows.Forms.Button()
        Me.Button_kj34 = New System.Windows.Forms.Button()
        Me.Button_kj33 = New System.Windows.Forms.Button()
        Me.LinkLabel13 = New System.Windows.Forms.LinkLabel()
        Me.Panel_kj2 = New System.Windows.Forms.Panel()
        Me.Button_kj101 = New System.Windows.Forms.Button()
        Me.Button_kj100 = New System.Windows.Forms.Button()
        Me.Button_kj99 = New System.Windows.Forms.Button()
        Me.Button_kj98 = New System.Windows.Forms.Button()
        Me.Button_kj97 = New System.Windows.Forms.Button()
        Me.Button_kj96 = New System.Windows.Forms.Button()
        Me.Button_kj111 = New System.Windows.Forms.Button()
        Me.Button_kj106 = New System.Windows.Forms.Button()
        Me.Button_kj105 = New System.Windows.Forms.Button()
        Me.Button_kj104 = New System.Windows.Forms.Button()
        Me.Button_kj103 = New System.Windows.Forms.Button()
        Me.Button_kj102 = New System.Windows.Forms.Button()
        Me.LinkLabel12 = New System.Windows.Forms.LinkLabel()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button_kj6 = New System.Windows.Forms.Button()
        Me.Button_kj5 = New System.Windows.Forms.Button()
        Me.Button_kj4 = New System.Windows.Forms.Button()
        Me.Button_kj3 = New System.Windows.Forms.Button()
        Me.Button_kj2 = New System.Windows.Forms.Button()
        Me.Button_kj1 = New System.Windows.Forms.Button()
        Me.Button36 = New System.Windows.Forms.Button()
        Me.Button37 = New System.Windows.Forms.Button()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.tool_butt_hide = New System.Windows.Forms.Button()
        Me.Button35 = New System.Windows.Forms.Button()
        Me.Label_systime = New System.Windows.Forms.Label()
        Me.Button_huanfang = New System.Windows.Forms.Button()
        Me.Button_huifang = New System.Windows.Forms.Button()
        Me.Button_xiaotui = New System.Windows.Forms.Button()
        Me.Button_jinru = New System.Windows.Forms.Button()
        Me.Button29 = New System.Windows.Forms.Button()
        Me.Button28 = New System.Windows.Forms.Button()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.Button_kj12 = New System.Windows.Forms.Button()
        Me.Button_kj11 = New System.Windows.Forms.Button()
        Me.Button_kj10 = New System.Windows.Forms.Button()
        Me.Button_kj9 = New System.Windows.Forms.Button()
        Me.Button_kj8 = New System.Windows.Forms.Button()
        Me.Button_kj7 = New System.Windows.Forms.Button()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.TextBox_logbox = New System.Windows.Forms.TextBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.CheckBoxBGsend = New System.Windows.Forms.CheckBox()
        Me.ButtonGetHtml = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.LabelMsg = New System.Windows.Forms.Label()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.PanelWeb = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.CheckBox_Htm_Auto = New System.Windows.Forms.CheckBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ButtonGo = New System.Windows.Forms.Button()
        Me.ComboBoxAddr = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_kj = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_kjbutt = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_systime = New System.Windows.Forms.Timer(Me.components)
        Me.UserAutoHtml1 = New tallenix.UserAutoHtml()
        Me.ShowMessControl1 = New tallenix.ShowMessControl()
        Me.DongwuControl1 = New tallenix.dongwuControl()
        Me.UserScriptCtr1 = New tallenix.UserScriptCtr()
        Me.NpCcontrol1 = New tallenix.NPCcontrol()
        Me.MyZTControl1 = New tallenix.MyZTControl()
        Me.webbe = New AxSHDocVw.AxWebBrowser()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.webbe1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.Panel_kj3.SuspendLayout()
        Me.Panel_kj2.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.PanelWeb.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.webbe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.PanelWeb)
        Me.Panel1.Location = New System.Drawing.Point(7, 40)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1457, 570)
        Me.Panel1.TabIndex = 2
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Panel6)
        Me.Panel4.Controls.Add(Me.Panel8)
        Me.Panel4.Controls.Add(Me.Panel5)
        Me.Panel4.Controls.Add(Me.Panel9)
        Me.Panel4.Location = New System.Drawing.Point(0, 46)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1752, 458)
        Me.Panel4.TabIndex = 8
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.ShowMessControl1)
        Me.Panel6.Controls.Add(Me.DongwuControl1)
        Me.Panel6.Controls.Add(Me.PictureBox1)
        Me.Panel6.Controls.Add(Me.webbe1)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(136, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(1616, 180)
        Me.Panel6.TabIndex = 11
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Image = My.Resources.Resources._5643B26EF4318FBC44F4E5AD895DEEA1
        Me.PictureBox1.Location = New System.Drawing.Point(20, 119)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(39, 39)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 11
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'webbe1
        '
        Me.webbe1.AllowExternalDrop = True
        Me.webbe1.CreationProperties = Nothing
        Me.webbe1.DefaultBackgroundColor = System.Drawing.Color.White
        Me.webbe1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.webbe1.Location = New System.Drawing.Point(0, 0)
        Me.webbe1.Name = "webbe1"
        Me.webbe1.Size = New System.Drawing.Size(1616, 180)
        Me.webbe1.TabIndex = 10
        Me.webbe1.ZoomFactor = 1.0R
        '
        'Panel8
        '
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel8.Location = New System.Drawing.Point(0, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(136, 180)
        Me.Panel8.TabIndex = 13
        Me.Panel8.Visible = False
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Button_rizhi)
        Me.Panel5.Controls.Add(Me.Panel_kj3)
        Me.Panel5.Controls.Add(Me.Panel_kj2)
        Me.Panel5.Controls.Add(Me.Button11)
        Me.Panel5.Controls.Add(Me.Button12)
        Me.Panel5.Controls.Add(Me.Button10)
        Me.Panel5.Controls.Add(Me.Button_kj6)
        Me.Panel5.Controls.Add(Me.Button_kj5)
        Me.Panel5.Controls.Add(Me.Button_kj4)
        Me.Panel5.Controls.Add(Me.Button_kj3)
        Me.Panel5.Controls.Add(Me.Button_kj2)
        Me.Panel5.Controls.Add(Me.Button_kj1)
        Me.Panel5.Controls.Add(Me.Button36)
        Me.Panel5.Controls.Add(Me.Button37)
        Me.Panel5.Controls.Add(Me.Panel7)
        Me.Panel5.Controls.Add(Me.Button_huanfang)
        Me.Panel5.Controls.Add(Me.Button_huifang)
        Me.Panel5.Controls.Add(Me.Button_xiaotui)
        Me.Panel5.Controls.Add(Me.Button_jinru)
        Me.Panel5.Controls.Add(Me.Button29)
        Me.Panel5.Controls.Add(Me.Button28)
        Me.Panel5.Controls.Add(Me.CheckBox5)
        Me.Panel5.Controls.Add(Me.CheckBox4)
        Me.Panel5.Controls.Add(Me.Button_kj12)
        Me.Panel5.Controls.Add(Me.Button_kj11)
        Me.Panel5.Controls.Add(Me.Button_kj10)
        Me.Panel5.Controls.Add(Me.Button_kj9)
        Me.Panel5.Controls.Add(Me.Button_kj8)
        Me.Panel5.Controls.Add(Me.Button_kj7)
        Me.Panel5.Controls.Add(Me.LinkLabel2)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel5.Location = New System.Drawing.Point(0, 180)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1752, 150)
        Me.Panel5.TabIndex = 10
        '
        'Button_rizhi
        '
        Me.Button_rizhi.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_rizhi.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Button_rizhi.Location = New System.Drawing.Point(6, 41)
        Me.Button_rizhi.Margin = New System.Windows.Forms.Padding(4)
        Me.Button_rizhi.Name = "Button_rizhi"
        Me.Button_rizhi.Size = New System.Drawing.Size(56, 29)
        Me.Button_rizhi.TabIndex = 117
        Me.Button_rizhi.Text = "日志"
        Me.Button_rizhi.UseVisualStyleBackColor = True
        '
        'Panel_kj3
        '
        Me.Panel_kj3.Controls.Add(Me.Button_kj35)
        Me.Panel_kj3.Controls.Add(Me.Button_kj36)
        Me.Panel_kj3.Controls.Add(Me.Button_kj46)
        Me.Panel_kj3.Controls.Add(Me.Button_kj110)
        Me.Panel_kj3.Controls.Add(Me.Button_kj109)
        Me.Panel_kj3.Controls.Add(Me.Button_kj107)
        Me.Panel_kj3.Controls.Add(Me.Button_kj39)
        Me.Panel_kj3.Controls.Add(Me.Button_kj37)
        Me.Panel_kj3.Controls.Add(Me.Button_kj40)
        Me.Panel_kj3.Controls.Add(Me.Button_kj38)
        Me.Panel_kj3.Controls.Add(Me.Button_kj34)
        Me.Panel_kj3.Controls.Add(Me.Button_kj33)
        Me.Panel_kj3.Controls.Add(Me.LinkLabel13)
        Me.Panel_kj3.Location = New System.Drawing.Point(675, 73)
        Me.Panel_kj3.Name = "Panel_kj3"
        Me.Panel_kj3.Size = New System.Drawing.Size(622, 72)
        Me.Panel_kj3.TabIndex = 116
        '
        'Button_kj35
        '
        Me.Button_kj35.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_kj35.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Button_kj35.Location = New System.Drawing.Point(519, 4)
        Me.Button_kj35.Margin = New System.Windows.Forms.Padding(1)
        Me.Button_kj35.Name = "Button_kj35"
        Me.Button_kj35.Size = New System.Drawing.Size(88, 29)
        Me.Button_kj35.TabIndex = 127
        Me.Button_kj35.Text = "热键一"
        Me.Button_kj35.UseVisualStyleBackColor = True
        '
        'Button_kj36
        '
        Me.Button_kj36.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_kj36.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Button_kj36.Location = New System.Drawing.Point(429, 4)
        Me.Button_kj36.Margin = New System.Windows.Forms.Padding(1)
        Me.Button_kj36.Name = "Button_kj36"
        Me.Button_kj36.Size = New System.Drawing.Size(88, 29)
        Me.Button_kj36.TabIndex = 126
        Me.Button_kj36.Text = "热键一"
        Me.Button_kj36.UseVisualStyleBackColor = True
        '
        'Button_kj46
        '
        Me.Button_kj46.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_kj46.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Button_kj46.Location = New System.Drawing.Point(339, 4)
        Me.Button_kj46.Margin = New System.Windows.Forms.Padding(1)
        Me.Button_kj46.Name = "Button_kj46"
        Me.Button_kj46.Size = New System.Drawing.Size(88, 29)
        Me.Button_kj46.TabIndex = 125
        Me.Button_kj46.Text = "热键一"
        Me.Button_kj46.UseVisualStyleBackColor = True
        '
        'Button_kj110
        '
        Me.Button_kj110.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_kj110.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Button_kj110.Location = New System.Drawing.Point(249, 4)
        Me.Button_kj110.Margin = New System.Windows.Forms.Padding(1)
        Me.Button_kj110.Name = "Button_kj110"
        Me.Button_kj110.Size = New System.Drawing.Size(88, 29)
        Me.Button_kj110.TabIndex = 124
        Me.Button_kj110.Text = "热键一"
        Me.Button_kj110.UseVisualStyleBackColor = True
        '
        'Button_kj109
        '
        Me.Button_kj109.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_kj109.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Button_kj109.Location = New System.Drawing.Point(159, 4)
        Me.Button_kj109.Margin = New System.Windows.Forms.Padding(1)
        Me.Button_kj109.Name = "Button_kj109"
        Me.Button_kj109.Size = New System.Drawing.Size(88, 29)
        Me.Button_kj109.TabIndex = 123
        Me.Button_kj109.Text = "热键一"
        Me.Button_kj109.UseVisualStyleBackColor = True
        '
        'Button_kj107
        '
        Me.Button_kj107.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_kj107.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Button_kj107.Location = New System.Drawing.Point(69, 4)
        Me.Button_kj107.Margin = New System.Windows.Forms.Padding(1)
        Me.Button_kj107.Name = "Button_kj107"
        Me.Button_kj107.Size = New System.Drawing.Size(88, 29)
        Me.Button_kj107.TabIndex = 122
        Me.Button_kj107.Text = "热键一"
        Me.Button_kj107.UseVisualStyleBackColor = True
        '
        'Button_kj39
        '
        Me.Button_kj39.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_kj39.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Button_kj39.Location = New System.Drawing.Point(519, 37)
        Me.Button_kj39.Margin = New System.Windows.Forms.Padding(1)
        Me.Button_kj39.Name = "Button_kj39"
        Me.Button_kj39.Size = New System.Drawing.Size(88, 29)
        Me.Button_kj39.TabIndex = 121
        Me.Button_kj39.Text = "热键一"
        Me.Button_kj39.UseVisualStyleBackColor = True
        '
        'Button_kj37
        '
        Me.Button_kj37.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_kj37.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Button_kj37.Location = New System.Drawing.Point(429, 37)
        Me.Button_kj37.Margin = New System.Windows.Forms.Padding(1)
        Me.Button_kj37.Name = "Button_kj37"
        Me.Button_kj37.Size = New System.Drawing.Size(88, 29)
        Me.Button_kj37.TabIndex = 120
        Me.Button_kj37.Text = "热键一"
        Me.Button_kj37.UseVisualStyleBackColor = True
        '
        'Button_kj40
        '
        Me.Button_kj40.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_kj40.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Button_kj40.Location = New System.Drawing.Point(339, 37)
        Me.Button_kj40.Margin = New System.Windows.Forms.Padding(1)
        Me.Button_kj40.Name = "Button_kj40"
        Me.Button_kj40.Size = New System.Drawing.Size(88, 29)
        Me.Button_kj40.TabIndex = 119
        Me.Button_kj40.Text = "热键一"
        Me.Button_kj40.UseVisualStyleBackColor = True
        '
        'Button_kj38
        '
        Me.Button_kj38.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_kj38.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Button_kj38.Location = New System.Drawing.Point(249, 37)
        Me.Button_kj38.Margin = New System.Windows.Forms.Padding(1)
        Me.Button_kj38.Name = "Button_kj38"
        Me.Button_kj38.Size = New System.Drawing.Size(88, 29)
        Me.Button_kj38.TabIndex = 118
        Me.Button_kj38.Text = "热键一"
        Me.Button_kj38.UseVisualStyleBackColor = True
        '
        'Button_kj34
        '
        Me.Button_kj34.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_kj34.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Button_kj34.Location = New System.Drawing.Point(159, 37)
        Me.Button_kj34.Margin = New System.Windows.Forms.Padding(1)
        Me.Button_kj34.Name = "Button_kj34"
        Me.Button_kj34.Size = New System.Drawing.Size(88, 29)
        Me.Button_kj34.TabIndex = 117
        Me.Button_kj34.Text = "热键一"
        Me.Button_kj34.UseVisualStyleBackColor = True
        '
        'Button_kj33
        '
        Me.Button_kj33.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_kj33.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Button_kj33.Location = New System.Drawing.Point(69, 37)
        Me.Button_kj33.Margin = New System.Windows.Forms.Padding(1)
        Me.Button_kj33.Name = "Button_kj33"
        Me.Button_kj33.Size = New System.Drawing.Size(88, 29)
        Me.Button_kj33.TabIndex = 116
        Me.Button_kj33.Text = "热键一"
        Me.Button_kj33.UseVisualStyleBackColor = True
        '
        'LinkLabel13
        '
        Me.LinkLabel13.AutoSize = True
        Me.LinkLabel13.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LinkLabel13.LinkColor = System.Drawing.Color.Black
        Me.LinkLabel13.Location = New System.Drawing.Point(12, 8)
        Me.LinkLabel13.Name = "LinkLabel13"
        Me.LinkLabel13.Size = New System.Drawing.Size(53, 15)
        Me.LinkLabel13.TabIndex = 115
        Me.LinkLabel13.TabStop = True
        Me.LinkLabel13.Text = "快捷3:"
        Me.LinkLabel13.VisitedLinkColor = System.Drawing.Color.Black
        '
        'Panel_kj2
        '
        Me.Panel_kj2.Controls.Add(Me.Button_kj101)
        Me.Panel_kj2.Controls.Add(Me.Button_kj100)
        Me.Panel_kj2.Controls.Add(Me.Button_kj99)
        Me.Panel_kj2.Controls.Add(Me.Button_kj98)
        Me.Panel_kj2.Controls.Add(Me.Button_kj97)
        Me.Panel_kj2.Controls.Add(Me.Button_kj96)
        Me.Panel_kj2.Controls.Add(Me.Button_kj111)
        Me.Panel_kj2.Controls.Add(Me.Button_kj106)
        Me.Panel_kj2.Controls.Add(Me.Button_kj105)
        Me.Panel_kj2.Controls.Add(Me.Button_kj104)
        Me.Panel_kj2.Controls.Add(Me.Button_kj103)
        Me.Panel_kj2.Controls.Add(Me.Button_kj102)
        Me.Panel_kj2.Controls.Add(Me.LinkLabel12)
        Me.Panel_kj2.Location = New System.Drawing.Point(30, 75)
        Me.Panel_kj2.Name = "Panel_kj2"
        Me.Panel_kj2.Size = New System.Drawing.Size(639, 66)
        Me.Panel_kj2.TabIndex = 115
        '
        'Button_kj101
        '
        Me.Button_kj101.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_kj101.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Button_kj101.Location = New System.Drawing.Point(543, 2)
        Me.Button_kj101.Margin = New System.Windows.Forms.Padding(1)
        Me.Button_kj101.Name = "Button_kj101"
        Me.Button_kj101.Size = New System.Drawing.Size(88, 29)
        Me.Button_kj101.TabIndex = 114
        Me.Button_kj101.Text = "热键一"
        Me.Button_kj101.UseVisualStyleBackColor = True
        '
        'Button_kj100
        '
        Me.Button_kj100.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_kj100.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Button_kj100.Location = New System.Drawing.Point(453, 2)
        Me.Button_kj100.Margin = New System.Windows.Forms.Padding(1)
        Me.Button_kj100.Name = "Button_kj100"
        Me.Button_kj100.Size = New System.Drawing.Size(88, 29)
        Me.Button_kj100.TabIndex = 113
        Me.Button_kj100.Text = "热键一"
        Me.Button_kj100.UseVisualStyleBackColor = True
        '
        'Button_kj99
        '
        Me.Button_kj99.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_kj99.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Button_kj99.Location = New System.Drawing.Point(363, 2)
        Me.Button_kj99.Margin = New System.Windows.Forms.Padding(1)
        Me.Button_kj99.Name = "Button_kj99"
        Me.Button_kj99.Size = New System.Drawing.Size(88, 29)
        Me.Button_kj99.TabIndex = 112
        Me.Button_kj99.Text = "热键一"
        Me.Button_kj99.UseVisualStyleBackColor = True
        '
        'Button_kj98
        '
        Me.Button_kj98.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_kj98.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Button_kj98.Location = New System.Drawing.Point(273, 2)
        Me.Button_kj98.Margin = New System.Windows.Forms.Padding(1)
        Me.Button_kj98.Name = "Button_kj98"
        Me.Button_kj98.Size = New System.Drawing.Size(88, 29)
        Me.Button_kj98.TabIndex = 111
        Me.Button_kj98.Text = "热键一"
        Me.Button_kj98.UseVisualStyleBackColor = True
        '
        'Button_kj97
        '
        Me.Button_kj97.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_kj97.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Button_kj97.Location = New System.Drawing.Point(183, 2)
        Me.Button_kj97.Margin = New System.Windows.Forms.Padding(1)
        Me.Button_kj97.Name = "Button_kj97"
        Me.Button_kj97.Size = New System.Drawing.Size(88, 29)
        Me.Button_kj97.TabIndex = 110
        Me.Button_kj97.Text = "热键一"
        Me.Button_kj97.UseVisualStyleBackColor = True
        '
        'Button_kj96
        '
        Me.Button_kj96.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_kj96.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Button_kj96.Location = New System.Drawing.Point(93, 2)
        Me.Button_kj96.Margin = New System.Windows.Forms.Padding(1)
        Me.Button_kj96.Name = "Button_kj96"
        Me.Button_kj96.Size = New System.Drawing.Size(88, 29)
        Me.Button_kj96.TabIndex = 109
        Me.Button_kj96.Text = "热键一"
        Me.Button_kj96.UseVisualStyleBackColor = True
        '
        'Button_kj111
        '
        Me.Button_kj111.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_kj111.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Button_kj111.Location = New System.Drawing.Point(543, 35)
        Me.Button_kj111.Margin = New System.Windows.Forms.Padding(1)
        Me.Button_kj111.Name = "Button_kj111"
        Me.Button_kj111.Size = New System.Drawing.Size(88, 29)
        Me.Button_kj111.TabIndex = 108
        Me.Button_kj111.Text = "热键一"
        Me.Button_kj111.UseVisualStyleBackColor = True
        '
        'Button_kj106
        '
        Me.Button_kj106.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_kj106.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Button_kj106.Location = New System.Drawing.Point(453, 35)
        Me.Button_kj106.Margin = New System.Windows.Forms.Padding(1)
        Me.Button_kj106.Name = "Button_kj106"
        Me.Button_kj106.Size = New System.Drawing.Size(88, 29)
        Me.Button_kj106.TabIndex = 107
        Me.Button_kj106.Text = "热键一"
        Me.Button_kj106.UseVisualStyleBackColor = True
        '
        'Button_kj105
        '
        Me.Button_kj105.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_kj105.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Button_kj105.Location = New System.Drawing.Point(363, 35)
        Me.Button_kj105.Margin = New System.Windows.Forms.Padding(1)
        Me.Button_kj105.Name = "Button_kj105"
        Me.Button_kj105.Size = New System.Drawing.Size(88, 29)
        Me.Button_kj105.TabIndex = 106
        Me.Button_kj105.Text = "热键一"
        Me.Button_kj105.UseVisualStyleBackColor = True
        '
        'Button_kj104
        '
        Me.Button_kj104.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_kj104.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Button_kj104.Location = New System.Drawing.Point(273, 35)
        Me.Button_kj104.Margin = New System.Windows.Forms.Padding(1)
        Me.Button_kj104.Name = "Button_kj104"
        Me.Button_kj104.Size = New System.Drawing.Size(88, 29)
        Me.Button_kj104.TabIndex = 105
        Me.Button_kj104.Text = "热键一"
        Me.Button_kj104.UseVisualStyleBackColor = True
        '
        'Button_kj103
        '
        Me.Button_kj103.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_kj103.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Button_kj103.Location = New System.Drawing.Point(183, 35)
        Me.Button_kj103.Margin = New System.Windows.Forms.Padding(1)
        Me.Button_kj103.Name = "Button_kj103"
        Me.Button_kj103.Size = New System.Drawing.Size(88, 29)
        Me.Button_kj103.TabIndex = 104
        Me.Button_kj103.Text = "热键一"
        Me.Button_kj103.UseVisualStyleBackColor = True
        '
        'Button_kj102
        '
        Me.Button_kj102.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_kj102.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Button_kj102.Location = New System.Drawing.Point(93, 35)
        Me.Button_kj102.Margin = New System.Windows.Forms.Padding(1)
        Me.Button_kj102.Name = "Button_kj102"
        Me.Button_kj102.Size = New System.Drawing.Size(88, 29)
        Me.Button_kj102.TabIndex = 103
        Me.Button_kj102.Text = "热键一"
        Me.Button_kj102.UseVisualStyleBackColor = True
        '
        'LinkLabel12
        '
        Me.LinkLabel12.AutoSize = True
        Me.LinkLabel12.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LinkLabel12.LinkColor = System.Drawing.Color.Black
        Me.LinkLabel12.Location = New System.Drawing.Point(40, 6)
        Me.LinkLabel12.Name = "LinkLabel12"
        Me.LinkLabel12.Size = New System.Drawing.Size(53, 15)
        Me.LinkLabel12.TabIndex = 102
        Me.LinkLabel12.TabStop = True
        Me.LinkLabel12.Text = "快捷2:"
        Me.LinkLabel12.VisitedLinkColor = System.Drawing.Color.Black
        '
        'Button11
        '
        Me.Button11.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button11.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Button11.Location = New System.Drawing.Point(1036, 41)
        Me.Button11.Margin = New System.Windows.Forms.Padding(4)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(56, 29)
        Me.Button11.TabIndex = 88
        Me.Button11.Text = "闭关"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button12.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Button12.Location = New System.Drawing.Point(1036, 6)
        Me.Button12.Margin = New System.Windows.Forms.Padding(4)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(56, 29)
        Me.Button12.TabIndex = 87
        Me.Button12.Text = "出关"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button10.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Button10.Location = New System.Drawing.Point(6, 8)
        Me.Button10.Margin = New System.Windows.Forms.Padding(4)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(56, 29)
        Me.Button10.TabIndex = 86
        Me.Button10.Text = "名单"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button_kj6
        '
        Me.Button_kj6.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_kj6.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Button_kj6.Location = New System.Drawing.Point(572, 8)
        Me.Button_kj6.Margin = New System.Windows.Forms.Padding(1)
        Me.Button_kj6.Name = "Button_kj6"
        Me.Button_kj6.Size = New System.Drawing.Size(88, 29)
        Me.Button_kj6.TabIndex = 76
        Me.Button_kj6.Text = "热键一"
        Me.Button_kj6.UseVisualStyleBackColor = True
        '
        'Button_kj5
        '
        Me.Button_kj5.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_kj5.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Button_kj5.Location = New System.Drawing.Point(482, 8)
        Me.Button_kj5.Margin = New System.Windows.Forms.Padding(1)
        Me.Button_kj5.Name = "Button_kj5"
        Me.Button_kj5.Size = New System.Drawing.Size(88, 29)
        Me.Button_kj5.TabIndex = 75
        Me.Button_kj5.Text = "热键一"
        Me.Button_kj5.UseVisualStyleBackColor = True
        '
        'Button_kj4
        '
        Me.Button_kj4.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_kj4.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Button_kj4.Location = New System.Drawing.Point(392, 8)
        Me.Button_kj4.Margin = New System.Windows.Forms.Padding(1)
        Me.Button_kj4.Name = "Button_kj4"
        Me.Button_kj4.Size = New System.Drawing.Size(88, 29)
        Me.Button_kj4.TabIndex = 74
        Me.Button_kj4.Text = "热键一"
        Me.Button_kj4.UseVisualStyleBackColor = True
        '
        'Button_kj3
        '
        Me.Button_kj3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_kj3.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Button_kj3.Location = New System.Drawing.Point(302, 8)
        Me.Button_kj3.Margin = New System.Windows.Forms.Padding(1)
        Me.Button_kj3.Name = "Button_kj3"
        Me.Button_kj3.Size = New System.Drawing.Size(88, 29)
        Me.Button_kj3.TabIndex = 73
        Me.Button_kj3.Text = "热键一"
        Me.Button_kj3.UseVisualStyleBackColor = True
        '
        'Button_kj2
        '
        Me.Button_kj2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_kj2.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Button_kj2.Location = New System.Drawing.Point(212, 8)
        Me.Button_kj2.Margin = New System.Windows.Forms.Padding(1)
        Me.Button_kj2.Name = "Button_kj2"
        Me.Button_kj2.Size = New System.Drawing.Size(88, 29)
        Me.Button_kj2.TabIndex = 72
        Me.Button_kj2.Text = "热键一"
        Me.Button_kj2.UseVisualStyleBackColor = True
        '
        'Button_kj1
        '
        Me.Button_kj1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_kj1.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Button_kj1.Location = New System.Drawing.Point(122, 8)
        Me.Button_kj1.Margin = New System.Windows.Forms.Padding(1)
        Me.Button_kj1.Name = "Button_kj1"
        Me.Button_kj1.Size = New System.Drawing.Size(88, 29)
        Me.Button_kj1.TabIndex = 71
        Me.Button_kj1.Text = "热键一"
        Me.Button_kj1.UseVisualStyleBackColor = True
        '
        'Button36
        '
        Me.Button36.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button36.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Button36.Location = New System.Drawing.Point(974, 41)
        Me.Button36.Margin = New System.Windows.Forms.Padding(4)
        Me.Button36.Name = "Button36"
        Me.Button36.Size = New System.Drawing.Size(56, 29)
        Me.Button36.TabIndex = 66
        Me.Button36.Text = "拼命"
        Me.Button36.UseVisualStyleBackColor = True
        '
        'Button37
        '
        Me.Button37.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button37.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Button37.Location = New System.Drawing.Point(974, 6)
        Me.Button37.Margin = New System.Windows.Forms.Padding(4)
        Me.Button37.Name = "Button37"
        Me.Button37.Size = New System.Drawing.Size(56, 29)
        Me.Button37.TabIndex = 65
        Me.Button37.Text = "轻功"
        Me.Button37.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.tool_butt_hide)
        Me.Panel7.Controls.Add(Me.Button35)
        Me.Panel7.Controls.Add(Me.Label_systime)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel7.Location = New System.Drawing.Point(1581, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(171, 150)
        Me.Panel7.TabIndex = 64
        '
        'tool_butt_hide
        '
        Me.tool_butt_hide.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.tool_butt_hide.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.tool_butt_hide.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.tool_butt_hide.Location = New System.Drawing.Point(92, 8)
        Me.tool_butt_hide.Margin = New System.Windows.Forms.Padding(4)
        Me.tool_butt_hide.Name = "tool_butt_hide"
        Me.tool_butt_hide.Size = New System.Drawing.Size(56, 29)
        Me.tool_butt_hide.TabIndex = 65
        Me.tool_butt_hide.Text = "隐藏"
        Me.tool_butt_hide.UseVisualStyleBackColor = True
        '
        'Button35
        '
        Me.Button35.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button35.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button35.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Button35.Location = New System.Drawing.Point(7, 8)
        Me.Button35.Margin = New System.Windows.Forms.Padding(4)
        Me.Button35.Name = "Button35"
        Me.Button35.Size = New System.Drawing.Size(56, 29)
        Me.Button35.TabIndex = 64
        Me.Button35.Text = "设置"
        Me.Button35.UseVisualStyleBackColor = True
        '
        'Label_systime
        '
        Me.Label_systime.AutoSize = True
        Me.Label_systime.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_systime.Location = New System.Drawing.Point(4, 50)
        Me.Label_systime.Name = "Label_systime"
        Me.Label_systime.Size = New System.Drawing.Size(0, 15)
        Me.Label_systime.TabIndex = 117
        '
        'Button_huanfang
        '
        Me.Button_huanfang.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_huanfang.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Button_huanfang.Location = New System.Drawing.Point(912, 41)
        Me.Button_huanfang.Margin = New System.Windows.Forms.Padding(4)
        Me.Button_huanfang.Name = "Button_huanfang"
        Me.Button_huanfang.Size = New System.Drawing.Size(56, 29)
        Me.Button_huanfang.TabIndex = 61
        Me.Button_huanfang.Text = "换房"
        Me.Button_huanfang.UseVisualStyleBackColor = True
        '
        'Button_huifang
        '
        Me.Button_huifang.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_huifang.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Button_huifang.Location = New System.Drawing.Point(912, 6)
        Me.Button_huifang.Margin = New System.Windows.Forms.Padding(4)
        Me.Button_huifang.Name = "Button_huifang"
        Me.Button_huifang.Size = New System.Drawing.Size(56, 29)
        Me.Button_huifang.TabIndex = 60
        Me.Button_huifang.Text = "回房"
        Me.Button_huifang.UseVisualStyleBackColor = True
        '
        'Button_xiaotui
        '
        Me.Button_xiaotui.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_xiaotui.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Button_xiaotui.Location = New System.Drawing.Point(850, 41)
        Me.Button_xiaotui.Margin = New System.Windows.Forms.Padding(4)
        Me.Button_xiaotui.Name = "Button_xiaotui"
        Me.Button_xiaotui.Size = New System.Drawing.Size(56, 29)
        Me.Button_xiaotui.TabIndex = 59
        Me.Button_xiaotui.Text = "小退"
        Me.Button_xiaotui.UseVisualStyleBackColor = True
        '
        'Button_jinru
        '
        Me.Button_jinru.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_jinru.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Button_jinru.Location = New System.Drawing.Point(850, 6)
        Me.Button_jinru.Margin = New System.Windows.Forms.Padding(4)
        Me.Button_jinru.Name = "Button_jinru"
        Me.Button_jinru.Size = New System.Drawing.Size(56, 29)
        Me.Button_jinru.TabIndex = 58
        Me.Button_jinru.Text = "进入"
        Me.Button_jinru.UseVisualStyleBackColor = True
        '
        'Button29
        '
        Me.Button29.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button29.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Button29.Location = New System.Drawing.Point(744, 41)
        Me.Button29.Margin = New System.Windows.Forms.Padding(4)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(100, 29)
        Me.Button29.TabIndex = 57
        Me.Button29.Text = "复活后出关"
        Me.Button29.UseVisualStyleBackColor = True
        '
        'Button28
        '
        Me.Button28.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button28.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Button28.Location = New System.Drawing.Point(744, 6)
        Me.Button28.Margin = New System.Windows.Forms.Padding(4)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(100, 29)
        Me.Button28.TabIndex = 56
        Me.Button28.Text = "自动复活"
        Me.Button28.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        Me.CheckBox5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CheckBox5.Location = New System.Drawing.Point(722, 46)
        Me.CheckBox5.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(96, 20)
        Me.CheckBox5.TabIndex = 55
        Me.CheckBox5.Text = "复活后出关"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CheckBox4.Location = New System.Drawing.Point(722, 11)
        Me.CheckBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(96, 20)
        Me.CheckBox4.TabIndex = 54
        Me.CheckBox4.Text = "自动复活"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'Button_kj12
        '
        Me.Button_kj12.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_kj12.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Button_kj12.Location = New System.Drawing.Point(572, 41)
        Me.Button_kj12.Margin = New System.Windows.Forms.Padding(1)
        Me.Button_kj12.Name = "Button_kj12"
        Me.Button_kj12.Size = New System.Drawing.Size(88, 29)
        Me.Button_kj12.TabIndex = 53
        Me.Button_kj12.Text = "热键一"
        Me.Button_kj12.UseVisualStyleBackColor = True
        '
        'Button_kj11
        '
        Me.Button_kj11.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_kj11.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Button_kj11.Location = New System.Drawing.Point(482, 41)
        Me.Button_kj11.Margin = New System.Windows.Forms.Padding(1)
        Me.Button_kj11.Name = "Button_kj11"
        Me.Button_kj11.Size = New System.Drawing.Size(88, 29)
        Me.Button_kj11.TabIndex = 52
        Me.Button_kj11.Text = "热键一"
        Me.Button_kj11.UseVisualStyleBackColor = True
        '
        'Button_kj10
        '
        Me.Button_kj10.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_kj10.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Button_kj10.Location = New System.Drawing.Point(392, 41)
        Me.Button_kj10.Margin = New System.Windows.Forms.Padding(1)
        Me.Button_kj10.Name = "Button_kj10"
        Me.Button_kj10.Size = New System.Drawing.Size(88, 29)
        Me.Button_kj10.TabIndex = 51
        Me.Button_kj10.Text = "热键一"
        Me.Button_kj10.UseVisualStyleBackColor = True
        '
        'Button_kj9
        '
        Me.Button_kj9.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_kj9.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Button_kj9.Location = New System.Drawing.Point(302, 41)
        Me.Button_kj9.Margin = New System.Windows.Forms.Padding(1)
        Me.Button_kj9.Name = "Button_kj9"
        Me.Button_kj9.Size = New System.Drawing.Size(88, 29)
        Me.Button_kj9.TabIndex = 50
        Me.Button_kj9.Text = "热键一"
        Me.Button_kj9.UseVisualStyleBackColor = True
        '
        'Button_kj8
        '
        Me.Button_kj8.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_kj8.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Button_kj8.Location = New System.Drawing.Point(212, 41)
        Me.Button_kj8.Margin = New System.Windows.Forms.Padding(1)
        Me.Button_kj8.Name = "Button_kj8"
        Me.Button_kj8.Size = New System.Drawing.Size(88, 29)
        Me.Button_kj8.TabIndex = 49
        Me.Button_kj8.Text = "热键一"
        Me.Button_kj8.UseVisualStyleBackColor = True
        '
        'Button_kj7
        '
        Me.Button_kj7.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_kj7.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Button_kj7.Location = New System.Drawing.Point(122, 41)
        Me.Button_kj7.Margin = New System.Windows.Forms.Padding(1)
        Me.Button_kj7.Name = "Button_kj7"
        Me.Button_kj7.Size = New System.Drawing.Size(88, 29)
        Me.Button_kj7.TabIndex = 48
        Me.Button_kj7.Text = "热键一"
        Me.Button_kj7.UseVisualStyleBackColor = True
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LinkLabel2.LinkColor = System.Drawing.Color.Black
        Me.LinkLabel2.Location = New System.Drawing.Point(70, 12)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(53, 15)
        Me.LinkLabel2.TabIndex = 35
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "快捷1:"
        Me.LinkLabel2.VisitedLinkColor = System.Drawing.Color.Black
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.TextBox_logbox)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel9.Location = New System.Drawing.Point(0, 330)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(1752, 128)
        Me.Panel9.TabIndex = 13
        Me.Panel9.Visible = False
        '
        'TextBox_logbox
        '
        Me.TextBox_logbox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox_logbox.Location = New System.Drawing.Point(0, 0)
        Me.TextBox_logbox.Multiline = True
        Me.TextBox_logbox.Name = "TextBox_logbox"
        Me.TextBox_logbox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox_logbox.Size = New System.Drawing.Size(1752, 128)
        Me.TextBox_logbox.TabIndex = 4
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.LightGray
        Me.Panel3.Controls.Add(Me.Button5)
        Me.Panel3.Controls.Add(Me.TextBox2)
        Me.Panel3.Controls.Add(Me.Button7)
        Me.Panel3.Controls.Add(Me.CheckBoxBGsend)
        Me.Panel3.Controls.Add(Me.ButtonGetHtml)
        Me.Panel3.Controls.Add(Me.Button9)
        Me.Panel3.Controls.Add(Me.Button8)
        Me.Panel3.Controls.Add(Me.TextBox1)
        Me.Panel3.Controls.Add(Me.LabelMsg)
        Me.Panel3.Controls.Add(Me.Button6)
        Me.Panel3.Controls.Add(Me.Button4)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.CheckBox3)
        Me.Panel3.Controls.Add(Me.ComboBox3)
        Me.Panel3.Controls.Add(Me.CheckBox1)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.ComboBox1)
        Me.Panel3.Location = New System.Drawing.Point(18, 500)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1439, 40)
        Me.Panel3.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.Panel3, "双击这个条。。。")
        Me.Panel3.Visible = False
        '
        'Button5
        '
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button5.ForeColor = System.Drawing.Color.Black
        Me.Button5.Location = New System.Drawing.Point(818, 6)
        Me.Button5.Margin = New System.Windows.Forms.Padding(4)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(49, 29)
        Me.Button5.TabIndex = 26
        Me.Button5.Text = "打架"
        Me.ToolTip1.SetToolTip(Me.Button5, "双击任务控件的蓝边可以快速隐藏")
        Me.Button5.UseVisualStyleBackColor = True
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(467, 6)
        Me.TextBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(37, 25)
        Me.TextBox2.TabIndex = 25
        Me.TextBox2.Text = "99"
        Me.ToolTip1.SetToolTip(Me.TextBox2, "重复发言的次数")
        '
        'Button7
        '
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button7.Location = New System.Drawing.Point(636, 6)
        Me.Button7.Margin = New System.Windows.Forms.Padding(4)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(57, 29)
        Me.Button7.TabIndex = 18
        Me.Button7.Text = "发言"
        Me.ToolTip1.SetToolTip(Me.Button7, "发送内容")
        Me.Button7.UseVisualStyleBackColor = True
        '
        'CheckBoxBGsend
        '
        Me.CheckBoxBGsend.Location = New System.Drawing.Point(576, 11)
        Me.CheckBoxBGsend.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBoxBGsend.Name = "CheckBoxBGsend"
        Me.CheckBoxBGsend.Size = New System.Drawing.Size(64, 20)
        Me.CheckBoxBGsend.TabIndex = 23
        Me.CheckBoxBGsend.Text = "后台"
        Me.ToolTip1.SetToolTip(Me.CheckBoxBGsend, "如果选中，将从后台发送，不会弹窗")
        Me.CheckBoxBGsend.UseVisualStyleBackColor = True
        '
        'ButtonGetHtml
        '
        Me.ButtonGetHtml.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonGetHtml.Location = New System.Drawing.Point(964, 4)
        Me.ButtonGetHtml.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonGetHtml.Name = "ButtonGetHtml"
        Me.ButtonGetHtml.Size = New System.Drawing.Size(40, 29)
        Me.ButtonGetHtml.TabIndex = 22
        Me.ButtonGetHtml.Text = "取"
        Me.ButtonGetHtml.UseVisualStyleBackColor = True
        Me.ButtonGetHtml.Visible = False
        '
        'Button9
        '
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button9.Location = New System.Drawing.Point(1084, 4)
        Me.Button9.Margin = New System.Windows.Forms.Padding(4)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(64, 31)
        Me.Button9.TabIndex = 21
        Me.Button9.Text = "轻功"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button8.Location = New System.Drawing.Point(1012, 4)
        Me.Button8.Margin = New System.Windows.Forms.Padding(4)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(64, 31)
        Me.Button8.TabIndex = 20
        Me.Button8.Text = "拼命"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(421, 6)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(37, 25)
        Me.TextBox1.TabIndex = 17
        Me.TextBox1.Text = "3"
        Me.ToolTip1.SetToolTip(Me.TextBox1, "重复发言的时间，不能小于3秒")
        '
        'LabelMsg
        '
        Me.LabelMsg.Location = New System.Drawing.Point(1156, 10)
        Me.LabelMsg.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelMsg.Name = "LabelMsg"
        Me.LabelMsg.Size = New System.Drawing.Size(267, 16)
        Me.LabelMsg.TabIndex = 15
        '
        'Button6
        '
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button6.ForeColor = System.Drawing.Color.Black
        Me.Button6.Location = New System.Drawing.Point(759, 6)
        Me.Button6.Margin = New System.Windows.Forms.Padding(4)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(49, 29)
        Me.Button6.TabIndex = 12
        Me.Button6.Text = "任务"
        Me.ToolTip1.SetToolTip(Me.Button6, "双击任务控件的蓝边可以快速隐藏")
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Enabled = False
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button4.Location = New System.Drawing.Point(701, 6)
        Me.Button4.Margin = New System.Windows.Forms.Padding(4)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(49, 29)
        Me.Button4.TabIndex = 9
        Me.Button4.Text = "热键"
        Me.ToolTip1.SetToolTip(Me.Button4, "攻击的热键")
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(144, 12)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(30, 15)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "说:"
        '
        'CheckBox3
        '
        Me.CheckBox3.Location = New System.Drawing.Point(513, 11)
        Me.CheckBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(64, 20)
        Me.CheckBox3.TabIndex = 7
        Me.CheckBox3.Text = "自动"
        Me.ToolTip1.SetToolTip(Me.CheckBox3, "自动重复发言，你懂的")
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'ComboBox3
        '
        Me.ComboBox3.Location = New System.Drawing.Point(177, 8)
        Me.ComboBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(237, 23)
        Me.ComboBox3.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.ComboBox3, "说话的内容，按回车保存")
        '
        'CheckBox1
        '
        Me.CheckBox1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(888, 11)
        Me.CheckBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(49, 20)
        Me.CheckBox1.TabIndex = 4
        Me.CheckBox1.Text = "图"
        Me.ToolTip1.SetToolTip(Me.CheckBox1, "显示图片")
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 12)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(30, 15)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "对:"
        '
        'ComboBox1
        '
        Me.ComboBox1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(39, 8)
        Me.ComboBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(96, 23)
        Me.ComboBox1.TabIndex = 0
        Me.ComboBox1.Text = "大家"
        Me.ToolTip1.SetToolTip(Me.ComboBox1, "说话对象，按回车保存,可以输入敌人名字，点选后偷袭")
        '
        'PanelWeb
        '
        Me.PanelWeb.Controls.Add(Me.UserScriptCtr1)
        Me.PanelWeb.Controls.Add(Me.NpCcontrol1)
        Me.PanelWeb.Controls.Add(Me.MyZTControl1)
        Me.PanelWeb.Controls.Add(Me.webbe)
        Me.PanelWeb.Location = New System.Drawing.Point(4, 4)
        Me.PanelWeb.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelWeb.Name = "PanelWeb"
        Me.PanelWeb.Size = New System.Drawing.Size(849, 488)
        Me.PanelWeb.TabIndex = 4
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.CheckBox2)
        Me.Panel2.Controls.Add(Me.TextBox3)
        Me.Panel2.Controls.Add(Me.UserAutoHtml1)
        Me.Panel2.Controls.Add(Me.CheckBox_Htm_Auto)
        Me.Panel2.Controls.Add(Me.Button3)
        Me.Panel2.Controls.Add(Me.Button2)
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Controls.Add(Me.ButtonGo)
        Me.Panel2.Controls.Add(Me.ComboBoxAddr)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Location = New System.Drawing.Point(7, 618)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1437, 174)
        Me.Panel2.TabIndex = 3
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(875, 6)
        Me.CheckBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(59, 19)
        Me.CheckBox2.TabIndex = 27
        Me.CheckBox2.Text = "闯塔"
        Me.CheckBox2.UseVisualStyleBackColor = True
        Me.CheckBox2.Visible = False
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(716, 4)
        Me.TextBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(37, 25)
        Me.TextBox3.TabIndex = 26
        Me.TextBox3.Text = "0"
        Me.ToolTip1.SetToolTip(Me.TextBox3, "重复发言的次数")
        '
        'CheckBox_Htm_Auto
        '
        Me.CheckBox_Htm_Auto.AutoSize = True
        Me.CheckBox_Htm_Auto.Location = New System.Drawing.Point(967, 6)
        Me.CheckBox_Htm_Auto.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox_Htm_Auto.Name = "CheckBox_Htm_Auto"
        Me.CheckBox_Htm_Auto.Size = New System.Drawing.Size(59, 19)
        Me.CheckBox_Htm_Auto.TabIndex = 6
        Me.CheckBox_Htm_Auto.Text = "展开"
        Me.CheckBox_Htm_Auto.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(768, 2)
        Me.Button3.Margin = New System.Windows.Forms.Padding(4)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(85, 26)
        Me.Button3.TabIndex = 5
        Me.Button3.Text = "取源码"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(591, 5)
        Me.Button2.Margin = New System.Windows.Forms.Padding(4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(44, 24)
        Me.Button2.TabIndex = 4
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(651, 5)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(44, 24)
        Me.Button1.TabIndex = 3
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ButtonGo
        '
        Me.ButtonGo.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonGo.Image = CType(resources.GetObject("ButtonGo.Image"), System.Drawing.Image)
        Me.ButtonGo.Location = New System.Drawing.Point(528, 5)
        Me.ButtonGo.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonGo.Name = "ButtonGo"
        Me.ButtonGo.Size = New System.Drawing.Size(44, 24)
        Me.ButtonGo.TabIndex = 2
        Me.ButtonGo.UseVisualStyleBackColor = True
        '
        'ComboBoxAddr
        '
        Me.ComboBoxAddr.FormattingEnabled = True
        Me.ComboBoxAddr.Location = New System.Drawing.Point(59, 5)
        Me.ComboBoxAddr.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBoxAddr.Name = "ComboBoxAddr"
        Me.ComboBoxAddr.Size = New System.Drawing.Size(457, 23)
        Me.ComboBoxAddr.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 11)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "地址："
        '
        'Timer1
        '
        Me.Timer1.Interval = 950
        '
        'Timer2
        '
        Me.Timer2.Interval = 500
        '
        'Timer3
        '
        Me.Timer3.Interval = 15000
        '
        'Timer_kj
        '
        Me.Timer_kj.Interval = 3050
        '
        'Timer_kjbutt
        '
        Me.Timer_kjbutt.Interval = 3020
        '
        'Timer_systime
        '
        Me.Timer_systime.Enabled = True
        Me.Timer_systime.Interval = 1000
        '
        'UserAutoHtml1
        '
        Me.UserAutoHtml1.Location = New System.Drawing.Point(15, 38)
        Me.UserAutoHtml1.Margin = New System.Windows.Forms.Padding(5)
        Me.UserAutoHtml1.Name = "UserAutoHtml1"
        Me.UserAutoHtml1.Size = New System.Drawing.Size(937, 136)
        Me.UserAutoHtml1.TabIndex = 7
        '
        'ShowMessControl1
        '
        Me.ShowMessControl1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ShowMessControl1.Location = New System.Drawing.Point(65, 44)
        Me.ShowMessControl1.Margin = New System.Windows.Forms.Padding(5)
        Me.ShowMessControl1.Name = "ShowMessControl1"
        Me.ShowMessControl1.Size = New System.Drawing.Size(384, 114)
        Me.ShowMessControl1.TabIndex = 12
        Me.ShowMessControl1.Visible = False
        '
        'DongwuControl1
        '
        Me.DongwuControl1.BackColor = System.Drawing.SystemColors.Menu
        Me.DongwuControl1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DongwuControl1.Location = New System.Drawing.Point(419, 32)
        Me.DongwuControl1.Name = "DongwuControl1"
        Me.DongwuControl1.Size = New System.Drawing.Size(742, 511)
        Me.DongwuControl1.TabIndex = 12
        Me.DongwuControl1.Visible = False
        '
        'UserScriptCtr1
        '
        Me.UserScriptCtr1.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.UserScriptCtr1.Location = New System.Drawing.Point(199, 199)
        Me.UserScriptCtr1.Margin = New System.Windows.Forms.Padding(5)
        Me.UserScriptCtr1.MyKeyBoardHook = Nothing
        Me.UserScriptCtr1.Name = "UserScriptCtr1"
        Me.UserScriptCtr1.Size = New System.Drawing.Size(147, 156)
        Me.UserScriptCtr1.TabIndex = 1
        Me.UserScriptCtr1.Visible = False
        '
        'NpCcontrol1
        '
        Me.NpCcontrol1.BackColor = System.Drawing.SystemColors.Menu
        Me.NpCcontrol1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NpCcontrol1.Location = New System.Drawing.Point(199, 4)
        Me.NpCcontrol1.Margin = New System.Windows.Forms.Padding(5)
        Me.NpCcontrol1.Name = "NpCcontrol1"
        Me.NpCcontrol1.Size = New System.Drawing.Size(620, 446)
        Me.NpCcontrol1.TabIndex = 6
        Me.NpCcontrol1.Visible = False
        '
        'MyZTControl1
        '
        Me.MyZTControl1.BackColor = System.Drawing.Color.LightGray
        Me.MyZTControl1.Location = New System.Drawing.Point(157, 42)
        Me.MyZTControl1.Margin = New System.Windows.Forms.Padding(5)
        Me.MyZTControl1.Name = "MyZTControl1"
        Me.MyZTControl1.Size = New System.Drawing.Size(628, 370)
        Me.MyZTControl1.TabIndex = 5
        '
        'webbe
        '
        Me.webbe.Dock = System.Windows.Forms.DockStyle.Fill
        Me.webbe.Enabled = True
        Me.webbe.Location = New System.Drawing.Point(0, 0)
        Me.webbe.Margin = New System.Windows.Forms.Padding(4)
        Me.webbe.OcxState = CType(resources.GetObject("webbe.OcxState"), System.Windows.Forms.AxHost.State)
        Me.webbe.Size = New System.Drawing.Size(849, 488)
        Me.webbe.TabIndex = 4
        '
        'FormChat
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1846, 1011)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FormChat"
        Me.Text = " "
        Me.Panel1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.webbe1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel_kj3.ResumeLayout(False)
        Me.Panel_kj3.PerformLayout()
        Me.Panel_kj2.ResumeLayout(False)
        Me.Panel_kj2.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.PanelWeb.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.webbe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
