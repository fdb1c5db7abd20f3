' Handles edits on a data-card panel covering two weapon profiles, two pairs of laser code boxes
' and the primary target. Each Leave handler validates its text box, clamps the value to a fixed
' range or restores it from the matching control on fclsMain.cntDTC. Most of them then write the
' value into fclsMain.CampAGB.Profile1, Profile2 or fclsMain.CampLaser, clear blnCallsignSaved and
' call Check_Saved_Status. Click handlers show one picker preselected from the matching cntDTC
' combo and hide the other pickers. Double-clicking the primary DMPI box resolves a target
' objective and building, turns its position into feet and lat/lon, and passes the results to
' SetTargetSTPTs and FillPriTarget.
Partial Public Class cntDataCard
    Inherits System.Windows.Forms.UserControl

#Region " Data 1 "

    ''' <summary>
    ''' Arm delay accepts 0 to 10, and out-of-range input is clamped and rewritten with two
    ''' decimals. The stored value is the delay times 100, passed through Format and back through
    ''' CSng, so "2.5" becomes 250 and "0.123" becomes 12.3.
    ''' </summary>
    Private Sub txtWpn_ArmDly1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWpn_ArmDly1.Leave
        Dim ad As String
        Dim iTmp As Double
        If IsNumeric(txtWpn_ArmDly1.Text) = True Then
            iTmp = CDbl(txtWpn_ArmDly1.Text)
            If iTmp < 0 Then
                iTmp = 0
                txtWpn_ArmDly1.Text = "00.00"
            ElseIf iTmp > 10 Then
                iTmp = 10
                txtWpn_ArmDly1.Text = "10.00"
            End If
            iTmp = iTmp * 100
            ad = Format(iTmp, "###.000000")
            ' An in-range entry is copied to the DTC control as typed. After a clamp, the copied
            ' text is the rewritten "00.00" or "10.00".
            fclsMain.cntDTC.mxtP1_C1_AD1.Text = txtWpn_ArmDly1.Text
        Else
            ' Non-numeric input is replaced by the text already in mxtP1_C1_AD1 and scaled the
            ' same way, so the profile ends up matching the DTC control.
            txtWpn_ArmDly1.Text = fclsMain.cntDTC.mxtP1_C1_AD1.Text
            iTmp = CDbl(txtWpn_ArmDly1.Text) * 100
            ad = Format(iTmp, "###.000000")
        End If
        ' Zero formats as ".000000" under this pattern, which still converts to 0.
        fclsMain.CampAGB.Profile1.C1_AD1 = CSng(ad)


        ' The flag is cleared first so that the following Check_Saved_Status call runs with the
        ' unsaved state.
        fclsMain.cntDTC.blnCallsignSaved = False
        fclsMain.cntDTC.Check_Saved_Status()
    End Sub
    ''' <summary>
    ''' Accepts 0 to 5000. CInt rounds fractional text, so "12.6" stores 13, while an in-range box
    ''' keeps what was typed.
    ''' </summary>
    Private Sub txtWpn_BA1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWpn_BA1.Leave
        Dim iTmp As Integer
        If IsNumeric(txtWpn_BA1.Text) = True Then
            iTmp = CInt(txtWpn_BA1.Text)
            If iTmp < 0 Then
                iTmp = 0
                txtWpn_BA1.Text = CStr(iTmp)
            ElseIf iTmp > 5000 Then
                iTmp = 5000
                txtWpn_BA1.Text = CStr(iTmp)
            End If
            ' The DTC control gets the clamped integer text, not the raw entry.
            fclsMain.cntDTC.mxtP1_C2_BA.Text = CStr(iTmp)
        Else
            txtWpn_BA1.Text = fclsMain.cntDTC.mxtP1_C2_BA.Text
        End If
        ' Reparsing the box works in both branches because it now holds either numeric text or the
        ' DTC copy.
        fclsMain.CampAGB.Profile1.C2_BA = CInt(txtWpn_BA1.Text)

        fclsMain.cntDTC.blnCallsignSaved = False
        fclsMain.cntDTC.Check_Saved_Status()
    End Sub
    ''' <summary>
    ''' Release angle is clamped to 0 to 90. Here the DTC control gets the box text itself, so an
    ''' in-range "45.5" is copied unrounded, while the profile stores CInt of it, which is 46.
    ''' </summary>
    Private Sub txtWpn_RelAngle1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWpn_RelAngle1.Leave
        Dim iTmp As Integer
        If IsNumeric(txtWpn_RelAngle1.Text) = True Then
            iTmp = CInt(txtWpn_RelAngle1.Text)
            If iTmp < 0 Then
                iTmp = 0
                txtWpn_RelAngle1.Text = CStr(iTmp)
            ElseIf iTmp > 90 Then
                iTmp = 90
                txtWpn_RelAngle1.Text = CStr(iTmp)
            End If
            fclsMain.cntDTC.mxtP1_Angle.Text = txtWpn_RelAngle1.Text
        Else
            txtWpn_RelAngle1.Text = fclsMain.cntDTC.mxtP1_Angle.Text
        End If
        fclsMain.CampAGB.Profile1.Release_Angle = CInt(txtWpn_RelAngle1.Text)

        fclsMain.cntDTC.blnCallsignSaved = False
        fclsMain.cntDTC.Check_Saved_Status()
    End Sub
    ''' <summary>
    ''' Shows the profile 1 SGL/PAIR picker at the index of cboP1_SGL_PAIR and hides the sub-mode
    ''' and fuze pickers of both profiles.
    ''' </summary>
    Private Sub txtWpn_SGLPAIR1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWpn_SGLPAIR1.Click
        cboSGL_PAIR1.SelectedIndex = fclsMain.cntDTC.cboP1_SGL_PAIR.SelectedIndex
        cboSGL_PAIR1.Visible = True
        btnSGL_PAIR1.Visible = True
        cboSubMode1.Visible = False
        cboFuze1.Visible = False
        btnSubMode1.Visible = False
        btnFuse1.Visible = False
        cboSubMode2.Visible = False
        cboFuze2.Visible = False
        btnSubMode2.Visible = False
        btnFuse2.Visible = False
    End Sub
    ''' <summary>
    ''' Numeric pulse text is mirrored to mxtP1_Pulse and stored without any clamp.
    ''' </summary>
    Private Sub txtWpn_Ripple1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWpn_Ripple1.Leave
        Dim iTmp As Integer
        If IsNumeric(txtWpn_Ripple1.Text) = True Then
            iTmp = CInt(txtWpn_Ripple1.Text)
            fclsMain.cntDTC.mxtP1_Pulse.Text = txtWpn_Ripple1.Text
        Else
            iTmp = CInt(fclsMain.cntDTC.mxtP1_Pulse.Text)
            iTmp -= 1
            If iTmp = -1 Then iTmp = 0
            txtWpn_Ripple1.Text = fclsMain.cntDTC.mxtP1_Pulse.Text
        End If
        fclsMain.CampAGB.Profile1.Release_Pulse = iTmp

        fclsMain.cntDTC.blnCallsignSaved = False
        fclsMain.cntDTC.Check_Saved_Status()
    End Sub
    ''' <summary>
    ''' Spacing is clamped to 0 to 500 and follows the BA pattern: the DTC control receives the
    ''' clamped integer text.
    ''' </summary>
    Private Sub txtWpn_Space1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWpn_Space1.Leave
        Dim iTmp As Integer
        If IsNumeric(txtWpn_Space1.Text) = True Then
            iTmp = CInt(txtWpn_Space1.Text)
            If iTmp < 0 Then
                iTmp = 0
                txtWpn_Space1.Text = CStr(iTmp)
            ElseIf iTmp > 500 Then
                iTmp = 500
                txtWpn_Space1.Text = CStr(iTmp)
            End If
            fclsMain.cntDTC.mxtP1_Spacing.Text = CStr(iTmp)
        Else
            txtWpn_Space1.Text = fclsMain.cntDTC.mxtP1_Spacing.Text
        End If
        fclsMain.CampAGB.Profile1.Release_Spacing = CInt(txtWpn_Space1.Text)

        fclsMain.cntDTC.blnCallsignSaved = False
        fclsMain.cntDTC.Check_Saved_Status()
    End Sub
    ''' <summary>
    ''' Numeric text in (0, 9999] is converted with CShort, and anything else becomes 1688. The
    ''' result is then held to 1111 to 2888 with a warning, so "500" becomes 1111 and "3000" becomes
    ''' 2888.
    ''' </summary>
    Private Sub txtLaserLST1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLaserLST1.Leave
        Dim Tmp As Int16
        If IsNumeric(txtLaserLST1.Text) Then
            ' The upper bound keeps CShort within Int16. A small fraction passes this test, for
            ' example "0.3" converts to 0 and is then raised to 1111.
            If CDbl(txtLaserLST1.Text) > 0 And CDbl(txtLaserLST1.Text) <= 9999 Then
                Tmp = CShort(txtLaserLST1.Text)
            Else
                Tmp = 1688
            End If
        Else
            ' 1688 lies inside 1111 to 2888, so neither clamp below fires for it and no message is
            ' shown.
            Tmp = 1688
        End If
        If Tmp < 1111 Then
            MessageBox.Show("Laser LST Code minimum: 1111", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Tmp = 1111
            txtLaserLST1.Text = CStr(Tmp)
        End If
        If Tmp > 2888 Then
            MessageBox.Show("Laser LST Code maximum: 2888", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Tmp = 2888
            txtLaserLST1.Text = CStr(Tmp)
        End If
        ' The DTC box is filled from the stored CampLaser value rather than from the text box.
        fclsMain.CampLaser.LSTCode = Tmp
        fclsMain.cntDTC.mxtLaserLST.Text = CStr(fclsMain.CampLaser.LSTCode)

        fclsMain.cntDTC.blnCallsignSaved = False
        fclsMain.cntDTC.Check_Saved_Status()
    End Sub
    ''' <summary>
    ''' Same parse and clamp rules as the LST handler, but the result goes to CampLaser.LaserCode
    ''' and mxtLaserCode.
    ''' </summary>
    Private Sub txtLaserCode1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLaserCode1.Leave
        Dim Tmp As Int16
        If IsNumeric(txtLaserCode1.Text) Then
            If CDbl(txtLaserCode1.Text) > 0 And CDbl(txtLaserCode1.Text) <= 9999 Then
                Tmp = CShort(txtLaserCode1.Text)
            Else
                Tmp = 1688
            End If
        Else
            Tmp = 1688
        End If
        If Tmp < 1111 Then
            MessageBox.Show("Laser TGP Code minimum: 1111", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Tmp = 1111
            txtLaserCode1.Text = CStr(Tmp)
        End If
        If Tmp > 2888 Then
            MessageBox.Show("Laser TGP Code maximum: 2888", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Tmp = 2888
            txtLaserCode1.Text = CStr(Tmp)
        End If
        fclsMain.CampLaser.LaserCode = Tmp
        fclsMain.cntDTC.mxtLaserCode.Text = CStr(fclsMain.CampLaser.LaserCode)

        fclsMain.cntDTC.blnCallsignSaved = False
        fclsMain.cntDTC.Check_Saved_Status()
    End Sub

#End Region

#Region " Data 2 "

    ''' <summary>
    ''' Wired to txtWpn_SubMode2. Shows the profile 2 sub-mode picker at the cboP2_SubMode index and
    ''' hides the fuze and SGL/PAIR pickers of both profiles.
    ''' </summary>
    Private Sub txtWpn_Mode2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWpn_SubMode2.Click
        cboSubMode2.SelectedIndex = fclsMain.cntDTC.cboP2_SubMode.SelectedIndex
        cboSubMode2.Visible = True
        btnSubMode2.Visible = True
        cboFuze1.Visible = False
        cboSGL_PAIR1.Visible = False
        btnFuse1.Visible = False
        btnSGL_PAIR1.Visible = False
        cboFuze2.Visible = False
        cboSGL_PAIR2.Visible = False
        btnFuse2.Visible = False
        btnSGL_PAIR2.Visible = False
    End Sub
    ''' <summary>
    ''' Shows the profile 2 fuze picker at the cboP2_Fuze index and hides the sub-mode and SGL/PAIR
    ''' pickers of both profiles.
    ''' </summary>
    Private Sub txtWpn_Fuse2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWpn_Fuse2.Click
        cboFuze2.SelectedIndex = fclsMain.cntDTC.cboP2_Fuze.SelectedIndex
        cboFuze2.Visible = True
        btnFuse2.Visible = True
        cboSubMode1.Visible = False
        cboSGL_PAIR1.Visible = False
        btnSubMode1.Visible = False
        btnSGL_PAIR1.Visible = False
        cboSubMode2.Visible = False
        cboSGL_PAIR2.Visible = False
        btnSubMode2.Visible = False
        btnSGL_PAIR2.Visible = False
    End Sub
    ''' <summary>
    ''' Uses the same 0 to 10 clamp and ×100 scaling as profile 1, against mxtP2_C1_AD1 and
    ''' Profile2.C1_AD1.
    ''' </summary>
    Private Sub txtWpn_ArmDly2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWpn_ArmDly2.Leave
        Dim ad As String
        Dim iTmp As Double
        If IsNumeric(txtWpn_ArmDly2.Text) = True Then
            iTmp = CDbl(txtWpn_ArmDly2.Text)
            If iTmp < 0 Then
                iTmp = 0
                txtWpn_ArmDly2.Text = "00.00"
            ElseIf iTmp > 10 Then
                iTmp = 10
                txtWpn_ArmDly2.Text = "10.00"
            End If
            iTmp = iTmp * 100
            ad = Format(iTmp, "###.000000")
            fclsMain.cntDTC.mxtP2_C1_AD1.Text = txtWpn_ArmDly2.Text
        Else
            txtWpn_ArmDly2.Text = fclsMain.cntDTC.mxtP2_C1_AD1.Text
            iTmp = CDbl(txtWpn_ArmDly2.Text) * 100
            ad = Format(iTmp, "###.000000")
        End If
        fclsMain.CampAGB.Profile2.C1_AD1 = CSng(ad)

        fclsMain.cntDTC.blnCallsignSaved = False
        fclsMain.cntDTC.Check_Saved_Status()
    End Sub
    ''' <summary>
    ''' Uses the same 0 to 5000 clamp as profile 1, against mxtP2_C2_BA and Profile2.C2_BA.
    ''' </summary>
    Private Sub txtWpn_BA2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWpn_BA2.Leave
        Dim iTmp As Integer
        If IsNumeric(txtWpn_BA2.Text) = True Then
            iTmp = CInt(txtWpn_BA2.Text)
            If iTmp < 0 Then
                iTmp = 0
                txtWpn_BA2.Text = CStr(iTmp)
            ElseIf iTmp > 5000 Then
                iTmp = 5000
                txtWpn_BA2.Text = CStr(iTmp)
            End If
            fclsMain.cntDTC.mxtP2_C2_BA.Text = CStr(iTmp)
        Else
            txtWpn_BA2.Text = fclsMain.cntDTC.mxtP2_C2_BA.Text
        End If
        fclsMain.CampAGB.Profile2.C2_BA = CInt(txtWpn_BA2.Text)

        fclsMain.cntDTC.blnCallsignSaved = False
        fclsMain.cntDTC.Check_Saved_Status()
    End Sub
    ''' <summary>
    ''' Uses the same 0 to 90 clamp as profile 1; the box text, not the rounded value, is copied to
    ''' mxtP2_Angle.
    ''' </summary>
    Private Sub txtWpn_RelAngle2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWpn_RelAngle2.Leave
        Dim iTmp As Integer
        If IsNumeric(txtWpn_RelAngle2.Text) = True Then
            iTmp = CInt(txtWpn_RelAngle2.Text)
            If iTmp < 0 Then
                iTmp = 0
                txtWpn_RelAngle2.Text = CStr(iTmp)
            ElseIf iTmp > 90 Then
                iTmp = 90
                txtWpn_RelAngle2.Text = CStr(iTmp)
            End If
            fclsMain.cntDTC.mxtP2_Angle.Text = txtWpn_RelAngle2.Text
        Else
            txtWpn_RelAngle2.Text = fclsMain.cntDTC.mxtP2_Angle.Text
        End If
        fclsMain.CampAGB.Profile2.Release_Angle = CInt(txtWpn_RelAngle2.Text)

        fclsMain.cntDTC.blnCallsignSaved = False
        fclsMain.cntDTC.Check_Saved_Status()
    End Sub
    ''' <summary>
    ''' Shows the profile 2 SGL/PAIR picker at the cboP2_SGL_PAIR index and hides the sub-mode and
    ''' fuze pickers of both profiles.
    ''' </summary>
    Private Sub txtWpn_SGLPAIR2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWpn_SGLPAIR2.Click
        cboSGL_PAIR2.SelectedIndex = fclsMain.cntDTC.cboP2_SGL_PAIR.SelectedIndex
        cboSGL_PAIR2.Visible = True
        btnSGL_PAIR2.Visible = True
        cboSubMode1.Visible = False
        cboFuze1.Visible = False
        btnSubMode1.Visible = False
        btnFuse1.Visible = False
        cboSubMode2.Visible = False
        cboFuze2.Visible = False
        btnSubMode2.Visible = False
        btnFuse2.Visible = False
    End Sub
    ''' <summary>
    ''' Numeric pulse text goes unclamped to mxtP2_Pulse and Profile2.Release_Pulse.
    ''' </summary>
    Private Sub txtWpn_Ripple2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWpn_Ripple2.Leave
        Dim iTmp As Integer
        If IsNumeric(txtWpn_Ripple2.Text) = True Then
            iTmp = CInt(txtWpn_Ripple2.Text)
            fclsMain.cntDTC.mxtP2_Pulse.Text = txtWpn_Ripple2.Text
        Else
            iTmp = CInt(fclsMain.cntDTC.mxtP2_Pulse.Text)
            iTmp -= 1
            If iTmp = -1 Then iTmp = 0
            txtWpn_Ripple2.Text = fclsMain.cntDTC.mxtP2_Pulse.Text
        End If
        fclsMain.CampAGB.Profile2.Release_Pulse = iTmp

        fclsMain.cntDTC.blnCallsignSaved = False
        fclsMain.cntDTC.Check_Saved_Status()
    End Sub
    ''' <summary>
    ''' Uses the same 0 to 500 clamp as profile 1, against mxtP2_Spacing and
    ''' Profile2.Release_Spacing.
    ''' </summary>
    Private Sub txtWpn_Space2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWpn_Space2.Leave
        Dim iTmp As Integer
        If IsNumeric(txtWpn_Space2.Text) = True Then
            iTmp = CInt(txtWpn_Space2.Text)
            If iTmp < 0 Then
                iTmp = 0
                txtWpn_Space2.Text = CStr(iTmp)
            ElseIf iTmp > 500 Then
                iTmp = 500
                txtWpn_Space2.Text = CStr(iTmp)
            End If
            fclsMain.cntDTC.mxtP2_Spacing.Text = CStr(iTmp)
        Else
            txtWpn_Space2.Text = fclsMain.cntDTC.mxtP2_Spacing.Text
        End If
        fclsMain.CampAGB.Profile2.Release_Spacing = CInt(txtWpn_Space2.Text)

        fclsMain.cntDTC.blnCallsignSaved = False
        fclsMain.cntDTC.Check_Saved_Status()
    End Sub
    ''' <summary>
    ''' Parses and clamps exactly as txtLaserLST1_Leave does. The box text is rewritten only when a
    ''' clamp fires.
    ''' </summary>
    Private Sub txtLaserLST2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLaserLST2.Leave
        Dim Tmp As Int16
        If IsNumeric(txtLaserLST2.Text) Then
            If CDbl(txtLaserLST2.Text) > 0 And CDbl(txtLaserLST2.Text) <= 9999 Then
                Tmp = CShort(txtLaserLST2.Text)
            Else
                Tmp = 1688
            End If
        Else
            Tmp = 1688
        End If
        If Tmp < 1111 Then
            MessageBox.Show("Laser LST Code minimum: 1111", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Tmp = 1111
            txtLaserLST2.Text = CStr(Tmp)
        End If
        If Tmp > 2888 Then
            MessageBox.Show("Laser LST Code maximum: 2888", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Tmp = 2888
            txtLaserLST2.Text = CStr(Tmp)
        End If
    End Sub
    ''' <summary>
    ''' Parses and clamps exactly as txtLaserCode1_Leave does. The box text is rewritten only when a
    ''' clamp fires.
    ''' </summary>
    Private Sub txtLaserCode2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLaserCode2.Leave
        Dim Tmp As Int16
        If IsNumeric(txtLaserCode2.Text) Then
            If CDbl(txtLaserCode2.Text) > 0 And CDbl(txtLaserCode2.Text) <= 9999 Then
                Tmp = CShort(txtLaserCode2.Text)
            Else
                Tmp = 1688
            End If
        Else
            Tmp = 1688
        End If
        If Tmp < 1111 Then
            MessageBox.Show("Laser TGP Code minimum: 1111", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Tmp = 1111
            txtLaserCode2.Text = CStr(Tmp)
        End If
        If Tmp > 2888 Then
            MessageBox.Show("Laser TGP Code maximum: 2888", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Tmp = 2888
            txtLaserCode2.Text = CStr(Tmp)
        End If
    End Sub

#End Region

#Region "Primary Target"

    Private Sub txtDMPI_Pri_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtDMPI_Pri.MouseDoubleClick

        ' A value of -1 means no flight is selected. A flight with one waypoint or fewer is also
        ' skipped.
        If fclsMain.SelFlightNr = -1 Then Exit Sub
        If fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints.Length <= 1 Then Exit Sub

        Dim objID As BMSUtils.F4Structs.VU_ID
        Dim ObjCt As Integer
        Dim ObjNr As Integer
        Dim ObjNrF As Integer
        Dim blnTarget As Boolean = True
        Dim objTgtBld As Integer

        ObjNrF = -1
        ' With no strike steerpoint, the user picks an objective and building in
        ' fclsTargetSelection. Cancelling disposes the dialog and leaves the handler.
        If PriStrikeStpt = -1 Then
            Dim fTgtSel As New fclsTargetSelection
            Dim Ergebnis As DialogResult = fTgtSel.ShowDialog()
            If Not Ergebnis = Windows.Forms.DialogResult.OK Then
                fTgtSel.Dispose()
                Exit Sub
            End If
            objID = fclsMain.ObjectiveTable(fTgtSel.SelObjective).id
            ' ObjNrF keeps the chosen objective index for FillPriTarget, because ObjNr is only set
            ' further down.
            ObjNrF = fclsMain.GetObjNr(objID)
            objTgtBld = fTgtSel.TgtBld
            fTgtSel.Dispose()
            blnTarget = False
        Else
            ' Otherwise the objective is the one named by the strike waypoint's TargetID.
            objID = fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints(PriStrikeStpt).TargetID
            blnTarget = True
        End If
        If objID.num_ = 0 Then Exit Sub
        ObjCt = -1

        Dim objCtX As Integer
        ' A positive id must also resolve to a class table entry, or the handler exits; this
        ' applies to the dialog path as well. A negative id skips the lookups and leaves objCtX at
        ' -1, which later keeps fclsFed from opening.
        If objID.num_ > -1 Then
            ObjCt = fclsMain.GetObjCt(objID)
            If ObjCt <= -1 Then Exit Sub
            ObjNr = fclsMain.GetObjNr(objID)
            objCtX = fclsMain.classTableEntries(ObjCt).dataType
        Else
            objCtX = -1
        End If

        ' Only the waypoint path opens fclsFed. The dialog path goes straight to FillPriTarget
        ' with the objective and building picked in fclsTargetSelection.
        If blnTarget = True Then
            If objCtX <> -1 Then
                ' The building picker is preloaded with the class data type, the objective index
                ' and the waypoint's current building.
                Dim f As New fclsFed
                f.SelectTgt = True
                f.SelObj = objCtX
                f.SelObjective = ObjNr
                f.TgtBld = fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints(PriStrikeStpt).TargetBuilding
                Dim Ergebnis As DialogResult = f.ShowDialog()
                If Ergebnis = Windows.Forms.DialogResult.OK Then
                    ' The chosen building is saved on the waypoint as a Byte before its position
                    ' is computed.
                    fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints(PriStrikeStpt).TargetBuilding = CByte(f.TgtBld)
                    ' The feature index is the class's FirstFeature plus the building number; for
                    ' example, FirstFeature 40 and building 3 give entry 43.
                    Dim iFeature As Integer = fclsMain.ObjectDataEntries(objCtX).FirstFeature + f.TgtBld
                    Dim lngBaseX As Single
                    Dim lngBaseY As Single
                    ' When all three version thresholds are met, the objective's simPostion is
                    ' used, rounded to whole units.
                    If fclsMain.MinorPart >= 35 And fclsMain.Build >= 20434 And fclsMain.intFileVer >= 103 Then
                        lngBaseX = CSng(Math.Round(fclsMain.ObjectiveTable(ObjNr).simPostion.x))
                        lngBaseY = CSng(Math.Round(fclsMain.ObjectiveTable(ObjNr).simPostion.y))
                    Else
                        ' Otherwise the grid x and y are offset by half a unit and scaled by
                        ' P.KM_TO_FT, so x = 10 gives 10.5 × P.KM_TO_FT.
                        lngBaseX = (fclsMain.ObjectiveTable(ObjNr).x + 0.5F) * P.KM_TO_FT
                        lngBaseY = (fclsMain.ObjectiveTable(ObjNr).y + 0.5F) * P.KM_TO_FT
                    End If

                    Dim lngX As Single
                    Dim lngY As Single
                    ' The feature's own offset is added per axis to reach the building itself.
                    lngX = lngBaseX + fclsMain.FeatureEntryDataTable(iFeature).Offset.x
                    lngY = lngBaseY + fclsMain.FeatureEntryDataTable(iFeature).Offset.y
                    ' FeetToCoordsBoth takes Y before X. Latitude and longitude are then split out
                    ' of the combined string.
                    Dim strCoords As String = objC.FeetToCoordsBoth(lngY, lngX)
                    Dim strLAT As String = objC.GetNorthDeg(strCoords)
                    Dim strLON As String = objC.GetEastDeg(strCoords)
                    ' The target steerpoints get the feet and lat/lon values first, then
                    ' FillPriTarget runs with the waypoint objective and the new building.
                    SetTargetSTPTs(PriStrikeStpt, lngX, lngY, strLAT, strLON)
                    FillPriTarget(blnTarget, ObjNr, f.TgtBld)
                End If
                ' The dialog is disposed whatever it returned.
                f.Dispose()
            End If
        Else
            FillPriTarget(blnTarget, ObjNrF, objTgtBld)
        End If
    End Sub

#End Region

End Class
