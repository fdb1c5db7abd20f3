' Loads the target and IP steerpoint positions for the TOSS control, converts them for display,
' switches between reference and impact mode and between campaign and TE sources, and stores the
' entered nav offsets in fclsMain. Get_Coords reads positions from the campaign or mission
' steerpoint tables when fclsMain.cntDataCard.Precision is set, and otherwise from the selected
' flight's waypoints. It then sets blnGotTGT and blnDoVIP and calls Ref, which uses blnDoVIP to
' allow or block reference mode. CampTE updates the source buttons from strDTC and blnCampTE and
' then calls Get_Coords, so a source change re-reads positions once the control is loaded. Bearing
' and Distance work on plain north and east numbers passed as strings.
Imports BMSLocation

Partial Public Class cntTOSS
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Copies the twenty-four bearing, range and elevation text fields into
    ''' fclsMain.TOSSNavOffsets. VIP, VIP-PUP and the first OA pair go on the steerpoint before
    ''' numWaypoint, while VRP, VRP-PUP and the second OA pair go on numWaypoint itself. For
    ''' example, with numWaypoint at 8, the VIP entries get Stpt 7 and the VRP entries get Stpt 8.
    ''' </summary>
    Private Sub SaveNavOffsets()
        Dim intMode As Integer 'True = reference; False = impact
        ' blnRef True gives mode 1 and False gives mode 2; this number is what Modesel receives.
        If blnRef = True Then
            intMode = 1
        ElseIf blnRef = False Then
            intMode = 2
        Else
            intMode = 0
        End If

        ' Blank entries become "0", so no stored offset is empty. Only the VIP bearing is also
        ' reset when it is not numeric; every other field keeps whatever non-blank text it holds.
        If strVIPbrg = "" Or IsNumeric(strVIPbrg) = False Then strVIPbrg = "0"
        If strVIPrng = "" Then strVIPrng = "0"
        If strVIPelv = "" Then strVIPelv = "0"
        If strVIP_PUPbrg = "" Then strVIP_PUPbrg = "0"
        If strVIP_PUPrng = "" Then strVIP_PUPrng = "0"
        If strVIP_PUPelv = "" Then strVIP_PUPelv = "0"

        If strVIP_OA1brg = "" Then strVIP_OA1brg = "0"
        If strVIP_OA1rng = "" Then strVIP_OA1rng = "0"
        If strVIP_OA1elv = "" Then strVIP_OA1elv = "0"
        If strVIP_OA2brg = "" Then strVIP_OA2brg = "0"
        If strVIP_OA2rng = "" Then strVIP_OA2rng = "0"
        If strVIP_OA2elv = "" Then strVIP_OA2elv = "0"

        If strVRPbrg = "" Then strVRPbrg = "0"
        If strVRPrng = "" Then strVRPrng = "0"
        If strVRPelv = "" Then strVRPelv = "0"
        If strVRP_PUPbrg = "" Then strVRP_PUPbrg = "0"
        If strVRP_PUPrng = "" Then strVRP_PUPrng = "0"
        If strVRP_PUPelv = "" Then strVRP_PUPelv = "0"

        If strVRP_OA1brg = "" Then strVRP_OA1brg = "0"
        If strVRP_OA1rng = "" Then strVRP_OA1rng = "0"
        If strVRP_OA1elv = "" Then strVRP_OA1elv = "0"
        If strVRP_OA2brg = "" Then strVRP_OA2brg = "0"
        If strVRP_OA2rng = "" Then strVRP_OA2rng = "0"
        If strVRP_OA2elv = "" Then strVRP_OA2elv = "0"

        Dim NavOffsetsVIP As String = "VIP=" & numWaypoint.Value - 1 & "," & strVIPbrg & "," & strVIPrng & "," & strVIPelv
        Dim NavOffsetsVIPPup As String = "VIPPUP=" & numWaypoint.Value - 1 & "," & strVIP_PUPbrg & "," & strVIP_PUPrng & "," & strVIP_PUPelv
        Dim NavOffsetsVRP As String = "VRP=" & numWaypoint.Value & "," & strVRPbrg & "," & strVRPrng & "," & strVRPelv
        Dim NavOffsetsVRPPup As String = "VRPPUP=" & numWaypoint.Value & "," & strVRP_PUPbrg & "," & strVRP_PUPrng & "," & strVRP_PUPelv
        Dim NavOffsetsOA1_V1 As String = "OA1-" & numWaypoint.Value - 1 & "=" & strVIP_OA1brg & "," & strVIP_OA1rng & "," & strVIP_OA1elv
        Dim NavOffsetsOA2_V1 As String = "OA2-" & numWaypoint.Value - 1 & "=" & strVIP_OA2brg & "," & strVIP_OA2rng & "," & strVIP_OA2elv
        Dim NavOffsetsOA1_V2 As String = "OA1-" & numWaypoint.Value & "=" & strVRP_OA1brg & "," & strVRP_OA1rng & "," & strVRP_OA1elv
        Dim NavOffsetsOA2_V2 As String = "OA2-" & numWaypoint.Value & "=" & strVRP_OA2brg & "," & strVRP_OA2rng & "," & strVRP_OA2elv

        ' The strings are stored as typed, with no conversion to numbers, so whatever reads
        ' Modesel and these entries must parse them itself.
        fclsMain.TOSSNavOffsets.Modesel = intMode
        fclsMain.TOSSNavOffsets.VIP.Stpt = numWaypoint.Value - 1
        fclsMain.TOSSNavOffsets.VIP.Bearing = strVIPbrg
        fclsMain.TOSSNavOffsets.VIP.Range = strVIPrng
        fclsMain.TOSSNavOffsets.VIP.Elv = strVIPelv

        fclsMain.TOSSNavOffsets.VIPPUP.Stpt = numWaypoint.Value - 1
        fclsMain.TOSSNavOffsets.VIPPUP.Bearing = strVIP_PUPbrg
        fclsMain.TOSSNavOffsets.VIPPUP.Range = strVIP_PUPrng
        fclsMain.TOSSNavOffsets.VIPPUP.Elv = strVIP_PUPelv

        fclsMain.TOSSNavOffsets.VRP.Stpt = numWaypoint.Value
        fclsMain.TOSSNavOffsets.VRP.Bearing = strVRPbrg
        fclsMain.TOSSNavOffsets.VRP.Range = strVRPrng
        fclsMain.TOSSNavOffsets.VRP.Elv = strVRPelv

        fclsMain.TOSSNavOffsets.VRPPUP.Stpt = numWaypoint.Value
        fclsMain.TOSSNavOffsets.VRPPUP.Bearing = strVRP_PUPbrg
        fclsMain.TOSSNavOffsets.VRPPUP.Range = strVRP_PUPrng
        fclsMain.TOSSNavOffsets.VRPPUP.Elv = strVRP_PUPelv

        fclsMain.TOSSNavOffsets.OA1_1.Stpt = numWaypoint.Value - 1
        fclsMain.TOSSNavOffsets.OA1_1.Bearing = strVIP_OA1brg
        fclsMain.TOSSNavOffsets.OA1_1.Range = strVIP_OA1rng
        fclsMain.TOSSNavOffsets.OA1_1.Elv = strVIP_OA1elv

        fclsMain.TOSSNavOffsets.OA2_1.Stpt = numWaypoint.Value - 1
        fclsMain.TOSSNavOffsets.OA2_1.Bearing = strVIP_OA2brg
        fclsMain.TOSSNavOffsets.OA2_1.Range = strVIP_OA2rng
        fclsMain.TOSSNavOffsets.OA2_1.Elv = strVIP_OA2elv

        fclsMain.TOSSNavOffsets.OA1_2.Stpt = numWaypoint.Value
        fclsMain.TOSSNavOffsets.OA1_2.Bearing = strVRP_OA1brg
        fclsMain.TOSSNavOffsets.OA1_2.Range = strVRP_OA1rng
        fclsMain.TOSSNavOffsets.OA1_2.Elv = strVRP_OA1elv

        fclsMain.TOSSNavOffsets.OA2_2.Stpt = numWaypoint.Value
        fclsMain.TOSSNavOffsets.OA2_2.Bearing = strVRP_OA2brg
        fclsMain.TOSSNavOffsets.OA2_2.Range = strVRP_OA2rng
        fclsMain.TOSSNavOffsets.OA2_2.Elv = strVRP_OA2elv

        ' Called only after every offset and the mode are stored, so Profiles sees the full set
        ' rather than a partial update.
        fclsMain.cntDTC.Profiles()
    End Sub

    ''' <summary>
    ''' Without a VIP (blnDoVIP False), reference mode cannot stay selected: blnRef is forced to
    ''' False and the three blocking panels are shown. The Up/Down panel pairs and DED labels then
    ''' show either the VIP-TO-TGT/VIP-TO-PUP wording or the TGT-TO-VRP/TGT-TO-PUP wording.
    ''' </summary>
    Private Sub Ref() 'VIP and VRP as references
        If blnDoVIP = False Then
            blnRef = False
            pnlBlocked_1.Visible = True
            pnlBlocked_2.Visible = True
            pnlBlocked_3.Visible = True
        Else
            pnlBlocked_1.Visible = False
            pnlBlocked_2.Visible = False
            pnlBlocked_3.Visible = False
        End If

        If blnRef = True Then
            pnlRef_Up.Visible = True
            pnlRef_Down.Visible = False
            pnlRefUp.Visible = True
            pnlRefDown.Visible = False
            pnlDED_Ref_Up.Visible = True
            pnlDED_Ref_Down.Visible = False
            lblDEDvip_1.Text = "VIP-TO-TGT"
            lblDEDvip_2.Text = "VIP"
            lblDEDpup_1.Text = "VIP-TO-PUP"
            lblDEDpup_2.Text = "VIP"

        ElseIf blnRef = False Then
            pnlRef_Down.Visible = True
            pnlRef_Up.Visible = False
            pnlRefDown.Visible = True
            pnlRefUp.Visible = False
            pnlDED_Ref_Down.Visible = True
            pnlDED_Ref_Up.Visible = False
            lblDEDvip_1.Text = "TGT-TO-VRP"
            lblDEDvip_2.Text = "VRP"
            lblDEDpup_1.Text = "TGT-TO-PUP"
            lblDEDpup_2.Text = "VRP"

        End If
        ProgramFlow(False)
    End Sub

    ''' <summary>
    ''' When blnDelivery is set, this shows the Up delivery panel and selects LAT by clearing
    ''' blnMAT. When blnDelivery is clear, the panels and both flags are left as they are.
    ''' TrackBarIngrHeight runs in either case.
    ''' </summary>
    Private Sub Delivery()
        If blnDelivery = True Then

            If blnDelivery = True Then
                pnlDelivery_Up.Visible = True
                pnlDelivery_Down.Visible = False
                blnMAT = False
                blnLAT = True

            Else
                pnlDelivery_Up.Visible = True
                pnlDelivery_Down.Visible = False
                blnMAT = False
                blnLAT = True

            End If
        End If
        TrackBarIngrHeight()
    End Sub
    ''' <summary>
    ''' The button for the active coordinate source is disabled and green, and the other is enabled
    ''' and silver. With "Both", blnCampTE decides which side is lit; with "None", both are enabled
    ''' and silver. Any other strDTC value leaves the buttons untouched before Get_Coords runs.
    ''' </summary>
    Public Sub CampTE()
        Select Case strDTC
            Case Is = "Camp"
                btnCamp.Enabled = False
                btnCamp.BackColor = System.Drawing.Color.Green
                btnTE.Enabled = True
                btnTE.BackColor = System.Drawing.Color.Silver
            Case Is = "TE"
                btnCamp.Enabled = True
                btnCamp.BackColor = System.Drawing.Color.Silver
                btnTE.Enabled = False
                btnTE.BackColor = System.Drawing.Color.Green
            Case Is = "Both"
                If blnCampTE = True Then
                    btnCamp.Enabled = False
                    btnCamp.BackColor = System.Drawing.Color.Green
                    btnTE.Enabled = True
                    btnTE.BackColor = System.Drawing.Color.Silver
                Else
                    If blnCampTE = False Then
                        btnTE.Enabled = False
                        btnTE.BackColor = System.Drawing.Color.Green
                        btnCamp.Enabled = True
                        btnCamp.BackColor = System.Drawing.Color.Silver
                    End If
                End If
            Case Is = "None"
                btnCamp.Enabled = True
                btnCamp.BackColor = System.Drawing.Color.Silver
                btnTE.Enabled = True
                btnTE.BackColor = System.Drawing.Color.Silver
        End Select
        Get_Coords()
    End Sub
    ''' <summary>
    ''' The target is the steerpoint one below numWaypoint and the IP the one below that, used as
    ''' table indexes: with numWaypoint at 5, index 4 is read for the target and index 3 for the IP.
    ''' Nothing runs until blnLoadedFlag is set.
    ''' </summary>
    Public Sub Get_Coords()
        If blnLoadedFlag = False Then Exit Sub
        ' Without blnVersion, the campaign table is the only source used.
        If blnVersion = False Then strDTC = "Camp"
        Dim intTGTstpt As Integer = numWaypoint.Value - 1
        Dim intIPstpt As Integer = intTGTstpt - 1
        Dim strConvN_IP As String = ""
        Dim strConvN_TGT As String = ""
        ' Only the target X and Y are zeroed, so the 0,0 test below can tell whether a precision
        ' source filled them; Z and the IP keep their earlier values.
        decOrig_TGT.X = 0 'Target waypoint row, Easting --- location of burst point
        decOrig_TGT.Y = 0 'Target waypoint row, Northing --- location of burst point
        If fclsMain.cntDataCard.Precision = True Then
            Select Case strDTC
                Case Is = "Camp"
                    ' Camp and TE also record the choice in blnCampTE, which "Both" later uses to
                    ' pick a table.
                    blnCampTE = True
                    decOrig_IP.X = fclsMain.tblCampSTPT(intIPstpt).FalconX
                    decOrig_IP.Y = fclsMain.tblCampSTPT(intIPstpt).FalconY
                    decOrig_IP.Z = fclsMain.tblCampSTPT(intIPstpt).FalconZ
                    decOrig_TGT.X = fclsMain.tblCampSTPT(intTGTstpt).FalconX
                    decOrig_TGT.Y = fclsMain.tblCampSTPT(intTGTstpt).FalconY
                    decOrig_TGT.Z = fclsMain.tblCampSTPT(intTGTstpt).FalconZ
                Case Is = "TE"
                    blnCampTE = False
                    decOrig_IP.X = fclsMain.tblMissionSTPT(intIPstpt).FalconX
                    decOrig_IP.Y = fclsMain.tblMissionSTPT(intIPstpt).FalconY
                    decOrig_IP.Z = fclsMain.tblMissionSTPT(intIPstpt).FalconZ
                    decOrig_TGT.X = fclsMain.tblMissionSTPT(intTGTstpt).FalconX
                    decOrig_TGT.Y = fclsMain.tblMissionSTPT(intTGTstpt).FalconY
                    decOrig_TGT.Z = fclsMain.tblMissionSTPT(intTGTstpt).FalconZ
                ' "None" and unknown sources return here, so labels, visibility and ProgramFlow
                ' are not updated.
                Case Is = "None"
                    Exit Sub
                Case Is = "Both"
                    If blnCampTE = True Then
                        decOrig_IP.X = fclsMain.tblCampSTPT(intIPstpt).FalconX
                        decOrig_IP.Y = fclsMain.tblCampSTPT(intIPstpt).FalconY
                        decOrig_IP.Z = fclsMain.tblCampSTPT(intIPstpt).FalconZ
                        decOrig_TGT.X = fclsMain.tblCampSTPT(intTGTstpt).FalconX
                        decOrig_TGT.Y = fclsMain.tblCampSTPT(intTGTstpt).FalconY
                        decOrig_TGT.Z = fclsMain.tblCampSTPT(intTGTstpt).FalconZ
                    Else
                        decOrig_IP.X = fclsMain.tblMissionSTPT(intIPstpt).FalconX
                        decOrig_IP.Y = fclsMain.tblMissionSTPT(intIPstpt).FalconY
                        decOrig_IP.Z = fclsMain.tblMissionSTPT(intIPstpt).FalconZ
                        decOrig_TGT.X = fclsMain.tblMissionSTPT(intTGTstpt).FalconX
                        decOrig_TGT.Y = fclsMain.tblMissionSTPT(intTGTstpt).FalconY
                        decOrig_TGT.Z = fclsMain.tblMissionSTPT(intTGTstpt).FalconZ
                    End If
                Case Else
                    Exit Sub
            End Select
        End If 'precision = true

        ' This fallback runs when precision is off or gave a zero target, and reads the selected
        ' flight's waypoint grid values. Adding 0.5 shifts X and Y by half a grid unit before
        ' scaling, so grid X 100 becomes 100.5 * C.KM_TO_FT, while grid Z is multiplied by 10.
        ' FlightNR 0 skips the block, and any exception, such as an index past the waypoint list,
        ' leaves the zero target in place.
        If decOrig_TGT.X = 0 And decOrig_TGT.Y = 0 Then
            Try
                If fclsMain.FlightNR = 0 Then
                Else
                    Dim IP_Grid_X As Single = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), BMSUtils.Unit).waypoints(intIPstpt).GridX + 0.5
                    Dim IP_Grid_Y As Single = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), BMSUtils.Unit).waypoints(intIPstpt).GridY + 0.5
                    Dim IP_Grid_Z As Single = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), BMSUtils.Unit).waypoints(intIPstpt).GridZ
                    Dim TGT_Grid_X As Single = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), BMSUtils.Unit).waypoints(intTGTstpt).GridX + 0.5
                    Dim TGT_Grid_Y As Single = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), BMSUtils.Unit).waypoints(intTGTstpt).GridY + 0.5
                    Dim TGT_Grid_Z As Single = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), BMSUtils.Unit).waypoints(intTGTstpt).GridZ
                    decOrig_IP.X = IP_Grid_X * C.KM_TO_FT
                    decOrig_IP.Y = IP_Grid_Y * C.KM_TO_FT
                    decOrig_IP.Z = IP_Grid_Z * 10
                    decOrig_TGT.X = TGT_Grid_X * C.KM_TO_FT
                    decOrig_TGT.Y = TGT_Grid_Y * C.KM_TO_FT
                    decOrig_TGT.Z = TGT_Grid_Z * 10

                End If

            Catch ex As Exception
                'TGT and IP invisible
            End Try
        End If
        ' There are three outcomes: with no target, all labels are hidden and blnGotTGT and
        ' blnDoVIP are cleared; with a target but no IP, only the target labels show; with both,
        ' all labels show and VIP is allowed.
        If decOrig_TGT.X = 0 Then 'no flight loaded
            lblTGT_N.Visible = False
            lblTGT_E.Visible = False
            lblTGT_elv.Visible = False
            lblIP_N.Visible = False
            lblIP_E.Visible = False
            lblIP_elv.Visible = False
            blnGotTGT = False
            blnDoVIP = False
            ' Target X and Y are set to 1510000 before Ref and the label fill. The method then
            ' returns, skipping the coordinate conversion below.
            decOrig_TGT.X = 1510000
            decOrig_TGT.Y = 1510000
            Ref()
            ' blnVersion picks FillLabelsBMS over FillLabelsAF.
            If blnVersion = True Then FillLabelsBMS() Else FillLabelsAF()
            Exit Sub
        ElseIf decOrig_IP.X = 0 Then ' flight loaded, but no ip
            lblTGT_N.Visible = True
            lblTGT_E.Visible = True
            lblTGT_elv.Visible = True
            lblIP_N.Visible = False
            lblIP_E.Visible = False
            lblIP_elv.Visible = False
            blnGotTGT = True
            blnDoVIP = False
            Ref()
        Else 'both flight loaded
            lblTGT_N.Visible = True
            lblTGT_E.Visible = True
            lblTGT_elv.Visible = True
            lblIP_N.Visible = True
            lblIP_E.Visible = True
            lblIP_elv.Visible = True
            blnGotTGT = True
            blnDoVIP = True
            Ref()
        End If
        ' blnGettingCoords is raised only while conversion and the label update run, and is
        ' lowered before ProgramFlow.
        blnGettingCoords = True

        ' FeetToCoordsBoth takes northing (Y) first, then easting (X). Its combined string is
        ' split by GetNorthDeg and GetEastDeg.
        strConvN_TGT = objC.FeetToCoordsBoth(decOrig_TGT.Y, decOrig_TGT.X) 'Convert feeto Seconds for the previous target waypoint
        strTGT_NE(0) = objC.GetNorthDeg(strConvN_TGT) 'takes value for northing put in from TGT condensed
        strTGT_NE(1) = objC.GetEastDeg(strConvN_TGT) 'takes values from previous TGT condensed
        ' Elevation is rounded to a whole number and made positive, so -1234.6 shows as 1235.
        strTGT_NE(2) = CStr(Math.Abs(Math.Round(If(IsNumeric(decOrig_TGT.Z), decOrig_TGT.Z, 0), 0)))

        strConvN_IP = objC.FeetToCoordsBoth(decOrig_IP.Y, decOrig_IP.X)
        strIP_NE(0) = objC.GetNorthDeg(strConvN_IP) 'takes value for northing put in from IP condensed
        strIP_NE(1) = objC.GetEastDeg(strConvN_IP) 'takes values from previous IP condensed
        strIP_NE(2) = CStr(Math.Abs(Math.Round(If(IsNumeric(decOrig_IP.Z), decOrig_IP.Z, 0), 0)))

        lblTGT_N.Text = strTGT_NE(0)
        lblTGT_E.Text = strTGT_NE(1)
        lblTGT_elv.Text = strTGT_NE(2)
        lblIP_N.Text = strIP_NE(0)
        lblIP_E.Text = strIP_NE(1)
        lblIP_elv.Text = strIP_NE(2)
        blnIP = False
        blnTGT = False

        ' A position that converts to both all-zero strings has its N and E labels hidden, even if
        ' the branch above showed them. The elevation labels are not changed here.
        If lblTGT_N.Text = "00,00.000" Then
            If lblTGT_E.Text = "000,00.000" Then
                lblTGT_N.Visible = False
                lblTGT_E.Visible = False
            Else
                lblTGT_N.Visible = True
                lblTGT_E.Visible = True
            End If
        End If

        If lblIP_N.Text = "00,00.000" Then
            If lblIP_E.Text = "000,00.000" Then
                lblIP_N.Visible = False
                lblIP_E.Visible = False
            Else
                lblIP_N.Visible = True
                lblIP_E.Visible = True
            End If
        End If

        blnGettingCoords = False
        ProgramFlow(False)
    End Sub

    ''' <summary>
    ''' Returns radians from the start point to the end point, with inputs parsed by CDbl under the
    ''' current culture. Any argument written exactly as "0.000000" returns 0 before parsing; "0" or
    ''' "0.0" does not match and is parsed normally.
    ''' </summary>
    Public Function Bearing(ByVal BeginN As String, ByVal BeginE As String, ByVal EndN As String, ByVal EndE As String) As Double

        If BeginN = "0.000000" Then Return 0
        If BeginE = "0.000000" Then Return 0
        If EndN = "0.000000" Then Return 0
        If EndE = "0.000000" Then Return 0

        Dim numChangeN As Double = CDbl(EndN) - CDbl(BeginN)
        Dim numChangeE As Double = CDbl(EndE) - CDbl(BeginE)
        Dim blnNegN As Boolean
        Dim blnNegE As Boolean

        If numChangeN > 0 Then
            blnNegN = False
        Else : blnNegN = True
        End If
        If numChangeE > 0 Then
            blnNegE = False
        Else : blnNegE = True
        End If

        Dim radBrg As Double
        Dim numBrg As Double

        ' blnNegN and blnNegE are True when the change is zero or negative. South-west adds 180
        ' degrees, south-east 90 and north-west 270, giving the range 0 to 2 pi. For example, dN =
        ' -1 and dE = 1 gives 90 + 45 = 135 degrees. Due north (dE = 0, dN > 0) falls in the
        ' north-west branch and returns 2 pi rather than 0. Identical points give Atan(0/0), which
        ' is NaN.
        If blnNegN = True Then
            If blnNegE = True Then
                radBrg = Math.Atan(Math.Abs((numChangeE)) / Math.Abs((numChangeN)))
                numBrg = radBrg * C.RTD
                numBrg = 180 + numBrg
                radBrg = numBrg * C.DTR
            ElseIf blnNegE = False Then
                ' The ratio is inverted because this quadrant counts from east: dN = -1 and dE = 3
                ' gives Atan(1/3) of about 18.4, plus 90, which is about 108.4 degrees.
                radBrg = Math.Atan(Math.Abs(numChangeN / numChangeE))
                numBrg = radBrg * C.RTD
                numBrg = 90 + numBrg
                radBrg = numBrg * C.DTR
            End If
        ElseIf blnNegN = False Then
            If blnNegE = True Then
                radBrg = Math.Atan(Math.Abs((numChangeN / numChangeE)))
                numBrg = radBrg * C.RTD
                ' dN = 1 and dE = -3 gives Atan(1/3) of about 18.4, plus 270, which is about 288.4
                ' degrees.
                numBrg = 270 + numBrg
                radBrg = numBrg * C.DTR
            ElseIf blnNegE = False Then
                ' The north-east quadrant needs no offset and stays in radians: dN = 1 and dE = 1
                ' gives Atan(1), which is pi/4.
                radBrg = Math.Atan(Math.Abs((numChangeE / numChangeN)))
            End If
        End If
        Return radBrg
    End Function

    ''' <summary>
    ''' Straight-line distance in the same units as the inputs. The Double from Sqrt is converted to
    ''' Integer on assignment, which rounds to the nearest value with ties to even, so dN = 3 and dE
    ''' = 4 gives 5, and a raw result of 2.5 gives 2.
    ''' </summary>
    Public Function Distance(ByVal BeginN As String, ByVal BeginE As String, ByVal EndN As String, ByVal EndE As String) As Integer
        Dim numChangeN As Double = Math.Abs(CDbl(EndN) - CDbl(BeginN))
        Dim numChangeE As Double = Math.Abs(CDbl(EndE) - CDbl(BeginE))
        Dim intDist As Integer

        intDist = Math.Sqrt(Math.Pow(numChangeN, 2) + Math.Pow(numChangeE, 2))
        intDist = CInt(Math.Round(intDist, 1))
        Return intDist

    End Function

End Class
