' Handles the steerpoint page of the DTC editor. GetMissionCoords takes its input from shared
' fclsMain tables: mission groups, airfield coordinates and airport elevations. It writes airfield
' elevations into takeoff and landing steerpoints, turns every group's FalconY/FalconX feet into
' North/East strings through objC, and refreshes the data card and labels. blnCamp_TE picks
' whether the rebuild and change buttons write to tblCampSTPT or tblMissionSTPT. ReadHarmList
' separately loads HarmSystems from an ini file. The two saved flags record unsaved edits and are
' checked by Check_Saved_Status.
Option Explicit On

Imports BMSUtils
Imports System.IO

Partial Public Class cntDTC
    Inherits System.Windows.Forms.UserControl

    Private L As F4Utils.CampLib
    Private P As clsPhyconst
    Private objC As clsCoordinates
    ''' <summary>
    ''' Base folder for the HARM list; ReadHarmList appends "\Database\HarmList.ini" to it.
    ''' </summary>
    Private ProgramPath As String

    '//Used to check if there are unsaved configuration data
    Public blnCallsignSaved As Boolean
    ''' <summary>
    ''' btnClearStpt_Click clears blnCallsignSaved when btnCampaign is disabled and clears this flag
    ''' otherwise, so only one of the two flags changes per clear.
    ''' </summary>
    Public blnMissionSaved As Boolean

    '//Default the camp_te dtc file
    Public blnCamp_TE As Boolean

    ''' <summary>
    ''' Starts as an empty array so Length is 0 before any read; ReadHarmList grows it one row per
    ''' accepted line.
    ''' </summary>
    Private HarmSystems() As fclsMain.HarmList = {}

#Region "Campaign/TE"
    ''' <summary>
    ''' Needs fclsMain.tblMissionSTPT (25 rows), tblMissionPPT (15), tblMissionLine (24),
    ''' tblMissionTgt (100), tblMissionOpen (9), tblMissionHpn (10), tblABCoords with AptInTheater
    ''' rows and AirportTable to be filled before it is called, because every loop below indexes up
    ''' to those fixed counts.
    ''' </summary>
    Public Sub GetMissionCoords()
        '//This sub gets the coordinates of the different groups (stpt, ppt, lines, tgts, open, hpn)
        '//from the camp file

        Dim intLoop1 As Integer
        ' Airfield ID of the matched airfield; set only when a steerpoint falls inside an
        ' airfield's box and reset to 0 at DoNone.
        Dim MissionABID As Integer
        Dim MissionAirportrow As Integer
        Dim TempFalconX As Double
        Dim TempFalconY As Double
        ' Decimal so the negated airport elevation keeps its digits before it is formatted to six
        ' decimals.
        Dim TempFalconZ As Decimal
        Dim Temp As String
        Dim MissionNorth As String
        Dim MissionEast As String
        ' Chooses whether an RTB/land/orbit/hold point fills the primary or the secondary lat/lon
        ' field on the data card.
        Dim blnRunwayIdentified As Boolean
        Dim blnLandingIdentified As Boolean

        blnRunwayIdentified = False
        blnLandingIdentified = False

        intLoop1 = 0

        '//--------------- STPT Group ------------------
        '//First we get the triangle peaks so we can make a comparison for each steerpoint
        '//If we find a close match, that steerpoint gets the airfield elevation.

        Do Until intLoop1 = 25    '//Totall of 25 STPTs

            If fclsMain.tblMissionSTPT(intLoop1).Action = 1 Then  '//Check for takeoff point

                ' Linear scan of the airfields; the first one in table order whose X and Y both
                ' differ by less than 50 wins, because the GoTo leaves the loop at once. The box
                ' is square, not a radius: differences of 30 and 49 match, 30 and 50 do not.
                For intLoop2 As Integer = 0 To fclsMain.AptInTheater - 1
                    TempFalconX = Math.Abs(fclsMain.tblABCoords(intLoop2).FalconX - fclsMain.tblMissionSTPT(intLoop1).FalconX)
                    TempFalconY = Math.Abs(fclsMain.tblABCoords(intLoop2).FalconY - fclsMain.tblMissionSTPT(intLoop1).FalconY)

                    If TempFalconX < 50 And TempFalconY < 50 Then
                        MissionABID = fclsMain.tblABCoords(intLoop2).ID

                        GoTo ABEntry
                    End If
                Next intLoop2

                ' Reached only when no airfield is inside the box; the elevation is left as it is
                ' and control jumps to the end of the loop body.
                GoTo DoNone

ABEntry:
                '//Replace the Elevation point according the ID point of the camp file.
                '//Get row number for this Steerpoint
                MissionAirportrow = fclsMain.GetAirportRow(MissionABID)

                ' Only a steerpoint whose stored FalconZ is zero or positive is overwritten; a
                ' negative FalconZ is kept unchanged.
                If fclsMain.tblMissionSTPT(intLoop1).FalconZ >= 0 Then
                    If IsNumeric(fclsMain.AirportTable(MissionAirportrow).z) = True Then
                        ' The airport z is negated: a z of 120 gives -120. A non-numeric z gives 0
                        ' instead of raising an error.
                        TempFalconZ = CDec(fclsMain.AirportTable(MissionAirportrow).z * -1)
                    Else
                        TempFalconZ = 0
                    End If

                    ' Stored with six decimals, so -120 is written as "-120.000000".
                    fclsMain.tblMissionSTPT(intLoop1).FalconZ = Format(TempFalconZ, "#0.000000")
                End If

            ElseIf fclsMain.tblMissionSTPT(intLoop1).Action = 14 Or fclsMain.tblMissionSTPT(intLoop1).Action = 15 Or fclsMain.tblMissionSTPT(intLoop1).Action = 17 Or fclsMain.tblMissionSTPT(intLoop1).Action = 18 Then '//Check for Rtb, Land, Orbit, Hold
                '//Sets Rtb, land, orbit and hold STP elevation
                Temp = objC.FeetToCoordsBoth(fclsMain.tblMissionSTPT(intLoop1).FalconY, fclsMain.tblMissionSTPT(intLoop1).FalconX)
                ' The converted pair is written as "N<north> E<east>" into the data card; every
                ' matching steerpoint overwrites the field, so the last one in steerpoint order is
                ' what remains.
                MissionNorth = objC.GetNorthDeg(Temp)
                MissionEast = objC.GetEastDeg(Temp)
                If blnRunwayIdentified = False Then
                    fclsMain.cntDataCard.strPriLatLon = "N" & MissionNorth & " E" & MissionEast
                Else
                    fclsMain.cntDataCard.strSecLatLon = "N" & MissionNorth & " E" & MissionEast
                End If
            ElseIf fclsMain.tblMissionSTPT(intLoop1).Action = 7 Then  '//Set landing elevation
                ' Same box search as for the takeoff point: first airfield within 50 on both axes.
                For intLoop2 As Integer = 0 To fclsMain.AptInTheater - 1
                    TempFalconX = Math.Abs(fclsMain.tblABCoords(intLoop2).FalconX - fclsMain.tblMissionSTPT(intLoop1).FalconX)
                    TempFalconY = Math.Abs(fclsMain.tblABCoords(intLoop2).FalconY - fclsMain.tblMissionSTPT(intLoop1).FalconY)

                    If TempFalconX < 50 And TempFalconY < 50 Then
                        MissionABID = fclsMain.tblABCoords(intLoop2).ID
                        GoTo ABLand
                    End If
                Next intLoop2

                ' No airfield near this landing point, so its elevation is not touched.
                GoTo DoNone        '//None was found

ABLand:
                '//Replace the elevation point according the DB of the camp file.
                If blnLandingIdentified = False Then
                    blnLandingIdentified = True
                End If

                '//Get landingpoints row number
                MissionAirportrow = fclsMain.GetAirportRow(MissionABID)

                ' Same rule as the takeoff point: only a non-negative FalconZ is replaced, by the
                ' negated airport z or by 0 when z is not numeric.
                If fclsMain.tblMissionSTPT(intLoop1).FalconZ >= 0 Then
                    If IsNumeric(fclsMain.AirportTable(MissionAirportrow).z) = True Then
                        TempFalconZ = CDec(fclsMain.AirportTable(MissionAirportrow).z * -1)
                    Else
                        TempFalconZ = 0
                    End If

                    fclsMain.tblMissionSTPT(intLoop1).FalconZ = Format(TempFalconZ, "#0.000000")
                End If

            End If

' Every branch ends here, including steerpoints with other actions; MissionABID goes back to 0
' before the next index.
DoNone:
            MissionABID = 0

            intLoop1 += 1
        Loop

        ' Runs after the elevation pass so the data card sees the new FalconZ values, but before
        ' the steerpoints' North/East strings are recomputed below.
        fclsMain.cntDataCard.CheckElevation()
        fclsMain.cntDataCard.FillDataCard()
        fclsMain.cntDataCard.FillCommCard()

        intLoop1 = 0

        Do Until intLoop1 = 25    '//Total of 25 STPTS
            ' FalconY is passed before FalconX in every conversion in this file; the combined
            ' string is then split into North and East by the two Get calls.
            Temp = objC.FeetToCoordsBoth(fclsMain.tblMissionSTPT(intLoop1).FalconY, fclsMain.tblMissionSTPT(intLoop1).FalconX)

            fclsMain.tblMissionSTPT(intLoop1).North = objC.GetNorthDeg(Temp)
            fclsMain.tblMissionSTPT(intLoop1).East = objC.GetEastDeg(Temp)

            intLoop1 += 1
        Loop

        '//--------------- PPT Group ---------------

        intLoop1 = 0

        ' The PPT, line, target, open and HPN passes only refresh North/East from the existing
        ' feet values; no elevation or action is changed for these groups.
        Do Until intLoop1 = 15    '//Total of 15 PPTs
            Temp = objC.FeetToCoordsBoth(fclsMain.tblMissionPPT(intLoop1).FalconY, fclsMain.tblMissionPPT(intLoop1).FalconX)

            fclsMain.tblMissionPPT(intLoop1).North = objC.GetNorthDeg(Temp)
            fclsMain.tblMissionPPT(intLoop1).East = objC.GetEastDeg(Temp)

            intLoop1 += 1
        Loop

        '//--------------- Lines Group ---------------

        intLoop1 = 0

        ' Upper bound 24 must not exceed the length of tblMissionLine, or indexing raises an
        ' exception and the later groups stay unconverted.
        Do Until intLoop1 = 24    '//Total of 24 Lines
            Temp = objC.FeetToCoordsBoth(fclsMain.tblMissionLine(intLoop1).FalconY, fclsMain.tblMissionLine(intLoop1).FalconX)

            fclsMain.tblMissionLine(intLoop1).North = objC.GetNorthDeg(Temp)
            fclsMain.tblMissionLine(intLoop1).East = objC.GetEastDeg(Temp)

            intLoop1 += 1
        Loop

        '//--------------- Tgt Group ---------------

        intLoop1 = 0

        ' 100 target rows are converted whether or not they hold a real target; empty rows give
        ' the North/East of FalconY = 0, FalconX = 0.
        Do Until intLoop1 = 100    '//Total of 100 Targets
            Temp = objC.FeetToCoordsBoth(fclsMain.tblMissionTgt(intLoop1).FalconY, fclsMain.tblMissionTgt(intLoop1).FalconX)

            fclsMain.tblMissionTgt(intLoop1).North = objC.GetNorthDeg(Temp)
            fclsMain.tblMissionTgt(intLoop1).East = objC.GetEastDeg(Temp)

            intLoop1 += 1
        Loop

        '//--------------- Open Group (Used for open fire lines in the camp file) ---------------

        intLoop1 = 0

        ' Nine open-fire points, indices 0 to 8.
        Do Until intLoop1 = 9    '//Total of 9 Open points
            Temp = objC.FeetToCoordsBoth(fclsMain.tblMissionOpen(intLoop1).FalconY, fclsMain.tblMissionOpen(intLoop1).FalconX)

            fclsMain.tblMissionOpen(intLoop1).North = objC.GetNorthDeg(Temp)
            fclsMain.tblMissionOpen(intLoop1).East = objC.GetEastDeg(Temp)

            intLoop1 += 1
        Loop

        '//--------------- Hpn Group ---------------

        intLoop1 = 0

        ' Ten HPN points, indices 0 to 9.
        Do Until intLoop1 = 10 '//Total of 10 Hpns
            Temp = objC.FeetToCoordsBoth(fclsMain.tblMissionHpn(intLoop1).FalconY, fclsMain.tblMissionHpn(intLoop1).FalconX)

            fclsMain.tblMissionHpn(intLoop1).North = objC.GetNorthDeg(Temp)
            fclsMain.tblMissionHpn(intLoop1).East = objC.GetEastDeg(Temp)

            intLoop1 += 1
        Loop

        '//Now fill the labels
        FillLabelsSTPT()
        ' The label fills run only after all six groups have fresh North/East strings.
        FillLabelsPPT()
        FillLabelsLines()
        FillLines()
        FillTargets()
        FillLabelsOpen()
        FillLabelsHpn()
    End Sub
#End Region

#Region "Harm list"
    Public Sub ReadHarmList()
        Dim strPath As String

        ' The path is fixed relative to ProgramPath; there is no other place the list is looked
        ' for.
        strPath = ProgramPath & "\Database\HarmList.ini"

        ' When the file is absent nothing changes, and HarmSystems keeps whatever it held before.
        If File.Exists(strPath) = True Then


            Dim strLine As String
            Dim strStartChr As String
            Dim blnNext As Boolean



            ' Empties the array so a second read replaces the list instead of appending to it.
            ReDim HarmSystems(-1)

            ' Opened read-only; the reader wraps this stream and is not closed separately.
            Dim fileData As FileStream = New FileStream(strPath, FileMode.Open, FileAccess.Read)
            Dim srFile As StreamReader = New StreamReader(fileData)

            Try
                Do Until srFile.EndOfStream
                    strLine = srFile.ReadLine
                    blnNext = False

                    ' Lines of zero or one character are skipped, as are lines starting with "/",
                    ' "\" or "#".
                    If strLine.Length > 1 Then
                        strStartChr = Mid(strLine, 1, 1)

                        If strStartChr = "/" Or strStartChr = "\" Or strStartChr = "#" Then
                            blnNext = True
                        End If
                    Else
                        blnNext = True
                    End If

                    If blnNext = False Then
                        '//Decode line in array
                        Dim strArray() As String = Split(strLine, ",")

                        ' A row needs at least three comma fields and a numeric second field;
                        ' further fields are ignored. Fields are not trimmed, so "X, 120, Y" is
                        ' accepted with Code 120 and Symbol " Y", with its leading space.
                        If strArray.Count >= 3 AndAlso IsNumeric(strArray(1)) Then
                            '//Add line to array
                            ReDim Preserve HarmSystems(HarmSystems.Length)
                            HarmSystems(HarmSystems.Length - 1).System = strArray(0)
                            ' A line whose code is not numeric is skipped, and reading goes on
                            ' with the next line.
                            HarmSystems(HarmSystems.Length - 1).Code = CInt(strArray(1))
                            HarmSystems(HarmSystems.Length - 1).Symbol = strArray(2)
                        End If
                    End If
                Loop

            Catch ex As Exception
                ' An error stops reading; rows added before the failure stay in HarmSystems.
                MsgBox("Error reading " & strPath & ": " & ex.Message)
            End Try

            ' This is reached even after a read error, because the Catch handles the exception.
            fileData.Flush()
            fileData.Close()
        End If
    End Sub
#End Region

#Region "Campaign/TE"
    ''' <summary>
    ''' One handler for the campaign button on all five group pages: it switches the page to the
    ''' campaign table, then reloads through Camp_TE.
    ''' </summary>
    Private Sub btnCampaign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCampaign.Click, btnPPTCampaign.Click, btnLineCampaign.Click, btnTgtCampaign.Click, btnOpenCampaign.Click
        blnCamp_TE = True
        Camp_TE()
    End Sub

    ''' <summary>
    ''' The TE buttons of the same five pages set the flag to False before the same reload, so all
    ''' later edits go to tblMissionSTPT.
    ''' </summary>
    Private Sub btnTE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTE.Click, btnPptTE.Click, btnLineTE.Click, btnTgtTE.Click, btnOpenTE.Click
        blnCamp_TE = False
        Camp_TE()
    End Sub
#End Region

#Region "Buttons"
    Private Sub btnClearStpt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearStpt.Click
        ClearSTPT()

        ' btnCampaign's enabled state, not blnCamp_TE, decides which saved flag is cleared.
        If btnCampaign.Enabled = False Then
            blnCallsignSaved = False
        Else
            blnMissionSaved = False
        End If

        ' Runs after the flag changes so the status shown includes this clear.
        Check_Saved_Status()
    End Sub

    Private Sub btnSaveDtcStpt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveDtcStpt.Click, btnSaveDtcPpt.Click, btnSaveDtcLine.Click, btnSaveDtcTgt.Click, btnSaveDtcOpen.Click
        ' Both saves run on every save click, whichever mode or group page is active: the callsign
        ' DTC first, then the TE DTC with "Both".
        Call fclsMain.SaveCallsign_DTC(True)
        Call fclsMain.SaveTE_DTC("Both")
    End Sub

    Private Sub btnCopyStptMtoC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyStptMtoC.Click
        CopySTPTMtoC()
    End Sub

    Private Sub btnCopyStptCtoM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyStptCtoM.Click
        CopySTPTCtoM()
    End Sub

    Private Sub btnStptInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStptInfo.Click
        Dim fInfo As New fclsInfo

        fInfo.infoText = "A flightplan is build up by steerpoints (STPT)." & vbNewLine
        fInfo.infoText &= "The flightplan can contain a maximum of 24 STPTs." & vbNewLine
        fInfo.infoText &= "STPTs are the turning or timing point of your flightplan." & vbNewLine
        fInfo.infoText &= "In Falcon these STPTs have a precision of 1km." & vbNewLine
        fInfo.infoText &= "This can be improved by making precision STPTs of them." & vbNewLine
        fInfo.infoText &= "The precision will than be less than 1 feet."

        ' Shown modally; the form is disposed only after the user closes it.
        fInfo.ShowDialog()
        fInfo.Dispose()
    End Sub

    Private Sub btnRebuildStptList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRebuildStptList.Click
        '//This sub rebuilds the steerpoint list according the flightplan.
        '//In Falcon you can add several steerpoints to the list eventhough
        '//they are not captured in the flightplan. This sub will rebuild a steerpoint
        '//list according the flightplan including a possible takeoff point.

        '//It first will clear the array
        '//Than rebuild de array

        Dim Temp As String

        If blnCamp_TE = True Then
            ' The whole table is zeroed first, so rows past the flight's waypoint count end up
            ' with 0 coordinates and empty North/East instead of old values.
            For intLoop1 As Integer = 0 To fclsMain.tblCampSTPT.Length - 1
                fclsMain.tblCampSTPT(intLoop1).FalconX = 0
                fclsMain.tblCampSTPT(intLoop1).FalconY = 0
                fclsMain.tblCampSTPT(intLoop1).FalconZ = 0
                fclsMain.tblCampSTPT(intLoop1).North = ""
                fclsMain.tblCampSTPT(intLoop1).East = ""
            Next intLoop1

            ' Waypoint i of the selected flight goes to row i; the table must be at least as long
            ' as the flight's waypoint list, or the assignment raises an index error.
            For intLoop1 As Integer = 0 To CType(fclsMain.FlightTable(fclsMain.SelFlightNr), BMSUtils.Unit).waypoints.Length - 1
                ' Grid values are in kilometres and are scaled to feet. A GridX of 10 becomes 10 ×
                ' KM_TO_FT. GridZ is in tens of feet, as on the data card.
                fclsMain.tblCampSTPT(intLoop1).FalconX = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), BMSUtils.Unit).waypoints(intLoop1).GridX * P.KM_TO_FT
                fclsMain.tblCampSTPT(intLoop1).FalconY = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), BMSUtils.Unit).waypoints(intLoop1).GridY * P.KM_TO_FT
                fclsMain.tblCampSTPT(intLoop1).FalconZ = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), BMSUtils.Unit).waypoints(intLoop1).GridZ * 10

                ' The North/East strings are recomputed from the new feet values so labels and
                ' stored coordinates agree.
                Temp = objC.FeetToCoordsBoth(fclsMain.tblCampSTPT(intLoop1).FalconY, fclsMain.tblCampSTPT(intLoop1).FalconX)

                fclsMain.tblCampSTPT(intLoop1).North = objC.GetNorthDeg(Temp)
                fclsMain.tblCampSTPT(intLoop1).East = objC.GetEastDeg(Temp)
            Next intLoop1
        Else
            ' TE branch: same clear-then-copy steps as the campaign branch, on tblMissionSTPT.
            For intLoop1 As Integer = 0 To fclsMain.tblMissionSTPT.Length - 1
                fclsMain.tblMissionSTPT(intLoop1).FalconX = 0
                fclsMain.tblMissionSTPT(intLoop1).FalconY = 0
                fclsMain.tblMissionSTPT(intLoop1).FalconZ = 0
                fclsMain.tblMissionSTPT(intLoop1).North = ""
                fclsMain.tblMissionSTPT(intLoop1).East = ""
            Next intLoop1

            For intLoop1 As Integer = 0 To CType(fclsMain.FlightTable(fclsMain.SelFlightNr), BMSUtils.Unit).waypoints.Length - 1
                fclsMain.tblMissionSTPT(intLoop1).FalconX = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), BMSUtils.Unit).waypoints(intLoop1).GridX * P.KM_TO_FT
                fclsMain.tblMissionSTPT(intLoop1).FalconY = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), BMSUtils.Unit).waypoints(intLoop1).GridY * P.KM_TO_FT
                ' Same GridZ-to-feet scaling as the campaign branch: GridZ 50 gives a FalconZ of
                ' 500.
                fclsMain.tblMissionSTPT(intLoop1).FalconZ = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), BMSUtils.Unit).waypoints(intLoop1).GridZ * 10

                Temp = objC.FeetToCoordsBoth(fclsMain.tblMissionSTPT(intLoop1).FalconY, fclsMain.tblMissionSTPT(intLoop1).FalconX)

                fclsMain.tblMissionSTPT(intLoop1).North = objC.GetNorthDeg(Temp)
                fclsMain.tblMissionSTPT(intLoop1).East = objC.GetEastDeg(Temp)
            Next intLoop1
        End If

        ' Only the STPT labels are refreshed; the other groups are not affected by a rebuild.
        FillLabelsSTPT()
    End Sub

    ''' <summary>
    ''' Button n edits steerpoint n, which is table row n - 1. The labels seed a local value that
    ''' ChangeSTPT edits and that sets blnChange; both are passed by reference, since their values
    ''' are read after the call.
    ''' </summary>
    Private Sub btnChange_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChange_1.Click
        Dim blnChange As Boolean
        Dim tmpSTPT As fclsMain.Camp_STPT

        ' FalconX and FalconY are not loaded from the labels, so they keep their default 0 unless
        ' ChangeSTPT sets them.
        tmpSTPT.Nr = 1
        tmpSTPT.North = lblSTPT_N_1.Text
        tmpSTPT.East = lblSTPT_E_1.Text
        tmpSTPT.FalconZ = lblElv_1.Text
        tmpSTPT.Action = L.ActionInteger(lblAction1.Text)

        ChangeSTPT(tmpSTPT, blnChange)

        ' Labels and the table are written only when ChangeSTPT reports a change; a cancelled edit
        ' leaves both as they were.
        If blnChange = True Then
            lblSTPT_N_1.Text = tmpSTPT.North
            lblSTPT_E_1.Text = tmpSTPT.East
            lblElv_1.Text = tmpSTPT.FalconZ
            lblAction1.Text = L.ActionString(tmpSTPT.Action)

            ' The edited point goes to the campaign or the TE table according to the mode last set
            ' by the Campaign/TE buttons.
            If blnCamp_TE Then
                fclsMain.tblCampSTPT(0).North = tmpSTPT.North
                fclsMain.tblCampSTPT(0).East = tmpSTPT.East
                fclsMain.tblCampSTPT(0).FalconX = tmpSTPT.FalconX
                fclsMain.tblCampSTPT(0).FalconY = tmpSTPT.FalconY
                fclsMain.tblCampSTPT(0).FalconZ = tmpSTPT.FalconZ
                fclsMain.tblCampSTPT(0).Action = tmpSTPT.Action
            Else
                fclsMain.tblMissionSTPT(0).North = tmpSTPT.North
                fclsMain.tblMissionSTPT(0).East = tmpSTPT.East
                fclsMain.tblMissionSTPT(0).FalconX = tmpSTPT.FalconX
                fclsMain.tblMissionSTPT(0).FalconY = tmpSTPT.FalconY
                fclsMain.tblMissionSTPT(0).FalconZ = tmpSTPT.FalconZ
                fclsMain.tblMissionSTPT(0).Action = tmpSTPT.Action
            End If
        End If

        ' Runs whether or not anything changed, so label visibility is rechecked after every
        ' click.
        LabelVisCheckSTPT()
    End Sub

    ''' <summary>
    ''' Steerpoint 2, stored in row 1; otherwise the same steps as button 1.
    ''' </summary>
    Private Sub btnChange_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChange_2.Click
        Dim blnChange As Boolean
        Dim tmpSTPT As fclsMain.Camp_STPT

        tmpSTPT.Nr = 2
        tmpSTPT.North = lblSTPT_N_2.Text
        tmpSTPT.East = lblSTPT_E_2.Text
        tmpSTPT.FalconZ = lblElv_2.Text
        tmpSTPT.Action = L.ActionInteger(lblAction2.Text)

        ChangeSTPT(tmpSTPT, blnChange)

        If blnChange = True Then
            lblSTPT_N_2.Text = tmpSTPT.North
            lblSTPT_E_2.Text = tmpSTPT.East
            lblElv_2.Text = tmpSTPT.FalconZ
            lblAction2.Text = L.ActionString(tmpSTPT.Action)

            ' A changed point updates both its labels and the mode's table, so the two stay in
            ' step.
            If blnCamp_TE Then
                fclsMain.tblCampSTPT(1).North = tmpSTPT.North
                fclsMain.tblCampSTPT(1).East = tmpSTPT.East
                fclsMain.tblCampSTPT(1).FalconX = tmpSTPT.FalconX
                fclsMain.tblCampSTPT(1).FalconY = tmpSTPT.FalconY
                fclsMain.tblCampSTPT(1).FalconZ = tmpSTPT.FalconZ
                fclsMain.tblCampSTPT(1).Action = tmpSTPT.Action
            Else
                fclsMain.tblMissionSTPT(1).North = tmpSTPT.North
                fclsMain.tblMissionSTPT(1).East = tmpSTPT.East
                fclsMain.tblMissionSTPT(1).FalconX = tmpSTPT.FalconX
                fclsMain.tblMissionSTPT(1).FalconY = tmpSTPT.FalconY
                fclsMain.tblMissionSTPT(1).FalconZ = tmpSTPT.FalconZ
                fclsMain.tblMissionSTPT(1).Action = tmpSTPT.Action
            End If
        End If

        LabelVisCheckSTPT()
    End Sub

    ''' <summary>
    ''' Steerpoint 3, stored in row 2.
    ''' </summary>
    Private Sub btnChange_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChange_3.Click
        Dim blnChange As Boolean
        Dim tmpSTPT As fclsMain.Camp_STPT

        tmpSTPT.Nr = 3
        tmpSTPT.North = lblSTPT_N_3.Text
        tmpSTPT.East = lblSTPT_E_3.Text
        tmpSTPT.FalconZ = lblElv_3.Text
        tmpSTPT.Action = L.ActionInteger(lblAction3.Text)

        ChangeSTPT(tmpSTPT, blnChange)

        If blnChange = True Then
            lblSTPT_N_3.Text = tmpSTPT.North
            lblSTPT_E_3.Text = tmpSTPT.East
            lblElv_3.Text = tmpSTPT.FalconZ
            lblAction3.Text = L.ActionString(tmpSTPT.Action)

            ' All six fields of row 2 are replaced together, including FalconX/FalconY from
            ' ChangeSTPT.
            If blnCamp_TE Then
                fclsMain.tblCampSTPT(2).North = tmpSTPT.North
                fclsMain.tblCampSTPT(2).East = tmpSTPT.East
                fclsMain.tblCampSTPT(2).FalconX = tmpSTPT.FalconX
                fclsMain.tblCampSTPT(2).FalconY = tmpSTPT.FalconY
                fclsMain.tblCampSTPT(2).FalconZ = tmpSTPT.FalconZ
                fclsMain.tblCampSTPT(2).Action = tmpSTPT.Action
            Else
                fclsMain.tblMissionSTPT(2).North = tmpSTPT.North
                fclsMain.tblMissionSTPT(2).East = tmpSTPT.East
                fclsMain.tblMissionSTPT(2).FalconX = tmpSTPT.FalconX
                fclsMain.tblMissionSTPT(2).FalconY = tmpSTPT.FalconY
                fclsMain.tblMissionSTPT(2).FalconZ = tmpSTPT.FalconZ
                fclsMain.tblMissionSTPT(2).Action = tmpSTPT.Action
            End If
        End If

        LabelVisCheckSTPT()
    End Sub

    ''' <summary>
    ''' Steerpoint 4, stored in row 3.
    ''' </summary>
    Private Sub btnChange_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChange_4.Click
        Dim blnChange As Boolean
        Dim tmpSTPT As fclsMain.Camp_STPT

        tmpSTPT.Nr = 4
        tmpSTPT.North = lblSTPT_N_4.Text
        tmpSTPT.East = lblSTPT_E_4.Text
        tmpSTPT.FalconZ = lblElv_4.Text
        tmpSTPT.Action = L.ActionInteger(lblAction4.Text)

        ChangeSTPT(tmpSTPT, blnChange)

        If blnChange = True Then
            lblSTPT_N_4.Text = tmpSTPT.North
            lblSTPT_E_4.Text = tmpSTPT.East
            lblElv_4.Text = tmpSTPT.FalconZ
            lblAction4.Text = L.ActionString(tmpSTPT.Action)

            ' As in the other change handlers, blnCamp_TE picks the target table at the moment of
            ' the click.
            If blnCamp_TE Then
                fclsMain.tblCampSTPT(3).North = tmpSTPT.North
                fclsMain.tblCampSTPT(3).East = tmpSTPT.East
                fclsMain.tblCampSTPT(3).FalconX = tmpSTPT.FalconX
                fclsMain.tblCampSTPT(3).FalconY = tmpSTPT.FalconY
                fclsMain.tblCampSTPT(3).FalconZ = tmpSTPT.FalconZ
                fclsMain.tblCampSTPT(3).Action = tmpSTPT.Action
            Else
                fclsMain.tblMissionSTPT(3).North = tmpSTPT.North
                fclsMain.tblMissionSTPT(3).East = tmpSTPT.East
                fclsMain.tblMissionSTPT(3).FalconX = tmpSTPT.FalconX
                fclsMain.tblMissionSTPT(3).FalconY = tmpSTPT.FalconY
                fclsMain.tblMissionSTPT(3).FalconZ = tmpSTPT.FalconZ
                fclsMain.tblMissionSTPT(3).Action = tmpSTPT.Action
            End If
        End If

        ' Visibility is rechecked last, after any write-back.
        LabelVisCheckSTPT()
    End Sub
#End Region

End Class
