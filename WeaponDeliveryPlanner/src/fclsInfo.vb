''' <summary>
''' Shows the text set in infoText before ShowDialog.
''' </summary>
Public Class fclsInfo

    Public Property infoText As String

    Private Sub fclsInfo_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        lblInfo.Text = infoText
    End Sub

End Class
