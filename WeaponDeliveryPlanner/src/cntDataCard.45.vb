' Builds single kneeboard page bitmaps for the data card. Sources are pictures loaded from disk, a
' drawn blank page, halves cut from wide briefing, weather, data, comm and target list images
' rendered elsewhere, the map, the airport schedule, and parking charts for the departure, arrival
' or alternate airport. The cutting getters ask another method for the full image and create a
' half-width bitmap. They fill it with DrawImage from a source rectangle that crops and often
' stretches one half, then dispose the full image so only the half is returned. Most getters read
' or change state on fclsMain, and GetParkingChart depends on a fixed order of calls into
' fclsMain.cntDTC.
Imports System.IO
Partial Public Class cntDataCard
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Reads the picture for slot Nr from KneeboardLeft when LeftRight is True and from
    ''' KneeboardRight otherwise. It returns Nothing when that file does not exist. DDS files go
    ''' through DevIL because GDI+ has no DDS decoder.
    ''' </summary>
    Private Function GetSelectedPic(ByVal Nr As Integer, ByVal LeftRight As Boolean) As Bitmap
        Dim bmpPic As Bitmap = Nothing
        Dim strFile As String
        If LeftRight = True Then
            strFile = KneeboardLeft(Nr).File
        Else
            strFile = KneeboardRight(Nr).File
        End If
        If File.Exists(strFile) Then
            ' LCase makes the extension test case-insensitive, so ".DDS" also takes the DevIL
            ' path.
            If LCase(Path.GetExtension(strFile)) = ".dds" Then
                bmpPic = DevIL.DevIL.LoadBitmap(strFile)
            Else
                ' The file is read fully into memory first, so the image does not hold the file
                ' open on disk. The MemoryStream is not closed here because GDI+ may read from it
                ' for as long as the image lives.
                bmpPic = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(strFile)))
            End If
        End If
        Return bmpPic
    End Function

    ''' <summary>
    ''' Draws a white 1024 by 2048 page with four gray bold Arial lines: Intentionally, Left, Blank
    ''' and "Page Nr". The caller owns the returned bitmap and must dispose it.
    ''' </summary>
    Private Function GetBlank(ByVal Nr As Integer) As Bitmap
        Dim fntArial As New Font("Arial", 32, FontStyle.Bold)
        Dim sbrGray As New SolidBrush(Color.Gray)
        Dim x As Integer
        Dim y As Integer
        Dim bmpBlank As New Bitmap(1024, 2048)
        Dim g As Graphics = Graphics.FromImage(bmpBlank)
        g.Clear(Color.White)
        ' Each word gets its own fixed x because the words differ in width. These x values do not
        ' follow changes to the font size.
        x = 390
        ' The text block starts three font heights above the vertical middle. If fntArial.Height
        ' were 50, the lines would land at y = 1024 - 150 = 874, then 934 and 994, and the page
        ' number at 1104 after a double gap.
        y = CInt(bmpBlank.Height / 2 - 3 * fntArial.Height)
        g.DrawString("Intentionally", fntArial, sbrGray, x, y)
        x = 460
        y = y + (fntArial.Height + 10)
        g.DrawString("Left", fntArial, sbrGray, x, y)
        x = 450
        y = y + fntArial.Height + 10
        g.DrawString("Blank", fntArial, sbrGray, x, y)
        x = 450
        y = y + 2 * fntArial.Height + 10
        g.DrawString("Page " & Nr, fntArial, sbrGray, x, y)
        ' Only the drawing objects made here are disposed. The bitmap is returned.
        g.Dispose()
        sbrGray.Dispose()
        fntArial.Dispose()
        Return bmpBlank
    End Function

    ''' <summary>
    ''' Gets the briefing from fclsMain.cntDataCard and, when it is wider than 800 px, keeps only
    ''' the left half. Narrower images are returned unchanged.
    ''' </summary>
    Private Function GetIntel() As Bitmap
        Dim bmpTemp As Bitmap
        Dim bmpIntel As Bitmap = Nothing
        bmpIntel = fclsMain.cntDataCard.CreateJpgBriefing()
        If bmpIntel.Width > 800 Then
            ' CInt rounds halves to even, so an odd width of 1603 gives x = 802 while 1601 gives
            ' 800.
            Dim x As Integer = CInt(bmpIntel.Width / 2)
            Dim y As Integer = bmpIntel.Height
            bmpTemp = New Bitmap(x, y)
            Dim g As Graphics = Graphics.FromImage(bmpTemp)
            ' The source is 10 px narrower than the destination, so the left half without its last
            ' 10 columns is stretched to fill. For a 1600 px briefing, x = 800 and columns 0-789
            ' are scaled into 800 px.
            Dim rcSrc As New Rectangle(0, 0, x - 10, y)
            Dim rcDst As New Rectangle(0, 0, x, y)
            g.DrawImage(bmpIntel, rcDst, rcSrc, GraphicsUnit.Pixel)
            g.Dispose()
            ' The full briefing is disposed once the half is copied, so only bmpTemp reaches the
            ' caller.
            bmpIntel.Dispose()
            Return bmpTemp
        Else
            Return bmpIntel
        End If
    End Function

    ''' <summary>
    ''' Right-half counterpart of GetIntel for the weather list, with the same 800 px threshold.
    ''' When no list is produced, WxNotFound is called for page Nr and Nothing is still returned, so
    ''' callers must handle Nothing.
    ''' </summary>
    Private Function GetWeather(ByVal Nr As Integer) As Bitmap
        Dim bmpTemp As Bitmap
        Dim bmpWeather As Bitmap = Nothing
        bmpWeather = fclsMain.cntDataCard.CreateWeatherList()
        If bmpWeather IsNot Nothing Then
            If bmpWeather.Width > 800 Then
                Dim x As Integer = CInt(bmpWeather.Width / 2)
                Dim y As Integer = bmpWeather.Height
                bmpTemp = New Bitmap(x, y)
                Dim g As Graphics = Graphics.FromImage(bmpTemp)
                ' The source starts 15 px right of the midpoint and is 17 px narrower than x. For
                ' 1600 px, columns 815-1597 (783 px) are stretched into 800, skipping 15 columns
                ' after the midpoint and the last 2.
                Dim rcSrc As New Rectangle(x + 15, 0, x - 17, y)
                Dim rcDst As New Rectangle(0, 0, x, y)
                g.DrawImage(bmpWeather, rcDst, rcSrc, GraphicsUnit.Pixel)
                g.Dispose()
                bmpWeather.Dispose()
                Return bmpTemp
            Else
                Return bmpWeather
            End If
        Else
            ' The value WxNotFound returns is not used, and bmpWeather is still Nothing here.
            WxNotFound(Nr)
            Return bmpWeather
        End If
    End Function

    ''' <summary>
    ''' Cuts the left half of the data card with no width check. It uses this control's own
    ''' CreateJpgData, while GetDataCardRight calls it on fclsMain.cntDataCard.
    ''' </summary>
    Private Function GetDataCardLeft() As Bitmap
        Dim bmpData As Bitmap = Nothing
        bmpData = CreateJpgData()
        Dim x As Integer = CInt(bmpData.Width / 2)
        Dim y As Integer = bmpData.Height
        Dim bmpLeft As New Bitmap(x, y)
        Dim g As Graphics = Graphics.FromImage(bmpLeft)
        ' Same crop as GetIntel: 10 columns are dropped at the midpoint and the rest is stretched
        ' to x.
        Dim rcSrc As New Rectangle(0, 0, x - 10, y)
        Dim rcDst As New Rectangle(0, 0, x, y)
        g.DrawImage(bmpData, rcDst, rcSrc, GraphicsUnit.Pixel)
        g.Dispose()
        bmpData.Dispose()
        Return bmpLeft
    End Function

    ''' <summary>
    ''' Right half of the data card, cut unconditionally.
    ''' </summary>
    Private Function GetDataCardRight() As Bitmap
        Dim bmpData As Bitmap = Nothing
        bmpData = fclsMain.cntDataCard.CreateJpgData()
        Dim x As Integer = CInt(bmpData.Width / 2)
        Dim y As Integer = bmpData.Height
        Dim bmpRight As New Bitmap(x, y)
        Dim g As Graphics = Graphics.FromImage(bmpRight)
        ' Same crop as GetWeather: for 1600 px, columns 815-1597 stretched into 800.
        Dim rcSrc As New Rectangle(x + 15, 0, x - 17, y)
        Dim rcDst As New Rectangle(0, 0, x, y)
        g.DrawImage(bmpData, rcDst, rcSrc, GraphicsUnit.Pixel)
        g.Dispose()
        bmpData.Dispose()
        Return bmpRight
    End Function

    ''' <summary>
    ''' Left half of the comm card, cut unconditionally.
    ''' </summary>
    Private Function GetCommCardLeft() As Bitmap
        Dim bmpComm As Bitmap = Nothing
        bmpComm = fclsMain.cntDataCard.CreateJpgComm()
        Dim x As Integer = CInt(CDbl(bmpComm.Width) / 2)
        Dim y As Integer = bmpComm.Height
        Dim bmpLeft As New Bitmap(x, y)
        Dim g As Graphics = Graphics.FromImage(bmpLeft)
        ' Trims 30 columns instead of 10. For 1600 px, columns 0-769 are stretched into 800.
        Dim rcSrc As New Rectangle(0, 0, x - 30, y)
        Dim rcDst As New Rectangle(0, 0, x, y)
        g.DrawImage(bmpComm, rcDst, rcSrc, GraphicsUnit.Pixel)
        g.Dispose()
        bmpComm.Dispose()
        Return bmpLeft
    End Function

    ''' <summary>
    ''' Right half of the comm card.
    ''' </summary>
    Private Function GetCommCardRight() As Bitmap
        Dim bmpComm As Bitmap = Nothing
        bmpComm = fclsMain.cntDataCard.CreateJpgComm()
        Dim x As Integer = CInt(bmpComm.Width / 2)
        Dim y As Integer = bmpComm.Height
        Dim bmpRight As New Bitmap(x, y)
        Dim g As Graphics = Graphics.FromImage(bmpRight)
        ' Same right-half crop as the data card: start 15 px past the midpoint, 17 px narrower
        ' than x.
        Dim rcSrc As New Rectangle(x + 15, 0, x - 17, y)
        Dim rcDst As New Rectangle(0, 0, x, y)
        g.DrawImage(bmpComm, rcDst, rcSrc, GraphicsUnit.Pixel)
        g.Dispose()
        bmpComm.Dispose()
        Return bmpRight
    End Function

    ''' <summary>
    ''' Passes through the A5 map bitmap built by fclsMain, with no cropping or disposal here.
    ''' </summary>
    Private Function GetMap() As Bitmap
        Return fclsMain.CreateSaveMapA5()
    End Function

    ''' <summary>
    ''' Target list page 1 from fclsMain.cntDTC, cut to half its width.
    ''' </summary>
    Private Function GetTargetListLeft() As Bitmap
        Dim bmpTemp As Bitmap
        Dim bmpData As Bitmap = Nothing
        bmpData = fclsMain.cntDTC.CreateTgtList(1)
        Dim x As Integer = CInt(CDbl(bmpData.Width) / 2)
        Dim y As Integer = bmpData.Height
        bmpTemp = New Bitmap(x, y)
        Dim g As Graphics = Graphics.FromImage(bmpTemp)
        ' Unlike the other cuts, source and destination are the same width, so nothing is scaled.
        ' The output is columns 44 through x+43, dropping a 44 px left margin; a 1000 px list
        ' gives columns 44-543.
        Dim rcSrc As New Rectangle(44, 0, x, y)
        Dim rcDst As New Rectangle(0, 0, x, y)
        g.DrawImage(bmpData, rcDst, rcSrc, GraphicsUnit.Pixel)
        g.Dispose()
        bmpData.Dispose()
        Return bmpTemp
    End Function

    ''' <summary>
    ''' Same cut as GetTargetListLeft, applied to target list page 2.
    ''' </summary>
    Private Function GetTargetListRight() As Bitmap
        Dim bmpTemp As Bitmap
        Dim bmpData As Bitmap = Nothing
        bmpData = fclsMain.cntDTC.CreateTgtList(2)
        Dim x As Integer = CInt(CDbl(bmpData.Width) / 2)
        Dim y As Integer = bmpData.Height
        bmpTemp = New Bitmap(x, y)
        Dim g As Graphics = Graphics.FromImage(bmpTemp)
        ' Same unscaled window as the left list: columns 44 through x+43 of list 2.
        Dim rcSrc As New Rectangle(44, 0, x, y)
        Dim rcDst As New Rectangle(0, 0, x, y)
        g.DrawImage(bmpData, rcDst, rcSrc, GraphicsUnit.Pixel)
        g.Dispose()
        bmpData.Dispose()
        Return bmpTemp
    End Function

    ''' <summary>
    ''' Falls back to a blank page numbered Nr when CreateAptSchedule gives Nothing, so this getter
    ''' returns a bitmap in both cases.
    ''' </summary>
    Private Function GetAirportSchedule(ByVal Nr As Integer) As Bitmap
        Dim bmpSched As Bitmap
        bmpSched = CreateAptSchedule()
        If bmpSched Is Nothing Then
            bmpSched = GetBlank(Nr)
        End If
        Return bmpSched
    End Function

    ''' <summary>
    ''' Apt 0, 1 and 2 pick the airport named in lblDepName, lblArrName or lblAltnName, and RwyNr
    ''' 0-3 picks one of four parking slots. Any other Apt leaves bmpChart Nothing. The found chart
    ''' is loaded from disk or generated, and landscape charts are then turned to portrait.
    ''' </summary>
    Private Function GetParkingChart(ByVal Apt As Integer, ByVal Nr As Integer, ByVal RwyNr As Integer) As Bitmap
        'Parkchart------------------------------------------------------------------------------------------------
        Dim bmpChart As Bitmap = Nothing
        Dim apt_nr As Integer
        Dim row As Integer
        Dim depname_picture_file As String
        Dim arrname_picture_file As String
        Dim altnname_picture_file As String

        If Apt = 0 Then
            ' A result of -1 means the label's name was not found in the database named by
            ' ThrDatabaseName. A not-found page for Nr is then returned.
            apt_nr = fclsMain.GetAirportID(lblDepName.Text, fclsMain.ThrDatabaseName)
            If apt_nr <> -1 Then
                ' Database receives the airport ID before ParkingLocN is called. The path is read
                ' from fclsMain.strParkingLocN only after that call; every branch keeps this
                ' order.
                fclsMain.cntDTC.Database(apt_nr)
                row = fclsMain.GetAirportRow(apt_nr)
                If RwyNr = 0 Then
                    fclsMain.cntDTC.ParkingLoc1()
                    depname_picture_file = fclsMain.strParkingLoc1
                    If depname_picture_file = "" Then
                        ' An empty location falls back to a default file named airport name +
                        ' "_APC_RWY" + runway number, under ProgramPath and strChartDir with
                        ' ".png" appended. For a runway numbered 27 the name ends in
                        ' "_APC_RWY27.png". It is stored in strParkingChartN only while that field
                        ' is empty, so once set it is reused by later calls for any airport.
                        If fclsMain.strParkingChart1 = "" Then
                            fclsMain.strParkingChart1 = CStr(fclsMain.AirportTable(row).name) & "_APC_RWY" & CStr(fclsMain.AirportTable(row).runway(RwyNr).nr)
                        End If
                        depname_picture_file = fclsMain.ProgramPath & fclsMain.strChartDir & fclsMain.strParkingChart1 & ".png"
                    End If
                ElseIf RwyNr = 1 Then
                    fclsMain.cntDTC.ParkingLoc2()
                    depname_picture_file = fclsMain.strParkingLoc2
                    If depname_picture_file = "" Then
                        If fclsMain.strParkingChart2 = "" Then
                            fclsMain.strParkingChart2 = CStr(fclsMain.AirportTable(row).name) & "_APC_RWY" & CStr(fclsMain.AirportTable(row).runway(RwyNr).nr)
                        End If
                        depname_picture_file = fclsMain.ProgramPath & fclsMain.strChartDir & fclsMain.strParkingChart2 & ".png"
                    End If
                ElseIf RwyNr = 2 Then
                    fclsMain.cntDTC.ParkingLoc3()
                    depname_picture_file = fclsMain.strParkingLoc3
                    If depname_picture_file = "" Then
                        If fclsMain.strParkingChart3 = "" Then
                            fclsMain.strParkingChart3 = CStr(fclsMain.AirportTable(row).name) & "_APC_RWY" & CStr(fclsMain.AirportTable(row).runway(RwyNr).nr)
                        End If
                        depname_picture_file = fclsMain.ProgramPath & fclsMain.strChartDir & fclsMain.strParkingChart3 & ".png"
                    End If
                ElseIf RwyNr = 3 Then
                    fclsMain.cntDTC.ParkingLoc4()
                    depname_picture_file = fclsMain.strParkingLoc4
                    If depname_picture_file = "" Then
                        If fclsMain.strParkingChart4 = "" Then
                            fclsMain.strParkingChart4 = CStr(fclsMain.AirportTable(row).name) & "_APC_RWY" & CStr(fclsMain.AirportTable(row).runway(RwyNr).nr)
                        End If
                        depname_picture_file = fclsMain.ProgramPath & fclsMain.strChartDir & fclsMain.strParkingChart4 & ".png"
                    End If
                End If
                ' With RwyNr outside 0-3 no path is assigned. File.Exists returns False for
                ' Nothing, so the chart is generated instead.
                If File.Exists(depname_picture_file) = True Then
                    ' Loaded through memory like GetSelectedPic, so the chart file is not held
                    ' open.
                    bmpChart = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(depname_picture_file)))
                Else
                    Try
                        ' Any exception while generating the chart is turned into the not-found
                        ' page for Nr instead of reaching the caller.
                        bmpChart = CreateParkingChart(row, RwyNr)
                    Catch ex As Exception
                        bmpChart = ChartNotFound(Nr)
                    End Try
                End If
            Else
                bmpChart = ChartNotFound(Nr)
            End If
        ElseIf Apt = 1 Then
            ' Same steps as the departure branch, with the arrival airport name.
            apt_nr = fclsMain.GetAirportID(lblArrName.Text, fclsMain.ThrDatabaseName)
            If apt_nr <> -1 Then
                fclsMain.cntDTC.Database(apt_nr)
                row = fclsMain.GetAirportRow(apt_nr)
                If RwyNr = 0 Then
                    fclsMain.cntDTC.ParkingLoc1()
                    arrname_picture_file = fclsMain.strParkingLoc1
                    If arrname_picture_file = "" Then
                        If fclsMain.strParkingChart1 = "" Then
                            fclsMain.strParkingChart1 = CStr(fclsMain.AirportTable(row).name) & "_APC_RWY" & CStr(fclsMain.AirportTable(row).runway(RwyNr).nr)
                        End If
                        arrname_picture_file = fclsMain.ProgramPath & fclsMain.strChartDir & fclsMain.strParkingChart1 & ".png"
                    End If
                ElseIf RwyNr = 1 Then
                    fclsMain.cntDTC.ParkingLoc2()
                    arrname_picture_file = fclsMain.strParkingLoc2
                    If arrname_picture_file = "" Then
                        If fclsMain.strParkingChart2 = "" Then
                            fclsMain.strParkingChart2 = CStr(fclsMain.AirportTable(row).name) & "_APC_RWY" & CStr(fclsMain.AirportTable(row).runway(RwyNr).nr)
                        End If
                        arrname_picture_file = fclsMain.ProgramPath & fclsMain.strChartDir & fclsMain.strParkingChart2 & ".png"
                    End If
                ElseIf RwyNr = 2 Then
                    fclsMain.cntDTC.ParkingLoc3()
                    arrname_picture_file = fclsMain.strParkingLoc3
                    If arrname_picture_file = "" Then
                        If fclsMain.strParkingChart3 = "" Then
                            fclsMain.strParkingChart3 = CStr(fclsMain.AirportTable(row).name) & "_APC_RWY" & CStr(fclsMain.AirportTable(row).runway(RwyNr).nr)
                        End If
                        arrname_picture_file = fclsMain.ProgramPath & fclsMain.strChartDir & fclsMain.strParkingChart3 & ".png"
                    End If
                ElseIf RwyNr = 3 Then
                    fclsMain.cntDTC.ParkingLoc4()
                    arrname_picture_file = fclsMain.strParkingLoc4
                    If arrname_picture_file = "" Then
                        If fclsMain.strParkingChart4 = "" Then
                            fclsMain.strParkingChart4 = CStr(fclsMain.AirportTable(row).name) & "_APC_RWY" & CStr(fclsMain.AirportTable(row).runway(RwyNr).nr)
                        End If
                        arrname_picture_file = fclsMain.ProgramPath & fclsMain.strChartDir & fclsMain.strParkingChart4 & ".png"
                    End If
                End If
                If File.Exists(arrname_picture_file) = True Then
                    bmpChart = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(arrname_picture_file)))
                Else
                    Try
                        bmpChart = CreateParkingChart(row, RwyNr)
                    Catch ex As Exception
                        bmpChart = ChartNotFound(Nr)
                    End Try
                End If
            Else
                bmpChart = ChartNotFound(Nr)
            End If
        ElseIf Apt = 2 Then
            ' Same steps again, with the alternate airport name.
            apt_nr = fclsMain.GetAirportID(lblAltnName.Text, fclsMain.ThrDatabaseName)
            If apt_nr <> -1 Then
                fclsMain.cntDTC.Database(apt_nr)
                row = fclsMain.GetAirportRow(apt_nr)
                If RwyNr = 0 Then
                    fclsMain.cntDTC.ParkingLoc1()
                    altnname_picture_file = fclsMain.strParkingLoc1
                    If altnname_picture_file = "" Then
                        If fclsMain.strParkingChart1 = "" Then
                            fclsMain.strParkingChart1 = CStr(fclsMain.AirportTable(row).name) & "_APC_RWY" & CStr(fclsMain.AirportTable(row).runway(RwyNr).nr)
                        End If
                        altnname_picture_file = fclsMain.ProgramPath & fclsMain.strChartDir & fclsMain.strParkingChart1 & ".png"
                    End If
                ElseIf RwyNr = 1 Then
                    fclsMain.cntDTC.ParkingLoc2()
                    altnname_picture_file = fclsMain.strParkingLoc2
                    If altnname_picture_file = "" Then
                        If fclsMain.strParkingChart2 = "" Then
                            fclsMain.strParkingChart2 = CStr(fclsMain.AirportTable(row).name) & "_APC_RWY" & CStr(fclsMain.AirportTable(row).runway(RwyNr).nr)
                        End If
                        altnname_picture_file = fclsMain.ProgramPath & fclsMain.strChartDir & fclsMain.strParkingChart2 & ".png"
                    End If
                ElseIf RwyNr = 2 Then
                    fclsMain.cntDTC.ParkingLoc3()
                    altnname_picture_file = fclsMain.strParkingLoc3
                    If altnname_picture_file = "" Then
                        If fclsMain.strParkingChart3 = "" Then
                            fclsMain.strParkingChart3 = CStr(fclsMain.AirportTable(row).name) & "_APC_RWY" & CStr(fclsMain.AirportTable(row).runway(RwyNr).nr)
                        End If
                        altnname_picture_file = fclsMain.ProgramPath & fclsMain.strChartDir & fclsMain.strParkingChart3 & ".png"
                    End If
                ElseIf RwyNr = 3 Then
                    fclsMain.cntDTC.ParkingLoc4()
                    altnname_picture_file = fclsMain.strParkingLoc4
                    If altnname_picture_file = "" Then
                        If fclsMain.strParkingChart4 = "" Then
                            fclsMain.strParkingChart4 = CStr(fclsMain.AirportTable(row).name) & "_APC_RWY" & CStr(fclsMain.AirportTable(row).runway(RwyNr).nr)
                        End If
                        altnname_picture_file = fclsMain.ProgramPath & fclsMain.strChartDir & fclsMain.strParkingChart4 & ".png"
                    End If
                End If
                If File.Exists(altnname_picture_file) = True Then
                    bmpChart = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(altnname_picture_file)))
                Else
                    Try
                        bmpChart = CreateParkingChart(row, RwyNr)
                    Catch ex As Exception
                        bmpChart = ChartNotFound(Nr)
                    End Try
                End If
            Else
                bmpChart = ChartNotFound(Nr)
            End If
        End If
        ' A landscape chart is rotated to portrait in place, by 270 degrees clockwise when Left is
        ' nonzero and by 90 otherwise. Square and portrait charts are not touched. The empty Catch
        ' also absorbs the error from reading Width when bmpChart is Nothing, so that case returns
        ' Nothing.
        Try
            If Left <> 0 Then
                If bmpChart.Width > bmpChart.Height Then
                    bmpChart.RotateFlip(RotateFlipType.Rotate270FlipNone)
                End If
            Else
                If bmpChart.Width > bmpChart.Height Then
                    bmpChart.RotateFlip(RotateFlipType.Rotate90FlipNone)
                End If
            End If
        Catch ex As Exception
        End Try
        Return bmpChart
    End Function

End Class
