<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OverlayLayerForm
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OverlayLayerForm))
        Me.Label3 = New System.Windows.Forms.Label()
        Me.主画面信号源 = New System.Windows.Forms.Label()
        Me.窗口大小 = New System.Windows.Forms.Label()
        Me.窗口位置 = New System.Windows.Forms.Label()
        Me.发送延迟定时器 = New System.Windows.Forms.Timer(Me.components)
        Me.NumericUpDown_Height_C = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown_Width_C = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown_VS_C = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown_HS_C = New System.Windows.Forms.NumericUpDown()
        Me.ContextMenuStrip_C = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CVToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.VGAToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DP1ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DP2ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HDMI1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HDMI2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DVIToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SDIToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EXTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BLACKToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FREEZEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.还原ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FlipToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerticalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HorizontalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.关闭 = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.还原2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.NumericUpDown_Height_C, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_Width_C, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_VS_C, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_HS_C, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip_C.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label3.Location = New System.Drawing.Point(73, 82)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 16)
        Me.Label3.TabIndex = 88
        Me.Label3.Text = "Label3"
        '
        '主画面信号源
        '
        Me.主画面信号源.AutoSize = True
        Me.主画面信号源.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.主画面信号源.Location = New System.Drawing.Point(10, 82)
        Me.主画面信号源.Name = "主画面信号源"
        Me.主画面信号源.Size = New System.Drawing.Size(56, 16)
        Me.主画面信号源.TabIndex = 85
        Me.主画面信号源.Text = "信号源"
        '
        '窗口大小
        '
        Me.窗口大小.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.窗口大小.Location = New System.Drawing.Point(10, 51)
        Me.窗口大小.Name = "窗口大小"
        Me.窗口大小.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.窗口大小.Size = New System.Drawing.Size(72, 16)
        Me.窗口大小.TabIndex = 84
        Me.窗口大小.Text = "窗口大小"
        '
        '窗口位置
        '
        Me.窗口位置.AutoSize = True
        Me.窗口位置.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.窗口位置.Location = New System.Drawing.Point(10, 18)
        Me.窗口位置.Name = "窗口位置"
        Me.窗口位置.Size = New System.Drawing.Size(72, 16)
        Me.窗口位置.TabIndex = 83
        Me.窗口位置.Text = "窗口位置"
        '
        '发送延迟定时器
        '
        Me.发送延迟定时器.Enabled = True
        Me.发送延迟定时器.Interval = 300
        '
        'NumericUpDown_Height_C
        '
        Me.NumericUpDown_Height_C.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.NumericUpDown_Height_C.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NumericUpDown_Height_C.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.NumericUpDown_Height_C.ForeColor = System.Drawing.Color.OrangeRed
        Me.NumericUpDown_Height_C.Location = New System.Drawing.Point(154, 46)
        Me.NumericUpDown_Height_C.Maximum = New Decimal(New Integer() {65536, 0, 0, 0})
        Me.NumericUpDown_Height_C.Name = "NumericUpDown_Height_C"
        Me.NumericUpDown_Height_C.Size = New System.Drawing.Size(64, 26)
        Me.NumericUpDown_Height_C.TabIndex = 102
        Me.NumericUpDown_Height_C.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'NumericUpDown_Width_C
        '
        Me.NumericUpDown_Width_C.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.NumericUpDown_Width_C.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NumericUpDown_Width_C.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.NumericUpDown_Width_C.ForeColor = System.Drawing.Color.OrangeRed
        Me.NumericUpDown_Width_C.Location = New System.Drawing.Point(85, 46)
        Me.NumericUpDown_Width_C.Maximum = New Decimal(New Integer() {65536, 0, 0, 0})
        Me.NumericUpDown_Width_C.Name = "NumericUpDown_Width_C"
        Me.NumericUpDown_Width_C.Size = New System.Drawing.Size(64, 26)
        Me.NumericUpDown_Width_C.TabIndex = 101
        Me.NumericUpDown_Width_C.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'NumericUpDown_VS_C
        '
        Me.NumericUpDown_VS_C.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.NumericUpDown_VS_C.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NumericUpDown_VS_C.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.NumericUpDown_VS_C.ForeColor = System.Drawing.Color.OrangeRed
        Me.NumericUpDown_VS_C.Location = New System.Drawing.Point(154, 13)
        Me.NumericUpDown_VS_C.Maximum = New Decimal(New Integer() {65536, 0, 0, 0})
        Me.NumericUpDown_VS_C.Name = "NumericUpDown_VS_C"
        Me.NumericUpDown_VS_C.Size = New System.Drawing.Size(64, 26)
        Me.NumericUpDown_VS_C.TabIndex = 100
        Me.NumericUpDown_VS_C.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'NumericUpDown_HS_C
        '
        Me.NumericUpDown_HS_C.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.NumericUpDown_HS_C.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NumericUpDown_HS_C.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.NumericUpDown_HS_C.ForeColor = System.Drawing.Color.OrangeRed
        Me.NumericUpDown_HS_C.Location = New System.Drawing.Point(85, 13)
        Me.NumericUpDown_HS_C.Maximum = New Decimal(New Integer() {65536, 0, 0, 0})
        Me.NumericUpDown_HS_C.Name = "NumericUpDown_HS_C"
        Me.NumericUpDown_HS_C.Size = New System.Drawing.Size(64, 26)
        Me.NumericUpDown_HS_C.TabIndex = 99
        Me.NumericUpDown_HS_C.TabStop = False
        Me.NumericUpDown_HS_C.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ContextMenuStrip_C
        '
        Me.ContextMenuStrip_C.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.ContextMenuStrip_C.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CVToolStripMenuItem2, Me.VGAToolStripMenuItem2, Me.DP1ToolStripMenuItem2, Me.DP2ToolStripMenuItem2, Me.HDMI1ToolStripMenuItem, Me.HDMI2ToolStripMenuItem, Me.DVIToolStripMenuItem, Me.SDIToolStripMenuItem2, Me.EXTToolStripMenuItem, Me.ToolStripMenuItem2, Me.BLACKToolStripMenuItem, Me.FREEZEToolStripMenuItem, Me.RToolStripMenuItem, Me.FlipToolStripMenuItem})
        Me.ContextMenuStrip_C.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip_C.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ContextMenuStrip_C.ShowImageMargin = False
        Me.ContextMenuStrip_C.Size = New System.Drawing.Size(142, 362)
        '
        'CVToolStripMenuItem2
        '
        Me.CVToolStripMenuItem2.ForeColor = System.Drawing.Color.White
        Me.CVToolStripMenuItem2.Name = "CVToolStripMenuItem2"
        Me.CVToolStripMenuItem2.Size = New System.Drawing.Size(141, 24)
        Me.CVToolStripMenuItem2.Text = "CV"
        '
        'VGAToolStripMenuItem2
        '
        Me.VGAToolStripMenuItem2.ForeColor = System.Drawing.Color.White
        Me.VGAToolStripMenuItem2.Name = "VGAToolStripMenuItem2"
        Me.VGAToolStripMenuItem2.Size = New System.Drawing.Size(141, 24)
        Me.VGAToolStripMenuItem2.Text = "VGA"
        '
        'DP1ToolStripMenuItem2
        '
        Me.DP1ToolStripMenuItem2.ForeColor = System.Drawing.Color.White
        Me.DP1ToolStripMenuItem2.Name = "DP1ToolStripMenuItem2"
        Me.DP1ToolStripMenuItem2.Size = New System.Drawing.Size(141, 24)
        Me.DP1ToolStripMenuItem2.Text = "DP1"
        '
        'DP2ToolStripMenuItem2
        '
        Me.DP2ToolStripMenuItem2.ForeColor = System.Drawing.Color.White
        Me.DP2ToolStripMenuItem2.Name = "DP2ToolStripMenuItem2"
        Me.DP2ToolStripMenuItem2.Size = New System.Drawing.Size(141, 24)
        Me.DP2ToolStripMenuItem2.Text = "DP2"
        '
        'HDMI1ToolStripMenuItem
        '
        Me.HDMI1ToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.HDMI1ToolStripMenuItem.Name = "HDMI1ToolStripMenuItem"
        Me.HDMI1ToolStripMenuItem.Size = New System.Drawing.Size(141, 24)
        Me.HDMI1ToolStripMenuItem.Text = "HDMI1"
        '
        'HDMI2ToolStripMenuItem
        '
        Me.HDMI2ToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.HDMI2ToolStripMenuItem.Name = "HDMI2ToolStripMenuItem"
        Me.HDMI2ToolStripMenuItem.Size = New System.Drawing.Size(141, 24)
        Me.HDMI2ToolStripMenuItem.Text = "HDMI2"
        '
        'DVIToolStripMenuItem
        '
        Me.DVIToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.DVIToolStripMenuItem.Name = "DVIToolStripMenuItem"
        Me.DVIToolStripMenuItem.Size = New System.Drawing.Size(141, 24)
        Me.DVIToolStripMenuItem.Text = "DVI"
        '
        'SDIToolStripMenuItem2
        '
        Me.SDIToolStripMenuItem2.ForeColor = System.Drawing.Color.White
        Me.SDIToolStripMenuItem2.Name = "SDIToolStripMenuItem2"
        Me.SDIToolStripMenuItem2.Size = New System.Drawing.Size(141, 24)
        Me.SDIToolStripMenuItem2.Text = "SDI"
        '
        'EXTToolStripMenuItem
        '
        Me.EXTToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.EXTToolStripMenuItem.Name = "EXTToolStripMenuItem"
        Me.EXTToolStripMenuItem.Size = New System.Drawing.Size(141, 24)
        Me.EXTToolStripMenuItem.Text = "EXT"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Enabled = False
        Me.ToolStripMenuItem2.ForeColor = System.Drawing.Color.White
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(141, 24)
        Me.ToolStripMenuItem2.Text = "=========="
        '
        'BLACKToolStripMenuItem
        '
        Me.BLACKToolStripMenuItem.Font = New System.Drawing.Font("微软雅黑", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BLACKToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.BLACKToolStripMenuItem.Name = "BLACKToolStripMenuItem"
        Me.BLACKToolStripMenuItem.Size = New System.Drawing.Size(141, 24)
        Me.BLACKToolStripMenuItem.Text = "Black"
        '
        'FREEZEToolStripMenuItem
        '
        Me.FREEZEToolStripMenuItem.Font = New System.Drawing.Font("微软雅黑", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FREEZEToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.FREEZEToolStripMenuItem.Name = "FREEZEToolStripMenuItem"
        Me.FREEZEToolStripMenuItem.Size = New System.Drawing.Size(141, 24)
        Me.FREEZEToolStripMenuItem.Text = "Freeze"
        '
        'RToolStripMenuItem
        '
        Me.RToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem3, Me.ToolStripMenuItem4, Me.ToolStripMenuItem5, Me.还原ToolStripMenuItem})
        Me.RToolStripMenuItem.Font = New System.Drawing.Font("微软雅黑", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.RToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.RToolStripMenuItem.Name = "RToolStripMenuItem"
        Me.RToolStripMenuItem.Size = New System.Drawing.Size(141, 24)
        Me.RToolStripMenuItem.Text = "Rotate"
        '
        '还原ToolStripMenuItem
        '
        Me.还原ToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.还原ToolStripMenuItem.BackgroundImage = CType(resources.GetObject("还原ToolStripMenuItem.BackgroundImage"), System.Drawing.Image)
        Me.还原ToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.还原ToolStripMenuItem.Name = "还原ToolStripMenuItem"
        Me.还原ToolStripMenuItem.Size = New System.Drawing.Size(152, 24)
        Me.还原ToolStripMenuItem.Text = "还原"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.ToolStripMenuItem3.BackgroundImage = CType(resources.GetObject("ToolStripMenuItem3.BackgroundImage"), System.Drawing.Image)
        Me.ToolStripMenuItem3.ForeColor = System.Drawing.Color.White
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(152, 24)
        Me.ToolStripMenuItem3.Text = "90°"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.BackColor = System.Drawing.SystemColors.ControlDark
        Me.ToolStripMenuItem4.BackgroundImage = CType(resources.GetObject("ToolStripMenuItem4.BackgroundImage"), System.Drawing.Image)
        Me.ToolStripMenuItem4.ForeColor = System.Drawing.Color.White
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(152, 24)
        Me.ToolStripMenuItem4.Text = "180°"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.ToolStripMenuItem5.BackgroundImage = CType(resources.GetObject("ToolStripMenuItem5.BackgroundImage"), System.Drawing.Image)
        Me.ToolStripMenuItem5.ForeColor = System.Drawing.Color.White
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(152, 24)
        Me.ToolStripMenuItem5.Text = "270°"
        '
        'FlipToolStripMenuItem
        '
        Me.FlipToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VerticalToolStripMenuItem, Me.HorizontalToolStripMenuItem, Me.还原2ToolStripMenuItem})
        Me.FlipToolStripMenuItem.Font = New System.Drawing.Font("微软雅黑", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FlipToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.FlipToolStripMenuItem.Name = "FlipToolStripMenuItem"
        Me.FlipToolStripMenuItem.Size = New System.Drawing.Size(141, 24)
        Me.FlipToolStripMenuItem.Text = "Flip"
        '
        'VerticalToolStripMenuItem
        '
        Me.VerticalToolStripMenuItem.BackgroundImage = CType(resources.GetObject("VerticalToolStripMenuItem.BackgroundImage"), System.Drawing.Image)
        Me.VerticalToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.VerticalToolStripMenuItem.Name = "VerticalToolStripMenuItem"
        Me.VerticalToolStripMenuItem.Size = New System.Drawing.Size(152, 24)
        Me.VerticalToolStripMenuItem.Text = "Vertical"
        '
        'HorizontalToolStripMenuItem
        '
        Me.HorizontalToolStripMenuItem.BackgroundImage = CType(resources.GetObject("HorizontalToolStripMenuItem.BackgroundImage"), System.Drawing.Image)
        Me.HorizontalToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.HorizontalToolStripMenuItem.Name = "HorizontalToolStripMenuItem"
        Me.HorizontalToolStripMenuItem.Size = New System.Drawing.Size(152, 24)
        Me.HorizontalToolStripMenuItem.Text = "Horizontal"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.关闭)
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(613, 377)
        Me.Panel1.TabIndex = 104
        '
        '关闭
        '
        Me.关闭.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.关闭.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.关闭.FlatAppearance.BorderSize = 0
        Me.关闭.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.关闭.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.关闭.ForeColor = System.Drawing.Color.White
        Me.关闭.Image = My.Resources.Resources.close
        Me.关闭.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.关闭.Location = New System.Drawing.Point(589, 2)
        Me.关闭.Name = "关闭"
        Me.关闭.Size = New System.Drawing.Size(21, 21)
        Me.关闭.TabIndex = 88
        Me.关闭.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.关闭.UseVisualStyleBackColor = False
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Panel4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(600, 364)
        Me.Panel4.TabIndex = 93
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Location = New System.Drawing.Point(10, 109)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(113, 12)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "* 右键可选择信号源"
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label2.AutoSize = True
        Me.Label2.Enabled = False
        Me.Label2.Font = New System.Drawing.Font("微软雅黑", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Gray
        Me.Label2.Location = New System.Drawing.Point(276, 157)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 62)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "C"
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.SizeNWSE
        Me.PictureBox1.Image = My.Resources.Resources.pull2
        Me.PictureBox1.ImageLocation = ""
        Me.PictureBox1.Location = New System.Drawing.Point(600, 364)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(11, 11)
        Me.PictureBox1.TabIndex = 92
        Me.PictureBox1.TabStop = False
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.Cursor = System.Windows.Forms.Cursors.SizeWE
        Me.Panel3.Location = New System.Drawing.Point(606, 29)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(6, 319)
        Me.Panel3.TabIndex = 91
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.Cursor = System.Windows.Forms.Cursors.SizeNS
        Me.Panel2.Location = New System.Drawing.Point(3, 370)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(579, 6)
        Me.Panel2.TabIndex = 90
        '
        '还原2ToolStripMenuItem
        '
        Me.还原2ToolStripMenuItem.BackgroundImage = CType(resources.GetObject("还原2ToolStripMenuItem.BackgroundImage"), System.Drawing.Image)
        Me.还原2ToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.还原2ToolStripMenuItem.Name = "还原2ToolStripMenuItem"
        Me.还原2ToolStripMenuItem.Size = New System.Drawing.Size(152, 24)
        Me.还原2ToolStripMenuItem.Text = "还原"
        '
        'OverlayLayerForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(613, 377)
        Me.ContextMenuStrip = Me.ContextMenuStrip_C
        Me.Controls.Add(Me.NumericUpDown_Height_C)
        Me.Controls.Add(Me.NumericUpDown_Width_C)
        Me.Controls.Add(Me.NumericUpDown_VS_C)
        Me.Controls.Add(Me.NumericUpDown_HS_C)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.主画面信号源)
        Me.Controls.Add(Me.窗口大小)
        Me.Controls.Add(Me.窗口位置)
        Me.Controls.Add(Me.Panel1)
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(64, 64)
        Me.Name = "OverlayLayerForm"
        Me.Opacity = 0.7R
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "C"
        Me.TopMost = True
        CType(Me.NumericUpDown_Height_C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_Width_C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_VS_C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_HS_C, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip_C.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents 主画面信号源 As System.Windows.Forms.Label
    Friend WithEvents 窗口大小 As System.Windows.Forms.Label
    Friend WithEvents 窗口位置 As System.Windows.Forms.Label
    Friend WithEvents 发送延迟定时器 As System.Windows.Forms.Timer
    Friend WithEvents NumericUpDown_Height_C As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_Width_C As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_VS_C As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_HS_C As System.Windows.Forms.NumericUpDown
    Friend WithEvents ContextMenuStrip_C As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CVToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VGAToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DP1ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DP2ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HDMI1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HDMI2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DVIToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SDIToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EXTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BLACKToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FREEZEToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FlipToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VerticalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HorizontalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 还原ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents 关闭 As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents 还原2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
