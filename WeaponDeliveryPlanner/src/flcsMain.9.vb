' Decodes an uncompressed campaign save image into the shared CampaignTable(0), TeamBasicInfoTable
' and SquadInfoTable, appends objective deltas and persistent objects parsed from other byte
' images into form-level tables, and sets the data card's bullseye label. ReadCampaign walks a
' single offset cursor forward through fixed-width fields and count-prefixed blocks whose lengths
' come from values read earlier, so the read order must match the byte layout exactly; one skipped
' or reordered read shifts every later field. CorrectTeamName runs at the end, once TheaterName is
' known. ReadObdFile and ReadPst leave parsing to ObdFile and PstFile and append results using the
' NumObdEntries and NumPstEntries counters, which are not reset here. Bullseye relies on
' ReadCampaign having already filled BullseyeName.
Imports BMSUtils.LINQtoCSV
Imports System.Text
Imports BMSUtils

Partial Public Class flcsMain
    Inherits System.Windows.Forms.Form

#Region "CAMPAIGN Structures"


    ''' <summary>
    ''' Fields are read in file order with BitConverter, in machine byte order, and with
    ''' Buffer.GetByte. A buffer shorter than the layout makes one of these reads throw partway
    ''' through, leaving the earlier fields already written into the shared tables.
    ''' </summary>
    Private Sub ReadCampaign(ByVal uncompressedCampFile As Byte())
        ' offset is the only cursor, and each read advances it by the width of the type just read:
        ' 4 for Int32 and UInt32, 2 for Int16, 1 for a byte. The fixed header through TE_flags
        ' therefore ends at byte 128.
        Dim offset As Integer = 0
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

        ' Array.Resize to 8 creates or reshapes the array so all eight per-team slots exist before
        ' they are indexed; the same count of eight repeats for f16s, team points and the team
        ' records.
        Array.Resize(CampaignTable(0).TE_number_aircraft, 8)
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
        ' ending at byte 1904. Trim removes spaces only, so trailing NUL padding is stripped from
        ' the name first, while NUL padding in the motto field stays in the string.
        For i As Integer = 0 To 7
            TeamBasicInfoTable(i).teamFlag = Buffer.GetByte(uncompressedCampFile, offset)
            offset += 1
            TeamBasicInfoTable(i).teamColor = Buffer.GetByte(uncompressedCampFile, offset)
            offset += 1
            TeamBasicInfoTable(i).teamName = Trim(System.Text.Encoding.Default.GetString(uncompressedCampFile, offset, 20).TrimEnd(ChrW(0)))
            offset += 20
            TeamBasicInfoTable(i).teamMotto = Trim(New String(System.Text.Encoding.Default.GetChars(uncompressedCampFile, offset, 200)))
            offset += 200
        Next

        ' The team block leaves the cursor at 1904. Four UInt32 values move it to 1920, nine Int16
        ' values to 1938, eight single bytes to 1946 and the two bullseye coordinates to 1950.
        CampaignTable(0).LastMajorEvent = BitConverter.ToUInt32(uncompressedCampFile, offset)
        offset += 4
        CampaignTable(0).LastResupply = BitConverter.ToUInt32(uncompressedCampFile, offset)
        offset += 4
        CampaignTable(0).LastRepair = BitConverter.ToUInt32(uncompressedCampFile, offset)
        offset += 4
        CampaignTable(0).LastReinforcement = BitConverter.ToUInt32(uncompressedCampFile, offset)
        offset += 4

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
        CampaignTable(0).BullseyeName = Buffer.GetByte(uncompressedCampFile, offset)
        offset += 1

        CampaignTable(0).BullseyeX = BitConverter.ToInt16(uncompressedCampFile, offset)
        offset += 2
        CampaignTable(0).BullseyeY = BitConverter.ToInt16(uncompressedCampFile, offset)
        offset += 2

        ' Each name field takes a fixed 40 bytes whatever its text, so the four names bring the
        ' cursor to 2110 and the two-part squadron ID to 2118.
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

        ' The event count is a signed Int16. Zero gives an empty array and skips the loop, while a
        ' negative value makes Array.Resize throw.
        CampaignTable(0).NumRecentEventEntries = BitConverter.ToInt16(uncompressedCampFile, offset)
        offset += 2

        Array.Resize(CampaignTable(0).RecentEventEntries, CampaignTable(0).NumRecentEventEntries)

        If CampaignTable(0).NumRecentEventEntries > 0 Then

            ' Each event record is 22 fixed bytes plus its text: 2+2+4+1+1, then 10 skipped bytes,
            ' then a 2-byte text length. With eventTextSize 30 a record spans 52 bytes, so every
            ' later entry depends on each length being read correctly.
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
                ' The padding, index and pointer bytes are not stored, but they must still be
                ' stepped over to keep the cursor aligned with the text length field.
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

        ' Priority events use the same record layout as recent events and follow them directly, so
        ' where they start depends on every recent event's text length.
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

        ' CampMapSize is unsigned, so the map holds 0 to 65535 raw bytes copied one at a time;
        ' zero leaves an empty map.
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

        ' Clearing the whole table first resets any entries beyond NumAvailableSquadrons left over
        ' from an earlier load. The table is indexed without resizing, so it must already hold at
        ' least that many entries.
        Array.Clear(SquadInfoTable, 0, SquadInfoTable.Length)

        For i As Integer = 0 To CampaignTable(0).NumAvailableSquadrons - 1

            ' Each squadron record is 68 bytes: two Singles, the two-part ID, four Int16 fields,
            ' three single bytes, a 40-byte airbase name and one padding byte.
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
            ' A VB upper bound of 40 gives 41 elements. Only the first 40 receive file bytes, and
            ' decoding tmpAbn.Length - 1 bytes covers exactly those into the 40-char airbaseName
            ' buffer.
            Dim tmpAbn(40) As Byte
            For k As Integer = 0 To 39
                tmpAbn(k) = Buffer.GetByte(uncompressedCampFile, offset)
                offset += 1
            Next
            ' A fresh decoder for each squadron keeps leftover partial characters from one name
            ' from carrying into the next.
            Dim hold As System.Text.Decoder = System.Text.Encoding.Default.GetDecoder
            hold.GetChars(tmpAbn, 0, tmpAbn.Length - 1, SquadInfoTable(i).airbaseName, 0)

            SquadInfoTable(i).padding = Buffer.GetByte(uncompressedCampFile, offset)
            offset += 1
        Next

        ' The trailer after the squadrons is one Tempo byte and three UInt32 values, 13 bytes in
        ' all.
        CampaignTable(0).Tempo = Buffer.GetByte(uncompressedCampFile, offset)
        offset += 1

        CampaignTable(0).CreatorIP = BitConverter.ToUInt32(uncompressedCampFile, offset)
        offset += 4

        CampaignTable(0).CreationTime = BitConverter.ToUInt32(uncompressedCampFile, offset)
        offset += 4

        CampaignTable(0).CreationRand = BitConverter.ToUInt32(uncompressedCampFile, offset)
        offset += 4

        ' This call must come last because it compares against TheaterName, which is only set by
        ' this point.
        CorrectTeamName() 'correct some things that were translated wrong


    End Sub

    ''' <summary>
    ''' Team names are replaced only in the Israel theater, and only where the trimmed name is "ATO"
    ''' or "ATO l". Every team slot is checked, so several can change, and other theaters are left
    ''' untouched.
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
    ''' ObdFile does the parsing for the given version, and each delta is copied into
    ''' ObjectiveDeltaTable at the running NumObdEntries index. A Nothing deltas array adds nothing.
    ''' The table is not grown here, so it must already have room for every entry.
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

                ' NumObdEntries is not reset here, so repeated calls append after the existing
                ' entries.
                ObjectiveDeltaTable(NumObdEntries) = odt
                NumObdEntries += 1

            Next
        End If
    End Sub

    ''' <summary>
    ''' Works like ReadObdFile, except that it grows PersistantTable itself. When nothing is parsed,
    ''' both the table and the counter stay unchanged.
    ''' </summary>
    Private Sub ReadPst(ByVal contents As Byte(), ByVal version As Integer)
        Dim pstf As New PstFile(contents, version)
        Dim persistentObjects() As F4Structs.PersistantObject
        persistentObjects = pstf.persistantObjects
        If Not persistentObjects Is Nothing Then
            For Each pot As F4Structs.PersistantObject In persistentObjects

                ' ReDim Preserve sets the upper bound to NumPstEntries, which makes room for
                ' exactly one more item. With 3 entries the bounds become 0 to 3, the new object
                ' lands at index 3 and the counter becomes 4.
                ReDim Preserve PersistantTable(NumPstEntries)
                PersistantTable(NumPstEntries) = pot
                NumPstEntries += 1

            Next

        End If
    End Sub
#End Region
    'CONVERTER FUNCTIONS

    Private Sub Bullseye()

        ' Only a stored value of 1 gives "Bullseye"; 0 and every other byte value give "Rose". The
        ' value comes from ReadCampaign, so this must run after it.
        If CampaignTable(0).BullseyeName = 1 Then
            cntDataCard.BullseyeName = "Bullseye"
        Else
            cntDataCard.BullseyeName = "Rose"
        End If

    End Sub


End Class
