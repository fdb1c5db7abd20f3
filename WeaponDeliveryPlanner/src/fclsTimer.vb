''' <summary>
''' Asks to start the 3-minute countdown (Yes); blnClose closes WDP when it runs out.
''' </summary>
Public Class fclsTimer

    Public blnClose As Boolean

    Private Sub btnStart_Click(sender As Object, e As EventArgs) Handles btnStart.Click
        blnClose = chbClose.Checked
    End Sub

End Class
