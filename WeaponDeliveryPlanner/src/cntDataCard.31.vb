' Fills the data card's read-only labels with values already entered in the DTC control and in the
' PopUp, TOSS and HADB profile controls reached through fclsMain. FillAttackType reads the chosen
' profile from fclsMain.cntDTC.strProfile and picks either the VIP or the VRP set of bearing,
' range and elevation fields. It converts the ranges from their stored values into the display
' unit chosen by intSetRange and writes them into one shared group of point labels. It then fills
' the attack parameter labels from the matching profile control, or blanks them. The profile
' controls must hold current values before this runs, because it only copies and formats what they
' already contain.
Imports System.Math
Partial Public Class cntDataCard
    Inherits UserControl

    ''' <summary>
    ''' Rebuilds the card from current state on each call and keeps nothing of its own between
    ''' calls. A profile string that matches none of the five cases below changes only the header
    ''' and the attack type box, so the point and attack labels keep their earlier text.
    ''' </summary>
    Public Sub FillAttackType()
        ' units is set to an empty string on the PopUp VIP path, and otherwise only when
        ' intSetRange is 1 or 2. When it is left as Nothing, the & operator treats it as an empty
        ' string, so ranges show as plain numbers with no suffix.
        Dim units As String

        ' Ranges are read from the DTC fields' text into Single by implicit conversion. Text that
        ' cannot be read as a number raises an InvalidCastException, which this method does not
        ' catch. On any one path only the VIP set or only the VRP set is filled.
        Dim TPVRP, PUPVRP, OA1VRP, OA2VRP As Single
        Dim TPVIP, PUPVIP, OA1VIP, OA2VIP As Single

        ' Modesel sets only strMode and the column header. Values outside 0 to 2 fall to Case Else
        ' and look the same as 0. The header is chosen here, separately from the blnRef flags used
        ' below, which pick the numbers shown under it.
        Select Case fclsMain.CampNavOffsets.Modesel
            Case 0
                strMode = ""
                lblVipVrp.Text = "      VIP / VRP"
            Case 1
                strMode = " / VIP"
                lblVipVrp.Text = "           VIP"
            Case 2
                strMode = " / VRP"
                lblVipVrp.Text = "           VRP"
            Case Else
                strMode = ""
                lblVipVrp.Text = "      VIP / VRP"
        End Select

        ' Shows the raw profile string, so "None" and "Else" appear literally in the attack type
        ' box.
        txtWpn_AttackType.Text = fclsMain.cntDTC.strProfile


        ' Five profile names are handled. PopUp and TOSS choose VIP or VRP from their own
        ' control's blnRef, HADB always uses VRP, None clears everything, and Else chooses from
        ' Modesel.
        Select Case fclsMain.cntDTC.strProfile
            Case "PopUp"
                ' When blnRef is True the VIP fields are used, and when it is False the VRP fields
                ' are used. Both paths write into the same lblVIP, lblPUP, lblOA1 and lblOA2
                ' labels, so the label names do not say which reference is shown.
                If fclsMain.cntPopUp.blnRef = True Then ' true = vip , false = vrp
                    TPVIP = fclsMain.cntDTC.numVIP_RNG_VAL.Text
                    PUPVIP = fclsMain.cntDTC.numVIPPUP_RNG_VAL.Text
                    OA1VIP = fclsMain.cntDTC.numVIPOA1_RNG_VAL.Text
                    OA2VIP = fclsMain.cntDTC.numVIPOA2_RNG_VAL.Text

                    ' Cleared so that this path shows no suffix when intSetRange is neither 1 nor
                    ' 2.
                    units = ""
                    ' fix range to nm or km for labels
                    If intSetRange = 1 Then
                        ' Divides the stored range by P.NM_TO_FT and rounds to one decimal, with
                        ' Math.Round sending a midpoint to the even digit. For example, a quotient
                        ' of 2.04 rounds to 2, the Single prints as "2", and the label reads "2
                        ' nm" rather than "2.0 nm".
                        TPVIP = Round(TPVIP / P.NM_TO_FT, 1)
                        PUPVIP = Round(PUPVIP / P.NM_TO_FT, 1)
                        OA1VIP = Round(OA1VIP / P.NM_TO_FT, 1)
                        OA2VIP = Round(OA2VIP / P.NM_TO_FT, 1)
                        units = " nm"

                    ElseIf intSetRange = 2 Then
                        ' Same conversion using L.FEET_PER_KM. A quotient of 3.46 becomes 3.5 and
                        ' the label reads "3.5 km".
                        TPVIP = Round(TPVIP / L.FEET_PER_KM, 1)
                        PUPVIP = Round(PUPVIP / L.FEET_PER_KM, 1)
                        OA1VIP = Round(OA1VIP / L.FEET_PER_KM, 1)
                        OA2VIP = Round(OA2VIP / L.FEET_PER_KM, 1)
                        units = " km"

                    End If

                    ' Bearing and elevation are copied as the text the DTC fields show, without
                    ' conversion or unit. Only ranges are converted.
                    lblVIPbrg.Text = fclsMain.cntDTC.numVIP_BRG_VAL.Text
                    ' Joining the Single to the suffix formats it with the current culture, so the
                    ' decimal separator follows the system settings.
                    lblVIPrng.Text = TPVIP & units
                    lblVIPelv.Text = fclsMain.cntDTC.numVIP_ELV_VAL.Text

                    lblPUPbrg.Text = fclsMain.cntDTC.numVIPPUP_BRG_VAL.Text
                    lblPUPrng.Text = PUPVIP & units
                    lblPUPelv.Text = fclsMain.cntDTC.numVIPPUP_ELV_VAL.Text

                    lblOA1brg.Text = fclsMain.cntDTC.numVIPOA1_BRG_VAL.Text
                    lblOA1rng.Text = OA1VIP & units
                    lblOA1elv.Text = fclsMain.cntDTC.numVIPOA1_ELV_VAL.Text

                    lblOA2brg.Text = fclsMain.cntDTC.numVIPOA2_BRG_VAL.Text
                    lblOA2rng.Text = OA2VIP & units
                    lblOA2elv.Text = fclsMain.cntDTC.numVIPOA2_ELV_VAL.Text

                Else
                    ' VRP set of the same four points (target, pull-up, OA1, OA2), converted and
                    ' written to the same labels exactly as the VIP set above.
                    TPVRP = fclsMain.cntDTC.numVRP_RNG_VAL.Text
                    PUPVRP = fclsMain.cntDTC.numVRPPUP_RNG_VAL.Text
                    OA1VRP = fclsMain.cntDTC.numVRPOA1_RNG_VAL.Text
                    OA2VRP = fclsMain.cntDTC.numVRPOA2_RNG_VAL.Text

                    ' fix range to nm or km for labels
                    If intSetRange = 1 Then
                        TPVRP = Round(TPVRP / P.NM_TO_FT, 1)
                        PUPVRP = Round(PUPVRP / P.NM_TO_FT, 1)
                        OA1VRP = Round(OA1VRP / P.NM_TO_FT, 1)
                        OA2VRP = Round(OA2VRP / P.NM_TO_FT, 1)
                        units = " nm"

                    ElseIf intSetRange = 2 Then
                        TPVRP = Round(TPVRP / L.FEET_PER_KM, 1)
                        PUPVRP = Round(PUPVRP / L.FEET_PER_KM, 1)
                        OA1VRP = Round(OA1VRP / L.FEET_PER_KM, 1)
                        OA2VRP = Round(OA2VRP / L.FEET_PER_KM, 1)
                        units = " km"

                    End If
                    lblVIPbrg.Text = fclsMain.cntDTC.numVRP_BRG_VAL.Text
                    lblVIPrng.Text = TPVRP & units
                    lblVIPelv.Text = fclsMain.cntDTC.numVRP_ELV_VAL.Text

                    lblPUPbrg.Text = fclsMain.cntDTC.numVRPPUP_BRG_VAL.Text
                    lblPUPrng.Text = PUPVRP & units
                    lblPUPelv.Text = fclsMain.cntDTC.numVRPPUP_ELV_VAL.Text

                    lblOA1brg.Text = fclsMain.cntDTC.numVRPOA1_BRG_VAL.Text
                    lblOA1rng.Text = OA1VRP & units
                    lblOA1elv.Text = fclsMain.cntDTC.numVRPOA1_ELV_VAL.Text

                    lblOA2brg.Text = fclsMain.cntDTC.numVRPOA2_BRG_VAL.Text
                    lblOA2rng.Text = OA2VRP & units
                    lblOA2elv.Text = fclsMain.cntDTC.numVRPOA2_ELV_VAL.Text

                End If

                Select Case fclsMain.cntDTC.strProfile
                    Case "Else"
                        lblPullHdg.Text = ""

                        lblIngrHgt.Text = ""
                        lblIngrSpd.Text = ""
                        lblRelHgt.Text = ""
                        lblRelSpd.Text = ""
                        lblAttHed.Text = ""
                        lblDA.Text = ""

                        lblClimb.Text = ""
                        lblTurn.Text = ""
                        lblTGTHUD.Text = ""
                        Exit Sub

                    Case "None"
                        lblPullHdg.Text = ""
                        lblIngrHgt.Text = ""
                        lblIngrSpd.Text = ""
                        lblRelHgt.Text = ""
                        lblRelSpd.Text = ""
                        lblAttHed.Text = ""
                        lblDA.Text = ""
                        lblClimb.Text = ""
                        lblTurn.Text = ""
                        lblTGTHUD.Text = ""
                        Exit Sub
                    Case "PopUp"

                        ' Pull heading from the PopUp control, formatted with "##0.0": 45.26 shows
                        ' "45.3", 5 shows "5.0", and a value under 1 keeps its leading zero, as in
                        ' "0.4".
                        lblPullHdg.Text = Format(fclsMain.cntPopUp.dblPullHeading, "##0.0")
                        lblIngrHgt.Text = fclsMain.cntDTC.strIngrHgt
                        ' Speeds get a " kias" suffix. Heights and attack heading are copied as
                        ' the strings the DTC already holds.
                        lblIngrSpd.Text = fclsMain.cntDTC.strIngrSpd & " kias"
                        lblRelHgt.Text = fclsMain.cntDTC.strRelHgt
                        lblRelSpd.Text = fclsMain.cntDTC.strRelSpd & " kias"
                        lblAttHed.Text = fclsMain.cntDTC.strAttHed
                        ' Joins the PopUp pull-down altitude with the DTC dive angle text. For
                        ' example, 3000 and "30" give "3000' / DA 30".
                        lblDA.Text = fclsMain.cntPopUp.intPullDownAlt & "' / DA " & fclsMain.cntDTC.strDA

                        ' Climb and turn both repeat the same pulling G text from the DTC. For
                        ' example, 25 and "4" give "25 deg / 4 G", and the turn label becomes the
                        ' PopUp turn text followed by " / 4 G".
                        lblClimb.Text = fclsMain.cntPopUp.intClimbAngleDeg & " deg / " & fclsMain.cntDTC.strPullingG & " G"
                        lblTurn.Text = fclsMain.cntPopUp.lblTurnVal.Text & " / " & fclsMain.cntDTC.strPullingG & " G"

                        ' Only the exact text "YES" in the PopUp control's HUD label counts as
                        ' visible. Any other text, including an empty label, shows the not-visible
                        ' message.
                        If fclsMain.cntPopUp.lblTargetHUDval.Text = "YES" Then
                            lblTGTHUD.Text = "Target visible"
                        Else
                            lblTGTHUD.Text = "TGT NOT visible"
                        End If
                End Select

            ' TOSS follows the PopUp pattern and chooses VIP or VRP from cntTOSS.blnRef. Its
            ' attack parameters come from the TOSS control's own fields instead of the DTC
            ' strings.
            Case "TOSS"
                If fclsMain.cntTOSS.blnRef = True Then ' true = vip , false = vrp
                    TPVIP = fclsMain.cntDTC.numVIP_RNG_VAL.Text
                    PUPVIP = fclsMain.cntDTC.numVIPPUP_RNG_VAL.Text
                    OA1VIP = fclsMain.cntDTC.numVIPOA1_RNG_VAL.Text
                    OA2VIP = fclsMain.cntDTC.numVIPOA2_RNG_VAL.Text

                    ' fix range to nm or km for labels
                    If intSetRange = 1 Then
                        ' Here units is not reset first. If intSetRange is other than 1 or 2 it
                        ' stays Nothing, and the range labels get no suffix.
                        TPVIP = Round(TPVIP / P.NM_TO_FT, 1)
                        PUPVIP = Round(PUPVIP / P.NM_TO_FT, 1)
                        OA1VIP = Round(OA1VIP / P.NM_TO_FT, 1)
                        OA2VIP = Round(OA2VIP / P.NM_TO_FT, 1)
                        units = " nm"
                    ElseIf intSetRange = 2 Then
                        TPVIP = Round(TPVIP / L.FEET_PER_KM, 1)
                        PUPVIP = Round(PUPVIP / L.FEET_PER_KM, 1)
                        OA1VIP = Round(OA1VIP / L.FEET_PER_KM, 1)
                        OA2VIP = Round(OA2VIP / L.FEET_PER_KM, 1)
                        units = " km"
                    End If

                    lblVIPbrg.Text = fclsMain.cntDTC.numVIP_BRG_VAL.Text
                    lblVIPrng.Text = TPVIP & units
                    lblVIPelv.Text = fclsMain.cntDTC.numVIP_ELV_VAL.Text

                    lblPUPbrg.Text = fclsMain.cntDTC.numVIPPUP_BRG_VAL.Text
                    lblPUPrng.Text = PUPVIP & units
                    lblPUPelv.Text = fclsMain.cntDTC.numVIPPUP_ELV_VAL.Text

                    lblOA1brg.Text = fclsMain.cntDTC.numVIPOA1_BRG_VAL.Text
                    lblOA1rng.Text = OA1VIP & units
                    lblOA1elv.Text = fclsMain.cntDTC.numVIPOA1_ELV_VAL.Text

                    lblOA2brg.Text = fclsMain.cntDTC.numVIPOA2_BRG_VAL.Text
                    lblOA2rng.Text = OA2VIP & units
                    lblOA2elv.Text = fclsMain.cntDTC.numVIPOA2_ELV_VAL.Text

                Else
                    ' VRP set for TOSS, with the same conversion and the same target labels as the
                    ' VIP set.
                    TPVRP = fclsMain.cntDTC.numVRP_RNG_VAL.Text
                    PUPVRP = fclsMain.cntDTC.numVRPPUP_RNG_VAL.Text
                    OA1VRP = fclsMain.cntDTC.numVRPOA1_RNG_VAL.Text
                    OA2VRP = fclsMain.cntDTC.numVRPOA2_RNG_VAL.Text

                    ' fix range to nm or km for labels
                    If intSetRange = 1 Then
                        TPVRP = Round(TPVRP / P.NM_TO_FT, 1)
                        PUPVRP = Round(PUPVRP / P.NM_TO_FT, 1)
                        OA1VRP = Round(OA1VRP / P.NM_TO_FT, 1)
                        OA2VRP = Round(OA2VRP / P.NM_TO_FT, 1)
                        units = " nm"
                    ElseIf intSetRange = 2 Then
                        TPVRP = Round(TPVRP / L.FEET_PER_KM, 1)
                        PUPVRP = Round(PUPVRP / L.FEET_PER_KM, 1)
                        OA1VRP = Round(OA1VRP / L.FEET_PER_KM, 1)
                        OA2VRP = Round(OA2VRP / L.FEET_PER_KM, 1)
                        units = " km"
                    End If
                    lblVIPbrg.Text = fclsMain.cntDTC.numVRP_BRG_VAL.Text
                    lblVIPrng.Text = TPVRP & units
                    lblVIPelv.Text = fclsMain.cntDTC.numVRP_ELV_VAL.Text

                    lblPUPbrg.Text = fclsMain.cntDTC.numVRPPUP_BRG_VAL.Text
                    lblPUPrng.Text = PUPVRP & units
                    lblPUPelv.Text = fclsMain.cntDTC.numVRPPUP_ELV_VAL.Text

                    lblOA1brg.Text = fclsMain.cntDTC.numVRPOA1_BRG_VAL.Text
                    lblOA1rng.Text = OA1VRP & units
                    lblOA1elv.Text = fclsMain.cntDTC.numVRPOA1_ELV_VAL.Text

                    lblOA2brg.Text = fclsMain.cntDTC.numVRPOA2_BRG_VAL.Text
                    lblOA2rng.Text = OA2VRP & units
                    lblOA2elv.Text = fclsMain.cntDTC.numVRPOA2_ELV_VAL.Text

                End If

                Select Case fclsMain.cntDTC.strProfile
                    Case "Else"
                        lblPullHdg.Text = ""

                        lblIngrHgt.Text = ""
                        lblIngrSpd.Text = ""
                        lblRelHgt.Text = ""
                        lblRelSpd.Text = ""
                        lblAttHed.Text = ""
                        lblDA.Text = ""

                        lblClimb.Text = ""
                        lblTurn.Text = ""
                        lblTGTHUD.Text = ""
                        Exit Sub

                    Case "None"
                        lblPullHdg.Text = ""
                        lblIngrHgt.Text = ""
                        lblIngrSpd.Text = ""
                        lblRelHgt.Text = ""
                        lblRelSpd.Text = ""
                        lblAttHed.Text = ""
                        lblDA.Text = ""
                        lblClimb.Text = ""
                        lblTurn.Text = ""
                        lblTGTHUD.Text = ""
                        Exit Sub
                    Case "TOSS"

                        ' Pull heading and attack heading both come from intAttackHeadingDeg. This
                        ' label is formatted with "##0.0", so 270 shows "270.0", while lblAttHed
                        ' below shows the same value unformatted.
                        lblPullHdg.Text = Format(fclsMain.cntTOSS.intAttackHeadingDeg, "##0.0")
                        ' Numeric fields are assigned straight to Text and rely on implicit
                        ' conversion to string, with no unit suffix on heights.
                        lblIngrHgt.Text = fclsMain.cntTOSS.intIngressHeight
                        lblIngrSpd.Text = fclsMain.cntTOSS.intIngressCAS & " kias"
                        lblRelHgt.Text = fclsMain.cntTOSS.intReleaseHeight
                        lblRelSpd.Text = fclsMain.cntTOSS.intReleaseCAS & " kias"
                        lblAttHed.Text = fclsMain.cntTOSS.intAttackHeadingDeg
                        ' For TOSS the DA label carries the release angle. For example, 30 shows
                        ' "up 30 deg".
                        lblDA.Text = "up " & fclsMain.cntTOSS.intReleaseAngleDeg & " deg"

                        ' Climb shows only the G value and turn shows the TOSS control's turn
                        ' string, without the angle and G pairing used for PopUp.
                        lblClimb.Text = fclsMain.cntTOSS.intPullingGs & " G"
                        lblTurn.Text = fclsMain.cntTOSS.strTurn

                        If fclsMain.cntTOSS.lblTargetHUDval.Text = "YES" Then
                            lblTGTHUD.Text = "Target visible"
                        Else
                            lblTGTHUD.Text = "TGT NOT visible"
                        End If
                End Select

            ' HADB has no VIP or VRP choice. It always reads the VRP fields, whatever Modesel or
            ' any blnRef holds, although the header above may still read VIP.
            Case "HADB"

                TPVRP = fclsMain.cntDTC.numVRP_RNG_VAL.Text
                PUPVRP = fclsMain.cntDTC.numVRPPUP_RNG_VAL.Text
                OA1VRP = fclsMain.cntDTC.numVRPOA1_RNG_VAL.Text
                OA2VRP = fclsMain.cntDTC.numVRPOA2_RNG_VAL.Text

                ' fix range to nm or km for labels
                If intSetRange = 1 Then
                    TPVRP = Round(TPVRP / P.NM_TO_FT, 1)
                    PUPVRP = Round(PUPVRP / P.NM_TO_FT, 1)
                    OA1VRP = Round(OA1VRP / P.NM_TO_FT, 1)
                    OA2VRP = Round(OA2VRP / P.NM_TO_FT, 1)
                    units = " nm"
                ElseIf intSetRange = 2 Then
                    TPVRP = Round(TPVRP / L.FEET_PER_KM, 1)
                    PUPVRP = Round(PUPVRP / L.FEET_PER_KM, 1)
                    OA1VRP = Round(OA1VRP / L.FEET_PER_KM, 1)
                    OA2VRP = Round(OA2VRP / L.FEET_PER_KM, 1)
                    units = " km"
                End If
                ' Written into the shared lblVIP labels, like every other path.
                lblVIPbrg.Text = fclsMain.cntDTC.numVRP_BRG_VAL.Text
                lblVIPrng.Text = TPVRP & units
                lblVIPelv.Text = fclsMain.cntDTC.numVRP_ELV_VAL.Text

                lblPUPbrg.Text = fclsMain.cntDTC.numVRPPUP_BRG_VAL.Text
                lblPUPrng.Text = PUPVRP & units
                lblPUPelv.Text = fclsMain.cntDTC.numVRPPUP_ELV_VAL.Text

                lblOA1brg.Text = fclsMain.cntDTC.numVRPOA1_BRG_VAL.Text
                lblOA1rng.Text = OA1VRP & units
                lblOA1elv.Text = fclsMain.cntDTC.numVRPOA1_ELV_VAL.Text

                lblOA2brg.Text = fclsMain.cntDTC.numVRPOA2_BRG_VAL.Text
                lblOA2rng.Text = OA2VRP & units
                lblOA2elv.Text = fclsMain.cntDTC.numVRPOA2_ELV_VAL.Text

                Select Case fclsMain.cntDTC.strProfile
                    Case "Else"
                        lblPullHdg.Text = ""

                        lblIngrHgt.Text = ""
                        lblIngrSpd.Text = ""
                        lblRelHgt.Text = ""
                        lblRelSpd.Text = ""
                        lblAttHed.Text = ""
                        lblDA.Text = ""

                        lblClimb.Text = ""
                        lblTurn.Text = ""
                        lblTGTHUD.Text = ""
                        Exit Sub

                    Case "None"
                        lblPullHdg.Text = ""
                        lblIngrHgt.Text = ""
                        lblIngrSpd.Text = ""
                        lblRelHgt.Text = ""
                        lblRelSpd.Text = ""
                        lblAttHed.Text = ""
                        lblDA.Text = ""
                        lblClimb.Text = ""
                        lblTurn.Text = ""
                        lblTGTHUD.Text = ""
                        Exit Sub
                    Case "HADB"

                        ' Pull heading is blanked for HADB. The attack heading appears only in
                        ' lblAttHed.
                        lblPullHdg.Text = ""

                        lblIngrHgt.Text = fclsMain.cntHADB.intIngressAlt
                        lblIngrSpd.Text = fclsMain.cntHADB.intIngressCAS & " kias"
                        lblRelHgt.Text = fclsMain.cntHADB.intReleaseHeight
                        ' Release speed comes from intCAS, while ingress speed comes from
                        ' intIngressCAS. Both get the " kias" suffix.
                        lblRelSpd.Text = fclsMain.cntHADB.intCAS & " kias"
                        lblAttHed.Text = fclsMain.cntHADB.intAttackHeadingDeg
                        ' Dive angle with " deg". For example, 45 shows "45 deg".
                        lblDA.Text = fclsMain.cntHADB.intDiveAngleDeg & " deg"

                        lblClimb.Text = fclsMain.cntHADB.intPullingGs & " G"
                        lblTurn.Text = fclsMain.cntHADB.strTurnDirection
                        ' Uses the same exact "YES" test as the other profiles, here against the
                        ' HADB control's HUD label.
                        If fclsMain.cntHADB.lblTargetHUDval.Text = "YES" Then
                            lblTGTHUD.Text = "Target visible"
                        Else
                            lblTGTHUD.Text = "TGT NOT visible"
                        End If
                End Select

            ' None blanks every point and attack label. The attack type box still shows "None" and
            ' the header still follows Modesel.
            Case "None"
                lblVIPbrg.Text = ""
                lblVIPrng.Text = ""
                lblVIPelv.Text = ""

                lblPUPbrg.Text = ""
                lblPUPrng.Text = ""
                lblPUPelv.Text = ""

                lblOA1brg.Text = ""
                lblOA1rng.Text = ""
                lblOA1elv.Text = ""

                lblOA2brg.Text = ""
                lblOA2rng.Text = ""
                lblOA2elv.Text = ""

                lblPullHdg.Text = ""

                lblIngrHgt.Text = ""
                lblIngrSpd.Text = ""
                lblRelHgt.Text = ""
                lblRelSpd.Text = ""
                lblAttHed.Text = ""
                lblDA.Text = ""

                lblClimb.Text = ""
                lblTurn.Text = ""
                lblTGTHUD.Text = ""
                ' Exit Select leaves the outer Select, and nothing follows it, so the method
                ' returns.
                Exit Select

            ' Else has no profile control, so the point labels follow Modesel directly. A value of
            ' 1 shows the VIP values and 2 shows the VRP values, matching the header set at the
            ' top.
            Case "Else"
                If fclsMain.CampNavOffsets.Modesel = 1 Then
                    ' Same reading and unit conversion as in the profile cases.
                    TPVIP = fclsMain.cntDTC.numVIP_RNG_VAL.Text
                    PUPVIP = fclsMain.cntDTC.numVIPPUP_RNG_VAL.Text
                    OA1VIP = fclsMain.cntDTC.numVIPOA1_RNG_VAL.Text
                    OA2VIP = fclsMain.cntDTC.numVIPOA2_RNG_VAL.Text

                    ' fix range to nm or km for labels
                    If intSetRange = 1 Then
                        TPVIP = Round(TPVIP / P.NM_TO_FT, 1)
                        PUPVIP = Round(PUPVIP / P.NM_TO_FT, 1)
                        OA1VIP = Round(OA1VIP / P.NM_TO_FT, 1)
                        OA2VIP = Round(OA2VIP / P.NM_TO_FT, 1)
                        units = " nm"
                    ElseIf intSetRange = 2 Then
                        TPVIP = Round(TPVIP / L.FEET_PER_KM, 1)
                        PUPVIP = Round(PUPVIP / L.FEET_PER_KM, 1)
                        OA1VIP = Round(OA1VIP / L.FEET_PER_KM, 1)
                        OA2VIP = Round(OA2VIP / L.FEET_PER_KM, 1)
                        units = " km"
                    End If

                    lblVIPbrg.Text = fclsMain.cntDTC.numVIP_BRG_VAL.Text
                    lblVIPrng.Text = TPVIP & units
                    lblVIPelv.Text = fclsMain.cntDTC.numVIP_ELV_VAL.Text

                    lblPUPbrg.Text = fclsMain.cntDTC.numVIPPUP_BRG_VAL.Text
                    lblPUPrng.Text = PUPVIP & units
                    lblPUPelv.Text = fclsMain.cntDTC.numVIPPUP_ELV_VAL.Text

                    lblOA1brg.Text = fclsMain.cntDTC.numVIPOA1_BRG_VAL.Text
                    lblOA1rng.Text = OA1VIP & units
                    lblOA1elv.Text = fclsMain.cntDTC.numVIPOA1_ELV_VAL.Text

                    lblOA2brg.Text = fclsMain.cntDTC.numVIPOA2_BRG_VAL.Text
                    lblOA2rng.Text = OA2VIP & units
                    lblOA2elv.Text = fclsMain.cntDTC.numVIPOA2_ELV_VAL.Text
                ElseIf fclsMain.CampNavOffsets.Modesel = 2 Then
                    TPVRP = fclsMain.cntDTC.numVRP_RNG_VAL.Text
                    PUPVRP = fclsMain.cntDTC.numVRPPUP_RNG_VAL.Text
                    OA1VRP = fclsMain.cntDTC.numVRPOA1_RNG_VAL.Text
                    OA2VRP = fclsMain.cntDTC.numVRPOA2_RNG_VAL.Text

                    ' fix range to nm or km for labels
                    If intSetRange = 1 Then
                        TPVRP = Round(TPVRP / P.NM_TO_FT, 1)
                        PUPVRP = Round(PUPVRP / P.NM_TO_FT, 1)
                        OA1VRP = Round(OA1VRP / P.NM_TO_FT, 1)
                        OA2VRP = Round(OA2VRP / P.NM_TO_FT, 1)
                        units = " nm"
                    ElseIf intSetRange = 2 Then
                        TPVRP = Round(TPVRP / L.FEET_PER_KM, 1)
                        PUPVRP = Round(PUPVRP / L.FEET_PER_KM, 1)
                        OA1VRP = Round(OA1VRP / L.FEET_PER_KM, 1)
                        OA2VRP = Round(OA2VRP / L.FEET_PER_KM, 1)
                        units = " km"
                    End If
                    lblVIPbrg.Text = fclsMain.cntDTC.numVRP_BRG_VAL.Text
                    lblVIPrng.Text = TPVRP & units
                    lblVIPelv.Text = fclsMain.cntDTC.numVRP_ELV_VAL.Text

                    lblPUPbrg.Text = fclsMain.cntDTC.numVRPPUP_BRG_VAL.Text
                    lblPUPrng.Text = PUPVRP & units
                    lblPUPelv.Text = fclsMain.cntDTC.numVRPPUP_ELV_VAL.Text

                    lblOA1brg.Text = fclsMain.cntDTC.numVRPOA1_BRG_VAL.Text
                    lblOA1rng.Text = OA1VRP & units
                    lblOA1elv.Text = fclsMain.cntDTC.numVRPOA1_ELV_VAL.Text

                    lblOA2brg.Text = fclsMain.cntDTC.numVRPOA2_BRG_VAL.Text
                    lblOA2rng.Text = OA2VRP & units
                    lblOA2elv.Text = fclsMain.cntDTC.numVRPOA2_ELV_VAL.Text
                Else
                    ' For Modesel 0 or an out-of-range value, the header reads "VIP / VRP" but no
                    ' single set is chosen, so the point labels are left empty.
                    lblVIPbrg.Text = ""
                    lblVIPrng.Text = ""
                    lblVIPelv.Text = ""

                    lblPUPbrg.Text = ""
                    lblPUPrng.Text = ""
                    lblPUPelv.Text = ""

                    lblOA1brg.Text = ""
                    lblOA1rng.Text = ""
                    lblOA1elv.Text = ""

                    lblOA2brg.Text = ""
                    lblOA2rng.Text = ""
                    lblOA2elv.Text = ""
                End If

                ' Attack parameters are always blanked for Else, whichever reference set is shown
                ' above.
                lblPullHdg.Text = ""

                lblIngrHgt.Text = ""
                lblIngrSpd.Text = ""
                lblRelHgt.Text = ""
                lblRelSpd.Text = ""
                lblAttHed.Text = ""
                lblDA.Text = ""

                lblClimb.Text = ""
                lblTurn.Text = ""
                lblTGTHUD.Text = ""
                ' Ends the outer Select. The method returns with no further updates.
                Exit Select

        End Select


    End Sub


End Class
