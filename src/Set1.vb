' Holds state shared across the program: form references, panel sizes, a shared OleDb command,
' reader and transaction, and the one Jet connection cnAcs. DBAcsConnect must succeed before cnAcs
' is used, and DBAcsClose closes and releases it. nz swaps missing database values for a fallback.
Imports System.Data.OleDb
Module Set1

 Public N_Ver As String = "1.01"    'バージョン
 Public Ver As String = ""    ''現在のバージョン
    
    Public frmA As Form
    Public frmB As Form


    Public frmC As Form
    Public frmD As Form
    Public frmE As Form

    Public Menu_frmB As Form    '選択メニュを保持
    Public Menu_frmB_1 As Form    '初期選択メニュを保持
    Public Menu_frmB_2 As Form    '初期選択メニュを保持

    Public ret_box As Integer = 0  'メッセージボックスにて返された状態を保存
    Public ID_Set As Integer

    Public LEFT_HEIGHT As Integer = 400 '管理部門の画面設定
    Public LEFT_WIDHT As Integer = 150 '管理部門の画面設定

    Public DOWN_HEIGHT As Integer = 400 '管理部門の画面設定
    Public DOWN_WIDHT As Integer = 150 '管理部門の画面設定

    Public RIGHT_HEIGHT As Integer = 400 '管理部門の画面設定
    Public RIGHT_WIDHT As Integer = 635 '管理部門の画面設定

    Public myCommand As New OleDb.OleDbCommand 'SQLコマンド

    Public sSQL As String = ""                  'SQL文字列
    Public trn As OleDb.OleDbTransaction = Nothing    'トランザクション用変数
    Public dr As OleDb.OleDbDataReader = Nothing     'レコードセット用リーダー

    Public set_flag As Integer = 0

    Public ret_mes As Integer = 0
    Public strAppPath As String = AppDomain.CurrentDomain.BaseDirectory
    ''' <summary>
    ''' BaseDirectory normally ends with a separator, so this names a file called data in the
    ''' program folder.
    ''' </summary>
    Public SYSTEM_MDBPATH As String = AppDomain.CurrentDomain.BaseDirectory & "data"
    Public cnAcs As OleDbConnection
    'データ接続
    Public Function DBAcsConnect() As Boolean
        ' A failure to open shows its message and returns False, and cnAcs is replaced on every
        ' call.
        DBAcsConnect = False
        Try
            cnAcs = New OleDbConnection
            cnAcs.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data source=" & SYSTEM_MDBPATH & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
            cnAcs.Open()
            DBAcsConnect = True
        Catch ex As System.Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Function
    ''' <summary>
    ''' Closes cnAcs only if it is open and clears it even when Close throws. Errors are swallowed,
    ''' so it returns True every time.
    ''' </summary>
    Public Function DBAcsClose() As Boolean
        DBAcsClose = False
        Try
            If Not cnAcs Is Nothing Then
                If cnAcs.State = ConnectionState.Open Then
                    cnAcs.Close()
                End If
                cnAcs = Nothing
            End If
        Catch ex As System.Exception
        Finally
            cnAcs = Nothing
        End Try
        DBAcsClose = True
    End Function
    ''' <summary>
    ''' Gives num for Nothing, DBNull or a zero-length value, otherwise the trimmed text. For
    ''' example, nz(" ab ", 0) gives "ab", but nz("  ", 0) gives "" because spaces count toward Len.
    ''' </summary>
    Public Function nz(ByVal iDat, ByVal num)

        If IsNothing(iDat) Then
            nz = num 'ヌルデータをnumに設定
        ElseIf TypeOf iDat Is System.DBNull Then
            nz = num 'ヌルデータをnumに設定
        Else
            If Len(iDat) = 0 Then
                nz = num 'ヌルデータをnumに設定
            Else
                nz = Trim(iDat) '前後のスペースを削除
            End If
        End If

    End Function
End Module
