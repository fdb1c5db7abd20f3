' Loads the stored navigation offset records from fclsMain.CampNavOffsets into a grid of numeric
' controls and picks which of three reference panels is visible. FillNAVOFFSETSdata is the entry
' point. It first calls Mode to show the panel matching Modesel, then copies the Stpt, Bearing,
' Range and Elv of eight offset records into their matching controls, clamping each value into
' that control's Minimum..Maximum range. It does nothing unless both this control's and fclsMain's
' blnLoaded flags are True, and it ends by asking fclsMain.cntDataCard to rebuild its data and
' comm cards. Data moves one way here, from the stored records to the controls; nothing in this
' code writes back to CampNavOffsets.
Partial Public Class cntDTC
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Controls for the VIP record's Stpt, Elv, Bearing and Range values. WithEvents lets handlers
    ''' declared with Handles bind to their events, including ValueChanged raised by the assignments
    ''' below.
    ''' </summary>
    Friend WithEvents numVIP_STPTnr As System.Windows.Forms.NumericUpDown
    Friend WithEvents numVIP_ELV_VAL As System.Windows.Forms.NumericUpDown
    Friend WithEvents numVIP_BRG_VAL As System.Windows.Forms.NumericUpDown
    Friend WithEvents numVIP_RNG_VAL As System.Windows.Forms.NumericUpDown

    ''' <summary>
    ''' Copies all eight offset records into the controls, refreshing the visible panel first and
    ''' the cntDataCard cards last. A stored value outside a control's range is shown at the nearest
    ''' limit, but the stored value itself is left unchanged.
    ''' </summary>
    Public Sub FillNAVOFFSETSdata()
        ' Or evaluates both flags. If either flag is False, the method returns before Mode runs or
        ' any control changes, so an early call leaves the screen as it was and later refreshes
        ' nothing.
        If blnLoaded = False Or fclsMain.blnLoaded = False Then Exit Sub
        ' Mode runs before any value is assigned so the right reference panel is already showing.
        ' The values below are assigned to every group whichever panel is visible.
        Mode()
        ' NumericUpDown.Value throws ArgumentOutOfRangeException when set outside
        ' Minimum..Maximum, so each field is checked against both limits before assignment. For
        ' example, with a range of 1..99, a stored Stpt of 0 shows as 1 and 150 shows as 99, while
        ' CampNavOffsets still holds 0 or 150. Setting Value also raises ValueChanged whenever the
        ' value actually changes.
        If fclsMain.CampNavOffsets.VIP.Stpt < numVIP_STPTnr.Minimum Then
            numVIP_STPTnr.Value = numVIP_STPTnr.Minimum
        ElseIf fclsMain.CampNavOffsets.VIP.Stpt > numVIP_STPTnr.Maximum Then
            numVIP_STPTnr.Value = numVIP_STPTnr.Maximum
        Else
            numVIP_STPTnr.Value = fclsMain.CampNavOffsets.VIP.Stpt
        End If
        ' Each field has its own clamp, so a Bearing pushed to a limit has no effect on how Stpt,
        ' Range or Elv of the same record are shown.
        If fclsMain.CampNavOffsets.VIP.Bearing < numVIP_BRG_VAL.Minimum Then
            numVIP_BRG_VAL.Value = numVIP_BRG_VAL.Minimum
        ElseIf fclsMain.CampNavOffsets.VIP.Bearing > numVIP_BRG_VAL.Maximum Then
            numVIP_BRG_VAL.Value = numVIP_BRG_VAL.Maximum
        Else
            numVIP_BRG_VAL.Value = fclsMain.CampNavOffsets.VIP.Bearing
        End If
        ' Range uses the same limits test. Because Minimum is checked first, a control whose
        ' Minimum exceeds its Maximum would always fall into the first branch.
        If fclsMain.CampNavOffsets.VIP.Range < numVIP_RNG_VAL.Minimum Then
            numVIP_RNG_VAL.Value = numVIP_RNG_VAL.Minimum
        ElseIf fclsMain.CampNavOffsets.VIP.Range > numVIP_RNG_VAL.Maximum Then
            numVIP_RNG_VAL.Value = numVIP_RNG_VAL.Maximum
        Else
            numVIP_RNG_VAL.Value = fclsMain.CampNavOffsets.VIP.Range
        End If
        If fclsMain.CampNavOffsets.VIP.Elv < numVIP_ELV_VAL.Minimum Then
            numVIP_ELV_VAL.Value = numVIP_ELV_VAL.Minimum
        ElseIf fclsMain.CampNavOffsets.VIP.Elv > numVIP_ELV_VAL.Maximum Then
            numVIP_ELV_VAL.Value = numVIP_ELV_VAL.Maximum
        Else
            numVIP_ELV_VAL.Value = fclsMain.CampNavOffsets.VIP.Elv
        End If
        ' VIPPUP fills the numVIPPUP_ controls with the same four-field clamp pattern as VIP.
        If fclsMain.CampNavOffsets.VIPPUP.Stpt < numVIPPUP_STPTnr.Minimum Then
            numVIPPUP_STPTnr.Value = numVIPPUP_STPTnr.Minimum
        ElseIf fclsMain.CampNavOffsets.VIPPUP.Stpt > numVIPPUP_STPTnr.Maximum Then
            numVIPPUP_STPTnr.Value = numVIPPUP_STPTnr.Maximum
        Else
            numVIPPUP_STPTnr.Value = fclsMain.CampNavOffsets.VIPPUP.Stpt
        End If
        If fclsMain.CampNavOffsets.VIPPUP.Bearing < numVIPPUP_BRG_VAL.Minimum Then
            numVIPPUP_BRG_VAL.Value = numVIPPUP_BRG_VAL.Minimum
        ElseIf fclsMain.CampNavOffsets.VIPPUP.Bearing > numVIPPUP_BRG_VAL.Maximum Then
            numVIPPUP_BRG_VAL.Value = numVIPPUP_BRG_VAL.Maximum
        Else
            numVIPPUP_BRG_VAL.Value = fclsMain.CampNavOffsets.VIPPUP.Bearing
        End If
        If fclsMain.CampNavOffsets.VIPPUP.Range < numVIPPUP_RNG_VAL.Minimum Then
            numVIPPUP_RNG_VAL.Value = numVIPPUP_RNG_VAL.Minimum
        ElseIf fclsMain.CampNavOffsets.VIPPUP.Range > numVIPPUP_RNG_VAL.Maximum Then
            numVIPPUP_RNG_VAL.Value = numVIPPUP_RNG_VAL.Maximum
        Else
            numVIPPUP_RNG_VAL.Value = fclsMain.CampNavOffsets.VIPPUP.Range
        End If
        If fclsMain.CampNavOffsets.VIPPUP.Elv < numVIPPUP_ELV_VAL.Minimum Then
            numVIPPUP_ELV_VAL.Value = numVIPPUP_ELV_VAL.Minimum
        ElseIf fclsMain.CampNavOffsets.VIPPUP.Elv > numVIPPUP_ELV_VAL.Maximum Then
            numVIPPUP_ELV_VAL.Value = numVIPPUP_ELV_VAL.Maximum
        Else
            numVIPPUP_ELV_VAL.Value = fclsMain.CampNavOffsets.VIPPUP.Elv
        End If
        ' Records with the _1 suffix feed the VIP-side offset controls: OA1_1 goes to the
        ' numVIPOA1_ controls here, and OA2_1 to numVIPOA2_ below.
        If fclsMain.CampNavOffsets.OA1_1.Stpt < numVIPOA1_STPTnr.Minimum Then
            numVIPOA1_STPTnr.Value = numVIPOA1_STPTnr.Minimum
        ElseIf fclsMain.CampNavOffsets.OA1_1.Stpt > numVIPOA1_STPTnr.Maximum Then
            numVIPOA1_STPTnr.Value = numVIPOA1_STPTnr.Maximum
        Else
            numVIPOA1_STPTnr.Value = fclsMain.CampNavOffsets.OA1_1.Stpt
        End If
        If fclsMain.CampNavOffsets.OA1_1.Bearing < numVIPOA1_BRG_VAL.Minimum Then
            numVIPOA1_BRG_VAL.Value = numVIPOA1_BRG_VAL.Minimum
        ElseIf fclsMain.CampNavOffsets.OA1_1.Bearing > numVIPOA1_BRG_VAL.Maximum Then
            numVIPOA1_BRG_VAL.Value = numVIPOA1_BRG_VAL.Maximum
        Else
            numVIPOA1_BRG_VAL.Value = fclsMain.CampNavOffsets.OA1_1.Bearing
        End If
        If fclsMain.CampNavOffsets.OA1_1.Range < numVIPOA1_RNG_VAL.Minimum Then
            numVIPOA1_RNG_VAL.Value = numVIPOA1_RNG_VAL.Minimum
        ElseIf fclsMain.CampNavOffsets.OA1_1.Range > numVIPOA1_RNG_VAL.Maximum Then
            numVIPOA1_RNG_VAL.Value = numVIPOA1_RNG_VAL.Maximum
        Else
            numVIPOA1_RNG_VAL.Value = fclsMain.CampNavOffsets.OA1_1.Range
        End If
        If fclsMain.CampNavOffsets.OA1_1.Elv < numVIPOA1_ELV_VAL.Minimum Then
            numVIPOA1_ELV_VAL.Value = numVIPOA1_ELV_VAL.Minimum
        ElseIf fclsMain.CampNavOffsets.OA1_1.Elv > numVIPOA1_ELV_VAL.Maximum Then
            numVIPOA1_ELV_VAL.Value = numVIPOA1_ELV_VAL.Maximum
        Else
            numVIPOA1_ELV_VAL.Value = fclsMain.CampNavOffsets.OA1_1.Elv
        End If
        ' OA2_1 is the last record of the VIP-side group; after it, the same layout repeats for
        ' the VRP side.
        If fclsMain.CampNavOffsets.OA2_1.Stpt < numVIPOA2_STPTnr.Minimum Then
            numVIPOA2_STPTnr.Value = numVIPOA2_STPTnr.Minimum
        ElseIf fclsMain.CampNavOffsets.OA2_1.Stpt > numVIPOA2_STPTnr.Maximum Then
            numVIPOA2_STPTnr.Value = numVIPOA2_STPTnr.Maximum
        Else
            numVIPOA2_STPTnr.Value = fclsMain.CampNavOffsets.OA2_1.Stpt
        End If
        If fclsMain.CampNavOffsets.OA2_1.Bearing < numVIPOA2_BRG_VAL.Minimum Then
            numVIPOA2_BRG_VAL.Value = numVIPOA2_BRG_VAL.Minimum
        ElseIf fclsMain.CampNavOffsets.OA2_1.Bearing > numVIPOA2_BRG_VAL.Maximum Then
            numVIPOA2_BRG_VAL.Value = numVIPOA2_BRG_VAL.Maximum
        Else
            numVIPOA2_BRG_VAL.Value = fclsMain.CampNavOffsets.OA2_1.Bearing
        End If
        If fclsMain.CampNavOffsets.OA2_1.Range < numVIPOA2_RNG_VAL.Minimum Then
            numVIPOA2_RNG_VAL.Value = numVIPOA2_RNG_VAL.Minimum
        ElseIf fclsMain.CampNavOffsets.OA2_1.Range > numVIPOA2_RNG_VAL.Maximum Then
            numVIPOA2_RNG_VAL.Value = numVIPOA2_RNG_VAL.Maximum
        Else
            numVIPOA2_RNG_VAL.Value = fclsMain.CampNavOffsets.OA2_1.Range
        End If
        If fclsMain.CampNavOffsets.OA2_1.Elv < numVIPOA2_ELV_VAL.Minimum Then
            numVIPOA2_ELV_VAL.Value = numVIPOA2_ELV_VAL.Minimum
        ElseIf fclsMain.CampNavOffsets.OA2_1.Elv > numVIPOA2_ELV_VAL.Maximum Then
            numVIPOA2_ELV_VAL.Value = numVIPOA2_ELV_VAL.Maximum
        Else
            numVIPOA2_ELV_VAL.Value = fclsMain.CampNavOffsets.OA2_1.Elv
        End If
        ' The VRP-side group starts here and mirrors the VIP side: VRP, then VRPPUP, then the _2
        ' offset records.
        If fclsMain.CampNavOffsets.VRP.Stpt < numVRP_STPTnr.Minimum Then
            numVRP_STPTnr.Value = numVRP_STPTnr.Minimum
        ElseIf fclsMain.CampNavOffsets.VRP.Stpt > numVRP_STPTnr.Maximum Then
            numVRP_STPTnr.Value = numVRP_STPTnr.Maximum
        Else
            numVRP_STPTnr.Value = fclsMain.CampNavOffsets.VRP.Stpt
        End If
        If fclsMain.CampNavOffsets.VRP.Bearing < numVRP_BRG_VAL.Minimum Then
            numVRP_BRG_VAL.Value = numVRP_BRG_VAL.Minimum
        ElseIf fclsMain.CampNavOffsets.VRP.Bearing > numVRP_BRG_VAL.Maximum Then
            numVRP_BRG_VAL.Value = numVRP_BRG_VAL.Maximum
        Else
            numVRP_BRG_VAL.Value = fclsMain.CampNavOffsets.VRP.Bearing
        End If
        If fclsMain.CampNavOffsets.VRP.Range < numVRP_RNG_VAL.Minimum Then
            numVRP_RNG_VAL.Value = numVRP_RNG_VAL.Minimum
        ElseIf fclsMain.CampNavOffsets.VRP.Range > numVRP_RNG_VAL.Maximum Then
            numVRP_RNG_VAL.Value = numVRP_RNG_VAL.Maximum
        Else
            numVRP_RNG_VAL.Value = fclsMain.CampNavOffsets.VRP.Range
        End If
        If fclsMain.CampNavOffsets.VRP.Elv < numVRP_ELV_VAL.Minimum Then
            numVRP_ELV_VAL.Value = numVRP_ELV_VAL.Minimum
        ElseIf fclsMain.CampNavOffsets.VRP.Elv > numVRP_ELV_VAL.Maximum Then
            numVRP_ELV_VAL.Value = numVRP_ELV_VAL.Maximum
        Else
            numVRP_ELV_VAL.Value = fclsMain.CampNavOffsets.VRP.Elv
        End If
        ' VRPPUP fills the numVRPPUP_ controls and pairs with VIPPUP on the VIP side.
        If fclsMain.CampNavOffsets.VRPPUP.Stpt < numVRPPUP_STPTnr.Minimum Then
            numVRPPUP_STPTnr.Value = numVRPPUP_STPTnr.Minimum
        ElseIf fclsMain.CampNavOffsets.VRPPUP.Stpt > numVRPPUP_STPTnr.Maximum Then
            numVRPPUP_STPTnr.Value = numVRPPUP_STPTnr.Maximum
        Else
            numVRPPUP_STPTnr.Value = fclsMain.CampNavOffsets.VRPPUP.Stpt
        End If
        If fclsMain.CampNavOffsets.VRPPUP.Bearing < numVRPPUP_BRG_VAL.Minimum Then
            numVRPPUP_BRG_VAL.Value = numVRPPUP_BRG_VAL.Minimum
        ElseIf fclsMain.CampNavOffsets.VRPPUP.Bearing > numVRPPUP_BRG_VAL.Maximum Then
            numVRPPUP_BRG_VAL.Value = numVRPPUP_BRG_VAL.Maximum
        Else
            numVRPPUP_BRG_VAL.Value = fclsMain.CampNavOffsets.VRPPUP.Bearing
        End If
        If fclsMain.CampNavOffsets.VRPPUP.Range < numVRPPUP_RNG_VAL.Minimum Then
            numVRPPUP_RNG_VAL.Value = numVRPPUP_RNG_VAL.Minimum
        ElseIf fclsMain.CampNavOffsets.VRPPUP.Range > numVRPPUP_RNG_VAL.Maximum Then
            numVRPPUP_RNG_VAL.Value = numVRPPUP_RNG_VAL.Maximum
        Else
            numVRPPUP_RNG_VAL.Value = fclsMain.CampNavOffsets.VRPPUP.Range
        End If
        If fclsMain.CampNavOffsets.VRPPUP.Elv < numVRPPUP_ELV_VAL.Minimum Then
            numVRPPUP_ELV_VAL.Value = numVRPPUP_ELV_VAL.Minimum
        ElseIf fclsMain.CampNavOffsets.VRPPUP.Elv > numVRPPUP_ELV_VAL.Maximum Then
            numVRPPUP_ELV_VAL.Value = numVRPPUP_ELV_VAL.Maximum
        Else
            numVRPPUP_ELV_VAL.Value = fclsMain.CampNavOffsets.VRPPUP.Elv
        End If
        ' Records with the _2 suffix feed the VRP-side offset controls: OA1_2 goes to numVRPOA1_
        ' here, and OA2_2 to numVRPOA2_ next.
        If fclsMain.CampNavOffsets.OA1_2.Stpt < numVRPOA1_STPTnr.Minimum Then
            numVRPOA1_STPTnr.Value = numVRPOA1_STPTnr.Minimum
        ElseIf fclsMain.CampNavOffsets.OA1_2.Stpt > numVRPOA1_STPTnr.Maximum Then
            numVRPOA1_STPTnr.Value = numVRPOA1_STPTnr.Maximum
        Else
            numVRPOA1_STPTnr.Value = fclsMain.CampNavOffsets.OA1_2.Stpt
        End If
        If fclsMain.CampNavOffsets.OA1_2.Bearing < numVRPOA1_BRG_VAL.Minimum Then
            numVRPOA1_BRG_VAL.Value = numVRPOA1_BRG_VAL.Minimum
        ElseIf fclsMain.CampNavOffsets.OA1_2.Bearing > numVRPOA1_BRG_VAL.Maximum Then
            numVRPOA1_BRG_VAL.Value = numVRPOA1_BRG_VAL.Maximum
        Else
            numVRPOA1_BRG_VAL.Value = fclsMain.CampNavOffsets.OA1_2.Bearing
        End If
        If fclsMain.CampNavOffsets.OA1_2.Range < numVRPOA1_RNG_VAL.Minimum Then
            numVRPOA1_RNG_VAL.Value = numVRPOA1_RNG_VAL.Minimum
        ElseIf fclsMain.CampNavOffsets.OA1_2.Range > numVRPOA1_RNG_VAL.Maximum Then
            numVRPOA1_RNG_VAL.Value = numVRPOA1_RNG_VAL.Maximum
        Else
            numVRPOA1_RNG_VAL.Value = fclsMain.CampNavOffsets.OA1_2.Range
        End If
        If fclsMain.CampNavOffsets.OA1_2.Elv < numVRPOA1_ELV_VAL.Minimum Then
            numVRPOA1_ELV_VAL.Value = numVRPOA1_ELV_VAL.Minimum
        ElseIf fclsMain.CampNavOffsets.OA1_2.Elv > numVRPOA1_ELV_VAL.Maximum Then
            numVRPOA1_ELV_VAL.Value = numVRPOA1_ELV_VAL.Maximum
        Else
            numVRPOA1_ELV_VAL.Value = fclsMain.CampNavOffsets.OA1_2.Elv
        End If
        ' OA2_2 is the eighth and last record. By the end of its Elv block, all 32 fields (eight
        ' records with four fields each) have been assigned exactly once.
        If fclsMain.CampNavOffsets.OA2_2.Stpt < numVRPOA2_STPTnr.Minimum Then
            numVRPOA2_STPTnr.Value = numVRPOA2_STPTnr.Minimum
        ElseIf fclsMain.CampNavOffsets.OA2_2.Stpt > numVRPOA2_STPTnr.Maximum Then
            numVRPOA2_STPTnr.Value = numVRPOA2_STPTnr.Maximum
        Else
            numVRPOA2_STPTnr.Value = fclsMain.CampNavOffsets.OA2_2.Stpt
        End If
        If fclsMain.CampNavOffsets.OA2_2.Bearing < numVRPOA2_BRG_VAL.Minimum Then
            numVRPOA2_BRG_VAL.Value = numVRPOA2_BRG_VAL.Minimum
        ElseIf fclsMain.CampNavOffsets.OA2_2.Bearing > numVRPOA2_BRG_VAL.Maximum Then
            numVRPOA2_BRG_VAL.Value = numVRPOA2_BRG_VAL.Maximum
        Else
            numVRPOA2_BRG_VAL.Value = fclsMain.CampNavOffsets.OA2_2.Bearing
        End If
        If fclsMain.CampNavOffsets.OA2_2.Range < numVRPOA2_RNG_VAL.Minimum Then
            numVRPOA2_RNG_VAL.Value = numVRPOA2_RNG_VAL.Minimum
        ElseIf fclsMain.CampNavOffsets.OA2_2.Range > numVRPOA2_RNG_VAL.Maximum Then
            numVRPOA2_RNG_VAL.Value = numVRPOA2_RNG_VAL.Maximum
        Else
            numVRPOA2_RNG_VAL.Value = fclsMain.CampNavOffsets.OA2_2.Range
        End If
        If fclsMain.CampNavOffsets.OA2_2.Elv < numVRPOA2_ELV_VAL.Minimum Then
            numVRPOA2_ELV_VAL.Value = numVRPOA2_ELV_VAL.Minimum
        ElseIf fclsMain.CampNavOffsets.OA2_2.Elv > numVRPOA2_ELV_VAL.Maximum Then
            numVRPOA2_ELV_VAL.Value = numVRPOA2_ELV_VAL.Maximum
        Else
            numVRPOA2_ELV_VAL.Value = fclsMain.CampNavOffsets.OA2_2.Elv
        End If
        ' The data card is rebuilt only after every control holds its new value, so whatever it
        ' reads from this screen reflects the whole refresh rather than part of it.
        fclsMain.cntDataCard.FillDataCard()
        ' The comm card is rebuilt in the same step, so both cards are refreshed every time the
        ' navigation offsets are reloaded.
        fclsMain.cntDataCard.FillCommCard()
    End Sub
    ''' <summary>
    ''' Shows exactly one of pnlRefCenter, pnlRefLeft and pnlRefRight according to
    ''' CampNavOffsets.Modesel, and hides the other two.
    ''' </summary>
    Private Sub Mode()
        ' There is no Case Else. A Modesel value other than center, left or right changes no
        ' panel, so whichever panels were visible before stay visible.
        Select Case fclsMain.CampNavOffsets.Modesel
            Case navmode.center
                ' BringToFront puts the chosen panel at the top of its container's z-order, so it
                ' draws above the other panels where they overlap.
                pnlRefCenter.Visible = True
                pnlRefCenter.BringToFront()
                pnlRefLeft.Visible = False
                pnlRefRight.Visible = False
            Case navmode.left
                ' The left case follows the same pattern: show the panel and raise it before
                ' hiding the other two, so exactly one panel stays visible.
                pnlRefLeft.Visible = True
                pnlRefLeft.BringToFront()
                pnlRefCenter.Visible = False
                pnlRefRight.Visible = False
            Case navmode.right
                ' The right case shows pnlRefRight and hides the centre and left panels,
                ' completing the rule that only the panel matching Modesel is shown.
                pnlRefRight.Visible = True
                pnlRefRight.BringToFront()
                pnlRefLeft.Visible = False
                pnlRefCenter.Visible = False
        End Select
    End Sub
End Class
