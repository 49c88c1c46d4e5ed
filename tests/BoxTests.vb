Imports System.ComponentModel
Imports System.Drawing
Imports SpliceProcessorContorller.My

''' <summary>
''' The jobs of the window end to end over TCP against the device stand-in.
''' </summary>
Public Class BoxTests
    Inherits LinkTests

    Private Shared Function Word(ByVal state As Byte(), ByVal i As Integer) As Integer
        Return state(i) * 256 + state(i + 1)
    End Function

    <Fact>
    Public Sub The_window_shows_the_box_state_once_connected()
        ConnectBox()
        Assert.Equal(Color.Coral, Main.Button13.BackColor)
        Assert.Equal(Color.Coral, Main.Button6.BackColor)
        ' The 2x2 wall is two 1920x1080 outputs each way, 3840x2160, so the panel keeps that
        ' aspect; the tolerance of 1.0 absorbs integer rounding.
        Assert.Equal(Main.Panel1.Width * 2160 \ 3840, Main.Panel1.Height, 1.0)
        Dim a As OutputWindow = MyProject.Forms.OutputWindow
        Assert.Same(Main.图层设置, a.Parent)
        ' Layer layout 0 gives A the whole wall, so its window fills the panel.
        Assert.Equal(New Rectangle(0, 0, Main.Panel1.Width, Main.Panel1.Height), a.Bounds)
    End Sub

    <Fact>
    Public Sub Source_buttons_switch_the_selected_layer_and_are_refused_in_BLACK()
        Dim box As DeviceStandIn.Box = ConnectBox()
        ' The source command writes State(6 + selected layer); with A selected, byte 6 goes from 4
        ' to 3.
        Click(Main.Button2)
        ReadBack()
        Assert.Equal(3, box.State(6))
        Assert.Equal(Color.Coral, Main.Button2.BackColor)

        Click(MyProject.Forms.OutputWindow.BLACKToolStripMenuItem)
        ReadBack()
        ' While BLACK is on, the status frame's byte 10 reads 9 instead of the source, and the
        ' window keeps that value here.
        Assert.Equal(9, Main.Change_input_OLD_state)
        Assert.Equal(Text("BLACK模式，请按BLACK键退出BLACK模式"), Answer(DialogResult.OK, Sub() Click(Main.Button12)))
        ReadBack()
        ' The source is still 3, so the refused click changed nothing on the box.
        Assert.Equal(3, box.State(6))
    End Sub

    <Fact>
    Public Sub Layer_buttons_ON_OFF_and_ROTATE_act_on_the_selected_layer()
        Dim box As DeviceStandIn.Box = ConnectBox()
        Click(Main.Button7)
        ReadBack()
        Assert.Equal(1, box.State(4))
        Assert.Equal(Color.Coral, Main.Button7.BackColor)

        Click(Main.Button18)
        ReadBack()
        ' Reset left B off; byte 90 is B's layer-on flag.
        Assert.Equal(1, box.State(90))
        Assert.Equal(Color.LightGreen, Main.Button18.BackColor)
        Assert.False(Main.First_load_B)
        Assert.Same(Main.图层设置, MyProject.Forms.LayerPreviewForm.Parent)

        Click(Main.Button19)
        ReadBack()
        ' Rotation(1) goes from 0 to 1 whether the frame carries 0, which steps it by Mod 6 + 1,
        ' or 1 directly.
        Assert.Equal(1, box.Rotation(1))
    End Sub

    <Fact>
    Public Sub Presets_are_saved_refused_recalled_and_reported()
        Dim box As DeviceStandIn.Box = ConnectBox()
        Main.预设1.Checked = True
        Click(Main.保存)
        ReadBack()
        ' 预设1 is slot 0; saving copies the whole state and sets its flag, byte 11.
        Assert.Equal(1, box.State(11))
        ' The status frame now marks slot 0 as full, so a second save is refused with a notice.
        Assert.Equal(Text("该位置已有存档，请先擦除！"), Answer(DialogResult.OK, Sub() Click(Main.保存)))

        Click(Main.Button7)
        Click(Main.Button18)
        ReadBack()
        Assert.Equal(1, box.State(90))
        Main.Msgboard.Clear()
        MyProject.Forms.OutputWindow.Left = 100
        Click(Main.调取)
        Assert.True(MyProject.Forms.Msgbox_HJ.Visible)
        ReadBack()
        ' A recall copies the saved layer-on bytes 89-92 back, so B, which was off at save time,
        ' is off again.
        Assert.Equal(0, box.State(90))
        Assert.Contains(Text("调取成功"), Main.Msgboard.Text)
        ' The layer A window moves back to the box's Hstart of 0, undoing the Left of 100.
        Assert.Equal(0, MyProject.Forms.OutputWindow.Left)
        MyProject.Forms.Msgbox_HJ.Close()

        Main.预设5.Checked = True
        Click(Main.调取)
        ' Slot 4 was never saved and its byte 15 stays 0, so the window reports it as empty and
        ' opens no Msgbox_HJ.
        Assert.Contains(Text("此模式为空"), Main.Msgboard.Text)
        Assert.False(MyProject.Forms.Msgbox_HJ.Visible)
    End Sub

    <Fact>
    Public Sub A_recall_switches_the_sources_only_when_asked()
        Dim box As DeviceStandIn.Box = ConnectBox()
        Main.预设2.Checked = True
        Click(Main.保存)
        Click(Main.Button2)
        ReadBack()
        Main.改变信号源.Checked = False
        Click(Main.调取)
        ReadBack()
        ' With the box unchecked, the recall restores the saved layers but keeps the current
        ' sources, so A stays on 3.
        Assert.Equal(3, box.State(6))

        Main.改变信号源.Checked = True
        Click(Main.调取)
        ReadBack()
        Assert.Equal(4, box.State(6))
        MyProject.Forms.Msgbox_HJ.Close()
    End Sub

    <Fact>
    Public Sub A_preset_is_renamed_inline_with_Enter_and_kept_with_Escape()
        Main.Selected_Preset_Channel = 0
        Click(Main.重命名ToolStripMenuItem)
        Assert.Equal(Main.预设1.Text, Main.TextBox1.Text)
        Main.TextBox1.Text = "Stage"
        Raise(Main.TextBox1, "OnKeyDown", New KeyEventArgs(Keys.Enter))
        Assert.Equal("Stage", Main.预设1.Text)
        Assert.Equal("Stage", Main.GetINI("PresetName", "Preset1", "", Ini))

        Click(Main.重命名ToolStripMenuItem)
        Main.TextBox1.Text = "Other"
        Raise(Main.TextBox1, "OnKeyDown", New KeyEventArgs(Keys.Escape))
        Assert.Equal("Stage", Main.预设1.Text)
        ' Puts the INI entry back to 1 so the next run starts from the same value.
        Main.WriteINI("PresetName", "Preset1", "1", Ini)
    End Sub

    <Fact>
    Public Sub Settings_set_resolution_brightness_and_fade_time()
        Dim box As DeviceStandIn.Box = ConnectBox()
        Dim settings As Settings = MyProject.Forms.Settings
        ' Combo index 6 reaches the box as resolution 7, one more than the index.
        settings.ComboBox3.SelectedIndex = 6
        settings.NumericUpDown2.Value = 80
        settings.NumericUpDown1.Value = 1.5D
        ReadBack()
        Assert.Equal({7, 80}, {box.State(21), box.State(2)}.Select(Function(b) CInt(b)))
        ' The fade time of 1.5 arrives as 15, ten times the value shown.
        Assert.Equal(15, box.FadeTime)
        Assert.Equal(7, Main.OutputResolution)

        Click(settings.默认亮度)
        ReadBack()
        ' The default-brightness button sends 50, the same value Reset puts in byte 2.
        Assert.Equal(50, box.State(2))
    End Sub

    <Fact>
    Public Sub The_splice_wizard_sets_the_wall()
        Dim box As DeviceStandIn.Box = ConnectBox()
        Dim resolution As RES_Set = MyProject.Forms.RES_Set
        resolution.Show()
        resolution.ComboBox3.SelectedIndex = 2
        Click(resolution.下一步)
        Assert.True(resolution.IsDisposed)
        Dim leader As SpliceLeader = MyProject.Forms.SpliceLeader
        Assert.True(leader.Visible)

        Click(leader.Button5)
        Click(leader.Button5)
        Click(leader.Button4)
        Click(leader.Button3)
        ReadBack()
        ' Combo index 2 becomes resolution 3, and the wizard's clicks choose splice layout 1.
        Assert.Equal(3, box.State(21))
        Assert.Equal(1, Main.Splice_mode)
        Raise(leader.Timer_ReadSplicedata, "OnTick")
        Assert.True(leader.Panel1.Visible)
        ' Splice layout 1 is four 1920x1080 outputs in one row, so the total width is 7680 and
        ' output B starts at 1920.
        Assert.Equal(4 * 1920, CInt(leader.NumericUpDown2.Value))
        Assert.Equal(1920, CInt(leader.NumericUpDown_HS_B.Value))

        leader.NumericUpDown_HS_B.Value = 2000
        ReadBack()
        ' The splice-value command writes output B's Hstart, and the read back brings 2000 into
        ' the window.
        Assert.Equal(2000, Main.splice_2_TRUE_Hstart)
        Click(leader.上一步)
        Assert.True(leader.Panel2.Visible)
        Click(leader.Button1)
        Assert.True(leader.IsDisposed)
        Assert.True(MyProject.Forms.RES_Set.Visible)
        MyProject.Forms.RES_Set.Close()

        ' Each ending button disposes the wizard, so MyProject.Forms gives a fresh instance on the
        ' next pass.
        For Each ending As Func(Of SpliceLeader, Button) In {Function(f As SpliceLeader) f.完成, Function(f As SpliceLeader) f.取消, Function(f As SpliceLeader) f.Button2}
            Dim wizard As SpliceLeader = MyProject.Forms.SpliceLeader
            wizard.Show()
            Click(ending(wizard))
            Assert.True(wizard.IsDisposed)
        Next
    End Sub

    <Fact>
    Public Sub The_layer_layout_is_chosen_with_the_arrows_and_confirmed()
        Dim box As DeviceStandIn.Box = ConnectBox()
        Dim layout As LayerLayout = MyProject.Forms.LayerLayout
        layout.LayerMode = 0
        layout.Show()
        ' The layout form disables the main window while it is open; confirming with Button4
        ' enables it again.
        Assert.False(Main.Enabled)
        Click(layout.Button1)
        Click(layout.Button1)
        Click(layout.Button3)
        Assert.Equal(1, layout.LayerMode)
        Click(layout.Button4)
        Assert.True(Main.Enabled)
        ' The tick of Timer3 sends the chosen layer layout to the box.
        Raise(Main.Timer3, "OnTick")
        ReadBack()
        ' Layer layout 1 is left/right: A and B on, C and D off.
        Assert.Equal({1, 1, 0, 0}, box.State.Skip(89).Take(4).Select(Function(b) CInt(b)))
        ' B's width is two quarters of the 3840-pixel wall: 2 * 3840 \ 4 = 1920.
        Assert.Equal(1920, Word(box.State, 35))
        ' B starts at the middle of the wall, so its preview window sits at half the panel width.
        Assert.Equal(Main.Panel1.Width \ 2, MyProject.Forms.LayerPreviewForm.Left, 1.0)
    End Sub

    <Fact>
    Public Sub The_poll_reads_back_and_turns_the_indicator_and_a_click_reloads()
        ConnectBox()
        Dim indicator As Image = Main.PictureBox10.Image
        ' With Auto_ReadBack on and Windowset_Flag off, the poll's tick asks for the status;
        ' Auto_ReadBack goes off right after so that no further polls go out.
        Main.Auto_ReadBack = True
        Main.Windowset_Flag = False
        Main.data_buf(0) = 0
        Raise(Main.Timer_ReadBack, "OnTick")
        Main.Auto_ReadBack = False
        Threading.Thread.Sleep(300)
        ' The receiving thread fills data_buf on its own, which is why the test sleeps; 94 is the
        ' status frame's length byte.
        Assert.Equal(94, Main.data_buf(0))
        Assert.NotSame(indicator, Main.PictureBox10.Image)

        Main.First_load_C = False
        Main.data_buf(0) = 0
        Click(Main.PictureBox10)
        Threading.Thread.Sleep(300)
        Assert.Equal(94, Main.data_buf(0))
        Assert.True(Main.First_load_C)
    End Sub

    <Fact>
    Public Sub The_layer_window_menu_boxes_drag_and_close_reach_the_box()
        Dim box As DeviceStandIn.Box = ConnectBox()
        Dim a As OutputWindow = MyProject.Forms.OutputWindow
        Raise(a.ContextMenuStrip_A, "OnOpening", New CancelEventArgs())
        Click(a.HDMI2ToolStripMenuItem)
        Click(a.ToolStripMenuItem3)
        Click(a.FREEZEToolStripMenuItem)
        ReadBack()
        ' HDMI2 puts A on source 5, ToolStripMenuItem3 sets rotation 2, and FREEZE flips A's
        ' freeze flag.
        Assert.Equal({5, 2, 1}, {box.State(6), box.Rotation(0), box.Freeze(0)}.Select(Function(b) CInt(b)))
        Click(a.HorizontalToolStripMenuItem)
        ReadBack()
        Assert.Equal(4, box.Rotation(0))

        a.NumericUpDown_HS_A.Value = 100
        ' The box gets the new Hstart only after the mouse-up and a tick of the send-delay timer.
        Raise(a.NumericUpDown_HS_A, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        Raise(a.发送延迟定时器, "OnTick")
        ReadBack()
        Assert.Equal(100, Word(box.State, 25))

        Raise(a.Panel4, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        a.Top = 10
        Raise(a.Panel4, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        Raise(a.发送延迟定时器, "OnTick")
        ReadBack()
        ' Dragging the window to Top 10 sends a Vstart (bytes 29-30) scaled by
        ' MainWindow_HeightRatio.
        Assert.Equal(CInt(Math.Round(10 * Main.MainWindow_HeightRatio)), Word(box.State, 29))

        ' Reading Handle creates the window's handle before the close button is raised.
        Assert.NotEqual(IntPtr.Zero, a.Handle)
        Click(a.关闭)
        ReadBack()
        Assert.Equal(0, CInt(box.State(89)))
        Assert.False(Main.Change_ONOFF_state_A)
    End Sub
End Class
