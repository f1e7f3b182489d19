''' <summary>
''' Help window whose only code closes it when CmdClose is clicked.
''' </summary>
Public Class Help1

    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub
End Class
