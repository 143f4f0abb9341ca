<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 一覧
    Inherits System.Windows.Forms.Form

    'Form は Dispose をオーバーライドして、コンポーネント一覧をクリーンアップします。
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.DGV2 = New System.Windows.Forms.DataGridView
        Me.h_005 = New System.Windows.Forms.Button
        Me.h_006 = New System.Windows.Forms.Button
        Me.h_001 = New System.Windows.Forms.Button
        Me.h_002 = New System.Windows.Forms.Button
        Me.h_003 = New System.Windows.Forms.Button
        Me.CB_001 = New System.Windows.Forms.ComboBox
        Me.CB_002 = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.h_004 = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.L_001 = New System.Windows.Forms.Label
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DGV2
        '
        Me.DGV2.BackgroundColor = System.Drawing.Color.White
        Me.DGV2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV2.DefaultCellStyle = DataGridViewCellStyle1
        Me.DGV2.Location = New System.Drawing.Point(12, 38)
        Me.DGV2.Name = "DGV2"
        Me.DGV2.ReadOnly = True
        Me.DGV2.RowTemplate.Height = 21
        Me.DGV2.Size = New System.Drawing.Size(603, 300)
        Me.DGV2.TabIndex = 0
        '
        'h_005
        '
        Me.h_005.Location = New System.Drawing.Point(468, 349)
        Me.h_005.Name = "h_005"
        Me.h_005.Size = New System.Drawing.Size(68, 22)
        Me.h_005.TabIndex = 1
        Me.h_005.Text = "登　録"
        Me.h_005.UseVisualStyleBackColor = True
        '
        'h_006
        '
        Me.h_006.Location = New System.Drawing.Point(542, 349)
        Me.h_006.Name = "h_006"
        Me.h_006.Size = New System.Drawing.Size(68, 22)
        Me.h_006.TabIndex = 2
        Me.h_006.Text = "ｷｬﾝｾﾙ"
        Me.h_006.UseVisualStyleBackColor = True
        '
        'h_001
        '
        Me.h_001.Location = New System.Drawing.Point(14, 349)
        Me.h_001.Name = "h_001"
        Me.h_001.Size = New System.Drawing.Size(83, 21)
        Me.h_001.TabIndex = 3
        Me.h_001.Text = "ハガキチェック"
        Me.h_001.UseVisualStyleBackColor = True
        '
        'h_002
        '
        Me.h_002.Location = New System.Drawing.Point(103, 349)
        Me.h_002.Name = "h_002"
        Me.h_002.Size = New System.Drawing.Size(83, 21)
        Me.h_002.TabIndex = 3
        Me.h_002.Text = "年度別一覧"
        Me.h_002.UseVisualStyleBackColor = True
        '
        'h_003
        '
        Me.h_003.Location = New System.Drawing.Point(192, 349)
        Me.h_003.Name = "h_003"
        Me.h_003.Size = New System.Drawing.Size(83, 21)
        Me.h_003.TabIndex = 3
        Me.h_003.Text = "ハガキ別一覧"
        Me.h_003.UseVisualStyleBackColor = True
        '
        'CB_001
        '
        Me.CB_001.FormattingEnabled = True
        Me.CB_001.Location = New System.Drawing.Point(258, 8)
        Me.CB_001.Name = "CB_001"
        Me.CB_001.Size = New System.Drawing.Size(51, 20)
        Me.CB_001.TabIndex = 4
        '
        'CB_002
        '
        Me.CB_002.FormattingEnabled = True
        Me.CB_002.Location = New System.Drawing.Point(412, 8)
        Me.CB_002.Name = "CB_002"
        Me.CB_002.Size = New System.Drawing.Size(109, 20)
        Me.CB_002.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(315, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(17, 12)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "年"
        '
        'h_004
        '
        Me.h_004.Location = New System.Drawing.Point(528, 7)
        Me.h_004.Name = "h_004"
        Me.h_004.Size = New System.Drawing.Size(82, 21)
        Me.h_004.TabIndex = 6
        Me.h_004.Text = "表　　示"
        Me.h_004.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(347, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 12)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "ハガキ種類："
        '
        'L_001
        '
        Me.L_001.AutoSize = True
        Me.L_001.Font = New System.Drawing.Font("MS UI Gothic", 17.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.L_001.Location = New System.Drawing.Point(2, 7)
        Me.L_001.Name = "L_001"
        Me.L_001.Size = New System.Drawing.Size(164, 23)
        Me.L_001.TabIndex = 8
        Me.L_001.Text = "選択してください"
        '
        '一覧
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(627, 374)
        Me.ControlBox = False
        Me.Controls.Add(Me.L_001)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.h_004)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CB_002)
        Me.Controls.Add(Me.CB_001)
        Me.Controls.Add(Me.h_003)
        Me.Controls.Add(Me.h_002)
        Me.Controls.Add(Me.h_001)
        Me.Controls.Add(Me.h_006)
        Me.Controls.Add(Me.h_005)
        Me.Controls.Add(Me.DGV2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Location = New System.Drawing.Point(151, 0)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(635, 400)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(635, 400)
        Me.Name = "一覧"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "一覧"
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DGV2 As System.Windows.Forms.DataGridView
    Friend WithEvents h_005 As System.Windows.Forms.Button
    Friend WithEvents h_006 As System.Windows.Forms.Button
    Friend WithEvents h_001 As System.Windows.Forms.Button
    Friend WithEvents h_002 As System.Windows.Forms.Button
    Friend WithEvents h_003 As System.Windows.Forms.Button
    Friend WithEvents CB_001 As System.Windows.Forms.ComboBox
    Friend WithEvents CB_002 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents h_004 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents L_001 As System.Windows.Forms.Label
End Class
