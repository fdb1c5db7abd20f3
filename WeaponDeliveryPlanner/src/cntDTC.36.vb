' Fills the alternate-airport slot of the data card (tblApt(2)) from the airport, ILS-station,
' objective and unit tables held by fclsMain, then can store that airport as a pre-planned threat
' point. Alternate works in order: position, elevation, TACAN and radio frequencies, runway and
' ILS course, the card labels, and finally the PPT entry. When the airport's own TACAN range is
' not positive, GetClosestTcn supplies the nearest TACAN beacon objective, whose station data is
' used instead. SetRadios separately refreshes the mission radio data using the package count.
Option Strict Off
Option Explicit On

Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports System.Math
Imports BMSUtils
Imports NETGeographicLib
Imports BMSLocation

Imports dbwdp

Partial Public Class cntDTC
    Inherits System.Windows.Forms.UserControl



    ''' <summary>
    ''' Writes the alternate airport into slot 2 of the data card; ID -1 means no airport row, and
    ''' Rwy "0" lets the code pick the runway, while any other value selects the runway whose number
    ''' matches it.
    ''' </summary>
    Public Sub Alternate(ByVal ID As Integer, ByVal Rwy As String)

        ' Despite its name, this holds an index into arrStatIls for the airport's station, or -1
        ' when no station shares its campId.
        Dim IlsCampId As Integer = -1
        Dim intAirportRow As Integer
        Dim intCountryCode As Integer
        Dim intCountryTableRow As Integer
        Dim intIlsId As Integer
        Dim intObjRecordNr As Integer
        Dim intTcnToChange As Integer
        ' Holds the airport's campId first and is later reused for the campId of a borrowed TACAN
        ' beacon.
        Dim intCampId As Integer = -1
        Dim sglCourse As Single
        Dim sglX As Single
        Dim sglY As Single
        Dim sglObjX As Single
        Dim sglObjY As Single
        Dim rwy1 As String
        Dim rwy2 As String
        Dim rwy3 As String
        Dim rwy4 As String
        Dim strPos As String
        Dim strNorth As String
        Dim strEast As String
        Dim intLenNorth As Integer
        Dim intLenEast As Integer
        Dim sglMagVar As Single
        Dim ApPos As PointF
        Dim objClosest As Integer
        Dim dblDistance As Single
        Dim strName As String
        Dim blnPptChanged As Boolean
        ' PPT record built near the end and handed to ChangePPT, which reports through
        ' blnPptChanged whether it was applied.
        Dim sPptToChange As fclsMain.Camp_PPT

        ' This path ends with Exit Sub, so elevation, TACAN, radios, runway and the PPT step below
        ' never run for it.
        If ID = -1 Then
            ' A carrier or no flight has no airport row (GetAirportRow would give row 0), so the
            ' slot keeps only the name and position set here.
            fclsMain.cntDataCard.tblApt(2) = Nothing
            If fclsMain.SelFlightNr <> -1 Then
                ' Finds the carrier objective that is the target of the selected flight's
                ' alternate steerpoint.
                intObjRecordNr = fclsMain.GetCarrierObjNr(fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints(fclsMain.SelFlightAltnStpt).TargetID)
                If fclsMain.IsCarrierObjective(intObjRecordNr) = True Then
                    ' entityType carries an offset of 100 over the class-table index;
                    ' GetClosestTcn subtracts the same 100.
                    intCountryCode = fclsMain.ObjectiveTable(intObjRecordNr).entityType - 100
                    If intCountryCode <= fclsMain.classTableEntries.Length And intCountryCode <> -1 Then
                        intCountryTableRow = fclsMain.GetCarrierNr(intCountryCode)
                        fclsMain.cntDataCard.tblApt(2).Name = fclsMain.GetCarrierType(intCountryTableRow)

                        ' Card X comes from the unit's y and card Y from its x; adding 0.5 moves
                        ' to the middle of the km grid cell before scaling to feet, e.g. y = 100
                        ' gives 100.5 * KM_TO_FT.
                        sglX = (fclsMain.UnitTable(intCountryTableRow).y + 0.5) * P.KM_TO_FT
                        sglY = (fclsMain.UnitTable(intCountryTableRow).x + 0.5) * P.KM_TO_FT
                        fclsMain.cntDataCard.tblApt(2).X = sglX
                        fclsMain.cntDataCard.tblApt(2).Y = sglY
                    End If
                End If
            Else
                ' With no flight selected, the slot is blanked and placed at the origin.
                fclsMain.cntDataCard.tblApt(2).Name = ""
                fclsMain.cntDataCard.tblApt(2).X = 0
                fclsMain.cntDataCard.tblApt(2).Y = 0
            End If
            fclsMain.cntDataCard.FillAptLabels()
            Exit Sub

        Else
            intAirportRow = fclsMain.GetAirportRow(ID)
            intCampId = fclsMain.AirportTable(intAirportRow).campId
            ' The first station whose CampId equals the airport's is kept; IlsCampId staying -1
            ' routes TACAN and radio data to the airport table below.
            For intIlsId = 0 To fclsMain.arrStatIls.Length - 1
                If intCampId = fclsMain.arrStatIls(intIlsId).CampId Then
                    IlsCampId = intIlsId
                    Exit For
                End If
            Next
            intCountryCode = fclsMain.AirportTable(intAirportRow).countryId
            intCountryTableRow = fclsMain.GetCountryRow(intCountryCode)
            ' An airport from another theater leaves the card untouched, because the method exits
            ' before anything has been written.
            If fclsMain.CountryTable(intCountryTableRow).theaterId <> fclsMain.intTheaterBase Then
                Exit Sub
            End If

            fclsMain.cntDataCard.tblApt(2).Name = L.FixName(fclsMain.AirportTable(intAirportRow).name)
            fclsMain.cntDataCard.tblApt(2).CampId = fclsMain.AirportTable(intAirportRow).campId

            intObjRecordNr = fclsMain.GetObjNrFromCampId(fclsMain.AirportTable(intAirportRow).campId)
            If intObjRecordNr <> -1 Then
                ' simPostion is read only when all three version checks pass; otherwise the grid
                ' coordinates are converted to feet.
                If fclsMain.MinorPart >= 35 And fclsMain.Build >= 20434 And fclsMain.intObjFileVer >= 103 Then
                    sglObjX = fclsMain.ObjectiveTable(intObjRecordNr).simPostion.x
                    sglObjY = fclsMain.ObjectiveTable(intObjRecordNr).simPostion.y
                Else
                    sglObjX = (fclsMain.ObjectiveTable(intObjRecordNr).x + 0.5) * P.KM_TO_FT
                    sglObjY = (fclsMain.ObjectiveTable(intObjRecordNr).y + 0.5) * P.KM_TO_FT
                End If

                sglX = sglObjX
                sglY = sglObjY
            Else
                ' Without a matching objective, the airport table's own coordinates are used
                ' directly.
                sglX = fclsMain.AirportTable(intAirportRow).x
                sglY = fclsMain.AirportTable(intAirportRow).y
            End If

            fclsMain.cntDataCard.tblApt(2).X = sglX
            fclsMain.cntDataCard.tblApt(2).Y = sglY

        End If

        ' The terrain height is rounded to a whole number and replaces the table elevation only
        ' when they differ by more than 1; e.g. terrain 123.4 rounds to 123, and against z = 120
        ' the difference of 3 makes 123 the elevation with ElvByTerrain set.
        If fclsMain.terrainLoaded Then
            Dim TerrainElevation As Single = CSng(Math.Round(fclsMain.GetTerrainHeight(sglY, sglX), 0))

            If Abs(TerrainElevation - fclsMain.AirportTable(intAirportRow).z) > 1 Then
                fclsMain.cntDataCard.tblApt(2).Elv = TerrainElevation
                fclsMain.cntDataCard.tblApt(2).ElvByTerrain = True
            Else
                fclsMain.cntDataCard.tblApt(2).Elv = fclsMain.AirportTable(intAirportRow).z
                fclsMain.cntDataCard.tblApt(2).ElvByTerrain = False
            End If
        Else
            fclsMain.cntDataCard.tblApt(2).Elv = fclsMain.AirportTable(intAirportRow).z
            fclsMain.cntDataCard.tblApt(2).ElvByTerrain = False

        End If

        ' An Integer compares equal to Nothing only when it is 0, so this scan runs for record 0
        ' alone, and the last objective with a matching campId wins.
        If intObjRecordNr = Nothing Then
            For i As Integer = 0 To fclsMain.ObjectiveTable.Length - 1
                If fclsMain.AirportTable(intAirportRow).campId = fclsMain.ObjectiveTable(i).campId Then
                    intObjRecordNr = i
                End If
            Next
        End If

        ' Station data from arrStatIls takes precedence over the airport table whenever a station
        ' was matched.
        If IlsCampId <> -1 Then
            intTcnToChange = fclsMain.arrStatIls(IlsCampId).TCN_Range

            ' A range of 0 or less is treated as having no TACAN, so the fields are cleared and a
            ' nearby beacon is searched for instead.
            If intTcnToChange <= 0 Then

                fclsMain.cntDataCard.tblApt(2).TCN = ""
                fclsMain.cntDataCard.tblApt(2).TCN_Rng = ""
                objClosest = GetClosestTcn(intObjRecordNr, dblDistance)

                ' A beacon is borrowed only when GetClosestTcn found one and its distance is
                ' within 6 times NM_TO_KM.
                If objClosest <> -1 AndAlso dblDistance <= 6 * L.NM_TO_KM Then
                    intCampId = fclsMain.ObjectiveTable(objClosest).campId

                    Dim TcnArrayNr As Integer = -1
                    ' The beacon's own station entry supplies its channel, band and range; without
                    ' one, the TACAN fields stay empty.
                    For intIlsId = 0 To fclsMain.arrStatIls.Length - 1
                        If intCampId = fclsMain.arrStatIls(intIlsId).CampId Then
                            TcnArrayNr = intIlsId
                            Exit For
                        End If
                    Next

                    If TcnArrayNr <> -1 Then
                        ' The trailing "*" appears only on channels borrowed from a nearby beacon,
                        ' which sets them apart from the airport's own.
                        fclsMain.cntDataCard.tblApt(2).TCN = CStr(fclsMain.arrStatIls(TcnArrayNr).TCN_Channel) & " " & fclsMain.arrStatIls(TcnArrayNr).TCN_Band & "*"
                        fclsMain.cntDataCard.tblApt(2).TCN_Rng = CStr(fclsMain.arrStatIls(TcnArrayNr).TCN_Range)
                    End If
                End If

            Else
                fclsMain.cntDataCard.tblApt(2).TCN = CStr(fclsMain.arrStatIls(IlsCampId).TCN_Channel) & " " & fclsMain.arrStatIls(IlsCampId).TCN_Band
                fclsMain.cntDataCard.tblApt(2).TCN_Rng = CStr(intTcnToChange)
            End If

            ' Stored frequencies are divided by 1000 for the card, e.g. 251000 becomes 251.
            fclsMain.cntDataCard.tblApt(2).UHF = fclsMain.arrStatIls(IlsCampId).UHF / 1000
            fclsMain.cntDataCard.tblApt(2).VHF = fclsMain.arrStatIls(IlsCampId).VHF / 1000

            fclsMain.cntDataCard.tblApt(2).AtisVHF = fclsMain.arrStatIls(IlsCampId).ATIS_freq_VHF / 1000
            fclsMain.cntDataCard.tblApt(2).GndUHF = fclsMain.arrStatIls(IlsCampId).GroundUHF / 1000
            fclsMain.cntDataCard.tblApt(2).AppUHF = fclsMain.arrStatIls(IlsCampId).ApproachUHF / 1000
            fclsMain.cntDataCard.tblApt(2).OpsUHF = fclsMain.arrStatIls(IlsCampId).OpsUHF / 1000
            fclsMain.cntDataCard.tblApt(2).LsoUHF = fclsMain.arrStatIls(IlsCampId).LsoUHF / 1000
        Else
            ' This branch mirrors the station branch above but reads the TACAN and radio values
            ' from the airport row.
            intTcnToChange = fclsMain.AirportTable(intAirportRow).tcnRange

            If intTcnToChange <= 0 Then

                fclsMain.cntDataCard.tblApt(2).TCN = ""
                fclsMain.cntDataCard.tblApt(2).TCN_Rng = ""
                objClosest = GetClosestTcn(intObjRecordNr, dblDistance)

                If objClosest <> -1 AndAlso dblDistance <= 6 * L.NM_TO_KM Then
                    intCampId = fclsMain.ObjectiveTable(objClosest).campId

                    Dim TcnArrayNr As Integer = -1
                    For intIlsId = 0 To fclsMain.arrStatIls.Length - 1
                        If intCampId = fclsMain.arrStatIls(intIlsId).CampId Then
                            TcnArrayNr = intIlsId
                            Exit For
                        End If
                    Next

                    If TcnArrayNr <> -1 Then
                        fclsMain.cntDataCard.tblApt(2).TCN = CStr(fclsMain.arrStatIls(TcnArrayNr).TCN_Channel) & " " & fclsMain.arrStatIls(TcnArrayNr).TCN_Band & "*"
                        fclsMain.cntDataCard.tblApt(2).TCN_Rng = CStr(fclsMain.arrStatIls(TcnArrayNr).TCN_Range)
                    End If
                End If

            Else
                ' Here the airport's own channel and band are shown without the "*" marker.
                fclsMain.cntDataCard.tblApt(2).TCN = CStr(fclsMain.AirportTable(intAirportRow).tcnChnl) & " " & fclsMain.AirportTable(intAirportRow).tcnBand
                fclsMain.cntDataCard.tblApt(2).TCN_Rng = CStr(intTcnToChange)
            End If

            fclsMain.cntDataCard.tblApt(2).UHF = fclsMain.AirportTable(intAirportRow).uhf / 1000
            fclsMain.cntDataCard.tblApt(2).VHF = fclsMain.AirportTable(intAirportRow).vhf / 1000

            fclsMain.cntDataCard.tblApt(2).AtisVHF = fclsMain.AirportTable(intAirportRow).AtisVhf / 1000
            fclsMain.cntDataCard.tblApt(2).GndUHF = fclsMain.AirportTable(intAirportRow).GndUhf / 1000
            fclsMain.cntDataCard.tblApt(2).AppUHF = fclsMain.AirportTable(intAirportRow).AppUhf / 1000
            fclsMain.cntDataCard.tblApt(2).OpsUHF = fclsMain.AirportTable(intAirportRow).OpsUhf / 1000
            fclsMain.cntDataCard.tblApt(2).LsoUHF = fclsMain.AirportTable(intAirportRow).LsoUhf / 1000
        End If


        ' The ILS frequencies are read as strings so the runway test can treat "" and "0" both as
        ' no ILS.
        rwy1 = fclsMain.AirportTable(intAirportRow).runway(0).ilsFreq
        rwy2 = fclsMain.AirportTable(intAirportRow).runway(1).ilsFreq
        rwy3 = fclsMain.AirportTable(intAirportRow).runway(2).ilsFreq
        rwy4 = fclsMain.AirportTable(intAirportRow).runway(3).ilsFreq

        ' Without magnetic-variation data, sglMagVar stays 0 and the courses below are not
        ' adjusted.
        If fclsMain.blnGotMagVar Then
            ApPos.X = sglX
            ApPos.Y = sglY
            sglMagVar = fclsMain.GetMagVar(ApPos)
        End If

        ' Runways are checked from index 3 down to 0, and each block overwrites the card, so the
        ' lowest-indexed runway with an ILS frequency wins, and index 0 also when none has one.
        ' Reordering these blocks changes which runway is shown.
        If Rwy = "0" Then
            ' RWY is cleared first so the runway 0 block can tell that no other runway was chosen
            ' and fall back to runway 0.
            fclsMain.cntDataCard.tblApt(2).RWY = ""
            If rwy4 <> "" AndAlso rwy4 <> "0" Then
                fclsMain.cntDataCard.tblApt(2).RWY = CStr(fclsMain.AirportTable(intAirportRow).runway(3).nr)
                ' The stored frequency is divided by 100, e.g. 10950 becomes 109.5.
                fclsMain.cntDataCard.tblApt(2).ILS = fclsMain.AirportTable(intAirportRow).runway(3).ilsFreq / 100
                sglCourse = fclsMain.AirportTable(intAirportRow).runway(3).coarse
                ' The variation at the airport position is subtracted from the stored course, e.g.
                ' 90 with a variation of 5 gives 85, before WrapCourse is applied.
                If fclsMain.blnGotMagVar Then sglCourse = sglCourse - sglMagVar
                sglCourse = CSng(WrapCourse(sglCourse))
                fclsMain.cntDataCard.tblApt(2).ILS_Crs = CStr(sglCourse)
            End If

            If rwy3 <> "" AndAlso rwy3 <> "0" Then
                fclsMain.cntDataCard.tblApt(2).RWY = CStr(fclsMain.AirportTable(intAirportRow).runway(2).nr)
                fclsMain.cntDataCard.tblApt(2).ILS = fclsMain.AirportTable(intAirportRow).runway(2).ilsFreq / 100
                sglCourse = fclsMain.AirportTable(intAirportRow).runway(2).coarse
                If fclsMain.blnGotMagVar Then sglCourse = sglCourse - sglMagVar
                sglCourse = CSng(WrapCourse(sglCourse))
                fclsMain.cntDataCard.tblApt(2).ILS_Crs = CStr(sglCourse)
            End If

            If rwy2 <> "" AndAlso rwy2 <> "0" Then
                fclsMain.cntDataCard.tblApt(2).RWY = CStr(fclsMain.AirportTable(intAirportRow).runway(1).nr)
                fclsMain.cntDataCard.tblApt(2).ILS = fclsMain.AirportTable(intAirportRow).runway(1).ilsFreq / 100
                sglCourse = fclsMain.AirportTable(intAirportRow).runway(1).coarse
                If fclsMain.blnGotMagVar Then sglCourse = sglCourse - sglMagVar
                sglCourse = CSng(WrapCourse(sglCourse))
                fclsMain.cntDataCard.tblApt(2).ILS_Crs = CStr(sglCourse)
            End If

            If (rwy1 <> "" AndAlso rwy1 <> "0") OrElse fclsMain.cntDataCard.tblApt(2).RWY = "" Then
                fclsMain.cntDataCard.tblApt(2).RWY = CStr(fclsMain.AirportTable(intAirportRow).runway(0).nr)
                fclsMain.cntDataCard.tblApt(2).ILS = fclsMain.AirportTable(intAirportRow).runway(0).ilsFreq / 100
                sglCourse = fclsMain.AirportTable(intAirportRow).runway(0).coarse
                If fclsMain.blnGotMagVar Then sglCourse = sglCourse - sglMagVar
                sglCourse = CSng(WrapCourse(sglCourse))
                fclsMain.cntDataCard.tblApt(2).ILS_Crs = CStr(sglCourse)
            End If

        Else
            ' The first runway whose cleaned-up number equals Rwy is used; with no match, the RWY,
            ' ILS and course fields keep whatever they held before.
            For i As Integer = 0 To 3
                If Rwy = L.FixName(New String(fclsMain.AirportTable(intAirportRow).runway(i).nr)) Then
                    fclsMain.cntDataCard.tblApt(2).RWY = L.FixName(New String(fclsMain.AirportTable(intAirportRow).runway(i).nr))
                    fclsMain.cntDataCard.tblApt(2).ILS = fclsMain.AirportTable(intAirportRow).runway(i).ilsFreq / 100
                    sglCourse = fclsMain.AirportTable(intAirportRow).runway(i).coarse
                    If fclsMain.blnGotMagVar Then sglCourse = sglCourse - sglMagVar
                    sglCourse = CSng(WrapCourse(sglCourse))
                    fclsMain.cntDataCard.tblApt(2).ILS_Crs = CStr(sglCourse)
                    Exit For
                End If
            Next
        End If

        ' Labels are refreshed before the PPT step, which runs only under the flags checked below.
        fclsMain.cntDataCard.FillAptLabels()

        ' The coordinate text is built from the airport table's x and y, not from the sglX/sglY
        ' chosen above, so it can differ from the card position.
        strPos = objC.FeetToCoordsBoth(fclsMain.AirportTable(intAirportRow).y, fclsMain.AirportTable(intAirportRow).x)
        strNorth = objC.GetNorthDeg(strPos)
        strEast = objC.GetEastDeg(strPos)
        intLenNorth = strNorth.Length
        intLenEast = strEast.Length

        ' When the latitude does not start with a digit, its first character is dropped and the
        ' rest trimmed, leaving only the numeric part for the PPT.
        If IsNumeric(CChar(Mid(strNorth, 1, 1))) = False Then
            strNorth = Mid(strNorth, 2, intLenNorth)
            strNorth = Trim(strNorth)
        End If

        ' The same first-character test for the longitude.
        If IsNumeric(CChar(Mid(strEast, 1, 1))) = False Then
            strEast = Mid(strEast, 2, intLenEast)
            strEast = Trim(strEast)
        End If

        ' The airport becomes a pre-planned threat point only when both flags are set.
        If blnVersion = True AndAlso blnAskForPPT = True Then

            strName = "BaseDefenseZone"
            Dim sElev As String = lblELV_Val.Text
            ' Apostrophes are removed so that CSng can parse a label such as 1234' as 1234.
            sElev = sElev.Replace("'", "")

            ' The PPT number and steerpoint number are fixed values and do not depend on the
            ' airport.
            sPptToChange.Nr = 69
            sPptToChange.StptNr = 38
            sPptToChange.North = strNorth
            sPptToChange.East = strEast
            sPptToChange.FalconZ = CSng(sElev)
            sPptToChange.Name = strName

            ChangePPT(sPptToChange, blnPptChanged)

            ' On success, the result is copied to entry 13 of either the campaign or the mission
            ' PPT table, with FalconX/FalconY taken from sglX/sglY.
            If blnPptChanged Then
                If blnCamp_TE Then
                    fclsMain.tblCampPPT(13).Name = sPptToChange.Name
                    fclsMain.tblCampPPT(13).North = sPptToChange.North
                    fclsMain.tblCampPPT(13).East = sPptToChange.East
                    fclsMain.tblCampPPT(13).FalconX = sglX
                    fclsMain.tblCampPPT(13).FalconY = sglY
                    fclsMain.tblCampPPT(13).FalconZ = sPptToChange.FalconZ
                    fclsMain.tblCampPPT(13).FalconRNG = sPptToChange.FalconRNG
                    fclsMain.tblCampPPT(13).Code = sPptToChange.Code
                Else
                    fclsMain.tblMissionPPT(13).Name = sPptToChange.Name
                    fclsMain.tblMissionPPT(13).North = sPptToChange.North
                    fclsMain.tblMissionPPT(13).East = sPptToChange.East
                    fclsMain.tblMissionPPT(13).FalconX = sglX
                    fclsMain.tblMissionPPT(13).FalconY = sglY
                    fclsMain.tblMissionPPT(13).FalconZ = sPptToChange.FalconZ
                    fclsMain.tblMissionPPT(13).FalconRNG = sPptToChange.FalconRNG
                    fclsMain.tblMissionPPT(13).Code = sPptToChange.Code
                End If
            End If


            FillLabelsPPT()

            LabelVisCheckPpt()

            ' Which unsaved flag is cleared depends on whether the campaign button is enabled;
            ' Check_Saved_Status then acts on that flag.
            If btnCampaign.Enabled = False Then
                blnCallsignSaved = False
            Else
                blnMissionSaved = False
            End If
            Check_Saved_Status()

            ' The map is redrawn so the new PPT appears on it.
            fclsMain.cntDataCard.FillMap()

        End If
    End Sub


    ''' <summary>
    ''' Returns the objective index of the TACAN beacon nearest to objective ObjNr, or -1, and
    ''' passes that distance back through BestDist.
    ''' </summary>
    Public Function GetClosestTcn(ByVal ObjNr As Integer, ByRef BestDist As Single) As Integer

        Dim intEntityType As Integer
        Dim dblDistance As Single
        GetClosestTcn = -1
        ' Starting at 100 means only beacons closer than 100 grid-distance units can be chosen; if
        ' none are, the result stays -1 and BestDist stays 100.
        BestDist = 100

        ' Any exception ends the search and is absorbed; an invalid ObjNr fails on the first
        ' beacon, so the result remains -1.
        Try
            With fclsMain

                For i As Integer = 0 To .ObjectiveTable.Length - 1
                    intEntityType = .ObjectiveTable(i).entityType - 100
                    ' Entries whose offset type falls outside the class table are skipped before
                    ' classTableEntries is indexed.
                    If intEntityType >= 0 And intEntityType < .classTableEntries.Length Then
                        If .classTableEntries(intEntityType).vuClassData.classInfo_(2) = Classification.Air_TacanBeacon Then

                            ' The distance uses the grid x and y of both objectives, not their
                            ' simPostion.
                            dblDistance = L.GridDistance(.ObjectiveTable(ObjNr).x, .ObjectiveTable(ObjNr).y, _
                                                         .ObjectiveTable(i).x, .ObjectiveTable(i).y)
                            ' Only a strictly smaller distance replaces the best, so on a tie the
                            ' lower index is kept.
                            If dblDistance < BestDist Then
                                BestDist = dblDistance
                                GetClosestTcn = i
                            End If
                        End If
                    End If
                Next

            End With
        Catch ex As Exception
        End Try


    End Function
    ''' <summary>
    ''' Refreshes the mission radio settings and comments for the current package count, then fills
    ''' the radio data.
    ''' </summary>
    Public Sub SetRadios()
        Dim intTemp As Integer

        ' The count of data-card packages is passed as the argument to both calls that follow.
        intTemp = fclsMain.cntDataCard.Packages.Length
        SetMissionRadio(intTemp)
        SetMissionComments(intTemp)
        FillRadiodata()
    End Sub




End Class
