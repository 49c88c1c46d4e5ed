''' <summary>
''' Shows a topmost notice that closes itself five seconds after loading, through Timer1, while
''' Timer2 raises ProgressBar1 by 10 on each tick until it reaches its maximum.
''' </summary>
Public Class Msgbox_HJ

    Private Sub Msgbox_HJ_Load(sender As Object, e As EventArgs) Handles Me.Load
        Timer1.Enabled = True
        Timer1.Interval = 5000
        Timer2.Enabled = True
        TopMost = True
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Close()
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        If ProgressBar1.Value < ProgressBar1.Maximum Then
            ProgressBar1.Value += 10
        End If
    End Sub
End Class
