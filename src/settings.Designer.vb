<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class settings
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.cacheCheckBox = New System.Windows.Forms.CheckBox()
        Me.okButton = New System.Windows.Forms.Button()
        Me.cancelSettingButton = New System.Windows.Forms.Button()
        Me.cacheCheckBox.AutoSize = True
        Me.cacheCheckBox.Location = New System.Drawing.Point(12, 12)
        Me.cacheCheckBox.Text = "Cache pictures"
        Me.okButton.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.okButton.Location = New System.Drawing.Point(56, 48)
        Me.okButton.Text = "OK"
        Me.cancelSettingButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cancelSettingButton.Location = New System.Drawing.Point(137, 48)
        Me.cancelSettingButton.Text = "Cancel"
        Me.AcceptButton = Me.okButton
        Me.CancelButton = Me.cancelSettingButton
        Me.ClientSize = New System.Drawing.Size(224, 83)
        Me.Controls.Add(Me.cacheCheckBox)
        Me.Controls.Add(Me.okButton)
        Me.Controls.Add(Me.cancelSettingButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Settings"
    End Sub
    Friend WithEvents cacheCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents okButton As System.Windows.Forms.Button
    Friend WithEvents cancelSettingButton As System.Windows.Forms.Button

End Class
