' Converts positions between simulator feet and degree-minute text of the form
' DD,MM.mmm/DDD,MM.mmm, and does small plane geometry (track, distance, midpoint) on feet points.
' There are two conversion paths. With EnableNewTerrain off, a spherical approximation around
' FALCON_ORIGIN_LAT/FALCON_ORIGIN_LONG is used, with constants from clsPhyconst and feet bounded
' by CampW/CampH. With it on, feet are mapped onto a terrain grid and through a NETGeographicLib
' transverse Mercator projection configured by TransverseMercatorMeta. The text parsers and
' formatters serve both paths, so the properties must be set before any conversion. Several
' methods switch the calling thread's culture to en-US with a '.' decimal separator, and that
' setting stays on the thread afterwards.
Imports System.Threading
Imports BMSLocation
Imports BMSUtils.F4Structs
Imports dbwdp.GlobalMembers

Public Class clsCoordinates

#Region "Declarations"
    ''' <summary>
    ''' Shared source of the conversion constants (earth radius, feet per degree, degree/radian and
    ''' degree/minute factors) used by the spherical path and by Track.
    ''' </summary>
    Dim P As New clsPhyconst
    Private m_FALCON_ORIGIN_LAT As Double
    Private m_FALCON_ORIGIN_LONG As Double
    ''' <summary>
    ''' Upper bounds for the spherical path. The String overload of FeetToCoords clamps to them, and
    ''' the Double overload rejects values above them.
    ''' </summary>
    Private m_CampW As Double
    Private m_CampH As Double
    ''' <summary>
    ''' Selects the transverse Mercator path in FeetToCoordsBoth and CoordsToFeetBoth. Other methods
    ''' use one path or the other regardless of this flag.
    ''' </summary>
    Private m_EnableNewTerrain As Boolean
    ''' <summary>
    ''' Grid and projection parameters read by every transverse Mercator conversion. It must be set
    ''' before any of those methods run.
    ''' </summary>
    Private m_TransverseMercatorMeta As TransverseMercatorMeta

#End Region

#Region "Constructors / Destructors"
#End Region

#Region "Properties"
    Public Property FALCON_ORIGIN_LAT() As Double
        Get
            Return m_FALCON_ORIGIN_LAT
        End Get
        Set(ByVal value As Double)
            m_FALCON_ORIGIN_LAT = value
        End Set
    End Property
    Public Property FALCON_ORIGIN_LONG() As Double
        Get
            Return m_FALCON_ORIGIN_LONG
        End Get
        Set(ByVal value As Double)
            m_FALCON_ORIGIN_LONG = value
        End Set
    End Property
    Public Property CampW() As Double
        Get
            Return m_CampW
        End Get
        Set(ByVal value As Double)
            m_CampW = value
        End Set
    End Property
    Public Property CampH() As Double
        Get
            Return m_CampH
        End Get
        Set(ByVal value As Double)
            m_CampH = value
        End Set
    End Property
    Public Property EnableNewTerrain() As Boolean
        Get
            Return m_EnableNewTerrain
        End Get
        Set(ByVal value As Boolean)
            m_EnableNewTerrain = value
        End Set
    End Property
    Public Property TransverseMercatorMeta() As TransverseMercatorMeta
        Get
            Return m_TransverseMercatorMeta
        End Get
        Set(ByVal value As TransverseMercatorMeta)
            m_TransverseMercatorMeta = value
        End Set
    End Property
#End Region

#Region "Methods"


    ''' <summary>
    ''' Returns degree-minute text for a feet position, using whichever path EnableNewTerrain
    ''' selects. A point at 0,0 is treated as unset and yields the all-zero text.
    ''' </summary>
    Public Function FeetToCoordsBoth(ByVal FeetN As Double, ByVal FeetE As Double) As String
        Dim strCoord As String = "00,00.000/000,00.000"
        If (FeetE = 0 And FeetN = 0) Then Return strCoord
        If (m_EnableNewTerrain) Then
            Dim latitude As String = ""
            Dim longitude As String = ""
            Dim Lat As Double
            Dim Lon As Double
            ' On this path FeetN goes in as simX and FeetE as simY.
            ConvertSimXYToLatLon(FeetN, FeetE, Lat, Lon)
            CoordinatesToDegMin(Lat, Lon, latitude, longitude)
            strCoord = latitude & "/" & longitude
        Else
            ' Both arguments are Double, so this resolves to the Double overload, which takes east
            ' first and returns zero text outside 0..CampW / 0..CampH.
            strCoord = FeetToCoords(FeetE, FeetN)
        End If
        Return strCoord
    End Function

    ''' <summary>
    ''' Returns "x,y" feet text for a decimal-degree position. On the grid path the Single overload
    ''' of ConvertLatLonToSimXY is used; otherwise the spherical path is used with the FALCON_ORIGIN
    ''' properties.
    ''' </summary>
    Public Function CoordsToFeetBoth(ByVal lat As Single, ByVal lon As Single, ByVal BaseLat As Double, ByVal BaseLong As Double) As String
        If (m_EnableNewTerrain) Then
            ' Makes the Single-to-text concatenation below write '.' as the decimal separator. The
            ' change stays on the calling thread after return.
            Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
            Thread.CurrentThread.CurrentCulture.NumberFormat.NumberDecimalSeparator = "."
            Dim simXY As String
            Dim simX As Single
            Dim simY As Single
            ConvertLatLonToSimXY(lat, lon, simX, simY)
            simXY = simX & "," & simY
            Return Format$(simXY, "")
        Else
            Dim latitude As String = ""
            Dim longitude As String = ""
            ' CoordsToFeet reads "DD,MM.mmm/DDD,MM.mmm", so the decimal degrees are written that way
            ' first.
            CoordinatesToDegMin(lat, lon, latitude, longitude)
            Return CoordsToFeet(latitude & "/" & longitude, FALCON_ORIGIN_LAT, FALCON_ORIGIN_LONG)
        End If
    End Function

    ''' <summary>
    ''' Spherical-path conversion from feet given as text. Non-numeric text counts as zero, and
    ''' either value at or below zero gives the all-zero text. Unlike the Double overload, the first
    ''' argument (FalconX) is added to latitude and the second to longitude.
    ''' </summary>
    Public Function FeetToCoords(ByVal FalconX As String, ByVal FalconY As String) As String

        Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Thread.CurrentThread.CurrentCulture.NumberFormat.NumberDecimalSeparator = "."

        Dim E As Double
        Dim N As Double
        Dim Lon As Double
        Dim Lat As Double
        Dim MinDegNorth As Double
        Dim MinDegEast As Double
        Dim DegNorth As Integer
        Dim DegEast As Integer
        Dim x As Double
        Dim y As Double

        Try
            If IsNumeric(FalconX) Then
                E = CDbl(FalconX)
            Else
                E = 0
            End If
            If IsNumeric(FalconY) Then
                N = CDbl(FalconY)
            Else
                N = 0
            End If

        Catch
            ' If conversion throws, both values become 1 after the message. That passes the zero
            ' checks, so a point one foot off the origin is converted.
            MessageBox.Show("Error during Coordinate transfer in STPT!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
            E = 1
            N = 1
        End Try

        'DDM (E,N)
        If E < 0 Then E = 0
        If N < 0 Then N = 0
        ' Negative input has just been raised to zero, so any value not above zero ends here.
        If E = 0 Then FeetToCoords = "00,00.000/000,00.000" : Exit Function
        If N = 0 Then FeetToCoords = "00,00.000/000,00.000" : Exit Function

        ' Values beyond the campaign size are clamped to it rather than rejected.
        E = Math.Min(E, m_CampW)
        N = Math.Min(N, m_CampH)

        ' Gives latitude in radians: the origin latitude in feet plus the northward offset,
        ' divided by the earth radius in feet.
        Lat = (m_FALCON_ORIGIN_LAT * P.FT_PER_DEGREE + E) / P.EARTH_RADIUS_FT
        x = Math.Cos(Lat)
        ' Equivalent to origin longitude in radians plus the offset divided by R·cos(lat). Feet
        ' along a parallel shrink with the cosine of latitude, so the same offset spans more
        ' longitude farther from the equator.
        Lon = (m_FALCON_ORIGIN_LONG * P.DTR * P.EARTH_RADIUS_FT * x + N) / (P.EARTH_RADIUS_FT * x)

        Lat = Lat * P.RTD
        Lon = Lon * P.RTD
        ' Truncate keeps the sign on the degrees, and Abs keeps the minutes positive.
        DegNorth = Math.Truncate(Lat)
        MinDegNorth = Math.Abs(Lat - DegNorth) * P.DEG_TO_MIN
        MinDegNorth = Math.Round(MinDegNorth, 3)
        ' Rounding can push minutes to 60. For example, 59.9996 rounds to 60.000, which becomes
        ' 00.000 with one more degree, so the text never shows 60 minutes.
        If MinDegNorth >= 60 Then
            MinDegNorth -= 60
            DegNorth = DegNorth + 1
        End If
        ' At least two integer digits and three decimals. The northern degrees are not padded, so
        ' 5 degrees prints as "5,".
        Dim NorthMin As String = Format$(MinDegNorth, "#00.000")
        Dim StrNorth As String = DegNorth & "," & NorthMin

        DegEast = Math.Truncate(Lon)
        MinDegEast = Math.Abs(Lon - DegEast) * P.DEG_TO_MIN
        MinDegEast = Math.Round(MinDegEast, 3)
        If MinDegEast >= 60 Then
            MinDegEast -= 60
            DegEast = DegEast + 1
        End If
        Dim EastMin As String = Format$(MinDegEast, "#00.000")
        ' East degrees are padded to three digits, so 6 becomes "006".
        Dim StrEast As String = Format$(DegEast, "#000") & "," & EastMin

        FeetToCoords = StrNorth & "/" & StrEast
        Exit Function


    End Function

    ''' <summary>
    ''' Spherical-path conversion of east/north feet to "DD,MM.mmm/DDD,MM.mmm". Values outside
    ''' 0..CampW or 0..CampH, or zero on either axis, return the all-zero text instead of being
    ''' clamped.
    ''' </summary>
    Public Function FeetToCoords(ByVal FeetE As Double, ByVal FeetN As Double) As String

        Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Thread.CurrentThread.CurrentCulture.NumberFormat.NumberDecimalSeparator = "."

        ' Convert Sim X/Y Coords to Lat / Lon
        Dim E As Double
        Dim N As Double
        Dim Lon As Double
        Dim Lat As Double
        Dim MinDegNorth As Double
        Dim MinDegEast As Double
        Dim DegNorth As Integer
        Dim DegEast As Integer
        Dim x As Double
        Dim y As Double

        'DDM (E,N)
        If (FeetE < 0 Or FeetE > m_CampW) Then Return "00,00.000/000,00.000"
        If (FeetN < 0 Or FeetN > m_CampH) Then Return "00,00.000/000,00.000"
        E = Math.Min(FeetE, m_CampW) 'Wir müssen die Vars benutzen, um Manipulation zu verhindern!
        N = Math.Min(FeetN, m_CampH)
        If E = 0 Then Return "00,00.000/000,00.000"
        If N = 0 Then Return "00,00.000/000,00.000"

        'Lat & Lon berechnen
        Lat = (m_FALCON_ORIGIN_LAT * P.FT_PER_DEGREE + N) / P.EARTH_RADIUS_FT
        ' North feet drive latitude here, and east feet drive longitude through the cosine scaling
        ' below. CoordsToFeet reverses exactly this step.
        x = Math.Cos(Lat)
        Lon = (m_FALCON_ORIGIN_LONG * P.DTR * P.EARTH_RADIUS_FT * x + E) / (P.EARTH_RADIUS_FT * x)

        'Umrechnen
        Lat = Lat * P.RTD
        Lon = Lon * P.RTD
        ' Same degree/minute split and 60-minute carry as in the String overload.
        DegNorth = Math.Truncate(Lat)
        MinDegNorth = Math.Abs(Lat - DegNorth) * P.DEG_TO_MIN
        MinDegNorth = Math.Round(MinDegNorth, 3)
        If MinDegNorth >= 60 Then
            MinDegNorth -= 60
            DegNorth = DegNorth + 1
        End If
        Dim NorthMin As String = Format$(MinDegNorth, "#00.000")
        Dim StrNorth As String = DegNorth & "," & NorthMin

        DegEast = Math.Truncate(Lon)
        MinDegEast = Math.Abs(Lon - DegEast) * P.DEG_TO_MIN
        MinDegEast = Math.Round(MinDegEast, 3)
        If MinDegEast >= 60 Then
            MinDegEast -= 60
            DegEast = DegEast + 1
        End If
        Dim EastMin As String = Format$(MinDegEast, "#00.000")
        Dim StrEast As String = Format$(DegEast, "#000") & "," & EastMin

        Return StrNorth & "/" & StrEast

    End Function

    ''' <summary>
    ''' Parses "DD,MM.mmm/DDD,MM.mmm" text and returns "E,N" feet relative to the FALCON_ORIGIN
    ''' properties with six decimals, reversing the Double overload of FeetToCoords. Malformed text
    ''' shows a message and returns zeros.
    ''' </summary>
    Public Function CoordsToFeet(ByVal strCoord As String, ByVal BaseLat As Double, ByVal BaseLong As Double) As String
        'Konvertiert die Koordinaten in das Format, welches die STPT 2 verwendet

        Dim DegMinNorthCoord As String
        Dim DegMinEastCoord As String
        Dim Lon As Double
        Dim Lat As Double
        Dim MinDegNorth As String
        Dim MinDegEast As String
        Dim DegNorth As Integer
        Dim DegEast As Integer
        Dim x As Double
        Dim y As Double
        Dim block As Integer
        Dim Counter As Integer = 1
        Dim Kontrolle As String = ""
        Dim DegNorthCoords As Double
        Dim DegEastCoords As Double

        ' Get rid of silly coords and coords with position unknown
        ' Only to Feet means caller does not care for Distance, Hed, TOS, ...
        ' Just leave it at zeroes. (means for caller do not reset)

        If strCoord = "" Then MessageBox.Show("Coordinates not in right format", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error) : Return "0.000000, 0.000000"
        ' Anything shorter than 19 characters, or without the '/', cannot hold
        ' DD,MM.mmm/DDD,MM.mmm. The zero string marks an unset point and returns zeros without a
        ' message.
        If (strCoord.Length < 19) OrElse Not strCoord.Contains("/") Then MessageBox.Show("Coordinates not in right format", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error) : Return "0.000000, 0.000000"
        If strCoord = "00,00.000/000,00.000" Then Return "0.000000, 0.000000"

        ' --- get block
        Kontrolle = Mid$(strCoord, 1, 1)
        ' This scan stops only at '/', which the check above makes sure of, and the later scans
        ' stop only at ',', which the check before them makes sure of.
        While Kontrolle <> "/"
            ' For "43,50.000/006,47.000" the scan stops at character 10, leaving block = 9, the
            ' length of the northern part.
            block = block + 1
            Counter = Counter + 1
            Kontrolle = Mid$(strCoord, Counter, 1)
        End While

        ' --- get minutes and Degrees Seconds of Northing
        DegMinNorthCoord = Mid$(strCoord, 1, block)
        ' Skips the '/', so here the eastern part is "006,47.000".
        DegMinEastCoord = Mid$(strCoord, block + 2, Len(strCoord))

        ' --- check if Degree Sign is present and then chop it off
        Dim lNorth As Integer = DegMinNorthCoord.Length
        Dim lEast As Integer = DegMinEastCoord.Length

        ' A leading non-digit on either part, such as a degree sign or hemisphere letter, is
        ' stripped.
        If Not IsNumeric(CChar(Mid$(DegMinNorthCoord, 1, 1))) Then
            DegMinNorthCoord = Mid$(DegMinNorthCoord, 2, lNorth)
            DegMinNorthCoord = Trim$(DegMinNorthCoord)
        End If
        Dim FirstPos As Char = CChar(Mid$(DegMinEastCoord, 1, 1))
        If Not IsNumeric(FirstPos) Then
            DegMinEastCoord = Mid$(DegMinEastCoord, 2, lEast)
            DegMinEastCoord = Trim$(DegMinEastCoord)
        End If

        ' The scans below look for the ',' from the second character on. A part without one, such
        ' as decimal degrees, is refused like a text without the '/'.
        If InStr(2, DegMinNorthCoord, ",") = 0 OrElse InStr(2, DegMinEastCoord, ",") = 0 Then MessageBox.Show("Coordinates not in right format", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error) : Return "0.000000, 0.000000"

        '--- get degree northing
        block = 0
        Counter = 1
        Kontrolle = ""
        While Kontrolle <> ","
            block = block + 1
            Counter = Counter + 1
            Kontrolle = Mid$(DegMinNorthCoord, Counter, 1)
        End While

        ' block is now the number of characters before the comma. For "43,50.000" it is 2, giving
        ' 43 degrees and "50.000" minutes.
        DegNorth = CInt(Mid$(DegMinNorthCoord, 1, block))
        MinDegNorth = Mid$(DegMinNorthCoord, block + 2, Len(DegMinNorthCoord))

        '--- get degree easting
        block = 0
        Counter = 1
        Kontrolle = ""
        While Kontrolle <> ","
            block = block + 1
            Counter = Counter + 1
            Kontrolle = Mid$(DegMinEastCoord, Counter, 1)
        End While

        DegEast = CInt(Mid$(DegMinEastCoord, 1, block))
        MinDegEast = Mid$(DegMinEastCoord, block + 2, Len(DegMinEastCoord))

        '--- convert minutes to decimal
        DegNorthCoords = CDbl(MinDegNorth) / P.DEG_TO_MIN
        ' Negative degrees combine as written. "-11,45.000" gives -11 plus 45 minutes, matching
        ' what CoordinatesToDegMin writes for -10.25.
        Lat = CDbl(DegNorth) + DegNorthCoords
        DegEastCoords = CDbl(MinDegEast) / P.DEG_TO_MIN
        Lon = CDbl(DegEast) + DegEastCoords

        Lat = Lat * P.DTR
        Lon = Lon * P.DTR

        x = Math.Cos(Lat)

        Dim N As Double

        ' Inverts the latitude formula in FeetToCoords: latitude in radians times the earth
        ' radius, minus the origin latitude in feet.
        N = Lat * P.EARTH_RADIUS_FT - FALCON_ORIGIN_LAT * P.FT_PER_DEGREE

        Dim E As Double
        Dim MyFALCON_X As String
        Dim MyFALCON_Y As String

        ' Inverts the longitude formula: the longitude difference from the origin in radians times
        ' R·cos(lat) of this point.
        E = Lon * x * P.EARTH_RADIUS_FT - FALCON_ORIGIN_LONG * P.DTR * P.EARTH_RADIUS_FT * x
        ' Six decimals keep sub-foot precision in the returned text, which the thread culture
        ' formats.
        MyFALCON_X = Format$(E, "######0.000000")
        MyFALCON_Y = Format$(N, "######0.000000")
        Return Format$(MyFALCON_X & "," & MyFALCON_Y, "")

    End Function

    ''' <summary>
    ''' Turns "D,MM.m" text into decimal degrees with Decimal arithmetic. For example, "43,30.0"
    ''' gives 43 + 30/60 = 43.5. A comma at index 0 or 1, a missing comma, or non-numeric parts
    ''' leave the affected values at zero.
    ''' </summary>
    Private Function CoordStringToDecimal(ByVal strCoord As String) As Decimal
        ' Konvertiert die Koordinaten Ganze Grad in einen Dezimalbruchteil
        Dim intDeg As Integer
        Dim decMin As Decimal
        Dim strTmp As String
        Dim intLen As Integer = strCoord.IndexOf(",")
        ' IndexOf is zero-based and Mid$ is one-based, so intLen is both the degree text length
        ' and the comma's position minus one.
        If intLen > 1 Then 'Minimale Koordinate 1,00.0
            strTmp = Mid$(strCoord, 1, intLen)
            If IsNumeric(strTmp) Then intDeg = CInt(strTmp)
            strCoord = Mid$(strCoord, intLen + 2, strCoord.Length)
            If IsNumeric(strCoord) Then decMin = CDec(strCoord)
        End If
        ' Minuten in Gradbruchteil umwandeln
        Dim decDeg As Decimal = decMin / 60
        Return intDeg + decDeg
    End Function

    ''' <summary>
    ''' Moves a "north,east" feet point by Dist nautical miles on heading Hed, measured clockwise
    ''' from north. It returns "" for zero distance, headings above 360, or non-numeric parts. A
    ''' negative heading matches no case, so the start point is returned unchanged.
    ''' </summary>
    Public Function NextCoord(ByVal BeginCoord As String, ByVal Hed As Integer, ByVal Dist As Double) As String
        Dim P As New clsPhyconst
        Dim East As Double
        Dim North As Double
        Dim counter As Integer
        Dim Block As Integer
        Dim Kontrolle As String
        Dim StrNorth As String
        Dim StrEast As String
        ' --- calc Distance in feet
        If Dist = 0 Then Return ""
        If Hed > 360 Then Return ""
        ' CInt rounds the feet to a whole number, using round-half-to-even.
        Dim Dis As Integer = CInt(Dist * P.NM_TO_FT)
        '---
        counter = 0
        Block = 1

        If BeginCoord = "" Then MessageBox.Show("Coordinates not in right format", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error) : Return ""

        counter = BeginCoord.Length

        ' Finds the first comma. Text before it is north and text after it is east.
        While Block <> counter
            If CChar(Mid$(BeginCoord, Block, 1)) = "," Then Exit While
            Block += 1
        End While
        StrNorth = Mid$(BeginCoord, 1, Block - 1)
        StrEast = Mid$(BeginCoord, Block + 1, Len(BeginCoord))

        ' --- calc next coords
        If IsNumeric(StrNorth) Then
            North = CDbl(StrNorth)
        Else : Return ""
        End If
        If IsNumeric(StrEast) Then
            East = CDbl(StrEast)
        Else : Return ""
        End If


        ' Cosine of the heading gives the northward share and sine the eastward share. At 45
        ' degrees each grows by about 0.7071 of Dis.
        Dim a As Double = P.DTR * Hed
        ' The cardinal headings add Dis directly, avoiding the small cos/sin residue a radian
        ' conversion of 90 or 180 would leave. The other ranges all use the same formula.
        Select Case Hed
            Case 0 'N
                North = North + Dis
            Case 1 To 89 'NE
                North = North + Math.Cos(a) * Dis
                East = East + Math.Sin(a) * Dis
            Case 90 'E
                East = East + Dis
            Case 91 To 179 'SE
                North = North + Math.Cos(a) * Dis
                East = East + Math.Sin(a) * Dis
            Case 180 'S
                North = North - Dis
            Case 181 To 269 'SW
                North = North + Math.Cos(a) * Dis
                East = East + Math.Sin(a) * Dis
            Case 270 'W
                East = East - Dis
            Case 271 To 359 'NW
                North = North + Math.Cos(a) * Dis
                East = East + Math.Sin(a) * Dis
            Case 360 'N
                North = North + Dis
        End Select
        ' CStr follows the thread culture for the decimal separator.
        Return CStr(North) & "," & CStr(East)
    End Function

    ''' <summary>
    ''' Returns the text after the first comma as a whole number. For "1234.5,6789.5", Mid$ starts
    ''' at character 8 and CInt gives 6790. A missing comma, or a comma at index 0, yields "0".
    ''' </summary>
    Public Function GetNorthFeet(ByVal Coords As String) As String
        Dim North As Integer = 0
        Dim EastPosition As Integer = Coords.IndexOf(",")
        If EastPosition > 0 And EastPosition < Coords.Length Then
            North = CInt(Mid$(Coords, EastPosition + 2, Coords.Length))
        End If
        Return CStr(North)
    End Function

    ''' <summary>
    ''' Returns the text before the first comma as a whole number. For "1234.5,6789.5", CInt of
    ''' "1234.5" gives 1234, since halves round to even.
    ''' </summary>
    Public Function GetEastFeet(ByVal Coords As String) As String
        Dim East As Integer = 0
        Dim EastPosition As Integer = Coords.IndexOf(",")
        If EastPosition > 0 And EastPosition < Coords.Length Then
            East = CInt(Mid$(Coords, 1, EastPosition))
        End If
        Return CStr(East)
    End Function

    ''' <summary>
    ''' Returns the latitude part of degree-minute text, everything before the '/'. Nothing gives
    ''' "00,00.000".
    ''' </summary>
    Public Function GetNorthDeg(ByVal Coords As String) As String
        ' 43,50.000/006,47.000
        If Coords Is Nothing Then Return "00,00.000"
        Dim Counter As Integer = 1
        Dim Block As Integer = Coords.Length
        While Counter <> Block
            If CChar(Mid$(Coords, Counter, 1)) = "/" Then Exit While
            Counter += 1
        End While
        Return Mid$(Coords, 1, Counter - 1)
    End Function

    ''' <summary>
    ''' Returns the longitude part, everything after the '/'. Nothing gives "000,00.000".
    ''' </summary>
    Public Function GetEastDeg(ByVal Coords As String) As String
        ' 43,50.000/006,47.000
        If Coords Is Nothing Then Return "000,00.000"
        Dim Counter As Integer = 1
        Dim Block As Integer = Coords.Length
        While Counter <> Block
            If CChar(Mid$(Coords, Counter, 1)) = "/" Then Exit While
            Counter += 1
        End While
        Return Mid$(Coords, Counter + 1, Block)
    End Function

    ''' <summary>
    ''' Grid-path conversion that writes "lat/lon" degree-minute text into the ByRef FeetToCoords
    ''' argument.
    ''' </summary>
    Public Sub ConvertSimXYToLatLonCompact(ByVal simX As Single, ByVal simY As Single, ByRef FeetToCoords As String)
        Dim Lat As Double
        Dim Lon As Double
        Dim latitude As String = ""
        Dim longitude As String = ""
        ConvertSimXYToLatLon(simX, simY, Lat, Lon)
        CoordinatesToDegMin(Lat, Lon, latitude, longitude)
        FeetToCoords = latitude & "/" & longitude
    End Sub

    ''' <summary>
    ''' Grid-path conversion from feet to decimal degrees. simY becomes the grid x and simX the grid
    ''' z, so simY feeds the projected easting and simX the northing.
    ''' </summary>
    Public Sub ConvertSimXYToLatLon(ByVal simX As Single, ByVal simY As Single, ByRef lat As Double, ByRef lon As Double)
        ' Feet scale to grid units and shift by GRID_OFFSET.
        Dim x As Single = -m_TransverseMercatorMeta.GRID_OFFSET + (simY * m_TransverseMercatorMeta.FT_TO_GRID)
        Dim z As Single = -m_TransverseMercatorMeta.GRID_OFFSET + (simX * m_TransverseMercatorMeta.FT_TO_GRID)
        ConvertXZToLatLon(x, z, lat, lon)
    End Sub

    ''' <summary>
    ''' Turns grid x/z into projected metres and then into latitude/longitude. Each step is undone
    ''' in reverse order by ConvertLatLonToXZ.
    ''' </summary>
    Private Sub ConvertXZToLatLon(ByVal x As Double, ByVal z As Double, ByRef lat As Double, ByRef lon As Double)
        lat = 0
        lon = 0
        ' Moves the centre-based grid to a corner origin, and flips z so it grows in the opposite
        ' direction.
        x += (0.5F) * m_TransverseMercatorMeta.HEIGHTMAP_SIZE
        z = -(z - ((0.5F) * m_TransverseMercatorMeta.HEIGHTMAP_SIZE))
        x = x * m_TransverseMercatorMeta.METER_RES
        z = z * m_TransverseMercatorMeta.METER_RES
        ' Measures z from the far edge of the theatre. The offsets then place the theatre in
        ' projection coordinates.
        z = m_TransverseMercatorMeta.theaterSizeInMeters - z
        Dim Eroded_X As Double = (x + m_TransverseMercatorMeta.offsetX)
        Dim Eroded_Y As Double = (z + m_TransverseMercatorMeta.offsetY)
        Dim tm As NETGeographicLib.TransverseMercator = New NETGeographicLib.TransverseMercator
        Dim tmLat As Double
        Dim tmLon As Double
        Dim Meridian As Double = -75
        Meridian = m_TransverseMercatorMeta.Meridian
        ' Reverse takes the central meridian, easting and northing, and returns latitude and
        ' longitude in degrees.
        tm.Reverse(Meridian, Eroded_X, Eroded_Y, tmLat, tmLon)
        lat = tmLat
        lon = tmLon
    End Sub

    ''' <summary>
    ''' Converts degree-minute text to grid-path "simX,simY" feet text. The all-zero text short-cuts
    ''' to zero feet.
    ''' </summary>
    Public Sub ConvertLatLonToFeet(ByVal Coords As String, ByRef simXY As String)
        If Coords = "00,00.000/000,00.000" Then simXY = "0.000000, 0.000000" : Exit Sub
        Dim northCoord As String = GetNorthDeg(Coords)
        Dim eastCoord As String = GetEastDeg(Coords)
        Dim lon As Single
        Dim lat As Single
        ' The Single variables are passed to Double ByRef parameters, so the results come back
        ' narrowed to Single.
        CoordinatesToDec(northCoord, eastCoord, lat, lon)
        ConvertLatLonToSimXY(lat, lon, False, simXY)
    End Sub

    ''' <summary>
    ''' Formats the grid-path result as text, with simX first or, when Swap is set, simY first. The
    ''' culture switch makes the decimal separator '.'.
    ''' </summary>
    Public Sub ConvertLatLonToSimXY(ByVal lat As Single, ByVal lon As Single, ByVal Swap As Boolean, ByRef simXY As String)
        Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Thread.CurrentThread.CurrentCulture.NumberFormat.NumberDecimalSeparator = "."

        Dim simX As Single
        Dim simY As Single

        ConvertLatLonToSimXY(lat, lon, simX, simY)
        If Swap Then
            simXY = simY & "," & simX
        Else
            simXY = simX & "," & simY
        End If
        simXY = Format(simXY, "")
    End Sub

    ''' <summary>
    ''' Grid-path conversion from decimal degrees to feet. x and z are computed from the incoming
    ''' simX/simY, but ConvertLatLonToXZ resets and overwrites them.
    ''' </summary>
    Public Sub ConvertLatLonToSimXY(ByVal lat As Single, ByVal lon As Single, ByRef simX As Single, ByRef simY As Single)
        Dim x As Single = -m_TransverseMercatorMeta.GRID_OFFSET + (simY * m_TransverseMercatorMeta.FT_TO_GRID)
        Dim z As Single = -m_TransverseMercatorMeta.GRID_OFFSET + (simX * m_TransverseMercatorMeta.FT_TO_GRID)
        Me.ConvertLatLonToXZ(lat, lon, x, z)
        ' Undoes the grid scaling. x becomes simX and z becomes simY here.
        simX = (m_TransverseMercatorMeta.GRID_OFFSET + x) * m_TransverseMercatorMeta.GRID_TO_FT
        simY = (m_TransverseMercatorMeta.GRID_OFFSET + z) * m_TransverseMercatorMeta.GRID_TO_FT
    End Sub

    ''' <summary>
    ''' Projects latitude/longitude and maps the result back to centre-based grid x/z, step by step
    ''' in the opposite order to ConvertXZToLatLon.
    ''' </summary>
    Private Sub ConvertLatLonToXZ(ByVal lat As Double, ByVal lon As Double, ByRef x As Single, ByRef z As Single)
        x = 0
        z = 0
        Dim NortGrid As Double
        Dim EastGrid As Double
        Dim tm As NETGeographicLib.TransverseMercator
        tm = New NETGeographicLib.TransverseMercator
        ' Forward's first output, the easting, lands in NortGrid, and the second, the northing,
        ' lands in EastGrid.
        tm.Forward(m_TransverseMercatorMeta.Meridian, lat, lon, NortGrid, EastGrid)
        NortGrid = NortGrid - m_TransverseMercatorMeta.offsetX
        EastGrid = (EastGrid - m_TransverseMercatorMeta.offsetY)
        ' Mirrors the far-edge measurement in ConvertXZToLatLon before scaling to grid cells.
        EastGrid = (m_TransverseMercatorMeta.theaterSizeInMeters - EastGrid)
        NortGrid = NortGrid / m_TransverseMercatorMeta.METER_RES
        EastGrid = EastGrid / m_TransverseMercatorMeta.METER_RES
        ' Re-centres on the heightmap middle. Together with the lines above this inverts the flip
        ' and shift made in ConvertXZToLatLon.
        z = CSng((((0.5F) * m_TransverseMercatorMeta.HEIGHTMAP_SIZE) - EastGrid))
        x = CSng((NortGrid - ((0.5F) * m_TransverseMercatorMeta.HEIGHTMAP_SIZE)))
    End Sub

    ''' <summary>
    ''' Formats decimal degrees as "DD,MM.mmm" and "DDD,MM.mmm". For example, 43.8333333 gives
    ''' minutes of 49.99998, which round to "43,50.000".
    ''' </summary>
    Public Sub CoordinatesToDegMin(ByVal Lat As Double, ByVal Lon As Double, ByRef latitude As String, ByRef longitude As String)
        ' Floor, not Truncate, keeps the minutes positive for negative values. -10.25 becomes -11
        ' degrees and 45 minutes, which CoordinatesToDec reads back as -11 + 0.75.
        Dim nLatDeg As Integer = CInt(Math.Floor(Lat))
        Dim fLatMin As Single = CSng(Math.Abs((Lat - nLatDeg) * P.DEG_TO_MIN))
        Dim nLonDeg As Integer = CInt(Math.Floor(Lon))
        Dim fLonMin As Single = CSng(Math.Abs((Lon - nLonDeg) * P.DEG_TO_MIN))
        fLatMin = CSng(Math.Round(fLatMin, 3))
        fLonMin = CSng(Math.Round(fLonMin, 3))
        ' Carries a rounded 60.000 into the next degree, as in FeetToCoords.
        If fLatMin >= 60 Then
            fLatMin -= 60
            nLatDeg += 1
        End If
        If fLonMin >= 60 Then
            fLonMin -= 60
            nLonDeg += 1
        End If
        Dim strLatMin As String = Format$(fLatMin, "#00.000")
        ' Latitude degrees pad to two digits and longitude degrees to three, so the text has the
        ' length CoordsToFeet checks for.
        Dim strLatDeg As String = Format$((nLatDeg), "#00")
        latitude = strLatDeg & "," & strLatMin
        Dim strLonMin As String = Format$(fLonMin, "#00.000")
        Dim strLonDeg As String = Format$((nLonDeg), "#000")
        longitude = strLonDeg & "," & strLonMin
    End Sub

    ''' <summary>
    ''' Parses "D,MM.mmm" text for latitude and longitude into decimal degrees. Non-numeric parts
    ''' leave that part at zero, so "43,xx" gives 43.
    ''' </summary>
    Public Sub CoordinatesToDec(ByVal latitude As String, ByVal longitude As String, ByRef Lat As Double, ByRef Lon As Double)
        Dim LatDeg As Integer
        Dim LatMin As Single
        Dim LonDeg As Integer
        Dim LonMin As Single
        Dim block As Integer = latitude.IndexOf(",")
        ' block is the zero-based comma index, which equals the count of degree characters for
        ' Mid$.
        Dim strTmp1 As String = Mid$(latitude, 1, block)
        If IsNumeric(strTmp1) Then LatDeg = CInt(strTmp1)
        Dim strTmp2 As String = Mid$(latitude, block + 2, latitude.Length)
        ' LatMin holds the minutes already converted to a fraction of a degree.
        If IsNumeric(strTmp2) Then LatMin = CDbl(strTmp2) / P.DEG_TO_MIN
        Lat = LatDeg + LatMin
        block = longitude.IndexOf(",")
        Dim strTmp3 As String = Mid$(longitude, 1, block)
        If IsNumeric(strTmp3) Then LonDeg = CInt(strTmp3)
        Dim strTmp4 As String = Mid$(longitude, block + 2, longitude.Length)
        If IsNumeric(strTmp4) Then LonMin = CDbl(strTmp4) / P.DEG_TO_MIN
        Lon = LonDeg + LonMin
    End Sub

    ''' <summary>
    ''' Returns the heading from BeginPoint to EndPoint in degrees, in (0, 360], with X as north and
    ''' Y as east. Either point at 0,0 is unset and gives 0.
    ''' </summary>
    Public Function Track(ByVal BeginPoint As PointF, ByVal EndPoint As PointF) As Decimal
        'Track
        If BeginPoint.X = 0 And BeginPoint.Y = 0 Then Return 0
        ' A zero point is taken as unset, so a true origin point also returns 0.
        If EndPoint.X = 0 And EndPoint.Y = 0 Then Return 0
        Dim X As Decimal = CDec(EndPoint.X - BeginPoint.X)
        Dim Y As Decimal = CDec(EndPoint.Y - BeginPoint.Y)
        ' A pure Y change gives 90 when Y grows and 270 otherwise. Identical points therefore give
        ' 270.
        If X = 0 Then
            If BeginPoint.Y >= EndPoint.Y Then
                Return 270
            Else
                Return 90
            End If
        End If
        ' A pure X change gives 360 (not 0) when X grows and 180 when it shrinks.
        If Y = 0 Then
            If BeginPoint.X >= EndPoint.X Then
                Return 180
            Else
                Return 360
            End If
        End If
        'Wir benötigen den atan2 Befehl
        Dim d As Decimal
        ' Atan only covers -90..90 degrees, so the quadrant is fixed below.
        d = CDec(Math.Atan(Y / X))
        ' For X = -1, Y = 1: -π/4 + π gives 135. For X = -1, Y = -1: π/4 - π gives -3π/4, which
        ' the line below lifts to 225.
        If X < 0 Then
            If Y < 0 Then
                d = CDec(d - Math.PI)
            Else
                d = CDec(Math.PI + d)
            End If
        End If
        ' Wraps negative angles into the upper half-turn. X = 1, Y = -1 gives -π/4 + 2π, which is
        ' 315.
        If Y < 0 Then d = CDec(2 * Math.PI + d)
        d = CDec(d * P.RTD)
        Return d
    End Function

    ''' <summary>
    ''' Straight-line distance in the points' own units. Either point at 0,0 gives 0. BeginPoint is
    ''' ByRef but not changed.
    ''' </summary>
    Public Function Distance(ByRef BeginPoint As PointF, ByVal EndPoint As PointF) As Decimal
        'Distance
        If BeginPoint.X = 0 And BeginPoint.Y = 0 Then Return 0
        If EndPoint.X = 0 And EndPoint.Y = 0 Then Return 0
        Dim X As Decimal = CDec(EndPoint.X - BeginPoint.X)
        Dim Y As Decimal = CDec(EndPoint.Y - BeginPoint.Y)
        ' Squares are taken in Decimal and the root in Double. For a 3,4 offset the result is 5.
        Distance = CDec(System.Math.Sqrt((X ^ 2 + Y ^ 2)))
        Return Distance
    End Function

    ''' <summary>
    ''' Same as Distance for integer grid points. Zero points give 0.
    ''' </summary>
    Public Function DistanceGrid(ByRef BeginPoint As Point, ByVal EndPoint As Point) As Decimal
        'Distance
        If BeginPoint.X = 0 And BeginPoint.Y = 0 Then Return 0
        If EndPoint.X = 0 And EndPoint.Y = 0 Then Return 0
        Dim X As Decimal = CDec(EndPoint.X - BeginPoint.X)
        Dim Y As Decimal = CDec(EndPoint.Y - BeginPoint.Y)
        DistanceGrid = CDec(System.Math.Sqrt((X ^ 2 + Y ^ 2)))
        Return DistanceGrid
    End Function

    ''' <summary>
    ''' Midpoint of the two points. Either point at 0,0 gives 0,0. For (2,4) and (6,8) the result is
    ''' (4,6).
    ''' </summary>
    Public Function HalfWay(ByRef BeginPoint As PointF, ByVal EndPoint As PointF) As PointF
        Dim HalfX As Decimal
        Dim HalfY As Decimal
        'Distance
        If BeginPoint.X = 0 And BeginPoint.Y = 0 Then HalfWay.X = 0 : HalfWay.Y = 0 : Return HalfWay
        If EndPoint.X = 0 And EndPoint.Y = 0 Then HalfWay.X = 0 : HalfWay.Y = 0 : Return HalfWay
        Dim X As Decimal = CDec(EndPoint.X - BeginPoint.X)
        Dim Y As Decimal = CDec(EndPoint.Y - BeginPoint.Y)
        ' The half-difference added to BeginPoint gives the midpoint without summing the two
        ' coordinates.
        HalfX = X / 2
        HalfY = Y / 2
        HalfWay.X = BeginPoint.X + CSng(HalfX)
        HalfWay.Y = BeginPoint.Y + CSng(HalfY)
        Return HalfWay
    End Function

#End Region


End Class
