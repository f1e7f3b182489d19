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
                         Done.Set()
                     End Try
                 End Sub)
        Dim Waited As Integer = 0
        Do Until Done.Wait(100) OrElse Failure IsNot Nothing
            Waited += 100
            If Waited > 180000 Then Failure = ExceptionDispatchInfo.Capture(New TimeoutException("the program did not come back"))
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

    ''' <summary>
    ''' Answers the boxes as they open with Choices in turn ("OK", "Yes", "No"), keeping each
    ''' one's caption and message in Seen as "caption: message".
    ''' </summary>
    Friend Function Answer(ByVal Seen As List(Of String), ByVal ParamArray Choices() As String) As Windows.Forms.Timer
        Dim Left As New Queue(Of String)(Choices)
        Dim Last As Form = Nothing
        Return Every(Function()
                         Dim Box As Form = OpenBox()
                         If Box Is Nothing OrElse Box Is Last Then Return False
                         Last = Box
                         Seen.Add(Box.Text & ": " & CStr(Box.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(Box)))
                         Dim Choice As String = Left.Dequeue()
                         For Each C As Control In Box.Controls
                             If TypeOf C Is Button AndAlso C.Text.Replace("&", "") = Choice Then CType(C, Button).PerformClick()
                         Next
                         Return Left.Count = 0
                     End Function)
    End Function
End Module
