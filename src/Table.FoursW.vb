Partial Class Table
    ''' <summary>
    ''' Lays out the computer's four-of-a-kind cards face up in one overlapping row. QH is the x
    ''' position, starting at 470, and JC the y position, 27. Cards are grouped Jacks, Queens,
    ''' Kings, Aces, 5 pixels apart. With all four sets melded, the sixteenth card sits at x = 470 +
    ''' 15 * 5 = 545.
    ''' </summary>
    Private Sub SortFoursW()
        Dim JC, QH, KC, [AS] As Short
        Dim I, J, S, D As Integer

        JC = 27
        QH = 470
        MoVarsAndStartup.DelayMS = My.Settings.Speed

        For S = 1 To 48
            If MoVarsAndStartup.Cards(S).Where = MoVarsAndStartup.WH.HandR Then
                If MoVarsAndStartup.Cards(S).JacksW = True Then
                    MoVarsAndStartup.TheCards(S).Location = New Point(QH, JC)
                    MoVarsAndStartup.TheCards(S).Image = MoVarsAndStartup.Cards(S).CardImage
                    MoVarsAndStartup.TheCards(S).Visible = True
                    MoVarsAndStartup.TheCards(S).BringToFront()
                    QH = CShort(QH + 5)
                End If
            End If
        Next S

        For I = 1 To 48
            If MoVarsAndStartup.Cards(I).Where = MoVarsAndStartup.WH.HandR Then
                If MoVarsAndStartup.Cards(I).QueensW = True Then
                    MoVarsAndStartup.TheCards(I).Location = New Point(QH, JC)
                    MoVarsAndStartup.TheCards(I).Image = MoVarsAndStartup.Cards(I).CardImage
                    MoVarsAndStartup.TheCards(I).Visible = True
                    MoVarsAndStartup.TheCards(I).BringToFront()
                    QH = CShort(QH + 5)
                End If
            End If
        Next I

        For J = 1 To 48
            If MoVarsAndStartup.Cards(J).Where = MoVarsAndStartup.WH.HandR Then
                If MoVarsAndStartup.Cards(J).KingsW = True Then
                    MoVarsAndStartup.TheCards(J).Location = New Point(QH, JC)
                    MoVarsAndStartup.TheCards(J).Image = MoVarsAndStartup.Cards(J).CardImage
                    MoVarsAndStartup.TheCards(J).Visible = True
                    MoVarsAndStartup.TheCards(J).BringToFront()
                    QH = CShort(QH + 5)
                End If
            End If
        Next J

        For D = 0 To 48
            If MoVarsAndStartup.Cards(D).Where = MoVarsAndStartup.WH.HandR Then
                If MoVarsAndStartup.Cards(D).AcesW = True Then
                    MoVarsAndStartup.TheCards(D).Location = New Point(QH, JC)
                    MoVarsAndStartup.TheCards(D).Image = MoVarsAndStartup.Cards(D).CardImage
                    MoVarsAndStartup.TheCards(D).Visible = True
                    MoVarsAndStartup.TheCards(D).BringToFront()
                    QH = CShort(QH + 5)
                End If
            End If
        Next D

        MoVarsAndStartup.PlayCardSound()
        MoVarsAndStartup.DelayMS = My.Settings.Speed
    End Sub

    ''' <summary>
    ''' Melds four cards of the given rank, one of each suit, from the computer's hand. Scores 100
    ''' for Aces, 80 for Kings, 60 for Queens and 40 for Jacks.
    ''' </summary>
    Private Function HasFourW(ByVal TheValue As MoVarsAndStartup.Ranks) As Boolean
        Dim Ans As Boolean = False
        ' Only elements 1 to 4 are used, one per suit in the order Diamonds, Clubs, Hearts,
        ' Spades. A 0 means no card was found, since card indices start at 1.
        Dim TheFours(4) As Short
        Dim N, F, G, H, J, L As Byte
        Dim M, B, K, V As Integer

        MoVarsAndStartup.DelayMS = CInt(My.Settings.Speed + 250)

        For N = 1 To 4
            TheFours(N) = 0
        Next N

        For M = 1 To 48
            If MoVarsAndStartup.Cards(M).Where = MoVarsAndStartup.WH.HandR Then
                ' Exit For takes the first matching card of each suit by index, and NoFours must
                ' still be False. Any other copy of that card stays unflagged.
                If MoVarsAndStartup.Cards(M).Rank = TheValue And MoVarsAndStartup.Cards(M).NoFours = False And _
                    MoVarsAndStartup.Cards(M).TheSuit = MoVarsAndStartup.Suits.Diamonds Then
                    TheFours(1) = CShort(M)
                    Exit For
                End If
            End If
        Next M

        For B = 1 To 48
            If MoVarsAndStartup.Cards(B).Where = MoVarsAndStartup.WH.HandR Then
                If MoVarsAndStartup.Cards(B).Rank = TheValue And MoVarsAndStartup.Cards(B).NoFours = False And _
                    MoVarsAndStartup.Cards(B).TheSuit = MoVarsAndStartup.Suits.Clubs Then
                    TheFours(2) = CShort(B)
                    Exit For
                End If
            End If
        Next B

        For K = 1 To 48
            If MoVarsAndStartup.Cards(K).Where = MoVarsAndStartup.WH.HandR Then
                If MoVarsAndStartup.Cards(K).Rank = TheValue And MoVarsAndStartup.Cards(K).NoFours = False And _
                    MoVarsAndStartup.Cards(K).TheSuit = MoVarsAndStartup.Suits.Hearts Then
                    TheFours(3) = CShort(K)
                    Exit For
                End If
            End If
        Next K

        For V = 1 To 48
            If MoVarsAndStartup.Cards(V).Where = MoVarsAndStartup.WH.HandR Then
                If MoVarsAndStartup.Cards(V).Rank = TheValue And MoVarsAndStartup.Cards(V).NoFours = False And _
                    MoVarsAndStartup.Cards(V).TheSuit = MoVarsAndStartup.Suits.Spades Then
                    TheFours(4) = CShort(V)
                    Exit For
                End If
            End If
        Next V

        ' If any suit is missing, the function returns before a single flag is set, so a failed
        ' attempt leaves the hand unchanged.
        For F = 1 To 4
            If TheFours(F) = 0 Then
                Ans = False
                Return Ans
            End If
        Next F

        If TheValue = MoVarsAndStartup.Ranks.Jack Then
            For G = 1 To 4
                MoVarsAndStartup.Cards(TheFours(G)).Melded = True
                ' NoFours keeps these cards out of a later four of the same rank. The rank flag
                ' set beside it is what SortFoursW uses to place them.
                MoVarsAndStartup.Cards(TheFours(G)).NoFours = True
                MoVarsAndStartup.Cards(TheFours(G)).JacksW = True
            Next G
        End If

        If TheValue = MoVarsAndStartup.Ranks.Queen Then
            For H = 1 To 4
                MoVarsAndStartup.Cards(TheFours(H)).Melded = True
                MoVarsAndStartup.Cards(TheFours(H)).NoFours = True
                MoVarsAndStartup.Cards(TheFours(H)).QueensW = True
            Next H
        End If

        If TheValue = MoVarsAndStartup.Ranks.King Then
            For J = 1 To 4
                MoVarsAndStartup.Cards(TheFours(J)).Melded = True
                MoVarsAndStartup.Cards(TheFours(J)).NoFours = True
                MoVarsAndStartup.Cards(TheFours(J)).KingsW = True
            Next J
        End If

        If TheValue = MoVarsAndStartup.Ranks.Ace Then
            For L = 1 To 4
                MoVarsAndStartup.Cards(TheFours(L)).Melded = True
                MoVarsAndStartup.Cards(TheFours(L)).NoFours = True
                MoVarsAndStartup.Cards(TheFours(L)).AcesW = True
            Next L
        End If

        SortFoursW()
        Select Case TheValue
            Case MoVarsAndStartup.Ranks.Ace
                MoVarsAndStartup.ScoreLastMeld(1) = 100
                MoVarsAndStartup.ShowScoresMelds(MoVarsAndStartup.WH.HandR)
                MoVarsAndStartup.UpdateStatus(My.Settings.Rname & " receives 100 for 4 Aces.", 1)
                MoVarsAndStartup.UpdateStatus("========", 1)
                MoVarsAndStartup.SortR()
                Ans = True

            Case MoVarsAndStartup.Ranks.King
                MoVarsAndStartup.ScoreLastMeld(1) = 80
                MoVarsAndStartup.ShowScoresMelds(MoVarsAndStartup.WH.HandR)
                MoVarsAndStartup.UpdateStatus(My.Settings.Rname & " receives 80 for 4 Kings.", 1)
                MoVarsAndStartup.UpdateStatus("========", 1)
                MoVarsAndStartup.SortR()
                Ans = True

            Case MoVarsAndStartup.Ranks.Queen
                MoVarsAndStartup.ScoreLastMeld(1) = 60
                MoVarsAndStartup.ShowScoresMelds(MoVarsAndStartup.WH.HandR)
                MoVarsAndStartup.UpdateStatus(My.Settings.Rname & " receives 60 for 4 Queens.", 1)
                MoVarsAndStartup.UpdateStatus("========", 1)
                MoVarsAndStartup.SortR()
                Ans = True

            Case MoVarsAndStartup.Ranks.Jack
                MoVarsAndStartup.ScoreLastMeld(1) = 40
                MoVarsAndStartup.ShowScoresMelds(MoVarsAndStartup.WH.HandR)
                MoVarsAndStartup.UpdateStatus(My.Settings.Rname & " receives 40 for 4 Jacks.", 1)
                MoVarsAndStartup.UpdateStatus("========", 1)
                MoVarsAndStartup.SortR()
                Ans = True

            Case Else
                MoVarsAndStartup.DelayMS = My.Settings.Speed
        End Select

        Return Ans
    End Function
End Class
