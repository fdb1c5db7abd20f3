Imports Xunit
Imports WeaponDeliveryPlanner
Imports dbwdp

''' <summary>
''' Performance page (cntPerformance on the main form) against the engine tables, the loadout
''' hand-back, the airport chart name and the [Performance] section of Setup.ini.
''' </summary>
Public Class PerformanceTests

    Private ReadOnly Main As fclsMain = WeaponDeliveryPlanner.My.MyProject.Forms.fclsMain
    Private ReadOnly Perf As cntPerformance = Main.cntPerformance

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
            apt.runway(r).nr = If(r = 0, "09", "27").PadRight(3, ChrW(0)).ToCharArray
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

    <Fact>
    Public Sub EngineWithoutOwnTableUsesPW200()
        SetAirport(9000)
        SetAircraft(229, 19900, 48000)
        Perf.ProgramFlow()
        CheckTakeoff(New clsPW200)
    End Sub

    <Fact>
    Public Sub LoadoutHandedBackMovesTheTotals()
        SetAirport(9000)
        SetAircraft(200, 19900, 48000)
        Perf.ProgramFlow()
        Dim Before As Integer = CInt(Perf.lblGross_Val.Text)
        ' What fclsLoadout.CloseForm hands back: two 2000 lb stores and a 2200 lb tank.
        Perf.intLoadout = 4000
        Perf.intDrag = 60
        Perf.intExtFuel = 2200
        Perf.SetFuel()
        Perf.FillLoadoutDrag()
        Assert.Equal(Before + 4000 + 2200, CInt(Perf.lblGross_Val.Text))
        Assert.Equal(CStr(7162 + 2200), Perf.lblFuel_val.Text)
        Assert.Equal("60", Perf.lblDrag_Val.Text)
        Assert.Equal(New clsPW200().ClimbScheduleSOLDERA(60), Main.cntDataCard.lblSolderaClimb.Text)
    End Sub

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

    <Fact>
    Public Sub EmptyQnhFieldGivesStandardPressure()
        Perf.txtQNH_Hpa.Text = ""
        Perf.QnhHpa()
        Assert.Equal("29.92", Perf.lblQNH_Inch_Val.Text)
    End Sub

    <Fact>
    Public Sub SetupIniPerformanceSectionReadBack()
        Dim Dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "wdp-perf-setup")
        IO.Directory.CreateDirectory(Dir)
        Main.ProgramPath = Dir
        Dim Ini As New clsIni
        Dim File As String = Main.ProgramPath & "\Setup.ini"
        Ini.INIWrite(File, "Performance", "Temp", "27")
        Ini.INIWrite(File, "Performance", "Pitch", "12")
        Ini.INIWrite(File, "Performance", "Power", "1")
        Ini.INIWrite(File, "Performance", "TaxiFuel", "300")
        Ini.INIWrite(File, "Performance", "CruiseAlt", "22000")
        Perf.FillCombobox()
        Perf.Setup()
        Assert.Equal("27", Perf.txtTemp.Text)
        Assert.Equal("12", Perf.cboPitch.Text)
        Assert.Equal("SOLDERA", Perf.cboPower.Text)
        Assert.Equal(300D, Perf.numTaxiFuel.Value)
        Assert.Equal("22000", Perf.txtCruiseAlt.Text)
    End Sub

End Class
