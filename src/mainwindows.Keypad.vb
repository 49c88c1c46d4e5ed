' Handles the main window's keypad, menus and drawing canvas, and the TCP link to the device. Most
' handlers write a command's parameters into senddata(3) to senddata(6), then call Sendcommand(8,
' code); TCP_Send frames such bytes with a length, a 0xAB marker, the command and a checksum.
' TCP_Receive polls the socket and raises ReadBack_En, and Timer_ReadBack_Active then turns
' data_buf into the state fields, sizes the canvas through Timer_Pull_Tick and places or closes
' layer windows. Change_output_Channel, the selected layer 0 to 3, decides which layer most
' commands and a drawn rectangle act on.
Imports System.Net.Sockets
Imports System.Threading
Partial Public Class mainwindows
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Input keys: unless Change_input_OLD_state is 9, the state whose notice asks the user to
    ''' leave BLACK mode with the BLACK key, this key sends command 2 with source 6 in byte 4 and 0
    ''' in byte 3; a later status frame overwrites the field from byte 5.
    ''' </summary>
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        If Change_input_OLD_state <> 9 Then
            Change_input_Source = 6
            senddata(3) = 0
            senddata(4) = Change_input_Source
            senddata(5) = 0
            senddata(6) = 0
            Sendcommand(8, 2)
        Else
            MsgBox(GetINI(Language, "BLACK模式，请按BLACK键退出BLACK模式", "N/A", ".\default.ini"))
        End If
    End Sub

    ''' <summary>
    ''' As Button10, with source 7.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        If Change_input_OLD_state <> 9 Then
            Change_input_Source = 7
            senddata(3) = 0
            senddata(4) = Change_input_Source
            senddata(5) = 0
            senddata(6) = 0
            Sendcommand(8, 2)
        Else
            MsgBox(GetINI(Language, "BLACK模式，请按BLACK键退出BLACK模式", "N/A", ".\default.ini"))
        End If
    End Sub

    ''' <summary>
    ''' As Button10, with source 4.
    ''' </summary>
    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        If Change_input_OLD_state <> 9 Then
            Change_input_Source = 4
            senddata(3) = 0
            senddata(4) = Change_input_Source
            senddata(5) = 0
            senddata(6) = 0
            Sendcommand(8, 2)
        Else
            MsgBox(GetINI(Language, "BLACK模式，请按BLACK键退出BLACK模式", "N/A", ".\default.ini"))
        End If
    End Sub

    ''' <summary>
    ''' Layer keys: Button6 to Button9 store layer 0 to 3 in Change_output_Channel, which Button16,
    ''' Button18, Button19 and canvas drawing later read, and send command 1 with that layer in byte
    ''' 3.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Change_output_Channel = 0
        senddata(3) = Change_output_Channel
        senddata(4) = 0
        senddata(5) = 0
        senddata(6) = 0
        Sendcommand(8, 1)
    End Sub


    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Change_output_Channel = 1
        senddata(3) = Change_output_Channel
        senddata(4) = 0
        senddata(5) = 0
        senddata(6) = 0
        Sendcommand(8, 1)
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Change_output_Channel = 2
        senddata(3) = Change_output_Channel
        senddata(4) = 0
        senddata(5) = 0
        senddata(6) = 0
        Sendcommand(8, 1)
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Change_output_Channel = 3
        senddata(3) = Change_output_Channel
        senddata(4) = 0
        senddata(5) = 0
        senddata(6) = 0
        Sendcommand(8, 1)
    End Sub

    Private Sub 连接ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 连接ToolStripMenuItem.Click
        Connect.Show()
    End Sub

    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        LayerLayout.Show()
    End Sub

    ''' <summary>
    ''' Labels 5 to 16 each store their own index, 0 to 11, in RenameSrc_Flag before opening
    ''' RenameBox, so the flag tells which label the box was opened for.
    ''' </summary>
    Private Sub Label5_Click(sender As Object, e As EventArgs) Handles Label5.Click
        RenameSrc_Flag = 0
        RenameBox.Show()
    End Sub

    Private Sub Label6_Click(sender As Object, e As EventArgs) Handles Label6.Click
        RenameSrc_Flag = 1
        RenameBox.Show()
    End Sub

    Private Sub Label7_Click(sender As Object, e As EventArgs) Handles Label7.Click
        RenameSrc_Flag = 2
        RenameBox.Show()

    End Sub

    Private Sub Label8_Click(sender As Object, e As EventArgs) Handles Label8.Click
        RenameSrc_Flag = 3
        RenameBox.Show()
    End Sub

    Private Sub Label9_Click(sender As Object, e As EventArgs) Handles Label9.Click
        RenameSrc_Flag = 4
        RenameBox.Show()
    End Sub

    Private Sub Label10_Click(sender As Object, e As EventArgs) Handles Label10.Click
        RenameSrc_Flag = 5
        RenameBox.Show()

    End Sub

    Private Sub Label11_Click(sender As Object, e As EventArgs) Handles Label11.Click
        RenameSrc_Flag = 6
        RenameBox.Show()
    End Sub

    Private Sub Label12_Click(sender As Object, e As EventArgs) Handles Label12.Click
        RenameSrc_Flag = 7
        RenameBox.Show()
    End Sub

    Private Sub Label13_Click(sender As Object, e As EventArgs) Handles Label13.Click
        RenameSrc_Flag = 8
        RenameBox.Show()
    End Sub

    Private Sub Label14_Click(sender As Object, e As EventArgs) Handles Label14.Click
        RenameSrc_Flag = 9
        RenameBox.Show()
    End Sub

    Private Sub Label15_Click(sender As Object, e As EventArgs) Handles Label15.Click
        RenameSrc_Flag = 10
        RenameBox.Show()
    End Sub

    Private Sub Label16_Click(sender As Object, e As EventArgs) Handles Label16.Click
        RenameSrc_Flag = 11
        RenameBox.Show()
    End Sub

    ''' <summary>
    ''' Folds the keypad 180 pixels above the top edge, 400 wide and centred: on a 1200-wide form
    ''' Left = 600 - 200 = 400; Label18 then offers to unfold it.
    ''' </summary>
    Private Sub Label19_Click(sender As Object, e As EventArgs) Handles Label19.Click
        KeyPad.Top = -180
        KeyPad.Width = 400
        KeyPad.Left = Width / 2 - (KeyPad.Width) / 2
        Label19.Visible = False
        Label18.Visible = True
    End Sub

    ''' <summary>
    ''' Unfolds the keypad at the top to its full 1108 width; on a 1200-wide form Left = 600 - 554 =
    ''' 46.
    ''' </summary>
    Private Sub Label18_Click(sender As Object, e As EventArgs) Handles Label18.Click
        KeyPad.Top = 0
        KeyPad.Width = 1108
        KeyPad.Left = Width / 2 - (KeyPad.Width) / 2
        Label18.Visible = False
        Label19.Visible = True
    End Sub

    ''' <summary>
    ''' The menu item then offers the other mode, Button3 names the current one, PictureBox9 shows
    ''' only in USB mode, and the choice is saved as 1 or 0 under Remarks in default.ini.
    ''' </summary>
    Private Sub 切换为USBToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 切换为USBToolStripMenuItem.Click
        If SDI_USB_SW = False Then
            SDI_USB_SW = True
            PictureBox9.Visible = True
            切换为USBToolStripMenuItem.Text = GetINI(Language, "切换为SDI", "SDI", ".\default.ini")
            Button3.Text = "USB"
            WriteINI("Remarks", "SDI_USB_SW", 1, ".\default.ini")
        Else
            SDI_USB_SW = False
            PictureBox9.Visible = False
            切换为USBToolStripMenuItem.Text = GetINI(Language, "切换为USB", "SDI", ".\default.ini")
            Button3.Text = "SDI"
            WriteINI("Remarks", "SDI_USB_SW", 0, ".\default.ini")
        End If
    End Sub
    ''' <summary>
    ''' Sends one frame of length bytes: length, 0xAB, Command, senddata(3) to senddata(length - 2),
    ''' then a checksum; senddata(0) to senddata(2) are never read, and nothing is sent when the
    ''' socket is closed or length is 4 or less. For length 8, command 2 and payload 0, 6, 0, 0 the
    ''' sum is 8 + 171 + 2 + 6 = 187, so the checksum is 256 - 187 = 69 and the frame sums to 0 mod
    ''' 256.
    ''' </summary>
    Public Sub TCP_Send(length As Byte, Command As Byte)
        'length是数据帧长度
        Dim frame As Byte()

        If ClientSocket.Connected = True AndAlso length > 4 Then
            ReDim frame(0 To length - 1)
            Dim i As Integer
            Dim sum As Integer

            Try
                frame(0) = length
                frame(1) = &HAB
                frame(2) = Command

                ' Stopping at length - 2 leaves the last byte for the checksum, and skipping
                ' indexes 0 to 2 keeps the header, which still counts in the sum.
                For i = 0 To length - 2
                    If i > 2 Then
                        frame(i) = senddata(i)
                    End If
                    sum += frame(i)
                Next
                sum = sum Mod 256
                ' A sum of 0 needs no correction; any other sum s gets 256 - s, a value from 1 to
                ' 255 that fits the byte.
                If sum = 0 Then
                    frame(length - 1) = 0
                Else
                    frame(length - 1) = 256 - sum
                End If
                ClientSocket.Send(frame)
            Catch ex As Exception
                ' Only an exception whose Err.Number is 5 posts a notice; any other is dropped
                ' without a message and the frame is not resent.
                If Err.Number = 5 Then
                    MsgBoard_Notice(GetINI(Language, "设备连接错误，请检查通信！", "N/A", ".\default.ini"))
                End If
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Loops until the socket disconnects; each read that succeeds sets ReadBack_En and
    ''' Recdata_correct for other code to pick up. On Error Resume Next carries on past any failing
    ''' statement.
    ''' </summary>
    Public Sub TCP_Receive()
' Both branches jump back here, so the loop polls again at once whether or not bytes were waiting,
' and it ends only by aborting ReceiveThread.
Receive_Again:

        On Error Resume Next
        If ClientSocket.Connected Then
            If ClientSocket.Available > 0 Then
                ' Each read fills data_buf from index 0 and leaves bytes past the received count
                ' as they were, so the timer parses whatever the latest read put there.
                ClientSocket.Receive(data_buf)
                ' A failed read (the link closed or reset) leaves the old buffer, which is no reply.
                If Err.Number = 0 Then
                    ReadBack_En = True
                    Recdata_correct = True
                End If
                GoTo Receive_Again
            End If
            GoTo Receive_Again
        Else
            ReceiveThread.Abort()
        End If
    End Sub
    ''' <summary>
    ''' The counter is checked after appending: the notice numbered 101 is written and then cleared
    ''' with the rest, and the next notice is numbered 1.
    ''' </summary>
    Public Sub MsgBoard_Notice(text As String)
        Msg_Num += 1
        Msgboard.Text = Msgboard.Text & Msg_Num & "." & text & vbCrLf
        If Msg_Num > 100 Then
            Msg_Num = 0
            Msgboard.Clear()
        End If
    End Sub

    Private Sub PictureBox10_Click(sender As Object, e As EventArgs) Handles PictureBox10.Click
        ReadBack_Info()
        LayersReload()
    End Sub

    ''' <summary>
    ''' Sends command 0x0C for the selected layer with no other parameters, then reloads the layers.
    ''' </summary>
    Private Sub Button18_Click(sender As Object, e As EventArgs) Handles Button18.Click
        senddata(3) = Change_output_Channel
        senddata(4) = 0
        senddata(5) = 0
        senddata(6) = 0
        Sendcommand(8, &HC)
        LayersReload()
    End Sub

    ''' <summary>
    ''' Sends command 6, the one the mirror items use, for the selected layer with 0 in byte 4
    ''' instead of their 4 or 1.
    ''' </summary>
    Private Sub Button19_Click(sender As Object, e As EventArgs) Handles Button19.Click
        senddata(3) = Change_output_Channel
        senddata(4) = 0
        senddata(5) = 0
        senddata(6) = 0
        Sendcommand(8, 6)
    End Sub

    ''' <summary>
    ''' The window-thread side of the receivers: applies a status frame (longer than 20 bytes) to
    ''' the state fields, repaints, and for each layer asked for (First_load_X) places its window
    ''' when the layer is on or closes it when it is off. Any frame clears ReadBack_En.
    ''' </summary>
    Private Sub Timer_ReadBack_Active_Tick(sender As Object, e As EventArgs) Handles Timer_ReadBack_Active.Tick
        ' ReadBack_En is raised by TCP_Receive on another thread; until then the tick does
        ' nothing.
        If Not ReadBack_En Then Exit Sub
        ' Byte 0 is the frame length, as TCP_Send writes it; a frame of 20 bytes or fewer, or a
        ' failed read, changes no state but is still consumed below.
        If Recdata_correct AndAlso data_buf(0) > 20 Then
            Brightness = data_buf(2)
            Splice_mode = data_buf(3)
            ' Byte 4 sets both LayerIndex and the selected layer, so a status frame can change the
            ' layer the keys act on.
            LayerIndex = data_buf(4)
            Change_output_Channel = data_buf(4)
            Change_input_Source = data_buf(5)
            CH1_Src = data_buf(6)
            CH2_Src = data_buf(7)
            CH3_Src = data_buf(8)
            CH4_Src = data_buf(9)
            Change_input_OLD_state = data_buf(10)
            Change_Preset1_state = data_buf(11)
            Change_Preset2_state = data_buf(12)
            Change_Preset3_state = data_buf(13)
            Change_Preset4_state = data_buf(14)
            Change_Preset5_state = data_buf(15)
            Change_Preset6_state = data_buf(16)
            Change_Preset7_state = data_buf(17)
            Change_Preset8_state = data_buf(18)
            Change_Preset9_state = data_buf(19)
            Change_Preset10_state = data_buf(20)
            OutputResolution = data_buf(21)
            Change_Black_state = data_buf(22)
            Change_Callsource_state = data_buf(23)
            PresetNum_ReadBack = data_buf(24)
            ' Wall outputs 1-4 from byte 57, eight bytes each: Hstart, Width, Vstart, Height.
            splice_1_TRUE_Hstart = data_buf(57) * 256 + data_buf(58)
            ' Each value is high byte then low byte: bytes 7 and 128 give 7 * 256 + 128 = 1920.
            splice_1_TRUEwidth = data_buf(59) * 256 + data_buf(60)
            splice_1_TRUE_Vstart = data_buf(61) * 256 + data_buf(62)
            splice_1_TRUEheight = data_buf(63) * 256 + data_buf(64)
            splice_2_TRUE_Hstart = data_buf(65) * 256 + data_buf(66)
            splice_2_TRUEwidth = data_buf(67) * 256 + data_buf(68)
            splice_2_TRUE_Vstart = data_buf(69) * 256 + data_buf(70)
            splice_2_TRUEheight = data_buf(71) * 256 + data_buf(72)
            splice_3_TRUE_Hstart = data_buf(73) * 256 + data_buf(74)
            splice_3_TRUEwidth = data_buf(75) * 256 + data_buf(76)
            splice_3_TRUE_Vstart = data_buf(77) * 256 + data_buf(78)
            splice_3_TRUEheight = data_buf(79) * 256 + data_buf(80)
            splice_4_TRUE_Hstart = data_buf(81) * 256 + data_buf(82)
            splice_4_TRUEwidth = data_buf(83) * 256 + data_buf(84)
            splice_4_TRUE_Vstart = data_buf(85) * 256 + data_buf(86)
            splice_4_TRUEheight = data_buf(87) * 256 + data_buf(88)
            ' The wall's size is the furthest right and bottom edge of the four outputs; outputs
            ' at Hstart 0 and 1920, each 1920 wide, give Htotal 3840.
            splice_all_TRUE_Htotal = Math.Max(Math.Max(splice_1_TRUE_Hstart + splice_1_TRUEwidth, splice_2_TRUE_Hstart + splice_2_TRUEwidth),
                                              Math.Max(splice_3_TRUE_Hstart + splice_3_TRUEwidth, splice_4_TRUE_Hstart + splice_4_TRUEwidth))
            splice_all_TRUE_Vtotal = Math.Max(Math.Max(splice_1_TRUE_Vstart + splice_1_TRUEheight, splice_2_TRUE_Vstart + splice_2_TRUEheight),
                                              Math.Max(splice_3_TRUE_Vstart + splice_3_TRUEheight, splice_4_TRUE_Vstart + splice_4_TRUEheight))
            ' A nonzero byte from 89 to 92 means layer A to D is on.
            Change_ONOFF_state_A = data_buf(89) <> 0
            Change_ONOFF_state_B = data_buf(90) <> 0
            Change_ONOFF_state_C = data_buf(91) <> 0
            Change_ONOFF_state_D = data_buf(92) <> 0

            Change_KeyLED_State()
            Panel5.SendToBack()
            ' The windows are placed with this frame's wall, not the one Timer_Pull saw last.
            Timer_Pull_Tick(Timer_Pull, EventArgs.Empty)
            ' The ratios stay 0 until Timer_Pull has seen a non-zero wall; the First_load flags
            ' are cleared only inside this block, so a requested layer waits for a later frame
            ' instead of being lost.
            If MainWindow_WidthRatio > 0 AndAlso MainWindow_HeightRatio > 0 Then
                If First_load_A Then
                    ' An off layer closes its window only when 图层设置 holds it as a child control.
                    If Change_ONOFF_state_A Then Load_LayerWindows("A") Else If 图层设置.Controls.Contains(OutputWindow) Then OutputWindow.Close()
                    First_load_A = False
                End If
                If First_load_B Then
                    If Change_ONOFF_state_B Then Load_LayerWindows("B") Else If 图层设置.Controls.Contains(LayerPreviewForm) Then LayerPreviewForm.Close()
                    First_load_B = False
                End If
                If First_load_C Then
                    If Change_ONOFF_state_C Then Load_LayerWindows("C") Else If 图层设置.Controls.Contains(OverlayLayerForm) Then OverlayLayerForm.Close()
                    First_load_C = False
                End If
                If First_load_D Then
                    If Change_ONOFF_state_D Then Load_LayerWindows("D") Else If 图层设置.Controls.Contains(PipLayerForm) Then PipLayerForm.Close()
                    First_load_D = False
                End If
            End If
        End If
        ' Cleared for every frame, parsed or not, so each read is handled once.
        ReadBack_En = False
    End Sub

    ''' <summary>
    ''' Keeps the canvas Panel1 at the wall's aspect inside 图层设置, and the ratios at wall pixels
    ''' per canvas pixel, once a status frame has told the wall's size.
    ''' </summary>
    Private Sub Timer_Pull_Tick(sender As Object, e As EventArgs) Handles Timer_Pull.Tick
        ' Fits the wall into 图层设置 without distortion: for a 1000 x 600 area and a 3840 x 1080
        ' wall, scale = Min(0.2604, 0.5556), so Panel1 becomes 1000 x 281 and both ratios about
        ' 3.84. Until a frame gives both totals nothing here changes.
        If splice_all_TRUE_Htotal > 0 AndAlso splice_all_TRUE_Vtotal > 0 Then
            Dim scale As Double = Math.Min(图层设置.Width / splice_all_TRUE_Htotal, 图层设置.Height / splice_all_TRUE_Vtotal)
            Panel1.Width = CInt(splice_all_TRUE_Htotal * scale)
            Panel1.Height = CInt(splice_all_TRUE_Vtotal * scale)
            MainWindow_WidthRatio = splice_all_TRUE_Htotal / Panel1.Width
            MainWindow_HeightRatio = splice_all_TRUE_Vtotal / Panel1.Height
            ' Panels 2-4 fill the rest of the drawing area: right of, below and beside the canvas.
            Panel2.SetBounds(Panel1.Width, 0, 图层设置.Width - Panel1.Width, Panel1.Height)
            ' In that example Panel2 and Panel4 are 0 wide and Panel3 and Panel4 are 319 high.
            Panel3.SetBounds(0, Panel1.Height, Panel1.Width, 图层设置.Height - Panel1.Height)
            Panel4.SetBounds(Panel1.Width, Panel1.Height, 图层设置.Width - Panel1.Width, 图层设置.Height - Panel1.Height)
        End If
    End Sub

    ''' <summary>
    ''' BLACK toggles black on the selected layer, as the layer windows' BLACK item does.
    ''' </summary>
    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        ' Command 3 carries black and freeze alike: byte 3 is the layer and byte 4 chooses black
        ' (1) or freeze (0). The local state flips first so Change_KeyLED_State paints it before
        ' any status frame confirms it.
        If Change_Black_state = 1 Then
            Change_Black_state = 0
        Else
            Change_Black_state = 1
        End If
        senddata(3) = Change_output_Channel
        senddata(4) = 1
        senddata(5) = 0
        senddata(6) = 0
        Sendcommand(8, 3)
        Change_KeyLED_State()
    End Sub

    ''' <summary>
    ''' FREEZE toggles the freeze of layer A, the state Button17 shows.
    ''' </summary>
    Private Sub Button17_Click(sender As Object, e As EventArgs) Handles Button17.Click
        ' Xor 1 flips 0 and 1; byte 3 stays 0 for layer A whatever layer is selected.
        Change_Freeze_state_A = Change_Freeze_state_A Xor 1
        senddata(3) = 0
        senddata(4) = 0
        senddata(5) = 0
        senddata(6) = 0
        Sendcommand(8, 3)
        Change_KeyLED_State()
    End Sub

    ''' <summary>
    ''' The keypad buttons' menus: black, freeze and mirror of layer A, B, C or D (the item's index).
    ''' </summary>
    Private Sub 黑屏ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 黑屏ToolStripMenuItem.Click, 黑屏ToolStripMenuItem1.Click, 黑屏ToolStripMenuItem2.Click, 黑屏ToolStripMenuItem3.Click
        ' The item's position in this array, 0 to 3, is the layer in byte 3; unlike Button16 this
        ' leaves Change_Black_state and the key lights as they are.
        senddata(3) = Array.IndexOf({黑屏ToolStripMenuItem, 黑屏ToolStripMenuItem1, 黑屏ToolStripMenuItem2, 黑屏ToolStripMenuItem3}, sender)
        senddata(4) = 1
        senddata(5) = 0
        senddata(6) = 0
        Sendcommand(8, 3)
    End Sub

    Private Sub 冻结ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 冻结ToolStripMenuItem.Click, 冻结ToolStripMenuItem1.Click, 冻结ToolStripMenuItem2.Click, 冻结ToolStripMenuItem3.Click
        ' Same index lookup; the matching freeze state flips locally before the frame goes out and
        ' the keys are repainted.
        Dim layer As Integer = Array.IndexOf({冻结ToolStripMenuItem, 冻结ToolStripMenuItem1, 冻结ToolStripMenuItem2, 冻结ToolStripMenuItem3}, sender)
        Select Case layer
            Case 0
                Change_Freeze_state_A = Change_Freeze_state_A Xor 1
            Case 1
                Change_Freeze_state_B = Change_Freeze_state_B Xor 1
            Case 2
                Change_Freeze_state_C = Change_Freeze_state_C Xor 1
            Case 3
                Change_Freeze_state_D = Change_Freeze_state_D Xor 1
        End Select
        senddata(3) = layer
        senddata(4) = 0
        senddata(5) = 0
        senddata(6) = 0
        Sendcommand(8, 3)
        Change_KeyLED_State()
    End Sub

    ''' <summary>
    ''' Mirror on sends rotate/flip 4 (horizontal), mirror off 1 (restore).
    ''' </summary>
    Private Sub 镜像ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 镜像ToolStripMenuItem.Click, 镜像ToolStripMenuItem1.Click, 镜像ToolStripMenuItem2.Click, 镜像ToolStripMenuItem3.Click
        ' mirror takes the layer's state after the flip, so a click that turns mirroring on sends
        ' 4.
        Dim layer As Integer = Array.IndexOf({镜像ToolStripMenuItem, 镜像ToolStripMenuItem1, 镜像ToolStripMenuItem2, 镜像ToolStripMenuItem3}, sender)
        Dim mirror As Boolean
        Select Case layer
            Case 0
                Change_Mirror_state_A = Not Change_Mirror_state_A
                mirror = Change_Mirror_state_A
            Case 1
                Change_Mirror_state_B = Not Change_Mirror_state_B
                mirror = Change_Mirror_state_B
            Case 2
                Change_Mirror_state_C = Not Change_Mirror_state_C
                mirror = Change_Mirror_state_C
            Case 3
                Change_Mirror_state_D = Not Change_Mirror_state_D
                mirror = Change_Mirror_state_D
        End Select
        senddata(3) = layer
        senddata(4) = If(mirror, 4, 1)
        senddata(5) = 0
        senddata(6) = 0
        Sendcommand(8, 6)
    End Sub

    ''' <summary>
    ''' Toggles whether a recall also switches the sources.
    ''' </summary>
    Private Sub 改变信号源_Click(sender As Object, e As EventArgs) Handles 改变信号源.Click
        senddata(3) = 0
        senddata(4) = 0
        senddata(5) = 0
        senddata(6) = 0
        ' Command 11 carries no parameters and no local field changes.
        Sendcommand(8, 11)
    End Sub

    ''' <summary>
    ''' Erases the selected preset once the user confirms; No sends nothing.
    ''' </summary>
    Private Sub 擦除_Click(sender As Object, e As EventArgs) Handles 擦除.Click, 清除ToolStripMenuItem.Click
        ' DefaultButton2 makes No the default, so Enter alone does not erase. Command 0 goes with
        ' 2 in byte 4 and the preset index in byte 5; an index of 0 to 9 then clears
        ' Change_Preset1_state to Change_Preset10_state locally, any other clears none.
        If MsgBox(GetINI(Language, "确定要擦除吗？", "N/A", ".\default.ini"), MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2) <> MsgBoxResult.Yes Then Exit Sub
        senddata(3) = 0
        senddata(4) = 2
        senddata(5) = Selected_Preset_Channel
        senddata(6) = 0
        Sendcommand(8, 0)
        Select Case Selected_Preset_Channel
            Case 0
                Change_Preset1_state = 0
            Case 1
                Change_Preset2_state = 0
            Case 2
                Change_Preset3_state = 0
            Case 3
                Change_Preset4_state = 0
            Case 4
                Change_Preset5_state = 0
            Case 5
                Change_Preset6_state = 0
            Case 6
                Change_Preset7_state = 0
            Case 7
                Change_Preset8_state = 0
            Case 8
                Change_Preset9_state = 0
            Case 9
                Change_Preset10_state = 0
        End Select
        Change_KeyLED_State()
    End Sub

    ''' <summary>
    ''' 3.5 s after the last pick the preset buttons are unchecked and repainted.
    ''' </summary>
    Private Sub Timer_select_clear_Tick(sender As Object, e As EventArgs) Handles Timer_select_clear.Tick
        ' Stopping first makes each Start a single delayed clear.
        Timer_select_clear.Stop()
        For Each preset As RadioButton In {预设1, 预设2, 预设3, 预设4, 预设5, 预设6, 预设7, 预设8, 预设9, 预设10}
            preset.Checked = False
        Next
        Change_KeyLED_State()
    End Sub

    ''' <summary>
    ''' Keeps the newest notice in view.
    ''' </summary>
    Private Sub Msgboard_TextChanged(sender As Object, e As EventArgs) Handles Msgboard.TextChanged
        ' Moving the caret to the end and scrolling to it shows the line MsgBoard_Notice just
        ' appended.
        Msgboard.SelectionStart = Msgboard.TextLength
        Msgboard.ScrollToCaret()
    End Sub

    Private Sub 设置_Click(sender As Object, e As EventArgs) Handles 设置.Click
        Settings.Show()
    End Sub

    Private Sub 拼接向导_Click(sender As Object, e As EventArgs) Handles 拼接向导.Click
        RES_Set.Show()
    End Sub

    Private Sub 加锁_Click(sender As Object, e As EventArgs) Handles 加锁.Click
        senddata(3) = 0
        senddata(4) = 0
        senddata(5) = 0
        senddata(6) = 0
        ' The notice follows once Sendcommand returns, without checking the link.
        Sendcommand(8, &HD)
        MsgBoard_Notice(GetINI(Language, "按键锁已切换", "N/A", ".\default.ini"))
    End Sub

    ''' <summary>
    ''' Resets the machine to its factory state once the user confirms, then reloads the layers.
    ''' </summary>
    Private Sub 复位_Click(sender As Object, e As EventArgs) Handles 复位.Click
        If MsgBox(GetINI(Language, "确定要复位吗？", "N/A", ".\default.ini"), MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2) <> MsgBoxResult.Yes Then Exit Sub
        senddata(3) = 0
        senddata(4) = 0
        senddata(5) = 0
        senddata(6) = 0
        Sendcommand(8, &HE)
        LayersReload()
    End Sub

    Private Sub 关于软件_Click(sender As Object, e As EventArgs) Handles 关于软件.Click
        MsgBox(My.Application.Info.ProductName & " " & My.Application.Info.Version.ToString(), MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' Drawing on the canvas: a left-button drag over Panel1 to Panel5 (in Panel1 coordinates)
    ''' opens the selected layer's window in the rectangle, clamped to Panel1, and has it send its
    ''' geometry as a drag does. A click without a drag does nothing.
    ''' </summary>
    Private Sub Panel1_MouseDown(sender As Object, e As MouseEventArgs) Handles Panel1.MouseDown, Panel2.MouseDown, Panel3.MouseDown, Panel4.MouseDown, Panel5.MouseDown
        ' All five panels share these handlers and ToCanvas puts every point in Panel1
        ' coordinates, so a drag may start in the margins around the canvas; point3 starts at the
        ' press point for MouseMove's first erase.
        If e.Button <> MouseButtons.Left Then Exit Sub
        old_point = ToCanvas(sender, e)
        RectangleStart_X = old_point.X
        RectangleStart_Y = old_point.Y
        point3 = old_point
        DrawRectangle_EN = 1
    End Sub

    Private Sub Panel1_MouseMove(sender As Object, e As MouseEventArgs) Handles Panel1.MouseMove, Panel2.MouseMove, Panel3.MouseMove, Panel4.MouseMove, Panel5.MouseMove
        If DrawRectangle_EN = 0 Then Exit Sub
        point2 = ToCanvas(sender, e)
        ' The rubber band is drawn reversibly: drawing the last frame again erases it.
        ControlPaint.DrawReversibleFrame(Panel1.RectangleToScreen(Band(old_point, point3)), Color.White, FrameStyle.Dashed)
        ControlPaint.DrawReversibleFrame(Panel1.RectangleToScreen(Band(old_point, point2)), Color.White, FrameStyle.Dashed)
        ' Keeps the frame just drawn so the next move, or MouseUp, can erase it.
        point3 = point2
    End Sub

    Private Sub Panel1_MouseUp(sender As Object, e As MouseEventArgs) Handles Panel1.MouseUp, Panel2.MouseUp, Panel3.MouseUp, Panel4.MouseUp, Panel5.MouseUp
        If DrawRectangle_EN = 0 Then Exit Sub
        DrawRectangle_EN = 0
        ControlPaint.DrawReversibleFrame(Panel1.RectangleToScreen(Band(old_point, point3)), Color.White, FrameStyle.Dashed)
        Dim point As Point = ToCanvas(sender, e)
        RectangleEnd_X = point.X
        RectangleEnd_Y = point.Y
        ' Clamps the band to Panel1: with Panel1 1000 x 281, a drag from (900, 200) to (1100, 400)
        ' gives x 900, y 200, 100 x 81.
        Dim area As Rectangle = Rectangle.Intersect(Band(old_point, point), New Rectangle(Point.Empty, Panel1.Size))
        ' Also returns for a band wholly outside Panel1.
        If area.Width = 0 OrElse area.Height = 0 Then Exit Sub
        Dim window As Form = Nothing
        ' The selected layer picks the window; setting its First_load flag makes the next status
        ' frame place or close it again. A layer outside 0 to 3, which byte 4 of a frame can set,
        ' draws nothing.
        Select Case Change_output_Channel
            Case 0
                OutputWindow.AutoSize_SendCommand = True
                First_load_A = True
                window = OutputWindow
            Case 1
                LayerPreviewForm.AutoSize_SendCommand = True
                First_load_B = True
                window = LayerPreviewForm
            Case 2
                OverlayLayerForm.AutoSize_SendCommand = True
                First_load_C = True
                window = OverlayLayerForm
            Case 3
                PipLayerForm.AutoSize_SendCommand = True
                First_load_D = True
                window = PipLayerForm
            Case Else
                Exit Sub
        End Select
        ' Adds Panel1's Location, turning Panel1 coordinates into those of Panel1's container.
        area.Offset(Panel1.Location)
        window.Bounds = area
        ShowLayerWindow(window)
    End Sub

    ''' <summary>
    ''' Shifts a point by the sender's offset from Panel1 in their container: with Panel1 at Left 0
    ''' and Panel2 at Left 1000, e.X 30 on Panel2 gives 1030.
    ''' </summary>
    Private Function ToCanvas(sender As Object, e As MouseEventArgs) As Point
        Dim panel As Control = CType(sender, Control)
        Return New Point(e.X + panel.Left - Panel1.Left, e.Y + panel.Top - Panel1.Top)
    End Function

    ''' <summary>
    ''' Orders two corners into a rectangle of non-negative size, so drags in any direction work:
    ''' (50, 80) and (10, 20) give left 10, top 20, 40 x 60.
    ''' </summary>
    Private Shared Function Band(a As Point, b As Point) As Rectangle
        Return Rectangle.FromLTRB(Math.Min(a.X, b.X), Math.Min(a.Y, b.Y), Math.Max(a.X, b.X), Math.Max(a.Y, b.Y))
    End Function
End Class
