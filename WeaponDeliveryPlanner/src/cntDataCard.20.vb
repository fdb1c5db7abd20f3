' Drives a data card's clicks and hovers. Double-clicking a non-empty action label opens the
' target for that row. Hovering over a range-term label shows a shared explanation panel, which
' the mouse-leave handler hides again. Clicking a callsign button selects that package flight,
' refreshes the card and opens a modal loadout dialog filled from fclsMain's shared tables. Edits
' to the IDM and TACAN boxes are written into the tblFlight entry chosen by SelFltInPack (1 to 5,
' one-based), and only while blnFillFlight is False; so the callsign handlers must set
' SelFltInPack before these edits can reach the right flight.
Partial Public Class cntDataCard
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Each action label maps to ShowTarget with its own number minus one, a zero-based row index:
    ''' lblAction4 passes 3 and lblAction24 passes 23. A blank label means an empty row, so the
    ''' double-click does nothing and ShowTarget never gets an unused index.
    ''' </summary>
    Private Sub lblAction4_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblAction4.DoubleClick
        If lblAction4.Text <> "" Then ShowTarget(3)
    End Sub
    Private Sub lblAction5_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblAction5.DoubleClick
        If lblAction5.Text <> "" Then ShowTarget(4)
    End Sub
    Private Sub lblAction6_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblAction6.DoubleClick
        If lblAction6.Text <> "" Then ShowTarget(5)
    End Sub
    Private Sub lblAction7_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblAction7.DoubleClick
        If lblAction7.Text <> "" Then ShowTarget(6)
    End Sub
    Private Sub lblAction8_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblAction8.DoubleClick
        If lblAction8.Text <> "" Then ShowTarget(7)
    End Sub
    Private Sub lblAction9_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblAction9.DoubleClick
        If lblAction9.Text <> "" Then ShowTarget(8)
    End Sub

    ''' <summary>
    ''' Same mapping past nine: lblAction10 gives index 9, so the label number and the index always
    ''' differ by exactly one.
    ''' </summary>
    Private Sub lblAction10_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblAction10.DoubleClick
        If lblAction10.Text <> "" Then ShowTarget(9)
    End Sub
    Private Sub lblAction11_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblAction11.DoubleClick
        If lblAction11.Text <> "" Then ShowTarget(10)
    End Sub

    Private Sub lblAction12_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblAction12.DoubleClick
        If lblAction12.Text <> "" Then ShowTarget(11)
    End Sub
    Private Sub lblAction13_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblAction13.DoubleClick
        If lblAction13.Text <> "" Then ShowTarget(12)
    End Sub
    Private Sub lblAction14_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblAction14.DoubleClick
        If lblAction14.Text <> "" Then ShowTarget(13)
    End Sub
    Private Sub lblAction15_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblAction15.DoubleClick
        If lblAction15.Text <> "" Then ShowTarget(14)
    End Sub
    Private Sub lblAction16_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblAction16.DoubleClick
        If lblAction16.Text <> "" Then ShowTarget(15)
    End Sub
    Private Sub lblAction17_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblAction17.DoubleClick
        If lblAction17.Text <> "" Then ShowTarget(16)
    End Sub
    Private Sub lblAction18_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblAction18.DoubleClick
        If lblAction18.Text <> "" Then ShowTarget(17)
    End Sub
    Private Sub lblAction19_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblAction19.DoubleClick
        If lblAction19.Text <> "" Then ShowTarget(18)
    End Sub

    ''' <summary>
    ''' Handlers continue the pattern unchanged; adding a label means adding a handler whose index
    ''' is its number minus one.
    ''' </summary>
    Private Sub lblAction20_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblAction20.DoubleClick
        If lblAction20.Text <> "" Then ShowTarget(19)
    End Sub
    Private Sub lblAction21_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblAction21.DoubleClick
        If lblAction21.Text <> "" Then ShowTarget(20)
    End Sub
    Private Sub lblAction22_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblAction22.DoubleClick
        If lblAction22.Text <> "" Then ShowTarget(21)
    End Sub
    Private Sub lblAction23_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblAction23.DoubleClick
        If lblAction23.Text <> "" Then ShowTarget(22)
    End Sub
    ''' <summary>
    ''' Last handler here, giving the highest index, 23.
    ''' </summary>
    Private Sub lblAction24_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblAction24.DoubleClick
        If lblAction24.Text <> "" Then ShowTarget(23)
    End Sub
    ''' <summary>
    ''' Opens the takeoff-spec editors preset from the performance control. Values are copied first
    ''' so the editors appear already holding the current pitch and power selection, not stale local
    ''' values.
    ''' </summary>
    Private Sub lblTOSpec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblTOSpec.Click
        ' CDec converts the selected pitch item; the resulting decimal must lie within numPitch's
        ' Minimum and Maximum, or assigning Value throws before the editors are shown.
        numPitch.Value = CDec(fclsMain.cntPerformance.cboPitch.SelectedItem)
        cboAB.SelectedItem = fclsMain.cntPerformance.cboPower.SelectedItem
        ' The pitch box, power combo and confirm button are shown together; nothing in this
        ' handler hides them again.
        numPitch.Visible = True
        cboAB.Visible = True
        btnToSpecSel.Visible = True
    End Sub

    ''' <summary>
    ''' All six tooltip handlers share one panel, grpBvrInfo, and differ only in text, top position
    ''' and height. In both layouts top plus height is constant: 370+50, 310+110, 280+140, 350+70,
    ''' 270+150 and 340+80 all give 420, and the other layout gives 590 (540+50 and so on). The
    ''' panel's bottom edge therefore stays fixed and taller texts grow it upward; keep that sum
    ''' when changing a height.
    ''' </summary>
    Private Sub lblClassTT_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblClassTT.MouseHover
        lblBvrInfo.Text = "Threat class with deviation in nm / 10.000' compared to base alt (25.000')." + _
           ControlChars.CrLf + "Example: Mig23 (+/-3)"
        ' Exact string comparison: only the value "1280x960" selects the x=448 layout; any other
        ' value, including an empty one, takes the x=810 placement.
        If fclsMain.Screen = "1280x960" Then
            grpBvrInfo.Location = New System.Drawing.Point(448, 370)
        Else
            grpBvrInfo.Location = New System.Drawing.Point(810, 540)
        End If
        ' Width is fixed at 448 for every term; the label is made 5 pixels narrower and 23 pixels
        ' shorter than the box, so with height 50 the label is 443 by 27.
        grpBvrInfo.Width = 448
        grpBvrInfo.Height = 50
        lblBvrInfo.Width = grpBvrInfo.Width - 5
        lblBvrInfo.Height = grpBvrInfo.Height - 23
        ' BringToFront comes before showing so the panel draws above neighbouring controls rather
        ' than under them.
        grpBvrInfo.BringToFront()
        grpBvrInfo.Visible = True
    End Sub
    ''' <summary>
    ''' Longest multi-line texts need taller panels; 110 here leaves the label 87 pixels high for
    ''' four lines.
    ''' </summary>
    Private Sub lblMtrTT_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMtrTT.MouseHover
        lblBvrInfo.Text = "MTR - Minimum Targeting Range (nm)." + ControlChars.CrLf + _
            "The range that the element lead needs to target or share a group to ensure group elimination " + _
            ControlChars.CrLf + "or support planned intercept flow in cases where the wingman has targeted first. " + _
            ControlChars.CrLf + "MTR is also where flight members may auto target any unassigned group in their AOR coverage in accordance with the targeting plan."
        ' Top moves up to 310 (or 480) so that 310+110 still ends at 420, matching the other
        ' tooltips.
        If fclsMain.Screen = "1280x960" Then
            grpBvrInfo.Location = New System.Drawing.Point(448, 310)
        Else
            grpBvrInfo.Location = New System.Drawing.Point(810, 480)
        End If
        grpBvrInfo.Width = 448
        grpBvrInfo.Height = 110
        lblBvrInfo.Width = grpBvrInfo.Width - 5
        lblBvrInfo.Height = grpBvrInfo.Height - 23
        grpBvrInfo.BringToFront()
        grpBvrInfo.Visible = True
    End Sub
    ''' <summary>
    ''' Six text segments; height 140 gives the label 117 pixels. Segments joined without CrLf wrap
    ''' inside the label rather than breaking lines.
    ''' </summary>
    Private Sub lblFrTT_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblFrTT.MouseHover
        lblBvrInfo.Text = "FR - Factor Range (nm)." + ControlChars.CrLf + _
        "During merge tactics, the minimum acceptable distance between the group being merged with and the next nearest group." + _
        ControlChars.CrLf + "Groups outside of this range are unlikely to affect the merge with the targeted group." + _
        ControlChars.CrLf + _
        "FR should allow engaging and killing the targeted group, egressing tail aspect to the second group," + _
        "and remaining outside that group’s maximum stern WEZ." + _
        ControlChars.CrLf + "FR is driven by threat weapons capability, fighter weapons capability, closure, and proficiency."
        ' Tops of 280 and 450 keep the bottom edge at 420 and 590 with height 140.
        If fclsMain.Screen = "1280x960" Then

            grpBvrInfo.Location = New System.Drawing.Point(448, 280)
        Else
            grpBvrInfo.Location = New System.Drawing.Point(810, 450)
        End If
        grpBvrInfo.Width = 448
        grpBvrInfo.Height = 140
        lblBvrInfo.Width = grpBvrInfo.Width - 5
        lblBvrInfo.Height = grpBvrInfo.Height - 23
        grpBvrInfo.BringToFront()
        grpBvrInfo.Visible = True
    End Sub
    ''' <summary>
    ''' Shortest of the range texts after the class one; height 70 keeps the bottom at 350+70 = 420.
    ''' </summary>
    Private Sub lblMarTT_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMarTT.MouseHover
        lblBvrInfo.Text = "MAR - Minimum Abort Range (nm)." + _
        ControlChars.CrLf + "The range at which an aircraft can execute an MDS-specific standard abort maneuver," + ControlChars.CrLf + _
        "kinematically defeat any missiles and momentarily remain outside an adversary's WEZ."
        If fclsMain.Screen = "1280x960" Then

            grpBvrInfo.Location = New System.Drawing.Point(448, 350)
        Else
            grpBvrInfo.Location = New System.Drawing.Point(810, 520)
        End If
        grpBvrInfo.Width = 448
        grpBvrInfo.Height = 70
        lblBvrInfo.Width = grpBvrInfo.Width - 5
        lblBvrInfo.Height = grpBvrInfo.Height - 23
        grpBvrInfo.BringToFront()
        grpBvrInfo.Visible = True
    End Sub
    ''' <summary>
    ''' Tallest panel of the set at 150, so it starts highest, at 270 (or 440).
    ''' </summary>
    Private Sub lblDrTT_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDrTT.MouseHover
        lblBvrInfo.Text = "DR - Decision Range (nm)." + ControlChars.CrLf + _
            "The minimum range at which a fighter can execute the briefed notch maneuver," + ControlChars.CrLf + _
            "remain there for a pre-briefed period of time in an attempt to defeat spikes, and then execute an abort maneuver." + _
            ControlChars.CrLf + "This maneuver will kinematically defeat any missiles shot at the fighter and" + _
            "momentarily keep the fighter outside the threat's maximum stern weapons employment zone (WEZ) once the abort maneuver is completed." + _
            ControlChars.CrLf + "This definition does not address an adversary’s capability to eventually enter a stern WEZ by continuing to run down the fighter."
        If fclsMain.Screen = "1280x960" Then

            grpBvrInfo.Location = New System.Drawing.Point(448, 270)
        Else
            grpBvrInfo.Location = New System.Drawing.Point(810, 440)
        End If
        grpBvrInfo.Width = 448
        grpBvrInfo.Height = 150
        lblBvrInfo.Width = grpBvrInfo.Width - 5
        lblBvrInfo.Height = grpBvrInfo.Height - 23
        grpBvrInfo.BringToFront()
        grpBvrInfo.Visible = True
    End Sub

    ''' <summary>
    ''' Height 80 with tops 340 and 510 keeps the shared bottom edge.
    ''' </summary>
    Private Sub lblDorTT_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDorTT.MouseHover
        lblBvrInfo.Text = "DOR - Desired out range (nm)." + _
            ControlChars.CrLf + "Range from the closest group where a fighter’s ""out"" maneuver will defeat any weapons in the air" + _
            "or still on the jet and preserve enough distance to recommit with sufficient time to re-engage the same group with launch-and-decide tactics."
        If fclsMain.Screen = "1280x960" Then

            grpBvrInfo.Location = New System.Drawing.Point(448, 340)
        Else
            grpBvrInfo.Location = New System.Drawing.Point(810, 510)
        End If
        grpBvrInfo.Width = 448
        grpBvrInfo.Height = 80
        lblBvrInfo.Width = grpBvrInfo.Width - 5
        lblBvrInfo.Height = grpBvrInfo.Height - 23
        grpBvrInfo.BringToFront()
        grpBvrInfo.Visible = True
    End Sub

    ''' <summary>
    ''' One handler serves all six tooltip labels. It only hides the panel; text, size and position
    ''' are left as they are and are overwritten by the next hover, so no reset is needed here.
    ''' </summary>
    Private Sub lblClassTT_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblClassTT.MouseLeave, lblDorTT.MouseLeave, lblDrTT.MouseLeave, lblMarTT.MouseLeave, lblFrTT.MouseLeave, lblMtrTT.MouseLeave
        grpBvrInfo.Visible = False
    End Sub

    ''' <summary>
    ''' All four seat buttons call the same SelectPilotSeat routine with no arguments; which button
    ''' was clicked is not passed in.
    ''' </summary>
    Private Sub rbnLead_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbnLead.Click
        SelectPilotSeat()
    End Sub
    Private Sub rbnWing_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbnWing.Click
        SelectPilotSeat()
    End Sub
    Private Sub rbnElmLead_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbnElmLead.Click
        SelectPilotSeat()
    End Sub
    Private Sub rbnElmWing_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbnElmWing.Click
        SelectPilotSeat()
    End Sub
    ''' <summary>
    ''' Slot 1 maps to Packages(0) and SelFltInPack 1; the other callsign handlers follow the same
    ''' offset, for example slot 3 reads Packages(2) and sets 3. If the button text is blank,
    ''' SelFlightNr and SelFltInPack keep their previous values, yet SelectCallsign, FillAutoFlight
    ''' and the loadout dialog still run against that earlier selection.
    ''' </summary>
    Private Sub rbnCallsign1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbnCallsign1.Click
        Dim f As fclsLoadout

        If rbnCallsign1.Text <> "" Then
            fclsMain.SelFlightNr = Packages(0).FltNr
            SelFltInPack = 1
        End If
        ' Selection state must be set before these two calls, since both run after it is assigned
        ' and take no arguments.
        SelectCallsign()
        FillAutoFlight()

        ' A new dialog is built for every click and disposed after it closes, so nothing from a
        ' previous opening carries over through the form object itself.
        f = New fclsLoadout()

        'New Weapon Planner Support
        f.Version = blnVersion
        ' Flight-specific data is passed only when a flight number is set, FlightTable exists and
        ' that entry has a loadout. The nested checks keep FlightTable(SelFlightNr) from being
        ' indexed on a missing table or a negative number. Otherwise the dialog gets only the
        ' reference tables below.
        If fclsMain.SelFlightNr >= 0 Then
            If Not fclsMain.FlightTable Is Nothing Then
                If Not fclsMain.FlightTable(fclsMain.SelFlightNr).loadout Is Nothing Then
                    f.Loadout = fclsMain.FlightTable(fclsMain.SelFlightNr).loadout
                    f.NrOfAc = fclsMain.GetNrOfAc(fclsMain.SelFlightNr)

                    ' ReadAcRackGroup runs for SelVeh first, because fclsMain.AcRackGroup is read
                    ' right after it and the dialog receives whatever that call left there.
                    fclsMain.ReadAcRackGroup(fclsMain.SelVeh)
                    f.AcRackGroup = fclsMain.AcRackGroup
                    f.BmsRackDataTable = fclsMain.BmsRackDataTable
                End If
            End If
        End If
        ' Reference tables are handed over on every path, whether or not a loadout was found.
        f.classTableEntries = fclsMain.classTableEntries
        f.WeaponDataEntries = fclsMain.WeaponDataEntries
        f.WeaponListDataTable = fclsMain.WeaponListDataTable
        f.SimWeaponDataEntries = fclsMain.SimWeaponDataEntries
        f.VehicleDataEntries = fclsMain.VehicleDataEntries

        ' AcNr is set from SelVeh even when no loadout was passed.
        f.AcNr = fclsMain.SelVeh
        ' ShowDialog blocks until the user closes the dialog; Dispose then releases the form's
        ' window resources.
        f.ShowDialog()
        f.Dispose()

    End Sub
    ''' <summary>
    ''' Same flow as slot 1, with Packages(1) and SelFltInPack 2.
    ''' </summary>
    Private Sub rbnCallsign2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbnCallsign2.Click
        Dim f As fclsLoadout

        If rbnCallsign2.Text <> "" Then
            fclsMain.SelFlightNr = Packages(1).FltNr
            SelFltInPack = 2
        End If
        SelectCallsign()
        FillAutoFlight()

        f = New fclsLoadout()

        'New Weapon Planner Support
        f.Version = blnVersion
        ' Same three guards as slot 1 before touching FlightTable.
        If fclsMain.SelFlightNr >= 0 Then
            If Not fclsMain.FlightTable Is Nothing Then
                If Not fclsMain.FlightTable(fclsMain.SelFlightNr).loadout Is Nothing Then
                    f.Loadout = fclsMain.FlightTable(fclsMain.SelFlightNr).loadout
                    f.NrOfAc = fclsMain.GetNrOfAc(fclsMain.SelFlightNr)

                    fclsMain.ReadAcRackGroup(fclsMain.SelVeh)
                    f.AcRackGroup = fclsMain.AcRackGroup
                    f.BmsRackDataTable = fclsMain.BmsRackDataTable
                End If
            End If
        End If
        f.classTableEntries = fclsMain.classTableEntries
        f.WeaponDataEntries = fclsMain.WeaponDataEntries
        f.WeaponListDataTable = fclsMain.WeaponListDataTable
        f.SimWeaponDataEntries = fclsMain.SimWeaponDataEntries
        f.VehicleDataEntries = fclsMain.VehicleDataEntries

        f.AcNr = fclsMain.SelVeh
        f.ShowDialog()
        f.Dispose()
    End Sub
    ''' <summary>
    ''' Slot 3: Packages(2), SelFltInPack 3.
    ''' </summary>
    Private Sub rbnCallsign3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbnCallsign3.Click
        Dim f As fclsLoadout

        If rbnCallsign3.Text <> "" Then
            fclsMain.SelFlightNr = Packages(2).FltNr
            SelFltInPack = 3
        End If
        SelectCallsign()
        FillAutoFlight()

        f = New fclsLoadout()

        'New Weapon Planner Support
        f.Version = blnVersion
        If fclsMain.SelFlightNr >= 0 Then
            If Not fclsMain.FlightTable Is Nothing Then
                If Not fclsMain.FlightTable(fclsMain.SelFlightNr).loadout Is Nothing Then
                    f.Loadout = fclsMain.FlightTable(fclsMain.SelFlightNr).loadout
                    f.NrOfAc = fclsMain.GetNrOfAc(fclsMain.SelFlightNr)

                    fclsMain.ReadAcRackGroup(fclsMain.SelVeh)
                    f.AcRackGroup = fclsMain.AcRackGroup
                    f.BmsRackDataTable = fclsMain.BmsRackDataTable
                End If
            End If
        End If
        f.classTableEntries = fclsMain.classTableEntries
        f.WeaponDataEntries = fclsMain.WeaponDataEntries
        f.WeaponListDataTable = fclsMain.WeaponListDataTable
        f.SimWeaponDataEntries = fclsMain.SimWeaponDataEntries
        f.VehicleDataEntries = fclsMain.VehicleDataEntries

        f.AcNr = fclsMain.SelVeh
        f.ShowDialog()
        f.Dispose()
    End Sub
    ''' <summary>
    ''' Slot 4: Packages(3), SelFltInPack 4.
    ''' </summary>
    Private Sub rbnCallsign4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbnCallsign4.Click
        Dim f As fclsLoadout

        If rbnCallsign4.Text <> "" Then
            fclsMain.SelFlightNr = Packages(3).FltNr
            SelFltInPack = 4
        End If
        SelectCallsign()
        FillAutoFlight()

        f = New fclsLoadout()

        'New Weapon Planner Support
        f.Version = blnVersion
        If fclsMain.SelFlightNr >= 0 Then
            If Not fclsMain.FlightTable Is Nothing Then
                If Not fclsMain.FlightTable(fclsMain.SelFlightNr).loadout Is Nothing Then
                    f.Loadout = fclsMain.FlightTable(fclsMain.SelFlightNr).loadout
                    f.NrOfAc = fclsMain.GetNrOfAc(fclsMain.SelFlightNr)

                    fclsMain.ReadAcRackGroup(fclsMain.SelVeh)
                    f.AcRackGroup = fclsMain.AcRackGroup
                    f.BmsRackDataTable = fclsMain.BmsRackDataTable
                End If
            End If
        End If
        f.classTableEntries = fclsMain.classTableEntries
        f.WeaponDataEntries = fclsMain.WeaponDataEntries
        f.WeaponListDataTable = fclsMain.WeaponListDataTable
        f.SimWeaponDataEntries = fclsMain.SimWeaponDataEntries
        f.VehicleDataEntries = fclsMain.VehicleDataEntries

        f.AcNr = fclsMain.SelVeh
        f.ShowDialog()
        f.Dispose()

    End Sub
    ''' <summary>
    ''' Slot 5: Packages(4), SelFltInPack 5, the highest slot these handlers set.
    ''' </summary>
    Private Sub rbnCallsign5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbnCallsign5.Click
        Dim f As fclsLoadout

        If rbnCallsign5.Text <> "" Then
            fclsMain.SelFlightNr = Packages(4).FltNr
            SelFltInPack = 5
        End If
        SelectCallsign()
        FillAutoFlight()

        f = New fclsLoadout()

        'New Weapon Planner Support
        f.Version = blnVersion
        If fclsMain.SelFlightNr >= 0 Then
            If Not fclsMain.FlightTable Is Nothing Then
                If Not fclsMain.FlightTable(fclsMain.SelFlightNr).loadout Is Nothing Then
                    f.Loadout = fclsMain.FlightTable(fclsMain.SelFlightNr).loadout
                    f.NrOfAc = fclsMain.GetNrOfAc(fclsMain.SelFlightNr)
                    ' Rack data is loaded only inside the loadout branch, so without a loadout the
                    ' dialog's AcRackGroup and BmsRackDataTable are not assigned here.
                    fclsMain.ReadAcRackGroup(fclsMain.SelVeh)
                    f.AcRackGroup = fclsMain.AcRackGroup
                    f.BmsRackDataTable = fclsMain.BmsRackDataTable
                End If
            End If
        End If
        f.classTableEntries = fclsMain.classTableEntries
        f.WeaponDataEntries = fclsMain.WeaponDataEntries
        f.WeaponListDataTable = fclsMain.WeaponListDataTable
        f.SimWeaponDataEntries = fclsMain.SimWeaponDataEntries
        f.VehicleDataEntries = fclsMain.VehicleDataEntries
        f.AcNr = fclsMain.SelVeh

        f.ShowDialog()
        f.Dispose()

    End Sub
    ''' <summary>
    ''' SelFltInPack 1 to 5 picks tblFlight(0) to (4), so 4 writes tblFlight(3). Any other value
    ''' falls back to tblFlight(0). When blnFillFlight is True nothing is written, so text set while
    ''' that flag is on does not echo back into the table.
    ''' </summary>
    Private Sub txtLead_IDM_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLead_IDM.TextChanged
        If Not blnFillFlight Then
            If SelFltInPack = 1 Then
                tblFlight(0).Lead_IDM = txtLead_IDM.Text
            ElseIf SelFltInPack = 2 Then
                tblFlight(1).Lead_IDM = txtLead_IDM.Text
            ElseIf SelFltInPack = 3 Then
                tblFlight(2).Lead_IDM = txtLead_IDM.Text
            ElseIf SelFltInPack = 4 Then
                tblFlight(3).Lead_IDM = txtLead_IDM.Text
            ElseIf SelFltInPack = 5 Then
                tblFlight(4).Lead_IDM = txtLead_IDM.Text
            Else
                tblFlight(0).Lead_IDM = txtLead_IDM.Text
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same slot selection and blnFillFlight guard as the lead IDM box, writing Wing1_IDM.
    ''' </summary>
    Private Sub txtWing1_IDM_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWing1_IDM.TextChanged
        If Not blnFillFlight Then
            If SelFltInPack = 1 Then
                tblFlight(0).Wing1_IDM = txtWing1_IDM.Text
            ElseIf SelFltInPack = 2 Then
                tblFlight(1).Wing1_IDM = txtWing1_IDM.Text
            ElseIf SelFltInPack = 3 Then
                tblFlight(2).Wing1_IDM = txtWing1_IDM.Text
            ElseIf SelFltInPack = 4 Then
                tblFlight(3).Wing1_IDM = txtWing1_IDM.Text
            ElseIf SelFltInPack = 5 Then
                tblFlight(4).Wing1_IDM = txtWing1_IDM.Text
            Else
                tblFlight(0).Wing1_IDM = txtWing1_IDM.Text
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same rule, writing Elem_IDM; out-of-range slots still land on tblFlight(0).
    ''' </summary>
    Private Sub txtElement_IDM_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtElement_IDM.TextChanged
        If Not blnFillFlight Then
            If SelFltInPack = 1 Then
                tblFlight(0).Elem_IDM = txtElement_IDM.Text
            ElseIf SelFltInPack = 2 Then
                tblFlight(1).Elem_IDM = txtElement_IDM.Text
            ElseIf SelFltInPack = 3 Then
                tblFlight(2).Elem_IDM = txtElement_IDM.Text
            ElseIf SelFltInPack = 4 Then
                tblFlight(3).Elem_IDM = txtElement_IDM.Text
            ElseIf SelFltInPack = 5 Then
                tblFlight(4).Elem_IDM = txtElement_IDM.Text
            Else
                tblFlight(0).Elem_IDM = txtElement_IDM.Text
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same rule for the fourth aircraft's IDM, stored in Wing4_IDM.
    ''' </summary>
    Private Sub txtWing4_IDM_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWing4_IDM.TextChanged
        If Not blnFillFlight Then
            If SelFltInPack = 1 Then
                tblFlight(0).Wing4_IDM = txtWing4_IDM.Text
            ElseIf SelFltInPack = 2 Then
                tblFlight(1).Wing4_IDM = txtWing4_IDM.Text
            ElseIf SelFltInPack = 3 Then
                tblFlight(2).Wing4_IDM = txtWing4_IDM.Text
            ElseIf SelFltInPack = 4 Then
                tblFlight(3).Wing4_IDM = txtWing4_IDM.Text
            ElseIf SelFltInPack = 5 Then
                tblFlight(4).Wing4_IDM = txtWing4_IDM.Text
            Else
                tblFlight(0).Wing4_IDM = txtWing4_IDM.Text
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike the IDM boxes, the lead TACAN text goes to two places, tblFlight(i).Lead_TCN and
    ''' Packages(i).TCN, with the same index i = SelFltInPack - 1, so both stay in step. The
    ''' fallback branch also writes both at index 0.
    ''' </summary>
    Private Sub txtLead_TCN_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLead_TCN.TextChanged
        If Not blnFillFlight Then
            If SelFltInPack = 1 Then
                tblFlight(0).Lead_TCN = txtLead_TCN.Text
                Packages(0).TCN = txtLead_TCN.Text
            ElseIf SelFltInPack = 2 Then
                tblFlight(1).Lead_TCN = txtLead_TCN.Text
                Packages(1).TCN = txtLead_TCN.Text
            ElseIf SelFltInPack = 3 Then
                tblFlight(2).Lead_TCN = txtLead_TCN.Text
                Packages(2).TCN = txtLead_TCN.Text
            ElseIf SelFltInPack = 4 Then
                tblFlight(3).Lead_TCN = txtLead_TCN.Text
                Packages(3).TCN = txtLead_TCN.Text
            ElseIf SelFltInPack = 5 Then
                tblFlight(4).Lead_TCN = txtLead_TCN.Text
                Packages(4).TCN = txtLead_TCN.Text
            Else
                tblFlight(0).Lead_TCN = txtLead_TCN.Text
                Packages(0).TCN = txtLead_TCN.Text
            End If
        End If
    End Sub

End Class
