<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Settings
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Settings))
        Me.淡入淡出 = New System.Windows.Forms.GroupBox()
        Me.秒 = New System.Windows.Forms.Label()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.时间 = New System.Windows.Forms.Label()
        Me.TrackBar1 = New System.Windows.Forms.TrackBar()
        Me.输出设置 = New System.Windows.Forms.GroupBox()
        Me.默认亮度 = New System.Windows.Forms.Button()
        Me.分辨率 = New System.Windows.Forms.Label()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown()
        Me.亮度 = New System.Windows.Forms.Label()
        Me.TrackBar2 = New System.Windows.Forms.TrackBar()
        Me.淡入淡出.SuspendLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.输出设置.SuspendLayout()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '淡入淡出
        '
        Me.淡入淡出.Controls.Add(Me.秒)
        Me.淡入淡出.Controls.Add(Me.NumericUpDown1)
        Me.淡入淡出.Controls.Add(Me.时间)
        Me.淡入淡出.Controls.Add(Me.TrackBar1)
        Me.淡入淡出.Location = New System.Drawing.Point(25, 161)
        Me.淡入淡出.Name = "淡入淡出"
        Me.淡入淡出.Size = New System.Drawing.Size(163, 85)
        Me.淡入淡出.TabIndex = 68
        Me.淡入淡出.TabStop = False
        Me.淡入淡出.Text = "淡入淡出"
        Me.淡入淡出.Visible = False
        '
        '秒
        '
        Me.秒.AutoSize = True
        Me.秒.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.秒.Location = New System.Drawing.Point(118, 20)
        Me.秒.Name = "秒"
        Me.秒.Size = New System.Drawing.Size(17, 12)
        Me.秒.TabIndex = 68
        Me.秒.Text = "秒"
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.DecimalPlaces = 1
        Me.NumericUpDown1.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDown1.Location = New System.Drawing.Point(68, 16)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {30, 0, 0, 65536})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(38, 21)
        Me.NumericUpDown1.TabIndex = 68
        '
        '时间
        '
        Me.时间.AutoSize = True
        Me.时间.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.时间.Location = New System.Drawing.Point(24, 20)
        Me.时间.Name = "时间"
        Me.时间.Size = New System.Drawing.Size(29, 12)
        Me.时间.TabIndex = 67
        Me.时间.Text = "时间"
        '
        'TrackBar1
        '
        Me.TrackBar1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TrackBar1.LargeChange = 1
        Me.TrackBar1.Location = New System.Drawing.Point(6, 39)
        Me.TrackBar1.Maximum = 30
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Size = New System.Drawing.Size(151, 45)
        Me.TrackBar1.TabIndex = 66
        Me.TrackBar1.TickFrequency = 2
        Me.TrackBar1.Value = 15
        '
        '输出设置
        '
        Me.输出设置.Controls.Add(Me.默认亮度)
        Me.输出设置.Controls.Add(Me.分辨率)
        Me.输出设置.Controls.Add(Me.ComboBox3)
        Me.输出设置.Controls.Add(Me.NumericUpDown2)
        Me.输出设置.Controls.Add(Me.亮度)
        Me.输出设置.Controls.Add(Me.TrackBar2)
        Me.输出设置.ForeColor = System.Drawing.Color.White
        Me.输出设置.Location = New System.Drawing.Point(25, 12)
        Me.输出设置.Name = "输出设置"
        Me.输出设置.Size = New System.Drawing.Size(163, 151)
        Me.输出设置.TabIndex = 67
        Me.输出设置.TabStop = False
        Me.输出设置.Text = "输出"
        '
        '默认亮度
        '
        Me.默认亮度.BackColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(57, Byte), Integer))
        Me.默认亮度.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.默认亮度.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.默认亮度.Location = New System.Drawing.Point(112, 70)
        Me.默认亮度.Name = "默认亮度"
        Me.默认亮度.Size = New System.Drawing.Size(40, 23)
        Me.默认亮度.TabIndex = 65
        Me.默认亮度.Text = "默认"
        Me.默认亮度.UseVisualStyleBackColor = False
        '
        '分辨率
        '
        Me.分辨率.AutoSize = True
        Me.分辨率.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.分辨率.Location = New System.Drawing.Point(13, 19)
        Me.分辨率.Name = "分辨率"
        Me.分辨率.Size = New System.Drawing.Size(41, 12)
        Me.分辨率.TabIndex = 65
        Me.分辨率.Text = "分辨率"
        '
        'ComboBox3
        '
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Items.AddRange(New Object() {"1024x768@60HZ ", "1536x1536@60HZ", "1600x1200@60HZ ", "1920x1080@60HZ", "1920x1280@60HZ", "2048x1152@60HZ", "2304x1152@60HZ", "2560x960@60HZ", "3840x640@60HZ", "自定义分辨率"})
        Me.ComboBox3.Location = New System.Drawing.Point(12, 39)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(134, 20)
        Me.ComboBox3.TabIndex = 30
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.Location = New System.Drawing.Point(66, 71)
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Size = New System.Drawing.Size(38, 21)
        Me.NumericUpDown2.TabIndex = 63
        '
        '亮度
        '
        Me.亮度.AutoSize = True
        Me.亮度.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.亮度.Location = New System.Drawing.Point(16, 75)
        Me.亮度.Name = "亮度"
        Me.亮度.Size = New System.Drawing.Size(29, 12)
        Me.亮度.TabIndex = 62
        Me.亮度.Text = "亮度"
        '
        'TrackBar2
        '
        Me.TrackBar2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TrackBar2.Location = New System.Drawing.Point(6, 99)
        Me.TrackBar2.Maximum = 100
        Me.TrackBar2.Name = "TrackBar2"
        Me.TrackBar2.Size = New System.Drawing.Size(151, 45)
        Me.TrackBar2.TabIndex = 26
        Me.TrackBar2.TickFrequency = 5
        Me.TrackBar2.Value = 64
        '
        'Settings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(57, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(214, 175)
        Me.Controls.Add(Me.淡入淡出)
        Me.Controls.Add(Me.输出设置)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Settings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Settings"
        Me.淡入淡出.ResumeLayout(false)
        Me.淡入淡出.PerformLayout
        CType(Me.NumericUpDown1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.TrackBar1,System.ComponentModel.ISupportInitialize).EndInit
        Me.输出设置.ResumeLayout(false)
        Me.输出设置.PerformLayout
        CType(Me.NumericUpDown2,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.TrackBar2,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents 淡入淡出 As System.Windows.Forms.GroupBox
    Friend WithEvents 秒 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents 时间 As System.Windows.Forms.Label
    Friend WithEvents TrackBar1 As System.Windows.Forms.TrackBar
    Friend WithEvents 输出设置 As System.Windows.Forms.GroupBox
    Friend WithEvents 默认亮度 As System.Windows.Forms.Button
    Friend WithEvents 分辨率 As System.Windows.Forms.Label
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents 亮度 As System.Windows.Forms.Label
    Friend WithEvents TrackBar2 As System.Windows.Forms.TrackBar
End Class
