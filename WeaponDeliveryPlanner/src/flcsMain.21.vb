' Draws one campaign entity at a time onto a map bitmap: road intersections, navigation beacons,
' squadrons and air-defence units. Each method scales the entity's theater coordinates by the
' bitmap width and flips Y so that theater north is at the top of the image. It then picks an icon
' variant from the owner's team color (0 to 7). If that icon is not loaded, it draws a small
' square fallback marker instead. When Names is set, it also writes a text label at the point. The
' passed bitmap is drawn on and returned as the same instance, so callers can run several of these
' methods on one map in sequence.
Imports BMSUtils
Imports BMSUtils.Common
Imports System.Drawing.Imaging
Imports BMSUtils.F4Structs


Partial Public Class flcsMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' objNr indexes ObjectiveTable. The owner comes from GetObjCurrentOwner on the objective's id.
    ''' A team color outside 0 to 7 draws no marker, but the label is still drawn when Names is set.
    ''' </summary>
    Public Function DrawIntersection(ByVal Map As Bitmap, ByVal objNr As Integer, ByVal Names As Boolean) As Bitmap

        Dim g As Graphics = Graphics.FromImage(Map)
        ' Pixels per theater unit, derived from the width and also used for Y. Example: a
        ' 2048-pixel map over a theater of size 1024 gives scale 2, so an objective at (300, 100)
        ' on a 2048-high map lands at X = 600, Y = 2048 - 200 = 1848.
        Dim scale As Double = Map.Width / CampaignTable(0).TheaterSizeX

        Dim X As Integer = CInt(ObjectiveTable(objNr).x * scale)
        ' Theater Y grows northward while bitmap rows grow downward, so Y is measured up from the
        ' bottom edge.
        Dim Y As Integer = CInt(Map.Height - ObjectiveTable(objNr).y * scale)

        Dim TeamNr As Integer = Nothing
        Dim TeamColor As Integer

        TeamNr = GetObjCurrentOwner(ObjectiveTable(objNr).id)
        ' An owner number that does not index TeamTable throws here. The catch logs the objective
        ' number and falls back to color 0, so the marker is still drawn in the white variant.
        Try
            TeamColor = TeamTable(TeamNr).teamColor
        Catch ex As Exception
            Debug.WriteLine("Intersection team color for ObjNr: " & objNr)
            TeamColor = 0
        End Try

        ' Every color branch has the same shape. A loaded icon is drawn at 12x12 with its top-left
        ' at (X-6, Y-6), centered on the point. Without the icon, a 3x3 square is drawn with its
        ' top-left at (X, Y-3), with a one-pixel team-brush dot at its center (X+1, Y-2).
        If TeamColor = 0 Then
            If IsNothing(IconIntersectionWhite) Then
                g.FillRectangle(BrushCCC, X, Y - 3, 3, 3)
                g.FillRectangle(BrushTeam0, X + 1, Y - 2, 1, 1)
            Else
                g.DrawImage(IconIntersectionWhite, X - 6, Y - 6, 12, 12)
            End If

        ElseIf TeamColor = 1 Then
            If IsNothing(IconIntersectionGreen) Then
                g.FillRectangle(BrushCCC, X, Y - 3, 3, 3)
                g.FillRectangle(BrushTeam1, X + 1, Y - 2, 1, 1)
            Else
                g.DrawImage(IconIntersectionGreen, X - 6, Y - 6, 12, 12)
            End If

        ElseIf TeamColor = 2 Then
            If IsNothing(IconIntersectionBlue) Then
                g.FillRectangle(BrushCCC, X, Y - 3, 3, 3)
                g.FillRectangle(BrushTeam2, X + 1, Y - 2, 1, 1)
            Else
                g.DrawImage(IconIntersectionBlue, X - 6, Y - 6, 12, 12)
            End If

        ElseIf TeamColor = 3 Then
            If IsNothing(IconIntersectionBrown) Then
                g.FillRectangle(BrushCCC, X, Y - 3, 3, 3)
                g.FillRectangle(BrushTeam3, X + 1, Y - 2, 1, 1)
            Else
                g.DrawImage(IconIntersectionBrown, X - 6, Y - 6, 12, 12)
            End If

        ElseIf TeamColor = 4 Then
            If IsNothing(IconIntersectionOrange) Then
                g.FillRectangle(BrushCCC, X, Y - 3, 3, 3)
                g.FillRectangle(BrushTeam4, X + 1, Y - 2, 1, 1)
            Else
                g.DrawImage(IconIntersectionOrange, X - 6, Y - 6, 12, 12)
            End If

        ElseIf TeamColor = 5 Then
            If IsNothing(IconIntersectionYellow) Then
                g.FillRectangle(BrushCCC, X, Y - 3, 3, 3)
                g.FillRectangle(BrushTeam5, X + 1, Y - 2, 1, 1)
            Else
                g.DrawImage(IconIntersectionYellow, X - 6, Y - 6, 12, 12)
            End If

        ElseIf TeamColor = 6 Then
            If IsNothing(IconIntersectionRed) Then
                g.FillRectangle(BrushCCC, X, Y - 3, 3, 3)
                g.FillRectangle(BrushTeam6, X + 1, Y - 2, 1, 1)
            Else
                g.DrawImage(IconIntersectionRed, X - 6, Y - 6, 12, 12)
            End If

        ElseIf TeamColor = 7 Then
            If IsNothing(IconIntersectionGray) Then
                g.FillRectangle(BrushCCC, X, Y - 3, 3, 3)
                g.FillRectangle(BrushTeam7, X + 1, Y - 2, 1, 1)
            Else
                g.DrawImage(IconIntersectionGray, X - 6, Y - 6, 12, 12)
            End If
        End If


        ' The label's top-left corner sits on the point itself, so the text starts at the icon's
        ' center and runs right and down. The font is built from FF on each call and disposed
        ' right after drawing.
        If Names Then
            Dim ObjText As String = GetObjTName(ObjectiveTable(objNr).id)
            Dim FontSize As Integer = 10
            Dim NFont As Font = New Font(FF, FontSize, FontStyle.Regular)

            g.DrawString(ObjText, NFont, Brushes.White, X, Y)
            NFont.Dispose()
        End If
        ' Only the Graphics wrapper is disposed. The bitmap stays usable and is handed back to the
        ' caller.
        g.Dispose()
        Return Map
    End Function


    ''' <summary>
    ''' tcnNr indexes tblNavaids. Beacon positions are grid values, so the scale divisor is chosen
    ''' separately here instead of always using TheaterSizeX.
    ''' </summary>
    Public Function DrawNavBeacon(ByVal Map As Bitmap, ByVal tcnNr As Integer, ByVal Names As Boolean) As Bitmap

        Dim g As Graphics = Graphics.FromImage(Map)
        Dim scale As Double
        Dim GridSize As Integer
        ' Theaters narrower than 1024 units use a fixed grid of 1024, or 2048 when blnLargeThr is
        ' set. Example: on a 1024-pixel map, a beacon at grid X 500 draws at X 500 with the 1024
        ' grid, and at X 250 with the 2048 grid.
        If CampaignTable(0).TheaterSizeX < 1024 AndAlso blnLargeThr Then
            GridSize = 2048
        ElseIf CampaignTable(0).TheaterSizeX < 1024 Then
            GridSize = 1024
        Else
            GridSize = CampaignTable(0).TheaterSizeX
        End If
        scale = Map.Width / GridSize

        Dim X As Integer = CInt(tblNavaids(tcnNr).TcnGridX * scale)
        Dim Y As Integer = CInt(Map.Height - tblNavaids(tcnNr).TcnGridY * scale)

        Dim TeamColor As Integer
        ' An owner index past the end of TeamTable, or an empty slot in it, gives color 0 instead
        ' of throwing.
        If tblNavaids(tcnNr).TcnOwner < TeamTable.Length Then
            If If(Not IsNothing(TeamTable(tblNavaids(tcnNr).TcnOwner)), True, False) Then
                TeamColor = TeamTable(tblNavaids(tcnNr).TcnOwner).teamColor
            Else
                TeamColor = 0
            End If
        Else
            TeamColor = 0
        End If

        ' These lookups do not affect what is drawn below. They still run first, so a TcnObjCt or
        ' data type that does not index its table throws before any marker appears.
        Dim lngClass As Integer = tblNavaids(tcnNr).TcnObjCt
        Dim objType As Integer = classTableEntries(lngClass).vuClassData.classInfo_(3)
        Dim classType As Integer = classTableEntries(lngClass).dataType
        Dim iconIndex As Integer = ObjectDataEntries(classType).IconIndex

        ' Beacon icons are drawn at their own size, centered by half their width and height. CInt
        ' rounds halves to even: a 15-pixel-wide icon gives CInt(7.5) = 8, while a 13-pixel one
        ' gives CInt(6.5) = 6.
        If TeamColor = 0 Then
            If IsNothing(IconNavBeaconWhite) Then
                g.FillRectangle(BrushCCC, X, Y - 3, 3, 3)
                g.FillRectangle(BrushTeam0, X + 1, Y - 2, 1, 1)
            Else
                g.DrawImage(IconNavBeaconWhite, X - CInt(IconNavBeaconWhite.Width / 2), Y - CInt(IconNavBeaconWhite.Height / 2), IconNavBeaconWhite.Width, IconNavBeaconWhite.Height)
            End If

        ElseIf TeamColor = 1 Then
            If IsNothing(IconNavBeaconGreen) Then
                g.FillRectangle(BrushCCC, X, Y - 3, 3, 3)
                g.FillRectangle(BrushTeam1, X + 1, Y - 2, 1, 1)
            Else
                g.DrawImage(IconNavBeaconGreen, X - CInt(IconNavBeaconGreen.Width / 2), Y - CInt(IconNavBeaconGreen.Height / 2), IconNavBeaconGreen.Width, IconNavBeaconGreen.Height)
            End If

        ElseIf TeamColor = 2 Then
            If IsNothing(IconNavBeaconBlue) Then
                g.FillRectangle(BrushCCC, X, Y - 3, 3, 3)
                g.FillRectangle(BrushTeam2, X + 1, Y - 2, 1, 1)
            Else
                g.DrawImage(IconNavBeaconBlue, X - CInt(IconNavBeaconBlue.Width / 2), Y - CInt(IconNavBeaconBlue.Height / 2), IconNavBeaconBlue.Width, IconNavBeaconBlue.Height)
            End If

        ElseIf TeamColor = 3 Then
            If IsNothing(IconNavBeaconBrown) Then
                g.FillRectangle(BrushCCC, X, Y - 3, 3, 3)
                g.FillRectangle(BrushTeam3, X + 1, Y - 2, 1, 1)
            Else
                g.DrawImage(IconNavBeaconBrown, X - CInt(IconNavBeaconBrown.Width / 2), Y - CInt(IconNavBeaconBrown.Height / 2), IconNavBeaconBrown.Width, IconNavBeaconBrown.Height)
            End If

        ElseIf TeamColor = 4 Then
            If IsNothing(IconNavBeaconOrange) Then
                g.FillRectangle(BrushCCC, X, Y - 3, 3, 3)
                g.FillRectangle(BrushTeam4, X + 1, Y - 2, 1, 1)
            Else
                g.DrawImage(IconNavBeaconOrange, X - CInt(IconNavBeaconOrange.Width / 2), Y - CInt(IconNavBeaconOrange.Height / 2), IconNavBeaconOrange.Width, IconNavBeaconOrange.Height)
            End If

        ElseIf TeamColor = 5 Then
            If IsNothing(IconNavBeaconYellow) Then
                g.FillRectangle(BrushCCC, X, Y - 3, 3, 3)
                g.FillRectangle(BrushTeam5, X + 1, Y - 2, 1, 1)
            Else
                g.DrawImage(IconNavBeaconYellow, X - CInt(IconNavBeaconYellow.Width / 2), Y - CInt(IconNavBeaconYellow.Height / 2), IconNavBeaconYellow.Width, IconNavBeaconYellow.Height)
            End If

        ElseIf TeamColor = 6 Then
            If IsNothing(IconNavBeaconRed) Then
                g.FillRectangle(BrushCCC, X, Y - 3, 3, 3)
                g.FillRectangle(BrushTeam6, X + 1, Y - 2, 1, 1)
            Else
                g.DrawImage(IconNavBeaconRed, X - CInt(IconNavBeaconRed.Width / 2), Y - CInt(IconNavBeaconRed.Height / 2), IconNavBeaconRed.Width, IconNavBeaconRed.Height)
            End If

        ElseIf TeamColor = 7 Then
            If IsNothing(IconNavBeaconGray) Then
                g.FillRectangle(BrushCCC, X, Y - 3, 3, 3)
                g.FillRectangle(BrushTeam7, X + 1, Y - 2, 1, 1)
            Else
                g.DrawImage(IconNavBeaconGray, X - CInt(IconNavBeaconGray.Width / 2), Y - CInt(IconNavBeaconGray.Height / 2), IconNavBeaconGray.Width, IconNavBeaconGray.Height)
            End If
        End If

        ' The label has two lines: the beacon name, then the channel followed directly by the
        ' band. The text is black when chbWhiteMap is checked and white otherwise. The other three
        ' methods always use white.
        If Names Then
            Dim tcnText As String
            tcnText = tblNavaids(tcnNr).TcnName & ControlChars.CrLf & tblNavaids(tcnNr).TcnChnl & tblNavaids(tcnNr).TcnBand
            Dim FontSize As Integer = 10
            Dim NFont As Font
            NFont = New Font(FF, FontSize, FontStyle.Regular)
            If chbWhiteMap.Checked Then
                g.DrawString(tcnText, NFont, Brushes.Black, X, Y)
            Else
                g.DrawString(tcnText, NFont, Brushes.White, X, Y)
            End If
            NFont.Dispose()
        End If
        g.Dispose()
        Return Map
    End Function

    ''' <summary>
    ''' UnitNr indexes UnitTable. The owner is used as a TeamTable index with no guard, so an
    ''' invalid owner throws out of this method. This differs from DrawIntersection, which falls
    ''' back to white.
    ''' </summary>
    Public Function DrawSquadron(ByVal Map As Bitmap, ByVal UnitNr As Integer, ByVal Names As Boolean) As Bitmap

        Dim g As Graphics = Graphics.FromImage(Map)
        Dim scale As Double = Map.Width / CampaignTable(0).TheaterSizeX

        Dim X As Integer = CInt(UnitTable(UnitNr).x * scale)
        Dim Y As Integer = CInt(Map.Height - UnitTable(UnitNr).y * scale)

        Dim TeamColor As Integer
        TeamColor = TeamTable(UnitTable(UnitNr).owner).teamColor
        ' The class table index is the unit's entityType minus 100. Example: an entityType of 1150
        ' reads classTableEntries(1050). Its dataType then selects the UnitDataEntries row used
        ' for the label. Both lookups run even when Names is false.
        Dim classId As Integer = UnitTable(UnitNr).entityType - 100
        Dim classTypeElementIndex As Integer = classTableEntries(classId).dataType

        ' The fallback square uses BrushTaskforce rather than BrushCCC. Loaded icons are drawn at
        ' 23x16 with their top-left at (X-11, Y-8). That leaves 11 pixels left of the point and 12
        ' to the right, with 8 above and 8 below.
        If TeamColor = 0 Then
            If IsNothing(IconSquadronWhite) Then
                g.FillRectangle(BrushTaskforce, X, Y - 3, 3, 3)
                g.FillRectangle(BrushTeam0, X + 1, Y - 2, 1, 1)
            Else
                g.DrawImage(IconSquadronWhite, X - 11, Y - 8, 23, 16)
            End If

        ElseIf TeamColor = 1 Then
            If IsNothing(IconSquadronGreen) Then
                g.FillRectangle(BrushTaskforce, X, Y - 3, 3, 3)
                g.FillRectangle(BrushTeam1, X + 1, Y - 2, 1, 1)
            Else
                g.DrawImage(IconSquadronGreen, X - 11, Y - 8, 23, 16)
            End If

        ElseIf TeamColor = 2 Then
            If IsNothing(IconSquadronBlue) Then
                g.FillRectangle(BrushTaskforce, X, Y - 3, 3, 3)
                g.FillRectangle(BrushTeam2, X + 1, Y - 2, 1, 1)
            Else
                g.DrawImage(IconSquadronBlue, X - 11, Y - 8, 23, 16)
            End If

        ElseIf TeamColor = 3 Then
            If IsNothing(IconSquadronBrown) Then
                g.FillRectangle(BrushTaskforce, X, Y - 3, 3, 3)
                g.FillRectangle(BrushTeam3, X + 1, Y - 2, 1, 1)
            Else
                g.DrawImage(IconSquadronBrown, X - 11, Y - 8, 23, 16)
            End If

        ElseIf TeamColor = 4 Then
            If IsNothing(IconSquadronOrange) Then
                g.FillRectangle(BrushTaskforce, X, Y - 3, 3, 3)
                g.FillRectangle(BrushTeam4, X + 1, Y - 2, 1, 1)
            Else
                g.DrawImage(IconSquadronOrange, X - 11, Y - 8, 23, 16)
            End If

        ElseIf TeamColor = 5 Then
            If IsNothing(IconSquadronYellow) Then
                g.FillRectangle(BrushTaskforce, X, Y - 3, 3, 3)
                g.FillRectangle(BrushTeam5, X + 1, Y - 2, 1, 1)
            Else
                g.DrawImage(IconSquadronYellow, X - 11, Y - 8, 23, 16)
            End If

        ElseIf TeamColor = 6 Then
            If IsNothing(IconSquadronRed) Then
                g.FillRectangle(BrushTaskforce, X, Y - 3, 3, 3)
                g.FillRectangle(BrushTeam6, X + 1, Y - 2, 1, 1)
            Else
                g.DrawImage(IconSquadronRed, X - 11, Y - 8, 23, 16)
            End If

        ElseIf TeamColor = 7 Then
            If IsNothing(IconSquadronGray) Then
                g.FillRectangle(BrushTaskforce, X, Y - 3, 3, 3)
                g.FillRectangle(BrushTeam7, X + 1, Y - 2, 1, 1)
            Else
                g.DrawImage(IconSquadronGray, X - 11, Y - 8, 23, 16)
            End If
        End If

        If Names Then
            ' The label is the numeric name_id, then the text L.GetNumExt returns for it, then a
            ' space, then the unit type name passed through L.FixName.
            Dim UnitText As String = CStr(UnitTable(UnitNr).name_id) & L.GetNumExt(UnitTable(UnitNr).name_id) & " " & L.FixName(UnitDataEntries(classTypeElementIndex).Name)
            Dim FontSize As Integer = 10
            Dim NFont As Font = New Font(FF, FontSize, FontStyle.Regular)
            g.DrawString(UnitText, NFont, Brushes.White, X, Y)
            NFont.Dispose()
        End If

        ' The Graphics is released here, but on an exception above it is never disposed, because
        ' no Try/Finally wraps the drawing.
        g.Dispose()
        Return Map
    End Function

    ''' <summary>
    ''' Follows the same steps as DrawSquadron (unguarded owner lookup, entityType - 100 class
    ''' index, 23x16 placement, same label format) but draws from the AirDefence icon set.
    ''' </summary>
    Public Function DrawAirDefence(ByVal Map As Bitmap, ByVal UnitNr As Integer, ByVal Names As Boolean) As Bitmap

        Dim g As Graphics = Graphics.FromImage(Map)
        Dim scale As Double = Map.Width / CampaignTable(0).TheaterSizeX
        Dim X As Integer = CInt(UnitTable(UnitNr).x * scale)
        Dim Y As Integer = CInt(Map.Height - UnitTable(UnitNr).y * scale)
        ' Reading teamColor directly means an owner outside TeamTable throws before anything is
        ' drawn.
        Dim TeamColor As Integer = TeamTable(UnitTable(UnitNr).owner).teamColor

        Dim classId As Integer = UnitTable(UnitNr).entityType - 100
        ' As in DrawSquadron, this row feeds only the label text, but it is looked up even when
        ' Names is false.
        Dim classTypeElementIndex As Integer = classTableEntries(classId).dataType

        ' A missing icon for a color falls back to the same BrushTaskforce square with a
        ' team-brush center dot that squadrons use. Without the icon, the two unit kinds look
        ' alike on the map.
        If TeamColor = 0 Then
            If IsNothing(IconAirDefenceWhite) Then
                g.FillRectangle(BrushTaskforce, X, Y - 3, 3, 3)
                g.FillRectangle(BrushTeam0, X + 1, Y - 2, 1, 1)
            Else
                g.DrawImage(IconAirDefenceWhite, X - 11, Y - 8, 23, 16)
            End If

        ElseIf TeamColor = 1 Then
            If IsNothing(IconAirDefenceGreen) Then
                g.FillRectangle(BrushTaskforce, X, Y - 3, 3, 3)
                g.FillRectangle(BrushTeam1, X + 1, Y - 2, 1, 1)
            Else
                g.DrawImage(IconAirDefenceGreen, X - 11, Y - 8, 23, 16)
            End If

        ElseIf TeamColor = 2 Then
            If IsNothing(IconAirDefenceBlue) Then
                g.FillRectangle(BrushTaskforce, X, Y - 3, 3, 3)
                g.FillRectangle(BrushTeam2, X + 1, Y - 2, 1, 1)
            Else
                g.DrawImage(IconAirDefenceBlue, X - 11, Y - 8, 23, 16)
            End If

        ElseIf TeamColor = 3 Then
            If IsNothing(IconAirDefenceBrown) Then
                g.FillRectangle(BrushTaskforce, X, Y - 3, 3, 3)
                g.FillRectangle(BrushTeam3, X + 1, Y - 2, 1, 1)
            Else
                g.DrawImage(IconAirDefenceBrown, X - 11, Y - 8, 23, 16)
            End If

        ElseIf TeamColor = 4 Then
            If IsNothing(IconAirDefenceOrange) Then
                g.FillRectangle(BrushTaskforce, X, Y - 3, 3, 3)
                g.FillRectangle(BrushTeam4, X + 1, Y - 2, 1, 1)
            Else
                g.DrawImage(IconAirDefenceOrange, X - 11, Y - 8, 23, 16)
            End If

        ElseIf TeamColor = 5 Then
            If IsNothing(IconAirDefenceYellow) Then
                g.FillRectangle(BrushTaskforce, X, Y - 3, 3, 3)
                g.FillRectangle(BrushTeam5, X + 1, Y - 2, 1, 1)
            Else
                g.DrawImage(IconAirDefenceYellow, X - 11, Y - 8, 23, 16)
            End If

        ElseIf TeamColor = 6 Then
            If IsNothing(IconAirDefenceRed) Then
                g.FillRectangle(BrushTaskforce, X, Y - 3, 3, 3)
                g.FillRectangle(BrushTeam6, X + 1, Y - 2, 1, 1)
            Else
                g.DrawImage(IconAirDefenceRed, X - 11, Y - 8, 23, 16)
            End If

        ElseIf TeamColor = 7 Then
            If IsNothing(IconAirDefenceGray) Then
                g.FillRectangle(BrushTaskforce, X, Y - 3, 3, 3)
                g.FillRectangle(BrushTeam7, X + 1, Y - 2, 1, 1)
            Else
                g.DrawImage(IconAirDefenceGray, X - 11, Y - 8, 23, 16)
            End If
        End If

        ' Same label format as squadrons: the name_id with its L.GetNumExt text, a space, then the
        ' fixed type name, drawn in white from the point.
        If Names Then
            Dim UnitText As String = CStr(UnitTable(UnitNr).name_id) & L.GetNumExt(UnitTable(UnitNr).name_id) & " " & L.FixName(UnitDataEntries(classTypeElementIndex).Name)
            Dim FontSize As Integer = 10
            Dim NFont As Font = New Font(FF, FontSize, FontStyle.Regular)
            g.DrawString(UnitText, NFont, Brushes.White, X, Y)
            NFont.Dispose()
        End If

        ' The caller keeps ownership of Map. Only the Graphics created at the top is released
        ' before returning.
        g.Dispose()
        Return Map
    End Function

End Class
