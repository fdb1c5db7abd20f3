' Draws individual towed-artillery and naval units onto a campaign map bitmap, one unit per call.
' Every method follows the same path. It opens a Graphics on the caller's bitmap and converts the
' unit's theater position to pixels with the Y axis flipped. It then picks the icon that matches
' the owning team's color number, 0 through 7, and falls back to a small two-brush box when that
' icon was never loaded. Finally it can add a text label, disposes the Graphics and returns the
' same bitmap. All methods read shared state: CampaignTable, UnitTable, TeamTable,
' classTableEntries, UnitDataEntries, the icon and brush fields and FF, so these must be filled
' before any call.
Imports System.Drawing.Imaging
Imports System.Math
Imports System.Threading.Thread
Imports System.Drawing
Imports BMSUtils
Imports WeaponDeliveryPlanner.Types
Imports WeaponDeliveryPlanner.Constants
Imports WeaponDeliveryPlanner.Common
Imports WeaponDeliveryPlanner.Win_Util
Imports WeaponDeliveryPlanner.ioBMS
Imports WeaponDeliveryPlanner.Manual
Imports WeaponDeliveryPlanner.ioServer

Partial Public Class flcsMain
    Inherits System.Windows.Forms.Form

#Region "SubRoutines"

    ''' <summary>
    ''' Draws the towed-artillery unit at UnitTable(UnitNr) onto Map and returns that same Bitmap
    ''' instance, so a caller can pass the result straight into the next Draw call. When Names is
    ''' True a text label is added beside the marker.
    ''' </summary>
    Public Function DrawTowedArt(ByVal Map As Bitmap, ByVal UnitNr As Integer, ByVal Names As Boolean) As Bitmap
        Dim Grafic As System.Drawing.Graphics
        ' The Graphics writes directly into the caller's bitmap, so every fill and image below
        ' changes Map itself. Only the Graphics is disposed at the end, never the bitmap.
        Grafic = System.Drawing.Graphics.FromImage(Map)
        Dim Scale As Double
        ' Pixels per theater unit, taken from the width only. The same factor is also applied to
        ' y, which assumes the bitmap's aspect matches the theater's. For example, Width 1024 with
        ' TheaterSizeX 2048 gives 0.5. A TheaterSizeX of 0 makes the Double division infinite, and
        ' the CInt calls below then throw OverflowException.
        Scale = Map.Width / CampaignTable(0).TheaterSizeX
        Dim x As Integer = CInt(UnitTable(UnitNr).x * Scale)
        ' Theater y grows upward while bitmap rows grow downward, hence the subtraction. With
        ' Height 1024, Scale 0.5 and unit y 100, the row is 1024 - 50 = 974.
        Dim y As Integer = CInt(Map.Height - UnitTable(UnitNr).y * Scale)
        Dim TeamColorNr As Integer
        ' The owner field indexes TeamTable. The team's color number alone chooses both the icon
        ' variant and the fallback brush below.
        TeamColorNr = TeamTable(UnitTable(UnitNr).owner).teamColor
        ' Class entries are addressed by entityType minus 100, so entityType 250 reads
        ' classTableEntries(150). Its dataType then indexes UnitDataEntries, which this method
        ' uses only for the label name.
        Dim ClassIndex As Integer = UnitTable(UnitNr).entityType - 100
        Dim UnitDataID As Integer = classTableEntries(ClassIndex).dataType
        ' Each color number from 0 to 7 has its own branch. Any other value matches none, so no
        ' marker is drawn, although the label below is still drawn when Names is set.
        If TeamColorNr = 0 Then
            ' This fallback covers an icon bitmap that was never loaded. It draws a 3x3
            ' BrushTaskforce box covering columns x to x+2 and rows y-3 to y-1, then a single
            ' team-colored pixel at (x+1, y-2), the exact centre of that box.
            If IsNothing(IconTowedArtWhite) Then
                Grafic.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                Grafic.FillRectangle(BrushTeam0, x + 1, y - 2, 1, 1)
            Else
                ' The 23x16 icon is shifted by (-11, -8), so it spans columns x-11 to x+11 and
                ' rows y-8 to y+7, roughly centred on the unit point.
                Grafic.DrawImage(IconTowedArtWhite, x - 11, y - 8, 23, 16)

            End If
        ElseIf TeamColorNr = 1 Then
            If IsNothing(IconTowedArtGreen) Then
                Grafic.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                Grafic.FillRectangle(BrushTeam1, x + 1, y - 2, 1, 1)
            Else
                Grafic.DrawImage(IconTowedArtGreen, x - 11, y - 8, 23, 16)
            End If
        ElseIf TeamColorNr = 2 Then
            If IsNothing(IconTowedArtBlue) Then
                Grafic.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                Grafic.FillRectangle(BrushTeam2, x + 1, y - 2, 1, 1)
            Else
                Grafic.DrawImage(IconTowedArtBlue, x - 11, y - 8, 23, 16)
            End If
        ElseIf TeamColorNr = 3 Then
            If IsNothing(IconTowedArtBrown) Then
                Grafic.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                Grafic.FillRectangle(BrushTeam3, x + 1, y - 2, 1, 1)
            Else
                Grafic.DrawImage(IconTowedArtBrown, x - 11, y - 8, 23, 16)
            End If
        ElseIf TeamColorNr = 4 Then
            If IsNothing(IconTowedArtOrange) Then
                Grafic.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                Grafic.FillRectangle(BrushTeam4, x + 1, y - 2, 1, 1)
            Else
                Grafic.DrawImage(IconTowedArtOrange, x - 11, y - 8, 23, 16)
            End If
        ElseIf TeamColorNr = 5 Then
            If IsNothing(IconTowedArtYellow) Then
                Grafic.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                Grafic.FillRectangle(BrushTeam5, x + 1, y - 2, 1, 1)
            Else
                Grafic.DrawImage(IconTowedArtYellow, x - 11, y - 8, 23, 16)
            End If
        ElseIf TeamColorNr = 6 Then
            If IsNothing(IconTowedArtRed) Then
                Grafic.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                Grafic.FillRectangle(BrushTeam6, x + 1, y - 2, 1, 1)
            Else
                Grafic.DrawImage(IconTowedArtRed, x - 11, y - 8, 23, 16)
            End If
        ElseIf TeamColorNr = 7 Then
            If IsNothing(IconTowedArtGray) Then
                Grafic.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                Grafic.FillRectangle(BrushTeam7, x + 1, y - 2, 1, 1)
            Else
                Grafic.DrawImage(IconTowedArtGray, x - 11, y - 8, 23, 16)
            End If
        End If
        ' The label is the unit's name_id number, then the suffix from L.GetNumExt, a space and
        ' the type name passed through L.FixName. For a name_id of 3 the text starts with "3"
        ' followed by whatever GetNumExt returns for 3.
        If Names Then
            Dim buffer As String
            buffer = CStr(UnitTable(UnitNr).name_id) & L.GetNumExt(CInt(UnitTable(UnitNr).name_id)) & " " & L.FixName(UnitDataEntries(UnitDataID).Name)
            Dim fs As Integer = 10
            ' A fresh 10-point Font is built from FF on every labelled call and disposed right
            ' after drawing, so repeated redraws do not keep font handles alive.
            Dim f As Font = New Font(FF, fs, FontStyle.Regular)
            ' The text's top-left corner sits on the unit point itself, so the label overlaps the
            ' lower-right quarter of the icon rather than sitting beside it.
            Grafic.DrawString(buffer, f, Brushes.White, x, y)
            f.Dispose()
        End If
        ' Only the Graphics wrapper is released here. The returned object is the caller's own
        ' bitmap, not a copy.
        Grafic.Dispose()
        Return Map
    End Function

    ''' <summary>
    ''' Same flow as DrawTowedArt, using the cruiser icon set. The icon box is wider and flatter
    ''' (34x12 instead of 23x16), while the fallback box and label are identical.
    ''' </summary>
    Public Function DrawCruiser(ByVal Map As Bitmap, ByVal UnitNr As Integer, ByVal Names As Boolean) As Bitmap
        Dim Grafic As System.Drawing.Graphics
        Grafic = System.Drawing.Graphics.FromImage(Map)
        Dim Scale As Double
        ' Scaling and Y flip match DrawTowedArt, so cruisers line up with every other unit drawn
        ' on the same map.
        Scale = Map.Width / CampaignTable(0).TheaterSizeX
        Dim x As Integer = CInt(UnitTable(UnitNr).x * Scale)
        Dim y As Integer = CInt(Map.Height - UnitTable(UnitNr).y * Scale)
        Dim TeamColorNr As Integer
        TeamColorNr = TeamTable(UnitTable(UnitNr).owner).teamColor
        ' The class index is entityType minus 100, and its dataType supplies the UnitDataEntries
        ' row whose Name appears in the label.
        Dim ClassIndex As Integer = UnitTable(UnitNr).entityType - 100
        Dim UnitDataID As Integer = classTableEntries(ClassIndex).dataType
        ' A color number outside 0 to 7 skips every branch, leaving only the optional label.
        If TeamColorNr = 0 Then
            If IsNothing(IconCruiserWhite) Then
                Grafic.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                Grafic.FillRectangle(BrushTeam0, x + 1, y - 2, 1, 1)
            Else
                ' The 34x12 icon starts 16 pixels left and 6 pixels up, spanning x-16 to x+17 and
                ' y-6 to y+5. Its centre is at x+1, one pixel right of the unit point, and its
                ' vertical centre is on the point.
                Grafic.DrawImage(IconCruiserWhite, x - 16, y - 6, 34, 12)

            End If
        ElseIf TeamColorNr = 1 Then
            If IsNothing(IconCruiserGreen) Then
                Grafic.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                Grafic.FillRectangle(BrushTeam1, x + 1, y - 2, 1, 1)
            Else
                Grafic.DrawImage(IconCruiserGreen, x - 16, y - 6, 34, 12)

            End If
        ElseIf TeamColorNr = 2 Then
            If IsNothing(IconCruiserBlue) Then
                Grafic.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                Grafic.FillRectangle(BrushTeam2, x + 1, y - 2, 1, 1)
            Else
                Grafic.DrawImage(IconCruiserBlue, x - 16, y - 6, 34, 12)

            End If
        ElseIf TeamColorNr = 3 Then
            If IsNothing(IconCruiserBrown) Then
                Grafic.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                Grafic.FillRectangle(BrushTeam3, x + 1, y - 2, 1, 1)
            Else
                Grafic.DrawImage(IconCruiserBrown, x - 16, y - 6, 34, 12)

            End If
        ElseIf TeamColorNr = 4 Then
            If IsNothing(IconCruiserOrange) Then
                Grafic.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                Grafic.FillRectangle(BrushTeam4, x + 1, y - 2, 1, 1)
            Else
                Grafic.DrawImage(IconCruiserOrange, x - 16, y - 6, 34, 12)

            End If
        ElseIf TeamColorNr = 5 Then
            If IsNothing(IconCruiserYellow) Then
                Grafic.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                Grafic.FillRectangle(BrushTeam5, x + 1, y - 2, 1, 1)
            Else
                Grafic.DrawImage(IconCruiserYellow, x - 16, y - 6, 34, 12)
            End If
        ElseIf TeamColorNr = 6 Then
            If IsNothing(IconCruiserRed) Then
                Grafic.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                Grafic.FillRectangle(BrushTeam6, x + 1, y - 2, 1, 1)
            Else
                Grafic.DrawImage(IconCruiserRed, x - 16, y - 6, 34, 12)

            End If
        ElseIf TeamColorNr = 7 Then
            If IsNothing(IconCruiserGray) Then
                Grafic.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                Grafic.FillRectangle(BrushTeam7, x + 1, y - 2, 1, 1)
            Else
                Grafic.DrawImage(IconCruiserGray, x - 16, y - 6, 34, 12)

            End If
        End If
        ' The label uses the same text, font and anchor as the other Draw methods, so labels of
        ' mixed unit types look consistent.
        If Names Then
            Dim buffer As String
            buffer = CStr(UnitTable(UnitNr).name_id) & L.GetNumExt(CInt(UnitTable(UnitNr).name_id)) & " " & L.FixName(UnitDataEntries(UnitDataID).Name)
            Dim fs As Integer = 10
            Dim f As Font = New Font(FF, fs, FontStyle.Regular)
            Grafic.DrawString(buffer, f, Brushes.White, x, y)
            f.Dispose()
        End If
        ' Disposing here before returning matters because callers may draw many units in a row;
        ' each call owns and frees exactly one Graphics.
        Grafic.Dispose()
        Return Map
    End Function

    ''' <summary>
    ''' Draws one destroyer with the destroyer icon set. Geometry, fallback and label are the same
    ''' as DrawCruiser, so a change to one should normally be mirrored in the others.
    ''' </summary>
    Public Function DrawDestroyer(ByVal Map As Bitmap, ByVal UnitNr As Integer, ByVal Names As Boolean) As Bitmap
        Dim Grafic As System.Drawing.Graphics
        Grafic = System.Drawing.Graphics.FromImage(Map)
        Dim Scale As Double
        ' The Scale and Y-flip formula must stay identical to the other Draw methods, otherwise
        ' destroyers would drift relative to units drawn by them.
        Scale = Map.Width / CampaignTable(0).TheaterSizeX
        Dim x As Integer = CInt(UnitTable(UnitNr).x * Scale)
        Dim y As Integer = CInt(Map.Height - UnitTable(UnitNr).y * Scale)
        Dim TeamColorNr As Integer
        TeamColorNr = TeamTable(UnitTable(UnitNr).owner).teamColor
        Dim ClassIndex As Integer = UnitTable(UnitNr).entityType - 100    'index in classTableEntries
        Dim UnitDataID As Integer = classTableEntries(ClassIndex).dataType
        ' The teamColor from the owner's TeamTable row picks the branch. Values 0 to 7 map to
        ' White, Green, Blue, Brown, Orange, Yellow, Red and Gray icons in that order.
        If TeamColorNr = 0 Then
            If IsNothing(IconDestroyerWhite) Then
                ' The fallback box is used when the icon for this color is Nothing. The outer
                ' BrushTaskforce square is the same for every team; only the centre pixel's brush
                ' differs.
                Grafic.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                Grafic.FillRectangle(BrushTeam0, x + 1, y - 2, 1, 1)
            Else
                ' Destroyer icons use the same 34x12 box and (-16, -6) offset as cruisers, so both
                ' ship types occupy the same footprint on the map.
                Grafic.DrawImage(IconDestroyerWhite, x - 16, y - 6, 34, 12)

            End If
        ElseIf TeamColorNr = 1 Then
            If IsNothing(IconDestroyerGreen) Then
                Grafic.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                Grafic.FillRectangle(BrushTeam1, x + 1, y - 2, 1, 1)
            Else
                Grafic.DrawImage(IconDestroyerGreen, x - 16, y - 6, 34, 12)
            End If
        ElseIf TeamColorNr = 2 Then
            If IsNothing(IconDestroyerBlue) Then
                Grafic.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                Grafic.FillRectangle(BrushTeam2, x + 1, y - 2, 1, 1)
            Else
                Grafic.DrawImage(IconDestroyerBlue, x - 16, y - 6, 34, 12)
            End If
        ElseIf TeamColorNr = 3 Then
            If IsNothing(IconDestroyerBrown) Then
                Grafic.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                Grafic.FillRectangle(BrushTeam3, x + 1, y - 2, 1, 1)
            Else
                Grafic.DrawImage(IconDestroyerBrown, x - 16, y - 6, 34, 12)
            End If
        ElseIf TeamColorNr = 4 Then
            If IsNothing(IconDestroyerOrange) Then

                Grafic.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                Grafic.FillRectangle(BrushTeam4, x + 1, y - 2, 1, 1)
            Else
                Grafic.DrawImage(IconDestroyerOrange, x - 16, y - 6, 34, 12)
            End If
        ElseIf TeamColorNr = 5 Then
            If IsNothing(IconDestroyerYellow) Then
                Grafic.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                Grafic.FillRectangle(BrushTeam5, x + 1, y - 2, 1, 1)
            Else
                Grafic.DrawImage(IconDestroyerYellow, x - 16, y - 6, 34, 12)
            End If
        ElseIf TeamColorNr = 6 Then
            If IsNothing(IconDestroyerRed) Then
                Grafic.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                Grafic.FillRectangle(BrushTeam6, x + 1, y - 2, 1, 1)
            Else
                Grafic.DrawImage(IconDestroyerRed, x - 16, y - 6, 34, 12)
            End If
        ElseIf TeamColorNr = 7 Then
            If IsNothing(IconDestroyerGray) Then
                Grafic.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                Grafic.FillRectangle(BrushTeam7, x + 1, y - 2, 1, 1)
            Else
                Grafic.DrawImage(IconDestroyerGray, x - 16, y - 6, 34, 12)
            End If
        End If
        ' The label anchors at the unit point with its top-left corner there, drawing down and to
        ' the right of the marker's centre.
        If Names Then
            Dim buffer As String = CStr(UnitTable(UnitNr).name_id) & L.GetNumExt(CInt(UnitTable(UnitNr).name_id)) & " " & L.FixName(UnitDataEntries(UnitDataID).Name)
            Dim fs As Integer = 10
            Dim f As Font = New Font(FF, fs, FontStyle.Regular)
            Grafic.DrawString(buffer, f, Brushes.White, x, y)
            f.Dispose()
        End If
        ' The caller keeps ownership of Map; only the temporary Graphics created above is
        ' disposed.
        Grafic.Dispose()
        Return Map
    End Function

    ''' <summary>
    ''' Draws one frigate with the frigate icon set, following the same scale, color-branch,
    ''' fallback and label steps as DrawDestroyer.
    ''' </summary>
    Public Function DrawFrigate(ByVal Map As Bitmap, ByVal UnitNr As Integer, ByVal Names As Boolean) As Bitmap
        Dim Grafic As System.Drawing.Graphics
        Grafic = System.Drawing.Graphics.FromImage(Map)
        Dim Scale As Double
        ' The map width over theater width gives pixels per theater unit. A map half as wide as
        ' the theater gives 0.5, so theater x 300 lands on column 150.
        Scale = Map.Width / CampaignTable(0).TheaterSizeX
        Dim x As Integer = CInt(UnitTable(UnitNr).x * Scale)
        Dim y As Integer = CInt(Map.Height - UnitTable(UnitNr).y * Scale)
        Dim TeamColorNr As Integer
        TeamColorNr = TeamTable(UnitTable(UnitNr).owner).teamColor
        Dim ClassIndex As Integer = UnitTable(UnitNr).entityType - 100
        Dim UnitDataID As Integer = classTableEntries(ClassIndex).dataType
        ' Each branch first checks whether that color's frigate icon was loaded before choosing
        ' between the image and the fallback box.
        If TeamColorNr = 0 Then
            If IsNothing(IconFrigateWhite) Then
                Grafic.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                Grafic.FillRectangle(BrushTeam0, x + 1, y - 2, 1, 1)
            Else
                ' Same 34x12 footprint and offset as the other ships, with the image centred one
                ' pixel right of the unit point.
                Grafic.DrawImage(IconFrigateWhite, x - 16, y - 6, 34, 12)

            End If
        ElseIf TeamColorNr = 1 Then
            If IsNothing(IconFrigateGreen) Then
                Grafic.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                Grafic.FillRectangle(BrushTeam1, x + 1, y - 2, 1, 1)
            Else
                Grafic.DrawImage(IconFrigateGreen, x - 16, y - 6, 34, 12)

            End If
        ElseIf TeamColorNr = 2 Then
            If IsNothing(IconFrigateBlue) Then
                Grafic.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                Grafic.FillRectangle(BrushTeam2, x + 1, y - 2, 1, 1)
            Else
                Grafic.DrawImage(IconFrigateBlue, x - 16, y - 6, 34, 12)

            End If
        ElseIf TeamColorNr = 3 Then
            If IsNothing(IconFrigateBrown) Then
                Grafic.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                Grafic.FillRectangle(BrushTeam3, x + 1, y - 2, 1, 1)
            Else
                Grafic.DrawImage(IconFrigateBrown, x - 16, y - 6, 34, 12)

            End If
        ElseIf TeamColorNr = 4 Then
            If IsNothing(IconFrigateOrange) Then
                Grafic.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                Grafic.FillRectangle(BrushTeam4, x + 1, y - 2, 1, 1)
            Else
                Grafic.DrawImage(IconFrigateOrange, x - 16, y - 6, 34, 12)

            End If
        ElseIf TeamColorNr = 5 Then
            If IsNothing(IconFrigateYellow) Then
                Grafic.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                Grafic.FillRectangle(BrushTeam5, x + 1, y - 2, 1, 1)
            Else
                Grafic.DrawImage(IconFrigateYellow, x - 16, y - 6, 34, 12)

            End If
        ElseIf TeamColorNr = 6 Then
            If IsNothing(IconFrigateRed) Then
                Grafic.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                Grafic.FillRectangle(BrushTeam6, x + 1, y - 2, 1, 1)
            Else
                Grafic.DrawImage(IconFrigateRed, x - 16, y - 6, 34, 12)

            End If
        ElseIf TeamColorNr = 7 Then
            If IsNothing(IconFrigateGray) Then
                Grafic.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                Grafic.FillRectangle(BrushTeam7, x + 1, y - 2, 1, 1)
            Else
                Grafic.DrawImage(IconFrigateGray, x - 16, y - 6, 34, 12)

            End If
        End If
        ' The UnitDataID found earlier is used here to fetch the type name. An out-of-range
        ' dataType would fail only when labels are requested.
        If Names Then
            Dim buffer As String = CStr(UnitTable(UnitNr).name_id) & L.GetNumExt(CInt(UnitTable(UnitNr).name_id)) & " " & L.FixName(UnitDataEntries(UnitDataID).Name)
            Dim fs As Integer = 10
            Dim f As Font = New Font(FF, fs, FontStyle.Regular)
            Grafic.DrawString(buffer, f, Brushes.White, x, y)
            f.Dispose()
        End If
        Grafic.Dispose()
        Return Map
    End Function

    ''' <summary>
    ''' Draws one PT boat with the PtBoat icon set, following the same steps as the other ship
    ''' methods.
    ''' </summary>
    Public Function DrawPtBoat(ByVal Map As Bitmap, ByVal UnitNr As Integer, ByVal Names As Boolean) As Bitmap
        Dim Grafic As System.Drawing.Graphics
        Grafic = System.Drawing.Graphics.FromImage(Map)
        Dim Scale As Double
        Scale = Map.Width / CampaignTable(0).TheaterSizeX
        Dim x As Integer = CInt(UnitTable(UnitNr).x * Scale)
        ' Y is measured from the bottom: with Height 800, Scale 1 and unit y 800, the result is
        ' row 0, the top edge of the bitmap.
        Dim y As Integer = CInt(Map.Height - UnitTable(UnitNr).y * Scale)
        Dim TeamColorNr As Integer
        TeamColorNr = TeamTable(UnitTable(UnitNr).owner).teamColor
        Dim ClassIndex As Integer = UnitTable(UnitNr).entityType - 100
        Dim UnitDataID As Integer = classTableEntries(ClassIndex).dataType
        ' The eight color branches mirror the other methods exactly. A new team color would need a
        ' new branch and icon field in every Draw method.
        If TeamColorNr = 0 Then
            If IsNothing(IconPtBoatWhite) Then
                Grafic.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                Grafic.FillRectangle(BrushTeam0, x + 1, y - 2, 1, 1)
            Else
                ' PT boats share the 34x12 ship box rather than a smaller one, so they appear the
                ' same size as cruisers and destroyers.
                Grafic.DrawImage(IconPtBoatWhite, x - 16, y - 6, 34, 12)

            End If
        ElseIf TeamColorNr = 1 Then
            If IsNothing(IconPtBoatGreen) Then
                Grafic.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                Grafic.FillRectangle(BrushTeam1, x + 1, y - 2, 1, 1)
            Else
                Grafic.DrawImage(IconPtBoatGreen, x - 16, y - 6, 34, 12)
            End If
        ElseIf TeamColorNr = 2 Then
            If IsNothing(IconPtBoatBlue) Then
                Grafic.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                Grafic.FillRectangle(BrushTeam2, x + 1, y - 2, 1, 1)
            Else
                Grafic.DrawImage(IconPtBoatBlue, x - 16, y - 6, 34, 12)
            End If
        ElseIf TeamColorNr = 3 Then
            If IsNothing(IconPtBoatBrown) Then
                Grafic.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                Grafic.FillRectangle(BrushTeam3, x + 1, y - 2, 1, 1)
            Else
                Grafic.DrawImage(IconPtBoatBrown, x - 16, y - 6, 34, 12)
            End If
        ElseIf TeamColorNr = 4 Then
            If IsNothing(IconPtBoatOrange) Then
                Grafic.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                Grafic.FillRectangle(BrushTeam4, x + 1, y - 2, 1, 1)
            Else
                Grafic.DrawImage(IconPtBoatOrange, x - 16, y - 6, 34, 12)
            End If
        ElseIf TeamColorNr = 5 Then
            If IsNothing(IconPtBoatYellow) Then
                Grafic.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                Grafic.FillRectangle(BrushTeam5, x + 1, y - 2, 1, 1)
            Else
                Grafic.DrawImage(IconPtBoatYellow, x - 16, y - 6, 34, 12)
            End If
        ElseIf TeamColorNr = 6 Then
            If IsNothing(IconPtBoatRed) Then
                Grafic.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                Grafic.FillRectangle(BrushTeam6, x + 1, y - 2, 1, 1)
            Else
                Grafic.DrawImage(IconPtBoatRed, x - 16, y - 6, 34, 12)
            End If
        ElseIf TeamColorNr = 7 Then
            If IsNothing(IconPtBoatGray) Then
                Grafic.FillRectangle(BrushTaskforce, x, y - 3, 3, 3)
                Grafic.FillRectangle(BrushTeam7, x + 1, y - 2, 1, 1)
            Else
                Grafic.DrawImage(IconPtBoatGray, x - 16, y - 6, 34, 12)
            End If
        End If
        ' The label is drawn in Brushes.White regardless of team color, so it shows on dark maps
        ' but may be hard to read on light areas.
        If Names Then
            Dim buffer As String = CStr(UnitTable(UnitNr).name_id) & L.GetNumExt(CInt(UnitTable(UnitNr).name_id)) & " " & L.FixName(UnitDataEntries(UnitDataID).Name)
            Dim fs As Integer = 10
            Dim f As Font = New Font(FF, fs, FontStyle.Regular)
            Grafic.DrawString(buffer, f, Brushes.White, x, y)
            f.Dispose()
        End If
        ' Releases the Graphics created at the start. The bitmap returned next is the same
        ' instance that was passed in.
        Grafic.Dispose()
        Return Map
    End Function

#End Region

End Class
