Imports System.IO
Imports System.Reflection
Imports dbwdp
Imports Xunit

' Tests of dbwdp through its public calls, on files written into a temp folder.
Public Class DbwdpTests
    Implements IDisposable

    ''' <summary>
    ''' Each test instance gets its own folder under the temp path, named with a fresh GUID in "N"
    ''' form (32 hex digits, no hyphens), so tests that run side by side don't share files.
    ''' </summary>
    Private ReadOnly Dir As String = Path.Combine(Path.GetTempPath(), "dbwdp-" & Guid.NewGuid().ToString("N"))

    ''' <summary>
    ''' xUnit creates a new instance of the class for every test, so this constructor makes a fresh
    ''' folder before each test body runs.
    ''' </summary>
    Public Sub New()
        Directory.CreateDirectory(Dir)
    End Sub

    ''' <summary>
    ''' xUnit calls this after each test. The recursive delete removes everything the test wrote,
    ''' including nested split-save folders such as prog\Database\Alpha.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(Dir, True)
    End Sub

    Private Function F(name As String) As String
        Return Path.Combine(Dir, name)
    End Function

    ' Fixed-width char field, as the binary readers give it.
    Private Shared Function Pad(s As String, n As Integer) As Char()
        ' Pads with NUL characters up to width n; for example, Pad("Red", 11) gives 3 letters and
        ' 8 NULs. PadRight returns a string longer than n whole, without cutting it.
        Return s.PadRight(n, ChrW(0)).ToCharArray()
    End Function

    Private Shared Function Txt(c As Char()) As String
        ' Undoes Pad by stripping trailing NULs and spaces, so a field read back padded either way
        ' compares equal to its plain text; for example, "Beta" plus 16 NULs gives "Beta".
        Return New String(c).TrimEnd(ChrW(0), " "c)
    End Function

    ''' <summary>
    ''' Fills every kind of field (fixed-width text, Short, Single) with distinct values, so a round
    ''' trip shows a field that was dropped or misread.
    ''' </summary>
    Private Shared Function MakeTheater(id As Short, name As String) As DatabaseStructs.Theater
        Dim t As New DatabaseStructs.Theater
        t.id = id : t.base = 100 : t.name = Pad(name, 20) : t.NameIdx = Pad("idx" & id, 20) : t.Map = Pad("map", 20)
        t.Directory = Pad("terrain\" & name, 60) : t.defLat = 37.5F : t.defLong = 127.25F : t.ThrSize = 1024
        t.north = 40 : t.south = 33 : t.west = 124 : t.east = 131
        Return t
    End Function

    Private Shared Function MakeCountry(id As Short, name As String, thr As Short) As DatabaseStructs.Country
        Dim c As New DatabaseStructs.Country
        c.id = id : c.name = Pad(name, 20) : c.theaterId = thr
        Return c
    End Function

    Private Shared Function MakeAirport(id As Short, countryId As Short, name As String) As DatabaseStructs.Airport
        Dim a As New DatabaseStructs.Airport
        ' The fractional coordinates (123.5, 456.25, 10.5, 20.5) are exact in binary Single, so
        ' the tests can compare them exactly after a save and load.
        a.id = id : a.countryId = countryId : a.name = Pad(name, 40) : a.campId = 55 : a.objType = 3 : a.type = 2
        a.x = 123.5F : a.y = 456.25F : a.z = 30 : a.uhf = 251000 : a.vhf = 126200
        a.tcnChnl = 75 : a.tcnBand = "X".ToCharArray : a.tcnCallsign = 1 : a.tcnRange = 40 : a.tcnType = 2
        a.layout = Pad("layout1", 40) : a.TL = 18 : a.Icao = "RKSO".ToCharArray : a.Iata = "OSN".ToCharArray
        ' ReDim gives four runway slots. Each unused slot holds a three-character NUL number
        ' rather than Nothing, and only runway 0 is filled in below.
        ReDim a.runway(3)
        For j = 0 To 3
            a.runway(j).nr = Pad("", 3)
        Next
        a.runway(0).nr = "09L".ToCharArray : a.runway(0).thresholdX = 10.5F : a.runway(0).thresholdY = 20.5F
        a.runway(0).centerX = 11 : a.runway(0).centerY = 21 : a.runway(0).ilsFreq = 10815 : a.runway(0).coarse = 90
        a.runway(0).toda = 9000 : a.runway(0).lda = 8500 : a.runway(0).width = 150 : a.runway(0).ParkingChart = "chart1".ToCharArray
        Return a
    End Function

    Private Shared Function MakeArea(id As Short, thr As Short, name As String) As DatabaseStructs.Area
        Dim a As New DatabaseStructs.Area
        a.id = id : a.TheaterId = thr : a.name = Pad(name, 40)
        a.Point1_X = 1.5F : a.Point2_Y = 2.5F : a.Point3_Z = 3.5F : a.Point4_X = 4 : a.Point5_Y = 5
        Return a
    End Function

    ' Sets every String field of a record to its own name, and Integer fields to 1. Held as
    ' ValueType, since VB copies a boxed structure passed on from an Object variable.
    Private Shared Function Fill(Of T As Structure)() As T
        ' CType at the end unboxes the filled box into the returned copy.
        Dim o As ValueType = New T
        For Each fi In GetType(T).GetFields()
            ' SetValue(o, 1) passes a boxed Integer, so the record types used with Fill must have
            ' only String and Integer public fields; SetValue throws on a field of any other type.
            If fi.FieldType Is GetType(String) Then fi.SetValue(o, fi.Name) Else fi.SetValue(o, 1)
        Next
        Return CType(o, T)
    End Function

    ''' <summary>
    ''' Compares each public field through Assert.Equal on the boxed values, so the first field that
    ''' differs fails the test and is the one reported.
    ''' </summary>
    Private Shared Sub SameFields(Of T)(expected As T, actual As T)
        For Each fi In GetType(T).GetFields()
            Assert.Equal(fi.GetValue(expected), fi.GetValue(actual))
        Next
    End Sub

    <Fact>
    Public Sub Theaters_SaveAndLoad_DatAndXml()
        Dim th As New Theater
        Dim tbl = {MakeTheater(1, "Alpha"), MakeTheater(2, "Beta")}
        For Each asXml In {False, True}
            Assert.True(th.SavetheaterTable(tbl, 7, 2, F("Theater.dat"), asXml))
            Dim back = th.LoadTheater(F("Theater.dat"), asXml)
            ' The 7 passed to the save comes back from LoadTheaterVersion in both forms.
            Assert.Equal(7, th.LoadTheaterVersion(F("Theater.dat"), asXml))
            Assert.Equal(2, back.Length)
            Assert.Equal("Beta", Txt(back(1).name))
            Assert.Equal("terrain\Beta", Txt(back(1).Directory))
            Assert.Equal(1024S, back(1).ThrSize)
            Assert.Equal(127.25F, back(1).defLong)
            Assert.Equal(131.0F, back(1).east)
        Next
        Assert.True(File.Exists(F("Theater.xml")))

        ' Read from the XML file the text fields are trimmed, and they still save to the .dat file.
        Assert.True(th.SavetheaterTable(th.LoadTheater(F("Theater.dat"), True), 7, 2, F("Theater.dat"), False))
        ' The trimmed text loaded from XML is written to the binary form and still reads back as
        ' "terrain\Beta".
        Assert.Equal("terrain\Beta", Txt(th.LoadTheater(F("Theater.dat"), False)(1).Directory))

        ' Files written where the decimal separator is a comma read back the same where it is a point.
        Dim Culture = Threading.Thread.CurrentThread.CurrentCulture
        ' Finally restores the thread's culture even when an assert fails, so later tests on this
        ' thread don't run under de-DE.
        Try
            ' Under de-DE, 37.5 is formatted "37,5", so the reads under en-US below fail if the
            ' writer used the current culture.
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
            Assert.True(th.SavetheaterTable(tbl, 7, 2, F("Theater.dat"), True))
            Assert.True(th.SaveTheaterSplit(tbl, F("prog"), 1))
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
            Assert.Equal(127.25F, th.LoadTheater(F("Theater.dat"), True)(1).defLong)
            Assert.Equal(37.5F, th.ReadTheaterXmlSplit(F("prog") & "\Database\Beta\Theater.xml").defLat)
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = Culture
        End Try
    End Sub

    <Fact>
    Public Sub Countries_SaveAndLoad_DatAndXml()
        Dim co As New Country
        Dim tbl = {MakeCountry(7, "Red", 1), MakeCountry(12, "Blue", 2)}
        For Each asXml In {False, True}
            Assert.True(co.SaveCountryTable(tbl, 2, F("Country.dat"), asXml))
            Dim back = co.LoadCountry(F("Country.dat"), asXml)
            Assert.Equal(2, back.Length)
            Assert.Equal(12S, back(1).id)
            Assert.Equal("Blue", Txt(back(1).name))
            Assert.Equal(2S, back(1).theaterId)
        Next
        ' The XML-to-binary round trip is checked for countries as well: the names loaded from XML
        ' save to .dat and read back unchanged.
        Assert.True(co.SaveCountryTable(co.LoadCountry(F("Country.dat"), True), 2, F("Country.dat"), False))
        Assert.Equal("Blue", Txt(co.LoadCountry(F("Country.dat"), False)(1).name))
    End Sub

    <Fact>
    Public Sub Airports_SaveAndLoad_DatAndXml()
        Dim ap As New Airport
        Dim tbl = {MakeAirport(4, 7, "Osan AB")}
        For Each asXml In {False, True}
            Assert.True(ap.SaveAirportTable(tbl, 1, F("Airport.dat"), asXml))
            Dim back = ap.LoadAirport(F("Airport.dat"), asXml)(0)
            Assert.Equal("Osan AB", Txt(back.name))
            Assert.Equal(456.25F, back.y)
            Assert.Equal(251000, back.uhf)
            Assert.Equal("X", Txt(back.tcnBand))
            Assert.Equal("RKSO", Txt(back.Icao))
            Assert.Equal("09L", Txt(back.runway(0).nr))
            Assert.Equal(90.0F, back.runway(0).coarse)
            Assert.Equal(8500S, back.runway(0).lda)
            Assert.Equal(10815, back.runway(0).ilsFreq)
            Assert.Equal(18, back.TL)
        Next
        Assert.True(ap.SaveAirportTable(ap.LoadAirport(F("Airport.dat"), True), 1, F("Airport.dat"), False))
        Assert.Equal("layout1", Txt(ap.LoadAirport(F("Airport.dat"), False)(0).layout))
        ' MakeAirport never sets ThresholdInDb, so the True here comes from the load path after
        ' the binary round trip.
        Assert.True(ap.LoadAirport(F("Airport.dat"), False)(0).runway(0).ThresholdInDb)

        ' The default airport that LoadAirport gives for a missing file has no runways.
        Dim def = ap.LoadAirport(F("none.dat"), True)
        ' The default record from a missing file must itself save and load as one record, even
        ' with no runways set.
        Assert.True(ap.SaveAirportTable(def, 1, F("Default.dat"), True))
        Assert.Single(ap.LoadAirport(F("Default.dat"), True))
    End Sub

    <Fact>
    Public Sub Areas_SaveAndLoad_DatAndXml()
        Dim ar As New Area
        Dim tbl = {MakeArea(1, 1, "Tanker North"), MakeArea(2, 1, "CAP East")}
        For Each asXml In {False, True}
            Assert.True(ar.SaveAreaTable(tbl, 2, F("Area.dat"), asXml))
            Dim back = ar.LoadArea(F("Area.dat"), asXml)
            Assert.Equal(2, back.Length)
            Assert.Equal("CAP East", Txt(back(1).name))
            Assert.Equal(1S, back(1).TheaterId)
            Assert.Equal(2.5F, back(1).Point2_Y)
            Assert.Equal(5.0F, back(1).Point5_Y)
        Next
        Assert.True(ar.SaveAreaTable(ar.LoadArea(F("Area.dat"), True), 2, F("Area.dat"), False))
        Assert.Equal("CAP East", Txt(ar.LoadArea(F("Area.dat"), False)(1).name))
    End Sub

    <Fact>
    Public Sub AirportsAndAreas_XmlWrittenWithACommaReadBackWhereThePointIsTheSeparator()
        ' The same culture swap as in the theater test, this time for airport and area XML;
        ' Finally restores the original culture.
        Dim Culture = Threading.Thread.CurrentThread.CurrentCulture
        Try
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
            Assert.True(New Airport().SaveAirportTable({MakeAirport(4, 7, "Osan AB")}, 1, F("Airport.dat"), True))
            Assert.True(New Area().SaveAreaTable({MakeArea(1, 1, "Tanker North")}, 1, F("Area.dat"), True))
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
            Dim a = New Airport().LoadAirport(F("Airport.dat"), True)(0)
            Assert.Equal(456.25F, a.y)
            Assert.Equal(20.5F, a.runway(0).thresholdY)
            Assert.Equal(2.5F, New Area().LoadArea(F("Area.dat"), True)(0).Point2_Y)
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = Culture
        End Try
    End Sub

    <Fact>
    Public Sub SplitSave_IsReadBackByXmlSplitReaders()
        ' Stands in for the program path; every split file is written below prog\Database.
        Dim main = F("prog")
        Dim th = {MakeTheater(1, "Alpha"), MakeTheater(2, "Beta")}
        Dim co = {MakeCountry(7, "Red", 1), MakeCountry(9, "Green", 2), MakeCountry(12, "Blue", 1)}
        Dim ap = {MakeAirport(4, 12, "Osan AB"), MakeAirport(5, 9, "Other")}
        Dim ar = {MakeArea(3, 2, "Elsewhere"), MakeArea(8, 1, "Tanker North")}
        Assert.True(New Theater().SaveTheaterSplit(th, main, -1))
        Assert.True(New Country().SaveCountrySplit(co, th, main, 1))
        Assert.True(New Airport().SaveAirportSplit(ap, co, th, main, 1))
        Assert.True(New Area().SaveAreaSplit(ar, th, main, 1))

        ' 005 reads ProgramPath & "\Database\" & <theater> & "\<file>.xml".
        Dim d = main & "\Database\Alpha\"
        Dim t = New Theater().ReadTheaterXmlSplit(d & "Theater.xml")
        Assert.Equal("Alpha", Txt(t.name))
        Assert.Equal(1024S, t.ThrSize)
        Assert.Equal("terrain\Alpha", Txt(t.Directory))
        Assert.Equal("Beta", Txt(New Theater().ReadTheaterXmlSplit(main & "\Database\Beta\Theater.xml").name))

        ' Alpha's file holds only the countries whose theaterId is 1: Red (7) and Blue (12), but
        ' not Green (9, theater 2). Blue, second in the file, reads back with XmlID 2.
        Dim c = New Country().ReadCountryXmlSplit(d & "Countries.xml")
        Assert.Equal({"Red", "Blue"}, c.Select(Function(x) Txt(x.name)).ToArray())
        Assert.Equal(2S, c(1).XmlID)

        ' Osan AB's country 12 (Blue) lies in theater 1, so it is in Alpha's file; Other's country
        ' 9 (Green) is in Beta, so it is not. Its countryId reads back as 2, Blue's XmlID, not 12.
        Dim a = New Airport().ReadAirportXmlSplit(d & "Airports.xml")
        Assert.Single(a)
        Assert.Equal("Osan AB", Txt(a(0).name))
        Assert.Equal(2S, a(0).countryId)
        Assert.Equal("chart1", Txt(a(0).runway(0).ParkingChart))
        ' An unused runway slot reads back with an empty parking chart.
        Assert.Equal("", Txt(a(0).runway(1).ParkingChart))

        ' Only Tanker North (id 8, theater 1) goes to Alpha, and it reads back with id 1, not 8.
        Dim r = New Area().ReadAreaXmlSplit(d & "Areas.xml")
        Assert.Single(r)
        Assert.Equal(1S, r(0).id)
        Assert.Equal("Tanker North", Txt(r(0).name))
    End Sub

    <Fact>
    Public Sub ThreatsAaa_SaveAndRead()
        ' Fill sets each String field to its own name and each Integer field to 1, and SameFields
        ' then checks every field after the round trip.
        Dim rec = Fill(Of DatabaseStructs.ThreatAaa)()
        ' The threat savers and readers take a folder ending in "/", not a file name.
        Call New Threats().SaveThreatsAaa({rec}, Dir & "/")
        SameFields(rec, New Threats().ReadThreatAaa(Dir & "/").Single())
    End Sub

    <Fact>
    Public Sub ThreatsSamSys_SaveAndRead()
        Dim rec = Fill(Of DatabaseStructs.ThreatSamSys)()
        Call New Threats().SaveThreatsSamSys({rec}, Dir & "/")
        SameFields(rec, New Threats().ReadThreatSamSys(Dir & "/").Single())
    End Sub

    <Fact>
    Public Sub ThreatsSamMsl_SaveAndRead()
        Dim rec = Fill(Of DatabaseStructs.ThreatSamMsl)()
        Call New Threats().SaveThreatsSamMsl({rec}, Dir & "/")
        SameFields(rec, New Threats().ReadThreatSamMsl(Dir & "/").Single())
    End Sub

    <Fact>
    Public Sub ThreatsRad_SaveAndRead()
        Dim rec = Fill(Of DatabaseStructs.ThreatRad)()
        Call New Threats().SaveThreatsRad({rec}, Dir & "/")
        SameFields(rec, New Threats().ReadThreatRad(Dir & "/").Single())
    End Sub

    <Fact>
    Public Sub Munitions_SaveAndRead()
        Dim rec = Fill(Of DatabaseStructs.Munition)()
        Call New Munition().SaveMunition({rec}, Dir & "/")
        SameFields(rec, New Munition().ReadMunition(Dir & "/").Single())
    End Sub

    <Fact>
    Public Sub FeatureInfo_WriteAndRead()
        Dim fi As New FeatureInfo
        Dim tbl(1) As DatabaseStructs.FedInfo
        For i = 0 To 1
            tbl(i).Ignore = CByte(i) : tbl(i).Name = Pad("Feature" & i, 30) : tbl(i).Shape = 2 : tbl(i).Size = 3
            tbl(i).Lenght = 10.5F * (i + 1) : tbl(i).Width = 4.25F : tbl(i).Color = Pad("Red", 11)
        Next
        fi.WriteFeatureInfo(tbl, 2, F("FedInfo.dat"))
        Dim back = fi.ReadFeature(F("FedInfo.dat"))
        Assert.Equal(2, back.Length)
        Assert.Equal(1, back(1).Ignore)
        Assert.Equal("Feature1", Txt(back(1).Name))
        ' Record 1 was written with Lenght 10.5 × (1 + 1) = 21.
        Assert.Equal(21.0F, back(1).Lenght)
        Assert.Equal(4.25F, back(1).Width)
        Assert.Equal("Red", Txt(back(1).Color))

        ' A name with a letter outside ASCII reads back as it was written.
        tbl(0).Name = Pad("Caf" & ChrW(&HE9), 30)
        ' U+00E9 is outside ASCII, so a writer that used plain ASCII would not return the same
        ' character.
        fi.WriteFeatureInfo(tbl, 2, F("FedInfo.dat"))
        Assert.Equal("Caf" & ChrW(&HE9), Txt(fi.ReadFeature(F("FedInfo.dat"))(0).Name))
    End Sub

    <Fact>
    Public Sub MissingFiles()
        ' For a missing file, every table loader gives a one-record default array in both forms,
        ' and LoadTheaterVersion gives 0.
        Dim none = F("none.dat")
        For Each asXml In {False, True}
            Assert.Single(New Theater().LoadTheater(none, asXml))
            Assert.Equal(0, New Theater().LoadTheaterVersion(none, asXml))
            Assert.Single(New Country().LoadCountry(none, asXml))
            Assert.Single(New Airport().LoadAirport(none, asXml))
            Assert.Single(New Area().LoadArea(none, asXml))
        Next
        ' The split readers for countries, airports and areas give Nothing for a missing file,
        ' while the theater split reader throws an exception derived from IOException.
        Assert.Null(New Country().ReadCountryXmlSplit(F("none.xml")))
        Assert.Null(New Airport().ReadAirportXmlSplit(F("none.xml")))
        Assert.Null(New Area().ReadAreaXmlSplit(F("none.xml")))
        Assert.ThrowsAny(Of IOException)(Function() New Theater().ReadTheaterXmlSplit(F("none.xml")))
        Assert.Null(New FeatureInfo().ReadFeature(none))
        ' The threat and munition readers get a folder that doesn't exist and give Nothing.
        Assert.Null(New Threats().ReadThreatAaa(Dir & "/none"))
        Assert.Null(New Munition().ReadMunition(Dir & "/none"))
    End Sub

    <Fact>
    Public Sub EmptyTables()
        Dim th = {MakeTheater(1, "Alpha")}
        Assert.False(New Theater().SavetheaterTable(Nothing, 1, 0, F("Theater.dat"), False))
        Assert.False(New Country().SaveCountryTable(Nothing, 0, F("Country.dat"), True))
        Assert.False(New Area().SaveAreaTable(Nothing, 0, F("Area.dat"), False))
        Assert.False(New Airport().SaveAirportTable({}, 0, F("Airport.dat"), False))
        Assert.False(File.Exists(F("Airport.dat")))
        ' A split save with 99 as its last argument returns False.
        Assert.False(New Country().SaveCountrySplit({MakeCountry(7, "Red", 1)}, th, F("p"), 99))
        Assert.False(New Area().SaveAreaSplit(Nothing, th, F("p"), 1))

        Call New FeatureInfo().WriteFeatureInfo({}, 0, F("FedInfo.dat"))
        Assert.False(File.Exists(F("FedInfo.dat")))

        ' The theater table differs: an empty array with count 0 saves, writing a file that loads
        ' as no records but keeps version 3.
        Assert.True(New Theater().SavetheaterTable({}, 3, 0, F("Theater.dat"), False))
        Assert.Empty(New Theater().LoadTheater(F("Theater.dat"), False))
        Assert.Equal(3, New Theater().LoadTheaterVersion(F("Theater.dat"), False))

        ' A radar save of an empty array reads back as an empty array, not Nothing.
        Call New Threats().SaveThreatsRad({}, Dir & "/")
        Assert.Empty(New Threats().ReadThreatRad(Dir & "/"))
        ' A munition save of Nothing leaves nothing the reader can find, so it gives Nothing.
        Call New Munition().SaveMunition(Nothing, Dir & "/")
        Assert.Null(New Munition().ReadMunition(Dir & "/"))
    End Sub
End Class
