' Melds a King and Queen of one suit from the HandR cards. MakeMarriageW picks the pair and marks
' both MarriageW so that SortMarriageW can lay every marriage card out in one row, then scores 40
' for the trump suit or 20 otherwise.
Partial Public Class Table
    Private Sub SortMarriageW()
        Dim Y As Short
        Dim Xd As Short
        Dim J As Integer

        Y = 140
        Xd = 60

        ' Every MarriageW card is redrawn on each call, so with two marriages melded the fourth
        ' card lands at Xd = 60 + 3 * 10 = 90.
        For J = 1 To 48
            If Cards(J).Where = WH.HandR Then
                If Cards(J).MarriageW = True Then
                    TheCards(J).Image = Cards(J).CardImage
                    TheCards(J).Left = Xd
                    TheCards(J).Top = Y
                    TheCards(J).BringToFront()
                    Xd = Xd + 10
                End If
            End If
        Next J

        PlayCardSound()
        ' The longer delay applies only to this PauseIt and is restored right after.
        DelayMS = My.Settings.Speed + 200
        PauseIt()
        DelayMS = My.Settings.Speed
    End Sub

    Private Function MakeMarriageW(ByVal TheSuit As Suits) As Boolean
        Dim I, F As Integer
        Dim K, L As Integer
        Dim Ans As Boolean

        Ans = False

        For I = 1 To 48
            If Cards(I).Where = WH.HandR Then
                ' Cards already flagged MarriageW, NoMarriage or DoubleBZW are skipped; K stays 0
                ' when no usable King exists, because the search starts at 1.
                If Cards(I).Rank = Ranks.King And Cards(I).TheSuit = TheSuit And _
                    Cards(I).MarriageW = False And Cards(I).NoMarriage = False And Cards(I).DoubleBZW = False Then
                    K = I
                    Exit For
                End If
            End If
        Next I

        If K = 0 Then
            Ans = False
        Else
            For F = 1 To 48
                If Cards(F).Where = WH.HandR Then
                    If Cards(F).Rank = Ranks.Queen And Cards(F).TheSuit = TheSuit And _
                        Cards(F).MarriageW = False And Cards(F).NoMarriage = False And Cards(F).DoubleBZW = False Then
                        L = F
                        Exit For
                    End If
                End If
            Next F

            If L = 0 Then
                Ans = False
            Else
                If K > 0 And L > 0 Then
                    Cards(L).Melded = True
                    Cards(L).MarriageW = True
                    Cards(L).NoMarriage = True
                    Cards(K).Melded = True
                    Cards(K).MarriageW = True
                    Cards(K).NoMarriage = True
                    SortMarriageW()
                    If TheSuit = Trumps Then
                        ' The points are added into ScoreLastMeld(1), shown, then cleared to 0, so
                        ' the next meld is counted from zero.
                        ScoreLastMeld(1) += 40
                        ShowScoresMelds(WH.HandR)
                        UpdateStatus(My.Settings.Rname & " melded Marriage for 40 points.", 1)
                        UpdateStatus("========", 1)
                        ScoreLastMeld(1) = 0
                        SortR()
                        Ans = True
                    Else
                        ScoreLastMeld(1) += 20
                        ShowScoresMelds(WH.HandR)
                        UpdateStatus(My.Settings.Rname & " melded Marriage for 20 points.", 1)
                        UpdateStatus("========", 1)
                        ScoreLastMeld(1) = 0
                        SortR()
                        Ans = True
                    End If
                Else
                End If
            End If
        End If

        Return Ans
    End Function

End Class
