Partial Public Class Table
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Returns the index of the computer's (HandR) lowest card of WhichSuit. It checks ranks in the
    ''' order Nine, Jack, Queen, King, Ten, Ace and takes the first index found at each rank. It
    ''' returns 0 when the computer holds no card of the suit.
    ''' </summary>
    Private Function LowestCardHandSuitW(ByVal WhichSuit As Suits) As Integer
        Dim I As Integer
        'low to high is 9 ->A
        'First find 9's.
        For I = 1 To 48
            If Cards(I).Where = WH.HandR And Cards(I).TheSuit = WhichSuit Then
                If Cards(I).Rank = Ranks.Nine Then
                    Return I
                End If
            End If
        Next

        'Then find Jacks.
        For I = 1 To 48
            If Cards(I).Where = WH.HandR And Cards(I).TheSuit = WhichSuit Then
                If Cards(I).Rank = Ranks.Jack Then
                    Return I
                End If
            End If
        Next

        'Then find Queens.
        For I = 1 To 48
            If Cards(I).Where = WH.HandR And Cards(I).TheSuit = WhichSuit Then
                If Cards(I).Rank = Ranks.Queen Then
                    Return I
                End If
            End If
        Next
        'Then find Kings.
        For I = 1 To 48
            If Cards(I).Where = WH.HandR And Cards(I).TheSuit = WhichSuit Then
                If Cards(I).Rank = Ranks.King Then
                    Return I
                End If
            End If
        Next
        'Then find Tens.
        For I = 1 To 48
            If Cards(I).Where = WH.HandR And Cards(I).TheSuit = WhichSuit Then
                If Cards(I).Rank = Ranks.Ten Then
                    Return I
                End If
            End If
        Next

        'Then find Aces.
        For I = 1 To 48
            If Cards(I).Where = WH.HandR And Cards(I).TheSuit = WhichSuit Then
                If Cards(I).Rank = Ranks.Ace Then
                    Return I
                End If
            End If
        Next

        Return 0

    End Function


    ''' <summary>
    ''' Chooses the computer's card index for a second-round trick. When leading, it plays the ace
    ''' of trumps, then any ace, then a ten whose condition holds, then LowestCardHandW. When
    ''' following, it plays a higher card of the led suit, else the lowest card of that suit.
    ''' Without that suit, it plays the first trump unless trumps were led, else LowestCardHandW.
    ''' </summary>
    Private Function FindCardPlay2ndRndC() As Integer
        Dim Temp As Integer = 0
        Dim i As Integer
        Dim j As Integer
        Dim p As Integer
        If PlayingFirst = WH.HandR Then
            For i = 1 To 48
                '??can I play the ace of trump??
                If Cards(i).Where = WH.HandR Then
                    If Cards(i).Rank = Ranks.Ace And Cards(i).TheSuit = Trumps Then
                        Return i
                    End If
                End If
            Next
            For i = 1 To 48
                If Cards(i).Where = WH.HandR Then
                    If Cards(i).Rank = Ranks.Ace Then
                        Return i
                    End If
                End If
            Next
            For i = 1 To 48
                'play the ten of diamonds if you have it
                If Cards(i).Where = WH.HandR Then
                    If Cards(i).Rank = Ranks.Ten And Cards(i).TheSuit = Suits.Diamonds Then
                        'make sure that they are NOT the first or second card 10 of diamonds
                        'keep 10 of diamonds for meld
                        If Not Cards(1).Where = WH.HandP And Not Cards(2).Where = WH.HandP Then
                            Return i
                        End If
                    End If
                End If
            Next
            For i = 1 To 48
                'play the ten of clubs if you have it
                If Cards(i).Where = WH.HandR Then
                    If Cards(i).Rank = Ranks.Ten And Cards(i).TheSuit = Suits.Clubs Then
                        'make sure that they are NOT the first or second card 10 of clubs
                        'keep 10 of clubs for meld
                        If Not Cards(13).Where = WH.HandP And Not Cards(14).Where = WH.HandP Then
                            Return i
                        End If
                    End If
                End If
            Next
            For i = 1 To 48
                'play the ten of hearts if you have it
                If Cards(i).Where = WH.HandR Then
                    If Cards(i).Rank = Ranks.Ten And Cards(i).TheSuit = Suits.Hearts Then
                        'make sure that they are NOT the first or second card 10 of hearts
                        'keep 10 of hearts for meld
                        If Not Cards(25).Where = WH.HandP And Not Cards(26).Where = WH.HandP Then
                            Return i
                        End If
                    End If
                End If
            Next
            For i = 1 To 48
                'play the ten of spades if you have it
                If Cards(i).Where = WH.HandR Then
                    If Cards(i).Rank = Ranks.Ten And Cards(i).TheSuit = Suits.Spades Then
                        'make sure that they are NOT the first or second card 10 of spades
                        'keep 10 of spades for meld
                        If Not Cards(37).Where = WH.HandP And Not Cards(38).Where = WH.HandP Then
                            Return i
                        End If
                    End If
                End If
            Next
            'play lowest card possible
            Temp = LowestCardHandW()
        Else
            If HasSuitLed(WH.HandR) Then
                'we are following suit
                'Is there a higher card we can play card better than?
                For j = 1 To 48
                    If Cards(j).Where = WH.HandR Then
                        If Cards(j).TheSuit = StartSuit Then
                            ' Ranks are compared by enum value, and the first matching card by
                            ' index is taken, not the lowest card that beats StartCard.
                            If Cards(j).Rank > Cards(StartCard).Rank Then
                                Return j
                            End If
                        End If
                    End If
                Next
                'no higher card found play lowest card of suit led
                Temp = LowestCardHandSuitW(StartSuit)
            Else
                '??Following a different suit not trump??
                If Not StartSuit = Trumps Then
                    ' Trumping is tried only when the led suit is not trumps.
                    For p = 1 To 48
                        If Cards(p).Where = WH.HandR Then
                            If Cards(p).TheSuit = Trumps Then
                                'if we have a trump play the first trump card found
                                Return p
                            End If
                        End If
                    Next
                End If

                'no trumps to play or we are following trump play lowest card you can.

                Temp = LowestCardHandW()
            End If

        End If
        Return Temp
    End Function


    Public Sub AWinForP()

        If GameStarted = False Then Exit Sub

        ' The win count is saved before any dialog, so it persists even if the player then exits.
        My.Settings.NGWP += 1
        My.Settings.Save()
        MessageBox.Show(My.Settings.Pname & " well done, you won that game with points " & TotalScore(0) & " against " & TotalScore(1) & " for " & My.Settings.Rname, "Congratulations", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)

        Select Case MessageBox.Show(My.Settings.Pname & " would you like to play another game or exit?", "Pinochle", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            Case DialogResult.Yes
                ' GameStarted is cleared before DealCards starts the next game.
                GameStarted = False
                DealCards()
            Case DialogResult.No
                ' Close raises FormClosing, so the leave question comes first. The End
                ' statement after it stops the program at once, so the caller does not carry on.
                Close()
                End
        End Select
    End Sub


    ''' <summary>
    ''' This matches AWinForP but adds to NGWR, and TotalScore(0) is still reported as the player's
    ''' points.
    ''' </summary>
    Public Sub AWinforC()
        If GameStarted = False Then Exit Sub

        My.Settings.NGWR += 1
        My.Settings.Save()

        MessageBox.Show(My.Settings.Pname & " sadly you lost that game with points " & TotalScore(0) & " against " & TotalScore(1) & " for " & My.Settings.Rname, "Better luck next time.", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        Select Case MessageBox.Show(My.Settings.Pname & " would you like to play another game or exit?", "Pinochle", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            Case DialogResult.Yes
                GameStarted = False
                DealCards()

            Case DialogResult.No
                Close()
                End
        End Select
    End Sub


    Private Sub Round2()
        ' WhichRound is set to 2 even when the method returns early because no game is started.
        WhichRound = 2

        If Not GameStarted Then Exit Sub
        Do
            ' NumTricks is not reset in this method and the loop stops only when it equals 24, so
            ' it must hold the round's starting count on entry. Starting from 0, this plays 24
            ' tricks of two cards each, which accounts for all 48 entries of Cards.
            NumTricks += 1
            ToolStripTricksPlayed.Text = "Tricks " & NumTricks

            If PlayingFirst = WH.HandP Then
                'Display Players turn, click card to play
                ToolStripGenInfo.Text = My.Settings.Pname & " please click card you wish to play."
                PauseIt()

                ' This wait pumps messages so the form can take the player's click, and it ends
                ' only once PlayersTurn is False. This branch does not set PlayersTurn; the
                ' player-won branch below leaves it True.
                Do
                    Application.DoEvents()
                Loop While PlayersTurn
                'get second card from computer
                ToolStripGenInfo.Text = My.Settings.Rname & " is now second card."
                PauseIt()

                ' When following, FindCardPlay2ndRndC reads StartCard and StartSuit, so they must
                ' already describe the player's lead here.
                SecondCard = FindCardPlay2ndRndC()
                SecondSuit = Cards(SecondCard).TheSuit
                PlayCardBot(SecondCard)
            Else
                'get start card from computer
                ToolStripGenInfo.Text = My.Settings.Rname & " is now leading a card."
                PauseIt()

                StartCard = FindCardPlay2ndRndC()
                StartSuit = Cards(StartCard).TheSuit
                PauseIt()

                'displays start card
                PlayCardBot(StartCard)
                PauseIt()
                'move on to players turn
                PlayersTurn = True
                ToolStripGenInfo.Text = My.Settings.Pname & " please click card you wish to play."

                'wait for a click entry from player
                Do
                    Application.DoEvents()
                Loop While PlayersTurn
            End If

            'find out winner

            If CheckWinner() = WH.HandP Then

                'player won trick

                ScoreLastTrick(0) = GetTrickScores()

                ShowScoresTricks(WH.HandP)
                UpdateStatus(My.Settings.Pname & " won trick with points " & ScoreLastTrick(0), 1)
                UpdateStatus("========", 1)
                ' The trick is scored and reported before MoveWinCards moves its cards to the
                ' winner.
                MoveWinCards(WH.HandP)

                PlayersTurn = True
                ' The trick winner leads the next trick, and PlayersTurn stays True so that trick
                ' waits for a click.
                PlayingFirst = WH.HandP
                ToolStripGenInfo.Text = My.Settings.Pname & " your turn, please click card to play"
                PauseIt()

            Else
                'cards Winner computer

                ScoreLastTrick(1) = GetTrickScores()

                ' Any CheckWinner result other than HandP counts as a computer win. The computer
                ' then leads and no click is awaited.
                ShowScoresTricks(WH.HandR)
                UpdateStatus(My.Settings.Rname & " won trick with points " & ScoreLastTrick(1), 1)
                UpdateStatus("========", 1)
                MoveWinCards(WH.HandR)

                PlayersTurn = False
                PlayingFirst = WH.HandR
                PauseIt()

            End If
        Loop Until NumTricks = 24

        'end of round
        TargetReached()
        ' If GameStarted is False after TargetReached, no round summary or redeal follows.
        If GameStarted = False Then Exit Sub
        ' Index 0 holds the player's total and index 1 the computer's. Every outcome ends in
        ' DealCards.
        If TotalScore(0) > TotalScore(1) Then
            MessageBox.Show(My.Settings.Pname & " game not over, but you are in the lead with " & TotalScore(0) & " against " & TotalScore(1) & " for " & My.Settings.Rname, "You win round.", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            DealCards()
        ElseIf TotalScore(0) < TotalScore(1) Then
            MessageBox.Show(My.Settings.Pname & " game not over, but you have lost the round with points " & TotalScore(0) & " against " & TotalScore(1) & " for " & My.Settings.Rname, "You lost that round", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            DealCards()
        ElseIf TotalScore(0) = TotalScore(1) Then
            MessageBox.Show(My.Settings.Pname & " game not over, but you are neck and neck your score " & TotalScore(0) & " against " & TotalScore(1) & " for " & My.Settings.Rname, "A tie this round.", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            DealCards()
        End If

    End Sub

End Class
