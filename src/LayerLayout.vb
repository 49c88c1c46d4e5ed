''' <summary>
''' Lets the user pick one of eight screen layouts, numbered 0 to 7 in LayerMode, and pass the
''' choice to the main window. Load, Button1 and Button3 each show the current mode by bringing its
''' preview picture in front of the stacked picture boxes and setting Label1 from a language entry
''' in default.ini. The three Select blocks map each mode to the same picture and key, so a new
''' layout must be added to all three. The main window is disabled while this form is open and
''' re-enabled when it closes, and confirming copies LayerMode into mainwindows.senddata, calls
''' Sendcommand and starts Timer3.
''' </summary>
Public Class LayerLayout
    ''' <summary>
    ''' Public so the caller can set the starting mode before the form loads; Load has no Case Else,
    ''' so a value outside 0–7 leaves the designer's picture order and label in place.
    ''' </summary>
    Public LayerMode As Byte
    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click
        Me.Close()
        ' Slot 3 carries the chosen mode and slots 4 to 6 are cleared, so no earlier value stays
        ' in them when Sendcommand(8, 15) is called.
        mainwindows.senddata(3) = LayerMode
        mainwindows.senddata(4) = 0
        mainwindows.senddata(5) = 0
        mainwindows.senddata(6) = 0
        mainwindows.Sendcommand(8, 15)
        ' Timer3 is only enabled here; what it then does is handled in mainwindows.
        mainwindows.Timer3.Enabled = True
    End Sub
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' Steps forward with wrap-around: from 7 the value becomes 8, fails the range check and is
        ' reset to 0, showing the single-picture layout again.
        LayerMode += 1
        If LayerMode > 7 Then
            LayerMode = 0
        End If
        ' BringToFront raises the chosen preview above the overlapping picture boxes; the label
        ' text is read for the current Language with an empty string passed as the default.
        Select Case LayerMode
            Case 0
                PictureBox_1M.BringToFront()
                Label1.Text = mainwindows.GetINI(mainwindows.Language, "一画面", "", ".\default.ini")
            Case 1
                PictureBox_1L1R.BringToFront()
                Label1.Text = mainwindows.GetINI(mainwindows.Language, "左右两画面", "", ".\default.ini")
            Case 2
                PictureBox_1U1D.BringToFront()
                Label1.Text = mainwindows.GetINI(mainwindows.Language, "上下两画面", "", ".\default.ini")
            Case 3
                PictureBox_1M2S.BringToFront()
                Label1.Text = mainwindows.GetINI(mainwindows.Language, "一主两副三画面", "", ".\default.ini")
            Case 4
                PictureBox_1M2SM.BringToFront()
                Label1.Text = mainwindows.GetINI(mainwindows.Language, "一主两副镜像", "", ".\default.ini")
            Case 5
                PictureBox_2x2.BringToFront()
                Label1.Text = mainwindows.GetINI(mainwindows.Language, "2x2四画面", "", ".\default.ini")
            Case 6
                PictureBox_1L3R.BringToFront()
                Label1.Text = mainwindows.GetINI(mainwindows.Language, "一主三副", "", ".\default.ini")
            Case 7
                PictureBox_1M2SF.BringToFront()
                Label1.Text = mainwindows.GetINI(mainwindows.Language, "层叠三画面", "", ".\default.ini")
        End Select
    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        ' Steps backward with wrap-around, testing before subtracting because LayerMode is a Byte:
        ' at 0 it jumps to 7 instead of going below zero.
        If LayerMode > 0 Then
            LayerMode -= 1
        Else
            LayerMode = 7
        End If
        Select Case LayerMode
            Case 0
                PictureBox_1M.BringToFront()
                Label1.Text = mainwindows.GetINI(mainwindows.Language, "一画面", "", ".\default.ini")
            Case 1
                PictureBox_1L1R.BringToFront()
                Label1.Text = mainwindows.GetINI(mainwindows.Language, "左右两画面", "", ".\default.ini")
            Case 2
                PictureBox_1U1D.BringToFront()
                Label1.Text = mainwindows.GetINI(mainwindows.Language, "上下两画面", "", ".\default.ini")
            Case 3
                PictureBox_1M2S.BringToFront()
                Label1.Text = mainwindows.GetINI(mainwindows.Language, "一主两副三画面", "", ".\default.ini")
            Case 4
                PictureBox_1M2SM.BringToFront()
                Label1.Text = mainwindows.GetINI(mainwindows.Language, "一主两副镜像", "", ".\default.ini")
            Case 5
                PictureBox_2x2.BringToFront()
                Label1.Text = mainwindows.GetINI(mainwindows.Language, "2x2四画面", "", ".\default.ini")
            Case 6
                PictureBox_1L3R.BringToFront()
                Label1.Text = mainwindows.GetINI(mainwindows.Language, "一主三副", "", ".\default.ini")
            Case 7
                PictureBox_1M2SF.BringToFront()
                Label1.Text = mainwindows.GetINI(mainwindows.Language, "层叠三画面", "", ".\default.ini")
        End Select
    End Sub

    Private Sub LayerLayout_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        ' Blocks use of the main window while a layout is being chosen; FormClosed undoes this
        ' whichever button closes the form.
        mainwindows.Enabled = False
        Select Case LayerMode
            Case 0
                PictureBox_1M.BringToFront()
                Label1.Text = mainwindows.GetINI(mainwindows.Language, "一画面", "", ".\default.ini")
            Case 1
                PictureBox_1L1R.BringToFront()
                Label1.Text = mainwindows.GetINI(mainwindows.Language, "左右两画面", "", ".\default.ini")
            Case 2
                PictureBox_1U1D.BringToFront()
                Label1.Text = mainwindows.GetINI(mainwindows.Language, "上下两画面", "", ".\default.ini")
            Case 3
                PictureBox_1M2S.BringToFront()
                Label1.Text = mainwindows.GetINI(mainwindows.Language, "一主两副三画面", "", ".\default.ini")
            Case 4
                PictureBox_1M2SM.BringToFront()
                Label1.Text = mainwindows.GetINI(mainwindows.Language, "一主两副镜像", "", ".\default.ini")
            Case 5
                PictureBox_2x2.BringToFront()
                Label1.Text = mainwindows.GetINI(mainwindows.Language, "2x2四画面", "", ".\default.ini")
            Case 6
                PictureBox_1L3R.BringToFront()
                Label1.Text = mainwindows.GetINI(mainwindows.Language, "一主三副", "", ".\default.ini")
            Case 7
                PictureBox_1M2SF.BringToFront()
                Label1.Text = mainwindows.GetINI(mainwindows.Language, "层叠三画面", "", ".\default.ini")
        End Select
        ' Button captions are read the same way but fall back to "N/A" instead of an empty string.
        Button2.Text = mainwindows.GetINI(mainwindows.Language, "取消", "N/A", ".\default.ini")
        Button4.Text = mainwindows.GetINI(mainwindows.Language, "确定", "N/A", ".\default.ini")
    End Sub

    Private Sub LayerLayout_FormClosed(sender As Object, e As System.EventArgs) Handles Me.FormClosed
        ' Reached from both the confirm and cancel buttons, since each calls Me.Close.
        mainwindows.Enabled = True
    End Sub
End Class
