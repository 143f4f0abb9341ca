<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 条件_下左
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Help_mes = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'Help_mes
        '
        Me.Help_mes.Location = New System.Drawing.Point(4, 4)
        Me.Help_mes.Multiline = True
        Me.Help_mes.Name = "Help_mes"
        Me.Help_mes.ReadOnly = True
        Me.Help_mes.Size = New System.Drawing.Size(133, 100)
        Me.Help_mes.TabIndex = 0
        Me.Help_mes.Text = "○詳細ボタンを押すと内容を修正で来ます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "○絞込みの内容をすべて空白" & _
            "にして検索すると全表示になります。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        '条件_下左
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(142, 109)
        Me.ControlBox = False
        Me.Controls.Add(Me.Help_mes)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Location = New System.Drawing.Point(0, 401)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(150, 135)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(150, 135)
        Me.Name = "条件_下左"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "簡易ヘルプ"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Help_mes As System.Windows.Forms.TextBox
End Class
