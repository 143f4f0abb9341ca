<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main_F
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main_F))
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox
        Me.V_001 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'RichTextBox1
        '
        Me.RichTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox1.Location = New System.Drawing.Point(12, 12)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(605, 352)
        Me.RichTextBox1.TabIndex = 1
        Me.RichTextBox1.Text = resources.GetString("RichTextBox1.Text")
        '
        'V_001
        '
        Me.V_001.BackColor = System.Drawing.Color.LightSteelBlue
        Me.V_001.Location = New System.Drawing.Point(486, 325)
        Me.V_001.Name = "V_001"
        Me.V_001.Size = New System.Drawing.Size(115, 38)
        Me.V_001.TabIndex = 2
        Me.V_001.Text = "バージョンアップ"
        Me.V_001.UseVisualStyleBackColor = False
        Me.V_001.Visible = False
        '
        'Main_F
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(629, 376)
        Me.ControlBox = False
        Me.Controls.Add(Me.V_001)
        Me.Controls.Add(Me.RichTextBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Location = New System.Drawing.Point(151, 0)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(635, 400)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(635, 400)
        Me.Name = "Main_F"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "メイン画面"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents V_001 As System.Windows.Forms.Button
End Class
