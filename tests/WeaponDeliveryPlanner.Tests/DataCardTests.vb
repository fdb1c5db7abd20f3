Imports Xunit
Imports WeaponDeliveryPlanner
Imports dbwdp
Imports System.Drawing.Printing
Imports System.IO
Imports System.Reflection
Imports System.Runtime.CompilerServices

''' <summary>
''' The data card (cntDataCard on the main form): filling it from a mission file, changing flight,
''' the backup card file, printing, the kneeboard textures, the airport schedule and the picked flight's
''' map view; then the rules those jobs rest on.
''' </summary>
<Collection("MainForm")>
Public Class DataCardTests
    Implements IDisposable

    Private Form As fclsMain
    Private Saved As Dictionary(Of FieldInfo, Object)

    ''' <summary>
    ''' My.Forms keeps one default instance per thread, so the form is taken on the thread the test
    ''' runs on. Its plain fields (values, strings, arrays, pictures) are noted first and put back
    ''' after the test, so the missions and cards set here don't reach other test classes.
    ''' </summary>
    Private ReadOnly Property Main As fclsMain
        Get
            If Form Is Nothing Then
                Form = WeaponDeliveryPlanner.My.MyProject.Forms.fclsMain
                Saved = New Dictionary(Of FieldInfo, Object)
                For Each f As FieldInfo In GetType(fclsMain).GetFields(BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic)
                    If f.FieldType.IsValueType OrElse f.FieldType.IsArray OrElse f.FieldType Is GetType(String) OrElse f.FieldType Is GetType(Bitmap) Then Saved(f) = f.GetValue(Form)
                Next
            End If
            Return Form
        End Get
    End Property

    Public Sub Dispose() Implements IDisposable.Dispose
        If Saved Is Nothing Then Exit Sub
        For Each kv In Saved
            kv.Key.SetValue(Form, kv.Value)
        Next
    End Sub

    Private ReadOnly Property Card As cntDataCard
        Get
            Return Main.cntDataCard
        End Get
    End Property

    Private Shared Function TempDir() As String
        Dim d As String = Path.Combine(Path.GetTempPath(), "card_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(d)
        Return d
    End Function

    Private Function CallPrivate(ByVal Target As Object, ByVal Name As String, ParamArray Args() As Object) As Object
        Return Target.GetType().GetMethod(Name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(Target, Args)
    End Function

    Private Shared Iterator Function Boxes(ByVal Parent As Control) As IEnumerable(Of TextBox)
        For Each c As Control In Parent.Controls
            If TypeOf c Is TextBox Then Yield DirectCast(c, TextBox)
            For Each t As TextBox In Boxes(c)
                Yield t
            Next
        Next
    End Function

    ''' <summary>
    ''' One theater whose base is itself, so LoadDataCard can look the theater up.
    ''' </summary>
    Private Sub SetTheater()
        Dim thr As New DatabaseStructs.Theater
        thr.id = 1
        thr.base = 1
        thr.name = "Korea".PadRight(40, ChrW(0)).ToCharArray
        Main.TheaterTable = New DatabaseStructs.Theater() {thr}
        Main.ThrDatabaseName = "Korea"
        Main.intTheaterBase = 1
    End Sub

    ''' <summary>
    ''' One airfield of that theater, Kunsan (id 7), runways 18 and 36 at 30 ft.
    ''' </summary>
    Private Sub SetAirport()
        Dim cty As New DatabaseStructs.Country
        cty.id = 1
        cty.theaterId = 1
        cty.name = "Korea".PadRight(20, ChrW(0)).ToCharArray
        Main.CountryTable = New DatabaseStructs.Country() {cty}
        Main.numCountries = 1
        Dim apt As New DatabaseStructs.Airport
        apt.id = 7
        apt.countryId = 1
        apt.campId = 1
        apt.name = "Kunsan".PadRight(40, ChrW(0)).ToCharArray
        apt.z = 30
        apt.uhf = 292100
        apt.tcnBand = "X".ToCharArray
        apt.layout = "".ToCharArray
        apt.Icao = "RKJK".ToCharArray
        apt.Iata = "KUV".ToCharArray
        ReDim apt.runway(3)
        For r As Integer = 0 To 3
            apt.runway(r).nr = If(r = 0, "18", "36").PadRight(3, ChrW(0)).ToCharArray
            apt.runway(r).coarse = If(r = 0, 180, 360)
        Next
        Main.AirportTable = New DatabaseStructs.Airport() {apt}
        Main.numAirports = 1
        Main.blnAirports = True
        Main.SelFlightNr = -1
    End Sub

    Private Shared Function GameData(<CallerFilePath> Optional ByVal Me_ As String = "") As String
        Return Path.Combine(Path.GetDirectoryName(Me_), "..", "..", "stubs", "GameInstall", "Data") & Path.DirectorySeparatorChar
    End Function

    ''' <summary>
    ''' Answers the flight selection dialog, once it is open, with flight Num of the opened file.
    ''' Any other dialog (a message box) is noted in Shown and closed, so a test fails instead of
    ''' waiting on it.
    ''' </summary>
    Private Function AnswerSelection(ByVal Num As UInteger, ByVal Shown As List(Of String)) As Timer
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms
                                   If TypeOf f Is fclsSelection Then
                                       For i As Integer = 0 To Main.FlightTable.Length - 1
                                           If Main.FlightTable(i).id.num_ = Num Then
                                               Main.SelFlightID = Main.FlightTable(i).id
                                               Main.SelFlightNr = i
                                           End If
                                       Next
                                       f.DialogResult = DialogResult.OK
                                       Exit For
                                   ElseIf f.Modal Then
                                       Shown.Add(f.Text)
                                       f.Close()
                                       Exit For
                                   End If
                               Next
                           End Sub
        t.Start()
        Return t
    End Function

    ''' <summary>
    ''' Answers the file dialog, once it is open, as a user does: the name typed in, Open clicked.
    ''' </summary>
    Private Function AnswerFile(ByVal Name As String) As Timer
        Dim t As New Timer With {.Interval = 100}
        Dim Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms
                                   Dim Owner As FieldInfo = f.GetType().GetField("owner", Flags)
                                   If Owner Is Nothing OrElse Not TypeOf Owner.GetValue(f) Is FileDialog Then Continue For
                                   t.Stop()
                                   DirectCast(GetType(FileDialog).GetField("fileNameComboBox", Flags).GetValue(Owner.GetValue(f)), ComboBox).Text = Name
                                   DirectCast(GetType(FileDialog).GetField("openSaveButton", Flags).GetValue(Owner.GetValue(f)), Button).PerformClick()
                                   Exit For
                               Next
                           End Sub
        t.Start()
        Return t
    End Function

    ''' <summary>
    ''' The stand-in game's class tables and Kunsan, then stubs/GameInstall's te_new.tac opened
    ''' through the card (as File > Open does) with flight Num chosen.
    ''' </summary>
    Private Sub OpenMission(ByVal Num As UInteger)
        Dim Objects As String = GameData() & Path.Combine("TerrData", "objects") & Path.DirectorySeparatorChar
        Main.objectdir = Objects
        Main.DefaultObjectdir = Objects
        Main.threeddatadir = Objects
        Main.MinorPart = 36
        Main.Build = 20000
        Main.blnFalconFound = True
        Main.LoadDatabase()
        Main.Side = 0
        Main.blnLoaded = True
        ' The theater map the program loads at start.
        Main.bitThrMap = New Bitmap(2048, 2048)
        Main.bitThrMapWhite = New Bitmap(2048, 2048)
        SetTheater()
        SetAirport()
        Main.ReadStringFromTxt(GameData() & Path.Combine("Campaign", "Strings.txt"))
        Dim Shown As New List(Of String)
        Dim t As Timer = AnswerSelection(Num, Shown)
        Card.OpenFile(GameData() & Path.Combine("Campaign", "te_new.tac"))
        t.Dispose()
        Assert.Empty(Shown)
    End Sub

    <Fact>
    Public Sub OpenedMissionFillsTheCardForTheChosenFlight()
        OpenMission(30)
        Assert.Equal("te_new", Card.strMission)
        ' Take-off at 08:00 and the departure airfield come from the file.
        Assert.Equal("  08:00:00", Card.lblTOS1.Text)
        Assert.Equal("Kunsan", Card.lblDepName.Text)
        ' Its runways are offered on the card, the first chosen (the kneeboard's park chart takes it).
        Assert.Equal("18", Card.cboDepRWY.Text)
        Assert.Equal(1, Card.SelFltInPack)
        Assert.True(Card.rbnCallsign1.Checked)
        Assert.Equal(Card.rbnCallsign1.Text, Card.lblCallsign1.Text)
    End Sub

    <Fact>
    Public Sub DifferentFlightRefillsTheCardForIt()
        OpenMission(30)
        ' Steerpoint 24 as a flight of 24 waypoints leaves it.
        Main.tblCampSTPT(23).FalconX = 400000
        Main.tblCampSTPT(23).Action = 7
        Dim Shown As New List(Of String)
        Dim t As Timer = AnswerSelection(31, Shown)
        ' The Click event of "Different Flight", as a mouse click raises it.
        CallPrivate(Card.btnSelDiffFlight, "OnClick", EventArgs.Empty)
        t.Dispose()
        Assert.Empty(Shown)
        ' Flight 31 is the second of the package and takes off at 07:55.
        Assert.Equal(2, Card.SelFltInPack)
        Assert.True(Card.rbnCallsign2.Checked)
        Assert.Equal("  07:55:00", Card.lblTOS1.Text)
        ' Its 3 waypoints leave no steerpoint 24 for the DTC.
        Assert.Equal(0.0F, Main.tblCampSTPT(23).FalconX)
        Assert.Equal(0, Main.tblCampSTPT(23).Action)
    End Sub

    <Fact>
    Public Sub RowsPastTheLastWaypointCannotBeTypedIn()
        OpenMission(30)
        ' Flight 30 has 4 waypoints.
        Assert.True(Card.txtKias4.Enabled And Card.txtFuel4.Enabled)
        Assert.False(Card.txtKias5.Enabled Or Card.txtFuel5.Enabled)
    End Sub

    <Fact>
    Public Sub LateRowsShowTheirTimesAndAltitudesLikeTheFirstRows()
        OpenMission(30)
        Dim L As New F4Utils.CampLib
        ' The flight given eleven waypoints; rows 3, 9 and 11 each arrive at 09:00 and leave at 09:05.
        Main.FlightTable(Main.SelFlightNr).numWaypoints = 11
        Card.blnSwingFlpn = False
        For Each i As Integer In {2, 8, 10}
            Card.FlightPlan(i).Arrive = CUInt(9 * L.CampaignHours)
            Card.FlightPlan(i).Depart = CUInt(9 * L.CampaignHours + 5 * L.CampaignMinutes)
        Next
        Card.FillFlightplan()
        Assert.Equal("09:00:00-05:00", Card.lblTOS3.Text)
        Assert.Equal(Card.lblTOS3.Text, Card.lblTOS9.Text)
        Assert.Equal(Card.lblTOS3.Text, Card.lblTOS11.Text)
        ' Waypoint 8 is the RTB: the row after it is blanked, as after any RTB.
        Card.FlightPlan(7).Action = BMSUtils.WPAction.RTB
        Card.FillFlightplan()
        Assert.Equal("---", Card.lblTOS9.Text)
        Assert.Equal("---", Card.lblAlt9.Text)
    End Sub

    <Fact>
    Public Sub SwingRowsMeasureFromWaypointZeroWhenRowOneIsBlank()
        OpenMission(30)
        ' Swing on, row 2 on steerpoint 3: its bearing and distance from waypoint 0.
        Card.blnSwing = False
        Card.numRouteStpt2.Value = 3
        Card.SetSwing()
        Dim Brg As String = Card.lblCommLat2.Text, Dist As String = Card.lblCommLon2.Text
        ' Row 1 set to 0 blanks only row 1.
        Card.numRouteStpt1.Value = 0
        CallPrivate(Card, "FillFltPlan")
        Assert.Equal("", Card.lblCommName1.Text)
        Assert.Equal({Brg, Dist}, {Card.lblCommLat2.Text, Card.lblCommLon2.Text})
        Card.numRouteStpt1.Value = 1
        Card.numRouteStpt2.Value = 1
        Card.SetSwing()
    End Sub

    <Fact>
    Public Sub AtisNamesTheRunwayTheWindBlowsDown()
        OpenMission(30)
        ' Kunsan with runways 30, 35, 12 and 17, and a 10 kt wind from 300 in every weather type.
        Dim Rwys() As Integer = {300, 350, 120, 170}
        For r As Integer = 0 To 3
            Main.AirportTable(0).runway(r).nr = CStr(Rwys(r) \ 10).PadRight(3, ChrW(0)).ToCharArray
            Main.AirportTable(0).runway(r).coarse = Rwys(r)
        Next
        For w As Integer = 0 To 4
            Card.tblWeather(w).WindDir = 300
            Card.tblWeather(w).WindMaxSpdDay = 10
        Next
        Card.BasicWeather.Model = 1
        Card.BasicWeather.ShiftTime = New Long(4) {}
        Card.BasicWeather.ShiftType = New Long(4) {}
        Card.blnAtis = False
        Card.blnWth = True
        ' The ATIS button, as a click raises it (it turns the civil ATIS on).
        CallPrivate(Card.btnATIS, "OnClick", EventArgs.Empty)
        Card.blnWth = False
        Assert.StartsWith("RKJK ", Card.lblAtis1.Text)
        Assert.Contains(" RWY30 ", Card.lblAtis1.Text)
    End Sub

    <Fact>
    Public Sub FeatureEditorBuildsOnTheFeatureRecordsOfTheDatabase()
        OpenMission(30)
        Main.ReadFedInfo()
        ' The theater's terrain and tile list, read from the install's path as SetTheater does.
        Main.terraindir = Path.Combine(GameData(), "..", "..", "gameinstall") & "\data\Terrdata\korea\terrain\"
        Main.terrainLoaded = CBool(CallPrivate(Main, "CreateTerrainDB", Main.terraindir))
        CallPrivate(Main, "ReadTextBin", Main.terraindir)
        ' The DMPI double-click opens the feature editor (one FedInfo.dat record per feature class)
        ' on the strike target, Osan Airbase, with "Show Tiles" on.
        Dim Names() As String = Nothing
        Dim View As Bitmap = Nothing
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim Fed As fclsFed = Application.OpenForms.OfType(Of fclsFed)().FirstOrDefault(Function(f) f.Visible)
                               If Fed Is Nothing Then Exit Sub
                               Names = Fed.dgvFed.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(1).Value)).ToArray()
                               View = New Bitmap(Fed.cntImageControl.Width, Fed.cntImageControl.Height)
                               Fed.cntImageControl.DrawingBoard1.DrawToBitmap(View, New Rectangle(Point.Empty, View.Size))
                               Fed.Close()
                           End Sub
        t.Start()
        CallPrivate(Card, "txtDMPI_Pri_MouseDoubleClick", Card.txtDMPI_Pri, New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))
        t.Dispose()
        ' Its features are listed, and its view shows them: the target runway outlined in red.
        Assert.Equal({"Tower", "Runway"}, Names)
        Assert.Contains(Color.Red.ToArgb(), From x In Enumerable.Range(0, View.Width) From y In Enumerable.Range(0, View.Height) Select View.GetPixel(x, y).ToArgb())
    End Sub

    <Fact>
    Public Sub LeavingAFuelRowRecalculatesTheRowsBeforeIt()
        OpenMission(30)
        Main.cntDTC.blnCallsignSaved = True
        ' A value put in without a key (pasted), then the box is left.
        Card.txtFuel4.Text = "9000"
        CallPrivate(Card.txtFuel4, "OnLeave", EventArgs.Empty)
        Assert.Equal(9000.0, Card.FlightPlan(3).Fuel)
        Assert.Equal(CStr(Main.RoundUp(Card.FlightPlan(0).Fuel, 100)), Card.txtFuel1.Text)
        Assert.True(Card.FlightPlan(0).Fuel > 9000)
        Assert.False(Main.cntDTC.blnCallsignSaved)
    End Sub

    <Fact>
    Public Sub AirportScheduleDrawsTheDepartureBoardOfTheHomeBase()
        OpenMission(30)
        Dim Schedule As New fclsAptSchedule
        Schedule.DcPath = TempDir() & Path.DirectorySeparatorChar
        Schedule.MissionName = Card.strMission
        Schedule.Package = Main.SelPackageName
        Schedule.Callsign = Card.strCallsign
        Schedule.Show()
        Dim Board As Bitmap = DirectCast(Schedule.pnlSchedule.BackgroundImage, Bitmap)
        Assert.Equal(New Size(600, 1200), Board.Size)
        Assert.Equal("Kunsan", DirectCast(GetType(fclsAptSchedule).GetField("Airport", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(Schedule), String))
        Schedule.Close()
    End Sub

    ''' <summary>
    ''' The schedule's Save JPG, a few times over: the mission name cleared and OK pressed (the warning
    ''' is closed), then Cancel (Save JPG closes the schedule). The dialogs' finalizers then run
    ''' together, and the test run lives on.
    ''' </summary>
    <Fact>
    Public Sub AirportScheduleSaveJpgCancelledLeavesNoDialogToFinalize()
        OpenMission(30)
        For k As Integer = 1 To 8
            Dim Shown As New List(Of String)
            Dim t As New Timer With {.Interval = 100}
            AddHandler t.Tick, Sub()
                                   Dim f As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(d) d.Modal)
                                   If TypeOf f Is fclsAptSchedule And Shown.Count = 0 Then
                                       Shown.Add(f.Name)
                                       f.BeginInvoke(New Action(AddressOf DirectCast(f, fclsAptSchedule).btnSaveJpg.PerformClick))
                                   ElseIf TypeOf f Is fclsPackageNr And Shown.Count = 1 Then
                                       Shown.Add(f.Name)
                                       DirectCast(f, fclsPackageNr).txtMissionName.Text = ""
                                       f.BeginInvoke(New Action(AddressOf DirectCast(f, fclsPackageNr).btnOK.PerformClick))
                                   ElseIf TypeOf f Is fclsPackageNr Then
                                       DirectCast(f, fclsPackageNr).btnCancel.PerformClick()
                                   ElseIf f IsNot Nothing Then
                                       Shown.Add(f.Text)
                                       f.Close()
                                   End If
                               End Sub
            t.Start()
            CallPrivate(Card.btnAirportSchedule, "OnClick", EventArgs.Empty)
            t.Dispose()
            Assert.Equal({"fclsAptSchedule", "fclsPackageNr", "Warning"}, Shown)
        Next
        For i As Integer = 1 To 5
            GC.Collect()
            GC.WaitForPendingFinalizers()
        Next
    End Sub

    <Fact>
    Public Sub NewIntelShowsTheMissionsSamsAndAutoPptTakesTheNearestToTheRoute()
        OpenMission(30)
        ' The program's vehicle to PPT names and the game's PPT list, as the program reads them.
        CallPrivate(Main, "ReadVehToPPT")
        Main.ReadPPT(GameData() & Path.Combine("Campaign", "ppt.ini"), False)
        CallPrivate(Main.btnSelectAll, "OnClick", EventArgs.Empty)
        ' The program's first side, USA: ROK is allied, DPRK at war.
        Main.Side = 1
        ' "Get new Intel" on the map, the SAM lists as the map's redraw builds them, then "Auto PPT".
        CallPrivate(Main.btnRedoIntel, "OnClick", EventArgs.Empty)
        Main.SAMsNew()
        ' The mission's enemy batteries are the threats; the own side's Hawk is not one.
        Assert.Equal({"SA-2", "SA-6"}, Main.tblAF_PPT.Select(Function(p) p.Name).OrderBy(Function(n) n).ToArray())
        ' The map's SAM layer rings each battery where it stands, on the steerpoints' axes.
        CallPrivate(Main, "Recon")
        Dim Map As Bitmap = DirectCast(CallPrivate(Main, "DrawMapPpt", New Bitmap(CInt(Main.CampH / Main.FeetPerPixel), CInt(Main.CampH / Main.FeetPerPixel))), Bitmap)
        Assert.All(Main.tblAF_PPT, Sub(s) Assert.NotEqual(0, Map.GetPixel(CInt(s.FalconX / Main.FeetPerPixel), CInt((Main.CampH - s.FalconY) / Main.FeetPerPixel)).A))
        CallPrivate(Main.btnAutoPPT, "OnClick", EventArgs.Empty)
        ' The SA-2 lies 11 km from steerpoint 2, the SA-6 14 km from the target.
        Assert.Equal("SA-2", Main.tblCampPPT(0).Name)
        Assert.Equal("SA-6", Main.tblCampPPT(1).Name)
        Assert.Equal(CSng(14 * clsPhyconst.NM_TO_FT), Main.tblCampPPT(1).FalconRNG)
    End Sub

    <Fact>
    Public Sub MapOfThePickedFlightOpensOnItsSteerpoints()
        ' The theaters list the start reads (the map is drawn only with it); OpenMission's map is the small one.
        Main.blnTheaters = True
        Main.blnLargeMap = False
        OpenMission(30)
        ' The map as MAP draws it.
        Main.strSelectionFlag = "MAP"
        Main.Draw(False)
        ' The map pixels cntMap shows: from its origin, its width over ZoomFactor screen pixels per map pixel.
        Dim Side As Single = CSng(Main.cntMap.Width / Main.cntMap.ZoomFactor)
        Dim Seen As New RectangleF(Main.cntMap.Origin, New SizeF(Side, Side))
        ' The drawn map is taken back, as the form's start finds none (Dispose puts back the fields only).
        Main.cntMap.Image = Nothing
        Dim Stpts = Main.tblCampSTPT.Where(Function(s) s.FalconX <> 0).ToArray()
        Assert.Equal(4, Stpts.Length)
        Assert.All(Stpts, Sub(s) Assert.True(Seen.Contains(CSng(s.FalconX / Main.FeetPerPixel), CSng((Main.CampH - s.FalconY) / Main.FeetPerPixel))))
    End Sub

    <Fact>
    Public Sub TrkDistLabelStandsAtTheMidpointOfItsLeg()
        OpenMission(30)
        Main.FeetPerPixel = Main.CampH / 2048
        Dim Map As Bitmap = DirectCast(CallPrivate(Main, "DrawMapTrkDist", New Bitmap(2048, 2048)), Bitmap)
        ' Leg 2 to 3 (track 056) is labelled from its midpoint down and to the right.
        Dim S2 = Main.tblCampSTPT(1), S3 = Main.tblCampSTPT(2)
        Dim X As Integer = CInt((S2.FalconX + S3.FalconX) / 2 / Main.FeetPerPixel)
        Dim Y As Integer = CInt((Main.CampH - (S2.FalconY + S3.FalconY) / 2) / Main.FeetPerPixel)
        Assert.Contains(Enumerable.Range(X, 20), Function(i) Enumerable.Range(Y, 20).Any(Function(j) Map.GetPixel(i, j).A > 0))
    End Sub

    <Fact>
    Public Sub SavedCardLoadsBackEveryBox()
        Dim f As String = Path.Combine(TempDir(), "card.bdc")
        Dim Values As New Dictionary(Of TextBox, String)
        Dim n As Integer = 1000
        SetTheater()
        SetAirport()
        ' A mission is open (so no loadout question), flight 1 of a two-flight package is selected.
        Main.blnMissionLoaded = True
        Main.blnLoaded = True
        Card.SelFltInPack = 1
        Card.rbnCallsign1.Checked = True
        Card.rbnCallsign1.Text = "Viper1"
        Card.rbnCallsign2.Text = "Eagle1"
        Card.rbnCallsign3.Text = "Viper2"
        Card.rbnCallsign4.Text = "Viper3"
        Card.rbnCallsign5.Text = "Magic1"
        Card.lblAC1.Text = "2 F-16C"
        Card.lblAC2.Text = "4 F-15C"
        Card.lblAC3.Text = "2 F-16C"
        Card.lblAC4.Text = "2 F-16C"
        Card.lblAC5.Text = "1 E-3"
        Card.lblDepName.Text = "Kunsan"
        Card.lblArrName.Text = "Kunsan"
        Card.lblAltnName.Text = "Kunsan"
        For Each chb As CheckBox In {Card.chbAction, Card.chbTos, Card.chbHdg, Card.chbDist, Card.chbKias, Card.chbAlt, Card.chbFuel, Card.chbFormation}
            chb.Checked = True
        Next
        For Each t As TextBox In Boxes(Card)
            If t.Name = "" Then Continue For
            n += 1
            t.Text = CStr(n)
            Values(t) = t.Text
        Next
        ' The attack type is a profile name. Boxes that follow others (the selected flight's package
        ' TACAN is its lead's) are taken as they stand.
        Card.txtWpn_AttackType.Text = "None"
        For Each t As TextBox In Values.Keys.ToList
            Values(t) = t.Text
        Next
        CallPrivate(Card, "SaveDataCard", f)

        For Each t As TextBox In Values.Keys
            t.Text = ""
        Next
        ' Each of the three cards shown in turn and loaded with Load DataCard.
        For Each Shown As Integer In {1, 2, 3}
            Main.CurrentCard = Shown
            Dim t As Timer = AnswerFile(f)
            CallPrivate(Card.btnLoadDataCard, "OnClick", EventArgs.Empty)
            t.Dispose()
        Next

        Dim Lost As New List(Of String)
        For Each kv In Values
            ' These boxes are not part of the backup card; the EWS lines are shown from the DTC's
            ' programs when the card is filled.
            If {"txtEws1", "txtEws2", "txtEws3", "txtEws4", "txtEws5", "txtEws6", "txtBlueBlocks1", "txtBlueBlocks2", "txtBlueSafeArea", "txtHardDeck", "txtLaserCode1", "txtLaserCode2",
                "txtLaserLST1", "txtLaserLST2", "txtRedBlocks1", "txtRedBlocks2", "txtRedSafeArea"}.Contains(kv.Key.Name) Then Continue For
            If kv.Key.Text <> kv.Value Then Lost.Add(kv.Key.Name & "=" & kv.Key.Text & "/" & kv.Value)
        Next
        Assert.Empty(Lost)
    End Sub

    <Fact>
    Public Sub PrintPageDrawsTheShownCardScaledIntoTheMargins()
        Dim Page As New Bitmap(850, 1100)
        Dim g As Graphics = Graphics.FromImage(Page)
        g.Clear(Color.White)
        Main.CurrentCard = 1
        Card.lblDepName.Text = "KUNSAN"
        Dim e As New PrintPageEventArgs(g, New Rectangle(50, 50, 750, 1000), New Rectangle(0, 0, 850, 1100), New PageSettings)
        Card.PrintCardPage(Nothing, e)
        g.Dispose()

        Assert.False(e.HasMorePages)
        ' The card (4:3) fills the margin width: text shows inside, nothing is drawn outside.
        Dim Ink As Integer = 0
        For y As Integer = 50 To 50 + 750 * 3 \ 4 - 1 Step 2
            For x As Integer = 50 To 799 Step 2
                If Page.GetPixel(x, y).R < 250 Then Ink += 1
            Next
        Next
        Assert.True(Ink > 0)
        Assert.Equal(Color.White.ToArgb, Page.GetPixel(20, 20).ToArgb)
        Assert.Equal(Color.White.ToArgb, Page.GetPixel(400, 50 + 750 * 3 \ 4 + 20).ToArgb)
    End Sub

    <Fact>
    Public Sub KneeboardPageIsWrittenAsDdsAndPreviewedFromThere()
        Dim Dir As String = TempDir()
        Directory.CreateDirectory(Path.Combine(Dir, "KoreaObj"))
        Main.threeddatadir = Dir & Path.DirectorySeparatorChar
        Main.objectdir = Path.Combine(Dir, "elsewhere") & Path.DirectorySeparatorChar
        Dim Left(15) As fclsMain.Kneeboard
        Dim Right(15) As fclsMain.Kneeboard
        Left(0).Nr = 5 ' data card, left half
        Right(0).Nr = 2 ' blank page
        For i As Integer = 1 To 15
            Left(i).Nr = -1
            Right(i).Nr = -1
        Next
        CallPrivate(Card, "UpdateKneeboardMulti", Left, Right, False)

        Dim Written As String = Path.Combine(Dir, "KoreaObj", "7982.dds")
        Assert.True(File.Exists(Written))
        Dim Page As Bitmap = DevIL.DevIL.LoadBitmap(Written)
        Assert.Equal(New Size(2048, 2048), Page.Size)

        Dim Preview As New fclsKneeboardMulti
        Dim Half As Bitmap = DirectCast(CallPrivate(Preview, "GetOriginal", 0, True), Bitmap)
        ' The preview reads the page just written, not an empty (transparent) page.
        Assert.NotEqual(0, Half.GetPixel(512, 1024).A)
        Preview.Dispose()
    End Sub

    <Fact>
    Public Sub KneeboardGroundChartThatCannotBeBuiltLeavesThePreview()
        OpenMission(30)
        ' The multi-page kneeboard's version. Kunsan has no layout file, and the stand-in game's
        ' objectives give the chart builder no parking data to draw.
        Main.Build = 20777
        Dim Seen As String = Nothing
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim Kb As fclsKneeboardMulti = Application.OpenForms.OfType(Of fclsKneeboardMulti)().FirstOrDefault(Function(f) f.Visible)
                               If Kb Is Nothing Then Exit Sub
                               t.Stop()
                               ' Left page 2 set to "Dep Ground Chart" in its combo.
                               Try
                                   Kb.cboLeft2.SelectedIndex = 13
                                   Seen = Kb.lblShowingLeft.Text
                               Catch ex As Exception
                                   Seen = ex.GetType().Name
                               End Try
                               Kb.btnCancel.PerformClick()
                           End Sub
        t.Start()
        CallPrivate(Card.btnKneeboard, "OnClick", EventArgs.Empty)
        t.Dispose()
        Assert.Equal("2: Dep Ground Chart", Seen)
    End Sub

    ' ------------------------------------------------------------------ rules

    <Theory>
    <InlineData(0, 1000, "GRN ")>
    <InlineData(30000, 2500, "BLU ")>
    <InlineData(30000, 2499, "WHT ")>
    <InlineData(16405, 3000, "WHT ")>
    <InlineData(16404, 3000, "GRN ")>
    <InlineData(2625, 200, "AMB ")>
    <InlineData(2624, 5000, "RED ")>
    Public Sub SolderaCodeTakesTheWorseOfVisibilityAndCloud(ByVal FogFt As Integer, ByVal CloudFt As Integer, ByVal Code As String)
        Assert.Equal(Code, Card.SolderaColCode(FogFt, CloudFt))
    End Sub

    <Fact>
    Public Sub TrendReportsAShiftOnceWithinTwoHours()
        Dim L As New F4Utils.CampLib
        Card.tblWeather(2).CumulusLayer = 3000
        Card.BasicWeather.ShiftTime = New Long() {CLng(10 * L.CampaignHours), CLng(13 * L.CampaignHours)}
        Card.BasicWeather.ShiftType = New Long() {3, 4}
        Dim TrendWT As Integer = 0
        Dim Args() As Object = {0, CUInt(9 * L.CampaignHours), 0, TrendWT, New PointF(0, 0)}
        Dim Trend As String = DirectCast(CallPrivate(Card, "GetTrend", Args), String)
        Assert.StartsWith("BECMG ", Trend)
        Assert.Contains("BKN030", Trend)
        Assert.Equal(2, CInt(Args(3)))
        ' The same shift is not reported again; the next one is more than two hours away.
        Assert.Equal("NOSIG ", DirectCast(CallPrivate(Card, "GetTrend", Args), String))
    End Sub

    <Fact>
    Public Sub TafJustAfterMidnightIsIssuedTheDayBeforeAndValidFromMidnight()
        OpenMission(30)
        Dim L As New F4Utils.CampLib
        Card.BasicWeather.ShiftTime = New Long() {0, 0, 0, 0, 0}
        Card.BasicWeather.ShiftType = New Long() {1, 1, 1, 1, 1}
        ' The weather list's TAF of Kunsan for a take-off at 00:40 on day 2: issued 31 minutes
        ' earlier (the 23:55 slot of day 1), valid from 00 to 12 of day 2.
        Dim Taf As String = DirectCast(CallPrivate(Card, "CreateTaf", Point.Empty, Main.GetObjNrFromCampId(Card.tblApt(0).CampId),
                                                   CUInt(24 * L.CampaignHours + 40 * L.CampaignMinutes)), String)
        Assert.StartsWith("  FC" & vbTab & "RKJK 012355LT 0200/0212 ", Taf)
    End Sub

    <Fact>
    Public Sub AirportRowShowsFrequenciesAndClearsForNoAirport()
        Card.tblApt(0).Name = "Kunsan"
        Card.tblApt(0).TCN = "75 X"
        Card.tblApt(0).UHF = 292.1F
        Card.tblApt(0).Elv = 29.6F
        Card.tblApt(0).RWY = "36"
        Card.tblApt(0).ILS = 110.3F
        Card.tblApt(1) = New cntDataCard.Airport
        Card.tblApt(1).Name = ""
        Card.lblArrILS.Text = "old"
        Card.FillAptLabels()
        Assert.Equal("Kunsan", Card.lblDepName.Text)
        Assert.Equal("292.100", Card.lblDEP_UHF.Text)
        Assert.Equal("30", Card.lblDepElv.Text)
        Assert.Equal("110.30", Card.lblDepILS.Text)
        Assert.Equal("", Card.lblArrILS.Text)
    End Sub

    <Fact>
    Public Sub SwingTogglesTheFormationColumn()
        Card.blnSwingFlpn = False
        Card.SetSwingFltpln()
        Assert.True(Card.blnSwingFlpn)
        Assert.Equal("Swing", Card.lblFormation.Text)
        Card.SetSwingFltpln()
        Assert.Equal("Form", Card.lblFormation.Text)
    End Sub

    <Fact>
    Public Sub PackageTacanFollowsToTheLeadRowOnlyForTheSelectedFlight()
        Card.SelFltInPack = 2
        Card.txtLead_TCN.Text = "12Y"
        Card.txtTCN_1.Text = "40Y"
        Assert.Equal("40Y", Card.Packages(0).TCN)
        Assert.Equal("12Y", Card.txtLead_TCN.Text)
        Card.txtTCN_2.Text = "41Y"
        Assert.Equal("41Y", Card.txtLead_TCN.Text)
        Assert.Equal("41Y", Card.tblFlight(1).Lead_TCN)
        Card.txtWing4_Mode23.Text = "4321"
        Assert.Equal("4321", Card.tblFlight(1).Wing4_Mode23)
    End Sub

End Class
