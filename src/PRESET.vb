''' <summary>
''' Drives a panel of ten preset slots: each radio button stores its slot index, 0 to 9, in
''' mainwindows.Selected_Preset_Channel and restarts mainwindows.Timer_select_clear. The save,
''' recall and erase buttons act on whatever index was stored last. Each of them fills
''' mainwindows.senddata(3) to senddata(6) and then calls mainwindows.Sendcommand(8, 0), with
''' element 4 naming the action and element 5 the slot. Whether a slot is filled is kept in
''' Change_Preset1_state to Change_Preset10_state, where index N uses field N+1. Save sets that
''' field to 1, erase sets it to 0 and recall reads it.
''' </summary>
Public Class PRESET
    '擦除预设
    Private Sub 擦除_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 擦除.Click
        ' GetINI reads the systemlanguage entry of .\Language.ini. A result of 0 takes the Chinese
        ' prompt and any other value takes the English one. After the prompt both branches do the
        ' same work, so a change to the erase command has to be made in both.
        If mainwindows.GetINI(0, "systemlanguage", "操作失败", ".\Language.ini") = 0 Then
            '擦除确认
            If MsgBoxResult.Yes = MsgBox("确定要擦除吗？", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2) Then
                '擦除预设清空图层
                mainwindows.senddata(3) = 0
                mainwindows.senddata(4) = 2
                ' The slot index comes from the radio button handled last. For example,
                ' RadioButton4 stores 3, so erase targets the fourth slot and clears
                ' Change_Preset4_state.
                mainwindows.senddata(5) = mainwindows.Selected_Preset_Channel
                ' Erase always sends 0 in element 6, as save does; only recall puts a varying
                ' value there.
                mainwindows.senddata(6) = 0
                ' The command is sent before the local flag is cleared. If Selected_Preset_Channel
                ' is outside 0 to 9, the command still goes out but no case below matches and no
                ' flag changes.
                mainwindows.Sendcommand(8, 0)
                ' Clearing the flag lets 保存_Click accept a new save in this slot and makes
                ' 调取_Click show its empty-slot warning. Case N resets Change_Preset(N+1)_state.
                Select Case mainwindows.Selected_Preset_Channel
                    Case 0
                        mainwindows.Change_Preset1_state = 0
                    Case 1
                        mainwindows.Change_Preset2_state = 0
                    Case 2
                        mainwindows.Change_Preset3_state = 0
                    Case 3
                        mainwindows.Change_Preset4_state = 0
                    Case 4
                        mainwindows.Change_Preset5_state = 0
                    Case 5
                        mainwindows.Change_Preset6_state = 0
                    Case 6
                        mainwindows.Change_Preset7_state = 0
                    Case 7
                        mainwindows.Change_Preset8_state = 0
                    Case 8
                        mainwindows.Change_Preset9_state = 0
                    Case 9
                        mainwindows.Change_Preset10_state = 0
                End Select
                ' Called after the flag is reset, so the LED update runs with the slot already
                ' marked empty.
                mainwindows.Change_KeyLED_State()
            End If
        Else
            '擦除确认
            If MsgBoxResult.Yes = MsgBox("Are you sure to Erase?", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2) Then
                '擦除预设清空图层
                mainwindows.senddata(3) = 0
                ' The English branch builds the same erase command: action 2, the selected slot,
                ' and option 0.
                mainwindows.senddata(4) = 2
                mainwindows.senddata(5) = mainwindows.Selected_Preset_Channel
                mainwindows.senddata(6) = 0
                mainwindows.Sendcommand(8, 0)
                ' Uses the same slot-to-flag mapping as the Chinese branch above.
                Select Case mainwindows.Selected_Preset_Channel
                    Case 0
                        mainwindows.Change_Preset1_state = 0
                    Case 1
                        mainwindows.Change_Preset2_state = 0
                    Case 2
                        mainwindows.Change_Preset3_state = 0
                    Case 3
                        mainwindows.Change_Preset4_state = 0
                    Case 4
                        mainwindows.Change_Preset5_state = 0
                    Case 5
                        mainwindows.Change_Preset6_state = 0
                    Case 6
                        mainwindows.Change_Preset7_state = 0
                    Case 7
                        mainwindows.Change_Preset8_state = 0
                    Case 8
                        mainwindows.Change_Preset9_state = 0
                    Case 9
                        mainwindows.Change_Preset10_state = 0
                End Select
                ' Refreshes the LEDs at the same point as the Chinese branch.
                mainwindows.Change_KeyLED_State()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Bound to the control's Click event despite the handler's name. It sends Sendcommand(8, 11)
    ''' with senddata(3) to senddata(6) all set to zero, so it carries no slot number and does not
    ''' depend on the selected preset. The control's CheckState is read separately by 调取_Click.
    ''' </summary>
    Private Sub 改变信号源_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 改变信号源.Click
        mainwindows.senddata(3) = 0
        mainwindows.senddata(4) = 0
        mainwindows.senddata(5) = 0
        mainwindows.senddata(6) = 0
        mainwindows.Sendcommand(8, 11)
    End Sub

    '调取通道：调用已保存的通道
    Private Sub 调取_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 调取.Click
        '调取输出标志
        mainwindows.senddata(3) = 0
        ' Action code 1 marks a recall of the slot named in element 5.
        mainwindows.senddata(4) = 1
        mainwindows.senddata(5) = mainwindows.Selected_Preset_Channel
        ' CheckState converts to 0 for unchecked, 1 for checked or 2 for indeterminate, so the
        ' current state of 改变信号源 travels with the recall as element 6.
        mainwindows.senddata(6) = 改变信号源.CheckState
        ' The recall command is sent before the slot flag is looked at. The checks below only
        ' choose between showing the warning and updating PresetNum_ReadBack.
        mainwindows.Sendcommand(8, 0)
        '根据选中的图层调取
        Select Case mainwindows.Selected_Preset_Channel

            ' A flag of 0 shows the warning and leaves PresetNum_ReadBack unchanged. Any other
            ' value counts as filled and copies the slot index into PresetNum_ReadBack.
            Case 0
            If mainwindows.Change_Preset1_state = 0 Then
                MsgBox("此模式为空", MsgBoxStyle.Exclamation)
            Else
                mainwindows.PresetNum_ReadBack = mainwindows.Selected_Preset_Channel '调取存在改变所选图层
            End If
            ' Cases 1 to 9 repeat case 0 with flag N+1. For example, case 5 reads
            ' Change_Preset6_state.
            Case 1
            If mainwindows.Change_Preset2_state = 0 Then
                    MsgBox("此模式为空", MsgBoxStyle.Exclamation)
            Else
                mainwindows.PresetNum_ReadBack = mainwindows.Selected_Preset_Channel
            End If
            Case 2
            If mainwindows.Change_Preset3_state = 0 Then
                    MsgBox("此模式为空", MsgBoxStyle.Exclamation)
            Else
                mainwindows.PresetNum_ReadBack = mainwindows.Selected_Preset_Channel
            End If
            Case 3
            If mainwindows.Change_Preset4_state = 0 Then
                    MsgBox("此模式为空", MsgBoxStyle.Exclamation)
            Else
                mainwindows.PresetNum_ReadBack = mainwindows.Selected_Preset_Channel
            End If
            Case 4
            If mainwindows.Change_Preset5_state = 0 Then
                    MsgBox("此模式为空", MsgBoxStyle.Exclamation)
            Else
                mainwindows.PresetNum_ReadBack = mainwindows.Selected_Preset_Channel
            End If
            Case 5
            If mainwindows.Change_Preset6_state = 0 Then
                    MsgBox("此模式为空", MsgBoxStyle.Exclamation)
            Else
                mainwindows.PresetNum_ReadBack = mainwindows.Selected_Preset_Channel
            End If
        ' Same test as the other cases, here for index 6 and Change_Preset7_state.
        Case 6
            If mainwindows.Change_Preset7_state = 0 Then
                    MsgBox("此模式为空", MsgBoxStyle.Exclamation)
            Else
                mainwindows.PresetNum_ReadBack = mainwindows.Selected_Preset_Channel
            End If
        Case 7
            If mainwindows.Change_Preset8_state = 0 Then
                    MsgBox("此模式为空", MsgBoxStyle.Exclamation)
            Else
                mainwindows.PresetNum_ReadBack = mainwindows.Selected_Preset_Channel
            End If
            Case 8
            If mainwindows.Change_Preset9_state = 0 Then
                    MsgBox("此模式为空", MsgBoxStyle.Exclamation)
            Else
                mainwindows.PresetNum_ReadBack = mainwindows.Selected_Preset_Channel
            End If
            ' Index 9 is the last slot; an index outside 0 to 9 matches no case, so no warning is
            ' shown and PresetNum_ReadBack is not updated.
            Case 9
            If mainwindows.Change_Preset10_state = 0 Then
                    MsgBox("此模式为空", MsgBoxStyle.Exclamation)
            Else
                mainwindows.PresetNum_ReadBack = mainwindows.Selected_Preset_Channel
            End If
        End Select
    End Sub

    ''' <summary>
    ''' Saves only into a slot whose flag is not 1. A flag of 1 blocks the save with a message, and
    ''' nothing is sent. Any other value sends action 0 for the slot and then sets the flag to 1, so
    ''' replacing a saved preset takes an erase first.
    ''' </summary>
    Private Sub 保存_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 保存.Click
        Select Case mainwindows.Selected_Preset_Channel
            Case 0
                If mainwindows.Change_Preset1_state = 1 Then
                    ' This test looks for 1 to pick English, and any other value gives the Chinese
                    ' text. 擦除_Click instead tests for 0 to pick Chinese.
                    If mainwindows.GetINI(0, "systemlanguage", "操作失败", ".\Language.ini") = 1 Then
                        MsgBox("Have record already,Erase it first！", MsgBoxStyle.Exclamation)
                    Else
                        MsgBox("该位置已有存档，请先擦除！", MsgBoxStyle.Exclamation)
                    End If
                Else
                    ' The save command leaves action code 0 in element 4 and 0 in element 6.
                    mainwindows.senddata(3) = 0
                    mainwindows.senddata(4) = 0
                    mainwindows.senddata(5) = mainwindows.Selected_Preset_Channel
                    mainwindows.senddata(6) = 0
                    mainwindows.Sendcommand(8, 0)
                    ' Setting the flag to 1 makes a second save into this slot hit the warning
                    ' above. It also lets 调取_Click copy the index into PresetNum_ReadBack.
                    mainwindows.Change_Preset1_state = 1
                End If
            ' Cases 1 to 9 repeat case 0, each with flag N+1. For example, case 4 checks and sets
            ' Change_Preset5_state.
            Case 1
                If mainwindows.Change_Preset2_state = 1 Then
                    If mainwindows.GetINI(0, "systemlanguage", "操作失败", ".\Language.ini") = 1 Then
                        MsgBox("Have record already,Erase it first！", MsgBoxStyle.Exclamation)
                    Else
                        MsgBox("该位置已有存档，请先擦除！", MsgBoxStyle.Exclamation)
                    End If
                Else
                    mainwindows.senddata(3) = 0
                    mainwindows.senddata(4) = 0
                    mainwindows.senddata(5) = mainwindows.Selected_Preset_Channel
                    mainwindows.senddata(6) = 0
                    mainwindows.Sendcommand(8, 0)
                    mainwindows.Change_Preset2_state = 1
                End If
            Case 2
                If mainwindows.Change_Preset3_state = 1 Then
                    If mainwindows.GetINI(0, "systemlanguage", "操作失败", ".\Language.ini") = 1 Then
                        MsgBox("Have record already,Erase it first！", MsgBoxStyle.Exclamation)
                    Else
                        MsgBox("该位置已有存档，请先擦除！", MsgBoxStyle.Exclamation)
                    End If
                Else
                    mainwindows.senddata(3) = 0
                    mainwindows.senddata(4) = 0
                    mainwindows.senddata(5) = mainwindows.Selected_Preset_Channel
                    mainwindows.senddata(6) = 0
                    mainwindows.Sendcommand(8, 0)
                    mainwindows.Change_Preset3_state = 1
                End If
            Case 3
                If mainwindows.Change_Preset4_state = 1 Then
                    If mainwindows.GetINI(0, "systemlanguage", "操作失败", ".\Language.ini") = 1 Then
                        MsgBox("Have record already,Erase it first！", MsgBoxStyle.Exclamation)
                    Else
                        MsgBox("该位置已有存档，请先擦除！", MsgBoxStyle.Exclamation)
                    End If
                Else
                    mainwindows.senddata(3) = 0
                    mainwindows.senddata(4) = 0
                    mainwindows.senddata(5) = mainwindows.Selected_Preset_Channel
                    mainwindows.senddata(6) = 0
                    mainwindows.Sendcommand(8, 0)
                    mainwindows.Change_Preset4_state = 1
                End If
            Case 4
                If mainwindows.Change_Preset5_state = 1 Then
                    If mainwindows.GetINI(0, "systemlanguage", "操作失败", ".\Language.ini") = 1 Then
                        MsgBox("Have record already,Erase it first！", MsgBoxStyle.Exclamation)
                    Else
                        MsgBox("该位置已有存档，请先擦除！", MsgBoxStyle.Exclamation)
                    End If
                Else
                    mainwindows.senddata(3) = 0
                    mainwindows.senddata(4) = 0
                    mainwindows.senddata(5) = mainwindows.Selected_Preset_Channel
                    mainwindows.senddata(6) = 0
                    mainwindows.Sendcommand(8, 0)
                    mainwindows.Change_Preset5_state = 1
                End If
            ' The same pattern applies for index 5 and Change_Preset6_state; only the flag name
            ' changes from case to case.
            Case 5
                If mainwindows.Change_Preset6_state = 1 Then
                    If mainwindows.GetINI(0, "systemlanguage", "操作失败", ".\Language.ini") = 1 Then
                        MsgBox("Have record already,Erase it first！", MsgBoxStyle.Exclamation)
                    Else
                        MsgBox("该位置已有存档，请先擦除！", MsgBoxStyle.Exclamation)
                    End If
                Else
                    mainwindows.senddata(3) = 0
                    mainwindows.senddata(4) = 0
                    mainwindows.senddata(5) = mainwindows.Selected_Preset_Channel
                    mainwindows.senddata(6) = 0
                    mainwindows.Sendcommand(8, 0)
                    mainwindows.Change_Preset6_state = 1
                End If
            Case 6
                If mainwindows.Change_Preset7_state = 1 Then
                    If mainwindows.GetINI(0, "systemlanguage", "操作失败", ".\Language.ini") = 1 Then
                        MsgBox("Have record already,Erase it first！", MsgBoxStyle.Exclamation)
                    Else
                        MsgBox("该位置已有存档，请先擦除！", MsgBoxStyle.Exclamation)
                    End If
                Else
                    mainwindows.senddata(3) = 0
                    mainwindows.senddata(4) = 0
                    mainwindows.senddata(5) = mainwindows.Selected_Preset_Channel
                    mainwindows.senddata(6) = 0
                    mainwindows.Sendcommand(8, 0)
                    mainwindows.Change_Preset7_state = 1
                End If
            Case 7
                If mainwindows.Change_Preset8_state = 1 Then
                    If mainwindows.GetINI(0, "systemlanguage", "操作失败", ".\Language.ini") = 1 Then
                        MsgBox("Have record already,Erase it first！", MsgBoxStyle.Exclamation)
                    Else
                        MsgBox("该位置已有存档，请先擦除！", MsgBoxStyle.Exclamation)
                    End If
                Else
                    mainwindows.senddata(3) = 0
                    mainwindows.senddata(4) = 0
                    mainwindows.senddata(5) = mainwindows.Selected_Preset_Channel
                    mainwindows.senddata(6) = 0
                    mainwindows.Sendcommand(8, 0)
                    mainwindows.Change_Preset8_state = 1
                End If
            Case 8
                If mainwindows.Change_Preset9_state = 1 Then
                    If mainwindows.GetINI(0, "systemlanguage", "操作失败", ".\Language.ini") = 1 Then
                        MsgBox("Have record already,Erase it first！", MsgBoxStyle.Exclamation)
                    Else
                        MsgBox("该位置已有存档，请先擦除！", MsgBoxStyle.Exclamation)
                    End If
                Else
                    mainwindows.senddata(3) = 0
                    mainwindows.senddata(4) = 0
                    mainwindows.senddata(5) = mainwindows.Selected_Preset_Channel
                    mainwindows.senddata(6) = 0
                    mainwindows.Sendcommand(8, 0)
                    mainwindows.Change_Preset9_state = 1
                End If
            ' Index 9 uses Change_Preset10_state. An index outside 0 to 9 skips every case, so no
            ' command is sent.
            Case 9
                If mainwindows.Change_Preset10_state = 1 Then
                    If mainwindows.GetINI(0, "systemlanguage", "操作失败", ".\Language.ini") = 1 Then
                        MsgBox("Have record already,Erase it first！", MsgBoxStyle.Exclamation)
                    Else
                        MsgBox("该位置已有存档，请先擦除！", MsgBoxStyle.Exclamation)
                    End If
                Else
                    mainwindows.senddata(3) = 0
                    mainwindows.senddata(4) = 0
                    mainwindows.senddata(5) = mainwindows.Selected_Preset_Channel
                    mainwindows.senddata(6) = 0
                    mainwindows.Sendcommand(8, 0)
                    mainwindows.Change_Preset10_state = 1
                End If
        End Select
        ' Runs on every path, including a blocked save and an index outside 0 to 9, so the LEDs
        ' are refreshed even when nothing was sent.
        mainwindows.Change_KeyLED_State()
    End Sub

    ''' <summary>
    ''' CheckedChanged fires when this button gains or loses its check. This handler does not test
    ''' Checked, so it also runs when another button takes the selection.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        mainwindows.Change_KeyLED_State() '初始化按键状态
        ' Only this handler's button is colored here; nothing in this form resets the color.
        RadioButton1.BackColor = Color.Cyan
        ' Stores the zero-based slot used by erase, recall and save. RadioButtonN maps to index
        ' N-1.
        mainwindows.Selected_Preset_Channel = 0
        ' Calling Stop and then Start restarts the timer's interval from zero, so each new
        ' selection delays its next Tick. Setting Enabled to True in between has the same effect
        ' as Start.
        mainwindows.Timer_select_clear.Stop()
        mainwindows.Timer_select_clear.Enabled = True
        mainwindows.Timer_select_clear.Start()
    End Sub
    ''' <summary>
    ''' Same as RadioButton1's handler but with index 1. The handlers that follow differ only in the
    ''' button colored and the index stored.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        mainwindows.Change_KeyLED_State() '初始化按键状态
        RadioButton2.BackColor = Color.Cyan
        mainwindows.Selected_Preset_Channel = 1
        mainwindows.Timer_select_clear.Stop()
        mainwindows.Timer_select_clear.Enabled = True
        mainwindows.Timer_select_clear.Start()
    End Sub
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        mainwindows.Change_KeyLED_State() '初始化按键状态
        RadioButton3.BackColor = Color.Cyan
        mainwindows.Selected_Preset_Channel = 2
        mainwindows.Timer_select_clear.Stop()
        mainwindows.Timer_select_clear.Enabled = True
        mainwindows.Timer_select_clear.Start()
    End Sub
    ''' <summary>
    ''' Index 3 makes erase, recall and save work with Change_Preset4_state.
    ''' </summary>
    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        mainwindows.Change_KeyLED_State() '初始化按键状态
        RadioButton4.BackColor = Color.Cyan
        mainwindows.Selected_Preset_Channel = 3
        mainwindows.Timer_select_clear.Stop()
        mainwindows.Timer_select_clear.Enabled = True
        mainwindows.Timer_select_clear.Start()
    End Sub
    Private Sub RadioButton5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged
        mainwindows.Change_KeyLED_State() '初始化按键状态
        RadioButton5.BackColor = Color.Cyan
        mainwindows.Selected_Preset_Channel = 4
        mainwindows.Timer_select_clear.Stop()
        mainwindows.Timer_select_clear.Enabled = True
        mainwindows.Timer_select_clear.Start()
    End Sub
    ''' <summary>
    ''' Index 5 makes the slot actions work with Change_Preset6_state.
    ''' </summary>
    Private Sub RadioButton6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.CheckedChanged
        mainwindows.Change_KeyLED_State() '初始化按键状态
        RadioButton6.BackColor = Color.Cyan
        mainwindows.Selected_Preset_Channel = 5
        mainwindows.Timer_select_clear.Stop()
        mainwindows.Timer_select_clear.Enabled = True
        mainwindows.Timer_select_clear.Start()
    End Sub
    Private Sub RadioButton7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton7.CheckedChanged
        mainwindows.Change_KeyLED_State() '初始化按键状态
        RadioButton7.BackColor = Color.Cyan
        mainwindows.Selected_Preset_Channel = 6
        mainwindows.Timer_select_clear.Stop()
        mainwindows.Timer_select_clear.Enabled = True
        mainwindows.Timer_select_clear.Start()
    End Sub
    ''' <summary>
    ''' Index 7 makes the slot actions work with Change_Preset8_state.
    ''' </summary>
    Private Sub RadioButton8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton8.CheckedChanged
        mainwindows.Change_KeyLED_State() '初始化按键状态
        RadioButton8.BackColor = Color.Cyan
        mainwindows.Selected_Preset_Channel = 7
        mainwindows.Timer_select_clear.Stop()
        mainwindows.Timer_select_clear.Enabled = True
        mainwindows.Timer_select_clear.Start()
    End Sub
    Private Sub RadioButton9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton9.CheckedChanged
        mainwindows.Change_KeyLED_State() '初始化按键状态
        RadioButton9.BackColor = Color.Cyan
        mainwindows.Selected_Preset_Channel = 8
        mainwindows.Timer_select_clear.Stop()
        mainwindows.Timer_select_clear.Enabled = True
        mainwindows.Timer_select_clear.Start()
    End Sub
    Private Sub RadioButton10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton10.CheckedChanged
        mainwindows.Change_KeyLED_State() '初始化按键状态
        RadioButton10.BackColor = Color.Cyan
        ' Index 9 is the highest value the Select Case blocks in this form handle, and it maps to
        ' Change_Preset10_state.
        mainwindows.Selected_Preset_Channel = 9
        ' The timer is restarted the same way as in the other nine handlers.
        mainwindows.Timer_select_clear.Stop()
        mainwindows.Timer_select_clear.Enabled = True
        mainwindows.Timer_select_clear.Start()
    End Sub

End Class
