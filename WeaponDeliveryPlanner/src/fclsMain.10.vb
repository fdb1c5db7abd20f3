' Loads a gridded weather map file into the form's shared weather arrays, and lists the
' numerically named files in a directory. Both readers copy the whole file into memory, read a
' version word and the grid dimensions, and check those against the theater and the byte count.
' They then walk the buffer with one running offset, filling each per-cell array one block at a
' time. Which blocks exist, and whether wind is stored as one level or ten, depends on FileVersion
' together with MinorPart and Build, so the block order in the file and in the code must match
' exactly. Only ReadFMapDataNew fills in defaults for fields that older files lack.
Imports System.IO
Imports GeoUtil
Imports System.Data.OleDb
Imports System.IO.MemoryMappedFiles
Imports BMSUtils
#If BMS433Updates Then
Imports BMS433Utils
#Else
Imports BMS420Utils
#End If

Partial Public Class fclsMain
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Parses the named weather map file into the shared arrays; forceCells accepts a grid whose
    ''' size differs from the theater's. Early exits return 5 (file missing or unreadable), 2 (grid
    ''' mismatch without forceCells) or 4 (implausible dimensions or too few bytes). A completed
    ''' read returns the initial -1, because no line assigns 0.
    ''' </summary>
    Public Function ReadFMapDataNew(ByVal FileName As String, ByVal forceCells As Boolean) As Integer
        ReadFMapDataNew = -1    ' 0 : Success  1 : User Break   2 : Wrong File Size    3 : Wrong Cell Size    4 : Wrong Map Parameters    5 : File not found or not accessible
        ' 6 : File created with BMS 4.33, invalid weather file (BMS cannot read such a file)
        If Not System.IO.File.Exists(FileName) Then Return 5
        ' Both calls run before the file is touched, so their effects remain even when the method
        ' later returns 2 or 4.
        SetTheaterCells()
        ClearWxValues()
        Dim FileToOpen As IO.FileInfo = New IO.FileInfo(FileName)
        ' The whole file goes into one buffer, and every later read indexes into it through
        ' FilePointer.
        Dim bytes((FileToOpen.Length - 1)) As Byte
        Try
            ' FileShare.ReadWrite lets the file be opened while another process holds it for
            ' writing; any exception while opening or reading becomes return code 5.
            Using f As FileStream = New FileStream(FileName, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                f.Seek(0, SeekOrigin.Begin)
                f.Read(bytes, 0, bytes.Length)
                f.Close()
            End Using
        Catch e As Exception
            Return 5
        End Try
        Dim FilePointer As Integer = 0
        FileVersion = BitConverter.ToUInt32(bytes, FilePointer)
        ' A first word larger than LatestFmapFileVersion means the file has no version header.
        ' FileVersion becomes 0 and the pointer stays at 0, so the same four bytes are read again
        ' below as XCELLS.
        If FileVersion > LatestFmapFileVersion Then
            FileVersion = 0
        Else
            FilePointer += 4
        End If
        ' The three date words are read only for version 6 when MinorPart is at least 35 and Build
        ' is between 20384 and 20904 inclusive; in every other case the grid size directly follows
        ' the version word.
        If FileVersion = 6 And MinorPart >= 35 And Build > 20383 And Build < 20905 Then
            Year = BitConverter.ToInt32(bytes, FilePointer)
            FilePointer += 4
            Month = BitConverter.ToInt32(bytes, FilePointer)
            FilePointer += 4
            Day = BitConverter.ToInt32(bytes, FilePointer)
            FilePointer += 4
        End If
        XCELLS = BitConverter.ToInt32(bytes, FilePointer)
        FilePointer += 4
        YCELLS = BitConverter.ToInt32(bytes, FilePointer)
        FilePointer += 4
        ' csize is the expected byte count checked below; csize1 is assigned only on the
        ' older-format path and otherwise keeps 0.
        Dim csize As Integer
        Dim csize1 As Integer
        ' Dimensions that differ from the theater's are accepted only when forceCells is True.
        If XCELLS <> TheaterXCells Or YCELLS <> TheaterYCells Then
            If Not forceCells Then Return 2
        End If
        ' Every cell holds at least weather type, pressure, temperature, wind speed and wind heading (5 x 4 bytes)
        If XCELLS <= 0 OrElse YCELLS <= 0 OrElse CLng(XCELLS) * CLng(YCELLS) * 20L > CLng(bytes.Length - FilePointer) Then Return 4
        ' wx
        ' Einige Variable für die Kopie der Orignal-Wetterdaten laden
        If FileVersion >= 5 Then
            ' Version 5 and later carry 32 bytes of map-wide values: wind heading (Int32), wind
            ' speed (Single), two stratus heights and four contrail layer heights (Int32 each).
            Map_Wind_Heading = BitConverter.ToInt32(bytes, FilePointer)
            FilePointer += 4
            Map_Wind_Speed = BitConverter.ToSingle(bytes, FilePointer)
            FilePointer += 4
            Map_StratusZ_Fair = BitConverter.ToInt32(bytes, FilePointer)
            FilePointer += 4
            Map_StratusZ_Incl = BitConverter.ToInt32(bytes, FilePointer)
            FilePointer += 4
            For i As Integer = 0 To 3
                Map_ContrailLayer(i) = BitConverter.ToInt32(bytes, FilePointer)
                FilePointer += 4
            Next
        End If
        ' Worked size for a 64 x 64 grid (4096 cells) on this path: 4+4+4+40+40 = 92 bytes per
        ' cell gives 376832. FileVersion 5 or later adds 44 fixed bytes and 18 bytes per cell
        ' (73728), 450604 in total. The check compares this figure with the whole file length,
        ' header included.
        If MinorPart >= 34 And Build > 17665 Then
            csize = XCELLS * YCELLS * 4 + XCELLS * YCELLS * 4 + XCELLS * YCELLS * 4 + XCELLS * YCELLS * 4 * 10 + XCELLS * YCELLS * 4 * 10
            If FileVersion >= 5 Then
                ' StratusLayerZ(4) + TurbulenceLayerZ(6) + TurbulenceLayerFlags(2)
                csize += 28
                csize += 16
                ' CumulusBase(4) + CumulusDensity(4) + CumulusSize(4) + HasTowerCumulus(2) form BMS 4.32
                csize += (XCELLS * YCELLS * 4) + (XCELLS * YCELLS * 4) + (XCELLS * YCELLS * 4) + (XCELLS * YCELLS * 2) + (XCELLS * YCELLS * 4)
            End If
        Else
            ' Older path: five 4-byte values per cell, so a 64 x 64 grid needs 81920 bytes, and
            ' csize1 records the same figure.
            csize = XCELLS * YCELLS * 4 + XCELLS * YCELLS * 4 + XCELLS * YCELLS * 4 + XCELLS * YCELLS * 4 + XCELLS * YCELLS * 4
            csize1 = csize
        End If

        ' Check the filesize
        If bytes.Length < csize Then
            ' The filesize is smaller than the expected value
            If MinorPart >= 34 And Build > 17665 Then
                ' On the newer path csize1 is still 0 here, so this test passes and FileVersion is
                ' set to False, i.e. zero. Every version-gated block below then uses its default
                ' instead of reading from the file.
                If bytes.Length >= csize1 Then
                    FileVersion = False
                Else
                    Return 4
                End If
            Else
                Return 4
            End If
        End If

        ' ReDim with upper bounds XCELLS and YCELLS allocates one extra row and column;
        ' Array.Clear zeroes the whole array so that unread slots hold 0.
        ReDim WeatherType(XCELLS, YCELLS)
        Array.Clear(WeatherType, 0, WeatherType.Length)
        ' x is the outer loop and y the inner one, so within each block the value for cell (x, y)
        ' lies at block offset (x * YCELLS + y) * 4, and it is stored at index (y, x).
        For x As Integer = 0 To XCELLS - 1
            For y As Integer = 0 To YCELLS - 1
                WeatherType(y, x) = BitConverter.ToInt32(bytes, FilePointer)
                FilePointer += 4
            Next
        Next

        ReDim Pressure(XCELLS, YCELLS)
        Array.Clear(Pressure, 0, Pressure.Length)
        For x As Integer = 0 To XCELLS - 1
            For y As Integer = 0 To YCELLS - 1
                ' CInt rounds to the nearest integer with ties to even, so a stored 1012.5 becomes
                ' 1012 and 1013.5 becomes 1014.
                Pressure(y, x) = CInt(BitConverter.ToSingle(bytes, FilePointer))
                FilePointer += 4
            Next
        Next

        ReDim Temperature(XCELLS, YCELLS)
        Array.Clear(Temperature, 0, Temperature.Length)
        For x As Integer = 0 To XCELLS - 1
            For y As Integer = 0 To YCELLS - 1
                Temperature(y, x) = BitConverter.ToSingle(bytes, FilePointer)
                FilePointer += 4
            Next
        Next

        ' WindSpeedNew holds ten levels per cell; it is allocated on both paths but filled only on
        ' the newer one.
        ReDim WindSpeedNew(XCELLS, YCELLS, 9)
        Array.Clear(WindSpeedNew, 0, WindSpeedNew.Length)
        If MinorPart >= 34 And Build > 17665 Then
            For x As Integer = 0 To XCELLS - 1
                For y As Integer = 0 To YCELLS - 1
                    Dim ws As Single
                    ' Files before version 3 hold one speed per cell, which is spread over the ten
                    ' levels in steps of 2.5: a stored 10 gives 10, 12.5, 15 and so on up to 32.5
                    ' at level 9.
                    If FileVersion < 3 Then
                        ws = BitConverter.ToSingle(bytes, FilePointer)
                        FilePointer += 4
                        WindSpeedNew(y, x, 0) = ws
                        ws += 2.5F
                        WindSpeedNew(y, x, 1) = ws
                        ws += 2.5F
                        WindSpeedNew(y, x, 2) = ws
                        ws += 2.5F
                        WindSpeedNew(y, x, 3) = ws
                        ws += 2.5F
                        WindSpeedNew(y, x, 4) = ws
                        ws += 2.5F
                        WindSpeedNew(y, x, 5) = ws
                        ws += 2.5F
                        WindSpeedNew(y, x, 6) = ws
                        ws += 2.5F
                        WindSpeedNew(y, x, 7) = ws
                        ws += 2.5F
                        WindSpeedNew(y, x, 8) = ws
                        ws += 2.5F
                        WindSpeedNew(y, x, 9) = ws
                    Else
                        ' From version 3 onward the ten levels of each cell are stored one after
                        ' another, 40 bytes per cell.
                        For i As Integer = 0 To 9
                            WindSpeedNew(y, x, i) = BitConverter.ToSingle(bytes, FilePointer)
                            FilePointer += 4
                        Next
                    End If
                Next
            Next
        Else
            'alte Version
            WindSpeed = New Single(XCELLS, YCELLS) {}
            ' The older path keeps a single-level WindSpeed array with one value per cell.
            Array.Clear(WindSpeed, 0, WindSpeed.Length)
            For x As Integer = 0 To XCELLS - 1
                For y As Integer = 0 To YCELLS - 1
                    WindSpeed(y, x) = BitConverter.ToSingle(bytes, FilePointer)
                    FilePointer += 4
                Next
            Next
        End If

        ReDim WindHeadingNew(XCELLS, YCELLS, 9)
        Array.Clear(WindHeadingNew, 0, WindHeadingNew.Length)
        If MinorPart >= 34 And Build > 17665 Then
            For x As Integer = 0 To XCELLS - 1
                For y As Integer = 0 To YCELLS - 1
                    Dim wh As Single
                    ' A single pre-version-3 heading is spread over the ten levels in steps of 4:
                    ' 90 gives 90, 94 and so on up to 126 at level 9. The values are not wrapped
                    ' at 360, so 350 reaches 386.
                    If FileVersion < 3 Then
                        wh = BitConverter.ToSingle(bytes, FilePointer)
                        FilePointer += 4
                        WindHeadingNew(y, x, 0) = wh
                        wh += 4
                        WindHeadingNew(y, x, 1) = wh
                        wh += 4
                        WindHeadingNew(y, x, 2) = wh
                        wh += 4
                        WindHeadingNew(y, x, 3) = wh
                        wh += 4
                        WindHeadingNew(y, x, 4) = wh
                        wh += 4
                        WindHeadingNew(y, x, 5) = wh
                        wh += 4
                        WindHeadingNew(y, x, 6) = wh
                        wh += 4
                        WindHeadingNew(y, x, 7) = wh
                        wh += 4
                        WindHeadingNew(y, x, 8) = wh
                        wh += 4
                        WindHeadingNew(y, x, 9) = wh
                    Else
                        For i As Integer = 0 To 9
                            WindHeadingNew(y, x, i) = BitConverter.ToSingle(bytes, FilePointer)
                            FilePointer += 4
                        Next
                    End If
                Next
            Next
        Else
            'alte Version (bis build 17664)
            WindHeading = New Single(XCELLS, YCELLS) {}
            ' The single-level heading array is used only on the older path, mirroring WindSpeed.
            Array.Clear(WindHeading, 0, WindHeading.Length)
            For x As Integer = 0 To XCELLS - 1
                For y As Integer = 0 To YCELLS - 1
                    WindHeading(y, x) = BitConverter.ToSingle(bytes, FilePointer)
                    FilePointer += 4
                Next
            Next
        End If

        ' All seven cloud and fog arrays are reallocated and cleared here for every version, so no
        ' value carries over from a previously loaded file.
        ReDim CumulusBase(XCELLS, YCELLS)
        Array.Clear(CumulusBase, 0, CumulusBase.Length)
        ReDim CumulusDensity(XCELLS, YCELLS)
        Array.Clear(CumulusDensity, 0, CumulusDensity.Length)
        ReDim CumulusSize(XCELLS, YCELLS)
        Array.Clear(CumulusSize, 0, CumulusSize.Length)
        ReDim HasTowerCumulus(XCELLS, YCELLS)
        Array.Clear(HasTowerCumulus, 0, HasTowerCumulus.Length)
        ReDim HasShowerCumulus(XCELLS, YCELLS)
        Array.Clear(HasShowerCumulus, 0, HasShowerCumulus.Length)
        ReDim FogEndBelowLayerMapData(XCELLS, YCELLS)
        Array.Clear(FogEndBelowLayerMapData, 0, FogEndBelowLayerMapData.Length)
        ReDim FogLayerZ(XCELLS, YCELLS)
        Array.Clear(FogLayerZ, 0, FogLayerZ.Length)

        For x As Integer = 0 To XCELLS - 1
            For y As Integer = 0 To YCELLS - 1
                ' Files older than version 5 have no cumulus block, so the base comes from the
                ' cell's weather type: 8000 for SUNNY, 5000 FAIR, 2500 POOR, 1000 INCLEMENT, and
                ' 8000 for any other type.
                If FileVersion >= 5 Then
                    CumulusBase(y, x) = BitConverter.ToSingle(bytes, FilePointer)
                    FilePointer += 4
                Else
                    CumulusBase(y, x) = 8000
                    If WeatherType(y, x) = CONDITIONS.SUNNY Then CumulusBase(y, x) = 8000
                    If WeatherType(y, x) = CONDITIONS.FAIR Then CumulusBase(y, x) = 5000
                    If WeatherType(y, x) = CONDITIONS.POOR Then CumulusBase(y, x) = 2500
                    If WeatherType(y, x) = CONDITIONS.INCLEMENT Then CumulusBase(y, x) = 1000
                End If
            Next
        Next

        For x As Integer = 0 To XCELLS - 1
            For y As Integer = 0 To YCELLS - 1
                If FileVersion >= 5 Then
                    CumulusDensity(y, x) = BitConverter.ToInt32(bytes, FilePointer)
                    FilePointer += 4
                Else
                    ' Default density when absent: 1 SUNNY, 5 FAIR, 9 POOR, 13 INCLEMENT, 5 for
                    ' any other type.
                    CumulusDensity(y, x) = 5
                    If WeatherType(y, x) = CONDITIONS.SUNNY Then CumulusDensity(y, x) = 1
                    If WeatherType(y, x) = CONDITIONS.FAIR Then CumulusDensity(y, x) = 5
                    If WeatherType(y, x) = CONDITIONS.POOR Then CumulusDensity(y, x) = 9
                    If WeatherType(y, x) = CONDITIONS.INCLEMENT Then CumulusDensity(y, x) = 13
                End If
            Next
        Next

        For x As Integer = 0 To XCELLS - 1
            For y As Integer = 0 To YCELLS - 1
                If FileVersion >= 5 Then
                    CumulusSize(y, x) = BitConverter.ToSingle(bytes, FilePointer)
                    FilePointer += 4
                Else
                    ' Default size when absent: 5 SUNNY, 3 FAIR, 2 POOR, 1 INCLEMENT, 5 for any
                    ' other type.
                    CumulusSize(y, x) = 5
                    If WeatherType(y, x) = CONDITIONS.SUNNY Then CumulusSize(y, x) = 5
                    If WeatherType(y, x) = CONDITIONS.FAIR Then CumulusSize(y, x) = 3
                    If WeatherType(y, x) = CONDITIONS.POOR Then CumulusSize(y, x) = 2
                    If WeatherType(y, x) = CONDITIONS.INCLEMENT Then CumulusSize(y, x) = 1
                End If
            Next
        Next

        For x As Integer = 0 To XCELLS - 1
            For y As Integer = 0 To YCELLS - 1
                If FileVersion >= 5 Then
                    ' Each tower flag takes a 4-byte slot in the file; only its first two bytes
                    ' are decoded, and the pointer moves past all four. Without data, only
                    ' INCLEMENT cells get 1.
                    HasTowerCumulus(y, x) = BitConverter.ToInt16(bytes, FilePointer)
                    FilePointer += 4
                Else
                    HasTowerCumulus(y, x) = 0
                    If WeatherType(y, x) = CONDITIONS.SUNNY Then HasTowerCumulus(y, x) = 0
                    If WeatherType(y, x) = CONDITIONS.FAIR Then HasTowerCumulus(y, x) = 0
                    If WeatherType(y, x) = CONDITIONS.POOR Then HasTowerCumulus(y, x) = 0
                    If WeatherType(y, x) = CONDITIONS.INCLEMENT Then HasTowerCumulus(y, x) = 1
                End If
            Next
        Next
        ' changed for File Version 7
        For x As Integer = 0 To XCELLS - 1
            For y As Integer = 0 To YCELLS - 1
                ' Shower flags exist from version 7 onward and use the same 4-byte slot with a
                ' 2-byte read; older files get 0 for every cell.
                If FileVersion >= 7 Then
                    HasShowerCumulus(y, x) = BitConverter.ToInt16(bytes, FilePointer)
                    FilePointer += 4
                Else
                    HasShowerCumulus(y, x) = 0
                End If
            Next
        Next
        For x As Integer = 0 To XCELLS - 1
            For y As Integer = 0 To YCELLS - 1
                If FileVersion >= 5 Then
                    FogEndBelowLayerMapData(y, x) = BitConverter.ToSingle(bytes, FilePointer)
                    FilePointer += 4
                Else
                    ' Default fog end when absent: 80 SUNNY, 30 FAIR, 10 POOR, 5 INCLEMENT, 30
                    ' otherwise. A POOR cell from a version 4 file therefore ends up with base
                    ' 2500, density 9, size 2, no towers and fog 10.
                    FogEndBelowLayerMapData(y, x) = 30
                    If WeatherType(y, x) = CONDITIONS.SUNNY Then FogEndBelowLayerMapData(y, x) = 80
                    If WeatherType(y, x) = CONDITIONS.FAIR Then FogEndBelowLayerMapData(y, x) = 30
                    If WeatherType(y, x) = CONDITIONS.POOR Then FogEndBelowLayerMapData(y, x) = 10
                    If WeatherType(y, x) = CONDITIONS.INCLEMENT Then FogEndBelowLayerMapData(y, x) = 5
                End If
            Next
        Next
        For x As Integer = 0 To XCELLS - 1
            For y As Integer = 0 To YCELLS - 1
                ' FogLayerZ is present from version 8 onward, and earlier files leave it at 0.
                ' Blocks are read in a fixed order, so any new block belongs after this one with
                ' its own version gate; otherwise every later offset shifts.
                If FileVersion >= 8 Then
                    FogLayerZ(y, x) = BitConverter.ToSingle(bytes, FilePointer)
                    FilePointer += 4
                Else
                    FogLayerZ(y, x) = 0
                End If
            Next
        Next
        Return (ReadFMapDataNew)
    End Function

    ''' <summary>
    ''' Variant of ReadFMapDataNew with the same return codes, differing in three ways. The date
    ''' words are read for every version 6 or later. The ten-level and single-level wind arrays are
    ''' allocated only on the branch that fills them. Cloud and fog blocks are read only for version
    ''' 5 or later, with no defaults, no shower flags and no fog layer height.
    ''' </summary>
    Public Function ReadFMapDataNewOld(ByVal fName As String, ByVal forceCells As Boolean) As Integer
        ReadFMapDataNewOld = -1    ' 0 : Success  1 : User Break   2 : Wrong File Size    3 : Wrong Cell Size    4 : Wrong Map Parameters    5 : File not found or not accessible
        ' 6 : File created with BMS 4.33, invalid weather file (BMS cannot read such a file)

        If Not System.IO.File.Exists(fName) Then Return 5
        SetTheaterCells()
        ClearWxValues()
        Dim FileToOpen As IO.FileInfo = New IO.FileInfo(fName)
        Dim bytes((FileToOpen.Length - 1)) As Byte
        Try
            Using f As FileStream = New FileStream(fName, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                f.Seek(0, SeekOrigin.Begin)
                f.Read(bytes, 0, bytes.Length)
                f.Close()
            End Using
        Catch e As Exception
            Return 5
        End Try
        Dim ptr As Integer = 0
        FileVersion = BitConverter.ToUInt32(bytes, ptr)
        If FileVersion > LatestFmapFileVersion Then
            FileVersion = 0
        Else
            ptr += 4
        End If
        ' Unlike ReadFMapDataNew, the date words are read for any version 6 or later, whatever
        ' MinorPart and Build are.
        If FileVersion >= 6 Then
            Year = BitConverter.ToInt32(bytes, ptr)
            ptr += 4
            Month = BitConverter.ToInt32(bytes, ptr)
            ptr += 4
            Day = BitConverter.ToInt32(bytes, ptr)
            ptr += 4
        End If
        XCELLS = BitConverter.ToInt32(bytes, ptr)
        ptr += 4
        YCELLS = BitConverter.ToInt32(bytes, ptr)
        ptr += 4
        If XCELLS <> TheaterXCells Or YCELLS <> TheaterYCells Then
            If Not forceCells Then Return 2
        End If
        ' Every cell holds at least weather type, pressure, temperature, wind speed and wind heading (5 x 4 bytes)
        If XCELLS <= 0 OrElse YCELLS <= 0 OrElse CLng(XCELLS) * CLng(YCELLS) * 20L > CLng(bytes.Length - ptr) Then Return 4
        ' wx
        ' Einige Variable für die Kopie der Orignal-Wetterdaten laden
        If FileVersion >= 5 Then
            ' Same 32-byte block of map-wide values as in ReadFMapDataNew, present from version 5
            ' onward.
            Map_Wind_Heading = BitConverter.ToInt32(bytes, ptr)
            ptr += 4
            Map_Wind_Speed = BitConverter.ToSingle(bytes, ptr)
            ptr += 4
            Map_StratusZ_Fair = BitConverter.ToInt32(bytes, ptr)
            ptr += 4
            Map_StratusZ_Incl = BitConverter.ToInt32(bytes, ptr)
            ptr += 4
            For i As Integer = 0 To 3
                Map_ContrailLayer(i) = BitConverter.ToInt32(bytes, ptr)
                ptr += 4
            Next
        End If
        Dim csize As Integer
        Dim csize1 As Integer
        ' Same expected-size arithmetic as ReadFMapDataNew: on this path a 64 x 64 version 5 grid
        ' needs 450604 bytes.
        If MinorPart >= 34 And Build > 17665 Then
            csize = XCELLS * YCELLS * 4 + XCELLS * YCELLS * 4 + XCELLS * YCELLS * 4 + XCELLS * YCELLS * 4 * 10 + XCELLS * YCELLS * 4 * 10
            If FileVersion >= 5 Then
                ' StratusLayerZ(4) + TurbulenceLayerZ(6) + TurbulenceLayerFlags(2)
                csize += 28
                csize += 16
                ' CumulusBase(4) + CumulusDensity(4) + CumulusSize(4) + HasTowerCumulus(2) form BMS 4.32
                csize += (XCELLS * YCELLS * 4) + (XCELLS * YCELLS * 4) + (XCELLS * YCELLS * 4) + (XCELLS * YCELLS * 2) + (XCELLS * YCELLS * 4)
            End If
        Else
            csize = XCELLS * YCELLS * 4 + XCELLS * YCELLS * 4 + XCELLS * YCELLS * 4 + XCELLS * YCELLS * 4 + XCELLS * YCELLS * 4
            csize1 = csize
        End If

        ' Check the filesize
        If bytes.Length < csize Then
            ' The filesize is smaller than the expected value
            If MinorPart >= 34 And Build > 17665 Then
                If bytes.Length >= csize1 Then
                    ' As in ReadFMapDataNew, csize1 is 0 on this path; here the resulting zero
                    ' version skips the whole cloud and fog section rather than filling defaults.
                    FileVersion = False
                Else
                    Return 4
                End If
            Else
                Return 4
            End If
        End If

        ReDim WeatherType(XCELLS, YCELLS)
        Array.Clear(WeatherType, 0, WeatherType.Length)
        For x As Integer = 0 To XCELLS - 1
            For y As Integer = 0 To YCELLS - 1
                WeatherType(y, x) = BitConverter.ToInt32(bytes, ptr)
                ptr += 4
            Next
        Next
        ReDim Pressure(XCELLS, YCELLS)
        Array.Clear(Pressure, 0, Pressure.Length)
        For x As Integer = 0 To XCELLS - 1
            For y As Integer = 0 To YCELLS - 1
                Pressure(y, x) = CInt(BitConverter.ToSingle(bytes, ptr))
                ptr += 4
            Next
        Next
        ReDim Temperature(XCELLS, YCELLS)
        Array.Clear(Temperature, 0, Temperature.Length)
        For x As Integer = 0 To XCELLS - 1
            For y As Integer = 0 To YCELLS - 1
                Temperature(y, x) = BitConverter.ToSingle(bytes, ptr)
                ptr += 4
            Next
        Next
        If MinorPart >= 34 And Build > 17665 Then
            ' WindSpeedNew is reallocated only on this path, so the older path leaves it as it was
            ' before the call; the same holds for WindHeadingNew and for WindSpeed and WindHeading
            ' on the other path.
            ReDim WindSpeedNew(XCELLS, YCELLS, 9)
            Array.Clear(WindSpeedNew, 0, WindSpeedNew.Length)
            For x As Integer = 0 To XCELLS - 1
                For y As Integer = 0 To YCELLS - 1
                    Dim ws As Single = 0
                    If FileVersion < 3 Then
                        ws = BitConverter.ToSingle(bytes, ptr)
                        ptr += 4
                        WindSpeedNew(y, x, 0) = ws
                        ws += 2.5F
                        WindSpeedNew(y, x, 1) = ws
                        ws += 2.5F
                        WindSpeedNew(y, x, 2) = ws
                        ws += 2.5F
                        WindSpeedNew(y, x, 3) = ws
                        ws += 2.5F
                        WindSpeedNew(y, x, 4) = ws
                        ws += 2.5F
                        WindSpeedNew(y, x, 5) = ws
                        ws += 2.5F
                        WindSpeedNew(y, x, 6) = ws
                        ws += 2.5F
                        WindSpeedNew(y, x, 7) = ws
                        ws += 2.5F
                        WindSpeedNew(y, x, 8) = ws
                        ws += 2.5F
                        WindSpeedNew(y, x, 9) = ws
                    Else
                        For i As Integer = 0 To 9
                            WindSpeedNew(y, x, i) = BitConverter.ToSingle(bytes, ptr)
                            ptr += 4
                        Next
                    End If
                Next
            Next
        Else
            ReDim WindSpeed(XCELLS, YCELLS)
            Array.Clear(WindSpeed, 0, WindSpeed.Length)
            For x As Integer = 0 To XCELLS - 1
                For y As Integer = 0 To YCELLS - 1
                    WindSpeed(y, x) = BitConverter.ToSingle(bytes, ptr)
                    ptr += 4
                Next
            Next
        End If
        If MinorPart >= 34 And Build > 17665 Then
            ReDim WindHeadingNew(XCELLS, YCELLS, 9)
            Array.Clear(WindHeadingNew, 0, WindHeadingNew.Length)
            For x As Integer = 0 To XCELLS - 1
                For y As Integer = 0 To YCELLS - 1
                    Dim wh As Single = 0
                    ' Same pre-version-3 expansion as in ReadFMapDataNew: one stored heading grows
                    ' by 4 per level across the ten levels.
                    If FileVersion < 3 Then
                        wh = BitConverter.ToSingle(bytes, ptr)
                        ptr += 4
                        WindHeadingNew(y, x, 0) = wh
                        wh += 4
                        WindHeadingNew(y, x, 1) = wh
                        wh += 4
                        WindHeadingNew(y, x, 2) = wh
                        wh += 4
                        WindHeadingNew(y, x, 3) = wh
                        wh += 4
                        WindHeadingNew(y, x, 4) = wh
                        wh += 4
                        WindHeadingNew(y, x, 5) = wh
                        wh += 4
                        WindHeadingNew(y, x, 6) = wh
                        wh += 4
                        WindHeadingNew(y, x, 7) = wh
                        wh += 4
                        WindHeadingNew(y, x, 8) = wh
                        wh += 4
                        WindHeadingNew(y, x, 9) = wh
                    Else
                        For i As Integer = 0 To 9
                            WindHeadingNew(y, x, i) = BitConverter.ToSingle(bytes, ptr)
                            ptr += 4
                        Next
                    End If
                Next
            Next
        Else
            ReDim WindHeading(XCELLS, YCELLS)
            Array.Clear(WindHeading, 0, WindHeading.Length)
            For x As Integer = 0 To XCELLS - 1
                For y As Integer = 0 To YCELLS - 1
                    WindHeading(y, x) = BitConverter.ToSingle(bytes, ptr)
                    ptr += 4
                Next
            Next
        End If
        ' Below version 5 this method neither reallocates nor fills any cloud or fog array.
        If FileVersion >= 5 Then
            ReDim CumulusBase(XCELLS, YCELLS)
            Array.Clear(CumulusBase, 0, CumulusBase.Length)
            For x As Integer = 0 To XCELLS - 1
                For y As Integer = 0 To YCELLS - 1
                    CumulusBase(y, x) = BitConverter.ToSingle(bytes, ptr)
                    ptr += 4
                Next
            Next
            ReDim CumulusDensity(XCELLS, YCELLS)
            Array.Clear(CumulusDensity, 0, CumulusDensity.Length)
            For x As Integer = 0 To XCELLS - 1
                For y As Integer = 0 To YCELLS - 1
                    CumulusDensity(y, x) = BitConverter.ToInt32(bytes, ptr)
                    ptr += 4
                Next
            Next
            ReDim CumulusSize(XCELLS, YCELLS)
            Array.Clear(CumulusSize, 0, CumulusSize.Length)
            For x As Integer = 0 To XCELLS - 1
                For y As Integer = 0 To YCELLS - 1
                    CumulusSize(y, x) = BitConverter.ToSingle(bytes, ptr)
                    ptr += 4
                Next
            Next

            ReDim HasTowerCumulus(XCELLS, YCELLS)
            Array.Clear(HasTowerCumulus, 0, HasTowerCumulus.Length)
            For x As Integer = 0 To XCELLS - 1
                For y As Integer = 0 To YCELLS - 1
                    ' The 2-byte value is widened with CInt, and the pointer skips the full 4-byte
                    ' slot, as in ReadFMapDataNew.
                    HasTowerCumulus(y, x) = CInt(BitConverter.ToInt16(bytes, ptr))
                    ptr += 4
                Next
            Next

            ReDim FogEndBelowLayerMapData(XCELLS, YCELLS)
            Array.Clear(FogEndBelowLayerMapData, 0, FogEndBelowLayerMapData.Length)
            For x As Integer = 0 To XCELLS - 1
                For y As Integer = 0 To YCELLS - 1
                    FogEndBelowLayerMapData(y, x) = BitConverter.ToSingle(bytes, ptr)
                    ptr += 4
                Next
            Next
        End If
        Return (ReadFMapDataNewOld)
    End Function

    ''' <summary>
    ''' Returns the base names of the files directly inside Directory that are numeric, as a sorted
    ''' UInt32 array. For example, 12.cam, 3.cam and notes.txt give {3, 12}. Names that repeat with
    ''' different extensions appear once per file, and a directory with no numeric names yields an
    ''' empty array rather than Nothing.
    ''' </summary>
    Private Function GetAllFileNames(ByVal Directory As String) As UInt32()
        ' Gibt Liste Kampagnen Dateinamen zurück. 
        Dim DirInfo As New DirectoryInfo(Directory)

        ' Starts empty and grows by one element per match through ReDim Preserve, which copies the
        ' array each time.
        Dim FileNames As UInt32() = Array.CreateInstance(GetType(UInt32), 0)
        Dim FileName As String
        For Each file As FileInfo In DirInfo.GetFiles()
            FileName = Path.GetFileNameWithoutExtension(file.FullName)
            ' IsNumeric decides which names count, and CType then converts the name text to
            ' UInt32.
            If IsNumeric(FileName) Then
                ReDim Preserve FileNames(FileNames.Length)
                FileNames(FileNames.Length - 1) = CType(FileName, UInt32)
            End If
        Next
        ' Sorting works on the numeric values, so 9 comes before 10, unlike string order.
        Array.Sort(FileNames)
        Return FileNames
    End Function
End Class
