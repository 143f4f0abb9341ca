''' <summary>
''' Set1.nz gives the default for DBNull, Nothing and empty text, and otherwise trims the text.
''' </summary>
Public Class RulesTests

    <Fact>
    Public Sub NzGivesTheDefaultForNullAndEmptyAndTrimsText()
        Assert.Equal(0, Set1.nz(DBNull.Value, 0))
        Assert.Equal("-", Set1.nz(Nothing, "-"))
        Assert.Equal("-", Set1.nz("", "-"))
        Assert.Equal("山田", Set1.nz(" 山田 ", "-"))
    End Sub
End Class
