Imports System.Reflection
Imports Pinochle

''' <summary>
''' One test for each job of the program, driven as a player runs it.
''' </summary>
Public Class JobTests
    <Fact>
    Public Sub Job01_StartShowsTheStartScreen()
        OnUi(Sub()
                 Dim App As New Pinochle.My.MyApplication()
                 CallPrivate(App, "OnCreateMainForm")
                 Dim Start As Form = CType(App.GetType().GetProperty("MainForm", BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(App), Form)
                 Assert.Same(Forms.PinochleStartForm, Start)
                 Start.Show()
                 Dim Screen As PinochleStartForm = Forms.PinochleStartForm
                 For Each B As Button In {Screen.NewGame, Screen.EBOptions, Screen.Button1, Screen.EBExit}
                     Assert.True(B.Visible)
                 Next
                 Start.Hide()
             End Sub)
    End Sub

    <Fact>
    Public Sub Job05_NewGameOpensTheTable()
        OnUi(Sub()
                 Forms.Table = Nothing
                 Dim Checked As Boolean = False
                 Every(Function()
                           Dim T As Table = Forms.Table
                           If Not T.Visible Then Return False
                           Assert.Equal("Un-Registered copy of Pinochle.", T.Text)
                           Assert.Equal(Pinochle.My.Settings.Pname, T.LblPlayer.Text)
                           Assert.Equal(Pinochle.My.Settings.Rname, T.LblOpponent.Text)
                           Assert.Equal("Target: 1200", T.ToolStripTarget.Text)
                           For N As Integer = 1 To 48
                               Assert.Equal(WH.Deck, Cards(N).Where)
                               Assert.NotSame(Cards(N).CardImage, TheCards(N).Image)
                               Assert.Same(T, TheCards(N).Parent)
                           Next
                           Checked = True
                           T.Hide()
                           Return True
                       End Function)
                 Forms.PinochleStartForm.Show()
                 WithoutLeavePrompt(Sub() Forms.PinochleStartForm.NewGame.PerformClick())
                 Assert.True(Checked)
                 Assert.False(Forms.PinochleStartForm.Visible)
             End Sub)
    End Sub
End Class
