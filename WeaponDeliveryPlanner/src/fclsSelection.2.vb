Option Strict On

Partial Public Class fclsSelection

  ''' <summary>
  ''' Builds the ATO tree: a root per team that owns packages, under it a node per package (Text from
  ''' PackageString, Tag = package number) and under that a node per flight of the package
  ''' (Name = "num/creator" of the flight id, read back by the node click).
  ''' </summary>
  Sub FillNodes()
    tvwSelection.BeginUpdate()
    tvwSelection.Nodes.Clear()
    For Team As Integer = 1 To 7
      Dim Root As TreeNode = Nothing
      For p As Integer = 0 To fclsMain.PackageNR - 1
        If fclsMain.PackageTable(p).owner <> Team Then Continue For
        If Root Is Nothing Then Root = tvwSelection.Nodes.Add(L.FixName(fclsMain.TeamBasicInfoTable(Team).teamName.ToCharArray()))
        Dim PackNode As TreeNode = Root.Nodes.Add(PackageString(p))
        PackNode.Tag = CStr(fclsMain.PackageTable(p).campId)
        For f As Integer = 0 To fclsMain.FlightNR - 1
          With fclsMain.FlightTable(f)
            If .package.num_ = fclsMain.PackageTable(p).id.num_ AndAlso .package.creator_ = fclsMain.PackageTable(p).id.creator_ Then
              Dim FltNr As Integer = fclsMain.GetFlightNr(.id)
              Dim FltNode As TreeNode = PackNode.Nodes.Add(fclsMain.CallsignTable(.callsign_id).Name & CStr(.callsign_num) & _
                                                           " " & fclsMain.GetFlightVehName(FltNr))
              FltNode.Name = CStr(.id.num_) & "/" & CStr(.id.creator_)
            End If
          End With
        Next
      Next
    Next
    tvwSelection.EndUpdate()
  End Sub

End Class
