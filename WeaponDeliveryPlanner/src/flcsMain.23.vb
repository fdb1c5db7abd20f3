' Draws single ground units onto a theater map bitmap, with one method per icon set: Infantry,
' MechInfantry, Missile, MultiRocket and SpArt. Every method follows the same path. It converts
' the unit's theater position to pixels using a scale taken from the bitmap width. It then picks
' an icon by the owning team's colour index, and falls back to a small two-colour square when that
' icon is not loaded. It can also write a white text label from the unit's name number and
' unit-data name. Each method paints directly onto the passed bitmap and returns that same
' instance, so many units can be drawn one after another onto one map.
Partial Public Class flcsMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' UnitNr indexes UnitTable, the unit's owner must index TeamTable, and its entityType minus
    ''' 100 must index classTableEntries; otherwise the lookups below throw before anything is
    ''' drawn. Names only controls the text label, and the marker is drawn either way.
    ''' </summary>
    Public Function DrawInfantry(ByVal Map As Bitmap, ByVal UnitNr As Integer, ByVal Names As Boolean) As Bitmap
        ' Graphics.FromImage rejects bitmaps with an indexed pixel format, so Map must use a
        ' non-indexed format.
        Dim g As Graphics = Graphics.FromImage(Map)
        ' Pixels per theater unit, derived from the width only and reused for the vertical axis.
        ' For example, an 800-pixel-wide map over a theater 1600 wide gives 0.5. VB's / operator
        ' returns a Double even for integer operands, so the fraction is kept.
        Dim Scale As Double = Map.Width / CampaignTable(0).TheaterSizeX

        ' Assigning the Double product to an Integer rounds to the nearest pixel, with halves
        ' going to the even neighbour. A theater x of 301 at scale 0.5 gives 150.5, which becomes
        ' 150.
        Dim x As Integer = UnitTable(UnitNr).x * Scale
        ' The y axis is flipped because bitmap rows grow downward. At scale 0.5 on an
        ' 800-pixel-high map, a unit at theater y 500 lands on row 800 - 250 = 550.
        Dim y As Integer = Map.Height - UnitTable(UnitNr).y * Scale
        ' The team's teamColor, not the owner number itself, selects the colour. Only values 0 to
        ' 7 are handled below, and any other value leaves the unit with no marker at all.
        Dim Team As Integer = TeamTable(UnitTable(UnitNr).owner).teamColor
        ' Class entries are addressed with a fixed offset of 100, so entityType 105 reads
        ' classTableEntries(5), while a value under 100 gives a negative index and throws.
        Dim i As Integer = UnitTable(UnitNr).entityType - 100
        ' Kind is used only to look up the label name in UnitDataEntries.
        Dim Kind As Integer = classTableEntries(i).dataType

        ' Each branch prefers its loaded icon. If that icon field is Nothing, a drawn fallback is
        ' used instead so the unit still appears.
        If Team = 0 Then
            If IsNothing(IconInfantryWhite) Then
                ' The fallback square covers columns x to x+2 and rows y-3 to y-1, so it sits just
                ' above and to the right of the unit point rather than centred on it.
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                ' Painted after the square so the team-coloured centre pixel at (x+1, y-2) is not
                ' covered by it.
                g.FillRectangle(BrushTeam0, x + 1, y - 2, 1, 1)
            Else
                ' Drawing at 23 by 16 pixels with offsets of 11 and 8 centres the icon on the unit
                ' point, spanning columns x-11 to x+11 and rows y-8 to y+7.
                g.DrawImage(IconInfantryWhite, x - 11, y - 8, 23, 16)
            End If
        ElseIf Team = 1 Then
            If IsNothing(IconInfantryGreen) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam1, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconInfantryGreen, x - 11, y - 8, 23, 16)
            End If
        ElseIf Team = 2 Then
            If IsNothing(IconInfantryBlue) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam2, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconInfantryBlue, x - 11, y - 8, 23, 16)
            End If
        ElseIf Team = 3 Then
            If IsNothing(IconInfantryBrown) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam3, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconInfantryBrown, x - 11, y - 8, 23, 16)
            End If
        ElseIf Team = 4 Then
            If IsNothing(IconInfantryOrange) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam4, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconInfantryOrange, x - 11, y - 8, 23, 16)
            End If
        ElseIf Team = 5 Then
            If IsNothing(IconInfantryYellow) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam5, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconInfantryYellow, x - 11, y - 8, 23, 16)
            End If
        ElseIf Team = 6 Then
            If IsNothing(IconInfantryRed) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam6, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconInfantryRed, x - 11, y - 8, 23, 16)
            End If
        ElseIf Team = 7 Then
            If IsNothing(IconInfantryGray) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam7, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconInfantryGray, x - 11, y - 8, 23, 16)
            End If
        End If

        ' The label's top-left corner is the unit point itself. It therefore overlaps the
        ' lower-right quarter of a full icon, but starts just below a fallback square.
        If Names Then
            ' The text is the name_id number, then the string L.GetNumExt returns for that number,
            ' a space, and the unit-data name passed through L.FixName.
            Dim s As String = CStr(UnitTable(UnitNr).name_id) & L.GetNumExt(UnitTable(UnitNr).name_id) & " " & L.FixName(UnitDataEntries(Kind).Name)
            Dim ze As Integer = 10
            ' A 10-point font on FF is created for each call and released by the Using block. The
            ' Graphics object is released separately after drawing ends.
            Using ff1 As New Font(FF, ze, FontStyle.Regular)
                g.DrawString(s, ff1, System.Drawing.Brushes.White, x, y)
            End Using
        End If

        ' Disposing g frees only the drawing surface. Map remains the caller's object and is
        ' handed back as the same reference, so its lifetime stays with the caller.
        g.Dispose()
        Return Map
    End Function
    ''' <summary>
    ''' Uses the same coordinate mapping, team choice, fallback marker and label as DrawInfantry;
    ''' only the icon fields differ, here the IconMechInfantry set.
    ''' </summary>
    Public Function DrawMechInfantry(ByVal Map As Bitmap, ByVal UnitNr As Integer, ByVal Names As Boolean) As Bitmap
        Dim g As Graphics = Graphics.FromImage(Map)
        ' With a 1024-pixel map over a theater 1024 wide the scale is exactly 1, so theater
        ' coordinates become pixel columns unchanged.
        Dim Scale As Double = Map.Width / CampaignTable(0).TheaterSizeX

        Dim x As Integer = UnitTable(UnitNr).x * Scale
        Dim y As Integer = Map.Height - UnitTable(UnitNr).y * Scale
        Dim Team As Integer = TeamTable(UnitTable(UnitNr).owner).teamColor
        Dim i As Integer = UnitTable(UnitNr).entityType - 100
        Dim Kind As Integer = classTableEntries(i).dataType

        ' There is no Else branch, so a teamColor of 8 or below 0 draws nothing here, yet the
        ' label below is still written when Names is True.
        If Team = 0 Then
            If IsNothing(IconMechInfantryWhite) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam0, x + 1, y - 2, 1, 1)
            Else
                ' Same centring as the other icon sets: the image is stretched or shrunk to 23 by
                ' 16 whatever its source size.
                g.DrawImage(IconMechInfantryWhite, x - 11, y - 8, 23, 16)
            End If
        ElseIf Team = 1 Then
            If IsNothing(IconMechInfantryGreen) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam1, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconMechInfantryGreen, x - 11, y - 8, 23, 16)
            End If
        ElseIf Team = 2 Then
            If IsNothing(IconMechInfantryBlue) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam2, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconMechInfantryBlue, x - 11, y - 8, 23, 16)
            End If
        ElseIf Team = 3 Then
            If IsNothing(IconMechInfantryBrown) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam3, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconMechInfantryBrown, x - 11, y - 8, 23, 16)
            End If
        ElseIf Team = 4 Then
            If IsNothing(IconMechInfantryOrange) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam4, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconMechInfantryOrange, x - 11, y - 8, 23, 16)
            End If
        ElseIf Team = 5 Then
            If IsNothing(IconMechInfantryYellow) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam5, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconMechInfantryYellow, x - 11, y - 8, 23, 16)
            End If
        ElseIf Team = 6 Then
            If IsNothing(IconMechInfantryRed) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam6, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconMechInfantryRed, x - 11, y - 8, 23, 16)
            End If
        ElseIf Team = 7 Then
            If IsNothing(IconMechInfantryGray) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam7, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconMechInfantryGray, x - 11, y - 8, 23, 16)
            End If
        End If


        ' The label is assembled identically in all five methods, so a format change must be
        ' repeated in each of them.
        If Names Then
            Dim s As String = CStr(UnitTable(UnitNr).name_id) & L.GetNumExt(UnitTable(UnitNr).name_id) & " " & L.FixName(UnitDataEntries(Kind).Name)
            Dim ze As Integer = 10
            Using ff1 As New Font(FF, ze, FontStyle.Regular)
                g.DrawString(s, ff1, System.Drawing.Brushes.White, x, y)
            End Using
        End If

        g.Dispose()
        Return Map
    End Function
    ''' <summary>
    ''' Repeats the DrawInfantry pipeline with the IconMissile fields as the icon set.
    ''' </summary>
    Public Function DrawMissile(ByVal Map As Bitmap, ByVal UnitNr As Integer, ByVal Names As Boolean) As Bitmap
        Dim g As Graphics = Graphics.FromImage(Map)
        Dim Scale As Double = Map.Width / CampaignTable(0).TheaterSizeX

        Dim x As Integer = UnitTable(UnitNr).x * Scale
        Dim y As Integer = Map.Height - UnitTable(UnitNr).y * Scale
        Dim Team As Integer = TeamTable(UnitTable(UnitNr).owner).teamColor
        Dim i As Integer = UnitTable(UnitNr).entityType - 100
        ' If this dataType points past UnitDataEntries, the failure appears only when Names is
        ' True, since the label is the only place Kind is read.
        Dim Kind As Integer = classTableEntries(i).dataType

        ' Each colour checks its own field, so a single missing Missile colour drops only that
        ' team to the fallback square while the others keep their icons.
        If Team = 0 Then
            If IsNothing(IconMissileWhite) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam0, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconMissileWhite, x - 11, y - 8, 23, 16)
            End If
        ElseIf Team = 1 Then
            If IsNothing(IconMissileGreen) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam1, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconMissileGreen, x - 11, y - 8, 23, 16)
            End If
        ElseIf Team = 2 Then
            If IsNothing(IconMissileBlue) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam2, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconMissileBlue, x - 11, y - 8, 23, 16)
            End If
        ElseIf Team = 3 Then
            If IsNothing(IconMissileBrown) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam3, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconMissileBrown, x - 11, y - 8, 23, 16)
            End If
        ElseIf Team = 4 Then
            If IsNothing(IconMissileOrange) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam4, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconMissileOrange, x - 11, y - 8, 23, 16)
            End If
        ElseIf Team = 5 Then
            If IsNothing(IconMissileYellow) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam5, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconMissileYellow, x - 11, y - 8, 23, 16)
            End If
        ElseIf Team = 6 Then
            If IsNothing(IconMissileRed) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam6, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconMissileRed, x - 11, y - 8, 23, 16)
            End If
        ElseIf Team = 7 Then
            If IsNothing(IconMissileGray) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam7, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconMissileGray, x - 11, y - 8, 23, 16)
            End If
        End If


        ' Label position follows the unit point, not the icon bounds, so labels of nearby units
        ' can overlap one another.
        If Names Then
            Dim s As String = CStr(UnitTable(UnitNr).name_id) & L.GetNumExt(UnitTable(UnitNr).name_id) & " " & L.FixName(UnitDataEntries(Kind).Name)
            Dim ze As Integer = 10
            Using ff1 As New Font(FF, ze, FontStyle.Regular)
                g.DrawString(s, ff1, System.Drawing.Brushes.White, x, y)
            End Using
        End If

        ' Dispose must stay after the label is drawn, because the label uses the same Graphics
        ' object.
        g.Dispose()
        Return Map
    End Function
    ''' <summary>
    ''' Repeats the DrawInfantry pipeline with the IconMultiRocket fields as the icon set.
    ''' </summary>
    Public Function DrawMultiRocket(ByVal Map As Bitmap, ByVal UnitNr As Integer, ByVal Names As Boolean) As Bitmap
        Dim g As Graphics = Graphics.FromImage(Map)
        Dim Scale As Double = Map.Width / CampaignTable(0).TheaterSizeX

        Dim x As Integer = UnitTable(UnitNr).x * Scale
        ' Uses the width-based scale for y as well, so a map whose aspect ratio differs from the
        ' theater's gets the same factor on both axes.
        Dim y As Integer = Map.Height - UnitTable(UnitNr).y * Scale
        Dim Team As Integer = TeamTable(UnitTable(UnitNr).owner).teamColor
        Dim i As Integer = UnitTable(UnitNr).entityType - 100
        Dim Kind As Integer = classTableEntries(i).dataType

        ' Team colours map to fields in the order White, Green, Blue, Brown, Orange, Yellow, Red,
        ' Gray for indexes 0 to 7, matching the BrushTeam0 to BrushTeam7 fallbacks.
        If Team = 0 Then
            If IsNothing(IconMultiRocketWhite) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam0, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconMultiRocketWhite, x - 11, y - 8, 23, 16)
            End If
        ElseIf Team = 1 Then
            If IsNothing(IconMultiRocketGreen) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam1, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconMultiRocketGreen, x - 11, y - 8, 23, 16)
            End If
        ElseIf Team = 2 Then
            If IsNothing(IconMultiRocketBlue) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam2, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconMultiRocketBlue, x - 11, y - 8, 23, 16)
            End If
        ElseIf Team = 3 Then
            If IsNothing(IconMultiRocketBrown) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam3, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconMultiRocketBrown, x - 11, y - 8, 23, 16)
            End If
        ElseIf Team = 4 Then
            If IsNothing(IconMultiRocketOrange) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam4, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconMultiRocketOrange, x - 11, y - 8, 23, 16)
            End If
        ElseIf Team = 5 Then
            If IsNothing(IconMultiRocketYellow) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam5, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconMultiRocketYellow, x - 11, y - 8, 23, 16)
            End If
        ElseIf Team = 6 Then
            If IsNothing(IconMultiRocketRed) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam6, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconMultiRocketRed, x - 11, y - 8, 23, 16)
            End If
        ElseIf Team = 7 Then
            If IsNothing(IconMultiRocketGray) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam7, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconMultiRocketGray, x - 11, y - 8, 23, 16)
            End If
        End If


        ' Names only adds text; it never suppresses or changes the marker drawn above.
        If Names Then
            Dim s As String = CStr(UnitTable(UnitNr).name_id) & L.GetNumExt(UnitTable(UnitNr).name_id) & " " & L.FixName(UnitDataEntries(Kind).Name)
            Dim ze As Integer = 10
            Using ff1 As New Font(FF, ze, FontStyle.Regular)
                g.DrawString(s, ff1, System.Drawing.Brushes.White, x, y)
            End Using
        End If

        g.Dispose()
        Return Map
    End Function
    ''' <summary>
    ''' Repeats the DrawInfantry pipeline with the IconSpArt fields as the icon set.
    ''' </summary>
    Public Function DrawSpArt(ByVal Map As Bitmap, ByVal UnitNr As Integer, ByVal Names As Boolean) As Bitmap
        Dim g As Graphics = Graphics.FromImage(Map)
        Dim Scale As Double = Map.Width / CampaignTable(0).TheaterSizeX

        ' The same half-to-even rounding applies here, so at scale 0.5 a theater x of 303 gives
        ' 151.5 and becomes 152.
        Dim x As Integer = UnitTable(UnitNr).x * Scale
        Dim y As Integer = Map.Height - UnitTable(UnitNr).y * Scale
        Dim Team As Integer = TeamTable(UnitTable(UnitNr).owner).teamColor
        Dim i As Integer = UnitTable(UnitNr).entityType - 100
        Dim Kind As Integer = classTableEntries(i).dataType

        ' As in the other methods, the fallback square uses BrushTaskforce for its border and the
        ' team brush only for its centre pixel.
        If Team = 0 Then
            If IsNothing(IconSpArtWhite) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam0, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconSpArtWhite, x - 11, y - 8, 23, 16)
            End If
        ElseIf Team = 1 Then
            If IsNothing(IconSpArtGreen) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam1, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconSpArtGreen, x - 11, y - 8, 23, 16)
            End If
        ElseIf Team = 2 Then
            If IsNothing(IconSpArtBlue) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam2, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconSpArtBlue, x - 11, y - 8, 23, 16)
            End If
        ElseIf Team = 3 Then
            If IsNothing(IconSpArtBrown) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam3, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconSpArtBrown, x - 11, y - 8, 23, 16)
            End If
        ElseIf Team = 4 Then
            If IsNothing(IconSpArtOrange) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam4, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconSpArtOrange, x - 11, y - 8, 23, 16)
            End If
        ElseIf Team = 5 Then
            If IsNothing(IconSpArtYellow) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam5, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconSpArtYellow, x - 11, y - 8, 23, 16)
            End If
        ElseIf Team = 6 Then
            If IsNothing(IconSpArtRed) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam6, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconSpArtRed, x - 11, y - 8, 23, 16)
            End If
        ElseIf Team = 7 Then
            If IsNothing(IconSpArtGray) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam7, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconSpArtGray, x - 11, y - 8, 23, 16)
            End If
        End If


        ' The label is always drawn with the white system brush, regardless of team colour.
        If Names Then
            Dim s As String = CStr(UnitTable(UnitNr).name_id) & L.GetNumExt(UnitTable(UnitNr).name_id) & " " & L.FixName(UnitDataEntries(Kind).Name)
            Dim ze As Integer = 10
            Using ff1 As New Font(FF, ze, FontStyle.Regular)
                g.DrawString(s, ff1, System.Drawing.Brushes.White, x, y)
            End Using
        End If

        g.Dispose()
        ' The return value is the Map argument itself, so a caller may ignore it or chain further
        ' draw calls onto it.
        Return Map
    End Function

End Class
