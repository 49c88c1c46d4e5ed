''' <summary>
''' Runs a wizard for splicing up to four output channels. The operator picks one of seven layouts
''' on Panel2, applies it through the main window, then edits each channel's horizontal and vertical
''' start and the overall total size on Panel1. Timer_Splice keeps laying out the Splice_1..Splice_4
''' preview boxes for the chosen mode, centres each channel's editors on its box and recomputes this
''' class's own start and total fields. Each numeric editor sends its new value straight away as two
''' bytes through mainwindows.senddata and Sendcommand. Editor values are loaded from mainwindows on
''' Load and again after Button3 applies a layout.
''' </summary>
Public Class SpliceLeader


    Public splice_1_TRUEwidth As Integer ' 分割线的实际宽高，用于计算有效图像信号的宽高
    Public splice_1_TRUEheight As Integer
    Public splice_1_TRUE_Hstart As Integer ' 分割线的实际水平起始
    Public splice_1_TRUE_Vstart As Integer ' 分割线的实际垂直起始

    Public splice_2_TRUEwidth As Integer
    Public splice_2_TRUEheight As Integer
    Public splice_2_TRUE_Hstart As Integer
    Public splice_2_TRUE_Vstart As Integer

    Public splice_3_TRUEwidth As Integer
    Public splice_3_TRUEheight As Integer
    Public splice_3_TRUE_Hstart As Integer
    Public splice_3_TRUE_Vstart As Integer

    Public splice_4_TRUEwidth As Integer
    Public splice_4_TRUEheight As Integer
    Public splice_4_TRUE_Hstart As Integer
    Public splice_4_TRUE_Vstart As Integer

    ''' <summary>
    ''' Overall width and height of the spliced picture, set by Timer_Splice_Tick from the channel
    ''' widths and heights of the current mode.
    ''' </summary>
    Public splice_all_TRUE_Htotal As Integer
    Public splice_all_TRUE_Vtotal As Integer

    ''' <summary>
    ''' Timer_Splice_Tick sets these per mode, and layouts with fewer than four channels switch off
    ''' the unused ones.
    ''' </summary>
    Public splice_1_EN As Boolean  ' 输出通道的使能状态
    Public splice_2_EN As Boolean
    Public splice_3_EN As Boolean
    Public splice_4_EN As Boolean

    ''' <summary>
    ''' Layout being chosen in the wizard, 1 to 7. It starts as the main window's mode, and Button4
    ''' and Button5 change only this copy.
    ''' </summary>
    Dim splice_mode As Byte
    Public splice_allout_selected As Boolean

    Public splice_Hactive_A As Integer
    Public splice_Vactive_A As Integer
    Public splice_Hstart_A As Integer
    Public splice_Vstart_A As Integer

    Public splice_Hactive_B As Integer
    Public splice_Vactive_B As Integer
    Public splice_Hstart_B As Integer
    Public splice_Vstart_B As Integer

    Public splice_Hactive_C As Integer
    Public splice_Vactive_C As Integer
    Public splice_Hstart_C As Integer
    Public splice_Vstart_C As Integer

    Public splice_Hactive_D As Integer
    Public splice_Vactive_D As Integer
    Public splice_Hstart_D As Integer
    Public splice_Vstart_D As Integer
    Public select_splice As Byte

    ''' <summary>
    ''' Writes one key into an INI file through the Windows WritePrivateProfileString API and
    ''' returns that call's result, which is nonzero on success. The third argument is the text
    ''' written.
    ''' </summary>
    Public Function WriteINI(ByVal Section As String, ByVal AppName As String, _
            ByVal lpDefault As String, ByVal FileName As String) As Long
        Return WritePrivateProfileString(Section, AppName, _
            lpDefault, FileName)
    End Function
    Private Function GetINI(ByVal Section As String, _
            ByVal AppName As String, ByVal lpDefault As String, ByVal FileName As String) As String
        Dim strBuffer As String = ""
        strBuffer = LSet(strBuffer, 256)
        GetPrivateProfileString(Section, AppName, _
            lpDefault, strBuffer, Len(strBuffer), FileName)
        Return Microsoft.VisualBasic.Left(strBuffer, InStr(strBuffer, Chr(0)) - 1)
    End Function
    ''' <summary>
    ''' Restores the language, picks the preview image for the main window's current mode and fills
    ''' the editors from the main window's stored values. Each editor has a ValueChanged handler, so
    ''' any stored value that differs from the editor's current value is sent to the device during
    ''' load. A stored value outside an editor's Minimum..Maximum makes the Value setter throw.
    ''' </summary>
    Private Sub SpliceLeader_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BringToFront()
        ' The language comes from the Lang/Language key of default.ini in the working directory,
        ' with English as the fallback.
        mainwindows.Language_Switch(mainwindows.GetINI("Lang", "Language", "English", ".\default.ini"))
        select_splice = 1
        ' Takes a working copy so that mainwindows.Splice_mode still holds the applied mode when
        ' Button3 compares the two.
        splice_mode = mainwindows.Splice_mode

        ' A mode outside 1..7 leaves the designer's background image in place.
        Select Case mainwindows.Splice_mode
            Case 1
                Panel2.BackgroundImage = My.Resources.拼接向导1X4黑2
            Case 2
                Panel2.BackgroundImage = My.Resources.拼接向导4X1黑2
            Case 3
                Panel2.BackgroundImage = My.Resources.拼接向导1X3黑2
            Case 4
                Panel2.BackgroundImage = My.Resources.拼接向导3X1黑2
            Case 5
                Panel2.BackgroundImage = My.Resources.拼接向导1X2黑2
            Case 6
                Panel2.BackgroundImage = My.Resources.拼接向导2X1黑2
            Case 7
                Panel2.BackgroundImage = My.Resources.拼接向导2X2黑2
        End Select
        ' NumericUpDown2 is the horizontal total and NumericUpDown1 the vertical total. Their
        ' handlers send them as items 4 and 5.
        NumericUpDown2.Value = mainwindows.splice_all_TRUE_Htotal
        NumericUpDown1.Value = mainwindows.splice_all_TRUE_Vtotal
        NumericUpDown_HS_A.Value = mainwindows.splice_1_TRUE_Hstart
        NumericUpDown_VS_A.Value = mainwindows.splice_1_TRUE_Vstart
        NumericUpDown_HS_B.Value = mainwindows.splice_2_TRUE_Hstart
        NumericUpDown_VS_B.Value = mainwindows.splice_2_TRUE_Vstart
        NumericUpDown_HS_C.Value = mainwindows.splice_3_TRUE_Hstart
        NumericUpDown_VS_C.Value = mainwindows.splice_3_TRUE_Vstart
        NumericUpDown_HS_D.Value = mainwindows.splice_4_TRUE_Hstart
        NumericUpDown_VS_D.Value = mainwindows.splice_4_TRUE_Vstart

    End Sub

    ''' <summary>
    ''' Finishing only closes the form. Each value was already sent when its editor changed, so
    ''' closing commits nothing more.
    ''' </summary>
    Private Sub 完成_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 完成.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Cancel also only closes the form. It does not take back values that the ValueChanged
    ''' handlers have already sent.
    ''' </summary>
    Private Sub 取消_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 取消.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' 上一步 on step three returns to step two. The left arrow on step two is handled by
    ''' Button4_Click. Both panels share the same place and size, so only visibility switches the
    ''' step.
    ''' </summary>
    Private Sub 上一步_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 上一步.Click
        Panel2.Visible = True
        Panel1.Visible = False
    End Sub


    ''' <summary>
    ''' Runs repeatedly while the wizard is open. It places each channel's editors and labels on its
    ''' preview box, then resizes the boxes for splice_mode and recomputes the start and total
    ''' fields from the channel widths and heights.
    ''' </summary>
    Private Sub Timer_Splice_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_Splice.Tick
        Dim picH, picV As Integer

        ' The preview area has its top-left corner at (104, 44) and measures 828 by 516 pixels.
        ' Each mode divides this rectangle among the boxes.
        Dim picLeft As Integer = 104
        Dim picTop As Integer = 44

        picH = 828
        picV = 516

        ' 更新NUMMERIC UPDOWN控件的位置
        NumericUpDown_HS_A.Left = Splice_1.Left + Splice_1.Width / 2 - 35
        NumericUpDown_HS_A.Top = Splice_1.Top + Splice_1.Height / 2 - 20

        NumericUpDown_VS_A.Left = Splice_1.Left + Splice_1.Width / 2 - 35
        NumericUpDown_VS_A.Top = Splice_1.Top + Splice_1.Height / 2 + 15

        ' Labels sit 55 pixels left of the editors (offset -90 against -35) and 5 pixels lower,
        ' one beside the H editor and one beside the V editor.
        Label1.Left = Splice_1.Left + Splice_1.Width / 2 - 90
        Label1.Top = Splice_1.Top + Splice_1.Height / 2 - 15

        Label2.Left = Splice_1.Left + Splice_1.Width / 2 - 90
        Label2.Top = Splice_1.Top + Splice_1.Height / 2 + 20

        ' A box with no height or no width is unused in this mode, so its editors and labels are
        ' hidden rather than moved. Modes 3 to 6 set only the height to zero, and that is enough
        ' for this test.
        If (Splice_2.Height > 0 And Splice_2.Width > 0) Then
            NumericUpDown_HS_B.Visible = True
            NumericUpDown_VS_B.Visible = True
            Label4.Visible = True
            Label3.Visible = True

            NumericUpDown_HS_B.Left = Splice_2.Left + Splice_2.Width / 2 - 35
            NumericUpDown_HS_B.Top = Splice_2.Top + Splice_2.Height / 2 - 20

            NumericUpDown_VS_B.Left = Splice_2.Left + Splice_2.Width / 2 - 35
            NumericUpDown_VS_B.Top = Splice_2.Top + Splice_2.Height / 2 + 15

            Label4.Left = Splice_2.Left + Splice_2.Width / 2 - 90
            Label4.Top = Splice_2.Top + Splice_2.Height / 2 - 15

            Label3.Left = Splice_2.Left + Splice_2.Width / 2 - 90
            Label3.Top = Splice_2.Top + Splice_2.Height / 2 + 20
        Else
            NumericUpDown_HS_B.Visible = False
            NumericUpDown_VS_B.Visible = False
            Label4.Visible = False
            Label3.Visible = False
        End If

        If (Splice_3.Height > 0 And Splice_3.Width > 0) Then
            NumericUpDown_HS_C.Visible = True
            NumericUpDown_VS_C.Visible = True
            Label6.Visible = True
            Label5.Visible = True

            NumericUpDown_HS_C.Left = Splice_3.Left + Splice_3.Width / 2 - 35
            NumericUpDown_HS_C.Top = Splice_3.Top + Splice_3.Height / 2 - 20

            NumericUpDown_VS_C.Left = Splice_3.Left + Splice_3.Width / 2 - 35
            NumericUpDown_VS_C.Top = Splice_3.Top + Splice_3.Height / 2 + 15

            Label6.Left = Splice_3.Left + Splice_3.Width / 2 - 90
            Label6.Top = Splice_3.Top + Splice_3.Height / 2 - 15

            Label5.Left = Splice_3.Left + Splice_3.Width / 2 - 90
            Label5.Top = Splice_3.Top + Splice_3.Height / 2 + 20
        Else
            NumericUpDown_HS_C.Visible = False
            NumericUpDown_VS_C.Visible = False
            Label6.Visible = False
            Label5.Visible = False
        End If

        If (Splice_4.Height > 0 And Splice_4.Width > 0) Then
            NumericUpDown_HS_D.Visible = True
            NumericUpDown_VS_D.Visible = True
            Label8.Visible = True
            Label7.Visible = True

            NumericUpDown_HS_D.Left = Splice_4.Left + Splice_4.Width / 2 - 35
            NumericUpDown_HS_D.Top = Splice_4.Top + Splice_4.Height / 2 - 20

            NumericUpDown_VS_D.Left = Splice_4.Left + Splice_4.Width / 2 - 35
            NumericUpDown_VS_D.Top = Splice_4.Top + Splice_4.Height / 2 + 15

            Label8.Left = Splice_4.Left + Splice_4.Width / 2 - 90
            Label8.Top = Splice_4.Top + Splice_4.Height / 2 - 15

            Label7.Left = Splice_4.Left + Splice_4.Width / 2 - 90
            Label7.Top = Splice_4.Top + Splice_4.Height / 2 + 20
        Else
            NumericUpDown_HS_D.Visible = False
            NumericUpDown_VS_D.Visible = False
            Label8.Visible = False
            Label7.Visible = False
        End If

        ' Modes 1, 3 and 5 split the preview into 4, 3 or 2 columns, modes 2, 4 and 6 into 4, 3 or
        ' 2 rows, and mode 7 into a 2 by 2 grid.
        Select Case splice_mode
            Case 1
                ' 828 / 4 = 207 at the full height of 516, so the four columns start at x = 104,
                ' 311, 518 and 725.
                Splice_1.Width = picH / 4
                Splice_1.Height = picV
                Splice_1.Left = picLeft
                Splice_1.Top = picTop

                Splice_2.Width = picH / 4
                Splice_2.Height = picV
                Splice_2.Left = Splice_1.Left + Splice_1.Width
                Splice_2.Top = picTop

                Splice_3.Width = picH / 4
                Splice_3.Height = picV
                Splice_3.Left = Splice_2.Left + Splice_2.Width
                Splice_3.Top = picTop

                Splice_4.Width = picH / 4
                Splice_4.Height = picV
                Splice_4.Left = Splice_3.Left + Splice_3.Width
                Splice_4.Top = picTop

                ' Columns sit side by side, so the total width is the sum of the widths and the
                ' height is channel 1's. For example, four 1920-wide channels give 7680.
                splice_all_TRUE_Htotal = splice_1_TRUEwidth + splice_2_TRUEwidth + splice_3_TRUEwidth + splice_4_TRUEwidth
                splice_all_TRUE_Vtotal = splice_1_TRUEheight

                splice_1_TRUE_Hstart = 0
                splice_1_TRUE_Vstart = 0

                ' Each horizontal start is the sum of the widths before it. With 1920-wide
                ' channels the starts are 0, 1920, 3840 and 5760.
                splice_2_TRUE_Hstart = splice_1_TRUEwidth
                splice_2_TRUE_Vstart = 0

                splice_3_TRUE_Hstart = splice_1_TRUEwidth + splice_2_TRUEwidth
                splice_3_TRUE_Vstart = 0

                splice_4_TRUE_Hstart = splice_1_TRUEwidth + splice_2_TRUEwidth + splice_3_TRUEwidth
                splice_4_TRUE_Vstart = 0

                splice_1_EN = True
                splice_2_EN = True
                splice_3_EN = True
                splice_4_EN = True
            Case 2
                Splice_1.Width = picH
                ' 516 / 4 = 129, so the rows start at y = 44, 173, 302 and 431.
                Splice_1.Height = (picV) / 4
                Splice_1.Left = picLeft
                Splice_1.Top = picTop

                Splice_2.Width = picH
                Splice_2.Height = (picV) / 4
                Splice_2.Left = picLeft
                Splice_2.Top = Splice_1.Height + Splice_1.Top

                Splice_3.Width = picH
                Splice_3.Height = (picV) / 4
                Splice_3.Left = picLeft
                Splice_3.Top = Splice_2.Height + Splice_2.Top

                Splice_4.Width = picH
                Splice_4.Height = (picV) / 4
                Splice_4.Left = picLeft
                Splice_4.Top = Splice_3.Height + Splice_3.Top

                ' Rows are stacked, so the total height is the sum of the heights. The vertical
                ' starts are running sums of the heights, and every horizontal start is 0.
                splice_all_TRUE_Vtotal = splice_1_TRUEheight + splice_2_TRUEheight + splice_3_TRUEheight + splice_4_TRUEheight


                splice_1_TRUE_Hstart = 0
                splice_1_TRUE_Vstart = 0

                splice_2_TRUE_Hstart = 0
                splice_2_TRUE_Vstart = splice_1_TRUEheight

                splice_3_TRUE_Hstart = 0
                splice_3_TRUE_Vstart = splice_1_TRUEheight + splice_2_TRUEheight

                splice_4_TRUE_Hstart = 0
                splice_4_TRUE_Vstart = splice_1_TRUEheight + splice_2_TRUEheight + splice_3_TRUEheight

                splice_1_EN = True
                splice_2_EN = True
                splice_3_EN = True
                splice_4_EN = True
            Case 3
                ' 828 / 3 = 276, so the columns start at x = 104, 380 and 656.
                Splice_1.Width = picH / 3
                Splice_1.Height = picV
                Splice_1.Left = picLeft
                Splice_1.Top = picTop

                Splice_2.Width = picH / 3
                Splice_2.Height = picV
                Splice_2.Left = Splice_1.Left + Splice_1.Width
                Splice_2.Top = picTop

                Splice_3.Width = picH / 3
                Splice_3.Height = picV
                Splice_3.Left = Splice_2.Left + Splice_2.Width
                Splice_3.Top = picTop

                ' Zero height hides channel 4's editors on the next tick. Its width and position
                ' keep their last values.
                Splice_4.Height = 0

                splice_all_TRUE_Htotal = splice_1_TRUEwidth + splice_2_TRUEwidth + splice_3_TRUEwidth
                splice_all_TRUE_Vtotal = splice_1_TRUEheight

                splice_1_TRUE_Hstart = 0
                splice_1_TRUE_Vstart = 0

                splice_2_TRUE_Hstart = splice_1_TRUEwidth
                splice_2_TRUE_Vstart = 0

                splice_3_TRUE_Hstart = splice_1_TRUEwidth + splice_2_TRUEwidth
                splice_3_TRUE_Vstart = 0

                splice_1_EN = True
                splice_2_EN = True
                splice_3_EN = True
                splice_4_EN = False
            Case 4
                Splice_1.Width = picH
                ' 516 / 3 = 172, so the rows start at y = 44, 216 and 388.
                Splice_1.Height = (picV) / 3
                Splice_1.Left = picLeft
                Splice_1.Top = picTop

                Splice_2.Width = picH
                Splice_2.Height = (picV) / 3
                Splice_2.Left = picLeft
                Splice_2.Top = Splice_1.Height + Splice_1.Top

                Splice_3.Width = picH
                Splice_3.Height = (picV) / 3
                Splice_3.Left = picLeft
                Splice_3.Top = Splice_2.Height + Splice_2.Top

                Splice_4.Height = 0

                splice_all_TRUE_Vtotal = splice_1_TRUEheight + splice_2_TRUEheight + splice_3_TRUEheight

                splice_1_TRUE_Hstart = 0
                splice_1_TRUE_Vstart = 0

                splice_2_TRUE_Hstart = 0
                splice_2_TRUE_Vstart = splice_1_TRUEheight

                splice_3_TRUE_Hstart = 0
                splice_3_TRUE_Vstart = splice_1_TRUEheight + splice_2_TRUEheight


                splice_1_EN = True
                splice_2_EN = True
                splice_3_EN = True
                splice_4_EN = False
            Case 5
                ' 828 / 2 = 414, so channel 2 starts at x = 518.
                Splice_1.Width = picH / 2
                Splice_1.Height = picV
                Splice_1.Left = picLeft
                Splice_1.Top = picTop

                Splice_2.Width = picH / 2
                Splice_2.Height = picV
                Splice_2.Left = Splice_1.Width + picLeft
                Splice_2.Top = picTop

                Splice_3.Height = 0
                Splice_4.Height = 0


                splice_all_TRUE_Vtotal = splice_1_TRUEheight

                splice_1_TRUE_Hstart = 0
                splice_1_TRUE_Vstart = 0

                splice_2_TRUE_Hstart = splice_1_TRUEwidth
                splice_2_TRUE_Vstart = 0

                splice_1_EN = True
                splice_2_EN = True
                splice_3_EN = False
                splice_4_EN = False
            Case 6
                Splice_1.Width = picH
                ' 516 / 2 = 258, so channel 2 starts at y = 302.
                Splice_1.Height = (picV) / 2
                Splice_1.Left = picLeft
                Splice_1.Top = picTop

                Splice_2.Width = picH
                Splice_2.Height = (picV) / 2
                Splice_2.Left = picLeft
                Splice_2.Top = Splice_1.Top + Splice_1.Height

                Splice_3.Height = 0
                Splice_4.Height = 0

                splice_all_TRUE_Vtotal = splice_1_TRUEheight + splice_2_TRUEheight

                splice_1_TRUE_Hstart = 0
                splice_1_TRUE_Vstart = 0

                splice_2_TRUE_Hstart = 0
                splice_2_TRUE_Vstart = splice_1_TRUEheight

                splice_1_EN = True
                splice_2_EN = True
                splice_3_EN = False
                splice_4_EN = False
            Case 7
                Splice_1.Width = picH / 2
                Splice_1.Height = (picV) / 2
                Splice_1.Left = picLeft
                Splice_1.Top = picTop

                ' The right column and the bottom row take whatever the first column and row
                ' leave, so the grid always fills the full 828 by 516.
                Splice_2.Width = picH - Splice_1.Width
                Splice_2.Height = Splice_1.Height
                Splice_2.Left = Splice_1.Width + picLeft
                Splice_2.Top = picTop

                Splice_3.Width = Splice_1.Width
                Splice_3.Height = (picV) - Splice_1.Height
                Splice_3.Left = Splice_1.Left
                Splice_3.Top = Splice_1.Top + Splice_1.Height

                Splice_4.Width = Splice_2.Width
                Splice_4.Height = Splice_3.Height
                Splice_4.Left = Splice_2.Left
                Splice_4.Top = Splice_3.Top

                ' Only the left column adds height, because channels 1 and 3 are stacked and
                ' channels 2 and 4 sit beside them, offset by splice_1_TRUEwidth.
                splice_all_TRUE_Vtotal = splice_1_TRUEheight + splice_3_TRUEheight

                splice_1_TRUE_Hstart = 0
                splice_1_TRUE_Vstart = 0

                splice_2_TRUE_Hstart = splice_1_TRUEwidth
                splice_2_TRUE_Vstart = 0

                splice_3_TRUE_Hstart = 0
                splice_3_TRUE_Vstart = splice_1_TRUEheight

                ' Channel 4 starts at channel 1's width and channel 1's height. With 1920 by 1080
                ' channels that is (1920, 1080).
                splice_4_TRUE_Hstart = splice_1_TRUEwidth
                splice_4_TRUE_Vstart = splice_1_TRUEheight

                splice_1_EN = True
                splice_2_EN = True
                splice_3_EN = True
                splice_4_EN = True
        End Select
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closes the wizard and opens RES_Set.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
        RES_Set.Show()
    End Sub

    ''' <summary>
    ''' Applies the chosen layout and moves on to the start-position step.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' The layout command goes out only when the chosen mode differs from the main window's, so
        ' confirming the current layout sends nothing. Byte 3 carries the new mode and bytes 4 to
        ' 6 are cleared before Sendcommand(8, 5).
        If (splice_mode <> mainwindows.Splice_mode) Then
            mainwindows.senddata(3) = splice_mode
            mainwindows.senddata(4) = 0
            mainwindows.senddata(5) = 0
            mainwindows.senddata(6) = 0
            mainwindows.Sendcommand(8, 5)
        End If
        ' Whether or not a command was sent, the switch to Panel1 and the reload of values from
        ' mainwindows happen on the reading timer's next tick, not here.
        Timer_ReadSplicedata.Enabled = True
    End Sub

    ''' <summary>
    ''' Steps forward through modes 1 to 7, wrapping from 7 to 1. Only the preview image changes,
    ''' and nothing is sent until Button3.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        splice_mode = splice_mode + 1
        If splice_mode > 7 Then splice_mode = 1
        Select Case splice_mode
            Case 1
                Panel2.BackgroundImage = My.Resources.拼接向导1X4黑2
            Case 2
                Panel2.BackgroundImage = My.Resources.拼接向导4X1黑2
            Case 3
                Panel2.BackgroundImage = My.Resources.拼接向导1X3黑2
            Case 4
                Panel2.BackgroundImage = My.Resources.拼接向导3X1黑2
            Case 5
                Panel2.BackgroundImage = My.Resources.拼接向导1X2黑2
            Case 6
                Panel2.BackgroundImage = My.Resources.拼接向导2X1黑2
            Case 7
                Panel2.BackgroundImage = My.Resources.拼接向导2X2黑2
        End Select
    End Sub

    ''' <summary>
    ''' Steps backward through the modes, wrapping from 1 to 7, and shows the matching preview
    ''' image.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If splice_mode > 1 Then
            splice_mode = splice_mode - 1
        Else
            splice_mode = 7
        End If

        Select Case splice_mode
            Case 1
                Panel2.BackgroundImage = My.Resources.拼接向导1X4黑2
            Case 2
                Panel2.BackgroundImage = My.Resources.拼接向导4X1黑2
            Case 3
                Panel2.BackgroundImage = My.Resources.拼接向导1X3黑2
            Case 4
                Panel2.BackgroundImage = My.Resources.拼接向导3X1黑2
            Case 5
                Panel2.BackgroundImage = My.Resources.拼接向导1X2黑2
            Case 6
                Panel2.BackgroundImage = My.Resources.拼接向导2X1黑2
            Case 7
                Panel2.BackgroundImage = My.Resources.拼接向导2X2黑2
        End Select
    End Sub

    Private Sub Splice_3_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Splice_3.MouseUp


    End Sub

    Private Sub Splice_4_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Splice_4.MouseUp

    End Sub

    Private Sub Splice_2_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Splice_2.MouseUp
    End Sub

    Private Sub Splice_1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Splice_1.MouseUp
    End Sub

    ''' <summary>
    ''' Runs once because it disables itself at the end. It shows Panel1, hides Panel2 and copies
    ''' the main window's stored starts and totals into the editors. Any value that changes fires
    ''' that editor's handler, which sends it back to the device.
    ''' </summary>
    Private Sub Timer_ReadSplicedata_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_ReadSplicedata.Tick
        Panel1.Visible = True
        Panel2.Visible = False
        NumericUpDown2.Value = mainwindows.splice_all_TRUE_Htotal
        NumericUpDown1.Value = mainwindows.splice_all_TRUE_Vtotal
        NumericUpDown_HS_A.Value = mainwindows.splice_1_TRUE_Hstart
        NumericUpDown_VS_A.Value = mainwindows.splice_1_TRUE_Vstart
        NumericUpDown_HS_B.Value = mainwindows.splice_2_TRUE_Hstart
        NumericUpDown_VS_B.Value = mainwindows.splice_2_TRUE_Vstart
        NumericUpDown_HS_C.Value = mainwindows.splice_3_TRUE_Hstart
        NumericUpDown_VS_C.Value = mainwindows.splice_3_TRUE_Vstart
        NumericUpDown_HS_D.Value = mainwindows.splice_4_TRUE_Hstart
        NumericUpDown_VS_D.Value = mainwindows.splice_4_TRUE_Vstart

        Timer_ReadSplicedata.Enabled = False
    End Sub

    ''' <summary>
    ''' Every editor handler fills the same four bytes. Byte 3 selects the channel (0 to 3) and byte
    ''' 4 the item: 0 for the H start, 1 for the V start, and 4 or 5 for the horizontal or vertical
    ''' total under channel 0. Bytes 5 and 6 carry the value, high byte first, and then
    ''' Sendcommand(8, 9) is called.
    ''' </summary>
    Private Sub NumericUpDown2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown2.ValueChanged
        mainwindows.senddata(3) = 0
        mainwindows.senddata(4) = 4
        ' The value is split into a high part and a low byte. For example, 1920 gives 1920 \ 256 =
        ' 7 and 1920 Mod 256 = 128. The split fits two bytes for 0 to 65535, and Convert.ToByte
        ' throws on a negative value because Mod keeps the sign.
        mainwindows.senddata(5) = Convert.ToInt64(NumericUpDown2.Value) \ 256
        mainwindows.senddata(6) = Convert.ToByte(NumericUpDown2.Value Mod 256)
        mainwindows.Sendcommand(8, 9)
    End Sub

    ''' <summary>
    ''' Vertical total: channel 0, item 5, with the same high and low byte split.
    ''' </summary>
    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged
        mainwindows.senddata(3) = 0
        mainwindows.senddata(4) = 5
        mainwindows.senddata(5) = Convert.ToInt64(NumericUpDown1.Value) \ 256
        mainwindows.senddata(6) = Convert.ToByte(NumericUpDown1.Value Mod 256)
        mainwindows.Sendcommand(8, 9)
    End Sub

    ''' <summary>
    ''' Channel A is index 0. Item 0 is its horizontal start, and the next handler sends item 1, its
    ''' vertical start.
    ''' </summary>
    Private Sub NumericUpDown_HS_A_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown_HS_A.ValueChanged
        mainwindows.senddata(3) = 0
        mainwindows.senddata(4) = 0
        mainwindows.senddata(5) = Convert.ToInt64(NumericUpDown_HS_A.Value) \ 256
        mainwindows.senddata(6) = Convert.ToByte(NumericUpDown_HS_A.Value Mod 256)
        mainwindows.Sendcommand(8, 9)
    End Sub

    Private Sub NumericUpDown_VS_A_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown_VS_A.ValueChanged
        mainwindows.senddata(3) = 0
        mainwindows.senddata(4) = 1
        mainwindows.senddata(5) = Convert.ToInt64(NumericUpDown_VS_A.Value) \ 256
        mainwindows.senddata(6) = Convert.ToByte(NumericUpDown_VS_A.Value Mod 256)
        mainwindows.Sendcommand(8, 9)
    End Sub

    ''' <summary>
    ''' Channel B is index 1, with item 0 for the horizontal start and item 1 for the vertical
    ''' start.
    ''' </summary>
    Private Sub NumericUpDown_HS_B_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown_HS_B.ValueChanged
        mainwindows.senddata(3) = 1
        mainwindows.senddata(4) = 0
        mainwindows.senddata(5) = Convert.ToInt64(NumericUpDown_HS_B.Value) \ 256
        mainwindows.senddata(6) = Convert.ToByte(NumericUpDown_HS_B.Value Mod 256)
        mainwindows.Sendcommand(8, 9)
    End Sub

    Private Sub NumericUpDown_VS_B_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown_VS_B.ValueChanged
        mainwindows.senddata(3) = 1
        mainwindows.senddata(4) = 1
        mainwindows.senddata(5) = Convert.ToInt64(NumericUpDown_VS_B.Value) \ 256
        mainwindows.senddata(6) = Convert.ToByte(NumericUpDown_VS_B.Value Mod 256)
        mainwindows.Sendcommand(8, 9)
    End Sub

    ''' <summary>
    ''' Channel C is index 2, with the same item codes as channels A and B.
    ''' </summary>
    Private Sub NumericUpDown_HS_C_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown_HS_C.ValueChanged
        mainwindows.senddata(3) = 2
        mainwindows.senddata(4) = 0
        mainwindows.senddata(5) = Convert.ToInt64(NumericUpDown_HS_C.Value) \ 256
        mainwindows.senddata(6) = Convert.ToByte(NumericUpDown_HS_C.Value Mod 256)
        mainwindows.Sendcommand(8, 9)
    End Sub

    Private Sub NumericUpDown_VS_C_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown_VS_C.ValueChanged
        mainwindows.senddata(3) = 2
        mainwindows.senddata(4) = 1
        mainwindows.senddata(5) = Convert.ToInt64(NumericUpDown_VS_C.Value) \ 256
        mainwindows.senddata(6) = Convert.ToByte(NumericUpDown_VS_C.Value Mod 256)
        mainwindows.Sendcommand(8, 9)
    End Sub

    ''' <summary>
    ''' Channel D is index 3. Its editors are hidden in layouts where Splice_4 has zero height, but
    ''' they still send whenever their value changes.
    ''' </summary>
    Private Sub NumericUpDown_HS_D_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown_HS_D.ValueChanged
        mainwindows.senddata(3) = 3
        mainwindows.senddata(4) = 0
        mainwindows.senddata(5) = Convert.ToInt64(NumericUpDown_HS_D.Value) \ 256
        mainwindows.senddata(6) = Convert.ToByte(NumericUpDown_HS_D.Value Mod 256)
        mainwindows.Sendcommand(8, 9)
    End Sub

    Private Sub NumericUpDown_VS_D_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown_VS_D.ValueChanged
        mainwindows.senddata(3) = 3
        mainwindows.senddata(4) = 1
        mainwindows.senddata(5) = Convert.ToInt64(NumericUpDown_VS_D.Value) \ 256
        mainwindows.senddata(6) = Convert.ToByte(NumericUpDown_VS_D.Value Mod 256)
        mainwindows.Sendcommand(8, 9)
    End Sub

End Class
