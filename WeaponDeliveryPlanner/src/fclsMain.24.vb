' Draws unit markers and a degree grid onto preview map bitmaps, changing the passed bitmap in
' place and returning that same object. DrawSupply and DrawTanker follow the same path. Each
' scales a unit's theater position to bitmap pixels and flips Y. It then picks the icon for the
' owner's team color, or falls back to tiny squares, and can add a text label. DrawMapGrid turns
' each Grid coordinate string into feet through objC, then into pixels through FeetPerPixel and
' CampH, and joins neighbouring points with lines, tick marks and degree labels. All three read
' form-level state (tables, brushes, icons, FF, MapZoom, checkboxes), which must be loaded before
' they run.
Option Strict Off
Option Explicit On

Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports BMSUtils
Imports BMSUtils.F4Structs
Imports dbwdp

Partial Public Class fclsMain
    Inherits System.Windows.Forms.Form

#Region "Global Variables"

#End Region

#Region "THEATER"

#End Region

#Region "UnitDataEntries"

#End Region

#Region "File MARKS"

#End Region

#Region "Draw PreViewMaps"

    ''' <summary>
    ''' Draws one supply unit onto Map and returns the same bitmap. Team colors 0 to 7 each have
    ''' their own branch. Any other teamColor draws no marker, but the name is still drawn when
    ''' Names is True.
    ''' </summary>
    Public Function DrawSupply(ByVal Map As Bitmap, ByVal UnitNr As Integer, ByVal Names As Boolean) As Bitmap

        'Drawing Supply. Parameter: (Bitmap where to write on, UnitNr (in Theater), draw Names)
        Dim TankerGraphics As Graphics = Graphics.FromImage(Map)
        ' Pixels per theater unit. With Map.Width 1024 and TheaterSizeX 4096 the factor is 0.25,
        ' so a unit at x=2000 lands at intX 500. With Option Strict Off, the Double result is
        ' rounded into the Integer.
        Dim MarkerpicMultiplier As Double = Map.Width / CampaignTable(0).TheaterSizeX
        Dim intX As Integer = UnitTable(UnitNr).x * MarkerpicMultiplier
        ' Theater y grows upward but bitmap rows grow downward, so y is flipped. For y=1000,
        ' Height 1024 and factor 0.25, intY = 1024 - 250 = 774.
        Dim intY As Integer = Map.Height - UnitTable(UnitNr).y * MarkerpicMultiplier

        Dim intTeam As Integer = TeamTable(UnitTable(UnitNr).owner).teamColor
        ' entityType minus 100 indexes classTableEntries, and that entry's dataType indexes
        ' UnitDataEntries for the label. An entityType below 100 or past the table gives an
        ' out-of-range index.
        Dim intClassID As Integer = UnitTable(UnitNr).entityType - 100
        Dim intUnitClass_ID As Integer = classTableEntries(intClassID).dataType

        ' Draw Unit
        If intTeam = 0 Then
            ' When no icon bitmap is loaded for this color, a 3x3 square is drawn in
            ' BrushTaskforce. It covers columns intX..intX+2 and rows intY-3..intY-1, just above
            ' and right of the point. A single team-colored pixel sits at its center.
            If IsNothing(IconSupplyWhite) Then
                Call TankerGraphics.FillRectangle(BrushTaskforce, intX, intY - 3, 3, 3)
                Call TankerGraphics.FillRectangle(BrushTeam0, intX + 1, intY - 2, 1, 1)
            Else
                ' The 34x12 icon spans intX-16..intX+18 and intY-6..intY+6, so it is centered on
                ' the unit's position to within a pixel.
                Call TankerGraphics.DrawImage(IconSupplyWhite, intX - 16, intY - 6, 34, 12)
            End If
        ElseIf intTeam = 1 Then
            If IsNothing(IconSupplyGreen) Then
                Call TankerGraphics.FillRectangle(BrushTaskforce, intX, intY - 3, 3, 3)
                Call TankerGraphics.FillRectangle(BrushTeam1, intX + 1, intY - 2, 1, 1)
            Else
                Call TankerGraphics.DrawImage(IconSupplyGreen, intX - 16, intY - 6, 34, 12)
            End If
        ElseIf intTeam = 2 Then
            If IsNothing(IconSupplyBlue) Then
                Call TankerGraphics.FillRectangle(BrushTaskforce, intX, intY - 3, 3, 3)
                Call TankerGraphics.FillRectangle(BrushTeam2, intX + 1, intY - 2, 1, 1)
            Else
                Call TankerGraphics.DrawImage(IconSupplyBlue, intX - 16, intY - 6, 34, 12)
            End If
        ElseIf intTeam = 3 Then
            If IsNothing(IconSupplyBrown) Then
                Call TankerGraphics.FillRectangle(BrushTaskforce, intX, intY - 3, 3, 3)
                Call TankerGraphics.FillRectangle(BrushTeam3, intX + 1, intY - 2, 1, 1)
            Else
                Call TankerGraphics.DrawImage(IconSupplyBrown, intX - 16, intY - 6, 34, 12)
            End If
        ElseIf intTeam = 4 Then
            If IsNothing(IconSupplyOrange) Then
                Call TankerGraphics.FillRectangle(BrushTaskforce, intX, intY - 3, 3, 3)
                Call TankerGraphics.FillRectangle(BrushTeam4, intX + 1, intY - 2, 1, 1)
            Else
                Call TankerGraphics.DrawImage(IconSupplyOrange, intX - 16, intY - 6, 34, 12)
            End If
        ElseIf intTeam = 5 Then
            If IsNothing(IconSupplyYellow) Then
                Call TankerGraphics.FillRectangle(BrushTaskforce, intX, intY - 3, 3, 3)
                Call TankerGraphics.FillRectangle(BrushTeam5, intX + 1, intY - 2, 1, 1)
            Else
                Call TankerGraphics.DrawImage(IconSupplyYellow, intX - 16, intY - 6, 34, 12)
            End If
        ElseIf intTeam = 6 Then
            If IsNothing(IconSupplyRed) Then
                Call TankerGraphics.FillRectangle(BrushTaskforce, intX, intY - 3, 3, 3)
                Call TankerGraphics.FillRectangle(BrushTeam6, intX + 1, intY - 2, 1, 1)
            Else
                Call TankerGraphics.DrawImage(IconSupplyRed, intX - 16, intY - 6, 34, 12)
            End If
        ElseIf intTeam = 7 Then
            If IsNothing(IconSupplyGray) Then
                Call TankerGraphics.FillRectangle(BrushTaskforce, intX, intY - 3, 3, 3)
                Call TankerGraphics.FillRectangle(BrushTeam7, intX + 1, intY - 2, 1, 1)
            Else
                Call TankerGraphics.DrawImage(IconSupplyGray, intX - 16, intY - 6, 34, 12)
            End If
        End If

        'Draw Unitname
        If Names = True Then
            ' The label is the numeric name_id, then the L.GetNumExt suffix for that number, a
            ' space, and the class Name character array turned into a string and passed through
            ' L.FixName.
            Dim UnitName As String = CInt(UnitTable(UnitNr).name_id) & L.GetNumExt(UnitTable(UnitNr).name_id) & " " & L.FixName(New String(UnitDataEntries(intUnitClass_ID).Name))
            Dim FontSize As Integer = 10
            Dim F = New Font(FF, FontSize, FontStyle.Regular)
            ' The text's top-left corner is the unit point, so the label sits below and right of
            ' the marker.
            Call TankerGraphics.DrawString(UnitName, F, Brushes.White, intX, intY)
            F.Dispose()
        End If

        ' Only the Graphics wrapper is disposed. The drawing stays in Map, which the caller owns
        ' and gets back.
        TankerGraphics.Dispose()
        Return Map

    End Function

    ''' <summary>
    ''' Follows exactly the same steps as DrawSupply, with the same coordinate mapping, fallback
    ''' squares and label. Only the Tanker icon set differs, so a change to one method usually has
    ''' to be made in the other too.
    ''' </summary>
    Public Function DrawTanker(ByVal Map As Bitmap, ByVal UnitNr As Integer, ByVal Names As Boolean) As Bitmap

        'Drawing Tanker. Parameter: (Bitmap where to write on, UnitNr (in Theater), draw Names)
        Dim TankerGraphics As Graphics = Graphics.FromImage(Map)
        Dim MarkerpicMultiplier As Double = Map.Width / CampaignTable(0).TheaterSizeX
        Dim intX As Integer = UnitTable(UnitNr).x * MarkerpicMultiplier
        Dim intY As Integer = Map.Height - UnitTable(UnitNr).y * MarkerpicMultiplier

        Dim intTeam As Integer = TeamTable(UnitTable(UnitNr).owner).teamColor
        Dim intClassID As Integer = UnitTable(UnitNr).entityType - 100
        Dim intUnitClass_ID As Integer = classTableEntries(intClassID).dataType

        ' Draw Unit
        If intTeam = 0 Then
            If IsNothing(IconTankerWhite) Then
                Call TankerGraphics.FillRectangle(BrushTaskforce, intX, intY - 3, 3, 3)
                Call TankerGraphics.FillRectangle(BrushTeam0, intX + 1, intY - 2, 1, 1)
            Else
                Call TankerGraphics.DrawImage(IconTankerWhite, intX - 16, intY - 6, 34, 12)
            End If
        ElseIf intTeam = 1 Then
            If IsNothing(IconTankerGreen) Then
                Call TankerGraphics.FillRectangle(BrushTaskforce, intX, intY - 3, 3, 3)
                Call TankerGraphics.FillRectangle(BrushTeam1, intX + 1, intY - 2, 1, 1)
            Else
                Call TankerGraphics.DrawImage(IconTankerGreen, intX - 16, intY - 6, 34, 12)
            End If
        ElseIf intTeam = 2 Then
            If IsNothing(IconTankerBlue) Then
                Call TankerGraphics.FillRectangle(BrushTaskforce, intX, intY - 3, 3, 3)
                Call TankerGraphics.FillRectangle(BrushTeam2, intX + 1, intY - 2, 1, 1)
            Else
                Call TankerGraphics.DrawImage(IconTankerBlue, intX - 16, intY - 6, 34, 12)
            End If
        ElseIf intTeam = 3 Then
            If IsNothing(IconTankerBrown) Then
                Call TankerGraphics.FillRectangle(BrushTaskforce, intX, intY - 3, 3, 3)
                Call TankerGraphics.FillRectangle(BrushTeam3, intX + 1, intY - 2, 1, 1)
            Else
                Call TankerGraphics.DrawImage(IconTankerBrown, intX - 16, intY - 6, 34, 12)
            End If
        ElseIf intTeam = 4 Then
            If IsNothing(IconTankerOrange) Then
                Call TankerGraphics.FillRectangle(BrushTaskforce, intX, intY - 3, 3, 3)
                Call TankerGraphics.FillRectangle(BrushTeam4, intX + 1, intY - 2, 1, 1)
            Else
                Call TankerGraphics.DrawImage(IconTankerOrange, intX - 16, intY - 6, 34, 12)
            End If
        ElseIf intTeam = 5 Then
            If IsNothing(IconTankerYellow) Then
                Call TankerGraphics.FillRectangle(BrushTaskforce, intX, intY - 3, 3, 3)
                Call TankerGraphics.FillRectangle(BrushTeam5, intX + 1, intY - 2, 1, 1)
            Else
                Call TankerGraphics.DrawImage(IconTankerYellow, intX - 16, intY - 6, 34, 12)
            End If
        ElseIf intTeam = 6 Then
            If IsNothing(IconTankerRed) Then
                Call TankerGraphics.FillRectangle(BrushTaskforce, intX, intY - 3, 3, 3)
                Call TankerGraphics.FillRectangle(BrushTeam6, intX + 1, intY - 2, 1, 1)
            Else
                Call TankerGraphics.DrawImage(IconTankerRed, intX - 16, intY - 6, 34, 12)
            End If
        ElseIf intTeam = 7 Then
            If IsNothing(IconTankerGray) Then
                Call TankerGraphics.FillRectangle(BrushTaskforce, intX, intY - 3, 3, 3)
                Call TankerGraphics.FillRectangle(BrushTeam7, intX + 1, intY - 2, 1, 1)
            Else
                Call TankerGraphics.DrawImage(IconTankerGray, intX - 16, intY - 6, 34, 12)
            End If
        End If

        'Draw Unitname
        If Names = True Then
            Dim UnitName As String = CInt(UnitTable(UnitNr).name_id) & L.GetNumExt(UnitTable(UnitNr).name_id) & " " & L.FixName(New String(UnitDataEntries(intUnitClass_ID).Name))
            Dim FontSize As Integer = 10
            Dim F = New Font(FF, FontSize, FontStyle.Regular)
            Call TankerGraphics.DrawString(UnitName, F, Brushes.White, intX, intY)
            F.Dispose()
        End If

        TankerGraphics.Dispose()
        Return Map

    End Function

    ''' <summary>
    ''' Draws the degree grid, its optional labels and its optional 1/6 ticks onto Map, then returns
    ''' it. Grid(row, column) holds coordinate strings: rows step north from the theater's south
    ''' edge, and columns step east from its west edge.
    ''' </summary>
    Private Function DrawMapGrid(ByVal Map As Bitmap) As Bitmap

        ' Transparency is applied before anything is drawn. The grid lines drawn afterwards use
        ' alpha 255, so they stay opaque.
        If chbTranspartent.Checked = True Then Map.MakeTransparent()

        Dim MapGraphics As Graphics = Graphics.FromImage(Map)
        Dim intGridSize As Integer
        ' Large maps get 2-pixel pens, otherwise 1-pixel.
        If blnLargeMap = True Then intGridSize = 2 Else intGridSize = 1

        Dim PenColor As Color = Color.FromArgb(255, 77, 54, 126)
        Dim PenColor2 As Color = Color.Lime
        Dim PenMarker As New Pen(PenColor, intGridSize)
        Dim PenFineMarker As New Pen(PenColor, intGridSize)
        Dim B As New SolidBrush(PenColor)

        ' FontSize is not declared in this method, so these assignments change a shared member.
        ' Zoom below 2 gives 14, zoom from 2 up to 3 gives 12, and anything higher gives 10, so
        ' text shrinks as zoom grows.
        If MapZoom < 2 Then
            FontSize = 14
        ElseIf MapZoom < 3 Then
            FontSize = 12
        Else
            FontSize = 10
        End If
        Dim F = New Font(FF, FontSize, FontStyle.Regular)
        Dim FBold = New Font(FF, FontSize, FontStyle.Bold)

        Dim strGrid, strNorth As String
        Dim intX, intY, intX2, intY2, intFineX, intFineY, intFineX2, intFineY2 As Integer
        ' Loop upper bounds. With north 42 and south 33, intNorth is 8, so rows 0..8 (nine rows)
        ' are visited.
        Dim intNorth As Short = TheaterTable(intTheaterRow).north - TheaterTable(intTheaterRow).south - 1
        Dim intEast As Short = TheaterTable(intTheaterRow).east - TheaterTable(intTheaterRow).west - 1

        ' Draw Vertical Lines
        For counter As Integer = 0 To intNorth
            ' The label is the whole degree of this row, for example south 33 plus counter 2 gives
            ' "35°".
            strNorth = TheaterTable(intTheaterRow).south + counter & "°"

            ' In VB, comparing a String to Nothing with = is also True for "". So the first empty
            ' row ends all row processing, just as an empty cell ends the current row below.
            If Grid(counter, 0) = Nothing Then Exit For

            For counter2 As Integer = 0 To intEast

                strGrid = Grid(counter, counter2)
                If strGrid = "" Then Exit For

                ' objC turns the grid string into feet east and north. These are divided by
                ' FeetPerPixel, and north is flipped against CampH. For example, east 300000 ft at
                ' 500 ft/px gives x 600. With CampH 1000000, north 400000 gives y 1200.
                intX = objC.GetEastFeet(strGrid)
                intY = objC.GetNorthFeet(strGrid)
                intX = intX / FeetPerPixel
                intY = (CampH - intY) / FeetPerPixel

                ' This reads the next column, so for counter2 = intEast, Grid must also hold
                ' column intEast+1. Each pass joins two neighbouring points in the same row.
                strGrid = Grid(counter, counter2 + 1)
                intX2 = objC.GetEastFeet(strGrid)
                intY2 = objC.GetNorthFeet(strGrid)
                intX2 = intX2 / FeetPerPixel
                intY2 = (CampH - intY2) / FeetPerPixel

                'draw the line
                MapGraphics.DrawLine(PenMarker, intX, intY, intX2, intY2)

                ' Row labels are drawn only at the first and last segment. They go 5 px from the
                ' left edge, and F.Height + 5 px in from picMapW on the right, with font height
                ' standing in for text width.
                If chbNumbers.Checked = True Then
                    ' first coordinate numbers
                    If counter2 = 0 Then MapGraphics.DrawString(strNorth, F, B, 5, intY)
                    ' last coordinate numbers
                    If counter2 = intEast Then MapGraphics.DrawString(strNorth, F, B, picMapW - F.Height - 5, intY)
                End If

                ' Five short vertical ticks split the segment's x span into sixths. All sit on
                ' intY2, the end point's y, not on an interpolated y. The middle tick is ±5 px,
                ' the others ±3 px. For intX 100 and intX2 220 the ticks fall at 120, 140, 160,
                ' 180 and 200.
                If chbFineGrid.Checked = True Then
                    ' 1
                    intFineX = ((intX2 - intX) / 6) + intX
                    intFineY = intY2
                    intFineX2 = ((intX2 - intX) / 6) + intX
                    intFineY2 = intY2
                    MapGraphics.DrawLine(PenFineMarker, intFineX, intFineY - 3, intFineX2, intFineY2 + 3)
                    ' 2
                    intFineX = ((intX2 - intX) / 6 * 2) + intX
                    intFineY = intY2
                    intFineX2 = ((intX2 - intX) / 6 * 2) + intX
                    intFineY2 = intY2
                    MapGraphics.DrawLine(PenFineMarker, intFineX, intFineY - 3, intFineX2, intFineY2 + 3)
                    ' 3
                    intFineX = ((intX2 - intX) / 2) + intX
                    intFineY = intY2
                    intFineX2 = ((intX2 - intX) / 2) + intX
                    intFineY2 = intY2
                    MapGraphics.DrawLine(PenFineMarker, intFineX, intFineY - 5, intFineX2, intFineY2 + 5)
                    ' 4
                    intFineX = ((intX2 - intX) / 6 * 4) + intX
                    intFineY = intY2
                    intFineX2 = ((intX2 - intX) / 6 * 4) + intX
                    intFineY2 = intY2
                    MapGraphics.DrawLine(PenFineMarker, intFineX, intFineY - 3, intFineX2, intFineY2 + 3)
                    ' 5
                    intFineX = ((intX2 - intX) / 6 * 5) + intX
                    intFineY = intY2
                    intFineX2 = ((intX2 - intX) / 6 * 5) + intX
                    intFineY2 = intY2
                    MapGraphics.DrawLine(PenFineMarker, intFineX, intFineY - 3, intFineX2, intFineY2 + 3)
                End If

            Next
        Next

        ' Draw Horizontal Lines
        For counter As Integer = 1 To intEast
            ' The label is the column's whole degree east of the theater's west edge.
            strNorth = TheaterTable(intTheaterRow).west + counter & "°"
            For counter2 As Integer = 0 To intNorth

                strGrid = Grid(counter2, counter)
                intX = objC.GetEastFeet(strGrid)
                intY = objC.GetNorthFeet(strGrid)
                intX = intX / FeetPerPixel
                intY = (CampH - intY) / FeetPerPixel

                strGrid = Grid(counter2 + 1, counter)
                intX2 = objC.GetEastFeet(strGrid)
                intY2 = objC.GetNorthFeet(strGrid)
                intX2 = intX2 / FeetPerPixel
                intY2 = (CampH - intY2) / FeetPerPixel

                'draw the line
                MapGraphics.DrawLine(PenMarker, intX, intY, intX2, intY2)

                ' The first row's label is placed at picMapW - F.Height - 5 and the last row's at
                ' 5. Rows grow north while pixel y shrinks, so the first label ends up near the
                ' bottom and the last near the top. picMapW is used here as the vertical extent.
                If chbNumbers.Checked = True Then
                    'first coordinate
                    If counter2 = 0 Then MapGraphics.DrawString(strNorth, F, B, intX, picMapW - F.Height - 5)
                    'last coordinate
                    If counter2 = intNorth Then MapGraphics.DrawString(strNorth, F, B, intX, 5)
                End If

                ' Ticks are placed at 1/6 steps along the segment in both x and y, so they follow
                ' slanted grid lines. (intX2 - intX)/3 equals 2/6, and intX2 minus a third equals
                ' 4/6. Each tick is horizontal, ±3 px, with ±5 px at the midpoint.
                If chbFineGrid.Checked = True Then
                    ' 1
                    intFineX = intX + (intX2 - intX) / 6
                    intFineY = ((intY2 - intY) / 6) + intY
                    intFineX2 = intX + (intX2 - intX) / 6
                    intFineY2 = ((intY2 - intY) / 6) + intY
                    MapGraphics.DrawLine(PenFineMarker, intFineX - 3, intFineY, intFineX2 + 3, intFineY2)
                    ' 2
                    intFineX = intX + (intX2 - intX) / 3
                    intFineY = ((intY2 - intY) / 6 * 2) + intY
                    intFineX2 = intX + (intX2 - intX) / 3
                    intFineY2 = ((intY2 - intY) / 6 * 2) + intY
                    MapGraphics.DrawLine(PenFineMarker, intFineX - 3, intFineY, intFineX2 + 3, intFineY2)
                    ' 3
                    intFineX = intX + (intX2 - intX) / 2
                    intFineY = ((intY2 - intY) / 2) + intY
                    intFineX2 = intX + (intX2 - intX) / 2
                    intFineY2 = ((intY2 - intY) / 2) + intY
                    MapGraphics.DrawLine(PenFineMarker, intFineX - 5, intFineY, intFineX2 + 5, intFineY2)
                    ' 4
                    intFineX = intX2 - (intX2 - intX) / 3
                    intFineY = ((intY2 - intY) / 6 * 4) + intY
                    intFineX2 = intX2 - (intX2 - intX) / 3
                    intFineY2 = ((intY2 - intY) / 6 * 4) + intY
                    MapGraphics.DrawLine(PenFineMarker, intFineX - 3, intFineY, intFineX2 + 3, intFineY2)
                    ' 5
                    intFineX = intX2 - (intX2 - intX) / 6
                    intFineY = ((intY2 - intY) / 6 * 5) + intY
                    intFineX2 = intX2 - (intX2 - intX) / 6
                    intFineY2 = ((intY2 - intY) / 6 * 5) + intY
                    MapGraphics.DrawLine(PenFineMarker, intFineX - 3, intFineY, intFineX2 + 3, intFineY2)
                End If
            Next
        Next

        ' Every pen, brush, font and Graphics created here is released. The FontSize member keeps
        ' the value chosen above.
        F.Dispose()
        FBold.Dispose()
        B.Dispose()
        PenMarker.Dispose()
        PenFineMarker.Dispose()
        MapGraphics.Dispose()

        Return Map

    End Function

#End Region

End Class
