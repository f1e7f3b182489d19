Partial Class Table
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Table))
        Me.LblOpponent = New System.Windows.Forms.Label()
        Me.LblPlayer = New System.Windows.Forms.Label()
        Me.GroupBoxTricks = New System.Windows.Forms.GroupBox()
        Me.LblLastMeldW = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.LblGameScoreW = New System.Windows.Forms.Label()
        Me.LblTotalMeldsW = New System.Windows.Forms.Label()
        Me.LblTotTricksW = New System.Windows.Forms.Label()
        Me.LblLastTrickW = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LblScoresOppName = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LblLastMeldP = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LblGameScoreP = New System.Windows.Forms.Label()
        Me.LblTotalMeldsP = New System.Windows.Forms.Label()
        Me.LblTotalTricksP = New System.Windows.Forms.Label()
        Me.LblLastTrickP = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.LblPScores = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.PlayF2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewGameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GameStatisticsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowStatisticsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EraseStatisticsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewCardsPlayedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpF1ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripTrumps = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripTarget = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripGenInfo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripRoundNo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripTricksPlayed = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.LblStock = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.CmdSort = New System.Windows.Forms.Button()
        Me.Dummy = New System.Windows.Forms.PictureBox()
        Me.LblPlayedR = New System.Windows.Forms.Label()
        Me.LblPlayedP = New System.Windows.Forms.Label()
        Me.GroupBoxTricks.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.Dummy, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblOpponent
        '
        Me.LblOpponent.AutoSize = True
        Me.LblOpponent.BackColor = System.Drawing.Color.AliceBlue
        Me.LblOpponent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblOpponent.Font = New System.Drawing.Font("Verdana", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblOpponent.ForeColor = System.Drawing.Color.Black
        Me.LblOpponent.Location = New System.Drawing.Point(0, 95)
        Me.LblOpponent.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.LblOpponent.Name = "LblOpponent"
        Me.LblOpponent.Size = New System.Drawing.Size(90, 20)
        Me.LblOpponent.TabIndex = 125
        Me.LblOpponent.Text = "Opponent"
        '
        'LblPlayer
        '
        Me.LblPlayer.AutoSize = True
        Me.LblPlayer.BackColor = System.Drawing.Color.LightBlue
        Me.LblPlayer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPlayer.Font = New System.Drawing.Font("Verdana", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPlayer.ForeColor = System.Drawing.Color.Blue
        Me.LblPlayer.Location = New System.Drawing.Point(0, 495)
        Me.LblPlayer.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.LblPlayer.Name = "LblPlayer"
        Me.LblPlayer.Size = New System.Drawing.Size(61, 20)
        Me.LblPlayer.TabIndex = 290
        Me.LblPlayer.Text = "Player"
        '
        'GroupBoxTricks
        '
        Me.GroupBoxTricks.BackColor = System.Drawing.Color.AliceBlue
        Me.GroupBoxTricks.Controls.Add(Me.LblLastMeldW)
        Me.GroupBoxTricks.Controls.Add(Me.Label18)
        Me.GroupBoxTricks.Controls.Add(Me.LblGameScoreW)
        Me.GroupBoxTricks.Controls.Add(Me.LblTotalMeldsW)
        Me.GroupBoxTricks.Controls.Add(Me.LblTotTricksW)
        Me.GroupBoxTricks.Controls.Add(Me.LblLastTrickW)
        Me.GroupBoxTricks.Controls.Add(Me.Label6)
        Me.GroupBoxTricks.Controls.Add(Me.Label5)
        Me.GroupBoxTricks.Controls.Add(Me.Label4)
        Me.GroupBoxTricks.Controls.Add(Me.Label3)
        Me.GroupBoxTricks.Controls.Add(Me.LblScoresOppName)
        Me.GroupBoxTricks.Font = New System.Drawing.Font("Verdana", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxTricks.ForeColor = System.Drawing.Color.Black
        Me.GroupBoxTricks.Location = New System.Drawing.Point(573, 30)
        Me.GroupBoxTricks.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.GroupBoxTricks.Name = "GroupBoxTricks"
        Me.GroupBoxTricks.Padding = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.GroupBoxTricks.Size = New System.Drawing.Size(149, 217)
        Me.GroupBoxTricks.TabIndex = 291
        Me.GroupBoxTricks.TabStop = False
        Me.GroupBoxTricks.Text = "Current Scores"
        '
        'LblLastMeldW
        '
        Me.LblLastMeldW.BackColor = System.Drawing.Color.MidnightBlue
        Me.LblLastMeldW.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblLastMeldW.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblLastMeldW.ForeColor = System.Drawing.Color.Yellow
        Me.LblLastMeldW.Location = New System.Drawing.Point(87, 112)
        Me.LblLastMeldW.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblLastMeldW.Name = "LblLastMeldW"
        Me.LblLastMeldW.Size = New System.Drawing.Size(51, 20)
        Me.LblLastMeldW.TabIndex = 15
        Me.LblLastMeldW.Text = "0"
        Me.LblLastMeldW.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Times New Roman", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(5, 114)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(81, 17)
        Me.Label18.TabIndex = 14
        Me.Label18.Text = "Last Meld:"
        '
        'LblGameScoreW
        '
        Me.LblGameScoreW.BackColor = System.Drawing.Color.Navy
        Me.LblGameScoreW.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblGameScoreW.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblGameScoreW.ForeColor = System.Drawing.Color.Yellow
        Me.LblGameScoreW.Location = New System.Drawing.Point(87, 180)
        Me.LblGameScoreW.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.LblGameScoreW.Name = "LblGameScoreW"
        Me.LblGameScoreW.Size = New System.Drawing.Size(60, 20)
        Me.LblGameScoreW.TabIndex = 13
        Me.LblGameScoreW.Text = "0"
        Me.LblGameScoreW.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblTotalMeldsW
        '
        Me.LblTotalMeldsW.BackColor = System.Drawing.Color.Navy
        Me.LblTotalMeldsW.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblTotalMeldsW.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotalMeldsW.ForeColor = System.Drawing.Color.Yellow
        Me.LblTotalMeldsW.Location = New System.Drawing.Point(87, 151)
        Me.LblTotalMeldsW.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.LblTotalMeldsW.Name = "LblTotalMeldsW"
        Me.LblTotalMeldsW.Size = New System.Drawing.Size(51, 20)
        Me.LblTotalMeldsW.TabIndex = 12
        Me.LblTotalMeldsW.Text = "0"
        Me.LblTotalMeldsW.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblTotTricksW
        '
        Me.LblTotTricksW.BackColor = System.Drawing.Color.DarkBlue
        Me.LblTotTricksW.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblTotTricksW.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotTricksW.ForeColor = System.Drawing.Color.Yellow
        Me.LblTotTricksW.Location = New System.Drawing.Point(87, 78)
        Me.LblTotTricksW.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.LblTotTricksW.Name = "LblTotTricksW"
        Me.LblTotTricksW.Size = New System.Drawing.Size(51, 20)
        Me.LblTotTricksW.TabIndex = 11
        Me.LblTotTricksW.Text = "0"
        Me.LblTotTricksW.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblLastTrickW
        '
        Me.LblLastTrickW.BackColor = System.Drawing.Color.Navy
        Me.LblLastTrickW.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblLastTrickW.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblLastTrickW.ForeColor = System.Drawing.Color.Yellow
        Me.LblLastTrickW.Location = New System.Drawing.Point(87, 42)
        Me.LblLastTrickW.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.LblLastTrickW.Name = "LblLastTrickW"
        Me.LblLastTrickW.Size = New System.Drawing.Size(51, 20)
        Me.LblLastTrickW.TabIndex = 10
        Me.LblLastTrickW.Text = "0"
        Me.LblLastTrickW.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Verdana", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(5, 181)
        Me.Label6.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(62, 18)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "Game:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Times New Roman", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(5, 151)
        Me.Label5.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(49, 17)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Melds:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Times New Roman", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(5, 80)
        Me.Label4.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(55, 17)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Tricks:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Times New Roman", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(5, 45)
        Me.Label3.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(76, 17)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Last Trick:"
        '
        'LblScoresOppName
        '
        Me.LblScoresOppName.AutoSize = True
        Me.LblScoresOppName.Font = New System.Drawing.Font("Verdana", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblScoresOppName.ForeColor = System.Drawing.Color.Black
        Me.LblScoresOppName.Location = New System.Drawing.Point(5, 22)
        Me.LblScoresOppName.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.LblScoresOppName.Name = "LblScoresOppName"
        Me.LblScoresOppName.Size = New System.Drawing.Size(85, 17)
        Me.LblScoresOppName.TabIndex = 5
        Me.LblScoresOppName.Text = "Opponent"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.LightBlue
        Me.GroupBox1.Controls.Add(Me.LblLastMeldP)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.LblGameScoreP)
        Me.GroupBox1.Controls.Add(Me.LblTotalMeldsP)
        Me.GroupBox1.Controls.Add(Me.LblTotalTricksP)
        Me.GroupBox1.Controls.Add(Me.LblLastTrickP)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.LblPScores)
        Me.GroupBox1.Font = New System.Drawing.Font("Verdana", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox1.Location = New System.Drawing.Point(571, 255)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.GroupBox1.Size = New System.Drawing.Size(149, 217)
        Me.GroupBox1.TabIndex = 292
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Current Scores"
        '
        'LblLastMeldP
        '
        Me.LblLastMeldP.BackColor = System.Drawing.Color.MidnightBlue
        Me.LblLastMeldP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblLastMeldP.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblLastMeldP.ForeColor = System.Drawing.Color.Yellow
        Me.LblLastMeldP.Location = New System.Drawing.Point(91, 113)
        Me.LblLastMeldP.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblLastMeldP.Name = "LblLastMeldP"
        Me.LblLastMeldP.Size = New System.Drawing.Size(51, 20)
        Me.LblLastMeldP.TabIndex = 15
        Me.LblLastMeldP.Text = "0"
        Me.LblLastMeldP.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Times New Roman", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.Location = New System.Drawing.Point(5, 113)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(74, 17)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Last Meld:"
        '
        'LblGameScoreP
        '
        Me.LblGameScoreP.BackColor = System.Drawing.Color.Navy
        Me.LblGameScoreP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblGameScoreP.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblGameScoreP.ForeColor = System.Drawing.Color.Yellow
        Me.LblGameScoreP.Location = New System.Drawing.Point(91, 182)
        Me.LblGameScoreP.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.LblGameScoreP.Name = "LblGameScoreP"
        Me.LblGameScoreP.Size = New System.Drawing.Size(58, 20)
        Me.LblGameScoreP.TabIndex = 13
        Me.LblGameScoreP.Text = "0"
        Me.LblGameScoreP.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblTotalMeldsP
        '
        Me.LblTotalMeldsP.BackColor = System.Drawing.Color.Navy
        Me.LblTotalMeldsP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblTotalMeldsP.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotalMeldsP.ForeColor = System.Drawing.Color.Yellow
        Me.LblTotalMeldsP.Location = New System.Drawing.Point(91, 151)
        Me.LblTotalMeldsP.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.LblTotalMeldsP.Name = "LblTotalMeldsP"
        Me.LblTotalMeldsP.Size = New System.Drawing.Size(51, 20)
        Me.LblTotalMeldsP.TabIndex = 12
        Me.LblTotalMeldsP.Text = "0"
        Me.LblTotalMeldsP.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblTotalTricksP
        '
        Me.LblTotalTricksP.BackColor = System.Drawing.Color.DarkBlue
        Me.LblTotalTricksP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblTotalTricksP.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotalTricksP.ForeColor = System.Drawing.Color.Yellow
        Me.LblTotalTricksP.Location = New System.Drawing.Point(91, 78)
        Me.LblTotalTricksP.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.LblTotalTricksP.Name = "LblTotalTricksP"
        Me.LblTotalTricksP.Size = New System.Drawing.Size(51, 20)
        Me.LblTotalTricksP.TabIndex = 11
        Me.LblTotalTricksP.Text = "0"
        Me.LblTotalTricksP.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblLastTrickP
        '
        Me.LblLastTrickP.BackColor = System.Drawing.Color.Navy
        Me.LblLastTrickP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblLastTrickP.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblLastTrickP.ForeColor = System.Drawing.Color.Yellow
        Me.LblLastTrickP.Location = New System.Drawing.Point(91, 44)
        Me.LblLastTrickP.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.LblLastTrickP.Name = "LblLastTrickP"
        Me.LblLastTrickP.Size = New System.Drawing.Size(51, 20)
        Me.LblLastTrickP.TabIndex = 10
        Me.LblLastTrickP.Text = "0"
        Me.LblLastTrickP.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Times New Roman", 10.2!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Blue
        Me.Label20.Location = New System.Drawing.Point(4, 179)
        Me.Label20.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(72, 23)
        Me.Label20.TabIndex = 9
        Me.Label20.Text = "Game:"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Times New Roman", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Blue
        Me.Label21.Location = New System.Drawing.Point(5, 151)
        Me.Label21.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(49, 17)
        Me.Label21.TabIndex = 8
        Me.Label21.Text = "Melds:"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Times New Roman", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Blue
        Me.Label22.Location = New System.Drawing.Point(5, 81)
        Me.Label22.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(51, 17)
        Me.Label22.TabIndex = 7
        Me.Label22.Text = "Tricks:"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Times New Roman", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Blue
        Me.Label23.Location = New System.Drawing.Point(5, 47)
        Me.Label23.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(76, 17)
        Me.Label23.TabIndex = 6
        Me.Label23.Text = "Last Trick:"
        '
        'LblPScores
        '
        Me.LblPScores.AutoSize = True
        Me.LblPScores.Font = New System.Drawing.Font("Verdana", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPScores.ForeColor = System.Drawing.Color.Blue
        Me.LblPScores.Location = New System.Drawing.Point(11, 24)
        Me.LblPScores.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.LblPScores.Name = "LblPScores"
        Me.LblPScores.Size = New System.Drawing.Size(56, 17)
        Me.LblPScores.TabIndex = 5
        Me.LblPScores.Text = "Player"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.Gold
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PlayF2ToolStripMenuItem, Me.GameStatisticsToolStripMenuItem, Me.ViewCardsPlayedToolStripMenuItem, Me.AboutToolStripMenuItem, Me.HelpF1ToolStripMenuItem1})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(8, 2, 0, 2)
        Me.MenuStrip1.Size = New System.Drawing.Size(722, 28)
        Me.MenuStrip1.TabIndex = 293
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'PlayF2ToolStripMenuItem
        '
        Me.PlayF2ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewGameToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.PlayF2ToolStripMenuItem.Name = "PlayF2ToolStripMenuItem"
        Me.PlayF2ToolStripMenuItem.Size = New System.Drawing.Size(73, 24)
        Me.PlayF2ToolStripMenuItem.Text = "Play -F2"
        '
        'NewGameToolStripMenuItem
        '
        Me.NewGameToolStripMenuItem.Name = "NewGameToolStripMenuItem"
        Me.NewGameToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.NewGameToolStripMenuItem.Size = New System.Drawing.Size(175, 24)
        Me.NewGameToolStripMenuItem.Text = "New Game"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(175, 24)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'GameStatisticsToolStripMenuItem
        '
        Me.GameStatisticsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShowStatisticsToolStripMenuItem, Me.EraseStatisticsToolStripMenuItem})
        Me.GameStatisticsToolStripMenuItem.Name = "GameStatisticsToolStripMenuItem"
        Me.GameStatisticsToolStripMenuItem.Size = New System.Drawing.Size(122, 24)
        Me.GameStatisticsToolStripMenuItem.Text = "Game Statistics"
        '
        'ShowStatisticsToolStripMenuItem
        '
        Me.ShowStatisticsToolStripMenuItem.Name = "ShowStatisticsToolStripMenuItem"
        Me.ShowStatisticsToolStripMenuItem.Size = New System.Drawing.Size(176, 24)
        Me.ShowStatisticsToolStripMenuItem.Text = "Show Statistics"
        '
        'EraseStatisticsToolStripMenuItem
        '
        Me.EraseStatisticsToolStripMenuItem.Name = "EraseStatisticsToolStripMenuItem"
        Me.EraseStatisticsToolStripMenuItem.Size = New System.Drawing.Size(176, 24)
        Me.EraseStatisticsToolStripMenuItem.Text = "Erase Statistics"
        '
        'ViewCardsPlayedToolStripMenuItem
        '
        Me.ViewCardsPlayedToolStripMenuItem.Name = "ViewCardsPlayedToolStripMenuItem"
        Me.ViewCardsPlayedToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.ViewCardsPlayedToolStripMenuItem.Size = New System.Drawing.Size(171, 24)
        Me.ViewCardsPlayedToolStripMenuItem.Text = "View Cards Played - F3"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(62, 24)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'HelpF1ToolStripMenuItem1
        '
        Me.HelpF1ToolStripMenuItem1.Name = "HelpF1ToolStripMenuItem1"
        Me.HelpF1ToolStripMenuItem1.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.HelpF1ToolStripMenuItem1.Size = New System.Drawing.Size(82, 24)
        Me.HelpF1ToolStripMenuItem1.Text = "Help - F1"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.Moccasin
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripTrumps, Me.ToolStripTarget, Me.ToolStripGenInfo, Me.ToolStripRoundNo, Me.ToolStripTricksPlayed})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 537)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 19, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(722, 29)
        Me.StatusStrip1.TabIndex = 294
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripTrumps
        '
        Me.ToolStripTrumps.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripTrumps.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripTrumps.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolStripTrumps.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ToolStripTrumps.Name = "ToolStripTrumps"
        Me.ToolStripTrumps.Size = New System.Drawing.Size(66, 24)
        Me.ToolStripTrumps.Text = "Trumps"
        Me.ToolStripTrumps.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripTrumps.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.ToolStripTrumps.ToolTipText = "Current trump suit"
        '
        'ToolStripTarget
        '
        Me.ToolStripTarget.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripTarget.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripTarget.Name = "ToolStripTarget"
        Me.ToolStripTarget.Size = New System.Drawing.Size(104, 24)
        Me.ToolStripTarget.Text = "Target Score:"
        Me.ToolStripTarget.ToolTipText = "Target set"
        '
        'ToolStripGenInfo
        '
        Me.ToolStripGenInfo.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripGenInfo.Font = New System.Drawing.Font("Segoe UI", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripGenInfo.Name = "ToolStripGenInfo"
        Me.ToolStripGenInfo.Size = New System.Drawing.Size(160, 24)
        Me.ToolStripGenInfo.Text = "General Information"
        Me.ToolStripGenInfo.ToolTipText = "General information and instructions"
        '
        'ToolStripRoundNo
        '
        Me.ToolStripRoundNo.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripRoundNo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripRoundNo.Name = "ToolStripRoundNo"
        Me.ToolStripRoundNo.Size = New System.Drawing.Size(88, 24)
        Me.ToolStripRoundNo.Text = "Round No."
        Me.ToolStripRoundNo.ToolTipText = "Round 1 or 2"
        '
        'ToolStripTricksPlayed
        '
        Me.ToolStripTricksPlayed.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripTricksPlayed.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripTricksPlayed.Name = "ToolStripTricksPlayed"
        Me.ToolStripTricksPlayed.Size = New System.Drawing.Size(57, 24)
        Me.ToolStripTricksPlayed.Text = "Tricks:"
        Me.ToolStripTricksPlayed.ToolTipText = "Number of tricks played in game"
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'LblStock
        '
        Me.LblStock.AutoSize = True
        Me.LblStock.BackColor = System.Drawing.Color.Gold
        Me.LblStock.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblStock.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblStock.ForeColor = System.Drawing.Color.Black
        Me.LblStock.Location = New System.Drawing.Point(0, 360)
        Me.LblStock.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.LblStock.Name = "LblStock"
        Me.LblStock.Size = New System.Drawing.Size(59, 19)
        Me.LblStock.TabIndex = 295
        Me.LblStock.Text = "Stock:"
        Me.ToolTip1.SetToolTip(Me.LblStock, "The stock pile")
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Gold
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label9.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(0, 115)
        Me.Label9.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(68, 19)
        Me.Label9.TabIndex = 296
        Me.Label9.Text = "UpCard"
        Me.ToolTip1.SetToolTip(Me.Label9, "The Up Card")
        '
        'CmdSort
        '
        Me.CmdSort.BackColor = System.Drawing.Color.PaleGreen
        Me.CmdSort.Font = New System.Drawing.Font("Times New Roman", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSort.Location = New System.Drawing.Point(0, 463)
        Me.CmdSort.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.CmdSort.Name = "CmdSort"
        Me.CmdSort.Size = New System.Drawing.Size(79, 28)
        Me.CmdSort.TabIndex = 297
        Me.CmdSort.Text = "Sort Suits"
        Me.CmdSort.UseVisualStyleBackColor = False
        Me.CmdSort.Visible = False
        '
        'Dummy
        '
        Me.Dummy.BackColor = System.Drawing.Color.Transparent
        Me.Dummy.Image = My.Resources.Resources.back1
        Me.Dummy.Location = New System.Drawing.Point(180, 315)
        Me.Dummy.Margin = New System.Windows.Forms.Padding(4)
        Me.Dummy.Name = "Dummy"
        Me.Dummy.Size = New System.Drawing.Size(55, 73)
        Me.Dummy.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Dummy.TabIndex = 298
        Me.Dummy.TabStop = False
        Me.Dummy.Visible = False
        '
        'LblPlayedR
        '
        Me.LblPlayedR.AutoSize = True
        Me.LblPlayedR.BackColor = System.Drawing.Color.AliceBlue
        Me.LblPlayedR.Location = New System.Drawing.Point(250, 230)
        Me.LblPlayedR.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblPlayedR.Name = "LblPlayedR"
        Me.LblPlayedR.Size = New System.Drawing.Size(71, 17)
        Me.LblPlayedR.TabIndex = 299
        Me.LblPlayedR.Text = "Opponent"
        Me.LblPlayedR.Visible = False
        '
        'LblPlayedP
        '
        Me.LblPlayedP.AutoSize = True
        Me.LblPlayedP.BackColor = System.Drawing.Color.LightBlue
        Me.LblPlayedP.ForeColor = System.Drawing.Color.Blue
        Me.LblPlayedP.Location = New System.Drawing.Point(344, 230)
        Me.LblPlayedP.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblPlayedP.Name = "LblPlayedP"
        Me.LblPlayedP.Size = New System.Drawing.Size(48, 17)
        Me.LblPlayedP.TabIndex = 300
        Me.LblPlayedP.Text = "Player"
        Me.LblPlayedP.Visible = False
        '
        'Table
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(722, 566)
        Me.Controls.Add(Me.LblPlayedP)
        Me.Controls.Add(Me.LblPlayedR)
        Me.Controls.Add(Me.Dummy)
        Me.Controls.Add(Me.CmdSort)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.LblStock)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBoxTricks)
        Me.Controls.Add(Me.LblPlayer)
        Me.Controls.Add(Me.LblOpponent)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Table"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pinochle"
        Me.GroupBoxTricks.ResumeLayout(False)
        Me.GroupBoxTricks.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.Dummy, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
