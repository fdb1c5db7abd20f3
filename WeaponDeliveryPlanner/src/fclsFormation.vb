''' <summary>
''' Picks the formation of one flight-plan row; blnSetAll applies it to every row.
''' </summary>
Public Class fclsFormation

    Public Formation As String
    Public blnSetAll As Boolean

    Private L As New F4Utils.CampLib

    Private Sub fclsFormation_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        For i As Integer = 0 To 7
            cboFormation.Items.Add(L.FormationString(i))
        Next
        cboFormation.SelectedItem = Trim(Formation)
        If cboFormation.SelectedIndex = -1 Then cboFormation.SelectedIndex = 0
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Formation = cboFormation.Text
        blnSetAll = chbSetAll.Checked
        DialogResult = DialogResult.OK
    End Sub

End Class
