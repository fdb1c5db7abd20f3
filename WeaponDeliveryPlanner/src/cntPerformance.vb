''' <summary>
''' Performance page: take-off, climb and cruise figures from the engine tables (clsPW200, clsPW220)
''' for the selected airport, runway, weather, aircraft type and loadout. clsAircraftData fills the
''' aircraft fields and labels; fclsLoadout hands back the loadout weight, drag and fuel.
''' </summary>
Public Class cntPerformance

#Region "Variables"
    Private L As New CampLib

    Public intAC As Integer             'Vehicle data index of the selected type
    Public intEmpty As Integer          'Empty weight
    Public intIntFuel As Integer        'Internal fuel
    Public intExtFuel As Integer        'External fuel
    Public intMax As Integer            'Max weight
    Public intLoadout As Integer        'Weight of the stores
    Public intDrag As Integer           'Drag index
    Public intTakeoffFuel As Integer
    Public intBlockFuel As Integer
    Public intInitialFuel As Integer
    Public intFuelUsed As Integer
    Public intEngDry As Integer
    Public intEngMax As Integer
    Public intHardpoint(9) As Integer
    Public CurrentEngine As Integer
    Public blnOverweight As Boolean
    Public blnRefusal As Boolean

    Private intGross As Integer
    Private intAptRow As Integer
    Private intElevation As Integer
    Private intRwyLength As Integer
    Private sngRwyHdg As Single
    Private dblQnhInch As Double = 29.92
#End Region

#Region "Airport"
    ''' <summary>
    ''' Loads the airport into lblAPT_VAL and its four runways into cboRWY and the data card's
    ''' cboDepRWY (index = runway index).
    ''' Rwy "0" takes the first runway, any other value the runway of that number.
    ''' </summary>
    Public Sub Database(ByVal AptID As Integer, ByVal Rwy As String)
        If fclsMain.blnAirports = False Then Exit Sub
        intAptRow = fclsMain.GetAirportRow(AptID)
        lblAPT_VAL.Text = L.FixName(fclsMain.AirportTable(intAptRow).name) & ""
        intElevation = fclsMain.AirportTable(intAptRow).z
        lblElev_Val.Text = CStr(intElevation) & " ft"

        Dim Sel As Integer = 0
        cboRWY.Items.Clear()
        fclsMain.cntDataCard.cboDepRWY.Items.Clear()
        For r As Integer = 0 To 3
            Dim strNr As String = L.FixName(fclsMain.AirportTable(intAptRow).runway(r).nr) & ""
            cboRWY.Items.Add(strNr)
            fclsMain.cntDataCard.cboDepRWY.Items.Add(strNr)
            If strNr = Rwy Then Sel = r
        Next
        cboRWY.SelectedIndex = Sel
        fclsMain.cntDataCard.cboDepRWY.SelectedIndex = Sel
    End Sub

    Private Sub cboRWY_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboRWY.SelectedIndexChanged
        If cboRWY.SelectedIndex = -1 Then Exit Sub
        intRwyLength = fclsMain.AirportTable(intAptRow).runway(cboRWY.SelectedIndex).toda
        sngRwyHdg = fclsMain.AirportTable(intAptRow).runway(cboRWY.SelectedIndex).coarse
        lblRwyLength_Val.Text = CStr(intRwyLength) & " ft"
        lblRwyHdg_Val.Text = CStr(Math.Round(sngRwyHdg, 0))
        ProgramFlow()
    End Sub

    ''' <summary>
    ''' An airport that does not belong to the selected theater is replaced by the theater's airport.
    ''' </summary>
    Public Sub CheckAptInThr()
        If lblAPT_VAL.Text <> "" AndAlso fclsMain.GetAirportID(lblAPT_VAL.Text, fclsMain.ThrDatabaseName) = -1 Then
            Database(fclsMain.intAirportID, "0")
        End If
    End Sub

    ''' <summary>
    ''' txtQNH_Hpa (hPa) into the inHg used for the pressure altitude; an empty or non-numeric field
    ''' gives standard pressure.
    ''' </summary>
    Public Sub QnhHpa()
        Dim Meteo As New clsMeteo
        If IsNumeric(txtQNH_Hpa.Text) Then
            dblQnhInch = Meteo.Inch(CInt(txtQNH_Hpa.Text))
        Else
            dblQnhInch = 29.92
        End If
        lblQNH_Inch_Val.Text = Format(dblQnhInch, "0.00")
    End Sub
#End Region

#Region "Aircraft, fuel and weights"
    ''' <summary>
    ''' Aircraft data of cboType: engine, thrust, weights and the selected vehicle (fclsMain.SelVeh).
    ''' </summary>
    Public Sub TypeChange()
        Dim AcData As New clsAircraftData
        AcData.Aircraft(cboType.Text)
        Weights()
    End Sub

    ''' <summary>
    ''' Take-off fuel is internal plus external fuel; block fuel adds the taxi fuel.
    ''' </summary>
    Public Sub SetFuel()
        intTakeoffFuel = intIntFuel + intExtFuel
        intBlockFuel = intTakeoffFuel + CInt(numTaxiFuel.Value)
        lblFuel_val.Text = CStr(intTakeoffFuel)
        lblBlockFuel_Val.Text = CStr(intBlockFuel)
    End Sub

    Public Sub Weights()
        intGross = intEmpty + intLoadout + intTakeoffFuel
        blnOverweight = intMax > 0 AndAlso intGross > intMax
        lblGross_Val.Text = CStr(intGross)
        If blnOverweight Then
            lblGross_Val.ForeColor = Color.Red
        Else
            lblGross_Val.ForeColor = Color.Black
        End If
        lblDrag_Val.Text = CStr(intDrag)
    End Sub

    ''' <summary>
    ''' Shows the loadout weight and drag that fclsLoadout handed back and recalculates.
    ''' </summary>
    Public Sub FillLoadoutDrag()
        lblLoadout_Val.Text = CStr(intLoadout)
        lblDrag_Val.Text = CStr(intDrag)
        ProgramFlow()
    End Sub

    ''' <summary>
    ''' Engine table for CurrentEngine. Only the F100-PW-200 and F100-PW-220 have tables; every other
    ''' engine (F110-GE-100, F110-GE-129, F100-PW-229) uses the default performance data, PW200.
    ''' </summary>
    Private Function EngineTable() As Object
        If CurrentEngine = 220 Then Return New clsPW220
        Return New clsPW200
    End Function
#End Region

#Region "Calculation"
    ''' <summary>
    ''' Take-off, climb and cruise figures for the current inputs; also fills the data card's
    ''' take-off spec, refusal speed and SOLDERA climb schedule.
    ''' </summary>
    Public Sub ProgramFlow()
        SetFuel()
        Weights()

        Dim Eng As Object = EngineTable()
        Dim Meteo As New clsMeteo
        Dim Temp As Integer = CInt(Val(txtTemp.Text))
        Dim Pitch As Integer = CInt(Val(cboPitch.Text))
        Dim AB As Boolean = (cboPower.Text = "Full AB")
        Dim PressAlt As Integer = Meteo(intElevation, dblQnhInch)
        Dim ISADev As Integer = Meteo.IsaDev(intElevation, Temp)
        Dim Headwind As Double = Math.Cos((Val(txtWindDir.Text) - sngRwyHdg) * Math.PI / 180) * Val(txtWindSpd.Text)
        lblPressAlt_Val.Text = CStr(PressAlt) & " ft"
        lblHeadwind_Val.Text = CStr(Math.Round(Headwind, 0)) & " kt"

        'Take-off
        Dim TOFactor As Double = Eng.TakeoffFactor(CDec(PressAlt), CDec(Temp), 1)
        Dim TOSpeed As Double = Eng.TakeOffSpeed(intGross, Pitch)
        Dim Rotate As Double = Eng.RotationSpeed(CInt(TOSpeed), AB)
        Dim Refusal As Double = Eng.RefusalSpeed(AB, TOFactor, intGross, intRwyLength, Headwind)
        blnRefusal = Refusal < TOSpeed
        lblTOFactor_Val.Text = Format(TOFactor, "0.00")
        lblTakeoff_Val.Text = CStr(Math.Round(TOSpeed, 0))
        lblRotate_Val.Text = CStr(Rotate)
        lblRefusal_Val.Text = CStr(Math.Round(Refusal, 0))
        If blnRefusal Then
            lblRefusal_Val.ForeColor = Color.Red
        Else
            lblRefusal_Val.ForeColor = Color.Black
        End If

        'Climb to cruise altitude and cruise
        Dim Cruise As Integer = CInt(Val(txtCruiseAlt.Text))
        Dim MilIdx As Double = Eng.SolderaClimbIndex(intGross, Cruise)
        Dim ABIdx As Double = Eng.ABClimbIndex(intGross, Cruise)
        lblClimbSoldera_Val.Text = Eng.ClimbScheduleSOLDERA(intDrag)
        lblClimbAB_Val.Text = Eng.ClimbScheduleAB(intDrag)
        lblClimbDist_Val.Text = CStr(Math.Round(Eng.SolderaClimbDistance(MilIdx, intDrag, ISADev), 0)) & " / " & CStr(Math.Round(Eng.ABClimbDistance(ABIdx, intDrag, ISADev), 0)) & " nm"
        lblClimbTime_Val.Text = CStr(Math.Round(Eng.SolderaClimbTime(MilIdx, intDrag, ISADev), 1)) & " / " & CStr(Math.Round(Eng.ABClimbTime(ABIdx, intDrag, ISADev), 1)) & " min"
        lblClimbFuel_Val.Text = CStr(Eng.SolderaFuelUsed(Eng.SolderaFuelIndex(intGross, Cruise), intDrag, ISADev)) & " / " & CStr(Eng.ABFuelUsed(Eng.ABFuelIndex(intGross, Cruise), intDrag, ISADev)) & " lbs"
        lblCeiling_Val.Text = CStr(Eng.CruiseCeiling(intGross, intDrag)) & " ft"
        lblOptAlt_Val.Text = CStr(Math.Round(Eng.OptCruise(intDrag, intGross), 0)) & " ft"
        lblOptMach_Val.Text = Format(Eng.GetOptMach(intDrag), "0.00")

        fclsMain.cntDataCard.lblTOSpec.Text = CStr(Pitch) & If(AB, " / AB", " / SOLDERA")
        fclsMain.cntDataCard.lblRefusal.Text = lblRefusal_Val.Text
        fclsMain.cntDataCard.lblSolderaClimb.Text = lblClimbSoldera_Val.Text
    End Sub

    ''' <summary>
    ''' Turn radius for the turn g and CAS at the cruise altitude.
    ''' </summary>
    Public Sub ProgramflowTurn()
        lblTurnRadius_Val.Text = CStr(Math.Round(TurnRadius(numTurnG.Value, TAS(Val(txtTurnCAS.Text), Val(txtCruiseAlt.Text))), 0))
    End Sub

    ''' <summary>
    ''' Standard atmosphere density ratio at an altitude in ft.
    ''' </summary>
    Private Function DensityRatio(ByVal Alt As Double) As Double
        If Alt <= 36089 Then Return (1 - 0.0000068756 * Alt) ^ 4.2559
        Return 0.2971 * Math.Exp(-(Alt - 36089) / 20806)
    End Function

    Public Function TAS(ByVal CAS As Double, ByVal Alt As Double) As Double
        Return CAS / Math.Sqrt(DensityRatio(Alt))
    End Function

    Public Function IngressTAS(ByVal CAS As Double, ByVal Alt As Double) As Double
        Return TAS(CAS, Alt)
    End Function

    Public Function TasToIas(ByVal TAS As Double, ByVal Alt As Double) As Double
        Return TAS * Math.Sqrt(DensityRatio(Alt))
    End Function

    ''' <summary>
    ''' Mach number of a TAS (kt) at an altitude in ft (standard atmosphere speed of sound).
    ''' </summary>
    Public Function TasToMach(ByVal TAS As Double, ByVal Alt As Double) As Double
        Dim TempK As Double = Math.Max(288.15 - 0.0019812 * Alt, 216.65)
        Return TAS / (661.47 * Math.Sqrt(TempK / 288.15))
    End Function

    ''' <summary>
    ''' Turn radius in ft for a load factor G and a TAS in kt.
    ''' </summary>
    Public Function TurnRadius(ByVal G As Double, ByVal TAS As Double) As Double
        Return ((TAS * 1.69) ^ 2) / (G * 32.2)
    End Function
#End Region

#Region "Setup"
    Public Sub FillCombobox()
        cboType.Items.Clear()
        If Not fclsMain.VehicleDataEntries Is Nothing Then
            For i As Integer = 0 To fclsMain.VehicleDataEntries.Length - 1
                Dim strName As String = L.FixName(fclsMain.VehicleDataEntries(i).Name) & ""
                If InStr(strName, "F-16") <> 0 AndAlso Not cboType.Items.Contains(strName) Then cboType.Items.Add(strName)
            Next
        End If
        cboPitch.Items.Clear()
        For p As Integer = 8 To 13
            cboPitch.Items.Add(CStr(p))
        Next
        cboPitch.SelectedItem = "10"
        ' Same order as cntDataCard.cboAB, which copies the power by index.
        cboPower.Items.Clear()
        cboPower.Items.Add("Full AB")
        cboPower.Items.Add("SOLDERA")
        cboPower.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Restores the [Performance] section of Setup.ini (written by fclsMain when closing).
    ''' </summary>
    Public Sub Setup()
        Dim strIniFile As String = fclsMain.ProgramPath & "\Setup.ini"
        If Not IO.File.Exists(strIniFile) Then Exit Sub
        Dim INI As New clsIni
        Dim strValue As String

        strValue = INI.INIRead(strIniFile, "Performance", "Apt")
        If strValue <> "" AndAlso fclsMain.GetAirportID(strValue, fclsMain.ThrDatabaseName) <> -1 Then
            Database(fclsMain.GetAirportID(strValue, fclsMain.ThrDatabaseName), INI.INIRead(strIniFile, "Performance", "Rwy"))
        End If
        strValue = INI.INIRead(strIniFile, "Performance", "Temp")
        If strValue <> "" Then txtTemp.Text = strValue
        strValue = INI.INIRead(strIniFile, "Performance", "Type")
        If IsNumeric(strValue) AndAlso CInt(strValue) < cboType.Items.Count Then cboType.SelectedIndex = CInt(strValue)
        strValue = INI.INIRead(strIniFile, "Performance", "Pitch")
        If cboPitch.Items.Contains(strValue) Then cboPitch.SelectedItem = strValue
        strValue = INI.INIRead(strIniFile, "Performance", "Power")
        If IsNumeric(strValue) AndAlso CInt(strValue) < cboPower.Items.Count Then cboPower.SelectedIndex = CInt(strValue)
        strValue = INI.INIRead(strIniFile, "Performance", "TaxiFuel")
        If IsNumeric(strValue) AndAlso CDec(strValue) >= numTaxiFuel.Minimum AndAlso CDec(strValue) <= numTaxiFuel.Maximum Then numTaxiFuel.Value = CDec(strValue)
        strValue = INI.INIRead(strIniFile, "Performance", "CruiseAlt")
        If strValue <> "" Then txtCruiseAlt.Text = strValue
    End Sub
#End Region

#Region "Events"
    Private Sub cboType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboType.SelectedIndexChanged
        TypeChange()
        ProgramFlow()
    End Sub

    Private Sub Inputs_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPitch.SelectedIndexChanged, cboPower.SelectedIndexChanged, txtTemp.Leave, txtWindDir.Leave, txtWindSpd.Leave, txtCruiseAlt.Leave
        ProgramFlow()
        ProgramflowTurn()
    End Sub

    Private Sub txtQNH_Hpa_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQNH_Hpa.Leave
        QnhHpa()
        ProgramFlow()
    End Sub

    Private Sub numTaxiFuel_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numTaxiFuel.ValueChanged
        SetFuel()
    End Sub

    Private Sub Turn_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles numTurnG.ValueChanged, txtTurnCAS.Leave
        ProgramflowTurn()
    End Sub

    ''' <summary>
    ''' Opens the loadout editor the same way the data card's callsign buttons do.
    ''' </summary>
    Private Sub btnLoadout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLoadout.Click
        Dim f As New fclsLoadout

        f.Version = fclsMain.blnVersion
        If fclsMain.SelFlightNr >= 0 Then
            If Not fclsMain.FlightTable Is Nothing Then
                If Not fclsMain.FlightTable(fclsMain.SelFlightNr).loadout Is Nothing Then
                    f.Loadout = fclsMain.FlightTable(fclsMain.SelFlightNr).loadout
                    f.NrOfAc = fclsMain.GetNrOfAc(fclsMain.SelFlightNr)
                    fclsMain.ReadAcRackGroup(fclsMain.SelVeh)
                    f.AcRackGroup = fclsMain.AcRackGroup
                    f.BmsRackDataTable = fclsMain.BmsRackDataTable
                End If
            End If
        End If
        f.classTableEntries = fclsMain.classTableEntries
        f.WeaponDataEntries = fclsMain.WeaponDataEntries
        f.WeaponListDataTable = fclsMain.WeaponListDataTable
        f.SimWeaponDataEntries = fclsMain.SimWeaponDataEntries
        f.VehicleDataEntries = fclsMain.VehicleDataEntries
        f.AcNr = fclsMain.SelVeh
        f.ShowDialog()
        f.Dispose()
    End Sub
#End Region

End Class
