''' <summary>
''' Shows a table of four flag columns over four years for one kanri record, and keeps the form from
''' being dragged. On load it clears five text boxes on the menu form. On a click of i_002 it reads
''' the record ID from the menu form's caption, opens the connection, and queries the same row once
''' per year. It then joins the results into one text shown in a single message box, and the Finally
''' block closes the connection on every exit path.
''' </summary>
Public Class 検索_下右
    'フォーム移動抑止に必要
    Private Const WM_SYSCOMMAND As Integer = &H112
    Private Const SC_MOVE As Integer = &HF010

    ''' <summary>
    ''' The year is held as a string, and the subtraction in the click handler converts it back to a
    ''' number.
    ''' </summary>
    Dim set_day As String = Date.Now.Year

    '拡張:移動を抑止
    Protected Overrides Sub WndProc(ByRef m As Message)
        If m.Msg = WM_SYSCOMMAND Then
            ' Windows uses the low four bits of wParam internally, so they are masked off before
            ' comparing with SC_MOVE, and swallowing the message stops the window moving.
            If (m.WParam.ToInt32() And &HFFF0) = SC_MOVE Then
                m.Result = IntPtr.Zero
                Return
            End If
        End If

        MyBase.WndProc(m)
    End Sub

    '初期表示時処理
    Private Sub 検索_下右_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Set1.Menu_frmB_2.Controls("T_001").Text = ""
        Set1.Menu_frmB_2.Controls("T_002").Text = ""
        Set1.Menu_frmB_2.Controls("T_003").Text = ""
        Set1.Menu_frmB_2.Controls("T_004").Text = ""
        Set1.Menu_frmB_2.Controls("T_005").Text = ""

    End Sub
    'はがき一覧ページ表示
    Private Sub i_002_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles i_002.Click

        Dim buff_jok As Boolean = False
        Dim pp As Integer = 0
        Dim year_temp As Integer = 0
        Dim year_work As Integer
        Dim yaku(4) As String
        Dim msg_temp As String = ""
        Dim stockA() As String

        Try
            '検索条件をチェック後通信文の編集
            buff_jok = DBAcsConnect()
            ' A failed connection ends the whole application, not just this handler.
            If buff_jok = False Then
                End
            End If
            With myCommand
                .Connection = cnAcs
                .CommandTimeout = 20
            End With
            '更新用トランザクション制御開始

            trn = cnAcs.BeginTransaction(System.Data.IsolationLevel.ReadCommitted)

            ' A command on a connection with an open transaction must be enlisted in it, or
            ' execution fails.
            myCommand.Transaction = trn

            msg_temp = "　　 　　　年　暑　残　寒" & vbNewLine

            year_work = CInt(set_day - 2004)

            ' The ID is the text after the first full-width colon in the caption, and with no
            ' colon stockA(1) raises an error that the Catch reports.
            stockA = Split(Menu_frmB_2.Text, "：")

            For pp = 0 To 3
                ' In 2024 year_work is 20, so pp 0 to 3 reads character positions 21, 20, 19 and
                ' 18, and the output labels them 2025 down to 2022.
                year_temp = (year_work - pp) + 1
                myCommand.CommandText = "SELECT 管理ID,名前,Mid(年賀," & year_temp & _
                                        ",1),Mid(暑中," & year_temp & ",1),Mid(残暑," & year_temp & ",1),Mid(寒中," & year_temp & _
                                        ",1) FROM kanri WHERE 管理ID = ?" & _
                                       " AND 削除フラグ = False Order By 管理ID"
                myCommand.Parameters.Clear()
                ' The ? placeholder is filled by position, so the parameter name does not matter.
                myCommand.Parameters.AddWithValue("@管理ID", stockA(1))

                dr = myCommand.ExecuteReader
                If dr.HasRows Then
                    Do While dr.Read()
                        yaku(0) = "×"
                        yaku(1) = "×"
                        yaku(2) = "×"
                        yaku(3) = "×"

                        ' A flag equal to "1" shows ○, and anything else leaves ×.
                        If nz(dr(2), "") = "1" Then
                            yaku(0) = "○"
                        End If
                        If nz(dr(3), "") = "1" Then
                            yaku(1) = "○"
                        End If
                        If nz(dr(4), "") = "1" Then
                            yaku(2) = "○"
                        End If
                        If nz(dr(5), "") = "1" Then
                            yaku(3) = "○"
                        End If

                        msg_temp = msg_temp & (2004 + year_temp) & "年　" & yaku(0) & "　" & yaku(1) & "　" & yaku(2) & "　" & yaku(3) & vbNewLine

                    Loop
                    dr.Close()
                Else
                    dr.Close()
                End If
            Next
            MsgBox(msg_temp)

        Catch ex As Exception
            MsgBox(ex.Message, vbCritical)
        Finally
            ' Parameters are cleared even after an error, so the shared command starts empty next
            ' time.
            If myCommand IsNot Nothing Then
                myCommand.Parameters.Clear()
            End If
            DBAcsClose()
        End Try
    End Sub
End Class
