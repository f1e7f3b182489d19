<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Table
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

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

    Friend WithEvents LblOpponent As Label
    Friend WithEvents LblPlayer As Label
    Friend WithEvents GroupBoxTricks As GroupBox
    Friend WithEvents LblLastMeldW As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents LblGameScoreW As Label
    Friend WithEvents LblTotalMeldsW As Label
    Friend WithEvents LblTotTricksW As Label
    Friend WithEvents LblLastTrickW As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents LblScoresOppName As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents LblLastMeldP As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents LblGameScoreP As Label
    Friend WithEvents LblTotalMeldsP As Label
    Friend WithEvents LblTotalTricksP As Label
    Friend WithEvents LblLastTrickP As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents LblPScores As Label
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents PlayF2ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents NewGameToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GameStatisticsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ShowStatisticsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EraseStatisticsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ViewCardsPlayedToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HelpF1ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents ToolStripTrumps As ToolStripStatusLabel
    Friend WithEvents ToolStripTarget As ToolStripStatusLabel
    Friend WithEvents ToolStripGenInfo As ToolStripStatusLabel
    Friend WithEvents ToolStripRoundNo As ToolStripStatusLabel
    Friend WithEvents ToolStripTricksPlayed As ToolStripStatusLabel
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents LblStock As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents CmdSort As Button
    Friend WithEvents Dummy As PictureBox
    Friend WithEvents LblPlayedR As Label
    Friend WithEvents LblPlayedP As Label

End Class
