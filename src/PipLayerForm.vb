' Lets the user place and size a child window inside mainwindows.图层设置 and keeps its pixel geometry
' in step with device-side values sent through mainwindows.Sendcommand. Position and size in
' pixels are multiplied by mainwindows.MainWindow_WidthRatio and MainWindow_HeightRatio to give
' the LayerD_True_* values, adjusted by a small correction from mainwindows.data_buf, and shown in
' four NumericUpDown controls. Mouse drags and spinner edits set AutoSize_SendCommand, and
' 发送延迟定时器_Tick then packs the four values into senddata and sends them once. When
' mainwindows.WindowsResize_D is set, the same tick works the other way, dividing the stored
' values by the ratios to place the form, while the Move and SizeChanged handlers stand aside.
Imports System.ComponentModel

Public Class PipLayerForm
    ''' <summary>
    ''' Device-side geometry: pixel geometry times the main window ratios plus the matching
    ''' My_*Offset. These are the values packed into senddata by 发送延迟定时器_Tick, and the values the
    ''' tick divides back into pixels.
    ''' </summary>
    Public LayerD_True_Width As Integer
    Public LayerD_True_height As Integer
    Public LayerD_True_Hstart As Integer
    Public LayerD_True_Vstart As Integer
    ''' <summary>
    ''' Correction between the readback in mainwindows.data_buf and the scaled pixel value. It is
    ''' kept only while its magnitude is within one ratio unit; otherwise it is zeroed.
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
    ''' Grab point in Panel4 client coordinates, taken on mouse down and used by Panel4_MouseMove to
    ''' find how far the cursor has moved.
    ''' </summary>
    Public WindowsMoveOld_X As Integer
    Public WindowsMoveOld_Y As Integer
    Public point2 As New System.Drawing.Point
    Public point3 As New System.Drawing.Point

    Public DrawRectangle_EN As Boolean
    Public PIP_mode As Byte
    Public PIP_input As Byte

    Public WindowMove_Flag_Me As Boolean
    Public WindowResize_Flag_Me As Boolean
    Public Move_flag_LR As Boolean
    Public Move_flag_T As Boolean
    Public Move_flag_B As Boolean
    Public Move_flag_TB As Boolean
    Public Move_flag_LL As Boolean
    Public Move_flag_RL As Boolean
    ''' <summary>
    ''' Set by every user edit and cleared by the timer tick once the geometry has been sent, so
    ''' each edit causes one send.
    ''' </summary>
    Public AutoSize_SendCommand As Boolean
    Public Key_Ctrl As Boolean
    ''' <summary>
    ''' True only between a left mouse down and its mouse up. All drag and resize MouseMove handlers
    ''' check it.
    ''' </summary>
    Public MyWindows_Ctrl As Boolean

    ''' <summary>
    ''' A double click on the form, or on Panel4, sends the form behind its sibling controls.
    ''' </summary>
    Private Sub PipLayerForm_DoubleClick(sender As Object, e As EventArgs) Handles Me.DoubleClick
        Me.SendToBack()
    End Sub

    ''' <summary>
    ''' Sends the same command pair as PipLayerForm_Load, but with 2 instead of 1 in slot 4, and
    ''' clears Change_ONOFF_state_D. The tick sends geometry only while that flag is set.
    ''' </summary>
    Private Sub PipLayerForm_FormClosed(sender As Object, e As EventArgs) Handles Me.FormClosed
        mainwindows.First_load_D = False
        mainwindows.senddata(3) = &H3
        mainwindows.senddata(4) = &H2
        mainwindows.senddata(5) = &H0
        mainwindows.senddata(6) = &H0
        mainwindows.Sendcommand(&H8, &HC)
        mainwindows.Change_ONOFF_state_D = False
    End Sub

    Private Sub PipLayerForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Any failing statement in this handler is skipped and execution continues with the next
        ' one. Other handlers here use the same pattern.
        On Error Resume Next


        mainwindows.Change_ONOFF_state_D = 1
        mainwindows.First_load_D = 1
        mainwindows.WindowsResize_D = False
        Me.WindowResize_Flag_Me = False
        Me.WindowMove_Flag_Me = False
        mainwindows.Windowset_Flag = True
   
        mainwindows.Change_output_Channel = &H3
        mainwindows.senddata(3) = mainwindows.Change_output_Channel
        mainwindows.senddata(4) = &H1
        mainwindows.senddata(5) = &H0
        mainwindows.senddata(6) = &H0
        mainwindows.Sendcommand(&H8, &HC)

        ' A Form must stop being top level before it can be added to another control's Controls
        ' collection. Without this, the Add call fails.
        Me.TopLevel = False
        mainwindows.图层设置.Controls.Add(Me)

        If mainwindows.WindowsResize_D = False Then
            ' The initial values are plain pixel values times the ratio, with no offset. Example:
            ' Left 100 with ratio 2 gives 200.
            Me.LayerD_True_Hstart = Me.Left * mainwindows.MainWindow_WidthRatio
            Me.LayerD_True_Vstart = Me.Top * mainwindows.MainWindow_HeightRatio
            Me.NumericUpDown_HS_D.Value = Me.LayerD_True_Hstart
            Me.NumericUpDown_VS_D.Value = Me.LayerD_True_Vstart

        End If

        If mainwindows.WindowsResize_D = False Then
            Me.LayerD_True_Width = Me.Width * mainwindows.MainWindow_WidthRatio
            Me.LayerD_True_height = Me.Height * mainwindows.MainWindow_HeightRatio
            Me.NumericUpDown_Width_D.Value = Me.LayerD_True_Width
            Me.NumericUpDown_Height_D.Value = Me.LayerD_True_height


        End If

     
        ' Reads the Language key from the Lang section of .\default.ini, with English as the
        ' fallback, and passes it to mainwindows.Language_Switch.
        mainwindows.Language_Switch(mainwindows.GetINI("Lang", "Language", "English", ".\default.ini"))

        ' Panel1 is kept the same size as the form, here and on every size change.
        Panel1.Width = Me.Width
        Panel1.Height = Me.Height
    End Sub

    ''' <summary>
    ''' Recomputes the device-side width and height from the new pixel size, unless the timer is
    ''' applying stored values (WindowsResize_D). It also hides the labels and spinners when the
    ''' form becomes narrow.
    ''' </summary>
    Private Sub PipLayerForm_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        On Error Resume Next


        If mainwindows.WindowsResize_D = False Then

            ' data_buf(51) and data_buf(52) form a big-endian 16-bit readback. Example: ratio 2,
            ' Width 400 and bytes 3 and 33 give 3*256+33 = 801, so the offset is 801-800 = 1.
            Me.My_WidthOffset = mainwindows.data_buf(51) * 256 + mainwindows.data_buf(52) - Me.Width * mainwindows.MainWindow_WidthRatio  'My_WidthOffset
            Me.My_heightOffset = mainwindows.data_buf(55) * 256 + mainwindows.data_buf(56) - Me.Height * mainwindows.MainWindow_HeightRatio 'My_heightOffset

            ' An offset larger than one ratio unit means the readback does not belong to this
            ' size, so it is dropped. Example: a readback of 1024 against 800 gives 224, which is
            ' more than 2, so the offset becomes 0 and the width stays 800.
            If Math.Abs(Me.My_WidthOffset) > mainwindows.MainWindow_WidthRatio Then
                Me.My_WidthOffset = 0
            End If

            If Math.Abs(Me.My_heightOffset) > mainwindows.MainWindow_HeightRatio Then
                Me.My_heightOffset = 0
            End If

            Me.LayerD_True_Width = Me.Width * mainwindows.MainWindow_WidthRatio + Me.My_WidthOffset
            Me.LayerD_True_height = Me.Height * mainwindows.MainWindow_HeightRatio + Me.My_heightOffset

            Me.NumericUpDown_Width_D.Value = Me.LayerD_True_Width
            Me.NumericUpDown_Height_D.Value = Me.LayerD_True_height
            Me.WindowResize_Flag_Me = True
        End If


        Me.Panel1.Width = Me.Width
        Me.Panel1.Height = Me.Height

        ' Below 110 pixels wide, the labels and spinners are hidden so they do not crowd the small
        ' window.
        If Me.Width < 110 Then

            窗口大小.Visible = False
            窗口位置.Visible = False
            Me.Label3.Visible = False
            主画面信号源.Visible = False
            Me.NumericUpDown_HS_D.Visible = False
            Me.NumericUpDown_VS_D.Visible = False
            Me.NumericUpDown_Height_D.Visible = False
            Me.NumericUpDown_Width_D.Visible = False
        Else
            窗口大小.Visible = True
            窗口位置.Visible = True
            Me.Label3.Visible = True
            主画面信号源.Visible = True
            Me.NumericUpDown_HS_D.Visible = True
            Me.NumericUpDown_VS_D.Visible = True
            Me.NumericUpDown_Height_D.Visible = True
            Me.NumericUpDown_Width_D.Visible = True
        End If


    End Sub

    ''' <summary>
    ''' Marks a window-set in progress so PictureBox1_MouseUp queues a send.
    ''' </summary>
    Private Sub PipLayerForm_ResizeBegin(sender As Object, e As EventArgs) Handles MyBase.ResizeBegin
        mainwindows.Windowset_Flag = True
        Me.WindowMove_Flag_Me = True

    End Sub

    ''' <summary>
    ''' Clamps the form to non-negative coordinates, then recomputes the device-side start position
    ''' the same way PipLayerForm_SizeChanged recomputes size.
    ''' </summary>
    Private Sub PipLayerForm_PositionChanged(sender As Object, e As EventArgs) Handles MyBase.Move
        On Error Resume Next

        ' Setting Left here raises Move again. The second pass finds 0 and makes no further
        ' change.
        If Me.Left < 1 Then
            Me.Left = 0
        End If

        If Me.Top < 1 Then
            Me.Top = 0
        End If



        ' Skipped while 发送延迟定时器_Tick applies stored values, so setting Left or Top from those
        ' values does not overwrite them with recomputed ones.
        If mainwindows.WindowsResize_D = False Then



            ' data_buf(49)/(50) and data_buf(53)/(54) are the big-endian horizontal and vertical
            ' start readbacks. The same one-ratio-unit rule as for size decides whether the offset
            ' is kept.
            Me.My_HstartOffset = mainwindows.data_buf(49) * 256 + mainwindows.data_buf(50) - Me.Left * mainwindows.MainWindow_WidthRatio 'My_HstartOffset
            Me.My_VstartOffset = mainwindows.data_buf(53) * 256 + mainwindows.data_buf(54) - Me.Top * mainwindows.MainWindow_HeightRatio 'My_VstartOffset

            If Math.Abs(Me.My_HstartOffset) > mainwindows.MainWindow_WidthRatio Then
                Me.My_HstartOffset = 0
            End If

            If Math.Abs(Me.My_VstartOffset) > mainwindows.MainWindow_HeightRatio Then
                Me.My_VstartOffset = 0
            End If

            Me.LayerD_True_Hstart = Me.Left * mainwindows.MainWindow_WidthRatio + Me.My_HstartOffset
            Me.LayerD_True_Vstart = Me.Top * mainwindows.MainWindow_HeightRatio + Me.My_VstartOffset
            Me.NumericUpDown_HS_D.Value = Me.LayerD_True_Hstart
            Me.NumericUpDown_VS_D.Value = Me.LayerD_True_Vstart

        End If
     

  
    End Sub

    Private Sub Panel4_MouseDoubleClick(sender As Object, e As EventArgs) Handles Panel4.MouseDoubleClick
        Me.SendToBack()
    End Sub

    ''' <summary>
    ''' Runs two independent jobs each tick: a one-shot send of the pending geometry, and a one-shot
    ''' placement of the form from stored values.
    ''' </summary>
    Private Sub 发送延迟定时器_Tick(sender As Object, e As EventArgs) Handles 发送延迟定时器.Tick


        On Error Resume Next


        ' Index follows mainwindows.CH4_Src. Index 8 takes the caption of mainwindows.Button3. An
        ' index outside 0 to 9 raises an error that On Error Resume Next skips, leaving Label3
        ' unchanged.
        Dim 主窗口信号源名称() As String = {"CV", "CV", "VGA", "DVI", "HDMI1", "HDMI2", "DP1", "DP2", mainwindows.Button3.Text, Nothing}
        Me.Label3.Text = 主窗口信号源名称(mainwindows.CH4_Src)


        ' Sends only when an edit is pending and Change_ONOFF_state_D is set. The flag is cleared
        ' first, so later ticks do not resend.
        If Me.AutoSize_SendCommand = True And mainwindows.Change_ONOFF_state_D = True Then
            Me.AutoSize_SendCommand = False
            Sleep(50)
            mainwindows.Change_output_Channel = &H3

            mainwindows.senddata(3) = mainwindows.Change_output_Channel
            ' Each value is split into a high byte (\ &H100) and a low byte (Mod &H100). Example:
            ' Hstart 1920 gives 7 and 128.
            mainwindows.senddata(4) = Me.LayerD_True_Hstart \ &H100
            mainwindows.senddata(5) = Me.LayerD_True_Hstart Mod &H100
            mainwindows.senddata(6) = Me.LayerD_True_Vstart \ &H100
            mainwindows.senddata(7) = Me.LayerD_True_Vstart Mod &H100
            mainwindows.senddata(8) = Me.LayerD_True_Width \ &H100
            mainwindows.senddata(9) = Me.LayerD_True_Width Mod &H100
            mainwindows.senddata(10) = Me.LayerD_True_height \ &H100
            mainwindows.senddata(11) = Me.LayerD_True_height Mod &H100
            mainwindows.Sendcommand(&HD, &H4)
        End If

        ' Converts stored device values back to pixels. Width and Height are set before
        ' WindowsResize_D is cleared, so the SizeChanged and Move events they raise do not
        ' recompute the values being applied.
        If mainwindows.WindowsResize_D = True Then


            ' / is floating division, and the result is rounded when it is stored in the Integer
            ' property. Example: 801 / 2 = 400.5 becomes 400.
            Me.Width = Me.LayerD_True_Width / mainwindows.MainWindow_WidthRatio
            Me.Left = Me.LayerD_True_Hstart / mainwindows.MainWindow_WidthRatio


            Me.Height = Me.LayerD_True_height / mainwindows.MainWindow_HeightRatio
            Me.Top = Me.LayerD_True_Vstart / mainwindows.MainWindow_HeightRatio

            ' Cleared so the placement happens once per request.
            mainwindows.WindowsResize_D = False

        End If
    End Sub

    ''' <summary>
    ''' The source-menu handlers below all send command pair &amp;H8, &amp;H2 with zeros in slots 3,
    ''' 5 and 6. They differ only in the value in slot 4.
    ''' </summary>
    Private Sub CVToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles CVToolStripMenuItem2.Click
        mainwindows.senddata(3) = &H0
        mainwindows.senddata(4) = &H0
        mainwindows.senddata(5) = &H0
        mainwindows.senddata(6) = &H0
        mainwindows.Sendcommand(&H8, &H2)
    End Sub

    Private Sub VGAToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles VGAToolStripMenuItem2.Click
        mainwindows.senddata(3) = &H0
        mainwindows.senddata(4) = &H2
        mainwindows.senddata(5) = &H0
        mainwindows.senddata(6) = &H0
        mainwindows.Sendcommand(&H8, &H2)
    End Sub

    Private Sub DP1ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles DP1ToolStripMenuItem2.Click
        mainwindows.senddata(3) = &H0
        mainwindows.senddata(4) = &H6
        mainwindows.senddata(5) = &H0
        mainwindows.senddata(6) = &H0
        mainwindows.Sendcommand(&H8, &H2)
    End Sub

    Private Sub DP2ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles DP2ToolStripMenuItem2.Click
        mainwindows.senddata(3) = &H0
        mainwindows.senddata(4) = &H7
        mainwindows.senddata(5) = &H0
        mainwindows.senddata(6) = &H0
        mainwindows.Sendcommand(&H8, &H2)
    End Sub

    Private Sub HDMI1ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HDMI1ToolStripMenuItem.Click
        mainwindows.senddata(3) = &H0
        mainwindows.senddata(4) = &H4
        mainwindows.senddata(5) = &H0
        mainwindows.senddata(6) = &H0
        mainwindows.Sendcommand(&H8, &H2)
    End Sub

    Private Sub HDMI2ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HDMI2ToolStripMenuItem.Click
        mainwindows.senddata(3) = &H0
        mainwindows.senddata(4) = &H5
        mainwindows.senddata(5) = &H0
        mainwindows.senddata(6) = &H0
        mainwindows.Sendcommand(&H8, &H2)
    End Sub

    Private Sub DVIToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DVIToolStripMenuItem.Click
        mainwindows.senddata(3) = &H0
        mainwindows.senddata(4) = &H3
        mainwindows.senddata(5) = &H0
        mainwindows.senddata(6) = &H0
        mainwindows.Sendcommand(&H8, &H2)
    End Sub

    Private Sub SDIToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles SDIToolStripMenuItem2.Click
        mainwindows.senddata(3) = &H0
        mainwindows.senddata(4) = &H8
        mainwindows.senddata(5) = &H0
        mainwindows.senddata(6) = &H0
        mainwindows.Sendcommand(&H8, &H2)
    End Sub


    ''' <summary>
    ''' Toggles Change_Black_state: 1 becomes 0, and any other value becomes 1. It then sends with
    ''' the current Change_output_Channel in slot 3.
    ''' </summary>
    Private Sub BLACKToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BLACKToolStripMenuItem.Click
        If mainwindows.Change_Black_state = 1 Then
            mainwindows.Change_Black_state = 0
        Else
            mainwindows.Change_Black_state = 1
        End If

        mainwindows.senddata(3) = mainwindows.Change_output_Channel
        mainwindows.senddata(4) = 1
        mainwindows.senddata(5) = &H0
        mainwindows.senddata(6) = &H0
        mainwindows.Sendcommand(&H8, &H3)
    End Sub

    Private Sub FREEZEToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FREEZEToolStripMenuItem.Click
        mainwindows.senddata(3) = &H0
        mainwindows.senddata(4) = &H0
        mainwindows.senddata(5) = &H0
        mainwindows.senddata(6) = &H0
        mainwindows.Sendcommand(&H8, &H3)
    End Sub

    ''' <summary>
    ''' These handlers and the ones after them send command pair &amp;H8, &amp;H6 with &amp;H3 in
    ''' slot 3. They differ only in slot 4. This one serves two menu items.
    ''' </summary>
    Private Sub ToolStripMenuItem0_Click(sender As Object, e As EventArgs) Handles 还原ToolStripMenuItem.Click, 还原2ToolStripMenuItem.Click
        mainwindows.senddata(3) = &H3
        mainwindows.senddata(4) = &H1
        mainwindows.senddata(5) = &H0
        mainwindows.senddata(6) = &H0
        mainwindows.Sendcommand(&H8, &H6)
    End Sub
    Private Sub ToolStripMenuItem90_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click
        mainwindows.senddata(3) = &H3
        mainwindows.senddata(4) = &H2
        mainwindows.senddata(5) = &H0
        mainwindows.senddata(6) = &H0
        mainwindows.Sendcommand(&H8, &H6)
    End Sub

    Private Sub ToolStripMenuItem180_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem4.Click
        mainwindows.senddata(3) = &H3
        mainwindows.senddata(4) = &H6
        mainwindows.senddata(5) = &H0
        mainwindows.senddata(6) = &H0
        mainwindows.Sendcommand(&H8, &H6)
    End Sub

    Private Sub ToolStripMenuItem270_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem5.Click
        mainwindows.senddata(3) = &H3
        mainwindows.senddata(4) = &H3
        mainwindows.senddata(5) = &H0
        mainwindows.senddata(6) = &H0
        mainwindows.Sendcommand(&H8, &H6)
    End Sub

    Private Sub VerticalToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VerticalToolStripMenuItem.Click
        mainwindows.senddata(3) = &H3
        mainwindows.senddata(4) = &H5
        mainwindows.senddata(5) = &H0
        mainwindows.senddata(6) = &H0
        mainwindows.Sendcommand(&H8, &H6)
    End Sub

    Private Sub HorizontalToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HorizontalToolStripMenuItem.Click
        mainwindows.senddata(3) = &H3
        mainwindows.senddata(4) = &H4
        mainwindows.senddata(5) = &H0
        mainwindows.senddata(6) = &H0
        mainwindows.Sendcommand(&H8, &H6)
    End Sub


    ''' <summary>
    ''' A left-button release commits the spinner value. Stopping and restarting 发送延迟定时器 resets its
    ''' interval, so rapid clicks are merged into one send after the last click.
    ''' </summary>
    Private Sub NumericUpDown_HS_D_MouseUp(sender As Object, e As MouseEventArgs) Handles NumericUpDown_HS_D.MouseUp

        If e.Button = Windows.Forms.MouseButtons.Left Then
            Me.LayerD_True_Hstart = NumericUpDown_HS_D.Value
            Me.AutoSize_SendCommand = True
            Me.发送延迟定时器.Stop()
            Me.发送延迟定时器.Start()
            mainwindows.First_load_D = True
            Me.WindowResize_Flag_Me = False

        End If


    End Sub

    Private Sub NumericUpDown_VS_D_MouseUp(sender As Object, e As MouseEventArgs) Handles NumericUpDown_VS_D.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Me.LayerD_True_Vstart = NumericUpDown_VS_D.Value
            Me.AutoSize_SendCommand = True
            Me.发送延迟定时器.Stop()
            Me.发送延迟定时器.Start()
            mainwindows.First_load_D = True
            Me.WindowResize_Flag_Me = False

        End If

    End Sub

    ''' <summary>
    ''' The width and height spinners clear WindowMove_Flag_Me, while the position spinners clear
    ''' WindowResize_Flag_Me. Apart from that, the four handlers behave the same.
    ''' </summary>
    Private Sub NumericUpDown_Width_D_MouseUp(sender As Object, e As MouseEventArgs) Handles NumericUpDown_Width_D.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Me.LayerD_True_Width = NumericUpDown_Width_D.Value
            Me.AutoSize_SendCommand = True
            Me.发送延迟定时器.Stop()
            Me.发送延迟定时器.Start()
            mainwindows.First_load_D = True
            Me.WindowMove_Flag_Me = False

        End If
    End Sub

    Private Sub NumericUpDown_Height_D_MouseUp(sender As Object, e As MouseEventArgs) Handles NumericUpDown_Height_D.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Me.LayerD_True_height = NumericUpDown_Height_D.Value
            Me.AutoSize_SendCommand = True
            Me.发送延迟定时器.Stop()
            Me.发送延迟定时器.Start()
            mainwindows.First_load_D = True
            Me.WindowMove_Flag_Me = False
        End If


    End Sub

    ''' <summary>
    ''' Sends a command before the context menu is shown.
    ''' </summary>
    Private Sub ContextMenuStrip_D_Opening(sender As Object, e As CancelEventArgs) Handles ContextMenuStrip_D.Opening
        mainwindows.senddata(3) = &H3
        mainwindows.senddata(4) = &H0
        mainwindows.senddata(5) = &H0
        mainwindows.senddata(6) = &H0
        mainwindows.Sendcommand(&H8, &H1)
 
    End Sub

    Private Sub 关闭_Click(sender As Object, e As EventArgs) Handles 关闭.Click
        Me.Close()
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click

    End Sub


    ''' <summary>
    ''' Drag-resize from PictureBox1: the new width and height follow the cursor in form client
    ''' coordinates. The right and bottom edges are clamped to mainwindows.Panel1, so the window
    ''' cannot grow past the canvas.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left And Me.MyWindows_Ctrl = True Then
            Dim point1 As System.Drawing.Point

            point1 = PictureBox1.PointToClient(Cursor.Position)

            ' Example: Left 700, Panel1 width 1000 and a grow that would push the edge past 1000
            ' give Width = 1000-700 = 300.
            If Me.Left + point1.X + Me.Width > mainwindows.Panel1.Width Then
                Me.Width = mainwindows.Panel1.Width - Me.Left
            Else
                Me.Width = Me.PointToClient(Cursor.Position).X
            End If

            If Me.Top + point1.Y + Me.Height > mainwindows.Panel1.Height Then
                Me.Height = mainwindows.Panel1.Height - Me.Top
            Else
                Me.Height = Me.PointToClient(Cursor.Position).Y
            End If

            mainwindows.Windowset_Flag = True


        End If
    End Sub

    ''' <summary>
    ''' Resizes width only, with the same clamp as PictureBox1_MouseMove.
    ''' </summary>
    Private Sub Panel3_MouseMove(sender As Object, e As MouseEventArgs) Handles Panel3.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left And Me.MyWindows_Ctrl = True Then
            Dim point1 As System.Drawing.Point

            point1 = PictureBox1.PointToClient(Cursor.Position)

            If Me.Left + point1.X + Me.Width > mainwindows.Panel1.Width Then
                Me.Width = mainwindows.Panel1.Width - Me.Left
            Else
                Me.Width = Me.PointToClient(Cursor.Position).X
            End If
            mainwindows.Windowset_Flag = True
        End If
    End Sub

    ''' <summary>
    ''' Resizes height only, with the same clamp as PictureBox1_MouseMove.
    ''' </summary>
    Private Sub Panel2_MouseMove(sender As Object, e As MouseEventArgs) Handles Panel2.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left And Me.MyWindows_Ctrl = True Then
            Dim point1 As System.Drawing.Point

            point1 = PictureBox1.PointToClient(Cursor.Position)

            If Me.Top + point1.Y + Me.Height > mainwindows.Panel1.Height Then
                Me.Height = mainwindows.Panel1.Height - Me.Top
            Else
                Me.Height = Me.PointToClient(Cursor.Position).Y
            End If
            mainwindows.Windowset_Flag = True
        End If
    End Sub

    ''' <summary>
    ''' Starts any drag or resize from the four grab areas. Focus and BringToFront put this window
    ''' above its siblings while it is edited.
    ''' </summary>
    Private Sub Panel4_MouseDown(sender As Object, e As MouseEventArgs) Handles Panel4.MouseDown, PictureBox1.MouseDown, Panel3.MouseDown, Panel2.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Me.Focus()
            Me.BringToFront()
            Me.MyWindows_Ctrl = True
            ' Taken in Panel4 coordinates because Panel4_MouseMove measures movement in the same
            ' coordinates.
            Me.point2 = Me.Panel4.PointToClient(Cursor.Position)
            WindowsMoveOld_X = Me.point2.X
            WindowsMoveOld_Y = Me.point2.Y
            mainwindows.Windowset_Flag = True

        End If

    End Sub

    ''' <summary>
    ''' Second MouseDown handler on Panel4. It shows the move cursor for any button, and the
    ''' mouse-up handler restores the default cursor.
    ''' </summary>
    Private Sub Panel4_Mouse(sender As Object, e As MouseEventArgs) Handles Panel4.MouseDown
        Me.Cursor = Cursors.SizeAll
    End Sub

    ''' <summary>
    ''' The form moves with the cursor, so the grab point stays fixed in Panel4 coordinates and each
    ''' delta is the movement since the last event. Left and Top are clamped to the bounds of
    ''' mainwindows.Panel1.
    ''' </summary>
    Private Sub Panel4_MouseMove(sender As Object, e As MouseEventArgs) Handles Panel4.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left And Me.MyWindows_Ctrl = True Then
            Dim point1 As System.Drawing.Point

            point1 = Me.Panel4.PointToClient(Cursor.Position)

            ' Example: Left 790, Width 200, Panel1 width 1000 and a delta of 15 would put the
            ' right edge at 1005, so Left becomes 800.
            If Me.Left + (point1.X - Me.WindowsMoveOld_X) < 0 Then
                Me.Left = 0
            ElseIf Me.Left + (point1.X - Me.WindowsMoveOld_X) + Me.Width > mainwindows.Panel1.Width Then

                Me.Left = mainwindows.Panel1.Width - Me.Width
            Else
                Me.Left = Me.Left + (point1.X - Me.WindowsMoveOld_X)
            End If

            If Me.Top + (point1.Y - Me.WindowsMoveOld_Y) < 0 Then
                Me.Top = 0
            ElseIf Me.Top + (point1.Y - Me.WindowsMoveOld_Y) + Me.Height > mainwindows.Panel1.Height Then

                Me.Top = mainwindows.Panel1.Height - Me.Height
            Else
                Me.Top = Me.Top + (point1.Y - Me.WindowsMoveOld_Y)
            End If

            Me.WindowMove_Flag_Me = True

        End If


    End Sub

    ''' <summary>
    ''' Ends any drag on left release. If the window moved or a window-set was flagged, it queues a
    ''' geometry send for the timer and restarts mainwindows.Timer_ReadBack.
    ''' </summary>
    Private Sub PictureBox1_MouseUp(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseUp, Panel3.MouseUp, Panel2.MouseUp, Panel4.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Me.MyWindows_Ctrl = False
            ' A click without movement still sends when Windowset_Flag is set, because the
            ' mouse-down handler always sets it.
            If Me.WindowMove_Flag_Me = True Or mainwindows.Windowset_Flag = True Then
                Me.AutoSize_SendCommand = True
                mainwindows.First_load_D = True
                Me.WindowMove_Flag_Me = False

                mainwindows.Windowset_Flag = False
                mainwindows.Timer_ReadBack.Stop()
                mainwindows.Timer_ReadBack.Start()
            End If
        End If
        Me.Cursor = Cursors.Default

    End Sub
End Class
