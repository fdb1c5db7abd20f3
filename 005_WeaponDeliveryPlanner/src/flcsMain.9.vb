Imports BMSUtils.LINQtoCSV
Imports System.Text
Imports BMSUtils

Partial Public Class flcsMain
    Inherits System.Windows.Forms.Form

#Region "CAMPAIGN Structures"

    ''' <summary>
    ''' Splits the units from the UniFile parse into typed tables by runtime type, and also appends
    ''' each one to UnitTable.
    ''' </summary>
    Private Sub ReadUniFile(ByVal classTableEntries As F4Structs.Falcon4EntityClassType(), ByVal version As Integer, ByVal contents As Byte())
        Dim uf As New UniFile(contents, version, classTableEntries)
        Dim units() As Unit
        units = uf.units
        If Not units Is Nothing Then
            For Each u As Unit In units
                Dim e As CampaignBase = u
                Dim id As F4Structs.VU_ID = e.id
                Dim entityType As UShort = e.entityType
                Dim x As Short = e.x
                Dim y As Short = e.y
                Dim z As Single = e.z
                Dim spotTime As UInteger = e.spotTime
                Dim spotted As Short = e.spotted
                Dim baseFlags As UShort = e.baseFlags
                Dim owner As Byte = e.owner
                Dim campId As Short = e.campId
                Dim last_check As UInteger = u.last_check
                Dim roster As Integer = u.roster
                Dim unit_flags As Integer = u.unit_flags
                Dim dest_x As Short = u.dest_x
                Dim dest_y As Short = u.dest_y
                Dim target_id As F4Structs.VU_ID = u.target_id
                Dim cargo_id As F4Structs.VU_ID = u.cargo_id
                Dim moved As Byte = u.moved
                Dim losses As Byte = u.losses
                Dim tactic As Byte = u.tactic
                Dim current_wp As UShort = u.current_wp
                Dim name_id As Short = u.name_id
                Dim reinforcement As Short = u.reinforcement
                Dim numWaypoints As UShort = u.numWaypoints
                Dim waypoints As Waypoint() = u.waypoints
                ' The checks run in order: AirUnit, then GroundUnit, then TaskForce. An AirUnit
                ' that is not a Flight, Package or Squadron, or a GroundUnit that is neither
                ' Battalion nor Brigade, is stored only in UnitTable.
                If TypeOf u Is AirUnit Then
                    If TypeOf u Is Flight Then
                        Dim a As Flight = TryCast(u, Flight)
                        Dim fuel_burnt As Integer = a.fuel_burnt
                        Dim last_move As UInteger = a.last_move
                        Dim last_combat As UInteger = a.last_combat
                        Dim time_on_target As UInteger = a.time_on_target
                        Dim mission_over_time As UInteger = a.mission_over_time
                        Dim mission_target As Short = a.mission_target
                        Dim use_loadout As Byte = a.use_loadout
                        Dim weapons As Byte() = a.weapons
                        Dim loadouts As Byte = a.loadouts
                        Dim loadout As F4Structs.LoadoutStruct() = a.loadout
                        Dim weapon As Short() = a.weapon
                        Dim mission As Byte = a.mission
                        Dim old_mission As Byte = a.old_mission
                        Dim last_direction As Byte = a.last_direction
                        Dim priority As Byte = a.priority
                        Dim mission_id As Byte = a.mission_id
                        Dim dummy As Byte = a.dummy
                        Dim eval_flags As Byte = a.eval_flags
                        Dim mission_context As Byte = a.mission_context
                        Dim package As F4Structs.VU_ID = a.package
                        Dim squadron As F4Structs.VU_ID = a.squadron
                        Dim requester As F4Structs.VU_ID = a.requester
                        Dim slots As Byte() = a.slots
                        Dim pilots As Byte() = a.pilots
                        Dim plane_stats As Byte() = a.plane_stats
                        Dim player_slots As Byte() = a.player_slots
                        Dim last_player_slot As Byte = a.last_player_slot
                        Dim callsign_id As Byte = a.callsign_id
                        Dim callsign_num As Byte = a.callsign_num
                        ' For builds above 13261 the waypoint Formation byte is packed: the low
                        ' nibble is the formation and the high nibble holds a second value stored
                        ' with a bias of 8. Only the low nibble is written back. Example: 0x93
                        ' gives formation 3 and a high value of 9 - 8 = 1. This tests the Build
                        ' field, not the version argument.
                        If Build > 13261 Then
                            For i As Integer = 0 To a.waypoints.Length - 1
                                Dim dummy2 As Byte = a.waypoints(i).Formation
                                Dim f As Integer = dummy2 And &HF
                                Dim x_ As Integer = (((dummy2 >> 4) And &HF) - 8)
                                a.waypoints(i).Formation = f
                            Next
                        End If
                        ' ReDim Preserve to upper bound FlightNR grows the array by one and copies
                        ' it on every flight. After this step the length always equals FlightNR +
                        ' 1 until the counter increments.
                        ReDim Preserve FlightTable(FlightNR)
                        FlightTable(FlightNR) = a
                        FlightNR += 1
                    ElseIf TypeOf u Is Package Then
                        Dim b As Package = TryCast(u, Package)
                        Dim elements As Byte = b.elements
                        Dim element As F4Structs.VU_ID() = b.element
                        Dim interceptor As F4Structs.VU_ID = b.interceptor
                        Dim awacs As F4Structs.VU_ID = b.awacs
                        Dim jstar As F4Structs.VU_ID = b.jstar
                        Dim ecm As F4Structs.VU_ID = b.ecm
                        Dim tanker As F4Structs.VU_ID = b.tanker
                        Dim wait_cycles As Byte = b.wait_cycles
                        Dim flights As Byte = b.flights
                        Dim wait_for As Short = b.wait_for
                        Dim iax As Short = b.iax
                        Dim iay As Short = b.iay
                        Dim eax As Short = b.eax
                        Dim eay As Short = b.eay
                        Dim bpx As Short = b.bpx
                        Dim bpy As Short = b.bpy
                        Dim tpx As Short = b.tpx
                        Dim tpy As Short = b.tpy
                        Dim takeoff As UInteger = b.takeoff
                        Dim tp_time As UInteger = b.tp_time
                        Dim package_flags As UInteger = b.package_flags
                        Dim caps As Short = b.caps
                        Dim requests As Short = b.requests
                        Dim threat_stats As Short = b.threat_stats
                        Dim responses As Short = b.responses
                        Dim num_ingress_waypoints As Byte = b.num_ingress_waypoints
                        Dim ingress_waypoints As Waypoint() = b.ingress_waypoints
                        Dim num_egress_waypoints As Byte = b.num_egress_waypoints
                        Dim egress_waypoints As Waypoint() = b.egress_waypoints
                        Dim mis_request As F4Structs.MissionRequest = b.mis_request
                        ReDim Preserve PackageTable(PackageNR)
                        PackageTable(PackageNR) = b
                        PackageNR += 1
                    ElseIf TypeOf u Is Squadron Then
                        Dim c As Squadron = TryCast(u, Squadron)
                        Dim fuel As Integer = c.fuel
                        Dim specialty As Byte = c.specialty
                        Dim stores As Byte() = c.stores
                        Dim pilots As Pilot() = c.pilots
                        Dim schedule As Integer() = c.schedule
                        Dim airbase_id As F4Structs.VU_ID = c.airbase_id
                        Dim hot_spot As F4Structs.VU_ID = c.hot_spot
                        Dim junk As F4Structs.VU_ID = c.junk
                        Dim rating As Byte() = c.rating
                        Dim aa_kills As Short = c.aa_kills
                        Dim ag_kills As Short = c.ag_kills
                        Dim as_kills As Short = c.as_kills
                        Dim an_kills As Short = c.an_kills
                        Dim missions_flown As Short = c.missions_flown
                        Dim mission_score As Short = c.mission_score
                        Dim total_losses As Byte = c.total_losses
                        Dim pilot_losses As Byte = c.pilot_losses
                        Dim squadron_patch As Byte = c.squadron_patch
                        ReDim Preserve SquadronTable(SquadNR)
                        SquadronTable(SquadNR) = c
                        SquadNR += 1
                    End If
                ElseIf TypeOf u Is GroundUnit Then
                    Dim tfc As GroundUnit = TryCast(u, GroundUnit)
                    Dim orders As Byte = tfc.orders
                    Dim division As Short = tfc.division
                    Dim aobj As F4Structs.VU_ID = tfc.aobj
                    If TypeOf u Is Battalion Then
                        Dim v As Battalion = TryCast(u, Battalion)
                        Dim last_move As UInteger = v.last_move
                        Dim last_combat As UInteger = v.last_combat
                        Dim parent_id As F4Structs.VU_ID = v.parent_id
                        Dim last_obj As F4Structs.VU_ID = v.last_obj
                        Dim lfx As Short = v.lfx
                        Dim lfy As Short = v.lfy
                        Dim rfx As Short = v.rfx
                        Dim rfy As Short = v.rfy
                        Dim supply As Byte = v.supply
                        Dim fatigue As Byte = v.fatigue
                        Dim morale As Byte = v.morale
                        Dim heading As Byte = v.heading
                        Dim final_heading As Byte = v.final_heading
                        Dim dummy As Byte = v.dummy
                        Dim position As Byte = v.position

                        ReDim Preserve BattalionTable(BattalionNR)
                        BattalionTable(BattalionNR) = v
                        BattalionNR += 1
                    ElseIf TypeOf u Is Brigade Then
                        Dim w As Brigade = TryCast(u, Brigade)
                        Dim element As F4Structs.VU_ID() = w.element
                        Dim elements As Byte = w.elements

                        ReDim Preserve BrigadeTable(BrigadeNR)
                        BrigadeTable(BrigadeNR) = w
                        BrigadeNR += 1
                    End If
                ElseIf TypeOf u Is TaskForce Then
                    Dim tf As TaskForce = TryCast(u, TaskForce)
                    Dim orders As Byte = tf.orders
                    Dim supply As Byte = tf.supply

                    ReDim Preserve TaskForceTable(TaskForceNR)
                    TaskForceTable(TaskForceNR) = tf
                    TaskForceNR += 1
                End If
                ' UnitTable must be non-Nothing before the first call because its Length is read
                ' here. Every unit lands here, including those not matched by the type branches
                ' above.
                ReDim Preserve UnitTable(UnitTable.Length)
                UnitTable(UnitNR) = u
                UnitNR += 1

            Next
        End If

    End Sub


    ''' <summary>
    ''' Parses the campaign header in strict sequence from byte 0. Each field moves offset by
    ''' exactly its size, so widening, dropping or reordering one read shifts every later field.
    ''' BitConverter throws if the buffer ends early, which leaves CampaignTable(0) partly filled.
    ''' CampaignTable(0) must exist, TeamBasicInfoTable must hold at least 8 entries, and
    ''' SquadInfoTable must hold NumAvailableSquadrons entries.
    ''' </summary>
    Private Sub ReadCampaign(ByVal uncompressedCampFile As Byte())
        Dim offset As Integer = 0
        ' After the team block, the fixed header reaches NumRecentEventEntries at byte 2118. The
        ' steps are 16 bytes of times, 18 of shorts, 8 single bytes, 4 of bullseye position, 160
        ' of names and 8 of squadron id.
        CampaignTable(0).CurrentTime = BitConverter.ToUInt32(uncompressedCampFile, offset)
        offset += 4
        CampaignTable(0).StartTime = BitConverter.ToUInt32(uncompressedCampFile, offset)
        offset += 4
        CampaignTable(0).TimeLimit = BitConverter.ToUInt32(uncompressedCampFile, offset)
        offset += 4
        CampaignTable(0).TE_VictoryPoints = BitConverter.ToInt32(uncompressedCampFile, offset)
        offset += 4
        CampaignTable(0).TE_Type = BitConverter.ToInt32(uncompressedCampFile, offset)
        offset += 4

        CampaignTable(0).TE_number_teams = BitConverter.ToInt32(uncompressedCampFile, offset)
        offset += 4

        Array.Resize(CampaignTable(0).TE_number_aircraft, 8)
        ' The 8-entry arrays match the eight team slots read below. The six 4-byte values before
        ' this plus three 32-byte arrays, TE_team and TE_flags put the team block at byte 128.
        For i As Integer = 0 To 7
            CampaignTable(0).TE_number_aircraft(i) = BitConverter.ToInt32(uncompressedCampFile, offset)
            offset += 4
        Next
        Array.Resize(CampaignTable(0).TE_number_f16s, 8)

        For i As Integer = 0 To 7
            CampaignTable(0).TE_number_f16s(i) = BitConverter.ToInt32(uncompressedCampFile, offset)
            offset += 4
        Next

        CampaignTable(0).TE_team = BitConverter.ToInt32(uncompressedCampFile, offset)
        offset += 4

        Array.Resize(CampaignTable(0).TE_team_pts, 8)
        For i As Integer = 0 To 7
            CampaignTable(0).TE_team_pts(i) = BitConverter.ToInt32(uncompressedCampFile, offset)
            offset += 4
        Next
        CampaignTable(0).TE_flags = BitConverter.ToInt32(uncompressedCampFile, offset)
        offset += 4

        ' Each team record is 1 + 1 + 20 + 200 = 222 bytes, so the eight records span 1776 bytes,
        ' ending at byte 1904. Trim removes spaces only, so NUL padding inside the fixed field
        ' stays in the string.
        For i As Integer = 0 To 7
            TeamBasicInfoTable(i).teamFlag = Buffer.GetByte(uncompressedCampFile, offset)
            offset += 1
            TeamBasicInfoTable(i).teamColor = Buffer.GetByte(uncompressedCampFile, offset)
            offset += 1
            TeamBasicInfoTable(i).teamName = Trim(System.Text.Encoding.Default.GetString(uncompressedCampFile, offset, 20))
            offset += 20
            TeamBasicInfoTable(i).teamMotto = Trim(New String(System.Text.Encoding.Default.GetChars(uncompressedCampFile, offset, 200)))
            offset += 200
        Next

        CampaignTable(0).LastMajorEvent = BitConverter.ToUInt32(uncompressedCampFile, offset)
        offset += 4
        CampaignTable(0).LastResupply = BitConverter.ToUInt32(uncompressedCampFile, offset)
        offset += 4
        CampaignTable(0).LastRepair = BitConverter.ToUInt32(uncompressedCampFile, offset)
        offset += 4
        CampaignTable(0).LastReinforcement = BitConverter.ToUInt32(uncompressedCampFile, offset)
        offset += 4

        ' These are signed 16-bit values, so sizes and ratios above 32767 read as negative.
        CampaignTable(0).TimeStamp = BitConverter.ToInt16(uncompressedCampFile, offset)
        offset += 2
        CampaignTable(0).Group = BitConverter.ToInt16(uncompressedCampFile, offset)
        offset += 2
        CampaignTable(0).GroundRatio = BitConverter.ToInt16(uncompressedCampFile, offset)
        offset += 2
        CampaignTable(0).AirRatio = BitConverter.ToInt16(uncompressedCampFile, offset)
        offset += 2
        CampaignTable(0).AirDefenseRatio = BitConverter.ToInt16(uncompressedCampFile, offset)
        offset += 2
        CampaignTable(0).NavalRatio = BitConverter.ToInt16(uncompressedCampFile, offset)
        offset += 2
        CampaignTable(0).Brief = BitConverter.ToInt16(uncompressedCampFile, offset)
        offset += 2
        CampaignTable(0).TheaterSizeX = BitConverter.ToInt16(uncompressedCampFile, offset)
        offset += 2
        CampaignTable(0).TheaterSizeY = BitConverter.ToInt16(uncompressedCampFile, offset)
        offset += 2

        CampaignTable(0).CurrentDay = Buffer.GetByte(uncompressedCampFile, offset)
        offset += 1
        CampaignTable(0).ActiveTeam = Buffer.GetByte(uncompressedCampFile, offset)
        offset += 1
        CampaignTable(0).DayZero = Buffer.GetByte(uncompressedCampFile, offset)
        offset += 1
        CampaignTable(0).EndgameResult = Buffer.GetByte(uncompressedCampFile, offset)
        offset += 1
        CampaignTable(0).Situation = Buffer.GetByte(uncompressedCampFile, offset)
        offset += 1
        CampaignTable(0).EnemyAirExp = Buffer.GetByte(uncompressedCampFile, offset)
        offset += 1
        CampaignTable(0).EnemyADExp = Buffer.GetByte(uncompressedCampFile, offset)
        offset += 1
        ' This is a single byte, and Bullseye() tests it against 1.
        CampaignTable(0).BullseyeName = Buffer.GetByte(uncompressedCampFile, offset)
        offset += 1

        CampaignTable(0).BullseyeX = BitConverter.ToInt16(uncompressedCampFile, offset)
        offset += 2
        CampaignTable(0).BullseyeY = BitConverter.ToInt16(uncompressedCampFile, offset)
        offset += 2

        ' Each name field is a fixed 40 bytes, and the four together span 160 bytes.
        CampaignTable(0).TheaterName = L.FixName(System.Text.Encoding.Default.GetChars(uncompressedCampFile, offset, 40))
        offset += 40
        CampaignTable(0).Scenario = L.FixName(System.Text.Encoding.Default.GetChars(uncompressedCampFile, offset, 40))
        offset += 40
        CampaignTable(0).SaveFile = L.FixName(System.Text.Encoding.Default.GetString(uncompressedCampFile, offset, 40))
        offset += 40
        CampaignTable(0).UIName = L.FixName(System.Text.Encoding.Default.GetChars(uncompressedCampFile, offset, 40))
        offset += 40

        CampaignTable(0).PlayerSquadronID.num_ = BitConverter.ToUInt32(uncompressedCampFile, offset)
        offset += 4

        CampaignTable(0).PlayerSquadronID.creator_ = BitConverter.ToUInt32(uncompressedCampFile, offset)
        offset += 4

        CampaignTable(0).NumRecentEventEntries = BitConverter.ToInt16(uncompressedCampFile, offset)
        offset += 2

        ' The count is a signed Int16, and Array.Resize throws on a negative size. A count of zero
        ' leaves an empty array and skips the loop.
        Array.Resize(CampaignTable(0).RecentEventEntries, CampaignTable(0).NumRecentEventEntries)

        If CampaignTable(0).NumRecentEventEntries > 0 Then

            For i As Integer = 0 To CampaignTable(0).NumRecentEventEntries - 1
                Dim asfEe As New F4Structs.EventNode

                asfEe.x = BitConverter.ToInt16(uncompressedCampFile, offset)
                offset += 2
                asfEe.y = BitConverter.ToInt16(uncompressedCampFile, offset)
                offset += 2
                asfEe.time = BitConverter.ToUInt32(uncompressedCampFile, offset)
                offset += 4
                asfEe.flags = Buffer.GetByte(uncompressedCampFile, offset)
                offset += 1
                asfEe.Team = Buffer.GetByte(uncompressedCampFile, offset)
                offset += 1
                ' Skips the 2-byte padding, the 4-byte index and the 4-byte pointer slot, which
                ' are not kept. Each event is 22 fixed bytes plus its text, so an event with 30
                ' bytes of text occupies 52 bytes.
                offset += 2 'unsigned short 	net_padding

                offset += 4 'unsigned long		index;
                'void* 			details;
                offset += 4

                asfEe.eventTextSize = BitConverter.ToUInt16(uncompressedCampFile, offset)
                offset += 2
                asfEe.eventText = System.Text.Encoding.Default.GetString(uncompressedCampFile, offset, asfEe.eventTextSize)
                offset += asfEe.eventTextSize

                CampaignTable(0).RecentEventEntries(i) = asfEe

            Next

        End If

        CampaignTable(0).NumPriorityEventEntries = BitConverter.ToInt16(uncompressedCampFile, offset)
        offset += 2

        Array.Resize(CampaignTable(0).PriorityEventEntries, CampaignTable(0).NumPriorityEventEntries)

        If CampaignTable(0).NumPriorityEventEntries > 0 Then

            For i As Integer = 0 To CampaignTable(0).NumPriorityEventEntries - 1
                Dim asfPee As New F4Structs.EventNode

                asfPee.x = BitConverter.ToInt16(uncompressedCampFile, offset)
                offset += 2
                asfPee.y = BitConverter.ToInt16(uncompressedCampFile, offset)
                offset += 2
                asfPee.time = BitConverter.ToUInt32(uncompressedCampFile, offset)
                offset += 4
                asfPee.flags = Buffer.GetByte(uncompressedCampFile, offset)
                offset += 1
                asfPee.Team = Buffer.GetByte(uncompressedCampFile, offset)
                offset += 1

                offset += 2 'unsigned short 	net_padding

                offset += 4 'unsigned long		index;
                'void* 			details;
                offset += 4

                asfPee.eventTextSize = BitConverter.ToUInt16(uncompressedCampFile, offset)
                offset += 2
                asfPee.eventText = System.Text.Encoding.Default.GetString(uncompressedCampFile, offset, asfPee.eventTextSize)
                offset += asfPee.eventTextSize

                CampaignTable(0).PriorityEventEntries(i) = asfPee
            Next

        End If

        ' UInt16 size, so the map holds 0 to 65535 raw bytes, copied unchanged.
        CampaignTable(0).CampMapSize = BitConverter.ToUInt16(uncompressedCampFile, offset)
        offset += 2

        Array.Resize(CampaignTable(0).CampMap, CampaignTable(0).CampMapSize)

        For i As Integer = 0 To CampaignTable(0).CampMapSize - 1
            CampaignTable(0).CampMap(i) = Buffer.GetByte(uncompressedCampFile, offset)
            offset += 1
        Next

        CampaignTable(0).LastIndexNum = BitConverter.ToInt16(uncompressedCampFile, offset)
        offset += 2

        CampaignTable(0).NumAvailableSquadrons = BitConverter.ToInt16(uncompressedCampFile, offset)
        offset += 2

        ' This clears the entries without resizing. Entries beyond NumAvailableSquadrons stay
        ' zeroed rather than holding data from an earlier load.
        Array.Clear(SquadInfoTable, 0, SquadInfoTable.Length)

        ' Each squadron record is 68 bytes: two singles (8), an id (8), four shorts (8), three
        ' bytes (3), a 40-byte airbase name and 1 padding byte.
        For i As Integer = 0 To CampaignTable(0).NumAvailableSquadrons - 1

            SquadInfoTable(i).X = BitConverter.ToSingle(uncompressedCampFile, offset)
            offset += 4
            SquadInfoTable(i).Y = BitConverter.ToSingle(uncompressedCampFile, offset)
            offset += 4

            SquadInfoTable(i).id.num_ = BitConverter.ToUInt32(uncompressedCampFile, offset)
            offset += 4
            SquadInfoTable(i).id.creator_ = BitConverter.ToUInt32(uncompressedCampFile, offset)
            offset += 4

            SquadInfoTable(i).descriptionIndex = BitConverter.ToInt16(uncompressedCampFile, offset)
            offset += 2
            SquadInfoTable(i).nameId = BitConverter.ToInt16(uncompressedCampFile, offset)
            offset += 2
            SquadInfoTable(i).airbaseIcon = BitConverter.ToInt16(uncompressedCampFile, offset)
            offset += 2
            SquadInfoTable(i).squadronPath = BitConverter.ToInt16(uncompressedCampFile, offset)
            offset += 2

            SquadInfoTable(i).specialty = Buffer.GetByte(uncompressedCampFile, offset)
            offset += 1
            SquadInfoTable(i).currentStrength = Buffer.GetByte(uncompressedCampFile, offset)
            offset += 1
            SquadInfoTable(i).country = Buffer.GetByte(uncompressedCampFile, offset)
            offset += 1

            Array.Resize(SquadInfoTable(i).airbaseName, 40)
            ' tmpAbn(40) has 41 elements, but only indexes 0 to 39 are filled. Decoding
            ' tmpAbn.Length - 1 bytes therefore covers exactly the 40 bytes read.
            Dim tmpAbn(40) As Byte
            For k As Integer = 0 To 39
                tmpAbn(k) = Buffer.GetByte(uncompressedCampFile, offset)
                offset += 1
            Next
            ' A fresh decoder per squadron keeps leftover state from one name out of the next.
            ' With 40 input bytes, the 40-char airbaseName buffer is always large enough.
            Dim hold As System.Text.Decoder = System.Text.Encoding.Default.GetDecoder
            hold.GetChars(tmpAbn, 0, tmpAbn.Length - 1, SquadInfoTable(i).airbaseName, 0)

            SquadInfoTable(i).padding = Buffer.GetByte(uncompressedCampFile, offset)
            offset += 1
        Next

        ' The trailer is one Tempo byte followed by three 32-bit values. Nothing after
        ' CreationRand is read.
        CampaignTable(0).Tempo = Buffer.GetByte(uncompressedCampFile, offset)
        offset += 1

        CampaignTable(0).CreatorIP = BitConverter.ToUInt32(uncompressedCampFile, offset)
        offset += 4

        CampaignTable(0).CreationTime = BitConverter.ToUInt32(uncompressedCampFile, offset)
        offset += 4

        CampaignTable(0).CreationRand = BitConverter.ToUInt32(uncompressedCampFile, offset)
        offset += 4

        ' This must stay after both TheaterName and the team names are read, because it depends on
        ' both.
        CorrectTeamName() 'correct some things that were translated wrong


    End Sub

    ''' <summary>
    ''' Only acts when TheaterName is exactly "Israel". Team names that equal "ATO" or "ATO l" once
    ''' spaces are trimmed become "Israel". It walks the whole table, not just the first eight
    ''' entries.
    ''' </summary>
    Private Sub CorrectTeamName()
        ' ATO = Israel


        If CampaignTable(0).TheaterName = "Israel" Then
            For i As Integer = 0 To TeamBasicInfoTable.Length - 1
                If Trim(TeamBasicInfoTable(i).teamName) = "ATO" Or Trim(TeamBasicInfoTable(i).teamName) = "ATO l" Then
                    TeamBasicInfoTable(i).teamName = "Israel"
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Reads objective deltas from the ObdFile parse into ObjectiveDeltaTable in file order.
    ''' </summary>
    Private Sub ReadObdFile(ByVal contents As Byte(), ByVal version As Integer, ByVal numObjectiveDeltas As Integer)
        Dim odf As New ObdFile(contents, version)
        Dim deltas() As ObjectiveDeltas
        deltas = odf.deltas
        If Not deltas Is Nothing Then
            For Each odt As ObjectiveDeltas In deltas
                Dim id As F4Structs.VU_ID = odt.id
                Dim last_repair As ULong = odt.last_repair
                Dim owner As Byte = odt.owner
                Dim supply As Byte = odt.supply
                Dim fuel As Byte = odt.fuel
                Dim losses As Byte = odt.losses
                Dim fStatus As Byte() = odt.fStatus

                ' ObjectiveDeltaTable is not grown here, so it must already have room at
                ' NumObdEntries, or the assignment throws IndexOutOfRangeException.
                ObjectiveDeltaTable(NumObdEntries) = odt
                NumObdEntries += 1

            Next
        End If
    End Sub

    ''' <summary>
    ''' Copies the persistent objects from the PstFile parse into PersistantTable in file order.
    ''' </summary>
    Private Sub ReadPst(ByVal contents As Byte(), ByVal version As Integer)
        Dim pstf As New PstFile(contents, version)
        Dim persistentObjects() As F4Structs.PersistantObject
        persistentObjects = pstf.persistantObjects
        If Not persistentObjects Is Nothing Then
            For Each pot As F4Structs.PersistantObject In persistentObjects

                ' Grows by one per object and never resets, so a second call appends after the
                ' first file's objects.
                ReDim Preserve PersistantTable(NumPstEntries)
                PersistantTable(NumPstEntries) = pot
                NumPstEntries += 1

            Next

        End If
    End Sub
#End Region
    'CONVERTER FUNCTIONS

    Private Sub Bullseye()

        ' Only the value 1 shows "Bullseye". Every other byte, including 0, shows "Rose". This
        ' must run after ReadCampaign has filled BullseyeName.
        If CampaignTable(0).BullseyeName = 1 Then
            cntDataCard.BullseyeName = "Bullseye"
        Else
            cntDataCard.BullseyeName = "Rose"
        End If

    End Sub


End Class
