''' <summary>
''' Start menu form that sends the player to the game table, options, help or exit; clicking the
''' new-game button or pressing Enter on it both hide this form and show the table modally.
''' </summary>
Public Class PinochleStartForm

    Private Sub HelpBtn_Click(sender As Object, e As EventArgs)

        Help1.ShowDialog()
    End Sub

    Private Sub EBNewGame_Click(sender As Object, e As EventArgs) Handles NewGame.Click
        'Start 'New' Game----Table form
        Using MainForm As New Table
            ' Hidden first so only the table shows while it runs modally.
            Me.Hide()
            Table.ShowDialog()
            Table.BringToFront()
        End Using
    End Sub

    Private Sub EBOptions_Click(sender As Object, e As EventArgs) Handles EBOptions.Click
        'Open Options
        Options.ShowDialog()
    End Sub

    Private Sub EBExit_Click(sender As Object, e As EventArgs) Handles EBExit.Click
        Application.Exit()
    End Sub

    Private Sub NewGame_KeyDown(sender As Object, e As KeyEventArgs) Handles NewGame.KeyDown
        If e.KeyCode = Keys.Enter Then
            Using MainForm As New Table
                Me.Hide()
                Table.ShowDialog()
                Table.BringToFront()
            End Using
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Modeless, unlike HelpBtn_Click, so help stays open beside this menu.
        Help1.Show()
    End Sub
End Class
