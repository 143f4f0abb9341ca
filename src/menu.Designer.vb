<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class menu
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
        Me.b_001 = New System.Windows.Forms.Button
        Me.b_002 = New System.Windows.Forms.Button
        Me.b_003 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.b_end = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'b_001
        '
        Me.b_001.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.b_001.Location = New System.Drawing.Point(5, 16)
        Me.b_001.Name = "b_001"
        Me.b_001.Size = New System.Drawing.Size(130, 40)
        Me.b_001.TabIndex = 0
        Me.b_001.Text = "新　規　登　録"
        Me.b_001.UseVisualStyleBackColor = False
        '
        'b_002
        '
        Me.b_002.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.b_002.Location = New System.Drawing.Point(5, 62)
        Me.b_002.Name = "b_002"
        Me.b_002.Size = New System.Drawing.Size(130, 40)
        Me.b_002.TabIndex = 1
        Me.b_002.Text = "名　簿　検　索"
        Me.b_002.UseVisualStyleBackColor = False
        '
        'b_003
        '
        Me.b_003.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.b_003.Location = New System.Drawing.Point(5, 108)
        Me.b_003.Name = "b_003"
        Me.b_003.Size = New System.Drawing.Size(130, 40)
        Me.b_003.TabIndex = 2
        Me.b_003.Text = "ハ ガ キ 一 覧"
        Me.b_003.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button4.Location = New System.Drawing.Point(5, 154)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(130, 40)
        Me.Button4.TabIndex = 3
        Me.Button4.Text = "印　　　刷"
        Me.Button4.UseVisualStyleBackColor = False
        Me.Button4.Visible = False
        '
        'b_end
        '
        Me.b_end.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.b_end.Location = New System.Drawing.Point(5, 322)
        Me.b_end.Name = "b_end"
        Me.b_end.Size = New System.Drawing.Size(130, 40)
        Me.b_end.TabIndex = 3
        Me.b_end.Text = "終　　　了"
        Me.b_end.UseVisualStyleBackColor = False
        '
        'menu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(142, 374)
        Me.ControlBox = False
        Me.Controls.Add(Me.b_end)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.b_003)
        Me.Controls.Add(Me.b_002)
        Me.Controls.Add(Me.b_001)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(150, 400)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(150, 400)
        Me.Name = "menu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "メニュー"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents b_001 As System.Windows.Forms.Button
    Friend WithEvents b_002 As System.Windows.Forms.Button
    Friend WithEvents b_003 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents b_end As System.Windows.Forms.Button
End Class
