Imports System.Drawing
Imports SpliceProcessorContorller.My

''' <summary>
''' The main window's own buttons, menus, timers and canvas, against the device stand-in.
''' </summary>
Public Class KeypadMenuTests
    Inherits LinkTests

    ''' <summary>
    ''' Both state fields are zeroed first so each click is known to switch its mode on. The first
    ''' clicks must light both buttons Coral and, after read-back, set black and freeze of layer 0
    ''' to 1. A second FREEZE click returns both the device value and the window's field to 0.
    ''' </summary>
    <Fact>
    Public Sub BLACK_and_FREEZE_toggle_and_light_their_buttons()
        Dim box As DeviceStandIn.Box = ConnectBox()
        Main.Change_Black_state = 0
        Main.Change_Freeze_state_A = 0
        Click(Main.Button16)
        Click(Main.Button17)
        Assert.Equal(Color.Coral, Main.Button16.BackColor)
        Assert.Equal(Color.Coral, Main.Button17.BackColor)
        ReadBack()
        Assert.Equal({1, 1}, {box.Black(0), box.Freeze(0)}.Select(Function(b) CInt(b)))
        Click(Main.Button17)
        ReadBack()
        Assert.Equal(0, CInt(box.Freeze(0)))
        Assert.Equal(0, CInt(Main.Change_Freeze_state_A))
    End Sub

    ''' <summary>
    ''' Each menu writes a different index: black at 2, freeze at 3 and mirror at rotation 1.
    ''' Mirroring on reads back as 4, and a second click brings it back to 1 and clears
    ''' Change_Mirror_state_B.
    ''' </summary>
    <Fact>
    Public Sub The_keypad_menus_black_freeze_and_mirror_their_layer()
        Dim box As DeviceStandIn.Box = ConnectBox()
        Main.Change_Freeze_state_D = 0
        Main.Change_Mirror_state_B = False
        Click(Main.黑屏ToolStripMenuItem2)
        Click(Main.冻结ToolStripMenuItem3)
        Click(Main.镜像ToolStripMenuItem1)
        ReadBack()
        Assert.Equal({1, 1, 4}, {box.Black(2), box.Freeze(3), box.Rotation(1)}.Select(Function(b) CInt(b)))
        Assert.Equal(1, CInt(Main.Change_Freeze_state_D))
        Click(Main.镜像ToolStripMenuItem1)
        ReadBack()
        Assert.Equal(1, CInt(box.Rotation(1)))
        Assert.False(Main.Change_Mirror_state_B)
    End Sub

    <Fact>
    Public Sub The_change_sources_box_toggles_the_recall_mode()
        ' No start state is set, so the check that state byte 23 becomes 1 relies on the mode
        ' being off before the click.
        Dim box As DeviceStandIn.Box = ConnectBox()
        Click(Main.改变信号源)
        ReadBack()
        Assert.Equal(1, CInt(box.State(23)))
        Assert.True(Main.改变信号源.Checked)
    End Sub

    <Fact>
    Public Sub Erase_asks_first_and_only_Yes_erases()
        ' A preset is saved into slot 3 first so there is something to erase. Answering No leaves
        ' state byte 13 and Change_Preset3_state at 1.
        Dim box As DeviceStandIn.Box = ConnectBox()
        Main.预设3.Checked = True
        Click(Main.保存)
        ReadBack()
        Assert.Equal(Text("确定要擦除吗？"), Answer(DialogResult.No, Sub() Click(Main.清除ToolStripMenuItem)))
        ReadBack()
        Assert.Equal(1, CInt(box.State(13)))
        Assert.Equal(1, CInt(Main.Change_Preset3_state))

        Answer(DialogResult.Yes, Sub() Click(Main.擦除))
        ' This is checked before ReadBack, so the window clears its own field rather than learning
        ' the value from the device.
        Assert.Equal(0, CInt(Main.Change_Preset3_state))
        ReadBack()
        Assert.Equal(0, CInt(box.State(13)))
    End Sub

    <Fact>
    Public Sub Reset_asks_first_and_only_Yes_resets()
        Dim box As DeviceStandIn.Box = ConnectBox()
        ' Button2 puts state byte 6 at 3, a known value that a refused reset must keep and an
        ' accepted reset turns into 4.
        Click(Main.Button2)
        Assert.Equal(Text("确定要复位吗？"), Answer(DialogResult.No, Sub() Click(Main.复位)))
        ReadBack()
        Assert.Equal(3, CInt(box.State(6)))

        ' Lowered first so that finding it True afterwards shows the accepted reset raised it.
        Main.First_load_B = False
        Answer(DialogResult.Yes, Sub() Click(Main.复位))
        Assert.True(Main.First_load_B)
        ReadBack()
        Assert.Equal(4, CInt(box.State(6)))
    End Sub

    <Fact>
    Public Sub Key_lock_toggles_with_a_notice()
        Dim box As DeviceStandIn.Box = ConnectBox()
        ' The board is cleared so the notice found can only come from this click. The caret must
        ' end up at the end of the text.
        Main.Msgboard.Clear()
        Click(Main.加锁)
        ReadBack()
        Assert.Equal(1, CInt(box.KeyLock))
        Assert.Contains(Text("按键锁已切换"), Main.Msgboard.Text)
        Assert.Equal(Main.Msgboard.TextLength, Main.Msgboard.SelectionStart)
    End Sub

    <Fact>
    Public Sub The_preset_pick_is_cleared_by_its_timer()
        ' Checking a preset alone must start the timer. One raised tick unchecks it, and its
        ' colour must then differ from SlateGray.
        Main.预设4.Checked = True
        Assert.True(Main.Timer_select_clear.Enabled)
        Raise(Main.Timer_select_clear, "OnTick")
        Assert.False(Main.预设4.Checked)
        Assert.NotEqual(Color.SlateGray, Main.预设4.BackColor)
    End Sub

    <Fact>
    Public Sub Menus_open_settings_the_wizard_and_the_about_box()
        ' Each dialog is closed right after its check. The about box is answered with OK, and its
        ' text must carry the product name and version.
        Click(Main.设置)
        Assert.True(MyProject.Forms.Settings.Visible)
        MyProject.Forms.Settings.Close()
        Click(Main.拼接向导)
        Assert.True(MyProject.Forms.RES_Set.Visible)
        MyProject.Forms.RES_Set.Close()
        Dim about As String = Answer(DialogResult.OK, Sub() Click(Main.关于软件))
        Assert.Contains(MyProject.Application.Info.ProductName, about)
        Assert.Contains(MyProject.Application.Info.Version.ToString(), about)
    End Sub

    <Fact>
    Public Sub Drawing_on_the_canvas_opens_the_selected_layer_there()
        Dim box As DeviceStandIn.Box = ConnectBox()
        ' Button8 picks the layer. A press and release at one point with no move between must
        ' leave state byte 91 at 0.
        Click(Main.Button8)
        Dim left As New MouseEventArgs(MouseButtons.Left, 1, 100, 50, 0)
        Raise(Main.Panel1, "OnMouseDown", left)
        Raise(Main.Panel1, "OnMouseUp", left)
        Assert.Equal(0, CInt(box.State(91)))

        ' A drag from (100, 50) to a release over Panel3 at (200, 40) gives a width of 200 − 100 =
        ' 100, and the expected height runs from y = 50 to the bottom of Panel1.
        Raise(Main.Panel1, "OnMouseDown", left)
        Raise(Main.Panel1, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 150, 80, 0))
        Raise(Main.Panel3, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 200, 40, 0))
        Dim c As OverlayLayerForm = MyProject.Forms.OverlayLayerForm
        Assert.Equal(New Rectangle(100, 50, 100, Main.Panel1.Height - 50), c.Bounds)
        Assert.True(c.AutoSize_SendCommand AndAlso Main.First_load_C)
        ' The window's Load, which turns its layer on, runs only in a shown main window.
        Main.Change_ONOFF_state_C = True
        ' Bytes 41 and 42 read back as high and low byte of round(100 × MainWindow_WidthRatio);
        ' for example, a ratio of 2 gives 200, stored as 0 and 200.
        Raise(c.发送延迟定时器, "OnTick")
        ReadBack()
        Assert.Equal(CInt(Math.Round(100 * Main.MainWindow_WidthRatio)), box.State(41) * 256 + box.State(42))
    End Sub

    <Fact>
    Public Sub A_remark_label_opens_the_box_named_for_the_button_above_it_and_only_confirm_saves()
        Dim labels As Label() = {Main.Label5, Main.Label6, Main.Label7, Main.Label8, Main.Label9, Main.Label10, Main.Label11, Main.Label12,
            Main.Label13, Main.Label14, Main.Label15, Main.Label16}
        Dim buttons As Button() = {Main.Button12, Main.Button11, Main.Button10, Main.Button5, Main.Button13, Main.Button1, Main.Button2, Main.Button3,
            Main.Button6, Main.Button7, Main.Button8, Main.Button9}
        For i As Integer = 0 To 11
            Click(labels(i))
            ' The button is found by matching Left, not by array position, and Single also
            ' requires exactly one button at that Left. The first eight labels take the source
            ' remark text and the last four the layer remark text.
            Dim above As Button = buttons.Single(Function(b) b.Left = labels(i).Left)
            Assert.Equal(above.Text & Text(If(i < 8, "信号源备注", "图层备注")), MyProject.Forms.RenameBox.Label1.Text)
            Click(MyProject.Forms.RenameBox.Button1)
        Next

        ' Three rounds on Label11: Cam7 confirmed with Button2 is saved, Other closed with Button1
        ' is dropped, and an empty text confirmed with Button2 also keeps Cam7, in both the label
        ' and the INI.
        For Each remark As String In {"Cam7", "Other", ""}
            Click(Main.Label11)
            MyProject.Forms.RenameBox.TextBox1.Text = remark
            Click(If(remark = "Other", MyProject.Forms.RenameBox.Button1, MyProject.Forms.RenameBox.Button2))
            Assert.Equal("Cam7", Main.Label11.Text)
            Assert.Equal("Cam7", Main.GetINI("Remarks", "信号源备注7", "", Ini))
        Next
        Click(Main.Label16)
        MyProject.Forms.RenameBox.TextBox1.Text = "Logo"
        Click(MyProject.Forms.RenameBox.Button2)
        Assert.Equal("Logo", Main.Label16.Text)
        Assert.Equal("Logo", Main.GetINI("Remarks", "图层备注4", "", Ini))
    End Sub

    <Fact>
    Public Sub The_SDI_USB_switch_recaptions_and_persists_both_ways()
        ' The language and switch state are forced so the two clicks go SDI to USB and back. Each
        ' step checks both captions and the stored 1 or 0 together.
        Main.Language = "English"
        Main.SDI_USB_SW = False
        Click(Main.切换为USBToolStripMenuItem)
        Assert.Equal({"USB", Text("切换为SDI"), "1"}, {Main.Button3.Text, Main.切换为USBToolStripMenuItem.Text, Main.GetINI("Remarks", "SDI_USB_SW", "", Ini)})
        Click(Main.切换为USBToolStripMenuItem)
        Assert.Equal({"SDI", Text("切换为USB"), "0"}, {Main.Button3.Text, Main.切换为USBToolStripMenuItem.Text, Main.GetINI("Remarks", "SDI_USB_SW", "", Ini)})
    End Sub

    <Fact>
    Public Sub The_keypad_opens_and_closes_centred()
        ' Open means Top 0 and width 1108; closed means Top −180 and width 400. Either way Left ×
        ' 2 + Width must equal the window width within one pixel; for example, a 1500-wide window
        ' gives Left 196 when open.
        Click(Main.Label18)
        Assert.Equal({0, 1108}, {Main.KeyPad.Top, Main.KeyPad.Width})
        Assert.Equal(Main.Width, Main.KeyPad.Left * 2 + Main.KeyPad.Width, 1.0)
        Click(Main.Label19)
        Assert.Equal({-180, 400}, {Main.KeyPad.Top, Main.KeyPad.Width})
        Assert.Equal(Main.Width, Main.KeyPad.Left * 2 + Main.KeyPad.Width, 1.0)
    End Sub

    <Fact>
    Public Sub The_view_menu_flips_top_most_and_maximize_with_their_captions()
        ' Both start states are forced so each pair of clicks is known to switch on, then off,
        ' with the captions following.
        Main.TopMost = False
        Main.WindowState = FormWindowState.Normal
        Click(Main.窗口置顶)
        Click(Main.最大化)
        Assert.True(Main.TopMost)
        Assert.Equal(FormWindowState.Maximized, Main.WindowState)
        Assert.Equal({Text("取消置顶"), Text("还原")}, {Main.窗口置顶.Text, Main.最大化.Text})
        Click(Main.窗口置顶)
        Click(Main.最大化)
        Assert.False(Main.TopMost)
        Assert.Equal(FormWindowState.Normal, Main.WindowState)
        Assert.Equal({Text("窗口置顶"), Text("最大化")}, {Main.窗口置顶.Text, Main.最大化.Text})
    End Sub

    <Fact>
    Public Sub Clearing_the_message_board_restarts_its_numbering()
        ' Two notices are written first so the numbering has moved past 1. After clearing, the
        ' next notice must again start with 1 and a dot and end in CRLF.
        Main.MsgBoard_Notice("one")
        Main.MsgBoard_Notice("two")
        Click(Main.清空ToolStripMenuItem)
        Assert.Equal("", Main.Msgboard.Text)
        Main.MsgBoard_Notice("three")
        Assert.Equal("1.three" & vbCrLf, Main.Msgboard.Text)
    End Sub
End Class
