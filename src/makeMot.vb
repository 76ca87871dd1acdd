''' <summary>
''' Lets the user pick an image, builds a poster around it from the two text boxes, previews it and
''' saves it. Choosing a file stores the image in the picture field and draws at once, and every
''' later edit of either box redraws from that same field. Drawing does nothing until a picture
''' exists. Each successful draw replaces the preview and enables saving, and saving writes whatever
''' the preview last held.
''' </summary>
Public Class makeMot
    Private picture As Image 'the chosen picture
    Private Sub openButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles openButton.Click 'choose the picture
        Try
            Dim open As New OpenFileDialog()
            open.Title = "Open Image"
            open.Filter = "Images|*.jpg;*.jpeg;*.png;*.gif;*.bmp|All files|*.*"
            If open.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' A file that cannot be read as an image throws here and is reported below, and
                ' the previously chosen picture stays in place.
                picture = Image.FromFile(open.FileName)
                drawPoster()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Draws the poster: black, the picture in a thin white frame, the title in large white
    ''' capitals under it and the line in smaller white letters under that, all centred.
    ''' </summary>
    Private Sub drawPoster() Handles titleBox.TextChanged, lineBox.TextChanged
        ' Text typed before any picture is chosen is not lost, because the draw that follows
        ' choosing a picture reads both boxes.
        If picture Is Nothing Then Exit Sub
        Try
            ' All sizes scale with the picture width: an 800-pixel picture gets a 100-pixel
            ' margin, a 66-pixel title font and a 26-pixel line font. The floors keep text
            ' readable on very narrow pictures.
            Dim margin As Integer = picture.Width \ 8
            Dim titleFont As New Font("Times New Roman", Math.Max(picture.Width \ 12, 8), GraphicsUnit.Pixel)
            Dim lineFont As New Font("Times New Roman", Math.Max(picture.Width \ 30, 6), GraphicsUnit.Pixel)
            ' The height is one margin above the picture, half a margin before the title, both
            ' text lines, then one margin below. For margin 100 the fixed part is 250, since
            ' margin * 5 is formed before the integer division.
            Dim poster As New Bitmap(picture.Width + 2 * margin, picture.Height + margin * 5 \ 2 + titleFont.Height + lineFont.Height)
            Dim centre As New StringFormat With {.Alignment = StringAlignment.Center}
            Dim textTop As Integer = margin * 3 \ 2 + picture.Height
            Using g As Graphics = Graphics.FromImage(poster)
                g.Clear(Color.Black)
                ' The rectangle lies a few pixels outside the picture's area on every side, so
                ' drawing the picture next does not cover it.
                g.DrawRectangle(New Pen(Color.White, 2), margin - 4, margin - 4, picture.Width + 7, picture.Height + 7)
                g.DrawImage(picture, margin, margin, picture.Width, picture.Height)
                g.DrawString(titleBox.Text.ToUpper(), titleFont, Brushes.White, poster.Width \ 2, textTop, centre)
                g.DrawString(lineBox.Text, lineFont, Brushes.White, poster.Width \ 2, textTop + titleFont.Height, centre)
            End Using
            posterBox.Image = poster
            saveButton.Enabled = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub saveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles saveButton.Click 'save the poster
        Try
            Dim save As New SaveFileDialog() 'save dialog settings
            save.DefaultExt = ".jpg"
            save.FileName = "motivator"
            save.Title = "Save Motivator"
            If save.ShowDialog() = Windows.Forms.DialogResult.OK Then
                posterBox.Image.Save(save.FileName)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
