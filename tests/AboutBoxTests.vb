Imports System.ComponentModel

Public Class AboutBoxTests
    <Fact>
    Public Sub AboutBoxShowsItsCreditsAndImagesAt750By500()
        Using box As New AboutBox1()
            box.Show()
            ' Shows the box, then checks that Label1 carries the text stored in the form's
            ' resources, that both pictures are loaded, and that the box is 750 by 500.
            Assert.Equal(New ComponentResourceManager(GetType(AboutBox1)).GetString("Label1.Text"), box.Label1.Text)
            Assert.Contains("ERA Ab", box.Label1.Text)
            Assert.NotNull(box.PictureBox1.Image)
            Assert.NotNull(box.PictureBox2.Image)
            Assert.Equal(New Drawing.Size(750, 500), box.Size)
        End Using
    End Sub
End Class
