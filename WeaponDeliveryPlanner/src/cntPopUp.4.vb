Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports BMS.Common
Imports BMS.Systems
Imports dbwdp.Db
Imports WeaponDeliveryPlanner.clsPhyconst

Partial Public Class cntPopUp
    Inherits System.Windows.Forms.UserControl

#Region " Bomb Trajectories "

    ''' <summary>
    ''' Function to calculate distance
    ''' </summary>
    ''' <param name="BeginN">Beginning N Coordinates</param>
    ''' <param name="BeginE">Beginning E Coordinates</param>
    ''' <param name="EndN">Ending N Coordinates</param>
    ''' <param name="EndE">Ending E Coordinates</param>
    ''' <returns>Distance between Begin and End points</returns>
    Function Distance(ByVal BeginN As String, ByVal BeginE As String, ByVal EndN As String, ByVal EndE As String) As Integer


        Dim d1, d2 As Double
        Dim dist As Integer

        ' The string arguments are converted implicitly for the subtraction, so they must parse as
        ' numbers in the current culture.
        d1 = Math.Abs(EndN - BeginN)
        d2 = Math.Abs(EndE - BeginE)
        ' The root is rounded to a whole number on conversion to Integer: legs of 3000 and 4000
        ' give 5000.
        dist = CType(Math.Sqrt((d1 ^ 2) + (d2 ^ 2)), Integer)
        dist = Convert.ToInt32(Math.Round(New Decimal(dist), 1))

        Return dist

    End Function

    ''' <summary>
    ''' Returns the north coordinate after moving Dist from (BeginN, BeginE) along Brg. Brg is in
    ''' radians, and because the cosine gives the north part it runs clockwise from north. Example:
    ''' BeginN 1000, Brg 0, Dist 500 gives 1500, while Brg pi/2 leaves it at 1000.
    ''' </summary>
    Function NewPos_N(ByVal BeginN As Single, ByVal BeginE As Single, ByVal Brg As Single, ByVal Dist As Integer) As Single

        Dim cosDist As Double
        Dim newN As Single

        ' If either start coordinate is exactly zero the result is 0, whatever the bearing or
        ' distance, so a point on a zero axis cannot be moved. A zero distance returns BeginN
        ' unchanged.
        If BeginN = 0 Then
            newN = "0.000000"
        ElseIf BeginE = 0 Then
            newN = "0.000000"
        ElseIf Dist = 0 Then
            newN = BeginN
        Else
            cosDist = Math.Cos(CDbl(Brg)) * Dist
            newN = CType(BeginN + cosDist, Single)

        End If
        Return newN

    End Function

    ''' <summary>
    ''' Returns the east coordinate for the same move. The sine gives the east part, so BeginE 1000
    ''' with Brg pi/2 and Dist 500 gives 1500.
    ''' </summary>
    Function NewPos_E(ByVal BeginN As Single, ByVal BeginE As Single, ByVal Brg As Single, ByVal Dist As Integer) As Single

        Dim sinDist As Double
        Dim newE As Single

        ' Same guards as NewPos_N: a zero start axis gives 0 and a zero distance returns BeginE.
        If BeginN = 0 Then
            newE = "0.000000"
        ElseIf BeginE = 0 Then
            newE = "0.000000"
        ElseIf Dist = 0 Then
            newE = BeginE
        Else
            sinDist = Math.Sin(CDbl(Brg)) * Dist
            newE = CType(BeginE + sinDist, Single)

        End If
        Return newE

    End Function

    ''' <summary>
    ''' Calculates Bomb Trajectories
    ''' </summary>
    Private Sub VRP_Type1()

        ' initiate variables
        Dim dblVRPhdg As Single
        Dim dblVRPbrg As Single
        Dim intVRP_PUPdist As Integer
        Dim dblVRP_PUPnm As Single
        Dim intTurnDegree As Integer
        Dim dblVRPnm As Single

        ''calculate VRP
        If blnTurn = False Then
            ' Without a turn the angle off is added and the offset subtracted; with a turn the
            ' signs swap. A single wrap step keeps the result in 0 to below 360 only when the sum
            ' is within one turn of that range. Example: 350 + 30 - 10 = 370 gives 10.
            dblVRPhdg = CType(intAttackHeadingDeg + dblAngleOffDeg - dblOffsetAngleDeg, Single)

            If dblVRPhdg < 0 Then
                dblVRPhdg = dblVRPhdg + 360
            ElseIf dblVRPhdg >= 360 Then
                dblVRPhdg = dblVRPhdg - 360
            End If

            ' Both points are projected from the target along this reciprocal, so they lie behind
            ' the target on the run-in heading. A heading of 10 gives a bearing of 190.
            dblVRPbrg = dblVRPhdg + 180

            If dblVRPbrg < 0 Then
                dblVRPbrg += 360
            ElseIf dblVRPbrg >= 360 Then
                dblVRPbrg -= 360
            End If

            ' This is an absolute difference with no wrap, so headings of 350 and 10 give 340.
            ' Equal headings leave it at 0.
            If (dblPullHeading > dblVRPhdg) Then
                intTurnDegree = CType(dblPullHeading - dblVRPhdg, Integer)
            ElseIf (dblPullHeading < dblVRPhdg) Then
                intTurnDegree = CType(dblVRPhdg - dblPullHeading, Integer)
            End If

        ElseIf blnTurn = True Then
            dblVRPhdg = CType(intAttackHeadingDeg - dblAngleOffDeg + dblOffsetAngleDeg, Single)

            If dblVRPhdg < 0 Then
                dblVRPhdg = dblVRPhdg + 360
            ElseIf dblVRPhdg >= 360 Then
                dblVRPhdg = dblVRPhdg - 360
            End If

            dblVRPbrg = dblVRPhdg + 180

            If dblVRPbrg < 0 Then
                dblVRPbrg += 360
            ElseIf dblVRPbrg >= 360 Then
                dblVRPbrg -= 360
            End If

            If dblPullHeading > dblVRPhdg Then
                intTurnDegree = CType(dblPullHeading - dblVRPhdg, Integer)
            ElseIf dblPullHeading < dblVRPhdg Then
                intTurnDegree = CType(dblVRPhdg - dblPullHeading, Integer)
            End If

        End If

        dblVRPnm = CType((intActionToTgt / NM_TO_FT), Single)

        ' VRP bomb distance
        Select Case intVIPtoPUPswitch
            ' Case 0 doubles the action-to-target distance, and cases 1 to 5 add that many
            ' nautical miles in feet. Any other switch value leaves the distance at 0, so NewPos_N
            ' and NewPos_E then return the target position itself.
            Case 0
                intVRP_PUPdist = intActionToTgt * 2
                dblVRP_PUPnm = CType((intVRP_PUPdist / NM_TO_FT), Single)

            Case 1      ' 1nm from PDP
                intVRP_PUPdist = CType((intActionToTgt + 1 * NM_TO_FT), Integer)
                dblVRP_PUPnm = CType((intVRP_PUPdist / NM_TO_FT), Single)

            Case 2      ' 2nm from PDP
                intVRP_PUPdist = CType((intActionToTgt + 2 * NM_TO_FT), Integer)
                dblVRP_PUPnm = CType((intVRP_PUPdist / NM_TO_FT), Single)

            Case 3      ' 3nm from PDP
                intVRP_PUPdist = CType((intActionToTgt + 3 * NM_TO_FT), Integer)
                dblVRP_PUPnm = CType((intVRP_PUPdist / NM_TO_FT), Single)

            Case 4      ' 4nm from PDP
                intVRP_PUPdist = CType((intActionToTgt + 4 * NM_TO_FT), Integer)
                dblVRP_PUPnm = CType((intVRP_PUPdist / NM_TO_FT), Single)

            Case 5
                intVRP_PUPdist = CType((intActionToTgt + 5 * NM_TO_FT), Integer)     ' 5nm from PDP
                dblVRP_PUPnm = CType((intVRP_PUPdist / NM_TO_FT), Single)

        End Select

        ' Set bullseye labels
        strVRPbrg = Format(dblVRPbrg, "##0.0")
        ' The strVRP strings describe the farther point at intVRP_PUPdist and the strVRP_PUP
        ' strings the nearer one at intActionToTgt. That is why the nm values are taken crosswise
        ' from dblVRP_PUPnm and dblVRPnm.
        strVRPhdg = Format(dblVRPhdg, "##0.0")
        strVRPrng = CType(intVRP_PUPdist, String)
        strVRPnm = Format(dblVRP_PUPnm, "##0.0")
        strVRPelv = CType(intIngressAlt, String)
        strVRP_PUPbrg = Format(dblVRPbrg, "##0.0")
        strVRP_PUPhdg = Format(dblVRPhdg, "##0.0")
        strVRP_PUPrng = CType(intActionToTgt, String)
        strVRP_PUPnm = Format(dblVRPnm, "##0.0")
        strVRP_PUPelv = CType(intIngressAlt, String)

        Dim ang1 As Single
        ' DTR converts degrees to radians for NewPos_N and NewPos_E. Both points share this
        ' bearing and differ only in distance.
        ang1 = dblVRPbrg * DTR

        ' calculate the New Point Type I
        dblT1_VRP(0) = NewPos_N(decOrig_TGT.Y, decOrig_TGT.X, ang1, intVRP_PUPdist)
        dblT1_VRP(1) = NewPos_E(decOrig_TGT.Y, decOrig_TGT.X, ang1, intVRP_PUPdist)
        ' dblVRP holds the VRP of whichever type was computed last.
        dblVRP(0) = dblT1_VRP(0)
        dblVRP(1) = dblT1_VRP(1)

        Dim ang2 As Single
        ang2 = dblVRPbrg * DTR

        dblT1_VRPPUP(0) = NewPos_N(decOrig_TGT.Y, decOrig_TGT.X, ang2, intActionToTgt)
        dblT1_VRPPUP(1) = NewPos_E(decOrig_TGT.Y, decOrig_TGT.X, ang2, intActionToTgt)


    End Sub

    ''' <summary>
    ''' Type II places the VRP and PUP offset sideways by intExtraToTgt from the run-in line. It
    ''' fills the VRP label strings and stores both points for VIP_Type2.
    ''' </summary>
    Private Sub VRP_Type2()

        ' calculate VRP distance (given IP/VRP alt)
        intIngressAltDist = CType(intIngressAlt / Math.Tan(dblClimbAngleRad), Integer)
        Dim intCDP_PDPDist As Integer       'CDP to PDP distance
        ' intIngressAltDist is the ground run needed to climb to ingress altitude at the climb
        ' angle. For example, 3000 ft at 0.5236 rad (30 degrees) gives about 5196 ft. The climb
        ' angle must be nonzero, because a zero tangent makes the quotient infinite and the
        ' Integer conversion then throws.
        intCDP_PDPDist = intPupToPDP - intIngressAltDist  'calculate CDP to PDP distance
        Dim intCDP_VRPDist As Integer       'from CDP to VRP distance
        ' All three branches add the same distance, so the angle-off value does not change the
        ' result. A NaN angle matches no branch and leaves this at 0.
        Select Case dblAngleOffDeg      ' calculate CDP to VRP distance according to offset angle
            Case Is < 90
                intCDP_VRPDist = intCDP_PDPDist + intPDPtoExtraDist
            Case 90
                intCDP_VRPDist = intCDP_PDPDist + intPDPtoExtraDist
            Case Is > 90
                intCDP_VRPDist = intCDP_PDPDist + intPDPtoExtraDist
        End Select

        ' VRP distance (slant distance)
        Dim intVRP_Dist As Integer
        ' The slant distance is the hypotenuse of the along-track leg and the sideways offset
        ' intExtraToTgt: 8000 and 6000 give 10000.
        intVRP_Dist = CType(Math.Sqrt((intCDP_VRPDist) ^ 2 + (intExtraToTgt) ^ 2), Integer)

        ' Type 2 VRP apex angle from line PDP-VRP, extra to the target   
        Dim dblPUP_VRP_OffsetAngleDeg As Single   'angle at apex COP
        ' This is the angle of the sideways offset seen from the far end: atan(6000 / 8000) is
        ' about 36.9 degrees. A zero along-track leg gives 90 degrees for a nonzero offset, and
        ' NaN when both values are zero.
        dblPUP_VRP_OffsetAngleDeg = CType((CType(Math.Atan(intExtraToTgt / intCDP_VRPDist), Single) * 180 _
                                    / Math.PI), Single) 'converts to degrees

        ' Type 2 VRP apex angle from line PDP-VRP, extra to the target
        Dim dblVRPhdg As Single   'angle from COP to VRP/PUP

        ' VRP heading and bearing
        If blnTurn = False Then
            ' Without a turn the offset angle is subtracted from the pull heading; with a turn it
            ' is added.
            dblVRPhdg = CType(dblPullHeading - dblPUP_VRP_OffsetAngleDeg, Single)
            ' adjust angle if negative
            If dblVRPhdg < 0 Then
                dblVRPhdg = 360 + dblVRPhdg
            ElseIf dblVRPhdg >= 360 Then
                dblVRPhdg = dblVRPhdg - 360
            End If
        ElseIf blnTurn = True Then
            dblVRPhdg = CType(dblPullHeading + dblPUP_VRP_OffsetAngleDeg, Single)

            ' adjust angle if negative
            If dblVRPhdg < 0 Then
                dblVRPhdg = 360 + dblVRPhdg
            ElseIf dblVRPhdg >= 360 Then
                dblVRPhdg = dblVRPhdg - 360
            End If
        End If

        'Type 2 VRP Pull Up Point (PUP) bearing
        Dim dblVRP_PUPbrg As Single = dblVRPhdg - 180
        ' adjust angle if negative
        If dblVRP_PUPbrg < 0 Then
            ' The PUP bearing is the reciprocal of the VRP heading, wrapped once into 0 to below
            ' 360.
            dblVRP_PUPbrg = dblVRP_PUPbrg + 360
        ElseIf dblVRP_PUPbrg >= 360 Then
            dblVRP_PUPbrg = dblVRP_PUPbrg - 360
        End If

        Dim dblVRPnm As Single = CType(intVRP_Dist / NM_TO_FT, Single)

        ' Type 2 VRP Pull Up Point (PUP) distance (slant distance)
        ' adjust for pullup to VRP offset
        Dim intVRP_PUPdist As Integer
        ' This uses the same switch as Type I, but builds on the CDP-PDP leg plus the extra
        ' distance, and case 0 doubles only the CDP-PDP part. A switch value outside 0 to 5 leaves
        ' this at 0, which makes the angle below 90 degrees for a nonzero offset, or NaN.
        Select Case intVIPtoPUPswitch
            Case 0
                intVRP_PUPdist = 2 * intCDP_PDPDist + intPDPtoExtraDist
            Case 1      ' 1nm from PDP
                intVRP_PUPdist = CType(intCDP_PDPDist + 1 * NM_TO_FT + intPDPtoExtraDist, Integer)
            Case 2      ' 2nm from PDP
                intVRP_PUPdist = CType(intCDP_PDPDist + 2 * NM_TO_FT + intPDPtoExtraDist, Integer)
            Case 3
                intVRP_PUPdist = CType(intCDP_PDPDist + 3 * NM_TO_FT + intPDPtoExtraDist, Integer)
            Case 4      ' 4nm from PDP
                intVRP_PUPdist = CType(intCDP_PDPDist + 4 * NM_TO_FT + intPDPtoExtraDist, Integer)
            Case 5      ' 5nm from PDP
                intVRP_PUPdist = CType(intCDP_PDPDist + 5 * NM_TO_FT + intPDPtoExtraDist, Integer)
        End Select

        Dim intPUP_VRP_ExtraDist As Integer
        Select Case intVIPtoPUPswitch
            Case 0
                intPUP_VRP_ExtraDist = CType(3 * NM_TO_FT, Integer)
            Case 1      ' 1nm from PDP
                intPUP_VRP_ExtraDist = CType(1 * NM_TO_FT, Integer)
            Case 2      ' 2nm from PDP
                intPUP_VRP_ExtraDist = CType(2 * NM_TO_FT, Integer)
            Case 3
                intPUP_VRP_ExtraDist = CType(3 * NM_TO_FT, Integer)
            Case 4      ' 4nm from PDP
                intPUP_VRP_ExtraDist = CType(4 * NM_TO_FT, Integer)
            Case 5      ' 5nm from PDP
                intPUP_VRP_ExtraDist = CType(5 * NM_TO_FT, Integer)
        End Select

        ' Type 2 VRP distance (slant distance)
        Dim intVRP_PUPToExtraDist As Integer
        intVRP_PUPToExtraDist = CType(Math.Sqrt((intVRP_PUPdist) ^ 2 + (intExtraToTgt) ^ 2), Integer)

        ' Type 2 VRP apex angle from line PDP-VRP, extra to the target 
        Dim dblPUP_VRP_PUPToExtraAngleDeg As Single   'angle at apex COP
        dblPUP_VRP_PUPToExtraAngleDeg = CType((CType(Math.Atan(intExtraToTgt / intVRP_PUPdist), Single) * 180 _
                                                                    / Math.PI), Single) 'converts to degrees

        ' Type 2 bearing from PUP to VRP, extra to target
        Dim dblVRPbrg_PUP As Single
        Dim dblVRPhdg_PUP As Single
        ' VRP heading and bearing
        If blnTurn = False Then
            ' Only the reciprocal dblVRPhdg_PUP is wrapped. dblVRPbrg_PUP can stay below 0 or at
            ' 360 and above, and it is shown that way in strVRPhdg.
            dblVRPbrg_PUP = CType(dblPullHeading - dblPUP_VRP_PUPToExtraAngleDeg, Single)

            ' adjust angle if negative
            dblVRPhdg_PUP = dblVRPbrg_PUP - 180
            If dblVRPhdg_PUP < 0 Then
                dblVRPhdg_PUP = dblVRPhdg_PUP + 360
            ElseIf dblVRPhdg_PUP >= 360 Then
                dblVRPhdg_PUP = dblVRPhdg_PUP - 360
            End If
        ElseIf blnTurn = True Then
            dblVRPbrg_PUP = CType(dblPullHeading + dblPUP_VRP_PUPToExtraAngleDeg, Single)

            ' adjust angle if negative
            dblVRPhdg_PUP = dblVRPbrg_PUP - 180
            If dblVRPhdg_PUP < 0 Then
                dblVRPhdg_PUP = dblVRPhdg_PUP + 360
            ElseIf dblVRPhdg_PUP >= 360 Then
                dblVRPhdg_PUP = dblVRPhdg_PUP - 360
            End If
        End If

        Dim dblVRP_PUPnm As Single = CType(intVRP_PUPToExtraDist / NM_TO_FT, Single)

        ' Set bullseye labels for alternate weapon, Case 2
        strVRP_PullBrg = Format(dblPullBrg, "##0.0")
        ' strVRPbrg carries dblVRPhdg_PUP, which is the direction used below to place the VRP from
        ' the target, and strVRPhdg carries its reciprocal. The PUP strings likewise match the
        ' bearing and distance used for dblT2_VRPPUP.
        strVRPbrg = Format(dblVRPhdg_PUP, "##0.0")
        strVRPhdg = Format(dblVRPbrg_PUP, "##0.0")
        strVRPrng = CType(intVRP_PUPToExtraDist, String)
        strVRPnm = Format(dblVRP_PUPnm, "##0.0")
        strVRPelv = CType(intIngressAlt, String)
        strVRP_PUPbrg = Format(dblVRP_PUPbrg, "##0.0")
        strVRP_PUPhdg = Format(dblVRPhdg, "##0.0")
        strVRP_PUPrng = CType(intVRP_Dist, String)
        strVRP_PUPnm = Format(dblVRPnm, "##0.0")
        strVRP_PUPelv = CType(intIngressAlt, String)

        ' calculate the New Point Type II
        Dim ang1 As Single
        ang1 = dblVRPhdg_PUP * DTR
        dblT2_VRP(0) = NewPos_N(decOrig_TGT.Y, decOrig_TGT.X, ang1, intVRP_PUPToExtraDist)  'X2 Point North
        dblT2_VRP(1) = NewPos_E(decOrig_TGT.Y, decOrig_TGT.X, ang1, intVRP_PUPToExtraDist)  'X2 Point East
        dblVRP(0) = dblT2_VRP(0)
        dblVRP(1) = dblT2_VRP(1)

        ' new Type II PUP on bullseye
        Dim ang2 As Single
        ang2 = dblVRP_PUPbrg * DTR
        dblT2_VRPPUP(0) = NewPos_N(decOrig_TGT.Y, decOrig_TGT.X, ang2, intVRP_Dist)  'X1 Point North
        dblT2_VRPPUP(1) = NewPos_E(decOrig_TGT.Y, decOrig_TGT.X, ang2, intVRP_Dist)  'X1 Point East


    End Sub

    ''' <summary>
    ''' Calculates IP coordinates
    ''' </summary>
    Private Sub VIP_Type1()

        ' VIPtoVRP, bearing and range (Type 1), slant distance
        dblT1_VIPPUP(0) = dblT1_VRPPUP(0)
        dblT1_VIPPUP(1) = dblT1_VRPPUP(1)

        ' Bearing computation from Point  to VRP
        Dim brgPtVRP_Rad As Single 
        brgPtVRP_Rad = Bearing(decOrig_IP.Y, decOrig_IP.X, decOrig_TGT.Y, decOrig_TGT.X)  'call to function Get_Bearing

        ' Set Bullseye labels
        strVIPbrg = Format(brgPtVRP_Rad * RTD, "##0.0")
        Dim dblVRP_Dist As Integer = Distance(decOrig_IP.Y, decOrig_IP.X, decOrig_TGT.Y, decOrig_TGT.X)
        strVIPrng = CType(dblVRP_Dist, String)
        strVIPnm = Format(dblVRP_Dist / NM_TO_FT, "##0.0")
        strVIPelv = CType(intIngressAlt, String)

        ' calculate hdg leg
        Dim dblVIPhdg_Single As Single
        ' The heading is parsed back from the one-decimal bearing text, so it carries that
        ' rounding. Only negatives are wrapped: bearing 30.0 gives 210.0, and 200.0 gives 20.0.
        dblVIPhdg_Single = CType(CDbl(Me.strVIPbrg) - 180.0R, Single)
        ' adjust angle if negative
        If dblVIPhdg_Single < 0 Then
            dblVIPhdg_Single = dblVIPhdg_Single + 360
        End If
        Me.strVIPhdg = Format(dblVIPhdg_Single, "##0.0")

        ' Bearing
        Dim brgPt_PUP_Rad As Single
        brgPt_PUP_Rad = Bearing(Me.decOrig_IP.Y, Me.decOrig_IP.X, Me.dblT1_VIPPUP(0), Me.dblT1_VIPPUP(1))
        ' Set Bullseye labels
        strVIP_PUPbrg = Format(brgPt_PUP_Rad * RTD, "##0.0")

        ' Distance
        Dim VIP_PUPdist As Integer
        VIP_PUPdist = Distance(Me.decOrig_IP.Y, Me.decOrig_IP.X, Me.dblT1_VIPPUP(0), Me.dblT1_VIPPUP(1))
        ' Set Bullseye labels
        strVIP_PUPrng = CType(VIP_PUPdist, String)
        strVIP_PUPnm = Format(VIP_PUPdist / NM_TO_FT, "##0.0")
        strVIP_PUPelv = CType(intIngressAlt, String)

        ' calculate hdg leg from Point to VIP_PUP
        Dim dblVIP_PUPhdg_Single As Single
        dblVIP_PUPhdg_Single = CType(CDbl(strVIP_PUPbrg) - 180.0R, Single)
        ' adjust angle if negative
        If dblVIP_PUPhdg_Single < 0 Then
            dblVIP_PUPhdg_Single = dblVIP_PUPhdg_Single + 360
        End If
        strVIP_PUPhdg = Format(dblVIP_PUPhdg_Single, "##0.0")

        ' OA bearing
        Dim brgIP_OA1_Rad As Single
        brgIP_OA1_Rad = Bearing(Me.decOrig_IP.Y, Me.decOrig_IP.X, Me.OA1.Y, Me.OA1.X)   ' call to function Get_Bearing
        ' Set Bullseye labels
        strVIP_OA1brg = Format(brgIP_OA1_Rad * RTD, "##0.0")

        ' calculate OA1 Distance 
        Dim OA1dist As Integer
        OA1dist = Distance(Me.decOrig_IP.Y, Me.decOrig_IP.X, Me.OA1.Y, Me.OA1.X)
        ' Set Bullseye labels
        strVIP_OA1rng = CType(OA1dist, String)
        strVIP_OA1nm = Format(OA1dist / NM_TO_FT, "##0.0")
        strVIP_OA1elv = CType(intPullDownAlt, String)

        ' calculate hdg leg from Point to OA1
        Dim dblVIP_OA1hdg_Single As Single
        dblVIP_OA1hdg_Single = CType(CDbl(strVIP_OA1brg) - 180.0R, Single)
        ' adjust angle if negative
        If dblVIP_OA1hdg_Single < 0 Then
            dblVIP_OA1hdg_Single = dblVIP_OA1hdg_Single + 360
        End If
        strVIP_OA1hdg = Format(dblVIP_OA1hdg_Single, "##0.0")

        ' calculate OA2 bearing
        Dim brgIP_OA2_Rad As Single
        brgIP_OA2_Rad = Bearing(Me.decOrig_IP.Y, Me.decOrig_IP.X, Me.OA2.Y, Me.OA2.X)   ' call to function Get_Bearing
        ' Set Bullseye labels
        strVIP_OA2brg = Format(brgIP_OA2_Rad * RTD, "##0.0")

        ' calculate OA2 Distance (slant distance)
        Dim OA2dist As Integer
        OA2dist = Distance(Me.decOrig_IP.Y, Me.decOrig_IP.X, Me.OA2.Y, Me.OA2.X)
        ' Set Bullseye labels
        strVIP_OA2rng = CType(OA2dist, String)
        ' OA2 elevation is fixed at 0 and no nm string is set for it; the label routines derive
        ' OA2's nm value from its range.
        strVIP_OA2elv = CType(0, String)

        ' calculate the new point 
        dblT1_VIP(0) = NewPos_N(decOrig_IP.Y, decOrig_IP.X, brgPtVRP_Rad, dblVRP_Dist)
        dblT1_VIP(1) = NewPos_E(decOrig_IP.Y, decOrig_IP.X, brgPtVRP_Rad, dblVRP_Dist)

    End Sub

    ''' <summary>
    ''' Calculates IP coordinates
    ''' </summary>
    Private Sub VIP_Type2()

        ' VIPtoVRP, bearing and range (Type 2), slant distance
        dblT2_VIPPUP(0) = dblT2_VRPPUP(0)
        ' This copies the Type II PUP, so VRP_Type2 must run first.
        dblT2_VIPPUP(1) = dblT2_VRPPUP(1)

        Dim brgPtVRP_Rad As Single
        brgPtVRP_Rad = Bearing(decOrig_IP.Y, decOrig_IP.X, decOrig_TGT.Y, decOrig_TGT.X)  'call to function Get_Bearing

        Me.strVIPbrg = Format(brgPtVRP_Rad * RTD, "##0.0")

        Dim dblVRP_Dist As Integer
        dblVRP_Dist = Distance(decOrig_IP.Y, decOrig_IP.X, decOrig_TGT.Y, decOrig_TGT.X)

        ' Set Bullseye labels
        Me.strVIPrng = CType(dblVRP_Dist, String)
        Me.strVIPnm = Format(dblVRP_Dist / NM_TO_FT, "##0.0")
        Me.strVIPelv = CType(intIngressAlt, String)

        ' calculate hdg leg
        Dim dblVIPhdg_Single As Single
        ' Same parse-back and negative-only wrap as in VIP_Type1.
        dblVIPhdg_Single = CType(CDbl(Me.strVIPbrg) - 180.0R, Single)
        ' adjust angle if negative
        If dblVIPhdg_Single < 0 Then
            dblVIPhdg_Single = dblVIPhdg_Single + 360
        End If
        Me.strVIPhdg = Format(dblVIPhdg_Single, "##0.0")

        ' calculate Type II VIP_PUP bearing
        Dim brgPt_PUP_Rad As Single
        brgPt_PUP_Rad = Bearing(decOrig_IP.Y, decOrig_IP.X, dblT2_VIPPUP(0), dblT2_VIPPUP(1))
        '' Set Bullseye labels for alternate weapon
        Me.strVIP_PUPbrg = Format(brgPt_PUP_Rad * RTD, "##0.0")

        ' calculate Type II PUP distance (slant distance)
        Dim VIP_PUPdist As Integer
        VIP_PUPdist = Distance(decOrig_IP.Y, decOrig_IP.X, dblT2_VIPPUP(0), dblT2_VIPPUP(1))
        ' Set Bullseye labels
        strVIP_PUPrng = CType(VIP_PUPdist, String)
        strVIP_PUPnm = Format(VIP_PUPdist / NM_TO_FT, "##0.0")
        strVIP_PUPelv = CType(intIngressAlt, String)

        ' calculate hdg leg 
        Dim dblVIP_PUPhdg_Single As Single
        dblVIP_PUPhdg_Single = CType(CDbl(strVIP_PUPbrg) - 180.0R, Single)
        ' adjust angle if negative
        If dblVIP_PUPhdg_Single < 0 Then
            dblVIP_PUPhdg_Single = dblVIP_PUPhdg_Single + 360
        End If
        strVIP_PUPhdg = Format(dblVIP_PUPhdg_Single, "##0.0")

        ' calculate OA1 bearing 
        Dim brgIP_OA1_Rad As Single
        brgIP_OA1_Rad = Bearing(decOrig_IP.Y, decOrig_IP.X, OA1.Y, OA1.X)             ' call to function Get_Bearing
        Me.strVIP_OA1brg = Format(brgIP_OA1_Rad * RTD, "##0.0")

        ' calculate OA1 Distance (slant distance)
        Dim OA1dist As Integer
        OA1dist = Distance(decOrig_IP.Y, decOrig_IP.X, OA1.Y, OA1.X)
        ' Set Bullseye labels for alternate weapon, OA1
        strVIP_OA1rng = CType(OA1dist, String)
        strVIP_OA1nm = Format(OA1dist / NM_TO_FT, "##0.0")
        strVIP_OA1elv = CType(intPullDownAlt, String)

        ' calculate hdg leg
        Dim dblVIP_OA1hdg_Single As Single = CType(CDbl(Me.strVIP_OA1brg) - 180.0R, Single) '± 180
        ' adjust angle if negative
        If dblVIP_OA1hdg_Single < 0 Then
            dblVIP_OA1hdg_Single = dblVIP_OA1hdg_Single + 360
        End If
        Me.strVIP_OA1hdg = Format(dblVIP_OA1hdg_Single, "##0.0")

        ' calculate OA2 bearing
        Dim brgIP_OA2_Rad As Single
        brgIP_OA2_Rad = Bearing(decOrig_IP.Y, decOrig_IP.X, OA2.Y, OA2.X)             ' call to function Get_Bearing
        Me.strVIP_OA2brg = Format(brgIP_OA2_Rad * RTD, "##0.0")

        ' calculate OA2 Distance (slant distance)
        Dim OA2dist As Integer
        OA2dist = Distance(decOrig_IP.Y, decOrig_IP.X, OA2.Y, OA2.X)
        ' Set Bullseye labels for alternate weapon, OA2
        strVIP_OA2rng = CType(OA2dist, String)
        strVIP_OA2elv = CType(0, String)

        ' calculate the New Point/IP
        dblT2_VIP(0) = NewPos_N(decOrig_IP.Y, decOrig_IP.X, brgPtVRP_Rad, dblVRP_Dist)
        dblT2_VIP(1) = NewPos_E(decOrig_IP.Y, decOrig_IP.X, brgPtVRP_Rad, dblVRP_Dist)

    End Sub

#End Region

#Region " Schematic Description "

    ''' <summary>
    ''' Copies the prepared strings into the labels, taken from the IP when blnRef is True and from
    ''' the VRP otherwise. Every range string must parse with CDbl. The nm labels are recomputed
    ''' from those feet ranges with "#0.0" instead of using the stored nm strings, so they always
    ''' match the shown range.
    ''' </summary>
    Private Sub FillLabelsBMS()

        ' When Initial Point is the reference

        If blnRef = True Then    ' IP set Reference

            ' Set Bullseye labels for alternate Navigation, IPVIP
            lblVIPwp.Text = strIPpoint
            lblVIPbrg.Text = strVIPbrg
            lblVIPrng.Text = strVIPrng
            lblVIPelv.Text = strVIPelv
            lblVIPnm.Text = Format(((CDbl(strVIPrng)) / NM_TO_FT), "#0.0")
            ' Set Bullseye labels for alternate Weapon IPVIP
            lblPUPwp.Text = strIPpoint    ' strIPpoint 
            lblPUPrng.Text = strVIP_PUPrng
            lblPUPbrg.Text = strVIP_PUPbrg
            lblPUPelv.Text = strVIP_PUPelv
            lblPUPnm.Text = Format(((CDbl(strVIP_PUPrng)) / NM_TO_FT), "#0.0")
            ' Set Bullseye labels for alternate OA1
            lblOA1wp.Text = strIPpoint    ' strIPpoint 
            lblOA1rng.Text = strVIP_OA1rng
            lblOA1brg.Text = strVIP_OA1brg
            lblOA1elv.Text = strVIP_OA1elv
            lblOA1nm.Text = Format(((CDbl(strVIP_OA1rng)) / NM_TO_FT), "#0.0")
            ' Set Bullseye labels for alternate OA2
            lblOA2wp.Text = strIPpoint    ' strIPpoint
            lblOA2rng.Text = strVIP_OA2rng
            lblOA2brg.Text = strVIP_OA2brg
            lblOA2elv.Text = strVIP_OA2elv
            lblOA2nm.Text = Format(((CDbl(strVIP_OA2rng)) / NM_TO_FT), "#0.0")

        Else

            'When VRP is the reference
            ' Set Bullseye labels for alternate Navigation, VRPVIP 
            lblVIPwp.Text = strWaypoint
            lblVIPbrg.Text = strVRPbrg
            lblVIPrng.Text = strVRPrng
            lblVIPelv.Text = strVRPelv
            lblVIPnm.Text = Format(((CDbl(strVRPrng)) / NM_TO_FT), "#0.0")
            ' Set Bullseye labels for alternate Weapon PUPVIP
            lblPUPwp.Text = strWaypoint    ' strVRP
            lblPUPbrg.Text = strVRP_PUPbrg
            lblPUPrng.Text = strVRP_PUPrng
            lblPUPelv.Text = strVRP_PUPelv
            lblPUPnm.Text = Format(((CDbl(strVRP_PUPrng)) / NM_TO_FT), "#0.0")
            ' Set Bullseye labels for alternate OA1
            lblOA1wp.Text = strWaypoint    ' strVRP
            lblOA1rng.Text = strVRP_OA1rng
            lblOA1brg.Text = strVRP_OA1brg
            lblOA1elv.Text = strVRP_OA1elv
            lblOA1nm.Text = Format(((CDbl(strVRP_OA1rng)) / NM_TO_FT), "#0.0")
            ' Set Bullseye labels for alternate OA2
            lblOA2wp.Text = strWaypoint    ' strVRP
            lblOA2rng.Text = strVRP_OA2rng
            lblOA2brg.Text = strVRP_OA2brg
            lblOA2elv.Text = strVRP_OA2elv
            lblOA2nm.Text = Format(((CDbl(strVRP_OA2rng)) / NM_TO_FT), "#0.0")

        End If


    End Sub 'FillLabelsBMS

    ''' <summary>
    ''' Same as FillLabelsBMS except in the VRP branch. There the PUP bearing label shows
    ''' strVRP_PUPhdg, which both VRP routines set 180 degrees from strVRP_PUPbrg.
    ''' </summary>
    Private Sub FillLabelsAF()

        ' When Initial Point is the reference

        If blnRef = True Then    ' IP set Reference

            ' Set Bullseye labels for alternate Navigation, IPVIP
            lblVIPwp.Text = strIPpoint
            lblVIPbrg.Text = strVIPbrg
            lblVIPrng.Text = strVIPrng
            lblVIPelv.Text = strVIPelv
            lblVIPnm.Text = Format(((CDbl(strVIPrng)) / NM_TO_FT), "#0.0")
            ' Set Bullseye labels for alternate Weapon pupvip
            lblPUPwp.Text = strIPpoint    ' strIPpoint 
            lblPUPrng.Text = strVIP_PUPrng
            lblPUPbrg.Text = strVIP_PUPbrg
            lblPUPelv.Text = strVIP_PUPelv
            lblPUPnm.Text = Format(((CDbl(strVIP_PUPrng)) / NM_TO_FT), "#0.0")
            ' Set Bullseye labels for alternate OA1
            lblOA1wp.Text = strIPpoint    ' strIPpoint 
            lblOA1rng.Text = strVIP_OA1rng
            lblOA1brg.Text = strVIP_OA1brg
            lblOA1elv.Text = strVIP_OA1elv
            lblOA1nm.Text = Format(((CDbl(strVIP_OA1rng)) / NM_TO_FT), "#0.0")
            ' Set Bullseye labels for alternate OA2
            lblOA2wp.Text = strIPpoint    ' strIPpoint
            lblOA2rng.Text = strVIP_OA2rng
            lblOA2brg.Text = strVIP_OA2brg
            lblOA2elv.Text = strVIP_OA2elv
            lblOA2nm.Text = Format(((CDbl(strVIP_OA2rng)) / NM_TO_FT), "#0.0")

        Else

            'When VRP is the reference
            ' Set Bullseye labels for alternate Navigation, VRPVIP 
            lblVIPwp.Text = strWaypoint
            lblVIPbrg.Text = strVRPbrg
            lblVIPrng.Text = strVRPrng
            lblVIPelv.Text = strVRPelv
            lblVIPnm.Text = Format(((CDbl(strVRPrng)) / NM_TO_FT), "#0.0")
            ' Set Bullseye labels for alternate Weapon PUPVIP
            lblPUPwp.Text = strWaypoint    ' strVRP
            ' Heading rather than bearing here; the two values differ by 180 degrees.
            lblPUPbrg.Text = strVRP_PUPhdg
            lblPUPrng.Text = strVRP_PUPrng
            lblPUPelv.Text = strVRP_PUPelv
            lblPUPnm.Text = Format(((CDbl(strVRP_PUPrng)) / NM_TO_FT), "#0.0")
            ' Set Bullseye labels for alternate OA1
            lblOA1wp.Text = strWaypoint    ' strVRP
            lblOA1rng.Text = strVRP_OA1rng
            lblOA1brg.Text = strVRP_OA1brg
            lblOA1elv.Text = strVRP_OA1elv
            lblOA1nm.Text = Format(((CDbl(strVRP_OA1rng)) / NM_TO_FT), "#0.0")
            ' Set Bullseye labels for alternate OA2
            lblOA2wp.Text = strWaypoint    ' strVRP
            lblOA2rng.Text = strVRP_OA2rng
            lblOA2brg.Text = strVRP_OA2brg
            lblOA2elv.Text = strVRP_OA2elv
            lblOA2nm.Text = Format(((CDbl(strVRP_OA2rng)) / NM_TO_FT), "#0.0")

        End If

    End Sub 'FillLabelsAF

#End Region

End Class
