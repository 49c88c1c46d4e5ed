''' <summary>
''' A child form, placed inside mainwindows.图层设置, that stands for one output layer: its on-screen
''' position and size are multiplied by mainwindows.MainWindow_WidthRatio and MainWindow_HeightRatio
''' into the LayerA_True_* device values, which are also shown in four NumericUpDown boxes. Panel4
''' drags the form, while PictureBox1, Panel3 and Panel2 resize it, always kept inside
''' mainwindows.Panel1, and the Move and SizeChanged events recompute the true values. Mouse-up or
''' an edited box sets AutoSize_SendCommand, and the 发送延迟定时器 tick then packs the four values into
''' mainwindows.senddata and calls Sendcommand. When mainwindows.WindowsResize_A is set, the same
''' tick turns the true values back into form bounds. Menu items, Load and FormClosed each fill
''' senddata(3) to (6) and issue one fixed Sendcommand.
''' </summary>
Public Class OutputWindow
    ''' <summary>
    ''' Layer geometry in device units, worked out as form pixels times the main window ratio plus
    ''' the matching My_*Offset. The timer tick sends these four, each split into a high and a low
    ''' byte, and they feed the NumericUpDown boxes.
    ''' </summary>
    Public LayerA_True_Width As Integer
    Public LayerA_True_height As Integer
    Public LayerA_True_Hstart As Integer
    Public LayerA_True_Vstart As Integer

    ''' <summary>
    ''' Corrections found by taking the value read back in mainwindows.data_buf and subtracting the
    ''' scaled form value. A correction is kept only while it is within one ratio step, so a
    ''' rounding gap snaps to the reported value and does not drift.
    ''' </summary>
    Public My_WidthOffset As Integer
    Public My_heightOffset As Integer
    Public My_HstartOffset As Integer
    Public My_VstartOffset As Integer

    Public RectangleStart_X As Integer
    Public RectangleStart_Y As Integer
    Public RectangleEnd_X As Integer
    Public RectangleEnd_Y As Integer

    ''' <summary>
    ''' Cursor point in Panel4 client coordinates, taken at mouse-down. Panel4_MouseDown fills it
    ''' and Panel4_MouseMove measures each drag step from it.
    ''' </summary>
    Public WindowsMoveOld_X As Integer
    Public WindowsMoveOld_Y As Integer

    Public point2 As New Point
    Public point3 As New Point


    Public DrawRectangle_EN As Boolean

    Public PIP_mode As Byte
    Public PIP_input As Byte

    ''' <summary>
    ''' Set by ResizeBegin and by Panel4 drags. At mouse-up, this flag or mainwindows.Windowset_Flag
    ''' being set causes a geometry send.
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
    ''' One-shot request that the next 发送延迟定时器 tick consumes and clears.
    ''' </summary>
    Public AutoSize_SendCommand As Boolean

    Public Key_Ctrl As Boolean
    ''' <summary>
    ''' True from a left mouse-down to the left mouse-up on the drag and resize surfaces. Every
    ''' MouseMove handler acts only while it is set, so a button already held when entering a
    ''' surface does nothing.
    ''' </summary>
    Public MyWindows_Ctrl As Boolean

    ''' <summary>
    ''' SendToBack reorders the form among the other controls of its parent, so an overlapped layer
    ''' window can be reached.
    ''' </summary>
    Private Sub OutputWindow_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DoubleClick
        Me.SendToBack()
    End Sub

    ''' <summary>
    ''' Clearing Change_ONOFF_state_A stops the timer tick from sending geometry once the form is
    ''' gone.
    ''' </summary>
    Private Sub OutputWindow_FormClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FormClosed
        mainwindows.First_load_A = False
        mainwindows.senddata(3) = 0
        ' Same &H8, &HC command that Load sends, but senddata(4) holds 2 here where Load puts 1.
        mainwindows.senddata(4) = 2
        mainwindows.senddata(5) = 0
        mainwindows.senddata(6) = 0
        mainwindows.Sendcommand(&H8, &HC)
        mainwindows.Change_ONOFF_state_A = False
    End Sub

    Private Sub OutputWindow_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any failing step below is skipped silently, including the NumericUpDown and layout
        ' steps.
        On Error Resume Next
        ' Change_ONOFF_state_A must be true for the timer tick to send geometry.
        mainwindows.Change_ONOFF_state_A = True
        mainwindows.First_load_A = True
        ' Clearing WindowsResize_A here means both blocks below run on every load.
        mainwindows.WindowsResize_A = False
        WindowResize_Flag_Me = False
        WindowMove_Flag_Me = False
        mainwindows.Windowset_Flag = True

        mainwindows.senddata(3) = 0
        mainwindows.senddata(4) = 1
        mainwindows.senddata(5) = 0
        mainwindows.senddata(6) = 0
        mainwindows.Sendcommand(&H8, &HC)

        ' A Form must stop being top-level before it can be added to another control's Controls
        ' collection; Windows Forms rejects the Add otherwise.
        Me.TopLevel = False
        mainwindows.图层设置.Controls.Add(Me)

        If mainwindows.WindowsResize_A = False Then
            ' Offsets are still zero on a first load, so this is pure scaling: Left 100 with ratio
            ' 1.5 gives Hstart 150.
            LayerA_True_Hstart = Math.Round(Me.Left * mainwindows.MainWindow_WidthRatio + My_HstartOffset)
            LayerA_True_Vstart = Math.Round(Me.Top * mainwindows.MainWindow_HeightRatio + My_VstartOffset)
        End If

        If mainwindows.WindowsResize_A = False Then
            LayerA_True_Width = Math.Round(Me.Width * mainwindows.MainWindow_WidthRatio + My_WidthOffset)
            LayerA_True_height = Math.Round(Me.Height * mainwindows.MainWindow_HeightRatio + My_heightOffset)
        End If

        ' The language comes from key Language in section Lang of .\default.ini, with English as
        ' the default.
        mainwindows.Language_Switch(mainwindows.GetINI("Lang", "Language", "English", ".\default.ini"))

        Panel1.Width = Me.Width
        Panel1.Height = Me.Height
    End Sub

    Private Sub OutputWindow_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        On Error Resume Next

        If mainwindows.WindowsResize_A = False Then
            '计算误差值
            My_WidthOffset = (mainwindows.data_buf(27) * 256 + mainwindows.data_buf(28)) - ((Me.Width) * mainwindows.MainWindow_WidthRatio)
            My_heightOffset = (mainwindows.data_buf(31) * 256 + mainwindows.data_buf(32)) - ((Me.Height) * mainwindows.MainWindow_HeightRatio)

            ' An offset larger than one ratio step means the user truly resized, so it is dropped.
            ' In the example, offset 2 is kept and the true width stays 1920, while offset 4
            ' becomes 0 and the true width becomes 1916.
            If (Math.Abs(My_WidthOffset) > (mainwindows.MainWindow_WidthRatio)) Then
                My_WidthOffset = 0
            End If
            If (Math.Abs(My_heightOffset) > (mainwindows.MainWindow_HeightRatio)) Then
                My_heightOffset = 0
            End If

            LayerA_True_Width = Math.Round(Me.Width * mainwindows.MainWindow_WidthRatio + My_WidthOffset)
            LayerA_True_height = Math.Round(Me.Height * mainwindows.MainWindow_HeightRatio + My_heightOffset)
            ' Setting Value outside the box's Minimum to Maximum range throws, which On Error
            ' Resume Next skips, so the box can keep an old value while the field is updated.
            NumericUpDown_Width_A.Value = LayerA_True_Width
            NumericUpDown_Height_A.Value = LayerA_True_height

            ' Skipped while WindowsResize_A is set, so the timer tick can apply device values
            ' without them being recomputed.
            WindowResize_Flag_Me = True
        End If
        Panel1.Width = Me.Width
        Panel1.Height = Me.Height

        ' Below 110 pixels wide, the labels and numeric boxes are hidden so they do not crowd the
        ' small window.
        If Me.Width < 110 Then
            窗口大小.Visible = False
            窗口位置.Visible = False
            Label3.Visible = False
            主画面信号源.Visible = False

            NumericUpDown_HS_A.Visible = False
            NumericUpDown_VS_A.Visible = False
            NumericUpDown_Height_A.Visible = False
            NumericUpDown_Width_A.Visible = False
        Else
            窗口大小.Visible = True
            窗口位置.Visible = True
            Label3.Visible = True
            主画面信号源.Visible = True

            NumericUpDown_HS_A.Visible = True
            NumericUpDown_VS_A.Visible = True
            NumericUpDown_Height_A.Visible = True
            NumericUpDown_Width_A.Visible = True
        End If


    End Sub

    Private Sub OutputWindow_ResizeBegin(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeBegin
        ' A border resize marks the form as changed, so the next mouse-up sends the new geometry.
        mainwindows.Windowset_Flag = True
        WindowMove_Flag_Me = True
    End Sub

    Private Sub OutputWindow_PositionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Move

        On Error Resume Next


        ' Setting Left or Top raises Move again, but the second pass sees 0, which is not below 1,
        ' so the recursion stops there.
        If Me.Left < 1 Then
            Me.Left = 0
        End If
        If Me.Top < 1 Then
            Me.Top = 0
        End If

        If mainwindows.WindowsResize_A = False Then
            '计算误差值
            My_HstartOffset = (mainwindows.data_buf(25) * 256 + mainwindows.data_buf(26)) - ((Me.Left) * mainwindows.MainWindow_WidthRatio)
            My_VstartOffset = (mainwindows.data_buf(29) * 256 + mainwindows.data_buf(30)) - ((Me.Top) * mainwindows.MainWindow_HeightRatio)

            If (Math.Abs(My_HstartOffset) > (mainwindows.MainWindow_WidthRatio)) Then
                My_HstartOffset = 0
            End If
            If (Math.Abs(My_VstartOffset) > (mainwindows.MainWindow_HeightRatio)) Then
                My_VstartOffset = 0
            End If

            LayerA_True_Hstart = Math.Round(Me.Left * mainwindows.MainWindow_WidthRatio + My_HstartOffset)
            LayerA_True_Vstart = Math.Round(Me.Top * mainwindows.MainWindow_HeightRatio + My_VstartOffset)

            NumericUpDown_HS_A.Value = LayerA_True_Hstart
            NumericUpDown_VS_A.Value = LayerA_True_Vstart
        End If
    End Sub

    Private Sub Panel4_MouseDoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel4.MouseDoubleClick
        Me.SendToBack()
    End Sub

    Private Sub 发送延迟定时器_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles 发送延迟定时器.Tick
        On Error Resume Next
        ' Index 0 and index 1 both show CV, and index 8 takes its text from
        ' mainwindows.Button3.Text.
        Dim InputName(9) As String
        InputName(0) = "CV"
        InputName(1) = "CV"
        InputName(2) = "VGA"
        InputName(3) = "DVI"
        InputName(4) = "HDMI1"
        InputName(5) = "HDMI2"
        InputName(6) = "DP1"
        InputName(7) = "DP2"

        InputName(8) = mainwindows.Button3.Text
        ' CH1_Src indexes this table. InputName(9) is never set, so index 9 blanks the label. Under
        ' On Error Resume Next, an index past 9 leaves the label unchanged.
        Label3.Text = InputName(mainwindows.CH1_Src)

        ' The request flag is cleared before sending, so later ticks do not resend until another
        ' edit sets it.
        If (AutoSize_SendCommand = True) And (mainwindows.Change_ONOFF_state_A = True) Then
            AutoSize_SendCommand = False

            mainwindows.senddata(3) = 0
            ' \ 256 gives the high byte and Mod 256 the low byte. For example, Hstart 1920 is sent
            ' as 7 and 128.
            mainwindows.senddata(4) = LayerA_True_Hstart \ 256
            mainwindows.senddata(5) = LayerA_True_Hstart Mod 256
            mainwindows.senddata(6) = LayerA_True_Vstart \ 256
            mainwindows.senddata(7) = LayerA_True_Vstart Mod 256

            mainwindows.senddata(8) = LayerA_True_Width \ 256
            mainwindows.senddata(9) = LayerA_True_Width Mod 256
            mainwindows.senddata(10) = LayerA_True_height \ 256
            mainwindows.senddata(11) = LayerA_True_height Mod 256

            mainwindows.Sendcommand(&HD, 4)
        End If

        If mainwindows.WindowsResize_A = True Then
            ' Device values are divided back into pixels, so 1920 with ratio 1.5 gives Width 1280.
            ' The Move and SizeChanged events raised here skip recalculation because
            ' WindowsResize_A is still true, which is why the flag is cleared last.
            Me.Width = LayerA_True_Width / mainwindows.MainWindow_WidthRatio
            Me.Left = LayerA_True_Hstart / mainwindows.MainWindow_WidthRatio
            Me.Height = LayerA_True_height / mainwindows.MainWindow_HeightRatio
            Me.Top = LayerA_True_Vstart / mainwindows.MainWindow_HeightRatio
            mainwindows.WindowsResize_A = False
        End If
    End Sub

    ''' <summary>
    ''' Every source item sends &amp;H8, &amp;H2. The value in senddata(4) is the same index the
    ''' InputName table in the timer tick uses for that source's name: CV 0, VGA 2, DVI 3, HDMI1 4,
    ''' HDMI2 5, DP1 6, DP2 7, SDI 8.
    ''' </summary>
    Private Sub CVToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CVToolStripMenuItem2.Click
        mainwindows.senddata(3) = 0
        mainwindows.senddata(4) = 0
        mainwindows.senddata(5) = 0
        mainwindows.senddata(6) = 0
        mainwindows.Sendcommand(&H8, &H2)
    End Sub

    Private Sub VGAToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VGAToolStripMenuItem2.Click
        mainwindows.senddata(3) = 0
        mainwindows.senddata(4) = 2
        mainwindows.senddata(5) = 0
        mainwindows.senddata(6) = 0
        mainwindows.Sendcommand(&H8, &H2)
    End Sub

    Private Sub DP1ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DP1ToolStripMenuItem2.Click
        mainwindows.senddata(3) = 0
        mainwindows.senddata(4) = &H6
        mainwindows.senddata(5) = 0
        mainwindows.senddata(6) = 0
        mainwindows.Sendcommand(&H8, &H2)
    End Sub

    Private Sub DP2ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DP2ToolStripMenuItem2.Click
        mainwindows.senddata(3) = 0
        mainwindows.senddata(4) = &H7
        mainwindows.senddata(5) = 0
        mainwindows.senddata(6) = 0
        mainwindows.Sendcommand(&H8, &H2)
    End Sub

    Private Sub HDMI1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HDMI1ToolStripMenuItem.Click
        mainwindows.senddata(3) = 0
        mainwindows.senddata(4) = &H4
        mainwindows.senddata(5) = 0
        mainwindows.senddata(6) = 0
        mainwindows.Sendcommand(&H8, &H2)
    End Sub

    Private Sub HDMI2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HDMI2ToolStripMenuItem.Click
        mainwindows.senddata(3) = 0
        mainwindows.senddata(4) = &H5
        mainwindows.senddata(5) = 0
        mainwindows.senddata(6) = 0
        mainwindows.Sendcommand(&H8, &H2)
    End Sub

    Private Sub DVIToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DVIToolStripMenuItem.Click
        mainwindows.senddata(3) = 0
        mainwindows.senddata(4) = &H3
        mainwindows.senddata(5) = 0
        mainwindows.senddata(6) = 0
        mainwindows.Sendcommand(&H8, &H2)
    End Sub

    Private Sub SDIToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SDIToolStripMenuItem2.Click
        mainwindows.senddata(3) = 0
        mainwindows.senddata(4) = &H8
        mainwindows.senddata(5) = 0
        mainwindows.senddata(6) = 0
        mainwindows.Sendcommand(&H8, &H2)
    End Sub

    Private Sub BLACKToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BLACKToolStripMenuItem.Click
        ' Any state other than 1 becomes 1. The new state is not placed in senddata, and this
        ' command differs from FREEZE only in senddata(3) and senddata(4).
        If (mainwindows.Change_Black_state = 1) Then
            mainwindows.Change_Black_state = 0
        Else
            mainwindows.Change_Black_state = 1
        End If
        ' Unlike the other menu commands, this one targets mainwindows.Change_output_Channel and
        ' not channel 0.
        mainwindows.senddata(3) = mainwindows.Change_output_Channel
        mainwindows.senddata(4) = 1
        mainwindows.senddata(5) = 0
        mainwindows.senddata(6) = 0
        mainwindows.Sendcommand(&H8, &H3)
    End Sub

    Private Sub FREEZEToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FREEZEToolStripMenuItem.Click
        mainwindows.senddata(3) = 0
        mainwindows.senddata(4) = 0
        mainwindows.senddata(5) = 0
        mainwindows.senddata(6) = 0
        mainwindows.Sendcommand(&H8, &H3)
    End Sub

    Private Sub ToolStripMenuItem0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 还原ToolStripMenuItem.Click, 还原2ToolStripMenuItem.Click
        ' This item and the five items after it all send &H8, &H6 and differ only in senddata(4),
        ' which holds 1, 2, 6, 3, 5 and 4 in order.
        mainwindows.senddata(3) = 0
        mainwindows.senddata(4) = &H1
        mainwindows.senddata(5) = 0
        mainwindows.senddata(6) = 0
        mainwindows.Sendcommand(&H8, &H6)
    End Sub

    Private Sub ToolStripMenuItem90_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click

        mainwindows.senddata(3) = 0
        mainwindows.senddata(4) = &H2
        mainwindows.senddata(5) = 0
        mainwindows.senddata(6) = 0
        mainwindows.Sendcommand(&H8, &H6)
    End Sub

    Private Sub ToolStripMenuItem180_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        mainwindows.senddata(3) = 0
        mainwindows.senddata(4) = &H6
        mainwindows.senddata(5) = 0
        mainwindows.senddata(6) = 0
        mainwindows.Sendcommand(&H8, &H6)
    End Sub

    Private Sub ToolStripMenuItem270_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        mainwindows.senddata(3) = 0
        mainwindows.senddata(4) = &H3
        mainwindows.senddata(5) = 0
        mainwindows.senddata(6) = 0
        mainwindows.Sendcommand(&H8, &H6)
    End Sub

    Private Sub VerticalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerticalToolStripMenuItem.Click

        mainwindows.senddata(3) = 0
        mainwindows.senddata(4) = &H5
        mainwindows.senddata(5) = 0
        mainwindows.senddata(6) = 0
        mainwindows.Sendcommand(&H8, &H6)
    End Sub

    Private Sub HorizontalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HorizontalToolStripMenuItem.Click

        mainwindows.senddata(3) = 0
        mainwindows.senddata(4) = &H4
        mainwindows.senddata(5) = 0
        mainwindows.senddata(6) = 0
        mainwindows.Sendcommand(&H8, &H6)
    End Sub

    Private Sub NumericUpDown_HS_A_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NumericUpDown_HS_A.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Left Then

            ' The typed value goes straight into the true field and the form is not moved.
            ' Stopping and restarting the timer resets its interval, so a burst of clicks leads to
            ' a single send after the last one.
            LayerA_True_Hstart = NumericUpDown_HS_A.Value
            AutoSize_SendCommand = True
            发送延迟定时器.Stop()
            发送延迟定时器.Start()

            mainwindows.First_load_A = True
            WindowResize_Flag_Me = False
            mainwindows.Windowset_Flag = True
        End If
    End Sub

    Private Sub NumericUpDown_VS_A_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NumericUpDown_VS_A.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Same flow as the horizontal box, for the vertical start.
            LayerA_True_Vstart = NumericUpDown_VS_A.Value
            AutoSize_SendCommand = True
            发送延迟定时器.Stop()
            发送延迟定时器.Start()

            mainwindows.First_load_A = True
            WindowResize_Flag_Me = False
            mainwindows.Windowset_Flag = True
        End If
    End Sub

    Private Sub NumericUpDown_Width_A_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NumericUpDown_Width_A.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Same flow as the position boxes, except that this handler clears WindowMove_Flag_Me.
            LayerA_True_Width = NumericUpDown_Width_A.Value
            AutoSize_SendCommand = True
            发送延迟定时器.Stop()
            发送延迟定时器.Start()

            mainwindows.First_load_A = True
            WindowMove_Flag_Me = False
            mainwindows.Windowset_Flag = True

        End If
    End Sub

    Private Sub NumericUpDown_Height_A_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NumericUpDown_Height_A.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Left Then

            ' Same flow as the width box, for the height.
            LayerA_True_height = NumericUpDown_Height_A.Value
            AutoSize_SendCommand = True
            发送延迟定时器.Stop()
            发送延迟定时器.Start()

            mainwindows.First_load_A = True
            WindowMove_Flag_Me = False
            mainwindows.Windowset_Flag = True

        End If
    End Sub


    ''' <summary>
    ''' Sends &amp;H8, &amp;H1 with zeros each time the menu opens, before any item is picked.
    ''' </summary>
    Private Sub ContextMenuStrip_A_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip_A.Opening
        mainwindows.senddata(3) = 0
        mainwindows.senddata(4) = 0
        mainwindows.senddata(5) = 0
        mainwindows.senddata(6) = 0
        mainwindows.Sendcommand(&H8, &H1)
    End Sub

    Private Sub 关闭_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 关闭.Click
        ' Closing raises FormClosed, which sends the closing command and turns off geometry sends.
        Me.Close()

    End Sub

    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If MyWindows_Ctrl = True Then
                Dim point6 As New Point
                ' The clamp tests point6, taken relative to PictureBox1, while the new size comes
                ' from the cursor relative to the form.
                point6 = PictureBox1.PointToClient(Cursor.Position)

                ' Example: Panel1 width 800, Left 500, Width 200, point6.X 150 gives 850, which is
                ' more than 800, so Width becomes 300 and the right edge sits at 800.
                If ((Me.Left) + point6.X + Me.Width) > mainwindows.Panel1.Width Then
                    Me.Width = (mainwindows.Panel1.Width - Me.Left)

                Else
                    ' Width equals the cursor's X in form coordinates, so the right edge follows
                    ' the pointer.
                    Me.Width = Me.PointToClient(Cursor.Position).X
                End If

                If ((Me.Top) + point6.Y + Me.Height) > mainwindows.Panel1.Height Then
                    Me.Height = (mainwindows.Panel1.Height - Me.Top)

                Else
                    Me.Height = Me.PointToClient(Cursor.Position).Y
                End If

                mainwindows.Windowset_Flag = True
            End If
        End If
    End Sub

    Private Sub Panel3_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel3.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If MyWindows_Ctrl = True Then

                Dim point6 As New Point
                point6 = PictureBox1.PointToClient(Cursor.Position)

                ' Width-only form of the PictureBox1 resize, with the same clamp to
                ' mainwindows.Panel1.
                If ((Me.Left) + point6.X + Me.Width) > mainwindows.Panel1.Width Then
                    Me.Width = (mainwindows.Panel1.Width - Me.Left)
                Else
                    Me.Width = Me.PointToClient(Cursor.Position).X
                End If
                mainwindows.Windowset_Flag = True
            End If
        End If
    End Sub

    Private Sub Panel2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel2.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If MyWindows_Ctrl = True Then
                Dim point6 As New Point
                point6 = PictureBox1.PointToClient(Cursor.Position)

                ' Height-only form of the PictureBox1 resize, with the same clamp to
                ' mainwindows.Panel1.
                If ((Me.Top) + point6.Y + Me.Height) > mainwindows.Panel1.Height Then
                    Me.Height = (mainwindows.Panel1.Height - Me.Top)
                Else
                    Me.Height = Me.PointToClient(Cursor.Position).Y
                End If

                mainwindows.Windowset_Flag = True
            End If
        End If
    End Sub


    ''' <summary>
    ''' All four surfaces record the start point relative to Panel4, and Panel4_MouseMove measures
    ''' drags from that point.
    ''' </summary>
    Private Sub Panel4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel4.MouseDown, PictureBox1.MouseDown, Panel3.MouseDown, Panel2.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Me.Focus()
            Me.BringToFront()
            MyWindows_Ctrl = True
            '拖曳窗口   
            point2 = Panel4.PointToClient(Cursor.Position)
            WindowsMoveOld_X = point2.X
            WindowsMoveOld_Y = point2.Y
            mainwindows.Windowset_Flag = True


        End If
    End Sub

    Private Sub Panel4_Mouse(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel4.MouseDown
        ' This second Panel4 MouseDown handler only sets the drag cursor, which mouse-up restores.
        Me.Cursor = Cursors.SizeAll
    End Sub

    Private Sub Panel4_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel4.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If MyWindows_Ctrl = True Then

                Dim point6 As New Point
                point6 = Panel4.PointToClient(Cursor.Position)
                ' The reference point is never updated because the form moves along with the
                ' cursor, so the cursor stays near the grab point relative to Panel4. Example:
                ' Left 10 with a step of -15 is held at 0.
                If Me.Left + (point6.X - WindowsMoveOld_X) < 0 Then
                    Me.Left = 0
                ElseIf ((Me.Left + (point6.X - WindowsMoveOld_X) + Me.Width) > mainwindows.Panel1.Width) Then
                    Me.Left = mainwindows.Panel1.Width - Me.Width
                Else
                    Me.Left = Me.Left + (point6.X - WindowsMoveOld_X)
                End If

                If ((Me.Top) + (point6.Y - WindowsMoveOld_Y)) < 0 Then
                    Me.Top = 0
                ElseIf ((Me.Top + (point6.Y - WindowsMoveOld_Y) + Me.Height) > mainwindows.Panel1.Height) Then
                    Me.Top = mainwindows.Panel1.Height - Me.Height
                Else
                    Me.Top = Me.Top + (point6.Y - WindowsMoveOld_Y)
                End If

                WindowMove_Flag_Me = True

            End If
        End If
    End Sub

    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp, Panel4.MouseUp, Panel3.MouseUp, Panel2.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Left Then

            MyWindows_Ctrl = False
            ' The send itself waits for the next 发送延迟定时器 tick. Restarting
            ' mainwindows.Timer_ReadBack resets its interval.
            If (WindowMove_Flag_Me = True) Or (mainwindows.Windowset_Flag = True) Then
                AutoSize_SendCommand = True
                mainwindows.First_load_A = True
                WindowMove_Flag_Me = False
                mainwindows.Windowset_Flag = False
                mainwindows.Timer_ReadBack.Stop()
                mainwindows.Timer_ReadBack.Start()

            End If

        End If
        ' The cursor is restored for any mouse button, not only the left one.
        Me.Cursor = Cursors.Default
    End Sub
End Class
