''' <summary>
''' Drives New_F, opened empty from the menu's b_001 or filled by a click on a 検索 row, and then
''' checks kanri. Saving asks first in both tests, and only OK writes. The ID box shows the next
''' 管理ID for a new entry.
''' </summary>
Public Class EntryTests
    Inherits ProgramTest

    <Fact>
    Public Sub NewEntrySavesOnOkOnlyAndShowsTheNextId()
        NewData()
        AddPeople("山田太郎")
        Start()
        Child(Of 住所録.menu)().b_001.PerformClick()
        Dim form = Child(Of New_F)()
        ' With one person stored, the new entry's ID is 2.
        Assert.Equal("2", form.d_001.Text)
        form.d_002.Text = "鈴木花子"
        form.d_003.Text = "7100033"
        form.d_004.Text = "岡山県岡山市北区1-2"
        form.d_005.Text = "0862223333"
        form.d_006.Text = "19800512"
        form.d_007.Text = "友人"
        Assert.Equal({"登録しますがよろしいですか？"}, Answer(DialogResult.Cancel, AddressOf form.b_001.PerformClick))
        ' Cancel writes nothing, so kanri still holds one row.
        Assert.Equal({"1"}, Query("SELECT COUNT(*) FROM kanri"))

        Assert.Equal({"登録しますがよろしいですか？"}, Answer(DialogResult.OK, AddressOf form.b_001.PerformClick))
        Assert.Equal({"鈴木花子|7100033|岡山県岡山市北区1-2|0862223333|19800512|友人|0"},
                     Query("SELECT 名前||'|'||郵便番号||'|'||住所||'|'||電話番号||'|'||生年月日||'|'||メモ||'|'||削除フラグ FROM kanri WHERE 管理ID = 2"))
        ' After a save, the form clears for another entry and the ID moves on to 3.
        Assert.Equal("", form.d_002.Text)
        Assert.Equal("3", form.d_001.Text)

        form.b_002.PerformClick()
        Assert.False(form.Visible)
    End Sub

    <Fact>
    Public Sub EditWritesTheChangesAndDeleteHidesThePerson()
        NewData()
        AddPeople("山田太郎", "鈴木花子")
        Start()
        Child(Of 住所録.menu)().b_002.PerformClick()
        ClickCell(Child(Of 検索)().DGV1, 0, 1)
        Dim form = Child(Of New_F)()
        Assert.Equal({"2", "鈴木花子", "19800512"}, {form.d_001.Text, form.d_002.Text, form.d_006.Text})
        ' The form is filled with Set1.cnAcs left as Nothing.
        Assert.Null(Set1.cnAcs)
        form.d_002.Text = "佐藤花子"
        Assert.Equal({"登録しますがよろしいですか？"}, Answer(DialogResult.OK, AddressOf form.b_001.PerformClick))
        Assert.False(form.Visible)
        Assert.Equal({"山田太郎", "佐藤花子"}, Names(Child(Of 検索)().DGV1))

        ClickCell(Child(Of 検索)().DGV1, 0, 0)
        form = Child(Of New_F)()
        ' Checking d_008 marks the person deleted: after the save they drop out of 検索 and out of
        ' 一覧's h_002 list.
        form.d_008.Checked = True
        Answer(DialogResult.OK, AddressOf form.b_001.PerformClick)
        Assert.Equal({"佐藤花子"}, Names(Child(Of 検索)().DGV1))
        Child(Of 住所録.menu)().b_003.PerformClick()
        Dim list = Child(Of 一覧)()
        list.h_002.PerformClick()
        list.h_004.PerformClick()
        Assert.Equal({"佐藤花子"}, Names(list.DGV2))
    End Sub
End Class
