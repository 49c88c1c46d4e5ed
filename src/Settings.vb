''' <summary>
''' Settings form that passes output resolution, brightness and a tenths-scaled value to the device
''' through shared state on mainwindows. Each send fills senddata slots 3 to 6 and then calls
''' Sendcommand with a code pair. Each trackbar only copies its value into its paired numeric box,
''' so the numeric box's ValueChanged handler does the send. Load reads the stored OutputResolution
''' back into ComboBox3.
''' </summary>
Public Class Settings

 

    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        ' Reselecting the index already stored in Outputvalue sends nothing.
        If ComboBox3.SelectedIndex <> mainwindows.Outputvalue Then
            mainwindows.Outputvalue = ComboBox3.SelectedIndex


            ' Resolution is the index plus one: index 0 gives 1 and index 9 gives 10. Any other
            ' index leaves OutputResolution unchanged.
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
            ' Slot 3 carries the resolution and the other slots are zeroed before command (8, 7).
            mainwindows.senddata(3) = mainwindows.OutputResolution
            mainwindows.senddata(4) = 0
            mainwindows.senddata(5) = 0
            mainwindows.senddata(6) = 0
            mainwindows.Sendcommand(8, 7)
        End If
    End Sub

    Private Sub 默认亮度_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 默认亮度.Click
        ' The ValueChanged handler sends only if the value actually changes, so clicking again at
        ' 50 sends nothing.
        Me.NumericUpDown2.Value = 50
    End Sub

    Private Sub NumericUpDown2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown2.ValueChanged
        Me.TrackBar2.Value = Me.NumericUpDown2.Value
        ' Brightness goes in slot 4, not slot 3, for command (8, 8).
        mainwindows.senddata(3) = 0
        mainwindows.senddata(4) = Me.NumericUpDown2.Value
        mainwindows.senddata(5) = 0
        mainwindows.senddata(6) = 0
        mainwindows.Sendcommand(8, 8)

    End Sub

    Private Sub TrackBar2_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar2.Scroll
        Me.NumericUpDown2.Value = Me.TrackBar2.Value
    End Sub

    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged
        ' The trackbar holds tenths. For example, 1.5 becomes 15, and that same 15 is sent in slot
        ' 3 with command (8, 16).
        Me.TrackBar1.Value = Me.NumericUpDown1.Value * 10
        mainwindows.senddata(3) = Me.TrackBar1.Value
        mainwindows.senddata(4) = 0
        mainwindows.senddata(5) = 0
        mainwindows.senddata(6) = 0
        mainwindows.Sendcommand(8, 16)
    End Sub

    Private Sub TrackBar1_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar1.Scroll
        ' Dividing by 10 maps 15 back to 1.5. Setting the box raises NumericUpDown1_ValueChanged,
        ' which does the send.
        Me.NumericUpDown1.Value = Me.TrackBar1.Value / 10
    End Sub

    Private Sub Settings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Any error below is skipped and loading continues.
        On Error Resume Next

        Call mainwindows.Language_Switch(mainwindows.GetINI("Lang", "Language", "English", ".\default.ini"))

        ' This reverses the index-plus-one mapping. Setting SelectedIndex raises
        ' ComboBox3_SelectedIndexChanged, which sends only when Outputvalue differs.
        Select Case mainwindows.OutputResolution
            Case 1
                ComboBox3.SelectedIndex = 0
            Case 2
                ComboBox3.SelectedIndex = 1
            Case 3
                ComboBox3.SelectedIndex = 2
            Case 4
                ComboBox3.SelectedIndex = 3
            Case 5
                ComboBox3.SelectedIndex = 4
            Case 6
                ComboBox3.SelectedIndex = 5
            Case 7
                ComboBox3.SelectedIndex = 6
            Case 8
                ComboBox3.SelectedIndex = 7
            Case 9
                ComboBox3.SelectedIndex = 8
            Case 10
                ComboBox3.SelectedIndex = 9
        End Select


    End Sub

    ''' <summary>
    ''' Calls mainwindows.ReadBack_Info first, then sets all four First_load flags on mainwindows to
    ''' True.
    ''' </summary>
    Private Sub ReadBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        mainwindows.ReadBack_Info()
        mainwindows.First_load_A = True
        mainwindows.First_load_B = True
        mainwindows.First_load_C = True
        mainwindows.First_load_D = True
    End Sub
End Class
