' Fills the departure entry, slot 0 of the data card's airport table, from the campaign tables
' held on fclsMain and then redraws the card through FillAptLabels. Departure takes either -1 or
' an airport ID. With -1 it uses the carrier named by the selected flight's first waypoint. With
' an airport ID it runs a longer chain: position from the objective or airport table, elevation
' from terrain when that disagrees, TACAN and radio frequencies from the station list or the
' airport record, and one runway's ILS frequency and magnetic course. Nothing happens unless
' fclsMain.blnAirports is set, and an airport in another theater leaves the entry untouched. The
' slot is reset only on the carrier path, so on the airport path any field that is not written
' keeps its earlier value.
Partial Public Class cntDTC
    Inherits UserControl

#Region "Variables"
    ''' <summary>
    ''' Read only by the last check in Departure, and only when blnVersion is also set.
    ''' </summary>
    Public blnAskForPPT As Boolean
#End Region


#Region "Routines"


    ''' <summary>
    ''' Fills the departure entry tblApt(0) from either the selected flight's carrier (ID -1) or the
    ''' airport with this ID. It sets name and position, and for an airport also elevation, TACAN,
    ''' radio frequencies and ILS runway with magnetic course.
    ''' </summary>
    Sub Departure(ID As Integer, Rwy As String)
        ' Index of the airport's entry in fclsMain.arrStatIls. It stays -1 when no entry shares
        ' the airport's campaign ID, and then the TACAN and radio values come from the airport
        ' record instead.
        Dim intAirportRow As Integer = -1
        ' Holds the airport's campaign ID first and is later overwritten with the campaign ID of a
        ' neighbouring TACAN objective.
        Dim intCampID As Integer = -1
        ' Objective number of the carrier or airport; GetClosestTcn is given this value when the
        ' airport has no TACAN range of its own.
        Dim intObj As Integer
        Dim defObjElv As Single
        If fclsMain.blnAirports = True Then
            Dim AptRow As Integer
            Dim AirportX As Single
            Dim AirportY As Single
            Dim AirportImpX As Single
            Dim AirportImpY As Single
            Dim iCountry As Integer
            Dim CountryTableRow As Integer
            ' Passed to GetClosestTcn and afterwards compared, as a distance in kilometres, with
            ' the 6 nm limit.
            Dim RadarClosest As Single

            Dim classRecord As Integer
            Dim carrierUnitPtr As Integer
            Dim magV As Single
            Dim rwyCourse As Single
            Dim AptPos As PointF

            If ID = -1 Then
                ' A carrier or no flight has no airport row (GetAirportRow would give row 0), so
                ' the slot keeps only the name and position set here.
                fclsMain.cntDataCard.tblApt(0) = Nothing
                If fclsMain.SelFlightNr <> -1 Then
                    ' The carrier is found through the TargetID of waypoint 0 of the selected
                    ' flight, so that flight's first waypoint must point at the carrier objective.
                    intObj = fclsMain.GetCarrierObjNr(CType(fclsMain.FlightTable(fclsMain.SelFlightNr), BMSUtils.Unit).waypoints(0).TargetID)

                    If fclsMain.IsCarrierObjective(intObj) Then

                        ' Subtracting 100 turns the entity type into a class table index, so type
                        ' 153 gives record 53; a result of -1 is skipped below.
                        classRecord = CType(fclsMain.ObjectiveTable(intObj), BMSUtils.CampaignBase).entityType - 100
                        If classRecord <= fclsMain.classTableEntries.Length Then
                            If classRecord <> -1 Then
                                carrierUnitPtr = fclsMain.GetCarrierNr(classRecord)

                                fclsMain.cntDataCard.tblApt(0).Name = fclsMain.GetCarrierType(carrierUnitPtr)
                                ' The unit's y feeds X and its x feeds Y. Half a unit is added
                                ' before scaling, so a value of 40 becomes 40.5 * KM_TO_FT.
                                AirportX = (CType(fclsMain.UnitTable(carrierUnitPtr), BMSUtils.CampaignBase).y + 0.5F) * P.KM_TO_FT
                                AirportY = (CType(fclsMain.UnitTable(carrierUnitPtr), BMSUtils.CampaignBase).x + 0.5F) * P.KM_TO_FT
                                fclsMain.cntDataCard.tblApt(0).X = AirportX
                                fclsMain.cntDataCard.tblApt(0).Y = AirportY
                            End If
                        End If
                    End If
                Else
                    ' With no flight selected, the slot ends up with an empty name at 0, 0 before
                    ' the labels are redrawn.
                    fclsMain.cntDataCard.tblApt(0).Name = ""
                    fclsMain.cntDataCard.tblApt(0).X = 0.0
                    fclsMain.cntDataCard.tblApt(0).Y = 0.0
                End If
                fclsMain.cntDataCard.FillAptLabels()
                Exit Sub
            Else
                fclsMain.intSelApt = ID
                ' AptRow indexes AirportTable and is reused by every later step, so all code after
                ' this branch relies on it being a valid airport row.
                AptRow = fclsMain.GetAirportRow(fclsMain.intSelApt)
                intCampID = fclsMain.AirportTable(AptRow).campId
                ' Linear search for the first station entry with the same campaign ID; later
                ' matches are ignored.
                For iApt As Integer = 0 To fclsMain.arrStatIls.Length - 1
                    If intCampID = fclsMain.arrStatIls(iApt).CampId Then
                        intAirportRow = iApt
                        Exit For
                    End If
                Next
                iCountry = fclsMain.AirportTable(AptRow).countryId
                CountryTableRow = fclsMain.GetCountryRow(iCountry)

                ' If the airport's country belongs to a theater other than
                ' fclsMain.intTheaterBase, the call ends at the Exit Sub below without redrawing
                ' the labels.
                If fclsMain.CountryTable(CountryTableRow).theaterId = fclsMain.intTheaterBase Then

                    fclsMain.cntDataCard.tblApt(0).Name = L.FixName(fclsMain.AirportTable(AptRow).name)
                    fclsMain.cntDataCard.tblApt(0).CampId = fclsMain.AirportTable(AptRow).campId
                    intObj = fclsMain.GetObjNrFromCampId(fclsMain.AirportTable(AptRow).campId)


                    If intObj <> -1 Then

                        ' Newer data (minor version 35 or later, build 20434 or later and
                        ' objective file version 103 or later) carries a sim position that is used
                        ' as is. Older data falls back to the grid coordinate plus 0.5, converted
                        ' from kilometres, with x feeding X here.
                        If fclsMain.MinorPart >= 35 And fclsMain.Build >= 20434 And fclsMain.intObjFileVer >= 103 Then
                            AirportImpX = fclsMain.ObjectiveTable(intObj).simPostion.x
                            AirportImpY = fclsMain.ObjectiveTable(intObj).simPostion.y
                        Else
                            AirportImpX = (CType(fclsMain.ObjectiveTable(intObj), BMSUtils.CampaignBase).x + 0.5F) * P.KM_TO_FT
                            AirportImpY = (CType(fclsMain.ObjectiveTable(intObj), BMSUtils.CampaignBase).y + 0.5F) * P.KM_TO_FT
                        End If

                        AirportX = AirportImpX
                        AirportY = AirportImpY

                    Else
                        ' Without an objective, the airport record's own x and y are used
                        ' unconverted.
                        AirportX = fclsMain.AirportTable(AptRow).x
                        AirportY = fclsMain.AirportTable(AptRow).y
                    End If
                    fclsMain.cntDataCard.tblApt(0).X = AirportX
                    fclsMain.cntDataCard.tblApt(0).Y = AirportY
                Else
                    Exit Sub
                End If
            End If
            If fclsMain.terrainLoaded = True Then
                ' Terrain height is looked up with Y first and X second. The terrain value
                ' replaces the table elevation only when the two differ by more than 1: terrain
                ' 1203.4 rounds to 1203, table z is 1200, the difference is 3, so 1203 is stored
                ' and ElvByTerrain is set.
                defObjElv = Math.Round(fclsMain.GetTerrainHeight(AirportY, AirportX), 0)
                If Math.Abs(defObjElv - fclsMain.AirportTable(AptRow).z) > 1 Then
                    fclsMain.cntDataCard.tblApt(0).Elv = defObjElv
                    fclsMain.cntDataCard.tblApt(0).ElvByTerrain = True
                Else
                    fclsMain.cntDataCard.tblApt(0).Elv = fclsMain.AirportTable(AptRow).z
                    fclsMain.cntDataCard.tblApt(0).ElvByTerrain = False
                End If

            Else
                fclsMain.cntDataCard.tblApt(0).Elv = fclsMain.AirportTable(AptRow).z
                fclsMain.cntDataCard.tblApt(0).ElvByTerrain = False
            End If

            ' At this point intCampID still holds the airport's campaign ID, so an objective
            ' number of 0 is looked up again from it.
            If intObj = 0 Then
                intObj = fclsMain.GetObjNrFromCampId(intCampID)
            End If

            If intAirportRow <> -1 Then
                Dim tcnDistance As Integer = fclsMain.arrStatIls(intAirportRow).TCN_Range
                ' A TACAN range of 0 or less is treated as no TACAN of the airport's own. The
                ' nearest TACAN objective within 6 nm is used instead, and its channel gets a
                ' trailing "*" to tell it apart from an own station.
                If tcnDistance <= 0 Then
                    fclsMain.cntDataCard.tblApt(0).TCN = ""
                    fclsMain.cntDataCard.tblApt(0).TCN_Rng = ""
                    Dim tcnAirport As Integer = GetClosestTcn(intObj, RadarClosest)
                    If tcnAirport <> -1 Then
                        If RadarClosest <= 6 * L.NM_TO_KM Then
                            intCampID = fclsMain.ObjectiveTable(tcnAirport).campId
                            Dim rowTcn As Integer = -1
                            For iApt As Integer = 0 To fclsMain.arrStatIls.Length - 1
                                ' Same campaign ID search as above, now for the neighbouring
                                ' objective's station entry; if none is found, TCN and TCN_Rng
                                ' stay empty.
                                If intCampID = fclsMain.arrStatIls(iApt).CampId Then
                                    rowTcn = iApt
                                    Exit For
                                End If
                            Next
                            If rowTcn <> -1 Then
                                fclsMain.cntDataCard.tblApt(0).TCN = CType(fclsMain.arrStatIls(rowTcn).TCN_Channel, String) & " " & fclsMain.arrStatIls(rowTcn).TCN_Band & "*"
                                fclsMain.cntDataCard.tblApt(0).TCN_Rng = CType(fclsMain.arrStatIls(rowTcn).TCN_Range, String)
                            End If
                        End If
                    End If
                Else
                    ' Own TACAN is written as channel, space, band, so channel 77 with band X
                    ' gives "77 X".
                    fclsMain.cntDataCard.tblApt(0).TCN = CType(fclsMain.arrStatIls(intAirportRow).TCN_Channel, String) & " " & fclsMain.arrStatIls(intAirportRow).TCN_Band
                    fclsMain.cntDataCard.tblApt(0).TCN_Rng = CType(tcnDistance, String)
                End If
                ' Stored frequencies are divided by 1000, so 292300 becomes 292.3.
                fclsMain.cntDataCard.tblApt(0).UHF = CType(fclsMain.arrStatIls(intAirportRow).UHF / 1000, Single)
                fclsMain.cntDataCard.tblApt(0).VHF = CType(fclsMain.arrStatIls(intAirportRow).VHF / 1000, Single)
                fclsMain.cntDataCard.tblApt(0).AtisVHF = CType(fclsMain.arrStatIls(intAirportRow).ATIS_freq_VHF / 1000, Single)
                fclsMain.cntDataCard.tblApt(0).GndUHF = CType(fclsMain.arrStatIls(intAirportRow).GroundUHF / 1000, Single)
                fclsMain.cntDataCard.tblApt(0).AppUHF = CType(fclsMain.arrStatIls(intAirportRow).ApproachUHF / 1000, Single)

                fclsMain.cntDataCard.tblApt(0).OpsUHF = CType(fclsMain.arrStatIls(intAirportRow).OpsUHF / 1000, Single)
                fclsMain.cntDataCard.tblApt(0).LsoUHF = CType(fclsMain.arrStatIls(intAirportRow).LsoUHF / 1000, Single)
            Else

                ' Same steps as the station branch, but read from the airport record because no
                ' station entry matched the campaign ID.
                Dim tcnDistance As Integer = fclsMain.AirportTable(AptRow).tcnRange
                If tcnDistance <= 0 Then
                    fclsMain.cntDataCard.tblApt(0).TCN = ""
                    fclsMain.cntDataCard.tblApt(0).TCN_Rng = ""
                    Dim tcnAirport As Integer = GetClosestTcn(intObj, RadarClosest)
                    If tcnAirport <> -1 Then
                        If RadarClosest <= 6 * L.NM_TO_KM Then
                            intCampID = fclsMain.ObjectiveTable(tcnAirport).campId
                            Dim rowTcn As Integer = -1
                            For iApt As Integer = 0 To fclsMain.arrStatIls.Length - 1
                                If intCampID = fclsMain.arrStatIls(iApt).CampId Then
                                    rowTcn = iApt
                                    Exit For
                                End If
                            Next
                            If rowTcn <> -1 Then
                                fclsMain.cntDataCard.tblApt(0).TCN = CType(fclsMain.arrStatIls(rowTcn).TCN_Channel, String) & " " & fclsMain.arrStatIls(rowTcn).TCN_Band & "*"
                                fclsMain.cntDataCard.tblApt(0).TCN_Rng = CType(fclsMain.arrStatIls(rowTcn).TCN_Range, String)
                            End If
                        End If
                    End If
                Else
                    fclsMain.cntDataCard.tblApt(0).TCN = CType(fclsMain.AirportTable(AptRow).tcnChnl, String) & " " & fclsMain.AirportTable(AptRow).tcnBand
                    fclsMain.cntDataCard.tblApt(0).TCN_Rng = CType(tcnDistance, String)
                End If
                fclsMain.cntDataCard.tblApt(0).UHF = CType(fclsMain.AirportTable(AptRow).uhf / 1000, Single)
                fclsMain.cntDataCard.tblApt(0).VHF = CType(fclsMain.AirportTable(AptRow).vhf / 1000, Single)
                fclsMain.cntDataCard.tblApt(0).AtisVHF = CType(fclsMain.AirportTable(AptRow).AtisVhf / 1000, Single)
                fclsMain.cntDataCard.tblApt(0).GndUHF = CType(fclsMain.AirportTable(AptRow).GndUhf / 1000, Single)
                fclsMain.cntDataCard.tblApt(0).AppUHF = CType(fclsMain.AirportTable(AptRow).AppUhf / 1000, Single)

                fclsMain.cntDataCard.tblApt(0).OpsUHF = CType(fclsMain.AirportTable(AptRow).OpsUhf / 1000, Single)
                fclsMain.cntDataCard.tblApt(0).LsoUHF = CType(fclsMain.AirportTable(AptRow).LsoUhf / 1000, Single)


            End If

            ' ILS frequencies are turned into strings so that a value of 0 can be tested below as
            ' no ILS on that runway.
            Dim rwy1 As String = CType(fclsMain.AirportTable(AptRow).runway(0).ilsFreq, String)
            Dim rwy2 As String = CType(fclsMain.AirportTable(AptRow).runway(1).ilsFreq, String)
            Dim rwy3 As String = CType(fclsMain.AirportTable(AptRow).runway(2).ilsFreq, String)
            Dim rwy4 As String = CType(fclsMain.AirportTable(AptRow).runway(3).ilsFreq, String)

            If fclsMain.blnGotMagVar = True Then
                ' Magnetic variation is sampled at the computed departure position.
                AptPos.X = AirportX
                AptPos.Y = AirportY
                ' The variation fetched here is subtracted from each true runway course below.
                magV = fclsMain.GetMagVar(AptPos)
            End If

            ' Rwy "0" means pick the runway automatically. The four checks run from index 3 down
            ' to 0 and each one overwrites the last, so the lowest-indexed runway with an ILS
            ' frequency wins; runway(0) is taken too when no runway has one.
            If Rwy = "0" Then
                fclsMain.cntDataCard.tblApt(0).RWY = ""
                If rwy4 <> "" AndAlso rwy4 <> "0" Then
                    fclsMain.cntDataCard.tblApt(0).RWY = CType(fclsMain.AirportTable(AptRow).runway(3).nr, String)
                    ' The ILS frequency is divided by 100, so 11030 becomes 110.3. The course has
                    ' the variation subtracted (95 minus 8 gives 87) and is then passed through
                    ' WrapCourse before it is stored as text.
                    fclsMain.cntDataCard.tblApt(0).ILS = CType(fclsMain.AirportTable(AptRow).runway(3).ilsFreq / 100, Single)
                    rwyCourse = fclsMain.AirportTable(AptRow).runway(3).coarse
                    If fclsMain.blnGotMagVar = True Then
                        rwyCourse -= magV
                    End If
                    rwyCourse = WrapCourse(rwyCourse)
                    fclsMain.cntDataCard.tblApt(0).ILS_Crs = CType(rwyCourse, String)
                End If
                If rwy3 <> "" AndAlso rwy3 <> "0" Then
                    fclsMain.cntDataCard.tblApt(0).RWY = CType(fclsMain.AirportTable(AptRow).runway(2).nr, String)
                    fclsMain.cntDataCard.tblApt(0).ILS = CType(fclsMain.AirportTable(AptRow).runway(2).ilsFreq / 100, Single)
                    rwyCourse = fclsMain.AirportTable(AptRow).runway(2).coarse
                    If fclsMain.blnGotMagVar = True Then
                        rwyCourse -= magV
                    End If
                    rwyCourse = WrapCourse(rwyCourse)
                    fclsMain.cntDataCard.tblApt(0).ILS_Crs = CType(rwyCourse, String)
                End If
                If rwy2 <> "" AndAlso rwy2 <> "0" Then
                    fclsMain.cntDataCard.tblApt(0).RWY = CType(fclsMain.AirportTable(AptRow).runway(1).nr, String)
                    fclsMain.cntDataCard.tblApt(0).ILS = CType(fclsMain.AirportTable(AptRow).runway(1).ilsFreq / 100, Single)
                    rwyCourse = fclsMain.AirportTable(AptRow).runway(1).coarse
                    If fclsMain.blnGotMagVar = True Then
                        rwyCourse -= magV
                    End If
                    rwyCourse = WrapCourse(rwyCourse)
                    fclsMain.cntDataCard.tblApt(0).ILS_Crs = CType(rwyCourse, String)
                End If
                If (rwy1 <> "" AndAlso rwy1 <> "0") OrElse fclsMain.cntDataCard.tblApt(0).RWY = "" Then
                    fclsMain.cntDataCard.tblApt(0).RWY = CType(fclsMain.AirportTable(AptRow).runway(0).nr, String)
                    fclsMain.cntDataCard.tblApt(0).ILS = CType(fclsMain.AirportTable(AptRow).runway(0).ilsFreq / 100, Single)
                    rwyCourse = fclsMain.AirportTable(AptRow).runway(0).coarse
                    If fclsMain.blnGotMagVar = True Then
                        rwyCourse -= magV
                    End If
                    rwyCourse = WrapCourse(rwyCourse)
                    fclsMain.cntDataCard.tblApt(0).ILS_Crs = CType(rwyCourse, String)
                End If
            Else
                ' A named runway is compared with each runway number after FixName, and the first
                ' match wins. If none matches, RWY, ILS and ILS_Crs keep whatever they held
                ' before.
                For r As Integer = 0 To 3
                    If Rwy = L.FixName(fclsMain.AirportTable(AptRow).runway(r).nr) Then
                        fclsMain.cntDataCard.tblApt(0).RWY = CType(fclsMain.AirportTable(AptRow).runway(r).nr, String)
                        fclsMain.cntDataCard.tblApt(0).ILS = CType(fclsMain.AirportTable(AptRow).runway(r).ilsFreq / 100, Single)
                        rwyCourse = fclsMain.AirportTable(AptRow).runway(r).coarse
                        If fclsMain.blnGotMagVar = True Then
                            rwyCourse -= magV
                        End If
                        rwyCourse = WrapCourse(rwyCourse)
                        fclsMain.cntDataCard.tblApt(0).ILS_Crs = CType(rwyCourse, String)
                        Exit For
                    End If
                Next
            End If
            ' The labels are redrawn here, once every field of the slot has been written.
            fclsMain.cntDataCard.FillAptLabels()

            Dim lngDegree, lngMinutes As Integer
            Dim strX As String
            Dim strY As String
            Dim pos As String
            Dim chrFirst As Char

            ' The coordinate text is built from the airport record's x and y, not from the
            ' objective position computed above, with y passed first.
            pos = objC.FeetToCoordsBoth(fclsMain.AirportTable(AptRow).y, fclsMain.AirportTable(AptRow).x)
            strY = objC.GetNorthDeg(pos)
            strX = objC.GetEastDeg(pos)

            lngDegree = strY.Length
            lngMinutes = strX.Length
            chrFirst = Mid(strY, 1, 1)
            ' A leading non-digit character is cut off and the rest trimmed, so "N 37" becomes
            ' "37". lngDegree and lngMinutes hold only the string lengths used as the Mid count.
            If IsNumeric(chrFirst) = False Then
                strY = Mid(strY, 2, lngDegree)
                strY = Trim(strY)
            End If
            chrFirst = Mid(strX, 1, 1)
            If IsNumeric(chrFirst) = False Then
                strX = Mid(strX, 2, lngMinutes)
                strX = Trim(strX)
            End If


            Dim NM_Range As Double = P.FT_TO_NM

            If blnVersion Then
                If blnAskForPPT Then

                End If
            End If

        End If
    End Sub

#End Region

End Class
