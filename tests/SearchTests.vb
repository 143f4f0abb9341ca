''' <summary>
''' Drives 検索, opened from the menu's b_002, over three people, of whom 管理ID 3 is marked deleted and
''' is not listed. RB1, RB2 and RB3 choose search by ID, by part of the name or by address, and
''' SB_001 runs the search. A click on a row fills 検索_下右 with that person's details. Its i_002
''' button shows four years of card flags in a message box.
''' </summary>
Public Class SearchTests
    Inherits ProgramTest

    Private Function OpenSearch() As 検索
        NewData()
        AddPeople("山田太郎", "鈴木花子", "田中一郎")
        Query("UPDATE kanri SET 削除フラグ = 1 WHERE 管理ID = 3")
        Start()
        Child(Of 住所録.menu)().b_002.PerformClick()
        Return Child(Of 検索)()
    End Function

    <Fact>
    Public Sub ListsThoseNotDeletedAndFindsByPartOfTheName()
        Dim search = OpenSearch()
        Assert.Equal({"山田太郎", "鈴木花子"}, Names(search.DGV1))
        search.RB2.Checked = True
        ' Of those listed, only 山田太郎 contains 田, so a partial match keeps one row.
        search.d_002.Text = "田"
        search.SB_001.PerformClick()
        Assert.Equal({"山田太郎"}, Names(search.DGV1))

        search.b_001.PerformClick()
        ' b_001 hides 検索 together with 条件_下左 and 検索_下右.
        Assert.Empty(住所録.My.MyProject.Forms.MainForm.MdiChildren.Where(Function(f) f.Visible AndAlso (TypeOf f Is 検索 OrElse TypeOf f Is 条件_下左 OrElse TypeOf f Is 検索_下右)))
    End Sub

    <Fact>
    Public Sub FindsByIdAndAddressListsAllWhenEmptyAndRejectsLettersInTheId()
        Dim search = OpenSearch()
        search.RB1.Checked = True
        search.d_001.Text = "2"
        search.SB_001.PerformClick()
        Assert.Equal({"鈴木花子"}, Names(search.DGV1))

        search.d_001.Text = ""
        search.RB3.Checked = True
        search.d_003.Text = "山田太郎町"
        search.SB_001.PerformClick()
        Assert.Equal({"山田太郎"}, Names(search.DGV1))
        ' The checked option's box is empty: the address is ignored, and the connection closed.
        search.RB1.Checked = True
        search.SB_001.PerformClick()
        Assert.Equal({"山田太郎", "鈴木花子"}, Names(search.DGV1))
        Assert.Null(Set1.cnAcs)

        search.d_003.Text = ""
        search.SB_001.PerformClick()
        Assert.Equal({"山田太郎", "鈴木花子"}, Names(search.DGV1))

        search.RB1.Checked = True
        search.d_001.Text = "abc"
        ' Letters in the ID box give one message and an empty grid.
        Assert.Single(Answer(DialogResult.OK, AddressOf search.SB_001.PerformClick))
        Assert.Empty(Names(search.DGV1))
    End Sub

    <Fact>
    Public Sub ARowClickShowsTheDetails()
        Dim search = OpenSearch()
        Query("UPDATE kanri SET メモ = '同級生' WHERE 管理ID = 2")
        ClickCell(search.DGV1, 2, 1)
        Dim details = Child(Of 検索_下右)()
        Assert.Equal("詳細情報－管理ID：2", details.Text)
        ' The birthday 19800512 is split into year, month and day; 〒 goes before the postcode and
        ' ℡ before the phone number.
        Assert.Equal({"鈴木花子　1980年05月12日", "〒7100033", "岡山県鈴木花子町", "℡：0862223333", "同級生"},
                     {details.T_001.Text, details.T_002.Text, details.T_003.Text, details.T_004.Text, details.T_005.Text})
        Assert.True(details.i_002.Visible)

        ' Gives 人1 an empty birthday and 人2 one with slashes, ten characters instead of eight.
        Query("UPDATE kanri SET 生年月日 = '' WHERE 管理ID = 1; UPDATE kanri SET 生年月日 = '1980/05/12' WHERE 管理ID = 2")
        ClickCell(search.DGV1, 2, 0)
        ' An empty birthday shows as zeros in every part.
        Assert.Equal("山田太郎　0000年00月00日", details.T_001.Text)
        ' The slashed birthday opens one message box and leaves Set1.cnAcs as Nothing.
        Assert.Single(Answer(DialogResult.OK, Sub() ClickCell(search.DGV1, 2, 1)))
        Assert.Null(Set1.cnAcs)
    End Sub

    <Fact>
    Public Sub CardListShowsNextYearAndTheThreeBefore()
        Dim search = OpenSearch()
        Dim year = Date.Now.Year
        ' In 2025, the first substr keeps 20 characters of 年賀, the 1 lands at 21 (this year), and
        ' the rest resumes at 22; 寒中 gets its 1 at 22, which is next year.
        Query("UPDATE kanri SET 年賀 = substr(年賀, 1, " & (year - 2005) & ") || '1' || substr(年賀, " & (year - 2003) & "), " &
              "寒中 = substr(寒中, 1, " & (year - 2004) & ") || '1' || substr(寒中, " & (year - 2002) & ") WHERE 管理ID = 1")
        ClickCell(search.DGV1, 2, 0)
        Dim texts = Answer(DialogResult.OK, AddressOf Child(Of 検索_下右)().i_002.PerformClick)
        ' The rows run from next year down to two years back, with one column for each of the four
        ' kinds.
        Assert.Equal({"　　 　　　年　暑　残　寒" & vbNewLine &
                      (year + 1) & "年　×　×　×　○" & vbNewLine &
                      year & "年　○　×　×　×" & vbNewLine &
                      (year - 1) & "年　×　×　×　×" & vbNewLine &
                      (year - 2) & "年　×　×　×　×" & vbNewLine}, texts)
    End Sub
End Class
