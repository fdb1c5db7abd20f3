' Loads data-transfer settings from an INI-style file, read through objIni.INIRead, into the
' campaign structures held on fclsMain: IFF, cockpit view, OTW, weapons, HARM, laser, AIM and AGM.
' Each reader takes the file path, does nothing more if the file is absent, and reads fixed keys
' from one section. A value is stored when IsNumeric accepts the text; otherwise the reader writes
' a fixed default, except the HARM reader, which keeps the earlier value. The view, OTW and
' weapons readers also tick or clear "include" checkboxes on fclsMain.cntDTC, and view and OTW
' drive the same checkbox, so the later of those two calls decides its final state.
Partial Public Class clsLoadDTC

    ''' <summary>
    ''' Fills fclsMain.CampIff from the "IFF" section in three stages. First come the single-valued
    ''' mode switches, codes, Mode 4 key and AutoChange. Then four keys are read per time event and
    ''' eight keys per position event, with each key name built from the event index.
    ''' </summary>
    Public Sub GetCallsignIff(ByVal fName As String)

        '* Set size of arrays in Types for events from config data
        ReDim fclsMain.CampIff.timeSettings(fclsMain.IFF_TIME_EVENTS)
        ReDim fclsMain.CampIff.posSettings(fclsMain.IFF_POS_EVENTS)

        '* Read IFF settings from DTC
        If System.IO.File.Exists(fName) = True Then

            Dim szTemp As String
            Dim szBuff As String

            '* Set key variables
            szTemp = objIni.INIRead(fName, "IFF", "Mode1 On")
            szTemp = Trim(szTemp)
            If IsNumeric(szTemp) = True Then
                fclsMain.CampIff.Mode1_On = szTemp
            Else
                fclsMain.CampIff.Mode1_On = 0
            End If

            szTemp = objIni.INIRead(fName, "IFF", "Mode2 On")
            szTemp = Trim(szTemp)
            If IsNumeric(szTemp) = True Then
                fclsMain.CampIff.Mode2_On = szTemp
            Else
                fclsMain.CampIff.Mode2_On = 0
            End If

            szTemp = objIni.INIRead(fName, "IFF", "Mode3A On")
            szTemp = Trim(szTemp)
            If IsNumeric(szTemp) = True Then
                fclsMain.CampIff.Mode3A_On = szTemp
            Else
                fclsMain.CampIff.Mode3A_On = 0
            End If

            szTemp = objIni.INIRead(fName, "IFF", "Mode4 On")
            szTemp = Trim(szTemp)
            If IsNumeric(szTemp) = True Then
                fclsMain.CampIff.Mode4_On = szTemp
            Else
                fclsMain.CampIff.Mode4_On = 0
            End If

            szTemp = objIni.INIRead(fName, "IFF", "ModeC On")
            szTemp = Trim(szTemp)
            If IsNumeric(szTemp) = True Then
                fclsMain.CampIff.ModeC_On = szTemp
            Else
                fclsMain.CampIff.ModeC_On = 0
            End If

            szTemp = objIni.INIRead(fName, "IFF", "ModeS On")
            szTemp = Trim(szTemp)
            If IsNumeric(szTemp) = True Then
                fclsMain.CampIff.ModeS_On = szTemp
            Else
                fclsMain.CampIff.ModeS_On = 0
            End If

            szTemp = objIni.INIRead(fName, "IFF", "Mode1 Code")
            szTemp = Trim(szTemp)
            If IsNumeric(szTemp) = True Then
                fclsMain.CampIff.Mode1_Code = szTemp
            Else
                fclsMain.CampIff.Mode1_Code = 0
            End If

            szTemp = objIni.INIRead(fName, "IFF", "Mode2 Code")
            szTemp = Trim(szTemp)
            If IsNumeric(szTemp) = True Then
                fclsMain.CampIff.Mode2_Code = szTemp
            Else
                fclsMain.CampIff.Mode2_Code = 0
            End If

            ' Mode 3A is the exception among the codes: a missing or non-numeric entry falls back
            ' to 1200 rather than 0.
            szTemp = objIni.INIRead(fName, "IFF", "Mode3A Code")
            szTemp = Trim(szTemp)
            If IsNumeric(szTemp) = True Then
                fclsMain.CampIff.Mode3A_Code = szTemp
            Else
                fclsMain.CampIff.Mode3A_Code = 1200
            End If

            ' The top-level Mode 4 key falls back to -1, whereas the per-time-event keys below
            ' fall back to KeyBravo. A caller can therefore tell "no key given" apart only at this
            ' level.
            szTemp = objIni.INIRead(fName, "IFF", "Mode4 Key")
            szTemp = Trim(szTemp)
            If IsNumeric(szTemp) = True Then
                fclsMain.CampIff.Mode4_Key = szTemp
            Else
                fclsMain.CampIff.Mode4_Key = -1
            End If

            szTemp = objIni.INIRead(fName, "IFF", "AutoChange")
            szTemp = Trim(szTemp)
            If IsNumeric(szTemp) = True Then
                fclsMain.CampIff.AutoChange = szTemp
            Else
                fclsMain.CampIff.AutoChange = 0
            End If


            '* Set time settings 
            For i = 0 To fclsMain.IFF_TIME_EVENTS - 1
                ' Key names embed the loop index. For example, when i = 2 the four keys read are
                ' "TIME 2 Mode1 Code", "TIME 2 Mode3A Code", "TIME 2 Mode4 Key" and "TIME 2
                ' Criteria".
                szBuff = "TIME " & i & " Mode1 Code"
                szTemp = objIni.INIRead(fName, "IFF", szBuff)
                szTemp = Trim(szTemp)
                If IsNumeric(szTemp) = True Then
                    fclsMain.CampIff.timeSettings(i).Mode1_Code = szTemp
                Else
                    fclsMain.CampIff.timeSettings(i).Mode1_Code = 0
                End If

                szBuff = "TIME " & i & " Mode3A Code"
                szTemp = objIni.INIRead(fName, "IFF", szBuff)
                szTemp = Trim(szTemp)
                If IsNumeric(szTemp) = True Then
                    fclsMain.CampIff.timeSettings(i).Mode3A_Code = szTemp
                Else
                    fclsMain.CampIff.timeSettings(i).Mode3A_Code = 0
                End If

                szBuff = "TIME " & i & " Mode4 Key"
                szTemp = objIni.INIRead(fName, "IFF", szBuff)
                szTemp = Trim(szTemp)
                If IsNumeric(szTemp) = True Then
                    ' CInt rounds numeric text with a fraction using banker's rounding. For
                    ' example, "2.5" becomes 2 and "3.5" becomes 4.
                    fclsMain.CampIff.timeSettings(i).Mode4_Key = CInt(szTemp)
                Else
                    ' A missing or non-numeric key for a time event is replaced by the KeyBravo
                    ' member of fclsMain.IFFMode4key, not by 0.
                    fclsMain.CampIff.timeSettings(i).Mode4_Key = fclsMain.IFFMode4key.KeyBravo
                End If

                szBuff = "TIME " & i & " Criteria"
                szTemp = objIni.INIRead(fName, "IFF", szBuff)
                szTemp = Trim(szTemp)
                If IsNumeric(szTemp) = True Then
                    fclsMain.CampIff.timeSettings(i).TimeCriteria = szTemp
                Else
                    fclsMain.CampIff.timeSettings(i).TimeCriteria = 0
                End If


            Next i

            '* Set position settings 
            For i = 0 To fclsMain.IFF_POS_EVENTS - 1
                ' Each position event has eight keys, one per mode plus Direction and WayPoint.
                ' For example, i = 0 reads "POS 0 Mode1" through "POS 0 WayPoint", and all of them
                ' default to 0.
                szBuff = "POS " & i & " Mode1"
                szTemp = objIni.INIRead(fName, "IFF", szBuff)
                szTemp = Trim(szTemp)
                If IsNumeric(szTemp) = True Then
                    fclsMain.CampIff.posSettings(i).Mode1 = szTemp
                Else
                    fclsMain.CampIff.posSettings(i).Mode1 = 0
                End If

                szBuff = "POS " & i & " Mode2"
                szTemp = objIni.INIRead(fName, "IFF", szBuff)
                szTemp = Trim(szTemp)
                If IsNumeric(szTemp) = True Then
                    fclsMain.CampIff.posSettings(i).Mode2 = szTemp
                Else
                    fclsMain.CampIff.posSettings(i).Mode2 = 0
                End If

                szBuff = "POS " & i & " Mode3A"
                szTemp = objIni.INIRead(fName, "IFF", szBuff)
                szTemp = Trim(szTemp)
                If IsNumeric(szTemp) = True Then
                    fclsMain.CampIff.posSettings(i).Mode3A = szTemp
                Else
                    fclsMain.CampIff.posSettings(i).Mode3A = 0
                End If

                szBuff = "POS " & i & " Mode4"
                szTemp = objIni.INIRead(fName, "IFF", szBuff)
                szTemp = Trim(szTemp)
                If IsNumeric(szTemp) = True Then
                    fclsMain.CampIff.posSettings(i).Mode4 = szTemp
                Else
                    fclsMain.CampIff.posSettings(i).Mode4 = 0
                End If

                szBuff = "POS " & i & " ModeC"
                szTemp = objIni.INIRead(fName, "IFF", szBuff)
                szTemp = Trim(szTemp)
                If IsNumeric(szTemp) = True Then
                    fclsMain.CampIff.posSettings(i).ModeC = szTemp
                Else
                    fclsMain.CampIff.posSettings(i).ModeC = 0
                End If

                szBuff = "POS " & i & " ModeS"
                szTemp = objIni.INIRead(fName, "IFF", szBuff)
                szTemp = Trim(szTemp)
                If IsNumeric(szTemp) = True Then
                    fclsMain.CampIff.posSettings(i).ModeS = szTemp
                Else
                    fclsMain.CampIff.posSettings(i).ModeS = 0
                End If

                szBuff = "POS " & i & " Direction"
                szTemp = objIni.INIRead(fName, "IFF", szBuff)
                szTemp = Trim(szTemp)
                If IsNumeric(szTemp) = True Then
                    fclsMain.CampIff.posSettings(i).Direction = szTemp
                Else
                    fclsMain.CampIff.posSettings(i).Direction = 0
                End If

                szBuff = "POS " & i & " WayPoint"
                szTemp = objIni.INIRead(fName, "IFF", szBuff)
                szTemp = Trim(szTemp)
                If IsNumeric(szTemp) = True Then
                    fclsMain.CampIff.posSettings(i).WayPoint = szTemp
                Else
                    fclsMain.CampIff.posSettings(i).WayPoint = 0
                End If
            Next i
        End If
    End Sub
    ''' <summary>
    ''' Reads the wide-view flag from the "Cockpit View" section and sets the views "include"
    ''' checkbox according to whether any text came back.
    ''' </summary>
    Public Sub GetCallsignView(ByVal fName As String)

        '* Read View settings from DTC
        If System.IO.File.Exists(fName) = True Then

            Dim szTemp As String

            szTemp = objIni.INIRead(fName, "Cockpit View", "WideView")
            ' An empty result unticks chbViewsIncl. GetCallsignOtw writes the same checkbox, so
            ' the outcome depends on which of the two runs last.
            If szTemp = "" Then
                '* Don't include
                fclsMain.cntDTC.chbViewsIncl.CheckState = CheckState.Unchecked
            Else
                fclsMain.cntDTC.chbViewsIncl.CheckState = CheckState.Checked
            End If

            ' Empty text is not numeric, so whenever the checkbox has just been cleared, WideView
            ' also becomes 0. The text is not trimmed before this test.
            If IsNumeric(szTemp) = True Then
                fclsMain.CampView.WideView = szTemp
            Else
                fclsMain.CampView.WideView = 0
            End If

        End If
    End Sub
    ''' <summary>
    ''' Reads the OTW mode from the "OTW" section, using the same empty-check and numeric-or-zero
    ''' rule as GetCallsignView.
    ''' </summary>
    Public Sub GetCallsignOtw(ByVal fName As String)

        '* Read OTW settings from DTC
        If System.IO.File.Exists(fName) = True Then

            Dim szTemp As String

            szTemp = objIni.INIRead(fName, "OTW", "Mode")
            ' This sets chbViewsIncl, the same checkbox used by the cockpit view reader, not a
            ' separate OTW checkbox.
            If szTemp = "" Then
                '* Don't include
                fclsMain.cntDTC.chbViewsIncl.CheckState = CheckState.Unchecked
            Else
                fclsMain.cntDTC.chbViewsIncl.CheckState = CheckState.Checked
            End If

            If IsNumeric(szTemp) = True Then
                fclsMain.CampOTW.Mode = szTemp
            Else
                fclsMain.CampOTW.Mode = 0
            End If

        End If
    End Sub
    ''' <summary>
    ''' Reads the master arm setting from the "Weapons" section. Its presence drives
    ''' chbMasterArmIncl, and a missing or non-numeric entry stores 0.
    ''' </summary>
    Public Sub GetCallsignWeapons(ByVal fName As String)

        '* Read Weapons settings from DTC
        If System.IO.File.Exists(fName) = True Then

            Dim szTemp As String

            szTemp = objIni.INIRead(fName, "Weapons", "MasterArm")
            If szTemp = "" Then
                '* Don't include
                fclsMain.cntDTC.chbMasterArmIncl.CheckState = CheckState.Unchecked
            Else
                fclsMain.cntDTC.chbMasterArmIncl.CheckState = CheckState.Checked
            End If

            If IsNumeric(szTemp) = True Then
                fclsMain.CampWeapons.MasterArm = szTemp
            Else
                fclsMain.CampWeapons.MasterArm = 0
            End If

        End If
    End Sub
    ''' <summary>
    ''' Reads the HARM threat table and the preferred mode values from the "HARM" section. Unlike
    ''' the other readers here, a non-numeric entry has no Else branch, so the field keeps whatever
    ''' value it held before the call.
    ''' </summary>
    Public Sub GetCallsignHarm(ByVal fName As String)

        '* Read HARM settings from DTC
        If System.IO.File.Exists(fName) = True Then

            Dim szBuff As String
            Dim szTemp As String

            '* Set default array size
            For i = 0 To 2
                ReDim Preserve fclsMain.CampHarm.Table(4)
            Next i

            '* Get threat values
            For i = 0 To 2
                ' Row i holds five threat columns. For example, i = 1 reads "THREAT 1 0" through
                ' "THREAT 1 4" into Threat_0 through Threat_4. The text is not trimmed here,
                ' unlike in the IFF and laser readers.
                szBuff = "THREAT " & i & " 0"
                szTemp = objIni.INIRead(fName, "HARM", szBuff)
                If IsNumeric(szTemp) = True Then
                    fclsMain.CampHarm.Table(i).Threat_0 = szTemp
                End If

                szBuff = "THREAT " & i & " 1"
                szTemp = objIni.INIRead(fName, "HARM", szBuff)
                If IsNumeric(szTemp) = True Then
                    fclsMain.CampHarm.Table(i).Threat_1 = szTemp
                End If

                szBuff = "THREAT " & i & " 2"
                szTemp = objIni.INIRead(fName, "HARM", szBuff)
                If IsNumeric(szTemp) = True Then
                    fclsMain.CampHarm.Table(i).Threat_2 = szTemp
                End If

                szBuff = "THREAT " & i & " 3"
                szTemp = objIni.INIRead(fName, "HARM", szBuff)
                If IsNumeric(szTemp) = True Then
                    fclsMain.CampHarm.Table(i).Threat_3 = szTemp
                End If

                szBuff = "THREAT " & i & " 4"
                szTemp = objIni.INIRead(fName, "HARM", szBuff)
                If IsNumeric(szTemp) = True Then
                    fclsMain.CampHarm.Table(i).Threat_4 = szTemp
                End If
            Next i

            '* Now get preferred settings
            szBuff = "MODE"
            szTemp = objIni.INIRead(fName, "HARM", szBuff)
            If IsNumeric(szTemp) = True Then
                fclsMain.CampHarm.Mode = szTemp
            End If

            szBuff = "SUBMODE"
            szTemp = objIni.INIRead(fName, "HARM", szBuff)
            If IsNumeric(szTemp) = True Then
                fclsMain.CampHarm.SubMode = szTemp
            End If

            szBuff = "TER"
            szTemp = objIni.INIRead(fName, "HARM", szBuff)
            If IsNumeric(szTemp) = True Then
                fclsMain.CampHarm.TER = szTemp
            End If
        End If
    End Sub
    ''' <summary>
    ''' Reads the laser start time and the two laser codes from the "Laser" section. Each value is
    ''' trimmed first, and the fixed defaults 8 and 1688 apply when the text is not numeric.
    ''' </summary>
    Public Sub GetCallsignLaser(ByVal fName As String)

        '* Read Laser settings from DTC
        If System.IO.File.Exists(fName) = True Then

            Dim szTemp As String

            szTemp = objIni.INIRead(fName, "Laser", "LaserST")
            szTemp = Trim(szTemp)
            If IsNumeric(szTemp) = True Then
                fclsMain.CampLaser.LaserST = szTemp
            Else
                fclsMain.CampLaser.LaserST = 8
            End If

            ' The file key "LaserTGP" is stored in the LaserCode field. The key name and the field
            ' name differ, so search for both when tracing this value.
            szTemp = objIni.INIRead(fName, "Laser", "LaserTGP")
            szTemp = Trim(szTemp)
            If IsNumeric(szTemp) = True Then
                fclsMain.CampLaser.LaserCode = szTemp
            Else
                fclsMain.CampLaser.LaserCode = 1688
            End If

            szTemp = objIni.INIRead(fName, "Laser", "LaserLST")
            szTemp = Trim(szTemp)
            If IsNumeric(szTemp) = True Then
                fclsMain.CampLaser.LSTCode = szTemp
            Else
                fclsMain.CampLaser.LSTCode = 1688
            End If

        End If
    End Sub
    ''' <summary>
    ''' Reads three AIM settings from the "FCC_AIM" section. The key names contain slashes and are
    ''' passed exactly as written. The values are not trimmed, and anything non-numeric becomes 0.
    ''' </summary>
    Public Sub GetCallsignAIM(ByVal fName As String)

        '* Read AIM settings from DTC
        If System.IO.File.Exists(fName) = True Then

            Dim szTemp As String

            szTemp = objIni.INIRead(fName, "FCC_AIM", "AIM-9_Spot/Scan")
            If IsNumeric(szTemp) = True Then
                fclsMain.CampAIM.SpotScan = szTemp
            Else
                fclsMain.CampAIM.SpotScan = 0
            End If

            szTemp = objIni.INIRead(fName, "FCC_AIM", "AIM-9_TD/BP")
            If IsNumeric(szTemp) = True Then
                fclsMain.CampAIM.TD_BP = szTemp
            Else
                fclsMain.CampAIM.TD_BP = 0
            End If

            szTemp = objIni.INIRead(fName, "FCC_AIM", "AIM120_TargetSize")
            If IsNumeric(szTemp) = True Then
                fclsMain.CampAIM.TargetSize = szTemp
            Else
                fclsMain.CampAIM.TargetSize = 0
            End If

        End If
    End Sub
    ''' <summary>
    ''' Reads the Maverick auto-power settings from the "FCC_AGM" section. Auto-power itself
    ''' defaults to 0, while its direction and waypoint default to 1, so a file without these keys
    ''' still leaves non-zero direction and waypoint values.
    ''' </summary>
    Public Sub GetCallsignAGM(ByVal fName As String)

        '* Read AGM settings from DTC
        If System.IO.File.Exists(fName) = True Then

            Dim szTemp As String

            szTemp = objIni.INIRead(fName, "FCC_AGM", "Maverick_AutoPwr")
            If IsNumeric(szTemp) = True Then
                fclsMain.CampAGM.Mav_AutoPwr = szTemp
            Else
                fclsMain.CampAGM.Mav_AutoPwr = 0
            End If

            szTemp = objIni.INIRead(fName, "FCC_AGM", "Maverick_AutoPwrDir")
            If IsNumeric(szTemp) = True Then
                fclsMain.CampAGM.Mav_AutoPwrDir = szTemp
            Else
                fclsMain.CampAGM.Mav_AutoPwrDir = 1
            End If

            szTemp = objIni.INIRead(fName, "FCC_AGM", "Maverick_AutoPwrWpt")
            If IsNumeric(szTemp) = True Then
                fclsMain.CampAGM.Mav_AutoPwrWpt = szTemp
            Else
                fclsMain.CampAGM.Mav_AutoPwrWpt = 1
            End If

        End If
    End Sub
End Class
