Public Class RulesTests

    <Fact>
    Public Sub ConnectFailsOnAMissingFileAndCreatesNone()
        Set1.SYSTEM_MDBPATH = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString())
        Assert.False(Set1.DBAcsConnect())
        Assert.False(IO.File.Exists(Set1.SYSTEM_MDBPATH))
        Assert.True(Set1.DBAcsClose())
    End Sub

    <Fact>
    Public Sub NzGivesTheDefaultForNullAndEmptyAndTrimsText()
        Assert.Equal(0, Set1.nz(DBNull.Value, 0))
        Assert.Equal("-", Set1.nz(Nothing, "-"))
        Assert.Equal("-", Set1.nz("", "-"))
        Assert.Equal("山田", Set1.nz(" 山田 ", "-"))
    End Sub
End Class
