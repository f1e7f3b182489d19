<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Help1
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
        Me.TxtRules = New System.Windows.Forms.TextBox()
        Me.CmdClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'TxtRules
        '
        Me.TxtRules.Multiline = True
        Me.TxtRules.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TxtRules.Location = New System.Drawing.Point(12, 12)
        Me.TxtRules.Name = "TxtRules"
        Me.TxtRules.ReadOnly = True
        Me.TxtRules.Size = New System.Drawing.Size(360, 380)
        Me.TxtRules.TabIndex = 0
        Me.TxtRules.Text = My.Resources.Resources.PinochleRules
        '
        'CmdClose
        '
        Me.CmdClose.Location = New System.Drawing.Point(147, 400)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(90, 25)
        Me.CmdClose.TabIndex = 1
        Me.CmdClose.Text = "&Close"
        Me.CmdClose.UseVisualStyleBackColor = True
        '
        'Help1
        '
        Me.AcceptButton = Me.CmdClose
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CmdClose
        Me.ClientSize = New System.Drawing.Size(384, 436)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.TxtRules)
        Me.Name = "Help1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pinochle Rules"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TxtRules As System.Windows.Forms.TextBox
    Friend WithEvents CmdClose As System.Windows.Forms.Button
End Class
