''' <summary>
''' 读写程序目录下的设置文件 config.ini（key=value，可有 [节]）。键不分大小写；
''' 值里的换行存成 \r \n ，反斜杠存成 \\ ，读出时还原。帐号自己的键前面加 "帐号名_"。
''' </summary>
Public Module IniModule

    Public IniPath As String = System.IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "config.ini")
    ''' <summary>
    ''' Makes each read, or each full read and rewrite, run one at a time, so concurrent writers
    ''' cannot drop each other's lines.
    ''' </summary>
    Private IniLock As New Object

    ''' <summary>
    ''' mode 0 读出 key 的值（没有时为 defaultstr），mode 1 写入 value。
    ''' </summary>
    Public Function ini_r_w(ByVal section As String, ByVal key As String, ByVal defaultstr As String, ByVal value As String, ByVal mode As Integer) As String
        SyncLock IniLock
            Dim lines As New List(Of String)
            If System.IO.File.Exists(IniPath) Then lines.AddRange(System.IO.File.ReadAllLines(IniPath, System.Text.Encoding.UTF8))
            Dim cur As String = ""
            Dim found As Integer = -1
            Dim insertAt As Integer = IIf(section = "", 0, -1) ''新键写在本节最后一行之后
            For i As Integer = 0 To lines.Count - 1
                Dim t As String = Trim(lines(i))
                ' Headers match case-insensitively, and a later header with the same name resumes
                ' the section.
                If Left(t, 1) = "[" AndAlso Right(t, 1) = "]" Then
                    cur = Mid(t, 2, Len(t) - 2)
                    If String.Equals(cur, section, StringComparison.OrdinalIgnoreCase) Then insertAt = i + 1
                ElseIf String.Equals(cur, section, StringComparison.OrdinalIgnoreCase) Then
                    ' Blank lines don't move insertAt, so a new key lands after the section's last
                    ' non-blank line; for example, a header at index 3 and keys at 4 and 5 give
                    ' insertAt 6.
                    If t <> "" Then insertAt = i + 1
                    Dim p As Integer = InStr(t, "=")
                    ' A line starting with ";" is skipped, and "=x" (p=1) has no key; only the
                    ' first matching line is used.
                    If p > 1 AndAlso Left(t, 1) <> ";" AndAlso String.Equals(Trim(Left(t, p - 1)), key, StringComparison.OrdinalIgnoreCase) Then
                        found = i
                        Exit For
                    End If
                End If
            Next
            If mode = 0 Then
                If found < 0 Then Return defaultstr
                Dim raw As String = Mid(lines(found), InStr(lines(found), "=") + 1)
                ' "\\" becomes a NUL placeholder first, so stored "\\n" decodes to a backslash
                ' followed by n rather than a backslash followed by a newline.
                Return raw.Replace("\\", ChrW(0)).Replace("\r", vbCr).Replace("\n", vbLf).Replace(ChrW(0), "\")
            End If
            ' Backslashes are escaped before CR and LF, so a literal "a\nb" is stored as "a\\nb"
            ' and decodes back unchanged.
            Dim newline As String = key & "=" & value.Replace("\", "\\").Replace(vbCr, "\r").Replace(vbLf, "\n")
            If found >= 0 Then
                lines(found) = newline
            ElseIf insertAt >= 0 Then
                lines.Insert(insertAt, newline)
            Else
                ' The section was never found, so a new header goes at the end of the file, and
                ' every write rewrites the whole file.
                lines.Add("[" & section & "]")
                lines.Add(newline)
            End If
            System.IO.File.WriteAllLines(IniPath, lines, System.Text.Encoding.UTF8)
            Return value
        End SyncLock
    End Function

    Public Function ini_r(ByVal key As String, ByVal defaultstr As String, ByVal flag As Boolean) As String
        Return ini_r_w("", key, defaultstr, "", 0)
    End Function

    Public Function GetINI(ByVal key As String, ByVal defaultstr As String) As String
        Return ini_r_w("", key, defaultstr, "", 0)
    End Function

    Public Function ini_r_user(ByVal key As String, ByVal defaultstr As String, ByVal flag As Boolean) As String
        ' Account keys get the current account name as a prefix; account A with key x reads A_x.
        Return ini_r_w("", OL.name & "_" & key, defaultstr, "", 0)
    End Function

    Public Function ini_r_w_user(ByVal section As String, ByVal key As String, ByVal defaultstr As String, ByVal value As String, ByVal mode As Integer) As String
        Return ini_r_w(section, OL.name & "_" & key, defaultstr, value, mode)
    End Function

    Public Sub ini_w_user(ByVal key As String, ByVal value As String)
        ini_r_w("", OL.name & "_" & key, "", value, 1)
    End Sub

End Module
