' Draws campaign units and a coordinate grid onto a map bitmap. DrawCarrier, DrawSupply and
' DrawTanker share one sequence: scale the unit's theater position to pixels, flip Y so north is
' up, pick the icon for the owning team's color index, fall back to a small two-rectangle marker
' when that icon is Nothing, then optionally write the unit's name. DrawMapGrid joins the
' coordinate strings held in Grid into horizontal and vertical lines, converting each point to
' feet with clsCoordinates and then to pixels with FeetPerPixel and CampH. Every function draws
' into the passed bitmap in place and returns that same object.
Option Strict On
Option Explicit On

Partial Public Class flcsMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Marks one carrier unit at its map position. UnitNr indexes UnitTable, and the unit's owner
    ''' indexes TeamTable to find the color.
    ''' </summary>
    Function DrawCarrier(ByVal Map As Bitmap, ByVal UnitNr As Integer, ByVal Names As Boolean) As Bitmap
        Dim G As Graphics = Graphics.FromImage(Map)
        ' Pixels per theater unit. For example, a 1024-pixel-wide map with TheaterSizeX 1024000
        ' gives 0.001, so a unit at x = 512000 lands at pX = 512.
        Dim FontKoeff As Double = Map.Width / CampaignTable(0).TheaterSizeX
        Dim pX As Integer = CInt(UnitTable(UnitNr).x * FontKoeff)
        ' Theater Y grows northward but bitmap Y grows downward, so the scaled value is subtracted
        ' from the height. With height 1024 and y = 200000 at 0.001, pY = 1024 - 200 = 824.
        Dim pY As Integer = CInt(Map.Height - (UnitTable(UnitNr).y * FontKoeff))
        Dim teamColor As Integer = TeamTable(UnitTable(UnitNr).owner).teamColor
        ' The offset entityType value indexes classTableEntries, whose dataType then selects the
        ' UnitDataEntries record. That record is only read when Names is True.
        Dim AircraftTableEntry As Integer = UnitTable(UnitNr).entityType - 100
        Dim DatasetIndex As Integer = classTableEntries(AircraftTableEntry).dataType
        ' Only color indices 0 to 7 draw a marker. Any other value draws nothing here, but the
        ' name label below is still written.
        If teamColor = 0 Then
            If IsNothing(IconCarrierWhite) Then
                ' Fallback marker: a 3x3 block whose bottom edge sits on pY, with the team brush
                ' filling its centre pixel at (pX+1, pY-2).
                G.FillRectangle(BrushTaskforce, pX, pY - 3, 3, 3)
                G.FillRectangle(BrushTeam0, pX + 1, pY - 2, 1, 1)
            Else
                ' The icon is stretched to 34x12 with its top-left at (pX-16, pY-6), so it sits
                ' roughly centred on the unit point.
                G.DrawImage(IconCarrierWhite, pX - 16, pY - 6, 34, 12)
            End If
        ElseIf teamColor = 1 Then
            If IsNothing(IconCarrierGreen) Then
                G.FillRectangle(BrushTaskforce, pX, pY - 3, 3, 3)
                G.FillRectangle(BrushTeam1, pX + 1, pY - 2, 1, 1)
            Else
                G.DrawImage(IconCarrierGreen, pX - 16, pY - 6, 34, 12)
            End If
        ElseIf teamColor = 2 Then
            If IsNothing(IconCarrierBlue) Then
                G.FillRectangle(BrushTaskforce, pX, pY - 3, 3, 3)
                G.FillRectangle(BrushTeam2, pX + 1, pY - 2, 1, 1)
            Else
                G.DrawImage(IconCarrierBlue, pX - 16, pY - 6, 34, 12)
            End If
        ElseIf teamColor = 3 Then
            If IsNothing(IconCarrierBrown) Then
                G.FillRectangle(BrushTaskforce, pX, pY - 3, 3, 3)
                G.FillRectangle(BrushTeam3, pX + 1, pY - 2, 1, 1)
            Else
                G.DrawImage(IconCarrierBrown, pX - 16, pY - 6, 34, 12)
            End If
        ElseIf teamColor = 4 Then
            If IsNothing(IconCarrierOrange) Then
                G.FillRectangle(BrushTaskforce, pX, pY - 3, 3, 3)
                G.FillRectangle(BrushTeam4, pX + 1, pY - 2, 1, 1)
            Else
                G.DrawImage(IconCarrierOrange, pX - 16, pY - 6, 34, 12)
            End If
        ElseIf teamColor = 5 Then
            If IsNothing(IconCarrierYellow) Then
                G.FillRectangle(BrushTaskforce, pX, pY - 3, 3, 3)
                G.FillRectangle(BrushTeam5, pX + 1, pY - 2, 1, 1)
            Else
                G.DrawImage(IconCarrierYellow, pX - 16, pY - 6, 34, 12)
            End If
        ElseIf teamColor = 6 Then
            If IsNothing(IconCarrierRed) Then
                G.FillRectangle(BrushTaskforce, pX, pY - 3, 3, 3)
                G.FillRectangle(BrushTeam6, pX + 1, pY - 2, 1, 1)
            Else
                G.DrawImage(IconCarrierRed, pX - 16, pY - 6, 34, 12)
            End If
        ElseIf teamColor = 7 Then
            If IsNothing(IconCarrierGray) Then
                G.FillRectangle(BrushTaskforce, pX, pY - 3, 3, 3)
                G.FillRectangle(BrushTeam7, pX + 1, pY - 2, 1, 1)
            Else
                G.DrawImage(IconCarrierGray, pX - 16, pY - 6, 34, 12)
            End If
        End If
        ' The label is the name_id number, the suffix from GetNumExt, a space, and the cleaned
        ' dataset name, e.g. "3" plus suffix plus " " plus name. It is drawn in white with its
        ' top-left at the unit point, below the icon's centre.
        If Names = True Then
            Dim Name As String = CStr(UnitTable(UnitNr).name_id) & L.GetNumExt(UnitTable(UnitNr).name_id) & " " & L.FixName(UnitDataEntries(DatasetIndex).Name)
            Dim NameFontSize As Integer = 10
            Dim objFont As New Font(FF, NameFontSize, FontStyle.Regular)
            G.DrawString(Name, objFont, Brushes.White, pX, pY)
            ' A new font is created and released on every call. Only the Graphics wrapper is
            ' disposed below; the bitmap stays with the caller.
            objFont.Dispose()
        End If
        G.Dispose()
        Return Map
    End Function
    ''' <summary>
    ''' Same steps and offsets as DrawCarrier, using the supply icon set. A change to placement or
    ''' labelling in one of the three unit functions has to be repeated in the others to keep
    ''' markers consistent.
    ''' </summary>
    Function DrawSupply(ByVal Map As Bitmap, ByVal UnitNr As Integer, ByVal Names As Boolean) As Bitmap
        Dim G As Graphics = Graphics.FromImage(Map)
        Dim FontKoeff As Double = Map.Width / CampaignTable(0).TheaterSizeX
        Dim pX As Integer = CInt(UnitTable(UnitNr).x * FontKoeff)
        Dim pY As Integer = CInt(Map.Height - (UnitTable(UnitNr).y * FontKoeff))
        Dim teamColor As Integer = TeamTable(UnitTable(UnitNr).owner).teamColor
        Dim AircraftTableEntry As Integer = UnitTable(UnitNr).entityType - 100
        Dim DatasetIndex As Integer = classTableEntries(AircraftTableEntry).dataType
        If teamColor = 0 Then
            If IsNothing(IconSupplyWhite) Then
                G.FillRectangle(BrushTaskforce, pX, pY - 3, 3, 3)
                G.FillRectangle(BrushTeam0, pX + 1, pY - 2, 1, 1)
            Else
                G.DrawImage(IconSupplyWhite, pX - 16, pY - 6, 34, 12)
            End If
        ElseIf teamColor = 1 Then
            If IsNothing(IconSupplyGreen) Then
                G.FillRectangle(BrushTaskforce, pX, pY - 3, 3, 3)
                G.FillRectangle(BrushTeam1, pX + 1, pY - 2, 1, 1)
            Else
                G.DrawImage(IconSupplyGreen, pX - 16, pY - 6, 34, 12)
            End If
        ElseIf teamColor = 2 Then
            If IsNothing(IconSupplyBlue) Then
                G.FillRectangle(BrushTaskforce, pX, pY - 3, 3, 3)
                G.FillRectangle(BrushTeam2, pX + 1, pY - 2, 1, 1)
            Else
                G.DrawImage(IconSupplyBlue, pX - 16, pY - 6, 34, 12)
            End If
        ElseIf teamColor = 3 Then
            If IsNothing(IconSupplyBrown) Then
                G.FillRectangle(BrushTaskforce, pX, pY - 3, 3, 3)
                G.FillRectangle(BrushTeam3, pX + 1, pY - 2, 1, 1)
            Else
                G.DrawImage(IconSupplyBrown, pX - 16, pY - 6, 34, 12)
            End If
        ElseIf teamColor = 4 Then
            If IsNothing(IconSupplyOrange) Then
                G.FillRectangle(BrushTaskforce, pX, pY - 3, 3, 3)
                G.FillRectangle(BrushTeam4, pX + 1, pY - 2, 1, 1)
            Else
                G.DrawImage(IconSupplyOrange, pX - 16, pY - 6, 34, 12)
            End If
        ElseIf teamColor = 5 Then
            If IsNothing(IconSupplyYellow) Then
                G.FillRectangle(BrushTaskforce, pX, pY - 3, 3, 3)
                G.FillRectangle(BrushTeam5, pX + 1, pY - 2, 1, 1)
            Else
                G.DrawImage(IconSupplyYellow, pX - 16, pY - 6, 34, 12)
            End If
        ElseIf teamColor = 6 Then
            If IsNothing(IconSupplyRed) Then
                G.FillRectangle(BrushTaskforce, pX, pY - 3, 3, 3)
                G.FillRectangle(BrushTeam6, pX + 1, pY - 2, 1, 1)
            Else
                G.DrawImage(IconSupplyRed, pX - 16, pY - 6, 34, 12)
            End If
        ElseIf teamColor = 7 Then
            If IsNothing(IconSupplyGray) Then
                G.FillRectangle(BrushTaskforce, pX, pY - 3, 3, 3)
                G.FillRectangle(BrushTeam7, pX + 1, pY - 2, 1, 1)
            Else
                G.DrawImage(IconSupplyGray, pX - 16, pY - 6, 34, 12)
            End If
        End If
        If Names = True Then
            Dim Name As String = CStr(UnitTable(UnitNr).name_id) & L.GetNumExt(UnitTable(UnitNr).name_id) & " " & L.FixName(UnitDataEntries(DatasetIndex).Name)
            Dim NameFontSize As Integer = 10
            Dim objFont As New Font(FF, NameFontSize, FontStyle.Regular)
            G.DrawString(Name, objFont, Brushes.White, pX, pY)
            objFont.Dispose()
        End If
        G.Dispose()
        Return Map
    End Function
    ''' <summary>
    ''' Same steps and offsets as DrawCarrier, using the tanker icon set.
    ''' </summary>
    Function DrawTanker(ByVal Map As Bitmap, ByVal UnitNr As Integer, ByVal Names As Boolean) As Bitmap
        Dim G As Graphics = Graphics.FromImage(Map)
        Dim FontKoeff As Double = Map.Width / CampaignTable(0).TheaterSizeX
        Dim pX As Integer = CInt(UnitTable(UnitNr).x * FontKoeff)
        Dim pY As Integer = CInt(Map.Height - (UnitTable(UnitNr).y * FontKoeff))
        Dim teamColor As Integer = TeamTable(UnitTable(UnitNr).owner).teamColor
        Dim AircraftTableEntry As Integer = UnitTable(UnitNr).entityType - 100
        Dim DatasetIndex As Integer = classTableEntries(AircraftTableEntry).dataType
        If teamColor = 0 Then
            If IsNothing(IconTankerWhite) Then
                G.FillRectangle(BrushTaskforce, pX, pY - 3, 3, 3)
                G.FillRectangle(BrushTeam0, pX + 1, pY - 2, 1, 1)
            Else
                G.DrawImage(IconTankerWhite, pX - 16, pY - 6, 34, 12)
            End If
        ElseIf teamColor = 1 Then
            If IsNothing(IconTankerGreen) Then
                G.FillRectangle(BrushTaskforce, pX, pY - 3, 3, 3)
                G.FillRectangle(BrushTeam1, pX + 1, pY - 2, 1, 1)
            Else
                G.DrawImage(IconTankerGreen, pX - 16, pY - 6, 34, 12)
            End If
        ElseIf teamColor = 2 Then
            If IsNothing(IconTankerBlue) Then
                G.FillRectangle(BrushTaskforce, pX, pY - 3, 3, 3)
                G.FillRectangle(BrushTeam2, pX + 1, pY - 2, 1, 1)
            Else
                G.DrawImage(IconTankerBlue, pX - 16, pY - 6, 34, 12)
            End If
        ElseIf teamColor = 3 Then
            If IsNothing(IconTankerBrown) Then
                G.FillRectangle(BrushTaskforce, pX, pY - 3, 3, 3)
                G.FillRectangle(BrushTeam3, pX + 1, pY - 2, 1, 1)
            Else
                G.DrawImage(IconTankerBrown, pX - 16, pY - 6, 34, 12)
            End If
        ElseIf teamColor = 4 Then
            If IsNothing(IconTankerOrange) Then
                G.FillRectangle(BrushTaskforce, pX, pY - 3, 3, 3)
                G.FillRectangle(BrushTeam4, pX + 1, pY - 2, 1, 1)
            Else
                G.DrawImage(IconTankerOrange, pX - 16, pY - 6, 34, 12)
            End If
        ElseIf teamColor = 5 Then
            If IsNothing(IconTankerYellow) Then
                G.FillRectangle(BrushTaskforce, pX, pY - 3, 3, 3)
                G.FillRectangle(BrushTeam5, pX + 1, pY - 2, 1, 1)
            Else
                G.DrawImage(IconTankerYellow, pX - 16, pY - 6, 34, 12)
            End If
        ElseIf teamColor = 6 Then
            If IsNothing(IconTankerRed) Then
                G.FillRectangle(BrushTaskforce, pX, pY - 3, 3, 3)
                G.FillRectangle(BrushTeam6, pX + 1, pY - 2, 1, 1)
            Else
                G.DrawImage(IconTankerRed, pX - 16, pY - 6, 34, 12)
            End If
        ElseIf teamColor = 7 Then
            If IsNothing(IconTankerGray) Then
                G.FillRectangle(BrushTaskforce, pX, pY - 3, 3, 3)
                G.FillRectangle(BrushTeam7, pX + 1, pY - 2, 1, 1)
            Else
                G.DrawImage(IconTankerGray, pX - 16, pY - 6, 34, 12)
            End If
        End If
        If Names = True Then
            Dim Name As String = CStr(UnitTable(UnitNr).name_id) & L.GetNumExt(UnitTable(UnitNr).name_id) & " " & L.FixName(UnitDataEntries(DatasetIndex).Name)
            Dim NameFontSize As Integer = 10
            Dim objFont As New Font(FF, NameFontSize, FontStyle.Regular)
            G.DrawString(Name, objFont, Brushes.White, pX, pY)
            objFont.Dispose()
        End If
        G.Dispose()
        Return Map
    End Function
    ''' <summary>
    ''' Draws grid lines and optional labels and tick marks. Grid must already hold coordinate
    ''' strings, indexed first by row (south to north) and then by column (west to east).
    ''' </summary>
    Private Function DrawMapGrid(ByVal Map As Bitmap) As Bitmap
        Dim G As Graphics = Graphics.FromImage(Map)
        ' This local L is a clsCoordinates instance and shadows the L used by the unit-drawing
        ' functions for name formatting.
        Dim L As New clsCoordinates
        Dim PenWidth As Integer
        If blnLargeMap = True Then PenWidth = 2 Else PenWidth = 1
        Dim aFont As Font
        Dim sFont As Font
        Dim objColor As Color = Color.FromArgb(77, 54, 126)
        Dim objAColor As Color = Color.Lime
        Dim objPen As New Pen(objColor, PenWidth)
        Dim objFinePen As New Pen(objColor, PenWidth)
        Dim objFontBrush As New SolidBrush(objColor)
        ' FontSize is not declared here, so this assignment changes that shared value for other
        ' code too. MapZoom below 2 gives 14, below 3 gives 12, otherwise 10.
        If MapZoom < 2 Then FontSize = 14 Else If MapZoom < 3 Then FontSize = 12 Else FontSize = 10
        sFont = New Font(FF, FontSize, FontStyle.Regular)
        aFont = New Font(FF, FontSize, FontStyle.Bold)
        ' Last row index of the grid. For south 30 and north 40, CMNorth is 9, so rows 0 to 9
        ' carry labels 30 to 39. CMEast is derived the same way from east and west.
        Dim CMNorth As Short = CShort(TheaterTable(intTheaterRow).north - TheaterTable(intTheaterRow).south - 1)
        Dim CMEast As Short = CShort(TheaterTable(intTheaterRow).east - TheaterTable(intTheaterRow).west - 1)
        Dim GridLabel As Integer
        Dim i, j As Integer
        Dim GridSleft, GridEleft As String
        Dim xLeft, yLeft, xRight, yRight As Integer
        Dim CoordsLeft, CoordsRight As String
        Dim SXLeft, SYLeft, SXRight, SYRight As Integer
        Dim pX, pY, pX2, pY2 As Integer
        'draw the horizontal lines
        For i = 0 To CMNorth
            GridLabel = CInt(TheaterTable(intTheaterRow).south + i)
            ' For a String, "= Nothing" is also true for an empty string, so the first row with an
            ' empty first cell ends all horizontal drawing.
            If Grid(i, 0) = Nothing Then Exit For
            For j = 0 To CMEast
                GridSleft = Grid(i, j)
                ' An empty cell ends the current row early. The remaining rows are still
                ' processed.
                If GridSleft = "" Then Exit For
                GridEleft = Grid(i, j + 1)
                xLeft = CInt(L.GetEastFeet(GridSleft))
                yLeft = CInt(L.GetNorthFeet(GridSleft))
                ' Feet become pixels by dividing by FeetPerPixel, and Y is flipped against CampH.
                ' With FeetPerPixel 1000, CampH 1000000 and north feet 400000, yLeft becomes 600.
                xLeft = CInt(xLeft / FeetPerPixel)
                yLeft = CInt((CampH - yLeft) / FeetPerPixel)
                xRight = CInt(L.GetEastFeet(GridEleft))
                yRight = CInt(L.GetNorthFeet(GridEleft))
                xRight = CInt(xRight / FeetPerPixel)
                yRight = CInt((CampH - yRight) / FeetPerPixel)
                G.DrawLine(objPen, xLeft, yLeft, xRight, yRight)
                If chbNumbers.Checked = True Then
                    ' Row labels go at x = 5 for the first segment, and at picMapW minus the font
                    ' height minus 5 for the last segment.
                    If j = 0 Then G.DrawString(CStr(GridLabel), sFont, objFontBrush, 5, yLeft)
                    If j = CMEast Then G.DrawString(CStr(GridLabel), sFont, objFontBrush, picMapW - sFont.Height - 5, yLeft)
                End If
                If chbFineGrid.Checked = True Then
                    ' Five short vertical ticks at 1/6, 2/6, 1/2, 4/6 and 5/6 of the segment's X
                    ' span, all on yRight. The middle tick spans 10 pixels and the others 6. For
                    ' xLeft 100 and xRight 160, the ticks fall at 110, 120, 130, 140 and 150.
                    SXLeft = CInt(((xRight - xLeft) / 6) + xLeft)
                    SYLeft = CInt(yRight)
                    SXRight = CInt(((xRight - xLeft) / 6) + xLeft)
                    SYRight = CInt(yRight)
                    G.DrawLine(objFinePen, SXLeft, SYLeft - 3, SXRight, SYRight + 3)
                    SXLeft = CInt(((xRight - xLeft) / 6 * 2) + xLeft)
                    SYLeft = CInt(yRight)
                    SXRight = CInt(((xRight - xLeft) / 6 * 2) + xLeft)
                    SYRight = CInt(yRight)
                    G.DrawLine(objFinePen, SXLeft, SYLeft - 3, SXRight, SYRight + 3)
                    SXLeft = CInt(((xRight - xLeft) / 2) + xLeft)
                    SYLeft = CInt(yRight)
                    SXRight = CInt(((xRight - xLeft) / 2) + xLeft)
                    SYRight = CInt(yRight)
                    G.DrawLine(objFinePen, SXLeft, SYLeft - 5, SXRight, SYRight + 5)
                    SXLeft = CInt(((xRight - xLeft) / 6 * 4) + xLeft)
                    SYLeft = CInt(yRight)
                    SXRight = CInt(((xRight - xLeft) / 6 * 4) + xLeft)
                    SYRight = CInt(yRight)
                    G.DrawLine(objFinePen, SXLeft, SYLeft - 3, SXRight, SYRight + 3)
                    SXLeft = CInt(((xRight - xLeft) / 6 * 5) + xLeft)
                    SYLeft = CInt(yRight)
                    SXRight = CInt(((xRight - xLeft) / 6 * 5) + xLeft)
                    SYRight = CInt(yRight)
                    G.DrawLine(objFinePen, SXLeft, SYLeft - 3, SXRight, SYRight + 3)
                End If
            Next
        Next
        ' Vertical lines start at column 1, so column 0 gets none. Each column i is labelled
        ' west+i and joins rows j and j+1, so Grid needs a row at CMNorth+1. Unlike the horizontal
        ' pass, empty cells are not checked here.
        For i = 1 To CMEast
            GridLabel = CInt(TheaterTable(intTheaterRow).west + i)
            For j = 0 To CMNorth
                CoordsLeft = Grid(j, i)
                xLeft = CInt(L.GetEastFeet(CoordsLeft))
                yLeft = CInt(L.GetNorthFeet(CoordsLeft))
                xLeft = CInt(xLeft / FeetPerPixel)
                yLeft = CInt((CampH - yLeft) / FeetPerPixel)
                CoordsRight = Grid(j + 1, i)
                xRight = CInt(L.GetEastFeet(CoordsRight))
                yRight = CInt(L.GetNorthFeet(CoordsRight))
                xRight = CInt(xRight / FeetPerPixel)
                yRight = CInt((CampH - yRight) / FeetPerPixel)
                G.DrawLine(objPen, xLeft, yLeft, xRight, yRight)
                If chbNumbers.Checked = True Then
                    ' Column labels are drawn at the column's X: at the first segment using
                    ' picMapW minus the font height minus 5 as Y, and at the last segment at Y =
                    ' 5.
                    If j = 0 Then G.DrawString(CStr(GridLabel), sFont, objFontBrush, CSng(xLeft), CSng(picMapW - sFont.Height - 5))
                    If j = CMNorth Then G.DrawString(CStr(GridLabel), sFont, objFontBrush, CSng(xLeft), 5)
                End If
                If chbFineGrid.Checked = True Then
                    ' Horizontal ticks sit at 1/6, 1/3, 1/2, 2/3 and 5/6 along the segment,
                    ' interpolating both X and Y so they follow slanted lines. The 2/3 and 5/6 X
                    ' positions are measured back from xRight, which gives the same points as
                    ' measuring forward from xLeft.
                    pX = CInt(xLeft + ((xRight - xLeft) / 6))
                    pY = CInt(((yRight - yLeft) / 6) + yLeft)
                    pX2 = CInt(xLeft + ((xRight - xLeft) / 6))
                    pY2 = CInt(((yRight - yLeft) / 6) + yLeft)
                    G.DrawLine(objFinePen, pX - 3, pY, pX2 + 3, pY2)
                    pX = CInt(xLeft + ((xRight - xLeft) / 3))
                    pY = CInt(((yRight - yLeft) / 6 * 2) + yLeft)
                    pX2 = CInt(xLeft + ((xRight - xLeft) / 3))
                    pY2 = CInt(((yRight - yLeft) / 6 * 2) + yLeft)
                    G.DrawLine(objFinePen, pX - 3, pY, pX2 + 3, pY2)
                    pX = CInt(xLeft + ((xRight - xLeft) / 2))
                    pY = CInt(((yRight - yLeft) / 2) + yLeft)
                    pX2 = CInt(xLeft + ((xRight - xLeft) / 2))
                    pY2 = CInt(((yRight - yLeft) / 2) + yLeft)
                    G.DrawLine(objFinePen, pX - 5, pY, pX2 + 5, pY2)
                    pX = CInt(xRight - ((xRight - xLeft) / 3))
                    pY = CInt(((yRight - yLeft) / 6 * 4) + yLeft)
                    pX2 = CInt(xRight - ((xRight - xLeft) / 3))
                    pY2 = CInt(((yRight - yLeft) / 6 * 4) + yLeft)
                    G.DrawLine(objFinePen, pX - 3, pY, pX2 + 3, pY2)
                    pX = CInt(xRight - ((xRight - xLeft) / 6))
                    pY = CInt(((yRight - yLeft) / 6 * 5) + yLeft)
                    pX2 = CInt(xRight - ((xRight - xLeft) / 6))
                    pY2 = CInt(((yRight - yLeft) / 6 * 5) + yLeft)
                    G.DrawLine(objFinePen, pX - 3, pY, pX2 + 3, pY2)
                End If
            Next
        Next
        ' Pens, brush, fonts and the Graphics object are released here. The returned bitmap is the
        ' caller's own instance with the grid drawn on it.
        objPen.Dispose()
        objFinePen.Dispose()
        objFontBrush.Dispose()
        sFont.Dispose()
        aFont.Dispose()
        G.Dispose()
        Return Map
    End Function
End Class
