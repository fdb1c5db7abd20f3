' Loads the program's theater-dependent reference data and switches the active theater.
' ReadWdpDatabase scans each folder under Database for a Theater.xml plus optional Countries,
' Airports and Areas XML files, and appends them to shared tables, renumbering ids so that rows
' from different theaters do not collide. SetTheater then uses those tables and the installed
' theater list to pick directories; load terrain, strings, MagVar and PPT data; set the map origin
' and extent; and rebuild the airbase coordinate list for the selected theater. The smaller
' readers fill the feature table, four flight numbers parsed from a comma-separated string, and
' vehicle-to-PPT name pairs.
Option Strict On
Option Explicit On
Option Infer Off

Imports Bass.Net
Imports BMSLocation
Imports BMSUtils
Imports System.Runtime.InteropServices
Imports System.IO
Imports System.Runtime.InteropServices.Marshal
Imports System.Data.SqlClient
Imports dbwdp
Imports DevIL
Imports System.ComponentModel.Design
Imports WeaponDeliveryPlanner.WDPTypes
Imports BMSUtils.BMSUtils.Terrain.Structs

Partial Public Class fclsMain
    Inherits Form

    ''' <summary>
    ''' Rebuilds TheaterTable, CountryTable, AirportTable and AreaTable from scratch, one subfolder
    ''' of Database at a time. A folder counts only if it holds Theater.xml; Airports.xml is read
    ''' only when Countries.xml also exists in that folder.
    ''' </summary>
    Sub ReadWdpDatabase()
        Dim Theater As New Theater
        Dim Country As New Country
        Dim Airport As New Airport
        Dim Area As New Area
        Dim Path As String = ProgramPath & "\Database\"

        ' Folder order from GetDirectories decides each theater's row index, and so its new id and
        ' the id offsets of everything loaded after it.
        Dim di As New IO.DirectoryInfo(Path)
        Dim diArr As IO.DirectoryInfo() = di.GetDirectories()

        Dim thrName As String
        Dim filename As String
        Dim h As Integer
        Dim i As Integer
        Dim j As Integer
        Dim CountryId As Integer
        Dim newCountryId As Integer
        ' maxCountryId, maxAirportId and AreaID start at zero and carry the highest id assigned so
        ' far across theaters, so each theater's ids are shifted above those of the previous ones.
        Dim maxCountryId As Integer
        Dim tmpCountryTable() As DatabaseStructs.Country
        Dim AirportID As Integer
        Dim newAirportId As Integer
        Dim maxAirportId As Integer
        Dim temp_Area() As DatabaseStructs.Area
        Dim Count As Integer
        Dim NewCount As Integer
        Dim AreaID As Integer
        Dim a As Integer

        Cursor = Cursors.WaitCursor

        numTheaters = 0
        numCountries = 0
        numAirports = 0
        numAreas = 0

        ' ReDim Preserve with an upper bound of -1 leaves each table as an empty array, so a
        ' second call does not append to old data.
        ReDim Preserve TheaterTable(-1)
        ReDim Preserve CountryTable(-1)
        ReDim Preserve AirportTable(-1)
        ReDim Preserve AreaTable(-1)

        'For All Theaters with Theater.xml
        For i = 0 To diArr.Length - 1
            thrName = diArr(i).Name.ToString
            filename = diArr(i).FullName + "\Theater.xml"
            If File.Exists(filename) Then
                'store the Theater
                numTheaters += 1
                ReDim Preserve TheaterTable(numTheaters - 1)
                ' h is both the table row and the theater's new id, so later code can treat id and
                ' row as the same number.
                h = numTheaters - 1 'first tableitem =0
                TheaterTable(h) = Theater.ReadTheaterXmlSplit(filename)
                'store the id value of the parent theater in the base field
                If TheaterTable(h).base = TheaterTable(h).id Then
                    TheaterTable(h).base = CShort(h)
                End If
                ' we need a new id value (database table will be bigger than one theater)
                TheaterTable(h).id = CShort(h)
                'continue with other stuff
                TheaterTable(h).Map = TheaterTable(h).name
                'if theater ThrSize stored then 1024 or 2048, else 1024
                If TheaterTable(h).ThrSize = 1024 Then
                    TheaterTable(h).width = 3358699.5
                    TheaterTable(h).height = 3358699.5
                ElseIf TheaterTable(h).ThrSize = 2048 Then
                    TheaterTable(h).width = 6717399.0
                    TheaterTable(h).height = 6717399.0
                Else
                    TheaterTable(h).ThrSize = 1024
                    TheaterTable(h).width = 3358699.5
                    TheaterTable(h).height = 3358699.5
                End If

                'for all Theaters with Countries.xml
                filename = diArr(i).FullName & "\Countries.xml"
                If File.Exists(filename) Then

                    tmpCountryTable = Country.ReadCountryXmlSplit(filename)
                    'set theaterId (newly assigned) of all countries read from xml
                    If Not tmpCountryTable Is Nothing AndAlso
                        tmpCountryTable.Length <> 0 Then
                        ' Countries are tagged with the theater's row index, which SetTheater
                        ' later compares against the theater's base to filter airbases.
                        For j = 0 To tmpCountryTable.Length - 1
                            tmpCountryTable(j).theaterId = CShort(h)
                        Next
                        ' CountryId starts at the current table length, which is the first slot
                        ' the ReDim below adds, so new rows are appended after those of earlier
                        ' theaters.
                        CountryId = CountryTable.Length
                        numCountries += tmpCountryTable.Length
                        ReDim Preserve CountryTable(numCountries - 1)

                        ' The offset read from the freshly added slot is raised to maxCountryId.
                        ' For example, if the first theater's countries got ids up to 5 and the
                        ' next file has ids 1 to 3, they are stored as 6, 7 and 8.
                        newCountryId = CountryTable(CountryId).id
                        If (newCountryId < maxCountryId) Then newCountryId = maxCountryId

                        For j = 0 To tmpCountryTable.Length - 1

                            CountryTable(CountryId) = tmpCountryTable(j)
                            ' CShort throws if the shifted id exceeds the Short range.
                            CountryTable(CountryId).id = CShort(newCountryId +
                                                                     tmpCountryTable(j).id)
                            If CountryTable(CountryId).id > maxCountryId Then
                                maxCountryId = CountryTable(CountryId).id
                            End If
                            CountryId += 1

                        Next

                    End If

                    'for all Theaters with Airports.xml
                    filename = diArr(i).FullName + "\Airports.xml"
                    If File.Exists(filename) Then

                        Dim tmpAirportTbl() As DatabaseStructs.Airport
                        tmpAirportTbl = Airport.ReadAirportXmlSplit(filename)

                        If Not tmpAirportTbl Is Nothing AndAlso
                                tmpAirportTbl.Length <> 0 Then
                            ' Same append-and-offset scheme as for countries, using maxAirportId
                            ' so airport ids keep rising across theaters.
                            AirportID = AirportTable.Length
                            numAirports += tmpAirportTbl.Length
                            ReDim Preserve AirportTable(numAirports - 1)

                            newAirportId = AirportTable(AirportID).id
                            If (newAirportId < maxAirportId) Then newAirportId = maxAirportId
                            For j = 0 To tmpAirportTbl.Length - 1

                                AirportTable(AirportID) = tmpAirportTbl(j)
                                AirportTable(AirportID).id = CShort(newAirportId +
                                                                   tmpAirportTbl(j).id)
                                If AirportTable(AirportID).id > maxAirportId Then
                                    maxAirportId = AirportTable(AirportID).id
                                End If

                                ' The airport's countryId is still the XML value here; it is
                                ' compared with each country's XmlID and rewritten to that
                                ' country's renumbered id so it can be joined on id later.
                                For a = CountryTable.Length - 1 To 0 Step -1
                                    If CountryTable(a).XmlID = AirportTable(AirportID).countryId Then
                                        AirportTable(AirportID).countryId = CountryTable(a).id
                                    End If
                                Next
                                AirportID += 1
                            Next
                        End If
                    End If
                End If

                'for all Theaters with Areas.xml
                filename = diArr(i).FullName & "\Areas.xml"
                If File.Exists(filename) Then

                    temp_Area = Area.ReadAreaXmlSplit(filename)

                    If Not temp_Area Is Nothing AndAlso
                         temp_Area.Length <> 0 Then
                        ' As with countries, areas carry the theater's row index as TheaterId
                        ' before being appended.
                        For j = 0 To temp_Area.Length - 1
                            temp_Area(j).TheaterId = CShort(h)
                        Next
                        Count = AreaTable.Length
                        numAreas += temp_Area.Length
                        ReDim Preserve AreaTable(numAreas - 1)

                        ' AreaID plays the role of the running maximum for areas, so area ids
                        ' continue above those of earlier theaters in the same way.
                        NewCount = AreaTable(Count).id
                        If (NewCount < AreaID) Then NewCount = AreaID

                        For j = 0 To temp_Area.Length - 1

                            AreaTable(Count) = temp_Area(j)
                            AreaTable(Count).id = CShort(NewCount + temp_Area(j).id)
                            If AreaTable(Count).id > AreaID Then AreaID = AreaTable(Count).id
                            Count += 1

                        Next
                    End If
                End If
            End If
        Next

        Cursor = Cursors.Arrow

    End Sub
    ''' <summary>
    ''' Loads the feature table from FedInfo.dat in DatabasePath and sets numFed to its length; both
    ''' an empty result and a missing file only warn and leave numFed at zero.
    ''' </summary>
    Sub ReadFedInfo()
        Dim fedFile As String
        Dim Feature As New FeatureInfo

        fedFile = DatabasePath & "FedInfo.dat"

        If File.Exists(fedFile) Then
            FeatureInfoTable = Feature.ReadFeature(fedFile)

            numFed = FeatureInfoTable.Length                ' Array starts at 0
            If numFed = 0 Then
                MessageBox.Show("Error loading FedInfoTable", "Warning")
            End If
        Else
            MessageBox.Show("Could not find: " & fedFile, "Warning")
            numFed = 0
        End If
    End Sub

    'This daft crap stores the pilots info for in game callsigns ........
    Private Sub ReadPilotCalligns()
        Dim i As Integer
        Dim j As Integer

        If blnVersion Then
            If strUserName = "" Then
                fclsUserName.ShowDialog()
                If fclsUserName.DialogResult = DialogResult.OK Then
                    cntDTC.lblPilotName.Text = strUserName
                    ' The name just entered is saved to the setup right away, so the dialog is not
                    ' shown again on the next call.
                    WriteSetup()
                Else
                    Exit Sub
                End If
            End If
        End If

        ' Mid is 1-based, so i scans character positions from 1 until it reaches a comma or the
        ' string length.
        i = 1
        If strNames <> "" Then
            j = strNames.Length
            Try
                Do Until i = j
                    If CChar(Mid(strNames, i, 1)) = "," Then Exit Do
                    i += 1
                Loop
                ' For "12,34,..." the scan stops at i = 3, on the comma. The first value is taken
                ' from the start through that position, and the remainder from position 4 becomes
                ' the new strNames.
                intLead = CInt(Mid(strNames, 1, i))
                strNames = Mid(strNames, i + 1, j)
                j = strNames.Length
                i = 1
                Do Until i >= j
                    If CChar(Mid(strNames, i, 1)) = "," Then Exit Do
                    i += 1
                Loop
                intWing1 = CInt(Mid(strNames, 1, i))
                strNames = Mid(strNames, i + 1, j)
                j = strNames.Length
                i = 1
                Do Until i >= j
                    If CChar(Mid(strNames, i, 1)) = "," Then Exit Do
                    i += 1
                Loop
                intElement = CInt(Mid(strNames, 1, i))
                strNames = Mid(strNames, i + 1, j)
                j = strNames.Length
                i = 1
                Do Until i >= j
                    If CChar(Mid(strNames, i, 1)) = "," Then Exit Do
                    i += 1
                Loop
                ' If no comma remains, the scan ends at the string length and the whole remainder
                ' becomes the fourth value.
                intWing4 = CInt(Mid(strNames, 1, i))
            Catch
                ' Any conversion or string error zeroes all four values together, so a partly
                ' parsed string never leaves a mix of new and old values.
                intLead = 0
                intWing1 = 0
                intElement = 0
                intWing4 = 0
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Reads VehToPpt.ini into VehToPPT as vehicle-name and PPT-name pairs. Returns True after the
    ''' whole file is read; a missing file or a read error returns the default False, with a message
    ''' shown only for the error.
    ''' </summary>
    Private Function ReadVehToPPT() As Boolean
        Dim filename As String
        Dim ipt_File As IO.FileStream
        Dim snr_File As IO.StreamReader
        Dim strRead As String
        Dim strVeh As String
        Dim strPpt As String
        Dim index As Integer
        Dim iEqu As Integer

        filename = ProgramPath & "\VehToPpt.ini"

        If File.Exists(filename) Then
            ' FileShare.ReadWrite lets the file be read even while another process holds it open
            ' for writing.
            ipt_File = New FileStream(filename, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
            snr_File = New IO.StreamReader(ipt_File)
            'index : Used to summing Installation number
            index = 0

            Try

                ' The table is emptied first, so the file's contents replace any earlier entries.
                ReDim Preserve VehToPPT(-1)
                Do Until snr_File.EndOfStream

                    'Read text data [.ini FILE]
                    strRead = snr_File.ReadLine()

                    ' Tabs become spaces before trimming, so comment markers after leading tabs
                    ' are still found in the first character.
                    strRead = Replace(strRead, vbTab, " ")
                    strRead = Trim(strRead)

                    'Ignore lines starting with \, / or # and empty lines
                    Select Case Mid(strRead, 1, 1)

                        Case "\"

                        Case "/"

                        Case "#"

                        Case ""

                        Case Else

                            ' IndexOf is 0-based while Mid is 1-based. For "F16 = X" iEqu is 4, so
                            ' Mid(…,1,4) gives "F16 " and Mid from position 6 gives " X", both
                            ' trimmed below. Only the first '=' splits the line.
                            iEqu = strRead.IndexOf("=")
                            If iEqu = -1 Then
                                ' A line without '=' still adds an entry, with both names empty.
                                strVeh = ""
                                strPpt = strVeh
                            Else
                                strVeh = Mid(strRead, 1, iEqu)
                                strPpt = Mid(strRead, iEqu + 2, strRead.Length)
                            End If

                            strVeh = Trim(strVeh)
                            strPpt = Trim(strPpt)

                            ' The array grows by one per accepted line, and index always points at
                            ' that new last slot.
                            ReDim Preserve VehToPPT(VehToPPT.Length)

                            VehToPPT(index).VehName = strVeh
                            VehToPPT(index).PptName = strPpt

                            index += 1  ' Summing Installation number

                    End Select
                Loop

                ipt_File.Close()
                ipt_File.Dispose()

                Return True

            Catch
                ipt_File.Close()
                ipt_File.Dispose()

                MessageBox.Show("Unable to read the file: " & filename, "Error", MessageBoxButtons.OK)

            End Try

        End If

    End Function

    ''' <summary>
    ''' Switches the program to the theater named in tscTheater: finds its directories, loads all
    ''' theater-dependent data, resets map and coordinate settings, and refreshes the controls. It
    ''' returns at once unless loading has finished, theaters exist and a change is currently
    ''' allowed.
    ''' </summary>
    Public Sub SetTheater()
        Dim p As String
        Dim dbp As String
        Dim mapp As String
        Dim i As Integer
        Dim j As Integer
        Dim lastLoadedTheaterID As Integer
        Dim stupid As String
        Dim teName As String
        Dim ans As DialogResult
        Dim blnKoreaKto As Boolean
        Dim accepted As String
        Dim strNTerrain As String
        Dim strStrings As String
        Dim CountryId As Integer
        Dim i2 As Integer
        Dim j2 As Integer
        Dim warningMsg As String = ""
        Dim err As Exception


        If Not blnLoaded Then Exit Sub
        If Not blnTheaters Then Exit Sub
        If Not blnAllowThrChange Then Exit Sub

        Cursor = Cursors.WaitCursor

        blnThrFound = False

        ' Reset Korea theater flag
        blnKoreaKto = False
        accepted = "Korea"

        ' intTheaterBase is the parent-theater row recorded by ReadWdpDatabase, and it filters the
        ' airbase list further down.
        intTheaterID = GetTheaterID(tscTheater.Text)
        intTheaterRow = GetTheaterRow(intTheaterID)
        intTheaterBase = TheaterTable(intTheaterRow).base

        'Trim otherwise  will interpret the \0 bytes and the \ is an ESCape character
        teName = L.FixName(TheaterTable(intTheaterRow).Directory)
        ' Set Theater file name
        dbp = tscTheater.Text

        ThrDatabaseName = dbp

        TheaterSizeX = TheaterTable(intTheaterRow).ThrSize
        TheaterSizeY = TheaterSizeX
        lastLoadedTheaterID = intTheaterID

        ' A non-negative result from GetThrFromDef switches the matching below to the Korea rules,
        ' and the value "Korea" is used when a selection has to be forced.
        If GetThrFromDef(dbp) >= 0 Then blnKoreaKto = True


        ' With a mission loaded, the theater is chosen by the mission's folder; without one, it is
        ' chosen by matching the combo text against theater names.
        If blnMissionLoaded Then
            mapp = IO.Path.GetDirectoryName(strMissionFile)
            For i = 0 To arrTheaters.Length - 1
                campaigndir = arrTheaters(i).campaigndir
                ' Compared with one separator, as the file dialog may give "/" where the .tdf gives "\".
                If InStr(LCase(campaigndir).Replace("\", "/"), LCase(mapp).Replace("\", "/")) > 0 Then
                    ' Directory found. Set it.
                    SetDirectories(i)
                    blnThrFound = True
                    Exit For
                End If
            Next

            ' The Korea variants are all reduced to "Korea" so they compare equal to the theater
            ' name stored in the mission.
            If LCase(CurTheater) = "korea kto" Or _
                LCase(CurTheater) = "korea tvt" Or _
                LCase(CurTheater) = "korea strong dprk" Then
                CurTheater = "Korea"
            End If

            If LCase(CampaignTable(0).TheaterName) <> LCase(CurTheater) Then
                If CampaignTable(0).TheaterName <> "" Then
                    ans = MessageBox.Show("Mission file belongs to theater: " & CampaignTable(0).TheaterName & vbNewLine &
                                    "Your Falcon install is set to theater: " & CurTheater & vbNewLine & vbNewLine &
                                     "Choose YES for theater: " & CampaignTable(0).TheaterName & vbNewLine &
                                     "Choose NO for theater: " & CurTheater & vbNewLine & vbNewLine & TeFile, _
                                    "Question", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
                    ' blnAllowThrChange stays False until the end of this routine, so any call
                    ' made while the selection is changed below returns at once.
                    blnAllowThrChange = False
                    If ans = DialogResult.Yes Then
                        tscTheater.SelectedItem = CampaignTable(0).TheaterName
                    ElseIf blnKoreaKto Then
                        tscTheater.SelectedItem = accepted
                    Else
                        tscTheater.SelectedItem = CurTheater
                    End If
                Else
                    If blnKoreaKto Then
                        tscTheater.SelectedItem = accepted
                    Else
                        tscTheater.SelectedItem = CampaignTable(0).TheaterName
                    End If
                End If
            Else
                tscTheater.SelectedItem = CampaignTable(0).TheaterName
            End If

            ' Recheck this if the theater id changes
            intTheaterID = GetTheaterID(CStr(tscTheater.SelectedItem))
            ' Side is reset only when the theater id changed from the one this call started with.
            If lastLoadedTheaterID <> intTheaterID Then
                Side = -1
            End If
            'If mission file was NOT loaded this program wil take over selection
        Else
            If Not blnKoreaKto Then
                ' Now see if the database has a name for a theater matching the .ini
                For i = 0 To TheaterTable.Length - 1
                    accepted = L.FixName(TheaterTable(i).name)
                    accepted = LCase$(accepted)
                    ' arrStupidThr maps known alternate theater names to their preferred form
                    ' before the directory search.
                    For j = 0 To arrStupidThr.Length - 1
                        stupid = LCase$(arrStupidThr(j).Stupid)
                        If LCase$(accepted) = LCase$(stupid) Then
                            accepted = arrStupidThr(j).Good
                        End If
                    Next
                    ' Seek the directory

                    If InStr(LCase$(dbp), accepted) > 0 Then
                        ' SetDirectories takes the TheaterTable row index, so only rows that also
                        ' exist in arrTheaters can be used. There is no Exit For, so when several
                        ' names match, the last match's directories are kept.
                        If i < arrTheaters.Length Then
                            ' Directory found. Set it.
                            SetDirectories(i)
                            blnThrFound = True
                        End If
                    End If
                Next
                If Not blnThrFound Then
                    campaigndir = teName
                    blnThrFound = False
                End If

            Else
                ' For the Korea case the test is reversed: the installed theater name must contain
                ' the selected text, and the first match wins.
                For i = 0 To arrTheaters.Length - 1
                    ' Check every theater
                    accepted = arrTheaters(i).Name
                    ' Now see if there is a stupid name needing changed
                    For j = 0 To arrStupidThr.Length - 1
                        stupid = arrStupidThr(j).Stupid
                        ' Correct it
                        If LCase(accepted) = LCase(stupid) Then
                            accepted = arrStupidThr(j).Good
                        End If
                    Next
                    ' Now apply it
                    If InStr(LCase(accepted), LCase(dbp)) > 0 Then
                        ' Directory found. Set it.
                        SetDirectories(i)
                        blnThrFound = True
                        Exit For
                    End If
                Next
            End If
        End If

        ' tileSet is made non-null and stripped of double quotes before later use.
        If tileSet Is Nothing Then
            tileSet = ""
        Else
            tileSet = tileSet.Replace("""", "")
        End If

        'Does directories arry have the theater data on this pc
        If Not (blnThrFound) Then
            If (dbp = "Battle For Balkans" Or dbp = "Battle For Sinai") Then
                warningMsg = "Make sure you have selected Stand Alone in BMS!"
            Else
                warningMsg = ""
            End If

            ' The second message also points to the WDP Database folder, because without a Falcon
            ' install that is the only source of theater data.
            If blnFalconInstalled Then
                MessageBox.Show("Theater: '" & dbp & "' not found in your BMS intstall." & vbCrLf &
                    warningMsg & vbCrLf &
                    "WDP works with limited data.", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Else
                MessageBox.Show("Theater: '" & dbp & "' not found in your BMS intstall." & vbCrLf &
                    warningMsg & vbCrLf &
                    "WDP works with limited data." & vbCrLf &
                    "Copy the theater database to the ""WDP/Database"" location.", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            ' With no matching theater, ClearDbAll runs and later steps fall back to the theater
            ' table's default origin and the bundled PPT file.
            ClearDbAll()
        End If

        If blnThrFound Then
            LoadDatabase()

            If g_bEnableNewTerrain Then
                ' With new terrain enabled, te_new_nt.tac is preferred and te_new.tac is the
                ' fallback.
                strNTerrain = campaigndir + "te_new_nt.tac"
                If Not File.Exists(strNTerrain) Then
                    strNTerrain = campaigndir + "te_new.tac"
                End If
            Else
                strNTerrain = campaigndir + "te_new.tac"
            End If
            GetObj(strNTerrain)

            ' Strings.txt is used only when both MinorPart and Build reach these values; if it
            ' fails to load, the older Strings.IDX/WCH reader is used instead.
            If MinorPart >= 36 And Build >= 23081 Then
                strStrings = campaigndir + "Strings.txt"
                If Not ReadStringFromTxt(strStrings) Then
                    MessageBox.Show("Failed to load: " & strStrings & vbNewLine & "Loading Strings.IDX/WCH")
                    ReadString()
                End If
            Else
                ReadString()
            End If

            ' Object strings are read only for object file versions 1 to 105; otherwise both
            ' object text arrays are emptied.
            If intObjFileVer > 0 And intObjFileVer < 106 Then
                ReadObjString()
            Else
                ReDim Preserve ObjectsText(-1)
                ReDim Preserve ObjectsIndex(-1)
            End If

            ReadStationsIls()
        End If
        ' These readers run whenever Falcon is installed, even when the theater itself was not
        ' found.
        If blnFalconInstalled Then
            ReadAcList()
            ReadBmsRacks()
            ReadRadio()
        End If

        ' blnGotMagVar is cleared first, so it is True only after a successful ReadMagVar for this
        ' theater. Below the version threshold, lblVar keeps its current visibility.
        blnGotMagVar = False
        If blnThrFound Then
            If MinorPart >= 37 And Build >= 24571 Then
                blnGotMagVar = ReadMagVar()
                If blnGotMagVar Then
                    lblVar.Visible = True
                Else
                    lblVar.Visible = False
                End If
            End If
        Else
            ' Without a theater, MagVar becomes a single-element array.
            ReDim MagVar(0, 0)
        End If

        LoadMap()
        ' MapFull is the full-view zoom factor, and the map is reset to it with the view origin at
        ' the top-left.
        MapFull = 0.8F

        MapZoom = MapFull
        MapPoint = New Point(0, 0)

        ' Reset terrain flags
        terrainLoaded = False
        If blnThrFound Then
            Try
                ' Failure to load terrain is not fatal; terrainLoaded only decides below whether
                ' the origin comes from the terrain map or from the theater table.
                terrainLoaded = CreateTerrainDB(terraindir)
                If g_bEnableNewTerrain Then
                    NewTerrainElvLoaded = CheckNewTerrain()
                End If
            Catch err
                terrainLoaded = False
                MessageBox.Show("Failed to load terrain elevation files", "Caution", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        Else

            ' Clearing the terrain files keeps data from the previous theater from being used;
            ' errors during the clear are ignored.
            Try
                terrainDB.TheaterDotLxFiles = Nothing
                terrainDB.TheaterDotMap = Nothing
            Catch err
            End Try
            NewTerrainElvLoaded = False
        End If

        If blnThrFound Then
            TextureBinLoaded = ReadTextBin(terraindir)
            If Not TextureBinLoaded Then
                If blnFalconInstalled Then MessageBox.Show("Texture.bin not loaded!", "Caution", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If

        ' The map origin comes from the loaded terrain when available, otherwise from the
        ' theater's stored default latitude and longitude.
        If terrainLoaded Then
            FALCON_ORIGIN_LONG = terrainDB.TheaterDotMap.baseLong
            FALCON_ORIGIN_LAT = terrainDB.TheaterDotMap.baseLat
        Else
            FALCON_ORIGIN_LAT = TheaterTable(intTheaterRow).defLat
            FALCON_ORIGIN_LONG = TheaterTable(intTheaterRow).defLong
        End If

        CampH = TheaterTable(intTheaterRow).height
        CampW = TheaterTable(intTheaterRow).width
        lblThrSize.Text = CStr(TheaterTable(intTheaterRow).ThrSize)

        If TheaterTable(intTheaterRow).ThrSize = 2048 Then
            blnLargeThr = True
        Else
            blnLargeThr = False
        End If

        ' Example: a 2048 theater has a height of 6717399.0, giving twice the feet per pixel of a
        ' 1024 theater. A zero height falls back to the 1024 extent.
        If CampH = 0 Then
            FeetPerPixel = 3358699.5 / GameWorldW
        Else
            FeetPerPixel = CampH / GameWorldW
        End If


        ' objC receives copies of the origin and extent before the controls below run their
        ' SetCoordData.
        objC.FALCON_ORIGIN_LAT = FALCON_ORIGIN_LAT
        objC.FALCON_ORIGIN_LONG = FALCON_ORIGIN_LONG
        objC.CampW = CampW
        objC.CampH = CampH
        If blnThrFound Then
            If g_bEnableNewTerrain Then
                InitNewTerrain()
            End If
            objC.EnableNewTerrain = g_bEnableNewTerrain
            objC.TransverseMercatorMeta = TransverseMercatorMeta
        End If


        cntDataCard.SetCoordData()

        cntDTC.SetCoordData()
        cntHADB.SetCoordData()
        cntPopUp.SetCoordData()

        cntTOSS.SetCoordData()

        SetTheaterGrid()


        ' Clear out the coordinate table
        ReDim Preserve tblABCoords(-1)
        Array.Clear(tblABCoords, 0, tblABCoords.Length)

        ' Rebuild the coordinate table
        AptInTheater = 0
        i2 = 0

        For j = 0 To numAirports - 1

            CountryId = AirportTable(j).countryId

            For j2 = 0 To numCountries - 1
                ' Each airport is joined to its country by the renumbered id. The first country
                ' with that id decides: if it belongs to another theater the airport is skipped,
                ' and Exit For stops the search either way.
                If CountryId = CountryTable(j2).id Then

                    If CountryTable(j2).theaterId <> intTheaterBase Then Exit For

                    ReDim Preserve tblABCoords(tblABCoords.Length)

                    tblABCoords(i2).Type = AirportTable(j).type
                    tblABCoords(i2).objType = AirportTable(j).objType
                    tblABCoords(i2).FalconX = AirportTable(j).x
                    tblABCoords(i2).FalconY = AirportTable(j).y
                    tblABCoords(i2).FalconZ = AirportTable(j).z
                    tblABCoords(i2).Name = L.FixName(AirportTable(j).name)
                    tblABCoords(i2).ICAO = L.FixName(AirportTable(j).Icao)
                    tblABCoords(i2).IATA = L.FixName(AirportTable(j).Iata)
                    tblABCoords(i2).ID = AirportTable(j).id
                    ' Frequencies are divided by 1000 and shown with three decimals; for example
                    ' 251000 becomes "251.000".
                    tblABCoords(i2).UHF = Format(AirportTable(j).uhf / 1000, "#0.000")
                    tblABCoords(i2).VHF = Format(AirportTable(j).vhf / 1000, "#0.000")

                    ' A TACAN band of Y or y gives an empty TCN; any other band is shown as
                    ' channel plus band, for example 12 and X give "12X".
                    If (New String(AirportTable(j).tcnBand) = "Y" Or
                        New String(AirportTable(j).tcnBand) = "y") Then
                        tblABCoords(i2).TCN = ""
                    Else
                        tblABCoords(i2).TCN = CStr(AirportTable(j).tcnChnl) &
                            New String(AirportTable(j).tcnBand)
                    End If

                    i2 += 1
                    AptInTheater += 1
                    Exit For

                End If
            Next
        Next

        ' Errors from the airport check in the performance control are ignored so the theater
        ' switch can continue.
        Try
            cntPerformance.CheckAptInThr()
        Catch ex As Exception

        End Try

        ' The theater's own ppt.ini is used when found; otherwise the copy shipped under
        ' Files\PPT\BMS is read.
        If blnThrFound Then
            p = campaigndir & "ppt.ini"
        Else
            p = ProgramPath & "\Files\PPT\BMS\ppt.ini"
        End If

        Try
            ReadPPT(p, False)
        Catch err
            blnPPTloaded = False
            MessageBox.Show("Can't read: " & p, "Warning")
        End Try

        ' All data card contents from the previous theater are cleared before the DTC areas and
        ' the map are redrawn.
        cntDataCard.ClearAirports()
        cntDataCard.ClearPackages()
        cntDataCard.ClearBriefingLabels()
        cntDataCard.ClearDTCLabels()
        cntDataCard.ClearFlightplan()
        cntDataCard.ClearTargets()
        cntDataCard.ClearFuel()
        cntDataCard.ClearFormation()
        For i = 1 To 4
            cntDTC.FindArea(i)
        Next
        ' The map is drawn at its current origin only when the map view is the active selection;
        ' the full draw follows after Camp_TE.
        If strSelectionFlag = "MAP" Then
            MapPoint = cntMap.Origin
            Draw(False)
        End If

        cntDTC.Camp_TE()
        Draw(True)


        cntPerformance.FillCombobox()
        cntPerformance.Setup()

        ReadImageIds()

        LoadIconBlue()
        LoadIconBrown()
        LoadIconGray()
        LoadIconGreen()
        LoadIconOrange()
        LoadIconRed()
        LoadIconWhite()
        LoadIconYellow()
        ' A forced collection runs after all icon sets are reloaded.
        GC.Collect()

        ' Side is reset when the object directory differs from the last theater's, and the new
        ' directory is remembered for the next comparison.
        If prevObjectdir <> objectdir Then
            Side = -1
        End If
        prevObjectdir = objectdir
        ' Theater changes are allowed again only after every step above has finished.
        blnAllowThrChange = True

        cntDataCard.FillMap()

        Cursor = Cursors.Arrow

    End Sub

End Class
