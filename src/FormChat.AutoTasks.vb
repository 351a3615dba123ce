Imports System.Threading

Partial Public Class FormChat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Timer1 turns itself off at the start of each tick, so a slow tick cannot run twice at once.
    ''' It turns back on only while OL.autosay_Sw is True. Each tick lowers the countdown by one. At
    ''' zero the countdown reloads from autosay_time_max and one send from OL.autosay_cs is used up.
    ''' Example: with a max of 5 and a count of 2, messages go out on ticks 5 and 10. On tick 10
    ''' StopAutoSay22 is asked for first, and that last message is still said.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        OL.autosay_time -= 1

        Me.Invoke(New AutoSay_func(AddressOf AutoSay_func22), "disp")
        ' These fields are cleared every tick so an earlier message is never sent again. If
        ' AutoSay_func22 rejects empty input, they stay empty and no background command goes out.
        say_xxxx_data.towho = ""
        say_xxxx_data.sy = ""
        If OL.autosay_time = 0 Then
            OL.autosay_time = OL.autosay_time_max
            OL.autosay_cs -= 1
            If OL.autosay_cs <= 0 Then
                Me.Invoke(New StopAutoSay(AddressOf StopAutoSay22))
            End If
            ' In "say" mode, AutoSay_func22 either posts the message directly or, when background
            ' sending is on, fills say_xxxx_data for the command built below.
            Me.Invoke(New AutoSay_func(AddressOf AutoSay_func22), "say")
            If OL.send_to_bg = True And say_xxxx_data.sy <> "" Then

                ' The command text has the form "/说话$ target&text". The tick then blocks the UI
                ' thread, polling every 50 ms with DoEvents, until the worker reports finished. It
                ' logs a waiting line on each poll.
                Dim bg As New BrakWorkClass()
                bg.winchat = Me  '后台执行命令
                bg.BackWork("/说话$ " & say_xxxx_data.towho & "&" & say_xxxx_data.sy)
                While (bg.finished = False)
                    Application.DoEvents()
                    System.Threading.Thread.Sleep(50)
                    addmsg("等待命令完成...")
                End While
                addmsg("完成")
            End If
        End If


        If OL.autosay_Sw = True Then Timer1.Enabled = True
    End Sub
    ''' <summary>
    ''' "disp" only refreshes the countdown and remaining-count boxes. Any other value checks that
    ''' both combo boxes are filled. It then posts through SayASP, or stages the target and text for
    ''' Timer1_Tick.
    ''' </summary>
    Public Sub AutoSay_func22(sy As String)
        If sy = "disp" Then
            TextBox1.Text = OL.autosay_time
            TextBox2.Text = OL.autosay_cs
            Exit Sub
        End If
        If ComboBox1.Text = "" Or ComboBox3.Text = "" Then
            addmsg("发言内容不能为空！")
            Exit Sub
        End If
        If OL.send_to_bg = False Then
            SayASP(ComboBox1.Text, ComboBox3.Text)
        Else
            Dim gs As String = Trim(ComboBox1.Text)
            ' A blank target becomes the everyone keyword. That keyword is then replaced by
            ' whatever SetFrameFSValue returns for "towho".
            If gs = "" Then gs = "大家"
            If gs = "大家" Then
                gs = SetFrameFSValue("towho", "")
            End If
            SyncLock say_xxxx_data.towho
                say_xxxx_data.towho = gs
                say_xxxx_data.sy = ComboBox3.Text
            End SyncLock
        End If
    End Sub
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click, Button36.Click
        BackWork("/练功$ 拼命")
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click, Button37.Click
        BackWork("/练功$ 轻功")
    End Sub

    Private Sub Panel1_Paint(sender As Object, e As PaintEventArgs) Handles Panel1.Paint

    End Sub

    ''' <summary>
    ''' Timer2 runs this through Invoke. The NPC item scan runs first, then the event-link scans of
    ''' frame 1 and frame 3. Each scan acts on at most one element per call.
    ''' </summary>
    Public Sub rndsj_funcok2()
        NPC_WPJ()
        RndSjFunc()
        RndSjFunc22()
    End Sub
    ''' <summary>
    ''' Scans INPUT elements in nested frame 3, starting from the static lastnum so inputs already
    ''' checked are skipped. The first enabled input whose name contains "npc" (any case) has its
    ''' outer HTML passed to chatRNDSJ.Run_WPJ. The input is then disabled so it is never picked
    ''' again. Errors are swallowed, so the next tick simply retries.
    ''' </summary>
    Private Sub NPC_WPJ()
        Static lastnum As Long = 0
        Try
            Dim ds As mshtml.HTMLDocument = webbe.Document
            Dim xtregs = ds.frames
            Dim frl As Object = xtregs.document.frames
            If frl.length = 0 Then Exit Sub
            Dim xmldoc As mshtml.IHTMLDocument2 = frl(3).document
            Dim zu As mshtml.IHTMLElementCollection
            zu = xmldoc.all.tags("INPUT")
            ' An empty page resets the position. An equal count means nothing new has appeared. A
            ' count below lastnum means the page was reloaded, so the scan starts again from 0.
            ' Example: with lastnum 4, six inputs checks items 4 and 5, and three inputs restarts
            ' at 0.
            If zu.length = 0 Then
                lastnum = 0
                Exit Sub
            End If
            If lastnum < 0 Then lastnum = 0
            If lastnum = zu.length Then Exit Sub
            If lastnum > zu.length Then lastnum = 0
            Dim i As Long  '8/5 19:27:00
            For i = lastnum To zu.length - 1
                ' lastnum moves past each element before it is handled, so an early Exit Sub does
                ' not check that element again.
                If lastnum <= zu.length - 1 Then lastnum = i + 1
                Dim a1 As mshtml.IHTMLElement = zu.item(i)
                Dim a As mshtml.IHTMLInputElement = a1
                Dim al As String = a.value
                If InStr(a.name, "npc", CompareMethod.Text) > 0 And a.disabled = False Then
                    ' For the two listed character names, an item whose value contains any of the
                    ' three listed words is only disabled, not handled. This still ends the call.
                    If (OL.name = "玩家甲" Or OL.name = "玩家乙") And (InStr(a.value, "天魔") > 0 Or InStr(a.value, "战神") > 0 Or InStr(a.value, "玄天") > 0) Then '挂机拣装备
                        a.disabled = True
                        Exit Sub
                    End If
                    Dim ou As String = a.outerhtml
                    Dim mi As New chatRNDSJ()
                    mi.Run_WPJ(ou, Me)
                    a.disabled = True
                    Exit Sub
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Looks through anchors in nested frame 3 for hrefs containing "javascript:parent.rndsj". The
    ''' first new one goes to chatRNDSJ.Me_Run, and the call then ends. The statics here are
    ''' separate from RndSjFunc's.
    ''' </summary>
    Private Sub RndSjFunc22()
        Static LastNum As Long = 0
        Static LastHref As String = ""
        Try
            Dim i As Long = 0
            Dim ds As mshtml.HTMLDocument = webbe.Document
            Dim xtregs = ds.frames
            Dim frl As Object = xtregs.document.frames
            If frl.length = 0 Then Exit Sub
            Dim xmldoc As mshtml.IHTMLDocument2 = frl(3).document
            Dim zu As mshtml.IHTMLElementCollection
            zu = xmldoc.all.tags("A")
            If zu.length = 0 Then
                LastNum = 0
                Exit Sub
            End If
            ' Positions count from 1; the collection counts from 0. LastNum is held within 1 to the
            ' current count, and equal to the count means the last scan covered everything.
            If LastNum <= 0 Then LastNum = 1
            If LastNum > zu.length Then LastNum = 1
            If LastNum = zu.length Then Exit Sub  '5/29 16:21:35
            Dim i2 As Long
            For i2 = LastNum To zu.length
                Dim a1 As mshtml.IHTMLElement = zu.item(i2 - 1) '位置从1数，集合从0开始
                Dim a As mshtml.IHTMLAnchorElement = a1
                Dim href As String = a.href
                ' Skipping an href equal to LastHref stops the same event from firing again when
                ' it is seen on a later call.
                If InStr(href, "javascript:parent.rndsj", CompareMethod.Binary) > 0 And href <> LastHref Then '防止连续多次执行
                    Dim mi As New chatRNDSJ()
                    mi.Me_Run(href, Me)
                    LastHref = href
                    LastNum += 1
                    ' OL.Rndsj_getcont is shared with RndSjFunc. After 300 picks in total,
                    ' OL.rndsj goes False, and Timer2 then stops re-enabling itself.
                    OL.Rndsj_getcont += 1
                    If OL.Rndsj_getcont >= 300 Then
                        OL.Rndsj_getcont = 0
                        OL.rndsj = False
                        addmsg("[自动捡随机]已经停止，捡30个后自动停止！")
                    End If
                    Exit Sub
                End If
            Next
            ' When no link matches, everything up to the current count is marked as scanned. Later
            ' calls then exit early until new anchors appear.
            LastNum = zu.length
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same routine as RndSjFunc22, but it reads nested frame 1 and keeps its own position and last
    ''' href.
    ''' </summary>
    Private Sub RndSjFunc()
        Static LastNum As Long = 0
        Static LastHref As String = ""
        'Static 一是第二个执行过程对第一个有效

        Try
            Dim i As Long = 0
            Dim ds As mshtml.HTMLDocument = webbe.Document
            Dim xtregs = ds.frames
            Dim frl As Object = xtregs.document.frames
            If frl.length = 0 Then Exit Sub
            Dim xmldoc As mshtml.IHTMLDocument2 = frl(1).document
            Dim zu As mshtml.IHTMLElementCollection
            zu = xmldoc.all.tags("A")
            If zu.length = 0 Then
                LastNum = 0
                Exit Sub
            End If
            If LastNum <= 0 Then LastNum = 1
            If LastNum > zu.length Then LastNum = 1
            If LastNum = zu.length Then Exit Sub  '5/29 16:21:35
            Dim i2 As Long
            For i2 = LastNum To zu.length
                Dim a1 As mshtml.IHTMLElement = zu.item(i2 - 1) '位置从1数，集合从0开始
                Dim a As mshtml.IHTMLAnchorElement = a1
                Dim href As String = a.href
                If InStr(href, "javascript:parent.rndsj", CompareMethod.Binary) > 0 And href <> LastHref Then '防止连续多次执行
                    Dim mi As New chatRNDSJ()
                    mi.Me_Run(href, Me)
                    LastHref = href
                    LastNum += 1
                    OL.Rndsj_getcont += 1
                    If OL.Rndsj_getcont >= 300 Then
                        OL.Rndsj_getcont = 0
                        OL.rndsj = False
                        addmsg("[自动捡随机]已经停止，捡30个后自动停止！")
                    End If
                    Exit Sub
                End If
            Next
            LastNum = zu.length
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Disabled while working and re-enabled only while OL.rndsj is True. Every 3600 ticks it posts
    ''' a reminder to switch the feature off when away.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        Static LastNum As Long = 0
        Timer2.Enabled = False
        Me.Invoke(New rndsj_funcok(AddressOf rndsj_funcok2))
        LastNum += 1
        If LastNum >= 3600 Then
            LastNum = 0
            addmsg("自动捡随机，如果你人不在请关闭此功能")
        End If
        If OL.rndsj = True Then Timer2.Enabled = True
    End Sub

    ''' <summary>
    ''' Needs at least five nested frames. The frame index is read from TextBox1. An index at or above the
    ''' frame count dumps the top-level document instead. The HTML is written to t1.txt in the
    ''' startup folder. A non-numeric index raises a conversion error, which is shown in a message
    ''' box.
    ''' </summary>
    Private Sub ButtonGetHtml_Click(sender As Object, e As EventArgs) Handles ButtonGetHtml.Click
        Try
            Dim ds As mshtml.IHTMLDocument2 = webbe.Document
            Dim xtregs = ds.frames
            Dim frl As Object = xtregs.Document.frames
            If frl.length < 5 Then Exit Sub
            ' TextBox1 also shows the auto-say countdown, so the index used is whatever the box
            ' holds at that moment.
            Dim ln As Long = TextBox1.Text
            Dim h As String = ""
            If ln >= frl.length Then
                Dim a3 = ds.all
                h = CType(a3(0), Object).outerHTML
            Else
                Dim xmldoc As mshtml.IHTMLDocument2
                xmldoc = frl(ln).Document
                Dim a3 = xmldoc.all
                h = CType(a3(0), Object).outerHTML
            End If
            Dim fl = Application.StartupPath & "\t1.txt"
            Dim wl As New WriteLogCls
            wl.WriteFile(fl, h)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub CheckBoxBGsend_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxBGsend.CheckedChanged
        ' Background sending is mirrored to CheckBox3 so both controls show the same state.
        OL.send_to_bg = CheckBoxBGsend.Checked
        CheckBox3.Checked = CheckBoxBGsend.Checked
    End Sub

    Private Sub NpCcontrol1_Load(sender As Object, e As EventArgs) Handles NpCcontrol1.Load

    End Sub

    Private Sub TextBox1_MouseClick(sender As Object, e As MouseEventArgs) Handles TextBox1.MouseClick

    End Sub

    ''' <summary>
    ''' Non-numeric input falls back to 3, and anything below 3 is raised to 3. Background sending
    ''' is turned on and the countdown is set, so the next send comes after that many Timer1 ticks.
    ''' Example: entering 1 gives 3.
    ''' </summary>
    Private Sub TextBox1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles TextBox1.MouseDoubleClick
        Dim zg As New FormInputBox
        zg.Label1.Text = "在多少秒后启动："
        zg.Button1.Text = "确定"
        zg.ShowDialog()
        Dim lo As Long = 0
        Try
            lo = zg.TextBox1.Text
        Catch ex As Exception
            lo = 3
        End Try
        If lo < 3 Then lo = 3
        CheckBoxBGsend.Checked = True
        OL.autosay_time = lo
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged

    End Sub

    ''' <summary>
    ''' Works like ButtonGetHtml_Click, but takes the index from TextBox3 and refuses an index at or above
    ''' the frame count. An index above 11 dumps the top-level document. The HTML is also shown in
    ''' FormDebug.
    ''' </summary>
    Private Sub Button3_Click_1(sender As Object, e As EventArgs) Handles Button3.Click
        Try
            Dim ds As mshtml.IHTMLDocument2 = webbe.Document
            Dim xtregs = ds.frames
            Dim frl As Object = xtregs.Document.frames
            Dim ln As Long = TextBox3.Text
            If CType(frl, Object).length <= ln Then
                MsgBox("没发那么多个框")
                Exit Sub
            End If
            Dim h As String = ""
            If ln > 11 Then
                Dim a3 = ds.all
                h = CType(a3(0), Object).outerHTML
            Else
                Dim xmldoc As mshtml.IHTMLDocument2
                xmldoc = frl(ln).Document
                Dim a3 = xmldoc.all
                h = CType(a3(0), Object).outerHTML
            End If
            Dim fl = Application.StartupPath & "\t1.txt"
            Dim wl As New WriteLogCls
            wl.WriteFile(fl, h)
            Dim fm As New FormDebug
            fm.RichTextBox1.Text = h
            fm.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub TextBox2_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles TextBox2.MouseDoubleClick
        ' Only the display changes here; OL.autosay_cs is untouched, so the next Timer1 tick
        ' overwrites the box.
        TextBox2.Text = "99"
    End Sub

    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged

    End Sub

    Private Sub CheckBox_Htm_Auto_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_Htm_Auto.CheckedChanged
        If CheckBox_Htm_Auto.Checked = True Then
            ' Checked expands Panel2 to 139 pixels; unchecked collapses it to 29.
            Panel2.Height = 139
        Else
            Panel2.Height = 29
        End If
    End Sub

    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        ' Runs once. Through WritetoMsg1OK it writes a script that clears the parent.jhchat
        ' interval.
        Timer3.Enabled = False
        Me.Invoke(New WritetoMsg0(AddressOf WritetoMsg1OK), "<SCRIPT language=Javascript>clearInterval(parent.jhchat);</script>")
    End Sub

    Private Sub Panel3_Paint(sender As Object, e As PaintEventArgs) Handles Panel3.Paint

    End Sub
    ''' <summary>
    ''' Must run on the UI thread. get_cs reaches it through Invoke, then reads QCT_Html on the
    ''' worker thread.
    ''' </summary>
    Public Sub Qct_Get_html()
        Dim ds As mshtml.IHTMLDocument2 = webbe.Document
        QCT_Html = CType(ds.all(0), Object).outerHTML
    End Sub
    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        ' Each check clears QCT_Html and starts a new thread running qct_main. Unchecking sets
        ' Run_state to False, which ends the loop at its next test.
        Run_state = CheckBox2.Checked
        If Run_state = True Then
            QCT_Html = ""
            Dim ts As Thread = New Thread(AddressOf qct_main)
            ts.Start()
        End If
    End Sub
    ''' <summary>
    ''' Takes the level number that follows the tower marker, from freshly fetched HTML, and cleans
    ''' it with Separation2. Empty becomes 99, which qct_main treats as a stop. Text that is not a
    ''' number throws when it is converted to Long.
    ''' </summary>
    Function get_cs() As Long
        Dim a As Long = 0
        Dim h4 As String = ""
        Me.Invoke(New Qct_Get_htmlx(AddressOf Qct_Get_html))
        h4 = Get_Str_html(QCT_Html, "您现在达到千层塔：第", "您现在达到千层塔：第", "</font>层</b>", 30)
        h4 = Separation2(h4)
        If h4 = "" Then h4 = "99"
        a = h4
        Return a
    End Function

    ''' <summary>
    ''' Clicks only the first anchor in the top-level document whose href contains url, ignoring
    ''' case. Without a match nothing happens.
    ''' </summary>
    Public Sub Qct_A_Click(url As String)
        Dim ds As mshtml.IHTMLDocument2 = webbe.Document
        For Each a3 As mshtml.IHTMLAnchorElement In ds.all.tags("a")
            If InStr(a3.href, url, CompareMethod.Text) > 0 Then
                a3.Click()
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' About once a second it reads the level and clicks qctok.asp?id=QCT_Leve(level). It stops
    ''' when the level is outside 1 to 11 or the reward text appears. While the level is at least
    ''' the highest seen so far, that level's id cycles from 1 to 4, so the next pass tries the next
    ''' choice. Example: at level 3 with QCT_Leve(3)=4, it clicks id=4 and then resets the entry to
    ''' 1.
    ''' </summary>
    Sub qct_main()
        Dim qctlock As String = ""
        Dim qctofnum As Long = 0
        Dim MaxLeaveWinned As Long = 1

        While Run_state
            qctofnum = get_cs()
            If qctofnum >= 12 Or qctofnum <= 0 Then Exit Sub
            Dim qctid As Long = QCT_Leve(qctofnum)
            Dim ss As String = "qctok.asp?id=" & qctid
            Me.Invoke(New Qct_A_Clickx(AddressOf Qct_A_Click), ss)
            If MaxLeaveWinned <= qctofnum Then
                QCT_Leve(qctofnum) += 1
                If QCT_Leve(qctofnum) > 4 Then QCT_Leve(qctofnum) = 1
            End If
            If qctofnum > MaxLeaveWinned Then
                MaxLeaveWinned = qctofnum
            End If
            ' QCT_Html here was read before this pass's click, so the reward text is seen one pass
            ' later.
            If InStr(QCT_Html, "领取本层的奖励", CompareMethod.Text) > 0 Then Exit While
            Thread.Sleep(1000)
        End While
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        ' Toggles whether DongwuControl1 is shown.
        If DongwuControl1.Visible = False Then
            DongwuControl1.Visible = True
        Else
            DongwuControl1.Visible = False
        End If

    End Sub
End Class
