Partial Public Class Table
    ''' <summary>
    ''' Deals one stock card to the given hand, shows it briefly at a fixed spot and re-sorts that
    ''' hand. Each call lowers NumStock by one.
    ''' </summary>
    Private Sub TakeCard(ByVal Who As MoVarsAndStartup.WH)

        MoVarsAndStartup.DelayMS = CInt(My.Settings.Speed + 500)

        Dim X As Integer
        X = GetSingleCard()

        MoVarsAndStartup.NumStock = MoVarsAndStartup.NumStock - 1
        LblStock.Text = "Stock: " & CStr(MoVarsAndStartup.NumStock)

        Select Case Who
            Case MoVarsAndStartup.WH.HandR
                ' The computer's card counts as in hand before the pause and is given no face
                ' image here. The player's card, below, gets its face image and is moved into the
                ' hand only after the pause.
                MoVarsAndStartup.Cards(X).Where = MoVarsAndStartup.WH.HandR
                MoVarsAndStartup.TheCards(X).Location = New Point(200, 120)
                MoVarsAndStartup.TheCards(X).Visible = True
                MoVarsAndStartup.TheCards(X).BringToFront()
                MoVarsAndStartup.PauseIt()
                MoVarsAndStartup.SortR()

            Case MoVarsAndStartup.WH.HandP
                MeldDeclarations.Hide()
                MoVarsAndStartup.TheCards(X).Location = New Point(195, 440)
                MoVarsAndStartup.TheCards(X).Image = MoVarsAndStartup.Cards(X).CardImage
                MoVarsAndStartup.TheCards(X).Visible = True
                MoVarsAndStartup.TheCards(X).BringToFront()
                MoVarsAndStartup.PauseIt()
                MoVarsAndStartup.Cards(X).Where = MoVarsAndStartup.WH.HandP
                MoVarsAndStartup.WhichSortP()
        End Select

        MoVarsAndStartup.PlayCarddealSnd()
        MoVarsAndStartup.PlaceStock()
        MoVarsAndStartup.DelayMS = My.Settings.Speed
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

        If MoVarsAndStartup.GameStarted = False Then Exit Sub
        MoVarsAndStartup.WhichRound = 1

        Do
            ' NumTricks is raised before the trick is played, so it already equals 12 during the
            ' twelfth trick. WhoWonTrick tests that value to skip the computer's meld.
            MoVarsAndStartup.NumTricks += 1
            ToolStripTricksPlayed.Text = "Tricks " & CStr(MoVarsAndStartup.NumTricks)
            If MoVarsAndStartup.PlayingFirst = MoVarsAndStartup.WH.HandP Then
                ToolStripGenInfo.Text = My.Settings.Pname & " please click card you wish to play."
                MoVarsAndStartup.PlayersTurn = True 'Player plays first card

                ' Waits, keeping the form responsive, until PlayersTurn becomes False after the
                ' player's card is chosen.
                Do
                    Application.DoEvents()
                Loop While MoVarsAndStartup.PlayersTurn = True

                MoVarsAndStartup.PauseIt()
                ' When the player leads, the computer's reply is stored as SecondCard. When the
                ' computer leads, its card is StartCard.
                MoVarsAndStartup.SecondCard = FindCardPlay()
                MoVarsAndStartup.SecondSuit = MoVarsAndStartup.Cards(MoVarsAndStartup.SecondCard).TheSuit
                PlayCardBot(MoVarsAndStartup.SecondCard)
            Else
                MoVarsAndStartup.StartCard = FindCardPlay()
                MoVarsAndStartup.StartSuit = MoVarsAndStartup.Cards(MoVarsAndStartup.StartCard).TheSuit
                PlayCardBot(MoVarsAndStartup.StartCard)

                MoVarsAndStartup.PlayersTurn = True  'Player selects to play a card to follow suit or Trump
                ToolStripGenInfo.Text = My.Settings.Pname & " please click the card you wish to play"
                MoVarsAndStartup.PlayersTurn = True

                Do
                    Application.DoEvents()
                Loop While MoVarsAndStartup.PlayersTurn = True

            End If
            WhoWonTrick()
            MoVarsAndStartup.TargetReached()
            If MoVarsAndStartup.GameStarted = False Then Exit Sub

            ' There is no draw after the twelfth trick. The remaining stock card and the up card
            ' are handed out below instead.
            If MoVarsAndStartup.NumTricks = 12 Then Exit Do       '12 tricks taken, end of round

            'Each player takes a card from the Stock including the upcard until the last Stock turn
            If MoVarsAndStartup.PlayingFirst = MoVarsAndStartup.WH.HandP Then
                MoVarsAndStartup.PauseIt()
                TakeCard(MoVarsAndStartup.WH.HandP)
                MoVarsAndStartup.PauseIt()
                TakeCard(MoVarsAndStartup.WH.HandR)
            Else
                MoVarsAndStartup.PauseIt()
                TakeCard(MoVarsAndStartup.WH.HandR)
                MoVarsAndStartup.PauseIt()
                TakeCard(MoVarsAndStartup.WH.HandP)
            End If
            ' Returns if the game stopped while cards were being drawn.
            If MoVarsAndStartup.GameStarted = False Then Exit Sub
        Loop While MoVarsAndStartup.NumTricks <> 12

        '12 tricks taken, round ends, starting Round 2
        'The other cards remaining not played should be sorted for the other player
        'The variables are reset for round 2.

        Dim I, J, P, B, L As Integer
        'Find the last Stock card
        P = 0
        ' Turns every card still in the Deck face up. P ends as the highest index among them and
        ' is the card given to the last trick's winner.
        For B = 1 To 48
            If MoVarsAndStartup.Cards(B).Where = MoVarsAndStartup.WH.Deck Then
                MoVarsAndStartup.TheCards(B).Image = MoVarsAndStartup.Cards(B).CardImage
                P = B
            End If
        Next B
        MoVarsAndStartup.NumStock = 0 'reset
        LblStock.Text = "Stock 0"

        ' The winner of the twelfth trick receives the last stock card and 10 points. The other
        ' side receives the up card.
        If MoVarsAndStartup.PlayingFirst = MoVarsAndStartup.WH.HandP Then
            MoVarsAndStartup.ScoreLastTrick(0) = 10    'satisfy 'You won..with---' message
            MoVarsAndStartup.ShowScoresTricks(MoVarsAndStartup.WH.HandP)
            MessageBox.Show(My.Settings.Pname & " won the last trick and receives the last Stock Card which is " & MoVarsAndStartup.Cards(P).DisplayName & _
                            " scoring 10 points for the win.", "Won last trick", _
            MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            MoVarsAndStartup.Cards(P).Where = MoVarsAndStartup.WH.HandP
            MoVarsAndStartup.WhichSortP()
            MoVarsAndStartup.Cards(MoVarsAndStartup.UpCard).Where = MoVarsAndStartup.WH.HandR
            MoVarsAndStartup.SortR()
        Else
            MoVarsAndStartup.ScoreLastTrick(1) = 10
            MoVarsAndStartup.ShowScoresTricks(MoVarsAndStartup.WH.HandR)
            MessageBox.Show(My.Settings.Rname & " won the last trick and receives the last Stock Card which is " & MoVarsAndStartup.Cards(P).DisplayName & _
                            " scoring 10 points for the win.", "Lost last trick", _
            MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            MoVarsAndStartup.Cards(P).Where = MoVarsAndStartup.WH.HandR
            MoVarsAndStartup.SortR()
            MoVarsAndStartup.Cards(MoVarsAndStartup.UpCard).Where = MoVarsAndStartup.WH.HandP
            MoVarsAndStartup.WhichSortP()
        End If

        ' Only Melded is cleared for round 2. Per-meld flags such as MarriageW, NoMarriage and
        ' NoFours keep their values.
        For L = 1 To 48
            MoVarsAndStartup.Cards(L).Melded = False
        Next L
        MoVarsAndStartup.SortR()
        MoVarsAndStartup.WhichSortP()
        ' The winner of the last trick leads round 2. PlayersTurn is True only when that winner is
        ' the player.
        If MoVarsAndStartup.PlayingFirst = MoVarsAndStartup.WH.HandP Then
            MoVarsAndStartup.PlayersTurn = True
            MoVarsAndStartup.PlayingFirst = MoVarsAndStartup.WH.HandP
        Else
            MoVarsAndStartup.PlayersTurn = False
            MoVarsAndStartup.PlayingFirst = MoVarsAndStartup.WH.HandR
        End If

        'Ready for Round 2
        MoVarsAndStartup.RoundOne = False
        MoVarsAndStartup.RoundTwo = True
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
        Dim I, M, J, Q, K, A, Lp As Integer

        Lp = 0
        For I = 1 To 48
            If MoVarsAndStartup.Cards(I).Where = MoVarsAndStartup.WH.HandR Then
                If MoVarsAndStartup.Cards(I).Rank = MoVarsAndStartup.Ranks.Nine Then
                    Lp = I
                    Return Lp
                End If
            End If
        Next I

        For M = 1 To 48
            If MoVarsAndStartup.Cards(M).Where = MoVarsAndStartup.WH.HandR Then
                If MoVarsAndStartup.Cards(M).Rank = MoVarsAndStartup.Ranks.Jack Then
                    Lp = M
                    Return Lp
                End If
            End If
        Next M

        For J = 1 To 48
            If MoVarsAndStartup.Cards(J).Where = MoVarsAndStartup.WH.HandR Then
                If MoVarsAndStartup.Cards(J).Rank = MoVarsAndStartup.Ranks.Queen Then
                    Lp = J
                    Return Lp
                End If
            End If
        Next J

        For K = 1 To 48
            If MoVarsAndStartup.Cards(K).Where = MoVarsAndStartup.WH.HandR Then
                If MoVarsAndStartup.Cards(K).Rank = MoVarsAndStartup.Ranks.King Then
                    Lp = K
                    Return Lp
                End If
            End If
        Next K

        For Q = 1 To 48
            If MoVarsAndStartup.Cards(Q).Where = MoVarsAndStartup.WH.HandR Then
                If MoVarsAndStartup.Cards(Q).Rank = MoVarsAndStartup.Ranks.Ten Then
                    Lp = Q
                    Return Lp
                End If
            End If
        Next Q

        For A = 1 To 48
            If MoVarsAndStartup.Cards(A).Where = MoVarsAndStartup.WH.HandR Then
                If MoVarsAndStartup.Cards(A).Rank = MoVarsAndStartup.Ranks.Ace Then
                    Lp = A
                    Exit For
                End If
            End If
        Next A

        Return Lp
    End Function

End Class
