''' <summary>
''' Displays the North and East strings and a number spinner; Nr must be set before Load and tracks
''' the spinner afterwards.
''' </summary>
Public Class fclsAptToStpt
    Public North As String
    Public East As String
    Public Nr As Integer
    Private Sub fclsAptToStpt_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.lblNorth.Text = "N   " & Me.North
        Me.lblEast.Text = "E " & Me.East
        ' Throws if Nr lies outside the spinner's Minimum–Maximum range.
        Me.numStpt.Value = Me.Nr
    End Sub

    Private Sub numStpt_ValueChanged(sender As Object, e As EventArgs) Handles numStpt.ValueChanged
        Me.Nr = CInt(Me.numStpt.Value)
    End Sub
End Class
