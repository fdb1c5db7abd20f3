Partial Public Class cntTOSS
    Inherits System.Windows.Forms.UserControl

    ' Current value is distance to target
    ' IngressToTargetAngleDeg
    ' Bearing from VIP Waypoint to the Target
    ' Elevation at VRP
    ' Old (intTarget_PUP_MSL)
    ' VIP_OA1elv
    ' VIP_OA2elv
    ' TurnRad_rad
    ' TurnRad
    ' TurnDirection1
    ' VRP_OA1_OA2_TGT_Angle_Deg

    Private Sub VRP()

        Dim yx, xy As Integer
        Dim xyAngleRad, xyAngleDeg As Double
        Dim VRPAngleDeg As Double
        Dim ingToVRP_Dif_ft As Integer
        Dim temp As Double

        ' Solve for Ingress_To_Target_Angle and Ingress_to_Target Triangle

        xyAngleRad = (90 - intAngleOff) * C.DTR ' Determine angle of ingress to target (rad) intAngleOff must be in degrees!
        VRPAngleDeg = (180 - (180 - intAngleOff)) - dblDiffDeg ' Angle of target to VRP
        yx = CInt(Math.Abs(Math.Cos(xyAngleRad) * intOA1ToTgt)) ' triangle leg y
        ' Math.Abs covers only the first product. The turn term keeps the sign of Sin(dblTurnRad),
        ' so it can shorten the leg.
        xy = CInt(Math.Abs(Math.Sin(xyAngleRad) * intOA1ToTgt) + Math.Sin(dblTurnRad) * intTurnRadius) ' triangle leg x 

        ' Overwrites any earlier intOA1toVRPfeet, so the along-track leg always uses the
        ' OA2-to-VRP/PUP distance.
        intOA1toVRPfeet = intOA2toVRPPUPfeet

        ingToVRP_Dif_ft = xy + intOA1toVRPfeet

        ' With "None", intVrpToTgt and dblVRPnm keep whatever they held before this call. That
        ' value still drives the range string, the lat/lon and the X/Y below.
        If strTurnDirection <> "None" Then ' only solve for leg of triangle if needed
            intVrpToTgt = CInt(Math.Sqrt(Math.Pow(yx, 2) + Math.Pow(ingToVRP_Dif_ft, 2)))
            ' dblVRPnm is an Integer, so CInt rounds the nautical miles to a whole number, with
            ' halves going to the even value.
            dblVRPnm = CInt(intVrpToTgt / C.NM_TO_FT)
        End If
        ' Only a pair of zero legs takes this branch, which keeps 0/0 (NaN) out
        ' of Atan. A zero along-track leg with a non-zero yx divides to infinity, and Atan returns
        ' π/2, i.e. 90°.
        If yx = 0 AndAlso ingToVRP_Dif_ft = 0 Then
            temp = 0
        Else
            temp = Math.Atan(yx / ingToVRP_Dif_ft)
        End If
        xyAngleDeg = Math.Abs(temp * 180 / Math.PI)

        ' Simplifies to intAngleOff - xyAngleDeg. Example: 30 and 20 give 10, so a "Right" turn on
        ' attack bearing 90 puts the VRP bearing at 80.
        Dim VRPBearing_deg As Double = 90 - xyAngleDeg - (90 - intAngleOff)
        If strTurnDirection = "Right" Then
            dblVRPBearingDeg = intAttackBearingDeg - VRPBearing_deg
        ElseIf strTurnDirection = "Left" Then
            dblVRPBearingDeg = intAttackBearingDeg + VRPBearing_deg
        Else ' strTurnDirection = "None"
            dblVRPBearingDeg = intAttackBearingDeg - VRPBearing_deg
        End If
        ' Only one wrap is applied, so the result ends in [0, 360) only if the raw sum lies in
        ' [-360, 720).
        If dblVRPBearingDeg < 0 Then
            dblVRPBearingDeg = dblVRPBearingDeg + 360
        ElseIf dblVRPBearingDeg >= 360 Then
            dblVRPBearingDeg = dblVRPBearingDeg - 360
        End If


        ' Reciprocal of the bearing. Example: bearing 45 gives heading 225, and bearing 200 gives
        ' 20.
        dblVRPHeadingDeg = dblVRPBearingDeg - 180
        If dblVRPHeadingDeg < 0 Then
            dblVRPHeadingDeg = dblVRPHeadingDeg + 360
        ElseIf dblVRPHeadingDeg >= 360 Then
            dblVRPHeadingDeg = dblVRPHeadingDeg - 360
        End If

        ' The VRP shares the pull-up point's elevation.
        intVRPelv = intVRPPUPelv ' To clarify for the screens

        strVRPbrg = Format(dblVRPBearingDeg, "##0.0")
        ' These Integer-to-String assignments rely on Option Strict Off; the text is the whole
        ' number of feet.
        strVRPrng = intVrpToTgt
        strVRPelv = intVRPelv

        ' Calculate VRP_X VRP_Y relative to Target

        Dim VRPUnitCircleRad As Double = C.DTR * dblVRPBearingDeg
        Dim VRPbrgRad As Double = C.DTR * dblVRPBearingDeg
        Dim VRPHdgRad As Double = C.DTR * dblVRPHeadingDeg


        ' Calculate the VRP latitude and longitude
        dblVRP.Y = NewPos_N(decOrig_TGT.Y, decOrig_TGT.X, VRPUnitCircleRad, intVrpToTgt)
        dblVRP.X = NewPos_E(decOrig_TGT.Y, decOrig_TGT.X, VRPUnitCircleRad, intVrpToTgt)

        ' Magnitudes only; the Select Case restores the signs. X follows the cosine of the bearing
        ' and Y the sine, so +X points along bearing 0 and +Y along bearing 90, with the target at
        ' the origin.
        Dim add_x As Integer = CInt(Math.Abs(Math.Cos(VRPUnitCircleRad) * intVrpToTgt))
        Dim add_y As Integer = CInt(Math.Abs(Math.Sin(VRPUnitCircleRad) * intVrpToTgt))
        ' Testing Reference Point based calculations
        Select Case dblVRPBearingDeg
            Case 0
                intVRP_X = 0 + add_x
                intVRP_Y = 0
            Case 90
                intVRP_X = 0
                intVRP_Y = 0 + add_y
            Case 180
                intVRP_X = 0 - add_x
                intVRP_Y = 0
            Case 270
                intVRP_X = 0
                intVRP_Y = 0 - add_y
            Case 0 To 90
                intVRP_X = 0 + add_x
                intVRP_Y = 0 + add_y
            Case 90 To 180
                intVRP_X = 0 - add_x
                intVRP_Y = 0 + add_y
            Case 180 To 270
                intVRP_X = 0 - add_x
                intVRP_Y = 0 - add_y
            Case 270 To 360
                intVRP_X = 0 + add_x
                intVRP_Y = 0 - add_y
        End Select
        ' We start calculating from the Reference point (IP or VIP)
        ' Set the VRP at the same point as the Reference point
        ' and vice versa
        intIP_VIP_X = intVRP_X
        intIP_VIP_Y = intVRP_Y
    End Sub

    Private Sub VIP()
        Dim radbrgVIP, deg, degHdg As Double
        Dim VIP_X, VIP_Y, VIP_PUP_X, VIP_PUP_Y, VIP_OA1_X, VIP_OA1_Y, VIP_OA2_X, VIP_OA2_Y As Integer
        Dim radbrgVIPPUP, degVIPPUP As Double
        Dim radbrgVIPOA1, degVIPOA1 As Double
        Dim radbrgVIPOA2, degVIPOA2 As Double
        '  W A Y P O I N T   D A T A
        ' ====================================================================================
        ' IP_VIP_Waypoint to TARGET DATA
        ' ====================================================================================

        ' ------------------------------------------------------------------------------------
        '   IP_VIP to TARGET X and Y Distances in Feet
        ' ------------------------------------------------------------------------------------

        VIP_X = 0 - intIP_VIP_X
        VIP_Y = 0 - intIP_VIP_Y 
        ' ------------------------------------------------------------------------------------
        '   IP_VIP to TARGET Range Calculation
        ' ------------------------------------------------------------------------------------

        ' IP_VIP to Target takes care of all Range calculations related to IP_VIP

        strIP_VIPrng = CInt(Math.Sqrt(Math.Pow(VIP_X, 2) + Math.Pow(VIP_Y, 2)))

        ' Altitude at VIP
        ' ------------------------------------------------------------------------------------
        '   IP_VIP Elevation in Feet
        ' ------------------------------------------------------------------------------------

        strVIPelv = intIngressHeight

        ' ------------------------------------------------------------------------------------
        '   IP_VIP to TARGET Bearing Calculations 
        ' ------------------------------------------------------------------------------------

        ' VIP Bearing from Target
        ' SEP,SDP>V2 deg: Bearing Angle Between IP/VIP To Target

        If VIP_Y >= 0 Then
            If VIP_X >= 0 Then
                radbrgVIP = Math.Atan(Math.Abs(VIP_Y / VIP_X)) ' y/x Angle measured in radians
                deg = radbrgVIP * C.RTD ' Radians to degrees conversion
            Else
                radbrgVIP = Math.Atan(Math.Abs(VIP_X / VIP_Y))
                deg = 90 + radbrgVIP * C.RTD
            End If ' VIP_X >= 0
        ElseIf VIP_Y < 0 Then ' in quad 3
            If VIP_X >= 0 Then
                radbrgVIP = Math.Atan(Math.Abs(VIP_X / VIP_Y))
                deg = 270 + radbrgVIP * C.RTD
            Else ' VIP_X < 0 in quad 3
                radbrgVIP = Math.Atan(Math.Abs(VIP_Y / VIP_X))
                deg = 180 + radbrgVIP * C.RTD
            End If ' VIP_X >= 0
        End If ' VIP_Y >= 0
        If deg < 0 Then
            deg = deg + 360
        End If
        If deg >= 360 Then
            deg = deg - 360
        End If

        ' VIP Bearing from Target
        ' SEP,SDP>V2 deg: Bearing Angle Between IP/VIP To Target 

        degHdg = deg - 180
        If degHdg < 0 Then
            degHdg = degHdg + 360
        End If
        strIP_VIPbrg = Format(deg, "#0.0")
        strIP_VIPhdg = Format(degHdg, "#0.0")

        ' ------------------------------------------------------------------------------------
        '   IP_VIP to PUP X and Y Distances in Feet
        ' ------------------------------------------------------------------------------------

        ' PUP_X and PUP_Y Distance from IP/VIP Position

        VIP_PUP_X = intPUP_X - intIP_VIP_X
        VIP_PUP_Y = intPUP_Y - intIP_VIP_Y

        ' ------------------------------------------------------------------------------------
        '   IP_VIP to PUP Range Calculation
        ' ------------------------------------------------------------------------------------

        ' IP_VIP to PUP takes care of all Range calculations related to PUP

        strIP_VIPPUPrng = CInt(Math.Sqrt(Math.Pow(VIP_PUP_X, 2) + Math.Pow(VIP_PUP_Y, 2)))

        ' Altitude at VIP_PUP
        ' ------------------------------------------------------------------------------------
        '   IP_VIP_PUP Elevation in Feet
        ' ------------------------------------------------------------------------------------

        strVIP_PUPelv = intIngressHeight

        ' ------------------------------------------------------------------------------------
        '   IP_VIP to PUP Bearing Calculations
        ' ------------------------------------------------------------------------------------

        If VIP_PUP_Y >= 0 Then
            If VIP_PUP_X >= 0 Then
                radbrgVIPPUP = Math.Atan(Math.Abs(VIP_PUP_Y / VIP_PUP_X)) ' y/x Angle measured in radians
                degVIPPUP = radbrgVIPPUP * C.RTD ' Radians to degrees conversion
            Else
                ' With VIP_PUP_Y zero the division gives infinity, so a point straight along -X
                ' reads 180.
                radbrgVIPPUP = Math.Atan(Math.Abs(VIP_PUP_X) / VIP_PUP_Y)
                degVIPPUP = 90 + radbrgVIPPUP * C.RTD
            End If ' VIP_PUP_X >= 0
        ElseIf VIP_PUP_Y < 0 Then ' in quad 3
            If VIP_PUP_X >= 0 Then
                radbrgVIPPUP = Math.Atan(Math.Abs(VIP_PUP_X / VIP_PUP_Y))
                degVIPPUP = 270 + radbrgVIPPUP * C.RTD
            Else ' VIP_PUP_X < 0 in quad 3
                radbrgVIPPUP = Math.Atan(Math.Abs(VIP_PUP_Y) / Math.Abs(VIP_PUP_X))
                degVIPPUP = 180 + radbrgVIPPUP * C.RTD
            End If ' VIP_PUP_X >= 0
        End If ' VIP_PUP_Y >= 0
        If degVIPPUP < 0 Then
            degVIPPUP = degVIPPUP + 360
        End If
        ' Values of 360 and above wrap back into [0, 360) before formatting.
        If degVIPPUP >= 360 Then
            degVIPPUP = degVIPPUP - 360
        End If

        ' SEP,SDP,INTERCEPT>V2 deg: Bearing Angle Between VIP and PUP

        strIP_VIPPUPbrg = Format(degVIPPUP, "#0.0")

        ' ------------------------------------------------------------------------------------
        '   VIP to CURRENT OA1 X and Y Distances in Feet
        ' ------------------------------------------------------------------------------------

        VIP_OA1_X = intOA1_X - intIP_VIP_X
        VIP_OA1_Y = intOA1_Y - intIP_VIP_Y

        ' ------------------------------------------------------------------------------------
        '   VIP to OA1 Range Calculation
        ' ------------------------------------------------------------------------------------

        ' VIP to OA1 takes care of all Range calculations related to OA1

        strIP_VIPOA1rng = CInt(Math.Sqrt(Math.Pow(VIP_OA1_X, 2) + Math.Pow(VIP_OA1_Y, 2)))

        ' ------------------------------------------------------------------------------------
        '   IP_VIP to OA1 Bearing Calculations
        ' ------------------------------------------------------------------------------------

        If VIP_OA1_Y >= 0 Then
            If VIP_OA1_X >= 0 Then
                radbrgVIPOA1 = Math.Atan(Math.Abs(VIP_OA1_Y / VIP_OA1_X)) ' y/x Angle measured in radians
                degVIPOA1 = radbrgVIPOA1 * C.RTD ' Radians to degrees conversion
            Else
                radbrgVIPOA1 = Math.Atan(Math.Abs(VIP_OA1_X) / VIP_OA1_Y)
                degVIPOA1 = 90 + radbrgVIPOA1 * C.RTD
            End If ' VIP_OA1_X >= 0
        ElseIf VIP_OA1_Y < 0 Then ' in quad 3
            If VIP_OA1_X >= 0 Then
                radbrgVIPOA1 = Math.Atan(Math.Abs(VIP_OA1_X / VIP_OA1_Y))
                degVIPOA1 = 270 + radbrgVIPOA1 * C.RTD
            Else ' VIP_OA1_X < 0 in quad 3
                radbrgVIPOA1 = Math.Atan(Math.Abs(VIP_OA1_Y) / Math.Abs(VIP_OA1_X))
                degVIPOA1 = 180 + radbrgVIPOA1 * C.RTD
            End If ' VIP_OA1_X >= 0 
        End If ' VIP_OA1_Y >= 0 
        If degVIPOA1 < 0 Then
            degVIPOA1 = degVIPOA1 + 360
        End If
        If degVIPOA1 >= 360 Then
            degVIPOA1 = degVIPOA1 - 360
        End If

        strIP_VIPOA1brg = Format(degVIPOA1, "#0.0")

        ' OA2 X and Y Distances to the Target in Feet

        VIP_OA2_X = intOA2_X - intIP_VIP_X ' Observation 2 X distance from VIP/IP in feet
        VIP_OA2_Y = intOA2_Y - intIP_VIP_Y ' Observation 2 Y distance from VIP/IP in feet

        ' ------------------------------------------------------------------------------------
        '   IP_VIP to LATER OBSERVATION 2 Range Calculation
        ' ------------------------------------------------------------------------------------

        strIP_VIPOA2rng = CInt(Math.Sqrt(Math.Pow(VIP_OA2_X, 2) + Math.Pow(VIP_OA2_Y, 2)))

        ' IP_VIP to OA2 Bearing

        If VIP_OA2_Y >= 0 Then
            If VIP_OA2_X >= 0 Then
                radbrgVIPOA2 = Math.Atan(Math.Abs(VIP_OA2_Y / VIP_OA2_X)) ' y/x Angle measured in radians
                degVIPOA2 = radbrgVIPOA2 * C.RTD ' Radians to degrees conversion
            Else
                radbrgVIPOA2 = Math.Atan(Math.Abs(VIP_OA2_X) / VIP_OA2_Y)
                degVIPOA2 = 90 + radbrgVIPOA2 * C.RTD
            End If ' VIP_OA2_X >= 0
        ElseIf VIP_OA2_Y < 0 Then ' in quad 3
            If VIP_OA2_X >= 0 Then
                radbrgVIPOA2 = Math.Atan(Math.Abs(VIP_OA2_X / VIP_OA2_Y))
                degVIPOA2 = 270 + radbrgVIPOA2 * C.RTD
            Else ' VIP_OA2_X < 0 in quad 3
                radbrgVIPOA2 = Math.Atan(Math.Abs(VIP_OA2_Y) / Math.Abs(VIP_OA2_X))
                degVIPOA2 = 180 + radbrgVIPOA2 * C.RTD
            End If ' VIP_OA2_X >= 0 
        End If ' VIP_OA2_Y >= 0 
        If degVIPOA2 < 0 Then
            degVIPOA2 = degVIPOA2 + 360
        End If
        If degVIPOA2 >= 360 Then
            degVIPOA2 = degVIPOA2 - 360
        End If
        strIP_VIPOA2brg = Format(degVIPOA2, "#0.0")
    End Sub

    ''' <summary>
    ''' Zeroes the offset-point results so later label fills show 0 instead of values left from an
    ''' earlier run. The strings become "0", which CDbl still parses.
    ''' </summary>
    Private Sub None()
        strVIP_OA1rng = 0
        strVIP_OA1brg = 0
        strIP_VIPOA1rng = 0
        strIP_VIPOA1brg = 0
        dblOA1BearingDeg = 0
        intOA1ToTgt = 0
        intOA1elv = 0
        strVIP_OA2rng = 0
        strVIP_OA2brg = 0
        strIP_VIPOA2rng = 0
        strIP_VIPOA2brg = 0
        dblOA2BearingDeg = 0
        intOA2ToTgt = 0
        intOA2elv = 0
    End Sub

    Private Sub FillLabelsBMS()
        ' Shows intVRPPUPToTgt as stored, without the NM_TO_FT division used for the range labels.
        lblMAPVal.Text = intVRPPUPToTgt ' MAP/CDIP_TO_Target_nm
        'CDIP = MAP
        Dim CDIP_mi As Double = intMAP / C.NM_TO_FT
        Dim MAP_mi As Double = intBombRange / C.NM_TO_FT ' MAP/CDIP_TO_Target_nm
        '  W A Y P O I N T   D A T A
        ' ====================================================================================
        ' IP_VIP_Waypoint for BMS and TOBS
        ' ====================================================================================

        If blnRef Then
            lblVIPwp.Text = strIPpoint
            lblVIPbrg.Text = strVIPbrg
            lblVIPrng.Text = strVIPrng
            lblVIPelv.Text = strVIPelv
            ' Feet divided by NM_TO_FT, shown to one decimal. CDbl parses the stored text, so a
            ' non-numeric string raises InvalidCastException here.
            lblVIPnm.Text = Format(CDbl(strVIPrng) / C.NM_TO_FT, "#0.0")

            lblPUPwp.Text = strIPpoint
            lblPUPrng.Text = strVIP_PUPrng
            lblPUPbrg.Text = strVIP_PUPbrg
            lblPUPelv.Text = strVIP_PUPelv
            lblPUPnm.Text = Format(CDbl(strVIP_PUPrng) / C.NM_TO_FT, "#0.0")

            lblOA1wp.Text = strIPpoint
            lblOA1rng.Text = strVIP_OA1rng
            lblOA1brg.Text = strVIP_OA1brg
            lblOA1elv.Text = intOA1elv
            lblOA1nm.Text = Format(CDbl(strVIP_OA1rng) / C.NM_TO_FT, "#0.0")

            lblOA2wp.Text = strIPpoint
            lblOA2rng.Text = strVIP_OA2rng
            lblOA2brg.Text = strVIP_OA2brg
            lblOA2elv.Text = intOA2elv
            lblOA2nm.Text = Format(CDbl(strVIP_OA2rng) / C.NM_TO_FT, "#0.0")
        Else
            lblVIPwp.Text = numWaypoint.Value
            lblVIPbrg.Text = strVRPbrg
            lblVIPrng.Text = strVRPrng
            lblVIPelv.Text = strVRPelv
            lblVIPnm.Text = Format(CDbl(strVRPrng) / C.NM_TO_FT, "#0.0")

            lblPUPwp.Text = numWaypoint.Value
            lblPUPbrg.Text = strVRP_PUPbrg
            lblPUPrng.Text = strVRP_PUPrng
            lblPUPelv.Text = strVRP_PUPelv
            lblPUPnm.Text = Format(CDbl(strVRP_PUPrng) / C.NM_TO_FT, "#0.0")

            lblOA1wp.Text = numWaypoint.Value
            lblOA1brg.Text = strVRP_OA1brg
            lblOA1rng.Text = strVRP_OA1rng
            lblOA1elv.Text = strVRP_OA1elv
            lblOA1nm.Text = Format(CDbl(strVRP_OA1rng) / C.NM_TO_FT, "#0.0")

            lblOA2wp.Text = numWaypoint.Value
            lblOA2brg.Text = strVRP_OA2brg
            lblOA2rng.Text = strVRP_OA2rng
            lblOA2elv.Text = strVRP_OA2elv
            lblOA2nm.Text = Format(CDbl(strVRP_OA2rng) / C.NM_TO_FT, "#0.0")
        End If
    End Sub

    ''' <summary>
    ''' Same layout as FillLabelsBMS for the other simulator mode; rows changed in one need checking
    ''' in the other.
    ''' </summary>
    Private Sub FillLabelsAF()
        lblMAPVal.Text = intVRPPUPToTgt ' MAP/CDIP_TO_Target_nm
        'CDIP = MAP
        Dim CDIP_mi As Double = intMAP / C.NM_TO_FT
        Dim MAP_mi As Double = intBombRange / C.NM_TO_FT ' MAP/CDIP_TO_Target_nm
        '  W A Y P O I N T   D A T A
        ' ====================================================================================
        ' IP_VIP_Waypoint for BMS and TOBS
        ' ====================================================================================

        If blnRef Then
            lblVIPwp.Text = strIPpoint
            lblVIPbrg.Text = strVIPbrg
            lblVIPrng.Text = strVIPrng
            lblVIPelv.Text = strVIPelv
            lblVIPnm.Text = Format(CDbl(strVIPrng) / C.NM_TO_FT, "#0.0")

            lblPUPwp.Text = strIPpoint
            lblPUPrng.Text = strVIP_PUPrng
            lblPUPbrg.Text = strVIP_PUPbrg
            lblPUPelv.Text = strVIP_PUPelv
            lblPUPnm.Text = Format(CDbl(strVIP_PUPrng) / C.NM_TO_FT, "#0.0")

            lblOA1wp.Text = strIPpoint
            lblOA1rng.Text = strVIP_OA1rng
            lblOA1brg.Text = strVIP_OA1brg
            lblOA1elv.Text = intOA1elv
            lblOA1nm.Text = Format(CDbl(strVIP_OA1rng) / C.NM_TO_FT, "#0.0")

            lblOA2wp.Text = strIPpoint
            lblOA2rng.Text = strVIP_OA2rng
            lblOA2brg.Text = strVIP_OA2brg
            lblOA2elv.Text = intOA2elv
            lblOA2nm.Text = Format(CDbl(strVIP_OA2rng) / C.NM_TO_FT, "#0.0")
        Else
            lblVIPwp.Text = numWaypoint.Value
            lblVIPbrg.Text = strVRPbrg
            lblVIPrng.Text = strVRPrng
            lblVIPelv.Text = strVRPelv
            lblVIPnm.Text = Format(CDbl(strVRPrng) / C.NM_TO_FT, "#0.0")

            lblPUPwp.Text = numWaypoint.Value
            lblPUPbrg.Text = strVRP_PUPbrg
            lblPUPrng.Text = strVRP_PUPrng
            lblPUPelv.Text = strVRP_PUPelv
            lblPUPnm.Text = Format(CDbl(strVRP_PUPrng) / C.NM_TO_FT, "#0.0")

            lblOA1wp.Text = numWaypoint.Value
            lblOA1brg.Text = strVRP_OA1brg
            lblOA1rng.Text = strVRP_OA1rng
            lblOA1elv.Text = strVRP_OA1elv
            lblOA1nm.Text = Format(CDbl(strVRP_OA1rng) / C.NM_TO_FT, "#0.0")

            lblOA2wp.Text = numWaypoint.Value
            lblOA2brg.Text = strVRP_OA2brg
            lblOA2rng.Text = strVRP_OA2rng
            lblOA2elv.Text = strVRP_OA2elv
            lblOA2nm.Text = Format(CDbl(strVRP_OA2rng) / C.NM_TO_FT, "#0.0")
        End If
    End Sub


    ''' <summary>
    ''' Sets the HUD target-visibility flag from release height, bomb range and release angle.
    ''' </summary>
    Private Sub SightDepression() '  B Row 1
        Dim rowOneImpactAngleDegRad As Double = intReleaseAngleDeg * C.DTR
        ' A bomb range of 0 with a height above 0 gives Atan of infinity, over 1571 mils, so the
        ' label reads NO. Height and range both 0 give NaN, CInt throws OverflowException, and the
        ' label keeps its previous text and colour.
        Try
            ' The arctangent of release height over bomb range plus the release angle, all in
            ' radians, times 1000 gives milliradians, so 260 is compared in mils. Example: height
            ' 1000 and range 10000 give 0.0997 rad, and a 5° release angle adds 0.0873, so
            ' CInt(187.0) = 187, below 260, and the label reads YES.
            If CInt((Math.Atan(intReleaseHeight / intBombRange) + rowOneImpactAngleDegRad) * 1000) >= 260 Then
                lblTargetHUDval.Text = "NO"
                lblTargetHUDval.BackColor = Color.Red
            Else
                lblTargetHUDval.Text = "YES"
                lblTargetHUDval.BackColor = Color.Lime
            End If
        Catch
        End Try
    End Sub
End Class
