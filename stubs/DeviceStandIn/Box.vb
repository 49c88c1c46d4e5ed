' Stand-in for the splice processor hardware (no real box is to be had here). It listens on
' 127.0.0.1, checks each frame's checksum, keeps the box's state as the 94-byte status frame the
' program reads back, changes it for every command, answers the acknowledgement (3, &HC, &HF1)
' or, for the read-back request, the status frame, and prints one line per frame it takes.
Imports System.Net
Imports System.Net.Sockets

Public Module Program
    Public Sub Main(ByVal args As String())
        Dim listener As New TcpListener(IPAddress.Loopback, If(args.Length > 0, CInt(args(0)), 866))
        listener.Start()
        Console.WriteLine("splice processor stand-in listening on " & listener.LocalEndpoint.ToString())
        Call New Box().Serve(listener)
    End Sub
End Module

''' <summary>
''' The box. Status frame: 2 brightness, 3 splice layout, 4 selected layer, 5 its source, 6-9
''' sources of layers A-D, 10 source or 9 while BLACK, 11-20 saved presets, 21 resolution, 22
''' BLACK, 23 recall switches sources, 24 last recalled preset (15 none), 25-56 layers A-D and
''' 57-88 wall outputs 1-4 as Hstart, Width, Vstart, Height (two bytes each, high first), 89-92
''' layers on, 93 checksum.
''' </summary>
Public Class Box
    Public ReadOnly State(93) As Byte
    Public ReadOnly Black(3), Freeze(3), Rotation(3) As Byte
    Public FadeTime, KeyLock As Byte
    Public WifiName, WifiPassword As String
    Private ReadOnly Presets(9)() As Byte
    Private Const W As Integer = 1920, H As Integer = 1080

    Public Sub New()
        Reset()
    End Sub

    Private Sub Reset()
        Array.Clear(State, 0, State.Length)
        Array.Clear(Black, 0, 4) : Array.Clear(Freeze, 0, 4) : Array.Clear(Rotation, 0, 4)
        Array.Clear(Presets, 0, 10)
        State(2) = 50 : State(21) = 4 : State(24) = 15
        For layer As Integer = 0 To 3
            State(6 + layer) = 4
        Next
        SetLayout(7)
        ApplyLayerLayout(5)
        ApplyLayerLayout(0)
    End Sub

    ''' <summary>Accepts one program at a time and answers its frames until it disconnects.</summary>
    Public Sub Serve(ByVal listener As TcpListener)
        Do
            Using client As Socket = listener.AcceptSocket()
                Try
                    Do
                        Dim frame As Byte() = ReadFrame(client)
                        If frame Is Nothing Then Exit Do
                        Dim answer As Byte() = Take(frame)
                        If answer IsNot Nothing Then client.Send(answer)
                    Loop
                Catch ex As SocketException
                End Try
            End Using
        Loop
    End Sub

    Private Shared Function ReadFrame(ByVal client As Socket) As Byte()
        Dim frame(0) As Byte
        If client.Receive(frame) = 0 Then Return Nothing
        ReDim Preserve frame(Math.Max(frame(0), 1) - 1)
        Dim got As Integer = 1
        While got < frame.Length
            Dim n As Integer = client.Receive(frame, got, frame.Length - got, SocketFlags.None)
            If n = 0 Then Return Nothing
            got += n
        End While
        Return frame
    End Function

    ''' <summary>Applies one frame and returns the answer, or Nothing for a frame that is refused.</summary>
    Public Function Take(ByVal frame As Byte()) As Byte()
        SyncLock State
            If frame.Length < 4 OrElse frame(1) <> &HAB OrElse frame.Sum(Function(b) CInt(b)) Mod 256 <> 0 Then
                Console.WriteLine("refused frame: " & BitConverter.ToString(frame))
                Return Nothing
            End If
            Dim cmd As Byte = frame(2)
            Dim p As Byte() = frame.Skip(3).Take(frame.Length - 4).Concat(New Byte(8) {}).ToArray()
            Console.WriteLine("cmd {0:X2} {1,-14} {2}", cmd, Name(cmd), BitConverter.ToString(frame, 3, frame.Length - 4))
            Dim layer As Integer = p(0) And 3
            Select Case cmd
                Case 0
                    Dim slot As Integer = p(2) Mod 10
                    Select Case p(1)
                        Case 0
                            Presets(slot) = CType(State.Clone(), Byte())
                            State(11 + slot) = 1
                        Case 1
                            If Presets(slot) IsNot Nothing Then
                                Dim sources As Byte() = State.Skip(6).Take(4).ToArray()
                                Array.Copy(Presets(slot), 25, State, 25, 32)
                                Array.Copy(Presets(slot), 89, State, 89, 4)
                                If p(3) = 1 Then Array.Copy(Presets(slot), 6, State, 6, 4) Else sources.CopyTo(State, 6)
                                State(24) = CByte(slot)
                            End If
                        Case 2
                            Presets(slot) = Nothing
                            State(11 + slot) = 0
                            If State(24) = slot Then State(24) = 15
                    End Select
                Case 1
                    State(4) = CByte(layer)
                Case 2
                    State(6 + State(4)) = p(1)
                Case 3
                    If p(1) = 1 Then Black(layer) = Black(layer) Xor 1 Else Freeze(layer) = Freeze(layer) Xor 1
                Case 4
                    SetRect(25 + layer * 8, Word(p, 1), Word(p, 3), Word(p, 5), Word(p, 7))
                Case 5
                    SetLayout(p(0))
                Case 6
                    Rotation(layer) = If(p(1) = 0, CByte(Rotation(layer) Mod 6 + 1), p(1))
                Case 7
                    State(21) = p(0)
                Case 8
                    State(2) = p(1)
                Case 9
                    SetSpliceValue(p(0) And 3, p(1), Word(p, 2))
                Case &HA
                    Return Status()
                Case &HB
                    State(23) = State(23) Xor CByte(1)
                Case &HC
                    State(89 + layer) = If(p(1) = 0, State(89 + layer) Xor CByte(1), If(p(1) = 1, CByte(1), CByte(0)))
                Case &HD
                    KeyLock = KeyLock Xor CByte(1)
                Case &HE
                    Reset()
                Case &HF
                    ApplyLayerLayout(p(0))
                Case &H10
                    FadeTime = p(0)
                Case &H11
                    Dim bytes As Byte() = frame.Skip(3).Take(frame.Length - 4).ToArray()
                    Dim zero As Integer = Array.IndexOf(bytes, CByte(0))
                    If zero < 0 Then zero = bytes.Length
                    WifiName = Text.Encoding.UTF8.GetString(bytes, 0, zero)
                    WifiPassword = Text.Encoding.UTF8.GetString(bytes, Math.Min(zero + 1, bytes.Length), Math.Max(bytes.Length - zero - 1, 0))
            End Select
            Return New Byte() {3, &HC, &HF1}
        End SyncLock
    End Function

    ''' <summary>The status frame computed from the state.</summary>
    Public Function Status() As Byte()
        Dim frame As Byte() = CType(State.Clone(), Byte())
        frame(0) = 94
        frame(1) = &HC
        frame(5) = State(6 + State(4))
        frame(22) = Black(State(4))
        frame(10) = If(frame(22) = 1, CByte(9), frame(5))
        frame(93) = CByte((256 - frame.Take(93).Sum(Function(b) CInt(b)) Mod 256) Mod 256)
        Return frame
    End Function

    Private Shared Function Word(ByVal p As Byte(), ByVal i As Integer) As Integer
        Return p(i) * 256 + p(i + 1)
    End Function

    Private Sub SetRect(ByVal at As Integer, ByVal hstart As Integer, ByVal vstart As Integer, ByVal width As Integer, ByVal height As Integer)
        Dim values As Integer() = {hstart, width, vstart, height}
        For i As Integer = 0 To 3
            State(at + i * 2) = CByte(values(i) \ 256 And 255)
            State(at + i * 2 + 1) = CByte(values(i) And 255)
        Next
    End Sub

    ''' <summary>Columns and rows of the wall for splice layouts 1-7 (1X4, 4X1, 1X3, 3X1, 1X2, 2X1, 2X2).</summary>
    Private Shared ReadOnly Grid As Integer(,) = {{1, 1}, {4, 1}, {1, 4}, {3, 1}, {1, 3}, {2, 1}, {1, 2}, {2, 2}}

    ''' <summary>Places the wall outputs of a splice layout, each 1920x1080; unused outputs are empty.</summary>
    Private Sub SetLayout(ByVal layout As Byte)
        If layout < 1 OrElse layout > 7 Then Return
        State(3) = layout
        Dim cols As Integer = Grid(layout, 0), rows As Integer = Grid(layout, 1)
        For output As Integer = 0 To 3
            If output < cols * rows Then
                SetRect(57 + output * 8, (output Mod cols) * W, (output \ cols) * H, W, H)
            Else
                SetRect(57 + output * 8, 0, 0, 0, 0)
            End If
        Next
    End Sub

    ''' <summary>Splice value b4: 0 Hstart, 1 Vstart of one output; 4 Htotal, 5 Vtotal share out the wall's size.</summary>
    Private Sub SetSpliceValue(ByVal output As Integer, ByVal field As Byte, ByVal value As Integer)
        Dim cols As Integer = Grid(State(3), 0), rows As Integer = Grid(State(3), 1)
        Select Case field
            Case 0, 1
                Dim at As Integer = 57 + output * 8 + field * 4
                State(at) = CByte(value \ 256 And 255) : State(at + 1) = CByte(value And 255)
            Case 4, 5
                For o As Integer = 0 To cols * rows - 1
                    Dim at As Integer = 57 + o * 8 + If(field = 4, 2, 6)
                    Dim size As Integer = value \ If(field = 4, cols, rows)
                    State(at) = CByte(size \ 256 And 255) : State(at + 1) = CByte(size And 255)
                Next
        End Select
    End Sub

    ''' <summary>
    ''' Layer layouts 0-7: single, left/right, top/bottom, one main and two beside it, the same
    ''' mirrored, 2x2, one main and three beside it, three stacked (B and C over a full A). Each
    ''' entry is Hstart, Vstart, Width, Height in quarters of the wall; layers not used go off.
    ''' </summary>
    Private Shared ReadOnly Layouts As Integer()()() = {
        ({({0, 0, 4, 4})}),
        ({({0, 0, 2, 4}), ({2, 0, 2, 4})}),
        ({({0, 0, 4, 2}), ({0, 2, 4, 2})}),
        ({({0, 0, 2, 4}), ({2, 0, 2, 2}), ({2, 2, 2, 2})}),
        ({({2, 0, 2, 4}), ({0, 0, 2, 2}), ({0, 2, 2, 2})}),
        ({({0, 0, 2, 2}), ({2, 0, 2, 2}), ({0, 2, 2, 2}), ({2, 2, 2, 2})}),
        ({({0, 0, 2, 4}), ({2, 0, 2, 1}), ({2, 1, 2, 1}), ({2, 2, 2, 2})}),
        ({({0, 0, 4, 4}), ({2, 0, 2, 2}), ({2, 2, 2, 2})})}

    Private Sub ApplyLayerLayout(ByVal layout As Byte)
        If layout > 7 Then Return
        Dim wallW As Integer = 0, wallH As Integer = 0
        For output As Integer = 0 To 3
            wallW = Math.Max(wallW, Word(State, 57 + output * 8) + Word(State, 59 + output * 8))
            wallH = Math.Max(wallH, Word(State, 61 + output * 8) + Word(State, 63 + output * 8))
        Next
        Dim rects As Integer()() = Layouts(layout)
        For layer As Integer = 0 To 3
            If layer < rects.Length Then
                Dim r As Integer() = rects(layer)
                SetRect(25 + layer * 8, r(0) * wallW \ 4, r(1) * wallH \ 4, r(2) * wallW \ 4, r(3) * wallH \ 4)
            End If
            State(89 + layer) = If(layer < rects.Length, CByte(1), CByte(0))
        Next
    End Sub

    Private Shared Function Name(ByVal cmd As Byte) As String
        Dim names As String() = {"preset", "select layer", "source", "black/freeze", "layer window", "splice layout", "rotate/flip",
            "resolution", "brightness", "splice value", "read back", "recall sources", "layer on/off", "key lock", "reset",
            "layer layout", "fade time", "wifi"}
        Return If(cmd < names.Length, names(cmd), "unknown")
    End Function
End Class
