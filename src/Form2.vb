Public Class Form2
    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load 'show the picture of the main form
        PictureBox1.Image = Form1.PictureBox1.Image
    End Sub
End Class
