' Loads campaign and simulator data into the form's shared tables. ReadCampaign decodes the
' campaign block from an already-decompressed byte array using one running offset, and then
' renames a team through CorrectTeamName. ReadObdFile, ReadPst and ReadUniFile take records parsed
' by ObdFile, PstFile and UniFile and append them to arrays whose counters are class members, so
' repeated calls add to earlier results. ReadAcList fills arrAcList from actypes.lst; GetSimAcName
' maps an airframe index to one of those names, and ReadAcRackGroup uses that name to open the
' aircraft's .dat file and read sixteen hardpoint group values through FindAuxLine and
' FindAuxString. ReadBmsCfg reads settings from the main BMS config and then calls ReadBmsUserCfg,
' which can override them.
Imports System.Windows.Forms
Imports BMSUtils
Imports BMSLocation

Partial Public Class fclsMain
    Inherits System.Windows.Forms.Form


    ' Terrain Revamp

    Private Sub ReadCampaign(uncompressedCampFile As Byte())
        ' One cursor into the buffer. Every read below advances it by exactly the width just
        ' consumed, so the fields must stay in this order; a missed or wrong advance would shift
        ' every later field. Multi-byte values go through BitConverter and so use the platform
        ' byte order, which is little-endian on x86/x64.
        Dim offset As Integer = 0

        ' The three UInteger times and the three Integer team fields that follow take 24 bytes, so
        ' the first TE array starts at offset 24.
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

        ' Each of the three 8-element Integer arrays takes 32 bytes. With TE_team and TE_flags at
        ' 4 bytes each, the offset reaches 128 once TE_flags has been read.
        ReDim Preserve CampaignTable(0).TE_number_aircraft(7)
        For index = 0 To 7
            CampaignTable(0).TE_number_aircraft(index) = BitConverter.ToInt32(uncompressedCampFile, offset)
            offset += 4
        Next

        ReDim Preserve CampaignTable(0).TE_number_f16s(7)
        For index = 0 To 7
            CampaignTable(0).TE_number_f16s(index) = BitConverter.ToInt32(uncompressedCampFile, offset)
            offset += 4
        Next

        ' TE_team sits between the aircraft counts and the points array, at offset 88.
        CampaignTable(0).TE_team = BitConverter.ToInt32(uncompressedCampFile, offset)
        offset += 4

        ReDim Preserve CampaignTable(0).TE_team_pts(7)
        For index = 0 To 7
            CampaignTable(0).TE_team_pts(index) = BitConverter.ToInt32(uncompressedCampFile, offset)
            offset += 4
        Next

        CampaignTable(0).TE_flags = BitConverter.ToInt32(uncompressedCampFile, offset)
        offset += 4

        'Read TeamBasicInfo (teamFlag.8, teamColor.8, teamName:char*20, teamMotto:char*200 = 222 bytes) x 8
        For index = 0 To 7
            ' Each team record is 222 bytes (1+1+20+200), so the eight records cover offsets 128
            ' to 1903 and the next field starts at 1904. TeamBasicInfoTable is indexed directly
            ' here, so it must already hold at least 8 elements.
            TeamBasicInfoTable(index).teamFlag = Buffer.GetByte(uncompressedCampFile, offset)
            offset += 1

            TeamBasicInfoTable(index).teamColor = Buffer.GetByte(uncompressedCampFile, offset)
            offset += 1

            ' The 20 bytes are decoded with the system default code page and cut at the first NUL,
            ' which drops the C-string padding before spaces are trimmed.
            TeamBasicInfoTable(index).teamName = Trim(System.Text.Encoding.Default.GetString(uncompressedCampFile, offset, 20).Split(ChrW(0))(0))
            offset += 20

            ' The motto takes a full 200 bytes whatever its text length, so the offset moves by
            ' 200 in every case.
            TeamBasicInfoTable(index).teamMotto = Trim(New String(System.Text.Encoding.Default.GetChars(uncompressedCampFile, offset, 200)))
            offset += 200
        Next

        ' Four UInteger timestamps (16 bytes) move the offset from 1904 to 1920.
        CampaignTable(0).LastMajorEvent = BitConverter.ToUInt32(uncompressedCampFile, offset)
        offset += 4

        CampaignTable(0).LastResupply = BitConverter.ToUInt32(uncompressedCampFile, offset)
        offset += 4

        CampaignTable(0).LastRepair = BitConverter.ToUInt32(uncompressedCampFile, offset)
        offset += 4

        CampaignTable(0).LastReinforcement = BitConverter.ToUInt32(uncompressedCampFile, offset)
        offset += 4

        ' Nine Shorts (18 bytes) follow, from 1920 to 1938.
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

        ' Eight single-byte fields follow, from 1938 to 1946.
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

        ' The bullseye coordinates are two Shorts at 1946 and 1948, so the name fields begin at
        ' 1950.
        CampaignTable(0).BullseyeX = BitConverter.ToInt16(uncompressedCampFile, offset)
        offset += 2

        CampaignTable(0).BullseyeY = BitConverter.ToInt16(uncompressedCampFile, offset)
        offset += 2

        ' The four 40-byte name fields occupy offsets 1950 to 2109. Their raw text, NUL padding
        ' included, is passed to L.FixName.
        CampaignTable(0).TheaterName = L.FixName(New String(System.Text.Encoding.Default.GetChars(uncompressedCampFile, offset, 40)))
        offset += 40

        CampaignTable(0).Scenario = L.FixName(New String(System.Text.Encoding.Default.GetChars(uncompressedCampFile, offset, 40)))
        offset += 40

        CampaignTable(0).SaveFile = L.FixName(System.Text.Encoding.Default.GetString(uncompressedCampFile, offset, 40))
        offset += 40

        CampaignTable(0).UIName = L.FixName(New String(System.Text.Encoding.Default.GetChars(uncompressedCampFile, offset, 40)))
        offset += 40

        ' PlayerSquadronID is read as two UIntegers, num_ then creator_, the same order used for
        ' squadron ids further down. It ends at 2118, where the recent-event count begins.
        CampaignTable(0).PlayerSquadronID.num_ = BitConverter.ToUInt32(uncompressedCampFile, offset)
        offset += 4

        CampaignTable(0).PlayerSquadronID.creator_ = BitConverter.ToUInt32(uncompressedCampFile, offset)
        offset += 4

        CampaignTable(0).NumRecentEventEntries = BitConverter.ToInt16(uncompressedCampFile, offset)
        offset += 2

        ' A count of 0 gives ReDim (-1), which leaves an empty array, and the If then skips the
        ' loop.
        ReDim Preserve CampaignTable(0).RecentEventEntries(CampaignTable(0).NumRecentEventEntries - 1)
        If CampaignTable(0).NumRecentEventEntries > 0 Then
            For index As Integer = 0 To CampaignTable(0).NumRecentEventEntries - 1 Step +1
                Dim EvObj As New F4Structs.EventNode
                With EvObj
                    ' Each event node has a fixed 22-byte head followed by eventTextSize bytes of
                    ' text. With eventTextSize 30, one entry uses 52 bytes. The 10 skipped bytes
                    ' (filler, data, ev) are stepped over and not stored.
                    .x = BitConverter.ToInt16(uncompressedCampFile, offset)
                    offset += 2
                    .y = BitConverter.ToInt16(uncompressedCampFile, offset)
                    offset += 2
                    .time = BitConverter.ToUInt32(uncompressedCampFile, offset)
                    offset += 4
                    .flags = Buffer.GetByte(uncompressedCampFile, offset)
                    offset += 1
                    .Team = Buffer.GetByte(uncompressedCampFile, offset)
                    offset += 1
                    offset += 2 'filler[2] in c++ struct
                    offset += 4 'data in c++ struct
                    offset += 4 'ev in c++ struct
                    .eventTextSize = BitConverter.ToUInt16(uncompressedCampFile, offset)
                    offset += 2
                    ' The text length comes from the UShort just read rather than from a
                    ' terminator, so the offset stays aligned for any text content.
                    .eventText = System.Text.Encoding.Default.GetString(uncompressedCampFile, offset, .eventTextSize)
                    offset += .eventTextSize
                    ' EvObj is a fresh node on each pass, so each array slot gets its own entry.
                    CampaignTable(0).RecentEventEntries(index) = EvObj
                End With
            Next
        End If

        CampaignTable(0).NumPriorityEventEntries = BitConverter.ToInt16(uncompressedCampFile, offset)
        offset += 2

        ' Same layout and empty-array handling as the recent-event list above.
        ReDim Preserve CampaignTable(0).PriorityEventEntries(CampaignTable(0).NumPriorityEventEntries - 1)
        If CampaignTable(0).NumPriorityEventEntries > 0 Then
            For index As Integer = 0 To CampaignTable(0).NumPriorityEventEntries - 1 Step +1
                Dim EvObj As New F4Structs.EventNode
                With EvObj
                    .x = BitConverter.ToInt16(uncompressedCampFile, offset)
                    offset += 2
                    .y = BitConverter.ToInt16(uncompressedCampFile, offset)
                    offset += 2
                    .time = BitConverter.ToUInt32(uncompressedCampFile, offset)
                    offset += 4
                    .flags = Buffer.GetByte(uncompressedCampFile, offset)
                    offset += 1
                    .Team = Buffer.GetByte(uncompressedCampFile, offset)
                    offset += 1
                    offset += 2 'filler[2] in c++ struct
                    offset += 4 'data in c++ struct
                    offset += 4 'ev in c++ struct
                    .eventTextSize = BitConverter.ToUInt16(uncompressedCampFile, offset)
                    offset += 2
                    .eventText = System.Text.Encoding.Default.GetString(uncompressedCampFile, offset, .eventTextSize)
                    offset += .eventTextSize
                    CampaignTable(0).PriorityEventEntries(index) = EvObj
                End With
            Next
        End If

        ' CampMapSize is a UShort, so the map can hold at most 65535 bytes.
        CampaignTable(0).CampMapSize = BitConverter.ToUInt16(uncompressedCampFile, offset)
        offset += 2

        ' Subtracting the Integer 1 from the UShort widens the result to Integer. A size of 0
        ' therefore gives bound -1: an empty array and a loop that runs zero times, with no If
        ' guard needed.
        ReDim Preserve CampaignTable(0).CampMap(CampaignTable(0).CampMapSize - 1)
        For index As Integer = 0 To CampaignTable(0).CampMapSize - 1 Step +1
            CampaignTable(0).CampMap(index) = Buffer.GetByte(uncompressedCampFile, offset)
            offset += 1
        Next

        ' LastIndexNum is read between the map and the squadron list, so it must stay in this
        ' position.
        CampaignTable(0).LastIndexNum = BitConverter.ToInt16(uncompressedCampFile, offset)
        offset += 2

        CampaignTable(0).NumAvailableSquadrons = BitConverter.ToInt16(uncompressedCampFile, offset)
        offset += 2

        ' Each squadron record has 27 fixed bytes. Files with intFileVer of 102 or more add 169
        ' bytes (196 in total); older files add 41 (68 in total). The version branch therefore
        ' decides where every later record and the trailing fields start.
        ReDim Preserve CampaignTable(0).SquadInfo(CampaignTable(0).NumAvailableSquadrons - 1)
        For index As Integer = 0 To CampaignTable(0).NumAvailableSquadrons - 1 Step +1
            CampaignTable(0).SquadInfo(index).X = BitConverter.ToSingle(uncompressedCampFile, offset)
            offset += 4

            CampaignTable(0).SquadInfo(index).Y = BitConverter.ToSingle(uncompressedCampFile, offset)
            offset += 4

            CampaignTable(0).SquadInfo(index).id.num_ = BitConverter.ToUInt32(uncompressedCampFile, offset)
            offset += 4

            CampaignTable(0).SquadInfo(index).id.creator_ = BitConverter.ToUInt32(uncompressedCampFile, offset)
            offset += 4

            CampaignTable(0).SquadInfo(index).descriptionIndex = BitConverter.ToInt16(uncompressedCampFile, offset)
            offset += 2

            CampaignTable(0).SquadInfo(index).nameId = BitConverter.ToInt16(uncompressedCampFile, offset)
            offset += 2

            CampaignTable(0).SquadInfo(index).airbaseIcon = BitConverter.ToInt16(uncompressedCampFile, offset)
            offset += 2

            CampaignTable(0).SquadInfo(index).squadronPath = BitConverter.ToInt16(uncompressedCampFile, offset)
            offset += 2

            CampaignTable(0).SquadInfo(index).specialty = Buffer.GetByte(uncompressedCampFile, offset)
            offset += 1

            CampaignTable(0).SquadInfo(index).currentStrength = Buffer.GetByte(uncompressedCampFile, offset)
            offset += 1

            CampaignTable(0).SquadInfo(index).country = Buffer.GetByte(uncompressedCampFile, offset)
            offset += 1
            ' Newer files store an 80-byte airbase name, a padding byte, flags, campId and texSet,
            ' and then an 80-byte squadron name, in that order.
            If intFileVer >= 102 Then

                ReDim Preserve CampaignTable(0).SquadInfo(index).airbaseName(79)
                ' The decoded text goes through L.FixName and is then converted from String to a
                ' Char array by CType.
                CampaignTable(0).SquadInfo(index).airbaseName = CType(L.FixName(System.Text.Encoding.Default.GetString(uncompressedCampFile, offset, 80)), Char())
                offset += 80

                ' The padding byte comes after the airbase name in both layouts, but in the newer
                ' layout it is followed by the extra fields.
                CampaignTable(0).SquadInfo(index).padding = Buffer.GetByte(uncompressedCampFile, offset)
                offset += 1

                CampaignTable(0).SquadInfo(index).flags = BitConverter.ToInt32(uncompressedCampFile, offset)
                offset += 4

                CampaignTable(0).SquadInfo(index).campId = BitConverter.ToInt16(uncompressedCampFile, offset)
                offset += 2

                CampaignTable(0).SquadInfo(index).texSet = BitConverter.ToInt16(uncompressedCampFile, offset)
                offset += 2

                ReDim Preserve CampaignTable(0).SquadInfo(index).squadronName(79)
                CampaignTable(0).SquadInfo(index).squadronName = CType(L.FixName(System.Text.Encoding.Default.GetString(uncompressedCampFile, offset, 80)), Char())
                offset += 80
            Else

                ' Older files carry only a 40-byte airbase name and a padding byte. squadronName
                ' is set to an empty array so it is never left Nothing, while flags, campId and
                ' texSet are not touched.
                ReDim Preserve CampaignTable(0).SquadInfo(index).airbaseName(39)
                CampaignTable(0).SquadInfo(index).airbaseName = CType(L.FixName(System.Text.Encoding.Default.GetString(uncompressedCampFile, offset, 40)), Char())
                offset += 40

                CampaignTable(0).SquadInfo(index).squadronName = "".ToCharArray()

                CampaignTable(0).SquadInfo(index).padding = Buffer.GetByte(uncompressedCampFile, offset)
                offset += 1
            End If

        Next

        ' Four trailing fields totalling 13 bytes close the block. After them, CorrectTeamName
        ' runs; it depends on TheaterName and on the team names decoded above.
        CampaignTable(0).Tempo = Buffer.GetByte(uncompressedCampFile, offset)
        offset += 1

        ' CreatorIP, CreationTime and CreationRand are each 4-byte UIntegers read back to back.
        CampaignTable(0).CreatorIP = BitConverter.ToUInt32(uncompressedCampFile, offset)
        offset += 4

        CampaignTable(0).CreationTime = BitConverter.ToUInt32(uncompressedCampFile, offset)
        offset += 4

        CampaignTable(0).CreationRand = BitConverter.ToUInt32(uncompressedCampFile, offset)
        offset += 4

        'If its Israel 'Friendly of Demons' fix it here
        CorrectTeamName()

    End Sub

    ''' <summary>
    ''' When the loaded theater is named Israel, this renames to Israel a team whose trimmed name is
    ''' ATO. It depends on ReadCampaign having already set TheaterName and filled
    ''' TeamBasicInfoTable.
    ''' </summary>
    Private Sub CorrectTeamName()
        'If its Israel 'Friendly of Demons' fix it here
        If CampaignTable(0).TheaterName = "Israel" Then
            ' The loop walks the whole length of TeamBasicInfoTable, not only the eight entries
            ' read from the file.
            For Idx As Integer = 0 To TeamBasicInfoTable.Length - 1
                If Trim(TeamBasicInfoTable(Idx).teamName) = "ATO" Or Trim(TeamBasicInfoTable(Idx).teamName = "ATO l") Then
                    TeamBasicInfoTable(Idx).teamName = "Israel"
                End If
            Next
        End If
    End Sub

#Region "OBD File w/Version"
    ''' <summary>
    ''' Builds an ObdFile from the raw bytes and version, then appends its deltas to
    ''' ObjectiveDeltaTable starting at the current NumObdEntries, so repeated calls accumulate
    ''' rather than replace. Nothing is added when parsing produces no delta list.
    ''' </summary>
    Private Sub ReadObdFile(contents() As Byte, version As Integer, numObjectiveDeltas As Integer)
        Dim obd As New ObdFile(contents, version)

        If obd.deltas Is Nothing Then Return

        For Each objDelta As ObjectiveDeltas In obd.deltas
            ' ObjectiveDeltaTable is written without being resized, so it must already have room
            ' for NumObdEntries plus every new delta.
            ObjectiveDeltaTable(NumObdEntries) = objDelta
            NumObdEntries += 1
        Next
    End Sub
#End Region

#Region "PST File w/Version"
    ''' <summary>
    ''' Follows the same pattern as ReadObdFile for persistent objects. The difference is that
    ''' PersistantTable grows by one slot per object, so it needs no presizing; NumPstEntries keeps
    ''' counting across calls.
    ''' </summary>
    Private Sub ReadPst(contents() As Byte, version As Integer)
        Dim pst As New PstFile(contents, version)

        If pst.persistantObjects Is Nothing Then Return

        For Each persistantObj As F4Structs.PersistantObject In pst.persistantObjects
            ' ReDim Preserve with bound NumPstEntries makes the array exactly one slot longer than
            ' the count before the store.
            ReDim Preserve PersistantTable(NumPstEntries)
            PersistantTable(NumPstEntries) = persistantObj

            NumPstEntries += 1
        Next
    End Sub
#End Region

    ''' <summary>
    ''' Reads actypes.lst from the sim data folder into arrAcList, one line per element, skipping
    ''' the leading lines. If the file is missing, arrAcList keeps its previous contents, and a
    ''' warning appears only when blnFalconInstalled is False.
    ''' </summary>
    Private Sub ReadAcList()
        Dim strFileName As String
        Dim strNewLine As String

        ' simdatadir is concatenated directly, so it must end with a path separator for this path
        ' to resolve.
        strFileName = simdatadir & "ACDATA\actypes.lst"

        If System.IO.File.Exists(strFileName) = False Then
            If blnFalconInstalled = False Then
                MessageBox.Show("File does not exists! " & strFileName, "Caution", MessageBoxButtons.OK)
            End If
            Exit Sub
        End If

        ' Existing entries are blanked before the array is rebuilt below.
        If arrAcList IsNot Nothing Then Array.Clear(arrAcList, 0, arrAcList.Length)

        Dim fs As New System.IO.FileStream(strFileName, IO.FileMode.Open, IO.FileAccess.Read)
        Dim r As New System.IO.StreamReader(fs)
        Dim sLength As Integer
        Dim arrTempList() As String

        sLength = 0
        ' arrTempList starts with one slot that is never filled, and gains one slot per line, so
        ' the first line read lands at index 1. arrAcList is reset to empty and grows by one in
        ' the same loop, ending with one slot per line read.
        ReDim arrTempList(0)
        ReDim Preserve arrAcList(-1)

        Try
            Do While r.EndOfStream = False
                ReDim Preserve arrTempList(arrTempList.Length)
                ReDim Preserve arrAcList(arrAcList.Length)

                sLength = arrTempList.Length - 1
                strNewLine = r.ReadLine()
                arrTempList(sLength) = strNewLine
            Loop
            fs.Close()

            ' Worked case: after 10 lines, arrTempList has 11 slots, so indices 2 to 10 are
            ' copied, which puts 9 entries into the first 9 of arrAcList's 10 slots.
            Array.Copy(arrTempList, 2, arrAcList, 0, (arrTempList.Length - 2)) 'Remove the first 2 lines and put the rest in the ArrAcList

        Catch ex As Exception
            ' A read failure is reported in a message box instead of being rethrown, so callers
            ' continue with whatever arrAcList holds.
            MessageBox.Show("An error has occurred with reading the file " & ex.Message, "Open", MessageBoxButtons.OK, MessageBoxIcon.Error)
            fs.Close()
        End Try
        fs.Close()

    End Sub

    ''' <summary>
    ''' Fills AcRackGroup(0) through AcRackGroup(15) with the values of hardpoint1Grp through
    ''' hardpoint16Grp from the aircraft's .dat file. Veh indexes VehicleDataEntries; its Index
    ''' selects a classTableEntries entry, whose vehicleDataIndex goes to GetSimAcName to form the
    ''' file name. If the file is absent, AcRackGroup keeps its previous values.
    ''' </summary>
    Public Sub ReadAcRackGroup(Veh As Integer)
        Dim strSimAcName As String
        Dim iLine As Integer
        Dim strNewLine As String
        Dim arrTempList() As String
        Dim sLength As Integer
        Dim VehNr As Integer
        Dim AcRecNr As Integer
        Dim strFileName As String
        Dim fs As IO.FileStream
        Dim r As IO.StreamReader

        ' This three-step lookup (vehicle entry, class entry, then SimACDefEntries inside
        ' GetSimAcName) has to resolve before any file is opened.
        VehNr = VehicleDataEntries(Veh).Index
        AcRecNr = classTableEntries(VehNr).vehicleDataIndex
        strSimAcName = GetSimAcName(AcRecNr)


        strFileName = simdatadir & "acdata\" & strSimAcName & ".dat"
        If System.IO.File.Exists(strFileName) = False Then Exit Sub
        ' Starting from an empty array, line k of the file lands at index k-1.
        ReDim arrTempList(-1)
        fs = New System.IO.FileStream(strFileName, IO.FileMode.Open, IO.FileAccess.Read)
        r = New System.IO.StreamReader(fs)
        sLength = 0
        Try
            Do While r.EndOfStream = False
                ReDim Preserve arrTempList(arrTempList.Length)
                sLength = arrTempList.Length - 1
                strNewLine = r.ReadLine
                ' Tabs become spaces so that the space-terminated key search in FindAuxLine also
                ' matches keys separated from their value by a tab.
                strNewLine = strNewLine.Replace(ControlChars.Tab, " ")
                arrTempList(sLength) = strNewLine
            Loop
            fs.Close()
        Catch ex As Exception
            MessageBox.Show("An error has occurred with reading the file " & ex.Message, "Open", MessageBoxButtons.OK, MessageBoxIcon.Error)
            fs.Close()
        End Try
        fs.Close()
        fs.Dispose()

        ' A missing key gives line -1, and FindAuxString then returns its default. The Integer 0
        ' passed here converts implicitly to the String "0".
        iLine = FindAuxLine(arrTempList, "hardpoint1Grp")
        AcRackGroup(0) = FindAuxString(arrTempList, "hardpoint1Grp", iLine, 0)
        iLine = FindAuxLine(arrTempList, "hardpoint2Grp")
        AcRackGroup(1) = FindAuxString(arrTempList, "hardpoint2Grp", iLine, 0)
        iLine = FindAuxLine(arrTempList, "hardpoint3Grp")
        AcRackGroup(2) = FindAuxString(arrTempList, "hardpoint3Grp", iLine, 0)
        iLine = FindAuxLine(arrTempList, "hardpoint4Grp")
        AcRackGroup(3) = FindAuxString(arrTempList, "hardpoint4Grp", iLine, 0)
        iLine = FindAuxLine(arrTempList, "hardpoint5Grp")
        AcRackGroup(4) = FindAuxString(arrTempList, "hardpoint5Grp", iLine, 0)
        iLine = FindAuxLine(arrTempList, "hardpoint6Grp")
        AcRackGroup(5) = FindAuxString(arrTempList, "hardpoint6Grp", iLine, 0)
        iLine = FindAuxLine(arrTempList, "hardpoint7Grp")
        AcRackGroup(6) = FindAuxString(arrTempList, "hardpoint7Grp", iLine, 0)
        iLine = FindAuxLine(arrTempList, "hardpoint8Grp")
        AcRackGroup(7) = FindAuxString(arrTempList, "hardpoint8Grp", iLine, 0)
        iLine = FindAuxLine(arrTempList, "hardpoint9Grp")
        AcRackGroup(8) = FindAuxString(arrTempList, "hardpoint9Grp", iLine, 0)
        iLine = FindAuxLine(arrTempList, "hardpoint10Grp")
        AcRackGroup(9) = FindAuxString(arrTempList, "hardpoint10Grp", iLine, 0)
        iLine = FindAuxLine(arrTempList, "hardpoint11Grp")
        AcRackGroup(10) = FindAuxString(arrTempList, "hardpoint11Grp", iLine, 0)
        iLine = FindAuxLine(arrTempList, "hardpoint12Grp")
        AcRackGroup(11) = FindAuxString(arrTempList, "hardpoint12Grp", iLine, 0)
        iLine = FindAuxLine(arrTempList, "hardpoint13Grp")
        AcRackGroup(12) = FindAuxString(arrTempList, "hardpoint13Grp", iLine, 0)
        iLine = FindAuxLine(arrTempList, "hardpoint14Grp")
        AcRackGroup(13) = FindAuxString(arrTempList, "hardpoint14Grp", iLine, 0)
        iLine = FindAuxLine(arrTempList, "hardpoint15Grp")
        AcRackGroup(14) = FindAuxString(arrTempList, "hardpoint15Grp", iLine, 0)
        iLine = FindAuxLine(arrTempList, "hardpoint16Grp")
        AcRackGroup(15) = FindAuxString(arrTempList, "hardpoint16Grp", iLine, 0)

    End Sub

    ''' <summary>
    ''' Returns the index of the first line that contains the key followed by a space, comparing in
    ''' lower case, or -1 when no line does. Because Contains is used, the key can appear anywhere
    ''' in the line, not only at its start.
    ''' </summary>
    Private Function FindAuxLine(arrLines() As String, Auxiliary As String) As Integer
        Dim s As String
        Dim i As Integer
        Dim Idx As Integer
        i = -1
        s = LCase(Auxiliary) & " "

        For Idx = 0 To arrLines.Length - 1
            ' The line is lowercased on every comparison, so the original casing in arrLines is
            ' left unchanged for later use.
            If LCase(arrLines(Idx)).Contains(s) Then
                FindAuxLine = Idx
                Exit Function
            End If
        Next
        FindAuxLine = i
    End Function

    ''' <summary>
    ''' Returns the value that follows the key on the given line, or DefaultValue when LineNr is -1
    ''' or that line does not contain the key followed by a space. The original-case line is passed
    ''' through SH.CutFirstWordSpace, and that result through SH.FirstWordSpace, which gives the
    ''' returned value.
    ''' </summary>
    Private Function FindAuxString(arrLines() As String, Auxiliary As String, LineNr As Integer, DefaultValue As String) As String
        Dim strLine As String
        Dim strValue As String
        Dim s As String
        Dim Line2 As String
        Dim iWord As String

        ' -1 is FindAuxLine's not-found result; returning early avoids indexing the array with it.
        If LineNr = -1 Then
            FindAuxString = DefaultValue
            Exit Function
        End If

        strValue = DefaultValue
        s = LCase(Auxiliary) & " "
        strLine = arrLines(LineNr)

        ' The key is checked again on the chosen line, so a LineNr taken from a different search
        ' still falls back to DefaultValue.
        If LCase(arrLines(LineNr)).Contains(s) Then
            Line2 = SH.CutFirstWordSpace(strLine)
            iWord = SH.FirstWordSpace(Line2)
            strValue = iWord
            FindAuxString = strValue
            Exit Function
        End If
        FindAuxString = strValue
    End Function

    ''' <summary>
    ''' Maps a SimACDefEntries index to an aircraft name in arrAcList through its airframeIdx. When
    ''' airframeIdx is past the end of the list, or arrAcList is Nothing, the index number itself is
    ''' returned as text. An Nr outside SimACDefEntries gives "Error", but only when the list
    ''' exists. Example: airframeIdx 5 with a 3-entry list returns "5".
    ''' </summary>
    Private Function GetSimAcName(Nr As Integer) As String
        Dim S As String
        Dim index As Integer

        If arrAcList Is Nothing = False Then
            If Nr < SimACDefEntries.Length Then
                index = SimACDefEntries(Nr).airframeIdx
                ' arrAcList.Length - 1 is the last valid index, so an airframeIdx equal to the
                ' length already counts as out of range.
                If index > arrAcList.Length - 1 Then
                    S = SimACDefEntries(Nr).airframeIdx
                    Return S
                End If
                S = arrAcList(index)
            Else
                S = "Error"
            End If
        Else
            S = SimACDefEntries(Nr).airframeIdx
        End If

        Return S
    End Function

#Region "Read Config Params"
    ''' <summary>
    ''' Reads g_bUseXmlDatabase and g_sTileSet, plus keys gated by version, from Falcon BMS.cfg,
    ''' then calls ReadBmsUserCfg. The order matters: the user values are applied second, so they
    ''' win wherever they are flagged.
    ''' </summary>
    Private Sub ReadBmsCfg()
        Dim clsBms As New clsBmsConfig
        Dim ConfigFile As String
        Dim blnFirstTime As Boolean = False
        ConfigFile = strFalconDir & "\User\Config\Falcon BMS.cfg"
        ' The config path is built from strFalconDir, which therefore must be set before this
        ' runs.
        g_bUseXmlDatabase = clsBms.ReadBmsCfgBool(ConfigFile, "g_bUseXmlDatabase", blnFirstTime)
        g_sTileSet = clsBms.ReadBmsCfgString(ConfigFile, "g_sTileSet", blnFirstTime)

        ' g_bEnableNewTerrain is read only when MinorPart is 36 or more; otherwise it keeps
        ' whatever value it already had.
        If MinorPart >= 36 Then
            g_bEnableNewTerrain = clsBms.ReadBmsCfgBool(ConfigFile, "g_bEnableNewTerrain", blnFirstTime)
        End If
        ' Both MinorPart >= 36 and Build >= 22512 must hold for g_nObjectiveDataReadMode to be
        ' read from the file; otherwise it is fixed at 1. For example, MinorPart 36 with Build
        ' 22000 gives 1.
        If MinorPart >= 36 And Build >= 22512 Then
            g_nObjectiveDataReadMode = clsBms.ReadBmsCfgInteger(ConfigFile, "g_nObjectiveDataReadMode", blnFirstTime)
        Else
            g_nObjectiveDataReadMode = 1
        End If

        ReadBmsUserCfg()
    End Sub

    ''' <summary>
    ''' Reads the same keys from Falcon BMS User.cfg and assigns each global only when blnFirstTime
    ''' is True after that read, so values from ReadBmsCfg otherwise stay in place. The same version
    ''' gates apply here, so on older versions the gated keys are never overridden.
    ''' </summary>
    Private Sub ReadBmsUserCfg()
        Dim clsBms As New clsBmsConfig
        Dim ConfigFile As String
        Dim blnFirstTime As Boolean = False
        Dim blnTmpBool As Boolean
        Dim iTmpInt As Integer
        Dim strTmpStr As String
        ConfigFile = strFalconDir & "\User\Config\Falcon BMS User.cfg"
        blnTmpBool = clsBms.ReadBmsCfgBool(ConfigFile, "g_bUseXmlDatabase", blnFirstTime)
        ' The check relies on the reader reporting through blnFirstTime; the value read is
        ' discarded when the flag stays False.
        If blnFirstTime = True Then
            g_bUseXmlDatabase = blnTmpBool
        End If

        If MinorPart >= 36 Then
            blnTmpBool = clsBms.ReadBmsCfgBool(ConfigFile, "g_bEnableNewTerrain", blnFirstTime)
            If blnFirstTime = True Then
                g_bEnableNewTerrain = blnTmpBool
            End If
        End If
        If MinorPart >= 36 And Build >= 22512 Then
            iTmpInt = clsBms.ReadBmsCfgInteger(ConfigFile, "g_nObjectiveDataReadMode", blnFirstTime)
            If blnFirstTime = True Then
                g_nObjectiveDataReadMode = iTmpInt
            End If
        End If

        strTmpStr = clsBms.ReadBmsCfgString(ConfigFile, "g_sTileSet", blnFirstTime)
        If blnFirstTime = True Then
            g_sTileSet = strTmpStr
        End If

    End Sub
#End Region

#Region "UNI File w/Version"
    ''' <summary>
    ''' Parses the unit file through UniFile and sorts each unit by runtime type. Flight, Package
    ''' and Squadron (all AirUnit) each go to their own table, Battalion and Brigade (GroundUnit) to
    ''' theirs, and TaskForce to TaskForceTable, each with its own counter. Every unit, whether or
    ''' not it matches a type, is also appended to UnitTable. The classTableEntries parameter hides
    ''' the member of the same name within this method.
    ''' </summary>
    Private Sub ReadUniFile(ByVal classTableEntries As F4Structs.Falcon4EntityClassType(), ByVal version As Integer, ByVal contents As Byte())
        Dim uf As New UniFile(contents, version, classTableEntries)
        Dim units() As Unit
        units = uf.units
        ' A file that yields no unit array leaves every table and counter unchanged.
        If Not units Is Nothing Then
            For Each u As Unit In units
                ' The locals that follow only copy fields out of the unit; apart from the waypoint
                ' formation change, nothing in the unit is modified.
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
                ' Flight, Package and Squadron are tested only inside the AirUnit branch, and
                ' Battalion and Brigade only inside GroundUnit. An air or ground unit of another
                ' subtype therefore reaches only UnitTable.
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
                        ' For builds after 13261, each waypoint's Formation byte is reduced to its
                        ' low four bits; for example, &H93 becomes 3. This changes the Flight
                        ' object that is then stored in FlightTable.
                        If Build > 13261 Then
                            For i As Integer = 0 To a.waypoints.Length - 1
                                Dim dummy2 As Byte = a.waypoints(i).Formation
                                Dim f As Integer = dummy2 And &HF
                                Dim x_ As Integer = (((dummy2 >> 4) And &HF) - 8)
                                a.waypoints(i).Formation = f
                            Next
                        End If
                        ' Each typed table grows by one with ReDim Preserve before the store, so
                        ' FlightNR, PackageNR, SquadNR, BattalionNR, BrigadeNR and TaskForceNR act
                        ' as both write index and filled length.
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
                    ' A GroundUnit that is neither Battalion nor Brigade has its orders, division
                    ' and aobj copied out but is stored only in UnitTable.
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
                ' UnitTable's current Length sets the new upper bound, so it must already be a
                ' non-Nothing array before the first call; UnitNR is the index written.
                ReDim Preserve UnitTable(UnitTable.Length)
                UnitTable(UnitNR) = u
                UnitNR += 1

            Next
        End If

    End Sub
#End Region

#Region "Campaign file structures"
    ''' <summary>
    ''' The campaign block (.CMP) as ReadCampaign fills it, field by field in file order.
    ''' </summary>
    Public Structure CampaignClassDataType
        Dim CurrentTime As UInteger
        Dim StartTime As UInteger
        Dim TimeLimit As UInteger
        Dim TE_VictoryPoints As Integer
        Dim TE_Type As Integer
        Dim TE_number_teams As Integer
        ''' <summary>
        ''' ReadCampaign sizes TE_number_aircraft, TE_number_f16s and TE_team_pts to 8 entries each.
        ''' </summary>
        Dim TE_number_aircraft() As Integer
        Dim TE_number_f16s() As Integer
        Dim TE_team As Integer
        Dim TE_team_pts() As Integer
        Dim TE_flags As Integer
        Dim LastMajorEvent As UInteger
        Dim LastResupply As UInteger
        Dim LastRepair As UInteger
        Dim LastReinforcement As UInteger
        Dim TimeStamp As Short
        Dim Group As Short
        Dim GroundRatio As Short
        Dim AirRatio As Short
        Dim AirDefenseRatio As Short
        Dim NavalRatio As Short
        Dim Brief As Short
        Dim TheaterSizeX As Short
        Dim TheaterSizeY As Short
        Dim CurrentDay As Byte
        Dim ActiveTeam As Byte
        Dim DayZero As Byte
        Dim EndgameResult As Byte
        Dim Situation As Byte
        Dim EnemyAirExp As Byte
        Dim EnemyADExp As Byte
        Dim BullseyeName As Byte
        Dim BullseyeX As Short
        Dim BullseyeY As Short
        ''' <summary>
        ''' TheaterName, Scenario, SaveFile and UIName each come from a 40-byte field after
        ''' L.FixName; TheaterName is also what CorrectTeamName tests.
        ''' </summary>
        Dim TheaterName As String
        Dim Scenario As String
        Dim SaveFile As String
        Dim UIName As String
        Dim PlayerSquadronID As F4Structs.VU_ID
        Dim NumRecentEventEntries As Short
        ''' <summary>
        ''' Holds NumRecentEventEntries nodes; it is empty when the count is 0. PriorityEventEntries
        ''' follows the same rule with its own count.
        ''' </summary>
        Dim RecentEventEntries() As F4Structs.EventNode
        Dim NumPriorityEventEntries As Short
        Dim PriorityEventEntries() As F4Structs.EventNode
        Dim CampMapSize As UShort
        ''' <summary>
        ''' One byte per CampMapSize, copied as read.
        ''' </summary>
        Dim CampMap() As Byte
        Dim LastIndexNum As Short
        Dim NumAvailableSquadrons As Short
        ''' <summary>
        ''' Holds NumAvailableSquadrons records, read as 196 bytes each in files of version 102 or
        ''' later and 68 bytes each before that.
        ''' </summary>
        Dim SquadInfo() As SquadInfo
        Dim Tempo As Byte
        Dim CreatorIP As UInteger
        Dim CreationTime As UInteger
        Dim CreationRand As UInteger
    End Structure

    ''' <summary>
    ''' One squadron entry from the campaign block. squadronName, flags, campId and texSet are read
    ''' only from files of version 102 or later; for older files squadronName is set empty and the
    ''' other three are left as they were.
    ''' </summary>
    Public Structure SquadInfo
        Dim X As Single
        Dim Y As Single
        Dim id As F4Structs.VU_ID
        Dim descriptionIndex As Short
        Dim nameId As Short
        Dim airbaseIcon As Short
        Dim squadronPath As Short
        Dim specialty As Byte
        Dim currentStrength As Byte
        Dim country As Byte
        ''' <summary>
        ''' Built from 80 bytes of source text in newer files and 40 in older ones.
        ''' </summary>
        Dim airbaseName() As Char
        Dim padding As Byte
        Dim flags As Integer
        Dim campId As Short
        Dim texSet As Short
        Dim squadronName() As Char
    End Structure

    ''' <summary>
    ''' One 222-byte team record from the campaign block: flag and colour bytes, a 20-byte name and
    ''' a 200-byte motto.
    ''' </summary>
    Public Structure TeamBasicInfo
        Dim teamFlag As Byte
        Dim teamColor As Byte
        Dim teamName As String
        Dim teamMotto As String
    End Structure

    ''' <summary>
    ''' One entry of the directory of a campaign/TE file: the embedded file's name, and the offset
    ''' and size of its data.
    ''' </summary>
    Public Structure EmbeddedFileInfo
        Dim Name As String
        Dim Offset As UInteger
        Dim Size As UInteger
    End Structure

    ''' <summary>
    ''' Callsigns, Pilots and Political each wrap a single Name string.
    ''' </summary>
    Public Structure Callsigns
        Dim Name As String
    End Structure

    Public Structure Pilots
        Dim Name As String
    End Structure

    Public Structure Political
        Dim Name As String
    End Structure
#End Region
End Class
