' Holds the record structures for a flight data card and builds the airport chart images it shows.
' GetGroundChart reads the departure, arrival or alternate airport name from a label and resolves
' it to an airport row through fclsMain. It then uses a stored image file if one exists, otherwise
' generates a chart with CreateGroundChart, and uses the ChartNotFound placeholder page when the
' airport is unknown or generation throws. CreateGroundChart and CreateParkingChart both fill a
' new fclsParking with campaign tables from fclsMain, call SetData, CreateParkingList, SetRunway
' and CreateParkingChart in that order, and save any image as PNG under the chart folder. Chart
' file names held in fclsMain are set only when empty, so a name already there is kept.
Partial Public Class cntDataCard
    Inherits System.Windows.Forms.UserControl

#Region "Package Definitions"
    ''' <summary>
    ''' Per-flight values for the card: flight and aircraft identity, radio and link settings, and
    ''' steerpoint numbers with times and altitudes for push, target, refuel and hold points.
    ''' </summary>
    Structure Package
        Dim FltNr As Integer
        Dim Flt_Id_Num, Flt_Id_Creator As UInt32
        Dim Callsign As String
        Dim Task As String
        Dim AC_Nr As Integer
        Dim AC_Type As String
        Dim VHF As String
        Dim UHF As String
        Dim IDM As String
        Dim TCN As String
        Dim Note As String
        Dim F16 As Boolean
        Dim TakeOffTime As UInt32
        Dim PushStpt As Byte
        Dim TransAlt As Integer
        Dim PushTime As UInt32
        Dim PushAlt As Integer
        Dim TargetStpt As Byte
        Dim TargetTime As UInt32
        Dim RefuelStpt, HoldStpt As Byte
        Dim HoldStptStr As String
        Dim HoldAlt As Integer
    End Structure

    ''' <summary>
    ''' Weather settings for one condition; several quantities come as Night, Dawn and Day triples
    ''' giving one value for each of the three times of day.
    ''' </summary>
    Structure Weather
        Dim Type As Integer
        Dim WindDir As Long 'wind angle (degrees)
        Dim WindMaxSpdNight As Long
        Dim WindMaxSpdDawn As Long
        Dim WindMaxSpdDay As Long
        Dim BurstInterval As Long 'WindSpeed change interval in msec
        Dim BurstDuration As Long
        Dim BurstSpeed As Long 'Wind speed increase/decrease between update periods (full burst time determined by above parameters)
        Dim BurstDirection As Long 'Wind direction delta (can be >/< 0 or all zeros)
        Dim FogStart, FogEnd As Single
        Dim FogLayerZ As Integer
        Dim StratusLayer As Integer
        Dim StratusThick As Integer
        Dim CumulusLayer As Integer 'Adjustment to default cumulus layer altitude
        Dim Contrail As Integer ''Contrail density parameter (0 - 10)
        Dim TempNight, TempDawn, TempDay As Long
        Dim QnhNight, QnhDawn, QnhDay As Long
        Dim CloudBase As Integer
        Dim CloudType As Integer
        Dim DpNight, DpDawn, DpDay As Long
        Dim HumidityNight, HumidityDawn, HumidityDay As Long
    End Structure

    ''' <summary>
    ''' Basic weather state with condition probabilities, change intervals, wind and cumulus values;
    ''' the hexadecimal annotations are kept as they stand and nothing in this class reads them.
    ''' </summary>
    Structure WeatherBasic
        Dim campFileWeatherInfoFileVersion As Integer
        Dim nYear As Integer
        Dim nMonth As Integer
        Dim nDay As Integer
        Dim nLastConditionCheck As Integer
        Dim nLastCheck As Integer
        Dim BasicOldCondition As Integer
        Dim BasicCondition As Integer
        Dim BasicConditionCounter As Integer
        Dim CurCondition As Integer
        Dim conditionChangeInterval As Integer
        Dim m_bRenderWeather As Boolean '0x002052F4
        Dim m_bLockedCondition As Boolean
        Dim m_bNeedsWeatherRefresh As Boolean
        Dim m_bUnlockableCondition As Boolean '0x00000020 (32)
        Dim m_bRenderedFirstFrame As Long '0x00000024 (36)
        Dim m_iCubeFaceUpdateIdx As Long '0x00000028 (40)
        Dim m_nWeatherDay As Long '0x0000002C (44)
        Dim cu_Occurence As Long '0x00000030 (48)
        Dim cu_Duration As Long '0x00000034 (52)
        Dim cu_MechLayer As Long '0x00000038 (56)
        Dim cu_HeatLayer As Long '0x0000003C (60)
        Dim Model As Long '0x00000040 (64)
        Dim MapUpdates As Long '0x00000044 (68)
        Dim MinInterval As Long '0x00000048 (72)
        Dim MaxInterval As Long '0x0000004C (76)
        Dim WxProbSunny As Single '0x00000050 (80)
        Dim WxProbFair As Single '0x00000054 (84)
        Dim WxProbPoor As Single '0x00000058 (88)
        Dim WxProbInclement As Single '0x0000005C (92)
        ''' <summary>
        ''' ShiftTime, ShiftType and WthTurbu are declared without bounds, so they are Nothing until
        ''' a ReDim or an assignment gives them storage.
        ''' </summary>
        Dim ShiftTime() As Long '0x00000060 (96)
        Dim ShiftType() As Long '0x00000064 (100)
        Dim m_Wind_Heading_Model As Long '0x000000B8 (184)
        Dim m_Wind_Heading As Long
        Dim m_Map_Wind_Heading As Long
        Dim m_Map_Wind_Speed As Single
        Dim WthTurbu() As TurbuUpdate '0x00000A1C (2588)
        Dim m_Occurence As Long '0x00002C78 (11384)
        Dim m_Duration As Long '0x00002C7C (11388)
        Dim m_MechLayer As Long '0x00002C80 (11392)
        Dim m_HeatLayer As Long '0x00002C84 (11396)
        Dim m_lastTOD As Long '0x00002C94 (11412)
        Dim m_CumulusDensity As Long '0x00002C9C (11420)
        Dim cu_CumulusDensity As Long '0x00002CA8 (11432)
        Dim m_CumulusSize As Single '0x00002CAC (11436)
        Dim cu_CumulusSize As Single '0x00002CB8 (11448)
    End Structure

    ''' <summary>
    ''' Six integer wind and rotation values making up one element of WeatherBasic.WthTurbu.
    ''' </summary>
    Structure TurbuUpdate
        Dim RotXWind As Integer '0x00000A1C (2588)
        Dim RotYWind As Integer '0x00000A20 (2592)
        Dim RotZWind As Integer '0x00000A24 (2596)
        Dim RotXRot As Integer '0x00000A28 (2600)
        Dim RotYRot As Integer '0x00000A2C (2604)
        Dim RotZRot As Integer '0x00000A30 (2608)
    End Structure

    ''' <summary>
    ''' Radio frequencies and the ILS value are stored as Single, while TACAN, runway and ILS course
    ''' are kept as text.
    ''' </summary>
    Structure Airport
        Dim Name As String
        Dim CampId As Integer
        Dim X As Single
        Dim Y As Single
        Dim Elv As Single
        Dim ElvByTerrain As Boolean
        Dim TCN, TCN_Rng As String
        Dim UHF, VHF, AtisVHF, GndUHF, AppUHF, OpsUHF, LsoUHF As Single
        Dim RWY As String
        Dim ILS As Single
        Dim ILS_Crs As String
    End Structure

    ''' <summary>
    ''' Per-seat fields come in groups of four, ordered lead, wingman, element lead, fourth ship,
    ''' the same order as the Seat values 0 to 3; the three runway fields are integers.
    ''' </summary>
    Structure Flight
        Dim NrAc As Integer
        Dim Lead_Name, Wing1_Name, Elem_Name, Wing4_Name As String
        Dim Lead_IDM, Wing1_IDM, Elem_IDM, Wing4_IDM As String
        Dim Lead_TCN, Wing1_TCN, Elem_TCN, Wing4_TCN As String
        Dim Lead_TO, Wing1_TO, Elem_TO, Wing4_TO As String
        Dim Lead_LND, Wing1_LND, Elem_LND, Wing4_LND As String
        Dim Lead_Lsr, Wing1_Lsr, Elem_Lsr, Wing4_Lsr As String
        Dim Lead_Mode23, Wing1_Mode23, Elem_Mode23, Wing4_Mode23 As String
        Dim DepRwy, ArrRwy, AltnRwy As Integer
    End Structure
#End Region
#Region "Pilot Seats in Aircraft"
    ''' <summary>
    ''' Index values 0 to 3 for the four seats of a flight.
    ''' </summary>
    Private Enum Seat As Integer
        Lead = 0
        Wing = 1
        ElemLead = 2
        ElemWing = 3
    End Enum
#End Region

#Region "Charts"
    ''' <summary>
    ''' Apt selects the airport: 0 departure, 1 arrival, 2 alternate; any other value returns
    ''' Nothing. Nr is used only as the page number printed on the placeholder. The three branches
    ''' match, except that only the departure branch supplies a default file name when no layout
    ''' location is set.
    ''' </summary>
    Private Function GetGroundChart(ByVal Apt As Integer, ByVal Nr As Integer) As Bitmap
        Dim bChart As Bitmap = Nothing
        Dim AptRow As Integer
        Dim AptId As Integer
        Dim LocFileD2 As String
        Dim LocFileD3 As String
        Dim LocFileD1 As String
        If Apt = 0 Then
            ' A result of -1 means the name was not found in the database, and that case goes
            ' straight to the placeholder page.
            AptId = fclsMain.GetAirportID(lblDepName.Text, fclsMain.ThrDatabaseName)
            If AptId <> -1 Then
                ' Database and LayoutLoc run before fclsMain.strLayoutLoc is read, because that
                ' field is the source of the chart path used next.
                fclsMain.cntDTC.Database(AptId)
                AptRow = fclsMain.GetAirportRow(AptId)
                L.FixName(fclsMain.AirportTable(AptRow).layout)
                fclsMain.cntDTC.LayoutLoc()
                LocFileD1 = fclsMain.strLayoutLoc
                ' With no stored location, the departure chart falls back to a relative name, for
                ' example an airport named Alpha gives Alpha_ACG.png, which resolves against the
                ' current working directory.
                If LocFileD1 = "" Then LocFileD1 = fclsMain.AirportTable(AptRow).name & "_ACG.png"
                If System.IO.File.Exists(LocFileD1) Then
                    ' Reading the bytes into a MemoryStream leaves the file itself unlocked, and
                    ' the stream stays referenced by the image, which GDI+ needs for the image's
                    ' lifetime.
                    bChart = Drawing.Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(LocFileD1)))
                Else
                    ' strAPTLayout names the PNG that CreateGroundChart saves; it is filled only
                    ' when empty, so a value already set is used unchanged.
                    If fclsMain.strAPTLayout = "" Then fclsMain.strAPTLayout = fclsMain.AirportTable(AptRow).name & "_ACG"
                    Try
                        ' CreateGroundChart catches failures in its own drawing steps and returns
                        ' Nothing, so this handler only sees exceptions from its setup, and a
                        ' Nothing result is returned as it is.
                        bChart = CreateGroundChart(AptRow)
                    Catch ex As Exception
                        bChart = ChartNotFound(Nr)
                    End Try
                End If
            Else
                bChart = ChartNotFound(Nr)
            End If
        ElseIf Apt = 1 Then
            AptId = fclsMain.GetAirportID(lblArrName.Text, fclsMain.ThrDatabaseName)
            If AptId <> -1 Then
                fclsMain.cntDTC.Database(AptId)
                AptRow = fclsMain.GetAirportRow(AptId)
                L.FixName(fclsMain.AirportTable(AptRow).layout)
                fclsMain.cntDTC.LayoutLoc()
                LocFileD2 = fclsMain.strLayoutLoc
                ' File.Exists returns False for an empty path, so an unset arrival location leads
                ' directly to generating a chart.
                If System.IO.File.Exists(LocFileD2) Then
                    bChart = Drawing.Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(LocFileD2)))
                Else
                    If fclsMain.strAPTLayout = "" Then fclsMain.strAPTLayout = fclsMain.AirportTable(AptRow).name & "_ACG"
                    Try
                        bChart = CreateGroundChart(AptRow)
                    Catch ex As Exception
                        bChart = ChartNotFound(Nr)
                    End Try
                End If
            Else
                bChart = ChartNotFound(Nr)
            End If
        ElseIf Apt = 2 Then
            ' The alternate branch follows the arrival branch step for step, using the alternate
            ' label.
            AptId = fclsMain.GetAirportID(lblAltnName.Text, fclsMain.ThrDatabaseName)
            If AptId <> -1 Then
                fclsMain.cntDTC.Database(AptId)
                AptRow = fclsMain.GetAirportRow(AptId)
                L.FixName(fclsMain.AirportTable(AptRow).layout)
                fclsMain.cntDTC.LayoutLoc()
                LocFileD3 = fclsMain.strLayoutLoc
                If System.IO.File.Exists(LocFileD3) Then
                    bChart = Drawing.Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(LocFileD3)))
                Else
                    If fclsMain.strAPTLayout = "" Then fclsMain.strAPTLayout = fclsMain.AirportTable(AptRow).name & "_ACG"
                    Try
                        bChart = CreateGroundChart(AptRow)
                    Catch ex As Exception
                        bChart = ChartNotFound(Nr)
                    End Try
                End If
            Else
                bChart = ChartNotFound(Nr)
            End If
        End If
        ' Nothing only when Apt is outside 0 to 2.
        Return bChart
    End Function

    ''' <summary>
    ''' Builds a ground chart for the airport at AptRow. The campaign id is mapped to an objective
    ''' number, the shared tables are handed to a new fclsParking with GroundChart True and runway
    ''' 0, and the result is written to disk.
    ''' </summary>
    Private Function CreateGroundChart(ByVal AptRow As Integer) As Bitmap
        Dim bChart As Bitmap = Nothing
        Dim fClass As New fclsParking
        Dim SavePath, SaveFolder As String
        Dim ObjNr As Integer = fclsMain.GetObjNrFromCampId(fclsMain.AirportTable(AptRow).campId)
        fClass.ObjNr = ObjNr
        fClass.GroundChart = True
        fClass.FALCON_ORIGIN_LAT = fclsMain.FALCON_ORIGIN_LAT
        fClass.FALCON_ORIGIN_LONG = fclsMain.FALCON_ORIGIN_LONG
        fClass.CampW = fclsMain.CampW
        fClass.CampH = fclsMain.CampH
        fClass.classTableEntries = fclsMain.classTableEntries
        fClass.ObjectDataEntries = fclsMain.ObjectDataEntries
        fClass.FeatureDataEntries = fclsMain.FeatureDataEntries
        fClass.FeatureEntryDataTable = fclsMain.FeatureEntryDataTable
        fClass.PtDataEntriesExtendeds = fclsMain.PtDataEntriesExtended
        fClass.PtHeaderDataEntries = fclsMain.PtHeaderDataEntries
        fClass.ObjectiveTable = fclsMain.ObjectiveTable
        fClass.StatlionsIls = fclsMain.arrStatIls
        fClass.ObjName = fclsMain.GetObjName(fclsMain.ObjectiveTable(ObjNr).id)
        SaveFolder = fclsMain.ProgramPath & fclsMain.strChartDir
        ' Parts are joined with no separator, so strChartDir must carry its own slashes; for
        ' example ProgramPath "P\", strChartDir "Charts\" and layout "Alpha_ACG" give
        ' "P\Charts\Alpha_ACG.png".
        SavePath = SaveFolder & fclsMain.strAPTLayout & ".png"
        fClass.fName = SavePath
        fClass.SelRwy = 0
        ' The chart type is set before the scale value, and both are set before SetData starts the
        ' build sequence.
        fClass.SetChartType()
        fClass.numScalling.Value = 10
        ' Any exception in the four build steps is swallowed, which leaves bChart as Nothing, so
        ' no file is written and the caller gets Nothing.
        Try
            fClass.SetData()
            fClass.CreateParkingList()
            fClass.SetRunway()
            bChart = fClass.CreateParkingChart()
        Catch ex As Exception

        End Try
        If Not bChart Is Nothing Then
            Dim ChartDir As String = System.IO.Path.GetDirectoryName(SavePath)
            ' The folder is created first because Bitmap.Save throws when the target directory
            ' does not exist; an existing file at that path is overwritten.
            If Not System.IO.Directory.Exists(ChartDir) Then System.IO.Directory.CreateDirectory(ChartDir)
            bChart.Save(SavePath, System.Drawing.Imaging.ImageFormat.Png)
        End If
        Return bChart
    End Function

    ''' <summary>
    ''' Builds a parking chart for one runway with the same setup as CreateGroundChart, but with
    ''' GroundChart False, colour spots off and no chart type or scale step. It has no handler, so
    ''' exceptions from the build steps reach the caller.
    ''' </summary>
    Private Function CreateParkingChart(ByVal AptRow As Integer, ByVal SelRwy As Integer) As Bitmap
        Dim bChart As Bitmap = Nothing
        Dim fClass As New fclsParking
        Dim SavePath, SaveFolder, strACMI, strOwn As String
        Dim ObjNr As Integer = fclsMain.GetObjNrFromCampId(fclsMain.AirportTable(AptRow).campId)
        strACMI = fclsMain.GetObjTName(fclsMain.ObjectiveTable(ObjNr).id)
        strACMI = fclsMain.RemoveBase(strACMI)
        strOwn = fclsMain.GetOwner(fclsMain.ObjectiveTable(ObjNr).owner)
        fClass.ObjNr = ObjNr
        fClass.GroundChart = False
        fClass.FALCON_ORIGIN_LAT = fclsMain.FALCON_ORIGIN_LAT
        fClass.FALCON_ORIGIN_LONG = fclsMain.FALCON_ORIGIN_LONG
        fClass.CampW = fclsMain.CampW
        fClass.CampH = fclsMain.CampH
        fClass.classTableEntries = fclsMain.classTableEntries
        fClass.ObjectDataEntries = fclsMain.ObjectDataEntries
        fClass.FeatureDataEntries = fclsMain.FeatureDataEntries
        fClass.FeatureEntryDataTable = fclsMain.FeatureEntryDataTable
        fClass.PtDataEntriesExtendeds = fclsMain.PtDataEntriesExtended
        fClass.PtHeaderDataEntries = fclsMain.PtHeaderDataEntries
        fClass.ObjectiveTable = fclsMain.ObjectiveTable
        fClass.StatlionsIls = fclsMain.arrStatIls
        fClass.ObjName = fclsMain.GetObjName(fclsMain.ObjectiveTable(ObjNr).id)
        ' SelRwy 0 to 3 picks one of four stored name slots and also indexes the airport's runway
        ' array, so the airport needs at least SelRwy + 1 runways.
        If SelRwy = 0 Then
            ' Default name example: airport Alpha with runway number 18 at index 0 gives
            ' Alpha_APC_RWY18, saved as Alpha_APC_RWY18.png in the chart folder.
            If fclsMain.strParkingChart1 = "" Then fclsMain.strParkingChart1 = fclsMain.AirportTable(AptRow).name & "_APC_RWY" & fclsMain.AirportTable(AptRow).runway(SelRwy).nr
            SaveFolder = fclsMain.ProgramPath & fclsMain.strChartDir
            SavePath = SaveFolder & fclsMain.strParkingChart1 & ".png"
        ElseIf SelRwy = 1 Then
            If fclsMain.strParkingChart2 = "" Then fclsMain.strParkingChart2 = fclsMain.AirportTable(AptRow).name & "_APC_RWY" & fclsMain.AirportTable(AptRow).runway(SelRwy).nr
            SaveFolder = fclsMain.ProgramPath & fclsMain.strChartDir
            SavePath = SaveFolder & fclsMain.strParkingChart2 & ".png"
        ElseIf SelRwy = 2 Then
            If fclsMain.strParkingChart3 = "" Then fclsMain.strParkingChart3 = fclsMain.AirportTable(AptRow).name & "_APC_RWY" & fclsMain.AirportTable(AptRow).runway(SelRwy).nr
            SaveFolder = fclsMain.ProgramPath & fclsMain.strChartDir
            SavePath = SaveFolder & fclsMain.strParkingChart3 & ".png"
        ElseIf SelRwy = 3 Then
            If fclsMain.strParkingChart4 = "" Then fclsMain.strParkingChart4 = fclsMain.AirportTable(AptRow).name & "_APC_RWY" & fclsMain.AirportTable(AptRow).runway(SelRwy).nr
            SaveFolder = fclsMain.ProgramPath & fclsMain.strChartDir
            SavePath = SaveFolder & fclsMain.strParkingChart4 & ".png"
        End If
        fClass.fName = SavePath
        fClass.SelRwy = SelRwy
        fClass.chbColorSpots.Checked = False
        ' The same fixed order as in CreateGroundChart: data, parking list and runway are prepared
        ' before the chart is drawn.
        fClass.SetData()
        fClass.CreateParkingList()
        fClass.SetRunway()
        bChart = fClass.CreateParkingChart()
        If Not bChart Is Nothing Then
            Dim ChartDir As String = System.IO.Path.GetDirectoryName(SavePath)
            If Not System.IO.Directory.Exists(ChartDir) Then System.IO.Directory.CreateDirectory(ChartDir)
            bChart.Save(SavePath, System.Drawing.Imaging.ImageFormat.Png)
        End If
        Return bChart
    End Function

    ''' <summary>
    ''' Draws a white 1024 by 2048 placeholder page in gray bold text reading "Intentionally / Left
    ''' / Blank", then "Chart not found" and the page number Nr. The caller owns the bitmap.
    ''' </summary>
    Private Function ChartNotFound(ByVal Nr As Integer) As Bitmap
        Dim font As New Font("Arial", 32, FontStyle.Bold)
        Dim brush As New SolidBrush(Color.Gray)
        Dim B As New Bitmap(1024, 2048)
        Dim gfx As Graphics = Graphics.FromImage(B)
        Dim X, Y As Integer
        gfx.Clear(Color.White)
        X = 390
        ' Layout starts three font heights above the page middle (2048 / 2 = 1024); with a font
        ' height h the lines fall at 1024 - 3h, then +h+10, +h+10, then +2h+10 twice, leaving a
        ' blank line before the last two texts.
        Y = B.Height / 2 - 3 * font.Height
        gfx.DrawString("Intentionally", font, brush, X, Y)
        X = 460
        Y += font.Height + 10
        gfx.DrawString("Left", font, brush, X, Y)
        X = 450
        Y += font.Height + 10
        gfx.DrawString("Blank", font, brush, X, Y)
        X = 360
        Y += (2 * font.Height) + 10
        gfx.DrawString("Chart not found", font, brush, X, Y)
        X = 450
        Y += (2 * font.Height) + 10
        gfx.DrawString("Page " & Nr, font, brush, X, Y)
        ' The graphics, brush and font are released here, while the bitmap itself is returned
        ' undisposed.
        gfx.Dispose()
        brush.Dispose()
        font.Dispose()
        ChartNotFound = B
    End Function

    ''' <summary>
    ''' Builds the same placeholder page as ChartNotFound, with "WX not found" as the fourth line.
    ''' </summary>
    Private Function WxNotFound(ByVal Nr As Integer) As Bitmap
        Dim font As New Font("Arial", 32, FontStyle.Bold)
        Dim brush As New SolidBrush(Color.Gray)
        Dim B As New Bitmap(1024, 2048)
        Dim gfx As Graphics = Graphics.FromImage(B)
        Dim X, Y As Integer
        gfx.Clear(Color.White)
        X = 390
        Y = B.Height / 2 - 3 * font.Height
        gfx.DrawString("Intentionally", font, brush, X, Y)
        X = 460
        Y += font.Height + 10
        gfx.DrawString("Left", font, brush, X, Y)
        X = 450
        Y += font.Height + 10
        gfx.DrawString("Blank", font, brush, X, Y)
        X = 360
        Y += (2 * font.Height) + 10
        gfx.DrawString("WX not found", font, brush, X, Y)
        X = 450
        Y += (2 * font.Height) + 10
        gfx.DrawString("Page " & Nr, font, brush, X, Y)
        ' As in ChartNotFound, only the drawing objects are disposed and the bitmap passes to the
        ' caller.
        gfx.Dispose()
        brush.Dispose()
        font.Dispose()
        WxNotFound = B
    End Function
#End Region
End Class
