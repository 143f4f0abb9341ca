''' <summary>
''' Acts as the MDI parent window. On load it creates the menu and screen forms as its children and
''' shows three of them. On closing it asks the user once to confirm exit.
''' </summary>
Public Class MainForm

    Private Sub MainForm_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    End Sub

    Private Sub MainForm_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' ret_box keeps the user's answer. When the user confirms, Application.Exit raises this
        ' closing event again; ret_box is then Ok, so the prompt is skipped and the close is not
        ' cancelled.
        If ret_box <> MsgBoxResult.Ok Then
            ret_box = MsgBox("アプリケーションを終了しますがよろしいですか？", MsgBoxStyle.OkCancel)
            If ret_box = MsgBoxResult.Ok Then
                Application.Exit()
            End If
            e.Cancel = True
        End If




    End Sub

    Private Sub MainForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ''スタートメニュー起動 ふぉーむＡに格納。
        Set1.frmA = New menu
        Set1.frmA.MdiParent = Me

        ''メイン起動 新規画面 ふぉーむＣに格納
        Set1.frmC = New Main_F
        Set1.frmC.MdiParent = Me

        ''メイン起動 検索画面 ふぉーむＤに格納
        Set1.frmD = New Main_L
        Set1.frmD.MdiParent = Me


        'メニューから起動する各画面をたてておく
        ' ふぉーむＢに格納
        Set1.frmB = New New_F

        ' frmB, Menu_frmB and frmE are created and parented here but not shown.
        Set1.frmB.MdiParent = Me

        Set1.Menu_frmB = New 検索

        Set1.Menu_frmB.MdiParent = Me
        ''ふぉーむＥに一覧 表示
        Set1.frmE = New 一覧
        Set1.frmE.MdiParent = Me


        Set1.frmA.Show()
        Set1.frmC.Show()
        Set1.frmD.Show()

    End Sub

End Class
