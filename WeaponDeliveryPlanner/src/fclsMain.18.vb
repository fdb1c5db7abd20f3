' Rebuilds several filtered lists of SAM sites from the loaded intelligence table tblSamIntel for
' the rest of the form to read. Enemy records go to tblAF_PPT and to tblSamNoRadar, and also to
' three flag-driven lists (tblCheat_PptInActive, tblCheat_PptNoSpot, tblCheat_PptOnMove). Own-side
' records go to tblSamOwnSide. SAMsNew first empties every list and its nmbOf counter, then walks
' tblSamIntel once and uses CheckOwnSide on each Owner to choose the enemy or own-side branch.
' Entry into tblAF_PPT and tblSamOwnSide also depends on the per-type checkboxes, so those lists
' reflect the checkbox states at the moment of the call. Entries that keep map positions get North
' and East degrees from objC, which turns FalconY and FalconX into one coordinate string that both
' degree readers parse.
Option Explicit On
Imports System
Imports System.Math
Imports Microsoft.VisualBasic
Imports System.Windows.Forms
Imports System.Runtime.InteropServices

Partial Public Class fclsMain

#Region "Update SAMs New"
	''' <summary>
	''' Three guards must pass before anything changes: a loaded mission, a nonzero BattalionNR and
	''' blnGotIntel set. After that, each record in tblSamIntel is tested against every filter in
	''' turn. One record can land in several lists at once, for example the inactive list, the
	''' live-radar list and tblAF_PPT. Results are kept only in the shared form-level arrays and
	''' counters.
	''' </summary>
	Public Sub SAMsNew()

		' With no mission loaded, the intel flag is dropped as well, so later calls also stop at
		' the intel check until other code sets it again. Returning here skips the clearing below,
		' so every list keeps what the previous run left in it.
		If (blnMissionLoaded = False) Then
			blnGotIntel = False
			Exit Sub
		End If

        ' A zero BattalionNR returns before any list or counter is reset, so the six lists still
        ' hold the previous run's results.
        If BattalionNR = 0 Then
            Exit Sub
        End If
		' Without intel there is nothing to filter. As with the earlier guards, the old list
		' contents stay in place.
		If blnGotIntel = False Then Exit Sub

		' Holds the coordinate string that FeetToCoordsBoth returns for the record being added.
		' GetNorthDeg and GetEastDeg read it right away, so no value carries over from one record
		' to the next.
		Dim strWork As String

		' The wait cursor covers the whole rebuild and is set back to the arrow once the loop
		' finishes.
		Me.Cursor = Cursors.WaitCursor

		' Resizing to length zero leaves an empty array whether or not the variable held one
		' before, because Array.Resize creates a new array when given Nothing. The Clear that
		' follows covers a range of length zero.
		Array.Resize(tblAF_PPT, 0)
		Array.Clear(tblAF_PPT, 0, 0)

		' This list, like the next two, is filled from every enemy record without looking at any
		' checkbox. Emptying them here keeps entries from earlier runs out of the new result.
		Array.Resize(tblCheat_PptNoSpot, 0)
		Array.Clear(tblCheat_PptNoSpot, 0, 0)

		Array.Resize(tblCheat_PptOnMove, 0)
		Array.Clear(tblCheat_PptOnMove, 0, 0)

		Array.Resize(tblCheat_PptInActive, 0)
		Array.Clear(tblCheat_PptInActive, 0, 0)

		' The no-radar list holds only enemy records that are spotted and have a dead radar. It is
		' emptied like the others so it matches the current intel.
		Array.Resize(tblSamNoRadar, 0)
		Array.Clear(tblSamNoRadar, 0, 0)

		' The own-side list is filled only in the branch for records that CheckOwnSide accepts.
		Array.Resize(tblSamOwnSide, 0)
		Array.Clear(tblSamOwnSide, 0, 0)

		' Each counter equals the Length of its array at every point, because each append resizes
		' to count+1, fills slot count, then increments. Example: with nmbOfPPT at 2, the resize
		' gives length 3, the fields go into index 2, and nmbOfPPT becomes 3. Readers of the lists
		' can rely on these counts as their sizes.
		nmbOfPPT = 0
		nmbOfCheatPPTNoSpot = 0
		nmbOfCheatPPTOnMove = 0
		nmbOfCheatPPTInActive = 0
		nmbOfSamNoRadar = 0
		nmbOfSamOwnSide = 0

        ' Walks every intel record once, in table order, so each list keeps the same relative
        ' order as tblSamIntel. tblSamIntel must hold an array at this point. An empty one ends
        ' the call with all six lists empty and all counters at zero.
        For intCounter As Integer = 0 To tblSamIntel.Length - 1
			' CheckOwnSide deciding False sends the record down the enemy branch; otherwise the
			' Else branch handles it as own side. Each record is therefore handled by exactly one
			' branch.
			If (CheckOwnSide(tblSamIntel(intCounter).Owner) = False) Then
				'Enemy
				blnPPT = True

				' blnPPT has just been set True for this enemy record, even if the record ends up
				' in no list. When tblSamIntel has no enemy records, blnPPT keeps whatever value
				' it had before. An inactive enemy is listed here whatever its type, Spotted flag
				' or checkbox.
				If (tblSamIntel(intCounter).Active = False) Then
					'Massiv vergroessern
					Array.Resize(tblCheat_PptInActive, nmbOfCheatPPTInActive + 1)
					' The three flag-driven lists copy only X, Y, Z, range and Code. They get no
					' name, NameId, North or East, so code reading them has only Falcon
					' coordinates to work with.
					tblCheat_PptInActive(nmbOfCheatPPTInActive).FalconX = tblSamIntel(intCounter).FalconX
					tblCheat_PptInActive(nmbOfCheatPPTInActive).FalconY = tblSamIntel(intCounter).FalconY
					tblCheat_PptInActive(nmbOfCheatPPTInActive).FalconZ = tblSamIntel(intCounter).FalconZ
					tblCheat_PptInActive(nmbOfCheatPPTInActive).FalconRNG = tblSamIntel(intCounter).FalconRNG
					tblCheat_PptInActive(nmbOfCheatPPTInActive).Code = tblSamIntel(intCounter).Code
					' The counter moves on only after all fields are written, so the slot just
					' filled is always the last one in the array.
					nmbOfCheatPPTInActive += 1
				End If

				' Any enemy with a live radar is added here, spotted or not. Worked case: an enemy
				' SA-6 with Active False, RadarAlive True, Moving False and Spotted True, with
				' chbSA6 checked, adds one entry each to the inactive list, this list and
				' tblAF_PPT, and nothing to the moving or no-radar lists.
				If (tblSamIntel(intCounter).RadarAlive = True) Then
					'Massiv vergroessern
					Array.Resize(tblCheat_PptNoSpot, nmbOfCheatPPTNoSpot + 1)
					' Fields are copied one by one into the new slot, so the list entry stays
					' separate from the intel record it came from.
					tblCheat_PptNoSpot(nmbOfCheatPPTNoSpot).FalconX = tblSamIntel(intCounter).FalconX
					tblCheat_PptNoSpot(nmbOfCheatPPTNoSpot).FalconY = tblSamIntel(intCounter).FalconY
					tblCheat_PptNoSpot(nmbOfCheatPPTNoSpot).FalconZ = tblSamIntel(intCounter).FalconZ
					tblCheat_PptNoSpot(nmbOfCheatPPTNoSpot).FalconRNG = tblSamIntel(intCounter).FalconRNG
					tblCheat_PptNoSpot(nmbOfCheatPPTNoSpot).Code = tblSamIntel(intCounter).Code
					nmbOfCheatPPTNoSpot += 1
				End If

				' Moving enemies are collected here regardless of their other flags. A moving site
				' can also appear in the inactive or live-radar lists.
				If (tblSamIntel(intCounter).Moving = True) Then
					'Massiv vergroessern
					Array.Resize(tblCheat_PptOnMove, nmbOfCheatPPTOnMove + 1)
					' Holds the same five fields as the other flag-driven lists.
					tblCheat_PptOnMove(nmbOfCheatPPTOnMove).FalconX = tblSamIntel(intCounter).FalconX
					tblCheat_PptOnMove(nmbOfCheatPPTOnMove).FalconY = tblSamIntel(intCounter).FalconY
					tblCheat_PptOnMove(nmbOfCheatPPTOnMove).FalconZ = tblSamIntel(intCounter).FalconZ
					tblCheat_PptOnMove(nmbOfCheatPPTOnMove).FalconRNG = tblSamIntel(intCounter).FalconRNG
					tblCheat_PptOnMove(nmbOfCheatPPTOnMove).Code = tblSamIntel(intCounter).Code
					nmbOfCheatPPTOnMove += 1
				End If

                ' The condition reads as: spotted, not one of the four excluded types, and radar
                ' dead. The excluded types SA-8, SA-13, SA-15 and SA-17 are also left out of
                ' tblAF_PPT once their radar is dead, because that list needs RadarAlive. So a
                ' spotted SA-8 with a dead radar ends up in neither list, only possibly in the
                ' inactive or moving lists. No checkbox gates this list.
                If tblSamIntel(intCounter).Spotted = True And Not (tblSamIntel(intCounter).Type = "SA-8" Or tblSamIntel(intCounter).Type = "SA-13" _
                Or tblSamIntel(intCounter).Type = "SA-15" Or tblSamIntel(intCounter).Type = "SA-17") _
                And tblSamIntel(intCounter).RadarAlive = False Then
                    'Massiv vergroessern
                    Array.Resize(tblSamNoRadar, nmbOfSamNoRadar + 1)
                    ' The position fields are copied first because the coordinate conversion below
                    ' reads FalconY and FalconX back from this new entry.
                    tblSamNoRadar(nmbOfSamNoRadar).FalconX = tblSamIntel(intCounter).FalconX
                    tblSamNoRadar(nmbOfSamNoRadar).FalconY = tblSamIntel(intCounter).FalconY
                    tblSamNoRadar(nmbOfSamNoRadar).FalconZ = tblSamIntel(intCounter).FalconZ
                    tblSamNoRadar(nmbOfSamNoRadar).FalconRNG = tblSamIntel(intCounter).FalconRNG
                    tblSamNoRadar(nmbOfSamNoRadar).Code = tblSamIntel(intCounter).Code
                    ' The name here comes from GetSAMName(Code), not from the intel record's Name,
                    ' and NameId is not set for this list.
                    tblSamNoRadar(nmbOfSamNoRadar).Name = GetSAMName(tblSamNoRadar(nmbOfSamNoRadar).Code)

                    ' FeetToCoordsBoth takes FalconY first and FalconX second. North and East are
                    ' both parsed from the one string it returns, so the two degree values always
                    ' describe the same point.
                    strWork = objC.FeetToCoordsBoth(tblSamNoRadar(nmbOfSamNoRadar).FalconY, tblSamNoRadar(nmbOfSamNoRadar).FalconX)
                    tblSamNoRadar(nmbOfSamNoRadar).North = objC.GetNorthDeg(strWork)
                    tblSamNoRadar(nmbOfSamNoRadar).East = objC.GetEastDeg(strWork)
                    ' The counter goes up only after North and East are stored.
                    nmbOfSamNoRadar += 1
                End If

                ' Each PPT block requires four things: its checkbox, an exact Type string, Spotted
                ' and a live radar. The Type strings differ from block to block, so a record
                ' matches at most one block and adds at most one tblAF_PPT entry. VB And evaluates
                ' every operand, which is harmless here because each is a plain read.
                If chbSA2.Checked And tblSamIntel(intCounter).Type = "SA-2" _
                    And tblSamIntel(intCounter).Spotted = True And tblSamIntel(intCounter).RadarAlive = True Then
                    'Massiv vergroessern
                    Array.Resize(tblAF_PPT, nmbOfPPT + 1)
                    ' Unlike the no-radar list, PPT entries keep the intel record's own Name and
                    ' NameId alongside the position.
                    tblAF_PPT(nmbOfPPT).FalconX = tblSamIntel(intCounter).FalconX
                    tblAF_PPT(nmbOfPPT).FalconY = tblSamIntel(intCounter).FalconY
                    tblAF_PPT(nmbOfPPT).FalconZ = tblSamIntel(intCounter).FalconZ
                    tblAF_PPT(nmbOfPPT).FalconRNG = tblSamIntel(intCounter).FalconRNG
                    tblAF_PPT(nmbOfPPT).Code = tblSamIntel(intCounter).Code
                    tblAF_PPT(nmbOfPPT).Name = tblSamIntel(intCounter).Name
                    tblAF_PPT(nmbOfPPT).NameId = tblSamIntel(intCounter).NameId
                    ' Converts with FalconY before FalconX, the same order used for every list
                    ' that stores degrees.
                    strWork = objC.FeetToCoordsBoth(tblAF_PPT(nmbOfPPT).FalconY, tblAF_PPT(nmbOfPPT).FalconX)
                    tblAF_PPT(nmbOfPPT).North = objC.GetNorthDeg(strWork)
                    tblAF_PPT(nmbOfPPT).East = objC.GetEastDeg(strWork)
                    nmbOfPPT += 1
                End If
                ' Same rule as the SA-2 block, keyed on the chbSA3 checkbox and the Type string
                ' "SA-3".
                If chbSA3.Checked And tblSamIntel(intCounter).Type = "SA-3" _
                    And tblSamIntel(intCounter).Spotted = True And tblSamIntel(intCounter).RadarAlive = True Then
                    'Massiv vergroessern
                    Array.Resize(tblAF_PPT, nmbOfPPT + 1)
                    tblAF_PPT(nmbOfPPT).FalconX = tblSamIntel(intCounter).FalconX
                    tblAF_PPT(nmbOfPPT).FalconY = tblSamIntel(intCounter).FalconY
                    tblAF_PPT(nmbOfPPT).FalconZ = tblSamIntel(intCounter).FalconZ
                    tblAF_PPT(nmbOfPPT).FalconRNG = tblSamIntel(intCounter).FalconRNG
                    tblAF_PPT(nmbOfPPT).Code = tblSamIntel(intCounter).Code
                    tblAF_PPT(nmbOfPPT).Name = tblSamIntel(intCounter).Name
                    tblAF_PPT(nmbOfPPT).NameId = tblSamIntel(intCounter).NameId
                    strWork = objC.FeetToCoordsBoth(tblAF_PPT(nmbOfPPT).FalconY, tblAF_PPT(nmbOfPPT).FalconX)
                    tblAF_PPT(nmbOfPPT).North = objC.GetNorthDeg(strWork)
                    tblAF_PPT(nmbOfPPT).East = objC.GetEastDeg(strWork)
                    nmbOfPPT += 1
                End If
                ' Unchecking chbSA4 keeps spotted SA-4 sites out of tblAF_PPT only. They still
                ' enter the flag-driven lists above by their flags.
                If chbSA4.Checked And tblSamIntel(intCounter).Type = "SA-4" _
                And tblSamIntel(intCounter).Spotted = True And tblSamIntel(intCounter).RadarAlive = True Then
                    'Massiv vergroessern
                    Array.Resize(tblAF_PPT, nmbOfPPT + 1)
                    tblAF_PPT(nmbOfPPT).FalconX = tblSamIntel(intCounter).FalconX
                    tblAF_PPT(nmbOfPPT).FalconY = tblSamIntel(intCounter).FalconY
                    tblAF_PPT(nmbOfPPT).FalconZ = tblSamIntel(intCounter).FalconZ
                    tblAF_PPT(nmbOfPPT).FalconRNG = tblSamIntel(intCounter).FalconRNG
                    tblAF_PPT(nmbOfPPT).Code = tblSamIntel(intCounter).Code
                    tblAF_PPT(nmbOfPPT).Name = tblSamIntel(intCounter).Name
                    tblAF_PPT(nmbOfPPT).NameId = tblSamIntel(intCounter).NameId
                    strWork = objC.FeetToCoordsBoth(tblAF_PPT(nmbOfPPT).FalconY, tblAF_PPT(nmbOfPPT).FalconX)
                    tblAF_PPT(nmbOfPPT).North = objC.GetNorthDeg(strWork)
                    tblAF_PPT(nmbOfPPT).East = objC.GetEastDeg(strWork)
                    nmbOfPPT += 1
                End If
                ' Same rule as the other PPT blocks, keyed on chbSA5 and the Type string "SA-5".
                If chbSA5.Checked And tblSamIntel(intCounter).Type = "SA-5" _
                And tblSamIntel(intCounter).Spotted = True And tblSamIntel(intCounter).RadarAlive = True Then
                    'Massiv vergroessern
                    Array.Resize(tblAF_PPT, nmbOfPPT + 1)
                    tblAF_PPT(nmbOfPPT).FalconX = tblSamIntel(intCounter).FalconX
                    tblAF_PPT(nmbOfPPT).FalconY = tblSamIntel(intCounter).FalconY
                    tblAF_PPT(nmbOfPPT).FalconZ = tblSamIntel(intCounter).FalconZ
                    tblAF_PPT(nmbOfPPT).FalconRNG = tblSamIntel(intCounter).FalconRNG
                    tblAF_PPT(nmbOfPPT).Code = tblSamIntel(intCounter).Code
                    tblAF_PPT(nmbOfPPT).Name = tblSamIntel(intCounter).Name
                    tblAF_PPT(nmbOfPPT).NameId = tblSamIntel(intCounter).NameId
                    strWork = objC.FeetToCoordsBoth(tblAF_PPT(nmbOfPPT).FalconY, tblAF_PPT(nmbOfPPT).FalconX)
                    tblAF_PPT(nmbOfPPT).North = objC.GetNorthDeg(strWork)
                    tblAF_PPT(nmbOfPPT).East = objC.GetEastDeg(strWork)
                    nmbOfPPT += 1
                End If
                ' Same rule as the other PPT blocks, keyed on chbSA6 and "SA-6".
                If chbSA6.Checked And tblSamIntel(intCounter).Type = "SA-6" _
                And tblSamIntel(intCounter).Spotted = True And tblSamIntel(intCounter).RadarAlive = True Then
                    'Massiv vergroessern
                    Array.Resize(tblAF_PPT, nmbOfPPT + 1)
                    tblAF_PPT(nmbOfPPT).FalconX = tblSamIntel(intCounter).FalconX
                    tblAF_PPT(nmbOfPPT).FalconY = tblSamIntel(intCounter).FalconY
                    tblAF_PPT(nmbOfPPT).FalconZ = tblSamIntel(intCounter).FalconZ
                    tblAF_PPT(nmbOfPPT).FalconRNG = tblSamIntel(intCounter).FalconRNG
                    tblAF_PPT(nmbOfPPT).Code = tblSamIntel(intCounter).Code
                    tblAF_PPT(nmbOfPPT).Name = tblSamIntel(intCounter).Name
                    tblAF_PPT(nmbOfPPT).NameId = tblSamIntel(intCounter).NameId
                    strWork = objC.FeetToCoordsBoth(tblAF_PPT(nmbOfPPT).FalconY, tblAF_PPT(nmbOfPPT).FalconX)
                    tblAF_PPT(nmbOfPPT).North = objC.GetNorthDeg(strWork)
                    tblAF_PPT(nmbOfPPT).East = objC.GetEastDeg(strWork)
                    nmbOfPPT += 1
                End If
                ' SA-8 reaches tblAF_PPT only through this block and only with a live radar, since
                ' the no-radar filter leaves it out.
                If chbSA8.Checked And tblSamIntel(intCounter).Type = "SA-8" _
                And tblSamIntel(intCounter).Spotted = True And tblSamIntel(intCounter).RadarAlive = True Then
                    'Massiv vergroessern
                    Array.Resize(tblAF_PPT, nmbOfPPT + 1)
                    tblAF_PPT(nmbOfPPT).FalconX = tblSamIntel(intCounter).FalconX
                    tblAF_PPT(nmbOfPPT).FalconY = tblSamIntel(intCounter).FalconY
                    tblAF_PPT(nmbOfPPT).FalconZ = tblSamIntel(intCounter).FalconZ
                    tblAF_PPT(nmbOfPPT).FalconRNG = tblSamIntel(intCounter).FalconRNG
                    tblAF_PPT(nmbOfPPT).Code = tblSamIntel(intCounter).Code
                    tblAF_PPT(nmbOfPPT).Name = tblSamIntel(intCounter).Name
                    tblAF_PPT(nmbOfPPT).NameId = tblSamIntel(intCounter).NameId
                    strWork = objC.FeetToCoordsBoth(tblAF_PPT(nmbOfPPT).FalconY, tblAF_PPT(nmbOfPPT).FalconX)
                    tblAF_PPT(nmbOfPPT).North = objC.GetNorthDeg(strWork)
                    tblAF_PPT(nmbOfPPT).East = objC.GetEastDeg(strWork)
                    nmbOfPPT += 1
                End If


                ' Same rule as the other PPT blocks, keyed on chbSA10 and "SA-10".
                If chbSA10.Checked And tblSamIntel(intCounter).Type = "SA-10" _
                And tblSamIntel(intCounter).Spotted = True And tblSamIntel(intCounter).RadarAlive = True Then
                    'Massiv vergroessern
                    Array.Resize(tblAF_PPT, nmbOfPPT + 1)
                    tblAF_PPT(nmbOfPPT).FalconX = tblSamIntel(intCounter).FalconX
                    tblAF_PPT(nmbOfPPT).FalconY = tblSamIntel(intCounter).FalconY
                    tblAF_PPT(nmbOfPPT).FalconZ = tblSamIntel(intCounter).FalconZ
                    tblAF_PPT(nmbOfPPT).FalconRNG = tblSamIntel(intCounter).FalconRNG
                    tblAF_PPT(nmbOfPPT).Code = tblSamIntel(intCounter).Code
                    tblAF_PPT(nmbOfPPT).Name = tblSamIntel(intCounter).Name
                    tblAF_PPT(nmbOfPPT).NameId = tblSamIntel(intCounter).NameId
                    strWork = objC.FeetToCoordsBoth(tblAF_PPT(nmbOfPPT).FalconY, tblAF_PPT(nmbOfPPT).FalconX)
                    tblAF_PPT(nmbOfPPT).North = objC.GetNorthDeg(strWork)
                    tblAF_PPT(nmbOfPPT).East = objC.GetEastDeg(strWork)
                    nmbOfPPT += 1
                End If
                ' Same rule as the other PPT blocks, keyed on chbSA11 and "SA-11".
                If chbSA11.Checked And tblSamIntel(intCounter).Type = "SA-11" _
                And tblSamIntel(intCounter).Spotted = True And tblSamIntel(intCounter).RadarAlive = True Then
                    'Massiv vergroessern
                    Array.Resize(tblAF_PPT, nmbOfPPT + 1)
                    tblAF_PPT(nmbOfPPT).FalconX = tblSamIntel(intCounter).FalconX
                    tblAF_PPT(nmbOfPPT).FalconY = tblSamIntel(intCounter).FalconY
                    tblAF_PPT(nmbOfPPT).FalconZ = tblSamIntel(intCounter).FalconZ
                    tblAF_PPT(nmbOfPPT).FalconRNG = tblSamIntel(intCounter).FalconRNG
                    tblAF_PPT(nmbOfPPT).Code = tblSamIntel(intCounter).Code
                    tblAF_PPT(nmbOfPPT).Name = tblSamIntel(intCounter).Name
                    tblAF_PPT(nmbOfPPT).NameId = tblSamIntel(intCounter).NameId
                    strWork = objC.FeetToCoordsBoth(tblAF_PPT(nmbOfPPT).FalconY, tblAF_PPT(nmbOfPPT).FalconX)
                    tblAF_PPT(nmbOfPPT).North = objC.GetNorthDeg(strWork)
                    tblAF_PPT(nmbOfPPT).East = objC.GetEastDeg(strWork)
                    nmbOfPPT += 1
                End If
                ' Same rule as the other PPT blocks, keyed on chbSA12 and "SA-12".
                If chbSA12.Checked And tblSamIntel(intCounter).Type = "SA-12" _
                And tblSamIntel(intCounter).Spotted = True And tblSamIntel(intCounter).RadarAlive = True Then
                    'Massiv vergroessern
                    Array.Resize(tblAF_PPT, nmbOfPPT + 1)
                    tblAF_PPT(nmbOfPPT).FalconX = tblSamIntel(intCounter).FalconX
                    tblAF_PPT(nmbOfPPT).FalconY = tblSamIntel(intCounter).FalconY
                    tblAF_PPT(nmbOfPPT).FalconZ = tblSamIntel(intCounter).FalconZ
                    tblAF_PPT(nmbOfPPT).FalconRNG = tblSamIntel(intCounter).FalconRNG
                    tblAF_PPT(nmbOfPPT).Code = tblSamIntel(intCounter).Code
                    tblAF_PPT(nmbOfPPT).Name = tblSamIntel(intCounter).Name
                    tblAF_PPT(nmbOfPPT).NameId = tblSamIntel(intCounter).NameId
                    strWork = objC.FeetToCoordsBoth(tblAF_PPT(nmbOfPPT).FalconY, tblAF_PPT(nmbOfPPT).FalconX)
                    tblAF_PPT(nmbOfPPT).North = objC.GetNorthDeg(strWork)
                    tblAF_PPT(nmbOfPPT).East = objC.GetEastDeg(strWork)
                    nmbOfPPT += 1
                End If
                ' SA-13 is one of the four types the no-radar list skips, so this block is its
                ' only way into a positioned list on the enemy side.
                If chbSA13.Checked And tblSamIntel(intCounter).Type = "SA-13" _
                And tblSamIntel(intCounter).Spotted = True And tblSamIntel(intCounter).RadarAlive = True Then
                    'Massiv vergroessern
                    Array.Resize(tblAF_PPT, nmbOfPPT + 1)
                    tblAF_PPT(nmbOfPPT).FalconX = tblSamIntel(intCounter).FalconX
                    tblAF_PPT(nmbOfPPT).FalconY = tblSamIntel(intCounter).FalconY
                    tblAF_PPT(nmbOfPPT).FalconZ = tblSamIntel(intCounter).FalconZ
                    tblAF_PPT(nmbOfPPT).FalconRNG = tblSamIntel(intCounter).FalconRNG
                    tblAF_PPT(nmbOfPPT).Code = tblSamIntel(intCounter).Code
                    tblAF_PPT(nmbOfPPT).Name = tblSamIntel(intCounter).Name
                    tblAF_PPT(nmbOfPPT).NameId = tblSamIntel(intCounter).NameId
                    strWork = objC.FeetToCoordsBoth(tblAF_PPT(nmbOfPPT).FalconY, tblAF_PPT(nmbOfPPT).FalconX)
                    tblAF_PPT(nmbOfPPT).North = objC.GetNorthDeg(strWork)
                    tblAF_PPT(nmbOfPPT).East = objC.GetEastDeg(strWork)
                    nmbOfPPT += 1
                End If
                ' SA-15 is also skipped by the no-radar filter, so once its radar is dead it is
                ' found only in the flag-driven lists.
                If chbSA15.Checked And tblSamIntel(intCounter).Type = "SA-15" _
                And tblSamIntel(intCounter).Spotted = True And tblSamIntel(intCounter).RadarAlive = True Then
                    'Massiv vergroessern
                    Array.Resize(tblAF_PPT, nmbOfPPT + 1)
                    tblAF_PPT(nmbOfPPT).FalconX = tblSamIntel(intCounter).FalconX
                    tblAF_PPT(nmbOfPPT).FalconY = tblSamIntel(intCounter).FalconY
                    tblAF_PPT(nmbOfPPT).FalconZ = tblSamIntel(intCounter).FalconZ
                    tblAF_PPT(nmbOfPPT).FalconRNG = tblSamIntel(intCounter).FalconRNG
                    tblAF_PPT(nmbOfPPT).Code = tblSamIntel(intCounter).Code
                    tblAF_PPT(nmbOfPPT).Name = tblSamIntel(intCounter).Name
                    tblAF_PPT(nmbOfPPT).NameId = tblSamIntel(intCounter).NameId
                    strWork = objC.FeetToCoordsBoth(tblAF_PPT(nmbOfPPT).FalconY, tblAF_PPT(nmbOfPPT).FalconX)
                    tblAF_PPT(nmbOfPPT).North = objC.GetNorthDeg(strWork)
                    tblAF_PPT(nmbOfPPT).East = objC.GetEastDeg(strWork)
                    nmbOfPPT += 1
                End If
                ' The same holds for SA-17: it is kept only here while its radar is alive and
                ' spotted.
                If chbSA17.Checked And tblSamIntel(intCounter).Type = "SA-17" _
                And tblSamIntel(intCounter).Spotted = True And tblSamIntel(intCounter).RadarAlive = True Then
                    'Massiv vergroessern
                    Array.Resize(tblAF_PPT, nmbOfPPT + 1)
                    tblAF_PPT(nmbOfPPT).FalconX = tblSamIntel(intCounter).FalconX
                    tblAF_PPT(nmbOfPPT).FalconY = tblSamIntel(intCounter).FalconY
                    tblAF_PPT(nmbOfPPT).FalconZ = tblSamIntel(intCounter).FalconZ
                    tblAF_PPT(nmbOfPPT).FalconRNG = tblSamIntel(intCounter).FalconRNG
                    tblAF_PPT(nmbOfPPT).Code = tblSamIntel(intCounter).Code
                    tblAF_PPT(nmbOfPPT).Name = tblSamIntel(intCounter).Name
                    tblAF_PPT(nmbOfPPT).NameId = tblSamIntel(intCounter).NameId
                    strWork = objC.FeetToCoordsBoth(tblAF_PPT(nmbOfPPT).FalconY, tblAF_PPT(nmbOfPPT).FalconX)
                    tblAF_PPT(nmbOfPPT).North = objC.GetNorthDeg(strWork)
                    tblAF_PPT(nmbOfPPT).East = objC.GetEastDeg(strWork)
                    nmbOfPPT += 1
                End If
                ' One checkbox covers two Type strings, "2S6" and "SA-19". The parentheses matter
                ' because And binds tighter than Or. Without them, a "2S6" record with chbSA19
                ' checked would be added even when unspotted or with a dead radar, since Spotted
                ' and RadarAlive would then only qualify the "SA-19" side.
                If (chbSA19.Checked And tblSamIntel(intCounter).Type = "2S6" _
                Or chbSA19.Checked And tblSamIntel(intCounter).Type = "SA-19") _
                And tblSamIntel(intCounter).Spotted = True And tblSamIntel(intCounter).RadarAlive = True Then
                    'Massiv vergroessern
                    Array.Resize(tblAF_PPT, nmbOfPPT + 1)
                    tblAF_PPT(nmbOfPPT).FalconX = tblSamIntel(intCounter).FalconX
                    tblAF_PPT(nmbOfPPT).FalconY = tblSamIntel(intCounter).FalconY
                    tblAF_PPT(nmbOfPPT).FalconZ = tblSamIntel(intCounter).FalconZ
                    tblAF_PPT(nmbOfPPT).FalconRNG = tblSamIntel(intCounter).FalconRNG
                    tblAF_PPT(nmbOfPPT).Code = tblSamIntel(intCounter).Code
                    tblAF_PPT(nmbOfPPT).Name = tblSamIntel(intCounter).Name
                    tblAF_PPT(nmbOfPPT).NameId = tblSamIntel(intCounter).NameId
                    strWork = objC.FeetToCoordsBoth(tblAF_PPT(nmbOfPPT).FalconY, tblAF_PPT(nmbOfPPT).FalconX)
                    tblAF_PPT(nmbOfPPT).North = objC.GetNorthDeg(strWork)
                    tblAF_PPT(nmbOfPPT).East = objC.GetEastDeg(strWork)
                    nmbOfPPT += 1
                End If
                ' The Type must equal "Chapparal" exactly as written here. A record spelled any
                ' other way matches no block and stays out of tblAF_PPT.
                If chbChapparal.Checked And tblSamIntel(intCounter).Type = "Chapparal" _
                And tblSamIntel(intCounter).Spotted = True And tblSamIntel(intCounter).RadarAlive = True Then
                    'Massiv vergroessern
                    Array.Resize(tblAF_PPT, nmbOfPPT + 1)
                    tblAF_PPT(nmbOfPPT).FalconX = tblSamIntel(intCounter).FalconX
                    tblAF_PPT(nmbOfPPT).FalconY = tblSamIntel(intCounter).FalconY
                    tblAF_PPT(nmbOfPPT).FalconZ = tblSamIntel(intCounter).FalconZ
                    tblAF_PPT(nmbOfPPT).FalconRNG = tblSamIntel(intCounter).FalconRNG
                    tblAF_PPT(nmbOfPPT).Code = tblSamIntel(intCounter).Code
                    tblAF_PPT(nmbOfPPT).Name = tblSamIntel(intCounter).Name
                    tblAF_PPT(nmbOfPPT).NameId = tblSamIntel(intCounter).NameId
                    strWork = objC.FeetToCoordsBoth(tblAF_PPT(nmbOfPPT).FalconY, tblAF_PPT(nmbOfPPT).FalconX)
                    tblAF_PPT(nmbOfPPT).North = objC.GetNorthDeg(strWork)
                    tblAF_PPT(nmbOfPPT).East = objC.GetEastDeg(strWork)
                    nmbOfPPT += 1
                End If
                ' Same rule as the other PPT blocks, keyed on chbCrotale and "Crotale".
                If chbCrotale.Checked And tblSamIntel(intCounter).Type = "Crotale" _
                And tblSamIntel(intCounter).Spotted = True And tblSamIntel(intCounter).RadarAlive = True Then
                    'Massiv vergroessern
                    Array.Resize(tblAF_PPT, nmbOfPPT + 1)
                    tblAF_PPT(nmbOfPPT).FalconX = tblSamIntel(intCounter).FalconX
                    tblAF_PPT(nmbOfPPT).FalconY = tblSamIntel(intCounter).FalconY
                    tblAF_PPT(nmbOfPPT).FalconZ = tblSamIntel(intCounter).FalconZ
                    tblAF_PPT(nmbOfPPT).FalconRNG = tblSamIntel(intCounter).FalconRNG
                    tblAF_PPT(nmbOfPPT).Code = tblSamIntel(intCounter).Code
                    tblAF_PPT(nmbOfPPT).Name = tblSamIntel(intCounter).Name
                    tblAF_PPT(nmbOfPPT).NameId = tblSamIntel(intCounter).NameId
                    strWork = objC.FeetToCoordsBoth(tblAF_PPT(nmbOfPPT).FalconY, tblAF_PPT(nmbOfPPT).FalconX)
                    tblAF_PPT(nmbOfPPT).North = objC.GetNorthDeg(strWork)
                    tblAF_PPT(nmbOfPPT).East = objC.GetEastDeg(strWork)
                    nmbOfPPT += 1
                End If
                ' Same rule as the other PPT blocks, keyed on chbRoland and "Roland".
                If chbRoland.Checked And tblSamIntel(intCounter).Type = "Roland" _
                And tblSamIntel(intCounter).Spotted = True And tblSamIntel(intCounter).RadarAlive = True Then
                    'Massiv vergroessern
                    Array.Resize(tblAF_PPT, nmbOfPPT + 1)
                    tblAF_PPT(nmbOfPPT).FalconX = tblSamIntel(intCounter).FalconX
                    tblAF_PPT(nmbOfPPT).FalconY = tblSamIntel(intCounter).FalconY
                    tblAF_PPT(nmbOfPPT).FalconZ = tblSamIntel(intCounter).FalconZ
                    tblAF_PPT(nmbOfPPT).FalconRNG = tblSamIntel(intCounter).FalconRNG
                    tblAF_PPT(nmbOfPPT).Code = tblSamIntel(intCounter).Code
                    tblAF_PPT(nmbOfPPT).Name = tblSamIntel(intCounter).Name
                    tblAF_PPT(nmbOfPPT).NameId = tblSamIntel(intCounter).NameId
                    strWork = objC.FeetToCoordsBoth(tblAF_PPT(nmbOfPPT).FalconY, tblAF_PPT(nmbOfPPT).FalconX)
                    tblAF_PPT(nmbOfPPT).North = objC.GetNorthDeg(strWork)
                    tblAF_PPT(nmbOfPPT).East = objC.GetEastDeg(strWork)
                    nmbOfPPT += 1
                End If
                ' The checkbox is chbSkyGuard, but the Type string it matches is "Skyguard" with a
                ' lower-case g.
                If chbSkyGuard.Checked And tblSamIntel(intCounter).Type = "Skyguard" _
                And tblSamIntel(intCounter).Spotted = True And tblSamIntel(intCounter).RadarAlive = True Then
                    'Massiv vergroessern
                    Array.Resize(tblAF_PPT, nmbOfPPT + 1)
                    tblAF_PPT(nmbOfPPT).FalconX = tblSamIntel(intCounter).FalconX
                    tblAF_PPT(nmbOfPPT).FalconY = tblSamIntel(intCounter).FalconY
                    tblAF_PPT(nmbOfPPT).FalconZ = tblSamIntel(intCounter).FalconZ
                    tblAF_PPT(nmbOfPPT).FalconRNG = tblSamIntel(intCounter).FalconRNG
                    tblAF_PPT(nmbOfPPT).Code = tblSamIntel(intCounter).Code
                    tblAF_PPT(nmbOfPPT).Name = tblSamIntel(intCounter).Name
                    tblAF_PPT(nmbOfPPT).NameId = tblSamIntel(intCounter).NameId
                    strWork = objC.FeetToCoordsBoth(tblAF_PPT(nmbOfPPT).FalconY, tblAF_PPT(nmbOfPPT).FalconX)
                    tblAF_PPT(nmbOfPPT).North = objC.GetNorthDeg(strWork)
                    tblAF_PPT(nmbOfPPT).East = objC.GetEastDeg(strWork)
                    nmbOfPPT += 1
                End If
                ' Same rule as the other PPT blocks, keyed on chbNike and "Nike".
                If chbNike.Checked And tblSamIntel(intCounter).Type = "Nike" _
                And tblSamIntel(intCounter).Spotted = True And tblSamIntel(intCounter).RadarAlive = True Then
                    'Massiv vergroessern
                    Array.Resize(tblAF_PPT, nmbOfPPT + 1)
                    tblAF_PPT(nmbOfPPT).FalconX = tblSamIntel(intCounter).FalconX
                    tblAF_PPT(nmbOfPPT).FalconY = tblSamIntel(intCounter).FalconY
                    tblAF_PPT(nmbOfPPT).FalconZ = tblSamIntel(intCounter).FalconZ
                    tblAF_PPT(nmbOfPPT).FalconRNG = tblSamIntel(intCounter).FalconRNG
                    tblAF_PPT(nmbOfPPT).Code = tblSamIntel(intCounter).Code
                    tblAF_PPT(nmbOfPPT).Name = tblSamIntel(intCounter).Name
                    tblAF_PPT(nmbOfPPT).NameId = tblSamIntel(intCounter).NameId
                    strWork = objC.FeetToCoordsBoth(tblAF_PPT(nmbOfPPT).FalconY, tblAF_PPT(nmbOfPPT).FalconX)
                    tblAF_PPT(nmbOfPPT).North = objC.GetNorthDeg(strWork)
                    tblAF_PPT(nmbOfPPT).East = objC.GetEastDeg(strWork)
                    nmbOfPPT += 1
                End If
				' Same rule as the other PPT blocks, keyed on chbHawk and "Hawk".
				If chbHawk.Checked And tblSamIntel(intCounter).Type = "Hawk" _
				And tblSamIntel(intCounter).Spotted = True And tblSamIntel(intCounter).RadarAlive = True Then
					'Massiv vergroessern
					Array.Resize(tblAF_PPT, nmbOfPPT + 1)
					tblAF_PPT(nmbOfPPT).FalconX = tblSamIntel(intCounter).FalconX
					tblAF_PPT(nmbOfPPT).FalconY = tblSamIntel(intCounter).FalconY
					tblAF_PPT(nmbOfPPT).FalconZ = tblSamIntel(intCounter).FalconZ
					tblAF_PPT(nmbOfPPT).FalconRNG = tblSamIntel(intCounter).FalconRNG
					tblAF_PPT(nmbOfPPT).Code = tblSamIntel(intCounter).Code
					tblAF_PPT(nmbOfPPT).Name = tblSamIntel(intCounter).Name
					tblAF_PPT(nmbOfPPT).NameId = tblSamIntel(intCounter).NameId
					strWork = objC.FeetToCoordsBoth(tblAF_PPT(nmbOfPPT).FalconY, tblAF_PPT(nmbOfPPT).FalconX)
					tblAF_PPT(nmbOfPPT).North = objC.GetNorthDeg(strWork)
					tblAF_PPT(nmbOfPPT).East = objC.GetEastDeg(strWork)
					nmbOfPPT += 1
				End If
				' This is the last enemy PPT block. A type not listed in any block, or one whose
				' checkbox is cleared, never reaches tblAF_PPT.
				If chbPatriot.Checked And tblSamIntel(intCounter).Type = "Patriot" _
				And tblSamIntel(intCounter).Spotted = True And tblSamIntel(intCounter).RadarAlive = True Then
					'Massiv vergroessern
					Array.Resize(tblAF_PPT, nmbOfPPT + 1)
					tblAF_PPT(nmbOfPPT).FalconX = tblSamIntel(intCounter).FalconX
					tblAF_PPT(nmbOfPPT).FalconY = tblSamIntel(intCounter).FalconY
					tblAF_PPT(nmbOfPPT).FalconZ = tblSamIntel(intCounter).FalconZ
					tblAF_PPT(nmbOfPPT).FalconRNG = tblSamIntel(intCounter).FalconRNG
					tblAF_PPT(nmbOfPPT).Code = tblSamIntel(intCounter).Code
					tblAF_PPT(nmbOfPPT).Name = tblSamIntel(intCounter).Name
					tblAF_PPT(nmbOfPPT).NameId = tblSamIntel(intCounter).NameId
					strWork = objC.FeetToCoordsBoth(tblAF_PPT(nmbOfPPT).FalconY, tblAF_PPT(nmbOfPPT).FalconX)
					tblAF_PPT(nmbOfPPT).North = objC.GetNorthDeg(strWork)
					tblAF_PPT(nmbOfPPT).East = objC.GetEastDeg(strWork)
					nmbOfPPT += 1
				End If

            Else
                'OwnSide 
                If chbSA2.Checked And tblSamIntel(intCounter).Type = "SA-2" _
                    And tblSamIntel(intCounter).RadarAlive = True Then
                    'Massiv vergroessern
                    Array.Resize(tblSamOwnSide, nmbOfSamOwnSide + 1)
                    ' Own-side blocks use the same checkboxes and Type strings as the enemy blocks
                    ' but do not require Spotted; only a live radar is needed. Own-side records
                    ' never enter the flag-driven lists or the no-radar list, and blnPPT is not
                    ' set for them.
                    tblSamOwnSide(nmbOfSamOwnSide).FalconX = tblSamIntel(intCounter).FalconX
                    tblSamOwnSide(nmbOfSamOwnSide).FalconY = tblSamIntel(intCounter).FalconY
                    tblSamOwnSide(nmbOfSamOwnSide).FalconZ = tblSamIntel(intCounter).FalconZ
                    tblSamOwnSide(nmbOfSamOwnSide).FalconRNG = tblSamIntel(intCounter).FalconRNG
                    tblSamOwnSide(nmbOfSamOwnSide).Code = tblSamIntel(intCounter).Code
                    tblSamOwnSide(nmbOfSamOwnSide).Name = tblSamIntel(intCounter).Name
                    tblSamOwnSide(nmbOfSamOwnSide).NameId = tblSamIntel(intCounter).NameId
                    ' The conversion uses the same Y-then-X order as the enemy lists, so own-side
                    ' and enemy positions come out in the same form.
                    strWork = objC.FeetToCoordsBoth(tblSamOwnSide(nmbOfSamOwnSide).FalconY, tblSamOwnSide(nmbOfSamOwnSide).FalconX)
                    tblSamOwnSide(nmbOfSamOwnSide).North = objC.GetNorthDeg(strWork)
                    tblSamOwnSide(nmbOfSamOwnSide).East = objC.GetEastDeg(strWork)
                    ' As with the other lists, nmbOfSamOwnSide stays equal to the array length
                    ' after each append.
                    nmbOfSamOwnSide += 1
                End If
                ' Same own-side rule, keyed on chbSA3 and "SA-3".
                If chbSA3.Checked And tblSamIntel(intCounter).Type = "SA-3" _
                    And tblSamIntel(intCounter).RadarAlive = True Then
                    'Massiv vergroessern
                    Array.Resize(tblSamOwnSide, nmbOfSamOwnSide + 1)
                    tblSamOwnSide(nmbOfSamOwnSide).FalconX = tblSamIntel(intCounter).FalconX
                    tblSamOwnSide(nmbOfSamOwnSide).FalconY = tblSamIntel(intCounter).FalconY
                    tblSamOwnSide(nmbOfSamOwnSide).FalconZ = tblSamIntel(intCounter).FalconZ
                    tblSamOwnSide(nmbOfSamOwnSide).FalconRNG = tblSamIntel(intCounter).FalconRNG
                    tblSamOwnSide(nmbOfSamOwnSide).Code = tblSamIntel(intCounter).Code
                    tblSamOwnSide(nmbOfSamOwnSide).Name = tblSamIntel(intCounter).Name
                    tblSamOwnSide(nmbOfSamOwnSide).NameId = tblSamIntel(intCounter).NameId
                    strWork = objC.FeetToCoordsBoth(tblSamOwnSide(nmbOfSamOwnSide).FalconY, tblSamOwnSide(nmbOfSamOwnSide).FalconX)
                    tblSamOwnSide(nmbOfSamOwnSide).North = objC.GetNorthDeg(strWork)
                    tblSamOwnSide(nmbOfSamOwnSide).East = objC.GetEastDeg(strWork)
                    nmbOfSamOwnSide += 1
                End If
                ' Same own-side rule, keyed on chbSA4 and "SA-4".
                If chbSA4.Checked And tblSamIntel(intCounter).Type = "SA-4" _
                And tblSamIntel(intCounter).RadarAlive = True Then
                    'Massiv vergroessern
                    Array.Resize(tblSamOwnSide, nmbOfSamOwnSide + 1)
                    tblSamOwnSide(nmbOfSamOwnSide).FalconX = tblSamIntel(intCounter).FalconX
                    tblSamOwnSide(nmbOfSamOwnSide).FalconY = tblSamIntel(intCounter).FalconY
                    tblSamOwnSide(nmbOfSamOwnSide).FalconZ = tblSamIntel(intCounter).FalconZ
                    tblSamOwnSide(nmbOfSamOwnSide).FalconRNG = tblSamIntel(intCounter).FalconRNG
                    tblSamOwnSide(nmbOfSamOwnSide).Code = tblSamIntel(intCounter).Code
                    tblSamOwnSide(nmbOfSamOwnSide).Name = tblSamIntel(intCounter).Name
                    tblSamOwnSide(nmbOfSamOwnSide).NameId = tblSamIntel(intCounter).NameId
                    strWork = objC.FeetToCoordsBoth(tblSamOwnSide(nmbOfSamOwnSide).FalconY, tblSamOwnSide(nmbOfSamOwnSide).FalconX)
                    tblSamOwnSide(nmbOfSamOwnSide).North = objC.GetNorthDeg(strWork)
                    tblSamOwnSide(nmbOfSamOwnSide).East = objC.GetEastDeg(strWork)
                    nmbOfSamOwnSide += 1
                End If
                ' Same own-side rule, keyed on chbSA5 and "SA-5".
                If chbSA5.Checked And tblSamIntel(intCounter).Type = "SA-5" _
                And tblSamIntel(intCounter).RadarAlive = True Then
                    'Massiv vergroessern
                    Array.Resize(tblSamOwnSide, nmbOfSamOwnSide + 1)
                    tblSamOwnSide(nmbOfSamOwnSide).FalconX = tblSamIntel(intCounter).FalconX
                    tblSamOwnSide(nmbOfSamOwnSide).FalconY = tblSamIntel(intCounter).FalconY
                    tblSamOwnSide(nmbOfSamOwnSide).FalconZ = tblSamIntel(intCounter).FalconZ
                    tblSamOwnSide(nmbOfSamOwnSide).FalconRNG = tblSamIntel(intCounter).FalconRNG
                    tblSamOwnSide(nmbOfSamOwnSide).Code = tblSamIntel(intCounter).Code
                    tblSamOwnSide(nmbOfSamOwnSide).Name = tblSamIntel(intCounter).Name
                    tblSamOwnSide(nmbOfSamOwnSide).NameId = tblSamIntel(intCounter).NameId
                    strWork = objC.FeetToCoordsBoth(tblSamOwnSide(nmbOfSamOwnSide).FalconY, tblSamOwnSide(nmbOfSamOwnSide).FalconX)
                    tblSamOwnSide(nmbOfSamOwnSide).North = objC.GetNorthDeg(strWork)
                    tblSamOwnSide(nmbOfSamOwnSide).East = objC.GetEastDeg(strWork)
                    nmbOfSamOwnSide += 1
                End If
                ' Same own-side rule, keyed on chbSA6 and "SA-6".
                If chbSA6.Checked And tblSamIntel(intCounter).Type = "SA-6" _
                And tblSamIntel(intCounter).RadarAlive = True Then
                    'Massiv vergroessern
                    Array.Resize(tblSamOwnSide, nmbOfSamOwnSide + 1)
                    tblSamOwnSide(nmbOfSamOwnSide).FalconX = tblSamIntel(intCounter).FalconX
                    tblSamOwnSide(nmbOfSamOwnSide).FalconY = tblSamIntel(intCounter).FalconY
                    tblSamOwnSide(nmbOfSamOwnSide).FalconZ = tblSamIntel(intCounter).FalconZ
                    tblSamOwnSide(nmbOfSamOwnSide).FalconRNG = tblSamIntel(intCounter).FalconRNG
                    tblSamOwnSide(nmbOfSamOwnSide).Code = tblSamIntel(intCounter).Code
                    tblSamOwnSide(nmbOfSamOwnSide).Name = tblSamIntel(intCounter).Name
                    tblSamOwnSide(nmbOfSamOwnSide).NameId = tblSamIntel(intCounter).NameId
                    strWork = objC.FeetToCoordsBoth(tblSamOwnSide(nmbOfSamOwnSide).FalconY, tblSamOwnSide(nmbOfSamOwnSide).FalconX)
                    tblSamOwnSide(nmbOfSamOwnSide).North = objC.GetNorthDeg(strWork)
                    tblSamOwnSide(nmbOfSamOwnSide).East = objC.GetEastDeg(strWork)
                    nmbOfSamOwnSide += 1
                End If
                ' Unlike the enemy side, no own-side filter leaves out SA-8, so a live-radar SA-8
                ' is listed whenever chbSA8 is checked.
                If chbSA8.Checked And tblSamIntel(intCounter).Type = "SA-8" _
                And tblSamIntel(intCounter).RadarAlive = True Then
                    'Massiv vergroessern
                    Array.Resize(tblSamOwnSide, nmbOfSamOwnSide + 1)
                    tblSamOwnSide(nmbOfSamOwnSide).FalconX = tblSamIntel(intCounter).FalconX
                    tblSamOwnSide(nmbOfSamOwnSide).FalconY = tblSamIntel(intCounter).FalconY
                    tblSamOwnSide(nmbOfSamOwnSide).FalconZ = tblSamIntel(intCounter).FalconZ
                    tblSamOwnSide(nmbOfSamOwnSide).FalconRNG = tblSamIntel(intCounter).FalconRNG
                    tblSamOwnSide(nmbOfSamOwnSide).Code = tblSamIntel(intCounter).Code
                    tblSamOwnSide(nmbOfSamOwnSide).Name = tblSamIntel(intCounter).Name
                    tblSamOwnSide(nmbOfSamOwnSide).NameId = tblSamIntel(intCounter).NameId
                    strWork = objC.FeetToCoordsBoth(tblSamOwnSide(nmbOfSamOwnSide).FalconY, tblSamOwnSide(nmbOfSamOwnSide).FalconX)
                    tblSamOwnSide(nmbOfSamOwnSide).North = objC.GetNorthDeg(strWork)
                    tblSamOwnSide(nmbOfSamOwnSide).East = objC.GetEastDeg(strWork)
                    nmbOfSamOwnSide += 1
                End If


                ' Same own-side rule, keyed on chbSA10 and "SA-10".
                If chbSA10.Checked And tblSamIntel(intCounter).Type = "SA-10" _
                And tblSamIntel(intCounter).RadarAlive = True Then
                    'Massiv vergroessern
                    Array.Resize(tblSamOwnSide, nmbOfSamOwnSide + 1)
                    tblSamOwnSide(nmbOfSamOwnSide).FalconX = tblSamIntel(intCounter).FalconX
                    tblSamOwnSide(nmbOfSamOwnSide).FalconY = tblSamIntel(intCounter).FalconY
                    tblSamOwnSide(nmbOfSamOwnSide).FalconZ = tblSamIntel(intCounter).FalconZ
                    tblSamOwnSide(nmbOfSamOwnSide).FalconRNG = tblSamIntel(intCounter).FalconRNG
                    tblSamOwnSide(nmbOfSamOwnSide).Code = tblSamIntel(intCounter).Code
                    tblSamOwnSide(nmbOfSamOwnSide).Name = tblSamIntel(intCounter).Name
                    tblSamOwnSide(nmbOfSamOwnSide).NameId = tblSamIntel(intCounter).NameId
                    strWork = objC.FeetToCoordsBoth(tblSamOwnSide(nmbOfSamOwnSide).FalconY, tblSamOwnSide(nmbOfSamOwnSide).FalconX)
                    tblSamOwnSide(nmbOfSamOwnSide).North = objC.GetNorthDeg(strWork)
                    tblSamOwnSide(nmbOfSamOwnSide).East = objC.GetEastDeg(strWork)
                    nmbOfSamOwnSide += 1
                End If
                ' Same own-side rule, keyed on chbSA11 and "SA-11".
                If chbSA11.Checked And tblSamIntel(intCounter).Type = "SA-11" _
                And tblSamIntel(intCounter).RadarAlive = True Then
                    'Massiv vergroessern
                    Array.Resize(tblSamOwnSide, nmbOfSamOwnSide + 1)
                    tblSamOwnSide(nmbOfSamOwnSide).FalconX = tblSamIntel(intCounter).FalconX
                    tblSamOwnSide(nmbOfSamOwnSide).FalconY = tblSamIntel(intCounter).FalconY
                    tblSamOwnSide(nmbOfSamOwnSide).FalconZ = tblSamIntel(intCounter).FalconZ
                    tblSamOwnSide(nmbOfSamOwnSide).FalconRNG = tblSamIntel(intCounter).FalconRNG
                    tblSamOwnSide(nmbOfSamOwnSide).Code = tblSamIntel(intCounter).Code
                    tblSamOwnSide(nmbOfSamOwnSide).Name = tblSamIntel(intCounter).Name
                    tblSamOwnSide(nmbOfSamOwnSide).NameId = tblSamIntel(intCounter).NameId
                    strWork = objC.FeetToCoordsBoth(tblSamOwnSide(nmbOfSamOwnSide).FalconY, tblSamOwnSide(nmbOfSamOwnSide).FalconX)
                    tblSamOwnSide(nmbOfSamOwnSide).North = objC.GetNorthDeg(strWork)
                    tblSamOwnSide(nmbOfSamOwnSide).East = objC.GetEastDeg(strWork)
                    nmbOfSamOwnSide += 1
                End If
                ' Same own-side rule, keyed on chbSA12 and "SA-12".
                If chbSA12.Checked And tblSamIntel(intCounter).Type = "SA-12" _
                And tblSamIntel(intCounter).RadarAlive = True Then
                    'Massiv vergroessern
                    Array.Resize(tblSamOwnSide, nmbOfSamOwnSide + 1)
                    tblSamOwnSide(nmbOfSamOwnSide).FalconX = tblSamIntel(intCounter).FalconX
                    tblSamOwnSide(nmbOfSamOwnSide).FalconY = tblSamIntel(intCounter).FalconY
                    tblSamOwnSide(nmbOfSamOwnSide).FalconZ = tblSamIntel(intCounter).FalconZ
                    tblSamOwnSide(nmbOfSamOwnSide).FalconRNG = tblSamIntel(intCounter).FalconRNG
                    tblSamOwnSide(nmbOfSamOwnSide).Code = tblSamIntel(intCounter).Code
                    tblSamOwnSide(nmbOfSamOwnSide).Name = tblSamIntel(intCounter).Name
                    tblSamOwnSide(nmbOfSamOwnSide).NameId = tblSamIntel(intCounter).NameId
                    strWork = objC.FeetToCoordsBoth(tblSamOwnSide(nmbOfSamOwnSide).FalconY, tblSamOwnSide(nmbOfSamOwnSide).FalconX)
                    tblSamOwnSide(nmbOfSamOwnSide).North = objC.GetNorthDeg(strWork)
                    tblSamOwnSide(nmbOfSamOwnSide).East = objC.GetEastDeg(strWork)
                    nmbOfSamOwnSide += 1
                End If
                ' Same own-side rule, keyed on chbSA13 and "SA-13".
                If chbSA13.Checked And tblSamIntel(intCounter).Type = "SA-13" _
                And tblSamIntel(intCounter).RadarAlive = True Then
                    'Massiv vergroessern
                    Array.Resize(tblSamOwnSide, nmbOfSamOwnSide + 1)
                    tblSamOwnSide(nmbOfSamOwnSide).FalconX = tblSamIntel(intCounter).FalconX
                    tblSamOwnSide(nmbOfSamOwnSide).FalconY = tblSamIntel(intCounter).FalconY
                    tblSamOwnSide(nmbOfSamOwnSide).FalconZ = tblSamIntel(intCounter).FalconZ
                    tblSamOwnSide(nmbOfSamOwnSide).FalconRNG = tblSamIntel(intCounter).FalconRNG
                    tblSamOwnSide(nmbOfSamOwnSide).Code = tblSamIntel(intCounter).Code
                    tblSamOwnSide(nmbOfSamOwnSide).Name = tblSamIntel(intCounter).Name
                    tblSamOwnSide(nmbOfSamOwnSide).NameId = tblSamIntel(intCounter).NameId
                    strWork = objC.FeetToCoordsBoth(tblSamOwnSide(nmbOfSamOwnSide).FalconY, tblSamOwnSide(nmbOfSamOwnSide).FalconX)
                    tblSamOwnSide(nmbOfSamOwnSide).North = objC.GetNorthDeg(strWork)
                    tblSamOwnSide(nmbOfSamOwnSide).East = objC.GetEastDeg(strWork)
                    nmbOfSamOwnSide += 1
                End If
                ' Same own-side rule, keyed on chbSA15 and "SA-15".
                If chbSA15.Checked And tblSamIntel(intCounter).Type = "SA-15" _
                And tblSamIntel(intCounter).RadarAlive = True Then
                    'Massiv vergroessern
                    Array.Resize(tblSamOwnSide, nmbOfSamOwnSide + 1)
                    tblSamOwnSide(nmbOfSamOwnSide).FalconX = tblSamIntel(intCounter).FalconX
                    tblSamOwnSide(nmbOfSamOwnSide).FalconY = tblSamIntel(intCounter).FalconY
                    tblSamOwnSide(nmbOfSamOwnSide).FalconZ = tblSamIntel(intCounter).FalconZ
                    tblSamOwnSide(nmbOfSamOwnSide).FalconRNG = tblSamIntel(intCounter).FalconRNG
                    tblSamOwnSide(nmbOfSamOwnSide).Code = tblSamIntel(intCounter).Code
                    tblSamOwnSide(nmbOfSamOwnSide).Name = tblSamIntel(intCounter).Name
                    tblSamOwnSide(nmbOfSamOwnSide).NameId = tblSamIntel(intCounter).NameId
                    strWork = objC.FeetToCoordsBoth(tblSamOwnSide(nmbOfSamOwnSide).FalconY, tblSamOwnSide(nmbOfSamOwnSide).FalconX)
                    tblSamOwnSide(nmbOfSamOwnSide).North = objC.GetNorthDeg(strWork)
                    tblSamOwnSide(nmbOfSamOwnSide).East = objC.GetEastDeg(strWork)
                    nmbOfSamOwnSide += 1
                End If
                ' Same own-side rule, keyed on chbSA17 and "SA-17".
                If chbSA17.Checked And tblSamIntel(intCounter).Type = "SA-17" _
                And tblSamIntel(intCounter).RadarAlive = True Then
                    'Massiv vergroessern
                    Array.Resize(tblSamOwnSide, nmbOfSamOwnSide + 1)
                    tblSamOwnSide(nmbOfSamOwnSide).FalconX = tblSamIntel(intCounter).FalconX
                    tblSamOwnSide(nmbOfSamOwnSide).FalconY = tblSamIntel(intCounter).FalconY
                    tblSamOwnSide(nmbOfSamOwnSide).FalconZ = tblSamIntel(intCounter).FalconZ
                    tblSamOwnSide(nmbOfSamOwnSide).FalconRNG = tblSamIntel(intCounter).FalconRNG
                    tblSamOwnSide(nmbOfSamOwnSide).Code = tblSamIntel(intCounter).Code
                    tblSamOwnSide(nmbOfSamOwnSide).Name = tblSamIntel(intCounter).Name
                    tblSamOwnSide(nmbOfSamOwnSide).NameId = tblSamIntel(intCounter).NameId
                    strWork = objC.FeetToCoordsBoth(tblSamOwnSide(nmbOfSamOwnSide).FalconY, tblSamOwnSide(nmbOfSamOwnSide).FalconX)
                    tblSamOwnSide(nmbOfSamOwnSide).North = objC.GetNorthDeg(strWork)
                    tblSamOwnSide(nmbOfSamOwnSide).East = objC.GetEastDeg(strWork)
                    nmbOfSamOwnSide += 1
                End If
                ' The two Type strings appear in the opposite order from the enemy block, which
                ' does not change the result. The parentheses again make RadarAlive apply to both
                ' strings.
                If (chbSA19.Checked And tblSamIntel(intCounter).Type = "SA-19" _
                Or chbSA19.Checked And tblSamIntel(intCounter).Type = "2S6") _
				And tblSamIntel(intCounter).RadarAlive = True Then
					'Massiv vergroessern
					Array.Resize(tblSamOwnSide, nmbOfSamOwnSide + 1)
					tblSamOwnSide(nmbOfSamOwnSide).FalconX = tblSamIntel(intCounter).FalconX
					tblSamOwnSide(nmbOfSamOwnSide).FalconY = tblSamIntel(intCounter).FalconY
					tblSamOwnSide(nmbOfSamOwnSide).FalconZ = tblSamIntel(intCounter).FalconZ
					tblSamOwnSide(nmbOfSamOwnSide).FalconRNG = tblSamIntel(intCounter).FalconRNG
					tblSamOwnSide(nmbOfSamOwnSide).Code = tblSamIntel(intCounter).Code
					tblSamOwnSide(nmbOfSamOwnSide).Name = tblSamIntel(intCounter).Name
					tblSamOwnSide(nmbOfSamOwnSide).NameId = tblSamIntel(intCounter).NameId
					strWork = objC.FeetToCoordsBoth(tblSamOwnSide(nmbOfSamOwnSide).FalconY, tblSamOwnSide(nmbOfSamOwnSide).FalconX)
					tblSamOwnSide(nmbOfSamOwnSide).North = objC.GetNorthDeg(strWork)
					tblSamOwnSide(nmbOfSamOwnSide).East = objC.GetEastDeg(strWork)
					nmbOfSamOwnSide += 1
				End If
				' The Type string "Chapparal" must match exactly, as on the enemy side.
				If chbChapparal.Checked And tblSamIntel(intCounter).Type = "Chapparal" _
                And tblSamIntel(intCounter).RadarAlive = True Then
                    'Massiv vergroessern
                    Array.Resize(tblSamOwnSide, nmbOfSamOwnSide + 1)
                    tblSamOwnSide(nmbOfSamOwnSide).FalconX = tblSamIntel(intCounter).FalconX
                    tblSamOwnSide(nmbOfSamOwnSide).FalconY = tblSamIntel(intCounter).FalconY
                    tblSamOwnSide(nmbOfSamOwnSide).FalconZ = tblSamIntel(intCounter).FalconZ
                    tblSamOwnSide(nmbOfSamOwnSide).FalconRNG = tblSamIntel(intCounter).FalconRNG
                    tblSamOwnSide(nmbOfSamOwnSide).Code = tblSamIntel(intCounter).Code
                    tblSamOwnSide(nmbOfSamOwnSide).Name = tblSamIntel(intCounter).Name
                    tblSamOwnSide(nmbOfSamOwnSide).NameId = tblSamIntel(intCounter).NameId
                    strWork = objC.FeetToCoordsBoth(tblSamOwnSide(nmbOfSamOwnSide).FalconY, tblSamOwnSide(nmbOfSamOwnSide).FalconX)
                    tblSamOwnSide(nmbOfSamOwnSide).North = objC.GetNorthDeg(strWork)
                    tblSamOwnSide(nmbOfSamOwnSide).East = objC.GetEastDeg(strWork)
                    nmbOfSamOwnSide += 1
                End If
                ' Same own-side rule, keyed on chbCrotale and "Crotale".
                If chbCrotale.Checked And tblSamIntel(intCounter).Type = "Crotale" _
                And tblSamIntel(intCounter).RadarAlive = True Then
                    'Massiv vergroessern
                    Array.Resize(tblSamOwnSide, nmbOfSamOwnSide + 1)
                    tblSamOwnSide(nmbOfSamOwnSide).FalconX = tblSamIntel(intCounter).FalconX
                    tblSamOwnSide(nmbOfSamOwnSide).FalconY = tblSamIntel(intCounter).FalconY
                    tblSamOwnSide(nmbOfSamOwnSide).FalconZ = tblSamIntel(intCounter).FalconZ
                    tblSamOwnSide(nmbOfSamOwnSide).FalconRNG = tblSamIntel(intCounter).FalconRNG
                    tblSamOwnSide(nmbOfSamOwnSide).Code = tblSamIntel(intCounter).Code
                    tblSamOwnSide(nmbOfSamOwnSide).Name = tblSamIntel(intCounter).Name
                    tblSamOwnSide(nmbOfSamOwnSide).NameId = tblSamIntel(intCounter).NameId
                    strWork = objC.FeetToCoordsBoth(tblSamOwnSide(nmbOfSamOwnSide).FalconY, tblSamOwnSide(nmbOfSamOwnSide).FalconX)
                    tblSamOwnSide(nmbOfSamOwnSide).North = objC.GetNorthDeg(strWork)
                    tblSamOwnSide(nmbOfSamOwnSide).East = objC.GetEastDeg(strWork)
                    nmbOfSamOwnSide += 1
                End If
                ' Same own-side rule, keyed on chbRoland and "Roland".
                If chbRoland.Checked And tblSamIntel(intCounter).Type = "Roland" _
                And tblSamIntel(intCounter).RadarAlive = True Then
                    'Massiv vergroessern
                    Array.Resize(tblSamOwnSide, nmbOfSamOwnSide + 1)
                    tblSamOwnSide(nmbOfSamOwnSide).FalconX = tblSamIntel(intCounter).FalconX
                    tblSamOwnSide(nmbOfSamOwnSide).FalconY = tblSamIntel(intCounter).FalconY
                    tblSamOwnSide(nmbOfSamOwnSide).FalconZ = tblSamIntel(intCounter).FalconZ
                    tblSamOwnSide(nmbOfSamOwnSide).FalconRNG = tblSamIntel(intCounter).FalconRNG
                    tblSamOwnSide(nmbOfSamOwnSide).Code = tblSamIntel(intCounter).Code
                    tblSamOwnSide(nmbOfSamOwnSide).Name = tblSamIntel(intCounter).Name
                    tblSamOwnSide(nmbOfSamOwnSide).NameId = tblSamIntel(intCounter).NameId
                    strWork = objC.FeetToCoordsBoth(tblSamOwnSide(nmbOfSamOwnSide).FalconY, tblSamOwnSide(nmbOfSamOwnSide).FalconX)
                    tblSamOwnSide(nmbOfSamOwnSide).North = objC.GetNorthDeg(strWork)
                    tblSamOwnSide(nmbOfSamOwnSide).East = objC.GetEastDeg(strWork)
                    nmbOfSamOwnSide += 1
                End If
                ' Matches "Skyguard" with a lower-case g, exactly as the enemy block does.
                If chbSkyGuard.Checked And tblSamIntel(intCounter).Type = "Skyguard" _
                And tblSamIntel(intCounter).RadarAlive = True Then
                    'Massiv vergroessern
                    Array.Resize(tblSamOwnSide, nmbOfSamOwnSide + 1)
                    tblSamOwnSide(nmbOfSamOwnSide).FalconX = tblSamIntel(intCounter).FalconX
                    tblSamOwnSide(nmbOfSamOwnSide).FalconY = tblSamIntel(intCounter).FalconY
                    tblSamOwnSide(nmbOfSamOwnSide).FalconZ = tblSamIntel(intCounter).FalconZ
                    tblSamOwnSide(nmbOfSamOwnSide).FalconRNG = tblSamIntel(intCounter).FalconRNG
                    tblSamOwnSide(nmbOfSamOwnSide).Code = tblSamIntel(intCounter).Code
                    tblSamOwnSide(nmbOfSamOwnSide).Name = tblSamIntel(intCounter).Name
                    tblSamOwnSide(nmbOfSamOwnSide).NameId = tblSamIntel(intCounter).NameId
                    strWork = objC.FeetToCoordsBoth(tblSamOwnSide(nmbOfSamOwnSide).FalconY, tblSamOwnSide(nmbOfSamOwnSide).FalconX)
                    tblSamOwnSide(nmbOfSamOwnSide).North = objC.GetNorthDeg(strWork)
                    tblSamOwnSide(nmbOfSamOwnSide).East = objC.GetEastDeg(strWork)
                    nmbOfSamOwnSide += 1
                End If
                ' Same own-side rule, keyed on chbNike and "Nike".
                If chbNike.Checked And tblSamIntel(intCounter).Type = "Nike" _
                And tblSamIntel(intCounter).RadarAlive = True Then
                    'Massiv vergroessern
                    Array.Resize(tblSamOwnSide, nmbOfSamOwnSide + 1)
                    tblSamOwnSide(nmbOfSamOwnSide).FalconX = tblSamIntel(intCounter).FalconX
                    tblSamOwnSide(nmbOfSamOwnSide).FalconY = tblSamIntel(intCounter).FalconY
                    tblSamOwnSide(nmbOfSamOwnSide).FalconZ = tblSamIntel(intCounter).FalconZ
                    tblSamOwnSide(nmbOfSamOwnSide).FalconRNG = tblSamIntel(intCounter).FalconRNG
                    tblSamOwnSide(nmbOfSamOwnSide).Code = tblSamIntel(intCounter).Code
                    tblSamOwnSide(nmbOfSamOwnSide).Name = tblSamIntel(intCounter).Name
                    tblSamOwnSide(nmbOfSamOwnSide).NameId = tblSamIntel(intCounter).NameId
                    strWork = objC.FeetToCoordsBoth(tblSamOwnSide(nmbOfSamOwnSide).FalconY, tblSamOwnSide(nmbOfSamOwnSide).FalconX)
                    tblSamOwnSide(nmbOfSamOwnSide).North = objC.GetNorthDeg(strWork)
                    tblSamOwnSide(nmbOfSamOwnSide).East = objC.GetEastDeg(strWork)
                    nmbOfSamOwnSide += 1
                End If
                ' Same own-side rule, keyed on chbHawk and "Hawk".
                If chbHawk.Checked And tblSamIntel(intCounter).Type = "Hawk" _
                And tblSamIntel(intCounter).RadarAlive = True Then
                    'Massiv vergroessern
                    Array.Resize(tblSamOwnSide, nmbOfSamOwnSide + 1)
                    tblSamOwnSide(nmbOfSamOwnSide).FalconX = tblSamIntel(intCounter).FalconX
                    tblSamOwnSide(nmbOfSamOwnSide).FalconY = tblSamIntel(intCounter).FalconY
                    tblSamOwnSide(nmbOfSamOwnSide).FalconZ = tblSamIntel(intCounter).FalconZ
                    tblSamOwnSide(nmbOfSamOwnSide).FalconRNG = tblSamIntel(intCounter).FalconRNG
                    tblSamOwnSide(nmbOfSamOwnSide).Code = tblSamIntel(intCounter).Code
                    tblSamOwnSide(nmbOfSamOwnSide).Name = tblSamIntel(intCounter).Name
                    tblSamOwnSide(nmbOfSamOwnSide).NameId = tblSamIntel(intCounter).NameId
                    strWork = objC.FeetToCoordsBoth(tblSamOwnSide(nmbOfSamOwnSide).FalconY, tblSamOwnSide(nmbOfSamOwnSide).FalconX)
                    tblSamOwnSide(nmbOfSamOwnSide).North = objC.GetNorthDeg(strWork)
                    tblSamOwnSide(nmbOfSamOwnSide).East = objC.GetEastDeg(strWork)
                    nmbOfSamOwnSide += 1
                End If
                ' This is the last own-side block. Own-side types with no checkbox here are never
                ' listed.
                If chbPatriot.Checked And tblSamIntel(intCounter).Type = "Patriot" _
                And tblSamIntel(intCounter).RadarAlive = True Then
                    'Massiv vergroessern
                    Array.Resize(tblSamOwnSide, nmbOfSamOwnSide + 1)
                    tblSamOwnSide(nmbOfSamOwnSide).FalconX = tblSamIntel(intCounter).FalconX
                    tblSamOwnSide(nmbOfSamOwnSide).FalconY = tblSamIntel(intCounter).FalconY
                    tblSamOwnSide(nmbOfSamOwnSide).FalconZ = tblSamIntel(intCounter).FalconZ
                    tblSamOwnSide(nmbOfSamOwnSide).FalconRNG = tblSamIntel(intCounter).FalconRNG
                    tblSamOwnSide(nmbOfSamOwnSide).Code = tblSamIntel(intCounter).Code
                    tblSamOwnSide(nmbOfSamOwnSide).Name = tblSamIntel(intCounter).Name
                    tblSamOwnSide(nmbOfSamOwnSide).NameId = tblSamIntel(intCounter).NameId
                    strWork = objC.FeetToCoordsBoth(tblSamOwnSide(nmbOfSamOwnSide).FalconY, tblSamOwnSide(nmbOfSamOwnSide).FalconX)
                    tblSamOwnSide(nmbOfSamOwnSide).North = objC.GetNorthDeg(strWork)
                    tblSamOwnSide(nmbOfSamOwnSide).East = objC.GetEastDeg(strWork)
                    nmbOfSamOwnSide += 1
                End If
            End If
        Next

		' Reached once every record has been processed, when all six lists and counters hold the
		' results of this call.
		Me.Cursor = Cursors.Arrow


	End Sub
#End Region

End Class
