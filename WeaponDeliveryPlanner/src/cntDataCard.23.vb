' Handles a double-click on the secondary DMPI box of the data card and resets the card's tables
' and controls. The double-click resolves a secondary target in one of two ways: from the selected
' flight's secondary strike steerpoint, or from a target selection dialog when no such steerpoint
' exists. For a steerpoint target, a feature dialog picks the building, its position is worked out
' in feet and turned into latitude and longitude, and both are written back to the steerpoint
' before the display is refilled. ClearDatacard runs the Clear routines in a fixed order and then
' repaints. They share the tables tblApt, tblFlight and Packages and the data held on fclsMain.
Imports System.Math
Imports System.Drawing.Drawing2D
Imports System.Media
Imports BMSUtils
Imports NETGeographicLib
Imports BMSLocation

Partial Public Class cntDataCard
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Lets the user pick or change the secondary target and its aimpoint building, then fills the
    ''' secondary target fields through FillSecTarget.
    ''' </summary>
    Private Sub txtDMPI_Sec_MouseDoubleClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles txtDMPI_Sec.MouseDoubleClick
        Dim intTgtIcon As Integer
        Dim intTgtNr As Integer
        Dim intFeature As Integer
        Dim intObjNr As Integer
        Dim id As F4Structs.VU_ID
        ' Starts as True, but both branches below set it explicitly. It decides whether the
        ' steerpoint is updated (True) or only the display is filled (False).
        Dim blnCampTarget As Boolean = True

        ' -1 is the "nothing resolved" sentinel for both values. The steerpoint branch never sets
        ' intTgtNr, and the campaign block only runs when intTgtIcon has been changed from -1.
        intTgtIcon = -1
        intTgtNr = -1

        ' A flight must be selected, since every later lookup goes through
        ' FlightTable(SelFlightNr).
        If fclsMain.SelFlightNr = -1 Then Exit Sub
        ' Flights with zero or one waypoint are ignored, so the steerpoint indexing below only
        ' runs on flights with at least two waypoints.
        If CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints.Length <= 1 Then Exit Sub

        ' The double negative means SecStrikeStpt = -1, so the flight has no secondary strike
        ' steerpoint and the user picks any objective from a dialog instead.
        If Not SecStrikeStpt <> -1 Then
            Dim fclsSecStrike As fclsTargetSelection
            fclsSecStrike = New fclsTargetSelection
            ' Cancelling, or any result other than OK, disposes the dialog and leaves the card
            ' unchanged.
            If fclsSecStrike.ShowDialog <> Windows.Forms.DialogResult.OK Then
                fclsSecStrike.Dispose()
                Exit Sub
            End If

            ' Builds the objective ID from the dialog's chosen objective so that the GetObjCt
            ' check below applies to both branches.
            id = CType(fclsMain.ObjectiveTable(fclsSecStrike.SelObjective), CampaignBase).id
            intTgtNr = fclsMain.GetObjNr(id)
            ' The dialog's building choice is held here and used later only on the non-steerpoint
            ' path at the bottom.
            intFeature = fclsSecStrike.TgtBld
            fclsSecStrike.Dispose()
            ' A target picked from the dialog is not tied to a steerpoint, so no coordinates are
            ' written back later.
            blnCampTarget = False
        Else
            ' Uses the target already assigned to the secondary strike steerpoint of the selected
            ' flight.
            id = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(SecStrikeStpt).TargetID
            blnCampTarget = True
        End If

        ' An ID number of zero means no target is attached, so there is nothing to show.
        If id.num_ = 0 Then Exit Sub

        ' If the number converted to Long is negative, intTgtIcon stays -1 and neither the
        ' campaign block nor its dialog runs.
        If Not CLng(id.num_) > -1 Then
            intTgtIcon = -1
        Else
            Dim intCt As Integer

            ' GetObjCt gives the class table index for this ID, and -1 means the ID was not found.
            ' In that case the method exits without touching the card.
            intCt = fclsMain.GetObjCt(id)

            If intCt > -1 Then
                intObjNr = fclsMain.GetObjNr(id)
                intTgtIcon = fclsMain.classTableEntries(intCt).dataType
            Else
                Exit Sub
            End If
        End If

        ' Only the steerpoint path opens the feature dialog and rewrites the steerpoint's target
        ' coordinates.
        If blnCampTarget Then
            If intTgtIcon <> -1 Then
                Dim fclsSelTgt As fclsFed
                fclsSelTgt = New fclsFed
                ' Opens the dialog in target-selection mode, preselected with the objective's
                ' type, its number and the building currently stored on the steerpoint.
                fclsSelTgt.SelectTgt = True
                fclsSelTgt.SelObj = intTgtIcon
                fclsSelTgt.SelObjective = intObjNr
                fclsSelTgt.TgtBld = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(SecStrikeStpt).TargetBuilding

                If fclsSelTgt.ShowDialog = Windows.Forms.DialogResult.OK Then

                    ' Stores the chosen building back on the waypoint. CByte throws if TgtBld is
                    ' outside 0 to 255.
                    CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(SecStrikeStpt).TargetBuilding = CByte(fclsSelTgt.TgtBld)

                    Dim intTgtFeat As Integer
                    ' Feature entries for an objective are laid out one after another from
                    ' FirstFeature, so the building index is an offset. For example, FirstFeature
                    ' 120 with building 3 gives feature 123.
                    intTgtFeat = fclsMain.ObjectDataEntries(intTgtIcon).FirstFeature + fclsSelTgt.TgtBld

                    Dim lngtgtMapPosX As Single
                    Dim lngtgtMapPosY As Single

                    ' Newer data, when all three checks hold, carries the objective's simulation
                    ' position, which is used rounded to whole units. Otherwise the campaign grid
                    ' x and y are shifted by 0.5 and scaled by P.KM_TO_FT; for example, x = 10
                    ' becomes 10.5 × KM_TO_FT. The three checks are joined with And, so all of
                    ' them are evaluated.
                    If fclsMain.MinorPart >= 35 And fclsMain.Build >= 20434 And fclsMain.intFileVer >= 103 Then
                        lngtgtMapPosX = CSng(Math.Round(fclsMain.ObjectiveTable(intObjNr).simPostion.x))
                        lngtgtMapPosY = CSng(Math.Round(fclsMain.ObjectiveTable(intObjNr).simPostion.y))
                    Else
                        lngtgtMapPosX = (CType(fclsMain.ObjectiveTable(intObjNr), CampaignBase).x + 0.5F) * P.KM_TO_FT
                        lngtgtMapPosY = (CType(fclsMain.ObjectiveTable(intObjNr), CampaignBase).y + 0.5F) * P.KM_TO_FT
                    End If

                    Dim lngtgtCoordX As Single
                    Dim lngtgtCoordY As Single
                    Dim strSecTgt As String
                    Dim strSecLat As String
                    Dim strSecLon As String

                    ' The feature's offset from the objective's origin is added, giving the
                    ' building's own position in the same feet frame.
                    lngtgtCoordX = lngtgtMapPosX + fclsMain.FeatureEntryDataTable(intTgtFeat).Offset.x
                    lngtgtCoordY = lngtgtMapPosY + fclsMain.FeatureEntryDataTable(intTgtFeat).Offset.y

                    ' FeetToCoordsBoth is passed Y first and then X. The combined string it
                    ' returns is split into its north and east parts on the next two lines.
                    strSecTgt = objC.FeetToCoordsBoth(lngtgtCoordY, lngtgtCoordX)
                    strSecLat = objC.GetNorthDeg(strSecTgt)
                    strSecLon = objC.GetEastDeg(strSecTgt)
                    ' Writes the feet position and the latitude and longitude strings to the
                    ' secondary strike steerpoint. It runs before FillSecTarget, which then
                    ' redraws the display.
                    SetTargetSTPTs(SecStrikeStpt, lngtgtCoordX, lngtgtCoordY, strSecLat, strSecLon)
                    ' Passes the objective number found by GetObjNr and the building chosen in the
                    ' dialog.
                    FillSecTarget(blnCampTarget, intObjNr, fclsSelTgt.TgtBld)
                End If
                ' The dialog is disposed whether it returned OK or not.
                fclsSelTgt.Dispose()
            End If
        Else
            ' The dialog path passes the target number and feature picked earlier. Nothing is
            ' written to any steerpoint here.
            FillSecTarget(blnCampTarget, intTgtNr, intFeature)

        End If

    End Sub
    ''' <summary>
    ''' Resets the whole card: tanker lists, briefing fields, airports, flights, packages, flight
    ''' plan, targets, fuel, formation, DTC labels, map image and mission briefing, followed by a
    ''' single Refresh.
    ''' </summary>
    Public Sub ClearDatacard()

        'Clear all ComboBox
        cboTanker1.Items.Clear()
        cboTanker2.Items.Clear()

        ' ClearBriefingLabels also resets the DTC profile on fclsMain.cntDTC, so calling
        ' ClearDatacard affects that control as well.
        ClearBriefingLabels()
        ClearAirports()
        ClearFlight()
        ClearPackages()
        ClearFlightplan()
        ClearTargets()
        ClearFuel()
        ClearFormation()
        ClearDTCLabels()
        picMap.Image = Nothing
        ClearMissionBriefing()

        ' Repaints once, after every field has been cleared.
        Refresh()
    End Sub
    ''' <summary>
    ''' Zeroes every entry of tblApt and clears the departure, arrival and alternate labels.
    ''' ClearDTCLabels clears the same labels again.
    ''' </summary>
    Public Sub ClearAirports()
        For intAPT = 0 To tblApt.Length - 1
            tblApt(intAPT).Elv = 0.0F
            tblApt(intAPT).ILS = 0.0F
            tblApt(intAPT).ILS_Crs = ""
            tblApt(intAPT).Name = ""
            tblApt(intAPT).RWY = ""
            tblApt(intAPT).TCN = ""
            tblApt(intAPT).TCN_Rng = ""
            tblApt(intAPT).UHF = 0.0F
            tblApt(intAPT).VHF = 0.0F
            tblApt(intAPT).X = 0.0F
            tblApt(intAPT).Y = 0.0F
        Next

        lblDepName.Text = ""
        lblDepTCN.Text = ""
        lblDEP_UHF.Text = ""
        lblDEP_VHF.Text = ""
        lblDepElv.Text = ""
        lblDepRWY.Text = ""
        lblDepILS.Text = ""
        lblArrName.Text = ""
        lblArrTCN.Text = ""
        lblARR_UHF.Text = ""
        lblARR_VHF.Text = ""
        lblArrElv.Text = ""
        lblArrRWY.Text = ""
        lblArrILS.Text = ""
        lblAltnName.Text = ""
        lblAltnTCN.Text = ""
        lblALTN_UHF.Text = ""
        lblALTN_VHF.Text = ""
        lblAltnElv.Text = ""
        lblAltnRWY.Text = ""
        lblAltnILS.Text = ""
    End Sub
    ''' <summary>
    ''' Resets the five flight entries (indices 0 to 4, so tblFlight needs at least five). Names,
    ''' takeoff, landing and mode codes are blanked, but laser codes are set to the campaign's
    ''' current LST code rather than emptied.
    ''' </summary>
    Public Sub ClearFlight()
        'Clear Flight Table
        For lngFlight = 0 To 4
            tblFlight(lngFlight).Lead_Name = ""
            tblFlight(lngFlight).Wing1_Name = ""
            tblFlight(lngFlight).Elem_Name = ""
            tblFlight(lngFlight).Wing4_Name = ""
            tblFlight(lngFlight).Lead_TO = ""
            tblFlight(lngFlight).Wing1_TO = ""
            tblFlight(lngFlight).Elem_TO = ""
            tblFlight(lngFlight).Wing4_TO = ""
            tblFlight(lngFlight).Lead_LND = ""
            tblFlight(lngFlight).Wing1_LND = ""
            tblFlight(lngFlight).Elem_LND = ""
            tblFlight(lngFlight).Wing4_LND = ""
            tblFlight(lngFlight).Lead_Lsr = fclsMain.CampLaser.LSTCode
            tblFlight(lngFlight).Wing1_Lsr = fclsMain.CampLaser.LSTCode
            tblFlight(lngFlight).Elem_Lsr = fclsMain.CampLaser.LSTCode
            tblFlight(lngFlight).Wing4_Lsr = fclsMain.CampLaser.LSTCode
            tblFlight(lngFlight).Lead_Mode23 = ""
            tblFlight(lngFlight).Wing1_Mode23 = ""
            tblFlight(lngFlight).Elem_Mode23 = ""
            tblFlight(lngFlight).Wing4_Mode23 = ""
        Next

        ' Fixed defaults per flight index i (0 to 4): IDM "(i+1)-1" through "(i+1)-4", and TACAN
        ' channels 12+i, 22+i, 75+i and 85+i, each with Y. For example, flight 2 gets 14Y, 24Y,
        ' 77Y and 87Y.
        tblFlight(0).Lead_IDM = "1-1"
        tblFlight(0).Wing1_IDM = "1-2"
        tblFlight(0).Elem_IDM = "1-3"
        tblFlight(0).Wing4_IDM = "1-4"
        tblFlight(0).Lead_TCN = "12Y"
        tblFlight(0).Wing1_TCN = "22Y"
        tblFlight(0).Elem_TCN = "75Y"
        tblFlight(0).Wing4_TCN = "85Y"
        tblFlight(1).Lead_IDM = "2-1"
        tblFlight(1).Wing1_IDM = "2-2"
        tblFlight(1).Elem_IDM = "2-3"
        tblFlight(1).Wing4_IDM = "2-4"
        tblFlight(1).Lead_TCN = "13Y"
        tblFlight(1).Wing1_TCN = "23Y"
        tblFlight(1).Elem_TCN = "76Y"
        tblFlight(1).Wing4_TCN = "86Y"
        tblFlight(2).Lead_IDM = "3-1"
        tblFlight(2).Wing1_IDM = "3-2"
        tblFlight(2).Elem_IDM = "3-3"
        tblFlight(2).Wing4_IDM = "3-4"
        tblFlight(2).Lead_TCN = "14Y"
        tblFlight(2).Wing1_TCN = "24Y"
        tblFlight(2).Elem_TCN = "77Y"
        tblFlight(2).Wing4_TCN = "87Y"
        tblFlight(3).Lead_IDM = "4-1"
        tblFlight(3).Wing1_IDM = "4-2"
        tblFlight(3).Elem_IDM = "4-3"
        tblFlight(3).Wing4_IDM = "4-4"
        tblFlight(3).Lead_TCN = "15Y"
        tblFlight(3).Wing1_TCN = "25Y"
        tblFlight(3).Elem_TCN = "78Y"
        tblFlight(3).Wing4_TCN = "88Y"
        tblFlight(4).Lead_IDM = "5-1"
        tblFlight(4).Wing1_IDM = "5-2"
        tblFlight(4).Elem_IDM = "5-3"
        tblFlight(4).Wing4_IDM = "5-4"
        tblFlight(4).Lead_TCN = "16Y"
        tblFlight(4).Wing1_TCN = "26Y"
        tblFlight(4).Elem_TCN = "79Y"
        tblFlight(4).Wing4_TCN = "89Y"

    End Sub
    ''' <summary>
    ''' Drops the old array and uses ReDim Preserve to create a fresh one with five default elements
    ''' (indices 0 to 4). Nothing survives because the array was Nothing.
    ''' </summary>
    Public Sub ClearPackages()
        Packages = Nothing
        ReDim Preserve Packages(4)
    End Sub
    ''' <summary>
    ''' Clears every briefing field across the card's folders. It also marks that no briefing has
    ''' been loaded and resets the intAA counter.
    ''' </summary>
    Public Sub ClearBriefingLabels()
        blnGotBriefing = False
        intAA = 0
        'Mission Overview
        lblCallsign1.Text = ""
        lblPackage1.Text = ""
        lblPackage2.Text = ""

        'Flight Foodmap
        lblLead.Text = ""
        txtLead_IDM.Text = ""
        txtLead_TCN.Text = ""
        txtLead_TO.Text = ""
        txtLead_Lnd.Text = ""
        txtLead_Lsr.Text = ""
        lblWing1.Text = ""
        txtWing1_IDM.Text = ""
        txtWing1_TCN.Text = ""
        txtWing1_TO.Text = ""
        txtWing1_Lnd.Text = ""
        txtWing1_Lsr.Text = ""
        lblElement.Text = ""
        txtElement_IDM.Text = ""
        txtElement_TCN.Text = ""
        txtElement_TO.Text = ""
        txtElement_Lnd.Text = ""
        txtElement_lsr.Text = ""
        lblWing4.Text = ""
        txtWing4_IDM.Text = ""
        txtWing4_TCN.Text = ""
        txtWing4_TO.Text = ""
        txtWing4_Lnd.Text = ""
        txtWing4_Lsr.Text = ""

        'Target Folder
        rbnCallsign1.Text = ""
        rbnCallsign2.Text = ""
        rbnCallsign3.Text = ""
        rbnCallsign4.Text = ""
        rbnCallsign5.Text = ""
        lblAC1.Text = ""
        lblAC2.Text = ""
        lblAC3.Text = ""
        lblAC4.Text = ""
        lblAC5.Text = ""
        txtIDM_1.Text = ""
        txtIDM_2.Text = ""
        txtIDM_3.Text = ""
        txtIDM_4.Text = ""
        txtIDM_5.Text = ""
        ' When blnKeepNames is True, the UHF, VHF and TACAN entries typed for the five callsigns
        ' are kept. The same rule guards the package and side folders below.
        If blnKeepNames = False Then
            txtC1_UHF.Text = ""
            txtC2_UHF.Text = ""
            txtC3_UHF.Text = ""
            txtC4_UHF.Text = ""
            txtC5_UHF.Text = ""
            txtC1_VHF.Text = ""
            txtC2_VHF.Text = ""
            txtC3_VHF.Text = ""
            txtC4_VHF.Text = ""
            txtC5_VHF.Text = ""
            txtTCN_1.Text = ""
            txtTCN_2.Text = ""
            txtTCN_3.Text = ""
            txtTCN_4.Text = ""
            txtTCN_5.Text = ""
        End If
        lblP_Task1.Text = ""
        lblP_Task2.Text = ""
        lblP_Task3.Text = ""
        lblP_Task4.Text = ""
        lblP_Task5.Text = ""
        lblAtis1.Text = ""
        lblAtis2.Text = ""
        lblAA.Text = ""
        lblAG.Text = ""
        lblECM.Text = ""
        lblTanks.Text = ""

        ' Passing Nothing removes the ordnance tooltips, so emptied labels show no stale loadout
        ' text.
        tltOrdnance.SetToolTip(lblAA, Nothing)
        tltOrdnance.SetToolTip(lblAG, Nothing)

        lblGrossWgt.Text = ""
        lblDrag.Text = ""
        lblRotation.Text = ""
        lblRefusal.Text = ""
        lblSolderaClimb.Text = ""
        lblTOFuel.Text = ""
        lblIntFuel.Text = ""
        lblSolderaP.Text = ""

        'Weapon Delivery Card
        txtTGT_Pri.Text = ""
        txtDMPI_Pri.Text = ""
        txtLatLong_Pri.Text = ""
        txtTGT_Sec.Text = ""
        txtDMPI_Sec.Text = ""
        txtLatLong_Sec.Text = ""

        ' Resets the stored target coordinate strings together with their text boxes.
        strPriLatLon = ""
        strSecLatLon = ""

        txtWpn_AttackType.Text = ""

        'Clear ToFrom Drag Chart Input
        fclsMain.cntDTC.strProfile = "None"
        fclsMain.cntDTC.Profiles()

        'Clear Package Folder
        If blnKeepNames = False Then
            txtTanker1.Text = ""
            txtTanker2.Text = ""
            txtTanker1_TCN.Text = ""
            txtTanker2_TCN.Text = ""
            txtTanker1_UHF.Text = ""
            txtTanker2_UHF.Text = ""
            txtTanker1_Loc.Text = ""
            txtTanker2_Loc.Text = ""
            txtTanker1_Notes.Text = ""
            txtTanker2_Notes.Text = ""
            txtAWACS.Text = ""
            txtAWACS_TCN.Text = ""
            txtAWACS_UHF.Text = ""
            txtAWACS_Loc.Text = ""
            txtAWACS_Notes.Text = ""
            txtJSTAR.Text = ""
            txtJSTAR_TCN.Text = ""
            txtJSTAR_UHF.Text = ""
            txtJSTAR_Loc.Text = ""
            txtJSTAR_Notes.Text = ""
            txtFAC.Text = ""
            txtFAC_TCN.Text = ""
            txtFAC_UHF.Text = ""
            txtFAC_Loc.Text = ""
            txtFAC_Notes.Text = ""
        End If

        'Clear Side Folder
        If blnKeepNames = False Then
            txtExtra1.Text = ""
            txtExtra2.Text = ""
            txtExtra3.Text = ""
            txtExtra4.Text = ""
            txtExtra5.Text = ""
        End If

    End Sub
    ''' <summary>
    ''' Blanks the 24 flight plan rows: action, heading, time on steerpoint, altitude, distance and
    ''' KIAS.
    ''' </summary>
    Public Sub ClearFlightplan()
        'Clear Action
        lblAction1.Text = ""
        lblAction2.Text = ""
        lblAction3.Text = ""
        lblAction4.Text = ""
        lblAction5.Text = ""
        lblAction6.Text = ""
        lblAction7.Text = ""
        lblAction8.Text = ""
        lblAction9.Text = ""
        lblAction10.Text = ""
        lblAction11.Text = ""
        lblAction12.Text = ""
        lblAction13.Text = ""
        lblAction14.Text = ""
        lblAction15.Text = ""
        lblAction16.Text = ""
        lblAction17.Text = ""
        lblAction18.Text = ""
        lblAction19.Text = ""
        lblAction20.Text = ""
        lblAction21.Text = ""
        lblAction22.Text = ""
        lblAction23.Text = ""
        lblAction24.Text = ""

        'Clear Hdg
        lblHdg1.Text = ""
        lblHdg2.Text = ""
        lblHdg3.Text = ""
        lblHdg4.Text = ""
        lblHdg5.Text = ""
        lblHdg6.Text = ""
        lblHdg7.Text = ""
        lblHdg8.Text = ""
        lblHdg9.Text = ""
        lblHdg10.Text = ""
        lblHdg11.Text = ""
        lblHdg12.Text = ""
        lblHdg13.Text = ""
        lblHdg14.Text = ""
        lblHdg15.Text = ""
        lblHdg16.Text = ""
        lblHdg17.Text = ""
        lblHdg18.Text = ""
        lblHdg19.Text = ""
        lblHdg20.Text = ""
        lblHdg21.Text = ""
        lblHdg22.Text = ""
        lblHdg23.Text = ""
        lblHdg24.Text = ""

        'Clear TOS
        lblTOS1.Text = ""
        lblTOS2.Text = ""
        lblTOS3.Text = ""
        lblTOS4.Text = ""
        lblTOS5.Text = ""
        lblTOS6.Text = ""
        lblTOS7.Text = ""
        lblTOS8.Text = ""
        lblTOS9.Text = ""
        lblTOS10.Text = ""
        lblTOS11.Text = ""
        lblTOS12.Text = ""
        lblTOS13.Text = ""
        lblTOS14.Text = ""
        lblTOS15.Text = ""
        lblTOS16.Text = ""
        lblTOS17.Text = ""
        lblTOS18.Text = ""
        lblTOS19.Text = ""
        lblTOS20.Text = ""
        lblTOS21.Text = ""
        lblTOS22.Text = ""
        lblTOS23.Text = ""
        lblTOS24.Text = ""

        'Clear Alt
        lblAlt1.Text = ""
        lblAlt2.Text = ""
        lblAlt3.Text = ""
        lblAlt4.Text = ""
        lblAlt5.Text = ""
        lblAlt6.Text = ""
        lblAlt7.Text = ""
        lblAlt8.Text = ""
        lblAlt9.Text = ""
        lblAlt10.Text = ""
        lblAlt11.Text = ""
        lblAlt12.Text = ""
        lblAlt13.Text = ""
        lblAlt14.Text = ""
        lblAlt15.Text = ""
        lblAlt16.Text = ""
        lblAlt17.Text = ""
        lblAlt18.Text = ""
        lblAlt19.Text = ""
        lblAlt20.Text = ""
        lblAlt21.Text = ""
        lblAlt22.Text = ""
        lblAlt23.Text = ""
        lblAlt24.Text = ""

        'Clear Dist
        lblDist1.Text = ""
        lblDist2.Text = ""
        lblDist3.Text = ""
        lblDist4.Text = ""
        lblDist5.Text = ""
        lblDist6.Text = ""
        lblDist7.Text = ""
        lblDist8.Text = ""
        lblDist9.Text = ""
        lblDist10.Text = ""
        lblDist11.Text = ""
        lblDist12.Text = ""
        lblDist13.Text = ""
        lblDist14.Text = ""
        lblDist15.Text = ""
        lblDist16.Text = ""
        lblDist17.Text = ""
        lblDist18.Text = ""
        lblDist19.Text = ""
        lblDist20.Text = ""
        lblDist21.Text = ""
        lblDist22.Text = ""
        lblDist23.Text = ""
        lblDist24.Text = ""

        'Clear KIAS
        txtKias1.Text = ""
        txtKias2.Text = ""
        txtKias3.Text = ""
        txtKias4.Text = ""
        txtKias5.Text = ""
        txtKias6.Text = ""
        txtKias7.Text = ""
        txtKias8.Text = ""
        txtKias9.Text = ""
        txtKias10.Text = ""
        txtKias11.Text = ""
        txtKias12.Text = ""
        txtKias13.Text = ""
        txtKias14.Text = ""
        txtKias15.Text = ""
        txtKias16.Text = ""
        txtKias17.Text = ""
        txtKias18.Text = ""
        txtKias19.Text = ""
        txtKias20.Text = ""
        txtKias21.Text = ""
        txtKias22.Text = ""
        txtKias23.Text = ""
        txtKias24.Text = ""
    End Sub
    ''' <summary>
    ''' Clears only the six target text boxes. Unlike ClearBriefingLabels, it leaves strPriLatLon
    ''' and strSecLatLon untouched.
    ''' </summary>
    Public Sub ClearTargets()
        txtTGT_Pri.Text = ""
        txtDMPI_Pri.Text = ""
        txtLatLong_Pri.Text = ""
        txtTGT_Sec.Text = ""
        txtDMPI_Sec.Text = ""
        txtLatLong_Sec.Text = ""
    End Sub
    ''' <summary>
    ''' Blanks the 24 per-steerpoint fuel boxes.
    ''' </summary>
    Public Sub ClearFuel()
        txtFuel1.Text = ""
        txtFuel2.Text = ""
        txtFuel3.Text = ""
        txtFuel4.Text = ""
        txtFuel5.Text = ""
        txtFuel6.Text = ""
        txtFuel7.Text = ""
        txtFuel8.Text = ""
        txtFuel9.Text = ""
        txtFuel10.Text = ""
        txtFuel11.Text = ""
        txtFuel12.Text = ""
        txtFuel13.Text = ""
        txtFuel14.Text = ""
        txtFuel15.Text = ""
        txtFuel16.Text = ""
        txtFuel17.Text = ""
        txtFuel18.Text = ""
        txtFuel19.Text = ""
        txtFuel20.Text = ""
        txtFuel21.Text = ""
        txtFuel22.Text = ""
        txtFuel23.Text = ""
        txtFuel24.Text = ""
    End Sub
    ''' <summary>
    ''' Blanks the 24 per-steerpoint formation boxes.
    ''' </summary>
    Public Sub ClearFormation()
        txtFormation1.Text = ""
        txtFormation2.Text = ""
        txtFormation3.Text = ""
        txtFormation4.Text = ""
        txtFormation5.Text = ""
        txtFormation6.Text = ""
        txtFormation7.Text = ""
        txtFormation8.Text = ""
        txtFormation9.Text = ""
        txtFormation10.Text = ""
        txtFormation11.Text = ""
        txtFormation12.Text = ""
        txtFormation13.Text = ""
        txtFormation14.Text = ""
        txtFormation15.Text = ""
        txtFormation16.Text = ""
        txtFormation17.Text = ""
        txtFormation18.Text = ""
        txtFormation19.Text = ""
        txtFormation20.Text = ""
        txtFormation21.Text = ""
        txtFormation22.Text = ""
        txtFormation23.Text = ""
        txtFormation24.Text = ""
    End Sub
    ''' <summary>
    ''' Clears the mission label and the airport, delivery and targeting labels on the DTC part of
    ''' the card.
    ''' </summary>
    Public Sub ClearDTCLabels()
        lblMission.Text = ""
        'Airport
        lblDepName.Text = ""
        lblArrName.Text = ""
        lblAltnName.Text = ""
        lblDepTCN.Text = ""
        lblArrTCN.Text = ""
        lblAltnTCN.Text = ""
        lblDepElv.Text = ""
        lblArrElv.Text = ""
        lblAltnElv.Text = ""
        lblDEP_UHF.Text = ""
        lblARR_UHF.Text = ""
        lblALTN_UHF.Text = ""
        lblDEP_VHF.Text = ""
        lblARR_VHF.Text = ""
        lblALTN_VHF.Text = ""
        lblDepRWY.Text = ""
        lblArrRWY.Text = ""
        lblAltnRWY.Text = ""
        lblDepILS.Text = ""
        lblArrILS.Text = ""
        lblAltnILS.Text = ""

        'Delivery
        lblIngrHgt.Text = ""
        lblIngrSpd.Text = ""
        lblRelHgt.Text = ""
        lblRelSpd.Text = ""
        lblAttHed.Text = ""
        lblDA.Text = ""
        lblPullHdg.Text = ""
        lblClimb.Text = ""
        lblTurn.Text = ""

        'Targeting
        lblTGTHUD.Text = ""
        lblVIPbrg.Text = ""
        lblVIPrng.Text = ""
        lblVIPelv.Text = ""
        lblOA1brg.Text = ""
        lblOA1rng.Text = ""
        lblOA1elv.Text = ""
        lblOA2brg.Text = ""
        lblOA2rng.Text = ""
        lblOA2elv.Text = ""
        lblPUPbrg.Text = ""
        lblPUPrng.Text = ""
        lblPUPelv.Text = ""
    End Sub
    ''' <summary>
    ''' Resets every element of Packages in place without reallocating. Packages must already exist,
    ''' for example after ClearPackages. FltNr is set to -1, while the other numeric fields are set
    ''' to zero.
    ''' </summary>
    Public Sub ClearPackage()
        'ReSet Package Var
        For intPkg = 0 To Packages.Length - 1
            Packages(intPkg).AC_Nr = 0
            Packages(intPkg).AC_Type = ""
            Packages(intPkg).Callsign = ""
            Packages(intPkg).F16 = False
            Packages(intPkg).Flt_Id_Creator = 0UI
            Packages(intPkg).Flt_Id_Num = 0UI
            Packages(intPkg).FltNr = -1
            Packages(intPkg).HoldAlt = 0
            Packages(intPkg).HoldStpt = 0
            Packages(intPkg).HoldStptStr = ""
            Packages(intPkg).IDM = ""
            Packages(intPkg).Note = ""
            Packages(intPkg).PushAlt = 0
            Packages(intPkg).PushStpt = 0
            Packages(intPkg).PushTime = 0UI
            Packages(intPkg).RefuelStpt = 0
            Packages(intPkg).TargetStpt = 0
            Packages(intPkg).TargetTime = 0UI
            Packages(intPkg).Task = ""
            Packages(intPkg).TCN = ""
            Packages(intPkg).TransAlt = 0
            Packages(intPkg).UHF = ""
            Packages(intPkg).VHF = ""
        Next
    End Sub

End Class
