Partial Public Class fclsFed

    ''' <summary>
    ''' Sets ObjDeltaRow to the row of fclsMain.ObjectiveDeltaTable that belongs to the shown
    ''' objective (same VU_ID), or -1 when the objective has no delta entry.
    ''' </summary>
    Private Sub FindObjDeltaRow()
        ObjDeltaRow = -1
        Dim Id = fclsMain.ObjectiveTable(SelObjective).id
        For I As Integer = 0 To fclsMain.ObjectiveDeltaTable.Length - 1
            If fclsMain.ObjectiveDeltaTable(I) Is Nothing Then Continue For
            If fclsMain.ObjectiveDeltaTable(I).id.num_ = Id.num_ AndAlso fclsMain.ObjectiveDeltaTable(I).id.creator_ = Id.creator_ Then
                ObjDeltaRow = I
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Apply: when the chosen target building is a runway piece that the objective deltas show as
    ''' destroyed (cratered), tells the user before the choice goes back to the caller.
    ''' </summary>
    Private Sub CheckRwyCrater()
        If Not SelectTgt Or ObjDeltaRow = -1 Then Exit Sub
        If TgtBld < 0 Or TgtBld >= fclsMain.ObjectDataEntries(SelObj).Features Then Exit Sub
        Dim Nr As Integer = fclsMain.FeatureEntryDataTable(fclsMain.ObjectDataEntries(SelObj).FirstFeature + TgtBld).Index
        Dim ci = fclsMain.classTableEntries(Nr).vuClassData.classInfo_
        If L.TypeToString(ci(0), ci(1), ci(2)) = "Runway" AndAlso GetFeatureStatus(TgtBld) = 3 Then
            MessageBox.Show("The selected runway is already cratered (destroyed).", "Target", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

End Class
