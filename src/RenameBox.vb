''' <summary>
''' Lets the user edit one remark on the main window, chosen by mainwindows.RenameSrc_Flag, which is
''' read when the form loads and again when it saves. Flag values 0 to 7 map to Label5 to Label12
''' and INI keys 信号源备注1 to 8, and values 8 to 11 map to Label13 to Label16 and keys 图层备注1 to 4. Load
''' fills the text box from the matching label and builds the captions from localized INI strings.
''' Button2 or Enter writes the text back to both the label and the "Remarks" section of
''' .\default.ini and then closes the form, while Button1 closes it without saving.
''' </summary>
Public Class RenameBox

    ''' <summary>
    ''' Closes without touching the main window or the INI file, so the typed text is discarded.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Only the length is checked, so empty text saves nothing and leaves the old label and INI
        ' value in place, but text of spaces only is saved as typed.
        If TextBox1.TextLength > 0 Then
            ' Each case pairs one label with one INI key, and this mapping must match the one in
            ' RenameBox_Load and the copy in TextBox1_KeyDown. The flag is 0-based but the key
            ' numbers are 1-based, so flag 3 updates Label8 and key 信号源备注4. A flag outside 0 to 11
            ' matches no case and saves nothing.
            Select Case mainwindows.RenameSrc_Flag
                Case 0
                    mainwindows.Label5.Text = TextBox1.Text
                    mainwindows.WriteINI("Remarks", "信号源备注1", TextBox1.Text, ".\default.ini")
                Case 1
                    mainwindows.Label6.Text = TextBox1.Text
                    mainwindows.WriteINI("Remarks", "信号源备注2", TextBox1.Text, ".\default.ini")
                Case 2
                    mainwindows.Label7.Text = TextBox1.Text
                    mainwindows.WriteINI("Remarks", "信号源备注3", TextBox1.Text, ".\default.ini")
                Case 3
                    mainwindows.Label8.Text = TextBox1.Text
                    mainwindows.WriteINI("Remarks", "信号源备注4", TextBox1.Text, ".\default.ini")
                Case 4
                    mainwindows.Label9.Text = TextBox1.Text
                    mainwindows.WriteINI("Remarks", "信号源备注5", TextBox1.Text, ".\default.ini")
                Case 5
                    mainwindows.Label10.Text = TextBox1.Text
                    mainwindows.WriteINI("Remarks", "信号源备注6", TextBox1.Text, ".\default.ini")
                Case 6
                    mainwindows.Label11.Text = TextBox1.Text
                    mainwindows.WriteINI("Remarks", "信号源备注7", TextBox1.Text, ".\default.ini")
                Case 7
                    mainwindows.Label12.Text = TextBox1.Text
                    mainwindows.WriteINI("Remarks", "信号源备注8", TextBox1.Text, ".\default.ini")
                Case 8
                    mainwindows.Label13.Text = TextBox1.Text
                    ' At flag 8 the key family switches to 图层备注 and its numbering restarts at 1,
                    ' so flag 8 maps to 图层备注1.
                    mainwindows.WriteINI("Remarks", "图层备注1", TextBox1.Text, ".\default.ini")
                Case 9
                    mainwindows.Label14.Text = TextBox1.Text
                    mainwindows.WriteINI("Remarks", "图层备注2", TextBox1.Text, ".\default.ini")
                Case 10
                    mainwindows.Label15.Text = TextBox1.Text
                    mainwindows.WriteINI("Remarks", "图层备注3", TextBox1.Text, ".\default.ini")
                Case 11
                    mainwindows.Label16.Text = TextBox1.Text
                    mainwindows.WriteINI("Remarks", "图层备注4", TextBox1.Text, ".\default.ini")
            End Select
        End If
        ' Runs whether or not a case matched or the text was empty, so this button always closes
        ' the dialog.
        Me.Close()
    End Sub

    Private Sub RenameBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Keeps the dialog above the main window, whose labels it edits directly.
        Me.TopMost = True

        ' The caption is a prefix plus a localized suffix read from the INI section named by
        ' mainwindows.Language, and the suffix is "N/A" if the key is missing. The prefix buttons
        ' are not in numeric order: flag 3 uses Button5 and flag 5 uses Button1. For an unmatched
        ' flag, Label1 and TextBox1 keep their designer values.
        Select Case mainwindows.RenameSrc_Flag
            Case 0
                Label1.Text = mainwindows.Button12.Text & mainwindows.GetINI(mainwindows.Language, "信号源备注", "N/A", ".\default.ini")
                ' The text box starts with the current remark, so an unchanged confirm rewrites
                ' the same value.
                TextBox1.Text = mainwindows.Label5.Text
            Case 1
                Label1.Text = mainwindows.Button11.Text & mainwindows.GetINI(mainwindows.Language, "信号源备注", "N/A", ".\default.ini")
                TextBox1.Text = mainwindows.Label6.Text
            Case 2
                Label1.Text = mainwindows.Button10.Text & mainwindows.GetINI(mainwindows.Language, "信号源备注", "N/A", ".\default.ini")
                TextBox1.Text = mainwindows.Label7.Text
            Case 3
                Label1.Text = mainwindows.Button5.Text & mainwindows.GetINI(mainwindows.Language, "信号源备注", "N/A", ".\default.ini")
                TextBox1.Text = mainwindows.Label8.Text
            Case 4
                Label1.Text = mainwindows.Button13.Text & mainwindows.GetINI(mainwindows.Language, "信号源备注", "N/A", ".\default.ini")
                TextBox1.Text = mainwindows.Label9.Text
            Case 5
                Label1.Text = mainwindows.Button1.Text & mainwindows.GetINI(mainwindows.Language, "信号源备注", "N/A", ".\default.ini")
                TextBox1.Text = mainwindows.Label10.Text
            Case 6
                Label1.Text = mainwindows.Button2.Text & mainwindows.GetINI(mainwindows.Language, "信号源备注", "N/A", ".\default.ini")
                TextBox1.Text = mainwindows.Label11.Text
            Case 7
                Label1.Text = mainwindows.Button3.Text & mainwindows.GetINI(mainwindows.Language, "信号源备注", "N/A", ".\default.ini")
                TextBox1.Text = mainwindows.Label12.Text
            Case 8
                ' Layer entries use the fixed letters A to D as the prefix instead of a
                ' main-window button's text.
                Label1.Text = "A" & mainwindows.GetINI(mainwindows.Language, "图层备注", "N/A", ".\default.ini")
                TextBox1.Text = mainwindows.Label13.Text
            Case 9
                Label1.Text = "B" & mainwindows.GetINI(mainwindows.Language, "图层备注", "N/A", ".\default.ini")
                TextBox1.Text = mainwindows.Label14.Text
            Case 10
                Label1.Text = "C" & mainwindows.GetINI(mainwindows.Language, "图层备注", "N/A", ".\default.ini")
                TextBox1.Text = mainwindows.Label15.Text
            Case 11
                Label1.Text = "D" & mainwindows.GetINI(mainwindows.Language, "图层备注", "N/A", ".\default.ini")
                TextBox1.Text = mainwindows.Label16.Text
        End Select

        ' Button1 gets the localized cancel caption and Button2 the confirm caption, with "N/A"
        ' when a key is missing.
        Button1.Text = mainwindows.GetINI(mainwindows.Language, "取消", "N/A", ".\default.ini")
        Button2.Text = mainwindows.GetINI(mainwindows.Language, "确定", "N/A", ".\default.ini")
    End Sub

    ''' <summary>
    ''' Repeats the save logic of Button2_Click for the Enter key, so any change to the
    ''' flag-to-label or key mapping must be made in both handlers.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter Then  '回车事件的处理
            ' Applies the same empty-text rule as the confirm button.
            If TextBox1.TextLength > 0 Then
                Select Case mainwindows.RenameSrc_Flag
                    Case 0
                        mainwindows.Label5.Text = TextBox1.Text
                        mainwindows.WriteINI("Remarks", "信号源备注1", TextBox1.Text, ".\default.ini")
                    Case 1
                        mainwindows.Label6.Text = TextBox1.Text
                        mainwindows.WriteINI("Remarks", "信号源备注2", TextBox1.Text, ".\default.ini")
                    Case 2
                        mainwindows.Label7.Text = TextBox1.Text
                        mainwindows.WriteINI("Remarks", "信号源备注3", TextBox1.Text, ".\default.ini")
                    Case 3
                        mainwindows.Label8.Text = TextBox1.Text
                        mainwindows.WriteINI("Remarks", "信号源备注4", TextBox1.Text, ".\default.ini")
                    Case 4
                        mainwindows.Label9.Text = TextBox1.Text
                        mainwindows.WriteINI("Remarks", "信号源备注5", TextBox1.Text, ".\default.ini")
                    Case 5
                        mainwindows.Label10.Text = TextBox1.Text
                        mainwindows.WriteINI("Remarks", "信号源备注6", TextBox1.Text, ".\default.ini")
                    Case 6
                        mainwindows.Label11.Text = TextBox1.Text
                        mainwindows.WriteINI("Remarks", "信号源备注7", TextBox1.Text, ".\default.ini")
                    Case 7
                        mainwindows.Label12.Text = TextBox1.Text
                        mainwindows.WriteINI("Remarks", "信号源备注8", TextBox1.Text, ".\default.ini")
                    Case 8
                        mainwindows.Label13.Text = TextBox1.Text
                        mainwindows.WriteINI("Remarks", "图层备注1", TextBox1.Text, ".\default.ini")
                    Case 9
                        mainwindows.Label14.Text = TextBox1.Text
                        mainwindows.WriteINI("Remarks", "图层备注2", TextBox1.Text, ".\default.ini")
                    Case 10
                        mainwindows.Label15.Text = TextBox1.Text
                        mainwindows.WriteINI("Remarks", "图层备注3", TextBox1.Text, ".\default.ini")
                    Case 11
                        mainwindows.Label16.Text = TextBox1.Text
                        mainwindows.WriteINI("Remarks", "图层备注4", TextBox1.Text, ".\default.ini")
                End Select
            End If
            ' The close sits inside the Enter check, so other keys only edit the text.
            Me.Close()
        End If
    End Sub
End Class
