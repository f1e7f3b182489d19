' Settles each trick and gives its winner a chance to meld. WhoWonTrick scores the trick and moves
' the cards, then either waits on the player's meld dialog or lets the computer call
' MakeMeldWinston. MakeMeldWinston tries one meld kind after another and stops at the first that
' succeeds, so the computer melds at most one set per trick won.
Partial Public Class Table
    Private Sub MakeMeldWinston()
        Dim Ans As Boolean

        Ans = MeldDixW()
        If Ans = True Then Exit Sub

        Ans = MakeRunW()
        If Ans = True Then Exit Sub

        Ans = MakeSingleBZW()
        If Ans = True Then Exit Sub

        Ans = MakeDoublePinW()
        If Ans = True Then Exit Sub

        Ans = MakeMarriageW(Suits.Diamonds)
        If Ans = True Then Exit Sub

        Ans = MakeMarriageW(Suits.Clubs)
        If Ans = True Then Exit Sub

        Ans = MakeMarriageW(Suits.Hearts)
        If Ans = True Then Exit Sub

        Ans = MakeMarriageW(Suits.Spades)
        If Ans = True Then Exit Sub

        Ans = HasFourW(Ranks.Ace)
        If Ans = True Then Exit Sub

        Ans = HasFourW(Ranks.King)
        If Ans = True Then Exit Sub

        Ans = HasFourW(Ranks.Queen)
        If Ans = True Then Exit Sub

        Ans = HasFourW(Ranks.Jack)
        If Ans = True Then Exit Sub

    End Sub

    Private Sub WhoWonTrick()
        If GameStarted = False Then Exit Sub

        ' Any result other than WH.HandP is treated as a HandR win.
        If CheckWinner() = WH.HandP Then
            ScoreLastTrick(0) = GetTrickScores()
            ShowScoresTricks(WH.HandP)
            UpdateStatus(My.Settings.Pname & " won trick with points " & ScoreLastTrick(0), 1)
            UpdateStatus("========", 1)
            PlayingFirst = WH.HandP
            MoveWinCards(WH.HandP)
            ScoreLastTrick(0) = 0

            PlayerMelding = True

            'Set up form for melding
            MeldDeclarations.ShowDialog()
            ToolStripGenInfo.Text = My.Settings.Pname & " make a Meld or click on 'Cancel and Take Card'."
            ' This loop ends only when other code clears PlayerMelding, which is why it is set
            ' True before the dialog opens.
            Do
                Application.DoEvents()
            Loop While PlayerMelding = True

        Else
            ScoreLastTrick(1) = GetTrickScores()
            ShowScoresTricks(WH.HandR)
            UpdateStatus(My.Settings.Rname & " won trick with points " & ScoreLastTrick(1), 1)
            UpdateStatus("========", 1)
            PlayingFirst = WH.HandR
            MoveWinCards(WH.HandR)
            ScoreLastTrick(1) = 0
            PlayersTurn = False
            ' No meld is attempted after the twelfth trick.
            If NumTricks <> 12 Then
                PauseIt()
                MakeMeldWinston()
            End If
        End If

        DelayMS = My.Settings.Speed
    End Sub
End Class
