' Connects the table form's menus and buttons to the game's shared routines. On load it copies
' saved settings into the labels and the Options dialog, shuffles, lays out the pack and picks a
' random dealer. New Game deals at once unless a game is under way, in which case it asks first.
' The sort button's caption records which ordering comes next, and every close passes through one
' confirmation prompt. The statistics commands read and reset the win counters held in the saved
' settings.
Option Explicit On
Imports System.Drawing
Imports System.Windows.Forms
Imports Pinochle.MoVarsAndStartup
Partial Public Class Table
    Inherits System.Windows.Forms.Form

#Region "Utilities"
    ''' <summary>
    ''' Returns the number of a random card that is still in the deck, in the range 1 to 48. The
    ''' loop ends only through the Return, so it keeps drawing while the chosen cards lie elsewhere.
    ''' </summary>
    Public Function GetSingleCard() As Integer
        Dim SingCard As Object = False
        Do While Not SingCard
            Randomize()
StartAgain:
            ' CInt rounds Rnd()*48 to the nearest integer, giving 0 to 48. For example, 0.3 gives
            ' 14.4 and so card 14, while 0.99 gives 47.52 and so card 48.
            Dim Chosen As Integer = CInt(Rnd() * 48)   ' get random card no from 1 to 48
            ' A result of 0 is not a card number, so that case draws again.
            If Chosen = 0 Then GoTo StartAgain
            If Cards(Chosen).Where = WH.Deck Then Return Chosen
        Loop
        'Not reached!!
        Return 0
    End Function
#End Region
#Region "ToolStrip"
    Private Sub ShowStatisticsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowStatisticsToolStripMenuItem.Click
        MessageBox.Show(My.Settings.Pname & " you have won " & My.Settings.NGWP & " games, against " & My.Settings.Rname & " who has won " & My.Settings.NGWR & " games ", "Game Stats.", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button3)
    End Sub

    Private Sub EraseStatisticsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EraseStatisticsToolStripMenuItem.Click
        Dim reply As MsgBoxResult
        reply = MsgBox(My.Settings.Pname & " do you really wish to put all game statistics back to zero?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Confirm deletion")
        ' Only Yes resets the counters, and both are zeroed together. Save stores the zeroes, so
        ' the next session also starts from zero.
        If reply = MsgBoxResult.Yes Then
            My.Settings.NGWR = 0
            My.Settings.NGWP = 0
            My.Settings.Save()
        ElseIf reply = MsgBoxResult.No Then
            Exit Sub
        End If
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        AboutBox1.ShowDialog()
    End Sub
#End Region
#Region "Form Load & Close"
    Private Sub Table_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetThePicCard()
        PlayShuffle()
        ToolStripTrumps.Image = My.Resources.NT
        SortingSuits = True
        If My.Settings.Registered Then
            Text = "Registered copy of Pinochle."
        Else
            Text = "Un-Registered copy of Pinochle."
        End If
        ' The target is set to 1200 and saved on every load, whatever value was stored before.
        My.Settings.TargetScore = CStr(1200)
        My.Settings.Save()
        ToolStripTarget.Text = "Target: " & My.Settings.TargetScore
        LblPlayer.Text = My.Settings.Pname
        LblPScores.Text = My.Settings.Pname
        LblScoresOppName.Text = My.Settings.Rname
        LblOpponent.Text = My.Settings.Rname
        ToolStripGenInfo.Text = My.Settings.Pname & " welcome to Pinochle. Press F2 or us menu to deal cards."
        If My.Settings.Sound = False Then
            Options.RadioButtonNoSound.Checked = True
        Else
            Options.RadioButtonAllSounds.Checked = True
        End If
        If My.Settings.Animation = False Then
            Options.RadioButtonAniOff.Checked = True
        Else
            Options.RadiobuttonAniOn.Checked = True
        End If
        ' A radio button is checked only when Speed is exactly 50, 250 or 500. Any other value
        ' leaves all three unchecked, but DelayMS below still takes that value.
        If My.Settings.Speed = 250 Then Options.RadioButtonMedium.Checked = True
        If My.Settings.Speed = 500 Then Options.RadioButtonSlow.Checked = True
        If My.Settings.Speed = 50 Then Options.RadioButtonFast.Checked = True
        DelayMS = My.Settings.Speed
        Dummy.Image = My.Resources.Back3
        Dummy.Update()
        SortPlacePack()
        Randomize()
        ' Rnd(1)+1 lies in the range 1 up to but not including 2, and converting it to WH rounds
        ' it. Values below 1.5 give WH value 1 and the rest give 2.
        Dealer = CType(Rnd(1) + 1, WH)
    End Sub
    ' The following are very important to get the game started
    Private Sub CmdSort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSort.Click
        ' The caption names the sort the next click performs and flips after each sort. A caption
        ' other than these two makes the click do nothing.
        If CmdSort.Text = "Sort Suits" Then
            SortPSuits()
            CmdSort.Text = "Sort Same"
        ElseIf CmdSort.Text = "Sort Same" Then
            SortPSame()
            CmdSort.Text = "Sort Suits"
        End If
    End Sub
    Private Sub NewGameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewGameToolStripMenuItem.Click
        ' Don't allow starting new game until current game finished
        If GameStarted Then
            ' Only a game in progress asks first. Yes deals here and returns; No returns without dealing.
            Dim response As DialogResult = MessageBox.Show("You are in the middle of a game. Really start a new one?", "Really start New Game?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If response = Windows.Forms.DialogResult.Yes Then
                GameStarted = False
                ToolStripTarget.Text = "Target Score:- " & My.Settings.TargetScore
                DealCards()
                Exit Sub
            Else
                Exit Sub
            End If
        End If
        ' No game yet started this round or last round so can start new one
        GameStarted = False
        ToolStripTarget.Text = "Target Score:- " & My.Settings.TargetScore
        DealCards()
        ' Only this path resets DelayMS from the settings, because the confirmed-restart branch
        ' exits before reaching it.
        DelayMS = My.Settings.Speed
    End Sub
    Private Sub ViewCardsPlayedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewCardsPlayedToolStripMenuItem.Click
        EventsList.ShowDialog()
    End Sub
    Private Sub Table_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Yes runs End, which stops the program at once. No sets Cancel so the form stays
            ' open. Any other result lets the close go ahead.
            Select Case MessageBox.Show(My.Settings.Pname & " are you quite sure you want to leave the game?", "Pinochle", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                Case Windows.Forms.DialogResult.Yes
                    End
                Case Windows.Forms.DialogResult.No
                    e.Cancel = True
                Case Else
            End Select
        Catch exp As Exception
            Throw exp
        End Try
    End Sub
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        ' Close raises FormClosing, so the leave prompt appears once and answering No keeps the
        ' game running.
        Close()
    End Sub
#End Region
    Private Sub HelpF1ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpF1ToolStripMenuItem1.Click
        ' Opens the help window modally, so the table waits until it is closed.
        Help1.ShowDialog()
    End Sub
End Class
