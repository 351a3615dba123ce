' Stand-in for the WebView2 runtime (a renderer): WebView2 runs only on Windows, so builds elsewhere use this file.
' WebView2 运行库替身（只实现程序调用到的成员）。
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Text.RegularExpressions

Namespace Microsoft.Web.WebView2.Core
    ''' <summary>
    ''' One page fetched over HTTP with a view's cookie store, and what the stand-in reads from
    ''' its text: the named frames, the alert calls and the plain text. There is no script engine
    ''' or DOM behind it.
    ''' </summary>
    Friend Class PageLoad
        Friend Url As String = ""
        Friend Status As Integer
        Friend IsSuccess As Boolean
        Friend Html As String = ""

        ''' <summary>
        ''' GETs url, following up to 10 redirects itself so every reply's Set-Cookie is stored.
        ''' Url ends as the last address asked. A reply of 400 or more, or none, is a failure.
        ''' </summary>
        Friend Shared Function Fetch(url As Uri, cookies As CoreWebView2CookieManager, referer As String) As PageLoad
            Dim page As New PageLoad()
            Dim u As Uri = url
            page.Url = u.AbsoluteUri
            Try
                For hop As Integer = 1 To 10
                    page.Url = u.AbsoluteUri
                    Dim req As HttpWebRequest = WebRequest.Create(u)
                    req.AllowAutoRedirect = False
                    req.Timeout = 30000
                    req.UserAgent = "Mozilla/5.0 (Windows NT 10.0; Win64; x64) WebView2-stand-in"
                    If referer <> "" Then req.Referer = referer
                    ' 发送匹配的 cookie；回复的 Set-Cookie 由框架解析到 resp.Cookies
                    req.CookieContainer = cookies.ContainerFor(u)
                    Dim resp As HttpWebResponse
                    Try
                        resp = req.GetResponse()
                    Catch ex As WebException When ex.Response IsNot Nothing
                        resp = ex.Response
                    End Try
                    Using resp
                        page.Status = resp.StatusCode
                        For Each ck As Cookie In resp.Cookies
                            cookies.StoreReplyCookie(ck, u)
                        Next
                        Dim location As String = resp.Headers("Location")
                        If page.Status >= 300 AndAlso page.Status < 400 AndAlso location <> "" Then
                            referer = ""
                            u = New Uri(u, location)
                            Continue For
                        End If
                        Using ms As New MemoryStream()
                            resp.GetResponseStream().CopyTo(ms)
                            page.Html = Decode(ms.ToArray(), resp.ContentType)
                        End Using
                        page.IsSuccess = page.Status < 400
                        Return page
                    End Using
                Next
            Catch ex As Exception
                Console.WriteLine("[WebView2 stand-in] " & page.Url & ": " & ex.Message)
            End Try
            page.IsSuccess = False
            Return page
        End Function

        ''' <summary>The charset of the Content-Type, else of a meta tag, else GB2312 (the game site's).</summary>
        Private Shared Function Decode(bytes() As Byte, contentType As String) As String
            Dim cs As String = CharsetIn(contentType & "")
            If cs = "" Then
                For Each m As Match In Regex.Matches(Encoding.ASCII.GetString(bytes, 0, Math.Min(bytes.Length, 4096)), "<meta\b[^>]*>", RegexOptions.IgnoreCase)
                    cs = CharsetIn(m.Value)
                    If cs <> "" Then Exit For
                Next
            End If
            Dim enc As Encoding
            Try
                enc = Encoding.GetEncoding(IIf(cs = "", "GB2312", cs))
            Catch ex As ArgumentException
                enc = Encoding.GetEncoding("GB2312")
            End Try
            Return enc.GetString(bytes)
        End Function

        Private Shared Function CharsetIn(s As String) As String
            Dim m As Match = Regex.Match(s, "charset\s*=\s*[""']?([\w\-]+)", RegexOptions.IgnoreCase)
            Return IIf(m.Success, m.Groups(1).Value, "")
        End Function

        ''' <summary>Each &lt;frame&gt;/&lt;iframe&gt; with a name, as {name, src} (src "" when it has none).</summary>
        Friend Function Frames() As List(Of String())
            Dim list As New List(Of String())
            For Each m As Match In Regex.Matches(Html, "<i?frame\b[^>]*>", RegexOptions.IgnoreCase)
                Dim name As String = AttributeOf(m.Value, "name")
                If name <> "" Then list.Add(New String() {name, AttributeOf(m.Value, "src")})
            Next
            Return list
        End Function

        ' 属性值可带双引号、单引号或不带引号
        Private Shared Function AttributeOf(tag As String, attr As String) As String
            Dim m As Match = Regex.Match(tag, "\s" & attr & "\s*=\s*(?:""([^""]*)""|'([^']*)'|([^\s>]+))", RegexOptions.IgnoreCase)
            If Not m.Success Then Return ""
            Return Trim(m.Groups(1).Value & m.Groups(2).Value & m.Groups(3).Value)
        End Function

        ''' <summary>The message of each alert('...') or alert("...") in the text, in order.</summary>
        Friend Function Alerts() As List(Of String)
            Dim list As New List(Of String)
            For Each m As Match In Regex.Matches(Html, "\balert\s*\(\s*(?:'((?:\\.|[^'\\])*)'|""((?:\\.|[^""\\])*)"")\s*\)")
                list.Add(Regex.Replace(m.Groups(1).Value & m.Groups(2).Value, "\\(.)", Function(e) IIf(e.Groups(1).Value = "n", vbLf, e.Groups(1).Value)))
            Next
            Return list
        End Function

        ''' <summary>The page's text with scripts, styles and tags taken out, one line per block.</summary>
        Friend Function Text() As String
            Dim s As String = Regex.Replace(Html, "<(script|style)\b[\s\S]*?</\1\s*>|<!--[\s\S]*?-->", "", RegexOptions.IgnoreCase)
            s = Regex.Replace(s, "\s+", " ")
            s = Regex.Replace(s, "<(br|p|div|tr|li|h\d|table|form)\b[^>]*>", vbLf, RegexOptions.IgnoreCase)
            s = WebUtility.HtmlDecode(Regex.Replace(s, "<[^>]*>", ""))
            Return Trim(Regex.Replace(s, " *\n[\n ]*", vbLf))
        End Function
    End Class
End Namespace
