<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.nextButton = New System.Windows.Forms.Button()
        Me.createButton = New System.Windows.Forms.Button()
        Me.settingsButton = New System.Windows.Forms.Button()
        Me.aboutButton = New System.Windows.Forms.Button()
        Me.saveButton = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.nextTooltip = New System.Windows.Forms.ToolTip(Me.components)
        Me.saveTooltip = New System.Windows.Forms.ToolTip(Me.components)
        Me.createTooltip = New System.Windows.Forms.ToolTip(Me.components)
        Me.settingsTooltip = New System.Windows.Forms.ToolTip(Me.components)
        Me.aboutTooltip = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(267, 265)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(119, 27)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Loading..."
        Me.Label1.Visible = False
        '
        'nextButton
        '
        Me.nextButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nextButton.AutoSize = True
        Me.nextButton.BackColor = System.Drawing.Color.Transparent
        Me.nextButton.BackgroundImage = My.Resources.Resources.Nextarrow
        Me.nextButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.nextButton.Location = New System.Drawing.Point(608, 553)
        Me.nextButton.Name = "nextButton"
        Me.nextButton.Size = New System.Drawing.Size(36, 36)
        Me.nextButton.TabIndex = 1
        Me.nextButton.UseVisualStyleBackColor = False
        '
        'createButton
        '
        Me.createButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.createButton.AutoSize = True
        Me.createButton.BackColor = System.Drawing.Color.Transparent
        Me.createButton.BackgroundImage = My.Resources.Resources.makeMot
        Me.createButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.createButton.Location = New System.Drawing.Point(96, 553)
        Me.createButton.Name = "createButton"
        Me.createButton.Size = New System.Drawing.Size(36, 36)
        Me.createButton.TabIndex = 503
        Me.createButton.UseVisualStyleBackColor = False
        '
        'settingsButton
        '
        Me.settingsButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.settingsButton.BackColor = System.Drawing.Color.Transparent
        Me.settingsButton.BackgroundImage = My.Resources.Resources.settings
        Me.settingsButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.settingsButton.Location = New System.Drawing.Point(54, 553)
        Me.settingsButton.Name = "settingsButton"
        Me.settingsButton.Size = New System.Drawing.Size(36, 36)
        Me.settingsButton.TabIndex = 502
        Me.settingsButton.UseVisualStyleBackColor = False
        '
        'aboutButton
        '
        Me.aboutButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.aboutButton.BackColor = System.Drawing.Color.Transparent
        Me.aboutButton.BackgroundImage = My.Resources.Resources.questionmark
        Me.aboutButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.aboutButton.Location = New System.Drawing.Point(12, 553)
        Me.aboutButton.Name = "aboutButton"
        Me.aboutButton.Size = New System.Drawing.Size(36, 36)
        Me.aboutButton.TabIndex = 501
        Me.aboutButton.UseVisualStyleBackColor = False
        '
        'saveButton
        '
        Me.saveButton.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.saveButton.BackColor = System.Drawing.Color.Transparent
        Me.saveButton.BackgroundImage = My.Resources.Resources.Save
        Me.saveButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.saveButton.Enabled = False
        Me.saveButton.Location = New System.Drawing.Point(325, 553)
        Me.saveButton.Name = "saveButton"
        Me.saveButton.Size = New System.Drawing.Size(36, 36)
        Me.saveButton.TabIndex = 500
        Me.saveButton.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.ControlDark
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox1.Location = New System.Drawing.Point(-1, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(659, 551)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(367, 553)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(30, 14)
        Me.PictureBox2.TabIndex = 504
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Visible = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Location = New System.Drawing.Point(403, 553)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(30, 14)
        Me.PictureBox3.TabIndex = 505
        Me.PictureBox3.TabStop = False
        Me.PictureBox3.Visible = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Location = New System.Drawing.Point(439, 553)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(30, 14)
        Me.PictureBox4.TabIndex = 506
        Me.PictureBox4.TabStop = False
        Me.PictureBox4.Visible = False
        '
        'PictureBox5
        '
        Me.PictureBox5.Location = New System.Drawing.Point(475, 553)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(30, 14)
        Me.PictureBox5.TabIndex = 507
        Me.PictureBox5.TabStop = False
        Me.PictureBox5.Visible = False
        '
        'PictureBox6
        '
        Me.PictureBox6.Location = New System.Drawing.Point(511, 553)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(30, 14)
        Me.PictureBox6.TabIndex = 508
        Me.PictureBox6.TabStop = False
        Me.PictureBox6.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 5
        '
        'Timer2
        '
        Me.Timer2.Interval = 2500
        '
        'nextTooltip
        '
        Me.nextTooltip.AutomaticDelay = 400
        '
        'saveTooltip
        '
        Me.saveTooltip.AutomaticDelay = 400
        '
        'createTooltip
        '
        Me.createTooltip.AutomaticDelay = 400
        '
        'settingsTooltip
        '
        Me.settingsTooltip.AutomaticDelay = 400
        '
        'aboutTooltip
        '
        Me.aboutTooltip.AutomaticDelay = 400
        '
        'Form1
        '
        Me.AcceptButton = Me.nextButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(656, 592)
        Me.Controls.Add(Me.PictureBox6)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.createButton)
        Me.Controls.Add(Me.settingsButton)
        Me.Controls.Add(Me.aboutButton)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.saveButton)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.nextButton)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(450, 450)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Motivators"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents nextButton As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents saveButton As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents aboutButton As System.Windows.Forms.Button
    Friend WithEvents settingsButton As System.Windows.Forms.Button
    Friend WithEvents createButton As System.Windows.Forms.Button
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents nextTooltip As System.Windows.Forms.ToolTip
    Friend WithEvents saveTooltip As System.Windows.Forms.ToolTip
    Friend WithEvents createTooltip As System.Windows.Forms.ToolTip
    Friend WithEvents settingsTooltip As System.Windows.Forms.ToolTip
    Friend WithEvents aboutTooltip As System.Windows.Forms.ToolTip

End Class
