''' <summary>
''' Picks an objective (SelObjective, its row in ObjectiveTable) and a building of it (TgtBld).
''' </summary>
Public Class fclsTargetSelection

    Public SelObjective As Integer = -1
    Public TgtBld As Integer

    Private Sub fclsTargetSelection_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If fclsMain.ObjectiveTable Is Nothing Then Exit Sub
        For i As Integer = 0 To fclsMain.ObjectiveTable.Length - 1
            lsbObjective.Items.Add(fclsMain.GetObjName(fclsMain.ObjectiveTable(i).id))
        Next
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If lsbObjective.SelectedIndex = -1 Then Exit Sub
        SelObjective = lsbObjective.SelectedIndex
        TgtBld = CInt(numBuilding.Value)
        DialogResult = DialogResult.OK
    End Sub

End Class
