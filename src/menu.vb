' A fixed-size, immovable side menu whose buttons open MDI child forms under MainForm: a
' registration form, a three-window search set and a list form, plus an exit button. Open windows
' are tracked in shared variables (frmB, Menu_frmB, Menu_frmB_1, Menu_frmB_2, frmE), with set_flag
' marking unsaved edits. The new, search and list buttons stop when frmC's V_001 control is
' visible. The new and search buttons then close conflicting forms, and every form is recreated
' only when its variable's form is not visible.
Imports System.Data.OleDb

Public Class menu
    Private Const WM_SYSCOMMAND As Integer = &H112
    Private Const SC_MOVE As Integer = &HF010

    Protected Overrides Sub WndProc(ByRef m As Message)
        'システムメッセージの場合
        If m.Msg = WM_SYSCOMMAND Then
            ' The low four bits of wParam are masked off before comparing, so any SC_MOVE variant
            ' matches, including a keyboard move started from the system menu.
            If (m.WParam.ToInt32() And &HFFF0) = SC_MOVE Then
                'ウィンドウの移動を無効にする
                m.Result = IntPtr.Zero
                ' Skipping MyBase.WndProc swallows the move request, so the menu cannot be
                ' dragged.
                Exit Sub
            End If
        End If

        MyBase.WndProc(m)
    End Sub
    'サイズ設定
    Private Sub menu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Width = LEFT_WIDHT    '幅
        Me.Height = LEFT_HEIGHT  '高さ
    End Sub
    '新規登録
    Private Sub b_001_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_001.Click
        Try
            If frmC.Controls("V_001").Visible = True Then
                MsgBox("バージョンが古いのでアップデートを行ってください。")
                Exit Sub
            End If
            ' Only the right-hand window's visibility is checked, but all three are closed because
            ' the search button opens them as one set.
            If Menu_frmB.Visible = True Then
                Menu_frmB.Close()        '右
                Menu_frmB_1.Close()      '左
                Menu_frmB_2.Close()      '下

            End If
            If frmE.Visible = True Then
                ' When set_flag is 1, the user must confirm discarding edits. Cancel leaves
                ' everything open, and OK clears the flag before closing frmE.
                If set_flag = 1 Then
                    ret_mes = MsgBox("編集中のデータがありますが、よろしいですか？", MsgBoxStyle.OkCancel)
                    If ret_mes = MsgBoxResult.Cancel Then
                        Exit Sub
                    Else
                        set_flag = 0
                    End If
                End If
                frmE.Close()
            End If
            If frmB.Visible = False Then
                ' ID_Set is reset before New_F is constructed and shown, so code in its load sees
                ' 0.
                ID_Set = 0
                frmB = New New_F()
                frmB.MdiParent = MainForm       '登録フォームの親を指定
                frmB.Show()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)

        Finally

        End Try
    End Sub
    '検索
    Private Sub b_002_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_002.Click
        Try
            If frmC.Controls("V_001").Visible = True Then
                MsgBox("バージョンが古いのでアップデートを行ってください。")
                Exit Sub
            End If

            ' Search closes only the registration form. The list form is handled below with the
            ' same unsaved-edit prompt.
            If frmB.Visible = True Then
                frmB.Close()        '右
            End If
            If frmE.Visible = True Then
                If set_flag = 1 Then
                    ret_mes = MsgBox("編集中のデータがありますが、よろしいですか？", MsgBoxStyle.OkCancel)
                    If ret_mes = MsgBoxResult.Cancel Then
                        Exit Sub
                    Else
                        set_flag = 0
                    End If
                End If
                frmE.Close()
            End If
            ' All three search windows are recreated together, each parented to MainForm.
            If Menu_frmB.Visible = False Then

                Menu_frmB = New 検索()
                Menu_frmB.MdiParent = MainForm       '登録フォームの親を指定
                Menu_frmB.Show()

                Menu_frmB_1 = New 条件_下左()
                Menu_frmB_1.MdiParent = MainForm
                Menu_frmB_1.Show()

                Menu_frmB_2 = New 検索_下右()
                Menu_frmB_2.MdiParent = MainForm
                Menu_frmB_2.Show()

            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)

        Finally

        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If Menu_frmB.Visible = True Then
        End If


    End Sub
    '終了
    Private Sub b_end_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_end.Click
        ret_box = MsgBox("アプリケーションを終了しますがよろしいですか？", MsgBoxStyle.OkCancel)
        If ret_box = MsgBoxResult.Ok Then
            Application.Exit()
        End If
    End Sub
    '一覧表示
    Private Sub b_003_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_003.Click
        ' Unlike the other two buttons, the list button leaves the registration and search forms
        ' open.
        If frmC.Controls("V_001").Visible = True Then
            MsgBox("バージョンが古いのでアップデートを行ってください。")
            Exit Sub
        End If
        If frmE.Visible = False Then
            frmE = New 一覧()
            frmE.MdiParent = MainForm       '登録フォームの親を指定
            frmE.Show()
        End If
    End Sub
End Class
