' Builds the data card's per-steerpoint flight plan from the selected flight's waypoints and saves
' the rendered card as an image. CreateFlightplan walks the waypoints once. It fills FlightPlan
' and the shared fclsMain.tblMissionSTPT and tblCampSTPT tables with strike slots, leg heading,
' distance, speed, formation, positions and coordinates, then walks backwards to assign fuel;
' Heading, Distance, Speed and RoundSpeed do the per-leg arithmetic. SetTargetSTPTs writes one
' steerpoint into those same tables with action -1, which CreateFlightplan in precision mode
' leaves in place. Headwind reads the headings CreateFlightplan stored, and SaveData and
' SaveDataA5Left write the image from CreateJpgData to disk.
Option Strict Off
Option Explicit On

Imports BMSUtils

Partial Public Class cntDataCard
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' schreibt ins Flightplanarray alle Daten ein
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CreateFlightplan(ByVal Precision As Boolean)
        ' Fills one FlightPlan entry and one row of each shared steerpoint table per waypoint of
        ' the selected flight, then fills fuel in a second, backwards pass. Precision decides
        ' whether tblMissionSTPT rows marked with action -1 keep their positions.
        Dim tmpAC As New Point
        Dim tmpWP As New Point
        Dim time1 As UInteger
        Dim time2 As UInteger
        Dim rSpeed As Integer
        Dim Alt As Integer
        Dim ObjNr As Integer
        Dim Dist As Single
        Dim Coords As String
        Dim North As String
        Dim East As String
        Dim IsDepart As Boolean = False
        'reset Flightplan
        Array.Clear(FlightPlan, 0, 24)
        ' Array.Clear zeroes the first 24 entries; Action and Formation are then set to -1 so
        ' entries past the last waypoint read as empty rather than as action 0.
        For i As Integer = 0 To 23
            Me.FlightPlan(i).Action = -1
            Me.FlightPlan(i).Arrive = 0
            Me.FlightPlan(i).Depart = 0
            Me.FlightPlan(i).Formation = -1
        Next i
        'reset CST table
        Array.Clear(fclsMain.tblCampSTPT, 0, 24)
        'now write data
        Me.PriStrikeStpt = -1
        ' Strike slots start at -1, so the first four target waypoints fill primary, secondary,
        ' tertiary and quaternary in order; from the fourth target on, each one overwrites the
        ' quaternary slot.
        Me.SecStrikeStpt = -1
        Me.TerStrikeStpt = -1
        Me.QuaStrikeStpt = -1
        ' Any exception inside the Try only shows a message box: the tables stay as far as they
        ' were filled and the fuel pass is skipped.
        Try
            For i As Integer = 0 To CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints.Length - 1
                Me.FlightPlan(i).Action = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(i).Action
                If Me.FlightPlan(i).Action = 17 Then 'target
                    If Me.PriStrikeStpt = -1 Then
                        'Primary Target
                        Me.PriStrikeStpt = i
                        ' Files of version 104 or later take the target per pilot seat, older ones
                        ' a single TargetID. Target details are filled only when GetObjNr finds
                        ' the object (not -1), and only for the primary and secondary slots.
                        If fclsMain.intFileVer >= 104 Then
                            ObjNr = fclsMain.GetObjNr(CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(i).DesignatedTargetID(SelPilotSeat))
                            If ObjNr <> -1 Then
                                Dim TgtBld As Integer = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(i).DesignatedTargetBuilding(SelPilotSeat)
                                Me.FillPriTarget(True, ObjNr, TgtBld)
                            End If
                        Else
                            ObjNr = fclsMain.GetObjNr(CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(i).TargetID)
                            If ObjNr <> -1 Then
                                Dim TgtBld As Integer = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(i).TargetBuilding
                                Me.FillPriTarget(True, ObjNr, TgtBld)
                            End If
                        End If
                    ElseIf Me.SecStrikeStpt = -1 Then
                        'Secondary Target
                        Me.SecStrikeStpt = i
                        If fclsMain.intFileVer >= 104 Then
                            ObjNr = fclsMain.GetObjNr(CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(i).DesignatedTargetID(SelPilotSeat))
                            If ObjNr <> -1 Then
                                Dim TgtBld As Integer = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(i).DesignatedTargetBuilding(SelPilotSeat)
                                Me.FillSecTarget(True, ObjNr, TgtBld)
                            End If
                        Else
                            ObjNr = fclsMain.GetObjNr(CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(i).TargetID)
                            If ObjNr <> -1 Then
                                Dim TgtBld As Integer = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(i).TargetBuilding
                                Me.FillSecTarget(True, ObjNr, TgtBld)
                            End If
                        End If
                    ElseIf Me.TerStrikeStpt = -1 Then
                        'Tertiary Target
                        Me.TerStrikeStpt = i
                    Else
                        'Quaternary Target
                        Me.QuaStrikeStpt = i
                    End If
                    ' CST numbers
                    fclsMain.cntPopUp.numWaypoint.Value = i + 1
                    ' Each target waypoint points the three delivery controls at its one-based
                    ' steerpoint number and recalculates them, so after the loop they hold the
                    ' last target waypoint.
                    fclsMain.cntPopUp.STPTChange()
                    fclsMain.cntHADB.numWaypoint.Value = i + 1
                    fclsMain.cntHADB.STPTChange()
                    fclsMain.cntTOSS.numWaypoint.Value = i + 1
                    fclsMain.cntTOSS.STPTChange()
                End If
                Me.FlightPlan(i).Arrive = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(i).Arrive
                Me.FlightPlan(i).Depart = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(i).Depart
                'DISTANCE, HEADING, SPEED
                If i <> 0 Then
                    ' Leg values are stored on the arriving waypoint: entry i holds heading,
                    ' distance and speed from waypoint i-1 to i, so entry 0 keeps zero distance
                    ' and speed.
                    tmpAC.X = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(i - 1).GridX
                    tmpAC.Y = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(i - 1).GridY
                    tmpWP.X = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(i).GridX
                    tmpWP.Y = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(i).GridY
                    'If Teleport at the end of the campaign, then the Y and X is 0 and Action 6
                    If tmpWP.X = 0 And tmpWP.Y = 0 Then Exit For
                    Me.FlightPlan(i).Heading = Heading(tmpAC, tmpWP)
                    Dist = Distance(tmpAC, tmpWP)
                    ' Distance returns feet. FT_TO_NM converts to nautical miles rounded to one
                    ' decimal, and that rounded value is what the fuel pass multiplies.
                    Me.FlightPlan(i).Distance = Math.Round(Dist * P.FT_TO_NM, 1)
                    'depart time of previous Waypoint
                    If IsDepart = True Then
                        'second waypoint of takeoff
                        time1 = Me.FlightPlan(i - 1).Depart
                    Else
                        'first waypoint of takeoff
                        time1 = Me.FlightPlan(i - 1).Arrive
                    End If
                    'ist der Start mit Depart=Arrive?
                    If Me.FlightPlan(i).Depart > Me.FlightPlan(i).Arrive Then
                        ' IsDepart is set only after time1 has been read, so it describes this
                        ' waypoint for the next leg. Waypoint 0 never sets it, so the first leg
                        ' always starts at waypoint 0's Arrive.
                        IsDepart = True
                    Else
                        IsDepart = False
                    End If
                    ' Speed is only called when the arrival is strictly later than time1, which
                    ' keeps its unsigned subtraction from going below zero; 999 flags a leg with
                    ' no usable time.
                    time2 = Me.FlightPlan(i).Arrive
                    If time2 > time1 Then
                        rSpeed = Speed(Dist, time1, time2)
                    Else
                        rSpeed = 999
                    End If
                    If Me.FlightPlan(i).Action = WPAction.RTB Then
                        Alt = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(i - 1).GridZ * 10 / 2
                    Else
                        Alt = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(i).GridZ * 10
                    End If
                    ' RoundSpeed snaps down to a multiple of 5 knots, e.g. 437 becomes 435 and the
                    ' 999 flag becomes 995.
                    Me.FlightPlan(i).Speed = CShort(RoundSpeed(rSpeed))
                End If
                ' ALTITUDE, FORMATION
                Me.FlightPlan(i).Alt = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(i).GridZ * 10
                If fclsMain.Build < 13261 Then
                    Me.FlightPlan(i).Formation = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(i).Formation
                Else 'BMS 4.2 Formation is a byte : Bits 0 -> 3 formation / bits 4 -> 7 spacing
                    Dim byteFormation As Byte
                    Dim stringFormation As String
                    Dim stringSpacing As String
                    byteFormation = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(i).Formation
                    ' Example: a byte of &H95 gives formation 5 and spacing 9 - 8 = +1; only the
                    ' formation number is kept in FlightPlan.
                    stringFormation = CStr(byteFormation And &HF) ' Formation
                    stringSpacing = CStr(((byteFormation >> 4) And &HF) - 8)

                    L.FormationString(CInt(stringFormation))
                    Dim spacingText As String = stringSpacing
                    If CDbl(stringSpacing) > 0 Then spacingText = "+" + stringSpacing
                    spacingText = spacingText + " " + L.SpacingString(CInt(stringSpacing))
                    Me.FlightPlan(i).Formation = CShort(stringFormation)
                End If
                'IAS / Mach
                fclsMain.cntPerformance.TasToIas(FlightPlan(i).Speed, CInt(FlightPlan(i).Alt))
                ' With Precision, position and action in tblMissionSTPT are rewritten only where
                ' its Action is not -1, so steerpoints placed by SetTargetSTPTs keep their
                ' coordinates; distance and track are always rewritten.
                If Precision = True Then
                    If CDbl(fclsMain.tblMissionSTPT(i).Action) <> -1 Then
                        ' Grid cells become feet at the cell centre, e.g. grid X 10 gives (10 +
                        ' 0.5) * KM_TO_FT; altitude is GridZ times 10, matching FlightPlan.Alt.
                        fclsMain.tblMissionSTPT(i).FalconX = CSng(((CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(i).GridX + 0.5) * P.KM_TO_FT))
                        fclsMain.tblMissionSTPT(i).FalconY = CSng(((CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(i).GridY + 0.5) * P.KM_TO_FT))
                        fclsMain.tblMissionSTPT(i).FalconZ = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(i).GridZ * 10
                        fclsMain.tblMissionSTPT(i).Action = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(i).Action
                    End If
                    fclsMain.tblMissionSTPT(i).Distance = CDec(Me.FlightPlan(i).Distance)
                    fclsMain.tblMissionSTPT(i).Track = CDec(Me.FlightPlan(i).Heading)
                Else
                    fclsMain.tblMissionSTPT(i).FalconX = CSng(((CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(i).GridX + 0.5) * P.KM_TO_FT))
                    fclsMain.tblMissionSTPT(i).FalconY = CSng(((CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(i).GridY + 0.5) * P.KM_TO_FT))
                    fclsMain.tblMissionSTPT(i).FalconZ = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(i).GridZ * 10
                    fclsMain.tblMissionSTPT(i).Action = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(i).Action
                    fclsMain.tblMissionSTPT(i).Distance = CDec(Me.FlightPlan(i).Distance)
                    fclsMain.tblMissionSTPT(i).Track = CDec(Me.FlightPlan(i).Heading)
                End If

                ' The campaign row copies the mission row just written, so a kept -1 row in
                ' precision mode is copied over as well.
                fclsMain.tblCampSTPT(i).FalconX = fclsMain.tblMissionSTPT(i).FalconX
                fclsMain.tblCampSTPT(i).FalconY = fclsMain.tblMissionSTPT(i).FalconY
                fclsMain.tblCampSTPT(i).FalconZ = fclsMain.tblMissionSTPT(i).FalconZ
                fclsMain.tblCampSTPT(i).Action = CInt(fclsMain.tblMissionSTPT(i).Action)
                fclsMain.tblCampSTPT(i).Distance = fclsMain.tblMissionSTPT(i).Distance
                fclsMain.tblCampSTPT(i).Track = fclsMain.tblMissionSTPT(i).Track
                If i > 0 Then
                    Dim dif As Double
                    ' HalfWay is the leg midpoint: previous X 1000 and current X 3000 give dif
                    ' 1000 and HalfWayX 2000.
                    dif = (fclsMain.tblCampSTPT(i).FalconX - fclsMain.tblCampSTPT(i - 1).FalconX) / 2
                    fclsMain.tblCampSTPT(i).HalfWayX = CDec(fclsMain.tblCampSTPT(i).FalconX - dif)
                    dif = (fclsMain.tblCampSTPT(i).FalconY - fclsMain.tblCampSTPT(i - 1).FalconY) / 2
                    fclsMain.tblCampSTPT(i).HalfWayY = CDec(fclsMain.tblCampSTPT(i).FalconY - dif)
                End If
                'LATITUDE / LONGITUDE
                Coords = objC.FeetToCoordsBoth(fclsMain.tblCampSTPT(i).FalconY, fclsMain.tblCampSTPT(i).FalconX)
                ' FeetToCoordsBoth takes Y before X; the latitude and longitude strings taken from
                ' its result go into both tables and FlightPlan, so all three agree.
                North = objC.GetNorthDeg(Coords)
                East = objC.GetEastDeg(Coords)
                fclsMain.tblCampSTPT(i).North = North
                fclsMain.tblCampSTPT(i).East = East
                fclsMain.tblMissionSTPT(i).North = North
                fclsMain.tblMissionSTPT(i).East = East
                Me.FlightPlan(i).Latitude = North
                Me.FlightPlan(i).Longtitude = East
            Next i
            'FUEL
            Dim Wpt As Integer = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).numWaypoints - 1
            ' Fuel is accumulated backwards from the last waypoint, starting at AltnFuel and reset
            ' to AltnFuel at each waypoint with action code 4. Each waypoint gets its value before
            ' the burn for the leg arriving there is added.
            Dim tmpFuel As Integer = Me.AltnFuel
            Do Until Wpt = -1
                If CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(Wpt).Action = 4 Then tmpFuel = Me.AltnFuel
                Me.FlightPlan(Wpt).Fuel = tmpFuel
                ' The burn is 20 per NM at or below 5000 ft, 15 up to 25000 ft and 10 above.
                ' Example: AltnFuel 1000 and a last leg of 30 NM at 3000 ft give 1000 at the last
                ' waypoint and 1600 at the one before.
                If Me.FlightPlan(Wpt).Alt <= 5000 Then
                    tmpFuel += 20 * Me.FlightPlan(Wpt).Distance
                ElseIf Me.FlightPlan(Wpt).Alt > 5000 And Me.FlightPlan(Wpt).Alt <= 25000 Then
                    tmpFuel += 15 * Me.FlightPlan(Wpt).Distance
                ElseIf Me.FlightPlan(Wpt).Alt > 25000 Then
                    tmpFuel += 10 * Me.FlightPlan(Wpt).Distance
                End If
                Wpt -= 1
            Loop
            ' Reached only when the whole pass finished without an exception.
            fclsMain.cntPopUp.strDTC = "Both"
            fclsMain.cntHADB.strDTC = "Both"
            fclsMain.cntTOSS.strDTC = "Both"
        Catch ex As Exception : Windows.Forms.MessageBox.Show("Create Flightplan", "Error")
        End Try
    End Sub
    ''' <summary>
    ''' checks if Mission is active and if true, it puts the values in tblCampSTPT and Fill Labels
    ''' </summary>
    ''' <param name="STPT"> Steerpoint</param>
    ''' <param name="FeetX">x feetvalue from stpt</param>
    ''' <param name="FeetY">y feetvalue from stpt</param>
    ''' <param name="North">latitude from stpt</param>
    ''' <param name="East">longtitude from stpt</param>
    ''' <remarks></remarks>
    Private Sub SetTargetSTPTs(ByVal STPT As Integer, ByRef FeetX As Single, ByVal FeetY As Single, ByVal North As String, ByRef East As String)
        ' Both branches can run. With a mission DTC loaded, the steerpoint goes into both tables
        ' and the callsign and mission saved flags are cleared. In campaign mode, only the
        ' campaign table is written and only the callsign flag is cleared.
        If fclsMain.cntDTC.blnMissionDtcLoaded Then
            fclsMain.tblMissionSTPT(STPT).FalconX = FeetX
            fclsMain.tblMissionSTPT(STPT).FalconY = FeetY
            fclsMain.tblMissionSTPT(STPT).North = North
            fclsMain.tblMissionSTPT(STPT).East = East
            ' Action -1 marks the row as placed here. CreateFlightplan reads the mission action
            ' through CDbl, so the string "-1" matches its test and the row keeps these
            ' coordinates.
            fclsMain.tblMissionSTPT(STPT).Action = CStr(-1)
            fclsMain.tblCampSTPT(STPT).FalconX = FeetX
            fclsMain.tblCampSTPT(STPT).FalconY = FeetY
            fclsMain.tblCampSTPT(STPT).North = North
            fclsMain.tblCampSTPT(STPT).East = East
            fclsMain.tblCampSTPT(STPT).Action = -1
            fclsMain.cntDTC.FillLabelsSTPT()
            fclsMain.cntDTC.blnCallsignSaved = False
            fclsMain.cntDTC.blnMissionSaved = False
            fclsMain.cntDTC.Check_Saved_Status()
        End If
        If blnCampaign = True Then
            fclsMain.tblCampSTPT(STPT).FalconX = FeetX
            fclsMain.tblCampSTPT(STPT).FalconY = FeetY
            fclsMain.tblCampSTPT(STPT).North = North
            fclsMain.tblCampSTPT(STPT).East = East
            fclsMain.tblCampSTPT(STPT).Action = -1
            fclsMain.cntDTC.FillLabelsSTPT()
            fclsMain.cntDTC.blnCallsignSaved = False
            fclsMain.cntDTC.Check_Saved_Status()
        End If
    End Sub
    ''' <summary>
    ''' calculates the angle between 2 points
    ''' </summary>
    ''' <param name="StartPoint">startpoint</param>
    ''' <param name="EndPoint">endpoint</param>
    ''' <returns>angle</returns>
    ''' <remarks></remarks>
    Private Function Heading(ByVal StartPoint As Point, ByVal EndPoint As Point) As Single
        ' Returns a compass bearing in degrees with grid Y as north and X as east, above 0 and up
        ' to 360. Due north gives 360 rather than 0, and identical points give 180. Delta is
        ' negative in both sloped cases, so the arctangent comes out negative and adjusts the 90
        ' or 270 base by its sign.
        Dim Winkel, WinkelX, WinkelY As Single
        Dim Delta As Single

        ' Example: from (0,0) to (1,1), Delta is -1, atan(1/-1) is -45 and the result is 90 - 45 =
        ' 45; to (1,-1) the result is 90 + 45 = 135.
        If EndPoint.X > StartPoint.X Then
            Delta = StartPoint.X - EndPoint.X
            If EndPoint.Y > StartPoint.Y Then
                WinkelY = CSng(Math.Atan((EndPoint.Y - StartPoint.Y) / (Delta))) * P.RTD
                Winkel = 90 + WinkelY
            Else
                WinkelY = CSng(Math.Atan((StartPoint.Y - EndPoint.Y) / Delta)) * P.RTD
                Winkel = 90 - WinkelY
            End If
        ElseIf EndPoint.X = StartPoint.X Then
            If EndPoint.Y > StartPoint.Y Then
                Winkel = 360 'Norden
            Else
                Winkel = 180 ' Süden
            End If
        Else
            ' Example: from (0,0) to (-1,1) the result is 270 + 45 = 315; to (-1,-1) it is 270 -
            ' 45 = 225.
            Delta = EndPoint.X - StartPoint.X
            If EndPoint.Y > StartPoint.Y Then
                WinkelY = CSng(Math.Atan((EndPoint.Y - StartPoint.Y) / Delta)) * P.RTD
                Winkel = 270 - WinkelY
            Else
                WinkelY = CSng(Math.Atan((StartPoint.Y - EndPoint.Y) / Delta)) * P.RTD
                Winkel = 270 + WinkelY
            End If
        End If
        Return Winkel
    End Function
    ''' <summary>
    ''' calculates the distance between 2 points
    ''' </summary>
    ''' <param name="StartPoint">startpoint</param>
    ''' <param name="EndPoint">endpoint</param>
    ''' <returns>distance</returns>
    ''' <remarks></remarks>
    Private Function Distance(ByVal StartPoint As Point, ByVal EndPoint As Point) As Single
        ' Both points are in grid units and are scaled by KM_TO_FT before the Pythagorean
        ' distance, so the result is in feet: (0,0) to (3,4) gives 5 times KM_TO_FT.
        Dim Dist As Single
        Dim X1F As PointF
        Dim X2F As PointF
        Dim DifX, DifY As Single
        Dim tmpPhyConst As New clsPhyconst
        X1F.X = StartPoint.X * tmpPhyConst.KM_TO_FT
        X1F.Y = StartPoint.Y * tmpPhyConst.KM_TO_FT
        X2F.X = EndPoint.X * tmpPhyConst.KM_TO_FT
        X2F.Y = EndPoint.Y * tmpPhyConst.KM_TO_FT
        DifX = X2F.X - X1F.X
        DifY = X2F.Y - X1F.Y
        Dist = CSng(Math.Sqrt(DifX ^ 2 + DifY ^ 2))
        Return Dist
    End Function
    ''' <summary>
    ''' calculates the speed
    ''' </summary>
    ''' <param name="Dist">distance between steerpoints</param>
    ''' <param name="StartTime">timestamp of first sleerpoint</param>
    ''' <param name="EndTime"> timestamp of second steerpoint</param>
    ''' <returns>speed</returns>
    ''' <remarks></remarks>
    Private Function Speed(ByVal Dist As Single, ByVal StartTime As UInteger, ByVal EndTime As UInteger) As Integer
        ' Returns 0 when EndTime is 0. Dist in feet divided by 6076.21 gives nautical miles, and
        ' multiplying by 3600 treats the scaled time as seconds. Example: 60762.1 ft over 600
        ' gives 10 NM in 600 s, so 60 knots.
        Dim Time As UInteger
        Dim Knots As Integer
        If EndTime = 0 Then
            Knots = 0
            Exit Function
        End If
        ' The subtraction is unsigned, so EndTime must not be earlier than StartTime;
        ' CreateFlightplan only calls this when it is strictly later.
        Time = EndTime - StartTime
        '16.06.2007 rounding struggles
        Time = CUInt(Time / L.CampaignSeconds)
        ' CUInt rounds the scaled time to the nearest whole number; a leg that rounds to 0 returns
        ' 999 instead of dividing by zero.
        If Time = 0 Then
            Knots = 999
        Else
            Knots = CInt(CSng(Dist / Time / 6076.21) * 3600)
        End If

        Return Knots
    End Function
    ''' <summary>
    ''' rounds the speed to actual IAS
    ''' </summary>
    ''' <param name="Speed">calculated speed</param>
    ''' <returns>actual ias speed</returns>
    ''' <remarks></remarks>
    Private Function RoundSpeed(ByVal Speed As Integer) As Integer
        ' KS Mod 2, minus 1 when at least 1, leaves the fractional part of Speed/10, and Ganz
        ' keeps the whole part; the fraction is then cut to 0 or 0.5. Example: 437 gives KS 43.7,
        ' Rest 0.7, Ganz 43, Rest 0.5 and a result of 435; 432 gives 430.
        Dim KS As Double
        Dim Rest As Double
        Dim Ganz As Integer

        KS = Speed / 10
        Rest = KS Mod 2
        If Rest >= 1 Then Rest = Rest - 1
        Ganz = CInt(KS - Rest)
        If Rest < 0.5 Then
            Rest = 0
        ElseIf Rest >= 0.5 And Rest < 1 Then
            Rest = 0.5
        End If
        RoundSpeed = CInt((Ganz + Rest) * 10)
    End Function
    ''' <summary>
    ''' formats and rounds mach
    ''' </summary>
    ''' <param name="Speed">tas</param>
    ''' <param name="Alt">altitviude</param>
    ''' <returns>mach</returns>
    ''' <remarks></remarks>
    Private Function RoundMach(ByVal Speed As Integer, ByVal Alt As Integer) As String
        ' The Mach value from TasToMach is rounded to two decimals. Below 0.6, the placeholder
        ' ".xx / " is returned; otherwise 0.853, for example, becomes ".85 / ", because the format
        ' has no digit before the point.
        Dim Mach As Single
        Dim tmpStr As String

        Mach = fclsMain.cntPerformance.TasToMach(Speed, Alt)
        Mach = Math.Round(Mach, 2)
        If Mach < 0.6 Then
            tmpStr = ".xx / "
        Else
            tmpStr = Format(Mach, ".#0") & " / "
        End If
        Return tmpStr
    End Function
    ''' <summary>
    ''' calculates the headwind
    ''' </summary>
    ''' <param name="Wpt">steerpoint</param>
    ''' <returns>headwind</returns>
    ''' <remarks></remarks>
    Private Function Headwind(ByVal Wpt As Integer) As Integer
        ' Returns 0 when blnWth is False. Otherwise the result is the wind speed projected onto
        ' the leg heading stored by CreateFlightplan.
        Dim tmpShift As Integer
        Dim Speed As Integer
        Dim Angle As Integer
        Dim DirWind As Integer
        Dim WindComponent As Integer

        If blnWth = False Then
            Headwind = 0
            Exit Function
        End If
        tmpShift = CInt(BasicWeather.ShiftTime(0))
        tmpShift = CInt(BasicWeather.ShiftTime(1))
        tmpShift = CInt(BasicWeather.ShiftTime(2))
        tmpShift = CInt(BasicWeather.ShiftTime(3))
        tmpShift = CInt(BasicWeather.ShiftTime(4))
        tmpShift = CInt(BasicWeather.ShiftType(0))
        tmpShift = CInt(BasicWeather.ShiftType(1))
        tmpShift = CInt(BasicWeather.ShiftType(2))
        tmpShift = CInt(BasicWeather.ShiftType(3))
        tmpShift = CInt(BasicWeather.ShiftType(4))

        ' The weather row is tblWeather(0).Type minus 1, clamped at 0 so a type of 0 still reads
        ' the first row.
        Dim Index As Integer = tblWeather(0).Type - 1
        If Index < 0 Then Index = 0
        Angle = CInt(FlightPlan(Wpt).Heading)
        DirWind = CInt(tblWeather(Index).WindDir)
        Speed = CInt(tblWeather(Index).WindMaxSpdDay)
        ' Example: heading 90 with wind direction 90 at 20 gives cos(0) * 20 = 20; wind direction
        ' 270 gives cos(-180) * 20 = -20.
        WindComponent = CInt(Math.Cos((Angle - DirWind) * Math.PI / 180) * Speed)
        Return WindComponent
    End Function
    ''' <summary>
    ''' checks if flightplan has targets
    ''' </summary>
    ''' <returns>only basewaypoints if not targeted</returns>
    ''' <remarks></remarks>
    Private Function TargetStpt() As Integer
        ' Returns the index of the first waypoint whose action is 9 or above. With none, it falls
        ' back to half the waypoint count rounded by CInt: 7 waypoints give 4, and 5 give 2, by
        ' banker's rounding of 2.5.
        Dim SP As Integer
        SP = CInt(CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints.Length / 2)
        For i As Integer = 0 To CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints.Length - 1
            If CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(i).Action >= 9 Then
                SP = i
                Exit For
            End If
        Next i
        Return SP
    End Function
    ''' <summary>
    ''' saves the datacard. either a5 or a4
    ''' </summary>
    ''' <param name="fName">file path</param>
    ''' <returns> true</returns>
    ''' <remarks></remarks>
    Private Function SaveData(ByVal fName As String) As Boolean
        ' The extension is compared case-sensitively with ".jpg", ".bmp" and ".png". Any other
        ' extension, or no image from CreateJpgData, returns False without writing anything.
        Dim Extension As String
        Dim myBitmap As Bitmap = Nothing
        SaveData = False
        Extension = System.IO.Path.GetExtension(fName)

        myBitmap = Me.CreateJpgData()

        ' On the normal path, the bitmap is disposed after the save whether or not a format
        ' matched.
        If IsNothing(myBitmap) = False Then
            'save Data
            If Extension = ".jpg" Then
                myBitmap.Save(fName, System.Drawing.Imaging.ImageFormat.Jpeg)
                SaveData = True
            ElseIf Extension = ".bmp" Then
                myBitmap.Save(fName, System.Drawing.Imaging.ImageFormat.Bmp)
                SaveData = True
            ElseIf Extension = ".png" Then
                myBitmap.Save(fName, System.Drawing.Imaging.ImageFormat.Png)
                SaveData = True
            End If
        End If

        ' Hier, ganz am ende
        If IsNothing(myBitmap) = False Then myBitmap.Dispose()
    End Function
    ''' <summary>
    ''' saves the left a5 part of the datacard
    ''' </summary>
    ''' <param name="fName">filepath</param>
    ''' <returns>true</returns>
    ''' <remarks></remarks>
    Private Function SaveDataA5Left(ByVal fName As String) As Boolean
        ' Renders the whole card with CreateJpgData, then copies its top-left part into a new
        ' bitmap. The copy is half the width of pnlPage_1's background image (CInt rounds 620.5
        ' down to 620) and its full height. Extension handling matches SaveData, and both bitmaps
        ' are disposed at the end.
        Dim Extension As String
        SaveDataA5Left = False
        Extension = System.IO.Path.GetExtension(fName)

        ' Hier createjpgdata aufrufen und in bitmap mit einasmn
        Dim oBitmap As Bitmap = Me.CreateJpgData()
        ' Dann ein neues, halb so breites bitmap anlegen
        Dim nWidth As Integer = CInt(pnlPage_1.BackgroundImage.Width / 2)
        Dim nHeight As Integer = pnlPage_1.BackgroundImage.Height
        Dim nBitmap As Bitmap
        nBitmap = New Bitmap(nWidth, nHeight)
        Dim nGraphics As Graphics = Graphics.FromImage(nBitmap)
        Dim nSourceRectangle As New Rectangle(0, 0, _
                                              nWidth, _
                                              nHeight)
        Dim nDestinationRectangle As New Rectangle(0, 0, _
                                                   nWidth, _
                                                   nHeight)
        ' Source and destination rectangles are identical, so the pixels are copied one to one
        ' without scaling.
        nGraphics.DrawImage(oBitmap, nDestinationRectangle, nSourceRectangle, GraphicsUnit.Pixel)
        ' Auf dem bitmap zeichnen 
        nGraphics.Dispose()

        ' save left half of Data
        If Extension = ".jpg" Then
            nBitmap.Save(fName, System.Drawing.Imaging.ImageFormat.Jpeg)
            SaveDataA5Left = True
        ElseIf Extension = ".bmp" Then
            nBitmap.Save(fName, System.Drawing.Imaging.ImageFormat.Bmp)
            SaveDataA5Left = True
        ElseIf Extension = ".png" Then
            nBitmap.Save(fName, System.Drawing.Imaging.ImageFormat.Png)
            SaveDataA5Left = True
        End If

        ' Hier, ganz am ende
        oBitmap.Dispose()
        nBitmap.Dispose()
    End Function


End Class
