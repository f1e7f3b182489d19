Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading
Imports Pinochle

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs each test's body on one thread, as the program runs on one, so that the forms' default
''' instances and the shared game state belong together; and drives the program as a player does,
''' from a WinForms timer that ticks while the program waits in a modal box or a DoEvents loop.
''' </summary>
Friend Module TestSupport
    Private ReadOnly Work As New BlockingCollection(Of Action)
    Private ReadOnly Worker As Thread = StartWorker()
    ' A failure inside a timer's step, shown by OnUi once the body is back.
    Private Failure As ExceptionDispatchInfo
    ' The timers of the running test, stopped when it ends.
    Private ReadOnly Timers As New List(Of Windows.Forms.Timer)

    Private Function StartWorker() As Thread
        Dim T As New Thread(Sub()
                                Application.SetUnhandledExceptionMode(UnhandledExceptionMode.ThrowException)
                                For Each A As Action In Work.GetConsumingEnumerable()
                                    A()
                                Next
                            End Sub)
        T.IsBackground = True
        T.SetApartmentState(ApartmentState.STA)
        T.Start()
        Return T
    End Function

    Private Stuck As Boolean

    ''' <summary>
    ''' Runs Body on the test thread and shows its failure, or the first failure of a timer's step.
    ''' A body left waiting after a failure keeps the thread, so later tests fail at once.
    ''' </summary>
    ' What the program waits in, for a test that did not come back.
    Private Function Waiting() As String
        Dim Shown As String = ""
        For Each F As Form In Application.OpenForms
            If F.Visible Then Shown &= F.Name & " [" & F.Text & "] "
        Next
        Return Shown & String.Format("PlayersTurn={0} GameStarted={1} RoundOne={2} RoundTwo={3} NumTricks={4} PlayerMelding={5}", PlayersTurn, GameStarted, RoundOne, RoundTwo, NumTricks, PlayerMelding)
    End Function

    Friend Sub OnUi(ByVal Body As Action)
        If Stuck Then Throw New InvalidOperationException("an earlier test left the program waiting")
        Failure = Nothing
        Dim Done As New ManualResetEventSlim()
        Work.Add(Sub()
                     Try
                         Body()
                     Catch Ex As Exception
                         If Failure Is Nothing Then Failure = ExceptionDispatchInfo.Capture(If(TypeOf Ex Is TargetInvocationException, Ex.InnerException, Ex))
                     Finally
                         For Each T As Windows.Forms.Timer In Timers
                             T.Dispose()
                         Next
                         Timers.Clear()
                         Done.Set()
                     End Try
                 End Sub)
        Dim Waited As Integer = 0
        Do Until Done.Wait(100) OrElse Failure IsNot Nothing
            Waited += 100
            If Waited > 180000 Then Failure = ExceptionDispatchInfo.Capture(New TimeoutException("the program did not come back: " & Waiting()))
        Loop
        Stuck = Not Done.IsSet
        If Failure IsNot Nothing Then Failure.Throw()
    End Sub

    ''' <summary>
    ''' Runs Body with the table's leave prompt taken off, so that closing or hiding the table (and
    ''' Application.Exit) does not ask; a Yes there would run End and stop the test run.
    ''' </summary>
    Friend Sub WithoutLeavePrompt(ByVal Body As Action)
        Dim T As Table = Forms.Table
        Dim Prompt As FormClosingEventHandler = CType([Delegate].CreateDelegate(GetType(FormClosingEventHandler), T,
            GetType(Table).GetMethod("Table_FormClosing", BindingFlags.Instance Or BindingFlags.NonPublic)), FormClosingEventHandler)
        RemoveHandler T.FormClosing, Prompt
        Try
            Body()
        Finally
            AddHandler T.FormClosing, Prompt
        End Try
    End Sub

    Friend ReadOnly Property Forms As Pinochle.My.MyProject.MyForms
        Get
            Return Pinochle.My.MyProject.Forms
        End Get
    End Property

    Friend Function CallPrivate(ByVal Target As Object, ByVal Name As String, ByVal ParamArray Args() As Object) As Object
        Return Target.GetType().GetMethod(Name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(Target, Args)
    End Function

    ''' <summary>
    ''' A click on a control, as the mouse gives it.
    ''' </summary>
    Friend Sub ClickOn(ByVal Target As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Target, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Calls [Step] on every tick until it returns True.
    ''' </summary>
    Friend Function Every(ByVal [Step] As Func(Of Boolean)) As Windows.Forms.Timer
        Dim T As New Windows.Forms.Timer With {.Interval = 20}
        Timers.Add(T)
        AddHandler T.Tick, Sub()
                               T.Stop()
                               Try
                                   If Not [Step]() Then T.Start()
                               Catch Ex As Exception
                                   Failure = ExceptionDispatchInfo.Capture(Ex)
                               End Try
                           End Sub
        T.Start()
        Return T
    End Function

    ''' <summary>
    ''' The message box now open, if any: Mono's MessageBox is a form of its own.
    ''' </summary>
    Friend Function OpenBox() As Form
        For Each F As Form In Application.OpenForms
            If F.GetType().Name = "MessageBoxForm" AndAlso F.Visible Then Return F
        Next
        Return Nothing
    End Function

    Private Function Describe(ByVal Box As Form) As String
        Return Box.Text & ": " & CStr(Box.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(Box))
    End Function

    Private Sub Press(ByVal Box As Form, ByVal ParamArray Choices() As String)
        For Each Choice As String In Choices
            For Each C As Control In Box.Controls
                If TypeOf C Is Button AndAlso C.Text.Replace("&", "") = Choice Then
                    CType(C, Button).PerformClick()
                    Return
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Answers the boxes as they open with Choices in turn ("OK", "Yes", "No"), keeping each
    ''' one's caption and message in Seen as "caption: message".
    ''' </summary>
    Friend Sub Answer(ByVal Seen As List(Of String), ByVal ParamArray Choices() As String)
        Dim Left As New Queue(Of String)(Choices)
        Dim Last As Form = Nothing
        Every(Function()
                  Dim Box As Form = OpenBox()
                  If Box Is Nothing OrElse Box Is Last Then Return False
                  Last = Box
                  Seen.Add(Describe(Box))
                  Press(Box, Left.Dequeue())
                  Return Left.Count = 0
              End Function)
    End Sub

    ''' <summary>
    ''' Whether the program waits for the player's card: the innermost of its routines on the stack is
    ''' Round1's or Round2's loop round Application.DoEvents, with no box or dialog opened above it.
    ''' </summary>
    Friend Function WaitingForACard() As Boolean
        For Each Frame As StackFrame In New StackTrace().GetFrames()
            Dim Method As MethodBase = Frame.GetMethod()
            If Method.Name = "ShowDialog" OrElse Method.DeclaringType Is GetType(MessageBox) Then Return False
            If Method.DeclaringType.Assembly Is GetType(Table).Assembly Then Return PlayersTurn AndAlso (Method.Name = "Round1" OrElse Method.Name = "Round2")
        Next
        Return False
    End Function

    ''' <summary>
    ''' Plays as the player while the program waits: every box is kept in Seen, handed to OnBox and
    ''' answered Yes or OK, the meld dialog is cancelled, and when the program waits for the player's
    ''' card the next card of Clicks is clicked. With no clicks left the game is stopped at that wait,
    ''' after which the program looks whether the game has stopped.
    ''' </summary>
    Friend Sub Play(ByVal Seen As List(Of String), ByVal Clicks As Queue(Of Integer), Optional ByVal OnBox As Action(Of String) = Nothing)
        Dim Last As Form = Nothing
        Every(Function()
                  Dim Box As Form = OpenBox()
                  If Box IsNot Nothing AndAlso Box IsNot Last Then
                      Last = Box
                      Seen.Add(Describe(Box))
                      If OnBox IsNot Nothing Then OnBox(Box.Text)
                      Press(Box, "Yes", "OK")
                  End If
                  Return False
              End Function)
        Every(Function()
                  If Forms.MeldDeclarations.Visible Then Forms.MeldDeclarations.Button1.PerformClick()
                  If Not WaitingForACard() Then Return False
                  If Clicks.Count > 0 Then
                      ClickOn(TheCards(Clicks.Dequeue()))
                      Return False
                  End If
                  GameStarted = False
                  PlayersTurn = False
                  Return True
              End Function)
    End Sub

    ''' <summary>
    ''' A new start screen, as the program starts with.
    ''' </summary>
    Friend Function StartScreen() As PinochleStartForm
        Forms.PinochleStartForm = Nothing
        Return Forms.PinochleStartForm
    End Function

    ''' <summary>
    ''' The table as New Game opens it, with sound, animation and waits off.
    ''' </summary>
    Friend Function ReadyTable() As Table
        Pinochle.My.Settings.Sound = False
        Pinochle.My.Settings.Animation = False
        Pinochle.My.Settings.Speed = 0
        Dim T As Table = Forms.Table
        If Not T.Visible Then T.Show()
        DelayMS = 0
        Return T
    End Function

    ''' <summary>
    ''' The number of the card of that rank and suit (Copy 1 for the second of the pair).
    ''' </summary>
    Friend Function Pick(ByVal Rank As Ranks, ByVal Suit As Suits, Optional ByVal Copy As Integer = 0) As Integer
        If Cards(1).DisplayName Is Nothing Then ReadyTable()
        For N As Integer = 1 To 48
            If Cards(N).Rank = Rank AndAlso Cards(N).TheSuit = Suit Then
                If Copy = 0 Then Return N
                Copy -= 1
            End If
        Next
        Return 0
    End Function

    ''' <summary>
    ''' A new game's hand on the table: trumps, the player's and the computer's cards and the up card,
    ''' the rest in the stock, an empty log; returns the table.
    ''' </summary>
    Friend Function Hand(ByVal Trump As Suits, ByVal Player() As Integer, ByVal Computer() As Integer, ByVal Up As Integer) As Table
        Dim T As Table = ReadyTable()
        GameStarted = False
        ClearIt()
        Trumps = Trump
        For Each N As Integer In Player
            Cards(N).Where = WH.HandP
        Next
        For Each N As Integer In Computer
            Cards(N).Where = WH.HandR
        Next
        UpCard = Up
        Cards(Up).Where = WH.TheTrump
        Forms.EventsList.RTBEvents.Clear()
        Return T
    End Function

    Friend Function Held(ByVal Who As WH) As Integer
        Return Cards.Count(Function(C) C.Where = Who)
    End Function

    Friend Function FaceUp(ByVal N As Integer) As Boolean
        Return TheCards(N).Image Is Cards(N).CardImage
    End Function

    Friend Function Log() As String
        Return Forms.EventsList.RTBEvents.Text
    End Function
End Module
