' Keeps the main window's controls in step with device state held in form-level fields, and
' handles window chrome and language menu clicks. Change_KeyLED_State reads those fields (input
' source, layer index, black, freeze, per-layer on/off, call-source and preset flags, preset
' readback) and recolours the matching buttons: Coral marks the active choice and LightGreen marks
' an "on" layer, while inactive buttons are reset. When the read-back preset matches the one
' requested, it reports success once and reloads layers. The menu handlers toggle TopMost and
' maximised state, and switch the UI language, storing the choice in default.ini.
Partial Public Class mainwindows
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Redraws every indicator from the current field values, so it can be called at any time and
    ''' repeatedly. Each block writes its button in both branches, so a button left highlighted from
    ''' an earlier call is reset. The exceptions are Button18 and the presets, covered below.
    ''' </summary>
    Sub Change_KeyLED_State()
        ' Input-source codes map to buttons out of order: 0→Button12, 2→Button11, 6→Button10,
        ' 7→Button5, 4→Button13, 5→Button1, 3→Button2, 8→Button3. No code here lights a button for
        ' value 1, and any value outside these codes resets all eight buttons.
        If Change_input_Source = 0 Then
            ' The background image is cleared first so the solid highlight colour is not covered
            ' by an image.
            Button12.BackgroundImage = Nothing
            Button12.BackColor = Color.Coral '更改背景颜色
        Else
            ' Setting UseVisualStyleBackColor back to True makes the button draw with the system
            ' theme again, undoing the Coral highlight.
            Button12.BackColor = SystemColors.Control     '重置按钮颜色
            Button12.UseVisualStyleBackColor = True     '重置按钮状态
        End If
        If Change_input_Source = 2 Then
            Button11.BackgroundImage = Nothing
            Button11.BackColor = Color.Coral '更改背景颜色
        Else
            Button11.BackColor = SystemColors.Control     '重置按钮颜色
            Button11.UseVisualStyleBackColor = True     '重置按钮状态
        End If
        If Change_input_Source = 6 Then
            Button10.BackgroundImage = Nothing
            Button10.BackColor = Color.Coral '更改背景颜色
        Else
            Button10.BackColor = SystemColors.Control     '重置按钮颜色
            Button10.UseVisualStyleBackColor = True     '重置按钮状态
        End If
        If Change_input_Source = 7 Then
            Button5.BackgroundImage = Nothing
            Button5.BackColor = Color.Coral '更改背景颜色
        Else
            Button5.BackColor = SystemColors.Control     '重置按钮颜色
            Button5.UseVisualStyleBackColor = True     '重置按钮状态
        End If
        If Change_input_Source = 4 Then
            Button13.BackgroundImage = Nothing
            Button13.BackColor = Color.Coral '更改背景颜色
        Else
            Button13.BackColor = SystemColors.Control     '重置按钮颜色
            Button13.UseVisualStyleBackColor = True     '重置按钮状态
        End If
        If Change_input_Source = 5 Then
            Button1.BackgroundImage = Nothing
            Button1.BackColor = Color.Coral '更改背景颜色
        Else
            Button1.BackColor = SystemColors.Control     '重置按钮颜色
            Button1.UseVisualStyleBackColor = True     '重置按钮状态
        End If
        If Change_input_Source = 3 Then
            Button2.BackgroundImage = Nothing
            Button2.BackColor = Color.Coral '更改背景颜色
        Else
            Button2.BackColor = SystemColors.Control     '重置按钮颜色
            Button2.UseVisualStyleBackColor = True     '重置按钮状态
        End If
        If Change_input_Source = 8 Then
            Button3.BackgroundImage = Nothing
            Button3.BackColor = Color.Coral '更改背景颜色
        Else
            Button3.BackColor = SystemColors.Control     '重置按钮颜色
            Button3.UseVisualStyleBackColor = True     '重置按钮状态
        End If

        ' LayerIndex 0 to 3 selects Button6 to Button9. An index outside 0–3 leaves all four
        ' reset.
        If LayerIndex = &H0 Then
            Button6.BackgroundImage = Nothing
            Button6.BackColor = Color.Coral '更改背景颜色
        Else
            Button6.BackColor = SystemColors.Control     '重置按钮颜色
            Button6.UseVisualStyleBackColor = True     '重置按钮状态
        End If
        If LayerIndex = &H1 Then
            Button7.BackgroundImage = Nothing
            Button7.BackColor = Color.Coral '更改背景颜色
        Else
            Button7.BackColor = SystemColors.Control     '重置按钮颜色
            Button7.UseVisualStyleBackColor = True     '重置按钮状态
        End If
        If LayerIndex = &H2 Then
            Button8.BackgroundImage = Nothing
            Button8.BackColor = Color.Coral '更改背景颜色
        Else
            Button8.BackColor = SystemColors.Control     '重置按钮颜色
            Button8.UseVisualStyleBackColor = True     '重置按钮状态
        End If
        If LayerIndex = &H3 Then
            Button9.BackgroundImage = Nothing
            Button9.BackColor = Color.Coral '更改背景颜色
        Else
            Button9.BackColor = SystemColors.Control     '重置按钮颜色
            Button9.UseVisualStyleBackColor = True     '重置按钮状态
        End If


        ' These two tests run the other way from the blocks above. Zero means off and resets the
        ' button, while any non-zero value highlights it.
        If Change_Black_state = 0 Then
            Button16.BackColor = SystemColors.Control     '重置按钮颜色
            Button16.UseVisualStyleBackColor = True     '重置按钮状态
        Else
            Button16.BackgroundImage = Nothing
            Button16.BackColor = Color.Coral '更改背景颜色
        End If
        If Change_Freeze_state_A = 0 Then
            Button17.BackColor = SystemColors.Control     '重置按钮颜色
            Button17.UseVisualStyleBackColor = True     '重置按钮状态
        Else
            Button17.BackgroundImage = Nothing
            Button17.BackColor = Color.Coral '更改背景颜色
        End If

        ' Button18 shows the on/off state of whichever layer LayerIndex selects: A for 0, B for 1,
        ' C for 2, D for 3. At most one of these four blocks can match. If LayerIndex is outside
        ' 0–3, or the state is neither 0 nor True, Button18 keeps its previous look.
        If LayerIndex = &H0 And Change_ONOFF_state_A = 0 Then
            Button18.BackColor = SystemColors.Control     '重置按钮颜色
            Button18.UseVisualStyleBackColor = True     '重置按钮状态
        ElseIf LayerIndex = &H0 And Change_ONOFF_state_A = True Then
            Button18.BackgroundImage = Nothing
            Button18.BackColor = Color.LightGreen '更改背景颜色
        End If
        If LayerIndex = &H1 And Change_ONOFF_state_B = 0 Then
            Button18.BackColor = SystemColors.Control     '重置按钮颜色
            Button18.UseVisualStyleBackColor = True     '重置按钮状态
        ElseIf LayerIndex = &H1 And Change_ONOFF_state_B = True Then
            Button18.BackgroundImage = Nothing
            Button18.BackColor = Color.LightGreen '更改背景颜色
        End If
        If LayerIndex = &H2 And Change_ONOFF_state_C = 0 Then
            Button18.BackColor = SystemColors.Control     '重置按钮颜色
            Button18.UseVisualStyleBackColor = True     '重置按钮状态
        ElseIf LayerIndex = &H2 And Change_ONOFF_state_C = True Then
            Button18.BackgroundImage = Nothing
            Button18.BackColor = Color.LightGreen '更改背景颜色
        End If
        If LayerIndex = &H3 And Change_ONOFF_state_D = 0 Then
            Button18.BackColor = SystemColors.Control     '重置按钮颜色
            Button18.UseVisualStyleBackColor = True     '重置按钮状态
        ElseIf LayerIndex = &H3 And Change_ONOFF_state_D = True Then
            Button18.BackgroundImage = Nothing
            Button18.BackColor = Color.LightGreen '更改背景颜色
        End If


        ' The menu item's check mark follows the call-source flag, and only the value 1 counts as
        ' checked.
        If Change_Callsource_state = 1 Then
            改变信号源.Checked = True
        Else
            改变信号源.Checked = False
        End If


        ' Preset buttons that are Checked are skipped, so their current colour is kept. An
        ' unchecked preset turns SeaGreen when its state flag is 1 and ControlDarkDark otherwise.
        ' The same rule repeats for presets 1 to 10.
        If Change_Preset1_state = 1 And 预设1.Checked <> True Then
            预设1.BackColor = Color.SeaGreen '更改背景颜色
        ElseIf 预设1.Checked <> True Then
            预设1.BackColor = SystemColors.ControlDarkDark
            预设1.UseVisualStyleBackColor = True     '重置按钮状态
        End If
        If Change_Preset2_state = 1 And 预设2.Checked <> True Then
            预设2.BackColor = Color.SeaGreen '更改背景颜色
        ElseIf 预设2.Checked <> True Then
            预设2.BackColor = SystemColors.ControlDarkDark
            预设2.UseVisualStyleBackColor = True     '重置按钮状态
        End If
        If Change_Preset3_state = 1 And 预设3.Checked <> True Then
            预设3.BackColor = Color.SeaGreen '更改背景颜色
        ElseIf 预设3.Checked <> True Then
            预设3.BackColor = SystemColors.ControlDarkDark
            预设3.UseVisualStyleBackColor = True     '重置按钮状态
        End If
        If Change_Preset4_state = 1 And 预设4.Checked <> True Then
            预设4.BackColor = Color.SeaGreen '更改背景颜色
        ElseIf 预设4.Checked <> True Then
            预设4.BackColor = SystemColors.ControlDarkDark
            预设4.UseVisualStyleBackColor = True     '重置按钮状态
        End If
        If Change_Preset5_state = 1 And 预设5.Checked <> True Then
            预设5.BackColor = Color.SeaGreen '更改背景颜色
        ElseIf 预设5.Checked <> True Then
            预设5.BackColor = SystemColors.ControlDarkDark
            预设5.UseVisualStyleBackColor = True     '重置按钮状态
        End If
        If Change_Preset6_state = 1 And 预设6.Checked <> True Then
            预设6.BackColor = Color.SeaGreen '更改背景颜色
        ElseIf 预设6.Checked <> True Then
            预设6.BackColor = SystemColors.ControlDarkDark
            预设6.UseVisualStyleBackColor = True     '重置按钮状态
        End If
        If Change_Preset7_state = 1 And 预设7.Checked <> True Then
            预设7.BackColor = Color.SeaGreen '更改背景颜色
        ElseIf 预设7.Checked <> True Then
            预设7.BackColor = SystemColors.ControlDarkDark
            预设7.UseVisualStyleBackColor = True     '重置按钮状态
        End If
        If Change_Preset8_state = 1 And 预设8.Checked <> True Then
            预设8.BackColor = Color.SeaGreen '更改背景颜色
        ElseIf 预设8.Checked <> True Then
            预设8.BackColor = SystemColors.ControlDarkDark
            预设8.UseVisualStyleBackColor = True     '重置按钮状态
        End If
        If Change_Preset9_state = 1 And 预设9.Checked <> True Then
            预设9.BackColor = Color.SeaGreen '更改背景颜色
        ElseIf 预设9.Checked <> True Then
            预设9.BackColor = SystemColors.ControlDarkDark
            预设9.UseVisualStyleBackColor = True     '重置按钮状态
        End If
        If Change_Preset10_state = 1 And 预设10.Checked <> True Then
            预设10.BackColor = Color.SeaGreen '更改背景颜色
        ElseIf 预设10.Checked <> True Then
            预设10.BackColor = SystemColors.ControlDarkDark
            预设10.UseVisualStyleBackColor = True     '重置按钮状态
        End If

        ' Runs after the colouring above, so the read-back preset always ends up Coral, even when
        ' it is Checked. For example, PresetNum_ReadBack = 2 marks 预设3. Values outside 0–9 mark
        ' none.
        Select Case PresetNum_ReadBack
            Case 0
                预设1.BackColor = Color.Coral
            Case 1
                预设2.BackColor = Color.Coral
            Case 2
                预设3.BackColor = Color.Coral
            Case 3
                预设4.BackColor = Color.Coral
            Case 4
                预设5.BackColor = Color.Coral
            Case 5
                预设6.BackColor = Color.Coral
            Case 6
                预设7.BackColor = Color.Coral
            Case 7
                预设8.BackColor = Color.Coral
            Case 8
                预设9.BackColor = Color.Coral
            Case 9
                预设10.BackColor = Color.Coral
        End Select

        ' Success is reported only when the read-back preset equals the requested channel. The
        ' flag check stops the notice and reload from repeating each time this method runs.
        If PresetNum_ReadBack = Selected_Preset_Channel And PresetSuccess_Flag <> True Then
            ' The flag is set before the notice and reload. As long as it stays True, later
            ' matching readbacks do nothing here.
            PresetSuccess_Flag = True
            ' The notice and label texts are looked up in default.ini using the current Language,
            ' with "N/A" passed as the fallback.
            MsgBoard_Notice(GetINI(Language, "调取成功", "N/A", ".\default.ini"))
            Msgbox_HJ.Label1.Text = GetINI(Language, "成功", "N/A", ".\default.ini")
            LayersReload()
        End If

    End Sub

    ''' <summary>
    ''' Toggles always-on-top for the form. The menu text is changed to name the action the next
    ''' click will perform.
    ''' </summary>
    Private Sub 窗口前端显示ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 窗口置顶.Click
        ' The label is updated before TopMost changes, so both always switch together.
        If Me.TopMost = False Then
            窗口置顶.Text = GetINI(Language, "取消置顶", "N/A", ".\default.ini")
            Me.TopMost = True
        Else
            窗口置顶.Text = GetINI(Language, "窗口置顶", "N/A", ".\default.ini")
            Me.TopMost = False
        End If
    End Sub
    '最小化
    Private Sub 最小化_Click(sender As System.Object, e As System.EventArgs) Handles 最小化.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub
    '最大化
    Private Sub 最大化_Click(sender As System.Object, e As System.EventArgs) Handles 最大化.Click
        ' Toggles between maximised and normal. As with TopMost, the caption names the opposite
        ' action, so it reads "restore" while maximised.
        If Me.WindowState = FormWindowState.Maximized Then
            最大化.Text = GetINI(Language, "最大化", "N/A", ".\default.ini")
            Me.WindowState = FormWindowState.Normal
        Else
            Me.WindowState = FormWindowState.Maximized
            最大化.Text = GetINI(Language, "还原", "N/A", ".\default.ini")
        End If
    End Sub
    '关闭
    Private Sub 关闭窗口_Click(sender As System.Object, e As System.EventArgs) Handles 关闭窗口.Click
        ' Close raises the form's normal closing events rather than ending the process directly.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Both language handlers follow the same order. They set Language, save it under section Lang,
    ''' key Language, in default.ini so the choice is kept, then relabel the UI and reload the
    ''' screen tab.
    ''' </summary>
    Private Sub EnglishToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles EnglishToolStripMenuItem.Click
        ' Language must be set before Language_Switch and later GetINI lookups, because they read
        ' their text using this value.
        Language = "English"
        WriteINI("Lang", "Language", "English", ".\default.ini")
        Language_Switch(Language)
        ' Screen_TabLoad runs after the relabel so the reloaded tab picks up the new language.
        Screen_TabLoad()
    End Sub

    ''' <summary>
    ''' Chinese counterpart of the English handler above, with the same steps in the same order.
    ''' </summary>
    Private Sub 中文ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 中文ToolStripMenuItem.Click
        Language = "Chinese"
        WriteINI("Lang", "Language", "Chinese", ".\default.ini")
        Language_Switch(Language)
        Screen_TabLoad()
    End Sub


End Class
