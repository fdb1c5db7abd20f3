' Draws ground-unit symbols onto a campaign map bitmap, one unit per call, for five unit kinds
' that differ only in which set of eight colored icons they use. Each function converts the unit's
' theater coordinates to pixel coordinates and picks an icon by the owning team's color index.
' When that icon is not loaded it draws a small two-tone square instead, and it can also write a
' text label. The bitmap is drawn on in place and the same instance is returned, so one call's
' result can be passed straight into the next. All five read shared tables (UnitTable, TeamTable,
' classTableEntries, UnitDataEntries, CampaignTable) and shared brushes and icons, which must be
' filled before any call.
Imports BMSUtils
Imports BMSUtils.F4Structs

Partial Public Class fclsMain
    Inherits System.Windows.Forms.Form

#Region "Declarations"

    '------------------
    '------------------
    '------------------

#End Region

#Region "Drawing"
    ''' <summary>
    ''' Draws one UnitTable entry onto Map as an armor symbol, plus a label when Names is True.
    ''' UnitNr must be a valid UnitTable index. CampaignTable(0).TheaterSizeX must be nonzero:
    ''' dividing by zero gives an infinite factor, and the later Integer conversion then throws.
    ''' </summary>
    Function DrawArmor(ByVal Map As Bitmap, ByVal UnitNr As Integer, ByVal Names As Boolean) As Bitmap
        ' The Graphics wraps the caller's bitmap, so every drawing call below changes Map itself;
        ' it is disposed just before returning.
        Dim picture As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(Map)
        ' Pixels per theater unit, taken from the width alone and applied to both axes. Example: a
        ' 2048-pixel-wide map over a TheaterSizeX of 1024 gives 2.0.
        Dim SizeFactor As Double = CType(Map.Width, Double) / CType(CampaignTable(0).TheaterSizeX, Double)
        ' CType to Integer rounds to the nearest value (ties to even) instead of truncating: x =
        ' 300.4 with factor 2.0 gives 600.8, so PosX = 601.
        Dim PosX As Integer = CType(UnitTable(UnitNr).x * SizeFactor, Integer)
        ' Theater y grows upward while bitmap rows grow downward, so the scaled y is subtracted
        ' from the height: with a 2048-pixel-high map, y = 100 and factor 2.0, PosY = 2048 - 200 =
        ' 1848.
        Dim PosY As Integer = CType(Map.Height - UnitTable(UnitNr).y * SizeFactor, Integer)
        ' The owning team's color index picks the icon variant below. Only values 0 to 7 are
        ' handled; any other value draws no symbol, but the label can still be drawn.
        Dim ownr As Integer = TeamTable(UnitTable(UnitNr).owner).teamColor
        ' entityType is offset by 100 to index classTableEntries, so it must be at least 100 for
        ' this lookup to succeed.
        Dim CNr As Integer = UnitTable(UnitNr).entityType - 100
        ' The class entry's dataType indexes UnitDataEntries, which supplies the type name used in
        ' the label.
        Dim DTyp As Integer = classTableEntries(CNr).dataType
        ' Every color branch has the same shape: draw the 23x16 icon if it is loaded, otherwise a
        ' fallback marker.
        If ownr = 0 Then
            If IsNothing(IconArmorWhite) Then
                ' Fallback marker: a 3x3 square in BrushTaskforce covering columns PosX to PosX+2
                ' and rows PosY-3 to PosY-1, so it sits just above and to the right of the unit
                ' point.
                picture.FillRectangle(BrushTaskforce, PosX, PosY - 3, 3, 3)
                ' One pixel at the square's centre (PosX+1, PosY-2), painted with the team brush,
                ' gives the fallback its team color.
                picture.FillRectangle(BrushTeam0, PosX + 1, PosY - 2, 1, 1)
            Else
                ' The icon spans columns PosX-11 to PosX+11 and rows PosY-8 to PosY+7, so it is
                ' roughly centred on the unit point, unlike the fallback square.
                picture.DrawImage(IconArmorWhite, PosX - 11, PosY - 8, 23, 16)
            End If
        ElseIf ownr = 1 Then
            If IsNothing(IconArmorGreen) Then
                picture.FillRectangle(BrushTaskforce, PosX, PosY - 3, 3, 3)
                picture.FillRectangle(BrushTeam1, PosX + 1, PosY - 2, 1, 1)
            Else
                picture.DrawImage(IconArmorGreen, PosX - 11, PosY - 8, 23, 16)
            End If
        ElseIf ownr = 2 Then
            If IsNothing(IconArmorBlue) Then
                picture.FillRectangle(BrushTaskforce, PosX, PosY - 3, 3, 3)
                picture.FillRectangle(BrushTeam2, PosX + 1, PosY - 2, 1, 1)
            Else
                picture.DrawImage(IconArmorBlue, PosX - 11, PosY - 8, 23, 16)
            End If
        ElseIf ownr = 3 Then
            ' Team color 3 falls back to BrushTeam3; each branch pairs its icon with the team
            ' brush of the same number.
            If IsNothing(IconArmorBrown) Then
                picture.FillRectangle(BrushTaskforce, PosX, PosY - 3, 3, 3)
                picture.FillRectangle(BrushTeam3, PosX + 1, PosY - 2, 1, 1)
            Else
                picture.DrawImage(IconArmorBrown, PosX - 11, PosY - 8, 23, 16)
            End If
        ElseIf ownr = 4 Then
            If IsNothing(IconArmorOrange) Then
                picture.FillRectangle(BrushTaskforce, PosX, PosY - 3, 3, 3)
                picture.FillRectangle(BrushTeam4, PosX + 1, PosY - 2, 1, 1)
            Else
                picture.DrawImage(IconArmorOrange, PosX - 11, PosY - 8, 23, 16)
            End If
        ElseIf ownr = 5 Then
            If IsNothing(IconArmorYellow) Then
                picture.FillRectangle(BrushTaskforce, PosX, PosY - 3, 3, 3)
                picture.FillRectangle(BrushTeam5, PosX + 1, PosY - 2, 1, 1)
            Else
                picture.DrawImage(IconArmorYellow, PosX - 11, PosY - 8, 23, 16)
            End If
        ElseIf ownr = 6 Then
            If IsNothing(IconArmorRed) Then
                picture.FillRectangle(BrushTaskforce, PosX, PosY - 3, 3, 3)
                picture.FillRectangle(BrushTeam6, PosX + 1, PosY - 2, 1, 1)
            Else
                picture.DrawImage(IconArmorRed, PosX - 11, PosY - 8, 23, 16)
            End If
        ElseIf ownr = 7 Then
            ' Index 7 is the last color handled; no Else branch exists.
            If IsNothing(IconArmorGray) Then
                picture.FillRectangle(BrushTaskforce, PosX, PosY - 3, 3, 3)
                picture.FillRectangle(BrushTeam7, PosX + 1, PosY - 2, 1, 1)
            Else
                picture.DrawImage(IconArmorGray, PosX - 11, PosY - 8, 23, 16)
            End If
        End If

        ' The label does not depend on the color branch, so it is drawn even when ownr matched
        ' none of 0 to 7.
        If Names Then
            ' Label text is the unit's name_id as a number, followed by the result of L.GetNumExt
            ' for that number, then a space, then a String built from the Name character array of
            ' UnitDataEntries and passed through L.FixName.
            Dim str As String = CStr(CInt(UnitTable(UnitNr).name_id)) & L.GetNumExt(CInt(UnitTable(UnitNr).name_id)) & " " & L.FixName(New String(UnitDataEntries(DTyp).Name))
            Dim sz As Integer = 10
            ' A new 10-point regular font is created on every call from FF and disposed right
            ' after drawing, so no font is kept between calls.
            Dim FntMsg As System.Drawing.Font = New System.Drawing.Font(FF, sz, System.Drawing.FontStyle.Regular)
            ' The text's top-left corner is placed at the unit point, so the text runs below and
            ' to the right, overlapping the lower-right part of the icon.
            picture.DrawString(str, FntMsg, System.Drawing.Brushes.White, PosX, PosY)
            FntMsg.Dispose()
        End If
        ' Only the Graphics is released; the bitmap stays owned by the caller.
        picture.Dispose()
        ' Returns the same Map instance it was given, now with this unit drawn on it.
        Return Map
    End Function

    ''' <summary>
    ''' Same steps as DrawArmor, but it uses the IconArmorCav set of eight colored icons.
    ''' </summary>
    Function DrawArmorCav(ByVal Map As Bitmap, ByVal UnitNr As Integer, ByVal Names As Boolean) As Bitmap
        Dim picture As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(Map)
        ' In VB, / never does integer division (that operator is \), so the factor keeps its
        ' fraction even without DrawArmor's explicit conversions: 1000 / 1024 gives about 0.977,
        ' not 0.
        Dim SizeFactor As Double = Map.Width / CampaignTable(0).TheaterSizeX
        Dim PosX As Integer = CType(UnitTable(UnitNr).x * SizeFactor, Integer)
        ' A unit at y = 0 lands on row Map.Height, just past the last row, so only the upper part
        ' of its icon is visible.
        Dim PosY As Integer = CType(Map.Height - UnitTable(UnitNr).y * SizeFactor, Integer)
        Dim ownr As Integer = TeamTable(UnitTable(UnitNr).owner).teamColor
        Dim CNr As Integer = UnitTable(UnitNr).entityType - 100
        ' Both table lookups happen before any drawing, so a bad entityType throws before Map is
        ' changed.
        Dim DTyp As Integer = classTableEntries(CNr).dataType
        If ownr = 0 Then
            If IsNothing(IconArmorCavWhite) Then
                ' With no icon loaded, the fallback is the same 3x3 square as in DrawArmor, so
                ' armor and cavalry units look alike when icons are missing.
                picture.FillRectangle(BrushTaskforce, PosX, PosY - 3, 3, 3)
                picture.FillRectangle(BrushTeam0, PosX + 1, PosY - 2, 1, 1)
            Else
                ' Icon offsets and size match the other unit kinds, so different unit types line
                ' up on the same anchor point.
                picture.DrawImage(IconArmorCavWhite, PosX - 11, PosY - 8, 23, 16)
            End If
        ElseIf ownr = 1 Then
            If IsNothing(IconArmorCavGreen) Then
                picture.FillRectangle(BrushTaskforce, PosX, PosY - 3, 3, 3)
                picture.FillRectangle(BrushTeam1, PosX + 1, PosY - 2, 1, 1)
            Else
                picture.DrawImage(IconArmorCavGreen, PosX - 11, PosY - 8, 23, 16)
            End If
        ElseIf ownr = 2 Then
            If IsNothing(IconArmorCavBlue) Then
                picture.FillRectangle(BrushTaskforce, PosX, PosY - 3, 3, 3)
                picture.FillRectangle(BrushTeam2, PosX + 1, PosY - 2, 1, 1)
            Else
                picture.DrawImage(IconArmorCavBlue, PosX - 11, PosY - 8, 23, 16)
            End If
        ElseIf ownr = 3 Then
            If IsNothing(IconArmorCavBrown) Then
                picture.FillRectangle(BrushTaskforce, PosX, PosY - 3, 3, 3)
                picture.FillRectangle(BrushTeam3, PosX + 1, PosY - 2, 1, 1)
            Else
                picture.DrawImage(IconArmorCavBrown, PosX - 11, PosY - 8, 23, 16)
            End If
        ElseIf ownr = 4 Then
            If IsNothing(IconArmorCavOrange) Then
                picture.FillRectangle(BrushTaskforce, PosX, PosY - 3, 3, 3)
                picture.FillRectangle(BrushTeam4, PosX + 1, PosY - 2, 1, 1)
            Else
                picture.DrawImage(IconArmorCavOrange, PosX - 11, PosY - 8, 23, 16)
            End If
        ElseIf ownr = 5 Then
            If IsNothing(IconArmorCavYellow) Then
                picture.FillRectangle(BrushTaskforce, PosX, PosY - 3, 3, 3)
                picture.FillRectangle(BrushTeam5, PosX + 1, PosY - 2, 1, 1)
            Else
                picture.DrawImage(IconArmorCavYellow, PosX - 11, PosY - 8, 23, 16)
            End If
        ElseIf ownr = 6 Then
            If IsNothing(IconArmorCavRed) Then
                picture.FillRectangle(BrushTaskforce, PosX, PosY - 3, 3, 3)
                picture.FillRectangle(BrushTeam6, PosX + 1, PosY - 2, 1, 1)
            Else
                picture.DrawImage(IconArmorCavRed, PosX - 11, PosY - 8, 23, 16)
            End If
        ElseIf ownr = 7 Then
            If IsNothing(IconArmorCavGray) Then
                picture.FillRectangle(BrushTaskforce, PosX, PosY - 3, 3, 3)
                picture.FillRectangle(BrushTeam7, PosX + 1, PosY - 2, 1, 1)
            Else
                picture.DrawImage(IconArmorCavGray, PosX - 11, PosY - 8, 23, 16)
            End If
        End If

        ' The label follows the same rule as DrawArmor's and is drawn after the symbol, so the
        ' text stays on top of the icon.
        If Names Then
            ' Two units with the same name_id and data type produce identical label text.
            Dim str As String = CStr(CInt(UnitTable(UnitNr).name_id)) & L.GetNumExt(CInt(UnitTable(UnitNr).name_id)) & " " & L.FixName(New String(UnitDataEntries(DTyp).Name))
            Dim sz As Integer = 10
            Dim FntMsg As System.Drawing.Font = New System.Drawing.Font(FF, sz, System.Drawing.FontStyle.Regular)
            picture.DrawString(str, FntMsg, System.Drawing.Brushes.White, PosX, PosY)
            FntMsg.Dispose()
        End If
        ' Disposing here releases the drawing surface before Map is handed back for the next call.
        picture.Dispose()
        Return Map
    End Function

    ''' <summary>
    ''' Engineer-symbol version of the same routine; only the IconEngineer icon set differs.
    ''' </summary>
    Function DrawEngineer(ByVal Map As Bitmap, ByVal UnitNr As Integer, ByVal Names As Boolean) As Bitmap
        Dim picture As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(Map)
        ' Scaling here uses the same width-based factor, so engineers share one coordinate mapping
        ' with every other unit kind.
        Dim SizeFactor As Double = Map.Width / CampaignTable(0).TheaterSizeX
        Dim PosX As Integer = CType(UnitTable(UnitNr).x * SizeFactor, Integer)
        Dim PosY As Integer = CType(Map.Height - UnitTable(UnitNr).y * SizeFactor, Integer)
        Dim ownr As Integer = TeamTable(UnitTable(UnitNr).owner).teamColor
        ' If entityType were below 100, CNr would be negative and the classTableEntries access
        ' would throw before any drawing.
        Dim CNr As Integer = UnitTable(UnitNr).entityType - 100
        Dim DTyp As Integer = classTableEntries(CNr).dataType
        If ownr = 0 Then
            ' Each icon field is checked separately, so one missing color falls back to the square
            ' while the other colors still draw their icons.
            If IsNothing(IconEngineerWhite) Then
                picture.FillRectangle(BrushTaskforce, PosX, PosY - 3, 3, 3)
                picture.FillRectangle(BrushTeam0, PosX + 1, PosY - 2, 1, 1)
            Else
                picture.DrawImage(IconEngineerWhite, PosX - 11, PosY - 8, 23, 16)
            End If
        ElseIf ownr = 1 Then
            If IsNothing(IconEngineerGreen) Then
                picture.FillRectangle(BrushTaskforce, PosX, PosY - 3, 3, 3)
                picture.FillRectangle(BrushTeam1, PosX + 1, PosY - 2, 1, 1)
            Else
                picture.DrawImage(IconEngineerGreen, PosX - 11, PosY - 8, 23, 16)
            End If
        ElseIf ownr = 2 Then
            If IsNothing(IconEngineerBlue) Then
                picture.FillRectangle(BrushTaskforce, PosX, PosY - 3, 3, 3)
                picture.FillRectangle(BrushTeam2, PosX + 1, PosY - 2, 1, 1)
            Else
                picture.DrawImage(IconEngineerBlue, PosX - 11, PosY - 8, 23, 16)
            End If
        ElseIf ownr = 3 Then
            If IsNothing(IconEngineerBrown) Then
                picture.FillRectangle(BrushTaskforce, PosX, PosY - 3, 3, 3)
                picture.FillRectangle(BrushTeam3, PosX + 1, PosY - 2, 1, 1)
            Else
                picture.DrawImage(IconEngineerBrown, PosX - 11, PosY - 8, 23, 16)
            End If
        ElseIf ownr = 4 Then
            If IsNothing(IconEngineerOrange) Then
                picture.FillRectangle(BrushTaskforce, PosX, PosY - 3, 3, 3)
                picture.FillRectangle(BrushTeam4, PosX + 1, PosY - 2, 1, 1)
            Else
                picture.DrawImage(IconEngineerOrange, PosX - 11, PosY - 8, 23, 16)
            End If
        ElseIf ownr = 5 Then
            If IsNothing(IconEngineerYellow) Then
                picture.FillRectangle(BrushTaskforce, PosX, PosY - 3, 3, 3)
                picture.FillRectangle(BrushTeam5, PosX + 1, PosY - 2, 1, 1)
            Else
                picture.DrawImage(IconEngineerYellow, PosX - 11, PosY - 8, 23, 16)
            End If
        ElseIf ownr = 6 Then
            If IsNothing(IconEngineerRed) Then
                picture.FillRectangle(BrushTaskforce, PosX, PosY - 3, 3, 3)
                picture.FillRectangle(BrushTeam6, PosX + 1, PosY - 2, 1, 1)
            Else
                picture.DrawImage(IconEngineerRed, PosX - 11, PosY - 8, 23, 16)
            End If
        ElseIf ownr = 7 Then
            If IsNothing(IconEngineerGray) Then
                picture.FillRectangle(BrushTaskforce, PosX, PosY - 3, 3, 3)
                picture.FillRectangle(BrushTeam7, PosX + 1, PosY - 2, 1, 1)
            Else
                ' Gray is index 7, the last color handled.
                picture.DrawImage(IconEngineerGray, PosX - 11, PosY - 8, 23, 16)
            End If
        End If

        ' With Names False, only the symbol is drawn and both name lookups are skipped.
        If Names Then
            Dim str As String = CStr(CInt(UnitTable(UnitNr).name_id)) & L.GetNumExt(CInt(UnitTable(UnitNr).name_id)) & " " & L.FixName(New String(UnitDataEntries(DTyp).Name))
            Dim sz As Integer = 10
            Dim FntMsg As System.Drawing.Font = New System.Drawing.Font(FF, sz, System.Drawing.FontStyle.Regular)
            picture.DrawString(str, FntMsg, System.Drawing.Brushes.White, PosX, PosY)
            FntMsg.Dispose()
        End If
        ' The Graphics is freed only on this normal path.
        picture.Dispose()
        Return Map
    End Function

    ''' <summary>
    ''' Headquarters-symbol version of the same routine, drawing from the IconHq set.
    ''' </summary>
    Function DrawHq(ByVal Map As Bitmap, ByVal UnitNr As Integer, ByVal Names As Boolean) As Bitmap
        Dim picture As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(Map)
        ' Explicit Double conversion gives the same factor as the plain / form used in
        ' DrawArmorCav.
        Dim SizeFactor As Double = CType(Map.Width, Double) / CType(CampaignTable(0).TheaterSizeX, Double)
        Dim PosX As Integer = CType(UnitTable(UnitNr).x * SizeFactor, Integer)
        Dim PosY As Integer = CType(Map.Height - UnitTable(UnitNr).y * SizeFactor, Integer)
        ' TeamTable is indexed by the unit's owner field, so owner must be a valid TeamTable
        ' index.
        Dim ownr As Integer = TeamTable(UnitTable(UnitNr).owner).teamColor
        Dim CNr As Integer = UnitTable(UnitNr).entityType - 100
        Dim DTyp As Integer = classTableEntries(CNr).dataType
        ' Branch order does not matter: each branch tests one exact color value.
        If ownr = 0 Then
            If IsNothing(IconHqWhite) Then
                picture.FillRectangle(BrushTaskforce, PosX, PosY - 3, 3, 3)
                picture.FillRectangle(BrushTeam0, PosX + 1, PosY - 2, 1, 1)
            Else
                picture.DrawImage(IconHqWhite, PosX - 11, PosY - 8, 23, 16)
            End If
        ElseIf ownr = 1 Then
            If IsNothing(IconHqGreen) Then
                picture.FillRectangle(BrushTaskforce, PosX, PosY - 3, 3, 3)
                picture.FillRectangle(BrushTeam1, PosX + 1, PosY - 2, 1, 1)
            Else
                picture.DrawImage(IconHqGreen, PosX - 11, PosY - 8, 23, 16)
            End If
        ElseIf ownr = 2 Then
            If IsNothing(IconHqBlue) Then
                picture.FillRectangle(BrushTaskforce, PosX, PosY - 3, 3, 3)
                picture.FillRectangle(BrushTeam2, PosX + 1, PosY - 2, 1, 1)
            Else
                picture.DrawImage(IconHqBlue, PosX - 11, PosY - 8, 23, 16)
            End If
        ElseIf ownr = 3 Then
            If IsNothing(IconHqBrown) Then
                picture.FillRectangle(BrushTaskforce, PosX, PosY - 3, 3, 3)
                picture.FillRectangle(BrushTeam3, PosX + 1, PosY - 2, 1, 1)
            Else
                picture.DrawImage(IconHqBrown, PosX - 11, PosY - 8, 23, 16)
            End If
        ElseIf ownr = 4 Then
            If IsNothing(IconHqOrange) Then
                picture.FillRectangle(BrushTaskforce, PosX, PosY - 3, 3, 3)
                picture.FillRectangle(BrushTeam4, PosX + 1, PosY - 2, 1, 1)
            Else
                picture.DrawImage(IconHqOrange, PosX - 11, PosY - 8, 23, 16)
            End If
        ElseIf ownr = 5 Then
            If IsNothing(IconHqYellow) Then
                picture.FillRectangle(BrushTaskforce, PosX, PosY - 3, 3, 3)
                picture.FillRectangle(BrushTeam5, PosX + 1, PosY - 2, 1, 1)
            Else
                picture.DrawImage(IconHqYellow, PosX - 11, PosY - 8, 23, 16)
            End If
        ElseIf ownr = 6 Then
            If IsNothing(IconHqRed) Then
                picture.FillRectangle(BrushTaskforce, PosX, PosY - 3, 3, 3)
                picture.FillRectangle(BrushTeam6, PosX + 1, PosY - 2, 1, 1)
            Else
                picture.DrawImage(IconHqRed, PosX - 11, PosY - 8, 23, 16)
            End If
        ElseIf ownr = 7 Then
            ' Team color 7 pairs IconHqGray with BrushTeam7 for the fallback.
            If IsNothing(IconHqGray) Then
                picture.FillRectangle(BrushTaskforce, PosX, PosY - 3, 3, 3)
                picture.FillRectangle(BrushTeam7, PosX + 1, PosY - 2, 1, 1)
            Else
                picture.DrawImage(IconHqGray, PosX - 11, PosY - 8, 23, 16)
            End If
        End If

        ' The headquarters label is built the same way as the other unit kinds', with no text
        ' specific to headquarters.
        If Names Then
            Dim str As String = CStr(CInt(UnitTable(UnitNr).name_id)) & L.GetNumExt(CInt(UnitTable(UnitNr).name_id)) & " " & L.FixName(New String(UnitDataEntries(DTyp).Name))
            Dim sz As Integer = 10
            Dim FntMsg As System.Drawing.Font = New System.Drawing.Font(FF, sz, System.Drawing.FontStyle.Regular)
            picture.DrawString(str, FntMsg, System.Drawing.Brushes.White, PosX, PosY)
            FntMsg.Dispose()
        End If
        picture.Dispose()
        ' Returning Map lets the caller assign or chain the result without tracking that it was
        ' changed in place.
        Return Map
    End Function

    ''' <summary>
    ''' Infantry-symbol version of the same routine, drawing from the IconInfantry set.
    ''' </summary>
    Function DrawInfantry(ByVal Map As Bitmap, ByVal UnitNr As Integer, ByVal Names As Boolean) As Bitmap
        Dim picture As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(Map)
        ' Example: a 1024-pixel-wide map over a TheaterSizeX of 4096 gives a factor of 0.25, so a
        ' unit at x = 1000 lands on column 250.
        Dim SizeFactor As Double = CType(Map.Width, Double) / CType(CampaignTable(0).TheaterSizeX, Double)
        Dim PosX As Integer = CType(UnitTable(UnitNr).x * SizeFactor, Integer)
        ' Continuing that example on a 1024-pixel-high map, y = 400 scales to 100, so PosY = 924.
        Dim PosY As Integer = CType(Map.Height - UnitTable(UnitNr).y * SizeFactor, Integer)
        ' A color index outside 0 to 7 leaves no infantry symbol on the map.
        Dim ownr As Integer = TeamTable(UnitTable(UnitNr).owner).teamColor
        Dim CNr As Integer = UnitTable(UnitNr).entityType - 100
        Dim DTyp As Integer = classTableEntries(CNr).dataType
        If ownr = 0 Then
            If IsNothing(IconInfantryWhite) Then
                picture.FillRectangle(BrushTaskforce, PosX, PosY - 3, 3, 3)
                picture.FillRectangle(BrushTeam0, PosX + 1, PosY - 2, 1, 1)
            Else
                picture.DrawImage(IconInfantryWhite, PosX - 11, PosY - 8, 23, 16)
            End If
        ElseIf ownr = 1 Then
            ' Team color 1 draws IconInfantryGreen, or falls back to the square with BrushTeam1.
            If IsNothing(IconInfantryGreen) Then
                picture.FillRectangle(BrushTaskforce, PosX, PosY - 3, 3, 3)
                picture.FillRectangle(BrushTeam1, PosX + 1, PosY - 2, 1, 1)
            Else
                picture.DrawImage(IconInfantryGreen, PosX - 11, PosY - 8, 23, 16)
            End If
        ElseIf ownr = 2 Then
            If IsNothing(IconInfantryBlue) Then
                picture.FillRectangle(BrushTaskforce, PosX, PosY - 3, 3, 3)
                picture.FillRectangle(BrushTeam2, PosX + 1, PosY - 2, 1, 1)
            Else
                picture.DrawImage(IconInfantryBlue, PosX - 11, PosY - 8, 23, 16)
            End If
        ElseIf ownr = 3 Then
            If IsNothing(IconInfantryBrown) Then
                picture.FillRectangle(BrushTaskforce, PosX, PosY - 3, 3, 3)
                picture.FillRectangle(BrushTeam3, PosX + 1, PosY - 2, 1, 1)
            Else
                picture.DrawImage(IconInfantryBrown, PosX - 11, PosY - 8, 23, 16)
            End If
        ElseIf ownr = 4 Then
            If IsNothing(IconInfantryOrange) Then
                picture.FillRectangle(BrushTaskforce, PosX, PosY - 3, 3, 3)
                picture.FillRectangle(BrushTeam4, PosX + 1, PosY - 2, 1, 1)
            Else
                picture.DrawImage(IconInfantryOrange, PosX - 11, PosY - 8, 23, 16)
            End If
        ElseIf ownr = 5 Then
            If IsNothing(IconInfantryYellow) Then
                picture.FillRectangle(BrushTaskforce, PosX, PosY - 3, 3, 3)
                picture.FillRectangle(BrushTeam5, PosX + 1, PosY - 2, 1, 1)
            Else
                picture.DrawImage(IconInfantryYellow, PosX - 11, PosY - 8, 23, 16)
            End If
        ElseIf ownr = 6 Then
            If IsNothing(IconInfantryRed) Then
                picture.FillRectangle(BrushTaskforce, PosX, PosY - 3, 3, 3)
                picture.FillRectangle(BrushTeam6, PosX + 1, PosY - 2, 1, 1)
            Else
                picture.DrawImage(IconInfantryRed, PosX - 11, PosY - 8, 23, 16)
            End If
        ElseIf ownr = 7 Then
            If IsNothing(IconInfantryGray) Then
                picture.FillRectangle(BrushTaskforce, PosX, PosY - 3, 3, 3)
                picture.FillRectangle(BrushTeam7, PosX + 1, PosY - 2, 1, 1)
            Else
                picture.DrawImage(IconInfantryGray, PosX - 11, PosY - 8, 23, 16)
            End If
        End If

        ' Label drawing depends only on Names, so it happens whichever icon branch ran.
        If Names Then
            Dim str As String = CStr(CInt(UnitTable(UnitNr).name_id)) & L.GetNumExt(CInt(UnitTable(UnitNr).name_id)) & " " & L.FixName(New String(UnitDataEntries(DTyp).Name))
            Dim sz As Integer = 10
            Dim FntMsg As System.Drawing.Font = New System.Drawing.Font(FF, sz, System.Drawing.FontStyle.Regular)
            picture.DrawString(str, FntMsg, System.Drawing.Brushes.White, PosX, PosY)
            FntMsg.Dispose()
        End If
        ' Font and Graphics are both disposed within the call, so repeated calls do not pile up
        ' drawing resources.
        picture.Dispose()
        ' The caller receives the same bitmap, ready for the next unit to be drawn on it.
        Return Map
    End Function

#End Region

End Class
