Partial Public Class Table
    ''' <summary>
    ''' Fans the computer's marriage cards face up from (60, 140), 10 pixels apart, so the third
    ''' card lands at x = 80. DelayMS is raised to Speed + 200 for the pause and then restored.
    ''' </summary>
    Private Sub SortMarriageW()
        Dim Y As Short
        Dim Xd As Short
        Dim I, J As Integer

        Y = 140
        Xd = 60

        For J = 1 To 48
            If MoVarsAndStartup.Cards(J).Where = MoVarsAndStartup.WH.HandR Then
                If MoVarsAndStartup.Cards(J).MarriageW = True Then
                    MoVarsAndStartup.TheCards(J).Image = MoVarsAndStartup.Cards(J).CardImage
                    MoVarsAndStartup.TheCards(J).Left = Xd
                    MoVarsAndStartup.TheCards(J).Top = Y
                    MoVarsAndStartup.TheCards(J).BringToFront()
                    Xd = CShort(Xd + 10)
                End If
            End If
        Next J

        MoVarsAndStartup.PlayCardSound()
        MoVarsAndStartup.DelayMS = CInt(My.Settings.Speed + 200)
        MoVarsAndStartup.PauseIt()
        MoVarsAndStartup.DelayMS = My.Settings.Speed
    End Sub

    ''' <summary>
    ''' Melds the first eligible King and Queen of the given suit in the computer's hand. A card is
    ''' eligible only if MarriageW, NoMarriage and DoubleBZW are all False. Returns False, with no
    ''' flags changed, if either card is missing.
    ''' </summary>
    Private Function MakeMarriageW(ByVal TheSuit As MoVarsAndStartup.Suits) As Boolean
        Dim I, F, G As Integer
        Dim K, L As Integer
        Dim Ans As Boolean

        Ans = False

        For I = 1 To 48
            If MoVarsAndStartup.Cards(I).Where = MoVarsAndStartup.WH.HandR Then
                If MoVarsAndStartup.Cards(I).Rank = MoVarsAndStartup.Ranks.King And MoVarsAndStartup.Cards(I).TheSuit = TheSuit And _
                    MoVarsAndStartup.Cards(I).MarriageW = False And MoVarsAndStartup.Cards(I).NoMarriage = False And MoVarsAndStartup.Cards(I).DoubleBZW = False Then
                    K = I
                    Exit For
                End If
            End If
        Next I

        ' K stays 0 when no King qualifies, because card indices start at 1.
        If K = 0 Then
            Ans = False
        Else
            For F = 1 To 48
                If MoVarsAndStartup.Cards(F).Where = MoVarsAndStartup.WH.HandR Then
                    If MoVarsAndStartup.Cards(F).Rank = MoVarsAndStartup.Ranks.Queen And MoVarsAndStartup.Cards(F).TheSuit = TheSuit And _
                        MoVarsAndStartup.Cards(F).MarriageW = False And MoVarsAndStartup.Cards(F).NoMarriage = False And MoVarsAndStartup.Cards(F).DoubleBZW = False Then
                        L = F
                        Exit For
                    End If
                End If
            Next F

            If L = 0 Then
                Ans = False
            Else
                If K > 0 And L > 0 Then
                    ' Both cards get NoMarriage, so a later call cannot pair them again.
                    MoVarsAndStartup.Cards(L).Melded = True
                    MoVarsAndStartup.Cards(L).MarriageW = True
                    MoVarsAndStartup.Cards(L).NoMarriage = True
                    MoVarsAndStartup.Cards(K).Melded = True
                    MoVarsAndStartup.Cards(K).MarriageW = True
                    MoVarsAndStartup.Cards(K).NoMarriage = True
                    SortMarriageW()
                    ' A trump marriage scores 40 and any other scores 20. ScoreLastMeld(1) holds
                    ' the computer's meld points only until ShowScoresMelds has shown them.
                    If TheSuit = MoVarsAndStartup.Trumps Then
                        MoVarsAndStartup.ScoreLastMeld(1) += 40
                        MoVarsAndStartup.ShowScoresMelds(MoVarsAndStartup.WH.HandR)
                        MoVarsAndStartup.UpdateStatus(My.Settings.Rname & " melded Marriage for 40 points.", 1)
                        MoVarsAndStartup.UpdateStatus("========", 1)
                        MoVarsAndStartup.ScoreLastMeld(1) = 0
                        MoVarsAndStartup.SortR()
                        Ans = True
                    Else
                        MoVarsAndStartup.ScoreLastMeld(1) += 20
                        MoVarsAndStartup.ShowScoresMelds(MoVarsAndStartup.WH.HandR)
                        MoVarsAndStartup.UpdateStatus(My.Settings.Rname & " melded Marriage for 20 points.", 1)
                        MoVarsAndStartup.UpdateStatus("========", 1)
                        MoVarsAndStartup.ScoreLastMeld(1) = 0
                        MoVarsAndStartup.SortR()
                        Ans = True
                    End If
                Else
                End If
            End If
        End If

        Return Ans
    End Function

End Class
