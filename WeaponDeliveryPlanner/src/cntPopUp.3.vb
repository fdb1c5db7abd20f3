' Drives a pop-up attack planning panel: toggle routines switch the reference point (VIP or VRP),
' profile type and bomb drag, update the visible panels and labels, and then call
' ProgramFlow(False). The calculation routines share class-level fields, so each one reads values
' that an earlier one stored. GetTAS fills intTAS and Bombrange fills intBombRange, which
' BasicValues then needs. BasicValues produces the angle-off, turn radius and distances that
' Extrapoint and OA_Points use, and FixedPoints projects the finished bearings and ranges from the
' target into map points. Bearing turns two north/east coordinate pairs into a compass bearing in
' radians.
Partial Public Class cntPopUp
    Inherits UserControl

#Region "Reference Button"
    ''' <summary>
    ''' Applies the current blnRef choice to the panels and to the DED labels. When blnDoVIP is
    ''' False there is no VIP to centre on, so the VRP layout is forced.
    ''' </summary>
    Public Sub Ref()

        Me.Cursor = Cursors.WaitCursor

        'Checks if VIP or VRP is the center of this routine.  True is VIP
        'Before VIP is checked, verify there is a VIP location

        If Not blnDoVIP Then

            ' Setting blnRef here means the VRP branch below always runs when VIP is unavailable,
            ' whatever value the caller left in blnRef.
            blnRef = False

            pnlBlocked_1.Visible = True
            pnlBlocked_3.Visible = True

        Else

            pnlBlocked_1.Visible = False
            pnlBlocked_3.Visible = False


        End If

        'Begin VIP vs VRP Checking
        If blnRef Then

            'VIP is Checked
            pnlRefUp.Visible = True
            pnlRefDown.Visible = False

            pnlDED_Ref_Up.Visible = True
            pnlDED_Ref_Down.Visible = False


            ' In VIP mode the VRP-to-PUP distance controls and their caption are hidden and the
            ' label is emptied; the VRP branch restores them.
            lblVRPtoPUPdist.Text = ""

            trbVrpToPup.Visible = False
            lblVrpToPupVal.Visible = False

            lblVIPtoPUPnm.Visible = False


            ' The DED captions name the reference point and the direction of each leg, so the two
            ' modes swap both the point name and the word order.
            lblDEDvip_1.Text = "VIP-TO-TGT"
            lblDEDvip_2.Text = "VIP"

            lblDEDpup_1.Text = "VIP-TO-PUP"
            lblDEDpup_2.Text = "VIP"

        ElseIf Not blnRef Then

            'VRP is Checked
            pnlRefDown.Visible = True
            pnlRefUp.Visible = False

            pnlDED_Ref_Down.Visible = True
            pnlDED_Ref_Up.Visible = False

            lblVRPtoPUPdist.Text = "VRP to PUP dist"


            trbVrpToPup.Visible = True
            lblVrpToPupVal.Visible = True

            lblVIPtoPUPnm.Visible = True

            lblDEDvip_1.Text = "TGT-TO-VRP"
            lblDEDvip_2.Text = "VRP"

            lblDEDpup_1.Text = "TGT-TO-PUP"
            lblDEDpup_2.Text = "VRP"


        End If

        ' Recalculation is handed to ProgramFlow only after all the panels and captions match the
        ' new mode.
        ProgramFlow(False)

        Me.Cursor = Cursors.Arrow

    End Sub
#End Region


#Region "Profile Button"
    ''' <summary>
    ''' Mirrors blnProfile (True is Type 1) onto two pairs of up/down panels and records the
    ''' matching label in strProfile for the rest of the calculation.
    ''' </summary>
    Private Sub Profile()

        Me.Cursor = Cursors.WaitCursor

        ' blnProfile is the check.  True is Type 1
        If blnProfile Then

            'Type 1
            pnlProfile_Up.Visible = True
            pnlProfile_Down.Visible = False
            pnlProfile2_Up.Visible = True
            pnlProfile2_Down.Visible = False

            strProfile = "Type 1"

        ElseIf Not blnProfile Then

            'Type 2
            pnlProfile_Down.Visible = True
            pnlProfile_Up.Visible = False
            pnlProfile2_Down.Visible = True
            pnlProfile2_Up.Visible = False

            strProfile = "Type 2"

        Else

            'This shouldn't ever occur
            pnlProfile_Down.Visible = True
            pnlProfile_Up.Visible = False
            pnlProfile2_Down.Visible = True
            pnlProfile2_Up.Visible = False
            blnProfile = False

            strProfile = "Type 2"

        End If

        ProgramFlow(False)

        Me.Cursor = Cursors.Arrow

    End Sub
#End Region

#Region "Bomb Button"
    ''' <summary>
    ''' Mirrors blnBomb (True is Low Drag) onto the bomb panels and stores the text in strBomb,
    ''' which Bombrange later maps to the ballistics type.
    ''' </summary>
    Private Sub Bombtype()


        Me.Cursor = Cursors.WaitCursor

        If blnBomb Then

            'Low Drag
            pnlBomb_Up.Visible = True
            pnlBomb_Down.Visible = False

            strBomb = "Low Drag"

        ElseIf Not blnBomb Then

            'High Drag
            pnlBomb_Down.Visible = True
            pnlBomb_Up.Visible = False

            strBomb = "High Drag"

        End If

        ProgramFlow(False)

        Me.Cursor = Cursors.Arrow

    End Sub
#End Region

#Region "Images"

#Region "Profile Images"
    ''' <summary>
    ''' Selects the profile picture from four choices: VIP or VRP (blnRef), right or left turn
    ''' (blnTurn), Type 1 or Type 2 (blnProfile), and whether OA2 is in use. That gives 16 file
    ''' paths under ProgramPath\Pictures.
    ''' </summary>
    Private Sub ProfileSwitch()

        Dim blnLookingRight As Boolean = True
        Dim strPic As String = ""

        'VIP is checked
        If blnRef Then

            If blnTurn Then

                'Looking Right
                'Type 1
                If blnProfile Then

                    ' Only Unchecked picks the plain image, so an Indeterminate state of chbOA2
                    ' gets the OA2 variant.
                    If chbOA2.CheckState = CheckState.Unchecked Then
                        strPic = ProgramPath & "\Pictures\PopUp_VIP_Type1_Right.jpg"
                    Else
                        strPic = ProgramPath & "\Pictures\PopUp_VIPOA2_Type1_Right.jpg"
                    End If

                Else
                    'Type 2
                    If chbOA2.CheckState = CheckState.Unchecked Then
                        strPic = ProgramPath & "\Pictures\PopUp_VIP_Type2_Right.jpg"
                    Else
                        strPic = ProgramPath & "\Pictures\PopUp_VIPOA2_Type2_Right.jpg"
                    End If
                End If

                'Looking Left
            Else
                ' Not blnTurn

                If blnProfile Then
                    'Type 1
                    If chbOA2.CheckState = CheckState.Unchecked Then
                        strPic = ProgramPath & "\Pictures\PopUp_VIP_Type1_Left.jpg"
                    Else
                        strPic = ProgramPath & "\Pictures\PopUp_VIPOA2_Type1_Left.jpg"
                    End If
                Else
                    'Type 2
                    If chbOA2.CheckState = CheckState.Unchecked Then
                        strPic = ProgramPath & "\Pictures\PopUp_VIP_Type2_Left.jpg"
                    Else
                        strPic = ProgramPath & "\Pictures\PopUp_VIPOA2_Type2_Left.jpg"
                    End If
                End If


            End If

            'VRp is checked
        ElseIf Not blnRef Then

            If blnTurn Then

                'Looking Right
                'Type 1
                If blnProfile Then
                    If chbOA2.CheckState = CheckState.Unchecked Then
                        strPic = ProgramPath & "\Pictures\PopUp_VRP_Type1_Right.jpg"
                    Else
                        strPic = ProgramPath & "\Pictures\PopUp_VRPOA2_Type1_Right.jpg"
                    End If
                Else
                    'Type 2
                    If chbOA2.CheckState = CheckState.Unchecked Then
                        strPic = ProgramPath & "\Pictures\PopUp_VRP_Type2_Right.jpg"
                    Else
                        strPic = ProgramPath & "\Pictures\PopUp_VRPOA2_Type2_Right.jpg"
                    End If
                End If

                'Looking Left
            Else
                ' Not blnTurn

                If blnProfile Then
                    'Type 1
                    If chbOA2.CheckState = CheckState.Unchecked Then
                        strPic = ProgramPath & "\Pictures\PopUp_VRP_Type1_Left.jpg"
                    Else
                        strPic = ProgramPath & "\Pictures\PopUp_VRPOA2_Type1_Left.jpg"
                    End If
                Else
                    'Type 2
                    If chbOA2.CheckState = CheckState.Unchecked Then
                        strPic = ProgramPath & "\Pictures\PopUp_VRP_Type2_Left.jpg"
                    Else
                        strPic = ProgramPath & "\Pictures\PopUp_VRPOA2_Type2_Left.jpg"
                    End If
                End If


            End If
        End If

        Try
            ' The picture is built from an in-memory copy of the file bytes rather than from the
            ' path itself. If the file is missing or unreadable, the catch shows the error and the
            ' previous image stays in place.
            picProfile.Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(strPic)))
            picProfile.BackgroundImageLayout = ImageLayout.Stretch
        Catch ex As Exception
            MessageBox.Show("An error has occurred with loading the correct picture! Error: " & ex.Message, "PopUp", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
#End Region

#End Region

#Region "Track Bar Changes"

    ''' <summary>
    ''' Sets the release-height trackbar range from the dive angle and brings the trackbar value
    ''' inside it. The trackbar works in hundreds of feet, while intReleaseHeight is in feet.
    ''' </summary>
    Private Sub TrackBarReleaseHeight()

        'In this routine there are two major variable points: ChangeReleaseHeight() and trbReleaseHeight.  This will adjust the 
        'min and max values for the trackbar based on dive angle

        Select Case intDiveAngleDeg

            ' Only the listed dive angles change the limits. Any other value of intDiveAngleDeg
            ' keeps the previous Minimum and Maximum.
            Case 10

                trbReleaseHeight.Minimum = 3
                trbReleaseHeight.Maximum = 40


            Case 15

                trbReleaseHeight.Minimum = 3
                trbReleaseHeight.Maximum = 50

            Case 20

                trbReleaseHeight.Minimum = 5
                trbReleaseHeight.Maximum = 50

            Case 25

                trbReleaseHeight.Minimum = 10
                trbReleaseHeight.Maximum = 50

            Case 30

                trbReleaseHeight.Minimum = 20
                trbReleaseHeight.Maximum = 80

            Case 35

                trbReleaseHeight.Minimum = 20
                trbReleaseHeight.Maximum = 80

            Case 40

                trbReleaseHeight.Minimum = 30
                trbReleaseHeight.Maximum = 80

            Case 45

                trbReleaseHeight.Minimum = 40
                trbReleaseHeight.Maximum = 100

        End Select

        ' An out-of-range value is pulled to the nearest limit. For example, at a 20-degree dive
        ' the range is 5 to 50, so a value of 3 becomes 5.
        If trbReleaseHeight.Value < trbReleaseHeight.Minimum Then

            trbReleaseHeight.Value = trbReleaseHeight.Minimum

        ElseIf trbReleaseHeight.Value > trbReleaseHeight.Maximum Then

            trbReleaseHeight.Value = trbReleaseHeight.Maximum

        Else 'trbReleaseHeight.Value is OK

            ' When the trackbar value is already inside the range, it is resynced from
            ' intReleaseHeight. For example, 2500 ft gives 25, which lies within 5 to 50 and is
            ' used. 6000 ft gives 60, which does not fit, so the value falls back to Minimum.
            If intReleaseHeight / 100 >= trbReleaseHeight.Minimum And intReleaseHeight / 100 <= trbReleaseHeight.Maximum Then

                trbReleaseHeight.Value = intReleaseHeight / 100

            Else

                trbReleaseHeight.Value = trbReleaseHeight.Minimum

            End If


        End If

        ' ChangeReleaseHeight runs last, so it sees the clamped trackbar value.
        ChangeReleaseHeight()

    End Sub

    ''' <summary>
    ''' Limits the tracking-time trackbar according to intReleaseHeight and brings its value inside
    ''' that limit. Minimum is never changed here.
    ''' </summary>
    Private Sub TrackingTimeBox()

        'This is the extra check that is used whenever the Release Height value is changed.  This may be redundant

        'Exists to set trbTrackingTime.Minimum and trbTrackingTime.Maximum

        Select Case intReleaseHeight

            ' Heights below 5000 ft allow up to 10; from 5000 ft upward the maximum is 5. For
            ' example, at 6000 ft a current value of 8 is clamped to 5.
            Case Is < 5000
                'Min stays at 1
                trbTrackingTime.Maximum = 10

            Case Is >= 5000
                'Min stays at 1
                trbTrackingTime.Maximum = 5

        End Select

        ' ChangeTrackingTime runs once against the new maximum and again at the end, after the
        ' value has been clamped or resynced from intTrackingTime.
        ChangeTrackingTime()

        If trbTrackingTime.Value < trbTrackingTime.Minimum Then

            trbTrackingTime.Value = trbTrackingTime.Minimum

        ElseIf trbTrackingTime.Value > trbTrackingTime.Maximum Then

            trbTrackingTime.Value = trbTrackingTime.Maximum

        Else

            ' If the value is in range, it is replaced by intTrackingTime when that also fits, and
            ' otherwise by Minimum.
            If intTrackingTime >= trbTrackingTime.Minimum And intTrackingTime <= trbTrackingTime.Maximum Then

                trbTrackingTime.Value = intTrackingTime

            Else

                trbTrackingTime.Value = trbTrackingTime.Minimum

            End If

        End If


        ChangeTrackingTime()

    End Sub

#End Region

#Region "STPT"
    ''' <summary>
    ''' Reads the chosen steerpoint from numWaypoint and takes the point before it as the IP, then
    ''' loads the coordinates through Get_Coords.
    ''' </summary>
    Public Sub STPTChange()

        strWaypoint = numWaypoint.Value

        ' For example, steerpoint 5 gives an IP of 4. The arithmetic is done in Double before the
        ' result is stored.
        strIPpoint = CDbl(strWaypoint) - 1

        Get_Coords()

    End Sub
#End Region

#Region "Conversions"

    ''' <summary>
    ''' Converts feet to nautical miles with C.NM_TO_FT, then converts nautical miles to radians of
    ''' arc at one arc-minute per mile. For example, a distance of 60 × C.NM_TO_FT feet gives 60 ×
    ''' 0.00029089 = 0.01745 rad, which is one degree.
    ''' </summary>
    Public Function FeetToRad(ByVal Dist_Feet As Integer) As Double

        Dim dblDist_Rad As Double

        '0.0002908882086657216 = pi / (180 * 60)
        dblDist_Rad = 0.0002908882086657216 * (Dist_Feet / C.NM_TO_FT)

        Return dblDist_Rad

    End Function


    ''' <summary>
    ''' Inverse of FeetToRad: radians are turned into arc-minutes, then into nautical miles and then
    ''' into feet. The Integer result is rounded to whole feet.
    ''' </summary>
    Public Function RadToFeet(ByVal Dist_Rad As Double) As Integer

        Dim intTgtDist_Feet As Integer
        '3437.7467707849396 = (180 * 60) / pi 

        intTgtDist_Feet = 3437.7467707849396 * Dist_Rad * C.NM_TO_FT

        Return intTgtDist_Feet

    End Function

#End Region

#Region "Get_TAS"

    ''' <summary>
    ''' Only after loading has finished, asks cntPerformance for the true airspeed at intCAS and the
    ''' release height. The result is stored in intTAS and shown on lblTASval, and the later
    ''' routines read it from there.
    ''' </summary>
    Private Sub GetTAS()


        If blnLoadedFlag Then
            Dim clsTAS As New cntPerformance

            intTAS = clsTAS.TAS(intCAS, intReleaseHeight)

            clsTAS = Nothing

            lblTASval.Text = intTAS

        End If


    End Sub

#End Region

#Region "Bomb Range"

    ''' <summary>
    ''' Gets the bomb range and time of flight from clsBallistics for the current dive angle, true
    ''' airspeed, release height and drag type. It stores the range in intBombRange, which
    ''' BasicValues and SightDepression use.
    ''' </summary>
    Private Sub Bombrange()

        Dim intBombRangeFt As Integer
        Dim intElevAngle As Integer
        Dim intClimbAngleFt As Integer
        Dim dblTOF As Double

        ' The dive angle is passed as a negative elevation. For example, a 30-degree dive becomes
        ' -30.
        intElevAngle = intDiveAngleDeg * -1

        ' Despite its name, this local holds the release height in feet, and that is what the
        ' ballistics call receives.
        intClimbAngleFt = intReleaseHeight

        If blnLoadedFlag Then

            ' strBomb is mapped to the short type name. Any text other than the two known values
            ' is treated as "Low".
            If strBomb = "Low Drag" Then

                strBombtype = "Low"

            ElseIf strBomb = "High Drag" Then

                strBombtype = "High"

            Else

                strBombtype = "Low"

            End If

            Dim clsBomb As New clsBallistics

            ' TOF is read from the same instance right after Bombrange, so it belongs to this
            ' calculation.
            intBombRangeFt = clsBomb.Bombrange(intElevAngle, intTAS, intClimbAngleFt, strBombtype)

            dblTOF = clsBomb.TOF

            clsBomb = Nothing

            intBombRange = intBombRangeFt

            lblBombTime.Text = dblTOF

        End If

    End Sub

#End Region

#Region "Ground Speed Basic Values"
    ''' <summary>
    ''' Core geometry, computed only once loading has finished. It uses the current values of
    ''' intTAS, intBombRange, dive angle, release height, tracking time and pulling Gs. It stores
    ''' the climb angle, angle-off, pull-down altitude, aim-off distance, turn radius,
    ''' attack-to-target distance, offset angle and pull-down heading/bearing, which the later
    ''' routines read.
    ''' </summary>
    Private Sub BasicValues()

        If blnLoadedFlag Then

            ' Ground speed is the horizontal part of TAS. For example, 450 at a 30-degree dive
            ' (0.5236 rad) gives 450 × 0.866 = 389.7, stored as 390.
            intGroundSpeed = intTAS * Math.Cos(dblDiveAngleRad)

            lblGsVal.Text = intGroundSpeed

            lblSpeedExpl.Text = "(at " & intReleaseHeight & "' and dive angle " & intDiveAngleDeg & ")"

            ' MAP distance is ground speed × 1.69 × tracking time, plus the bomb range. For
            ' example, 390 × 1.69 × 3 = 1977 before the bomb range is added.
            intMAP = intGroundSpeed * 1.69 * intTrackingTime
            intMAP += intBombRange

            ' A zero dive angle is replaced by 1 rad so that the tangent below is not zero. The
            ' replacement stays in the shared field.
            If dblDiveAngleRad = 0 Then dblDiveAngleRad = 1
            ' Aim-off distance is the horizontal distance from release height down the dive line,
            ' less the bomb range. For example, 3000 / tan(30°) = 5196, minus the bomb range.
            intAimOffDist = (intReleaseHeight / Math.Tan(dblDiveAngleRad)) - intBombRange

            Dim intAtttoPullDistFt As Integer
            Dim intAtttoTgtAltFt As Integer

            ' The altitude lost while tracking uses the vertical part of TAS. Adding the release
            ' height and TargetElv gives the attack-start altitude above the datum.
            intAtttoPullDistFt = intTAS * Math.Sin(dblDiveAngleRad) * 1.69 * intTrackingTime

            intAtttoTgtAltFt = intReleaseHeight + intAtttoPullDistFt

            intAtttoTgtAltFt += TargetElv

            Dim intClimbToPullExtraDist As Integer
            Dim intPullDownAltFt As Integer
            Dim intClimbDistFt As Integer

            'Climb Angle
            Select Case intDiveAngleDeg

                ' The climb angle is the dive angle plus 5 up to 15 degrees and plus 10 above
                ' that. For example, a 30-degree dive gives 40.
                Case Is <= 15

                    intClimbAngleDeg = Math.Abs(intDiveAngleDeg) + 5

                Case Is > 15

                    intClimbAngleDeg = Math.Abs(intDiveAngleDeg) + 10

            End Select

            lblClimbAngleVal.Text = intClimbAngleDeg

            dblClimbAngleRad = C.DTR * intClimbAngleDeg

            'Angle off
            dblAngleOffDeg = 2 * intClimbAngleDeg

            ' Angle-off is twice the climb angle. For example, a 40-degree climb gives 80.0
            ' degrees, which is also stored in radians for the trigonometry below.
            lblAngleOffVal.Text = Format(dblAngleOffDeg, "##0.0")

            dblAngleOffRad = C.DTR * dblAngleOffDeg


            ' At 4 G or less each degree counts 50 ft; above 4 G it counts 37.5 ft. For example, a
            ' 30-degree dive and 40-degree climb at 4 G give the attack altitude + 1500 for
            ' intPullDownAltFt, and then intPullDownAlt = that - 2000, which is 500 below the
            ' attack altitude.
            Select Case dblPullingGs
                Case Is <= 4
                    intPullDownAltFt = intAtttoTgtAltFt + (intDiveAngleDeg * 50)
                    intPullDownAlt = intPullDownAltFt - (intClimbAngleDeg * 50)
                Case Is > 4
                    intPullDownAltFt = intAtttoTgtAltFt + (intDiveAngleDeg * 37.5)
                    intPullDownAlt = intPullDownAltFt - (intClimbAngleDeg * 37.5)
            End Select

            lblPulldownAltVal.Text = intPullDownAlt

            lblAODval.Text = intAimOffDist


            'PullDown - To - Extra Dist
            'NOTE: This is the new Pulldown point,
            intClimbDistFt = ((intPullDownAltFt - (intIngressAlt)) * 60) / (intClimbAngleDeg)

            'Pulldown to PDP straight line
            intClimbToPullExtraDist = Math.Tan(dblClimbAngleRad) * (intPullDownAltFt - (intIngressAlt))


            ' A zero dive angle is treated as 10 for the table below, and the change stays in the
            ' shared field.
            If intDiveAngleDeg = 0 Then intDiveAngleDeg = 10

            Dim dblPullGs As Double

            ' Looks up a table value from the dive-angle band and, in some bands, the release
            ' height. Combinations that match no case leave dblPullGs at 0. Examples are release
            ' heights from 1200 to 1499 ft in the 10 to 14 band, and dive angles below 10.
            Select Case intDiveAngleDeg

                Case 10 To 14

                    Select Case intReleaseHeight

                        Case Is < 1200
                            dblPullGs = 15

                        Case 1500 To 2000
                            dblPullGs = 14

                        Case Is > 2000
                            dblPullGs = 13

                    End Select

                Case 15 To 19

                    Select Case intReleaseHeight

                        Case Is < 2000
                            dblPullGs = 17

                        Case 2000 To 3000
                            dblPullGs = 17

                        Case Is > 3000
                            dblPullGs = 18

                    End Select

                Case 20 To 24

                    dblPullGs = 26

                Case 25 To 29

                    Select Case intReleaseHeight

                        Case Is <= 3000

                            dblPullGs = 29

                        Case Is > 3000

                            dblPullGs = 29


                    End Select

                Case 30 To 34

                    Select Case intReleaseHeight

                        Case Is <= 5000
                            dblPullGs = 32

                        Case Is > 5000
                            dblPullGs = 32

                    End Select

                Case 35 To 39

                    Select Case intReleaseHeight

                        Case Is < 6000
                            dblPullGs = 34

                        Case Is >= 6000
                            dblPullGs = 34

                    End Select


                Case 40 To 44

                    Select Case intReleaseHeight

                        Case Is < 5000
                            dblPullGs = 36

                        Case Is >= 5000
                            dblPullGs = 36

                    End Select

                Case Is >= 45

                    Select Case intReleaseHeight

                        Case Is <= 4000
                            dblPullGs = 37

                        Case Is > 4000
                            dblPullGs = 37

                    End Select


            End Select

            Dim dblPullingTo As Double

            ' The table value is converted as degrees to radians, and its arctangent is used below
            ' as a multiplier on the turn radii.
            dblPullingTo = C.DTR * dblPullGs

            Dim intTurnDist As Integer
            Dim intCAS_TurnDist As Integer
            Dim intPullToClimbExtraDist As Integer
            Dim intActionToExtraDist As Integer
            Dim intClimbAnglePullDistance As Integer


            'PullDown - To - OA (PDP to Extra
            intTurnRadius = ((intTAS * 1.69F) ^ 2) / (dblPullingGs * 32.2F)

            ' Turn radius is (speed × 1.69)² / (dblPullingGs × 32.2), computed once from TAS and
            ' once from CAS. For example, TAS 450 at 4 G gives 760.5² / 128.8 ≈ 4490 ft.
            intCAS_TurnDist = ((intCAS * 1.69F) ^ 2) / (dblPullingGs * 32.2F)

            'Tactics turn
            intTurnDist = Math.Atan(dblPullingTo) * intTurnRadius

            'Perf turn
            intPullToClimbExtraDist = Math.Atan(dblPullingTo) * intCAS_TurnDist

            'Perf turn
            intActionToExtraDist = Math.Tan(dblClimbAngleRad) * intTurnRadius

            'Perf Dist
            intClimbAnglePullDistance = Math.Sin(dblClimbAngleRad) * intActionToExtraDist

            Dim intAttToTgtTurnDist As Integer
            Dim intMAP_Extra As Integer

            'MaxTurn test
            Select Case dblAngleOffDeg

                ' Below 90 degrees the turn distance is atan(angle-off in rad) × radius; from 90
                ' degrees up, the full radius is used. For example, 80 degrees is 1.396 rad, atan
                ' gives 0.949, and 0.949 × 4490 ≈ 4262 ft.
                Case Is < 90

                    intAttToTgtTurnDist = Math.Atan(dblAngleOffRad) * intTurnRadius

                Case Else

                    intAttToTgtTurnDist = intTurnRadius

            End Select

            ' The attack-to-target distance is the MAP distance plus that turn distance.
            ' Extrapoint and the law-of-cosines step below both use it.
            intMAP_Extra = intMAP + intAttToTgtTurnDist

            intAtttoTgtDist = intMAP_Extra

            Dim dblTime As Double
            Dim intDist As Integer
            Dim dblAtttoExtra As Double

            dblTime = 0.5
            ' TAS × feet per nautical mile / 3600 gives feet per second, and dblTime turns that
            ' into the distance covered in half a second.
            intDist = intTAS * C.NM_TO_FT / 3600 * dblTime

            ' The PUP-to-PDP distance adds the tactics turn, the half-second run and the straight
            ' climb leg. The climb leg is tan(climb angle) × (pull-down altitude - ingress
            ' altitude).
            intPupToPDP = intTurnDist + intDist + intClimbToPullExtraDist

            Dim intattToExtraDist_real As Integer

            intattToExtraDist_real = intPupToPDP + intAttToTgtTurnDist

            ' The triangle's included angle between the attack-to-target and attack-to-extra sides
            ' is 180 minus angle-off. For example, an angle-off of 80 gives 100 degrees.
            dblAtttoExtra = C.DTR * (180 - dblAngleOffDeg)

            Dim dblIntAttoTgtDistM As Integer
            Dim intTurnDistM As Integer
            Dim intAtttoExtraDistM As Integer
            Dim intAttToTgtTurnDistM As Integer
            Dim dblSumSquares As Double
            Dim dblCosTerm As Double
            Dim dblActionToTgtM As Double


            ' The sides are converted to meters and stored as Integers, so each side is rounded to
            ' whole meters before the trigonometry.
            dblIntAttoTgtDistM = intAtttoTgtDist / C.FEET_PER_METER
            intTurnDistM = intTurnDist / C.FEET_PER_METER
            intAttToTgtTurnDistM = intAttToTgtTurnDist / C.FEET_PER_METER
            intAtttoExtraDistM = intattToExtraDist_real / C.FEET_PER_METER

            ' Law of cosines for the side opposite the included angle. For example, sides of 3000
            ' m and 2000 m at 100 degrees: 9e6 + 4e6 - 2 × 3000 × 2000 × (-0.1736) ≈ 15.08e6, so
            ' the side is about 3884 m.
            dblSumSquares = (dblIntAttoTgtDistM ^ 2) + (intAtttoExtraDistM ^ 2)
            dblCosTerm = (2 * dblIntAttoTgtDistM * intAtttoExtraDistM) * Math.Cos(dblAtttoExtra)
            dblActionToTgtM = Math.Sqrt(dblSumSquares - dblCosTerm)

            intActionToTgt = dblActionToTgtM * C.FEET_PER_METER

            Dim dblOffsetAngleDegrees As Double
            Dim dblInvCosArgument As Double

            ' The inverse law of cosines gives the angle opposite the attack-to-target side, in
            ' degrees. Its radian form is kept for later use.
            dblInvCosArgument = ((dblActionToTgtM ^ 2) + (intAtttoExtraDistM ^ 2) - (dblIntAttoTgtDistM ^ 2)) / (2 * dblActionToTgtM * intAtttoExtraDistM)
            dblOffsetAngleDegrees = C.RTD * Math.Acos(dblInvCosArgument)
            dblOffsetAngleDeg = dblOffsetAngleDegrees
            dblOffsetAngleRad = C.DTR * dblOffsetAngleDeg

            lblOffsetAngleVal.Text = Format(dblOffsetAngleDeg, "##0.0")

            'Check which way we'll be turning
            If blnTurn Then

                'Looking at attack heading reduce by dblAngleOffDeg
                dblPullHeading = intAttackHeadingDeg - dblAngleOffDeg

                'Check if dblPullHeading is less than 0
                Select Case dblPullHeading
                    ' A right turn (blnTurn) subtracts angle-off from the attack heading, and a
                    ' left turn adds it. A single wrap is enough because the heading is assumed to
                    ' lie within one turn. For example, 20 - 80 = -60 becomes 300.
                    Case Is < 0
                        dblPullHeading = dblPullHeading + 360.0#
                    Case Is >= 360
                        dblPullHeading = dblPullHeading - 360.0#
                End Select

            ElseIf Not blnTurn Then

                'When looking at attack heading, ADD the angleoffdeg
                dblPullHeading = intAttackHeadingDeg + dblAngleOffDeg

                ' The same single wrap into 0 to 360 is applied for the left-turn sum. For
                ' example, 320 + 80 = 400 becomes 40.
                Select Case dblPullHeading
                    Case Is < 0
                        dblPullHeading = dblPullHeading + 360.0#
                    Case Is >= 360
                        dblPullHeading = dblPullHeading - 360.0#
                End Select


            End If

            'Show the correct heading
            lblPullHeadingVal.Text = Format(dblPullHeading, "##0.0")

            'PullDown heading to bearing
            dblPullBrg = (dblPullHeading - 180.0#)

            ' The pull-down bearing is the reciprocal of the heading, so the value points back
            ' from the target. For example, a heading of 300 gives a bearing of 120.
            Select Case dblPullBrg
                Case Is < 0
                    dblPullBrg = dblPullBrg + 360.0#
                Case Is >= 360
                    dblPullBrg = dblPullBrg - 360.0#
            End Select

        End If

    End Sub

#End Region

#Region "Sight Depression"

    ''' <summary>
    ''' Converts the angle between the line of sight to the release point and the dive line into
    ''' milliradians, and shows on lblTargetHUDval whether the target stays in the HUD.
    ''' </summary>
    Private Sub SightDepression()

        Try

            Dim intSightDepression As Integer

            ' For example, a release height of 3000 and a bomb range of 5000 give atan(0.6) =
            ' 0.5404. Subtracting a 30-degree dive (0.5236) leaves 0.0168, which is 17 mils.
            intSightDepression = (Math.Atan(intReleaseHeight / intBombRange) - dblDiveAngleRad) * 1000

            Select Case intSightDepression

                ' At 260 mils or more the answer is NO on red, and otherwise YES on lime. If both
                ' inputs are zero the ratio is NaN, the Integer conversion throws, and the empty
                ' Catch leaves the label unchanged.
                Case Is >= 260

                    lblTargetHUDval.Text = "NO"

                    lblTargetHUDval.BackColor = Color.Red


                Case Else

                    lblTargetHUDval.Text = "YES"

                    lblTargetHUDval.BackColor = Color.Lime

            End Select

        Catch
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Finds the extra-point heading and bearing from the attack heading and angle-off. It then
    ''' splits intAtttoTgtDist into the extra-to-target and attack-to-extra legs that OA_Points
    ''' needs.
    ''' </summary>
    Private Sub Extrapoint()

        ' This local is always True, so a right turn always takes the addition branch.
        Dim blnLookingRight As Boolean = True

        Dim dblTurnAngleDeg As Double

        'Value used to move from the pulldown heading to extra point
        dblTurnAngleDeg = 90.0 - dblAngleOffDeg

        If blnTurn Then

            'When looking right
            If blnLookingRight Then

                'Looking right then the Extra point heading is the attack heading plus the turn angle
                dblExtraHedDeg = intAttackHeadingDeg + dblTurnAngleDeg

            End If

        Else

            'Else looking left
            dblExtraHedDeg = intAttackHeadingDeg - dblTurnAngleDeg

        End If


        'Bring the heading back into the 0 to 360 range
        Select Case dblExtraHedDeg
            ' The turn angle is 90 - angle-off. For example, an attack heading of 20 with an
            ' angle-off of 80 gives a turn angle of 10 and an extra heading of 30 to the right or
            ' 10 to the left, wrapped once into 0 to 360.
            Case Is >= 360.0#
                dblExtraHedDeg = dblExtraHedDeg - 360.0#
            Case Is < 0.0#
                dblExtraHedDeg = dblExtraHedDeg + 360.0#
        End Select


        'OA1
        'Extra point heading to bearing
        dblExtraBrgDeg = dblExtraHedDeg - 180.0#

        ' The extra-point bearing is the reciprocal of its heading. For example, a heading of 30
        ' gives a bearing of 210.
        Select Case dblExtraBrgDeg
            Case Is < 0.0#
                dblExtraBrgDeg = dblExtraBrgDeg + 360.0#
            Case Is >= 360.0#
                dblExtraBrgDeg = dblExtraBrgDeg - 360.0#
        End Select


        'PullDown point to Tgt (Tgt to extra)

        Select Case dblAngleOffDeg

            ' In every case the extra-to-target leg equals sin(angle-off) × attack-to-target
            ' distance, because sin 90 is 1. For example, 10000 ft at 80 degrees gives 9848.
            Case Is < 90

                intExtraToTgt = Math.Sin(dblAngleOffRad) * intAtttoTgtDist

            Case 90

                ' The attack-to-extra leg, computed next, is the remaining side of the right
                ' triangle. For example, sqrt(10000² - 9848²) ≈ 1736.
                intExtraToTgt = intAtttoTgtDist

            Case Is > 90.0#

                intExtraToTgt = Math.Sin(dblAngleOffRad) * intAtttoTgtDist

        End Select

        'Attack to extra dist
        intAtttoExtraDist = Math.Sqrt((intAtttoTgtDist ^ 2) - (intExtraToTgt ^ 2))

    End Sub

#Region "OA Points"

    ''' <summary>
    ''' Builds the OA1 (pull-down point) and OA2 bearing, heading, range and elevation strings into
    ''' the strVRP_ fields, along with their radian bearings. It then picks the apex bearing between
    ''' the attack bearing and the OA1 bearing for FixedPoints.
    ''' </summary>
    Private Sub OA_Points()

        Dim blnLookingRight As Boolean = True

        Dim strOA1brg As String
        Dim strOA1hdg As String
        Dim sngOA1hdg As Single
        Dim intPullDownToExtraDist As Integer
        ' This local Single hides the class field of the same name, so the offset angle calculated
        ' here never reaches the field set in BasicValues.
        Dim dblOffsetAngleDeg As Single
        Dim strOA1rng As String
        Dim strPullDownElev As String


        Select Case dblAngleOffDeg

            ' The pull-down-to-extra leg uses half the turn radius below 90 degrees, three
            ' quarters at exactly 90, and the full radius above 90, each times sin(angle-off).
            Case Is < 90

                intPullDownToExtraDist = Math.Sin(dblAngleOffRad) * (intTurnRadius / 2)

            Case 90

                intPullDownToExtraDist = Math.Sin(dblAngleOffRad) * (intTurnRadius / 4 * 3)

            Case Is > 90.0#

                intPullDownToExtraDist = Math.Sin(dblAngleOffRad) * intTurnRadius

        End Select


        ' Up to 90 degrees the two legs add. Above 90 the attack-to-extra leg is taken away from
        ' the pull-down leg.
        If dblAngleOffDeg <= 90 Then

            intPDPtoExtraDist = intAtttoExtraDist + intPullDownToExtraDist

        Else

            intPDPtoExtraDist = intPullDownToExtraDist - intAtttoExtraDist

        End If

        ' The offset is atan(PDP-to-extra / extra-to-target) in degrees, rounded to one decimal.
        dblOffsetAngleDeg = Math.Round(CSng(Math.Atan(intPDPtoExtraDist / intExtraToTgt)) * 180 / Math.PI, 1)

        ' The three angle-off cases in each branch give the same result, so only the turn
        ' direction matters: subtract the offset turning right, add it turning left.
        If blnTurn Then
            If blnLookingRight Then

                Select Case dblAngleOffDeg

                    Case Is < 90

                        sngOA1hdg = dblExtraHedDeg - dblOffsetAngleDeg

                    Case 90

                        sngOA1hdg = dblExtraHedDeg - dblOffsetAngleDeg

                    Case Is > 90.0#

                        sngOA1hdg = dblExtraHedDeg - dblOffsetAngleDeg

                End Select

            End If
        Else
            Select Case dblAngleOffDeg

                Case Is < 90

                    sngOA1hdg = dblExtraHedDeg + dblOffsetAngleDeg

                Case 90

                    sngOA1hdg = dblExtraHedDeg + dblOffsetAngleDeg

                Case Is > 90

                    sngOA1hdg = dblExtraHedDeg + dblOffsetAngleDeg

            End Select
        End If


        ' The OA1 heading is wrapped once into 0 to 360. The reciprocal then gives the bearing
        ' from the target, for example 350 + 180 = 530, which becomes 170.
        Select Case sngOA1hdg
            Case Is < 0
                sngOA1hdg = sngOA1hdg + 360
            Case Is >= 360
                sngOA1hdg = sngOA1hdg - 360
        End Select

        'BRAA, find heading to target when the pilot is looking at target
        'so add 180 to the heading when looking at the target
        'OA1 - When the pilot is looking at the target
        dblOA1toTGTbrg = sngOA1hdg + 180

        Select Case dblOA1toTGTbrg

            Case Is < 0.0#

                dblOA1toTGTbrg = dblOA1toTGTbrg + 360.0#

            Case Is >= 360.0#

                dblOA1toTGTbrg = dblOA1toTGTbrg - 360.0#

        End Select

        dblOA1toTGTbrgRad = dblOA1toTGTbrg * C.DTR

        ' The PDP-to-target range is the hypotenuse of the extra-to-target and PDP-to-extra legs.
        intPDPtoTargetDist = Math.Sqrt(intExtraToTgt ^ 2 + intPDPtoExtraDist ^ 2)

        strOA1brg = Format(dblOA1toTGTbrg, "##0.0")
        strOA1hdg = Format(sngOA1hdg, "##0.0")
        strOA1rng = CStr(intPDPtoTargetDist)
        strPullDownElev = CStr(intPullDownAlt)

        ' These strings are the values the rest of the class reads. FixedPoints parses
        ' strVRP_OA2rng back to a number.
        strVRP_OA1brg = strOA1brg
        strVRP_OA1hdg = strOA1hdg
        strVRP_OA1rng = strOA1rng
        strVRP_OA1elv = strPullDownElev

        Dim strPullHeading1 As String = ""
        Dim strPullRng1 As String = ""
        Dim strPullElev As String = ""


        'OA2 heading and distance

        If chbOA2.CheckState = CheckState.Checked Then

            ' With OA2 checked, the second point sits at the aim-off distance along the attack
            ' heading.
            strPullRng1 = CStr(intAimOffDist)
            strPullHeading1 = Format(CDbl(intAttackHeadingDeg), "##0.0")
            strPullElev = CStr(intIngressAlt)

        ElseIf chbOA2.CheckState = CheckState.Unchecked Then

            ' With OA2 unchecked, the second point repeats the OA1 range and bearing. Either way
            ' it uses the ingress altitude.
            strPullRng1 = strOA1rng
            strPullHeading1 = strOA1brg
            strPullElev = CStr(intIngressAlt)

        End If

        strVRP_OA2brg = strPullHeading1
        strVRP_OA2rng = strPullRng1
        strVRP_OA2elv = strPullElev


        ' The OA2 bearing is parsed back from the formatted string, so it carries only one decimal
        ' place.
        dblOA2toTGTbrg = CDbl(strPullHeading1)

        dblOA2toTGTbrgRad = dblOA2toTGTbrg * C.DTR


        'The Apex must go between the Attack Heading AND the OA1 point.  This can vary greatly
        'Solutions are shown below each option.
        If intAttackBrgDeg > dblOA1toTGTbrg Then


            'Checking in the instance that the Attack brg is much greater than the OA1 brg
            If intAttackBrgDeg - dblOA1toTGTbrg > 50 Then

                '|| OA1 || ATK

                Dim intTwix As Integer

                ' The attack bearing is more than 50 degrees above the OA1 bearing, so the apex is
                ' half the gap that crosses north, past the attack bearing. For example, attack
                ' 350 and OA1 30: twix 10, apex 350 + 20 = 370, wrapped to 10.
                intTwix = 360 - intAttackBrgDeg

                dblApexbrgDeg = intAttackBrgDeg + (Math.Abs(intTwix + dblOA1toTGTbrg) / 2)

                Select Case dblApexbrgDeg

                    Case Is >= 360
                        dblApexbrgDeg = dblApexbrgDeg - 360

                    Case Is < 360

                End Select

            Else

                ' A gap of 50 degrees or less uses the plain midpoint. For example, attack 100 and
                ' OA1 70 give 85.
                dblApexbrgDeg = intAttackBrgDeg - (Math.Abs(intAttackBrgDeg - dblOA1toTGTbrg) / 2)
                'ATK || OA1 (normal case)

            End If


        ElseIf intAttackBrgDeg < dblOA1toTGTbrg Then
            '=== === === === === === === === === ===
            '
            ' 90 < OA1 < OA2
            ' 180 < Apex < 270??
            'Apex must be greater than attb and less than oa1
            'Calculate original calc one way then check
            '=== === === === === === === === === ===


            If dblOA1toTGTbrg - intAttackBrgDeg > 50 Then
                'OA1 || ATK

                Dim intTwix As Double

                ' When OA1 is more than 180 degrees above the attack bearing, the midpoint is
                ' taken across north on the other side. For example, attack 40 and OA1 340: twix
                ' 20, apex 40 - 30 = 10.
                If dblOA1toTGTbrg - intAttackBrgDeg > 180 Then
                    'This is checked by lining up two compasses side by side.  
                    'The OA1 was 340 and the attack brg was 40 (the values were accurate)
                    If intAttackBrgDeg >= 0 Then
                        'STATE: We know OA1 lies over 180 past the attack brg, so the short way crosses north

                        intTwix = 360 - dblOA1toTGTbrg
                        dblApexbrgDeg = intAttackBrgDeg - (Math.Abs(intTwix + intAttackBrgDeg) / 2)

                    End If

                ElseIf dblOA1toTGTbrg > 0 Then
                    If intAttackBrgDeg > 0 Then
                        'Cancel out the difference between the two, then bring in half that angle
                        intTwix = dblOA1toTGTbrg - intAttackBrgDeg
                        ' A gap between 50 and 180 degrees is split directly. For example, attack
                        ' 40 and OA1 120 give 80. If the attack and OA1 bearings are equal, no
                        ' branch runs and the apex keeps its previous value.
                        dblApexbrgDeg = intAttackBrgDeg + Math.Abs(intTwix / 2)

                    ElseIf intAttackBrgDeg < 0 Then
                        'Most likely not used

                    End If
                End If

                'If dblApexbrgDeg is less than 0 then add 360

                If dblApexbrgDeg < 0.0# Then dblApexbrgDeg = 360.0# - Math.Abs(dblApexbrgDeg)


            Else
                'ATK || OA1 

                dblApexbrgDeg = intAttackBrgDeg + (Math.Abs(intAttackBrgDeg - dblOA1toTGTbrg) / 2)

            End If

        End If

        ' FixedPoints reads the apex bearing in radians.
        dblApexbrgRad = dblApexbrgDeg * C.DTR

    End Sub


#End Region

#Region "Find other points"

    ''' <summary>
    ''' Projects the map points from the original target position (Y north, X east) with NewPos_N
    ''' and NewPos_E, using the bearings and ranges left by BasicValues and OA_Points. It must
    ''' therefore run after those routines.
    ''' </summary>
    Private Sub FixedPoints()

        'MAP (Mark Away Point)
        Map.Y = NewPos_N(decOrig_TGT.Y, decOrig_TGT.X, dblAttackBrgRad, intMAP)
        ' The MAP point lies along the attack bearing, and the AOD point below it lies along the
        ' attack heading.
        Map.X = NewPos_E(decOrig_TGT.Y, decOrig_TGT.X, dblAttackBrgRad, intMAP)

        'Aim Off Dist (AOD)
        AOD.Y = NewPos_N(decOrig_TGT.Y, decOrig_TGT.X, dblAttackHeadingRad, intAimOffDist)
        AOD.X = NewPos_E(decOrig_TGT.Y, decOrig_TGT.X, dblAttackHeadingRad, intAimOffDist)

        'Apex point
        Dim APEXtoTGT_Rng As Integer

        ' The apex range is the mean of the MAP and PDP-to-target distances. For example, 6000 and
        ' 10000 give 8000.
        APEXtoTGT_Rng = (intMAP + intPDPtoTargetDist) / 2
        Apex.Y = NewPos_N(decOrig_TGT.Y, decOrig_TGT.X, dblApexbrgRad, APEXtoTGT_Rng)
        Apex.X = NewPos_E(decOrig_TGT.Y, decOrig_TGT.X, dblApexbrgRad, APEXtoTGT_Rng)


        'VPD (PDP)
        OA1.Y = NewPos_N(decOrig_TGT.Y, decOrig_TGT.X, dblOA1toTGTbrgRad, intPDPtoTargetDist)
        ' OA1 is placed at the PDP-to-target range on the OA1 bearing. OA2 reuses the range string
        ' that OA_Points stored.
        OA1.X = NewPos_E(decOrig_TGT.Y, decOrig_TGT.X, dblOA1toTGTbrgRad, intPDPtoTargetDist)

        'OA2
        OA2.Y = NewPos_N(decOrig_TGT.Y, decOrig_TGT.X, dblOA2toTGTbrgRad, CInt(strVRP_OA2rng))
        OA2.X = NewPos_E(decOrig_TGT.Y, decOrig_TGT.X, dblOA2toTGTbrgRad, CInt(strVRP_OA2rng))

    End Sub
#End Region

#Region "Bearing Function"

    ''' <summary>
    ''' Returns the compass bearing from the begin coordinates to the end coordinates in radians,
    ''' measured clockwise from north. If any input is the exact string "0.000000", it returns 0.
    ''' </summary>
    Public Function Bearing(ByVal BeginN As String, ByVal BeginE As String, ByVal EndN As String, ByVal EndE As String) As Single

        '============================================================

        'Check xy differences

        Dim o As Single

        If BeginN = "0.000000" Then

            Return 0.0#

        ElseIf BeginE = "0.000000" Then

            Return 0.0#

        ElseIf EndN = "0.000000" Then

            Return 0.0#

        ElseIf EndE = "0.000000" Then

            Return 0.0#

        End If

        'New x direction
        Dim x As Single
        Dim y As Single
        'Single that is used to set get the angle
        Dim z As Single
        Dim blnNegN As Boolean
        Dim blnNegE As Boolean

        'New y direction
        y = CDbl(EndN) - CDbl(BeginN)
        ' y is the northward difference and x the eastward difference. Each is parsed as Double
        ' and stored as Single.
        x = CDbl(EndE) - CDbl(BeginE)

        'North Pos or Negative
        If y > 0.0# Then
            blnNegN = False
        Else
            blnNegN = True
        End If

        'East Pos or Negative
        If x > 0.0# Then
            blnNegE = False
        Else
            blnNegE = True
        End If


        ' A zero difference counts as negative, so due-south and due-west legs fall into the
        ' negative branches.
        If blnNegN Then

            'Quad1 South Pos and East Pos
            If blnNegE Then

                'Bearing for the degrees
                z = Math.Atan(Math.Abs(x) / Math.Abs(y))

                'Set Bearing to new x variable
                o = z * C.RTD

                'If we are in Quad1 then add 180 to the Bearing
                o = 180 + o

                'Set Bearing to new z variable
                'Allows o to be a constant
                z = o * C.DTR

                'Was Quad 4
            Else

                'New bearing
                z = (Math.Atan(Math.Abs((y) / (x))))

                ' South-east: 90 plus atan(|y/x|). For example, y = -1 and x = 1 give 135 degrees,
                ' about 2.356 rad. South-west above it adds 180 to atan(|x/y|), so y = -1 and x =
                ' -1 give 225 degrees.
                o = z * C.RTD

                'South Neg and East Pos
                o = 90 + o

                z = o * C.DTR

            End If
            'N is positive

        Else
            ' North-west adds 270 to atan(|y/x|), so y = 1 and x = -1 give 315 degrees. North-east
            ' uses atan(|x/y|) directly, so y = 1 and x = 1 give 0.785 rad. Only z, in radians, is
            ' returned.
            If blnNegE Then

                'Was quad 2
                z = (Math.Atan(Math.Abs((y) / (x))))
                o = z * C.RTD

                'North Pos and East Neg
                o = 270 + o

                z = o * C.DTR


            Else

                'Was Quad 3
                z = (Math.Atan(Math.Abs((x) / (y))))


            End If

        End If

        'z is the answer that is bearing in radians.  O holds the degrees
        Return z

        '============================================================

    End Function

#End Region

End Class
