''' <summary>
''' Shows a draggable, resizable child window inside mainwindows' 图层设置 container for one output
''' layer, and turns its on-screen geometry into device coordinates by multiplying by mainwindows'
''' width and height ratios. Moving or resizing it, by dragging or through the four NumericUpDown
''' boxes, updates the LayerC_True_* fields and sets AutoSize_SendCommand. The 发送延迟定时器 tick then
''' packs those four values as high/low byte pairs into mainwindows.senddata and calls Sendcommand.
''' The reverse path runs when mainwindows.WindowsResize_C is True: the tick divides the stored
''' values back into form pixels. Context-menu items each fill senddata(3..6) with fixed bytes and
''' send one command, while Load and FormClosed bracket the form's life through mainwindows' shared
''' flags.
''' </summary>
Public Class OverlayLayerForm
#Region "变量定义"

    '窗口参数
    Public LayerC_True_Width As Integer                     'Label_Output_Width值
    Public LayerC_True_height As Integer                    'Label_Output_Height值
    ''' <summary>
    ''' Each LayerC_True_* value is a device coordinate (form pixels times ratio, plus any offset).
    ''' The tick sends it as two bytes, so it has to lie within 0 to 65535.
    ''' </summary>
    Public LayerC_True_Hstart As Integer                    'Label_Output_HStart值
    Public LayerC_True_Vstart As Integer                    'Label_Output_Vstart值
    ''' <summary>
    ''' Each offset is the device-reported value minus the scaled form value. It is kept only when
    ''' its magnitude is at most one ratio unit; otherwise it is reset to 0.
    ''' </summary>
    Public My_WidthOffset As Integer                        '窗口宽度与真实宽度的误差修正值
    Public My_heightOffset As Integer                       '窗口高度与真实宽度的高度修正值
    Public My_HstartOffset As Integer                       '窗口X坐标与真实X的误差修正值
    Public My_VstartOffset As Integer                       '窗口Y坐标与真实Y的误差修正值
    Public RectangleStart_X As Integer                      '画框初始X
    Public RectangleStart_Y As Integer                      '画框初始Y
    Public RectangleEnd_X As Integer                        '画框结束X
    Public RectangleEnd_Y As Integer                        '画框结束Y
    Public WindowsMoveOld_X As Integer                      '窗口移动初始X
    Public WindowsMoveOld_Y As Integer                      '窗口移动初始Y
    '其他
    Public point2 As New Point                              '按下左键时鼠标位置坐标
    Public point3 As New Point
    Public DrawRectangle_EN As Boolean                      '画框允许
    Public PIP_mode As Byte                                 '画面开窗模式
    Public PIP_input As Byte                                '画面开窗源选择
    Public WindowMove_Flag_Me As Boolean                   '窗口移动标志位
    Public WindowResize_Flag_Me As Boolean                 '窗口大小改变
    Public Move_flag_LR, Move_flag_T, Move_flag_B, Move_flag_TB, Move_flag_LL, Move_flag_RL As Boolean 'X+、Y+、Y-、XY+、X-、-Y（鼠标移动的标志位）
    ''' <summary>
    ''' Set by the mouse-up handlers; the tick consumes and clears it, so one edit yields one window
    ''' command.
    ''' </summary>
    Public AutoSize_SendCommand As Boolean                  '发送命令标志量
    Public Key_Ctrl As Boolean                              '键盘触发标志位
    ''' <summary>
    ''' True only between a left MouseDown and a left MouseUp on the drag surfaces; every drag
    ''' MouseMove handler does nothing while it is False.
    ''' </summary>
    Public MyWindows_Ctrl As Boolean                        '窗口移动标志量

#End Region


#Region "主画面窗口"
    ''' <summary>
    ''' Double-clicking pushes this layer behind its sibling controls in the container, so a layer
    ''' lying underneath can be reached.
    ''' </summary>
    Private Sub OverlayLayerForm_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DoubleClick
        Me.SendToBack()
    End Sub
    Private Sub OverlayLayerForm_FormClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FormClosed
        ' Clears the shared flags Load set and sends command (8, 12) with byte 3 = 2 and byte 4 =
        ' 2, where Load sent byte 4 = 1.
        mainwindows.First_load_C = False
        mainwindows.senddata(3) = 2
        mainwindows.senddata(4) = 2
        mainwindows.senddata(5) = 0
        mainwindows.senddata(6) = 0
        mainwindows.Sendcommand(8, 12)
        ' With this False, the tick's send guard fails, so an edit still pending at close is never
        ' sent.
        mainwindows.Change_ONOFF_state_C = False
    End Sub
    Private Sub OverlayLayerForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any runtime error below is skipped and execution continues at the next statement, so one
        ' failing step does not stop the rest of the setup.
        On Error Resume Next
        mainwindows.Change_ONOFF_state_C = True
        mainwindows.First_load_C = True
        mainwindows.WindowsResize_C = False
        Me.WindowResize_Flag_Me = False
        Me.WindowMove_Flag_Me = False

        mainwindows.Windowset_Flag = True
        ' Channel 2 is the same value the tick later writes into byte 3 for window commands.
        mainwindows.Change_output_Channel = 2
        mainwindows.senddata(3) = mainwindows.Change_output_Channel              '层挑选
        mainwindows.senddata(4) = 1                                 '血开关指令
        mainwindows.senddata(5) = 0
        mainwindows.senddata(6) = 0
        mainwindows.Sendcommand(8, 12)                  '发送血开关指令
        ' WinForms only lets a form be added to another control's Controls collection once it is
        ' no longer top-level, so this line must come before the Add.
        Me.TopLevel = False                                         '取消顶层窗口模式
        mainwindows.图层设置.Controls.Add(Me)                       '将当前窗口添加至父控件中
        If mainwindows.WindowsResize_C = False Then
            ' Initial device coordinates are plain scaled values with no offset; for example, Left
            ' 50 at ratio 2 gives 100.
            LayerC_True_Hstart = (Me.Left * mainwindows.MainWindow_WidthRatio)                      '设置真实窗口起始点
            LayerC_True_Vstart = (Me.Top * mainwindows.MainWindow_HeightRatio)                     '设置真实窗口起始点
        End If
        If mainwindows.WindowsResize_C = False Then
            LayerC_True_Width = (Me.Width * mainwindows.MainWindow_WidthRatio)                     '设置真实窗口宽度
            LayerC_True_height = (Me.Height * mainwindows.MainWindow_HeightRatio)                  '设置真实窗口高度   
        End If
        mainwindows.Language_Switch(mainwindows.GetINI("Lang", "Language", "English", ".\default.ini"))
        ' Panel1 is stretched to the full form size here and again in SizeChanged.
        Me.Panel1.Width = Me.Width
        Me.Panel1.Height = Me.Height
    End Sub
    Private Sub OverlayLayerForm_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' An error, such as a computed value outside a NumericUpDown's Minimum/Maximum, is
        ' skipped, so the panel sizing and control visibility below still run.
        On Error Resume Next
        If mainwindows.WindowsResize_C = False Then
            ' data_buf(43) and (44) form a 16-bit width reported by the device, high byte first.
            ' For example, bytes 2 and 89 give 601; with Width 300 and ratio 2 the scaled width is
            ' 600, so the offset is 1.
            My_WidthOffset = ((mainwindows.data_buf(43) * 256 + mainwindows.data_buf(44)) - (Me.Width * mainwindows.MainWindow_WidthRatio))     '计算宽度误差
            My_heightOffset = ((mainwindows.data_buf(47) * 256 + mainwindows.data_buf(48)) - Me.Height * mainwindows.MainWindow_HeightRatio)     '计算高度误差

            ' An offset larger than one ratio unit means the form really changed size rather than
            ' rounding, so it is dropped. With ratio 2, an offset of 1 survives but 40 is reset to
            ' 0.
            If Math.Abs(My_WidthOffset) > mainwindows.MainWindow_WidthRatio Then                  '判断误差是否在阈值范围
                My_WidthOffset = 0
            End If
            If Math.Abs(My_heightOffset) > mainwindows.MainWindow_HeightRatio Then '判断误差是否在阈值范围
                My_heightOffset = 0
            End If

            ' Continuing the example, 300 * 2 + 1 = 601, so the box shows the device's exact value
            ' instead of the rounded 600.
            LayerC_True_Width = (Me.Width * mainwindows.MainWindow_WidthRatio + My_WidthOffset)                   '计算真实宽度（原始宽度*比率+宽度误差）
            LayerC_True_height = (Me.Height * mainwindows.MainWindow_HeightRatio + My_heightOffset)                 '计算真实高度（原始高度*比率+高度误差）
            Me.NumericUpDown_Width_C.Value = LayerC_True_Width                 '将宽度赋值到文本框
            Me.NumericUpDown_Height_C.Value = LayerC_True_height               '将高度赋值到文本框
            Me.WindowResize_Flag_Me = True                                               '窗口大小设置标志
        End If
        Me.Panel1.Width = Me.Width
        Me.Panel1.Height = Me.Height
        ' Below 110 pixels wide the labels and all four numeric boxes are hidden; at 110 or more
        ' they are shown again.
        If Me.Width < 110 Then
            Me.窗口大小.Visible = False
            Me.窗口位置.Visible = False
            Me.Label3.Visible = False
            Me.主画面信号源.Visible = False
            Me.NumericUpDown_HS_C.Visible = False
            Me.NumericUpDown_VS_C.Visible = False
            Me.NumericUpDown_Height_C.Visible = False
            Me.NumericUpDown_Width_C.Visible = False
        Else
            Me.窗口大小.Visible = True
            Me.窗口位置.Visible = True
            Me.Label3.Visible = True
            Me.主画面信号源.Visible = True
            Me.NumericUpDown_HS_C.Visible = True
            Me.NumericUpDown_VS_C.Visible = True
            Me.NumericUpDown_Height_C.Visible = True
            Me.NumericUpDown_Width_C.Visible = True
        End If
    End Sub
    Private Sub OverlayLayerForm_ResizeBegin(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeBegin
        ' Starting a native resize marks both the shared and the local flag, so the next left
        ' MouseUp on the drag surfaces queues a send.
        mainwindows.Windowset_Flag = True
        Me.WindowMove_Flag_Me = True
    End Sub
    Private Sub OverlayLayerForm_PositionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Move
        On Error Resume Next
        ' Zero or negative positions are pinned to 0, keeping the layer inside the container's
        ' left and top edges.
        If Me.Left < 1 Then Me.Left = 0
        If Me.Top < 1 Then Me.Top = 0
        If mainwindows.WindowsResize_C = False Then
            ' Same correction as SizeChanged, using the start coordinates in data_buf(41..42) and
            ' (45..46), each high byte first. For example, Left 100 at ratio 2 with a device start
            ' of 201 gives offset 1 and Hstart 201.
            My_HstartOffset = ((mainwindows.data_buf(41) * 256 + mainwindows.data_buf(42)) - Me.Left * mainwindows.MainWindow_WidthRatio)
            My_VstartOffset = ((mainwindows.data_buf(45) * 256 + mainwindows.data_buf(46)) - Me.Top * mainwindows.MainWindow_HeightRatio)

            If Math.Abs(My_HstartOffset) > mainwindows.MainWindow_WidthRatio Then                  '判断误差是否在阈值范围
                My_HstartOffset = 0
            End If
            If Math.Abs(My_VstartOffset) > mainwindows.MainWindow_HeightRatio Then '判断误差是否在阈值范围
                My_VstartOffset = 0
            End If

            LayerC_True_Hstart = (Me.Left * mainwindows.MainWindow_WidthRatio + My_HstartOffset)
            LayerC_True_Vstart = (Me.Top * mainwindows.MainWindow_HeightRatio + My_VstartOffset)
            Me.NumericUpDown_HS_C.Value = LayerC_True_Hstart
            Me.NumericUpDown_VS_C.Value = LayerC_True_Vstart
        End If
    End Sub
#End Region

#Region "输入窗口 "
    Private Sub Panel4_MouseDoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel4.MouseDoubleClick
        Me.SendToBack()
    End Sub
    ''' <summary>
    ''' On each tick this refreshes the source label, sends a pending window command, and applies a
    ''' geometry update requested through mainwindows.
    ''' </summary>
    Private Sub 发送延迟定时器_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles 发送延迟定时器.Tick
        On Error Resume Next
        ' Indexed by mainwindows.CH3_Src. Index 8 takes mainwindows.Button3's text and index 9 is
        ' Nothing. An index above 9 raises an error that On Error Resume Next skips, leaving
        ' Label3 unchanged.
        Dim InputName() As String = {"CV", "CV", "VGA", "DVI", "HDMI1", "HDMI2", "DP1", "DP2", mainwindows.Button3.Text, Nothing}
        Label3.Text = InputName(mainwindows.CH3_Src)
        ' Sends only when an edit is pending and Load has switched the layer on; FormClosed clears
        ' Change_ONOFF_state_C, so later ticks send nothing.
        If AutoSize_SendCommand = True AndAlso mainwindows.Change_ONOFF_state_C = True Then
            AutoSize_SendCommand = False
            mainwindows.Change_output_Channel = 2
            mainwindows.senddata(3) = mainwindows.Change_output_Channel              '层挑选
            ' Each value is split into high and low bytes with integer division and Mod; for
            ' example, Hstart 1920 becomes 7 and 128 (7 * 256 + 128).
            mainwindows.senddata(4) = LayerC_True_Hstart \ 256
            mainwindows.senddata(5) = LayerC_True_Hstart Mod 256
            mainwindows.senddata(6) = LayerC_True_Vstart \ 256
            mainwindows.senddata(7) = LayerC_True_Vstart Mod 256
            mainwindows.senddata(8) = LayerC_True_Width \ 256
            mainwindows.senddata(9) = LayerC_True_Width Mod 256
            mainwindows.senddata(10) = LayerC_True_height \ 256
            mainwindows.senddata(11) = LayerC_True_height Mod 256
            mainwindows.Sendcommand(13, 4)                      '发送窗口设置指令
        End If
        If mainwindows.WindowsResize_C = True Then
            ' The stored device values are divided back into form pixels, e.g. Width 1920 at ratio
            ' 2 becomes 960. SizeChanged and Move skip their recalculation while WindowsResize_C
            ' is True, so these assignments do not overwrite the device values. The flag is
            ' cleared afterwards, so the conversion runs once per request.
            Me.Width = (LayerC_True_Width / mainwindows.MainWindow_WidthRatio)
            Me.Left = (LayerC_True_Hstart / mainwindows.MainWindow_WidthRatio)
            Me.Height = (LayerC_True_height / mainwindows.MainWindow_HeightRatio)
            Me.Top = (LayerC_True_Vstart / mainwindows.MainWindow_HeightRatio)
            mainwindows.WindowsResize_C = False
        End If
    End Sub
    ''' <summary>
    ''' The byte 4 source codes match the positions in the InputName table in 发送延迟定时器_Tick: CV
    ''' 0, VGA 2, DVI 3, HDMI1 4, HDMI2 5, DP1 6, DP2 7, SDI 8.
    ''' </summary>
    Private Sub CVToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CVToolStripMenuItem2.Click
        mainwindows.senddata(3) = 0
        mainwindows.senddata(4) = 0
        mainwindows.senddata(5) = 0
        mainwindows.senddata(6) = 0
        ' All source items differ only in byte 4; bytes 3, 5 and 6 stay 0.
        mainwindows.Sendcommand(8, 2)
    End Sub
    Private Sub VGAToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VGAToolStripMenuItem2.Click
        mainwindows.senddata(3) = 0
        mainwindows.senddata(4) = 2
        mainwindows.senddata(5) = 0
        mainwindows.senddata(6) = 0
        mainwindows.Sendcommand(8, 2)
    End Sub

    Private Sub DP1ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DP1ToolStripMenuItem2.Click
        mainwindows.senddata(3) = 0
        mainwindows.senddata(4) = 6
        mainwindows.senddata(5) = 0
        mainwindows.senddata(6) = 0
        mainwindows.Sendcommand(8, 2)
    End Sub
    Private Sub DP2ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DP2ToolStripMenuItem2.Click
        mainwindows.senddata(3) = 0
        mainwindows.senddata(4) = 7
        mainwindows.senddata(5) = 0
        mainwindows.senddata(6) = 0
        mainwindows.Sendcommand(8, 2)
    End Sub
    Private Sub HDMI1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HDMI1ToolStripMenuItem.Click
        mainwindows.senddata(3) = 0
        mainwindows.senddata(4) = 4
        mainwindows.senddata(5) = 0
        mainwindows.senddata(6) = 0
        mainwindows.Sendcommand(8, 2)
    End Sub
    Private Sub HDMI2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HDMI2ToolStripMenuItem.Click
        mainwindows.senddata(3) = 0
        mainwindows.senddata(4) = 5
        mainwindows.senddata(5) = 0
        mainwindows.senddata(6) = 0
        mainwindows.Sendcommand(8, 2)
    End Sub
    Private Sub DVIToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DVIToolStripMenuItem.Click
        mainwindows.senddata(3) = 0
        mainwindows.senddata(4) = 3
        mainwindows.senddata(5) = 0
        mainwindows.senddata(6) = 0
        mainwindows.Sendcommand(8, 2)
    End Sub
    Private Sub SDIToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SDIToolStripMenuItem2.Click
        mainwindows.senddata(3) = 0
        mainwindows.senddata(4) = 8
        mainwindows.senddata(5) = 0
        mainwindows.senddata(6) = 0
        mainwindows.Sendcommand(8, 2)
    End Sub
    Private Sub BLACKToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BLACKToolStripMenuItem.Click
        ' Toggles the shared black state: 1 becomes 0 and any other value becomes 1. The command
        ' still sends byte 4 = 1 and the current output channel, not the new state.
        If mainwindows.Change_Black_state = 1 Then mainwindows.Change_Black_state = 0 Else mainwindows.Change_Black_state = 1
        mainwindows.senddata(3) = mainwindows.Change_output_Channel
        mainwindows.senddata(4) = 1
        mainwindows.senddata(5) = 0
        mainwindows.senddata(6) = 0
        mainwindows.Sendcommand(8, 3)
    End Sub
    Private Sub FREEZEToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FREEZEToolStripMenuItem.Click
        ' Unlike BLACK, this sends the same command with channel byte 0 and byte 4 = 0, and keeps
        ' no local state.
        mainwindows.senddata(3) = 0
        mainwindows.senddata(4) = 0
        mainwindows.senddata(5) = 0
        mainwindows.senddata(6) = 0
        mainwindows.Sendcommand(8, 3)
    End Sub
    ''' <summary>
    ''' Handles both restore menu items. The orientation and mirror items below send the same
    ''' command with byte 3 = 2, and only byte 4 changes.
    ''' </summary>
    Private Sub ToolStripMenuItem0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 还原ToolStripMenuItem.Click, 还原2ToolStripMenuItem.Click
        mainwindows.senddata(3) = 2
        mainwindows.senddata(4) = 1
        mainwindows.senddata(5) = 0
        mainwindows.senddata(6) = 0
        mainwindows.Sendcommand(8, 6)
    End Sub
    Private Sub ToolStripMenuItem90_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        mainwindows.senddata(3) = 2
        mainwindows.senddata(4) = 2
        mainwindows.senddata(5) = 0
        mainwindows.senddata(6) = 0
        mainwindows.Sendcommand(8, 6)
    End Sub
    Private Sub ToolStripMenuItem180_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        mainwindows.senddata(3) = 2
        mainwindows.senddata(4) = 6
        mainwindows.senddata(5) = 0
        mainwindows.senddata(6) = 0
        mainwindows.Sendcommand(8, 6)
    End Sub
    Private Sub ToolStripMenuItem270_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        mainwindows.senddata(3) = 2
        mainwindows.senddata(4) = 3
        mainwindows.senddata(5) = 0
        mainwindows.senddata(6) = 0
        mainwindows.Sendcommand(8, 6)
    End Sub
    Private Sub VerticalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerticalToolStripMenuItem.Click
        mainwindows.senddata(3) = 2
        mainwindows.senddata(4) = 5
        mainwindows.senddata(5) = 0
        mainwindows.senddata(6) = 0
        mainwindows.Sendcommand(8, 6)
    End Sub
    Private Sub HorizontalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HorizontalToolStripMenuItem.Click
        mainwindows.senddata(3) = 2
        mainwindows.senddata(4) = 4
        mainwindows.senddata(5) = 0
        mainwindows.senddata(6) = 0
        mainwindows.Sendcommand(8, 6)
    End Sub
    Private Sub NumericUpDown_HS_C_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NumericUpDown_HS_C.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Reading the box on left MouseUp catches clicks on its spin arrows. Stop then Start
            ' restarts the timer interval, so quick repeated clicks reach the device once, on the
            ' tick after the last click.
            LayerC_True_Hstart = NumericUpDown_HS_C.Value
            AutoSize_SendCommand = True                             '窗口大小改变后  发送设置指令标志
            发送延迟定时器.Stop()
            发送延迟定时器.Start()
            mainwindows.First_load_C = True
            WindowResize_Flag_Me = False
        End If
    End Sub
    Private Sub NumericUpDown_VS_C_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NumericUpDown_VS_C.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Same pattern as the Hstart box, for the vertical start.
            LayerC_True_Vstart = NumericUpDown_VS_C.Value
            AutoSize_SendCommand = True                             '窗口大小改变后  发送设置指令标志
            发送延迟定时器.Stop()
            发送延迟定时器.Start()
            mainwindows.First_load_C = True
            WindowResize_Flag_Me = False
        End If
    End Sub
    Private Sub NumericUpDown_Width_C_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NumericUpDown_Width_C.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Same pattern as the Hstart box, for the width.
            LayerC_True_Width = NumericUpDown_Width_C.Value
            AutoSize_SendCommand = True                             '窗口大小改变后  发送设置指令标志
            发送延迟定时器.Stop()
            发送延迟定时器.Start()
            mainwindows.First_load_C = True
            WindowMove_Flag_Me = False
        End If
    End Sub
    Private Sub NumericUpDown_Height_C_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NumericUpDown_Height_C.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Same pattern as the Hstart box, for the height.
            LayerC_True_height = NumericUpDown_Height_C.Value
            AutoSize_SendCommand = True                             '窗口大小改变后  发送设置指令标志
            发送延迟定时器.Stop()
            发送延迟定时器.Start()
            mainwindows.First_load_C = True
            WindowMove_Flag_Me = False
        End If
    End Sub
    Private Sub ContextMenuStrip_C_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip_C.Opening
        mainwindows.senddata(3) = 2
        mainwindows.senddata(4) = 0
        mainwindows.senddata(5) = 0
        mainwindows.senddata(6) = 0
        ' Opening the context menu sends command (8, 1) with channel byte 2 each time, before any
        ' item is chosen.
        mainwindows.Sendcommand(8, 1)
    End Sub
    Private Sub 关闭_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 关闭.Click
        Me.Close()
    End Sub
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        ' Dragging PictureBox1 resizes both dimensions. The right and bottom edges follow the
        ' cursor, since width and height become the cursor's position in form client coordinates.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If MyWindows_Ctrl = True Then
                Dim windowsPoint As New Point
                windowsPoint = PictureBox1.PointToClient(Cursor.Position)
                ' If the test position overflows mainwindows.Panel1, the size is capped so the
                ' layer ends at the container edge; for example, Left 200 with a Panel1 width of
                ' 800 caps Width at 600.
                If Me.Left + windowsPoint.X + Me.Width > mainwindows.Panel1.Width Then
                    Me.Width = (mainwindows.Panel1.Width - Me.Left)
                Else
                    Me.Width = Me.PointToClient(Cursor.Position).X
                End If
                If Me.Top + windowsPoint.Y + Me.Height > mainwindows.Panel1.Height Then
                    Me.Height = (mainwindows.Panel1.Height - Me.Top)
                Else
                    Me.Height = Me.PointToClient(Cursor.Position).Y
                End If
                mainwindows.Windowset_Flag = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Panel3 is the width-only grip: the same logic as PictureBox1 without the height part, still
    ''' reading the cursor relative to PictureBox1.
    ''' </summary>
    Private Sub Panel3_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel3.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If MyWindows_Ctrl = True Then
                Dim windowsPoint As New Point
                windowsPoint = PictureBox1.PointToClient(Cursor.Position)
                If Me.Left + windowsPoint.X + Me.Width > mainwindows.Panel1.Width Then
                    Me.Width = (mainwindows.Panel1.Width - Me.Left)
                Else
                    Me.Width = Me.PointToClient(Cursor.Position).X
                End If
                mainwindows.Windowset_Flag = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Panel2 is the height-only grip, mirroring Panel3 for the bottom edge.
    ''' </summary>
    Private Sub Panel2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel2.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If MyWindows_Ctrl = True Then
                Dim windowsPoint As New Point
                windowsPoint = PictureBox1.PointToClient(Cursor.Position)
                If Me.Top + windowsPoint.Y + Me.Height > mainwindows.Panel1.Height Then
                    Me.Height = (mainwindows.Panel1.Height - Me.Top)
                Else
                    Me.Height = Me.PointToClient(Cursor.Position).Y
                End If
                mainwindows.Windowset_Flag = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Shared left-button MouseDown for all four drag surfaces. It raises the layer above its
    ''' siblings, arms MyWindows_Ctrl, and stores the grab point in Panel4 client coordinates for
    ''' Panel4_MouseMove.
    ''' </summary>
    Private Sub Panel4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel4.MouseDown, PictureBox1.MouseDown, Panel2.MouseDown, Panel3.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Me.Focus()
            Me.BringToFront()                    '置顶
            MyWindows_Ctrl = True
            point2 = Panel4.PointToClient(Cursor.Position)  '将屏幕坐标（鼠标当前位置）转换成客户区坐标
            WindowsMoveOld_X = point2.X
            WindowsMoveOld_Y = point2.Y
            mainwindows.Windowset_Flag = True
        End If
    End Sub
    ''' <summary>
    ''' A second MouseDown handler for Panel4 that only changes the cursor; PictureBox1_MouseUp
    ''' restores it.
    ''' </summary>
    Private Sub Panel4_Mouse(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel4.MouseDown
        Me.Cursor = Cursors.SizeAll
    End Sub
    ''' <summary>
    ''' Moves the form by the cursor's drift from the stored grab point. Because Panel4 moves with
    ''' the form, each step measures from the same grab point. For example, Left 100, grab X 20 and
    ''' cursor now at panel X 35 give Left 115, unless that would leave Panel1.
    ''' </summary>
    Private Sub Panel4_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel4.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If MyWindows_Ctrl = True Then
                Dim windowsPoint As New Point
                windowsPoint = Panel4.PointToClient(Cursor.Position)                                    '将屏幕坐标（鼠标当前位置）转换成客户区坐标
                If Me.Left + (windowsPoint.X - WindowsMoveOld_X) < 0 Then            '避免窗口移动出父窗口边缘
                    Me.Left = 0
                ElseIf Me.Left + (windowsPoint.X - WindowsMoveOld_X) + Me.Width > mainwindows.Panel1.Width Then
                    Me.Left = (mainwindows.Panel1.Width - Me.Width)
                Else
                    Me.Left = Me.Left + (windowsPoint.X - WindowsMoveOld_X)
                End If
                If Me.Top + (windowsPoint.Y - WindowsMoveOld_Y) < 0 Then            '避免窗口移动出父窗口边缘
                    Me.Top = 0
                ElseIf Me.Top + (windowsPoint.Y - WindowsMoveOld_Y) + Me.Height > mainwindows.Panel1.Height Then
                    Me.Top = (mainwindows.Panel1.Height - Me.Height)
                Else
                    Me.Top = Me.Top + (windowsPoint.Y - WindowsMoveOld_Y)
                End If
                WindowMove_Flag_Me = True                                                                    '设置窗口移动标志
            End If
        End If
    End Sub
    Private Sub PictureBox1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel4.MouseUp, PictureBox1.MouseUp, Panel3.MouseUp, Panel2.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Me.MyWindows_Ctrl = False
            ' A send is queued only if the layer moved or a drag or resize set Windowset_Flag; a
            ' plain click with neither flag set sends nothing.
            If WindowMove_Flag_Me = True Or (mainwindows.Windowset_Flag = True) Then                        '窗口移动之后允许窗口发送命令
                AutoSize_SendCommand = True
                mainwindows.First_load_C = True
                WindowMove_Flag_Me = False
                mainwindows.Windowset_Flag = False
                ' Stop then Start restarts mainwindows.Timer_ReadBack's interval from this moment.
                mainwindows.Timer_ReadBack.Stop()
                mainwindows.Timer_ReadBack.Start()
            End If
        End If
        ' Runs for any button, so the SizeAll cursor set in Panel4_Mouse is reset on every
        ' mouse-up.
        Me.Cursor = Cursors.Default
    End Sub

#End Region

   
End Class
