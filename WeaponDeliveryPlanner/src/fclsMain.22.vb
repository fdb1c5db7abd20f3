' Draws ground-unit symbols onto a campaign map bitmap, with one function per unit category that
' differs from the others only in the icon fields it uses. Each function turns the unit's theater
' coordinates into pixels using a scale taken from the map width. It picks one of eight colored
' icons by the owning team's color index, and draws a small two-color square when that icon is not
' loaded. When Names is True it also writes a label built from the unit's name_id and its
' unit-data name. All five read the shared UnitTable, TeamTable, classTableEntries,
' UnitDataEntries and CampaignTable, which must already be filled, and draw straight into the
' bitmap they are given.
Imports BMSUtils

Partial Public Class fclsMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws one unit, picked by its index in UnitTable, onto Map and returns that same Bitmap
    ''' instance. The caller's image is therefore changed in place, and the return value only allows
    ''' chaining. The four functions below follow the same steps with a different icon set.
    ''' </summary>
    Public Function DrawMechInfantry(Map As Bitmap, UnitNr As Integer, Names As Boolean) As Bitmap


        ' This Graphics object holds onto Map until it is disposed at the end, and every drawing
        ' call below goes through it.
        Dim g As Graphics = Graphics.FromImage(Map)
        ' Gives pixels per theater unit, taken from the width alone and applied to both axes. For
        ' example, a 2048-pixel map over a TheaterSizeX of 4096 gives 0.5.
        Dim iconScale As Double = CDbl(Map.Width) / CDbl(CampaignTable(0).TheaterSizeX)

        Dim x As Integer = CInt(UnitTable(UnitNr).x * iconScale)
        ' Theater y grows upward while bitmap rows grow downward, so the scaled y is subtracted
        ' from the height. With a 0.5 scale and a 2048-pixel-high map, a unit at theater (1000,
        ' 1000) lands at pixel (500, 1548). CInt rounds to the nearest integer and sends halves to
        ' the even value.
        Dim y As Integer = CInt(Map.Height - (UnitTable(UnitNr).y * iconScale))

        ' The owner indexes TeamTable directly, so it must be a valid team slot. That slot's
        ' teamColor then selects which of the eight icon colors is used.
        Dim Z As Integer = TeamTable(CInt(UnitTable(UnitNr).owner)).teamColor
        ' Entity types are stored 100 above the classTableEntries index, so entityType 250 reads
        ' entry 150. A value under 100 gives a negative index and throws.
        Dim eT As Integer = UnitTable(UnitNr).entityType - 100
        ' dataType indexes UnitDataEntries and is only needed for the label. The lookup still runs
        ' when Names is False, so a bad entry fails here either way.
        Dim dT As Integer = classTableEntries(eT).dataType


        ' Color indexes 0 through 7 each map to one icon and one team brush. Any other value
        ' matches no branch, draws no symbol, and still reaches the label step.
        If Z = 0 Then
            ' An icon is Nothing when it was not loaded. In that case a 3-by-3 square in
            ' BrushTaskforce, with a single center pixel in the team brush, stands in for it. The
            ' square covers columns x to x+2 and rows y-3 to y-1, so it sits just above and to the
            ' right of the unit point rather than centred on it.
            If IsNothing(IconMechInfantryWhite) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam0, x + 1, y - 2, 1, 1)
            Else
                ' The 23-by-16 icon is offset by 11 and 8 so that it is centred on (x, y). Eleven
                ' pixels on each side plus the centre column make 23, and 8 above plus 8 below
                ' make 16.
                g.DrawImage(IconMechInfantryWhite, x - 11, y - 8, 23, 16)
            End If
        ElseIf Z = 1 Then
            If IsNothing(IconMechInfantryGreen) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam1, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconMechInfantryGreen, x - 11, y - 8, 23, 16)
            End If
        ElseIf Z = 2 Then
            If IsNothing(IconMechInfantryBlue) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam2, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconMechInfantryBlue, x - 11, y - 8, 23, 16)
            End If
        ElseIf Z = 3 Then
            If IsNothing(IconMechInfantryBrown) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam3, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconMechInfantryBrown, x - 11, y - 8, 23, 16)
            End If
        ElseIf Z = 4 Then
            If IsNothing(IconMechInfantryOrange) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam4, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconMechInfantryOrange, x - 11, y - 8, 23, 16)
            End If
        ElseIf Z = 5 Then
            If IsNothing(IconMechInfantryYellow) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam5, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconMechInfantryYellow, x - 11, y - 8, 23, 16)
            End If
        ElseIf Z = 6 Then
            If IsNothing(IconMechInfantryRed) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam6, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconMechInfantryRed, x - 11, y - 8, 23, 16)
            End If
        ElseIf Z = 7 Then
            If IsNothing(IconMechInfantryGray) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam7, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconMechInfantryGray, x - 11, y - 8, 23, 16)
            End If
        End If


        ' The label's top-left corner is the unit point itself, so the text starts over the
        ' lower-right part of a drawn icon.
        If Names = True Then
            Dim myString As String
            ' The label joins name_id as text, whatever L.GetNumExt returns for that same id, a
            ' space, and L.FixName applied to the name from the unit data entry chosen by dT.
            myString = CStr(UnitTable(UnitNr).name_id) & L.GetNumExt(UnitTable(UnitNr).name_id) & " " & L.FixName(UnitDataEntries(dT).Name)
            Dim fontSize As Integer = 10
            ' A new 10-point font is built from FF on each call and disposed right after drawing,
            ' so no font object outlives the call.
            Dim textFont As Font = New Font(FF, fontSize, FontStyle.Regular)
            g.DrawString(myString, textFont, Brushes.White, CSng(x), CSng(y))
            textFont.Dispose()
        End If


        ' Disposing the Graphics releases its hold on Map before the bitmap goes back to the
        ' caller. Map itself stays alive and is still owned by the caller.
        g.Dispose()
        Return Map

    End Function

    ''' <summary>
    ''' Places, colors and labels a unit exactly as DrawMechInfantry does, drawing from the
    ''' IconMissile fields instead.
    ''' </summary>
    Public Function DrawMissile(Map As Bitmap, UnitNr As Integer, Names As Boolean) As Bitmap

        Dim g As Graphics = Graphics.FromImage(Map)
        ' Because the scale depends on Map.Width, passing a larger or smaller bitmap moves every
        ' symbol proportionally with no change needed here.
        Dim iconScale As Double = CDbl(Map.Width) / CDbl(CampaignTable(0).TheaterSizeX)

        Dim x As Integer = CInt(UnitTable(UnitNr).x * iconScale)
        Dim y As Integer = CInt(Map.Height - (UnitTable(UnitNr).y * iconScale))

        Dim Z As Integer = TeamTable(CInt(UnitTable(UnitNr).owner)).teamColor
        Dim eT As Integer = UnitTable(UnitNr).entityType - 100
        Dim dT As Integer = classTableEntries(eT).dataType


        ' Each test compares Z against a different constant, so the branch order does not change
        ' the result. Only the icon field names differ from the function above.
        If Z = 0 Then
            ' The fallback marker is the same in all five functions, so units of different
            ' categories look identical when their icons are missing. Only the team brush in the
            ' centre pixel tells teams apart.
            If IsNothing(IconMissileWhite) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam0, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconMissileWhite, x - 11, y - 8, 23, 16)
            End If
        ElseIf Z = 1 Then
            If IsNothing(IconMissileGreen) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam1, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconMissileGreen, x - 11, y - 8, 23, 16)
            End If
        ElseIf Z = 2 Then
            If IsNothing(IconMissileBlue) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam2, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconMissileBlue, x - 11, y - 8, 23, 16)
            End If
        ElseIf Z = 3 Then
            If IsNothing(IconMissileBrown) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam3, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconMissileBrown, x - 11, y - 8, 23, 16)
            End If
        ElseIf Z = 4 Then
            If IsNothing(IconMissileOrange) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam4, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconMissileOrange, x - 11, y - 8, 23, 16)
            End If
        ElseIf Z = 5 Then
            If IsNothing(IconMissileYellow) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam5, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconMissileYellow, x - 11, y - 8, 23, 16)
            End If
        ElseIf Z = 6 Then
            If IsNothing(IconMissileRed) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam6, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconMissileRed, x - 11, y - 8, 23, 16)
            End If
        ElseIf Z = 7 Then
            If IsNothing(IconMissileGray) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam7, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconMissileGray, x - 11, y - 8, 23, 16)
            End If
        End If


        ' When Names is False the bitmap receives only the symbol and no text is measured or
        ' drawn.
        If Names = True Then
            Dim myString As String
            myString = CStr(UnitTable(UnitNr).name_id) & L.GetNumExt(UnitTable(UnitNr).name_id) & " " & L.FixName(UnitDataEntries(dT).Name)
            Dim fontSize As Integer = 10
            Dim textFont As Font = New Font(FF, fontSize, FontStyle.Regular)
            g.DrawString(myString, textFont, Brushes.White, CSng(x), CSng(y))
            textFont.Dispose()
        End If

        g.Dispose()
        Return Map

    End Function

    ''' <summary>
    ''' Draws a unit with the IconMultiRocket set. Nothing here checks that the unit belongs to that
    ''' category, so the caller decides which of the five functions fits UnitNr.
    ''' </summary>
    Public Function DrawMultiRocket(Map As Bitmap, UnitNr As Integer, Names As Boolean) As Bitmap

        Dim g As Graphics = Graphics.FromImage(Map)
        ' CampaignTable(0) supplies the theater size for the whole map. A TheaterSizeX of 0 makes
        ' this Double division give infinity or NaN, and the CInt conversions below then raise an
        ' overflow exception.
        Dim iconScale As Double = CDbl(Map.Width) / CDbl(CampaignTable(0).TheaterSizeX)

        Dim x As Integer = CInt(UnitTable(UnitNr).x * iconScale)
        Dim y As Integer = CInt(Map.Height - (UnitTable(UnitNr).y * iconScale))

        Dim Z As Integer = TeamTable(CInt(UnitTable(UnitNr).owner)).teamColor
        Dim eT As Integer = UnitTable(UnitNr).entityType - 100
        Dim dT As Integer = classTableEntries(eT).dataType


        ' DrawImage with an explicit width and height scales each icon to 23 by 16 pixels,
        ' whatever size it is stored at.
        If Z = 0 Then
            If IsNothing(IconMultiRocketWhite) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam0, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconMultiRocketWhite, x - 11, y - 8, 23, 16)
            End If
        ElseIf Z = 1 Then
            If IsNothing(IconMultiRocketGreen) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam1, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconMultiRocketGreen, x - 11, y - 8, 23, 16)
            End If
        ElseIf Z = 2 Then
            If IsNothing(IconMultiRocketBlue) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam2, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconMultiRocketBlue, x - 11, y - 8, 23, 16)
            End If
        ElseIf Z = 3 Then
            If IsNothing(IconMultiRocketBrown) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam3, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconMultiRocketBrown, x - 11, y - 8, 23, 16)
            End If
        ElseIf Z = 4 Then
            If IsNothing(IconMultiRocketOrange) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam4, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconMultiRocketOrange, x - 11, y - 8, 23, 16)
            End If
        ElseIf Z = 5 Then
            If IsNothing(IconMultiRocketYellow) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam5, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconMultiRocketYellow, x - 11, y - 8, 23, 16)
            End If
        ElseIf Z = 6 Then
            If IsNothing(IconMultiRocketRed) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam6, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconMultiRocketRed, x - 11, y - 8, 23, 16)
            End If
        ElseIf Z = 7 Then
            If IsNothing(IconMultiRocketGray) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam7, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconMultiRocketGray, x - 11, y - 8, 23, 16)
            End If
        End If


        If Names = True Then
            Dim myString As String
            ' The type name reaches the label only through dT. Two units sharing a class entry
            ' therefore show the same type name and differ only in the part built from name_id.
            myString = CStr(UnitTable(UnitNr).name_id) & L.GetNumExt(UnitTable(UnitNr).name_id) & " " & L.FixName(UnitDataEntries(dT).Name)
            Dim fontSize As Integer = 10
            Dim textFont As Font = New Font(FF, fontSize, FontStyle.Regular)
            g.DrawString(myString, textFont, Brushes.White, CSng(x), CSng(y))
            textFont.Dispose()
        End If


        g.Dispose()
        Return Map

    End Function

    ''' <summary>
    ''' Runs the same steps using the IconSpArt set. The coordinate math expects UnitTable x and y
    ''' to be in the same units as TheaterSizeX.
    ''' </summary>
    Public Function DrawSpArt(Map As Bitmap, UnitNr As Integer, Names As Boolean) As Bitmap
        Dim g As Graphics = Graphics.FromImage(Map)
        Dim iconScale As Double = CDbl(Map.Width) / CDbl(CampaignTable(0).TheaterSizeX)

        Dim x As Integer = CInt(UnitTable(UnitNr).x * iconScale)
        ' A unit whose scaled y exceeds the map height gives a negative row. Graphics clips
        ' whatever falls outside the bitmap rather than failing.
        Dim y As Integer = CInt(Map.Height - (UnitTable(UnitNr).y * iconScale))

        Dim Z As Integer = TeamTable(CInt(UnitTable(UnitNr).owner)).teamColor
        Dim eT As Integer = UnitTable(UnitNr).entityType - 100
        Dim dT As Integer = classTableEntries(eT).dataType

        If Z = 0 Then
            If IsNothing(IconSpArtWhite) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam0, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconSpArtWhite, x - 11, y - 8, 23, 16)
            End If
        ElseIf Z = 1 Then
            If IsNothing(IconSpArtGreen) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam1, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconSpArtGreen, x - 11, y - 8, 23, 16)
            End If
        ElseIf Z = 2 Then
            If IsNothing(IconSpArtBlue) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam2, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconSpArtBlue, x - 11, y - 8, 23, 16)
            End If
        ElseIf Z = 3 Then
            If IsNothing(IconSpArtBrown) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam3, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconSpArtBrown, x - 11, y - 8, 23, 16)
            End If
        ElseIf Z = 4 Then
            If IsNothing(IconSpArtOrange) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam4, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconSpArtOrange, x - 11, y - 8, 23, 16)
            End If
        ElseIf Z = 5 Then
            If IsNothing(IconSpArtYellow) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam5, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconSpArtYellow, x - 11, y - 8, 23, 16)
            End If
        ElseIf Z = 6 Then
            If IsNothing(IconSpArtRed) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam6, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconSpArtRed, x - 11, y - 8, 23, 16)
            End If
        ElseIf Z = 7 Then
            If IsNothing(IconSpArtGray) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam7, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconSpArtGray, x - 11, y - 8, 23, 16)
            End If
        End If

        ' Text is drawn with Brushes.White, a shared system brush. It is not disposed here, unlike
        ' the font.
        If Names = True Then
            Dim myString As String
            myString = CStr(UnitTable(UnitNr).name_id) & L.GetNumExt(UnitTable(UnitNr).name_id) & " " & L.FixName(UnitDataEntries(dT).Name)
            Dim fontSize As Integer = 10
            Dim textFont As Font = New Font(FF, fontSize, FontStyle.Regular)
            g.DrawString(myString, textFont, Brushes.White, CSng(x), CSng(y))
            textFont.Dispose()
        End If

        g.Dispose()
        Return Map

    End Function

    ''' <summary>
    ''' The last of the five category functions, drawing with the IconTowedArt set.
    ''' </summary>
    Public Function DrawTowedArt(Map As Bitmap, UnitNr As Integer, Names As Boolean) As Bitmap

        Dim g As Graphics = Graphics.FromImage(Map)
        Dim iconScale As Double = CDbl(Map.Width) / CDbl(CampaignTable(0).TheaterSizeX)

        Dim x As Integer = CInt(UnitTable(UnitNr).x * iconScale)
        Dim y As Integer = CInt(Map.Height - (UnitTable(UnitNr).y * iconScale))

        Dim Z As Integer = TeamTable(CInt(UnitTable(UnitNr).owner)).teamColor
        Dim eT As Integer = UnitTable(UnitNr).entityType - 100
        ' dT comes from the class entry rather than from the unit itself, so changing a class
        ' entry's dataType changes the label of every unit of that entity type.
        Dim dT As Integer = classTableEntries(eT).dataType

        If Z = 0 Then
            If IsNothing(IconTowedArtWhite) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam0, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconTowedArtWhite, x - 11, y - 8, 23, 16)
            End If
        ElseIf Z = 1 Then
            If IsNothing(IconTowedArtGreen) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam1, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconTowedArtGreen, x - 11, y - 8, 23, 16)
            End If
        ElseIf Z = 2 Then
            If IsNothing(IconTowedArtBlue) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam2, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconTowedArtBlue, x - 11, y - 8, 23, 16)
            End If
        ElseIf Z = 3 Then
            If IsNothing(IconTowedArtBrown) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam3, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconTowedArtBrown, x - 11, y - 8, 23, 16)
            End If
        ElseIf Z = 4 Then
            If IsNothing(IconTowedArtOrange) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam4, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconTowedArtOrange, x - 11, y - 8, 23, 16)
            End If
        ElseIf Z = 5 Then
            If IsNothing(IconTowedArtYellow) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam5, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconTowedArtYellow, x - 11, y - 8, 23, 16)
            End If
        ElseIf Z = 6 Then
            If IsNothing(IconTowedArtRed) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam6, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconTowedArtRed, x - 11, y - 8, 23, 16)
            End If
        ElseIf Z = 7 Then
            If IsNothing(IconTowedArtGray) Then
                g.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                g.FillRectangle(BrushTeam7, x + 1, y - 2, 1, 1)
            Else
                g.DrawImage(IconTowedArtGray, x - 11, y - 8, 23, 16)
            End If
        End If


        ' Font size and icon size are fixed in pixels regardless of iconScale. Labels and symbols
        ' therefore keep the same size on any map, and only their positions scale.
        If Names = True Then
            Dim myString As String
            myString = CStr(UnitTable(UnitNr).name_id) & L.GetNumExt(UnitTable(UnitNr).name_id) & " " & L.FixName(UnitDataEntries(dT).Name)
            Dim fontSize As Integer = 10
            Dim textFont As Font = New Font(FF, fontSize, FontStyle.Regular)
            g.DrawString(myString, textFont, Brushes.White, CSng(x), CSng(y))
            textFont.Dispose()
        End If


        ' Returning Map after disposing g is fine because only the Graphics wrapper is released,
        ' not the bitmap it drew on.
        g.Dispose()
        Return Map

    End Function


End Class
