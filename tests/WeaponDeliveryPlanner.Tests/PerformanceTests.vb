Imports Xunit
Imports WeaponDeliveryPlanner
Imports dbwdp

''' <summary>
''' Performance page (cntPerformance on the main form) against the engine tables, the loadout
''' hand-back, the airport chart name and the [Performance] section of Setup.ini.
''' </summary>
<Collection("MainForm")>
Public Class PerformanceTests

    ' Read on every use: My.Forms keeps one default form per thread, and the program's code uses the
    ' one of the thread running the test.
    Private ReadOnly Property Main As fclsMain
        Get
            Return WeaponDeliveryPlanner.My.MyProject.Forms.fclsMain
        End Get
    End Property

    Private ReadOnly Property Perf As cntPerformance
        Get
            Return Main.cntPerformance
        End Get
    End Property

    ''' <summary>
    ''' One airport, elevation 500 ft, runway 09 of RwyLength ft heading 90.
    ''' </summary>
    Private Sub SetAirport(ByVal RwyLength As Short)
        Dim apt As New DatabaseStructs.Airport
        apt.id = 7
        apt.name = "Testfield".PadRight(40, ChrW(0)).ToCharArray
        apt.z = 500
        ReDim apt.runway(3)
        For r As Integer = 0 To 3
            apt.runway(r).nr = If(r = 0, "09", If(r = 1, "27", "")).PadRight(3, ChrW(0)).ToCharArray
            apt.runway(r).coarse = If(r = 0, 90, 270)
            apt.runway(r).toda = RwyLength
        Next
        Main.AirportTable = New DatabaseStructs.Airport() {apt}
        Main.numAirports = 1
        Main.blnAirports = True
        Perf.FillCombobox()
        Perf.Database(7, "09")
    End Sub

    ''' <summary>
    ''' Clean aircraft of 19900 lb empty with 7162 lb fuel, 15 °C, 10 kt straight down the runway,
    ''' standard QNH, pitch 10 and full afterburner.
    ''' </summary>
    Private Sub SetAircraft(ByVal Engine As Integer, ByVal Empty As Integer, ByVal Max As Integer)
        Perf.CurrentEngine = Engine
        Perf.intEmpty = Empty
        Perf.intIntFuel = 7162
        Perf.intExtFuel = 0
        Perf.intLoadout = 0
        Perf.intDrag = 0
        Perf.intMax = Max
        Perf.numTaxiFuel.Value = 0
        Perf.txtTemp.Text = "15"
        Perf.txtWindDir.Text = "90"
        Perf.txtWindSpd.Text = "10"
        Perf.txtQNH_Hpa.Text = "1013"
        Perf.QnhHpa()
        Perf.cboPitch.SelectedItem = "10"
        Perf.cboPower.SelectedItem = "Full AB"
    End Sub

    Private Sub CheckTakeoff(ByVal Table As Object)
        Dim Gross As Integer = 19900 + 7162
        Dim Meteo As New clsMeteo
        Dim PressAlt As Integer = Meteo(500, Meteo.Inch(1013))
        Dim TOFactor As Double = Table.TakeoffFactor(CDec(PressAlt), CDec(15), 1)
        Dim TOS As Double = Table.TakeOffSpeed(Gross, 10)
        Assert.Equal(CStr(Math.Round(TOS, 0)), Perf.lblTakeoff_Val.Text)
        Assert.Equal(CStr(Table.RotationSpeed(CInt(TOS), True)), Perf.lblRotate_Val.Text)
        Assert.Equal(CStr(Math.Round(Table.RefusalSpeed(True, TOFactor, Gross, 9000, 10.0), 0)), Perf.lblRefusal_Val.Text)
        Assert.Equal(Perf.lblRefusal_Val.Text, Main.cntDataCard.lblRefusal.Text)
        Assert.Equal("10 / AB", Main.cntDataCard.lblTOSpec.Text)
    End Sub

    <Fact>
    Public Sub TakeoffOnAirportMatchesPW200ThenPW220Tables()
        SetAirport(9000)
        SetAircraft(200, 19900, 48000)
        Perf.ProgramFlow()
        CheckTakeoff(New clsPW200)

        SetAircraft(220, 19900, 48000)
        Perf.ProgramFlow()
        CheckTakeoff(New clsPW220)
    End Sub

    ''' <summary>
    ''' An F-16C-52 picked on the page: clsAircraftData names the F100-PW-229, which has no table of
    ''' its own, and the page serves it from the PW200 (default) table.
    ''' </summary>
    <Fact>
    Public Sub EngineWithoutOwnTableUsesPW200()
        SetAirport(9000)
        SetAircraft(200, 0, 0)
        Dim Veh As New BMSUtils.F4Structs.VehicleClassDataType
        Veh.Name = "F-16C-52"
        Main.VehicleDataEntries = New BMSUtils.F4Structs.VehicleClassDataType() {Veh}
        Main.blnLoaded = True
        Main.blnVCD = True
        Perf.FillCombobox()
        Perf.cboType.SelectedItem = "F-16C-52"
        Assert.Equal(229, Perf.CurrentEngine)
        Assert.Equal(0, Main.SelVeh)
        CheckTakeoff(New clsPW200)
    End Sub

    ''' <summary>
    ''' The loadout editor run silently (DoClose, as the data card does) on an aircraft whose
    ''' hardpoint 3 carries two 2000 lb stores: the load weight reaches the performance page.
    ''' Weapon row 0 (the empty slot's id) weighs 100 lb, so an empty pylon or rack slot that is
    ''' counted shows up in the total.
    ''' </summary>
    <Fact>
    Public Sub LoadoutEditorMovesTheTotals()
        SetAirport(9000)
        SetAircraft(200, 19000, 42300)
        Perf.ProgramFlow()
        Dim Before As Integer = CInt(Perf.lblGross_Val.Text)

        Dim Veh As New BMSUtils.F4Structs.VehicleClassDataType
        Veh.Name = "F-16C-52" : Veh.EmptyWt = 19000 : Veh.MaxWt = 42300 : Veh.FuelWt = 7162
        ReDim Veh.Weapon(15) : ReDim Veh.Weapons(15)
        Veh.Weapons(3) = &HFF : Veh.Weapon(3) = 0
        Dim List As New BMSUtils.F4Structs.WeaponListDataType
        List.WeaponID = New Short() {1} : List.Quantity = New Byte() {2}
        Dim Empty As New BMSUtils.F4Structs.WeaponClassDataType
        Empty.Name = "" : Empty.Weight = 100 : Empty.DragIndex = 1
        Dim Bomb As New BMSUtils.F4Structs.WeaponClassDataType
        Bomb.Name = "MK-84" : Bomb.Weight = 2000 : Bomb.DragIndex = 20 : Bomb.Index = 1
        Dim Ct(1) As BMSUtils.F4Structs.Falcon4EntityClassType
        For i As Integer = 0 To 1
            Ct(i).vuClassData.classInfo_ = New Byte(7) {}
        Next
        Dim Sim As New BMSUtils.F4Structs.SimWeaponDataType
        Sim.mnemonic = "MK-84" : Sim.weaponClass = 2 : Sim.weaponType = 3
        Dim Load As New BMSUtils.F4Structs.LoadoutStruct
        Load.WeaponID = New Short(15) {} : Load.WeaponCount = New Byte(15) {}
        Load.WeaponID(3) = 1 : Load.WeaponCount(3) = 2

        Main.VehicleDataEntries = New BMSUtils.F4Structs.VehicleClassDataType() {Veh}
        Main.WeaponDataEntries = New BMSUtils.F4Structs.WeaponClassDataType() {Empty, Bomb}
        Main.classTableEntries = Ct
        Main.SimWeaponDataEntries = New BMSUtils.F4Structs.SimWeaponDataType() {Sim}

        Dim f As New fclsLoadout
        f.Loadout = New BMSUtils.F4Structs.LoadoutStruct() {Load}
        f.NrOfAc = 1
        f.classTableEntries = Main.classTableEntries
        f.WeaponDataEntries = Main.WeaponDataEntries
        f.WeaponListDataTable = New BMSUtils.F4Structs.WeaponListDataType() {List}
        f.SimWeaponDataEntries = Main.SimWeaponDataEntries
        f.VehicleDataEntries = Main.VehicleDataEntries
        f.AcNr = 0
        f.DoClose = True
        f.Visible = False
        f.Show()
        ' The grid paints the filled hardpoint 3 cell as holding a count.
        Dim Hpt3 As DataGridViewCell = f.dgvLoadOut.Rows(0).Cells.Cast(Of DataGridViewCell).First(Function(c) f.dgvLoadOut.Columns(c.ColumnIndex).HeaderText = "3")
        Assert.Equal(Color.LightGreen, Hpt3.Style.BackColor)
        f.Close()
        f.Dispose()

        Assert.Equal(4000, Perf.intLoadout)
        Assert.Equal("4000", Perf.lblLoadout_Val.Text)
        Assert.Equal(Before + 4000, CInt(Perf.lblGross_Val.Text))
        Assert.Equal(New clsPW200().ClimbScheduleSOLDERA(Perf.intDrag), Main.cntDataCard.lblSolderaClimb.Text)
    End Sub

    ''' <summary>
    ''' An airport without a chart picture: fclsChart has fclsParking draw the ground chart, saves it
    ''' under the airport's _ACG name, and the DTC's chart lookup (LayoutLoc) finds it there.
    ''' </summary>
    <Fact>
    Public Sub GroundChartDrawnAndFoundAgain()
        SetAirport(9000)
        Main.AirportTable(0).campId = 12
        Dim Obj As New BMSUtils.Objective
        Obj.campId = 12 : Obj.entityType = 101 : Obj.x = 100 : Obj.y = 100
        Main.ObjectiveTable = New BMSUtils.Objective() {Obj}
        Dim Ct(1) As BMSUtils.F4Structs.Falcon4EntityClassType
        Ct(0).vuClassData.classInfo_ = New Byte(7) {}
        Ct(1).vuClassData.classInfo_ = New Byte() {3, 2, 1, 0, 0, 0, 0, 0}
        Main.classTableEntries = Ct
        Dim Ocd As New BMSUtils.F4Structs.ObjClassDataType
        Ocd.Name = "Airbase".ToCharArray
        Main.ObjectDataEntries = New BMSUtils.F4Structs.ObjClassDataType() {Ocd}
        ' One runway, a header for each direction (090 and 270), then its four corner points.
        Dim Hdr(2) As BMSUtils.F4Structs.PtHeaderDataType
        Hdr(0).type = 1 : Hdr(0).data = 90 : Hdr(0).nextHeader = 1
        Hdr(1).type = 1 : Hdr(1).data = 270 : Hdr(1).nextHeader = 2
        Hdr(2).type = 8 : Hdr(2).first = 0 : Hdr(2).count = 4 : Hdr(2).nextHeader = 0
        Main.PtHeaderDataEntries = Hdr
        Dim Pts(3) As BMSUtils.F4Structs.PtDataTypeExtended
        For i As Integer = 0 To 3
            Pts(i).type = 8
            Pts(i).xOffset = If(i < 2, 4500, -4500)
            Pts(i).yOffset = If(i = 0 Or i = 3, -75, 75)
        Next
        Main.PtDataEntriesExtended = Pts

        Dim Dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "wdp-perf-chart")
        If IO.Directory.Exists(Dir) Then IO.Directory.Delete(Dir, True)
        IO.Directory.CreateDirectory(Dir)
        Main.ProgramPath = Dir
        ' What cntDTC's Load does on the running main form.
        GetType(cntDTC).GetField("ProgramPath", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(Main.cntDTC, Dir)
        Main.strChartDir = "\Charts\"
        Main.strAPTLayout = ""
        Main.strLayoutLoc = ""
        Main.strParkingChart1 = "" : Main.strParkingChart2 = "-" : Main.strParkingChart3 = "-" : Main.strParkingChart4 = "-"

        Dim Chart As New fclsChart
        Chart.AptRow = 0
        Chart.Show()
        Dim Shown As Boolean = Chart.cntChart.Image IsNot Nothing
        Chart.Close()
        Chart.Dispose()

        Assert.Equal("Testfield_ACG", Main.strAPTLayout)
        Assert.True(IO.File.Exists(Main.strLayoutLoc))
        Assert.EndsWith("Testfield_ACG.png", Main.strLayoutLoc)
        Assert.True(Shown)
        ' Runway 09 has no parking spots; its parking chart frames the whole airbase.
        Assert.True(IO.File.Exists(IO.Path.Combine(Dir, "Charts", "Testfield_APC_RWY09.png")))
    End Sub

    ''' <summary>
    ''' A heavy jet (40000 lb, above the tables' top weight column of 36000 lb) climbing in full
    ''' afterburner to 25000 ft: the AB fuel and climb indices are the 36000 lb cells of the 25000 ft
    ''' rows, 5.7 and 1.3.
    ''' </summary>
    <Fact>
    Public Sub HeavyJetAfterburnerClimbUsesTheTopWeightColumn()
        SetAirport(9000)
        SetAircraft(200, 40000 - 7162, 48000)
        Perf.txtCruiseAlt.Text = "25000"
        Perf.ProgramFlow()
        Dim Table As New clsPW200
        Dim ISADev As Integer = New clsMeteo().IsaDev(500, 15)
        Assert.EndsWith(" / " & CStr(Table.ABFuelUsed(5.7, 0, ISADev)) & " lbs", Perf.lblClimbFuel_Val.Text)
        Assert.EndsWith(" / " & CStr(Math.Round(Table.ABClimbTime(1.3, 0, ISADev), 1)) & " min", Perf.lblClimbTime_Val.Text)
    End Sub

    ''' <summary>
    ''' A clean jet (drag index 0, a column of the climb tables) climbing to 25000 ft: its climb
    ''' indices (2.715 SOLDERA, 0.9 AB) fall between the tables' half steps, and each climb time
    ''' lies on the straight line between the times at the half steps either side.
    ''' </summary>
    <Fact>
    Public Sub CleanJetClimbTimeLiesBetweenTheHalfSteps()
        SetAirport(9000)
        SetAircraft(200, 19900, 48000)
        Perf.txtCruiseAlt.Text = "25000"
        Perf.ProgramFlow()
        Dim Table As New clsPW200
        Dim ISADev As Integer = New clsMeteo().IsaDev(500, 15)
        Dim Mil As Double = OnLine(Function(i) Table.SolderaClimbTime(i, 0, ISADev), Table.SolderaClimbIndex(19900 + 7162, 25000))
        Dim AB As Double = OnLine(Function(i) Table.ABClimbTime(i, 0, ISADev), Table.ABClimbIndex(19900 + 7162, 25000))
        Assert.Equal(CStr(Math.Round(Mil, 1)) & " / " & CStr(Math.Round(AB, 1)) & " min", Perf.lblClimbTime_Val.Text)
    End Sub

    ''' <summary>
    ''' A jet of drag index 50 (a column of the climb tables) climbing to 50000 ft, where its
    ''' SOLDERA climb index is 14: the drag 50 climb time has levelled off by climb index 13 and
    ''' holds that value; so does the AB climb time above 13.
    ''' </summary>
    <Fact>
    Public Sub ClimbTimeHoldsItsTopValueAboveClimbIndex13()
        SetAirport(9000)
        SetAircraft(200, 19900, 48000)
        Perf.intDrag = 50
        Perf.txtCruiseAlt.Text = "50000"
        Perf.ProgramFlow()
        Dim Table As New clsPW200
        Dim ISADev As Integer = New clsMeteo().IsaDev(500, 15)
        Assert.Equal(14.0, Table.SolderaClimbIndex(19900 + 7162, 50000))
        Assert.StartsWith(CStr(Math.Round(Table.SolderaClimbTime(13, 50, ISADev), 1)) & " / ", Perf.lblClimbTime_Val.Text)
        Assert.Equal(Table.ABClimbTime(13, 50, ISADev), Table.ABClimbTime(14, 50, ISADev))
    End Sub

    ''' <summary>
    ''' A cold day (20 °C below standard at the 500 ft airport) shortens the climb to 40000 ft, as
    ''' the PW220 tables have it: each SOLDERA and AB figure of distance, time and fuel lies below
    ''' the standard day's.
    ''' </summary>
    <Fact>
    Public Sub ColdDayShortensTheClimb()
        SetAirport(9000)
        SetAircraft(200, 19900, 48000)
        Perf.txtCruiseAlt.Text = "40000"
        Dim Climb = Function(Temp As String) As Double()
                        Perf.txtTemp.Text = Temp
                        Perf.ProgramFlow()
                        Dim Words As String() = String.Join(" ", Perf.lblClimbDist_Val.Text, Perf.lblClimbTime_Val.Text, Perf.lblClimbFuel_Val.Text).Split(" "c)
                        Return {Val(Words(0)), Val(Words(2)), Val(Words(4)), Val(Words(6)), Val(Words(8)), Val(Words(10))}
                    End Function
        Dim Standard As Double() = Climb("14")
        Dim Cold As Double() = Climb("-6")
        For i As Integer = 0 To 5
            Assert.True(Cold(i) < Standard(i))
        Next
    End Sub

    ''' <summary>
    ''' The straight line through a table's values at the half steps of the climb index either side
    ''' of Index.
    ''' </summary>
    Private Function OnLine(ByVal Lookup As Func(Of Double, Double), ByVal Index As Double) As Double
        Dim Low As Double = Math.Floor(Index * 2) / 2
        Return Lookup(Low) + (Lookup(Low + 0.5) - Lookup(Low)) * (Index - Low) / 0.5
    End Function

    <Fact>
    Public Sub OverweightOnlyAboveMaxWeight()
        SetAirport(9000)
        SetAircraft(200, 19900, 27062)
        Perf.ProgramFlow()
        Assert.False(Perf.blnOverweight)
        Perf.intLoadout = 1
        Perf.ProgramFlow()
        Assert.True(Perf.blnOverweight)
        Assert.Equal(System.Drawing.Color.Red, Perf.lblGross_Val.ForeColor)
    End Sub

    <Fact>
    Public Sub RefusalMarkedOnShortRunwayOnly()
        SetAirport(9000)
        SetAircraft(200, 19900, 48000)
        Perf.ProgramFlow()
        Assert.False(Perf.blnRefusal)
        SetAirport(1500)
        SetAircraft(200, 19900, 48000)
        Perf.ProgramFlow()
        Assert.True(Perf.blnRefusal)
    End Sub

    ''' <summary>
    ''' 990 hPa is 29.23 inHg, 0.69 inHg below standard: about 1000 ft per inch over the 500 ft field.
    ''' </summary>
    <Fact>
    Public Sub LowQnhRaisesThePressureAltitude()
        SetAirport(9000)
        SetAircraft(200, 19900, 48000)
        Perf.txtQNH_Hpa.Text = "990"
        Perf.QnhHpa()
        Perf.ProgramFlow()
        Assert.Equal("1185 ft", Perf.lblPressAlt_Val.Text)
    End Sub

    <Fact>
    Public Sub CruiseAltitudeChangeMovesTheTurnRadius()
        SetAirport(9000)
        SetAircraft(200, 19900, 48000)
        Perf.txtCruiseAlt.Text = "25000" : Perf.ProgramflowTurn()
        Perf.txtCruiseAlt.Text = "15000"
        GetType(Control).GetMethod("OnLeave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Perf.txtCruiseAlt, New Object() {EventArgs.Empty})
        Assert.Equal(CStr(Math.Round(Perf.TurnRadius(Perf.numTurnG.Value, Perf.TAS(Val(Perf.txtTurnCAS.Text), 15000)), 0)), Perf.lblTurnRadius_Val.Text)
    End Sub

    <Fact>
    Public Sub EmptyQnhFieldGivesStandardPressure()
        Perf.txtQNH_Hpa.Text = ""
        Perf.QnhHpa()
        Assert.Equal("29.92", Perf.lblQNH_Inch_Val.Text)
    End Sub

    ''' <summary>
    ''' The [Performance] section written by the main form when closing (WriteSetup) is read back by
    ''' cntPerformance.Setup at the next start.
    ''' </summary>
    <Fact>
    Public Sub SetupIniPerformanceSectionReadBack()
        SetAirport(9000)
        Dim Thr As New DatabaseStructs.Theater
        Thr.id = 1 : Thr.base = 1 : Thr.name = "Korea".ToCharArray
        Dim Cntry As New DatabaseStructs.Country
        Cntry.id = 1 : Cntry.theaterId = 1 : Cntry.name = "Korea".ToCharArray
        Main.TheaterTable = New DatabaseStructs.Theater() {Thr} : Main.numTheaters = 1
        Main.CountryTable = New DatabaseStructs.Country() {Cntry} : Main.numCountries = 1
        Main.AirportTable(0).countryId = 1
        Main.ThrDatabaseName = "Korea"
        Main.VehicleDataEntries = Nothing
        Perf.FillCombobox()

        Dim Dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "wdp-perf-setup")
        IO.Directory.CreateDirectory(Dir)
        Main.ProgramPath = Dir
        IO.File.Delete(Dir & "\Setup.ini")
        Perf.Database(7, "27")
        Perf.txtTemp.Text = "27"
        Perf.cboPitch.SelectedItem = "12"
        Perf.cboPower.SelectedItem = "SOLDERA"
        Perf.numTaxiFuel.Value = 300
        Perf.txtCruiseAlt.Text = "22000"
        Main.WriteSetup()

        Perf.Database(7, "09")
        Perf.txtTemp.Text = ""
        Perf.FillCombobox()
        Perf.numTaxiFuel.Value = 0
        Perf.txtCruiseAlt.Text = ""
        Perf.Setup()
        Assert.Equal("Testfield", Perf.lblAPT_VAL.Text)
        Assert.Equal("27", Perf.cboRWY.Text)
        Assert.Equal("27", Perf.txtTemp.Text)
        Assert.Equal("12", Perf.cboPitch.Text)
        Assert.Equal("SOLDERA", Perf.cboPower.Text)
        Assert.Equal(300D, Perf.numTaxiFuel.Value)
        Assert.Equal("22000", Perf.txtCruiseAlt.Text)
    End Sub

    ''' <summary>
    ''' A first start: Setup.ini without a [Performance] section leaves the page's defaults.
    ''' </summary>
    <Fact>
    Public Sub SetupIniWithoutPerformanceKeepsTheDefaults()
        Dim Dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "wdp-perf-first")
        IO.Directory.CreateDirectory(Dir)
        Main.ProgramPath = Dir
        IO.File.WriteAllText(Dir & "/Setup.ini", "[Main]" & vbCrLf & "UserName=Viper" & vbCrLf)
        Perf.txtTemp.Text = "15"
        Perf.txtCruiseAlt.Text = "25000"
        Perf.Setup()
        Assert.Equal("15", Perf.txtTemp.Text)
        Assert.Equal("25000", Perf.txtCruiseAlt.Text)
    End Sub

End Class
