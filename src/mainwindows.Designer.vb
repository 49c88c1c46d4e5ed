Partial Class mainwindows
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(mainwindows))
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.ContextMenuStrip_A = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.黑屏ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.冻结ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.镜像ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip_B = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.黑屏ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.冻结ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.镜像ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip_C = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.黑屏ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.冻结ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.镜像ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip_D = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.黑屏ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.冻结ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.镜像ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_ReadBack = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.连接ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.设置 = New System.Windows.Forms.ToolStripMenuItem()
        Me.视图 = New System.Windows.Forms.ToolStripMenuItem()
        Me.最小化 = New System.Windows.Forms.ToolStripMenuItem()
        Me.最大化 = New System.Windows.Forms.ToolStripMenuItem()
        Me.窗口置顶 = New System.Windows.Forms.ToolStripMenuItem()
        Me.关闭窗口 = New System.Windows.Forms.ToolStripMenuItem()
        Me.功能 = New System.Windows.Forms.ToolStripMenuItem()
        Me.切换方式ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.全部ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.正常模式ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ABToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ABCDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ADBCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.高级 = New System.Windows.Forms.ToolStripMenuItem()
        Me.按键锁 = New System.Windows.Forms.ToolStripMenuItem()
        Me.加锁 = New System.Windows.Forms.ToolStripMenuItem()
        Me.VGA设置 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CH1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CH2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CH3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CH4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EDID设置 = New System.Windows.Forms.ToolStripMenuItem()
        Me.机器复位 = New System.Windows.Forms.ToolStripMenuItem()
        Me.复位 = New System.Windows.Forms.ToolStripMenuItem()
        Me.颜色设置ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.帮助 = New System.Windows.Forms.ToolStripMenuItem()
        Me.语言 = New System.Windows.Forms.ToolStripMenuItem()
        Me.中文ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnglishToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.关于软件 = New System.Windows.Forms.ToolStripMenuItem()
        Me.软件使用指南 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer_select_clear = New System.Windows.Forms.Timer(Me.components)
        Me.Msgboard = New System.Windows.Forms.TextBox()
        Me.清空 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.清空ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer_ReadBack_Active = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_Pull = New System.Windows.Forms.Timer(Me.components)
        Me.预设10 = New System.Windows.Forms.RadioButton()
        Me.重命名 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.保存ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.清除ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.重命名ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.预设3 = New System.Windows.Forms.RadioButton()
        Me.预设5 = New System.Windows.Forms.RadioButton()
        Me.预设8 = New System.Windows.Forms.RadioButton()
        Me.预设7 = New System.Windows.Forms.RadioButton()
        Me.预设6 = New System.Windows.Forms.RadioButton()
        Me.预设2 = New System.Windows.Forms.RadioButton()
        Me.预设4 = New System.Windows.Forms.RadioButton()
        Me.预设1 = New System.Windows.Forms.RadioButton()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.预设9 = New System.Windows.Forms.RadioButton()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.改变信号源 = New System.Windows.Forms.CheckBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.图层设置 = New System.Windows.Forms.GroupBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.KeyPad = New System.Windows.Forms.Panel()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.SDI_USB = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.切换为USBToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.拼接向导 = New System.Windows.Forms.Button()
        Me.保存 = New System.Windows.Forms.Button()
        Me.擦除 = New System.Windows.Forms.Button()
        Me.调取 = New System.Windows.Forms.Button()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ContextMenuStrip_A.SuspendLayout()
        Me.ContextMenuStrip_B.SuspendLayout()
        Me.ContextMenuStrip_C.SuspendLayout()
        Me.ContextMenuStrip_D.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.清空.SuspendLayout()
        Me.重命名.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.图层设置.SuspendLayout()
        Me.KeyPad.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SDI_USB.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SerialPort1
        '
        Me.SerialPort1.BaudRate = 115200
        '
        'ContextMenuStrip_A
        '
        Me.ContextMenuStrip_A.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.黑屏ToolStripMenuItem, Me.冻结ToolStripMenuItem, Me.镜像ToolStripMenuItem})
        Me.ContextMenuStrip_A.Name = "ContextMenuStrip1"
        resources.ApplyResources(Me.ContextMenuStrip_A, "ContextMenuStrip_A")
        '
        '黑屏ToolStripMenuItem
        '
        resources.ApplyResources(Me.黑屏ToolStripMenuItem, "黑屏ToolStripMenuItem")
        Me.黑屏ToolStripMenuItem.Name = "黑屏ToolStripMenuItem"
        '
        '冻结ToolStripMenuItem
        '
        resources.ApplyResources(Me.冻结ToolStripMenuItem, "冻结ToolStripMenuItem")
        Me.冻结ToolStripMenuItem.Name = "冻结ToolStripMenuItem"
        '
        '镜像ToolStripMenuItem
        '
        resources.ApplyResources(Me.镜像ToolStripMenuItem, "镜像ToolStripMenuItem")
        Me.镜像ToolStripMenuItem.Name = "镜像ToolStripMenuItem"
        '
        'ContextMenuStrip_B
        '
        Me.ContextMenuStrip_B.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.黑屏ToolStripMenuItem1, Me.冻结ToolStripMenuItem1, Me.镜像ToolStripMenuItem1})
        Me.ContextMenuStrip_B.Name = "ContextMenuStrip_B"
        resources.ApplyResources(Me.ContextMenuStrip_B, "ContextMenuStrip_B")
        '
        '黑屏ToolStripMenuItem1
        '
        Me.黑屏ToolStripMenuItem1.Name = "黑屏ToolStripMenuItem1"
        resources.ApplyResources(Me.黑屏ToolStripMenuItem1, "黑屏ToolStripMenuItem1")
        '
        '冻结ToolStripMenuItem1
        '
        Me.冻结ToolStripMenuItem1.Name = "冻结ToolStripMenuItem1"
        resources.ApplyResources(Me.冻结ToolStripMenuItem1, "冻结ToolStripMenuItem1")
        '
        '镜像ToolStripMenuItem1
        '
        Me.镜像ToolStripMenuItem1.Name = "镜像ToolStripMenuItem1"
        resources.ApplyResources(Me.镜像ToolStripMenuItem1, "镜像ToolStripMenuItem1")
        '
        'ContextMenuStrip_C
        '
        Me.ContextMenuStrip_C.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.黑屏ToolStripMenuItem2, Me.冻结ToolStripMenuItem2, Me.镜像ToolStripMenuItem2})
        Me.ContextMenuStrip_C.Name = "ContextMenuStrip_C"
        resources.ApplyResources(Me.ContextMenuStrip_C, "ContextMenuStrip_C")
        '
        '黑屏ToolStripMenuItem2
        '
        Me.黑屏ToolStripMenuItem2.Name = "黑屏ToolStripMenuItem2"
        resources.ApplyResources(Me.黑屏ToolStripMenuItem2, "黑屏ToolStripMenuItem2")
        '
        '冻结ToolStripMenuItem2
        '
        Me.冻结ToolStripMenuItem2.Name = "冻结ToolStripMenuItem2"
        resources.ApplyResources(Me.冻结ToolStripMenuItem2, "冻结ToolStripMenuItem2")
        '
        '镜像ToolStripMenuItem2
        '
        Me.镜像ToolStripMenuItem2.Name = "镜像ToolStripMenuItem2"
        resources.ApplyResources(Me.镜像ToolStripMenuItem2, "镜像ToolStripMenuItem2")
        '
        'ContextMenuStrip_D
        '
        Me.ContextMenuStrip_D.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.黑屏ToolStripMenuItem3, Me.冻结ToolStripMenuItem3, Me.镜像ToolStripMenuItem3})
        Me.ContextMenuStrip_D.Name = "ContextMenuStrip_D"
        resources.ApplyResources(Me.ContextMenuStrip_D, "ContextMenuStrip_D")
        '
        '黑屏ToolStripMenuItem3
        '
        Me.黑屏ToolStripMenuItem3.Name = "黑屏ToolStripMenuItem3"
        resources.ApplyResources(Me.黑屏ToolStripMenuItem3, "黑屏ToolStripMenuItem3")
        '
        '冻结ToolStripMenuItem3
        '
        Me.冻结ToolStripMenuItem3.Name = "冻结ToolStripMenuItem3"
        resources.ApplyResources(Me.冻结ToolStripMenuItem3, "冻结ToolStripMenuItem3")
        '
        '镜像ToolStripMenuItem3
        '
        Me.镜像ToolStripMenuItem3.Name = "镜像ToolStripMenuItem3"
        resources.ApplyResources(Me.镜像ToolStripMenuItem3, "镜像ToolStripMenuItem3")
        '
        'Timer1
        '
        Me.Timer1.Interval = 3000
        '
        'Timer_ReadBack
        '
        Me.Timer_ReadBack.Enabled = True
        Me.Timer_ReadBack.Interval = 1000
        '
        'Timer4
        '
        Me.Timer4.Interval = 500
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.MenuStrip1, "MenuStrip1")
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.连接ToolStripMenuItem, Me.设置, Me.视图, Me.功能, Me.高级, Me.帮助})
        Me.MenuStrip1.Name = "MenuStrip1"
        '
        '连接ToolStripMenuItem
        '
        Me.连接ToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.连接ToolStripMenuItem.Image = My.Resources.Resources.RJ452
        Me.连接ToolStripMenuItem.Name = "连接ToolStripMenuItem"
        resources.ApplyResources(Me.连接ToolStripMenuItem, "连接ToolStripMenuItem")
        '
        '设置
        '
        Me.设置.AutoToolTip = True
        resources.ApplyResources(Me.设置, "设置")
        Me.设置.ForeColor = System.Drawing.Color.White
        Me.设置.Name = "设置"
        '
        '视图
        '
        Me.视图.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.最小化, Me.最大化, Me.窗口置顶, Me.关闭窗口})
        Me.视图.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.视图, "视图")
        Me.视图.Name = "视图"
        '
        '最小化
        '
        Me.最小化.Name = "最小化"
        resources.ApplyResources(Me.最小化, "最小化")
        '
        '最大化
        '
        Me.最大化.Name = "最大化"
        resources.ApplyResources(Me.最大化, "最大化")
        '
        '窗口置顶
        '
        Me.窗口置顶.Name = "窗口置顶"
        resources.ApplyResources(Me.窗口置顶, "窗口置顶")
        '
        '关闭窗口
        '
        Me.关闭窗口.Name = "关闭窗口"
        resources.ApplyResources(Me.关闭窗口, "关闭窗口")
        '
        '功能
        '
        Me.功能.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.切换方式ToolStripMenuItem})
        Me.功能.ForeColor = System.Drawing.Color.White
        Me.功能.Name = "功能"
        resources.ApplyResources(Me.功能, "功能")
        '
        '切换方式ToolStripMenuItem
        '
        Me.切换方式ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.全部ToolStripMenuItem, Me.正常模式ToolStripMenuItem, Me.ABToolStripMenuItem, Me.CDToolStripMenuItem, Me.ABCDToolStripMenuItem, Me.ADBCToolStripMenuItem})
        Me.切换方式ToolStripMenuItem.Name = "切换方式ToolStripMenuItem"
        resources.ApplyResources(Me.切换方式ToolStripMenuItem, "切换方式ToolStripMenuItem")
        '
        '全部ToolStripMenuItem
        '
        Me.全部ToolStripMenuItem.Name = "全部ToolStripMenuItem"
        resources.ApplyResources(Me.全部ToolStripMenuItem, "全部ToolStripMenuItem")
        '
        '正常模式ToolStripMenuItem
        '
        Me.正常模式ToolStripMenuItem.Name = "正常模式ToolStripMenuItem"
        resources.ApplyResources(Me.正常模式ToolStripMenuItem, "正常模式ToolStripMenuItem")
        '
        'ABToolStripMenuItem
        '
        Me.ABToolStripMenuItem.Name = "ABToolStripMenuItem"
        resources.ApplyResources(Me.ABToolStripMenuItem, "ABToolStripMenuItem")
        '
        'CDToolStripMenuItem
        '
        Me.CDToolStripMenuItem.Name = "CDToolStripMenuItem"
        resources.ApplyResources(Me.CDToolStripMenuItem, "CDToolStripMenuItem")
        '
        'ABCDToolStripMenuItem
        '
        Me.ABCDToolStripMenuItem.Name = "ABCDToolStripMenuItem"
        resources.ApplyResources(Me.ABCDToolStripMenuItem, "ABCDToolStripMenuItem")
        '
        'ADBCToolStripMenuItem
        '
        Me.ADBCToolStripMenuItem.Name = "ADBCToolStripMenuItem"
        resources.ApplyResources(Me.ADBCToolStripMenuItem, "ADBCToolStripMenuItem")
        '
        '高级
        '
        Me.高级.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.按键锁, Me.VGA设置, Me.EDID设置, Me.机器复位, Me.颜色设置ToolStripMenuItem})
        Me.高级.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.高级, "高级")
        Me.高级.Name = "高级"
        '
        '按键锁
        '
        Me.按键锁.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.加锁})
        Me.按键锁.Name = "按键锁"
        resources.ApplyResources(Me.按键锁, "按键锁")
        '
        '加锁
        '
        Me.加锁.Name = "加锁"
        resources.ApplyResources(Me.加锁, "加锁")
        '
        'VGA设置
        '
        Me.VGA设置.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CH1ToolStripMenuItem, Me.CH2ToolStripMenuItem, Me.CH3ToolStripMenuItem, Me.CH4ToolStripMenuItem})
        Me.VGA设置.Name = "VGA设置"
        resources.ApplyResources(Me.VGA设置, "VGA设置")
        '
        'CH1ToolStripMenuItem
        '
        Me.CH1ToolStripMenuItem.Name = "CH1ToolStripMenuItem"
        resources.ApplyResources(Me.CH1ToolStripMenuItem, "CH1ToolStripMenuItem")
        '
        'CH2ToolStripMenuItem
        '
        Me.CH2ToolStripMenuItem.Name = "CH2ToolStripMenuItem"
        resources.ApplyResources(Me.CH2ToolStripMenuItem, "CH2ToolStripMenuItem")
        '
        'CH3ToolStripMenuItem
        '
        Me.CH3ToolStripMenuItem.Name = "CH3ToolStripMenuItem"
        resources.ApplyResources(Me.CH3ToolStripMenuItem, "CH3ToolStripMenuItem")
        '
        'CH4ToolStripMenuItem
        '
        Me.CH4ToolStripMenuItem.Name = "CH4ToolStripMenuItem"
        resources.ApplyResources(Me.CH4ToolStripMenuItem, "CH4ToolStripMenuItem")
        '
        'EDID设置
        '
        Me.EDID设置.Name = "EDID设置"
        resources.ApplyResources(Me.EDID设置, "EDID设置")
        '
        '机器复位
        '
        Me.机器复位.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.复位})
        Me.机器复位.Name = "机器复位"
        resources.ApplyResources(Me.机器复位, "机器复位")
        '
        '复位
        '
        Me.复位.Name = "复位"
        resources.ApplyResources(Me.复位, "复位")
        '
        '颜色设置ToolStripMenuItem
        '
        resources.ApplyResources(Me.颜色设置ToolStripMenuItem, "颜色设置ToolStripMenuItem")
        Me.颜色设置ToolStripMenuItem.Name = "颜色设置ToolStripMenuItem"
        '
        '帮助
        '
        Me.帮助.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.语言, Me.关于软件, Me.软件使用指南})
        Me.帮助.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.帮助, "帮助")
        Me.帮助.Name = "帮助"
        '
        '语言
        '
        Me.语言.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.中文ToolStripMenuItem, Me.EnglishToolStripMenuItem})
        Me.语言.Name = "语言"
        resources.ApplyResources(Me.语言, "语言")
        '
        '中文ToolStripMenuItem
        '
        Me.中文ToolStripMenuItem.Name = "中文ToolStripMenuItem"
        resources.ApplyResources(Me.中文ToolStripMenuItem, "中文ToolStripMenuItem")
        '
        'EnglishToolStripMenuItem
        '
        Me.EnglishToolStripMenuItem.Name = "EnglishToolStripMenuItem"
        resources.ApplyResources(Me.EnglishToolStripMenuItem, "EnglishToolStripMenuItem")
        '
        '关于软件
        '
        Me.关于软件.Name = "关于软件"
        resources.ApplyResources(Me.关于软件, "关于软件")
        '
        '软件使用指南
        '
        Me.软件使用指南.Name = "软件使用指南"
        resources.ApplyResources(Me.软件使用指南, "软件使用指南")
        '
        'Timer_select_clear
        '
        Me.Timer_select_clear.Interval = 3500
        '
        'Msgboard
        '
        Me.Msgboard.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Msgboard.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Msgboard.ContextMenuStrip = Me.清空
        Me.Msgboard.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Msgboard, "Msgboard")
        Me.Msgboard.Name = "Msgboard"
        Me.Msgboard.ReadOnly = True
        '
        '清空
        '
        Me.清空.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.清空ToolStripMenuItem})
        Me.清空.Name = "清空"
        resources.ApplyResources(Me.清空, "清空")
        '
        '清空ToolStripMenuItem
        '
        Me.清空ToolStripMenuItem.Name = "清空ToolStripMenuItem"
        resources.ApplyResources(Me.清空ToolStripMenuItem, "清空ToolStripMenuItem")
        '
        'Timer_ReadBack_Active
        '
        Me.Timer_ReadBack_Active.Interval = 50
        '
        'Timer_Pull
        '
        Me.Timer_Pull.Enabled = True
        Me.Timer_Pull.Interval = 2
        '
        '预设10
        '
        resources.ApplyResources(Me.预设10, "预设10")
        Me.预设10.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.预设10.ContextMenuStrip = Me.重命名
        Me.预设10.FlatAppearance.BorderSize = 0
        Me.预设10.ForeColor = System.Drawing.Color.White
        Me.预设10.Name = "预设10"
        Me.预设10.TabStop = True
        Me.预设10.UseVisualStyleBackColor = False
        '
        '重命名
        '
        Me.重命名.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.保存ToolStripMenuItem, Me.清除ToolStripMenuItem, Me.重命名ToolStripMenuItem})
        Me.重命名.Name = "重命名"
        resources.ApplyResources(Me.重命名, "重命名")
        '
        '保存ToolStripMenuItem
        '
        Me.保存ToolStripMenuItem.Name = "保存ToolStripMenuItem"
        resources.ApplyResources(Me.保存ToolStripMenuItem, "保存ToolStripMenuItem")
        '
        '清除ToolStripMenuItem
        '
        Me.清除ToolStripMenuItem.Name = "清除ToolStripMenuItem"
        resources.ApplyResources(Me.清除ToolStripMenuItem, "清除ToolStripMenuItem")
        '
        '重命名ToolStripMenuItem
        '
        Me.重命名ToolStripMenuItem.Name = "重命名ToolStripMenuItem"
        resources.ApplyResources(Me.重命名ToolStripMenuItem, "重命名ToolStripMenuItem")
        '
        '预设3
        '
        resources.ApplyResources(Me.预设3, "预设3")
        Me.预设3.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.预设3.ContextMenuStrip = Me.重命名
        Me.预设3.FlatAppearance.BorderSize = 0
        Me.预设3.ForeColor = System.Drawing.Color.White
        Me.预设3.Name = "预设3"
        Me.预设3.TabStop = True
        Me.预设3.UseVisualStyleBackColor = False
        '
        '预设5
        '
        resources.ApplyResources(Me.预设5, "预设5")
        Me.预设5.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.预设5.ContextMenuStrip = Me.重命名
        Me.预设5.FlatAppearance.BorderSize = 0
        Me.预设5.ForeColor = System.Drawing.Color.White
        Me.预设5.Name = "预设5"
        Me.预设5.TabStop = True
        Me.预设5.UseVisualStyleBackColor = False
        '
        '预设8
        '
        resources.ApplyResources(Me.预设8, "预设8")
        Me.预设8.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.预设8.ContextMenuStrip = Me.重命名
        Me.预设8.FlatAppearance.BorderSize = 0
        Me.预设8.ForeColor = System.Drawing.Color.White
        Me.预设8.Name = "预设8"
        Me.预设8.TabStop = True
        Me.预设8.UseVisualStyleBackColor = False
        '
        '预设7
        '
        resources.ApplyResources(Me.预设7, "预设7")
        Me.预设7.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.预设7.ContextMenuStrip = Me.重命名
        Me.预设7.FlatAppearance.BorderSize = 0
        Me.预设7.ForeColor = System.Drawing.Color.White
        Me.预设7.Name = "预设7"
        Me.预设7.TabStop = True
        Me.预设7.UseVisualStyleBackColor = False
        '
        '预设6
        '
        resources.ApplyResources(Me.预设6, "预设6")
        Me.预设6.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.预设6.ContextMenuStrip = Me.重命名
        Me.预设6.FlatAppearance.BorderSize = 0
        Me.预设6.ForeColor = System.Drawing.Color.White
        Me.预设6.Name = "预设6"
        Me.预设6.TabStop = True
        Me.预设6.UseVisualStyleBackColor = False
        '
        '预设2
        '
        resources.ApplyResources(Me.预设2, "预设2")
        Me.预设2.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.预设2.ContextMenuStrip = Me.重命名
        Me.预设2.FlatAppearance.BorderSize = 0
        Me.预设2.ForeColor = System.Drawing.Color.White
        Me.预设2.Name = "预设2"
        Me.预设2.TabStop = True
        Me.预设2.UseVisualStyleBackColor = False
        '
        '预设4
        '
        resources.ApplyResources(Me.预设4, "预设4")
        Me.预设4.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.预设4.ContextMenuStrip = Me.重命名
        Me.预设4.FlatAppearance.BorderSize = 0
        Me.预设4.ForeColor = System.Drawing.Color.White
        Me.预设4.Name = "预设4"
        Me.预设4.TabStop = True
        Me.预设4.UseVisualStyleBackColor = False
        '
        '预设1
        '
        resources.ApplyResources(Me.预设1, "预设1")
        Me.预设1.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.预设1.ContextMenuStrip = Me.重命名
        Me.预设1.FlatAppearance.BorderSize = 0
        Me.预设1.ForeColor = System.Drawing.Color.White
        Me.预设1.Name = "预设1"
        Me.预设1.TabStop = True
        Me.预设1.Tag = ""
        Me.预设1.UseVisualStyleBackColor = False
        '
        'TextBox10
        '
        resources.ApplyResources(Me.TextBox10, "TextBox10")
        Me.TextBox10.Name = "TextBox10"
        '
        'TextBox8
        '
        resources.ApplyResources(Me.TextBox8, "TextBox8")
        Me.TextBox8.Name = "TextBox8"
        '
        '预设9
        '
        resources.ApplyResources(Me.预设9, "预设9")
        Me.预设9.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.预设9.ContextMenuStrip = Me.重命名
        Me.预设9.FlatAppearance.BorderSize = 0
        Me.预设9.ForeColor = System.Drawing.Color.White
        Me.预设9.Name = "预设9"
        Me.预设9.TabStop = True
        Me.预设9.UseVisualStyleBackColor = False
        '
        'TextBox7
        '
        resources.ApplyResources(Me.TextBox7, "TextBox7")
        Me.TextBox7.Name = "TextBox7"
        '
        '改变信号源
        '
        resources.ApplyResources(Me.改变信号源, "改变信号源")
        Me.改变信号源.Name = "改变信号源"
        Me.改变信号源.UseVisualStyleBackColor = True
        '
        'TextBox6
        '
        resources.ApplyResources(Me.TextBox6, "TextBox6")
        Me.TextBox6.Name = "TextBox6"
        '
        'TextBox1
        '
        resources.ApplyResources(Me.TextBox1, "TextBox1")
        Me.TextBox1.Name = "TextBox1"
        '
        'TextBox5
        '
        resources.ApplyResources(Me.TextBox5, "TextBox5")
        Me.TextBox5.Name = "TextBox5"
        '
        'TextBox2
        '
        resources.ApplyResources(Me.TextBox2, "TextBox2")
        Me.TextBox2.Name = "TextBox2"
        '
        'TextBox4
        '
        resources.ApplyResources(Me.TextBox4, "TextBox4")
        Me.TextBox4.Name = "TextBox4"
        '
        'TextBox3
        '
        resources.ApplyResources(Me.TextBox3, "TextBox3")
        Me.TextBox3.Name = "TextBox3"
        '
        'TextBox9
        '
        resources.ApplyResources(Me.TextBox9, "TextBox9")
        Me.TextBox9.Name = "TextBox9"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton2})
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.ToolStripButton2, "ToolStripButton2")
        Me.ToolStripButton2.Name = "ToolStripButton2"
        '
        '图层设置
        '
        Me.图层设置.BackColor = System.Drawing.SystemColors.Control
        Me.图层设置.Controls.Add(Me.Panel2)
        Me.图层设置.Controls.Add(Me.Panel4)
        Me.图层设置.Controls.Add(Me.Panel3)
        Me.图层设置.Controls.Add(Me.Panel5)
        Me.图层设置.Controls.Add(Me.Panel1)
        Me.图层设置.Cursor = System.Windows.Forms.Cursors.Arrow
        resources.ApplyResources(Me.图层设置, "图层设置")
        Me.图层设置.Name = "图层设置"
        Me.图层设置.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(24, Byte), Integer), CType(CType(22, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Name = "Panel2"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(24, Byte), Integer), CType(CType(22, Byte), Integer))
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Panel4, "Panel4")
        Me.Panel4.Name = "Panel4"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(24, Byte), Integer), CType(CType(22, Byte), Integer))
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.Name = "Panel3"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(24, Byte), Integer), CType(CType(22, Byte), Integer))
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Panel5, "Panel5")
        Me.Panel5.Name = "Panel5"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'Timer3
        '
        Me.Timer3.Interval = 500
        '
        'Timer2
        '
        Me.Timer2.Interval = 500
        '
        'KeyPad
        '
        Me.KeyPad.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(58, Byte), Integer))
        Me.KeyPad.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.KeyPad.Controls.Add(Me.Button16)
        Me.KeyPad.Controls.Add(Me.Button19)
        Me.KeyPad.Controls.Add(Me.Button18)
        Me.KeyPad.Controls.Add(Me.Button2)
        Me.KeyPad.Controls.Add(Me.Button17)
        Me.KeyPad.Controls.Add(Me.PictureBox2)
        Me.KeyPad.Controls.Add(Me.PictureBox3)
        Me.KeyPad.Controls.Add(Me.Label16)
        Me.KeyPad.Controls.Add(Me.PictureBox5)
        Me.KeyPad.Controls.Add(Me.Label17)
        Me.KeyPad.Controls.Add(Me.PictureBox1)
        Me.KeyPad.Controls.Add(Me.Label15)
        Me.KeyPad.Controls.Add(Me.PictureBox4)
        Me.KeyPad.Controls.Add(Me.PictureBox9)
        Me.KeyPad.Controls.Add(Me.Button13)
        Me.KeyPad.Controls.Add(Me.Label14)
        Me.KeyPad.Controls.Add(Me.Button10)
        Me.KeyPad.Controls.Add(Me.PictureBox8)
        Me.KeyPad.Controls.Add(Me.Button11)
        Me.KeyPad.Controls.Add(Me.Label13)
        Me.KeyPad.Controls.Add(Me.Button5)
        Me.KeyPad.Controls.Add(Me.PictureBox7)
        Me.KeyPad.Controls.Add(Me.Label18)
        Me.KeyPad.Controls.Add(Me.Label12)
        Me.KeyPad.Controls.Add(Me.Label19)
        Me.KeyPad.Controls.Add(Me.PictureBox6)
        Me.KeyPad.Controls.Add(Me.Button1)
        Me.KeyPad.Controls.Add(Me.Label11)
        Me.KeyPad.Controls.Add(Me.Button3)
        Me.KeyPad.Controls.Add(Me.Button12)
        Me.KeyPad.Controls.Add(Me.Label5)
        Me.KeyPad.Controls.Add(Me.Label10)
        Me.KeyPad.Controls.Add(Me.Button6)
        Me.KeyPad.Controls.Add(Me.Label9)
        Me.KeyPad.Controls.Add(Me.Label6)
        Me.KeyPad.Controls.Add(Me.Button9)
        Me.KeyPad.Controls.Add(Me.Button7)
        Me.KeyPad.Controls.Add(Me.Label8)
        Me.KeyPad.Controls.Add(Me.Label7)
        Me.KeyPad.Controls.Add(Me.Button8)
        Me.KeyPad.Cursor = System.Windows.Forms.Cursors.Arrow
        resources.ApplyResources(Me.KeyPad, "KeyPad")
        Me.KeyPad.Name = "KeyPad"
        '
        'Button16
        '
        Me.Button16.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.Button16, "Button16")
        Me.Button16.ContextMenuStrip = Me.ContextMenuStrip_A
        Me.Button16.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button16.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Button16.Name = "Button16"
        Me.Button16.UseVisualStyleBackColor = True
        '
        'Button19
        '
        Me.Button19.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.Button19, "Button19")
        Me.Button19.ContextMenuStrip = Me.ContextMenuStrip_A
        Me.Button19.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button19.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Button19.Name = "Button19"
        Me.Button19.UseVisualStyleBackColor = True
        '
        'Button18
        '
        Me.Button18.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.Button18, "Button18")
        Me.Button18.ContextMenuStrip = Me.ContextMenuStrip_A
        Me.Button18.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button18.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Button18.Name = "Button18"
        Me.Button18.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.Button2, "Button2")
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Button2.Name = "Button2"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button17
        '
        Me.Button17.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.Button17, "Button17")
        Me.Button17.ContextMenuStrip = Me.ContextMenuStrip_A
        Me.Button17.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button17.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Button17.Name = "Button17"
        Me.Button17.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        resources.ApplyResources(Me.PictureBox2, "PictureBox2")
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.TabStop = False
        '
        'PictureBox3
        '
        resources.ApplyResources(Me.PictureBox3, "PictureBox3")
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.TabStop = False
        '
        'Label16
        '
        Me.Label16.AutoEllipsis = True
        Me.Label16.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Name = "Label16"
        '
        'PictureBox5
        '
        resources.ApplyResources(Me.PictureBox5, "PictureBox5")
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.TabStop = False
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.Label17.Name = "Label17"
        '
        'PictureBox1
        '
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'Label15
        '
        Me.Label15.AutoEllipsis = True
        Me.Label15.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Name = "Label15"
        '
        'PictureBox4
        '
        resources.ApplyResources(Me.PictureBox4, "PictureBox4")
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.TabStop = False
        '
        'PictureBox9
        '
        resources.ApplyResources(Me.PictureBox9, "PictureBox9")
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.TabStop = False
        '
        'Button13
        '
        Me.Button13.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.Button13, "Button13")
        Me.Button13.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button13.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Button13.Name = "Button13"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoEllipsis = True
        Me.Label14.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Name = "Label14"
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.Button10, "Button10")
        Me.Button10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button10.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Button10.Name = "Button10"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'PictureBox8
        '
        resources.ApplyResources(Me.PictureBox8, "PictureBox8")
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.TabStop = False
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.Button11, "Button11")
        Me.Button11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button11.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Button11.Name = "Button11"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoEllipsis = True
        Me.Label13.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Name = "Label13"
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.Button5, "Button5")
        Me.Button5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button5.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Button5.Name = "Button5"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'PictureBox7
        '
        resources.ApplyResources(Me.PictureBox7, "PictureBox7")
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.TabStop = False
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Name = "Label18"
        '
        'Label12
        '
        Me.Label12.AutoEllipsis = True
        Me.Label12.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Name = "Label12"
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Name = "Label19"
        '
        'PictureBox6
        '
        resources.ApplyResources(Me.PictureBox6, "PictureBox6")
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.TabStop = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Button1.Name = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoEllipsis = True
        Me.Label11.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Name = "Label11"
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.Button3, "Button3")
        Me.Button3.ContextMenuStrip = Me.SDI_USB
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button3.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Button3.Name = "Button3"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'SDI_USB
        '
        Me.SDI_USB.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.切换为USBToolStripMenuItem})
        Me.SDI_USB.Name = "ContextMenuStrip1"
        resources.ApplyResources(Me.SDI_USB, "SDI_USB")
        '
        '切换为USBToolStripMenuItem
        '
        Me.切换为USBToolStripMenuItem.Name = "切换为USBToolStripMenuItem"
        resources.ApplyResources(Me.切换为USBToolStripMenuItem, "切换为USBToolStripMenuItem")
        '
        'Button12
        '
        Me.Button12.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.Button12, "Button12")
        Me.Button12.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button12.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Button12.Name = "Button12"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoEllipsis = True
        Me.Label5.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Name = "Label5"
        '
        'Label10
        '
        Me.Label10.AutoEllipsis = True
        Me.Label10.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Name = "Label10"
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.Button6, "Button6")
        Me.Button6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button6.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Button6.Name = "Button6"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoEllipsis = True
        Me.Label9.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Name = "Label9"
        '
        'Label6
        '
        Me.Label6.AutoEllipsis = True
        Me.Label6.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Name = "Label6"
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.Button9, "Button9")
        Me.Button9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button9.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Button9.Name = "Button9"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.Button7, "Button7")
        Me.Button7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button7.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Button7.Name = "Button7"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoEllipsis = True
        Me.Label8.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Name = "Label8"
        '
        'Label7
        '
        Me.Label7.AutoEllipsis = True
        Me.Label7.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Name = "Label7"
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.Button8, "Button8")
        Me.Button8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button8.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Button8.Name = "Button8"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "reading1.png")
        Me.ImageList1.Images.SetKeyName(1, "reading2.png")
        Me.ImageList1.Images.SetKeyName(2, "reading3.png")
        Me.ImageList1.Images.SetKeyName(3, "reading4.png")
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.预设10)
        Me.Panel6.Controls.Add(Me.预设7)
        Me.Panel6.Controls.Add(Me.Button14)
        Me.Panel6.Controls.Add(Me.预设3)
        Me.Panel6.Controls.Add(Me.TextBox3)
        Me.Panel6.Controls.Add(Me.预设5)
        Me.Panel6.Controls.Add(Me.Msgboard)
        Me.Panel6.Controls.Add(Me.预设8)
        Me.Panel6.Controls.Add(Me.TextBox5)
        Me.Panel6.Controls.Add(Me.拼接向导)
        Me.Panel6.Controls.Add(Me.保存)
        Me.Panel6.Controls.Add(Me.改变信号源)
        Me.Panel6.Controls.Add(Me.预设6)
        Me.Panel6.Controls.Add(Me.TextBox7)
        Me.Panel6.Controls.Add(Me.擦除)
        Me.Panel6.Controls.Add(Me.预设9)
        Me.Panel6.Controls.Add(Me.预设2)
        Me.Panel6.Controls.Add(Me.TextBox8)
        Me.Panel6.Controls.Add(Me.调取)
        Me.Panel6.Controls.Add(Me.TextBox10)
        Me.Panel6.Controls.Add(Me.预设4)
        Me.Panel6.Controls.Add(Me.预设1)
        Me.Panel6.Controls.Add(Me.TextBox1)
        Me.Panel6.Controls.Add(Me.TextBox2)
        Me.Panel6.Controls.Add(Me.TextBox4)
        Me.Panel6.Controls.Add(Me.TextBox6)
        Me.Panel6.Controls.Add(Me.TextBox9)
        resources.ApplyResources(Me.Panel6, "Panel6")
        Me.Panel6.Name = "Panel6"
        '
        'Button14
        '
        Me.Button14.BackColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(57, Byte), Integer))
        Me.Button14.FlatAppearance.BorderSize = 0
        resources.ApplyResources(Me.Button14, "Button14")
        Me.Button14.ForeColor = System.Drawing.Color.White
        Me.Button14.Name = "Button14"
        Me.Button14.UseVisualStyleBackColor = False
        '
        '拼接向导
        '
        Me.拼接向导.BackColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(57, Byte), Integer))
        Me.拼接向导.FlatAppearance.BorderSize = 0
        resources.ApplyResources(Me.拼接向导, "拼接向导")
        Me.拼接向导.ForeColor = System.Drawing.Color.White
        Me.拼接向导.Name = "拼接向导"
        Me.拼接向导.UseVisualStyleBackColor = False
        '
        '保存
        '
        Me.保存.BackColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(57, Byte), Integer))
        Me.保存.FlatAppearance.BorderSize = 0
        resources.ApplyResources(Me.保存, "保存")
        Me.保存.ForeColor = System.Drawing.Color.White
        Me.保存.Name = "保存"
        Me.保存.UseVisualStyleBackColor = False
        '
        '擦除
        '
        Me.擦除.BackColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(57, Byte), Integer))
        Me.擦除.FlatAppearance.BorderSize = 0
        resources.ApplyResources(Me.擦除, "擦除")
        Me.擦除.ForeColor = System.Drawing.Color.White
        Me.擦除.Name = "擦除"
        Me.擦除.UseVisualStyleBackColor = False
        '
        '调取
        '
        Me.调取.BackColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(57, Byte), Integer))
        Me.调取.FlatAppearance.BorderSize = 0
        resources.ApplyResources(Me.调取, "调取")
        Me.调取.ForeColor = System.Drawing.Color.White
        Me.调取.Name = "调取"
        Me.调取.UseVisualStyleBackColor = False
        '
        'PictureBox10
        '
        resources.ApplyResources(Me.PictureBox10, "PictureBox10")
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.TabStop = False
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 3000
        Me.ToolTip1.InitialDelay = 300
        Me.ToolTip1.ReshowDelay = 100
        '
        'mainwindows
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(10, Byte), Integer), CType(CType(8, Byte), Integer), CType(CType(9, Byte), Integer))
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.PictureBox10)
        Me.Controls.Add(Me.KeyPad)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.图层设置)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "mainwindows"
        Me.ContextMenuStrip_A.ResumeLayout(False)
        Me.ContextMenuStrip_B.ResumeLayout(False)
        Me.ContextMenuStrip_C.ResumeLayout(False)
        Me.ContextMenuStrip_D.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.清空.ResumeLayout(False)
        Me.重命名.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.图层设置.ResumeLayout(False)
        Me.KeyPad.ResumeLayout(False)
        Me.KeyPad.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SDI_USB.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
