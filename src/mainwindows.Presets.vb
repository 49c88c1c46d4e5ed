' Drives a device's ten preset slots from the main form: recall, save, selection and renaming,
' plus input-source switching, placement of the four layer windows from received bytes, the
' message board and the help file. Every device command fills senddata(3) to senddata(6) and then
' calls Sendcommand(8, …), with &H0 for preset commands and &H2 for source changes, so the bytes
' must be set before the call. Selected_Preset_Channel, 0 to 9, is the shared state: the preset
' CheckedChanged and MouseDown handlers write it, and recall, save and rename read it, mapping
' index n to control or flag n+1. Preset names persist in .\default.ini.
Imports System.IO.Ports
Imports System.BitConverter
Imports Microsoft.VisualBasic.ApplicationServices
Partial Public Class mainwindows
    Inherits Form

    ''' <summary>
    ''' Recalls the selected slot. The command goes out and PresetSuccess_Flag is cleared before the
    ''' slot's state is looked at, so the Select Case below only chooses between the empty-slot
    ''' notice and showing Msgbox_HJ.
    ''' </summary>
    Private Sub 调取_Click(sender As Object, e As EventArgs) Handles 调取.Click
        ' The dialog's label is filled in before anything is sent, so it already holds the
        ' localized text whenever Msgbox_HJ is shown below.
        Msgbox_HJ.Label1.Text = GetINI(Language, "模式调取中", "N/A", ".\default.ini")
        ' Byte 4 = 1 marks a recall; 保存_Click sends the same layout with 0 in byte 4.
        senddata(3) = &H0
        senddata(4) = &H1
        ' The slot index goes out as it is, 0 to 9, not the 1-based number used in the preset
        ' names and INI keys.
        senddata(5) = Selected_Preset_Channel
        ' CByte of a CheckState gives 0 for Unchecked, 1 for Checked and 2 for Indeterminate, so
        ' the device receives one of those three values.
        senddata(6) = CByte(改变信号源.CheckState)
        Sendcommand(8, &H0)
        ' Cleared only after the send, so anything Sendcommand itself writes to this flag is
        ' overwritten here.
        PresetSuccess_Flag = False
        ' Index n checks Change_Preset(n+1)_state; for example a selected channel of 3 reads
        ' Change_Preset4_state. A state of 0 shows the notice and leaves, any other value shows
        ' the dialog, and an index outside 0 to 9 matches no case, so the command is sent but no
        ' dialog appears.
        Select Case Selected_Preset_Channel
            Case 0
                ' The colon joins Exit Sub to the single-line If, so it runs only for an empty
                ' slot, right after the notice.
                If Change_Preset1_state = 0 Then MsgBoard_Notice(GetINI(Language, "此模式为空", "N/A", ".\default.ini")) : Exit Sub
                Msgbox_HJ.Show()
            Case 1
                If Change_Preset2_state = 0 Then MsgBoard_Notice(GetINI(Language, "此模式为空", "N/A", ".\default.ini")) : Exit Sub
                Msgbox_HJ.Show()
            Case 2
                If Change_Preset3_state = 0 Then MsgBoard_Notice(GetINI(Language, "此模式为空", "N/A", ".\default.ini")) : Exit Sub
                Msgbox_HJ.Show()
            Case 3
                If Change_Preset4_state = 0 Then MsgBoard_Notice(GetINI(Language, "此模式为空", "N/A", ".\default.ini")) : Exit Sub
                Msgbox_HJ.Show()
            Case 4
                If Change_Preset5_state = 0 Then MsgBoard_Notice(GetINI(Language, "此模式为空", "N/A", ".\default.ini")) : Exit Sub
                Msgbox_HJ.Show()
            Case 5
                If Change_Preset6_state = 0 Then MsgBoard_Notice(GetINI(Language, "此模式为空", "N/A", ".\default.ini")) : Exit Sub
                Msgbox_HJ.Show()
            Case 6
                If Change_Preset7_state = 0 Then MsgBoard_Notice(GetINI(Language, "此模式为空", "N/A", ".\default.ini")) : Exit Sub
                Msgbox_HJ.Show()
            Case 7
                If Change_Preset8_state = 0 Then MsgBoard_Notice(GetINI(Language, "此模式为空", "N/A", ".\default.ini")) : Exit Sub
                Msgbox_HJ.Show()
            Case 8
                If Change_Preset9_state = 0 Then MsgBoard_Notice(GetINI(Language, "此模式为空", "N/A", ".\default.ini")) : Exit Sub
                Msgbox_HJ.Show()
            Case 9
                If Change_Preset10_state = 0 Then MsgBoard_Notice(GetINI(Language, "此模式为空", "N/A", ".\default.ini")) : Exit Sub
                Msgbox_HJ.Show()
        End Select
    End Sub
    ''' <summary>
    ''' Saves into the selected slot and serves both the button and the menu item. A slot whose flag
    ''' is 1 is refused with a warning; otherwise a save request with bytes 4 and 6 set to 0 is sent
    ''' and the flag is set to 1 at once, without waiting on any reply.
    ''' </summary>
    Private Sub 保存_Click(sender As Object, e As EventArgs) Handles 保存.Click, 保存ToolStripMenuItem.Click
        ' Same n to n+1 mapping as recall: channel 0 uses Change_Preset1_state and channel 9 uses
        ' Change_Preset10_state. Only the value 1 blocks a save, so any other flag value lets it
        ' through.
        Select Case Selected_Preset_Channel
            Case 0
                If Change_Preset1_state = 1 Then
                    MsgBox(GetINI(Language, "该位置已有存档，请先擦除！", "N/A", ".\default.ini"), MsgBoxStyle.Exclamation)
                Else
                    senddata(3) = &H0
                    senddata(4) = &H0
                    senddata(5) = Selected_Preset_Channel
                    senddata(6) = &H0
                    Sendcommand(8, &H0)
                    ' Marking the slot used here is what lets a later recall of it show the dialog
                    ' and makes a second save of it be refused until the flag is reset.
                    Change_Preset1_state = 1
                End If
            Case 1
                If Change_Preset2_state = 1 Then
                    MsgBox(GetINI(Language, "该位置已有存档，请先擦除！", "N/A", ".\default.ini"), MsgBoxStyle.Exclamation)
                Else
                    senddata(3) = &H0
                    senddata(4) = &H0
                    senddata(5) = Selected_Preset_Channel
                    senddata(6) = &H0
                    Sendcommand(8, &H0)
                    Change_Preset2_state = 1
                End If
            Case 2
                If Change_Preset3_state = 1 Then
                    MsgBox(GetINI(Language, "该位置已有存档，请先擦除！", "N/A", ".\default.ini"), MsgBoxStyle.Exclamation)
                Else
                    senddata(3) = &H0
                    senddata(4) = &H0
                    senddata(5) = Selected_Preset_Channel
                    senddata(6) = &H0
                    Sendcommand(8, &H0)
                    Change_Preset3_state = 1
                End If
            Case 3
                If Change_Preset4_state = 1 Then
                    MsgBox(GetINI(Language, "该位置已有存档，请先擦除！", "N/A", ".\default.ini"), MsgBoxStyle.Exclamation)
                Else
                    senddata(3) = &H0
                    senddata(4) = &H0
                    senddata(5) = Selected_Preset_Channel
                    senddata(6) = &H0
                    Sendcommand(8, &H0)
                    Change_Preset4_state = 1
                End If
            Case 4
                If Change_Preset5_state = 1 Then
                    MsgBox(GetINI(Language, "该位置已有存档，请先擦除！", "N/A", ".\default.ini"), MsgBoxStyle.Exclamation)
                Else
                    senddata(3) = &H0
                    senddata(4) = &H0
                    senddata(5) = Selected_Preset_Channel
                    senddata(6) = &H0
                    Sendcommand(8, &H0)
                    Change_Preset5_state = 1
                End If
            Case 5
                If Change_Preset6_state = 1 Then
                    MsgBox(GetINI(Language, "该位置已有存档，请先擦除！", "N/A", ".\default.ini"), MsgBoxStyle.Exclamation)
                Else
                    senddata(3) = &H0
                    senddata(4) = &H0
                    senddata(5) = Selected_Preset_Channel
                    senddata(6) = &H0
                    Sendcommand(8, &H0)
                    Change_Preset6_state = 1
                End If
            Case 6
                If Change_Preset7_state = 1 Then
                    MsgBox(GetINI(Language, "该位置已有存档，请先擦除！", "N/A", ".\default.ini"), MsgBoxStyle.Exclamation)
                Else
                    senddata(3) = &H0
                    senddata(4) = &H0
                    senddata(5) = Selected_Preset_Channel
                    senddata(6) = &H0
                    Sendcommand(8, &H0)
                    Change_Preset7_state = 1
                End If
            Case 7
                If Change_Preset8_state = 1 Then
                    MsgBox(GetINI(Language, "该位置已有存档，请先擦除！", "N/A", ".\default.ini"), MsgBoxStyle.Exclamation)
                Else
                    senddata(3) = &H0
                    senddata(4) = &H0
                    senddata(5) = Selected_Preset_Channel
                    senddata(6) = &H0
                    Sendcommand(8, &H0)
                    Change_Preset8_state = 1
                End If
            Case 8
                If Change_Preset9_state = 1 Then
                    MsgBox(GetINI(Language, "该位置已有存档，请先擦除！", "N/A", ".\default.ini"), MsgBoxStyle.Exclamation)
                Else
                    senddata(3) = &H0
                    senddata(4) = &H0
                    senddata(5) = Selected_Preset_Channel
                    senddata(6) = &H0
                    Sendcommand(8, &H0)
                    Change_Preset9_state = 1
                End If
            Case 9
                If Change_Preset10_state = 1 Then
                    MsgBox(GetINI(Language, "该位置已有存档，请先擦除！", "N/A", ".\default.ini"), MsgBoxStyle.Exclamation)
                Else
                    senddata(3) = &H0
                    senddata(4) = &H0
                    senddata(5) = Selected_Preset_Channel
                    senddata(6) = &H0
                    Sendcommand(8, &H0)
                    Change_Preset10_state = 1
                End If
        End Select
        ' Runs on every path, including a refused save and an index outside 0 to 9, so the key
        ' LEDs are refreshed after each click.
        Change_KeyLED_State()
    End Sub
    '预设通道
    Private Sub 预设1_CheckedChanged(sender As Object, e As EventArgs) Handles 预设1.CheckedChanged
        ' Change_KeyLED_State runs before Selected_Preset_Channel changes, so it sees the previous
        ' selection. CheckedChanged fires whenever Checked flips in either direction, so this
        ' handler also runs on unchecking and then writes index 0 as well.
        Change_KeyLED_State()
        预设1.BackColor = Color.SlateGray
        Selected_Preset_Channel = 0
        ' Stop followed by Start restarts the countdown from its full interval on every selection,
        ' so the timer's Tick comes one interval after the last change rather than after the
        ' first.
        Timer_select_clear.Stop()
        Timer_select_clear.Enabled = True
        Timer_select_clear.Start()
    End Sub
    '更换模式提示#############################################################################
    Private Sub 预设1_MouseHover(sender As Object, e As EventArgs) Handles 预设1.MouseHover
        ' The tooltip text is read from the INI in the current Language on every hover, so a
        ' language change shows up without reassigning tooltips anywhere else.
        ToolTip1.SetToolTip(预设1, GetINI(Language, "右键可重命名", "N/A", ".\default.ini"))
    End Sub
    Private Sub 预设2_MouseHover(sender As Object, e As EventArgs) Handles 预设2.MouseHover
        ToolTip1.SetToolTip(预设2, GetINI(Language, "右键可重命名", "N/A", ".\default.ini"))
    End Sub
    Private Sub 预设3_MouseHover(sender As Object, e As EventArgs) Handles 预设3.MouseHover
        ToolTip1.SetToolTip(预设3, GetINI(Language, "右键可重命名", "N/A", ".\default.ini"))
    End Sub
    Private Sub 预设4_MouseHover(sender As Object, e As EventArgs) Handles 预设4.MouseHover
        ToolTip1.SetToolTip(预设4, GetINI(Language, "右键可重命名", "N/A", ".\default.ini"))
    End Sub
    Private Sub 预设5_MouseHover(sender As Object, e As EventArgs) Handles 预设5.MouseHover
        ToolTip1.SetToolTip(预设5, GetINI(Language, "右键可重命名", "N/A", ".\default.ini"))
    End Sub
    Private Sub 预设6_MouseHover(sender As Object, e As EventArgs) Handles 预设6.MouseHover
        ToolTip1.SetToolTip(预设6, GetINI(Language, "右键可重命名", "N/A", ".\default.ini"))
    End Sub
    Private Sub 预设7_MouseHover(sender As Object, e As EventArgs) Handles 预设7.MouseHover
        ToolTip1.SetToolTip(预设7, GetINI(Language, "右键可重命名", "N/A", ".\default.ini"))
    End Sub
    Private Sub 预设8_MouseHover(sender As Object, e As EventArgs) Handles 预设8.MouseHover
        ToolTip1.SetToolTip(预设8, GetINI(Language, "右键可重命名", "N/A", ".\default.ini"))
    End Sub
    Private Sub 预设9_MouseHover(sender As Object, e As EventArgs) Handles 预设9.MouseHover
        ToolTip1.SetToolTip(预设9, GetINI(Language, "右键可重命名", "N/A", ".\default.ini"))
    End Sub
    Private Sub 预设10_MouseHover(sender As Object, e As EventArgs) Handles 预设10.MouseHover
        ToolTip1.SetToolTip(预设10, GetINI(Language, "右键可重命名", "N/A", ".\default.ini"))
    End Sub
    '###############################################################################################
    Private Sub 预设2_CheckedChanged(sender As Object, e As EventArgs) Handles 预设2.CheckedChanged
        ' Same sequence as 预设1_CheckedChanged with index 1; the index written is always one less
        ' than the number in the control's name.
        Change_KeyLED_State()
        预设2.BackColor = Color.SlateGray
        Selected_Preset_Channel = 1
        Timer_select_clear.Stop()
        Timer_select_clear.Enabled = True
        Timer_select_clear.Start()
    End Sub
    Private Sub 预设3_CheckedChanged(sender As Object, e As EventArgs) Handles 预设3.CheckedChanged
        Change_KeyLED_State()
        预设3.BackColor = Color.SlateGray
        Selected_Preset_Channel = 2
        Timer_select_clear.Stop()
        Timer_select_clear.Enabled = True
        Timer_select_clear.Start()
    End Sub
    Private Sub 预设4_CheckedChanged(sender As Object, e As EventArgs) Handles 预设4.CheckedChanged
        Change_KeyLED_State()
        预设4.BackColor = Color.SlateGray
        Selected_Preset_Channel = 3
        Timer_select_clear.Stop()
        Timer_select_clear.Enabled = True
        Timer_select_clear.Start()
    End Sub
    Private Sub 预设5_CheckedChanged(sender As Object, e As EventArgs) Handles 预设5.CheckedChanged
        Change_KeyLED_State()
        预设5.BackColor = Color.SlateGray
        Selected_Preset_Channel = 4
        Timer_select_clear.Stop()
        Timer_select_clear.Enabled = True
        Timer_select_clear.Start()
    End Sub
    Private Sub 预设6_CheckedChanged(sender As Object, e As EventArgs) Handles 预设6.CheckedChanged
        Change_KeyLED_State()
        预设6.BackColor = Color.SlateGray
        Selected_Preset_Channel = 5
        Timer_select_clear.Stop()
        Timer_select_clear.Enabled = True
        Timer_select_clear.Start()
    End Sub
    Private Sub 预设7_CheckedChanged(sender As Object, e As EventArgs) Handles 预设7.CheckedChanged
        Change_KeyLED_State()
        预设7.BackColor = Color.SlateGray
        Selected_Preset_Channel = 6
        Timer_select_clear.Stop()
        Timer_select_clear.Enabled = True
        Timer_select_clear.Start()
    End Sub
    Private Sub 预设8_CheckedChanged(sender As Object, e As EventArgs) Handles 预设8.CheckedChanged
        Change_KeyLED_State()
        预设8.BackColor = Color.SlateGray
        Selected_Preset_Channel = 7
        Timer_select_clear.Stop()
        Timer_select_clear.Enabled = True
        Timer_select_clear.Start()
    End Sub
    Private Sub 预设9_CheckedChanged(sender As Object, e As EventArgs) Handles 预设9.CheckedChanged
        Change_KeyLED_State()
        预设9.BackColor = Color.SlateGray
        Selected_Preset_Channel = 8
        Timer_select_clear.Stop()
        Timer_select_clear.Enabled = True
        Timer_select_clear.Start()
    End Sub
    Private Sub 预设10_CheckedChanged(sender As Object, e As EventArgs) Handles 预设10.CheckedChanged
        Change_KeyLED_State()
        预设10.BackColor = Color.SlateGray
        ' Index 9 is the highest; recall, save and rename each have a case for it and for nothing
        ' above it.
        Selected_Preset_Channel = 9
        Timer_select_clear.Stop()
        Timer_select_clear.Enabled = True
        Timer_select_clear.Start()
    End Sub
    '模式重命名
    Private Sub 重命名ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 重命名ToolStripMenuItem.Click
        ' Opens the in-place editor for the selected slot. Visible must be set before Focus,
        ' because a hidden control cannot take focus; BringToFront then lifts the box above its
        ' sibling controls.
        Select Case Selected_Preset_Channel
            Case 0
                TextBox1.Visible = True
                TextBox1.Focus()
                TextBox1.BringToFront()
                ' The preset's current text is copied in each time, so the box never opens with
                ' text left over from an earlier, abandoned edit.
                TextBox1.Text = 预设1.Text
            Case 1
                TextBox2.Visible = True
                TextBox2.Focus()
                TextBox2.BringToFront()
                TextBox2.Text = 预设2.Text
            Case 2
                TextBox3.Visible = True
                TextBox3.Focus()
                TextBox3.BringToFront()
                TextBox3.Text = 预设3.Text
            Case 3
                TextBox4.Visible = True
                TextBox4.Focus()
                TextBox4.BringToFront()
                TextBox4.Text = 预设4.Text
            Case 4
                TextBox5.Visible = True
                TextBox5.Focus()
                TextBox5.BringToFront()
                TextBox5.Text = 预设5.Text
            Case 5
                TextBox6.Visible = True
                TextBox6.Focus()
                TextBox6.BringToFront()
                TextBox6.Text = 预设6.Text
            Case 6
                TextBox7.Visible = True
                TextBox7.Focus()
                TextBox7.BringToFront()
                TextBox7.Text = 预设7.Text
            Case 7
                TextBox8.Visible = True
                TextBox8.Focus()
                TextBox8.BringToFront()
                TextBox8.Text = 预设8.Text
            Case 8
                TextBox9.Visible = True
                TextBox9.Focus()
                TextBox9.BringToFront()
                TextBox9.Text = 预设9.Text
            Case 9
                TextBox10.Visible = True
                TextBox10.Focus()
                TextBox10.BringToFront()
                TextBox10.Text = 预设10.Text
        End Select
    End Sub
    ''' <summary>
    ''' Enter commits a non-empty name. Empty text keeps the old name and writes nothing, while
    ''' text of only spaces is accepted.
    ''' </summary>
    Private Sub TextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown
        ' Slot index 0 is stored in section PresetName under key Preset1; the label changes first
        ' and the INI write takes its value from the label.
        If e.KeyCode = Keys.Enter Then
            If TextBox1.Text.Length > 0 Then
                预设1.Text = TextBox1.Text
                WriteINI("PresetName", "Preset1", 预设1.Text, ".\default.ini")
            End If
            ' The box hides on Enter whether or not a name was saved.
            TextBox1.Visible = False
        ElseIf e.KeyCode = Keys.Escape Then
            TextBox1.Visible = False
        End If
    End Sub
    Private Sub TextBox2_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox2.KeyDown
        ' Same rules as TextBox1: Enter saves non-empty text under key Preset2 and hides the box,
        ' Escape only hides it, and other keys go on to normal typing.
        If e.KeyCode = Keys.Enter Then
            If TextBox2.Text.Length > 0 Then
                预设2.Text = TextBox2.Text
                WriteINI("PresetName", "Preset2", 预设2.Text, ".\default.ini")
            End If
            TextBox2.Visible = False
        ElseIf e.KeyCode = Keys.Escape Then
            TextBox2.Visible = False
        End If
    End Sub
    Private Sub TextBox3_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.Enter Then
            If TextBox3.Text.Length > 0 Then
                预设3.Text = TextBox3.Text
                WriteINI("PresetName", "Preset3", 预设3.Text, ".\default.ini")
            End If
            TextBox3.Visible = False
        ElseIf e.KeyCode = Keys.Escape Then
            TextBox3.Visible = False
        End If
    End Sub
    Private Sub TextBox4_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox4.KeyDown
        If e.KeyCode = Keys.Enter Then
            If TextBox4.Text.Length > 0 Then
                预设4.Text = TextBox4.Text
                WriteINI("PresetName", "Preset4", 预设4.Text, ".\default.ini")
            End If
            TextBox4.Visible = False
        ElseIf e.KeyCode = Keys.Escape Then
            TextBox4.Visible = False
        End If
    End Sub
    Private Sub TextBox5_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox5.KeyDown
        If e.KeyCode = Keys.Enter Then
            If TextBox5.Text.Length > 0 Then
                预设5.Text = TextBox5.Text
                WriteINI("PresetName", "Preset5", 预设5.Text, ".\default.ini")
            End If
            TextBox5.Visible = False
        ElseIf e.KeyCode = Keys.Escape Then
            TextBox5.Visible = False
        End If
    End Sub
    Private Sub TextBox6_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox6.KeyDown
        If e.KeyCode = Keys.Enter Then
            If TextBox6.Text.Length > 0 Then
                预设6.Text = TextBox6.Text
                WriteINI("PresetName", "Preset6", 预设6.Text, ".\default.ini")
            End If
            TextBox6.Visible = False
        ElseIf e.KeyCode = Keys.Escape Then
            TextBox6.Visible = False
        End If
    End Sub
    Private Sub TextBox7_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox7.KeyDown
        If e.KeyCode = Keys.Enter Then
            If TextBox7.Text.Length > 0 Then
                预设7.Text = TextBox7.Text
                WriteINI("PresetName", "Preset7", 预设7.Text, ".\default.ini")
            End If
            TextBox7.Visible = False
        ElseIf e.KeyCode = Keys.Escape Then
            TextBox7.Visible = False
        End If
    End Sub
    Private Sub TextBox8_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox8.KeyDown
        If e.KeyCode = Keys.Enter Then
            If TextBox8.Text.Length > 0 Then
                预设8.Text = TextBox8.Text
                WriteINI("PresetName", "Preset8", 预设8.Text, ".\default.ini")
            End If
            TextBox8.Visible = False
        ElseIf e.KeyCode = Keys.Escape Then
            TextBox8.Visible = False
        End If
    End Sub
    Private Sub TextBox9_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox9.KeyDown
        If e.KeyCode = Keys.Enter Then
            If TextBox9.Text.Length > 0 Then
                预设9.Text = TextBox9.Text
                WriteINI("PresetName", "Preset9", 预设9.Text, ".\default.ini")
            End If
            TextBox9.Visible = False
        ElseIf e.KeyCode = Keys.Escape Then
            TextBox9.Visible = False
        End If
    End Sub
    Private Sub TextBox10_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox10.KeyDown
        If e.KeyCode = Keys.Enter Then
            If TextBox10.Text.Length > 0 Then
                预设10.Text = TextBox10.Text
                ' Slot 10 is stored as Preset10, so the INI keys run from 1 to 10 while
                ' Selected_Preset_Channel runs from 0 to 9.
                WriteINI("PresetName", "Preset10", 预设10.Text, ".\default.ini")
            End If
            TextBox10.Visible = False
        ElseIf e.KeyCode = Keys.Escape Then
            TextBox10.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Losing focus hides the box without saving, so an edit not confirmed with Enter is dropped
    ''' and the INI is left alone. Hiding the box from KeyDown can raise this handler again, which
    ''' only sets Visible to False a second time.
    ''' </summary>
    Private Sub TextBox1_LostFocus(sender As Object, e As EventArgs) Handles TextBox1.LostFocus
        TextBox1.Visible = False
    End Sub
    Private Sub TextBox2_LostFocus(sender As Object, e As EventArgs) Handles TextBox2.LostFocus
        TextBox2.Visible = False
    End Sub
    Private Sub TextBox3_LostFocus(sender As Object, e As EventArgs) Handles TextBox3.LostFocus
        TextBox3.Visible = False
    End Sub
    Private Sub TextBox4_LostFocus(sender As Object, e As EventArgs) Handles TextBox4.LostFocus
        TextBox4.Visible = False
    End Sub
    Private Sub TextBox5_LostFocus(sender As Object, e As EventArgs) Handles TextBox5.LostFocus
        TextBox5.Visible = False
    End Sub
    Private Sub TextBox6_LostFocus(sender As Object, e As EventArgs) Handles TextBox6.LostFocus
        TextBox6.Visible = False
    End Sub
    Private Sub TextBox7_LostFocus(sender As Object, e As EventArgs) Handles TextBox7.LostFocus
        TextBox7.Visible = False
    End Sub
    Private Sub TextBox8_LostFocus(sender As Object, e As EventArgs) Handles TextBox8.LostFocus
        TextBox8.Visible = False
    End Sub
    Private Sub TextBox9_LostFocus(sender As Object, e As EventArgs) Handles TextBox9.LostFocus
        TextBox9.Visible = False
    End Sub
    Private Sub TextBox10_LostFocus(sender As Object, e As EventArgs) Handles TextBox10.LostFocus
        TextBox10.Visible = False
    End Sub
    Private Sub 预设1_MouseDown(sender As Object, e As EventArgs) Handles 预设1.MouseDown
        ' MouseDown fires for any mouse button, so pressing on a preset sets the slot that rename,
        ' save and recall read even when Checked does not change, without restarting
        ' Timer_select_clear or refreshing the LEDs.
        Selected_Preset_Channel = 0
    End Sub
    Private Sub 预设2_MouseDown(sender As Object, e As EventArgs) Handles 预设2.MouseDown
        Selected_Preset_Channel = 1
    End Sub
    Private Sub 预设3_MouseDown(sender As Object, e As EventArgs) Handles 预设3.MouseDown
        Selected_Preset_Channel = 2
    End Sub
    Private Sub 预设4_MouseDown(sender As Object, e As EventArgs) Handles 预设4.MouseDown
        Selected_Preset_Channel = 3
    End Sub
    Private Sub 预设5_MouseDown(sender As Object, e As EventArgs) Handles 预设5.MouseDown
        Selected_Preset_Channel = 4
    End Sub
    Private Sub 预设6_MouseDown(sender As Object, e As EventArgs) Handles 预设6.MouseDown
        Selected_Preset_Channel = 5
    End Sub
    Private Sub 预设7_MouseDown(sender As Object, e As EventArgs) Handles 预设7.MouseDown
        Selected_Preset_Channel = 6
    End Sub
    Private Sub 预设8_MouseDown(sender As Object, e As EventArgs) Handles 预设8.MouseDown
        Selected_Preset_Channel = 7
    End Sub
    Private Sub 预设9_MouseDown(sender As Object, e As EventArgs) Handles 预设9.MouseDown
        Selected_Preset_Channel = 8
    End Sub
    Private Sub 预设10_MouseDown(sender As Object, e As EventArgs) Handles 预设10.MouseDown
        Selected_Preset_Channel = 9
    End Sub
    '信息发送板 #################################################################################################################################################################################
    '清空消息提示框
    Private Sub 清空ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 清空ToolStripMenuItem.Click
        ' Msg_Num is reset together with the board, so counting begins again from zero for the
        ' next messages.
        Msgboard.Clear()
        Msg_Num = 0
    End Sub
    '软件使用指南
    Private Sub 软件使用指南ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 软件使用指南.Click
        ' Any error, such as a missing help.CHM, is skipped and execution goes on with the next
        ' statement, so a failed launch ends without a message.
        On Error Resume Next
        Dim Process As New Process
        ' With UseShellExecute the shell opens the .CHM through the program associated with that
        ' file type.
        Process.StartInfo.UseShellExecute = True
        ' Built from the executable's folder, unlike the relative .\default.ini path used
        ' elsewhere, which depends on the working directory.
        Process.StartInfo.FileName = Application.StartupPath + "\help.CHM"
        Process.Start()
    End Sub
    '切换模式完成自动复位初始化 XXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXX
    Public Sub LayersReload()
        ' Sets all four layer flags. Timer3_Tick sets the same flags once its timer fires.
        First_load_A = True
        First_load_B = True
        First_load_C = True
        First_load_D = True
    End Sub
    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        ' Stopped first, so each Start of Timer3 gives one tick that sets the four flags, the same
        ' effect LayersReload has at once.
        Timer3.Stop()
        First_load_A = True
        First_load_B = True
        First_load_C = True
        First_load_D = True
    End Sub
    'LayerWindows加载位置,大小初始化
    Public Sub Load_LayerWindows(Layer As String)
        ' Each layer takes eight bytes of data_buf, as left, width, top, height: A uses 25–32, B
        ' 33–40, C 41–48 and D 49–56. Any other Layer does nothing.
        Select Case Layer
            ' Each value is the high byte times 256 plus the low byte, divided by the ratio and
            ' rounded by CInt to the nearest integer, ties to even. For example data_buf(25) = 7
            ' and data_buf(26) = 128 give 1920, and a MainWindow_WidthRatio of 4 gives Left = 480.
            ' A zero ratio ends in an exception instead of a size.
            Case "A"
                OutputWindow.Left = CInt((data_buf(25) * 256 + data_buf(26)) / MainWindow_WidthRatio)
                OutputWindow.Width = CInt((data_buf(27) * 256 + data_buf(28)) / MainWindow_WidthRatio)
                ' Top and height use MainWindow_HeightRatio while left and width use
                ' MainWindow_WidthRatio, so the two axes scale independently.
                OutputWindow.Top = CInt((data_buf(29) * 256 + data_buf(30)) / MainWindow_HeightRatio)
                OutputWindow.Height = CInt((data_buf(31) * 256 + data_buf(32)) / MainWindow_HeightRatio)
                ' All four bounds are set before ShowLayerWindow, so the window appears at its
                ' final place and size.
                ShowLayerWindow(OutputWindow)
            Case "B"
                LayerPreviewForm.Left = CInt((data_buf(33) * 256 + data_buf(34)) / MainWindow_WidthRatio)
                LayerPreviewForm.Width = CInt((data_buf(35) * 256 + data_buf(36)) / MainWindow_WidthRatio)
                LayerPreviewForm.Top = CInt((data_buf(37) * 256 + data_buf(38)) / MainWindow_HeightRatio)
                LayerPreviewForm.Height = CInt((data_buf(39) * 256 + data_buf(40)) / MainWindow_HeightRatio)
                ShowLayerWindow(LayerPreviewForm)
            Case "C"
                OverlayLayerForm.Left = CInt((data_buf(41) * 256 + data_buf(42)) / MainWindow_WidthRatio)
                OverlayLayerForm.Width = CInt((data_buf(43) * 256 + data_buf(44)) / MainWindow_WidthRatio)
                OverlayLayerForm.Top = CInt((data_buf(45) * 256 + data_buf(46)) / MainWindow_HeightRatio)
                OverlayLayerForm.Height = CInt((data_buf(47) * 256 + data_buf(48)) / MainWindow_HeightRatio)
                ShowLayerWindow(OverlayLayerForm)
            Case "D"
                PipLayerForm.Left = CInt((data_buf(49) * 256 + data_buf(50)) / MainWindow_WidthRatio)
                PipLayerForm.Width = CInt((data_buf(51) * 256 + data_buf(52)) / MainWindow_WidthRatio)
                PipLayerForm.Top = CInt((data_buf(53) * 256 + data_buf(54)) / MainWindow_HeightRatio)
                PipLayerForm.Height = CInt((data_buf(55) * 256 + data_buf(56)) / MainWindow_HeightRatio)
                ShowLayerWindow(PipLayerForm)
        End Select
    End Sub
    ''' <summary>
    ''' Shows a layer window on the canvas, in front. It is made a child of 图层设置 before Show:
    ''' changing TopLevel inside Load, while Show runs, leaves it unmapped under Mono.
    ''' </summary>
    Private Sub ShowLayerWindow(window As Form)
        window.TopLevel = False
        图层设置.Controls.Add(window)
        window.Show()
        ' BringToFront puts the window shown last on top of the other layer windows inside 图层设置.
        window.BringToFront()
    End Sub
    '切换信号源 XXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXX
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' A Change_input_OLD_state of &H9 blocks every source change with a message and sends
        ' nothing; none of these handlers changes that state. Otherwise the requested source, here
        ' 5, is kept in Change_input_Source as well as in byte 4, so other code can read which
        ' source was asked for last.
        If Change_input_OLD_state = &H9 Then MsgBox(GetINI(Language, "BLACK模式，请按BLACK键退出BLACK模式", "N/A", ".\default.ini")) : Exit Sub
        Change_input_Source = &H5
        senddata(3) = &H0
        senddata(4) = Change_input_Source
        senddata(5) = &H0
        senddata(6) = &H0
        ' The second argument &H2 separates this source command from the preset commands, which
        ' are sent with &H0.
        Sendcommand(8, &H2)
    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Same flow as Button1_Click, requesting source &H3.
        If Change_input_OLD_state = &H9 Then MsgBox(GetINI(Language, "BLACK模式，请按BLACK键退出BLACK模式", "N/A", ".\default.ini")) : Exit Sub
        Change_input_Source = &H3
        senddata(3) = &H0
        senddata(4) = Change_input_Source
        senddata(5) = &H0
        senddata(6) = &H0
        Sendcommand(8, &H2)
    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Same flow as Button1_Click, requesting source &H8.
        If Change_input_OLD_state = &H9 Then MsgBox(GetINI(Language, "BLACK模式，请按BLACK键退出BLACK模式", "N/A", ".\default.ini")) : Exit Sub
        Change_input_Source = &H8
        senddata(3) = &H0
        senddata(4) = Change_input_Source
        senddata(5) = &H0
        senddata(6) = &H0
        Sendcommand(8, &H2)
    End Sub
    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        ' Same flow as Button1_Click, requesting source &H0.
        If Change_input_OLD_state = &H9 Then MsgBox(GetINI(Language, "BLACK模式，请按BLACK键退出BLACK模式", "N/A", ".\default.ini")) : Exit Sub
        Change_input_Source = &H0
        senddata(3) = &H0
        senddata(4) = Change_input_Source
        senddata(5) = &H0
        senddata(6) = &H0
        Sendcommand(8, &H2)
    End Sub
    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        ' Same flow as Button1_Click, requesting source &H2.
        If Change_input_OLD_state = &H9 Then MsgBox(GetINI(Language, "BLACK模式，请按BLACK键退出BLACK模式", "N/A", ".\default.ini")) : Exit Sub
        Change_input_Source = &H2
        senddata(3) = &H0
        senddata(4) = Change_input_Source
        senddata(5) = &H0
        senddata(6) = &H0
        Sendcommand(8, &H2)
    End Sub

End Class
