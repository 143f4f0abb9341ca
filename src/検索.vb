Imports System.Data.OleDb
Public Class 検索
    ''' <summary>
    ''' WM_SYSCOMMAND message and its move command, used by WndProc to block the user from dragging
    ''' the form.
    ''' </summary>
    Private Const WM_SYSCOMMAND As Integer = &H112
    Private Const SC_MOVE As Integer = &HF010

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        If m.Msg = WM_SYSCOMMAND Then
            ' The low four bits of wParam are used internally by Windows, so they are masked off
            ' before comparing with SC_MOVE. Setting Result and returning without calling the base
            ' handler discards the move, while other system commands pass through.
            If (m.WParam.ToInt32() And &HFFF0) = SC_MOVE Then
                m.Result = IntPtr.Zero
                Return
            End If
        End If
        MyBase.WndProc(m)
    End Sub

    ''' <summary>
    ''' Fills the grid with every row whose delete flag is False, ordered by ID. The End statement
    ''' terminates the whole application when the connection cannot be opened.
    ''' </summary>
    Private Sub 検索_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sRes As Boolean = False
        Try
            sRes = DBAcsConnect()
            If Not sRes Then
                End
            End If

            myCommand.Connection = cnAcs
            myCommand.CommandTimeout = 20
            trn = cnAcs.BeginTransaction(IsolationLevel.ReadCommitted)
            myCommand.Transaction = trn
            myCommand.CommandText = "SELECT * FROM kanri WHERE 削除フラグ = False Order By 管理ID"
            dr = myCommand.ExecuteReader()
            If dr.HasRows Then
                Do While dr.Read()
                    ' Column 0 holds the "編集" text that CellClick treats as the edit column.
                    ' Column 1 holds the ID that CellClick reads back.
                    Me.DGV1.Rows.Add("編集", nz(dr("管理ID"), ""), nz(dr("名前"), ""), nz(dr("住所"), ""))
                Loop
            End If
            dr.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        Finally
            ' Runs whether the query succeeded or threw, so the connection is closed after the
            ' error message as well.
            DBAcsClose()
        End Try
    End Sub

    ''' <summary>
    ''' Closes both menu forms before closing this one.
    ''' </summary>
    Private Sub b_001_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_001.Click
        Menu_frmB_2.Close()
        Menu_frmB_1.Close()
        Me.Close()
    End Sub

    Private Sub DGV1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellClick
        Try
            ' A RowIndex of -1 is the column header row, which carries no record.
            If e.RowIndex < 0 Then
                Exit Sub
            End If
            If e.ColumnIndex = 0 Then
                ' A new New_F is created only when the current one is hidden, so repeated clicks
                ' do not stack edit windows. ID_Set is assigned before the form is constructed and
                ' shown.
                If frmB.Visible = False Then
                    ID_Set = DGV1.Rows(e.RowIndex).Cells(1).Value
                    frmB = New New_F
                    frmB.MdiParent = MainForm
                    frmB.Show()
                End If
            End If

            ' Any column other than 0 loads the full record into Menu_frmB_2, whose controls are
            ' looked up by name. A missing name gives Nothing, and the exception is caught by the
            ' MsgBox handler.
            If e.ColumnIndex <> 0 Then

                '選択された行のデータを取得する。

                ID_Set = DGV1.Rows(e.RowIndex).Cells(1).Value


                Dim sRes As Boolean = False
                sRes = DBAcsConnect()
                If Not sRes Then
                    End
                End If
                myCommand.Connection = cnAcs
                myCommand.CommandTimeout = 20
                trn = cnAcs.BeginTransaction(IsolationLevel.ReadCommitted)
                myCommand.Transaction = trn
                myCommand.CommandText = "SELECT * FROM kanri WHERE 管理ID =" & ID_Set & " AND 削除フラグ = False"
                dr = myCommand.ExecuteReader()
                If dr.HasRows Then
                    Do While dr.Read()
                        Menu_frmB_2.Text = "詳細情報－管理ID：" & ID_Set
                        ' The date field is formatted as an integer with digit placeholders, so
                        ' 19850412 becomes "1985年04月12日". A null falls back to 0, giving
                        ' "0000年00月00日".
                        Menu_frmB_2.Controls("T_001").Text = nz(dr("名前"), "") & "　" & Format(Int(nz(dr("生年月日"), 0)), "0000年00月00日")
                        Menu_frmB_2.Controls("T_002").Text = "〒" & nz(dr("郵便番号"), "")
                        Menu_frmB_2.Controls("T_003").Text = nz(dr("住所"), "")
                        Menu_frmB_2.Controls("T_004").Text = "℡：" & nz(dr("電話番号"), "")
                        Menu_frmB_2.Controls("T_005").Text = nz(dr("メモ"), "")
                        Menu_frmB_2.Controls("i_002").Visible = True
                    Loop
                End If
                dr.Close()
            End If
            DGV1.ClearSelection()
        Catch eex As Exception
            MsgBox(eex.Message, MsgBoxStyle.Critical)
        Finally
            DBAcsClose()
        End Try
    End Sub

    ''' <summary>
    ''' The grid is cleared first, so it stays empty if the search then fails.
    ''' </summary>
    Private Sub SB_001_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SB_001.Click
        Dim sRes As Boolean = False
        Try
            DGV1.Rows.Clear()
            sRes = DBAcsConnect()
            If Not sRes Then
                End
            End If
            myCommand.Connection = cnAcs
            myCommand.CommandTimeout = 20
            trn = cnAcs.BeginTransaction(IsolationLevel.ReadCommitted)
            myCommand.Transaction = trn

            ' Each matching block replaces the command text and parameters, so if more than one
            ' condition held, the last one would win.
            If RB1.Checked = True And d_001.Text <> "" Then
                myCommand.CommandText = "SELECT * FROM kanri WHERE 管理ID = ? AND 削除フラグ = False Order By 管理ID"
                myCommand.Parameters.Clear()
                ' CDbl throws on non-numeric text, and the exception is reported by the Catch
                ' below.
                myCommand.Parameters.AddWithValue("?", CDbl(d_001.Text))
            End If
            If RB2.Checked = True And d_002.Text <> "" Then
                myCommand.CommandText = "SELECT * FROM kanri WHERE 名前 Like ? AND 削除フラグ = False Order By 管理ID"
                myCommand.Parameters.Clear()
                ' Wrapping the text in % gives a contains match, so "山" matches any name with that
                ' character anywhere.
                myCommand.Parameters.AddWithValue("?", "%" & d_002.Text & "%")
            End If
            If RB3.Checked = True And d_003.Text <> "" Then
                myCommand.CommandText = "SELECT * FROM kanri WHERE 住所 Like ? AND 削除フラグ = False  Order By 管理ID"
                myCommand.Parameters.Clear()
                myCommand.Parameters.AddWithValue("?", "%" & d_003.Text & "%")
            End If
            ' When none of the blocks above applies, as when the checked option's box is empty or no
            ' option is checked, the full undeleted list is shown.
            If Not ((RB1.Checked And d_001.Text <> "") Or (RB2.Checked And d_002.Text <> "") Or (RB3.Checked And d_003.Text <> "")) Then
                myCommand.CommandText = "SELECT * FROM kanri WHERE 削除フラグ = False Order By 管理ID"
                myCommand.Parameters.Clear()
            End If
            dr = myCommand.ExecuteReader()
            ' The command object is shared with the other handlers, and the parameters are cleared
            ' so they are not carried into a later query.
            myCommand.Parameters.Clear()
            If dr.HasRows Then
                Do While dr.Read()
                    Me.DGV1.Rows.Add("編集", nz(dr("管理ID"), ""), nz(dr("名前"), ""), nz(dr("住所"), ""))
                Loop
            End If
            dr.Close()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        Finally
            DBAcsClose()
        End Try
    End Sub

    Private Sub DGV1_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellDoubleClick
        ' Double-clicking only removes the highlight. Opening and loading records is handled by
        ' CellClick.
        DGV1.ClearSelection()
    End Sub
End Class
