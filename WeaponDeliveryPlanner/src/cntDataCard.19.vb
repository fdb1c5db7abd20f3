' Event handlers for the data card control. They open airport charts for the departure, arrival
' and alternate airports held in tblApt(0), tblApt(1) and tblApt(2). They copy weapon submode,
' fuze, release and attack-profile choices back into the DTC and performance controls, pick
' tankers, and change airports through the airport selection dialog. Much of the state they set
' lives on fclsMain, such as the chart paths, intCountryRow and intSelApt, and each handler fills
' those fields before it shows the dialog. Most editors work as pairs: a combo and a confirm
' button that the confirm handler hides again.
Imports System.Math
Imports BMSUtils.BliCMidFile
Imports BMSUtils.BliCOutput
Imports BMSUtils.BliCBlocks
Imports BMSUtils.Constants
Imports BMSUtils.F4Structs
Imports BMSUtils.F4Readers
Imports BMSLocation


Partial Public Class cntDataCard
    Inherits UserControl

    ''' <summary>
    ''' Opens the chart dialog for the departure airport, tblApt(0). The airport name is first
    ''' resolved to an ID in the theater database, then to a row in fclsMain.AirportTable. Only
    ''' AptRow is handed to fclsChart directly; the image paths are placed on fclsMain fields before
    ''' ShowDialog, so they are in place when the dialog runs. A negative row skips the dialog
    ''' without any message.
    ''' </summary>
    Private Sub btnDepChart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDepChart.Click
        Dim oChart As fclsChart
        Dim intAptID As Integer
        Dim intAptRow As Integer
        Dim strChartFolder As String
        Dim strCountryName As String
        Dim strAirportName As String

        intAptID = fclsMain.GetAirportID(tblApt(0).Name, fclsMain.ThrDatabaseName)
        intAptRow = fclsMain.GetAirportRow(intAptID)

        ' GetCountryRow's result goes to fclsMain.intCountryRow, so it must run before
        ' GetCountryName reads that field.
        If intAptRow >= 0 And intAptRow <= fclsMain.AirportTable.Length Then
            fclsMain.intCountryRow = fclsMain.GetCountryRow(fclsMain.AirportTable(intAptRow).countryId)
            strCountryName = fclsMain.GetCountryName(fclsMain.intCountryRow)
            strAirportName = tblApt(0).Name
            oChart = New fclsChart
            ' Builds the folder from ProgramPath, the country name and the airport label. For
            ' example, with ProgramPath "C:\WDP", country "X" and airport "Y", the folder is
            ' "C:\WDP\Charts\X\Y\". Each chart file is that folder, plus the stored name passed
            ' through L.FixName, plus ".png".
            strChartFolder = fclsMain.ProgramPath & "\Charts\" & strCountryName & "\" & strAirportName & "\"
            fclsMain.strLayoutLoc = strChartFolder & L.FixName(fclsMain.AirportTable(intAptRow).layout) & ".png"
            ' Runway indices 0 to 3 are read without a length check, so every airport row reaching
            ' this point needs at least four runway entries or the indexing throws.
            fclsMain.strParkingLoc1 = strChartFolder & L.FixName(fclsMain.AirportTable(intAptRow).runway(0).ParkingChart) & ".png"
            fclsMain.strParkingLoc2 = strChartFolder & L.FixName(fclsMain.AirportTable(intAptRow).runway(1).ParkingChart) & ".png"
            fclsMain.strParkingLoc3 = strChartFolder & L.FixName(fclsMain.AirportTable(intAptRow).runway(2).ParkingChart) & ".png"
            fclsMain.strParkingLoc4 = strChartFolder & L.FixName(fclsMain.AirportTable(intAptRow).runway(3).ParkingChart) & ".png"

            ' AptRow is set before the modal dialog opens. The form is disposed explicitly because
            ' closing a form shown with ShowDialog does not dispose it.
            oChart.AptRow = intAptRow
            oChart.ShowDialog()
            oChart.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Same sequence as the departure handler, for the arrival airport in tblApt(1). The
    ''' strCountryName and fclsMain.intCountryRow values it sets replace those of any earlier chart
    ''' request.
    ''' </summary>
    Private Sub btnArrChart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnArrChart.Click
        Dim oChart As fclsChart
        Dim intAptID As Integer
        Dim intAptRow As Integer
        Dim strChartFolder As String
        Dim strCountryName As String
        Dim strAirportName As String

        strChartFolder = fclsMain.ProgramPath & fclsMain.strChartDir

        intAptID = fclsMain.GetAirportID(tblApt(1).Name, fclsMain.ThrDatabaseName)
        intAptRow = fclsMain.GetAirportRow(intAptID)

        If intAptRow >= 0 And intAptRow <= fclsMain.AirportTable.Length Then
            fclsMain.intCountryRow = fclsMain.GetCountryRow(fclsMain.AirportTable(intAptRow).countryId)
            strCountryName = fclsMain.GetCountryName(fclsMain.intCountryRow)
            strAirportName = tblApt(1).Name
            oChart = New fclsChart
            strChartFolder = fclsMain.ProgramPath & "\Charts\" & strCountryName & "\" & strAirportName & "\"
            fclsMain.strLayoutLoc = strChartFolder & L.FixName(fclsMain.AirportTable(intAptRow).layout) & ".png"
            fclsMain.strParkingLoc1 = strChartFolder & L.FixName(fclsMain.AirportTable(intAptRow).runway(0).ParkingChart) & ".png"
            fclsMain.strParkingLoc2 = strChartFolder & L.FixName(fclsMain.AirportTable(intAptRow).runway(1).ParkingChart) & ".png"
            fclsMain.strParkingLoc3 = strChartFolder & L.FixName(fclsMain.AirportTable(intAptRow).runway(2).ParkingChart) & ".png"
            fclsMain.strParkingLoc4 = strChartFolder & L.FixName(fclsMain.AirportTable(intAptRow).runway(3).ParkingChart) & ".png"

            oChart.AptRow = intAptRow
            oChart.ShowDialog()
            oChart.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Same sequence as the departure handler, for the alternate airport in tblApt(2).
    ''' </summary>
    Private Sub btnAltnChart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAltnChart.Click
        Dim oChart As fclsChart
        Dim intAptID As Integer
        Dim intAptRow As Integer
        Dim strChartFolder As String
        Dim strCountryName As String
        Dim strAirportName As String

        strChartFolder = fclsMain.ProgramPath & fclsMain.strChartDir

        intAptID = fclsMain.GetAirportID(tblApt(2).Name, fclsMain.ThrDatabaseName)
        intAptRow = fclsMain.GetAirportRow(intAptID)

        If intAptRow >= 0 And intAptRow <= fclsMain.AirportTable.Length Then
            fclsMain.intCountryRow = fclsMain.GetCountryRow(fclsMain.AirportTable(intAptRow).countryId)
            strCountryName = fclsMain.GetCountryName(fclsMain.intCountryRow)
            strAirportName = tblApt(2).Name
            oChart = New fclsChart
            strChartFolder = fclsMain.ProgramPath & "\Charts\" & strCountryName & "\" & strAirportName & "\"
            fclsMain.strLayoutLoc = strChartFolder & L.FixName(fclsMain.AirportTable(intAptRow).layout) & ".png"
            fclsMain.strParkingLoc1 = strChartFolder & L.FixName(fclsMain.AirportTable(intAptRow).runway(0).ParkingChart) & ".png"
            fclsMain.strParkingLoc2 = strChartFolder & L.FixName(fclsMain.AirportTable(intAptRow).runway(1).ParkingChart) & ".png"
            fclsMain.strParkingLoc3 = strChartFolder & L.FixName(fclsMain.AirportTable(intAptRow).runway(2).ParkingChart) & ".png"
            fclsMain.strParkingLoc4 = strChartFolder & L.FixName(fclsMain.AirportTable(intAptRow).runway(3).ParkingChart) & ".png"

            oChart.AptRow = intAptRow
            oChart.ShowDialog()
            oChart.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Confirms the pitch and afterburner choice by hiding its three editor controls and pushing
    ''' the values into the performance control. ProgramFlow then recomputes from them. CInt rounds
    ''' the pitch to the nearest even whole number on ties, so 12.5 becomes "12" and 13.5 becomes
    ''' "14". That text is matched against the items of cboPitch.
    ''' </summary>
    Private Sub btnToSpecSel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnToSpecSel.Click
        numPitch.Visible = False
        cboAB.Visible = False
        btnToSpecSel.Visible = False
        Dim intDesPitch As Integer
        intDesPitch = CInt(numPitch.Value)
        fclsMain.cntPerformance.cboPitch.SelectedItem = intDesPitch.ToString
        ' The index is copied as is, so cboAB and cboPower must list their power settings in the
        ' same order.
        fclsMain.cntPerformance.cboPower.SelectedIndex = cboAB.SelectedIndex
        fclsMain.cntPerformance.ProgramFlow()
    End Sub
    ''' <summary>
    ''' SetRangeType runs first, so FillAttackType sees the range state it has just left.
    ''' </summary>
    Private Sub btnToggleRange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnToggleRange.Click
        SetRangeType()
        FillAttackType()
    End Sub
    ''' <summary>
    ''' Each of the four profile buttons follows the same steps. It stores a profile name on cntDTC,
    ''' has Profiles() apply it, hides the whole button group so a single choice is made per
    ''' showing, and redraws the map. The literal passed here must match what Profiles compares
    ''' strProfile against.
    ''' </summary>
    Private Sub btnPopUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPopUp.Click
        fclsMain.cntDTC.strProfile = "PopUp"
        fclsMain.cntDTC.Profiles()
        btnPopUp.Visible = False
        btnHADB.Visible = False
        btnTOSS.Visible = False
        btnNone.Visible = False
        FillMap()
    End Sub
    ''' <summary>
    ''' Same steps with the "HADB" profile name.
    ''' </summary>
    Private Sub btnHADB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHADB.Click
        fclsMain.cntDTC.strProfile = "HADB"
        fclsMain.cntDTC.Profiles()
        btnPopUp.Visible = False
        btnHADB.Visible = False
        btnTOSS.Visible = False
        btnNone.Visible = False
        FillMap()
    End Sub
    ''' <summary>
    ''' Same steps with the "TOSS" profile name.
    ''' </summary>
    Private Sub btnTOSS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTOSS.Click
        fclsMain.cntDTC.strProfile = "TOSS"
        fclsMain.cntDTC.Profiles()
        btnPopUp.Visible = False
        btnHADB.Visible = False
        btnTOSS.Visible = False
        btnNone.Visible = False
        FillMap()
    End Sub
    ''' <summary>
    ''' Same steps with the "None" profile name.
    ''' </summary>
    Private Sub btnNone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNone.Click
        fclsMain.cntDTC.strProfile = "None"
        fclsMain.cntDTC.Profiles()
        btnPopUp.Visible = False
        btnHADB.Visible = False
        btnTOSS.Visible = False
        btnNone.Visible = False
        FillMap()
    End Sub
    ''' <summary>
    ''' Confirms the submode for weapon profile 1. The index is mirrored into the DTC's P1 submode
    ''' combo, so both lists must share their order. strMode is also written by the profile 2
    ''' handler, so it holds whichever submode was confirmed last. Fuze and release use separate
    ''' per-profile fields instead.
    ''' </summary>
    Private Sub btnMode1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubMode1.Click
        fclsMain.cntDTC.cboP1_SubMode.SelectedIndex = cboSubMode1.SelectedIndex
        strMode = " " & cboSubMode1.SelectedItem
        txtWpn_SubMode1.Text = strMode
        cboSubMode1.Visible = False
        btnSubMode1.Visible = False
    End Sub
    ''' <summary>
    ''' Mirrors the profile 1 fuze index into cntDTC and shows the text with a leading space.
    ''' strFuse1 stays separate from strFuse2.
    ''' </summary>
    Private Sub btnFuse1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFuse1.Click
        fclsMain.cntDTC.cboP1_Fuze.SelectedIndex = cboFuze1.SelectedIndex
        strFuse1 = " " & cboFuze1.SelectedItem
        txtWpn_Fuse1.Text = strFuse1
        cboFuze1.Visible = False
        btnFuse1.Visible = False
    End Sub
    ''' <summary>
    ''' Mirrors the profile 1 single/pair choice into cntDTC, keeping its text in strSglPair1.
    ''' </summary>
    Private Sub btnSGL_PAIR1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSGL_PAIR1.Click
        fclsMain.cntDTC.cboP1_SGL_PAIR.SelectedIndex = cboSGL_PAIR1.SelectedIndex
        strSglPair1 = " " & cboSGL_PAIR1.SelectedItem
        txtWpn_SGLPAIR1.Text = strSglPair1
        cboSGL_PAIR1.Visible = False
        btnSGL_PAIR1.Visible = False
    End Sub
    ''' <summary>
    ''' Profile 2 counterpart of the submode handler; it overwrites the shared strMode.
    ''' </summary>
    Private Sub btnMode2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubMode2.Click
        fclsMain.cntDTC.cboP2_SubMode.SelectedIndex = cboSubMode2.SelectedIndex
        strMode = " " & cboSubMode2.SelectedItem
        txtWpn_SubMode2.Text = strMode
        cboSubMode2.Visible = False
        btnSubMode2.Visible = False
    End Sub
    ''' <summary>
    ''' Profile 2 counterpart of the fuze handler, writing strFuse2 and cboP2_Fuze.
    ''' </summary>
    Private Sub btnFuse2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFuse2.Click
        fclsMain.cntDTC.cboP2_Fuze.SelectedIndex = cboFuze2.SelectedIndex
        strFuse2 = " " & cboFuze2.SelectedItem
        txtWpn_Fuse2.Text = strFuse2
        cboFuze2.Visible = False
        btnFuse2.Visible = False
    End Sub
    ''' <summary>
    ''' Profile 2 counterpart of the single/pair handler.
    ''' </summary>
    Private Sub btnSGL_PAIR2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSGL_PAIR2.Click
        fclsMain.cntDTC.cboP2_SGL_PAIR.SelectedIndex = cboSGL_PAIR2.SelectedIndex
        strSglPair2 = " " & cboSGL_PAIR2.SelectedItem
        txtWpn_SGLPAIR2.Text = strSglPair2
        cboSGL_PAIR2.Visible = False
        btnSGL_PAIR2.Visible = False
    End Sub
    ''' <summary>
    ''' Opens or closes the first tanker selector. It first hides the second selector so only one
    ''' tanker is edited at a time. FirstTanker holds -1 when no tanker is chosen, which selects
    ''' index 0. Any other value indexes fclsMain.tblTankerTrack, and that track is selected by its
    ''' name, but only when TankerNR is above zero. The final If turns the button into a toggle: a
    ''' second click hides the selector without changing anything.
    ''' </summary>
    Private Sub btnSetTanker1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetTanker1.Click
        cboTanker2.Visible = False
        btnTanker2.Visible = False

        ' An empty list gets a "No Tanker" entry at index 0, so the SelectedIndex = 0 below has an
        ' item to select.
        If cboTanker1.Items.Count = 0 Then
            cboTanker1.Items.Add("No Tanker")
            cboTanker1.SelectedIndex = 0
        End If
        If FirstTanker = -1 Then
            cboTanker1.SelectedIndex = 0
        ElseIf fclsMain.TankerNR > 0 Then
            cboTanker1.SelectedItem = fclsMain.tblTankerTrack(FirstTanker).Name
        End If

        If cboTanker1.Visible Then
            cboTanker1.Visible = False
            btnTanker1.Visible = False
        Else
            cboTanker1.Visible = True
            btnTanker1.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Converts the chosen name into the value kept in FirstTanker, which the opener above treats
    ''' as -1 or a tblTankerTrack index. The selector is then closed and TankerText refreshes the
    ''' text built from the stored tankers.
    ''' </summary>
    Private Sub btnTanker1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTanker1.Click
        FirstTanker = TankerNmbr(cboTanker1.SelectedItem)
        cboTanker1.Visible = False
        btnTanker1.Visible = False
        TankerText()
    End Sub

    ''' <summary>
    ''' Mirror of the first tanker opener for SecondTanker; it hides the first selector before
    ''' toggling its own.
    ''' </summary>
    Private Sub btnSetTanker2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetTanker2.Click
        cboTanker1.Visible = False
        btnTanker1.Visible = False

        If cboTanker2.Items.Count = 0 Then
            cboTanker2.Items.Add("No Tanker")
        End If
        If SecondTanker = -1 Then
            cboTanker2.SelectedIndex = 0
        ElseIf fclsMain.TankerNR > 0 Then
            cboTanker2.SelectedItem = fclsMain.tblTankerTrack(SecondTanker).Name
        End If

        If cboTanker2.Visible Then
            cboTanker2.Visible = False
            btnTanker2.Visible = False
        Else
            cboTanker2.Visible = True
            btnTanker2.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Stores the second tanker choice through TankerNmbr, closes the selector and refreshes the
    ''' tanker text.
    ''' </summary>
    Private Sub btnTanker2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTanker2.Click
        SecondTanker = TankerNmbr(cboTanker2.SelectedItem)
        cboTanker2.Visible = False
        btnTanker2.Visible = False
        TankerText()
    End Sub

    ''' <summary>
    ''' Lets the user replace the departure airport by clicking its name. intSelApt is set to the
    ''' current airport's ID before the dialog opens. On OK, the new ID is looked up from AptName
    ''' rather than from the label, then passed to the DTC departure and database routines and to
    ''' the performance database. blnAskForPPT is True only around those calls and is cleared
    ''' afterwards on OK and Cancel alike. CheckChartButtons runs on both paths.
    ''' </summary>
    Private Sub lblDepName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDepName.Click
        fclsMain.intSelApt = fclsMain.GetAirportID(lblDepName.Text, fclsMain.ThrDatabaseName)
        fclsSelAPT.ShowDialog()

        If fclsSelAPT.DialogResult = DialogResult.OK Then
            fclsMain.cntDTC.blnAskForPPT = True
            Dim intApt As Integer
            intApt = fclsMain.GetAirportID(AptName, fclsMain.ThrDatabaseName)
            fclsMain.cntDTC.Departure(intApt, 0)
            fclsMain.cntDTC.Database(intApt)
            fclsMain.cntPerformance.Database(intApt, 0)
        End If
        fclsMain.cntDTC.blnAskForPPT = False
        CheckChartButtons()
    End Sub

    ''' <summary>
    ''' Arrival counterpart of the departure handler. On OK it updates the DTC arrival and refills
    ''' the arrival runway list at index 0.
    ''' </summary>
    Private Sub lblArrName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblArrName.Click
        fclsMain.intSelApt = fclsMain.GetAirportID(lblArrName.Text, fclsMain.ThrDatabaseName)
        fclsSelAPT.ShowDialog()

        If fclsSelAPT.DialogResult = DialogResult.OK Then
            fclsMain.cntDTC.blnAskForPPT = True
            Dim intApt As Integer
            intApt = fclsMain.GetAirportID(AptName, fclsMain.ThrDatabaseName)
            fclsMain.cntDTC.Arrival(intApt, 0)
            FillArrRWY(intApt, 0)
        End If
        fclsMain.cntDTC.blnAskForPPT = False
        CheckChartButtons()
    End Sub

    ''' <summary>
    ''' Alternate counterpart of the departure handler. After updating the DTC alternate and its
    ''' runway list, it can also move the flight's final RTB steerpoint onto the new alternate, but
    ''' only in the DTC steerpoint tables.
    ''' </summary>
    Private Sub lblAltnName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblAltnName.Click
        fclsMain.intSelApt = fclsMain.GetAirportID(lblAltnName.Text, fclsMain.ThrDatabaseName)
        fclsSelAPT.ShowDialog()

        If fclsSelAPT.DialogResult = DialogResult.OK Then
            fclsMain.cntDTC.blnAskForPPT = True
            Dim intApt As Integer
            intApt = fclsMain.GetAirportID(AptName, fclsMain.ThrDatabaseName)
            fclsMain.cntDTC.Alternate(intApt, 0)
            FillAltnRWY(intApt, 0)

            If MessageBox.Show("Do you want to move the last STPT to the new Alternate postion?" & vbCrLf & "Change will only be applied to the DTC", "Question", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                Dim intLastSTPT As Integer
                Dim intAlternateSTPT As Integer = -1
                Dim intObjNr As Integer
                Dim tgtId As BMSUtils.F4Structs.VU_ID
                Dim dX, dY, dZ As Single
                Dim strCoords As String
                ' intLastSTPT is the index of the selected flight's final waypoint, and tgtId is
                ' the target of waypoint 0, which the scan compares against.
                intLastSTPT = fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints.Length() - 1
                tgtId = fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints(0).TargetID
                ' intAlternateSTPT is set only when the final waypoint has the RTB action and its
                ' target number differs from waypoint 0's. Earlier RTB waypoints, or a final one
                ' sharing waypoint 0's target, leave it at -1. For example, with six waypoints
                ' (last index 5) and waypoint 5 RTB with another target, it becomes 5. With two or
                ' fewer waypoints the scan does not run.
                If intLastSTPT > 1 Then 'Leave the first STPT alone even it is tha same 2 ID num
                    For intSTPT As Integer = 1 To intLastSTPT
                        If fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints(intSTPT).Action = BMSUtils.WPAction.RTB Then
                            If tgtId.num_ = fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints(intSTPT).TargetID.num_ Then
                                Dim stptId As BMSUtils.F4Structs.VU_ID
                                stptId = fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints(intSTPT).TargetID
                            ElseIf intSTPT = intLastSTPT Then
                                Dim stptId As BMSUtils.F4Structs.VU_ID
                                stptId = fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints(intSTPT).TargetID
                                intAlternateSTPT = intSTPT
                            Else
                                Dim stptId As BMSUtils.F4Structs.VU_ID
                                stptId = fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints(intSTPT).TargetID
                            End If
                        End If
                    Next
                End If

                ' The position comes from the objective linked to tblApt(2).CampId. When no
                ' objective is found (-1), the airport's stored X, Y and elevation are used
                ' instead.
                If intAlternateSTPT <> -1 Then
                    intObjNr = fclsMain.GetObjNrFromCampId(fclsMain.cntDataCard.tblApt(2).CampId)
                    ' blnCamp_TE picks the table to write: tblCampSTPT when True, tblMissionSTPT
                    ' otherwise. Both branches compute the position the same way.
                    If fclsMain.cntDTC.blnCamp_TE Then
                        If intObjNr = -1 Then
                            dX = fclsMain.cntDataCard.tblApt(2).X
                            dY = fclsMain.cntDataCard.tblApt(2).Y
                            dZ = fclsMain.cntDataCard.tblApt(2).Elv
                        Else
                            ' simPostion is used only when all three version checks pass.
                            ' Otherwise the objective's x and y are each moved half a unit and
                            ' scaled by P.KM_TO_FT. For example, x = 10 gives 10.5 * P.KM_TO_FT.
                            If fclsMain.MinorPart >= 35 And fclsMain.Build >= 20434 And fclsMain.intObjFileVer >= 103 Then
                                dX = fclsMain.ObjectiveTable(intObjNr).simPostion.x
                                dY = fclsMain.ObjectiveTable(intObjNr).simPostion.y
                            Else
                                dX = (fclsMain.ObjectiveTable(intObjNr).x + 0.5F) * P.KM_TO_FT
                                dY = (fclsMain.ObjectiveTable(intObjNr).y + 0.5F) * P.KM_TO_FT
                            End If
                            ' Elevation is the terrain height at the point, rounded to zero
                            ' decimals with ties going to the even number (152.5 becomes 152).
                            ' Note that the Y coordinate is passed first. When no terrain is
                            ' loaded, the airport's stored elevation is used.
                            If fclsMain.terrainLoaded Then
                                dZ = Round(fclsMain.GetTerrainHeight(dY, dX), 0)
                            Else
                                dZ = fclsMain.cntDataCard.tblApt(2).Elv
                            End If
                        End If
                        ' FalconX and FalconY are written first, and North and East are then
                        ' derived from them through objC's coordinate string, so the degree fields
                        ' always match the new feet position.
                        fclsMain.tblCampSTPT(intAlternateSTPT).FalconX = dX
                        fclsMain.tblCampSTPT(intAlternateSTPT).FalconY = dY
                        fclsMain.tblCampSTPT(intAlternateSTPT).FalconZ = dZ
                        strCoords = objC.FeetToCoordsBoth(fclsMain.tblCampSTPT(intAlternateSTPT).FalconX, fclsMain.tblCampSTPT(intAlternateSTPT).FalconY)
                        fclsMain.tblCampSTPT(intAlternateSTPT).North = objC.GetNorthDeg(strCoords)
                        fclsMain.tblCampSTPT(intAlternateSTPT).East = objC.GetEastDeg(strCoords)
                        fclsMain.tblCampSTPT(intAlternateSTPT).Action = -1
                    Else
                        If intObjNr = -1 Then
                            dX = fclsMain.cntDataCard.tblApt(2).X
                            dY = fclsMain.cntDataCard.tblApt(2).Y
                            dZ = fclsMain.cntDataCard.tblApt(2).Elv
                        Else
                            If fclsMain.MinorPart >= 35 And fclsMain.Build >= 20434 And fclsMain.intObjFileVer >= 103 Then
                                dX = fclsMain.ObjectiveTable(intObjNr).simPostion.x
                                dY = fclsMain.ObjectiveTable(intObjNr).simPostion.y
                            Else
                                dX = (fclsMain.ObjectiveTable(intObjNr).x + 0.5F) * P.KM_TO_FT
                                dY = (fclsMain.ObjectiveTable(intObjNr).y + 0.5F) * P.KM_TO_FT
                            End If
                            If fclsMain.terrainLoaded Then
                                dZ = Round(fclsMain.GetTerrainHeight(dY, dX), 0)
                            Else
                                dZ = fclsMain.cntDataCard.tblApt(2).Elv
                            End If
                        End If
                        fclsMain.tblMissionSTPT(intAlternateSTPT).FalconX = dX
                        fclsMain.tblMissionSTPT(intAlternateSTPT).FalconY = dY
                        fclsMain.tblMissionSTPT(intAlternateSTPT).FalconZ = dZ
                        strCoords = objC.FeetToCoordsBoth(fclsMain.tblMissionSTPT(intAlternateSTPT).FalconX, fclsMain.tblMissionSTPT(intAlternateSTPT).FalconY)
                        fclsMain.tblMissionSTPT(intAlternateSTPT).North = objC.GetNorthDeg(strCoords)
                        fclsMain.tblMissionSTPT(intAlternateSTPT).East = objC.GetEastDeg(strCoords)
                        fclsMain.tblMissionSTPT(intAlternateSTPT).Action = -1
                    End If
                    ' The steerpoint labels are refreshed only when a steerpoint was actually
                    ' moved.
                    fclsMain.cntDTC.FillLabelsSTPT()
                End If
            End If
        End If
        ' Cleared on every exit path, including Cancel and answering No.
        fclsMain.cntDTC.blnAskForPPT = False
        CheckChartButtons()
    End Sub
    ''' <summary>
    ''' The three runway label handlers hold no logic; each delegates to its own runway routine.
    ''' </summary>
    Private Sub lblDepRWY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDepRWY.Click
        DepRWY()
    End Sub

    Private Sub lblArrRWY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblArrRWY.Click
        ArrRWY()
    End Sub

    Private Sub lblAltnRWY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblAltnRWY.Click
        AltnRWY()
    End Sub

    ''' <summary>
    ''' All four flight member labels open the same Names routine, whichever one is clicked.
    ''' </summary>
    Private Sub lblLead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblLead.Click
        Names()
    End Sub

    Private Sub lblWing1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblWing1.Click
        Names()
    End Sub

    Private Sub lblElement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblElement.Click
        Names()
    End Sub

    Private Sub lblWing4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblWing4.Click
        Names()
    End Sub

    ''' <summary>
    ''' A click on the formation label runs SetSwingFltpln.
    ''' </summary>
    Private Sub lblFormation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblFormation.Click
        SetSwingFltpln()
    End Sub
    ''' <summary>
    ''' Double-clicking an action label shows its target. The three labels map to slots 0, 1 and 2,
    ''' and a label with empty text is ignored.
    ''' </summary>
    Private Sub lblAction1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblAction1.DoubleClick
        If lblAction1.Text <> "" Then
            ShowTarget(0)
        End If
    End Sub
    Private Sub lblAction2_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblAction2.DoubleClick
        If lblAction2.Text <> "" Then
            ShowTarget(1)
        End If
    End Sub
    Private Sub lblAction3_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblAction3.DoubleClick
        If lblAction3.Text <> "" Then
            ShowTarget(2)
        End If
    End Sub
End Class
