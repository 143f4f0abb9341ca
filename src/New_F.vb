Public Class New_F
    ''' <summary>
    ''' Only the command part of a system-menu message is compared, and the low four bits of wParam
    ''' are masked off first, so a title-bar drag value such as &amp;HF012 still matches SC_MOVE
    ''' (&amp;HF012 And &amp;HFFF0 = &amp;HF010).
    ''' </summary>
    Const WM_SYSCOMMAND As Integer = &H112
    Const SC_MOVE As Integer = &HF010
    ''' <summary>
    ''' A move command is swallowed by returning before the base handler runs, so the form cannot be
    ''' dragged. Every other message goes to MyBase.WndProc unchanged.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)

        If m.Msg = WM_SYSCOMMAND Then
            If (m.WParam.ToInt32() And &HFFF0) = SC_MOVE Then
                m.Result = IntPtr.Zero
                Return
            End If
        End If
        MyBase.WndProc(m)

    End Sub

    ''' <summary>
    ''' Opening the form fills the fields either from an existing record or with a proposed new ID,
    ''' depending on ID_Set.
    ''' </summary>
    Private Sub New_F_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        data_load()
    End Sub

    ''' <summary>
    ''' The command uses positional "?" placeholders, so the order of AddParam calls must match the
    ''' order of the "?" marks in the SQL text.
    ''' </summary>
    Private Sub AddParam(ByVal value As String)
        Dim p = myCommand.CreateParameter()
        p.Value = value
        myCommand.Parameters.Add(p)
    End Sub

    Private Sub b_001_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_001.Click
        Dim blnRet As Boolean = False
        Dim Resultn As Integer = 0
        Dim jnd As Integer = 0
        Dim nen_sa As Integer = 0
        Dim vd As String
        Dim avYear As String = DateTime.Now.Year
        vd = ""

        Try
            Resultn = MsgBox("登録しますがよろしいですか？", MsgBoxStyle.OkCancel)
            ' On Cancel, the Finally block still runs DBAcsClose, even though no connection was
            ' opened here.
            If Resultn = MsgBoxResult.Cancel Then Exit Sub '押された時の処理

            nen_sa = avYear - 2005
            ' This builds a 40-character string of "0" that fills the five 40-character flag
            ' columns of a new row.
            While jnd <> 40
                vd = vd + "0"
                jnd = jnd + 1
            End While

            blnRet = DBAcsConnect()
            ' If the connection fails, End terminates the whole application rather than just this
            ' handler.
            If blnRet = False Then End
            myCommand.Connection = cnAcs
            myCommand.CommandTimeout = 20
            '----ﾄﾗﾝｻﾞｸｼｮﾝｽﾀｰﾄ
            trn = cnAcs.BeginTransaction(IsolationLevel.ReadCommitted)
            ' The delete and insert share this transaction, so an edit either replaces the row
            ' completely or leaves it untouched.
            myCommand.Transaction = trn

            ' When ID_Set is 0, a new row is inserted. Otherwise, the row with that ID is deleted
            ' and re-inserted with the edited values, which also resets the columns this form does
            ' not show.
            If ID_Set = 0 Then
                sSQL = "INSERT INTO kanri(管理ID,名前,名前カナ,郵便番号,住所,住所カナ,電話番号,生年月日,年齢,年賀,暑中,残暑,寒中,喪中,メモ,削除フラグ) VALUES (" _
                        & d_001.Text & "," _
                        & "?," _
                        & "'" & "" & "'," _
                        & "?," _
                        & "?," _
                        & "'" & "" & "'," _
                        & "?," _
                        & "?," _
                        & "0" & "," _
                        & "'" & vd & "'," _
                        & "'" & vd & "'," _
                        & "'" & vd & "'," _
                        & "'" & vd & "'," _
                        & "'" & vd & "'," _
                        & "?," _
                        & d_008.Checked & ")"
            Else
                '削除
                sSQL = "DELETE FROM kanri WHERE 管理ID = " & ID_Set
                myCommand.CommandText = sSQL
                myCommand.ExecuteNonQuery()
                ' The parameter collection is emptied so that the insert starts binding its six
                ' values at the first placeholder.
                myCommand.Parameters.Clear()

                sSQL = "INSERT INTO kanri(管理ID,名前,名前カナ,郵便番号,住所,住所カナ,電話番号,生年月日,年齢,年賀,暑中,残暑,寒中,喪中,メモ,削除フラグ) VALUES (" _
                        & d_001.Text & "," _
                        & "?," _
                        & "'" & "" & "'," _
                        & "?," _
                        & "?," _
                        & "'" & "" & "'," _
                        & "?," _
                        & "?," _
                        & "0" & "," _
                        & "'" & vd & "'," _
                        & "'" & vd & "'," _
                        & "'" & vd & "'," _
                        & "'" & vd & "'," _
                        & "'" & vd & "'," _
                        & "?," _
                        & d_008.Checked & ")"
            End If

            myCommand.CommandText = sSQL
            ' These six values fill the six "?" marks in column order, from d_002 through d_007.
            AddParam(d_002.Text)
            AddParam(d_003.Text)
            AddParam(d_004.Text)
            AddParam(d_005.Text)
            AddParam(d_006.Text)
            AddParam(d_007.Text)
            myCommand.ExecuteNonQuery()
            myCommand.Parameters.Clear()

            ' The commit is reached only if both statements succeeded. An exception skips it and
            ' goes to the message box.
            trn.Commit()
            blnRet = DBAcsClose()

            '値をクリア
            d_001.Text = ""
            d_002.Text = ""
            d_003.Text = ""
            d_004.Text = ""
            d_005.Text = ""
            d_006.Text = ""
            d_007.Text = ""
            d_008.Checked = False

            ' After a new record, reloading proposes the next ID for the following entry. After an
            ' edit, this form closes and the search form is rebuilt as an MDI child of MainForm.
            If ID_Set = 0 Then
                data_load()
                '次のページへ
            Else
                Me.Close()

                Menu_frmB.Close()
                Menu_frmB = New 検索
                Menu_frmB.MdiParent = MainForm
                Menu_frmB.Show()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Exit Try
        Finally
            DBAcsClose()
        End Try
    End Sub

    Private Sub b_002_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_002.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' This method reads through the shared command, reader and transaction objects used by the
    ''' save handler.
    ''' </summary>
    Private Sub data_load()
        Dim blnRet As Boolean = False
        Dim i As Integer = 0

        Try
            blnRet = DBAcsConnect()
            If blnRet = False Then End
            myCommand.Connection = cnAcs
            myCommand.CommandTimeout = 20
            '----ﾄﾗﾝｻﾞｸｼｮﾝｽﾀｰﾄ
            trn = cnAcs.BeginTransaction(IsolationLevel.ReadCommitted)
            myCommand.Transaction = trn

            ' When ID_Set is nonzero, the matching row's columns are copied into the fields. If
            ' several rows match, the last one read wins.
            If ID_Set <> 0 Then
                'SQL作成
                myCommand.CommandText = "SELECT * FROM kanri WHERE 管理ID =" & ID_Set
                'SQL実行し、データリーダーに入れる
                dr = myCommand.ExecuteReader

                If dr.HasRows = True Then
                    While dr.Read()
                        '値取得
                        d_001.Text = nz(dr.Item("管理ID"), "")
                        d_002.Text = nz(dr.Item("名前"), "")
                        d_003.Text = nz(dr.Item("郵便番号"), "")
                        d_004.Text = nz(dr.Item("住所"), "")
                        d_005.Text = nz(dr.Item("電話番号"), "")
                        d_006.Text = nz(dr.Item("生年月日"), "")
                        d_007.Text = nz(dr.Item("メモ"), "")
                        d_008.Checked = nz(dr.Item("削除フラグ"), "")
                    End While
                End If
                dr.Close()
            Else
                'SQL作成
                myCommand.CommandText = "SELECT * FROM kanri"
                'SQL実行し、データリーダーに入れる
                dr = myCommand.ExecuteReader
                ' For a new record, the proposed ID is the row count plus one; for example, 12
                ' rows in kanri gives 13.
                i = 0

                If dr.HasRows = True Then
                    While dr.Read()
                        i = i + 1
                    End While
                End If
                dr.Close()

                d_001.Text = i + 1
            End If
            Exit Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Exit Try
        Finally
            DBAcsClose()
        End Try
    End Sub
End Class
