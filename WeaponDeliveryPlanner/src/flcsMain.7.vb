Imports System.IO

Imports BMSUtils

Partial Public Class flcsMain
    Inherits Form

#Region "General"

#Region "Falcon and Standard Database Load and Unload"

    ''' <summary>
    ''' Loads each simulator database file from objectdir into its form-level table and sets the
    ''' matching bln flag. A missing or unreadable file is reported and skipped so the remaining
    ''' files still load.
    ''' </summary>
    Private Sub LoadFalconDatabase()

        ' These reader objects are only used for their Read calls. The loaded entries live in the
        ' form-level fields assigned below.
        Dim myCTTable As New BMSUtils.ClassTable ' Falcon4.ct load and unload table
        Dim myFEDTable As New BMSUtils.FeatureEntryDataTable ' Falcon4.fed load and unload table
        Dim myACDTable As New BMSUtils.AcDefTable ' Falcon4.acd load and unload table
        Dim myDDTable As New BMSUtils.DirtyDataTable ' Falcon4.ddp load and unload table
        Dim myFeatureTable As New BMSUtils.FeatureTable ' Falcon4.fcd load and unload table
        Dim filename As String ' name of the file to load
        Dim errstr As String = "" ' String for errors experienced when loading Falcon database files
        Dim myWLDTable As New BMSUtils.WeaponListData ' file load and unload table for Falcon4.wld files 

        Dim myICDTable As New BMSUtils.IRSTTable ' used for access to Falcon4.icd table
        Dim myOCDTable As New BMSUtils.ObjectTable ' used for access to Falcon4.ocd table
        Dim myPTTable As New BMSUtils.PtHeaderDataTable ' used for access to Falcon4.phd table
        Dim myPFDTable As New BMSUtils.PtDataTable ' point data table
        Dim myRCDTable As New BMSUtils.RadarTable ' used for access to Falcon4.rcd table
        Dim myRKTTable As New BMSUtils.RocketDataTable ' used for access to Falcon4.rkt table
        Dim myRWDTable As New BMSUtils.RwrTable ' used to access Falcon4.rwd table
        Dim mySWDTable As New BMSUtils.SimWeaponTable ' used to access Falcon4.swd table
        Dim mySSDTable As New BMSUtils.SquadronStoresTable ' used to access Falcon4.ssd table
        Dim myVCDTable As New BMSUtils.VehicleTable ' used to access Falcon4.vcd table
        Dim myVersionTable As New BMSUtils.UnitTable ' used to access Falcon4.ucd table
        Dim myVSDTable As New BMSUtils.VisualDataTable ' used to access Falcon4.vsd table
        Dim myWCDTable As New BMSUtils.WeaponTable ' used to access Falcon4.wcd table

        ' objectdir is joined without a separator, so it must already end with one.
        filename = objectdir & "FALCON4.ct"

        ' 2008-02-14 Don't immediately exit in the event of a missing database file
        If File.Exists(filename) Then
            ' Opening and closing a read-only stream first catches a file locked by another
            ' program before the reader is called. An exception raised inside the reader itself is
            ' not caught in this method.
            Try
                Dim TestStream As New FileStream(filename, FileMode.Open, FileAccess.Read)
                TestStream.Close()
                TestStream.Dispose()
            Catch e As Exception
                MessageBox.Show(" Can not read: " + filename + vbCrLf + "It might be blocked by a different program.", "Caution", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ' This skips the read, so the flag keeps whatever value it had before this call
                ' and the file is listed in the summary below if it was never loaded.
                GoTo Get11
            End Try
            ClassTableEntries = myCTTable.ReadClassTable(filename)
            blnCT = True
        End If

' Each section jumps to the next label on failure. A new file needs its own label, with the
' previous section's GoTo pointed at it.
Get11:
        filename = objectdir & "FALCON4.fed"
        ' 2008-02-14 Don't immediately exit in the event of a missing database file
        If File.Exists(filename) Then
            Try
                Dim TestStream As New FileStream(filename, FileMode.Open, FileAccess.Read)
                TestStream.Close()
                TestStream.Dispose()
            Catch e As Exception
                MessageBox.Show(" Can not read: " + filename + vbCrLf + "It might be blocked by a different program.", "Caution", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                GoTo Get11a
            End Try
            FeatureEntryDataTable = myFEDTable.ReadFeatureEntryDataTable(filename)
            blnFED = True
        End If

Get11a:
        filename = objectdir & "FALCON4.fcd"
        ' 2008-02-14 Don't immediately exit in the event of a missing database file
        If File.Exists(filename) Then
            Try
                Dim TestStream As New FileStream(filename, FileMode.Open, FileAccess.Read)
                TestStream.Close()
                TestStream.Dispose()
            Catch e As Exception
                MessageBox.Show(" Can not read: " + filename + vbCrLf + "It might be blocked by a different program.", "Caution", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                GoTo Get11b
            End Try
            FeatureDataEntries = myFeatureTable.ReadFalconFCD(filename)
            blnFCD = True
        End If

Get11b:
        filename = objectdir & "FALCON4.acd"
        ' 2008-02-14 Don't immediately exit in the event of a missing database file
        If File.Exists(filename) Then
            Try
                Dim TestStream As New FileStream(filename, FileMode.Open, FileAccess.Read)
                TestStream.Close()
                TestStream.Dispose()
            Catch e As Exception
                MessageBox.Show(" Can not read: " + filename + vbCrLf + "It might be blocked by a different program.", "Caution", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                GoTo Get12
            End Try
            SimACDefEntries = myACDTable.ReadFalconACD(filename)
            blnACD = True
        End If

Get12:
        filename = objectdir & "FALCON4.ddp"
        ' 2008-02-14 Don't immediately exit in the event of a missing database file
        If File.Exists(filename) Then
            Try
                Dim TestStream As New FileStream(filename, FileMode.Open, FileAccess.Read)
                TestStream.Close()
                TestStream.Dispose()
            Catch e As Exception
                MessageBox.Show(" Can not read: " + filename + vbCrLf + "It might be blocked by a different program.", "Caution", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                GoTo Get12a
            End Try
            DirtyDataEntries = myDDTable.ReadFalconDDP(filename)
            blnDDP = True
        End If

Get12a:
        filename = objectdir & "FALCON4.wld"
        ' 2008-02-14 Don't immediately exit in the event of a missing database file
        If File.Exists(filename) Then
            Try
                Dim TestStream As New FileStream(filename, FileMode.Open, FileAccess.Read)
                TestStream.Close()
                TestStream.Dispose()
            Catch e As Exception
                MessageBox.Show(" Can not read: " + filename + vbCrLf + "It might be blocked by a different program.", "Caution", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                GoTo Get12b
            End Try
            WeaponListDataTable = myWLDTable.ReadWLDTable(filename)
            blnWLD = True
        End If

Get12b:
        filename = objectdir & "FALCON4.phd"
        ' 2008-02-14 Don't immediately exit in the event of a missing database file
        If File.Exists(filename) Then
            Try
                Dim TestStream As New FileStream(filename, FileMode.Open, FileAccess.Read)
                TestStream.Close()
                TestStream.Dispose()
            Catch e As Exception
                MessageBox.Show(" Can not read: " + filename + vbCrLf + "It might be blocked by a different program.", "Caution", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                GoTo Get13
            End Try
            PtHeaderDataEntries = myPTTable.ReadPtHeaderTable(filename)
            blnPT = True
        End If

Get13:
        filename = objectdir & "FALCON4.icd"
        ' 2008-02-14 Don't immediately exit in the event of a missing database file
        If File.Exists(filename) Then
            Try
                Dim TestStream As New FileStream(filename, FileMode.Open, FileAccess.Read)
                TestStream.Close()
                TestStream.Dispose()
            Catch e As Exception
                MessageBox.Show(" Can not read: " + filename + vbCrLf + "It might be blocked by a different program.", "Caution", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                GoTo Get14
            End Try
            IRSTDataTable = myICDTable.ReadIRSTTable(filename)
            blnICD = True
        End If

Get14:
        filename = objectdir & "FALCON4.ocd"
        ' 2008-02-14 Don't immediately exit in the event of a missing database file
        If File.Exists(filename) Then
            Try
                Dim TestStream As New FileStream(filename, FileMode.Open, FileAccess.Read)
                TestStream.Close()
                TestStream.Dispose()
            Catch e As Exception
                MessageBox.Show(" Can not read: " + filename + vbCrLf + "It might be blocked by a different program.", "Caution", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                GoTo Get15
            End Try
            ObjectDataEntries = myOCDTable.ReadObjectTable(filename)
            blnOCD = True
        End If

Get15:
        filename = objectdir & "FALCON4.rcd"
        ' 2008-02-14 Don't immediately exit in the event of a missing database file
        If File.Exists(filename) Then
            Try
                Dim TestStream As New FileStream(filename, FileMode.Open, FileAccess.Read)
                TestStream.Close()
                TestStream.Dispose()
            Catch e As Exception
                MessageBox.Show(" Can not read: " + filename + vbCrLf + "It might be blocked by a different program.", "Caution", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                GoTo Get16
            End Try
            RadarDataTable = myRCDTable.ReadRadarTable(filename)
            blnRCD = True
        End If

Get16:
        filename = objectdir & "FALCON4.rkt"
        ' 2008-02-14 Don't immediately exit in the event of a missing database file
        If File.Exists(filename) Then
            Try
                Dim TestStream As New FileStream(filename, FileMode.Open, FileAccess.Read)
                TestStream.Close()
                TestStream.Dispose()
            Catch e As Exception
                MessageBox.Show(" Can not read: " + filename + vbCrLf + "It might be blocked by a different program.", "Caution", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                GoTo Get17
            End Try
            RocketDataTable = myRKTTable.ReadRocketTable(filename)
            blnRKT = True
        End If

Get17:
        filename = objectdir & "FALCON4.rwd"
        ' 2008-02-14 Don't immediately exit in the event of a missing database file
        If File.Exists(filename) Then
            Try
                Dim TestStream As New FileStream(filename, FileMode.Open, FileAccess.Read)
                TestStream.Close()
                TestStream.Dispose()
            Catch e As Exception
                MessageBox.Show(" Can not read: " + filename + vbCrLf + "It might be blocked by a different program.", "Caution", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                GoTo Get18
            End Try
            RwrDataTable = myRWDTable.ReadRwrTable(filename)
            blnRWD = True
        End If

Get18:
        filename = objectdir & "FALCON4.swd"
        ' 2008-02-14 Don't immediately exit in the event of a missing database file
        If File.Exists(filename) Then
            Try
                Dim TestStream As New FileStream(filename, FileMode.Open, FileAccess.Read)
                TestStream.Close()
                TestStream.Dispose()
            Catch e As Exception
                MessageBox.Show(" Can not read: " + filename + vbCrLf + "It might be blocked by a different program.", "Caution", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                GoTo Get19
            End Try
            SimWeaponDataEntries = mySWDTable.ReadSimWpnTable(filename)
            blnSWD = True
        End If

Get19:
        filename = objectdir & "FALCON4.ssd"
        ' 2008-02-14 Don't immediately exit in the event of a missing database file
        If File.Exists(filename) Then
            Try
                Dim TestStream As New FileStream(filename, FileMode.Open, FileAccess.Read)
                TestStream.Close()
                TestStream.Dispose()
            Catch e As Exception
                MessageBox.Show(" Can not read: " + filename + vbCrLf + "It might be blocked by a different program.", "Caution", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                GoTo Get20
            End Try
            SquadronStoresDataTable = mySSDTable.ReadSquadStoresTable(filename)
            blnSSD = True
        End If

Get20:
        filename = objectdir & "FALCON4.vcd"
        ' 2008-02-14 Don't immediately exit in the event of a missing database file
        If File.Exists(filename) Then
            Try
                Dim TestStream As New FileStream(filename, FileMode.Open, FileAccess.Read)
                TestStream.Close()
                TestStream.Dispose()
            Catch e As Exception
                MessageBox.Show(" Can not read: " + filename + vbCrLf + "It might be blocked by a different program.", "Caution", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                GoTo Get21
            End Try
            VehicleDataEntries = myVCDTable.ReadVehicleTable(filename)
            blnVCD = True
        End If

Get21:
        filename = objectdir & "FALCON4.ucd"
        ' 2008-02-14 Don't immediately exit in the event of a missing database file
        If File.Exists(filename) Then
            Try
                Dim TestStream As New FileStream(filename, FileMode.Open, FileAccess.Read)
                TestStream.Close()
                TestStream.Dispose()
            Catch e As Exception
                MessageBox.Show(" Can not read: " + filename + vbCrLf + "It might be blocked by a different program.", "Caution", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                GoTo Get22
            End Try
            UnitDataEntries = myVersionTable.ReadUnitTable(filename)
            blnUCD = True
        End If

Get22:
        filename = objectdir & "FALCON4.vsd"
        ' 2008-02-14 Don't immediately exit in the event of a missing database file
        If File.Exists(filename) Then
            Try
                Dim TestStream As New FileStream(filename, FileMode.Open, FileAccess.Read)
                TestStream.Close()
                TestStream.Dispose()
            Catch e As Exception
                MessageBox.Show(" Can not read: " + filename + vbCrLf + "It might be blocked by a different program.", "Caution", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                GoTo Get23
            End Try
            VisualDataTable = myVSDTable.ReadVisualTable(filename)
            blnVSD = True
        End If

Get23:
        filename = objectdir & "FALCON4.wcd"
        ' 2008-02-14 Don't immediately exit in the event of a missing database file
        If File.Exists(filename) Then
            Try
                Dim TestStream As New FileStream(filename, FileMode.Open, FileAccess.Read)
                TestStream.Close()
                TestStream.Dispose()
            Catch e As Exception
                MessageBox.Show(" Can not read: " + filename + vbCrLf + "It might be blocked by a different program.", "Caution", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                GoTo Get24
            End Try
            WeaponDataEntries = myWCDTable.ReadWeaponTable(filename)
            blnWCD = True
        End If


Get24:
        ' The flags are form-level and are not cleared in this method, so a file loaded by an
        ' earlier call still counts as loaded here. This first line assigns rather than appends,
        ' so when FALCON4.ct loaded the text starts with a line break.
        If blnCT = False Then errstr = "Failed to load Falcon4.ct"
        If blnACD = False Then errstr = errstr + vbCrLf + "Failed to load Falcon4.acd"
        If blnDDP = False Then errstr = errstr + vbCrLf + "Failed to load Falcon4.ddp"
        If blnFED = False Then errstr = errstr + vbCrLf + "Failed to load Falcon4.fed"
        If blnFCD = False Then errstr = errstr + vbCrLf + "Failed to load Falcon4.fcd"
        If blnWLD = False Then errstr = errstr + vbCrLf + "Failed to load Falcon4.wld"
        If blnPT = False Then errstr = errstr + vbCrLf + "Failed to load Falcon4.pt"
        If blnICD = False Then errstr = errstr + vbCrLf + "Failed to load Falcon4.icd"
        If blnOCD = False Then errstr = errstr + vbCrLf + "Failed to load Falcon4.ocd"
        If blnRCD = False Then errstr = errstr + vbCrLf + "Failed to load Falcon4.rcd"
        If blnRKT = False Then errstr = errstr + vbCrLf + "Failed to load Falcon4.rkt"
        If blnRWD = False Then errstr = errstr + vbCrLf + "Failed to load Falcon4.rwd"
        If blnSWD = False Then errstr = errstr + vbCrLf + "Failed to load Falcon4.swd"
        If blnSSD = False Then errstr = errstr + vbCrLf + "Failed to load Falcon4.ssd"
        If blnVCD = False Then errstr = errstr + vbCrLf + "Failed to load Falcon4.vcd"
        If blnUCD = False Then errstr = errstr + vbCrLf + "Failed to load Falcon4.ucd"
        If blnVSD = False Then errstr = errstr + vbCrLf + "Failed to load Falcon4.vsd"
        If blnWCD = False Then errstr = errstr + vbCrLf + "Failed to load Falcon4.wcd"

        ' Shown only when at least one file failed. The directory is put in front so the user can
        ' see which folder was searched.
        If errstr <> "" Then
            errstr = objectdir + vbCrLf + errstr
            MessageBox.Show(errstr, "Load error", MessageBoxButtons.OK)
        End If
        ' 2013-02-10 ADDED error check to show special message if no Falcon install is found
        ' This was becasue many people were posting as it being a bug, when it wasn't...
        ' 2015-10-30
        If blnFalconFound = False Then MessageBox.Show("No Falcon install found, reverted to default Falcon database")

        ' 2006-07-25 ADDED read of rack.dat file.
        OpenRackData()

        ' ok two important things here. First the database was succcessfully loaded, enable the appropriate menus
        ' including the open mission menu
        If blnCT = True And blnACD = True And blnSWD = True And blnSSD = True And blnUCD = True And blnVCD = True And blnWCD = True And blnWLD = True Then
            ' The mission features need only these eight tables. The other files may fail without
            ' disabling the menus. blnFalconDb is never set back to False here.
            blnFalconDb = True
            mnuOpenMission.Enabled = True
            Me.cntDataCard.btnWeather.Enabled = True
            Me.cntPerformance.btnLoadout.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Reads rack.dat line by line. NumGroups and NumRacks set the maxima, and Group and Rack lines
    ''' are handed to FillGroup and FillRack. A missing file only writes a debug line.
    ''' </summary>
    Private Sub OpenRackData()
        ' filename here is the form-level field, so after this call it holds the rack path.
        filename = objectdir + "rack.dat"
        Dim lgth As Integer
        Dim index As Integer = 0
        Dim group As Integer = 0

        Dim var As String
        Dim word As String
        Dim line As String
        If File.Exists(filename) Then
            ' ok this is totally different. There is no bms.rack so we can not read using the So Crap load method.
            Dim RackStream As New FileStream(filename, FileMode.Open, FileAccess.Read)
            Dim RackReader As New StreamReader(RackStream)
            Try
                Do While Not RackReader.EndOfStream
                    line = RackReader.ReadLine()
                    ' In VB, comparing a String with Nothing is also true for an empty string, so
                    ' blank lines are skipped as well.
                    If line = Nothing Then Continue Do
                    word = FirstWordSpace(line)

                    ' ok read first word on the line
                    If word = "NumGroups" Then var = Mid(line, 10, 6) : var = Trim(var) : If IsNumeric(var) Then MaxRackGroups = CInt(var)
                    ' Both values are read from characters 10 to 15 and trimmed. In "NumGroups 12"
                    ' the space at position 10 is trimmed away. In "NumRacks 40" the space is at
                    ' 9, so the number starts at 10. A longer value is cut to six characters, and
                    ' a non-numeric one leaves the maximum unchanged.
                    If word = "NumRacks" Then var = Mid(line, 10, 6) : var = Trim(var) : If IsNumeric(var) Then MaxRackObjects = CInt(var)
                    lgth = word.Length
                    ' Four characters cannot hold a prefix and a number, so a bare "Rack" is
                    ' skipped.
                    If lgth > 4 Then ' only proceed if otherwise line is not long enough for a group or rack line
                        var = Mid(word, 1, 4)
                        If var = "Grou" Then
                            ' ok this is a group line
                            var = Mid(word, 6, 3)
                            var = Trim(var)
                            ' A non-numeric index doubles the previous one, which stays 0 until a
                            ' numeric index has been read.
                            If IsNumeric(var) Then index = CInt(var) Else index = index + index
                            FillGroup(index, line) ' as of 3.5.2.1 no longer check that Rackstructure is not Nothing because it can't be
                        Else
                            If var = "Rack" Then
                                ' "Rack" is four characters, so the number starts at the fifth:
                                ' "Rack205" gives 205, again at most three digits.
                                var = Mid(word, 5, 3)
                                var = Trim(var)
                                If IsNumeric(var) Then group = CInt(var) Else group = group + group
                                FillRack(group, line) ' as of 3.5.2.1 no longer check that RackStructure is not Nothing because it can't be
                            End If
                        End If
                    End If
                Loop
            Catch
                ' Any exception ends reading at that line. Groups and racks filled before it are
                ' kept, and the user is not told.
                Debug.WriteLine("Catch in OpenRackData")
            Finally
                RackReader.Close()
            End Try
        Else
            Debug.WriteLine("Rack.dat not found")
        End If
    End Sub

    ' Overview:    Function to obtain the current theater to return an index value.
    Public Function GetTheaterRow(ByVal ID As Integer) As Integer
        ' Returns the first matching row. An unknown ID gives 0, the same as a match on the first
        ' row.
        Dim index As Integer = 0
        For ctr As Integer = 0 To numTheaters - 1
            If TheaterTable(ctr).id = ID Then
                index = ctr
                Exit For
            End If
        Next ctr
        Return index
    End Function

    ' Overview:    Function to obtain current theater ID.
    Public Function GetTheaterID(ByVal Name As String) As Integer
        ' Fixed 3.4.8
        Dim id As Integer = 0
        ' Names are compared after L.FixName. An unknown name returns 0, and with duplicate names
        ' the first wins.
        For ctr As Integer = 0 To numTheaters - 1
            If Name = L.FixName(TheaterTable(ctr).name) Then
                id = TheaterTable(ctr).id
                Exit For
            End If
        Next ctr
        Return id
    End Function

    ' Overview:    Function to obtain the current country index.
    Public Function GetCountryRow(ByVal ID As Integer) As Integer
        ' 3.8.1.0 NO CHANGE
        Dim index As Integer = 0
        For ctr As Integer = 0 To numCountries - 1
            If CountryTable(ctr).id = ID Then
                index = ctr
                Exit For
            End If
        Next ctr
        Return index
    End Function

    ' Overview:    Function to obtain the current country ID.
    Public Function GetCountryID(ByVal Name As String) As Integer
        ' Fixed 3.4.8
        Dim id As Integer = 0
        For ctr As Integer = 0 To numCountries - 1
            If Name = L.FixName(CountryTable(ctr).name) Then
                id = CountryTable(ctr).id
                Exit For
            End If
        Next ctr
        Return id
    End Function

    ' Overview:    Function to obtain the current country Name.
    Public Function GetCountryName(ByVal Row As String) As String
        ' Fixed 3.4.8
        ' Changed 4.6.3 on request
        Dim n As String
        ' Row is a String used as an array index, so it must convert to a number within
        ' CountryTable or the call throws. "Israel ITO" is returned as plain "Israel".
        n = L.FixName(CountryTable(Row).name)
        If n = "Israel ITO" Then n = "Israel"
        Return n
    End Function

    ' Overview:    Function to obtain the current Airport index.
    Public Function GetAirportRow(ByVal ID As Integer) As Integer
        Dim index As Integer = 0
        For ctr As Integer = 0 To numAirports - 1
            If AirportTable(ctr).id = ID Then
                index = ctr
                Exit For
            End If
        Next ctr
        Return index
    End Function

    ''' <summary>
    ''' Returns -1 when no airport of that name is found in the theater, where the other lookups
    ''' return 0. This loop runs over the whole AirportTable array rather than numAirports.
    ''' </summary>
    Public Function GetAirportID(ByVal AName As String, ByVal Theater As String) As Integer
        ' Fixed 3.4

        Dim row As Integer
        Dim ctr As Integer
        Dim Cname As String
        Dim id As Integer = -1
        Dim CountryTheater As Integer
        Dim theaterid As Integer
        Dim L As New CampLib
        ' An unknown theater name gives ID 0 here, so only countries whose theaterId is 0 are
        ' searched.
        theaterid = GetTheaterID(Theater)
        For ctr = 0 To (AirportTable.Length - 1)
            ' An airport whose country ID is not found is checked against the theater of country
            ' row 0.
            row = GetCountryRow(AirportTable(ctr).countryId)
            Cname = L.FixName(CountryTable(row).name)
            CountryTheater = CountryTable(row).theaterId ' speed up searching by only looking in the right theater!
            If CountryTheater = theaterid Then
                ' this is the right theater
                If AName = L.FixName(AirportTable(ctr).name) Then
                    id = AirportTable(ctr).id
                    Exit For
                End If
            End If
        Next ctr
        Return id
    End Function

    ' Overview:    Function to obtain the current Area index.
    Public Function GetAreaRow(ByVal ID As Integer) As Integer
        Dim index As Integer = 0
        For ctr As Integer = 0 To numAreas - 1
            If AreaTable(ctr).id = ID Then
                index = ctr
                Exit For
            End If
        Next ctr
        Return index
    End Function


    ' Overview:    Function to obtain the first word of a comma delimited line
    Function FirstWordComma(ByVal Line As String) As String

        Dim i As Integer = 1

        ' IndexOf is zero-based, so used as the Mid length it takes exactly the characters before
        ' the comma: "F16, Block 50" gives "F16". A line starting with a comma gives an empty
        ' string.
        i = Line.IndexOf(",")
        If i = -1 Then
            FirstWordComma = Trim(Line)
        Else
            FirstWordComma = Mid(Line, 1, i)
            FirstWordComma = Trim(FirstWordComma)
        End If
    End Function

    ' Overview:    Function to obtain the first word of a slash delimited line
    Function FirstWordSlash(ByVal Line As String) As String

        Dim i As Integer = 1

        ' Same rule as FirstWordComma with a slash: "AIM-9/AIM-120" gives "AIM-9".
        i = Line.IndexOf("/")
        If i = -1 Then
            FirstWordSlash = Trim(Line)
        Else
            FirstWordSlash = Mid(Line, 1, i)
            FirstWordSlash = Trim(FirstWordSlash)
        End If
    End Function

    ' Overview:    Function to obtain the second word of a line
    Private Function SecondWord(ByVal Line As String) As String
        Dim i1 As Integer = 1
        Dim i2 As Integer = 1
        Dim i3 As Integer = 1
        i1 = FirstSpace(Line)
        i2 = SecondSpace(Line)
        i3 = i2 - i1

        ' Starts at the first space, which Trim removes, and stops before the position SecondSpace
        ' returns.
        SecondWord = Mid(Line, i1, i3)
        SecondWord = Trim(SecondWord)

        SecondWord = SecondWord
    End Function

    ' Overview:    Function to obtain the third word
    Private Function ThirdWord(ByVal Line As String) As String
        Dim i As Integer = 1

        i = SecondSpace(Line)

        ' Mid clamps a length past the end, so this is everything from the second space on.
        ThirdWord = Mid(Line, i, Line.Length)
        ThirdWord = Trim(ThirdWord)

        ThirdWord = ThirdWord
    End Function




#End Region

#End Region

End Class
