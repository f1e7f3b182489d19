' Detects a four-of-a-kind of one rank among the cards whose Where is WH.HandR, then displays and
' scores it. HasFourW picks one card per suit of the requested rank and marks all four Melded,
' NoFours and the rank's flag. Only after that does it call SortFoursW, which reads those flags to
' redraw every such four-card set in one row. The rank flags are the only link between the two
' routines, so SortFoursW must run after they are set.
Partial Class Table
    ''' <summary>
    ''' Lays out the computer's four-of-a-kind cards face up in one overlapping row. X is the x
    ''' position, starting at 470, and Y the y position, 27. Cards are grouped Jacks, Queens,
    ''' Kings, Aces, 5 pixels apart. With all four sets melded, the sixteenth card sits at x = 470 +
    ''' 15 * 5 = 545.
    ''' </summary>
    Private Sub SortFoursW()
        Dim X, Y As Short
        Dim I, J, S, D As Integer

        Y = 27
        X = 470
        DelayMS = My.Settings.Speed

        ' Each pass scans every slot and places only cards already flagged for that rank, so X
        ' keeps growing across the four passes and each earlier group stays to the left of later
        ' ones; calling BringToFront in placement order keeps each card drawn over the one before
        ' it.
        For S = 1 To 48
            If Cards(S).Where = WH.HandR Then
                If Cards(S).JacksW = True Then
                    TheCards(S).Location = New Point(X, Y)
                    TheCards(S).Image = Cards(S).CardImage
                    TheCards(S).Visible = True
                    TheCards(S).BringToFront()
                    X = X + 5
                End If
            End If
        Next S

        For I = 1 To 48
            If Cards(I).Where = WH.HandR Then
                If Cards(I).QueensW = True Then
                    TheCards(I).Location = New Point(X, Y)
                    TheCards(I).Image = Cards(I).CardImage
                    TheCards(I).Visible = True
                    TheCards(I).BringToFront()
                    X = X + 5
                End If
            End If
        Next I

        For J = 1 To 48
            If Cards(J).Where = WH.HandR Then
                If Cards(J).KingsW = True Then
                    TheCards(J).Location = New Point(X, Y)
                    TheCards(J).Image = Cards(J).CardImage
                    TheCards(J).Visible = True
                    TheCards(J).BringToFront()
                    X = X + 5
                End If
            End If
        Next J

        For D = 0 To 48
            If Cards(D).Where = WH.HandR Then
                If Cards(D).AcesW = True Then
                    TheCards(D).Location = New Point(X, Y)
                    TheCards(D).Image = Cards(D).CardImage
                    TheCards(D).Visible = True
                    TheCards(D).BringToFront()
                    X = X + 5
                End If
            End If
        Next D

        PlayCardSound()
        DelayMS = My.Settings.Speed
    End Sub

    ''' <summary>
    ''' Returns True only when one card of TheValue in each of the four suits is found among the
    ''' HandR cards not yet used in a four-of-a-kind, and then scores the meld; otherwise it returns
    ''' False with no card flag changed.
    ''' </summary>
    Private Function HasFourW(ByVal TheValue As Ranks) As Boolean
        Dim Ans As Boolean = False
        ' Slots 1 to 4 hold the chosen card index for Diamonds, Clubs, Hearts and Spades; 0 means
        ' not found, which cannot clash with a real match because every search starts at index 1.
        Dim TheFours(4) As Short
        Dim N, F, G, H, J, L As Byte
        Dim M, B, K, V As Integer

        DelayMS = My.Settings.Speed + 250

        For N = 1 To 4
            TheFours(N) = 0
        Next N

        ' Exit For keeps only the lowest-index match per suit, so if the hand holds two cards of
        ' the same rank and suit, the first is taken and the other stays free for a later call.
        For M = 1 To 48
            If Cards(M).Where = WH.HandR Then
                If Cards(M).Rank = TheValue And Cards(M).NoFours = False And _
                    Cards(M).TheSuit = Suits.Diamonds Then
                    TheFours(1) = M
                    Exit For
                End If
            End If
        Next M

        For B = 1 To 48
            If Cards(B).Where = WH.HandR Then
                If Cards(B).Rank = TheValue And Cards(B).NoFours = False And _
                    Cards(B).TheSuit = Suits.Clubs Then
                    TheFours(2) = B
                    Exit For
                End If
            End If
        Next B

        For K = 1 To 48
            If Cards(K).Where = WH.HandR Then
                If Cards(K).Rank = TheValue And Cards(K).NoFours = False And _
                    Cards(K).TheSuit = Suits.Hearts Then
                    TheFours(3) = K
                    Exit For
                End If
            End If
        Next K

        For V = 1 To 48
            If Cards(V).Where = WH.HandR Then
                If Cards(V).Rank = TheValue And Cards(V).NoFours = False And _
                    Cards(V).TheSuit = Suits.Spades Then
                    TheFours(4) = V
                    Exit For
                End If
            End If
        Next V

        ' Any empty slot ends the call before anything is marked, so a partial set such as three
        ' Kings with no King of Spades leaves those cards untouched.
        For F = 1 To 4
            If TheFours(F) = 0 Then
                Return False
            End If
        Next F

        ' Setting NoFours removes these four cards from every later HasFourW search, while the
        ' rank flag tells SortFoursW which group they belong to.
        If TheValue = Ranks.Jack Then
            For G = 1 To 4
                Cards(TheFours(G)).Melded = True
                Cards(TheFours(G)).NoFours = True
                Cards(TheFours(G)).JacksW = True
            Next G
        End If

        If TheValue = Ranks.Queen Then
            For H = 1 To 4
                Cards(TheFours(H)).Melded = True
                Cards(TheFours(H)).NoFours = True
                Cards(TheFours(H)).QueensW = True
            Next H
        End If

        If TheValue = Ranks.King Then
            For J = 1 To 4
                Cards(TheFours(J)).Melded = True
                Cards(TheFours(J)).NoFours = True
                Cards(TheFours(J)).KingsW = True
            Next J
        End If

        If TheValue = Ranks.Ace Then
            For L = 1 To 4
                Cards(TheFours(L)).Melded = True
                Cards(TheFours(L)).NoFours = True
                Cards(TheFours(L)).AcesW = True
            Next L
        End If

        SortFoursW()
        ' ScoreLastMeld(1) is assigned, not added to, so it holds only this meld's value when
        ' ShowScoresMelds reads it, for example 60 for four Queens.
        Select Case TheValue
            Case Ranks.Ace
                ScoreLastMeld(1) = 100
                ShowScoresMelds(WH.HandR)
                UpdateStatus(My.Settings.Rname & " receives 100 for 4 Aces.", 1)
                UpdateStatus("========", 1)
                SortR()
                Ans = True

            Case Ranks.King
                ScoreLastMeld(1) = 80
                ShowScoresMelds(WH.HandR)
                UpdateStatus(My.Settings.Rname & " receives 80 for 4 Kings.", 1)
                UpdateStatus("========", 1)
                SortR()
                Ans = True

            Case Ranks.Queen
                ScoreLastMeld(1) = 60
                ShowScoresMelds(WH.HandR)
                UpdateStatus(My.Settings.Rname & " receives 60 for 4 Queens.", 1)
                UpdateStatus("========", 1)
                SortR()
                Ans = True

            Case Ranks.Jack
                ScoreLastMeld(1) = 40
                ShowScoresMelds(WH.HandR)
                UpdateStatus(My.Settings.Rname & " receives 40 for 4 Jacks.", 1)
                UpdateStatus("========", 1)
                SortR()
                Ans = True

            ' Ranks other than Jack, Queen, King and Ace end up here: Ans stays False even though
            ' all four suits were found, and the delay goes back to the base speed.
            Case Else
                DelayMS = My.Settings.Speed
        End Select

        Return Ans
    End Function
End Class
