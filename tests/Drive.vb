Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports SpliceProcessorContorller.My

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program's own default form instances. The tests never show mainwindows (its Load
''' opens a modal box when no COM port exists), and PerformClick does nothing on a control whose
''' form was never shown, so events are raised through the controls' own On... methods.
''' </summary>
Friend Module Drive
    Friend ReadOnly Property Main As mainwindows
        Get
            Return MyProject.Forms.mainwindows
        End Get
    End Property

    Friend Sub Raise(ByVal control As Object, ByVal method As String, Optional ByVal args As EventArgs = Nothing)
        control.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(control, {If(args, EventArgs.Empty)})
    End Sub

    Friend Sub Click(ByVal control As Object)
        Raise(control, "OnClick")
    End Sub

    ''' <summary>
    ''' Opens a loopback listener, points the Connect form at it and opens the network link.
    ''' </summary>
    Friend Function ConnectLoopback() As Socket
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim connect As Connect = MyProject.Forms.Connect
        connect.RadioButton3.Checked = True
        connect.TextBox11.Text = "127.0.0.1"
        connect.TextBox1.Text = CType(listener.LocalEndpoint, IPEndPoint).Port.ToString()
        Main.Auto_ReadBack = False
        Click(connect.打开端口)
        Dim peer As Socket = listener.AcceptSocket()
        listener.Stop()
        peer.ReceiveTimeout = 3000
        Return peer
    End Function

    Friend Sub CloseLink(ByVal peer As Socket)
        If Main.ClientSocket.Connected Then Click(MyProject.Forms.Connect.打开端口)
        peer.Close()
    End Sub

    ''' <summary>
    ''' Reads one frame: its first byte is its length.
    ''' </summary>
    Friend Function ReadFrame(ByVal peer As Socket) As Byte()
        Dim head(0) As Byte
        peer.Receive(head)
        Dim frame(head(0) - 1) As Byte
        frame(0) = head(0)
        Dim got As Integer = 1
        While got < frame.Length
            got += peer.Receive(frame, got, frame.Length - got, SocketFlags.None)
        End While
        Return frame
    End Function
End Module
