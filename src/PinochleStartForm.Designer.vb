<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PinochleStartForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PinochleStartForm))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.NewGame = New System.Windows.Forms.Button()
        Me.EBOptions = New System.Windows.Forms.Button()
        Me.EBExit = New System.Windows.Forms.Button()
        Me.LblStartNotice = New System.Windows.Forms.Label()
        Me.LblStart = New System.Windows.Forms.Label()
        Me.JD = New System.Windows.Forms.PictureBox()
        Me.PicQS = New System.Windows.Forms.PictureBox()
        Me.PicQS2 = New System.Windows.Forms.PictureBox()
        Me.PicJD2 = New System.Windows.Forms.PictureBox()
        Me.Button1 = New System.Windows.Forms.Button()
        CType(Me.JD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicQS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicQS2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicJD2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'NewGame
        '
        Me.NewGame.BackColor = System.Drawing.Color.Maroon
        Me.NewGame.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NewGame.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.NewGame.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.NewGame.Font = New System.Drawing.Font("Verdana", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NewGame.ForeColor = System.Drawing.Color.GreenYellow
        Me.NewGame.Image = My.Resources.Resources.BtnNewGame
        Me.NewGame.Location = New System.Drawing.Point(287, 150)
        Me.NewGame.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.NewGame.MaximumSize = New System.Drawing.Size(131, 73)
        Me.NewGame.MinimumSize = New System.Drawing.Size(131, 73)
        Me.NewGame.Name = "NewGame"
        Me.NewGame.Size = New System.Drawing.Size(131, 73)
        Me.NewGame.TabIndex = 17
        Me.ToolTip1.SetToolTip(Me.NewGame, "Jump right in and start playing")
        Me.NewGame.UseVisualStyleBackColor = False
        '
        'EBOptions
        '
        Me.EBOptions.BackColor = System.Drawing.Color.Maroon
        Me.EBOptions.Cursor = System.Windows.Forms.Cursors.Hand
        Me.EBOptions.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.EBOptions.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.EBOptions.Font = New System.Drawing.Font("Verdana", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EBOptions.ForeColor = System.Drawing.Color.GreenYellow
        Me.EBOptions.Image = My.Resources.Resources.BtnOptions
        Me.EBOptions.Location = New System.Drawing.Point(287, 383)
        Me.EBOptions.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.EBOptions.MaximumSize = New System.Drawing.Size(131, 73)
        Me.EBOptions.MinimumSize = New System.Drawing.Size(131, 73)
        Me.EBOptions.Name = "EBOptions"
        Me.EBOptions.Size = New System.Drawing.Size(131, 73)
        Me.EBOptions.TabIndex = 18
        Me.ToolTip1.SetToolTip(Me.EBOptions, "Check the many Options")
        Me.EBOptions.UseVisualStyleBackColor = False
        '
        'EBExit
        '
        Me.EBExit.BackColor = System.Drawing.Color.Maroon
        Me.EBExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.EBExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.EBExit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.EBExit.Font = New System.Drawing.Font("Verdana", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EBExit.ForeColor = System.Drawing.Color.GreenYellow
        Me.EBExit.Image = My.Resources.Resources.BtnExit
        Me.EBExit.Location = New System.Drawing.Point(287, 475)
        Me.EBExit.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.EBExit.MaximumSize = New System.Drawing.Size(131, 73)
        Me.EBExit.MinimumSize = New System.Drawing.Size(131, 73)
        Me.EBExit.Name = "EBExit"
        Me.EBExit.Size = New System.Drawing.Size(131, 73)
        Me.EBExit.TabIndex = 19
        Me.ToolTip1.SetToolTip(Me.EBExit, "Click if you do not want to play")
        Me.EBExit.UseVisualStyleBackColor = False
        '
        'LblStartNotice
        '
        Me.LblStartNotice.BackColor = System.Drawing.Color.Firebrick
        Me.LblStartNotice.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblStartNotice.Font = New System.Drawing.Font("Times New Roman", 10.2!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblStartNotice.ForeColor = System.Drawing.Color.PeachPuff
        Me.LblStartNotice.Location = New System.Drawing.Point(1, -1)
        Me.LblStartNotice.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblStartNotice.MaximumSize = New System.Drawing.Size(735, 74)
        Me.LblStartNotice.MinimumSize = New System.Drawing.Size(735, 74)
        Me.LblStartNotice.Name = "LblStartNotice"
        Me.LblStartNotice.Size = New System.Drawing.Size(735, 74)
        Me.LblStartNotice.TabIndex = 10
        Me.LblStartNotice.Text = resources.GetString("LblStartNotice.Text")
        Me.LblStartNotice.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblStart
        '
        Me.LblStart.AutoSize = True
        Me.LblStart.BackColor = System.Drawing.Color.Firebrick
        Me.LblStart.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblStart.Font = New System.Drawing.Font("Segoe Print", 36.0!, CType(((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic) _
                Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblStart.ForeColor = System.Drawing.Color.PeachPuff
        Me.LblStart.Location = New System.Drawing.Point(173, 252)
        Me.LblStart.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblStart.MaximumSize = New System.Drawing.Size(373, 107)
        Me.LblStart.MinimumSize = New System.Drawing.Size(373, 107)
        Me.LblStart.Name = "LblStart"
        Me.LblStart.Size = New System.Drawing.Size(373, 107)
        Me.LblStart.TabIndex = 12
        Me.LblStart.Text = "PINOCHLE"
        '
        'JD
        '
        Me.JD.Image = My.Resources.Resources.DJ
        Me.JD.Location = New System.Drawing.Point(67, 94)
        Me.JD.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.JD.MaximumSize = New System.Drawing.Size(54, 72)
        Me.JD.MinimumSize = New System.Drawing.Size(54, 72)
        Me.JD.Name = "JD"
        Me.JD.Size = New System.Drawing.Size(54, 72)
        Me.JD.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.JD.TabIndex = 13
        Me.JD.TabStop = False
        '
        'PicQS
        '
        Me.PicQS.Image = My.Resources.Resources.SQ
        Me.PicQS.Location = New System.Drawing.Point(562, 105)
        Me.PicQS.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.PicQS.MaximumSize = New System.Drawing.Size(54, 72)
        Me.PicQS.MinimumSize = New System.Drawing.Size(54, 72)
        Me.PicQS.Name = "PicQS"
        Me.PicQS.Size = New System.Drawing.Size(54, 72)
        Me.PicQS.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicQS.TabIndex = 14
        Me.PicQS.TabStop = False
        '
        'PicQS2
        '
        Me.PicQS2.Image = My.Resources.Resources.SQ
        Me.PicQS2.Location = New System.Drawing.Point(67, 398)
        Me.PicQS2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.PicQS2.MaximumSize = New System.Drawing.Size(54, 72)
        Me.PicQS2.MinimumSize = New System.Drawing.Size(54, 72)
        Me.PicQS2.Name = "PicQS2"
        Me.PicQS2.Size = New System.Drawing.Size(54, 72)
        Me.PicQS2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicQS2.TabIndex = 15
        Me.PicQS2.TabStop = False
        '
        'PicJD2
        '
        Me.PicJD2.Image = My.Resources.Resources.DJ
        Me.PicJD2.Location = New System.Drawing.Point(562, 398)
        Me.PicJD2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.PicJD2.MaximumSize = New System.Drawing.Size(54, 72)
        Me.PicJD2.MinimumSize = New System.Drawing.Size(54, 72)
        Me.PicJD2.Name = "PicJD2"
        Me.PicJD2.Size = New System.Drawing.Size(54, 72)
        Me.PicJD2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicJD2.TabIndex = 16
        Me.PicJD2.TabStop = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Maroon
        Me.Button1.Image = My.Resources.Resources.BtnHelp
        Me.Button1.Location = New System.Drawing.Point(295, 94)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Button1.MaximumSize = New System.Drawing.Size(123, 48)
        Me.Button1.MinimumSize = New System.Drawing.Size(123, 48)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(123, 48)
        Me.Button1.TabIndex = 20
        Me.Button1.UseVisualStyleBackColor = False
        '
        'PinochleStartForm
        '
        Me.AcceptButton = Me.NewGame
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.CancelButton = Me.EBExit
        Me.ClientSize = New System.Drawing.Size(748, 578)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.EBExit)
        Me.Controls.Add(Me.EBOptions)
        Me.Controls.Add(Me.NewGame)
        Me.Controls.Add(Me.PicJD2)
        Me.Controls.Add(Me.PicQS2)
        Me.Controls.Add(Me.PicQS)
        Me.Controls.Add(Me.JD)
        Me.Controls.Add(Me.LblStart)
        Me.Controls.Add(Me.LblStartNotice)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MaximumSize = New System.Drawing.Size(766, 625)
        Me.MinimumSize = New System.Drawing.Size(766, 625)
        Me.Name = "PinochleStartForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pinochle Start Form"
        CType(Me.JD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicQS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicQS2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicJD2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents LblStartNotice As System.Windows.Forms.Label
    Friend WithEvents LblStart As System.Windows.Forms.Label
    Friend WithEvents JD As System.Windows.Forms.PictureBox
    Friend WithEvents PicQS As System.Windows.Forms.PictureBox
    Friend WithEvents PicQS2 As System.Windows.Forms.PictureBox
    Friend WithEvents PicJD2 As System.Windows.Forms.PictureBox
    Friend WithEvents NewGame As System.Windows.Forms.Button
    Friend WithEvents EBOptions As System.Windows.Forms.Button
    Friend WithEvents EBExit As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
