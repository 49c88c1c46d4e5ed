''' <summary>
''' Link dialog: chooses serial or network, opens or closes the link, reads back the device
''' state and sends the WiFi name and password. It only hides on close, so its fields stay.
''' </summary>
Public Class Connect
    ''' <summary>
    ''' True for the serial link, False for the network; saved as [Comsetting] TCP_Serial_SW.
    ''' </summary>
    Public TCP_Serial_SW As Boolean

    ''' <summary>
    ''' Copies the shared Auto_ReadBack flag into the check box; if the value differs,
    ''' CheckedChanged runs and writes that same value back to default.ini.
    ''' </summary>
    Private Sub Connect_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CheckBox1.Checked = mainwindows.Auto_ReadBack
    End Sub

    Private Sub Connect_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' Only a user close is turned into a hide, so the form keeps its fields and can be shown
        ' again; any other close reason lets the form close.
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Me.Hide()
        End If
    End Sub

    ''' <summary>
    ''' Both radio buttons raise this handler, but only RadioButton1 is read: checked means serial,
    ''' unchecked means network.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged, RadioButton3.CheckedChanged
        TCP_Serial_SW = RadioButton1.Checked
        Serial_TCP_Switch()
    End Sub

    ''' <summary>
    ''' Enables the controls of the chosen link and saves the choice.
    ''' </summary>
    Public Sub Serial_TCP_Switch()
        ' The port list stays locked while the serial port is open, because an open SerialPort
        ' does not accept a new PortName.
        ComboBox1.Enabled = TCP_Serial_SW AndAlso Not mainwindows.SerialPort1.IsOpen
        TextBox11.Enabled = Not TCP_Serial_SW
        TextBox1.Enabled = Not TCP_Serial_SW
        mainwindows.WriteINI("Comsetting", "TCP_Serial_SW", If(TCP_Serial_SW, "1", "0"), ".\default.ini")
    End Sub

    ''' <summary>
    ''' Connects to TextBox11:TextBox1, saves both and starts the receiving thread.
    ''' </summary>
    Public Sub Socket_Connect()
        Try
            ' A closed socket cannot connect again, so a new TCP socket is made whenever the
            ' current one is not connected.
            If Not mainwindows.ClientSocket.Connected Then
                mainwindows.ClientSocket = New Net.Sockets.Socket(Net.Sockets.AddressFamily.InterNetwork, Net.Sockets.SocketType.Stream, Net.Sockets.ProtocolType.Tcp)
            End If
            ' A port text that is not a number makes CInt throw, so it goes to the Catch like a
            ' refused connection: progress 0 and a notice.
            mainwindows.ClientSocket.Connect(TextBox11.Text, CInt(TextBox1.Text))
            mainwindows.WriteINI("Comsetting", "IP_Add", TextBox11.Text, ".\default.ini")
            mainwindows.WriteINI("Comsetting", "IP_Port", TextBox1.Text, ".\default.ini")
            ' The receiver starts only after a successful connect. As a background thread, it does
            ' not keep the process alive on exit.
            mainwindows.ReceiveThread = New Threading.Thread(AddressOf mainwindows.TCP_Receive)
            mainwindows.ReceiveThread.IsBackground = True
            mainwindows.ReceiveThread.Start()
            ProgressBar1.Value = 100
            打开端口.Text = mainwindows.GetINI(mainwindows.Language, "关闭", "N/A", ".\default.ini")
        Catch ex As Exception
            ProgressBar1.Value = 0
            mainwindows.MsgBoard_Notice(mainwindows.GetINI(mainwindows.Language, "设备连接错误，请检查通信！", "N/A", ".\default.ini"))
        End Try
    End Sub

    Private Sub 打开端口_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 打开端口.Click
        If TCP_Serial_SW Then
            Try
                If mainwindows.SerialPort1.IsOpen Then
                    mainwindows.SerialPort1.Close()
                Else
                    mainwindows.SerialPort1.PortName = ComboBox1.Text
                    mainwindows.SerialPort1.Open()
                    ' The list index is saved, not the port name; with no list item selected, it
                    ' is -1.
                    mainwindows.WriteINI("Comsetting", "comset1", ComboBox1.SelectedIndex, ".\default.ini")
                End If
            Catch ex As Exception
                mainwindows.MsgBoard_Notice(mainwindows.GetINI(mainwindows.Language, "设备连接错误，请检查通信！", "N/A", ".\default.ini"))
            End Try
            ' The bar and the combo box are set from IsOpen after the Try, so they show the real
            ' port state even when Open or Close threw.
            ProgressBar1.Value = If(mainwindows.SerialPort1.IsOpen, 100, 0)
            ComboBox1.Enabled = Not mainwindows.SerialPort1.IsOpen
            mainwindows.Screen_TabLoad()
        ElseIf mainwindows.ClientSocket.Connected Then
            ' Closing the socket makes Connected False, which ends the TCP_Receive loop.
            mainwindows.ClientSocket.Shutdown(Net.Sockets.SocketShutdown.Both)
            mainwindows.ClientSocket.Close()
            ProgressBar1.Value = 0
            打开端口.Text = mainwindows.GetINI(mainwindows.Language, "打开", "N/A", ".\default.ini")
        Else
            Socket_Connect()
        End If
    End Sub

    Private Sub ReadBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadBack.Click
        mainwindows.ReadBack_Info()
        mainwindows.LayersReload()
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' Saved as 1 or 0, the same form as TCP_Serial_SW.
        mainwindows.Auto_ReadBack = CheckBox1.Checked
        mainwindows.WriteINI("Comsetting", "Auto_ReadBack", If(CheckBox1.Checked, "1", "0"), ".\default.ini")
    End Sub

    ''' <summary>
    ''' Sends the WiFi name and password (command &amp;H11): name bytes, 0, password bytes.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If TextBox2.TextLength = 0 Then
            mainwindows.MsgBoard_Notice(mainwindows.GetINI(mainwindows.Language, "WIFI名称不能为空", "N/A", ".\default.ini"))
            Exit Sub
        End If
        ' Example: name "ab" and password "12" give 61 62 00 31 32, which goes into senddata(3) to
        ' (7). Length 4 + 5 = 9 counts the 3 header bytes and the checksum, as in TCP_Send.
        ' senddata must hold 3 + payload.Count elements, or CopyTo throws.
        Dim payload As New List(Of Byte)(System.Text.Encoding.UTF8.GetBytes(TextBox2.Text))
        payload.Add(0)
        payload.AddRange(System.Text.Encoding.UTF8.GetBytes(TextBox3.Text))
        payload.CopyTo(mainwindows.senddata, 3)
        mainwindows.Sendcommand(4 + payload.Count, &H11)
    End Sub
End Class
