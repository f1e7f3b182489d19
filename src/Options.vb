Public Class Options

    ''' <summary>
    ''' Opens showing the saved settings. A speed other than 50, 250 or 500 checks no speed button.
    ''' </summary>
    Private Sub Options_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        RadioButtonAllSounds.Checked = My.Settings.Sound
        RadioButtonNoSound.Checked = Not My.Settings.Sound
        RadiobuttonAniOn.Checked = My.Settings.Animation
        RadioButtonAniOff.Checked = Not My.Settings.Animation
        RadioButtonFast.Checked = My.Settings.Speed = 50
        RadioButtonMedium.Checked = My.Settings.Speed = 250
        RadioButtonSlow.Checked = My.Settings.Speed = 500
    End Sub

    ' Each choice is saved at once.
    Private Sub RadioButtonAllSounds_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButtonAllSounds.CheckedChanged
        My.Settings.Sound = RadioButtonAllSounds.Checked
        My.Settings.Save()
    End Sub

    Private Sub RadiobuttonAniOn_CheckedChanged(sender As Object, e As EventArgs) Handles RadiobuttonAniOn.CheckedChanged
        My.Settings.Animation = RadiobuttonAniOn.Checked
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Each speed button's Tag holds its delay in milliseconds.
    ''' </summary>
    Private Sub Speed_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButtonFast.CheckedChanged, RadioButtonMedium.CheckedChanged, RadioButtonSlow.CheckedChanged
        If sender.Checked Then
            My.Settings.Speed = CInt(sender.Tag)
            My.Settings.Save()
        End If
    End Sub

    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub
End Class
