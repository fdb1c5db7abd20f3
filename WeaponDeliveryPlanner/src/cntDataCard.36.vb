' Fills the departure, arrival and alternate parts of the data card for the selected flight and
' computes tanker, runway and fuel details shown on it. Each airport routine reads a flight
' waypoint's target, resolves it to an objective, then looks for an airport with the same campaign
' id whose country lies in a theater with the current theater base. The found airport id is passed
' on to the DTC and performance controls and to the runway fillers, or -1 when nothing matches.
' AltnAirport compares against the arrival steerpoint recorded by ArrAirport, so ArrAirport must
' run first.
Imports BMSUtils

Partial Public Class cntDataCard
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Resolves the departure airport from waypoint 0. As a side effect it stores the airport id,
    ''' country id and country row in shared fields on fclsMain.
    ''' </summary>
    Private Sub DepAirport()
        Dim intObjNr As Integer
        Dim Country As Integer
        Dim CountryRow As Integer
        Dim Theater As Integer
        Dim ID As Integer
        Dim blnFound As Boolean = False

        ' GetObjNr returns -1 when the target number is not a regular objective; the carrier
        ' lookup is then tried. If the target is not a carrier either, the method exits and leaves
        ' every shared field and downstream control unchanged.
        intObjNr = fclsMain.GetObjNr(fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints(0).TargetID.num_)
        If intObjNr = -1 Then
            intObjNr = fclsMain.GetCarrierObjNr(fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints(0).TargetID)
            If fclsMain.IsCarrierObjective(intObjNr) = False Then Exit Sub
        End If
        ID = fclsMain.ObjectiveTable(intObjNr).campId

        ' The first airport whose campaign id matches and whose theater base equals intTheaterBase
        ' wins. Airports sharing the campaign id but belonging to another theater base are
        ' skipped.
        For j As Integer = 0 To fclsMain.numAirports - 1
            If ID = fclsMain.AirportTable(j).campId Then
                Country = fclsMain.AirportTable(j).countryId
                CountryRow = fclsMain.GetCountryRow(Country)
                Theater = fclsMain.CountryTable(CountryRow).theaterId
                If fclsMain.TheaterTable(fclsMain.GetTheaterRow(Theater)).base = fclsMain.intTheaterBase Then
                    fclsMain.intAirportID = fclsMain.AirportTable(j).id
                    ' ID is reused here to hold the airport's table row, and that row is read back
                    ' to get the country.
                    ID = fclsMain.GetAirportRow(fclsMain.AirportTable(j).id)
                    fclsMain.intCountryID = fclsMain.AirportTable(ID).countryId
                    fclsMain.intCountryRow = fclsMain.GetCountryRow(fclsMain.intCountryID)

                    blnFound = True
                    Exit For
                End If
            End If
        Next

        ' With no match, -1 is sent to the downstream controls below. The country fields keep
        ' whatever values they held before.
        If blnFound = False Then fclsMain.intAirportID = -1

        fclsMain.cntDTC.Database(fclsMain.intAirportID)
        fclsMain.cntPerformance.Database(fclsMain.intAirportID, CStr(0))
        fclsMain.cntDTC.Departure(fclsMain.intAirportID, CStr(0))
    End Sub

    ''' <summary>
    ''' Resolves the arrival airport from the first RTB waypoint and fills the arrival runway list.
    ''' </summary>
    Private Sub ArrAirport()
        Dim campID As Integer
        Dim Country As Integer
        Dim CountryRow As Integer
        Dim Theater As Integer
        Dim ID As Integer
        Dim Arr As Integer
        Dim blnFound As Boolean = False

        ' Only waypoints 1 through 23 are scanned, so waypoint 0 (departure) is never treated as
        ' arrival. The index of the first RTB is stored in SelFlightArrStpt, which AltnAirport
        ' compares against. If no RTB is found, Arr stays 0.
        For i As Integer = 1 To 23
            If fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints(i).Action = WPAction.RTB Then
                Arr = i
                fclsMain.SelFlightArrStpt = i
                Exit For
            End If
        Next

        ID = fclsMain.GetObjNr(fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints(Arr).TargetID.num_)
        If ID = -1 Then
            ID = fclsMain.GetCarrierObjNr(fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints(Arr).TargetID)
            If fclsMain.IsCarrierObjective(ID) = False Then Exit Sub
        End If
        campID = fclsMain.ObjectiveTable(ID).campId

        For j As Integer = 0 To fclsMain.numAirports - 1
            If campID = fclsMain.AirportTable(j).campId Then
                Country = fclsMain.AirportTable(j).countryId
                CountryRow = fclsMain.GetCountryRow(Country)
                Theater = fclsMain.CountryTable(CountryRow).theaterId
                If fclsMain.TheaterTable(fclsMain.GetTheaterRow(Theater)).base = fclsMain.intTheaterBase Then
                    ID = fclsMain.AirportTable(j).id
                    blnFound = True
                    Exit For
                End If
            End If
        Next

        ' Returns -1 for an unresolved airport, so FillArrRWY and Arrival receive the same "no
        ' airport" value.
        If blnFound = False Then ID = -1

        FillArrRWY(ID, CStr(0))

        fclsMain.cntDTC.Arrival(ID, CStr(0))
    End Sub

    ''' <summary>
    ''' Resolves the alternate airport from the last RTB waypoint. The backward scan reaches the
    ''' same waypoint as ArrAirport when the flight has only one RTB.
    ''' </summary>
    Private Sub AltnAirport()
        Dim Alt As Integer
        Dim ID As Integer
        Dim campID As Integer
        Dim Country As Integer
        Dim CountryRow As Integer
        Dim Theater As Integer
        Dim blnFound As Boolean = False

        For i As Integer = fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints.Length - 1 To 0 Step -1
            If fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints(i).Action = WPAction.RTB Then
                Alt = i
                fclsMain.SelFlightAltnStpt = Alt
                Exit For
            End If
        Next

        ' A single RTB means the alternate and arrival are the same steerpoint, so the alternate
        ' runway list is just cleared. This test relies on SelFlightArrStpt having been set by
        ' ArrAirport beforehand.
        If fclsMain.SelFlightAltnStpt = fclsMain.SelFlightArrStpt Then
            cboAltnRWY.Items.Clear()
            Exit Sub
        End If

        ' A target number of 0 means the alternate waypoint has no target to resolve.
        If fclsMain.GetTargetIdNum(Alt) = 0 Then
            cboAltnRWY.Items.Clear()
            Exit Sub
        End If

        Try
            ID = fclsMain.GetObjNr(fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints(Alt).TargetID.num_)
            If ID = -1 Then
                ID = fclsMain.GetCarrierObjNr(fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints(Alt).TargetID)
                If fclsMain.IsCarrierObjective(ID) = False Then Exit Sub
            End If
            campID = fclsMain.ObjectiveTable(ID).campId

            For j As Integer = 0 To fclsMain.numAirports - 1
                If campID = fclsMain.AirportTable(j).campId Then
                    Country = fclsMain.AirportTable(j).countryId
                    CountryRow = fclsMain.GetCountryRow(Country)
                    Theater = fclsMain.CountryTable(CountryRow).theaterId
                    If fclsMain.TheaterTable(fclsMain.GetTheaterRow(Theater)).base = fclsMain.intTheaterBase Then
                        ID = fclsMain.AirportTable(j).id
                        blnFound = True
                        Exit For
                    End If
                End If
            Next

            If blnFound = False Then ID = -1

            FillAltnRWY(ID, CStr(0))

            fclsMain.cntDTC.Alternate(ID, CStr(0))
        Catch ex As Exception
            ID = -1

            FillAltnRWY(ID, CStr(0))

            fclsMain.cntDTC.Alternate(ID, CStr(0))
        End Try

    End Sub

    ''' <summary>
    ''' Shows only the departure runway combo, and only when a departure airport name is displayed.
    ''' DepRWY, ArrRWY and AltnRWY toggle the three combos so at most one is visible at a time.
    ''' </summary>
    Private Sub DepRWY()

        If lblDepName.Text <> "" Then
            cboDepRWY.Visible = True
            cboArrRWY.Visible = False
            cboAltnRWY.Visible = False
        End If

    End Sub

    Private Sub ArrRWY()

        If lblArrName.Text <> "" Then
            cboArrRWY.Visible = True
            cboDepRWY.Visible = False
            cboAltnRWY.Visible = False
        End If

    End Sub

    Private Sub AltnRWY()

        If lblAltnName.Text <> "" Then
            cboAltnRWY.Visible = True
            cboDepRWY.Visible = False
            cboArrRWY.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Hides all three chart buttons, then reconsiders each one once data is loaded. Index 0, 1 and
    ''' 2 of tblApt correspond to departure, arrival and alternate.
    ''' </summary>
    Private Sub CheckChartButtons()
        btnDepChart.Visible = False
        btnArrChart.Visible = False
        btnAltnChart.Visible = False

        If fclsMain.blnLoaded = True Then
            'Dep chart button
            If lblDepName.Text <> "" Then
                Dim intApt As Integer
                Dim intAptRow As Integer
                Dim intCountry As Integer
                Dim intCountryRow As Integer
                Dim strCountryName As String

                ' Resolves the displayed airport name back to an airport id, then to its row,
                ' country id, country row and country name, in that order.
                intApt = fclsMain.GetAirportID(tblApt(0).Name, fclsMain.ThrDatabaseName)
                intAptRow = fclsMain.GetAirportRow(intApt)
                intCountry = fclsMain.AirportTable(intAptRow).countryId
                intCountryRow = fclsMain.GetCountryRow(intCountry)
                strCountryName = fclsMain.GetCountryName(intCountryRow)
                ' The chart is looked up as ProgramPath\Charts\<country>\<airport
                ' name>\<layout>.png, with the layout name passed through L.FixName.
                If IO.File.Exists(fclsMain.ProgramPath & "\Charts\" & strCountryName & "\" & tblApt(0).Name & "\" & L.FixName(fclsMain.AirportTable(intAptRow).layout) & ".png") = True Then btnDepChart.Visible = True

                btnDepChart.Visible = True
            End If
            'Arr chart button
            If lblArrName.Text <> "" Then
                Dim intApt As Integer
                Dim intAptRow As Integer
                Dim intCountry As Integer
                Dim intCountryRow As Integer
                Dim strCountryName As String

                intApt = fclsMain.GetAirportID(tblApt(1).Name, fclsMain.ThrDatabaseName)
                intAptRow = fclsMain.GetAirportRow(intApt)
                intCountry = fclsMain.AirportTable(intAptRow).countryId
                intCountryRow = fclsMain.GetCountryRow(intCountry)
                strCountryName = fclsMain.GetCountryName(intCountryRow)
                If IO.File.Exists(fclsMain.ProgramPath & "\Charts\" & strCountryName & "\" & tblApt(1).Name & "\" & L.FixName(fclsMain.AirportTable(intAptRow).layout) & ".png") = True Then btnArrChart.Visible = True

                btnArrChart.Visible = True
            End If
            'Altn chart button
            If lblAltnName.Text <> "" Then
                Dim intApt As Integer
                Dim intAptRow As Integer
                Dim intCountry As Integer
                Dim intCountryRow As Integer
                Dim strCountryName As String

                intApt = fclsMain.GetAirportID(tblApt(2).Name, fclsMain.ThrDatabaseName)
                intAptRow = fclsMain.GetAirportRow(intApt)
                intCountry = fclsMain.AirportTable(intAptRow).countryId
                intCountryRow = fclsMain.GetCountryRow(intCountry)
                strCountryName = fclsMain.GetCountryName(intCountryRow)
                If IO.File.Exists(fclsMain.ProgramPath & "\Charts\" & strCountryName & "\" & tblApt(2).Name & "\" & L.FixName(fclsMain.AirportTable(intAptRow).layout) & ".png") = True Then btnAltnChart.Visible = True

                btnAltnChart.Visible = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns False for -1 without touching the vehicle table. Otherwise it checks whether the
    ''' fixed vehicle name contains "F-16" anywhere; InStr returns 0 when it does not.
    ''' </summary>
    Public Function IsF16(ByVal vhlNr As Integer) As Boolean

        If vhlNr = -1 Then
            IsF16 = False
            Exit Function
        End If

        Dim VehName As String = L.FixName(fclsMain.VehicleDataEntries(vhlNr).Name)
        Dim x As String = "F-16"

        If InStr(VehName, x) <> 0 Then
            IsF16 = True
        Else
            IsF16 = False
        End If

    End Function

    ''' <summary>
    ''' Returns the index (0 to 3) of the runway at intSelApt whose course is closest to WindDir.
    ''' Each difference is computed with wrap-around handling near north.
    ''' </summary>
    Private Function PreferedRwy(ByVal WindDir As Single) As String
        Dim AptRow As Integer
        Dim Rwy1 As Integer
        Dim Rwy2 As Integer
        Dim Rwy3 As Integer
        Dim Rwy4 As Integer
        Dim value As Single
        Dim value2 As Single
        Dim value3 As Single
        Dim value4 As Single
        Dim result As Integer

        AptRow = fclsMain.GetAirportRow(fclsMain.intSelApt)

        Rwy1 = fclsMain.AirportTable(AptRow).runway(0).coarse
        Rwy2 = fclsMain.AirportTable(AptRow).runway(1).coarse
        Rwy3 = fclsMain.AirportTable(AptRow).runway(2).coarse
        Rwy4 = fclsMain.AirportTable(AptRow).runway(3).coarse

        ' For wind between 270 and 360, a runway course under 90 is measured across north.
        ' Example: wind 350 and course 10 give 360 - 350 + 10 = 20, instead of the raw 340.
        If WindDir <= 360 And WindDir >= 270 Then
            If Rwy1 < 90 Then
                value = 360 - WindDir + Rwy1
            Else
                value = Math.Abs(Rwy1 - WindDir)
            End If

            If Rwy2 < 90 Then
                value2 = 360 - WindDir + Rwy2
            Else
                value2 = Math.Abs(Rwy2 - WindDir)
            End If


            ' A course of 0 marks an unused third or fourth runway. Giving it 180, the largest
            ' possible difference, keeps it from being chosen. Runways 1 and 2 get no such
            ' treatment.
            If Rwy3 = 0 Then
                value3 = 180
            Else
                If Rwy3 > 0 And Rwy3 < 90 Then
                    value3 = 360 - WindDir + Rwy3
                Else
                    value3 = Math.Abs(Rwy3 - WindDir)
                End If
            End If

            If Rwy4 = 0 Then
                value4 = 180
            Else
                If Rwy4 > 0 And Rwy4 < 90 Then
                    value4 = 360 - WindDir + Rwy4
                Else
                    value4 = Math.Abs(Rwy4 - WindDir)
                End If
            End If

        Else
            ' Mirror case for wind in (0, 90]: a course above 270 is measured across north.
            ' Example: wind 20 and course 350 give 360 - 350 + 20 = 30.
            If WindDir > 0 And WindDir <= 90 Then
                If Rwy1 > 270 Then
                    value = 360 - Rwy1 + WindDir
                Else
                    value = Math.Abs(Rwy1 - WindDir)
                End If

                If Rwy2 > 270 Then
                    value2 = 360 - Rwy2 + WindDir
                Else
                    value2 = Math.Abs(Rwy2 - WindDir)
                End If
                If Rwy3 = 0 Then
                    value3 = 180
                Else
                    If Rwy3 > 270 Then
                        value3 = 360 - Rwy3 + WindDir
                    Else
                        value3 = Math.Abs(Rwy3 - WindDir)
                    End If
                End If

                If Rwy4 = 0 Then
                    value4 = 180
                Else
                    If Rwy4 > 270 Then
                        value4 = 360 - Rwy4 + WindDir
                    Else
                        value4 = Math.Abs(Rwy4 - WindDir)
                    End If
                End If
            Else
                ' Wind strictly between 90 and 270 never needs wrap-around, so a plain absolute
                ' difference is used.
                value = Math.Abs(Rwy1 - WindDir)
                value2 = Math.Abs(Rwy2 - WindDir)
                If Rwy3 = 0 Then
                    value3 = 180
                Else
                    value3 = Math.Abs(Rwy3 - WindDir)
                End If
                If Rwy4 = 0 Then
                    value4 = 180
                Else
                    value4 = Math.Abs(Rwy4 - WindDir)
                End If
            End If

        End If

        ' The comparison tree uses strict less-than, so ties go to the later runway. Example:
        ' value 20 and value4 20 yields 3, not 0. When value equals value2, the tree takes the
        ' value2 branch.
        If value < value2 Then
            If value < value3 Then
                If value < value4 Then
                    result = 0
                Else
                    result = 3
                End If
            Else
                If value3 < value4 Then
                    result = 2
                Else
                    result = 3
                End If
            End If
        Else
            If value2 < value3 Then
                If value2 < value4 Then
                    result = 1
                Else
                    result = 3
                End If
            Else
                If value3 < value4 Then
                    result = 2
                Else
                    result = 3
                End If
            End If
        End If

        PreferedRwy = result

    End Function

    ''' <summary>
    ''' Writes the first and second tanker tracks (indices FirstTanker and SecondTanker, -1 for
    ''' none) into their text boxes. A -1 index clears every field of that tanker.
    ''' </summary>
    Private Sub TankerText()
        Dim T As String
        Dim T2 As String
        Dim Tcn As String
        Dim Tcn2 As String
        Dim num As Integer
        Dim N As Integer

        If (FirstTanker = -1) Then
            txtTanker1.Text = ""
            txtTanker1_Notes.Text = ""
            txtTanker1_TCN.Text = ""
            txtTanker1_Loc.Text = ""
            txtTanker1_UHF.Text = ""
        Else
            Tcn = fclsMain.tblTankerTrack(FirstTanker).Tcn

            If Tcn <> Nothing Then
                ' The last character of the TACAN string is dropped and the number is remapped by
                ' 63 with a "Y" suffix. Example: "10X" becomes 10 + 63 = 73Y; "70X" becomes 70 -
                ' 63 = 7Y.
                Tcn = Mid(Tcn, 1, Tcn.Length - 1)
                If IsNumeric(Tcn) Then num = CInt(Tcn)
                If num >= 64 Then
                    num = num - 63
                Else
                    num = num + 63
                End If
                Tcn = num & "Y"
            End If
            txtTanker1.Text = fclsMain.tblTankerTrack(FirstTanker).Name & " - " & fclsMain.tblTankerTrack(FirstTanker).VehType

            T = L.GetTime(fclsMain.tblTankerTrack(FirstTanker).Time1)
            ' L.GetTime output is shortened by its last three characters before the start and end
            ' times are joined with " - ".
            T = Mid(T, 1, T.Length - 3)
            T2 = L.GetTime(fclsMain.tblTankerTrack(FirstTanker).Time2)
            T2 = Mid(T2, 1, T2.Length - 3)
            txtTanker1_Notes.Text = T & " - " & T2
            txtTanker1_TCN.Text = Tcn
            txtTanker1_Loc.Text = fclsMain.tblTankerTrack(FirstTanker).Loc

            ' GetFltComm returns -1 when no radio entry exists for the tanker name, and the UHF
            ' box is then left empty.
            N = fclsMain.GetFltComm(fclsMain.tblTankerTrack(FirstTanker).Name)
            If N <> -1 Then
                ' The stored UHF value is divided by 1000 and shown with three decimals. Example:
                ' 251000 displays as 251.000.
                txtTanker1_UHF.Text = Format(CDbl(fclsMain.FltRadio(N).Uhf) / 1000, "#.000")
            Else
                txtTanker1_UHF.Text = ""
            End If
        End If

        If (SecondTanker = -1) Then
            txtTanker2.Text = ""
            txtTanker2_Notes.Text = ""
            txtTanker2_TCN.Text = ""
            txtTanker2_Loc.Text = ""
            txtTanker2_UHF.Text = ""
        Else

            Tcn2 = fclsMain.tblTankerTrack(SecondTanker).Tcn
            If Tcn2 <> Nothing Then
                Tcn2 = Mid(Tcn2, 1, Tcn2.Length - 1)
                If IsNumeric(Tcn2) Then num = CInt(Tcn2)
                If num >= 64 Then
                    num = num - 63
                Else
                    num = num + 63
                End If
                Tcn2 = num & "Y"
            End If

            N = fclsMain.GetFltComm(fclsMain.tblTankerTrack(SecondTanker).Name)
            If N <> -1 Then
                txtTanker2_UHF.Text = Format(CDbl(fclsMain.FltRadio(N).Uhf) / 1000, "#.000")
            Else
                txtTanker2_UHF.Text = ""
            End If

            txtTanker2.Text = fclsMain.tblTankerTrack(SecondTanker).Name & " - " & fclsMain.tblTankerTrack(SecondTanker).VehType


            T2 = L.GetTime(fclsMain.tblTankerTrack(SecondTanker).Time1)
            T2 = Mid(T2, 1, T2.Length - 3)
            T = L.GetTime(fclsMain.tblTankerTrack(SecondTanker).Time2)
            T = Mid(T, 1, T.Length - 3)

            txtTanker2_Notes.Text = T2 & " - " & T
            txtTanker2_TCN.Text = Tcn2
            txtTanker2_Loc.Text = fclsMain.tblTankerTrack(SecondTanker).Loc
        End If

    End Sub

    ''' <summary>
    ''' Linear search of the first TankerNR tanker tracks by exact name. It returns the first
    ''' matching index, or -1 when none matches.
    ''' </summary>
    Private Function TankerNmbr(ByVal Name As String) As Integer
        Dim result As Integer = -1
        For i As Integer = 0 To fclsMain.TankerNR - 1
            If Name = fclsMain.tblTankerTrack(i).Name Then
                result = i
                Exit For
            End If
        Next
        TankerNmbr = result
    End Function

    ''' <summary>
    ''' Sets Fuel at steerpoint Stpt and works backward to waypoint 0, adding fuel for each leg so
    ''' every earlier entry holds the amount needed from that point. It then redraws the flight plan
    ''' grid.
    ''' </summary>
    Private Sub CalculateFuel(ByVal Fuel As Integer, ByVal Stpt As Short)

        FlightPlan(Stpt - 1).Fuel = Fuel

        ' A zero AltnFuel is replaced by 1000 and written back to the shared field, so the default
        ' persists for later calls.
        If AltnFuel = 0 Then AltnFuel = 1000

        For i As Integer = Stpt - 1 To 0 Step -1
            If i > 0 Then

                ' When the preceding waypoint's action is 4, the running total restarts at
                ' AltnFuel instead of being accumulated.
                If fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints(i - 1).Action = 4 Then
                    Fuel = AltnFuel
                Else
                    ' The per-distance rate depends on the altitude stored on entry i: 20 up to
                    ' 5000, 15 above 5000 up to 25000, 10 above 25000. Example: 2000 with Alt
                    ' 20000 and Distance 40 gives 2000 + 15 * 40 = 2600. The single result is
                    ' stored back into the Integer Fuel.
                    If FlightPlan(i).Alt <= 5000 Then
                        Fuel = CSng(Fuel + (20 * FlightPlan(i).Distance))
                    Else
                        If FlightPlan(i).Alt > 5000 And FlightPlan(i).Alt <= 25000 Then
                            Fuel = CSng(Fuel + (15 * FlightPlan(i).Distance))
                        Else
                            If FlightPlan(i).Alt > 25000 Then
                                Fuel = CSng(Fuel + (10 * FlightPlan(i).Distance))
                            End If
                        End If
                    End If
                End If

                ' The value computed from entry i is stored on entry i - 1. Entry 0 therefore gets
                ' a value from the pass with i = 1, while entry Stpt - 1 keeps the Fuel argument.
                FlightPlan(i - 1).Fuel = Fuel

            End If
        Next
        FillFlightplan()
    End Sub


End Class
