' Loads the planner's theater and campaign data into form-level tables and offers lookups over
' them. Text files (radiomap.dat, rack.dat, the magnetic variation CSV) are parsed line by line.
' The campaign and TE containers are read through their directory of embedded files, whose blocks
' go to the objective, delta, unit and team readers. ReadObjFile writes at the shared ObjNr
' cursor, so callers size ObjectiveTable and reset ObjNr first. The row and ID lookups expect the
' theater, country and airport tables to be loaded, and GetMagVar expects ReadMagVar to have
' filled MagVar. Toolbar and menu handlers pass each click on to the matching view method.
Option Strict Off
Option Explicit On
Imports System.IO
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports Un4seen.Bass
Imports WeaponDeliveryPlanner.Legacy
Partial Public Class fclsMain
    Inherits System.Windows.Forms.Form

#Region "Variable Declarations"
    ''' <summary>
    ''' Rebuilds FltRadio from radiomap.dat, one record per non-comment line of the form callsign,
    ''' UHF, VHF and optionally a backup UHF. For example "Falcon1, 251.0, 132.5" gives callsign
    ''' Falcon1, UHF 251.0, VHF 132.5 and an empty backup. When the file is missing, FltRadio keeps
    ''' whatever it held before.
    ''' </summary>
    Private Sub ReadRadio()

        ' ### ------------------------------- ###
        ' ### READ RADIO TABLE FROM RADIO.DAT ###
        ' ### ------------------------------- ###

        ' FillTheater gets called after the .cpg file is read because
        '  we need to know the base theater

        Dim Lines(0) As String

        ' The fallback is written back to the campaigndir field, so later reads use the save
        ' folder as well.
        If campaigndir = "" Then
            campaigndir = strFalconDir & "\data\campaign\save\"
        End If

        Dim radiomap As String = campaigndir & "radiomap.dat"


        If File.Exists(radiomap) Then ' Load radiomap.dat from campaign directory

            ' Emptied only once the file is known to exist, so the records are replaced rather
            ' than added to the old list.
            Array.Resize(FltRadio, 0) 'This will force reload when TE is changed

            Dim strLine As String, strCallSign As String, strUHF As String
            Dim strVHF As String, intCommaLoc As Integer, strUHFBackup As String

            ' FILE READ OPERATIONS BEGIN
            Dim FS As FileStream
            Dim SR As StreamReader

            FS = New FileStream(radiomap, FileMode.Open, FileAccess.Read)

            SR = New StreamReader(FS)

            Try
                ' Lines always keeps one spare slot after the last line read. That slot stays
                ' Nothing and is skipped by the Nothing test in the parse loop.
                While Not SR.EndOfStream
                    Lines(Lines.Length - 1) = SR.ReadLine
                    Array.Resize(Lines, Lines.Length + 1)
                End While

            Catch ex As Exception
                ' A read error shows the message and leaves before any parsing, so FltRadio stays
                ' empty.
                MessageBox.Show("An error has occurred with reading file:" & Constants.vbCrLf & radiomap _
                     & Constants.vbCrLf & "Error: " & ex.Message, "Open File", MessageBoxButtons.OK, MessageBoxIcon.Error)
                FS.Close()
                Exit Sub
            End Try
            FS.Flush()
            FS.Close()

            'Set up for possible update to allow multiple frequencies per flight group.  Eg GPS, Guard and Emerg.

            ' Read each line in file, until end of file marker found.
            For R = 0 To Lines.Length - 1

                ' The fields are cleared for each line so values from the previous line can't
                ' carry into this record.
                strLine = Lines(R)
                strCallSign = ""
                strUHF = ""
                strVHF = ""
                strUHFBackup = ""


                If Not strLine Is Nothing Then
                    If SH.IsComment(strLine) = False Then
                        intCommaLoc = SH.FirstComma(strLine)
                        ' The comma position has to be past the first character, so the callsign
                        ' can't be empty, and before the end, so something follows it. Lines that
                        ' fail this test add no record.
                        If intCommaLoc > 1 And intCommaLoc < strLine.Length Then
                            strCallSign = Mid(strLine, 1, intCommaLoc - 1)
                            strLine = Mid(strLine, intCommaLoc + 1, strLine.Length)
                            strLine = Trim(strLine)
                            intCommaLoc = SH.FirstComma(strLine)
                            If intCommaLoc > 1 And intCommaLoc < strLine.Length Then
                                strUHF = Mid(strLine, 1, intCommaLoc - 1)
                                ' Any comma left in the field is dropped before trimming.
                                strUHF = strUHF.Replace(",", "")
                                strUHF = Trim(strUHF)
                                strLine = Mid(strLine, intCommaLoc + 1, strLine.Length)
                                strLine = Trim(strLine)
                                intCommaLoc = SH.FirstComma(strLine)
                                ' With no further comma, the whole remainder of the line is taken
                                ' as the VHF value.
                                If intCommaLoc > 1 And intCommaLoc < strLine.Length Then
                                    strVHF = Mid(strLine, 1, intCommaLoc - 1)
                                    strVHF = strVHF.Replace(",", "")
                                    strVHF = Trim(strVHF)
                                Else
                                    strVHF = Mid(strLine, 1, strLine.Length)
                                    strVHF = strVHF.Replace(",", "")
                                    strVHF = Trim(strVHF)
                                End If
                                ' The backup UHF is read only when the version globals MinorPart
                                ' and Build reach these thresholds and the comma test just made
                                ' for VHF found a third comma. Otherwise UhfBackup stays empty.
                                If MinorPart >= 36 And Build >= 23140 And intCommaLoc > 1 And intCommaLoc < strLine.Length Then
                                    strLine = Mid(strLine, intCommaLoc + 1, strLine.Length)
                                    strLine = Trim(strLine)
                                    strUHFBackup = Mid(strLine, 1, strLine.Length)
                                    strUHFBackup = strUHFBackup.Replace(",", "")
                                    strUHFBackup = Trim(strUHFBackup)
                                End If
                            End If

                            ' A line with a callsign but no second comma still adds a record, with
                            ' empty UHF and VHF.
                            If strCallSign <> "" Then

                                ' The array grows by one slot per record, and the new last slot is
                                ' then filled.
                                Array.Resize(FltRadio, FltRadio.Length + 1)

                                FltRadio(FltRadio.Length - 1).Callsign = strCallSign
                                FltRadio(FltRadio.Length - 1).Uhf = strUHF
                                FltRadio(FltRadio.Length - 1).Vhf = strVHF
                                FltRadio(FltRadio.Length - 1).UhfBackup = strUHFBackup

                            End If

                        End If

                    End If
                End If
            Next

        End If
    End Sub

    ''' <summary>
    ''' Reads rack.dat from objectdir, or from DefaultObjectdir when it isn't there. The NumGroups
    ''' and NumRacks header lines set the table limits, each Group line is handed to FillGroup and
    ''' each Rack line to FillRack.
    ''' </summary>
    Private Sub OpenRackData()


        ' ### -------------------------- ###
        ' ### READ RACK TABLE FROM RACK.DAT ###
        ' ### -------------------------- ###

        ' CALLED BY OML PARSER
        ' SETS COMMON VARIABLES

        Dim rckFileName As String = objectdir & "rack.dat"


        If Not File.Exists(rckFileName) Then
            rckFileName = DefaultObjectdir & "rack.dat"
        End If

        If File.Exists(rckFileName) Then

            ' FILE READ OPERATIONS BEGIN
            ' Moved outside the loop so only open it once
            Dim strRackLine As String
            Dim strFirstWord As String
            Dim strFirstWord4 As String
            Dim I As Integer, J As Integer

            'open file
            Dim FS As FileStream
            Dim SR As StreamReader
            FS = New FileStream(rckFileName, FileMode.Open, FileAccess.Read)
            SR = New StreamReader(FS)

            Try
                While Not SR.EndOfStream

                    strRackLine = SR.ReadLine

                    If strRackLine <> Nothing Then

                        strFirstWord = SH.FirstWordSpace(strRackLine)
                        Select Case strFirstWord
                            Case "NumGroups"
                                ' Takes six characters from column 10, right after the keyword.
                                ' For example "NumGroups 42" yields " 42", which trims to 42.
                                Dim strNumberOf As String = Mid(strRackLine, 10, 6)
                                strNumberOf = Trim(strNumberOf)
                                If IsNumeric(strNumberOf) Then
                                    MaxRackGroups = CInt(strNumberOf)
                                End If

                            Case "NumRacks"
                                Dim strNumberOf As String = Mid(strRackLine, 10, 6)
                                strNumberOf = Trim(strNumberOf)
                                If IsNumeric(strNumberOf) Then
                                    MaxRackObjects = CInt(strNumberOf)
                                End If

                        End Select

                        ' A first word of four characters or fewer, such as "Rack" on its own, is
                        ' neither a group nor a rack line.
                        If strFirstWord.Length > 4 Then
                            strFirstWord4 = Mid(strFirstWord, 1, 4)
                            If strFirstWord4 = "Grou" Then

                                ' The group number starts at column 6, after the five letters of
                                ' "Group", and has up to three digits. "Group12" gives 12. A
                                ' non-numeric number uses one more than the previous group's
                                ' number, or 1 for the first group.
                                Dim strNumberOf As String = Mid(strFirstWord, 6, 3)
                                strNumberOf = Trim(strNumberOf)
                                If IsNumeric(strNumberOf) Then
                                    I = CInt(strNumberOf)
                                Else
                                    I = I + 1
                                End If

                                FillGroup(I, strRackLine)

                            ElseIf strFirstWord4 = "Rack" Then

                                ' The rack number starts at column 5, after "Rack". "Rack7" gives
                                ' 7, and a non-numeric number continues from the previous rack's
                                ' number.
                                Dim strNumberOf As String = Mid(strFirstWord, 5, 3)
                                strNumberOf = Trim(strNumberOf)
                                If IsNumeric(strNumberOf) Then
                                    J = CInt(strNumberOf)
                                Else
                                    J = J + 1
                                End If

                                FillRack(J, strRackLine)

                            End If
                        End If

                    End If
                End While

            Catch
            End Try
            ' Any exception while reading ends the loop without a message, and the groups and
            ' racks filled so far stay in place.
            SR.Close()

        Else
            ' When neither folder has the file, the rack tables and limits are left untouched.
            MessageBox.Show("File not found:" & Constants.vbCrLf & rckFileName, "Caution")
        End If


    End Sub
    ''' <summary>
    ''' Fills BmsRackDataTable from bmsrack.dat by way of BMSUtils.RackTable.LoadRack, using the
    ''' same objectdir then DefaultObjectdir fallback as OpenRackData.
    ''' </summary>
    Private Sub ReadBmsRacks()
        Dim racks As New BMSUtils.RackTable
        Dim bmsRackFileName As String = objectdir & "bmsrack.dat"

        If Not File.Exists(bmsRackFileName) Then
            bmsRackFileName = DefaultObjectdir & "bmsrack.dat"
        End If
        If File.Exists(bmsRackFileName) Then
            BmsRackDataTable = racks.LoadRack(bmsRackFileName)
        Else
            MessageBox.Show("File not found:" & Constants.vbCrLf & bmsRackFileName, "Caution")
        End If
    End Sub

    ''' <summary>
    ''' Maps a weapon class name to its code from 0 to 10, ignoring case, so "GBU" gives 9. An
    ''' unknown name gives -1.
    ''' </summary>
    Public Function WpnClassToInt(wpnClass As String) As Integer
        Dim result As Integer = -1
        wpnClass = LCase(wpnClass)
        Select Case wpnClass
            Case "aim"
                result = 0
            Case "rocket"
                result = 1
            Case "bomb"
                result = 2
            Case "gun"
                result = 3
            Case "ecm"
                result = 4
            Case "tank"
                result = 5
            Case "agm"
                result = 6
            Case "harm"
                result = 7
            Case "sam"
                result = 8
            Case "gbu"
                result = 9
            Case "camera"
                result = 10
            Case Else
                result = -1
        End Select
        Return result
    End Function

    ''' <summary>
    ''' Linear search over the first numTheaters rows. When no ID matches it returns 0, which is the
    ''' same result as a match in row 0.
    ''' </summary>
    Public Function GetTheaterRow(ID As Integer) As Integer

        GetTheaterRow = 0

        For I = 0 To numTheaters - 1
            If TheaterTable(I).id = ID Then
                GetTheaterRow = I
                Exit For
            End If
        Next

    End Function
    ''' <summary>
    ''' Compares the name with each theater's character-array name after L.FixName. The first match
    ''' wins, and -1 means no theater matched.
    ''' </summary>
    Public Function GetTheaterID(tName As String) As Integer
        GetTheaterID = -1
        For I = 0 To numTheaters - 1
            If tName = L.FixName(New String(TheaterTable(I).name)) Then
                GetTheaterID = TheaterTable(I).id
                Exit For
            End If
        Next
    End Function
    ''' <summary>
    ''' Same search as GetTheaterRow over the first numCountries rows, also returning 0 when nothing
    ''' matches.
    ''' </summary>
    Public Function GetCountryRow(ID As Integer) As Integer

        GetCountryRow = 0

        For I As Integer = 0 To numCountries - 1
            If CountryTable(I).id = ID Then
                GetCountryRow = I
                Exit For
            End If
        Next

    End Function
    ''' <summary>
    ''' Unlike GetTheaterID, this returns 0 rather than -1 when no country name matches.
    ''' </summary>
    Public Function GetCountryID(cName As String) As Integer
        GetCountryID = 0
        For I As Integer = 0 To numCountries - 1
            If cName = L.FixName(New String(CountryTable(I).name)) Then
                GetCountryID = CountryTable(I).id
                Exit For
            End If
        Next
    End Function
    ''' <summary>
    ''' Row is a String that is used as an array index, so it has to convert to a valid row number.
    ''' The "Israel ITO" entry is shown as "Israel".
    ''' </summary>
    Public Function GetCountryName(Row As String) As String
        Dim tmpString As String = L.FixName(New String(CountryTable(Row).name))
        If tmpString = "Israel ITO" Then tmpString = "Israel"
        Return tmpString
    End Function
    ''' <summary>
    ''' Returns the AirportTable row for an ID, or 0 when no row among the first numAirports
    ''' matches.
    ''' </summary>
    Public Function GetAirportRow(ID As Integer) As Integer
        GetAirportRow = 0
        For I As Integer = 0 To numAirports - 1
            If AirportTable(I).id = ID Then
                GetAirportRow = I
                Exit For
            End If
        Next
    End Function
    ''' <summary>
    ''' Finds an airport by name, restricted to airports whose country belongs to the named
    ''' theater's base. The chain is theater name, then ID, then row, then TheaterTable base,
    ''' compared with each airport's country theaterId. An unknown theater gives ID -1, so row 0's
    ''' base is used. Returns the airport ID, or -1.
    ''' </summary>
    Public Function GetAirportID(AName As String, Theater As String) As Integer


        GetAirportID = -1

        Dim cntry As Integer
        Dim cLib As New F4Utils.CampLib

        Dim TId As Integer = GetTheaterID(Theater)
        Dim TRow As Integer = GetTheaterRow(TId)
        Dim tmpBase As Integer = TheaterTable(TRow).base

        ' This loop runs over the whole AirportTable, not just the first numAirports rows.
        For I As Integer = 0 To AirportTable.Length - 1

            cntry = GetCountryRow(AirportTable(I).countryId)
            cLib.FixName(New String(CountryTable(cntry).name))
            If CountryTable(cntry).theaterId = tmpBase Then
                If AName = cLib.FixName(New String(AirportTable(I).name)) Then
                    GetAirportID = AirportTable(I).id
                    Exit For
                End If
            End If
        Next
    End Function
    ''' <summary>
    ''' Returns the AirportTable row index, not the ID, of the airport that shares the objective's
    ''' campId and whose country lies in a theater with the current intTheaterBase. Returns -1 when
    ''' none does. The objective row comes from GetObjNr.
    ''' </summary>
    Public Function GetAptFromObjId(ObjId As BMSUtils.F4Structs.VU_ID) As Integer
        GetAptFromObjId = -1
        Dim objrow As Integer = GetObjNr(ObjId)


        Dim cntryID As Integer
        Dim cntryRow As Integer
        Dim tRow As Integer
        For I As Integer = 0 To AirportTable.Length - 1

            If ObjectiveTable(objrow).campId = AirportTable(I).campId Then

                cntryID = AirportTable(I).countryId
                cntryRow = GetCountryRow(cntryID)
                tRow = GetTheaterRow(CountryTable(cntryRow).theaterId)
                If intTheaterBase = TheaterTable(tRow).base Then
                    GetAptFromObjId = I
                    Exit For
                End If

            End If

        Next

    End Function
    ''' <summary>
    ''' Returns the AreaTable row for an ID, or 0 when nothing matches.
    ''' </summary>
    Public Function GetAreaRow(ID As Integer) As Integer

        GetAreaRow = 0

        For I As Integer = 0 To numAreas - 1
            If AreaTable(I).id = ID Then
                GetAreaRow = I
                Exit For
            End If
        Next


    End Function

    ''' <summary>
    ''' Parses a line such as "Group3 2 10 11". Text before the count is skipped by the digit count
    ''' of grp: column 7 for one digit, 8 for two, 9 for three. The count goes to
    ''' RackGroupTable(grp, 0) and the rack numbers go to slots 1 to count, so this line gives
    ''' (3,0)=2, (3,1)=10 and (3,2)=11.
    ''' </summary>
    Private Sub FillGroup(grp As Integer, Line As String)
        Dim intNumberOf As Integer
        Dim intRack As Integer
        Dim strLine As String = "", strFirstToken As String = "", intCommaLoc As Integer = 1
        If grp < 10 Then
            strLine = Mid(Line, 7, Line.Length)
        ElseIf grp > 9 And grp < 100 Then
            strLine = Mid(Line, 8, Line.Length)
        ElseIf grp > 99 Then
            strLine = Mid(Line, 9, Line.Length)
        End If
        strLine = Trim(strLine)
        'Get number of racks in group
        intCommaLoc = SH.FirstSpace(strLine)
        strFirstToken = Mid(strLine, 1, intCommaLoc)
        strFirstToken = Trim(strFirstToken)
        ' A non-numeric count leaves intNumberOf at 0, so no rack slots are filled for the group.
        If IsNumeric(strFirstToken) Then
            intNumberOf = CInt(strFirstToken)
        End If
        RackGroupTable(grp, 0) = intNumberOf
        'Move to first rack in group
        strLine = Mid(strLine, intCommaLoc, strLine.Length)
        strLine = Trim(strLine)
        For I As Integer = 1 To intNumberOf
            intCommaLoc = SH.FirstSpace(strLine)
            strFirstToken = Mid(strLine, 1, intCommaLoc)
            strFirstToken = Trim(strFirstToken)
            ' A non-numeric rack token repeats the previous rack number, or 0 for the first one.
            If IsNumeric(strFirstToken) Then
                intRack = CInt(strFirstToken)
            End If
            RackGroupTable(grp, I) = intRack
            ' Mid needs a start of at least 1, so the line is cut only when a position was
            ' returned.
            If intCommaLoc >= 1 Then
                strLine = Mid(strLine, intCommaLoc, strLine.Length)
            End If
            strLine = Trim(strLine)
        Next

    End Sub
    ''' <summary>
    ''' Parses a line such as "Rack7 120 4" into RackObjectTable(7), with CTid 120 and maxoccupancy
    ''' 4. The keyword and number are skipped by the digit count of Nr, as in FillGroup. A
    ''' non-numeric token stores 0.
    ''' </summary>
    Private Sub FillRack(Nr As Integer, Line As String)
        Dim intCTnumber As Integer
        Dim intMaxOccupancy As Integer
        Dim strLine As String = "", strFirstToken As String = "", intCommaLoc As Integer = 1
        If Nr < 10 Then
            strLine = Mid(Line, 6, Line.Length)
        ElseIf Nr > 9 And Nr < 100 Then
            strLine = Mid(Line, 7, Line.Length)
        ElseIf Nr > 99 Then
            strLine = Mid(Line, 8, Line.Length)
        End If
        strLine = Trim(strLine)
        'Get CTNumber
        intCommaLoc = SH.FirstSpace(strLine)
        strFirstToken = Mid(strLine, 1, intCommaLoc)
        strFirstToken = Trim(strFirstToken)
        If IsNumeric(strFirstToken) Then
            intCTnumber = CInt(strFirstToken)
        End If
        RackObjectTable(Nr).CTid = intCTnumber
        strLine = Mid(strLine, intCommaLoc, strLine.Length)
        strLine = Trim(strLine)
        intCommaLoc = SH.FirstSpace(strLine)
        strFirstToken = Mid(strLine, 1, intCommaLoc)
        strFirstToken = Trim(strFirstToken)
        If IsNumeric(strFirstToken) Then
            intMaxOccupancy = CInt(strFirstToken)
        End If
        RackObjectTable(Nr).maxoccupancy = intMaxOccupancy

    End Sub

    ''' <summary>
    ''' Reads the embedded-file directory of a campaign or TE file and loads each .OBJ block into
    ''' ObjectiveTable. If the file is missing, blnTheaterInstalled is cleared and nothing is read.
    ''' </summary>
    Public Sub GetObj(fName As String)

        'GET FILE VERSION
        If Not File.Exists(fName) Then
            MessageBox.Show("Could not find: " & fName)
            blnTheaterInstalled = False
            Exit Sub
        End If
        intObjFileVer = ReadFileVersion(fName)
        If intObjFileVer = -1 Then
            ' When no version can be read, the code falls back to 73.
            intObjFileVer = 73
        End If
        Dim fi As New FileInfo(fName)
        Dim buffer(CInt(fi.Length - 1)) As Byte
        Using fs As New FileStream(fName, FileMode.Open, FileAccess.Read)
            fs.Seek(0, SeekOrigin.Begin)
            fs.Read(buffer, 0, buffer.Length)
            fs.Close()
        End Using

        Dim FileCount, ObjNameLength, ObjFileSize, ObjOffset As Integer

        ' The Int32 at byte 0 gives the offset of the directory. The directory starts with an
        ' Int32 file count, and each entry is a Byte name length, the name, a UInt32 offset and a
        ' UInt32 size.
        ObjOffset = BitConverter.ToInt32(buffer, 0)
        FileCount = BitConverter.ToInt32(buffer, ObjOffset)
        ObjOffset += 4

        For I As Integer = 0 To FileCount - 1
            ObjNameLength = buffer(ObjOffset)
            ObjOffset += 1
            Dim ObjFileName = System.Text.Encoding.Default.GetString(buffer, ObjOffset, ObjNameLength)
            ObjOffset += ObjNameLength
            Dim Offset As UInt32 = BitConverter.ToUInt32(buffer, ObjOffset)
            ObjOffset += 4
            ObjFileSize = BitConverter.ToUInt32(buffer, ObjOffset)
            ObjOffset += 4
            Dim extension As New FileInfo(ObjFileName)
            If (extension.Extension.ToUpperInvariant = ".OBJ") Then
                ' ReadObjFile stores objectives at ObjNr, so the cursor is reset here so that they
                ' fill from slot 0.
                ObjNr = 0

                Dim objectivefilebuff As Integer = Offset
                ' The .OBJ block header is an Int16 objective count, an Int32 version and an Int32
                ' data size, 10 bytes in all.
                Dim ObjectivesInFile As Int16 = BitConverter.ToInt16(buffer, objectivefilebuff)
                objectivefilebuff += 2
                Dim VersionNumber As Integer = BitConverter.ToInt32(buffer, objectivefilebuff)
                objectivefilebuff += 4
                Dim objectivedatasize As Integer = BitConverter.ToInt32(buffer, objectivefilebuff)
                objectivefilebuff += 4
                ReDim Preserve ObjectiveTable(ObjectivesInFile - 1)


                ' The copy starts at the block's own offset, so it takes the 10 header bytes plus
                ' objectivedatasize bytes of data.
                Dim objdata(objectivedatasize + 10) As Byte
                Array.Copy(buffer, Offset, objdata, 0, objectivedatasize + 10)
                Dim tries As Integer = 0
                If intObjFileVer = 0 Then intObjFileVer = 73
' Each retry passes the attempt number, 0 to 4, as the sub-version to ReadObjFile. After the fifth
' failure the block is skipped without a message and blnTheaterInstalled is left as it was.
TryAgain:
                Try
                    ReadObjFile(objdata, intObjFileVer, tries)
                    blnTheaterInstalled = True
                    ' For versions 107 and above, each objective's status count is forced to the
                    ' Features of its object data entry. That entry is found through
                    ' classTableEntries(entityType - 100), so an entityType of 105 uses class
                    ' entry 5. Out-of-range indexes are skipped and errors are ignored.
                    If intObjFileVer >= 107 Then
                        'bug workaround for old obj files
                        Try
                            For j As Integer = 0 To ObjectiveTable.Length - 1
                                Dim classindex As Integer = ObjectiveTable(j).entityType - 100
                                If classindex >= 0 And classindex < classTableEntries.Length Then
                                    Dim dataType As Integer = classTableEntries(classindex).dataType
                                    If dataType >= 0 And dataType < ObjectDataEntries.Length Then
                                        Dim features As Integer = ObjectDataEntries(dataType).Features

                                        'Note that it does not extend to trying the M1 tank with a variable number of statuses.
                                        If (features <> ObjectiveTable(j).numStatuses) Then
                                            ObjectiveTable(j).numStatuses = CByte(features)
                                            ' Array.Resize keeps the existing statuses up to the
                                            ' new length and pads any extra slots with zero.
                                            Array.Resize(ObjectiveTable(j).fstatus, features)
                                        End If
                                    End If
                                End If
                            Next
                        Catch ex As Exception

                        End Try
                    End If
                Catch ex As Exception
                    tries += 1
                    If tries < 5 Then
                        GoTo TryAgain

                    End If
                End Try

            End If

        Next

    End Sub

    ''' <summary>
    ''' Parses the block with BMSUtils.ObjFile and copies each objective into ObjectiveTable at
    ''' ObjNr, advancing the cursor. The caller must size the table and set ObjNr first. More
    ''' objectives than slots throws an exception, which GetObj's retry catches.
    ''' </summary>
    Private Sub ReadObjFile(contents As Byte(), version As Integer, subVer As Integer)
        Dim file As New BMSUtils.ObjFile(contents, version, subVer)
        Dim objectives() As BMSUtils.Objective = file.objectives
        If objectives IsNot Nothing Then
            For Each obj As BMSUtils.Objective In objectives

                'OBJECT RECORD
                Dim lastRepair As Int32 = obj.lastRepair 'int32 //int16

                Dim obj_flags As Int32 = obj.obj_flags 'int32
                Dim supply As Integer = obj.supply 'int16
                Dim fuel As Integer = obj.fuel 'int16

                Dim losses As Integer = obj.losses 'int16

                Dim fstatus() As Byte = obj.fstatus 'byte array of numStatuses read  'numStatuses byte
                Dim pri As Integer = obj.priority 'int16
                Dim nameID As Integer = obj.nameId 'int16
                Dim parent As Integer = obj.parent 'int32
                Dim first_owner As Integer = obj.first_owner 'int8
                Dim links As Integer = obj.links 'int8
                Dim link_data() As BMSUtils.LinkData = obj.link_data
                Dim det_ratio As Integer = obj.detect_ratio 'int8

                ObjectiveTable(ObjNr) = obj

                ObjNr += 1

            Next
        End If

    End Sub

    ''' <summary>
    ''' Opens a campaign (.cam) or TE (.tac) file: reads its directory of embedded files (laid out
    ''' as GetObj reads it), unpacks the campaign block (.CMP: Int32 packed length, Int32 unpacked
    ''' length, LZSS data) and hands each block to its reader: ReadCampaign, ReadObjFile,
    ''' ReadObdFile, ReadPst, ReadUniFile and the team reader (.TEA into TeamTable). The tables they fill are emptied first. Returns False
    ''' when the file is missing or a block can't be read.
    ''' </summary>
    Public Function OpenCampaignFile(fileName As String) As Boolean
        If Not File.Exists(fileName) Then Return False
        ' The whole file is held in memory, and every block is copied out of this buffer.
        Dim buffer() As Byte = File.ReadAllBytes(fileName)

        ' Any exception, such as a bad offset or a short block, returns False. Tables filled
        ' before the failure keep their contents.
        Try
            Dim dirOffset As Integer = BitConverter.ToInt32(buffer, 0)
            Dim fileCount As Integer = BitConverter.ToInt32(buffer, dirOffset)
            dirOffset += 4
            ReDim EmbeddedFileInfoTabel(fileCount - 1)
            For I As Integer = 0 To fileCount - 1
                Dim nameLength As Integer = buffer(dirOffset)
                dirOffset += 1
                EmbeddedFileInfoTabel(I).Name = System.Text.Encoding.Default.GetString(buffer, dirOffset, nameLength)
                dirOffset += nameLength
                EmbeddedFileInfoTabel(I).Offset = BitConverter.ToUInt32(buffer, dirOffset)
                dirOffset += 4
                EmbeddedFileInfoTabel(I).Size = BitConverter.ToUInt32(buffer, dirOffset)
                dirOffset += 4
            Next

            ' intObjFileVer follows the container's version, so .OBJ blocks are parsed with it. A
            ' missing .VER entry makes both -1.
            intFileVer = ReadFileVersion(fileName)
            intObjFileVer = intFileVer

            ' Every table and counter is reset before the blocks are read, so blocks that append,
            ' such as .OBD, start from empty.
            ObjNr = 0
            ReDim ObjectiveTable(-1)
            NumObdEntries = 0
            ReDim ObjectiveDeltaTable(-1)
            NumPstEntries = 0
            ReDim PersistantTable(-1)
            UnitNR = 0 : FlightNR = 0 : PackageNR = 0 : SquadNR = 0 : BattalionNR = 0 : BrigadeNR = 0 : TaskForceNR = 0
            ReDim UnitTable(-1)
            ReDim FlightTable(-1)
            ReDim PackageTable(-1)
            ReDim SquadronTable(-1)
            ReDim BattalionTable(-1)
            ReDim BrigadeTable(-1)
            ReDim TaskForceTable(-1)
            ReDim TeamTable(-1)

            For Each entry As EmbeddedFileInfo In EmbeddedFileInfoTabel
                Dim block(CInt(entry.Size) - 1) As Byte
                Array.Copy(buffer, CLng(entry.Offset), block, 0, CLng(entry.Size))
                Select Case Path.GetExtension(entry.Name).ToUpperInvariant
                    Case ".CMP"
                        Dim packedLength As Integer = BitConverter.ToInt32(block, 0)
                        Dim packed(packedLength - 1) As Byte
                        Array.Copy(block, 8, packed, 0, packedLength)
                        ReadCampaign(Lzss.Codec.Decompress(packed, BitConverter.ToInt32(block, 4)))
                    Case ".OBJ"
                        ' ObjNr is 0 after the reset, so the objectives fill from slot 0 and the
                        ' sub-version is always 0.
                        ReDim ObjectiveTable(BitConverter.ToInt16(block, 0) - 1)
                        ReadObjFile(block, intObjFileVer, 0)
                    Case ".OBD"
                        Dim numDeltas As Integer = BitConverter.ToInt16(block, 0)
                        ' ReDim Preserve keeps deltas from any earlier .OBD block and adds
                        ' numDeltas slots after them.
                        ReDim Preserve ObjectiveDeltaTable(NumObdEntries + numDeltas - 1)
                        ReadObdFile(block, intFileVer, numDeltas)
                    Case ".PST"
                        ReadPst(block, intFileVer)
                    Case ".UNI"
                        ReadUniFile(classTableEntries, intFileVer, block)
                    Case ".TEA"
                        ' The team list is replaced outright by the parsed teams.
                        TeamTable = New BMSUtils.TeamFile(block, intFileVer).teams
                    Case ".PLT"
                        ' The callsigns' names: Int16 count, then each name as Byte length and text.
                        NumCallEntries = BitConverter.ToInt16(block, 0)
                        Dim offset As Integer = 2
                        For I As Integer = 0 To NumCallEntries - 1
                            ' CallsignTable is not resized here, so it must already hold
                            ' NumCallEntries slots. Each name's length byte is at offset and its
                            ' text follows, so a 5-character name moves offset forward by 6.
                            CallsignTable(I).Name = System.Text.Encoding.Default.GetString(block, offset + 1, block(offset))
                            offset += 1 + block(offset)
                        Next
                End Select
            Next
        Catch ex As Exception
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' The version of a campaign or TE file: the number written as text in its embedded .VER
    ''' file. -1 when the file has no such entry or can't be read.
    ''' </summary>
    Public Function ReadFileVersion(fName As String) As Integer
        ' A missing file, a bad directory or version text that isn't a number all end in the -1
        ' below.
        Try
            Dim buffer() As Byte = File.ReadAllBytes(fName)
            Dim dirOffset As Integer = BitConverter.ToInt32(buffer, 0)
            Dim fileCount As Integer = BitConverter.ToInt32(buffer, dirOffset)
            dirOffset += 4
            ' Walks the same directory layout that GetObj reads, and the first .VER entry found
            ' wins.
            For I As Integer = 0 To fileCount - 1
                Dim nameLength As Integer = buffer(dirOffset)
                Dim entryName As String = System.Text.Encoding.Default.GetString(buffer, dirOffset + 1, nameLength)
                dirOffset += 1 + nameLength
                Dim offset As Integer = BitConverter.ToInt32(buffer, dirOffset)
                Dim size As Integer = BitConverter.ToInt32(buffer, dirOffset + 4)
                dirOffset += 8
                If Path.GetExtension(entryName).ToUpperInvariant = ".VER" Then
                    ' Spaces around the number are trimmed before conversion, so the text " 12 "
                    ' gives 12.
                    Return CInt(Trim(System.Text.Encoding.Default.GetString(buffer, offset, size)))
                End If
            Next
        Catch ex As Exception
        End Try
        Return -1
    End Function

    ''' <summary>
    ''' Removes every " BFS" from the name, and any other name is returned unchanged.
    ''' </summary>
    Public Function CorrectAptName(Apt As String) As String
        CorrectAptName = Apt
        If InStr(Apt, " BFS") > 0 Then CorrectAptName = Apt.Replace(" BFS", "")
    End Function
    ''' <summary>
    ''' Each test and replacement starts from the original text, so only the last matching suffix is
    ''' removed. For example "X ITO ME" gives "X ITO".
    ''' </summary>
    Public Function CorrectCountyName(Country As String) As String
        CorrectCountyName = Country
        If InStr(Country, " ITO") > 0 Then CorrectCountyName = Country.Replace(" ITO", "")
        If InStr(Country, " BFS") > 0 Then CorrectCountyName = Country.Replace(" BFS", "")
        If InStr(Country, " ME") > 0 Then CorrectCountyName = Country.Replace(" ME", "")

    End Function

    ''' <summary>
    ''' Loads the magnetic variation grid from MagVarMap_&lt;ThrDatabaseName&gt;.csv in the terrain
    ''' Weather folder. The grid has one point per 16 km. Returns True only when the whole file is
    ''' read without an exception.
    ''' </summary>
    Private Function ReadMagVar() As Boolean
        ReadMagVar = False
        Dim NumbCells As Integer = 16
        ' One point more than the number of cells. A TheaterSizeX of 1024 gives 1024/16+1 = 65,
        ' and MagVar is then dimensioned 0 to 65 in each direction.
        Dim dim2 As Integer = CInt(TheaterSizeX / NumbCells + 1)
        MagVarFile = terraindir & "Weather\MagVarMap_" & ThrDatabaseName & ".csv"
        If File.Exists(MagVarFile) Then
            ReDim MagVar(dim2, dim2)

            Dim FS As FileStream
            Dim SR As StreamReader
            Dim strLine As String, tmpStringArray() As String
            Dim Z As Integer
            FS = New FileStream(MagVarFile, FileMode.Open, FileAccess.Read)

            SR = New StreamReader(FS)

            ' Data rows fill from the highest row index downward, so the first row in the file
            ' becomes row dim2. More rows than the array holds drive Z below 0, and the exception
            ' then leaves the result False.
            Z = dim2
            Try
                While Not SR.EndOfStream
                    strLine = SR.ReadLine
                    'Skip comment line
                    If Mid(strLine, 1, 1) = "#" Then
                    Else
                        tmpStringArray = Split(strLine, ",")
                        ' Only lines with more than dim2 fields and a numeric first field count as
                        ' data. Field 0 is not stored, and fields 1 to dim2 become the row's
                        ' columns.
                        If tmpStringArray.Length > dim2 Then
                            If IsNumeric(tmpStringArray(0)) Then
                                For n As Integer = 0 To dim2 - 1
                                    MagVar(Z, n) = CSng(tmpStringArray(n + 1))
                                Next
                                Z -= 1
                            End If
                        End If
                    End If
                End While
                FS.Close()
                ReadMagVar = True
            Catch ex As Exception
            End Try

            FS.Close()
            FS.Dispose()

        End If

    End Function
    ''' <summary>
    ''' Gives the magnetic variation at a position in sim feet by bilinear interpolation between the
    ''' four MagVar points around the 16 km cell that holds it. Y is flipped against CampH to match
    ''' the grid's row order. A point outside the grid gives 0.
    ''' </summary>
    Public Function GetMagVar(curSimPosFeet As PointF) As Single
        Dim numbCells As Integer = 16
        Dim res As Single
        Dim temp As PointF
        temp.X = curSimPosFeet.X / L.FEET_PER_KM
        temp.Y = (CampH - curSimPosFeet.Y) / L.FEET_PER_KM

        Dim mag1, mag2, mag3, mag4 As Single
        Dim topleft, topright, bottomleft, bottomright As Point
        Dim dim2 As Single = CSng(TheaterSizeX / numbCells)

        Dim tx, ty As Integer
        ' CInt rounds to the nearest km, and the integer division then snaps down to the cell
        ' corner. With X = 500 km and Y = 300 km the corner is (496, 288).
        topleft.X = CInt(temp.X)
        topleft.Y = CInt(temp.Y)
        'align to floor integer bounderies
        topleft.X = topleft.X \ numbCells
        topleft.X = topleft.X * numbCells
        topleft.Y = topleft.Y \ numbCells
        topleft.Y = topleft.Y * numbCells
        'get other corners of square
        topright.X = Math.Min(TheaterSizeX, topleft.X + numbCells)
        topright.Y = Math.Min(TheaterSizeY, topleft.Y + 0)

        bottomleft.X = Math.Min(TheaterSizeX, topleft.X + 0)
        bottomleft.Y = Math.Min(TheaterSizeY, topleft.Y + numbCells)

        bottomright.X = Math.Min(TheaterSizeX, topleft.X + numbCells)
        bottomright.Y = Math.Min(TheaterSizeY, topleft.Y + numbCells)
        'get magvar for each corner
        tx = CInt(topleft.X / TheaterSizeX * dim2)
        ty = CInt(topleft.Y / TheaterSizeY * dim2)
        If tx <= dim2 And ty <= dim2 Then
            mag1 = MagVar(ty, tx)
        Else
            GetMagVar = 0
            Exit Function
        End If
        tx = CInt(topright.X / TheaterSizeX * dim2)
        ty = CInt(topright.Y / TheaterSizeY * dim2)
        If tx <= dim2 And ty <= dim2 Then
            mag2 = MagVar(ty, tx)
        Else
            GetMagVar = 0
            Exit Function
        End If
        tx = CInt(bottomleft.X / TheaterSizeX * dim2)
        ty = CInt(bottomleft.Y / TheaterSizeY * dim2)
        If tx <= dim2 And ty <= dim2 Then
            mag3 = MagVar(ty, tx)
        Else
            GetMagVar = 0
            Exit Function
        End If
        tx = CInt(bottomright.X / TheaterSizeX * dim2)
        ty = CInt(bottomright.Y / TheaterSizeY * dim2)
        If tx <= dim2 And ty <= dim2 Then
            mag4 = MagVar(ty, tx)
        Else
            GetMagVar = 0
            Exit Function
        End If
        Dim tmpx As Single, tmpy As Single, X0 As Single, Y0 As Single, X1 As Single, Y1 As Single
        tmpx = curSimPosFeet.X
        tmpy = CampH - curSimPosFeet.Y
        X0 = topleft.X * L.FEET_PER_KM
        X1 = topright.X * L.FEET_PER_KM
        Y0 = topleft.Y * L.FEET_PER_KM
        Y1 = bottomright.Y * L.FEET_PER_KM
        ' Each corner is weighted by the area of the sub-rectangle opposite it, divided by the
        ' whole cell's area, so the four weights sum to 1.
        res = mag1 / ((X1 - X0) * (Y1 - Y0)) * (X1 - tmpx) * (Y1 - tmpy) _
                + mag2 / ((X1 - X0) * (Y1 - Y0)) * (tmpx - X0) * (Y1 - tmpy) _
                + mag3 / ((X1 - X0) * (Y1 - Y0)) * (X1 - tmpx) * (tmpy - Y0) _
                + mag4 / ((X1 - X0) * (Y1 - Y0)) * (tmpx - X0) * (tmpy - Y0)
        ' A zero-width or zero-height cell at the theater edge breaks the division. When the
        ' result is NaN, the plain average of the four corners is used.
        If Single.IsNaN(res) Then
            res = (mag1 + mag2 + mag3 + mag4) / 4
        End If
        GetMagVar = res
    End Function


#End Region

#Region "Toolbar Event Handlers"
    ''Changing the theater needs to update all that has been read in from the theater specific data
    ''So here it is.  On a change of theater the program calls the setup of all the data and forms.
    ''Perhaps this would be better if called every time the program is initialized
    Private Sub tscTheater_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tscTheater.SelectedIndexChanged
        ' Acts only on the user's pick: with the keyboard the combo has focus, with the mouse its
        ' list is dropped down (Mono may leave the focus elsewhere). Index changes made in code do
        ' not reload the theater.
        If tscTheater.Focused OrElse tscTheater.DroppedDown Then
            SetTheater()
        End If
    End Sub


    ''' <summary>
    ''' The mission brief, data card and coordination card buttons share DataCard, which is told
    ''' which card to show by its string argument.
    ''' </summary>
    Private Sub tsbMissionBrief_Click(sender As Object, e As EventArgs) Handles tsbMissionBrief.Click
        DataCard("Brief")
    End Sub

    Private Sub tsbDataCard_Click(sender As Object, e As EventArgs) Handles tsbDataCard.Click
        DataCard("DataCard")
    End Sub

    Private Sub tsbCoordinationCard_Click(sender As Object, e As EventArgs) Handles tsbCoordinationCard.Click
        DataCard("CoordinationCard")
    End Sub

    ''' <summary>
    ''' Each of the remaining toolbar buttons calls the form method that shows its view.
    ''' </summary>
    Private Sub tsbDTC_Click(sender As Object, e As EventArgs) Handles tsbDTC.Click
        DTC()
    End Sub

    Private Sub tsbMap_Click(sender As Object, e As EventArgs) Handles tsbMap.Click
        Map()
    End Sub

    Private Sub tsbPopUp_Click(sender As Object, e As EventArgs) Handles tsbPopUp.Click
        PopUp()
    End Sub

    Private Sub tsbHADB_Click(sender As Object, e As EventArgs) Handles tsbHADB.Click
        HADB()
    End Sub

    Private Sub tsbTOSS_Click(sender As Object, e As EventArgs) Handles tsbTOSS.Click
        TOSS()
    End Sub

    Private Sub tsbPerformance_Click(sender As Object, e As EventArgs) Handles tsbPerformance.Click
        Performance()
    End Sub

    Private Sub tsbThreats_Click(sender As Object, e As EventArgs) Handles tsbThreats.Click
        Threats()
    End Sub

    Private Sub tsbMunition_Click(sender As Object, e As EventArgs) Handles tsbMunition.Click
        Munition()
    End Sub

    ''' <summary>
    ''' A mission is opened and its map drawn only when a Falcon install was found.
    ''' </summary>
    Private Sub mnuOpenMission_Click(sender As Object, e As EventArgs) Handles mnuOpenMission.Click
        If blnFalconFound Then
            cntDataCard.OpenMission()
            cntDataCard.FillMap()
        Else
            MessageBox.Show("No Falcon install found by WDP, show WDP where Falcon is installed", "Caution")
            ' PerformClick runs the DTC button's handler, and the first tab of that view is then
            ' selected so the user can give the install folder.
            tsbDTC.PerformClick()
            cntDTC.tabDTC.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Each recent-file item opens its own slot, 0 to 4, of arrRecentTeList through the data card
    ''' view.
    ''' </summary>
    Private Sub mnuRecent0_Click(sender As Object, e As EventArgs) Handles mnuRecent0.Click
        cntDataCard.OpenFile(arrRecentTeList(0))
    End Sub

    Private Sub mnuRecent1_Click(sender As Object, e As EventArgs) Handles mnuRecent1.Click
        cntDataCard.OpenFile(arrRecentTeList(1))
    End Sub

    Private Sub mnuRecent2_Click(sender As Object, e As EventArgs) Handles mnuRecent2.Click
        cntDataCard.OpenFile(arrRecentTeList(2))
    End Sub

    Private Sub mnuRecent3_Click(sender As Object, e As EventArgs) Handles mnuRecent3.Click
        cntDataCard.OpenFile(arrRecentTeList(3))
    End Sub

    Private Sub mnuRecent4_Click(sender As Object, e As EventArgs) Handles mnuRecent4.Click
        cntDataCard.OpenFile(arrRecentTeList(4))
    End Sub

#End Region


End Class
