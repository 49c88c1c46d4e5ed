' Settings are kept in .\default.ini through GetINI and WriteINI. On load the form probes COM1 to
' COM10, restores labels and the serial or TCP mode from the INI, and sends a first status
' request. Sendcommand builds each checksummed frame in senddata, resets the receive state and
' writes the frame to the serial port and to TCP_Send. SerialPort1_DataReceived then rebuilds the
' reply in data_buf across events, using Recdata_count as the offset and CalibrationValue as the
' running sum. Timer_ReadBack repeats ReadBack_Info only while Windowset_Flag is False and
' Auto_ReadBack is set.
Partial Public Class mainwindows
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns what WritePrivateProfileString returns; the value goes into key AppName of Section,
    ''' so a call reads Section, key, value, file.
    ''' </summary>
    Public Function WriteINI(ByVal Section As String, ByVal AppName As String, ByVal lpDefault As String, ByVal FileName As String) As Long
        WriteINI = WritePrivateProfileString(Section, AppName, lpDefault, FileName)
    End Function
    ''' <summary>
    ''' Reads at most 255 characters of the value, because the buffer holds 256 and the API needs
    ''' room for the terminating null.
    ''' </summary>
    Public Function GetINI(ByVal Section As String, ByVal AppName As String, ByVal lpDefault As String, ByVal FileName As String) As String
        Dim strBuffer As String

        strBuffer = ""
        ' LSet pads the empty string to 256 spaces, so the API gets a writable buffer of that
        ' size.
        strBuffer = LSet(strBuffer, 256)
        GetPrivateProfileString(Section, AppName, lpDefault, strBuffer, Len(strBuffer), FileName)

        ' The API ends the value with a null character, so only the text before the first null is
        ' returned.
        GetINI = Microsoft.VisualBasic.Left(strBuffer, InStr(strBuffer, vbNullChar) - 1)
    End Function

    Private Sub mainwindows_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        '根据窗口大小调节控件
        图层设置.Width = Me.Width - 150
        图层设置.Height = Me.Height - 102
        ' Fixed margins: on a form 1000 by 800, 图层设置 becomes 850 by 698 and Panel6 is 698 high.
        Panel6.Height = Me.Height - 102
        Msgboard.Height = Me.Height - 650
        ' Centres KeyPad: with a form width of 1000 and KeyPad width of 400, Left becomes 300.
        KeyPad.Left = Me.Width / 2 - KeyPad.Width / 2
    End Sub
    Private Sub mainwindows_FormClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FormClosed
        If ClientSocket.Connected Then
            ' Both directions are shut down before the socket is released.
            ClientSocket.Shutdown(Net.Sockets.SocketShutdown.Both)
            ' Closing ends TCP_Receive, whose loop runs while the socket is connected.
            ClientSocket.Close()
        End If
    End Sub

    Private Sub mainwindows_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Errors do not stop the load; the COM probe below relies on this and reads Err.Number
        ' after each Open.
        On Error Resume Next
        Language = GetINI("Lang", "Language", "English", ".\default.ini")
        PresetNum_ReadBack = &HFF
        PresetSuccess_Flag = True '预置成功
        Timer_ReadBack_Active.Enabled = True
        ' Mono shows the TextBox's own menu instead of 清空 until this is cleared (no-op on .NET).
        Msgboard.ContextMenu = Nothing

        PictureBox10.Image = ImageList1.Images(0)

        ' Panel5 takes the size of 图层设置 and is raised above the other controls.
        Panel5.Width = 图层设置.Width
        Panel5.Height = 图层设置.Height
        Panel5.BringToFront()

        Dim findComFlag As Integer = 0
        Dim i As Integer
        Connect.ComboBox1.Items.Clear()
        ' A port is listed if Open succeeds, or if it fails with error 5 (access denied), which
        ' means the port exists but is in use; the port is closed again after each try.
        For i = 1 To 10 Step 1
            If SerialPort1.IsOpen Then
                SerialPort1.Close()
            End If
            SerialPort1.PortName = "COM" & i
            SerialPort1.Open()
            If Err.Number = 5 Then '访问被拒绝，检查端口是否存在
                Connect.ComboBox1.Items.Add("COM" & i)
                findComFlag = 1
            Else

                If SerialPort1.IsOpen Then
                    Connect.ComboBox1.Items.Add("COM" & i)
                    findComFlag = 1
                End If
            End If
            SerialPort1.Close()
        Next

        If findComFlag = 1 Then
            ' The saved index comes back as a string and is converted implicitly; an empty or bad
            ' value fails, and Resume Next skips it.
            Connect.ComboBox1.SelectedIndex = GetINI("Comsetting", "comset1", "", ".\default.ini")
        Else
            Connect.ComboBox1.Text = ""
        End If

        Change_input_OLD_state = &HFF
        Change_crop_OLD_state = &HFF
        Change_cutandfade_OLD_state = &HFF
        Change_pip_OLD_state = &HFF
        SoundInput_old = &HFF

        Change_input_flashen = 0
        Change_input_flashflg = 0

        PreSet_warning = 0 '预置提示消息


        If findComFlag = 1 Then
            If SerialPort1.IsOpen Then
                Connect.打开端口.Text = GetINI(Language, "关闭", "N/A", ".\default.ini")
                Connect.ProgressBar1.Value = 100
                Timer_ReadBack.Enabled = True
                Timer2.Interval = 50
                Timer2.Enabled = True
                Connect.ComboBox1.Enabled = False
            Else
                Connect.打开端口.Text = GetINI(Language, "打开", "N/A", ".\default.ini")
                Connect.ProgressBar1.Value = 0
                Timer2.Enabled = False

                Connect.ComboBox1.Enabled = True
            End If
        Else
            MsgBox(GetINI(Language, "未检测到可用的端口", "N/A", ".\default.ini"))
        End If

        ' The default "1" turns on the timer-driven status polling in Timer_ReadBack_Tick.
        Auto_ReadBack = GetINI("Comsetting", "Auto_ReadBack", "1", ".\default.ini")
        ReadBack_Info()

        Language_Switch(Language)

        Screen_TabLoad()

        ' KeyPad starts above the visible area at Top -180 and is centred the same way as in
        ' SizeChanged.
        KeyPad.Top = -180
        KeyPad.Width = 400
        KeyPad.Left = Me.Width / 2 - KeyPad.Width / 2

        Label19.Visible = False
        Label18.Visible = True


        Label5.Text = GetINI("Remarks", "信号源备注1", "点此修改备注", ".\default.ini")
        Label6.Text = GetINI("Remarks", "信号源备注2", "点此修改备注", ".\default.ini")
        Label7.Text = GetINI("Remarks", "信号源备注3", "点此修改备注", ".\default.ini")
        Label8.Text = GetINI("Remarks", "信号源备注4", "点此修改备注", ".\default.ini")
        Label9.Text = GetINI("Remarks", "信号源备注5", "点此修改备注", ".\default.ini")
        Label10.Text = GetINI("Remarks", "信号源备注6", "点此修改备注", ".\default.ini")
        Label11.Text = GetINI("Remarks", "信号源备注7", "点此修改备注", ".\default.ini")
        Label12.Text = GetINI("Remarks", "信号源备注8", "点此修改备注", ".\default.ini")


        Label13.Text = GetINI("Remarks", "图层备注1", "点此修改备注", ".\default.ini")
        Label14.Text = GetINI("Remarks", "图层备注2", "点此修改备注", ".\default.ini")
        Label15.Text = GetINI("Remarks", "图层备注3", "点此修改备注", ".\default.ini")
        Label16.Text = GetINI("Remarks", "图层备注4", "点此修改备注", ".\default.ini")

        ' A true value switches the caption of this form and of the four other forms to "USB"; 0
        ' or a missing key keeps "SDI".
        SDI_USB_SW = GetINI("Remarks", "SDI_USB_SW", 0, ".\default.ini")

        If SDI_USB_SW Then
            PictureBox9.Visible = True
            切换为USBToolStripMenuItem.Text = GetINI(Language, "切换为SDI", "SDI", ".\default.ini")
            Button3.Text = "USB"
            OutputWindow.SDIToolStripMenuItem2.Text = "USB"
            LayerPreviewForm.SDIToolStripMenuItem2.Text = "USB"
            OverlayLayerForm.SDIToolStripMenuItem2.Text = "USB"
            PipLayerForm.SDIToolStripMenuItem2.Text = "USB"
        Else
            PictureBox9.Visible = False
            切换为USBToolStripMenuItem.Text = GetINI(Language, "切换为USB", "SDI", ".\default.ini")
            Button3.Text = "SDI"
            OutputWindow.SDIToolStripMenuItem2.Text = "SDI"
            LayerPreviewForm.SDIToolStripMenuItem2.Text = "SDI"
            OverlayLayerForm.SDIToolStripMenuItem2.Text = "SDI"
            PipLayerForm.SDIToolStripMenuItem2.Text = "SDI"
        End If

        Connect.TCP_Serial_SW = GetINI("Comsetting", "TCP_Serial_SW", "0", ".\default.ini")
        Connect.TextBox1.Text = GetINI("Comsetting", "IP_Port", "866", ".\default.ini")
        Connect.TextBox11.Text = GetINI("Comsetting", "IP_Add", "192.168.168.0", ".\default.ini")

        ' In TCP mode (False) a socket connection is attempted at once; Serial_TCP_Switch then
        ' runs in both modes.
        If Connect.TCP_Serial_SW = False Then
            Connect.RadioButton3.Checked = True
            Connect.Socket_Connect()
        Else
            Connect.RadioButton1.Checked = True
        End If
        Connect.Serial_TCP_Switch()
    End Sub


    Public Sub Screen_TabLoad()

        If SerialPort1.IsOpen Then
            Connect.打开端口.Text = GetINI(Language, "关闭", "N/A", ".\default.ini")
        Else
            Connect.打开端口.Text = GetINI(Language, "打开", "N/A", ".\default.ini")
        End If

    End Sub
    ''' <summary>
    ''' The reply may arrive over several events, so each chunk is copied into data_buf at offset
    ''' Recdata_count. data_buf(0) is the frame length, the bytes before the last one are added up,
    ''' and the last index marks the frame complete.
    ''' </summary>
    Private Sub SerialPort1_DataReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort1.DataReceived
        Dim ack_buf() As Byte = {120, 12, 100, 100, 4, 12, 12, 12, 12, 12, 12, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 10, 1, 1, 16,
                                 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255,
                                 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255,
                                 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255,
                                 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255, 255,
                                 1, 1, 1, 1, 255}



        Dim recIndex As Integer
        Dim readNum As Integer  '记录读取数据的缓冲长度

        ' Never reads more than Recdata_buf can hold; bytes left over stay queued for the next
        ' event.
        If SerialPort1.BytesToRead < Recdata_buf.Length Then
            readNum = SerialPort1.BytesToRead
        Else
            readNum = Recdata_buf.Length
        End If


        SerialPort1.Read(Recdata_buf, 0, readNum)

        '检测数据完整性
        For recIndex = Recdata_count To Recdata_count + readNum - 1
            If recIndex < 1000 AndAlso Recdata_count <= recIndex Then
                data_buf(recIndex) = Recdata_buf(recIndex - Recdata_count)
            End If
            ' For a frame of length 8, indices 0 to 6 go into the sum, and index 7, the checksum
            ' byte, sets Recdata_Completed.
            If recIndex < data_buf(0) - 1 Then
                CalibrationValue = CalibrationValue + data_buf(recIndex)
            End If
            If recIndex = (data_buf(0) - 1) Then
                Recdata_Completed = True
            End If

            '检测数据完整性
            '数据校验时发送的数据可用于完整性检测
            '发送与应答之前在0位置几个字节不一样，需要特殊处理
            '数据的长度有一定规则可以通过数值比较来来检测接收数据的完整性
            If recIndex >= ack_buf.Length Then
                Exit Sub
            ElseIf data_buf(0) = &H3 AndAlso data_buf(1) = &HC AndAlso data_buf(2) = &HF1 Then
                MachineAcked = True
            ElseIf (data_buf(recIndex) > ack_buf(recIndex)) Then
                Exit Sub
            End If

        Next

        CalibrationValue = CalibrationValue Mod 256

        ' A frame is accepted when the sum plus the checksum byte is 0 mod 256, the same rule
        ' Sendcommand uses. Example: a sum of &H1F3 reduces to &HF3, and a checksum byte of &H0D
        ' gives 256-13 = 243 = &HF3. Frames longer than 20 bytes also set ReadBack_En.
        If Recdata_buf(Math.Abs(readNum - 1)) = 0 And CalibrationValue = Recdata_buf(Math.Abs(readNum - 1)) Then
            Recdata_correct = True
        ElseIf (CalibrationValue = 256 - data_buf(Math.Abs(data_buf(0) - 1))) Then
            Recdata_correct = True
            If data_buf(0) > 20 Then
                ReadBack_En = True
            Else
                ReadBack_En = False
            End If
        Else
            Recdata_correct = False
        End If

        ' Moves the offset forward so the next chunk is appended after this one.
        Recdata_count = Recdata_count + readNum


    End Sub

    ''' <summary>
    ''' 将发送样本数生成的发送指令加入发送缓冲区
    ''' </summary>
    ''' <param name="length">发送指令中表示长度的字符</param>
    ''' <param name="Command">发送指令中表示命令的字符</param>
    Sub Sendcommand(ByVal length As Byte, ByVal Command As Byte)
        Dim i As Integer
        Dim checkSum As Integer
        On Error Resume Next
        ' While this is True, Timer_ReadBack_Tick does not start another status request.
        Windowset_Flag = True
        ' Frame layout: length, &HAB, command, then payload that the caller placed from index 3.
        ' For length 8, command &HA and zero payload, the sum is 8+171+10 = 189, so senddata(7) =
        ' 67.
        senddata(0) = length
        senddata(1) = &HAB
        senddata(2) = Command
        For i = 0 To length - 2
            checkSum = checkSum + senddata(i)
        Next
        checkSum = checkSum Mod 256
        If checkSum = 0 Then
            senddata(length - 1) = 0
        Else
            senddata(length - 1) = 256 - checkSum
        End If
        Timer_ReadBack.Stop()

        ' The reply parser starts again from data_buf(0) with an empty checksum, before the frame
        ' goes out, so a quick reply is not parsed at the old offset and then cut off.
        Recdata_count = 0
        CalibrationValue = 0

        ' The frame is written only if the port is open and its output buffer is empty. Otherwise
        ' this serial send is dropped and Timer2 is stopped.
        If (SerialPort1.IsOpen AndAlso SerialPort1.BytesToWrite = 0) Then
            SerialPort1.Write(senddata, 0, length)
            ' Each serial write arms Timer1 for 3000 ms.
            Timer1.Interval = 3000
            Timer1.Enabled = True
        Else
            Timer2.Enabled = False
        End If

        Timer_ReadBack.Start()
        Windowset_Flag = False

        ' The same frame also goes to TCP, whatever happened on the serial side.
        TCP_Send(length, Command)
    End Sub

    ''' <summary>
    ''' Asks the device for its status frame (command &amp;HA, no payload).
    ''' </summary>
    Public Sub ReadBack_Info()
        ' Bytes 3 to 6 form the zeroed payload of an 8-byte frame, and Sendcommand writes the
        ' checksum into byte 7.
        senddata(3) = 0
        senddata(4) = 0
        senddata(5) = 0
        senddata(6) = 0
        Sendcommand(8, &HA)
    End Sub

    Private Sub Timer_ReadBack_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_ReadBack.Tick
        ' Error 57 (device I/O error) left in Err stops the polling for good.
        If Err.Number = 57 Then
            Timer_ReadBack.Enabled = False
        ElseIf SerialPort1.IsOpen = True AndAlso Recdata_Completed AndAlso Windowset_Flag = False AndAlso Auto_ReadBack Then
            ReadBack_Info()

            ' ActiveChannel runs 0, 1, 2, 3 and wraps, so after 3 it shows ImageList1 image 0
            ' again.
            ActiveChannel = ActiveChannel + 1
            If ActiveChannel > 3 Then
                ActiveChannel = 0
            End If

            PictureBox10.Image = ImageList1.Images(ActiveChannel)

        End If
        ' The TCP branch does not wait for Recdata_Completed. When both links are up, one tick
        ' sends two requests and moves ActiveChannel forward by two.
        If ClientSocket.Connected = True AndAlso Windowset_Flag = False AndAlso Auto_ReadBack Then
            ReadBack_Info()
            ActiveChannel = ActiveChannel + 1
            If ActiveChannel > 3 Then
                ActiveChannel = 0
            End If

            PictureBox10.Image = ImageList1.Images(ActiveChannel)

        End If
    End Sub
End Class
