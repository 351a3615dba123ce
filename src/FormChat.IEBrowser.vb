Imports System.Threading
Imports System.Drawing.Bitmap
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports System.Windows.Forms.Form
Imports System.Math
Imports mshtml

Partial Public Class FormChat
    Inherits System.Windows.Forms.Form

	''' <summary>
	''' Enter adds the trimmed, lowercased text unless an exact match exists, and Delete removes the
	''' first exact match. After either, the whole list is rewritten, so items "a" and "b" are saved
	''' as "a,b," with a trailing comma. "/ssss" is never stored; it shows the HTML button and
	''' starts NpCcontrol1.
	''' </summary>
	Private Sub ComboBox3_KeyDown(sender As Object, e As KeyEventArgs) Handles ComboBox3.KeyDown
		Dim str1 As String
		Dim i, j, i2, j2 As Int16
		Dim findsw As Boolean
		Dim str As String = Trim(LCase(ComboBox3.Text))
		If str = "" Then
			Exit Sub
		End If
		str1 = ""
		If e.KeyCode = Keys.Enter Then
			If str = "/ssss" Then
				ButtonGetHtml.Visible = True
				NpCcontrol1.StartHnpc()
				Exit Sub
			End If
			If str <> "" Then
				Try
					findsw = False
					For i = 0 To ComboBox3.Items.Count - 1
						If ComboBox3.Items(i) = str Then
							Exit Sub
						End If
					Next
					ComboBox3.Items.Add(str)
					str1 = ""
					For j = 0 To ComboBox3.Items.Count - 1
						str1 = str1 & ComboBox3.Items(j) & ","
					Next
					ini_r_w("", "jhchat_act_cmd_list", "", str1, 1)
				Catch ex As Exception
				End Try
			End If
		End If
		If e.KeyCode = Keys.Delete Then
			If str <> "" Then
				Try
					For i2 = 0 To ComboBox3.Items.Count - 1
						If ComboBox3.Items(i2) = str Then
							ComboBox3.Items.RemoveAt(i2)
							Exit For
						End If
					Next
					str1 = ""
					For j2 = 0 To ComboBox3.Items.Count - 1
						str1 = str1 & ComboBox3.Items(j2) & ","
					Next
					ini_r_w("", "jhchat_act_cmd_list", "", str1, 1)
				Catch ex As Exception
				End Try
			End If
		End If
		If e.KeyCode = Keys.Back Then
		End If
	End Sub
	Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
		UserScriptCtr1.Visible = True
	End Sub
	Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
		If Not NpCcontrol1.Visible Then
			NpCcontrol1.Visible = True
			' The key is built from the character name, so name "abc" reads "abc_npcmiss_wg", with
			' "1" as the default.
			NpCcontrol1.TextBoxWg.Text = ini_r_w("", OL.name & "_npcmiss_wg", "1", "", 0)
			NpCcontrol1.liaotianF.SelectTab(1)
			addmsg("点击【任务】关闭任务栏")
		Else
			NpCcontrol1.Visible = False
		End If
	End Sub
	Private Sub Panel3_DoubleClick(sender As Object, e As EventArgs) Handles Panel3.DoubleClick
		If Not pkcontrol.Visible Then
			pkcontrol.Visible = True
		Else
			pkcontrol.Visible = False
		End If
		' Called after the toggle so the layout takes the panel's new visibility into account.
		Form_Resize()
	End Sub
	''' <summary>
	''' With setting sjjh_nogetttnew equal to "true" (any case) and OL.GET_TT_SW off, ttnew.asp is
	''' cancelled. jhchata.asp?t= is cancelled whenever GET_TT_SW is off, whatever the setting.
	''' </summary>
	Private Sub webbe_BeforeNavigate2(sender As Object, e As AxSHDocVw.DWebBrowserEvents2_BeforeNavigate2Event) Handles webbe.BeforeNavigate2
		Dim str1 As String = e.uRL
		Dim str2 As String
		str2 = Trim(LCase(ini_r_w("", "sjjh_nogetttnew", "", "", 0)))
		If str2 = "true" Then
			If (InStr(str1, "ttnew.asp", CompareMethod.Text) > 0 And Not OL.GET_TT_SW) Then
				e.cancel = True
			End If
		End If
		If (InStr(str1, "/chat/talk1.asp", CompareMethod.Text) > 0) Then
			' say_timeout is shared with other threads, so it is reset under Say_timeoutLock;
			' DocumentComplete1 does the same.
			SyncLock OL.Say_timeoutLock
				OL.say_timeout = 0
			End SyncLock
		End If
		If InStr(str1, "jhchata.asp?t=", CompareMethod.Text) > 0 And Not OL.GET_TT_SW Then
			e.cancel = True
		End If
	End Sub
	''' <summary>
	''' Fills inputs named exactly "name" and "pass" (case-sensitive) with OL.name and the stored
	''' password; the return value is always False.
	''' </summary>
	Function Add_html_name() As Boolean
		Dim retstr As Boolean = False
		Dim MyHTML As IHTMLDocument2 = webbe.Document
		Dim obj As IHTMLElementCollection = MyHTML.all.tags("INPUT")
		Dim inp As IHTMLInputElement
		For Each inp In obj
			If inp.name = "name" Then
				inp.value = OL.name
			End If
			If inp.name = "pass" Then
				inp.value = userdata.ReadData("jh_pass")
			End If
		Next
		Return retstr
	End Function
	Private Sub webbe_DocumentComplete1(sender As Object, e As AxSHDocVw.DWebBrowserEvents2_DocumentCompleteEvent) Handles webbe.DocumentComplete
		Dim str As String = LCase(Trim(webbe.LocationURL))
		Dim loginsjjhchaturl As String
		Dim MyHTML As IHTMLDocument2
		Dim wnd As IHTMLWindow2
		Console.Write(str & vbCrLf)
		If ShowMenuTool Then
			ComboBoxAddr.Text = str
		End If
		' For the index page only the login fields are filled, and none of the later steps run.
		If InStr(str, "www.sjjh.com/index.asp", CompareMethod.Text) > 0 Or InStr(str, "www.sjjh.com/index.html", CompareMethod.Text) > 0 Then
			Add_html_name()
			Exit Sub
		End If
		loginsjjhchaturl = GetINI("jh_loginchaturl", "")
		MyHTML = webbe.Document
		Dim cookies As String = MyHTML.cookie
		If InStr(str, "qct/qct.asp", CompareMethod.Text) > 0 Then
			CheckBox2.Visible = True
		End If
		If (InStr(str, "/chat/talk1.asp", CompareMethod.Text) > 0) Then
			SyncLock OL.Say_timeoutLock
				OL.say_timeout = 0
			End SyncLock
		End If
		If WindowName = "chat" Then
			' Only the first completed load of the chat window renames its page window to "sjjh"
			' and then navigates to the host plus the jh_loginchaturl setting.
			If mydown = 0 Then
				mydown = 1
				System.Threading.Thread.Sleep(200)
				MyHTML = webbe.Document
				wnd = MyHTML.parentWindow
				wnd.name = "sjjh"
				webbe.Navigate2(("http://" & JH_Data.host & loginsjjhchaturl))
			End If
			' The mydown check makes cookie capture run once. delay(1000) pumps messages for about
			' a second before the cookie string is read and saved.
			If InStr(str, "/chat/jhchat.asp", CompareMethod.Text) > 0 And mydown <> 2 Then
				mydown = 2
				delay(1000)
				OL.cookies = webbe.Document.cookie
				userdata.WriteData("cookies", OL.cookies)
			End If
		End If
		' fl.asp and jf.asp are sent on to DALIE.ASP and jiaofei.ASP on the same host. The hua.asp
		' branch does nothing but keeps the later checks from running.
		If InStr(str, "/fl.asp", CompareMethod.Text) > 0 Then
			webbe.Navigate2(("http://" & JH_Data.host & "/dalie/DALIE.ASP"))
		ElseIf InStr(str, "/jf.asp", CompareMethod.Text) > 0 Then
			webbe.Navigate2(("http://" & JH_Data.host & "/dalie/jiaofei.ASP"))
		ElseIf InStr(str, "/hua.asp", CompareMethod.Text) > 0 Then
		ElseIf InStr(str, "/zbjd/index.asp", CompareMethod.Text) > 0 Then
			If Not zb_jianding_sw Then
				zbjianding()
			End If
		ElseIf InStr(str, "chat/rndsj.asp", CompareMethod.Text) > 0 Then
			' Turning the menu on here lets the address update below also show the rndsj address.
			ShowMenuTool = True
		End If
		If ShowMenuTool Then
			ComboBoxAddr.Text = str
		End If
	End Sub
	Sub zbjianding()
		Dim MyHTML As IHTMLDocument2
		Dim link As IHTMLAnchorElement
		Dim str1 As String
		Dim strs As String
		Try
			MyHTML = webbe.Document
			strs = ""
			Dim obj As IHTMLElementCollection = MyHTML.all.tags("A")
			For Each link In obj
				str1 = link.href
				str1 = Replace(str1, "http://" & JH_Data.host, "", 1, -1, CompareMethod.Text)
				strs = strs & "|" & str1
			Next
			If strs <> "" Then
				Dim myReturnValue As MsgBoxResult = MsgBox("现在需要自动鉴定吗？按[确定]开始自动鉴定！", MsgBoxStyle.OkCancel)
				zb_jianding_sw = True
				If myReturnValue = MsgBoxResult.Cancel Then
					Exit Sub
				End If
				zb_href = strs
				Dim panding As New Thread(AddressOf Szbjianding_main)
				panding.Start()
			End If
		Catch ex As Exception
		End Try
	End Sub
	''' <summary>
	''' Runs on the UI thread through Invoke; "complete" refreshes the browser instead of setting
	''' the caption.
	''' </summary>
	Sub me_set_textOK(ByVal txt As String)
		If txt = "complete" Then
			webbe.Refresh()
		Else
			Text = txt
		End If
	End Sub
	Sub Szbjianding_main()
		Dim strs() As String
		Dim str1 As String
		Dim i As Long
		Dim pos_a As Long
		strs = Split(zb_href, "|")
		' Element 0 is always empty because of the leading "|", so an upper bound of 0 or less
		' means no link was collected.
		If UBound(strs) <= 0 Then
			Exit Sub
		End If
		For i = 0 To UBound(strs)
			strs(i) = Trim(strs(i))
			If Trim(strs(i)) <> "" Then
				Me.Invoke(New me_set_text(AddressOf me_set_textOK), "正在鉴定：" & strs(i))
				pos_a = InStr(strs(i), "?", CompareMethod.Text)
				str1 = strs(i)
				' Only the query part is encoded, and only when "?" is neither first nor last. For
				' "/zbjd/x.asp?id=5", pos_a is 12, giving "/zbjd/x.asp" + "?" + encoded "id=5".
				If pos_a > 1 And Len(strs(i)) > pos_a Then
					str1 = Mid(strs(i), 1, pos_a - 1) & "?" & UrlEncodeData(Mid(strs(i), pos_a + 1, Len(strs(i)) - pos_a))
				End If
				SockExe2(str1, "GET", "", "http://%host%/zbjd/index.asp", "", 5)
				' One request per link, one second apart, so n links take at least n seconds.
				System.Threading.Thread.Sleep(1000)
			End If
		Next
		Me.Invoke(New me_set_text(AddressOf me_set_textOK), "鉴定完成")
		Me.Invoke(New me_set_text(AddressOf me_set_textOK), "complete")
	End Sub
	Sub AddRndSjURLOK(ByVal url As String)
		webbe.Navigate2(url)
	End Sub
	''' <summary>
	''' Stores the id list for GET_RndSj and returns at once; the visits happen on a new thread.
	''' </summary>
	Public Sub Do_RndSJ_(ByVal suid As String)
		Rndsj_uid = suid
		Dim thgTH As New Thread(AddressOf GET_RndSj)
		thgTH.Start()
	End Sub
	Sub GET_RndSj()
		Dim strs() As String
		Dim i As Long
		Dim str As String
		' Full-width commas become ASCII ones before splitting. The loop starts at index 1, so
		' "a,b,c" visits only b and c, ten seconds apart.
		Rndsj_uid = Replace(Rndsj_uid, "，", ",", 1, -1, CompareMethod.Text)
		strs = Split(Rndsj_uid, ",")
		For i = 1 To UBound(strs)
			str = Trim(LCase(strs(i)))
			If str <> "" Then
				Me.Invoke(New AddRndSjUrl(AddressOf AddRndSjURLOK), "http://" & JH_Data.host & "/chat/rndsj.asp?" & _
						  "rndvalue=" & escape("1") & "&rndid=" & escape(str))
				Thread.Sleep(10000)
			End If
		Next i
	End Sub
	''' <summary>
	''' Sleeps in 10 ms steps and runs DoEvents so the UI keeps responding; delay(1000) runs 99
	''' steps, and values of 10 or less return at once.
	''' </summary>
	Public Sub delay(ByVal i As Long)
		Do While i > 10
			System.Threading.Thread.Sleep(10)
			Application.DoEvents()
			i = i - 10
		Loop
	End Sub
	Private Sub webbe_Enter(sender As Object, e As EventArgs) Handles webbe.Enter
	End Sub
	Private Sub webbe_MarginChanged(sender As Object, e As EventArgs) Handles webbe.MarginChanged
	End Sub
	''' <summary>
	''' Does nothing while disable_showalert is empty. Otherwise, on every navigation, it nulls
	''' alert, confirm and showModalDialog in the parent's work and talk frames, plus window.open in
	''' the current window.
	''' </summary>
	Private Sub webbe_NavigateComplete2(sender As Object, e As AxSHDocVw.DWebBrowserEvents2_NavigateComplete2Event) Handles webbe.NavigateComplete2
		Dim str As String
		Dim DISABLE_JS As Object
		If ini_r_w("", "disable_showalert", "", "", 0) = "" Then
			Exit Sub
		End If
		'禁止页面警告对话框和确认对话框
		DISABLE_JS = webbe.Document.parentWindow
		str = "if(parent.work){parent.work.window.alert=null;parent.work.window.confirm=null;parent.work.window.showModalDialog=null;};"
		str = str & "if(parent.talk){parent.talk.window.alert=null;parent.talk.window.confirm=null;parent.talk.window.showModalDialog=null;};"
		str = str & "window.alert = null;window.confirm = null;window.open = null;window.showModalDialog = null;"
		DISABLE_JS.execScript(str, "javascript")
	End Sub
	''' <summary>
	''' The new form takes FormICO and ShowMenuTool, which debug mode forces on. Handing its
	''' browser's Application back through ppDisp makes the page open inside that form. WindowName
	''' stays unset, so TitleChange and WindowClosing treat it as an ordinary window.
	''' </summary>
	Private Sub webbe_NewWindow2(sender As Object, e As AxSHDocVw.DWebBrowserEvents2_NewWindow2Event) Handles webbe.NewWindow2
		'把新打开的窗体作为子窗体 
		Dim newformx As New FormChat()
		newformx.FormICO = FormICO
		newformx.ShowMenuTool = ShowMenuTool
		If OL.system_debug Then
			newformx.ShowMenuTool = True
		End If
		AddWindow(newformx)
		newformx.webbe.RegisterAsBrowser = True
		e.ppDisp = newformx.webbe.Application
		newformx.Show()
		FormICO.addnewmenu(newformx)
	End Sub
	''' <summary>
	''' An empty title becomes "无标题". The chat window keeps a fixed caption, but the menu entry
	''' always gets the page title.
	''' </summary>
	Private Sub webbe_TitleChange(sender As Object, e As AxSHDocVw.DWebBrowserEvents2_TitleChangeEvent) Handles webbe.TitleChange
		Dim str1 As String = e.text
		If str1 = "" Then
			str1 = "无标题"
		End If
		If WindowName <> "chat" Then
			Me.Text = str1
		Else
			Me.Text = "主文档"
		End If
		FormICO.MenuItem_Settitle(Me, str1)
	End Sub
	''' <summary>
	''' A page closing its window closes the form only when it is neither "chat" nor "welcome".
	''' </summary>
	Private Sub webbe_WindowClosing(sender As Object, e As AxSHDocVw.DWebBrowserEvents2_WindowClosingEvent) Handles webbe.WindowClosing
		If WindowName <> "chat" And WindowName <> "welcome" Then
			Me.Close()
		End If
	End Sub

	''' <summary>
	''' An empty interval becomes "3", and a parse failure of either box resets them to 5 and 99. An
	''' interval of 3 or less becomes 3, so "2" and "10" give time_max 3 and cs_max 10. Unchecking
	''' stops Timer1 and shows the current OL values.
	''' </summary>
	Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
		OL.autosay_Sw = CheckBox3.Checked
		If CheckBox3.Checked Then
			If TextBox1.Text = "" Or Len(TextBox1.Text) = 0 Then
				TextBox1.Text = "3"
			End If
			Try
				OL.autosay_time_max = CLng(TextBox1.Text)
				OL.autosay_cs_max = CLng(Trim(TextBox2.Text))
			Catch ex As Exception
				OL.autosay_time_max = 5
				TextBox1.Text = OL.autosay_time_max
				OL.autosay_cs_max = 99
				TextBox2.Text = "99"
			End Try
			If OL.autosay_time_max <= 3 Then
				OL.autosay_time_max = 3
				TextBox1.Text = OL.autosay_time_max
			End If
			OL.autosay_cs = OL.autosay_cs_max
			OL.autosay_time = 1
			Timer1.Enabled = True
		Else
			Timer1.Enabled = False
			TextBox1.Text = OL.autosay_time_max
			TextBox2.Text = OL.autosay_cs_max
		End If
	End Sub
	''' <summary>
	''' Looks for the input whose name matches key, ignoring case, in the frame at index 6. It
	''' returns that input's previous value, or "" when the frame or input is missing or any error
	''' occurs. An empty values argument only reads.
	''' </summary>
	Function SetFrameFSValue(ByVal key As String, ByVal values As String) As String
		Dim retstr As String
		Dim MyHTML As IHTMLDocument2, MyHTMLx As IHTMLDocument2
		Dim frms As FramesCollection
		Dim wobj As Object
		key = LCase(Trim(key))
		retstr = ""
		Dim str As String = ""
		Try
			MyHTML = webbe.Document
			frms = MyHTML.frames
			wobj = frms.Document.frames
			If wobj.length < 6 Then
				Return str
			End If
			MyHTMLx = CType(wobj(6).Document, IHTMLDocument2)
			Dim obj As IHTMLElementCollection = MyHTMLx.all.tags("INPUT")
			Dim inp As IHTMLInputElement
			For Each inp In obj
				If LCase(inp.name) = key Then
					str = inp.value
					If values <> "" Then
						inp.value = values
					End If
					Exit For
				End If
			Next
		Catch ex As Exception
		End Try
		retstr = str
		Return retstr
	End Function
    ''' <summary>
    ''' Both the target and the message must be present before SayASP is called.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        If ComboBox1.Text = "" Or ComboBox3.Text = "" Then
            addmsg("发言内容不能为空！")
            Exit Sub
        End If
        SayASP(ComboBox1.Text, ComboBox3.Text)
    End Sub
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        Try
            Dim val_ As String
            val_ = ComboBox1.Items(ComboBox1.SelectedIndex)
            ' The chosen target is written into the frame's "towho" input.
            SetFrameFSValue("towho", val_)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub ComboBox3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox3.SelectedIndexChanged
        Try
            Dim val_ As String
            val_ = Trim(ComboBox3.Items(ComboBox3.SelectedIndex))
            ' InStr = 1 requires a prefix match; "/攻击$" commands set the interval to 3 and "/修练$"
            ' commands set it to 32.
            If InStr(val_, "/攻击$", CompareMethod.Text) = 1 Then
                TextBox1.Text = "3"
            End If
            If InStr(val_, "/修练$", CompareMethod.Text) = 1 Then
                TextBox1.Text = "32"
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
