Imports System.IO

Partial Public Class cntDataCard
    Inherits System.Windows.Forms.UserControl

    ' ***************** Weather helpers ******************

    ''' <summary>
    ''' Rows of tblWeather: 0 sunny, 1 fair, 2 poor, 3 inclement (4 only for the AF cloud types).
    ''' </summary>
    Public Enum eWthr As Integer
        eCLR_CAVOK = 0
        eSCT = 1
        eBKN = 2
        eOVC = 3
        eOVC_TS = 4
    End Enum

    ''' <summary>
    ''' Fills the two ATIS lines and says which form they are in.
    ''' </summary>
    Public Sub FillAtisLabel()
        lblAtis1.Text = Atis1
        lblAtis2.Text = Atis2
        If blnAtis Then
            lblAtisType.Text = "Civil"
        Else
            lblAtisType.Text = "Military"
        End If
    End Sub

    Private Function CurrentWindDir(ByVal WT As Integer) As Integer
        Return CInt(tblWeather(WT).WindDir)
    End Function

    ''' <summary>
    ''' Weather map cell of a campaign grid location (km). Cells are fclsMain.CELLSIZE feet wide.
    ''' </summary>
    Private Function GetCell(ByVal GridLoc As Point) As Point
        Dim Cell As Point
        Cell.X = CInt(Math.Floor(GridLoc.X * P.KM_TO_FT / fclsMain.CELLSIZE))
        Cell.Y = CInt(Math.Floor(GridLoc.Y * P.KM_TO_FT / fclsMain.CELLSIZE))
        Cell.X = Math.Max(0, Math.Min(Cell.X, fclsMain.WeatherType.GetUpperBound(0) - 1))
        Cell.Y = Math.Max(0, Math.Min(Cell.Y, fclsMain.WeatherType.GetUpperBound(1) - 1))
        Return Cell
    End Function

    ''' <summary>
    ''' Cloud base above the ground at Pt (feet) from the weather table row.
    ''' </summary>
    Private Function GetCumulusHeightOld(ByVal WT As Integer, ByVal Pt As PointF) As Integer
        Dim Base As Single = Math.Abs(tblWeather(WT).CumulusLayer)
        If Base = 0 Then
            Select Case WT
                Case eWthr.eCLR_CAVOK : Base = 8000
                Case eWthr.eSCT : Base = 5000
                Case eWthr.eBKN : Base = 2500
                Case Else : Base = 1000
            End Select
        End If
        Return CInt(Math.Max(Base - fclsMain.GetTerrainHeight(Pt.Y, Pt.X), 0))
    End Function

    Private Function GetCumulusHeight(ByVal WT As Integer, ByVal Pt As PointF) As Integer
        Return GetCumulusHeightOld(WT, Pt)
    End Function

    ''' <summary>
    ''' Cloud base above the ground at Pt (feet) from the weather map cell.
    ''' </summary>
    Private Function GetCumulusHeight(ByVal WT As Integer, ByVal Pt As PointF, ByVal Cell As Point) As Integer
        Dim Base As Single = Math.Abs(fclsMain.CumulusBase(Cell.X, Cell.Y))
        Return CInt(Math.Max(Base - fclsMain.GetTerrainHeight(Pt.Y, Pt.X), 0))
    End Function

    Private Function CloudGroup(ByVal Cover As String, ByVal CloudHeight As Integer) As String
        Return Cover & Format(CloudHeight \ 100, "000") & " "
    End Function

    ''' <summary>
    ''' Cloud group from the table row: sunny is CAVOK, then scattered, broken and overcast.
    ''' </summary>
    Private Function CreateCloudOld(ByVal WT As Integer, ByVal CloudHeight As Integer) As String
        Select Case WT
            Case eWthr.eCLR_CAVOK
                Return "CAVOK "
            Case eWthr.eSCT
                Return CloudGroup("SCT", CloudHeight)
            Case eWthr.eBKN
                Return CloudGroup("BKN", CloudHeight)
            Case Else
                Return CloudGroup("OVC", CloudHeight)
        End Select
    End Function

    ''' <summary>
    ''' Cloud group from the weather map cell (types 1 sunny to 4 inclement); the cover comes from
    ''' the cumulus density and towering or shower clouds add TCU or CB.
    ''' </summary>
    Private Function CreateCloud(ByVal WT As Integer, ByVal CloudHeight As Integer, ByVal Cell As Point) As String
        Dim Density As Integer = fclsMain.CumulusDensity(Cell.X, Cell.Y)
        Dim Cover As String
        If WT <= fclsMain.CONDITIONS.SUNNY Then Return "CAVOK "
        If Density <= 2 Then
            Cover = "FEW"
        ElseIf Density <= 6 Then
            Cover = "SCT"
        ElseIf Density <= 10 Then
            Cover = "BKN"
        Else
            Cover = "OVC"
        End If
        Cover = Cover & Format(CloudHeight \ 100, "000")
        If fclsMain.HasShowerCumulus(Cell.X, Cell.Y) <> 0 Then
            Cover = Cover & "CB"
        ElseIf fclsMain.HasTowerCumulus(Cell.X, Cell.Y) <> 0 Then
            Cover = Cover & "TCU"
        End If
        Return Cover & " "
    End Function

    ''' <summary>
    ''' The older weather has no clouds to report, only fog: CAVOK when the fog ends 10 km or more
    ''' away (feet), otherwise no cloud group.
    ''' </summary>
    Private Function CreateCloudAF(ByVal FogEnd As Single) As String
        If FogEnd = 0 Or FogEnd >= 10000 * L.FEET_PER_METER Then Return "CAVOK "
        Return ""
    End Function

    Private Function CheckCavokAF() As Boolean
        Return CreateCloudAF(tblWeather(0).FogEnd) = "CAVOK "
    End Function

    Private Function RainOrSnow(ByVal Temp As Integer) As String
        If Temp <= 0 Then Return "SN"
        Return "RA"
    End Function

    Private Function PrecipitationOld(ByVal WT As Integer, ByVal Temp As Integer) As String
        If WT >= eWthr.eOVC Then Return RainOrSnow(Temp) & " "
        If WT = eWthr.eBKN Then Return "-" & RainOrSnow(Temp) & " "
        Return ""
    End Function

    Private Function Precipitation(ByVal WT As Integer, ByVal Temp As Integer, ByVal Cell As Point) As String
        If fclsMain.HasShowerCumulus(Cell.X, Cell.Y) <> 0 Then Return "SH" & RainOrSnow(Temp) & " "
        If WT >= fclsMain.CONDITIONS.INCLEMENT Then Return RainOrSnow(Temp) & " "
        Return ""
    End Function

    ''' <summary>
    ''' Visibility group from a fog distance in feet: metres ("9999" from 10 km) or statute miles.
    ''' </summary>
    Private Function VisibilityText(ByVal FogFt As Single) As String
        Dim Meters As Double = FogFt / L.FEET_PER_METER
        If FogFt = 0 Or Meters >= 10000 Then
            If blnKmSm Then Return "9999 "
            Return "10SM "
        End If
        If blnKmSm Then Return Format(Math.Floor(Meters / 100) * 100, "0000") & " "
        Return Math.Max(Math.Round(Meters / 1609.344, 0), 0) & "SM "
    End Function

    Private Function VisibilityOld(ByVal WT As Integer) As String
        Return VisibilityText(tblWeather(WT).FogEnd)
    End Function

    Private Function Visibility(ByVal WT As Integer, ByVal Cell As Point) As String
        Return VisibilityText(CSng(fclsMain.FogEndBelowLayerMapData(Cell.X, Cell.Y) * 1000 * L.FEET_PER_METER))
    End Function

    ''' <summary>
    ''' Dew point from the temperature and the spread of the weather table row: 8, 5, 3 and 1
    ''' degrees from sunny to inclement.
    ''' </summary>
    Public Function GetDPOld(ByVal WT As Integer, ByVal Temp As Integer) As Integer
        Select Case WT
            Case eWthr.eCLR_CAVOK : Return Temp - 8
            Case eWthr.eSCT : Return Temp - 5
            Case eWthr.eBKN : Return Temp - 3
            Case Else : Return Temp - 1
        End Select
    End Function

    ''' <summary>
    ''' Map weather types run 1 to 4; fog in the cell (under 1 km) saturates the air.
    ''' </summary>
    Private Function GetDP(ByVal WT As Integer, ByVal Temp As Integer, ByVal Cell As Point) As Integer
        If fclsMain.FogEndBelowLayerMapData(Cell.X, Cell.Y) > 0 And fclsMain.FogEndBelowLayerMapData(Cell.X, Cell.Y) < 1 Then Return Temp
        Return GetDPOld(Math.Max(WT - 1, 0), Temp)
    End Function

    ''' <summary>
    ''' Trend group: the first weather shift within two hours after Time that changes the type held
    ''' in TrendWT gives BECMG with its period and the new cloud; TrendWT then holds the new type,
    ''' so a later call reports the next change only. Otherwise NOSIG.
    ''' </summary>
    Private Function GetTrend(ByVal WT As Integer, ByVal Time As UInteger, ByVal TimeOfDay As Integer, ByRef TrendWT As Integer, ByVal Pt As PointF) As String
        If BasicWeather.ShiftTime Is Nothing Then Return "NOSIG "
        For i As Integer = 0 To BasicWeather.ShiftTime.Length - 1
            Dim ShiftTime As Long = BasicWeather.ShiftTime(i)
            If ShiftTime > Time And ShiftTime <= CLng(Time) + 2 * L.CampaignHours Then
                Dim NewWT As Integer = CInt(BasicWeather.ShiftType(i)) - 1
                If NewWT >= eWthr.eCLR_CAVOK And NewWT <= eWthr.eOVC And NewWT <> TrendWT Then
                    TrendWT = NewWT
                    Return "BECMG " & TafTime(CUInt(ShiftTime)) & "/" & TafTime(CUInt(ShiftTime + L.CampaignHours)) & " " & CreateCloudOld(NewWT, GetCumulusHeightOld(NewWT, Pt))
                End If
            End If
        Next
        Return "NOSIG "
    End Function

    ''' <summary>
    ''' Soldera (military) colour state from the fog distance and the cloud base, both in feet; a
    ''' fog of 0 counts as unlimited.
    ''' </summary>
    Friend Function SolderaColCode(ByVal Fog As Integer, ByVal Cloud As Integer) As String
        Dim Vis As Double = Fog / L.FEET_PER_METER
        If Fog = 0 Then Vis = 99999
        If Vis >= 8000 And Cloud >= 2500 Then Return "BLU "
        If Vis >= 5000 And Cloud >= 1500 Then Return "WHT "
        If Vis >= 3700 And Cloud >= 700 Then Return "GRN "
        If Vis >= 1600 And Cloud >= 300 Then Return "YLO "
        If Vis >= 800 And Cloud >= 200 Then Return "AMB "
        Return "RED "
    End Function

    ''' <summary>
    ''' The METAR and TAF of the departure, arrival and alternate airfield, drawn as black text on a
    ''' white page the size of pnlWx.
    ''' </summary>
    Public Function CreateWeatherList() As Bitmap
        Dim bmp As New Bitmap(Math.Max(pnlWx.Width, 450), Math.Max(pnlWx.Height, 675))
        Dim g As Graphics = Graphics.FromImage(bmp)
        Dim fntHead As New Font("Arial", 10, FontStyle.Bold)
        Dim fntText As New Font("Courier New", 8, FontStyle.Regular)
        Dim y As Single = 10
        Dim Time As UInteger
        Dim Done As New List(Of Integer)

        g.Clear(Color.White)
        If fclsMain.FlightTable Is Nothing OrElse fclsMain.SelFlightNr = -1 Then
            g.Dispose()
            Return bmp
        End If
        Time = fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints(0).Depart

        For i As Integer = 0 To 2
            Dim objNr As Integer = fclsMain.GetObjNrFromCampId(tblApt(i).CampId)
            If tblApt(i).Name = "" Or objNr = -1 Or Done.Contains(objNr) Then Continue For
            Done.Add(objNr)
            Dim Metar As String
            Dim Taf As String
            If BasicWeather.Model = 3 Then
                Metar = CreateMetarFmap(Point.Empty, objNr, Time)
                Taf = CreateTafFmap(Point.Empty, objNr, Time)
            Else
                Metar = CreateMetar(Point.Empty, objNr, Time)
                Taf = CreateTaf(Point.Empty, objNr, Time)
            End If
            g.DrawString(WxAptName(objNr), fntHead, Brushes.Black, 10, y)
            y += 20
            g.DrawString(Metar.Replace(vbTab, " "), fntText, Brushes.Black, New RectangleF(10, y, bmp.Width - 20, 60))
            y += 40
            g.DrawString(Taf.Replace(vbTab, " "), fntText, Brushes.Black, New RectangleF(10, y, bmp.Width - 20, 120))
            y += 110
        Next
        g.Dispose()
        Return bmp
    End Function

End Class
