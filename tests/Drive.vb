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
    ''' Points the Connect form at a loopback port and opens the network link, closing one left
    ''' open by an earlier test. The periodic poll stays off, so only the test's frames go out.
    ''' </summary>
    Friend Sub OpenLink(ByVal port As Integer)
        Dim connect As Connect = MyProject.Forms.Connect
        connect.RadioButton3.Checked = True
        connect.TextBox11.Text = "127.0.0.1"
        connect.TextBox1.Text = port.ToString()
        Main.Auto_ReadBack = False
        If Main.ClientSocket.Connected Then Click(connect.打开端口)
        Click(connect.打开端口)
    End Sub

    ''' <summary>
    ''' Opens the link to a loopback listener and returns the listener's end.
    ''' </summary>
    Friend Function ConnectLoopback() As Socket
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        OpenLink(CType(listener.LocalEndpoint, IPEndPoint).Port)
        Dim peer As Socket = listener.AcceptSocket()
        listener.Stop()
        peer.ReceiveTimeout = 3000
        Return peer
    End Function

    ''' <summary>
    ''' Starts a device stand-in, opens the link to it and reads its state into the window until
    ''' the layer windows stand where the box says.
    ''' </summary>
    Friend Function ConnectBox() As DeviceStandIn.Box
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim box As New DeviceStandIn.Box()
        Dim serve As New Threading.Thread(Sub() box.Serve(listener))
        serve.IsBackground = True
        serve.Start()
        OpenLink(CType(listener.LocalEndpoint, IPEndPoint).Port)
        Main.LayersReload()
        ReadBack()
        ReadBack()
        Return box
    End Function

    ''' <summary>
    ''' Asks for the status frame, waits for it and lets the window apply it, as its timers do.
    ''' The answer also shows that the box has taken every frame sent before.
    ''' </summary>
    Friend Sub ReadBack()
        Threading.Thread.Sleep(100)
        Main.ReadBack_En = False
        Main.ReadBack_Info()
        Dim deadline As Date = Now.AddSeconds(3)
        Do Until (Main.ReadBack_En AndAlso Main.data_buf(0) = 94) OrElse Now > deadline
            Threading.Thread.Sleep(10)
        Loop
        Raise(Main.Timer_ReadBack_Active, "OnTick")
        Raise(Main.Timer_Pull, "OnTick")
    End Sub

    ''' <summary>
    ''' Runs an action that opens a modal message box, answers the box and returns its text.
    ''' </summary>
    Friend Function Answer(ByVal result As DialogResult, ByVal action As Action) As String
        Dim text As String = Nothing
        Dim watcher As New Threading.Thread(
            Sub()
                Dim deadline As Date = Now.AddSeconds(5)
                Do While text Is Nothing AndAlso Now < deadline
                    Threading.Thread.Sleep(50)
                    Try
                        For Each f As Form In Application.OpenForms
                            If f.GetType().Name = "MessageBoxForm" AndAlso f.Visible Then
                                text = CStr(f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f))
                                f.Invoke(Sub() f.DialogResult = result)
                                Exit For
                            End If
                        Next
                    Catch ex As InvalidOperationException
                    End Try
                Loop
            End Sub)
        watcher.Start()
        action()
        watcher.Join()
        Return text
    End Function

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

''' <summary>
''' Tests that open the link close it afterwards, which ends the program's receiving thread.
''' </summary>
Public MustInherit Class LinkTests
    Implements IDisposable
    Protected Const Ini As String = ".\default.ini"

    ''' <summary>
    ''' A caption or notice in the current language, as the window reads it.
    ''' </summary>
    Protected Shared Function Text(ByVal key As String) As String
        Return Main.GetINI(Main.Language, key, "N/A", Ini)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Main.ClientSocket.Connected Then Click(MyProject.Forms.Connect.打开端口)
    End Sub
End Class
