<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class New_F
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.d_002 = New System.Windows.Forms.TextBox
        Me.d_003 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.d_004 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.d_005 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.d_006 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.d_001 = New System.Windows.Forms.Label
        Me.b_001 = New System.Windows.Forms.Button
        Me.b_002 = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.d_007 = New System.Windows.Forms.TextBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.d_008 = New System.Windows.Forms.CheckBox
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label1.Location = New System.Drawing.Point(6, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "名前"
        '
        'd_002
        '
        Me.d_002.Location = New System.Drawing.Point(64, 36)
        Me.d_002.MaxLength = 15
        Me.d_002.Name = "d_002"
        Me.d_002.Size = New System.Drawing.Size(138, 19)
        Me.d_002.TabIndex = 1
        '
        'd_003
        '
        Me.d_003.Location = New System.Drawing.Point(64, 61)
        Me.d_003.MaxLength = 7
        Me.d_003.Name = "d_003"
        Me.d_003.Size = New System.Drawing.Size(55, 19)
        Me.d_003.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label2.Location = New System.Drawing.Point(6, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 12)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "郵便番号"
        '
        'd_004
        '
        Me.d_004.Location = New System.Drawing.Point(64, 86)
        Me.d_004.MaxLength = 100
        Me.d_004.Multiline = True
        Me.d_004.Name = "d_004"
        Me.d_004.Size = New System.Drawing.Size(412, 31)
        Me.d_004.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label3.Location = New System.Drawing.Point(6, 89)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(31, 12)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "住所"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label4.Location = New System.Drawing.Point(6, 126)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(57, 12)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "電話番号"
        '
        'd_005
        '
        Me.d_005.Location = New System.Drawing.Point(64, 123)
        Me.d_005.MaxLength = 11
        Me.d_005.Name = "d_005"
        Me.d_005.Size = New System.Drawing.Size(73, 19)
        Me.d_005.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label5.Location = New System.Drawing.Point(6, 151)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(57, 12)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "生年月日"
        '
        'd_006
        '
        Me.d_006.Location = New System.Drawing.Point(64, 148)
        Me.d_006.MaxLength = 8
        Me.d_006.Name = "d_006"
        Me.d_006.Size = New System.Drawing.Size(55, 19)
        Me.d_006.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label6.Location = New System.Drawing.Point(6, 12)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(44, 12)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "管理ID"
        '
        'd_001
        '
        Me.d_001.AutoSize = True
        Me.d_001.Location = New System.Drawing.Point(52, 12)
        Me.d_001.Name = "d_001"
        Me.d_001.Size = New System.Drawing.Size(40, 12)
        Me.d_001.TabIndex = 6
        Me.d_001.Text = "管理ID"
        '
        'b_001
        '
        Me.b_001.Location = New System.Drawing.Point(479, 333)
        Me.b_001.Name = "b_001"
        Me.b_001.Size = New System.Drawing.Size(65, 29)
        Me.b_001.TabIndex = 7
        Me.b_001.Text = "登　録"
        Me.b_001.UseVisualStyleBackColor = True
        '
        'b_002
        '
        Me.b_002.Location = New System.Drawing.Point(550, 334)
        Me.b_002.Name = "b_002"
        Me.b_002.Size = New System.Drawing.Size(65, 28)
        Me.b_002.TabIndex = 8
        Me.b_002.Text = "ｷｬﾝｾﾙ"
        Me.b_002.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.White
        Me.Label7.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label7.Location = New System.Drawing.Point(6, 176)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(26, 12)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "メモ"
        '
        'd_007
        '
        Me.d_007.Location = New System.Drawing.Point(64, 173)
        Me.d_007.MaxLength = 500
        Me.d_007.Multiline = True
        Me.d_007.Name = "d_007"
        Me.d_007.Size = New System.Drawing.Size(521, 112)
        Me.d_007.TabIndex = 6
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(603, 316)
        Me.TabControl1.TabIndex = 9
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.d_008)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.d_002)
        Me.TabPage1.Controls.Add(Me.d_001)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.d_003)
        Me.TabPage1.Controls.Add(Me.d_007)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.d_006)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.d_005)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.d_004)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Location = New System.Drawing.Point(4, 21)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(595, 291)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "基本項目"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'd_008
        '
        Me.d_008.AutoSize = True
        Me.d_008.Location = New System.Drawing.Point(541, 11)
        Me.d_008.Name = "d_008"
        Me.d_008.Size = New System.Drawing.Size(48, 16)
        Me.d_008.TabIndex = 7
        Me.d_008.Text = "削除"
        Me.d_008.UseVisualStyleBackColor = True
        '
        'New_F
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(627, 374)
        Me.ControlBox = False
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.b_002)
        Me.Controls.Add(Me.b_001)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Location = New System.Drawing.Point(151, 0)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(635, 400)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(635, 400)
        Me.Name = "New_F"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "新規登録"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents d_002 As System.Windows.Forms.TextBox
    Friend WithEvents d_003 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents d_004 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents d_005 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents d_006 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents d_001 As System.Windows.Forms.Label
    Friend WithEvents b_001 As System.Windows.Forms.Button
    Friend WithEvents b_002 As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents d_007 As System.Windows.Forms.TextBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents d_008 As CheckBox
End Class
