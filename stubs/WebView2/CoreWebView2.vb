' Stand-in for the WebView2 runtime (a renderer): WebView2 runs only on Windows, so builds elsewhere use this file.
' WebView2 运行库替身（只实现程序调用到的成员）。
Imports System.Threading

Namespace Microsoft.Web.WebView2.Core
    ''' <summary>
    ''' A view's browser core. Navigate fetches the page (and its named frames) over HTTP off the
    ''' calling thread, then raises the events on that thread's SynchronizationContext (inline on
    ''' the loading thread when it has none), in this order: the old frames are destroyed, Source
    ''' is set, the page's alerts, per frame FrameCreated / its alerts / its NavigationCompleted,
    ''' and last NavigationCompleted. A newer Navigate silences an older one.
    ''' </summary>
    Public Class CoreWebView2
        Private ReadOnly _environment As CoreWebView2Environment
        Private ReadOnly _settings As New CoreWebView2Settings()
        Private ReadOnly _profile As CoreWebView2Profile
        Private _source As String = "about:blank"
        Private _frames As New List(Of CoreWebView2Frame)
        Private _lastId As Long
        Private _currentId As Long
        ' 页面（和各框架）去掉标签后的文字，给控件画出来
        Friend PageText As String = ""

        Public Event NavigationCompleted As EventHandler(Of CoreWebView2NavigationCompletedEventArgs)
        Public Event FrameCreated As EventHandler(Of CoreWebView2FrameCreatedEventArgs)
        Public Event ScriptDialogOpening As EventHandler(Of CoreWebView2ScriptDialogOpeningEventArgs)

        Friend Sub New(environment As CoreWebView2Environment)
            _environment = environment
            _profile = New CoreWebView2Profile(environment.CookieManager)
        End Sub

        Public ReadOnly Property Settings As CoreWebView2Settings
            Get
                Return _settings
            End Get
        End Property

        ''' <summary>The environment's store: every view of one environment shares it.</summary>
        Public ReadOnly Property CookieManager As CoreWebView2CookieManager
            Get
                Return _environment.CookieManager
            End Get
        End Property

        Public ReadOnly Property Profile As CoreWebView2Profile
            Get
                Return _profile
            End Get
        End Property

        Public ReadOnly Property Source As String
            Get
                Return _source
            End Get
        End Property

        ''' <summary>Starts loading uri; about:blank (any scheme but http/https) loads nothing.</summary>
        Public Sub Navigate(uri As String)
            Dim target As System.Uri = Nothing
            If Not System.Uri.TryCreate(uri, UriKind.Absolute, target) Then Throw New ArgumentException("Not an absolute URI: " & uri, "uri")
            Dim id As Long = Interlocked.Increment(_lastId)
            _currentId = id
            Dim ctx As SynchronizationContext = SynchronizationContext.Current
            Task.Run(Sub() Load(target, id, ctx))
        End Sub

        Public Function ExecuteScriptAsync(javaScript As String) As Task(Of String)
            ' The real runtime runs the script in the page and returns its result as JSON, whereas
            ' this stub only records the script and always gives "null".
            Return CoreWebView2Frame.Record("page", javaScript)
        End Function

        ''' <summary>
        ''' When loading throws, this stub only logs the exception and raises no
        ''' NavigationCompleted, whereas the real runtime reports a failed navigation through
        ''' NavigationCompleted with IsSuccess false.
        ''' </summary>
        Private Sub Load(target As System.Uri, id As Long, ctx As SynchronizationContext)
            Try
                Dim page As PageLoad = Fetch(target, "")
                Dim named As List(Of String()) = page.Frames()
                Dim frames As New List(Of CoreWebView2Frame)
                For Each fr In named
                    frames.Add(New CoreWebView2Frame(fr(0)))
                Next
                Raise(ctx, Sub()
                               If id <> _currentId Then Return
                               For Each f In _frames
                                   f.Destroy()
                               Next
                               _frames = frames
                               _source = page.Url
                               PageText = page.Text()
                               RaiseAlerts(page)
                           End Sub)
                For i As Integer = 0 To named.Count - 1
                    Dim frame As CoreWebView2Frame = frames(i)
                    Raise(ctx, Sub()
                                   If id = _currentId Then RaiseEvent FrameCreated(Me, New CoreWebView2FrameCreatedEventArgs(frame))
                               End Sub)
                    ' 框架的 src：http(s) 地址或相对页面的路径才去加载
                    Dim src As System.Uri = Nothing
                    Dim fpage As PageLoad
                    If named(i)(1) <> "" AndAlso System.Uri.TryCreate(New System.Uri(page.Url), named(i)(1), src) AndAlso (src.Scheme = "http" OrElse src.Scheme = "https") Then
                        fpage = Fetch(src, page.Url)
                    Else
                        fpage = Fetch(New System.Uri("about:blank"), "")
                    End If
                    Dim frameId As Long = Interlocked.Increment(_lastId)
                    Raise(ctx, Sub()
                                   If id <> _currentId Then Return
                                   If fpage.Html <> "" Then PageText &= vbLf & vbLf & "[" & frame.Name & "]" & vbLf & fpage.Text()
                                   RaiseAlerts(fpage)
                                   frame.OnNavigationCompleted(New CoreWebView2NavigationCompletedEventArgs(fpage.IsSuccess, fpage.Status, CULng(frameId)))
                               End Sub)
                Next
                Raise(ctx, Sub()
                               If id = _currentId Then RaiseEvent NavigationCompleted(Me, New CoreWebView2NavigationCompletedEventArgs(page.IsSuccess, page.Status, CULng(id)))
                           End Sub)
            Catch ex As Exception
                ' 没有 SynchronizationContext 时事件处理程序的异常也到这里
                Console.WriteLine("[WebView2 stand-in] navigation to " & target.AbsoluteUri & " failed: " & ex.ToString)
            End Try
        End Sub

        Private Function Fetch(target As System.Uri, referer As String) As PageLoad
            If target.Scheme = "http" OrElse target.Scheme = "https" Then Return PageLoad.Fetch(target, CookieManager, referer)
            Dim blank As New PageLoad()
            blank.Url = target.AbsoluteUri
            blank.IsSuccess = True
            Return blank
        End Function

        Private Sub RaiseAlerts(page As PageLoad)
            For Each msg In page.Alerts()
                ' This stub raises an alert whatever Settings holds, whereas the real runtime
                ' raises ScriptDialogOpening only when AreDefaultScriptDialogsEnabled is false and
                ' otherwise shows its own dialog.
                RaiseEvent ScriptDialogOpening(Me, New CoreWebView2ScriptDialogOpeningEventArgs(page.Url, CoreWebView2ScriptDialogKind.Alert, msg, ""))
            Next
        End Sub

        Private Shared Sub Raise(ctx As SynchronizationContext, act As Action)
            If ctx Is Nothing Then
                act()
            Else
                ctx.Post(AddressOf RunPosted, act)
            End If
        End Sub

        ' 处理程序的异常照样抛给消息循环，先在控制台留底
        Private Shared Sub RunPosted(state As Object)
            Try
                CType(state, Action)()
            Catch ex As Exception
                Console.WriteLine("[WebView2 stand-in] event handler failed: " & ex.ToString)
                Throw
            End Try
        End Sub
    End Class
End Namespace
