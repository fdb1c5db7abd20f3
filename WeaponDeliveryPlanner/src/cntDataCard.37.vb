' Builds this control's content from the campaign tables held on fclsMain. It reads the selected
' flight, FlightTable, ObjectiveTable and the squadron, package and callsign tables from fclsMain
' rather than taking them as arguments, so those tables must be loaded before the schedule or
' package routines run. CreateAptSchedule draws a departure schedule for the selected flight's
' home objective into a new bitmap and leaves displaying it to the caller. PlaceMap takes a
' bitmap, scales it into picMap and disposes the image it replaces. The remaining routines adjust
' this control's formation boxes, cycle the intSetRange field, toggle the white-map option and
' refresh derived push, target and hold values on the five package entries.
Partial Public Class cntDataCard
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Overwrites the formation name in each of the 24 formation boxes that already holds text.
    ''' Empty boxes stay empty, so this renames used slots without filling unused ones. An empty
    ''' FormName clears every used slot.
    ''' </summary>
    Private Sub SetAllFormationsSame(ByVal FormName As String)
        If txtFormation1.Text <> "" Then txtFormation1.Text = FormName
        If txtFormation2.Text <> "" Then txtFormation2.Text = FormName
        If txtFormation3.Text <> "" Then txtFormation3.Text = FormName
        If txtFormation4.Text <> "" Then txtFormation4.Text = FormName
        If txtFormation5.Text <> "" Then txtFormation5.Text = FormName
        If txtFormation6.Text <> "" Then txtFormation6.Text = FormName
        If txtFormation7.Text <> "" Then txtFormation7.Text = FormName
        If txtFormation8.Text <> "" Then txtFormation8.Text = FormName
        If txtFormation9.Text <> "" Then txtFormation9.Text = FormName
        If txtFormation10.Text <> "" Then txtFormation10.Text = FormName
        If txtFormation11.Text <> "" Then txtFormation11.Text = FormName
        If txtFormation12.Text <> "" Then txtFormation12.Text = FormName
        If txtFormation13.Text <> "" Then txtFormation13.Text = FormName
        If txtFormation14.Text <> "" Then txtFormation14.Text = FormName
        If txtFormation15.Text <> "" Then txtFormation15.Text = FormName
        If txtFormation16.Text <> "" Then txtFormation16.Text = FormName
        If txtFormation17.Text <> "" Then txtFormation17.Text = FormName
        If txtFormation18.Text <> "" Then txtFormation18.Text = FormName
        If txtFormation19.Text <> "" Then txtFormation19.Text = FormName
        If txtFormation20.Text <> "" Then txtFormation20.Text = FormName
        If txtFormation21.Text <> "" Then txtFormation21.Text = FormName
        If txtFormation22.Text <> "" Then txtFormation22.Text = FormName
        If txtFormation23.Text <> "" Then txtFormation23.Text = FormName
        If txtFormation24.Text <> "" Then txtFormation24.Text = FormName
    End Sub
    ''' <summary>
    ''' Scales Picture to picMap's height while keeping its aspect ratio, then swaps it in. Example:
    ''' picMap 400 high and a 1000×800 picture give Factor 0.5 and a 500×400 bitmap. A Nothing
    ''' picture leaves the current image unchanged.
    ''' </summary>
    Public Sub PlaceMap(ByVal Picture As Bitmap)
        Dim Factor As Single
        Dim bmpPic As Bitmap
        Dim g As Graphics
        If Picture IsNot Nothing Then
            Factor = picMap.Height / Picture.Height
            bmpPic = New Bitmap(CInt(Picture.Width * Factor), CInt(Picture.Height * Factor))
            g = Graphics.FromImage(bmpPic)
            ' The draw area is one pixel larger than the bitmap in each direction, so the scaled
            ' image reaches the right and bottom edges; the excess is clipped.
            g.DrawImage(Picture, 0, 0, bmpPic.Width + 1, bmpPic.Height + 1)
            g.Dispose()
            ' The previous image is released only after the new one is assigned. It is not
            ' disposed when it is the same object as Picture, which the caller still holds.
            Dim oldImage As Image = picMap.Image
            picMap.Image = bmpPic
            If oldImage IsNot Nothing AndAlso oldImage IsNot Picture Then oldImage.Dispose()
        End If
    End Sub


    ''' <summary>
    ''' Any checkbox state other than Checked, including Indeterminate, becomes Checked. FillMap is
    ''' called only after the state has been flipped.
    ''' </summary>
    Private Sub picMap_Click(sender As Object, e As EventArgs) Handles picMap.Click
        If fclsMain.chbWhiteMap.CheckState = CheckState.Checked Then
            fclsMain.chbWhiteMap.CheckState = CheckState.Unchecked
        Else
            fclsMain.chbWhiteMap.CheckState = CheckState.Checked
        End If
        FillMap()
    End Sub

    ''' <summary>
    ''' Returns a 600×1200 white bitmap listing flights that depart from the same objective as the
    ''' selected flight, ordered by departure time. It returns Nothing when no flight is selected or
    ''' no flight table is loaded. The caller owns the returned bitmap.
    ''' </summary>
    Function CreateAptSchedule() As Bitmap
        Dim MyCampLib As F4Utils.CampLib
        Dim objNr As Integer
        Dim callsignToFlight() As Integer = Nothing
        ' Each row holds a flight index in column 0 and its stored departure in column 1. Bounds 0
        ' to 100 give 101 rows, and the gathering loop fills at most 100, so row flightCounter is
        ' always an all-zero spare that the sort's inclusive loop can read.
        Dim callsignArray(100, 1) As UInteger
        Dim flightCounter As Integer
        Dim earliestStart As UInteger
        Dim nextStart As UInteger
        Dim storedStart As UInteger
        Dim hpadding As Integer
        Dim rowY As Integer
        Dim fltIndex As Integer
        Dim str As String
        Dim str2 As String
        Dim str3 As String
        Dim str4 As String
        Dim str5 As String
        Dim str6 As String
        Dim str7 As String
        Dim str8 As String
        Dim str9 As String
        Dim font1 As Font
        Dim font2 As Font
        Dim fontHead As Font
        Dim bmpAll As Bitmap
        Dim fbmp As Graphics
        Dim BlackBrush As SolidBrush
        Dim carrierNr As Integer
        Dim carrierIndex As Integer
        Dim carrierId As BMSUtils.F4Structs.VU_ID
        Dim pkgNr As Integer
        Dim squIndex As Integer
        Dim TackanName As String
        Dim sOriginalName As String
        Dim sName As String
        Dim squId As Integer

        CreateAptSchedule = Nothing

        If fclsMain.SelFlightNr = -1 Then
            Exit Function
        End If

        If fclsMain.FlightTable Is Nothing Then
            Exit Function
        End If

        MyCampLib = New F4Utils.CampLib()

        ' Starting empty lets ReDim Preserve grow the array by one per sorted flight, and a Length
        ' of 0 later selects the "no flights" message.
        ReDim callsignToFlight(-1)

        font1 = New Font("Arial", 12, FontStyle.Regular)
        font2 = New Font("Arial", 12, FontStyle.Bold)
        fontHead = New Font("Arial", 16, FontStyle.Bold)

        bmpAll = New Bitmap(600, 1200)
        fbmp = Graphics.FromImage(bmpAll)
        BlackBrush = New SolidBrush(Color.Black)
        fbmp.Clear(Color.White)

        'get objective index
        objNr = fclsMain.GetObjNr(CInt(fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints(0).TargetID.num_))

        ' When the first waypoint's target does not resolve to an ordinary objective, the lookup
        ' is retried as a carrier.
        If (objNr = -1) Then
            objNr = fclsMain.GetCarrierObjNr(fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints(0).TargetID)
        End If

        ' The heading drops the words Airbase, Highwaystrip and Airstrip and trims the result, so
        ' "North Airbase" becomes "North".
        TackanName = fclsMain.GetAirbaseName(fclsMain.ObjectiveTable(objNr).id)
        TackanName = TackanName.Replace("Airbase", "")
        TackanName = TackanName.Replace("Highwaystrip", "")
        TackanName = TackanName.Replace("Airstrip", "")
        TackanName = Trim(TackanName)
        fclsMain.IsCarrierObjective(objNr)
        ' For a carrier, entityType minus 100 goes to GetCarrierNr. If a carrier unit is found,
        ' objNr is re-resolved from that unit's id, and the departure match below compares against
        ' it. Otherwise objNr keeps the value found above.
        If fclsMain.IsCarrierObjective(objNr) Then
            carrierNr = fclsMain.ObjectiveTable(objNr).entityType - 100
            carrierIndex = fclsMain.GetCarrierNr(carrierNr)
            If (carrierIndex <> -1) Then
                'get carrier unit
                carrierId = fclsMain.UnitTable(carrierIndex).id
                'get carrier objective index
                objNr = fclsMain.GetObjNr(carrierId)
            End If
        End If

        fltIndex = 0

        'Save all Flights from Taxi Point in one array
        For y As Integer = 0 To fclsMain.FlightTable.Length - 1
            'Flight exists and is departing from selected objective
            If (fclsMain.GetObjNr(CInt(fclsMain.FlightTable(y).waypoints(0).TargetID.num_)) = objNr) Then
                'save flight index and departure time in callsignArray
                callsignArray(flightCounter, 0) = CUInt(y)
                callsignArray(flightCounter, 1) = fclsMain.FlightTable(y).waypoints(0).Depart
                flightCounter += 1
            End If
            ' Collection stops at 100 flights, and later matching flights are left out of the
            ' schedule.
            If flightCounter = 100 Then
                Exit For
            End If
        Next
        'order flights by departure
        For x As Integer = 0 To (flightCounter - 1)
            ' Each outer pass finds the smallest stored departure that is not 0. It moves the
            ' first flight with that time into callsignToFlight and stamps its slot INFINITE_TIME
            ' so later passes skip it. Example: stored times 300, 100, 200 come out in the order
            ' 100, 200, 300. A flight whose departure is 0 is never chosen and does not appear.
            earliestStart = CUInt(MyCampLib.INFINITE_TIME)
            ' The inclusive bound reads the spare zero row, which the nonzero test ignores. Slots
            ' already stamped INFINITE_TIME never beat the starting value either.
            For y As Integer = 0 To flightCounter
                fltIndex = CInt(callsignArray(y, 0))
                nextStart = callsignArray(y, 1)

                If nextStart <> 0 Then
                    'get earliest start time
                    If nextStart < earliestStart Then
                        earliestStart = nextStart
                    End If
                End If
            Next

            For y As Integer = 0 To (flightCounter - 1)
                fltIndex = CInt(callsignArray(y, 0))
                storedStart = callsignArray(y, 1)
                ' The live Depart equals the stored value for unpicked slots, because both come
                ' from the same waypoint in this call. With tied times the lowest slot is taken
                ' first and the next pass takes the other.
                nextStart = fclsMain.FlightTable(fltIndex).waypoints(0).Depart
                'get max start time
                If earliestStart = nextStart And storedStart <> MyCampLib.INFINITE_TIME Then
                    'add flight to callsignToFlight array
                    ReDim Preserve callsignToFlight(callsignToFlight.Length)
                    callsignToFlight(callsignToFlight.Length - 1) = fltIndex
                    callsignArray(y, 1) = CUInt(MyCampLib.INFINITE_TIME)
                    ' Only one flight is moved per outer pass, so the outer loop count equals the
                    ' number of collected flights.
                    Exit For
                End If
            Next
        Next

        ' rowY is the running y position; the heading sits one font height below the top.
        rowY = font1.Height
        ' hpadding is an Integer, so font1.Size of 12 becomes 12. Column offsets below are
        ' multiples of it and place the six columns at x = 12, 108, 252, 360, 420 and 480.
        hpadding = 1 * font1.Size

        str = "Departures from " & TackanName
        fbmp.DrawString(str, fontHead, BlackBrush, hpadding, rowY)
        rowY = rowY + font1.Height * 2

        ' The header row uses the bold font and the same offsets as the data rows, so values line
        ' up under their titles.
        If callsignToFlight.Length > 0 Then

            str7 = "Dep Time"
            hpadding = 1 * font1.Size
            fbmp.DrawString(str7, font2, BlackBrush, hpadding, rowY)

            str2 = "Aircraft"
            hpadding = hpadding + 8 * font1.Size
            fbmp.DrawString(str2, font2, BlackBrush, hpadding, rowY)

            str8 = "Callsign"
            hpadding = hpadding + 12 * font1.Size
            fbmp.DrawString(str8, font2, BlackBrush, hpadding, rowY)

            str9 = "Squad"
            hpadding = hpadding + 9 * font1.Size
            fbmp.DrawString(str9, font2, BlackBrush, hpadding, rowY)

            str5 = "Pack"
            hpadding = hpadding + 5 * font1.Size
            fbmp.DrawString(str5, font2, BlackBrush, hpadding, rowY)

            str6 = "Mission"
            hpadding = hpadding + 5 * font1.Size
            fbmp.DrawString(str6, font2, BlackBrush, hpadding, rowY)
            rowY = rowY + font1.Height * 2

            For x As Integer = 0 To callsignToFlight.Length - 1
                fltIndex = callsignToFlight(x)
                ' An index outside FlightTable draws a blank row but still advances rowY.
                If fltIndex >= 0 And fltIndex < fclsMain.FlightTable.Length Then
                    str3 = MyCampLib.GetTimeDay(fclsMain.FlightTable(fltIndex).waypoints(0).Depart)
                    str4 = fclsMain.GetFlightVehName(fclsMain.GetFlightNr(fclsMain.FlightTable(fltIndex).id))
                    ' Callsign text is the callsign table name followed directly by the flight's
                    ' callsign number, with no separator.
                    str8 = fclsMain.CallsignTable(CInt(fclsMain.FlightTable(fltIndex).callsign_id)).Name & fclsMain.FlightTable(fltIndex).callsign_num
                    pkgNr = fclsMain.GetPackageNr(fclsMain.FlightTable(fltIndex).package)
                    ' A package index outside PackageTable leaves the Pack column blank; otherwise
                    ' the column shows the package's campId.
                    If pkgNr >= 0 And pkgNr < fclsMain.PackageTable.Length Then
                        str5 = CStr(CInt(fclsMain.PackageTable(pkgNr).campId))
                    Else
                        str5 = ""
                    End If
                    str6 = fclsMain.GetMissionName(fclsMain.FlightTable(fltIndex).mission)

                    'str9
                    squIndex = fclsMain.GetSquadNr(fclsMain.FlightTable(fltIndex).squadron)
                    ' Squad shows the squadron's name_id followed by CampLib's GetNumExt suffix. A
                    ' result of -1 from GetSquadNr leaves the column blank.
                    If (squIndex <> -1) Then
                        squId = fclsMain.SquadronTable(squIndex).name_id
                        sOriginalName = squId & MyCampLib.GetNumExt(squId)
                        sName = sOriginalName
                        str9 = sName
                    Else
                        str9 = ""
                    End If
                Else
                    str3 = ""
                    str4 = ""
                    str8 = ""
                    str9 = ""
                    str5 = ""
                    str6 = ""
                End If

                ' Aircraft names are cut to 15 characters so they stay clear of the Callsign
                ' column 144 units to the right.
                If str4.Length > 15 Then str4 = Mid(str4, 1, 15)

                hpadding = 1 * font1.Size
                fbmp.DrawString(str3, font1, BlackBrush, hpadding, rowY)
                hpadding = hpadding + 8 * font1.Size
                fbmp.DrawString(str4, font1, BlackBrush, hpadding, rowY)
                hpadding = hpadding + 12 * font1.Size
                fbmp.DrawString(str8, font1, BlackBrush, hpadding, rowY)
                hpadding = hpadding + 9 * font1.Size
                fbmp.DrawString(str9, font1, BlackBrush, hpadding, rowY)
                hpadding = hpadding + 5 * font1.Size
                fbmp.DrawString(str5, font1, BlackBrush, hpadding, rowY)
                hpadding = hpadding + 5 * font1.Size
                str = str6
                fbmp.DrawString(str, font1, BlackBrush, hpadding, rowY)
                ' The selected flight gets a rule under its row. The code moves down one font
                ' height, draws a line from x = 18 to 582 across the 600-wide bitmap, then moves
                ' down half a height. Its total advance therefore matches the 1.5 heights of other
                ' rows.
                If fltIndex = fclsMain.SelFlightNr Then
                    rowY = rowY + font1.Height * 1.0F
                    hpadding = 1.5F * font1.Size
                    fbmp.DrawLine(Pens.Black, hpadding, rowY, hpadding + bmpAll.Width - hpadding * 2, rowY)
                    rowY = rowY + font1.Height * 0.5F
                Else
                    ' Rows past the bitmap's 1200-pixel height are clipped rather than growing the
                    ' bitmap.
                    rowY = rowY + font1.Height * 1.5F
                End If
            Next
        Else

            ' hpadding still holds font1.Size from the heading, so this message aligns with the
            ' heading.
            str = "Currently no flights planned from " & TackanName
            fbmp.DrawString(str, font1, BlackBrush, hpadding, rowY)
            rowY = rowY + font1.Height * 2
        End If

        ' The drawing objects are released here. bmpAll is not released because it is the return
        ' value.
        fbmp.Dispose()
        BlackBrush.Dispose()
        font1.Dispose()
        font2.Dispose()
        fontHead.Dispose()
        CreateAptSchedule = bmpAll
    End Function

    ''' <summary>
    ''' Each call cycles intSetRange through 0, 1, 2 and back to 0. Any other value resets it to 0.
    ''' </summary>
    Sub SetRangeType()
        If (intSetRange = 0) Then
            intSetRange = 1
        ElseIf (intSetRange = 1) Then
            intSetRange = 2
        ElseIf (intSetRange = 2) Then
            intSetRange = 0
        Else
            intSetRange = 0
        End If
    End Sub

    ''' <summary>
    ''' Refreshes the derived push, target and hold values of Packages 0 to 4 from each package's
    ''' flight waypoints, and does nothing while fclsMain.blnSelectingFlight is set. The five
    ''' package blocks differ only in the index.
    ''' </summary>
    Public Sub FillCommCardPackages()
        If fclsMain.blnSelectingFlight Then
            Exit Sub
        End If
        ' In VB a String compared with Nothing is also equal to "", so both tests catch an unset
        ' callsign. An unset package has its push and target values zeroed, but its hold fields
        ' keep their previous values.
        If Packages(0).Callsign = Nothing Or Packages(0).Callsign = "" Then
            Packages(0).PushTime = 0
            Packages(0).PushAlt = 0
            Packages(0).TargetTime = 0
        Else
            Try
                ' PushStpt and TargetStpt index the flight's waypoints directly, and altitudes are
                ' stored as GridZ times 10. An out-of-range flight or steerpoint index also throws
                ' into the Catch.
                Packages(0).PushTime = fclsMain.FlightTable(Packages(0).FltNr).waypoints(Packages(0).PushStpt).Arrive
                Packages(0).PushAlt = fclsMain.FlightTable(Packages(0).FltNr).waypoints(Packages(0).PushStpt).GridZ * 10
                Packages(0).TargetTime = fclsMain.FlightTable(Packages(0).FltNr).waypoints(Packages(0).TargetStpt).Arrive
                ' A negative hold steerpoint makes CByte throw. That lands in the Catch below,
                ' which zeroes the push, target and hold values.
                Packages(0).HoldStpt = CByte(GetFlightHoldStpt(Packages(0).FltNr))
                ' A hold steerpoint of 0 counts as no hold. Otherwise the label is one-based:
                ' HoldStpt 3 gives " STPT 4", because + binds tighter than & and the addition
                ' happens before the concatenation.
                If Packages(0).HoldStpt < 1 Then
                    Packages(0).HoldStptStr = " No Hold "
                    Packages(0).HoldAlt = 0
                Else
                    Packages(0).HoldStptStr = " STPT " & Packages(0).HoldStpt + 1
                    Packages(0).HoldAlt = fclsMain.FlightTable(Packages(0).FltNr).waypoints(Packages(0).HoldStpt).GridZ * 10
                End If

            Catch ex As Exception
                ' Any failure resets all six derived values, so a package is never left partly
                ' filled.
                Packages(0).PushTime = 0
                Packages(0).PushAlt = 0
                Packages(0).TargetTime = 0
                Packages(0).HoldStpt = 0
                Packages(0).HoldStptStr = ""
                Packages(0).HoldAlt = 0
            End Try
        End If
        ' Package 1 follows the same rules as package 0, including hold fields left untouched when
        ' its callsign is unset.
        If Packages(1).Callsign = Nothing Or Packages(1).Callsign = "" Then
            Packages(1).PushTime = 0
            Packages(1).PushAlt = 0
            Packages(1).TargetTime = 0
        Else
            Try
                Packages(1).PushTime = fclsMain.FlightTable(Packages(1).FltNr).waypoints(Packages(1).PushStpt).Arrive
                Packages(1).PushAlt = fclsMain.FlightTable(Packages(1).FltNr).waypoints(Packages(1).PushStpt).GridZ * 10
                Packages(1).TargetTime = fclsMain.FlightTable(Packages(1).FltNr).waypoints(Packages(1).TargetStpt).Arrive
                ' As for package 0, a negative hold steerpoint fails the Byte conversion and lands
                ' in the Catch.
                Packages(1).HoldStpt = CByte(GetFlightHoldStpt(Packages(1).FltNr))
                If Packages(1).HoldStpt < 1 Then
                    Packages(1).HoldStptStr = " No Hold "
                    Packages(1).HoldAlt = 0
                Else
                    Packages(1).HoldStptStr = " STPT " & Packages(1).HoldStpt + 1
                    Packages(1).HoldAlt = fclsMain.FlightTable(Packages(1).FltNr).waypoints(Packages(1).HoldStpt).GridZ * 10
                End If

            Catch ex As Exception
                Packages(1).PushTime = 0
                Packages(1).PushAlt = 0
                Packages(1).TargetTime = 0
                Packages(1).HoldStpt = 0
                Packages(1).HoldStptStr = ""
                Packages(1).HoldAlt = 0
            End Try
        End If
        ' Package 2 repeats the package 0 steps with its own flight and steerpoint indexes.
        If Packages(2).Callsign = Nothing Or Packages(2).Callsign = "" Then
            Packages(2).PushTime = 0
            Packages(2).PushAlt = 0
            Packages(2).TargetTime = 0
        Else
            Try
                Packages(2).PushTime = fclsMain.FlightTable(Packages(2).FltNr).waypoints(Packages(2).PushStpt).Arrive
                Packages(2).PushAlt = fclsMain.FlightTable(Packages(2).FltNr).waypoints(Packages(2).PushStpt).GridZ * 10
                Packages(2).TargetTime = fclsMain.FlightTable(Packages(2).FltNr).waypoints(Packages(2).TargetStpt).Arrive
                Packages(2).HoldStpt = CByte(GetFlightHoldStpt(Packages(2).FltNr))
                If Packages(2).HoldStpt < 1 Then
                    Packages(2).HoldStptStr = " No Hold "
                    Packages(2).HoldAlt = 0
                Else
                    ' The one-based label and the GridZ times 10 altitude follow the same
                    ' arithmetic as package 0.
                    Packages(2).HoldStptStr = " STPT " & Packages(2).HoldStpt + 1
                    Packages(2).HoldAlt = fclsMain.FlightTable(Packages(2).FltNr).waypoints(Packages(2).HoldStpt).GridZ * 10
                End If

            Catch ex As Exception
                Packages(2).PushTime = 0
                Packages(2).PushAlt = 0
                Packages(2).TargetTime = 0
                Packages(2).HoldStpt = 0
                Packages(2).HoldStptStr = ""
                Packages(2).HoldAlt = 0
            End Try
        End If
        ' Package 3 repeats the package 0 steps, and an unset callsign again zeroes only push and
        ' target values.
        If Packages(3).Callsign = Nothing Or Packages(3).Callsign = "" Then
            Packages(3).PushTime = 0
            Packages(3).PushAlt = 0
            Packages(3).TargetTime = 0
        Else
            Try
                Packages(3).PushTime = fclsMain.FlightTable(Packages(3).FltNr).waypoints(Packages(3).PushStpt).Arrive
                Packages(3).PushAlt = fclsMain.FlightTable(Packages(3).FltNr).waypoints(Packages(3).PushStpt).GridZ * 10
                Packages(3).TargetTime = fclsMain.FlightTable(Packages(3).FltNr).waypoints(Packages(3).TargetStpt).Arrive
                Packages(3).HoldStpt = CByte(GetFlightHoldStpt(Packages(3).FltNr))
                If Packages(3).HoldStpt < 1 Then
                    Packages(3).HoldStptStr = " No Hold "
                    Packages(3).HoldAlt = 0
                Else
                    Packages(3).HoldStptStr = " STPT " & Packages(3).HoldStpt + 1
                    Packages(3).HoldAlt = fclsMain.FlightTable(Packages(3).FltNr).waypoints(Packages(3).HoldStpt).GridZ * 10
                End If

            Catch ex As Exception
                Packages(3).PushTime = 0
                Packages(3).PushAlt = 0
                Packages(3).TargetTime = 0
                Packages(3).HoldStpt = 0
                Packages(3).HoldStptStr = ""
                Packages(3).HoldAlt = 0
            End Try
        End If
        ' Package 4 is the last entry refreshed, and no package beyond index 4 is touched.
        If Packages(4).Callsign = Nothing Or Packages(4).Callsign = "" Then
            Packages(4).PushTime = 0
            Packages(4).PushAlt = 0
            Packages(4).TargetTime = 0
        Else
            Try
                Packages(4).PushTime = fclsMain.FlightTable(Packages(4).FltNr).waypoints(Packages(4).PushStpt).Arrive
                Packages(4).PushAlt = fclsMain.FlightTable(Packages(4).FltNr).waypoints(Packages(4).PushStpt).GridZ * 10
                Packages(4).TargetTime = fclsMain.FlightTable(Packages(4).FltNr).waypoints(Packages(4).TargetStpt).Arrive
                Packages(4).HoldStpt = CByte(GetFlightHoldStpt(Packages(4).FltNr))
                If Packages(4).HoldStpt < 1 Then
                    Packages(4).HoldStptStr = " No Hold "
                    Packages(4).HoldAlt = 0
                Else
                    Packages(4).HoldStptStr = " STPT " & Packages(4).HoldStpt + 1
                    Packages(4).HoldAlt = fclsMain.FlightTable(Packages(4).FltNr).waypoints(Packages(4).HoldStpt).GridZ * 10
                End If

            Catch ex As Exception
                ' A failure here zeroes all six values for package 4, as in the earlier blocks.
                Packages(4).PushTime = 0
                Packages(4).PushAlt = 0
                Packages(4).TargetTime = 0
                Packages(4).HoldStpt = 0
                Packages(4).HoldStptStr = ""
                Packages(4).HoldAlt = 0
            End Try
        End If
    End Sub

End Class
