' Keeps this user control's weapon fields and HARM threat tables in step with the campaign data
' held on fclsMain. FillWeapondata copies the AIM, AGM and AGB values from fclsMain into combo
' boxes and text boxes. It turns raw codes into list positions and scaled numbers into padded
' text, then copies the shown text on to fclsMain.cntDataCard. LoadWeapons reads a file through
' clsLoadDTC and then calls FillWeapondata. For the HARM tables, picking a system name sets a
' numeric box, and that box's ValueChanged handler writes the code into fclsMain.CampHarm.Table,
' so data flows from combo to numeric box to campaign table.
Partial Public Class cntDTC
    Inherits UserControl

#Region "   Weapondata"

    ''' <summary>
    ''' Pushes the current campaign weapon values into the controls and mirrors most of them into
    ''' fclsMain.cntDataCard as the controls' text. Codes outside the expected sets fall back to a
    ''' default list entry, so an unexpected value selects a default instead of being rejected.
    ''' </summary>
    Public Sub FillWeapondata()
        Dim intX As Integer
        Dim intY As Integer
        ' strTemp is declared As Object so it can hold either a formatted string or, in the
        ' burst-altitude branches, a plain Integer. The conversion to text happens when it is
        ' assigned to a Text property.
        Dim strTemp As Object
        ' Nothing is filled until both this control and fclsMain report loaded, so a call made
        ' before then leaves the controls untouched.
        If blnLoaded = False Or fclsMain.blnLoaded = False Then Exit Sub

        ' ### AIM-9 Sidewinder ###############################
        cboAIM9_Spot_Scan.SelectedIndex = fclsMain.CampAIM.SpotScan
        cboAIM9_TD_BP.SelectedIndex = fclsMain.CampAIM.TD_BP

        ' ### AIM-120 AMRAAM #################################
        cboAIM120.SelectedIndex = fclsMain.CampAIM.TargetSize

        ' ### AGM-65 Maverick ################################
        If fclsMain.CampAGM.Mav_AutoPwr = 0 Then
            cboPower.SelectedIndex = 0        'MAN
        ElseIf fclsMain.CampAGM.Mav_AutoPwr = 1 Then
            cboPower.SelectedIndex = 1        'AUT
        Else
            ' Any Mav_AutoPwr code other than 0 or 1 falls back to the first entry, the same as 0.
            cboPower.SelectedIndex = 0
        End If
        ' Codes 1 to 4 map to positions 0 to 3; for example, 3 selects position 2. The first test
        ' takes every value from 1 to 4, so the next branch only sees 5 and above, which clamp to
        ' the last position 3. Zero and negative codes land on position 0.
        If fclsMain.CampAGM.Mav_AutoPwrDir > 0 And fclsMain.CampAGM.Mav_AutoPwrDir < 5 Then
            cboPowerDir.SelectedIndex = fclsMain.CampAGM.Mav_AutoPwrDir - 1
        ElseIf fclsMain.CampAGM.Mav_AutoPwrDir > 3 Then
            cboPowerDir.SelectedIndex = 3
        Else
            cboPowerDir.SelectedIndex = 0
        End If
        ' Waypoint codes below 20 are used unchanged as the list position, and 20 or more resets
        ' the selection to position 0.
        If fclsMain.CampAGM.Mav_AutoPwrWpt < 20 Then
            cboPowerWpt.SelectedIndex = fclsMain.CampAGM.Mav_AutoPwrWpt
        Else
            cboPowerWpt.SelectedIndex = 0
        End If

        ' ### AGB Profiles ###################################
        If fclsMain.CampAGB.Profile1.Submode = 7 Then
            cboP1_SubMode.SelectedIndex = 1
        ElseIf fclsMain.CampAGB.Profile1.Submode = 8 Then
            cboP1_SubMode.SelectedIndex = 0
        ElseIf fclsMain.CampAGB.Profile1.Submode = 9 Then
            cboP1_SubMode.SelectedIndex = 2
        ElseIf fclsMain.CampAGB.Profile1.Submode = 10 Then
            cboP1_SubMode.SelectedIndex = 3
        Else
            cboP1_SubMode.SelectedIndex = 1
        End If
        ' The data card gets the item text the combo shows after its index is set, not the numeric
        ' code.
        fclsMain.cntDataCard.strSubMode1 = cboP1_SubMode.Text

        ' Fuze codes 0, 1 and 2 map straight to the same positions, and anything else falls back
        ' to position 0.
        If fclsMain.CampAGB.Profile1.Fuze = 0 Then
            cboP1_Fuze.SelectedIndex = 0
        ElseIf fclsMain.CampAGB.Profile1.Fuze = 1 Then
            cboP1_Fuze.SelectedIndex = 1
        ElseIf fclsMain.CampAGB.Profile1.Fuze = 2 Then
            cboP1_Fuze.SelectedIndex = 2
        Else
            cboP1_Fuze.SelectedIndex = 0
        End If
        fclsMain.cntDataCard.strFuse1 = cboP1_Fuze.Text

        If fclsMain.CampAGB.Profile1.SGL_PAIR = 0 Then
            cboP1_SGL_PAIR.SelectedIndex = 0                  'SGL
        ElseIf fclsMain.CampAGB.Profile1.SGL_PAIR = 1 Then
            cboP1_SGL_PAIR.SelectedIndex = 1                  'PAIR
        Else
            ' SGL_PAIR codes other than 0 and 1 select the first entry, the same as 0.
            cboP1_SGL_PAIR.SelectedIndex = 0
        End If
        fclsMain.cntDataCard.strSglPair1 = cboP1_SGL_PAIR.Text

        ' The value is written to the control and then read back for the data card, so the data
        ' card carries the text as the control holds it rather than the raw field value.
        mxtP1_Spacing.Text = fclsMain.CampAGB.Profile1.Release_Spacing
        fclsMain.cntDataCard.strSpacing1 = mxtP1_Spacing.Text

        mxtP1_Pulse.Text = fclsMain.CampAGB.Profile1.Release_Pulse
        fclsMain.cntDataCard.strRipple1 = mxtP1_Pulse.Text

        mxtP1_Angle.Text = fclsMain.CampAGB.Profile1.Release_Angle
        fclsMain.cntDataCard.strRelAngle1 = mxtP1_Angle.Text

        ' Arm delays are stored in hundredths and divided by 100, and values under 10 get a
        ' leading zero so they still show two digits before the point. For example, 250 gives 2.5
        ' and "02.50", 1234 gives 12.34 and "12.34", and 0 gives "00.00". The result is kept in
        ' the class field dblP1_C1_AD1, so it outlives this call.
        dblP1_C1_AD1 = fclsMain.CampAGB.Profile1.C1_AD1 / 100
        If dblP1_C1_AD1 < 10 Then
            strTemp = Format$(dblP1_C1_AD1, "0#.00")
        Else
            strTemp = Format$(dblP1_C1_AD1, "#.00")
        End If
        mxtP1_C1_AD1.Text = strTemp
        fclsMain.cntDataCard.strArmDelay1 = mxtP1_C1_AD1.Text

        ' The second arm delay uses the same scaling and padding, and only the text box is updated
        ' from it here.
        dblP1_C1_AD2 = fclsMain.CampAGB.Profile1.C1_AD2 / 100
        If dblP1_C1_AD2 < 10 Then
            strTemp = Format$(dblP1_C1_AD2, "0#.00")
        Else
            strTemp = Format$(dblP1_C1_AD2, "#.00")
        End If
        mxtP1_C1_AD2.Text = strTemp

        ' C2_AD goes through the same divide-by-100 and padding, stored in the field dblP1_C2_AD1.
        dblP1_C2_AD1 = fclsMain.CampAGB.Profile1.C2_AD / 100
        If dblP1_C2_AD1 < 10 Then
            strTemp = Format$(dblP1_C2_AD1, "0#.00")
        Else
            strTemp = Format$(dblP1_C2_AD1, "#.00")
        End If
        mxtP1_C2_AD.Text = strTemp

        ' Burst altitude is padded with leading zeros to four characters: 5 becomes "0005", 42
        ' "0042" and 350 "0350", while 1200 or more is used as is.
        intX = fclsMain.CampAGB.Profile1.C2_BA
        If intX < 10 Then
            strTemp = "000" & intX
        ElseIf intX < 100 And intX >= 10 Then
            strTemp = "00" & intX
        ElseIf intX < 1000 And intX >= 100 Then
            strTemp = "0" & intX
        Else
            ' The integer itself goes into strTemp here and becomes text only when assigned to
            ' mxtP1_C2_BA.Text.
            strTemp = intX
        End If
        mxtP1_C2_BA.Text = strTemp
        fclsMain.cntDataCard.strBurstAlt1 = mxtP1_C2_BA.Text

        '2nd Profile
        If fclsMain.CampAGB.Profile2.Submode = 7 Then
            cboP2_SubMode.SelectedIndex = 1
        ElseIf fclsMain.CampAGB.Profile2.Submode = 8 Then
            cboP2_SubMode.SelectedIndex = 0
        ElseIf fclsMain.CampAGB.Profile2.Submode = 9 Then
            cboP2_SubMode.SelectedIndex = 2
        ElseIf fclsMain.CampAGB.Profile2.Submode = 10 Then
            cboP2_SubMode.SelectedIndex = 3
        Else
            cboP2_SubMode.SelectedIndex = 1
        End If
        fclsMain.cntDataCard.strSubMode2 = cboP2_SubMode.Text

        If fclsMain.CampAGB.Profile2.Fuze = 0 Then
            cboP2_Fuze.SelectedIndex = 0
        ElseIf fclsMain.CampAGB.Profile2.Fuze = 1 Then
            cboP2_Fuze.SelectedIndex = 1
        ElseIf fclsMain.CampAGB.Profile2.Fuze = 2 Then
            cboP2_Fuze.SelectedIndex = 2
        Else
            cboP2_Fuze.SelectedIndex = 0
        End If

        If fclsMain.CampAGB.Profile2.SGL_PAIR = 0 Then
            cboP2_SGL_PAIR.SelectedIndex = 0                  'SGL
        ElseIf fclsMain.CampAGB.Profile2.SGL_PAIR = 1 Then
            cboP2_SGL_PAIR.SelectedIndex = 1                  'PAIR
        Else
            cboP2_SGL_PAIR.SelectedIndex = 0
        End If
        ' The fuze text reaches the data card after SGL_PAIR here, not straight after its combo as
        ' in profile 1. Both only read combo text that is already set, so the order makes no
        ' difference.
        fclsMain.cntDataCard.strSglPair2 = cboP2_SGL_PAIR.Text
        fclsMain.cntDataCard.strFuse2 = cboP2_Fuze.Text

        mxtP2_Spacing.Text = fclsMain.CampAGB.Profile2.Release_Spacing
        fclsMain.cntDataCard.strSpacing2 = mxtP2_Spacing.Text

        mxtP2_Pulse.Text = fclsMain.CampAGB.Profile2.Release_Pulse
        fclsMain.cntDataCard.strRipple2 = mxtP2_Pulse.Text

        mxtP2_Angle.Text = fclsMain.CampAGB.Profile2.Release_Angle
        fclsMain.cntDataCard.strRelAngle2 = mxtP2_Angle.Text

        ' This uses the same hundredths scaling as profile 1; for example, 75 gives 0.75 and
        ' "00.75".
        dblP2_C1_AD1 = fclsMain.CampAGB.Profile2.C1_AD1 / 100
        If dblP2_C1_AD1 < 10 Then
            strTemp = Format$(dblP2_C1_AD1, "0#.00")
        Else
            strTemp = Format$(dblP2_C1_AD1, "#.00")
        End If
        mxtP2_C1_AD1.Text = strTemp
        fclsMain.cntDataCard.strArmDelay2 = mxtP2_C1_AD1.Text

        dblP2_C1_AD2 = fclsMain.CampAGB.Profile2.C1_AD2 / 100
        If dblP2_C1_AD2 < 10 Then
            strTemp = Format$(dblP2_C1_AD2, "0#.00")
        Else
            strTemp = Format$(dblP2_C1_AD2, "#.00")
        End If
        mxtP2_C1_AD2.Text = strTemp

        dblP2_C2_AD1 = fclsMain.CampAGB.Profile2.C2_AD / 100
        If dblP2_C2_AD1 < 10 Then
            strTemp = Format$(dblP2_C2_AD1, "0#.00")
        Else
            strTemp = Format$(dblP2_C2_AD1, "#.00")
        End If
        mxtP2_C2_AD.Text = strTemp

        ' This uses intY instead of intX but pads the same way; for example, 800 becomes "0800".
        intY = fclsMain.CampAGB.Profile2.C2_BA
        If intY < 10 Then
            strTemp = "000" & intY
        ElseIf intY < 100 And intY >= 10 Then
            strTemp = "00" & intY
        ElseIf intY < 1000 And intY >= 100 Then
            strTemp = "0" & intY
        Else
            strTemp = intY
        End If
        mxtP2_C2_BA.Text = strTemp
        fclsMain.cntDataCard.strBurstAlt2 = mxtP2_C2_BA.Text

    End Sub

    ''' <summary>
    ''' Creates a fresh clsSaveDTC and calls its AIM, AGM and AGB save routines in that order, each
    ''' with the same file name.
    ''' </summary>
    Private Sub SaveWeapons(ByVal fName As String)
        Dim cls As New clsSaveDTC

        cls.SaveCallsign_AIM(fName)
        cls.SaveCallsign_AGM(fName)
        cls.SaveCallsign_AGB(fName)
    End Sub

    ''' <summary>
    ''' Reads the AIM, AGM and AGB data through a fresh clsLoadDTC, then refreshes the controls from
    ''' fclsMain.
    ''' </summary>
    Private Sub LoadWeapons(ByVal fName As String)
        Dim cls As New clsLoadDTC
        cls.GetCallsignAIM(fName)
        cls.GetCallsignAGM(fName)
        cls.GetCallsignAGB(fName)

        ' FillWeapondata must follow the three reads so the controls show the loaded values, and
        ' it does nothing if either load flag is False. DoDataCard runs after it, once the
        ' cntDataCard strings have been set.
        FillWeapondata()
        DoDataCard()
    End Sub

#End Region

#Region "   Harm Programming Table"

    Private Sub btnSaveDtcHarm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveDtcHarm.Click
        fclsMain.SaveCallsign_DTC(True)
    End Sub

    Private Sub btnHarm_Load_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHarm_Load.Click
        ' After a HARM file is opened, the callsign is marked unsaved, and Check_Saved_Status is
        ' called afterwards so it sees the cleared flag.
        Open_File("harm")
        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub

    Private Sub btnHarm_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHarm_Save.Click
        Save_File("harm")
    End Sub

    ''' <summary>
    ''' Resolves the chosen system name to its HARM code and symbol. When GetHarmSysByName returns
    ''' -1 (name not found), the code becomes 0 and the symbol blank. A system whose stored Code is
    ''' -1 is also written as 0 but keeps its symbol.
    ''' </summary>
    Private Sub cboTbl1_Thr1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTbl1_Thr1.SelectedIndexChanged
        ' While HarmLocked is True the selection is ignored, and the numeric box and label keep
        ' their current values.
        If HarmLocked = True Then Return
        Dim intIdx As Integer
        Dim intCode As Integer
        Dim strSym As String = ""
        intIdx = GetHarmSysByName(cboTbl1_Thr1.SelectedItem)
        If intIdx <> -1 Then
            If HarmSystems(intIdx).Code = -1 Then
                intCode = 0
            Else
                intCode = HarmSystems(intIdx).Code
            End If
            strSym = HarmSystems(intIdx).Symbol
        Else
            intCode = 0
            strSym = ""
        End If
        ' Setting the value raises numTbl1_Thr1_ValueChanged only when the number actually
        ' changes, and that handler stores the code in CampHarm.Table(0).Threat_0. Picking a
        ' different system with the same code therefore writes nothing new to the table.
        numTbl1_Thr1.Value = intCode
        lblTbl1_Thr1.Text = strSym
    End Sub

    ''' <summary>
    ''' This uses the same lookup as the first slot, feeding numTbl1_Thr2 and through it
    ''' Table(0).Threat_1.
    ''' </summary>
    Private Sub cboTbl1_Thr2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTbl1_Thr2.SelectedIndexChanged
        If HarmLocked = True Then Return
        Dim intIdx As Integer
        Dim intCode As Integer
        Dim strSym As String = ""
        intIdx = GetHarmSysByName(cboTbl1_Thr2.SelectedItem)
        If intIdx <> -1 Then
            If HarmSystems(intIdx).Code = -1 Then
                intCode = 0
            Else
                intCode = HarmSystems(intIdx).Code
            End If
            strSym = HarmSystems(intIdx).Symbol
        Else
            intCode = 0
            strSym = ""
        End If
        numTbl1_Thr2.Value = intCode
        lblTbl1_Thr2.Text = strSym
    End Sub

    ''' <summary>
    ''' This uses the same lookup, feeding numTbl1_Thr3 and so Table(0).Threat_2.
    ''' </summary>
    Private Sub cboTbl1_Thr3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTbl1_Thr3.SelectedIndexChanged
        If HarmLocked = True Then Return
        Dim intIdx As Integer
        Dim intCode As Integer
        Dim strSym As String = ""
        intIdx = GetHarmSysByName(cboTbl1_Thr3.SelectedItem)
        If intIdx <> -1 Then
            If HarmSystems(intIdx).Code = -1 Then
                intCode = 0
            Else
                intCode = HarmSystems(intIdx).Code
            End If
            strSym = HarmSystems(intIdx).Symbol
        Else
            intCode = 0
            strSym = ""
        End If
        numTbl1_Thr3.Value = intCode
        lblTbl1_Thr3.Text = strSym
    End Sub

    ''' <summary>
    ''' This uses the same lookup, feeding numTbl1_Thr4 and so Table(0).Threat_3.
    ''' </summary>
    Private Sub cboTbl1_Thr4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTbl1_Thr4.SelectedIndexChanged
        If HarmLocked = True Then Return
        Dim intIdx As Integer
        Dim intCode As Integer
        Dim strSym As String = ""
        intIdx = GetHarmSysByName(cboTbl1_Thr4.SelectedItem)
        If intIdx <> -1 Then
            If HarmSystems(intIdx).Code = -1 Then
                intCode = 0
            Else
                intCode = HarmSystems(intIdx).Code
            End If
            strSym = HarmSystems(intIdx).Symbol
        Else
            intCode = 0
            strSym = ""
        End If
        numTbl1_Thr4.Value = intCode
        lblTbl1_Thr4.Text = strSym
    End Sub

    ''' <summary>
    ''' This uses the same lookup, feeding numTbl1_Thr5 and so Table(0).Threat_4.
    ''' </summary>
    Private Sub cboTbl1_Thr5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTbl1_Thr5.SelectedIndexChanged
        If HarmLocked = True Then Return
        Dim intIdx As Integer
        Dim intCode As Integer
        Dim strSym As String = ""
        intIdx = GetHarmSysByName(cboTbl1_Thr5.SelectedItem)
        If intIdx <> -1 Then
            If HarmSystems(intIdx).Code = -1 Then
                intCode = 0
            Else
                intCode = HarmSystems(intIdx).Code
            End If
            strSym = HarmSystems(intIdx).Symbol
        Else
            intCode = 0
            strSym = ""
        End If
        numTbl1_Thr5.Value = intCode
        lblTbl1_Thr5.Text = strSym
    End Sub

    ''' <summary>
    ''' Table 2 slots use the same lookup; this one feeds numTbl2_Thr1 and so Table(1).Threat_0.
    ''' </summary>
    Private Sub cboTbl2_Thr1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTbl2_Thr1.SelectedIndexChanged
        If HarmLocked = True Then Return
        Dim intIdx As Integer
        Dim intCode As Integer
        Dim strSym As String = ""
        intIdx = GetHarmSysByName(cboTbl2_Thr1.SelectedItem)
        If intIdx <> -1 Then
            If HarmSystems(intIdx).Code = -1 Then
                intCode = 0
            Else
                intCode = HarmSystems(intIdx).Code
            End If
            strSym = HarmSystems(intIdx).Symbol
        Else
            intCode = 0
            strSym = ""
        End If
        numTbl2_Thr1.Value = intCode
        lblTbl2_Thr1.Text = strSym
    End Sub

    ''' <summary>
    ''' This uses the same lookup, feeding numTbl2_Thr2 and so Table(1).Threat_1.
    ''' </summary>
    Private Sub cboTbl2_Thr2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTbl2_Thr2.SelectedIndexChanged
        If HarmLocked = True Then Return
        Dim intIdx As Integer
        Dim intCode As Integer
        Dim strSym As String = ""
        intIdx = GetHarmSysByName(cboTbl2_Thr2.SelectedItem)
        If intIdx <> -1 Then
            If HarmSystems(intIdx).Code = -1 Then
                intCode = 0
            Else
                intCode = HarmSystems(intIdx).Code
            End If
            strSym = HarmSystems(intIdx).Symbol
        Else
            intCode = 0
            strSym = ""
        End If
        numTbl2_Thr2.Value = intCode
        lblTbl2_Thr2.Text = strSym
    End Sub

    ''' <summary>
    ''' This uses the same lookup, feeding numTbl2_Thr3 and so Table(1).Threat_2.
    ''' </summary>
    Private Sub cboTbl2_Thr3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTbl2_Thr3.SelectedIndexChanged
        If HarmLocked = True Then Return
        Dim intIdx As Integer
        Dim intCode As Integer
        Dim strSym As String = ""
        intIdx = GetHarmSysByName(cboTbl2_Thr3.SelectedItem)
        If intIdx <> -1 Then
            If HarmSystems(intIdx).Code = -1 Then
                intCode = 0
            Else
                intCode = HarmSystems(intIdx).Code
            End If
            strSym = HarmSystems(intIdx).Symbol
        Else
            intCode = 0
            strSym = ""
        End If
        numTbl2_Thr3.Value = intCode
        lblTbl2_Thr3.Text = strSym
    End Sub

    ''' <summary>
    ''' This uses the same lookup, feeding numTbl2_Thr4 and so Table(1).Threat_3.
    ''' </summary>
    Private Sub cboTbl2_Thr4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTbl2_Thr4.SelectedIndexChanged
        If HarmLocked = True Then Return
        Dim intIdx As Integer
        Dim intCode As Integer
        Dim strSym As String = ""
        intIdx = GetHarmSysByName(cboTbl2_Thr4.SelectedItem)
        If intIdx <> -1 Then
            If HarmSystems(intIdx).Code = -1 Then
                intCode = 0
            Else
                intCode = HarmSystems(intIdx).Code
            End If
            strSym = HarmSystems(intIdx).Symbol
        Else
            intCode = 0
            strSym = ""
        End If
        numTbl2_Thr4.Value = intCode
        lblTbl2_Thr4.Text = strSym
    End Sub

    ''' <summary>
    ''' This uses the same lookup, feeding numTbl2_Thr5 and so Table(1).Threat_4.
    ''' </summary>
    Private Sub cboTbl2_Thr5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTbl2_Thr5.SelectedIndexChanged
        If HarmLocked = True Then Return
        Dim intIdx As Integer
        Dim intCode As Integer
        Dim strSym As String = ""
        intIdx = GetHarmSysByName(cboTbl2_Thr5.SelectedItem)
        If intIdx <> -1 Then
            If HarmSystems(intIdx).Code = -1 Then
                intCode = 0
            Else
                intCode = HarmSystems(intIdx).Code
            End If
            strSym = HarmSystems(intIdx).Symbol
        Else
            intCode = 0
            strSym = ""
        End If
        numTbl2_Thr5.Value = intCode
        lblTbl2_Thr5.Text = strSym
    End Sub

    ''' <summary>
    ''' Table 3 slots use the same lookup; this one feeds numTbl3_Thr1 and so Table(2).Threat_0.
    ''' </summary>
    Private Sub cboTbl3_Thr1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTbl3_Thr1.SelectedIndexChanged
        If HarmLocked = True Then Return
        Dim intIdx As Integer
        Dim intCode As Integer
        Dim strSym As String = ""
        intIdx = GetHarmSysByName(cboTbl3_Thr1.SelectedItem)
        If intIdx <> -1 Then
            If HarmSystems(intIdx).Code = -1 Then
                intCode = 0
            Else
                intCode = HarmSystems(intIdx).Code
            End If
            strSym = HarmSystems(intIdx).Symbol
        Else
            intCode = 0
            strSym = ""
        End If
        numTbl3_Thr1.Value = intCode
        lblTbl3_Thr1.Text = strSym
    End Sub

    ''' <summary>
    ''' This uses the same lookup, feeding numTbl3_Thr2 and so Table(2).Threat_1.
    ''' </summary>
    Private Sub cboTbl3_Thr2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTbl3_Thr2.SelectedIndexChanged
        If HarmLocked = True Then Return
        Dim intIdx As Integer
        Dim intCode As Integer
        Dim strSym As String = ""
        intIdx = GetHarmSysByName(cboTbl3_Thr2.SelectedItem)
        If intIdx <> -1 Then
            If HarmSystems(intIdx).Code = -1 Then
                intCode = 0
            Else
                intCode = HarmSystems(intIdx).Code
            End If
            strSym = HarmSystems(intIdx).Symbol
        Else
            intCode = 0
            strSym = ""
        End If
        numTbl3_Thr2.Value = intCode
        lblTbl3_Thr2.Text = strSym
    End Sub

    ''' <summary>
    ''' This uses the same lookup, feeding numTbl3_Thr3 and so Table(2).Threat_2.
    ''' </summary>
    Private Sub cboTbl3_Thr3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTbl3_Thr3.SelectedIndexChanged
        If HarmLocked = True Then Return
        Dim intIdx As Integer
        Dim intCode As Integer
        Dim strSym As String = ""
        intIdx = GetHarmSysByName(cboTbl3_Thr3.SelectedItem)
        If intIdx <> -1 Then
            If HarmSystems(intIdx).Code = -1 Then
                intCode = 0
            Else
                intCode = HarmSystems(intIdx).Code
            End If
            strSym = HarmSystems(intIdx).Symbol
        Else
            intCode = 0
            strSym = ""
        End If
        numTbl3_Thr3.Value = intCode
        lblTbl3_Thr3.Text = strSym
    End Sub

    ''' <summary>
    ''' This uses the same lookup, feeding numTbl3_Thr4 and so Table(2).Threat_3.
    ''' </summary>
    Private Sub cboTbl3_Thr4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTbl3_Thr4.SelectedIndexChanged
        If HarmLocked = True Then Return
        Dim intIdx As Integer
        Dim intCode As Integer
        Dim strSym As String = ""
        intIdx = GetHarmSysByName(cboTbl3_Thr4.SelectedItem)
        If intIdx <> -1 Then
            If HarmSystems(intIdx).Code = -1 Then
                intCode = 0
            Else
                intCode = HarmSystems(intIdx).Code
            End If
            strSym = HarmSystems(intIdx).Symbol
        Else
            intCode = 0
            strSym = ""
        End If
        numTbl3_Thr4.Value = intCode
        lblTbl3_Thr4.Text = strSym
    End Sub

    ''' <summary>
    ''' This uses the same lookup, feeding numTbl3_Thr5 and so Table(2).Threat_4.
    ''' </summary>
    Private Sub cboTbl3_Thr5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTbl3_Thr5.SelectedIndexChanged
        If HarmLocked = True Then Return
        Dim intIdx As Integer
        Dim intCode As Integer
        Dim strSym As String = ""
        intIdx = GetHarmSysByName(cboTbl3_Thr5.SelectedItem)
        If intIdx <> -1 Then
            If HarmSystems(intIdx).Code = -1 Then
                intCode = 0
            Else
                intCode = HarmSystems(intIdx).Code
            End If
            strSym = HarmSystems(intIdx).Symbol
        Else
            intCode = 0
            strSym = ""
        End If
        numTbl3_Thr5.Value = intCode
        lblTbl3_Thr5.Text = strSym
    End Sub

    ''' <summary>
    ''' Control numbers are one-based and stored indices zero-based, so table N slot K writes
    ''' Table(N-1).Threat_(K-1). These handlers do not check HarmLocked, so every value change
    ''' reaches the campaign data, whether it is typed by the user or set by a combo handler.
    ''' </summary>
    Private Sub numTbl1_Thr1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numTbl1_Thr1.ValueChanged
        fclsMain.CampHarm.Table(0).Threat_0 = numTbl1_Thr1.Value
    End Sub

    Private Sub numTbl1_Thr2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numTbl1_Thr2.ValueChanged
        fclsMain.CampHarm.Table(0).Threat_1 = numTbl1_Thr2.Value
    End Sub

    Private Sub numTbl1_Thr3_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numTbl1_Thr3.ValueChanged
        fclsMain.CampHarm.Table(0).Threat_2 = numTbl1_Thr3.Value
    End Sub

    Private Sub numTbl1_Thr4_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numTbl1_Thr4.ValueChanged
        fclsMain.CampHarm.Table(0).Threat_3 = numTbl1_Thr4.Value
    End Sub

    Private Sub numTbl1_Thr5_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numTbl1_Thr5.ValueChanged
        fclsMain.CampHarm.Table(0).Threat_4 = numTbl1_Thr5.Value
    End Sub

    ''' <summary>
    ''' Table 2 controls write into Table(1), with the same one-to-zero-based offset on the threat
    ''' slot.
    ''' </summary>
    Private Sub numTbl2_Thr1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numTbl2_Thr1.ValueChanged
        fclsMain.CampHarm.Table(1).Threat_0 = numTbl2_Thr1.Value
    End Sub

    Private Sub numTbl2_Thr2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numTbl2_Thr2.ValueChanged
        fclsMain.CampHarm.Table(1).Threat_1 = numTbl2_Thr2.Value
    End Sub

    Private Sub numTbl2_Thr3_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numTbl2_Thr3.ValueChanged
        fclsMain.CampHarm.Table(1).Threat_2 = numTbl2_Thr3.Value
    End Sub

    Private Sub numTbl2_Thr4_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numTbl2_Thr4.ValueChanged
        fclsMain.CampHarm.Table(1).Threat_3 = numTbl2_Thr4.Value
    End Sub

    Private Sub numTbl2_Thr5_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numTbl2_Thr5.ValueChanged
        fclsMain.CampHarm.Table(1).Threat_4 = numTbl2_Thr5.Value
    End Sub

    ''' <summary>
    ''' Table 3 controls write into Table(2), again with each slot number lowered by one.
    ''' </summary>
    Private Sub numTbl3_Thr1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numTbl3_Thr1.ValueChanged
        fclsMain.CampHarm.Table(2).Threat_0 = numTbl3_Thr1.Value
    End Sub

    Private Sub numTbl3_Thr2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numTbl3_Thr2.ValueChanged
        fclsMain.CampHarm.Table(2).Threat_1 = numTbl3_Thr2.Value
    End Sub

    Private Sub numTbl3_Thr3_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numTbl3_Thr3.ValueChanged
        fclsMain.CampHarm.Table(2).Threat_2 = numTbl3_Thr3.Value
    End Sub

    Private Sub numTbl3_Thr4_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numTbl3_Thr4.ValueChanged
        fclsMain.CampHarm.Table(2).Threat_3 = numTbl3_Thr4.Value
    End Sub

    ''' <summary>
    ''' The fifth slot of table 3 stores into Threat_4, the last threat field these handlers write.
    ''' </summary>
    Private Sub numTbl3_Thr5_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numTbl3_Thr5.ValueChanged
        fclsMain.CampHarm.Table(2).Threat_4 = numTbl3_Thr5.Value
    End Sub

#End Region

End Class
