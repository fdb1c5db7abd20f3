' Reads one callsign's settings file into the campaign structures held on fclsMain: navigation
' offsets, HUD settings and ICP values. Each method first checks that the file exists and then
' reads keys from a single section through objIni.INIRead. Each value is converted only after an
' IsNumeric check, and a fixed default is used when the key is empty or not numeric. Entries that
' hold several values are split with SH.FirstWordCsv and SH.CutFirstWordCsv, which take off one
' leading field at a time. When the file is absent, none of the methods write anything, so earlier
' fclsMain values stay in place.
Imports System.IO

Partial Public Class clsLoadDTC

    ''' <summary>
    ''' Fills fclsMain.CampNavOffsets from the "NAV OFFSETS" section. It reads fclsMain.Build to
    ''' interpret a numeric Modesel, so Build must already hold its value before this is called.
    ''' </summary>
    Public Sub GetCallsignNavOffsets(ByVal fName As String)

        '---get callsign NAV OFFSETS---
        Dim keyT, tempT As String
        Dim modeselT As String
        Dim vipSpt, vipBearing, vipRange, vipElv As String
        Dim vippupSpt, vippupBearing, vippupRange, vippupElv As String
        Dim vrpSpt, vrpBearing, vrpRange, vrpElv As String
        Dim vrppupSpt, vrppupBearing, vrppupRange, vrppupElv As String

        ' These start empty, while the later groups start at "0". Both lead to the same result,
        ' because an empty or non-numeric field fails IsNumeric and the property is set to 0.
        vipSpt = ""
        vipBearing = ""
        vipRange = ""
        vipElv = ""

        If File.Exists(fName) Then

            ' Modesel may be either a word or a number. Each form is mapped onto the same integer
            ' scale below, so an unreadable value falls back to 0.
            modeselT = objIni.INIRead(fName, "NAV OFFSETS", "Modesel")

            ' LCase makes the word match case-insensitive. For example, "VIP" and "vip" both give
            ' 1, and "Vrp" gives 2.
            If LCase(modeselT) = "none" Then
                fclsMain.CampNavOffsets.Modesel = 0
            ElseIf LCase(modeselT) = "vip" Then
                fclsMain.CampNavOffsets.Modesel = 1
            ElseIf LCase(modeselT) = "vrp" Then
                fclsMain.CampNavOffsets.Modesel = 2
            ElseIf IsNumeric(modeselT) Then
                ' Numbers from 0 up to, but not including, 5 are accepted. Anything else, such as
                ' "7" or "-1", falls through to Modesel = 0.
                If CDbl(modeselT) >= 0 And CDbl(modeselT) < 5 Then
                    ' For builds at or above 25688 the stored number is one higher than the
                    ' internal value. For example, "3" becomes 2, the same value the word "vrp"
                    ' gives. Older builds take the number unchanged, and CInt rounds any fraction.
                    If fclsMain.Build >= 25688 Then
                        fclsMain.CampNavOffsets.Modesel = CInt(CDbl(modeselT) - 1)
                    Else
                        fclsMain.CampNavOffsets.Modesel = CInt(modeselT)
                    End If
                Else : fclsMain.CampNavOffsets.Modesel = 0
                End If
            Else
                fclsMain.CampNavOffsets.Modesel = 0
            End If

            ' The VIP entry holds four fields in this order: steerpoint, bearing, range and
            ' elevation. Each one is taken off the front of tempT before the next field is read.
            keyT = "VIP"
            tempT = objIni.INIRead(fName, "NAV OFFSETS", keyT)

            ' An empty read leaves all four strings at their initial values, which become 0 below.
            If tempT <> "" Then
                vipSpt = SH.FirstWordCsv(tempT)
                tempT = SH.CutFirstWordCsv(tempT)
                vipBearing = SH.FirstWordCsv(tempT)
                tempT = SH.CutFirstWordCsv(tempT)
                vipRange = SH.FirstWordCsv(tempT)
                tempT = SH.CutFirstWordCsv(tempT)
                vipElv = SH.FirstWordCsv(tempT)
            End If

            ' Steerpoint, range and elevation go through CInt, so any fraction is rounded. For
            ' example, "1500.6" stores 1501.
            If IsNumeric(vipSpt) Then
                fclsMain.CampNavOffsets.VIP.Stpt = CInt(vipSpt)
            Else : fclsMain.CampNavOffsets.VIP.Stpt = 0
            End If

            If IsNumeric(vipBearing) Then
                ' Bearing alone is converted with CSng, so its fractional part is kept. For
                ' example, "45.5" stays 45.5.
                fclsMain.CampNavOffsets.VIP.Bearing = CSng(vipBearing)
            Else : fclsMain.CampNavOffsets.VIP.Bearing = 0
            End If

            If IsNumeric(vipRange) Then
                fclsMain.CampNavOffsets.VIP.Range = CInt(vipRange)
            Else : fclsMain.CampNavOffsets.VIP.Range = 0
            End If

            If IsNumeric(vipElv) Then
                fclsMain.CampNavOffsets.VIP.Elv = CInt(vipElv)
            Else : fclsMain.CampNavOffsets.VIP.Elv = 0
            End If

            ' VIPPUP, VRP and VRPPUP follow the same four-field layout and the same fallback to 0
            ' as VIP. Only the INI key and the target record differ between them.
            vippupSpt = "0"
            vippupBearing = "0"
            vippupRange = "0"
            vippupElv = "0"

            ' The strings are reset to "0" before the read, so a missing key gives zeros rather
            ' than values left over from an earlier group.
            keyT = "VIPPUP"
            tempT = objIni.INIRead(fName, "NAV OFFSETS", keyT)

            If tempT <> "" Then
                vippupSpt = SH.FirstWordCsv(tempT)
                tempT = SH.CutFirstWordCsv(tempT)
                vippupBearing = SH.FirstWordCsv(tempT)
                tempT = SH.CutFirstWordCsv(tempT)
                vippupRange = SH.FirstWordCsv(tempT)
                tempT = SH.CutFirstWordCsv(tempT)
                vippupElv = SH.FirstWordCsv(tempT)
            End If

            If IsNumeric(vippupSpt) Then
                fclsMain.CampNavOffsets.VIPPUP.Stpt = CInt(vippupSpt)
            Else : fclsMain.CampNavOffsets.VIPPUP.Stpt = 0
            End If

            If IsNumeric(vippupBearing) Then
                fclsMain.CampNavOffsets.VIPPUP.Bearing = CSng(vippupBearing)
            Else : fclsMain.CampNavOffsets.VIPPUP.Bearing = 0
            End If

            If IsNumeric(vippupRange) Then
                fclsMain.CampNavOffsets.VIPPUP.Range = CInt(vippupRange)
            Else : fclsMain.CampNavOffsets.VIPPUP.Range = 0
            End If

            If IsNumeric(vippupElv) Then
                fclsMain.CampNavOffsets.VIPPUP.Elv = CInt(vippupElv)
            Else : fclsMain.CampNavOffsets.VIPPUP.Elv = 0
            End If

            ' The VRP group reuses the VIP parsing pattern, writing to CampNavOffsets.VRP.
            vrpSpt = "0"
            vrpBearing = "0"
            vrpRange = "0"
            vrpElv = "0"

            keyT = "VRP"
            tempT = objIni.INIRead(fName, "NAV OFFSETS", keyT)

            If tempT <> "" Then
                vrpSpt = SH.FirstWordCsv(tempT)
                tempT = SH.CutFirstWordCsv(tempT)
                vrpBearing = SH.FirstWordCsv(tempT)
                tempT = SH.CutFirstWordCsv(tempT)
                vrpRange = SH.FirstWordCsv(tempT)
                tempT = SH.CutFirstWordCsv(tempT)
                vrpElv = SH.FirstWordCsv(tempT)
            End If

            If IsNumeric(vrpSpt) Then
                fclsMain.CampNavOffsets.VRP.Stpt = CInt(vrpSpt)
            Else : fclsMain.CampNavOffsets.VRP.Stpt = 0
            End If

            If IsNumeric(vrpBearing) Then
                fclsMain.CampNavOffsets.VRP.Bearing = CSng(vrpBearing)
            Else : fclsMain.CampNavOffsets.VRP.Bearing = 0
            End If

            If IsNumeric(vrpRange) Then
                fclsMain.CampNavOffsets.VRP.Range = CInt(vrpRange)
            Else : fclsMain.CampNavOffsets.VRP.Range = 0
            End If

            If IsNumeric(vrpElv) Then
                fclsMain.CampNavOffsets.VRP.Elv = CInt(vrpElv)
            Else : fclsMain.CampNavOffsets.VRP.Elv = 0
            End If

            ' The VRPPUP group is the last of the four fixed groups, and its layout matches VIP.
            vrppupSpt = "0"
            vrppupBearing = "0"
            vrppupRange = "0"
            vrppupElv = "0"

            keyT = "VRPPUP"
            tempT = objIni.INIRead(fName, "NAV OFFSETS", keyT)

            If tempT <> "" Then
                vrppupSpt = SH.FirstWordCsv(tempT)
                tempT = SH.CutFirstWordCsv(tempT)
                vrppupBearing = SH.FirstWordCsv(tempT)
                tempT = SH.CutFirstWordCsv(tempT)
                vrppupRange = SH.FirstWordCsv(tempT)
                tempT = SH.CutFirstWordCsv(tempT)
                vrppupElv = SH.FirstWordCsv(tempT)
            End If

            If IsNumeric(vrppupSpt) Then
                fclsMain.CampNavOffsets.VRPPUP.Stpt = CInt(vrppupSpt)
            Else : fclsMain.CampNavOffsets.VRPPUP.Stpt = 0
            End If

            If IsNumeric(vrppupBearing) Then
                fclsMain.CampNavOffsets.VRPPUP.Bearing = CSng(vrppupBearing)
            Else : fclsMain.CampNavOffsets.VRPPUP.Bearing = 0
            End If

            If IsNumeric(vrppupRange) Then
                fclsMain.CampNavOffsets.VRPPUP.Range = CInt(vrppupRange)
            Else : fclsMain.CampNavOffsets.VRPPUP.Range = 0
            End If

            If IsNumeric(vrppupElv) Then
                fclsMain.CampNavOffsets.VRPPUP.Elv = CInt(vrppupElv)
            Else : fclsMain.CampNavOffsets.VRPPUP.Elv = 0
            End If

            '----find first oa1/oa2 number----
            Dim oa12_max As Integer = 3
            ' This starting value is always replaced at the line that sets oa12_new to oa12_max +
            ' 1.
            Dim oa12_new As Integer = 4

            ' Finds the lowest index from 0 to 23 whose OA1 key is non-empty and stops there. If
            ' none is found, oa12_max keeps its default of 3. Only OA1 keys are scanned, and the
            ' OA2 entries reuse the same index. For example, if OA1-7 is the first key present,
            ' OA1_1 and OA2_1 read index 7, and OA1_2 and OA2_2 read index 8.
            For i = 0 To 23
                keyT = "OA1-" & CStr(i)
                tempT = objIni.INIRead(fName, "NAV OFFSETS", keyT)
                If tempT <> "" Then
                    oa12_max = i
                    Exit For
                End If
            Next i

            ' The second OA pair always comes from the index directly after the first one found.
            oa12_new = oa12_max + 1

            ' Four strings are shared by all four OA reads. They are reset to "0" before each read
            ' so that values never carry over from the previous entry.
            Dim oa1_2_stpt As String = "0"
            Dim oa1_2_bearing As String = "0"
            Dim oa1_2_range As String = "0"
            Dim oa1_2_elv As String = "0"

            '---OA1-1---
            keyT = "OA1-" & oa12_max
            ' OA entries hold only three fields: bearing, range and elevation. The steerpoint is
            ' not read from the file. It is set to the key's index, so the IsNumeric check on it
            ' always succeeds.
            tempT = objIni.INIRead(fName, "NAV OFFSETS", keyT)
            oa1_2_stpt = CStr(oa12_max)

            If tempT <> "" Then
                oa1_2_bearing = SH.FirstWordCsv(tempT)
                tempT = SH.CutFirstWordCsv(tempT)
                oa1_2_range = SH.FirstWordCsv(tempT)
                tempT = SH.CutFirstWordCsv(tempT)
                oa1_2_elv = SH.FirstWordCsv(tempT)
            End If

            If IsNumeric(oa1_2_stpt) Then
                fclsMain.CampNavOffsets.OA1_1.Stpt = CInt(oa1_2_stpt)
            Else : fclsMain.CampNavOffsets.OA1_1.Stpt = 0
            End If

            If IsNumeric(oa1_2_bearing) Then
                fclsMain.CampNavOffsets.OA1_1.Bearing = CSng(oa1_2_bearing)
            Else : fclsMain.CampNavOffsets.OA1_1.Bearing = 0
            End If

            If IsNumeric(oa1_2_range) Then
                fclsMain.CampNavOffsets.OA1_1.Range = CInt(oa1_2_range)
            Else : fclsMain.CampNavOffsets.OA1_1.Range = 0
            End If

            If IsNumeric(oa1_2_elv) Then
                fclsMain.CampNavOffsets.OA1_1.Elv = CInt(oa1_2_elv)
            Else : fclsMain.CampNavOffsets.OA1_1.Elv = 0
            End If

            '---OA2-1---
            oa1_2_stpt = "0"
            ' The OA2 entry at the same index as OA1_1 is read the same way and stored in OA2_1.
            oa1_2_bearing = "0"
            oa1_2_range = "0"
            oa1_2_elv = "0"

            ' If the OA2 key is missing, OA2_1 still gets oa12_max as its steerpoint, with zero
            ' bearing, range and elevation.
            keyT = "OA2-" & oa12_max
            tempT = objIni.INIRead(fName, "NAV OFFSETS", keyT)
            oa1_2_stpt = CStr(oa12_max)

            If tempT <> "" Then
                oa1_2_bearing = SH.FirstWordCsv(tempT)
                tempT = SH.CutFirstWordCsv(tempT)
                oa1_2_range = SH.FirstWordCsv(tempT)
                tempT = SH.CutFirstWordCsv(tempT)
                oa1_2_elv = SH.FirstWordCsv(tempT)
            End If

            If IsNumeric(oa1_2_stpt) Then
                fclsMain.CampNavOffsets.OA2_1.Stpt = CInt(oa1_2_stpt)
            Else : fclsMain.CampNavOffsets.OA2_1.Stpt = 0
            End If

            If IsNumeric(oa1_2_bearing) Then
                fclsMain.CampNavOffsets.OA2_1.Bearing = CSng(oa1_2_bearing)
            Else : fclsMain.CampNavOffsets.OA2_1.Bearing = 0
            End If

            If IsNumeric(oa1_2_range) Then
                fclsMain.CampNavOffsets.OA2_1.Range = CInt(oa1_2_range)
            Else : fclsMain.CampNavOffsets.OA2_1.Range = 0
            End If

            If IsNumeric(oa1_2_elv) Then
                fclsMain.CampNavOffsets.OA2_1.Elv = CInt(oa1_2_elv)
            Else : fclsMain.CampNavOffsets.OA2_1.Elv = 0
            End If

            '---oa1/2 values---
            oa1_2_stpt = "0"
            ' The shared strings are reset before the second pair is read from index oa12_new.
            oa1_2_bearing = "0"
            oa1_2_range = "0"
            oa1_2_elv = "0"

            '---OA1-2---
            keyT = "OA1-" & oa12_new
            ' With the default scan result this reads OA1-4. An OA1-24 key can also be read here
            ' when OA1-23 is the first one found.
            tempT = objIni.INIRead(fName, "NAV OFFSETS", keyT)
            oa1_2_stpt = CStr(oa12_new)

            If tempT <> "" Then
                oa1_2_bearing = SH.FirstWordCsv(tempT)
                tempT = SH.CutFirstWordCsv(tempT)
                oa1_2_range = SH.FirstWordCsv(tempT)
                tempT = SH.CutFirstWordCsv(tempT)
                oa1_2_elv = SH.FirstWordCsv(tempT)
            End If

            If IsNumeric(oa1_2_stpt) Then
                fclsMain.CampNavOffsets.OA1_2.Stpt = CInt(oa1_2_stpt)
            Else : fclsMain.CampNavOffsets.OA1_2.Stpt = 0
            End If

            If IsNumeric(oa1_2_bearing) Then
                fclsMain.CampNavOffsets.OA1_2.Bearing = CSng(oa1_2_bearing)
            Else : fclsMain.CampNavOffsets.OA1_2.Bearing = 0
            End If

            If IsNumeric(oa1_2_range) Then
                fclsMain.CampNavOffsets.OA1_2.Range = CInt(oa1_2_range)
            Else : fclsMain.CampNavOffsets.OA1_2.Range = 0
            End If

            If IsNumeric(oa1_2_elv) Then
                fclsMain.CampNavOffsets.OA1_2.Elv = CInt(oa1_2_elv)
            Else : fclsMain.CampNavOffsets.OA1_2.Elv = 0
            End If

            '---OA2-2---
            oa1_2_stpt = "0"
            oa1_2_bearing = "0"
            oa1_2_range = "0"
            oa1_2_elv = "0"

            ' The read for OA2 at oa12_new mirrors the OA1_2 read and completes the four OA
            ' records.
            keyT = "OA2-" & oa12_new
            tempT = objIni.INIRead(fName, "NAV OFFSETS", keyT)
            oa1_2_stpt = CStr(oa12_new)

            If tempT <> "" Then
                oa1_2_bearing = SH.FirstWordCsv(tempT)
                tempT = SH.CutFirstWordCsv(tempT)
                oa1_2_range = SH.FirstWordCsv(tempT)
                tempT = SH.CutFirstWordCsv(tempT)
                oa1_2_elv = SH.FirstWordCsv(tempT)
            End If

            If IsNumeric(oa1_2_stpt) Then
                fclsMain.CampNavOffsets.OA2_2.Stpt = CInt(oa1_2_stpt)
            Else : fclsMain.CampNavOffsets.OA2_2.Stpt = 0
            End If

            If IsNumeric(oa1_2_bearing) Then
                fclsMain.CampNavOffsets.OA2_2.Bearing = CSng(oa1_2_bearing)
            Else : fclsMain.CampNavOffsets.OA2_2.Bearing = 0
            End If

            If IsNumeric(oa1_2_range) Then
                fclsMain.CampNavOffsets.OA2_2.Range = CInt(oa1_2_range)
            Else : fclsMain.CampNavOffsets.OA2_2.Range = 0
            End If

            If IsNumeric(oa1_2_elv) Then
                fclsMain.CampNavOffsets.OA2_2.Elv = CInt(oa1_2_elv)
            Else : fclsMain.CampNavOffsets.OA2_2.Elv = 0
            End If

        End If

    End Sub

    ''' <summary>
    ''' Fills fclsMain.CampHud from the "Hud" section and sets the HUD include checkbox on the DTC
    ''' control according to whether any HUD values are present.
    ''' </summary>
    Public Sub GetCallsignHud(ByVal fName As String)

        '---get callsign HUD---
        Dim keyT, tempT As String
        ' Each value stays empty unless its key returns non-empty text. Empty values both leave
        ' the checkbox unchecked and select the defaults further down.
        Dim HudScale As String = ""
        Dim HudBright As String = ""
        Dim HudFPM As String = ""
        Dim HudDED As String = ""
        Dim HudVelo As String = ""
        Dim HudAlt As String = ""
        Dim HudSymWheelPos As String = ""

        ' When the file is missing, neither the checkbox nor CampHud is touched.
        If File.Exists(fName) Then

            keyT = "Scales"
            tempT = objIni.INIRead(fName, "Hud", keyT)
            If tempT <> "" Then HudScale = tempT

            keyT = "Brightness"
            tempT = objIni.INIRead(fName, "Hud", keyT)
            If tempT <> "" Then HudBright = tempT

            keyT = "FPM"
            tempT = objIni.INIRead(fName, "Hud", keyT)
            If tempT <> "" Then HudFPM = tempT

            keyT = "DED"
            tempT = objIni.INIRead(fName, "Hud", keyT)
            If tempT <> "" Then HudDED = tempT

            keyT = "Velocity"
            tempT = objIni.INIRead(fName, "Hud", keyT)
            If tempT <> "" Then HudVelo = tempT

            keyT = "Alt"
            tempT = objIni.INIRead(fName, "Hud", keyT)
            If tempT <> "" Then HudAlt = tempT

            keyT = "SymWheelPos"
            tempT = objIni.INIRead(fName, "Hud", keyT)
            If tempT <> "" Then HudSymWheelPos = tempT

            ' The checkbox is ticked when any of six keys has text, even text that is not numeric.
            ' SymWheelPos is not part of this test, so a file that sets only SymWheelPos leaves
            ' the box unchecked.
            If HudScale <> "" Or HudBright <> "" Or _
            HudFPM <> "" Or HudDED <> "" Or HudVelo <> "" Or _
            HudAlt <> "" Then
                fclsMain.cntDTC.chbHudIncl.CheckState = CheckState.Checked
            Else
                fclsMain.cntDTC.chbHudIncl.CheckState = CheckState.Unchecked
            End If

            ' The defaults differ by field: Scales, Brightness, Velocity and Alt fall back to 1,
            ' while FPM and DED fall back to 0.
            If IsNumeric(HudScale) Then
                fclsMain.CampHud.Scales = CInt(HudScale)
            Else : fclsMain.CampHud.Scales = 1
            End If

            If IsNumeric(HudBright) Then
                fclsMain.CampHud.Brightness = CInt(HudBright)
            Else : fclsMain.CampHud.Brightness = 1
            End If

            If IsNumeric(HudFPM) Then
                fclsMain.CampHud.FPM = CInt(HudFPM)
            Else : fclsMain.CampHud.FPM = 0
            End If

            If IsNumeric(HudDED) Then
                fclsMain.CampHud.DED = CInt(HudDED)
            Else : fclsMain.CampHud.DED = 0
            End If

            If IsNumeric(HudVelo) Then
                fclsMain.CampHud.Velocity = CInt(HudVelo)
            Else : fclsMain.CampHud.Velocity = 1
            End If

            If IsNumeric(HudAlt) Then
                fclsMain.CampHud.Alt = CInt(HudAlt)
            Else : fclsMain.CampHud.Alt = 1
            End If

            ' SymWheelPos falls back to 1000 when it is missing or not numeric.
            If IsNumeric(HudSymWheelPos) Then
                fclsMain.CampHud.SymWheelPos = CInt(HudSymWheelPos)
            Else : fclsMain.CampHud.SymWheelPos = 1000
            End If

        End If

        Exit Sub

    End Sub

    ''' <summary>
    ''' Fills fclsMain.CampICP from the "ICP" section. Each key is read, checked with IsNumeric and
    ''' converted, with its own fixed default.
    ''' </summary>
    Public Sub GetCallsignIcp(ByVal fName As String)

        '---get callsign ICP---
        Dim keyT, tempT As String

        ' When the file is absent, all CampICP values keep whatever they held before the call.
        If File.Exists(fName) Then

            keyT = "MasterMode"
            tempT = objIni.INIRead(fName, "ICP", keyT)
            ' MasterMode defaults to 1 and is rounded by CInt if the value has a fraction.
            If IsNumeric(tempT) Then
                fclsMain.CampICP.MasterMode = CInt(tempT)
            Else : fclsMain.CampICP.MasterMode = 1
            End If

            ' The key names contain spaces and must match as written. AlowAGL uses CSng, so
            ' "250.5" stays 250.5, whereas AlowMSL and AlowTFAdv are rounded by CInt.
            keyT = "Alow AGL"
            tempT = objIni.INIRead(fName, "ICP", keyT)
            If IsNumeric(tempT) Then
                fclsMain.CampICP.AlowAGL = CSng(tempT)
            Else : fclsMain.CampICP.AlowAGL = 300
            End If

            keyT = "Alow MSL"
            tempT = objIni.INIRead(fName, "ICP", keyT)
            If IsNumeric(tempT) Then
                fclsMain.CampICP.AlowMSL = CInt(tempT)
            Else : fclsMain.CampICP.AlowMSL = 10000
            End If

            keyT = "Alow TFAdv"
            tempT = objIni.INIRead(fName, "ICP", keyT)
            If IsNumeric(tempT) Then
                fclsMain.CampICP.AlowTFAdv = CInt(tempT)
            Else : fclsMain.CampICP.AlowTFAdv = 400
            End If

            ' ManualWingspan keeps fractions and defaults to 35 when the key is empty or not
            ' numeric.
            keyT = "Manual Wingspan"
            tempT = objIni.INIRead(fName, "ICP", keyT)
            If IsNumeric(tempT) Then
                fclsMain.CampICP.ManualWingspan = CSng(tempT)
            Else : fclsMain.CampICP.ManualWingspan = 35
            End If

            ' This key uses an underscore instead of a space. BingoFuel keeps fractions and
            ' defaults to 1500.
            keyT = "Bingo_Fuel"
            tempT = objIni.INIRead(fName, "ICP", keyT)
            If IsNumeric(tempT) Then
                fclsMain.CampICP.BingoFuel = CSng(tempT)
            Else : fclsMain.CampICP.BingoFuel = 1500
            End If

        End If

    End Sub

End Class
