''' <summary>
''' 全局数据：当前帐号(OL)、站点(JH_Data)、连接计数(SockCont)、用户数据和打开的窗口，以及各处共用的字符串函数。
''' </summary>
Public Module ModuleMain

    Public OL As New OL_Type
    Public JH_Data As New JH_DataType
    Public SockCont As New SockContType
    Public isHTTPS As Boolean = False
    Public userdata As New UserClass
    Public windowlist As New List(Of FormChat)
    Public _sys_wupinrun As Boolean = False ''物品处理中
    ''' <summary>
    ''' getConn creates this once and reopens it when needed; all callers share it.
    ''' </summary>
    Public conn As System.Data.OleDb.OleDbConnection

    Public Class OL_Type
        Public name As String = ""
        Public towho As String = ""
        Public cookies As String = ""
        Public timeout As Long = 0
        Public script As String = ""
        Public workstr As String = ""
        Public SayLimit As New SayLimitType
        Public say_timeout As Long = 0 ''每100毫秒加1，到30才能再发言
        Public Say_timeoutLock As New Object
        Public ttnewtimeout As Long = 0
        Public time_Second As Long = 0
        Public autosay_Sw As Boolean = False
        Public autosay_time As Long = 0
        Public autosay_time_max As Long = 0
        Public autosay_cs As Long = 0
        Public autosay_cs_max As Long = 0
        Public send_to_bg As Boolean = False
        Public rndsj As Boolean = False
        Public Rndsj_getcont As Long = 0
        Public GET_TT_SW As Boolean = False
        Public system_debug As Boolean = False
        Public hide_windows As Boolean = False
        Public jian_xiantian As Boolean = False
        Public jian_hudei As Boolean = False
    End Class

    Public Class SayLimitType
        Public saycolor As String = ""
        Public wordcolor As String = ""
    End Class

    Public Class JH_DataType
        Public host As String = ""
        Public ip As String = ""

        ''' <summary>
        ''' 问聊天窗口的页面：焦点是否在输入框或文本框里。
        ''' </summary>
        Public Function checkInputFocus() As Boolean
            ' Only the first window named "chat" is asked.
            Dim win As FormChat = windowlist.Find(Function(f) f.WindowName = "chat")
            If win Is Nothing Then Return False
            Dim t As Task(Of String) = win.ExecuteScriptAsync("(function(){var e=document.activeElement;return e!=null&&(e.tagName=='INPUT'||e.tagName=='TEXTAREA');})()")
            ' Pumps messages until the script finishes, so the caller waits but the UI keeps
            ' handling events, which may re-enter code.
            Do While Not t.IsCompleted
                Application.DoEvents()
            Loop
            ' The script's boolean result comes back as text, and a focused INPUT or TEXTAREA
            ' gives "true".
            Return t.Result = "true"
        End Function
    End Class

    Public Class SockContType
        Public Lock As New Object
        Public Wiat As Long = 0
        Public sockCont As Long = 0
    End Class

    Public Enum Stype_type
        str
        b
        dat
        l
    End Enum

    ''' <summary>
    ''' 状态页的数值：体力、内力、武功、银两、金币、道德、魅力、存款、杀人。
    ''' </summary>
    Public Structure Zt_Type
        Public Tl As Double
        Public Nl As Double
        Public wg As Double
        Public yl As Double
        Public jb As Double
        Public dd As Double
        Public ml As Double
        Public ck As Double
        Public srs As Double
    End Structure

    Public Sub AddWindow(form As FormChat)
        ' Windows are looked up later with windowlist.Find by WindowName, which returns the first
        ' match.
        windowlist.Add(form)
    End Sub

    ''' <summary>
    ''' 用设置 jh_dbconn 打开数据库；没有设置时不建任何 OleDb 对象就失败。
    ''' </summary>
    Public Sub getConn()
        Dim connstr As String = ini_r("jh_dbconn", "", False)
        If Trim(connstr) = "" Then Throw New InvalidOperationException("没有设置数据库连接 jh_dbconn")
        ' The object is created only once, so a changed jh_dbconn takes no effect while conn
        ' exists.
        If conn Is Nothing Then conn = New System.Data.OleDb.OleDbConnection(connstr)
        ' Reopens a closed connection, so callers can call getConn before each use.
        If conn.State <> ConnectionState.Open Then conn.Open()
    End Sub

    Public Function URLEncode(ByVal s As String) As String
        ' Encodes the value's GB2312 bytes, with spaces written as +.
        Return System.Web.HttpUtility.UrlEncode(s, System.Text.Encoding.GetEncoding("GB2312"))
    End Function

    ''' <summary>
    ''' "a=值1&amp;b=值2" 只编码各个值，= 和 &amp; 保留。
    ''' </summary>
    Public Function UrlEncodeData(ByVal data As String) As String
        ' "a=1 2&b" becomes "a=1+2&b"; a part without = is left as it is, and only the first = in
        ' a part splits it, so "x=a=b" encodes "a=b".
        Dim parts() As String = Split(data, "&")
        For i As Integer = 0 To UBound(parts)
            Dim p As Integer = InStr(parts(i), "=")
            If p > 0 Then
                parts(i) = Mid(parts(i), 1, p) & URLEncode(Mid(parts(i), p + 1))
            End If
        Next
        Return Join(parts, "&")
    End Function

    ''' <summary>
    ''' 填入设置里请求数据的 %name% %towho% %rnd% ，再把各个值编码好。
    ''' </summary>
    Public Function DataForMat(ByVal data As String) As String
        If data = "" Then Return ""
        ' Placeholders match without regard to case, so %NAME% is replaced too.
        data = Replace(data, "%name%", OL.name, compare:=CompareMethod.Text)
        ' An empty target falls back to "大家", the same everyone-name the relay uses.
        data = Replace(data, "%towho%", IIf(OL.towho = "", "大家", OL.towho), compare:=CompareMethod.Text)
        ' Rnd is in [0,1), so %rnd% becomes an integer from 0 to 999999.
        data = Replace(data, "%rnd%", CStr(Int(Rnd() * 1000000)), compare:=CompareMethod.Text)
        ' Substitution comes first, so the name and target are encoded too.
        Return UrlEncodeData(data)
    End Function

    ''' <summary>
    ''' 取出文字里的第一个数（可带小数点），"/休息$ 5秒" 得 "5"，没有数得 ""。
    ''' </summary>
    Public Function Separation(ByVal str As String) As String
        Dim res As String = ""
        For i As Integer = 1 To Len(str)
            Dim c As String = Mid(str, i, 1)
            ' A dot counts only after a digit and only once: "v1.2.3" gives "1.2", ".5" gives "5",
            ' and "5." keeps its trailing dot.
            If c Like "#" OrElse (c = "." AndAlso res <> "" AndAlso InStr(res, ".") = 0) Then
                res &= c
            ElseIf res <> "" Then
                Exit For
            End If
        Next
        Return res
    End Function

    ''' <summary>
    ''' 只留下文字里的数字，"第 1 2层" 得 "12"。
    ''' </summary>
    Public Function Separation2(ByVal str As String) As String
        Dim res As String = ""
        For i As Integer = 1 To Len(str)
            ' In Like, # matches exactly one digit, so spaces, dots and other characters are
            ' dropped.
            If Mid(str, i, 1) Like "#" Then res &= Mid(str, i, 1)
        Next
        Return res
    End Function

    ''' <summary>
    ''' 先找 from，再从那里找 from2，取 from2 之后到 tostr 之前的文字；找不到或长过 maxlen 时为 ""。
    ''' </summary>
    Public Function Get_Str_html(ByVal html As String, ByVal from As String, ByVal from2 As String, ByVal tostr As String, ByVal maxlen As Long) As String
        Dim a As Long = InStr(html, from, CompareMethod.Text)
        If a <= 0 Then Return ""
        ' from2 is searched starting at from's own position, so the two may overlap; all three
        ' searches ignore case.
        Dim b As Long = InStr(CInt(a), html, from2, CompareMethod.Text)
        If b <= 0 Then Return ""
        b = b + Len(from2)
        Dim c As Long = InStr(CInt(b), html, tostr, CompareMethod.Text)
        ' For html "<b>abc</b>" with from "<b", from2 ">" and tostr "<": a=1, b=3+1=4, c=7, which
        ' gives "abc"; with maxlen 2 the result is "".
        If c <= 0 OrElse c - b > maxlen Then Return ""
        Return Mid(html, b, c - b)
    End Function

    Public Function GetDpiScaleRatio(ByVal ctl As Control) As Double
        Using g As Graphics = ctl.CreateGraphics()
            ' 96 DPI is scale 1.0, so 144 DPI gives 1.5.
            Return g.DpiX / 96.0
        End Using
    End Function

End Module
