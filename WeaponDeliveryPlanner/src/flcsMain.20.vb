#Region " Imports "

Option Strict Off

Imports WeaponDeliveryPlanner.ToolBox
Imports BMSUtils.F4files
Imports System.Math
Imports System.Drawing.Drawing2D
Imports WeaponDeliveryPlanner.Constants
Imports BMSUtils.F4Structs
Imports BMSUtils

#End Region

Partial Public Class flcsMain
    Inherits System.Windows.Forms.Form

#Region " Declarations "

    'All new icons

#End Region

#Region " New Functions "

    ''' <summary>
    ''' Draws one highway-strip objective onto Map and returns that same bitmap, not a copy. objNr
    ''' indexes ObjectiveTable; Names adds the objective's name beside the icon.
    ''' </summary>
    Public Function DrawHighwayStrip(ByVal Map As Bitmap, ByVal objNr As Integer, ByVal Names As Boolean) As Bitmap

        ' Draws one objective onto a map bitmap as an icon coloured by its owner and turned to its
        ' orientation. The position comes from scaling the objective's theater coordinates by
        ' Map.Width over a theater size read from CampaignTable(0). The colour comes from
        ' GetObjCurrentOwner through TeamTable. The orientation comes from a chain running from
        ' ObjectiveTable through classTableEntries to ObjectDataEntries. The colour and
        ' orientation together pick one of 32 form-level bitmaps, with a small brush marker drawn
        ' instead when that bitmap is Nothing or the orientation is unknown. The tables, icons,
        ' brushes and FF are shared form state that must be filled before calling, and repeated
        ' calls on one Map layer objectives in call order.
        Dim entryType As Integer
        Dim dataType As Integer
        ' xOrg and yOrg hold the objective's pixel position. They are the anchor for the icon, the
        ' fallback marker and the name alike, so moving one moves all three together.
        Dim xOrg As Integer
        Dim yOrg As Integer
        ' Holds the owner's palette code from TeamTable, not the owner's index, so two teams
        ' sharing a teamColor draw identically.
        Dim teamColor As Integer
        Dim propObjName As String
        Dim propObjNamePos As Integer
        ' Created only when Names is True and disposed straight after its single DrawString call.
        Dim propObjFont As Font
        ' Holds the IconIndex read from ObjectDataEntries, and drives the inner orientation test
        ' in every colour block.
        Dim IconNumber As Integer

        ' All drawing below writes straight into Map's pixels.
        Dim MapG As Graphics = Graphics.FromImage(Map)

        ' Only index 0 of CampaignTable is read, and the one width is used for both axes. Because
        ' any stored value under 1024 is replaced, theaterSizeX is always at least 1024, which
        ' keeps the division below from ever dividing by zero.
        Dim theaterSizeX As Integer  ' since I do not know which array the theatersize is in, I set it to the length of the first array item
        ' A stored size below 1024 is replaced by a fixed one: 2048 when blnLargeThr is set, 1024
        ' otherwise. CampaignTable must hold at least one entry or this index throws.
        If CampaignTable(0).TheaterSizeX < 1024 Then
            ' blnLargeThr is only read here; it matters only when the stored size is under 1024.
            If blnLargeThr Then
                ' The VB / operator yields a Double, 2048.0, which Option Strict Off converts
                ' implicitly to Integer. The quotient is exact, so no rounding takes place.
                theaterSizeX = 4096 / 2 '= 2048
            Else
                theaterSizeX = 4096 / 4 '= 1024
            End If
        Else
            ' A stored size of 1024 or more is taken as it stands, so blnLargeThr has no effect in
            ' this branch.
            theaterSizeX = CampaignTable(0).TheaterSizeX
        End If
        ' Pixels per theater unit, kept as a Double so the fraction survives. Example: a
        ' 2048-pixel-wide map over a 1024-unit theater gives 2.0. The same width-derived factor
        ' also scales y.
        Dim ShiftGraphics As Double = Map.Width / theaterSizeX

        'Draw correct code.
        xOrg = (ObjectiveTable(objNr).x * ShiftGraphics)
        ' Bitmap rows grow downward while the objective's y grows upward, so y is measured up from
        ' the bottom edge. Example: height 2048, y 100 and factor 2.0 give row 1848. Both results
        ' are rounded to Integer on assignment, with halves going to the even number.
        yOrg = Map.Height - (ObjectiveTable(objNr).y * ShiftGraphics)

        'get Team Color 
        dim BTeam as Integer = GetObjCurrentOwner(ObjectiveTable(objNr).id)
        ' An owner with no Team entry falls back to colour 0, white. BTeam must still lie within
        ' TeamTable's bounds.
        If Not IsNothing(TeamTable(BTeam))
			' The owner index from GetObjCurrentOwner serves directly as the TeamTable index. The
			' objective's id, not objNr, is what identifies it to that lookup.
			teamColor = TeamTable(BTeam).teamColor 
		Else
			teamColor = 0
		End if 

        ' Entity types are stored 100 above their index in classTableEntries, so an entityType of
        ' 150 reads entry 50. A value below 100 gives a negative index and throws.
        entryType = ObjectiveTable(objNr).entityType - 100
        propObjNamePos = classTableEntries(entryType).vuClassData.classInfo_(3)
        ' dataType indexes ObjectDataEntries, so the chain runs from the objective entry to the
        ' class entry to the object data entry. An out-of-range index at any step throws before
        ' anything is drawn on Map.
        dataType = classTableEntries(entryType).dataType
        ' IconIndex selects the orientation: 10000 horizontal, 10001 vertical, 10002 the 135 set,
        ' 10003 the 45 set.
        IconNumber = ObjectDataEntries(dataType).IconIndex

        ' teamColor picks the palette: 0 white, 1 green, 2 blue, 3 brown, 4 orange, 5 yellow, 6
        ' red, 7 gray. Any other value matches no branch, so neither icon nor marker is drawn,
        ' though the name still can be.
        If teamColor = 0 Then
            ' Each colour block repeats the same four-way test on IconNumber, and only the
            ' referenced bitmaps differ. A new orientation therefore needs a branch added in all
            ' eight colour blocks, or the missing colours fall through to the marker.
            If IconNumber = 10000 Then
                ' Each bitmap is checked on its own, so one unloaded orientation falls back to the
                ' marker while the other orientations of the same colour still draw as icons.
                If IsNothing(IconAstripHorzWhite) Then
                    ' Fallback when the bitmap is not loaded: a 3x3 BrushApt2 square whose
                    ' bottom-left corner sits on the point, with a one-pixel BrushTeam0 dot in its
                    ' centre. The dot uses BrushTeam0 for every team, so the marker does not show
                    ' the owner's colour.
                    MapG.FillRectangle(BrushApt2, xOrg, yOrg - 3, 3, 3)
                    ' Worked example: a point at (500, 800) fills columns 500 to 502 and rows 797
                    ' to 799, and the dot lands on pixel (501, 798).
                    MapG.FillRectangle(BrushTeam0, xOrg + 1, yOrg - 2, 1, 1)
                Else
                    ' Subtracting half the size centres the icon on the point. CInt rounds halves
                    ' to even, so a 13-pixel width shifts by 6 and a 15-pixel width by 8. Passing
                    ' width and height draws the icon at its pixel size whatever resolution the
                    ' bitmap carries.
                    MapG.DrawImage(IconAstripHorzWhite, xOrg - CInt(IconAstripHorzWhite.Width / 2), yOrg - CInt(IconAstripHorzWhite.Height / 2), IconAstripHorzWhite.Width, IconAstripHorzWhite.Height)
                End If
            ElseIf IconNumber = 10001 Then
                If IsNothing(IconAstripVertWhite) Then
                    MapG.FillRectangle(BrushApt2, xOrg, yOrg - 3, 3, 3)
                    MapG.FillRectangle(BrushTeam0, xOrg + 1, yOrg - 2, 1, 1)
                Else
                    ' Worked example: with xOrg 500, yOrg 800 and a 16 by 32 icon, the image
                    ' covers columns 492 to 507 and rows 784 to 815. The point therefore sits half
                    ' a pixel off the true centre on even sizes.
                    MapG.DrawImage(IconAstripVertWhite, xOrg - CInt(IconAstripVertWhite.Width / 2), yOrg - CInt(IconAstripVertWhite.Height / 2), IconAstripVertWhite.Width, IconAstripVertWhite.Height)
                End If
            ElseIf IconNumber = 10002 Then
                If IsNothing(IconAstrip135White) Then
                    MapG.FillRectangle(BrushApt2, xOrg, yOrg - 3, 3, 3)
                    MapG.FillRectangle(BrushTeam0, xOrg + 1, yOrg - 2, 1, 1)
                Else
                    ' An icon whose point lies near a map edge is simply clipped by GDI+ where it
                    ' runs past the bitmap, rather than raising an error.
                    MapG.DrawImage(IconAstrip135White, xOrg - CInt(IconAstrip135White.Width / 2), yOrg - CInt(IconAstrip135White.Height / 2), IconAstrip135White.Width, IconAstrip135White.Height)
                End If
            ElseIf IconNumber = 10003 Then
                If IsNothing(IconAstrip45White) Then
                    MapG.FillRectangle(BrushApt2, xOrg, yOrg - 3, 3, 3)
                    MapG.FillRectangle(BrushTeam0, xOrg + 1, yOrg - 2, 1, 1)
                Else
                    MapG.DrawImage(IconAstrip45White, xOrg - CInt(IconAstrip45White.Width / 2), yOrg - CInt(IconAstrip45White.Height / 2), IconAstrip45White.Width, IconAstrip45White.Height)
                End If
            Else
                ' An IconIndex outside 10000 to 10003 always gets the marker, even when every
                ' bitmap is loaded.
                MapG.FillRectangle(BrushApt2, xOrg, yOrg - 3, 3, 3)
                ' This marker is identical to the one drawn for a missing bitmap, so on the map an
                ' unknown orientation cannot be told apart from an unloaded icon.
                MapG.FillRectangle(BrushTeam0, xOrg + 1, yOrg - 2, 1, 1)
            End If
        ElseIf teamColor = 1 Then
            ' Green block, teamColor 1, mirrors the white block line for line. Only the Green
            ' bitmaps are referenced here.
            If IconNumber = 10000 Then
                If IsNothing(IconAstripHorzGreen) Then
                    ' The marker brushes are the same as in the white block, so a green-owned
                    ' strip without its bitmap looks exactly like a white-owned one.
                    MapG.FillRectangle(BrushApt2, xOrg, yOrg - 3, 3, 3)
                    MapG.FillRectangle(BrushTeam0, xOrg + 1, yOrg - 2, 1, 1)
                Else
                    MapG.DrawImage(IconAstripHorzGreen, xOrg - CInt(IconAstripHorzGreen.Width / 2), yOrg - CInt(IconAstripHorzGreen.Height / 2), IconAstripHorzGreen.Width, IconAstripHorzGreen.Height)
                End If
            ElseIf IconNumber = 10001 Then
                If IsNothing(IconAstripVertGreen) Then
                    MapG.FillRectangle(BrushApt2, xOrg, yOrg - 3, 3, 3)
                    MapG.FillRectangle(BrushTeam0, xOrg + 1, yOrg - 2, 1, 1)
                Else
                    MapG.DrawImage(IconAstripVertGreen, xOrg - CInt(IconAstripVertGreen.Width / 2), yOrg - CInt(IconAstripVertGreen.Height / 2), IconAstripVertGreen.Width, IconAstripVertGreen.Height)
                End If
            ElseIf IconNumber = 10002 Then
                If IsNothing(IconAstrip135Green) Then
                    MapG.FillRectangle(BrushApt2, xOrg, yOrg - 3, 3, 3)
                    MapG.FillRectangle(BrushTeam0, xOrg + 1, yOrg - 2, 1, 1)
                Else
                    MapG.DrawImage(IconAstrip135Green, xOrg - CInt(IconAstrip135Green.Width / 2), yOrg - CInt(IconAstrip135Green.Height / 2), IconAstrip135Green.Width, IconAstrip135Green.Height)
                End If
            ElseIf IconNumber = 10003 Then
                If IsNothing(IconAstrip45Green) Then
                    MapG.FillRectangle(BrushApt2, xOrg, yOrg - 3, 3, 3)
                    MapG.FillRectangle(BrushTeam0, xOrg + 1, yOrg - 2, 1, 1)
                Else
                    MapG.DrawImage(IconAstrip45Green, xOrg - CInt(IconAstrip45Green.Width / 2), yOrg - CInt(IconAstrip45Green.Height / 2), IconAstrip45Green.Width, IconAstrip45Green.Height)
                End If
            Else
                MapG.FillRectangle(BrushApt2, xOrg, yOrg - 3, 3, 3)
                MapG.FillRectangle(BrushTeam0, xOrg + 1, yOrg - 2, 1, 1)
            End If
        ElseIf teamColor = 2 Then
            ' The colour tests run from 0 to 7 and teamColor holds a single value. At most one
            ' block runs, and at most one icon or marker is drawn per call.
            If IconNumber = 10000 Then
                If IsNothing(IconAstripHorzBlue) Then
                    MapG.FillRectangle(BrushApt2, xOrg, yOrg - 3, 3, 3)
                    MapG.FillRectangle(BrushTeam0, xOrg + 1, yOrg - 2, 1, 1)
                Else
                    ' DrawImage blends the icon's alpha over whatever Map already holds. An
                    ' objective drawn by a later call covers earlier ones where they overlap, so
                    ' the caller's loop order sets the stacking.
                    MapG.DrawImage(IconAstripHorzBlue, xOrg - CInt(IconAstripHorzBlue.Width / 2), yOrg - CInt(IconAstripHorzBlue.Height / 2), IconAstripHorzBlue.Width, IconAstripHorzBlue.Height)
                End If
            ElseIf IconNumber = 10001 Then
                If IsNothing(IconAstripVertBlue) Then
                    MapG.FillRectangle(BrushApt2, xOrg, yOrg - 3, 3, 3)
                    MapG.FillRectangle(BrushTeam0, xOrg + 1, yOrg - 2, 1, 1)
                Else
                    MapG.DrawImage(IconAstripVertBlue, xOrg - CInt(IconAstripVertBlue.Width / 2), yOrg - CInt(IconAstripVertBlue.Height / 2), IconAstripVertBlue.Width, IconAstripVertBlue.Height)
                End If
            ElseIf IconNumber = 10002 Then
                If IsNothing(IconAstrip135Blue) Then
                    MapG.FillRectangle(BrushApt2, xOrg, yOrg - 3, 3, 3)
                    MapG.FillRectangle(BrushTeam0, xOrg + 1, yOrg - 2, 1, 1)
                Else
                    MapG.DrawImage(IconAstrip135Blue, xOrg - CInt(IconAstrip135Blue.Width / 2), yOrg - CInt(IconAstrip135Blue.Height / 2), IconAstrip135Blue.Width, IconAstrip135Blue.Height)
                End If
            ElseIf IconNumber = 10003 Then
                If IsNothing(IconAstrip45Blue) Then
                    MapG.FillRectangle(BrushApt2, xOrg, yOrg - 3, 3, 3)
                    MapG.FillRectangle(BrushTeam0, xOrg + 1, yOrg - 2, 1, 1)
                Else
                    MapG.DrawImage(IconAstrip45Blue, xOrg - CInt(IconAstrip45Blue.Width / 2), yOrg - CInt(IconAstrip45Blue.Height / 2), IconAstrip45Blue.Width, IconAstrip45Blue.Height)
                End If
            Else
                MapG.FillRectangle(BrushApt2, xOrg, yOrg - 3, 3, 3)
                MapG.FillRectangle(BrushTeam0, xOrg + 1, yOrg - 2, 1, 1)
            End If
        ElseIf teamColor = 3 Then
            ' Brown block, teamColor 3: the same four orientation branches with the Brown bitmaps.
            If IconNumber = 10000 Then
                If IsNothing(IconAstripHorzBrown) Then
                    MapG.FillRectangle(BrushApt2, xOrg, yOrg - 3, 3, 3)
                    MapG.FillRectangle(BrushTeam0, xOrg + 1, yOrg - 2, 1, 1)
                Else
                    MapG.DrawImage(IconAstripHorzBrown, xOrg - CInt(IconAstripHorzBrown.Width / 2), yOrg - CInt(IconAstripHorzBrown.Height / 2), IconAstripHorzBrown.Width, IconAstripHorzBrown.Height)
                End If
            ElseIf IconNumber = 10001 Then
                If IsNothing(IconAstripVertBrown) Then
                    MapG.FillRectangle(BrushApt2, xOrg, yOrg - 3, 3, 3)
                    MapG.FillRectangle(BrushTeam0, xOrg + 1, yOrg - 2, 1, 1)
                Else
                    MapG.DrawImage(IconAstripVertBrown, xOrg - CInt(IconAstripVertBrown.Width / 2), yOrg - CInt(IconAstripVertBrown.Height / 2), IconAstripVertBrown.Width, IconAstripVertBrown.Height)
                End If
            ElseIf IconNumber = 10002 Then
                If IsNothing(IconAstrip135Brown) Then
                    MapG.FillRectangle(BrushApt2, xOrg, yOrg - 3, 3, 3)
                    MapG.FillRectangle(BrushTeam0, xOrg + 1, yOrg - 2, 1, 1)
                Else
                    MapG.DrawImage(IconAstrip135Brown, xOrg - CInt(IconAstrip135Brown.Width / 2), yOrg - CInt(IconAstrip135Brown.Height / 2), IconAstrip135Brown.Width, IconAstrip135Brown.Height)
                End If
            ElseIf IconNumber = 10003 Then
                If IsNothing(IconAstrip45Brown) Then
                    MapG.FillRectangle(BrushApt2, xOrg, yOrg - 3, 3, 3)
                    MapG.FillRectangle(BrushTeam0, xOrg + 1, yOrg - 2, 1, 1)
                Else
                    MapG.DrawImage(IconAstrip45Brown, xOrg - CInt(IconAstrip45Brown.Width / 2), yOrg - CInt(IconAstrip45Brown.Height / 2), IconAstrip45Brown.Width, IconAstrip45Brown.Height)
                End If
            Else
                MapG.FillRectangle(BrushApt2, xOrg, yOrg - 3, 3, 3)
                MapG.FillRectangle(BrushTeam0, xOrg + 1, yOrg - 2, 1, 1)
            End If
        ElseIf teamColor = 4 Then
            ' Orange block, teamColor 4: the same structure using the Orange bitmaps.
            If IconNumber = 10000 Then
                If IsNothing(IconAstripHorzOrange) Then
                    MapG.FillRectangle(BrushApt2, xOrg, yOrg - 3, 3, 3)
                    MapG.FillRectangle(BrushTeam0, xOrg + 1, yOrg - 2, 1, 1)
                Else
                    MapG.DrawImage(IconAstripHorzOrange, xOrg - CInt(IconAstripHorzOrange.Width / 2), yOrg - CInt(IconAstripHorzOrange.Height / 2), IconAstripHorzOrange.Width, IconAstripHorzOrange.Height)
                End If
            ElseIf IconNumber = 10001 Then
                If IsNothing(IconAstripVertOrange) Then
                    MapG.FillRectangle(BrushApt2, xOrg, yOrg - 3, 3, 3)
                    MapG.FillRectangle(BrushTeam0, xOrg + 1, yOrg - 2, 1, 1)
                Else
                    MapG.DrawImage(IconAstripVertOrange, xOrg - CInt(IconAstripVertOrange.Width / 2), yOrg - CInt(IconAstripVertOrange.Height / 2), IconAstripVertOrange.Width, IconAstripVertOrange.Height)
                End If
            ElseIf IconNumber = 10002 Then
                If IsNothing(IconAstrip135Orange) Then
                    MapG.FillRectangle(BrushApt2, xOrg, yOrg - 3, 3, 3)
                    MapG.FillRectangle(BrushTeam0, xOrg + 1, yOrg - 2, 1, 1)
                Else
                    MapG.DrawImage(IconAstrip135Orange, xOrg - CInt(IconAstrip135Orange.Width / 2), yOrg - CInt(IconAstrip135Orange.Height / 2), IconAstrip135Orange.Width, IconAstrip135Orange.Height)
                End If
            ElseIf IconNumber = 10003 Then
                If IsNothing(IconAstrip45Orange) Then
                    MapG.FillRectangle(BrushApt2, xOrg, yOrg - 3, 3, 3)
                    MapG.FillRectangle(BrushTeam0, xOrg + 1, yOrg - 2, 1, 1)
                Else
                    MapG.DrawImage(IconAstrip45Orange, xOrg - CInt(IconAstrip45Orange.Width / 2), yOrg - CInt(IconAstrip45Orange.Height / 2), IconAstrip45Orange.Width, IconAstrip45Orange.Height)
                End If
            Else
                MapG.FillRectangle(BrushApt2, xOrg, yOrg - 3, 3, 3)
                MapG.FillRectangle(BrushTeam0, xOrg + 1, yOrg - 2, 1, 1)
            End If
        ElseIf teamColor = 5 Then
            ' Yellow block, teamColor 5: the same structure using the Yellow bitmaps.
            If IconNumber = 10000 Then
                If IsNothing(IconAstripHorzYellow) Then
                    MapG.FillRectangle(BrushApt2, xOrg, yOrg - 3, 3, 3)
                    MapG.FillRectangle(BrushTeam0, xOrg + 1, yOrg - 2, 1, 1)
                Else
                    MapG.DrawImage(IconAstripHorzYellow, xOrg - CInt(IconAstripHorzYellow.Width / 2), yOrg - CInt(IconAstripHorzYellow.Height / 2), IconAstripHorzYellow.Width, IconAstripHorzYellow.Height)
                End If
            ElseIf IconNumber = 10001 Then
                If IsNothing(IconAstripVertYellow) Then
                    MapG.FillRectangle(BrushApt2, xOrg, yOrg - 3, 3, 3)
                    MapG.FillRectangle(BrushTeam0, xOrg + 1, yOrg - 2, 1, 1)
                Else
                    MapG.DrawImage(IconAstripVertYellow, xOrg - CInt(IconAstripVertYellow.Width / 2), yOrg - CInt(IconAstripVertYellow.Height / 2), IconAstripVertYellow.Width, IconAstripVertYellow.Height)
                End If
            ElseIf IconNumber = 10002 Then
                If IsNothing(IconAstrip135Yellow) Then
                    MapG.FillRectangle(BrushApt2, xOrg, yOrg - 3, 3, 3)
                    MapG.FillRectangle(BrushTeam0, xOrg + 1, yOrg - 2, 1, 1)
                Else
                    MapG.DrawImage(IconAstrip135Yellow, xOrg - CInt(IconAstrip135Yellow.Width / 2), yOrg - CInt(IconAstrip135Yellow.Height / 2), IconAstrip135Yellow.Width, IconAstrip135Yellow.Height)
                End If
            ElseIf IconNumber = 10003 Then
                If IsNothing(IconAstrip45Yellow) Then
                    MapG.FillRectangle(BrushApt2, xOrg, yOrg - 3, 3, 3)
                    MapG.FillRectangle(BrushTeam0, xOrg + 1, yOrg - 2, 1, 1)
                Else
                    MapG.DrawImage(IconAstrip45Yellow, xOrg - CInt(IconAstrip45Yellow.Width / 2), yOrg - CInt(IconAstrip45Yellow.Height / 2), IconAstrip45Yellow.Width, IconAstrip45Yellow.Height)
                End If
            Else
                MapG.FillRectangle(BrushApt2, xOrg, yOrg - 3, 3, 3)
                MapG.FillRectangle(BrushTeam0, xOrg + 1, yOrg - 2, 1, 1)
            End If
        ElseIf teamColor = 6 Then
            ' Red block, teamColor 6: the same structure using the Red bitmaps.
            If IconNumber = 10000 Then
                If IsNothing(IconAstripHorzRed) Then
                    MapG.FillRectangle(BrushApt2, xOrg, yOrg - 3, 3, 3)
                    MapG.FillRectangle(BrushTeam0, xOrg + 1, yOrg - 2, 1, 1)
                Else
                    MapG.DrawImage(IconAstripHorzRed, xOrg - CInt(IconAstripHorzRed.Width / 2), yOrg - CInt(IconAstripHorzRed.Height / 2), IconAstripHorzRed.Width, IconAstripHorzRed.Height)
                End If
            ElseIf IconNumber = 10001 Then
                If IsNothing(IconAstripVertRed) Then
                    MapG.FillRectangle(BrushApt2, xOrg, yOrg - 3, 3, 3)
                    MapG.FillRectangle(BrushTeam0, xOrg + 1, yOrg - 2, 1, 1)
                Else
                    MapG.DrawImage(IconAstripVertRed, xOrg - CInt(IconAstripVertRed.Width / 2), yOrg - CInt(IconAstripVertRed.Height / 2), IconAstripVertRed.Width, IconAstripVertRed.Height)
                End If
            ElseIf IconNumber = 10002 Then
                If IsNothing(IconAstrip135Red) Then
                    MapG.FillRectangle(BrushApt2, xOrg, yOrg - 3, 3, 3)
                    MapG.FillRectangle(BrushTeam0, xOrg + 1, yOrg - 2, 1, 1)
                Else
                    MapG.DrawImage(IconAstrip135Red, xOrg - CInt(IconAstrip135Red.Width / 2), yOrg - CInt(IconAstrip135Red.Height / 2), IconAstrip135Red.Width, IconAstrip135Red.Height)
                End If
            ElseIf IconNumber = 10003 Then
                If IsNothing(IconAstrip45Red) Then
                    MapG.FillRectangle(BrushApt2, xOrg, yOrg - 3, 3, 3)
                    MapG.FillRectangle(BrushTeam0, xOrg + 1, yOrg - 2, 1, 1)
                Else
                    MapG.DrawImage(IconAstrip45Red, xOrg - CInt(IconAstrip45Red.Width / 2), yOrg - CInt(IconAstrip45Red.Height / 2), IconAstrip45Red.Width, IconAstrip45Red.Height)
                End If
            Else
                MapG.FillRectangle(BrushApt2, xOrg, yOrg - 3, 3, 3)
                MapG.FillRectangle(BrushTeam0, xOrg + 1, yOrg - 2, 1, 1)
            End If
        ElseIf teamColor = 7 Then
            ' Gray block, teamColor 7, is the last tested value. A teamColor above 7 or below 0
            ' leaves this whole If without a match.
            If IconNumber = 10000 Then
                If IsNothing(IconAstripHorzGray) Then
                    MapG.FillRectangle(BrushApt2, xOrg, yOrg - 3, 3, 3)
                    MapG.FillRectangle(BrushTeam0, xOrg + 1, yOrg - 2, 1, 1)
                Else
                    MapG.DrawImage(IconAstripHorzGray, xOrg - CInt(IconAstripHorzGray.Width / 2), yOrg - CInt(IconAstripHorzGray.Height / 2), IconAstripHorzGray.Width, IconAstripHorzGray.Height)
                End If
            ElseIf IconNumber = 10001 Then
                If IsNothing(IconAstripVertGray) Then
                    MapG.FillRectangle(BrushApt2, xOrg, yOrg - 3, 3, 3)
                    MapG.FillRectangle(BrushTeam0, xOrg + 1, yOrg - 2, 1, 1)
                Else
                    MapG.DrawImage(IconAstripVertGray, xOrg - CInt(IconAstripVertGray.Width / 2), yOrg - CInt(IconAstripVertGray.Height / 2), IconAstripVertGray.Width, IconAstripVertGray.Height)
                End If
            ElseIf IconNumber = 10002 Then
                If IsNothing(IconAstrip135Gray) Then
                    MapG.FillRectangle(BrushApt2, xOrg, yOrg - 3, 3, 3)
                    MapG.FillRectangle(BrushTeam0, xOrg + 1, yOrg - 2, 1, 1)
                Else
                    MapG.DrawImage(IconAstrip135Gray, xOrg - CInt(IconAstrip135Gray.Width / 2), yOrg - CInt(IconAstrip135Gray.Height / 2), IconAstrip135Gray.Width, IconAstrip135Gray.Height)
                End If
            ElseIf IconNumber = 10003 Then
                If IsNothing(IconAstrip45Gray) Then
                    MapG.FillRectangle(BrushApt2, xOrg, yOrg - 3, 3, 3)
                    MapG.FillRectangle(BrushTeam0, xOrg + 1, yOrg - 2, 1, 1)
                Else
                    MapG.DrawImage(IconAstrip45Gray, xOrg - CInt(IconAstrip45Gray.Width / 2), yOrg - CInt(IconAstrip45Gray.Height / 2), IconAstrip45Gray.Width, IconAstrip45Gray.Height)
                End If
            Else
                MapG.FillRectangle(BrushApt2, xOrg, yOrg - 3, 3, 3)
                MapG.FillRectangle(BrushTeam0, xOrg + 1, yOrg - 2, 1, 1)
            End If
        End If

        ' The name is drawn after the icon so the text lies on top of it. Its top-left corner is
        ' the objective point, so the text sits below and to the right of the icon centre. Size 10
        ' is in points, the Font default unit, and FF must be set before Names is True.
        If Names Then
            ' The name is fetched by the objective's id, the same key used for the owner lookup,
            ' so objNr only ever indexes ObjectiveTable.
            propObjName = GetObjTName(ObjectiveTable(objNr).id)
            ' A fresh Font is built per call rather than kept on the form. Drawing many names
            ' therefore creates and frees one font per objective.
            propObjFont = New Font(FF, 10, FontStyle.Regular)
            ' Brushes.White is a shared system brush, so it is not disposed here. The text is
            ' white for every owner whatever teamColor was chosen above. The text is drawn at the
            ' unrounded origin of the objective point and is not clipped to the icon.
            MapG.DrawString(propObjName, propObjFont, Brushes.White, xOrg, yOrg)
            ' The font is disposed immediately, since nothing after DrawString uses it.
            propObjFont.Dispose()
            ' This test only writes a line to the debug listeners for one objective name and
            ' changes nothing drawn. Debug.WriteLine is conditional on the DEBUG symbol, so builds
            ' without it drop the call.
            If propObjName = "Mirim Airbase" Then
                Debug.WriteLine("Stop")
            End If
        End If

        ' Disposing the Graphics releases it but keeps every pixel drawn into Map. It must come
        ' after the last draw call, since MapG cannot be used once disposed.
        MapG.Dispose()
        ' The same Map instance passed in is handed back, so the caller sees the new drawing
        ' whether or not it uses the return value.
        Return Map

    End Function

#End Region

End Class
