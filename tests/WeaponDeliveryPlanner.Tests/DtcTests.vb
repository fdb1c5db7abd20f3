Imports Xunit
Imports WeaponDeliveryPlanner
Imports System.IO
Imports System.Reflection

''' <summary>
''' The DTC view (cntDTC on the main form) on DTC files written into a stand-in game folder:
''' loading the callsign file, changing and saving, copying, clearing, PPT and target backups and a
''' UHF preset; then the file rules those jobs rest on.
''' </summary>
<Collection("MainForm")>
Public Class DtcTests
    Implements IDisposable

    Private ReadOnly Main As fclsMain = WeaponDeliveryPlanner.My.MyProject.Forms.fclsMain
    Private ReadOnly Dtc As cntDTC = Main.cntDTC
    Private ReadOnly Ini As New clsIni
    Private ReadOnly Games As New List(Of String)

    Public Sub New()
        Main.blnLoaded = True
        ' No theater is loaded here, so the data card (refreshed by the DTC pages) stays as it is.
        Main.blnSelectingFlight = True
        Dtc.blnLoaded = True
        Dtc.blnCamp_TE = True
        Dtc.SetVersion(True, 30000)
        Main.MinorPart = 38
        Main.Build = 30000
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Main.blnSelectingFlight = False
        For Each Game As String In Games
            Directory.Delete(Game, True)
        Next
    End Sub

    ''' <summary>
    ''' A stand-in game folder with User\Config\Viper.ini holding the given lines. A [Radio] section with
    ''' all 40 presets follows them, as in every callsign file (the loader warns about each missing one).
    ''' </summary>
    Private Function CallsignFile(ParamArray Lines() As String) As String
        Dim Game As String = Path.Combine(Path.GetTempPath(), "dtc_" & Guid.NewGuid().ToString("N"))
        Dim Config As String = Path.Combine(Game, "User", "Config")
        Directory.CreateDirectory(Config)
        Games.Add(Game)
        Dim f As String = Path.Combine(Config, "Viper.ini")
        Dim All As New List(Of String)(Lines)
        If Not All.Contains("[Radio]") Then All.Add("[Radio]")
        For i As Integer = 1 To 20
            All.Add("UHF_" & i & "=" & (250000 + i * 1000))
            All.Add("VHF_" & i & "=" & (120000 + i * 100))
        Next
        File.WriteAllLines(f, All)
        Main.strCallsignFile = f
        Return f
    End Function

    Private Function CallPrivate(ByVal Name As String, ParamArray Args() As Object) As Object
        Return GetType(cntDTC).GetMethod(Name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Dtc, Args)
    End Function

    <Fact>
    Public Sub LoadedCallsignFileShowsItsSteerpoints()
        CallsignFile("[STPT]", "target_0=1200000.000000, 1100000.000000, -1500.000000, 1")
        Dtc.GetCampFile()

        Assert.True(Dtc.blnCallsignDtcLoaded)
        Assert.Equal("Data Loaded", Dtc.lblCampLoaded.Text)
        Assert.Equal("1500", Dtc.lblElv_1.Text)
        Assert.Equal(New F4Utils.CampLib().ActionString(1), Dtc.lblAction1.Text)
        Assert.Equal("STPT 1: N", Dtc.lblSTPT_1.Text)
        Assert.Equal("STPT 2:", Dtc.lblSTPT_2.Text)
    End Sub

    <Fact>
    Public Sub ChangedSteerpointIsSavedAndReadBack()
        Dim f As String = CallsignFile("[STPT]", "target_0=1200000.000000, 1100000.000000, -1500.000000, 1")
        Dtc.GetCampFile()
        Main.tblCampSTPT(1).FalconX = 1150000
        Main.tblCampSTPT(1).FalconY = 1250000
        Main.tblCampSTPT(1).FalconZ = 2000
        Main.tblCampSTPT(1).Action = 0
        Dtc.blnCallsignSaved = False

        Main.SaveCallsign_DTC(True)

        Assert.True(Dtc.blnCallsignSaved)
        Assert.Equal("1250000.000000, 1150000.000000, -2000.000000, 0", Ini.INIRead(f, "STPT", "target_1"))
        Main.tblCampSTPT(1).FalconY = 0
        Dtc.GetCampFile()
        Assert.Equal(1250000.0F, Main.tblCampSTPT(1).FalconY)
        Assert.Equal("2000", Dtc.lblElv_2.Text)
    End Sub

    ''' <summary>
    ''' The map's Save Bullseye writes the bullseye section into the callsign file. A dialog it
    ''' opened instead (the map picture's) is closed, so the test fails rather than waits.
    ''' </summary>
    <Fact>
    Public Sub SaveBullseyeWritesTheCallsignFile()
        Dim f As String = CallsignFile()
        Main.CampBullsEye.BullseyeInfoOnMFD = True
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub() Application.OpenForms.Cast(Of Form)().Where(Function(d) d.Modal).ToList().ForEach(Sub(d) d.Close())
        t.Start()
        GetType(Button).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Main.btnSaveBullseye, New Object() {EventArgs.Empty})
        t.Dispose()

        Assert.Equal("1", Ini.INIRead(f, "Bullseye", "BullseyeInfoOnMFD"))
    End Sub

    <Fact>
    Public Sub LoadedLinesAreDrawnOnTheSteerpointsAxes()
        ' A line from FalconX 100,000 to 200,000 ft at FalconY 300,000 ft (the file gives Y first, as
        ' for the steerpoints); the map draws it as it draws them, X across and Y up.
        CallsignFile("[STPT]", "lineSTPT_0=300000.000000, 100000.000000, 0.000000", "lineSTPT_1=300000.000000, 200000.000000, 0.000000")
        Dtc.GetCampFile()
        Main.chbCallsign.Checked = True
        Dim Map As Bitmap = DirectCast(GetType(fclsMain).GetMethod("DrawMapLine", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Main, {New Bitmap(CInt(Main.CampH / Main.FeetPerPixel), CInt(Main.CampH / Main.FeetPerPixel))}), Bitmap)
        Assert.NotEqual(0, Map.GetPixel(CInt(150000 / Main.FeetPerPixel) - 1, CInt((Main.CampH - 300000) / Main.FeetPerPixel) - 1).A)
    End Sub

    <Fact>
    Public Sub NavOffsetLinesStartAtTheirSteerpoint()
        ' Steerpoint 3 at FalconX 100,000 ft, FalconY 300,000 ft (Y first in the file); the VIP lies
        ' north-east of it, so its line leaves the steerpoint up and to the right.
        CallsignFile("[STPT]", "target_2=300000.000000, 100000.000000, 0.000000, 1", "[NAV OFFSETS]", "Modesel=VIP", "VIP=3, 45, 30000, 0")
        Dtc.GetCampFile()
        Dim Map As Bitmap = DirectCast(GetType(fclsMain).GetMethod("DrawMapNavOffsets", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Main, {New Bitmap(CInt(Main.CampH / Main.FeetPerPixel), CInt(Main.CampH / Main.FeetPerPixel))}), Bitmap)
        Assert.NotEqual(0, Map.GetPixel(CInt(100000 / Main.FeetPerPixel) + 2, CInt((Main.CampH - 300000) / Main.FeetPerPixel) - 2).A)
    End Sub

    <Fact>
    Public Sub MissionSteerpointsAreCopiedToTheCallsign()
        Main.tblMissionSTPT(3).FalconX = 111
        Main.tblMissionSTPT(3).FalconY = 222
        Main.tblMissionSTPT(3).FalconZ = -333
        Main.tblMissionSTPT(3).Action = "7"
        Dtc.blnCallsignSaved = True

        Dtc.CopySTPTMtoC()

        Assert.Equal(222.0F, Main.tblCampSTPT(3).FalconY)
        Assert.Equal(-333.0F, Main.tblCampSTPT(3).FalconZ)
        Assert.Equal(7, Main.tblCampSTPT(3).Action)
        Assert.False(Dtc.blnCallsignSaved)
        Assert.False(Dtc.btnCampaign.Enabled)
    End Sub

    <Fact>
    Public Sub ClearEmptiesTheShownSteerpoints()
        CallsignFile("[STPT]", "target_0=1200000.000000, 1100000.000000, -1500.000000, 1")
        Dtc.GetCampFile()

        Dtc.ClearSTPT()

        Assert.Equal(0.0F, Main.tblCampSTPT(0).FalconY)
        Assert.Equal("", Main.tblCampSTPT(0).North)
        Assert.Equal("STPT 1:", Dtc.lblSTPT_1.Text)
    End Sub

    <Fact>
    Public Sub PptAndTargetBackupsLoadBack()
        Dim f As String = CallsignFile()
        Main.tblCampPPT(2).FalconX = 1000
        Main.tblCampPPT(2).FalconY = 2000
        Main.tblCampPPT(2).FalconRNG = 15
        Main.tblCampPPT(2).Code = "SA6"
        Main.tblCampTgt(4).FalconX = 3000
        Main.tblCampTgt(4).FalconY = 4000
        Main.tblCampTgt(4).Target = "Bridge"
        CallPrivate("SavePTH", f)
        CallPrivate("SaveTarget", f)
        Main.tblCampPPT(2).FalconRNG = 0
        Main.tblCampPPT(2).Code = ""
        Main.tblCampTgt(4).FalconY = 0
        Main.tblCampTgt(4).Target = ""

        CallPrivate("LoadPTH", f)
        CallPrivate("LoadTarget", f)

        Assert.Equal(15.0F, Main.tblCampPPT(2).FalconRNG)
        Assert.Equal("SA6", Main.tblCampPPT(2).Code)
        Assert.Equal(4000.0F, Main.tblCampTgt(4).FalconY)
        Assert.Equal("Bridge", Main.tblCampTgt(4).Target)
        Assert.Equal("Bridge", CStr(Dtc.dgvTargets.Rows(4).Cells(5).Value))
    End Sub

    ''' <summary>
    ''' A fresh install: the callsign tables as a new main form holds them and no callsign file
    ''' yet. The save writes the whole file, and Open Callsign.ini File loads it back without error.
    ''' </summary>
    <Fact>
    Public Sub SaveOnAFreshInstallWritesAWholeCallsignFile()
        Dim f As String = CallsignFile()
        File.Delete(f)
        Using Fresh As New fclsMain
            For Each Table As FieldInfo In GetType(fclsMain).GetFields().Where(Function(x) x.Name.StartsWith("Camp") AndAlso x.FieldType.DeclaringType Is GetType(fclsMain))
                Table.SetValue(Main, Table.GetValue(Fresh))
            Next
        End Using

        Main.SaveCallsign_DTC(True)

        Assert.Equal("0", Ini.INIRead(f, "EWS", "PGM 5 Flare SI"))
        Assert.NotEqual("", Ini.INIRead(f, "FCC_AGB", "Profile2_C2_BA"))
        Dtc.GetCampFile()
        Assert.Equal("Data Loaded", Dtc.lblCampLoaded.Text)
        Assert.Equal("", Dtc.lblLoadError.Text)
    End Sub

    ''' <summary>
    ''' PPT 57's Change button with the edit dialog answered: N 36,00.000, the given E, the SA-6
    ''' (14 nm) picked, then Apply (and Cancel if it stays open). Returns the message boxes shown.
    ''' </summary>
    Private Function ChangePpt57(ByVal East As String) As List(Of String)
        Dim Kept() As Object = {Main.PPT, Main.FALCON_ORIGIN_LAT, Main.FALCON_ORIGIN_LONG}
        Main.PPT = {New fclsMain.PPTini With {.Name = "SA-6", .Range = 14, .Code = "6"}}
        Main.FALCON_ORIGIN_LAT = 33
        Main.FALCON_ORIGIN_LONG = 124
        Main.tblCampPPT(1) = New fclsMain.Camp_PPT
        Dim Shown As New List(Of String)
        Dim Applied As Boolean = False
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim Dlg As fclsChangePPT = Nothing
                               For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                                   If TypeOf f Is fclsChangePPT Then
                                       Dlg = CType(f, fclsChangePPT)
                                   ElseIf f.Modal Then
                                       Shown.Add(f.Text)
                                       f.Close()
                                       Exit Sub
                                   End If
                               Next
                               If Dlg Is Nothing Then Exit Sub
                               If Applied Then Dlg.Close() : Exit Sub
                               Applied = True
                               Dlg.mxtPPT_N.Text = "36,00.000"
                               Dlg.mxtPPT_E.Text = East
                               Dlg.cboName.SelectedIndex = 0
                               ' After the tick, so the next ticks can answer a message box it shows.
                               Dlg.BeginInvoke(New MethodInvoker(AddressOf Dlg.btnApply.PerformClick))
                           End Sub
        t.Start()
        GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Dtc.btnPPT_2, {EventArgs.Empty})
        t.Dispose()
        Main.PPT = Kept(0) : Main.FALCON_ORIGIN_LAT = Kept(1) : Main.FALCON_ORIGIN_LONG = Kept(2)
        Return Shown
    End Function

    <Fact>
    Public Sub ChangedPptKeepsItsRangeInFeet()
        Assert.Empty(ChangePpt57("127,00.000"))

        Assert.Equal(CSng(14 * clsPhyconst.NM_TO_FT), Main.tblCampPPT(1).FalconRNG)
        Assert.Equal(Format(14, "0.0") & "nm", Dtc.lblPPT_RNG_2.Text)
    End Sub

    <Fact>
    Public Sub PartlyTypedPptCoordinateIsNotTaken()
        ' "___,__._12" in the box: only the last two digits typed.
        Assert.Equal({"Caution"}, ChangePpt57("   ,  . 12"))

        Assert.Equal(0.0F, Main.tblCampPPT(1).FalconRNG)
        Assert.Null(Main.tblCampPPT(1).East)
    End Sub

    ''' <summary>
    ''' Runs Conv on another thread for at most 10 s, closing the message boxes it brings; their
    ''' titles go to Shown.
    ''' </summary>
    Private Function Converted(ByVal Conv As Func(Of String), ByVal Shown As List(Of String)) As Threading.Tasks.Task(Of String)
        Dim Job = Threading.Tasks.Task.Run(Conv)
        Dim Until As Date = Now.AddSeconds(10)
        Do Until Job.Wait(100) OrElse Now > Until
            For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                If f.GetType().Name = "MessageBoxForm" AndAlso f.IsHandleCreated Then Shown.Add(f.Text) : f.BeginInvoke(New MethodInvoker(AddressOf f.Close))
            Next
        Loop
        Return Job
    End Function

    <Fact>
    Public Sub CoordinateWithoutSlashOrCommaIsRefused()
        ' A space where the '/' belongs, then decimal degrees, which have no ',' in either part.
        For Each Text As String In {"36,00.000 127,00.000", "36.500000/127.250000"}
            Dim Shown As New List(Of String)
            Dim Conv = Converted(Function() New clsCoordinates().CoordsToFeet(Text, 33, 124), Shown)
            Assert.True(Conv.IsCompleted)
            Assert.Equal("0.000000, 0.000000", Conv.Result)
            Assert.Contains("Error", Shown)
        Next
    End Sub

    <Fact>
    Public Sub DecimalDegreesGiveTheFeetOfTheirDegreesAndMinutes()
        ' The old terrain: 36.5 and 127.25 degrees are 36,30.000 and 127,15.000.
        Dim C As New clsCoordinates With {.FALCON_ORIGIN_LAT = 33, .FALCON_ORIGIN_LONG = 124}
        Dim Shown As New List(Of String)
        Dim Conv = Converted(Function() C.CoordsToFeetBoth(36.5F, 127.25F, 33, 124), Shown)
        Assert.True(Conv.IsCompleted)
        Assert.Empty(Shown)
        Assert.Equal(C.CoordsToFeet("36,30.000/127,15.000", 33, 124), Conv.Result)
    End Sub

    <Fact>
    Public Sub EastDegreesKeepTheirFirstDigitWhereCommaIsNoGroupMark()
        ' Swiss German groups digits with an apostrophe, so "127,15.000" as a whole is no number
        ' there, though its degrees and minutes are.
        Dim C As New clsCoordinates With {.FALCON_ORIGIN_LAT = 33, .FALCON_ORIGIN_LONG = 124}
        Dim Kept As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Try
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
            Dim US As String = C.CoordsToFeet("36,30.000/127,15.000", 33, 124)
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-CH")
            Assert.Equal(US, C.CoordsToFeet("36,30.000/127,15.000", 33, 124))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = Kept
        End Try
    End Sub

    <Fact>
    Public Sub LinePointOutsideTheTheaterIsNotApplied()
        Dim Kept As Double = Main.FALCON_ORIGIN_LAT
        Main.FALCON_ORIGIN_LAT = 33
        Dtc.blnCallsignSaved = True
        Dim Shown As New List(Of String)
        Dim Applied As Boolean = False
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim Dlg As fclsChangeLineSTPT = Nothing
                               For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                                   If TypeOf f Is fclsChangeLineSTPT Then
                                       Dlg = CType(f, fclsChangeLineSTPT)
                                   ElseIf f.Modal Then
                                       Shown.Add(f.Text)
                                       f.Close()
                                       Exit Sub
                                   End If
                               Next
                               If Dlg Is Nothing Then Exit Sub
                               ' Still open after the warning: Cancel.
                               If Applied Then Shown.Add("open") : Dlg.btnCancel.PerformClick() : Exit Sub
                               Applied = True
                               ' North 10 lies south of the theater; Apply as Enter presses it.
                               Dlg.mxtSTPT_N.Text = "10,00.000"
                               Dlg.BeginInvoke(New MethodInvoker(AddressOf Dlg.btnApply.PerformClick))
                           End Sub
        t.Start()
        GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Dtc.btnChangeLine31, {EventArgs.Empty})
        t.Dispose()
        Main.FALCON_ORIGIN_LAT = Kept
        Assert.Equal({"Caution", "open"}, Shown)
        Assert.True(Dtc.blnCallsignSaved)
    End Sub

    <Fact>
    Public Sub UhfPresetFromTheFileIsShown()
        CallsignFile("[Radio]", "UHF_3=305500")
        Dtc.GetCampFile()

        Assert.Equal(305500, Main.CampRadio.UHF(3))
        Assert.Equal(Format(305.5, "#0.000"), Dtc.lblUHF_Val_3.Text)
    End Sub

    ''' <summary>
    ''' A steerpoint line is Y, X, Z, action with Z always negative, and the first number loads
    ''' back into FalconY.
    ''' </summary>
    <Fact>
    Public Sub SteerpointLineIsYXNegativeZAction()
        Dim f As String = CallsignFile()
        Main.tblCampSTPT(0).FalconX = 100
        Main.tblCampSTPT(0).FalconY = 200
        Main.tblCampSTPT(0).FalconZ = 50
        Main.tblCampSTPT(0).Action = 1
        Main.tblCampSTPT(2).FalconZ = -75

        Dim Save As New clsSaveDTC
        Save.SaveCallsign_STPT(f)

        Assert.Equal("200.000000, 100.000000, -50.000000, 1", Ini.INIRead(f, "STPT", "target_0"))
        Assert.EndsWith("-75.000000, " & Main.tblCampSTPT(2).Action, Ini.INIRead(f, "STPT", "target_2"))
        Dim Load As New clsLoadDTC
        Load.GetCallsignSTPT(f)
        Assert.Equal(200.0F, Main.tblCampSTPT(0).FalconY)
        Assert.Equal(100.0F, Main.tblCampSTPT(0).FalconX)
    End Sub

    <Fact>
    Public Sub OpenAndIffSectionsNeedTheirBuild()
        Dim f As String = CallsignFile()
        Dim Save As New clsSaveDTC
        Main.MinorPart = 33
        Main.Build = 14000

        Save.SaveCallsign_OpenSTPT(f)
        Save.SaveCallsign_HarpoonSTPT(f)
        Save.SaveCallsign_IFF(f)
        Assert.Equal("", Ini.INIRead(f, "STPT", "target_80"))
        Assert.Equal("", Ini.INIRead(f, "STPT", "target_89"))
        Assert.Equal("", Ini.INIRead(f, "IFF", "Mode1 On"))

        Main.Build = 16500
        Main.CampIff.Mode3A_Code = 400
        Save.SaveCallsign_OpenSTPT(f)
        Save.SaveCallsign_IFF(f)
        Assert.NotEqual("", Ini.INIRead(f, "STPT", "target_80"))
        Assert.NotEqual("", Ini.INIRead(f, "IFF", "Mode1 On"))
        Assert.Equal("0400", Ini.INIRead(f, "IFF", "Mode3A Code"))
    End Sub

    <Fact>
    Public Sub MissingCallsignFileLoadsNothing()
        Dim f As String = CallsignFile()
        File.Delete(f)
        Dim Err As Integer

        Assert.False(New clsLoadDTC().LoadCallsign(f, True, Err))
        Assert.Equal(-1, Err)
        Dtc.GetCampFile()
        Assert.False(Dtc.blnCallsignDtcLoaded)
        Assert.Equal("Data NOT Loaded", Dtc.lblCampLoaded.Text)
    End Sub

    ''' <summary>
    ''' Harpoon STPT 99 (row 10) changed in its dialog: N 36,00.000, E 127,00.000, 1200 ft, then Apply
    ''' (any question it asks is closed). The change lands in slot 9; STPT 90 in slot 0 keeps its place.
    ''' </summary>
    <Fact>
    Public Sub ChangedHarpoonRowIsStoredInItsOwnSlot()
        Dim Kept() As Object = {Main.FALCON_ORIGIN_LAT, Main.FALCON_ORIGIN_LONG}
        Main.FALCON_ORIGIN_LAT = 33
        Main.FALCON_ORIGIN_LONG = 124
        Main.tblCampHpn(0).FalconZ = 500
        Main.tblCampHpn(9).FalconZ = 0
        Dim Applied As Boolean = False
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim Dlg As fclsChangeSTPT = Nothing
                               For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                                   If TypeOf f Is fclsChangeSTPT Then
                                       Dlg = CType(f, fclsChangeSTPT)
                                   ElseIf f.Modal Then
                                       f.Close()
                                       Exit Sub
                                   End If
                               Next
                               If Dlg Is Nothing Then Exit Sub
                               If Applied Then Dlg.Close() : Exit Sub
                               Applied = True
                               Dlg.mxtSTPT_N.Text = "36,00.000"
                               Dlg.mxtSTPT_E.Text = "127,00.000"
                               Dlg.mxtSTPT_elv.Text = "1200"
                               Dlg.BeginInvoke(New MethodInvoker(AddressOf Dlg.btnApply.PerformClick))
                           End Sub
        t.Start()
        GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Dtc.btnHpnChange_10, {EventArgs.Empty})
        t.Dispose()
        Main.FALCON_ORIGIN_LAT = Kept(0) : Main.FALCON_ORIGIN_LONG = Kept(1)

        Assert.True(Applied)
        Assert.Equal(1200.0F, Main.tblCampHpn(9).FalconZ)
        Assert.Equal(500.0F, Main.tblCampHpn(0).FalconZ)
    End Sub

    ''' <summary>
    ''' The mission's radios with a callsign file loaded: the tower VHF of the departure, divert and
    ''' recovery airfields goes to the presets labelled DEP, ARR and ALT Tower (3, 7 and 10).
    ''' </summary>
    <Fact>
    Public Sub AirfieldTowersGoToTheirLabelledVhfPresets()
        Dim Kept() As Object = {Main.arrStatIls, Main.tblAwacsTrack, Dtc.blnCallsignDtcLoaded}
        Main.arrStatIls = {New fclsMain.StationsIls With {.CampId = 1, .UHF = 251000, .VHF = 126200},
                           New fclsMain.StationsIls With {.CampId = 2, .UHF = 252000, .VHF = 127200},
                           New fclsMain.StationsIls With {.CampId = 3, .UHF = 253000, .VHF = 128200}}
        Main.tblAwacsTrack = {}
        For i As Integer = 0 To 2
            Main.cntDataCard.tblApt(i).CampId = i + 1
        Next
        Dtc.blnCallsignDtcLoaded = True

        Dtc.SetRadios()
        Main.arrStatIls = Kept(0) : Main.tblAwacsTrack = Kept(1) : Dtc.blnCallsignDtcLoaded = Kept(2)

        Assert.Equal(126200, Main.CampRadio.VHF(3))
        Assert.Equal(127200, Main.CampRadio.VHF(7))
        Assert.Equal(128200, Main.CampRadio.VHF(10))
        Assert.Equal("ALT Tower", Main.CampRadio.VHFcomment(10))
    End Sub

    ''' <summary>
    ''' The departure airfield picked with runway "0" (automatic): Kunsan (id 7) with runway 09 without
    ''' an ILS and runway 27 with one on 110.30 shows runway 27 and its ILS on the card. Osan (id 8),
    ''' with no ILS at all, shows its first runway afterwards.
    ''' </summary>
    <Fact>
    Public Sub AutomaticDepartureRunwayIsTheOneWithAnIls()
        Dim Kept() As Object = {Main.CountryTable, Main.AirportTable, Main.numAirports, Main.blnAirports, Main.intTheaterBase}
        Dim Cty As New dbwdp.DatabaseStructs.Country With {.id = 1, .theaterId = 1}
        Main.CountryTable = {Cty}
        Main.intTheaterBase = 1
        Dim Apts(1) As dbwdp.DatabaseStructs.Airport
        For a As Integer = 0 To 1
            Apts(a).id = 7 + a
            Apts(a).countryId = 1
            Apts(a).campId = 1
            Apts(a).name = If(a = 0, "Kunsan", "Osan").ToCharArray
            Apts(a).tcnBand = "X".ToCharArray
            ReDim Apts(a).runway(3)
            For r As Integer = 0 To 3
                Apts(a).runway(r).nr = If(r > 1, "", If(a = 0, If(r = 0, "09", "27"), If(r = 0, "10", "28"))).ToCharArray
            Next
        Next
        Apts(0).runway(1).ilsFreq = 11030
        Main.AirportTable = Apts
        Main.numAirports = 2
        Main.blnAirports = True

        Dtc.Departure(7, "0")
        Dim Kunsan As cntDataCard.Airport = Main.cntDataCard.tblApt(0)
        Dtc.Departure(8, "0")
        Dim Osan As cntDataCard.Airport = Main.cntDataCard.tblApt(0)
        Main.CountryTable = Kept(0) : Main.AirportTable = Kept(1) : Main.numAirports = Kept(2) : Main.blnAirports = Kept(3) : Main.intTheaterBase = Kept(4)

        Assert.Equal("27", Kunsan.RWY)
        Assert.Equal(110.3F, Kunsan.ILS)
        Assert.Equal("10", Osan.RWY)
        Assert.Equal(0.0F, Osan.ILS)
    End Sub

    <Fact>
    Public Sub SystemsFileKeepsRadarAltimeterAndDedBrightness()
        Dim f As String = CallsignFile()
        Dtc.chbSnsrPowerIncl.Checked = True
        Dtc.chbIntLghtIncl.Checked = True
        Dtc.cboRalt.Text = "ON"
        Dtc.cboDedBrt.Text = "DIM"
        CallPrivate("SaveSystems", f)
        Dtc.cboRalt.Text = "OFF"
        Dtc.cboDedBrt.Text = "OFF"

        CallPrivate("LoadSystems", f)

        Assert.Equal("ON", Dtc.cboRalt.Text)
        Assert.Equal("DIM", Dtc.cboDedBrt.Text)
        Assert.True(Dtc.chbSnsrPowerIncl.Checked)
    End Sub

    ''' <summary>
    ''' Rebuild STPT List for a flight whose first waypoint lies at grid 100 km east, 300 km north,
    ''' 15,000 ft: the rebuilt North and East stay the same when the steerpoints are saved and
    ''' loaded back.
    ''' </summary>
    <Fact>
    Public Sub RebuiltSteerpointKeepsItsCoordinatesThroughTheFile()
        Dim Kept() As Object = {Main.FlightTable, Main.SelFlightNr}
        Dim Flt As New BMSUtils.Flight
        Flt.waypoints = {New BMSUtils.Waypoint With {.GridX = 100, .GridY = 300, .GridZ = 1500}}
        Main.FlightTable = {Flt}
        Main.SelFlightNr = 0
        Dim f As String = CallsignFile()
        Dtc.SetCoordData()

        GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Dtc.btnRebuildStptList, {EventArgs.Empty})
        Main.FlightTable = Kept(0) : Main.SelFlightNr = Kept(1)
        Assert.Equal(15000.0F, Main.tblCampSTPT(0).FalconZ)
        Dim North As String = Main.tblCampSTPT(0).North
        Dim East As String = Main.tblCampSTPT(0).East
        Call New clsSaveDTC().SaveCallsign_STPT(f)
        Call New clsLoadDTC().GetCallsignSTPT(f)

        Assert.NotEqual("00,00.000", North)
        Assert.Equal(North, Main.tblCampSTPT(0).North)
        Assert.Equal(East, Main.tblCampSTPT(0).East)
    End Sub

    ''' <summary>
    ''' With no flight selected (ID -1), departure, arrival and alternate get nothing of the
    ''' first airport in the table (elevation 500 ft, TACAN 12X, runway 09), nor do the runway
    ''' lists that the card fills after them when it loads.
    ''' </summary>
    <Fact>
    Public Sub NoFlightTakesNothingOfTheFirstAirport()
        Dim Kept() As Object = {Main.AirportTable, Main.numAirports, Main.blnAirports, Main.SelFlightNr}
        Dim Apt As New dbwdp.DatabaseStructs.Airport With {.id = 7, .z = 500, .uhf = 251000, .tcnChnl = 12, .tcnRange = 40, .tcnBand = "X".ToCharArray}
        ReDim Apt.runway(3)
        Apt.runway(0).nr = "09".ToCharArray
        Main.AirportTable = {Apt}
        Main.numAirports = 1
        Main.blnAirports = True
        Main.SelFlightNr = -1

        Dtc.Departure(-1, "0")
        Dtc.Arrival(-1, "0")
        Main.cntDataCard.FillArrRWY(-1, "0")
        Dtc.Alternate(-1, "0")
        Main.cntDataCard.FillAltnRWY(-1, "0")
        Main.AirportTable = Kept(0) : Main.numAirports = Kept(1) : Main.blnAirports = Kept(2) : Main.SelFlightNr = Kept(3)

        For i As Integer = 0 To 2
            Assert.Equal(0.0F, Main.cntDataCard.tblApt(i).Elv)
            Assert.Equal("", Main.cntDataCard.tblApt(i).TCN & Main.cntDataCard.tblApt(i).RWY)
        Next
        Assert.Equal("", Main.cntDataCard.lblAltnTCN.Text)
    End Sub

End Class
