Imports System.IO
Imports System.IO.Compression
Imports System.Text

''' <summary>
''' 收集 Winsock 读到的 http 回复并解码：分块(chunked)、gzip/deflate，按 Content-Type 的字符集
''' (没有时用 GB2312) 变成文字。整个回复收完(到 Content-Length，或最后一块)时 Finish 为 True。
''' </summary>
Public Class ClassEncode
    Public IS_IMG As Boolean = False ''图片时不把内容当文字
    Public Finish As Boolean = False
    Public httphead As String = ""
    Private buf As New MemoryStream
    Private body() As Byte = {}

    ''' <summary>
    ''' Each call appends to buf and then parses the whole buffer again from byte 0. That way
    ''' httphead, body and Finish always reflect everything received so far. Nothing changes until
    ''' the CRLFCRLF that ends the header has arrived.
    ''' </summary>
    Public Sub Add(ByVal buffer() As Byte, ByVal length As Long)
        buf.Write(buffer, 0, CInt(length))
        Dim raw() As Byte = buf.ToArray()
        Dim headEnd As Integer = FindCrLf(raw, 0, True)
        If headEnd < 0 Then Exit Sub
        httphead = Encoding.GetEncoding("GB2312").GetString(raw, 0, headEnd)
        ' start skips the four bytes of CRLFCRLF: a header that ends at index 100 gives a body
        ' starting at index 104.
        Dim start As Integer = headEnd + 4
        Dim complete As Boolean = False
        If InStr(httphead, "Transfer-Encoding: chunked", CompareMethod.Text) > 0 Then
            body = Dechunk(raw, start, complete)
        Else
            ' When nothing follows the header yet, the upper bound is -1, which gives an empty
            ' array.
            body = New Byte(raw.Length - start - 1) {}
            Array.Copy(raw, start, body, 0, body.Length)
            Dim cl As String = HeadValue("Content-Length")
            ' The check uses the body length before any decompression. Without Content-Length on a
            ' non-chunked reply, complete stays False and this call never sets Finish.
            If cl <> "" Then complete = (body.Length >= Val(cl))
        End If
        Dim zip As String = LCase(HeadValue("Content-Encoding"))
        ' Decompression runs again on every call over the partial body, and Unzip keeps whatever
        ' it managed to decode.
        If zip = "gzip" Or zip = "deflate" Then body = Unzip(body, zip)
        ' Finish only ever goes from False to True here.
        If complete Then Finish = True
    End Sub

    Public Function GetbufString() As String
        ' Until a full header exists, the raw bytes are returned as GB2312 text.
        If httphead = "" Then Return Encoding.GetEncoding("GB2312").GetString(buf.ToArray())
        If IS_IMG Then Return httphead & vbCrLf & vbCrLf
        Return httphead & vbCrLf & vbCrLf & GetCharset().GetString(body)
    End Function

    ''' <summary>
    ''' 头部里某一项的值，没有为 ""。
    ''' </summary>
    Private Function HeadValue(ByVal name As String) As String
        For Each line As String In Split(httphead, vbCrLf)
            ' The name and its colon must start the line, compared without case. For
            ' "Content-Length: 42", Mid starts at the colon's position plus one, and Trim leaves
            ' "42".
            If InStr(line, name & ":", CompareMethod.Text) = 1 Then Return Trim(Mid(line, Len(name) + 2))
        Next
        Return ""
    End Function

    Private Function GetCharset() As Encoding
        Dim ct As String = HeadValue("Content-Type")
        Dim p As Integer = InStr(ct, "charset=", CompareMethod.Text)
        If p > 0 Then
            Try
                ' For "text/html; charset=""utf-8""; x", the text after "charset=" is cut at ";",
                ' trimmed and stripped of quotes, giving utf-8. An unknown name throws, and the
                ' code falls back to GB2312.
                Return Encoding.GetEncoding(Trim(Split(Mid(ct, p + 8), ";")(0)).Trim(""""c))
            Catch ex As Exception
            End Try
        End If
        Return Encoding.GetEncoding("GB2312")
    End Function

    ''' <summary>
    ''' 从 p 起找 CRLF（double 时找 CRLFCRLF），返回位置，没有为 -1。
    ''' </summary>
    Private Function FindCrLf(ByVal raw() As Byte, ByVal p As Integer, ByVal [double] As Boolean) As Integer
        Dim n As Integer = IIf([double], 4, 2)
        ' The loop stops at raw.Length - n so that the last byte compared stays in range. For
        ' arrays shorter than n it does not run, and the result is -1.
        For i As Integer = p To raw.Length - n
            If raw(i) = 13 AndAlso raw(i + 1) = 10 AndAlso (Not [double] OrElse (raw(i + 2) = 13 AndAlso raw(i + 3) = 10)) Then Return i
        Next
        Return -1
    End Function

    ''' <summary>
    ''' 拼起收到的各块；读到大小为 0 的最后一块时 complete 为 True。
    ''' </summary>
    Private Function Dechunk(ByVal raw() As Byte, ByVal p As Integer, ByRef complete As Boolean) As Byte()
        Dim ms As New MemoryStream
        Do
            Dim lineEnd As Integer = FindCrLf(raw, p, False)
            If lineEnd < 0 Then Exit Do
            Dim size As Integer
            Try
                ' The size line is hex, and any extension after ";" is dropped, so "1a;x" gives
                ' 26. A line that cannot be parsed stops decoding and keeps what was already
                ' gathered.
                size = Convert.ToInt32(Trim(Split(Encoding.ASCII.GetString(raw, p, lineEnd - p), ";")(0)), 16)
            Catch ex As Exception
                Exit Do
            End Try
            p = lineEnd + 2
            If size = 0 Then
                complete = FindCrLf(raw, p, False) >= 0 ''最后一块之后还有一个空行
                Exit Do
            End If
            ' For a chunk that has only partly arrived, the bytes present are copied and decoding
            ' stops. The next Add decodes everything again from the start.
            Dim n As Integer = Math.Min(size, raw.Length - p)
            ms.Write(raw, p, n)
            If n < size Then Exit Do
            ' This skips the chunk data and the CRLF that follows it.
            p = p + size + 2
        Loop
        Return ms.ToArray()
    End Function

    ''' <summary>
    ''' 解压 gzip/deflate(带或不带 zlib 头)；没收完的部分解出多少算多少。
    ''' </summary>
    Private Function Unzip(ByVal data() As Byte, ByVal zip As String) As Byte()
        Dim src As New MemoryStream(data)
        ' A zlib header has method 8 in its low nibble, and the two header bytes read as one
        ' number divide by 31. For 0x78 0x9C, 30876 = 31 × 996. Those two bytes are skipped
        ' because DeflateStream reads raw deflate.
        If zip = "deflate" AndAlso data.Length > 2 AndAlso (data(0) And 15) = 8 AndAlso (data(0) * 256 + data(1)) Mod 31 = 0 Then src.Position = 2
        Dim outs As New MemoryStream
        Try
            Using z As Stream = If(zip = "gzip", CType(New GZipStream(src, CompressionMode.Decompress), Stream), New DeflateStream(src, CompressionMode.Decompress))
                Dim b(4095) As Byte
                Dim n As Integer = z.Read(b, 0, b.Length)
                Do While n > 0
                    outs.Write(b, 0, n)
                    n = z.Read(b, 0, b.Length)
                Loop
            End Using
        Catch ex As Exception
        End Try
        Return outs.ToArray()
    End Function
End Class
