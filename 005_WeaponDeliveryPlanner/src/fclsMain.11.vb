Imports System.Windows.Forms
Imports BMSUtils
Imports BMSLocation

Partial Public Class fclsMain
    Inherits System.Windows.Forms.Form


    ' Terrain Revamp

    ''' <summary>
    ''' Reads the campaign block field by field in file order, starting at byte 0 of the already
    ''' uncompressed data. Each read must be followed by an offset step equal to its size, or every
    ''' later field shifts. Nothing checks the buffer length, so truncated data throws from
    ''' BitConverter or Buffer. CampaignTable must already have element 0 and TeamBasicInfoTable at
    ''' least 8 entries. intFileVer must be set before the call, since the squadron layout depends
    ''' on it.
    ''' </summary>
    Private Sub ReadCampaign(uncompressedCampFile As Byte())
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

        ' Fixed at 8 entries, indexes 0 to 7, one per team; the same count of 8 governs the two
        ' arrays below and TeamBasicInfoTable.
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
            TeamBasicInfoTable(index).teamFlag = Buffer.GetByte(uncompressedCampFile, offset)
            offset += 1

            TeamBasicInfoTable(index).teamColor = Buffer.GetByte(uncompressedCampFile, offset)
            offset += 1

            ' The eight team records take 8 × 222 = 1776 bytes. Encoding.Default is the machine's
            ' ANSI code page, so names decode according to local settings.
            TeamBasicInfoTable(index).teamName = Trim(System.Text.Encoding.Default.GetString(uncompressedCampFile, offset, 20))
            offset += 20

            TeamBasicInfoTable(index).teamMotto = Trim(New String(System.Text.Encoding.Default.GetChars(uncompressedCampFile, offset, 200)))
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

        CampaignTable(0).TheaterName = L.FixName(New String(System.Text.Encoding.Default.GetChars(uncompressedCampFile, offset, 40)))
        offset += 40

        CampaignTable(0).Scenario = L.FixName(New String(System.Text.Encoding.Default.GetChars(uncompressedCampFile, offset, 40)))
        offset += 40

        CampaignTable(0).SaveFile = L.FixName(System.Text.Encoding.Default.GetString(uncompressedCampFile, offset, 40))
        offset += 40

        CampaignTable(0).UIName = L.FixName(New String(System.Text.Encoding.Default.GetChars(uncompressedCampFile, offset, 40)))
        offset += 40

        CampaignTable(0).PlayerSquadronID.num_ = BitConverter.ToUInt32(uncompressedCampFile, offset)
        offset += 4

        CampaignTable(0).PlayerSquadronID.creator_ = BitConverter.ToUInt32(uncompressedCampFile, offset)
        offset += 4

        CampaignTable(0).NumRecentEventEntries = BitConverter.ToInt16(uncompressedCampFile, offset)
        offset += 2

        ' A count of 0 gives upper bound -1, which makes an empty array, and the loop is skipped.
        ReDim Preserve CampaignTable(0).RecentEventEntries(CampaignTable(0).NumRecentEventEntries - 1)
        If CampaignTable(0).NumRecentEventEntries > 0 Then
            ' Each event record is 22 fixed bytes plus its text, so an entry with eventTextSize 10
            ' advances offset by 32.
            For index As Integer = 0 To CampaignTable(0).NumRecentEventEntries - 1 Step +1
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
                    ' These 10 bytes sit in the file but are not kept. Dropping the skips would
                    ' read eventTextSize from the wrong position.
                    offset += 2 'filler[2] in c++ struct
                    offset += 4 'data in c++ struct
                    offset += 4 'ev in c++ struct
                    .eventTextSize = BitConverter.ToUInt16(uncompressedCampFile, offset)
                    offset += 2
                    .eventText = System.Text.Encoding.Default.GetString(uncompressedCampFile, offset, .eventTextSize)
                    offset += .eventTextSize
                    CampaignTable(0).RecentEventEntries(index) = EvObj
                End With
            Next
        End If

        CampaignTable(0).NumPriorityEventEntries = BitConverter.ToInt16(uncompressedCampFile, offset)
        offset += 2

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

        CampaignTable(0).CampMapSize = BitConverter.ToUInt16(uncompressedCampFile, offset)
        offset += 2

        ' CampMap holds CampMapSize raw bytes, and a size of zero gives an empty array.
        ReDim Preserve CampaignTable(0).CampMap(CampaignTable(0).CampMapSize - 1)
        For index As Integer = 0 To CampaignTable(0).CampMapSize - 1 Step +1
            CampaignTable(0).CampMap(index) = Buffer.GetByte(uncompressedCampFile, offset)
            offset += 1
        Next

        CampaignTable(0).LastIndexNum = BitConverter.ToInt16(uncompressedCampFile, offset)
        offset += 2

        CampaignTable(0).NumAvailableSquadrons = BitConverter.ToInt16(uncompressedCampFile, offset)
        offset += 2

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
            ' intFileVer selects the squadron record layout. From 102 on, each record is 196
            ' bytes: 27 common bytes plus 80-byte names, padding, flags, campId and texSet. Before
            ' that it is 68 bytes: 27 common bytes plus a 40-byte airbase name and padding, with
            ' no squadron name.
            If intFileVer >= 102 Then

                ReDim Preserve CampaignTable(0).SquadInfo(index).airbaseName(79)
                ' The 80-element array made above is replaced by the converted string, so the
                ' final length follows the string FixName returns.
                CampaignTable(0).SquadInfo(index).airbaseName = CType(L.FixName(System.Text.Encoding.Default.GetString(uncompressedCampFile, offset, 80)), Char())
                offset += 80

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

                ReDim Preserve CampaignTable(0).SquadInfo(index).airbaseName(39)
                CampaignTable(0).SquadInfo(index).airbaseName = CType(L.FixName(System.Text.Encoding.Default.GetString(uncompressedCampFile, offset, 40)), Char())
                offset += 40

                ' Old files carry no squadron name, so the field gets an empty array rather than
                ' Nothing.
                CampaignTable(0).SquadInfo(index).squadronName = "".ToCharArray()

                CampaignTable(0).SquadInfo(index).padding = Buffer.GetByte(uncompressedCampFile, offset)
                offset += 1
            End If

        Next

        CampaignTable(0).Tempo = Buffer.GetByte(uncompressedCampFile, offset)
        offset += 1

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
    ''' Needs TheaterName and the team table already read, so the call must stay at the end of
    ''' ReadCampaign. It acts only when TheaterName is exactly "Israel"; other theaters keep their
    ''' stored names.
    ''' </summary>
    Private Sub CorrectTeamName()
        'If its Israel 'Friendly of Demons' fix it here
        If CampaignTable(0).TheaterName = "Israel" Then
            For Idx As Integer = 0 To TeamBasicInfoTable.Length - 1
                If Trim(TeamBasicInfoTable(Idx).teamName) = "ATO" Or Trim(TeamBasicInfoTable(Idx).teamName = "ATO l") Then
                    TeamBasicInfoTable(Idx).teamName = "Israel"
                End If
            Next
        End If
    End Sub

#Region "OBD File w/Version"
    ''' <summary>
    ''' ObjectiveDeltaTable is written by index without resizing, so the caller must size it for
    ''' every delta. NumObdEntries is not reset here, so repeated calls append after earlier
    ''' entries. When the file yields no deltas nothing changes.
    ''' </summary>
    Private Sub ReadObdFile(contents() As Byte, version As Integer, numObjectiveDeltas As Integer)
        Dim obd As New ObdFile(contents, version)

        If obd.deltas Is Nothing Then Return

        For Each objDelta As ObjectiveDeltas In obd.deltas
            ObjectiveDeltaTable(NumObdEntries) = objDelta
            NumObdEntries += 1
        Next
    End Sub
#End Region

#Region "PST File w/Version"
    ''' <summary>
    ''' Grows PersistantTable by one slot per object, appending after NumPstEntries, which is not
    ''' reset here. A file with no objects leaves table and count as they were.
    ''' </summary>
    Private Sub ReadPst(contents() As Byte, version As Integer)
        Dim pst As New PstFile(contents, version)

        If pst.persistantObjects Is Nothing Then Return

        For Each persistantObj As F4Structs.PersistantObject In pst.persistantObjects
            ReDim Preserve PersistantTable(NumPstEntries)
            PersistantTable(NumPstEntries) = persistantObj

            NumPstEntries += 1
        Next
    End Sub
#End Region

    Private Sub ReadAcList()
        Dim strFileName As String
        Dim strNewLine As String

        strFileName = simdatadir & "ACDATA\actypes.lst"

        ' When the simulator is installed a missing list is silent, and arrAcList keeps its
        ' previous contents.
        If System.IO.File.Exists(strFileName) = False Then
            If blnFalconInstalled = False Then
                MessageBox.Show("File does not exists! " & strFileName, "Caution", MessageBoxButtons.OK)
            End If
            Exit Sub
        End If

        ' Clears old names before rebuilding. The ReDim below then shrinks the array to zero
        ' length, so it grows in step with the lines read.
        If arrAcList IsNot Nothing Then Array.Clear(arrAcList, 0, arrAcList.Length)

        Dim fs As New System.IO.FileStream(strFileName, IO.FileMode.Open)
        Dim r As New System.IO.StreamReader(fs)
        Dim sLength As Integer
        Dim arrTempList() As String

        sLength = 0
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

            ' arrTempList(0) is never filled and file line k lands at index k, so copying from
            ' index 2 drops the empty slot and only the first file line. arrAcList(i) then holds
            ' file line i + 2. Its last slot stays empty because it grew once per line read. An
            ' empty file gives a copy length of -1, which throws and lands in the Catch.
            Array.Copy(arrTempList, 2, arrAcList, 0, (arrTempList.Length - 2)) 'Remove the first 2 lines and put the rest in the ArrAcList

        Catch ex As Exception
            MessageBox.Show("An error has occurred with reading the file " & ex.Message, "Open", MessageBoxButtons.OK, MessageBoxIcon.Error)
            fs.Close()
        End Try
        fs.Close()

    End Sub

    ''' <summary>
    ''' Veh indexes VehicleDataEntries. The chain runs through classTableEntries and SimACDefEntries
    ''' to a name from arrAcList, which names the .dat file. AcRackGroup must hold at least 16
    ''' slots, and slot i receives hardpoint(i+1)Grp. A missing file returns without touching
    ''' AcRackGroup.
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

        VehNr = VehicleDataEntries(Veh).Index
        AcRecNr = classTableEntries(VehNr).vehicleDataIndex
        strSimAcName = GetSimAcName(AcRecNr)


        strFileName = simdatadir & "acdata\" & strSimAcName & ".dat"
        If System.IO.File.Exists(strFileName) = False Then Exit Sub
        ReDim arrTempList(-1)
        fs = New System.IO.FileStream(strFileName, IO.FileMode.Open)
        r = New System.IO.StreamReader(fs)
        sLength = 0
        Try
            Do While r.EndOfStream = False
                ReDim Preserve arrTempList(arrTempList.Length)
                sLength = arrTempList.Length - 1
                strNewLine = r.ReadLine
                ' Tabs become spaces because both lookups below only recognise a key followed by a
                ' space, so a tab-separated key would otherwise be missed.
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

        ' A key not found gives line -1, and the default 0 comes back as the text "0".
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
    ''' Matches the key plus one trailing space, case-insensitively, anywhere in a line, and returns
    ''' the first matching index or -1. The trailing space keeps "hardpoint1Grp" from matching a
    ''' "hardpoint10Grp" line.
    ''' </summary>
    Private Function FindAuxLine(arrLines() As String, Auxiliary As String) As Integer
        Dim s As String
        Dim i As Integer
        Dim Idx As Integer
        i = -1
        s = LCase(Auxiliary) & " "

        For Idx = 0 To arrLines.Length - 1
            If LCase(arrLines(Idx)).Contains(s) Then
                FindAuxLine = Idx
                Exit Function
            End If
        Next
        FindAuxLine = i
    End Function

    ''' <summary>
    ''' Returns DefaultValue when LineNr is -1; otherwise the value is taken from what follows the
    ''' line's first space-separated word. The containment check always passes when LineNr came from
    ''' FindAuxLine with the same key.
    ''' </summary>
    Private Function FindAuxString(arrLines() As String, Auxiliary As String, LineNr As Integer, DefaultValue As String) As String
        Dim strLine As String
        Dim strValue As String
        Dim s As String
        Dim Line2 As String
        Dim iWord As String

        If LineNr = -1 Then
            FindAuxString = DefaultValue
            Exit Function
        End If

        strValue = DefaultValue
        s = LCase(Auxiliary) & " "
        strLine = arrLines(LineNr)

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
    ''' Names come from arrAcList when it is loaded. An airframeIdx past the list's end, or a list
    ''' never loaded, yields the index itself as text, so the caller then looks for a file such as
    ''' "12.dat". With the list loaded, an Nr past SimACDefEntries yields "Error".
    ''' </summary>
    Private Function GetSimAcName(Nr As Integer) As String
        Dim S As String
        Dim index As Integer

        If arrAcList Is Nothing = False Then
            If Nr < SimACDefEntries.Length Then
                index = SimACDefEntries(Nr).airframeIdx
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
    ''' Reads the main config first and lets ReadBmsUserCfg override it, so the call order matters.
    ''' MinorPart and Build must be set before this runs. Below MinorPart 36, g_bEnableNewTerrain is
    ''' not read. Unless MinorPart is at least 36 and Build at least 22512, g_nObjectiveDataReadMode
    ''' is fixed at 1.
    ''' </summary>
    Private Sub ReadBmsCfg()
        Dim clsBms As New clsBmsConfig
        Dim ConfigFile As String
        Dim blnFirstTime As Boolean = False
        ConfigFile = strFalconDir & "\User\Config\Falcon BMS.cfg"
        g_bUseXmlDatabase = clsBms.ReadBmsCfgBool(ConfigFile, "g_bUseXmlDatabase", blnFirstTime)
        g_sTileSet = clsBms.ReadBmsCfgString(ConfigFile, "g_sTileSet", blnFirstTime)

        If MinorPart >= 36 Then
            g_bEnableNewTerrain = clsBms.ReadBmsCfgBool(ConfigFile, "g_bEnableNewTerrain", blnFirstTime)
        End If
        If MinorPart >= 36 And Build >= 22512 Then
            g_nObjectiveDataReadMode = clsBms.ReadBmsCfgInteger(ConfigFile, "g_nObjectiveDataReadMode", blnFirstTime)
        Else
            g_nObjectiveDataReadMode = 1
        End If

        ReadBmsUserCfg()
    End Sub

    ''' <summary>
    ''' Each user value replaces the main config value only when blnFirstTime is True after its
    ''' read; otherwise the value from Falcon BMS.cfg stands.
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
End Class
