' Draws single ground-unit markers onto a campaign map bitmap, with one function per icon set and
' otherwise identical steps. Each function turns the unit's theater position into bitmap pixels
' using a scale taken from the map width, and flips the y axis. It then picks the icon matching
' the owner's team color, or draws a small two-tone square when that icon is Nothing. When asked,
' it writes a white label built from the unit's name number and its unit-data name at the unit's
' position. All five functions read the shared class-level unit, team, class and campaign tables,
' icons and brushes, draw straight into the caller's bitmap and return that same bitmap.
Option Strict Off
Option Explicit On

Imports System.Math
Imports System.Drawing.Imaging
Imports System.Media

Partial Public Class flcsMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws one unit with the air-mobile icon set onto Map and returns the same Map object, so
    ''' calls for several units can be chained on one bitmap. UnitNr indexes UnitTable directly, and
    ''' Names only controls whether the text label is added.
    ''' </summary>
    Public Function DrawAirMobile(ByVal Map As Bitmap, ByVal UnitNr As Integer, ByVal Names As Boolean) As Bitmap
        Dim xCoord, yCoord, Team, Type, DataType As Integer
        Dim Scale As Double
        Dim Brush As SolidBrush
        Dim UnitName As String
        Dim stringFont As Font

        Dim g As Graphics = Graphics.FromImage(Map)
        ' Pixels per theater unit come from the width alone. With Option Strict Off, the Double
        ' results below are rounded into Integers, where .5 goes to the even neighbour.
        Scale = Map.Width / CampaignTable(0).TheaterSizeX
        xCoord = UnitTable(UnitNr).x * Scale
        ' Bitmap rows grow downward while theater y grows upward, hence the subtraction. For
        ' example, with Map 1024×1024 and TheaterSizeX 2048, Scale is 0.5, so a unit at x=101,
        ' y=300 lands at xCoord 50 (50.5 rounded to even) and yCoord 1024−150=874.
        yCoord = Map.Height - UnitTable(UnitNr).y * Scale

        ' The team color, not the owner number itself, picks the icon and brush, so two owners
        ' sharing a color are drawn alike.
        Team = TeamTable(UnitTable(UnitNr).owner).teamColor
        ' entityType is offset by 100 before indexing classTableEntries, so an entityType of 105
        ' reads entry 5. The unit's data index is then taken from that class entry.
        Type = UnitTable(UnitNr).entityType - 100

        DataType = classTableEntries(Type).dataType

        ' Only color values 0 through 7 draw a marker. Any other value skips the marker entirely,
        ' but the label below is still drawn.
        If Team = 0 Then
            If IsNothing(IconAirMobileWhite) Then
                ' The fallback is a 3×3 square covering columns x..x+2 and rows y−3..y−1, so it
                ' sits just above and right of the unit point. The next call recolours its centre
                ' pixel (x+1, y−2) with the team brush.
                g.FillRectangle(BrushTaskforce, xCoord, yCoord - 3, 3, 3)
                g.FillRectangle(BrushTeam0, xCoord + 1, yCoord - 2, 1, 1)
            Else
                ' The 23×16 icon spans columns x−11..x+11 and rows y−8..y+7, which centres it on
                ' the unit point.
                g.DrawImage(IconAirMobileWhite, xCoord - 11, yCoord - 8, 23, 16)
            End If
        ElseIf Team = 1 Then
            If IsNothing(IconAirMobileGreen) Then
                g.FillRectangle(BrushTaskforce, xCoord, yCoord - 3, 3, 3)
                g.FillRectangle(BrushTeam1, xCoord + 1, yCoord - 2, 1, 1)
            Else
                g.DrawImage(IconAirMobileGreen, xCoord - 11, yCoord - 8, 23, 16)
            End If
        ElseIf Team = 2 Then
            If IsNothing(IconAirMobileBlue) Then
                g.FillRectangle(BrushTaskforce, xCoord, yCoord - 3, 3, 3)
                g.FillRectangle(BrushTeam2, xCoord + 1, yCoord - 2, 1, 1)
            Else
                g.DrawImage(IconAirMobileBlue, xCoord - 11, yCoord - 8, 23, 16)
            End If
        ElseIf Team = 3 Then
            If IsNothing(IconAirMobileBrown) Then
                g.FillRectangle(BrushTaskforce, xCoord, yCoord - 3, 3, 3)
                g.FillRectangle(BrushTeam3, xCoord + 1, yCoord - 2, 1, 1)
            Else
                g.DrawImage(IconAirMobileBrown, xCoord - 11, yCoord - 8, 23, 16)
            End If
        ElseIf Team = 4 Then
            If IsNothing(IconAirMobileOrange) Then
                g.FillRectangle(BrushTaskforce, xCoord, yCoord - 3, 3, 3)
                g.FillRectangle(BrushTeam4, xCoord + 1, yCoord - 2, 1, 1)
            Else
                g.DrawImage(IconAirMobileOrange, xCoord - 11, yCoord - 8, 23, 16)
            End If
        ElseIf Team = 5 Then
            If IsNothing(IconAirMobileYellow) Then
                g.FillRectangle(BrushTaskforce, xCoord, yCoord - 3, 3, 3)
                g.FillRectangle(BrushTeam5, xCoord + 1, yCoord - 2, 1, 1)
            Else
                g.DrawImage(IconAirMobileYellow, xCoord - 11, yCoord - 8, 23, 16)
            End If
        ElseIf Team = 6 Then
            If IsNothing(IconAirMobileRed) Then
                g.FillRectangle(BrushTaskforce, xCoord, yCoord - 3, 3, 3)
                g.FillRectangle(BrushTeam6, xCoord + 1, yCoord - 2, 1, 1)
            Else
                g.DrawImage(IconAirMobileRed, xCoord - 11, yCoord - 8, 23, 16)
            End If
        ElseIf Team = 7 Then
            If IsNothing(IconAirMobileGray) Then
                g.FillRectangle(BrushTaskforce, xCoord, yCoord - 3, 3, 3)
                g.FillRectangle(BrushTeam7, xCoord + 1, yCoord - 2, 1, 1)
            Else
                g.DrawImage(IconAirMobileGray, xCoord - 11, yCoord - 8, 23, 16)
            End If
        End If

        ' The label is the unit's name_id turned into text by &, then the suffix L.GetNumExt
        ' returns for that number, a space, and the unit-data name after L.FixName.
        If Names Then
            UnitName = UnitTable(UnitNr).name_id & L.GetNumExt(UnitTable(UnitNr).name_id) & " " & L.FixName(UnitDataEntries(DataType).Name)
            ' Type is reused here as the font size, so 10 becomes a 10-point regular font in FF.
            Type = 10
            stringFont = New Font(FF, Type, FontStyle.Regular)

            g.DrawString(UnitName, stringFont, Brushes.White, xCoord, yCoord)
            ' The font is created for each call and released right after drawing, so repeated map
            ' redraws do not accumulate font handles.
            stringFont.Dispose()
        End If

        ' Only the Graphics wrapper is released. The bitmap stays with the caller and keeps
        ' everything drawn here.
        g.Dispose()
        Return Map
    End Function

    ''' <summary>
    ''' Draws one unit with the armor icon set. Positioning, team choice, fallback marker and label
    ''' follow exactly the same steps as the other draw functions here.
    ''' </summary>
    Public Function DrawArmor(ByVal Map As Bitmap, ByVal UnitNr As Integer, ByVal Names As Boolean) As Bitmap
        Dim xCoord, yCoord, Team, Type, DataType As Integer
        Dim Scale As Double
        Dim Brush As SolidBrush
        Dim UnitName As String
        Dim stringFont As Font

        Dim g As Graphics = Graphics.FromImage(Map)
        ' A zero TheaterSizeX makes this Double division infinite, and converting that to the
        ' Integer coordinates below then raises an overflow.
        Scale = Map.Width / CampaignTable(0).TheaterSizeX
        xCoord = UnitTable(UnitNr).x * Scale
        yCoord = Map.Height - UnitTable(UnitNr).y * Scale

        ' owner must be a valid index into TeamTable, and the unit's entityType must map through
        ' classTableEntries before any drawing happens.
        Team = TeamTable(UnitTable(UnitNr).owner).teamColor
        Type = UnitTable(UnitNr).entityType - 100

        DataType = classTableEntries(Type).dataType

        ' Each branch first checks its own color variant of the icon, so a partly loaded icon set
        ' mixes icons and fallback squares by team.
        If Team = 0 Then
            If IsNothing(IconArmorWhite) Then
                g.FillRectangle(BrushTaskforce, xCoord, yCoord - 3, 3, 3)
                g.FillRectangle(BrushTeam0, xCoord + 1, yCoord - 2, 1, 1)
            Else
                ' The icon is stretched to 23×16 whatever the bitmap's own size, so every team's
                ' variant occupies the same footprint.
                g.DrawImage(IconArmorWhite, xCoord - 11, yCoord - 8, 23, 16)
            End If
        ElseIf Team = 1 Then
            If IsNothing(IconArmorGreen) Then
                g.FillRectangle(BrushTaskforce, xCoord, yCoord - 3, 3, 3)
                g.FillRectangle(BrushTeam1, xCoord + 1, yCoord - 2, 1, 1)
            Else
                g.DrawImage(IconArmorGreen, xCoord - 11, yCoord - 8, 23, 16)
            End If
        ElseIf Team = 2 Then
            If IsNothing(IconArmorBlue) Then
                g.FillRectangle(BrushTaskforce, xCoord, yCoord - 3, 3, 3)
                g.FillRectangle(BrushTeam2, xCoord + 1, yCoord - 2, 1, 1)
            Else
                g.DrawImage(IconArmorBlue, xCoord - 11, yCoord - 8, 23, 16)
            End If
        ElseIf Team = 3 Then
            If IsNothing(IconArmorBrown) Then
                g.FillRectangle(BrushTaskforce, xCoord, yCoord - 3, 3, 3)
                g.FillRectangle(BrushTeam3, xCoord + 1, yCoord - 2, 1, 1)
            Else
                g.DrawImage(IconArmorBrown, xCoord - 11, yCoord - 8, 23, 16)
            End If
        ElseIf Team = 4 Then
            If IsNothing(IconArmorOrange) Then
                g.FillRectangle(BrushTaskforce, xCoord, yCoord - 3, 3, 3)
                g.FillRectangle(BrushTeam4, xCoord + 1, yCoord - 2, 1, 1)
            Else
                g.DrawImage(IconArmorOrange, xCoord - 11, yCoord - 8, 23, 16)
            End If
        ElseIf Team = 5 Then
            If IsNothing(IconArmorYellow) Then
                g.FillRectangle(BrushTaskforce, xCoord, yCoord - 3, 3, 3)
                g.FillRectangle(BrushTeam5, xCoord + 1, yCoord - 2, 1, 1)
            Else
                g.DrawImage(IconArmorYellow, xCoord - 11, yCoord - 8, 23, 16)
            End If
        ElseIf Team = 6 Then
            If IsNothing(IconArmorRed) Then
                g.FillRectangle(BrushTaskforce, xCoord, yCoord - 3, 3, 3)
                g.FillRectangle(BrushTeam6, xCoord + 1, yCoord - 2, 1, 1)
            Else
                g.DrawImage(IconArmorRed, xCoord - 11, yCoord - 8, 23, 16)
            End If
        ElseIf Team = 7 Then
            If IsNothing(IconArmorGray) Then
                g.FillRectangle(BrushTaskforce, xCoord, yCoord - 3, 3, 3)
                g.FillRectangle(BrushTeam7, xCoord + 1, yCoord - 2, 1, 1)
            Else
                g.DrawImage(IconArmorGray, xCoord - 11, yCoord - 8, 23, 16)
            End If
        End If

        If Names Then
            ' DataType was taken from the class entry before any drawing, so the name lookup in
            ' UnitDataEntries uses the same class mapping as the rest of the function.
            UnitName = UnitTable(UnitNr).name_id & L.GetNumExt(UnitTable(UnitNr).name_id) & " " & L.FixName(UnitDataEntries(DataType).Name)
            Type = 10
            stringFont = New Font(FF, Type, FontStyle.Regular)

            g.DrawString(UnitName, stringFont, Brushes.White, xCoord, yCoord)
            stringFont.Dispose()
        End If

        ' Returning Map instead of a copy means the caller's original bitmap already holds the new
        ' drawing.
        g.Dispose()
        Return Map
    End Function

    ''' <summary>
    ''' Draws one unit with the armored-cavalry icon set, using the same coordinate, color and label
    ''' rules as the neighbouring draw functions.
    ''' </summary>
    Public Function DrawArmorCav(ByVal Map As Bitmap, ByVal UnitNr As Integer, ByVal Names As Boolean) As Bitmap
        Dim xCoord, yCoord, Team, Type, DataType As Integer
        Dim Scale As Double
        Dim Brush As SolidBrush
        Dim UnitName As String
        Dim stringFont As Font

        Dim g As Graphics = Graphics.FromImage(Map)
        ' The same width-derived scale is also applied to y, so vertical placement matches the
        ' horizontal only when the map's height and width relate to the theater in the same
        ' proportion.
        Scale = Map.Width / CampaignTable(0).TheaterSizeX
        xCoord = UnitTable(UnitNr).x * Scale
        yCoord = Map.Height - UnitTable(UnitNr).y * Scale

        Team = TeamTable(UnitTable(UnitNr).owner).teamColor
        Type = UnitTable(UnitNr).entityType - 100

        DataType = classTableEntries(Type).dataType

        ' The eight branches differ only in the icon variant and in which BrushTeam0 through
        ' BrushTeam7 colours the fallback centre pixel.
        If Team = 0 Then
            If IsNothing(IconArmorCavWhite) Then
                g.FillRectangle(BrushTaskforce, xCoord, yCoord - 3, 3, 3)
                g.FillRectangle(BrushTeam0, xCoord + 1, yCoord - 2, 1, 1)
            Else
                g.DrawImage(IconArmorCavWhite, xCoord - 11, yCoord - 8, 23, 16)
            End If
        ElseIf Team = 1 Then
            If IsNothing(IconArmorCavGreen) Then
                g.FillRectangle(BrushTaskforce, xCoord, yCoord - 3, 3, 3)
                g.FillRectangle(BrushTeam1, xCoord + 1, yCoord - 2, 1, 1)
            Else
                g.DrawImage(IconArmorCavGreen, xCoord - 11, yCoord - 8, 23, 16)
            End If
        ElseIf Team = 2 Then
            If IsNothing(IconArmorCavBlue) Then
                g.FillRectangle(BrushTaskforce, xCoord, yCoord - 3, 3, 3)
                g.FillRectangle(BrushTeam2, xCoord + 1, yCoord - 2, 1, 1)
            Else
                g.DrawImage(IconArmorCavBlue, xCoord - 11, yCoord - 8, 23, 16)
            End If
        ElseIf Team = 3 Then
            If IsNothing(IconArmorCavBrown) Then
                g.FillRectangle(BrushTaskforce, xCoord, yCoord - 3, 3, 3)
                g.FillRectangle(BrushTeam3, xCoord + 1, yCoord - 2, 1, 1)
            Else
                g.DrawImage(IconArmorCavBrown, xCoord - 11, yCoord - 8, 23, 16)
            End If
        ElseIf Team = 4 Then
            If IsNothing(IconArmorCavOrange) Then
                g.FillRectangle(BrushTaskforce, xCoord, yCoord - 3, 3, 3)
                g.FillRectangle(BrushTeam4, xCoord + 1, yCoord - 2, 1, 1)
            Else
                g.DrawImage(IconArmorCavOrange, xCoord - 11, yCoord - 8, 23, 16)
            End If
        ElseIf Team = 5 Then
            If IsNothing(IconArmorCavYellow) Then
                g.FillRectangle(BrushTaskforce, xCoord, yCoord - 3, 3, 3)
                g.FillRectangle(BrushTeam5, xCoord + 1, yCoord - 2, 1, 1)
            Else
                g.DrawImage(IconArmorCavYellow, xCoord - 11, yCoord - 8, 23, 16)
            End If
        ElseIf Team = 6 Then
            If IsNothing(IconArmorCavRed) Then
                g.FillRectangle(BrushTaskforce, xCoord, yCoord - 3, 3, 3)
                g.FillRectangle(BrushTeam6, xCoord + 1, yCoord - 2, 1, 1)
            Else
                g.DrawImage(IconArmorCavRed, xCoord - 11, yCoord - 8, 23, 16)
            End If
        ElseIf Team = 7 Then
            If IsNothing(IconArmorCavGray) Then
                g.FillRectangle(BrushTaskforce, xCoord, yCoord - 3, 3, 3)
                g.FillRectangle(BrushTeam7, xCoord + 1, yCoord - 2, 1, 1)
            Else
                g.DrawImage(IconArmorCavGray, xCoord - 11, yCoord - 8, 23, 16)
            End If
        End If

        If Names Then
            ' The label is rebuilt from the tables on every call and is not cached.
            UnitName = UnitTable(UnitNr).name_id & L.GetNumExt(UnitTable(UnitNr).name_id) & " " & L.FixName(UnitDataEntries(DataType).Name)
            Type = 10
            stringFont = New Font(FF, Type, FontStyle.Regular)

            ' Text starts at the unit point itself, so its top-left corner overlaps the
            ' lower-right part of a centred icon.
            g.DrawString(UnitName, stringFont, Brushes.White, xCoord, yCoord)
            stringFont.Dispose()
        End If

        g.Dispose()
        Return Map
    End Function

    ''' <summary>
    ''' Draws one unit with the engineer icon set and returns the caller's bitmap after painting
    ''' into it.
    ''' </summary>
    Public Function DrawEngineer(ByVal Map As Bitmap, ByVal UnitNr As Integer, ByVal Names As Boolean) As Bitmap
        Dim xCoord, yCoord, Team, Type, DataType As Integer
        Dim Scale As Double
        Dim Brush As SolidBrush
        Dim UnitName As String
        Dim stringFont As Font

        Dim g As Graphics = Graphics.FromImage(Map)
        Scale = Map.Width / CampaignTable(0).TheaterSizeX
        ' Positions outside 0..TheaterSizeX give coordinates off the bitmap, and GDI+ just clips
        ' whatever falls outside.
        xCoord = UnitTable(UnitNr).x * Scale
        yCoord = Map.Height - UnitTable(UnitNr).y * Scale

        Team = TeamTable(UnitTable(UnitNr).owner).teamColor
        ' The class index assumes entityType is at least 100. Smaller values give a negative index
        ' into classTableEntries.
        Type = UnitTable(UnitNr).entityType - 100

        DataType = classTableEntries(Type).dataType

        If Team = 0 Then
            ' When the icon is Nothing, BrushTaskforce fills the square border whatever the team
            ' is. Only the single centre pixel shows the team color.
            If IsNothing(IconEngineerWhite) Then
                g.FillRectangle(BrushTaskforce, xCoord, yCoord - 3, 3, 3)
                g.FillRectangle(BrushTeam0, xCoord + 1, yCoord - 2, 1, 1)
            Else
                g.DrawImage(IconEngineerWhite, xCoord - 11, yCoord - 8, 23, 16)
            End If
        ElseIf Team = 1 Then
            If IsNothing(IconEngineerGreen) Then
                g.FillRectangle(BrushTaskforce, xCoord, yCoord - 3, 3, 3)
                g.FillRectangle(BrushTeam1, xCoord + 1, yCoord - 2, 1, 1)
            Else
                g.DrawImage(IconEngineerGreen, xCoord - 11, yCoord - 8, 23, 16)
            End If
        ElseIf Team = 2 Then
            If IsNothing(IconEngineerBlue) Then
                g.FillRectangle(BrushTaskforce, xCoord, yCoord - 3, 3, 3)
                g.FillRectangle(BrushTeam2, xCoord + 1, yCoord - 2, 1, 1)
            Else
                g.DrawImage(IconEngineerBlue, xCoord - 11, yCoord - 8, 23, 16)
            End If
        ElseIf Team = 3 Then
            If IsNothing(IconEngineerBrown) Then
                g.FillRectangle(BrushTaskforce, xCoord, yCoord - 3, 3, 3)
                g.FillRectangle(BrushTeam3, xCoord + 1, yCoord - 2, 1, 1)
            Else
                g.DrawImage(IconEngineerBrown, xCoord - 11, yCoord - 8, 23, 16)
            End If
        ElseIf Team = 4 Then
            If IsNothing(IconEngineerOrange) Then
                g.FillRectangle(BrushTaskforce, xCoord, yCoord - 3, 3, 3)
                g.FillRectangle(BrushTeam4, xCoord + 1, yCoord - 2, 1, 1)
            Else
                g.DrawImage(IconEngineerOrange, xCoord - 11, yCoord - 8, 23, 16)
            End If
        ElseIf Team = 5 Then
            If IsNothing(IconEngineerYellow) Then
                g.FillRectangle(BrushTaskforce, xCoord, yCoord - 3, 3, 3)
                g.FillRectangle(BrushTeam5, xCoord + 1, yCoord - 2, 1, 1)
            Else
                g.DrawImage(IconEngineerYellow, xCoord - 11, yCoord - 8, 23, 16)
            End If
        ElseIf Team = 6 Then
            If IsNothing(IconEngineerRed) Then
                g.FillRectangle(BrushTaskforce, xCoord, yCoord - 3, 3, 3)
                g.FillRectangle(BrushTeam6, xCoord + 1, yCoord - 2, 1, 1)
            Else
                g.DrawImage(IconEngineerRed, xCoord - 11, yCoord - 8, 23, 16)
            End If
        ElseIf Team = 7 Then
            If IsNothing(IconEngineerGray) Then
                g.FillRectangle(BrushTaskforce, xCoord, yCoord - 3, 3, 3)
                g.FillRectangle(BrushTeam7, xCoord + 1, yCoord - 2, 1, 1)
            Else
                g.DrawImage(IconEngineerGray, xCoord - 11, yCoord - 8, 23, 16)
            End If
        End If

        If Names Then
            UnitName = UnitTable(UnitNr).name_id & L.GetNumExt(UnitTable(UnitNr).name_id) & " " & L.FixName(UnitDataEntries(DataType).Name)
            Type = 10
            ' The font size is passed as the Integer 10 through Type, widened to the Single that
            ' Font expects.
            stringFont = New Font(FF, Type, FontStyle.Regular)

            g.DrawString(UnitName, stringFont, Brushes.White, xCoord, yCoord)
            stringFont.Dispose()
        End If

        g.Dispose()
        Return Map
    End Function

    ''' <summary>
    ''' Draws one unit with the headquarters icon set. Its steps match the other draw functions, so
    ''' changing one usually means changing all five alike.
    ''' </summary>
    Public Function DrawHq(ByVal Map As Bitmap, ByVal UnitNr As Integer, ByVal Names As Boolean) As Bitmap
        Dim xCoord, yCoord, Team, Type, DataType As Integer
        Dim Scale As Double
        Dim Brush As SolidBrush
        Dim UnitName As String
        Dim stringFont As Font

        Dim g As Graphics = Graphics.FromImage(Map)
        ' Scale depends on the current Map size, so the same unit lands at proportionally the same
        ' place on a larger or smaller map bitmap.
        Scale = Map.Width / CampaignTable(0).TheaterSizeX
        xCoord = UnitTable(UnitNr).x * Scale
        yCoord = Map.Height - UnitTable(UnitNr).y * Scale

        Team = TeamTable(UnitTable(UnitNr).owner).teamColor
        Type = UnitTable(UnitNr).entityType - 100

        DataType = classTableEntries(Type).dataType

        ' The team color is read once, so every branch below works with the same value, and at
        ' most one branch draws.
        If Team = 0 Then
            If IsNothing(IconHqWhite) Then
                g.FillRectangle(BrushTaskforce, xCoord, yCoord - 3, 3, 3)
                g.FillRectangle(BrushTeam0, xCoord + 1, yCoord - 2, 1, 1)
            Else
                g.DrawImage(IconHqWhite, xCoord - 11, yCoord - 8, 23, 16)
            End If
        ElseIf Team = 1 Then
            If IsNothing(IconHqGreen) Then
                g.FillRectangle(BrushTaskforce, xCoord, yCoord - 3, 3, 3)
                g.FillRectangle(BrushTeam1, xCoord + 1, yCoord - 2, 1, 1)
            Else
                g.DrawImage(IconHqGreen, xCoord - 11, yCoord - 8, 23, 16)
            End If
        ElseIf Team = 2 Then
            If IsNothing(IconHqBlue) Then
                g.FillRectangle(BrushTaskforce, xCoord, yCoord - 3, 3, 3)
                g.FillRectangle(BrushTeam2, xCoord + 1, yCoord - 2, 1, 1)
            Else
                g.DrawImage(IconHqBlue, xCoord - 11, yCoord - 8, 23, 16)
            End If
        ElseIf Team = 3 Then
            If IsNothing(IconHqBrown) Then
                g.FillRectangle(BrushTaskforce, xCoord, yCoord - 3, 3, 3)
                g.FillRectangle(BrushTeam3, xCoord + 1, yCoord - 2, 1, 1)
            Else
                g.DrawImage(IconHqBrown, xCoord - 11, yCoord - 8, 23, 16)
            End If
        ElseIf Team = 4 Then
            If IsNothing(IconHqOrange) Then
                g.FillRectangle(BrushTaskforce, xCoord, yCoord - 3, 3, 3)
                g.FillRectangle(BrushTeam4, xCoord + 1, yCoord - 2, 1, 1)
            Else
                g.DrawImage(IconHqOrange, xCoord - 11, yCoord - 8, 23, 16)
            End If
        ElseIf Team = 5 Then
            If IsNothing(IconHqYellow) Then
                g.FillRectangle(BrushTaskforce, xCoord, yCoord - 3, 3, 3)
                g.FillRectangle(BrushTeam5, xCoord + 1, yCoord - 2, 1, 1)
            Else
                g.DrawImage(IconHqYellow, xCoord - 11, yCoord - 8, 23, 16)
            End If
        ElseIf Team = 6 Then
            If IsNothing(IconHqRed) Then
                g.FillRectangle(BrushTaskforce, xCoord, yCoord - 3, 3, 3)
                g.FillRectangle(BrushTeam6, xCoord + 1, yCoord - 2, 1, 1)
            Else
                g.DrawImage(IconHqRed, xCoord - 11, yCoord - 8, 23, 16)
            End If
        ElseIf Team = 7 Then
            If IsNothing(IconHqGray) Then
                g.FillRectangle(BrushTaskforce, xCoord, yCoord - 3, 3, 3)
                g.FillRectangle(BrushTeam7, xCoord + 1, yCoord - 2, 1, 1)
            Else
                g.DrawImage(IconHqGray, xCoord - 11, yCoord - 8, 23, 16)
            End If
        End If

        If Names Then
            ' The label always pairs the unit's own name number with the generic name of its
            ' unit-data entry, so two units of one type differ only in their numbered prefix.
            UnitName = UnitTable(UnitNr).name_id & L.GetNumExt(UnitTable(UnitNr).name_id) & " " & L.FixName(UnitDataEntries(DataType).Name)
            Type = 10
            stringFont = New Font(FF, Type, FontStyle.Regular)

            g.DrawString(UnitName, stringFont, Brushes.White, xCoord, yCoord)
            stringFont.Dispose()
        End If

        g.Dispose()
        ' Drawing is complete only after g is released above, and the caller receives the same
        ' bitmap object it passed in.
        Return Map
    End Function

End Class
