' Builds the enemy and friendly search-radar tables from the campaign objectives and picks up to
' fifteen pre-planned threat points for the selected flight. ReadSearchRadars rebuilds both radar
' arrays from scratch, adding one entry per matching objective, with positions converted to feet
' and split into north and east coordinate text. AutoFillPPT ranks the points in tblAF_PPT by
' their nearest distance to any waypoint of FlightTable(SelFlightNr) and rewrites tblAF_PPT in
' that order. It then fills tblCampPPT and tblMissionPPT, clears the Used flags on two other SAM
' tables, redraws the map and refreshes the DTC point labels.
Imports System.Math
Imports LzssManaged.Compression
Imports BMSUtils

Partial Public Class flcsMain
    Inherits System.Windows.Forms.Form

    Public Sub ReadSearchRadars()
        ' Both tables start empty (upper bound -1) so a repeated call rebuilds them rather than
        ' appending; each counter below doubles as the next free index.
        ReDim tblEnemySearchRadar(-1)
        ReDim tblFriendlySearchRadar(-1)

        nmbOfEnemySearchRadar = 0
        nmbOfFriendlySearchRadar = 0

        Dim clsCoord As New clsCoordinates
        Dim j As Integer = 0
        Dim strCoord As String
        Dim I, position As Integer
        Dim myExpection As Exception
        Dim K As Integer
        Dim myException As Exception
        ' j is 0, so every objective is scanned. An objective with a working radar goes to the
        ' enemy table when CheckOwnSideObj is False and to the friendly table when it is True;
        ' objectives without one are skipped.
        For I = j To ObjectiveTable.Length - 1
            If CheckOwnSideObj(I) = False And ObjHasWorkingRadar(I) = True Then
                ' Grows the array by one while keeping earlier entries, so index
                ' nmbOfEnemySearchRadar is the new last slot.
                ReDim Preserve tblEnemySearchRadar(nmbOfEnemySearchRadar)
                tblEnemySearchRadar(nmbOfEnemySearchRadar).CampId = ObjectiveTable(I).campId
                tblEnemySearchRadar(nmbOfEnemySearchRadar).Code = GetSAMCode("Search")
                ' The objective's y becomes FalconX and its x becomes FalconY; half a unit is
                ' added to each before scaling by P.KM_TO_FT.
                tblEnemySearchRadar(nmbOfEnemySearchRadar).FalconX = (ObjectiveTable(I).y + 0.5F) * P.KM_TO_FT
                tblEnemySearchRadar(nmbOfEnemySearchRadar).FalconY = (ObjectiveTable(I).x + 0.5F) * P.KM_TO_FT
                tblEnemySearchRadar(nmbOfEnemySearchRadar).FalconZ = CType(ObjectiveTable(I).z, Single)
                tblEnemySearchRadar(nmbOfEnemySearchRadar).FalconRNG = GetSAMRng("Search")
                ' Right after the ReDim, Length - 1 equals nmbOfEnemySearchRadar, so this reads
                ' the Code just set.
                tblEnemySearchRadar(nmbOfEnemySearchRadar).Name = GetSAMName(tblEnemySearchRadar(tblEnemySearchRadar.Length - 1).Code)
                tblEnemySearchRadar(nmbOfEnemySearchRadar).NameId = ObjectiveTable(I).nameId

                strCoord = clsCoord.FeetToCoords(tblEnemySearchRadar(nmbOfEnemySearchRadar).FalconX, tblEnemySearchRadar(nmbOfEnemySearchRadar).FalconY)
                ' LastIndexOf is zero-based while Mid is one-based. For "N 35/E 127" the slash is
                ' at 4, so North is Mid(s,1,4) = "N 35" and East starts at character 6, giving "E
                ' 127". With no slash, position is -1, Mid rejects the negative length, and the
                ' Catch leaves both fields empty.
                position = strCoord.LastIndexOf("/")
                Try
                    tblEnemySearchRadar(nmbOfEnemySearchRadar).North = Mid(strCoord, 1, position)
                    tblEnemySearchRadar(nmbOfEnemySearchRadar).East = Mid(strCoord, position + 2, strCoord.Length)
                Catch myExpection
                    tblEnemySearchRadar(nmbOfEnemySearchRadar).North = ""
                    tblEnemySearchRadar(nmbOfEnemySearchRadar).East = ""
                End Try

                nmbOfEnemySearchRadar = nmbOfEnemySearchRadar + 1
            ElseIf CheckOwnSideObj(I) = True And ObjHasWorkingRadar(I) = True Then
                ' Same steps as the enemy branch, with K in place of position.
                ReDim Preserve tblFriendlySearchRadar(nmbOfFriendlySearchRadar)
                tblFriendlySearchRadar(nmbOfFriendlySearchRadar).CampId = ObjectiveTable(I).campId
                tblFriendlySearchRadar(nmbOfFriendlySearchRadar).Code = GetSAMCode("Search")
                tblFriendlySearchRadar(nmbOfFriendlySearchRadar).FalconX = (ObjectiveTable(I).y + 0.5F) * P.KM_TO_FT
                tblFriendlySearchRadar(nmbOfFriendlySearchRadar).FalconY = (ObjectiveTable(I).x + 0.5F) * P.KM_TO_FT
                tblFriendlySearchRadar(nmbOfFriendlySearchRadar).FalconZ = CType(ObjectiveTable(I).z, Single)
                tblFriendlySearchRadar(nmbOfFriendlySearchRadar).FalconRNG = GetSAMRng("Search")
                tblFriendlySearchRadar(nmbOfFriendlySearchRadar).Name = GetSAMName(tblFriendlySearchRadar(tblFriendlySearchRadar.Length - 1).Code)
                tblFriendlySearchRadar(nmbOfFriendlySearchRadar).NameId = ObjectiveTable(I).nameId

                strCoord = clsCoord.FeetToCoords(tblFriendlySearchRadar(nmbOfFriendlySearchRadar).FalconX, tblFriendlySearchRadar(nmbOfFriendlySearchRadar).FalconY)
                K = strCoord.LastIndexOf("/")
                Try
                    tblFriendlySearchRadar(nmbOfFriendlySearchRadar).North = Mid(strCoord, 1, K)
                    tblFriendlySearchRadar(nmbOfFriendlySearchRadar).East = Mid(strCoord, K + 2, strCoord.Length)
                Catch myException
                    tblFriendlySearchRadar(nmbOfFriendlySearchRadar).North = ""
                    tblFriendlySearchRadar(nmbOfFriendlySearchRadar).East = ""
                End Try
                nmbOfFriendlySearchRadar = nmbOfFriendlySearchRadar + 1
            End If
        Next
    End Sub

    Private Sub AutoFillPPT()
        Dim clsLDTC As New clsLoadDTC

        Dim distToStpt, dist As Double
        Dim i, j, k, l, m, n, o, nearestIdx As Integer
        Dim campIDX As Integer
        Dim tmpPos, actPos As PointF
        Dim found As Boolean

        Dim tmpTblPPT() As Camp_PPT
        ReDim tmpTblPPT(-1)

        ' Only the first 15 slots of each table are cleared, matching the 15-point limit applied
        ' below.
        Array.Clear(tblCampPPT, 0, 15)
        Array.Clear(tblMissionPPT, 0, 15)

        ' For each point, distToStpt keeps the smallest distance to any waypoint of the selected
        ' flight, with 0 meaning no distance yet. A flight with no waypoints leaves DistToStpt at
        ' 0.
        For i = 0 To nmbOfPPT - 1
            actPos.X = tblAF_PPT(i).FalconX
            actPos.Y = tblAF_PPT(i).FalconY
            For j = 0 To FlightTable(SelFlightNr).numWaypoints - 1
                tmpPos.X = FlightTable(SelFlightNr).waypoints(j).GridY * P.KM_TO_FT
                tmpPos.Y = FlightTable(SelFlightNr).waypoints(j).GridX * P.KM_TO_FT
                dist = P.Distance(tmpPos, actPos)
                If distToStpt > dist Or distToStpt = 0 Then
                    distToStpt = dist
                End If
            Next
            tblAF_PPT(i).DistToStpt = distToStpt
            ' Reset so the next point starts unset.
            distToStpt = 0
        Next

        ReDim Preserve tmpTblPPT(tblAF_PPT.Length - 1)
        Array.Clear(tmpTblPPT, 0, tmpTblPPT.Length)

        campIDX = 0
        ' Selection sort: each pass copies the unmarked point with the smallest DistToStpt into
        ' the next tmpTblPPT slot and marks the source -1 so later passes skip it. Because the
        ' comparison is strict, the lower index wins on ties. After nmbOfPPT passes tmpTblPPT
        ' holds the points nearest-first, and slots past nmbOfPPT stay cleared.
        For j = 0 To nmbOfPPT - 1
            ' Acts as an upper bound so an unmarked point with any smaller distance replaces it.
            dist = 99999999999.0
            found = False
            For m = 0 To nmbOfPPT - 1
                If tblAF_PPT(m).DistToStpt <> -1 Then
                    distToStpt = tblAF_PPT(m).DistToStpt
                    If distToStpt < dist Then
                        dist = distToStpt
                        tmpTblPPT(campIDX) = tblAF_PPT(m)
                        nearestIdx = m
                        found = True
                    End If
                End If
            Next
            If found = True Then
                campIDX = campIDX + 1
                tblAF_PPT(nearestIdx).DistToStpt = -1
                nearestIdx = 0
            End If
        Next

        ' tblAF_PPT now refers to the sorted array, so later indexes into it address the reordered
        ' points.
        tblAF_PPT = tmpTblPPT

        campIDX = 0
        ' Up to 15 points all fit and are copied in nearest-first order.
        If nmbOfPPT <= 15 Then
            For k = 0 To nmbOfPPT - 1
                tblCampPPT(k) = tblAF_PPT(k)
                tblMissionPPT(k) = tblAF_PPT(k)

                tblAF_PPT(k).Used = 1
            Next
        Else
            ' Otherwise walk the sorted list and stop after 15 picks, skipping points whose
            ' FalconRNG is under 30000. A point is taken when any waypoint lies within 1.5 times
            ' its range; for example, a range of 40000 ft accepts a waypoint up to 60000 ft away.
            For l = 0 To nmbOfPPT - 1
                If campIDX > 14 Then
                    Exit For
                ElseIf tblAF_PPT(l).FalconRNG < 30000 Then
                    Continue For
                Else
                    tmpPos.X = tblAF_PPT(l).FalconX
                    tmpPos.Y = tblAF_PPT(l).FalconY
                    For m = 0 To FlightTable(SelFlightNr).numWaypoints - 1
                        actPos.X = FlightTable(SelFlightNr).waypoints(m).GridY * P.KM_TO_FT
                        actPos.Y = FlightTable(SelFlightNr).waypoints(m).GridX * P.KM_TO_FT
                        dist = P.Distance(actPos, tmpPos)
                        If dist < tblAF_PPT(l).FalconRNG * 1.5F Then
                            tblCampPPT(campIDX) = tblAF_PPT(l)
                            tblMissionPPT(campIDX) = tblAF_PPT(l)

                            tblAF_PPT(l).Used = 1
                            If campIDX > 14 Then
                                campIDX = campIDX + 1
                                GoTo exitInnerLoop
                            Else
                                campIDX = campIDX + 1
                                Exit For
                            End If
                        End If
                    Next
exitInnerLoop:
                End If
            Next
        End If


        ' Used flags on the own-side and no-radar SAM tables are reset to 0.
        For n = 0 To tblSamOwnSide.Length - 1
            tblSamOwnSide(n).Used = 0
        Next
        For o = 0 To tblSamNoRadar.Length - 1
            tblSamNoRadar(o).Used = 0
        Next

        ' The map is reset to its origin and redrawn before the DTC labels are refreshed from the
        ' filled tables.
        MapPoint = cntMap.Origin
        Draw(False)

        cntDTC.FillLabelsPPT()
    End Sub
End Class
