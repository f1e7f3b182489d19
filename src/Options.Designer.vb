<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Options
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
        Me.GroupBoxSound = New System.Windows.Forms.GroupBox()
        Me.RadioButtonAllSounds = New System.Windows.Forms.RadioButton()
        Me.RadioButtonNoSound = New System.Windows.Forms.RadioButton()
        Me.GroupBoxAnimation = New System.Windows.Forms.GroupBox()
        Me.RadiobuttonAniOn = New System.Windows.Forms.RadioButton()
        Me.RadioButtonAniOff = New System.Windows.Forms.RadioButton()
        Me.GroupBoxSpeed = New System.Windows.Forms.GroupBox()
        Me.RadioButtonFast = New System.Windows.Forms.RadioButton()
        Me.RadioButtonMedium = New System.Windows.Forms.RadioButton()
        Me.RadioButtonSlow = New System.Windows.Forms.RadioButton()
        Me.CmdClose = New System.Windows.Forms.Button()
        Me.GroupBoxSound.SuspendLayout()
        Me.GroupBoxAnimation.SuspendLayout()
        Me.GroupBoxSpeed.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBoxSound
        '
        Me.GroupBoxSound.Controls.Add(Me.RadioButtonAllSounds)
        Me.GroupBoxSound.Controls.Add(Me.RadioButtonNoSound)
        Me.GroupBoxSound.Location = New System.Drawing.Point(12, 12)
        Me.GroupBoxSound.Name = "GroupBoxSound"
        Me.GroupBoxSound.Size = New System.Drawing.Size(260, 50)
        Me.GroupBoxSound.TabStop = False
        Me.GroupBoxSound.Text = "Sound"
        '
        'RadioButtonAllSounds
        '
        Me.RadioButtonAllSounds.Size = New System.Drawing.Size(80, 20)
        Me.RadioButtonAllSounds.Location = New System.Drawing.Point(12, 20)
        Me.RadioButtonAllSounds.Name = "RadioButtonAllSounds"
        Me.RadioButtonAllSounds.Text = "All sounds"
        Me.RadioButtonAllSounds.UseVisualStyleBackColor = True
        '
        'RadioButtonNoSound
        '
        Me.RadioButtonNoSound.Size = New System.Drawing.Size(80, 20)
        Me.RadioButtonNoSound.Location = New System.Drawing.Point(97, 20)
        Me.RadioButtonNoSound.Name = "RadioButtonNoSound"
        Me.RadioButtonNoSound.Text = "No sound"
        Me.RadioButtonNoSound.UseVisualStyleBackColor = True
        '
        'GroupBoxAnimation
        '
        Me.GroupBoxAnimation.Controls.Add(Me.RadiobuttonAniOn)
        Me.GroupBoxAnimation.Controls.Add(Me.RadioButtonAniOff)
        Me.GroupBoxAnimation.Location = New System.Drawing.Point(12, 70)
        Me.GroupBoxAnimation.Name = "GroupBoxAnimation"
        Me.GroupBoxAnimation.Size = New System.Drawing.Size(260, 50)
        Me.GroupBoxAnimation.TabStop = False
        Me.GroupBoxAnimation.Text = "Animation"
        '
        'RadiobuttonAniOn
        '
        Me.RadiobuttonAniOn.Size = New System.Drawing.Size(80, 20)
        Me.RadiobuttonAniOn.Location = New System.Drawing.Point(12, 20)
        Me.RadiobuttonAniOn.Name = "RadiobuttonAniOn"
        Me.RadiobuttonAniOn.Text = "On"
        Me.RadiobuttonAniOn.UseVisualStyleBackColor = True
        '
        'RadioButtonAniOff
        '
        Me.RadioButtonAniOff.Size = New System.Drawing.Size(80, 20)
        Me.RadioButtonAniOff.Location = New System.Drawing.Point(97, 20)
        Me.RadioButtonAniOff.Name = "RadioButtonAniOff"
        Me.RadioButtonAniOff.Text = "Off"
        Me.RadioButtonAniOff.UseVisualStyleBackColor = True
        '
        'GroupBoxSpeed
        '
        Me.GroupBoxSpeed.Controls.Add(Me.RadioButtonFast)
        Me.GroupBoxSpeed.Controls.Add(Me.RadioButtonMedium)
        Me.GroupBoxSpeed.Controls.Add(Me.RadioButtonSlow)
        Me.GroupBoxSpeed.Location = New System.Drawing.Point(12, 128)
        Me.GroupBoxSpeed.Name = "GroupBoxSpeed"
        Me.GroupBoxSpeed.Size = New System.Drawing.Size(260, 50)
        Me.GroupBoxSpeed.TabStop = False
        Me.GroupBoxSpeed.Text = "Speed"
        '
        'RadioButtonFast
        '
        Me.RadioButtonFast.Size = New System.Drawing.Size(80, 20)
        Me.RadioButtonFast.Location = New System.Drawing.Point(12, 20)
        Me.RadioButtonFast.Name = "RadioButtonFast"
        Me.RadioButtonFast.Tag = "50"
        Me.RadioButtonFast.Text = "Fast"
        Me.RadioButtonFast.UseVisualStyleBackColor = True
        '
        'RadioButtonMedium
        '
        Me.RadioButtonMedium.Size = New System.Drawing.Size(80, 20)
        Me.RadioButtonMedium.Location = New System.Drawing.Point(97, 20)
        Me.RadioButtonMedium.Name = "RadioButtonMedium"
        Me.RadioButtonMedium.Tag = "250"
        Me.RadioButtonMedium.Text = "Medium"
        Me.RadioButtonMedium.UseVisualStyleBackColor = True
        '
        'RadioButtonSlow
        '
        Me.RadioButtonSlow.Size = New System.Drawing.Size(80, 20)
        Me.RadioButtonSlow.Location = New System.Drawing.Point(182, 20)
        Me.RadioButtonSlow.Name = "RadioButtonSlow"
        Me.RadioButtonSlow.Tag = "500"
        Me.RadioButtonSlow.Text = "Slow"
        Me.RadioButtonSlow.UseVisualStyleBackColor = True
        '
        'CmdClose
        '
        Me.CmdClose.Location = New System.Drawing.Point(97, 190)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(90, 25)
        Me.CmdClose.Text = "&Close"
        Me.CmdClose.UseVisualStyleBackColor = True
        '
        'Options
        '
        Me.AcceptButton = Me.CmdClose
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CmdClose
        Me.ClientSize = New System.Drawing.Size(284, 226)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.GroupBoxSound)
        Me.Controls.Add(Me.GroupBoxAnimation)
        Me.Controls.Add(Me.GroupBoxSpeed)
        Me.Name = "Options"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Options"
        Me.GroupBoxSound.ResumeLayout(False)
        Me.GroupBoxSound.PerformLayout()
        Me.GroupBoxAnimation.ResumeLayout(False)
        Me.GroupBoxAnimation.PerformLayout()
        Me.GroupBoxSpeed.ResumeLayout(False)
        Me.GroupBoxSpeed.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBoxSound As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonAllSounds As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonNoSound As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBoxAnimation As System.Windows.Forms.GroupBox
    Friend WithEvents RadiobuttonAniOn As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonAniOff As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBoxSpeed As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonFast As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonMedium As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonSlow As System.Windows.Forms.RadioButton
    Friend WithEvents CmdClose As System.Windows.Forms.Button
End Class
