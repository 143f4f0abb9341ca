''' <summary>
''' Child window that, like Main_F, swallows the system Move command so it cannot be moved by the
''' user; its load handler does nothing.
''' </summary>
Public Class Main_L

    Private Const WM_SYSCOMMAND As Integer = &H112
    Private Const SC_MOVE As Integer = &HF010

    Protected Overrides Sub WndProc(ByRef m As Message)
        If m.Msg = WM_SYSCOMMAND Then
            If (m.WParam.ToInt32 And &HFFF0) = SC_MOVE Then
                m.Result = IntPtr.Zero
                Return
            End If
        End If
        MyBase.WndProc(m)
    End Sub

    Private Sub Main_L_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub
End Class
