' Builds the text of the weather reports shown on the data card: an observation line tagged SA and
' forecast blocks tagged FC, for either a bare grid location or an objective that has an airport.
' Two sources feed them. The Fmap variants read the per-cell weather arrays on fclsMain, locating
' the cell through ShiftGridLoc and then GetCell. CreateTaf instead reads the tblWeather row
' chosen by CurrentWthType and the time-of-day band. Each builder moves the requested time back 31
' campaign minutes, stamps the issue time with AtisTime, classifies it with TimeOfDayGeneral and
' asks GetTrend for change lines. The form flags blnVersion, blnAtis and blnKmSm choose the cloud
' builders, the layout and the pressure units, while fclsMain.MinorPart and Build select the data
' arrays and the time suffix.
Option Strict Off

Imports System.Drawing
Imports System.IO
Imports BMSUtils

Partial Public Class cntDataCard
    Inherits System.Windows.Forms.UserControl


    ''' <summary>
    ''' Returns one observation line, or "" when the objective has no airport. An objNr of -1 means
    ''' a free grid point with no station name; any other value uses the objective's airport ICAO
    ''' and the objective's own coordinates. The objective lookups run before the Try, so exceptions
    ''' there reach the caller. As a side effect, the forced-QNH text box is overwritten.
    ''' </summary>
    Private Function CreateMetarFmap(ByVal GridLoc As Point, ByVal objNr As Integer, ByVal Time As UInteger) As String
        Dim p As String = ""
        Dim Area As String = ""
        ' Multiplies hPa into inches of mercury. 1013 hPa gives 29.91 after rounding to
        ' hundredths, which is scaled by 100 into the four digits after "A", nominally 2991.
        Dim HpaToInHg As Single = 0.02953F
        Dim WxClass As String = ""
        Dim Wind As String = ""
        Dim AtisTime As String = "09:00 "
        Dim Vis As String = ""
        Dim Tmp As String = ""
        Dim Q As String = ""
        Dim WxFutureFcst As String = ""
        Dim SolderaCode As String
        Dim WxType As Integer = 3
        Dim Layer As Integer = 0
        Dim CumulusHeight As Integer = 7000
        Dim AptNr As Integer
        Dim Temp As Integer
        Dim tDP As Integer
        Dim Press As Integer
        Dim WindSpeed As Integer
        Dim WindHeading As Integer
        Dim FogEnd As Integer

        Dim LocalWx As Point
        Dim PsnAscl As PointF
        Dim mapName As String
        Dim mapTime As UInteger

        Dim MovedFcstTime As UInteger
        Dim Trend As String = ""

        ' Position in feet at the centre of the grid cell: adding 0.5 moves from the cell corner
        ' to its middle, so X = 10 becomes 10.5 * KM_TO_FT.
        If objNr = -1 Then
            Area = ""
            PsnAscl.X = (GridLoc.X + 0.5F) * Me.P.KM_TO_FT
            PsnAscl.Y = (GridLoc.Y + 0.5F) * Me.P.KM_TO_FT
        Else
            ' GetAptFromObjId gives -1 for an objective without an airport; the early return makes
            ' the caller receive an empty report, not a line without a station.
            AptNr = fclsMain.GetAptFromObjId(fclsMain.ObjectiveTable(objNr).id)
            If AptNr = -1 Then
                Return ""
            End If
            Area = L.FixName(fclsMain.AirportTable(AptNr).Icao) & " "
            ' GridLoc is replaced by the objective's position so that the shift and the cell
            ' lookup below use the airport, not the point the caller passed.
            GridLoc.X = fclsMain.ObjectiveTable(objNr).x
            GridLoc.Y = fclsMain.ObjectiveTable(objNr).y
            PsnAscl.X = (GridLoc.X + 0.5F) * Me.P.KM_TO_FT
            PsnAscl.Y = (GridLoc.Y + 0.5F) * Me.P.KM_TO_FT
        End If
        'correct wx location for changing fog max in fmaps
        mapName = Path.GetFileNameWithoutExtension(fclsMain.WxFmapFile)
        ' Only a purely numeric map file name can be turned into a map time; any other name leaves
        ' mapTime at 0.
        If IsNumeric(mapName) Then
            mapTime = fclsMain.AutoMapToTime(mapName)
        Else
            mapTime = 0
        End If
        ' ShiftGridLoc must run before GetCell because the cell index comes from the shifted
        ' location.
        GridLoc = ShiftGridLoc(GridLoc, mapTime, fclsMain.CampaignTable(0).CurrentTime)
        ' LocalWx is the cell index used for every fclsMain weather array read below.
        LocalWx = GetCell(GridLoc)
        Try
            'indexes used in wxTable
            WxType = fclsMain.WeatherType(LocalWx.X, LocalWx.Y)

            ' For MinorPart 34 or higher with Build above 17665, wind comes from the layered
            ' arrays at layer 0; otherwise it comes from the flat two-dimensional arrays. Both
            ' operands of And are always evaluated.
            If (fclsMain.MinorPart >= 34) And (fclsMain.Build > 17665) Then
                WindHeading = fclsMain.WindHeadingNew(LocalWx.X, LocalWx.Y, 0)
                WindSpeed = fclsMain.WindSpeedNew(LocalWx.X, LocalWx.Y, 0)
            Else
                WindHeading = fclsMain.WindHeading(LocalWx.X, LocalWx.Y)
                WindSpeed = fclsMain.WindSpeed(LocalWx.X, LocalWx.Y)
            End If
            ' A heading of 0 is printed as 360, so a northerly wind reads "360/..." rather than
            ' "0/...".
            If WindHeading = 0 Then
                WindHeading = 360
            End If
            Temp = fclsMain.Temperature(LocalWx.X, LocalWx.Y)
            ' The dew point comes from GetDP for this cell, giving a group such as "15/10 ".
            tDP = GetDP(fclsMain.WeatherType(LocalWx.X, LocalWx.Y), Temp, LocalWx)
            Tmp = Temp & "/" & tDP & " "
            Press = fclsMain.Pressure(LocalWx.X, LocalWx.Y)
            Dim FcstTimeWx As UInteger = BasicWeather.ShiftTime(0)
            Dim FcstTimeDawn As UInteger = BasicWeather.ShiftTime(1)
            Dim FcstTimeDay As UInteger = BasicWeather.ShiftTime(2)
            Dim FcstTimeDusk As UInteger = BasicWeather.ShiftTime(3)
            Dim FcstTimeNight As UInteger = BasicWeather.ShiftTime(4)

            'Time correction, cause the time on atis normally 30 minutes ahead of current time
            'for HQ fore cast, and fore cast will be issued at correct time
            MovedFcstTime = Time - (31 * L.CampaignMinutes)
            ' Example: a report time of 14:10 moves back to 13:39; AtisTime then keeps hour 13 and
            ' snaps the minutes to 25, giving "dd1325".
            AtisTime = Me.AtisTime(MovedFcstTime)
            ' From MinorPart 35 and Build 20383 onward the issue time is marked Zulu; earlier
            ' builds mark it local time.
            If (fclsMain.MinorPart >= 35) And (fclsMain.Build >= 20383) Then
                AtisTime = AtisTime & "Z "
            Else
                AtisTime = AtisTime & "LT "
            End If

            'get TOD for trend
            Layer = Me.TimeOfDayGeneral(MovedFcstTime)

            ' Below 3000 ft the base is rounded to the nearest 100 ft, and from 3000 ft up to the
            ' nearest 1000 ft. CInt rounds halves to even, so 2470 becomes 2500, 2450 becomes 2400
            ' and 4500 becomes 4000.
            CumulusHeight = GetCumulusHeight(WxType, PsnAscl, LocalWx)
            If CumulusHeight < 3000 Then
                CumulusHeight = CInt(CumulusHeight / 100)
                CumulusHeight = CumulusHeight * 100
            ElseIf CumulusHeight >= 3000 Then
                CumulusHeight = CInt(CumulusHeight / 1000)
                CumulusHeight = CumulusHeight * 1000
            End If

            ' Any speed under 4 knots is reported as variable at 3 knots, whatever the heading.
            If WindSpeed < 4 Then
                Wind = "VRB03KT "
            Else
                Wind = WindHeading & "/" & WindSpeed & "KT "
            End If
            ' With blnVersion set, cloud and precipitation come from the cell data. Otherwise only
            ' the fog-end based cloud group is built and the precipitation group stays empty.
            If blnVersion Then
                WxClass = CreateCloud(WxType, CumulusHeight, LocalWx)
                WxFutureFcst = Precipitation(WxType, Temp, LocalWx)
            Else
                WxClass = CreateCloudAF(tblWeather(WxType).FogEnd)
            End If
            ' The exact text "CAVOK ", with its trailing space, suppresses the visibility group
            ' because CAVOK already implies it.
            If WxClass = "CAVOK " Then
                Vis = ""
            Else
                Vis = Visibility(WxType, LocalWx)
            End If
            ' blnKmSm selects a QNH group in hPa ("Q1013 "); otherwise an altimeter group in
            ' inches times 100 is built. The same number is written into txtForceQnh.
            If blnKmSm Then
                Q = "Q" & Press & " "
                Me.txtForceQnh.Text = Press
            Else
                Q = "A" & Math.Round((Press * HpaToInHg), 2) * 100 & " "
                Me.txtForceQnh.Text = Math.Round((Press * HpaToInHg), 2) * 100
            End If
            'get milcode and trend
            If (fclsMain.MinorPart >= 34) And (fclsMain.Build > 17665) Then
                ' The layer value is scaled by 1000 and rounded, then converted with
                ' FEET_PER_METER and rounded again. Older builds take FogEnd straight from the
                ' weather-type row.
                FogEnd = CInt(CInt(fclsMain.FogEndBelowLayerMapData(LocalWx.X, LocalWx.Y) * 1000) * L.FEET_PER_METER)
            Else
                FogEnd = CInt(tblWeather(WxType).FogEnd)
            End If
            ' SolderaColCode combines the fog top and the rounded cloud base. It replaces the
            ' visibility and cloud groups when blnAtis is off.
            SolderaCode = Me.SolderaColCode(FogEnd, CumulusHeight)
            Trend = GetTrend(WxType, Time, Layer, WxType, PsnAscl)

            ' blnAtis picks between the plain-language groups and the colour code. Both layouts
            ' end with a line break, a tab, the trend and "=".
            If blnAtis Then
                p = "  SA" & vbTab & Area & AtisTime & Wind & Vis & WxFutureFcst & WxClass & Tmp & Q & vbCrLf & vbTab & Trend & "="
            Else
                p = "  SA" & vbTab & Area & AtisTime & Wind & SolderaCode & WxFutureFcst & Tmp & Q & vbCrLf & vbTab & Trend & "="
            End If

        Catch ex As Exception

        End Try
        Return p
    End Function
    ''' <summary>
    ''' Forecast block built from the single tblWeather row chosen by CurrentWthType rather than
    ''' from cell data. No grid shift is done, and wind and temperature follow the time-of-day band.
    ''' The whole body sits inside the Try, so any failure, including the objective lookups, returns
    ''' "".
    ''' </summary>
    Private Function CreateTaf(ByVal GridLoc As Point, ByVal objNr As Integer, ByVal Time As UInteger) As String
        Dim Taf As String = ""
        Dim WxType As Integer = 3
        Dim Temp As Integer
        Dim WindSpeed As Integer
        Dim CumulusHeight As Integer = 7000
        Dim FogEndAsl As Integer
        Dim WindDir As Integer
        Dim PsnAscl As PointF
        Dim FcstTime As String
        Dim Area As String = ""
        Dim TafWx As String = ""
        Dim Wind As String = ""
        Dim Cld As String = ""
        Dim Vis As String = ""
        Dim Precip As String = ""
        Dim Trend As String = ""
        Dim AtisTime As String = "09:00LT "
        Dim SolderaCode As String
        Dim Trend1 As String = ""
        Dim Trend2 As String = ""
        Dim Trend3 As String = ""
        Dim Trend4 As String = ""
        Dim TimeOfDay As Integer = 0
        Dim MovedFcstTime As UInteger
        Dim AptNr As Integer
        Try

            If objNr = -1 Then
                Area = ""
                PsnAscl.X = (GridLoc.X + 0.5F) * P.KM_TO_FT
                PsnAscl.Y = (GridLoc.Y + 0.5F) * P.KM_TO_FT
            Else
                AptNr = fclsMain.GetAptFromObjId(fclsMain.ObjectiveTable(objNr).id)
                If AptNr = -1 Then
                    Return ""
                End If
                Area = L.FixName(fclsMain.AirportTable(AptNr).Icao) & " "
                ' The position comes straight from the objective's coordinates; GridLoc itself is
                ' left unchanged here.
                PsnAscl.X = (fclsMain.ObjectiveTable(objNr).x + 0.5F) * P.KM_TO_FT
                PsnAscl.Y = (fclsMain.ObjectiveTable(objNr).y + 0.5F) * P.KM_TO_FT
            End If
            'indexes used in wxTable
            WxType = CurrentWthType()
            Dim FcstTimeWx As UInteger = BasicWeather.ShiftTime(0)
            Dim FcstTimeDawn As UInteger = BasicWeather.ShiftTime(1)
            Dim FcstTimeDay As UInteger = BasicWeather.ShiftTime(2)
            Dim FcstTimeDusk As UInteger = BasicWeather.ShiftTime(3)
            Dim FcstTimeNight As UInteger = BasicWeather.ShiftTime(4)

            'Time correction, cause the time on atis normally 30 minutes ahead of current time
            'for HQ fore cast, and fore cast will be issued at correct time
            MovedFcstTime = Time - (31 * L.CampaignMinutes)

            AtisTime = Me.AtisTime(MovedFcstTime)
            If (fclsMain.MinorPart >= 35) And (fclsMain.Build >= 20383) Then
                AtisTime = AtisTime & "Z "
            Else
                AtisTime = AtisTime & "LT "
            End If

            'get TOD for trend
            TimeOfDay = Me.TimeOfDayGeneral(MovedFcstTime)

            ' Wind direction comes from CurrentWindDir for the chosen type, not from a grid cell.
            WindDir = CurrentWindDir(WxType)
            CumulusHeight = GetCumulusHeightOld(WxType, PsnAscl)
            If CumulusHeight < 3000 Then
                CumulusHeight = CInt(CumulusHeight / 100)
                CumulusHeight = CumulusHeight * 100
            ElseIf CumulusHeight >= 3000 Then
                CumulusHeight = CInt(CumulusHeight / 1000)
                CumulusHeight = CumulusHeight * 1000

            End If
            ' The time-of-day band picks which maximum wind speed and temperature of the row
            ' apply. Dawn and dusk share the dawn columns.
            If TimeOfDay = L.TOD_NIGHT Then
                WindSpeed = CInt(tblWeather(WxType).WindMaxSpdNight)
                Temp = CInt(tblWeather(WxType).TempNight)
            ElseIf TimeOfDay = L.TOD_DAWNDUSK Then
                WindSpeed = CInt(tblWeather(WxType).WindMaxSpdDawn)
                Temp = CInt(tblWeather(WxType).TempDawn)
            ElseIf TimeOfDay = L.TOD_DAY Then
                WindSpeed = CInt(tblWeather(WxType).WindMaxSpdDay)
                Temp = CInt(tblWeather(WxType).TempDay)
            End If

            If WindSpeed < 4 Then
                Wind = "VRB03KT "
            Else
                Wind = WindDir & "/" & WindSpeed & "KT "
            End If
            ' The older cloud, precipitation and visibility builders take no cell index, matching
            ' the single-row source.
            If blnVersion Then
                TafWx = CreateCloudOld(WxType, CumulusHeight)
                Precip = PrecipitationOld(WxType, Temp)
            Else
                TafWx = CreateCloudAF(tblWeather(WxType).FogEnd)
            End If
            If TafWx = "CAVOK " Then
                Vis = ""
            Else
                Vis = VisibilityOld(WxType)
            End If
            ' On new builds, model 3 gives a fog top of 0, and models 1 and 2 give FogEnd -
            ' FogStart + FogStart rounded. Any other model number leaves the value at its default
            ' of 0.
            If (fclsMain.MinorPart >= 34) And (fclsMain.Build > 17665) Then
                If BasicWeather.Model = 3 Then
                    FogEndAsl = 0
                ElseIf BasicWeather.Model = 2 Then
                    FogEndAsl = CInt(tblWeather(WxType).FogEnd - tblWeather(WxType).FogStart + tblWeather(WxType).FogStart)
                ElseIf BasicWeather.Model = 1 Then
                    FogEndAsl = CInt(tblWeather(WxType).FogEnd - tblWeather(WxType).FogStart + tblWeather(WxType).FogStart)
                End If
            Else
                FogEndAsl = CInt(tblWeather(WxType).FogEnd)
            End If
            SolderaCode = Me.SolderaColCode(FogEndAsl, CumulusHeight)
            ' The validity period uses the unshifted Time, while the issue stamp above uses Time
            ' moved back 31 minutes.
            FcstTime = Me.TafMainTime(Time)

            If blnAtis Then
                Cld = FcstTime & Wind & Vis & Precip & TafWx
            Else
                Cld = FcstTime & Wind & SolderaCode & Precip
            End If

            ' Trends are sampled at Time and then at four further steps of 30 campaign minutes,
            ' covering two hours in five lines. TimeOfDay is not recomputed between samples. Time
            ' is ByVal, so the caller's value is untouched.
            Dim TrendWxType As Integer = WxType
            Trend = GetTrend(WxType, Time, TimeOfDay, TrendWxType, PsnAscl)
            ' "NOSIG " results are dropped so that only actual changes produce trend lines.
            If Trend = "NOSIG " Then
                Trend = ""
            End If
            Time = CUInt(Time + (30 * L.CampaignMinutes))
            Trend1 = GetTrend(WxType, Time, TimeOfDay, TrendWxType, PsnAscl)
            If Trend1 = "NOSIG " Then
                Trend1 = ""
            End If
            Time = CUInt(Time + (30 * L.CampaignMinutes))
            Trend2 = GetTrend(WxType, Time, TimeOfDay, TrendWxType, PsnAscl)
            If Trend2 = "NOSIG " Then
                Trend2 = ""
            End If
            Time = CUInt(Time + (30 * L.CampaignMinutes))
            Trend3 = GetTrend(WxType, Time, TimeOfDay, TrendWxType, PsnAscl)
            If Trend3 = "NOSIG " Then
                Trend3 = ""
            End If
            Time = CUInt(Time + (30 * L.CampaignMinutes))
            Trend4 = GetTrend(WxType, Time, TimeOfDay, TrendWxType, PsnAscl)
            If Trend4 = "NOSIG " Then
                Trend4 = ""
            End If


            ' Header line first, then each non-empty trend on its own tab-indented line. Unlike
            ' the observation line, no "=" terminator is added.
            Taf = "  FC" & vbTab & Area & AtisTime & Cld
            If Trend <> "" Then
                Taf = Taf & vbCrLf & vbTab & Trend
            End If
            If Trend1 <> "" Then
                Taf = Taf & vbCrLf & vbTab & Trend1
            End If
            If Trend2 <> "" Then
                Taf = Taf & vbCrLf & vbTab & Trend2
            End If
            If Trend3 <> "" Then
                Taf = Taf & vbCrLf & vbTab & Trend3
            End If
            If Trend4 <> "" Then
                Taf = Taf & vbCrLf & vbTab & Trend4
            End If
        Catch ex As Exception

        End Try
        Return Taf
    End Function
    ''' <summary>
    ''' Forecast block built from grid-cell data. It resolves location, time shift and cell exactly
    ''' like CreateMetarFmap, then appends the same five 30-minute trend samples as CreateTaf. The
    ''' objective lookups and the map-time step run before the Try, so exceptions there reach the
    ''' caller, while failures inside return "".
    ''' </summary>
    Private Function CreateTafFmap(ByVal GridLoc As Point, ByVal objNr As Integer, ByVal Time As UInteger) As String
        Dim Taf As String = ""
        Dim Area As String = ""
        Dim WxType As Integer = 3
        Dim Temp As Integer
        Dim WindSpeed As Integer
        Dim CumulusHeight As Integer = 7000
        Dim FogEndAsl As Integer
        Dim WindDir As Integer
        Dim PsnAscl As PointF
        Dim FcstTime As String
        Dim TafWx As String = ""
        Dim Wind As String = ""
        Dim Cld As String = ""
        Dim Vis As String = ""
        Dim Precip As String = ""
        Dim Trend As String = ""
        Dim AtisTime As String = "09:00LT "
        Dim SolderaCode As String
        Dim Trend1 As String = ""
        Dim Trend2 As String = ""
        Dim Trend3 As String = ""
        Dim Trend4 As String = ""
        Dim TimeOfDay As Integer = 0
        Dim MovedFcstTime As UInteger
        Dim AptNr As Integer
        Dim LocalWx As Point
        Dim mapName As String
        Dim mapTime As UInteger

        If objNr = -1 Then
            Area = ""
            PsnAscl.X = (GridLoc.X + 0.5F) * P.KM_TO_FT
            PsnAscl.Y = (GridLoc.Y + 0.5F) * P.KM_TO_FT
        Else
            AptNr = fclsMain.GetAptFromObjId(fclsMain.ObjectiveTable(objNr).id)
            If AptNr = -1 Then
                Return ""
            End If
            Area = L.FixName(fclsMain.AirportTable(AptNr).Icao) & " "
            GridLoc.X = fclsMain.ObjectiveTable(objNr).x
            GridLoc.Y = fclsMain.ObjectiveTable(objNr).y
            PsnAscl.X = (GridLoc.X + 0.5F) * P.KM_TO_FT
            PsnAscl.Y = (GridLoc.Y + 0.5F) * P.KM_TO_FT
        End If
        'correct wx location for changing fog max in fmaps
        mapName = Path.GetFileNameWithoutExtension(fclsMain.WxFmapFile)
        If IsNumeric(mapName) Then
            mapTime = fclsMain.AutoMapToTime(mapName)
        Else
            mapTime = 0
        End If
        GridLoc = ShiftGridLoc(GridLoc, mapTime, fclsMain.CampaignTable(0).CurrentTime)
        LocalWx = GetCell(GridLoc)
        Try
            'indexes used in wxTable
            WxType = fclsMain.WeatherType(LocalWx.X, LocalWx.Y)

            If (fclsMain.MinorPart >= 34) And (fclsMain.Build > 17665) Then
                WindDir = CInt(fclsMain.WindHeadingNew(LocalWx.X, LocalWx.Y, 0))
                WindSpeed = CInt(fclsMain.WindSpeedNew(LocalWx.X, LocalWx.Y, 0))
            Else
                WindDir = CInt(fclsMain.WindHeading(LocalWx.X, LocalWx.Y))
                WindSpeed = CInt(fclsMain.WindSpeed(LocalWx.X, LocalWx.Y))
            End If
            If WindDir = 0 Then
                WindDir = 360
            End If
            ' Only the temperature is read here; it feeds Precipitation and no dew-point group
            ' appears in the forecast.
            Temp = CInt(fclsMain.Temperature(LocalWx.X, LocalWx.Y))
            Dim FcstTimeWx As UInteger = BasicWeather.ShiftTime(0)
            Dim FcstTimeDawn As UInteger = BasicWeather.ShiftTime(1)
            Dim FcstTimeDay As UInteger = BasicWeather.ShiftTime(2)
            Dim FcstTimeDusk As UInteger = BasicWeather.ShiftTime(3)
            Dim FcstTimeNight As UInteger = BasicWeather.ShiftTime(4)

            'Time correction, cause the time on atis normally 30 minutes ahead of current time
            'for HQ fore cast, and fore cast will be issued at correct time
            MovedFcstTime = Time - (31 * L.CampaignMinutes)

            AtisTime = Me.AtisTime(MovedFcstTime)
            If (fclsMain.MinorPart >= 35) And (fclsMain.Build >= 20383) Then
                AtisTime = AtisTime & "Z "
            Else
                AtisTime = AtisTime & "LT "
            End If
            TimeOfDay = Me.TimeOfDayGeneral(MovedFcstTime)

            CumulusHeight = GetCumulusHeight(WxType, PsnAscl, LocalWx)
            If CumulusHeight < 3000 Then
                CumulusHeight = CInt(CumulusHeight / 100)
                CumulusHeight = CumulusHeight * 100
            ElseIf CumulusHeight >= 3000 Then
                CumulusHeight = CInt(CumulusHeight / 1000)
                CumulusHeight = CumulusHeight * 1000
            End If

            If WindSpeed < 4 Then
                Wind = "VRB03KT "
            Else
                Wind = WindDir & "/" & WindSpeed & "KT "
            End If
            If blnVersion Then
                TafWx = CreateCloud(WxType, CumulusHeight, LocalWx)
                Precip = Precipitation(WxType, Temp, LocalWx)
            Else
                TafWx = CreateCloudAF(tblWeather(WxType).FogEnd)
            End If
            If TafWx = "CAVOK " Then
                Vis = ""
            Else
                Vis = Visibility(WxType, LocalWx)
            End If
            ' Same fog-top source as the observation: the layer data scaled and converted to feet
            ' on new builds, the weather-type row otherwise.
            If (fclsMain.MinorPart >= 34) And (fclsMain.Build > 17665) Then
                FogEndAsl = CInt(CInt(fclsMain.FogEndBelowLayerMapData(LocalWx.X, LocalWx.Y) * 1000) * L.FEET_PER_METER)
            Else
                FogEndAsl = CInt(tblWeather(WxType).FogEnd)
            End If
            SolderaCode = Me.SolderaColCode(FogEndAsl, CumulusHeight)
            FcstTime = Me.TafMainTime(Time)

            If blnAtis Then
                Cld = FcstTime & Wind & Vis & Precip & TafWx
            Else
                Cld = FcstTime & Wind & SolderaCode & Precip
            End If

            Dim TrendWxType As Integer = WxType
            ' As in CreateTaf, a "NOSIG " sample is blanked and is left out of the assembled
            ' block.
            Trend = GetTrend(WxType, Time, TimeOfDay, TrendWxType, PsnAscl)
            If Trend = "NOSIG " Then
                Trend = ""
            End If
            Time = CUInt(Time + (30 * L.CampaignMinutes))
            Trend1 = GetTrend(WxType, Time, TimeOfDay, TrendWxType, PsnAscl)
            If Trend1 = "NOSIG " Then
                Trend1 = ""
            End If
            Time = CUInt(Time + (30 * L.CampaignMinutes))
            Trend2 = GetTrend(WxType, Time, TimeOfDay, TrendWxType, PsnAscl)
            If Trend2 = "NOSIG " Then
                Trend2 = ""
            End If
            Time = CUInt(Time + (30 * L.CampaignMinutes))
            Trend3 = GetTrend(WxType, Time, TimeOfDay, TrendWxType, PsnAscl)
            If Trend3 = "NOSIG " Then
                Trend3 = ""
            End If
            Time = CUInt(Time + (30 * L.CampaignMinutes))
            Trend4 = GetTrend(WxType, Time, TimeOfDay, TrendWxType, PsnAscl)
            If Trend4 = "NOSIG " Then
                Trend4 = ""
            End If

            Taf = "  FC" & vbTab & Area & AtisTime & Cld
            If Trend <> "" Then
                Taf = Taf & vbCrLf & vbTab & Trend
            End If
            If Trend1 <> "" Then
                Taf = Taf & vbCrLf & vbTab & Trend1
            End If
            If Trend2 <> "" Then
                Taf = Taf & vbCrLf & vbTab & Trend2
            End If
            If Trend3 <> "" Then
                Taf = Taf & vbCrLf & vbTab & Trend3
            End If
            If Trend4 <> "" Then
                Taf = Taf & vbCrLf & vbTab & Trend4
            End If
        Catch ex As Exception

        End Try
        Return Taf
    End Function

    ''' <summary>
    ''' Works out how far weather would have moved since the map time. Seconds are converted to
    ''' campaign minutes, then to a distance through KNOTS_TO_FTPSEC. The location returned is a
    ''' copy of the GridLoc passed in, so callers receive the same point they supplied.
    ''' </summary>
    Private Function ShiftGridLoc(ByVal GridLoc As Point, ByVal MapTime As UInteger, ByVal currTime As UInteger) As Point
        Dim LocalWx As Point
        LocalWx.X = GridLoc.X
        LocalWx.Y = GridLoc.Y
        Dim PsnAscl As PointF
        PsnAscl.X = (GridLoc.X + 0.5F) * L.KM_TO_FT
        PsnAscl.Y = (GridLoc.Y + 0.5F) * L.KM_TO_FT
        'dont shift any thing, if no edge is adjecent to player psn
        'return unchanged gridloc
        Dim SecondsFmap2Now As Single = CSng(CLng(currTime) - CLng(MapTime))
        Dim MinutesFmap2Now As Single = SecondsFmap2Now / L.CampaignSeconds
        Dim NmToTravel As Single = MinutesFmap2Now / (1 / L.KNOTS_TO_FTPSEC)
        Dim moveKnots = Me.BasicWeather

        Return LocalWx
    End Function
    ''' <summary>
    ''' Reduces the time to its position within one campaign day, then bands it. Before sunup is
    ''' night. The first 120 minutes after sunup and the last 120 before sundown are dawn/dusk.
    ''' Between those is day, and from sundown on is night again. Example: one hour after sunup
    ''' falls in dawn/dusk.
    ''' </summary>
    Private Function TimeOfDayGeneral(ByVal time As ULong) As Integer
        time = time Mod L.CampaignDay
        If time < L.TOD_SUNUP * L.CampaignMinutes Then
            Return L.TOD_NIGHT
        ElseIf time < L.TOD_SUNUP * L.CampaignMinutes + 120 * L.CampaignMinutes Then
            Return L.TOD_DAWNDUSK
        ElseIf time < L.TOD_SUNDOWN * L.CampaignMinutes - 120 * L.CampaignMinutes Then
            Return L.TOD_DAY
        ElseIf time < L.TOD_SUNDOWN * L.CampaignMinutes Then
            Return L.TOD_DAWNDUSK
        Else
            Return L.TOD_NIGHT
        End If

    End Function
    ''' <summary>
    ''' Returns "ddhhmm" snapped to an issue minute. Minutes 25 to 59 become hh25 of the same hour,
    ''' and minutes 00 to 24 become 55 of the previous hour. So 10:40 gives "dd1025" and 10:10 gives
    ''' "dd0955".
    ''' </summary>
    Private Function AtisTime(ByVal Time As UInteger) As String
        'time must be sent in current time
        Dim CampaignTime As String
        Dim str As String

        CampaignTime = L.GetTimeDay(Time)
        ' GetTimeDay is read as comma-separated text whose first word is the day and whose
        ' remainder starts with "hh:mm", hence the Mid offsets 1 and 4.
        str = SH.FirstWordCsv(CampaignTime)
        Dim day As Integer
        CampaignTime = SH.CutFirstWordCsv(CampaignTime)
        Dim sHour As String = Mid(CampaignTime, 1, 2)
        Dim sMinute As String = Mid(CampaignTime, 4, 2)
        If IsNumeric(str) Then
            day = CInt(str)
        Else
            str = "01"
        End If
        If day < 10 Then
            str = "0" & day
        Else
            str = day
        End If
        ' With Option Strict Off the minute string is compared numerically. Subtracting 1 from the
        ' hour turns it into a number without a leading zero, which is why it is padded again
        ' below.
        If sMinute < 25 Then
            sMinute = "55"
            sHour = sHour - 1
            ' Going back from hour 00 gives 23 on the previous day number. Day 1 becomes 00, and
            ' nothing wraps into a previous month.
            If sHour < 0 Then
                sHour = 23
                day = day - 1
                If day < 10 Then
                    str = "0" & day
                Else
                    str = day
                End If
            End If
            If sHour < 10 Then
                sHour = "0" & sHour
            End If
        Else
            sMinute = "25"
        End If

        Return str & sHour & sMinute
    End Function
    ''' <summary>
    ''' Same parsing and hour rollback as AtisTime, but only "ddhh" is returned. Minutes under 25
    ''' move back one hour, so 10:10 gives "dd09" and 10:40 gives "dd10".
    ''' </summary>
    Private Function TafTime(ByVal Time As UInteger) As String
        'time must be sent in current time
        Dim CampaignTime As String
        Dim str As String

        CampaignTime = L.GetTimeDay(Time)
        str = SH.FirstWordCsv(CampaignTime)
        Dim day As Integer
        CampaignTime = SH.CutFirstWordCsv(CampaignTime)
        Dim sHour As String = Mid(CampaignTime, 1, 2)
        Dim sMinute As String = Mid(CampaignTime, 4, 2)
        If IsNumeric(str) Then
            day = CInt(str)
        Else
            str = "01"
        End If
        If day < 10 Then
            str = "0" & day
        Else
            str = day
        End If
        If sMinute < 25 Then
            sHour = sHour - 1
            If sHour < 0 Then
                sHour = 23
                day = day - 1
                If day < 10 Then
                    str = "0" & day
                Else
                    str = day
                End If
            End If
            If sHour < 10 Then
                sHour = "0" & sHour
            End If
        End If

        Return str & sHour
    End Function
    ''' <summary>
    ''' Picks the 12-hour validity period whose start is the last 6-hour boundary. Hour 14 on day 5
    ''' gives "0512/0524 ". Hours 18 to 23 run into day+1, which is not wrapped at month end.
    ''' </summary>
    Private Function TafMainTime(ByVal Time As UInteger) As String
        'time must be sent in fcstime time
        Dim MainTime As String = ""
        Dim CampaignTime As String
        Dim str, nextday As String
        Dim day, hour, nday As Integer

        CampaignTime = L.GetTimeDay(Time)
        str = SH.FirstWordCsv(CampaignTime)
        ' The day is converted without a numeric check, so a non-numeric first word raises an
        ' exception. The Try blocks of the callers turn that into an empty report.
        day = CInt(str)
        CampaignTime = SH.CutFirstWordCsv(CampaignTime)
        hour = CInt(Mid(CampaignTime, 1, 2))

        If day < 10 Then
            str = "0" & day
        Else
            str = day
        End If


        ' The next-day text is used only for the 18 to 23 band, whose period ends at 06 the
        ' following day.
        nday = day + 1
        If nday < 10 Then
            nextday = "0" & nday
        Else
            nextday = nday
        End If

        ' Each band starts at a 6-hour boundary, so hour 00 opens the first band.
        If hour >= 0 And hour < 6 Then
            MainTime = str & "00" & "/" & str & "12" & " "
        ElseIf hour >= 6 And hour < 12 Then
            MainTime = str & "06" & "/" & str & "18" & " "
        ElseIf hour >= 12 And hour < 18 Then
            MainTime = str & "12" & "/" & str & "24" & " "
        ElseIf hour >= 18 And hour < 24 Then
            MainTime = str & "18" & "/" & nextday & "06" & " "
        End If


        Return MainTime
    End Function


    Private Function AtisNr(ByVal AtisTime As String) As String
        Dim sHour As String = Mid(AtisTime, 1, 2)
        Dim sMinute As String = Mid(AtisTime, 4, 2)
        ' The hour is halved with CInt, which rounds halves to even, so hour 9 gives 4 and hour 11
        ' gives 6. Minute "25" then adds 1 and anything else adds 2. Example: "09:25" gives 5,
        ' which maps to "E ".
        Dim Time As Integer = CInt(sHour / 2)
        Dim Nr As String = ""

        If sMinute = "25" Then
            Time = Time + 1
        Else
            Time = Time + 2
        End If

        ' Values 1 to 9 map to A to I, and 10 to 23 map to M to Z, skipping J, K and L. 24 maps
        ' back to A. Any other value leaves the letter empty, so the result is just "INFO: ".
        Select Case Time
            Case 1
                Nr = "A "
            Case 2
                Nr = "B "
            Case 3
                Nr = "C "
            Case 4
                Nr = "D "
            Case 5
                Nr = "E "
            Case 6
                Nr = "F "
            Case 7
                Nr = "G "
            Case 8
                Nr = "H "
            Case 9
                Nr = "I "
            Case 10
                Nr = "M "
            Case 11
                Nr = "N "
            Case 12
                Nr = "O "
            Case 13
                Nr = "P "
            Case 14
                Nr = "Q "
            Case 15
                Nr = "R "
            Case 16
                Nr = "S "
            Case 17
                Nr = "T "
            Case 18
                Nr = "U "
            Case 19
                Nr = "V "
            Case 20
                Nr = "W "
            Case 21
                Nr = "X "
            Case 22
                Nr = "Y "
            Case 23
                Nr = "Z "
            Case 24
                Nr = "A "
        End Select
        Nr = "INFO: " & Nr
        Return Nr & ""


    End Function
    ''' <summary>
    ''' With blnVersion set, the type is row 0's Type minus 1, floored at 0. Otherwise it is row 0's
    ''' CloudType clamped to 0 to 4. A CloudType of 0 stays 0 only when CheckCavokAF is true and
    ''' otherwise becomes 1.
    ''' </summary>
    Private Function CurrentWthType() As Integer
        Dim t As Integer = tblWeather(0).Type - 1
        If t < 0 Then t = 0
        If Not blnVersion Then
            t = tblWeather(0).CloudType
            If t < 0 Then
                t = 0
            ElseIf t = 0 Then
                If CheckCavokAF() Then
                    t = 0
                Else
                    t = 1
                End If
            ElseIf t > 4 Then
                t = 4
            End If
        End If
        Return t
    End Function

End Class
