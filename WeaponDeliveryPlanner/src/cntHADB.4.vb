' Works out a dive-bombing attack geometry from the dive angle, release height, speeds, tracking
' time, turn direction and angle-off, and shows the results in labels. All steps share class-level
' fields rather than passing arguments, so their call order matters. Bombrange needs intTAS from
' GetTAS, and BasicValues needs intBombRange. VRPPUPCalculation needs BasicValues' outputs and
' intTurnRadius, and it leaves dblDiffDeg, dblTurnRad and intVRPPUPToTgt for VRPCalculation.
' GetTAS computes ingress TAS from whatever intTrackPointAlt BasicValues last stored, so it lags
' one pass behind. SaveNavOffsets reads label text back, so it relies on a FillLabels method
' having run first.
Partial Public Class cntHADB
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' The slider holds release height in hundreds, which is why intReleaseHeight is divided by 100
    ''' below. Its minimum rises with dive angle: 15 up to 20°, 20 at 25°, 30 from 30° to 40°, and
    ''' 40 at 45°. A dive angle not listed leaves the previous bounds in place.
    ''' </summary>
    Private Sub TrackBarReleaseHeight()
        Select Case intDiveAngleDeg
            Case 10
                trbReleaseHeight.Minimum = 15
                trbReleaseHeight.Maximum = 150
            Case 15
                trbReleaseHeight.Minimum = 15
                trbReleaseHeight.Maximum = 150
            Case 20
                trbReleaseHeight.Minimum = 15
                trbReleaseHeight.Maximum = 150
            Case 25
                trbReleaseHeight.Minimum = 20
                trbReleaseHeight.Maximum = 150
            Case 30
                trbReleaseHeight.Minimum = 30
                trbReleaseHeight.Maximum = 150
            Case 35
                trbReleaseHeight.Minimum = 30
                trbReleaseHeight.Maximum = 150
            Case 40
                trbReleaseHeight.Minimum = 30
                trbReleaseHeight.Maximum = 150
            Case 45
                trbReleaseHeight.Minimum = 40
                trbReleaseHeight.Maximum = 150
        End Select
        
        'Assure the value cannot be held outside the range when DiveAngle is changed
        If trbReleaseHeight.Value < trbReleaseHeight.Minimum Then
            trbReleaseHeight.Value = trbReleaseHeight.Minimum
        ElseIf trbReleaseHeight.Value > trbReleaseHeight.Maximum Then
            trbReleaseHeight.Value = trbReleaseHeight.Maximum
        ElseIf intReleaseHeight / 100 >= trbReleaseHeight.Minimum And intReleaseHeight / 100 <= trbReleaseHeight.Maximum Then
            trbReleaseHeight.Value = intReleaseHeight / 100
        Else
            trbReleaseHeight.Value = trbReleaseHeight.Minimum
        End If

        ' Called after the slider is settled, so it always sees an in-range value.
        ChangeReleaseHeight()


    End Sub

    Private Sub Profile()
        ' Any label text other than Left or Right shows the no-turn picture.
        Select Case lblTurnVal.Text
            Case "Left"
                PicturePath = ProgramPath & "\Pictures\HADB_Left.jpg"
            Case "Right"
                PicturePath = ProgramPath & "\Pictures\HADB_Right.jpg"
            Case "None"
                PicturePath = ProgramPath & "\Pictures\HADB_None.jpg"
            Case Else
                PicturePath = ProgramPath & "\Pictures\HADB_None.jpg"
        End Select

        'Throw into try block to avoid exceptions being thrown
        Try
            If PicturePath = vbNullString Then Exit Sub

            'Show the profile
            picProfile.BackgroundImage = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(PicturePath)))

        Catch ex As Exception
            MessageBox.Show("An error has occurred with loading the correct picture! Error: " & ex.Message, "HADB", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub

    Private Sub ApproachHed()
        ' Left adds the angle-off, while Right and any unrecognised text subtract it. E.g. attack
        ' heading 350, Left, angle-off 45 gives 395, wrapped to 35. One wrap is enough only while
        ' the sum stays between -360 and 719.
        If strTurnDirection = "Left" Then
            intApproachHeadingDeg = intAttackHeadingDeg + intAngleOff
        ElseIf strTurnDirection = "Right" Then
            intApproachHeadingDeg = intAttackHeadingDeg - intAngleOff
        ElseIf strTurnDirection = "None" Then
            intApproachHeadingDeg = intAttackHeadingDeg
        Else
            intApproachHeadingDeg = intAttackHeadingDeg - intAngleOff
        End If
        If intApproachHeadingDeg >= 360 Then
            intApproachHeadingDeg = intApproachHeadingDeg - 360
        ElseIf intApproachHeadingDeg < 0 Then
            intApproachHeadingDeg = intApproachHeadingDeg + 360
        End If

        lblApproachHedVal.Text = intApproachHeadingDeg

    End Sub

    Private Sub GetTAS()

        Dim cntTAS As New cntPerformance

        'Get TAS only if CAS and release height is set
        If intCAS AndAlso intReleaseHeight Then
            intTAS = cntTAS.TAS(intCAS, intReleaseHeight)
            lblTASval.Text = intTAS

            'Get ingress TAS
            intIngressTAS = cntTAS.IngressTAS(intIngressCAS, intTrackPointAlt)
        End If
    End Sub

    Private Sub GetTurnRadius()

        ' A zero g value leaves intTurnRadius as it was. intIngressTAS comes from the last GetTAS
        ' run.
        If intPullingGs Then
            Dim cntTurnR As New cntPerformance
            intTurnRadius = cntTurnR.TurnRadius(intPullingGs, intIngressTAS)
        End If
    End Sub

    Private Sub Bombrange()
        If intCAS AndAlso intReleaseHeight Then

            ' True selects the "Low" ballistics type and False "High".
            If blnBomb = True Then
                strBombtype = "Low"
            ElseIf blnBomb = False Then
                strBombtype = "High"
            Else
                strBombtype = "Low"
            End If

            Dim balBombrange As New clsBallistics
            ' The dive angle is passed negated, and intTAS must already be set by GetTAS.
            intBombRange = balBombrange.Bombrange(-intDiveAngleDeg, intTAS, intReleaseHeight, strBombtype)

            lblBombrangeVAl.Text = intBombRange
        End If
    End Sub

    Private Sub BasicValues()

        ' intGroundSpeed is taken before the zero-angle guard below, so a zero dive angle gives
        ' ground speed equal to TAS. Integer fields round each result.
        intGroundSpeed = intTAS * Math.Cos(dblDiveAngleRad)
        intHorTrackingDist = intGroundSpeed * 1.69 * intTrackingTime
        intMAP = intBombRange + intHorTrackingDist ' Horisontal amount for the time frame used to target
        lblMAPVal.Text = intMAP

        'Avoid "divided by 0"
        If dblDiveAngleRad = 0 Then dblDiveAngleRad = 1

        'Deduct the Bombrange from the Horizontal distance between release height and target to get "AOD"
        intAimOffDist = (intReleaseHeight / Math.Tan(dblDiveAngleRad)) - intBombRange
        ' E.g. release height 5000 at 30° (0.5236 rad, tangent 0.5774) gives 8660 horizontally; a
        ' bomb range of 3000 leaves 5660.
        lblAODval.Text = intAimOffDist

        intVertTrackingDist = intTAS * 1.69 * intTrackingTime * Math.Sin(dblDiveAngleRad)

        ' Adding Vertical variables to get altitude to track at
        intTrackPointAlt = intReleaseHeight + intVertTrackingDist

        ' and it is necessary to calculate Attack Bearing
        intAttackBearingDeg = intAttackHeadingDeg - 180

        ' Reverses the attack heading, e.g. heading 90 gives -90, wrapped to 270.
        If intAttackBearingDeg < 0 Then
            intAttackBearingDeg = intAttackBearingDeg + 360
        ElseIf intAttackBearingDeg >= 360 Then
            intAttackBearingDeg = intAttackBearingDeg - 360
        End If

    End Sub

    Private Sub VRPPUPCalculation()
        Dim VertDistToPUP As Integer
        'Vertical distance between VRP and PUP

        VertDistToPUP = Math.Tan(dblDiveAngleRad) * intTurnRadius
        intVRPPUPelv = intTrackPointAlt + VertDistToPUP       'Elv at the PUP [elv]

        intVRPPUPToTgt = intMAP + intTurnRadius
        dblVRPPUPnm = intVRPPUPToTgt / dblNMtoFeet

        'Find the difference to use when calculating the bearing of VRP-PUP
        dblDiffrad = Math.Atan(intTurnRadius / intVRPPUPToTgt)

        ' Stored in a field because VRPCalculation reuses it.
        dblTurnRad = C.DTR * intAngleOff

        ' E.g. turn radius 3000 and distance 15000 give Atan(0.2) = 0.1974 rad. When
        ' Math.Sin(dblTurnRad) is 1, that becomes about 11.3°. With attack bearing 270 and a Right
        ' turn, the bearing is 258.7 and the heading 78.7.
        dblDiffrad = Math.Sin(dblTurnRad) * dblDiffrad

        dblDiffDeg = Math.Abs(dblDiffrad * 180 / Math.PI)

        'Calculates VRP-PUP bearing from radial once calculated
        If strTurnDirection = "Right" Then
            dblVRPPUPBearingDeg = intAttackBearingDeg - dblDiffDeg
        ElseIf strTurnDirection = "Left" Then
            dblVRPPUPBearingDeg = intAttackBearingDeg + dblDiffDeg
        ElseIf strTurnDirection = "None" Then
            dblVRPPUPBearingDeg = intAttackBearingDeg
        Else
            dblVRPPUPBearingDeg = intAttackBearingDeg - dblDiffDeg
        End If
        If dblVRPPUPBearingDeg < 0 Then
            dblVRPPUPBearingDeg = dblVRPPUPBearingDeg + 360
        ElseIf dblVRPPUPBearingDeg >= 360 Then
            dblVRPPUPBearingDeg = dblVRPPUPBearingDeg - 360
        End If

        dblVRPPUPHeadingDeg = dblVRPPUPBearingDeg - 180
        If dblVRPPUPHeadingDeg < 0 Then
            dblVRPPUPHeadingDeg += 360
        ElseIf dblVRPPUPHeadingDeg >= 360 Then
            dblVRPPUPHeadingDeg -= 360
        End If

        Dim BrgRad As Double
        BrgRad = dblVRPPUPBearingDeg * C.DTR
        ' Both coordinates start from the target origin and use the same bearing and distance; the
        ' results go into Y and X of dblPUP.
        dblPUP.Y = NewPos_N(decOrig_TGT.Y, decOrig_TGT.X, BrgRad, intVRPPUPToTgt)
        dblPUP.X = NewPos_E(decOrig_TGT.Y, decOrig_TGT.X, BrgRad, intVRPPUPToTgt)

    End Sub

    Private Sub VRPCalculation()
        Dim intTempX As Integer
        Dim intTempY As Integer
        Dim dblTempRad As Double

        ' Create an angle on the angle-off angle
        Dim dblTrackWheeldeg As Double = 90 - intAngleOff
        Dim dblTrackWheelrad As Double = C.DTR * dblTrackWheeldeg

        Dim dblTempdeg As Double = 180 - (180 - intAngleOff) - dblDiffDeg

        intTempX = Math.Abs(Math.Cos(dblTrackWheelrad) * intVRPPUPToTgt)

        intTempY = Math.Abs(Math.Sin(dblTrackWheelrad) * intVRPPUPToTgt) + Math.Sin(dblTurnRad) * intTurnRadius
        ' Pushes the VRP further out by the fixed VRP-to-PUP spacing along the Y leg.
        intTempY = intTempY + intVRPtoVRPPUPfeet

        ' The VRP range is the hypotenuse of the two legs, e.g. legs 15000 and 8000 give 17000.
        intVRPToTgt = Math.Sqrt(intTempX ^ 2 + intTempY ^ 2)
        dblVRPnm = intVRPToTgt / dblNMtoFeet

        ' Integer division here yields a Double, so a zero intTempY gives Infinity and an angle of
        ' 90° rather than an exception. The variable is then reused to hold degrees.
        dblTempRad = Math.Atan(intTempX / intTempY)
        dblTempRad = Math.Abs(dblTempRad * 180 / Math.PI)

        Dim dblVRPdeg As Double = 90 - dblTempRad - dblTrackWheeldeg

        ' Same sign rule as for the PUP, using the VRP offset angle.
        If strTurnDirection = "Right" Then
            dblVRPBearingDeg = intAttackBearingDeg - dblVRPdeg
        ElseIf strTurnDirection = "Left" Then
            dblVRPBearingDeg = intAttackBearingDeg + dblVRPdeg
        ElseIf strTurnDirection = "None" Then
            dblVRPBearingDeg = intAttackBearingDeg
        Else
            dblVRPBearingDeg = intAttackBearingDeg - dblVRPdeg
        End If
        If dblVRPBearingDeg < 0 Then
            dblVRPBearingDeg = dblVRPBearingDeg + 360
        ElseIf dblVRPBearingDeg >= 360 Then
            dblVRPBearingDeg = dblVRPBearingDeg - 360
        End If

        dblVRPHeadingDeg = dblVRPBearingDeg - 180
        If dblVRPHeadingDeg < 0 Then
            dblVRPHeadingDeg += 360
        ElseIf dblVRPHeadingDeg >= 360 Then
            dblVRPHeadingDeg -= 360
        End If

        Dim BrgRad As Double
        BrgRad = dblVRPBearingDeg * C.DTR
        ' The VRP position is taken from the target origin in the same way as the PUP.
        dblVRP.Y = NewPos_N(decOrig_TGT.Y, decOrig_TGT.X, BrgRad, intVRPToTgt)
        dblVRP.X = NewPos_E(decOrig_TGT.Y, decOrig_TGT.X, BrgRad, intVRPToTgt)

    End Sub

    Private Sub OA1()
        Dim BrgRad As Double
        BrgRad = intAttackBearingDeg * C.DTR
        ' OA1 lies on the attack bearing, at bomb range from the target.
        dblOA1.Y = NewPos_N(decOrig_TGT.Y, decOrig_TGT.X, BrgRad, intBombRange)
        dblOA1.X = NewPos_E(decOrig_TGT.Y, decOrig_TGT.X, BrgRad, intBombRange)

    End Sub

    Private Sub OA2()
        Dim BrgRad As Double
        BrgRad = intAttackHeadingDeg * C.DTR
        ' OA2 uses the attack heading, the opposite direction to OA1, at the aim-off distance,
        ' which may be negative.
        dblOA2.Y = NewPos_N(decOrig_TGT.Y, decOrig_TGT.X, BrgRad, intAimOffDist)
        dblOA2.X = NewPos_E(decOrig_TGT.Y, decOrig_TGT.X, BrgRad, intAimOffDist)

    End Sub

    Private Sub TheWheel()
        'This subroutine will provide the distance from the centre of the wheel (the toss point)

        'Slant Range to Target
        intSlantRangeFeet = Math.Sqrt(intVRPPUPToTgt ^ 2 + intVRPPUPelv ^ 2)

        'Slant Range in Nautical miles
        dblSlantRangeNm = intSlantRangeFeet / dblNMtoFeet

        'Setting the values and labels for the theWheel
        lblWheelRad.Text = intVRPPUPToTgt
        lblSlantRangeFeet.Text = intSlantRangeFeet
        lblSlantRangeNm.Text = Format(dblSlantRangeNm, "#0.0")
        lblWheelElv.Text = intVRPPUPelv

    End Sub

    'Fill the labels with the calculated values
    Private Sub FillLabelsBMS()

        ' Apart from the VRP-PUP line, which shows the bearing here but the heading in
        ' FillLabelsAF, the two fill methods set the same labels. The nm labels use C.FT_TO_NM
        ' rather than the dblVRPnm and dblVRPPUPnm fields.
        lblVRPwp.Text = numWaypoint.Value
        lblVRPbrg.Text = Format(dblVRPBearingDeg, "##0.0")
        lblVRPrng.Text = intVRPToTgt
        ' The VRP row shows the PUP elevation, since no separate VRP elevation is computed.
        lblVRPelv.Text = intVRPPUPelv
        lblVRPnm.Text = Format(intVRPToTgt * C.FT_TO_NM, "#0.0")

        lblVRPPUPwp.Text = numWaypoint.Value
        lblVRPPUPbrg.Text = Format(dblVRPPUPBearingDeg, "##0.0")
        lblVRPPUPrng.Text = intVRPPUPToTgt
        lblVRPPUPelv.Text = intVRPPUPelv
        lblPUPnm.Text = Format(intVRPPUPToTgt * C.FT_TO_NM, "#0.0")

        lblVRPOA1wp.Text = numWaypoint.Value
        lblOA1brg.Text = Format(intAttackBearingDeg, "##0.0")
        lblOA1rng.Text = intBombRange
        lblOA1elv.Text = intReleaseHeight
        lblOA1nm.Text = Format(intBombRange * C.FT_TO_NM, "#0.0")

        lblVRPOA2wp.Text = numWaypoint.Value
        lblOA2brg.Text = Format(intAttackHeadingDeg, "##0.0")
        lblOA2rng.Text = intAimOffDist
        lblOA2elv.Text = 0
        lblOA2nm.Text = Format(intAimOffDist * C.FT_TO_NM, "#0.0")

        ' Ingress altitude is taken as the PUP elevation, which later passes may read.
        intIngressAlt = intVRPPUPelv
        lblAdvIngAltVal.Text = intIngressAlt

    End Sub

    Private Sub FillLabelsAF()

        lblVRPwp.Text = numWaypoint.Value
        lblVRPbrg.Text = Format(dblVRPBearingDeg, "##0.0")
        lblVRPrng.Text = intVRPToTgt
        lblVRPelv.Text = intVRPPUPelv
        lblVRPnm.Text = Format(intVRPToTgt * C.FT_TO_NM, "#0.0")

        lblVRPPUPwp.Text = numWaypoint.Value
        ' Shows the reciprocal heading where FillLabelsBMS shows the bearing.
        lblVRPPUPbrg.Text = Format(dblVRPPUPHeadingDeg, "##0.0")
        lblVRPPUPrng.Text = intVRPPUPToTgt
        lblVRPPUPelv.Text = intVRPPUPelv
        lblPUPnm.Text = Format(intVRPPUPToTgt * C.FT_TO_NM, "#0.0")

        lblVRPOA1wp.Text = numWaypoint.Value
        lblOA1brg.Text = Format(intAttackBearingDeg, "##0.0")
        lblOA1rng.Text = intBombRange
        lblOA1elv.Text = intReleaseHeight
        lblOA1nm.Text = Format(intBombRange * C.FT_TO_NM, "#0.0")

        lblVRPOA2wp.Text = numWaypoint.Value
        lblOA2brg.Text = Format(intAttackHeadingDeg, "##0.0")
        lblOA2rng.Text = intAimOffDist
        lblOA2elv.Text = 0
        lblOA2nm.Text = Format(intAimOffDist * C.FT_TO_NM, "#0.0")

        intIngressAlt = intVRPPUPelv
        lblAdvIngAltVal.Text = intIngressAlt

    End Sub

    Private Sub SightDepression()
        Try
            ' The angle is in thousandths of a radian. E.g. height 5000 and bomb range 5000 give
            ' 0.7854 minus 0.5236 (30°), about 262, so "NO". If both are zero, NaN fails the
            ' Integer conversion and the empty Catch leaves the label unchanged.
            Dim intSightDepression As Integer = (Math.Atan(intReleaseHeight / intBombRange) - dblDiveAngleRad) * 1000
            If intSightDepression >= 260 Then
                lblTargetHUDval.Text = "NO"
                lblTargetHUDval.BackColor = Color.Red
            Else
                lblTargetHUDval.Text = "YES"
                lblTargetHUDval.BackColor = Color.Lime
            End If

        Catch
        End Try
    End Sub

    'Added a variable to hold the modesel value for the ASD radar type.
    Private Sub SaveNavOffsets()
        Dim intModesel As Int32 = 2

        fclsMain.HADBNavOffsets.Modesel = intModesel
        ' The VIP, VIPPUP, OA1_1 and OA2_1 entries all point at the previous waypoint with zero
        ' offsets. Only the entries on the current waypoint carry values.
        fclsMain.HADBNavOffsets.VIP.Stpt = numWaypoint.Value - 1
        fclsMain.HADBNavOffsets.VIP.Bearing = 0
        fclsMain.HADBNavOffsets.VIP.Range = 0
        fclsMain.HADBNavOffsets.VIP.Elv = 0

        fclsMain.HADBNavOffsets.VIPPUP.Stpt = numWaypoint.Value - 1
        fclsMain.HADBNavOffsets.VIPPUP.Bearing = 0
        fclsMain.HADBNavOffsets.VIPPUP.Range = 0
        fclsMain.HADBNavOffsets.VIPPUP.Elv = 0

        fclsMain.HADBNavOffsets.VRP.Stpt = numWaypoint.Value
        ' These values are parsed back from label text, so a FillLabels method must have run. The
        ' bearings keep their one-decimal formatting.
        fclsMain.HADBNavOffsets.VRP.Bearing = lblVRPbrg.Text
        fclsMain.HADBNavOffsets.VRP.Range = lblVRPrng.Text
        fclsMain.HADBNavOffsets.VRP.Elv = lblVRPelv.Text

        fclsMain.HADBNavOffsets.VRPPUP.Stpt = numWaypoint.Value
        fclsMain.HADBNavOffsets.VRPPUP.Bearing = lblVRPPUPbrg.Text
        fclsMain.HADBNavOffsets.VRPPUP.Range = lblVRPPUPrng.Text
        fclsMain.HADBNavOffsets.VRPPUP.Elv = lblVRPPUPelv.Text

        fclsMain.HADBNavOffsets.OA1_1.Stpt = numWaypoint.Value - 1
        fclsMain.HADBNavOffsets.OA1_1.Bearing = 0
        fclsMain.HADBNavOffsets.OA1_1.Range = 0
        fclsMain.HADBNavOffsets.OA1_1.Elv = 0

        fclsMain.HADBNavOffsets.OA2_1.Stpt = numWaypoint.Value - 1
        fclsMain.HADBNavOffsets.OA2_1.Bearing = 0
        fclsMain.HADBNavOffsets.OA2_1.Range = 0
        fclsMain.HADBNavOffsets.OA2_1.Elv = 0

        fclsMain.HADBNavOffsets.OA1_2.Stpt = numWaypoint.Value
        fclsMain.HADBNavOffsets.OA1_2.Bearing = lblOA1brg.Text
        fclsMain.HADBNavOffsets.OA1_2.Range = lblOA1rng.Text
        fclsMain.HADBNavOffsets.OA1_2.Elv = lblOA1elv.Text

        fclsMain.HADBNavOffsets.OA2_2.Stpt = numWaypoint.Value
        fclsMain.HADBNavOffsets.OA2_2.Bearing = lblOA2brg.Text
        fclsMain.HADBNavOffsets.OA2_2.Range = lblOA2rng.Text
        fclsMain.HADBNavOffsets.OA2_2.Elv = lblOA2elv.Text

        ' Called only after every offset is stored, so it sees the complete set.
        fclsMain.cntDTC.Profiles()
    End Sub

    Private Sub WriteTextFile()

        Dim fName As String = ProgramPath & "\HADB.txt"

        Try
            ' Create or overwrite the file. 
            Using fs As System.IO.StreamWriter = System.IO.File.CreateText(fName)
                fs.Write(strDocument)

                'Flush the filestream
                fs.Flush()
                'Close the filestream
                fs.Close()
            End Using
        Catch Excep As Exception
            ' Let the user know what went wrong.
            MsgBox("File could not be created or written to." & vbNewLine & "Please verify that the fName is correct, and that you have write permissions for the desired directory." & vbNewLine & vbNewLine & "Exception: " & Excep.Message)
        End Try


    End Sub

End Class
