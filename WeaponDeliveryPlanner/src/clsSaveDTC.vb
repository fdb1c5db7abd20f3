''' <summary>
''' Writes the planner's shared state, held in the Camp* and Mission* members of fclsMain, into an
''' INI file through one clsIni instance, with each Public Sub filling one section or one group of
''' keys. The SaveCallsign_ methods read the Camp* tables and the SaveMission_ methods read the
''' tblMission* tables. All steerpoint-like lists go into the same STPT section, under key ranges
''' that do not overlap. Several methods check checkboxes on fclsMain.cntDTC to choose between
''' writing keys and deleting them. Others check fclsMain.Build and MinorPart and skip work for
''' older simulator builds. None of the methods calls another, so the caller decides which ones run.
''' </summary>
Public Class clsSaveDTC
    ''' <summary>
    ''' Every read, write and delete in the class goes through this one instance, and each call
    ''' passes the target file name explicitly.
    ''' </summary>
    Dim objIni As New clsIni()

    ''' <summary>
    ''' Writes the 24 campaign steerpoints from fclsMain.tblCampSTPT to the STPT section. Each value
    ''' holds four fields: position and designation. The Target member is read but not written by
    ''' this method.
    ''' </summary>
    Public Sub SaveCallsign_STPT(ByVal fName As String)
        Dim strKey As String
        Dim strX As String, strY As String, strZ As String
        Dim strDesignation As String
        Dim strValue As String
        Dim I As Integer

        ' The keys run from target_0 to target_23. The open and harpoon methods continue the same
        ' prefix from target_80, so the two ranges never collide.
        For I = 0 To 23
            strKey = "target_" & I
            strX = Format(fclsMain.tblCampSTPT(I).FalconX, "#0.000000")
            strY = Format(fclsMain.tblCampSTPT(I).FalconY, "#0.000000")
            ' Altitude is always written as zero or negative, whatever sign it is held with. For
            ' example, FalconZ of 1500 or -1500 both become "-1500.000000".
            strZ = Format(Math.Abs(fclsMain.tblCampSTPT(I).FalconZ) * -1, "#0.000000")
            strDesignation = CStr(fclsMain.tblCampSTPT(I).Action)
            Dim strTarget = fclsMain.tblCampSTPT(I).Target
            ' A bare "0" is replaced with the six-decimal form, so every numeric field has the
            ' same shape as the other coordinates.
            If strX = "0" Then strX = "0.000000"
            If strY = "0" Then strY = "0.000000"
            If strZ = "0" Then strZ = "0.000000"
            ' An empty designation is written as "0", so the fourth field is never blank.
            If strDesignation = "" Then strDesignation = CStr(0)

            ' Y is written before X. For example, X=12.5, Y=40.25, Z=300 and Action=2 give
            ' "40.250000, 12.500000, -300.000000, 2".
            strValue = strY & ", " & strX & ", " & strZ & ", " & strDesignation
            objIni.INIWrite(fName, "STPT", strKey, strValue)
        Next I
    End Sub

    ''' <summary>
    ''' Writes the 15 campaign pre-planned threat points from fclsMain.tblCampPPT as ppt_0 to ppt_14
    ''' in the STPT section. Each value holds Y, X, Z, range and an optional code.
    ''' </summary>
    Public Sub SaveCallsign_PPT(ByVal fName As String)
        Dim strKey As String
        Dim strX As String, strY As String, strZ As String
        Dim strRNG As String
        Dim strValue As String
        Dim strCode As String
        Dim I As Integer

        For I = 0 To 14
            strKey = "ppt_" & I
            strX = Format(fclsMain.tblCampPPT(I).FalconX, "#0.000000")
            strY = Format(fclsMain.tblCampPPT(I).FalconY, "#0.000000")
            ' Unlike the steerpoint methods, Z keeps its stored sign here and is not forced
            ' negative.
            strZ = Format(fclsMain.tblCampPPT(I).FalconZ, "#0.000000")
            ' The range goes through CStr, not the six-decimal Format, so 2.5 is written as "2.5".
            ' Only an exact "0" is widened to "0.000000".
            strRNG = CStr(fclsMain.tblCampPPT(I).FalconRNG)
            If strX = "0" Then strX = "0.000000"
            If strY = "0" Then strY = "0.000000"
            If strZ = "0" Then strZ = "0.000000"
            If strRNG = "0" Then strRNG = "0.000000"
            strCode = fclsMain.tblCampPPT(I).Code
            ' The code is trimmed first. A code made only of spaces therefore counts as empty and
            ' takes the branch below.
            strCode = Trim(strCode)
            ' With an empty code the value still ends in a comma, which keeps five comma-separated
            ' positions. For example, Y=1, X=2, Z=0, RNG=5 gives "1.000000, 2.000000, 0.000000,
            ' 5,".
            If strCode.Length = 0 Then
                strValue = strY & ", " & strX & ", " & strZ & ", " & strRNG & ","
            Else
                strValue = strY & ", " & strX & ", " & strZ & ", " & strRNG & ", " & strCode
            End If
            objIni.INIWrite(fName, "STPT", strKey, strValue)
        Next I
    End Sub

    ''' <summary>
    ''' Writes the 24 campaign line points from fclsMain.tblCampLine as lineSTPT_0 to lineSTPT_23.
    ''' Each holds only Y, X and Z, with Z kept at its stored sign.
    ''' </summary>
    Public Sub SaveCallsign_Line(ByVal fName As String)
        Dim strKey As String
        Dim strX As String, strY As String, strZ As String
        Dim strValue As String
        Dim I As Integer

        For I = 0 To 23
            strKey = "lineSTPT_" & I
            strX = Format(fclsMain.tblCampLine(I).FalconX, "#0.000000")
            strY = Format(fclsMain.tblCampLine(I).FalconY, "#0.000000")
            strZ = Format(fclsMain.tblCampLine(I).FalconZ, "#0.000000")
            If strX = "0" Then strX = "0.000000"
            If strY = "0" Then strY = "0.000000"
            If strZ = "0" Then strZ = "0.000000"
            strValue = strY & ", " & strX & ", " & strZ
            objIni.INIWrite(fName, "STPT", strKey, strValue)
        Next I
    End Sub

    ''' <summary>
    ''' Writes the 100 campaign weapon targets from fclsMain.tblCampTgt as wpntarget_0 to
    ''' wpntarget_99. They use the same coordinate rules as the steerpoints, plus a fifth field
    ''' holding the target text.
    ''' </summary>
    Public Sub SaveCallsign_WpnTarget(ByVal fName As String)
        Dim strKey As String
        Dim strX As String, strY As String, strZ As String
        Dim strDesignation As String
        Dim strValue As String
        Dim target As String
        Dim I As Integer

        For I = 0 To 99		' Write the 100 waypoints
            strKey = "wpntarget_" & I
            strX = Format(fclsMain.tblCampTgt(I).FalconX, "#0.000000")
            strY = Format(fclsMain.tblCampTgt(I).FalconY, "#0.000000")
            strZ = Format(Math.Abs(fclsMain.tblCampTgt(I).FalconZ) * -1, "#0.000000")
            strDesignation = CStr(fclsMain.tblCampTgt(I).Action)
            target = fclsMain.tblCampTgt(I).Target
            If strX = "0" Then strX = "0.000000"
            If strY = "0" Then strY = "0.000000"
            If strZ = "0" Then strZ = "0.000000"
            If strDesignation = "" Then strDesignation = CStr(0)

            ' The target text is appended as it is, without trimming. An empty target leaves the
            ' value ending in ", ".
            strValue = strY & ", " & strX & ", " & strZ & ", " & strDesignation & ", " & target
            objIni.INIWrite(fName, "STPT", strKey, strValue)
        Next I
    End Sub

    ''' <summary>
    ''' Writes 9 campaign open steerpoints from fclsMain.tblCampOpen into the target_ key range,
    ''' after the regular steerpoints. It does nothing for builds below 14300.
    ''' </summary>
    Public Sub SaveCallsign_OpenSTPT(ByVal fName As String)
        Dim strKey As String
        Dim strX As String, strY As String, strZ As String
        Dim strDesignation As String
        Dim strValue As String
        Dim target As String
        Dim I As Integer

        ' On older builds the method exits before touching the file, so any existing target_80 to
        ' target_88 keys stay as they were.
        If fclsMain.Build < 14300 Then Exit Sub
        For I = 0 To 8
            ' The + binds tighter than &, so I + 80 is computed first. I=0 gives "target_80" and
            ' I=8 gives "target_88".
            strKey = "target_" & I + 80
            strX = Format(fclsMain.tblCampOpen(I).FalconX, "#0.000000")
            strY = Format(fclsMain.tblCampOpen(I).FalconY, "#0.000000")
            strZ = Format(Math.Abs(fclsMain.tblCampOpen(I).FalconZ) * -1, "#0.000000")
            strDesignation = CStr(fclsMain.tblCampOpen(I).Action)
            target = fclsMain.tblCampOpen(I).Target
            If strX = "0" Then strX = "0.000000"
            If strY = "0" Then strY = "0.000000"
            If strZ = "0" Then strZ = "0.000000"
            If strDesignation = "" Then strDesignation = CStr(0)

            strValue = strY & ", " & strX & ", " & strZ & ", " & strDesignation & ", " & target
            objIni.INIWrite(fName, "STPT", strKey, strValue)
        Next I
    End Sub

    ''' <summary>
    ''' Writes 10 campaign harpoon points from fclsMain.tblCampHpn as target_89 to target_98. This
    ''' continues directly after the open steerpoint range and uses the same build gate and field
    ''' layout.
    ''' </summary>
    Public Sub SaveCallsign_HarpoonSTPT(ByVal fName As String)
        Dim strKey As String
        Dim strX As String, strY As String, strZ As String
        Dim strDesignation As String
        Dim strValue As String
        Dim target As String
        Dim I As Integer

        If fclsMain.Build < 14300 Then Exit Sub
        For I = 0 To 9
            ' I=0 gives "target_89" and I=9 gives "target_98". This sits right after the last
            ' open-steerpoint key, target_88.
            strKey = "target_" & I + 89
            strX = Format(fclsMain.tblCampHpn(I).FalconX, "#0.000000")
            strY = Format(fclsMain.tblCampHpn(I).FalconY, "#0.000000")
            strZ = Format(Math.Abs(fclsMain.tblCampHpn(I).FalconZ) * -1, "#0.000000")
            strDesignation = CStr(fclsMain.tblCampHpn(I).Action)
            target = fclsMain.tblCampHpn(I).Target
            If strX = "0" Then strX = "0.000000"
            If strY = "0" Then strY = "0.000000"
            If strZ = "0" Then strZ = "0.000000"
            If strDesignation = "" Then strDesignation = CStr(0)

            strValue = strY & ", " & strX & ", " & strZ & ", " & strDesignation & ", " & target
            objIni.INIWrite(fName, "STPT", strKey, strValue)
        Next I
    End Sub

    ''' <summary>
    ''' Writes the electronic warfare settings from fclsMain.CampEWS to the EWS section: four
    ''' switches, two bingo values, six countermeasure programs and, optionally, the mode and number
    ''' selection.
    ''' </summary>
    Public Sub SaveCallsign_EWS(ByVal fName As String)
        Dim strKey As String
        Dim strValue As String
        ' Each boolean is stored as the text "1" or "0" rather than True or False.
        If fclsMain.CampEWS.Reqjam = True Then strValue = "1" Else strValue = "0"
        objIni.INIWrite(fName, "EWS", "Reqjam", strValue)
        If fclsMain.CampEWS.Reqctr = True Then strValue = "1" Else strValue = "0"
        objIni.INIWrite(fName, "EWS", "Reqctr", strValue)
        If fclsMain.CampEWS.Bingo = True Then strValue = "1" Else strValue = "0"
        objIni.INIWrite(fName, "EWS", "Bingo", strValue)
        If fclsMain.CampEWS.Fdbk = True Then strValue = "1" Else strValue = "0"
        objIni.INIWrite(fName, "EWS", "Fdbk", strValue)
        ' The bingo values are handed to INIWrite as held, with no formatting.
        objIni.INIWrite(fName, "EWS", "Flare Bingo", fclsMain.CampEWS.FlareBingo)
        objIni.INIWrite(fName, "EWS", "Chaff Bingo", fclsMain.CampEWS.ChaffBingo)

        ' Covers programs 0 to 5. Each program gets nine keys named like "PGM 2 Flare SQ", giving
        ' 54 keys in total.
        For i As Integer = 0 To 5
            strKey = "PGM " & i & " Chaff BQ"
            objIni.INIWrite(fName, "EWS", strKey, fclsMain.CampEWS.Program(i).ChaffBQ)
            strKey = "PGM " & i & " Chaff BI"
            objIni.INIWrite(fName, "EWS", strKey, fclsMain.CampEWS.Program(i).ChaffBI)
            strKey = "PGM " & i & " Chaff SQ"
            objIni.INIWrite(fName, "EWS", strKey, fclsMain.CampEWS.Program(i).ChaffSQ)
            strKey = "PGM " & i & " Chaff SI"
            objIni.INIWrite(fName, "EWS", strKey, fclsMain.CampEWS.Program(i).ChaffSI)
            strKey = "PGM " & i & " Flare BQ"
            objIni.INIWrite(fName, "EWS", strKey, fclsMain.CampEWS.Program(i).FlareBQ)
            strKey = "PGM " & i & " Flare BI"
            objIni.INIWrite(fName, "EWS", strKey, fclsMain.CampEWS.Program(i).FlareBI)
            strKey = "PGM " & i & " Flare SQ"
            objIni.INIWrite(fName, "EWS", strKey, fclsMain.CampEWS.Program(i).FlareSQ)
            strKey = "PGM " & i & " Flare SI"
            objIni.INIWrite(fName, "EWS", strKey, fclsMain.CampEWS.Program(i).FlareSI)
            strKey = "PGM " & i & " Comment"
            objIni.INIWrite(fName, "EWS", strKey, fclsMain.CampEWS.Program(i).Comment)
        Next

        ' When the CMDS checkbox is cleared, the two selection keys are removed instead of
        ' written. This way a file saved earlier with them checked does not keep stale values.
        If fclsMain.cntDTC.chbCmdsIncl.CheckState = CheckState.Checked Then
            objIni.INIWrite(fName, "EWS", "Mode Selection", fclsMain.CampEWS.ModeSelection)
            objIni.INIWrite(fName, "EWS", "Number Selection", fclsMain.CampEWS.NumberSelection)
        Else
            objIni.INIDelete(fName, "EWS", "Mode Selection")
            objIni.INIDelete(fName, "EWS", "Number Selection")
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the MFD section in two phases. First it clears the old Display keys until none
    ''' remain. Then it writes one key per page slot for each of four display sets and up to six
    ''' page groups.
    ''' </summary>
    Public Sub SaveCallsign_MFD(ByVal fName As String)
        Dim strKey As String
        Dim strValue As String
        Dim blnDefault As Boolean

        ' The pass repeats as long as it found at least one non-empty key. It stops after a full
        ' pass in which every read of a DisplayT-F-I key came back empty.
        Do
            blnDefault = False
            For mfdType As Integer = 0 To 3
                For mfdFile As Integer = 0 To 4
                    For mfdItem As Integer = 0 To 3
                        strKey = "Display" & mfdType & "-" & mfdFile & "-" & mfdItem
                        ' Only the numbered item keys are tested. The csel keys are deleted but
                        ' never checked, so they cannot keep the loop running.
                        If objIni.INIRead(fName, "MFD", strKey) <> "" Then
                            blnDefault = True
                        End If
                        strKey = "Display" & mfdType & "-" & mfdFile & "-" & mfdItem
                        ' Each key is read before it is deleted, so a key found on this pass
                        ' forces one more pass that confirms it is gone.
                        objIni.INIDelete(fName, "MFD", strKey)
                        strKey = "Display" & mfdType & "-" & mfdFile & "-" & "csel"
                        objIni.INIDelete(fName, "MFD", strKey)
                    Next mfdItem
                Next mfdFile
            Next mfdType
        Loop While blnDefault

        ' This seed entry is rewritten with the real A_G value by the first iteration of the write
        ' loop below.
        objIni.INIWrite(fName, "MFD", "Display0-0-0", "0")

        ' The writing covers page groups 0 to 5, while the clearing loop above covers 0 to 4. Keys
        ' for group 5 are therefore only ever overwritten, not cleared.
        For mfdType As Integer = 0 To 3
            For mfdFile As Integer = 0 To 5
                For mfdItem As Integer = 0 To 3
                    ' mfdFile picks the page group (0 A_G, 1 A_A, 2 NAV, 3 MSL, 4 DGF, 5 S_J).
                    ' mfdItem picks the slot (0 Right, 1 Center, 2 Left, 3 csel). For example,
                    ' mfdType 2, mfdFile 1, mfdItem 1 writes "Display2-1-1" with A_A(2).Center.
                    Select Case mfdFile
                        Case 0
                            Select Case mfdItem
                                Case 0
                                    strKey = "Display" & mfdType & "-" & mfdFile & "-" & mfdItem
                                    strValue = CStr(fclsMain.CampMFD.A_G(mfdType).Right)
                                    objIni.INIWrite(fName, "MFD", strKey, strValue)
                                Case 1
                                    strKey = "Display" & mfdType & "-" & mfdFile & "-" & mfdItem
                                    strValue = CStr(fclsMain.CampMFD.A_G(mfdType).Center)
                                    objIni.INIWrite(fName, "MFD", strKey, strValue)
                                Case 2
                                    strKey = "Display" & mfdType & "-" & mfdFile & "-" & mfdItem
                                    strValue = CStr(fclsMain.CampMFD.A_G(mfdType).Left)
                                    objIni.INIWrite(fName, "MFD", strKey, strValue)
                                Case 3
                                    ' Item 3 is written under a "csel" suffix instead of the
                                    ' number 3. For example, mfdType 0, mfdFile 0 gives
                                    ' "Display0-0-csel".
                                    strKey = "Display" & mfdType & "-" & mfdFile & "-" & "csel"
                                    strValue = CStr(fclsMain.CampMFD.A_G(mfdType).Csel)
                                    objIni.INIWrite(fName, "MFD", strKey, strValue)
                            End Select
                        Case 1
                            Select Case mfdItem
                                Case 0
                                    strKey = "Display" & mfdType & "-" & mfdFile & "-" & mfdItem
                                    strValue = CStr(fclsMain.CampMFD.A_A(mfdType).Right)
                                    objIni.INIWrite(fName, "MFD", strKey, strValue)
                                Case 1
                                    strKey = "Display" & mfdType & "-" & mfdFile & "-" & mfdItem
                                    strValue = CStr(fclsMain.CampMFD.A_A(mfdType).Center)
                                    objIni.INIWrite(fName, "MFD", strKey, strValue)
                                Case 2
                                    strKey = "Display" & mfdType & "-" & mfdFile & "-" & mfdItem
                                    strValue = CStr(fclsMain.CampMFD.A_A(mfdType).Left)
                                    objIni.INIWrite(fName, "MFD", strKey, strValue)
                                Case 3
                                    strKey = "Display" & mfdType & "-" & mfdFile & "-" & "csel"
                                    strValue = CStr(fclsMain.CampMFD.A_A(mfdType).Csel)
                                    objIni.INIWrite(fName, "MFD", strKey, strValue)
                            End Select
                        Case 2
                            Select Case mfdItem
                                Case 0
                                    strKey = "Display" & mfdType & "-" & mfdFile & "-" & mfdItem
                                    strValue = CStr(fclsMain.CampMFD.NAV(mfdType).Right)
                                    objIni.INIWrite(fName, "MFD", strKey, strValue)
                                Case 1
                                    strKey = "Display" & mfdType & "-" & mfdFile & "-" & mfdItem
                                    strValue = CStr(fclsMain.CampMFD.NAV(mfdType).Center)
                                    objIni.INIWrite(fName, "MFD", strKey, strValue)
                                Case 2
                                    strKey = "Display" & mfdType & "-" & mfdFile & "-" & mfdItem
                                    strValue = CStr(fclsMain.CampMFD.NAV(mfdType).Left)
                                    objIni.INIWrite(fName, "MFD", strKey, strValue)
                                Case 3
                                    strKey = "Display" & mfdType & "-" & mfdFile & "-" & "csel"
                                    strValue = CStr(fclsMain.CampMFD.NAV(mfdType).Csel)
                                    objIni.INIWrite(fName, "MFD", strKey, strValue)
                            End Select
                        Case 3
                            Select Case mfdItem
                                Case 0
                                    strKey = "Display" & mfdType & "-" & mfdFile & "-" & mfdItem
                                    strValue = CStr(fclsMain.CampMFD.MSL(mfdType).Right)
                                    objIni.INIWrite(fName, "MFD", strKey, strValue)
                                Case 1
                                    strKey = "Display" & mfdType & "-" & mfdFile & "-" & mfdItem
                                    strValue = CStr(fclsMain.CampMFD.MSL(mfdType).Center)
                                    objIni.INIWrite(fName, "MFD", strKey, strValue)
                                Case 2
                                    strKey = "Display" & mfdType & "-" & mfdFile & "-" & mfdItem
                                    strValue = CStr(fclsMain.CampMFD.MSL(mfdType).Left)
                                    objIni.INIWrite(fName, "MFD", strKey, strValue)
                                Case 3
                                    strKey = "Display" & mfdType & "-" & mfdFile & "-" & "csel"
                                    strValue = CStr(fclsMain.CampMFD.MSL(mfdType).Csel)
                                    objIni.INIWrite(fName, "MFD", strKey, strValue)
                            End Select
                        Case 4
                            Select Case mfdItem
                                Case 0
                                    strKey = "Display" & mfdType & "-" & mfdFile & "-" & mfdItem
                                    strValue = CStr(fclsMain.CampMFD.DGF(mfdType).Right)
                                    objIni.INIWrite(fName, "MFD", strKey, strValue)
                                Case 1
                                    strKey = "Display" & mfdType & "-" & mfdFile & "-" & mfdItem
                                    strValue = CStr(fclsMain.CampMFD.DGF(mfdType).Center)
                                    objIni.INIWrite(fName, "MFD", strKey, strValue)
                                Case 2
                                    strKey = "Display" & mfdType & "-" & mfdFile & "-" & mfdItem
                                    strValue = CStr(fclsMain.CampMFD.DGF(mfdType).Left)
                                    objIni.INIWrite(fName, "MFD", strKey, strValue)
                                Case 3
                                    strKey = "Display" & mfdType & "-" & mfdFile & "-" & "csel"
                                    strValue = CStr(fclsMain.CampMFD.DGF(mfdType).Csel)
                                    objIni.INIWrite(fName, "MFD", strKey, strValue)
                            End Select
                        Case 5 'MinorPart = 36 (Falcon 5.0 R3)
                            'Avoid crash on SaveDTC if FM5.0 not installed
                            If (fclsMain.MinorPart >= 36 And fclsMain.Build >= 23170) Then
                            ' This group is written only when MinorPart is at least 36 and Build
                            ' is at least 23170. Otherwise the Display*-5-* keys are left
                            ' untouched.
                            Select Case mfdItem
                                Case 0
                                    strKey = "Display" & mfdType & "-" & mfdFile & "-" & mfdItem
                                    strValue = CStr(fclsMain.CampMFD.S_J(mfdType).Right)
                                    objIni.INIWrite(fName, "MFD", strKey, strValue)
                                Case 1
                                    strKey = "Display" & mfdType & "-" & mfdFile & "-" & mfdItem
                                    strValue = CStr(fclsMain.CampMFD.S_J(mfdType).Center)
                                    objIni.INIWrite(fName, "MFD", strKey, strValue)
                                Case 2
                                    strKey = "Display" & mfdType & "-" & mfdFile & "-" & mfdItem
                                    strValue = CStr(fclsMain.CampMFD.S_J(mfdType).Left)
                                    objIni.INIWrite(fName, "MFD", strKey, strValue)
                                Case 3
                                    strKey = "Display" & mfdType & "-" & mfdFile & "-" & "csel"
                                    strValue = CStr(fclsMain.CampMFD.S_J(mfdType).Csel)
                                    objIni.INIWrite(fName, "MFD", strKey, strValue)
                            End Select
                        End If

                    End Select
                Next mfdItem
            Next mfdFile
        Next mfdType
    End Sub

    ''' <summary>
    ''' Writes one Bullseye key, with the boolean stored as "1" or "0". The local strKey is never
    ''' set.
    ''' </summary>
    Public Sub SaveCallsign_Bullseye(ByVal fName As String)
        Dim strKey As String
        Dim strValue As String
        If fclsMain.CampBullsEye.BullseyeInfoOnMFD = True Then strValue = "1" Else strValue = "0"
        objIni.INIWrite(fName, "Bullseye", "BullseyeInfoOnMFD", strValue)
    End Sub

    ''' <summary>
    ''' Writes the radio presets from fclsMain.CampRadio. The loops are one-based, so they read
    ''' array positions 1 to 20 and never position 0. They produce 80 keys in four separate passes.
    ''' </summary>
    Public Sub SaveCallsign_Radio(ByVal fName As String)
        Dim strKey As String
        Dim strValue As String
        Dim i As Integer

        ' The four loops run in sequence: all UHF channels, then all VHF channels, then UHF
        ' comments, then VHF comments. Key names run from UHF_1 to UHF_20, and so on.
        For i = 1 To 20
            strKey = "UHF_" & CStr(i)
            objIni.INIWrite(fName, "Radio", strKey, fclsMain.CampRadio.UHF(i))
        Next i
        For i = 1 To 20
            strKey = "VHF_" & CStr(i)
            objIni.INIWrite(fName, "Radio", strKey, fclsMain.CampRadio.VHF(i))
        Next i
        For i = 1 To 20
            strKey = "UHF_COMMENT_" & CStr(i)
            objIni.INIWrite(fName, "Radio", strKey, fclsMain.CampRadio.UHFcomment(i))
        Next i
        For i = 1 To 20
            strKey = "VHF_COMMENT_" & CStr(i)
            objIni.INIWrite(fName, "Radio", strKey, fclsMain.CampRadio.VHFcomment(i))
        Next i
    End Sub

    ''' <summary>
    ''' Copies the COMMS fields of fclsMain.CampComm to the file as held: two comm values with their
    ''' comments, the TACAN channel, band and domain, and the ILS frequency and course.
    ''' </summary>
    Public Sub SaveCallsign_Comm(ByVal fName As String)
        objIni.INIWrite(fName, "COMMS", "Comm1", fclsMain.CampComm.Comm1)
        objIni.INIWrite(fName, "COMMS", "Comm2", fclsMain.CampComm.Comm2)
        objIni.INIWrite(fName, "COMMS", "Comm1_Comment", fclsMain.CampComm.Comm1_Comment)
        objIni.INIWrite(fName, "COMMS", "Comm2_Comment", fclsMain.CampComm.Comm2_Comment)
        objIni.INIWrite(fName, "COMMS", "TACAN Channel", fclsMain.CampComm.TACANChannel)
        objIni.INIWrite(fName, "COMMS", "TACAN Band", fclsMain.CampComm.TACANBand)
        objIni.INIWrite(fName, "COMMS", "TACAN Domain", fclsMain.CampComm.TACANDomain)
        objIni.INIWrite(fName, "COMMS", "ILS Frequency", fclsMain.CampComm.ILSFrequency)
        objIni.INIWrite(fName, "COMMS", "ILS CRS", fclsMain.CampComm.ILSCRS)
    End Sub

    ''' <summary>
    ''' Writes the navigation offset settings: the mode selector, four VIP/VRP entries, and two
    ''' OA1/OA2 offset pairs whose key names include their steerpoint number. It then removes OA
    ''' keys for every other steerpoint from 0 to 23.
    ''' </summary>
    Public Sub SaveCallsign_NavOffsets(ByVal fName As String)
        Dim strKey As String
        Dim strValue As String
        Dim strModeSel As String
        Dim strBearing As String
        Dim strStpt As String
        Dim i As Integer

        ' From build 25688 the mode is stored as text. 0 gives "none", 1 gives "vip", 2 gives
        ' "vrp", and any other number also gives "none". Older builds get the raw number as text.
        If fclsMain.Build >= 25688 Then
            If fclsMain.CampNavOffsets.Modesel = 0 Then
                strModeSel = "none"
            ElseIf fclsMain.CampNavOffsets.Modesel = 1 Then
                strModeSel = "vip"
            ElseIf fclsMain.CampNavOffsets.Modesel = 2 Then
                strModeSel = "vrp"
            Else
                strModeSel = "none"
            End If
        Else
            strModeSel = CStr(fclsMain.CampNavOffsets.Modesel)
        End If
        objIni.INIWrite(fName, "NAV OFFSETS", "Modesel", strModeSel)

        ' The bearing keeps one decimal, and a result of "0.0" is shortened to "0".
        strBearing = Format(fclsMain.CampNavOffsets.VIP.Bearing, "#0.0")
        If strBearing = "0.0" Then strBearing = "0"
        ' The value is steerpoint, bearing, range and elevation, with no spaces. For example, Stpt
        ' 5, Bearing 45.3, Range 10, Elv 500 gives "5,45.3,10,500".
        strStpt = CStr(fclsMain.CampNavOffsets.VIP.Stpt) & "," & strBearing & "," & CStr(fclsMain.CampNavOffsets.VIP.Range) & "," & CStr(fclsMain.CampNavOffsets.VIP.Elv)
        objIni.INIWrite(fName, "NAV OFFSETS", "VIP", strStpt)


        strBearing = Format(fclsMain.CampNavOffsets.VIPPUP.Bearing, "#0.0")
        If strBearing = "0.0" Then strBearing = "0"
        strStpt = CStr(fclsMain.CampNavOffsets.VIPPUP.Stpt) & "," & strBearing & "," & CStr(fclsMain.CampNavOffsets.VIPPUP.Range) & "," & CStr(fclsMain.CampNavOffsets.VIPPUP.Elv)
        objIni.INIWrite(fName, "NAV OFFSETS", "VIPPUP", strStpt)

        strBearing = Format(fclsMain.CampNavOffsets.VRP.Bearing, "#0.0")
        If strBearing = "0.0" Then strBearing = "0"
        strStpt = CStr(fclsMain.CampNavOffsets.VRP.Stpt) & "," & strBearing & "," & CStr(fclsMain.CampNavOffsets.VRP.Range) & "," & CStr(fclsMain.CampNavOffsets.VRP.Elv)
        objIni.INIWrite(fName, "NAV OFFSETS", "VRP", strStpt)

        strBearing = Format(fclsMain.CampNavOffsets.VRPPUP.Bearing, "#0.0")
        If strBearing = "0.0" Then strBearing = "0"
        strStpt = CStr(fclsMain.CampNavOffsets.VRPPUP.Stpt) & "," & strBearing & "," & CStr(fclsMain.CampNavOffsets.VRPPUP.Range) & "," & CStr(fclsMain.CampNavOffsets.VRPPUP.Elv)
        objIni.INIWrite(fName, "NAV OFFSETS", "VRPPUP", strStpt)

        strBearing = Format(fclsMain.CampNavOffsets.OA1_1.Bearing, "#0.0")
        If strBearing = "0.0" Then strBearing = "0"
        ' The steerpoint number becomes part of the key name instead of the value. Stpt 7 with
        ' Bearing 90, Range 3, Elv 0 writes key "OA1-7" with "90,3,0".
        strKey = "OA1-" & fclsMain.CampNavOffsets.OA1_1.Stpt
        strStpt = strBearing & "," & CStr(fclsMain.CampNavOffsets.OA1_1.Range) & "," & CStr(fclsMain.CampNavOffsets.OA1_1.Elv)
        objIni.INIWrite(fName, "NAV OFFSETS", strKey, strStpt)

        strBearing = Format(fclsMain.CampNavOffsets.OA2_1.Bearing, "#0.0")
        If strBearing = "0.0" Then strBearing = "0"
        strKey = "OA2-" & fclsMain.CampNavOffsets.OA2_1.Stpt
        strStpt = strBearing & "," & CStr(fclsMain.CampNavOffsets.OA2_1.Range) & "," & CStr(fclsMain.CampNavOffsets.OA2_1.Elv)
        objIni.INIWrite(fName, "NAV OFFSETS", strKey, strStpt)

        strBearing = Format(fclsMain.CampNavOffsets.OA1_2.Bearing, "#0.0")
        If strBearing = "0.0" Then strBearing = "0"
        strKey = "OA1-" & fclsMain.CampNavOffsets.OA1_2.Stpt
        strStpt = strBearing & "," & CStr(fclsMain.CampNavOffsets.OA1_2.Range) & "," & CStr(fclsMain.CampNavOffsets.OA1_2.Elv)
        objIni.INIWrite(fName, "NAV OFFSETS", strKey, strStpt)

        strBearing = Format(fclsMain.CampNavOffsets.OA2_2.Bearing, "#0.0")
        If strBearing = "0.0" Then strBearing = "0"
        strKey = "OA2-" & fclsMain.CampNavOffsets.OA2_2.Stpt
        strStpt = strBearing & "," & CStr(fclsMain.CampNavOffsets.OA2_2.Range) & "," & CStr(fclsMain.CampNavOffsets.OA2_2.Elv)
        objIni.INIWrite(fName, "NAV OFFSETS", strKey, strStpt)

        ' Every OA1-i and OA2-i key for i from 0 to 23 is deleted unless i matches OA1_1.Stpt or
        ' OA1_2.Stpt. The OA2 keys follow the same OA1-based test. For example, with OA1
        ' steerpoints 3 and 7, only the keys for 3 and 7 survive.
        For i = 0 To 23
            strKey = "OA1-" & CStr(i)
            If (i <> fclsMain.CampNavOffsets.OA1_1.Stpt And i <> fclsMain.CampNavOffsets.OA1_2.Stpt) Then
                objIni.INIDelete(fName, "NAV OFFSETS", strKey)
                strKey = "OA2-" & CStr(i)
                objIni.INIDelete(fName, "NAV OFFSETS", strKey)
            End If
        Next i

    End Sub

    ''' <summary>
    ''' Writes or removes the Hud section based on the HUD checkbox, then handles the DED key in
    ''' that same section based on the interior lighting checkbox.
    ''' </summary>
    Public Sub SaveCallsign_HUD(ByVal fName As String)
        Dim strValue As String

        If fclsMain.cntDTC.chbHudIncl.CheckState = CheckState.Checked Then
            objIni.INIWrite(fName, "Hud", "Scales", fclsMain.CampHud.Scales)
            objIni.INIWrite(fName, "Hud", "Brightness", fclsMain.CampHud.Brightness)
            objIni.INIWrite(fName, "Hud", "FPM", fclsMain.CampHud.FPM)
            objIni.INIWrite(fName, "Hud", "Velocity", fclsMain.CampHud.Velocity)
            objIni.INIWrite(fName, "Hud", "Alt", fclsMain.CampHud.Alt)
            objIni.INIWrite(fName, "Hud", "SymWheelPos", fclsMain.CampHud.SymWheelPos)
        Else
            ' This removes the whole Hud section, not single keys.
            objIni.INIDelete(fName, "Hud")
        End If

        ' This runs after the section delete above. With HUD cleared and interior lighting
        ' checked, the section is rebuilt holding only DED.
        If fclsMain.cntDTC.chbIntLghtIncl.CheckState = CheckState.Checked Then
            objIni.INIWrite(fName, "Hud", "DED", fclsMain.CampHud.DED)
        Else
            objIni.INIDelete(fName, "Hud", "DED")
        End If
    End Sub

    ''' <summary>
    ''' Writes the ICP section. The low-altitude AGL value, the manual wingspan and the bingo fuel
    ''' get six fixed decimals, while the other values are passed on as held.
    ''' </summary>
    Public Sub SaveCallsign_ICP(ByVal fName As String)
        Dim strValue As String

        objIni.INIWrite(fName, "ICP", "MasterMode", fclsMain.CampICP.MasterMode)

        ' For example, an AlowAGL of 500 is written as "500.000000".
        strValue = Format(fclsMain.CampICP.AlowAGL, "#0.000000")
        objIni.INIWrite(fName, "ICP", "Alow AGL", strValue)

        objIni.INIWrite(fName, "ICP", "Alow MSL", fclsMain.CampICP.AlowMSL)
        objIni.INIWrite(fName, "ICP", "Alow TFAdv", fclsMain.CampICP.AlowTFAdv)

        strValue = Format(fclsMain.CampICP.ManualWingspan, "#0.000000")
        objIni.INIWrite(fName, "ICP", "Manual Wingspan", strValue)

        strValue = Format(fclsMain.CampICP.BingoFuel, "#0.000000")
        objIni.INIWrite(fName, "ICP", "Bingo_Fuel", strValue)
    End Sub

    ''' <summary>
    ''' Writes the IFF section: mode switches, codes, the mode 4 key, auto-change, then one block
    ''' per time event and per position event. The counts come from fclsMain.IFF_TIME_EVENTS and
    ''' IFF_POS_EVENTS.
    ''' </summary>
    Public Sub SaveCallsign_IFF(ByVal fName As String)
        Dim strKey As String
        Dim strValue As String

        ' The method exits only when both MinorPart is below 34 and Build is below 16500. Meeting
        ' either threshold is enough to write the section.
        If fclsMain.MinorPart < 34 And fclsMain.Build < 16500 Then
            Exit Sub
        End If

        objIni.INIWrite(fName, "IFF", "Mode1 On", fclsMain.CampIff.Mode1_On)
        objIni.INIWrite(fName, "IFF", "Mode2 On", fclsMain.CampIff.Mode2_On)
        objIni.INIWrite(fName, "IFF", "Mode3A On", fclsMain.CampIff.Mode3A_On)
        objIni.INIWrite(fName, "IFF", "Mode4 On", fclsMain.CampIff.Mode4_On)
        objIni.INIWrite(fName, "IFF", "ModeC On", fclsMain.CampIff.ModeC_On)
        objIni.INIWrite(fName, "IFF", "ModeS On", fclsMain.CampIff.ModeS_On)

        objIni.INIWrite(fName, "IFF", "Mode1 Code", fclsMain.CampIff.Mode1_Code)
        objIni.INIWrite(fName, "IFF", "Mode2 Code", fclsMain.CampIff.Mode2_Code)

        ' The Mode 3A code is padded to four digits, so 42 is written as "0042".
        strValue = Format(fclsMain.CampIff.Mode3A_Code, "0000")
        objIni.INIWrite(fName, "IFF", "Mode3A Code", strValue)

        objIni.INIWrite(fName, "IFF", "Mode4 Key", fclsMain.CampIff.Mode4_Key)
        objIni.INIWrite(fName, "IFF", "AutoChange", fclsMain.CampIff.AutoChange)

        ' Each time event writes four keys named like "TIME 0 Mode1 Code".
        For i As Integer = 0 To fclsMain.IFF_TIME_EVENTS - 1
            strKey = "TIME " & i & " Mode1 Code"
            objIni.INIWrite(fName, "IFF", strKey, fclsMain.CampIff.timeSettings(i).Mode1_Code)
            strKey = "TIME " & i & " Mode3A Code"
            objIni.INIWrite(fName, "IFF", strKey, fclsMain.CampIff.timeSettings(i).Mode3A_Code)
            strKey = "TIME " & i & " Mode4 Key"
            objIni.INIWrite(fName, "IFF", strKey, fclsMain.CampIff.timeSettings(i).Mode4_Key)
            strKey = "TIME " & i & " Criteria"
            objIni.INIWrite(fName, "IFF", strKey, fclsMain.CampIff.timeSettings(i).TimeCriteria)
        Next

        ' Each position event writes eight keys. Only its Mode3A gets the four-digit padding, and
        ' the other fields are written as held.
        For i As Integer = 0 To fclsMain.IFF_POS_EVENTS - 1
            strKey = "POS " & i & " Mode1"
            objIni.INIWrite(fName, "IFF", strKey, fclsMain.CampIff.posSettings(i).Mode1)
            strKey = "POS " & i & " Mode2"
            objIni.INIWrite(fName, "IFF", strKey, fclsMain.CampIff.posSettings(i).Mode2)
            strKey = "POS " & i & " Mode3A"
            strValue = Format(fclsMain.CampIff.posSettings(i).Mode3A, "0000")
            objIni.INIWrite(fName, "IFF", strKey, strValue)
            strKey = "POS " & i & " Mode4"
            objIni.INIWrite(fName, "IFF", strKey, fclsMain.CampIff.posSettings(i).Mode4)
            strKey = "POS " & i & " ModeC"
            objIni.INIWrite(fName, "IFF", strKey, fclsMain.CampIff.posSettings(i).ModeC)
            strKey = "POS " & i & " ModeS"
            objIni.INIWrite(fName, "IFF", strKey, fclsMain.CampIff.posSettings(i).ModeS)
            strKey = "POS " & i & " Direction"
            objIni.INIWrite(fName, "IFF", strKey, fclsMain.CampIff.posSettings(i).Direction)
            strKey = "POS " & i & " WayPoint"
            objIni.INIWrite(fName, "IFF", strKey, fclsMain.CampIff.posSettings(i).WayPoint)
        Next
    End Sub

    ''' <summary>
    ''' Writes the WideView key to the Cockpit View section when the views checkbox is checked.
    ''' Otherwise it removes the entire section.
    ''' </summary>
    Public Sub SaveCallsign_View(ByVal fName As String)
        If fclsMain.cntDTC.chbViewsIncl.CheckState = CheckState.Checked Then
            objIni.INIWrite(fName, "Cockpit View", "WideView", fclsMain.CampView.WideView)
        Else
            objIni.INIDelete(fName, "Cockpit View")
        End If

    End Sub

    ''' <summary>
    ''' Uses the same views checkbox as SaveCallsign_View, so the OTW section and the Cockpit View
    ''' section are written or removed together.
    ''' </summary>
    Public Sub SaveCallsign_OTW(ByVal fName As String)
        If fclsMain.cntDTC.chbViewsIncl.CheckState = CheckState.Checked Then
            objIni.INIWrite(fName, "OTW", "Mode", fclsMain.CampOTW.Mode)
        Else
            objIni.INIDelete(fName, "OTW")
        End If
    End Sub

    ''' <summary>
    ''' Writes MasterArm when its checkbox is checked. Otherwise it deletes the whole Weapons
    ''' section.
    ''' </summary>
    Public Sub SaveCallsign_Weapons(ByVal fName As String)
        If fclsMain.cntDTC.chbMasterArmIncl.CheckState = CheckState.Checked Then
            objIni.INIWrite(fName, "Weapons", "MasterArm", fclsMain.CampWeapons.MasterArm)
        Else
            objIni.INIDelete(fName, "Weapons")
        End If
    End Sub

    ''' <summary>
    ''' Writes the HARM threat tables and modes. The method exits unless MinorPart is at least 36
    ''' and Build is at least 22326.
    ''' </summary>
    Public Sub SaveCallsign_HARM(ByVal fName As String)
        If fclsMain.MinorPart < 36 Or fclsMain.Build < 22326 Then Exit Sub
        ' Called before any value is read, so whatever ApplyHarm puts into CampHarm is what gets
        ' saved.
        fclsMain.cntDTC.ApplyHarm()
        Dim strKey As String
        Dim strValue As String

        ' Covers three tables with five threats each. Every threat is padded to four digits under
        ' keys like "THREAT 1 3", giving 15 keys in all.
        For i As Integer = 0 To 2
            strKey = "THREAT " & i & " 0"
            strValue = Format(fclsMain.CampHarm.Table(i).Threat_0, "0000")
            objIni.INIWrite(fName, "HARM", strKey, strValue)
            strKey = "THREAT " & i & " 1"
            strValue = Format(fclsMain.CampHarm.Table(i).Threat_1, "0000")
            objIni.INIWrite(fName, "HARM", strKey, strValue)
            strKey = "THREAT " & i & " 2"
            strValue = Format(fclsMain.CampHarm.Table(i).Threat_2, "0000")
            objIni.INIWrite(fName, "HARM", strKey, strValue)
            strKey = "THREAT " & i & " 3"
            strValue = Format(fclsMain.CampHarm.Table(i).Threat_3, "0000")
            objIni.INIWrite(fName, "HARM", strKey, strValue)
            strKey = "THREAT " & i & " 4"
            strValue = Format(fclsMain.CampHarm.Table(i).Threat_4, "0000")
            objIni.INIWrite(fName, "HARM", strKey, strValue)
        Next
        objIni.INIWrite(fName, "HARM", "MODE", fclsMain.CampHarm.Mode)
        objIni.INIWrite(fName, "HARM", "SUBMODE", fclsMain.CampHarm.SubMode)
        objIni.INIWrite(fName, "HARM", "TER", fclsMain.CampHarm.TER)
    End Sub

    ''' <summary>
    ''' The key names here differ from the member names. LaserCode is saved under "LaserTGP" and
    ''' LSTCode is saved under "LaserLST".
    ''' </summary>
    Public Sub SaveCallsign_Laser(ByVal fName As String)
        objIni.INIWrite(fName, "Laser", "LaserST", fclsMain.CampLaser.LaserST)
        objIni.INIWrite(fName, "Laser", "LaserTGP", fclsMain.CampLaser.LaserCode)
        objIni.INIWrite(fName, "Laser", "LaserLST", fclsMain.CampLaser.LSTCode)
    End Sub

    ''' <summary>
    ''' Writes the three air-to-air missile settings of fclsMain.CampAIM, as held, to the FCC_AIM
    ''' section.
    ''' </summary>
    Public Sub SaveCallsign_AIM(ByVal fName As String)
        objIni.INIWrite(fName, "FCC_AIM", "AIM-9_Spot/Scan", fclsMain.CampAIM.SpotScan)
        objIni.INIWrite(fName, "FCC_AIM", "AIM-9_TD/BP", fclsMain.CampAIM.TD_BP)
        objIni.INIWrite(fName, "FCC_AIM", "AIM120_TargetSize", fclsMain.CampAIM.TargetSize)
    End Sub

    ''' <summary>
    ''' Writes the three Maverick auto-power settings of fclsMain.CampAGM, as held, to the FCC_AGM
    ''' section.
    ''' </summary>
    Public Sub SaveCallsign_AGM(ByVal fName As String)
        objIni.INIWrite(fName, "FCC_AGM", "Maverick_AutoPwr", fclsMain.CampAGM.Mav_AutoPwr)
        objIni.INIWrite(fName, "FCC_AGM", "Maverick_AutoPwrDir", fclsMain.CampAGM.Mav_AutoPwrDir)
        objIni.INIWrite(fName, "FCC_AGM", "Maverick_AutoPwrWpt", fclsMain.CampAGM.Mav_AutoPwrWpt)
    End Sub

    ''' <summary>
    ''' Writes two bombing profiles to the FCC_AGB section with the same ten keys each. The three AD
    ''' distances get six decimals and the other fields are written as held, except the release
    ''' pulse.
    ''' </summary>
    Public Sub SaveCallsign_AGB(ByVal fName As String)
        Dim strValue As String

        objIni.INIWrite(fName, "FCC_AGB", "Profile1_Submode", fclsMain.CampAGB.Profile1.Submode)
        objIni.INIWrite(fName, "FCC_AGB", "Profile1_Fuze", fclsMain.CampAGB.Profile1.Fuze)
        objIni.INIWrite(fName, "FCC_AGB", "Profile1_SGL/PAIR", fclsMain.CampAGB.Profile1.SGL_PAIR)
        objIni.INIWrite(fName, "FCC_AGB", "Profile1_Release_Spacing", fclsMain.CampAGB.Profile1.Release_Spacing)
        ' The file gets the release pulse minus one, so a held value of 3 is written as 2.
        objIni.INIWrite(fName, "FCC_AGB", "Profile1_Release_Pulse", fclsMain.CampAGB.Profile1.Release_Pulse - 1)
        objIni.INIWrite(fName, "FCC_AGB", "Profile1_Release_Angle", fclsMain.CampAGB.Profile1.Release_Angle)

        strValue = Format(fclsMain.CampAGB.Profile1.C1_AD1, "#0.000000")
        objIni.INIWrite(fName, "FCC_AGB", "Profile1_C1_AD1", strValue)

        strValue = Format(fclsMain.CampAGB.Profile1.C1_AD2, "#0.000000")
        objIni.INIWrite(fName, "FCC_AGB", "Profile1_C1_AD2", strValue)

        strValue = Format(fclsMain.CampAGB.Profile1.C2_AD, "#0.000000")
        objIni.INIWrite(fName, "FCC_AGB", "Profile1_C2_AD", strValue)

        objIni.INIWrite(fName, "FCC_AGB", "Profile1_C2_BA", fclsMain.CampAGB.Profile1.C2_BA)

        objIni.INIWrite(fName, "FCC_AGB", "Profile2_Submode", fclsMain.CampAGB.Profile2.Submode)
        objIni.INIWrite(fName, "FCC_AGB", "Profile2_Fuze", fclsMain.CampAGB.Profile2.Fuze)
        objIni.INIWrite(fName, "FCC_AGB", "Profile2_SGL/PAIR", fclsMain.CampAGB.Profile2.SGL_PAIR)
        objIni.INIWrite(fName, "FCC_AGB", "Profile2_Release_Spacing", fclsMain.CampAGB.Profile2.Release_Spacing)
        objIni.INIWrite(fName, "FCC_AGB", "Profile2_Release_Pulse", fclsMain.CampAGB.Profile2.Release_Pulse - 1)
        objIni.INIWrite(fName, "FCC_AGB", "Profile2_Release_Angle", fclsMain.CampAGB.Profile2.Release_Angle)

        strValue = Format(fclsMain.CampAGB.Profile2.C1_AD1, "#0.000000")
        objIni.INIWrite(fName, "FCC_AGB", "Profile2_C1_AD1", strValue)

        strValue = Format(fclsMain.CampAGB.Profile2.C1_AD2, "#0.000000")
        objIni.INIWrite(fName, "FCC_AGB", "Profile2_C1_AD2", strValue)

        strValue = Format(fclsMain.CampAGB.Profile2.C2_AD, "#0.000000")
        objIni.INIWrite(fName, "FCC_AGB", "Profile2_C2_AD", strValue)

        objIni.INIWrite(fName, "FCC_AGB", "Profile2_C2_BA", fclsMain.CampAGB.Profile2.C2_BA)
    End Sub

    ''' <summary>
    ''' Writes the RALT key when the sensor power checkbox is checked. Otherwise it deletes the
    ''' whole SNSR_PWR section.
    ''' </summary>
    Public Sub SaveCallsign_SnsrPwr(ByVal fName As String)
        If fclsMain.cntDTC.chbSnsrPowerIncl.CheckState = CheckState.Checked Then
            objIni.INIWrite(fName, "SNSR_PWR", "RALT", fclsMain.CampSnsr.Ralt)
        Else
            objIni.INIDelete(fName, "SNSR_PWR")
        End If

    End Sub

    ''' <summary>
    ''' Shares the interior lighting checkbox with the DED key in SaveCallsign_HUD, but writes
    ''' CampLightning.DED into its own INT_LIGHTING section.
    ''' </summary>
    Public Sub SaveCallsign_IntLight(ByVal fName As String)
        If fclsMain.cntDTC.chbIntLghtIncl.CheckState = CheckState.Checked Then
            objIni.INIWrite(fName, "INT_LIGHTING", "DED", fclsMain.CampLightning.DED)
        Else
            objIni.INIDelete(fName, "INT_LIGHTING")
        End If
    End Sub

    ''' <summary>
    ''' When no title is set, the file name without its extension is stored back into
    ''' fclsMain.MissionTitle and then written. For example, "Strike1.ini" gives "Strike1".
    ''' </summary>
    Public Sub SaveMission_Title(ByVal fName As String)
        If fclsMain.MissionTitle = "" Then fclsMain.MissionTitle = IO.Path.GetFileNameWithoutExtension(fName)
        objIni.INIWrite(fName, "MISSION", "title", fclsMain.MissionTitle)
    End Sub

    ''' <summary>
    ''' Writes the 24 mission steerpoints from fclsMain.tblMissionSTPT. Unlike SaveCallsign_STPT, it
    ''' appends the target text as a fifth field.
    ''' </summary>
    Public Sub SaveMission_STPT(ByVal fName As String)
        Dim strKey As String
        Dim strX As String, strY As String, strZ As String
        Dim strDesignation As String
        Dim strValue As String
        Dim strTarget As String
        Dim I As Integer

        For I = 0 To 23
            strKey = "target_" & I
            strX = Format(fclsMain.tblMissionSTPT(I).FalconX, "#0.000000")
            strY = Format(fclsMain.tblMissionSTPT(I).FalconY, "#0.000000")
            strZ = Format(Math.Abs(fclsMain.tblMissionSTPT(I).FalconZ) * -1, "#0.000000")
            ' Action is assigned without CStr here, so it goes through the language's implicit
            ' conversion to String.
            strDesignation = fclsMain.tblMissionSTPT(I).Action
            strTarget = fclsMain.tblMissionSTPT(I).Target
            If strX = "0" Then strX = "0.000000"
            If strY = "0" Then strY = "0.000000"
            If strZ = "0" Then strZ = "0.000000"
            If strDesignation = "" Then strDesignation = CStr(0)

            ' For example, X=2, Y=1, Z=100, an empty Action and target "Bridge" give "1.000000,
            ' 2.000000, -100.000000, 0, Bridge".
            strValue = strY & ", " & strX & ", " & strZ & ", " & strDesignation & ", " & strTarget
            objIni.INIWrite(fName, "STPT", strKey, strValue)
        Next I
    End Sub

    ''' <summary>
    ''' Writes the 15 mission pre-planned threat points as ppt_0 to ppt_14, using the same
    ''' coordinate rules as the campaign version.
    ''' </summary>
    Public Sub SaveMission_PPT(ByVal fName As String)
        Dim strKey As String
        Dim strX As String, strY As String, strZ As String
        Dim strRNG As String
        Dim strValue As String
        Dim I As Integer

        For I = 0 To 14
            strKey = "ppt_" & I
            strX = Format(fclsMain.tblMissionPPT(I).FalconX, "#0.000000")
            strY = Format(fclsMain.tblMissionPPT(I).FalconY, "#0.000000")
            strZ = Format(fclsMain.tblMissionPPT(I).FalconZ, "#0.000000")
            strRNG = CStr(fclsMain.tblMissionPPT(I).FalconRNG)
            If strX = "0" Then strX = "0.000000"
            If strY = "0" Then strY = "0.000000"
            If strZ = "0" Then strZ = "0.000000"
            If strRNG = "0" Then strRNG = "0.000000"
            ' The code is appended untrimmed and always after ", ". An empty code therefore ends
            ' the value with ", " rather than the bare comma the campaign version writes.
            strValue = strY & ", " & strX & ", " & strZ & ", " & strRNG & ", " & fclsMain.tblMissionPPT(I).Code

            objIni.INIWrite(fName, "STPT", strKey, strValue)
        Next I
    End Sub

    ''' <summary>
    ''' Writes the 24 mission line points as lineSTPT_0 to lineSTPT_23, holding only Y, X and Z with
    ''' Z at its stored sign.
    ''' </summary>
    Public Sub SaveMission_Line(ByVal fName As String)
        Dim strKey As String
        Dim strX As String, strY As String, strZ As String
        Dim strValue As String
        Dim I As Integer

        For I = 0 To 23
            strKey = "lineSTPT_" & I
            strX = Format(fclsMain.tblMissionLine(I).FalconX, "#0.000000")
            strY = Format(fclsMain.tblMissionLine(I).FalconY, "#0.000000")
            strZ = Format(fclsMain.tblMissionLine(I).FalconZ, "#0.000000")
            If strX = "0" Then strX = "0.000000"
            If strY = "0" Then strY = "0.000000"
            If strZ = "0" Then strZ = "0.000000"

            strValue = strY & ", " & strX & ", " & strZ
            objIni.INIWrite(fName, "STPT", strKey, strValue)
        Next I
    End Sub

    ''' <summary>
    ''' Writes the 100 mission weapon targets as wpntarget_0 to wpntarget_99, using the same
    ''' five-field layout as the campaign version.
    ''' </summary>
    Public Sub SaveMission_WpnTarget(ByVal fName As String)
        Dim strKey As String
        Dim strX As String, strY As String, strZ As String
        Dim strDesignation As String
        Dim strValue As String
        Dim strTarget As String
        Dim I As Integer

        For I = 0 To 99		' Write the 100 waypoints
            strKey = "wpntarget_" & I
            strX = Format(fclsMain.tblMissionTgt(I).FalconX, "#0.000000")
            strY = Format(fclsMain.tblMissionTgt(I).FalconY, "#0.000000")
            strZ = Format(Math.Abs(fclsMain.tblMissionTgt(I).FalconZ) * -1, "#0.000000")
            strDesignation = CStr(fclsMain.tblMissionTgt(I).Action)
            strTarget = fclsMain.tblMissionTgt(I).Target
            If strX = "0" Then strX = "0.000000"
            If strY = "0" Then strY = "0.000000"
            If strZ = "0" Then strZ = "0.000000"
            If strDesignation = "" Then strDesignation = CStr(0)

            strValue = strY & ", " & strX & ", " & strZ & ", " & strDesignation & ", " & strTarget
            objIni.INIWrite(fName, "STPT", strKey, strValue)
        Next I
    End Sub

    ''' <summary>
    ''' Writes 9 mission open steerpoints as target_80 to target_88. Unlike the campaign version, it
    ''' has no build check, so it writes on every build.
    ''' </summary>
    Public Sub SaveMission_OpenSTPT(ByVal fName As String)
        Dim strKey As String
        Dim strX As String, strY As String, strZ As String
        Dim strDesignation As String
        Dim strValue As String
        Dim strTarget As String
        Dim I As Integer

        For I = 0 To 8
            strKey = "target_" & I + 80
            strX = Format(fclsMain.tblMissionOpen(I).FalconX, "#0.000000")
            strY = Format(fclsMain.tblMissionOpen(I).FalconY, "#0.000000")
            strZ = Format(Math.Abs(fclsMain.tblMissionOpen(I).FalconZ) * -1, "#0.000000")
            strDesignation = fclsMain.tblMissionOpen(I).Action
            strTarget = fclsMain.tblMissionOpen(I).Target
            If strX = "0" Then strX = "0.000000"
            If strY = "0" Then strY = "0.000000"
            If strZ = "0" Then strZ = "0.000000"
            If strDesignation = "" Then strDesignation = CStr(0)

            strValue = strY & ", " & strX & ", " & strZ & ", " & strDesignation & ", " & strTarget
            objIni.INIWrite(fName, "STPT", strKey, strValue)
        Next I
    End Sub

    ''' <summary>
    ''' Writes 10 mission harpoon points as target_89 to target_98. Like the mission open
    ''' steerpoints, it has no build check.
    ''' </summary>
    Public Sub SaveMission_HarpoonSTPT(ByVal fName As String)
        Dim strKey As String
        Dim strX As String, strY As String, strZ As String
        Dim strDesignation As String
        Dim strValue As String
        Dim strTarget As String
        Dim I As Integer

        For I = 0 To 9
            strKey = "target_" & I + 89
            strX = Format(fclsMain.tblMissionHpn(I).FalconX, "#0.000000")
            strY = Format(fclsMain.tblMissionHpn(I).FalconY, "#0.000000")
            strZ = Format(Math.Abs(fclsMain.tblMissionHpn(I).FalconZ) * -1, "#0.000000")
            strDesignation = fclsMain.tblMissionHpn(I).Action
            strTarget = fclsMain.tblMissionHpn(I).Target
            If strX = "0" Then strX = "0.000000"
            If strY = "0" Then strY = "0.000000"
            If strZ = "0" Then strZ = "0.000000"
            If strDesignation = "" Then strDesignation = CStr(0)

            strValue = strY & ", " & strX & ", " & strZ & ", " & strDesignation & ", " & strTarget
            objIni.INIWrite(fName, "STPT", strKey, strValue)
        Next I
    End Sub

End Class
