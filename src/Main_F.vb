' On load, reads the version table and compares it with N_Ver. On a mismatch it keeps that version
' in Ver and shows V_001. Clicking V_001 applies the schema step for Ver, writes the new version
' back and commits. Both handlers run the common command inside a transaction and close the
' connection in Finally.
Imports System.Data.OleDb

Public Class Main_F

    Private Const WM_SYSCOMMAND As Integer = &H112
    Private Const SC_MOVE As Integer = &HF010

    ''' <summary>
    ''' Swallows the system Move command so the form cannot be moved. The system uses the low four
    ''' bits of wParam, so masking with &amp;HFFF0 turns a caption-drag &amp;HF012 into &amp;HF010
    ''' and catches it too.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As Message)
        If m.Msg = WM_SYSCOMMAND Then
            If (m.WParam.ToInt32 And &HFFF0) = SC_MOVE Then
                m.Result = IntPtr.Zero
                Return
            End If
        End If
        MyBase.WndProc(m)
    End Sub

    Private Sub Main_F_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Start_Flg As Boolean = False
        'バージョンチェック
        Try
            Start_Flg = DBAcsConnect()                     'アクセス
            If Not Start_Flg Then End                      'プログラム終了
            myCommand.Connection = cnAcs     'コマンド・オブジェクトの作成
            myCommand.CommandTimeout = 20

            ' The command must carry this transaction because the connection has one pending.
            trn = cnAcs.BeginTransaction(IsolationLevel.ReadCommitted)
            myCommand.Transaction = trn

            sSQL = "SELECT * FROM バージョン"
            myCommand.CommandText = sSQL
            dr = myCommand.ExecuteReader()
            If dr.HasRows Then                      'データがある
                Do While dr.Read()
                    ' Only the first row that differs from N_Ver is taken. If every row matches,
                    ' V_001 is left as it was.
                    If nz(dr.Item("バージョン情報"), "") <> N_Ver Then                                           ''現在のVer．と取得したVer．が異なるとき。
                        Ver = nz(dr.Item("バージョン情報"), "")
                        V_001.Visible = True                                       ''バージョンアップボタン表示
                        Exit Do
                    End If
                Loop
                dr.Close()
            Else
                dr.Close()
            End If


        Catch ex As Exception                       'エラー
            MsgBox(ex.Message, vbCritical)          'エラーメッセージを表示
        Finally
            DBAcsClose()
        End Try


    End Sub

    Private Sub V_001_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles V_001.Click

        Dim Start_Flg As Boolean = False

        Try
            Start_Flg = DBAcsConnect()                     'アクセス
            If Not Start_Flg Then End                      'プログラム終了
            myCommand.Connection = cnAcs     'コマンド・オブジェクトの作成
            myCommand.CommandTimeout = 20

            trn = cnAcs.BeginTransaction(IsolationLevel.ReadCommitted)
            myCommand.Transaction = trn

            ' Each Case upgrades one step and advances Ver. With Ver "1.00" the birth-date column
            ' becomes text and Ver becomes "1.01"; any other value goes straight to the version
            ' update.
            Select Case Ver
                Case "1.00"                      ''[ V1.00　→　V1.01　]→生年月日項目を数値型（現在）から文字列型に変更
                    Ver = "1.01"
                    ''
                    sSQL = "alter table kanri ALTER COLUMN 生年月日 varchar(20)"
                    myCommand.CommandText = sSQL
                    myCommand.ExecuteNonQuery()
                    myCommand.Parameters.Clear()


            End Select


            ' OleDb binds ? by position, so the parameter name does not matter. With no WHERE
            ' clause, every row gets Ver.
            sSQL = "UPDATE バージョン set バージョン情報 = ?"                '最後に・・・　バージョンテーブル更新.
            myCommand.CommandText = sSQL
            myCommand.Parameters.AddWithValue("@バージョン情報", Ver)
            myCommand.ExecuteNonQuery()
            myCommand.Parameters.Clear()



            '
            trn.Commit()
            V_001.Visible = False                                       ''バージョンアップボタン非表示
            MsgBox("バージョンアップが完了しました。")
            Return

        Catch ex As Exception
            MsgBox(ex.Message, vbCritical)          'エラーメッセージを表示
        Finally
            DBAcsClose()
        End Try


    End Sub
End Class
