' Handles map clicks on airports and points by opening the matching dialog, and builds friendly
' station list images from the station, objective and runway tables. MapMouseClick dispatches on
' the MouseCont string and the PptMap or AirportMap index. For points it copies the clicked
' position into the shared FixFeet, FixElv and coordinate label, opens a modal dialog and then
' redraws the map. SaveFriendlyStationList counts own-side stations to size the pages, then calls
' CreateFriendlyStationList once per page. Each page finds runways through GetRwys, picks up to
' four of them with GetRwyPrio and names them with GetRwyName. Other helpers rank a package's
' flights by mission importance, find a flight's radio entry by callsign, refresh the saved-status
' panels, and declare the structures and enums that hold per-callsign campaign data.
Option Strict Off
Option Explicit On
Partial Public Class fclsMain
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Acts on whatever MouseCont and the index fields were set to before the click. "APT" opens
    ''' the airport chart, and the five point kinds each read their own table. A MouseCont value
    ''' matching no case does nothing.
    ''' </summary>
    Public Sub MapMouseClick()
        ' ShowChart indexes AirportTable with AirportMap, so an airport click with no airport
        ' selected (-1) must stop here.
        If MouseCont = "APT" AndAlso AirportMap = -1 Then
            Return
        End If

        Select Case MouseCont
            Case "APT"
                ShowChart()
            Case "PPT"
                ' The checkbox picks the point table. When checked, the point comes from the
                ' campaign table; otherwise it comes from the mission table. Both branches fill
                ' the same shared position fields.
                If chbCallsign.Checked Then
                    FixFeet.X = tblCampPPT(PptMap).FalconX
                    FixFeet.Y = tblCampPPT(PptMap).FalconY
                    FixElv = tblCampPPT(PptMap).FalconZ
                    lblCoordinates.Text = "N " & tblCampPPT(PptMap).North & " - E " & tblCampPPT(PptMap).East
                Else
                    FixFeet.X = tblMissionPPT(PptMap).FalconX
                    FixFeet.Y = tblMissionPPT(PptMap).FalconY
                    FixElv = tblMissionPPT(PptMap).FalconZ
                    lblCoordinates.Text = "N " & tblMissionPPT(PptMap).North & " - E " & tblMissionPPT(PptMap).East
                End If
                Dim pptf As fclsPPT = New fclsPPT
                pptf.StartPosition = FormStartPosition.CenterParent
                ' Only this branch sets Delete and passes the real point number. The other kinds
                ' of point open the same dialog with PptNr -1.
                pptf.Delete = True
                pptf.PptNr = PptMap
                pptf.ShowDialog()

                ' ShowDialog blocks, so the redraw runs only after the dialog closes and picks up
                ' any change made in it.
                Draw(True)
            Case "AfPPT"
                FixFeet.X = tblAF_PPT(PptMap).FalconX
                FixFeet.Y = tblAF_PPT(PptMap).FalconY
                FixElv = tblAF_PPT(PptMap).FalconZ
                lblCoordinates.Text = "N " & tblAF_PPT(PptMap).North & " - E " & tblAF_PPT(PptMap).East
                Dim pptf As fclsPPT = New fclsPPT
                pptf.StartPosition = FormStartPosition.CenterParent
                ' The airfield, SAM and radar branches below repeat this pattern with their own
                ' tables, always passing -1 as the point number.
                pptf.PptNr = -1
                pptf.ShowDialog()

                Draw(True)
            Case "OwnPPT"
                FixFeet.X = tblSamOwnSide(PptMap).FalconX
                FixFeet.Y = tblSamOwnSide(PptMap).FalconY
                FixElv = tblSamOwnSide(PptMap).FalconZ
                lblCoordinates.Text = "N " & tblSamOwnSide(PptMap).North & " - E " & tblSamOwnSide(PptMap).East
                Dim pptf As fclsPPT = New fclsPPT
                pptf.StartPosition = FormStartPosition.CenterParent
                pptf.PptNr = -1
                pptf.ShowDialog()

                Draw(True)
            Case "NoRadPPT"
                FixFeet.X = tblSamNoRadar(PptMap).FalconX
                FixFeet.Y = tblSamNoRadar(PptMap).FalconY
                FixElv = tblSamNoRadar(PptMap).FalconZ
                lblCoordinates.Text = "N " & tblSamNoRadar(PptMap).North & " - E " & tblSamNoRadar(PptMap).East
                Dim pptf As fclsPPT = New fclsPPT
                pptf.StartPosition = FormStartPosition.CenterParent
                pptf.PptNr = -1
                pptf.ShowDialog()

                Draw(True)
            Case "EnemySearchPPT"
                FixFeet.X = tblEnemySearchRadar(PptMap).FalconX
                FixFeet.Y = tblEnemySearchRadar(PptMap).FalconY
                FixElv = tblEnemySearchRadar(PptMap).FalconZ
                lblCoordinates.Text = "N " & tblEnemySearchRadar(PptMap).North & " - E " & tblEnemySearchRadar(PptMap).East
                Dim pptf As fclsPPT = New fclsPPT
                pptf.StartPosition = FormStartPosition.CenterParent
                pptf.PptNr = -1
                pptf.ShowDialog()

                Draw(True)
        End Select
    End Sub
#Region "Runway Handling"
    ''' <summary>
    ''' Opens the chart dialog for the airport at AirportMap. The layout name and the airport id are
    ''' handed to the helpers first, then the chart form receives the row index.
    ''' </summary>
    Public Sub ShowChart()
        ' lblInfo acts as a gate: it is hidden below, so further calls do nothing until other code
        ' shows it again.
        If Not lblInfo.Visible Then Exit Sub

        Dim ChartForm As fclsChart = New fclsChart()

        Call L.FixName(AirportTable(AirportMap).layout)
        Dim Id = AirportTable(AirportMap).id

        ' Both cntDTC calls run with the airport's id before the chart opens, so whatever they
        ' prepare is in place when the form loads.
        Call cntDTC.Database(Id)
        Call cntDTC.LayoutLoc()
        lblInfo.Visible = False
        ChartForm.AptRow = AirportMap
        ChartForm.StartPosition = FormStartPosition.CenterParent
        ChartForm.ShowDialog()
        ' A form shown with ShowDialog is not disposed when it closes, so it is released here
        ' explicitly.
        ChartForm.Dispose()
    End Sub
#End Region
    ''' <summary>
    ''' Tests the tags in a fixed order and strips only the first one found, with every occurrence
    ''' of it removed and the result trimmed; for example "Aegean Greece" becomes "Greece". The
    ''' matching is case-sensitive and also hits the tag inside a longer word. A name with no tag is
    ''' returned unchanged.
    ''' </summary>
    Private Function CleanCountryName(ByVal Country As String) As String
        Dim tstr As String
        tstr = "ITO"
        If InStr(Country, tstr) <> 0 Then
            CleanCountryName = Trim(Replace(Country, "ITO", ""))
            Exit Function
        End If
        tstr = "ME"
        If InStr(Country, tstr) <> 0 Then
            CleanCountryName = Trim(Replace(Country, "ME", ""))
            Exit Function
        End If
        tstr = "Aegean"
        If InStr(Country, tstr) <> 0 Then
            CleanCountryName = Trim(Replace(Country, "Aegean", ""))
            Exit Function
        End If
        tstr = "Balkans"
        If InStr(Country, tstr) <> 0 Then
            CleanCountryName = Trim(Replace(Country, "Balkans", ""))
            Exit Function
        End If
        tstr = "EMF"
        If InStr(Country, tstr) <> 0 Then
            CleanCountryName = Trim(Replace(Country, "EMF", ""))
            Exit Function
        End If
        CleanCountryName = Country
    End Function
    ''' <summary>
    ''' Holds one airbase's ids, its position as three singles and its name and radio fields as
    ''' strings.
    ''' </summary>
    Public Structure ABCoords
        Dim ID As Integer
        Dim Type As Integer
        Dim objType As Integer
        Dim FalconX As Single
        Dim FalconY As Single
        Dim FalconZ As Single
        Dim Name As String
        Dim ICAO As String
        Dim IATA As String
        Dim UHF As String
        Dim VHF As String
        Dim TCN As String
    End Structure

    ''' <summary>
    ''' Rounds num up to the next multiple. For example, num 7 with multiple 5 gives (7 + 5 - 1) \ 5
    ''' = 2, times 5 = 10, while num 10 stays 10. A multiple of zero returns 0 instead of dividing
    ''' by zero.
    ''' </summary>
    Public Function RoundUp(ByVal num As Integer, ByVal multiple As Integer) As Integer
        If multiple = 0 Then Return 0
        ' Holds the sign of multiple as +1 or -1. Subtracting it stops a value that is already an
        ' exact multiple from being pushed up one more step.
        Dim sgnOf = CInt(multiple / Math.Abs(multiple))
        Return ((num + multiple - sgnOf) \ multiple) * multiple
    End Function
    ''' <summary>
    ''' Each red and green panel pair is set so that exactly one of the two is visible. The same two
    ''' results are then passed on to the data card.
    ''' </summary>
    Public Sub Check_Saved_Status()
        ' check if callsign data is saved

        If cntDTC.blnCallsignDtcLoaded = True Then
            ' Callsign data shows green only when a callsign DTC is loaded and also saved. With
            ' nothing loaded, it shows red.
            If cntDTC.blnCallsignSaved = False Then
                pnlMapCallsignRed.Visible = True
                pnlMapCallsignGreen.Visible = False
            Else
                pnlMapCallsignRed.Visible = False
                pnlMapCallsignGreen.Visible = True
            End If
        Else
            pnlMapCallsignRed.Visible = True
            pnlMapCallsignGreen.Visible = False
        End If

        ' check if mission data is saved

        If cntDTC.blnMissionSaved = False Then
            pnlMapMissionRed.Visible = True
            pnlMapMissionGreen.Visible = False
        Else
            pnlMapMissionRed.Visible = False
            pnlMapMissionGreen.Visible = True
        End If

        ' The data card's boxes show the same; the AF layout has no DTC there.
        cntDataCard.CheckCallsignSaved(cntDTC.blnCallsignDtcLoaded And cntDTC.blnCallsignSaved, blnVersion)
        cntDataCard.CheckMissionSaved(cntDTC.blnMissionSaved, blnVersion)
    End Sub
    ''' <summary>
    ''' Returns the flight number of the package member whose mission ranks highest by
    ''' GetImportance. Member elements are first turned into flight numbers. When a package has
    ''' several members but none of their numbers is above zero, the function returns the default 0.
    ''' </summary>
    Public Function GetImportantFlight(ByVal PackageNr As Integer) As Integer
        Dim Imp As Integer
        Dim MemFlt() As Integer = {}
        Dim MemImp As Integer
        Dim ImpFlt As Integer


        If PackageTable(PackageNr).element.Length > 0 Then
            Array.Resize(MemFlt, PackageTable(PackageNr).element.Length)
            For i = 0 To PackageTable(PackageNr).element.Length - 1
                ' MemFlt keeps the package's element order, which decides ties in the ranking loop
                ' below.
                MemFlt(i) = GetFlightNr(PackageTable(PackageNr).element(i))
            Next
        Else
            ' An empty package returns -1. A single-member package returns that member unranked.
            ImpFlt = -1
        End If
        ' A single member is returned even if its flight number is not above zero, because only
        ' the multi-member path filters on that.
        If MemFlt.Length = 1 Then
            ImpFlt = MemFlt(0)
        Else
            MemImp = 11
            For i = 0 To MemFlt.Length - 1
                If MemFlt(i) > 0 Then
                    ' A lower importance value ranks higher. MemImp starts above the lowest rank,
                    ' 10, so a flight scoring 10 is picked when none ranks higher. On ties the first
                    ' flight wins, and only flight numbers above zero are ranked.
                    Imp = GetImportance(FlightTable(MemFlt(i)).mission)
                    If Imp < MemImp Then
                        MemImp = Imp
                        ImpFlt = MemFlt(i)
                    End If
                End If
            Next
        End If

        Return ImpFlt
    End Function
    ''' <summary>
    ''' Maps a mission value to a rank from 1 to 10, where lower ranks higher in GetImportantFlight.
    ''' </summary>
    Private Function GetImportance(ByVal Mission As Integer) As Integer
        ' Values below 300 are shifted into the 300 range first, so 8 and 308 both yield 1.
        If Mission < 300 Then Mission = Mission + 300
        Select Case Mission
            Case 300
                Return 10
            Case 301
                Return 3
            Case 302
                Return 3
            Case 303
                Return 7
            Case 304
                Return 7
            Case 305
                Return 7
            Case 306
                Return 5
            Case 307
                Return 5
            Case 308
                Return 1
            Case 309
                Return 1
            Case 310
                Return 7
            Case 311
                Return 4
            Case 312
                Return 4
            Case 313
                Return 1
            Case 314
                Return 3
            Case 315
                Return 3
            Case 316
                Return 2
            Case 317
                Return 2
            Case 318
                Return 1
            Case 319
                Return 5
            Case 320
                Return 4
            Case 321
                Return 4
            Case 322
                Return 4
            Case 323
                Return 4
            Case 324
                Return 4
            Case 325
                Return 4
            Case 326
                Return 5
            Case 327
                Return 5
            Case 328
                Return 5
            Case 329
                Return 5
            Case 330
                Return 5
            Case 331
                Return 5
            Case 332
                Return 5
            Case 333
                Return 6
            Case 334
                Return 5
            Case 335
                Return 6
            Case 336
                Return 1
            Case 337
                Return 1
            Case 338
                Return 5
            Case 339
                Return 10
            Case 340
                Return 1
            ' Unlisted values, including anything from 341 up, rank 10, the same as the lowest
            ' listed rank.
            Case Else
                Return 10
        End Select
    End Function
    ''' <summary>
    ''' Returns the index of the first FltRadio entry whose callsign matches, ignoring spaces and
    ''' letter case, so "Abc 1" matches "ABC1". Returns -1 when FltRadio is Nothing or empty, or
    ''' when no entry matches.
    ''' </summary>
    Public Function GetFltComm(ByVal Callsign As String) As Integer
        Dim NewCallsign As String
        Dim ReturnCode As Integer = -1
        If FltRadio Is Nothing Then
            Return -1
        ElseIf FltRadio.Length = 0 Then
            Return -1
        End If

        For i = 0 To FltRadio.Length - 1
            NewCallsign = FltRadio(i).Callsign
            NewCallsign = NewCallsign.Replace(" ", "")
            ' Callsign is passed ByVal, so stripping its spaces does not affect the caller.
            ' Repeating the strip on each pass gives the same result every time.
            Callsign = Callsign.Replace(" ", "")
            If LCase(Callsign) = LCase(NewCallsign) Then
                Return i
            End If
        Next

        Return ReturnCode
    End Function
    ''' <summary>
    ''' Stores a point's position as three singles and its North and East coordinates as
    ''' ready-to-display strings, alongside ids, status flags and a distance field.
    ''' </summary>
    Public Structure Camp_PPT
        Dim Nr As Integer
        Dim StptNr As Integer

        Dim Name As String
        Dim FalconX As Single
        Dim FalconY As Single
        Dim FalconZ As Single
        Dim FalconRNG As Single
        Dim Code As String
        Dim North As String
        Dim East As String
        Dim CampId As Integer
        Dim NameId As Integer
        Dim DistToStpt As Double
        Dim Used As Byte
        Dim Type As String
        Dim Owner As Integer
        Dim Active As Boolean
        Dim RadarAlive As Boolean
        Dim Spotted As Boolean
        Dim Moving As Boolean
    End Structure
    Public Structure Camp_Backup_STPT
        Dim FalconX As Single
        Dim FalconY As Single
        Dim FalconZ As Single

        Dim North As String
        Dim East As String

        Dim Action As Integer
        Dim Target As String
    End Structure
    Public Structure Camp_FccAIM
        Dim SpotScan As Integer
        Dim TD_BP As Integer
        Dim TargetSize As Integer
    End Structure
    Public Structure Camp_FccAGM
        Dim Mav_AutoPwr As Integer
        Dim Mav_AutoPwrDir As Integer
        Dim Mav_AutoPwrWpt As Integer
    End Structure
    ''' <summary>
    ''' Holds two complete bomb profiles, each laid out as BombProfile below.
    ''' </summary>
    Public Structure Camp_FccAGB
        Dim Profile1 As BombProfile
        Dim Profile2 As BombProfile
    End Structure
    Public Structure Camp_Line
        Dim Nr As Integer
        Dim FalconX As Single
        Dim FalconY As Single
        Dim FalconZ As Single

        Dim North As String
        Dim East As String
    End Structure
    Public Structure Camp_Bullseye
        Dim BullseyeInfoOnMFD As Boolean
    End Structure
    Public Structure Camp_CockpitView
        Dim WideView As Integer
    End Structure
    Public Structure Camp_Comm
        Dim Comm1 As Integer
        Dim Comm2 As Integer
        Dim TACANChannel As Integer
        Dim ILSFrequency As Integer
        Dim ILSCRS As Integer
        Dim TACANBand As Integer
        Dim TACANDomain As Integer
        Dim Comm1_Comment As String
        Dim Comm2_Comment As String
    End Structure
    Public Structure Camp_EWS
        Dim Reqjam As Boolean
        Dim Reqctr As Boolean
        Dim Bingo As Boolean
        Dim Fdbk As Boolean
        Dim FlareBingo As Byte
        Dim ChaffBingo As Byte
        Dim Program As EWS_Program()
        Dim ModeSelection As Integer
        Dim NumberSelection As Integer
    End Structure
    Public Structure Camp_HUD
        Dim Color As Integer
        Dim Scales As Integer
        Dim Brightness As Integer
        Dim FPM As Integer
        Dim DED As Integer
        Dim Velocity As Integer
        Dim Alt As Integer
        Dim SymWheelPos As Integer
    End Structure
    Public Structure Camp_Harm
        Dim Table As Camp_Harm_Threats()
        Dim Mode As Integer
        Dim SubMode As Integer
        Dim TER As Integer
    End Structure
    Public Structure Camp_Harm_Threats
        Dim Threat_0 As Integer
        Dim Threat_1 As Integer
        Dim Threat_2 As Integer
        Dim Threat_3 As Integer
        Dim Threat_4 As Integer
    End Structure
    Public Structure Camp_ICP
        Dim MasterMode As Integer
        Dim AlowAGL As Single
        Dim AlowMSL As Integer
        Dim AlowTFAdv As Integer
        Dim ManualWingspan As Single
        Dim BingoFuel As Single
    End Structure
    Public Structure Camp_IFF
        Dim Mode1_On As Byte
        Dim Mode2_On As Byte
        Dim Mode3A_On As Byte
        Dim Mode4_On As Byte
        Dim ModeC_On As Byte
        Dim ModeS_On As Byte
        Dim Mode1_Code As Short
        Dim Mode2_Code As Short
        Dim Mode3A_Code As Short
        Dim Mode4_Key As Short
        Dim AutoChange As Byte
        Dim timeSettings As IFFTimeData()
        Dim posSettings As IFFPOSData()
    End Structure
    Public Structure Camp_Laser
        Dim LaserST As Integer
        Dim LaserCode As Short
        Dim LSTCode As Short
    End Structure
    Public Structure Camp_MFD
        Dim Left As Byte
        Dim Center As Byte
        Dim Right As Byte
        Dim Csel As Byte
    End Structure
    Public Structure Camp_MFD_Mode
        Dim A_G As Camp_MFD()
        Dim A_A As Camp_MFD()
        Dim NAV As Camp_MFD()
        Dim MSL As Camp_MFD()
        Dim DGF As Camp_MFD()
        Dim S_J As Camp_MFD()
    End Structure
    Public Structure Camp_NavOffsets
        Dim Modesel As Integer
        Dim VIP As Camp_Offset
        Dim VIPPUP As Camp_Offset
        Dim VRP As Camp_Offset
        Dim VRPPUP As Camp_Offset
        Dim OA1_1 As Camp_Offset
        Dim OA2_1 As Camp_Offset
        Dim OA1_2 As Camp_Offset
        Dim OA2_2 As Camp_Offset
    End Structure
    Public Structure Camp_OTW
        Dim Mode As Integer
    End Structure
    Public Structure Camp_Offset
        Dim Stpt As Integer
        Dim Bearing As Single
        Dim Range As Integer
        Dim Elv As Integer
    End Structure
    ''' <summary>
    ''' Weather conditions numbered from 1, with the mixed conditions following the four plain ones.
    ''' </summary>
    Public Enum CONDITIONS
        SUNNY = 1
        FAIR = 2
        POOR = 3
        INCLEMENT = 4
        SUNNYFAIR = 5
        FAIRPOOR = 6
        POORINCLEMENT = 7
        ''' <summary>
        ''' NUM_CONDITIONS shares the value 7 with POORINCLEMENT, so a stored 7 reads back as either
        ''' name.
        ''' </summary>
        NUM_CONDITIONS = 7
    End Enum
    ''' <summary>
    ''' Each value is a distinct power of two, so several errors can be combined in one Integer and
    ''' tested with And. For example, Stpt Or Line gives 5.
    ''' </summary>
    Public Enum CallsignError
        Stpt = 1
        Ppt = 2
        Line = 4
        WpnTgt = 8
        Open = 16
        Harpoon = 32
        Ews = 64
        Mfd = 128
        Bullseye = 256
        Radio = 512
        Comm = 1024
        NavOffset = 2048
        Hud = 4096
        Icp = 8192
        Iff = 16384
        View = 32768
        Otw = 65536
        Weapons = 131072
        Harm = 262144
        Laser = 524288
        Aim = 1048576
        Agm = 2097152
        Agb = 4194304
        Snsr = 8388608
        Light = 16777216
    End Enum
    Public Structure BombProfile
        Dim Submode As Integer
        Dim Fuze As Integer
        Dim SGL_PAIR As Integer
        Dim Release_Spacing As Integer
        Dim Release_Pulse As Integer
        Dim Release_Angle As Integer
        Dim C1_AD1 As Single
        Dim C1_AD2 As Single
        Dim C2_AD As Single
        Dim C2_BA As Integer
    End Structure
    ''' <summary>
    ''' Collects the runway headers of the objective with the given campaign id. It resolves the
    ''' objective, its class table entry and its object data, then walks the point header entries.
    ''' It returns an empty array whenever any lookup fails or the objective is not of class 1 or 2.
    ''' </summary>
    Private Function GetRwys(ByVal CampId As Integer) As BMSUtils.F4Structs.Runway()
        Dim RwyArray As BMSUtils.F4Structs.Runway() = {}
        Dim ObjNr As Integer
        Dim TypePos As Integer
        Dim [Class] As Integer
        Dim Airfield As Integer
        Dim Type As Integer
        Dim NextHeader As Short
        Dim WorkHeader As Integer
        Dim Pos As Integer


        ObjNr = GetObjNrFromCampId(CampId)
        ' An unknown campaign id yields no runways rather than an error.
        If ObjNr = -1 Then Return RwyArray

        ' entityType is offset by 100 from its classTableEntries index; for example, entityType
        ' 150 reads entry 50. Zero and out-of-range results are rejected on the next line.
        TypePos = CType(ObjectiveTable(ObjNr), BMSUtils.CampaignBase).entityType - 100
        If TypePos <= 0 Or TypePos >= classTableEntries.Length Then Return RwyArray

        [Class] = classTableEntries(TypePos).vuClassData.classInfo_(2)
        Airfield = classTableEntries(TypePos).dataType

        ' Not applies after the comparison here, so this reads as "class is neither 1 nor 2".
        If Not [Class] = 1 And Not [Class] = 2 Then Return RwyArray

        WorkHeader = ObjectDataEntries(Airfield).PtDataIndex

        ' Scans at most 11 consecutive header entries starting at the object's first one. The loop
        ' stops early after an entry whose nextHeader is 0.
        For k = WorkHeader To WorkHeader + 10
            NextHeader = PtHeaderDataEntries(k).nextHeader
            Type = PtHeaderDataEntries(k).type
            ' Only headers of type 1 become runways. The array grows by one per match, keeping the
            ' header order that GetRwyPrio relies on.
            If Type = 1 Then
                Call Array.Resize(RwyArray, RwyArray.Length + 1)

                Pos = RwyArray.Length - 1
                Dim Count = PtHeaderDataEntries(k).count
                RwyArray(Pos).Prio = PtHeaderDataEntries(k).runwayNum
                RwyArray(Pos).Heading = PtHeaderDataEntries(k).data
                RwyArray(Pos).LtRt = PtHeaderDataEntries(k).ltrt
                RwyArray(Pos).texIdx = PtHeaderDataEntries(k).texIdx
            End If
            ' jump to next header
            If NextHeader = 0 Then Exit For
        Next

        Return RwyArray
    End Function
    ''' <summary>
    ''' Picks a runway for ILS slot 1 to 4 by its Prio value and by order. Slot 1 takes the second
    ''' entry with Prio 0, slot 2 the first with Prio 0, slot 3 the second with Prio 1, and slot 4
    ''' the first with Prio 1. For example, Prio values [0, 0, 1, 1] give slots 1 to 4 the indices
    ''' 1, 0, 3 and 2. A missing entry or any other slot number gives -1.
    ''' </summary>
    Private Function GetRwyPrio(ByVal Rwys As BMSUtils.F4Structs.Runway(), ByVal Rwy As Integer) As Integer
        Dim RwyPos As Integer
        Dim Count As Integer

        RwyPos = -1
        If Rwy = 1 Then
            For k = 0 To Rwys.Length - 1
                If Rwys(k).Prio = 0 Then
                    If Count >= 1 Then
                        RwyPos = k
                        Exit For
                    Else
                        Count = Count + 1
                    End If
                End If
            Next
        ElseIf Rwy = 2 Then
            For k = 0 To Rwys.Length - 1
                If Rwys(k).Prio = 0 Then
                    RwyPos = k
                    Exit For
                End If
            Next
        ElseIf Rwy = 3 Then
            For k = 0 To Rwys.Length - 1
                If Rwys(k).Prio = 1 Then
                    If Count >= 1 Then
                        RwyPos = k
                        Exit For
                    Else
                        Count = Count + 1
                    End If
                End If
            Next
        ElseIf Rwy = 4 Then
            For k = 0 To Rwys.Length - 1
                If Rwys(k).Prio = 1 Then
                    RwyPos = k
                    Exit For
                End If
            Next
        End If

        Return RwyPos
    End Function
    ''' <summary>
    ''' Turns a heading into a two-digit runway number with an optional side letter: a negative LtRt
    ''' adds "L", a positive one adds "R", and zero adds nothing. For example, heading 273 with LtRt
    ''' -1 gives "27L".
    ''' </summary>
    Public Function GetRwyName(ByVal Hed As Integer, ByVal LtRt As SByte) As String
        Dim rwyText As String = ""
        Dim num As Single, r As Integer
        Dim roundNum As Integer

        num = CSng(Hed / 10)
        r = Hed Mod 10
        ' Rounds half up on the tens. Heading 273 gives CInt(27.3 - 0.3) = 27, while 275 gives 27
        ' + 1 = 28.
        roundNum = CInt(num - (r / 10))
        If r >= 5 Then roundNum += 1

        ' Numbers below 10 are zero-padded; for example, heading 45 gives "05". Headings under 5
        ' or above 355 both become "36", and heading 95 falls to the last branch as "10".
        If num >= 0.5 And num < 9.5 Then
            rwyText = "0" & roundNum
        ElseIf num < 0.5 Or num > 35.5 Then
            rwyText = "36"
        Else
            rwyText = CStr(roundNum)
        End If
        If LtRt < 0 Then
            rwyText = rwyText & "L"
        ElseIf LtRt > 0 Then
            rwyText = rwyText & "R"
        End If

        Return rwyText
    End Function
    ''' <summary>
    ''' Writes one image per page of up to 49 stations, named after fName with "_1", "_2" and so on
    ''' added before the extension. It returns True once any page has been saved.
    ''' </summary>
    Public Function SaveFriendlyStationList(ByVal fName As String) As Boolean
        SaveFriendlyStationList = False
        Dim FriendlyStationListImage As Bitmap
        Dim sExt As String
        Dim sFile As String

        Dim Size As Integer
        Dim FlightCount As Integer
        Dim Pages As Integer
        Dim Obj As Integer

        FlightCount = 0
        ' Uses the same own-side filter as CreateFriendlyStationList, so the page count matches
        ' the rows that will actually be drawn.
        For s = 0 To arrStatIls.Length - 1
            Obj = GetObjNrFromCampId(arrStatIls(s).CampId)
            If Obj <> -1 Then
                If CheckOwnSideObj(Obj) Then
                    FlightCount += 1
                End If
            End If
        Next
        Size = 49
        ' For example, 50 stations give 50 / 49 = 1.02, which rounds up to 2 pages. With no
        ' stations there are 0 pages, nothing is written and the function returns False.
        Pages = Math.Ceiling(FlightCount / Size)

        ' Builds the path without its extension so each page can add its own number and extension.
        sFile = IO.Path.GetDirectoryName(fName) & "\" & IO.Path.GetFileNameWithoutExtension(fName)

        For m = 0 To Pages - 1
            FriendlyStationListImage = Nothing
            FriendlyStationListImage = CreateFriendlyStationList(m, Size)

            sExt = IO.Path.GetExtension(fName)

            ' Only the exact lowercase extensions ".jpg", ".bmp" and ".png" are written. A missing
            ' extension defaults to JPEG, and any other extension saves nothing for that page.
            If sExt = "" Then sExt = ".jpg"
            If sExt = ".jpg" Then
                FriendlyStationListImage.Save(sFile & "_" & CStr(m + 1) & ".jpg", System.Drawing.Imaging.ImageFormat.Jpeg)
                SaveFriendlyStationList = True
            ElseIf sExt = ".bmp" Then
                FriendlyStationListImage.Save(sFile & "_" & CStr(m + 1) & ".bmp", System.Drawing.Imaging.ImageFormat.Bmp)
                SaveFriendlyStationList = True
            ElseIf sExt = ".png" Then
                FriendlyStationListImage.Save(sFile & "_" & CStr(m + 1) & ".png", System.Drawing.Imaging.ImageFormat.Png)
                SaveFriendlyStationList = True
            End If
            FriendlyStationListImage.Dispose()
        Next

        Return SaveFriendlyStationList
    End Function
    ''' <summary>
    ''' Draws one page of the station list on a 960 by 1280 bitmap. Each row shows the station's
    ''' name, TACAN, three radio frequencies and up to four runway ILS entries, inside a fixed
    ''' border.
    ''' </summary>
    Public Function CreateFriendlyStationList(ByVal Page As Integer, ByVal MaxLines As Integer) As Bitmap
        Dim StationListFont As Font
        Dim StationList As Bitmap
        Dim MissionBoardGraphics As Graphics

        Dim ObjNr As Integer
        Dim FirstLine As Integer
        Dim LineStartY As Integer

        Dim Count As Integer

        Dim Name As String
        Dim TCN As String
        Dim UHF As String
        Dim VHF As String
        Dim App As String
        Dim RNV As String
        Dim ILS1 As String
        Dim ILS2 As String
        Dim ILS3 As String
        Dim ILS4 As String

        Dim TestPosZ As Single

        Dim Rwys As BMSUtils.F4Structs.Runway() = {}
        Dim RwyIndex As Integer

        ' Title Rwy
        Dim LineStartRwy As Integer
        Dim LineStartILS1 As Integer
        Dim LineStartILS2 As Integer
        Dim LineStartILS3 As Integer
        Dim LineStartILS4 As Integer


        ' placement of graphic items on Mission Board

        ' temporary measuring point
        Dim startFrom As System.Drawing.Point = New Point(0, 0)
        Dim pointTo As System.Drawing.Point = New Point(0, 0)


        Count = 0
        ' MaxLines is reused as the inclusive end of this page's window. Rows are drawn only for
        ' own-side stations whose running Count is above FirstLine, and the loop stops as soon
        ' as Count passes that end.
        FirstLine = Page * MaxLines
        ' For example, Page 1 with 49 lines gives FirstLine 49 and an end of 98, so the stations
        ' counted 50 to 98 are drawn.
        MaxLines = FirstLine + MaxLines


        StationListFont = New Drawing.Font("Arial", 12, FontStyle.Regular)

        StationList = New Bitmap(960, 1280, Imaging.PixelFormat.Format32bppPArgb)
        MissionBoardGraphics = Graphics.FromImage(StationList)

        MissionBoardGraphics.Clear(Color.White)
        LineStartY = 30
        LineStartRwy = 60
        ' Column x positions come from the 12-point font size: name at 60, TCN at 252, then 312,
        ' 384, 456, and the ILS columns at 528, 624, 720 and 816.
        Dim LineStartTCN As Integer = LineStartRwy + StationListFont.Size * 16
        Dim LineStartEWR As Integer = LineStartTCN + StationListFont.Size * 5
        Dim LineStartSAM As Integer = LineStartEWR + StationListFont.Size * 6
        Dim LineStartIFF As Integer = LineStartSAM + StationListFont.Size * 6
        LineStartILS1 = LineStartIFF + StationListFont.Size * 6
        LineStartILS2 = LineStartILS1 + StationListFont.Size * 8
        LineStartILS3 = LineStartILS2 + StationListFont.Size * 8
        LineStartILS4 = LineStartILS3 + StationListFont.Size * 8

        ' Draw Title
        MissionBoardGraphics.DrawString("Friendly Station List, page " & Page, StationListFont, Brushes.Black, LineStartRwy, LineStartY)

        ' Draw Labels
        LineStartY += 24
        MissionBoardGraphics.DrawString("Name", StationListFont, Brushes.Black, LineStartRwy, LineStartY)
        MissionBoardGraphics.DrawString("TCN", StationListFont, Brushes.Black, LineStartTCN, LineStartY)
        MissionBoardGraphics.DrawString("GND", StationListFont, Brushes.Black, LineStartEWR, LineStartY)
        MissionBoardGraphics.DrawString("TWR", StationListFont, Brushes.Black, LineStartSAM, LineStartY)
        MissionBoardGraphics.DrawString("APP", StationListFont, Brushes.Black, LineStartIFF, LineStartY)
        MissionBoardGraphics.DrawString("ILS1", StationListFont, Brushes.Black, LineStartILS1, LineStartY)
        MissionBoardGraphics.DrawString("ILS2", StationListFont, Brushes.Black, LineStartILS2, LineStartY)
        MissionBoardGraphics.DrawString("ILS3", StationListFont, Brushes.Black, LineStartILS3, LineStartY)
        MissionBoardGraphics.DrawString("ILS4", StationListFont, Brushes.Black, LineStartILS4, LineStartY)


        For i = 0 To arrStatIls.Length - 1
            ObjNr = GetObjNrFromCampId(arrStatIls(i).CampId)
            If ObjNr <> -1 Then
                If CheckOwnSideObj(ObjNr) Then
                    Count += 1
                    If Count > FirstLine Then
                        If Count > MaxLines Then
                            Exit For
                        Else
                            ' The title sits at y 30, the labels at 54, and each row 24 pixels
                            ' lower. A full page of 49 rows ends at y 1230, above the bottom
                            ' border at 1265.
                            LineStartY += 24

                            Name = GetObjName(CType(ObjectiveTable(ObjNr), BMSUtils.CampaignBase).id)
                            Name = RemoveBase(Name)
                            ' Cuts the name to its first 30 characters to fit before the TCN
                            ' column.
                            Name = Mid(Name, 1, 30)

                            TCN = ""
                            ' A station with its own TACAN range above 1 shows its channel and
                            ' band. Otherwise the closest TACAN objective's entry is used, if the
                            ' distance left in TestPosZ is within six times L.NM_TO_KM.
                            If arrStatIls(i).TCN_Range > 1 Then
                                TCN = CStr(arrStatIls(i).TCN_Channel) & arrStatIls(i).TCN_Band
                            Else
                                Dim TcnPos As Integer
                                Dim TcnObjId As Integer
                                Dim NewNr As Integer

                                TcnPos = cntDTC.GetClosestTcn(ObjNr, TestPosZ)
                                If TcnPos <> -1 Then
                                    If TestPosZ <= (6 * L.NM_TO_KM) Then
                                        TcnObjId = CType(ObjectiveTable(TcnPos), BMSUtils.CampaignBase).campId
                                        NewNr = -1
                                        For h = 0 To arrStatIls.Length - 1
                                            If TcnObjId = arrStatIls(h).CampId Then
                                                NewNr = h
                                                Exit For
                                            End If
                                        Next
                                        If NewNr <> -1 Then
                                            ' A borrowed TACAN is marked with "*". If the nearby
                                            ' objective has no entry in arrStatIls, the cell stays
                                            ' empty.
                                            TCN = CStr(arrStatIls(NewNr).TCN_Channel) & arrStatIls(NewNr).TCN_Band & "*"
                                        End If
                                    End If
                                End If

                            End If

                            ' Stored values are divided by 1000 and shown with three decimals; for
                            ' example, 251300 prints as "251.300".
                            UHF = Format(arrStatIls(i).GroundUHF / 1000, "0.000")
                            VHF = Format(arrStatIls(i).UHF / 1000, "0.000")
                            App = Format(arrStatIls(i).ApproachUHF / 1000, "0.000")

                            Rwys = GetRwys(CType(ObjectiveTable(ObjNr), BMSUtils.CampaignBase).campId)

                            ' Slots 1 to 4 are filled through GetRwyPrio. A slot with no matching
                            ' runway prints empty.
                            RwyIndex = GetRwyPrio(Rwys, 1)
                            If RwyIndex <> -1 Then
                                ILS1 = GetRwyName(Rwys(RwyIndex).Heading, Rwys(RwyIndex).LtRt)
                                ' A nonzero ILS value is divided by 100 and appended to the runway
                                ' name; for example, 10990 gives "27L - 109.90".
                                If arrStatIls(i).ILS_1 <> 0 Then
                                    RNV = Format(arrStatIls(i).ILS_1 / 100, "0.00")
                                    ILS1 = ILS1 & " - " & RNV
                                Else
                                    RNV = ""
                                End If
                            Else
                                ILS1 = ""
                            End If

                            RwyIndex = GetRwyPrio(Rwys, 2)
                            If RwyIndex <> -1 Then
                                ILS2 = GetRwyName(Rwys(RwyIndex).Heading, Rwys(RwyIndex).LtRt)
                                If arrStatIls(i).ILS_2 <> 0 Then
                                    RNV = Format(arrStatIls(i).ILS_2 / 100, "0.00")
                                    ILS2 = ILS2 & " - " & RNV
                                Else
                                    RNV = ""
                                End If
                            Else
                                ILS2 = ""
                            End If

                            RwyIndex = GetRwyPrio(Rwys, 3)
                            If RwyIndex <> -1 Then
                                ILS3 = GetRwyName(Rwys(RwyIndex).Heading, Rwys(RwyIndex).LtRt)
                                If arrStatIls(i).ILS_3 <> 0 Then
                                    RNV = Format(arrStatIls(i).ILS_3 / 100, "0.00")
                                    ILS3 = ILS3 & " - " & RNV
                                Else
                                    RNV = ""
                                End If
                            Else
                                ILS3 = ""
                            End If

                            RwyIndex = GetRwyPrio(Rwys, 4)
                            If RwyIndex <> -1 Then
                                ILS4 = GetRwyName(Rwys(RwyIndex).Heading, Rwys(RwyIndex).LtRt)
                                If arrStatIls(i).ILS_4 <> 0 Then
                                    RNV = Format(arrStatIls(i).ILS_4 / 100, "0.00")
                                    ILS4 = ILS4 & " - " & RNV
                                Else
                                    RNV = ""
                                End If
                            Else
                                ILS4 = ""
                            End If

                            MissionBoardGraphics.DrawString(Name, StationListFont, Brushes.Black, LineStartRwy, LineStartY)
                            MissionBoardGraphics.DrawString(TCN, StationListFont, Brushes.Black, LineStartTCN, LineStartY)
                            MissionBoardGraphics.DrawString(UHF, StationListFont, Brushes.Black, LineStartEWR, LineStartY)
                            MissionBoardGraphics.DrawString(VHF, StationListFont, Brushes.Black, LineStartSAM, LineStartY)
                            MissionBoardGraphics.DrawString(App, StationListFont, Brushes.Black, LineStartIFF, LineStartY)
                            MissionBoardGraphics.DrawString(ILS1, StationListFont, Brushes.Black, LineStartILS1, LineStartY)
                            MissionBoardGraphics.DrawString(ILS2, StationListFont, Brushes.Black, LineStartILS2, LineStartY)
                            MissionBoardGraphics.DrawString(ILS3, StationListFont, Brushes.Black, LineStartILS3, LineStartY)
                            MissionBoardGraphics.DrawString(ILS4, StationListFont, Brushes.Black, LineStartILS4, LineStartY)

                            ' Draw Separator Line
                            startFrom = New Point(50, LineStartY - 1)
                            pointTo = New Point(910, LineStartY - 1)
                            ' The separator is drawn one pixel above each row's text and spans the
                            ' same x range, 50 to 910, as the border.
                            MissionBoardGraphics.DrawLine(Pens.Black, startFrom, pointTo)
                        End If
                    End If
                End If
            End If
        Next

        ' Draw Border Lines
        ' Horizontal Line Top
        startFrom = New Point(50, 20)
        ' The border frames the area from x 50 to 910 and y 20 to 1265 and is drawn after all
        ' rows.
        pointTo = New Point(910, 20)
        MissionBoardGraphics.DrawLine(Pens.Black, startFrom, pointTo)

        ' Vertical Left Line
        startFrom = New Point(50, 20)
        pointTo = New Point(50, 1265)
        MissionBoardGraphics.DrawLine(Pens.Black, startFrom, pointTo)

        ' Vertical Right Line
        startFrom = New Point(910, 20)
        pointTo = New Point(910, 1265)
        MissionBoardGraphics.DrawLine(Pens.Black, startFrom, pointTo)

        ' Horizontal Line Bottom
        startFrom = New Point(50, 1265)
        pointTo = New Point(910, 1265)
        MissionBoardGraphics.DrawLine(Pens.Black, startFrom, pointTo)

        ' The Graphics object and the font are disposed here. The caller owns the returned bitmap and must
        ' dispose it.
        MissionBoardGraphics.Dispose()
        StationListFont.Dispose()

        GC.Collect()

        Return StationList

    End Function
End Class
