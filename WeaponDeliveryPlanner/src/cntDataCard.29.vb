' Fills the data card's flight plan grid for the flight selected in fclsMain, with one row per
' waypoint and at most 24 rows, from the shared FlightPlan array and the selected Unit's
' waypoints. FillFlightplan handles the rows in order through a chain of labels. Each row's guard
' compares the Unit's waypoint count with the row number; once the count is used up, control jumps
' from label to label down to Disable_Format, so rows past the count are not written. Row k reads
' FlightPlan(k-1) and checks FlightPlan(k-2) for RTB. When blnSwingFlpn is set, row k also
' measures course and distance from waypoint 0 to waypoint k-1. Row 2 also pushes its altitude
' into fclsMain.cntPerformance and runs that control's ProgramFlow, and every pass that clears the
' two entry guards ends in EnableSpeed and EnableFuel.
Imports System.Math
Imports BMSUtils
Imports BMSLocation

Partial Public Class cntDataCard
    Inherits UserControl

#Region "Methods"
    ''' <summary>
    ''' Reads fclsMain.FlightTable and SelFlightNr, the FlightPlan array, blnSwingFlpn, and the
    ''' texts of lblDepElv and lblArrElv. It writes only control text, apart from the cruise
    ''' altitude hand-off on row 2. FlightPlan must hold at least as many entries as the Unit's
    ''' numWaypoints, because row k reads FlightPlan(k-1) directly. In swing mode the Unit's
    ''' waypoints array must be just as long.
    ''' </summary>
    Public Sub FillFlightplan()

        ' All 24 row blocks share these locals and overwrite them. FormattedHeading holds the
        ' swing course first and then the leg heading within the same row, and each use assigns it
        ' afresh, so nothing carries over from one row to the next.
        Dim ActionText As String
        Dim strTOS As String
        Dim strTOT As String
        Dim FormattedHeading As Integer
        Dim MachOrMSL As String
        Dim strHdg As String
        ' src is fixed at waypoint 0 once it is set, while tgt moves to the current row's waypoint
        ' in each swing block.
        Dim src As Point
        Dim tgt As Point

        'Exit if flightplan data not available
        If fclsMain.FlightTable Is Nothing Then Exit Sub
        ' Not binds more loosely than the comparison, so this exits only when SelFlightNr is
        ' exactly -1. Any other value is used as an index into FlightTable. Both early exits also
        ' skip EnableSpeed and EnableFuel. WpCount below is a Byte, so the <= 0 test fires only
        ' for zero, and the jump then cascades through every row label to Disable_Format.
        If Not fclsMain.SelFlightNr <> -1 Then Exit Sub

        'get number of waypoints
        Dim WpCount As Byte = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).numWaypoints

        'assign flightplan values for takeoff
        'exit if number of WPs is not at least one
        If WpCount <= 0 Then GoTo Fill_IP_Card

        'fill flightplan data with lead aircraft elements
        src.X = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(0).GridX
        ' src is taken once from waypoint 0 and never reassigned. In swing mode every row's course
        ' and distance is therefore measured from that first waypoint, not from the row before it.
        src.Y = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(0).GridY

        ' Row 1 takes its action text straight from ActionString; the OrbitTo Holding/Timing split
        ' used on later rows is not applied here.
        lblAction1.Text = L.ActionString(FlightPlan(0).Action)
        ' Row 1 shows only the departure time, with the same two-space padding that later rows use
        ' for a single time.
        lblTOS1.Text = "  " & L.GetTime(FlightPlan(0).Depart)
        ' Heading, speed and distance on row 1 are fixed placeholders, not values taken from
        ' FlightPlan(0).
        lblHdg1.Text = "---"
        ' Row 1's altitude is a copy of whatever text lblDepElv already holds, so that label must
        ' be filled before this method runs if it is to show a current value.
        lblAlt1.Text = lblDepElv.Text
        txtKias1.Text = "     ---"
        lblDist1.Text = "---"
        ' FlightPlan(0).Fuel is passed to fclsMain.RoundUp with 100 as the second argument; every
        ' row's fuel box is filled with the same call.
        txtFuel1.Text = fclsMain.RoundUp(FlightPlan(0).Fuel, 100)

        ' blnSwingFlpn decides what the formation box shows: a course/distance pair measured from
        ' waypoint 0 when it is set, or the formation name when it is not.
        If blnSwingFlpn Then

            ' For row 1, tgt is the same waypoint as src, so this block measures waypoint 0
            ' against itself.
            tgt.X = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(0).GridX
            tgt.Y = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(0).GridY
            'fill Course for all WPs
            FormattedHeading = CInt(Heading(src, tgt))

            ' Format "#000" pads the course to at least three digits before the degree sign is
            ' appended: a course of 7 becomes "007º" and 245 stays "245º".
            strHdg = Format(FormattedHeading, "#000") & "º"
            Dim strgDist As String
            ' The Distance result between the two grid points is divided by P.NM_TO_FT and
            ' narrowed to Single before it is rounded.
            Dim FltDist As Single = CType(Distance(src, tgt) / P.NM_TO_FT, Single)
            ' Math.Round without a mode rounds halves to even, so 12.5 gives 12, 13.5 gives 14,
            ' and anything up to and including 0.5 gives 0.
            FltDist = CType(Math.Round(FltDist, 0), Single)
            ' "#0" prints the rounded value with no decimals and at least one digit, so 12 prints
            ' as "12".
            strgDist = Format(FltDist, "#0")

            ' A rounded distance of 0 shows the dash placeholder instead of a pair. Otherwise, for
            ' example, course 7 with distance 12 reads "007º/12".
            If FltDist = 0 Then
                txtFormation1.Text = "     ---"
            Else
                txtFormation1.Text = strHdg & "/" & strgDist
            End If
        Else

            ' With swing mode off, the box shows the name that FormationString returns for
            ' FlightPlan(0).Formation.
            txtFormation1.Text = L.FormationString(FlightPlan(0).Formation)
        End If

' Row 2 reads FlightPlan(1) and waypoints(1). With fewer than two waypoints the jump lands on
' Fill_WP3_Card, whose test also passes, and so on down to Disable_Format.
Fill_IP_Card:
        'assign flightplan values for IP
        'exit if number of WPs is not at least two
        If WpCount <= 1 Then GoTo Fill_WP3_Card

        'check for RTB
        If FlightPlan(0).Action = WPAction.RTB Then
            ' The RTB test looks at the previous entry, FlightPlan(0). When it is RTB, row 2 gets
            ' placeholders for time, speed, altitude and formation, and the cruise altitude
            ' hand-off is skipped. Action, heading, distance and fuel further down are still
            ' written, because they sit outside this If.
            lblTOS2.Text = "---"
            txtKias2.Text = "     ---"
            lblAlt2.Text = "---"
            txtFormation2.Text = "     ---"
        Else

            'Check for TOT or TOS
            If FlightPlan(1).Arrive <> FlightPlan(1).Depart Then
                'copy TOT value to string
                strTOT = L.GetTime(FlightPlan(1).Arrive)
                ' When Arrive and Depart differ the row shows a range: strTOT holds the arrive
                ' text, and strTOS holds the full depart text until it is trimmed.
                strTOS = L.GetTime(FlightPlan(1).Depart)
                ' Mid counts from 1 and keeps the characters from the fourth onward, up to
                ' strTOT.Length of them. With two 8-character texts it keeps characters 4 to 8,
                ' five in all. A depart text of three characters or fewer gives an empty tail.
                strTOS = Mid(strTOS, 4, strTOT.Length)
                ' The label becomes the full arrive text, then a dash, then the trimmed tail of
                ' the depart text.
                lblTOS2.Text = strTOT & "-" & strTOS
            Else
                ' When the times are equal, only the depart time is shown, padded with two spaces.
                lblTOS2.Text = "  " & L.GetTime(FlightPlan(1).Depart)
            End If

            ' RoundMach receives the leg speed and the altitude rounded by CInt. CInt rounds
            ' halves to even, so an altitude of 24500.5 becomes 24500.
            MachOrMSL = RoundMach(FlightPlan(1).Speed, CInt(FlightPlan(1).Alt))
            ' The speed box is RoundMach's text followed by the whole-number speed; CInt turns
            ' 412.5 into 412 and 413.5 into 414.
            txtKias2.Text = MachOrMSL & CInt(FlightPlan(1).Speed)

            'assign flightplan values for IP
            'set cruise alt
            If FlightPlan(1).Action = WPAction.RTB Then
                ' When this entry is itself RTB, its altitude shows the text of lblArrElv instead
                ' of FlightPlan(1).Alt.
                lblAlt2.Text = lblArrElv.Text
            Else
                ' The numeric Alt is converted implicitly to text for the label.
                lblAlt2.Text = FlightPlan(1).Alt
            End If
            ' Only row 2 pushes its altitude into the performance control, and only on the non-RTB
            ' path; later rows leave txtCruiseAlt unchanged.
            fclsMain.cntPerformance.txtCruiseAlt.Text = lblAlt2.Text
            ' ProgramFlow is called after txtCruiseAlt is set, so if it reads that box it sees row
            ' 2's altitude rather than the earlier value.
            fclsMain.cntPerformance.ProgramFlow()

            'assign formation
            'assign LEG2 elements
            If blnSwingFlpn Then

                ' The swing target for row 2 is waypoints(1), so the pair shown runs from waypoint
                ' 0 to waypoint 1.
                tgt.X = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(1).GridX
                tgt.Y = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(1).GridY
                'fill Course for all WPs
                FormattedHeading = CInt(Heading(src, tgt))

                strHdg = Format(FormattedHeading, "#000") & "º"
                ' Each Dim inside a swing block is scoped to that block, which is why every row
                ' can declare strgDist and FltDist again.
                Dim strgDist As String
                Dim FltDist As Single = CType(Distance(src, tgt) / P.NM_TO_FT, Single)
                ' A quotient of 34.49 rounds to 34 and reads "34"; one of 0.3 rounds to 0 and gets
                ' the placeholder.
                FltDist = CType(Math.Round(FltDist, 0), Single)
                strgDist = Format(FltDist, "#0")

                If FltDist = 0 Then
                    txtFormation2.Text = "     ---"
                Else
                    txtFormation2.Text = strHdg & "/" & strgDist
                End If
            Else

                ' With swing mode off, row 2 shows the name that FormationString returns for
                ' FlightPlan(1).Formation.
                txtFormation2.Text = L.FormationString(FlightPlan(1).Formation)
            End If
        End If


        ' OrbitTo is split by its times: a Depart later than Arrive reads "Holding", and a Depart
        ' equal to or before Arrive reads "Timing". Every other action goes through ActionString.
        ' For example, an orbit arriving at minute 10 and departing at minute 15 is Holding.
        If FlightPlan(1).Action = WPAction.OrbitTo And FlightPlan(1).Depart > FlightPlan(1).Arrive Then
            ActionText = "Holding"
        ElseIf FlightPlan(1).Action = WPAction.OrbitTo And FlightPlan(1).Depart <= FlightPlan(1).Arrive Then
            ActionText = "Timing"
        Else
            ActionText = L.ActionString(FlightPlan(1).Action)
        End If

        ' The action label is written whether or not the previous entry is RTB.
        lblAction2.Text = ActionText
        ' CInt rounds FlightPlan(1).Heading to an Integer before it is padded.
        FormattedHeading = CInt(FlightPlan(1).Heading)
        ' Headings are zero-padded to three characters by hand, so 5 becomes "005", 45 becomes
        ' "045" and 270 stays "270". Any value below 10, negative values included, gets the "00"
        ' prefix.
        If FormattedHeading < 10 Then
            lblHdg2.Text = "00" & FormattedHeading
        ElseIf FormattedHeading < 100 And FormattedHeading > 9 Then
            lblHdg2.Text = "0" & FormattedHeading
        Else
            ' Values of 100 and above are converted implicitly and not padded.
            lblHdg2.Text = FormattedHeading
        End If

        ' Distances are right-aligned with leading spaces: two below 10, one from 10 up to 100,
        ' none from 100. With "#.0", 7.2 reads "  7.2", 45.6 reads " 45.6" and 123.4 reads
        ' "123.4". 0.4 reads "  .4", because "#" drops a lone leading zero.
        If FlightPlan(1).Distance < 10 Then
            lblDist2.Text = "  " & Format(FlightPlan(1).Distance, "#.0")
        ElseIf FlightPlan(1).Distance >= 10 And FlightPlan(1).Distance < 100 Then
            lblDist2.Text = " " & Format(FlightPlan(1).Distance, "#.0")
        Else
            lblDist2.Text = Format(FlightPlan(1).Distance, "#.0")
        End If

        ' Row 2's fuel comes from FlightPlan(1).Fuel through the same RoundUp call used on row 1.
        txtFuel2.Text = fclsMain.RoundUp(FlightPlan(1).Fuel, 100)

' Row 3 uses FlightPlan(2) and waypoints(2), checks FlightPlan(1) for RTB, and is skipped unless
' the Unit has at least three waypoints.
Fill_WP3_Card:
        'exit if number of WPs is not at least three
        If WpCount <= 2 Then GoTo Fill_WP4_Card

        'check for RTB
        If FlightPlan(1).Action = WPAction.RTB Then
            ' When FlightPlan(1) is RTB, row 3's time, speed, altitude and formation show dashes,
            ' while its action, heading, distance and fuel still come from FlightPlan(2).
            lblTOS3.Text = "---"
            txtKias3.Text = "     ---"
            lblAlt3.Text = "---"
            txtFormation3.Text = "     ---"
        Else

            'Check for TOT or TOS
            If FlightPlan(2).Arrive <> FlightPlan(2).Depart Then
                'copy TOT value to string
                strTOT = L.GetTime(FlightPlan(2).Arrive)
                strTOS = L.GetTime(FlightPlan(2).Depart)
                ' With an 8-character arrive text and an 8-character depart text, lblTOS3 gets the
                ' arrive text, "-", and the last five characters of the depart text.
                strTOS = Mid(strTOS, 4, strTOT.Length)
                lblTOS3.Text = strTOT & "-" & strTOS
            Else
                lblTOS3.Text = "  " & L.GetTime(FlightPlan(2).Depart)
            End If

            MachOrMSL = RoundMach(FlightPlan(2).Speed, CInt(FlightPlan(2).Alt))
            ' Row 3's speed text is RoundMach's result for FlightPlan(2), followed by its speed
            ' rounded by CInt.
            txtKias3.Text = MachOrMSL & CInt(FlightPlan(2).Speed)

            'set cruise alt
            If FlightPlan(2).Action = WPAction.RTB Then
                ' An RTB entry on row 3 shows the arrival elevation, but unlike row 2 it sends
                ' nothing to the performance control.
                lblAlt3.Text = lblArrElv.Text
            Else
                lblAlt3.Text = FlightPlan(2).Alt
            End If

            'assign formation
            'assign LEG3 elements
            If blnSwingFlpn Then

                ' Row 3's swing course runs from waypoint 0 to waypoints(2), not from waypoint 1.
                tgt.X = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(2).GridX
                tgt.Y = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(2).GridY
                'fill Course for all WPs
                FormattedHeading = CInt(Heading(src, tgt))

                strHdg = Format(FormattedHeading, "#000") & "º"
                Dim strgDist As String
                Dim FltDist As Single = CType(Distance(src, tgt) / P.NM_TO_FT, Single)
                FltDist = CType(Math.Round(FltDist, 0), Single)
                ' A course of 90 with a rounded distance of 58 reads "090º/58".
                strgDist = Format(FltDist, "#0")

                If FltDist = 0 Then
                    txtFormation3.Text = "     ---"
                Else
                    txtFormation3.Text = strHdg & "/" & strgDist
                End If
            Else

                txtFormation3.Text = L.FormationString(FlightPlan(2).Formation)
            End If
        End If

        ' A FlightPlan(2) OrbitTo whose Depart equals its Arrive reads "Timing"; a later Depart
        ' reads "Holding".
        If FlightPlan(2).Action = WPAction.OrbitTo And FlightPlan(2).Depart > FlightPlan(2).Arrive Then
            ActionText = "Holding"
        ElseIf FlightPlan(2).Action = WPAction.OrbitTo And FlightPlan(2).Depart <= FlightPlan(2).Arrive Then
            ActionText = "Timing"
        Else
            ActionText = L.ActionString(FlightPlan(2).Action)
        End If

        lblAction3.Text = ActionText
        FormattedHeading = CInt(FlightPlan(2).Heading)
        ' A FlightPlan(2).Heading of 9.6 becomes 10 after CInt and takes a single zero, giving
        ' "010".
        If FormattedHeading < 10 Then
            lblHdg3.Text = "00" & FormattedHeading
        ElseIf FormattedHeading < 100 And FormattedHeading > 9 Then
            lblHdg3.Text = "0" & FormattedHeading
        Else
            lblHdg3.Text = FormattedHeading
        End If

        If FlightPlan(2).Distance < 10 Then
            ' A distance of 9.5 takes two spaces and reads "  9.5".
            lblDist3.Text = "  " & Format(FlightPlan(2).Distance, "#.0")
        ElseIf FlightPlan(2).Distance >= 10 And FlightPlan(2).Distance < 100 Then
            lblDist3.Text = " " & Format(FlightPlan(2).Distance, "#.0")
        Else
            lblDist3.Text = Format(FlightPlan(2).Distance, "#.0")
        End If

        ' Row 3's fuel uses the same RoundUp call with 100.
        txtFuel3.Text = fclsMain.RoundUp(FlightPlan(2).Fuel, 100)

' Row 4 is filled only when WpCount is four or more; it reads FlightPlan(3) and waypoints(3), and
' checks whether FlightPlan(2) is RTB.
Fill_WP4_Card:
        'exit if number of WPs is not at least four
        If WpCount <= 3 Then GoTo Fill_WP5_Card

        'check for RTB
        If FlightPlan(2).Action = WPAction.RTB Then
            ' An RTB at FlightPlan(2) blanks four fields of row 4, while lblAction4, lblHdg4,
            ' lblDist4 and txtFuel4 are still set from FlightPlan(3).
            lblTOS4.Text = "---"
            txtKias4.Text = "     ---"
            lblAlt4.Text = "---"
            txtFormation4.Text = "     ---"
        Else

            'Check for TOT or TOS
            If FlightPlan(3).Arrive <> FlightPlan(3).Depart Then
                'copy TOT value to string
                strTOT = L.GetTime(FlightPlan(3).Arrive)
                strTOS = L.GetTime(FlightPlan(3).Depart)
                ' When the depart text is shorter than four characters, Mid returns an empty
                ' string and lblTOS4 ends in a bare dash.
                strTOS = Mid(strTOS, 4, strTOT.Length)
                lblTOS4.Text = strTOT & "-" & strTOS
            Else
                lblTOS4.Text = "  " & L.GetTime(FlightPlan(3).Depart)
            End If

            ' RoundMach is called with FlightPlan(3)'s speed and its altitude rounded by CInt.
            MachOrMSL = RoundMach(FlightPlan(3).Speed, CInt(FlightPlan(3).Alt))
            txtKias4.Text = MachOrMSL & CInt(FlightPlan(3).Speed)

            'set cruise alt
            If FlightPlan(3).Action = WPAction.RTB Then
                ' When FlightPlan(3) is itself RTB, row 4's altitude shows the text of lblArrElv.
                lblAlt4.Text = lblArrElv.Text
            Else
                lblAlt4.Text = FlightPlan(3).Alt
            End If

            'assign formation
            'assign LEG4 elements
            If blnSwingFlpn Then

                ' Row 4's swing leg runs from waypoint 0 to waypoints(3).
                tgt.X = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(3).GridX
                tgt.Y = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(3).GridY
                'fill Course for all WPs
                FormattedHeading = CInt(Heading(src, tgt))

                strHdg = Format(FormattedHeading, "#000") & "º"
                Dim strgDist As String
                Dim FltDist As Single = CType(Distance(src, tgt) / P.NM_TO_FT, Single)
                ' A quotient of 2.5 rounds to 2, and one of 0.5 rounds to 0, which gives the
                ' placeholder.
                FltDist = CType(Math.Round(FltDist, 0), Single)
                strgDist = Format(FltDist, "#0")

                If FltDist = 0 Then
                    txtFormation4.Text = "     ---"
                Else
                    txtFormation4.Text = strHdg & "/" & strgDist
                End If
            Else

                txtFormation4.Text = L.FormationString(FlightPlan(3).Formation)
            End If
        End If

        ' Holding or Timing is chosen only for OrbitTo; any other action of FlightPlan(3) goes
        ' through ActionString.
        If FlightPlan(3).Action = WPAction.OrbitTo And FlightPlan(3).Depart > FlightPlan(3).Arrive Then
            ActionText = "Holding"
        ElseIf FlightPlan(3).Action = WPAction.OrbitTo And FlightPlan(3).Depart <= FlightPlan(3).Arrive Then
            ActionText = "Timing"
        Else
            ActionText = L.ActionString(FlightPlan(3).Action)
        End If

        lblAction4.Text = ActionText
        FormattedHeading = CInt(FlightPlan(3).Heading)
        ' CInt turns a heading of 99.5 into 100, the even neighbour, so it falls to the unpadded
        ' branch and reads "100".
        If FormattedHeading < 10 Then
            lblHdg4.Text = "00" & FormattedHeading
        ElseIf FormattedHeading < 100 And FormattedHeading > 9 Then
            lblHdg4.Text = "0" & FormattedHeading
        Else
            lblHdg4.Text = FormattedHeading
        End If

        ' A FlightPlan(3).Distance of exactly 10 takes the one-space branch and reads " 10.0".
        If FlightPlan(3).Distance < 10 Then
            lblDist4.Text = "  " & Format(FlightPlan(3).Distance, "#.0")
        ElseIf FlightPlan(3).Distance >= 10 And FlightPlan(3).Distance < 100 Then
            lblDist4.Text = " " & Format(FlightPlan(3).Distance, "#.0")
        Else
            lblDist4.Text = Format(FlightPlan(3).Distance, "#.0")
        End If

        ' Row 4's fuel is FlightPlan(3).Fuel passed through RoundUp with 100.
        txtFuel4.Text = fclsMain.RoundUp(FlightPlan(3).Fuel, 100)

' Row 5 reads FlightPlan(4) and waypoints(4), with the RTB check on FlightPlan(3). With four
' waypoints or fewer, the jump chain runs on to Disable_Format and rows 5 to 24 are not touched.
Fill_WP5_Card:
        'exit if number of WPs is not at least five
        If WpCount <= 4 Then GoTo Fill_WP6_Card

        'check for RTB
        If FlightPlan(3).Action = WPAction.RTB Then
            ' Row 5's RTB placeholders depend on FlightPlan(3), not on FlightPlan(4).
            lblTOS5.Text = "---"
            txtKias5.Text = "     ---"
            lblAlt5.Text = "---"
            txtFormation5.Text = "     ---"
        Else

            'Check for TOT or TOS
            If FlightPlan(4).Arrive <> FlightPlan(4).Depart Then
                'copy TOT value to string
                strTOT = L.GetTime(FlightPlan(4).Arrive)
                strTOS = L.GetTime(FlightPlan(4).Depart)
                ' strTOT.Length only caps the tail: if the depart text is longer than the arrive
                ' text plus three, its last characters are cut off.
                strTOS = Mid(strTOS, 4, strTOT.Length)
                lblTOS5.Text = strTOT & "-" & strTOS
            Else
                lblTOS5.Text = "  " & L.GetTime(FlightPlan(4).Depart)
            End If

            ' RoundMach's text for FlightPlan(4) comes first and the rounded speed follows it,
            ' with no separator.
            MachOrMSL = RoundMach(FlightPlan(4).Speed, CInt(FlightPlan(4).Alt))
            txtKias5.Text = MachOrMSL & CInt(FlightPlan(4).Speed)

            'set cruise alt
            If FlightPlan(4).Action = WPAction.RTB Then
                ' lblArrElv is read at this point, so it must already hold the arrival elevation
                ' when this row is filled.
                lblAlt5.Text = lblArrElv.Text
            Else
                lblAlt5.Text = FlightPlan(4).Alt
            End If

            'assign formation
            'assign LEG5 elements
            If blnSwingFlpn Then

                ' In swing mode, row 5 measures from waypoint 0 to waypoints(4).
                tgt.X = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(4).GridX
                tgt.Y = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(4).GridY
                'fill Course for all WPs
                FormattedHeading = CInt(Heading(src, tgt))

                strHdg = Format(FormattedHeading, "#000") & "º"
                Dim strgDist As String
                ' A quotient of 149.7 rounds to 150, so with a course of 12 the box reads
                ' "012º/150".
                Dim FltDist As Single = CType(Distance(src, tgt) / P.NM_TO_FT, Single)
                FltDist = CType(Math.Round(FltDist, 0), Single)
                strgDist = Format(FltDist, "#0")

                If FltDist = 0 Then
                    txtFormation5.Text = "     ---"
                Else
                    txtFormation5.Text = strHdg & "/" & strgDist
                End If
            Else

                txtFormation5.Text = L.FormationString(FlightPlan(4).Formation)
            End If
        End If

        ' For a FlightPlan(4) OrbitTo, Depart later than Arrive gives "Holding".
        If FlightPlan(4).Action = WPAction.OrbitTo And FlightPlan(4).Depart > FlightPlan(4).Arrive Then
            ActionText = "Holding"
        ElseIf FlightPlan(4).Action = WPAction.OrbitTo And FlightPlan(4).Depart <= FlightPlan(4).Arrive Then
            ActionText = "Timing"
        Else
            ActionText = L.ActionString(FlightPlan(4).Action)
        End If

        lblAction5.Text = ActionText

        ' A heading of 0 gets the "00" prefix and reads "000", while 360 is left as "360".
        FormattedHeading = CInt(FlightPlan(4).Heading)
        If FormattedHeading < 10 Then
            lblHdg5.Text = "00" & FormattedHeading
        ElseIf FormattedHeading < 100 And FormattedHeading > 9 Then
            lblHdg5.Text = "0" & FormattedHeading
        Else
            lblHdg5.Text = FormattedHeading
        End If

        ' A distance of 99.9 takes one space and reads " 99.9".
        If FlightPlan(4).Distance < 10 Then
            lblDist5.Text = "  " & Format(FlightPlan(4).Distance, "#.0")
        ElseIf FlightPlan(4).Distance >= 10 And FlightPlan(4).Distance < 100 Then
            lblDist5.Text = " " & Format(FlightPlan(4).Distance, "#.0")
        Else
            lblDist5.Text = Format(FlightPlan(4).Distance, "#.0")
        End If


        ' Row 5's fuel uses FlightPlan(4).Fuel.
        txtFuel5.Text = fclsMain.RoundUp(FlightPlan(4).Fuel, 100)

' Row 6 requires at least six waypoints and uses FlightPlan(5) and waypoints(5), checking
' FlightPlan(4) for RTB.
Fill_WP6_Card:
        'exit if number of WPs is not at least six
        If WpCount <= 5 Then GoTo Fill_WP7_Card

        'check for RTB
        If FlightPlan(4).Action = WPAction.RTB Then
            ' When FlightPlan(4) is RTB, row 6 shows dashes in four places but keeps a live
            ' action, heading, distance and fuel.
            lblTOS6.Text = "---"
            txtKias6.Text = "     ---"
            lblAlt6.Text = "---"
            txtFormation6.Text = "     ---"
        Else

            'Check for TOT or TOS
            If FlightPlan(5).Arrive <> FlightPlan(5).Depart Then
                'copy TOT value to string
                strTOT = L.GetTime(FlightPlan(5).Arrive)
                strTOS = L.GetTime(FlightPlan(5).Depart)
                ' Mid starts at the fourth character of the depart text; the first three
                ' characters are never shown in a range.
                strTOS = Mid(strTOS, 4, strTOT.Length)
                lblTOS6.Text = strTOT & "-" & strTOS
            Else
                lblTOS6.Text = "  " & L.GetTime(FlightPlan(5).Depart)
            End If

            ' CInt rounds FlightPlan(5).Alt to a whole number before it reaches RoundMach.
            MachOrMSL = RoundMach(FlightPlan(5).Speed, CInt(FlightPlan(5).Alt))
            txtKias6.Text = MachOrMSL & CInt(FlightPlan(5).Speed)

            'set cruise alt
            If FlightPlan(5).Action = WPAction.RTB Then
                ' Row 6's altitude is the arrival elevation text when FlightPlan(5) is RTB, and
                ' its Alt value otherwise.
                lblAlt6.Text = lblArrElv.Text
            Else
                lblAlt6.Text = FlightPlan(5).Alt
            End If

            'assign formation
            'assign LEG6 elements
            If blnSwingFlpn Then

                ' Row 6's swing target is waypoints(5), with the origin still waypoint 0.
                tgt.X = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(5).GridX
                tgt.Y = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(5).GridY
                'fill Course for all WPs
                FormattedHeading = CInt(Heading(src, tgt))

                strHdg = Format(FormattedHeading, "#000") & "º"
                Dim strgDist As String
                Dim FltDist As Single = CType(Distance(src, tgt) / P.NM_TO_FT, Single)
                ' A quotient of 6.5 rounds to 6 and one of 7.5 rounds to 8, under half-to-even
                ' rounding.
                FltDist = CType(Math.Round(FltDist, 0), Single)
                strgDist = Format(FltDist, "#0")

                If FltDist = 0 Then
                    txtFormation6.Text = "     ---"
                Else
                    txtFormation6.Text = strHdg & "/" & strgDist
                End If
            Else

                txtFormation6.Text = L.FormationString(FlightPlan(5).Formation)
            End If
        End If

        ' A Depart earlier than Arrive on a FlightPlan(5) OrbitTo also counts as "Timing", since
        ' that branch tests only Depart <= Arrive.
        If FlightPlan(5).Action = WPAction.OrbitTo And FlightPlan(5).Depart > FlightPlan(5).Arrive Then
            ActionText = "Holding"
        ElseIf FlightPlan(5).Action = WPAction.OrbitTo And FlightPlan(5).Depart <= FlightPlan(5).Arrive Then
            ActionText = "Timing"
        Else
            ActionText = L.ActionString(FlightPlan(5).Action)
        End If

        lblAction6.Text = ActionText
        FormattedHeading = CInt(FlightPlan(5).Heading)
        ' CInt rounds a heading of 8.5 to 8, which becomes "008".
        If FormattedHeading < 10 Then
            lblHdg6.Text = "00" & FormattedHeading
        ElseIf FormattedHeading < 100 And FormattedHeading > 9 Then
            lblHdg6.Text = "0" & FormattedHeading
        Else
            lblHdg6.Text = FormattedHeading
        End If

        ' A FlightPlan(5).Distance of 250.25 reads "250.3" or "250.2" depending on how Format
        ' rounds, and either way gets no leading space.
        If FlightPlan(5).Distance < 10 Then
            lblDist6.Text = "  " & Format(FlightPlan(5).Distance, "#.0")
        ElseIf FlightPlan(5).Distance >= 10 And FlightPlan(5).Distance < 100 Then
            lblDist6.Text = " " & Format(FlightPlan(5).Distance, "#.0")
        Else
            lblDist6.Text = Format(FlightPlan(5).Distance, "#.0")
        End If


        ' Row 6's fuel uses FlightPlan(5).Fuel.
        txtFuel6.Text = fclsMain.RoundUp(FlightPlan(5).Fuel, 100)

' Row 7 needs seven waypoints and reads FlightPlan(6) and waypoints(6), with the RTB check on
' FlightPlan(5).
Fill_WP7_Card:
        'exit if number of WPs is not at least seven
        If WpCount <= 6 Then GoTo Fill_WP8_Card

        'check for RTB
        If FlightPlan(5).Action = WPAction.RTB Then
            ' An RTB at FlightPlan(5) leaves row 7 with dashes for time, speed, altitude and
            ' formation.
            lblTOS7.Text = "---"
            txtKias7.Text = "     ---"
            lblAlt7.Text = "---"
            txtFormation7.Text = "     ---"
        Else

            'Check for TOT or TOS
            If FlightPlan(6).Arrive <> FlightPlan(6).Depart Then
                'copy TOT value to string
                strTOT = L.GetTime(FlightPlan(6).Arrive)
                strTOS = L.GetTime(FlightPlan(6).Depart)
                ' With a 5-character arrive text and a 10-character depart text, Mid keeps
                ' characters 4 to 8 and drops the last two.
                strTOS = Mid(strTOS, 4, strTOT.Length)
                lblTOS7.Text = strTOT & "-" & strTOS
            Else
                lblTOS7.Text = "  " & L.GetTime(FlightPlan(6).Depart)
            End If

            ' Row 7's speed box combines RoundMach's text with the rounded FlightPlan(6).Speed.
            MachOrMSL = RoundMach(FlightPlan(6).Speed, CInt(FlightPlan(6).Alt))
            txtKias7.Text = MachOrMSL & CInt(FlightPlan(6).Speed)

            'set cruise alt
            If FlightPlan(6).Action = WPAction.RTB Then
                ' An RTB FlightPlan(6) shows the arrival elevation in lblAlt7.
                lblAlt7.Text = lblArrElv.Text
            Else
                lblAlt7.Text = FlightPlan(6).Alt
            End If

            'assign formation
            'assign LEG7 elements
            If blnSwingFlpn Then

                ' Row 7 measures from waypoint 0 to waypoints(6).
                tgt.X = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(6).GridX
                tgt.Y = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(6).GridY
                'fill Course for all WPs
                FormattedHeading = CInt(Heading(src, tgt))

                strHdg = Format(FormattedHeading, "#000") & "º"
                Dim strgDist As String
                Dim FltDist As Single = CType(Distance(src, tgt) / P.NM_TO_FT, Single)
                ' A distance that rounds to 3 prints as "3" with no padding, so the formation text
                ' grows or shrinks with the number of digits.
                FltDist = CType(Math.Round(FltDist, 0), Single)
                strgDist = Format(FltDist, "#0")

                If FltDist = 0 Then
                    txtFormation7.Text = "     ---"
                Else
                    txtFormation7.Text = strHdg & "/" & strgDist
                End If
            Else

                txtFormation7.Text = L.FormationString(FlightPlan(6).Formation)
            End If
        End If

        ' A FlightPlan(6) OrbitTo with equal times reads "Timing".
        If FlightPlan(6).Action = WPAction.OrbitTo And FlightPlan(6).Depart > FlightPlan(6).Arrive Then
            ActionText = "Holding"
        ElseIf FlightPlan(6).Action = WPAction.OrbitTo And FlightPlan(6).Depart <= FlightPlan(6).Arrive Then
            ActionText = "Timing"
        Else
            ActionText = L.ActionString(FlightPlan(6).Action)
        End If

        lblAction7.Text = ActionText
        FormattedHeading = CInt(FlightPlan(6).Heading)
        ' A heading of 359.6 rounds to 360 and is shown unpadded.
        If FormattedHeading < 10 Then
            lblHdg7.Text = "00" & FormattedHeading
        ElseIf FormattedHeading < 100 And FormattedHeading > 9 Then
            lblHdg7.Text = "0" & FormattedHeading
        Else
            lblHdg7.Text = FormattedHeading
        End If

        ' A FlightPlan(6).Distance of 0 reads "  .0", since "#" prints no digit before the point.
        If FlightPlan(6).Distance < 10 Then
            lblDist7.Text = "  " & Format(FlightPlan(6).Distance, "#.0")
        ElseIf FlightPlan(6).Distance >= 10 And FlightPlan(6).Distance < 100 Then
            lblDist7.Text = " " & Format(FlightPlan(6).Distance, "#.0")
        Else
            lblDist7.Text = Format(FlightPlan(6).Distance, "#.0")
        End If


        ' Row 7's fuel uses FlightPlan(6).Fuel.
        txtFuel7.Text = fclsMain.RoundUp(FlightPlan(6).Fuel, 100)

' Row 8 reads FlightPlan(7) and waypoints(7), checks FlightPlan(6) for RTB, and is skipped when
' there are seven waypoints or fewer.
Fill_WP8_Card:
        'exit if number of WPs is not at least Eight
        If WpCount <= 7 Then GoTo Fill_WP9_Card

        'check for RTB
        If FlightPlan(6).Action = WPAction.RTB Then
            ' The RTB state of FlightPlan(6) decides whether row 8 shows placeholders.
            lblTOS8.Text = "---"
            txtKias8.Text = "     ---"
            lblAlt8.Text = "---"
            txtFormation8.Text = "     ---"
        Else

            'Check for TOT or TOS
            If FlightPlan(7).Arrive <> FlightPlan(7).Depart Then
                'copy TOT value to string
                strTOT = L.GetTime(FlightPlan(7).Arrive)
                strTOS = L.GetTime(FlightPlan(7).Depart)
                ' The tail kept from the depart text is at most as long as the arrive text.
                strTOS = Mid(strTOS, 4, strTOT.Length)
                lblTOS8.Text = strTOT & "-" & strTOS
            Else
                lblTOS8.Text = "  " & L.GetTime(FlightPlan(7).Depart)
            End If

            ' RoundMach takes FlightPlan(7).Speed and the altitude rounded by CInt.
            MachOrMSL = RoundMach(FlightPlan(7).Speed, CInt(FlightPlan(7).Alt))
            txtKias8.Text = MachOrMSL & CInt(FlightPlan(7).Speed)

            'set cruise alt
            If FlightPlan(7).Action = WPAction.RTB Then
                ' When FlightPlan(7) is RTB, its altitude is taken from lblArrElv.
                lblAlt8.Text = lblArrElv.Text
            Else
                lblAlt8.Text = FlightPlan(7).Alt
            End If

            'assign formation
            'assign LEG8 elements
            If blnSwingFlpn Then

                ' Row 8's swing pair covers waypoint 0 to waypoints(7).
                tgt.X = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(7).GridX
                tgt.Y = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(7).GridY
                'fill Course for all WPs
                FormattedHeading = CInt(Heading(src, tgt))

                strHdg = Format(FormattedHeading, "#000") & "º"
                Dim strgDist As String
                Dim FltDist As Single = CType(Distance(src, tgt) / P.NM_TO_FT, Single)
                ' A quotient of 41.2 rounds to 41, giving text such as "180º/41" for a course of
                ' 180.
                FltDist = CType(Math.Round(FltDist, 0), Single)
                strgDist = Format(FltDist, "#0")

                If FltDist = 0 Then
                    txtFormation8.Text = "     ---"
                Else
                    txtFormation8.Text = strHdg & "/" & strgDist
                End If
            Else

                txtFormation8.Text = L.FormationString(FlightPlan(7).Formation)
            End If
        End If

        ' Holding is chosen when FlightPlan(7) is an OrbitTo that departs after it arrives.
        If FlightPlan(7).Action = WPAction.OrbitTo And FlightPlan(7).Depart > FlightPlan(7).Arrive Then
            ActionText = "Holding"
        ElseIf FlightPlan(7).Action = WPAction.OrbitTo And FlightPlan(7).Depart <= FlightPlan(7).Arrive Then
            ActionText = "Timing"
        Else
            ActionText = L.ActionString(FlightPlan(7).Action)
        End If

        lblAction8.Text = ActionText
        FormattedHeading = CInt(FlightPlan(7).Heading)
        ' A heading of 12 reads "012", and 3 reads "003".
        If FormattedHeading < 10 Then
            lblHdg8.Text = "00" & FormattedHeading
        ElseIf FormattedHeading < 100 And FormattedHeading > 9 Then
            lblHdg8.Text = "0" & FormattedHeading
        Else
            lblHdg8.Text = FormattedHeading
        End If

        ' A distance of 55.0 reads " 55.0".
        If FlightPlan(7).Distance < 10 Then
            lblDist8.Text = "  " & Format(FlightPlan(7).Distance, "#.0")
        ElseIf FlightPlan(7).Distance >= 10 And FlightPlan(7).Distance < 100 Then
            lblDist8.Text = " " & Format(FlightPlan(7).Distance, "#.0")
        Else
            lblDist8.Text = Format(FlightPlan(7).Distance, "#.0")
        End If


        ' Row 8's fuel uses FlightPlan(7).Fuel.
        txtFuel8.Text = fclsMain.RoundUp(FlightPlan(7).Fuel, 100)

' Row 9 uses FlightPlan(8) and waypoints(8) and needs at least nine waypoints.
Fill_WP9_Card:
        'exit if number of WPs is not at least nine
        If WpCount <= 8 Then GoTo Fill_WP10_Card

        'check for RTB
        If FlightPlan(7).Action = WPAction.RTB Then
            ' Time, speed, altitude and formation are blanked when FlightPlan(7) is RTB.
            lblTOS9.Text = "---"
            ' Row 9's action, heading, distance and fuel are still filled from FlightPlan(8) below
            ' this If.
            txtKias9.Text = "     ---"
            lblAlt9.Text = "---"
            txtFormation9.Text = "     ---"
        Else

            'Check for TOT or TOS
            If FlightPlan(8).Arrive <> FlightPlan(8).Depart Then
                'copy TOT value to string
                strTOT = L.GetTime(FlightPlan(8).Arrive)
                strTOS = L.GetTime(FlightPlan(8).Depart)
                ' An arrive text and a depart text of equal length leave a tail three characters
                ' shorter than the arrive text.
                strTOS = Mid(strTOS, 4, strTOT.Length)
                lblTOS9.Text = strTOT & "-" & strTOS
            Else
                lblTOS9.Text = "  " & L.GetTime(FlightPlan(8).Depart)
            End If

            ' RoundMach gets FlightPlan(8)'s speed and rounded altitude.
            MachOrMSL = RoundMach(FlightPlan(8).Speed, CInt(FlightPlan(8).Alt))
            txtKias9.Text = MachOrMSL & CInt(FlightPlan(8).Speed)

            'set cruise alt
            If FlightPlan(8).Action = WPAction.RTB Then
                ' When FlightPlan(8) is itself RTB, row 9 shows lblArrElv's text as its altitude.
                lblAlt9.Text = lblArrElv.Text
            Else
                lblAlt9.Text = FlightPlan(8).Alt
            End If

            'assign formation
            'assign LEG9 elements
            If blnSwingFlpn Then

                ' Row 9's course and distance are measured from waypoint 0 to waypoints(8).
                tgt.X = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(8).GridX
                tgt.Y = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(8).GridY
                'fill Course for all WPs
                FormattedHeading = CInt(Heading(src, tgt))

                strHdg = Format(FormattedHeading, "#000") & "º"
                Dim strgDist As String
                Dim FltDist As Single = CType(Distance(src, tgt) / P.NM_TO_FT, Single)
                ' A quotient of 0.49 rounds to 0, so row 9 would show the dash placeholder.
                FltDist = CType(Math.Round(FltDist, 0), Single)
                strgDist = Format(FltDist, "#0")

                If FltDist = 0 Then
                    txtFormation9.Text = "     ---"
                Else
                    txtFormation9.Text = strHdg & "/" & strgDist
                End If
            Else

                txtFormation9.Text = L.FormationString(FlightPlan(8).Formation)
            End If
        End If

        ' A FlightPlan(8) OrbitTo is labelled Holding or Timing from its own Arrive and Depart,
        ' never from its neighbours.
        If FlightPlan(8).Action = WPAction.OrbitTo And FlightPlan(8).Depart > FlightPlan(8).Arrive Then
            ActionText = "Holding"
        ElseIf FlightPlan(8).Action = WPAction.OrbitTo And FlightPlan(8).Depart <= FlightPlan(8).Arrive Then
            ActionText = "Timing"
        Else
            ActionText = L.ActionString(FlightPlan(8).Action)
        End If

        lblAction9.Text = ActionText

        ' FlightPlan(8).Heading goes through CInt and is then padded to three characters.
        FormattedHeading = CInt(FlightPlan(8).Heading)
        If FormattedHeading < 10 Then
            lblHdg9.Text = "00" & FormattedHeading
        ElseIf FormattedHeading < 100 And FormattedHeading > 9 Then
            lblHdg9.Text = "0" & FormattedHeading
        Else
            lblHdg9.Text = FormattedHeading
        End If

        ' A distance of 100 gets no space and reads "100.0".
        If FlightPlan(8).Distance < 10 Then
            lblDist9.Text = "  " & Format(FlightPlan(8).Distance, "#.0")
        ElseIf FlightPlan(8).Distance >= 10 And FlightPlan(8).Distance < 100 Then
            lblDist9.Text = " " & Format(FlightPlan(8).Distance, "#.0")
        Else
            lblDist9.Text = Format(FlightPlan(8).Distance, "#.0")
        End If


        ' Row 9's fuel uses FlightPlan(8).Fuel.
        txtFuel9.Text = fclsMain.RoundUp(FlightPlan(8).Fuel, 100)

' Row 10 is filled for ten or more waypoints from FlightPlan(9) and waypoints(9), with
' FlightPlan(8) checked for RTB.
Fill_WP10_Card:
        'exit if number of WPs is not at least ten
        If WpCount <= 9 Then GoTo Fill_WP11_Card

        'check for RTB
        If FlightPlan(8).Action = WPAction.RTB Then
            ' A preceding RTB at FlightPlan(8) blanks row 10's time, speed, altitude and
            ' formation.
            lblTOS10.Text = "---"
            txtKias10.Text = "     ---"
            lblAlt10.Text = "---"
            txtFormation10.Text = "     ---"
        Else

            'Check for TOT or TOS
            If FlightPlan(9).Arrive <> FlightPlan(9).Depart Then
                'copy TOT value to string
                strTOT = L.GetTime(FlightPlan(9).Arrive)
                strTOS = L.GetTime(FlightPlan(9).Depart)
                ' Mid drops the first three characters of the depart text and keeps up to
                ' strTOT.Length more.
                strTOS = Mid(strTOS, 4, strTOT.Length)
                lblTOS10.Text = strTOT & "-" & strTOS
            Else
                lblTOS10.Text = "  " & L.GetTime(FlightPlan(9).Depart)
            End If

            ' Row 10's speed prefix comes from RoundMach with FlightPlan(9)'s speed and rounded
            ' altitude.
            MachOrMSL = RoundMach(FlightPlan(9).Speed, CInt(FlightPlan(9).Alt))
            txtKias10.Text = MachOrMSL & CInt(FlightPlan(9).Speed)

            'set cruise alt
            If FlightPlan(9).Action = WPAction.RTB Then
                ' An RTB FlightPlan(9) shows the arrival elevation text on row 10.
                lblAlt10.Text = lblArrElv.Text
            Else
                lblAlt10.Text = FlightPlan(9).Alt
            End If

            'assign formation
            'assign LEG10 elements
            If blnSwingFlpn Then

                ' Row 10's swing leg goes from waypoint 0 to waypoints(9).
                tgt.X = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(9).GridX
                tgt.Y = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(9).GridY
                'fill Course for all WPs
                FormattedHeading = CInt(Heading(src, tgt))

                strHdg = Format(FormattedHeading, "#000") & "º"
                Dim strgDist As String
                Dim FltDist As Single = CType(Distance(src, tgt) / P.NM_TO_FT, Single)
                ' A quotient of 10.5 rounds to 10, the even neighbour, not 11.
                FltDist = CType(Math.Round(FltDist, 0), Single)
                strgDist = Format(FltDist, "#0")

                If FltDist = 0 Then
                    txtFormation10.Text = "     ---"
                Else
                    txtFormation10.Text = strHdg & "/" & strgDist
                End If
            Else

                txtFormation10.Text = L.FormationString(FlightPlan(9).Formation)
            End If
        End If

        ' Actions other than OrbitTo on FlightPlan(9) take their text from ActionString.
        If FlightPlan(9).Action = WPAction.OrbitTo And FlightPlan(9).Depart > FlightPlan(9).Arrive Then
            ActionText = "Holding"
        ElseIf FlightPlan(9).Action = WPAction.OrbitTo And FlightPlan(9).Depart <= FlightPlan(9).Arrive Then
            ActionText = "Timing"
        Else
            ActionText = L.ActionString(FlightPlan(9).Action)
        End If

        lblAction10.Text = ActionText
        FormattedHeading = CInt(FlightPlan(9).Heading)
        ' A heading of 60 takes one zero and reads "060".
        If FormattedHeading < 10 Then
            lblHdg10.Text = "00" & FormattedHeading
        ElseIf FormattedHeading < 100 And FormattedHeading > 9 Then
            lblHdg10.Text = "0" & FormattedHeading
        Else
            lblHdg10.Text = FormattedHeading
        End If

        ' A distance of 9.99 still takes the two-space branch, since the test uses the raw value
        ' before formatting.
        If FlightPlan(9).Distance < 10 Then
            lblDist10.Text = "  " & Format(FlightPlan(9).Distance, "#.0")
        ElseIf FlightPlan(9).Distance >= 10 And FlightPlan(9).Distance < 100 Then
            lblDist10.Text = " " & Format(FlightPlan(9).Distance, "#.0")
        Else
            lblDist10.Text = Format(FlightPlan(9).Distance, "#.0")
        End If


        ' Row 10's fuel uses FlightPlan(9).Fuel.
        txtFuel10.Text = fclsMain.RoundUp(FlightPlan(9).Fuel, 100)

' Row 11 needs eleven waypoints and uses FlightPlan(10) and waypoints(10), with FlightPlan(9)
' checked for RTB.
Fill_WP11_Card:
        'exit if number of WPs is not at least eleven
        If WpCount <= 10 Then GoTo Fill_WP12_Card

        'check for RTB
        If FlightPlan(9).Action = WPAction.RTB Then
            ' An RTB at FlightPlan(9) sets row 11's four dependent fields to dashes.
            lblTOS11.Text = "---"
            txtKias11.Text = "     ---"
            lblAlt11.Text = "---"
            txtFormation11.Text = "     ---"
        Else

            'Check for TOT or TOS
            If FlightPlan(10).Arrive <> FlightPlan(10).Depart Then
                'copy TOT value to string
                strTOT = L.GetTime(FlightPlan(10).Arrive)
                strTOS = L.GetTime(FlightPlan(10).Depart)
                ' For a range on row 11, the depart text's first three characters are dropped
                ' before it is joined after the dash.
                strTOS = Mid(strTOS, 4, strTOT.Length)
                lblTOS11.Text = strTOT & "-" & strTOS
            Else
                lblTOS11.Text = "  " & L.GetTime(FlightPlan(10).Depart)
            End If

            ' RoundMach is given FlightPlan(10)'s speed and its altitude rounded by CInt.
            MachOrMSL = RoundMach(FlightPlan(10).Speed, CInt(FlightPlan(10).Alt))
            txtKias11.Text = MachOrMSL & CInt(FlightPlan(10).Speed)

            'set cruise alt
            If FlightPlan(10).Action = WPAction.RTB Then
                ' FlightPlan(10) as RTB puts the arrival elevation in lblAlt11.
                lblAlt11.Text = lblArrElv.Text
            Else
                lblAlt11.Text = FlightPlan(10).Alt
            End If

            'assign formation
            'assign LEG11 elements
            If blnSwingFlpn Then

                ' Row 11 measures from waypoint 0 to waypoints(10).
                tgt.X = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(10).GridX
                tgt.Y = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(10).GridY
                'fill Course for all WPs
                FormattedHeading = CInt(Heading(src, tgt))

                strHdg = Format(FormattedHeading, "#000") & "º"
                Dim strgDist As String
                Dim FltDist As Single = CType(Distance(src, tgt) / P.NM_TO_FT, Single)
                ' A quotient of 88.5 rounds to 88, which is even.
                FltDist = CType(Math.Round(FltDist, 0), Single)
                strgDist = Format(FltDist, "#0")

                If FltDist = 0 Then
                    txtFormation11.Text = "     ---"
                Else
                    txtFormation11.Text = strHdg & "/" & strgDist
                End If
            Else

                txtFormation11.Text = L.FormationString(FlightPlan(10).Formation)
            End If
        End If

        ' FlightPlan(10) reads "Holding" only when it is an OrbitTo with Depart after Arrive.
        If FlightPlan(10).Action = WPAction.OrbitTo And FlightPlan(10).Depart > FlightPlan(10).Arrive Then
            ActionText = "Holding"
        ElseIf FlightPlan(10).Action = WPAction.OrbitTo And FlightPlan(10).Depart <= FlightPlan(10).Arrive Then
            ActionText = "Timing"
        Else
            ActionText = L.ActionString(FlightPlan(10).Action)
        End If

        lblAction11.Text = ActionText
        FormattedHeading = CInt(FlightPlan(10).Heading)
        ' A heading of 7.4 rounds to 7 and reads "007".
        If FormattedHeading < 10 Then
            lblHdg11.Text = "00" & FormattedHeading
        ElseIf FormattedHeading < 100 And FormattedHeading > 9 Then
            lblHdg11.Text = "0" & FormattedHeading
        Else
            lblHdg11.Text = FormattedHeading
        End If

        ' A distance of 30.25 takes one leading space.
        If FlightPlan(10).Distance < 10 Then
            lblDist11.Text = "  " & Format(FlightPlan(10).Distance, "#.0")
        ElseIf FlightPlan(10).Distance >= 10 And FlightPlan(10).Distance < 100 Then
            lblDist11.Text = " " & Format(FlightPlan(10).Distance, "#.0")
        Else
            lblDist11.Text = Format(FlightPlan(10).Distance, "#.0")
        End If


        ' Row 11's fuel uses FlightPlan(10).Fuel.
        txtFuel11.Text = fclsMain.RoundUp(FlightPlan(10).Fuel, 100)

' Row 12 reads FlightPlan(11) and waypoints(11), needs twelve waypoints, and checks FlightPlan(10)
' for RTB.
Fill_WP12_Card:
        'exit if number of WPs is not at least twelve
        If WpCount <= 11 Then GoTo Fill_WP13_Card

        'check for RTB
        If FlightPlan(10).Action = WPAction.RTB Then
            ' The placeholders here are set in a different order from the other rows, but the same
            ' four fields are blanked.
            lblTOS12.Text = "---"
            lblAlt12.Text = "---"
            txtKias12.Text = "     ---"
            txtFormation12.Text = "     ---"
        Else

            'Check for TOT or TOS
            If FlightPlan(11).Arrive <> FlightPlan(11).Depart Then
                'copy TOT value to string
                strTOT = L.GetTime(FlightPlan(11).Arrive)
                strTOS = L.GetTime(FlightPlan(11).Depart)
                ' The depart text for row 12 loses its first three characters before it is
                ' appended.
                strTOS = Mid(strTOS, 4, strTOT.Length)
                lblTOS12.Text = strTOT & "-" & strTOS
            Else
                lblTOS12.Text = "  " & L.GetTime(FlightPlan(11).Depart)
            End If

            ' FlightPlan(11)'s speed and rounded altitude go to RoundMach.
            MachOrMSL = RoundMach(FlightPlan(11).Speed, CInt(FlightPlan(11).Alt))
            txtKias12.Text = MachOrMSL & CInt(FlightPlan(11).Speed)

            'set cruise alt
            If FlightPlan(11).Action = WPAction.RTB Then
                ' An RTB FlightPlan(11) shows lblArrElv's text.
                lblAlt12.Text = lblArrElv.Text
            Else
                lblAlt12.Text = FlightPlan(11).Alt
            End If

            'assign formation
            'assign LEG12 elements
            If blnSwingFlpn Then

                ' Row 12's swing pair runs from waypoint 0 to waypoints(11).
                tgt.X = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(11).GridX
                tgt.Y = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(11).GridY
                'fill Course for all WPs
                FormattedHeading = CInt(Heading(src, tgt))

                strHdg = Format(FormattedHeading, "#000") & "º"
                Dim strgDist As String
                Dim FltDist As Single = CType(Distance(src, tgt) / P.NM_TO_FT, Single)
                ' A quotient of 199.5 rounds to 200, which is even.
                FltDist = CType(Math.Round(FltDist, 0), Single)
                strgDist = Format(FltDist, "#0")

                If FltDist = 0 Then
                    txtFormation12.Text = "     ---"
                Else
                    txtFormation12.Text = strHdg & "/" & strgDist
                End If
            Else

                txtFormation12.Text = L.FormationString(FlightPlan(11).Formation)
            End If
        End If

        ' An OrbitTo on FlightPlan(11) that departs no later than it arrives reads "Timing".
        If FlightPlan(11).Action = WPAction.OrbitTo And FlightPlan(11).Depart > FlightPlan(11).Arrive Then
            ActionText = "Holding"
        ElseIf FlightPlan(11).Action = WPAction.OrbitTo And FlightPlan(11).Depart <= FlightPlan(11).Arrive Then
            ActionText = "Timing"
        Else
            ActionText = L.ActionString(FlightPlan(11).Action)
        End If

        lblAction12.Text = ActionText
        FormattedHeading = CInt(FlightPlan(11).Heading)
        ' A heading of 100 is shown as "100" without padding.
        If FormattedHeading < 10 Then
            lblHdg12.Text = "00" & FormattedHeading
        ElseIf FormattedHeading < 100 And FormattedHeading > 9 Then
            lblHdg12.Text = "0" & FormattedHeading
        Else
            lblHdg12.Text = FormattedHeading
        End If

        ' A distance of 5 reads "  5.0".
        If FlightPlan(11).Distance < 10 Then
            lblDist12.Text = "  " & Format(FlightPlan(11).Distance, "#.0")
        ElseIf FlightPlan(11).Distance >= 10 And FlightPlan(11).Distance < 100 Then
            lblDist12.Text = " " & Format(FlightPlan(11).Distance, "#.0")
        Else
            lblDist12.Text = Format(FlightPlan(11).Distance, "#.0")
        End If


        ' Row 12's fuel uses FlightPlan(11).Fuel.
        txtFuel12.Text = fclsMain.RoundUp(FlightPlan(11).Fuel, 100)

' Row 13 is filled from FlightPlan(12) and waypoints(12) when there are at least thirteen
' waypoints, with FlightPlan(11) checked for RTB.
Fill_WP13_Card:
        'exit if number of WPs is not at least thirteen
        If WpCount <= 12 Then GoTo Fill_WP14_Card

        'check for RTB
        If FlightPlan(11).Action = WPAction.RTB Then
            ' When FlightPlan(11) is RTB, row 13 shows dashes for time, speed, altitude and
            ' formation.
            lblTOS13.Text = "---"
            txtKias13.Text = "     ---"
            lblAlt13.Text = "---"
            txtFormation13.Text = "     ---"
        Else

            'Check for TOT or TOS
            If FlightPlan(12).Arrive <> FlightPlan(12).Depart Then
                'copy TOT value to string
                strTOT = L.GetTime(FlightPlan(12).Arrive)
                strTOS = L.GetTime(FlightPlan(12).Depart)
                ' As on every range row, the depart tail starts at its fourth character.
                strTOS = Mid(strTOS, 4, strTOT.Length)
                lblTOS13.Text = strTOT & "-" & strTOS
            Else
                lblTOS13.Text = "  " & L.GetTime(FlightPlan(12).Depart)
            End If

            ' FlightPlan(12)'s speed and CInt-rounded altitude go to RoundMach.
            MachOrMSL = RoundMach(FlightPlan(12).Speed, CInt(FlightPlan(12).Alt))
            txtKias13.Text = MachOrMSL & CInt(FlightPlan(12).Speed)

            'set cruise alt
            If FlightPlan(12).Action = WPAction.RTB Then
                ' An RTB FlightPlan(12) shows the arrival elevation.
                lblAlt13.Text = lblArrElv.Text
            Else
                lblAlt13.Text = FlightPlan(12).Alt
            End If

            'assign formation
            'assign LEG13 elements
            If blnSwingFlpn Then

                ' Row 13's course and distance run from waypoint 0 to waypoints(12).
                tgt.X = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(12).GridX
                tgt.Y = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(12).GridY
                'fill Course for all WPs
                FormattedHeading = CInt(Heading(src, tgt))

                strHdg = Format(FormattedHeading, "#000") & "º"
                Dim strgDist As String
                Dim FltDist As Single = CType(Distance(src, tgt) / P.NM_TO_FT, Single)
                ' A quotient of 1.5 rounds to 2.
                FltDist = CType(Math.Round(FltDist, 0), Single)
                strgDist = Format(FltDist, "#0")

                If FltDist = 0 Then
                    txtFormation13.Text = "     ---"
                Else
                    txtFormation13.Text = strHdg & "/" & strgDist
                End If
            Else

                txtFormation13.Text = L.FormationString(FlightPlan(12).Formation)
            End If
        End If

        ' Holding and Timing on row 13 depend only on FlightPlan(12)'s own times.
        If FlightPlan(12).Action = WPAction.OrbitTo And FlightPlan(12).Depart > FlightPlan(12).Arrive Then
            ActionText = "Holding"
        ElseIf FlightPlan(12).Action = WPAction.OrbitTo And FlightPlan(12).Depart <= FlightPlan(12).Arrive Then
            ActionText = "Timing"
        Else
            ActionText = L.ActionString(FlightPlan(12).Action)
        End If

        lblAction13.Text = ActionText
        FormattedHeading = CInt(FlightPlan(12).Heading)
        ' A heading of 45.5 rounds to 46 under CInt and reads "046".
        If FormattedHeading < 10 Then
            lblHdg13.Text = "00" & FormattedHeading
        ElseIf FormattedHeading < 100 And FormattedHeading > 9 Then
            lblHdg13.Text = "0" & FormattedHeading
        Else
            lblHdg13.Text = FormattedHeading
        End If

        ' A distance of 12.3 reads " 12.3".
        If FlightPlan(12).Distance < 10 Then
            lblDist13.Text = "  " & Format(FlightPlan(12).Distance, "#.0")
        ElseIf FlightPlan(12).Distance >= 10 And FlightPlan(12).Distance < 100 Then
            lblDist13.Text = " " & Format(FlightPlan(12).Distance, "#.0")
        Else
            lblDist13.Text = Format(FlightPlan(12).Distance, "#.0")
        End If


        ' Row 13's fuel uses FlightPlan(12).Fuel.
        txtFuel13.Text = fclsMain.RoundUp(FlightPlan(12).Fuel, 100)

' Row 14 needs fourteen waypoints and reads FlightPlan(13) and waypoints(13), checking
' FlightPlan(12) for RTB.
Fill_WP14_Card:
        'exit if number of WPs is not at least fourteen
        If WpCount <= 13 Then GoTo Fill_WP15_Card

        'check for RTB
        If FlightPlan(12).Action = WPAction.RTB Then
            ' An RTB at FlightPlan(12) blanks the four dependent fields of row 14.
            lblTOS14.Text = "---"
            txtKias14.Text = "     ---"
            lblAlt14.Text = "---"
            txtFormation14.Text = "     ---"
        Else

            'Check for TOT or TOS
            If FlightPlan(13).Arrive <> FlightPlan(13).Depart Then
                'copy TOT value to string
                strTOT = L.GetTime(FlightPlan(13).Arrive)
                strTOS = L.GetTime(FlightPlan(13).Depart)
                ' The tail of row 14's depart text is capped at the length of its arrive text.
                strTOS = Mid(strTOS, 4, strTOT.Length)
                lblTOS14.Text = strTOT & "-" & strTOS
            Else
                lblTOS14.Text = "  " & L.GetTime(FlightPlan(13).Depart)
            End If

            ' RoundMach uses FlightPlan(13)'s speed and rounded altitude.
            MachOrMSL = RoundMach(FlightPlan(13).Speed, CInt(FlightPlan(13).Alt))
            txtKias14.Text = MachOrMSL & CInt(FlightPlan(13).Speed)

            'set cruise alt
            If FlightPlan(13).Action = WPAction.RTB Then
                ' An RTB FlightPlan(13) shows lblArrElv's text on row 14.
                lblAlt14.Text = lblArrElv.Text
            Else
                lblAlt14.Text = FlightPlan(13).Alt
            End If

            'assign formation
            'assign LEG14 elements
            If blnSwingFlpn Then

                ' Row 14 measures from waypoint 0 to waypoints(13).
                tgt.X = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(13).GridX
                tgt.Y = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(13).GridY
                'fill Course for all WPs
                FormattedHeading = CInt(Heading(src, tgt))

                strHdg = Format(FormattedHeading, "#000") & "º"
                Dim strgDist As String
                Dim FltDist As Single = CType(Distance(src, tgt) / P.NM_TO_FT, Single)
                ' A quotient of 20.6 rounds to 21.
                FltDist = CType(Math.Round(FltDist, 0), Single)
                strgDist = Format(FltDist, "#0")

                If FltDist = 0 Then
                    txtFormation14.Text = "     ---"
                Else
                    txtFormation14.Text = strHdg & "/" & strgDist
                End If
            Else

                txtFormation14.Text = L.FormationString(FlightPlan(13).Formation)
            End If
        End If

        ' An OrbitTo on FlightPlan(13) that departs after it arrives reads "Holding".
        If FlightPlan(13).Action = WPAction.OrbitTo And FlightPlan(13).Depart > FlightPlan(13).Arrive Then
            ActionText = "Holding"
        ElseIf FlightPlan(13).Action = WPAction.OrbitTo And FlightPlan(13).Depart <= FlightPlan(13).Arrive Then
            ActionText = "Timing"
        Else
            ActionText = L.ActionString(FlightPlan(13).Action)
        End If

        lblAction14.Text = ActionText
        FormattedHeading = CInt(FlightPlan(13).Heading)
        ' A heading of 2 reads "002".
        If FormattedHeading < 10 Then
            lblHdg14.Text = "00" & FormattedHeading
        ElseIf FormattedHeading < 100 And FormattedHeading > 9 Then
            lblHdg14.Text = "0" & FormattedHeading
        Else
            lblHdg14.Text = FormattedHeading
        End If

        ' A distance of 150.5 has no padding.
        If FlightPlan(13).Distance < 10 Then
            lblDist14.Text = "  " & Format(FlightPlan(13).Distance, "#.0")
        ElseIf FlightPlan(13).Distance >= 10 And FlightPlan(13).Distance < 100 Then
            lblDist14.Text = " " & Format(FlightPlan(13).Distance, "#.0")
        Else
            lblDist14.Text = Format(FlightPlan(13).Distance, "#.0")
        End If


        ' Row 14's fuel uses FlightPlan(13).Fuel.
        txtFuel14.Text = fclsMain.RoundUp(FlightPlan(13).Fuel, 100)

' Row 15 uses FlightPlan(14) and waypoints(14), with FlightPlan(13) checked for RTB, and needs
' fifteen waypoints.
Fill_WP15_Card:
        'exit if number of WPs is not at least fifteen
        If WpCount <= 14 Then GoTo Fill_WP16_Card

        'check for RTB
        If FlightPlan(13).Action = WPAction.RTB Then
            ' When FlightPlan(13) is RTB, row 15 shows dashes for time, speed, altitude and
            ' formation.
            lblTOS15.Text = "---"
            txtKias15.Text = "     ---"
            lblAlt15.Text = "---"
            txtFormation15.Text = "     ---"
        Else

            'Check for TOT or TOS
            If FlightPlan(14).Arrive <> FlightPlan(14).Depart Then
                'copy TOT value to string
                strTOT = L.GetTime(FlightPlan(14).Arrive)
                strTOS = L.GetTime(FlightPlan(14).Depart)
                ' Mid trims the depart text of row 15 from its fourth character.
                strTOS = Mid(strTOS, 4, strTOT.Length)
                lblTOS15.Text = strTOT & "-" & strTOS
            Else
                lblTOS15.Text = "  " & L.GetTime(FlightPlan(14).Depart)
            End If

            ' FlightPlan(14)'s speed and rounded altitude go to RoundMach.
            MachOrMSL = RoundMach(FlightPlan(14).Speed, CInt(FlightPlan(14).Alt))
            txtKias15.Text = MachOrMSL & CInt(FlightPlan(14).Speed)

            'set cruise alt
            If FlightPlan(14).Action = WPAction.RTB Then
                ' An RTB FlightPlan(14) shows the arrival elevation.
                lblAlt15.Text = lblArrElv.Text
            Else
                lblAlt15.Text = FlightPlan(14).Alt
            End If

            'assign formation
            'assign LEG15 elements
            If blnSwingFlpn Then

                ' Row 15's swing leg runs from waypoint 0 to waypoints(14).
                tgt.X = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(14).GridX
                tgt.Y = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(14).GridY
                'fill Course for all WPs
                FormattedHeading = CInt(Heading(src, tgt))

                strHdg = Format(FormattedHeading, "#000") & "º"
                Dim strgDist As String
                Dim FltDist As Single = CType(Distance(src, tgt) / P.NM_TO_FT, Single)
                ' A quotient of 3.5 rounds to 4.
                FltDist = CType(Math.Round(FltDist, 0), Single)
                strgDist = Format(FltDist, "#0")

                If FltDist = 0 Then
                    txtFormation15.Text = "     ---"
                Else
                    txtFormation15.Text = strHdg & "/" & strgDist
                End If
            Else

                txtFormation15.Text = L.FormationString(FlightPlan(14).Formation)
            End If
        End If

        ' A FlightPlan(14) OrbitTo whose times are equal reads "Timing".
        If FlightPlan(14).Action = WPAction.OrbitTo And FlightPlan(14).Depart > FlightPlan(14).Arrive Then
            ActionText = "Holding"
        ElseIf FlightPlan(14).Action = WPAction.OrbitTo And FlightPlan(14).Depart <= FlightPlan(14).Arrive Then
            ActionText = "Timing"
        Else
            ActionText = L.ActionString(FlightPlan(14).Action)
        End If

        lblAction15.Text = ActionText
        FormattedHeading = CInt(FlightPlan(14).Heading)
        ' A heading of 10 takes the single-zero branch and reads "010".
        If FormattedHeading < 10 Then
            lblHdg15.Text = "00" & FormattedHeading
        ElseIf FormattedHeading < 100 And FormattedHeading > 9 Then
            lblHdg15.Text = "0" & FormattedHeading
        Else
            lblHdg15.Text = FormattedHeading
        End If

        ' A distance of 8.25 takes two leading spaces.
        If FlightPlan(14).Distance < 10 Then
            lblDist15.Text = "  " & Format(FlightPlan(14).Distance, "#.0")
        ElseIf FlightPlan(14).Distance >= 10 And FlightPlan(14).Distance < 100 Then
            lblDist15.Text = " " & Format(FlightPlan(14).Distance, "#.0")
        Else
            lblDist15.Text = Format(FlightPlan(14).Distance, "#.0")
        End If


        ' Row 15's fuel uses FlightPlan(14).Fuel.
        txtFuel15.Text = fclsMain.RoundUp(FlightPlan(14).Fuel, 100)

' Row 16 reads FlightPlan(15) and waypoints(15), needs sixteen waypoints, and checks
' FlightPlan(14) for RTB.
Fill_WP16_Card:
        'exit if number of WPs is not at least sixteen
        If WpCount <= 15 Then GoTo Fill_WP17_Card

        'check for RTB
        If FlightPlan(14).Action = WPAction.RTB Then
            ' An RTB at FlightPlan(14) blanks row 16's time, speed, altitude and formation.
            lblTOS16.Text = "---"
            txtKias16.Text = "     ---"
            lblAlt16.Text = "---"
            txtFormation16.Text = "     ---"
        Else

            'Check for TOT or TOS
            If FlightPlan(15).Arrive <> FlightPlan(15).Depart Then
                'copy TOT value to string
                strTOT = L.GetTime(FlightPlan(15).Arrive)
                strTOS = L.GetTime(FlightPlan(15).Depart)
                ' The depart text for row 16 keeps at most strTOT.Length characters from its
                ' fourth character on.
                strTOS = Mid(strTOS, 4, strTOT.Length)
                lblTOS16.Text = strTOT & "-" & strTOS
            Else
                lblTOS16.Text = "  " & L.GetTime(FlightPlan(15).Depart)
            End If

            ' RoundMach is given FlightPlan(15)'s speed and rounded altitude.
            MachOrMSL = RoundMach(FlightPlan(15).Speed, CInt(FlightPlan(15).Alt))
            txtKias16.Text = MachOrMSL & CInt(FlightPlan(15).Speed)

            'set cruise alt
            If FlightPlan(15).Action = WPAction.RTB Then
                ' An RTB FlightPlan(15) shows lblArrElv's text.
                lblAlt16.Text = lblArrElv.Text
            Else
                lblAlt16.Text = FlightPlan(15).Alt
            End If

            'assign formation
            'assign LEG16 elements
            If blnSwingFlpn Then

                ' Row 16 measures from waypoint 0 to waypoints(15).
                tgt.X = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(15).GridX
                tgt.Y = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(15).GridY
                'fill Course for all WPs
                FormattedHeading = CInt(Heading(src, tgt))

                strHdg = Format(FormattedHeading, "#000") & "º"
                Dim strgDist As String
                Dim FltDist As Single = CType(Distance(src, tgt) / P.NM_TO_FT, Single)
                ' A quotient of 64.5 rounds to 64.
                FltDist = CType(Math.Round(FltDist, 0), Single)
                strgDist = Format(FltDist, "#0")

                If FltDist = 0 Then
                    txtFormation16.Text = "     ---"
                Else
                    txtFormation16.Text = strHdg & "/" & strgDist
                End If
            Else

                txtFormation16.Text = L.FormationString(FlightPlan(15).Formation)
            End If
        End If

        ' FlightPlan(15) gets Holding only as an OrbitTo with a later Depart.
        If FlightPlan(15).Action = WPAction.OrbitTo And FlightPlan(15).Depart > FlightPlan(15).Arrive Then
            ActionText = "Holding"
        ElseIf FlightPlan(15).Action = WPAction.OrbitTo And FlightPlan(15).Depart <= FlightPlan(15).Arrive Then
            ActionText = "Timing"
        Else
            ActionText = L.ActionString(FlightPlan(15).Action)
        End If

        lblAction16.Text = ActionText
        FormattedHeading = CInt(FlightPlan(15).Heading)
        ' A heading of 99 reads "099".
        If FormattedHeading < 10 Then
            lblHdg16.Text = "00" & FormattedHeading
        ElseIf FormattedHeading < 100 And FormattedHeading > 9 Then
            lblHdg16.Text = "0" & FormattedHeading
        Else
            lblHdg16.Text = FormattedHeading
        End If

        ' A distance of 64.0 reads " 64.0".
        If FlightPlan(15).Distance < 10 Then
            lblDist16.Text = "  " & Format(FlightPlan(15).Distance, "#.0")
        ElseIf FlightPlan(15).Distance >= 10 And FlightPlan(15).Distance < 100 Then
            lblDist16.Text = " " & Format(FlightPlan(15).Distance, "#.0")
        Else
            lblDist16.Text = Format(FlightPlan(15).Distance, "#.0")
        End If


        ' Row 16's fuel uses FlightPlan(15).Fuel.
        txtFuel16.Text = fclsMain.RoundUp(FlightPlan(15).Fuel, 100)

' Row 17 requires seventeen waypoints and reads FlightPlan(16) and waypoints(16), with
' FlightPlan(15) checked for RTB.
Fill_WP17_Card:
        'exit if number of WPs is not at least seventeen
        If WpCount <= 16 Then GoTo Fill_WP18_Card

        'check for RTB
        If FlightPlan(15).Action = WPAction.RTB Then
            ' An RTB FlightPlan(15) puts dashes in four fields of row 17.
            lblTOS17.Text = "---"
            txtKias17.Text = "     ---"
            lblAlt17.Text = "---"
            txtFormation17.Text = "     ---"
        Else

            'Check for TOT or TOS
            If FlightPlan(16).Arrive <> FlightPlan(16).Depart Then
                'copy TOT value to string
                strTOT = L.GetTime(FlightPlan(16).Arrive)
                strTOS = L.GetTime(FlightPlan(16).Depart)
                ' Row 17's range shows the arrive text in full, and the depart text from its
                ' fourth character.
                strTOS = Mid(strTOS, 4, strTOT.Length)
                lblTOS17.Text = strTOT & "-" & strTOS
            Else
                lblTOS17.Text = "  " & L.GetTime(FlightPlan(16).Depart)
            End If

            ' FlightPlan(16)'s speed and rounded altitude go to RoundMach.
            MachOrMSL = RoundMach(FlightPlan(16).Speed, CInt(FlightPlan(16).Alt))
            txtKias17.Text = MachOrMSL & CInt(FlightPlan(16).Speed)

            'set cruise alt
            If FlightPlan(16).Action = WPAction.RTB Then
                ' An RTB FlightPlan(16) shows the arrival elevation.
                lblAlt17.Text = lblArrElv.Text
            Else
                lblAlt17.Text = FlightPlan(16).Alt
            End If

            'assign formation
            'assign LEG17 elements
            If blnSwingFlpn Then

                ' Row 17's swing pair runs from waypoint 0 to waypoints(16).
                tgt.X = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(16).GridX
                tgt.Y = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(16).GridY
                'fill Course for all WPs
                FormattedHeading = CInt(Heading(src, tgt))

                strHdg = Format(FormattedHeading, "#000") & "º"
                Dim strgDist As String
                Dim FltDist As Single = CType(Distance(src, tgt) / P.NM_TO_FT, Single)
                ' A quotient of 72.4 rounds to 72.
                FltDist = CType(Math.Round(FltDist, 0), Single)
                strgDist = Format(FltDist, "#0")

                If FltDist = 0 Then
                    txtFormation17.Text = "     ---"
                Else
                    txtFormation17.Text = strHdg & "/" & strgDist
                End If
            Else

                txtFormation17.Text = L.FormationString(FlightPlan(16).Formation)
            End If
        End If

        ' A FlightPlan(16) OrbitTo with Depart before Arrive reads "Timing".
        If FlightPlan(16).Action = WPAction.OrbitTo And FlightPlan(16).Depart > FlightPlan(16).Arrive Then
            ActionText = "Holding"
        ElseIf FlightPlan(16).Action = WPAction.OrbitTo And FlightPlan(16).Depart <= FlightPlan(16).Arrive Then
            ActionText = "Timing"
        Else
            ActionText = L.ActionString(FlightPlan(16).Action)
        End If

        lblAction17.Text = ActionText
        FormattedHeading = CInt(FlightPlan(16).Heading)
        ' A heading of 1 reads "001".
        If FormattedHeading < 10 Then
            lblHdg17.Text = "00" & FormattedHeading
        ElseIf FormattedHeading < 100 And FormattedHeading > 9 Then
            lblHdg17.Text = "0" & FormattedHeading
        Else
            lblHdg17.Text = FormattedHeading
        End If

        ' A distance of 47.5 takes one leading space.
        If FlightPlan(16).Distance < 10 Then
            lblDist17.Text = "  " & Format(FlightPlan(16).Distance, "#.0")
        ElseIf FlightPlan(16).Distance >= 10 And FlightPlan(16).Distance < 100 Then
            lblDist17.Text = " " & Format(FlightPlan(16).Distance, "#.0")
        Else
            lblDist17.Text = Format(FlightPlan(16).Distance, "#.0")
        End If


        ' Row 17's fuel uses FlightPlan(16).Fuel.
        txtFuel17.Text = fclsMain.RoundUp(FlightPlan(16).Fuel, 100)

' Row 18 uses FlightPlan(17) and waypoints(17), checks FlightPlan(16) for RTB, and needs eighteen
' waypoints.
Fill_WP18_Card:
        'exit if number of WPs is not at least eighteen
        If WpCount <= 17 Then GoTo Fill_WP19_Card

        'check for RTB
        If FlightPlan(16).Action = WPAction.RTB Then
            ' When FlightPlan(16) is RTB, row 18's time, speed, altitude and formation show
            ' dashes.
            lblTOS18.Text = "---"
            txtKias18.Text = "     ---"
            lblAlt18.Text = "---"
            txtFormation18.Text = "     ---"
        Else

            'Check for TOT or TOS
            If FlightPlan(17).Arrive <> FlightPlan(17).Depart Then
                'copy TOT value to string
                strTOT = L.GetTime(FlightPlan(17).Arrive)
                strTOS = L.GetTime(FlightPlan(17).Depart)
                ' The depart tail on row 18 starts at its fourth character.
                strTOS = Mid(strTOS, 4, strTOT.Length)
                lblTOS18.Text = strTOT & "-" & strTOS
            Else
                lblTOS18.Text = "  " & L.GetTime(FlightPlan(17).Depart)
            End If

            ' RoundMach takes FlightPlan(17)'s speed and rounded altitude.
            MachOrMSL = RoundMach(FlightPlan(17).Speed, CInt(FlightPlan(17).Alt))
            txtKias18.Text = MachOrMSL & CInt(FlightPlan(17).Speed)

            'set cruise alt
            If FlightPlan(17).Action = WPAction.RTB Then
                ' An RTB FlightPlan(17) shows lblArrElv's text.
                lblAlt18.Text = lblArrElv.Text
            Else
                lblAlt18.Text = FlightPlan(17).Alt
            End If

            'assign formation
            'assign LEG18 elements
            If blnSwingFlpn Then

                ' Row 18 measures from waypoint 0 to waypoints(17).
                tgt.X = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(17).GridX
                tgt.Y = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(17).GridY
                'fill Course for all WPs
                FormattedHeading = CInt(Heading(src, tgt))

                strHdg = Format(FormattedHeading, "#000") & "º"
                Dim strgDist As String
                Dim FltDist As Single = CType(Distance(src, tgt) / P.NM_TO_FT, Single)
                ' A quotient of 17.5 rounds to 18.
                FltDist = CType(Math.Round(FltDist, 0), Single)
                strgDist = Format(FltDist, "#0")

                If FltDist = 0 Then
                    txtFormation18.Text = "     ---"
                Else
                    txtFormation18.Text = strHdg & "/" & strgDist
                End If
            Else

                txtFormation18.Text = L.FormationString(FlightPlan(17).Formation)
            End If
        End If

        ' FlightPlan(17) reads "Holding" as an OrbitTo with a later Depart.
        If FlightPlan(17).Action = WPAction.OrbitTo And FlightPlan(17).Depart > FlightPlan(17).Arrive Then
            ActionText = "Holding"
        ElseIf FlightPlan(17).Action = WPAction.OrbitTo And FlightPlan(17).Depart <= FlightPlan(17).Arrive Then
            ActionText = "Timing"
        Else
            ActionText = L.ActionString(FlightPlan(17).Action)
        End If

        lblAction18.Text = ActionText
        FormattedHeading = CInt(FlightPlan(17).Heading)
        ' A heading of 33 reads "033".
        If FormattedHeading < 10 Then
            lblHdg18.Text = "00" & FormattedHeading
        ElseIf FormattedHeading < 100 And FormattedHeading > 9 Then
            lblHdg18.Text = "0" & FormattedHeading
        Else
            lblHdg18.Text = FormattedHeading
        End If

        ' A distance of 2.0 reads "  2.0".
        If FlightPlan(17).Distance < 10 Then
            lblDist18.Text = "  " & Format(FlightPlan(17).Distance, "#.0")
        ElseIf FlightPlan(17).Distance >= 10 And FlightPlan(17).Distance < 100 Then
            lblDist18.Text = " " & Format(FlightPlan(17).Distance, "#.0")
        Else
            lblDist18.Text = Format(FlightPlan(17).Distance, "#.0")
        End If


        ' Row 18's fuel uses FlightPlan(17).Fuel.
        txtFuel18.Text = fclsMain.RoundUp(FlightPlan(17).Fuel, 100)

' Row 19 needs nineteen waypoints and reads FlightPlan(18) and waypoints(18), with FlightPlan(17)
' checked for RTB.
Fill_WP19_Card:
        'exit if number of WPs is not at least nineteen
        If WpCount <= 18 Then GoTo Fill_WP20_Card

        'check for RTB
        If FlightPlan(17).Action = WPAction.RTB Then
            ' An RTB FlightPlan(17) blanks row 19's four dependent fields.
            lblTOS19.Text = "---"
            txtKias19.Text = "     ---"
            lblAlt19.Text = "---"
            txtFormation19.Text = "     ---"
        Else

            'Check for TOT or TOS
            If FlightPlan(18).Arrive <> FlightPlan(18).Depart Then
                'copy TOT value to string
                strTOT = L.GetTime(FlightPlan(18).Arrive)
                strTOS = L.GetTime(FlightPlan(18).Depart)
                ' Row 19's depart tail drops the first three characters.
                strTOS = Mid(strTOS, 4, strTOT.Length)
                lblTOS19.Text = strTOT & "-" & strTOS
            Else
                lblTOS19.Text = "  " & L.GetTime(FlightPlan(18).Depart)
            End If

            ' FlightPlan(18)'s speed and rounded altitude go to RoundMach.
            MachOrMSL = RoundMach(FlightPlan(18).Speed, CInt(FlightPlan(18).Alt))
            txtKias19.Text = MachOrMSL & CInt(FlightPlan(18).Speed)

            'set cruise alt
            If FlightPlan(18).Action = WPAction.RTB Then
                ' An RTB FlightPlan(18) shows the arrival elevation.
                lblAlt19.Text = lblArrElv.Text
            Else
                lblAlt19.Text = FlightPlan(18).Alt
            End If

            'assign formation
            'assign LEG19 elements
            If blnSwingFlpn Then

                ' Row 19's swing leg runs from waypoint 0 to waypoints(18).
                tgt.X = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(18).GridX
                tgt.Y = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(18).GridY
                'fill Course for all WPs
                FormattedHeading = CInt(Heading(src, tgt))

                strHdg = Format(FormattedHeading, "#000") & "º"
                Dim strgDist As String
                Dim FltDist As Single = CType(Distance(src, tgt) / P.NM_TO_FT, Single)
                ' A quotient of 5.5 rounds to 6.
                FltDist = CType(Math.Round(FltDist, 0), Single)
                strgDist = Format(FltDist, "#0")

                If FltDist = 0 Then
                    txtFormation19.Text = "     ---"
                Else
                    txtFormation19.Text = strHdg & "/" & strgDist
                End If
            Else

                txtFormation19.Text = L.FormationString(FlightPlan(18).Formation)
            End If
        End If

        ' A FlightPlan(18) OrbitTo with equal times reads "Timing".
        If FlightPlan(18).Action = WPAction.OrbitTo And FlightPlan(18).Depart > FlightPlan(18).Arrive Then
            ActionText = "Holding"
        ElseIf FlightPlan(18).Action = WPAction.OrbitTo And FlightPlan(18).Depart <= FlightPlan(18).Arrive Then
            ActionText = "Timing"
        Else
            ActionText = L.ActionString(FlightPlan(18).Action)
        End If

        lblAction19.Text = ActionText
        FormattedHeading = CInt(FlightPlan(18).Heading)
        ' A heading of 180 reads "180".
        If FormattedHeading < 10 Then
            lblHdg19.Text = "00" & FormattedHeading
        ElseIf FormattedHeading < 100 And FormattedHeading > 9 Then
            lblHdg19.Text = "0" & FormattedHeading
        Else
            lblHdg19.Text = FormattedHeading
        End If

        ' A distance of 101 reads "101.0".
        If FlightPlan(18).Distance < 10 Then
            lblDist19.Text = "  " & Format(FlightPlan(18).Distance, "#.0")
        ElseIf FlightPlan(18).Distance >= 10 And FlightPlan(18).Distance < 100 Then
            lblDist19.Text = " " & Format(FlightPlan(18).Distance, "#.0")
        Else
            lblDist19.Text = Format(FlightPlan(18).Distance, "#.0")
        End If


        ' Row 19's fuel uses FlightPlan(18).Fuel.
        txtFuel19.Text = fclsMain.RoundUp(FlightPlan(18).Fuel, 100)

' Row 20 reads FlightPlan(19) and waypoints(19), needs twenty waypoints, and checks FlightPlan(18)
' for RTB.
Fill_WP20_Card:
        'exit if number of WPs is not at least twenty
        If WpCount <= 19 Then GoTo Fill_WP21_Card

        'check for RTB
        If FlightPlan(18).Action = WPAction.RTB Then
            ' An RTB FlightPlan(18) sets row 20's time, speed, altitude and formation to dashes.
            lblTOS20.Text = "---"
            txtKias20.Text = "     ---"
            lblAlt20.Text = "---"
            txtFormation20.Text = "     ---"
        Else

            'Check for TOT or TOS
            If FlightPlan(19).Arrive <> FlightPlan(19).Depart Then
                'copy TOT value to string
                strTOT = L.GetTime(FlightPlan(19).Arrive)
                strTOS = L.GetTime(FlightPlan(19).Depart)
                ' Row 20's range tail comes from the depart text's fourth character onward.
                strTOS = Mid(strTOS, 4, strTOT.Length)
                lblTOS20.Text = strTOT & "-" & strTOS
            Else
                lblTOS20.Text = "  " & L.GetTime(FlightPlan(19).Depart)
            End If

            ' RoundMach receives FlightPlan(19)'s speed and rounded altitude.
            MachOrMSL = RoundMach(FlightPlan(19).Speed, CInt(FlightPlan(19).Alt))
            txtKias20.Text = MachOrMSL & CInt(FlightPlan(19).Speed)

            'set cruise alt
            If FlightPlan(19).Action = WPAction.RTB Then
                ' An RTB FlightPlan(19) shows lblArrElv's text.
                lblAlt20.Text = lblArrElv.Text
            Else
                lblAlt20.Text = FlightPlan(19).Alt
            End If

            'assign formation
            'assign LEG20 elements
            If blnSwingFlpn Then

                ' Row 20 measures from waypoint 0 to waypoints(19).
                tgt.X = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(19).GridX
                tgt.Y = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(19).GridY
                'fill Course for all WPs
                FormattedHeading = CInt(Heading(src, tgt))

                strHdg = Format(FormattedHeading, "#000") & "º"
                Dim strgDist As String
                Dim FltDist As Single = CType(Distance(src, tgt) / P.NM_TO_FT, Single)
                ' A quotient of 9.49 rounds to 9.
                FltDist = CType(Math.Round(FltDist, 0), Single)
                strgDist = Format(FltDist, "#0")

                If FltDist = 0 Then
                    txtFormation20.Text = "     ---"
                Else
                    txtFormation20.Text = strHdg & "/" & strgDist
                End If
            Else

                txtFormation20.Text = L.FormationString(FlightPlan(19).Formation)
            End If
        End If

        ' FlightPlan(19) reads "Holding" as an OrbitTo that departs after it arrives.
        If FlightPlan(19).Action = WPAction.OrbitTo And FlightPlan(19).Depart > FlightPlan(19).Arrive Then
            ActionText = "Holding"
        ElseIf FlightPlan(19).Action = WPAction.OrbitTo And FlightPlan(19).Depart <= FlightPlan(19).Arrive Then
            ActionText = "Timing"
        Else
            ActionText = L.ActionString(FlightPlan(19).Action)
        End If

        lblAction20.Text = ActionText
        FormattedHeading = CInt(FlightPlan(19).Heading)
        ' A heading of 9 reads "009".
        If FormattedHeading < 10 Then
            lblHdg20.Text = "00" & FormattedHeading
        ElseIf FormattedHeading < 100 And FormattedHeading > 9 Then
            lblHdg20.Text = "0" & FormattedHeading
        Else
            lblHdg20.Text = FormattedHeading
        End If

        ' A distance of 11.1 reads " 11.1".
        If FlightPlan(19).Distance < 10 Then
            lblDist20.Text = "  " & Format(FlightPlan(19).Distance, "#.0")
        ElseIf FlightPlan(19).Distance >= 10 And FlightPlan(19).Distance < 100 Then
            lblDist20.Text = " " & Format(FlightPlan(19).Distance, "#.0")
        Else
            lblDist20.Text = Format(FlightPlan(19).Distance, "#.0")
        End If


        ' Row 20's fuel uses FlightPlan(19).Fuel.
        txtFuel20.Text = fclsMain.RoundUp(FlightPlan(19).Fuel, 100)

' Row 21 uses FlightPlan(20) and waypoints(20) when there are at least twenty-one waypoints, with
' FlightPlan(19) checked for RTB.
Fill_WP21_Card:
        'exit if number of WPs is not at least twenty-one
        If WpCount <= 20 Then GoTo Fill_WP22_Card

        'check for RTB
        If FlightPlan(19).Action = WPAction.RTB Then
            ' An RTB FlightPlan(19) blanks row 21's four dependent fields.
            lblTOS21.Text = "---"
            txtKias21.Text = "     ---"
            lblAlt21.Text = "---"
            txtFormation21.Text = "     ---"
        Else

            'Check for TOT or TOS
            If FlightPlan(20).Arrive <> FlightPlan(20).Depart Then
                'copy TOT value to string
                strTOT = L.GetTime(FlightPlan(20).Arrive)
                strTOS = L.GetTime(FlightPlan(20).Depart)
                ' Row 21 keeps the depart text from its fourth character.
                strTOS = Mid(strTOS, 4, strTOT.Length)
                lblTOS21.Text = strTOT & "-" & strTOS
            Else
                lblTOS21.Text = "  " & L.GetTime(FlightPlan(20).Depart)
            End If

            ' FlightPlan(20)'s speed and rounded altitude go to RoundMach.
            MachOrMSL = RoundMach(FlightPlan(20).Speed, CInt(FlightPlan(20).Alt))
            txtKias21.Text = MachOrMSL & CInt(FlightPlan(20).Speed)

            'set cruise alt
            If FlightPlan(20).Action = WPAction.RTB Then
                ' An RTB FlightPlan(20) shows the arrival elevation.
                lblAlt21.Text = lblArrElv.Text
            Else
                lblAlt21.Text = FlightPlan(20).Alt
            End If

            'assign formation
            'assign LEG21 elements
            If blnSwingFlpn Then

                ' Row 21's swing pair runs from waypoint 0 to waypoints(20).
                tgt.X = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(20).GridX
                tgt.Y = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(20).GridY
                'fill Course for all WPs
                FormattedHeading = CInt(Heading(src, tgt))

                strHdg = Format(FormattedHeading, "#000") & "º"
                Dim strgDist As String
                Dim FltDist As Single = CType(Distance(src, tgt) / P.NM_TO_FT, Single)
                ' A quotient of 0.51 rounds to 1, so a pair is shown instead of the placeholder.
                FltDist = CType(Math.Round(FltDist, 0), Single)
                strgDist = Format(FltDist, "#0")

                If FltDist = 0 Then
                    txtFormation21.Text = "     ---"
                Else
                    txtFormation21.Text = strHdg & "/" & strgDist
                End If
            Else

                txtFormation21.Text = L.FormationString(FlightPlan(20).Formation)
            End If
        End If

        ' A FlightPlan(20) OrbitTo with a later Depart reads "Holding".
        If FlightPlan(20).Action = WPAction.OrbitTo And FlightPlan(20).Depart > FlightPlan(20).Arrive Then
            ActionText = "Holding"
        ElseIf FlightPlan(20).Action = WPAction.OrbitTo And FlightPlan(20).Depart <= FlightPlan(20).Arrive Then
            ActionText = "Timing"
        Else
            ActionText = L.ActionString(FlightPlan(20).Action)
        End If

        lblAction21.Text = ActionText
        FormattedHeading = CInt(FlightPlan(20).Heading)
        ' A heading of 75 reads "075".
        If FormattedHeading < 10 Then
            lblHdg21.Text = "00" & FormattedHeading
        ElseIf FormattedHeading < 100 And FormattedHeading > 9 Then
            lblHdg21.Text = "0" & FormattedHeading
        Else
            lblHdg21.Text = FormattedHeading
        End If

        ' A distance of 0.75 reads "  .8" or "  .7" depending on how Format rounds, with no digit
        ' before the point.
        If FlightPlan(20).Distance < 10 Then
            lblDist21.Text = "  " & Format(FlightPlan(20).Distance, "#.0")
        ElseIf FlightPlan(20).Distance >= 10 And FlightPlan(20).Distance < 100 Then
            lblDist21.Text = " " & Format(FlightPlan(20).Distance, "#.0")
        Else
            lblDist21.Text = Format(FlightPlan(20).Distance, "#.0")
        End If


        ' Row 21's fuel uses FlightPlan(20).Fuel.
        txtFuel21.Text = fclsMain.RoundUp(FlightPlan(20).Fuel, 100)

' Row 22 reads FlightPlan(21) and waypoints(21), needs twenty-two waypoints, and checks
' FlightPlan(20) for RTB.
Fill_WP22_Card:
        'exit if number of WPs is not at least twenty-two
        If WpCount <= 21 Then GoTo Fill_WP23_Card

        'check for RTB
        If FlightPlan(20).Action = WPAction.RTB Then
            ' An RTB FlightPlan(20) shows dashes on row 22's time, speed, altitude and formation.
            lblTOS22.Text = "---"
            txtKias22.Text = "     ---"
            lblAlt22.Text = "---"
            txtFormation22.Text = "     ---"
        Else

            'Check for TOT or TOS
            If FlightPlan(21).Arrive <> FlightPlan(21).Depart Then
                'copy TOT value to string
                strTOT = L.GetTime(FlightPlan(21).Arrive)
                strTOS = L.GetTime(FlightPlan(21).Depart)
                ' Row 22's depart tail is taken from its fourth character.
                strTOS = Mid(strTOS, 4, strTOT.Length)
                lblTOS22.Text = strTOT & "-" & strTOS
            Else
                lblTOS22.Text = "  " & L.GetTime(FlightPlan(21).Depart)
            End If

            ' RoundMach takes FlightPlan(21)'s speed and rounded altitude.
            MachOrMSL = RoundMach(FlightPlan(21).Speed, CInt(FlightPlan(21).Alt))
            txtKias22.Text = MachOrMSL & CInt(FlightPlan(21).Speed)

            'set cruise alt
            If FlightPlan(21).Action = WPAction.RTB Then
                ' An RTB FlightPlan(21) shows lblArrElv's text.
                lblAlt22.Text = lblArrElv.Text
            Else
                lblAlt22.Text = FlightPlan(21).Alt
            End If

            'assign formation
            'assign LEG22 elements
            If blnSwingFlpn Then

                ' Row 22 measures from waypoint 0 to waypoints(21).
                tgt.X = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(21).GridX
                tgt.Y = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(21).GridY
                'fill Course for all WPs
                FormattedHeading = CInt(Heading(src, tgt))

                strHdg = Format(FormattedHeading, "#000") & "º"
                Dim strgDist As String
                Dim FltDist As Single = CType(Distance(src, tgt) / P.NM_TO_FT, Single)
                ' A quotient of 30.5 rounds to 30.
                FltDist = CType(Math.Round(FltDist, 0), Single)
                strgDist = Format(FltDist, "#0")

                If FltDist = 0 Then
                    txtFormation22.Text = "     ---"
                Else
                    txtFormation22.Text = strHdg & "/" & strgDist
                End If
            Else

                txtFormation22.Text = L.FormationString(FlightPlan(21).Formation)
            End If
        End If

        ' A FlightPlan(21) OrbitTo with equal times reads "Timing".
        If FlightPlan(21).Action = WPAction.OrbitTo And FlightPlan(21).Depart > FlightPlan(21).Arrive Then
            ActionText = "Holding"
        ElseIf FlightPlan(21).Action = WPAction.OrbitTo And FlightPlan(21).Depart <= FlightPlan(21).Arrive Then
            ActionText = "Timing"
        Else
            ActionText = L.ActionString(FlightPlan(21).Action)
        End If

        lblAction22.Text = ActionText
        FormattedHeading = CInt(FlightPlan(21).Heading)
        ' A heading of 4.5 rounds to 4 and reads "004".
        If FormattedHeading < 10 Then
            lblHdg22.Text = "00" & FormattedHeading
        ElseIf FormattedHeading < 100 And FormattedHeading > 9 Then
            lblHdg22.Text = "0" & FormattedHeading
        Else
            lblHdg22.Text = FormattedHeading
        End If

        ' A distance of 99.0 reads " 99.0".
        If FlightPlan(21).Distance < 10 Then
            lblDist22.Text = "  " & Format(FlightPlan(21).Distance, "#.0")
        ElseIf FlightPlan(21).Distance >= 10 And FlightPlan(21).Distance < 100 Then
            lblDist22.Text = " " & Format(FlightPlan(21).Distance, "#.0")
        Else
            lblDist22.Text = Format(FlightPlan(21).Distance, "#.0")
        End If


        ' Row 22's fuel uses FlightPlan(21).Fuel.
        txtFuel22.Text = fclsMain.RoundUp(FlightPlan(21).Fuel, 100)

' Row 23 needs twenty-three waypoints and reads FlightPlan(22) and waypoints(22), with
' FlightPlan(21) checked for RTB.
Fill_WP23_Card:
        'exit if number of WPs is not at least twenty-three
        If WpCount <= 22 Then GoTo Fill_WP24_Card

        'check for RTB
        If FlightPlan(21).Action = WPAction.RTB Then
            ' An RTB FlightPlan(21) blanks row 23's four dependent fields.
            lblTOS23.Text = "---"
            txtKias23.Text = "     ---"
            lblAlt23.Text = "---"
            txtFormation23.Text = "     ---"
        Else

            'Check for TOT or TOS
            If FlightPlan(22).Arrive <> FlightPlan(22).Depart Then
                'copy TOT value to string
                strTOT = L.GetTime(FlightPlan(22).Arrive)
                strTOS = L.GetTime(FlightPlan(22).Depart)
                ' Row 23's depart tail starts at its fourth character.
                strTOS = Mid(strTOS, 4, strTOT.Length)
                lblTOS23.Text = strTOT & "-" & strTOS
            Else
                lblTOS23.Text = "  " & L.GetTime(FlightPlan(22).Depart)
            End If

            ' FlightPlan(22)'s speed and rounded altitude go to RoundMach.
            MachOrMSL = RoundMach(FlightPlan(22).Speed, CInt(FlightPlan(22).Alt))
            txtKias23.Text = MachOrMSL & CInt(FlightPlan(22).Speed)

            'set cruise alt
            If FlightPlan(22).Action = WPAction.RTB Then
                ' An RTB FlightPlan(22) shows the arrival elevation.
                lblAlt23.Text = lblArrElv.Text
            Else
                lblAlt23.Text = FlightPlan(22).Alt
            End If

            'assign formation
            'assign LEG23 elements
            If blnSwingFlpn Then

                ' Row 23's swing leg runs from waypoint 0 to waypoints(22).
                tgt.X = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(22).GridX
                tgt.Y = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(22).GridY
                'fill Course for all WPs
                FormattedHeading = CInt(Heading(src, tgt))

                strHdg = Format(FormattedHeading, "#000") & "º"
                Dim strgDist As String
                Dim FltDist As Single = CType(Distance(src, tgt) / P.NM_TO_FT, Single)
                ' A quotient of 11.5 rounds to 12.
                FltDist = CType(Math.Round(FltDist, 0), Single)
                strgDist = Format(FltDist, "#0")

                If FltDist = 0 Then
                    txtFormation23.Text = "     ---"
                Else
                    txtFormation23.Text = strHdg & "/" & strgDist
                End If
            Else

                txtFormation23.Text = L.FormationString(FlightPlan(22).Formation)
            End If
        End If

        ' A FlightPlan(22) OrbitTo that departs after it arrives reads "Holding".
        If FlightPlan(22).Action = WPAction.OrbitTo And FlightPlan(22).Depart > FlightPlan(22).Arrive Then
            ActionText = "Holding"
        ElseIf FlightPlan(22).Action = WPAction.OrbitTo And FlightPlan(22).Depart <= FlightPlan(22).Arrive Then
            ActionText = "Timing"
        Else
            ActionText = L.ActionString(FlightPlan(22).Action)
        End If

        lblAction23.Text = ActionText
        FormattedHeading = CInt(FlightPlan(22).Heading)
        ' A heading of 250 reads "250".
        If FormattedHeading < 10 Then
            lblHdg23.Text = "00" & FormattedHeading
        ElseIf FormattedHeading < 100 And FormattedHeading > 9 Then
            lblHdg23.Text = "0" & FormattedHeading
        Else
            lblHdg23.Text = FormattedHeading
        End If

        ' A distance of 3.3 reads "  3.3".
        If FlightPlan(22).Distance < 10 Then
            lblDist23.Text = "  " & Format(FlightPlan(22).Distance, "#.0")
        ElseIf FlightPlan(22).Distance >= 10 And FlightPlan(22).Distance < 100 Then
            lblDist23.Text = " " & Format(FlightPlan(22).Distance, "#.0")
        Else
            lblDist23.Text = Format(FlightPlan(22).Distance, "#.0")
        End If


        ' Row 23's fuel uses FlightPlan(22).Fuel.
        txtFuel23.Text = fclsMain.RoundUp(FlightPlan(22).Fuel, 100)

' Row 24 is the last row, and its guard jumps straight to Disable_Format. WpCount is a Byte, so a
' Unit with more than 24 waypoints fills all 24 rows, and the remaining waypoints do not appear on
' the card.
Fill_WP24_Card:
        'exit if number of WPs is not at least twenty-four
        If WpCount <= 23 Then GoTo Disable_Format

        'check for RTB
        If FlightPlan(22).Action = WPAction.RTB Then
            ' An RTB FlightPlan(22) blanks row 24's time, speed, altitude and formation.
            lblTOS24.Text = "---"
            txtKias24.Text = "     ---"
            lblAlt24.Text = "---"
            txtFormation24.Text = "     ---"
        Else

            'Check for TOT or TOS
            If FlightPlan(23).Arrive <> FlightPlan(23).Depart Then
                'copy TOT value to string
                strTOT = L.GetTime(FlightPlan(23).Arrive)
                strTOS = L.GetTime(FlightPlan(23).Depart)
                ' Row 24's depart tail starts at its fourth character, as on every earlier range.
                strTOS = Mid(strTOS, 4, strTOT.Length)
                lblTOS24.Text = strTOT & "-" & strTOS
            Else
                lblTOS24.Text = "  " & L.GetTime(FlightPlan(23).Depart)
            End If

            ' RoundMach takes FlightPlan(23)'s speed and rounded altitude.
            MachOrMSL = RoundMach(FlightPlan(23).Speed, CInt(FlightPlan(23).Alt))
            txtKias24.Text = MachOrMSL & CInt(FlightPlan(23).Speed)

            'set cruise alt
            If FlightPlan(23).Action = WPAction.RTB Then
                ' An RTB FlightPlan(23) shows lblArrElv's text.
                lblAlt24.Text = lblArrElv.Text
            Else
                lblAlt24.Text = FlightPlan(23).Alt
            End If

            'assign formation
            'assign LEG24 elements
            If blnSwingFlpn Then

                ' Row 24 measures from waypoint 0 to waypoints(23).
                tgt.X = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(23).GridX
                tgt.Y = CType(fclsMain.FlightTable(fclsMain.SelFlightNr), Unit).waypoints(23).GridY
                'fill Course for all WPs
                FormattedHeading = CInt(Heading(src, tgt))

                strHdg = Format(FormattedHeading, "#000") & "º"
                Dim strgDist As String
                Dim FltDist As Single = CType(Distance(src, tgt) / P.NM_TO_FT, Single)
                ' A quotient of 8.5 rounds to 8.
                FltDist = CType(Math.Round(FltDist, 0), Single)
                strgDist = Format(FltDist, "#0")

                If FltDist = 0 Then
                    txtFormation24.Text = "     ---"
                Else
                    txtFormation24.Text = strHdg & "/" & strgDist
                End If
            Else

                txtFormation24.Text = L.FormationString(FlightPlan(23).Formation)
            End If
        End If

        ' A FlightPlan(23) OrbitTo with a Depart no later than its Arrive reads "Timing".
        If FlightPlan(23).Action = WPAction.OrbitTo And FlightPlan(23).Depart > FlightPlan(23).Arrive Then
            ActionText = "Holding"
        ElseIf FlightPlan(23).Action = WPAction.OrbitTo And FlightPlan(23).Depart <= FlightPlan(23).Arrive Then
            ActionText = "Timing"
        Else
            ActionText = L.ActionString(FlightPlan(23).Action)
        End If

        lblAction24.Text = ActionText
        FormattedHeading = CInt(FlightPlan(23).Heading)
        ' A heading of 6 reads "006".
        If FormattedHeading < 10 Then
            lblHdg24.Text = "00" & FormattedHeading
        ElseIf FormattedHeading < 100 And FormattedHeading > 9 Then
            lblHdg24.Text = "0" & FormattedHeading
        Else
            lblHdg24.Text = FormattedHeading
        End If

        ' A distance of 120.0 reads "120.0".
        If FlightPlan(23).Distance < 10 Then
            lblDist24.Text = "  " & Format(FlightPlan(23).Distance, "#.0")
        ElseIf FlightPlan(23).Distance >= 10 And FlightPlan(23).Distance < 100 Then
            lblDist24.Text = " " & Format(FlightPlan(23).Distance, "#.0")
        Else
            lblDist24.Text = Format(FlightPlan(23).Distance, "#.0")
        End If


        ' Row 24's fuel uses FlightPlan(23).Fuel.
        txtFuel24.Text = fclsMain.RoundUp(FlightPlan(23).Fuel, 100)

' Every path that passes the two entry checks reaches this label, either through a skip jump or by
' falling through after row 24, so EnableSpeed and EnableFuel also run when there are zero
' waypoints.
Disable_Format:
        ' EnableSpeed runs before EnableFuel, and both run only after every row within the
        ' waypoint count has been written.
        EnableSpeed()
        EnableFuel()

    End Sub
#End Region
End Class
