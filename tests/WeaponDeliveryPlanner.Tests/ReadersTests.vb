Imports Xunit
Imports WeaponDeliveryPlanner
Imports System.IO
Imports System.Reflection
Imports System.Runtime.CompilerServices
Imports BMSUtils

''' <summary>
''' Reading the game's data through the main form: the class tables of the stand-in game folder
''' (stubs/GameInstall), a campaign file the test writes, the map icon bundles and the terrain; then
''' the error paths the callers check.
''' </summary>
<Collection("MainForm")>
Public Class ReadersTests

    Private ReadOnly Main As fclsMain = WeaponDeliveryPlanner.My.MyProject.Forms.fclsMain

    Private Shared Function GameData(<CallerFilePath> Optional ByVal Me_ As String = "") As String
        Return Path.Combine(Path.GetDirectoryName(Me_), "..", "..", "stubs", "GameInstall", "Data") & Path.DirectorySeparatorChar
    End Function

    Private Function CallPrivate(ByVal Name As String, ParamArray Args() As Object) As Object
        Return GetType(fclsMain).GetMethod(Name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(Main, Args)
    End Function

    Private Shared Function Entity(ByVal Domain As Byte, ByVal Kind As Byte, ByVal Type As Byte) As F4Structs.Falcon4EntityClassType
        Dim e As New F4Structs.Falcon4EntityClassType
        e.vuClassData.classInfo_ = New Byte() {Domain, Kind, Type, 0, 0, 0, 0, 0}
        Return e
    End Function

    ''' <summary>
    ''' A TE file as the program reads it: Int32 offset of the directory, the blocks, then the
    ''' directory (Int32 count; per file a name length, name, UInt32 offset, UInt32 size).
    ''' </summary>
    Private Shared Function TeFile(ByVal Blocks As List(Of KeyValuePair(Of String, Byte()))) As String
        Dim f As String = Path.Combine(Path.GetTempPath(), "readers_" & Guid.NewGuid().ToString("N") & ".tac")
        Using w As New BinaryWriter(File.Create(f))
            w.Write(0)
            Dim Offsets As New List(Of Integer)
            For Each b In Blocks
                Offsets.Add(CInt(w.BaseStream.Position))
                w.Write(b.Value)
            Next
            Dim DirAt As Integer = CInt(w.BaseStream.Position)
            w.Write(Blocks.Count)
            For i As Integer = 0 To Blocks.Count - 1
                w.Write(CByte(Blocks(i).Key.Length))
                w.Write(Text.Encoding.ASCII.GetBytes(Blocks(i).Key))
                w.Write(CUInt(Offsets(i)))
                w.Write(CUInt(Blocks(i).Value.Length))
            Next
            w.Seek(0, SeekOrigin.Begin)
            w.Write(DirAt)
        End Using
        Return f
    End Function

    ''' <summary>Int16 count, Int32 version, Int32 size, then the records.</summary>
    Private Shared Function Block(ByVal Count As Short, ByVal Records As Byte()) As Byte()
        Dim ms As New MemoryStream
        Dim w As New BinaryWriter(ms)
        w.Write(Count) : w.Write(106) : w.Write(Records.Length) : w.Write(Records)
        Return ms.ToArray()
    End Function

    Private Shared Sub WriteBase(ByVal w As BinaryWriter, ByVal Num As UInteger, ByVal Type As UShort, ByVal X As Short, ByVal Y As Short)
        w.Write(Num) : w.Write(1UI) : w.Write(Type) : w.Write(X) : w.Write(Y) : w.Write(0.0F)
        w.Write(0UI) : w.Write(0S) : w.Write(CUShort(0)) : w.Write(CByte(2)) : w.Write(CShort(Num))
    End Sub

    Private Shared Sub WriteUnit(ByVal w As BinaryWriter, ByVal Num As UInteger, ByVal Type As UShort, ByVal Waypoints As Integer)
        w.Write(Type)
        WriteBase(w, Num, Type, 100, 50)
        w.Write(0UI) : w.Write(0) : w.Write(0) : w.Write(0S) : w.Write(0S)
        w.Write(New Byte(15) {}) : w.Write(New Byte(2) {}) : w.Write(CUShort(0)) : w.Write(0S) : w.Write(0S)
        w.Write(CUShort(Waypoints))
        For i As Integer = 0 To Waypoints - 1
            w.Write(CShort(100 + i * 10)) : w.Write(50S) : w.Write(CShort(i * 1000))
            w.Write(CUInt(28800000 + i * 600000)) : w.Write(CUInt(28800000 + i * 600000))
            w.Write(CByte(If(i = 0, 1, 0))) : w.Write(CByte(&H80)) : w.Write(450.0F)
            w.Write(New Byte(7) {}) : w.Write(CByte(0))
        Next
    End Sub

    Private Shared Function Campaign(ByVal ObjectiveCount As Short, ByVal UnitType As UShort) As String
        ' Objectives: an airbase and its beacon.
        Dim ms As New MemoryStream
        Dim w As New BinaryWriter(ms)
        For i As Integer = 1 To ObjectiveCount
            WriteBase(w, CUInt(i), 100US, CShort(100 + i), 50S)
            w.Write(0UI) : w.Write(0) : w.Write(New Byte() {100, 100, 0, 1, 0}) : w.Write(CByte(1)) : w.Write(0S)
            w.Write(If(i = 1, 0, 1)) : w.Write(New Byte() {2, 0}) : w.Write(1.0F)
            w.Write(1000.0F * i) : w.Write(2000.0F) : w.Write(0.0F)
            Dim Name As String = If(i = 1, "Kunsan AB", "Kunsan TACAN")
            w.Write(CByte(Name.Length)) : w.Write(Text.Encoding.ASCII.GetBytes(Name))
        Next
        Dim Objs As Byte() = Block(ObjectiveCount, ms.ToArray())

        ' Units: a package of two flights (class table 0 = flight, 1 = package).
        ms = New MemoryStream
        w = New BinaryWriter(ms)
        WriteUnit(w, 20, 101, 0)
        w.Write(CByte(2)) : w.Write(30UI) : w.Write(1UI) : w.Write(31UI) : w.Write(1UI) : w.Write(0UI) : w.Write(0UI)
        For Each Num As UInteger In {30UI, 31UI}
            WriteUnit(w, Num, UnitType, CInt(Num) - 27)
            w.Write(0UI) : w.Write(0) : w.Write(New Byte() {15, 5, 1}) : w.Write(20UI) : w.Write(1UI) : w.Write(New Byte(15) {})
            w.Write(CByte(1))
            w.Write(New Byte(31) {}) : w.Write(New Byte(15) {})
            w.Write(New Byte(15) {}) : w.Write(New Byte(3) {}) : w.Write(New Byte(15) {})
        Next
        Dim Units As Byte() = Block(3, ms.ToArray())

        ' Campaign block: zeros but the theater name (offset 1950), packed.
        Dim Cmp(2140) As Byte
        Text.Encoding.ASCII.GetBytes("Korea").CopyTo(Cmp, 1950)
        ' Packed as LZSS literals only: a flag byte 255 before every 8 bytes.
        Dim Packed As New List(Of Byte)
        For i As Integer = 0 To Cmp.Length - 1
            If i Mod 8 = 0 Then Packed.Add(255)
            Packed.Add(Cmp(i))
        Next
        ms = New MemoryStream
        w = New BinaryWriter(ms)
        w.Write(Packed.Count) : w.Write(Cmp.Length) : w.Write(Packed.ToArray())

        ' Teams: colour, stances towards teams 0 and 1, motto.
        Dim Teams As Byte() = Block(2, New Byte() {0, 2, 1, 3, 0, 1, 2, 3, 1, 3, 85, 83, 65})

        Return TeFile(New List(Of KeyValuePair(Of String, Byte())) From {
            New KeyValuePair(Of String, Byte())("test.tea", Teams),
            New KeyValuePair(Of String, Byte())("test.ver", Text.Encoding.ASCII.GetBytes("106")),
            New KeyValuePair(Of String, Byte())("test.cmp", ms.ToArray()),
            New KeyValuePair(Of String, Byte())("test.obj", Objs),
            New KeyValuePair(Of String, Byte())("test.uni", Units)})
    End Function

    ''' <summary>The class tables of an objects folder, read as XML (a build that has them).</summary>
    Private Sub LoadDatabase(ByVal Objects As String)
        Main.objectdir = Objects
        Main.DefaultObjectdir = Objects
        Main.threeddatadir = Objects
        Main.MinorPart = 36
        Main.Build = 20000
        Main.blnFalconFound = True
        Main.LoadDatabase()
    End Sub

    <Fact>
    Public Sub LoadDatabaseFillsTheClassTablesFromTheGameFolder()
        LoadDatabase(GameData() & "TerrData\objects\")

        Assert.Equal(19, Main.classTableEntries.Length)
        Assert.Equal("Mk-82", New String(Main.WeaponDataEntries(1).Name))
        Assert.Equal(531S, Main.WeaponDataEntries(1).Weight)
        Assert.Equal(42300, Main.VehicleDataEntries(0).MaxWt)
        ' Tables the XML branch names in its progress and later steps read.
        Assert.Equal(New Byte() {40, 80, 20}, Main.SquadronStoresDataTable(0).Stores)
        Assert.Single(Main.DirtyDataEntries)
        ' The 3D header goes to the form's table, not to the reader.
        Assert.Equal(2, Main.HDRTable.Parents.Length)
    End Sub

    <Fact>
    Public Sub CampaignFileOpensIntoObjectivesPackagesAndFlights()
        Main.classTableEntries = {Entity(2, 6, 1), Entity(2, 6, 2)}
        Dim f As String = Campaign(2, 100)

        Assert.True(Main.OpenCampaignFile(f))

        Assert.Equal(106, Main.intFileVer)
        Assert.Equal("Korea", Main.CampaignTable(0).TheaterName)
        Assert.Equal(2, Main.ObjectiveTable.Length)
        Assert.Equal("Kunsan TACAN", Main.ObjectiveTable(1).CampName)
        Assert.Equal(1, Main.ObjectiveTable(1).parent)
        Assert.Equal(2000.0F, Main.ObjectiveTable(0).simPostion.y)
        Assert.Single(Main.PackageTable)
        Assert.Equal(31UI, Main.PackageTable(0).element(1).num_)
        Assert.Equal(2, Main.FlightTable.Length)
        Assert.Equal(3, Main.FlightTable(0).waypoints.Length)
        Assert.Equal(4, Main.FlightTable(1).waypoints.Length)
        Assert.Equal(110S, Main.FlightTable(1).waypoints(1).GridX)
        Assert.Equal(29400000UI, Main.FlightTable(1).waypoints(1).Arrive)
        Assert.Equal(20UI, Main.FlightTable(0).package.num_)
        Assert.Equal(3, Main.UnitTable.Length)
        Assert.Equal(New Byte() {3, 1}, Main.TeamTable(1).stance)
        Assert.Equal("USA", Main.TeamTable(1).teamMotto)
    End Sub

    <Fact>
    Public Sub IconBundleGivesItsImagesByName()
        Main.blnLoaded = True
        Main.artdir = GameData() & "Art"
        Main.IconsBlue = Nothing

        CallPrivate("LoadIconBlue")

        Assert.Equal({"ICON_AIRBASE", "ICON_FLIGHT"}, Main.IconsBlue.Select(Function(i) i.Name).ToArray())
        Assert.Equal(16, Main.IconsBlue(0).Icon.Width)
        Assert.Equal(12, Main.IconsBlue(1).Icon.Height)
    End Sub

    <Fact>
    Public Sub TerrainHeightIsInterpolatedBetweenPosts()
        ' CreateTerrainDB lower-cases the path (Windows paths ignore case), so the terrain is
        ' copied to a folder whose path is lower case.
        Dim Dir As String = Path.Combine(Path.GetTempPath(), "readers_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(Dir, "terrain"))
        For Each f As String In Directory.GetFiles(Path.Combine(GameData(), "TerrData", "korea", "terrain"))
            File.Copy(f, Path.Combine(Dir, "terrain", Path.GetFileName(f)))
        Next
        Main.tileSet = ""
        Main.terrainLoaded = CBool(CallPrivate("CreateTerrainDB", Dir & Path.DirectorySeparatorChar))
        Main.NewTerrainElvLoaded = False
        Assert.True(Main.terrainLoaded)

        ' The stand-in terrain has 8 x 8 posts 1024 km / 7 apart, each 100 ft x (row + column) high:
        ' 1.5 posts north and 2.25 posts east lie at 100 x (1.5 + 2.25) = 375 ft.
        Dim Spacing As Single = Main.terrainDB.TheaterDotLxFiles(2).FeetBetweenPosts
        Assert.Equal(375.0F, Main.GetTerrainHeight(1.5F * Spacing, 2.25F * Spacing), 2)
    End Sub

    <Fact>
    Public Sub WeatherMapIsReadWhileTheGameHoldsItOpen()
        ' A version 4 map of one cell: sunny (2) at 1013 hPa, the rest zero.
        Dim f As String = Path.Combine(Path.GetTempPath(), "readers_" & Guid.NewGuid().ToString("N") & ".fmap")
        Using w As New BinaryWriter(File.Create(f))
            w.Write(4) : w.Write(1) : w.Write(1) : w.Write(2) : w.Write(1013.0F) : w.Write(New Byte(1023) {})
        End Using
        ' The game keeps the file open for reading. A read map answers -1 (5 is not accessible).
        Using Game As New FileStream(f, FileMode.Open, FileAccess.Read, FileShare.Read)
            Assert.Equal(-1, Main.ReadFMapDataNew(f, True))
        End Using
        Assert.Equal(2, Main.WeatherType(0, 0))
        Assert.Equal(1013, Main.Pressure(0, 0))

        ' An older map of one cell that ends 4 bytes short of its fifth grid is refused as too short (4).
        Using w As New BinaryWriter(File.Create(f))
            w.Write(1) : w.Write(1) : w.Write(New Byte(15) {})
        End Using
        Assert.Equal(4, Main.ReadFMapData(f, True))
    End Sub

    <Fact>
    Public Sub NewTerrainHeightAtTheTheatersSouthernAndEasternEdges()
        ' A 4 x 4 heightmap (row 0 north, column 0 west), each sample 100 ft x (4 x row + column).
        Dim Dir As String = Path.Combine(Path.GetTempPath(), "readers_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(Dir, "NewTerrain", "Heightmaps"))
        Using w As New BinaryWriter(File.Create(Path.Combine(Dir, "NewTerrain", "Heightmaps", "Heightmap.raw")))
            For i As Short = 0 To 15
                w.Write(CShort(100 * i))
            Next
        End Using
        Dim OldH As Double = Main.CampH, OldW As Double = Main.CampW
        Main.terraindir = Dir & Path.DirectorySeparatorChar
        Main.CampH = 4000 : Main.CampW = 4000
        Main.terrainLoaded = True
        Main.NewTerrainElvLoaded = True
        Try
            ' The southern edge lies in the last row, the eastern edge in the last column.
            Assert.Equal(1300.0F, Main.GetTerrainHeight(0.0F, 1000.0F))
            Assert.Equal(700.0F, Main.GetTerrainHeight(3000.0F, 4000.0F))
        Finally
            Main.NewTerrainElvLoaded = False
            Main.CampH = OldH : Main.CampW = OldW
        End Try
    End Sub

    <Fact>
    Public Sub MissingXmlTableFallsBackToTheBinaryFormWithAWarning()
        ' A copy of the game's objects folder whose weapon table is there only in the binary form
        ' (the stand-in's binary form holds the same text).
        Dim Dir As String = Path.Combine(Path.GetTempPath(), "readers_" & Guid.NewGuid().ToString("N")) & Path.DirectorySeparatorChar
        Directory.CreateDirectory(Dir)
        For Each f As String In Directory.GetFiles(GameData() & Path.Combine("TerrData", "objects"))
            File.Copy(f, Dir & Path.GetFileName(f))
        Next
        File.Move(Dir & "FALCON4_WCD.xml", Dir & "FALCON4.wcd")
        ' The warning box is closed, so the test can't wait on it.
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms
                                   If f.Modal Then f.Close() : Exit For
                               Next
                           End Sub
        t.Start()
        LoadDatabase(Dir)
        t.Dispose()

        ' The warning the box shows names the table whose XML was not found.
        Assert.Equal("WCD XML not found, reverting to binary." & vbNewLine,
                     GetType(fclsMain).GetField("LoadErrorText", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(Main))
        Assert.Equal("Mk-82", New String(Main.WeaponDataEntries(1).Name))
        ' The next table is looked for as XML again.
        Assert.NotNull(Main.WeaponListDataTable)
    End Sub

    <Fact>
    Public Sub CampaignFileWithAnUnknownUnitTypeDoesNotOpen()
        Main.classTableEntries = {Entity(2, 6, 1), Entity(2, 6, 2)}

        Assert.False(Main.OpenCampaignFile(Campaign(1, 140)))
        Assert.False(Main.OpenCampaignFile(Path.Combine(Path.GetTempPath(), "no_such_file.tac")))
    End Sub

End Class
