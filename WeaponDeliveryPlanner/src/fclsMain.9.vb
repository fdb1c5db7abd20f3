' Loads campaign weather from binary files into the shared data card and the weather map grids.
' The layout of each field depends on the program's MinorPart and Build values and, for weather
' files, on the version stored in the file. ReadWeather moves one byte cursor through the weather
' file to fill BasicWeather and the four tblWeather entries, then derives dew point and humidity
' from the temperatures it read. GetFmap uses BasicWeather.MapUpdates to choose the map file,
' calls the new or old reader according to the version, and turns the numeric result into a
' message. It offers the user one chance to accept a grid of the wrong size. ReadFMapData reads a
' cell-count header and then five cell grids into the shared WeatherType, Pressure, Temperature,
' WindSpeed and WindHeading arrays.
Option Strict Off
Option Explicit On

Imports dbWDP
Imports System.IO
Imports System.Math

Partial Public Class fclsMain
    Inherits System.Windows.Forms.Form

#Region "Declarations"
#End Region

#Region "Readers and Accessors"
    ' reads the weather file to the class
    Public Function ReadWeather(ByVal fName As String) As Boolean
        ' bRead stays False unless every read below completes. Any exception inside the Try, such
        ' as a read running past the end of a short file, is caught and yields False.
        Dim bRead As Boolean = False

        ' Clears tblWeather entries 0 to 3 before anything else, so a missing or failed read does
        ' not leave values from an earlier file in them.
        Array.Clear(cntDataCard.tblWeather, 0, 4)
        ' cfv holds the file's version field. It stays 0 when the program version is too old for
        ' the file to carry one, so every cfv test below then takes its oldest-layout branch.
        Dim cfv As Integer
        If Not (File.Exists(fName)) Then

            ' A missing file only raises a message when blnVersion is set; otherwise the caller
            ' just gets False.
            If blnVersion Then MessageBox.Show("Weather file: " & fName & vbCrLf & " not found...", "Caution")
            Return False
        End If
        Try

            ' The whole file is read into memory and closed before parsing, so every field below
            ' is decoded from arrBytes by offset.
            Dim FS As FileStream = New FileStream(fName, FileMode.Open, FileAccess.Read)
            Dim arrBytes(FS.Length) As Byte

            ' X is the single byte cursor for all fields, and each Int32 or Single read is
            ' followed by X += 4.
            Dim X As Integer = 0
            FS.Read(arrBytes, 0, FS.Length)
            FS.Close()
            FS.Dispose()
            ' campFileWeatherInfo 
            If (MinorPart >= 34) And (Build > 18000) Then
                ' Newer program versions find the file's own version number in the first four
                ' bytes; older ones read a condition-check value from the same place.
                cntDataCard.BasicWeather.campFileWeatherInfoFileVersion = BitConverter.ToInt32(arrBytes, X) ' 0
                cfv = cntDataCard.BasicWeather.campFileWeatherInfoFileVersion
                X += 4
            Else
                cntDataCard.BasicWeather.nLastConditionCheck = BitConverter.ToInt32(arrBytes, X) ' 0
                X += 4
            End If
            If (MinorPart >= 35) And (Build > 20383) Then
                ' This is only reached when the first branch above also ran, because Build over
                ' 20383 implies over 18000, so the version field was set by this read. Files of
                ' version 4 and up then carry a year, month and day.
                If cntDataCard.BasicWeather.campFileWeatherInfoFileVersion >= 4 Then
                    cntDataCard.BasicWeather.nYear = BitConverter.ToInt32(arrBytes, X) ' 0
                    X += 4
                    cntDataCard.BasicWeather.nMonth = BitConverter.ToInt32(arrBytes, X) ' 0
                    X += 4
                    cntDataCard.BasicWeather.nDay = BitConverter.ToInt32(arrBytes, X) ' 0
                    X += 4
                End If
            End If
            ' From file version 6 on, the last-check value is decoded as unsigned; Option Strict
            ' Off lets it be assigned through an implicit conversion.
            If (cfv < 6) Then
                cntDataCard.BasicWeather.nLastCheck = BitConverter.ToInt32(arrBytes, X) ' 0
                X += 4
            Else
                cntDataCard.BasicWeather.nLastCheck = BitConverter.ToUInt32(arrBytes, X) ' 0
                X += 4
            End If
            cntDataCard.BasicWeather.BasicOldCondition = BitConverter.ToInt32(arrBytes, X) ' 4
            cntDataCard.tblWeather(0).Type = cntDataCard.BasicWeather.BasicOldCondition
            X += 4
            cntDataCard.BasicWeather.BasicCondition = BitConverter.ToInt32(arrBytes, X) ' 8
            X += 4
            cntDataCard.BasicWeather.BasicConditionCounter = BitConverter.ToInt32(arrBytes, X) ' 12
            X += 4
            cntDataCard.BasicWeather.CurCondition = BitConverter.ToInt32(arrBytes, X) ' 16
            X += 4
            cntDataCard.BasicWeather.conditionChangeInterval = BitConverter.ToInt32(arrBytes, X) ' 20
            X += 4
            ' The cursor does not continue in sequence here; it jumps to a fixed offset set by
            ' program and file version and skips the bytes in between. For example, MinorPart 35
            ' with Build 20400 resumes at 236 for file version 7 and at 228 for version 5, while
            ' any program at Build 18000 or below resumes at 204.
            If (MinorPart >= 35) And (Build > 20383) Then
                X = 228
                If cfv < 4 Then
                    X = 216
                ElseIf cfv >= 7 Then
                    X = 236
                End If
            ElseIf (MinorPart >= 34) And (Build > 19000) Then
                X = 216
            ElseIf (MinorPart >= 34) And (Build > 18000) Then
                X = 212
            Else
                X = 204
            End If
            cntDataCard.BasicWeather.Model = BitConverter.ToInt32(arrBytes, X) ' 28
            X += 4
            ' The map-updates count is present only for Build over 13000; GetFmap uses it to
            ' decide whether to search the updates folder.
            If Build > 13000 Then
                cntDataCard.BasicWeather.MapUpdates = BitConverter.ToInt32(arrBytes, X) ' 32
                X += 4
            End If
            cntDataCard.BasicWeather.MinInterval = BitConverter.ToInt32(arrBytes, X) ' 36
            X += 4
            cntDataCard.BasicWeather.MaxInterval = BitConverter.ToInt32(arrBytes, X) ' 40
            X += 4
            cntDataCard.BasicWeather.WxProbSunny = BitConverter.ToSingle(arrBytes, X) ' 44
            X += 4
            cntDataCard.BasicWeather.WxProbFair = BitConverter.ToSingle(arrBytes, X) ' 48
            X += 4
            cntDataCard.BasicWeather.WxProbPoor = BitConverter.ToSingle(arrBytes, X) ' 52
            X += 4
            cntDataCard.BasicWeather.WxProbInclement = BitConverter.ToSingle(arrBytes, X) ' 56
            X += 4
            ' ReDim takes an upper bound, so each array gets MAXUSERSHIFT + 1 slots. The loop
            ' fills only indexes 0 to MAXUSERSHIFT - 2, reading time and type as interleaved
            ' pairs; the remaining slots keep their default value.
            ReDim cntDataCard.BasicWeather.ShiftTime(MAXUSERSHIFT)
            ReDim cntDataCard.BasicWeather.ShiftType(MAXUSERSHIFT)

            For i As Integer = 0 To MAXUSERSHIFT - 2
                cntDataCard.BasicWeather.ShiftTime(i) = BitConverter.ToInt32(arrBytes, X)
                X += 4
                cntDataCard.BasicWeather.ShiftType(i) = BitConverter.ToInt32(arrBytes, X)
                X += 4
            Next i
            ' 60
            ' 108 - chgtime(0) time now
            L.GetTimeDay(cntDataCard.BasicWeather.ShiftTime(0))
            cntDataCard.BasicWeather.m_Wind_Heading_Model = BitConverter.ToInt32(arrBytes, X) ' 164
            X += 4
            cntDataCard.BasicWeather.m_Wind_Heading = BitConverter.ToInt32(arrBytes, X) ' 168
            X += 4
            ' The single wind heading is copied to all four entries, and a heading of 0 is then
            ' rewritten as 360 in every entry.
            cntDataCard.tblWeather(0).WindDir = cntDataCard.BasicWeather.m_Wind_Heading
            cntDataCard.tblWeather(1).WindDir = cntDataCard.BasicWeather.m_Wind_Heading
            cntDataCard.tblWeather(2).WindDir = cntDataCard.BasicWeather.m_Wind_Heading
            cntDataCard.tblWeather(3).WindDir = cntDataCard.BasicWeather.m_Wind_Heading
            If cntDataCard.tblWeather(0).WindDir = 0 Then
                cntDataCard.tblWeather(0).WindDir = 360
                cntDataCard.tblWeather(1).WindDir = 360
                cntDataCard.tblWeather(2).WindDir = 360
                cntDataCard.tblWeather(3).WindDir = 360
            End If
            ' The map wind heading and speed are present only for builds 13001 through 17999.
            If (Build > 13000) And (Build < 18000) Then
                cntDataCard.BasicWeather.m_Map_Wind_Heading = BitConverter.ToInt32(arrBytes, X)
                X += 4
                cntDataCard.BasicWeather.m_Map_Wind_Speed = BitConverter.ToSingle(arrBytes, X)
                X += 4
            End If
            ' Each of the four entries stores night, dawn and day maximum wind speeds, followed by
            ' four burst fields when Build is over 1300. The order must match the file exactly,
            ' since every field shares the one cursor.
            For i As Integer = 0 To 3
                cntDataCard.tblWeather(i).WindMaxSpdNight = BitConverter.ToInt32(arrBytes, X) ' 176
                X += 4
                cntDataCard.tblWeather(i).WindMaxSpdDawn = BitConverter.ToInt32(arrBytes, X) ' 176
                X += 4
                cntDataCard.tblWeather(i).WindMaxSpdDay = BitConverter.ToInt32(arrBytes, X) ' 176
                X += 4
                If Build > 1300 Then
                    cntDataCard.tblWeather(i).BurstInterval = BitConverter.ToInt32(arrBytes, X) ' 176
                    X += 4
                    cntDataCard.tblWeather(i).BurstDuration = BitConverter.ToInt32(arrBytes, X) ' 176
                    X += 4
                    cntDataCard.tblWeather(i).BurstSpeed = BitConverter.ToInt32(arrBytes, X) ' 176
                    X += 4
                    cntDataCard.tblWeather(i).BurstDirection = BitConverter.ToInt32(arrBytes, X) ' 176
                    X += 4
                End If
            Next i
            ' WthTurbu gets seven slots (upper bound 6), but only six records are read. Each
            ' record is six Int32 values, so it takes 24 bytes, or 28 bytes when the file version
            ' is 5 or more.
            ReDim cntDataCard.BasicWeather.WthTurbu(6)
            For i As Integer = 0 To 5
                cntDataCard.BasicWeather.WthTurbu(i).RotXWind = BitConverter.ToInt32(arrBytes, X) ' 384
                X += 4
                cntDataCard.BasicWeather.WthTurbu(i).RotYWind = BitConverter.ToInt32(arrBytes, X) ' 384
                X += 4
                cntDataCard.BasicWeather.WthTurbu(i).RotZWind = BitConverter.ToInt32(arrBytes, X) ' 384
                X += 4
                cntDataCard.BasicWeather.WthTurbu(i).RotXRot = BitConverter.ToInt32(arrBytes, X) ' 384
                X += 4
                cntDataCard.BasicWeather.WthTurbu(i).RotYRot = BitConverter.ToInt32(arrBytes, X) ' 384
                X += 4
                cntDataCard.BasicWeather.WthTurbu(i).RotZRot = BitConverter.ToInt32(arrBytes, X) ' 384
                X += 4
                ' this is useful data as is , but I can't figure out what it was supposed to represent
                If cntDataCard.BasicWeather.campFileWeatherInfoFileVersion >= 5 Then X += 4
            Next i
            cntDataCard.BasicWeather.m_MechLayer = BitConverter.ToInt32(arrBytes, X) ' 492
            X += 4
            cntDataCard.BasicWeather.m_HeatLayer = BitConverter.ToInt32(arrBytes, X) ' 496
            X += 4
            cntDataCard.BasicWeather.m_Occurence = BitConverter.ToInt32(arrBytes, X) ' 500
            X += 4
            cntDataCard.BasicWeather.m_Duration = BitConverter.ToInt32(arrBytes, X) ' 504
            X += 4
            ' All four fog start values come first and then all four fog end values; they are not
            ' interleaved per entry.
            For i As Integer = 0 To 3
                cntDataCard.tblWeather(i).FogStart = BitConverter.ToSingle(arrBytes, X) ' 508
                X += 4
            Next i
            For i As Integer = 0 To 3
                cntDataCard.tblWeather(i).FogEnd = BitConverter.ToSingle(arrBytes, X) ' 508
                X += 4
            Next i
            ' Cloud data exists only for Build over 13000. Within it, stratus thickness appears
            ' only below Build 18000 and fog layer height only above Build 24791.
            If (Build > 13000) Then
                For i As Integer = 0 To 3
                    cntDataCard.tblWeather(i).StratusLayer = BitConverter.ToInt32(arrBytes, X) ' 572
                    X += 4
                Next i
                If Build < 18000 Then
                    For i As Integer = 0 To 3
                        cntDataCard.tblWeather(i).StratusThick = BitConverter.ToInt32(arrBytes, X) ' 572
                        X += 4
                    Next i
                End If
                For i As Integer = 0 To 3
                    cntDataCard.tblWeather(i).CumulusLayer = BitConverter.ToInt32(arrBytes, X) ' 572
                    X += 4
                Next i
                For i As Integer = 0 To 3
                    cntDataCard.tblWeather(i).Contrail = BitConverter.ToInt32(arrBytes, X) ' 572
                    X += 4
                Next i
                If Build > 24791 Then
                    ' Files before version 7 carry no fog layer height, so each entry's FogLayerZ
                    ' is copied from its cumulus layer and the cursor does not move.
                    If cfv < 7 Then
                        For i As Integer = 0 To 3
                            cntDataCard.tblWeather(i).FogLayerZ = cntDataCard.tblWeather(i).CumulusLayer ' Set equal to cumulus layer
                        Next
                    Else

                        For i As Integer = 0 To 3
                            cntDataCard.tblWeather(i).FogLayerZ = BitConverter.ToInt32(arrBytes, X) ' 572
                            X += 4
                        Next i

                    End If
                End If
                cntDataCard.BasicWeather.m_CumulusDensity = BitConverter.ToInt32(arrBytes, X) ' 640
                X += 4
                cntDataCard.BasicWeather.m_CumulusSize = BitConverter.ToSingle(arrBytes, X) ' 644
                X += 4
            End If
            ' Temperatures, and after them the QNH values, are read as night, dawn and day
            ' triplets for each entry in turn.
            For i As Integer = 0 To 3
                cntDataCard.tblWeather(i).TempNight = BitConverter.ToInt32(arrBytes, X) '656 
                X += 4
                cntDataCard.tblWeather(i).TempDawn = BitConverter.ToInt32(arrBytes, X) '656 
                X += 4
                cntDataCard.tblWeather(i).TempDay = BitConverter.ToInt32(arrBytes, X) '656 
                X += 4
            Next i
            For i As Integer = 0 To 3
                cntDataCard.tblWeather(i).QnhNight = BitConverter.ToInt32(arrBytes, X) ' 748
                X += 4
                cntDataCard.tblWeather(i).QnhDawn = BitConverter.ToInt32(arrBytes, X) ' 748
                X += 4
                cntDataCard.tblWeather(i).QnhDay = BitConverter.ToInt32(arrBytes, X) ' 748
                X += 4
            Next i
            ' Dew points are not stored in the file. GetDPOld derives one per entry and time of
            ' day from the temperature just read, so this loop must run after the temperature
            ' loop.
            For i As Integer = 0 To 3
                cntDataCard.tblWeather(i).DpNight = cntDataCard.GetDPOld(i, (cntDataCard.tblWeather(i).TempNight))
                cntDataCard.tblWeather(i).DpDawn = cntDataCard.GetDPOld(i, (cntDataCard.tblWeather(i).TempDawn))
                cntDataCard.tblWeather(i).DpDay = cntDataCard.GetDPOld(i, (cntDataCard.tblWeather(i).TempDay))
            Next i
            ' Humidity is taken as 100 minus five times the spread between temperature and dew
            ' point. For example, a temperature of 20 with a dew point of 16 gives 100 - 4 * 5 =
            ' 80.
            For i As Integer = 0 To 3
                cntDataCard.tblWeather(i).HumidityNight = 100 - ((cntDataCard.tblWeather(i).TempNight - cntDataCard.tblWeather(i).DpNight) * 5)
                cntDataCard.tblWeather(i).HumidityDawn = 100 - ((cntDataCard.tblWeather(i).TempDawn - cntDataCard.tblWeather(i).DpDawn) * 5)
                cntDataCard.tblWeather(i).HumidityDay = 100 - ((cntDataCard.tblWeather(i).TempDay - cntDataCard.tblWeather(i).DpDay) * 5)
            Next i

            bRead = True
        Catch ex As Exception
            bRead = False
        End Try
        Return bRead
    End Function

    ' reads an FRD weather fmap for the theater
    Public Function GetFmap() As Integer
        ' rtn starts at 0 and is returned unchanged when Build is below 13000, so no map is loaded
        ' and no message is shown.
        Dim rtn As Integer
        Dim i As Integer
        Dim uintFiles() As UInt32
        Dim RawFile As String
        ' blnResize records whether the user has already agreed to accept a grid size that differs
        ' from the theater; it is passed to the reader as its force flag.
        Dim blnResize As Boolean = False
        If Build < 13000 Then
            Return rtn
        End If
' The retry after the user accepts a mismatched grid size jumps back here, so the updates folder
' is scanned again before the second read.
RedoFmapResize:
        ' When the weather file reported map updates, the updates folder is searched for a
        ' numerically named .fmap file; otherwise WxFmapFile keeps whatever path it already held.
        If cntDataCard.BasicWeather.MapUpdates > 0 Then
            RawFile = campaigndir & "WeatherMapsUpdates\"
            uintFiles = GetAllFileNames(RawFile)
            ' The list is walked backwards from its last entry, and the first file whose time from
            ' AutoMapToTime is not later than the campaign's current time is chosen. If no file
            ' qualifies, WxFmapFile is left unchanged.
            For i = uintFiles.Length - 1 To 0 Step -1
                Dim SortTime As UInt32 = AutoMapToTime(uintFiles(i))
                If SortTime <= CampaignTable(0).CurrentTime Then
                    If SortTime = UInt64.MaxValue Then Exit For
                    WxFmapFile = RawFile & uintFiles(i) & ".fmap"
                    Exit For
                End If
            Next i

        End If
        ' Program versions with MinorPart 34 or more and Build above 17665 use ReadFMapDataNew,
        ' and older ones use ReadFMapData; both receive blnResize as the force flag.
        If ((MinorPart >= 34) And (Build > 17665)) Then
            rtn = ReadFMapDataNew(WxFmapFile, blnResize)
        Else
            rtn = ReadFMapData(WxFmapFile, blnResize)
        End If
        ' The codes are 1 for a load error, 2 for a grid size mismatch, 3 for a wrong version, 4
        ' for a file too short and 5 for a missing or blocked file. Any other value, including
        ' ReadFMapData's success value of -1, shows no message.
        If rtn = 1 Then
            MessageBox.Show("WX FMAP client" & vbCrLf & "Reverting to Probabilistic weather.", "WX MAP Load error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        ElseIf rtn = 2 Then
            ' The user is asked at most once, because after a Yes blnResize is True and a second
            ' size mismatch only reports the error.
            If blnResize = True Then
                MessageBox.Show("WX FMAP size incorrect" & vbCrLf & "Reverting to Probabilistic weather.", "WX MAP Load error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                ' Answering Yes reruns the whole lookup and read with the size check waived, so
                ' ReadFMapData cannot return 2 on that pass.
                If MessageBox.Show("WX FMAP size is not correct for this theater." & vbCrLf & "Do you want to continue anyway?", "Caution", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    blnResize = True
                    GoTo RedoFmapResize
                Else
                    MessageBox.Show("WX FMAP size incorrect" & vbCrLf & "Reverting to Probabilistic weather.", "WX MAP Load error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If
        ElseIf rtn = 3 Then
            MessageBox.Show("File has a wrong version" & vbCrLf & "Reverting to Probabilistic weather.", "WX MAP Load error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        ElseIf rtn = 4 Then
            MessageBox.Show("File size not long enough." & vbCrLf & "Reverting to Probabilistic weather.", "WX MAP Load error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        ElseIf rtn = 5 Then
            MessageBox.Show(WxFmapFile & vbCrLf & vbCrLf & "File does not exists or might be blocked by a different program." & vbCrLf & "Reverting to Probabilistic weather.", "WX MAP Load error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End If
        ' The caller receives the reader's code unchanged, including the error codes after their
        ' messages have been shown.
        Return rtn
    End Function

    ' reads an FRD weather cell definition file and reads the data into the 
    ' weather map arrays.
    Public Function ReadFMapData(ByVal fName As String, ByVal forceCells As Boolean) As Integer
        ' -1 is the success value; every failure returns a positive code that matches the messages
        ' in GetFmap.
        Dim rtn As Integer = -1
        Dim nW As Integer
        If Not (System.IO.File.Exists(fName)) Then
            Return 5
        End If
        ' SetTheaterCells and ClearWxValues run before the file is opened, so their effects take
        ' place even when the read then fails.
        Call SetTheaterCells()
        Call ClearWxValues()
        Dim FI As System.IO.FileInfo = New System.IO.FileInfo(fName)
        ' The buffer is sized to exactly the file length, so FileBytes.Length can be checked
        ' against the size the header requires.
        Dim FileBytes(FI.Length - 1) As Byte
        Try
            ' FileShare.ReadWrite allows reading while another process still has the file open for
            ' writing. Any open or read failure returns 5, just like a missing file.
            Using fs As New FileStream(fName, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                fs.Seek(0, SeekOrigin.Begin)
                fs.Read(FileBytes, 0, FileBytes.Length)
                fs.Close()
            End Using
        Catch ex As Exception
            Return 5
        End Try
        nW = 0

        ' XCELLS and YCELLS are overwritten from the header before any check, so they keep the
        ' file's values even when the function returns 2 or 4.
        XCELLS = BitConverter.ToInt32(FileBytes, nW)
        nW += 4
        YCELLS = BitConverter.ToInt32(FileBytes, nW)
        nW += 4

        ' A size that differs from the theater in either direction returns 2 unless forceCells is
        ' True; GetFmap's retry passes True to accept a mismatched grid.
        If ((XCELLS <> TheaterXCells) Or (YCELLS <> TheaterYCells)) And (forceCells = False) Then
            Return 2
        End If

        ' The 8-byte header and five grids of 4-byte cells; e.g. 64 x 64 cells need 81928 bytes.
        Dim reqBytes As Integer = 8 + (XCELLS * YCELLS * 4) + (XCELLS * YCELLS * 4) + (XCELLS * YCELLS * 4) + (XCELLS * YCELLS * 4) + (XCELLS * YCELLS * 4)

        ' A file shorter than the header plus five full grids returns 4 before any grid array is
        ' touched.
        If FileBytes.Length < reqBytes Then
            Return 4
        End If
        ' ReDim uses upper bounds, so each grid has one extra row and column beyond the cells
        ' read, and Array.Clear leaves those at zero.
        ReDim WeatherType(XCELLS, YCELLS)
        Array.Clear(WeatherType, 0, WeatherType.Length)
        ' Each grid is stored with the inner index varying fastest. The value at byte 8 + 4 * (n *
        ' YCELLS + m) lands in element (m, n), so the first array index takes the inner loop
        ' counter. For 64 by 64 cells the weather-type grid spans bytes 8 to 16391, and pressure
        ' starts at 16392.
        For n As Integer = 0 To XCELLS - 1
            For m As Integer = 0 To YCELLS - 1
                WeatherType(m, n) = BitConverter.ToInt32(FileBytes, nW)
                nW += 4
            Next
        Next
        ReDim Pressure(XCELLS, YCELLS)
        Array.Clear(Pressure, 0, Pressure.Length)

        For n As Integer = 0 To XCELLS - 1
            For m As Integer = 0 To YCELLS - 1
                ' Pressure is stored as a float but kept as an integer. CInt rounds to the nearest
                ' whole number and sends halves to the even neighbour.
                Pressure(m, n) = CInt(BitConverter.ToSingle(FileBytes, nW))
                nW += 4
            Next
        Next
        ' Temperature, wind speed and wind heading are stored as floats and kept without rounding,
        ' each grid following the previous one directly.
        ReDim Temperature(XCELLS, YCELLS)
        Array.Clear(Temperature, 0, Temperature.Length)

        For n As Integer = 0 To XCELLS - 1
            For m As Integer = 0 To YCELLS - 1
                Temperature(m, n) = BitConverter.ToSingle(FileBytes, nW)
                nW += 4
            Next
        Next
        ReDim WindSpeed(XCELLS, YCELLS)
        Array.Clear(WindSpeed, 0, WindSpeed.Length)

        For n As Integer = 0 To XCELLS - 1
            For m As Integer = 0 To YCELLS - 1
                WindSpeed(m, n) = BitConverter.ToSingle(FileBytes, nW)
                nW += 4
            Next
        Next
        ReDim WindHeading(XCELLS, YCELLS)
        Array.Clear(WindHeading, 0, WindHeading.Length)

        For n As Integer = 0 To XCELLS - 1
            For m As Integer = 0 To YCELLS - 1
                WindHeading(m, n) = BitConverter.ToSingle(FileBytes, nW)
                nW += 4
            Next
        Next

        ' Reaching this line means all five grids were read, so -1 is returned.
        Return rtn

    End Function

#End Region
End Class
