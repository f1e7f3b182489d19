' Chooses and plays cards for the R hand, settles each two-card trick, and declares that hand's
' Dix and Pinochle melds. FindCardPlay returns an index into Cards for the R hand, and PlayCardBot
' and PlayCardP put a card on the table. CheckWinner, GetTrickScores and MoveWinCards all read the
' two played cards through StartCard and SecondCard. The meld routines work on the shared Cards
' flags and Where fields. Each meld shows its score by setting ScoreLastMeld(1) before calling
' ShowScoresMelds.
Option Explicit On
Partial Public Class Table
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Picks the card index the R hand should play by trying a fixed chain of candidates and
    ''' returning the first positive one. The first branch is used when HandR leads, the second when
    ''' it answers StartCard. The final loops fall back to the lowest-numbered card in the hand;
    ''' with no card in HandR they find nothing and 0 is returned.
    ''' </summary>
    Private Function FindCardPlay() As Integer 'returns card to play
        Dim CardToPlay As Integer = 0
        Dim LookEx As Integer = 0
        Dim I As Integer
        If PlayingFirst = WH.HandR Then   'first lead
            ' Holding the trump Nine makes a Ten from CheckForCardNT the first choice, ahead of
            ' the Nine check below.
            If HasCardSuitHand(Ranks.Nine, Trumps) Then 'idea is to not make lead with 9, unless it's the only or last trump card
                LookEx = CheckForCardNT(Ranks.Ten)
                If LookEx > 0 Then
                    CardToPlay = LookEx
                    Return CardToPlay
                End If
            End If
            LookEx = CheckForCardNT(Ranks.Nine)
            If LookEx > 0 Then
                CardToPlay = LookEx
                Return CardToPlay
            End If
            LookEx = CheckForCardNT(Ranks.Ten)
            If LookEx > 0 Then
                CardToPlay = LookEx
                Return CardToPlay
            End If
            LookEx = GetJackNDiamondsNT()
            If LookEx > 0 Then
                CardToPlay = LookEx
                Return CardToPlay
            End If


            ' Each helper call below is tried in turn, Tens, then Queens, Kings and Aces; a result
            ' of 0 means no candidate, and the next rank is tried.
            LookEx = CheckTwoOfCardTrumpsHandW(Ranks.Ten)
            If LookEx > 0 Then
                CardToPlay = LookEx
                Return CardToPlay
            End If
            LookEx = CheckTwoOfCardTrumpsHandW(Ranks.Queen)
            If LookEx > 0 Then
                CardToPlay = LookEx
                Return CardToPlay
            End If
            LookEx = CheckTwoOfCardTrumpsHandW(Ranks.King)
            If LookEx > 0 Then
                CardToPlay = LookEx
                Return CardToPlay
            End If
            LookEx = CheckTwoOfCardTrumpsHandW(Ranks.Ace)
            If LookEx > 0 Then
                CardToPlay = LookEx
                Return CardToPlay
            End If

            ' Cards 7/8 and 41/42 are the two pairs that MakeSingleBZW combines for Pinochle. When
            ' one copy has SingleBZP set and trumps are not the named suit, the other copy is led
            ' if the R hand holds it. For example, with card 7 flagged and card 8 in HandR, 8 is
            ' returned.
            If Cards(7).SingleBZP And Trumps <> Suits.Diamonds Then
                If Cards(8).Where = WH.HandR Then
                    CardToPlay = 8
                    Return CardToPlay
                End If
            End If

            If Cards(8).SingleBZP And Trumps <> Suits.Diamonds Then
                If Cards(7).Where = WH.HandR Then
                    CardToPlay = 7
                    Return CardToPlay
                End If
            End If

            If Cards(41).SingleBZP And Trumps <> Suits.Spades Then
                If Cards(42).Where = WH.HandR Then
                    CardToPlay = 42
                    Return CardToPlay
                End If
            End If

            If Cards(42).SingleBZP And Trumps <> Suits.Spades Then
                If Cards(41).Where = WH.HandR Then
                    CardToPlay = 41
                    Return CardToPlay
                End If
            End If

            ' Non-trump Queens come first (spade Queens excluded), then non-trump Kings, then
            ' non-trump Aces; each scan returns the lowest-numbered match.
            For I = 1 To 48
                If Cards(I).Where = WH.HandR Then
                    If Cards(I).Rank = Ranks.Queen And (Cards(I).TheSuit <> Suits.Spades) And (Cards(I).TheSuit <> Trumps) Then
                        CardToPlay = I
                        Return CardToPlay
                    End If
                End If
            Next
            For I = 1 To 48
                If Cards(I).Where = WH.HandR Then
                    If Cards(I).Rank = Ranks.King And Cards(I).TheSuit <> Trumps Then
                        CardToPlay = I
                        Return CardToPlay
                    End If
                End If
            Next
            For I = 1 To 48
                If Cards(I).Where = WH.HandR Then
                    If Cards(I).Rank = Ranks.Ace And (Cards(I).TheSuit <> Trumps) Then
                        CardToPlay = I
                        Return CardToPlay
                    End If
                End If
            Next

            ' Last resort: lead the lowest-numbered card still in the R hand.
            For I = 1 To 48
                If Cards(I).Where = WH.HandR Then
                    Return I
                End If
            Next

        Else
            If Cards(StartCard).Rank = Ranks.Ten Or (Cards(StartCard).Rank = Ranks.Ace And StartSuit <> Trumps) Then
                For I = 1 To 48
                    If Cards(I).Where = WH.HandR And I <> 7 And I <> 8 Then
                        LookEx = CheckForParticularCard(Ranks.Jack, Trumps)
                        If LookEx > 0 Then
                            CardToPlay = LookEx
                            Return CardToPlay
                        End If
                    End If
                Next
                For I = 1 To 48
                    If Cards(I).Where = WH.HandR And I <> 41 And I <> 42 Then
                        LookEx = CheckForParticularCard(Ranks.Queen, Trumps)
                        If LookEx > 0 Then
                            CardToPlay = LookEx
                            Return CardToPlay
                        End If
                    End If
                Next

            End If

            ' Against a led Ten, a same-suit Ace from the R hand is played if held.
            If Cards(StartCard).Rank = Ranks.Ten Then
                For I = 1 To 48
                    If Cards(I).Where = WH.HandR Then
                        If Cards(I).TheSuit = StartSuit And Cards(I).Rank = Ranks.Ace Then
                            CardToPlay = I
                            Return CardToPlay
                        End If
                    End If
                Next
            End If
            ' From here the chain matches the leading branch, with two differences: Queens and
            ' Aces from CheckTwoOfCardTrumpsHandW are rejected when they are Spades, and the 7/8
            ' and 41/42 checks are not made.
            LookEx = CheckForCardNT(Ranks.Nine)
            If LookEx > 0 Then
                CardToPlay = LookEx
                Return CardToPlay
            End If
            LookEx = CheckForCardNT(Ranks.Ten)
            If LookEx > 0 Then
                CardToPlay = LookEx
                Return CardToPlay
            End If
            LookEx = GetJackNDiamondsNT()
            If LookEx > 0 Then
                CardToPlay = LookEx
                Return CardToPlay
            End If


            LookEx = CheckTwoOfCardTrumpsHandW(Ranks.Ten)
            If LookEx > 0 Then
                CardToPlay = LookEx
                Return CardToPlay
            End If
            LookEx = CheckTwoOfCardTrumpsHandW(Ranks.Queen)
            If LookEx > 0 And (Cards(LookEx).TheSuit <> Suits.Spades) Then
                CardToPlay = LookEx
                Return CardToPlay
            End If
            LookEx = CheckTwoOfCardTrumpsHandW(Ranks.King)
            If LookEx > 0 Then
                CardToPlay = LookEx
                Return CardToPlay
            End If
            LookEx = CheckTwoOfCardTrumpsHandW(Ranks.Ace)
            If LookEx > 0 And (Cards(LookEx).TheSuit <> Suits.Spades) Then
                CardToPlay = LookEx
                Return CardToPlay
            End If


            For I = 1 To 48
                If Cards(I).Where = WH.HandR Then
                    If Cards(I).Rank = Ranks.Queen And (Cards(I).TheSuit <> Suits.Spades) And (Cards(I).TheSuit <> Trumps) Then
                        CardToPlay = I
                        Return CardToPlay
                    End If
                End If
            Next
            For I = 1 To 48
                If Cards(I).Where = WH.HandR Then
                    If Cards(I).Rank = Ranks.King And Cards(I).TheSuit <> Trumps Then
                        CardToPlay = I
                        Return CardToPlay
                    End If
                End If
            Next
            For I = 1 To 48
                If Cards(I).Where = WH.HandR Then
                    If Cards(I).Rank = Ranks.Ace And Cards(I).TheSuit <> Trumps Then
                        CardToPlay = I
                        Return CardToPlay
                    End If
                End If
            Next

            ' Exit For keeps the lowest-numbered card; CardToPlay stays 0 if the hand is empty.
            For I = 1 To 48
                If Cards(I).Where = WH.HandR Then
                    CardToPlay = I
                    Exit For
                End If
            Next

        End If
        Return CardToPlay

    End Function
    ''' <summary>
    ''' Puts the P hand's card at its played spot, labels and logs it, then re-sorts the P hand with
    ''' WhichSortP. Where is set to Played first, before the hand is re-sorted. DelayMS is 750 while
    ''' this runs and goes back to My.Settings.Speed at the end.
    ''' </summary>
    Private Sub PlayCardP(ByVal TheCard As Integer)
        DelayMS = 750
        Cards(TheCard).Where = WH.Played
        TheCards(TheCard).Location = New Point(360, 248)
        TheCards(TheCard).BringToFront()
        PauseIt()
        LblPlayedP.Text = My.Settings.Pname & " played"
        LblPlayedP.Visible = True
        UpdateStatus(My.Settings.Pname & " played " & Cards(TheCard).DisplayName, 1)
        PlayCarddealSnd()
        WhichSortP()
        DelayMS = My.Settings.Speed

    End Sub
    ''' <summary>
    ''' Same steps for the R hand, with three changes: the card's face image is set on its picture
    ''' box, and it is placed left of the P card's spot (253 against 360, same row). The hand is
    ''' then re-sorted with SortR, and the delay is Speed + 300 during the move.
    ''' </summary>
    Private Sub PlayCardBot(ByVal TheCard As Integer)
        DelayMS = My.Settings.Speed + 300
        Cards(TheCard).Where = WH.Played
        TheCards(TheCard).Image = Cards(TheCard).CardImage
        TheCards(TheCard).Location = New Point(253, 248)
        TheCards(TheCard).BringToFront()
        PauseIt()
        LblPlayedR.Visible = True
        LblPlayedR.Text = My.Settings.Rname & " played"
        PlayCarddealSnd()
        UpdateStatus(My.Settings.Rname & " played card " & Cards(TheCard).DisplayName, 1)
        SortR()
        DelayMS = My.Settings.Speed
    End Sub
    ''' <summary>
    ''' Decides who takes the trick from StartCard (led) and SecondCard (answer), storing their
    ''' suits in StartSuit and SecondSuit as a side effect. With the same suit, the led card wins on
    ''' a tie or a higher Ranks value, and the answer wins only with a strictly higher rank. With
    ''' different suits, a trump beats a non-trump, and with no trump the leader wins. These three
    ''' different-suit branches cover every case, so NoBody is never returned. Example: R leads a
    ''' non-trump King and P answers with a trump Nine; SecondSuit = Trumps, so HandP wins.
    ''' </summary>
    Private Function CheckWinner() As WH
        Dim Winner As WH = WH.NoBody
        StartSuit = Cards(StartCard).TheSuit
        SecondSuit = Cards(SecondCard).TheSuit

        If StartSuit = SecondSuit Then     'both played same suit
            ' Same suit and same rank: the card played first keeps the trick.
            If Cards(StartCard).Rank = Cards(SecondCard).Rank Then
                If PlayingFirst = WH.HandP Then
                    Winner = WH.HandP
                Else
                    Winner = WH.HandR
                End If
            ElseIf Cards(StartCard).Rank > Cards(SecondCard).Rank Then
                If PlayingFirst = WH.HandP Then
                    Winner = WH.HandP
                Else
                    Winner = WH.HandR
                End If
            ElseIf Cards(StartCard).Rank < Cards(SecondCard).Rank Then
                If PlayingFirst = WH.HandP Then
                    Winner = WH.HandR
                Else
                    Winner = WH.HandP
                End If
            End If
        ElseIf StartSuit <> SecondSuit Then
            If StartSuit = Trumps And SecondSuit <> Trumps Then
                If PlayingFirst = WH.HandP Then
                    Winner = WH.HandP
                Else : Winner = WH.HandR
                End If
            ElseIf StartSuit <> Trumps And SecondSuit = Trumps Then
                If PlayingFirst = WH.HandP Then
                    Winner = WH.HandR
                Else : Winner = WH.HandP
                End If

            ElseIf SecondSuit <> StartSuit And SecondSuit <> Trumps Then
                If PlayingFirst = WH.HandP Then
                    Winner = WH.HandP
                Else : Winner = WH.HandR
                End If
            Else
            End If
        Else
        End If
        Return Winner
    End Function
    ''' <summary>
    ''' Card points for the two cards in the trick: Ace 11, Ten 10, King 4, Queen 3, Jack 2, and any
    ''' other rank adds nothing. For example, Ace plus Ten gives 21, and King plus Nine gives 4.
    ''' </summary>
    Private Function GetTrickScores() As Integer
        Dim Score As Integer = 0
        If Cards(StartCard).Rank = Ranks.Ace Then
            Score += 11
        End If
        If Cards(StartCard).Rank = Ranks.Ten Then
            Score += 10
        End If
        If Cards(StartCard).Rank = Ranks.King Then
            Score += 4
        End If
        If Cards(StartCard).Rank = Ranks.Queen Then
            Score += 3
        End If
        If Cards(StartCard).Rank = Ranks.Jack Then
            Score += 2
        End If
        If Cards(SecondCard).Rank = Ranks.Ace Then
            Score += 11
        End If
        If Cards(SecondCard).Rank = Ranks.Ten Then
            Score += 10
        End If
        If Cards(SecondCard).Rank = Ranks.King Then
            Score += 4
        End If
        If Cards(SecondCard).Rank = Ranks.Queen Then
            Score += 3
        End If
        If Cards(SecondCard).Rank = Ranks.Jack Then
            Score += 2
        End If
        Return Score
    End Function
    ''' <summary>
    ''' Gathers the trick. The answer card slides 20 px left of the led card, both are turned to
    ''' Back3 and the answer card is hidden, so only the led card's picture box stands for the trick
    ''' on the winner's pile.
    ''' </summary>
    Private Sub MoveWinCards(ByVal Who As WH)
        DelayMS = My.Settings.Speed + 250
        PauseIt()
        TheCards(SecondCard).Left = TheCards(StartCard).Left - 20
        TheCards(SecondCard).Top = TheCards(StartCard).Top
        PauseIt()
        TheCards(SecondCard).Image = My.Resources.Back3
        PauseIt()
        TheCards(StartCard).Image = My.Resources.Back3
        TheCards(SecondCard).Visible = False
        PauseIt()

        ' The winner's trick count rises and its pile offset grows, 4 px for R at top 209 and 5 px
        ' for P at top 281, so each new trick shows slightly right of the last. With NoBody
        ' neither counter changes, and the led card stays where it was, face down.
        Select Case Who
            Case WH.HandR
                NumTricksW += 1
                TheCards(StartCard).Location = New Point(WinLeftW, 209)
                PauseIt()
                CardSndSlow()
                WinLeftW += 4
                SortR()
            Case WH.HandP
                NumTricksP += 1
                TheCards(StartCard).Location = New Point(WinLeftP, 281)
                PauseIt()
                CardSndSlow()
                WinLeftP += 5
                WhichSortP()
        End Select
        DelayMS = My.Settings.Speed
    End Sub
    ''' <summary>
    ''' Declares Dix for the R hand. It finds the lowest-numbered trump Nine in HandR with neither
    ''' Melded nor NoDix set, and returns False if there is none. Both flags are set before anything
    ''' else, so the same Nine can't be claimed twice. Either path then scores 10 points and returns
    ''' True.
    ''' </summary>
    Private Function MeldDixW() As Boolean
        DelayMS = My.Settings.Speed + 1000
        Dim I, M As Integer
        M = 0
        For I = 1 To 48
            If Cards(I).Where = WH.HandR Then
                If Cards(I).Rank = Ranks.Nine And Cards(I).TheSuit = Trumps Then
                    If Cards(I).Melded = False And Cards(I).NoDix = False Then
                        M = I
                        Exit For
                    End If
                End If
            End If
        Next
        If M = 0 Then Return False
        Cards(M).Melded = True
        Cards(M).NoDix = True

        Cards(M).Melded = True
        ' If the up card isn't a Nine, the Nine is exchanged for it: the Nine becomes TheTrump at
        ' the up card's spot and the old up card joins the R hand. UpCard is reassigned only after
        ' the old up card has been moved into the hand, since that line reads the old index;
        ' PlaceStock then redraws the stock.
        If Cards(UpCard).Rank <> Ranks.Nine Then
            Cards(M).Where = WH.TheTrump
            TheCards(M).Image = Cards(M).CardImage
            TheCards(M).Location = New Point(3, 140)
            TheCards(M).Visible = True
            TheCards(M).BringToFront()
            TheCards(M).Update()
            Cards(UpCard).Where = WH.HandR
            PauseIt()
            SortR()
            ' ScoreLastMeld(1) holds the meld value just for the ShowScoresMelds call and is
            ' zeroed right after.
            ScoreLastMeld(1) = 10
            ShowScoresMelds(WH.HandR)
            ScoreLastMeld(1) = 0
            UpCard = M
            PlaceStock()
            UpdateStatus(My.Settings.Rname & " swapped Dix for 10 points.", 1)
            UpdateStatus("========", 1)

            Return True
        Else
            ' When the up card is already a Nine there is nothing to exchange, so the Nine is only
            ' shown at (0, 27) as declared.
            Cards(M).NoDix = True
            Cards(M).Melded = True
            ScoreLastMeld(1) = 10
            ShowScoresMelds(WH.HandR)
            ScoreLastMeld(1) = 0
            UpdateStatus(My.Settings.Rname & " melded and declared Dix for 10 points.", 1)
            UpdateStatus("========", 1)

            TheCards(M).Location = New Point(0, 27)
            TheCards(M).BringToFront()
            PauseIt()
            TheCards(M).Image = Cards(M).CardImage
            SortR()
            Return True
        End If

    End Function
    ''' <summary>
    ''' Lays out the R hand's cards flagged SingleBZW or DoubleBZW face up in one row from (300,
    ''' 140), 10 px apart in card-number order. For example, cards 8 and 41 land at left 300 and
    ''' 310. It then plays a sound and pauses a little longer than the normal speed.
    ''' </summary>
    Private Sub SortBeziqueW()
        Dim I As Integer
        Dim Top As Short = 140
        Dim Left As Short = 300
        For I = 1 To 48
            If Cards(I).Where = WH.HandR Then
                If Cards(I).SingleBZW Or Cards(I).DoubleBZW Then
                    TheCards(I).Image = Cards(I).CardImage
                    TheCards(I).Left = Left
                    TheCards(I).Top = Top
                    TheCards(I).BringToFront()
                    Left += 10
                End If
            End If
        Next I
        PlayCardSound()
        DelayMS = My.Settings.Speed + 200
        PauseIt()
        DelayMS = My.Settings.Speed
    End Sub
    ''' <summary>
    ''' Melds Pinochle for the R hand, at most once while AlreadyMeldedSingleBZR is False. It needs
    ''' one of cards 7/8 and one of 41/42 in HandR that are not yet SingleBZW. Later checks
    ''' overwrite earlier ones, so 8 is preferred over 7 and 42 over 41; with 7, 8 and 41 held,
    ''' cards 8 and 41 are melded. Success marks both cards, sets the flag, lays them out with
    ''' SortBeziqueW and scores 40.
    ''' </summary>
    Private Function MakeSingleBZW() As Boolean
        Dim BZ1, BZ2 As Short
        If AlreadyMeldedSingleBZR = True Then Return False
        BZ1 = 0
        BZ2 = 0
        If Cards(7).Where = WH.HandR And Cards(7).SingleBZW = False Then
            BZ1 = 7
        End If
        If Cards(8).Where = WH.HandR And Cards(8).SingleBZW = False Then
            BZ1 = 8
        End If
        If Cards(41).Where = WH.HandR And Cards(41).SingleBZW = False Then
            BZ2 = 41
        End If
        If Cards(42).Where = WH.HandR And Cards(42).SingleBZW = False Then
            BZ2 = 42
        End If
        If BZ1 > 0 And BZ2 > 0 Then
            Cards(BZ1).Melded = True
            Cards(BZ2).Melded = True
            Cards(BZ1).SingleBZW = True
            Cards(BZ2).SingleBZW = True
            AlreadyMeldedSingleBZR = True
            SortBeziqueW()
            ScoreLastMeld(1) = 40
            ShowScoresMelds(WH.HandR)
            ScoreLastMeld(1) = 0
            UpdateStatus(My.Settings.Rname & " melded Pinochle for 40 points.", 1)
            UpdateStatus("========", 1)
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Double Pinochle needs all four of cards 7, 8, 41 and 42 in HandR, with none already
    ''' DoubleBZW. It then flags all four DoubleBZW, Melded and NoPin, lays them out and scores 300.
    ''' The function value is set to False first, so Exit Function in the already-melded case also
    ''' returns False.
    ''' </summary>
    Private Function MakeDoublePinW() As Boolean
        Dim BZ1, BZ2, BZ3, BZ4 As Short
        MakeDoublePinW = False
        BZ1 = 0
        BZ2 = 0
        BZ3 = 0
        BZ4 = 0
        If Cards(7).Where = WH.HandR Then
            BZ1 = 7
        End If
        If Cards(8).Where = WH.HandR Then
            BZ2 = 8
        End If
        If Cards(41).Where = WH.HandR Then
            BZ3 = 41
        End If
        If Cards(42).Where = WH.HandR Then
            BZ4 = 42
        End If
        If BZ1 > 0 And BZ2 > 0 And BZ3 > 0 And BZ4 > 0 Then
            If Cards(BZ3).DoubleBZW = False And Cards(BZ4).DoubleBZW = False And Cards(BZ1).DoubleBZW = False And Cards(BZ2).DoubleBZW = False Then
                Cards(BZ1).DoubleBZW = True
                Cards(BZ2).DoubleBZW = True
                Cards(BZ4).DoubleBZW = True
                Cards(BZ3).DoubleBZW = True
                Cards(BZ1).Melded = True
                Cards(BZ2).Melded = True
                Cards(BZ4).Melded = True
                Cards(BZ3).Melded = True
                Cards(BZ1).NoPin = True
                Cards(BZ2).NoPin = True
                Cards(BZ4).NoPin = True
                Cards(BZ3).NoPin = True
                SortBeziqueW()
                SortR()
                ScoreLastMeld(1) = 300
                ShowScoresMelds(WH.HandR)
                UpdateStatus(My.Settings.Rname & " scores 300 for Double Pinochle.", 1)
                UpdateStatus("========", 1)
                Return True
            Else
                Exit Function
            End If
        Else
            Return False
        End If

    End Function

End Class
