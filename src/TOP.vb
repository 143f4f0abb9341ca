' Splash form that quits if the program is already running, then fades out and shows MainForm.
' Load removes the border, sets a rectangular region and starts a 50 ms timer. Each tick lowers
' Opacity, slowly above 0.9 and faster below. At zero the timer stops and the form hides.
Imports System.Drawing.Drawing2D
Imports System.Diagnostics

Public Class TOP

    Dim Form_X, Form_Y As Integer

        Private Sub top_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim ProcessName As String

        Dim myProcess() As Process

        ProcessName = Process.GetCurrentProcess().ProcessName
        myProcess = Process.GetProcessesByName(ProcessName)
        ' Under Mono another copy goes by the runtime's name; only its command line names the program.
        myProcess = myProcess.Concat(Process.GetProcessesByName("mono-sgen").Where(Function(p) IO.File.ReadAllText("/proc/" & p.Id & "/cmdline").Contains(ProcessName & ".exe"))).ToArray()

        ' The list includes this process itself, so an upper bound above zero means a second copy
        ' exists.
        If UBound(myProcess) > 0 Then
            MsgBox("すでに起動しています")
            End
        End If

        Timer1.Enabled = False
        Timer1.Interval = 50

        Dim gp As New GraphicsPath

        FormBorderStyle = FormBorderStyle.None

        Dim rect As New Rectangle(0, 0, Me.Width, Me.Height)

        'GraphicsPathに長方形を追加する
        gp.AddRectangle(rect)

        Region = New Region(gp)
        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If Me.Opacity <= 0 Then
            Timer1.Enabled = False
            MainForm.Show()
            Me.Hide()
        End If
        If Me.Opacity > 0.9 Then
            Me.Opacity = Me.Opacity - 0.003
        Else
            Me.Opacity = Me.Opacity - 0.025
        End If

   
    End Sub

  
End Class
