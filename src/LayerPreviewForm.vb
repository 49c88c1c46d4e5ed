' Keeps a draggable, resizable child window inside the main window's layer area in step with one
' output layer's position and size on the device, and offers context-menu commands for that layer.
' Pixel geometry is scaled to device units with mainwindows.MainWindow_WidthRatio and
' MainWindow_HeightRatio, nudged by small offsets taken from mainwindows.data_buf, and shown in
' four NumericUpDown boxes. Mouse handlers move or resize the form; releasing the button or
' editing a box sets AutoSize_SendCommand, and the next tick of 发送延迟定时器 packs the four true values
' into mainwindows.senddata and sends them. When mainwindows.WindowsResize_B is set, the tick goes
' the other way and rebuilds pixel geometry from the stored true values, and the size and move
' handlers leave those values alone. Load and FormClosed bracket the form's life with matching
' open and close commands.
Imports System.Windows.Forms
Imports System.Drawing
Public Class LayerPreviewForm
    ''' <summary>
    ''' Layer geometry in device units, derived from pixel geometry times the main window ratios;
    ''' these are the values the timer sends, and the values that size the form when
    ''' mainwindows.WindowsResize_B is set.
    ''' </summary>
    Public LayerB_True_Width As Integer
    Public LayerB_True_height As Integer

    Public LayerB_True_Hstart As Integer
    Public LayerB_True_Vstart As Integer
   ''' <summary>
   ''' Difference between the device value in mainwindows.data_buf and the scaled pixel value, kept
   ''' only when it is within one ratio step, so a round trip through pixels does not drift the
   ''' stored value.
   ''' </summary>
   Public My_WidthOffset As Integer
   Public My_heightOffset As Integer
   Public My_HstartOffset As Integer
   Public My_VstartOffset As Integer


    Public RectangleStart_X As Integer
    Public RectangleStart_Y As Integer
    Public RectangleEnd_X As Integer
    Public RectangleEnd_Y As Integer
    Public WindowsMoveOld_X As Integer
    Public WindowsMoveOld_Y As Integer
    ''' <summary>
    ''' Anchor of a left press in Panel4 coordinates, written by Panel4_MouseDown; the mouse-move
    ''' handlers declare a local of the same name that hides this field.
    ''' </summary>
    Public point2 As New Point
    Public point3 As New Point
    Public DrawRectangle_EN As Boolean
    Public PIP_mode As Byte
    Public PIP_input As Byte
    ''' <summary>
    ''' Set by a drag in Panel4_MouseMove or by ResizeBegin; PictureBox1_MouseUp reads it to decide
    ''' whether to queue a send.
    ''' </summary>
    Public WindowMove_Flag_Me As Boolean
    Public WindowResize_Flag_Me As Boolean

    Public Move_flag_LR As Boolean
    Public Move_flag_T As Boolean
    Public Move_flag_B As Boolean
    Public Move_flag_TB As Boolean
    Public Move_flag_LL As Boolean
    Public Move_flag_RL As Boolean
    ''' <summary>
    ''' Request consumed by 发送延迟定时器_Tick, which sends the geometry once and clears it, but only
    ''' while mainwindows.Change_ONOFF_state_B is True.
    ''' </summary>
    Public AutoSize_SendCommand As Boolean
    Public Key_Ctrl As Boolean
    ''' <summary>
    ''' True between a left press on a grip or PictureBox1 and its release; the mouse-move handlers
    ''' act only while it is set.
    ''' </summary>
    Public MyWindows_Ctrl As Boolean


    ''' <summary>
    ''' Double-click puts the form behind its sibling controls in the container, so whatever it
    ''' covered can be reached.
    ''' </summary>
    Private Sub LayerPreviewForm_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DoubleClick
        Me.SendToBack()
    End Sub


    ''' <summary>
    ''' Sends the &amp;HC command in the same shape as Load, but with 1 in byte 3 and 2 instead of 1
    ''' in byte 4. Once Change_ONOFF_state_B is False, a later 发送延迟定时器 tick skips its geometry send.
    ''' </summary>
    Private Sub LayerPreviewForm_FormClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FormClosed
        ' Paired with LayerPreviewForm_Load. The geometry flag is cleared last.
        mainwindows.First_load_B = False
        mainwindows.senddata(3) = 1
        mainwindows.senddata(4) = 2
        mainwindows.senddata(5) = 0
        mainwindows.senddata(6) = 0
        mainwindows.Sendcommand(8, &HC)
        mainwindows.Change_ONOFF_state_B = False
        '关闭窗口的时候要有对应的发送指令。
    End Sub
    Private Sub LayerPreviewForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Any error below is skipped by On Error Resume Next rather than stopping the load.
        On Error Resume Next
       ' Opening enables timer-driven sends and clears WindowsResize_B, so both geometry branches
       ' further down run on first load.
       mainwindows.Change_ONOFF_state_B = True
        mainwindows.First_load_B = True
        mainwindows.WindowsResize_B = False
        WindowResize_Flag_Me = False
        WindowMove_Flag_Me = False
        mainwindows.Windowset_Flag = True
        ' Output channel 1 goes into byte 3 and 1 into byte 4 for the &HC command; FormClosed
        ' sends the same command with 2 in byte 4.
        mainwindows.Change_output_Channel = 1
        mainwindows.senddata(3) = mainwindows.Change_output_Channel
        mainwindows.senddata(4) = 1
        mainwindows.senddata(5) = 0
        mainwindows.senddata(6) = 0
        mainwindows.Sendcommand(8, &HC)
        ' A form must stop being top-level before it can be added to another control's Controls
        ' collection; afterwards Left and Top are relative to mainwindows.图层设置.
        Me.TopLevel = False    '  设置为子窗体   （非顶级窗体）
        mainwindows.图层设置.Controls.Add(Me)   ' 将本窗体添加到容器控件中


        If Not mainwindows.WindowsResize_B Then
            ' Initial true values from pixel position and size, e.g. Left 100 with a width ratio
            ' of 1.5 gives Hstart 150. Math.Round rounds halves to the even integer.
            LayerB_True_Hstart = Math.Round(Me.Left * mainwindows.MainWindow_WidthRatio)
            LayerB_True_Vstart = Math.Round(Me.Top * mainwindows.MainWindow_HeightRatio)
        End If

        If Not mainwindows.WindowsResize_B Then
         LayerB_True_Width = Math.Round(Me.Width * mainwindows.MainWindow_WidthRatio)
            LayerB_True_height = Math.Round(Me.Height * mainwindows.MainWindow_HeightRatio)

        End If
        ' Reads key Language of section Lang from .\default.ini, falling back to English, and
        ' applies it through mainwindows.Language_Switch.
        mainwindows.Language_Switch(mainwindows.GetINI("Lang", "Language", "English", ".\default.ini"))
        '-----------------界面中文显示第二语言-------------
        Panel1.Width = Me.Width
        Panel1.Height = Me.Height
    End Sub

    ''' <summary>
    ''' Recomputes true width and height on every size change, unless mainwindows.WindowsResize_B
    ''' marks the change as coming from 发送延迟定时器_Tick, in which case the stored values are kept.
    ''' </summary>
    Private Sub LayerPreviewForm_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        On Error Resume Next

        If Not mainwindows.WindowsResize_B Then
         ' The device value is the big-endian byte pair data_buf(35),(36), or (39),(40) for
         ' height. With ratio 2.0 and Width 400: device 801 gives offset 1, within one ratio step,
         ' so true width becomes 801; device 900 gives offset 100, reset to 0, so true width
         ' becomes 800.
         My_WidthOffset = mainwindows.data_buf(35) * 256 + mainwindows.data_buf(36) - Me.Width * mainwindows.MainWindow_WidthRatio
            My_heightOffset = mainwindows.data_buf(39) * 256 + mainwindows.data_buf(40) - Me.Height * mainwindows.MainWindow_HeightRatio
            If Math.Abs(My_WidthOffset) > mainwindows.MainWindow_WidthRatio Then
                My_WidthOffset = 0
            End If
            If Math.Abs(My_heightOffset) > mainwindows.MainWindow_HeightRatio Then
                My_heightOffset = 0
            End If

            LayerB_True_Width = Math.Round(Me.Width * mainwindows.MainWindow_WidthRatio + My_WidthOffset)
            LayerB_True_height = Math.Round(Me.Height * mainwindows.MainWindow_HeightRatio + My_heightOffset)

            ' NumericUpDown.Value throws for values outside Minimum..Maximum; On Error Resume Next
            ' then carries on with the next line.
            NumericUpDown_Width_B.Value = LayerB_True_Width
            NumericUpDown_Height_B.Value = LayerB_True_height
            WindowResize_Flag_Me = True
        End If
        Panel1.Width = Me.Width
        Panel1.Height = Me.Height
        ' Below 110 pixels wide, the labels and the four number boxes are hidden.
        If Me.Width < 110 Then
            窗口大小.Visible = False
            窗口位置.Visible = False
            Label3.Visible = False
            主画面信号源.Visible = False
            Me.NumericUpDown_HS_B.Visible = False
            Me.NumericUpDown_VS_B.Visible = False
            Me.NumericUpDown_Height_B.Visible = False
            Me.NumericUpDown_Width_B.Visible = False
        Else
            窗口大小.Visible = True
            窗口位置.Visible = True
            Label3.Visible = True
            主画面信号源.Visible = True
            Me.NumericUpDown_HS_B.Visible = True
            Me.NumericUpDown_VS_B.Visible = True
            Me.NumericUpDown_Height_B.Visible = True
            Me.NumericUpDown_Width_B.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' The start of a user resize counts as a move for the release check in PictureBox1_MouseUp.
    ''' </summary>
    Private Sub LayerPreviewForm_ResizeBegin(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeBegin

        mainwindows.Windowset_Flag = True
        WindowMove_Flag_Me = True
    End Sub

    ''' <summary>
    ''' Clamps Left and Top to non-negative values, then derives the true start position the same
    ''' way SizeChanged derives size, using data_buf(33),(34) for H and (37),(38) for V. Assigning
    ''' Left or Top here raises Move again; the second pass finds the value already 0.
    ''' </summary>
    Private Sub LayerPreviewForm_PositionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Move
        On Error Resume Next
        ' Any Left below 1 becomes 0, so the layer never starts left of the container edge.
        If Me.Left < 1 Then
            Me.Left = 0
        End If
        If Me.Top < 1 Then
            Me.Top = 0
        End If

        If Not mainwindows.WindowsResize_B Then
         My_HstartOffset = mainwindows.data_buf(33) * 256 + mainwindows.data_buf(34) - Me.Left * mainwindows.MainWindow_WidthRatio
            My_VstartOffset = mainwindows.data_buf(37) * 256 + mainwindows.data_buf(38) - Me.Top * mainwindows.MainWindow_HeightRatio
            If Math.Abs(My_HstartOffset) > mainwindows.MainWindow_WidthRatio Then
                My_HstartOffset = 0
            End If
            If Math.Abs(My_VstartOffset) > mainwindows.MainWindow_HeightRatio Then
                My_VstartOffset = 0
            End If
            LayerB_True_Hstart = Math.Round(Me.Left * mainwindows.MainWindow_WidthRatio + My_HstartOffset)
            LayerB_True_Vstart = Math.Round(Me.Top * mainwindows.MainWindow_HeightRatio + My_VstartOffset)
            NumericUpDown_HS_B.Value = LayerB_True_Hstart
            NumericUpDown_VS_B.Value = LayerB_True_Vstart

        End If
    End Sub
    Private Sub Panel4_MouseDoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel4.MouseDoubleClick
        Me.SendToBack()
    End Sub
    ''' <summary>
    ''' Runs the deferred send and the reverse pixel sync; mouse-up and number-box handlers restart
    ''' this timer, so a burst of edits yields one send.
    ''' </summary>
    Private Sub 发送延迟定时器_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 发送延迟定时器.Tick
        On Error Resume Next

        ' The label shows the entry at mainwindows.CH2_Src; positions match the source codes the
        ' menu handlers put in byte 4, e.g. 4 for HDMI1, and position 8 shows
        ' mainwindows.Button3.Text.
        Dim InputName = New String() {"CV", "CV", "VGA", "DVI", "HDMI1", "HDMI2", "DP1", "DP2", mainwindows.Button3.Text, Nothing}
        Label3.Text = InputName(mainwindows.CH2_Src)
        If (AutoSize_SendCommand) AndAlso (mainwindows.Change_ONOFF_state_B) Then
            AutoSize_SendCommand = False
            mainwindows.senddata(3) = &H1
            ' Each 16-bit value is split high byte first: Hstart 1000 gives 3 (1000 \ 256) then
            ' 232 (1000 Mod 256). Bytes 4 to 11 carry Hstart, Vstart, width and height in that
            ' order.
            mainwindows.senddata(4) = LayerB_True_Hstart \ &H100
            mainwindows.senddata(5) = LayerB_True_Hstart Mod &H100
            mainwindows.senddata(6) = LayerB_True_Vstart \ &H100
            mainwindows.senddata(7) = LayerB_True_Vstart Mod &H100

            mainwindows.senddata(8) = LayerB_True_Width \ &H100
            mainwindows.senddata(9) = LayerB_True_Width Mod &H100
            mainwindows.senddata(10) = LayerB_True_height \ &H100
            mainwindows.senddata(11) = LayerB_True_height Mod &H100

            mainwindows.Sendcommand(13, 4)
        End If
        ' Reverse direction: pixel geometry is rebuilt from the true values, e.g. width 801 /
        ' ratio 2.0 = 400.5, rounded to 400. The flag is cleared only after the four assignments,
        ' so the SizeChanged and Move events they raise skip recomputation and the true values
        ' survive.
        If mainwindows.WindowsResize_B = True Then
         Me.Width = Math.Round(LayerB_True_Width / mainwindows.MainWindow_WidthRatio)
            Me.Left = Math.Round(LayerB_True_Hstart / mainwindows.MainWindow_WidthRatio)

            Me.Height = Math.Round(LayerB_True_height / mainwindows.MainWindow_HeightRatio)
            Me.Top = Math.Round(LayerB_True_Vstart / mainwindows.MainWindow_HeightRatio)
            mainwindows.WindowsResize_B = False
        End If


    End Sub

    ''' <summary>
    ''' Each source item sends command 2 with 0 in byte 3 and a source code in byte 4: 0 here, then
    ''' 2, 6, 7, 4, 5, 3 and 8 in the handlers that follow.
    ''' </summary>
    Private Sub CVToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CVToolStripMenuItem2.Click
        mainwindows.senddata(3) = 0
        mainwindows.senddata(4) = 0
        mainwindows.senddata(5) = 0
        mainwindows.senddata(6) = 0
        mainwindows.Sendcommand(8, 2)
    End Sub

    Private Sub VGAToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles VGAToolStripMenuItem2.Click
        mainwindows.senddata(3) = 0
        mainwindows.senddata(4) = 2
        mainwindows.senddata(5) = 0
        mainwindows.senddata(6) = 0
        mainwindows.Sendcommand(8, 2)
    End Sub

    Private Sub DP1ToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DP1ToolStripMenuItem2.Click
        mainwindows.senddata(3) = 0
        mainwindows.senddata(4) = 6
        mainwindows.senddata(5) = 0
        mainwindows.senddata(6) = 0
        mainwindows.Sendcommand(8, 2)
    End Sub

    Private Sub DP2ToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DP2ToolStripMenuItem2.Click
        mainwindows.senddata(3) = 0
        mainwindows.senddata(4) = 7
        mainwindows.senddata(5) = 0
        mainwindows.senddata(6) = 0
        mainwindows.Sendcommand(8, 2)
    End Sub

    Private Sub HDMI1ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HDMI1ToolStripMenuItem.Click
        mainwindows.senddata(3) = 0
        mainwindows.senddata(4) = 4
        mainwindows.senddata(5) = 0
        mainwindows.senddata(6) = 0
        mainwindows.Sendcommand(8, 2)
    End Sub

    Private Sub HDMI2ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HDMI2ToolStripMenuItem.Click
        mainwindows.senddata(3) = 0
        mainwindows.senddata(4) = 5
        mainwindows.senddata(5) = 0
        mainwindows.senddata(6) = 0
        mainwindows.Sendcommand(8, 2)
    End Sub

    Private Sub DVIToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DVIToolStripMenuItem.Click
        mainwindows.senddata(3) = 0
        mainwindows.senddata(4) = 3
        mainwindows.senddata(5) = 0
        mainwindows.senddata(6) = 0
        mainwindows.Sendcommand(8, 2)
    End Sub

    Private Sub SDIToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SDIToolStripMenuItem2.Click
        mainwindows.senddata(3) = 0
        mainwindows.senddata(4) = 8
        mainwindows.senddata(5) = 0
        mainwindows.senddata(6) = 0
        mainwindows.Sendcommand(8, 2)
    End Sub

    ''' <summary>
    ''' Flips mainwindows.Change_Black_state (any value other than 1 becomes 1), then sends command
    ''' 3 with the current output channel in byte 3 and 1 in byte 4.
    ''' </summary>
    Private Sub BLACKToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BLACKToolStripMenuItem.Click
        If (mainwindows.Change_Black_state = 1) Then
            mainwindows.Change_Black_state = 0
        Else
            mainwindows.Change_Black_state = 1
        End If
        mainwindows.senddata(3) = mainwindows.Change_output_Channel
        mainwindows.senddata(4) = 1
        mainwindows.senddata(5) = 0
        mainwindows.senddata(6) = 0
        mainwindows.Sendcommand(8, &H3)
    End Sub

    Private Sub FREEZEToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FREEZEToolStripMenuItem.Click
        ' Same command 3 as BLACK, but with all four payload bytes zero.
        mainwindows.senddata(3) = 0
        mainwindows.senddata(4) = 0
        mainwindows.senddata(5) = 0
        mainwindows.senddata(6) = 0
        mainwindows.Sendcommand(8, 3)
    End Sub

    Private Sub ToolStripMenuItem0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 还原ToolStripMenuItem.Click, 还原2ToolStripMenuItem.Click
        ' Bound to both 还原 items. The six handlers from here on send command 6 with 1 in byte 3
        ' and a selector in byte 4: 1 here, then 2, 6, 3, 5 and 4.
        mainwindows.senddata(3) = 1
        mainwindows.senddata(4) = 1
        mainwindows.senddata(5) = 0
        mainwindows.senddata(6) = 0
        mainwindows.Sendcommand(8, &H6)
    End Sub

    Private Sub ToolStripMenuItem90_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        mainwindows.senddata(3) = 1
        mainwindows.senddata(4) = 2
        mainwindows.senddata(5) = 0
        mainwindows.senddata(6) = 0
        mainwindows.Sendcommand(8, &H6)
    End Sub

    Private Sub ToolStripMenuItem180_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        mainwindows.senddata(3) = 1
        mainwindows.senddata(4) = 6
        mainwindows.senddata(5) = 0
        mainwindows.senddata(6) = 0
        mainwindows.Sendcommand(8, &H6)
    End Sub

    Private Sub ToolStripMenuItem270_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        mainwindows.senddata(3) = 1
        mainwindows.senddata(4) = 3
        mainwindows.senddata(5) = 0
        mainwindows.senddata(6) = 0
        mainwindows.Sendcommand(8, &H6)
    End Sub

    Private Sub VerticalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerticalToolStripMenuItem.Click
        mainwindows.senddata(3) = 1
        mainwindows.senddata(4) = 5
        mainwindows.senddata(5) = 0
        mainwindows.senddata(6) = 0
        mainwindows.Sendcommand(8, &H6)
    End Sub

    Private Sub HorizontalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HorizontalToolStripMenuItem.Click
        mainwindows.senddata(3) = 1
        mainwindows.senddata(4) = 4
        mainwindows.senddata(5) = 0
        mainwindows.senddata(6) = 0
        mainwindows.Sendcommand(8, &H6)
    End Sub

    ''' <summary>
    ''' On a left release, takes the start value from the box (its Decimal Value is converted to
    ''' Integer) and queues a send; stopping and restarting 发送延迟定时器 delays the send by one full
    ''' interval after the latest click. Position edits clear WindowResize_Flag_Me.
    ''' </summary>
    Private Sub NumericUpDown_HS_B_MouseUp(ByVal sender As System.Object, ByVal e As MouseEventArgs) Handles NumericUpDown_HS_B.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Left Then
            LayerB_True_Hstart = Me.NumericUpDown_HS_B.Value
            AutoSize_SendCommand = True
            发送延迟定时器.Stop()
            发送延迟定时器.Start()
            mainwindows.First_load_B = True
            WindowResize_Flag_Me = False
            mainwindows.Windowset_Flag = True
        End If

    End Sub
    Private Sub NumericUpDown_VS_B_MouseUp(ByVal sender As System.Object, ByVal e As MouseEventArgs) Handles NumericUpDown_VS_B.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Left Then
            LayerB_True_Vstart = Me.NumericUpDown_VS_B.Value
            AutoSize_SendCommand = True
            发送延迟定时器.Stop()
            发送延迟定时器.Start()
            mainwindows.First_load_B = True
            WindowResize_Flag_Me = False
            mainwindows.Windowset_Flag = True
        End If

    End Sub
    ''' <summary>
    ''' Same queueing as the position boxes, except that size edits clear WindowMove_Flag_Me
    ''' instead.
    ''' </summary>
    Private Sub NumericUpDown_Width_B_MouseUp(ByVal sender As System.Object, ByVal e As MouseEventArgs) Handles NumericUpDown_Width_B.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Left Then
            LayerB_True_Width = Me.NumericUpDown_Width_B.Value
            AutoSize_SendCommand = True
            发送延迟定时器.Stop()
            发送延迟定时器.Start()
            mainwindows.First_load_B = True
            WindowMove_Flag_Me = False
            mainwindows.Windowset_Flag = True
        End If

    End Sub
    Private Sub NumericUpDown_Height_B_MouseUp(ByVal sender As System.Object, ByVal e As MouseEventArgs) Handles NumericUpDown_Height_B.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Left Then
            LayerB_True_height = Me.NumericUpDown_Height_B.Value
            AutoSize_SendCommand = True
            发送延迟定时器.Stop()
            发送延迟定时器.Start()
            mainwindows.First_load_B = True
            WindowMove_Flag_Me = False
            mainwindows.Windowset_Flag = True
        End If

    End Sub

    ''' <summary>
    ''' Each time the context menu opens, command 1 is sent with 1 in byte 3 and zeros in bytes 4 to
    ''' 6.
    ''' </summary>
    Private Sub ContextMenuStrip_B_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip_B.Opening
        mainwindows.senddata(3) = 1
        mainwindows.senddata(4) = 0
        mainwindows.senddata(5) = 0
        mainwindows.senddata(6) = 0
        mainwindows.Sendcommand(8, 1)

    End Sub

   Private Sub 关闭_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 关闭.Click
      Me.Close()
   End Sub


   ''' <summary>
   ''' Bottom-right resize from PictureBox1: width and height follow the cursor in form coordinates,
   ''' but when the PictureBox1-relative cursor plus the current size passes mainwindows.Panel1's
   ''' edge, the size is capped so the form ends at that edge, e.g. Left 300 in a 1000-wide Panel1
   ''' caps width at 700.
   ''' </summary>
   Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PictureBox1.MouseMove
      If (e.Button = Windows.Forms.MouseButtons.Left) AndAlso (MyWindows_Ctrl) Then
         Dim point2 As New Point
         point2 = PictureBox1.PointToClient(Cursor.Position)
         If Me.Left + point2.X + Me.Width > mainwindows.Panel1.Width Then

            Me.Width = mainwindows.Panel1.Width - Me.Left
         Else
            Me.Width = Me.PointToClient(Cursor.Position).X

         End If
         If Me.Top + point2.Y + Me.Height > mainwindows.Panel1.Height Then

            Me.Height = mainwindows.Panel1.Height - Me.Top
         Else
            Me.Height = Me.PointToClient(Cursor.Position).Y

         End If

         mainwindows.Windowset_Flag = True
      End If
   End Sub

   ''' <summary>
   ''' Width-only version of the PictureBox1 resize, with the same cap at Panel1's right edge.
   ''' </summary>
   Private Sub Panel3_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Panel3.MouseMove
      If (e.Button = Windows.Forms.MouseButtons.Left) AndAlso (MyWindows_Ctrl) Then
         Dim point2 As New Point
         point2 = PictureBox1.PointToClient(Cursor.Position)
         If Me.Left + point2.X + Me.Width > mainwindows.Panel1.Width Then

            Me.Width = mainwindows.Panel1.Width - Me.Left
         Else
            Me.Width = Me.PointToClient(Cursor.Position).X

         End If
         mainwindows.Windowset_Flag = True
      End If
   End Sub

   ''' <summary>
   ''' Height-only version, capped at mainwindows.Panel1's bottom edge.
   ''' </summary>
   Private Sub Panel2_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Panel2.MouseMove
      If (e.Button = Windows.Forms.MouseButtons.Left) AndAlso (MyWindows_Ctrl) Then
         Dim point2 As New Point
         point2 = PictureBox1.PointToClient(Cursor.Position)
         If Me.Top + point2.Y + Me.Height > mainwindows.Panel1.Height Then
            Me.Height = mainwindows.Panel1.Height - Me.Top
         Else
            Me.Height = Me.PointToClient(Cursor.Position).Y
         End If
         mainwindows.Windowset_Flag = True
      End If
   End Sub

   ''' <summary>
   ''' Shared left-press handler for the grips and PictureBox1: brings the form forward, starts
   ''' tracking, and anchors the press point in Panel4 coordinates even when another control was
   ''' pressed.
   ''' </summary>
   Private Sub Panel4_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PictureBox1.MouseDown, Panel2.MouseDown, Panel3.MouseDown, Panel4.MouseDown
      If e.Button = Windows.Forms.MouseButtons.Left Then
         Me.Focus()
         Me.BringToFront()
         MyWindows_Ctrl = True
         point2 = Panel4.PointToClient(Cursor.Position)
         WindowsMoveOld_X = point2.X
         WindowsMoveOld_Y = point2.Y
         mainwindows.Windowset_Flag = True
      End If
   End Sub

   ''' <summary>
   ''' A second handler on Panel4.MouseDown; it runs for any button and shows the move cursor until
   ''' PictureBox1_MouseUp restores the default.
   ''' </summary>
   Private Sub Panel4_Mouse(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Panel4.MouseDown

      Me.Cursor = Cursors.SizeAll
      '-------------------------两个窗口调整----------------
   End Sub


   ''' <summary>
   ''' Drag by Panel4 moves the form by the cursor's offset from the anchor taken on press, e.g.
   ''' anchor X 10 and cursor X 25 moves the form 15 right. Since Panel4 moves with the form, the
   ''' offset returns to zero once the form catches up. Each axis is clamped to 0 through Panel1
   ''' size minus form size.
   ''' </summary>
   Private Sub Panel4_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Panel4.MouseMove
      If (e.Button = Windows.Forms.MouseButtons.Left) AndAlso (MyWindows_Ctrl) Then
         Dim point2 As New Point
         point2 = Panel4.PointToClient(Cursor.Position)

         If Me.Left + (point2.X - WindowsMoveOld_X) < 0 Then
            Me.Left = 0

         ElseIf Me.Left + (point2.X - WindowsMoveOld_X) + Me.Width > mainwindows.Panel1.Width Then
            Me.Left = mainwindows.Panel1.Width - Me.Width
         Else
            Me.Left = Me.Left + (point2.X - WindowsMoveOld_X)
         End If

         If Me.Top + (point2.Y - WindowsMoveOld_Y) < 0 Then
                Me.Top = 0

            ElseIf Me.Top + (point2.Y - WindowsMoveOld_Y) + Me.Height > mainwindows.Panel1.Height Then
                Me.Top = mainwindows.Panel1.Height - Me.Height
            Else
                Me.Top = Me.Top + (point2.Y - WindowsMoveOld_Y)
            End If
         WindowMove_Flag_Me = True
      End If
   End Sub

   ''' <summary>
   ''' A left release ends tracking and, if a move or Windowset_Flag occurred, requests a geometry
   ''' send for the next 发送延迟定时器 tick and restarts mainwindows.Timer_ReadBack. The cursor is reset
   ''' for any button.
   ''' </summary>
   Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PictureBox1.MouseUp, Panel2.MouseUp, Panel3.MouseUp, Panel4.MouseUp
      If e.Button = Windows.Forms.MouseButtons.Left Then
         '------鼠标抬起的时候才进行发送指令--------画布大小这里--------
         MyWindows_Ctrl = False
         If WindowMove_Flag_Me Or mainwindows.Windowset_Flag Then
            AutoSize_SendCommand = True
            mainwindows.First_load_B = True
            WindowMove_Flag_Me = False
            mainwindows.Windowset_Flag = False
            mainwindows.Timer_ReadBack.Stop()
            mainwindows.Timer_ReadBack.Start()

         End If
        End If
        '----恢复指针-----------
        Me.Cursor = Cursors.Default
    End Sub

End Class
