''' <summary>
''' Checks that without a database connection string the user-data layer stays inert. The player
''' name is still set, reads return empty strings, loading fails, writes to unknown columns change
''' nothing, and conn stays Nothing.
''' </summary>
<Collection("app")>
Public Class UserDataTests
    Private ReadOnly app As AppFixture

    Public Sub New(ByVal app As AppFixture)
        Me.app = app
    End Sub

    <Fact>
    Public Sub StartWithoutConnectionStringRunsOnWithAnEmptyUserMap()
        Assert.Equal("", ini_r("jh_dbconn", "x", False))
        Assert.True(app.UI(Function() app.Chat.Visible))
        Assert.Equal(OL.name, userdata.jh_name)
        Assert.Equal("", userdata.ReadData("jh_pass"))
        Assert.False(userdata.Load_userdata(OL.name))
        Assert.Null(conn)
    End Sub

    <Fact>
    Public Sub WritingAnUnknownColumnLeavesTheDatabaseAlone()
        userdata.WriteData("no_such_column", "x")
        Assert.Equal("", userdata.ReadData("no_such_column"))
        Assert.Null(conn)
    End Sub
End Class
