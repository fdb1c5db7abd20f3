' Fills a data card's flight-plan rows, bullseye coordinates and taxi times from the loaded
' mission, and wires up the clicks and hovers that show or hide the small numeric editors beside
' them. Nine steerpoint selectors each pick one waypoint of the flight chosen in fclsMain, and
' FillFltPlan writes an action, a name and either coordinates or heading and distance into four
' labels per row, depending on blnSwing. Clicking a row or taxi label first calls HideRouteStpts
' and HideTaxi, then reveals one editor, and clicking that editor recomputes the card. FillTaxi
' stores TaxiTime before calling FillCommCard. Clicking a plan picture opens a file dialog in the
' PlanPic folder under DataCardPath and passes the chosen file to a loader.
Option Strict On

Imports System.IO
Imports System.Math


Partial Public Class cntDataCard
    Inherits UserControl

    ''' <summary>
    ''' Rebuilds all nine steerpoint rows at once, each by the same rule: a selector below 1 blanks
    ''' the row, a selector past the flight's waypoint count shows only its "STPT n" name, and any
    ''' other value shows the waypoint's action plus either lat/lon or heading/distance. Nothing is
    ''' changed when the app or mission is not loaded, no flight is selected, or the flight has no
    ''' waypoints.
    ''' </summary>
    Private Sub FillFltPlan()

        ' Byte holds counts from 0 to 255; CByte raises OverflowException for a larger
        ' numWaypoints, and that line sits outside the Try.
        Dim WpCount As Byte
        ' Both points are whole grid units. theRwyEnd is shared by all nine rows and is
        ' overwritten before each use.
        Dim theRwyStart As Point
        Dim theRwyEnd As Point

        If Not (fclsMain.blnLoaded) Then Exit Sub
        If Not (fclsMain.blnMissionLoaded) Then Exit Sub

        ' -1 is the value that means no flight is selected in the main form.
        If fclsMain.SelFlightNr = -1 Then Exit Sub
        Try
            ' Any exception here, such as a flight index outside FlightTable, ends the refresh
            ' quietly and leaves the labels showing their previous text.
            If fclsMain.FlightTable(fclsMain.SelFlightNr).numWaypoints = 0 Then Exit Sub
        Catch ex As Exception

            Exit Sub
        End Try

        WpCount = CByte(fclsMain.FlightTable(fclsMain.SelFlightNr).numWaypoints)

        ' Heading and distance in every row are measured from waypoint 0, whatever row 1 is set
        ' to. Fix truncates toward zero before CInt, so 1234.9 becomes 1234 and -3.7 becomes -3.
        theRwyStart.X = CInt(Fix(fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints(0).GridX))
        theRwyStart.Y = CInt(Fix(fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints(0).GridY))

        '...Stpt 1
        If numRouteStpt1.Value >= 1 Then
            ' Selector values are Decimal and are compared against the Byte count. With 6
            ' waypoints, a selector at 8 shows "STPT 8" and leaves the other three labels empty,
            ' because waypoint 8 does not exist.
            If numRouteStpt1.Value > WpCount Then
                lblCommFunc1.Text = ""
                lblCommName1.Text = "STPT " & numRouteStpt1.Value
                lblCommLat1.Text = ""
                lblCommLon1.Text = ""
            Else
                ' Selectors count from 1, while FlightPlan and waypoints are indexed from 0, so a
                ' selector value of 3 reads entry 2. L.ActionString turns the stored action into
                ' display text.
                lblCommFunc1.Text = L.ActionString(FlightPlan(CInt(numRouteStpt1.Value - 1)).Action)
                lblCommName1.Text = "STPT " & numRouteStpt1.Value
                ' blnSwing picks the mode for every row together. SetSwing is reached from clicks
                ' on the lblLat and lblLon headers.
                If blnSwing Then
                    theRwyEnd.X = CInt(Fix(fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints(CInt(numRouteStpt1.Value - 1)).GridX))
                    theRwyEnd.Y = CInt(Fix(fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints(CInt(numRouteStpt1.Value - 1)).GridY))

                    Dim rHdg, rDist As Single

                    rHdg = Heading(theRwyStart, theRwyEnd)

                    ' The "#0" format rounds to whole degrees, so a heading of 87.6 shows as "88
                    ' º".
                    lblCommLat1.Text = Format(rHdg, "#0") & " º"

                    ' Distance is in feet and dividing by P.NM_TO_FT gives nautical miles.
                    ' Math.Round to one digit uses midpoint-to-even, so an exact 2.25 becomes 2.2;
                    ' "#0.0" then keeps a trailing zero, as in "5.0 nm".
                    rDist = CSng(Round(Distance(theRwyStart, theRwyEnd) / P.NM_TO_FT, 1))

                    lblCommLon1.Text = Format(rDist, "#0.0") & " nm"
                Else
                    ' In coordinate mode the FlightPlan strings are shown unchanged, with no
                    ' recomputation from grid values.
                    lblCommLat1.Text = FlightPlan(CInt(numRouteStpt1.Value - 1)).Latitude
                    lblCommLon1.Text = FlightPlan(CInt(numRouteStpt1.Value - 1)).Longtitude
                End If
            End If
        Else
            ' Every label in the row is blanked, including the name, unlike the out-of-range case.
            lblCommFunc1.Text = ""
            lblCommName1.Text = ""
            lblCommLat1.Text = ""
            lblCommLon1.Text = ""
        End If
        '...Stpt 2
        If numRouteStpt2.Value >= 1 Then
            ' Same rules as row 1, from the same origin.
            If numRouteStpt2.Value > WpCount Then
                lblCommFunc2.Text = ""
                lblCommName2.Text = "STPT " & numRouteStpt2.Value
                lblCommLat2.Text = ""
                lblCommLon2.Text = ""
            Else
                lblCommFunc2.Text = L.ActionString(FlightPlan(CInt(numRouteStpt2.Value - 1)).Action)
                lblCommName2.Text = "STPT " & numRouteStpt2.Value
                If blnSwing Then
                    ' theRwyEnd still holds row 1's point at this moment. Both coordinates are
                    ' replaced before Heading runs, so no value carries over between rows.
                    theRwyEnd.X = CInt(Fix(fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints(CInt(numRouteStpt2.Value - 1)).GridX))
                    theRwyEnd.Y = CInt(Fix(fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints(CInt(numRouteStpt2.Value - 1)).GridY))

                    ' rHdg and rDist are declared inside the If block, so each row has its own
                    ' pair and none outlives its row.
                    Dim rHdg, rDist As Single

                    rHdg = Heading(theRwyStart, theRwyEnd)

                    lblCommLat2.Text = Format(rHdg, "#0") & " º"

                    rDist = CSng(Round(Distance(theRwyStart, theRwyEnd) / P.NM_TO_FT, 1))

                    lblCommLon2.Text = Format(rDist, "#0.0") & " nm"
                Else
                    lblCommLat2.Text = FlightPlan(CInt(numRouteStpt2.Value - 1)).Latitude
                    lblCommLon2.Text = FlightPlan(CInt(numRouteStpt2.Value - 1)).Longtitude
                End If
            End If
        Else
            lblCommFunc2.Text = ""
            lblCommName2.Text = ""
            lblCommLat2.Text = ""
            lblCommLon2.Text = ""
        End If
        '...Stpt 3
        If numRouteStpt3.Value >= 1 Then
            ' The upper bound is the flight's own waypoint count, not the FlightPlan length, so
            ' both collections must stay at least WpCount long.
            If numRouteStpt3.Value > WpCount Then
                lblCommFunc3.Text = ""
                lblCommName3.Text = "STPT " & numRouteStpt3.Value
                lblCommLat3.Text = ""
                lblCommLon3.Text = ""
            Else
                lblCommFunc3.Text = L.ActionString(FlightPlan(CInt(numRouteStpt3.Value - 1)).Action)
                lblCommName3.Text = "STPT " & numRouteStpt3.Value
                If blnSwing Then
                    theRwyEnd.X = CInt(Fix(fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints(CInt(numRouteStpt3.Value - 1)).GridX))
                    theRwyEnd.Y = CInt(Fix(fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints(CInt(numRouteStpt3.Value - 1)).GridY))

                    Dim rHdg, rDist As Single

                    rHdg = Heading(theRwyStart, theRwyEnd)

                    lblCommLat3.Text = Format(rHdg, "#0") & " º"

                    rDist = CSng(Round(Distance(theRwyStart, theRwyEnd) / P.NM_TO_FT, 1))

                    lblCommLon3.Text = Format(rDist, "#0.0") & " nm"
                Else
                    lblCommLat3.Text = FlightPlan(CInt(numRouteStpt3.Value - 1)).Latitude
                    lblCommLon3.Text = FlightPlan(CInt(numRouteStpt3.Value - 1)).Longtitude
                End If
            End If
        Else
            lblCommFunc3.Text = ""
            lblCommName3.Text = ""
            lblCommLat3.Text = ""
            lblCommLon3.Text = ""
        End If
        '...Stpt 4
        If numRouteStpt4.Value >= 1 Then
            If numRouteStpt4.Value > WpCount Then
                lblCommFunc4.Text = ""
                lblCommName4.Text = "STPT " & numRouteStpt4.Value
                lblCommLat4.Text = ""
                lblCommLon4.Text = ""
            Else
                ' Label suffixes match selector suffixes; a row added or renumbered needs all four
                ' label names changed together.
                lblCommFunc4.Text = L.ActionString(FlightPlan(CInt(numRouteStpt4.Value - 1)).Action)
                lblCommName4.Text = "STPT " & numRouteStpt4.Value
                If blnSwing Then
                    theRwyEnd.X = CInt(Fix(fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints(CInt(numRouteStpt4.Value - 1)).GridX))
                    theRwyEnd.Y = CInt(Fix(fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints(CInt(numRouteStpt4.Value - 1)).GridY))

                    Dim rHdg, rDist As Single

                    rHdg = Heading(theRwyStart, theRwyEnd)

                    lblCommLat4.Text = Format(rHdg, "#0") & " º"

                    rDist = CSng(Round(Distance(theRwyStart, theRwyEnd) / P.NM_TO_FT, 1))

                    lblCommLon4.Text = Format(rDist, "#0.0") & " nm"
                Else
                    lblCommLat4.Text = FlightPlan(CInt(numRouteStpt4.Value - 1)).Latitude
                    lblCommLon4.Text = FlightPlan(CInt(numRouteStpt4.Value - 1)).Longtitude
                End If
            End If
        Else
            lblCommFunc4.Text = ""
            lblCommName4.Text = ""
            lblCommLat4.Text = ""
            lblCommLon4.Text = ""
        End If
        '...Stpt 5
        If numRouteStpt5.Value >= 1 Then
            If numRouteStpt5.Value > WpCount Then
                lblCommFunc5.Text = ""
                lblCommName5.Text = "STPT " & numRouteStpt5.Value
                lblCommLat5.Text = ""
                lblCommLon5.Text = ""
            Else
                lblCommFunc5.Text = L.ActionString(FlightPlan(CInt(numRouteStpt5.Value - 1)).Action)
                lblCommName5.Text = "STPT " & numRouteStpt5.Value
                If blnSwing Then
                    theRwyEnd.X = CInt(Fix(fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints(CInt(numRouteStpt5.Value - 1)).GridX))
                    theRwyEnd.Y = CInt(Fix(fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints(CInt(numRouteStpt5.Value - 1)).GridY))

                    Dim rHdg, rDist As Single

                    rHdg = Heading(theRwyStart, theRwyEnd)

                    lblCommLat5.Text = Format(rHdg, "#0") & " º"

                    rDist = CSng(Round(Distance(theRwyStart, theRwyEnd) / P.NM_TO_FT, 1))

                    lblCommLon5.Text = Format(rDist, "#0.0") & " nm"
                Else
                    lblCommLat5.Text = FlightPlan(CInt(numRouteStpt5.Value - 1)).Latitude
                    lblCommLon5.Text = FlightPlan(CInt(numRouteStpt5.Value - 1)).Longtitude
                End If
            End If
        Else
            lblCommFunc5.Text = ""
            lblCommName5.Text = ""
            lblCommLat5.Text = ""
            lblCommLon5.Text = ""
        End If
        '...Stpt 6
        If numRouteStpt6.Value >= 1 Then
            If numRouteStpt6.Value > WpCount Then
                lblCommFunc6.Text = ""
                lblCommName6.Text = "STPT " & numRouteStpt6.Value
                lblCommLat6.Text = ""
                lblCommLon6.Text = ""
            Else
                lblCommFunc6.Text = L.ActionString(FlightPlan(CInt(numRouteStpt6.Value - 1)).Action)
                lblCommName6.Text = "STPT " & numRouteStpt6.Value
                ' The heading origin stays waypoint 0 for row 6 as for every row, so heading and
                ' distance are never leg-to-leg values.
                If blnSwing Then
                    theRwyEnd.X = CInt(Fix(fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints(CInt(numRouteStpt6.Value - 1)).GridX))
                    theRwyEnd.Y = CInt(Fix(fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints(CInt(numRouteStpt6.Value - 1)).GridY))

                    Dim rHdg, rDist As Single

                    rHdg = Heading(theRwyStart, theRwyEnd)

                    lblCommLat6.Text = Format(rHdg, "#0") & " º"

                    rDist = CSng(Round(Distance(theRwyStart, theRwyEnd) / P.NM_TO_FT, 1))

                    lblCommLon6.Text = Format(rDist, "#0.0") & " nm"
                Else
                    lblCommLat6.Text = FlightPlan(CInt(numRouteStpt6.Value - 1)).Latitude
                    lblCommLon6.Text = FlightPlan(CInt(numRouteStpt6.Value - 1)).Longtitude
                End If
            End If
        Else
            lblCommFunc6.Text = ""
            lblCommName6.Text = ""
            lblCommLat6.Text = ""
            lblCommLon6.Text = ""
        End If
        '...Stpt 7
        If numRouteStpt7.Value >= 1 Then
            If numRouteStpt7.Value > WpCount Then
                lblCommFunc7.Text = ""
                lblCommName7.Text = "STPT " & numRouteStpt7.Value
                lblCommLat7.Text = ""
                lblCommLon7.Text = ""
            Else
                lblCommFunc7.Text = L.ActionString(FlightPlan(CInt(numRouteStpt7.Value - 1)).Action)
                lblCommName7.Text = "STPT " & numRouteStpt7.Value
                If blnSwing Then
                    theRwyEnd.X = CInt(Fix(fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints(CInt(numRouteStpt7.Value - 1)).GridX))
                    theRwyEnd.Y = CInt(Fix(fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints(CInt(numRouteStpt7.Value - 1)).GridY))

                    Dim rHdg, rDist As Single

                    rHdg = Heading(theRwyStart, theRwyEnd)

                    lblCommLat7.Text = Format(rHdg, "#0") & " º"

                    rDist = CSng(Round(Distance(theRwyStart, theRwyEnd) / P.NM_TO_FT, 1))

                    lblCommLon7.Text = Format(rDist, "#0.0") & " nm"
                Else
                    lblCommLat7.Text = FlightPlan(CInt(numRouteStpt7.Value - 1)).Latitude
                    lblCommLon7.Text = FlightPlan(CInt(numRouteStpt7.Value - 1)).Longtitude
                End If
            End If
        Else
            lblCommFunc7.Text = ""
            lblCommName7.Text = ""
            lblCommLat7.Text = ""
            lblCommLon7.Text = ""
        End If
        '...Stpt 8
        If numRouteStpt8.Value >= 1 Then
            If numRouteStpt8.Value > WpCount Then
                lblCommFunc8.Text = ""
                lblCommName8.Text = "STPT " & numRouteStpt8.Value
                lblCommLat8.Text = ""
                lblCommLon8.Text = ""
            Else
                lblCommFunc8.Text = L.ActionString(FlightPlan(CInt(numRouteStpt8.Value - 1)).Action)
                lblCommName8.Text = "STPT " & numRouteStpt8.Value
                If blnSwing Then
                    theRwyEnd.X = CInt(Fix(fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints(CInt(numRouteStpt8.Value - 1)).GridX))
                    theRwyEnd.Y = CInt(Fix(fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints(CInt(numRouteStpt8.Value - 1)).GridY))

                    Dim rHdg, rDist As Single

                    rHdg = Heading(theRwyStart, theRwyEnd)

                    lblCommLat8.Text = Format(rHdg, "#0") & " º"

                    rDist = CSng(Round(Distance(theRwyStart, theRwyEnd) / P.NM_TO_FT, 1))

                    lblCommLon8.Text = Format(rDist, "#0.0") & " nm"
                Else
                    lblCommLat8.Text = FlightPlan(CInt(numRouteStpt8.Value - 1)).Latitude
                    lblCommLon8.Text = FlightPlan(CInt(numRouteStpt8.Value - 1)).Longtitude
                End If
            End If
        Else
            lblCommFunc8.Text = ""
            lblCommName8.Text = ""
            lblCommLat8.Text = ""
            lblCommLon8.Text = ""
        End If
        '...Stpt 9
        If numRouteStpt9.Value >= 1 Then
            ' Row 9 is the last row filled; any waypoint beyond the ninth chosen selector is not
            ' shown on the card.
            If numRouteStpt9.Value > WpCount Then
                lblCommFunc9.Text = ""
                lblCommName9.Text = "STPT " & numRouteStpt9.Value
                lblCommLat9.Text = ""
                lblCommLon9.Text = ""
            Else
                lblCommFunc9.Text = L.ActionString(FlightPlan(CInt(numRouteStpt9.Value - 1)).Action)
                lblCommName9.Text = "STPT " & numRouteStpt9.Value
                If blnSwing Then
                    theRwyEnd.X = CInt(Fix(fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints(CInt(numRouteStpt9.Value - 1)).GridX))
                    theRwyEnd.Y = CInt(Fix(fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints(CInt(numRouteStpt9.Value - 1)).GridY))

                    Dim rHdg, rDist As Single

                    rHdg = Heading(theRwyStart, theRwyEnd)

                    lblCommLat9.Text = Format(rHdg, "#0") & " º"

                    rDist = CSng(Round(Distance(theRwyStart, theRwyEnd) / P.NM_TO_FT, 1))

                    lblCommLon9.Text = Format(rDist, "#0.0") & " nm"
                Else
                    lblCommLat9.Text = FlightPlan(CInt(numRouteStpt9.Value - 1)).Latitude
                    lblCommLon9.Text = FlightPlan(CInt(numRouteStpt9.Value - 1)).Longtitude
                End If
            End If
        Else
            lblCommFunc9.Text = ""
            lblCommName9.Text = ""
            lblCommLat9.Text = ""
            lblCommLon9.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Shows the campaign bullseye as northing and easting text and its name in txtBullseye. It
    ''' reads CampaignTable(0) without checking blnLoaded, so callers must only use it after the
    ''' campaign table is filled.
    ''' </summary>
    Public Sub FillBullseye()

        Dim strDMS, strNorthing, strEasting As String
        Dim snglX, snglY As Single

        ' The bullseye is stored in kilometres; multiplying by P.KM_TO_FT gives the feet that
        ' FeetToCoordsBoth expects.
        snglX = CSng(fclsMain.CampaignTable(0).BullseyeX * P.KM_TO_FT)
        snglY = CSng(fclsMain.CampaignTable(0).BullseyeY * P.KM_TO_FT)

        ' Y is passed before X, matching a northing-then-easting order. The combined result is
        ' split into its two parts below.
        strDMS = objC.FeetToCoordsBoth(snglY, snglX)

        strNorthing = objC.GetNorthDeg(strDMS)
        strEasting = objC.GetEastDeg(strDMS)

        lblCommBullLat.Text = strNorthing
        lblCommBullLon.Text = strEasting
        ' BullseyeName is a field of this class, not a campaign table value, so it must be set
        ' before this runs.
        txtBullseye.Text = BullseyeName

    End Sub

    ''' <summary>
    ''' Recomputes TaxiTime from the first taxi selector, refreshes both taxi labels and then
    ''' redraws the comm card. Only numTaxi1 feeds TaxiTime; numTaxi2 changes only its own label.
    ''' </summary>
    Private Sub FillTaxi()

        If Not (fclsMain.blnLoaded) Then Exit Sub

        ' CInt rounds the scaled value to the nearest integer and sends exact halves to the even
        ' neighbour, so a product of 2.5 becomes 2.
        TaxiTime = CInt(numTaxi1.Value * L.CampaignMinutes)

        lblRwyTaxiTime1.Text = CStr(numTaxi1.Value)
        lblRwyTaxiTime2.Text = CStr(numTaxi2.Value)

        ' FillCommCard runs last, after TaxiTime and both labels have their new values.
        FillCommCard()

    End Sub

    ''' <summary>
    ''' Clicking any selector refreshes all nine rows, not only its own.
    ''' </summary>
    Private Sub numRouteStpt1_Click(sender As Object, e As EventArgs) Handles numRouteStpt1.Click
        FillFltPlan()
    End Sub

    Private Sub numRouteStpt2_Click(sender As Object, e As EventArgs) Handles numRouteStpt2.Click
        FillFltPlan()
    End Sub

    Private Sub numRouteStpt3_Click(sender As Object, e As EventArgs) Handles numRouteStpt3.Click
        FillFltPlan()
    End Sub

    Private Sub numRouteStpt4_Click(sender As Object, e As EventArgs) Handles numRouteStpt4.Click
        FillFltPlan()
    End Sub

    Private Sub numRouteStpt5_Click(sender As Object, e As EventArgs) Handles numRouteStpt5.Click
        FillFltPlan()
    End Sub

    Private Sub numRouteStpt6_Click(sender As Object, e As EventArgs) Handles numRouteStpt6.Click
        FillFltPlan()
    End Sub

    Private Sub numRouteStpt7_Click(sender As Object, e As EventArgs) Handles numRouteStpt7.Click
        FillFltPlan()
    End Sub

    Private Sub numRouteStpt8_Click(sender As Object, e As EventArgs) Handles numRouteStpt8.Click
        FillFltPlan()
    End Sub

    Private Sub numRouteStpt9_Click(sender As Object, e As EventArgs) Handles numRouteStpt9.Click
        FillFltPlan()
    End Sub

    ''' <summary>
    ''' Both taxi selectors run the same refresh, even though only the first one changes TaxiTime.
    ''' </summary>
    Private Sub numTaxi1_Click(sender As Object, e As EventArgs) Handles numTaxi1.Click
        FillTaxi()
    End Sub

    Private Sub numTaxi2_Click(sender As Object, e As EventArgs) Handles numTaxi2.Click
        FillTaxi()
    End Sub

    '... Comm fields
    Private Sub lblCommLat1_MouseHover(sender As Object, e As EventArgs) Handles lblCommLat9.MouseHover, lblCommLat8.MouseHover, lblCommLat7.MouseHover, lblCommLat6.MouseHover, lblCommLat5.MouseHover, lblCommLat4.MouseHover, lblCommLat3.MouseHover, lblCommLat2.MouseHover, lblCommLat1.MouseHover
        ' Hovering any lat/lon cell closes whatever editor is open without changing a value.
        HideRouteStpts()
        HideTaxi()
    End Sub

    Private Sub lblCommFunc1_MouseHover(sender As Object, e As EventArgs) Handles lblCommFunc9.MouseHover, lblCommFunc8.MouseHover, lblCommFunc7.MouseHover, lblCommFunc6.MouseHover, lblCommFunc5.MouseHover, lblCommFunc4.MouseHover, lblCommFunc3.MouseHover, lblCommFunc2.MouseHover, lblCommFunc1.MouseHover
        HideRouteStpts()
        HideTaxi()
    End Sub

    ''' <summary>
    ''' Row 1 also opens its selector when a DTC mission is loaded; rows 2 to 9 check only
    ''' blnMissionLoaded.
    ''' </summary>
    Private Sub lblCommName1_Click(sender As Object, e As EventArgs) Handles lblCommName1.Click
        HideRouteStpts()
        HideTaxi()
        If fclsMain.blnMissionLoaded Then
            numRouteStpt1.Visible = True
        End If
        If fclsMain.cntDTC.blnMissionDtcLoaded Then
            numRouteStpt1.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' With no mission loaded the selector stays hidden, but the other editors are still closed.
    ''' </summary>
    Private Sub lblCommName2_Click(sender As Object, e As EventArgs) Handles lblCommName2.Click
        HideRouteStpts()
        HideTaxi()
        If fclsMain.blnMissionLoaded Then
            numRouteStpt2.Visible = True
        End If
    End Sub

    Private Sub lblCommName3_Click(sender As Object, e As EventArgs) Handles lblCommName3.Click
        HideRouteStpts()
        HideTaxi()
        If fclsMain.blnMissionLoaded Then
            numRouteStpt3.Visible = True
        End If
    End Sub

    Private Sub lblCommName4_Click(sender As Object, e As EventArgs) Handles lblCommName4.Click
        HideRouteStpts()
        HideTaxi()
        If fclsMain.blnMissionLoaded Then
            numRouteStpt4.Visible = True
        End If
    End Sub

    Private Sub lblCommName5_Click(sender As Object, e As EventArgs) Handles lblCommName5.Click
        HideRouteStpts()
        HideTaxi()
        If fclsMain.blnMissionLoaded Then
            numRouteStpt5.Visible = True
        End If
    End Sub

    Private Sub lblCommName6_Click(sender As Object, e As EventArgs) Handles lblCommName6.Click
        HideRouteStpts()
        HideTaxi()
        If fclsMain.blnMissionLoaded Then
            numRouteStpt6.Visible = True
        End If
    End Sub

    Private Sub lblCommName7_Click(sender As Object, e As EventArgs) Handles lblCommName7.Click
        HideRouteStpts()
        HideTaxi()
        If fclsMain.blnMissionLoaded Then
            numRouteStpt7.Visible = True
        End If
    End Sub

    Private Sub lblCommName8_Click(sender As Object, e As EventArgs) Handles lblCommName8.Click
        HideRouteStpts()
        HideTaxi()
        If fclsMain.blnMissionLoaded Then
            numRouteStpt8.Visible = True
        End If
    End Sub

    Private Sub lblCommName9_Click(sender As Object, e As EventArgs) Handles lblCommName9.Click
        HideRouteStpts()
        HideTaxi()
        If fclsMain.blnMissionLoaded Then
            numRouteStpt9.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' The taxi editors are shown with no load check; FillTaxi exits on its own when nothing is
    ''' loaded.
    ''' </summary>
    Private Sub lblRwyTaxiTime1_Click(sender As Object, e As EventArgs) Handles lblRwyTaxiTime1.Click
        HideRouteStpts()
        HideTaxi()
        numTaxi1.Visible = True
    End Sub

    Private Sub lblRwyTaxiTime2_Click(sender As Object, e As EventArgs) Handles lblRwyTaxiTime2.Click
        HideRouteStpts()
        HideTaxi()
        numTaxi2.Visible = True
    End Sub

    ''' <summary>
    ''' Both column headers go through SetSwing, so clicking either one changes the mode of all nine
    ''' rows.
    ''' </summary>
    Private Sub lblLat_Click(sender As Object, e As EventArgs) Handles lblLat.Click
        SetSwing()
    End Sub

    Private Sub lblLon_Click(sender As Object, e As EventArgs) Handles lblLon.Click
        SetSwing()
    End Sub

    '... Default
    Private Sub txtRwyTaxiTime1_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' No Handles clause wires this method, so it only runs if attached with AddHandler. Unlike
        ' the label handlers, it leaves the route selectors as they are.
        HideTaxi()
        numTaxi1.Visible = True
    End Sub

    Private Sub txtRwyTaxiTime2_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        HideTaxi()
        numTaxi2.Visible = True
    End Sub

    ''' <summary>
    ''' Hovering either runway field closes any open taxi or route editor.
    ''' </summary>
    Private Sub txtRwy1_MouseHover(sender As Object, e As EventArgs) Handles txtRwy1.MouseHover
        HideTaxi()
        HideRouteStpts()
    End Sub

    Private Sub txtRwy2_MouseHover(sender As Object, e As EventArgs) Handles txtRwy2.MouseHover
        HideTaxi()
        HideRouteStpts()
    End Sub

    '...fltPlan Pics
    Private Sub picReformPlan_Click(sender As Object, e As EventArgs) Handles picReformPlan.Click
        ' The dialog opens in the PlanPic folder, and ReformPlan.jpg is preselected only when it
        ' exists. A cancelled dialog leaves the current picture as it is.
        Dim FD As New OpenFileDialog
        Dim strPlanPicPath, strPlanPicFile As String

        ' "PlanPic\" is appended directly, so DataCardPath must already end with a path separator.
        strPlanPicPath = fclsMain.DataCardPath & "PlanPic\"
        strPlanPicFile = strPlanPicPath & "ReformPlan.jpg"

        FD.InitialDirectory = strPlanPicPath

        If File.Exists(strPlanPicFile) Then
            FD.FileName = strPlanPicFile
        End If

        If FD.ShowDialog() = DialogResult.OK Then
            LoadReformPlan(FD.FileName)
        End If

    End Sub

    ''' <summary>
    ''' Same flow as the reform picture, using HoldingPlan.jpg and LoadHoldingPlan.
    ''' </summary>
    Private Sub picHoldingPlan_Click(sender As Object, e As EventArgs) Handles picHoldingPlan.Click
        Dim FD As New OpenFileDialog
        Dim strPlanPicPath, strPlanPicFile As String

        strPlanPicPath = fclsMain.DataCardPath & "PlanPic\"
        strPlanPicFile = strPlanPicPath & "HoldingPlan.jpg"

        FD.InitialDirectory = strPlanPicPath

        If File.Exists(strPlanPicFile) Then
            FD.FileName = strPlanPicFile
        End If

        If FD.ShowDialog() = DialogResult.OK Then
            LoadHoldingPlan(FD.FileName)
        End If

    End Sub

    Private Sub picIngressPlan_Click(sender As Object, e As EventArgs) Handles picIngressPlan.Click
        Dim FD As New OpenFileDialog
        Dim strPlanPicPath, strPlanPicFile As String

        strPlanPicPath = fclsMain.DataCardPath & "PlanPic\"
        strPlanPicFile = strPlanPicPath & "IngressPlan.jpg"

        FD.InitialDirectory = strPlanPicPath
        ' Unlike the other two pictures, the file name is filled in even when IngressPlan.jpg is
        ' absent, so the dialog opens with that name typed in.
        FD.FileName = strPlanPicFile

        If FD.ShowDialog() = DialogResult.OK Then
            LoadIngressPlan(FD.FileName)
        End If
    End Sub


End Class
