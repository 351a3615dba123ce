Imports System.Threading
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports System.Web
Imports System.ServiceModel
Imports System.ServiceModel.Description
Imports System.Security
Imports Microsoft.Web.WebView2.Core
Imports Microsoft.JScript

Partial Public Class FormChat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Hosts the chat window's quick-action controls. Timer_kj keeps firing the quick action whose
    ''' index sits in its Tag: it logs the matching button's caption, then runs doKuaijie.
    ''' setKjButtsEnable switches the quick buttons on or off, and each Timer_kjbutt tick re-enables
    ''' them and stops that timer. updateKjyc hides button rows from ini flags and resizes Panel5
    ''' for DPI. addLog keeps a capped, timestamped history under logLock and passes the joined text
    ''' to the UI thread with BeginInvoke.
    ''' </summary>
    Public ShowMenuTool As Boolean = False
    Public HttpCookieS As String = ""
    Public Cookies As String = ""
    Public WindowName As String = "web"
    Public Gettimeinvel As Long = 0
    Public WW_Test As Boolean = False
    Public ScriptForm As FormScript = New FormScript()
    Public refere_url As String = ""
    Public _Web_url As String = "about:blank"
    Private mydown As Long = 0
    Public OldWinState As FormWindowState = FormWindowState.Maximized
    Public clear_jhchat0 As Long = 0
    Private isInit As Boolean = False
    Public WithEvents MyKeyBoardHook As uWindows.KeyboardHook = New uWindows.KeyboardHook(False)
    Private frameIndex As Integer = 0
    Private StatusStrip1_item As Integer = 0
    Public HTM_HANG As Long = 0
    Private roomNameList As String = ""
    Public _HttpHead As String = ""
    Public zb_href As String = ""
    Public zb_jianding_sw As Boolean = False
    Public Rndsj_uid As String = ""
    Private Run_state As Boolean = False
    Private Run_continue As Boolean = False
    Private QCT_Leve() As Long = {1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1}
    Private QCT_Html As String = ""
    Private isdokey As Boolean = False
    Private Pict_isMouseDown As Boolean = False
    Private Pict_isMove As Boolean = False
    Private sayMilsec As Long = 0
    Private olLinklableList As New List(Of LinkLabel)
    ''' <summary>
    ''' Holds at most logMax lines, oldest first; it starts empty and grows by one slot per addLog
    ''' until the cap is reached.
    ''' </summary>
    Private logTextList() As String = {}
    ''' <summary>
    ''' Guards logTextList, because addLog may run on threads other than the UI thread.
    ''' </summary>
    Private logLock As Object = New Object()
    Private logMax As Integer = 500

    ''' <summary>
    ''' Switches to DPI-based autoscaling with a 96-DPI baseline after the designer layout has been
    ''' built.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        Me.AutoScaleMode = AutoScaleMode.Dpi
        Me.AutoScaleDimensions = New SizeF(96.0F, 96.0F)
        Me.Anchor = AnchorStyles.None
    End Sub

    ''' <summary>
    ''' Delegate signatures for calls marshalled onto the UI thread; addLog uses AddlogDele with
    ''' BeginInvoke.
    ''' </summary>
    Public Delegate Sub AddRndSjUrl(ByVal url As String)
    Public Delegate Sub Add_MsgOK(ByVal msg As String)
    Public Delegate Sub AddlogDele(ByVal mess As String)
    Public Delegate Sub Addmyurl(ByVal url As String)
    Public Delegate Sub Addtotitlet(ByVal title As String)
    Public Delegate Sub AutoSay_func(ByVal sy As String)
    Public Delegate Sub Debug_Write(ByVal msg As String)
    Public Delegate Sub EnterChat_dele(ByVal isfh As Boolean)
    Public Delegate Sub Fnosay()
    Public Delegate Sub NosayTimeOut2()
    Public Delegate Sub Qct_A_Clickx(ByVal url As String)
    Public Delegate Sub Qct_Get_htmlx()
    Public Delegate Sub SayAspDel(ByVal towho As String, ByVal sy As String)
    Public Delegate Sub Show_alertMessOK(ByVal msg As String)
    Public Delegate Sub StopAutoSay()
    Public Delegate Sub WritetoMsg0(ByVal msg As String)
    Public Delegate Sub execJS_dele(ByVal msg As String)
    Public Delegate Function execJSret_dele(ByVal msg As String) As Task(Of String)
    Public Delegate Sub me_set_text(ByVal txt As String)
    Public Delegate Sub rndsj_funcok()
    Public Structure say_xxxx_type
        Public towho As String
        Public sy As String
    End Structure
    Public Delegate Sub set_towho(ByVal towho As String)
    Public Delegate Sub sockmessdisp(ByVal ss As String)

    ''' <summary>
    ''' Acts only while Timer_kj is running for the same quick-action index eq. A stopped timer or a
    ''' different Tag leaves everything untouched.
    ''' </summary>
    Public Sub tryStopKjzd(ByVal eq As String)
        If Timer_kj.Enabled AndAlso eq = Timer_kj.Tag Then
            checkKJzidong(eq)
        End If
    End Sub

    ''' <summary>
    ''' The Tag carries the quick-action index, so "Button_kj" plus that index finds the button
    ''' inside Panel5 whose caption is logged before the action runs.
    ''' </summary>
    Sub Timer_kj_Tick(sender As Object, e As EventArgs) Handles Timer_kj.Tick
        Dim i As Object
        i = Timer_kj.Tag
        addLog("【自动快捷触发】" & Me.FindControlByName(Of Button)("Button_kj" & i, Panel5, True).Text)

        ' When sayEnable() is true, the interval is raised to at least 3050 ms: 1000 becomes 3050,
        ' while 5000 is kept. The change only affects later ticks.
        If sayEnable() AndAlso Timer_kj.Interval < 3050 Then Timer_kj.Interval = 3050

        doKuaijie(i)
    End Sub

    ''' <summary>
    ''' Draws a 1-pixel grey (180,180,180) line along the right edge and the bottom edge. With
    ''' topOffset at 0, the coordinates are Panel8.Width and Panel8.Height themselves.
    ''' </summary>
    Private Sub Panel8_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel8.Paint
        Dim penBrush As Color = Color.FromArgb(180, 180, 180)
        Dim penWidth As Integer = 1
        Dim topOffset As Integer = 0

        e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        e.Graphics.PixelOffsetMode = Drawing2D.PixelOffsetMode.HighQuality

        Using linePen = New Pen(penBrush, penWidth)
            linePen.Alignment = Drawing2D.PenAlignment.Inset

            e.Graphics.DrawLine(linePen,
                                Panel8.Width - topOffset, 0 - topOffset,
                                Panel8.Width - topOffset, Panel8.Height - topOffset)
            e.Graphics.DrawLine(linePen,
                                0 - topOffset, Panel8.Height - topOffset,
                                Panel8.Width - topOffset, Panel8.Height - topOffset)
        End Using

    End Sub

    ''' <summary>
    ''' Shows or hides Panel8 on each click.
    ''' </summary>
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        Panel8.Visible = Not Panel8.Visible
    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        BackWork("/练功$ 出关")
    End Sub

    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        BackWork("/练功$ 闭关")
    End Sub

    ''' <summary>
    ''' Forces a repaint so the edge lines follow the new width and height instead of staying at the
    ''' old size.
    ''' </summary>
    Private Sub Panel8_Resize(sender As Object, e As EventArgs) Handles Panel8.Resize
        Panel8.Invalidate()
    End Sub

    ''' <summary>
    ''' Each ini flag defaults to "false", and a true flag hides its row. Panel5 shrinks to 60
    ''' logical pixels only when both rows are hidden; otherwise it is 120. Both values are
    ''' multiplied by the DPI ratio, so at 1.5 they become 90 or 180.
    ''' </summary>
    Public Sub updateKjyc()
        Dim kjyc2 As Boolean = ini_r("dongwu_control_hotkey_checkbox_kjyc2", "false", False)
        Dim kjyc3 As Boolean = ini_r("dongwu_control_hotkey_checkbox_kjyc3", "false", False)

        If kjyc2 Then
            Panel_kj2.Visible = False
        Else
            Panel_kj2.Visible = True
        End If

        If kjyc3 Then
            Panel_kj3.Visible = False
        Else
            Panel_kj3.Visible = True
        End If

        Dim scale As Double = GetDpiScaleRatio(Me)

        If kjyc2 And kjyc3 Then
            Panel5.Height = 60 * scale
        Else
            Panel5.Height = 120 * scale
        End If

    End Sub

    ''' <summary>
    ''' Collects every control named Button_kj… nested anywhere under Panel5, not only its direct
    ''' children.
    ''' </summary>
    Public Sub setKjButtsEnable(ByVal enb As Boolean)
        Dim c() As Control = (From ctl As Control In Panel5.Descendants()
                              Where ctl.Name.StartsWith("Button_kj")).ToArray

        For i As Integer = 0 To c.Length - 1
            Dim ct = TryCast(c(i), Control)

            If Strings.Left(ct.Name, 9) = "Button_kj" Then
                ' Enabling turns every quick button on. Disabling skips buttons that are red or
                ' have an empty Tag, so those keep their current Enabled state.
                If Not (Not enb AndAlso (ct.BackColor = Color.Red OrElse ct.Tag = "")) Then ct.Enabled = enb
            End If

        Next

    End Sub

    '冷却时间     
    Private Sub Timer_kjbutt_Tick(sender As Object, e As EventArgs) Handles Timer_kjbutt.Tick
        ' Re-enables all quick buttons once, then stops the timer, so another cooldown needs
        ' Timer_kjbutt to be started again.
        setKjButtsEnable(True)
        Timer_kjbutt.Enabled = False
    End Sub

    Private Sub Timer_systime_Tick(sender As Object, e As EventArgs) Handles Timer_systime.Tick
        Label_systime.Text = Date.Now.ToString()

    End Sub

    ''' <summary>
    ''' Prefixes the current time to the message. Below logMax lines, the entry is appended; at the
    ''' cap, every entry shifts one slot forward and the oldest is dropped. For example, the 501st
    ''' call discards entry 0. The list is joined with CRLF inside the lock so the snapshot is
    ''' consistent, and the textbox is updated asynchronously. The result is always True.
    ''' </summary>
    Public Function addLog(ByVal mess As String) As Boolean
        Dim txt As String = ""
        mess = "[" & Date.Now.ToString() & "] " & mess

        SyncLock logLock
            If logTextList.Length < logMax Then
                ' A VB upper bound equal to the current length grows the array by exactly one
                ' element, for example from 3 to 4.
                ReDim Preserve logTextList(logTextList.Length)
                logTextList(UBound(logTextList)) = mess
            Else
                For i As Integer = 0 To UBound(logTextList) - 1
                    logTextList(i) = logTextList(i + 1)
                Next
                logTextList(UBound(logTextList)) = mess
            End If
            txt = Join(logTextList, vbCrLf)
        End SyncLock

        Me.BeginInvoke(New AddlogDele(AddressOf AddlogDo), New Object() {txt})
        Return True
    End Function

    ''' <summary>
    ''' Replaces the whole text with the snapshot, then moves the caret to the end so the newest
    ''' line is visible.
    ''' </summary>
    Public Sub AddlogDo(ByVal mess As String)
        TextBox_logbox.Text = mess
        TextBox_logbox.SelectionStart = TextBox_logbox.TextLength
        TextBox_logbox.ScrollToCaret()
    End Sub

    ''' <summary>
    ''' Shows or hides the log panel on each click.
    ''' </summary>
    Private Sub Button_rizhi_Click(sender As Object, e As EventArgs) Handles Button_rizhi.Click
        Panel9.Visible = Not Panel9.Visible
    End Sub
End Class
