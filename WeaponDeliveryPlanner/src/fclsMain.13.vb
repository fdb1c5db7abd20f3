' Prepares and queries the terrain of the selected theater for this form. InitNewTerrain derives
' sample counts and grid scale factors from the byte size of a square raw heightmap, then
' InitTransverseMercator reads Theater.txt and turns the theater center into projection offsets
' for its corner. SetDirectories, getStupidTheaterNames and GetThrFromDef pick the theater
' folders, CreateTerrainDB loads theater.map and the level 2 tile file into terrainDB, and
' ReadTextBin fills textureSet. SetTheaterGrid, GetTerrainHeight and GetTileInfo then read this
' shared state, so the loaders have to run before them.
Option Strict Off
Option Explicit On
Imports System.IO
Imports System.Text
Imports BMSUtils.BMSUtils.Terrain
Imports System.Math

Partial Public Class fclsMain
    Inherits System.Windows.Forms.Form

    ' Variables for tileset-to-texture correlation

    'constants

    Private Sub InitNewTerrain()
        ' The default path is used only when HeightmapFile was not set earlier;
        ' ReadNewTerrainElvLoc also assigns it.
        If HeightmapFile Is Nothing Then
            HeightmapFile = terraindir & "NewTerrain\Heightmaps\HeightMap.raw"
        End If
        ' A missing heightmap leaves every size value and the projection metadata as they were,
        ' and InitTransverseMercator is not called.
        If File.Exists(HeightmapFile) = False Then
            Exit Sub
        End If

        Dim Len As UInt64
        ' Only the byte length is needed, so the file is opened read-only and closed at once; any
        ' open failure returns quietly with nothing changed.
        Try
            Using fs As New BinaryReader(System.IO.File.Open(HeightmapFile, FileMode.Open, FileAccess.Read))
                Len = fs.BaseStream.Length
                fs.Close()
            End Using
        Catch ex As Exception
            Exit Sub
        End Try

        ' The raw file holds 16-bit samples in a square, so samples per side is sqrt(bytes / 2).
        ' Example: 8,388,608 bytes give 4,194,304 samples and 2048 per side. A length that is not
        ' twice a perfect square gives a fractional root, which the assignment converts.
        HEIGHTMAP_SAMPLES_UINT = Math.Sqrt(Len / 2)
        HEIGHTMAP_SAMPLES = HEIGHTMAP_SAMPLES_UINT
        HEIGHTMAP_TOTAL_SAMPLES = HEIGHTMAP_SAMPLES_UINT * HEIGHTMAP_SAMPLES_UINT
        ' HEIGHTMAP_SIZE is the last sample index, and GRID_OFFSET below is half of it, so the
        ' grid origin sits at the middle sample.
        TransverseMercatorMeta.HEIGHTMAP_SIZE = HEIGHTMAP_SAMPLES - 1
        ' The theater width is fixed at 1,024,000 m whatever the file size, so with 2048 samples
        ' each sample spans 500 m.
        TransverseMercatorMeta.METER_RES = 1024000 / HEIGHTMAP_SAMPLES 'METER_RES = horizontal (meters) per heightmap sample
        ' Multiplying back gives 1024 km (2048 * 500 / 1000) for any sample count, as long as
        ' METER_RES holds the quotient exactly.
        THEATER_SIZE_KM = HEIGHTMAP_SAMPLES * TransverseMercatorMeta.METER_RES / 1000F
        THEATER_SIZE_M = THEATER_SIZE_KM * 1000

        ' Kilometers per sample, 0.5 in the 2048 example, so KM_TO_GRID is 2.
        GRID_TO_KM = THEATER_SIZE_KM / HEIGHTMAP_SAMPLES
        KM_TO_GRID = 1 / GRID_TO_KM

        ' Feet per sample, using the meters-to-feet factor of L; FT_TO_GRID is its reciprocal.
        TransverseMercatorMeta.GRID_TO_FT = TransverseMercatorMeta.METER_RES * L.METERS_TO_FT
        TransverseMercatorMeta.FT_TO_GRID = 1 / TransverseMercatorMeta.GRID_TO_FT
        TransverseMercatorMeta.GRID_OFFSET = TransverseMercatorMeta.HEIGHTMAP_SIZE / 2

        ' Runs only after the sizes are set, and only when the heightmap exists and could be
        ' opened.
        InitTransverseMercator()
    End Sub

    ''' <summary>
    ''' Reads name=value lines from NewTerrain\Theater.txt into TransverseMercatorMeta, then
    ''' projects the center point to get the corner offsets.
    ''' </summary>
    Private Sub InitTransverseMercator()
        Dim strFile As String
        'the required file to be present in the theater for NEW terrain
        strFile = terraindir & "NewTerrain\Theater.txt"
        If File.Exists(strFile) Then
            Dim fs As FileStream
            Dim sr As StreamReader
            Dim strMessage As String, strCompare As String
            Dim strName As String, strValue As String
            Dim nLoc As Integer
            ' FileShare.ReadWrite lets the file be read while another process holds it open.
            fs = New FileStream(strFile, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
            sr = New StreamReader(fs)
            Try
                Do While sr.EndOfStream = False
                    strMessage = sr.ReadLine
                    If Not IsNothing(strMessage) Then
                        ' nLoc > 0 skips lines without '=' and lines that start with it. Mid is
                        ' 1-based, so the name is everything before '=' and the value everything
                        ' after it. Names are lowercased but not trimmed: "center latitude=37.5"
                        ' matches, while "center latitude = 37.5" does not.
                        nLoc = strMessage.IndexOf("=")
                        If nLoc > 0 Then
                            strName = Mid(strMessage, 1, nLoc)
                            strValue = Mid(strMessage, nLoc + 2, strMessage.Length)
                            If LCase(strName) = "theater name" Then
                                TransverseMercatorMeta.theaterName = strValue
                            End If
                            If LCase(strName) = "theater size in km" AndAlso IsNumeric(strValue) Then
                                ' Theater size is given in kilometers and stored in meters.
                                TransverseMercatorMeta.theaterSizeInMeters = CDbl(strValue) * 1000
                            End If
                            If LCase(strName) = "center latitude" AndAlso IsNumeric(strValue) Then
                                TransverseMercatorMeta.centerLat = strValue
                            End If
                            If LCase(strName) = "center longitude" AndAlso IsNumeric(strValue) Then
                                TransverseMercatorMeta.centerLon = strValue
                                ' The projection meridian is taken from the center longitude.
                                TransverseMercatorMeta.Meridian = TransverseMercatorMeta.centerLon
                            End If
                            If LCase(strName) = "projection string" Then
                                Dim aTokens As String()
                                Dim nloc2 As Integer
                                Dim strName2 As String
                                ' The whole line is split on spaces and each name=value token is
                                ' checked. "+x_0" and "+y_0" are compared case-sensitively, unlike
                                ' the line names above.
                                aTokens = strMessage.Split(" ")
                                For i As Integer = 0 To aTokens.Length - 1
                                    nloc2 = aTokens(i).IndexOf("=")
                                    If nloc2 > 0 Then
                                        strName2 = Mid(aTokens(i), 1, nloc2)
                                        strValue = Mid(aTokens(i), nloc2 + 2, aTokens(i).Length)
                                        If strName2 = "+x_0" AndAlso IsNumeric(strValue) Then
                                            TransverseMercatorMeta.offsetX = strValue
                                        End If
                                        If strName2 = "+y_0" AndAlso IsNumeric(strValue) Then
                                            TransverseMercatorMeta.offsetY = strValue
                                        End If
                                    End If
                                Next
                            End If
                        End If
                    End If
                Loop
                'Calculate GeoReference offsets and scaling
                Dim obj As New NETGeographicLib.TransverseMercator
                ' Forward projects the center latitude and longitude about the meridian and writes
                ' the easting and northing into offsetX and offsetY.
                obj.Forward(TransverseMercatorMeta.Meridian, TransverseMercatorMeta.centerLat, TransverseMercatorMeta.centerLon, TransverseMercatorMeta.offsetX, TransverseMercatorMeta.offsetY)
                ' Subtracting half the theater size moves the reference from the center to the
                ' corner, for example 512,000 m on each axis for a 1024 km theater.
                TransverseMercatorMeta.offsetX -= TransverseMercatorMeta.theaterSizeInMeters / 2
                TransverseMercatorMeta.offsetY -= TransverseMercatorMeta.theaterSizeInMeters / 2
            Catch ex As Exception

            End Try
            ' Reached after any error as well, because the Catch is empty; fields set before the
            ' failure keep their values.
            fs.Flush()
            fs.Close()
        Else
            ' Only the missing file is reported; the projection metadata keeps its earlier values.
            MessageBox.Show("File not found:" & vbCrLf & strFile)
        End If
    End Sub
    'Number of Theaters 

    Private Sub SetTheaterGrid()
        ' Fills Grid with one converted position string for each whole-degree latitude and
        ' longitude point that covers the theater, from the origin corner to one degree past the
        ' far corner.
        Dim strANorth As String, strAnCoord As String
        Dim strAEast As String, strAeCoord As String
        Dim Astart As Single, Astop As Single
        Dim Aestart As Single, Aestop As Single
        Dim ncomma As Integer
        Dim DimY As Integer
        Dim TempX As Single, TempAT As Single, TempATe As Single
        Dim tempstr As String, tempstr2 As String
        Dim GridY As Integer, GridX As Integer
        Dim Tmpstring As String, vtmpstring As String
        Dim NorthC As String, EastC As String
        Dim ThrSize As Integer


        '1. Get the size of the theater in degree
        'Theater size is undefined, the correct theater definition is then unknown (Normandy?)
        'Set theater size to "somethin reasonable" (I think 4i/NOE doesn't provide info about the theater size yet)
        If CampaignTable(0).TheaterSizeX < 10 Then
            ' A campaign TheaterSizeX below 10 is treated as undefined, and the size comes from
            ' the TheaterTable row intTheaterRow instead.
            ThrSize = TheaterTable(intTheaterRow).ThrSize
        Else
            ThrSize = CampaignTable(0).TheaterSizeX
        End If

        ' The theater size in km becomes feet on both axes, so converting this far corner gives
        ' the largest north and east degrees.
        TempX = ThrSize * P.KM_TO_FT
        TempAT = ThrSize * P.KM_TO_FT

        tempstr = ""
        tempstr2 = ""
        Tmpstring = objC.FeetToCoordsBoth(TempAT, TempX)
        strANorth = objC.GetNorthDeg(Tmpstring)
        ncomma = strANorth.IndexOf(",")
        ' Keeps the text before the first comma, the whole degrees of a "ddd,mm.mmm" value. If
        ' that text is not numeric, Astop stays 0.
        strANorth = Mid(strANorth, 1, ncomma)
        If IsNumeric(strANorth) = True Then
            Astop = CSng(strANorth)
        End If
        strAEast = objC.GetEastDeg(Tmpstring)
        ncomma = strAEast.IndexOf(",")
        strAEast = Mid(strAEast, 1, ncomma)
        If IsNumeric(strAEast) = True Then
            Aestop = CSng(strAEast)
        End If

        'Set generic coordinates (grid 0,0 coordinates)
        TempX = 0.1
        ' 0.1 ft on both axes stands for the grid origin and gives the starting degrees.
        TempAT = 0.1
        Tmpstring = objC.FeetToCoordsBoth(TempAT, TempX)
        NorthC = objC.GetNorthDeg(Tmpstring)
        EastC = objC.GetEastDeg(Tmpstring)
        ncomma = NorthC.IndexOf(",")
        NorthC = Mid(NorthC, 1, ncomma)
        If IsNumeric(NorthC) = True Then
            Astart = CSng(NorthC)
        End If
        ncomma = EastC.IndexOf(",")
        EastC = Mid(EastC, 1, ncomma)
        If IsNumeric(EastC) = True Then
            Aestart = CSng(EastC)
        End If

        TempX = 0.1

        '2. Get the size of the theater in feet
        TempAT = ThrSize * P.KM_TO_FT

        '6. Determine Top/Western loc, Bottom/Eastern loc
        'Modify: Get new bottom/west point of theater (cut off everything below 0?)
        If g_bEnableNewTerrain Then
            Dim pointW As Integer
            Dim tmpstring3 As String, strAeWcoord As String
            strAeWcoord = ""

            ' For new terrain, the corner at full north and 0.1 ft east can lie west of the
            ' origin's longitude, so Aestart takes the smaller of the two. CInt rounds the degree
            ' value.
            tmpstring3 = objC.FeetToCoordsBoth(TempAT, TempX)
            strAeWcoord = objC.GetEastDeg(tmpstring3)
            ncomma = strAeWcoord.IndexOf(",")
            strAeWcoord = Mid(strAeWcoord, 1, ncomma)
            If IsNumeric(strAeWcoord) = True Then
                pointW = CInt(strAeWcoord)
                Aestart = Math.Min(Aestart, pointW)
            End If
        End If


        ' One extra degree on each axis makes the loops cover the partial degree at the far edge.
        ' The loop bounds are CInt-rounded.
        Astop += 1
        Aestop += 1

        'Find the the coordinates of all tiles for the given grid array
        vtmpstring = ""
        For x = CInt(Astart) To CInt(Astop)
            For y = CInt(Aestart) To CInt(Aestop)
                strANorth = ""
                strAEast = ""

                ' Zero-pads degrees to three digits, so 37 becomes "037,00.000/", giving the
                ' "ddd,mm.mmm/ddd,mm.mmm" string that CoordsToFeet takes.
                If x < 10 Then
                    strANorth = "00" & x & ",00.000/"
                Else
                    If x < 100 And x >= 10 Then
                        strANorth = "0" & x & ",00.000/"
                    Else
                        strANorth = x & ",00.000/"
                    End If
                End If
                If y < 10 Then
                    strAEast = "00" & y & ",00.000"
                Else
                    If y < 100 And y >= 10 Then
                        strAEast = "0" & y & ",00.000"
                    Else
                        strAEast = y & ",00.000"
                    End If

                End If
                tempstr = strANorth & strAEast

                If g_bEnableNewTerrain Then
                    ' The current projection metadata is copied into objC before each conversion,
                    ' and the result comes back through vtmpstring. The legacy branch uses the
                    ' origin read by CreateTerrainDB.
                    objC.TransverseMercatorMeta = TransverseMercatorMeta
                    objC.ConvertLatLonToSimXY(x, y, True, vtmpstring)
                Else
                    vtmpstring = objC.CoordsToFeet(tempstr, FALCON_ORIGIN_LAT, FALCON_ORIGIN_LONG)
                End If

                'build the theater grid
                GridX = x - Astart
                ' Indexes are offsets from the start degrees, so Grid(0, 0) is the origin corner;
                ' Grid must already be dimensioned for the whole span.
                GridY = y - Aestart
                With Me
                    .Grid(GridX, GridY) = vtmpstring
                End With
            Next
        Next
    End Sub

    ''' <summary>
    ''' Returns the TheaterTable index whose cleaned name contains ThrName, ignoring case; the first
    ''' match wins. Otherwise it looks for an alias and returns -1 if nothing matches.
    ''' </summary>
    Private Function GetThrFromDef(ByVal ThrName As String) As Integer
        Dim step1 As Integer

        GetThrFromDef = -1
        'Locate the theater in the theater definition file
        For step1 = 0 To TheaterTable.Length - 1
            If InStr(LCase(L.FixName(New String(TheaterTable(step1).name))), LCase(ThrName)) > 0 Then
                GetThrFromDef = step1
                Exit For
            End If
        Next
        If GetThrFromDef < 0 Then
            Dim stupid As String
            For index = 0 To arrStupidThr.Length - 1
                ' The alias lookup compares CurTheater, not the ThrName argument. The outer loop
                ' does not stop after a hit, so the last matching alias entry decides, and ThrName
                ' is reused as a scratch variable.
                If LCase(CurTheater) = LCase(arrStupidThr(index).Stupid) Then
                    stupid = arrStupidThr(index).Good
                    For step1 = 0 To TheaterTable.Length - 1
                        ThrName = L.FixName(New String(TheaterTable(step1).name))
                        If LCase(stupid) = LCase(ThrName) Then
                            GetThrFromDef = step1
                            Exit For
                        End If
                    Next
                End If
            Next
        End If
    End Function

    Private Sub SetDirectories(ByVal ThrNr As Integer)

        ' An index outside arrTheaters leaves every directory and the tileset as they were.
        If ThrNr >= 0 And ThrNr < arrTheaters.Length Then
            objectdir = arrTheaters(ThrNr).objectdir
            threeddatadir = arrTheaters(ThrNr).threeDDataDir
            campaigndir = arrTheaters(ThrNr).campaigndir
            artdir = arrTheaters(ThrNr).artdir
            terraindir = arrTheaters(ThrNr).terraindir
            simdatadir = arrTheaters(ThrNr).simdatadir
            sounddir = arrTheaters(ThrNr).sounddir
            tileSet = arrTheaters(ThrNr).tileset
            If Not tileSet Is Nothing Then
                ' Double quotes are stripped from the tileset name, because it becomes part of
                ' file names in CreateTerrainDB and ReadTextBin.
                tileSet = tileSet.Replace(Chr(34), "")
            End If
            If sounddir Is Nothing Then
                ' With no sound folder defined, the default Data\Sounds folder under strFalconDir
                ' is used.
                sounddir = strFalconDir & "\Data\Sounds\"
            End If
        End If


    End Sub

    ''' <summary>
    ''' Loads alias=name pairs from StupidThrNames.txt beside the program into arrStupidThr, which
    ''' GetThrFromDef uses for the fallback lookup.
    ''' </summary>
    Private Sub getStupidTheaterNames()

        Dim strMessage As String
        Dim fs As FileStream
        Dim sr As StreamReader
        Dim strCompare As String
        Dim filename As String, thefile As String
        Dim strStupid As String, strGood As String
        Dim st As Integer
        Dim strName As String, strValue As String

        filename = ProgramPath & "\" & "StupidThrNames.txt"
        StupidCount = 0

        If File.Exists(filename) Then

            fs = New FileStream(filename, FileMode.Open, FileAccess.Read)
            sr = New StreamReader(fs)

            Try
                Do While sr.EndOfStream = False

                    strMessage = sr.ReadLine

                    strCompare = Mid(strMessage, 1, 1)
                    st = strMessage.IndexOf("=")
                    ' Lines starting with '#' and lines without '=' are skipped. An '=' in the
                    ' first column still counts and gives an empty alias.
                    If strCompare <> "#" AndAlso st >= 0 Then

                        ' The array grows by one for each accepted line, and StupidCount ends as
                        ' the number of entries.
                        ReDim Preserve arrStupidThr(StupidCount)
                        strStupid = Mid(strMessage, 1, st)
                        strStupid = Trim(strStupid)
                        ' Mid starting at st + 2 begins just after '=', and both sides are
                        ' trimmed, so "a = b" and "a=b" give the same entry.
                        strGood = Mid(strMessage, st + 2, strMessage.Length)
                        strGood = Trim(strGood)

                        arrStupidThr(StupidCount).Stupid = strStupid
                        arrStupidThr(StupidCount).Good = strGood

                        StupidCount += 1

                    End If


                Loop

            Catch ex As Exception
                ' A read error is reported, and the entries read before it stay in arrStupidThr.
                MessageBox.Show("An error has occurred with reading file:" & vbCrLf & filename & vbCrLf & "Error: " & ex.Message,
                                "Open File",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error)
            End Try
            fs.Flush()
            fs.Close()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds terrainDB from a theater folder. It reads theater.map, picks the tile file for the
    ''' tileset, loads its level 2 data, and returns False only when no tile file is found.
    ''' </summary>
    Private Function CreateTerrainDB(ByVal PathName As String) As Boolean
        Dim TerrainDotMapFilePath As String = ""
        Dim TerrainDotLxFilePath As String = ""

        Dim mapFileReader As New TheaterDotMapFileReader
        Dim lxFileReader As New TheaterDotLxFileReader

        If PathName = "" Then Return False

        Dim theaterdir As String = ""

        'If the path doesn't end with \Terrain\ then fix it
        Try
            ' The Try covers the first call, when terrainDB may not exist yet.
            terrainDB.TheaterDotLxFiles = Nothing
            terrainDB.TheaterDotMap = Nothing
        Catch
        End Try

        terrainDB = New BMSUtils.BMSUtils.Terrain.TerrainDB

        ' The path is lowercased and trimmed, so the "terrain\" test below ignores case.
        PathName = LCase(PathName)
        PathName = Trim(PathName)

        Dim strTerrain As String = "terrain\"
        ' Mid from Length - 7 returns the last 8 characters, the length of "terrain\". So
        ' "...\korea\" becomes "...\korea\terrain\", and a path that already ends in "terrain\" is
        ' kept.
        If Mid(PathName, PathName.Length - 7, PathName.Length) <> strTerrain Then
            PathName &= strTerrain
        End If
        TerrainDotMapFilePath = PathName & "theater.map"
        terrainDB.TheaterDotMap = mapFileReader.ReadTheaterDotMapFile(TerrainDotMapFilePath)

        'Get the origin of the Falcon World (NOTE: NOT the origin of this Console Map Theater!)
        'Based on empirical tests, it appears that the Falcon World Origin is always 0,0...
        FALCON_ORIGIN_LONG = terrainDB.TheaterDotMap.baseLong
        ' The map's base latitude and longitude become the origin that the legacy branch of
        ' SetTheaterGrid passes to CoordsToFeet.
        FALCON_ORIGIN_LAT = terrainDB.TheaterDotMap.baseLat

        If tileSet <> "" Then
            ' GetDirectoryName on a path ending in a separator returns the folder itself, so the
            ' file is looked for inside the terrain folder. With no tileset the path stays empty,
            ' File.Exists fails, and the fallbacks run.
            TerrainDotLxFilePath = System.IO.Path.GetDirectoryName(PathName) & System.IO.Path.DirectorySeparatorChar & "theater_" & tileSet & ".L2"
            Dim strOBJFile As String
            strOBJFile = System.IO.Path.GetDirectoryName(PathName) & System.IO.Path.DirectorySeparatorChar & "theater_" & tileSet & ".O2"
        End If
        If Not File.Exists(TerrainDotLxFilePath) Then

            'fallback to the default g_TileSet (Alternatives)
            If g_sTileSet <> "" Then
                ' The order is the theater's tileset, then g_sTileSet, then plain theater.L2.
                ' tileSet is updated to the choice, so later loading and ReadTextBin use the same
                ' name.
                tileSet = g_sTileSet
                TerrainDotLxFilePath = System.IO.Path.GetDirectoryName(PathName) & System.IO.Path.DirectorySeparatorChar & "theater_" & tileSet & ".L2"
                Dim strOBJFile As String
                strOBJFile = System.IO.Path.GetDirectoryName(PathName) & System.IO.Path.DirectorySeparatorChar & "theater_" & tileSet & ".O2"
            End If
            If Not File.Exists(TerrainDotLxFilePath) Then

                'If not found, then vanilla (standard)
                tileSet = ""
                TerrainDotLxFilePath = System.IO.Path.GetDirectoryName(PathName) & System.IO.Path.DirectorySeparatorChar & "theater.L2"
                Dim strOBJFile As String
                strOBJFile = System.IO.Path.GetDirectoryName(PathName) & System.IO.Path.DirectorySeparatorChar & "theater.O2"
            End If
        End If


        'For some Theaters the ending might be .O2 in LOD2
        If File.Exists(TerrainDotLxFilePath) Then

            ' The array gets one slot per level, but only level 2 is loaded; the other slots stay
            ' Nothing. TileIdAtLoc reads slot 2.
            ReDim Preserve terrainDB.TheaterDotLxFiles(terrainDB.TheaterDotMap.NumLODs - 1)

            For Z As Integer = 0 To terrainDB.TheaterDotMap.NumLODs - 1
                Try
                    If Z = 2 Then
                        terrainDB.TheaterDotLxFiles(Z) = lxFileReader.LoadTheaterDotLxFile(Z, PathName, tileSet)
                    End If

                Catch ex As Exception
                    ' A failed load only shows a warning, and the function still returns True.
                    If Z = 2 Then
                        MessageBox.Show("Failed to load terrain files: L" & Z & "/O" & Z &
                                        vbCrLf & vbCrLf & "No elevation data available", "Caution", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                End Try
            Next

            Return True

        Else
            MessageBox.Show("Terrain elevation files not found", "Caution", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            'found no terrain subdir, so it's NOT a 4i/NOE theater folder
            Return False
        End If


    End Function

    ''' <summary>
    ''' Reads the raw sample nearest to a point in feet. It returns -999 when the heightmap is
    ''' missing and -998 on any error.
    ''' </summary>
    Public Function ReadNewTerrainElvLoc(ByVal feetNorth As Single, ByVal feetEast As Single) As Integer
        Dim retval As Integer = -999
        Dim filepath = terraindir & "NewTerrain\Heightmaps\Heightmap.raw"

        If File.Exists(filepath) = False Then
            Return retval
        End If
        HeightmapFile = filepath

        Try
            Dim n As UInt32 'adjusted offset in heightmap file
            Dim HALF_P_U As UInt32
            Dim row As UInt32, column As UInt32


            Using fs As New BinaryReader(File.Open(filepath, FileMode.Open, FileAccess.Read))
                ' The first sample read here is discarded, because the position is set again
                ' before the real read.
                fs.ReadUInt16()
                ' Samples per side is recomputed from the file length, as in InitNewTerrain.
                HALF_P_U = Math.Sqrt(CType(fs.BaseStream.Length, UInt32) / 2)
                ' Rows count down from the north edge and columns from the west, using CampH and
                ' CampW as the full extents. Example: 2048 samples and feetNorth = CampH / 4 give
                ' row 1536. A negative result overflows the UInt32 conversion and ends in -998.
                row = ((CampH - feetNorth) / CampH) * HALF_P_U
                column = (feetEast / CampW) * HALF_P_U

                'Double Check
                If row >= HALF_P_U Then
                    ' A point on or past the far edge is clamped to the last row or column.
                    row = HALF_P_U - 1
                End If
                If column >= HALF_P_U Then
                    column = HALF_P_U - 1
                End If
                ' Samples are stored row by row at 2 bytes each, so the offset is (row * side +
                ' column) * 2.
                n = row * HALF_P_U * 2 + column * 2

                If n >= 0 And n < fs.BaseStream.Length Then
                    fs.BaseStream.Position = n
                    ' The sample is read as a signed 16-bit value; if the offset falls outside the
                    ' file, -999 is returned.
                    retval = fs.ReadInt16
                End If


            End Using
        Catch ex As Exception
            retval = -998
        End Try
        GC.Collect()

        Return retval
    End Function

    ''' <summary>
    ''' Tests the same heightmap path that ReadNewTerrainElvLoc reads.
    ''' </summary>
    Private Function CheckNewTerrain() As Boolean

        Dim filepath = terraindir & "NewTerrain\Heightmaps\Heightmap.raw"

        If File.Exists(filepath) = True Then
            Return True
        End If

        Return False
    End Function

    ''' <summary>
    ''' Returns 0 when terrain is not loaded, because the result is never assigned then. The
    ''' heightmap sentinels -999 and -998 pass through as heights, and exceptions give 0.
    ''' </summary>
    Public Function GetTerrainHeight(ByVal feetNorth As Single, ByVal feetEast As Single) As Single
        Dim heightCalculator As New BMSUtils.BMSUtils.Terrain.TerrainHeightCalculator

        If terrainLoaded = True Then
            If NewTerrainElvLoaded = True Then
                Try
                    GetTerrainHeight = ReadNewTerrainElvLoc(feetNorth, feetEast)
                Catch ex As Exception
                    GetTerrainHeight = 0
                End Try
            Else
                Try
                    GetTerrainHeight = heightCalculator.CalculateTerrainHeight(feetNorth, feetEast, terrainDB)
                Catch ex As Exception
                    GetTerrainHeight = 0
                End Try
            End If
        End If

    End Function

    ''' <summary>
    ''' Parses the texture bin file into textureSet. Removing "terrain\" from the lowercased path
    ''' gives the theater folder, and the tileset selects "texture_&lt;tileset&gt;.bin".
    ''' </summary>
    Private Function ReadTextBin(ByVal PathName As String) As Boolean
        PathName = LCase(PathName)
        PathName = PathName.Replace("terrain\", "")
        Dim pFile As String = PathName & "texture\texture"

        'New: Apply tilset
        If tileSet <> "" Then
            pFile = pFile & "_" & tileSet & ".bin"
        Else
            pFile &= ".bin"
        End If
        If Not File.Exists(pFile) Then Return False

        'read the tile bin file
        Dim fs As FileStream
        Dim offset As Integer
        Dim strTemp As String
        Dim cnt As Integer
        fs = New FileStream(pFile, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
        ' The buffer has one byte more than the file, because VB array bounds are upper indexes.
        Dim buffer(fs.Length) As Byte
        fs.Read(buffer, 0, fs.Length)
        fs.Close()

        offset = 0
        'BMS, the new terrain engine runs with a different tileset arrangement
        TextureSets = BitConverter.ToInt32(buffer, offset)
        offset += 4
        TextureTiles = BitConverter.ToInt32(buffer, offset)
        offset += 4
        ReDim Preserve textureSet(TextureSets - 1)

        For ts = 0 To textureSet.Length - 1

            textureSet(ts).nTiles = BitConverter.ToInt32(buffer, offset)
            offset += 4
            textureSet(ts).Type = buffer(offset)
            offset += 1
            ' A set with zero tiles gets an empty array, so its tile loop is skipped.
            ReDim textureSet(ts).Tiles(textureSet(ts).nTiles - 1)

            For el = 0 To textureSet(ts).Tiles.Length - 1
                ' Tile numbers assume 16 slots per set, so set 3, tile 5 becomes 53. GetTileInfo
                ' splits numbers the same way.
                cnt = (ts * 16) + el


                textureSet(ts).Tiles(el).tileNr = cnt
                ' The 20-byte name is decoded with the system default code page and passed through
                ' L.FixName.
                textureSet(ts).Tiles(el).tName = L.FixName(System.Text.Encoding.Default.GetString(buffer, offset, 20))
                offset += 20

                textureSet(ts).Tiles(el).Areas = BitConverter.ToInt32(buffer, offset)
                offset += 4
                textureSet(ts).Tiles(el).Paths = BitConverter.ToInt32(buffer, offset)
                offset += 4

                'Read the Tile Areas
                If textureSet(ts).Tiles(el).Areas <> 0 Then
                    ReDim textureSet(ts).Tiles(el).TileAreas(textureSet(ts).Tiles(el).Areas - 1)
                    For i = 0 To textureSet(ts).Tiles(el).TileAreas.Length - 1
                        textureSet(ts).Tiles(el).TileAreas(i).AreaType = BitConverter.ToInt32(buffer, offset)
                        offset += 4
                        textureSet(ts).Tiles(el).TileAreas(i).Radius = BitConverter.ToSingle(buffer, offset)
                        offset += 4
                        textureSet(ts).Tiles(el).TileAreas(i).CenterX = BitConverter.ToSingle(buffer, offset)
                        offset += 4
                        textureSet(ts).Tiles(el).TileAreas(i).CenterY = BitConverter.ToSingle(buffer, offset)
                        offset += 4
                    Next
                End If

                'Read the Tile Paths
                If textureSet(ts).Tiles(el).Paths <> 0 Then
                    ReDim textureSet(ts).Tiles(el).TilePaths(textureSet(ts).Tiles(el).Paths - 1)
                    For i = 0 To textureSet(ts).Tiles(el).TilePaths.Length - 1
                        textureSet(ts).Tiles(el).TilePaths(i).PathType = BitConverter.ToInt32(buffer, offset)
                        offset += 4
                        textureSet(ts).Tiles(el).TilePaths(i).Width = BitConverter.ToSingle(buffer, offset)
                        offset += 4
                        textureSet(ts).Tiles(el).TilePaths(i).StartX = BitConverter.ToSingle(buffer, offset)
                        offset += 4
                        textureSet(ts).Tiles(el).TilePaths(i).StartY = BitConverter.ToSingle(buffer, offset)
                        offset += 4
                        textureSet(ts).Tiles(el).TilePaths(i).EndX = BitConverter.ToSingle(buffer, offset)
                        offset += 4
                        textureSet(ts).Tiles(el).TilePaths(i).EndY = BitConverter.ToSingle(buffer, offset)
                        offset += 4
                    Next
                End If

            Next

        Next
        Return True
    End Function

    ''' <summary>
    ''' Finds the tile number at a point and splits it into set and index by 16, so 53 gives set 3,
    ''' index 5. The tileSet parameter hides the field of the same name.
    ''' </summary>
    Public Sub GetTileInfo(ByVal FeetN As Integer, ByVal FeetE As Integer, ByRef TileNr As Integer, ByRef tileSet As Integer, ByRef NumInSet As Integer, ByRef aType As Integer)

        TileNr = TileIdAtLoc(FeetN, FeetE)
        tileSet = Math.Floor(TileNr / 16)
        NumInSet = TileNr - (tileSet * 16)
        ' When no tile is found, TileNr is -1, which gives set -1 and index 15; aType then becomes
        ' -1.
        If tileSet >= 0 AndAlso tileSet < textureSet.Length Then
            aType = textureSet(tileSet).Type
        Else
            aType = -1
        End If
    End Sub

    ''' <summary>
    ''' Returns -1 when terrain is not loaded or level 2 has no L data. Otherwise it finds the
    ''' nearest elevation post and returns that post's texture id from level 2.
    ''' </summary>
    Private Function TileIdAtLoc(ByVal FeetN As Single, ByVal FeetE As Single) As Integer

        Dim theLODLevel As Integer = 2
        If terrainLoaded = False Then Return -1
        If terrainDB.TheaterDotLxFiles(theLODLevel).L Is Nothing Then Return -1

        Dim theColumn As Int32 = 0, theRow As Int32 = 0
        Dim locator As New NearestElevationPostColumnAndRowCalculator
        locator.GetNearestElevationPostColumnAndRowForNorthEastCoordinates(FeetN, FeetE, theColumn, theRow, terrainDB)

        Dim retriever As New ColumnAndRowElevationPostRecordRetriever
        Return retriever.GetElevationPostRecordByColumnAndRow(theColumn, theRow, 2, terrainDB).TextureId

    End Function

    ''' <summary>
    ''' Searches every set without stopping, so the last match wins. It returns -1 and leaves
    ''' NumInSet unchanged when the id is not found.
    ''' </summary>
    Private Function GetTileSet(ByVal TileIdx As Integer, ByRef NumInSet As Integer) As Integer
        Dim tiles As Integer

        GetTileSet = -1

        For t = 0 To textureSet.Length - 1
            For ti As Integer = 0 To textureSet(t).Tiles.Length - 1
                If textureSet(t).Tiles(ti).tileNr = TileIdx Then
                    GetTileSet = t
                    NumInSet = ti
                End If
            Next
        Next

    End Function
End Class
