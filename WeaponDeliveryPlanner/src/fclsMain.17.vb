Imports VB = Microsoft.VisualBasic
Imports BMSUtils
Partial Public Class fclsMain
    Inherits System.Windows.Forms.Form
#Region " SAMs "
    ''' <summary>
    ''' Rebuilds six site tables from BattalionTable: enemy, own side, not spotted, on the move,
    ''' inactive, and no radar. Only battalions whose class type is 1, 3, 4, 6 or 11 are considered.
    ''' Each table's nmbOf counter must equal its length, because entries are added by growing the
    ''' table by one.
    ''' </summary>
    Public Sub SAMs()       ' Rebuilt loops (using classTable)
        ' Without a loaded mission, the intel flag is cleared and the tables from the previous run
        ' are left as they were.
        If blnMissionLoaded = False Then blnGotIntel = False : Exit Sub
        ' This returns before the cursor and wait form are changed, so there is nothing to
        ' restore.
        If BattalionNR = 0 Then Exit Sub
        ' No Exit Sub follows this point, so the arrow cursor set at the end of the method is the
        ' only place the cursor is put back. The wait form opened below is also closed only there.
        ' Any early return added inside the loop would have to do both itself.
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' Recon loss windows are indexed by MoveType, so MoveType must stay within 0 to 7 or the
        ' lookup below throws. Values are multiples of CampaignHours and CampaignMinutes. A unit
        ' stays "known" for this long after it was last seen.
        ReconLossTime(0) = CampaignHours
        ' Each entry is a length of campaign time, not a clock value. Index 0, set just above, is
        ' the only one based on CampaignHours. For example, if CampaignMinutes were 60 units,
        ' index 1 would allow 1200 units since the last sighting and indexes 2, 3, 6 and 7 would
        ' allow 600.
        ReconLossTime(1) = 20 * CampaignMinutes
        ReconLossTime(2) = 10 * CampaignMinutes
        ReconLossTime(3) = 10 * CampaignMinutes
        ' Indexes 4 and 5 get the shortest of the minute-based windows, a single CampaignMinutes.
        ' A unit of those move types therefore stops counting as known soonest after its last spot
        ' or combat time.
        ReconLossTime(4) = 1 * CampaignMinutes
        ReconLossTime(5) = 1 * CampaignMinutes
        ReconLossTime(6) = 10 * CampaignMinutes
        ReconLossTime(7) = 10 * CampaignMinutes

        ' msg starts with the text of TeFile and grows through the loop. Each enemy site of a
        ' checked type that does not count as spotted and stationary adds one line beginning with
        ' vbCrLf, and the end marker is appended after the last battalion.
        Dim msg As String = TeFile
        ' msg1 carries the reason text that ends some enemy log lines. It is assigned only in the
        ' inactive, not-spotted and on-the-move branches. It is read only by the SA-2, SA-3, SA-4,
        ' SA-5, Skyguard, Nike and Hawk log lines.
        Dim msg1 As String = ""
        ' VehName holds several names in turn: the unit name, then the first vehicle's name, then
        ' each vehicle name tried by the short-range scan. Only the values passed to GetPptName
        ' affect the result.
        Dim VehName As String
        ' PptName is the key for everything after the spot-point search. It picks the checkbox
        ' branch, and GetSAMRng, GetSAMCode and the no-radar exclusion all read it.
        Dim PptName As String
        ' Each table restarts at length zero, matching its counter reset below. Entries are
        ' appended by resizing to counter + 1 and writing index counter.
        Array.Resize(tblAF_PPT, 0)                  ' Clear 
        ' Array.Resize leaves a non-null empty array even when the table was Nothing, so the Clear
        ' call always receives an array. With a count of zero, Clear itself changes nothing. The
        ' same pair of calls is used for all six tables.
        Array.Clear(tblAF_PPT, 0, 0)                ' Clear  
        Array.Resize(tblCheat_PptNoSpot, 0)         ' Clear 
        Array.Clear(tblCheat_PptNoSpot, 0, 0)       ' Clear 
        Array.Resize(tblCheat_PptOnMove, 0)         ' Clear 
        Array.Clear(tblCheat_PptOnMove, 0, 0)       ' Clear  
        Array.Resize(tblCheat_PptInActive, 0)       ' Clear 
        Array.Clear(tblCheat_PptInActive, 0, 0)     ' Clear  
        Array.Resize(tblSamNoRadar, 0)              ' Clear 
        Array.Clear(tblSamNoRadar, 0, 0)            ' Clear  
        Array.Resize(tblSamOwnSide, 0)              ' Clear 
        Array.Clear(tblSamOwnSide, 0, 0)            ' Clear  

        ' Counters must start at zero to stay equal to their freshly emptied tables.
        nmbOfPPT = 0
        nmbOfCheatPPTNoSpot = 0
        nmbOfCheatPPTOnMove = 0
        nmbOfCheatPPTInActive = 0
        nmbOfSamNoRadar = 0
        nmbOfSamOwnSide = 0

        ' MoveType is read once per battalion from its unit data and used in two ways. It indexes
        ' ReconLossTime, and its value 2 singles out air units in the spot-time tests.
        Dim MoveType As Integer

        ' locBattal is the verdict for an enemy battalion: True means it counts as spotted and not
        ' on the move. The enemy list and the no-radar list both need it True. Own-side sites
        ' never read it.
        Dim locBattal As Boolean
        ' blnSPoint records whether the current battalion got an objective spot point. The
        ' objective loop stops as soon as it becomes True.
        Dim blnSPoint As Boolean = False
        ' SpPointDummy is a PointF with two roles. First it holds the battalion's cell centre in
        ' km for the distance test. Later it holds the chosen objective's position in feet, before
        ' the point offsets are added.
        Dim SpPointDummy As System.Drawing.PointF
        ' SpPointAcPos is the position, in feet, stored for sites placed at their spot point. Its
        ' x and y are reset for every battalion, while z is written only when a spot point is
        ' found.
        Dim SpPointAcPos As BMSUtils.CampLib.Dvector3
        ' arrCnt is the progress percentage written to the wait form's bar once per battalion.
        Dim arrCnt As Integer

        Dim tmnum As Integer
        Dim type As Integer
        Dim BattalionType As Integer
        Dim unitNumVeh As Integer
        Dim VehicleType As Integer
        Dim dataTypeBat As Integer
        Dim ptDataIdx As Integer
        ' ContinueLooking starts at -1 before each header scan. Only a header that is actually
        ' read can set it to 0 and end the scan early. Indexes past the end of PtHeaderDataEntries
        ' leave it at the last value read.
        Dim ContinueLooking As Integer
        ' BeginListEstart and BeginListCount describe one run of point entries: the first index
        ' and how many entries follow it. A count of 0 makes the point loop run no times.
        Dim BeginListEstart As Integer
        Dim BeginListCount As Integer
        Dim PtDataNum As Integer
        ' objEntityType and objType repeat the battalion lookup for an objective. entityType minus
        ' 100 gives the class-table index, and that entry's dataType gives the ObjectDataEntries
        ' index.
        Dim objEntityType As Integer
        Dim objType As Integer

        ' The wait form is positioned manually from the main form's location and size. Its
        ' progress bar runs from 0 to 100.
        Dim fr As New fclsWait
        fr.pgbWait.Value = 0
        fr.pgbWait.Maximum = 100
        fr.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        fr.MainLoc = Me.Location
        fr.MainWidth = Me.Width
        fr.MainHeight = Me.Height
        ' Width 700 and height 116 are set in code, so they replace any size the form's designer
        ' gave it.
        fr.Width = 700
        fr.Height = 116
        ' The caption is fixed for the whole run; the loop changes only the progress bar.
        fr.Text = "Standby... Gathering intel"
        ' Show is not modal, so it returns at once and the battalion loop runs on the same thread
        ' while the form is open. The form is closed and disposed only after the loop.
        fr.Show()

        ' Added for (CP_OCD=0) 20040725
        For tmnum = 0 To BattalionTable.Length - 1
            ' The / operator gives a Double, and CInt rounds half to even. For example, 49 of 200
            ' gives 24.5, which becomes 24. Because tmnum is always less than Length, the bar
            ' stays below 100 throughout the loop.
            arrCnt = CInt(tmnum / BattalionTable.Length * 100)
            ' The bar is updated before any lookups. It therefore advances for every battalion,
            ' including those whose class type is filtered out below.
            fr.pgbWait.Value = arrCnt
            ' Class table indexes are entityType minus 100. From there the chain runs: battalion
            ' class, then unit data, then the first vehicle slot's class, then vehicle data, then
            ' the vehicle name and its PptName.
            BattalionType = BattalionTable(tmnum).entityType - 100                                          ' Unit type ID
            ' entityType must be at least 100 and must give a valid classTableEntries index. An
            ' entityType below 100 gives a negative index, which throws here before any table is
            ' touched for this battalion.
            dataTypeBat = classTableEntries(BattalionType).dataType                                         ' Unit info ID for MoveType
            VehName = FixName(UnitDataEntries(dataTypeBat).Name)                                            ' Unit name
            ' MoveType also indexes ReconLossTime below, so values beyond 7 would throw there.
            MoveType = UnitDataEntries(dataTypeBat).MoveType                                                ' 0=floating, 1=ground, 2=air, 3=space
            ' At this stage only vehicle slot 0 sets PptName. The per-vehicle scan further down
            ' can replace it, but only with one of the short-range names and only when one of
            ' their boxes is checked.
            unitNumVeh = UnitDataEntries(dataTypeBat).VehicleType(0)                                        ' Data table sequence ID for vehicle 1
            ' Here dataType is used directly as a VehicleDataEntries index, so slot 0 must point
            ' to a class entry that has vehicle data. The scan below is where a dataType of -1 is
            ' handled.
            VehicleType = classTableEntries(unitNumVeh).dataType                                            ' Vehicle ID
            VehName = FixName(VehicleDataEntries(VehicleType).Name)                                         ' Vehicle Name
            ' A PptName that matches no checkbox branch can still reach the inactive, not-spotted,
            ' on-the-move and no-radar lists on the enemy side. Those lists do not test the name
            ' against the checkboxes. On the own side, such a name adds nothing.
            PptName = GetPptName(VehName)                                                                   ' PPTName

            ' For a class type outside the five accepted values, the battalion adds nothing to any
            ' table and nothing to msg. Only the progress bar moves for it.
            type = classTableEntries(BattalionType).vuClassData.classInfo_(3)                               ' Experimental to let Ships go through also. Virtual type

            ' Get Spotpoint ' if Falcon Version > 1.04 then get spoint from script
            ' in case of ships or subs also spotpoints are ok. Thought ships moving into objectivie districts for glide bombing 

            SpPointDummy.X = BattalionTable(tmnum).x + 0.5F
            SpPointDummy.Y = BattalionTable(tmnum).y + 0.5F

            ' These are the defaults when no objective spot point is found: the centre of the
            ' battalion's map cell. For example, a cell at x = 100 gives 100.5 km, times
            ' FEET_PER_KM, in feet. SpPointDummy keeps the same centre in km for the distance test
            ' against objectives.
            SpPointAcPos.x = (BattalionTable(tmnum).x + 0.5F) * FEET_PER_KM
            SpPointAcPos.y = (BattalionTable(tmnum).y + 0.5F) * FEET_PER_KM

            ' The flag is reset for each battalion, so a spot point found for one battalion never
            ' stops the objective search for the next.
            blnSPoint = False

            ' Air to Ground PPT
            If type = 1 Or type = 6 Or type = 3 Or type = 4 Or type = 11 Then       ' Guard house Is a building, so check on district UniqueID., nohull = 11
                ' Get spotpoint  "objectiveTableEntries(y).id" 
                For y = 0 To ObjectiveTable.Length - 1
                    ' Objectives within distance 3 of the battalion's cell centre are searched for
                    ' a spot point. Objectives are checked in table order, and only the first one
                    ' that yields a point is used.
                    If GetObjDistToPoint(ObjectiveTable(y).id, SpPointDummy) < 3 Then
                        ' tmnum = battalion, y = district
                        objEntityType = ObjectiveTable(y).entityType - 100
                        ' objType stays -1 when entityType - 100 falls outside classTableEntries.
                        ' That skips the objective instead of indexing out of range.
                        objType = -1
                        ' VB's And evaluates both tests even when the first one fails. That is
                        ' harmless here, because neither side reads the table.
                        If objEntityType >= 0 And objEntityType < classTableEntries.Length Then
                            objType = classTableEntries(objEntityType).dataType
                        End If
                        If objType <> -1 Then
                            ' Hmm. We don't check that the point points to an actual datatable index.
                            ptDataIdx = ObjectDataEntries(objType).PtDataIndex
                            ' Up to 11 consecutive headers are scanned, starting at the object's
                            ' PtDataIndex. The scan stops after the first header whose nextHeader
                            ' is 0. Indexes past the end of PtHeaderDataEntries are passed over
                            ' without reading.
                            ContinueLooking = -1
                            ' for every district in the object
                            For Ident = ptDataIdx To ptDataIdx + 10
                                ' break if we've reached the end or an uninitiated block
                                If Ident < PtHeaderDataEntries.Length Then
                                    ' nextHeader is read before the objID and type tests. So a
                                    ' header that belongs to another class entry, or has another
                                    ' type, can still end the scan with its 0.
                                    ContinueLooking = PtHeaderDataEntries(Ident).nextHeader
                                    ' Only point headers that belong to this objective's class
                                    ' entry are used.
                                    If PtHeaderDataEntries(Ident).objID = objType Then                      ' objID points to index in classtable
                                        ' Only headers of type 4 lead to a point list. A matching
                                        ' header of any other type is passed over, and the scan
                                        ' moves to the next index.
                                        If PtHeaderDataEntries(Ident).type = 4 Then
                                            ' find the centerpoint

                                            BeginListEstart = PtHeaderDataEntries(Ident).first
                                            BeginListCount = PtHeaderDataEntries(Ident).count
                                            ' The fit check inside this loop does not depend on
                                            ' PtDataNum, so it gives the same answer on every
                                            ' pass.
                                            For PtDataNum = BeginListEstart To BeginListEstart + BeginListCount - 1      ' Rebuilt loop
                                                ' The whole point list must fit inside
                                                ' PtDataEntriesExtended before any entry is read. If
                                                ' it overruns the table, the list is skipped instead
                                                ' of indexing out of range.
                                                If BeginListEstart + BeginListCount - 1 < PtDataEntriesExtended.Length Then
                                                    ' Only entries of type 7 are accepted. Entries of
                                                    ' any other type in the run are stepped over, and
                                                    ' the first type-7 entry ends the whole search.
                                                    If PtDataEntriesExtended(PtDataNum).type = 7 Then
                                                        ' All three version values must meet their minimums
                                                        ' before the objective's sim position is used
                                                        ' directly. Otherwise the objective's cell centre is
                                                        ' converted with KM_TO_FT. Either way SpPointDummy
                                                        ' ends up in feet, so the point offsets below can be
                                                        ' added to it.
                                                        If MinorPart >= 35 And Build >= 20434 And intFileVer >= 103 Then
                                                            ' The sim position is used as it is, with no +0.5
                                                            ' cell offset and no unit conversion applied.
                                                            SpPointDummy.X = ObjectiveTable(y).simPostion.x                 ' simpostion. Fix roads
                                                            SpPointDummy.Y = ObjectiveTable(y).simPostion.y                 ' simpostion. Fix roads
                                                        Else
                                                            ' For example, an objective at x = 40 gives 40.5
                                                            ' times KM_TO_FT, the centre of its cell in feet.
                                                            SpPointDummy.X = (ObjectiveTable(y).x + 0.5F) * KM_TO_FT
                                                            SpPointDummy.Y = (ObjectiveTable(y).y + 0.5F) * KM_TO_FT
                                                        End If
                                                        ' The offsets are added to the objective's position,
                                                        ' not the battalion's. Once a point is found, the
                                                        ' battalion's own cell no longer affects the stored
                                                        ' x and y.
                                                        SpPointAcPos.x = SpPointDummy.X + PtDataEntriesExtended(PtDataNum).xOffset
                                                        SpPointAcPos.y = SpPointDummy.Y + PtDataEntriesExtended(PtDataNum).yOffset
                                                        ' The terrain lookup takes y before x. The result is
                                                        ' negated so that z comes out in the sign the
                                                        ' entries below expect.
                                                        SpPointAcPos.z = GetTerrainHeight(CSng(SpPointAcPos.y), CSng(SpPointAcPos.x)) * -1              ' Feet. returns negative.
                                                        ' blnSPoint must be set before the jump, because the
                                                        ' check after ExitLoop2 reads it to end the
                                                        ' objective loop.
                                                        blnSPoint = True
                                                        ' A single jump leaves both the point-list loop and
                                                        ' the header loop once the first matching point is
                                                        ' found. The check after ExitLoop2 then leaves the
                                                        ' objective loop as well, so the first objective
                                                        ' with a usable point wins.
                                                        GoTo ExitLoop2
                                                    End If
                                                End If
                                            Next

                                        End If
                                    End If
                                End If
                                ' A nextHeader of 0 ends the header chain.
                                If ContinueLooking = 0 Then Exit For
                            Next
                        End If
                    End If
' The label is also the ordinary end of each objective pass. Objectives that are out of range,
' lack a usable class entry or give no point all fall through to it with blnSPoint still False.
ExitLoop2:
                    ' Once a spot point has been found, no further objectives are searched for
                    ' this battalion.
                    If blnSPoint = True Then Exit For
                Next

                ' Make sure that none of the SAMs are selected- No record in files?
                If chbSA8.Checked Or chbSA13.Checked Or chbSA15.Checked Or chbSA17.Checked Or chbSA19.Checked Then
                    ' Mod 7/14/02- Changed to read SAM derived Campaign
                    For ll = 0 To UnitDataEntries(dataTypeBat).VehicleType.Length - 1
                        ' Slots are tried in order, and the first one whose vehicle name is in the
                        ' list below sets PptName. If none matches, PptName keeps the name found
                        ' from slot 0.
                        unitNumVeh = UnitDataEntries(dataTypeBat).VehicleType(ll)
                        ' Each slot value is used as a class-table index with no range check.
                        ' Every slot must therefore hold a valid index, even one whose dataType is
                        ' -1.
                        VehicleType = classTableEntries(unitNumVeh).dataType                                            ' Vehicle ID
                        ' A dataType of -1 marks a class entry with no vehicle data. The empty
                        ' name then matches none of the names below, so PptName keeps its earlier
                        ' value.
                        If VehicleType <> -1 Then
                            VehName = FixName(VehicleDataEntries(VehicleType).Name)
                        Else
                            VehName = ""                ' Prevents a crash
                        End If
                        ' Names are compared as whole strings after FixName, so a vehicle name
                        ' that is not one of these strings is ignored. Both the short form and the
                        ' form with a designation in parentheses are listed.
                        If VehName = "SA-8" Or VehName = "SA-8 (9K33)" Or VehName = "SA-13" Or VehName = "SA-13 (9K35)" Or VehName = "SA-15" Or VehName = "SA-15 (9K330)" Or VehName = "SA-17" Or VehName = "SA-17 (9K37-M2)" Or VehName = "SA-19" Or VehName = "SA-19 (2K22)" Or VehName = "2S6" Then
                            ' The match goes through GetPptName, and the short-range branches
                            ' below test its result, not VehName. For example, a 2S6 vehicle
                            ' reaches the enemy SA-19 branch only if GetPptName returns "2S6" or
                            ' "SA-19" for it.
                            PptName = GetPptName(VehName)
                            Exit For
                        End If
                    Next
                End If

                ' Only battalions of the other side go through the spotting, JSTAR and movement
                ' checks. Own-side sites go straight to tblSamOwnSide.
                If CheckOwnSideBat(tmnum) = False Then
                    ' blnPPT is set for every enemy battalion that reaches this point. This
                    ' happens before any spotting test, whether or not an entry is later added for
                    ' it.
                    blnPPT = True

                    ' for FT and XFalcon ---> After patch bug for SAM Shoting at start display for compare time 
                    ' and spotTime from bin campaign file (_Falcon->spottedFlag if true, spottIime not reset at loadtime from Falcon to Zero or small # 
                    locBattal = False
                    Dim locClock As Integer = 0

                    Dim dtime As UInteger
                    dtime = CType((BattalionTable(tmnum)).spotTime, UInteger)
                    If (BattalionTable(tmnum)).numWaypoints Then
                        locClock = (BattalionTable(tmnum)).waypoints((BattalionTable(tmnum)).numWaypoints - 1).Arrive
                    End If


                    ' Condition spotted ?, if Not spotted ....

                    If (BattalionTable(tmnum).unit_flags And &H20000) = &H20000 Then
                        ' An inactive battalion is only recorded in tblCheat_PptInActive.
                        ' locBattal stays False, so it never reaches the enemy or no-radar lists.
                        ' It still falls through to the on-the-move check at AF2_PPT.
                        locBattal = False
                        ' The inactive reason is what the log line of a checked type will show,
                        ' unless the on-the-move check below replaces msg1 for the same battalion.
                        msg1 = " Battalion is InActive"
                        ' The inactive entry uses SpPointAcPos. It sits at the objective spot
                        ' point when one was found and at the cell centre otherwise.
                        Array.Resize(tblCheat_PptInActive, nmbOfCheatPPTInActive + 1)
                        tblCheat_PptInActive(nmbOfCheatPPTInActive).FalconX = CSng(SpPointAcPos.x)
                        tblCheat_PptInActive(nmbOfCheatPPTInActive).FalconY = CSng(SpPointAcPos.y)
                        tblCheat_PptInActive(nmbOfCheatPPTInActive).FalconZ = CSng(SpPointAcPos.z)
                        ' Range and code are read from PptName for every inactive battalion,
                        ' whatever its type's checkbox says.
                        tblCheat_PptInActive(nmbOfCheatPPTInActive).FalconRNG = GetSAMRng(PptName)
                        tblCheat_PptInActive(nmbOfCheatPPTInActive).Code = GetSAMCode(PptName)
                        nmbOfCheatPPTInActive += 1
                    Else

                        ' A battalion inside JSTAR coverage is treated as spotted and jumps
                        ' straight to AF_PPT. It skips the spot-time test and the on-the-move
                        ' check, so a moving battalion in JSTAR range still reaches the enemy
                        ' list.
                        If blnJstarActive Then
                            ' DistToJstar is called only while blnJstarActive is set. With
                            ' coverage off, every enemy battalion that is not inactive goes
                            ' through the spotted and spot-time tests.
                            Dim distance As Integer = DistToJstar(tmnum)
                            ' The range test is inclusive, so a battalion exactly at MaxJstarRange
                            ' counts as covered.
                            If distance <= MaxJstarRange Then
                                ' DistToJstar may return -1. Because -1 already passes the range
                                ' test above, this second check is what keeps such a result from
                                ' counting as covered.
                                If distance <> -1 Then
                                    ' Nothing more is needed for a covered battalion. AF_PPT
                                    ' applies only the radar test and the checkbox filter, and
                                    ' msg1 is not touched on this path.
                                    locBattal = True
                                    GoTo AF_PPT
                                End If
                            End If
                        End If

                        ' When spotTime is 0, last_combat is used as the time the battalion was
                        ' last seen.
                        If (BattalionTable(tmnum)).spotted = 0 Then

                            ' If last_combat is also 0, dtime becomes 0 and the window test below
                            ' compares the whole CurrentTime with the window. The battalion then
                            ' counts as seen only while CurrentTime itself is below ReconLossTime
                            ' for its MoveType.
                            If (BattalionTable(tmnum)).spotTime = 0 Then
                                dtime = BattalionTable(tmnum).last_combat
                            Else
                                dtime = (BattalionTable(tmnum)).spotTime
                            End If

                            ' A spot or combat time later than the current campaign time counts as
                            ' spotted for every unit that is not air. Air units always go to the
                            ' not-spotted path. This branch also keeps the subtraction below from
                            ' running with dtime greater than CurrentTime.
                            If dtime > CampaignTable(0).CurrentTime Then
                                If MoveType = 2 Then    ' Air
                                    GoTo AF1_PPT
                                Else
                                    ' Unlike the JSTAR path, this jump lands at AF2_PPT. A
                                    ' battalion whose time is ahead of the clock is therefore
                                    ' still dropped if its move bit is set.
                                    locBattal = True
                                    GoTo AF2_PPT
                                End If
                            Else
                                ' A battalion that is not currently flagged as spotted still
                                ' counts as spotted while its last spot time, or last combat time,
                                ' is within the ReconLossTime window for its MoveType. For
                                ' example, a ground unit (MoveType 1) last seen 15 campaign
                                ' minutes ago is inside the 20-minute window and goes on to
                                ' AF2_PPT. An air unit (MoveType 2) never counts as spotted by
                                ' this test, even inside its window.
                                If CampaignTable(0).CurrentTime - dtime < ReconLossTime(MoveType) Then
                                    ' A failed window test, and an air unit inside its window,
                                    ' both fall through to AF1_PPT. The label is reached that way
                                    ' as well as by the jump above.
                                    If MoveType <> 2 Then
                                        locBattal = True
                                        GoTo AF2_PPT
                                    End If
                                End If
                            End If
' Every unspotted battalion ends here and is then cleared from the enemy list. It goes into
' tblCheat_PptNoSpot only if its radar is still alive. After this it continues to the on-the-move
' check.
AF1_PPT:
                            ' This repeats the False set at the start of the enemy branch. No path
                            ' into AF1_PPT sets locBattal True first, whether it arrives by the
                            ' jump or by falling through.
                            locBattal = False
                            msg1 = " Battalion Not spotted"
                            ' SamRadarAlive is given the battalion's roster and the same
                            ' class-table index, entityType minus 100, that was used at the top of
                            ' the loop.
                            If SamRadarAlive(BattalionTable(tmnum).roster, CInt(BattalionTable(tmnum).entityType - 100)) = True Then
                                ' A not-spotted battalion with a dead radar gets no entry here. It
                                ' can still reach the on-the-move list below. Otherwise it leaves
                                ' only a log line, and only if its type's box is checked.
                                Array.Resize(tblCheat_PptNoSpot, nmbOfCheatPPTNoSpot + 1)
                                tblCheat_PptNoSpot(nmbOfCheatPPTNoSpot).FalconX = CSng(SpPointAcPos.x)
                                tblCheat_PptNoSpot(nmbOfCheatPPTNoSpot).FalconY = CSng(SpPointAcPos.y)
                                tblCheat_PptNoSpot(nmbOfCheatPPTNoSpot).FalconZ = CSng(SpPointAcPos.z)
                                tblCheat_PptNoSpot(nmbOfCheatPPTNoSpot).FalconRNG = GetSAMRng(PptName)
                                tblCheat_PptNoSpot(nmbOfCheatPPTNoSpot).Code = GetSAMCode(PptName)
                                nmbOfCheatPPTNoSpot += 1
                            End If
                        Else
                            ' This Else belongs to the spotted = 0 test. A battalion whose spotted
                            ' field is non-zero counts as spotted at once, with no time check, and
                            ' goes on to the move check.
                            locBattal = True
                        End If
                    End If
AF2_PPT:
                    ' This check runs for spotted and unspotted battalions alike, and for inactive
                    ' ones too. A set bit clears locBattal, so a moving battalion never reaches
                    ' the enemy list. Its entry uses the cell centre and the battalion's own z,
                    ' not the spot point.
                    If (BattalionTable(tmnum).unit_flags And &H400) = &H400 Then                         ' Use unit flag bit 11
                        locBattal = False
                        ' msg1 now holds the on-the-move reason, replacing any inactive or
                        ' not-spotted reason set above. The log line therefore shows only the last
                        ' reason found.
                        msg1 = " Battalion is on the move"
                        Array.Resize(tblCheat_PptOnMove, nmbOfCheatPPTOnMove + 1)
                        ' For example, a battalion in cell x = 12 is stored at 12.5 times
                        ' KM_TO_FT, its cell centre in feet, even when a spot point was found for
                        ' it.
                        tblCheat_PptOnMove(nmbOfCheatPPTOnMove).FalconX = (CSng(BattalionTable(tmnum).x) + 0.5F) * KM_TO_FT
                        tblCheat_PptOnMove(nmbOfCheatPPTOnMove).FalconY = (CSng(BattalionTable(tmnum).y) + 0.5F) * KM_TO_FT
                        tblCheat_PptOnMove(nmbOfCheatPPTOnMove).FalconZ = BattalionTable(tmnum).z
                        tblCheat_PptOnMove(nmbOfCheatPPTOnMove).FalconRNG = GetSAMRng(PptName)
                        tblCheat_PptOnMove(nmbOfCheatPPTOnMove).Code = GetSAMCode(PptName)
                        nmbOfCheatPPTOnMove += 1
                    End If
AF_PPT:
                    ' Spotted, stationary sites whose radar is dead go to tblSamNoRadar, using the
                    ' cell centre and battalion z. SA-8, SA-13, SA-15 and SA-17 are never listed
                    ' here. Because the enemy list requires a live radar, a battalion lands in at
                    ' most one of these two lists.
                    If locBattal = True Then
                        ' SA-11, SA-19 and 2S6 are not in this exclusion, so those sites can still
                        ' appear in the no-radar list. So can any name that has no checkbox
                        ' branch.
                        If Not (PptName = "SA-8" Or PptName = "SA-13" Or PptName = "SA-15" Or PptName = "SA-17") Then
                            ' The radar test here and the one in the checkbox branch are separate
                            ' calls with the same arguments. Both must give the same answer for
                            ' the two lists to stay exclusive.
                            If SamRadarAlive(BattalionTable(tmnum).roster, CInt(BattalionTable(tmnum).entityType - 100)) = False Then
                                Array.Resize(tblSamNoRadar, nmbOfSamNoRadar + 1)
                                ' In this list even longer-range types are placed at their cell
                                ' centre; the spot point is not used.
                                tblSamNoRadar(nmbOfSamNoRadar).FalconX = (CSng(BattalionTable(tmnum).x) + 0.5F) * KM_TO_FT
                                tblSamNoRadar(nmbOfSamNoRadar).FalconY = (CSng(BattalionTable(tmnum).y) + 0.5F) * KM_TO_FT
                                tblSamNoRadar(nmbOfSamNoRadar).FalconZ = BattalionTable(tmnum).z
                                tblSamNoRadar(nmbOfSamNoRadar).FalconRNG = GetSAMRng(PptName)
                                tblSamNoRadar(nmbOfSamNoRadar).Code = GetSAMCode(PptName)
                                ' Name is looked up from the Code stored just above, so Code has
                                ' to be written first.
                                tblSamNoRadar(nmbOfSamNoRadar).Name = GetSAMName(tblSamNoRadar(nmbOfSamNoRadar).Code)
                                ' FeetToCoordsBoth takes y before x and returns one string.
                                ' GetNorthDeg and GetEastDeg each derive one coordinate from that
                                ' string.
                                Dim latLon As String = objC.FeetToCoordsBoth(tblSamNoRadar(nmbOfSamNoRadar).FalconY, tblSamNoRadar(nmbOfSamNoRadar).FalconX)
                                tblSamNoRadar(nmbOfSamNoRadar).North = objC.GetNorthDeg(latLon)
                                tblSamNoRadar(nmbOfSamNoRadar).East = objC.GetEastDeg(latLon)
                                ' No-radar entries get no NameId, unlike the entries in the enemy
                                ' and own-side tables.
                                nmbOfSamNoRadar += 1
                            End If
                        End If
                    End If

                    ' Each enemy type is added only if its box is checked, the battalion counts as
                    ' spotted and stationary, and its radar is alive. An unspotted, moving or
                    ' inactive battalion of a checked type is instead appended to the msg log with
                    ' the reason held in msg1.
                    If chbSA2.Checked = True And PptName = "SA-2" Then
                        ' The Else of this test writes the log line. A spotted site with a dead
                        ' radar therefore gets neither an entry nor a line here; its only record
                        ' is in tblSamNoRadar.
                        If locBattal = True Then
                            If SamRadarAlive(BattalionTable(tmnum).roster, CInt(BattalionTable(tmnum).entityType - 100)) = True Then
                                Array.Resize(tblAF_PPT, nmbOfPPT + 1)
                                tblAF_PPT(nmbOfPPT).FalconX = CSng(SpPointAcPos.x)
                                tblAF_PPT(nmbOfPPT).FalconY = CSng(SpPointAcPos.y)
                                tblAF_PPT(nmbOfPPT).FalconZ = CSng(SpPointAcPos.z)
                                tblAF_PPT(nmbOfPPT).FalconRNG = GetSAMRng(PptName)
                                tblAF_PPT(nmbOfPPT).Code = GetSAMCode(PptName)
                                tblAF_PPT(nmbOfPPT).Name = GetSAMName(tblAF_PPT(nmbOfPPT).Code)
                                ' NameId keeps the battalion's name_id, the same value the log
                                ' line prints together with its GetNumExt text.
                                tblAF_PPT(nmbOfPPT).NameId = BattalionTable(tmnum).name_id
                                ' North and East are derived from FalconX and FalconY, so the
                                ' position must be written before this line.
                                Dim latLon As String = objC.FeetToCoordsBoth(tblAF_PPT(nmbOfPPT).FalconY, tblAF_PPT(nmbOfPPT).FalconX)
                                tblAF_PPT(nmbOfPPT).North = objC.GetNorthDeg(latLon)
                                tblAF_PPT(nmbOfPPT).East = objC.GetEastDeg(latLon)
                                ' The counter is raised last, so every write above lands on the
                                ' new entry at index nmbOfPPT.
                                nmbOfPPT += 1
                            End If
                        Else
                            ' The log line gives the battalion index, the type, the name_id with
                            ' its GetNumExt text, and the raw cell x and y, not the spot point.
                            ' msg1 then adds the reason, for example " Battalion Not spotted".
                            msg = msg + _
                                  vbCrLf + "BatNr: " & tmnum & " SA-2 " & BattalionTable(tmnum).name_id & GetNumExt(BattalionTable(tmnum).name_id) & " X=" & BattalionTable(tmnum).x & " Y=" & _
                                  BattalionTable(tmnum).y & msg1
                        End If
                    End If

                    ' SA-3 takes the same steps as SA-2: spotting verdict, radar test, spot-point
                    ' position, then code, name, NameId and coordinates.
                    If chbSA3.Checked = True And PptName = "SA-3" Then
                        If locBattal = True Then
                            If SamRadarAlive(BattalionTable(tmnum).roster, CInt(BattalionTable(tmnum).entityType - 100)) = True Then
                                Array.Resize(tblAF_PPT, nmbOfPPT + 1)
                                tblAF_PPT(nmbOfPPT).FalconX = CSng(SpPointAcPos.x)
                                tblAF_PPT(nmbOfPPT).FalconY = CSng(SpPointAcPos.y)
                                tblAF_PPT(nmbOfPPT).FalconZ = CSng(SpPointAcPos.z)
                                tblAF_PPT(nmbOfPPT).FalconRNG = GetSAMRng(PptName)
                                tblAF_PPT(nmbOfPPT).Code = GetSAMCode(PptName)
                                tblAF_PPT(nmbOfPPT).Name = GetSAMName(tblAF_PPT(nmbOfPPT).Code)
                                tblAF_PPT(nmbOfPPT).NameId = BattalionTable(tmnum).name_id
                                Dim latLon As String = objC.FeetToCoordsBoth(tblAF_PPT(nmbOfPPT).FalconY, tblAF_PPT(nmbOfPPT).FalconX)
                                tblAF_PPT(nmbOfPPT).North = objC.GetNorthDeg(latLon)
                                tblAF_PPT(nmbOfPPT).East = objC.GetEastDeg(latLon)
                                nmbOfPPT += 1
                            End If
                        Else
                            msg = msg + _
                                  vbCrLf + "BatNr: " & tmnum & " SA-3 " & BattalionTable(tmnum).name_id & GetNumExt(BattalionTable(tmnum).name_id) & " X=" & BattalionTable(tmnum).x & " Y=" & _
                                  BattalionTable(tmnum).y & msg1
                        End If
                    End If

                    ' SA-4 follows the same steps again. The CampId line below is its only
                    ' difference.
                    If chbSA4.Checked = True And PptName = "SA-4" Then
                        If locBattal = True Then
                            If SamRadarAlive(BattalionTable(tmnum).roster, CInt(BattalionTable(tmnum).entityType - 100)) = True Then
                                Array.Resize(tblAF_PPT, nmbOfPPT + 1)
                                tblAF_PPT(nmbOfPPT).FalconX = CSng(SpPointAcPos.x)
                                tblAF_PPT(nmbOfPPT).FalconY = CSng(SpPointAcPos.y)
                                tblAF_PPT(nmbOfPPT).FalconZ = CSng(SpPointAcPos.z)
                                tblAF_PPT(nmbOfPPT).FalconRNG = GetSAMRng(PptName)

                                tblAF_PPT(nmbOfPPT).Code = GetSAMCode(PptName)
                                ' Of all the enemy entries, only SA-4 entries get CampId filled
                                ' in.
                                tblAF_PPT(nmbOfPPT).CampId = BattalionTable(tmnum).campId
                                tblAF_PPT(nmbOfPPT).Name = GetSAMName(tblAF_PPT(nmbOfPPT).Code)
                                tblAF_PPT(nmbOfPPT).NameId = BattalionTable(tmnum).name_id
                                Dim latLon As String = objC.FeetToCoordsBoth(tblAF_PPT(nmbOfPPT).FalconY, tblAF_PPT(nmbOfPPT).FalconX)
                                tblAF_PPT(nmbOfPPT).North = objC.GetNorthDeg(latLon)
                                tblAF_PPT(nmbOfPPT).East = objC.GetEastDeg(latLon)
                                nmbOfPPT += 1
                            End If
                        Else
                            msg = msg + _
                                  vbCrLf + "BatNr: " & tmnum & " SA-4 " & BattalionTable(tmnum).name_id & GetNumExt(BattalionTable(tmnum).name_id) & " X=" & BattalionTable(tmnum).x & " Y=" & _
                                  BattalionTable(tmnum).y & msg1
                        End If
                    End If

                    If chbSA5.Checked = True And PptName = "SA-5" Then
                        If locBattal = True Then
                            If SamRadarAlive(BattalionTable(tmnum).roster, CInt(BattalionTable(tmnum).entityType - 100)) = True Then
                                Array.Resize(tblAF_PPT, nmbOfPPT + 1)
                                ' This z is replaced three lines later by SpPointAcPos.z, so the
                                ' stored z is the spot-point value.
                                tblAF_PPT(nmbOfPPT).FalconZ = BattalionTable(tmnum).z
                                tblAF_PPT(nmbOfPPT).FalconX = CSng(SpPointAcPos.x)
                                tblAF_PPT(nmbOfPPT).FalconY = CSng(SpPointAcPos.y)
                                tblAF_PPT(nmbOfPPT).FalconZ = CSng(SpPointAcPos.z)
                                tblAF_PPT(nmbOfPPT).FalconRNG = GetSAMRng(PptName)
                                tblAF_PPT(nmbOfPPT).Code = GetSAMCode(PptName)
                                tblAF_PPT(nmbOfPPT).Name = GetSAMName(tblAF_PPT(nmbOfPPT).Code)
                                tblAF_PPT(nmbOfPPT).NameId = BattalionTable(tmnum).name_id
                                Dim latLon As String = objC.FeetToCoordsBoth(tblAF_PPT(nmbOfPPT).FalconY, tblAF_PPT(nmbOfPPT).FalconX)
                                tblAF_PPT(nmbOfPPT).North = objC.GetNorthDeg(latLon)
                                tblAF_PPT(nmbOfPPT).East = objC.GetEastDeg(latLon)
                                nmbOfPPT += 1
                            End If
                        Else
                            msg = msg + _
                                  vbCrLf + "BatNr: " & tmnum & " SA-5 " & BattalionTable(tmnum).name_id & GetNumExt(BattalionTable(tmnum).name_id) & " X=" & BattalionTable(tmnum).x & " Y=" & _
                                  BattalionTable(tmnum).y & msg1
                        End If
                    End If

                    ' SA-6 is placed at SpPointAcPos, like the other longer-range types.
                    If chbSA6.Checked = True And PptName = "SA-6" Then
                        If locBattal = True Then
                            If SamRadarAlive(BattalionTable(tmnum).roster, CInt(BattalionTable(tmnum).entityType - 100)) = True Then
                                Array.Resize(tblAF_PPT, nmbOfPPT + 1)
                                tblAF_PPT(nmbOfPPT).FalconZ = BattalionTable(tmnum).z
                                tblAF_PPT(nmbOfPPT).FalconX = CSng(SpPointAcPos.x)
                                tblAF_PPT(nmbOfPPT).FalconY = CSng(SpPointAcPos.y)
                                tblAF_PPT(nmbOfPPT).FalconZ = CSng(SpPointAcPos.z)
                                tblAF_PPT(nmbOfPPT).FalconRNG = GetSAMRng(PptName)
                                tblAF_PPT(nmbOfPPT).Code = GetSAMCode(PptName)
                                tblAF_PPT(nmbOfPPT).Name = GetSAMName(tblAF_PPT(nmbOfPPT).Code)
                                tblAF_PPT(nmbOfPPT).NameId = BattalionTable(tmnum).name_id                  ' 0.2d 20080606
                                Dim latLon As String = objC.FeetToCoordsBoth(tblAF_PPT(nmbOfPPT).FalconY, tblAF_PPT(nmbOfPPT).FalconX)     ' 0.2d 20080606
                                tblAF_PPT(nmbOfPPT).North = objC.GetNorthDeg(latLon)                        ' 0.2d 20080606
                                tblAF_PPT(nmbOfPPT).East = objC.GetEastDeg(latLon)                          ' 0.2d 20080606
                                nmbOfPPT += 1
                            End If
                        Else
                            ' This log line prints "Y= No JSTAR" in place of the y value and adds
                            ' no msg1, so it gives no reason text. Several of the lines below end
                            ' the same way.
                            msg = msg + _
                                  vbCrLf + "BatNr: " & tmnum & " SA-6 " & BattalionTable(tmnum).name_id & GetNumExt(BattalionTable(tmnum).name_id) & " X=" & BattalionTable(tmnum).x & " Y= No JSTAR"
                        End If
                    End If

                    ' Short-range mobile types (SA-8, SA-11, SA-13, SA-15, SA-17, SA-19) are
                    ' placed at the battalion's cell centre and z. Longer-range types use
                    ' SpPointAcPos, the objective spot point when one was found.
                    If chbSA8.Checked = True And PptName = "SA-8" Then
                        If locBattal = True Then
                            If SamRadarAlive(BattalionTable(tmnum).roster, CInt(BattalionTable(tmnum).entityType - 100)) = True Then
                                Array.Resize(tblAF_PPT, nmbOfPPT + 1)
                                ' For example, a battalion in cell (20, 35) is stored at 20.5 and
                                ' 35.5 times KM_TO_FT, whatever spot point was found.
                                tblAF_PPT(nmbOfPPT).FalconX = (CSng(BattalionTable(tmnum).x) + 0.5F) * KM_TO_FT
                                tblAF_PPT(nmbOfPPT).FalconY = (CSng(BattalionTable(tmnum).y) + 0.5F) * KM_TO_FT
                                tblAF_PPT(nmbOfPPT).FalconZ = BattalionTable(tmnum).z
                                tblAF_PPT(nmbOfPPT).FalconRNG = GetSAMRng(PptName)
                                tblAF_PPT(nmbOfPPT).Code = GetSAMCode(PptName)
                                tblAF_PPT(nmbOfPPT).Name = GetSAMName(tblAF_PPT(nmbOfPPT).Code)
                                tblAF_PPT(nmbOfPPT).NameId = BattalionTable(tmnum).name_id
                                Dim latLon As String = objC.FeetToCoordsBoth(tblAF_PPT(nmbOfPPT).FalconY, tblAF_PPT(nmbOfPPT).FalconX)
                                tblAF_PPT(nmbOfPPT).North = objC.GetNorthDeg(latLon)
                                tblAF_PPT(nmbOfPPT).East = objC.GetEastDeg(latLon)
                                nmbOfPPT += 1
                            End If
                        Else
                            msg = msg + _
                                  vbCrLf + "BatNr: " & tmnum & " SA-8 " & BattalionTable(tmnum).name_id & GetNumExt(BattalionTable(tmnum).name_id) & " X=" & BattalionTable(tmnum).x & " Y= No JSTAR"
                        End If
                    End If

                    If chbSA10.Checked = True And PptName = "SA-10" Then
                        If locBattal = True Then
                            If SamRadarAlive(BattalionTable(tmnum).roster, CInt(BattalionTable(tmnum).entityType - 100)) = True Then
                                Array.Resize(tblAF_PPT, nmbOfPPT + 1)
                                ' SA-10 is placed at SpPointAcPos. The battalion z written here is
                                ' replaced by the spot-point z below.
                                tblAF_PPT(nmbOfPPT).FalconZ = BattalionTable(tmnum).z
                                tblAF_PPT(nmbOfPPT).FalconX = CSng(SpPointAcPos.x)
                                tblAF_PPT(nmbOfPPT).FalconY = CSng(SpPointAcPos.y)
                                tblAF_PPT(nmbOfPPT).FalconZ = CSng(SpPointAcPos.z)
                                tblAF_PPT(nmbOfPPT).FalconRNG = GetSAMRng(PptName)
                                tblAF_PPT(nmbOfPPT).Code = GetSAMCode(PptName)
                                tblAF_PPT(nmbOfPPT).Name = GetSAMName(tblAF_PPT(nmbOfPPT).Code)
                                tblAF_PPT(nmbOfPPT).NameId = BattalionTable(tmnum).name_id
                                Dim latLon As String = objC.FeetToCoordsBoth(tblAF_PPT(nmbOfPPT).FalconY, tblAF_PPT(nmbOfPPT).FalconX)
                                tblAF_PPT(nmbOfPPT).North = objC.GetNorthDeg(latLon)
                                tblAF_PPT(nmbOfPPT).East = objC.GetEastDeg(latLon)
                                nmbOfPPT += 1
                            End If
                        Else
                            msg = msg + _
                                  vbCrLf + "BatNr: " & tmnum & " SA-10 " & BattalionTable(tmnum).name_id & GetNumExt(BattalionTable(tmnum).name_id) & " X=" & BattalionTable(tmnum).x & " Y= No JSTAR"
                        End If
                    End If

                    ' SA-11 is placed at the cell centre like SA-8. It is not among the names the
                    ' per-vehicle scan looks for, so only slot 0 can give it.
                    If chbSA11.Checked = True And PptName = "SA-11" Then
                        If locBattal = True Then
                            If SamRadarAlive(BattalionTable(tmnum).roster, CInt(BattalionTable(tmnum).entityType - 100)) = True Then
                                Array.Resize(tblAF_PPT, nmbOfPPT + 1)
                                tblAF_PPT(nmbOfPPT).FalconX = (CSng(BattalionTable(tmnum).x) + 0.5F) * KM_TO_FT
                                tblAF_PPT(nmbOfPPT).FalconY = (CSng(BattalionTable(tmnum).y) + 0.5F) * KM_TO_FT
                                tblAF_PPT(nmbOfPPT).FalconZ = BattalionTable(tmnum).z
                                tblAF_PPT(nmbOfPPT).FalconRNG = GetSAMRng(PptName)
                                tblAF_PPT(nmbOfPPT).Code = GetSAMCode(PptName)
                                tblAF_PPT(nmbOfPPT).Name = GetSAMName(tblAF_PPT(nmbOfPPT).Code)
                                tblAF_PPT(nmbOfPPT).NameId = BattalionTable(tmnum).name_id
                                Dim latLon As String = objC.FeetToCoordsBoth(tblAF_PPT(nmbOfPPT).FalconY, tblAF_PPT(nmbOfPPT).FalconX)
                                tblAF_PPT(nmbOfPPT).North = objC.GetNorthDeg(latLon)
                                tblAF_PPT(nmbOfPPT).East = objC.GetEastDeg(latLon)
                                nmbOfPPT += 1
                            End If
                        Else
                            msg = msg + _
                                  vbCrLf + "BatNr: " & tmnum & " SA-11 " & BattalionTable(tmnum).name_id & GetNumExt(BattalionTable(tmnum).name_id) & " X=" & BattalionTable(tmnum).x & " Y= No JSTAR"
                        End If
                    End If

                    If chbSA12.Checked = True And PptName = "SA-12" Then
                        If locBattal = True Then
                            If SamRadarAlive(BattalionTable(tmnum).roster, CInt(BattalionTable(tmnum).entityType - 100)) = True Then
                                Array.Resize(tblAF_PPT, nmbOfPPT + 1)
                                tblAF_PPT(nmbOfPPT).FalconZ = BattalionTable(tmnum).z
                                tblAF_PPT(nmbOfPPT).FalconX = CSng(SpPointAcPos.x)
                                tblAF_PPT(nmbOfPPT).FalconY = CSng(SpPointAcPos.y)
                                tblAF_PPT(nmbOfPPT).FalconZ = CSng(SpPointAcPos.z)
                                tblAF_PPT(nmbOfPPT).FalconRNG = GetSAMRng(PptName)
                                tblAF_PPT(nmbOfPPT).Code = GetSAMCode(PptName)
                                tblAF_PPT(nmbOfPPT).Name = GetSAMName(tblAF_PPT(nmbOfPPT).Code)
                                tblAF_PPT(nmbOfPPT).NameId = BattalionTable(tmnum).name_id
                                Dim latLon As String = objC.FeetToCoordsBoth(tblAF_PPT(nmbOfPPT).FalconY, tblAF_PPT(nmbOfPPT).FalconX)
                                tblAF_PPT(nmbOfPPT).North = objC.GetNorthDeg(latLon)
                                tblAF_PPT(nmbOfPPT).East = objC.GetEastDeg(latLon)
                                nmbOfPPT += 1
                            End If
                        Else
                            ' This line and the Patriot line start with the type name, without the
                            ' "BatNr:" prefix and battalion index that the other lines carry.
                            msg = msg + _
                                  vbCrLf + "SA-12 " & BattalionTable(tmnum).name_id & GetNumExt(BattalionTable(tmnum).name_id) & " X=" & BattalionTable(tmnum).x & " Y= No JSTAR"
                        End If
                    End If


                    ' SA-13 can come from slot 0 or from the per-vehicle scan. That scan runs
                    ' whenever the SA-13 box or another box of its group is checked.
                    If chbSA13.Checked = True And PptName = "SA-13" Then
                        If locBattal = True Then
                            If SamRadarAlive(BattalionTable(tmnum).roster, CInt(BattalionTable(tmnum).entityType - 100)) = True Then ' optimized
                                Array.Resize(tblAF_PPT, nmbOfPPT + 1)
                                tblAF_PPT(nmbOfPPT).FalconX = (CSng(BattalionTable(tmnum).x) + 0.5F) * KM_TO_FT
                                tblAF_PPT(nmbOfPPT).FalconY = (CSng(BattalionTable(tmnum).y) + 0.5F) * KM_TO_FT
                                tblAF_PPT(nmbOfPPT).FalconZ = BattalionTable(tmnum).z
                                tblAF_PPT(nmbOfPPT).FalconRNG = GetSAMRng(PptName)
                                tblAF_PPT(nmbOfPPT).Code = GetSAMCode(PptName)
                                tblAF_PPT(nmbOfPPT).Name = GetSAMName(tblAF_PPT(nmbOfPPT).Code)
                                tblAF_PPT(nmbOfPPT).NameId = BattalionTable(tmnum).name_id
                                Dim latLon As String = objC.FeetToCoordsBoth(tblAF_PPT(nmbOfPPT).FalconY, tblAF_PPT(nmbOfPPT).FalconX)
                                tblAF_PPT(nmbOfPPT).North = objC.GetNorthDeg(latLon)
                                tblAF_PPT(nmbOfPPT).East = objC.GetEastDeg(latLon)
                                nmbOfPPT += 1
                            End If
                        Else
                            msg = msg + _
                                  vbCrLf + "BatNr: " & tmnum & " SA-13 " & BattalionTable(tmnum).name_id & GetNumExt(BattalionTable(tmnum).name_id) & " X=" & BattalionTable(tmnum).x & " Y= No JSTAR"
                        End If
                    End If

                    If chbSA15.Checked = True And PptName = "SA-15" Then
                        If locBattal = True Then
                            If SamRadarAlive(BattalionTable(tmnum).roster, CInt(BattalionTable(tmnum).entityType - 100)) = True Then
                                Array.Resize(tblAF_PPT, nmbOfPPT + 1)
                                tblAF_PPT(nmbOfPPT).FalconX = (CSng(BattalionTable(tmnum).x) + 0.5F) * KM_TO_FT
                                tblAF_PPT(nmbOfPPT).FalconY = (CSng(BattalionTable(tmnum).y) + 0.5F) * KM_TO_FT
                                tblAF_PPT(nmbOfPPT).FalconZ = BattalionTable(tmnum).z
                                tblAF_PPT(nmbOfPPT).FalconRNG = GetSAMRng(PptName)
                                tblAF_PPT(nmbOfPPT).Code = GetSAMCode(PptName)
                                tblAF_PPT(nmbOfPPT).Name = GetSAMName(tblAF_PPT(nmbOfPPT).Code)
                                tblAF_PPT(nmbOfPPT).NameId = BattalionTable(tmnum).name_id
                                Dim latLon As String = objC.FeetToCoordsBoth(tblAF_PPT(nmbOfPPT).FalconY, tblAF_PPT(nmbOfPPT).FalconX)
                                tblAF_PPT(nmbOfPPT).North = objC.GetNorthDeg(latLon)
                                tblAF_PPT(nmbOfPPT).East = objC.GetEastDeg(latLon)
                                nmbOfPPT += 1
                            End If
                        Else
                            msg = msg + _
                                  vbCrLf + "BatNr: " & tmnum & " SA-15 " & BattalionTable(tmnum).name_id & GetNumExt(BattalionTable(tmnum).name_id) & " X=" & BattalionTable(tmnum).x & " Y= No JSTAR"
                        End If
                    End If

                    If chbSA17.Checked = True And PptName = "SA-17" Then
                        If locBattal = True Then
                            If SamRadarAlive(BattalionTable(tmnum).roster, CInt(BattalionTable(tmnum).entityType - 100)) = True Then
                                Array.Resize(tblAF_PPT, nmbOfPPT + 1)
                                tblAF_PPT(nmbOfPPT).FalconX = (CSng(BattalionTable(tmnum).x) + 0.5F) * KM_TO_FT
                                tblAF_PPT(nmbOfPPT).FalconY = (CSng(BattalionTable(tmnum).y) + 0.5F) * KM_TO_FT
                                tblAF_PPT(nmbOfPPT).FalconZ = BattalionTable(tmnum).z
                                tblAF_PPT(nmbOfPPT).FalconRNG = GetSAMRng(PptName)
                                tblAF_PPT(nmbOfPPT).Code = GetSAMCode(PptName)
                                tblAF_PPT(nmbOfPPT).Name = GetSAMName(tblAF_PPT(nmbOfPPT).Code)
                                tblAF_PPT(nmbOfPPT).NameId = BattalionTable(tmnum).name_id
                                Dim latLon As String = objC.FeetToCoordsBoth(tblAF_PPT(nmbOfPPT).FalconY, tblAF_PPT(nmbOfPPT).FalconX)
                                tblAF_PPT(nmbOfPPT).North = objC.GetNorthDeg(latLon)
                                tblAF_PPT(nmbOfPPT).East = objC.GetEastDeg(latLon)
                                nmbOfPPT += 1
                            End If
                        Else
                            msg = msg + _
                                  vbCrLf + "BatNr: " & tmnum & " SA-17 " & BattalionTable(tmnum).name_id & GetNumExt(BattalionTable(tmnum).name_id) & " X=" & BattalionTable(tmnum).x & " Y= No JSTAR"
                        End If
                    End If

                    ' On the enemy side, both the 2S6 and SA-19 names are filed under the SA-19
                    ' box.
                    If chbSA19.Checked = True And (PptName = "2S6" Or PptName = "SA-19") Then
                        If locBattal = True Then
                            If SamRadarAlive(BattalionTable(tmnum).roster, CInt(BattalionTable(tmnum).entityType - 100)) = True Then
                                Array.Resize(tblAF_PPT, nmbOfPPT + 1)
                                tblAF_PPT(nmbOfPPT).FalconX = (CSng(BattalionTable(tmnum).x) + 0.5F) * KM_TO_FT
                                tblAF_PPT(nmbOfPPT).FalconY = (CSng(BattalionTable(tmnum).y) + 0.5F) * KM_TO_FT
                                tblAF_PPT(nmbOfPPT).FalconZ = BattalionTable(tmnum).z
                                tblAF_PPT(nmbOfPPT).FalconRNG = GetSAMRng(PptName)
                                ' Range and code come from PptName, so 2S6 and SA-19 battalions
                                ' can get different codes while sharing this branch and box.
                                tblAF_PPT(nmbOfPPT).Code = GetSAMCode(PptName)
                                tblAF_PPT(nmbOfPPT).Name = GetSAMName(tblAF_PPT(nmbOfPPT).Code)
                                tblAF_PPT(nmbOfPPT).NameId = BattalionTable(tmnum).name_id
                                Dim latLon As String = objC.FeetToCoordsBoth(tblAF_PPT(nmbOfPPT).FalconY, tblAF_PPT(nmbOfPPT).FalconX)
                                tblAF_PPT(nmbOfPPT).North = objC.GetNorthDeg(latLon)
                                tblAF_PPT(nmbOfPPT).East = objC.GetEastDeg(latLon)
                                nmbOfPPT += 1
                            End If
                        Else
                            msg = msg + _
                                  vbCrLf + "BatNr: " & tmnum & " SA-19 " & BattalionTable(tmnum).name_id & GetNumExt(BattalionTable(tmnum).name_id) & " X=" & BattalionTable(tmnum).x & " Y= No JSTAR"
                        End If
                    End If

                    ' Skyguard is placed at SpPointAcPos. Like SA-2, its log line carries the y
                    ' value and msg1.
                    If chbSkyGuard.Checked = True And PptName = "Skyguard" Then
                        If locBattal = True Then
                            If SamRadarAlive(BattalionTable(tmnum).roster, CInt(BattalionTable(tmnum).entityType - 100)) = True Then
                                Array.Resize(tblAF_PPT, nmbOfPPT + 1)
                                tblAF_PPT(nmbOfPPT).FalconZ = BattalionTable(tmnum).z
                                tblAF_PPT(nmbOfPPT).FalconX = CSng(SpPointAcPos.x)
                                tblAF_PPT(nmbOfPPT).FalconY = CSng(SpPointAcPos.y)
                                tblAF_PPT(nmbOfPPT).FalconZ = CSng(SpPointAcPos.z)
                                tblAF_PPT(nmbOfPPT).FalconRNG = GetSAMRng(PptName)
                                tblAF_PPT(nmbOfPPT).Code = GetSAMCode(PptName)
                                tblAF_PPT(nmbOfPPT).Name = GetSAMName(tblAF_PPT(nmbOfPPT).Code)
                                tblAF_PPT(nmbOfPPT).NameId = BattalionTable(tmnum).name_id
                                Dim latLon As String = objC.FeetToCoordsBoth(tblAF_PPT(nmbOfPPT).FalconY, tblAF_PPT(nmbOfPPT).FalconX)
                                tblAF_PPT(nmbOfPPT).North = objC.GetNorthDeg(latLon)
                                tblAF_PPT(nmbOfPPT).East = objC.GetEastDeg(latLon)
                                nmbOfPPT += 1
                            End If
                        Else
                            msg = msg + _
                                  vbCrLf + "BatNr: " & tmnum & " Skyguard " & BattalionTable(tmnum).name_id & GetNumExt(BattalionTable(tmnum).name_id) & " X=" & BattalionTable(tmnum).x & " Y=" & _
                                  BattalionTable(tmnum).y & msg1
                        End If
                    End If

                    ' Nike is placed at SpPointAcPos with the usual radar test, and its log line
                    ' carries msg1.
                    If chbNike.Checked = True And PptName = "Nike " Then
                        If locBattal = True Then
                            If SamRadarAlive(BattalionTable(tmnum).roster, CInt(BattalionTable(tmnum).entityType - 100)) = True Then
                                Array.Resize(tblAF_PPT, nmbOfPPT + 1)
                                tblAF_PPT(nmbOfPPT).FalconZ = BattalionTable(tmnum).z
                                tblAF_PPT(nmbOfPPT).FalconX = CSng(SpPointAcPos.x)
                                tblAF_PPT(nmbOfPPT).FalconY = CSng(SpPointAcPos.y)
                                tblAF_PPT(nmbOfPPT).FalconZ = CSng(SpPointAcPos.z)
                                tblAF_PPT(nmbOfPPT).FalconRNG = GetSAMRng(PptName)
                                tblAF_PPT(nmbOfPPT).Code = GetSAMCode(PptName)
                                tblAF_PPT(nmbOfPPT).Name = GetSAMName(tblAF_PPT(nmbOfPPT).Code)
                                tblAF_PPT(nmbOfPPT).NameId = BattalionTable(tmnum).name_id
                                Dim latLon As String = objC.FeetToCoordsBoth(tblAF_PPT(nmbOfPPT).FalconY, tblAF_PPT(nmbOfPPT).FalconX)
                                tblAF_PPT(nmbOfPPT).North = objC.GetNorthDeg(latLon)
                                tblAF_PPT(nmbOfPPT).East = objC.GetEastDeg(latLon)
                                nmbOfPPT += 1
                            End If
                        Else
                            msg = msg + _
                                  vbCrLf + "BatNr: " & tmnum & " Nike " & BattalionTable(tmnum).name_id & GetNumExt(BattalionTable(tmnum).name_id) & " X=" & BattalionTable(tmnum).x & " Y=" & _
                                  BattalionTable(tmnum).y & msg1
                        End If
                    End If

                    If chbHawk.Checked = True And PptName = "Hawk " Then
                        If locBattal = True Then
                            If SamRadarAlive(BattalionTable(tmnum).roster, CInt(BattalionTable(tmnum).entityType - 100)) = True Then
                                Array.Resize(tblAF_PPT, nmbOfPPT + 1)
                                tblAF_PPT(nmbOfPPT).FalconX = CSng(SpPointAcPos.x)
                                tblAF_PPT(nmbOfPPT).FalconY = CSng(SpPointAcPos.y)
                                tblAF_PPT(nmbOfPPT).FalconZ = CSng(SpPointAcPos.z)
                                ' Try to get Hawk Range- 0 = not Found
                                tblAF_PPT(nmbOfPPT).FalconRNG = GetSAMRng("Hawk")
                                ' When no Hawk range is found (0), the I-Hawk range is tried
                                ' instead.
                                If tblAF_PPT(nmbOfPPT).FalconRNG = 0 Then tblAF_PPT(nmbOfPPT).FalconRNG = GetSAMRng("I-Hawk")
                                tblAF_PPT(nmbOfPPT).Code = GetSAMCode("Hawk")
                                ' When no Hawk code is found (empty), the I-Hawk code is tried
                                ' instead.
                                If tblAF_PPT(nmbOfPPT).Code = "" Then tblAF_PPT(nmbOfPPT).Code = GetSAMCode("I-Hawk")
                                ' Name follows whichever code was found, Hawk or I-Hawk, so it
                                ' matches the fallback taken above.
                                tblAF_PPT(nmbOfPPT).Name = GetSAMName(tblAF_PPT(nmbOfPPT).Code)
                                tblAF_PPT(nmbOfPPT).NameId = BattalionTable(tmnum).name_id
                                Dim latLon As String = objC.FeetToCoordsBoth(tblAF_PPT(nmbOfPPT).FalconY, tblAF_PPT(nmbOfPPT).FalconX)
                                tblAF_PPT(nmbOfPPT).North = objC.GetNorthDeg(latLon)
                                tblAF_PPT(nmbOfPPT).East = objC.GetEastDeg(latLon)
                                nmbOfPPT += 1
                            End If
                        Else
                            msg = msg + _
                                  vbCrLf + "BatNr: " & tmnum & " Hawk " & BattalionTable(tmnum).name_id & GetNumExt(BattalionTable(tmnum).name_id) & " X=" & BattalionTable(tmnum).x & " Y=" & _
                                  BattalionTable(tmnum).y & msg1
                        End If
                    End If

                    ' Patriot takes the same steps as the other longer-range types and uses the
                    ' spot-point position.
                    If chbPatriot.Checked = True And PptName = "Patriot" Then
                        If locBattal = True Then
                            If SamRadarAlive(BattalionTable(tmnum).roster, CInt(BattalionTable(tmnum).entityType - 100)) = True Then
                                Array.Resize(tblAF_PPT, nmbOfPPT + 1)
                                tblAF_PPT(nmbOfPPT).FalconZ = BattalionTable(tmnum).z
                                tblAF_PPT(nmbOfPPT).FalconX = CSng(SpPointAcPos.x)
                                tblAF_PPT(nmbOfPPT).FalconY = CSng(SpPointAcPos.y)
                                tblAF_PPT(nmbOfPPT).FalconZ = CSng(SpPointAcPos.z)
                                tblAF_PPT(nmbOfPPT).FalconRNG = GetSAMRng(PptName)
                                tblAF_PPT(nmbOfPPT).Code = GetSAMCode(PptName)
                                tblAF_PPT(nmbOfPPT).Name = GetSAMName(tblAF_PPT(nmbOfPPT).Code)
                                tblAF_PPT(nmbOfPPT).NameId = BattalionTable(tmnum).name_id
                                Dim latLon As String = objC.FeetToCoordsBoth(tblAF_PPT(nmbOfPPT).FalconY, tblAF_PPT(nmbOfPPT).FalconX)
                                tblAF_PPT(nmbOfPPT).North = objC.GetNorthDeg(latLon)
                                tblAF_PPT(nmbOfPPT).East = objC.GetEastDeg(latLon)
                                nmbOfPPT += 1
                            End If
                        Else
                            msg = msg + _
                                  vbCrLf + "Patriot " & BattalionTable(tmnum).name_id & GetNumExt(BattalionTable(tmnum).name_id) & " X=" & BattalionTable(tmnum).x & " Y= No JSTAR"
                        End If
                    End If

                Else                                                                            ' Own SAMS
                    ' Own-side sites need only a checked box and a live radar. Spotting, JSTAR
                    ' coverage, movement and the inactive flag are not checked, and nothing is
                    ' written to the msg log.
                    If chbSA2.Checked = True And PptName = "SA-2" Then
                        ' On the own side, the radar test is the only per-battalion condition.
                        ' PptName and the box pick the branch, as on the enemy side.
                        If SamRadarAlive(BattalionTable(tmnum).roster, CInt(BattalionTable(tmnum).entityType - 100)) = True Then
                            ' tblSamOwnSide grows by one for each accepted site, so its entries
                            ' follow BattalionTable order.
                            Array.Resize(tblSamOwnSide, nmbOfSamOwnSide + 1)
                            tblSamOwnSide(nmbOfSamOwnSide).FalconX = CSng(SpPointAcPos.x)
                            tblSamOwnSide(nmbOfSamOwnSide).FalconY = CSng(SpPointAcPos.y)
                            tblSamOwnSide(nmbOfSamOwnSide).FalconZ = CSng(SpPointAcPos.z)
                            tblSamOwnSide(nmbOfSamOwnSide).FalconRNG = GetSAMRng(PptName)
                            tblSamOwnSide(nmbOfSamOwnSide).Code = GetSAMCode(PptName)
                            tblSamOwnSide(nmbOfSamOwnSide).Name = GetSAMName(tblSamOwnSide(nmbOfSamOwnSide).Code)
                            tblSamOwnSide(nmbOfSamOwnSide).NameId = BattalionTable(tmnum).name_id
                            Dim latLon As String = objC.FeetToCoordsBoth(tblSamOwnSide(nmbOfSamOwnSide).FalconY, tblSamOwnSide(nmbOfSamOwnSide).FalconX)
                            tblSamOwnSide(nmbOfSamOwnSide).North = objC.GetNorthDeg(latLon)
                            tblSamOwnSide(nmbOfSamOwnSide).East = objC.GetEastDeg(latLon)
                            nmbOfSamOwnSide += 1
                        End If
                    End If

                    If chbSA3.Checked = True And PptName = "SA-3" Then
                        If SamRadarAlive(BattalionTable(tmnum).roster, CInt(BattalionTable(tmnum).entityType - 100)) = True Then
                            Array.Resize(tblSamOwnSide, nmbOfSamOwnSide + 1)
                            ' As on the enemy side, this battalion z is replaced by SpPointAcPos.z
                            ' three lines below.
                            tblSamOwnSide(nmbOfSamOwnSide).FalconZ = BattalionTable(tmnum).z
                            tblSamOwnSide(nmbOfSamOwnSide).FalconX = CSng(SpPointAcPos.x)
                            tblSamOwnSide(nmbOfSamOwnSide).FalconY = CSng(SpPointAcPos.y)
                            tblSamOwnSide(nmbOfSamOwnSide).FalconZ = CSng(SpPointAcPos.z)
                            tblSamOwnSide(nmbOfSamOwnSide).FalconRNG = GetSAMRng(PptName)
                            tblSamOwnSide(nmbOfSamOwnSide).Code = GetSAMCode(PptName)
                            tblSamOwnSide(nmbOfSamOwnSide).Name = GetSAMName(tblSamOwnSide(nmbOfSamOwnSide).Code)
                            tblSamOwnSide(nmbOfSamOwnSide).NameId = BattalionTable(tmnum).name_id
                            Dim latLon As String = objC.FeetToCoordsBoth(tblSamOwnSide(nmbOfSamOwnSide).FalconY, tblSamOwnSide(nmbOfSamOwnSide).FalconX)
                            tblSamOwnSide(nmbOfSamOwnSide).North = objC.GetNorthDeg(latLon)
                            tblSamOwnSide(nmbOfSamOwnSide).East = objC.GetEastDeg(latLon)
                            nmbOfSamOwnSide += 1
                        End If
                    End If

                    If chbSA4.Checked = True And PptName = "SA-4" Then
                        If SamRadarAlive(BattalionTable(tmnum).roster, CInt(BattalionTable(tmnum).entityType - 100)) = True Then
                            Array.Resize(tblSamOwnSide, nmbOfSamOwnSide + 1)
                            tblSamOwnSide(nmbOfSamOwnSide).FalconX = CSng(SpPointAcPos.x)
                            tblSamOwnSide(nmbOfSamOwnSide).FalconY = CSng(SpPointAcPos.y)
                            tblSamOwnSide(nmbOfSamOwnSide).FalconZ = CSng(SpPointAcPos.z)
                            tblSamOwnSide(nmbOfSamOwnSide).FalconRNG = GetSAMRng(PptName)
                            tblSamOwnSide(nmbOfSamOwnSide).Code = GetSAMCode(PptName)
                            tblSamOwnSide(nmbOfSamOwnSide).Name = GetSAMName(tblSamOwnSide(nmbOfSamOwnSide).Code)
                            tblSamOwnSide(nmbOfSamOwnSide).NameId = BattalionTable(tmnum).name_id
                            Dim latLon As String = objC.FeetToCoordsBoth(tblSamOwnSide(nmbOfSamOwnSide).FalconY, tblSamOwnSide(nmbOfSamOwnSide).FalconX)
                            tblSamOwnSide(nmbOfSamOwnSide).North = objC.GetNorthDeg(latLon)
                            tblSamOwnSide(nmbOfSamOwnSide).East = objC.GetEastDeg(latLon)
                            nmbOfSamOwnSide += 1
                        End If
                    End If

                    If chbSA5.Checked = True And PptName = "SA-5" Then
                        If SamRadarAlive(BattalionTable(tmnum).roster, CInt(BattalionTable(tmnum).entityType - 100)) = True Then
                            Array.Resize(tblSamOwnSide, nmbOfSamOwnSide + 1)
                            tblSamOwnSide(nmbOfSamOwnSide).FalconX = CSng(SpPointAcPos.x)
                            tblSamOwnSide(nmbOfSamOwnSide).FalconY = CSng(SpPointAcPos.y)
                            tblSamOwnSide(nmbOfSamOwnSide).FalconZ = CSng(SpPointAcPos.z)
                            tblSamOwnSide(nmbOfSamOwnSide).FalconRNG = GetSAMRng(PptName)
                            tblSamOwnSide(nmbOfSamOwnSide).Code = GetSAMCode(PptName)
                            tblSamOwnSide(nmbOfSamOwnSide).Name = GetSAMName(tblSamOwnSide(nmbOfSamOwnSide).Code)
                            tblSamOwnSide(nmbOfSamOwnSide).NameId = BattalionTable(tmnum).name_id
                            Dim latLon As String = objC.FeetToCoordsBoth(tblSamOwnSide(nmbOfSamOwnSide).FalconY, tblSamOwnSide(nmbOfSamOwnSide).FalconX)
                            tblSamOwnSide(nmbOfSamOwnSide).North = objC.GetNorthDeg(latLon)
                            tblSamOwnSide(nmbOfSamOwnSide).East = objC.GetEastDeg(latLon)
                            nmbOfSamOwnSide += 1
                        End If
                    End If

                    If chbSA6.Checked = True And PptName = "SA-6" Then
                        If SamRadarAlive(BattalionTable(tmnum).roster, CInt(BattalionTable(tmnum).entityType - 100)) = True Then
                            Array.Resize(tblSamOwnSide, nmbOfSamOwnSide + 1)
                            tblSamOwnSide(nmbOfSamOwnSide).FalconX = CSng(SpPointAcPos.x)
                            tblSamOwnSide(nmbOfSamOwnSide).FalconY = CSng(SpPointAcPos.y)
                            tblSamOwnSide(nmbOfSamOwnSide).FalconZ = CSng(SpPointAcPos.z)
                            tblSamOwnSide(nmbOfSamOwnSide).FalconRNG = GetSAMRng(PptName)
                            tblSamOwnSide(nmbOfSamOwnSide).Code = GetSAMCode(PptName)
                            tblSamOwnSide(nmbOfSamOwnSide).Name = GetSAMName(tblSamOwnSide(nmbOfSamOwnSide).Code)
                            tblSamOwnSide(nmbOfSamOwnSide).NameId = BattalionTable(tmnum).name_id
                            Dim latLon As String = objC.FeetToCoordsBoth(tblSamOwnSide(nmbOfSamOwnSide).FalconY, tblSamOwnSide(nmbOfSamOwnSide).FalconX)
                            tblSamOwnSide(nmbOfSamOwnSide).North = objC.GetNorthDeg(latLon)
                            tblSamOwnSide(nmbOfSamOwnSide).East = objC.GetEastDeg(latLon)
                            nmbOfSamOwnSide += 1
                        End If
                    End If
                    ' Own-side SA-8 is placed at the cell centre with the battalion's z, the same
                    ' rule as on the enemy side.
                    If chbSA8.Checked = True And PptName = "SA-8" Then
                        If SamRadarAlive(BattalionTable(tmnum).roster, CInt(BattalionTable(tmnum).entityType - 100)) = True Then
                            Array.Resize(tblSamOwnSide, nmbOfSamOwnSide + 1)
                            tblSamOwnSide(nmbOfSamOwnSide).FalconX = (CSng(BattalionTable(tmnum).x) + 0.5F) * KM_TO_FT
                            tblSamOwnSide(nmbOfSamOwnSide).FalconY = (CSng(BattalionTable(tmnum).y) + 0.5F) * KM_TO_FT
                            tblSamOwnSide(nmbOfSamOwnSide).FalconZ = BattalionTable(tmnum).z
                            tblSamOwnSide(nmbOfSamOwnSide).FalconRNG = GetSAMRng(PptName)
                            tblSamOwnSide(nmbOfSamOwnSide).Code = GetSAMCode(PptName)
                            tblSamOwnSide(nmbOfSamOwnSide).Name = GetSAMName(tblSamOwnSide(nmbOfSamOwnSide).Code)
                            tblSamOwnSide(nmbOfSamOwnSide).NameId = BattalionTable(tmnum).name_id
                            Dim latLon As String = objC.FeetToCoordsBoth(tblSamOwnSide(nmbOfSamOwnSide).FalconY, tblSamOwnSide(nmbOfSamOwnSide).FalconX)
                            tblSamOwnSide(nmbOfSamOwnSide).North = objC.GetNorthDeg(latLon)
                            tblSamOwnSide(nmbOfSamOwnSide).East = objC.GetEastDeg(latLon)
                            nmbOfSamOwnSide += 1
                        End If
                    End If
                    If chbSA10.Checked = True And PptName = "SA-10" Then
                        If SamRadarAlive(BattalionTable(tmnum).roster, CInt(BattalionTable(tmnum).entityType - 100)) = True Then
                            Array.Resize(tblSamOwnSide, nmbOfSamOwnSide + 1)
                            tblSamOwnSide(nmbOfSamOwnSide).FalconZ = BattalionTable(tmnum).z
                            tblSamOwnSide(nmbOfSamOwnSide).FalconX = CSng(SpPointAcPos.x)
                            tblSamOwnSide(nmbOfSamOwnSide).FalconY = CSng(SpPointAcPos.y)
                            tblSamOwnSide(nmbOfSamOwnSide).FalconZ = CSng(SpPointAcPos.z)
                            tblSamOwnSide(nmbOfSamOwnSide).FalconRNG = GetSAMRng(PptName)
                            tblSamOwnSide(nmbOfSamOwnSide).Code = GetSAMCode(PptName)
                            tblSamOwnSide(nmbOfSamOwnSide).Name = GetSAMName(tblSamOwnSide(nmbOfSamOwnSide).Code)
                            tblSamOwnSide(nmbOfSamOwnSide).NameId = BattalionTable(tmnum).name_id
                            Dim latLon As String = objC.FeetToCoordsBoth(tblSamOwnSide(nmbOfSamOwnSide).FalconY, tblSamOwnSide(nmbOfSamOwnSide).FalconX)
                            tblSamOwnSide(nmbOfSamOwnSide).North = objC.GetNorthDeg(latLon)
                            tblSamOwnSide(nmbOfSamOwnSide).East = objC.GetEastDeg(latLon)
                            nmbOfSamOwnSide += 1
                        End If
                    End If

                    ' Own-side SA-11 also uses the cell centre and the battalion's z.
                    If chbSA11.Checked = True And PptName = "SA-11" Then
                        If SamRadarAlive(BattalionTable(tmnum).roster, CInt(BattalionTable(tmnum).entityType - 100)) = True Then
                            Array.Resize(tblSamOwnSide, nmbOfSamOwnSide + 1)
                            tblSamOwnSide(nmbOfSamOwnSide).FalconX = (CSng(BattalionTable(tmnum).x) + 0.5F) * KM_TO_FT
                            tblSamOwnSide(nmbOfSamOwnSide).FalconY = (CSng(BattalionTable(tmnum).y) + 0.5F) * KM_TO_FT
                            tblSamOwnSide(nmbOfSamOwnSide).FalconZ = BattalionTable(tmnum).z
                            tblSamOwnSide(nmbOfSamOwnSide).FalconRNG = GetSAMRng(PptName)
                            tblSamOwnSide(nmbOfSamOwnSide).Code = GetSAMCode(PptName)
                            tblSamOwnSide(nmbOfSamOwnSide).Name = GetSAMName(tblSamOwnSide(nmbOfSamOwnSide).Code)
                            tblSamOwnSide(nmbOfSamOwnSide).NameId = BattalionTable(tmnum).name_id
                            Dim latLon As String = objC.FeetToCoordsBoth(tblSamOwnSide(nmbOfSamOwnSide).FalconY, tblSamOwnSide(nmbOfSamOwnSide).FalconX)
                            tblSamOwnSide(nmbOfSamOwnSide).North = objC.GetNorthDeg(latLon)
                            tblSamOwnSide(nmbOfSamOwnSide).East = objC.GetEastDeg(latLon)
                            nmbOfSamOwnSide += 1
                        End If
                    End If

                    If chbSA12.Checked = True And PptName = "SA-12" Then
                        If SamRadarAlive(BattalionTable(tmnum).roster, CInt(BattalionTable(tmnum).entityType - 100)) = True Then
                            Array.Resize(tblSamOwnSide, nmbOfSamOwnSide + 1)
                            tblSamOwnSide(nmbOfSamOwnSide).FalconX = CSng(SpPointAcPos.x)
                            tblSamOwnSide(nmbOfSamOwnSide).FalconY = CSng(SpPointAcPos.y)
                            tblSamOwnSide(nmbOfSamOwnSide).FalconZ = CSng(SpPointAcPos.z)
                            tblSamOwnSide(nmbOfSamOwnSide).FalconRNG = GetSAMRng(PptName)
                            tblSamOwnSide(nmbOfSamOwnSide).Code = GetSAMCode(PptName)
                            tblSamOwnSide(nmbOfSamOwnSide).Name = GetSAMName(tblSamOwnSide(nmbOfSamOwnSide).Code)
                            tblSamOwnSide(nmbOfSamOwnSide).NameId = BattalionTable(tmnum).name_id
                            Dim latLon As String = objC.FeetToCoordsBoth(tblSamOwnSide(nmbOfSamOwnSide).FalconY, tblSamOwnSide(nmbOfSamOwnSide).FalconX)
                            tblSamOwnSide(nmbOfSamOwnSide).North = objC.GetNorthDeg(latLon)
                            tblSamOwnSide(nmbOfSamOwnSide).East = objC.GetEastDeg(latLon)
                            nmbOfSamOwnSide += 1
                        End If
                    End If

                    If chbSA13.Checked = True And PptName = "SA-13" Then
                        If SamRadarAlive(BattalionTable(tmnum).roster, CInt(BattalionTable(tmnum).entityType - 100)) = True Then ' optimized
                            Array.Resize(tblSamOwnSide, nmbOfSamOwnSide + 1)
                            tblSamOwnSide(nmbOfSamOwnSide).FalconX = (CSng(BattalionTable(tmnum).x) + 0.5F) * KM_TO_FT
                            tblSamOwnSide(nmbOfSamOwnSide).FalconY = (CSng(BattalionTable(tmnum).y) + 0.5F) * KM_TO_FT
                            tblSamOwnSide(nmbOfSamOwnSide).FalconZ = BattalionTable(tmnum).z
                            tblSamOwnSide(nmbOfSamOwnSide).FalconRNG = GetSAMRng(PptName)
                            tblSamOwnSide(nmbOfSamOwnSide).Code = GetSAMCode(PptName)
                            tblSamOwnSide(nmbOfSamOwnSide).Name = GetSAMName(tblSamOwnSide(nmbOfSamOwnSide).Code)
                            tblSamOwnSide(nmbOfSamOwnSide).NameId = BattalionTable(tmnum).name_id
                            Dim latLon As String = objC.FeetToCoordsBoth(tblSamOwnSide(nmbOfSamOwnSide).FalconY, tblSamOwnSide(nmbOfSamOwnSide).FalconX)
                            tblSamOwnSide(nmbOfSamOwnSide).North = objC.GetNorthDeg(latLon)
                            tblSamOwnSide(nmbOfSamOwnSide).East = objC.GetEastDeg(latLon)
                            nmbOfSamOwnSide += 1
                        End If
                    End If

                    If chbSA15.Checked = True And PptName = "SA-15" Then
                        If SamRadarAlive(BattalionTable(tmnum).roster, CInt(BattalionTable(tmnum).entityType - 100)) = True Then
                            Array.Resize(tblSamOwnSide, nmbOfSamOwnSide + 1)
                            tblSamOwnSide(nmbOfSamOwnSide).FalconX = (CSng(BattalionTable(tmnum).x) + 0.5F) * KM_TO_FT
                            tblSamOwnSide(nmbOfSamOwnSide).FalconY = (CSng(BattalionTable(tmnum).y) + 0.5F) * KM_TO_FT
                            tblSamOwnSide(nmbOfSamOwnSide).FalconZ = BattalionTable(tmnum).z
                            tblSamOwnSide(nmbOfSamOwnSide).FalconRNG = GetSAMRng(PptName)
                            tblSamOwnSide(nmbOfSamOwnSide).Code = GetSAMCode(PptName)
                            tblSamOwnSide(nmbOfSamOwnSide).Name = GetSAMName(tblSamOwnSide(nmbOfSamOwnSide).Code)
                            tblSamOwnSide(nmbOfSamOwnSide).NameId = BattalionTable(tmnum).name_id
                            Dim latLon As String = objC.FeetToCoordsBoth(tblSamOwnSide(nmbOfSamOwnSide).FalconY, tblSamOwnSide(nmbOfSamOwnSide).FalconX)
                            tblSamOwnSide(nmbOfSamOwnSide).North = objC.GetNorthDeg(latLon)
                            tblSamOwnSide(nmbOfSamOwnSide).East = objC.GetEastDeg(latLon)
                            nmbOfSamOwnSide += 1
                        End If
                    End If

                    If chbSA17.Checked = True And PptName = "SA-17" Then
                        If SamRadarAlive(BattalionTable(tmnum).roster, CInt(BattalionTable(tmnum).entityType - 100)) = True Then
                            Array.Resize(tblSamOwnSide, nmbOfSamOwnSide + 1)
                            tblSamOwnSide(nmbOfSamOwnSide).FalconX = (CSng(BattalionTable(tmnum).x) + 0.5F) * KM_TO_FT
                            tblSamOwnSide(nmbOfSamOwnSide).FalconY = (CSng(BattalionTable(tmnum).y) + 0.5F) * KM_TO_FT
                            tblSamOwnSide(nmbOfSamOwnSide).FalconZ = BattalionTable(tmnum).z
                            tblSamOwnSide(nmbOfSamOwnSide).FalconRNG = GetSAMRng(PptName)
                            tblSamOwnSide(nmbOfSamOwnSide).Code = GetSAMCode(PptName)
                            tblSamOwnSide(nmbOfSamOwnSide).Name = GetSAMName(tblSamOwnSide(nmbOfSamOwnSide).Code)
                            tblSamOwnSide(nmbOfSamOwnSide).NameId = BattalionTable(tmnum).name_id
                            Dim latLon As String = objC.FeetToCoordsBoth(tblSamOwnSide(nmbOfSamOwnSide).FalconY, tblSamOwnSide(nmbOfSamOwnSide).FalconX)
                            tblSamOwnSide(nmbOfSamOwnSide).North = objC.GetNorthDeg(latLon)
                            tblSamOwnSide(nmbOfSamOwnSide).East = objC.GetEastDeg(latLon)
                            nmbOfSamOwnSide += 1
                        End If
                    End If

                    If chbSA19.Checked = True And PptName = "SA-19" Then
                        If SamRadarAlive(BattalionTable(tmnum).roster, CInt(BattalionTable(tmnum).entityType - 100)) = True Then
                            Array.Resize(tblSamOwnSide, nmbOfSamOwnSide + 1)
                            ' Own-side SA-19 sites use the cell centre and the battalion's z.
                            tblSamOwnSide(nmbOfSamOwnSide).FalconX = (CSng(BattalionTable(tmnum).x) + 0.5F) * KM_TO_FT
                            tblSamOwnSide(nmbOfSamOwnSide).FalconY = (CSng(BattalionTable(tmnum).y) + 0.5F) * KM_TO_FT
                            tblSamOwnSide(nmbOfSamOwnSide).FalconZ = BattalionTable(tmnum).z
                            tblSamOwnSide(nmbOfSamOwnSide).FalconRNG = GetSAMRng(PptName)
                            tblSamOwnSide(nmbOfSamOwnSide).Code = GetSAMCode(PptName)
                            tblSamOwnSide(nmbOfSamOwnSide).Name = GetSAMName(tblSamOwnSide(nmbOfSamOwnSide).Code)
                            tblSamOwnSide(nmbOfSamOwnSide).NameId = BattalionTable(tmnum).name_id
                            Dim latLon As String = objC.FeetToCoordsBoth(tblSamOwnSide(nmbOfSamOwnSide).FalconY, tblSamOwnSide(nmbOfSamOwnSide).FalconX)
                            tblSamOwnSide(nmbOfSamOwnSide).North = objC.GetNorthDeg(latLon)
                            tblSamOwnSide(nmbOfSamOwnSide).East = objC.GetEastDeg(latLon)
                            nmbOfSamOwnSide += 1
                        End If
                    End If
                    ' Own-side Skyguard uses the spot point, as on the enemy side.
                    If chbSkyGuard.Checked = True And PptName = "Skyguard" Then
                        If SamRadarAlive(BattalionTable(tmnum).roster, CInt(BattalionTable(tmnum).entityType - 100)) = True Then
                            Array.Resize(tblSamOwnSide, nmbOfSamOwnSide + 1)
                            tblSamOwnSide(nmbOfSamOwnSide).FalconX = CSng(SpPointAcPos.x)
                            tblSamOwnSide(nmbOfSamOwnSide).FalconY = CSng(SpPointAcPos.y)
                            tblSamOwnSide(nmbOfSamOwnSide).FalconZ = CSng(SpPointAcPos.z)
                            tblSamOwnSide(nmbOfSamOwnSide).FalconRNG = GetSAMRng(PptName)
                            tblSamOwnSide(nmbOfSamOwnSide).Code = GetSAMCode(PptName)
                            tblSamOwnSide(nmbOfSamOwnSide).Name = GetSAMName(tblSamOwnSide(nmbOfSamOwnSide).Code)
                            tblSamOwnSide(nmbOfSamOwnSide).NameId = BattalionTable(tmnum).name_id
                            Dim latLon As String = objC.FeetToCoordsBoth(tblSamOwnSide(nmbOfSamOwnSide).FalconY, tblSamOwnSide(nmbOfSamOwnSide).FalconX)
                            tblSamOwnSide(nmbOfSamOwnSide).North = objC.GetNorthDeg(latLon)
                            tblSamOwnSide(nmbOfSamOwnSide).East = objC.GetEastDeg(latLon)
                            nmbOfSamOwnSide += 1
                        End If
                    End If
                    If chbNike.Checked = True And PptName = "Nike" Then
                        If SamRadarAlive(BattalionTable(tmnum).roster, CInt(BattalionTable(tmnum).entityType - 100)) = True Then
                            Array.Resize(tblSamOwnSide, nmbOfSamOwnSide + 1)
                            tblSamOwnSide(nmbOfSamOwnSide).FalconX = CSng(SpPointAcPos.x)
                            tblSamOwnSide(nmbOfSamOwnSide).FalconY = CSng(SpPointAcPos.y)
                            tblSamOwnSide(nmbOfSamOwnSide).FalconZ = CSng(SpPointAcPos.z)
                            tblSamOwnSide(nmbOfSamOwnSide).FalconRNG = GetSAMRng(PptName)
                            tblSamOwnSide(nmbOfSamOwnSide).Code = GetSAMCode(PptName)
                            tblSamOwnSide(nmbOfSamOwnSide).Name = GetSAMName(tblSamOwnSide(nmbOfSamOwnSide).Code)
                            tblSamOwnSide(nmbOfSamOwnSide).NameId = BattalionTable(tmnum).name_id
                            Dim latLon As String = objC.FeetToCoordsBoth(tblSamOwnSide(nmbOfSamOwnSide).FalconY, tblSamOwnSide(nmbOfSamOwnSide).FalconX)
                            tblSamOwnSide(nmbOfSamOwnSide).North = objC.GetNorthDeg(latLon)
                            tblSamOwnSide(nmbOfSamOwnSide).East = objC.GetEastDeg(latLon)
                            nmbOfSamOwnSide += 1
                        End If
                    End If

                    If chbHawk.Checked = True And PptName = "Hawk" Then
                        If SamRadarAlive(BattalionTable(tmnum).roster, CInt(BattalionTable(tmnum).entityType - 100)) = True Then
                            Array.Resize(tblSamOwnSide, nmbOfSamOwnSide + 1)
                            tblSamOwnSide(nmbOfSamOwnSide).FalconX = CSng(SpPointAcPos.x)
                            tblSamOwnSide(nmbOfSamOwnSide).FalconY = CSng(SpPointAcPos.y)
                            tblSamOwnSide(nmbOfSamOwnSide).FalconZ = CSng(SpPointAcPos.z)
                            ' The own-side Hawk entry takes range and code from PptName directly,
                            ' and no I-Hawk lookup is made here.
                            tblSamOwnSide(nmbOfSamOwnSide).FalconRNG = GetSAMRng(PptName)
                            tblSamOwnSide(nmbOfSamOwnSide).Code = GetSAMCode(PptName)
                            tblSamOwnSide(nmbOfSamOwnSide).Name = GetSAMName(tblSamOwnSide(nmbOfSamOwnSide).Code)
                            tblSamOwnSide(nmbOfSamOwnSide).NameId = BattalionTable(tmnum).name_id
                            Dim latLon As String = objC.FeetToCoordsBoth(tblSamOwnSide(nmbOfSamOwnSide).FalconY, tblSamOwnSide(nmbOfSamOwnSide).FalconX)
                            tblSamOwnSide(nmbOfSamOwnSide).North = objC.GetNorthDeg(latLon)
                            tblSamOwnSide(nmbOfSamOwnSide).East = objC.GetEastDeg(latLon)
                            nmbOfSamOwnSide += 1
                        End If
                    End If

                    ' Patriot is the last branch. After it, whether or not it adds a site,
                    ' nmbOfSamOwnSide still equals the table's length.
                    If chbPatriot.Checked = True And PptName = "Patriot" Then
                        If SamRadarAlive(BattalionTable(tmnum).roster, CInt(BattalionTable(tmnum).entityType - 100)) = True Then
                            Array.Resize(tblSamOwnSide, nmbOfSamOwnSide + 1)
                            tblSamOwnSide(nmbOfSamOwnSide).FalconX = CSng(SpPointAcPos.x)
                            tblSamOwnSide(nmbOfSamOwnSide).FalconY = CSng(SpPointAcPos.y)
                            tblSamOwnSide(nmbOfSamOwnSide).FalconZ = CSng(SpPointAcPos.z)
                            tblSamOwnSide(nmbOfSamOwnSide).FalconRNG = GetSAMRng(PptName)
                            tblSamOwnSide(nmbOfSamOwnSide).Code = GetSAMCode(PptName)
                            tblSamOwnSide(nmbOfSamOwnSide).Name = GetSAMName(tblSamOwnSide(nmbOfSamOwnSide).Code)
                            tblSamOwnSide(nmbOfSamOwnSide).NameId = BattalionTable(tmnum).name_id
                            Dim latLon As String = objC.FeetToCoordsBoth(tblSamOwnSide(nmbOfSamOwnSide).FalconY, tblSamOwnSide(nmbOfSamOwnSide).FalconX)
                            tblSamOwnSide(nmbOfSamOwnSide).North = objC.GetNorthDeg(latLon)
                            tblSamOwnSide(nmbOfSamOwnSide).East = objC.GetEastDeg(latLon)
                            nmbOfSamOwnSide += 1
                        End If
                    End If
                End If          ' If CheckOwnSideBat(tmnum) = False Then
            End If              ' If type = 1 Or type = 6 Or type = 3 Or type = 4 Or type = 11 Then
        Next                    ' Next tmnum
        ' The text log of enemy sites that were not placed is closed with an end marker.
        msg = msg + vbCrLf + "End"
        ' The intel flag is set only after every battalion has been processed.
        blnGotIntel = True
        ' The wait form is closed and disposed before the normal cursor is restored.
        fr.Close()
        fr.Dispose()
        ' The cursor is set to Arrow rather than restored to whatever it was before the method
        ' began.
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub
#End Region

End Class
