''' <summary>
''' Shows and edits which postcards each record in the kanri table has, stored as one character per
''' year in the 年賀, 暑中, 残暑 and 寒中 text columns, through one grid that three buttons reshape into
''' three layouts. s_flag holds the layout: 1 lays out names five to a row coloured by one card type
''' and year, 2 lists each record with ○/× for all four types in one year, and 3 lists each record
''' with ○/× for one type over up to seven years ending at the selected year. A layout button only
''' reshapes DGV2; h_004 loads it through data_read, data_read2 or data_read3, cell clicks toggle
''' marks and set Set1.set_flag, and h_005 writes through the matching OK_ routine, which commits
''' and reloads. Index 0 of CB_001 is 2005, so a year's index plus one is the character position
''' read and written. Every button asks for confirmation while Set1.set_flag is 1.
''' </summary>
Public Class 一覧
    ''' <summary>
    ''' Stays 0 until a layout button is pressed, so h_004 and h_005 run nothing before then; 1, 2
    ''' and 3 pick the layout and which read and save routines run.
    ''' </summary>
    Dim s_flag As Integer = 0         'ハガキ種類
    ''' <summary>
    ''' Filled by data_read in read order, so entry k belongs to the grid cell at row k \ 5, column
    ''' k Mod 5; OK_001 walks it by that rule to find each record's cell.
    ''' </summary>
    Dim set_id(0) As String           'ID
    ''' <summary>
    ''' Holds a kanri column name chosen from CB_002, which is concatenated into the SQL text.
    ''' </summary>
    Dim s_data As String = ""         'ハガキ有無
    ''' <summary>
    ''' Current year as text; the year list runs to one past it and the layout-3 headers count back
    ''' from it.
    ''' </summary>
    Dim set_day As String = Date.Now.Year

    ''' <summary>
    ''' Switches to layout 1 without reading data; columns are unlabelled and headers hidden because
    ''' each cell holds one person's name rather than one field.
    ''' </summary>
    Private Sub h_001_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles h_001.Click
        Try
            '編集中？
            If Set1.set_flag = 1 Then
                Set1.ret_mes = MsgBox("編集中のデータがありますが、よろしいですか？", MsgBoxStyle.OkCancel)
                If Set1.ret_mes = MsgBoxResult.Cancel Then
                    Exit Sub
                End If
                ' Accepting discards the pending marks, so the flag is cleared before the grid is
                ' rebuilt.
                Set1.set_flag = 0
            End If

            '選択解除
            DGV2.ClearSelection()
            s_flag = 1
            ' Clearing rows leaves the grid empty in the new shape until h_004 loads it.
            DGV2.Rows.Clear()
            DGV2.ColumnHeadersVisible = False
            DGV2.RowHeadersVisible = False
            DGV2.AllowUserToResizeColumns = False
            DGV2.AllowUserToResizeRows = False
            DGV2.AllowUserToAddRows = False
            DGV2.AllowUserToDeleteRows = False
            DGV2.ColumnCount = 5
            DGV2.Columns(0).Width = 120
            DGV2.Columns(1).Width = 120
            DGV2.Columns(2).Width = 120
            DGV2.Columns(3).Width = 120
            DGV2.Columns(4).Width = 120

            DGV2.Columns(0).Name = "1"
            DGV2.Columns(1).Name = "1"
            DGV2.Columns(2).Name = "1"
            DGV2.Columns(3).Name = "1"
            DGV2.Columns(4).Name = "1"

            Label2.Visible = True
            ' The card-type choice is shown here because this layout colours the grid for one type
            ' at a time.
            CB_002.Visible = True

            L_001.Text = "ハガキチェック"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Reload button: rereads the current layout from the database, dropping unsaved marks once
    ''' confirmed.
    ''' </summary>
    Private Sub h_004_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles h_004.Click
        Try
            '編集中？
            If Set1.set_flag = 1 Then
                Set1.ret_mes = MsgBox("編集中のデータがありますが、よろしいですか？", MsgBoxStyle.OkCancel)
                If Set1.ret_mes = MsgBoxResult.Cancel Then
                    Exit Sub
                End If
                Set1.set_flag = 0
            End If

            If s_flag = 1 Then
                Call data_read()
            End If
            If s_flag = 2 Then
                Call data_read2()
            End If
            If s_flag = 3 Then
                Call data_read3()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Toggles the clicked cell's mark in memory only; nothing is written until h_005, and each
    ''' change sets Set1.set_flag so the buttons ask before discarding it.
    ''' </summary>
    Private Sub DGV2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV2.CellClick
        Try
            'ヘッダー行か？
            If e.RowIndex < 0 Then
                Exit Sub
            End If
            '1:ハガキチェック
            If s_flag = 1 Then
                'ハガキの登録あり？
                If DGV2.Rows(e.RowIndex).Cells(e.ColumnIndex).Value <> "" Then
                    ' Aqua marks a card stored as 1 and Pink one switched on here, so a click on
                    ' either turns it off (White), while a click on White turns it on as Pink;
                    ' OK_001 reads these three colours back as the flag.
                    If DGV2.Rows(e.RowIndex).Cells(e.ColumnIndex).Style.BackColor = Color.Aqua Or DGV2.Rows(e.RowIndex).Cells(e.ColumnIndex).Style.BackColor = Color.Pink Then
                        DGV2.Rows(e.RowIndex).Cells(e.ColumnIndex).Style.BackColor = Color.White
                        Set1.set_flag = 1
                    ElseIf DGV2.Rows(e.RowIndex).Cells(e.ColumnIndex).Style.BackColor = Color.White Then
                        DGV2.Rows(e.RowIndex).Cells(e.ColumnIndex).Style.BackColor = Color.Pink
                        Set1.set_flag = 1
                    End If

                    '選択解除
                    DGV2.ClearSelection()
                End If
            End If
            '2以上
            If s_flag >= 2 Then

                If DGV2.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = "○" Then
                    DGV2.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = "×"
                    ' Pink only shows the cell was changed; OK_002 and OK_003 save from the ○/×
                    ' text, not the colour.
                    DGV2.Rows(e.RowIndex).Cells(e.ColumnIndex).Style.BackColor = Color.Pink
                    Set1.set_flag = 1

                    '選択解除
                    DGV2.ClearSelection()
                ElseIf DGV2.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = "×" Then
                    DGV2.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = "○"
                    DGV2.Rows(e.RowIndex).Cells(e.ColumnIndex).Style.BackColor = Color.Pink
                    Set1.set_flag = 1

                    '選択解除
                    DGV2.ClearSelection()
                End If

            End If
            ' Mono selects the clicked cell only after CellClick, and a selected cell is painted
            ' White; clearing again once the click is done shows the cell's own colour.
            BeginInvoke(New MethodInvoker(AddressOf DGV2.ClearSelection))

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Fills the year list and selects the current year; the selected index plus one is the
    ''' character position every query uses, e.g. index 0 (2005) gives position 1 and index 2 (2007)
    ''' gives position 3.
    ''' </summary>
    Private Sub 一覧_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim yy As String = 2005

        Try
            ' yy is text; the loop stops once it equals set_day + 2, so the last item added is the
            ' year after set_day.
            Do Until yy = set_day + 2
                CB_001.Items.Add(yy)
                yy += 1
            Loop
            ' The second-to-last item is the current year.
            CB_001.SelectedIndex = CB_001.Items.Count - 2

            ' The order of these items must match the Select Case blocks that map SelectedIndex 0
            ' to 3 onto 年賀, 暑中, 残暑 and 寒中.
            CB_002.Items.Add("年賀状")
            CB_002.Items.Add("暑中見舞い")
            CB_002.Items.Add("残暑見舞い")
            CB_002.Items.Add("寒中見舞い")
            CB_002.SelectedIndex = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Closes the form after the same confirmation; unsaved marks are dropped.
    ''' </summary>
    Private Sub h_006_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles h_006.Click
        Try
            '編集中？
            If Set1.set_flag = 1 Then
                Set1.ret_mes = MsgBox("編集中のデータがありますが、よろしいですか？", MsgBoxStyle.OkCancel)
                If Set1.ret_mes = MsgBoxResult.Cancel Then
                    Exit Sub
                End If
                Set1.set_flag = 0
            End If

            Close()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Save button: asks only when marks are pending, clears the flag, then runs the writer for the
    ''' current layout; with nothing pending it still runs, and each writer skips records whose
    ''' stored characters already match.
    ''' </summary>
    Private Sub h_005_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles h_005.Click
        Try
            '編集中？
            If Set1.set_flag = 1 Then
                Set1.ret_mes = MsgBox("変更しますが、よろしいですか？", MsgBoxStyle.OkCancel)
                If Set1.ret_mes = MsgBoxResult.Cancel Then
                    Exit Sub
                End If
                Set1.set_flag = 0
            End If

            If s_flag = 1 Then
                Call OK_001()
            End If
            If s_flag = 2 Then
                Call OK_002()
            End If
            If s_flag = 3 Then
                Call OK_003()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        Finally
        End Try
    End Sub


    ''' <summary>
    ''' Reads layout 1: every undeleted record in 管理ID order, names five to a row, each cell Aqua
    ''' when the selected type's character for the selected year is 1 and White otherwise, and
    ''' rebuilds set_id so OK_001 can map cells back to IDs.
    ''' </summary>
    Public Sub data_read()
        '1:ハガキチェック表示
        Dim nRet As Integer
        Dim nCnt As Integer
        Dim nCnt2 As Integer
        Dim blnRet As Boolean = False
        Dim ret As Integer
        Dim nMonth As Integer
        Dim str_data(4) As String
        Dim str_data2(4) As String
        Try
            nCnt = 0
            nCnt2 = 0
            ret = 0
            DGV2.Rows.Clear()
            ' When no connection can be made, End stops the whole application, not only this
            ' method.
            blnRet = Set1.DBAcsConnect()
            If Not blnRet Then
                End
            End If

            myCommand.Connection = cnAcs
            myCommand.CommandTimeout = 20
            ' The transaction is not committed here; Finally closes the connection through
            ' DBAcsClose.
            trn = cnAcs.BeginTransaction(IsolationLevel.ReadCommitted)
            myCommand.Transaction = trn

            'データ読込み
            Select Case CB_002.SelectedIndex
                Case 0
                    s_data = "年賀"
                Case 1
                    s_data = "暑中"
                Case 2
                    s_data = "残暑"
                Case 3
                    s_data = "寒中"
            End Select
            nMonth = CB_001.SelectedIndex + 1
            ' Mid takes the one character at the selected year's position from the chosen type
            ' column, e.g. SelectedIndex 2 with 年賀 gives Mid(年賀,3,1).
            myCommand.CommandText = "SELECT 管理ID,名前,Mid(" + s_data + "," + nMonth.ToString + ",1) FROM kanri WHERE 削除フラグ = False Order By 管理ID"
            dr = myCommand.ExecuteReader
            nCnt = 0
            str_data(0) = ""
            str_data(1) = ""
            str_data(2) = ""
            str_data(3) = ""
            str_data(4) = ""
            If dr.HasRows Then
                While dr.Read
                    ' set_id is resized on each record, so after the loop its upper bound is the
                    ' record count minus one; nCnt2 counts all records while nCnt counts within
                    ' the current row.
                    ReDim Preserve set_id(nCnt2)
                    str_data(nCnt) = Set1.nz(dr("名前"), "")
                    str_data2(nCnt) = Set1.nz(dr(2), "")
                    'ID
                    set_id(nCnt2) = Set1.nz(dr("管理ID"), "")
                    nCnt2 += 1
                    nCnt += 1

                    ' A full row of five: add it, colour each cell from its flag, then blank both
                    ' buffers so values cannot leak into the next row; ret is the index of the
                    ' grid row just added.
                    If nCnt = 5 Then

                        DGV2.Rows.Add(str_data(0), str_data(1), str_data(2), str_data(3), str_data(4))
                        nRet = 0
                        Do
                            '有効？
                            If str_data2(nRet) = "1" Then
                                DGV2.Rows(ret).Cells(nRet).Style.BackColor = Color.Aqua
                            Else
                                DGV2.Rows(ret).Cells(nRet).Style.BackColor = Color.White

                            End If

                            str_data(nRet) = ""
                            str_data2(nRet) = ""

                            nRet += 1
                        Loop Until nRet > 4
                        ret += 1
                        nCnt = 0
                    End If

                End While

                ' A final partial row: slots never filled are blank and come out White, e.g. 7
                ' records give row 0 full and row 1 with two names and three blanks.
                If nCnt <> 0 Then
                    DGV2.Rows.Add(str_data(0), str_data(1), str_data(2), str_data(3), str_data(4))
                    nRet = 0
                    Do
                        '有効？
                        If str_data2(nRet) = "1" Then
                            DGV2.Rows(ret).Cells(nRet).Style.BackColor = Color.Aqua
                        Else
                            DGV2.Rows(ret).Cells(nRet).Style.BackColor = Color.White

                        End If

                        str_data(nRet) = ""
                        str_data2(nRet) = ""

                        nRet += 1
                    Loop Until nRet > 4
                    ret += 1
                    nCnt = 0
                End If
                dr.Close()
            Else
                dr.Close()
            End If
            '選択解除
            DGV2.ClearSelection()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        Finally
            DBAcsClose()
        End Try
    End Sub


    ''' <summary>
    ''' Reads layout 2: one row per undeleted record with its ID, name and ○/× for each of the four
    ''' types at the selected year's position; only the character 1 gives ○, and anything else,
    ''' including a string too short to reach that position, gives ×.
    ''' </summary>
    Public Sub data_read2()
        '１：年度別一覧
        Dim nCnt As Integer
        Dim blnRet As Boolean = False
        Dim nMonth As Integer
        Dim str_data(4) As String

        Try
            nCnt = 0
            DGV2.Rows.Clear()
            blnRet = Set1.DBAcsConnect()
            If Not blnRet Then
                End
            End If

            myCommand.Connection = cnAcs
            myCommand.CommandTimeout = 20
            trn = cnAcs.BeginTransaction(IsolationLevel.ReadCommitted)
            myCommand.Transaction = trn

            'データ読込み
            nMonth = CB_001.SelectedIndex + 1
            ' Result columns 2 to 5 are the four types in the same order as grid columns 2 to 5,
            ' which OK_002 relies on when it reads the cells back; the その他 column is left empty.
            myCommand.CommandText = "SELECT 管理ID,名前,Mid(年賀," + nMonth.ToString + ",1),Mid(暑中," + nMonth.ToString + ",1),Mid(残暑," + nMonth.ToString + ",1),Mid(寒中," + nMonth.ToString + ",1) FROM kanri WHERE 削除フラグ = False Order By 管理ID"
            dr = myCommand.ExecuteReader
            nCnt = 0
            If dr.HasRows Then
                While dr.Read
                    '初期化
                    str_data(0) = "×"
                    str_data(1) = "×"
                    str_data(2) = "×"
                    str_data(3) = "×"
                    If Set1.nz(dr(2), "") = "1" Then
                        str_data(0) = "○"
                    End If
                    If Set1.nz(dr(3), "") = "1" Then
                        str_data(1) = "○"
                    End If
                    If Set1.nz(dr(4), "") = "1" Then
                        str_data(2) = "○"
                    End If
                    If Set1.nz(dr(5), "") = "1" Then
                        str_data(3) = "○"
                    End If
                    DGV2.Rows.Add(Set1.nz(dr("管理ID"), ""), Set1.nz(dr("名前"), ""), str_data(0), str_data(1), str_data(2), str_data(3))
                End While
                dr.Close()
            Else
                dr.Close()
            End If
            '選択解除
            DGV2.ClearSelection()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        Finally
            DBAcsClose()
        End Try
    End Sub

    ''' <summary>
    ''' Reads layout 3: for the selected type, up to seven years ending at the selected one, newest
    ''' on the left, with the year columns relabelled; cells for years before 2005 stay empty, which
    ''' OK_003 uses to know how many columns to save.
    ''' </summary>
    Public Sub data_read3()
        '2:月ハガキ別一覧表示
        Dim nCnt As Integer
        Dim nCnt2 As Integer
        Dim blnRet As Boolean = False
        Dim nMonth As Integer
        Dim str_data() As String
        Dim item_data As String
        Try
            nCnt = 0
            nCnt2 = 0
            ReDim str_data(6)
            item_data = ""
            DGV2.Rows.Clear()
            blnRet = Set1.DBAcsConnect()
            If Not blnRet Then
                End
            End If

            myCommand.Connection = cnAcs
            myCommand.CommandTimeout = 20
            trn = cnAcs.BeginTransaction(IsolationLevel.ReadCommitted)
            myCommand.Transaction = trn

            'データ読込み
            Select Case CB_002.SelectedIndex
                Case 0
                    s_data = "年賀"
                Case 1
                    s_data = "暑中"
                Case 2
                    s_data = "残暑"
                Case 3
                    s_data = "寒中"
            End Select
            nMonth = CB_001.SelectedIndex + 1
            'SQL
            nCnt = 0
            nCnt2 = 0
            ' Names of columns 2 to 8 are cleared first so labels left from an earlier, later year
            ' do not remain when fewer years are shown.
            Do
                DGV2.Columns(nCnt + 2).Name = ""
                nCnt += 1
            Loop Until nCnt = 6 + 1
            ' Past position 7 all seven columns are used, positions nMonth down to nMonth - 6;
            ' otherwise nMonth columns down to position 1, e.g. nMonth 3 (2007) gives positions 3,
            ' 2, 1 labelled 2007, 2006, 2005, and nMonth 7 still yields seven.
            If nMonth > 7 Then
                For nCnt = nMonth - 6 To nMonth
                    item_data += ",Mid(" + s_data + "," + (nMonth - nCnt2).ToString + ",1)"
                    ' The label is the selected year minus the offset, so column 2 is always the
                    ' selected year.
                    DGV2.Columns(nCnt2 + 2).Name = Int(CB_001.Items(CB_001.SelectedIndex)) - nCnt2
                    nCnt2 += 1
                Next
            Else
                For nCnt = 1 To nMonth
                    item_data += ",Mid(" + s_data + "," + (nMonth - nCnt2).ToString + ",1)"
                    DGV2.Columns(nCnt + 1).Name = Int(CB_001.Items(CB_001.SelectedIndex)) - nCnt2
                    nCnt2 += 1
                Next
            End If
            myCommand.CommandText = "SELECT 管理ID,名前" + item_data + " FROM kanri WHERE 削除フラグ = False Order By 管理ID"
            dr = myCommand.ExecuteReader
            nCnt = 0
            If dr.HasRows Then
                While dr.Read
                    '初期化
                    For nCnt = 0 To 6
                        str_data(nCnt) = ""
                    Next
                    ' The read follows the same branch as the query, so index nCnt + 2 never
                    ' passes the fields selected.
                    If nMonth > 7 Then
                        For nCnt = 0 To 6
                            If Set1.nz(dr(nCnt + 2), "") = "1" Then
                                str_data(nCnt) = "○"
                            Else
                                str_data(nCnt) = "×"
                            End If
                        Next

                    Else
                        For nCnt = 0 To nMonth - 1
                            If Set1.nz(dr(nCnt + 2), "") = "1" Then
                                str_data(nCnt) = "○"
                            Else
                                str_data(nCnt) = "×"
                            End If
                        Next
                    End If

                    ' All seven year slots are passed; those not set stay as the blanks written at
                    ' the start of the record.
                    DGV2.Rows.Add(Set1.nz(dr("管理ID"), ""), Set1.nz(dr("名前"), ""), str_data(0), str_data(1), str_data(2), str_data(3), str_data(4), str_data(5), str_data(6))
                End While
                dr.Close()
            Else
                dr.Close()
            End If

            '選択解除
            DGV2.ClearSelection()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        Finally
            DBAcsClose()
        End Try
    End Sub

    ''' <summary>
    ''' Switches to layout 2; the card-type list is hidden because all four types appear as columns,
    ''' and OK_002's SQL names the four columns itself.
    ''' </summary>
    Private Sub h_002_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles h_002.Click
        Try
            '編集中？
            If Set1.set_flag = 1 Then
                Set1.ret_mes = MsgBox("編集中のデータがありますが、よろしいですか？", MsgBoxStyle.OkCancel)
                If Set1.ret_mes = MsgBoxResult.Cancel Then
                    Exit Sub
                End If
                Set1.set_flag = 0
            End If


            '選択解除
            DGV2.ClearSelection()
            s_flag = 2
            DGV2.Rows.Clear()
            DGV2.ColumnHeadersVisible = True
            DGV2.RowHeadersVisible = True
            DGV2.RowHeadersVisible = False
            DGV2.AllowUserToResizeColumns = False
            DGV2.AllowUserToResizeRows = False
            DGV2.AllowUserToAddRows = False
            DGV2.AllowUserToDeleteRows = False
            DGV2.ColumnCount = 7
            DGV2.Columns(0).Width = 60
            DGV2.Columns(1).Width = 120
            DGV2.Columns(2).Width = 60
            DGV2.Columns(3).Width = 60
            DGV2.Columns(4).Width = 60
            DGV2.Columns(5).Width = 60
            DGV2.Columns(6).Width = 163

            DGV2.Columns(0).Name = "ID"
            DGV2.Columns(1).Name = "名前"
            DGV2.Columns(2).Name = "年賀"
            DGV2.Columns(3).Name = "暑中"
            DGV2.Columns(4).Name = "残暑"
            DGV2.Columns(5).Name = "寒中"
            DGV2.Columns(6).Name = "その他"

            Label2.Visible = False
            CB_002.Visible = False


            L_001.Text = "年度別一覧"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Switches to layout 3; the year labels start from the current year here, and data_read3
    ''' relabels them from the selected year when it loads.
    ''' </summary>
    Private Sub h_003_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles h_003.Click
        Try
            '編集中？
            If Set1.set_flag = 1 Then
                Set1.ret_mes = MsgBox("編集中のデータがありますが、よろしいですか？", MsgBoxStyle.OkCancel)
                If Set1.ret_mes = MsgBoxResult.Cancel Then
                    Exit Sub
                End If
                Set1.set_flag = 0
            End If

            '選択解除
            DGV2.ClearSelection()
            s_flag = 3
            DGV2.Rows.Clear()
            DGV2.ColumnHeadersVisible = True
            DGV2.RowHeadersVisible = True

            DGV2.RowHeadersVisible = False
            DGV2.AllowUserToResizeColumns = False
            DGV2.AllowUserToResizeRows = False
            DGV2.AllowUserToAddRows = False
            DGV2.AllowUserToDeleteRows = False
            DGV2.ColumnCount = 9
            DGV2.Columns(0).Width = 43
            DGV2.Columns(1).Width = 120
            DGV2.Columns(2).Width = 60
            DGV2.Columns(3).Width = 60
            DGV2.Columns(4).Width = 60
            DGV2.Columns(5).Width = 60
            DGV2.Columns(6).Width = 60
            DGV2.Columns(7).Width = 60
            DGV2.Columns(8).Width = 60

            DGV2.Columns(0).Name = "ID"
            DGV2.Columns(1).Name = "名前"
            ' set_day is text, converted for the subtraction and back to text for the name.
            DGV2.Columns(2).Name = set_day
            DGV2.Columns(3).Name = set_day - 1
            DGV2.Columns(4).Name = set_day - 2
            DGV2.Columns(5).Name = set_day - 3
            DGV2.Columns(6).Name = set_day - 4
            DGV2.Columns(7).Name = set_day - 5
            DGV2.Columns(8).Name = set_day - 6

            Label2.Visible = True
            CB_002.Visible = True

            L_001.Text = "ハガキ別一覧"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        Finally
        End Try
    End Sub


    ''' <summary>
    ''' Saves layout 1: for each ID in set_id, rereads the record's type column inside the
    ''' transaction, takes the flag from its cell's colour, and rewrites the one character at the
    ''' selected year's position only when it differs; all updates commit together and the grid is
    ''' reloaded.
    ''' </summary>
    Public Sub OK_001()
        'ハガキチェック
        Dim nCnt As Integer
        Dim s_update4 As String = ""
        Dim s_update3 As String = ""
        Dim s_update As String = ""
        Dim s_update2 As String = ""
        Dim blnRet As Boolean = False
        Dim nMonth As Integer
        Try
            nCnt = 0
            s_update4 = ""
            s_update3 = ""
            s_update = ""
            s_update2 = ""

            blnRet = Set1.DBAcsConnect()
            If Not blnRet Then
                End
            End If

            myCommand.Connection = cnAcs
            myCommand.CommandTimeout = 20
            trn = cnAcs.BeginTransaction(IsolationLevel.ReadCommitted)
            myCommand.Transaction = trn

            'データ読込み
            Select Case CB_002.SelectedIndex
                Case 0
                    s_data = "年賀"
                Case 1
                    s_data = "暑中"
                Case 2
                    s_data = "残暑"
                Case 3
                    s_data = "寒中"
            End Select
            nMonth = CB_001.SelectedIndex + 1
            '変更チェック
            Do Until nCnt = UBound(set_id) + 1
                myCommand.CommandText = "SELECT 管理ID," + s_data + " FROM kanri WHERE 管理ID = " + set_id(nCnt) + " AND 削除フラグ = False Order By 管理ID"
                dr = myCommand.ExecuteReader
                If dr.HasRows Then
                    While dr.Read
                        s_update4 = Set1.nz(dr("管理ID"), "")
                        s_update3 = Set1.nz(dr(s_data), "")
                    End While
                    dr.Close()
                Else
                    dr.Close()
                    ' A record deleted since the list was read has no row; it is not written.
                    s_update4 = ""
                End If

                'ID
                If DGV2.Rows(nCnt \ 5).Cells(nCnt Mod 5).Style.BackColor = Color.Aqua Or DGV2.Rows(nCnt \ 5).Cells(nCnt Mod 5).Style.BackColor = Color.Pink Then
                    s_update2 = 1
                End If
                If DGV2.Rows(nCnt \ 5).Cells(nCnt Mod 5).Style.BackColor = Color.White Then
                    s_update2 = 0
                End If
                ' Splices the flag into the stored string, keeping other years: stored 1010,
                ' position 2 and flag 1 give 1 + 1 + 10 = 1110.
                If s_update4 <> "" And Mid(s_update3, nMonth, 1) <> s_update2 Then
                    s_update = "UPDATE kanri set " + s_data + " = '" + Mid(s_update3, 1, nMonth - 1) + s_update2 + Mid(s_update3, nMonth + 1) + "' WHERE 管理ID = " + s_update4
                    sSQL = s_update
                    myCommand.CommandText = sSQL
                    myCommand.ExecuteNonQuery()
                    myCommand.Parameters.Clear()
                End If
                nCnt += 1
            Loop
            'COMMIT
            trn.Commit()
            Set1.set_flag = 0

            ' Reloading turns the saved Pink cells back into Aqua from the stored data.
            Call data_read()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        Finally
            DBAcsClose()
        End Try
    End Sub

    ''' <summary>
    ''' Saves layout 2: for each grid row, rereads all four type columns by the ID in column 0,
    ''' turns ○ into 1 and anything else into 0, and if any type differs at the selected year's
    ''' position, rewrites all four strings with that position replaced.
    ''' </summary>
    Public Sub OK_002()
        '年度別一覧
        Dim set_Set() As String
        Dim s_update() As String
        Dim nCnt As Integer
        Dim nRet As Integer
        Dim s_update4 As String = ""
        Dim blnRet As Boolean = False
        Dim nMonth As Integer
        Dim s_update_str As String = ""
        Try
            nCnt = 0
            nRet = 0
            s_update4 = ""
            s_update_str = ""
            ReDim set_Set(3)
            ReDim s_update(3)
            blnRet = Set1.DBAcsConnect()
            If Not blnRet Then
                End
            End If

            myCommand.Connection = cnAcs
            myCommand.CommandTimeout = 20
            trn = cnAcs.BeginTransaction(IsolationLevel.ReadCommitted)
            myCommand.Transaction = trn

            'データ読込み
            Select Case CB_002.SelectedIndex
                Case 0
                    s_data = "年賀"
                Case 1
                    s_data = "暑中"
                Case 2
                    s_data = "残暑"
                Case 3
                    s_data = "寒中"
            End Select
            nMonth = CB_001.SelectedIndex + 1
            '変更チェック
            Do Until DGV2.Rows.Count = nCnt
                ' This read has no 削除フラグ condition, so a row is found by ID alone.
                myCommand.CommandText = "SELECT 管理ID,年賀,暑中,残暑,寒中 FROM kanri WHERE 管理ID = " & DGV2.Rows(nRet).Cells(0).Value & " Order By 管理ID"
                dr = myCommand.ExecuteReader
                If dr.HasRows Then
                    While dr.Read
                        s_update4 = Set1.nz(dr("管理ID"), "")
                        set_Set(0) = Set1.nz(dr("年賀"), "")
                        set_Set(1) = Set1.nz(dr("暑中"), "")
                        set_Set(2) = Set1.nz(dr("残暑"), "")
                        set_Set(3) = Set1.nz(dr("寒中"), "")
                    End While
                    dr.Close()
                Else
                    dr.Close()
                End If

                If DGV2.Rows(nRet).Cells(2).Value = "○" Then
                    s_update(0) = 1
                Else
                    s_update(0) = 0
                End If
                If DGV2.Rows(nRet).Cells(3).Value = "○" Then
                    s_update(1) = 1
                Else
                    s_update(1) = 0
                End If
                If DGV2.Rows(nRet).Cells(4).Value = "○" Then
                    s_update(2) = 1
                Else
                    s_update(2) = 0
                End If
                If DGV2.Rows(nRet).Cells(5).Value = "○" Then
                    s_update(3) = 1
                Else
                    s_update(3) = 0
                End If
                ' Mid returns text and s_update holds 1 or 0 as text, so this compares characters;
                ' one differing type is enough to rewrite all four columns, unchanged ones getting
                ' their own character back.
                If Mid(set_Set(0), nMonth, 1) <> s_update(0) Or Mid(set_Set(1), nMonth, 1) <> s_update(1) Or Mid(set_Set(2), nMonth, 1) <> s_update(2) Or Mid(set_Set(3), nMonth, 1) <> s_update(3) Then
                    s_update_str = "UPDATE kanri set 年賀 = '" + Mid(set_Set(0), 1, nMonth - 1) + s_update(0) + Mid(set_Set(0), nMonth + 1) + "',暑中 = '" + Mid(set_Set(1), 1, nMonth - 1) + s_update(1) + Mid(set_Set(1), nMonth + 1) + "',残暑 = '" + Mid(set_Set(2), 1, nMonth - 1) + s_update(2) + Mid(set_Set(2), nMonth + 1) + "',寒中 = '" + Mid(set_Set(3), 1, nMonth - 1) + s_update(3) + Mid(set_Set(3), nMonth + 1) + "' WHERE 管理ID = " + s_update4
                    sSQL = s_update_str
                    myCommand.CommandText = sSQL
                    myCommand.ExecuteNonQuery()
                    myCommand.Parameters.Clear()
                End If
                nCnt += 1
                nRet += 1
            Loop
            'COMMIT
            trn.Commit()
            Set1.set_flag = 0

            Call data_read2()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        Finally
            DBAcsClose()
        End Try
    End Sub

    ''' <summary>
    ''' Saves layout 3: for each row, rebuilds the run of year flags from the ○/× cells and rewrites
    ''' that run inside the stored string when it differs.
    ''' </summary>
    Public Sub OK_003()
        'ハガキ別一覧
        Dim nCnt As Integer
        Dim nRet As Integer
        Dim nRet2 As Integer
        Dim s_update4 As String = ""
        Dim s_update3 As String = ""
        Dim ss_update() As String
        Dim s_update2 As String = ""
        Dim blnRet As Boolean = False
        Dim nMonth As Integer
        Dim s_update As String = ""
        Try
            '初期化
            nCnt = 0
            nRet = 0
            nRet2 = 0
            s_update4 = ""
            s_update3 = ""
            ReDim ss_update(6)
            s_update2 = ""
            s_update = ""
            blnRet = Set1.DBAcsConnect()
            If Not blnRet Then
                End
            End If

            myCommand.Connection = cnAcs
            myCommand.CommandTimeout = 20
            trn = cnAcs.BeginTransaction(IsolationLevel.ReadCommitted)
            myCommand.Transaction = trn

            'データ読込み
            Select Case CB_002.SelectedIndex
                Case 0
                    s_data = "年賀"
                Case 1
                    s_data = "暑中"
                Case 2
                    s_data = "残暑"
                Case 3
                    s_data = "寒中"
            End Select
            nMonth = CB_001.SelectedIndex + 1

            '変更チェック
            Do Until DGV2.Rows.Count = nCnt

                myCommand.CommandText = "SELECT 管理ID," + s_data + " FROM kanri WHERE 管理ID = " & DGV2.Rows(nRet2).Cells(0).Value & " AND 削除フラグ = False Order By 管理ID"

                dr = myCommand.ExecuteReader
                If dr.HasRows Then
                    While dr.Read
                        s_update4 = Set1.nz(dr("管理ID"), "")
                        s_update3 = Set1.nz(dr(s_data), "")
                    End While
                    dr.Close()
                Else
                    dr.Close()
                    ' A record deleted since the list was read has no row; it is not written.
                    s_update4 = ""
                End If
                '初期化
                s_update2 = ""
                'ハガキ設定
                For nRet = 0 To 6
                    If DGV2.Rows(nRet2).Cells(nRet + 2).Value = "" Then
                        'データ無しの場合
                        Exit For
                    End If
                    If DGV2.Rows(nRet2).Cells(nRet + 2).Value = "○" Then
                        ss_update(nRet) = 1
                    Else
                        ss_update(nRet) = 0
                    End If
                    s_update2 = ss_update(nRet) & s_update2
                Next
                ' The run starts at nMonth - nRet + 1: with nMonth 10 and seven cells ○×○○××○ the
                ' run is 1001101, compared with characters 4 to 10, and the update keeps
                ' characters 1 to 3 and those from 11 on.
                If s_update4 <> "" And Mid(s_update3, nMonth - nRet + 1, nRet) <> s_update2 Then

                    s_update = "UPDATE kanri set " + s_data + " = '" + Mid(s_update3, 1, nMonth - nRet) + s_update2 + Mid(s_update3, nMonth + 1) + "' WHERE 管理ID = " + s_update4

                    sSQL = s_update
                    myCommand.CommandText = sSQL
                    myCommand.ExecuteNonQuery()
                    myCommand.Parameters.Clear()
                End If
                nCnt += 1
                nRet2 += 1
            Loop
            'COMMIT
            trn.Commit()
            Set1.set_flag = 0

            Call data_read3()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        Finally
            DBAcsClose()
        End Try
    End Sub

End Class
