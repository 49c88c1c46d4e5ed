<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SpliceLeader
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SpliceLeader))
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.输出1 = New System.Windows.Forms.ToolStripMenuItem
        Me.输出2 = New System.Windows.Forms.ToolStripMenuItem
        Me.输出3 = New System.Windows.Forms.ToolStripMenuItem
        Me.输出4 = New System.Windows.Forms.ToolStripMenuItem
        Me.删除信号 = New System.Windows.Forms.ToolStripMenuItem
        Me.删除所有信号 = New System.Windows.Forms.ToolStripMenuItem
        Me.Timer_Splice = New System.Windows.Forms.Timer(Me.components)
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.第二步 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown
        Me.水平总像素 = New System.Windows.Forms.Label
        Me.垂直总像素 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.NumericUpDown_VS_D = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown_HS_D = New System.Windows.Forms.NumericUpDown
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.NumericUpDown_VS_C = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown_HS_C = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.NumericUpDown_VS_B = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown_HS_B = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.NumericUpDown_VS_A = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown_HS_A = New System.Windows.Forms.NumericUpDown
        Me.第三步 = New System.Windows.Forms.Label
        Me.上一步 = New System.Windows.Forms.Button
        Me.取消 = New System.Windows.Forms.Button
        Me.完成 = New System.Windows.Forms.Button
        Me.Splice_1 = New System.Windows.Forms.PictureBox
        Me.Splice_2 = New System.Windows.Forms.PictureBox
        Me.Splice_4 = New System.Windows.Forms.PictureBox
        Me.Splice_3 = New System.Windows.Forms.PictureBox
        Me.Timer_ReadSplicedata = New System.Windows.Forms.Timer(Me.components)
        Me.ContextMenuStrip1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_VS_D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_HS_D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_VS_C, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_HS_C, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_VS_B, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_HS_B, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_VS_A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_HS_A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Splice_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Splice_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Splice_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Splice_3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.输出1, Me.输出2, Me.输出3, Me.输出4, Me.删除信号, Me.删除所有信号})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(149, 136)
        '
        '输出1
        '
        Me.输出1.Name = "输出1"
        Me.输出1.Size = New System.Drawing.Size(148, 22)
        Me.输出1.Text = "输出1"
        '
        '输出2
        '
        Me.输出2.Name = "输出2"
        Me.输出2.Size = New System.Drawing.Size(148, 22)
        Me.输出2.Text = "输出2"
        '
        '输出3
        '
        Me.输出3.Name = "输出3"
        Me.输出3.Size = New System.Drawing.Size(148, 22)
        Me.输出3.Text = "输出3"
        '
        '输出4
        '
        Me.输出4.Name = "输出4"
        Me.输出4.Size = New System.Drawing.Size(148, 22)
        Me.输出4.Text = "输出4"
        '
        '删除信号
        '
        Me.删除信号.Name = "删除信号"
        Me.删除信号.Size = New System.Drawing.Size(148, 22)
        Me.删除信号.Text = "删除信号"
        '
        '删除所有信号
        '
        Me.删除所有信号.Name = "删除所有信号"
        Me.删除所有信号.Size = New System.Drawing.Size(148, 22)
        Me.删除所有信号.Text = "清空所有信号"
        '
        'Timer_Splice
        '
        Me.Timer_Splice.Enabled = True
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(61, Byte), Integer), CType(CType(61, Byte), Integer))
        Me.Panel2.BackgroundImage = My.Resources.Resources.拼接向导1X1黑2
        Me.Panel2.Controls.Add(Me.Button4)
        Me.Panel2.Controls.Add(Me.Button5)
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Controls.Add(Me.Button2)
        Me.Panel2.Controls.Add(Me.Button3)
        Me.Panel2.Controls.Add(Me.第二步)
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1084, 662)
        Me.Panel2.TabIndex = 60
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button4.FlatAppearance.BorderSize = 0
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Font = New System.Drawing.Font("宋体", 56.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.White
        Me.Button4.Location = New System.Drawing.Point(30, 285)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(48, 86)
        Me.Button4.TabIndex = 63
        Me.Button4.Text = "<"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button5.FlatAppearance.BorderSize = 0
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Font = New System.Drawing.Font("宋体", 56.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.White
        Me.Button5.Location = New System.Drawing.Point(1014, 285)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(50, 86)
        Me.Button5.TabIndex = 62
        Me.Button5.Text = ">"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(810, 631)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 61
        Me.Button1.Text = "上一步"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Location = New System.Drawing.Point(972, 631)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 60
        Me.Button2.Text = "取消"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.Button3.FlatAppearance.BorderSize = 0
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.ForeColor = System.Drawing.Color.White
        Me.Button3.Location = New System.Drawing.Point(891, 631)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 23)
        Me.Button3.TabIndex = 59
        Me.Button3.Text = "下一步"
        Me.Button3.UseVisualStyleBackColor = False
        '
        '第二步
        '
        Me.第二步.AutoSize = True
        Me.第二步.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.第二步.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.第二步.ForeColor = System.Drawing.Color.White
        Me.第二步.Location = New System.Drawing.Point(12, 9)
        Me.第二步.Name = "第二步"
        Me.第二步.Size = New System.Drawing.Size(67, 14)
        Me.第二步.TabIndex = 58
        Me.第二步.Text = "第二步："
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(61, Byte), Integer), CType(CType(61, Byte), Integer))
        Me.Panel1.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
        Me.Panel1.Controls.Add(Me.NumericUpDown2)
        Me.Panel1.Controls.Add(Me.NumericUpDown1)
        Me.Panel1.Controls.Add(Me.水平总像素)
        Me.Panel1.Controls.Add(Me.垂直总像素)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.NumericUpDown_VS_D)
        Me.Panel1.Controls.Add(Me.NumericUpDown_HS_D)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.NumericUpDown_VS_C)
        Me.Panel1.Controls.Add(Me.NumericUpDown_HS_C)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.NumericUpDown_VS_B)
        Me.Panel1.Controls.Add(Me.NumericUpDown_HS_B)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.NumericUpDown_VS_A)
        Me.Panel1.Controls.Add(Me.NumericUpDown_HS_A)
        Me.Panel1.Controls.Add(Me.第三步)
        Me.Panel1.Controls.Add(Me.上一步)
        Me.Panel1.Controls.Add(Me.取消)
        Me.Panel1.Controls.Add(Me.完成)
        Me.Panel1.Controls.Add(Me.Splice_1)
        Me.Panel1.Controls.Add(Me.Splice_2)
        Me.Panel1.Controls.Add(Me.Splice_4)
        Me.Panel1.Controls.Add(Me.Splice_3)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1084, 662)
        Me.Panel1.TabIndex = 59
        Me.Panel1.Visible = False
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.Location = New System.Drawing.Point(497, 6)
        Me.NumericUpDown2.Maximum = New Decimal(New Integer() {65536, 0, 0, 0})
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Size = New System.Drawing.Size(52, 21)
        Me.NumericUpDown2.TabIndex = 116
        Me.NumericUpDown2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Location = New System.Drawing.Point(44, 284)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {65536, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(52, 21)
        Me.NumericUpDown1.TabIndex = 115
        Me.NumericUpDown1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '水平总像素
        '
        Me.水平总像素.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.水平总像素.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.水平总像素.ForeColor = System.Drawing.Color.White
        Me.水平总像素.Location = New System.Drawing.Point(491, 29)
        Me.水平总像素.Name = "水平总像素"
        Me.水平总像素.Size = New System.Drawing.Size(65, 12)
        Me.水平总像素.TabIndex = 113
        Me.水平总像素.Text = "水平总像素"
        Me.水平总像素.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '垂直总像素
        '
        Me.垂直总像素.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.垂直总像素.ForeColor = System.Drawing.Color.White
        Me.垂直总像素.Location = New System.Drawing.Point(38, 308)
        Me.垂直总像素.Name = "垂直总像素"
        Me.垂直总像素.Size = New System.Drawing.Size(65, 12)
        Me.垂直总像素.TabIndex = 114
        Me.垂直总像素.Text = "垂直总像素"
        Me.垂直总像素.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(554, 375)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 12)
        Me.Label7.TabIndex = 112
        Me.Label7.Text = "垂直起始"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(554, 332)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(53, 12)
        Me.Label8.TabIndex = 111
        Me.Label8.Text = "水平起始"
        '
        'NumericUpDown_VS_D
        '
        Me.NumericUpDown_VS_D.BackColor = System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.NumericUpDown_VS_D.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.NumericUpDown_VS_D.ForeColor = System.Drawing.Color.OrangeRed
        Me.NumericUpDown_VS_D.Location = New System.Drawing.Point(615, 368)
        Me.NumericUpDown_VS_D.Maximum = New Decimal(New Integer() {65536, 0, 0, 0})
        Me.NumericUpDown_VS_D.Name = "NumericUpDown_VS_D"
        Me.NumericUpDown_VS_D.Size = New System.Drawing.Size(64, 26)
        Me.NumericUpDown_VS_D.TabIndex = 110
        Me.NumericUpDown_VS_D.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'NumericUpDown_HS_D
        '
        Me.NumericUpDown_HS_D.BackColor = System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.NumericUpDown_HS_D.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.NumericUpDown_HS_D.ForeColor = System.Drawing.Color.OrangeRed
        Me.NumericUpDown_HS_D.Location = New System.Drawing.Point(615, 325)
        Me.NumericUpDown_HS_D.Maximum = New Decimal(New Integer() {65536, 0, 0, 0})
        Me.NumericUpDown_HS_D.Name = "NumericUpDown_HS_D"
        Me.NumericUpDown_HS_D.Size = New System.Drawing.Size(64, 26)
        Me.NumericUpDown_HS_D.TabIndex = 109
        Me.NumericUpDown_HS_D.TabStop = False
        Me.NumericUpDown_HS_D.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(125, 382)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 12)
        Me.Label5.TabIndex = 108
        Me.Label5.Text = "垂直起始"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(125, 339)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 12)
        Me.Label6.TabIndex = 107
        Me.Label6.Text = "水平起始"
        '
        'NumericUpDown_VS_C
        '
        Me.NumericUpDown_VS_C.BackColor = System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.NumericUpDown_VS_C.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.NumericUpDown_VS_C.ForeColor = System.Drawing.Color.OrangeRed
        Me.NumericUpDown_VS_C.Location = New System.Drawing.Point(186, 375)
        Me.NumericUpDown_VS_C.Maximum = New Decimal(New Integer() {65536, 0, 0, 0})
        Me.NumericUpDown_VS_C.Name = "NumericUpDown_VS_C"
        Me.NumericUpDown_VS_C.Size = New System.Drawing.Size(64, 26)
        Me.NumericUpDown_VS_C.TabIndex = 106
        Me.NumericUpDown_VS_C.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'NumericUpDown_HS_C
        '
        Me.NumericUpDown_HS_C.BackColor = System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.NumericUpDown_HS_C.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.NumericUpDown_HS_C.ForeColor = System.Drawing.Color.OrangeRed
        Me.NumericUpDown_HS_C.Location = New System.Drawing.Point(186, 332)
        Me.NumericUpDown_HS_C.Maximum = New Decimal(New Integer() {65536, 0, 0, 0})
        Me.NumericUpDown_HS_C.Name = "NumericUpDown_HS_C"
        Me.NumericUpDown_HS_C.Size = New System.Drawing.Size(64, 26)
        Me.NumericUpDown_HS_C.TabIndex = 105
        Me.NumericUpDown_HS_C.TabStop = False
        Me.NumericUpDown_HS_C.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(554, 118)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 12)
        Me.Label3.TabIndex = 104
        Me.Label3.Text = "垂直起始"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(554, 75)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 12)
        Me.Label4.TabIndex = 103
        Me.Label4.Text = "水平起始"
        '
        'NumericUpDown_VS_B
        '
        Me.NumericUpDown_VS_B.BackColor = System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.NumericUpDown_VS_B.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.NumericUpDown_VS_B.ForeColor = System.Drawing.Color.OrangeRed
        Me.NumericUpDown_VS_B.Location = New System.Drawing.Point(615, 111)
        Me.NumericUpDown_VS_B.Maximum = New Decimal(New Integer() {65536, 0, 0, 0})
        Me.NumericUpDown_VS_B.Name = "NumericUpDown_VS_B"
        Me.NumericUpDown_VS_B.Size = New System.Drawing.Size(64, 26)
        Me.NumericUpDown_VS_B.TabIndex = 102
        Me.NumericUpDown_VS_B.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'NumericUpDown_HS_B
        '
        Me.NumericUpDown_HS_B.BackColor = System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.NumericUpDown_HS_B.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.NumericUpDown_HS_B.ForeColor = System.Drawing.Color.OrangeRed
        Me.NumericUpDown_HS_B.Location = New System.Drawing.Point(615, 68)
        Me.NumericUpDown_HS_B.Maximum = New Decimal(New Integer() {65536, 0, 0, 0})
        Me.NumericUpDown_HS_B.Name = "NumericUpDown_HS_B"
        Me.NumericUpDown_HS_B.Size = New System.Drawing.Size(64, 26)
        Me.NumericUpDown_HS_B.TabIndex = 101
        Me.NumericUpDown_HS_B.TabStop = False
        Me.NumericUpDown_HS_B.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(125, 117)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 12)
        Me.Label2.TabIndex = 100
        Me.Label2.Text = "垂直起始"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(125, 74)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 99
        Me.Label1.Text = "水平起始"
        '
        'NumericUpDown_VS_A
        '
        Me.NumericUpDown_VS_A.BackColor = System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.NumericUpDown_VS_A.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.NumericUpDown_VS_A.ForeColor = System.Drawing.Color.OrangeRed
        Me.NumericUpDown_VS_A.Location = New System.Drawing.Point(186, 110)
        Me.NumericUpDown_VS_A.Maximum = New Decimal(New Integer() {65536, 0, 0, 0})
        Me.NumericUpDown_VS_A.Name = "NumericUpDown_VS_A"
        Me.NumericUpDown_VS_A.Size = New System.Drawing.Size(64, 26)
        Me.NumericUpDown_VS_A.TabIndex = 98
        Me.NumericUpDown_VS_A.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'NumericUpDown_HS_A
        '
        Me.NumericUpDown_HS_A.BackColor = System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.NumericUpDown_HS_A.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.NumericUpDown_HS_A.ForeColor = System.Drawing.Color.OrangeRed
        Me.NumericUpDown_HS_A.Location = New System.Drawing.Point(186, 67)
        Me.NumericUpDown_HS_A.Maximum = New Decimal(New Integer() {65536, 0, 0, 0})
        Me.NumericUpDown_HS_A.Name = "NumericUpDown_HS_A"
        Me.NumericUpDown_HS_A.Size = New System.Drawing.Size(64, 26)
        Me.NumericUpDown_HS_A.TabIndex = 97
        Me.NumericUpDown_HS_A.TabStop = False
        Me.NumericUpDown_HS_A.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '第三步
        '
        Me.第三步.AutoSize = True
        Me.第三步.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(61, Byte), Integer), CType(CType(61, Byte), Integer))
        Me.第三步.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.第三步.ForeColor = System.Drawing.Color.White
        Me.第三步.Location = New System.Drawing.Point(12, 9)
        Me.第三步.Name = "第三步"
        Me.第三步.Size = New System.Drawing.Size(67, 14)
        Me.第三步.TabIndex = 59
        Me.第三步.Text = "第三步："
        '
        '上一步
        '
        Me.上一步.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.上一步.FlatAppearance.BorderSize = 0
        Me.上一步.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.上一步.ForeColor = System.Drawing.Color.White
        Me.上一步.Location = New System.Drawing.Point(810, 631)
        Me.上一步.Name = "上一步"
        Me.上一步.Size = New System.Drawing.Size(75, 23)
        Me.上一步.TabIndex = 45
        Me.上一步.Text = "上一步"
        Me.上一步.UseVisualStyleBackColor = False
        '
        '取消
        '
        Me.取消.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.取消.FlatAppearance.BorderSize = 0
        Me.取消.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.取消.ForeColor = System.Drawing.Color.White
        Me.取消.Location = New System.Drawing.Point(972, 631)
        Me.取消.Name = "取消"
        Me.取消.Size = New System.Drawing.Size(75, 23)
        Me.取消.TabIndex = 1
        Me.取消.Text = "取消"
        Me.取消.UseVisualStyleBackColor = False
        '
        '完成
        '
        Me.完成.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.完成.FlatAppearance.BorderSize = 0
        Me.完成.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.完成.ForeColor = System.Drawing.Color.White
        Me.完成.Location = New System.Drawing.Point(891, 631)
        Me.完成.Name = "完成"
        Me.完成.Size = New System.Drawing.Size(75, 23)
        Me.完成.TabIndex = 0
        Me.完成.Text = "完成"
        Me.完成.UseVisualStyleBackColor = False
        '
        'Splice_1
        '
        Me.Splice_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Splice_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Splice_1.Location = New System.Drawing.Point(105, 47)
        Me.Splice_1.Name = "Splice_1"
        Me.Splice_1.Size = New System.Drawing.Size(407, 247)
        Me.Splice_1.TabIndex = 46
        Me.Splice_1.TabStop = False
        '
        'Splice_2
        '
        Me.Splice_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Splice_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Splice_2.Location = New System.Drawing.Point(532, 47)
        Me.Splice_2.Name = "Splice_2"
        Me.Splice_2.Size = New System.Drawing.Size(397, 247)
        Me.Splice_2.TabIndex = 47
        Me.Splice_2.TabStop = False
        '
        'Splice_4
        '
        Me.Splice_4.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Splice_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Splice_4.Location = New System.Drawing.Point(532, 309)
        Me.Splice_4.Name = "Splice_4"
        Me.Splice_4.Size = New System.Drawing.Size(397, 245)
        Me.Splice_4.TabIndex = 49
        Me.Splice_4.TabStop = False
        '
        'Splice_3
        '
        Me.Splice_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Splice_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Splice_3.Location = New System.Drawing.Point(105, 309)
        Me.Splice_3.Name = "Splice_3"
        Me.Splice_3.Size = New System.Drawing.Size(407, 245)
        Me.Splice_3.TabIndex = 48
        Me.Splice_3.TabStop = False
        '
        'Timer_ReadSplicedata
        '
        Me.Timer_ReadSplicedata.Interval = 2000
        '
        'SpliceLeader
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1084, 662)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SpliceLeader"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SpliceLeader"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_VS_D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_HS_D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_VS_C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_HS_C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_VS_B, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_HS_B, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_VS_A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_HS_A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Splice_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Splice_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Splice_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Splice_3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents 完成 As System.Windows.Forms.Button
    Friend WithEvents 取消 As System.Windows.Forms.Button
    Friend WithEvents 上一步 As System.Windows.Forms.Button
    Friend WithEvents Splice_1 As System.Windows.Forms.PictureBox
    Friend WithEvents Splice_2 As System.Windows.Forms.PictureBox
    Friend WithEvents Splice_4 As System.Windows.Forms.PictureBox
    Friend WithEvents Timer_Splice As System.Windows.Forms.Timer
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 输出1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 输出2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 输出3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 输出4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 删除信号 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 删除所有信号 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 第二步 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents 第三步 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents NumericUpDown_VS_A As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_HS_A As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown_VS_D As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_HS_D As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown_VS_C As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_HS_C As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown_VS_B As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_HS_B As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents 水平总像素 As System.Windows.Forms.Label
    Friend WithEvents 垂直总像素 As System.Windows.Forms.Label
    Friend WithEvents Splice_3 As System.Windows.Forms.PictureBox
    Friend WithEvents Timer_ReadSplicedata As System.Windows.Forms.Timer
End Class
