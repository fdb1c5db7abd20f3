' Handles the data card control when the user picks a flight or a callsign within a package. It
' clears the card, loads the callsign and mission cartridge files, asks whether saved precision
' steerpoints should be used, builds the flight plan and refills every panel from shared state on
' fclsMain. Choosing a pilot seat rebuilds the flight plan and runs a hidden loadout form so the
' performance control gets fresh figures. For aircraft that IsF16 rejects, takeoff fuel is summed
' from drop tanks in the first loadout. SetMapLocation derives a zoom and a map origin from the
' flight's extent, and the runway setters copy combo box choices into tblApt and tblFlight.
Imports System.Drawing.Drawing2D
Imports BMSUtils
Imports BMSUtils.Utilities

Partial Public Class cntDataCard
    Inherits System.Windows.Forms.UserControl

    Public Sub SelectNewFlight(ByVal ByButton As Boolean)

        'This function is called everytime we select a new flight
        'and sets up everything.

        fclsMain.blnSelectingFlight = True
        ' Precision is reset before any question, so a No answer, or no question at all, leaves
        ' the mission file steerpoints in use.
        Precision = False
        ClearDatacard()
        Dim strCslgndtc As String
        Dim blnCslgndtc As Boolean
        Dim objLoad As New clsLoadDTC
        Dim intErr As Integer

        ' The Boolean result is stored on cntDTC, and intErr is only forwarded to SetLoadError
        ' when that result is True.
        blnCslgndtc = objLoad.LoadCallsign(fclsMain.strCallsignFile, True, intErr)

        fclsMain.cntDTC.blnCallsignDtcLoaded = blnCslgndtc

        If fclsMain.cntDTC.blnCallsignDtcLoaded = True Then
            fclsMain.cntDTC.SetLoadError(intErr)
        End If

        ' When the mission file is absent, the mission cartridge is marked as not loaded and the
        ' three mission-to-callsign copy buttons are hidden.
        If IO.File.Exists(fclsMain.strMissionFile) Then
            fclsMain.cntDTC.GetTEFile(fclsMain.strMissionFile, False)
            fclsMain.cntDTC.blnMissionDtcLoaded = True
        Else
            fclsMain.cntDTC.blnMissionDtcLoaded = False
            fclsMain.cntDTC.btnCopyStptMtoC.Visible = False
            fclsMain.cntDTC.btnCopyLineMtoC.Visible = False
            fclsMain.cntDTC.btnCopyPptMtoC.Visible = False
        End If

        ' SelVeh must be set here, because SetLoadout (reached through SelectPilotSeat below)
        ' passes it to ReadAcRackGroup and to the loadout form.
        fclsMain.SelVeh = fclsMain.GetFlightVehId(fclsMain.SelFlightNr)

        ' The callsign is the callsign table name followed by the flight's callsign number, so a
        ' name "Viper" with number 1 gives "Viper1".
        strCslgndtc = fclsMain.CallsignTable(fclsMain.FlightTable(fclsMain.SelFlightNr).callsign_id).Name & _
            fclsMain.FlightTable(fclsMain.SelFlightNr).callsign_num

        strCallsign = strCslgndtc

        ' In a campaign the question is always asked; otherwise it is asked only when the mission
        ' cartridge was loaded. A Yes sets Precision, which is then passed to CreateFlightplan.
        If blnCampaign = True Then
            If MessageBox.Show("Did you save Precision STPT in the DTC for THIS flight in BMS?" & vbNewLine & _
                                    "(flight callsign: " & _
                                    strCslgndtc & ")" & vbNewLine & vbNewLine & _
                                    "DEFAULT ANSWER SHOULD BE: NO!" & vbNewLine & vbNewLine & _
                                    "If you answer YES, Precision STPT data from the DTC is used." & vbNewLine & _
                                    "If you answer NO, the STPT data from the mission file (.tac/.cam) is used." & vbNewLine & vbNewLine & _
                                    fclsMain.TeFile, _
                                    "Question", MessageBoxButtons.YesNo, _
                                    MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then _
                Precision = True

        Else
            If fclsMain.cntDTC.blnMissionDtcLoaded = True Then
                If MessageBox.Show("Did you save Precision STPT in the DTC for THIS flight in BMS?" & vbNewLine & _
                                    "(flight callsign: " & _
                                    strCslgndtc & ")" & vbNewLine & vbNewLine & _
                                    "If you are not sure, choose NO." & vbNewLine & vbNewLine & _
                                    "If you answer YES, the STPT data from the DTC is used." & vbNewLine & _
                                    "If you answer NO, the STPT data from the mission file (.tac/.cam) is used." & vbNewLine & vbNewLine & _
                                    fclsMain.TeFile, _
                                "Question", MessageBoxButtons.YesNo, _
                                MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then _
                                Precision = True
            End If
        End If

        Refresh()

        ' A failure in CreateFlightplan is reported but not rethrown, so every fill step below
        ' still runs on whatever plan state exists.
        Try
            CreateFlightplan(Precision)
        Catch ex As Exception
            MessageBox.Show("Failed to create flightplan.")
        End Try

        ' The steerpoint labels and the cartridge check run after the flight plan is built, so
        ' they see the new plan.
        fclsMain.cntDTC.FillLabelsSTPT()
        fclsMain.cntDTC.Check_DTC()

        FillPackages()
        FillAutoPackages()
        FillAutoFlight()
        FillDataCard()
        FillCommCardPackages()
        FillCommCard()
        FillBullseye()
        DepAirport()
        ArrAirport()
        AltnAirport()
        FillAptLabels()
        FillFlightplan()
        FillMissionBriefing()
        fclsMain.setPackageSelection()
        SetMapLocation()

        lblTime.Text = L.GetTimeDay(fclsMain.CampaignTable(0).CurrentTime)

        ' Each support lookup runs first, and its panel is filled only when the matching count on
        ' fclsMain is non-zero.
        fclsMain.Tankers()
        If fclsMain.TankerNr <> 0 Then FillTanker()
        fclsMain.Awacs()
        If fclsMain.AwacsNr <> 0 Then FillAwacs()
        fclsMain.JSTAR()
        If fclsMain.JstarNr <> 0 Then FillJSTAR()
        fclsMain.SAMsNew()

        ' Checking the lead button and then calling SelectPilotSeat rebuilds the flight plan and
        ' loadout for the lead seat. blnSelectingFlight stays True until this finishes.
        rbnLead.Checked = True
        SelectPilotSeat()
        fclsMain.blnSelectingFlight = False
        ' When the call comes from a button, the map is not redrawn here.
        If ByButton = False Then fclsMain.Draw(False)
        ' Radios are only set when MinorPart is at least 34 and Build is at least 18000; both
        ' conditions must hold.
        If fclsMain.MinorPart >= 34 And fclsMain.Build >= 18000 Then fclsMain.cntDTC.SetRadios()

    End Sub

    ''' <summary>
    ''' Runs the loadout form without leaving it on screen: it gets the shared tables, is made
    ''' invisible, and is then shown, closed and disposed in a row, with DoClose set first.
    ''' </summary>
    Private Sub SetLoadout()
        Dim LoadoutForm As New fclsLoadout

        LoadoutForm.Version = Me.blnVersion

        ' The loadout, aircraft count and rack data are passed only when a flight is selected and
        ' that flight has a loadout.
        If (fclsMain.SelFlightNr >= 0 AndAlso Not fclsMain.FlightTable Is Nothing) _
            AndAlso Not fclsMain.FlightTable(fclsMain.SelFlightNr).loadout Is Nothing Then

            LoadoutForm.Loadout = fclsMain.FlightTable(fclsMain.SelFlightNr).loadout
            ' This uses fclsMain.GetNrOfAc, not the private GetNrOfAc in this class.
            LoadoutForm.NrOfAc = fclsMain.GetNrOfAc(fclsMain.SelFlightNr)
            fclsMain.ReadAcRackGroup(fclsMain.SelVeh)
            LoadoutForm.AcRackGroup = fclsMain.AcRackGroup

            LoadoutForm.BmsRackDataTable = fclsMain.BmsRackDataTable

        End If

        LoadoutForm.classTableEntries = fclsMain.classTableEntries
        LoadoutForm.WeaponDataEntries = fclsMain.WeaponDataEntries
        LoadoutForm.WeaponListDataTable = fclsMain.WeaponListDataTable
        LoadoutForm.SimWeaponDataEntries = fclsMain.SimWeaponDataEntries
        LoadoutForm.VehicleDataEntries = fclsMain.VehicleDataEntries
        LoadoutForm.AcNr = fclsMain.SelVeh
        LoadoutForm.DoClose = True
        LoadoutForm.Visible = False
        LoadoutForm.PilotSeat = SelPilotSeat
        LoadoutForm.InitialFuel = fclsMain.FlightTable(fclsMain.SelFlightNr).fuel_initial
        LoadoutForm.FuelUsed = fclsMain.FlightTable(fclsMain.SelFlightNr).fuel_burnt
        LoadoutForm.Show()
        LoadoutForm.Close()
        LoadoutForm.Dispose()

        ' For other aircraft, the empty, internal fuel and maximum weights come from the
        ' VehicleDataEntries row found by the flight's vehicle name. Initial fuel is the first
        ' fuel_initial element. FuelNonF16 then adds drop tank fuel.
        If IsF16(fclsMain.GetFlightVehId(fclsMain.SelFlightNr)) = False Then
            Dim strVehicle As String
            Dim intActrIndex As Integer

            strVehicle = fclsMain.GetFlightVehName(fclsMain.GetFlightNr(fclsMain.FlightTable(fclsMain.SelFlightNr).id))
            intActrIndex = fclsMain.GetVCDIDfromName(strVehicle)

            fclsMain.cntPerformance.intEmpty = fclsMain.VehicleDataEntries(intActrIndex).EmptyWt
            fclsMain.cntPerformance.intIntFuel = fclsMain.VehicleDataEntries(intActrIndex).FuelWt
            fclsMain.cntPerformance.intInitialFuel = fclsMain.FlightTable(fclsMain.SelFlightNr).fuel_initial(0)
            fclsMain.cntPerformance.intFuelUsed = fclsMain.FlightTable(fclsMain.SelFlightNr).fuel_burnt
            fclsMain.cntPerformance.intMax = fclsMain.VehicleDataEntries(intActrIndex).MaxWt

            FuelNonF16()
        End If
    End Sub

    ''' <summary>
    ''' Maps the checked radio button to a seat; if none is checked, SelPilotSeat keeps its previous
    ''' value. The flight plan is rebuilt with the current Precision flag, and SetLoadout runs
    ''' before ProgramFlow so the performance control works from the new loadout data.
    ''' </summary>
    Private Sub SelectPilotSeat()
        If rbnLead.Checked = True Then
            SelPilotSeat = Seat.Lead
        ElseIf rbnWing.Checked = True Then
            SelPilotSeat = Seat.Wing
        ElseIf rbnElmLead.Checked = True Then
            SelPilotSeat = Seat.ElemLead
        ElseIf rbnElmWing.Checked = True Then
            SelPilotSeat = Seat.ElemWing
        End If
        Me.CreateFlightplan(Me.Precision)
        Me.FillFlightplan()
        Dim STR_ACRO As String

        STR_ACRO = fclsMain.GetFlightVehName(fclsMain.GetFlightNr(fclsMain.FlightTable(fclsMain.SelFlightNr).id))
        fclsMain.cntPerformance.intAC = fclsMain.GetVCDIDfromName(STR_ACRO)
        Me.SetLoadout()
        fclsMain.cntPerformance.ProgramFlow()
    End Sub

    ''' <summary>
    ''' Does nothing until fclsMain.blnLoaded is True. It asks its own simpler question and keeps
    ''' the answer in the local Precp, so the Precision field is left unchanged.
    ''' </summary>
    Public Sub SelectCallsign()
        If fclsMain.blnLoaded = True Then
            Dim Precp As Boolean
            Precp = False
            Me.Cursor = Cursors.WaitCursor
            'Clean up
            ClearAirports()
            ClearFlightplan()
            ClearTargets()
            ClearFuel()
            ClearFormation()

            If blnCampaign = True Then
                If MessageBox.Show("Did you save the DTC for this flight in BMS?", "Question", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then _
                                Precp = True
            End If

            DepAirport()
            ArrAirport()
            AltnAirport()
            ' SelFltInPack is 1-based, so flight 2 reads tblFlight(1). Stored runway indices are
            ' restored only into combos that have items, and the Set routines below write them
            ' back.
            If cboDepRWY.Items.Count > 0 Then cboDepRWY.SelectedIndex = tblFlight(SelFltInPack - 1).DepRwy
            If cboArrRWY.Items.Count > 0 Then cboArrRWY.SelectedIndex = tblFlight(SelFltInPack - 1).ArrRwy
            If cboAltnRWY.Items.Count > 0 Then cboAltnRWY.SelectedIndex = tblFlight(SelFltInPack - 1).AltnRwy
            SetDepApt()
            SetArrApt()
            SetAltnApt()
            ' The runway combos are hidden right after their values are applied.
            HideRwySel()

            FillAptLabels()

            Try
                CreateFlightplan(Precp)
            Catch ex As Exception
                MessageBox.Show("Failed to create flightplan.")
            End Try

            Dim strtype As String

            ' The aircraft type comes from the label of the checked callsign button. Labels longer
            ' than four characters lose their first character and are trimmed, so " F-16C" becomes
            ' "F-16C"; shorter labels are used as they are.
            If rbnCallsign1.Checked Then

                strtype = lblAC1.Text
                If strtype.Length > 4 Then
                    strtype = Mid(strtype, 2, strtype.Length - 1)
                    strtype = Trim(strtype)
                End If

                fclsMain.cntPerformance.cboType.SelectedItem = strtype
            End If

            If rbnCallsign2.Checked Then

                strtype = lblAC2.Text
                If strtype.Length > 4 Then
                    strtype = Mid(strtype, 2, strtype.Length - 1)
                    strtype = Trim(strtype)
                End If
                fclsMain.cntPerformance.cboType.SelectedItem = strtype
            End If

            If rbnCallsign3.Checked Then

                strtype = lblAC3.Text
                If strtype.Length > 4 Then
                    strtype = Mid(strtype, 2, strtype.Length - 1)
                    strtype = Trim(strtype)
                End If

                fclsMain.cntPerformance.cboType.SelectedItem = strtype
            End If

            If rbnCallsign4.Checked Then

                strtype = lblAC4.Text
                If strtype.Length > 4 Then
                    strtype = Mid(strtype, 2, strtype.Length - 1)
                    strtype = Trim(strtype)
                End If

                fclsMain.cntPerformance.cboType.SelectedItem = strtype
            End If

            If rbnCallsign5.Checked Then

                strtype = lblAC5.Text
                If strtype.Length > 4 Then
                    strtype = Mid(strtype, 2, strtype.Length - 1)
                    strtype = Trim(strtype)
                End If

                fclsMain.cntPerformance.cboType.SelectedItem = strtype
            End If

            ' The type selected above must be in place before TypeChange runs.
            fclsMain.cntDTC.FillLabelsSTPT()
            fclsMain.cntPerformance.TypeChange()

            fclsMain.SelVeh = fclsMain.GetFlightVehId(fclsMain.SelFlightNr)

            ' Unlike SetLoadout, this leaves initial and burnt fuel untouched. It also turns the
            ' loadout button off for aircraft that IsF16 rejects and on for those it accepts.
            If IsF16(fclsMain.GetFlightVehId(fclsMain.SelFlightNr)) = False Then
                Dim strVehicle As String
                Dim intActrIndex As Integer

                strVehicle = fclsMain.GetFlightVehName(fclsMain.GetFlightNr(fclsMain.FlightTable(fclsMain.SelFlightNr).id))
                intActrIndex = fclsMain.GetVCDIDfromName(strVehicle)

                fclsMain.cntPerformance.intEmpty = fclsMain.VehicleDataEntries(intActrIndex).EmptyWt
                fclsMain.cntPerformance.intIntFuel = fclsMain.VehicleDataEntries(intActrIndex).FuelWt
                fclsMain.cntPerformance.intMax = fclsMain.VehicleDataEntries(intActrIndex).MaxWt

                FuelNonF16()
                fclsMain.cntPerformance.btnLoadout.Enabled = False
            Else
                fclsMain.cntPerformance.btnLoadout.Enabled = True
            End If

            FillPackages()
            FillDataCard()
            FillCommCard()
            FillFlightplan()
            SetMapLocation()
            Me.Cursor = Cursors.Arrow
            CheckForBackUpDatacard()
            fclsMain.setPackageSelection()
            SetMapLocation()

            lblTime.Text = L.GetTimeDay(fclsMain.CampaignTable(0).CurrentTime)
            fclsMain.Tankers()
            If fclsMain.TankerNr <> 0 Then FillTanker()
            fclsMain.Awacs()
            If fclsMain.AwacsNr <> 0 Then FillAwacs()
            fclsMain.JSTAR()
            If fclsMain.JstarNr <> 0 Then FillJSTAR()
            fclsMain.SAMsNew()
            fclsMain.Draw(False)
        End If
    End Sub
    ''' <summary>
    ''' Counts aircraft from the highest non-zero plane_stats slot: slot 3 gives 4, else slot 2
    ''' gives 3, else slot 1 gives 2, otherwise 1. Lower slots are not checked once a higher one is
    ''' set, so stats {1,1,0,0} give 2. FltNr -1 returns 4.
    ''' </summary>
    Private Function GetNrOfAc(ByVal FltNr As Integer) As Integer
        'Finds out if it is a four, three, two or single shipper.

        If FltNr = -1 Then
            GetNrOfAc = 4
            Exit Function
        End If

        If fclsMain.FlightTable(FltNr).plane_stats(3) <> 0 Then
            GetNrOfAc = 4
            Exit Function
        End If

        If fclsMain.FlightTable(FltNr).plane_stats(2) <> 0 Then
            GetNrOfAc = 3
            Exit Function
        End If

        If fclsMain.FlightTable(FltNr).plane_stats(1) <> 0 Then
            GetNrOfAc = 2
            Exit Function
        End If

        GetNrOfAc = 1

    End Function
    Private Sub FuelNonF16()
        'This adds the fuel from a drop tank for aircraft other then F-16

        Dim ClassID As Integer
        Dim WdIndex As Integer
        Dim IntFuel As Integer
        Dim WCount As Integer
        Dim ExtFuel As Integer = 0
        Dim TakeoffFuel As Integer = 0

        IntFuel = fclsMain.cntPerformance.intIntFuel

        ' The guard only checks that FlightTable is non-empty; SelFlightNr must still index an
        ' entry whose loadout(0) exists.
        If fclsMain.FlightTable.Length > 0 Then
            For i As Integer = 0 To fclsMain.FlightTable(fclsMain.SelFlightNr).loadout(0).WeaponID.Length - 1
                'Search for item
                ClassID = fclsMain.FlightTable(fclsMain.SelFlightNr).loadout(0).WeaponID(i)
                WCount = fclsMain.FlightTable(fclsMain.SelFlightNr).loadout(0).WeaponCount(i)
                ' WeaponDataEntries is indexed by the weapon id, and its Index field then selects
                ' the classTableEntries row that is tested.
                WdIndex = fclsMain.WeaponDataEntries(ClassID).Index
                ' Only items whose classInfo_(2) is 4 add their Strength times their count to the external fuel.
                ' Only loadout(0) is read.
                If fclsMain.classTableEntries(WdIndex).vuClassData.classInfo_(2) = 4 Then
                    ExtFuel = ExtFuel + (fclsMain.WeaponDataEntries(ClassID).Strength * WCount)
                End If
            Next
        End If

        ' For example, 7000 internal plus two items of Strength 2000 gives 4000 external and 11000
        ' takeoff fuel. Both values are stored on cntPerformance before FillFuel runs.
        TakeoffFuel = IntFuel + ExtFuel
        fclsMain.cntPerformance.intTakeoffFuel = TakeoffFuel
        fclsMain.cntPerformance.intExtFuel = ExtFuel

        FillFuel()
    End Sub

    Public Sub SetMapLocation()
        'Set the location of the map on selection of a package.

        Dim Phyc As New clsPhyconst
        ' The map bitmap width sets how many map units fit on screen at a given zoom.
        Dim Imgsw As Integer = fclsMain.bitThrMap.Width
        Dim P1 As Point
        Dim P2 As Point
        Dim Pnew As Point
        Dim LocalC As PointF = fclsMain.FltplanCenter
        Dim MC As PointF
        Dim dx As Integer
        Dim dy As Integer
        Dim vx As Double
        Dim vy As Double
        Dim MapScale As Integer

        ' MapScale is 1 for the large theatre and 2 otherwise.
        If fclsMain.blnLargeThr = True Then
            MapScale = 1
        Else
            MapScale = 2
        End If

        ' Converts the flight plan centre from feet to map units and flips Y against GameWorldH.
        ' MapScale doubles the scale when the theatre is not the large one.
        MC.X = (LocalC.X * MapScale) / Phyc.KM_TO_FT
        MC.Y = fclsMain.GameWorldH - (LocalC.Y * MapScale) / Phyc.KM_TO_FT

        'Use real Global Center
        P1 = fclsMain.FindFlightPoints(fclsMain.SelFlightNr, True)
        P2 = fclsMain.FindFlightPoints(fclsMain.SelFlightNr, False)


        ' The zoom follows the larger span: the world size on that axis divided by the span, less
        ' 0.8 when the span is 1024 or less. With GameWorldW 4096, dx 2048 gives 2, and dx 512
        ' gives 8 - 0.8 = 7.2.
        dx = Math.Abs(P1.X - P2.X)
        dy = Math.Abs(P1.Y - P2.Y)

        If dx > dy Then
            If dx > 1024 Then
                vx = fclsMain.GameWorldW / dx
            Else
                vx = (fclsMain.GameWorldW / dx) - 0.8F
            End If

        Else
            If dy > 1024 Then
                vx = fclsMain.GameWorldH / dy
            Else
                vx = (fclsMain.GameWorldH / dy) - 0.8F
            End If

        End If

        ' The zoom is clamped: below 1 becomes 1, above 4 up to 6 drops by 1, and above 6 becomes
        ' 6. So 7.2 becomes 6, 5 becomes 4 and 3 stays 3.
        If vx < 1 Then
            vx = 1
        ElseIf vx > 4 And vx <= 6 Then
            vx = vx - 1
        ElseIf vx > 6 Then
            vx = 6
        End If

        fclsMain.MapZoom = vx

        ' Only the local value is reduced, so a zoom of 1.5 becomes 1.3 for the extent below while
        ' MapZoom keeps 1.5.
        If vx < 2 Then vx = vx - 0.2F

        ' With the large map, the centre coordinates are doubled to match that map's scale.
        If fclsMain.blnLargeMap = True Then
            MC.X *= 2.0F
            MC.Y *= 2.0F
        End If

        ' vy must be computed before vx is overwritten, since both use the zoom held in vx and the
        ' bitmap width. With width 1024 and zoom 2, each half-extent is 256, so centre (1000, 800)
        ' gives origin (744, 544), clamped at zero.
        vy = (Imgsw / vx) / 2
        vx = (Imgsw / vx) / 2

        Pnew.X = Math.Max(0, MC.X - vx)
        Pnew.Y = Math.Max(0, MC.Y - vy)

        fclsMain.MapPoint = Pnew

        FillMap()
    End Sub

    Private Sub CheckForBackUpDatacard()
        'This file checks if there is a backup datacard in a package.

        Dim strDir As String
        Dim DataCardINI As String

        ' The folder paths are stored in MissionDir, PackageDir and FlightDir. Mission M, package
        ' P and callsign label C give ProgramPath\DataCards\M\P\C, with C.bdc and M.ini inside.
        MissionDir = fclsMain.ProgramPath & "\DataCards\" & strMission
        PackageDir = MissionDir & "\" & fclsMain.SelPackageName
        FlightDir = PackageDir & "\" & lblCallsign1.Text

        strDir = FlightDir & "\" & lblCallsign1.Text & ".bdc"
        DataCardINI = FlightDir & "\" & strMission & ".ini"
        If IO.File.Exists(DataCardINI) = False Then
        End If
    End Sub
    ''' <summary>
    ''' Labels are refreshed here only when the performance runway combo already matches; otherwise
    ''' its index is set to the departure choice.
    ''' </summary>
    Private Sub SetDepApt()
        'Set the ATC frequency and RWY id

        If fclsMain.cntPerformance.cboRWY.SelectedIndex = cboDepRWY.SelectedIndex Then
            FillAptLabels()
        Else
            fclsMain.cntPerformance.cboRWY.SelectedIndex = cboDepRWY.SelectedIndex
        End If

        ' The choice is written to the tblFlight entry at SelFltInPack - 1 only when tblFlight
        ' exists and strSelFlight is positive.
        If Not IsNothing(tblFlight) AndAlso Not strSelFlight <= 0 Then
            tblFlight(SelFltInPack - 1).DepRwy = cboDepRWY.SelectedIndex
        End If

    End Sub

    ''' <summary>
    ''' tblApt(1) receives the arrival runway text. Only indices 0 to 3 have an ILS value, so index
    ''' -1 or one above 3 leaves tblApt(1).ILS unchanged.
    ''' </summary>
    Private Sub SetArrApt()
        'Set the ATC frequency and RWY id

        tblApt(1).RWY = cboArrRWY.Text
        Select Case cboArrRWY.SelectedIndex
            Case 0
                tblApt(1).ILS = ArrILS1
            Case 1
                tblApt(1).ILS = ArrILS2
            Case 2
                tblApt(1).ILS = ArrILS3
            Case 3
                tblApt(1).ILS = ArrILS4
        End Select

        If Not IsNothing(tblFlight) AndAlso Not strSelFlight <= 0 Then
            tblFlight(SelFltInPack - 1).ArrRwy = cboArrRWY.SelectedIndex
        End If

        FillAptLabels()
    End Sub

    ''' <summary>
    ''' Same as SetArrApt, but for tblApt(2), the alternate ILS values and the AltnRwy field.
    ''' </summary>
    Private Sub SetAltnApt()
        'Set the ATC frequency and RWY id

        tblApt(2).RWY = cboAltnRWY.Text
        Select Case cboAltnRWY.SelectedIndex
            Case 0
                tblApt(2).ILS = AltnILS1
            Case 1
                tblApt(2).ILS = AltnILS2
            Case 2
                tblApt(2).ILS = AltnILS3
            Case 3
                tblApt(2).ILS = AltnILS4
        End Select

        If Not IsNothing(tblFlight) AndAlso Not strSelFlight <= 0 Then
            tblFlight(SelFltInPack - 1).AltnRwy = cboAltnRWY.SelectedIndex
        End If

        FillAptLabels()
    End Sub
    Private Sub HideRwySel()
        'Hide the combo boxes for runway, update will show them again.

        cboDepRWY.Visible = False
        cboArrRWY.Visible = False
        cboAltnRWY.Visible = False

    End Sub

    ''' <summary>
    ''' After the modal dialog returns OK, strNames(1) to strNames(4) go into the tblFlight entry at
    ''' SelFltInPack - 1 for values 1 to 5; any other value writes entry 0. The same names are shown
    ''' on the four labels, and any other result changes nothing.
    ''' </summary>
    Private Sub Names()
        'Sets the names of the crew of each flight.

        Dim fnm As New fclsNames

        fnm.ShowDialog()

        If fnm.DialogResult = Windows.Forms.DialogResult.OK Then

            If SelFltInPack = 1 Then
                tblFlight(0).Lead_Name = strNames(1)
                tblFlight(0).Wing1_Name = strNames(2)
                tblFlight(0).Elem_Name = strNames(3)
                tblFlight(0).Wing4_Name = strNames(4)
            ElseIf SelFltInPack = 2 Then
                tblFlight(1).Lead_Name = strNames(1)
                tblFlight(1).Wing1_Name = strNames(2)
                tblFlight(1).Elem_Name = strNames(3)
                tblFlight(1).Wing4_Name = strNames(4)
            ElseIf SelFltInPack = 3 Then
                tblFlight(2).Lead_Name = strNames(1)
                tblFlight(2).Wing1_Name = strNames(2)
                tblFlight(2).Elem_Name = strNames(3)
                tblFlight(2).Wing4_Name = strNames(4)
            ElseIf SelFltInPack = 4 Then
                tblFlight(3).Lead_Name = strNames(1)
                tblFlight(3).Wing1_Name = strNames(2)
                tblFlight(3).Elem_Name = strNames(3)
                tblFlight(3).Wing4_Name = strNames(4)
            ElseIf SelFltInPack = 5 Then
                tblFlight(4).Lead_Name = strNames(1)
                tblFlight(4).Wing1_Name = strNames(2)
                tblFlight(4).Elem_Name = strNames(3)
                tblFlight(4).Wing4_Name = strNames(4)
            Else
                tblFlight(0).Lead_Name = strNames(1)
                tblFlight(0).Wing1_Name = strNames(2)
                tblFlight(0).Elem_Name = strNames(3)
                tblFlight(0).Wing4_Name = strNames(4)
            End If

            lblLead.Text = strNames(1)
            lblWing1.Text = strNames(2)
            lblElement.Text = strNames(3)
            lblWing4.Text = strNames(4)

        End If

    End Sub
End Class
