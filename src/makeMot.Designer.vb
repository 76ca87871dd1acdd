<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class makeMot
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.posterBox = New System.Windows.Forms.PictureBox()
        Me.openButton = New System.Windows.Forms.Button()
        Me.titleLabel = New System.Windows.Forms.Label()
        Me.titleBox = New System.Windows.Forms.TextBox()
        Me.lineLabel = New System.Windows.Forms.Label()
        Me.lineBox = New System.Windows.Forms.TextBox()
        Me.saveButton = New System.Windows.Forms.Button()
        Me.posterBox.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.posterBox.BackColor = System.Drawing.SystemColors.ControlDark
        Me.posterBox.Size = New System.Drawing.Size(560, 460)
        Me.posterBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.openButton.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.openButton.Location = New System.Drawing.Point(12, 470)
        Me.openButton.Text = "Picture..."
        Me.titleLabel.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.titleLabel.AutoSize = True
        Me.titleLabel.Location = New System.Drawing.Point(100, 475)
        Me.titleLabel.Text = "Title:"
        Me.titleBox.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.titleBox.Location = New System.Drawing.Point(140, 472)
        Me.titleBox.Size = New System.Drawing.Size(320, 20)
        Me.lineLabel.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.lineLabel.AutoSize = True
        Me.lineLabel.Location = New System.Drawing.Point(100, 501)
        Me.lineLabel.Text = "Line:"
        Me.lineBox.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.lineBox.Location = New System.Drawing.Point(140, 498)
        Me.lineBox.Size = New System.Drawing.Size(320, 20)
        Me.saveButton.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.saveButton.Enabled = False
        Me.saveButton.Location = New System.Drawing.Point(473, 470)
        Me.saveButton.Text = "Save"
        Me.ClientSize = New System.Drawing.Size(560, 530)
        Me.Controls.Add(Me.posterBox)
        Me.Controls.Add(Me.openButton)
        Me.Controls.Add(Me.titleLabel)
        Me.Controls.Add(Me.titleBox)
        Me.Controls.Add(Me.lineLabel)
        Me.Controls.Add(Me.lineBox)
        Me.Controls.Add(Me.saveButton)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Create a Motivator"
    End Sub
    Friend WithEvents posterBox As System.Windows.Forms.PictureBox
    Friend WithEvents openButton As System.Windows.Forms.Button
    Friend WithEvents titleLabel As System.Windows.Forms.Label
    Friend WithEvents titleBox As System.Windows.Forms.TextBox
    Friend WithEvents lineLabel As System.Windows.Forms.Label
    Friend WithEvents lineBox As System.Windows.Forms.TextBox
    Friend WithEvents saveButton As System.Windows.Forms.Button

End Class
