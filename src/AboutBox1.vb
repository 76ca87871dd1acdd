''' <summary>
''' Fills the window title and the label from the application's assembly information when the form
''' loads, so the shown version is the built one.
''' </summary>
Public Class AboutBox1
    Private Sub AboutBox1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load 'show the program's details
        With My.Application.Info
            Me.Text = "About " & .Title
            infoLabel.Text = .ProductName & vbCrLf & vbCrLf & "Version " & .Version.ToString & vbCrLf & .Copyright & vbCrLf & vbCrLf & .Description
        End With
    End Sub
End Class
