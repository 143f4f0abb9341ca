<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 検索_下右
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.T_001 = New System.Windows.Forms.Label
        Me.T_004 = New System.Windows.Forms.Label
        Me.T_002 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.i_002 = New System.Windows.Forms.Button
        Me.T_005 = New System.Windows.Forms.Label
        Me.T_003 = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'T_001
        '
        Me.T_001.AutoSize = True
        Me.T_001.Font = New System.Drawing.Font("ＭＳ 明朝", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.T_001.Location = New System.Drawing.Point(15, 8)
        Me.T_001.Name = "T_001"
        Me.T_001.Size = New System.Drawing.Size(311, 16)
        Me.T_001.TabIndex = 1
        Me.T_001.Text = "岡山　太郎　1977年11月11日生（28歳)"
        '
        'T_004
        '
        Me.T_004.AutoSize = True
        Me.T_004.Location = New System.Drawing.Point(65, 55)
        Me.T_004.Name = "T_004"
        Me.T_004.Size = New System.Drawing.Size(203, 12)
        Me.T_004.TabIndex = 1
        Me.T_004.Text = "℡：000-000-0000/携帯：000-000-0000"
        '
        'T_002
        '
        Me.T_002.AutoSize = True
        Me.T_002.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_002.Location = New System.Drawing.Point(35, 28)
        Me.T_002.Name = "T_002"
        Me.T_002.Size = New System.Drawing.Size(65, 12)
        Me.T_002.TabIndex = 1
        Me.T_002.Text = "〒710-0033"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(517, 12)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(77, 23)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "イベント一覧"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'i_002
        '
        Me.i_002.Location = New System.Drawing.Point(517, 39)
        Me.i_002.Name = "i_002"
        Me.i_002.Size = New System.Drawing.Size(77, 23)
        Me.i_002.TabIndex = 2
        Me.i_002.Text = "はがき一覧"
        Me.i_002.UseVisualStyleBackColor = True
        Me.i_002.Visible = False
        '
        'T_005
        '
        Me.T_005.AutoSize = True
        Me.T_005.Location = New System.Drawing.Point(65, 69)
        Me.T_005.Name = "T_005"
        Me.T_005.Size = New System.Drawing.Size(482, 12)
        Me.T_005.TabIndex = 1
        Me.T_005.Text = "メモ入力欄メモ入力欄メモ入力欄メモ入力欄メモ入力欄メモ入力欄メモ入力欄メモ入力欄メモ入力欄"
        '
        'T_003
        '
        Me.T_003.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.T_003.Location = New System.Drawing.Point(106, 28)
        Me.T_003.Multiline = True
        Me.T_003.Name = "T_003"
        Me.T_003.Size = New System.Drawing.Size(396, 24)
        Me.T_003.TabIndex = 3
        Me.T_003.Text = "岡山県岡山市岡山町岡山番地1-200-301"
        '
        '検索_下右
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(627, 109)
        Me.ControlBox = False
        Me.Controls.Add(Me.T_003)
        Me.Controls.Add(Me.i_002)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.T_002)
        Me.Controls.Add(Me.T_001)
        Me.Controls.Add(Me.T_005)
        Me.Controls.Add(Me.T_004)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Location = New System.Drawing.Point(151, 401)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(635, 135)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(635, 135)
        Me.Name = "検索_下右"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "詳細表示"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents T_001 As System.Windows.Forms.Label
    Friend WithEvents T_004 As System.Windows.Forms.Label
    Friend WithEvents T_002 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents i_002 As System.Windows.Forms.Button
    Friend WithEvents T_005 As System.Windows.Forms.Label
    Friend WithEvents T_003 As System.Windows.Forms.TextBox
End Class
