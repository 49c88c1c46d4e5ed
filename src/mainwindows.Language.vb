' Sets the display text of menu items, buttons and labels on this form and on several other forms
' by calling GetINI once per control, passing the chosen language, a key and the path
' .\default.ini. The ten preset buttons are read from a PresetName section that does not depend on
' the language. At the end, any preset still showing the stock name of one language is switched to
' the stock name of the other. Four buttons also get a font size picked by language before their
' captions are set. Only the values "Chinese" and "English" get this extra handling; any other
' value still goes through every GetINI call.
Option Explicit On
Option Infer Off

Imports System.IO.Ports
Imports System.Net.Sockets

Partial Public Class mainwindows
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Language has no declared type, so it is an Object, and the comparisons with "Chinese" and
    ''' "English" below are late-bound. The path .\default.ini is relative, so it is resolved
    ''' against the process's current directory, not the executable's folder. Steps can be reordered
    ''' freely, except that the preset texts must be loaded before the renaming checks at the end,
    ''' because those checks read the captions set here.
    ''' </summary>
    Sub Language_Switch(ByVal Language)

        '菜单栏

        设置.Text = GetINI(Language, "设置", "N/A", ".\default.ini")
        视图.Text = GetINI(Language, "视图", "N/A", ".\default.ini")
        最小化.Text = GetINI(Language, "最小化", "N/A", ".\default.ini")
        最大化.Text = GetINI(Language, "最大化", "N/A", ".\default.ini")
        窗口置顶.Text = GetINI(Language, "窗口置顶", "N/A", ".\default.ini")
        关闭窗口.Text = GetINI(Language, "关闭窗口", "N/A", ".\default.ini")
        功能.Text = GetINI(Language, "功能", "N/A", ".\default.ini")
        高级.Text = GetINI(Language, "高级", "N/A", ".\default.ini")
        按键锁.Text = GetINI(Language, "按键锁", "N/A", ".\default.ini")
        加锁.Text = GetINI(Language, "加锁/解锁", "N/A", ".\default.ini")
        机器复位.Text = GetINI(Language, "机器复位", "N/A", ".\default.ini")
        复位.Text = GetINI(Language, "复位", "N/A", ".\default.ini")
        帮助.Text = GetINI(Language, "帮助", "N/A", ".\default.ini")
        语言.Text = GetINI(Language, "语言", "N/A", ".\default.ini")

        关于软件.Text = GetINI(Language, "关于软件", "N/A", ".\default.ini")
        软件使用指南.Text = GetINI(Language, "软件使用指南", "N/A", ".\default.ini")
        拼接向导.Text = GetINI(Language, "拼接向导", "N/A", ".\default.ini")

        'CustomControl

        调取.Text = GetINI(Language, "调取", "", ".\default.ini")
        保存.Text = GetINI(Language, "保存", "", ".\default.ini")
        擦除.Text = GetINI(Language, "擦除", "", ".\default.ini")
        预设1.Text = GetINI("PresetName", "Preset1", 1, ".\default.ini")
        预设2.Text = GetINI("PresetName", "Preset2", 2, ".\default.ini")
        预设3.Text = GetINI("PresetName", "Preset3", 3, ".\default.ini")
        预设4.Text = GetINI("PresetName", "Preset4", 4, ".\default.ini")
        预设5.Text = GetINI("PresetName", "Preset5", 5, ".\default.ini")
        预设6.Text = GetINI("PresetName", "Preset6", 6, ".\default.ini")
        预设7.Text = GetINI("PresetName", "Preset7", 7, ".\default.ini")
        预设8.Text = GetINI("PresetName", "Preset8", 8, ".\default.ini")
        预设9.Text = GetINI("PresetName", "Preset9", 9, ".\default.ini")
        预设10.Text = GetINI("PresetName", "Preset10", 10, ".\default.ini")

        '修改窗口菜单栏

        改变信号源.Text = GetINI(Language, "改变信号源", "N/A", ".\default.ini")

        '修改窗口菜单栏

        保存ToolStripMenuItem.Text = GetINI(Language, "保存", "N/A", ".\default.ini")
        清除ToolStripMenuItem.Text = GetINI(Language, "擦除", "N/A", ".\default.ini")
        重命名ToolStripMenuItem.Text = GetINI(Language, "重命名", "N/A", ".\default.ini")
        清空ToolStripMenuItem.Text = GetINI(Language, "清空", "N/A", ".\default.ini")

        '设置窗口

        Settings.输出设置.Text = GetINI(Language, "输出", "N/A", ".\default.ini")
        ' The key does not always match the control's name. 亮度 reads 亮度调节 and 默认亮度 reads 默认.
        ' Renaming a control does not require renaming the INI key, and the reverse holds too.
        Settings.分辨率.Text = GetINI(Language, "分辨率", "N/A", ".\default.ini")
        Settings.亮度.Text = GetINI(Language, "亮度调节", "N/A", ".\default.ini")
        Settings.默认亮度.Text = GetINI(Language, "默认", "N/A", ".\default.ini")
        Settings.淡入淡出.Text = GetINI(Language, "淡入淡出", "N/A", ".\default.ini")
        Settings.时间.Text = GetINI(Language, "时间", "N/A", ".\default.ini")
        Settings.秒.Text = GetINI(Language, "秒", "N/A", ".\default.ini")

        '连接窗口

        Connect.ReadBack.Text = GetINI(Language, "读回", "N/A", ".\default.ini")

        '设置分辨率窗口

        RES_Set.Text = GetINI(Language, "分辨率", "N/A", ".\default.ini")
        ' RES_Set's own Text reads the same 分辨率 key as Settings.分辨率 above. Changing that key's
        ' entry changes both captions.
        RES_Set.第一步.Text = GetINI(Language, "第一步", "N/A", ".\default.ini")
        RES_Set.设置输出分辨率.Text = GetINI(Language, "设置输出分辨率", "N/A", ".\default.ini")
        RES_Set.下一步.Text = GetINI(Language, "下一步", "N/A", ".\default.ini")
        RES_Set.取消.Text = GetINI(Language, "取消", "N/A", ".\default.ini")

        '设置拼接标题窗口

        SpliceLeader.第二步.Text = GetINI(Language, "第二步", "N/A", ".\default.ini")
        ' These SpliceLeader captions read keys from the same language section as the main form. A
        ' key added here needs an entry in every language section that this method may be called
        ' with.
        SpliceLeader.垂直总像素.Text = GetINI(Language, "垂直总像素", "N/A", ".\default.ini")
        SpliceLeader.水平总像素.Text = GetINI(Language, "水平总像素", "N/A", ".\default.ini")
        SpliceLeader.上一步.Text = GetINI(Language, "上一步", "N/A", ".\default.ini")
        SpliceLeader.完成.Text = GetINI(Language, "完成", "N/A", ".\default.ini")
        SpliceLeader.取消.Text = GetINI(Language, "取消", "N/A", ".\default.ini")
        SpliceLeader.删除信号.Text = GetINI(Language, "删除信号", "N/A", ".\default.ini")
        ' The key is 清空所有信号 even though the control is named 删除所有信号. Edit that key to change this
        ' caption.
        SpliceLeader.删除所有信号.Text = GetINI(Language, "清空所有信号", "N/A", ".\default.ini")
        SpliceLeader.输出1.Text = GetINI(Language, "输出1", "N/A", ".\default.ini")
        SpliceLeader.输出2.Text = GetINI(Language, "输出2", "N/A", ".\default.ini")
        SpliceLeader.输出3.Text = GetINI(Language, "输出3", "N/A", ".\default.ini")
        SpliceLeader.输出4.Text = GetINI(Language, "输出4", "N/A", ".\default.ini")

        ' Button1, Button3 and Button2 reuse the 上一步, 下一步 and 取消 keys that the named wizard
        ' buttons above also read. Each pair shows the same text for a given language.
        SpliceLeader.Button1.Text = GetINI(Language, "上一步", "N/A", ".\default.ini")
        SpliceLeader.Button3.Text = GetINI(Language, "下一步", "N/A", ".\default.ini")
        SpliceLeader.Button2.Text = GetINI(Language, "取消", "N/A", ".\default.ini")

        ' 第三步 is set apart from 第二步 above. The labels that follow take their captions from only
        ' two keys.
        SpliceLeader.第三步.Text = GetINI(Language, "第三步", "N/A", ".\default.ini")

        ' The eight labels form four pairs, and every pair reads the same 水平起始 and 垂直起始 keys.
        ' Label4 gets the horizontal caption and Label3 the vertical one, so the pairing follows
        ' this listing, not the number order.
        SpliceLeader.Label1.Text = GetINI(Language, "水平起始", "N/A", ".\default.ini")
        SpliceLeader.Label2.Text = GetINI(Language, "垂直起始", "N/A", ".\default.ini")
        SpliceLeader.Label4.Text = GetINI(Language, "水平起始", "N/A", ".\default.ini")
        SpliceLeader.Label3.Text = GetINI(Language, "垂直起始", "N/A", ".\default.ini")
        SpliceLeader.Label6.Text = GetINI(Language, "水平起始", "N/A", ".\default.ini")
        SpliceLeader.Label5.Text = GetINI(Language, "垂直起始", "N/A", ".\default.ini")
        SpliceLeader.Label8.Text = GetINI(Language, "水平起始", "N/A", ".\default.ini")
        SpliceLeader.Label7.Text = GetINI(Language, "垂直起始", "N/A", ".\default.ini")

        ' OutputWindow, LayerPreviewForm, OverlayLayerForm and PipLayerForm receive the same twelve
        ' keys. A caption added to one of them needs adding to the other three to stay consistent.
        OutputWindow.窗口位置.Text = GetINI(Language, "窗口位置", "N/A", ".\default.ini")
        OutputWindow.窗口大小.Text = GetINI(Language, "窗口大小", "N/A", ".\default.ini")
        OutputWindow.主画面信号源.Text = GetINI(Language, "信号源", "N/A", ".\default.ini")
        ' The key begins with an asterisk, and the key looked up must include it exactly.
        OutputWindow.Label1.Text = GetINI(Language, "*右键可选择信号源", "N/A", ".\default.ini")
        OutputWindow.BLACKToolStripMenuItem.Text = GetINI(Language, "黑屏", "N/A", ".\default.ini")
        OutputWindow.FREEZEToolStripMenuItem.Text = GetINI(Language, "冻结", "N/A", ".\default.ini")
        OutputWindow.RToolStripMenuItem.Text = GetINI(Language, "旋转", "N/A", ".\default.ini")
        OutputWindow.FlipToolStripMenuItem.Text = GetINI(Language, "翻转", "N/A", ".\default.ini")
        OutputWindow.HorizontalToolStripMenuItem.Text = GetINI(Language, "水平翻转", "N/A", ".\default.ini")
        OutputWindow.VerticalToolStripMenuItem.Text = GetINI(Language, "垂直翻转", "N/A", ".\default.ini")
        OutputWindow.还原ToolStripMenuItem.Text = GetINI(Language, "还原", "N/A", ".\default.ini")
        ' 还原ToolStripMenuItem and 还原2ToolStripMenuItem both read the 还原 key, so the two items
        ' always show the same text. The same pairing repeats in the three forms below.
        OutputWindow.还原2ToolStripMenuItem.Text = GetINI(Language, "还原", "N/A", ".\default.ini")

        LayerPreviewForm.窗口位置.Text = GetINI(Language, "窗口位置", "N/A", ".\default.ini")
        LayerPreviewForm.窗口大小.Text = GetINI(Language, "窗口大小", "N/A", ".\default.ini")
        LayerPreviewForm.主画面信号源.Text = GetINI(Language, "信号源", "N/A", ".\default.ini")
        LayerPreviewForm.Label1.Text = GetINI(Language, "*右键可选择信号源", "N/A", ".\default.ini")
        LayerPreviewForm.BLACKToolStripMenuItem.Text = GetINI(Language, "黑屏", "N/A", ".\default.ini")
        LayerPreviewForm.FREEZEToolStripMenuItem.Text = GetINI(Language, "冻结", "N/A", ".\default.ini")
        LayerPreviewForm.RToolStripMenuItem.Text = GetINI(Language, "旋转", "N/A", ".\default.ini")
        LayerPreviewForm.FlipToolStripMenuItem.Text = GetINI(Language, "翻转", "N/A", ".\default.ini")
        LayerPreviewForm.HorizontalToolStripMenuItem.Text = GetINI(Language, "水平翻转", "N/A", ".\default.ini")
        LayerPreviewForm.VerticalToolStripMenuItem.Text = GetINI(Language, "垂直翻转", "N/A", ".\default.ini")
        LayerPreviewForm.还原ToolStripMenuItem.Text = GetINI(Language, "还原", "N/A", ".\default.ini")
        LayerPreviewForm.还原2ToolStripMenuItem.Text = GetINI(Language, "还原", "N/A", ".\default.ini")

        OverlayLayerForm.窗口位置.Text = GetINI(Language, "窗口位置", "N/A", ".\default.ini")
        OverlayLayerForm.窗口大小.Text = GetINI(Language, "窗口大小", "N/A", ".\default.ini")
        OverlayLayerForm.主画面信号源.Text = GetINI(Language, "信号源", "N/A", ".\default.ini")
        OverlayLayerForm.Label1.Text = GetINI(Language, "*右键可选择信号源", "N/A", ".\default.ini")
        OverlayLayerForm.BLACKToolStripMenuItem.Text = GetINI(Language, "黑屏", "N/A", ".\default.ini")
        OverlayLayerForm.FREEZEToolStripMenuItem.Text = GetINI(Language, "冻结", "N/A", ".\default.ini")
        OverlayLayerForm.RToolStripMenuItem.Text = GetINI(Language, "旋转", "N/A", ".\default.ini")
        OverlayLayerForm.FlipToolStripMenuItem.Text = GetINI(Language, "翻转", "N/A", ".\default.ini")
        OverlayLayerForm.HorizontalToolStripMenuItem.Text = GetINI(Language, "水平翻转", "N/A", ".\default.ini")
        OverlayLayerForm.VerticalToolStripMenuItem.Text = GetINI(Language, "垂直翻转", "N/A", ".\default.ini")
        OverlayLayerForm.还原ToolStripMenuItem.Text = GetINI(Language, "还原", "N/A", ".\default.ini")
        OverlayLayerForm.还原2ToolStripMenuItem.Text = GetINI(Language, "还原", "N/A", ".\default.ini")

        PipLayerForm.窗口位置.Text = GetINI(Language, "窗口位置", "N/A", ".\default.ini")
        PipLayerForm.窗口大小.Text = GetINI(Language, "窗口大小", "N/A", ".\default.ini")
        PipLayerForm.主画面信号源.Text = GetINI(Language, "信号源", "N/A", ".\default.ini")
        PipLayerForm.Label1.Text = GetINI(Language, "*右键可选择信号源", "N/A", ".\default.ini")
        PipLayerForm.BLACKToolStripMenuItem.Text = GetINI(Language, "黑屏", "N/A", ".\default.ini")
        PipLayerForm.FREEZEToolStripMenuItem.Text = GetINI(Language, "冻结", "N/A", ".\default.ini")
        PipLayerForm.RToolStripMenuItem.Text = GetINI(Language, "旋转", "N/A", ".\default.ini")
        PipLayerForm.FlipToolStripMenuItem.Text = GetINI(Language, "翻转", "N/A", ".\default.ini")
        PipLayerForm.HorizontalToolStripMenuItem.Text = GetINI(Language, "水平翻转", "N/A", ".\default.ini")
        PipLayerForm.VerticalToolStripMenuItem.Text = GetINI(Language, "垂直翻转", "N/A", ".\default.ini")
        PipLayerForm.还原ToolStripMenuItem.Text = GetINI(Language, "还原", "N/A", ".\default.ini")
        PipLayerForm.还原2ToolStripMenuItem.Text = GetINI(Language, "还原", "N/A", ".\default.ini")

        连接ToolStripMenuItem.Text = GetINI(Language, "连接", "N/A", ".\default.ini")

        ' The Connect captions are spread over two places: ReadBack is set in the block above, and
        ' its other labels are set here. Look in both blocks when adding a caption to Connect.
        Connect.GroupBox3.Text = GetINI(Language, "WIFI配置", "N/A", ".\default.ini")
        Connect.Button1.Text = GetINI(Language, "发送", "N/A", ".\default.ini")
        ' WIFI连接提示 and WIFI连接提示2 are separate keys, each shown in its own label.
        Connect.Label9.Text = GetINI(Language, "WIFI连接提示", "N/A", ".\default.ini")
        Connect.Label10.Text = GetINI(Language, "WIFI连接提示2", "N/A", ".\default.ini")
        Connect.Label7.Text = GetINI(Language, "WIFI名称", "N/A", ".\default.ini")
        Connect.Label8.Text = GetINI(Language, "WIFI密码", "N/A", ".\default.ini")

        ' Only RadioButton1 and RadioButton3 are captioned here, with the 串口 and 网口 keys.
        Connect.GroupBox1.Text = GetINI(Language, "端口选择", "N/A", ".\default.ini")
        Connect.RadioButton1.Text = GetINI(Language, "串口", "N/A", ".\default.ini")
        Connect.RadioButton3.Text = GetINI(Language, "网口", "N/A", ".\default.ini")
        Connect.Label1.Text = GetINI(Language, "IP地址", "N/A", ".\default.ini")
        Connect.Label2.Text = GetINI(Language, "串口号", "N/A", ".\default.ini")
        Connect.Label3.Text = GetINI(Language, "端口号", "N/A", ".\default.ini")
        Connect.Label4.Text = GetINI(Language, "如", "N/A", ".\default.ini")
        Connect.Label5.Text = GetINI(Language, "范围", "N/A", ".\default.ini")
        Connect.GroupBox2.Text = GetINI(Language, "通讯控制", "N/A", ".\default.ini")
        Connect.Label6.Text = GetINI(Language, "自动回读", "N/A", ".\default.ini")

        ' Button14, Label18 and Label19 belong to this form itself. Label18 and Label19 both
        ' receive text on every call, whichever one is showing.
        Button14.Text = GetINI(Language, "图层布局", "N/A", ".\default.ini")
        Label18.Text = GetINI(Language, "打开按键板", "N/A", ".\default.ini")
        Label19.Text = GetINI(Language, "收起按键板", "N/A", ".\default.ini")

        ' Only the exact value "Chinese" takes this branch. Any other value, "English" included,
        ' takes the Else branch and its smaller sizes.
        If Language = "Chinese" Then

            ' Each new Font takes Button16's current font family. Button16 is replaced first, so
            ' the next three lines read the family from the font just created, which has the same
            ' family.
            Button16.Font = New System.Drawing.Font(Button16.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
            Button17.Font = New System.Drawing.Font(Button16.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
            Button18.Font = New System.Drawing.Font(Button16.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
            Button19.Font = New System.Drawing.Font(Button16.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)

        Else

            ' Outside Chinese the sizes differ per button: 11, 11, 9 and 10. Button18's size here
            ' is the smallest of the four.
            Button16.Font = New System.Drawing.Font(Button16.Font.FontFamily, 11, System.Drawing.FontStyle.Regular)
            Button17.Font = New System.Drawing.Font(Button16.Font.FontFamily, 11, System.Drawing.FontStyle.Regular)
            Button18.Font = New System.Drawing.Font(Button16.Font.FontFamily, 9, System.Drawing.FontStyle.Regular)
            Button19.Font = New System.Drawing.Font(Button16.Font.FontFamily, 10, System.Drawing.FontStyle.Regular)

        End If

        ' The fonts are already set before these captions are assigned. The third argument in
        ' these four calls is an English word rather than "N/A", unlike the calls above.
        Button16.Text = GetINI(Language, "黑屏", "Black", ".\default.ini")
        Button17.Text = GetINI(Language, "冻结", "Freeze", ".\default.ini")
        Button18.Text = GetINI(Language, "开关", "ON/OFF", ".\default.ini")
        Button19.Text = GetINI(Language, "旋转", "Rotate", ".\default.ini")

        ' Each preset button was loaded from the PresetName section, so the same name is shown in
        ' every language. The name is changed only when it exactly matches the stock text of the
        ' other language. For example, with "Preset 1" and Language "Chinese" it becomes "预设 1".
        ' With "Preset 1" and Language "English" nothing changes. A name like "Stage A" is never
        ' changed.
        If 预设1.Text = "Preset 1" AndAlso Language = "Chinese" Then
            预设1.Text = "预设 1"
        ElseIf 预设1.Text = "预设 1" AndAlso Language = "English" Then
            预设1.Text = "Preset 1"
        End If

        ' Same check as preset 1. Only the control's Text changes, and nothing is written back to
        ' default.ini in this method.
        If 预设2.Text = "Preset 2" AndAlso Language = "Chinese" Then
            预设2.Text = "预设 2"
        ElseIf 预设2.Text = "预设 2" AndAlso Language = "English" Then
            预设2.Text = "Preset 2"
        End If

        ' Same check for preset 3. For any language other than "Chinese" or "English", neither
        ' branch runs and the stored name stays as read.
        If 预设3.Text = "Preset 3" AndAlso Language = "Chinese" Then
            预设3.Text = "预设 3"
        ElseIf 预设3.Text = "预设 3" AndAlso Language = "English" Then
            预设3.Text = "Preset 3"
        End If

        ' Same check for preset 4. The match is on the whole string, including the single space
        ' before the digit.
        If 预设4.Text = "Preset 4" AndAlso Language = "Chinese" Then
            预设4.Text = "预设 4"
        ElseIf 预设4.Text = "预设 4" AndAlso Language = "English" Then
            预设4.Text = "Preset 4"
        End If

        ' Same check for preset 5. "Preset 5" becomes "预设 5" under Chinese, and "预设 5" becomes
        ' "Preset 5" under English.
        If 预设5.Text = "Preset 5" AndAlso Language = "Chinese" Then
            预设5.Text = "预设 5"
        ElseIf 预设5.Text = "预设 5" AndAlso Language = "English" Then
            预设5.Text = "Preset 5"
        End If

        ' Same check for preset 6. The ElseIf runs only when the first test fails, so at most one
        ' rename happens per button per call.
        If 预设6.Text = "Preset 6" AndAlso Language = "Chinese" Then
            预设6.Text = "预设 6"
        ElseIf 预设6.Text = "预设 6" AndAlso Language = "English" Then
            预设6.Text = "Preset 6"
        End If

        ' Same check for preset 7. The string literals match the two languages' stock forms, not
        ' the text read from the INI file.
        If 预设7.Text = "Preset 7" AndAlso Language = "Chinese" Then
            预设7.Text = "预设 7"
        ElseIf 预设7.Text = "预设 7" AndAlso Language = "English" Then
            预设7.Text = "Preset 7"
        End If

        ' Same check for preset 8. Calling this again with the same language changes nothing more,
        ' since a renamed name no longer matches the other language's form.
        If 预设8.Text = "Preset 8" AndAlso Language = "Chinese" Then
            预设8.Text = "预设 8"
        ElseIf 预设8.Text = "预设 8" AndAlso Language = "English" Then
            预设8.Text = "Preset 8"
        End If

        ' Same check for preset 9. Each button is checked on its own, with no loop over the
        ' presets.
        If 预设9.Text = "Preset 9" AndAlso Language = "Chinese" Then
            预设9.Text = "预设 9"
        ElseIf 预设9.Text = "预设 9" AndAlso Language = "English" Then
            预设9.Text = "Preset 9"
        End If

        ' 预设10 is compared with the text ending in 0 ("Preset 0" and "预设 0"), not 10. Only a
        ' caption in that exact form is switched here.
        If 预设10.Text = "Preset 0" AndAlso Language = "Chinese" Then
            预设10.Text = "预设 0"
        ElseIf 预设10.Text = "预设 0" AndAlso Language = "English" Then
            预设10.Text = "Preset 0"
        End If

    End Sub

End Class
