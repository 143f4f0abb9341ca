' Stops this form from being moved by swallowing the system move command before the default window
' procedure sees it.
Imports System.Windows.Forms

Public Class 条件_下左


    Const WM_SYSCOMMAND As Integer = &H112
    Const SC_MOVE As Integer = &HF010

    'フォーム移動できなくする
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        If m.Msg = WM_SYSCOMMAND Then
            ' Windows uses the low four bits of WParam internally, so they are masked off before
            ' comparing against SC_MOVE.
            If ((m.WParam.ToInt32() And &HFFF0) = SC_MOVE) Then
                m.Result = IntPtr.Zero
                Return
            End If
        End If
        MyBase.WndProc(m)
    End Sub
End Class
