Imports Pinochle

''' <summary>
''' The rules that the jobs rest on, related cases together.
''' </summary>
Public Class RuleTests
    ''' <summary>
    ''' Each box answered by Answer or Play is added here as "caption: message". xUnit makes a new
    ''' instance for each test, so every test starts with an empty list.
    ''' </summary>
    Private ReadOnly Seen As New List(Of String)

    ' Runs the table's private routine Name and gives its answer.
    Private Shared Function Ask(ByVal Name As String, ByVal ParamArray Args() As Object) As Object
        ' CallPrivate looks the routine up by Name on the table's default instance through
        ' reflection. A renamed routine therefore fails only at run time. OnUi unwraps a
        ' TargetInvocationException thrown from inside, so the routine's own exception is the one
        ' reported.
        Return CallPrivate(Forms.Table, Name, Args)
    End Function

    ' A trick: who leads, the lead and the answer; gives the winner.
    Private Shared Function Winner(ByVal Leader As WH, ByVal Lead As Integer, ByVal Answer As Integer) As WH
        ' CheckWinner takes no arguments and reads the trick from these shared values, so all
        ' three are set before each call. Values left over from an earlier case would otherwise
        ' decide the trick.
        PlayingFirst = Leader
        StartCard = Lead
        SecondCard = Answer
        Return CType(Ask("CheckWinner"), WH)
    End Function

    <Fact>
    Public Sub CheckWinnerGivesTheTrickByTrumpThenSuitThenRank()
        OnUi(Sub()
                 ' Spades are trumps and neither hand holds a card. The up card is the second Ten
                 ' of Spades, so every first copy picked below stays free.
                 Hand(Suits.Spades, {}, {}, Pick(Ranks.Ten, Suits.Spades, 1))
                 ' Hearts are led and the answer is in the same suit, so rank decides: the
                 ' computer's Ten beats the player's King.
                 Assert.Equal(WH.HandR, Winner(WH.HandP, Pick(Ranks.King, Suits.Hearts), Pick(Ranks.Ten, Suits.Hearts)))
                 Assert.Equal(WH.HandR, Winner(WH.HandR, Pick(Ranks.Ace, Suits.Hearts), Pick(Ranks.Ten, Suits.Hearts)))
                 ' The two Aces of Hearts tie, and the test expects the leader to keep the trick.
                 Assert.Equal(WH.HandP, Winner(WH.HandP, Pick(Ranks.Ace, Suits.Hearts), Pick(Ranks.Ace, Suits.Hearts, 1)))
                 ' A trump answer wins even at the lowest rank: the Nine of Spades beats the led
                 ' Ace of Hearts.
                 Assert.Equal(WH.HandR, Winner(WH.HandP, Pick(Ranks.Ace, Suits.Hearts), Pick(Ranks.Nine, Suits.Spades)))
                 Assert.Equal(WH.HandP, Winner(WH.HandR, Pick(Ranks.Ace, Suits.Hearts), Pick(Ranks.Nine, Suits.Spades)))
                 ' When a trump is led, an off-suit answer loses however high it is.
                 Assert.Equal(WH.HandP, Winner(WH.HandP, Pick(Ranks.Nine, Suits.Spades), Pick(Ranks.Ace, Suits.Hearts)))
                 ' An answer that is neither in the led suit nor a trump never wins, even an Ace
                 ' against a Nine.
                 Assert.Equal(WH.HandP, Winner(WH.HandP, Pick(Ranks.Nine, Suits.Hearts), Pick(Ranks.Ace, Suits.Clubs)))
             End Sub)
    End Sub

    <Fact>
    Public Sub GetTrickScoresCountsTheCardPoints()
        OnUi(Sub()
                 ReadyTable()
                 ' Each case gives the rank led in Hearts, the rank answered in Clubs and the
                 ' points expected. For example, an Ace and a Ten give 21, and a Jack and a Nine
                 ' give 2.
                 For Each Case1 As Integer() In {New Integer() {Ranks.Ace, Ranks.Ten, 21}, New Integer() {Ranks.King, Ranks.Queen, 7}, New Integer() {Ranks.Jack, Ranks.Nine, 2}}
                     StartCard = Pick(CType(Case1(0), Ranks), Suits.Hearts)
                     SecondCard = Pick(CType(Case1(1), Ranks), Suits.Clubs)
                     ' GetTrickScores reads StartCard and SecondCard from the shared state. The
                     ' suits differ, so only the two ranks can change the count.
                     Assert.Equal(Case1(2), CInt(Ask("GetTrickScores")))
                 Next
             End Sub)
    End Sub

    <Fact>
    Public Sub TheComputerChoosesItsCardInRoundOne()
        OnUi(Sub()
                 Dim NineClubs As Integer = Pick(Ranks.Nine, Suits.Clubs)
                 Dim TenHearts As Integer = Pick(Ranks.Ten, Suits.Hearts)
                 ' The computer leads, holding the Ace of Hearts and the Nine of Clubs with Spades
                 ' as trumps. The test expects the Nine to be led and the Ace kept.
                 Hand(Suits.Spades, {}, {Pick(Ranks.Ace, Suits.Hearts), NineClubs}, Pick(Ranks.Ten, Suits.Spades))
                 PlayingFirst = WH.HandR
                 Assert.Equal(NineClubs, CInt(Ask("FindCardPlay")))
                 ' The computer holds a trump Nine and the Ten of Hearts, and the expected lead is
                 ' the Ten rather than the trump.
                 Hand(Suits.Spades, {}, {Pick(Ranks.Nine, Suits.Spades), TenHearts}, Pick(Ranks.Ten, Suits.Spades))
                 PlayingFirst = WH.HandR
                 Assert.Equal(TenHearts, CInt(Ask("FindCardPlay")))
                 Dim JackTrumps As Integer = Pick(Ranks.Jack, Suits.Spades)
                 ' The computer answers the player's Ten of Hearts while holding the second Ace of
                 ' Hearts and the Jack of trumps. The expected play is the Jack.
                 Hand(Suits.Spades, {}, {Pick(Ranks.Ace, Suits.Hearts, 1), JackTrumps}, Pick(Ranks.Ten, Suits.Spades))
                 PlayingFirst = WH.HandP
                 ' The led suit is given in StartSuit as well as the led card in StartCard, so
                 ' both are set for the routine to read.
                 StartCard = TenHearts
                 StartSuit = Suits.Hearts
                 Assert.Equal(JackTrumps, CInt(Ask("FindCardPlay")))
                 Dim AceHearts As Integer = Pick(Ranks.Ace, Suits.Hearts)
                 ' With no trump in hand, the Ace of Hearts over the led Ten is the expected
                 ' answer.
                 Hand(Suits.Spades, {}, {AceHearts, Pick(Ranks.King, Suits.Clubs)}, Pick(Ranks.Ten, Suits.Spades))
                 PlayingFirst = WH.HandP
                 StartCard = TenHearts
                 StartSuit = Suits.Hearts
                 Assert.Equal(AceHearts, CInt(Ask("FindCardPlay")))
             End Sub)
    End Sub

    ' The computer's card in round two, answering Lead when it is given, else leading.
    Private Shared Function RoundTwoChoice(ByVal Computer() As Integer, ByVal Player() As Integer, ByVal Lead As Integer) As Integer
        ' Player's cards go to the player's hand, so a test can keep a card out of the computer's
        ' reach. The up card is the second Ten of Spades, so it does not clash with the cards the
        ' tests pick.
        Hand(Suits.Spades, Player, Computer, Pick(Ranks.Ten, Suits.Spades, 1))
        ' A Lead of 0 means the computer leads. Pick numbers real cards from 1 to 48 and returns 0
        ' only for a card it does not find, so 0 never names a card.
        If Lead = 0 Then
            PlayingFirst = WH.HandR
        Else
            PlayingFirst = WH.HandP
            StartCard = Lead
            StartSuit = Cards(Lead).TheSuit
            ' The led card is marked played, so it no longer counts as held while the computer
            ' chooses.
            Cards(Lead).Where = WH.Played
        End If
        Return CInt(Ask("FindCardPlay2ndRndC"))
    End Function

    <Fact>
    Public Sub TheComputerFollowsSuitTrumpsAndLeadsInRoundTwo()
        OnUi(Sub()
                 ReadyTable()
                 Dim AceHearts As Integer = Pick(Ranks.Ace, Suits.Hearts)
                 Dim NineHearts As Integer = Pick(Ranks.Nine, Suits.Hearts)
                 Dim NineTrumps As Integer = Pick(Ranks.Nine, Suits.Spades)
                 Dim AceTrumps As Integer = Pick(Ranks.Ace, Suits.Spades)
                 ' The King of Hearts is led, and the computer must follow suit and win with the
                 ' Ace rather than the Queen.
                 Assert.Equal(AceHearts, RoundTwoChoice({Pick(Ranks.Queen, Suits.Hearts), AceHearts}, {}, Pick(Ranks.King, Suits.Hearts)))
                 ' The computer cannot beat the led Ace, so the lower heart, the Nine, is expected
                 ' rather than the King.
                 Assert.Equal(NineHearts, RoundTwoChoice({Pick(Ranks.King, Suits.Hearts), NineHearts}, {}, Pick(Ranks.Ace, Suits.Hearts, 1)))
                 ' The computer holds no hearts, so it must trump with the Nine of Spades rather
                 ' than throw the Nine of Clubs.
                 Assert.Equal(NineTrumps, RoundTwoChoice({Pick(Ranks.Nine, Suits.Clubs), NineTrumps}, {}, AceHearts))
                 ' When leading, the computer is expected to play the Ace of trumps before the Ace
                 ' of Hearts.
                 Assert.Equal(AceTrumps, RoundTwoChoice({AceHearts, AceTrumps}, {}, 0))
             End Sub)
    End Sub

    <Fact>
    Public Sub TheComputerPlaysATenWhenTensAreAllItCanChooseInRoundTwo()
        OnUi(Sub()
                 ReadyTable()
                 Dim TenHearts As Integer = Pick(Ranks.Ten, Suits.Hearts)
                 Dim TenDiamonds As Integer = Pick(Ranks.Ten, Suits.Diamonds)
                 ' The Ten of Hearts is the computer's only heart, so it must follow the led Ace
                 ' even though it loses.
                 Assert.Equal(TenHearts, RoundTwoChoice({TenHearts, Pick(Ranks.Nine, Suits.Clubs)}, {}, Pick(Ranks.Ace, Suits.Hearts)))
                 ' The other Ten of Diamonds sits in the player's hand, and the computer leads the
                 ' only card it holds.
                 Assert.Equal(TenDiamonds, RoundTwoChoice({TenDiamonds}, {Pick(Ranks.Ten, Suits.Diamonds, 1)}, 0))
             End Sub)
    End Sub

    ' A computer meld on a new hand: gives what the routine answered and the points it scored.
    Private Shared Function MeldW(ByVal Routine As String, ByVal Trump As Suits, ByVal Computer() As Integer, ByVal Up As Integer, ByVal ParamArray Args() As Object) As String
        ' Hand runs ClearIt with GameStarted False, so TotalScore(1) starts each meld at zero and
        ' the number returned is that meld's points alone.
        Hand(Trump, {}, Computer, Up)
        ' The answer and the score are joined as, for example, "True 10", so one assertion checks
        ' both.
        Return Ask(Routine, Args).ToString() & " " & TotalScore(1)
    End Function

    <Fact>
    Public Sub TheComputerMeldsOnlyWhatItHolds()
        OnUi(Sub()
                 ReadyTable()
                 Dim NineTrumps As Integer = Pick(Ranks.Nine, Suits.Spades)
                 Dim TenTrumps As Integer = Pick(Ranks.Ten, Suits.Spades)
                 ' A Dix is the Nine of trumps held against the Ten as up card. It scores 10, and
                 ' the next two asserts show the swap: the Nine becomes the up card and the Ten
                 ' goes to the computer.
                 Assert.Equal("True 10", MeldW("MeldDixW", Suits.Spades, {NineTrumps}, TenTrumps))
                 Assert.Equal(NineTrumps, UpCard)
                 Assert.Equal(WH.HandR, Cards(TenTrumps).Where)
                 ' Against the other Nine as up card the meld still scores 10, but the held Nine
                 ' stays in hand, flagged Melded and NoDix.
                 Assert.Equal("True 10", MeldW("MeldDixW", Suits.Spades, {NineTrumps}, Pick(Ranks.Nine, Suits.Spades, 1)))
                 Assert.Equal(WH.HandR, Cards(NineTrumps).Where)
                 Assert.True(Cards(NineTrumps).Melded And Cards(NineTrumps).NoDix)
                 ' A Nine outside the trump suit scores nothing.
                 Assert.Equal("False 0", MeldW("MeldDixW", Suits.Spades, {Pick(Ranks.Nine, Suits.Hearts)}, TenTrumps))

                 Dim Run() As Integer = {Pick(Ranks.Ace, Suits.Spades), TenTrumps, Pick(Ranks.King, Suits.Spades), Pick(Ranks.Queen, Suits.Spades), Pick(Ranks.Jack, Suits.Spades)}
                 Hand(Suits.Spades, {}, Run, Pick(Ranks.Nine, Suits.Hearts))
                 ' The second call on the same cards returns False, so a run is scored only once
                 ' and the total stays at 150.
                 Assert.True(MakeRunW())
                 Assert.False(MakeRunW())
                 Assert.Equal(150, TotalScore(1))
                 ' Every run card is turned face up at the Top the test expects.
                 Assert.All(Run, Sub(N) Assert.True(FaceUp(N) And TheCards(N).Top = 140))
                 Assert.Contains(Pinochle.My.Settings.Rname & " melded Sequence in Trumps for 150 points.", Log())
                 ' With only four of the five run cards there is no run.
                 Hand(Suits.Spades, {}, Run.Take(4).ToArray(), Pick(Ranks.Nine, Suits.Hearts))
                 Assert.False(MakeRunW())

                 ' These card numbers are used as given. The cases below expect 7 with 41, and 8
                 ' with 42, to make a single, while 7 with 8, and 41 with 42, make none.
                 Dim BothPinochles() As Integer = {7, 8, 41, 42}
                 Assert.Equal("True 40", MeldW("MakeSingleBZW", Suits.Hearts, {7, 41}, TenTrumps))
                 ' A repeat call on the same hand is refused and the 40 is not added again.
                 Assert.Equal("False 40", Ask("MakeSingleBZW").ToString() & " " & TotalScore(1))
                 Assert.Equal("False 0", MeldW("MakeSingleBZW", Suits.Hearts, {7, 8}, TenTrumps))
                 ' All four cards score 300 together, while any three of them score nothing.
                 Assert.Equal("True 300", MeldW("MakeDoublePinW", Suits.Hearts, BothPinochles, TenTrumps))
                 Assert.Equal("False 0", MeldW("MakeDoublePinW", Suits.Hearts, {7, 8, 41}, TenTrumps))

                 Dim KingQueenSpades() As Integer = {Pick(Ranks.King, Suits.Spades), Pick(Ranks.Queen, Suits.Spades)}
                 ' The last argument is the suit asked for. A King and Queen in the trump suit
                 ' score 40, and the same pair with Hearts as trumps scores 20.
                 Assert.Equal("True 40", MeldW("MakeMarriageW", Suits.Spades, KingQueenSpades, Pick(Ranks.Nine, Suits.Hearts), Suits.Spades))
                 Assert.Equal("True 20", MeldW("MakeMarriageW", Suits.Hearts, KingQueenSpades, TenTrumps, Suits.Spades))
                 Assert.Equal("False 0", MeldW("MakeMarriageW", Suits.Hearts, {KingQueenSpades(0)}, TenTrumps, Suits.Spades))

                 Dim Aces() As Integer = {Pick(Ranks.Ace, Suits.Diamonds), Pick(Ranks.Ace, Suits.Clubs), Pick(Ranks.Ace, Suits.Hearts), Pick(Ranks.Ace, Suits.Spades)}
                 ' Four Aces, one of each suit, score 100 and three score nothing. The rank is
                 ' passed to the routine as its argument.
                 Assert.Equal("True 100", MeldW("HasFourW", Suits.Hearts, Aces, TenTrumps, Ranks.Ace))
                 Assert.Equal("False 0", MeldW("HasFourW", Suits.Hearts, Aces.Take(3).ToArray(), TenTrumps, Ranks.Ace))
             End Sub)
    End Sub

    ' A player meld on a new hand: gives what the routine answered and the points it scored.
    Private Shared Function MeldP(ByVal Meld As Func(Of MeldDeclarations, Boolean), ByVal Trump As Suits, ByVal Player() As Integer, ByVal Up As Integer) As String
        ' The player's meld routines live on the meld dialog's default instance and score into
        ' TotalScore(0), as the computer's score into TotalScore(1).
        Hand(Trump, Player, {}, Up)
        Return Meld(Forms.MeldDeclarations).ToString() & " " & TotalScore(0)
    End Function

    <Fact>
    Public Sub ThePlayerMeldsOnlyWhatTheyHold()
        OnUi(Sub()
                 ReadyTable()
                 Dim NineTrumps As Integer = Pick(Ranks.Nine, Suits.Spades)
                 Dim TenTrumps As Integer = Pick(Ranks.Ten, Suits.Spades)
                 Dim Dix As Func(Of MeldDeclarations, Boolean) = Function(M) M.MeldDixP(False)
                 ' As for the computer, the Dix swaps the Nine with the up card, and the next
                 ' assert shows the Nine becoming the up card.
                 Assert.Equal("True 10", MeldP(Dix, Suits.Spades, {NineTrumps}, TenTrumps))
                 Assert.Equal(NineTrumps, UpCard)
                 Assert.Equal(WH.HandP, Cards(TenTrumps).Where)
                 Assert.Equal("True 10", MeldP(Dix, Suits.Spades, {NineTrumps}, Pick(Ranks.Nine, Suits.Spades, 1)))
                 ' When the Nine is kept after a Dix against the other Nine, the test expects it
                 ' at this fixed spot.
                 Assert.Equal(New Point(0, 389), TheCards(NineTrumps).Location)
                 Assert.Equal("False 0", MeldP(Dix, Suits.Spades, {Pick(Ranks.Nine, Suits.Hearts)}, TenTrumps))

                 Dim KingQueenSpades() As Integer = {Pick(Ranks.King, Suits.Spades), Pick(Ranks.Queen, Suits.Spades)}
                 Dim Marriage As Func(Of MeldDeclarations, Boolean) = Function(M) M.MakeMarriageP(Suits.Spades)
                 Assert.Equal("True 40", MeldP(Marriage, Suits.Spades, KingQueenSpades, Pick(Ranks.Nine, Suits.Hearts)))
                 ' A second call on the same hand is refused and the total stays at 40.
                 Assert.Equal("False 40", Marriage(Forms.MeldDeclarations).ToString() & " " & TotalScore(0))
                 Assert.All(KingQueenSpades, Sub(N) Assert.True(FaceUp(N) And TheCards(N).Top = 389))
                 Assert.Equal("True 20", MeldP(Marriage, Suits.Hearts, KingQueenSpades, TenTrumps))
                 Assert.Equal("False 0", MeldP(Marriage, Suits.Hearts, {KingQueenSpades(0)}, TenTrumps))

                 Dim Kings() As Integer = {Pick(Ranks.King, Suits.Diamonds), Pick(Ranks.King, Suits.Clubs), Pick(Ranks.King, Suits.Hearts), KingQueenSpades(0)}
                 Dim FourKings As Func(Of MeldDeclarations, Boolean) = Function(M) M.HasFourP(Ranks.King)
                 ' Four Kings, one of each suit, score 80, and the next line shows they score only
                 ' once.
                 Assert.Equal("True 80", MeldP(FourKings, Suits.Hearts, Kings, TenTrumps))
                 Assert.Equal("False 80", FourKings(Forms.MeldDeclarations).ToString() & " " & TotalScore(0))
                 Assert.Equal("False 0", MeldP(FourKings, Suits.Hearts, Kings.Take(3).ToArray(), TenTrumps))

                 Dim Run() As Integer = {Pick(Ranks.Ace, Suits.Spades), TenTrumps, KingQueenSpades(0), KingQueenSpades(1), Pick(Ranks.Jack, Suits.Spades)}
                 Dim Sequence As Func(Of MeldDeclarations, Boolean) = Function(M) M.MakeRunP()
                 ' The run in trumps scores 150, with the Nine of trumps set aside as up card
                 ' outside the run.
                 Assert.Equal("True 150", MeldP(Sequence, Suits.Spades, Run, NineTrumps))
                 Assert.Equal("False 150", Sequence(Forms.MeldDeclarations).ToString() & " " & TotalScore(0))
                 Assert.Equal("False 0", MeldP(Sequence, Suits.Spades, Run.Take(4).ToArray(), NineTrumps))

                 Dim Single1 As Func(Of MeldDeclarations, Boolean) = Function(M) M.MakeSingleBZP()
                 Assert.Equal("True 40", MeldP(Single1, Suits.Hearts, {8, 42}, TenTrumps))
                 ' Both cards of a scored single pinochle are flagged SingleBZP.
                 Assert.True(Cards(8).SingleBZP And Cards(42).SingleBZP)
                 Assert.Equal("False 40", Single1(Forms.MeldDeclarations).ToString() & " " & TotalScore(0))
                 Assert.Equal("False 0", MeldP(Single1, Suits.Hearts, {41, 42}, TenTrumps))

                 Dim DoublePinochle As Func(Of MeldDeclarations, Boolean) = Function(M) M.MakeDoubleBZP()
                 Assert.Equal("True 300", MeldP(DoublePinochle, Suits.Hearts, {7, 8, 41, 42}, TenTrumps))
                 Assert.Equal("False 300", DoublePinochle(Forms.MeldDeclarations).ToString() & " " & TotalScore(0))
                 Assert.Equal("False 0", MeldP(DoublePinochle, Suits.Hearts, {7, 41, 42}, TenTrumps))
             End Sub)
    End Sub

    <Fact>
    Public Sub CancelFromTheMarriagePanelShowsTheMeldListAtTheNextWonTrick()
        OnUi(Sub()
                 Dim King As Integer = Pick(Ranks.King, Suits.Diamonds)
                 ' The player holds the King and Queen of Diamonds with Clubs as trumps, a
                 ' marriage to declare after a won trick.
                 Dim T As Table = Hand(Suits.Clubs, {King, Pick(Ranks.Queen, Suits.Diamonds)}, {}, Pick(Ranks.Ten, Suits.Clubs))
                 GameStarted = True
                 ' These values mark a game in progress with one trick already counted.
                 NumTricks = 1
                 Dim Dialog As MeldDeclarations = Forms.MeldDeclarations
                 Dim Shown As New List(Of Boolean)
                 ' This timer step runs while the dialog is open modally. The first time it opens,
                 ' the step clicks the marriage button and then cancels with Button1. The second
                 ' time, it picks Diamonds and stops the timer.
                 Every(Function()
                           If Not Dialog.Visible Then Return False
                           Shown.Add(Dialog.CmdMakeMarriage.Visible)
                           ClickOn(Dialog.CmdMakeMarriage)
                           If Shown.Count = 1 Then
                               Dialog.Button1.PerformClick()
                               Return False
                           End If
                           ClickOn(Dialog.CmdDiamonds)
                           Return True
                       End Function)
                 ' Two tricks are played with the two copies of the Ace and Nine of Hearts, each
                 ' led by the player, so the dialog is expected at each won trick.
                 For Each Copy As Integer In {0, 1}
                     PlayingFirst = WH.HandP
                     StartCard = Pick(Ranks.Ace, Suits.Hearts, Copy)
                     SecondCard = Pick(Ranks.Nine, Suits.Hearts, Copy)
                     ' Both cards are marked played, as if they lay on the table, before
                     ' WhoWonTrick reads the trick.
                     Cards(StartCard).Where = WH.Played
                     Cards(SecondCard).Where = WH.Played
                     CallPrivate(T, "WhoWonTrick")
                 Next
                 ' The marriage button was visible both times, so a cancel does not take it away
                 ' at the next won trick.
                 Assert.Equal({True, True}, Shown)
                 ' Only the second opening scored, adding the Diamond marriage's 20, and the King
                 ' is left face up.
                 Assert.Equal("20", T.LblTotalMeldsP.Text)
                 Assert.True(FaceUp(King))
             End Sub)
    End Sub

    ' Clicks Card in round two after Lead, the computer's lead or, with Leader WH.HandP, the last
    ' trick's, and gives whether it was played. A Card not in Player lies in the won-trick pile.
    Private Function Follow(ByVal Lead As Integer, ByVal Player() As Integer, ByVal Card As Integer, Optional ByVal Leader As WH = WH.HandR) As Boolean
        ' Every call deals a fresh hand through Hand, so the played cards and log of one call
        ' never carry into the next.
        Hand(Suits.Spades, Player, {}, Pick(Ranks.Ten, Suits.Spades, 1))
        GameStarted = True
        RoundTwo = True
        PlayingFirst = Leader
        PlayersTurn = True
        StartCard = Lead
        StartSuit = Cards(Lead).TheSuit
        Cards(Lead).Where = WH.Played
        ' A card in the deck stands for one in the won-trick pile, so it is marked Played before
        ' the click. The result then depends on the turn passing alone.
        If Cards(Card).Where = WH.Deck Then Cards(Card).Where = WH.Played
        ClickOn(TheCards(Card))
        ' Both conditions are needed, because a pile card is already marked Played; only a cleared
        ' PlayersTurn shows the click was taken.
        Return Cards(Card).Where = WH.Played And Not PlayersTurn
    End Function

    <Fact>
    Public Sub InRoundTwoThePlayerMustFollowSuitElseTrump()
        OnUi(Sub()
                 ReadyTable()
                 Dim Lead As Integer = Pick(Ranks.King, Suits.Hearts)
                 Dim Heart As Integer = Pick(Ranks.Nine, Suits.Hearts)
                 Dim Trump As Integer = Pick(Ranks.Nine, Suits.Spades)
                 Dim Club As Integer = Pick(Ranks.Nine, Suits.Clubs)
                 ' Two refusals are expected, each answered OK, and their texts land in Seen in
                 ' that order.
                 Answer(Seen, "OK", "OK")
                 ' The player holds a heart, so the trump is refused.
                 Assert.False(Follow(Lead, {Heart, Trump}, Trump))
                 Assert.True(Follow(Lead, {Heart, Trump}, Heart))
                 ' The player holds no heart but does hold a trump, so the Club is refused.
                 Assert.False(Follow(Lead, {Club, Trump}, Club))
                 Assert.True(Follow(Lead, {Club, Trump}, Trump))
                 ' Hand cleared the log at the start of the last call, so only the accepted trump
                 ' play is logged.
                 Assert.Equal(Pinochle.My.Settings.Pname & " played Nine of Spades", Log().Trim())
                 ' With neither a heart nor a trump in hand, any card may be played.
                 Assert.True(Follow(Lead, {Club, Pick(Ranks.Nine, Suits.Diamonds)}, Club))
                 Dim PileHeart As Integer = Pick(Ranks.Ace, Suits.Hearts)
                 ' No box is left to be answered here, so the test expects a pile card to be
                 ' refused without one, whoever led.
                 Assert.False(Follow(Lead, {Heart, Trump}, PileHeart))
                 Assert.False(Follow(Lead, {Heart, Trump}, PileHeart, WH.HandP))
                 Assert.StartsWith("Must play suit led.: ", Seen(0))
                 Assert.StartsWith("Must play Trump.: ", Seen(1))
             End Sub)
    End Sub

    <Fact>
    Public Sub TargetReachedEndsTheGameOnlyAtTheTarget()
        OnUi(Sub()
                 Dim T As Table = Hand(Suits.Spades, {}, {}, Pick(Ranks.Ten, Suits.Spades))
                 GameStarted = True
                 ' With totals of 1190 and 1199, the game is expected to go on.
                 TotalScore(0) = 1190
                 TotalScore(1) = 1199
                 TargetReached()
                 Assert.True(GameStarted)
                 Dim Lost As Integer = Pinochle.My.Settings.NGWR
                 TotalScore(1) = 1250
                 ' Play answers the end-of-game box with Yes or OK. With no clicks queued, it
                 ' stops the game at the first wait for a card.
                 Play(Seen, New Queue(Of Integer)())
                 TargetReached()
                 Assert.StartsWith("Better luck next time.: " & Pinochle.My.Settings.Pname & " sadly you lost that game with points 1190 against 1250", Seen(0))
                 ' The NGWR setting is expected to rise by one after the computer's win.
                 Assert.Equal(Lost + 1, Pinochle.My.Settings.NGWR)
                 Assert.Equal(24, NumStock)
             End Sub)
    End Sub

    <Fact>
    Public Sub ClearItKeepsTheScoresBetweenHandsAndClearsThemForANewGame()
        OnUi(Sub()
                 ' Cards 1, 2 and 3 are placed in the hands and as up card only so that ClearIt
                 ' has cards to send back to the deck.
                 Dim T As Table = Hand(Suits.Spades, {1}, {2}, 3)
                 Cards(1).Melded = True
                 NumTricks = 12
                 ScoreLastTrick(0) = 30
                 ' This adds the 30 to the player's total and labels before the clear.
                 ShowScoresTricks(WH.HandP)
                 GameStarted = True
                 ' With GameStarted True, ClearIt resets the cards and the trick count but keeps
                 ' the totals between hands.
                 ClearIt()
                 Assert.Equal(WH.Deck, Cards(1).Where)
                 Assert.False(Cards(1).Melded)
                 Assert.Equal(0, NumTricks)
                 Assert.Equal(30, TotalScore(0))
                 Assert.Equal("30", T.LblGameScoreP.Text)
                 GameStarted = False
                 ' With GameStarted False it also zeroes the totals and their labels, as for a new
                 ' game.
                 ClearIt()
                 Assert.Equal(0, TotalScore(0))
                 Assert.Equal("0", T.LblGameScoreP.Text)
                 Assert.Equal("0", T.LblTotalTricksP.Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub ScoresAddUpTricksAndMeldsForEachSide()
        OnUi(Sub()
                 Dim T As Table = Hand(Suits.Spades, {}, {}, 3)
                 ' Two tricks worth 11 and then 4 leave the last-trick label at 4 and the trick
                 ' total at 15.
                 ScoreLastTrick(0) = 11
                 ShowScoresTricks(WH.HandP)
                 ScoreLastTrick(0) = 4
                 ShowScoresTricks(WH.HandP)
                 ' The meld of 40 added to the 15 from tricks gives a game score of 55.
                 ScoreLastMeld(0) = 40
                 ShowScoresMelds(WH.HandP)
                 ScoreLastMeld(1) = 20
                 ShowScoresMelds(WH.HandR)
                 Assert.Equal("4 15 40 40 55", String.Join(" ", T.LblLastTrickP.Text, T.LblTotalTricksP.Text, T.LblLastMeldP.Text, T.LblTotalMeldsP.Text, T.LblGameScoreP.Text))
                 Assert.Equal("20 20 20", String.Join(" ", T.LblLastMeldW.Text, T.LblTotalMeldsW.Text, T.LblGameScoreW.Text))
                 ' After adding the meld into the total, ShowScoresMelds zeroes ScoreLastMeld,
                 ' while ShowScoresTricks leaves ScoreLastTrick as it was.
                 Assert.Equal(0, ScoreLastMeld(0))
                 Assert.Equal(4, ScoreLastTrick(0))
             End Sub)
    End Sub
End Class
