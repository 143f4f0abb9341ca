<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 検索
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.詳細 = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.管理ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.名前 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.住所 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.b_001 = New System.Windows.Forms.Button()
        Me.RB3 = New System.Windows.Forms.RadioButton()
        Me.RB2 = New System.Windows.Forms.RadioButton()
        Me.RB1 = New System.Windows.Forms.RadioButton()
        Me.d_003 = New System.Windows.Forms.TextBox()
        Me.d_002 = New System.Windows.Forms.TextBox()
        Me.d_001 = New System.Windows.Forms.TextBox()
        Me.SB_001 = New System.Windows.Forms.Button()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.AllowUserToResizeColumns = False
        Me.DGV1.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DGV1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV1.BackgroundColor = System.Drawing.Color.White
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.詳細, Me.管理ID, Me.名前, Me.住所})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV1.DefaultCellStyle = DataGridViewCellStyle2
        Me.DGV1.Location = New System.Drawing.Point(12, 35)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.RowTemplate.Height = 21
        Me.DGV1.Size = New System.Drawing.Size(603, 330)
        Me.DGV1.TabIndex = 0
        '
        '詳細
        '
        Me.詳細.HeaderText = "詳細"
        Me.詳細.Name = "詳細"
        Me.詳細.ReadOnly = True
        Me.詳細.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.詳細.Width = 50
        '
        '管理ID
        '
        Me.管理ID.HeaderText = "管理ID"
        Me.管理ID.Name = "管理ID"
        Me.管理ID.ReadOnly = True
        Me.管理ID.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.管理ID.Width = 65
        '
        '名前
        '
        Me.名前.HeaderText = "名前"
        Me.名前.Name = "名前"
        Me.名前.ReadOnly = True
        Me.名前.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.名前.Width = 185
        '
        '住所
        '
        Me.住所.HeaderText = "住所"
        Me.住所.Name = "住所"
        Me.住所.ReadOnly = True
        Me.住所.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.住所.Width = 300
        '
        'b_001
        '
        Me.b_001.Location = New System.Drawing.Point(531, 6)
        Me.b_001.Name = "b_001"
        Me.b_001.Size = New System.Drawing.Size(84, 23)
        Me.b_001.TabIndex = 1
        Me.b_001.Text = "閉じる"
        Me.b_001.UseVisualStyleBackColor = True
        '
        'RB3
        '
        Me.RB3.AutoSize = True
        Me.RB3.Location = New System.Drawing.Point(292, 9)
        Me.RB3.Name = "RB3"
        Me.RB3.Size = New System.Drawing.Size(71, 16)
        Me.RB3.TabIndex = 8
        Me.RB3.TabStop = True
        Me.RB3.Text = "住所検索"
        Me.RB3.UseVisualStyleBackColor = True
        '
        'RB2
        '
        Me.RB2.AutoSize = True
        Me.RB2.Location = New System.Drawing.Point(143, 9)
        Me.RB2.Name = "RB2"
        Me.RB2.Size = New System.Drawing.Size(71, 16)
        Me.RB2.TabIndex = 9
        Me.RB2.TabStop = True
        Me.RB2.Text = "名前検索"
        Me.RB2.UseVisualStyleBackColor = True
        '
        'RB1
        '
        Me.RB1.AutoSize = True
        Me.RB1.Location = New System.Drawing.Point(7, 9)
        Me.RB1.Name = "RB1"
        Me.RB1.Size = New System.Drawing.Size(58, 16)
        Me.RB1.TabIndex = 10
        Me.RB1.TabStop = True
        Me.RB1.Text = "ID検索"
        Me.RB1.UseVisualStyleBackColor = True
        '
        'd_003
        '
        Me.d_003.Location = New System.Drawing.Point(369, 8)
        Me.d_003.Name = "d_003"
        Me.d_003.Size = New System.Drawing.Size(66, 19)
        Me.d_003.TabIndex = 5
        '
        'd_002
        '
        Me.d_002.Location = New System.Drawing.Point(220, 8)
        Me.d_002.Name = "d_002"
        Me.d_002.Size = New System.Drawing.Size(66, 19)
        Me.d_002.TabIndex = 6
        '
        'd_001
        '
        Me.d_001.Location = New System.Drawing.Point(71, 8)
        Me.d_001.Name = "d_001"
        Me.d_001.Size = New System.Drawing.Size(66, 19)
        Me.d_001.TabIndex = 7
        '
        'SB_001
        '
        Me.SB_001.Location = New System.Drawing.Point(441, 6)
        Me.SB_001.Name = "SB_001"
        Me.SB_001.Size = New System.Drawing.Size(84, 23)
        Me.SB_001.TabIndex = 11
        Me.SB_001.Text = "検　　索"
        Me.SB_001.UseVisualStyleBackColor = True
        '
        '検索
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(627, 374)
        Me.ControlBox = False
        Me.Controls.Add(Me.SB_001)
        Me.Controls.Add(Me.RB3)
        Me.Controls.Add(Me.RB2)
        Me.Controls.Add(Me.RB1)
        Me.Controls.Add(Me.d_003)
        Me.Controls.Add(Me.d_002)
        Me.Controls.Add(Me.d_001)
        Me.Controls.Add(Me.b_001)
        Me.Controls.Add(Me.DGV1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Location = New System.Drawing.Point(151, 0)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(635, 400)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(635, 400)
        Me.Name = "検索"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "検索"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents b_001 As System.Windows.Forms.Button
    Friend WithEvents 詳細 As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents 管理ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 名前 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 住所 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RB3 As System.Windows.Forms.RadioButton
    Friend WithEvents RB2 As System.Windows.Forms.RadioButton
    Friend WithEvents RB1 As System.Windows.Forms.RadioButton
    Friend WithEvents d_003 As System.Windows.Forms.TextBox
    Friend WithEvents d_002 As System.Windows.Forms.TextBox
    Friend WithEvents d_001 As System.Windows.Forms.TextBox
    Friend WithEvents SB_001 As System.Windows.Forms.Button
End Class
