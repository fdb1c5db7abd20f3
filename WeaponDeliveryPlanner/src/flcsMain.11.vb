' Builds the lists of air-defence sites to plot from the loaded campaign's BattalionTable, using a
' fixed set of vehicle names and the matching checkboxes. Each battalion is resolved to a vehicle
' name through classTableEntries, UnitDataEntries and VehicleDataEntries. That name picks the
' checkbox and feeds GetSAMRng, GetSAMCode and GetSAMName. A single visibility flag, set by the
' inactive, JSTAR, spotted, recon-window and moving tests in a fixed order joined by GoTo labels,
' decides whether a site enters the main display table or is written to a text log. Side tables
' collect inactive, moving, unspotted-with-radar and radarless sites, and a separate table takes
' battalions for which CheckOwnSideBat is True. All tables and counters are fields that are
' emptied at the start of each call, and the log is written to SAMlog.txt in ProgramPath at the
' end.
Imports System.IO
Imports System.Math
Imports BMSUtils

Partial Public Class flcsMain
    Inherits Form

#Region "SAM"
    ''' <summary>
    ''' Rebuilds six result arrays and their counters in one pass over BattalionTable and returns
    ''' nothing, so the results live only in those fields. For each battalion the order is:
    ''' class-type filter, CheckOwnSideBat, the vehicle-name scan for some unit kinds, the
    ''' visibility tests, then the display or log blocks. Each display block tests a different exact
    ''' vehicle name, so within one branch at most one block can act on a given battalion.
    ''' </summary>
    Public Sub SAMs()
        ' Both guards return before the reset below. When no mission is loaded or BattalionNR is
        ' 0, the six result arrays and counters keep whatever an earlier call left in them.
        If blnMissionLoaded = False Then
            Exit Sub
        End If

        ' BattalionNR is only tested against zero. The loop itself is bounded by
        ' BattalionTable.Length, not by this count.
        If BattalionNR = 0 Then
            Exit Sub
        End If

        'Recon Lost Time (if not spotted anymore by GBL/JSTAR)
        ReconLossTime(0) = L.CampaignHours
        ' ReconLossTime is indexed by a unit's MoveType further down, and entries 0 to 7 are
        ' filled here. Entry 0 is one CampaignHours unit and the rest are multiples of
        ' CampaignMinutes. Example: with MoveType 1 the window is 20 * CampaignMinutes, so a
        ' battalion last seen 15 campaign minutes ago is still treated as visible, and at 25
        ' minutes it is hidden. A MoveType above 7 reads an entry that is not set here.
        ReconLossTime(1) = 20 * L.CampaignMinutes
        ReconLossTime(2) = 10 * L.CampaignMinutes
        ReconLossTime(3) = 10 * L.CampaignMinutes
        ReconLossTime(4) = 1 * L.CampaignMinutes
        ReconLossTime(5) = 1 * L.CampaignMinutes
        ReconLossTime(6) = 10 * L.CampaignMinutes
        ReconLossTime(7) = 10 * L.CampaignMinutes

        ' One coordinate converter is shared by every table entry. It turns the feet position of
        ' each entry into the string that is split into North and East.
        Dim C As New clsCoordinates
        ' The log begins with the contents of TeFile and gains one line for each hidden battalion
        ' whose checkbox is on. It is written to disk only once, after the loop has finished.
        Dim log As String = TeFile
        Dim mySR As StreamWriter
        Dim tempstr As String = ""
        Dim area As String
        Dim DistToNull As Integer
        ' blnCheat is the visibility verdict for one battalion. True sends it to tblAF_PPT, or to
        ' tblSamNoRadar when its radar is dead. False sends it to the log.
        Dim blnCheat As Boolean
        ' Holds the reference time for the recon window: the battalion's spotTime, or last_combat
        ' when spotTime is zero.
        Dim spotTime As UInteger
        Dim lastArrive As UInteger

        'Reset Camp Friend & Cheat Variables
        Array.Resize(tblAF_PPT, 0)
        ' Every table is cut to zero length and every counter is set to zero, so entries never
        ' carry over from an earlier call and each Resize(count + 1) below starts from index 0.
        ' Array.Resize also turns an unassigned array into an empty one, so the first append works
        ' on a fresh run.
        Array.Clear(tblAF_PPT, 0, 0)
        Array.Resize(tblCheat_PptNoSpot, 0)
        Array.Clear(tblCheat_PptNoSpot, 0, 0)
        Array.Resize(tblCheat_PptOnMove, 0)
        Array.Clear(tblCheat_PptOnMove, 0, 0)
        Array.Resize(tblCheat_PptInActive, 0)
        Array.Clear(tblCheat_PptInActive, 0, 0)
        Array.Resize(tblSamNoRadar, 0)
        Array.Clear(tblSamNoRadar, 0, 0)
        Array.Resize(tblSamOwnSide, 0)
        Array.Clear(tblSamOwnSide, 0, 0)
        ' Each counter equals the length of its table at all times, because every append resizes
        ' to count + 1, fills index count and then increments. Any new append must keep that
        ' three-step order, or the next entry overwrites the last one or leaves a default slot
        ' behind.
        nmbOfPPT = 0
        nmbOfCheatPPTNoSpot = 0
        nmbOfCheatPPTOnMove = 0
        nmbOfCheatPPTInActive = 0
        nmbOfSamNoRadar = 0
        nmbOfSamOwnSide = 0

        ' Every battalion is examined. The NextBattalion label just before Next acts as a continue
        ' for the filters that reject a unit.
        For i As Integer = 0 To BattalionTable.Length - 1
            ' Entity types sit 100 above their class-table index, so entityType 1350 reads
            ' classTableEntries(1250). The same offset is passed to SamRadarAlive in every block
            ' below. A battalion with an entityType under 100 would give a negative index.
            Dim CT As Integer = BattalionTable(i).entityType - 100
            ' The class entry's dataType indexes UnitDataEntries. From there come the unit name,
            ' normalised by L.FixName and compared with "Tank" and "SP Guns", and the MoveType
            ' that picks the recon window.
            Dim tmpUDT As Integer = classTableEntries(CT).dataType
            Dim tmpUDTName As String = L.FixName(UnitDataEntries(tmpUDT).Name)
            ' MoveType indexes ReconLossTime. The value 2 is excluded from the recon grace period
            ' further down.
            Dim UDTMoveType As Integer = UnitDataEntries(tmpUDT).MoveType

            ' The first vehicle slot supplies the default vehicle name that drives every later
            ' name match and every range, code and label lookup. Only the vehicle scans for type
            ' 6, "Tank" and "SP Guns" units replace it.
            Dim tmpVTI As Integer = UnitDataEntries(tmpUDT).VehicleType(0)
            ' VehicleType holds class-table indices used directly, without the 100 offset applied
            ' to entityType.
            Dim tmpVeDT As Integer = classTableEntries(tmpVTI).dataType
            Dim tmpVehDTName As String = L.FixName(VehicleDataEntries(tmpVeDT).Name)

            'Exclude everything except these
            Dim battalionType As Integer = classTableEntries(CT).vuClassData.classInfo_(3)
            ' Only battalions whose classInfo_(3) is 1, 3, 6 or 11 go on. Any other value falls
            ' straight to NextBattalion, adding nothing to any table or to the log.
            If battalionType = 1 Or battalionType = 6 Or battalionType = 3 Or battalionType = 11 Then

                ' A False result leads to the visibility tests and the tblAF_PPT blocks. A True
                ' result goes to the Else branch, which skips the vehicle scan and all visibility
                ' tests and fills only tblSamOwnSide.
                If Not CheckOwnSideBat(i) Then
                    ' Type 6 battalions are kept only if some vehicle slot holds SA-13, SA-15 or
                    ' SA-8. The scan overwrites tmpVehDTName, so the first matching slot becomes
                    ' the name used from here on. Example: slots X, SA-8, SA-13 give the name
                    ' SA-8.
                    If battalionType = 6 Then
                        Dim blnSAM As Boolean = False
                        For j As Integer = 0 To UnitDataEntries(tmpUDT).VehicleType.Length - 1
                            tmpVTI = UnitDataEntries(tmpUDT).VehicleType(j)
                            tmpVeDT = classTableEntries(tmpVTI).dataType
                            tmpVehDTName = L.FixName(VehicleDataEntries(tmpVeDT).Name)
                            ' VB's Or evaluates all three comparisons, which changes nothing here
                            ' because they are plain string tests.
                            If tmpVehDTName = "SA-13" Or tmpVehDTName = "SA-15" Or tmpVehDTName = "SA-8" Then
                                blnSAM = True
                                Exit For
                            End If
                        Next
                        ' With no matching vehicle the battalion is dropped completely: no table
                        ' entry and no log line. tmpVehDTName then holds the last slot's name, but
                        ' it is never used for this battalion.
                        If Not blnSAM Then
                            GoTo NextBattalion
                        End If
                    ElseIf tmpUDTName = "Tank" Then
                        ' Units named "Tank" pass the same vehicle test as type 6. Only those
                        ' carrying SA-13, SA-15 or SA-8 continue, under the name of the first
                        ' matching vehicle.
                        Dim blnASE As Boolean = False
                        For j As Integer = 0 To UnitDataEntries(tmpUDT).VehicleType.Length - 1
                            tmpVTI = UnitDataEntries(tmpUDT).VehicleType(j)
                            tmpVeDT = classTableEntries(tmpVTI).dataType
                            tmpVehDTName = L.FixName(VehicleDataEntries(tmpVeDT).Name)
                            If tmpVehDTName = "SA-13" Or tmpVehDTName = "SA-15" Or tmpVehDTName = "SA-8" Then
                                blnASE = True
                                Exit For
                            End If
                        Next
                        If Not blnASE Then
                            GoTo NextBattalion
                        End If
                    ElseIf tmpUDTName = "SP Guns" Then
                        ' Same test for units named "SP Guns". Other unit names among the accepted
                        ' types skip the scan and keep the first vehicle slot's name.
                        Dim blnASE As Boolean = False
                        For j As Integer = 0 To UnitDataEntries(tmpUDT).VehicleType.Length - 1
                            tmpVTI = UnitDataEntries(tmpUDT).VehicleType(j)
                            tmpVeDT = classTableEntries(tmpVTI).dataType
                            tmpVehDTName = L.FixName(VehicleDataEntries(tmpVeDT).Name)
                            If tmpVehDTName = "SA-13" Or tmpVehDTName = "SA-15" Or tmpVehDTName = "SA-8" Then
                                blnASE = True
                                Exit For
                            End If
                        Next
                        If Not blnASE Then
                            GoTo NextBattalion
                        End If
                    End If

                    ' blnPPT is a field. It becomes True as soon as any battalion passes the
                    ' filters on this side, and nothing in this method sets it back to False.
                    blnPPT = True
                    ' Each battalion starts as hidden. The JSTAR, spotted and recon-window tests
                    ' can raise the flag, and the inactive and moving tests force it down. Every
                    ' path that leaves it False also sets tempstr first, so the reason in a log
                    ' line always belongs to the current battalion.
                    blnCheat = False
                    ' This first copy is replaced in the not-spotted path, where a zero spotTime
                    ' falls back to last_combat.
                    spotTime = BattalionTable(i).spotTime

                    If BattalionTable(i).numWaypoints <> 0 Then
                        lastArrive = BattalionTable(i).waypoints(BattalionTable(i).numWaypoints - 1).Arrive
                    Else : lastArrive = 0
                    End If

                    'InActive
                    If (BattalionTable(i).unit_flags And Flags.Inactive) = Flags.Inactive Then
                        ' An inactive battalion is recorded in tblCheat_PptInActive and then jumps
                        ' to the moving test, skipping the JSTAR and spotted tests, so it always
                        ' stays hidden. Its log reason is the inactive text unless the moving test
                        ' replaces it.
                        blnCheat = False
                        tempstr = " Battalion is InActive"
                        Array.Resize(tblCheat_PptInActive, nmbOfCheatPPTInActive + 1)
                        ' The axes are swapped: FalconX comes from the battalion's y and FalconY
                        ' from its x, each plus 0.5 before scaling by P.KM_TO_FT. Example: x = 250
                        ' and y = 410 give FalconX = 410.5 * P.KM_TO_FT and FalconY = 250.5 *
                        ' P.KM_TO_FT. Every table in this method uses the same formula.
                        tblCheat_PptInActive(nmbOfCheatPPTInActive).FalconX = (BattalionTable(i).y + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                        tblCheat_PptInActive(nmbOfCheatPPTInActive).FalconY = (BattalionTable(i).x + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                        ' Altitude is copied as stored, with no scaling.
                        tblCheat_PptInActive(nmbOfCheatPPTInActive).FalconZ = BattalionTable(i).z
                        ' Range and code come from the vehicle name. This table gets no Name,
                        ' NameId or North/East fields.
                        tblCheat_PptInActive(nmbOfCheatPPTInActive).FalconRNG = GetSAMRng(tmpVehDTName)
                        tblCheat_PptInActive(nmbOfCheatPPTInActive).Code = GetSAMCode(tmpVehDTName)
                        nmbOfCheatPPTInActive += 1
                        ' Jump goes straight to the moving test, and blnCheat is still False from
                        ' just above.
                        GoTo Jump
                    End If

                    ' JSTAR coverage outranks everything except the inactive state. A battalion in
                    ' range jumps to CheckCheat, past both the spotted tests and the moving test,
                    ' so it is shown even while on the move.
                    If blnJstarActive Then
                        DistToNull = DistToJstar(i)
                        ' A distance of -1 is excluded explicitly, because it would otherwise pass
                        ' the <= test. Example: with MaxJstarRange at 100, a distance of 80 makes
                        ' the battalion visible, while -1 or 120 falls through to the spotted
                        ' test.
                        If DistToNull <= MaxJstarRange And DistToNull <> -1 Then
                            blnCheat = True
                            GoTo CheckCheat
                        End If
                    End If

                    ' A nonzero spotted value makes the battalion visible at once through the Else
                    ' below. A zero value still allows the recon window to keep it visible for a
                    ' while.
                    If BattalionTable(i).spotted = 0 Then 'Battalion not spotted'
                        'no spot time (Fort/initialization)
                        If BattalionTable(i).spotTime = 0 Then
                            ' When spotTime is zero, last_combat becomes the reference time, so a
                            ' unit never spotted still gets a window measured from its last
                            ' combat.
                            spotTime = BattalionTable(i).last_combat
                        Else : spotTime = BattalionTable(i).spotTime
                        End If

                        ' A reference time later than the campaign clock counts as recently seen.
                        ' Testing this first means the subtraction below is only done when the
                        ' reference is not later than CurrentTime, so the elapsed time cannot go
                        ' below zero.
                        If spotTime > CampaignTable(0).CurrentTime Then
                            ' MoveType 2 never gets the grace window, in either case. It falls
                            ' through to the not-spotted handling below.
                            If UDTMoveType <> 2 Then 'not Airbase
                                blnCheat = True
                                GoTo Jump
                            End If
                        Else
                            ' The elapsed campaign time since the reference is compared with this
                            ' MoveType's window. Example: MoveType 4 has 1 * CampaignMinutes, so a
                            ' unit unseen for 2 minutes is already hidden, while MoveType 6, with
                            ' 10 minutes, would still be shown.
                            If CampaignTable(0).CurrentTime - spotTime < ReconLossTime(UDTMoveType) Then
                                If UDTMoveType <> 2 Then 'not Airbase
                                    blnCheat = True
                                    GoTo Jump
                                End If
                            End If
                        End If
                        ' Reaching this point means the battalion is hidden. It is still listed in
                        ' tblCheat_PptNoSpot when its radar is alive, so a hidden unspotted
                        ' battalion with a dead radar appears in none of the side tables.
                        blnCheat = False
                        tempstr = " Battalion Not spotted"

                        ' The 100 offset is removed again for SamRadarAlive, and the roster is
                        ' passed with it.
                        If SamRadarAlive(BattalionTable(i).roster, BattalionTable(i).entityType - 100) Then
                            Array.Resize(tblCheat_PptNoSpot, nmbOfCheatPPTNoSpot + 1)
                            tblCheat_PptNoSpot(nmbOfCheatPPTNoSpot).FalconX = (BattalionTable(i).y + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                            tblCheat_PptNoSpot(nmbOfCheatPPTNoSpot).FalconY = (BattalionTable(i).x + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                            tblCheat_PptNoSpot(nmbOfCheatPPTNoSpot).FalconZ = BattalionTable(i).z
                            tblCheat_PptNoSpot(nmbOfCheatPPTNoSpot).FalconRNG = GetSAMRng(tmpVehDTName)
                            tblCheat_PptNoSpot(nmbOfCheatPPTNoSpot).Code = GetSAMCode(tmpVehDTName)
                            nmbOfCheatPPTNoSpot += 1
                        End If
                    Else : blnCheat = True
                    End If
' The inactive path, the recon-window path, the not-spotted path and the spotted path all arrive
' here. Only JSTAR-covered battalions bypass the moving test.
Jump:
                    ' A moving battalion is hidden even if it is spotted or inside its recon
                    ' window, and it is added to tblCheat_PptOnMove. An inactive battalion that is
                    ' also moving ends up in both the inactive and moving tables, with the moving
                    ' text as its log reason.
                    If (BattalionTable(i).unit_flags And Flags.Moving) = Flags.Moving Then
                        blnCheat = False
                        tempstr = " Battalion is on the move"
                        Array.Resize(tblCheat_PptOnMove, nmbOfCheatPPTOnMove + 1)
                        tblCheat_PptOnMove(nmbOfCheatPPTOnMove).FalconX = (BattalionTable(i).y + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                        tblCheat_PptOnMove(nmbOfCheatPPTOnMove).FalconY = (BattalionTable(i).x + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                        tblCheat_PptOnMove(nmbOfCheatPPTOnMove).FalconZ = BattalionTable(i).z
                        tblCheat_PptOnMove(nmbOfCheatPPTOnMove).FalconRNG = GetSAMRng(tmpVehDTName)
                        tblCheat_PptOnMove(nmbOfCheatPPTOnMove).Code = GetSAMCode(tmpVehDTName)
                        nmbOfCheatPPTOnMove += 1
                    End If
' JSTAR-covered battalions land here directly. From this label on, blnCheat is final for the
' battalion.
CheckCheat:
                    If blnCheat Then
                        ' This block runs for every displayable battalion except SA-13, SA-15 and
                        ' SA-17. For the others, whether it lands in tblSamNoRadar is decided only
                        ' by the radar test below.
                        If tmpVehDTName <> "SA-13" And tmpVehDTName <> "SA-15" And tmpVehDTName <> "SA-17" Then
                            ' Visible battalions of any other name go to tblSamNoRadar when
                            ' SamRadarAlive is False, even if their checkbox is off. They never
                            ' reach tblAF_PPT, because each display block below also requires a
                            ' live radar.
                            If Not SamRadarAlive(BattalionTable(i).roster, BattalionTable(i).entityType - 100) Then

                                ' Entries in this table carry Name and North/East but no NameId.
                                Array.Resize(tblSamNoRadar, nmbOfSamNoRadar + 1)
                                tblSamNoRadar(nmbOfSamNoRadar).FalconX = (BattalionTable(i).y + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                                tblSamNoRadar(nmbOfSamNoRadar).FalconY = (BattalionTable(i).x + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                                tblSamNoRadar(nmbOfSamNoRadar).FalconZ = BattalionTable(i).z
                                tblSamNoRadar(nmbOfSamNoRadar).FalconRNG = GetSAMRng(tmpVehDTName)
                                tblSamNoRadar(nmbOfSamNoRadar).Code = GetSAMCode(tmpVehDTName)
                                ' The Name is derived from the code stored on the previous line,
                                ' not from the raw vehicle name, so it follows whatever GetSAMCode
                                ' returned.
                                tblSamNoRadar(nmbOfSamNoRadar).Name = GetSAMName(tblSamNoRadar(nmbOfSamNoRadar).Code)
                                ' FeetToCoords returns one string, which is split at its last "/"
                                ' into the North and East parts.
                                area = C.FeetToCoords(tblSamNoRadar(nmbOfSamNoRadar).FalconX, tblSamNoRadar(nmbOfSamNoRadar).FalconY)
                                ' LastIndexOf is zero-based and Mid is one-based, so Mid(area, 1,
                                ' ind7a) is exactly the text before the slash and Mid(area, ind7a
                                ' + 2, ...) starts just after it. Example: "AAA/BBBB" gives ind7a
                                ' = 3, North "AAA" and East "BBBB". Mid accepts the length
                                ' argument even though it runs past the end of the string.
                                Dim ind7a As Integer = area.LastIndexOf("/")
                                Try
                                    tblSamNoRadar(nmbOfSamNoRadar).North = Mid(area, 1, ind7a)
                                    tblSamNoRadar(nmbOfSamNoRadar).East = Mid(area, ind7a + 2, area.Length)
                                Catch ex As Exception
                                    ' With no slash, ind7a is -1 and Mid rejects a negative length
                                    ' by throwing, so both parts become empty strings. The entry
                                    ' itself is still kept and counted.
                                    tblSamNoRadar(nmbOfSamNoRadar).North = ""
                                    tblSamNoRadar(nmbOfSamNoRadar).East = ""
                                End Try
                                ' The counter is raised only inside the radar test, so a battalion
                                ' with a live radar adds nothing to this table.
                                nmbOfSamNoRadar += 1
                            End If
                        End If
                    End If
                    ' Each display block pairs one checkbox with one exact vehicle name. An
                    ' unchecked box drops that type silently: no tblAF_PPT entry and no log line,
                    ' although the radar test above may already have put it in tblSamNoRadar.
                    If chbSA2.Checked And tmpVehDTName = "SA-2" Then
                        ' Visible with a live radar: the battalion is appended to tblAF_PPT.
                        ' Visible with a dead radar: nothing happens here. Hidden: a log line is
                        ' added with the loop index, name_id plus the GetNumExt suffix, x and y as
                        ' integers, and the tempstr reason.
                        If blnCheat Then
                            If SamRadarAlive(BattalionTable(i).roster, BattalionTable(i).entityType - 100) Then
                                ' tblAF_PPT entries get the same geometry as the side tables, plus
                                ' Name, NameId and the split coordinates.
                                Array.Resize(tblAF_PPT, nmbOfPPT + 1)
                                tblAF_PPT(nmbOfPPT).FalconX = (BattalionTable(i).y + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                                tblAF_PPT(nmbOfPPT).FalconY = (BattalionTable(i).x + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                                tblAF_PPT(nmbOfPPT).FalconZ = BattalionTable(i).z
                                tblAF_PPT(nmbOfPPT).FalconRNG = GetSAMRng(tmpVehDTName)
                                tblAF_PPT(nmbOfPPT).Code = GetSAMCode(tmpVehDTName)
                                tblAF_PPT(nmbOfPPT).Name = GetSAMName(tblAF_PPT(nmbOfPPT).Code)
                                tblAF_PPT(nmbOfPPT).NameId = BattalionTable(i).name_id ' For radar coverage
                                ' The conversion uses the swapped, offset feet values already
                                ' stored in the entry, not the raw battalion x and y.
                                area = C.FeetToCoords(tblAF_PPT(nmbOfPPT).FalconX, tblAF_PPT(nmbOfPPT).FalconY)
                                Dim ind7a As Integer = area.LastIndexOf("/")
                                Try
                                    tblAF_PPT(nmbOfPPT).North = Mid(area, 1, ind7a)
                                    tblAF_PPT(nmbOfPPT).East = Mid(area, ind7a + 2, area.Length)
                                Catch ex As Exception
                                    tblAF_PPT(nmbOfPPT).North = ""
                                    tblAF_PPT(nmbOfPPT).East = ""
                                End Try
                                nmbOfPPT += 1
                            End If
                        Else
                            'Generate log text and not display
                            log &= vbCrLf & "BatNr: " & i & " SA-2 " & CInt(BattalionTable(i).name_id) & GetNumExt(BattalionTable(i).name_id) & " X=" & CInt(BattalionTable(i).x) & " Y=" & CInt(BattalionTable(i).y) & tempstr
                        End If
                    End If

                    ' Same rules for SA-3. Example: a spotted SA-3 with a live radar and chbSA3
                    ' checked becomes one tblAF_PPT entry. The same site inside its recon window
                    ' but on the move is logged with the moving reason.
                    If chbSA3.Checked And tmpVehDTName = "SA-3" Then
                        If blnCheat Then
                            ' Without a live radar a visible SA-3 adds no tblAF_PPT entry. It was
                            ' already placed in tblSamNoRadar by the radar test above.
                            If SamRadarAlive(BattalionTable(i).roster, BattalionTable(i).entityType - 100) Then
                                Array.Resize(tblAF_PPT, nmbOfPPT + 1)
                                tblAF_PPT(nmbOfPPT).FalconX = (BattalionTable(i).y + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                                tblAF_PPT(nmbOfPPT).FalconY = (BattalionTable(i).x + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                                tblAF_PPT(nmbOfPPT).FalconZ = BattalionTable(i).z
                                tblAF_PPT(nmbOfPPT).FalconRNG = GetSAMRng(tmpVehDTName)
                                tblAF_PPT(nmbOfPPT).Code = GetSAMCode(tmpVehDTName)
                                tblAF_PPT(nmbOfPPT).Name = GetSAMName(tblAF_PPT(nmbOfPPT).Code)
                                tblAF_PPT(nmbOfPPT).NameId = BattalionTable(i).name_id ' For radar coverage
                                area = C.FeetToCoords(tblAF_PPT(nmbOfPPT).FalconX, tblAF_PPT(nmbOfPPT).FalconY)
                                Dim ind7a As Integer = area.LastIndexOf("/")
                                Try
                                    tblAF_PPT(nmbOfPPT).North = Mid(area, 1, ind7a)
                                    tblAF_PPT(nmbOfPPT).East = Mid(area, ind7a + 2, area.Length)
                                Catch ex As Exception
                                    tblAF_PPT(nmbOfPPT).North = ""
                                    tblAF_PPT(nmbOfPPT).East = ""
                                End Try
                                nmbOfPPT += 1
                            End If
                        Else
                            'Generate log text and not display
                            log &= vbCrLf & "BatNr: " & i & " SA-3 " & CInt(BattalionTable(i).name_id) & GetNumExt(BattalionTable(i).name_id) & " X=" & CInt(BattalionTable(i).x) & " Y=" & CInt(BattalionTable(i).y) & tempstr
                        End If
                    End If

                    ' Same rules for SA-4, with one extra field stored in the entry.
                    If chbSA4.Checked And tmpVehDTName = "SA-4" Then
                        If blnCheat Then
                            If SamRadarAlive(BattalionTable(i).roster, BattalionTable(i).entityType - 100) Then
                                Array.Resize(tblAF_PPT, nmbOfPPT + 1)
                                tblAF_PPT(nmbOfPPT).FalconX = (BattalionTable(i).y + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                                tblAF_PPT(nmbOfPPT).FalconY = (BattalionTable(i).x + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                                tblAF_PPT(nmbOfPPT).FalconZ = BattalionTable(i).z
                                tblAF_PPT(nmbOfPPT).FalconRNG = GetSAMRng(tmpVehDTName)
                                tblAF_PPT(nmbOfPPT).Code = GetSAMCode(tmpVehDTName)
                                ' Among the tblAF_PPT blocks, only SA-4 records campId. Other
                                ' entries leave CampId at the default value that Array.Resize
                                ' gives a newly added slot.
                                tblAF_PPT(nmbOfPPT).CampId = BattalionTable(i).campId
                                tblAF_PPT(nmbOfPPT).Name = GetSAMName(tblAF_PPT(nmbOfPPT).Code)
                                tblAF_PPT(nmbOfPPT).NameId = BattalionTable(i).name_id ' For radar coverage
                                area = C.FeetToCoords(tblAF_PPT(nmbOfPPT).FalconX, tblAF_PPT(nmbOfPPT).FalconY)
                                Dim ind7a As Integer = area.LastIndexOf("/")
                                Try
                                    tblAF_PPT(nmbOfPPT).North = Mid(area, 1, ind7a)
                                    tblAF_PPT(nmbOfPPT).East = Mid(area, ind7a + 2, area.Length)
                                Catch ex As Exception
                                    tblAF_PPT(nmbOfPPT).North = ""
                                    tblAF_PPT(nmbOfPPT).East = ""
                                End Try
                                nmbOfPPT += 1
                            End If
                        Else
                            'Generate log text and not display
                            log &= vbCrLf & "BatNr: " & i & " SA-4 " & CInt(BattalionTable(i).name_id) & GetNumExt(BattalionTable(i).name_id) & " X=" & CInt(BattalionTable(i).x) & " Y=" & CInt(BattalionTable(i).y) & tempstr
                        End If
                    End If

                    ' Same rules for SA-5. Its hidden-case log line still carries the y value and
                    ' the tempstr reason.
                    If chbSA5.Checked And tmpVehDTName = "SA-5" Then
                        If blnCheat Then
                            ' The radar test repeats SamRadarAlive with the same roster and offset
                            ' class index used in the radar test above.
                            If SamRadarAlive(BattalionTable(i).roster, BattalionTable(i).entityType - 100) Then
                                Array.Resize(tblAF_PPT, nmbOfPPT + 1)
                                tblAF_PPT(nmbOfPPT).FalconX = (BattalionTable(i).y + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                                tblAF_PPT(nmbOfPPT).FalconY = (BattalionTable(i).x + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                                tblAF_PPT(nmbOfPPT).FalconZ = BattalionTable(i).z
                                tblAF_PPT(nmbOfPPT).FalconRNG = GetSAMRng(tmpVehDTName)
                                tblAF_PPT(nmbOfPPT).Code = GetSAMCode(tmpVehDTName)
                                tblAF_PPT(nmbOfPPT).Name = GetSAMName(tblAF_PPT(nmbOfPPT).Code)
                                tblAF_PPT(nmbOfPPT).NameId = BattalionTable(i).name_id ' For radar coverage
                                area = C.FeetToCoords(tblAF_PPT(nmbOfPPT).FalconX, tblAF_PPT(nmbOfPPT).FalconY)
                                Dim ind7a As Integer = area.LastIndexOf("/")
                                Try
                                    tblAF_PPT(nmbOfPPT).North = Mid(area, 1, ind7a)
                                    tblAF_PPT(nmbOfPPT).East = Mid(area, ind7a + 2, area.Length)
                                Catch ex As Exception
                                    tblAF_PPT(nmbOfPPT).North = ""
                                    tblAF_PPT(nmbOfPPT).East = ""
                                End Try
                                nmbOfPPT += 1
                            End If
                        Else
                            'Generate log text and not display
                            log &= vbCrLf & "BatNr: " & i & " SA-5 " & CInt(BattalionTable(i).name_id) & GetNumExt(BattalionTable(i).name_id) & " X=" & CInt(BattalionTable(i).x) & " Y=" & CInt(BattalionTable(i).y) & tempstr
                        End If
                    End If

                    ' Same rules for SA-6, but the hidden-case log line ends with the fixed text "
                    ' Y= No JSTAR" instead of the y value and tempstr, so it does not say why the
                    ' battalion was hidden.
                    If chbSA6.Checked And tmpVehDTName = "SA-6" Then
                        If blnCheat Then
                            ' A visible SA-6 with a live radar is appended here. With a dead radar
                            ' it is in tblSamNoRadar instead.
                            If SamRadarAlive(BattalionTable(i).roster, BattalionTable(i).entityType - 100) Then
                                Array.Resize(tblAF_PPT, nmbOfPPT + 1)
                                tblAF_PPT(nmbOfPPT).FalconX = (BattalionTable(i).y + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                                tblAF_PPT(nmbOfPPT).FalconY = (BattalionTable(i).x + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                                tblAF_PPT(nmbOfPPT).FalconZ = BattalionTable(i).z
                                tblAF_PPT(nmbOfPPT).FalconRNG = GetSAMRng(tmpVehDTName)
                                tblAF_PPT(nmbOfPPT).Code = GetSAMCode(tmpVehDTName)
                                tblAF_PPT(nmbOfPPT).Name = GetSAMName(tblAF_PPT(nmbOfPPT).Code)
                                tblAF_PPT(nmbOfPPT).NameId = BattalionTable(i).name_id ' For radar coverage
                                area = C.FeetToCoords(tblAF_PPT(nmbOfPPT).FalconX, tblAF_PPT(nmbOfPPT).FalconY)
                                Dim ind7a As Integer = area.LastIndexOf("/")
                                Try
                                    tblAF_PPT(nmbOfPPT).North = Mid(area, 1, ind7a)
                                    tblAF_PPT(nmbOfPPT).East = Mid(area, ind7a + 2, area.Length)
                                Catch ex As Exception
                                    tblAF_PPT(nmbOfPPT).North = ""
                                    tblAF_PPT(nmbOfPPT).East = ""
                                End Try
                                nmbOfPPT += 1
                            End If
                        Else
                            'Generate log text and not display
                            log &= vbCrLf & "BatNr: " & i & " SA-6 " & CInt(BattalionTable(i).name_id) & GetNumExt(BattalionTable(i).name_id) & " X=" & CInt(BattalionTable(i).x) & " Y= No JSTAR"
                        End If
                    Else
                        'Not Shown AF_PPT
                    End If

                    ' SA-8 can arrive through the vehicle scan. A type 6, "Tank" or "SP Guns"
                    ' battalion whose first matching slot is SA-8 is shown under this checkbox,
                    ' even when its first vehicle slot holds something else.
                    If chbSA8.Checked And tmpVehDTName = "SA-8" Then
                        If blnCheat Then
                            ' Range and code are looked up with "SA-8" whenever the scan chose it,
                            ' so a mixed battalion is plotted with the SA-8 envelope.
                            If SamRadarAlive(BattalionTable(i).roster, BattalionTable(i).entityType - 100) Then
                                Array.Resize(tblAF_PPT, nmbOfPPT + 1)
                                tblAF_PPT(nmbOfPPT).FalconX = (BattalionTable(i).y + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                                tblAF_PPT(nmbOfPPT).FalconY = (BattalionTable(i).x + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                                tblAF_PPT(nmbOfPPT).FalconZ = BattalionTable(i).z
                                tblAF_PPT(nmbOfPPT).FalconRNG = GetSAMRng(tmpVehDTName)
                                tblAF_PPT(nmbOfPPT).Code = GetSAMCode(tmpVehDTName)
                                tblAF_PPT(nmbOfPPT).Name = GetSAMName(tblAF_PPT(nmbOfPPT).Code)
                                tblAF_PPT(nmbOfPPT).NameId = BattalionTable(i).name_id ' For radar coverage
                                area = C.FeetToCoords(tblAF_PPT(nmbOfPPT).FalconX, tblAF_PPT(nmbOfPPT).FalconY)
                                Dim ind7a As Integer = area.LastIndexOf("/")
                                Try
                                    tblAF_PPT(nmbOfPPT).North = Mid(area, 1, ind7a)
                                    tblAF_PPT(nmbOfPPT).East = Mid(area, ind7a + 2, area.Length)
                                Catch ex As Exception
                                    tblAF_PPT(nmbOfPPT).North = ""
                                    tblAF_PPT(nmbOfPPT).East = ""
                                End Try
                                nmbOfPPT += 1
                            End If
                        Else
                            'Generate log text and not display
                            log &= vbCrLf & "BatNr: " & i & " SA-8 " & CInt(BattalionTable(i).name_id) & GetNumExt(BattalionTable(i).name_id) & " X=" & CInt(BattalionTable(i).x) & " Y= No JSTAR"
                        End If
                    Else
                        'Not Shown AF_PPT
                    End If

                    ' Same rules for SA-10. Its log line also uses the fixed " Y= No JSTAR"
                    ' ending.
                    If chbSA10.Checked And tmpVehDTName = "SA-10" Then
                        If blnCheat Then
                            ' Each appended entry is a new slot, so fields not set below, such as
                            ' CampId, keep the default value Array.Resize gives a new slot.
                            If SamRadarAlive(BattalionTable(i).roster, BattalionTable(i).entityType - 100) Then
                                Array.Resize(tblAF_PPT, nmbOfPPT + 1)
                                tblAF_PPT(nmbOfPPT).FalconX = (BattalionTable(i).y + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                                tblAF_PPT(nmbOfPPT).FalconY = (BattalionTable(i).x + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                                tblAF_PPT(nmbOfPPT).FalconZ = BattalionTable(i).z
                                tblAF_PPT(nmbOfPPT).FalconRNG = GetSAMRng(tmpVehDTName)
                                tblAF_PPT(nmbOfPPT).Code = GetSAMCode(tmpVehDTName)
                                tblAF_PPT(nmbOfPPT).Name = GetSAMName(tblAF_PPT(nmbOfPPT).Code)
                                tblAF_PPT(nmbOfPPT).NameId = BattalionTable(i).name_id ' For radar coverage
                                area = C.FeetToCoords(tblAF_PPT(nmbOfPPT).FalconX, tblAF_PPT(nmbOfPPT).FalconY)
                                Dim ind7a As Integer = area.LastIndexOf("/")
                                Try
                                    tblAF_PPT(nmbOfPPT).North = Mid(area, 1, ind7a)
                                    tblAF_PPT(nmbOfPPT).East = Mid(area, ind7a + 2, area.Length)
                                Catch ex As Exception
                                    tblAF_PPT(nmbOfPPT).North = ""
                                    tblAF_PPT(nmbOfPPT).East = ""
                                End Try
                                nmbOfPPT += 1
                            End If
                        Else
                            'Generate log text and not display
                            log &= vbCrLf & "BatNr: " & i & " SA-10 " & CInt(BattalionTable(i).name_id) & GetNumExt(BattalionTable(i).name_id) & " X=" & CInt(BattalionTable(i).x) & " Y= No JSTAR"
                        End If
                    Else
                        'Not Shown AF_PPT
                    End If

                    ' Same rules for SA-11, with the fixed log ending.
                    If chbSA11.Checked And tmpVehDTName = "SA-11" Then
                        If blnCheat Then
                            ' The battalion's name_id goes into NameId, alongside the range and
                            ' code looked up from "SA-11".
                            If SamRadarAlive(BattalionTable(i).roster, BattalionTable(i).entityType - 100) Then
                                Array.Resize(tblAF_PPT, nmbOfPPT + 1)
                                tblAF_PPT(nmbOfPPT).FalconX = (BattalionTable(i).y + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                                tblAF_PPT(nmbOfPPT).FalconY = (BattalionTable(i).x + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                                tblAF_PPT(nmbOfPPT).FalconZ = BattalionTable(i).z
                                tblAF_PPT(nmbOfPPT).FalconRNG = GetSAMRng(tmpVehDTName)
                                tblAF_PPT(nmbOfPPT).Code = GetSAMCode(tmpVehDTName)
                                tblAF_PPT(nmbOfPPT).Name = GetSAMName(tblAF_PPT(nmbOfPPT).Code)
                                tblAF_PPT(nmbOfPPT).NameId = BattalionTable(i).name_id ' For radar coverage
                                area = C.FeetToCoords(tblAF_PPT(nmbOfPPT).FalconX, tblAF_PPT(nmbOfPPT).FalconY)
                                Dim ind7a As Integer = area.LastIndexOf("/")
                                Try
                                    tblAF_PPT(nmbOfPPT).North = Mid(area, 1, ind7a)
                                    tblAF_PPT(nmbOfPPT).East = Mid(area, ind7a + 2, area.Length)
                                Catch ex As Exception
                                    tblAF_PPT(nmbOfPPT).North = ""
                                    tblAF_PPT(nmbOfPPT).East = ""
                                End Try
                                nmbOfPPT += 1
                            End If
                        Else
                            'Generate log text and not display
                            log &= vbCrLf & "BatNr: " & i & " SA-11 " & CInt(BattalionTable(i).name_id) & GetNumExt(BattalionTable(i).name_id) & " X=" & CInt(BattalionTable(i).x) & " Y= No JSTAR"
                        End If
                    Else
                        'Not Shown AF_PPT
                    End If

                    ' SA-13 is excluded from the radarless test above. A visible SA-13 with a dead
                    ' radar therefore appears in neither tblSamNoRadar nor tblAF_PPT, and it is
                    ' not logged either, because it was visible.
                    If chbSA13.Checked And tmpVehDTName = "SA-13" Then
                        If blnCheat Then
                            ' SA-13 battalions that reached this point through the vehicle scan
                            ' use "SA-13" for range, code and name even if other slots hold other
                            ' vehicles.
                            If SamRadarAlive(BattalionTable(i).roster, BattalionTable(i).entityType - 100) Then
                                Array.Resize(tblAF_PPT, nmbOfPPT + 1)
                                tblAF_PPT(nmbOfPPT).FalconX = (BattalionTable(i).y + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                                tblAF_PPT(nmbOfPPT).FalconY = (BattalionTable(i).x + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                                tblAF_PPT(nmbOfPPT).FalconZ = BattalionTable(i).z
                                tblAF_PPT(nmbOfPPT).FalconRNG = GetSAMRng(tmpVehDTName)
                                tblAF_PPT(nmbOfPPT).Code = GetSAMCode(tmpVehDTName)
                                tblAF_PPT(nmbOfPPT).Name = GetSAMName(tblAF_PPT(nmbOfPPT).Code)
                                tblAF_PPT(nmbOfPPT).NameId = BattalionTable(i).name_id ' For radar coverage
                                area = C.FeetToCoords(tblAF_PPT(nmbOfPPT).FalconX, tblAF_PPT(nmbOfPPT).FalconY)
                                Dim ind7a As Integer = area.LastIndexOf("/")
                                Try
                                    tblAF_PPT(nmbOfPPT).North = Mid(area, 1, ind7a)
                                    tblAF_PPT(nmbOfPPT).East = Mid(area, ind7a + 2, area.Length)
                                Catch ex As Exception
                                    tblAF_PPT(nmbOfPPT).North = ""
                                    tblAF_PPT(nmbOfPPT).East = ""
                                End Try
                                nmbOfPPT += 1
                            End If
                        Else
                            'Generate log text and not display
                            log &= vbCrLf & "BatNr: " & i & " SA-13 " & CInt(BattalionTable(i).name_id) & GetNumExt(BattalionTable(i).name_id) & " X=" & CInt(BattalionTable(i).x) & " Y= No JSTAR"
                        End If
                    Else
                        'Not Shown AF_PPT
                    End If

                    ' SA-15 follows the same rules as SA-13: visible with a dead radar means no
                    ' entry in any table and no log line.
                    If chbSA15.Checked And tmpVehDTName = "SA-15" Then
                        If blnCheat Then
                            ' Only a live radar lets a visible SA-15 into tblAF_PPT.
                            If SamRadarAlive(BattalionTable(i).roster, BattalionTable(i).entityType - 100) Then
                                Array.Resize(tblAF_PPT, nmbOfPPT + 1)
                                tblAF_PPT(nmbOfPPT).FalconX = (BattalionTable(i).y + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                                tblAF_PPT(nmbOfPPT).FalconY = (BattalionTable(i).x + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                                tblAF_PPT(nmbOfPPT).FalconZ = BattalionTable(i).z
                                tblAF_PPT(nmbOfPPT).FalconRNG = GetSAMRng(tmpVehDTName)
                                tblAF_PPT(nmbOfPPT).Code = GetSAMCode(tmpVehDTName)
                                tblAF_PPT(nmbOfPPT).Name = GetSAMName(tblAF_PPT(nmbOfPPT).Code)
                                tblAF_PPT(nmbOfPPT).NameId = BattalionTable(i).name_id ' For radar coverage
                                area = C.FeetToCoords(tblAF_PPT(nmbOfPPT).FalconX, tblAF_PPT(nmbOfPPT).FalconY)
                                Dim ind7a As Integer = area.LastIndexOf("/")
                                Try
                                    tblAF_PPT(nmbOfPPT).North = Mid(area, 1, ind7a)
                                    tblAF_PPT(nmbOfPPT).East = Mid(area, ind7a + 2, area.Length)
                                Catch ex As Exception
                                    tblAF_PPT(nmbOfPPT).North = ""
                                    tblAF_PPT(nmbOfPPT).East = ""
                                End Try
                                nmbOfPPT += 1
                            End If
                        Else
                            'Generate log text and not display
                            log &= vbCrLf & "BatNr: " & i & " SA-15 " & CInt(BattalionTable(i).name_id) & GetNumExt(BattalionTable(i).name_id) & " X=" & CInt(BattalionTable(i).x) & " Y= No JSTAR"
                        End If
                    Else
                        'Not Shown AF_PPT
                    End If

                    ' SA-17 is also excluded from the radarless test. Unlike SA-13 and SA-15, it
                    ' never comes from the vehicle scan, so its name is always the battalion's
                    ' first vehicle slot.
                    If chbSA17.Checked And tmpVehDTName = "SA-17" Then
                        If blnCheat Then
                            ' With chbSA17 checked and a live radar, a visible SA-17 becomes one
                            ' tblAF_PPT entry. A dead radar leaves it in no table.
                            If SamRadarAlive(BattalionTable(i).roster, BattalionTable(i).entityType - 100) Then
                                Array.Resize(tblAF_PPT, nmbOfPPT + 1)
                                tblAF_PPT(nmbOfPPT).FalconX = (BattalionTable(i).y + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                                tblAF_PPT(nmbOfPPT).FalconY = (BattalionTable(i).x + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                                tblAF_PPT(nmbOfPPT).FalconZ = BattalionTable(i).z
                                tblAF_PPT(nmbOfPPT).FalconRNG = GetSAMRng(tmpVehDTName)
                                tblAF_PPT(nmbOfPPT).Code = GetSAMCode(tmpVehDTName)
                                tblAF_PPT(nmbOfPPT).Name = GetSAMName(tblAF_PPT(nmbOfPPT).Code)
                                tblAF_PPT(nmbOfPPT).NameId = BattalionTable(i).name_id ' For radar coverage
                                area = C.FeetToCoords(tblAF_PPT(nmbOfPPT).FalconX, tblAF_PPT(nmbOfPPT).FalconY)
                                Dim ind7a As Integer = area.LastIndexOf("/")
                                Try
                                    tblAF_PPT(nmbOfPPT).North = Mid(area, 1, ind7a)
                                    tblAF_PPT(nmbOfPPT).East = Mid(area, ind7a + 2, area.Length)
                                Catch ex As Exception
                                    tblAF_PPT(nmbOfPPT).North = ""
                                    tblAF_PPT(nmbOfPPT).East = ""
                                End Try
                                nmbOfPPT += 1
                            End If
                        Else
                            'Generate log text and not display
                            log &= vbCrLf & "BatNr: " & i & " SA-17 " & CInt(BattalionTable(i).name_id) & GetNumExt(BattalionTable(i).name_id) & " X=" & CInt(BattalionTable(i).x) & " Y= No JSTAR"
                        End If
                    Else
                        'Not Shown AF_PPT
                    End If

                    ' Same rules for 2S6, with the fixed " Y= No JSTAR" log ending.
                    If chb2S6.Checked And tmpVehDTName = "2S6" Then
                        If blnCheat Then
                            ' A visible 2S6 with a dead radar went to tblSamNoRadar above, because
                            ' only SA-13, SA-15 and SA-17 are excluded from that test.
                            If SamRadarAlive(BattalionTable(i).roster, BattalionTable(i).entityType - 100) Then
                                Array.Resize(tblAF_PPT, nmbOfPPT + 1)
                                tblAF_PPT(nmbOfPPT).FalconX = (BattalionTable(i).y + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                                tblAF_PPT(nmbOfPPT).FalconY = (BattalionTable(i).x + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                                tblAF_PPT(nmbOfPPT).FalconZ = BattalionTable(i).z
                                tblAF_PPT(nmbOfPPT).FalconRNG = GetSAMRng(tmpVehDTName)
                                tblAF_PPT(nmbOfPPT).Code = GetSAMCode(tmpVehDTName)
                                tblAF_PPT(nmbOfPPT).Name = GetSAMName(tblAF_PPT(nmbOfPPT).Code)
                                tblAF_PPT(nmbOfPPT).NameId = BattalionTable(i).name_id ' For radar coverage
                                area = C.FeetToCoords(tblAF_PPT(nmbOfPPT).FalconX, tblAF_PPT(nmbOfPPT).FalconY)
                                Dim ind7a As Integer = area.LastIndexOf("/")
                                Try
                                    tblAF_PPT(nmbOfPPT).North = Mid(area, 1, ind7a)
                                    tblAF_PPT(nmbOfPPT).East = Mid(area, ind7a + 2, area.Length)
                                Catch ex As Exception
                                    tblAF_PPT(nmbOfPPT).North = ""
                                    tblAF_PPT(nmbOfPPT).East = ""
                                End Try
                                nmbOfPPT += 1
                            End If
                        Else
                            'Generate log text and not display
                            log &= vbCrLf & "BatNr: " & i & " 2S6 " & CInt(BattalionTable(i).name_id) & GetNumExt(BattalionTable(i).name_id) & " X=" & CInt(BattalionTable(i).x) & " Y= No JSTAR"
                        End If
                    Else
                        'Not Shown AF_PPT
                    End If

                    ' Skyguard follows the same rules, and its log line again carries the y value
                    ' and the tempstr reason.
                    If chbSkyGuard.Checked And tmpVehDTName = "Skyguard" Then
                        If blnCheat Then
                            ' The range, code and name lookups use the exact vehicle name
                            ' "Skyguard".
                            If SamRadarAlive(BattalionTable(i).roster, BattalionTable(i).entityType - 100) Then
                                Array.Resize(tblAF_PPT, nmbOfPPT + 1)
                                tblAF_PPT(nmbOfPPT).FalconX = (BattalionTable(i).y + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                                tblAF_PPT(nmbOfPPT).FalconY = (BattalionTable(i).x + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                                tblAF_PPT(nmbOfPPT).FalconZ = BattalionTable(i).z
                                tblAF_PPT(nmbOfPPT).FalconRNG = GetSAMRng(tmpVehDTName)
                                tblAF_PPT(nmbOfPPT).Code = GetSAMCode(tmpVehDTName)
                                tblAF_PPT(nmbOfPPT).Name = GetSAMName(tblAF_PPT(nmbOfPPT).Code)
                                tblAF_PPT(nmbOfPPT).NameId = BattalionTable(i).name_id ' For radar coverage
                                area = C.FeetToCoords(tblAF_PPT(nmbOfPPT).FalconX, tblAF_PPT(nmbOfPPT).FalconY)
                                Dim ind7a As Integer = area.LastIndexOf("/")
                                Try
                                    tblAF_PPT(nmbOfPPT).North = Mid(area, 1, ind7a)
                                    tblAF_PPT(nmbOfPPT).East = Mid(area, ind7a + 2, area.Length)
                                Catch ex As Exception
                                    tblAF_PPT(nmbOfPPT).North = ""
                                    tblAF_PPT(nmbOfPPT).East = ""
                                End Try
                                nmbOfPPT += 1
                            End If
                        Else
                            'Generate log text and not display
                            log &= vbCrLf & "BatNr: " & i & " Skyguard " & CInt(BattalionTable(i).name_id) & GetNumExt(BattalionTable(i).name_id) & " X=" & CInt(BattalionTable(i).x) & " Y=" & CInt(BattalionTable(i).y) & tempstr
                        End If
                    End If

                    ' Same rules for "Nike ADS", with the full y value and reason in the log line.
                    If chbNike.Checked And tmpVehDTName = "Nike ADS" Then
                        If blnCheat Then
                            ' A live radar is needed here too, so a visible Nike battalion with a
                            ' dead radar appears only in tblSamNoRadar.
                            If SamRadarAlive(BattalionTable(i).roster, BattalionTable(i).entityType - 100) Then
                                Array.Resize(tblAF_PPT, nmbOfPPT + 1)
                                tblAF_PPT(nmbOfPPT).FalconX = (BattalionTable(i).y + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                                tblAF_PPT(nmbOfPPT).FalconY = (BattalionTable(i).x + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                                tblAF_PPT(nmbOfPPT).FalconZ = BattalionTable(i).z
                                tblAF_PPT(nmbOfPPT).FalconRNG = GetSAMRng(tmpVehDTName)
                                tblAF_PPT(nmbOfPPT).Code = GetSAMCode(tmpVehDTName)
                                tblAF_PPT(nmbOfPPT).Name = GetSAMName(tblAF_PPT(nmbOfPPT).Code)
                                tblAF_PPT(nmbOfPPT).NameId = BattalionTable(i).name_id ' For radar coverage
                                area = C.FeetToCoords(tblAF_PPT(nmbOfPPT).FalconX, tblAF_PPT(nmbOfPPT).FalconY)
                                Dim ind7a As Integer = area.LastIndexOf("/")
                                Try
                                    tblAF_PPT(nmbOfPPT).North = Mid(area, 1, ind7a)
                                    tblAF_PPT(nmbOfPPT).East = Mid(area, ind7a + 2, area.Length)
                                Catch ex As Exception
                                    tblAF_PPT(nmbOfPPT).North = ""
                                    tblAF_PPT(nmbOfPPT).East = ""
                                End Try
                                nmbOfPPT += 1
                            End If
                        Else
                            'Generate log text and not display
                            log &= vbCrLf & "BatNr: " & i & " Nike ADS " & CInt(BattalionTable(i).name_id) & GetNumExt(BattalionTable(i).name_id) & " X=" & CInt(BattalionTable(i).x) & " Y=" & CInt(BattalionTable(i).y) & tempstr
                        End If
                    End If

                    ' The lookups use the literal "Hawk" rather than the vehicle name "Hawk ADS".
                    ' A zero range or an empty code triggers a second lookup with "I-Hawk", and
                    ' each field falls back on its own.
                    If chbHawk.Checked And tmpVehDTName = "Hawk ADS" Then
                        If blnCheat Then
                            If SamRadarAlive(BattalionTable(i).roster, BattalionTable(i).entityType - 100) Then
                                Array.Resize(tblAF_PPT, nmbOfPPT + 1)
                                tblAF_PPT(nmbOfPPT).FalconX = (BattalionTable(i).y + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                                tblAF_PPT(nmbOfPPT).FalconY = (BattalionTable(i).x + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                                tblAF_PPT(nmbOfPPT).FalconZ = BattalionTable(i).z
                                tblAF_PPT(nmbOfPPT).FalconRNG = GetSAMRng("Hawk")
                                'In new version Hawk named I-hawk
                                If tblAF_PPT(nmbOfPPT).FalconRNG = 0 Then tblAF_PPT(nmbOfPPT).FalconRNG = GetSAMRng("I-Hawk")
                                ' Because code and range fall back separately, one can come from
                                ' "Hawk" and the other from "I-Hawk" when only one of the first
                                ' lookups succeeds.
                                tblAF_PPT(nmbOfPPT).Code = GetSAMCode("Hawk")
                                If tblAF_PPT(nmbOfPPT).Code = "" Then tblAF_PPT(nmbOfPPT).Code = GetSAMCode("I-Hawk")
                                ' Name follows the code finally stored, whichever lookup supplied
                                ' it.
                                tblAF_PPT(nmbOfPPT).Name = GetSAMName(tblAF_PPT(nmbOfPPT).Code)
                                tblAF_PPT(nmbOfPPT).NameId = BattalionTable(i).name_id ' For radar coverage
                                area = C.FeetToCoords(tblAF_PPT(nmbOfPPT).FalconX, tblAF_PPT(nmbOfPPT).FalconY)
                                Dim ind7a As Integer = area.LastIndexOf("/")
                                Try
                                    tblAF_PPT(nmbOfPPT).North = Mid(area, 1, ind7a)
                                    tblAF_PPT(nmbOfPPT).East = Mid(area, ind7a + 2, area.Length)
                                Catch ex As Exception
                                    tblAF_PPT(nmbOfPPT).North = ""
                                    tblAF_PPT(nmbOfPPT).East = ""
                                End Try
                                nmbOfPPT += 1
                            End If
                        Else
                            'Generate log text and not display
                            log &= vbCrLf & "BatNr: " & i & " Hawk ADS " & CInt(BattalionTable(i).name_id) & GetNumExt(BattalionTable(i).name_id) & " X=" & CInt(BattalionTable(i).x) & " Y=" & CInt(BattalionTable(i).y) & tempstr
                        End If
                    End If

                    ' This block matches the exact name "Patriot". Its log line has no "BatNr:"
                    ' prefix or loop index and uses the fixed " Y= No JSTAR" ending.
                    If chbPatriot.Checked And tmpVehDTName = "Patriot" Then
                        If blnCheat Then
                            ' A visible Patriot with a live radar becomes one tblAF_PPT entry,
                            ' with the same geometry and naming steps as the other blocks.
                            If SamRadarAlive(BattalionTable(i).roster, BattalionTable(i).entityType - 100) Then
                                Array.Resize(tblAF_PPT, nmbOfPPT + 1)
                                tblAF_PPT(nmbOfPPT).FalconX = (BattalionTable(i).y + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                                tblAF_PPT(nmbOfPPT).FalconY = (BattalionTable(i).x + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                                tblAF_PPT(nmbOfPPT).FalconZ = BattalionTable(i).z
                                tblAF_PPT(nmbOfPPT).FalconRNG = GetSAMRng(tmpVehDTName)
                                tblAF_PPT(nmbOfPPT).Code = GetSAMCode(tmpVehDTName)
                                tblAF_PPT(nmbOfPPT).Name = GetSAMName(tblAF_PPT(nmbOfPPT).Code)
                                tblAF_PPT(nmbOfPPT).NameId = (BattalionTable(i).name_id) ' For radar coverage
                                area = C.FeetToCoords(tblAF_PPT(nmbOfPPT).FalconX, tblAF_PPT(nmbOfPPT).FalconY)
                                Dim ind7a As Integer = area.LastIndexOf("/")
                                Try
                                    tblAF_PPT(nmbOfPPT).North = Mid(area, 1, ind7a)
                                    tblAF_PPT(nmbOfPPT).East = Mid(area, ind7a + 2, area.Length)
                                Catch ex As Exception
                                    tblAF_PPT(nmbOfPPT).North = ""
                                    tblAF_PPT(nmbOfPPT).East = ""
                                End Try
                                nmbOfPPT += 1
                            End If
                        Else
                            'Generate log text and not display
                            log &= vbCrLf & "Patriot " & CInt(BattalionTable(i).name_id) & GetNumExt(BattalionTable(i).name_id) & " X=" & CInt(BattalionTable(i).x) & " Y= No JSTAR"
                        End If
                    Else
                        'Not Shown AF_PPT
                    End If

                Else

                    ' Battalions for which CheckOwnSideBat is True skip the vehicle scan and every
                    ' visibility test. With their checkbox on and a live radar they go to
                    ' tblSamOwnSide; otherwise they are dropped without a log line. Their name
                    ' always comes from the first vehicle slot.
                    If chbSA2.Checked And tmpVehDTName = "SA-2" Then
                        If SamRadarAlive(BattalionTable(i).roster, BattalionTable(i).entityType - 100) Then
                            ' tblSamOwnSide entries use the same layout as tblAF_PPT: geometry,
                            ' range, code, Name, NameId and the split coordinates.
                            Array.Resize(tblSamOwnSide, nmbOfSamOwnSide + 1)
                            tblSamOwnSide(nmbOfSamOwnSide).FalconX = (BattalionTable(i).y + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                            tblSamOwnSide(nmbOfSamOwnSide).FalconY = (BattalionTable(i).x + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                            tblSamOwnSide(nmbOfSamOwnSide).FalconZ = BattalionTable(i).z
                            tblSamOwnSide(nmbOfSamOwnSide).FalconRNG = GetSAMRng(tmpVehDTName)
                            tblSamOwnSide(nmbOfSamOwnSide).Code = GetSAMCode(tmpVehDTName)
                            tblSamOwnSide(nmbOfSamOwnSide).Name = GetSAMName(tblSamOwnSide(nmbOfSamOwnSide).Code)
                            tblSamOwnSide(nmbOfSamOwnSide).NameId = BattalionTable(i).name_id ' For radar coverage
                            area = C.FeetToCoords(tblSamOwnSide(nmbOfSamOwnSide).FalconX, tblSamOwnSide(nmbOfSamOwnSide).FalconY)
                            Dim ind7a As Integer = area.LastIndexOf("/")
                            Try
                                tblSamOwnSide(nmbOfSamOwnSide).North = Mid(area, 1, ind7a)
                                tblSamOwnSide(nmbOfSamOwnSide).East = Mid(area, ind7a + 2, area.Length)
                            Catch ex As Exception
                                tblSamOwnSide(nmbOfSamOwnSide).North = ""
                                tblSamOwnSide(nmbOfSamOwnSide).East = ""
                            End Try
                            nmbOfSamOwnSide += 1
                        End If
                    End If

                    ' Example: three SA-3 battalions in this branch, two of them with a live
                    ' radar, add two tblSamOwnSide entries and raise nmbOfSamOwnSide by two,
                    ' whether or not they are spotted, moving or inactive.
                    If chbSA3.Checked And tmpVehDTName = "SA-3" Then
                        If SamRadarAlive(BattalionTable(i).roster, BattalionTable(i).entityType - 100) Then
                            Array.Resize(tblSamOwnSide, nmbOfSamOwnSide + 1)
                            tblSamOwnSide(nmbOfSamOwnSide).FalconX = (BattalionTable(i).y + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                            tblSamOwnSide(nmbOfSamOwnSide).FalconY = (BattalionTable(i).x + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                            tblSamOwnSide(nmbOfSamOwnSide).FalconZ = BattalionTable(i).z
                            tblSamOwnSide(nmbOfSamOwnSide).FalconRNG = GetSAMRng(tmpVehDTName)
                            tblSamOwnSide(nmbOfSamOwnSide).Code = GetSAMCode(tmpVehDTName)
                            tblSamOwnSide(nmbOfSamOwnSide).Name = GetSAMName(tblSamOwnSide(nmbOfSamOwnSide).Code)
                            tblSamOwnSide(nmbOfSamOwnSide).NameId = BattalionTable(i).name_id ' For radar coverage
                            area = C.FeetToCoords(tblSamOwnSide(nmbOfSamOwnSide).FalconX, tblSamOwnSide(nmbOfSamOwnSide).FalconY)
                            Dim ind7a As Integer = area.LastIndexOf("/")
                            Try
                                tblSamOwnSide(nmbOfSamOwnSide).North = Mid(area, 1, ind7a)
                                tblSamOwnSide(nmbOfSamOwnSide).East = Mid(area, ind7a + 2, area.Length)
                            Catch ex As Exception
                                tblSamOwnSide(nmbOfSamOwnSide).North = ""
                                tblSamOwnSide(nmbOfSamOwnSide).East = ""
                            End Try
                            nmbOfSamOwnSide += 1
                        End If
                    End If

                    ' SA-4 entries here carry no CampId, unlike the SA-4 block in the tblAF_PPT
                    ' branch.
                    If chbSA4.Checked And tmpVehDTName = "SA-4" Then
                        If SamRadarAlive(BattalionTable(i).roster, BattalionTable(i).entityType - 100) Then
                            Array.Resize(tblSamOwnSide, nmbOfSamOwnSide + 1)
                            tblSamOwnSide(nmbOfSamOwnSide).FalconX = (BattalionTable(i).y + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                            tblSamOwnSide(nmbOfSamOwnSide).FalconY = (BattalionTable(i).x + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                            tblSamOwnSide(nmbOfSamOwnSide).FalconZ = BattalionTable(i).z
                            tblSamOwnSide(nmbOfSamOwnSide).FalconRNG = GetSAMRng(tmpVehDTName)
                            tblSamOwnSide(nmbOfSamOwnSide).Code = GetSAMCode(tmpVehDTName)
                            tblSamOwnSide(nmbOfSamOwnSide).Name = GetSAMName(tblSamOwnSide(nmbOfSamOwnSide).Code)
                            tblSamOwnSide(nmbOfSamOwnSide).NameId = BattalionTable(i).name_id ' For radar coverage
                            area = C.FeetToCoords(tblSamOwnSide(nmbOfSamOwnSide).FalconX, tblSamOwnSide(nmbOfSamOwnSide).FalconY)
                            Dim ind7a As Integer = area.LastIndexOf("/")
                            Try
                                tblSamOwnSide(nmbOfSamOwnSide).North = Mid(area, 1, ind7a)
                                tblSamOwnSide(nmbOfSamOwnSide).East = Mid(area, ind7a + 2, area.Length)
                            Catch ex As Exception
                                tblSamOwnSide(nmbOfSamOwnSide).North = ""
                                tblSamOwnSide(nmbOfSamOwnSide).East = ""
                            End Try
                            nmbOfSamOwnSide += 1
                        End If
                    End If

                    ' Same test for SA-5. Visibility, recon time and JSTAR range are not consulted
                    ' in this branch.
                    If chbSA5.Checked And tmpVehDTName = "SA-5" Then
                        If SamRadarAlive(BattalionTable(i).roster, BattalionTable(i).entityType - 100) Then
                            Array.Resize(tblSamOwnSide, nmbOfSamOwnSide + 1)
                            tblSamOwnSide(nmbOfSamOwnSide).FalconX = (BattalionTable(i).y + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                            tblSamOwnSide(nmbOfSamOwnSide).FalconY = (BattalionTable(i).x + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                            tblSamOwnSide(nmbOfSamOwnSide).FalconZ = BattalionTable(i).z
                            tblSamOwnSide(nmbOfSamOwnSide).FalconRNG = GetSAMRng(tmpVehDTName)
                            tblSamOwnSide(nmbOfSamOwnSide).Code = GetSAMCode(tmpVehDTName)
                            tblSamOwnSide(nmbOfSamOwnSide).Name = GetSAMName(tblSamOwnSide(nmbOfSamOwnSide).Code)
                            tblSamOwnSide(nmbOfSamOwnSide).NameId = BattalionTable(i).name_id ' For radar coverage
                            area = C.FeetToCoords(tblSamOwnSide(nmbOfSamOwnSide).FalconX, tblSamOwnSide(nmbOfSamOwnSide).FalconY)
                            Dim ind7a As Integer = area.LastIndexOf("/")
                            Try
                                tblSamOwnSide(nmbOfSamOwnSide).North = Mid(area, 1, ind7a)
                                tblSamOwnSide(nmbOfSamOwnSide).East = Mid(area, ind7a + 2, area.Length)
                            Catch ex As Exception
                                tblSamOwnSide(nmbOfSamOwnSide).North = ""
                                tblSamOwnSide(nmbOfSamOwnSide).East = ""
                            End Try
                            nmbOfSamOwnSide += 1
                        End If
                    End If

                    ' Same test for SA-6. A dead radar leaves the battalion out, and this branch
                    ' has no radarless table.
                    If chbSA6.Checked And tmpVehDTName = "SA-6" Then
                        If SamRadarAlive(BattalionTable(i).roster, BattalionTable(i).entityType - 100) Then
                            Array.Resize(tblSamOwnSide, nmbOfSamOwnSide + 1)
                            tblSamOwnSide(nmbOfSamOwnSide).FalconX = (BattalionTable(i).y + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                            tblSamOwnSide(nmbOfSamOwnSide).FalconY = (BattalionTable(i).x + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                            tblSamOwnSide(nmbOfSamOwnSide).FalconZ = BattalionTable(i).z
                            tblSamOwnSide(nmbOfSamOwnSide).FalconRNG = GetSAMRng(tmpVehDTName)
                            tblSamOwnSide(nmbOfSamOwnSide).Code = GetSAMCode(tmpVehDTName)
                            tblSamOwnSide(nmbOfSamOwnSide).Name = GetSAMName(tblSamOwnSide(nmbOfSamOwnSide).Code)
                            tblSamOwnSide(nmbOfSamOwnSide).NameId = BattalionTable(i).name_id ' For radar coverage
                            area = C.FeetToCoords(tblSamOwnSide(nmbOfSamOwnSide).FalconX, tblSamOwnSide(nmbOfSamOwnSide).FalconY)
                            Dim ind7a As Integer = area.LastIndexOf("/")
                            Try
                                tblSamOwnSide(nmbOfSamOwnSide).North = Mid(area, 1, ind7a)
                                tblSamOwnSide(nmbOfSamOwnSide).East = Mid(area, ind7a + 2, area.Length)
                            Catch ex As Exception
                                tblSamOwnSide(nmbOfSamOwnSide).North = ""
                                tblSamOwnSide(nmbOfSamOwnSide).East = ""
                            End Try
                            nmbOfSamOwnSide += 1
                        End If
                    End If

                    ' SA-8 is matched here only when it is the first vehicle slot, because this
                    ' branch does not run the vehicle scan.
                    If chbSA8.Checked And tmpVehDTName = "SA-8" Then
                        If SamRadarAlive(BattalionTable(i).roster, BattalionTable(i).entityType - 100) Then
                            Array.Resize(tblSamOwnSide, nmbOfSamOwnSide + 1)
                            tblSamOwnSide(nmbOfSamOwnSide).FalconX = (BattalionTable(i).y + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                            tblSamOwnSide(nmbOfSamOwnSide).FalconY = (BattalionTable(i).x + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                            tblSamOwnSide(nmbOfSamOwnSide).FalconZ = BattalionTable(i).z
                            tblSamOwnSide(nmbOfSamOwnSide).FalconRNG = GetSAMRng(tmpVehDTName)
                            tblSamOwnSide(nmbOfSamOwnSide).Code = GetSAMCode(tmpVehDTName)
                            tblSamOwnSide(nmbOfSamOwnSide).Name = GetSAMName(tblSamOwnSide(nmbOfSamOwnSide).Code)
                            tblSamOwnSide(nmbOfSamOwnSide).NameId = BattalionTable(i).name_id ' For radar coverage
                            area = C.FeetToCoords(tblSamOwnSide(nmbOfSamOwnSide).FalconX, tblSamOwnSide(nmbOfSamOwnSide).FalconY)
                            Dim ind7a As Integer = area.LastIndexOf("/")
                            Try
                                tblSamOwnSide(nmbOfSamOwnSide).North = Mid(area, 1, ind7a)
                                tblSamOwnSide(nmbOfSamOwnSide).East = Mid(area, ind7a + 2, area.Length)
                            Catch ex As Exception
                                tblSamOwnSide(nmbOfSamOwnSide).North = ""
                                tblSamOwnSide(nmbOfSamOwnSide).East = ""
                            End Try
                            nmbOfSamOwnSide += 1
                        End If
                    End If


                    ' Same test for SA-10, based only on the checkbox and the radar.
                    If chbSA10.Checked And tmpVehDTName = "SA-10" Then
                        If SamRadarAlive(BattalionTable(i).roster, BattalionTable(i).entityType - 100) Then
                            Array.Resize(tblSamOwnSide, nmbOfSamOwnSide + 1)
                            tblSamOwnSide(nmbOfSamOwnSide).FalconX = (BattalionTable(i).y + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                            tblSamOwnSide(nmbOfSamOwnSide).FalconY = (BattalionTable(i).x + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                            tblSamOwnSide(nmbOfSamOwnSide).FalconZ = BattalionTable(i).z
                            tblSamOwnSide(nmbOfSamOwnSide).FalconRNG = GetSAMRng(tmpVehDTName)
                            tblSamOwnSide(nmbOfSamOwnSide).Code = GetSAMCode(tmpVehDTName)
                            tblSamOwnSide(nmbOfSamOwnSide).Name = GetSAMName(tblSamOwnSide(nmbOfSamOwnSide).Code)
                            tblSamOwnSide(nmbOfSamOwnSide).NameId = BattalionTable(i).name_id ' For radar coverage
                            area = C.FeetToCoords(tblSamOwnSide(nmbOfSamOwnSide).FalconX, tblSamOwnSide(nmbOfSamOwnSide).FalconY)
                            Dim ind7a As Integer = area.LastIndexOf("/")
                            Try
                                tblSamOwnSide(nmbOfSamOwnSide).North = Mid(area, 1, ind7a)
                                tblSamOwnSide(nmbOfSamOwnSide).East = Mid(area, ind7a + 2, area.Length)
                            Catch ex As Exception
                                tblSamOwnSide(nmbOfSamOwnSide).North = ""
                                tblSamOwnSide(nmbOfSamOwnSide).East = ""
                            End Try
                            nmbOfSamOwnSide += 1
                        End If
                    End If

                    ' Same test for SA-11.
                    If chbSA11.Checked And tmpVehDTName = "SA-11" Then
                        If SamRadarAlive(BattalionTable(i).roster, BattalionTable(i).entityType - 100) Then
                            Array.Resize(tblSamOwnSide, nmbOfSamOwnSide + 1)
                            tblSamOwnSide(nmbOfSamOwnSide).FalconX = (BattalionTable(i).y + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                            tblSamOwnSide(nmbOfSamOwnSide).FalconY = (BattalionTable(i).x + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                            tblSamOwnSide(nmbOfSamOwnSide).FalconZ = BattalionTable(i).z
                            tblSamOwnSide(nmbOfSamOwnSide).FalconRNG = GetSAMRng(tmpVehDTName)
                            tblSamOwnSide(nmbOfSamOwnSide).Code = GetSAMCode(tmpVehDTName)
                            tblSamOwnSide(nmbOfSamOwnSide).Name = GetSAMName(tblSamOwnSide(nmbOfSamOwnSide).Code)
                            tblSamOwnSide(nmbOfSamOwnSide).NameId = BattalionTable(i).name_id ' For radar coverage
                            area = C.FeetToCoords(tblSamOwnSide(nmbOfSamOwnSide).FalconX, tblSamOwnSide(nmbOfSamOwnSide).FalconY)
                            Dim ind7a As Integer = area.LastIndexOf("/")
                            Try
                                tblSamOwnSide(nmbOfSamOwnSide).North = Mid(area, 1, ind7a)
                                tblSamOwnSide(nmbOfSamOwnSide).East = Mid(area, ind7a + 2, area.Length)
                            Catch ex As Exception
                                tblSamOwnSide(nmbOfSamOwnSide).North = ""
                                tblSamOwnSide(nmbOfSamOwnSide).East = ""
                            End Try
                            nmbOfSamOwnSide += 1
                        End If
                    End If

                    ' SA-13 is matched here only as the first vehicle slot, for the same reason as
                    ' SA-8.
                    If chbSA13.Checked And tmpVehDTName = "SA-13" Then
                        If SamRadarAlive(BattalionTable(i).roster, BattalionTable(i).entityType - 100) Then
                            Array.Resize(tblSamOwnSide, nmbOfSamOwnSide + 1)
                            tblSamOwnSide(nmbOfSamOwnSide).FalconX = (BattalionTable(i).y + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                            tblSamOwnSide(nmbOfSamOwnSide).FalconY = (BattalionTable(i).x + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                            tblSamOwnSide(nmbOfSamOwnSide).FalconZ = BattalionTable(i).z
                            tblSamOwnSide(nmbOfSamOwnSide).FalconRNG = GetSAMRng(tmpVehDTName)
                            tblSamOwnSide(nmbOfSamOwnSide).Code = GetSAMCode(tmpVehDTName)
                            tblSamOwnSide(nmbOfSamOwnSide).Name = GetSAMName(tblSamOwnSide(nmbOfSamOwnSide).Code)
                            tblSamOwnSide(nmbOfSamOwnSide).NameId = BattalionTable(i).name_id ' For radar coverage
                            area = C.FeetToCoords(tblSamOwnSide(nmbOfSamOwnSide).FalconX, tblSamOwnSide(nmbOfSamOwnSide).FalconY)
                            Dim ind7a As Integer = area.LastIndexOf("/")
                            Try
                                tblSamOwnSide(nmbOfSamOwnSide).North = Mid(area, 1, ind7a)
                                tblSamOwnSide(nmbOfSamOwnSide).East = Mid(area, ind7a + 2, area.Length)
                            Catch ex As Exception
                                tblSamOwnSide(nmbOfSamOwnSide).North = ""
                                tblSamOwnSide(nmbOfSamOwnSide).East = ""
                            End Try
                            nmbOfSamOwnSide += 1
                        End If
                    End If

                    ' Same first-slot rule for SA-15.
                    If chbSA15.Checked And tmpVehDTName = "SA-15" Then
                        If SamRadarAlive(BattalionTable(i).roster, BattalionTable(i).entityType - 100) Then
                            Array.Resize(tblSamOwnSide, nmbOfSamOwnSide + 1)
                            tblSamOwnSide(nmbOfSamOwnSide).FalconX = (BattalionTable(i).y + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                            tblSamOwnSide(nmbOfSamOwnSide).FalconY = (BattalionTable(i).x + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                            tblSamOwnSide(nmbOfSamOwnSide).FalconZ = BattalionTable(i).z
                            tblSamOwnSide(nmbOfSamOwnSide).FalconRNG = GetSAMRng(tmpVehDTName)
                            tblSamOwnSide(nmbOfSamOwnSide).Code = GetSAMCode(tmpVehDTName)
                            tblSamOwnSide(nmbOfSamOwnSide).Name = GetSAMName(tblSamOwnSide(nmbOfSamOwnSide).Code)
                            tblSamOwnSide(nmbOfSamOwnSide).NameId = BattalionTable(i).name_id ' For radar coverage
                            area = C.FeetToCoords(tblSamOwnSide(nmbOfSamOwnSide).FalconX, tblSamOwnSide(nmbOfSamOwnSide).FalconY)
                            Dim ind7a As Integer = area.LastIndexOf("/")
                            Try
                                tblSamOwnSide(nmbOfSamOwnSide).North = Mid(area, 1, ind7a)
                                tblSamOwnSide(nmbOfSamOwnSide).East = Mid(area, ind7a + 2, area.Length)
                            Catch ex As Exception
                                tblSamOwnSide(nmbOfSamOwnSide).North = ""
                                tblSamOwnSide(nmbOfSamOwnSide).East = ""
                            End Try
                            nmbOfSamOwnSide += 1
                        End If
                    End If

                    ' Same test for SA-17.
                    If chbSA17.Checked And tmpVehDTName = "SA-17" Then
                        If SamRadarAlive(BattalionTable(i).roster, BattalionTable(i).entityType - 100) Then
                            Array.Resize(tblSamOwnSide, nmbOfSamOwnSide + 1)
                            tblSamOwnSide(nmbOfSamOwnSide).FalconX = (BattalionTable(i).y + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                            tblSamOwnSide(nmbOfSamOwnSide).FalconY = (BattalionTable(i).x + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                            tblSamOwnSide(nmbOfSamOwnSide).FalconZ = BattalionTable(i).z
                            tblSamOwnSide(nmbOfSamOwnSide).FalconRNG = GetSAMRng(tmpVehDTName)
                            tblSamOwnSide(nmbOfSamOwnSide).Code = GetSAMCode(tmpVehDTName)
                            tblSamOwnSide(nmbOfSamOwnSide).Name = GetSAMName(tblSamOwnSide(nmbOfSamOwnSide).Code)
                            tblSamOwnSide(nmbOfSamOwnSide).NameId = BattalionTable(i).name_id ' For radar coverage
                            area = C.FeetToCoords(tblSamOwnSide(nmbOfSamOwnSide).FalconX, tblSamOwnSide(nmbOfSamOwnSide).FalconY)
                            Dim ind7a As Integer = area.LastIndexOf("/")
                            Try
                                tblSamOwnSide(nmbOfSamOwnSide).North = Mid(area, 1, ind7a)
                                tblSamOwnSide(nmbOfSamOwnSide).East = Mid(area, ind7a + 2, area.Length)
                            Catch ex As Exception
                                tblSamOwnSide(nmbOfSamOwnSide).North = ""
                                tblSamOwnSide(nmbOfSamOwnSide).East = ""
                            End Try
                            nmbOfSamOwnSide += 1
                        End If
                    End If

                    ' Same test for 2S6.
                    If chb2S6.Checked And tmpVehDTName = "2S6" Then
                        If SamRadarAlive(BattalionTable(i).roster, BattalionTable(i).entityType - 100) Then
                            Array.Resize(tblSamOwnSide, nmbOfSamOwnSide + 1)
                            tblSamOwnSide(nmbOfSamOwnSide).FalconX = (BattalionTable(i).y + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                            tblSamOwnSide(nmbOfSamOwnSide).FalconY = (BattalionTable(i).x + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                            tblSamOwnSide(nmbOfSamOwnSide).FalconZ = BattalionTable(i).z
                            tblSamOwnSide(nmbOfSamOwnSide).FalconRNG = GetSAMRng(tmpVehDTName)
                            tblSamOwnSide(nmbOfSamOwnSide).Code = GetSAMCode(tmpVehDTName)
                            tblSamOwnSide(nmbOfSamOwnSide).Name = GetSAMName(tblSamOwnSide(nmbOfSamOwnSide).Code)
                            tblSamOwnSide(nmbOfSamOwnSide).NameId = BattalionTable(i).name_id ' For radar coverage
                            area = C.FeetToCoords(tblSamOwnSide(nmbOfSamOwnSide).FalconX, tblSamOwnSide(nmbOfSamOwnSide).FalconY)
                            Dim ind7a As Integer = area.LastIndexOf("/")
                            Try
                                tblSamOwnSide(nmbOfSamOwnSide).North = Mid(area, 1, ind7a)
                                tblSamOwnSide(nmbOfSamOwnSide).East = Mid(area, ind7a + 2, area.Length)
                            Catch ex As Exception
                                tblSamOwnSide(nmbOfSamOwnSide).North = ""
                                tblSamOwnSide(nmbOfSamOwnSide).East = ""
                            End Try
                            nmbOfSamOwnSide += 1
                        End If
                    End If

                    ' Same test for "Skyguard".
                    If chbSkyGuard.Checked And tmpVehDTName = "Skyguard" Then
                        If SamRadarAlive(BattalionTable(i).roster, BattalionTable(i).entityType - 100) Then
                            Array.Resize(tblSamOwnSide, nmbOfSamOwnSide + 1)
                            tblSamOwnSide(nmbOfSamOwnSide).FalconX = (BattalionTable(i).y + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                            tblSamOwnSide(nmbOfSamOwnSide).FalconY = (BattalionTable(i).x + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                            tblSamOwnSide(nmbOfSamOwnSide).FalconZ = BattalionTable(i).z
                            tblSamOwnSide(nmbOfSamOwnSide).FalconRNG = GetSAMRng(tmpVehDTName)
                            tblSamOwnSide(nmbOfSamOwnSide).Code = GetSAMCode(tmpVehDTName)
                            tblSamOwnSide(nmbOfSamOwnSide).Name = GetSAMName(tblSamOwnSide(nmbOfSamOwnSide).Code)
                            tblSamOwnSide(nmbOfSamOwnSide).NameId = BattalionTable(i).name_id ' For radar coverage
                            area = C.FeetToCoords(tblSamOwnSide(nmbOfSamOwnSide).FalconX, tblSamOwnSide(nmbOfSamOwnSide).FalconY)
                            Dim ind7a As Integer = area.LastIndexOf("/")
                            Try
                                tblSamOwnSide(nmbOfSamOwnSide).North = Mid(area, 1, ind7a)
                                tblSamOwnSide(nmbOfSamOwnSide).East = Mid(area, ind7a + 2, area.Length)
                            Catch ex As Exception
                                tblSamOwnSide(nmbOfSamOwnSide).North = ""
                                tblSamOwnSide(nmbOfSamOwnSide).East = ""
                            End Try
                            nmbOfSamOwnSide += 1
                        End If
                    End If

                    ' Same test for "Nike ADS".
                    If chbNike.Checked And tmpVehDTName = "Nike ADS" Then
                        If SamRadarAlive(BattalionTable(i).roster, BattalionTable(i).entityType - 100) Then
                            Array.Resize(tblSamOwnSide, nmbOfSamOwnSide + 1)
                            tblSamOwnSide(nmbOfSamOwnSide).FalconX = (BattalionTable(i).y + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                            tblSamOwnSide(nmbOfSamOwnSide).FalconY = (BattalionTable(i).x + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                            tblSamOwnSide(nmbOfSamOwnSide).FalconZ = BattalionTable(i).z
                            tblSamOwnSide(nmbOfSamOwnSide).FalconRNG = GetSAMRng(tmpVehDTName)
                            tblSamOwnSide(nmbOfSamOwnSide).Code = GetSAMCode(tmpVehDTName)
                            tblSamOwnSide(nmbOfSamOwnSide).Name = GetSAMName(tblSamOwnSide(nmbOfSamOwnSide).Code)
                            tblSamOwnSide(nmbOfSamOwnSide).NameId = BattalionTable(i).name_id ' For radar coverage
                            area = C.FeetToCoords(tblSamOwnSide(nmbOfSamOwnSide).FalconX, tblSamOwnSide(nmbOfSamOwnSide).FalconY)
                            Dim ind7a As Integer = area.LastIndexOf("/")
                            Try
                                tblSamOwnSide(nmbOfSamOwnSide).North = Mid(area, 1, ind7a)
                                tblSamOwnSide(nmbOfSamOwnSide).East = Mid(area, ind7a + 2, area.Length)
                            Catch ex As Exception
                                tblSamOwnSide(nmbOfSamOwnSide).North = ""
                                tblSamOwnSide(nmbOfSamOwnSide).East = ""
                            End Try
                            nmbOfSamOwnSide += 1
                        End If
                    End If

                    ' Unlike the Hawk block in the tblAF_PPT branch, this lookup passes the
                    ' vehicle name "Hawk ADS" itself and has no "I-Hawk" fallback.
                    If chbHawk.Checked And tmpVehDTName = "Hawk ADS" Then
                        If SamRadarAlive(BattalionTable(i).roster, BattalionTable(i).entityType - 100) Then
                            Array.Resize(tblSamOwnSide, nmbOfSamOwnSide + 1)
                            tblSamOwnSide(nmbOfSamOwnSide).FalconX = (BattalionTable(i).y + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                            tblSamOwnSide(nmbOfSamOwnSide).FalconY = (BattalionTable(i).x + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                            tblSamOwnSide(nmbOfSamOwnSide).FalconZ = BattalionTable(i).z
                            tblSamOwnSide(nmbOfSamOwnSide).FalconRNG = GetSAMRng(tmpVehDTName)
                            tblSamOwnSide(nmbOfSamOwnSide).Code = GetSAMCode(tmpVehDTName)
                            tblSamOwnSide(nmbOfSamOwnSide).Name = GetSAMName(tblSamOwnSide(nmbOfSamOwnSide).Code)
                            tblSamOwnSide(nmbOfSamOwnSide).NameId = BattalionTable(i).name_id ' For radar coverage
                            area = C.FeetToCoords(tblSamOwnSide(nmbOfSamOwnSide).FalconX, tblSamOwnSide(nmbOfSamOwnSide).FalconY)
                            Dim ind7a As Integer = area.LastIndexOf("/")
                            Try
                                tblSamOwnSide(nmbOfSamOwnSide).North = Mid(area, 1, ind7a)
                                tblSamOwnSide(nmbOfSamOwnSide).East = Mid(area, ind7a + 2, area.Length)
                            Catch ex As Exception
                                tblSamOwnSide(nmbOfSamOwnSide).North = ""
                                tblSamOwnSide(nmbOfSamOwnSide).East = ""
                            End Try
                            nmbOfSamOwnSide += 1
                        End If
                    End If

                    ' This branch matches "Patriot ADS", while the tblAF_PPT branch matches
                    ' "Patriot". A given vehicle name is therefore handled by only one of the two
                    ' Patriot blocks.
                    If chbPatriot.Checked And tmpVehDTName = "Patriot ADS" Then
                        If SamRadarAlive(BattalionTable(i).roster, BattalionTable(i).entityType - 100) Then
                            Array.Resize(tblSamOwnSide, nmbOfSamOwnSide + 1)
                            tblSamOwnSide(nmbOfSamOwnSide).FalconX = (BattalionTable(i).y + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                            tblSamOwnSide(nmbOfSamOwnSide).FalconY = (BattalionTable(i).x + 0.5F) * P.KM_TO_FT ' 2 NM to middle of battalion
                            tblSamOwnSide(nmbOfSamOwnSide).FalconZ = BattalionTable(i).z
                            tblSamOwnSide(nmbOfSamOwnSide).FalconRNG = GetSAMRng(tmpVehDTName)
                            tblSamOwnSide(nmbOfSamOwnSide).Code = GetSAMCode(tmpVehDTName)
                            tblSamOwnSide(nmbOfSamOwnSide).Name = GetSAMName(tblSamOwnSide(nmbOfSamOwnSide).Code)
                            tblSamOwnSide(nmbOfSamOwnSide).NameId = BattalionTable(i).name_id ' For radar coverage
                            area = C.FeetToCoords(tblSamOwnSide(nmbOfSamOwnSide).FalconX, tblSamOwnSide(nmbOfSamOwnSide).FalconY)
                            Dim ind7a As Integer = area.LastIndexOf("/")
                            Try
                                tblSamOwnSide(nmbOfSamOwnSide).North = Mid(area, 1, ind7a)
                                tblSamOwnSide(nmbOfSamOwnSide).East = Mid(area, ind7a + 2, area.Length)
                            Catch ex As Exception
                                tblSamOwnSide(nmbOfSamOwnSide).North = ""
                                tblSamOwnSide(nmbOfSamOwnSide).East = ""
                            End Try
                            nmbOfSamOwnSide += 1
                        End If
                    End If
                End If

            End If
' Target of every rejecting filter. It sits directly before Next, so control moves on to the next
' battalion.
NextBattalion:
        Next

        ' The closing "End" line is added even when no battalion was logged.
        log &= vbCrLf & "End"
        ' Any failure creating or writing the file is swallowed. The tables built above stay in
        ' place whether or not the log reaches disk.
        Try
            ' File.CreateText replaces any existing SAMlog.txt in ProgramPath, so the file holds
            ' only this call's log. The whole string is written in one call.
            mySR = File.CreateText(ProgramPath & "\SAMlog.txt")
            mySR.Write(log)
            mySR.Flush()
            ' Dispose closes the file after the explicit Flush.
            mySR.Dispose()
        Catch ex As Exception
        End Try
    End Sub
#End Region

End Class
