''' <summary>
''' The game's shared state and the routines that the table, the meld dialog and the computer's
''' play share. Index 0 of the score arrays is the player's and index 1 the computer's.
''' </summary>
Public Module MoVarsAndStartup
    Public Enum WH
        NoBody = 0
        HandP = 1
        HandR = 2
        Deck
        TheTrump
        Played
    End Enum

    Public Enum Suits
        Diamonds
        Clubs
        Hearts
        Spades
    End Enum

    ' In order of value: a higher rank takes the trick.
    Public Enum Ranks
        Nine
        Jack
        Queen
        King
        Ten
        Ace
    End Enum

    Public Structure CardData
        Public Where As WH
        Public Rank As Ranks
        Public TheSuit As Suits
        Public CardImage As Image
        Public DisplayName As String
        Public Melded, NoDix, MarriageW, NoMarriage, DoubleBZW, SingleBZW, SingleBZP, DoubleBZP As Boolean
        Public NoFours, JacksW, QueensW, KingsW, AcesW, NoPin, RunW, RunP As Boolean
    End Structure

    Public Cards(48) As CardData
    Public TheCards(48) As PictureBox
    Public Card As PictureBox

    Public Trumps, StartSuit, SecondSuit As Suits
    Public StartCard, SecondCard, UpCard, NumStock, NumTricks, NumTricksP, NumTricksW As Integer
    Public WinLeftP, WinLeftW, DelayMS, WhichRound As Integer
    Public Dealer, PlayingFirst As WH
    Public GameStarted, PlayersTurn, PlayerMelding, RoundOne, RoundTwo, SortingSuits, AlreadyMeldedSingleBZR As Boolean
    Public ScoreLastTrick(1), ScoreLastMeld(1), TotalScore(1) As Integer
    Private TotalTricks(1), TotalMelds(1) As Integer

    ''' <summary>
    ''' Fills Cards(1 to 48): Diamonds 1-12, Clubs 13-24, Hearts 25-36, Spades 37-48, and in each
    ''' block two copies each of Ten, King, Queen, Jack, Nine and Ace, in that order.
    ''' </summary>
    Public Sub GetThePicCard()
        Dim Faces() As Image = {My.Resources.D10, My.Resources.DK, My.Resources.DQ, My.Resources.DJ, My.Resources.D9, My.Resources.DA,
                                My.Resources.C10, My.Resources.CK, My.Resources.CQ1, My.Resources.CJ, My.Resources.C9, My.Resources.CA,
                                My.Resources.H10, My.Resources.HK, My.Resources.HQ, My.Resources.HJ, My.Resources.H9, My.Resources.HA,
                                My.Resources.S10, My.Resources.SK1, My.Resources.SQ, My.Resources.SJ, My.Resources.S9, My.Resources.SA}
        Dim Order() As Ranks = {Ranks.Ten, Ranks.King, Ranks.Queen, Ranks.Jack, Ranks.Nine, Ranks.Ace}
        Dim N As Integer
        For N = 1 To 48
            Cards(N).TheSuit = CType((N - 1) \ 12, Suits)
            Cards(N).Rank = Order(((N - 1) Mod 12) \ 2)
            Cards(N).CardImage = Faces((N - 1) \ 2)
            Cards(N).DisplayName = Cards(N).Rank.ToString() & " of " & Cards(N).TheSuit.ToString()
        Next
    End Sub

    ''' <summary>
    ''' Waits DelayMS milliseconds while the forms keep answering.
    ''' </summary>
    Public Sub PauseIt()
        Dim Watch As Stopwatch = Stopwatch.StartNew()
        Do While Watch.ElapsedMilliseconds < DelayMS
            Application.DoEvents()
            Threading.Thread.Sleep(1)
        Loop
    End Sub

    Private Sub PlaySound(ByVal Sound As IO.Stream)
        If My.Settings.Sound Then My.Computer.Audio.Play(Sound, AudioPlayMode.WaitToComplete)
    End Sub

    Public Sub PlayShuffle()
        PlaySound(My.Resources.shuffle)
    End Sub

    Public Sub PlayCarddealSnd()
        PlaySound(My.Resources.CardDeal1)
    End Sub

    Public Sub PlayCardSound()
        PlaySound(My.Resources.playcard)
    End Sub

    Public Sub CardSndSlow()
        PlaySound(My.Resources.CardDown)
    End Sub

    ''' <summary>
    ''' Lays the computer's cards that are not melded face down in its row at the top. Melded cards
    ''' stay where the meld routines laid them.
    ''' </summary>
    Public Sub SortR()
        Dim I As Integer
        Dim X As Integer = 140
        For I = 1 To 48
            If Cards(I).Where = WH.HandR And Not Cards(I).Melded Then
                TheCards(I).Image = My.Resources.Back3
                TheCards(I).Location = New Point(X, 45)
                TheCards(I).Visible = True
                TheCards(I).BringToFront()
                X += 25
            End If
        Next
    End Sub

    ''' <summary>
    ''' Lays the player's cards that are not melded face up in one row at the bottom, by suit and
    ''' then by rank.
    ''' </summary>
    Public Sub SortPSuits()
        Dim S As Suits
        Dim R As Ranks
        Dim X As Integer = 240
        SortingSuits = True
        For S = Suits.Diamonds To Suits.Spades
            For R = Ranks.Nine To Ranks.Ace
                LayCardsP(S, R, X)
            Next
        Next
    End Sub

    ''' <summary>
    ''' As SortPSuits, but by rank and then by suit.
    ''' </summary>
    Public Sub SortPSame()
        Dim S As Suits
        Dim R As Ranks
        Dim X As Integer = 240
        SortingSuits = False
        For R = Ranks.Nine To Ranks.Ace
            For S = Suits.Diamonds To Suits.Spades
                LayCardsP(S, R, X)
            Next
        Next
    End Sub

    ' Lays the player's unmelded cards of one suit and rank at X, 24 pixels apart.
    Private Sub LayCardsP(ByVal S As Suits, ByVal R As Ranks, ByRef X As Integer)
        Dim I As Integer
        For I = 1 To 48
            If Cards(I).Where = WH.HandP And Not Cards(I).Melded And Cards(I).TheSuit = S And Cards(I).Rank = R Then
                TheCards(I).Image = Cards(I).CardImage
                TheCards(I).Location = New Point(X, 400)
                TheCards(I).Visible = True
                TheCards(I).BringToFront()
                X += 24
            End If
        Next
    End Sub

    ''' <summary>
    ''' Sorts the player's hand the way it was last sorted.
    ''' </summary>
    Public Sub WhichSortP()
        If SortingSuits Then
            SortPSuits()
        Else
            SortPSame()
        End If
    End Sub

    ''' <summary>
    ''' Stacks the stock face down above its label and shows the up card face up at (0, 140).
    ''' </summary>
    Public Sub PlaceStock()
        Dim I As Integer
        For I = 1 To 48
            If Cards(I).Where = WH.Deck Then
                TheCards(I).Image = My.Resources.Back3
                TheCards(I).Location = New Point(0, 236)
                TheCards(I).Visible = True
            End If
        Next
        TheCards(UpCard).Image = Cards(UpCard).CardImage
        TheCards(UpCard).Location = New Point(0, 140)
        TheCards(UpCard).Visible = True
        TheCards(UpCard).BringToFront()
    End Sub

    ''' <summary>
    ''' Makes ready a new hand: all cards back in the deck with their flags cleared, and the
    ''' counters and round flags reset. The scores are cleared only for a new game.
    ''' </summary>
    Public Sub ClearIt()
        Dim I As Integer
        For I = 1 To 48
            Cards(I) = New CardData With {.Where = WH.Deck, .Rank = Cards(I).Rank, .TheSuit = Cards(I).TheSuit,
                                          .CardImage = Cards(I).CardImage, .DisplayName = Cards(I).DisplayName}
            TheCards(I).Image = My.Resources.Back3
        Next
        NumStock = 0
        NumTricks = 0
        NumTricksP = 0
        NumTricksW = 0
        WinLeftP = 80
        WinLeftW = 80
        StartCard = 0
        SecondCard = 0
        WhichRound = 1
        RoundOne = False
        RoundTwo = False
        PlayersTurn = False
        PlayerMelding = False
        AlreadyMeldedSingleBZR = False
        For I = 0 To 1
            ScoreLastTrick(I) = 0
            ScoreLastMeld(I) = 0
        Next
        Table.LblPlayedP.Visible = False
        Table.LblPlayedR.Visible = False
        If Not GameStarted Then
            For I = 0 To 1
                TotalScore(I) = 0
                TotalTricks(I) = 0
                TotalMelds(I) = 0
            Next
            ShowScoresTricks(WH.HandP)
            ShowScoresTricks(WH.HandR)
            ShowScoresMelds(WH.HandP)
            ShowScoresMelds(WH.HandR)
        End If
    End Sub

    ''' <summary>
    ''' Adds that side's ScoreLastTrick to its trick total and game score and shows them.
    ''' </summary>
    Public Sub ShowScoresTricks(ByVal Who As WH)
        If Who = WH.HandP Then
            TotalTricks(0) += ScoreLastTrick(0)
            TotalScore(0) += ScoreLastTrick(0)
            Table.LblLastTrickP.Text = CStr(ScoreLastTrick(0))
            Table.LblTotalTricksP.Text = CStr(TotalTricks(0))
            Table.LblGameScoreP.Text = CStr(TotalScore(0))
        Else
            TotalTricks(1) += ScoreLastTrick(1)
            TotalScore(1) += ScoreLastTrick(1)
            Table.LblLastTrickW.Text = CStr(ScoreLastTrick(1))
            Table.LblTotTricksW.Text = CStr(TotalTricks(1))
            Table.LblGameScoreW.Text = CStr(TotalScore(1))
        End If
    End Sub

    ''' <summary>
    ''' Adds that side's ScoreLastMeld to its meld total and game score, shows them, and clears
    ''' ScoreLastMeld.
    ''' </summary>
    Public Sub ShowScoresMelds(ByVal Who As WH)
        If Who = WH.HandP Then
            TotalMelds(0) += ScoreLastMeld(0)
            TotalScore(0) += ScoreLastMeld(0)
            Table.LblLastMeldP.Text = CStr(ScoreLastMeld(0))
            Table.LblTotalMeldsP.Text = CStr(TotalMelds(0))
            Table.LblGameScoreP.Text = CStr(TotalScore(0))
            ScoreLastMeld(0) = 0
        Else
            TotalMelds(1) += ScoreLastMeld(1)
            TotalScore(1) += ScoreLastMeld(1)
            Table.LblLastMeldW.Text = CStr(ScoreLastMeld(1))
            Table.LblTotalMeldsW.Text = CStr(TotalMelds(1))
            Table.LblGameScoreW.Text = CStr(TotalScore(1))
            ScoreLastMeld(1) = 0
        End If
    End Sub

    ''' <summary>
    ''' Adds the text to the log of the game (View Cards Played), followed by LineFeeds line breaks.
    ''' </summary>
    Public Sub UpdateStatus(ByVal TheText As String, ByVal LineFeeds As Integer)
        EventsList.RTBEvents.AppendText(TheText & StrDup(LineFeeds, vbLf))
    End Sub

    ''' <summary>
    ''' Ends the game once either side has reached the target score; the higher total wins.
    ''' </summary>
    Public Sub TargetReached()
        Dim Target As Integer = CInt(My.Settings.TargetScore)
        If TotalScore(0) < Target And TotalScore(1) < Target Then Exit Sub
        If TotalScore(0) > TotalScore(1) Then
            Table.AWinForP()
        Else
            Table.AWinforC()
        End If
    End Sub

    ''' <summary>
    ''' The computer's Sequence: Ace, Ten, King, Queen and Jack of trumps, once a hand, for 150.
    ''' Returns False, changing nothing, when a card is missing.
    ''' </summary>
    Public Function MakeRunW() As Boolean
        Dim Run() As Integer = FindRun(WH.HandR)
        Dim I, R As Integer
        For I = 1 To 48
            If Cards(I).RunW Then Return False
        Next
        If Run Is Nothing Then Return False
        For R = 0 To 4
            Cards(Run(R)).Melded = True
            Cards(Run(R)).RunW = True
            TheCards(Run(R)).Image = Cards(Run(R)).CardImage
            TheCards(Run(R)).Location = New Point(190 + 10 * R, 140)
            TheCards(Run(R)).BringToFront()
        Next
        PlayCardSound()
        ScoreLastMeld(1) = 150
        ShowScoresMelds(WH.HandR)
        UpdateStatus(My.Settings.Rname & " melded Sequence in Trumps for 150 points.", 1)
        UpdateStatus("========", 1)
        SortR()
        Return True
    End Function

    ''' <summary>
    ''' Returns the Ace, Ten, King, Queen and Jack of trumps in Who's hand, or Nothing when one of
    ''' them is missing.
    ''' </summary>
    Friend Function FindRun(ByVal Who As WH) As Integer()
        Dim Run(4) As Integer
        Dim Order() As Ranks = {Ranks.Ace, Ranks.Ten, Ranks.King, Ranks.Queen, Ranks.Jack}
        Dim I, R As Integer
        For R = 0 To 4
            For I = 1 To 48
                If Cards(I).Where = Who And Cards(I).TheSuit = Trumps And Cards(I).Rank = Order(R) Then
                    Run(R) = I
                    Exit For
                End If
            Next
            If Run(R) = 0 Then Return Nothing
        Next
        Return Run
    End Function
End Module
