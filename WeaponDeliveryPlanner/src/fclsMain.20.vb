' Draws campaign objectives and three kinds of units onto a map bitmap. Each draw converts theater
' coordinates to pixels and takes a team color from the owner's team entry. It then draws either a
' color-matched icon or a small square marker, plus an optional name label. Objective icons are
' found through a chain: entity type, then class table entry, then object data icon index, then
' ImageIds name, then the icon array for that color. GetObjIcon, GetObjIconNr and GetIconName
' share that name lookup. Each Draw method opens and disposes its own Graphics on the given bitmap
' and returns that same bitmap, so calls can be repeated over many objects on one map.
Option Strict On

Imports System.Text.RegularExpressions

Imports BMSUtils
Imports BMSUtils.F4Structs
Imports BMSUtils.F4Utils
Imports BMSUtils.F4Utils.F4ClassTables
Imports DevIL
Imports BMSLocation

Partial Public Class fclsMain
	Inherits Form

	'MainViewer Settings
	'scalefactor

	Public Overloads Function DrawObjective(ByVal Map As Bitmap, ByVal objNr As Integer, ByVal Names As Boolean) As Bitmap
		' The Graphics, the brush and any font made here are disposed before returning. The bitmap
		' itself is only drawn on and handed back to the caller.
		Dim G As Graphics = Graphics.FromImage(Map)
		Dim MapZoomX As Double
		Dim ObjZero, ObjX, ObjY, TColor, OC, FoundObjData, IconNr As Integer

		Dim ObjImage As Bitmap = Nothing
		Dim ImageHeight, ImageWidth, IconSize As Integer
		Dim IconColorZoom2, IconHalfWidth As Integer
		Dim IconHalfHeight As Integer
		Dim IconColorZoom16 As Integer

		Dim ObjName As String
		Dim NameColor As Color = color.White
		Dim NameBrush As New SolidBrush(NameColor)
		' A zero theater size would make MapZoomX infinite, and CInt would then fail. The 1024
		' fallback is written back into the shared campaign table, so later calls see it too,
		' including the unit draws below, which have no guard of their own.
		If CampaignTable(0).TheaterSizeX = 0 Then
			CampaignTable(0).TheaterSizeX = 1024
		End If

		' Pixels per theater unit. For example, a 2048-pixel-wide map over a 1024-unit theater
		' gives 2.0, and the same factor is used for Y.
		MapZoomX = CDbl(Map.Width) / CDbl(CampaignTable(0).TheaterSizeX)

		' All three version values must pass before the simulation position is used. It is divided
		' by P.FEET_PER_KM to reach the same unit as the older x/y grid fields, which are used
		' directly otherwise.
		If MinorPart >= 35 And Build >= 20434 And intFileVer >= 103 Then
			ObjX = CInt(ObjectiveTable(objNr).simPostion.x / P.FEET_PER_KM * MapZoomX)
			' Theater Y grows upward while bitmap rows grow downward, so Y is measured up from the
			' bottom edge. A theater y of 0 lands on row Map.Height.
			ObjY = CInt(Map.Height - ObjectiveTable(objNr).simPostion.y / P.FEET_PER_KM * MapZoomX)
		Else
			ObjX = CInt(ObjectiveTable(objNr).x * MapZoomX)
			ObjY = CInt(Map.Height - ObjectiveTable(objNr).y * MapZoomX)
		End If

		' TColor falls back to 0 when there is no team table or the owner value is outside it.
		OC = GetObjCurrentOwner(ObjectiveTable(objNr).id)

		If Not TeamTable Is Nothing Then
			If OC >= 0 And OC < TeamTable.Length Then
				TColor = TeamTable(OC).teamColor
			Else
				TColor = 0
			End If
		Else
			TColor = 0
		End If

		' The objective's entity type is offset by 100 to index classTableEntries. If either that
		' index or the dataType index is out of range, ObjImage stays Nothing and the marker
		' branch below is used instead of an icon.
		FoundObjData = ObjectiveTable(objNr).entityType - 100

		If FoundObjData >= 0 And FoundObjData < classTableEntries.Length Then
			ObjZero = classTableEntries(FoundObjData).dataType
			If ObjZero >= 0 And ObjZero < ObjectDataEntries.Length Then
				IconNr = ObjectDataEntries(ObjZero).IconIndex
				ObjImage = GetObjIcon(IconNr, TColor)
			End If
		End If

		' The icon size depends on MapZoom. Below 4 it is tripled, strictly between 4 and 8 it is
		' doubled, and above 16 it is halved. Values of exactly 4, 8 or 16, and anything strictly
		' between 8 and 16, keep the native size.
		If Not IsNothing(ObjImage) Then
			ImageWidth = ObjImage.Width
			ImageHeight = ObjImage.Height

			' CInt rounds halves to even. A 15-pixel icon gives a half height of 8, and a 13-pixel
			' icon gives 6.
			IconHalfHeight = CInt(ImageHeight / 2)
			IconHalfWidth = CInt(ImageWidth / 2)

			IconSize = 3

			IconColorZoom2 = 2
			IconColorZoom16 = 2

			If MapZoom < 4 Then
				ImageWidth = ImageWidth * IconSize
				ImageHeight = ImageHeight * IconSize
				IconHalfHeight = IconHalfHeight * IconSize
				IconHalfWidth = IconHalfWidth * IconSize
			ElseIf MapZoom > 4 And MapZoom < 8 Then
				ImageWidth = ImageWidth * IconColorZoom2
				ImageHeight = ImageHeight * IconColorZoom2
				IconHalfHeight = IconHalfHeight * IconColorZoom2
				IconHalfWidth = IconHalfWidth * IconColorZoom2
			ElseIf MapZoom > 8 And MapZoom < 16 Then
			ElseIf MapZoom > 16 Then
				ImageWidth = CInt(ImageWidth / IconColorZoom16)
				ImageHeight = CInt(ImageHeight / IconColorZoom16)
				IconHalfHeight = CInt(IconHalfHeight / IconColorZoom16)
				IconHalfWidth = CInt(IconHalfWidth / IconColorZoom16)
			End If

			' The icon is roughly centered on the point, shifted one pixel right and up. A 16x16
			' icon at MapZoom 2 becomes 48x48 with a half size of 24, so it is drawn from
			' (ObjX-23, ObjY-25).
			G.DrawImage(ObjImage, ObjX - IconHalfWidth + 1, ObjY - IconHalfHeight - 1, ImageWidth, ImageHeight)

		Else
			' Without an icon, a 3x3 BrushCCC square is drawn just above the point with a single
			' team-colored pixel in its middle. A TColor outside 0 to 7 draws no marker at all,
			' though the name can still be drawn.
			If TColor = 0 Then
				G.FillRectangle(BrushCCC, ObjX, ObjY - 3, 3, 3)
				G.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
			ElseIf TColor = 1 Then
				G.FillRectangle(BrushCCC, ObjX, ObjY - 3, 3, 3)
				G.FillRectangle(BrushTeam1, ObjX + 1, ObjY - 2, 1, 1)
			ElseIf TColor = 2 Then
				G.FillRectangle(BrushCCC, ObjX, ObjY - 3, 3, 3)
				G.FillRectangle(BrushTeam2, ObjX + 1, ObjY - 2, 1, 1)
			ElseIf TColor = 3 Then
				G.FillRectangle(BrushCCC, ObjX, ObjY - 3, 3, 3)
				G.FillRectangle(BrushTeam3, ObjX + 1, ObjY - 2, 1, 1)
			ElseIf TColor = 4 Then
				G.FillRectangle(BrushCCC, ObjX, ObjY - 3, 3, 3)
				G.FillRectangle(BrushTeam4, ObjX + 1, ObjY - 2, 1, 1)
			ElseIf TColor = 5 Then
				G.FillRectangle(BrushCCC, ObjX, ObjY - 3, 3, 3)
				G.FillRectangle(BrushTeam5, ObjX + 1, ObjY - 2, 1, 1)
			ElseIf TColor = 6 Then
				G.FillRectangle(BrushCCC, ObjX, ObjY - 3, 3, 3)
				G.FillRectangle(BrushTeam6, ObjX + 1, ObjY - 2, 1, 1)
			ElseIf TColor = 7 Then
				G.FillRectangle(BrushCCC, ObjX, ObjY - 3, 3, 3)
				G.FillRectangle(BrushTeam7, ObjX + 1, ObjY - 2, 1, 1)
			End If
		End If

		If Names Then
			' The label's top-left corner sits on the objective point, using the shared font
			' family and map font size.
			Dim Font10 As New Font(FF, MapFontSize, FontStyle.Regular)
			ObjName = GetObjTName(ObjectiveTable(objNr).id)
			G.DrawString(ObjName, Font10, NameBrush, ObjX, ObjY)
			Font10.Dispose()
		End If

		NameBrush.Dispose()
		G.Dispose()
		Return Map
	End Function

	''' <summary>
	''' Returns the position of the icon inside the array for the given team color. It returns -1
	''' when no name matches, when tColor is outside 0 to 7, or when that color's array is Nothing.
	''' The index only has meaning for the array of the same color.
	''' </summary>
	Public Function GetObjIconNr(ByVal ID As Integer, ByVal tColor As Integer) As Integer

		Dim FoundImage As Integer = -1
		Dim IconImageName As String = ""
		'get the ImageId first.
		Dim ConvertedArtpath As String
		ConvertedArtpath = artdir
		If Mid(ConvertedArtpath, ConvertedArtpath.Length, 1) <> "\" Then ConvertedArtpath = ConvertedArtpath & "\"
		' Only the first ImageIds entry with this ID counts. If there is no match, IconImageName
		' keeps its initial value and the color search still runs with it.
		For Index As Integer = 0 To ImageIds.Length - 1
			If ImageIds(Index).ID = ID Then
				'we found a matching ID
				'get the imagename
				IconImageName = ImageIds(Index).Name
				Exit For
			End If
		Next

		' Each team color has its own icon array holding the same names. The null check is part of
		' the branch condition, so a missing array ends the search with -1.
		If tColor = 0 AndAlso IconsWhite IsNot Nothing Then
			For Index As Integer = 0 To IconsWhite.Length - 1
				If IconsWhite(Index).Name = IconImageName Then
					'we found a match
					FoundImage = Index
					Exit For
				End If
			Next
		ElseIf tColor = 1 AndAlso IconsGreen IsNot Nothing Then
			For Index As Integer = 0 To IconsGreen.Length - 1
				If IconsGreen(Index).Name = IconImageName Then
					'we found a match
					FoundImage = Index
					Exit For
				End If
			Next
		ElseIf tColor = 2 AndAlso IconsBlue IsNot Nothing Then
			For Index As Integer = 0 To IconsBlue.Length - 1
				If IconsBlue(Index).Name = IconImageName Then
					'we found a match
					FoundImage = Index
					Exit For
				End If
			Next
		ElseIf tColor = 3 AndAlso IconsBrown IsNot Nothing Then
			For Index As Integer = 0 To IconsBrown.Length - 1
				If IconsBrown(Index).Name = IconImageName Then
					'we found a match
					FoundImage = Index
					Exit For
				End If
			Next
		ElseIf tColor = 4 AndAlso IconsOrange IsNot Nothing Then
			For Index As Integer = 0 To IconsOrange.Length - 1
				If IconsOrange(Index).Name = IconImageName Then
					'we found a match
					FoundImage = Index
					Exit For
				End If
			Next
		ElseIf tColor = 5 AndAlso IconsYellow IsNot Nothing Then
			For Index As Integer = 0 To IconsYellow.Length - 1
				If IconsYellow(Index).Name = IconImageName Then
					'we found a match
					FoundImage = Index
					Exit For
				End If
			Next
		ElseIf tColor = 6 AndAlso IconsRed IsNot Nothing Then
			For Index As Integer = 0 To IconsRed.Length - 1
				If IconsRed(Index).Name = IconImageName Then
					'we found a match
					FoundImage = Index
					Exit For
				End If
			Next
		ElseIf tColor = 7 AndAlso IconsGray IsNot Nothing Then
			For Index As Integer = 0 To IconsGray.Length - 1
				If IconsGray(Index).Name = IconImageName Then
					'we found a match
					FoundImage = Index
					Exit For
				End If
			Next
		End If

		Return FoundImage

	End Function

	''' <summary>
	''' Does the same name lookup as GetObjIconNr but returns the matching Icon itself, or Nothing.
	''' DrawObjective relies on that Nothing to choose its square-marker fallback.
	''' </summary>
	Public Function GetObjIcon(ByVal ID As Integer, ByVal tColor As Integer) As Bitmap

		Dim ReqImage As Bitmap = Nothing
		Dim IconImageName As String = ""

		For Index As Integer = 0 To ImageIds.Length - 1
			If ImageIds(Index).ID = ID Then
				'we found a matching ID
				'get the imagename
				IconImageName = ImageIds(Index).Name
				Exit For
			End If
		Next

		' Here the null check sits inside each color branch rather than in the condition. A
		' missing array or an unmatched name leaves ReqImage as Nothing either way.
		If tColor = 0 Then
			If IconsWhite IsNot Nothing Then
				For Index As Integer = 0 To IconsWhite.Length - 1
					If IconsWhite(Index).Name = IconImageName Then
						'we found a match
						ReqImage = IconsWhite(Index).Icon
						Exit For
					End If
				Next
			End If
		ElseIf tColor = 1 Then
			If IconsGreen IsNot Nothing Then
				For Index As Integer = 0 To IconsGreen.Length - 1
					If IconsGreen(Index).Name = IconImageName Then
						'we found a match
						ReqImage = IconsGreen(Index).Icon
						Exit For
					End If
				Next
			End If
		ElseIf tColor = 2 Then
			If IconsBlue IsNot Nothing Then
				For Index As Integer = 0 To IconsBlue.Length - 1
					If IconsBlue(Index).Name = IconImageName Then
						'we found a match
						ReqImage = IconsBlue(Index).Icon
						Exit For
					End If
				Next
			End If
		ElseIf tColor = 3 Then
			If IconsBrown IsNot Nothing Then
				For Index As Integer = 0 To IconsBrown.Length - 1
					If IconsBrown(Index).Name = IconImageName Then
						'we found a match
						ReqImage = IconsBrown(Index).Icon
						Exit For
					End If
				Next
			End If
		ElseIf tColor = 4 Then
			If IconsOrange IsNot Nothing Then
				For Index As Integer = 0 To IconsOrange.Length - 1
					If IconsOrange(Index).Name = IconImageName Then
						'we found a match
						ReqImage = IconsOrange(Index).Icon
						Exit For
					End If
				Next
			End If
		ElseIf tColor = 5 Then
			If IconsYellow IsNot Nothing Then
				For Index As Integer = 0 To IconsYellow.Length - 1
					If IconsYellow(Index).Name = IconImageName Then
						'we found a match
						ReqImage = IconsYellow(Index).Icon
						Exit For
					End If
				Next
			End If
		ElseIf tColor = 6 Then
			If IconsRed IsNot Nothing Then
				For Index As Integer = 0 To IconsRed.Length - 1
					If IconsRed(Index).Name = IconImageName Then
						'we found a match
						ReqImage = IconsRed(Index).Icon
						Exit For
					End If
				Next
			End If
		ElseIf tColor = 7 Then
			If IconsGray IsNot Nothing Then
				For Index As Integer = 0 To IconsGray.Length - 1
					If IconsGray(Index).Name = IconImageName Then
						'we found a match
						ReqImage = IconsGray(Index).Icon
						Exit For
					End If
				Next
			End If
		End If

		Return ReqImage

	End Function

	''' <summary>
	''' Returns the ImageIds name for the first entry with a matching ID, or the initial empty value
	''' when none matches.
	''' </summary>
	Public Function GetIconName(ByVal ID As Integer) As String
		Dim IconImageName As String = ""

		For Index As Integer = 0 To ImageIds.Length - 1
			If ImageIds(Index).ID = ID Then
				'we found a matching ID
				'get the imagename
				IconImageName = ImageIds(Index).Name
				Exit For
			End If
		Next

		Return IconImageName

	End Function

	''' <summary>
	''' Places a squadron using the unit's x/y grid position with the same scaling and Y flip as
	''' objectives. There is no version switch and no zero-theater guard here, so
	''' CampaignTable(0).TheaterSizeX must already be nonzero.
	''' </summary>
	Public Overloads Function DrawSquadron(ByVal Map As Bitmap, ByVal UnitNr As Integer, ByVal Names As Boolean) As Bitmap
		Dim G As Graphics = Graphics.FromImage(Map)
		Dim MapZoomX As Double
		Dim grpX, grpY, TColor, EntityIndex, DataIndex As Integer
		Dim UnitName As String
		MapZoomX = CDbl(Map.Width) / CDbl(CampaignTable(0).TheaterSizeX)

		grpX = CInt(UnitTable(UnitNr).x * MapZoomX)
		grpY = CInt(Map.Height - UnitTable(UnitNr).y * MapZoomX)
		' The owner is cast to Integer and used directly as the TeamTable index, with no range
		' check as in DrawObjective.
		TColor = TeamTable(CInt(UnitTable(UnitNr).owner)).teamColor
		EntityIndex = UnitTable(UnitNr).entityType - 100
		' The class table entry's dataType indexes UnitDataEntries, and it is read only when
		' building the name label.
		DataIndex = classTableEntries(EntityIndex).dataType

		' Squadrons use one fixed icon per team color rather than a per-unit icon. When that icon
		' is missing, the square is drawn with BrushTaskforce instead of BrushCCC.
		If TColor = 0 Then
			If IsNothing(IconSquadronWhite) Then
				G.FillRectangle(BrushTaskforce, grpX, grpY - 3, 3, 3)
				G.FillRectangle(BrushTeam0, grpX + 1, grpY - 2, 1, 1)
			Else
				' The 23x16 icon is offset by 11 and 8 pixels so that it is centered on the unit's
				' point.
				G.DrawImage(IconSquadronWhite, grpX - 11, grpY - 8, 23, 16)
			End If
		ElseIf TColor = 1 Then
			If IsNothing(IconSquadronGreen) Then
				G.FillRectangle(BrushTaskforce, grpX, grpY - 3, 3, 3)
				G.FillRectangle(BrushTeam1, grpX + 1, grpY - 2, 1, 1)
			Else
				G.DrawImage(IconSquadronGreen, grpX - 11, grpY - 8, 23, 16)
			End If
		ElseIf TColor = 2 Then
			If IsNothing(IconSquadronBlue) Then
				G.FillRectangle(BrushTaskforce, grpX, grpY - 3, 3, 3)
				G.FillRectangle(BrushTeam2, grpX + 1, grpY - 2, 1, 1)
			Else
				G.DrawImage(IconSquadronBlue, grpX - 11, grpY - 8, 23, 16)
			End If
		ElseIf TColor = 3 Then
			If IsNothing(IconSquadronBrown) Then
				G.FillRectangle(BrushTaskforce, grpX, grpY - 3, 3, 3)
				G.FillRectangle(BrushTeam3, grpX + 1, grpY - 2, 1, 1)
			Else
				G.DrawImage(IconSquadronBrown, grpX - 11, grpY - 8, 23, 16)
			End If
		ElseIf TColor = 4 Then
			If IsNothing(IconSquadronOrange) Then
				G.FillRectangle(BrushTaskforce, grpX, grpY - 3, 3, 3)
				G.FillRectangle(BrushTeam4, grpX + 1, grpY - 2, 1, 1)
			Else
				G.DrawImage(IconSquadronOrange, grpX - 11, grpY - 8, 23, 16)
			End If
		ElseIf TColor = 5 Then
			If IsNothing(IconSquadronYellow) Then
				G.FillRectangle(BrushTaskforce, grpX, grpY - 3, 3, 3)
				G.FillRectangle(BrushTeam5, grpX + 1, grpY - 2, 1, 1)
			Else
				G.DrawImage(IconSquadronYellow, grpX - 11, grpY - 8, 23, 16)
			End If
		ElseIf TColor = 6 Then
			If IsNothing(IconSquadronRed) Then
				G.FillRectangle(BrushTaskforce, grpX, grpY - 3, 3, 3)
				G.FillRectangle(BrushTeam6, grpX + 1, grpY - 2, 1, 1)
			Else
				G.DrawImage(IconSquadronRed, grpX - 11, grpY - 8, 23, 16)
			End If
		ElseIf TColor = 7 Then
			If IsNothing(IconSquadronGray) Then
				G.FillRectangle(BrushTaskforce, grpX, grpY - 3, 3, 3)
				G.FillRectangle(BrushTeam7, grpX + 1, grpY - 2, 1, 1)
			Else
				G.DrawImage(IconSquadronGray, grpX - 11, grpY - 8, 23, 16)
			End If
		End If

		If Names Then
			' The label is the numeric name_id, then the suffix from L.GetNumExt, then the unit
			' type name built from its character array and passed through L.FixName.
			UnitName = CStr(UnitTable(UnitNr).name_id) & L.GetNumExt(UnitTable(UnitNr).name_id) & " " & L.FixName(New String(UnitDataEntries(DataIndex).Name))
			Dim FontSize As Integer = 10
			' Unit labels use a fixed size of 10 instead of MapFontSize and are always drawn in
			' white.
			Dim Font10 As New Font(FF, FontSize, FontStyle.Regular)
			G.DrawString(UnitName, Font10, Brushes.White, grpX, grpY)
			Font10.Dispose()
		End If

		G.Dispose()
		Return Map
	End Function

	''' <summary>
	''' Identical to DrawSquadron except that it uses the air defence icon set. Position, owner
	''' color, fallback marker and label format all follow the same rules.
	''' </summary>
	Public Overloads Function DrawAirDefence(ByVal Map As Bitmap, ByVal UnitNr As Integer, ByVal Names As Boolean) As Bitmap
		Dim G As Graphics = Graphics.FromImage(Map)
		Dim MapZoomX As Double
		Dim grpX, grpY, TColor, EntityIndex, DataIndex As Integer
		Dim UnitName As String
		MapZoomX = CDbl(Map.Width) / CDbl(CampaignTable(0).TheaterSizeX)

		grpX = CInt(UnitTable(UnitNr).x * MapZoomX)
		grpY = CInt(Map.Height - UnitTable(UnitNr).y * MapZoomX)
		' An owner value beyond TeamTable's bounds raises an error here before anything is drawn.
		TColor = TeamTable(CInt(UnitTable(UnitNr).owner)).teamColor
		EntityIndex = UnitTable(UnitNr).entityType - 100
		DataIndex = classTableEntries(EntityIndex).dataType

		' A team color outside 0 to 7 skips every branch, so nothing marks the unit, but its name
		' label is still drawn when Names is set.
		If TColor = 0 Then
			If IsNothing(IconAirDefenceWhite) Then
				G.FillRectangle(BrushTaskforce, grpX, grpY - 3, 3, 3)
				G.FillRectangle(BrushTeam0, grpX + 1, grpY - 2, 1, 1)
			Else
				G.DrawImage(IconAirDefenceWhite, grpX - 11, grpY - 8, 23, 16)
			End If
		ElseIf TColor = 1 Then
			If IsNothing(IconAirDefenceGreen) Then
				G.FillRectangle(BrushTaskforce, grpX, grpY - 3, 3, 3)
				G.FillRectangle(BrushTeam1, grpX + 1, grpY - 2, 1, 1)
			Else
				G.DrawImage(IconAirDefenceGreen, grpX - 11, grpY - 8, 23, 16)
			End If
		ElseIf TColor = 2 Then
			If IsNothing(IconAirDefenceBlue) Then
				G.FillRectangle(BrushTaskforce, grpX, grpY - 3, 3, 3)
				G.FillRectangle(BrushTeam2, grpX + 1, grpY - 2, 1, 1)
			Else
				G.DrawImage(IconAirDefenceBlue, grpX - 11, grpY - 8, 23, 16)
			End If
		ElseIf TColor = 3 Then
			If IsNothing(IconAirDefenceBrown) Then
				G.FillRectangle(BrushTaskforce, grpX, grpY - 3, 3, 3)
				G.FillRectangle(BrushTeam3, grpX + 1, grpY - 2, 1, 1)
			Else
				G.DrawImage(IconAirDefenceBrown, grpX - 11, grpY - 8, 23, 16)
			End If
		ElseIf TColor = 4 Then
			If IsNothing(IconAirDefenceOrange) Then
				G.FillRectangle(BrushTaskforce, grpX, grpY - 3, 3, 3)
				G.FillRectangle(BrushTeam4, grpX + 1, grpY - 2, 1, 1)
			Else
				G.DrawImage(IconAirDefenceOrange, grpX - 11, grpY - 8, 23, 16)
			End If
		ElseIf TColor = 5 Then
			If IsNothing(IconAirDefenceYellow) Then
				G.FillRectangle(BrushTaskforce, grpX, grpY - 3, 3, 3)
				G.FillRectangle(BrushTeam5, grpX + 1, grpY - 2, 1, 1)
			Else
				G.DrawImage(IconAirDefenceYellow, grpX - 11, grpY - 8, 23, 16)
			End If
		ElseIf TColor = 6 Then
			If IsNothing(IconAirDefenceRed) Then
				G.FillRectangle(BrushTaskforce, grpX, grpY - 3, 3, 3)
				G.FillRectangle(BrushTeam6, grpX + 1, grpY - 2, 1, 1)
			Else
				G.DrawImage(IconAirDefenceRed, grpX - 11, grpY - 8, 23, 16)
			End If
		ElseIf TColor = 7 Then
			If IsNothing(IconAirDefenceGray) Then
				G.FillRectangle(BrushTaskforce, grpX, grpY - 3, 3, 3)
				G.FillRectangle(BrushTeam7, grpX + 1, grpY - 2, 1, 1)
			Else
				G.DrawImage(IconAirDefenceGray, grpX - 11, grpY - 8, 23, 16)
			End If
		End If

		If Names Then
			' The label needs DataIndex to be a valid UnitDataEntries index. It is computed
			' unconditionally above, so an entity type below 100 fails even when names are off.
			UnitName = CStr(UnitTable(UnitNr).name_id) & L.GetNumExt(UnitTable(UnitNr).name_id) & " " & L.FixName(New String(UnitDataEntries(DataIndex).Name))
			Dim FontSize As Integer = 10
			Dim Font10 As New Font(FF, FontSize, FontStyle.Regular)
			G.DrawString(UnitName, Font10, Brushes.White, grpX, grpY)
			Font10.Dispose()
		End If

		G.Dispose()
		Return Map
	End Function

	''' <summary>
	''' Identical to DrawSquadron except that it uses the air mobile icon set. All coordinates,
	''' offsets and the label rules are shared with the other two unit draws.
	''' </summary>
	Public Overloads Function DrawAirMobile(ByVal Map As Bitmap, ByVal UnitNr As Integer, ByVal Names As Boolean) As Bitmap
		Dim G As Graphics = Graphics.FromImage(Map)
		Dim MapZoomX As Double
		Dim grpX, grpY, TColor, EntityIndex, DataIndex As Integer
		Dim UnitName As String
		MapZoomX = CDbl(Map.Width) / CDbl(CampaignTable(0).TheaterSizeX)

		grpX = CInt(UnitTable(UnitNr).x * MapZoomX)
		grpY = CInt(Map.Height - UnitTable(UnitNr).y * MapZoomX)
		' The team color comes from the owning team's entry, so units of different teams with the
		' same teamColor value look alike.
		TColor = TeamTable(CInt(UnitTable(UnitNr).owner)).teamColor
		EntityIndex = UnitTable(UnitNr).entityType - 100
		DataIndex = classTableEntries(EntityIndex).dataType

		' The chosen icon or marker is drawn before the label, so the text always sits on top of
		' it.
		If TColor = 0 Then
			If IsNothing(IconAirMobileWhite) Then
				G.FillRectangle(BrushTaskforce, grpX, grpY - 3, 3, 3)
				G.FillRectangle(BrushTeam0, grpX + 1, grpY - 2, 1, 1)
			Else
				G.DrawImage(IconAirMobileWhite, grpX - 11, grpY - 8, 23, 16)
			End If
		ElseIf TColor = 1 Then
			If IsNothing(IconAirMobileGreen) Then
				G.FillRectangle(BrushTaskforce, grpX, grpY - 3, 3, 3)
				G.FillRectangle(BrushTeam1, grpX + 1, grpY - 2, 1, 1)
			Else
				G.DrawImage(IconAirMobileGreen, grpX - 11, grpY - 8, 23, 16)
			End If
		ElseIf TColor = 2 Then
			If IsNothing(IconAirMobileBlue) Then
				G.FillRectangle(BrushTaskforce, grpX, grpY - 3, 3, 3)
				G.FillRectangle(BrushTeam2, grpX + 1, grpY - 2, 1, 1)
			Else
				G.DrawImage(IconAirMobileBlue, grpX - 11, grpY - 8, 23, 16)
			End If
		ElseIf TColor = 3 Then
			If IsNothing(IconAirMobileBrown) Then
				G.FillRectangle(BrushTaskforce, grpX, grpY - 3, 3, 3)
				G.FillRectangle(BrushTeam3, grpX + 1, grpY - 2, 1, 1)
			Else
				G.DrawImage(IconAirMobileBrown, grpX - 11, grpY - 8, 23, 16)
			End If
		ElseIf TColor = 4 Then
			If IsNothing(IconAirMobileOrange) Then
				G.FillRectangle(BrushTaskforce, grpX, grpY - 3, 3, 3)
				G.FillRectangle(BrushTeam4, grpX + 1, grpY - 2, 1, 1)
			Else
				G.DrawImage(IconAirMobileOrange, grpX - 11, grpY - 8, 23, 16)
			End If
		ElseIf TColor = 5 Then
			If IsNothing(IconAirMobileYellow) Then
				G.FillRectangle(BrushTaskforce, grpX, grpY - 3, 3, 3)
				G.FillRectangle(BrushTeam5, grpX + 1, grpY - 2, 1, 1)
			Else
				G.DrawImage(IconAirMobileYellow, grpX - 11, grpY - 8, 23, 16)
			End If
		ElseIf TColor = 6 Then
			If IsNothing(IconAirMobileRed) Then
				G.FillRectangle(BrushTaskforce, grpX, grpY - 3, 3, 3)
				G.FillRectangle(BrushTeam6, grpX + 1, grpY - 2, 1, 1)
			Else
				G.DrawImage(IconAirMobileRed, grpX - 11, grpY - 8, 23, 16)
			End If
		ElseIf TColor = 7 Then
			If IsNothing(IconAirMobileGray) Then
				G.FillRectangle(BrushTaskforce, grpX, grpY - 3, 3, 3)
				G.FillRectangle(BrushTeam7, grpX + 1, grpY - 2, 1, 1)
			Else
				G.DrawImage(IconAirMobileGray, grpX - 11, grpY - 8, 23, 16)
			End If
		End If

		If Names Then
			' The text starts at the unit's point, so it overlaps the lower-right quarter of the
			' 23x16 icon, which spans from x-11 to x+12 and from y-8 to y+8.
			UnitName = CStr(UnitTable(UnitNr).name_id) & L.GetNumExt(UnitTable(UnitNr).name_id) & " " & L.FixName(New String(UnitDataEntries(DataIndex).Name))
			Dim FontSize As Integer = 10
			Dim Font10 As New Font(FF, FontSize, FontStyle.Regular)
			G.DrawString(UnitName, Font10, Brushes.White, grpX, grpY)
			Font10.Dispose()
		End If

		' Only the Graphics is disposed here. The bitmap goes back to the caller for further
		' drawing.
		G.Dispose()
		Return Map
	End Function

End Class
