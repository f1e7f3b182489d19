Partial Public Class Table
    ''' <summary>
    ''' Deals one stock card to the given hand, shows it briefly at a fixed spot and re-sorts that
    ''' hand. Each call lowers NumStock by one.
    ''' </summary>
    Private Sub TakeCard(ByVal Who As WH)

        DelayMS = My.Settings.Speed + 500

        Dim X As Integer
        X = GetSingleCard()

        NumStock = NumStock - 1
        LblStock.Text = "Stock: " & NumStock

        Select Case Who
            Case WH.HandR
                ' The computer's card counts as in hand before the pause and is given no face
                ' image here. The player's card, below, gets its face image and is moved into the
                ' hand only after the pause.
                Cards(X).Where = WH.HandR
                TheCards(X).Location = New Point(200, 120)
                TheCards(X).Visible = True
                TheCards(X).BringToFront()
                PauseIt()
                SortR()

            Case WH.HandP
                MeldDeclarations.Hide()
                TheCards(X).Location = New Point(195, 440)
                TheCards(X).Image = Cards(X).CardImage
                TheCards(X).Visible = True
                TheCards(X).BringToFront()
                PauseIt()
                Cards(X).Where = WH.HandP
                WhichSortP()
        End Select

        PlayCarddealSnd()
        PlaceStock()
        DelayMS = My.Settings.Speed
    End Sub

    ''' <summary>
    ''' Plays tricks until NumTricks reaches 12, with both sides drawing after every trick but the
    ''' last. It then hands out the last stock card and the up card and starts Round2. It returns at
    ''' once whenever GameStarted becomes False.
    ''' </summary>
    Private Sub Round1()
        '
        ' This routine is round 1 where players can select any card to play for either type of meld or trick taking
        ' Also either player gets a card in the first round as the Stock has cards
        '

        If GameStarted = False Then Exit Sub
        WhichRound = 1

        Do
            ' NumTricks is raised before the trick is played, so it already equals 12 during the
            ' twelfth trick. WhoWonTrick tests that value to skip the computer's meld.
            NumTricks += 1
            ToolStripTricksPlayed.Text = "Tricks " & NumTricks
            If PlayingFirst = WH.HandP Then
                ToolStripGenInfo.Text = My.Settings.Pname & " please click card you wish to play."
                PlayersTurn = True 'Player plays first card

                ' Waits, keeping the form responsive, until PlayersTurn becomes False after the
                ' player's card is chosen.
                Do
                    Application.DoEvents()
                Loop While PlayersTurn = True

                PauseIt()
                ' When the player leads, the computer's reply is stored as SecondCard. When the
                ' computer leads, its card is StartCard.
                SecondCard = FindCardPlay()
                SecondSuit = Cards(SecondCard).TheSuit
                PlayCardBot(SecondCard)
            Else
                StartCard = FindCardPlay()
                StartSuit = Cards(StartCard).TheSuit
                PlayCardBot(StartCard)

                PlayersTurn = True  'Player selects to play a card to follow suit or Trump
                ToolStripGenInfo.Text = My.Settings.Pname & " please click the card you wish to play"
                PlayersTurn = True

                Do
                    Application.DoEvents()
                Loop While PlayersTurn = True

            End If
            WhoWonTrick()
            TargetReached()
            If GameStarted = False Then Exit Sub

            ' There is no draw after the twelfth trick. The remaining stock card and the up card
            ' are handed out below instead.
            If NumTricks = 12 Then Exit Do       '12 tricks taken, end of round

            'Each player takes a card from the Stock including the upcard until the last Stock turn
            If PlayingFirst = WH.HandP Then
                PauseIt()
                TakeCard(WH.HandP)
                PauseIt()
                TakeCard(WH.HandR)
            Else
                PauseIt()
                TakeCard(WH.HandR)
                PauseIt()
                TakeCard(WH.HandP)
            End If
            ' Returns if the game stopped while cards were being drawn.
            If GameStarted = False Then Exit Sub
        Loop While NumTricks <> 12

        '12 tricks taken, round ends, starting Round 2
        'The other cards remaining not played should be sorted for the other player
        'The variables are reset for round 2.

        Dim P, B, L As Integer
        'Find the last Stock card
        P = 0
        ' Turns every card still in the Deck face up. P ends as the highest index among them and
        ' is the card given to the last trick's winner.
        For B = 1 To 48
            If Cards(B).Where = WH.Deck Then
                TheCards(B).Image = Cards(B).CardImage
                P = B
            End If
        Next B
        NumStock = 0 'reset
        LblStock.Text = "Stock 0"

        ' The winner of the twelfth trick receives the last stock card and 10 points. The other
        ' side receives the up card.
        If PlayingFirst = WH.HandP Then
            ScoreLastTrick(0) = 10    'satisfy 'You won..with---' message
            ShowScoresTricks(WH.HandP)
            MessageBox.Show(My.Settings.Pname & " won the last trick and receives the last Stock Card which is " & Cards(P).DisplayName & _
                            " scoring 10 points for the win.", "Won last trick", _
            MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            Cards(P).Where = WH.HandP
            WhichSortP()
            Cards(UpCard).Where = WH.HandR
            SortR()
        Else
            ScoreLastTrick(1) = 10
            ShowScoresTricks(WH.HandR)
            MessageBox.Show(My.Settings.Rname & " won the last trick and receives the last Stock Card which is " & Cards(P).DisplayName & _
                            " scoring 10 points for the win.", "Lost last trick", _
            MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            Cards(P).Where = WH.HandR
            SortR()
            Cards(UpCard).Where = WH.HandP
            WhichSortP()
        End If

        ' Only Melded is cleared for round 2. Per-meld flags such as MarriageW, NoMarriage and
        ' NoFours keep their values.
        For L = 1 To 48
            Cards(L).Melded = False
        Next L
        SortR()
        WhichSortP()
        ' The winner of the last trick leads round 2. PlayersTurn is True only when that winner is
        ' the player.
        If PlayingFirst = WH.HandP Then
            PlayersTurn = True
            PlayingFirst = WH.HandP
        Else
            PlayersTurn = False
            PlayingFirst = WH.HandR
        End If

        'Ready for Round 2
        RoundOne = False
        RoundTwo = True
        ToolStripRoundNo.Text = "Round 2"
        EventsList.RTBEvents.Clear()
        MessageBox.Show(My.Settings.Pname & " you are now on Round Two and must follow suit or play a Trump should you have one and cannot follow suit", _
                        "Round Two.", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)

        ' Round2 is called from inside Round1, so Round1 returns only after round 2 has finished.
        Round2()
    End Sub

    ''' <summary>
    ''' Returns the index of the computer's lowest card, searching Nine, Jack, Queen, King, Ten, Ace
    ''' in that order and taking the first match by index. It gives 0 only for an empty hand.
    ''' </summary>
    Private Function LowestCardHandW() As Integer
        Dim I As Integer

        For I = 1 To 48
            If Cards(I).Where = WH.HandR Then
                If Cards(I).Rank = Ranks.Nine Then
                    Return I
                End If
            End If
        Next I

        For I = 1 To 48
            If Cards(I).Where = WH.HandR Then
                If Cards(I).Rank = Ranks.Jack Then
                    Return I
                End If
            End If
        Next I

        For I = 1 To 48
            If Cards(I).Where = WH.HandR Then
                If Cards(I).Rank = Ranks.Queen Then
                    Return I
                End If
            End If
        Next I

        For I = 1 To 48
            If Cards(I).Where = WH.HandR Then
                If Cards(I).Rank = Ranks.King Then
                    Return I
                End If
            End If
        Next I

        For I = 1 To 48
            If Cards(I).Where = WH.HandR Then
                If Cards(I).Rank = Ranks.Ten Then
                    Return I
                End If
            End If
        Next I

        For I = 1 To 48
            If Cards(I).Where = WH.HandR Then
                If Cards(I).Rank = Ranks.Ace Then
                    Return I
                End If
            End If
        Next I

        Return 0
    End Function

End Class
