' Part of the cntPopUp user control that gathers the IP and target steerpoint positions, turns
' them into coordinate and elevation text, and lays out the pop-up attack data for printing or
' saving to a text file. Get_Coords reads decOrig_IP and decOrig_TGT from the campaign or mission
' steerpoint tables, or from flight grid positions, and sets blnGotTGT and blnDoVIP. It then calls
' Ref and ChangeIngressHeight, fills the coordinate labels and ends with ProgramFlow(False).
' MakePrintDocument copies those labels and fields into the strPopUpPrint grid, and WriteTextFile
' saves strDocument, so both need labels and fields that are already filled.
Option Explicit On

Partial Public Class cntPopUp
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Converts a north/east position in feet to a pixel offset from a map's upper-left corner,
    ''' with Y growing downward as north falls. Example: corner N=1000, E=500, point N=800, E=700,
    ''' scale 0.5 gives Y=(1000-800)*0.5=100 and X=(700-500)*0.5=100. A zero north or east returns
    ''' (0,0), and CInt rounds to the nearest whole pixel.
    ''' </summary>
    Private Function ScalePointToMap(ByVal dblUpperL_N As Double, ByVal dblUpperL_E As Double, ByVal North As Double, ByVal East As Double, ByVal dblscalefactor As Double) As Point
        Dim Punkt As New Point
        If North = 0 Or East = 0 Then
            Punkt.X = 0
            Punkt.Y = 0
            ScalePointToMap = Punkt
        Else
            Punkt.Y = CInt((dblUpperL_N - North) * dblscalefactor)
            Punkt.X = CInt((East - dblUpperL_E) * dblscalefactor)
            ScalePointToMap = Punkt
        End If
    End Function

    Private Sub MakePrintDocument()
        Dim blnYes As Boolean = True
        Dim strAttackHeading As String = ""
        Dim dblAngleOff As Double = 0
        Dim strPullHeading As String = ""
        Dim strDir As String = ""
        Dim strTXTreference As String = ""

        ' blnRef picks the reference point: True prints VIP, False prints VRP. The same flag picks
        ' the heading set for the second column further down.
        If blnRef = True Then
            strTXTreference = "VIP"
        ElseIf blnRef = False Then
            strTXTreference = "VRP"
        End If

        ' strBomb is not declared in this method, so the drag text set here is kept in shared
        ' state after the call.
        If blnBomb = True Then
            strBomb = "Low Drag"
        ElseIf blnBomb = False Then
            strBomb = "High Drag"
        End If
#Region "Formatting"
        ' Pads the heading to three characters so the degree column lines up: 5 becomes "  5", 45
        ' becomes " 45" and 270 stays "270". Negative values also match the first case.
        Select Case intAttackHeadingDeg
            Case Is < 10
                strAttackHeading = "  " & CStr(intAttackHeadingDeg)
            Case Is >= 100
                strAttackHeading = CStr(intAttackHeadingDeg)
            Case 10 To 99
                strAttackHeading = " " & CStr(intAttackHeadingDeg)
        End Select

        ' Rounds the offset angle to one decimal place, so 12.46 prints as 12.5.
        dblAngleOff = System.Math.Round(dblOffsetAngleDeg, 1)

        ' An empty pull heading label leaves strPullHeading empty. Any other text must be numeric,
        ' because CDbl throws on text it cannot convert.
        If lblPullHeadingVal.Text <> "" Then
            If CDbl(lblPullHeadingVal.Text) < 10 Then
                strPullHeading = "  " & lblPullHeadingVal.Text
            ElseIf CDbl(lblPullHeadingVal.Text) >= 100 Then
                strPullHeading = lblPullHeadingVal.Text
            Else
                strPullHeading = " " & lblPullHeadingVal.Text
            End If
        End If

        ' Case blnYes matches when blnTurn is True. " Left" has a leading space so that both words
        ' take five characters.
        Select Case blnTurn
            Case blnYes
                strDir = "Right"
            Case Else
                strDir = " Left"
        End Select

        ' Column 0 holds the general data, from rows 1 to 26. The padding inside each caption
        ' aligns the values in a fixed-width listing, so keep the spacing when you change a
        ' caption.
        strPopUpPrint(1, 0) = "Reference: " & strTXTreference

        strPopUpPrint(2, 0) = "Profile: " & strProfile
        strPopUpPrint(3, 0) = "Bomb: " & strBomb
        strPopUpPrint(4, 0) = " INPUT"
        strPopUpPrint(5, 0) = "Ingress Alt       " & CStr(intIngressAlt) & " ft"
        strPopUpPrint(6, 0) = "Dive Angle         " & CStr(intDiveAngleDeg) & " deg"
        strPopUpPrint(7, 0) = "Speed             " & CStr(intCAS) & " kts"
        strPopUpPrint(8, 0) = "Release Height   " & CStr(intReleaseHeight) & " ft"
        strPopUpPrint(9, 0) = "Tracking Time       " & CStr(intTrackingTime) & " sec"
        strPopUpPrint(10, 0) = "Pulling G's         " & CStr(dblPullingGs) & " g's"
        strPopUpPrint(11, 0) = "Turn to Target  " & strDir & " turn"
        strPopUpPrint(12, 0) = "Attack Heading    " & strAttackHeading & " deg"

        strPopUpPrint(13, 0) = " Turns, Climbs and Dives"
        strPopUpPrint(14, 0) = "Offset Angle     " & CStr(dblAngleOff) & " deg"
        strPopUpPrint(15, 0) = "Pull Heading    " & strPullHeading & " deg"
        strPopUpPrint(16, 0) = "Climb Angle        " & lblClimbAngleVal.Text & " deg"
        strPopUpPrint(17, 0) = "Pulldown Alt     " & lblPulldownAltVal.Text & " ft"

        strPopUpPrint(18, 0) = " Extra info"
        strPopUpPrint(19, 0) = "MAP              " & CStr(intMAP) & " ft"
        strPopUpPrint(20, 0) = "Angle Off        " & lblAngleOffVal.Text & " deg"

        strPopUpPrint(21, 0) = "Bombrange        " & CStr(intBombRange) & " ft"

        strPopUpPrint(22, 0) = "Aim of Dist      " & lblAODval.Text & " ft"
        strPopUpPrint(23, 0) = "Target in the HUD... " & lblTargetHUDval.Text

        strPopUpPrint(24, 0) = "IP : STPT " & strIPpoint & "  " & strIP_STPT_deg
        strPopUpPrint(25, 0) = "TGT: STPT " & strWaypoint & "  " & strTGT_STPT_deg

        'Target area with VIP as refpoint
        strPopUpPrint(26, 0) = "Target area sketch"

        ' Column 1 holds rows 1 to 16 of the target area data. Both branches read the same VIP,
        ' PUP, OA1 and OA2 labels and change only the headings, so with a VRP reference the VIP
        ' labels are printed under TGT-TO-VRP.
        If blnRef = True Then
            strPopUpPrint(1, 1) = " VIP-TO-TGT"
            strPopUpPrint(2, 1) = " TBRG " & lblVIPbrg.Text & " deg"
            strPopUpPrint(3, 1) = "  RNG " & lblVIPrng.Text & " ft"
            strPopUpPrint(4, 1) = " ELEV   " & lblVIPelv.Text & " ft"
            strPopUpPrint(5, 1) = " VIP-TO-PUP"
            strPopUpPrint(6, 1) = " TBRG " & lblPUPbrg.Text & " deg"
            strPopUpPrint(7, 1) = "  RNG " & lblPUPrng.Text & " ft"
            strPopUpPrint(8, 1) = " ELEV   " & lblPUPelv.Text & " ft"
            strPopUpPrint(9, 1) = " OA1"
            strPopUpPrint(10, 1) = "  RNG " & lblOA1rng.Text & " ft"
            strPopUpPrint(11, 1) = " TBRG " & lblOA1brg.Text & " deg"
            strPopUpPrint(12, 1) = " ELEV  " & lblOA1elv.Text & " ft"
            strPopUpPrint(13, 1) = " OA2"
            strPopUpPrint(14, 1) = "  RNG " & lblOA2rng.Text & " ft"
            strPopUpPrint(15, 1) = " TBRG " & lblOA2brg.Text & " deg"
            strPopUpPrint(16, 1) = " ELEV     " & lblOA2elv.Text & " ft"
        ElseIf blnRef = False Then
            'Target area with TGT as refpoint
            strPopUpPrint(1, 1) = " TGT-TO-VRP"
            strPopUpPrint(2, 1) = " TBRG " & lblVIPbrg.Text & " deg"
            strPopUpPrint(3, 1) = "  RNG " & lblVIPrng.Text & " ft"
            strPopUpPrint(4, 1) = " ELEV   " & lblVIPelv.Text & " ft"
            strPopUpPrint(5, 1) = " TGT-TO-PUP"
            strPopUpPrint(6, 1) = " TBRG " & lblPUPbrg.Text & " deg"
            strPopUpPrint(7, 1) = "  RNG " & lblPUPrng.Text & " ft"
            strPopUpPrint(8, 1) = " ELEV   " & lblPUPelv.Text & " ft"
            strPopUpPrint(9, 1) = "  OA1"
            strPopUpPrint(10, 1) = "  RNG " & lblOA1rng.Text & " ft"
            strPopUpPrint(11, 1) = " TBRG " & lblOA1brg.Text & " deg"
            strPopUpPrint(12, 1) = " ELEV  " & lblOA1elv.Text & " ft"
            strPopUpPrint(13, 1) = "  OA2"
            strPopUpPrint(14, 1) = "  RNG " & lblOA2rng.Text & " ft"
            strPopUpPrint(15, 1) = " TBRG " & lblOA2brg.Text & " deg"
            strPopUpPrint(16, 1) = " ELEV     " & lblOA2elv.Text & " ft"
        End If
#End Region
    End Sub

    ''' <summary>
    ''' Saves strDocument to PopUp.txt in ProgramPath. File.CreateText replaces any existing file.
    ''' </summary>
    Private Sub WriteTextFile()
        Dim strFName As String = ProgramPath & "\PopUp.txt"
        Dim objSWriter As IO.StreamWriter
        Try
            objSWriter = IO.File.CreateText(strFName)
            Using objSWriter
                objSWriter.Write(strDocument)
                objSWriter.Flush()
                objSWriter.Close()
            End Using
        Catch ex As Exception
            ' Any failure to create or write the file is reported in a message box and then
            ' dropped, so callers get no sign that the save failed.
            MsgBox("File could not be created or written to." & vbNewLine & "Please verify that the fName is correct, and that you have write permissions for the desired directory." & vbNewLine & vbNewLine & "Exception: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the IP and target coordinates, updates the coordinate labels and ends by running
    ''' ProgramFlow. Nothing happens until blnLoadedFlag is set.
    ''' </summary>
    Public Sub Get_Coords()
        If blnLoadedFlag = False Then Exit Sub

        ' When blnVersion is False, the source is always treated as campaign data.
        If blnVersion = False Then
            strDTC = "Camp"
        End If

        ' The waypoint number is 1-based, so it is shifted to a 0-based table index, and the IP is
        ' taken as the steerpoint just before the target. Example: waypoint 5 gives target index 4
        ' and IP index 3.
        Dim lngTGTstpt As Integer = CInt(numWaypoint.Value - 1)
        Dim lngIPstpt As Integer = lngTGTstpt - 1

        ' The target X and Y are cleared so that the zero test below can detect that no source
        ' filled them. decOrig_IP is not cleared here.
        decOrig_TGT.X = 0.0
        decOrig_TGT.Y = 0.0

        'COORDINATES
        If fclsMain.cntDataCard.Precision = True Then
            ' "Camp" reads the campaign table and "TE" reads the mission table, each recording its
            ' choice in blnCampTE. "Both" reuses the last recorded choice. "None" and any other
            ' value leave the method without touching the labels or calling ProgramFlow.
            Select Case strDTC
                Case "Camp", "TE", "None", "Both"
                    If strDTC = "Camp" Then
                        blnCampTE = True
                        decOrig_IP.X = fclsMain.tblCampSTPT(lngIPstpt).FalconX
                        decOrig_IP.Y = fclsMain.tblCampSTPT(lngIPstpt).FalconY
                        decOrig_IP.Z = fclsMain.tblCampSTPT(lngIPstpt).FalconZ
                        decOrig_TGT.X = fclsMain.tblCampSTPT(lngTGTstpt).FalconX
                        decOrig_TGT.Y = fclsMain.tblCampSTPT(lngTGTstpt).FalconY
                        decOrig_TGT.Z = fclsMain.tblCampSTPT(lngTGTstpt).FalconZ
                        Exit Select
                    ElseIf strDTC = "TE" Then
                        blnCampTE = False
                        decOrig_IP.X = fclsMain.tblMissionSTPT(lngIPstpt).FalconX
                        decOrig_IP.Y = fclsMain.tblMissionSTPT(lngIPstpt).FalconY
                        decOrig_IP.Z = fclsMain.tblMissionSTPT(lngIPstpt).FalconZ
                        decOrig_TGT.X = fclsMain.tblMissionSTPT(lngTGTstpt).FalconX
                        decOrig_TGT.Y = fclsMain.tblMissionSTPT(lngTGTstpt).FalconY
                        decOrig_TGT.Z = fclsMain.tblMissionSTPT(lngTGTstpt).FalconZ
                        Exit Select
                    ElseIf strDTC = "None" Then
                        Exit Sub
                    ElseIf strDTC = "Both" Then
                        If blnCampTE = True Then
                            decOrig_IP.X = fclsMain.tblCampSTPT(lngIPstpt).FalconX
                            decOrig_IP.Y = fclsMain.tblCampSTPT(lngIPstpt).FalconY
                            decOrig_IP.Z = fclsMain.tblCampSTPT(lngIPstpt).FalconZ
                            decOrig_TGT.X = fclsMain.tblCampSTPT(lngTGTstpt).FalconX
                            decOrig_TGT.Y = fclsMain.tblCampSTPT(lngTGTstpt).FalconY
                            decOrig_TGT.Z = fclsMain.tblCampSTPT(lngTGTstpt).FalconZ
                        Else
                            decOrig_IP.X = fclsMain.tblMissionSTPT(lngIPstpt).FalconX
                            decOrig_IP.Y = fclsMain.tblMissionSTPT(lngIPstpt).FalconY
                            decOrig_IP.Z = fclsMain.tblMissionSTPT(lngIPstpt).FalconZ
                            decOrig_TGT.X = fclsMain.tblMissionSTPT(lngTGTstpt).FalconX
                            decOrig_TGT.Y = fclsMain.tblMissionSTPT(lngTGTstpt).FalconY
                            decOrig_TGT.Z = fclsMain.tblMissionSTPT(lngTGTstpt).FalconZ
                        End If
                    End If
                Case Else
                    Exit Sub
            End Select
        End If

        ' When the target is still at 0,0, the method falls back to the selected flight's waypoint
        ' grid positions. Adding 0.5 puts the point at the centre of its grid cell before KM_TO_FT
        ' scales it to feet, and Z is multiplied by 10. Any exception is discarded, so the target
        ' stays at zero.
        If decOrig_TGT.X = 0.0 And decOrig_TGT.Y = 0.0 Then
            'FalconCoords not filled - we try to get something on GRIDS instead ...
            Try
                ' The guard tests FlightNR, but the table is indexed by SelFlightNr.
                If fclsMain.FlightNR <> 0 Then
                    Dim X_IP As Single = (CType(fclsMain.FlightTable(fclsMain.SelFlightNr), BMSUtils.Unit).waypoints(lngIPstpt).GridX) + 0.5
                    Dim Y_IP As Single = (CType(fclsMain.FlightTable(fclsMain.SelFlightNr), BMSUtils.Unit).waypoints(lngIPstpt).GridY) + 0.5
                    Dim Z_IP As Single = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), BMSUtils.Unit).waypoints(lngIPstpt).GridZ
                    Dim X_TGT As Single = (CType(fclsMain.FlightTable(fclsMain.SelFlightNr), BMSUtils.Unit).waypoints(lngTGTstpt).GridX) + 0.5
                    Dim Y_TGT As Single = (CType(fclsMain.FlightTable(fclsMain.SelFlightNr), BMSUtils.Unit).waypoints(lngTGTstpt).GridY) + 0.5
                    Dim Z_TGT As Single = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), BMSUtils.Unit).waypoints(lngTGTstpt).GridZ

                    decOrig_IP.X = X_IP * C.KM_TO_FT
                    decOrig_IP.Y = Y_IP * C.KM_TO_FT
                    decOrig_IP.Z = Z_IP * 10
                    decOrig_TGT.X = X_TGT * C.KM_TO_FT
                    decOrig_TGT.Y = Y_TGT * C.KM_TO_FT
                    decOrig_TGT.Z = Z_TGT * 10
                End If
            Catch ex As Exception
            End Try
        End If

        ' With no target X, all coordinate labels are hidden and the target is set to 1510000 ft
        ' on both axes. Ref and the version-specific label fill then run, and the method returns
        ' before the coordinate strings are built or ProgramFlow is called.
        If decOrig_TGT.X = 0.0 Then
            lblTGT_N.Visible = False
            lblTGT_E.Visible = False
            lblTGT_elv.Visible = False
            lblIP_N.Visible = False
            lblIP_E.Visible = False
            lblIP_elv.Visible = False
            blnGotTGT = False
            blnDoVIP = False

            decOrig_TGT.X = 1510000.0F
            decOrig_TGT.Y = 1510000.0F

            Ref()
            If blnVersion = True Then
                FillLabelsBMS()
            Else
                FillLabelsAF()
            End If
            Exit Sub

        ElseIf decOrig_IP.X = 0.0 Then
            lblTGT_N.Visible = True
            lblTGT_E.Visible = True
            lblTGT_elv.Visible = True
            lblIP_N.Visible = False
            lblIP_E.Visible = False
            lblIP_elv.Visible = False
            blnGotTGT = True
            blnDoVIP = False
            Ref()

        Else
            ' Both points are present, so every coordinate label is shown and blnDoVIP is set to
            ' True before Ref runs.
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

        ' blnGettingCoords stays True from here until just before ProgramFlow is called.
        blnGettingCoords = True

        ' FeetToCoordsBoth takes Y before X, and its combined string is split into north and east
        ' parts. The terrain height at the target is read before ChangeIngressHeight, so that call
        ' sees the new elevation.
        strTGT_STPT_deg = objC.FeetToCoordsBoth(decOrig_TGT.Y, decOrig_TGT.X)
        strTGTdeg_NE(0) = objC.GetNorthDeg(strTGT_STPT_deg)
        strTGTdeg_NE(1) = objC.GetEastDeg(strTGT_STPT_deg)
        TargetElv = fclsMain.GetTerrainHeight(decOrig_TGT.Y, decOrig_TGT.X)
        ChangeIngressHeight()

        Dim dblZ As Double
        If IsNumeric(decOrig_TGT.Z) = True Then
            dblZ = decOrig_TGT.Z
        Else
            dblZ = 0.0
        End If

        ' Elevation is shown as a positive whole number, so a Z of -1234.6 prints as 1235.
        strTGTdeg_NE(2) = Math.Abs(System.Math.Round(dblZ, 0))

        strIP_STPT_deg = objC.FeetToCoordsBoth(decOrig_IP.Y, decOrig_IP.X)
        strIPdeg_NE(0) = objC.GetNorthDeg(strIP_STPT_deg)
        strIPdeg_NE(1) = objC.GetEastDeg(strIP_STPT_deg)

        If IsNumeric(decOrig_IP.Z) = True Then
            dblZ = decOrig_IP.Z
        Else
            dblZ = 0.0
        End If
        strIPdeg_NE(2) = Math.Abs(System.Math.Round(dblZ, 0))

        lblTGT_N.Text = strTGTdeg_NE(0)
        lblTGT_E.Text = strTGTdeg_NE(1)
        lblTGT_elv.Text = strTGTdeg_NE(2)
        lblIP_N.Text = strIPdeg_NE(0)
        lblIP_E.Text = strIPdeg_NE(1)
        lblIP_elv.Text = strIPdeg_NE(2)

        ' A coordinate is hidden only when both the north and east texts are all zeros. If the
        ' north text is not zero, the visibility set earlier is left as it is.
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

        ' The IP and target flags are cleared before ProgramFlow(False) recalculates from the new
        ' coordinates.
        blnIP = False
        blnTGT = False
        blnGettingCoords = False

        ProgramFlow(False)
    End Sub

End Class
