Imports System.Net
Imports System.Net.Sockets
Imports SpliceProcessorContorller.My

Public Class ConnectTests
    Inherits LinkTests

    <Fact>
    Public Sub Link_switch_enables_the_chosen_link_and_saves_it()
        ' RadioButton1 picks the serial link and RadioButton3 the network link; each change
        ' enables only that link's fields and stores the choice as TCP_Serial_SW in the INI at
        ' once.
        Dim connect As Connect = MyProject.Forms.Connect
        connect.RadioButton1.Checked = True
        Assert.True(connect.TCP_Serial_SW)
        Assert.True(connect.ComboBox1.Enabled)
        Assert.False(connect.TextBox11.Enabled)
        Assert.Equal("1", Main.GetINI("Comsetting", "TCP_Serial_SW", "", Ini))

        connect.RadioButton3.Checked = True
        Assert.False(connect.TCP_Serial_SW)
        Assert.False(connect.ComboBox1.Enabled)
        Assert.True(connect.TextBox11.Enabled)
        Assert.Equal("0", Main.GetINI("Comsetting", "TCP_Serial_SW", "", Ini))
    End Sub

    <Fact>
    Public Sub Network_link_carries_the_frames_of_the_window()
        Dim connect As Connect = MyProject.Forms.Connect
        ' The test's socket plays the box, so the raw frames the window sends can be read and
        ' compared byte for byte.
        Dim peer As Socket = ConnectLoopback()
        Try
            Assert.Equal(100, connect.ProgressBar1.Value)
            Assert.Equal(connect.TextBox1.Text, Main.GetINI("Comsetting", "IP_Port", "", Ini))

            Main.Change_input_OLD_state = 0
            Click(Main.Button13)
            ' A source frame: length 8, marker &HAB, command 2, and a last byte that brings the
            ' sum to a multiple of 256; 8 + 171 + 2 + 4 = 185, and 185 + &H47 (71) = 256.
            Assert.Equal(New Byte() {8, &HAB, 2, 0, 4, 0, 0, &H47}, ReadFrame(peer))

            Main.First_load_B = False
            Click(connect.ReadBack)
            ' The read-back request is command &HA: 8 + 171 + 10 = 189, and adding &H43 (67) makes
            ' 256.
            Assert.Equal(New Byte() {8, &HAB, &HA, 0, 0, 0, 0, &H43}, ReadFrame(peer))
            Assert.True(Main.First_load_B)

            ' While the link is open, the same button closes it.
            Click(connect.打开端口)
            Assert.False(Main.ClientSocket.Connected)
            Assert.Equal(0, connect.ProgressBar1.Value)
        Finally
            peer.Close()
        End Try
    End Sub

    <Fact>
    Public Sub A_failed_read_is_not_taken_as_a_reply()
        ' A connected datagram socket whose peer has gone holds a datagram and the refusal of the
        ' next send, so its read fails while data waits. TCP on loopback hands queued data over
        ' before a reset, so it cannot fail a read this way.
        Dim peer As New Socket(AddressFamily.InterNetwork, SocketType.Dgram, ProtocolType.Udp)
        peer.Bind(New IPEndPoint(IPAddress.Loopback, 0))
        Dim link As New Socket(AddressFamily.InterNetwork, SocketType.Dgram, ProtocolType.Udp)
        link.Bind(New IPEndPoint(IPAddress.Loopback, 0))
        link.Connect(peer.LocalEndPoint)
        peer.SendTo(New Byte() {3, &HC, &HF1}, link.LocalEndPoint)
        peer.Close()
        link.Send(New Byte() {1})
        Threading.Thread.Sleep(100)
        Dim closed As Socket = Main.ClientSocket
        Main.ClientSocket = link
        ' Both flags are cleared so that only a failed read wrongly taken as a reply could set
        ' them, and the thread must end within three seconds.
        Main.ReadBack_En = False : Main.Recdata_correct = False
        Main.ReceiveThread = New Threading.Thread(AddressOf Main.TCP_Receive)
        Main.ReceiveThread.Start()
        Assert.True(Main.ReceiveThread.Join(3000))
        ' The window's former socket is put back for later tests.
        Main.ClientSocket = closed
        link.Close()
        Assert.False(Main.ReadBack_En OrElse Main.Recdata_correct)
    End Sub

    <Fact>
    Public Sub Refused_connection_posts_a_notice()
        ' The port is taken and released again so that nothing listens on it and the connection is
        ' refused.
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim port As Integer = CType(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()
        Dim connect As Connect = MyProject.Forms.Connect
        connect.TextBox11.Text = "127.0.0.1"
        connect.TextBox1.Text = port.ToString()
        Main.Msgboard.Clear()

        connect.Socket_Connect()

        Assert.Equal(0, connect.ProgressBar1.Value)
        Assert.Contains(Text("设备连接错误，请检查通信！"), Main.Msgboard.Text)
    End Sub

    <Fact>
    Public Sub WiFi_name_and_password_are_sent_and_an_empty_name_is_refused()
        Dim connect As Connect = MyProject.Forms.Connect
        Dim peer As Socket = ConnectLoopback()
        Try
            ' An empty name is refused in the window with a notice; the next frame read is the one
            ' carrying "net".
            connect.TextBox2.Text = ""
            Main.Msgboard.Clear()
            Click(connect.Button1)
            Assert.Contains(Text("WIFI名称不能为空"), Main.Msgboard.Text)

            connect.TextBox2.Text = "net"
            connect.TextBox3.Text = "pw"
            Click(connect.Button1)
            Dim frame As Byte() = ReadFrame(peer)
            Assert.Equal(New Byte() {10, &HAB, &H11, AscW("n"c), AscW("e"c), AscW("t"c), 0, AscW("p"c), AscW("w"c)}, frame.Take(9).ToArray())
            Assert.Equal(0, frame.Sum(Function(b) CInt(b)) Mod 256)
        Finally
            peer.Close()
        End Try
    End Sub
End Class
