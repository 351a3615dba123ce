' Stand-in for the WebView2 runtime (a renderer): WebView2 runs only on Windows, so builds elsewhere use this file.
' WebView2 运行库替身（只实现程序调用到的成员）。
Imports System.Net

Namespace Microsoft.Web.WebView2.Core
    ''' <summary>
    ''' The environment's cookie store, in memory. The page loads send the matching cookies and
    ''' keep every Set-Cookie of their replies here.
    ''' </summary>
    Public Class CoreWebView2CookieManager
        Private ReadOnly _cookies As New List(Of CoreWebView2Cookie)

        Friend Sub New()
        End Sub

        Public Function CreateCookie(name As String, value As String, Domain As String, Path As String) As CoreWebView2Cookie
            Return New CoreWebView2Cookie(name, value, Domain, Path)
        End Function

        ''' <summary>Replaces a stored cookie of the same name, domain and path, or adds a copy.</summary>
        Public Sub AddOrUpdateCookie(cookie As CoreWebView2Cookie)
            If cookie Is Nothing Then Throw New ArgumentNullException("cookie")
            If Trim(cookie.Domain & "") = "" Then Throw New ArgumentException("The cookie's domain is not specified.", "cookie")
            SyncLock _cookies
                RemoveSame(cookie.Name, cookie.Domain, cookie.Path)
                _cookies.Add(New CoreWebView2Cookie(cookie.Name, cookie.Value, cookie.Domain, cookie.Path))
            End SyncLock
        End Sub

        ''' <summary>
        ''' Cookies for a URL (host and path must match) or for a bare host such as "127.0.0.1"
        ''' (every path of that host). Nothing or "" gives all cookies.
        ''' </summary>
        Public Function GetCookiesAsync(uri As String) As Task(Of List(Of CoreWebView2Cookie))
            Dim list As New List(Of CoreWebView2Cookie)
            Dim host As String = ""
            Dim path As String = ""
            If Trim(uri & "") <> "" Then
                If InStr(uri, "://") > 0 Then
                    Dim u As New Uri(uri)
                    host = u.Host
                    path = u.AbsolutePath
                Else
                    host = Split(Split(Trim(uri), "/")(0), ":")(0)
                End If
            End If
            SyncLock _cookies
                For Each ck In _cookies
                    If host = "" OrElse Matches(ck, host, path) Then
                        list.Add(New CoreWebView2Cookie(ck.Name, ck.Value, ck.Domain, ck.Path))
                    End If
                Next
            End SyncLock
            Return Task.FromResult(list)
        End Function

        Public Sub DeleteAllCookies()
            SyncLock _cookies
                _cookies.Clear()
            End SyncLock
        End Sub

        ''' <summary>
        ''' A container holding the stored cookies that match u, for one request to u: the request
        ''' sends them as its Cookie header, and the framework parses the reply's Set-Cookie.
        ''' </summary>
        Friend Function ContainerFor(u As Uri) As CookieContainer
            Dim jar As New CookieContainer()
            SyncLock _cookies
                For Each ck In _cookies
                    If Matches(ck, u.Host, u.AbsolutePath) Then
                        Try
                            jar.Add(u, New Cookie(ck.Name, ck.Value, "/"))
                        Catch ex As CookieException
                            Console.WriteLine("[WebView2 stand-in] cookie " & ck.Name & " not sent: " & ex.Message)
                        End Try
                    End If
                Next
            End SyncLock
            Return jar
        End Function

        ''' <summary>Keeps one cookie of a reply from u; an expired one removes the stored cookie.</summary>
        Friend Sub StoreReplyCookie(ck As Cookie, u As Uri)
            Dim domain As String = IIf(ck.Domain = "", u.Host, ck.Domain)
            Dim path As String = IIf(ck.Path = "", "/", ck.Path)
            SyncLock _cookies
                RemoveSame(ck.Name, domain, path)
                If Not ck.Expired Then _cookies.Add(New CoreWebView2Cookie(ck.Name, ck.Value, domain, path))
            End SyncLock
        End Sub

        Private Sub RemoveSame(name As String, domain As String, path As String)
            _cookies.RemoveAll(Function(c) c.Name = name AndAlso HostOf(c.Domain) = HostOf(domain) AndAlso (c.Path & "") = (path & ""))
        End Sub

        ' 域名去掉开头的点和端口，小写比较
        Private Shared Function HostOf(domain As String) As String
            Return LCase(Split(Trim(domain & "").TrimStart("."c), ":")(0))
        End Function

        ''' <summary>
        ''' The cookie's domain is the host or a parent domain of it, and (when a path is given) the
        ''' path starts with the cookie's path.
        ''' </summary>
        Private Shared Function Matches(ck As CoreWebView2Cookie, host As String, path As String) As Boolean
            Dim d As String = HostOf(ck.Domain)
            host = LCase(host)
            If host <> d AndAlso Not host.EndsWith("." & d) Then Return False
            If path = "" OrElse (ck.Path & "") = "" Then Return True
            Return path.StartsWith(ck.Path)
        End Function
    End Class
End Namespace
