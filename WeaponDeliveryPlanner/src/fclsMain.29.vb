' Builds enemy and friendly search-radar tables from the campaign objective list, and fills the
' PPT slots for the selected flight with the threats nearest its route. ReadSearchRadars rebuilds
' both tables from scratch on each call, sorting each objective with a working radar by side
' through CheckOwnSideObj. AutoFillPPT needs tblAF_PPT and nmbOfPPT already filled and uses the
' waypoints of FlightTable(SelFlightNr). It ranks the threats by how close they come to the route
' and copies up to 15 into the campaign and mission PPT tables. It then redraws the map and
' refreshes the DTC labels.
Imports BMSUtils

Partial Public Class fclsMain
    Inherits System.Windows.Forms.Form

#Region " Campaign Data File Loading "

    Public Sub ReadSearchRadars()
        ' Resizing to upper bound -1 empties both tables, so each call starts fresh, and the
        ' counts then double as the next free index.
        ReDim Preserve tblEnemySearchRadar(-1)
        ReDim Preserve tblFriendlySearchRadar(-1)
        nmbOfEnemySearchRadar = 0
        nmbOfFriendlySearchRadar = 0
        Dim str As String ' no field initialisation
        Dim PosX As Single ' no field initialisation
        Dim PosY As Single ' no field initialisation

        For i As Integer = 0 To ObjectiveTable.Length - 1
            ' When all three version checks pass, the sim position is already in feet and is only
            ' rounded. Older data gives whole km grid cells, so 0.5 moves the point to the cell
            ' centre before the feet conversion; for example grid x 100 becomes 100.5 × KM_TO_FT.
            If MinorPart >= 35 And Build >= 20434 And intFileVer >= 103 Then
                PosX = CType(Math.Round(ObjectiveTable(i).simPostion.x), Single)
                PosY = CType(Math.Round(ObjectiveTable(i).simPostion.y), Single)
            Else
                PosX = CType((CType(ObjectiveTable(i).x, Single) + 0.5F) * P.KM_TO_FT, Single)
                PosY = CType((CType(ObjectiveTable(i).y, Single) + 0.5F) * P.KM_TO_FT, Single)
            End If
            ' Objectives without a working radar match neither branch and are skipped.
            If CheckOwnSideObj(i) = False And _
            ObjHasWorkingRadar(i) = True Then
                ' The table grows one slot per radar, so after this ReDim its last index equals
                ' the current count.
                ReDim Preserve tblEnemySearchRadar(0 To nmbOfEnemySearchRadar)
                tblEnemySearchRadar(nmbOfEnemySearchRadar).CampId = ObjectiveTable(i).campId
                tblEnemySearchRadar(nmbOfEnemySearchRadar).Code = GetSAMCode("Search")
                tblEnemySearchRadar(nmbOfEnemySearchRadar).FalconX = PosX
                tblEnemySearchRadar(nmbOfEnemySearchRadar).FalconY = PosY
                tblEnemySearchRadar(nmbOfEnemySearchRadar).FalconZ = ObjectiveTable(i).z
                tblEnemySearchRadar(nmbOfEnemySearchRadar).FalconRNG = CType( _
                    GetSAMRng("Search"), Single)
                ' Length - 1 is the slot just written, so the name comes from the code set two
                ' lines above.
                tblEnemySearchRadar(nmbOfEnemySearchRadar).Name = _
                    GetSAMName(tblEnemySearchRadar(tblEnemySearchRadar.Length - 1).Code)
                tblEnemySearchRadar(nmbOfEnemySearchRadar).NameId = ObjectiveTable(i).nameId
                ' FeetToCoordsBoth takes Y before X, and its text result is then parsed into north
                ' and east degrees.
                str = objC.FeetToCoordsBoth(tblEnemySearchRadar( _
                    nmbOfEnemySearchRadar).FalconY, tblEnemySearchRadar( _
                    nmbOfEnemySearchRadar).FalconX)
                tblEnemySearchRadar(nmbOfEnemySearchRadar).North = objC.GetNorthDeg(str)
                tblEnemySearchRadar(nmbOfEnemySearchRadar).East = objC.GetEastDeg(str)
                nmbOfEnemySearchRadar += 1
            ElseIf CheckOwnSideObj(i) = True And _
            ObjHasWorkingRadar(i) = True Then
                ' Same record as the enemy branch, stored in the friendly table with its own
                ' counter.
                ReDim Preserve tblFriendlySearchRadar(0 To nmbOfFriendlySearchRadar)
                tblFriendlySearchRadar(nmbOfFriendlySearchRadar).CampId = ObjectiveTable(i).campId
                tblFriendlySearchRadar(nmbOfFriendlySearchRadar).Code = GetSAMCode("Search")
                tblFriendlySearchRadar(nmbOfFriendlySearchRadar).FalconX = PosX
                tblFriendlySearchRadar(nmbOfFriendlySearchRadar).FalconY = PosY
                tblFriendlySearchRadar(nmbOfFriendlySearchRadar).FalconZ = ObjectiveTable(i).z
                tblFriendlySearchRadar(nmbOfFriendlySearchRadar).FalconRNG = CType( _
                    GetSAMRng("Search"), Single)
                tblFriendlySearchRadar(nmbOfFriendlySearchRadar).Name = _
                    GetSAMName(tblFriendlySearchRadar(tblFriendlySearchRadar.Length - 1).Code)
                tblFriendlySearchRadar(nmbOfFriendlySearchRadar).NameId = ObjectiveTable(i).nameId
                str = objC.FeetToCoordsBoth(tblFriendlySearchRadar( _
                    nmbOfFriendlySearchRadar).FalconY, tblFriendlySearchRadar( _
                    nmbOfFriendlySearchRadar).FalconX)
                tblFriendlySearchRadar(nmbOfFriendlySearchRadar).North = objC.GetNorthDeg(str)
                tblFriendlySearchRadar(nmbOfFriendlySearchRadar).East = objC.GetEastDeg(str)
                nmbOfFriendlySearchRadar += 1
            End If
        Next

    End Sub

#End Region

    ' Loads the PPT with nearest items
    Private Sub AutoFillPPT()
        Dim DtcPPT As New clsLoadDTC()

        Dim newPPT_ As Camp_PPT() = New Camp_PPT() {}
        ' Only the first 15 slots are cleared, matching the at most 15 entries filled below.
        System.Array.Clear(tblCampPPT, 0, 15)
        System.Array.Clear(tblMissionPPT, 0, 15)
        Dim pFlight As New PointF

        Dim pStpt As PointF
        Dim dist, shortestDist As Double
        Dim d As Double
        Dim index As Integer
        Dim found As Boolean

        'Calculates the shortest distance from the all AF threats to the flight path waypoints and writes the the DME into the field
        For i As Integer = 0 To nmbOfPPT - 1
            pFlight.X = tblAF_PPT(i).FalconX
            pFlight.Y = tblAF_PPT(i).FalconY

            For l As Integer = 0 To FlightTable(SelFlightNr).numWaypoints - 1
                pStpt.X = FlightTable(SelFlightNr).waypoints(l).GridX * P.KM_TO_FT
                pStpt.Y = FlightTable(SelFlightNr).waypoints(l).GridY * P.KM_TO_FT

                dist = Convert.ToDouble(objC.Distance(pStpt, pFlight))
                ' A shortestDist of 0 means no waypoint has been checked yet, so the first
                ' distance is always taken; it is reset after each threat. With no waypoints,
                ' DistToStpt stays 0.
                If shortestDist > dist Or shortestDist = 0 Then shortestDist = dist
            Next

            tblAF_PPT(i).DistToStpt = shortestDist
            shortestDist = 0
        Next

        ' newPPT_ receives the threats in ascending DistToStpt order, built by repeatedly picking
        ' the smallest remaining distance.
        System.Array.Resize(newPPT_, tblAF_PPT.Length)
        System.Array.Clear(newPPT_, 0, newPPT_.Length)
        Dim cntSort As Integer = 0


        For i As Integer = 0 To nmbOfPPT - 1
            ' Start by getting the shortest distance of our first element
            d = 9.9999999999 * 10 ^ 10
            found = False
            For j As Integer = 0 To nmbOfPPT - 1
                ' -1 marks threats already placed in newPPT_, so each is picked only once.
                If tblAF_PPT(j).DistToStpt <> -1 Then
                    dist = tblAF_PPT(j).DistToStpt

                    ' Check to see if the current index has the shortest distance
                    If dist < d Then
                        d = dist
                        newPPT_(cntSort) = tblAF_PPT(j)
                        index = j
                        found = True
                    End If
                End If
            Next

            ' Update our new table
            If found Then
                cntSort += 1
                tblAF_PPT(index).DistToStpt = -1
                index = 0
            End If
        Next

        ' From here tblAF_PPT holds the sorted order, so the loops below visit the nearest threats
        ' first.
        tblAF_PPT = newPPT_
        Dim cnterPPT As Integer = 0
        ' With 15 or fewer threats, all are taken. Otherwise a threat is taken only if its range
        ' is at least 30000 ft and some waypoint lies within 1.5 times that range, until 15 are
        ' chosen. For example, FalconRNG 40000 qualifies when a waypoint is under 60000 ft away.
        If nmbOfPPT <= 15 Then
            For i As Integer = 0 To nmbOfPPT - 1
                tblCampPPT(i) = tblAF_PPT(i)
                tblMissionPPT(i) = tblAF_PPT(i)
                tblAF_PPT(i).Used = 1
            Next
        ElseIf nmbOfPPT > 15 Then
            For i As Integer = 0 To nmbOfPPT - 1
                ' A value above 14 means all 15 slots, 0 to 14, are filled.
                If cnterPPT > 14 Then Exit For
                If tblAF_PPT(i).FalconRNG < 30000 Then
                    Continue For
                End If
                pFlight.X = tblAF_PPT(i).FalconX
                pFlight.Y = tblAF_PPT(i).FalconY
                For j As Integer = 0 To FlightTable(SelFlightNr).numWaypoints - 1
                    Dim pointstpt As New PointF
                    pointstpt.X = FlightTable(SelFlightNr).waypoints(j).GridX * P.KM_TO_FT
                    pointstpt.Y = FlightTable(SelFlightNr).waypoints(j).GridY * P.KM_TO_FT
                    d = Convert.ToDouble(objC.Distance(pointstpt, pFlight))
                    If d < 1.5F * tblAF_PPT(i).FalconRNG Then
                        tblCampPPT(cnterPPT) = (tblAF_PPT(i))
                        tblMissionPPT(cnterPPT) = tblAF_PPT(i)
                        tblAF_PPT(i).Used = 1
                        If cnterPPT > 14 Then
                            cnterPPT += 1
                            Exit For
                        End If
                        cnterPPT += 1
                        ' Exit For leaves only the waypoint loop, so each threat is added at most
                        ' once.
                        Exit For
                    End If
                Next
            Next
        End If

        ' The Used flags of the own-side and no-radar SAM tables are cleared, while the chosen AF
        ' threats keep Used = 1.
        For i As Integer = 0 To tblSamOwnSide.Length - 1
            tblSamOwnSide(i).Used = 0
        Next i
        For i As Integer = 0 To tblSamNoRadar.Length - 1
            tblSamNoRadar(i).Used = 0
        Next i
        ' Draw the AF PPT's
        MapPoint = cntMap.Origin
        ' The map is redrawn from its origin before the DTC PPT labels are refilled from the new
        ' tables.
        Draw(False)
        Me.cntDTC.FillLabelsPPT()
    End Sub


#Region " Add Point p "

#End Region

#Region " PPT "

#End Region

End Class
