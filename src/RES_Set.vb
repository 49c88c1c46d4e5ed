''' <summary>
''' Lets the user choose one of ten output settings and pushes the choice into shared state on
''' mainwindows. On load, the form applies the language from default.ini and maps the stored
''' OutputResolution (1–10) to the combo box index (0–9). Picking a different index stores it in
''' Outputvalue, sets OutputResolution, fills senddata and calls Sendcommand. The next button, or
''' pressing N while it has focus, opens SpliceLeader and closes this form.
''' </summary>
Public Class RES_Set
    Private Sub 下一步_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 下一步.Click
        SpliceLeader.Show()
        Me.Close()
    End Sub

    Private Sub 取消_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 取消.Click
        ' Closing here does not undo a value already sent from the combo box.
        Me.Close()
    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        ' This guard skips the send when the index equals the stored Outputvalue, including when
        ' Load sets the index to the value already held.
        If ComboBox3.SelectedIndex <> mainwindows.Outputvalue Then
            mainwindows.Outputvalue = CByte(ComboBox3.SelectedIndex)
            ' Each index maps to the index plus one, so index 4 gives OutputResolution 5.
            Select Case ComboBox3.SelectedIndex
                Case 0
                    mainwindows.OutputResolution = 1
                Case 1
                    mainwindows.OutputResolution = 2
                Case 2
                    mainwindows.OutputResolution = 3
                Case 3
                    mainwindows.OutputResolution = 4
                Case 4
                    mainwindows.OutputResolution = 5
                Case 5
                    mainwindows.OutputResolution = 6
                Case 6
                    mainwindows.OutputResolution = 7
                Case 7
                    mainwindows.OutputResolution = 8
                Case 8
                    mainwindows.OutputResolution = 9
                Case 9
                    mainwindows.OutputResolution = 10
            End Select
            ' Byte 3 carries the new value, and bytes 4–6 are zeroed before Sendcommand(8, 7) is
            ' called.
            mainwindows.senddata(3) = mainwindows.OutputResolution
            mainwindows.senddata(4) = 0
            mainwindows.senddata(5) = 0
            mainwindows.senddata(6) = 0

            mainwindows.Sendcommand(8, 7)
        End If
    End Sub

    Private Sub RES_Set_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mainwindows.Language_Switch(mainwindows.GetINI("Lang", "Language", "English", ".\default.ini"))
        ' A value outside 1–10 matches no case and leaves the selection as it was. Setting
        ' SelectedIndex here raises SelectedIndexChanged, which sends only if the index differs
        ' from Outputvalue.
        Select Case mainwindows.OutputResolution
            Case 1
                Me.ComboBox3.SelectedIndex = 0
            Case 2
                Me.ComboBox3.SelectedIndex = 1
            Case 3
                Me.ComboBox3.SelectedIndex = 2
            Case 4
                Me.ComboBox3.SelectedIndex = 3
            Case 5
                Me.ComboBox3.SelectedIndex = 4
            Case 6
                Me.ComboBox3.SelectedIndex = 5
            Case 7
                Me.ComboBox3.SelectedIndex = 6
            Case 8
                Me.ComboBox3.SelectedIndex = 7
            Case 9
                Me.ComboBox3.SelectedIndex = 8
            Case 10
                Me.ComboBox3.SelectedIndex = 9
        End Select
    End Sub

    Private Sub 下一步_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles 下一步.KeyDown
        ' The N key does the same as clicking the button.
        If (e.KeyCode = Keys.N) Then
            SpliceLeader.Show()
            Me.Close()
        End If
    End Sub
End Class
