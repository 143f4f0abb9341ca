''' <summary>
''' Drives the 一覧 form, opened from the menu's b_003, against people whose card flags are set
''' straight in kanri, then reads the flags back. A year's flag sits at position year − 2004 of a
''' 40-character column. h_001, h_002 and h_003 each lay the grid out in their own way once h_004
''' shows it. A click on a cell toggles that flag and colours it as pending, and h_005 writes the
''' changes after an OK. While a change is pending, the buttons tried here ask before going on.
''' </summary>
Public Class CardTests
    Inherits ProgramTest

    ''' <summary>Position of a year's flag in 年賀, 暑中, 残暑 and 寒中: 1 for 2005.</summary>
    Private Shared ReadOnly ThisYear As Integer = Date.Now.Year - 2004

    ''' <summary>
    ''' Person i is 人i with 管理ID i, as AddPeople numbers them, and a count of 0 leaves kanri empty.
    ''' </summary>
    Private Function OpenList(ByVal count As Integer) As 一覧
        NewData()
        AddPeople(Enumerable.Range(1, count).Select(Function(i) "人" & i).ToArray())
        Start()
        Child(Of 住所録.menu)().b_003.PerformClick()
        Return Child(Of 一覧)()
    End Function

    ''' <summary>
    ''' Gives one string per person in 管理ID order, so index 0 is 人1; kind goes into the SQL as a
    ''' column name.
    ''' </summary>
    Private Function Flags(ByVal kind As String) As List(Of String)
        Return Query("SELECT " & kind & " FROM kanri ORDER BY 管理ID")
    End Function

    ''' <summary>40 flags, all 0 but a 1 at each position given.</summary>
    Private Shared Function Ones(ParamArray positions() As Integer) As String
        ' Positions count from 1: Ones(2) is a 0, a 1, then 38 zeros, and Ones() is 40 zeros.
        Return String.Concat(Enumerable.Range(1, 40).Select(Function(p) If(positions.Contains(p), "1", "0")))
    End Function

    <Fact>
    Public Sub ListsTheYearsFrom2005ToNextYearAndTheFourKinds()
        Dim list = OpenList(0)
        ' Range(2005, Year − 2003) runs from 2005 to next year: in 2025 that is 22 entries, 2005
        ' to 2026.
        Assert.Equal(Enumerable.Range(2005, Date.Now.Year - 2003).Select(Function(y) y.ToString()), list.CB_001.Items.Cast(Of Object)().Select(Function(y) y.ToString()))
        Assert.Equal(Date.Now.Year.ToString(), list.CB_001.Text)
        Assert.Equal({"年賀状", "暑中見舞い", "残暑見舞い", "寒中見舞い"}, list.CB_002.Items.Cast(Of String)())
        Assert.Equal("年賀状", list.CB_002.Text)
    End Sub

    <Fact>
    Public Sub CardCheckColoursNamesAndWritesOnlyTheChangedFlags()
        Dim list = OpenList(6)
        ' 人2 is flagged for this year and next year; this year is the default in CB_001, so 人2's
        ' cell shows Aqua and 人1's White.
        Query("UPDATE kanri SET 年賀 = '" & Ones(ThisYear, ThisYear + 1) & "' WHERE 管理ID = 2")
        list.h_001.PerformClick()
        list.h_004.PerformClick()
        ' Names fill the grid row by row, so six people take two rows and Cells(1) of row 0 is 人2.
        Assert.Equal({"人1", "人2", "人3", "人4", "人5", "人6"}, Names(list.DGV2))
        Assert.Equal(2, list.DGV2.Rows.Count)
        Assert.Equal(Color.Aqua, list.DGV2.Rows(0).Cells(1).Style.BackColor)
        Assert.Equal(Color.White, list.DGV2.Rows(0).Cells(0).Style.BackColor)

        ' Each click flips one name: 人1 turns Pink, as pending on, and 人2 White, as pending off.
        ClickCell(list.DGV2, 0, 0)
        ClickCell(list.DGV2, 1, 0)
        Assert.Equal({Color.Pink, Color.White}, {list.DGV2.Rows(0).Cells(0).Style.BackColor, list.DGV2.Rows(0).Cells(1).Style.BackColor})
        Assert.Equal({"変更しますが、よろしいですか？"}, Answer(DialogResult.OK, AddressOf list.h_005.PerformClick))
        ' Only the shown year is written: 人2 keeps its next-year flag, and the people not clicked
        ' stay all zero.
        Assert.Equal({Ones(ThisYear), Ones(ThisYear + 1), Ones(), Ones(), Ones(), Ones()}, Flags("年賀"))
        Assert.Equal({Color.Aqua, Color.White}, {list.DGV2.Rows(0).Cells(0).Style.BackColor, list.DGV2.Rows(0).Cells(1).Style.BackColor})
    End Sub

    <Fact>
    Public Sub AClickedNameIsLeftUnselectedSoItsColourShows()
        Dim list = OpenList(2)
        list.h_001.PerformClick()
        list.h_004.PerformClick()
        ' Presses the mouse for real, rather than through ClickCell: the grid's own down, click
        ' and up handlers run at a point 5 pixels inside the cell.
        Dim cell = list.DGV2.GetCellDisplayRectangle(1, 0, False)
        Dim press As New MouseEventArgs(MouseButtons.Left, 1, cell.X + 5, cell.Y + 5, 0)
        For Each handler In {"OnMouseDown", "OnMouseClick", "OnMouseUp"}
            GetType(DataGridView).GetMethod(handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(list.DGV2, {press})
        Next
        Application.DoEvents()
        Assert.Equal(Color.Pink, list.DGV2.Rows(0).Cells(1).Style.BackColor)
        ' No cell stays selected, so the selection highlight does not hide the Pink.
        Assert.Empty(list.DGV2.SelectedCells)
    End Sub

    <Fact>
    Public Sub YearListTogglesAndWritesTheYearOnly()
        Dim list = OpenList(2)
        Query("UPDATE kanri SET 暑中 = '" & Ones(ThisYear) & "' WHERE 管理ID = 1")
        list.h_002.PerformClick()
        list.h_004.PerformClick()
        ' Row 0 is 人1: its number and name, then ○ or × for 年賀, 暑中, 残暑 and 寒中 in the chosen year.
        Assert.Equal({"1", "人1", "×", "○", "×", "×"}, Enumerable.Range(0, 6).Select(Function(c) CStr(list.DGV2.Rows(0).Cells(c).Value)))

        ' Cell (2,1) sets 人2's 年賀 and cell (3,0) clears 人1's 暑中.
        ClickCell(list.DGV2, 2, 1)
        ClickCell(list.DGV2, 3, 0)
        Assert.Equal({"×", "○"}, {list.DGV2.Rows(0).Cells(3).Value, list.DGV2.Rows(1).Cells(2).Value})
        Assert.Equal(Color.Pink, list.DGV2.Rows(1).Cells(2).Style.BackColor)
        Answer(DialogResult.OK, AddressOf list.h_005.PerformClick)
        ' Each edit reaches its own column at ThisYear only.
        Assert.Equal({Ones(), Ones(ThisYear)}, Flags("年賀"))
        Assert.Equal({Ones(), Ones()}, Flags("暑中"))
    End Sub

    <Fact>
    Public Sub KindListShowsSevenYearsAndWritesThatWindowOnly()
        Dim list = OpenList(1)
        ' Sets flags six years back and next year: in 2025, that is positions 15 and 22.
        Query("UPDATE kanri SET 残暑 = '" & Ones(ThisYear - 6, ThisYear + 1) & "'")
        list.h_003.PerformClick()
        list.CB_002.SelectedIndex = 2
        list.h_004.PerformClick()
        ' Columns 2 to 8 run from this year down to six years before, so next year has no column.
        Assert.Equal(Enumerable.Range(0, 7).Select(Function(i) (Date.Now.Year - i).ToString()), Enumerable.Range(2, 7).Select(Function(c) list.DGV2.Columns(c).Name))
        Assert.Equal({"×", "×", "×", "×", "×", "×", "○"}, Enumerable.Range(2, 7).Select(Function(c) CStr(list.DGV2.Rows(0).Cells(c).Value)))

        ' Column 8 is six years back and column 3 is last year: the first flag is cleared and the
        ' second set.
        ClickCell(list.DGV2, 8, 0)
        ClickCell(list.DGV2, 3, 0)
        Answer(DialogResult.OK, AddressOf list.h_005.PerformClick)
        ' The next-year flag, outside the shown window, is kept: in 2025 the result is positions
        ' 20 and 22.
        Assert.Equal({Ones(ThisYear - 1, ThisYear + 1)}, Flags("残暑"))
    End Sub

    <Fact>
    Public Sub KindListBefore2011ShowsOnlyTheYearsFrom2005()
        Dim list = OpenList(1)
        Query("UPDATE kanri SET 年賀 = '" & Ones(1, 4) & "'")
        list.h_003.PerformClick()
        ' Index 2 is 2007, since the year list starts at 2005.
        list.CB_001.SelectedIndex = 2
        list.h_004.PerformClick()
        ' The columns for years before 2005 stay blank, and the 2008 flag at position 4 has no
        ' column.
        Assert.Equal({"2007", "2006", "2005", "", "", "", ""}, Enumerable.Range(2, 7).Select(Function(c) list.DGV2.Columns(c).Name))
        Assert.Equal({"×", "×", "○", "", "", "", ""}, Enumerable.Range(2, 7).Select(Function(c) CStr(list.DGV2.Rows(0).Cells(c).Value)))

        ClickCell(list.DGV2, 2, 0)
        ClickCell(list.DGV2, 4, 0)
        Answer(DialogResult.OK, AddressOf list.h_005.PerformClick)
        ' 2007 is set at position 3 and 2005 cleared, while 2008 stays.
        Assert.Equal({Ones(3, 4)}, Flags("年賀"))
    End Sub

    <Fact>
    Public Sub UnsavedEditsAreKeptOnCancelAndDroppedOnOk()
        Dim list = OpenList(1)
        list.h_002.PerformClick()
        list.h_004.PerformClick()
        ClickCell(list.DGV2, 2, 0)
        Dim menu = Child(Of 住所録.menu)()
        ' Each of these asks while an edit is pending; Cancel keeps the edit and leaves 一覧 shown.
        For Each choice As Button In {list.h_001, list.h_003, list.h_004, list.h_006, menu.b_001, menu.b_002}
            Assert.Equal({"編集中のデータがありますが、よろしいですか？"}, Answer(DialogResult.Cancel, AddressOf choice.PerformClick))
            Assert.Equal("○", list.DGV2.Rows(0).Cells(2).Value)
            Assert.True(list.Visible)
        Next

        ' OK drops the edit, and the stored × shows again.
        Answer(DialogResult.OK, AddressOf list.h_004.PerformClick)
        Assert.Equal("×", list.DGV2.Rows(0).Cells(2).Value)
        Assert.Empty(Answer(DialogResult.OK, AddressOf list.h_003.PerformClick))
        list.h_004.PerformClick()
        ClickCell(list.DGV2, 2, 0)
        ' OK here leaves 一覧 for 検索 without writing, so the flags stay all zero.
        Assert.Equal({"編集中のデータがありますが、よろしいですか？"}, Answer(DialogResult.OK, AddressOf menu.b_002.PerformClick))
        Assert.False(list.Visible)
        Assert.Equal({"人1"}, Names(Child(Of 検索)().DGV1))
        Assert.Equal({Ones()}, Flags("年賀"))
    End Sub
End Class
