<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AboutBox1
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.infoLabel = New System.Windows.Forms.Label()
        Me.okButton = New System.Windows.Forms.Button()
        Me.infoLabel.Location = New System.Drawing.Point(12, 12)
        Me.infoLabel.Size = New System.Drawing.Size(320, 130)
        Me.okButton.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.okButton.Location = New System.Drawing.Point(257, 150)
        Me.okButton.Text = "OK"
        Me.AcceptButton = Me.okButton
        Me.ClientSize = New System.Drawing.Size(344, 185)
        Me.Controls.Add(Me.infoLabel)
        Me.Controls.Add(Me.okButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    End Sub
    Friend WithEvents infoLabel As System.Windows.Forms.Label
    Friend WithEvents okButton As System.Windows.Forms.Button

End Class
