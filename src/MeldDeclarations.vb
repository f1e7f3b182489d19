''' <summary>
''' Handles the player's meld declarations on this form. Each button calls one of the meld
''' functions, which search the shared Cards array for qualifying cards in the player's hand
''' (WH.HandP), return False without changing anything when the meld is incomplete, and otherwise
''' mark the cards Melded along with a meld-specific flag so they cannot count twice. ScoreMeldP
''' then lays out and scores the meld through ScoreLastMeld(0) and ShowScoresMelds. On success a
''' handler closes the form and clears PlayerMelding. On failure it shows a message and keeps the
''' form open so the player can pick again or cancel.
''' </summary>
Public Class MeldDeclarations

    Public Function MeldDixP(ByVal IsTrue As Boolean) As Boolean

        ' Declares the player's Nine of trumps for 10 points, either by swapping it with the up
        ' card or by simply showing it. Returns False, changing nothing, when no eligible Nine is
        ' in the hand.
        MeldDixP = False
        ' The delay is set 1000 above the Speed setting, so a Speed of 500 gives 1500.
        DelayMS = My.Settings.Speed + 1000
        Dim MyDix As Integer = 0
        ' Takes the lowest-numbered Nine of trumps in the hand that has not been melded or already
        ' used here. Setting NoDix below keeps the same card from being declared twice.
        For n As Integer = 1 To 48

            If Cards(n).Where = WH.HandP Then
                If Cards(n).Rank = Ranks.Nine And Cards(n).TheSuit = Trumps Then
                    If Cards(n).Melded = False And Cards(n).NoDix = False Then

                        MyDix = n
                        Exit For
                    End If

                End If
            End If
        Next n


        ' Card indexes run from 1 to 48, so 0 means no Nine was found.
        If MyDix = 0 Then
            MeldDixP = False
            Exit Function
        Else

            ' The swap happens only when the up card is not itself a Nine. If it is, the Nine is
            ' only declared and stays in the hand.
            If Cards(UpCard).Rank <> Ranks.Nine Then

                Cards(MyDix).Melded = True
                Cards(MyDix).NoDix = True
                ' The Nine takes the trump position at (0, 140), and the old up card goes into the
                ' player's hand and is sorted with it.
                Cards(MyDix).Where = WH.TheTrump
                TheCards(MyDix).Image = Cards(MyDix).CardImage
                TheCards(MyDix).Location = New Point(0, 140)
                TheCards(MyDix).Visible = True
                TheCards(MyDix).BringToFront()
                TheCards(MyDix).Update()
                Cards(UpCard).Where = WH.HandP
                WhichSortP()
                ' From here on the Nine counts as the up card, so later code that reads UpCard
                ' sees the trump Nine. For example, if the up card was a Ten, the Ten is now in
                ' the hand and the Nine shows at the trump spot.
                UpCard = MyDix
                ' ScoreLastMeld(0) carries the 10 points only while ShowScoresMelds runs, then
                ' goes back to 0.
                ScoreLastMeld(0) = 10

                ShowScoresMelds(WH.HandP)

                ScoreLastMeld(0) = 0
                PlaceStock()
                UpdateStatus(My.Settings.Pname & " melded and swapped Dix for 10 points.", 1)
                UpdateStatus("========", 1)
                MeldDixP = True
            Else

                Cards(MyDix).NoDix = True
                Cards(MyDix).Melded = True
                ScoreLastMeld(0) = 10

                ShowScoresMelds(WH.HandP)
                ScoreLastMeld(0) = 0

                UpdateStatus(My.Settings.Pname & " melded and declared Dix for 10 points.", 1)
                UpdateStatus("========", 1)
                ' The declared Nine stays in the hand but moves to the meld row at x 0, left of
                ' where ScoreMeldP starts laying cards at x 80.
                TheCards(MyDix).Location = New Point(0, 389)

                PauseIt()
                MeldDixP = True
            End If
        End If
    End Function

    ''' <summary>
    ''' Lays the player's melded cards face up in the meld row from (80, 389), 15 pixels apart, sorts
    ''' the rest of the hand, scores the meld's Points to the player and logs Text after the name.
    ''' </summary>
    Private Sub ScoreMeldP(ByVal Points As Integer, ByVal Text As String)
        Dim X As Integer = 80
        For I As Integer = 1 To 48
            ' Every melded card still in the hand is laid out again, not only the new meld. Three
            ' such cards land at x 80, 95 and 110.
            If Cards(I).Where = WH.HandP And Cards(I).Melded Then
                TheCards(I).Image = Cards(I).CardImage
                TheCards(I).Location = New Point(X, 389)
                TheCards(I).BringToFront()
                X += 15
            End If
        Next
        PlayCardSound()
        WhichSortP()
        ' The points are handed to ShowScoresMelds through slot 0 of ScoreLastMeld, which is the
        ' player's slot. Unlike MeldDixP, this method does not reset the slot afterwards.
        ScoreLastMeld(0) = Points
        ShowScoresMelds(WH.HandP)
        UpdateStatus(My.Settings.Pname & Text, 1)
        UpdateStatus("========", 1)
    End Sub

    ''' <summary>
    ''' The player's Marriage: the first King and Queen of the suit in the hand that are in no Marriage
    ''' or Double Pinochle yet, 40 in trumps and 20 otherwise. Returns False, changing nothing, when
    ''' either card is missing.
    ''' </summary>
    Public Function MakeMarriageP(ByVal TheSuit As Suits) As Boolean
        Dim K, Q, Points As Integer
        For I As Integer = 1 To 48
            ' Cards already in a Double Pinochle are left out, so a Queen of Spades used there
            ' cannot also form a Spades Marriage.
            If Cards(I).Where = WH.HandP And Cards(I).TheSuit = TheSuit And Cards(I).NoMarriage = False And Cards(I).DoubleBZP = False Then
                ' The K = 0 and Q = 0 tests keep the first match. A second King or Queen of the
                ' suit is left for a later Marriage.
                If Cards(I).Rank = Ranks.King And K = 0 Then K = I
                If Cards(I).Rank = Ranks.Queen And Q = 0 Then Q = I
            End If
        Next
        If K = 0 Or Q = 0 Then Return False
        Cards(K).Melded = True
        Cards(K).NoMarriage = True
        Cards(Q).Melded = True
        Cards(Q).NoMarriage = True
        ' Whether the meld is worth 40 or 20 depends only on the suit matching Trumps.
        If TheSuit = Trumps Then Points = 40 Else Points = 20
        ScoreMeldP(Points, " melded Marriage for " & Points & " points.")
        Return True
    End Function

    ''' <summary>
    ''' Four cards of the rank, one of each suit, not yet in a four: Aces 100, Kings 80, Queens 60 and
    ''' Jacks 40. Returns False, changing nothing, when a suit is missing.
    ''' </summary>
    Public Function HasFourP(ByVal TheValue As Ranks) As Boolean
        Dim TheFours(3), Points As Integer
        ' Each suit is searched in turn, and the first unused card of the rank is taken. The
        ' function returns at the first missing suit, before any card is marked.
        For S As Suits = Suits.Diamonds To Suits.Spades
            For I As Integer = 1 To 48
                If Cards(I).Where = WH.HandP And Cards(I).Rank = TheValue And Cards(I).TheSuit = S And Cards(I).NoFours = False Then
                    TheFours(S) = I
                    Exit For
                End If
            Next
            If TheFours(S) = 0 Then Return False
        Next
        For Each I As Integer In TheFours
            Cards(I).Melded = True
            Cards(I).NoFours = True
        Next
        ' Ranks not listed here leave Points at 0.
        Select Case TheValue
            Case Ranks.Ace
                Points = 100
            Case Ranks.King
                Points = 80
            Case Ranks.Queen
                Points = 60
            Case Ranks.Jack
                Points = 40
        End Select
        ScoreMeldP(Points, " receives " & Points & " for 4 " & TheValue.ToString() & "s.")
        Return True
    End Function

    ''' <summary>
    ''' The player's Sequence: Ace, Ten, King, Queen and Jack of trumps, once a hand, for 150.
    ''' </summary>
    Public Function MakeRunP() As Boolean
        Dim Run() As Integer = FindRun(WH.HandP)
        ' Any card flagged RunP blocks a second Sequence, whoever holds that card now.
        For I As Integer = 1 To 48
            If Cards(I).RunP Then Return False
        Next
        ' FindRun returns Nothing when the hand has no complete run, and then nothing is marked.
        If Run Is Nothing Then Return False
        For Each I As Integer In Run
            Cards(I).Melded = True
            Cards(I).RunP = True
        Next
        ScoreMeldP(150, " melded Sequence in Trumps for 150 points.")
        Return True
    End Function

    ''' <summary>
    ''' The player's Pinochle, once a hand: a Jack of Diamonds (7 or 8) and a Queen of Spades (41 or
    ''' 42), both marked SingleBZP, for 40.
    ''' </summary>
    Public Function MakeSingleBZP() As Boolean
        Dim BZ1, BZ2 As Integer
        ' Once any of the four cards carries SingleBZP, no further Pinochle is allowed.
        If Cards(7).SingleBZP Or Cards(8).SingleBZP Or Cards(41).SingleBZP Or Cards(42).SingleBZP Then Return False
        If Cards(7).Where = WH.HandP Then BZ1 = 7
        ' When both Jacks of Diamonds are in the hand, this later line wins, so 8 is used. In the
        ' same way, 42 wins over 41.
        If Cards(8).Where = WH.HandP Then BZ1 = 8
        If Cards(41).Where = WH.HandP Then BZ2 = 41
        If Cards(42).Where = WH.HandP Then BZ2 = 42
        If BZ1 = 0 Or BZ2 = 0 Then Return False
        Cards(BZ1).Melded = True
        Cards(BZ2).Melded = True
        Cards(BZ1).SingleBZP = True
        Cards(BZ2).SingleBZP = True
        ScoreMeldP(40, " melded Pinochle for 40 points.")
        Return True
    End Function

    ''' <summary>
    ''' The player's Double Pinochle: both Jacks of Diamonds and both Queens of Spades, none already in
    ''' a Double Pinochle, for 300.
    ''' </summary>
    Public Function MakeDoubleBZP() As Boolean
        Dim BZ() As Integer = {7, 8, 41, 42}
        For Each I As Integer In BZ
            ' All four cards must be in the hand and none may already be in a Double Pinochle. The
            ' first failing card stops the check before anything is marked.
            If Cards(I).Where <> WH.HandP Or Cards(I).DoubleBZP Then Return False
        Next
        For Each I As Integer In BZ
            Cards(I).DoubleBZP = True
            Cards(I).Melded = True
            ' NoPin is also set on all four cards.
            Cards(I).NoPin = True
        Next
        ScoreMeldP(300, " scores 300 for Double Pinochle.")
        Return True
    End Function
    Private Sub CmdDix_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdDix.Click

        ' On success the form closes and PlayerMelding is cleared. On failure the form stays open
        ' so the player can choose again.
        If MeldDixP(False) Then
            Me.Close()
            Me.FramDeclare.Visible = True
            PlayerMelding = False
        Else
            MessageBox.Show(My.Settings.Pname & " sorry, you do not seem to have a Nine to swap or meld. Please try again or click 'Cancel and Take Card'.", "No Seven available.", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

            Exit Sub

        End If
    End Sub

   
    ''' <summary>
    ''' Cancel scores nothing. It hides the suit panel, shows the meld list again for the next
    ''' showing, and clears PlayerMelding so play continues with taking a card.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Both panels are returned to their default states, so the form reopens on the meld list.
        Me.FramMarriage.Visible = False
        Me.FramDeclare.Visible = True
        PlayerMelding = False
        Me.Close()

    End Sub

    Private Sub CmdMakeMarriage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdMakeMarriage.Click
        ' Swaps the meld list for the suit panel. The chosen suit button then calls MakeMarriageP.
        Me.FramDeclare.Visible = False
        Me.FramMarriage.Visible = True
        Me.FramMarriage.BringToFront()

    End Sub

    Private Sub CmdDiamonds_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdDiamonds.Click
        If MakeMarriageP(Suits.Diamonds) Then
            Me.Close()
            ' The panels are reset even though the form is closing, so the next showing starts on
            ' the meld list.
            Me.FramMarriage.Visible = False
            Me.FramDeclare.Visible = True
            PlayerMelding = False
        Else
            MessageBox.Show(My.Settings.Pname & " sorry, you do not seem to have a Marriage in Diamonds. Please try again or click 'Cancel and Take Card'", "No Marriage Diamonds.", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            ' After a failed suit the form returns to the meld list rather than staying on the
            ' suit panel.
            Me.FramMarriage.Visible = False
            Me.FramDeclare.Visible = True
            Exit Sub

        End If
    End Sub

    Private Sub CmdClubs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdClubs.Click
        ' Same flow as Diamonds, with Clubs.
        If MakeMarriageP(Suits.Clubs) Then
            Me.Close()
            Me.FramMarriage.Visible = False
            Me.FramDeclare.Visible = True
            PlayerMelding = False
        Else
            MessageBox.Show(My.Settings.Pname & " sorry, you do not seem to have a Marriage in Clubs. Please try again or click 'Cancel and Take Card'", "No Marriage Clubs.", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Me.FramMarriage.Visible = False
            Me.FramDeclare.Visible = True
            Exit Sub

        End If

    End Sub

    Private Sub CmdHearts_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdHearts.Click
        ' Same flow as Diamonds, with Hearts.
        If MakeMarriageP(Suits.Hearts) Then
            Me.Close()
            Me.FramMarriage.Visible = False
            Me.FramDeclare.Visible = True
            PlayerMelding = False
        Else
            MessageBox.Show(My.Settings.Pname & " sorry, you do not seem to have a Marriage in Hearts. Please try again or click 'Cancel and Take Card'", "No Marriage Hearts.", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Me.FramMarriage.Visible = False
            Me.FramDeclare.Visible = True
            Exit Sub
        End If
    End Sub

    Private Sub CmdSpades_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSpades.Click
        ' Same flow as Diamonds, with Spades.
        If MakeMarriageP(Suits.Spades) Then
            Me.Close()
            Me.FramMarriage.Visible = False
            Me.FramDeclare.Visible = True
            PlayerMelding = False
        Else
            MessageBox.Show(My.Settings.Pname & " sorry, you do not seem to have a marriage in Spades. Please try again or click 'Cancel and Take Card'", "No Marriage Spades.", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Me.FramMarriage.Visible = False
            Me.FramDeclare.Visible = True
            Exit Sub
        End If
    End Sub
    Private Sub CmdFourQueens_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdFourQueens.Click
        ' HasFourP scores 60 for Queens. On failure only FramDeclare is made visible again, since
        ' the suit panel was never opened.
        If HasFourP(Ranks.Queen) Then
            Me.Close()
            Me.FramDeclare.Visible = True
            PlayerMelding = False
        Else
            MessageBox.Show(My.Settings.Pname & " sorry, you do not seem to have 4 Queens of different suits. Please try again or click 'Cancel and Take Card'", "No 4 Queens available.", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Me.FramDeclare.Visible = True
            Exit Sub
        End If
    End Sub

    Private Sub CmdFourKings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdFourKings.Click
        ' Same flow as the Queens handler, with Kings for 80.
        If HasFourP(Ranks.King) Then
            Me.FramDeclare.Visible = True
            Me.Close()
            PlayerMelding = False

        Else
            MessageBox.Show(My.Settings.Pname & " sorry, you do not seem to have 4 Kings of different suits. Please try again or click 'Cancel and Take Card'", "No 4 Kings available.", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Me.FramDeclare.Visible = True
            Exit Sub
        End If
    End Sub

    Private Sub CmdFourAces_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdFourAces.Click
        ' Same flow as the Queens handler, with Aces for 100.
        If HasFourP(Ranks.Ace) Then
            Me.FramDeclare.Visible = True
            Me.Close()
            PlayerMelding = False
        Else
            MessageBox.Show(My.Settings.Pname & " sorry, you do not seem to have 4 Aces of different suits. Please try again or click 'Cancel and Take Card'", "No 4 Aces available.", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Me.FramDeclare.Visible = True
            Exit Sub
        End If
    End Sub

    Private Sub CmdFourJacks_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdFourJacks.Click
        ' Same flow as the Queens handler, with Jacks for 40.
        If HasFourP(Ranks.Jack) Then
            Me.FramDeclare.Visible = True
            Me.Close()
            PlayerMelding = False
        Else
            MessageBox.Show(My.Settings.Pname & " sorry, you do not seem to have 4 Jacks of different suits. Please try again or click 'Cancel and Take Card'", "No 4 Jacks available.", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Me.FramDeclare.Visible = True
            Exit Sub
        End If
    End Sub

    Private Sub CmdDBezique_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdDBezique.Click
        ' On success this handler and the next two do not reset FramDeclare before closing, unlike
        ' the Marriage and four-of-a-kind handlers.
        If MakeDoubleBZP() Then
            Me.Close()
            PlayerMelding = False
        Else
            MessageBox.Show(My.Settings.Pname & " sorry, you do not seem to have a Double Pinochle. Please try again or click 'Cancel and Take Card'", "No Double Pinochle available.", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Me.FramDeclare.Visible = True
            Exit Sub
        End If
    End Sub

    Private Sub CmdSequence_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSequence.Click
        ' A Sequence can be scored only once in a hand, so a second try ends in the message below.
        If MakeRunP() Then
            Me.Close()

            PlayerMelding = False
        Else
            MessageBox.Show(My.Settings.Pname & " sorry, you do not seem to have Sequence in Trumps. Please try again or click 'Cancel and Take Card'", "No Sequence available.", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Me.FramDeclare.Visible = True
            Exit Sub
        End If
    End Sub

    Private Sub CmdBezique_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdBezique.Click
        ' A second Single Pinochle is refused once any of its four cards is flagged.
        If MakeSingleBZP() Then

            Me.Close()
            PlayerMelding = False

        Else
            MessageBox.Show(My.Settings.Pname & " sorry, you do not seem to have Single Pinochle. Please try again or click 'Cancel and Take Card'", "No Single Pinochle available.", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Me.FramDeclare.Visible = True
            Exit Sub
        End If
    End Sub


End Class
