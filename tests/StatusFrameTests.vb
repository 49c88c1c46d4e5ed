Imports System.Drawing
Imports SpliceProcessorContorller.My

''' <summary>
''' The window-thread side of the receivers: what a received frame does to the window's state.
''' </summary>
Public Class StatusFrameTests
    ''' <summary>
    ''' The first 100 bytes of data_buf are zeroed so bytes from an earlier, longer frame cannot
    ''' leak into this one. The frame goes to the start, both flags are raised, and then a tick of
    ''' Timer_ReadBack_Active is raised by hand.
    ''' </summary>
    Private Sub Receive(ByVal frame As Byte())
        Array.Clear(Main.data_buf, 0, 100)
        frame.CopyTo(Main.data_buf, 0)
        Main.Recdata_correct = True
        Main.ReadBack_En = True
        Raise(Main.Timer_ReadBack_Active, "OnTick")
    End Sub

    <Fact>
    Public Sub Each_field_lands_in_its_place_and_a_short_frame_is_ignored()
        Main.First_load_A = False : Main.First_load_B = False : Main.First_load_C = False : Main.First_load_D = False
        Main.Brightness = 0
        ' Byte 0 gives the length. A 3-byte frame must leave Brightness alone, yet ReadBack_En is
        ' still cleared.
        Receive(New Byte() {3, &HC, &HF1})
        Assert.Equal(0, Main.Brightness)
        Assert.False(Main.ReadBack_En)

        ' With byte i holding i, each field must equal the index it is read from. Two-byte values
        ' are high then low; for example, bytes 57 and 58 give 57 × 256 + 58 = 14650.
        Dim frame(93) As Byte
        For i As Integer = 1 To 93
            frame(i) = CByte(i)
        Next
        frame(0) = 94
        Receive(frame)

        Assert.Equal({2, 3, 4, 4, 5, 6, 7, 8, 9, 10}, {Main.Brightness, Main.Splice_mode, Main.LayerIndex, Main.Change_output_Channel,
            Main.Change_input_Source, Main.CH1_Src, Main.CH2_Src, Main.CH3_Src, Main.CH4_Src, Main.Change_input_OLD_state}.Select(Function(b) CInt(b)))
        Assert.Equal({11, 12, 13, 14, 15, 16, 17, 18, 19, 20}, {Main.Change_Preset1_state, Main.Change_Preset2_state, Main.Change_Preset3_state,
            Main.Change_Preset4_state, Main.Change_Preset5_state, Main.Change_Preset6_state, Main.Change_Preset7_state,
            Main.Change_Preset8_state, Main.Change_Preset9_state, Main.Change_Preset10_state}.Select(Function(b) CInt(b)))
        Assert.Equal({21, 22, 23, 24}, {Main.OutputResolution, Main.Change_Black_state, Main.Change_Callsource_state, Main.PresetNum_ReadBack}.Select(Function(b) CInt(b)))
        Assert.Equal({57 * 256 + 58, 59 * 256 + 60, 61 * 256 + 62, 63 * 256 + 64}, {Main.splice_1_TRUE_Hstart, Main.splice_1_TRUEwidth, Main.splice_1_TRUE_Vstart, Main.splice_1_TRUEheight})
        Assert.Equal({65 * 256 + 66, 75 * 256 + 76, 85 * 256 + 86, 87 * 256 + 88}, {Main.splice_2_TRUE_Hstart, Main.splice_3_TRUEwidth, Main.splice_4_TRUE_Vstart, Main.splice_4_TRUEheight})
        ' The totals equal the fourth output's start plus size: 20818 + 21332 = 42150 across, and
        ' 21846 + 22360 = 44206 down.
        Assert.Equal(81 * 256 + 82 + 83 * 256 + 84, Main.splice_all_TRUE_Htotal)
        Assert.Equal(85 * 256 + 86 + 87 * 256 + 88, Main.splice_all_TRUE_Vtotal)
        Assert.True(Main.Change_ONOFF_state_A AndAlso Main.Change_ONOFF_state_B AndAlso Main.Change_ONOFF_state_C AndAlso Main.Change_ONOFF_state_D)
        Assert.False(Main.ReadBack_En)
    End Sub

    <Fact>
    Public Sub A_layer_window_asked_for_opens_while_on_and_closes_while_off()
        ' Layer windows left by earlier tests are closed so the counts below start from none.
        For Each open As Form In Main.图层设置.Controls.OfType(Of Form)().ToList()
            open.Close()
        Next
        Main.splice_all_TRUE_Htotal = 0
        Dim frame(93) As Byte
        frame(0) = 94
        ' Bytes 25 to 32 are four big-endian values, 100, 800, 50 and 400. With both ratios at 2
        ' they become the bounds (50, 25, 400, 200). Byte 89 at 1 asks for the layer on.
        frame(25) = 0 : frame(26) = 100 : frame(27) = 3 : frame(28) = 32 : frame(29) = 0 : frame(30) = 50 : frame(31) = 1 : frame(32) = 144
        frame(89) = 1 : frame(91) = 1

        ' With a ratio of 0, no window opens and First_load_A stays raised.
        Main.MainWindow_WidthRatio = 0
        Main.First_load_A = True
        Receive(frame)
        Assert.True(Main.First_load_A)
        Assert.Empty(Main.图层设置.Controls.OfType(Of Form)())

        Main.MainWindow_WidthRatio = 2 : Main.MainWindow_HeightRatio = 2
        Main.First_load_C = False
        Receive(frame)
        Assert.False(Main.First_load_A)
        Dim a As OutputWindow = MyProject.Forms.OutputWindow
        Assert.Equal(New Rectangle(50, 25, 400, 200), a.Bounds)
        Assert.Equal({"OutputWindow"}, Main.图层设置.Controls.OfType(Of Form)().Select(Function(f) f.Name))

        ' Byte 89 at 0 must dispose the open window. Setting it back to 1 builds a new instance,
        ' parented to 图层设置, at the same bounds.
        frame(89) = 0
        Main.First_load_A = True
        Receive(frame)
        Assert.True(a.IsDisposed)
        Assert.Empty(Main.图层设置.Controls.OfType(Of Form)())

        frame(89) = 1
        Main.First_load_A = True
        Receive(frame)
        Assert.NotSame(a, MyProject.Forms.OutputWindow)
        Assert.Same(Main.图层设置, MyProject.Forms.OutputWindow.Parent)
        Assert.Equal(New Rectangle(50, 25, 400, 200), MyProject.Forms.OutputWindow.Bounds)
    End Sub

    <Fact>
    Public Sub A_new_wall_places_the_windows_with_its_own_ratios()
        Main.splice_all_TRUE_Htotal = 3840 : Main.splice_all_TRUE_Vtotal = 2160
        Raise(Main.Timer_Pull, "OnTick")
        ' 4X1: four 1920x1080 outputs stacked, layer A over all of them.
        Dim frame(93) As Byte
        frame(0) = 94
        For output As Integer = 0 To 3
            frame(59 + 8 * output) = 7 : frame(60 + 8 * output) = 128
            ' Each vertical start is split into high and low byte; for example, output 3 gives
            ' 3240 as 12 and 168. Widths 7, 128 make 1920 and heights 4, 56 make 1080.
            frame(61 + 8 * output) = (output * 1080) \ 256 : frame(62 + 8 * output) = (output * 1080) Mod 256
            frame(63 + 8 * output) = 4 : frame(64 + 8 * output) = 56
        Next
        ' Layer A is 1920 wide and 4320 high, covering the whole stack.
        frame(27) = 7 : frame(28) = 128 : frame(31) = 16 : frame(32) = 224
        frame(89) = 1
        Main.First_load_A = True
        Receive(frame)
        ' The totals become 1920 × 4320, so the panel must take that aspect within a pixel, and
        ' the layer window must fill it.
        Assert.Equal(Main.Panel1.Height * 1920 \ 4320, Main.Panel1.Width, 1.0)
        Assert.Equal(New Rectangle(0, 0, Main.Panel1.Width, Main.Panel1.Height), MyProject.Forms.OutputWindow.Bounds)
    End Sub
End Class
