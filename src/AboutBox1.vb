''' <summary>
''' About box that, on load, resizes itself to a fixed 750 by 500 pixels; its two click handlers are
''' empty.
''' </summary>
Public Class AboutBox1
    Private Sub AboutBox1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Width = 750
        Me.Height = 500
    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click

    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click

    End Sub
End Class
