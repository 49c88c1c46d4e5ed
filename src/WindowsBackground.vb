''' <summary>
''' On load, aligns this form's left and bottom edges with the main window's, then brings it to the
''' front.
''' </summary>
Public Class WindowsBackground

    Private Sub WindowsBackground_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Left = My.Forms.mainwindows.Left
        ' Example: main top 100, height 400, this height 50 gives top 450.
        Me.Top = My.Forms.mainwindows.Top + My.Forms.mainwindows.Height - Me.Height
        Me.BringToFront()
    End Sub
End Class
