Option Strict Off
Imports System.Drawing.Drawing2D

Partial Public Class Table
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        'This is a background paint event very clever
        Dim g As Graphics = e.Graphics
        ' The gradient runs from the top-left corner across the form's width, and the brush is
        ' filled over the whole client area below.
        Dim lgb As New LinearGradientBrush(New Point(0, 0), New Point(Width, 23), Color.Bisque, Color.BurlyWood)

        g.FillRectangle(lgb, ClientRectangle)
        lgb.Dispose()
        ' This green area, 250 to 450 across and 230 to 330 down, holds the stacked pack placed by
        ' SortPlacePack, which runs from (365, 290) to (318, 243).
        e.Graphics.FillRectangle(Brushes.DarkSeaGreen, 250, 230, 200, 100)

    End Sub

    ''' <summary>
    ''' Builds one PictureBox for each of the 48 cards. Card n's box is TheCards(n), and its Tag
    ''' holds n so a click can find its Cards entry.
    ''' </summary>
    Sub SortPlacePack()
        Dim cdcount As Integer                  ' the x,y coordinats are hard coded here
        Dim LeftP As Integer = 365              ' they will eventually jsust be a general reference
        Dim TopP As Integer = 290               ' for starting a shuffle
        ' Cards are numbered 1 to 48 everywhere, so 0 is free to mean "no card" in the finder
        ' functions below.
        For cdcount = 1 To 48

            ' Card is reused for every box. Each new box is kept in TheCards before the next pass
            ' replaces it.
            Card = New PictureBox()
            Cards(cdcount).Where = WH.Deck              ' the cards will always start in the deck
            Card.Location = New Point(LeftP, TopP)      ' home position for all cards
            ' With Option Strict Off the Double result is rounded back to Integer: 365 - 0.75 =
            ' 364.25 becomes 364. Each card sits one pixel up and left of the one before.
            LeftP = LeftP - 0.75                        ' offset the cards for display
            TopP = TopP - 0.75
            Card.Image = My.Resources.Back3                 ' set all the cards to back side
            Card.Size = New Size(54, 72)
            Card.Tag = cdcount                          ' tag is the card number
            ' Setting Parent adds the box to the form's controls so it shows on the table.
            Card.Parent = Me                            ' parent is me, the form
            AddHandler Card.Click, AddressOf card_Click  ' create a handler for this object
            TheCards(cdcount) = Card                    ' put each card into the mClass array
        Next
    End Sub

    ''' <summary>
    ''' Compares against StartSuit, so it is only meaningful after the lead card has set it. Any Who
    ''' other than HandP checks the computer's hand.
    ''' </summary>
    Private Function HasSuitLed(Who As WH) As Boolean       ' player or computer, and does he have it

        HasSuitLed = False
        If Who = WH.HandP Then
            For count = 1 To 48                             ' see if the there is a card of the same suit
                If Cards(count).Where = WH.HandP Then       ' in the player's hand as the StartCard. Must
                    If Cards(count).TheSuit = StartSuit Then  ' play one if they have one
                        HasSuitLed = True
                        Exit For
                    End If
                End If
            Next

        Else
            For count = 1 To 48
                If Cards(count).Where = WH.HandR Then
                    If Cards(count).TheSuit = StartSuit Then
                        HasSuitLed = True
                        Exit For
                    End If
                End If
            Next
        End If

    End Function

    ''' <summary>
    ''' Only HandP and HandR are searched. Any other value returns False.
    ''' </summary>
    Private Function HasTrumps(Who As WH) As Boolean        'determine if player has trumps    
        HasTrumps = False
        Select Case Who
            Case WH.HandP
                For count = 1 To 48
                    If Cards(count).Where = WH.HandP Then
                        If Cards(count).TheSuit = Trumps Then
                            HasTrumps = True
                            Exit For
                        End If
                    End If
                Next

            Case WH.HandR
                For count = 1 To 48
                    If Cards(count).Where = WH.HandR Then
                        If Cards(count).TheSuit = Trumps Then
                            HasTrumps = True
                            Exit For
                        End If
                    End If
                Next

        End Select

    End Function

    Private Sub card_Click(ByVal sender As Object, ByVal e As System.EventArgs) ' process the selection of the card
        ' Clicks are ignored during the deal, because GameStarted is only set once dealing is
        ' done.
        If (Not PlayersTurn) Or Not GameStarted Then Exit Sub
        ' Tag holds the card number set in SortPlacePack. It is read late-bound under Option
        ' Strict Off.
        Dim tagid As Integer = sender.Tag

        If Cards(tagid).Where = WH.Deck Then                    'Test to see it the card hasn't been dealt
            ' The tooltip only sets hover text for that card. The click itself plays nothing.
            ToolTip1.SetToolTip(TheCards(tagid), " card will be delivered automatically after each trick.")
            Exit Sub
        End If

        If Cards(tagid).Where = WH.HandR Then
            ToolTip1.SetToolTip(TheCards(tagid), " tut, tut, this is your opponent's card.")
            Exit Sub
        End If

        ' The up card may be clicked only when NumTricks is 12.
        If Cards(tagid).Where = WH.TheTrump And NumTricks <> 12 Then  'Test to see it the trump card hasBeen selected
            ToolTip1.SetToolTip(TheCards(tagid), " this is the up card and can only be swapped at melding time.")
            Exit Sub
        End If

        If Not PlayersTurn Then Exit Sub            'At this point is the player making a selection?

        ' In round two, as in round one, only a card in the player's hand is played. The leader may
        ' play any of them. The follower must follow suit, or else trump if able.
        If RoundTwo And Cards(tagid).Where = WH.HandP Then 'What round is it
            If PlayingFirst = WH.HandP Then   'Has player already won the toss,if so
                ' playing first, play any card
                StartCard = tagid
                StartSuit = Cards(StartCard).TheSuit
                Cards(StartCard).Where = WH.Played
                PauseIt()
                PlayersTurn = False
                PlayCardP(StartCard)
                WhichSortP()

            Else
                ' not playing first
                If HasSuitLed(WH.HandP) Then        ' record the suit if not a trump, so if player has suit he must play it
                    If Cards(tagid).TheSuit <> Cards(StartCard).TheSuit Then
                        MessageBox.Show(My.Settings.Pname & " you have a card of the same suit and must play it.", "Must play suit led.", MessageBoxButtons.OK,
                                        MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1)

                        Exit Sub

                    End If
                End If

                If HasSuitLed(WH.HandP) Then                            ' The player has the suit led, so play it
                    If (Cards(tagid).TheSuit = Cards(StartCard).TheSuit) Then
                        SecondCard = tagid
                        SecondSuit = Cards(SecondCard).TheSuit
                        Cards(SecondCard).Where = WH.Played
                        PauseIt()
                        PlayersTurn = False
                        PlayCardP(SecondCard)
                        WhichSortP()

                    End If
                Else                                                    ' Has no suit led and has a trump he must play it
                    ' The player cannot follow suit, so a trump must be played if one is held.
                    If HasTrumps(WH.HandP) Then
                        If Cards(tagid).TheSuit <> Trumps Then
                            MessageBox.Show(My.Settings.Pname & " you have a card trump card in your and must play it.",
                             "Must play Trump.", MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1)

                            Exit Sub
                        End If
                    End If

                    If HasTrumps(WH.HandP) And (Cards(tagid).TheSuit = Trumps) Then ' We know the first card was trumped and 

                        SecondCard = tagid                                  ' the player's card has to be higher but play it anyway
                        SecondSuit = Cards(SecondCard).TheSuit             ' if it is not let play decide who wins.
                        Cards(SecondCard).Where = WH.Played
                        PauseIt()                                           'The player is not under the penalty of the rotations
                        PlayersTurn = False                                 ' this penalty only applies to the second card
                        PlayCardP(SecondCard)                               ' buy playing first when the 
                        WhichSortP()                                        ' the computer is forced to play a trump


                    ElseIf Not HasTrumps(WH.HandP) Then                             ' The player doesn't  have a trump
                        SecondCard = tagid                                          ' so play it, because he doesn't have the 
                        SecondSuit = Cards(SecondCard).TheSuit                     ' suit as in the null return above in 1st test   
                        Cards(SecondCard).Where = WH.Played

                        PauseIt()                                                   'The player is not under the penalty of the
                        PlayersTurn = False                                         'rotations this penalty only applies to the 2nd
                        PlayCardP(SecondCard)                                       'card with playing first the computer is 
                        WhichSortP()                                                ' being forced to play a trump
                    End If
                End If
            End If
        End If
        ' Any play in round two above has already cleared PlayersTurn, so this branch cannot play
        ' a second card on the same click.
        If RoundOne Then
            ' Round one has no rule on following suit. Any card in the player's hand may be
            ' played.
            If PlayersTurn And Cards(tagid).Where = WH.HandP Then
                If PlayingFirst = WH.HandP Then
                    StartCard = tagid
                    StartSuit = Cards(StartCard).TheSuit
                    Cards(StartCard).Where = WH.Played
                    PauseIt()

                Else
                    SecondCard = tagid
                    SecondSuit = Cards(SecondCard).TheSuit
                    Cards(SecondCard).Where = WH.Played
                    PauseIt()
                End If
                PlayersTurn = False
                PlayCardP(tagid)
                WhichSortP()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Deals one card to the computer. DelayMS drops to 25 for the animation steps and is put back
    ''' to the caller's delay afterwards.
    ''' </summary>
    Private Sub DealC()
        Dim Delay As Integer = DelayMS
        DelayMS = 25
        Dim cardNo As Integer = GetSingleCard()     'Function returns random card
        Cards(cardNo).Where = WH.HandR
        If My.Settings.Animation Then
            TheCards(cardNo).Location = New Point(290, 200)
            TheCards(cardNo).BringToFront()
            PauseIt()
            TheCards(cardNo).Visible = True
            TheCards(cardNo).Location = New Point(220, 120)
            TheCards(cardNo).BringToFront()
            PauseIt()
            TheCards(cardNo).Location = New Point(140, 45)
            TheCards(cardNo).BringToFront()
            PlayCarddealSnd()
        End If
        SortR()
        DelayMS = Delay

    End Sub

    ''' <summary>
    ''' Deals one card to the player with the same short delay, restored at the end.
    ''' </summary>
    Private Sub DealP()
        Dim Delay As Integer = DelayMS
        DelayMS = 25
        Dim cardNo As Integer = GetSingleCard()
        Cards(cardNo).Where = WH.HandP          ' change location from deck to player's hand
        If My.Settings.Animation Then           ' if animation change position on screen.
            TheCards(cardNo).Location = New Point(300, 240)
            TheCards(cardNo).BringToFront()
            TheCards(cardNo).Visible = True
            PauseIt()
            TheCards(cardNo).Location = New Point(240, 360)
            TheCards(cardNo).BringToFront()
            PauseIt()
            TheCards(cardNo).Location = New Point(240, 400)
            TheCards(cardNo).BringToFront()
            PauseIt()
            PlayCarddealSnd()
        End If
        WhichSortP()
        PauseIt()
        DelayMS = Delay
    End Sub

    Private Sub ChangeCursorHand()      ' change the cursor to the Hand
        If PlayersTurn Then
            For count = 1 To 48
                If Cards(count).Where = WH.HandP Then TheCards(count).Cursor = Cursors.Hand
            Next
        End If
    End Sub

    Private Sub DealCards()
        ' The delay is slowed while dealing and put back to the speed setting before Round1 is
        ' called.
        DelayMS = My.Settings.Speed + 100
        ClearIt()
        Dim count As Integer = 34
        LblStock.Visible = True
        ' The deal alternates: each call hands it to whoever did not deal last time.
        If Dealer = WH.HandP Then               'Dealer=0 means its the users deal
            Dealer = WH.HandR                   '1 means its the house's deal
            ' GameStarted is still False on the first deal only, so "cut for dealer" is shown just
            ' once.
            If Not GameStarted Then ToolStripGenInfo.Text = My.Settings.Pname & " cut for dealer made and " & My.Settings.Rname & " will deal."
            If GameStarted Then ToolStripGenInfo.Text = My.Settings.Pname & " by rotation of the deal, " & My.Settings.Rname & " will deal."
        Else
            Dealer = WH.HandP
            If Not GameStarted Then ToolStripGenInfo.Text = My.Settings.Pname & " cut for dealer made and you will deal."
            If GameStarted Then ToolStripGenInfo.Text = My.Settings.Pname & " by rotation of the deal, you will deal."
        End If
        For cdcount = 1 To 48
            TheCards(cdcount).Visible = False       'For animation purposes make all cards invisible
        Next
        PauseIt()
        If My.Settings.Sound Then PlayShuffle()
        DelayMS = My.Settings.Speed + 200

        ' The non-dealer gets the first card of each pair, 12 pairs in all.
        If Dealer = WH.HandP Then
            For Count1 = 1 To 12
                DealC()
                PauseIt()
                DealP()
            Next
        Else
            For Count1 = 1 To 12
                DealP()
                PauseIt()
                DealC()
            Next
        End If
        ' The up card is drawn after both hands are dealt, so it is the 25th card taken from the
        ' pack.
        UpCard = GetSingleCard()                        'get the trump card function
        TheCards(UpCard).Left = 0                       'at this point the player does not know and cannot see it
        TheCards(UpCard).Top = 140
        TheCards(UpCard).Image = Cards(UpCard).CardImage
        TheCards(UpCard).Visible = True
        Cards(UpCard).Where = WH.TheTrump
        ' The up card's suit becomes trumps for this hand.
        Trumps = Cards(UpCard).TheSuit                  'Set the trump suit based on the returned card
        Select Case Trumps
            Case Suits.Clubs
                ToolStripTrumps.Text = " CLUBS"
                ToolStripTrumps.Image = My.Resources.tref
            Case Suits.Diamonds
                ToolStripTrumps.Text = " DIAMONDS"
                ToolStripTrumps.Image = My.Resources.diamond
            Case Suits.Hearts
                ToolStripTrumps.Text = " HEARTS"
                ToolStripTrumps.Image = My.Resources.heart
            Case Suits.Spades
                ToolStripTrumps.Text = " SPADES"
                ToolStripTrumps.Image = My.Resources.spade
        End Select
        PlaceStock()
        WhichSortP()
        CmdSort.Text = "Sort Suits"
        SortR()
        ' 48 cards less 12 to each hand leaves 24, and the up card is counted among them.
        NumStock = 24
        LblStock.Text = "Stock: " & NumStock
        CmdSort.Visible = True
        ' A nine turned up as the trump card scores 10 points to the dealer. ScoreLastTrick(0) is
        ' the player's and ScoreLastTrick(1) is the computer's.
        If Cards(UpCard).Rank = Ranks.Nine Then         'for everyone hand at the beginning the 9 of trumps
            Cards(UpCard).Melded = True                 'is a meld of 10 points
            If Dealer = WH.HandP Then
                ScoreLastTrick(0) = 10
                ShowScoresTricks(WH.HandP)
                UpdateStatus(My.Settings.Pname & " turns up a " & "9 - Score: " & ScoreLastTrick(0), 1)
                UpdateStatus("======", 1)
                PauseIt()
            Else
                ScoreLastTrick(1) = 10
                ShowScoresTricks(WH.HandR)
                UpdateStatus(My.Settings.Rname & " turns up a 9 - Score: " & ScoreLastTrick(1), 1)
                UpdateStatus("======", 1)
                PauseIt()
            End If
        End If
        GameStarted = True                              ' not a new game anymore,variable here so it 
        ToolStripRoundNo.Text = "Round: " & 1           ' is accurate when we reach melding
        ' The non-dealer leads. PlayersTurn is only set when the player leads, so clicks stay
        ' ignored until then.
        If Dealer = WH.HandP Then
            ToolStripGenInfo.Text = My.Settings.Rname & " to lead a card."
            PlayingFirst = WH.HandR
        Else
            ToolStripGenInfo.Text = My.Settings.Pname & " please click on card you wish to play."
            PlayersTurn = True
            ChangeCursorHand()
            PlayingFirst = WH.HandP
        End If
        ToolStripTarget.Text = "Target: " & My.Settings.TargetScore
        ToolStripRoundNo.Text = "Rnd. Number 1"
        RoundOne = True
        DelayMS = My.Settings.Speed
        Round1()

    End Sub

    ''' <summary>
    ''' Searches the computer's hand only.
    ''' </summary>
    Private Function HasCardSuitHand(TheValue As Ranks, WhatSuit As Suits) As Boolean
        HasCardSuitHand = False
        For count = 1 To 48
            If Cards(count).Where = WH.HandR Then     'Only ever called in the computer's hand
                If Cards(count).Rank = TheValue And Cards(count).TheSuit = WhatSuit Then
                    HasCardSuitHand = True
                    Exit For
                End If
            End If
        Next

    End Function

    ''' <summary>
    ''' Returns the lowest-numbered card of this rank in the computer's hand that is not a trump, or
    ''' 0 if there is none.
    ''' </summary>
    Private Function CheckForCardNT(TheValue As Ranks) As Integer       ' check for card that is not a trump
        CheckForCardNT = 0
        For count = 1 To 48
            If Cards(count).Where = WH.HandR Then
                If Cards(count).Rank = TheValue And Cards(count).TheSuit <> Trumps Then
                    CheckForCardNT = count
                    Exit For
                End If
            End If
        Next
    End Function

    ''' <summary>
    ''' Returns the lowest-numbered jack in the computer's hand that is neither a diamond nor a
    ''' trump, or 0.
    ''' </summary>
    Private Function GetJackNDiamondsNT() As Integer
        GetJackNDiamondsNT = 0
        For count = 1 To 48
            If Cards(count).Where = WH.HandR Then
                If Cards(count).Rank = Ranks.Jack Then
                    If Cards(count).TheSuit <> Suits.Diamonds And Cards(count).TheSuit <> Trumps Then
                        GetJackNDiamondsNT = count
                        Exit For
                    End If
                End If
            End If
        Next
    End Function

    ''' <summary>
    ''' Returns the lowest-numbered ace of trumps in the computer's hand, or 0.
    ''' </summary>
    Private Function CheckAceOfTrumpsHandW() As Integer
        CheckAceOfTrumpsHandW = 0
        For count = 1 To 48
            If Cards(count).Where = WH.HandR Then
                If Cards(count).Rank = Ranks.Ace And Cards(count).TheSuit = Trumps Then
                    CheckAceOfTrumpsHandW = count
                    Exit For
                End If
            End If
        Next
    End Function

    ''' <summary>
    ''' Returns the higher-numbered card of a pair of trumps of this rank in the computer's hand. It
    ''' returns 0 when fewer than two are held. N never passes 2, so a Byte is enough.
    ''' </summary>
    Private Function CheckTwoOfCardTrumpsHandW(TheRnk As Ranks) As Integer  ' check for the number of cards in the computer's hand
        Dim N As Byte = 0                                                   ' and return the the card number if there are two
        CheckTwoOfCardTrumpsHandW = 0
        For count = 1 To 48
            If Cards(count).Where = WH.HandR Then
                If Cards(count).Rank = TheRnk And Cards(count).TheSuit = Trumps Then
                    N = N + 1
                    If N = 2 Then
                        CheckTwoOfCardTrumpsHandW = count
                        Exit For
                    End If
                End If
            End If
        Next
    End Function
    ''' <summary>
    ''' Returns the lowest-numbered card of the given rank and suit in the computer's hand, or 0 if
    ''' it is not there.
    ''' </summary>
    Private Function CheckForParticularCard(TheValue As Ranks, WhatSuit As Suits) As Integer  ' Check for a particular card in the 
        CheckForParticularCard = 0
        For count = 1 To 48
            If Cards(count).Where = WH.HandR Then
                If Cards(count).Rank = TheValue And Cards(count).TheSuit = WhatSuit Then
                    CheckForParticularCard = count
                    Exit For
                End If
            End If
        Next
    End Function

End Class
