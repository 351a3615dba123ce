Imports Microsoft.Web.WebView2.Core
Imports Microsoft.Web.WebView2.WinForms

''' <summary>
''' Caches one player's row from sjjh_jhuser in DataMap and writes single columns back to it.
''' Load_userdata must run first, because ReadData and WriteData only act on keys that loading put
''' into the map.
''' </summary>
Public Class UserClass


    ''' <summary>
    ''' Keyed by column name and filled only by Load_userdata. WriteData ignores any key that is not
    ''' already here.
    ''' </summary>
    Dim DataMap As New Dictionary(Of String, UserDataTypeClass) ''用于记录从数据库中读到或写到数据库中的数据

    ''' <summary>
    ''' Set by Load_userdata before its query runs, even when the query then fails. WriteData uses
    ''' it as the WHERE key, so writes always target the last name loaded.
    ''' </summary>
    Public jh_name As String = ""

    ''' <summary>
    ''' Returns the cached text for the column, or "" when the key is absent (before loading, after
    ''' a failed load, or for an unknown column). A missing column therefore looks the same as a
    ''' stored empty value.
    ''' </summary>
    Public Function ReadData(key As String) As String
        Dim myental As String = ""
        Dim myres As UserDataTypeClass = Nothing
        If DataMap.TryGetValue(key, myres) Then
            myental = myres.svalue
        End If
        Return myental

    End Function

    ''初始读userdata

    Public Function Load_userdata(name As String) As Boolean

        jh_name = name
        Dim myres As Boolean = False

        ' Clearing first means a name with no matching row leaves the map empty, so no values from
        ' the previously loaded player survive.
        If DataMap.Count > 0 Then
            DataMap.Clear()
        End If

        ' OleDb binds "?" placeholders by position, so the one parameter added below fills
        ' jh_name. Only Rows(0) is read even if several rows match.
        Dim mysql As String = "select * from sjjh_jhuser where jh_name=?" ''用户名存在唯一的记录
        Try
            getConn() ''这是OleDB组件连接
            Dim myoldda As New System.Data.OleDb.OleDbDataAdapter(mysql, conn)
            myoldda.SelectCommand.Parameters.AddWithValue("?", If(jh_name, ""))
            Dim mydt As New DataTable
            myoldda.Fill(mydt)
            myoldda.Dispose()
            Dim myreaded As Boolean = False


            ' Each column is copied by name into its own UserDataTypeClass entry, whose stype tag
            ' WriteData later reads. The Object from myrow.Item is converted to String implicitly,
            ' so a NULL column raises a cast error. That error is caught below, leaving the map
            ' partly filled and the result False.
            If mydt.Rows.Count > 0 Then
                Dim myrow As DataRow = mydt.Rows(0)

                Dim myj As New UserDataTypeClass
                myj.sname = "jh_name"
                myj.svalue = myrow.Item(myj.sname)
                myj.stype = Stype_type.str ''表示字符串
                DataMap.Item(myj.sname) = myj

                myj = New UserDataTypeClass
                myj.sname = "jh_pass"
                myj.svalue = myrow.Item(myj.sname)
                myj.stype = Stype_type.str ''表示字符串
                DataMap.Item(myj.sname) = myj


                myj = New UserDataTypeClass
                myj.sname = "jh_pass2"
                myj.svalue = myrow.Item(myj.sname)
                myj.stype = Stype_type.str ''表示字符串
                DataMap.Item(myj.sname) = myj


                myj = New UserDataTypeClass
                myj.sname = "jh_zt"
                myj.svalue = myrow.Item(myj.sname)
                myj.stype = Stype_type.str ''表示字符串
                DataMap.Item(myj.sname) = myj

                myj = New UserDataTypeClass
                myj.sname = "jh_sex"
                myj.svalue = myrow.Item(myj.sname)
                myj.stype = Stype_type.str ''表示字符串
                DataMap.Item(myj.sname) = myj

                myj = New UserDataTypeClass
                myj.sname = "jh_room"
                myj.svalue = myrow.Item(myj.sname)
                myj.stype = Stype_type.str ''表示字符串
                DataMap.Item(myj.sname) = myj


                myj = New UserDataTypeClass
                myj.sname = "jh_mp"
                myj.svalue = myrow.Item(myj.sname)
                myj.stype = Stype_type.str ''表示字符串
                DataMap.Item(myj.sname) = myj

                myj = New UserDataTypeClass
                myj.sname = "jh_script"
                myj.svalue = myrow.Item(myj.sname)
                myj.stype = Stype_type.str ''表示字符串
                DataMap.Item(myj.sname) = myj

                myj = New UserDataTypeClass
                myj.sname = "cookies"
                myj.svalue = myrow.Item(myj.sname)
                myj.stype = Stype_type.str ''表示字符串
                DataMap.Item(myj.sname) = myj

                myj = New UserDataTypeClass
                myj.sname = "jh_mdtx"
                myj.svalue = myrow.Item(myj.sname)
                myj.stype = Stype_type.str ''表示字符串
                DataMap.Item(myj.sname) = myj

                myj = New UserDataTypeClass
                myj.sname = "jh_bb"
                myj.svalue = myrow.Item(myj.sname)
                ' jh_bb and jh_cw are tagged Stype_type.b, unlike the plain string columns above.
                myj.stype = Stype_type.b ''表示字节串，长型，内部将用ASSCII 0和1 表示整数值
                DataMap.Item(myj.sname) = myj

                myj = New UserDataTypeClass
                myj.sname = "jh_cw"
                myj.svalue = myrow.Item(myj.sname)
                myj.stype = Stype_type.b ''表示字节串，长型，内部将用ASSCII 0和1 表示整数值
                DataMap.Item(myj.sname) = myj

                myj = New UserDataTypeClass
                myj.sname = "savevalue"
                myj.svalue = myrow.Item(myj.sname)
                myj.stype = Stype_type.dat ''表示数据，以|符号 分隔串
                DataMap.Item(myj.sname) = myj

                myj = New UserDataTypeClass
                myj.sname = "jh_dl"
                myj.svalue = myrow.Item(myj.sname)
                myj.stype = Stype_type.dat ''表示数据，以|符号 分隔串
                DataMap.Item(myj.sname) = myj

                myj = New UserDataTypeClass
                myj.sname = "jh_use"
                myj.svalue = myrow.Item(myj.sname)
                ' The only column tagged Stype_type.l.
                myj.stype = Stype_type.l ''表示数值，这个原本是len，过度就改长型了
                DataMap.Item(myj.sname) = myj

                ' Reached only after all fifteen columns were copied without error.
                myreaded = True

            Else

            End If
            mydt.Dispose()
            myres = myreaded

        Catch ex As Exception
            ' Errors are only written to the console; the caller sees just the False result.
            Console.Write(ex.Message)
        End Try
        ''读入数据库

        Return myres

    End Function

    ''' <summary>
    ''' Persists the value with an UPDATE on the row for jh_name and then updates the cached entry. A
    ''' key that Load_userdata did not cache is neither stored nor written.
    ''' </summary>
    Public Sub WriteData(key As String, value As String)
        Dim myres As UserDataTypeClass = Nothing
        ' The cache changes only after the UPDATE succeeds, so when it fails (its exception is
        ' swallowed below) the cache keeps the table's value.
        DataMap.TryGetValue(key, myres)

        If IsNothing(myres) Then
            ''表示没有，那就不保存了
            Return
        End If
        ''有的话，把value根据myres.tye，进行适当的处理
        ''然后写入到数据库
        Dim repstr As String = ""
        ' All three branches build the same statement. The column name is concatenated into the
        ' SQL, but because of the early return above only keys already in DataMap, which are the
        ' loaded column names, can reach this point.
        Select Case myres.stype
            Case Stype_type.str
                ''字符串值以参数传入
                repstr = "update sjjh_jhuser set " & key & "=? where jh_name=?"
            Case Stype_type.dat
                ''日期值，和字符串一样以参数传入
                repstr = "update sjjh_jhuser set " & key & "=? where jh_name=?"
            Case Else
                repstr = "update sjjh_jhuser set " & key & "=? where jh_name=?"
        End Select
        ''接下，创建oledb执行update命令
        Try
            getConn() ''这是OleDB组件连接
            Dim mycom As New System.Data.OleDb.OleDbCommand(repstr, conn)
            ' Parameter order must match the placeholders: the new value first, then jh_name for
            ' the WHERE clause.
            mycom.Parameters.AddWithValue("?", If(value, ""))
            mycom.Parameters.AddWithValue("?", If(jh_name, ""))
            mycom.ExecuteNonQuery()
            myres.svalue = value
            mycom.Dispose()

        Catch ex As Exception

        End Try

    End Sub


End Class

''' <summary>
''' One cached column: its name, its value held as text, and the stype tag set when it was loaded.
''' </summary>
Public Class UserDataTypeClass

    Public sname As String = "" ''名称
    Public svalue As String = "" ''值
    Public stype As Stype_type ''类型

End Class


''' <summary>
''' Keeps one shared CoreWebView2Environment task for every WebView2 control. The task is created
''' lazily on first need, or earlier through StartBackgroundInit, and every later caller awaits that
''' same task.
''' </summary>
Module WebView2Loader

    Private _coreEnv As CoreWebView2Environment
    Private _initEnvTask As Task(Of CoreWebView2Environment)
    ''' <summary>
    ''' Passed as the user data folder, so every control bound through this module shares one
    ''' profile, including its cookies and cache.
    ''' </summary>
    Private ReadOnly CachePath As String = System.IO.Path.Combine(Application.StartupPath, "WebViewCache")
    ''' <summary>
    ''' Passed as the browser executable folder, so the runtime is loaded from the application's own
    ''' directory.
    ''' </summary>
    Private ReadOnly RuntimePath As String = System.IO.Path.Combine(Application.StartupPath, "WebView2Runtime")

    Public Sub StartBackgroundInit()
        If _initEnvTask Is Nothing Then
            _initEnvTask = CreateEnvTaskAsync()
        End If
    End Sub

    Private Async Function CreateEnvTaskAsync() As Task(Of CoreWebView2Environment)
        Dim options As New CoreWebView2EnvironmentOptions()
        options.AdditionalBrowserArguments = "--disable-background-networking"
        _coreEnv = Await CoreWebView2Environment.CreateAsync(RuntimePath, CachePath, options)
        Return _coreEnv
    End Function

    ''' <summary>
    ''' Binds a control to the shared environment. Awaiting this before touching ctrl.CoreWebView2
    ''' ensures the core is ready.
    ''' </summary>
    Public Async Function FastBindWebView(ctrl As WebView2) As Task
        ''两个参数非常必要！！
        Dim myenv = Await GetReadyEnvironment()
        Await ctrl.EnsureCoreWebView2Async(myenv)
    End Function


    Public pJH_name As String

End Module


''' <summary>
''' Builds a raw HTTP/1.1 request as text, sends it over a TcpClient (wrapped in SslStream when
''' isHTTPS) and feeds the reply into ClassEncode. A caller sets the fields and calls SockExe, then
''' reads strRetPage, http_h and errtext. SockExe2 rewrites Url, method, ReFerer and cookies in
''' place, so each instance serves one request.
''' </summary>
Public Class Winsock
    ''用于模拟发送http请求用的
    Friend Url As String = ""
    Friend method As String = ""
    Friend InputData As String = ""
    Friend ReFerer As String = ""
    Friend KeyWord As String = ""
    Friend cookies As String = ""
    Friend strRetPage As String = ""
    Friend errtext As String = ""
    Friend timeout As Int16 = 5
    Friend wait As Boolean = True
    ''' <summary>
    ''' Replaced with 443 whenever isHTTPS is set.
    ''' </summary>
    Friend jhport As Int16 = 80
    ''' <summary>
    ''' Read from JH_Data when the instance is constructed, not when the request is sent.
    ''' </summary>
    Friend jhip As String = JH_Data.ip
    Friend Host As String = JH_Data.host
    Friend http_h As String = "" '读通用参数
    Friend IS_IMG As Boolean = False
    ''' <summary>
    ''' Sent as the first header line in both the GET and the POST request.
    ''' </summary>
    Private Const H_A = "Accept: image/gif, image/x-xbitmap, image/jpeg, image/pjpeg, application/x-shockwave-flash, application/xaml+xml, application/x-ms-xbap, application/x-ms-application, application/vnd.ms-excel, application/vnd.ms-powerpoint, application/msword, */*" & vbCrLf
    Private Const H_G = "Accept-Language: zh-cn" & vbCrLf
    Private Const H_type = "Content-Type: application/x-www-form-urlencoded" & vbCrLf
    Private Const H_encode = "Accept-Encoding: gzip, deflate" & vbCrLf
    Private Const H_user = "User-Agent: Mozilla/4.0 (compatible; MSIE 7.0; Windows NT 5.2; .NET CLR 1.1.4322; .NET4.0C; .NET4.0E; .NET CLR 2.0.50727)" & vbCrLf
    Private Const H_C = "Connection: Keep-Alive" & vbCrLf
    Private Const H_Cache = "Cache-Control: no-cache" & vbCrLf
    Private Const TestSw = 1

    ''' <summary>
    ''' Both message hooks have empty bodies, so progress and certificate messages are discarded.
    ''' </summary>
    Public Sub Addmsg(msg As String)
    End Sub

    Public Sub Add_Text(msg As String)
    End Sub


    ''此函数用于连接到服务器经行通话


    Public Sub SockExe()
        ' Throttles requests across instances. Wiat counts the callers that are waiting and
        ' sockCont counts those in flight; a call waits while more than 10 are in flight.
        Try
            SyncLock SockCont.Lock 'lock this period
                SockCont.Wiat += 1
            End SyncLock
        Catch ex As Exception
            ' If locking fails, a new lock object is put in place so later SyncLock blocks have
            ' something to lock on.
            SockCont.Lock = New Object()
        End Try

        ' Polls every 50 ms. When wait is False the call proceeds past the limit. A ttnew.asp
        ' request is dropped instead of waiting, leaving strRetPage unchanged.
        While SockCont.sockCont > 10
            If wait = False Then
                Exit While
            End If
            If InStr(Url, "ttnew.asp", CompareMethod.Text) > 0 Then
                SyncLock SockCont.Lock 'lock this period
                    SockCont.Wiat -= 1
                End SyncLock
                Exit Sub
            End If
            System.Threading.Thread.Sleep(50)
            Addmsg("等待连接")
        End While
        ' Moves this call from waiting to in flight in one locked step.
        SyncLock SockCont.Lock 'lock this period
            SockCont.Wiat -= 1
            SockCont.sockCont += 1
        End SyncLock
        SockExe2()
        SyncLock SockCont.Lock
            SockCont.sockCont -= 1
        End SyncLock

    End Sub

    Sub SockExe2()
        Dim sendbytes() As Byte

        ' A bare CRLF after the last header line forms the blank line that ends the header block.
        If cookies = "" Then
            cookies = vbCrLf
        Else
            ' Accepts cookies passed with or without a "Cookie:" prefix.
            If InStr(cookies, "Cookie:", CompareMethod.Binary) <= 0 Then
                cookies = "Cookie: " & cookies
            End If
            '获取到cookie 与 会员号 并进行替换成最新的
            Dim mysion As String = ini_r_w("", "sys_regjm", "", "", 0) & ";"
            cookies = Replace(cookies, "Cookie: ", "Cookie: " & mysion, 1, -1, CompareMethod.Text)
            cookies = Replace(cookies, ";;", ";", 1, -1, CompareMethod.Text)

            ' The appended CRLF pair ends the Cookie line and then the header block, so the POST
            ' body, or nothing, follows. Cookie text that already ends the line only gets the blank line.
            If Right(cookies, 2) <> vbCrLf Then
                cookies = cookies & vbCrLf & vbCrLf
            ElseIf Right(cookies, 4) <> vbCrLf & vbCrLf Then
                cookies = cookies & vbCrLf
            End If
        End If
        Dim HostIP As String = "Host: " & Host & vbCrLf

        ' Any method other than POST (compared case-insensitively) is sent as GET.
        method = UCase(method)
        If method <> "POST" Then
            method = "GET"
        End If

        ReFerer = Replace(ReFerer, "%host%", Host, 1, -1, CompareMethod.Binary)

        If ReFerer <> "" Then
            If isHTTPS Then ''从html中获取到的refer加http
                ReFerer = Replace(ReFerer, "http://", "https://", 1, -1, CompareMethod.Binary)
            End If
            ' A value that already contains "Referer:" only gets its line ending added.
            If InStr(ReFerer, "Referer:", CompareMethod.Text) > 0 Then
                ReFerer = ReFerer & vbCrLf
            Else
                ReFerer = "Referer: " & ReFerer & vbCrLf
            End If
        End If
        ReFerer = Replace(ReFerer, "%host%", Host, 1, -1, CompareMethod.Text)

        Dim tosend As String = ""
        Dim ToSendStr As String = ""


        ' GET carries InputData as the query string; POST sends it as the body below.
        If InputData <> "" And method = "GET" Then
            Url = Url & "?" & InputData
        End If

        ' From here Url holds the whole request line, for example "POST /chat/action.asp?s1=...
        ' HTTP/1.1", which the later action.asp check still matches.
        Url = method + " " + Url + " HTTP/1.1" & vbCrLf

        If method = "POST" Then
            ' Content-Length is Len(InputData) in characters. ASCII encoding below turns each
            ' character into exactly one byte (non-ASCII characters become "?"), so the length
            ' matches the bytes sent. Data must therefore already be percent-encoded.
            ToSendStr = H_A & ReFerer & "Accept-Language: zh-cn" & vbCrLf & "Content-Type: application/x-www-form-urlencoded" & vbCrLf & "Accept-Encoding: gzip, deflate" & vbCrLf & "User-Agent: Mozilla/4.0 (compatible; MSIE 7.0; Windows NT 5.2; .NET CLR 1.1.4322; .NET4.0C; .NET4.0E; .NET CLR 2.0.50727)" & vbCrLf & HostIP & "Content-Length: " & Len(InputData) & vbCrLf & "Connection: Keep-Alive" & vbCrLf & "Cache-Control: no-cache" & vbCrLf & cookies & InputData

        Else
            ' The GET request has no Content-Type or Content-Length. H_C is followed by cookies,
            ' whose trailing CRLFs end the headers.
            ToSendStr = H_A & ReFerer & "Accept-Language: zh-cn" & vbCrLf & "Accept-Encoding: gzip, deflate" & vbCrLf & "User-Agent: Mozilla/4.0 (compatible; MSIE 7.0; Windows NT 5.2; .NET CLR 1.1.4322; .NET4.0C; .NET4.0E; .NET CLR 2.0.50727)" & vbCrLf & HostIP & H_C & cookies

        End If
        tosend = (Url + ToSendStr)
        Dim Adenc As System.Text.Encoding = System.Text.Encoding.ASCII
        sendbytes = Adenc.GetBytes(tosend)

        Dim datecon As Date = Now()
        If isHTTPS Then
            jhport = 443
        End If
        Dim mysocket As New System.Net.Sockets.TcpClient
        ' On close, the socket lingers up to 10 seconds to finish sending queued data.
        mysocket.LingerState = New System.Net.Sockets.LingerOption(True, 10)
        ' Blocking reads and writes give up after 20 seconds. A read timeout ends the receive loop
        ' through the catch below.
        mysocket.ReceiveTimeout = 20000
        mysocket.SendTimeout = 20000
        If timeout < 2 Then
            timeout = 2
        End If

        Try
            ' On failure, strRetPage carries the text "Unable to connect to host" back to the
            ' caller, and no request is sent.
            mysocket.Connect(jhip, jhport)
        Catch ex As Exception
            mysocket = New System.Net.Sockets.TcpClient
            Addmsg("连接错误")
            strRetPage = "Unable to connect to host" & vbCrLf
            Return
        End Try


        Dim myencode As New ClassEncode ''用于解码数据
        myencode.IS_IMG = IS_IMG
        If mysocket.Connected Then
            Addmsg("连接成功")
            ''连接成功
            Dim stream1 As System.Net.Sockets.NetworkStream = mysocket.GetStream
            Dim ssl As System.Net.Security.SslStream = Nothing
            Try
                If isHTTPS Then
                    ' The handshake uses Host as the server name and ValidateServerCertificate as the
                    ' check, so Host must match the server's certificate.
                    ssl = New System.Net.Security.SslStream(stream1, False, New System.Net.Security.RemoteCertificateValidationCallback(AddressOf ValidateServerCertificate))
                    ssl.AuthenticateAsClient(Host)
                End If
                If isHTTPS Then
                    ' On a handshake or send error, the message goes to errtext, the socket is
                    ' closed and strRetPage keeps whatever it held before.
                    ssl.Write(sendbytes, 0, sendbytes.Length)
                Else
                    stream1.Write(sendbytes, 0, sendbytes.Length)
                End If

            Catch ex As Exception
                errtext = ex.Source & "Message : " & ex.Message
                Addmsg("发送错误")
                mysocket.Close()
                mysocket = Nothing ''表示错误关闭
                Exit Sub
            End Try

            Dim read_intlen As Long = 0
            Dim read_length As Long = 1
            Dim sortage As Integer = 0
            Dim read_str As String = ""
            Dim word_sp() As String
            ' KeyWord holds alternatives separated by "##". For example, "ok##fail" stops a
            ' chunked read as soon as either word appears in the page.
            word_sp = Split(KeyWord, "##")
            Dim ReadTotalLen As Long = 0
            Dim ReadTryLen As Long = 0
            Dim startimer As Date = Now()
            ' VB array bounds are inclusive, so each read takes up to 2001 bytes.
            Dim _buffer(2000) As Byte
            Dim bufferstr As String = ""
            Dim readcont As Long = 1
            Addmsg("开始接收数据")
            ' The loop ends on a zero-length read (peer closed), a read error or timeout,
            ' ClassEncode reporting Finish, or a keyword match.
            While read_length > 0
                If Not mysocket.Connected Then
                    Addmsg("TcpSock被关闭")
                    Exit While
                End If

                Try
                    If isHTTPS Then
                        read_length = ssl.Read(_buffer, 0, _buffer.Length)
                    Else
                        read_length = stream1.Read(_buffer, 0, _buffer.Length)
                    End If

                Catch ex As Exception
                    read_length = 0
                End Try


                ''这里检测到数据的关闭

                If read_length > 0 Then
                    myencode.Add(_buffer, read_length)
                Else
                    '提示错误
                    Exit While
                End If
                ReadTotalLen += read_length
                ' The whole page received so far is decoded again after every chunk, so strRetPage
                ' always holds the latest partial result.
                strRetPage = myencode.GetbufString()
                http_h = myencode.httphead ''保存头部信息

                ' Requests to action.asp stop after the first chunk that arrives.
                If InStr(Url, "/action.asp", CompareMethod.Text) > 0 Then
                    myencode.Finish = True
                End If

                ' The keyword check runs only for chunked replies; other replies are read until
                ' Finish or close.
                If InStr(strRetPage, "Transfer-Encoding: chunked", CompareMethod.Text) > 0 Then
                    If myencode.Finish Then
                        Exit While
                    End If
                    For i2 As Long = 0 To UBound(word_sp)
                        ' Empty entries, such as the one produced by an empty KeyWord, never
                        ' match.
                        If InStr(strRetPage, word_sp(i2), CompareMethod.Text) > 0 And word_sp(i2) <> "" Then
                            Exit While ''可以提前跳出
                        End If
                    Next i2
                End If


                If myencode.Finish Then
                    Exit While
                End If
            End While
        Else
            strRetPage = "Unable to connect to host" & vbCrLf
        End If

        mysocket.Close()

        myencode = Nothing
        Addmsg("完成")

        mysocket = Nothing
    End Sub

    ''' <summary>
    ''' Accepts the certificate only when there are no policy errors. A name mismatch or an
    ''' untrusted chain fails the handshake, and AuthenticateAsClient throws.
    ''' </summary>
    Private Function ValidateServerCertificate(sender As Object, certificate As System.Security.Cryptography.X509Certificates.X509Certificate, chain As System.Security.Cryptography.X509Certificates.X509Chain, sslPolicyErrors As System.Net.Security.SslPolicyErrors) As Boolean

        If sslPolicyErrors <> Net.Security.SslPolicyErrors.None Then
            Add_Text("证书警告：" & sslPolicyErrors.ToString)
            Return False ' SSL validation failed
        End If

        Return True ' SSL validation succeeded
    End Function

End Class

''' <summary>
''' Scans chat text for parent.chatfunc(...) item offers and answers each qualifying one with a POST
''' to /chat/action.asp through formchat. The work runs on a background thread, and the shared
''' _sys_wupinrun flag keeps runs from overlapping.
''' </summary>
Public Class WpJianClass
    Public formchat As FormChat  ''要发回输出的窗口
    Public myname As String = ""
    Public towho As String = ""
    Public says As String = ""

    ''' <summary>
    ''' Stores the arguments in fields read by the new thread and returns immediately.
    ''' </summary>
    Public Sub rndsj_pro(myn As String, who As String, sy As String, win As FormChat)
        formchat = win
        myname = myn
        towho = who
        says = sy
        Dim mythread As New Threading.Thread(AddressOf _run)
        mythread.Start()
    End Sub

    Sub _run()

        Dim rownum As Long = 0
        Dim zxstep As Long = 0
        Dim pxpos As Long = 0
        Dim rownumsp() As String
        Dim jhname As String = ""
        Dim user_str As String = ""
        rownum = 0
        ' Waits for another run to clear the flag, checking every 100 ms. After 200 checks (about
        ' 20 seconds) it proceeds anyway.
        While _sys_wupinrun
            rownum += 1
            If rownum > 200 Then
                Exit While
            End If
            System.Threading.Thread.Sleep(100)
        End While
        _sys_wupinrun = True
        rownum = InStr(says, "parent.chatfunc(", CompareMethod.Text)
        While rownum > 0
            ' A one-click item offer naming OL.name is answered with fixed values instead of
            ' parsed ones, and the rest of the text is skipped. Split yields eight elements (the
            ' trailing commas add two empty ones), and s1 to s7 use the first seven.
            If InStr(says, ",'" & OL.name & "','一键物品','物品',", CompareMethod.Text) > 0 Then
                rownumsp = Split("不知道," & OL.name & ",一键物品,物品,1,1,,", ",")
                Dim post_str As String = "s1=" & escape(rownumsp(0)) & "&s2=" & escape(rownumsp(1)) & "&s3=" & escape(rownumsp(2)) & "&s4=" & escape(rownumsp(3)) & "&s5=" & escape(rownumsp(4)) & "&s6=" & escape(rownumsp(5)) & "&s7=" & escape(rownumsp(6))
                Dim htmstr As String = formchat.SockExe2("/chat/action.asp?" & post_str, "POST", "submit=" & URLEncode("确定"), "http://%host%/chat/jhchat.asp", "", 3)
                Exit While
            End If

            ' The arguments lie between the end of "parent.chatfunc(" and the first ")". For
            ' "parent.chatfunc('a','b','c','d','e','f','g')", stripping the quotes gives
            ' "a,b,c,d,e,f,g", which splits into seven parts with UBound 6.
            rownum = rownum + Len("parent.chatfunc(")
            pxpos = InStr(rownum, says, ")", CompareMethod.Text)
            ' With no closing parenthesis after the opening text, the scan stops.
            If pxpos <= rownum Then
                Exit While
            End If
            user_str = Mid(says, rownum, pxpos - rownum)
            user_str = Replace(user_str, "'", "", 1, -1, CompareMethod.Binary)
            rownumsp = Split(user_str, ",")
            ' Only calls with exactly seven arguments are handled, so an argument containing a
            ' comma changes the count and that call is skipped. Element 1 must be OL.name or "大家".
            If UBound(rownumsp) = 6 Then
                If rownumsp(1) = OL.name Or rownumsp(1) = "大家" Then
                    Dim wppx As String = ""
                    ' Items whose name in element 3 contains any entry from this list are not
                    ' answered. More names join the list when OL.jian_xiantian or OL.jian_hudei is
                    ' False.
                    wppx = "1级会员卡,3级会员卡,4级会员卡,2级会员卡,5级会员卡,"
                    wppx += "精制当归,米酒,金创药,桃酥,仙芝草,大补丸,灵葫仙丹,药王圣水,天仙玉露,"
                    If Not OL.jian_xiantian Then
                        wppx += "圣战,天魔,战神,玄天,"
                    End If
                    If Not OL.jian_hudei Then
                        wppx += "镇天,蝴蝶,极品灵芝草,小鲤鱼,大草鱼,冰水,矿石,铁块,金币,硝酸,"
                    End If
                    If Not find_wu(rownumsp(3), wppx) Then
                        ' The seven parsed arguments are sent back, each passed through escape, as
                        ' s1 to s7, with the same body and referer as the one-click case.
                        Dim post_str As String = "s1=" & escape(rownumsp(0)) & "&s2=" & escape(rownumsp(1)) & "&s3=" & escape(rownumsp(2)) & "&s4=" & escape(rownumsp(3)) & "&s5=" & escape(rownumsp(4)) & "&s6=" & escape(rownumsp(5)) & "&s7=" & escape(rownumsp(6))
                        Dim htmstr As String = formchat.SockExe2("/chat/action.asp?" & post_str, "POST", "submit=" & URLEncode("确定"), "http://%host%/chat/jhchat.asp", "", 3)
                        zxstep = 0

                        ' Pauses between posts, on top of the 100 ms wait per call.
                        Threading.Thread.Sleep(200)
                    End If

                End If
            End If
            Threading.Thread.Sleep(100)
            ' The next search starts at this call's closing parenthesis.
            rownum = InStr(pxpos, says, "parent.chatfunc(", CompareMethod.Text)
        End While
        _sys_wupinrun = False
    End Sub

    ''' <summary>
    ''' Returns True when any trimmed, non-empty comma-separated entry of wu appears in htm as a
    ''' case-insensitive substring. A list with no comma has UBound 0 and always returns False: "米酒"
    ''' gives False, while "米酒," is checked.
    ''' </summary>
    Public Function find_wu(ByVal htm As String, wu As String) As Boolean
        Dim myres As Boolean = False
        Dim rowsp() As String
        Dim window_str As String
        rowsp = Split(wu, ",")
        If UBound(rowsp) > 0 Then

            For ti As Long = 0 To UBound(rowsp)


                window_str = Trim(rowsp(ti))

                If (InStr(htm, window_str, CompareMethod.Text) > 0 And window_str <> "") Then
                    myres = True
                    Exit For
                End If
            Next

        End If
        Return myres
    End Function

    ''' <summary>
    ''' Needs formchat to be set, which rndsj_pro does before the thread starts.
    ''' </summary>
    Public Function escape(ByVal ss As String) As String ' 模仿js中的的同名函数
        Return formchat.escape(ss)
    End Function

End Class
