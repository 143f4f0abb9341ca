''' <summary>
''' Checks that the menu's b_end and closing the main window both ask before ending: Cancel keeps
''' the window shown, and OK hides it.
''' </summary>
Public Class EndTests
    Inherits ProgramTest

    <Fact>
    Public Sub EndAsksAndCancelLeavesTheProgramOpen()
        NewData()
        Dim main = Start()
        Assert.Equal({"アプリケーションを終了しますがよろしいですか？"}, Answer(DialogResult.Cancel, AddressOf Child(Of 住所録.menu)().b_end.PerformClick))
        Assert.Equal({"アプリケーションを終了しますがよろしいですか？"}, Answer(DialogResult.Cancel, AddressOf main.Close))
        Assert.True(main.Visible)

        Assert.Equal({"アプリケーションを終了しますがよろしいですか？"}, Answer(DialogResult.OK, AddressOf main.Close))
        Assert.False(main.Visible)
    End Sub
End Class
