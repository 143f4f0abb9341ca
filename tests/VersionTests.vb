''' <summary>
''' Starts on a version 1.00 file whose 生年月日 is an INTEGER column. It checks that the menu refuses
''' b_001 to b_003 until Main_F's V_001 is pressed. It also checks that the update sets 1.01 and
''' stores birthdays as text.
''' </summary>
Public Class VersionTests
    Inherits ProgramTest

    <Fact>
    Public Sub UpgradeFrom100MakesTheBirthdayTextAndHidesTheButton()
        NewData("UPDATE バージョン SET バージョン情報 = '1.00'", "ALTER TABLE kanri DROP COLUMN 生年月日", "ALTER TABLE kanri ADD COLUMN 生年月日 INTEGER")
        AddPeople("山田太郎")
        Start()
        Dim menu = Child(Of 住所録.menu)()
        For Each choice As Button In {menu.b_001, menu.b_002, menu.b_003}
            Assert.Equal({"バージョンが古いのでアップデートを行ってください。"}, Answer(DialogResult.OK, AddressOf choice.PerformClick))
        Next
        Assert.Equal({"メニュー", "メイン画面", "お知らせ"}, 住所録.My.MyProject.Forms.MainForm.MdiChildren.Where(Function(f) f.Visible).Select(Function(f) f.Text))

        Dim main = Child(Of Main_F)()
        Assert.True(main.V_001.Visible)
        Assert.Equal({"バージョンアップが完了しました。"}, Answer(DialogResult.OK, AddressOf main.V_001.PerformClick))
        ' Once pressed, V_001 hides, and it stays hidden on a fresh start as well.
        Assert.False(main.V_001.Visible)
        Assert.Equal({"1.01"}, Query("SELECT バージョン情報 FROM バージョン"))
        Assert.Equal({"text|19800512"}, Query("SELECT typeof(生年月日)||'|'||生年月日 FROM kanri"))

        住所録.My.MyProject.Forms.MainForm = Nothing
        Start()
        Assert.False(Child(Of Main_F)().V_001.Visible)
        Child(Of 住所録.menu)().b_001.PerformClick()
        Dim form = Child(Of New_F)()
        form.d_002.Text = "鈴木花子"
        ' Stored as text, a birthday with a leading zero keeps that zero.
        form.d_006.Text = "0512"
        Answer(DialogResult.OK, AddressOf form.b_001.PerformClick)
        Assert.Equal({"0512"}, Query("SELECT 生年月日 FROM kanri WHERE 管理ID = 2"))
    End Sub
End Class
