' Draws naval unit markers onto a campaign map bitmap, with one function per ship class: cruiser,
' destroyer, frigate, PT boat and carrier. Each function scales the unit's world x/y into pixels
' by the ratio of bitmap width to theater width, and flips y so world y 0 sits on the bitmap's
' bottom edge. It then picks an icon by the owner team's color, falls back to a small two-brush
' square when that icon field is Nothing, and can also write the unit's label in white. All five
' read the shared UnitTable, TeamTable, CampaignTable, classTableEntries and UnitDataEntries
' tables and the form's icon and brush fields, so these must be loaded before any call. Each draws
' into the Map passed in and returns that same object, so calls can be chained over many units.
Imports BMSUtils.F4Utils
Imports BMSUtils.F4Utils.dbFileUtils
Imports BMSUtils.F4Structs

Partial Public Class fclsMain
    Inherits System.Windows.Forms.Form

    ' Graphic Objects

    ' Map Drawing Functions
    Public Function DrawCruiser(ByVal Map As Bitmap, ByVal UnitNr As Integer, ByVal Names As Boolean) As Bitmap

        ' Create Graphic from Image
        Dim Grafics As Graphics = Graphics.FromImage(Map)

        ' Calculate Zoom Factor
        Dim Zoom As Double = Map.Width / CampaignTable(0).TheaterSizeX


        ' Calculate Unit Coordinates
        Dim UnitDrawPosX As Integer = UnitTable(UnitNr).x * Zoom
        ' Zoom comes from widths alone but scales both axes. For example, Map.Width 1024 over
        ' TheaterSizeX 1024000 gives 0.001, so x 512000 becomes column 512. Screen rows grow
        ' downward and world y grows upward, so the scaled y is subtracted from Map.Height: height
        ' 1024 and y 256000 give 1024 - 256 = 768. Double to Integer conversion rounds to nearest
        ' with ties to even, so 512.5 becomes 512 and 513.5 becomes 514.
        Dim UnitDrawPosY As Integer = Map.Height - (UnitTable(UnitNr).y * Zoom)

        ' Get Team
        Dim UnitTeam As Integer = TeamTable(UnitTable(UnitNr).owner).teamColor

        ' Get Class Table Entry
        ' Get Class Data ID
        Dim intClassTableDataTypeID As Integer = UnitTable(UnitNr).entityType - 100
        ' classTableEntries is indexed by entityType minus 100, so entityType 350 reads entry 250.
        ' That entry's dataType then indexes UnitDataEntries for the label. Both lookups run even
        ' when Names is False, so an entityType below 100 or past the table's end throws before
        ' anything is drawn.
        Dim DataID As Integer = classTableEntries(intClassTableDataTypeID).dataType

        ' Grab Brush from Team
        If UnitTeam = 0 Then
            ' Team colors 0 to 7 select the White, Green, Blue, Brown, Orange, Yellow, Red and
            ' Gray icons in that order, paired with BrushTeam0 to BrushTeam7. Any other teamColor
            ' falls through every branch, so no marker is drawn, but the label below still is.
            If IsNothing(IconCruiserWhite) = True Then
                ' When the icon field is Nothing, the marker is a 3x3 BrushTaskforce square
                ' covering columns X to X+2 and rows Y-3 to Y-1, just above the unit's pixel row.
                Grafics.FillRectangle(BrushTaskforce, UnitDrawPosX, UnitDrawPosY - 3, 3, 3)
                ' The 1x1 team dot at (X+1, Y-2) is the center cell of that square. It must be
                ' drawn after the square, or the square would paint over it.
                Grafics.FillRectangle(BrushTeam0, UnitDrawPosX + 1, UnitDrawPosY - 2, 1, 1)
            Else
                ' The icon is scaled to 34x12 with its top-left at (X-16, Y-6), so it spans
                ' columns X-16 to X+17 and rows Y-6 to Y+5. For a unit at (512, 768) that is
                ' 496..529 by 762..773, which puts the unit point near the icon's middle.
                Grafics.DrawImage(IconCruiserWhite, UnitDrawPosX - 16, UnitDrawPosY - 6, 34, 12)
            End If
        ElseIf UnitTeam = 1 Then
            If IsNothing(IconCruiserGreen) = True Then
                Grafics.FillRectangle(BrushTaskforce, UnitDrawPosX, UnitDrawPosY - 3, 3, 3)
                Grafics.FillRectangle(BrushTeam1, UnitDrawPosX + 1, UnitDrawPosY - 2, 1, 1)
            Else
                Grafics.DrawImage(IconCruiserGreen, UnitDrawPosX - 16, UnitDrawPosY - 6, 34, 12)
            End If
        ElseIf UnitTeam = 2 Then
            If IsNothing(IconCruiserBlue) = True Then
                Grafics.FillRectangle(BrushTaskforce, UnitDrawPosX, UnitDrawPosY - 3, 3, 3)
                Grafics.FillRectangle(BrushTeam2, UnitDrawPosX + 1, UnitDrawPosY - 2, 1, 1)
            Else
                Grafics.DrawImage(IconCruiserBlue, UnitDrawPosX - 16, UnitDrawPosY - 6, 34, 12)
            End If
        ElseIf UnitTeam = 3 Then
            If IsNothing(IconCruiserBrown) = True Then
                Grafics.FillRectangle(BrushTaskforce, UnitDrawPosX, UnitDrawPosY - 3, 3, 3)
                Grafics.FillRectangle(BrushTeam3, UnitDrawPosX + 1, UnitDrawPosY - 2, 1, 1)
            Else
                Grafics.DrawImage(IconCruiserBrown, UnitDrawPosX - 16, UnitDrawPosY - 6, 34, 12)
            End If
        ElseIf UnitTeam = 4 Then
            If IsNothing(IconCruiserOrange) = True Then
                Grafics.FillRectangle(BrushTaskforce, UnitDrawPosX, UnitDrawPosY - 3, 3, 3)
                Grafics.FillRectangle(BrushTeam4, UnitDrawPosX + 1, UnitDrawPosY - 2, 1, 1)
            Else
                Grafics.DrawImage(IconCruiserOrange, UnitDrawPosX - 16, UnitDrawPosY - 6, 34, 12)
            End If
        ElseIf UnitTeam = 5 Then
            If IsNothing(IconCruiserYellow) = True Then
                Grafics.FillRectangle(BrushTaskforce, UnitDrawPosX, UnitDrawPosY - 3, 3, 3)
                Grafics.FillRectangle(BrushTeam5, UnitDrawPosX + 1, UnitDrawPosY - 2, 1, 1)
            Else
                Grafics.DrawImage(IconCruiserYellow, UnitDrawPosX - 16, UnitDrawPosY - 6, 34, 12)
            End If
        ElseIf UnitTeam = 6 Then
            If IsNothing(IconCruiserRed) = True Then
                Grafics.FillRectangle(BrushTaskforce, UnitDrawPosX, UnitDrawPosY - 3, 3, 3)
                Grafics.FillRectangle(BrushTeam6, UnitDrawPosX + 1, UnitDrawPosY - 2, 1, 1)
            Else
                Grafics.DrawImage(IconCruiserRed, UnitDrawPosX - 16, UnitDrawPosY - 6, 34, 12)
            End If
        ElseIf UnitTeam = 7 Then
            If IsNothing(IconCruiserGray) = True Then
                Grafics.FillRectangle(BrushTaskforce, UnitDrawPosX, UnitDrawPosY - 3, 3, 3)
                Grafics.FillRectangle(BrushTeam7, UnitDrawPosX + 1, UnitDrawPosY - 2, 1, 1)
            Else
                Grafics.DrawImage(IconCruiserGray, UnitDrawPosX - 16, UnitDrawPosY - 6, 34, 12)
            End If

        End If

        ' Draw Names
        If Names = True Then
            ' The label joins the Integer name_id (turned into text by &), whatever L.GetNumExt
            ' returns for that same number, a space, and L.FixName applied to the class data name
            ' reached through DataID.
            Dim UnitName As String = UnitTable(UnitNr).name_id & L.GetNumExt(UnitTable(UnitNr).name_id) & " " & L.FixName(UnitDataEntries(DataID).Name)

            Dim DrawFontSize As Integer = 10
            ' A new Font is built on every call from Me.FF at size 10 regular. Size 10 is in
            ' points, the constructor's default unit, so label size does not follow Zoom.
            Dim UnitNameFont As Font = New Font(Me.FF, DrawFontSize, FontStyle.Regular)
            ' Text is drawn after the marker so it lies on top. Its top-left is the unit point
            ' itself, so it starts at the icon's center and runs right and down. Brushes.White is
            ' a shared system brush, so it is not disposed here.
            Grafics.DrawString(UnitName, UnitNameFont, System.Drawing.Brushes.White, UnitDrawPosX, UnitDrawPosY)
            ' The per-call font is released at once, so repeated redraws do not pile up font
            ' handles.
            UnitNameFont.Dispose()
        End If

        ' Disposing the Graphics loses nothing, because the drawing already lives in Map's pixels.
        Grafics.Dispose()

        ' Returns the same Bitmap instance that was passed in, changed in place, not a copy.
        Return Map
    End Function

    ''' <summary>
    ''' Follows the same steps and pixel geometry as DrawCruiser, using the IconDestroyer fields
    ''' instead. A layout change made in one of the five ship functions has to be repeated in the
    ''' others, or ship markers will differ.
    ''' </summary>
    Public Function DrawDestroyer(ByVal Map As Bitmap, ByVal UnitNr As Integer, ByVal Names As Boolean) As Bitmap

        ' Create Graphic from Image
        Dim Grafics As Graphics = Graphics.FromImage(Map)

        ' Calculate Zoom Factor
        Dim Zoom As Double = Map.Width / CampaignTable(0).TheaterSizeX


        ' Calculate Unit Coordinates
        Dim UnitDrawPosX As Integer = UnitTable(UnitNr).x * Zoom
        ' Map.Height 768, Zoom 0.0005 and y 1000000 give a scaled 500, so the row is 268. A y
        ' above Height/Zoom (1536000 here) gives a negative row, and the marker is clipped off the
        ' top edge.
        Dim UnitDrawPosY As Integer = Map.Height - (UnitTable(UnitNr).y * Zoom)

        ' Get Team
        Dim UnitTeam As Integer = TeamTable(UnitTable(UnitNr).owner).teamColor

        ' Get Class Table Entry
        ' Get Class Data ID
        Dim intClassTableDataTypeID As Integer = UnitTable(UnitNr).entityType - 100
        ' An owner outside TeamTable's range throws at the team lookup above, before either the
        ' icon or the fallback square is drawn.
        Dim DataID As Integer = classTableEntries(intClassTableDataTypeID).dataType

        ' Grab Brush from Team
        If UnitTeam = 0 Then
            ' Unlike the icon, the fallback square is not centered on the unit point: it lies
            ' wholly above row Y and starts at column X.
            If IsNothing(IconDestroyerWhite) = True Then
                Grafics.FillRectangle(BrushTaskforce, UnitDrawPosX, UnitDrawPosY - 3, 3, 3)
                Grafics.FillRectangle(BrushTeam0, UnitDrawPosX + 1, UnitDrawPosY - 2, 1, 1)
            Else
                ' The fixed 34x12 destination size sets the icon's on-screen size whatever the
                ' source image's size and whatever Zoom is, so markers look the same at every map
                ' scale.
                Grafics.DrawImage(IconDestroyerWhite, UnitDrawPosX - 16, UnitDrawPosY - 6, 34, 12)
            End If
        ElseIf UnitTeam = 1 Then
            If IsNothing(IconDestroyerGreen) = True Then
                Grafics.FillRectangle(BrushTaskforce, UnitDrawPosX, UnitDrawPosY - 3, 3, 3)
                Grafics.FillRectangle(BrushTeam1, UnitDrawPosX + 1, UnitDrawPosY - 2, 1, 1)
            Else
                Grafics.DrawImage(IconDestroyerGreen, UnitDrawPosX - 16, UnitDrawPosY - 6, 34, 12)
            End If
        ElseIf UnitTeam = 2 Then
            If IsNothing(IconDestroyerBlue) = True Then
                Grafics.FillRectangle(BrushTaskforce, UnitDrawPosX, UnitDrawPosY - 3, 3, 3)
                Grafics.FillRectangle(BrushTeam2, UnitDrawPosX + 1, UnitDrawPosY - 2, 1, 1)
            Else
                Grafics.DrawImage(IconDestroyerBlue, UnitDrawPosX - 16, UnitDrawPosY - 6, 34, 12)
            End If
        ElseIf UnitTeam = 3 Then
            If IsNothing(IconDestroyerBrown) = True Then
                Grafics.FillRectangle(BrushTaskforce, UnitDrawPosX, UnitDrawPosY - 3, 3, 3)
                Grafics.FillRectangle(BrushTeam3, UnitDrawPosX + 1, UnitDrawPosY - 2, 1, 1)
            Else
                Grafics.DrawImage(IconDestroyerBrown, UnitDrawPosX - 16, UnitDrawPosY - 6, 34, 12)
            End If
        ElseIf UnitTeam = 4 Then
            If IsNothing(IconDestroyerOrange) = True Then
                Grafics.FillRectangle(BrushTaskforce, UnitDrawPosX, UnitDrawPosY - 3, 3, 3)
                Grafics.FillRectangle(BrushTeam4, UnitDrawPosX + 1, UnitDrawPosY - 2, 1, 1)
            Else
                Grafics.DrawImage(IconDestroyerOrange, UnitDrawPosX - 16, UnitDrawPosY - 6, 34, 12)
            End If
        ElseIf UnitTeam = 5 Then
            If IsNothing(IconDestroyerYellow) = True Then
                Grafics.FillRectangle(BrushTaskforce, UnitDrawPosX, UnitDrawPosY - 3, 3, 3)
                Grafics.FillRectangle(BrushTeam5, UnitDrawPosX + 1, UnitDrawPosY - 2, 1, 1)
            Else
                Grafics.DrawImage(IconDestroyerYellow, UnitDrawPosX - 16, UnitDrawPosY - 6, 34, 12)
            End If
        ElseIf UnitTeam = 6 Then
            If IsNothing(IconDestroyerRed) = True Then
                Grafics.FillRectangle(BrushTaskforce, UnitDrawPosX, UnitDrawPosY - 3, 3, 3)
                Grafics.FillRectangle(BrushTeam6, UnitDrawPosX + 1, UnitDrawPosY - 2, 1, 1)
            Else
                Grafics.DrawImage(IconDestroyerRed, UnitDrawPosX - 16, UnitDrawPosY - 6, 34, 12)
            End If
        ElseIf UnitTeam = 7 Then
            If IsNothing(IconDestroyerGray) = True Then
                Grafics.FillRectangle(BrushTaskforce, UnitDrawPosX, UnitDrawPosY - 3, 3, 3)
                Grafics.FillRectangle(BrushTeam7, UnitDrawPosX + 1, UnitDrawPosY - 2, 1, 1)
            Else
                Grafics.DrawImage(IconDestroyerGray, UnitDrawPosX - 16, UnitDrawPosY - 6, 34, 12)
            End If

        End If

        ' Draw Names
        If Names = True Then
            ' The label text is rebuilt on each call, because UnitTable entries may change between
            ' redraws. Nothing here caches it.
            Dim UnitName As String = UnitTable(UnitNr).name_id & L.GetNumExt(UnitTable(UnitNr).name_id) & " " & L.FixName(UnitDataEntries(DataID).Name)

            Dim DrawFontSize As Integer = 10
            ' Me.FF is read on every call, so changing it takes effect on the next redraw without
            ' other changes.
            Dim UnitNameFont As Font = New Font(Me.FF, DrawFontSize, FontStyle.Regular)
            Grafics.DrawString(UnitName, UnitNameFont, System.Drawing.Brushes.White, UnitDrawPosX, UnitDrawPosY)
            UnitNameFont.Dispose()
        End If

        ' If an exception is raised earlier, for example by an out-of-range lookup, this line is
        ' not reached.
        Grafics.Dispose()

        ' The caller still owns Map and is responsible for disposing it.
        Return Map
    End Function

    ''' <summary>
    ''' This is the frigate variant, with the same coordinate, team and label logic as the other
    ''' ship functions and the IconFrigate fields as its icon set.
    ''' </summary>
    Public Function DrawFrigate(ByVal Map As Bitmap, ByVal UnitNr As Integer, ByVal Names As Boolean) As Bitmap

        ' Create Graphic from Image
        Dim Grafics As Graphics = Graphics.FromImage(Map)

        ' Calculate Zoom Factor
        Dim Zoom As Double = Map.Width / CampaignTable(0).TheaterSizeX


        ' Calculate Unit Coordinates
        Dim UnitDrawPosX As Integer = UnitTable(UnitNr).x * Zoom
        ' World (0, 0) maps to pixel (0, Map.Height), the bottom-left corner. A unit at x equal to
        ' TheaterSizeX maps to column Map.Width, one past the right edge.
        Dim UnitDrawPosY As Integer = Map.Height - (UnitTable(UnitNr).y * Zoom)

        ' Get Team
        Dim UnitTeam As Integer = TeamTable(UnitTable(UnitNr).owner).teamColor

        ' Get Class Table Entry
        ' Get Class Data ID
        Dim intClassTableDataTypeID As Integer = UnitTable(UnitNr).entityType - 100
        ' The DataID lookup happens here whether or not a label will be drawn, so class table
        ' contents matter even for marker-only maps.
        Dim DataID As Integer = classTableEntries(intClassTableDataTypeID).dataType

        ' Grab Brush from Team
        If UnitTeam = 0 Then
            ' Each branch tests its own icon field. If only the Red frigate icon is Nothing, team
            ' 6 gets the fallback square while the other teams still get images.
            If IsNothing(IconFrigateWhite) = True Then
                Grafics.FillRectangle(BrushTaskforce, UnitDrawPosX, UnitDrawPosY - 3, 3, 3)
                Grafics.FillRectangle(BrushTeam0, UnitDrawPosX + 1, UnitDrawPosY - 2, 1, 1)
            Else
                Grafics.DrawImage(IconFrigateWhite, UnitDrawPosX - 16, UnitDrawPosY - 6, 34, 12)
            End If
        ElseIf UnitTeam = 1 Then
            If IsNothing(IconFrigateGreen) = True Then
                Grafics.FillRectangle(BrushTaskforce, UnitDrawPosX, UnitDrawPosY - 3, 3, 3)
                Grafics.FillRectangle(BrushTeam1, UnitDrawPosX + 1, UnitDrawPosY - 2, 1, 1)
            Else
                Grafics.DrawImage(IconFrigateGreen, UnitDrawPosX - 16, UnitDrawPosY - 6, 34, 12)
            End If
        ElseIf UnitTeam = 2 Then
            If IsNothing(IconFrigateBlue) = True Then
                Grafics.FillRectangle(BrushTaskforce, UnitDrawPosX, UnitDrawPosY - 3, 3, 3)
                Grafics.FillRectangle(BrushTeam2, UnitDrawPosX + 1, UnitDrawPosY - 2, 1, 1)
            Else
                Grafics.DrawImage(IconFrigateBlue, UnitDrawPosX - 16, UnitDrawPosY - 6, 34, 12)
            End If
        ElseIf UnitTeam = 3 Then
            If IsNothing(IconFrigateBrown) = True Then
                Grafics.FillRectangle(BrushTaskforce, UnitDrawPosX, UnitDrawPosY - 3, 3, 3)
                Grafics.FillRectangle(BrushTeam3, UnitDrawPosX + 1, UnitDrawPosY - 2, 1, 1)
            Else
                Grafics.DrawImage(IconFrigateBrown, UnitDrawPosX - 16, UnitDrawPosY - 6, 34, 12)
            End If
        ElseIf UnitTeam = 4 Then
            If IsNothing(IconFrigateOrange) = True Then
                Grafics.FillRectangle(BrushTaskforce, UnitDrawPosX, UnitDrawPosY - 3, 3, 3)
                Grafics.FillRectangle(BrushTeam4, UnitDrawPosX + 1, UnitDrawPosY - 2, 1, 1)
            Else
                Grafics.DrawImage(IconFrigateOrange, UnitDrawPosX - 16, UnitDrawPosY - 6, 34, 12)
            End If
        ElseIf UnitTeam = 5 Then
            If IsNothing(IconFrigateYellow) = True Then
                Grafics.FillRectangle(BrushTaskforce, UnitDrawPosX, UnitDrawPosY - 3, 3, 3)
                Grafics.FillRectangle(BrushTeam5, UnitDrawPosX + 1, UnitDrawPosY - 2, 1, 1)
            Else
                Grafics.DrawImage(IconFrigateYellow, UnitDrawPosX - 16, UnitDrawPosY - 6, 34, 12)
            End If
        ElseIf UnitTeam = 6 Then
            If IsNothing(IconFrigateRed) = True Then
                Grafics.FillRectangle(BrushTaskforce, UnitDrawPosX, UnitDrawPosY - 3, 3, 3)
                Grafics.FillRectangle(BrushTeam6, UnitDrawPosX + 1, UnitDrawPosY - 2, 1, 1)
            Else
                Grafics.DrawImage(IconFrigateRed, UnitDrawPosX - 16, UnitDrawPosY - 6, 34, 12)
            End If
        ElseIf UnitTeam = 7 Then
            If IsNothing(IconFrigateGray) = True Then
                Grafics.FillRectangle(BrushTaskforce, UnitDrawPosX, UnitDrawPosY - 3, 3, 3)
                Grafics.FillRectangle(BrushTeam7, UnitDrawPosX + 1, UnitDrawPosY - 2, 1, 1)
            Else
                Grafics.DrawImage(IconFrigateGray, UnitDrawPosX - 16, UnitDrawPosY - 6, 34, 12)
            End If

        End If

        ' Draw Names
        If Names = True Then
            ' The UnitDataEntries name is passed through L.FixName before display, so the raw
            ' class name is not shown as stored.
            Dim UnitName As String = UnitTable(UnitNr).name_id & L.GetNumExt(UnitTable(UnitNr).name_id) & " " & L.FixName(UnitDataEntries(DataID).Name)

            Dim DrawFontSize As Integer = 10
            Dim UnitNameFont As Font = New Font(Me.FF, DrawFontSize, FontStyle.Regular)
            ' The label is not clipped or offset near the edges; a unit near the right border has
            ' its text cut off by the bitmap bounds.
            Grafics.DrawString(UnitName, UnitNameFont, System.Drawing.Brushes.White, UnitDrawPosX, UnitDrawPosY)
            UnitNameFont.Dispose()
        End If

        ' Freeing the Graphics here keeps Map free to be opened again by the next Draw call for
        ' another unit.
        Grafics.Dispose()

        Return Map
    End Function

    ''' <summary>
    ''' This is the PT boat variant of the shared ship-drawing steps. Graphics.FromImage throws for
    ''' bitmaps with an indexed pixel format, so Map must use a non-indexed format.
    ''' </summary>
    Public Function DrawPtBoat(ByVal Map As Bitmap, ByVal UnitNr As Integer, ByVal Names As Boolean) As Bitmap

        ' Create Graphic from Image
        Dim Grafics As Graphics = Graphics.FromImage(Map)

        ' Calculate Zoom Factor
        Dim Zoom As Double = Map.Width / CampaignTable(0).TheaterSizeX


        ' Calculate Unit Coordinates
        Dim UnitDrawPosX As Integer = UnitTable(UnitNr).x * Zoom
        ' Both coordinates are Integer, so sub-pixel positions snap to whole pixels. Two boats 400
        ' world units apart at Zoom 0.001 (0.4 pixels) can land on the same pixel and overlap.
        Dim UnitDrawPosY As Integer = Map.Height - (UnitTable(UnitNr).y * Zoom)

        ' Get Team
        Dim UnitTeam As Integer = TeamTable(UnitTable(UnitNr).owner).teamColor

        ' Get Class Table Entry
        ' Get Class Data ID
        Dim intClassTableDataTypeID As Integer = UnitTable(UnitNr).entityType - 100
        ' The constant 100 offset ties this lookup to how entityType values are numbered relative
        ' to classTableEntries. Changing either table's layout means changing all five functions.
        Dim DataID As Integer = classTableEntries(intClassTableDataTypeID).dataType

        ' Grab Brush from Team
        If UnitTeam = 0 Then
            ' The team color is taken from TeamTable by the unit's owner, not stored on the unit.
            ' Changing a team's teamColor recolors all of that team's boats on the next draw.
            If IsNothing(IconPtBoatWhite) = True Then
                Grafics.FillRectangle(BrushTaskforce, UnitDrawPosX, UnitDrawPosY - 3, 3, 3)
                Grafics.FillRectangle(BrushTeam0, UnitDrawPosX + 1, UnitDrawPosY - 2, 1, 1)
            Else
                Grafics.DrawImage(IconPtBoatWhite, UnitDrawPosX - 16, UnitDrawPosY - 6, 34, 12)
            End If
        ElseIf UnitTeam = 1 Then
            If IsNothing(IconPtBoatGreen) = True Then
                Grafics.FillRectangle(BrushTaskforce, UnitDrawPosX, UnitDrawPosY - 3, 3, 3)
                Grafics.FillRectangle(BrushTeam1, UnitDrawPosX + 1, UnitDrawPosY - 2, 1, 1)
            Else
                Grafics.DrawImage(IconPtBoatGreen, UnitDrawPosX - 16, UnitDrawPosY - 6, 34, 12)
            End If
        ElseIf UnitTeam = 2 Then
            If IsNothing(IconPtBoatBlue) = True Then
                Grafics.FillRectangle(BrushTaskforce, UnitDrawPosX, UnitDrawPosY - 3, 3, 3)
                Grafics.FillRectangle(BrushTeam2, UnitDrawPosX + 1, UnitDrawPosY - 2, 1, 1)
            Else
                Grafics.DrawImage(IconPtBoatBlue, UnitDrawPosX - 16, UnitDrawPosY - 6, 34, 12)
            End If
        ElseIf UnitTeam = 3 Then
            If IsNothing(IconPtBoatBrown) = True Then
                Grafics.FillRectangle(BrushTaskforce, UnitDrawPosX, UnitDrawPosY - 3, 3, 3)
                Grafics.FillRectangle(BrushTeam3, UnitDrawPosX + 1, UnitDrawPosY - 2, 1, 1)
            Else
                Grafics.DrawImage(IconPtBoatBrown, UnitDrawPosX - 16, UnitDrawPosY - 6, 34, 12)
            End If
        ElseIf UnitTeam = 4 Then
            If IsNothing(IconPtBoatOrange) = True Then
                Grafics.FillRectangle(BrushTaskforce, UnitDrawPosX, UnitDrawPosY - 3, 3, 3)
                Grafics.FillRectangle(BrushTeam4, UnitDrawPosX + 1, UnitDrawPosY - 2, 1, 1)
            Else
                Grafics.DrawImage(IconPtBoatOrange, UnitDrawPosX - 16, UnitDrawPosY - 6, 34, 12)
            End If
        ElseIf UnitTeam = 5 Then
            If IsNothing(IconPtBoatYellow) = True Then
                Grafics.FillRectangle(BrushTaskforce, UnitDrawPosX, UnitDrawPosY - 3, 3, 3)
                Grafics.FillRectangle(BrushTeam5, UnitDrawPosX + 1, UnitDrawPosY - 2, 1, 1)
            Else
                Grafics.DrawImage(IconPtBoatYellow, UnitDrawPosX - 16, UnitDrawPosY - 6, 34, 12)
            End If
        ElseIf UnitTeam = 6 Then
            If IsNothing(IconPtBoatRed) = True Then
                Grafics.FillRectangle(BrushTaskforce, UnitDrawPosX, UnitDrawPosY - 3, 3, 3)
                Grafics.FillRectangle(BrushTeam6, UnitDrawPosX + 1, UnitDrawPosY - 2, 1, 1)
            Else
                Grafics.DrawImage(IconPtBoatRed, UnitDrawPosX - 16, UnitDrawPosY - 6, 34, 12)
            End If
        ElseIf UnitTeam = 7 Then
            If IsNothing(IconPtBoatGray) = True Then
                Grafics.FillRectangle(BrushTaskforce, UnitDrawPosX, UnitDrawPosY - 3, 3, 3)
                Grafics.FillRectangle(BrushTeam7, UnitDrawPosX + 1, UnitDrawPosY - 2, 1, 1)
            Else
                Grafics.DrawImage(IconPtBoatGray, UnitDrawPosX - 16, UnitDrawPosY - 6, 34, 12)
            End If

        End If

        ' Draw Names
        If Names = True Then
            ' Only the label needs DataID and UnitDataEntries. The marker itself depends only on
            ' position and team.
            Dim UnitName As String = UnitTable(UnitNr).name_id & L.GetNumExt(UnitTable(UnitNr).name_id) & " " & L.FixName(UnitDataEntries(DataID).Name)

            Dim DrawFontSize As Integer = 10
            Dim UnitNameFont As Font = New Font(Me.FF, DrawFontSize, FontStyle.Regular)
            Grafics.DrawString(UnitName, UnitNameFont, System.Drawing.Brushes.White, UnitDrawPosX, UnitDrawPosY)
            UnitNameFont.Dispose()
        End If

        ' The drawing is complete and committed to Map before the Graphics is released.
        Grafics.Dispose()

        Return Map
    End Function

    ''' <summary>
    ''' This is the carrier variant. Its icons are drawn at the same 34x12 size as the smaller ship
    ''' classes, so class is told apart by icon artwork, not size.
    ''' </summary>
    Public Function DrawCarrier(ByVal Map As Bitmap, ByVal UnitNr As Integer, ByVal Names As Boolean) As Bitmap

        ' Create Graphic from Image
        Dim Grafics As Graphics = Graphics.FromImage(Map)

        ' Calculate Zoom Factor
        Dim Zoom As Double = Map.Width / CampaignTable(0).TheaterSizeX


        ' Calculate Unit Coordinates
        Dim UnitDrawPosX As Integer = UnitTable(UnitNr).x * Zoom
        ' As in the other variants, x is not flipped; only y is mirrored against Map.Height.
        Dim UnitDrawPosY As Integer = Map.Height - (UnitTable(UnitNr).y * Zoom)

        ' Get Team
        Dim UnitTeam As Integer = TeamTable(UnitTable(UnitNr).owner).teamColor

        ' Get Class Table Entry
        ' Get Class Data ID
        Dim intClassTableDataTypeID As Integer = UnitTable(UnitNr).entityType - 100
        ' Because this index math is repeated, a carrier whose entityType maps past
        ' classTableEntries fails here just as any other ship would.
        Dim DataID As Integer = classTableEntries(intClassTableDataTypeID).dataType

        ' Grab Brush from Team
        If UnitTeam = 0 Then
            ' Team 0 uses the white icon set and BrushTeam0. When IconCarrierWhite is Nothing, the
            ' white team's carriers show as the small fallback square.
            If IsNothing(IconCarrierWhite) = True Then
                Grafics.FillRectangle(BrushTaskforce, UnitDrawPosX, UnitDrawPosY - 3, 3, 3)
                Grafics.FillRectangle(BrushTeam0, UnitDrawPosX + 1, UnitDrawPosY - 2, 1, 1)
            Else
                Grafics.DrawImage(IconCarrierWhite, UnitDrawPosX - 16, UnitDrawPosY - 6, 34, 12)
            End If
        ElseIf UnitTeam = 1 Then
            If IsNothing(IconCarrierGreen) = True Then
                Grafics.FillRectangle(BrushTaskforce, UnitDrawPosX, UnitDrawPosY - 3, 3, 3)
                Grafics.FillRectangle(BrushTeam1, UnitDrawPosX + 1, UnitDrawPosY - 2, 1, 1)
            Else
                Grafics.DrawImage(IconCarrierGreen, UnitDrawPosX - 16, UnitDrawPosY - 6, 34, 12)
            End If
        ElseIf UnitTeam = 2 Then
            If IsNothing(IconCarrierBlue) = True Then
                Grafics.FillRectangle(BrushTaskforce, UnitDrawPosX, UnitDrawPosY - 3, 3, 3)
                Grafics.FillRectangle(BrushTeam2, UnitDrawPosX + 1, UnitDrawPosY - 2, 1, 1)
            Else
                Grafics.DrawImage(IconCarrierBlue, UnitDrawPosX - 16, UnitDrawPosY - 6, 34, 12)
            End If
        ElseIf UnitTeam = 3 Then
            If IsNothing(IconCarrierBrown) = True Then
                Grafics.FillRectangle(BrushTaskforce, UnitDrawPosX, UnitDrawPosY - 3, 3, 3)
                Grafics.FillRectangle(BrushTeam3, UnitDrawPosX + 1, UnitDrawPosY - 2, 1, 1)
            Else
                Grafics.DrawImage(IconCarrierBrown, UnitDrawPosX - 16, UnitDrawPosY - 6, 34, 12)
            End If
        ElseIf UnitTeam = 4 Then
            If IsNothing(IconCarrierOrange) = True Then
                Grafics.FillRectangle(BrushTaskforce, UnitDrawPosX, UnitDrawPosY - 3, 3, 3)
                Grafics.FillRectangle(BrushTeam4, UnitDrawPosX + 1, UnitDrawPosY - 2, 1, 1)
            Else
                Grafics.DrawImage(IconCarrierOrange, UnitDrawPosX - 16, UnitDrawPosY - 6, 34, 12)
            End If
        ElseIf UnitTeam = 5 Then
            If IsNothing(IconCarrierYellow) = True Then
                Grafics.FillRectangle(BrushTaskforce, UnitDrawPosX, UnitDrawPosY - 3, 3, 3)
                Grafics.FillRectangle(BrushTeam5, UnitDrawPosX + 1, UnitDrawPosY - 2, 1, 1)
            Else
                Grafics.DrawImage(IconCarrierYellow, UnitDrawPosX - 16, UnitDrawPosY - 6, 34, 12)
            End If
        ElseIf UnitTeam = 6 Then
            If IsNothing(IconCarrierRed) = True Then
                Grafics.FillRectangle(BrushTaskforce, UnitDrawPosX, UnitDrawPosY - 3, 3, 3)
                Grafics.FillRectangle(BrushTeam6, UnitDrawPosX + 1, UnitDrawPosY - 2, 1, 1)
            Else
                Grafics.DrawImage(IconCarrierRed, UnitDrawPosX - 16, UnitDrawPosY - 6, 34, 12)
            End If
        ElseIf UnitTeam = 7 Then
            ' Team 7 is the last color handled. A team color of 8 or more, or a negative one,
            ' leaves the carrier with no marker.
            If IsNothing(IconCarrierGray) = True Then
                Grafics.FillRectangle(BrushTaskforce, UnitDrawPosX, UnitDrawPosY - 3, 3, 3)
                Grafics.FillRectangle(BrushTeam7, UnitDrawPosX + 1, UnitDrawPosY - 2, 1, 1)
            Else
                Grafics.DrawImage(IconCarrierGray, UnitDrawPosX - 16, UnitDrawPosY - 6, 34, 12)
            End If

        End If

        ' Draw Names
        If Names = True Then
            ' For a carrier with no icon and an unknown team color, this label is the only visible
            ' trace of the unit on the map.
            Dim UnitName As String = UnitTable(UnitNr).name_id & L.GetNumExt(UnitTable(UnitNr).name_id) & " " & L.FixName(UnitDataEntries(DataID).Name)

            Dim DrawFontSize As Integer = 10
            Dim UnitNameFont As Font = New Font(Me.FF, DrawFontSize, FontStyle.Regular)
            Grafics.DrawString(UnitName, UnitNameFont, System.Drawing.Brushes.White, UnitDrawPosX, UnitDrawPosY)
            UnitNameFont.Dispose()
        End If

        Grafics.Dispose()

        ' The returned Map can go straight into the next Draw call, so a whole fleet can be
        ' layered onto one bitmap.
        Return Map
    End Function

End Class
