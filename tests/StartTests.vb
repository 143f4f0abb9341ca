Public Class StartTests
    Inherits ProgramTest

    <Fact>
    Public Sub SplashThenMainWindow()
        NewData()
        Dim top = 住所録.My.MyProject.Forms.TOP
        top.Show()
        Dim until = Date.Now.AddSeconds(10)
        While Not 住所録.My.MyProject.Forms.MainForm.Visible AndAlso Date.Now < until
            Application.DoEvents()
        End While
        Assert.False(top.Visible)
        Assert.Equal({"メニュー", "メイン画面", "お知らせ"}, 住所録.My.MyProject.Forms.MainForm.MdiChildren.Where(Function(f) f.Visible).Select(Function(f) f.Text))
        Assert.False(Child(Of Main_F)().V_001.Visible)
        住所録.My.MyProject.Forms.TOP = Nothing
    End Sub

    <Fact>
    Public Sub ConnectSaysWhyItFailsOnAMissingFileAndCreatesNone()
        NewData()
        Set1.SYSTEM_MDBPATH = Data & "-missing"
        Dim connected As Boolean = True
        Assert.Single(Answer(DialogResult.OK, Sub() connected = Set1.DBAcsConnect()))
        Assert.False(connected)
        Assert.False(IO.File.Exists(Set1.SYSTEM_MDBPATH))
        Assert.True(Set1.DBAcsClose())
    End Sub
End Class

Public Class SecondCopyTests
    Inherits ProgramTest

    <Fact>
    Public Sub ASecondCopySaysSoAndEnds()
        NewData()
        Dim folder = AppDomain.CurrentDomain.BaseDirectory
        IO.File.Copy(Data, IO.Path.Combine(folder, "data"), True)
        Dim copy As New ProcessStartInfo("mono", "part.exe") With {.WorkingDirectory = folder, .UseShellExecute = False}
        Dim first = Process.Start(copy)
        ' The splash shows once the first copy has looked for others.
        Process.Start("xdotool", "search --sync --onlyvisible --name ^Form1$").WaitForExit(30000)
        ' A box that an earlier test answered here stays on the screen, named as the program, until this process handles its events.
        Application.DoEvents()
        Dim second = Process.Start(copy)
        ' Its box is the one window named after the program; a press of Return answers it, once the box takes keys.
        Dim until = Date.Now.AddSeconds(30)
        While Not second.WaitForExit(500) AndAlso Date.Now < until
            Process.Start("xdotool", "search --onlyvisible --name ^part$ key --window %1 Return").WaitForExit()
        End While
        Try
            Assert.True(second.HasExited)
            Assert.False(first.HasExited)
        Finally
            For Each started In {first, second}
                If Not started.HasExited Then started.Kill()
            Next
            IO.File.Delete(IO.Path.Combine(folder, "data"))
        End Try
    End Sub
End Class
