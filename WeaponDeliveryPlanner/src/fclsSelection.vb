' Shows a country-grouped tree of packages and their flights and lets the user pick one flight,
' whose ID and index are then stored on fclsMain for the rest of the program. On load it sets the
' title and current campaign time and asks for a side if none is set. With no flights it calls
' fclsMain.SAMsNew and closes; otherwise it fills the tree. Clicking a named node parses it into a
' VU_ID and closes the form with OK, while FindPackage searches one country's packages by number.
' PackageString and GetFlightTarget build the dotted one-line package summary from fclsMain's
' package, flight, unit and objective tables.
Option Strict On

Imports System.IO

Imports BMSUtils.F4Structs

Public Class fclsSelection

  Dim Pack As Integer
  Dim L As New F4Utils.CampLib()

  Dim blnFlightCheck As Boolean = False

  Private Sub fclsSelection_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    Text = "Selection: " + Path.GetFileName(fclsMain.teFile)
    SetToolTips()

    btnFind.Enabled = False
    txtPackage.Enabled = False
    ' Reads entry 0 of campaignTable, so the campaign table must hold at least one entry before
    ' this form opens.
    lblCurrTime.Text = "Current Time: " + L.GetTimeDay(fclsMain.campaignTable(0).currentTime)

#If Not MAP_EDIT Then
    'Only when we have no side going in, ask and set it
    If fclsMain.side = -1 Then
      ' Shown only while fclsMain.side is -1, and the chosen side is copied back so later openings
      ' skip this dialog.
      Dim frm As New fclsSide()
      frm.ShowDialog()
      fclsMain.side = frm.side
      frm.Dispose()

      GC.Collect()
    End If

    'This will get SAMS
    fclsMain.SelTeam = fclsMain.side

    'Try the refresh for graphics
    Refresh()
#End If

    ' With no flights there is nothing to list. Close is called from inside Load, so the
    ' expand/collapse code below still runs against an empty tree.
    If fclsMain.FlightNR = 0 Then
      fclsMain.SAMsNew()
      Me.Close()
    Else
      FillNodes()
    End If

    'Get ATO expand state and set the expand all button
    If fclsMain.AtoExp Then
      tvwSelection.ExpandAll()
      ' The count check keeps Nodes(0) from throwing when the tree is empty.
      If tvwSelection.Nodes.Count > 0 Then tvwSelection.SelectedNode = tvwSelection.Nodes(0)
    Else
      tvwSelection.CollapseAll()
    End If

  End Sub


  Sub SetToolTips()

    ttpInfo.SetToolTip(btnAtoTargetList, "This will give you an list of all the targets currently being targeted." & vbCrLf &
                                         "For infomation only!")
  End Sub


  Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click

    If IsNumeric(txtPackage.Text) Then
      FindPackage()
    Else
      MessageBox.Show("This is not a correct Package number, try again")
      txtPackage.Focus()
      Exit Sub
    End If

  End Sub

  Private Sub btnExpand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExpand.Click
    tvwSelection.ExpandAll()

    ' Selecting Nodes(0) needs at least one root node in the tree.
    tvwSelection.SelectedNode = tvwSelection.Nodes(0)

    ' AtoExp is kept on fclsMain so the next time the form loads it restores this expanded state.
    fclsMain.AtoExp = True
  End Sub


  Private Sub btnCollapseAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCollapseAll.Click
    tvwSelection.CollapseAll()

    fclsMain.AtoExp = False
  End Sub

  Private Sub btnAtoTargetList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAtoTargetList.Click
    Dim frm As New fclsAtoTargetList()
    frm.ShowDialog()
    frm.Dispose()
  End Sub

  Private Sub tvwSelection_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvwSelection.NodeMouseClick
    ' The node under the mouse is selected first, so its Name can be read below.
    tvwSelection.SelectedNode = tvwSelection.GetNodeAt(e.X, e.Y)
    Dim strSpot As String = tvwSelection.SelectedNode.Name
    Dim IDSeq As VU_ID

    ' Nodes with an empty Name are ignored and the form stays open.
    If strSpot <> "" Then
      ' Name holds "num/creator". For "1234/5", k is 4, Mid(…,1,4) gives "1234", and Mid starting
      ' at k+2 = 6 skips the slash and gives "5".
      Dim k As Integer = strSpot.IndexOf("/")
      IDSeq.num_ = CUInt(Mid(strSpot, 1, k))
      IDSeq.creator_ = CUInt(Mid(strSpot, k + 2, strSpot.Length))

      'Try finding the flight nr
      fclsMain.SelFlightID = IDSeq 'So later we can search for mission handeling ID
      ' SelFlightNr is the flight's index, found from the ID just stored.
      fclsMain.SelFlightNr = fclsMain.GetFlightNr(fclsMain.SelFlightID)

      ' The loadout button on the performance control is enabled only when IsF16 accepts the
      ' selected flight's vehicle.
      If Not fclsMain.cntDataCard.IsF16(fclsMain.GetFlightVehId(fclsMain.SelFlightNr)) Then
        fclsMain.cntPerformance.btnLoadout.Enabled = False
      Else
        fclsMain.cntPerformance.btnLoadout.Enabled = True
      End If

      ' Setting DialogResult to OK tells the caller that a flight was chosen.
      DialogResult = DialogResult.OK
      Close()
    End If
  End Sub


  Private Sub txtPackage_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPackage.KeyDown

    ' Enter runs the same validation and search as the Find button.
    If e.KeyCode = Keys.Return Then
      If IsNumeric(txtPackage.Text) Then
        FindPackage()
      Else
        MessageBox.Show("This is not a correct Package number, try again")
        txtPackage.Focus()
      End If
    End If
  End Sub

  Private Sub DebugIt()
    Dim PNr As Integer

    For x As Integer = 0 To fclsMain.PackageNR - 1
    Next

    Dim PNum As String = CStr(fclsMain.PackageTable(PNr).campId)

    Dim tmp3 As Integer

    For y As Integer = 0 To fclsMain.FlightNR - 1

      tmp3 = fclsMain.GetFlightNr(fclsMain.FlightTable(y).id)
      Dim Vehid As String = fclsMain.GetFlightVehName(tmp3)
      Dim FlightP As VU_ID = fclsMain.FlightTable(y).package
      Dim Creator, Number As String


      Number = CStr(fclsMain.FlightTable(y).package.num_)
      Creator = CStr(fclsMain.FlightTable(y).package.creator_)
      Dim Tmp As String = "num " & Number & " Creator " & Creator
    Next
  End Sub

  Private Sub FindPackage()
    Dim PackageFind As Integer
    Dim NodePackage As Integer
    Dim TempI As Integer
    Dim Gevonden As Boolean = False
    Dim NewNode As String = ""
    Dim nodes As TreeNodeCollection

    ' The text passed IsNumeric before this call, so CInt converts it.
    PackageFind = CInt(txtPackage.Text)
    'Set Country (tree top node)

    If tvwSelection.SelectedNode Is Nothing Then
      SetCountry()
    Else
      ' Walks up from any selected package or flight to its root, so the search always covers a
      ' whole country.
      Do While tvwSelection.SelectedNode.Parent IsNot Nothing
        tvwSelection.SelectedNode = tvwSelection.SelectedNode.Parent
      Loop
    End If


    ' The root node of the current selection is used, or the first root node that has children
    ' when nothing is selected. Only that country's packages are searched.
    TempI = tvwSelection.SelectedNode.Nodes.Count
    nodes = tvwSelection.SelectedNode.Nodes

    For x As Integer = 0 To TempI - 1 'Get PackageName
      NewNode = nodes(x).Text
      ' Each package node's Tag must be a String holding the package number; DirectCast fails on
      ' any other type.
      NodePackage = CInt(DirectCast(nodes(x).Tag, String))

      If PackageFind = NodePackage Then
        Gevonden = True
        Exit For
      End If
    Next

    If Gevonden Then
      For x As Integer = 0 To TempI - 1 'Get PackageName
        ' The match is found again by its Text, so if two packages share a text, the first one is
        ' chosen.
        If tvwSelection.SelectedNode.Nodes(x).Text = NewNode Then
          tvwSelection.SelectedNode = tvwSelection.SelectedNode.Nodes(x)
          ' EnsureVisible on the package's first child expands and scrolls to its flights; the
          ' package needs at least one child.
          tvwSelection.SelectedNode.Nodes(0).EnsureVisible()
          Exit For
        End If
      Next
      Exit Sub
    End If

    ' Reached only when no package under the chosen root has the requested number.
    MessageBox.Show("Package: " & CStr(PackageFind) & " not found in this country." & vbCrLf & "Select the correct country and try again.")
  End Sub

  Private Sub SetCountry()

    ' Stops at the first root that has children. If none has children, the last root stays
    ' selected. If the tree is empty, SelectedNode stays Nothing.
    For Each TreeRoot As TreeNode In tvwSelection.Nodes
      tvwSelection.SelectedNode = TreeRoot
      Dim CountryTemp As String = tvwSelection.SelectedNode.Text
      If TreeRoot.Nodes.Count > 0 Then
        tvwSelection.SelectedNode = TreeRoot
        Exit For
      End If
    Next

  End Sub

  ''' <summary>
  ''' Builds the package line by measuring lblPackageName, so it relies on the label's width
  ''' following its text. Dots pad the mission name out to about 90 and the takeoff time out to
  ''' about 165.
  ''' </summary>
  Private Function PackageString(ByVal PackNr As Integer) As String
    Dim R As String = ""
    Dim PackageN As String, Takeoff As String
    Dim MissionName As String
    Dim TargetName As String

    Dim PackageId As String = CStr(fclsMain.PackageTable(PackNr).campId)
    ' The package's important flight supplies the mission and the departure time of its first
    ' waypoint.
    Dim ImpFlgt As Integer = fclsMain.GetImportantFlight(PackNr)
    Dim FightMiss As Integer = fclsMain.FlightTable(ImpFlgt).mission
    'Get MissionName
    MissionName = fclsMain.GetMissionName(FightMiss)

    Takeoff = "Takeoff: " & L.GetTime(fclsMain.FlightTable(ImpFlgt).waypoints(0).Depart)

    PackageN = "Package " & PackageId & "..."
    lblPackageName.Text = PackageN
    R = PackageN
    Dim NrSp As Integer
    ' If the label is 60 wide, NrSp = CInt(30/3) = 10, and the inclusive loop adds 11 dots. A
    ' negative NrSp adds none.
    NrSp = CInt((90 - lblPackageName.Width) / 3)
    For x As Integer = 0 To NrSp
      R &= "."
    Next

    R &= MissionName & "..."
    lblPackageName.Text = R
    ' The second width is measured on the whole text so far, including the mission name.
    NrSp = CInt((165 - lblPackageName.Width) / 3)
    For x As Integer = 0 To NrSp
      R &= "."
    Next

    R &= Takeoff

    'Add target type heading and target name, leave blank if no ATO target
    TargetName = GetFlightTarget(ImpFlgt)
    R &= TargetName

    Return R
  End Function

  ''' <summary>
  ''' Uses the first waypoint with a non-zero target number and an Action of 9 or more. It tries an
  ''' objective first, then a unit. It returns an empty string when neither resolves.
  ''' </summary>
  Private Function GetFlightTarget(ByVal FltNr As Integer) As String
    Dim R As String = ""
    Dim Objnr, UnitNr As Integer
    Dim ClassDataTableNr, DataTypeData As Integer
    Dim GroundEntry As Boolean = False

    For x As Integer = 0 To (fclsMain.FlightTable(FltNr).waypoints.Length - 1)

      If fclsMain.FlightTable(FltNr).waypoints(x).TargetID.num_ <> 0 AndAlso fclsMain.FlightTable(FltNr).waypoints(x).Action >= 9 Then
        Objnr = fclsMain.GetObjNr(fclsMain.FlightTable(FltNr).waypoints(x).TargetID)
        If Objnr = -1 Then 'Look for the unitnr instead of the object number
          UnitNr = fclsMain.GetUnitNrinUnitTable(fclsMain.FlightTable(FltNr).waypoints(x).TargetID)
          If UnitNr = -1 Then 'Nope not found so exit with empty string 
            R = ""
            Exit For
          End If

          ' Unit entity types are offset by 100 from their classTableEntries index.
          ClassDataTableNr = fclsMain.UnitTable(UnitNr).entityType - 100
          DataTypeData = fclsMain.classTableEntries(ClassDataTableNr).dataType

          'Is it the packages target?
          Dim TargetType As Byte = fclsMain.classTableEntries(ClassDataTableNr).vuClassData.classInfo_(3)
          Dim TargetSub As Integer = fclsMain.classTableEntries(ClassDataTableNr).vuClassData.classInfo_(4)
          ' The Fuel value plus 100 is compared with objective entity types, mirroring the offset
          ' above.
          Dim objFuel As Integer = CInt(fclsMain.UnitDataEntries(DataTypeData).Fuel + 100)
          If TargetType = 7 And TargetSub = 7 Then
            ' The loop never exits early, so the last matching objective wins.
            For z As Integer = 0 To fclsMain.ObjectiveTable.Length - 1
              If objFuel = fclsMain.ObjectiveTable(z).entityType Then
                Objnr = z
                GroundEntry = True
              End If

            Next
            If Objnr = -1 Then 'No matching objective so exit with empty string
              R = ""
              Exit For
            End If

          Else
            ' For other unit types, the unit's name, number suffix, cleaned name and type text are
            ' returned.
            R = fclsMain.UnitTable(UnitNr).name_id & L.GetNumExt(fclsMain.UnitTable(UnitNr).name_id) & " " & L.FixName(fclsMain.UnitDataEntries(DataTypeData).Name) & " " & L.TypeToString(fclsMain.classTableEntries(ClassDataTableNr).vuClassData.classInfo_(0), fclsMain.classTableEntries(ClassDataTableNr).vuClassData.classInfo_(1), fclsMain.classTableEntries(ClassDataTableNr).vuClassData.classInfo_(2))

            Exit For
          End If
        End If
        ' An objective index of 0 falls to the GetTgtName branch. That branch does not exit, so a
        ' later matching waypoint can replace its text.
        If Objnr <> 0 Then

          If GroundEntry Then
            'AircraftBase 
            R = fclsMain.GetAirbaseName(fclsMain.ObjectiveTable(Objnr).id)

          Else
            R = fclsMain.GetObjTName(fclsMain.ObjectiveTable(Objnr).id)
          End If
          Exit For
        Else
          R = fclsMain.GetTgtName(fclsMain.FlightTable(FltNr).waypoints(x).TargetID) & " (" & CStr(fclsMain.FlightTable(FltNr).waypoints(x).TargetID.num_) & ")" 'anders Objname
        End If
      End If
    Next

    ' The "Target:" prefix is added only when a target was resolved, so packages without one get
    ' no target part.
    If R <> "" Then
      R = "...Target: " & R
    End If

    Return R
  End Function

End Class
