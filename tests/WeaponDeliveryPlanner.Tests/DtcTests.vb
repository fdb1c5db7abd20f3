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
        Save.SaveCallsign_OpenSTPT(f)
        Save.SaveCallsign_IFF(f)
        Assert.NotEqual("", Ini.INIRead(f, "STPT", "target_80"))
        Assert.NotEqual("", Ini.INIRead(f, "IFF", "Mode1 On"))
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

End Class
