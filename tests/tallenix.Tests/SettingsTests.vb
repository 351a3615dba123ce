''' <summary>
''' Exercises the settings store and the page-text helpers as direct calls. INI keys round-trip
''' case-insensitively with line breaks intact, and per-user keys carry the player-name prefix.
''' Query strings are percent-encoded per field. Marker and number extraction pulls values out of
''' fetched HTML.
''' </summary>
<Collection("app")>
Public Class SettingsTests
    Private ReadOnly app As AppFixture

    Public Sub New(ByVal app As AppFixture)
        Me.app = app
    End Sub

    <Fact>
    Public Sub KeysAreCaseInsensitiveAndValuesKeepLineBreaks()
        ' The CRLFs and a path containing \n check that the stored value is neither split into
        ' lines nor unescaped on the way back.
        Dim value As String = vbCrLf & "第一行" & vbCrLf & "c:\temp\new" & vbCrLf
        ini_r_w("", "Test_Round_Trip", "", value, 1)
        Assert.Equal(value, ini_r("test_round_trip", "", False))
        ini_r_w("", "TEST_ROUND_TRIP", "", "2", 1)
        Assert.Equal("2", GetINI("Test_Round_Trip", ""))
        ' Rewriting the key with different casing replaces the single existing line instead of
        ' adding a second one.
        Assert.Equal(1, IO.File.ReadAllLines(IniPath).Count(Function(l) l.ToLower.StartsWith("test_round_trip=")))
        Assert.Equal("默认", ini_r("no_such_key", "默认", False))
        ini_w_user("Test_User", "乙")
        ' The per-user write is read back under the player name, an underscore and the key.
        Assert.Equal("乙", ini_r(OL.name & "_test_user", "", False))
        Assert.Equal("乙", ini_r_w_user("", "TEST_USER", "", "", 0))
    End Sub

    <Fact>
    Public Sub UrlEncodingIsGB2312AndKeepsTheQueryShape()
        Assert.Equal("%b4%f3%bc%d2+%ba%c3", URLEncode("大家 好"))
        ' Only the values are encoded: the = and & between fields stay as they are, while the =
        ' inside x's value becomes %3d.
        Assert.Equal("my=%cd%e6%bc%d2%bc%d7&id=%c9%d9%c1%d6&x=a%3db", UrlEncodeData("my=玩家甲&id=少林&x=a=b"))
        OL.towho = ""
        ' An empty towho still yields a to= value, with the same bytes the first assertion gives
        ' for 大家.
        Assert.Equal("my=%cd%e6%bc%d2%bc%d7&to=%b4%f3%bc%d2", DataForMat("my=%NAME%&to=%towho%"))
        Assert.Equal("", DataForMat(""))
    End Sub

    <Fact>
    Public Sub MarkersAndNumbersAreFoundInPages()
        Dim html As String = "<b>您现在达到千层塔：第<font color=red>12</font>层</b>"
        Assert.Equal("<font color=red>12", Get_Str_html(html, "您现在达到千层塔：第", "您现在达到千层塔：第", "</font>层</b>", 30))
        Assert.Equal("12", Separation2(Get_Str_html(html, "您现在达到千层塔：第", "您现在达到千层塔：第", "</font>层</b>", 30)))
        ' The same 18-character span comes back empty when the limit argument is 5 instead of 30.
        Assert.Equal("", Get_Str_html(html, "千层塔", "第", "</font>层</b>", 5))
        Assert.Equal("", Get_Str_html(html, "万层塔", "第", "</font>", 30))
        Assert.Equal("5", Separation(" 5秒"))
        ' Only the first number is taken, decimal point included, and the later 20 is ignored.
        Assert.Equal("1000.5", Separation("体力：</td><td>1000.5</td><td>内力：</td><td>20"))
        Assert.Equal("", Separation("没有数"))
    End Sub
End Class
