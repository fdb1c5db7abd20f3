' Handles clicks on the flight-planning map according to what the cursor is over (MouseCont). An
' airport opens its chart dialog, and a point from one of several point tables has its position
' copied into FixFeet and lblCoordinates before the fclsPPT dialog opens and the map is redrawn.
' ShowChart builds the chart image path into the shared field strLayoutLoc before showing
' fclsChart, using CleanCountryName to strip a region tag from the country name.
' GetImportantFlight picks a package's most important flight by scoring each member's mission type
' with GetImportance. Check_Saved_Status sets the save-state panels, and the remaining types
' describe campaign and cockpit data records.
Option Strict Off
Option Explicit On
Partial Public Class flcsMain
    Inherits Form

#Region " MENU STRUCTURES "




#End Region




    ''' <summary>
    ''' Dispatches on the MouseCont string and uses PptMap as the row index into whichever table
    ''' matches, so PptMap must be valid for that table; an unmatched MouseCont does nothing. Every
    ''' point branch redraws with Draw(True) only after its modal dialog closes.
    ''' </summary>
    Public Sub MapMouseClick()
        If MouseCont = "APT" Then
            ' AirportMap is -1 when no airport is under the cursor, which keeps ShowChart from
            ' indexing AirportTable with it.
            If AirportMap <> -1 Then
                ShowChart()
            End If
        ElseIf MouseCont = "PPT" Then
            ' The checkbox chooses the campaign point table over the mission point table; both
            ' feed the same FixFeet and label fields.
            If chbCallsign.Checked Then
                FixFeet.X = tblCampPPT(PptMap).FalconX
                FixFeet.Y = tblCampPPT(PptMap).FalconY
                lblCoordinates.Text = "N " & tblCampPPT(PptMap).North & " - E " & tblCampPPT(PptMap).East
            Else
                FixFeet.X = tblMissionPPT(PptMap).FalconX
                FixFeet.Y = tblMissionPPT(PptMap).FalconY
                lblCoordinates.Text = "N " & tblMissionPPT(PptMap).North & " - E " & tblMissionPPT(PptMap).East
            End If
            Dim fclsPPT1 As New fclsPPT()
            fclsPPT1.StartPosition = FormStartPosition.CenterParent
            ' Only this branch passes the real point index and sets Delete; the other point types
            ' pass -1 instead.
            fclsPPT1.Delete = True
            fclsPPT1.PptNr = PptMap
            fclsPPT1.ShowDialog()
            Draw(True)
        ElseIf MouseCont = "AfPPT" Then
            FixFeet.X = tblAF_PPT(PptMap).FalconX
            FixFeet.Y = tblAF_PPT(PptMap).FalconY
            lblCoordinates.Text = "N " & tblAF_PPT(PptMap).North & " - E " & tblAF_PPT(PptMap).East

            Dim fclsPPT1 As New fclsPPT()
            fclsPPT1.StartPosition = FormStartPosition.CenterParent
            ' Airfield points pass PptNr -1, unlike the PPT branch, and leave Delete unset.
            fclsPPT1.PptNr = -1
            fclsPPT1.ShowDialog()
            Draw(True)

        ElseIf MouseCont = "OwnPPT" Then
            FixFeet.X = tblSamOwnSide(PptMap).FalconX
            FixFeet.Y = tblSamOwnSide(PptMap).FalconY
            lblCoordinates.Text = "N " & tblSamOwnSide(PptMap).North & " - E " & tblSamOwnSide(PptMap).East

            Dim fclsPPT1 As New fclsPPT()
            fclsPPT1.StartPosition = FormStartPosition.CenterParent
            fclsPPT1.PptNr = -1
            fclsPPT1.ShowDialog()
            Draw(True)
        ElseIf MouseCont = "NoRadPPT" Then
            FixFeet.X = tblSamNoRadar(PptMap).FalconX
            FixFeet.Y = tblSamNoRadar(PptMap).FalconY
            lblCoordinates.Text = "N " & tblSamNoRadar(PptMap).North & " - E " & tblSamNoRadar(PptMap).East

            Dim fclsPPT1 As New fclsPPT()
            fclsPPT1.StartPosition = FormStartPosition.CenterParent
            fclsPPT1.PptNr = -1
            fclsPPT1.ShowDialog()
            Draw(True)
        ElseIf MouseCont = "EnemySearchPPT" Then
            FixFeet.X = tblEnemySearchRadar(PptMap).FalconX
            FixFeet.Y = tblEnemySearchRadar(PptMap).FalconY
            lblCoordinates.Text = "N " & tblEnemySearchRadar(PptMap).North & " - E " & tblEnemySearchRadar(PptMap).East

            Dim fclsPPT1 As New fclsPPT()
            fclsPPT1.StartPosition = FormStartPosition.CenterParent
            fclsPPT1.PptNr = -1
            fclsPPT1.ShowDialog()
            Draw(True)

        End If
    End Sub

    'find current chart


    Public Sub ShowChart()

        ' lblInfo doubles as a gate: it is hidden just before the dialog opens, so later calls do
        ' nothing until other code shows it again.
        If lblInfo.Visible Then
            Dim fclsChart1 As New fclsChart()
            Dim layoutname As String = L.FixName(AirportTable(AirportMap).layout)
            Dim idx As Integer = GetCountryRow(AirportTable(AirportMap).countryId)
            Dim country As String = L.FixName(CountryTable(idx).name)
            country = CleanCountryName(country)
            ' For a country "X" and an airport name "Y", this gives "\Charts\X\Y\", which is
            ' prefixed with ProgramPath and suffixed with the layout name and ".gif".
            Dim strCutLayout As String = "\Charts\" & country & "\" & L.FixName(AirportTable(AirportMap).name) & "\"

            strLayoutLoc = ProgramPath & strCutLayout & layoutname & ".gif"
            ' Falls back to a flat file directly under Charts when the per-country, per-airport
            ' file is missing; the fallback path is not checked for existence.
            If Not IO.File.Exists(strLayoutLoc) Then
                strLayoutLoc = ProgramPath & "\Charts\" & layoutname & ".gif"
            End If

            ' Hiding the label before the modal dialog opens means the click that opened the chart
            ' cannot reopen it while it is showing.
            lblInfo.Visible = False
            fclsChart1.StartPosition = FormStartPosition.CenterParent
            fclsChart1.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' Tests the tags in a fixed order and strips only the first one found, removing every
    ''' occurrence of it through Replace, then trims. For example, "Israel ME" becomes "Israel " and
    ''' then "Israel". With no tag found, the name is returned unchanged and untrimmed. InStr
    ''' returns a position, and any non-zero position counts as True.
    ''' </summary>
    Private Function CleanCountryName(ByVal Country As String) As String
        Dim strFind As String

        strFind = "ITO"
        If InStr(Country, strFind) Then
            CleanCountryName = Replace(Country, "ITO", "")
            CleanCountryName = Trim(CleanCountryName)
            Exit Function
        End If

        strFind = "ME"
        If InStr(Country, strFind) Then
            CleanCountryName = Replace(Country, "ME", "")
            CleanCountryName = Trim(CleanCountryName)
            Exit Function
        End If

        strFind = "Aegean"
        If InStr(Country, strFind) Then
            CleanCountryName = Replace(Country, "Aegean", "")
            CleanCountryName = Trim(CleanCountryName)
            Exit Function
        End If

        strFind = "Balkans"
        If InStr(Country, strFind) Then
            CleanCountryName = Replace(Country, "Balkans", "")
            CleanCountryName = Trim(CleanCountryName)
            Exit Function
        End If

        strFind = "EMF"
        If InStr(Country, strFind) Then
            CleanCountryName = Replace(Country, "EMF", "")
            CleanCountryName = Trim(CleanCountryName)
            Exit Function
        End If

        CleanCountryName = Country


    End Function

    ''' <summary>
    ''' For num &gt;= 0 and multiple &gt; 0, gives the smallest multiple that is &gt;= num. With num
    ''' 7 and multiple 5: (7 + 5 - 1) \ 5 = 2, so the result is 10. With num 10: 14 \ 5 = 2, so the
    ''' result is 10. With num 0 the result is 0. The \ operator truncates toward zero.
    ''' </summary>
    Public Function RoundUp(ByVal num As Integer, ByVal multiple As Integer) As Integer

        'if the user tries to round to multiples of zero
        'just send back zero
        If multiple = 0 Then Return 0
        'the multiple will be -1 or +1 depending on the parameters
        Dim multOfOne As Integer = CInt(multiple / Math.Abs(multiple))
        'the return value of this function will be a multiple of the
        'second parameter
        Return ((num + multiple - multOfOne) \ multiple) * multiple

    End Function

    Public Enum Card As Integer
        Datacard = 1
        Commcard = 2
        Brief = 3
    End Enum


    ''' <summary>
    ''' Each state is shown by a red/green panel pair with exactly one visible. The callsign shows
    ''' green only when its DTC is both loaded and saved, so "not loaded" displays as unsaved. The
    ''' mission pair follows blnMissionSaved alone.
    ''' </summary>
    Public Sub Check_Saved_Status()
        If cntDTC.blnCallsignDtcLoaded = True Then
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

        If cntDTC.blnMissionSaved = False Then
            pnlMapMissionRed.Visible = True
            pnlMapMissionGreen.Visible = False
        Else
            pnlMapMissionRed.Visible = False
            pnlMapMissionGreen.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Returns the FlightTable index of the package's lowest-scoring (most important) flight, or -1
    ''' when no flight belongs to the package. FlightArray(10) holds 11 slots, so at most 11
    ''' matching flights can be collected. A flight belongs when both num_ and creator_ of its
    ''' package id equal the package's id.
    ''' </summary>
    Public Function GetImportantFlight(ByVal PackageNr As Integer) As Integer
        Dim Element As Integer
        Dim iter As Integer
        Dim FlightArray(10) As Integer
        Dim MaxFlights As Integer = 0

        Dim iPhase As Integer
        Dim Importance As Integer
        Dim i As Integer
        Dim NoMission As Integer


        ' The membership test scans FlightTable once, and the loop below scans it again to collect
        ' the indices.
        If FlightInPackage(PackageNr) Then

            Element = PackageTable(PackageNr).elements
            For i = 0 To FlightTable.Length - 1
                If FlightTable(i).package.num_ = PackageTable(PackageNr).id.num_ Then
                    If FlightTable(i).package.creator_ = PackageTable(PackageNr).id.creator_ Then
                        FlightArray(MaxFlights) = i
                        MaxFlights = MaxFlights + 1
                    End If
                End If
            Next
        Else
            Return -1
        End If
        ' The starting threshold of 10 equals the score GetImportance gives to unlisted missions.
        ' Because the comparison is strict, such a flight is chosen only when no flight scores lower,
        ' and then the last one found in FlightTable is returned.
        iPhase = 10
        iter = MaxFlights - 1
        ' The result defaults to the last flight collected, which is kept if no flight scores
        ' below the threshold.
        GetImportantFlight = FlightArray(iter)

        ' A single member needs no scoring.
        If MaxFlights = 1 Then
            Return FlightArray(0)
        End If

        ' Walks the collected flights from last to first. Because the test is strict, the first
        ' flight reached among equal lowest scores (the highest index) wins. Example: flights 4
        ' (mission 9, scored as 308 -> 1) and 7 (mission 1, scored as 300 -> 3). Flight 7 scores 3
        ' < 10 and is taken, then flight 4 scores 1 < 3 and replaces it, so the result is 4.
        Do Until iter = -1
            ' Adding 299 moves the flight's mission number into GetImportance's case range, e.g.
            ' mission 1 becomes 300 and mission 9 becomes 308.
            NoMission = FlightTable(FlightArray(iter)).mission + 299
            Importance = GetImportance(NoMission)

            If Importance < iPhase Then
                iPhase = Importance
                GetImportantFlight = FlightArray(iter)
            End If

            iter = iter - 1
        Loop

    End Function

    ''' <summary>
    ''' Lower return values mean more important missions. Any value not listed, such as 305 or 307,
    ''' scores 10, which equals GetImportantFlight's starting threshold, so such flights never
    ''' replace a chosen flight.
    ''' </summary>
    Private Function GetImportance(ByVal Mission As Integer) As Integer

        Select Case Mission
            Case 300 'AMIS_BARCAP1
                Return 3
            Case 301 'AMIS_BARCAP2
                Return 3
            Case 302 'AMIS_HAVCAP
                Return 7
            Case 303 'AMIS_TARCAP
                Return 7
            Case 304 'AMIS_RESCAP
                Return 7
            Case 306 'AMIS_SWEEP
                Return 5
            Case 308 'AMIS_INTERCEPT
                Return 1
            Case 309 'AMIS_ESCORT
                Return 7
            Case 310 'AMIS_SEADSTRIKE
                Return 4
            Case 311 'AMIS_SEADESCORT
                Return 6
            Case 312 'AMIS_OCASTRIKE
                Return 1
            Case 313 'AMIS_INTSTRIKE
                Return 3
            Case 314 'AMIS_STRIKE
                Return 3
            Case 315 'AMIS_DEEPSTRIKE
                Return 2
            Case 316 'AMIS_STSTRIKE
                Return 2
            Case 317 'AMIS_STRATBOMB
                Return 1
            Case 318 'AMIS_FAC
                Return 5
            Case 319 'AMIS_ONCALLCAS
                Return 4
            Case 320 'AMIS_PRPLANCAS
                Return 4
            Case 321 'AMIS_CAS
                Return 4
            Case 322 'AMIS_SAD
                Return 4
            Case 323 'AMIS_INT
                Return 4
            Case 324 'AMIS_BAI
                Return 4
            Case 325 'AMIS_AWACS
                Return 5
            Case 326 'AMIS_JSTAR
                Return 5
            Case 327 'AMIS_ELINT
                Return 5
            Case 330 'AMIS_TANKER
                Return 5
            Case 335 'AMIS_RECON
                Return 1
            Case 339 'AMIS_TRAINING
                Return 1
            Case Else
                Return 10
        End Select

    End Function

    ''' <summary>
    ''' True when any flight's package id matches both num_ and creator_ of the given package. The
    ''' loop scans the whole table without stopping early, and PackageNr must be a valid
    ''' PackageTable index.
    ''' </summary>
    Private Function FlightInPackage(ByVal PackageNr As Integer) As Boolean


        Dim i As Integer
        FlightInPackage = False

        For i = 0 To FlightTable.Length - 1

            If FlightTable(i).package.num_ = PackageTable(PackageNr).id.num_ Then
                If FlightTable(i).package.creator_ = PackageTable(PackageNr).id.creator_ Then
                    FlightInPackage = True
                End If
            End If

        Next i

    End Function

    Public Structure ABCoords
        Dim ID As Integer
        Dim [Type] As Integer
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
    ''' One bomb-release profile; Camp_FccAGB holds two of them.
    ''' </summary>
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

    Public Structure Camp_Backup_STPT
        Dim FalconX As Single
        Dim FalconY As Single
        Dim FalconZ As Single
        Dim North As String
        Dim East As String
        Dim Action As Integer
        Dim Target As String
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
        ''' <summary>
        ''' As with any array field in a structure, Program is Nothing until it is sized with ReDim.
        ''' </summary>
        Dim Program() As EWS_Program
        Dim ModeSelection As Integer
        Dim NumberSelection As Integer
    End Structure

    Public Structure Camp_FccAGB
        Dim Profile1 As BombProfile
        Dim Profile2 As BombProfile
    End Structure

    Public Structure Camp_FccAGM
        Dim Mav_AutoPwr As Integer
        Dim Mav_AutoPwrDir As Integer
        Dim Mav_AutoPwrWpt As Integer
    End Structure

    Public Structure Camp_FccAIM
        Dim SpotScan As Integer
        Dim TD_BP As Integer
        Dim TargetSize As Integer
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

    Public Structure Camp_ICP
        Dim MasterMode As Integer
        Dim AlowAGL As Single
        Dim AlowMSL As Integer
        Dim AlowTFAdv As Integer
        Dim ManualWingspan As Single
        Dim BingoFuel As Single
    End Structure

    Public Structure Camp_Laser
        Dim LaserST As Integer
        Dim LaserCode As Short
        Dim LSTCode As Short
    End Structure

    Public Structure Camp_Line
        Dim FalconX As Single
        Dim FalconY As Single
        Dim FalconZ As Single
        Dim North As String
        Dim East As String
    End Structure

    Public Structure Camp_MFD
        Dim Left As Byte
        Dim Center As Byte
        Dim Right As Byte
        Dim Csel As Byte
    End Structure

    Public Structure Camp_MFD_Mode
        ''' <summary>
        ''' Each master mode keeps its own array of MFD layouts, and each array is Nothing until it
        ''' is allocated.
        ''' </summary>
        Dim A_G() As Camp_MFD
        Dim A_A() As Camp_MFD
        Dim NAV() As Camp_MFD
        Dim MSL() As Camp_MFD
        Dim DGF() As Camp_MFD
    End Structure

    ''' <summary>
    ''' Modesel plus eight offsets, each given relative to a steerpoint by bearing, range and
    ''' elevation.
    ''' </summary>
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
    ''' Campaign version of a pre-planned point; compared with TE_PPT it adds CampId, NameId and
    ''' DistToStpt.
    ''' </summary>
    Public Structure Camp_PPT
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
    End Structure

    ''' <summary>
    ''' These values plus 299 are the case labels in GetImportance, e.g. AMIS_INTERCEPT 9 gives 308.
    ''' AMIS_JSTAR and AMIS_ELINT share the value 27.
    ''' </summary>
    Public Enum MissionTypeEnum As Integer
        AMIS_NONE = 0
        AMIS_BARCAP1 = 1
        AMIS_BARCAP2 = 2
        AMIS_HAVCAP = 3
        AMIS_TARCAP = 4
        AMIS_RESCAP = 5
        AMIS_AMBUSHCAP = 6
        AMIS_SWEEP = 7
        AMIS_ALERT = 8
        AMIS_INTERCEPT = 9
        AMIS_ESCORT = 10
        AMIS_SEADSTRIKE = 11
        AMIS_SEADESCORT = 12
        AMIS_OCASTRIKE = 13
        AMIS_INTSTRIKE = 14
        AMIS_STRIKE = 15
        AMIS_DEEPSTRIKE = 16
        AMIS_STSTRIKE = 17
        AMIS_STRATBOMB = 18
        AMIS_FAC = 19
        AMIS_ONCALLCAS = 20
        AMIS_PRPLANCAS = 21
        AMIS_CAS = 22
        AMIS_SAD = 23
        AMIS_INT = 24
        AMIS_BAI = 25
        AMIS_AWACS = 26
        AMIS_JSTAR = 27
        AMIS_ELINT = 27
        AMIS_TANKER = 28
        AMIS_RECON = 29
        AMIS_BDA = 30
        AMIS_ECM = 31
        AMIS_AIRCAV = 32
        AMIS_AIRLIFT = 33
        AMIS_SAR = 34
        AMIS_ASW = 35
        AMIS_ASHIP = 36
        AMIS_PATROL = 37
        AMIS_RECONPATROL = 38
        AMIS_ABORT = 39
        AMIS_TRAINING = 40
        AMIS_OTHER = 41
    End Enum

    Public Structure RackGroup
        Dim nentries As Integer
        Dim entries As Integer
    End Structure


    Public Structure TE_Backup_STPT
        Dim FalconX As Single
        Dim FalconY As Single
        Dim FalconZ As Single
        Dim North As String
        Dim East As String
        Dim Action As Integer
    End Structure

    ''' <summary>
    ''' Same fields as Camp_PPT minus the campaign ids and distance field.
    ''' </summary>
    Public Structure TE_PPT
        Dim Name As String
        Dim FalconX As Single
        Dim FalconY As Single
        Dim FalconZ As Single
        Dim FalconRNG As Single
        Dim Code As String
        Dim North As String
        Dim East As String
        Dim Used As Byte
    End Structure

    Public Enum teamColor As Integer
        White = 0
        Green = 1
        Blue = 2
        Brown = 3
        Orange = 4
        Yellow = 5
        Red = 6
        Gray = 7
    End Enum


End Class
