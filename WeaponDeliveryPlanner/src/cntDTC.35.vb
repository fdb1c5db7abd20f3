Partial Public Class cntDTC
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Fills the arrival entry tblApt(1) of the data card. An ID of -1 takes the carrier from
    ''' the selected flight's arrival waypoint, and any other ID is an airport ID. A Rwy of "0"
    ''' picks a runway by its ILS frequency, and any other value selects that runway number.
    ''' </summary>
    Public Sub Arrival(ByVal ID As Integer, ByVal Rwy As String)
        Dim AptRow, carrierRow, classRecord, ObjNr, tcnDistance As Integer
        Dim carrToBeUsed, carrTcnNumber As Integer
        Dim x, y, carrierX, carrierY, dist As Single
        Dim AirbaseCampId As Integer = -1
        Dim ApTcnNumber As Integer = -1
        Dim PosAirportID As System.Drawing.PointF
        Dim PPT As fclsMain.Camp_PPT
        'got flight arrival data?

        If ID = -1 Then 'no, use flight data
            ' A carrier or no flight has no airport row (GetAirportRow would give row 0), so the
            ' slot keeps only the name and position set here.
            fclsMain.cntDataCard.tblApt(1) = Nothing
            If fclsMain.SelFlightNr <> -1 Then 'got arrival wpt?
                'get arrival waypoints landing carrier
                ObjNr = fclsMain.GetCarrierObjNr(fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints(fclsMain.SelFlightArrStpt).TargetID)
                If fclsMain.IsCarrierObjective(ObjNr) Then 'got carrier?
                    ' Carrier entity types are offset by 100, and the result can still be -1,
                    ' which the next test rejects.
                    classRecord = fclsMain.ObjectiveTable(ObjNr).entityType - 100
                    'got a correct class record? (sometimes is -1)
                    'yes... code -  A carrier
                    If classRecord <= fclsMain.classTableEntries.Length And classRecord <> -1 Then
                        carrierRow = fclsMain.GetCarrierNr(classRecord)
                        'set name and position, since they are a Carrier
                        fclsMain.cntDataCard.tblApt(1).Name = fclsMain.GetCarrierType(carrierRow)
                        ' Unit positions have their axes swapped relative to the card, so the
                        ' unit's y feeds x. Adding 0.5 moves to the middle of the km cell
                        ' before scaling, so a value of 10 becomes 10.5 * KM_TO_FT feet.
                        x = (fclsMain.UnitTable(carrierRow).y + 0.5F) * P.KM_TO_FT
                        y = (fclsMain.UnitTable(carrierRow).x + 0.5F) * P.KM_TO_FT
                        fclsMain.cntDataCard.tblApt(1).X = x
                        fclsMain.cntDataCard.tblApt(1).Y = y
                    End If
                End If
            Else 'reset tcn and latlon, removes them only
                fclsMain.cntDataCard.tblApt(1).Name = ""
                fclsMain.cntDataCard.tblApt(1).X = 0
                fclsMain.cntDataCard.tblApt(1).Y = 0

            End If
            fclsMain.cntDataCard.FillAptLabels()
            Exit Sub
        Else 'use airport row
            AptRow = fclsMain.GetAirportRow(ID)
            AirbaseCampId = fclsMain.AirportTable(AptRow).campId
            'Check if we have a TCN table for a given airport
            For i As Integer = 0 To fclsMain.arrStatIls.Length - 1
                If AirbaseCampId = fclsMain.arrStatIls(i).CampId Then
                    ApTcnNumber = i
                    Exit For
                End If
            Next i
            'get for which country this airport belongs
            Dim CountryID As Integer = fclsMain.AirportTable(AptRow).countryId
            Dim CountryRow As Integer = fclsMain.GetCountryRow(CountryID)

            ' An airport whose country lies outside the loaded theater leaves here, before
            ' anything on the card is written, so the card keeps its earlier contents.
            If fclsMain.CountryTable(CountryRow).theaterId <> fclsMain.intTheaterBase Then Exit Sub
            fclsMain.cntDataCard.tblApt(1).Name = L.FixName(New String(fclsMain.AirportTable(AptRow).name))

            'get the row number for the airport -- this is an object!

            ObjNr = fclsMain.GetObjNrFromCampId(fclsMain.AirportTable(AptRow).campId)

            If ObjNr <> -1 Then
                ' All three conditions must hold for the objective's position to be used as it
                ' is. Otherwise the km value is centred with +0.5 and scaled, as for carriers,
                ' but without swapping the axes.
                If fclsMain.MinorPart >= 35 And fclsMain.Build >= 20434 And fclsMain.intObjFileVer >= 103 Then
                    carrierX = fclsMain.ObjectiveTable(ObjNr).simPostion.x
                    carrierY = fclsMain.ObjectiveTable(ObjNr).simPostion.y
                Else
                    carrierX = (fclsMain.ObjectiveTable(ObjNr).x + 0.5F) * P.KM_TO_FT
                    carrierY = (fclsMain.ObjectiveTable(ObjNr).y + 0.5F) * P.KM_TO_FT
                End If
                'normal call with lat long from object
                x = carrierX
                y = carrierY

            Else
                ' Without a matching objective, the airport table position is used as stored:
                ' it is neither scaled nor swapped.
                x = fclsMain.AirportTable(AptRow).x
                y = fclsMain.AirportTable(AptRow).y
            End If
            fclsMain.cntDataCard.tblApt(1).X = x
            fclsMain.cntDataCard.tblApt(1).Y = y
        End If
        If fclsMain.terrainLoaded = True Then
            Dim TerrainHeight As Single
            ' The terrain lookup takes y before x.
            TerrainHeight = System.Math.Round(fclsMain.GetTerrainHeight(y, x), 0)
            ' Terrain height wins only when it differs from the table elevation by more than
            ' one unit. Terrain 1503 against a table value of 1500 gives 1503 with
            ' ElvByTerrain set, while 1500.8 rounds to 1501 and the table value is kept.
            If Math.Abs(TerrainHeight - fclsMain.AirportTable(AptRow).z) > 1 Then
                fclsMain.cntDataCard.tblApt(1).Elv = TerrainHeight
                fclsMain.cntDataCard.tblApt(1).ElvByTerrain = True
            Else
                fclsMain.cntDataCard.tblApt(1).Elv = fclsMain.AirportTable(AptRow).z
                fclsMain.cntDataCard.tblApt(1).ElvByTerrain = False
            End If
        Else
            fclsMain.cntDataCard.tblApt(1).Elv = fclsMain.AirportTable(AptRow).z
            fclsMain.cntDataCard.tblApt(1).ElvByTerrain = False
        End If
        'finally, TCN  (BMS 4.26 - option 4-355) use the Base ID to find the campID, which can be used to find the TCN

        'get a campID for the Tacan, which should be equal for both the TCN table and the objects list
        If ObjNr = 0 Then
            ' There is no Exit For here, so when several objectives share the campId the last
            ' match is kept. This scan only runs when ObjNr is 0.
            For i As Integer = 0 To fclsMain.ObjectiveTable.Length - 1
                If fclsMain.AirportTable(AptRow).campId = fclsMain.ObjectiveTable(i).campId Then
                    ObjNr = i
                End If
            Next i
        End If

        If ApTcnNumber <> -1 Then 'Use this info only if we got this AP ID in the TCN info file

            tcnDistance = fclsMain.arrStatIls(ApTcnNumber).TCN_Range
            ' A range of zero or less means the field has no TACAN of its own. TCN and TCN_Rng
            ' are cleared first so the previous field's channel does not stay on the card when
            ' nothing close is found.
            If tcnDistance <= 0 Then
                'Use closest Tcn with it and LAT Long
                fclsMain.cntDataCard.tblApt(1).TCN = ""
                fclsMain.cntDataCard.tblApt(1).TCN_Rng = ""
                carrToBeUsed = GetClosestTcn(ObjNr, dist) 'get closest carrier

                If carrToBeUsed <> -1 Then
                    'get column number for tcn airport (for radio out), if tcn is within 6 nm of carrier.
                    If dist <= 6 * L.NM_TO_KM Then
                        AirbaseCampId = fclsMain.ObjectiveTable(carrToBeUsed).campId
                        carrTcnNumber = -1
                        For i As Integer = 0 To fclsMain.arrStatIls.Length - 1
                            If AirbaseCampId = fclsMain.arrStatIls(i).CampId Then
                                carrTcnNumber = i
                                Exit For
                            End If
                        Next i
                        If carrTcnNumber <> -1 Then
                            ' The trailing "*" marks a channel taken from a nearby carrier
                            ' rather than the field's own.
                            fclsMain.cntDataCard.tblApt(1).TCN = CStr(fclsMain.arrStatIls(carrTcnNumber).TCN_Channel) & " " & fclsMain.arrStatIls(carrTcnNumber).TCN_Band & "*"
                            fclsMain.cntDataCard.tblApt(1).TCN_Rng = CStr(fclsMain.arrStatIls(carrTcnNumber).TCN_Range)
                        End If
                    End If
                End If
            Else
                'Tcn table has a given TCN for this ObjID, use it.
                fclsMain.cntDataCard.tblApt(1).TCN = CStr(fclsMain.arrStatIls(ApTcnNumber).TCN_Channel) & " " & fclsMain.arrStatIls(ApTcnNumber).TCN_Band
                fclsMain.cntDataCard.tblApt(1).TCN_Rng = CStr(tcnDistance)
            End If
            ' Frequencies are stored scaled by 1000, so 251000 becomes 251.
            fclsMain.cntDataCard.tblApt(1).UHF = fclsMain.arrStatIls(ApTcnNumber).UHF / 1000
            fclsMain.cntDataCard.tblApt(1).VHF = fclsMain.arrStatIls(ApTcnNumber).VHF / 1000
            fclsMain.cntDataCard.tblApt(1).AtisVHF = fclsMain.arrStatIls(ApTcnNumber).ATIS_freq_VHF / 1000
            fclsMain.cntDataCard.tblApt(1).GndUHF = fclsMain.arrStatIls(ApTcnNumber).GroundUHF / 1000
            fclsMain.cntDataCard.tblApt(1).AppUHF = fclsMain.arrStatIls(ApTcnNumber).ApproachUHF / 1000
            fclsMain.cntDataCard.tblApt(1).OpsUHF = fclsMain.arrStatIls(ApTcnNumber).OpsUHF / 1000
            fclsMain.cntDataCard.tblApt(1).LsoUHF = fclsMain.arrStatIls(ApTcnNumber).LsoUHF / 1000
        Else
            'If, for any reason, we do not have TCN table to work from, use prior info given
            'Search the Waypoint radios channels for the TCN in question. Note this info is given in Channel only!
            tcnDistance = fclsMain.AirportTable(AptRow).tcnRange
            If tcnDistance <= 0 Then
                'Use closest Tcn with it and LAT Long
                fclsMain.cntDataCard.tblApt(1).TCN = ""
                fclsMain.cntDataCard.tblApt(1).TCN_Rng = ""
                'Look for the next closest TACAN within 6 NM... ? Seems too small of a range.
                carrToBeUsed = GetClosestTcn(ObjNr, dist) 'get closest carrier

                If carrToBeUsed <> -1 Then
                    'get column number for tcn airport (for radio out), if tcn is within 6 nm of carrier.
                    If dist <= 6 * L.NM_TO_KM Then
                        AirbaseCampId = fclsMain.ObjectiveTable(carrToBeUsed).campId
                        carrTcnNumber = -1
                        For i As Integer = 0 To fclsMain.arrStatIls.Length - 1
                            If AirbaseCampId = fclsMain.arrStatIls(i).CampId Then
                                carrTcnNumber = i
                                Exit For
                            End If
                        Next i
                        If carrTcnNumber <> -1 Then
                            fclsMain.cntDataCard.tblApt(1).TCN = CStr(fclsMain.arrStatIls(carrTcnNumber).TCN_Channel) & " " & fclsMain.arrStatIls(carrTcnNumber).TCN_Band & "*"
                            fclsMain.cntDataCard.tblApt(1).TCN_Rng = CStr(fclsMain.arrStatIls(carrTcnNumber).TCN_Range)
                        End If
                    End If
                End If
            Else
                'Airport table has a given TCN for this ObjID, use it.
                fclsMain.cntDataCard.tblApt(1).TCN = CStr(fclsMain.AirportTable(AptRow).tcnChnl) & " " & New String(fclsMain.AirportTable(AptRow).tcnBand)
                fclsMain.cntDataCard.tblApt(1).TCN_Rng = CStr(tcnDistance)
            End If
            fclsMain.cntDataCard.tblApt(1).UHF = fclsMain.AirportTable(AptRow).uhf / 1000
            fclsMain.cntDataCard.tblApt(1).VHF = fclsMain.AirportTable(AptRow).vhf / 1000
            fclsMain.cntDataCard.tblApt(1).AtisVHF = fclsMain.AirportTable(AptRow).AtisVhf / 1000
            fclsMain.cntDataCard.tblApt(1).GndUHF = fclsMain.AirportTable(AptRow).GndUhf / 1000
            fclsMain.cntDataCard.tblApt(1).AppUHF = fclsMain.AirportTable(AptRow).AppUhf / 1000
            fclsMain.cntDataCard.tblApt(1).OpsUHF = fclsMain.AirportTable(AptRow).OpsUhf / 1000
            fclsMain.cntDataCard.tblApt(1).LsoUHF = fclsMain.AirportTable(AptRow).LsoUhf / 1000
        End If
        Dim rwy1, rwy2, rwy3, rwy4 As String
        Dim coarse As Single
        Dim magVar As Single
        rwy1 = fclsMain.AirportTable(AptRow).runway(0).ilsFreq
        rwy2 = fclsMain.AirportTable(AptRow).runway(1).ilsFreq
        rwy3 = fclsMain.AirportTable(AptRow).runway(2).ilsFreq
        rwy4 = fclsMain.AirportTable(AptRow).runway(3).ilsFreq
        If fclsMain.blnGotMagVar = True Then
            PosAirportID.X = x
            PosAirportID.Y = y
            magVar = fclsMain.GetMagVar(PosAirportID)
        End If
        ' Runways are checked from the fourth slot down to the first, and each hit overwrites
        ' the card. The lowest slot with an ILS frequency therefore ends up on the card; the
        ' first slot is taken too when no runway has one.
        If Rwy = "0" Then  'find last ils with actual ils freq
            fclsMain.cntDataCard.tblApt(1).RWY = ""
            If rwy4 <> "" AndAlso rwy4 <> "0" Then
                fclsMain.cntDataCard.tblApt(1).RWY = New String(fclsMain.AirportTable(AptRow).runway(3).nr)
                ' ILS frequencies are stored scaled by 100, so 10990 becomes 109.9.
                fclsMain.cntDataCard.tblApt(1).ILS = fclsMain.AirportTable(AptRow).runway(3).ilsFreq / 100
                coarse = fclsMain.AirportTable(AptRow).runway(3).coarse
                If fclsMain.blnGotMagVar = True Then
                    ' Subtracting the variation turns the stored course into a magnetic one. A
                    ' course of 90 with a variation of 5 gives 85, which is then rounded to
                    ' whole degrees.
                    coarse = coarse - magVar
                End If
                coarse = WrapCourse(coarse)
                fclsMain.cntDataCard.tblApt(1).ILS_Crs = CStr(coarse)
            End If
            If rwy3 <> "" AndAlso rwy3 <> "0" Then
                fclsMain.cntDataCard.tblApt(1).RWY = New String(fclsMain.AirportTable(AptRow).runway(2).nr)
                fclsMain.cntDataCard.tblApt(1).ILS = fclsMain.AirportTable(AptRow).runway(2).ilsFreq / 100
                coarse = fclsMain.AirportTable(AptRow).runway(2).coarse
                If fclsMain.blnGotMagVar = True Then
                    coarse = coarse - magVar
                End If
                coarse = WrapCourse(coarse)
                fclsMain.cntDataCard.tblApt(1).ILS_Crs = CStr(coarse)
            End If
            If rwy2 <> "" AndAlso rwy2 <> "0" Then
                fclsMain.cntDataCard.tblApt(1).RWY = New String(fclsMain.AirportTable(AptRow).runway(1).nr)
                fclsMain.cntDataCard.tblApt(1).ILS = fclsMain.AirportTable(AptRow).runway(1).ilsFreq / 100
                coarse = fclsMain.AirportTable(AptRow).runway(1).coarse
                If fclsMain.blnGotMagVar = True Then
                    coarse = coarse - magVar
                End If
                coarse = WrapCourse(coarse)
                fclsMain.cntDataCard.tblApt(1).ILS_Crs = CStr(coarse)
            End If
            'nb for the moment, no sceanarios with 5 runways
            If (rwy1 <> "" AndAlso rwy1 <> "0") OrElse fclsMain.cntDataCard.tblApt(1).RWY = "" Then
                fclsMain.cntDataCard.tblApt(1).RWY = New String(fclsMain.AirportTable(AptRow).runway(0).nr)
                fclsMain.cntDataCard.tblApt(1).ILS = fclsMain.AirportTable(AptRow).runway(0).ilsFreq / 100
                coarse = fclsMain.AirportTable(AptRow).runway(0).coarse
                If fclsMain.blnGotMagVar = True Then
                    coarse = coarse - magVar
                End If
                coarse = WrapCourse(coarse)
                fclsMain.cntDataCard.tblApt(1).ILS_Crs = CStr(coarse)
            End If
        Else 'find ils with selected runway nr
            ' Only four runway slots are searched, and the requested number is compared after
            ' FixName. If nothing matches, RWY, ILS and course are left as they were.
            For i As Integer = 0 To 3
                If Rwy = L.FixName(New String(fclsMain.AirportTable(AptRow).runway(i).nr)) Then
                    fclsMain.cntDataCard.tblApt(1).RWY = L.FixName(New String(fclsMain.AirportTable(AptRow).runway(i).nr))
                    fclsMain.cntDataCard.tblApt(1).ILS = fclsMain.AirportTable(AptRow).runway(i).ilsFreq / 100
                    coarse = fclsMain.AirportTable(AptRow).runway(i).coarse
                    If fclsMain.blnGotMagVar = True Then
                        coarse = coarse - magVar
                    End If
                    coarse = WrapCourse(coarse)
                    fclsMain.cntDataCard.tblApt(1).ILS_Crs = CStr(coarse)
                    Exit For
                End If
            Next i
        End If
        fclsMain.cntDataCard.FillAptLabels()
        ' Coordinates are also passed y before x.
        Dim LLstring As String = objC.FeetToCoordsBoth(y, x)
        Dim Latstring As String = objC.GetNorthDeg(LLstring)
        Dim Lonstring As String = objC.GetEastDeg(LLstring)
        Dim latLen As Integer = Latstring.Length
        Dim lonLen As Integer = Lonstring.Length
        Dim FirstCharLon As Char
        ' A leading non-digit character is cut from the latitude so only the numeric part goes
        ' into the PPT.
        If IsNumeric(CChar(Mid(Latstring, 1, 1))) = False Then
            Latstring = Mid(Latstring, 2, latLen)
            Latstring = Trim(Latstring)
        End If
        FirstCharLon = CChar(Mid(Lonstring, 1, 1))
        If IsNumeric(FirstCharLon) = False Then
            Lonstring = Mid(Lonstring, 2, lonLen)
            Lonstring = Trim(Lonstring)
        End If

        ' The defence point is only written when both blnVersion and blnAskForPPT are set.
        If blnVersion = True Then
            If blnAskForPPT = True Then 'Only update the PPT if asked for
                Dim HoldLabel As String
                HoldLabel = "BaseDefenseZone"
                Dim PPTChange As Boolean
                Dim zTemp As String
                zTemp = lblELV_Val.Text
                ' The elevation label carries a feet mark, which is removed so CSng can parse
                ' it: "1500'" becomes 1500. Any other non-numeric text makes CSng throw.
                zTemp = zTemp.Replace("'", "")
                'Arrival Point (40) --> DTC (70); also Holding rates use arrival point WP
                PPT.Nr = 70
                PPT.StptNr = 39
                PPT.North = Latstring
                PPT.East = Lonstring
                PPT.FalconZ = CSng(zTemp)
                PPT.Name = HoldLabel
                ' The PPT tables are only written when ChangePPT leaves PPTChange set to True.
                ChangePPT(PPT, PPTChange)
                If PPTChange = True Then
                    'Since both TE/TA pulgins store the One Minute timer in tblCampPPT, assume tblCampPPT is always passed even if the file has not changed.
                    'if campaign unchanged, add the ppt
                    If blnCamp_TE = True Then
                        fclsMain.tblCampPPT(14).Name = PPT.Name
                        fclsMain.tblCampPPT(14).North = PPT.North
                        fclsMain.tblCampPPT(14).East = PPT.East
                        fclsMain.tblCampPPT(14).FalconX = x
                        fclsMain.tblCampPPT(14).FalconY = y
                        fclsMain.tblCampPPT(14).FalconZ = PPT.FalconZ
                        fclsMain.tblCampPPT(14).FalconRNG = PPT.FalconRNG
                        fclsMain.tblCampPPT(14).Code = PPT.Code
                    Else
                        fclsMain.tblMissionPPT(14).Name = PPT.Name
                        fclsMain.tblMissionPPT(14).North = PPT.North
                        fclsMain.tblMissionPPT(14).East = PPT.East
                        fclsMain.tblMissionPPT(14).FalconX = x
                        fclsMain.tblMissionPPT(14).FalconY = y
                        fclsMain.tblMissionPPT(14).FalconZ = PPT.FalconZ
                        fclsMain.tblMissionPPT(14).FalconRNG = PPT.FalconRNG
                        fclsMain.tblMissionPPT(14).Code = PPT.Code
                    End If
                End If

                FillLabelsPPT()
                LabelVisCheckPpt()
                ' A disabled campaign button marks the callsign data unsaved, otherwise the
                ' mission data. The flag is set before Check_Saved_Status so that it sees the
                ' change.
                If btnCampaign.Enabled = False Then
                    blnCallsignSaved = False
                Else
                    blnMissionSaved = False
                End If
                Check_Saved_Status()
                ' The map is redrawn last, after the PPT tables and labels have been updated.
                fclsMain.cntDataCard.FillMap()
            End If
        End If
    End Sub
End Class
