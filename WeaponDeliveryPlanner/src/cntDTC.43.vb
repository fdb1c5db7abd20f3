' Moves settings both ways between the campaign data held by fclsMain and this control's combo
' boxes and text boxes. FillSystemdata copies stored HUD, ICP, view, out-the-window, weapons,
' laser, sensor and lighting values into the controls, turning each stored code into a list
' position. The selection and Leave handlers write user edits back into CampAIM, CampAGM and the
' two CampAGB bomb profiles. Most of them also copy a readable label onto the data card control
' and redraw it. Each of these handlers clears blnCallsignSaved and calls Check_Saved_Status so
' the unsaved state follows the edit. LoadSystems reads nine sections through clsLoadDTC and then
' refreshes the controls, and SaveSystems writes the same nine sections through clsSaveDTC.
Partial Public Class cntDTC
    Inherits UserControl

    ''' <summary>
    ''' Returns at once unless both this control and fclsMain report blnLoaded, so it can be called
    ''' during startup before the shared data exists. A stored value outside a list's known codes
    ''' does not raise; it selects a fixed default position instead.
    ''' </summary>
    Public Sub FillSystemdata()
        If blnLoaded = False Or fclsMain.blnLoaded = False Then Exit Sub

        ' Scales, FPM, Velocity and Alt use the stored code as the list position for 0 to 2, and
        ' any other value, for example 5, selects position 1.
        Select Case fclsMain.CampHud.Scales
            Case 0
                cboScales.SelectedIndex = 0
            Case 1
                cboScales.SelectedIndex = 1
            Case 2
                cboScales.SelectedIndex = 2
            Case Else
                cboScales.SelectedIndex = 1
        End Select
        txtBrightness.Text = fclsMain.CampHud.Brightness
        Select Case fclsMain.CampHud.FPM
            Case 0
                cboFPM.SelectedIndex = 0
            Case 1
                cboFPM.SelectedIndex = 1
            Case 2
                cboFPM.SelectedIndex = 2
            Case Else
                cboFPM.SelectedIndex = 1
        End Select
        ' The DED list is ordered differently from its stored codes: code 1 selects position 2 and
        ' code 2 selects position 1. Unknown codes select position 2.
        Select Case fclsMain.CampHud.DED
            Case 0
                cboDED.SelectedIndex = 0
            Case 1
                cboDED.SelectedIndex = 2
            Case 2
                cboDED.SelectedIndex = 1
            Case Else
                cboDED.SelectedIndex = 2
        End Select
        Select Case fclsMain.CampHud.Velocity
            Case 0
                cboVelocity.SelectedIndex = 0
            Case 1
                cboVelocity.SelectedIndex = 1
            Case 2
                cboVelocity.SelectedIndex = 2
            Case Else
                cboVelocity.SelectedIndex = 1
        End Select
        Select Case fclsMain.CampHud.Alt
            Case 0
                cboAlt.SelectedIndex = 0
            Case 1
                cboAlt.SelectedIndex = 1
            Case 2
                cboAlt.SelectedIndex = 2
            Case Else
                cboAlt.SelectedIndex = 1
        End Select
        ' Symbology wheel position is split at 750: a stored 900 selects position 0 and a stored
        ' 400 selects position 1, with 750 itself counting as position 0.
        If fclsMain.CampHud.SymWheelPos >= 750 Then
            cboSymWheelPos.SelectedIndex = 0
        ElseIf fclsMain.CampHud.SymWheelPos < 750 Then
            cboSymWheelPos.SelectedIndex = 1
        Else
            cboSymWheelPos.SelectedIndex = 0
        End If
        ' Master mode codes 0 to 2 map straight to positions, and anything else falls back to
        ' position 0.
        Select Case fclsMain.CampICP.MasterMode
            Case 0
                cboMasterMode.SelectedIndex = 0
            Case 1
                cboMasterMode.SelectedIndex = 1
            Case 2
                cboMasterMode.SelectedIndex = 2
            Case Else
                cboMasterMode.SelectedIndex = 0
        End Select
        ' These numeric ICP values are assigned to the boxes as text through Visual Basic's
        ' implicit conversion, without any formatting applied here.
        mxtALOW_AGL.Text = fclsMain.CampICP.AlowAGL
        mxtALOW_MSL.Text = fclsMain.CampICP.AlowMSL
        mxtALOW_TF.Text = fclsMain.CampICP.AlowTFAdv
        mxtWingSpan.Text = fclsMain.CampICP.ManualWingspan
        mxtBingo.Text = fclsMain.CampICP.BingoFuel
        ' Wide view has two positions; any value other than 1 selects position 0.
        Select Case fclsMain.CampView.WideView
            Case 0
                cboWideView.SelectedIndex = 0
            Case 1
                cboWideView.SelectedIndex = 1
            Case Else
                cboWideView.SelectedIndex = 0
        End Select
        ' The start view mode is stored one-based, so mode 3 selects position 2. Zero or a
        ' negative mode selects position 0. The mode must not exceed the number of list entries,
        ' because a larger value is passed to SelectedIndex without a bound check.
        If fclsMain.CampOTW.Mode > 0 Then
            cboStartView.SelectedIndex = fclsMain.CampOTW.Mode - 1
        Else
            cboStartView.SelectedIndex = 0
        End If
        ' Master arm is reordered: stored 2 shows as the first entry, 0 as the second and 1 as the
        ' third. Unknown codes select the second entry.
        Select Case fclsMain.CampWeapons.MasterArm
            Case 0
                cboMasterArm.SelectedIndex = 1
            Case 1
                cboMasterArm.SelectedIndex = 2
            Case 2
                cboMasterArm.SelectedIndex = 0
            Case Else
                cboMasterArm.SelectedIndex = 1
        End Select

        ' Laser settings are copied as plain text with no conversion.
        mxtLaser.Text = fclsMain.CampLaser.LaserST
        mxtLaserCode.Text = fclsMain.CampLaser.LaserCode
        mxtLaserLST.Text = fclsMain.CampLaser.LSTCode

        ' The radar altimeter list runs in reverse of its codes, so code 0 selects position 2 and
        ' code 2 selects position 0. Unknown codes select position 2.
        Select Case fclsMain.CampSnsr.Ralt
            Case 0
                cboRalt.SelectedIndex = 2
            Case 1
                cboRalt.SelectedIndex = 1
            Case 2
                cboRalt.SelectedIndex = 0
            Case Else
                cboRalt.SelectedIndex = 2
        End Select
        ' DED brightness is reversed in the same way, but unknown codes select position 0, unlike
        ' the radar altimeter.
        Select Case fclsMain.CampLightning.DED
            Case 0
                cboDedBrt.SelectedIndex = 2
            Case 1
                cboDedBrt.SelectedIndex = 1
            Case 2
                cboDedBrt.SelectedIndex = 0
            Case Else
                cboDedBrt.SelectedIndex = 0
        End Select

        ' These two calls run only after every control has been set, so anything they read
        ' reflects the newly filled values.
        CheckLabelColor()
        DoDataCard()
    End Sub

    ''' <summary>
    ''' Writes the nine system sections to fName in a fixed order through one clsSaveDTC instance.
    ''' It leaves blnCallsignSaved unchanged.
    ''' </summary>
    Private Sub SaveSystems(fName As String)
        Dim clsDTCSave As New clsSaveDTC
        clsDTCSave.SaveCallsign_HUD(fName)
        clsDTCSave.SaveCallsign_ICP(fName)
        clsDTCSave.SaveCallsign_View(fName)
        clsDTCSave.SaveCallsign_OTW(fName)
        clsDTCSave.SaveCallsign_Weapons(fName)
        clsDTCSave.SaveCallsign_HARM(fName)
        clsDTCSave.SaveCallsign_Laser(fName)
        clsDTCSave.SaveCallsign_SnsrPwr(fName)
        clsDTCSave.SaveCallsign_IntLight(fName)
    End Sub

    ''' <summary>
    ''' Reads the same nine sections from fName in the same order as SaveSystems. The controls are
    ''' refreshed only after every section has been read, so none of them shows values from a partly
    ''' finished load.
    ''' </summary>
    Private Sub LoadSystems(fName As String)
        Dim clsDTCLoad As New clsLoadDTC
        clsDTCLoad.GetCallsignHud(fName)
        clsDTCLoad.GetCallsignIcp(fName)
        clsDTCLoad.GetCallsignView(fName)
        clsDTCLoad.GetCallsignOtw(fName)
        clsDTCLoad.GetCallsignWeapons(fName)
        clsDTCLoad.GetCallsignHarm(fName)
        clsDTCLoad.GetCallsignLaser(fName)
        clsDTCLoad.GetCallsignSnsr(fName)
        clsDTCLoad.GetCallsignLight(fName)
        FillSystemdata()
    End Sub

    ''' <summary>
    ''' The AIM handlers store the list position unchanged as the setting's code, so the list order
    ''' must match the stored codes.
    ''' </summary>
    Private Sub cboAIM9_Spot_Scan_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboAIM9_Spot_Scan.SelectedIndexChanged
        fclsMain.CampAIM.SpotScan = cboAIM9_Spot_Scan.SelectedIndex
        ' Clearing the flag before Check_Saved_Status lets that check see this edit as unsaved.
        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub

    Private Sub cboAIM9_TD_BP_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboAIM9_TD_BP.SelectedIndexChanged
        fclsMain.CampAIM.TD_BP = cboAIM9_TD_BP.SelectedIndex
        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub

    Private Sub cboAIM120_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboAIM120.SelectedIndexChanged
        fclsMain.CampAIM.TargetSize = cboAIM120.SelectedIndex
        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub

    Private Sub cboPower_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboPower.SelectedIndexChanged
        fclsMain.CampAGM.Mav_AutoPwr = cboPower.SelectedIndex
        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub

    ''' <summary>
    ''' The Maverick power direction is stored one-based, so position 0 is saved as 1. Auto power
    ''' and power waypoint are stored zero-based.
    ''' </summary>
    Private Sub cboPowerDir_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboPowerDir.SelectedIndexChanged
        fclsMain.CampAGM.Mav_AutoPwrDir = cboPowerDir.SelectedIndex + 1
        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub

    Private Sub cboPowerWpt_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboPowerWpt.SelectedIndexChanged
        fclsMain.CampAGM.Mav_AutoPwrWpt = cboPowerWpt.SelectedIndex
        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub

    ''' <summary>
    ''' Submode codes are not list positions: 0 is saved as 8 (CCRP), 1 as 7 (CCIP), 2 as 9 (DTOS)
    ''' and 3 as 10 (LADD). Any other index, such as -1 after the selection is cleared, leaves the
    ''' code and the label unchanged. The card is still redrawn and the edit is still marked
    ''' unsaved.
    ''' </summary>
    Private Sub cboP1_SubMode_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboP1_SubMode.SelectedIndexChanged
        Select Case cboP1_SubMode.SelectedIndex
            Case 0
                fclsMain.CampAGB.Profile1.Submode = 8
                fclsMain.cntDataCard.strSubMode1 = "CCRP"
            Case 1
                fclsMain.CampAGB.Profile1.Submode = 7
                fclsMain.cntDataCard.strSubMode1 = "CCIP"
            Case 2
                fclsMain.CampAGB.Profile1.Submode = 9
                fclsMain.cntDataCard.strSubMode1 = "DTOS"
            Case 3
                fclsMain.CampAGB.Profile1.Submode = 10
                fclsMain.cntDataCard.strSubMode1 = "LADD"
        End Select
        ' The card is redrawn only after its label string has been updated, so it shows the new
        ' submode.
        fclsMain.cntDataCard.FillDataCard()
        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub

    ''' <summary>
    ''' The fuze code is the list position itself, and even -1 is stored. A label is set only for
    ''' positions 0 to 2; for any other index the card keeps its previous label.
    ''' </summary>
    Private Sub cboP1_Fuze_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboP1_Fuze.SelectedIndexChanged
        fclsMain.CampAGB.Profile1.Fuze = cboP1_Fuze.SelectedIndex
        If cboP1_Fuze.SelectedIndex = 0 Then
            fclsMain.cntDataCard.strFuse1 = "NSTL"
        ElseIf cboP1_Fuze.SelectedIndex = 1 Then
            fclsMain.cntDataCard.strFuse1 = "NOSE"
        ElseIf cboP1_Fuze.SelectedIndex = 2 Then
            fclsMain.cntDataCard.strFuse1 = "TAIL"
        End If

        fclsMain.cntDataCard.FillDataCard()
        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub

    ''' <summary>
    ''' Only position 0 is labelled SGL; any other index, including -1, is labelled PAIR.
    ''' </summary>
    Private Sub cboP1_SGL_PAIR_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboP1_SGL_PAIR.SelectedIndexChanged
        fclsMain.CampAGB.Profile1.SGL_PAIR = cboP1_SGL_PAIR.SelectedIndex
        If cboP1_SGL_PAIR.SelectedIndex = 0 Then
            fclsMain.cntDataCard.strSglPair1 = "SGL"
        Else
            fclsMain.cntDataCard.strSglPair1 = "PAIR"
        End If
        fclsMain.cntDataCard.FillDataCard()
        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub

    ''' <summary>
    ''' Profile 2 uses the same submode code table as profile 1, but writes Profile2 and
    ''' strSubMode2.
    ''' </summary>
    Private Sub cboP2_SubMode_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboP2_SubMode.SelectedIndexChanged
        Select Case cboP2_SubMode.SelectedIndex
            Case 0
                fclsMain.CampAGB.Profile2.Submode = 8
                fclsMain.cntDataCard.strSubMode2 = "CCRP"
            Case 1
                fclsMain.CampAGB.Profile2.Submode = 7
                fclsMain.cntDataCard.strSubMode2 = "CCIP"
            Case 2
                fclsMain.CampAGB.Profile2.Submode = 9
                fclsMain.cntDataCard.strSubMode2 = "DTOS"
            Case 3
                fclsMain.CampAGB.Profile2.Submode = 10
                fclsMain.cntDataCard.strSubMode2 = "LADD"
        End Select
        fclsMain.cntDataCard.FillDataCard()
        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub

    Private Sub cboP2_Fuze_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboP2_Fuze.SelectedIndexChanged
        fclsMain.CampAGB.Profile2.Fuze = cboP2_Fuze.SelectedIndex
        If cboP2_Fuze.SelectedIndex = 0 Then
            fclsMain.cntDataCard.strFuse2 = "NSTL"
        ElseIf cboP2_Fuze.SelectedIndex = 1 Then
            fclsMain.cntDataCard.strFuse2 = "NOSE"
        ElseIf cboP2_Fuze.SelectedIndex = 2 Then
            fclsMain.cntDataCard.strFuse2 = "TAIL"
        End If

        fclsMain.cntDataCard.FillDataCard()
        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub

    Private Sub cboP2_SGL_PAIR_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboP2_SGL_PAIR.SelectedIndexChanged
        fclsMain.CampAGB.Profile2.SGL_PAIR = cboP2_SGL_PAIR.SelectedIndex
        If cboP2_SGL_PAIR.SelectedIndex = 0 Then
            fclsMain.cntDataCard.strSglPair2 = "SGL"
        Else
            fclsMain.cntDataCard.strSglPair2 = "PAIR"
        End If
        fclsMain.cntDataCard.FillDataCard()
        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub

    ''' <summary>
    ''' Runs when focus leaves the box. Non-numeric text is replaced by "0" in the box itself, so
    ''' the box, the profile and the card all agree. CInt rounds to the nearest even integer on
    ''' ties, so "2.5" is stored as 2 while the card shows "2.5". Text that passes IsNumeric but is
    ''' outside the Integer range makes CInt throw.
    ''' </summary>
    Private Sub mxtP1_Spacing_Leave(sender As Object, e As System.EventArgs) Handles mxtP1_Spacing.Leave
        If IsNumeric(mxtP1_Spacing.Text) = False Then mxtP1_Spacing.Text = "0"
        fclsMain.CampAGB.Profile1.Release_Spacing = CInt(mxtP1_Spacing.Text)
        fclsMain.cntDataCard.txtWpn_Space1.Text = mxtP1_Spacing.Text
        fclsMain.cntDataCard.strSpacing1 = mxtP1_Spacing.Text
        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub

    ''' <summary>
    ''' Non-numeric pulse text defaults to "1" rather than "0". The profile and strRipple1 get the
    ''' rounded integer, while the card text box gets the raw text, so "2.6" is stored as 3 but
    ''' shown as "2.6".
    ''' </summary>
    Private Sub mxtP1_Pulse_Leave(sender As Object, e As System.EventArgs) Handles mxtP1_Pulse.Leave
        Dim intP1_Pulse As Integer
        If IsNumeric(mxtP1_Pulse.Text) = True Then
            intP1_Pulse = CInt(mxtP1_Pulse.Text)
        Else
            mxtP1_Pulse.Text = "1"
            intP1_Pulse = CInt(mxtP1_Pulse.Text)
        End If
        fclsMain.CampAGB.Profile1.Release_Pulse = intP1_Pulse
        fclsMain.cntDataCard.txtWpn_Ripple1.Text = mxtP1_Pulse.Text
        fclsMain.cntDataCard.strRipple1 = intP1_Pulse
        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub

    Private Sub mxtP1_Angle_Leave(sender As Object, e As System.EventArgs) Handles mxtP1_Angle.Leave
        If IsNumeric(mxtP1_Angle.Text) = False Then mxtP1_Angle.Text = "0"
        fclsMain.CampAGB.Profile1.Release_Angle = CInt(mxtP1_Angle.Text)
        fclsMain.cntDataCard.txtWpn_RelAngle1.Text = mxtP1_Angle.Text
        fclsMain.cntDataCard.strRelAngle1 = mxtP1_Angle.Text
        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub

    ''' <summary>
    ''' The entry is multiplied by 100, passed through the format string and parsed back to Single.
    ''' For example, "1.5" becomes 150, then "150.000000", then 150. dblP1_C1_AD1 lives outside this
    ''' method and keeps the last valid value. The data card receives the unscaled text the user
    ''' typed.
    ''' </summary>
    Private Sub mxtP1_C1_AD1_Leave(sender As Object, e As System.EventArgs) Handles mxtP1_C1_AD1.Leave
        Dim sngP1_C1_AD1 As String
        If IsNumeric(mxtP1_C1_AD1.Text) = True Then
            dblP1_C1_AD1 = CDbl(mxtP1_C1_AD1.Text) * 100
            sngP1_C1_AD1 = Format(dblP1_C1_AD1, "###.000000")
        Else
            mxtP1_C1_AD1.Text = "0"
            sngP1_C1_AD1 = "0.000000"
        End If
        fclsMain.CampAGB.Profile1.C1_AD1 = CSng(sngP1_C1_AD1)
        fclsMain.cntDataCard.txtWpn_ArmDly1.Text = mxtP1_C1_AD1.Text
        fclsMain.cntDataCard.strArmDelay1 = mxtP1_C1_AD1.Text
        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub

    ''' <summary>
    ''' Uses the same scaling as the first arming delay, but only updates the profile; the data card
    ''' is not touched.
    ''' </summary>
    Private Sub mxtP1_C1_AD2_Leave(sender As Object, e As System.EventArgs) Handles mxtP1_C1_AD2.Leave
        Dim sngP1_C1_AD2 As String
        If IsNumeric(mxtP1_C1_AD2.Text) = True Then
            dblP1_C1_AD2 = CDbl(mxtP1_C1_AD2.Text) * 100
            sngP1_C1_AD2 = Format(dblP1_C1_AD2, "###.000000")
        Else
            mxtP1_C1_AD2.Text = "0"
            sngP1_C1_AD2 = "0.000000"
        End If
        fclsMain.CampAGB.Profile1.C1_AD2 = CSng(sngP1_C1_AD2)
        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub

    ''' <summary>
    ''' Scales by 100 into C2_AD the same way, holding the intermediate value in dblP1_C2_AD1. The
    ''' card is not updated.
    ''' </summary>
    Private Sub mxtP1_C2_AD_Leave(sender As Object, e As System.EventArgs) Handles mxtP1_C2_AD.Leave
        Dim sngP1_C2_AD As String
        If IsNumeric(mxtP1_C2_AD.Text) = True Then
            dblP1_C2_AD1 = CDbl(mxtP1_C2_AD.Text) * 100
            sngP1_C2_AD = Format(dblP1_C2_AD1, "###.000000")
        Else
            mxtP1_C2_AD.Text = "0"
            sngP1_C2_AD = "0.000000"
        End If
        fclsMain.CampAGB.Profile1.C2_AD = CSng(sngP1_C2_AD)
        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub

    ''' <summary>
    ''' Burst altitude is stored as a rounded integer, and the card shows the text as entered.
    ''' </summary>
    Private Sub mxtP1_C2_BA_Leave(sender As Object, e As System.EventArgs) Handles mxtP1_C2_BA.Leave
        If IsNumeric(mxtP1_C2_BA.Text) = False Then mxtP1_C2_BA.Text = "0"
        fclsMain.CampAGB.Profile1.C2_BA = CInt(mxtP1_C2_BA.Text)
        fclsMain.cntDataCard.txtWpn_BA1.Text = mxtP1_C2_BA.Text
        fclsMain.cntDataCard.strBurstAlt1 = mxtP1_C2_BA.Text
        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub

    ''' <summary>
    ''' Profile 2 spacing behaves like profile 1: non-numeric text becomes "0", the value is rounded
    ''' into Release_Spacing and the text is mirrored to the second card column.
    ''' </summary>
    Private Sub mxtP2_Spacing_Leave(sender As Object, e As System.EventArgs) Handles mxtP2_Spacing.Leave
        If IsNumeric(mxtP2_Spacing.Text) = False Then mxtP2_Spacing.Text = "0"
        fclsMain.CampAGB.Profile2.Release_Spacing = CInt(mxtP2_Spacing.Text)
        fclsMain.cntDataCard.txtWpn_Space2.Text = mxtP2_Spacing.Text
        fclsMain.cntDataCard.strSpacing2 = mxtP2_Spacing.Text
        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub

    ''' <summary>
    ''' Like profile 1, bad pulse text becomes "1", and the card shows the raw text while the
    ''' profile stores the rounded integer.
    ''' </summary>
    Private Sub mxtP2_Pulse_Leave(sender As Object, e As System.EventArgs) Handles mxtP2_Pulse.Leave
        Dim intP2_Pulse As Integer
        If IsNumeric(mxtP2_Pulse.Text) = True Then
            intP2_Pulse = CInt(mxtP2_Pulse.Text)
        Else
            mxtP2_Pulse.Text = "1"
            intP2_Pulse = CInt(mxtP2_Pulse.Text)
        End If
        fclsMain.CampAGB.Profile2.Release_Pulse = intP2_Pulse
        fclsMain.cntDataCard.txtWpn_Ripple2.Text = mxtP2_Pulse.Text
        fclsMain.cntDataCard.strRipple2 = intP2_Pulse
        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub

    Private Sub mxtP2_Angle_Leave(sender As Object, e As System.EventArgs) Handles mxtP2_Angle.Leave
        If IsNumeric(mxtP2_Angle.Text) = False Then mxtP2_Angle.Text = "0"
        fclsMain.CampAGB.Profile2.Release_Angle = CInt(mxtP2_Angle.Text)
        fclsMain.cntDataCard.txtWpn_RelAngle2.Text = mxtP2_Angle.Text
        fclsMain.cntDataCard.strRelAngle2 = mxtP2_Angle.Text
        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub

    ''' <summary>
    ''' Same times-100 scaling as profile 1, for example "0.25" becomes 25. The card gets the
    ''' unscaled text.
    ''' </summary>
    Private Sub mxtP2_C1_AD1_Leave(sender As Object, e As System.EventArgs) Handles mxtP2_C1_AD1.Leave
        Dim sngP2_C1_AD1 As String
        If IsNumeric(mxtP2_C1_AD1.Text) = True Then
            dblP2_C1_AD1 = CDbl(mxtP2_C1_AD1.Text) * 100
            sngP2_C1_AD1 = Format(dblP2_C1_AD1, "###.000000")
        Else
            mxtP2_C1_AD1.Text = "0"
            sngP2_C1_AD1 = "0.000000"
        End If
        fclsMain.CampAGB.Profile2.C1_AD1 = CSng(sngP2_C1_AD1)
        fclsMain.cntDataCard.txtWpn_ArmDly2.Text = mxtP2_C1_AD1.Text
        fclsMain.cntDataCard.strArmDelay2 = mxtP2_C1_AD1.Text
        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub

    ''' <summary>
    ''' Scaled value only; no card update.
    ''' </summary>
    Private Sub mxtP2_C1_AD2_Leave(sender As Object, e As System.EventArgs) Handles mxtP2_C1_AD2.Leave
        Dim sngP2_C1_AD2 As String
        If IsNumeric(mxtP2_C1_AD2.Text) = True Then
            dblP2_C1_AD2 = CDbl(mxtP2_C1_AD2.Text) * 100
            sngP2_C1_AD2 = Format(dblP2_C1_AD2, "###.000000")
        Else
            mxtP2_C1_AD2.Text = "0"
            sngP2_C1_AD2 = "0.000000"
        End If
        fclsMain.CampAGB.Profile2.C1_AD2 = CSng(sngP2_C1_AD2)
        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub

    ''' <summary>
    ''' Scaled into Profile2.C2_AD through the field dblP2_C2_AD1; no card update.
    ''' </summary>
    Private Sub mxtP2_C2_AD_Leave(sender As Object, e As System.EventArgs) Handles mxtP2_C2_AD.Leave
        Dim sngP2_C2_AD As String
        If IsNumeric(mxtP2_C2_AD.Text) = True Then
            dblP2_C2_AD1 = CDbl(mxtP2_C2_AD.Text) * 100
            sngP2_C2_AD = Format(dblP2_C2_AD1, "###.000000")
        Else
            mxtP2_C2_AD.Text = "0"
            sngP2_C2_AD = "0.000000"
        End If
        fclsMain.CampAGB.Profile2.C2_AD = CSng(sngP2_C2_AD)
        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub

    ''' <summary>
    ''' Burst altitude for profile 2 is rounded to an integer; the card shows the entered text.
    ''' </summary>
    Private Sub mxtP2_C2_BA_Leave(sender As Object, e As System.EventArgs) Handles mxtP2_C2_BA.Leave
        If IsNumeric(mxtP2_C2_BA.Text) = False Then mxtP2_C2_BA.Text = "0"
        fclsMain.CampAGB.Profile2.C2_BA = CInt(mxtP2_C2_BA.Text)
        fclsMain.cntDataCard.txtWpn_BA2.Text = mxtP2_C2_BA.Text
        fclsMain.cntDataCard.strBurstAlt2 = mxtP2_C2_BA.Text

        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub

    ''' <summary>
    ''' Saving a weapons file does not mark the callsign as saved.
    ''' </summary>
    Private Sub btnWeapons_Save_Click(sender As System.Object, e As System.EventArgs) Handles btnWeapons_Save.Click
        Save_File("wpn")
    End Sub

    ''' <summary>
    ''' After a weapons file is loaded, the callsign is marked unsaved, because the loaded values
    ''' may differ from what was last written to the callsign.
    ''' </summary>
    Private Sub btnWeapons_Load_Click(sender As System.Object, e As System.EventArgs) Handles btnWeapons_Load.Click
        Open_File("wpn")
        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub

    ''' <summary>
    ''' Hands the whole save to fclsMain, passing True.
    ''' </summary>
    Private Sub btnSaveDtcWpn_Click(sender As Object, e As EventArgs) Handles btnSaveDtcWpn.Click
        fclsMain.SaveCallsign_DTC(True)
    End Sub

End Class
