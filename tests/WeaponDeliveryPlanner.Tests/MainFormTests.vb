Imports System.IO
Imports System.Reflection
Imports System.Runtime.CompilerServices
Imports Microsoft.Win32
Imports Xunit
Imports WeaponDeliveryPlanner

''' <summary>
''' The program's own start (My.MyApplication Startup, then fclsMain's Load) against the stand-in
''' game install (stubs/GameInstall, found through the registry that Mono keeps in a folder), then
''' the main window's jobs: a view switch, a recent file, a map check box, the measure tool,
''' Setup.ini, a mission's callsigns, a theater reload after a mission, Settings, and the lookups
''' on tables the test fills. Needs an X display (Xvfb).
''' </summary>
<Collection("MainForm")>
Public Class MainFormTests

    Private ReadOnly Main As fclsMain = WeaponDeliveryPlanner.My.MyProject.Forms.fclsMain
    Private Shared Started As Boolean = False
    ' Message boxes the program showed during Startup and Load (closed by the watcher).
    Private Shared ReadOnly StartMessages As New List(Of String)
    Private Shared LoadMessages() As String = {}
    Private Shared Watcher As Threading.Timer

    ' A message box would wait for a click no one gives: this closes each one and notes its text.
    Private Shared Sub CloseMessageBoxes(ByVal State As Object)
        For Each F As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            If F.GetType().Name = "MessageBoxForm" AndAlso F.IsHandleCreated Then
                Dim T As FieldInfo = F.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                SyncLock StartMessages
                    StartMessages.Add(F.Text & ": " & If(T Is Nothing, "", CStr(T.GetValue(F))))
                End SyncLock
                F.BeginInvoke(New MethodInvoker(AddressOf F.Close))
            End If
        Next
    End Sub

    Private Shared Function GameInstall(<CallerFilePath> Optional ByVal Me_ As String = "") As String
        ' The lowercase link to stubs/GameInstall: the terrain readers lowercase the install path.
        Return Path.GetFullPath(Path.Combine(Path.GetDirectoryName(Me_), "..", "..", "stubs", "gameinstall"))
    End Function

    Private Shared ReadOnly AppDir As String = Path.GetDirectoryName(GetType(fclsMain).Assembly.Location)

    ''' <summary>Registry key of the stand-in install, Startup, then the main form's Load (once).</summary>
    Public Sub New()
        If Started Then Exit Sub
        Started = True
        Dim Reg As String = Path.Combine(Path.GetTempPath(), "wdp-registry-" & Process.GetCurrentProcess().Id)
        Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", Reg)
        Using K As RegistryKey = Registry.LocalMachine.CreateSubKey("SOFTWARE\Benchmark Sims\Falcon BMS 4.37")
            K.SetValue("baseDir", GameInstall())
            K.SetValue("curTheater", "Korea")
            K.SetValue("PilotName", "Viper")
            K.SetValue("PilotCallsign", "Fang")
        End Using
        File.Delete(Path.Combine(AppDir, "Setup.ini"))
        Watcher = New Threading.Timer(AddressOf CloseMessageBoxes, Nothing, 500, 500)
        Dim App As Object = WeaponDeliveryPlanner.My.MyProject.Application
        App.GetType().GetMethod("MyApplication_Startup", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(App, New Object() {App, Nothing})
        ' The name the user types in the first start's name dialog.
        Call New clsIni().INIWrite(Path.Combine(AppDir, "Setup.ini"), "Main", "UserName", "Viper")
        ' Other classes of this collection mark the shared form loaded; a start begins unloaded, as
        ' the views' Load events run before the form's Load reads the database.
        Main.blnLoaded = False
        WeaponDeliveryPlanner.My.MyProject.Forms.fclsMain.Show()
        SyncLock StartMessages
            LoadMessages = StartMessages.ToArray()
        End SyncLock
    End Sub

    Private Function CallPrivate(ByVal Name As String, ParamArray Args() As Object) As Object
        Return GetType(fclsMain).GetMethod(Name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Main, Args)
    End Function

    Private Function PrivateField(ByVal Name As String) As Object
        Return GetType(fclsMain).GetField(Name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(Main)
    End Function

    Private Shared Function Ini(ByVal Section As String, ByVal Key As String) As String
        Return New clsIni().INIRead(Path.Combine(AppDir, "Setup.ini"), Section, Key)
    End Function

    Private Shared ReadOnly TeFile As String = Path.Combine(GameInstall(), "Data", "Campaign", "te_new.tac")

    ''' <summary>
    ''' Mono may leave a quit message queued (one is posted as the start picture closes) that would end
    ''' the next dialog at once: an empty dialog, shown until its timer ticks, takes it first.
    ''' </summary>
    Private Shared Sub TakeQueuedQuit()
        Dim Ticked As Boolean = False
        For Try_ As Integer = 1 To 5
            Using f As New Form, t As New Timer With {.Interval = 50}
                AddHandler t.Tick, Sub()
                                       Ticked = True
                                       f.Close()
                                   End Sub
                t.Start()
                f.ShowDialog()
            End Using
            If Ticked Then Exit For
        Next
    End Sub

    ''' <summary>
    ''' Closes each dialog a job opens, but message boxes (the watcher's) and the file dialog, which
    ''' is answered with its proposed file (Open).
    ''' </summary>
    Private Function Answer() As Timer
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Visible).ToArray()
                                   If f.GetType().Name = "DialogForm" Then
                                       DirectCast(f.AcceptButton, Button).PerformClick()
                                   ElseIf f.Modal AndAlso f.GetType().Name <> "MessageBoxForm" Then
                                       f.Close()
                                   End If
                               Next
                           End Sub
        TakeQueuedQuit()
        t.Start()
        Return t
    End Function

    <Fact>
    Public Sub StartupAndLoad_FindTheStandInInstallAndItsTheater()
        ' First start: Setup.ini is written in the program folder, with the install Startup found.
        Assert.True(File.Exists(Path.Combine(AppDir, "Setup.ini")))
        Assert.Equal(GameInstall(), Ini("Main", "FalconDir"))
        Assert.Equal("4.37", Ini("Main", "FalconKey"))
        ' Load: the install, its version (the placeholder exe's file version) and the theater list.
        Assert.Equal(GameInstall(), Main.strFalconDir)
        Assert.Equal(37, Main.MinorPart)
        Assert.Equal(23500, Main.Build)
        Assert.Contains("Korea", Main.tscTheater.Items.Cast(Of String)())
        Assert.Equal("Korea", CStr(Main.tscTheater.SelectedItem))
        Assert.True(Main.Visible)
        Assert.True(Main.cntDataCard.Visible)
        ' The install's class, unit and vehicle tables loaded: its database is in use.
        Assert.True(Main.blnFalconDb)
        ' Nothing on the start path was missing or failed.
        Assert.Empty(LoadMessages)
    End Sub

    <Fact>
    Public Sub OptionsMenu_SwitchesViewsLikeTheToolbar()
        Main.mnuMunition.PerformClick()
        Assert.True(Main.cntMunition.Visible)
        Assert.False(Main.cntThreats.Visible)
        Assert.False(Main.tsbMunition.Enabled)
        Main.mnuDTC.PerformClick()
        Assert.True(Main.cntDTC.Visible)
        Assert.False(Main.cntMunition.Visible)
        Assert.False(Main.cntTOSS.Visible)
        Main.mnuDataCard.PerformClick()
        Assert.True(Main.cntDataCard.Visible)
    End Sub

    <Fact>
    Public Sub UpdateRecent_PutsTheOpenedFileFirstInItsListAndSavesIt()
        Main.CamTeTrn = 0
        Main.strLastCampFile = "C:\Camp\first.cam"
        Main.UpdateRecent()
        Main.strLastCampFile = "C:\Camp\second.cam"
        Main.UpdateRecent()
        Assert.Equal("1 C:\Camp\second.cam", Main.mnuRecent5.Text)
        Assert.Equal("2 C:\Camp\first.cam", Main.mnuRecent6.Text)
        Assert.True(Main.mnuRecent6.Enabled)
        Assert.Equal("C:\Camp\second.cam", Ini("Main", "Recent5"))
        ' The same file again does not move the list.
        Main.UpdateRecent()
        Assert.Equal("2 C:\Camp\first.cam", Main.mnuRecent6.Text)
    End Sub

    <Fact>
    Public Sub MapCheckBox_RedrawsItsLayer()
        Main.mnuMAP.PerformClick()
        Assert.True(Main.grpMap.Visible)
        Dim Before As Image = Main.cntMap.Image
        Assert.NotNull(Before)
        Main.chbGrid.Checked = Not Main.chbGrid.Checked
        Assert.Equal(Main.chbGrid.Checked, CBool(PrivateField("blnGrid")))
        Assert.NotSame(Before, Main.cntMap.Image)
        Main.mnuDataCard.PerformClick()
    End Sub

    <Fact>
    Public Sub MeasureTool_GivesTrackAndDistanceOfTwoPoints()
        Main.mnuMAP.PerformClick()
        Main.btnMeasure.PerformClick()
        Assert.True(Main.blnMeasure)
        Main.CurFeet = New PointF(100000, 100000)
        Main.MeasurePoints(10, 10)
        Main.CurFeet = New PointF(100000 + CSng(10 * clsPhyconst.NM_TO_FT), 100000)
        Main.MeasurePoints(20, 10)
        Assert.Equal("Trk: 090" & vbNewLine & "Dst: 10", Main.lblTrackDist.Text)
        ' A third click clears both points; turning the tool off clears them too.
        Main.MeasurePoints(30, 10)
        Assert.False(Main.blnPoint1 Or Main.blnPoint2)
        Main.btnMeasure.PerformClick()
        Assert.False(Main.blnMeasure)
        Main.mnuDataCard.PerformClick()
    End Sub

    <Fact>
    Public Sub SetupIni_WrittenAtClosingIsReadBackAtLoad()
        Main.chbWhiteMap.Checked = True
        Main.cntTOSS.strTurn = "Left"
        ' A Cards Directory with a data card picture.
        Dim Cards As String = Main.DataCardPath
        Main.DataCardPath = Path.Combine(Path.GetTempPath(), "wdp-cards-" & Process.GetCurrentProcess().Id) & Path.DirectorySeparatorChar
        Directory.CreateDirectory(Main.DataCardPath)
        Using B As New Bitmap(8, 6)
            B.Save(Main.DataCardPath & "DataCard.jpg", Imaging.ImageFormat.Jpeg)
        End Using
        Main.WriteSetup()
        Assert.Equal("Left", Ini("TOSS", "Turn"))
        Main.chbWhiteMap.Checked = False
        ' At a start the card's Load runs before Setup.ini is read.
        Main.cntDataCard.pnlPage_1.BackgroundImage = Nothing
        CallPrivate("Setup")
        Assert.True(Main.chbWhiteMap.Checked)
        Assert.Equal(New Size(8, 6), Main.cntDataCard.pnlPage_1.BackgroundImage.Size)
        Main.chbWhiteMap.Checked = False
        Main.DataCardPath = Cards
        Main.WriteSetup()
    End Sub

    <Fact>
    Public Sub SetupNames_WithFewerThanFourNumbers_EndTheCallsignRead()
        Call New clsIni().INIWrite(Path.Combine(AppDir, "Setup.ini"), "Main", "Names", "1,2")
        CallPrivate("Setup")
        Dim Read As Task = Task.Run(Sub() CallPrivate("ReadPilotCalligns"))
        Assert.True(Read.Wait(10000), "the callsign read does not end")
        Main.WriteSetup()
    End Sub

    <Fact>
    Public Sub DdsTexture_InAFolderNamedLikeIt_IsConvertedIntoTheTheatersTextures()
        Dim Tiles As String = Path.Combine(Path.GetTempPath(), "wdp-" & Process.GetCurrentProcess().Id, "tiles")
        Directory.CreateDirectory(Tiles)
        ' A8R8G8B8 .dds of one pixel: 128-byte header, then BGRA.
        Using w As New BinaryWriter(File.Create(Path.Combine(Tiles, "tile.dds")))
            w.Write(&H20534444) : w.Write(124) : w.Write(&H100F) : w.Write(1) : w.Write(1)
            w.Write(4) : w.Write(0) : w.Write(1) : w.Write(New Byte(43) {})
            w.Write(32) : w.Write(&H41) : w.Write(0) : w.Write(32)
            w.Write(&HFF0000) : w.Write(&HFF00) : w.Write(&HFF) : w.Write(&HFF000000UI)
            w.Write(&H1000) : w.Write(New Byte(15) {}) : w.Write(New Byte() {0, 0, 255, 255})
        End Using
        Dim Bmp As String = Path.Combine(AppDir, "Textures", "Korea", "tile.bmp")
        File.Delete(Bmp)
        WithTheTe(Sub() Assert.True(Main.GetDDSTexture(Path.Combine(Tiles, "tile"))))
        Assert.True(File.Exists(Bmp))
        Directory.Delete(Path.GetDirectoryName(Tiles), True)
    End Sub

    <Fact>
    Public Sub OlderInstall_BinaryTables_TakeTheSquadronStoresOverride()
        ' A 4.33 install's objects folder: binary tables (the stand-in's hold XML text) and an
        ' SSD override of entry 0.
        Dim Objects As String = Path.Combine(Path.GetTempPath(), "wdp-objects-" & Process.GetCurrentProcess().Id)
        Directory.CreateDirectory(Path.Combine(Objects, "SSD"))
        File.Copy(Path.Combine(GameInstall(), "Data", "TerrData", "objects", "FALCON4_SSD.xml"), Path.Combine(Objects, "FALCON4.ssd"), True)
        File.WriteAllText(Path.Combine(Objects, "SSD", "SSD_0.xml"), "<SSD><Index>0</Index><Stores>1 2 3</Stores></SSD>")
        Dim SaveDir As String = Main.objectdir, SaveMinor As Integer = Main.MinorPart
        Dim Xml As FieldInfo = GetType(fclsMain).GetField("g_bUseXmlDatabase", BindingFlags.Instance Or BindingFlags.NonPublic)
        Try
            Main.objectdir = Objects
            Main.MinorPart = 33
            Xml.SetValue(Main, False)
            GetType(fclsMain).GetField("blnReadFromXml", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(Main, False)
            Main.LoadDatabase()
            Assert.Equal(New Byte() {1, 2, 3}, Main.SquadronStoresDataTable(0).Stores)
        Finally
            Main.objectdir = SaveDir
            Main.MinorPart = SaveMinor
            Xml.SetValue(Main, True)
            Main.LoadDatabase()
            Directory.Delete(Objects, True)
        End Try
    End Sub

    <Fact>
    Public Sub OpenedMission_NamesItsFlightsByCallsign()
        Dim SaveFlt = Main.FlightTable
        Try
            Assert.True(Main.OpenCampaignFile(TeFile))
            Using Sel As New fclsSelection
                Sel.FillNodes()
                Assert.Equal({"Fang1 F-16C", "Cobra1 F-16C"}, Sel.tvwSelection.Nodes(0).Nodes(0).Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text))
            End Using
        Finally
            Main.FlightTable = SaveFlt
        End Try
    End Sub

    <Fact>
    Public Sub TheaterReload_AfterOpeningAMission_FindsTheMissionsTheater()
        Dim SaveFlt = Main.FlightTable
        Try
            Using t As Timer = Answer()
                Main.cntDataCard.OpenFile(TeFile)
            End Using
            Dim Before As Integer = StartMessages.Count
            ' As a theater pick or Settings reloads it.
            Main.SetTheater()
            Assert.True(Main.blnThrFound)
            Assert.Equal(Before, StartMessages.Count)
        Finally
            Main.FlightTable = SaveFlt
            Main.blnMissionLoaded = False
        End Try
    End Sub

    <Fact>
    Public Sub Settings_PointedAtTheLauncher_KeepsTheInstallFolder()
        Dim Before As Integer = StartMessages.Count
        Using t As Timer = Answer()
            Main.mnuSettings.PerformClick()
        End Using
        Assert.Equal(GameInstall(), Main.strFalconDir)
        Assert.Equal(Before, StartMessages.Count)
    End Sub

    <Fact>
    Public Sub PptLookups_AnswerFromThePptAndVehicleTables()
        Dim Ppt(1) As fclsMain.PPTini
        Ppt(0).Name = "SA-2" : Ppt(0).Code = "2" : Ppt(0).Range = 25
        Ppt(1).Name = "Search" : Ppt(1).Code = "S" : Ppt(1).Range = 60
        Main.PPT = Ppt
        Assert.Equal(CSng(25 * clsPhyconst.NM_TO_FT), Main.GetSAMRng("sa-2"))
        Assert.Equal("S", Main.GetSAMCode("Search"))
        Assert.Equal("SA-2", Main.GetSAMName("2"))
        Assert.Equal(0.0F, Main.GetSAMRng("SA-99"))
        Assert.Equal("", Main.GetSAMCode("SA-99"))
        Assert.Equal("", Main.GetSAMName("X"))
    End Sub

    ''' <summary>Job with stubs/GameInstall's TE open; the campaign tables other tests read are put back.</summary>
    Private Sub WithTheTe(ByVal Job As Action)
        Dim SaveObj = Main.ObjectiveTable
        Dim SaveFlt = Main.FlightTable
        Try
            Assert.True(Main.OpenCampaignFile(Path.Combine(GameInstall(), "Data", "Campaign", "te_new.tac")))
            Job()
        Finally
            Main.ObjectiveTable = SaveObj
            Main.FlightTable = SaveFlt
        End Try
    End Sub

    <Fact>
    Public Sub MapAirports_AreNamedAtTheMissionsAirbases()
        ' The program's own Korea airports against the TE: each airbase has the airport of its
        ' campaign id on it, and the map writes that airport's name there ("Names / Data"), right of
        ' the airbase's icon.
        WithTheTe(Sub()
                      Main.chbAptName.Checked = True
                      Dim Map As Bitmap = DirectCast(CallPrivate("DrawMapAirports", New Bitmap(CInt(Main.CampH / Main.FeetPerPixel), CInt(Main.CampH / Main.FeetPerPixel))), Bitmap)
                      Dim Bases = Main.ObjectiveTable.Where(Function(o) Main.AirportTable.Any(Function(a) a.campId = o.campId)).ToArray()
                      Assert.Equal(2, Bases.Length)
                      For Each O In Bases
                          Dim Apt = Main.AirportTable.First(Function(a) a.campId = O.campId)
                          Assert.InRange(Math.Abs(Apt.x - O.simPostion.x) + Math.Abs(Apt.y - O.simPostion.y), 0, 3000)
                          Dim X As Integer = CInt(Apt.x / Main.FeetPerPixel)
                          Dim Y As Integer = CInt((Main.CampH - Apt.y) / Main.FeetPerPixel)
                          Assert.Contains(Enumerable.Range(X + 30, 40), Function(i) Enumerable.Range(Y + 2, 40).Any(Function(j) Map.GetPixel(i, j).A > 0))
                      Next
                  End Sub)
    End Sub

    <Fact>
    Public Sub DtcCharts_DrawAndSaveTheAirbasesGroundAndParkingCharts()
        If Directory.Exists(Path.Combine(AppDir, "Charts")) Then Directory.Delete(Path.Combine(AppDir, "Charts"), True)
        Main.strParkingChart1 = ""
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms
                                   If TypeOf f Is fclsChart Then f.Close() : Exit For
                               Next
                           End Sub
        ' The DTC's airport page shows Osan AB; its Charts button opens the chart dialog, closed
        ' once it has loaded.
        WithTheTe(Sub()
                      Main.cntDTC.Database(Main.AirportTable.First(Function(a) a.campId = 2).id)
                      t.Start()
                      GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Main.cntDTC.btnChart, {EventArgs.Empty})
                      t.Dispose()
                  End Sub)
        ' Both were drawn from the airbase's runway, taxiway and parking points.
        Dim Ground As String = Main.strLayoutLoc.Replace("\"c, Path.DirectorySeparatorChar)
        Assert.EndsWith(Path.Combine("Osan AB", "Osan AB_ACG.png"), Ground)
        Assert.Equal(New Size(5324, 4096), Image.FromFile(Ground).Size)
        Assert.True(File.Exists(Path.Combine(Path.GetDirectoryName(Ground), "Osan AB_APC_RWY09.png")))
    End Sub

    <Fact>
    Public Sub KneeboardGroundChart_IsDrawnAndTurnedToThePortraitPage()
        If Directory.Exists(Path.Combine(AppDir, "Charts")) Then Directory.Delete(Path.Combine(AppDir, "Charts"), True)
        Main.strAPTLayout = ""
        Dim Chart As Bitmap = Nothing
        WithTheTe(Sub()
                      Main.cntDataCard.lblDepName.Text = "Osan AB"
                      Chart = DirectCast(GetType(fclsKneeboardMulti).GetMethod("GetGroundChart", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(New fclsKneeboardMulti, {0, 0, True}), Bitmap)
                  End Sub)
        ' The new chart (5324 x 4096) is saved, then turned a quarter for the page.
        Assert.Equal(New Size(4096, 5324), Chart.Size)
        Assert.NotEmpty(Directory.GetFiles(Path.Combine(AppDir, "Charts"), "Osan AB_ACG.png", SearchOption.AllDirectories))
    End Sub

    <Fact>
    Public Sub CampaignLookups_FindRowsByIdAndAnswerMinusOneWhenAbsent()
        Dim SaveObj = Main.ObjectiveTable
        Dim SaveFlt = Main.FlightTable
        Try
            Dim O As New BMSUtils.Objective
            O.id.num_ = 77 : O.id.creator_ = 1 : O.campId = 12 : O.x = 10 : O.y = 20 : O.entityType = 105
            Main.ObjectiveTable = {New BMSUtils.Objective, O}
            Dim F As New BMSUtils.Flight
            F.id.num_ = 5 : F.id.creator_ = 2
            Main.FlightTable = {F}
            Dim Id As New BMSUtils.F4Structs.VU_ID With {.num_ = 77, .creator_ = 1}
            Assert.Equal(1, Main.GetObjNrFromCampId(12))
            Assert.Equal(1, Main.GetObjNr(Id))
            Assert.Equal(5, Main.GetObjCt(Id))
            Assert.Equal(5.0F, Main.GetObjDistToPoint(Id, New PointF(13, 24)))
            Assert.Equal(0, Main.GetFlightNr(New BMSUtils.F4Structs.VU_ID With {.num_ = 5, .creator_ = 2}))
            Assert.Equal(-1, Main.GetObjNrFromCampId(99))
            Assert.Equal(-1, Main.GetObjNr(New BMSUtils.F4Structs.VU_ID With {.num_ = 77, .creator_ = 9}))
            Assert.Equal(-1, Main.GetFlightNr(Id))
            Assert.Equal(-1, Main.GetObjCt(CUInt(1234)))
        Finally
            Main.ObjectiveTable = SaveObj
            Main.FlightTable = SaveFlt
        End Try
    End Sub

End Class
