Imports System.Reflection
Imports Pinochle

''' <summary>
''' One test for each job of the program, driven as a player runs it.
''' </summary>
Public Class JobTests
    ''' <summary>
    ''' Collects the message boxes the tests answer, each entry written as the caption, a colon and
    ''' a space, then the text; assertions match on that form, such as "Round Two.: ".
    ''' </summary>
    Private ReadOnly Seen As New List(Of String)

    <Fact>
    Public Sub Job01_StartShowsTheStartScreen()
        OnUi(Sub()
                 StartScreen()
                 Dim App As New Pinochle.My.MyApplication()
                 ' Runs the application's own main-form setup through reflection, so the assertion
                 ' below checks that the start form is what the program opens first.
                 CallPrivate(App, "OnCreateMainForm")
                 Dim Start As Form = CType(App.GetType().GetProperty("MainForm", BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(App), Form)
                 Assert.Same(Forms.PinochleStartForm, Start)
                 Start.Show()
                 Dim Screen As PinochleStartForm = Forms.PinochleStartForm
                 ' These four buttons are new game, options, help and exit; the start screen must
                 ' show all of them at once.
                 For Each B As Button In {Screen.NewGame, Screen.EBOptions, Screen.Button1, Screen.EBExit}
                     Assert.True(B.Visible)
                 Next
                 Start.Hide()
             End Sub)
    End Sub

    <Fact>
    Public Sub Job02_EscapeOnTheStartScreenEndsTheProgram()
        OnUi(Sub()
                 Dim Screen As PinochleStartForm = StartScreen()
                 ' Sends Escape through the form's own dialog-key handling only while the form is
                 ' visible. The call is made from the callback, so it lands inside the message
                 ' loop started below.
                 Every(Function() Screen.Visible AndAlso CBool(CallPrivate(Screen, "ProcessDialogKey", Keys.Escape)))
                 ' Application.Run returns only when the form closes, so reaching the assertion
                 ' shows that Escape ended the loop.
                 WithoutLeavePrompt(Sub() Application.Run(Screen))
                 Assert.False(Screen.Visible)
             End Sub)
    End Sub

    <Fact>
    Public Sub Job03_OptionsOpenOnTheSavedSettingsAndSaveTheChoice()
        OnUi(Sub()
                 ' A speed of 50 must select the Fast button when Options opens; the Slow choice
                 ' must save 500, as checked below.
                 Pinochle.My.Settings.Speed = 50
                 Pinochle.My.Settings.Sound = True
                 Pinochle.My.Settings.Animation = True
                 ' Setting a My.Forms default instance to Nothing drops it, so the next read
                 ' builds a fresh Options form that loads the settings just written.
                 Forms.Options = Nothing
                 Every(Function()
                           Dim Opts As Options = Forms.Options
                           If Not Opts.Visible Then Return False
                           Assert.True(Opts.RadioButtonFast.Checked)
                           Assert.True(Opts.RadioButtonAllSounds.Checked)
                           Assert.True(Opts.RadiobuttonAniOn.Checked)
                           ' Changes all three choices away from their starting state, so each
                           ' saved setting proves that its own radio button was read on close.
                           ClickOn(Opts.RadioButtonSlow)
                           ClickOn(Opts.RadioButtonNoSound)
                           ClickOn(Opts.RadioButtonAniOff)
                           Opts.CmdClose.PerformClick()
                           Return True
                       End Function)
                 Dim Screen As PinochleStartForm = StartScreen()
                 Screen.Show()
                 Screen.EBOptions.PerformClick()
                 Screen.Hide()
                 Assert.Equal(500, Pinochle.My.Settings.Speed)
                 Assert.False(Pinochle.My.Settings.Sound)
                 Assert.False(Pinochle.My.Settings.Animation)
                 ' A new Table instance is needed to show that opening the table copies the saved
                 ' speed into DelayMS, the same value WhoWonTrick resets after each trick.
                 WithoutLeavePrompt(Sub() Forms.Table = Nothing)
                 Forms.Table.Show()
                 Assert.Equal(500, DelayMS)
             End Sub)
    End Sub

    <Fact>
    Public Sub Job04_HelpShowsTheRules()
        OnUi(Sub()
                 Dim Screen As PinochleStartForm = StartScreen()
                 Screen.Show()
                 Screen.Button1.PerformClick()
                 Screen.Hide()
                 Assert.True(Forms.Help1.Visible)
                 ' 1200 is the target the table later shows as "Target: 1200", so the rules text
                 ' must state the same figure.
                 Assert.Contains("1200", Forms.Help1.TxtRules.Text)
                 Assert.Contains("Double Pinochle", Forms.Help1.TxtRules.Text)
                 Forms.Help1.CmdClose.PerformClick()
                 Dim Shown As Boolean = False
                 ' Help must also open from the table's F1 menu. The callback records whether that
                 ' second window held the rules, then closes it so the click can return.
                 Every(Function()
                           If Not Forms.Help1.Visible Then Return False
                           Shown = Forms.Help1.TxtRules.Text.Contains("1200")
                           Forms.Help1.CmdClose.PerformClick()
                           Return True
                       End Function)
                 ReadyTable().HelpF1ToolStripMenuItem1.PerformClick()
                 Assert.True(Shown)
             End Sub)
    End Sub

    <Fact>
    Public Sub Job05_NewGameOpensTheTable()
        OnUi(Sub()
                 ' Starts from a fresh table so that the card checks below see a new deal state
                 ' rather than one left by an earlier test.
                 WithoutLeavePrompt(Sub() Forms.Table = Nothing)
                 Dim Checked As Boolean = False
                 Every(Function()
                           Dim T As Table = Forms.Table
                           If Not T.Visible Then Return False
                           Assert.Equal("Un-Registered copy of Pinochle.", T.Text)
                           Assert.Equal(Pinochle.My.Settings.Pname, T.LblPlayer.Text)
                           Assert.Equal(Pinochle.My.Settings.Rname, T.LblOpponent.Text)
                           Assert.Equal("Target: 1200", T.ToolStripTarget.Text)
                           ' Before any deal, all 48 cards must lie in the deck face down, with
                           ' the table as the parent of each card control.
                           For N As Integer = 1 To 48
                               Assert.Equal(WH.Deck, Cards(N).Where)
                               Assert.False(FaceUp(N))
                               Assert.Same(T, TheCards(N).Parent)
                           Next
                           Checked = True
                           T.Hide()
                           Return True
                       End Function)
                 Dim Screen As PinochleStartForm = StartScreen()
                 Screen.Show()
                 ' The new-game click must both open the table and hide the start screen. The
                 ' callback hides the table after checking so that control returns here.
                 WithoutLeavePrompt(Sub() Screen.NewGame.PerformClick())
                 Assert.True(Checked)
                 Assert.False(Screen.Visible)
             End Sub)
    End Sub

    <Fact>
    Public Sub Job06_F2DealsAndDuringAGameAsksFirst()
        OnUi(Sub()
                 Dim T As Table = ReadyTable()
                 ' With no game running, the outer F2 click deals without a prompt. That is why
                 ' only the two inner clicks add to Seen, giving the count of 2 checked at the
                 ' end.
                 GameStarted = False
                 Dealer = WH.HandP
                 Dim Dealt As Boolean = False
                 ' Runs once the deal is waiting for the player's card. The player dealt before,
                 ' so the deal moves to the computer and the player leads.
                 Every(Function()
                           If Not WaitingForACard() Then Return False
                           Assert.Equal(WH.HandR, Dealer)
                           Assert.Equal(WH.HandP, PlayingFirst)
                           Assert.Equal(12, Held(WH.HandP))
                           Assert.Equal(12, Held(WH.HandR))
                           For N As Integer = 1 To 48
                               If Cards(N).Where = WH.HandP Then Assert.True(FaceUp(N))
                               If Cards(N).Where = WH.HandR Then Assert.False(FaceUp(N))
                               ' Cards still in the stock must not cover the stock label, so
                               ' "Stock: 24" stays readable. 48 cards minus 12 for each hand
                               ' leaves the 24 counted there.
                               If Cards(N).Where = WH.Deck Then Assert.False(TheCards(N).Bounds.IntersectsWith(T.LblStock.Bounds))
                           Next
                           Assert.Equal(WH.TheTrump, Cards(UpCard).Where)
                           Assert.True(FaceUp(UpCard))
                           Assert.Equal(Cards(UpCard).TheSuit, Trumps)
                           Assert.Equal(" " & Trumps.ToString().ToUpper(), T.ToolStripTrumps.Text)
                           Assert.Equal("Stock: 24", T.LblStock.Text)
                           ' A Nine turned up as trump is worth 10 to the dealer at once. That
                           ' dealer is the computer here, so the computer's game score reads "10".
                           If Cards(UpCard).Rank = Ranks.Nine Then Assert.Equal("10", T.LblGameScoreW.Text)
                           Dim Up As Integer = UpCard
                           ' Declining the prompt must leave the deal as it was: the same up card
                           ' and the game still running.
                           Answer(Seen, "No")
                           T.NewGameToolStripMenuItem.PerformClick()
                           Assert.Equal(Up, UpCard)
                           Assert.True(GameStarted)
                           Dim Deals As Integer = 0
                           ' Counts each new deal that reaches the wait for a card. The callback
                           ' then clears GameStarted and PlayersTurn and always returns False, so
                           ' it keeps counting and "Yes" must produce exactly one deal.
                           Every(Function()
                                     If Not WaitingForACard() Then Return False
                                     Deals += 1
                                     GameStarted = False
                                     PlayersTurn = False
                                     Return False
                                 End Function)
                           Answer(Seen, "Yes")
                           T.NewGameToolStripMenuItem.PerformClick()
                           Assert.Equal(1, Deals)
                           Dealt = True
                           Return True
                       End Function)
                 T.NewGameToolStripMenuItem.PerformClick()
                 Assert.True(Dealt)
                 Assert.Equal(2, Seen.Count)
                 Assert.All(Seen, Sub(S) Assert.StartsWith("Really start New Game?: ", S))
             End Sub)
    End Sub

    <Fact>
    Public Sub Job07_ATrickInRoundOneIsAnsweredScoredAndDrawnFor()
        OnUi(Sub()
                 Dim Ace As Integer = Pick(Ranks.Ace, Suits.Hearts)
                 ' Each side holds one card, so a single trick decides the case: Ace of Hearts led
                 ' against Nine of Clubs, with Spades as trump.
                 Dim T As Table = Hand(Suits.Spades, {Ace}, {Pick(Ranks.Nine, Suits.Clubs)}, Pick(Ranks.Ten, Suits.Spades))
                 GameStarted = True
                 RoundOne = True
                 PlayingFirst = WH.HandP
                 NumStock = 24
                 Play(Seen, New Queue(Of Integer)({Ace}))
                 Every(Function()
                           ' Reacts only while a frame named TakeCard is on the call stack, that
                           ' is, during the draw after the trick. It then clears GameStarted,
                           ' which WhoWonTrick and the deal checks read.
                           If Not New StackTrace().GetFrames().Any(Function(F) F.GetMethod().Name = "TakeCard") Then Return False
                           GameStarted = False
                           Return True
                       End Function)
                 CallPrivate(T, "Round1")
                 Assert.Empty(Seen)
                 Assert.Contains(Pinochle.My.Settings.Pname & " played Ace of Hearts", Log())
                 Assert.Contains(Pinochle.My.Settings.Rname & " played card Nine of Clubs", Log())
                 ' Ace and Nine together are worth 11 points to the player. Both the last-trick
                 ' label and the running total show it, because this is the first trick.
                 Assert.Equal("11", T.LblLastTrickP.Text)
                 Assert.Equal("11", T.LblTotalTricksP.Text)
                 Assert.Equal(New Point(80, 281), TheCards(Ace).Location)
                 ' Each player draws once after the trick, so the stock drops from 24 to 22. The
                 ' player's single card is replaced, leaving 1 held.
                 Assert.Equal("Stock: 22", T.LblStock.Text)
                 Assert.Equal(1, Held(WH.HandP))
             End Sub)
    End Sub

    <Fact>
    Public Sub Job08_ThePlayerMeldsAfterWinningATrick()
        OnUi(Sub()
                 Dim King As Integer = Pick(Ranks.King, Suits.Diamonds)
                 Dim Queen As Integer = Pick(Ranks.Queen, Suits.Diamonds)
                 Dim T As Table = Hand(Suits.Clubs, {King, Queen}, {}, Pick(Ranks.Ten, Suits.Clubs))
                 GameStarted = True
                 NumTricks = 1
                 PlayingFirst = WH.HandP
                 StartCard = Pick(Ranks.Ace, Suits.Hearts)
                 SecondCard = Pick(Ranks.Nine, Suits.Hearts)
                 Cards(StartCard).Where = WH.Played
                 Cards(SecondCard).Where = WH.Played
                 Dim Dialog As MeldDeclarations = Forms.MeldDeclarations
                 Dim StayedOpen As Boolean = False
                 ' Prepares one "OK" for the only message expected, the refusal of Four Aces.
                 Answer(Seen, "OK")
                 Every(Function()
                           If Not Dialog.Visible Then Return False
                           ' On the first pass nothing has been answered yet, so Four Aces is
                           ' tried with no aces held. The refusal must leave the meld dialog open,
                           ' and the pass returns False so a later pass can continue.
                           If Seen.Count = 0 Then
                               ClickOn(Dialog.CmdFourAces)
                               StayedOpen = Dialog.Visible
                               Return False
                           End If
                           ClickOn(Dialog.CmdMakeMarriage)
                           ClickOn(Dialog.CmdDiamonds)
                           Return True
                       End Function)
                 ' The player wins this trick, so WhoWonTrick opens the modal meld dialog, and the
                 ' callback above acts inside it. WhoWonTrick keeps waiting until the marriage
                 ' clears PlayerMelding.
                 CallPrivate(T, "WhoWonTrick")
                 Assert.True(StayedOpen)
                 Assert.StartsWith("No 4 Aces available.: ", Assert.Single(Seen))
                 Assert.False(Dialog.Visible)
                 ' A Diamonds marriage scores 20. Both labels show it, because it is the first
                 ' meld.
                 Assert.Equal("20", T.LblLastMeldP.Text)
                 Assert.Equal("20", T.LblTotalMeldsP.Text)
                 ' Melded cards move up to a top of 389, above the hand row at 400 checked in the
                 ' sorting test, and they stay face up.
                 Assert.Equal(389, TheCards(King).Top)
                 Assert.Equal(389, TheCards(Queen).Top)
                 Assert.True(FaceUp(King))
                 Assert.Contains(Pinochle.My.Settings.Pname & " melded Marriage for 20 points.", Log())
             End Sub)
    End Sub

    <Fact>
    Public Sub Job09_TheComputerMeldsAfterWinningATrick()
        OnUi(Sub()
                 Dim King As Integer = Pick(Ranks.King, Suits.Hearts)
                 ' The computer holds only the Hearts marriage. MakeMeldWinston tries Diamonds and
                 ' Clubs first and finds nothing, so the Hearts attempt is the one that melds.
                 Dim T As Table = Hand(Suits.Clubs, {}, {King, Pick(Ranks.Queen, Suits.Hearts)}, Pick(Ranks.Ten, Suits.Clubs))
                 GameStarted = True
                 NumTricks = 1
                 PlayingFirst = WH.HandR
                 StartCard = Pick(Ranks.Ace, Suits.Spades)
                 SecondCard = Pick(Ranks.Nine, Suits.Spades)
                 Cards(StartCard).Where = WH.Played
                 Cards(SecondCard).Where = WH.Played
                 ' PlayingFirst is the computer and NumTricks is 1, not 12, so the computer branch
                 ' of WhoWonTrick runs, followed by MakeMeldWinston.
                 CallPrivate(T, "WhoWonTrick")
                 Assert.Equal("20", T.LblLastMeldW.Text)
                 ' 31 equals the 11 trick points for Ace and Nine, as in the first-round trick
                 ' test, plus the 20 for the marriage.
                 Assert.Equal("31", T.LblGameScoreW.Text)
                 Assert.True(FaceUp(King))
                 Assert.Equal(New Point(60, 140), TheCards(King).Location)
                 Assert.Contains(Pinochle.My.Settings.Rname & " melded Marriage for 20 points.", Log())
             End Sub)
    End Sub

    <Fact>
    Public Sub Job10_TheTwelfthTrickEndsRoundOne()
        OnUi(Sub()
                 Dim Ace As Integer = Pick(Ranks.Ace, Suits.Hearts)
                 Dim Last As Integer = Pick(Ranks.King, Suits.Diamonds)
                 Dim Up As Integer = Pick(Ranks.Ten, Suits.Spades)
                 Dim T As Table = Hand(Suits.Spades, {Ace}, {Pick(Ranks.Nine, Suits.Clubs)}, Up)
                 ' Moves every stock card except the King of Diamonds out of play. That leaves one
                 ' stock card, so winning the twelfth trick takes it and the up card goes to the
                 ' other hand.
                 For N As Integer = 1 To 48
                     If Cards(N).Where = WH.Deck And N <> Last Then Cards(N).Where = WH.Played
                 Next
                 GameStarted = True
                 RoundOne = True
                 PlayingFirst = WH.HandP
                 NumTricks = 11
                 Dim AtRoundTwo As String = ""
                 ' The callback records where the last stock card and the up card went, plus both
                 ' trick labels, at the moment the "Round Two." message appears.
                 Play(Seen, New Queue(Of Integer)({Ace, Last}),
                      Sub(Caption)
                          If Caption <> "Round Two." Then Return
                          AtRoundTwo = Cards(Last).Where.ToString() & " " & Cards(Up).Where.ToString() & " " & T.LblLastTrickP.Text & " " & T.LblTotalTricksP.Text
                          ' Sets the trick count to 23, the count the round-two tests start from.
                          NumTricks = 23
                      End Sub)
                 CallPrivate(T, "Round1")
                 Assert.Equal("Won last trick: " & Pinochle.My.Settings.Pname & " won the last trick and receives the last Stock Card which is King of Diamonds scoring 10 points for the win.", Seen(0))
                 Assert.StartsWith("Round Two.: ", Seen(1))
                 ' The player takes the King and the computer the up card. The 10 is the
                 ' last-trick bonus, and the total of 21 is the 11 for Ace and Nine plus that 10.
                 Assert.Equal("HandP HandR 10 21", AtRoundTwo)
             End Sub)
    End Sub

    <Fact>
    Public Sub Job11_RoundTwoMakesThePlayerFollowSuitAndTheComputerPlays()
        OnUi(Sub()
                 Dim Queen As Integer = Pick(Ranks.Queen, Suits.Hearts)
                 Dim Trump As Integer = Pick(Ranks.Ace, Suits.Spades)
                 Dim T As Table = Hand(Suits.Spades, {Queen, Trump}, {Pick(Ranks.King, Suits.Hearts)}, Pick(Ranks.Ten, Suits.Spades))
                 GameStarted = True
                 RoundTwo = True
                 PlayingFirst = WH.HandR
                 NumTricks = 23
                 ' The trump Ace is offered first and refused because Hearts was led; the Queen of
                 ' Hearts comes next from the queue.
                 Play(Seen, New Queue(Of Integer)({Trump, Queen}))
                 CallPrivate(T, "Round2")
                 Assert.StartsWith("Must play suit led.: ", Seen(0))
                 Assert.Contains(Pinochle.My.Settings.Rname & " played card King of Hearts", Log())
                 Assert.Contains(Pinochle.My.Settings.Pname & " played Queen of Hearts", Log())
                 ' King and Queen of Hearts give the computer 7 points. The computer's King beats
                 ' the player's Queen in the led suit.
                 Assert.Contains(Pinochle.My.Settings.Rname & " won trick with points 7", Log())
                 Assert.StartsWith("You lost that round: ", Seen(1))
             End Sub)
    End Sub

    <Fact>
    Public Sub Job12_ReachingTheTargetWinsTheGameAndCountsIt()
        OnUi(Sub()
                 Dim Ace As Integer = Pick(Ranks.Ace, Suits.Hearts)
                 Dim T As Table = Hand(Suits.Spades, {Ace}, {Pick(Ranks.Nine, Suits.Hearts)}, Pick(Ranks.Ten, Suits.Spades))
                 Dim Won As Integer = Pinochle.My.Settings.NGWP
                 ' 1195 plus the 11 won by Ace over Nine gives 1206, which passes the 1200 target
                 ' and ends the game.
                 TotalScore(0) = 1195
                 GameStarted = True
                 RoundTwo = True
                 PlayingFirst = WH.HandP
                 PlayersTurn = True
                 NumTricks = 23
                 Play(Seen, New Queue(Of Integer)({Ace}))
                 CallPrivate(T, "Round2")
                 Assert.StartsWith("Congratulations: " & Pinochle.My.Settings.Pname & " well done, you won that game with points 1206 against 0", Seen(0))
                 Assert.StartsWith("Pinochle: " & Pinochle.My.Settings.Pname & " would you like to play another game or exit?", Seen(1))
                 ' After the win, the stock is back to 24, the same count a fresh deal shows, and
                 ' the player's games-won setting rises by one.
                 Assert.Equal(24, NumStock)
                 Assert.Equal(Won + 1, Pinochle.My.Settings.NGWP)
             End Sub)
    End Sub

    <Fact>
    Public Sub Job13_SortTheHandBySuitOrByRank()
        OnUi(Sub()
                 Dim Hand4() As Integer = {Pick(Ranks.Ace, Suits.Diamonds), Pick(Ranks.Nine, Suits.Spades), Pick(Ranks.King, Suits.Diamonds), Pick(Ranks.Nine, Suits.Diamonds)}
                 Dim T As Table = Hand(Suits.Clubs, Hand4, {}, Pick(Ranks.Ten, Suits.Clubs))
                 T.CmdSort.Visible = True
                 T.CmdSort.Text = "Sort Suits"
                 Dim Order As Func(Of String) = Function() String.Join(", ", Hand4.OrderBy(Function(N) TheCards(N).Left).Select(Function(N) Cards(N).DisplayName))
                 T.CmdSort.PerformClick()
                 ' Suit order keeps each suit together, ranked upward, with Diamonds before
                 ' Spades: Nine, King, Ace of Diamonds, then the Nine of Spades.
                 Assert.Equal("Nine of Diamonds, King of Diamonds, Ace of Diamonds, Nine of Spades", Order())
                 Assert.Equal("Sort Same", T.CmdSort.Text)
                 T.CmdSort.PerformClick()
                 ' Rank order places equal ranks side by side, so both Nines come first. The
                 ' button text switches between the two modes on each click.
                 Assert.Equal("Nine of Diamonds, Nine of Spades, King of Diamonds, Ace of Diamonds", Order())
                 Assert.Equal("Sort Suits", T.CmdSort.Text)
                 Assert.All(Hand4, Sub(N) Assert.True(FaceUp(N) And TheCards(N).Top = 400))
             End Sub)
    End Sub

    <Fact>
    Public Sub Job14_GameStatisticsShowAndErase()
        OnUi(Sub()
                 Dim T As Table = ReadyTable()
                 Pinochle.My.Settings.NGWP = 3
                 Pinochle.My.Settings.NGWR = 2
                 ' The answers go in order: "OK" closes the statistics, "No" declines the first
                 ' erase so the counts stay, and "Yes" confirms the second.
                 Answer(Seen, "OK", "No", "Yes")
                 T.ShowStatisticsToolStripMenuItem.PerformClick()
                 T.EraseStatisticsToolStripMenuItem.PerformClick()
                 Assert.Equal(3, Pinochle.My.Settings.NGWP)
                 T.EraseStatisticsToolStripMenuItem.PerformClick()
                 Assert.Equal("Game Stats.: " & Pinochle.My.Settings.Pname & " you have won 3 games, against " & Pinochle.My.Settings.Rname & " who has won 2 games ", Seen(0))
                 Assert.StartsWith("Confirm deletion: ", Seen(2))
                 Assert.Equal(0, Pinochle.My.Settings.NGWP)
                 Assert.Equal(0, Pinochle.My.Settings.NGWR)
             End Sub)
    End Sub

    <Fact>
    Public Sub Job15_CardsPlayedShowsTheLog()
        OnUi(Sub()
                 Dim Ace As Integer = Pick(Ranks.Ace, Suits.Hearts)
                 Dim T As Table = Hand(Suits.Spades, {Ace}, {}, Pick(Ranks.Ten, Suits.Spades))
                 CallPrivate(T, "PlayCardP", Ace)
                 Dim Shown As String = ""
                 Every(Function()
                           If Not Forms.EventsList.Visible Then Return False
                           Shown = Forms.EventsList.RTBEvents.Text
                           Forms.EventsList.CmdClose.PerformClick()
                           Return True
                       End Function)
                 T.ViewCardsPlayedToolStripMenuItem.PerformClick()
                 Assert.Contains(Pinochle.My.Settings.Pname & " played Ace of Hearts", Shown)
             End Sub)
    End Sub

    <Fact>
    Public Sub Job16_AboutShowsNameAndVersion()
        OnUi(Sub()
                 Dim Shown As String = ""
                 Every(Function()
                           Dim Box As AboutBox1 = Forms.AboutBox1
                           If Not Box.Visible Then Return False
                           Shown = Box.LabelProductName.Text & " " & Box.LabelVersion.Text
                           Box.OKButton.PerformClick()
                           Return True
                       End Function)
                 ReadyTable().AboutToolStripMenuItem.PerformClick()
                 Dim Info As ApplicationServices.AssemblyInfo = Pinochle.My.Application.Info
                 Assert.Equal(Info.ProductName & " Version " & Info.Version.ToString(), Shown)
             End Sub)
    End Sub

    <Fact>
    Public Sub Job17_LeavingTheTableAsksAndNoKeepsTheGame()
        OnUi(Sub()
                 Dim T As Table = ReadyTable()
                 ' Three "No" answers are prepared, but only two prompts are expected, one from
                 ' the Exit menu and one from closing the window.
                 Answer(Seen, "No", "No", "No")
                 T.ExitToolStripMenuItem.PerformClick()
                 Assert.Equal(1, Seen.Count)
                 ' Refusing the prompt on Close must cancel it, so the table stays visible.
                 T.Close()
                 Assert.True(T.Visible)
                 Assert.Equal(2, Seen.Count)
                 Assert.All(Seen, Sub(S) Assert.Equal("Pinochle: " & Pinochle.My.Settings.Pname & " are you quite sure you want to leave the game?", S))
             End Sub)
    End Sub

    <Fact>
    Public Sub Job18_ACardThatCannotBePlayedOnlyGetsATip()
        OnUi(Sub()
                 Dim Stock As Integer = Pick(Ranks.Ace, Suits.Clubs)
                 Dim Theirs As Integer = Pick(Ranks.Ace, Suits.Hearts)
                 Dim Up As Integer = Pick(Ranks.Ten, Suits.Spades)
                 Dim T As Table = Hand(Suits.Spades, {Pick(Ranks.King, Suits.Hearts)}, {Theirs}, Up)
                 GameStarted = True
                 RoundOne = True
                 PlayersTurn = True
                 NumTricks = 1
                 ' Clicks the stock card, the opponent's card and the up card in turn. Each one
                 ' only gets a tooltip.
                 For Each N As Integer In {Stock, Theirs, Up}
                     ClickOn(TheCards(N))
                 Next
                 Assert.Equal(" card will be delivered automatically after each trick.", T.ToolTip1.GetToolTip(TheCards(Stock)))
                 Assert.Equal(" tut, tut, this is your opponent's card.", T.ToolTip1.GetToolTip(TheCards(Theirs)))
                 Assert.Equal(" this is the up card and can only be swapped at melding time.", T.ToolTip1.GetToolTip(TheCards(Up)))
                 Assert.True(PlayersTurn)
                 ' None of those clicks plays a card: no card is played and it is still the
                 ' player's turn.
                 Assert.Equal(0, Held(WH.Played))
             End Sub)
    End Sub
End Class
