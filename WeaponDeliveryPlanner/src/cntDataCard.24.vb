' Builds the ATIS text for the selected flight's departure airport and a METAR line for an airport
' objective or grid point, all on the data-card control. CreateAtis reads the weather-type table,
' and hands off to CreateAtisFmap when BasicWeather.Model is 3, which reads per-cell map data
' instead. Both write Atis1 and Atis2, push wind, temperature and QNH into
' fclsMain.cntPerformance, then call QnhHpa, ProgramFlow, FillAtisLabel and FillFlightplan in that
' order. CreateMetar returns its text instead of storing it, though it also writes txtForceQnh.
' GetRwyName and WxAptName are helpers for runway numbers and airport captions.
Imports Geographic.Calculations

Imports MapLib
Imports BMSUtils

Partial Public Class cntDataCard
    Inherits System.Windows.Forms.UserControl

    ' ***************** ATIS Create ******************

    ' ***************** ATIS Cards ******************

    Private Sub CreateAtis()
        Dim TargetCell As Point
        Dim Temp, Dewpoint, WindSpd, WT As Integer
        Dim AbtisName As String
        Dim AtisText As String
        Dim ICAO As String = " "
        Dim RWY As String = " "
        Dim TRL As String = ""
        Dim WND As String = " "
        Dim VIS As String = " "
        Dim CLD As String = ""
        Dim PRP As String = ""
        Dim TMP As String = " "
        Dim QNH As String = " "
        Dim TRD As String = " "
        Dim BlockPt As PointF
        Dim TrafficFog As Integer
        Dim QnhValue As Integer
        Dim ConvQNH As Single

        Dim TimeOfDay As Integer

        Dim CamTime As UInteger

        Dim AirportRow As Integer
        Dim RwyRow As Integer
        Dim WindDir As Integer
        Dim CloudHight As Integer

        Dim SolderaCloudCode As String


        ' Without a flight table or a selected flight there is no departure waypoint to locate the
        ' airport or the time, so nothing is built and the labels keep their old text.
        If fclsMain.FlightTable Is Nothing Then Exit Sub
        If fclsMain.SelFlightNr = -1 Then Exit Sub

        ' Model 3 takes the map-data path, which has its own checks and label refresh, so this
        ' method stops here.
        If BasicWeather.Model = 3 Then
            CreateAtisFmap()
            Exit Sub
        End If


        ' These defaults are what any group keeps if its step never runs; the Catch overwrites
        ' Atis1 and Atis2 in any case.
        WT = eWthr.eCLR_CAVOK
        TimeOfDay = 0
        CloudHight = 7000

        AbtisName = "A "
        AtisText = "09:00LT "
        RWY = "02L "
        TRL = ""
        WND = ""
        CLD = ""
        VIS = ""
        PRP = ""
        TMP = ""
        QNH = ""
        TRD = ""

        lblAtis1.Text = ""
        lblAtis2.Text = ""

        ' Exceptions are swallowed here. The steps after End Try still run, and Atis1 and Atis2
        ' are cleared in the Catch so no earlier report is shown as current.
        Try

            With TargetCell
                ' The first waypoint's grid cell stands for the departure airport's position.
                TargetCell.X = fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints(0).GridX
                TargetCell.Y = fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints(0).GridY
            End With

            With BlockPt
                ' Adding 0.5 moves to the centre of the cell before scaling by P.KM_TO_FT, so cell
                ' (10, 4) becomes (10.5, 4.5) times that factor.
                BlockPt.X = (TargetCell.X + 0.5F) * P.KM_TO_FT
                BlockPt.Y = (TargetCell.Y + 0.5F) * P.KM_TO_FT
            End With


            WT = CurrentWthType()

            Dim STime0 As Long = BasicWeather.ShiftTime(0)
            Dim STime1 As Long = BasicWeather.ShiftTime(1)
            Dim STime2 As Long = BasicWeather.ShiftTime(2)
            Dim STime3 As Long = BasicWeather.ShiftTime(3)
            Dim STime4 As Long = BasicWeather.ShiftTime(4)


            ' The report time is 31 times L.CampaignMinutes before the departure of waypoint 0,
            ' and CamTime and AtisText are both built from that same value.
            If fclsMain.FlightTable Is Nothing Then
                CamTime = fclsMain.CampaignTable(0).CurrentTime
                AtisText = AtisTime(fclsMain.CampaignTable(0).CurrentTime)
            Else
                CamTime = fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints(0).Depart - 31 * L.CampaignMinutes
                AtisText = AtisTime(fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints(0).Depart - 31 * L.CampaignMinutes)
            End If
            ' The ATIS letter comes from the time text, so it is taken before the Z or LT suffix
            ' is appended.
            AbtisName = AtisNr(AtisText)


            ' The time-of-day class picks the night, dawn/dusk or day columns of tblWeather
            ' further down.
            TimeOfDay = TimeOfDayGeneral(CamTime)


            WindDir = CurrentWindDir(WT)


            ' Both version checks must hold for times to be marked Z; otherwise they are marked
            ' LT.
            If fclsMain.MinorPart >= 35 And fclsMain.Build >= 20383 Then
                AtisText = AtisText & "Z "
            Else
                AtisText = AtisText & "LT "
            End If


            ' The runway, TRL and ICAO groups all come from this airport row, found from
            ' fclsMain.intSelApt.
            AirportRow = fclsMain.GetAirportRow(fclsMain.intSelApt)

            ' Icao
            ICAO = L.FixName(fclsMain.AirportTable(AirportRow).Icao) & " "


            ' RWY
            RwyRow = PreferedRwy(WindDir)
            ' When the runway record has no number, one is derived from its course by GetRwyName,
            ' so a course of 273 gives "27".
            RWY = L.FixName(fclsMain.AirportTable(AirportRow).runway(RwyRow).nr)
            If RWY = "" Then RWY = GetRwyName(fclsMain.AirportTable(AirportRow).runway(RwyRow).coarse)
            ' A set ilsFreq turns the group into "ILS RWY27 "; otherwise it is "RWY27 ".
            If fclsMain.AirportTable(AirportRow).runway(RwyRow).ilsFreq Then
                RWY = "ILS RWY" & RWY & " "
            Else
                RWY = "RWY" & RWY & " "
            End If

            Try
                ' The performance page's runway list follows the chosen runway. A failure here is
                ' ignored so that it cannot discard the rest of the ATIS.
                fclsMain.cntPerformance.cboRWY.SelectedIndex = RwyRow
            Catch ex As Exception
            End Try

            ' TRL
            If fclsMain.AirportTable(AirportRow).TL = 0 Then
                ' A transition level of 0 is reported as TRL180.
                TRL = "TRL180 "
            Else
                TRL = "TRL" & fclsMain.AirportTable(AirportRow).TL & " "
            End If


            ' Cloud Height
            CloudHight = GetCumulusHeight(WT, BlockPt)
            ' Dividing gives a Double, and storing it in an Integer rounds half to even. So 2460
            ' gives 2500 and 2450 gives 2400, while from 3000 upward 4500 gives 4000 and 5500
            ' gives 6000.
            If CloudHight < 3000 Then
                CloudHight = CloudHight / 100
                CloudHight = CloudHight * 100
            ElseIf CloudHight >= 3000 Then
                CloudHight = CloudHight / 1000
                CloudHight = CloudHight * 1000
            End If


            If TimeOfDay = L.TOD_NIGHT Then

                ' If TimeOfDay matches none of the three classes, WindSpd stays 0 and the wind is
                ' reported as variable.
                WindSpd = tblWeather(WT).WindMaxSpdNight
                Temp = tblWeather(WT).TempNight
                QnhValue = tblWeather(WT).QnhNight

            ElseIf TimeOfDay = L.TOD_DAWNDUSK Then

                WindSpd = tblWeather(WT).WindMaxSpdDawn
                Temp = tblWeather(WT).TempDawn
                QnhValue = tblWeather(WT).QnhDawn

            ElseIf TimeOfDay = L.TOD_DAY Then

                WindSpd = tblWeather(WT).WindMaxSpdDay
                Temp = tblWeather(WT).TempDay
                QnhValue = tblWeather(WT).QnhDay

            End If

            ' WND
            If WindSpd < 4 Then
                ' Any speed under 4 is reported as VRB03KT, so 2 kt shows as "VRB03KT ". Direction
                ' 270 at 12 kt gives "270/12KT ".
                WND = "VRB03KT "
            Else
                WND = WindDir & "/" & WindSpd & "KT "
            End If


            ' With blnVersion set, clouds and precipitation come from the table helpers. Otherwise
            ' only CreateCloudAF runs on the fog end and PRP stays empty.
            If blnVersion = True Then
                ' CLD
                CLD = CreateCloudOld(WT, CloudHight)

                ' PRP
                PRP = PrecipitationOld(WT, Temp)
            Else

                ' CLD
                CLD = CreateCloudAF(tblWeather(WT).FogEnd)

            End If


            ' VIS
            If CLD = "CAVOK " Then
                ' PRP is delet at ceiling min/max mod
                VIS = ""
            Else
                ' Visibility is added only when the cloud group is not CAVOK.
                VIS = VisibilityOld(WT)
            End If

            ' TRD
            If fclsMain.MinorPart >= 34 And fclsMain.Build > 17665 Then
                If BasicWeather.Model = 3 Then
                    TrafficFog = 0
                ElseIf BasicWeather.Model = 2 Then
                    ' For models 1 and 2 this expression equals FogEnd. A model outside 1 to 3
                    ' leaves TrafficFog at 0.
                    TrafficFog = tblWeather(WT).FogEnd - tblWeather(WT).FogStart + tblWeather(WT).FogStart
                ElseIf BasicWeather.Model = 1 Then
                    TrafficFog = tblWeather(WT).FogEnd - tblWeather(WT).FogStart + tblWeather(WT).FogStart
                End If
            Else
                TrafficFog = tblWeather(WT).FogEnd
            End If

            ' TMP
            Dewpoint = GetDPOld(WT, Temp)
            ' Dewpoint comes from GetDPOld on the same weather type and temperature, giving for
            ' example "15/9 ".
            TMP = Temp & "/" & Dewpoint & " "

            ' QNH 
            ConvQNH = 0.02953

            If blnKmSm Then
                ' With metric units the QNH is shown in hPa, such as "Q1013 ", and the same number
                ' goes to txtForceQnh.
                QNH = "Q" & QnhValue & " "
                txtForceQnh.Text = QnhValue
            Else
                ' Otherwise hPa becomes inches of mercury, rounded to two places and scaled by
                ' 100. So 1013 gives 29.91, sent as about 2991 behind an "A".
                QNH = "A" & Math.Round(CDbl(QnhValue * ConvQNH), 2) * 100 & " "
                txtForceQnh.Text = Math.Round(CDbl(QnhValue * ConvQNH), 2) * 100
            End If

            ' cet values to perf controll
            fclsMain.cntPerformance.txtWindDir.Text = WindDir
            fclsMain.cntPerformance.txtWindSpd.Text = WindSpd

            ' Temperature and hPa pressure go to the performance page, which QnhHpa and
            ' ProgramFlow read after the Try.
            fclsMain.cntPerformance.txtTemp.Text = Temp
            fclsMain.cntPerformance.txtQNH_Hpa.Text = QnhValue

            ' get Soldera Cloud Code for ATIS
            SolderaCloudCode = SolderaColCode(TrafficFog, CloudHight)

            ' The trend uses the departure time of waypoint 0 and the cell-centre point, with WT
            ' passed as both weather arguments.
            TRD = GetTrend(WT, fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints(0).Depart, TimeOfDay, WT, BlockPt)

            ' blnAtis picks the layout. One form carries visibility, precipitation and the cloud
            ' group. The other puts the Soldera code in place of visibility and cloud.
            If blnAtis = True Then
                Atis1 = ICAO & AbtisName & AtisText & RWY & TRL & WND & VIS & PRP & CLD
                Atis2 = TMP & QNH & " " & TRD
            Else
                Atis1 = ICAO & AbtisName & AtisText & RWY & TRL & WND & SolderaCloudCode & PRP
                Atis2 = TMP & QNH & " " & TRD
            End If

        Catch ex As Exception
            ' Clearing both parts keeps an earlier report from showing as current after a failure
            ' part way through.
            Atis1 = ""
            Atis2 = ""
        End Try

        ' These calls run even after a failure, so the performance page is recomputed with
        ' whatever values reached its fields.
        fclsMain.cntPerformance.QnhHpa()
        fclsMain.cntPerformance.ProgramFlow()


        ' The labels are refilled only after Atis1 and Atis2 are final, because they were emptied
        ' at the start.
        FillAtisLabel()
        FillFlightplan()

    End Sub

    ''' <summary>
    ''' Map-data version of the ATIS. Wind, temperature, pressure, dewpoint, clouds, precipitation,
    ''' visibility and fog are read for the map cell under the departure point, moved by the map's
    ''' time offset.
    ''' </summary>
    Private Sub CreateAtisFmap()
        Dim Temp, WindHed, WindSpd As Integer
        Dim QnhValue As Integer
        Dim FName As String


        Dim AbtisName As String
        Dim AtisText As String

        Dim ICAO As String = " "
        Dim RWY As String = " "
        Dim TRL As String = ""
        Dim WND As String = " "
        Dim VIS As String = " "
        Dim CLD As String = ""
        Dim PRP As String = ""
        Dim TMP As String = " "
        Dim QNH As String = " "
        Dim TRD As String = " "
        Dim Dewpoint As Integer

        Dim BlockPt As PointF
        Dim Cell, Pt As Point

        Dim TimeOfDay As Integer

        Dim CamTime As UInteger
        Dim FmapTime As UInteger
        Dim ConvQNH As Single
        Dim AirportRow As Integer
        Dim RwyRow As Integer
        Dim CloudHight As Integer
        Dim FogEnd As Integer
        Dim SolderaCloudCode As String
        Dim WT As Integer


        ' check flight plan
        If fclsMain.FlightTable Is Nothing Then Exit Sub
        ' check flight
        If fclsMain.SelFlightNr = -1 Then Exit Sub


        WT = eWthr.eCLR_CAVOK
        TimeOfDay = 0
        CloudHight = 7000

        AbtisName = "A "
        AtisText = "09:00LT "
        RWY = "02L "
        TRL = ""
        WND = ""
        CLD = ""
        VIS = ""
        PRP = ""
        TMP = ""
        QNH = ""
        TRD = ""

        lblAtis1.Text = ""
        lblAtis2.Text = ""

        ' The steps up to the Try run unguarded, so an exception before the Try is not caught by
        ' this method.
        Pt.X = fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints(0).GridX
        Pt.Y = fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints(0).GridY

        BlockPt.X = (Pt.X + 0.5F) * P.KM_TO_FT
        BlockPt.Y = (Pt.Y + 0.5F) * P.KM_TO_FT

        ' A numeric file name is turned into a time by AutoMapToTime; any other name counts as
        ' time 0.
        FName = System.IO.Path.GetFileNameWithoutExtension(fclsMain.WxFmapFile)
        If IsNumeric(FName) Then
            FmapTime = fclsMain.AutoMapToTime(FName)
        Else
            FmapTime = 0
        End If

        ' The grid point is shifted from the map's time to the campaign's current time before the
        ' cell is looked up.
        Pt = ShiftGridLoc(Pt, FmapTime, fclsMain.CampaignTable(0).CurrentTime)

        Cell = GetCell(Pt)

        ' WT comes from the cell here, not from CurrentWthType, so it can differ from the table
        ' path.
        WT = fclsMain.WeatherType(Cell.X, Cell.Y)

        If fclsMain.MinorPart >= 34 And fclsMain.Build > 17665 Then
            ' Newer versions read the layered wind arrays at layer 0.
            WindHed = fclsMain.WindHeadingNew(Cell.X, Cell.Y, 0)
            WindSpd = fclsMain.WindSpeedNew(Cell.X, Cell.Y, 0)
        Else
            WindHed = fclsMain.WindHeading(Cell.X, Cell.Y)
            WindSpd = fclsMain.WindSpeed(Cell.X, Cell.Y)
        End If

        ' A heading of 0 is reported as 360, which also feeds PreferedRwy and the wind group.
        If WindHed = 0 Then WindHed = 360

        Temp = fclsMain.Temperature(Cell.X, Cell.Y)

        ' The dewpoint is worked out for this cell and its own weather type.
        Dewpoint = GetDP(fclsMain.WeatherType(Cell.X, Cell.Y), Temp, Cell)
        TMP = Temp & "/" & Dewpoint & " "

        ' The cell pressure is taken as hPa; it is used directly for the Q form and converted for
        ' the A form.
        QnhValue = fclsMain.Pressure(Cell.X, Cell.Y)

        Try
            Dim STime0 As Long = BasicWeather.ShiftTime(0)
            Dim STime1 As Long = BasicWeather.ShiftTime(1)
            Dim STime2 As Long = BasicWeather.ShiftTime(2)
            Dim STime3 As Long = BasicWeather.ShiftTime(3)
            Dim STime4 As Long = BasicWeather.ShiftTime(4)

            If fclsMain.FlightTable Is Nothing Then
                CamTime = fclsMain.CampaignTable(0).CurrentTime
                AtisText = AtisTime(fclsMain.CampaignTable(0).CurrentTime)
            Else
                ' TimeOfDay is derived the same way as in CreateAtis but is used here only for the
                ' trend.
                CamTime = fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints(0).Depart - 31 * L.CampaignMinutes
                AtisText = AtisTime(fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints(0).Depart - 31 * L.CampaignMinutes)
            End If
            AbtisName = AtisNr(AtisText)


            TimeOfDay = TimeOfDayGeneral(CamTime)

            If fclsMain.MinorPart >= 35 And fclsMain.Build >= 20383 Then
                AtisText = AtisText & "Z "
            Else
                AtisText = AtisText & "LT "
            End If


            AirportRow = fclsMain.GetAirportRow(fclsMain.intSelApt)

            ' Icao
            ICAO = L.FixName(fclsMain.AirportTable(AirportRow).Icao) & " "


            ' RWY
            RwyRow = PreferedRwy(WindHed)
            ' The runway number and ILS rules are the same as in CreateAtis, with the runway
            ' chosen from the map wind heading.
            RWY = L.FixName(fclsMain.AirportTable(AirportRow).runway(RwyRow).nr)
            If RWY = "" Then RWY = GetRwyName(fclsMain.AirportTable(AirportRow).runway(RwyRow).coarse)
            If fclsMain.AirportTable(AirportRow).runway(RwyRow).ilsFreq Then
                RWY = "ILS RWY" & RWY & " "
            Else
                RWY = "RWY" & RWY & " "
            End If

            Try
                fclsMain.cntPerformance.cboRWY.SelectedIndex = RwyRow
            Catch ex As Exception
            End Try

            ' TRL
            If fclsMain.AirportTable(AirportRow).TL = 0 Then
                TRL = "TRL180 "
            Else
                TRL = "TRL" & fclsMain.AirportTable(AirportRow).TL & " "
            End If

            ' Cloud Height
            CloudHight = GetCumulusHeight(WT, BlockPt, Cell)
            ' The same half-to-even rounding applies, to the nearest 100 below 3000 and to the
            ' nearest 1000 above.
            If CloudHight < 3000 Then
                CloudHight = CloudHight / 100
                CloudHight = CloudHight * 100
            ElseIf CloudHight >= 3000 Then
                CloudHight = CloudHight / 1000
                CloudHight = CloudHight * 1000
            End If


            ' WND
            If WindSpd < 4 Then
                ' Under 4 kt the wind shows as VRB03KT; otherwise heading and speed from the cell.
                WND = "VRB03KT "
            Else
                WND = WindHed & "/" & WindSpd & "KT "
            End If


            ' The cloud and precipitation helpers take the cell as well, unlike the Old variants
            ' used in CreateAtis.
            If blnVersion = True Then

                ' CLD
                CLD = CreateCloud(WT, CloudHight, Cell)

                ' PRP
                PRP = Precipitation(WT, Temp, Cell)

            Else

                ' CLD
                CLD = CreateCloudAF(tblWeather(WT).FogEnd)

            End If

            ' VIS
            If CLD = "CAVOK " Then
                ' PRP is delet at ceiling min/max mod
                VIS = ""
            Else
                ' Visibility for the cell, left out when the cloud group is CAVOK.
                VIS = Visibility(WT, Cell)
            End If


            ConvQNH = 0.02953
            If blnKmSm Then
                QNH = "Q" & QnhValue & " "
                txtForceQnh.Text = QnhValue
            Else
                QNH = "A" & Math.Round(CDbl(QnhValue * ConvQNH), 2) * 100 & " "
                txtForceQnh.Text = Math.Round(CDbl(QnhValue * ConvQNH), 2) * 100
            End If

            ' cet values to perf controll
            fclsMain.cntPerformance.txtWindDir.Text = WindHed
            fclsMain.cntPerformance.txtWindSpd.Text = WindSpd
            fclsMain.cntPerformance.txtTemp.Text = Temp
            fclsMain.cntPerformance.txtQNH_Hpa.Text = QnhValue

            If fclsMain.MinorPart >= 34 And fclsMain.Build > 17665 Then
                ' On newer versions the fog end comes from the map: it is multiplied by 1000,
                ' rounded to an Integer and then scaled by L.FEET_PER_METER. So 0.25 gives 250
                ' times that factor.
                FogEnd = CInt(fclsMain.FogEndBelowLayerMapData(Cell.X, Cell.Y) * 1000) * L.FEET_PER_METER
            Else
                FogEnd = tblWeather(WT).FogEnd
            End If

            ' get Soldera Cloud Code for ATIS
            SolderaCloudCode = SolderaColCode(FogEnd, CloudHight)

            ' The trend still uses the table weather type and the cell-centre point from before
            ' the time shift.
            TRD = GetTrend(WT, fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints(0).Depart, TimeOfDay, WT, BlockPt)

            If blnAtis = True Then
                Atis1 = ICAO & AbtisName & AtisText & RWY & TRL & WND & VIS & PRP & CLD
                Atis2 = TMP & QNH & " " & TRD
            Else
                Atis1 = ICAO & AbtisName & AtisText & RWY & TRL & WND & SolderaCloudCode & PRP
                Atis2 = TMP & QNH & " " & TRD
            End If

        Catch ex As Exception
            ' A failure inside the Try empties both parts; the performance and label refresh still
            ' follow.
            Atis1 = ""
            Atis2 = ""
        End Try

        fclsMain.cntPerformance.QnhHpa()
        fclsMain.cntPerformance.ProgramFlow()


        FillAtisLabel()
        FillFlightplan()

    End Sub

    ' ***************** METAR historic Code ******************

    Private Function WxAptName(ByVal objNr As Integer) As String
        ' Returns "ICAO / IATA - name" for the objective's airport, or an empty string when the
        ' objective has no airport.
        Dim AptNr As Integer

        AptNr = fclsMain.GetAptFromObjId(fclsMain.ObjectiveTable(objNr).id)
        If AptNr = -1 Then Return ""

        Return L.FixName(fclsMain.AirportTable(AptNr).Icao) & " / " & L.FixName(fclsMain.AirportTable(AptNr).Iata) & " - " & L.FixName(fclsMain.AirportTable(AptNr).name)
    End Function

    ''' <summary>
    ''' Rounds a course to a two-digit runway number. 273 gives 27, 45 gives 05, 5 gives 01, and
    ''' 355, 356 and 3 all give 36.
    ''' </summary>
    Private Function GetRwyName(ByVal Hed As Integer) As String
        Dim RName As String = ""
        Dim TempHed As Single
        Dim HedDez As Integer
        Dim RNr As Integer

        TempHed = Hed / 10
        HedDez = Hed Mod 10
        ' Subtracting the units digit over 10 leaves the tens value, and a units digit of 5 or
        ' more then adds one.
        RNr = CInt(TempHed - (HedDez / 10))

        If HedDez >= 5 Then RNr = RNr + 1

        ' Numbers below 10 get a leading zero, while tenth-headings under 0.5 or over 35.5 wrap to
        ' 36.
        If TempHed >= 0.5 And RNr < 10 Then
            RName = "0" & RNr
        ElseIf TempHed < 0.5 Or TempHed > 35.5 Then
            RName = "36"
        Else
            RName = RNr
        End If

        Return RName
    End Function

    ''' <summary>
    ''' Builds a METAR line for an airport objective, or for a bare grid cell when objNr is -1, with
    ''' table weather at Time minus the 31-step offset. It returns an empty string on any failure.
    ''' </summary>
    Private Function CreateMetar(ByVal GridLoc As Point, ByVal objNr As Integer, ByVal Time As UInteger) As String
        Dim Pt As PointF
        Dim Dewpoint, Temp, WindHed, WindSpd, QnhValue, AirportRow As Integer
        Dim ConvQNH As Single
        Dim MetarTxt As String
        Dim ICAO As String
        Dim RWY As String
        Dim WND As String
        Dim VIS As String
        Dim CLD As String
        Dim PRP As String
        Dim TMP As String
        Dim QNH As String
        Dim TRD As String
        Dim TimeOfDay As Integer
        Dim CloudHight As Integer
        Dim CamTime As UInteger
        Dim WT As Integer
        Dim FogEnd As Integer
        Dim SolderaCloudCode As String

        '' Metar-Format (num/text)
        '' LEMD 301230Z 29020G35KT 0800 R25L/1200 +RA FG OVC005 OVC006 12/12 Q995 NOSIG

        WT = eWthr.eCLR_CAVOK
        ' RWY here carries the time group, not a runway; it is replaced before use.
        TimeOfDay = 0
        CloudHight = 7000

        MetarTxt = ""
        ICAO = ""
        RWY = "09:00 LT"
        WND = ""
        CLD = ""
        VIS = ""
        PRP = ""
        TMP = ""
        QNH = ""
        TRD = ""

        Try

            ' For a bare grid cell there is no ICAO group, and the cell centre is used as the
            ' position.
            If objNr = -1 Then

                ICAO = ""

                With Pt
                    Pt.X = (GridLoc.X + 0.5F) * P.KM_TO_FT
                    Pt.Y = (GridLoc.Y + 0.5F) * P.KM_TO_FT
                End With
            Else
                ' Objectives without an airport produce an empty METAR.
                AirportRow = fclsMain.GetAptFromObjId(fclsMain.ObjectiveTable(objNr).id)
                If AirportRow = -1 Then Return ""

                ' Icao
                ICAO = L.FixName(fclsMain.AirportTable(AirportRow).Icao) & " "

                With Pt
                    ' The objective's x and y are centred and scaled the same way as a grid cell.
                    Pt.X = (fclsMain.ObjectiveTable(objNr).x + 0.5F) * P.KM_TO_FT
                    Pt.Y = (fclsMain.ObjectiveTable(objNr).y + 0.5F) * P.KM_TO_FT
                End With
            End If

            WT = CurrentWthType()

            Dim STime0 As Long = BasicWeather.ShiftTime(0)
            Dim STime1 As Long = BasicWeather.ShiftTime(1)
            Dim STime2 As Long = BasicWeather.ShiftTime(2)
            Dim STime3 As Long = BasicWeather.ShiftTime(3)
            Dim STime4 As Long = BasicWeather.ShiftTime(4)

            ' If Time is smaller than the offset, the result cannot fit the unsigned CamTime. That
            ' ends in the Catch, and an empty string is returned.
            CamTime = Time - 31 * L.CampaignMinutes
            RWY = AtisTime(CamTime)

            If fclsMain.MinorPart >= 35 And fclsMain.Build >= 20383 Then
                RWY = RWY & "Z "
            Else
                RWY = RWY & "LT "
            End If


            TimeOfDay = TimeOfDayGeneral(CamTime)


            WindHed = CurrentWindDir(WT)


            ' Cloud Height
            CloudHight = GetCumulusHeightOld(WT, Pt)
            ' The cumulus height comes from GetCumulusHeightOld and is rounded like the ATIS
            ' heights.
            If CloudHight < 3000 Then
                CloudHight = CloudHight / 100
                CloudHight = CloudHight * 100
            ElseIf CloudHight >= 3000 Then
                CloudHight = CloudHight / 1000
                CloudHight = CloudHight * 1000
            End If


            ' Night, dawn/dusk and day each pick their values. Any other value leaves the
            ' wind, temperature and pressure at 0.
            If TimeOfDay = L.TOD_NIGHT Then

                WindSpd = tblWeather(WT).WindMaxSpdNight
                Temp = tblWeather(WT).TempNight
                QnhValue = tblWeather(WT).QnhNight

            ElseIf TimeOfDay = L.TOD_DAWNDUSK Then

                WindSpd = tblWeather(WT).WindMaxSpdDawn
                Temp = tblWeather(WT).TempDawn
                QnhValue = tblWeather(WT).QnhDawn

            ElseIf TimeOfDay = L.TOD_DAY Then

                WindSpd = tblWeather(WT).WindMaxSpdDay
                Temp = tblWeather(WT).TempDay
                QnhValue = tblWeather(WT).QnhDay

            End If


            If WindSpd < 4 Then
                WND = "VRB03KT "
            Else
                WND = WindHed & "/" & WindSpd & "KT "
            End If

            ' TMP
            Dewpoint = GetDPOld(WT, Temp)
            TMP = Temp & "/" & Dewpoint & " "

            If blnVersion = True Then

                ' CLD
                CLD = CreateCloudOld(WT, CloudHight)

                ' PRP
                PRP = PrecipitationOld(WT, Temp)

            Else

                ' CLD
                CLD = CreateCloudAF(tblWeather(WT).FogEnd)

            End If

            ' VIS
            If CLD = "CAVOK " Then
                ' PRP is delet at ceiling min/max mod
                VIS = ""
            Else
                ' Visibility from the table, left out under CAVOK.
                VIS = VisibilityOld(WT)
            End If


            ' TRD
            If fclsMain.MinorPart >= 34 And fclsMain.Build > 17665 Then
                If BasicWeather.Model = 3 Then
                    FogEnd = 0
                ElseIf BasicWeather.Model = 2 Then
                    ' Models 1 and 2 both give the table FogEnd, and model 3 gives 0.
                    FogEnd = tblWeather(WT).FogEnd - tblWeather(WT).FogStart + tblWeather(WT).FogStart
                ElseIf BasicWeather.Model = 1 Then
                    FogEnd = tblWeather(WT).FogEnd - tblWeather(WT).FogStart + tblWeather(WT).FogStart
                End If
            Else
                FogEnd = tblWeather(WT).FogEnd
            End If


            ' QNH 
            ConvQNH = 0.02953
            If blnKmSm Then
                QNH = "Q" & QnhValue & " "
                txtForceQnh.Text = QnhValue
            Else
                QNH = "A" & Math.Round(CDbl(QnhValue * ConvQNH), 2) * 100 & " "
                txtForceQnh.Text = Math.Round(CDbl(QnhValue * ConvQNH), 2) * 100
            End If

            ' get Soldera Cloud Code for ATIS
            SolderaCloudCode = SolderaColCode(FogEnd, CloudHight)

            ' The trend uses the selected flight's departure rather than Time, so it needs a
            ' selected flight. Without one, the Catch leaves the result empty.
            TRD = GetTrend(WT, fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints(0).Depart, TimeOfDay, WT, Pt)

            If blnAtis = True Then
                ' The text is "  SA", a tab and the groups, then a line break, a tab, the trend
                ' and a closing "=". The blnAtis switch matches the ATIS layouts.
                MetarTxt = "  SA" & vbTab & ICAO & RWY & WND & VIS & PRP & CLD & TMP & QNH & vbCrLf & vbTab & TRD & "="
            Else
                MetarTxt = "  SA" & vbTab & ICAO & RWY & WND & SolderaCloudCode & PRP & TMP & QNH & vbCrLf & vbTab & TRD & "="
            End If

        Catch ex As Exception
        End Try

        ' MetarTxt is assigned only at the end of the Try, so any failure returns an empty string.
        Return MetarTxt
    End Function


End Class
