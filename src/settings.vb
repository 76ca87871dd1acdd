Public Class settings
    Private Sub settings_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged 'show the current setting each time it opens
        If Visible Then cacheCheckBox.Checked = My.Settings.cacheCheck
    End Sub
    Private Sub okButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles okButton.Click 'keep the choice
        My.Settings.cacheCheck = cacheCheckBox.Checked
    End Sub
End Class
