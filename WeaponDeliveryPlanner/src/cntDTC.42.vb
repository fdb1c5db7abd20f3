' Edits the campaign settings held on fclsMain from this panel's controls. Each dropdown, text box
' or checkbox event copies its value into a fclsMain.Camp* record, often remapped or
' range-checked, and sometimes mirrors it into fclsMain.cntDataCard. It then clears
' blnCallsignSaved and calls Check_Saved_Status. ManualData moves the pop-up navigation offsets
' from the numeric controls and fclsMain.PopUpNavOffsets into fclsMain.CampNavOffsets, switches
' the mode buttons and rebuilds the data card. The load buttons fill the settings from a systems
' file through Open_File or LoadSystems, and the save buttons pass the work to Save_File and
' fclsMain.SaveCallsign_DTC.
Partial Public Class cntDTC
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Its Leave handler writes the text to CampLaser.LaserST, with "0" put in first when the text
    ''' is not numeric.
    ''' </summary>
    Friend WithEvents mxtLaser As System.Windows.Forms.MaskedTextBox

    ''' <summary>
    ''' Takes the pop-up offset values into CampNavOffsets, puts the panel into its pop-up state and
    ''' redraws the data card from the new values. Each point (VIP, VIPPUP, VRP, VRPPUP and the four
    ''' OA entries) gets its steerpoint, bearing and range from its own numeric controls.
    ''' </summary>
    Public Sub ManualData()
        ' The mode comes from PopUpNavOffsets, not from a control on this panel.
        fclsMain.CampNavOffsets.Modesel = fclsMain.PopUpNavOffsets.Modesel
        ' Convert.ToInt32 on a Decimal rounds half to even, so a control value of 2.5 becomes 2
        ' and 3.5 becomes 4. Range, elevation and steerpoint fields all behave this way, while
        ' bearings keep their fraction as Single.
        fclsMain.CampNavOffsets.VIP.Stpt = Convert.ToInt32(numVIP_STPTnr.Value)
        fclsMain.CampNavOffsets.VIP.Bearing = Convert.ToSingle(numVIP_BRG_VAL.Value)
        fclsMain.CampNavOffsets.VIP.Range = Convert.ToInt32(numVIP_RNG_VAL.Value)
        fclsMain.CampNavOffsets.VIP.Elv = Convert.ToInt32(numVIP_ELV_VAL.Value)

        fclsMain.CampNavOffsets.VIPPUP.Stpt = Convert.ToInt32(numVIPPUP_STPTnr.Value)
        fclsMain.CampNavOffsets.VIPPUP.Bearing = Convert.ToSingle(numVIPPUP_BRG_VAL.Value)
        fclsMain.CampNavOffsets.VIPPUP.Range = Convert.ToInt32(numVIPPUP_RNG_VAL.Value)
        fclsMain.CampNavOffsets.VIPPUP.Elv = Convert.ToInt32(numVIPPUP_ELV_VAL.Value)

        fclsMain.CampNavOffsets.VRP.Stpt = Convert.ToInt32(numVRP_STPTnr.Value)
        fclsMain.CampNavOffsets.VRP.Bearing = Convert.ToSingle(numVRP_BRG_VAL.Value)
        fclsMain.CampNavOffsets.VRP.Range = Convert.ToInt32(numVRP_RNG_VAL.Value)
        ' From VRP on, elevation is copied from PopUpNavOffsets instead of read from a control.
        ' Only VIP and VIPPUP take their elevation from the panel.
        fclsMain.CampNavOffsets.VRP.Elv = fclsMain.PopUpNavOffsets.VRP.Elv

        fclsMain.CampNavOffsets.VRPPUP.Stpt = Convert.ToInt32(numVRPPUP_STPTnr.Value)
        fclsMain.CampNavOffsets.VRPPUP.Bearing = Convert.ToSingle(numVRPPUP_BRG_VAL.Value)
        fclsMain.CampNavOffsets.VRPPUP.Range = Convert.ToInt32(numVRPPUP_RNG_VAL.Value)
        fclsMain.CampNavOffsets.VRPPUP.Elv = fclsMain.PopUpNavOffsets.VRPPUP.Elv

        fclsMain.CampNavOffsets.OA1_1.Stpt = Convert.ToInt32(numVIPOA1_STPTnr.Value)
        fclsMain.CampNavOffsets.OA1_1.Bearing = Convert.ToSingle(numVIPOA1_BRG_VAL.Value)
        fclsMain.CampNavOffsets.OA1_1.Range = Convert.ToInt32(numVIPOA1_RNG_VAL.Value)
        fclsMain.CampNavOffsets.OA1_1.Elv = fclsMain.PopUpNavOffsets.OA1_1.Elv

        fclsMain.CampNavOffsets.OA2_1.Stpt = Convert.ToInt32(numVIPOA2_STPTnr.Value)
        fclsMain.CampNavOffsets.OA2_1.Bearing = Convert.ToSingle(numVIPOA2_BRG_VAL.Value)
        fclsMain.CampNavOffsets.OA2_1.Range = Convert.ToInt32(numVIPOA2_RNG_VAL.Value)
        fclsMain.CampNavOffsets.OA2_1.Elv = fclsMain.PopUpNavOffsets.OA2_1.Elv

        fclsMain.CampNavOffsets.OA1_2.Stpt = Convert.ToInt32(numVRPOA1_STPTnr.Value)
        fclsMain.CampNavOffsets.OA1_2.Bearing = Convert.ToSingle(numVRPOA1_BRG_VAL.Value)
        fclsMain.CampNavOffsets.OA1_2.Range = Convert.ToInt32(numVRPOA1_RNG_VAL.Value)
        fclsMain.CampNavOffsets.OA1_2.Elv = fclsMain.PopUpNavOffsets.OA1_2.Elv

        fclsMain.CampNavOffsets.OA2_2.Stpt = Convert.ToInt32(numVRPOA2_STPTnr.Value)
        fclsMain.CampNavOffsets.OA2_2.Bearing = Convert.ToSingle(numVRPOA2_BRG_VAL.Value)
        fclsMain.CampNavOffsets.OA2_2.Range = Convert.ToInt32(numVRPOA2_RNG_VAL.Value)
        fclsMain.CampNavOffsets.OA2_2.Elv = fclsMain.PopUpNavOffsets.OA2_2.Elv

        ' Turns off the button for the mode just applied and turns on the other three, so the
        ' pop-up data cannot be applied twice in a row.
        btnNone.Enabled = True
        btnPopUp.Enabled = False
        btnHADB.Enabled = True
        btnTOSS.Enabled = True
        lblNotice.Text = "Pop Up Data"

        ' Called last so that FillDataCard reads CampNavOffsets after every field above has been
        ' written.
        fclsMain.cntDataCard.FillDataCard()
    End Sub

#Region "Loading & Saving Buttons"

    Private Sub btnSystem_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSystems_Save.Click
        ' The "sys" argument selects the systems settings for the shared save routine.
        Save_File("sys")
    End Sub

    ''' <summary>
    ''' Loading marks the settings as unsaved afterwards, so a freshly loaded file still shows as
    ''' changed until it is saved again.
    ''' </summary>
    Private Sub btnSystem_Load_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSystems_Load.Click
        Open_File("sys")
        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub

    ''' <summary>
    ''' Ramp, Taxi and TakeOff follow the same steps and differ only in the preset file name.
    ''' strSystems_file is set before LoadSystems runs, and a missing file shows a message and
    ''' leaves the settings as they were.
    ''' </summary>
    Private Sub btnRamp_Click(sender As Object, e As EventArgs) Handles btnRamp.Click
        Dim _file As String = ProgramPath & "\Files\System\Ramp.sts"
        If (IO.File.Exists(_file)) Then
            fclsMain.strSystems_file = _file
            LoadSystems(_file)
            blnCallsignSaved = False
            Check_Saved_Status()
        Else
            ' Only the Ramp message includes the full path it looked for.
            MessageBox.Show("Could not find the Ramp.sts file. " & vbCrLf & _file & vbCrLf & "Save your own file and call it ..\Files\System\Ramp.sts", "Error", MessageBoxButtons.OK)
        End If
    End Sub

    Private Sub btnTaxi_Click(sender As Object, e As EventArgs) Handles btnTaxi.Click
        Dim _file As String = ProgramPath & "\Files\System\Taxi.sts"
        If (IO.File.Exists(_file)) Then
            fclsMain.strSystems_file = _file
            LoadSystems(_file)
            blnCallsignSaved = False
            Check_Saved_Status()
        Else
            MessageBox.Show("Could not find the Taxi.sts file. " & vbCrLf & "Save your own file and call it ..\Files\System\Taxi.sts", "Error", MessageBoxButtons.OK)
        End If
    End Sub

    Private Sub btnTakeOff_Click(sender As Object, e As EventArgs) Handles btnTakeOff.Click
        Dim _file As String = ProgramPath & "\Files\System\TakeOff.sts"
        If (IO.File.Exists(_file)) Then
            fclsMain.strSystems_file = _file
            LoadSystems(_file)
            blnCallsignSaved = False
            Check_Saved_Status()
        Else
            MessageBox.Show("Could not find the TakeOff.sts file. " & vbCrLf & "Save your own file and call it ..\Files\System\TakeOff.sts", "Error", MessageBoxButtons.OK)
        End If
    End Sub

    Private Sub btnSaveDtcSys_Click(sender As Object, e As EventArgs) Handles btnSaveDtcSys.Click
        ' Saving goes through fclsMain with True passed in. Nothing on this panel changes.
        fclsMain.SaveCallsign_DTC(True)
    End Sub

#End Region

#Region "Dropdowns"

    ''' <summary>
    ''' Clears the colour list and adds its first entry, index 0, which
    ''' cboColor_SelectedIndexChanged maps to its default colour value.
    ''' </summary>
    Private Sub FillHudColor()

        cboColor.Items.Clear()
        cboColor.Items.Add("Green")

    End Sub

    ''' <summary>
    ''' Maps the selected list position to a fixed integer for CampHud.Color, with one value for
    ''' each index from 0 to 14.
    ''' </summary>
    Private Sub cboColor_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboColor.SelectedIndexChanged

        If (cboColor.SelectedIndex = 0) Then
            fclsMain.CampHud.Color = -16711936
        ElseIf (cboColor.SelectedIndex = 1) Then
            fclsMain.CampHud.Color = -16744704
        ElseIf (cboColor.SelectedIndex = 2) Then
            fclsMain.CampHud.Color = -16711681
        ElseIf (cboColor.SelectedIndex = 3) Then
            fclsMain.CampHud.Color = -16744577
        ElseIf (cboColor.SelectedIndex = 4) Then
            fclsMain.CampHud.Color = -2
        ElseIf (cboColor.SelectedIndex = 5) Then
            fclsMain.CampHud.Color = -8421505
        ElseIf (cboColor.SelectedIndex = 6) Then
            fclsMain.CampHud.Color = -16776961
        ElseIf (cboColor.SelectedIndex = 7) Then
            fclsMain.CampHud.Color = -16777089
        ElseIf (cboColor.SelectedIndex = 8) Then
            fclsMain.CampHud.Color = -65536
        ElseIf (cboColor.SelectedIndex = 9) Then
            fclsMain.CampHud.Color = -8454144
        ElseIf (cboColor.SelectedIndex = 10) Then
            fclsMain.CampHud.Color = -256
        ElseIf (cboColor.SelectedIndex = 11) Then
            fclsMain.CampHud.Color = -8421632
        ElseIf (cboColor.SelectedIndex = 12) Then
            fclsMain.CampHud.Color = -65281
        ElseIf (cboColor.SelectedIndex = 13) Then
            fclsMain.CampHud.Color = -8454017
        ElseIf (cboColor.SelectedIndex = 14) Then
            fclsMain.CampHud.Color = -14540254
        Else
            cboColor.SelectedIndex = 0
            fclsMain.CampHud.Color = -16711936
        End If

        ' Every handler clears the flag first, so Check_Saved_Status always runs with the settings
        ' already marked as changed.
        blnCallsignSaved = False
        Check_Saved_Status()

    End Sub

    ''' <summary>
    ''' Index 0 stores 1000 and index 1 stores 500. Any other index leaves SymWheelPos as it was.
    ''' </summary>
    Private Sub cboSymWheelPos_Change(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSymWheelPos.SelectedIndexChanged

        If (cboSymWheelPos.SelectedIndex = 0) Then
            fclsMain.CampHud.SymWheelPos = 1000
        ElseIf (cboSymWheelPos.SelectedIndex = 1) Then
            fclsMain.CampHud.SymWheelPos = 500
        End If

        blnCallsignSaved = False
        Check_Saved_Status()

    End Sub

    ''' <summary>
    ''' The list position is stored as-is, so a cleared selection stores -1.
    ''' </summary>
    Private Sub cboScales_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboScales.SelectedIndexChanged

        fclsMain.CampHud.Scales = cboScales.SelectedIndex

        blnCallsignSaved = False
        Check_Saved_Status()

    End Sub

    Private Sub cboFPM_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFPM.SelectedIndexChanged

        fclsMain.CampHud.FPM = cboFPM.SelectedIndex

        blnCallsignSaved = False
        Check_Saved_Status()

    End Sub

    ''' <summary>
    ''' Index 1 stores 2 and index 2 stores 1, so list order and stored code differ for the last two
    ''' entries. Any other index leaves DED unchanged.
    ''' </summary>
    Private Sub cboDED_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDED.SelectedIndexChanged

        Select Case cboDED.SelectedIndex
            Case 0
                fclsMain.CampHud.DED = 0
            Case 1
                fclsMain.CampHud.DED = 2
            Case 2
                fclsMain.CampHud.DED = 1
        End Select

        blnCallsignSaved = False
        Check_Saved_Status()

    End Sub
    Private Sub cboVelocity_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboVelocity.SelectedIndexChanged

        fclsMain.CampHud.Velocity = cboVelocity.SelectedIndex

        blnCallsignSaved = False
        Check_Saved_Status()

    End Sub

    Private Sub cboAlt_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAlt.SelectedIndexChanged

        fclsMain.CampHud.Alt = cboAlt.SelectedIndex

        blnCallsignSaved = False
        Check_Saved_Status()

    End Sub

    ''' <summary>
    ''' The list position is stored directly, so the list order must match the MasterMode codes.
    ''' </summary>
    Private Sub cboMasterMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMasterMode.SelectedIndexChanged

        fclsMain.CampICP.MasterMode = cboMasterMode.SelectedIndex

        blnCallsignSaved = False
        Check_Saved_Status()

    End Sub

    ''' <summary>
    ''' Remaps list positions to codes: 0 becomes 2, 1 becomes 0 and 2 becomes 1. Any other index
    ''' keeps the previous MasterArm value.
    ''' </summary>
    Private Sub cboMasterArm_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMasterArm.SelectedIndexChanged

        Select Case cboMasterArm.SelectedIndex
            Case 0
                fclsMain.CampWeapons.MasterArm = 2
            Case 1
                fclsMain.CampWeapons.MasterArm = 0
            Case 2
                fclsMain.CampWeapons.MasterArm = 1
        End Select

        blnCallsignSaved = False
        Check_Saved_Status()

    End Sub

    Private Sub cboWideView_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboWideView.SelectedIndexChanged

        fclsMain.CampView.WideView = cboWideView.SelectedIndex

        blnCallsignSaved = False
        Check_Saved_Status()

    End Sub

    ''' <summary>
    ''' The stored mode is one above the list position, so the first entry gives Mode 1 and no
    ''' selection (-1) gives 0.
    ''' </summary>
    Private Sub cboStartView_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboStartView.SelectedIndexChanged

        fclsMain.CampOTW.Mode = cboStartView.SelectedIndex + 1

        blnCallsignSaved = False
        Check_Saved_Status()

    End Sub

    ''' <summary>
    ''' Matches on the displayed text, not the index, so renaming an entry changes the result.
    ''' Unmatched text, including an empty selection, stores 0, the same as "OFF".
    ''' </summary>
    Private Sub cboRalt_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboRalt.SelectedIndexChanged

        Select Case cboRalt.Text
            Case "ON"
                fclsMain.CampSnsr.Ralt = 2
            Case "STBY"
                fclsMain.CampSnsr.Ralt = 1
            Case "OFF"
                fclsMain.CampSnsr.Ralt = 0
            Case Else
                fclsMain.CampSnsr.Ralt = 0
        End Select

        blnCallsignSaved = False
        Check_Saved_Status()

    End Sub

    ''' <summary>
    ''' Also matches on text, but unmatched text leaves CampLightning.DED unchanged instead of
    ''' falling back to 0.
    ''' </summary>
    Private Sub cboDedBrt_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDedBrt.SelectedIndexChanged

        Select Case cboDedBrt.Text
            Case "BRT"
                fclsMain.CampLightning.DED = 2
            Case "DIM"
                fclsMain.CampLightning.DED = 1
            Case "OFF"
                fclsMain.CampLightning.DED = 0
        End Select

        blnCallsignSaved = False
        Check_Saved_Status()

    End Sub

#End Region

#Region "Text Boxes"

    ''' <summary>
    ''' Non-numeric text is replaced with "0" on leaving the box, so Brightness always receives
    ''' numeric text.
    ''' </summary>
    Private Sub txtBrightness_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBrightness.Leave

        If Not IsNumeric(txtBrightness.Text) Then
            txtBrightness.Text = "0"
        End If

        fclsMain.CampHud.Brightness = txtBrightness.Text

        blnCallsignSaved = False
        Check_Saved_Status()

    End Sub

    ''' <summary>
    ''' The ICP record gets a fixed six-decimal string, while the data card gets the raw box text.
    ''' </summary>
    Private Sub mxtALOW_AGL_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mxtALOW_AGL.Leave

        Dim tmpstring As String

        If IsNumeric(mxtALOW_AGL.Text) Then
            ' CInt rounds half to even before formatting, so "350" gives "350.000000" and "12.5"
            ' gives "12.000000".
            tmpstring = Format(CInt(mxtALOW_AGL.Text), "####0.000000")
        Else
            mxtALOW_AGL.Text = "0"
            tmpstring = "0.000000"
        End If

        fclsMain.CampICP.AlowAGL = tmpstring
        fclsMain.cntDataCard.txtALOW.Text = mxtALOW_AGL.Text

        blnCallsignSaved = False
        Check_Saved_Status()

    End Sub

    ''' <summary>
    ''' Unlike the AGL box, the MSL value is stored without reformatting, and the same text is
    ''' mirrored to the data card's txtMSL.
    ''' </summary>
    Private Sub mxtALOW_MSL_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mxtALOW_MSL.Leave

        If Not IsNumeric(mxtALOW_MSL.Text) Then
            mxtALOW_MSL.Text = "0"
        End If
        fclsMain.CampICP.AlowMSL = mxtALOW_MSL.Text
        fclsMain.cntDataCard.txtMSL.Text = mxtALOW_MSL.Text

        blnCallsignSaved = False
        Check_Saved_Status()

    End Sub

    ''' <summary>
    ''' Stores the text unformatted and does not update the data card.
    ''' </summary>
    Private Sub mxtALOW_TF_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mxtALOW_TF.Leave

        If Not IsNumeric(mxtALOW_TF.Text) Then
            mxtALOW_TF.Text = "0"
        End If
        fclsMain.CampICP.AlowTFAdv = mxtALOW_TF.Text

        blnCallsignSaved = False
        Check_Saved_Status()

    End Sub

    ''' <summary>
    ''' Same pattern as the AGL box, with a shorter format: "40" becomes "40.000000". Only the ICP
    ''' record is updated.
    ''' </summary>
    Private Sub mxtWingSpan_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mxtWingSpan.Leave

        Dim tmpstring As String

        If IsNumeric(mxtWingSpan.Text) Then
            tmpstring = Format(CInt(mxtWingSpan.Text), "#0.000000")
        Else
            mxtWingSpan.Text = "0"
            tmpstring = "0.000000"
        End If

        fclsMain.CampICP.ManualWingspan = tmpstring

        blnCallsignSaved = False
        Check_Saved_Status()

    End Sub

    ''' <summary>
    ''' The formatted string goes to BingoFuel, while the data card's txtBingo gets the unformatted
    ''' box text.
    ''' </summary>
    Private Sub mxtBingo_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mxtBingo.Leave

        Dim tmpstring As String

        If IsNumeric(mxtBingo.Text) Then
            tmpstring = Format(CInt(mxtBingo.Text), "#0.000000")
        Else
            mxtBingo.Text = "0"
            tmpstring = "0.000000"
        End If

        fclsMain.CampICP.BingoFuel = tmpstring
        fclsMain.cntDataCard.txtBingo.Text = mxtBingo.Text

        blnCallsignSaved = False
        Check_Saved_Status()

    End Sub

    Private Sub mxtLaser_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mxtLaser.Leave

        If Not IsNumeric(mxtLaser.Text) Then
            mxtLaser.Text = "0"
        End If

        fclsMain.CampLaser.LaserST = mxtLaser.Text

        blnCallsignSaved = False
        Check_Saved_Status()

    End Sub

    ''' <summary>
    ''' The checks run in order: non-numeric text becomes 1688, then the value is clamped to
    ''' 1111..2888 with a message. For example, 3000 shows the maximum message and becomes 2888, and
    ''' 500 becomes 1111.
    ''' </summary>
    Private Sub mxtLaserCode_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mxtLaserCode.Leave

        If Not IsNumeric(mxtLaserCode.Text) Then
            mxtLaserCode.Text = "1688"
        End If

        If CDbl(mxtLaserCode.Text) < 1111 Then
            MessageBox.Show("Laser TGP Code minimum: 1111", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' The integer is converted to text when assigned, so the checks that follow see
            ' "1111".
            mxtLaserCode.Text = 1111
        End If

        If CDbl(mxtLaserCode.Text) > 2888 Then
            MessageBox.Show("Laser TGP Code maximum: 2888", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            mxtLaserCode.Text = 2888
        End If

        ' The checked code is written to both the laser record and the data card, so the two
        ' always agree after the box is left.
        fclsMain.CampLaser.LaserCode = mxtLaserCode.Text
        fclsMain.cntDataCard.txtLaserCode1.Text = mxtLaserCode.Text

        blnCallsignSaved = False
        Check_Saved_Status()

    End Sub

    ''' <summary>
    ''' Same checks and defaults as the TGP code, applied to the LST code and its data-card field.
    ''' </summary>
    Private Sub mxtLaserLST_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mxtLaserLST.Leave

        If Not IsNumeric(mxtLaserLST.Text) Then
            mxtLaserLST.Text = "1688"
        End If

        If CDbl(mxtLaserLST.Text) < 1111 Then
            MessageBox.Show("Laser LST Code minimum: 1111", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            mxtLaserLST.Text = 1111
        End If

        If CDbl(mxtLaserLST.Text) > 2888 Then
            MessageBox.Show("Laser LST Code maximum: 2888", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            mxtLaserLST.Text = 2888
        End If

        fclsMain.CampLaser.LSTCode = mxtLaserLST.Text
        fclsMain.cntDataCard.txtLaserLST1.Text = mxtLaserLST.Text

        blnCallsignSaved = False
        Check_Saved_Status()

    End Sub

#End Region

#Region "CheckBoxes"

    ''' <summary>
    ''' Each include checkbox calls CheckLabelColor and then marks the settings unsaved. The
    ''' handlers differ only in which box raises them.
    ''' </summary>
    Private Sub chbHudIncl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbHudIncl.Click
        CheckLabelColor()

        blnCallsignSaved = False
        Check_Saved_Status()

    End Sub

    Private Sub chbViewsIncl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbViewsIncl.Click
        CheckLabelColor()
        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub

    Private Sub chbMasterArmIncl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbMasterArmIncl.Click
        CheckLabelColor()

        blnCallsignSaved = False
        Check_Saved_Status()

    End Sub

    Private Sub chbSnsrPowerIncl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbSnsrPowerIncl.Click
        CheckLabelColor()

        blnCallsignSaved = False
        Check_Saved_Status()

    End Sub

    Private Sub chbIntLghtIncl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbIntLghtIncl.Click
        CheckLabelColor()

        blnCallsignSaved = False
        Check_Saved_Status()

    End Sub

#End Region


End Class
