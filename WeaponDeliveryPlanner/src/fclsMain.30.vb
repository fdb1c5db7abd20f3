' Hit-tests the mouse position against the map's objects and shows a tooltip or menu for the first
' object found. Categories are tried in a fixed order: steerpoints, line points, PPTs and their
' intelligence, SAM and radar layers, tankers, JSTARs, airports, then VORTACs, and only visible
' layers are tested. Most tests use CurFeet with a square box of ±10000 or ±5000 feet; objectives
' and navaids use the grid position CurPos with the small tolerance intTol. A hit writes shared
' state for other handlers, above all MouseCont and, depending on the category, PptType, PptMap,
' AirportMap, SelIntelPPT or TcnMouseCont, and then returns at once. Only when nothing is hit does
' the method reach the bullseye readout, hide lblInfo and clear any navaid highlight.
Imports System.Runtime.InteropServices
Partial Public Class fclsMain
    Inherits System.Windows.Forms.Form

#Region " Wnd Proc "

    ''' <summary>
    ''' Returns on the first match, so the order of the blocks below sets priority when objects
    ''' overlap: a steerpoint under a tanker track wins over the tanker. Each category that matches
    ''' sets MouseCont to its own tag ("STPT", "Line", "PPT", "AfPPT", "NoRadPPT", "OwnPPT",
    ''' "EnemySearchPPT", "Tanker", "JSTAR", "APT", "TCN"). Code that reads MouseCont, PptMap or
    ''' SelIntelPPT afterwards must read them against this tag, because the same index field points
    ''' into different tables in different categories.
    ''' </summary>
    Private Sub MouseContact()
        ' intPosX and intPosY are screen pixels for placing popups. They are a separate space from
        ' both CurPos (grid units) and CurFeet (feet), which the hit tests use.
        Dim intPosX, intPosY As Integer
        ' x and y are the grid position. They are used for the objective and navaid tests and for
        ' the bullseye readout, while the other layers compare against CurFeet instead.
        Dim x As Integer = CurPos.X
        Dim y As Integer = CurPos.Y
        ' Both are cleared first, so that when no object is hit the caller sees empty strings
        ' rather than the tags of the previous mouse move.
        MouseCont = ""
        PptType = ""
        Dim intTol As Integer
        ' The tolerance is in CurPos grid units and is inclusive on both sides. With intTol = 2,
        ' an objective at x = 48 matches any cursor x from 46 to 50.
        If blnLargeThr Then
            intTol = 3
        Else
            intTol = 2
        End If

        ' Popups sit 20 px right and 25 px below the mouse. If a 100 px box would then cross the
        ' right or bottom edge of cntMap, it is moved back by 100 px. Example: width 800,
        ' MousePos.X 700 gives 720, and since 820 > 800 the popup goes to 620.
        intPosX = MousePos.X + 20
        intPosY = MousePos.Y + 25
        If intPosX + 100 > cntMap.Width Then intPosX -= 100
        If intPosY + 100 > cntMap.Height Then intPosY -= 100

        Dim sngX As Single
        Dim sngY As Single

        'Mouse is over the STPT
        If chbSTPT.Checked Then
            Dim t As String
            ' Steerpoint slots 0 to 24 are shown to the user as STPT 1 to 25. Both tblCampSTPT and
            ' tblMissionSTPT are indexed over this whole range.
            For i As Integer = 0 To 24

                'time
                t = "unknown"
                ' A time is only available when a flight is selected and the slot index is below
                ' that flight's waypoint count. Otherwise the label shows "unknown". Example:
                ' numWaypoints = 8 gives times for STPT 1 to 8 and "unknown" for STPT 9 to 25.
                If SelFlightNr <> -1 AndAlso i < FlightTable(SelFlightNr).numWaypoints Then
                    t = L.GetTimeDay(FlightTable(SelFlightNr).waypoints(i).Depart)
                    Dim speed As String = FlightTable(SelFlightNr).waypoints(i).Speed
                End If

                ' chbCallsign picks which data the hit test uses: the campaign tables when
                ' checked, the mission tables when not. The two branches are otherwise identical,
                ' so a change to one normally needs the same change in the other.
                If chbCallsign.Checked Then
                    ' The hit box is a 20000 ft square centred on the steerpoint, edges included.
                    ' A cursor 10000 ft east of the point still matches; 10001 ft does not.
                    If CurFeet.X >= tblCampSTPT(i).FalconX - 10000 And CurFeet.X <= tblCampSTPT(i).FalconX + 10000 Then
                        If CurFeet.Y >= tblCampSTPT(i).FalconY - 10000 And CurFeet.Y <= tblCampSTPT(i).FalconY + 10000 Then
                            Cursor = Cursors.Hand
                            ' Setting AirportMap to -1 tells airport-related code that the cursor
                            ' is no longer over an airport.
                            AirportMap = -1
                            lblInfo.Location = New Point(intPosX, intPosY)
                            ' The label has four lines: number, action text, altitude, time, and
                            ' then the stored North/East strings. The altitude is shown as the
                            ' absolute value of FalconZ, so a stored value of -5000 displays as
                            ' 5000.
                            lblInfo.Text = "STPT: " & i + 1 & Chr(13) & Chr(10) & "Action: " & L.ActionString(tblCampSTPT(i).Action) & _
                            Chr(13) & Chr(10) & "ALT: " & Math.Abs(tblCampSTPT(i).FalconZ) & Chr(13) & Chr(10) & _
                            "Time: " & t & Chr(13) & Chr(10) & _
                            "N" & tblCampSTPT(i).North & " E" & tblCampSTPT(i).East
                            MouseCont = "STPT"

                            ' While lsbSelect is open the hit is still recorded in MouseCont and
                            ' the cursor still changes, but the tooltip stays hidden.
                            If lsbSelect.Visible Then
                                lblInfo.Visible = False
                            Else
                                lblInfo.Visible = True
                            End If
                            ' Returning here skips every later category, the bullseye update and
                            ' the final hiding of lblInfo. The label just filled in therefore
                            ' stays on screen until the next call.
                            Return
                        End If
                    End If
                Else
                    ' This is the mission-table version of the same 20000 ft box test. It fills
                    ' the label from tblMissionSTPT, with the same layout as the campaign branch.
                    If CurFeet.X >= tblMissionSTPT(i).FalconX - 10000 And CurFeet.X <= tblMissionSTPT(i).FalconX + 10000 Then
                        If CurFeet.Y >= tblMissionSTPT(i).FalconY - 10000 And CurFeet.Y <= tblMissionSTPT(i).FalconY + 10000 Then
                            Cursor = Cursors.Hand
                            AirportMap = -1
                            lblInfo.Location = New Point(intPosX, intPosY)
                            lblInfo.Text = "STPT: " & i + 1 & Chr(13) & Chr(10) & "Action: " & L.ActionString(tblMissionSTPT(i).Action) & _
                            Chr(13) & Chr(10) & "ALT: " & Math.Abs(tblMissionSTPT(i).FalconZ) & Chr(13) & Chr(10) & _
                            "Time: " & t & Chr(13) & Chr(10) & _
                            "N" & tblMissionSTPT(i).North & " E" & tblMissionSTPT(i).East
                            MouseCont = "STPT"

                            If lsbSelect.Visible Then
                                lblInfo.Visible = False
                            Else
                                lblInfo.Visible = True
                            End If
                            Return
                        End If
                    End If
                End If
            Next
        End If

        'Mouse is over a line
        If chbLine.Checked Then
            Dim strT As String
            Dim strN As String
            For i As Integer = 0 To 23
                strT = "Line:"
                ' Waypoint numbers shown for line points run from 31 to 54. Example: i = 7 gives
                ' "Line: 2 " and "Wpt nr: 38". The integer is converted to a string on assignment.
                strN = i + 31
                ' The four branches together cover every i from 0 to 23, so the "Line:" default
                ' set just above is always overwritten.
                If i < 6 Then
                    strT = "Line: 1 "
                ElseIf i >= 6 And i < 12 Then
                    strT = "Line: 2 "
                ElseIf i >= 12 And i < 18 Then
                    strT = "Line: 3 "
                ElseIf i >= 18 Then
                    strT = "Line: 4 "
                End If

                ' As with steerpoints, chbCallsign chooses the campaign line table over the
                ' mission line table. The hit box is again ±10000 ft.
                If chbCallsign.Checked Then
                    If CurFeet.X >= tblCampLine(i).FalconX - 10000 And CurFeet.X <= tblCampLine(i).FalconX + 10000 Then
                        If CurFeet.Y >= tblCampLine(i).FalconY - 10000 And CurFeet.Y <= tblCampLine(i).FalconY + 10000 Then
                            Cursor = Cursors.Hand
                            AirportMap = -1
                            lblInfo.Location = New Point(intPosX, intPosY)
                            ' The line tooltip carries no altitude or time, only the line name,
                            ' waypoint number and position.
                            lblInfo.Text = strT & Chr(13) & Chr(10) & "Wpt nr: " & strN & _
                            Chr(13) & Chr(10) & _
                            "N" & tblCampLine(i).North & " E" & tblCampLine(i).East
                            MouseCont = "Line"
                            If lsbSelect.Visible Then
                                lblInfo.Visible = False
                            Else
                                lblInfo.Visible = True
                            End If
                            Return
                        End If
                    End If
                Else
                    ' This is the mission-table version of the line hit test. Any change to the
                    ' box size or the label text needs to be mirrored in the campaign branch
                    ' above.
                    If CurFeet.X >= tblMissionLine(i).FalconX - 10000 And CurFeet.X <= tblMissionLine(i).FalconX + 10000 Then
                        If CurFeet.Y >= tblMissionLine(i).FalconY - 10000 And CurFeet.Y <= tblMissionLine(i).FalconY + 10000 Then
                            Cursor = Cursors.Hand
                            AirportMap = -1
                            lblInfo.Location = New Point(intPosX, intPosY)
                            lblInfo.Text = strT & Chr(13) & Chr(10) & "Wpt nr: " & strN & _
                            Chr(13) & Chr(10) & _
                            "N" & tblMissionLine(i).North & " E" & tblMissionLine(i).East
                            MouseCont = "Line"
                            If lsbSelect.Visible Then
                                lblInfo.Visible = False
                            Else
                                lblInfo.Visible = True
                            End If
                            Return
                        End If
                    End If
                End If
            Next
        End If

        ' strName is declared at this level because the airport code further down also assigns it.
        Dim strName As String
        If chbPPT.Checked Then
            ' There are 15 PPT slots, shown to the user as PPT 56 to 70. Example: i = 0 is
            ' labelled "PPT: 56".
            For i As Integer = 0 To 14
                If chbCallsign.Checked Then
                    If CurFeet.X >= tblCampPPT(i).FalconX - 10000 And CurFeet.X <= tblCampPPT(i).FalconX + 10000 Then
                        If CurFeet.Y >= tblCampPPT(i).FalconY - 10000 And CurFeet.Y <= tblCampPPT(i).FalconY + 10000 Then
                            Cursor = Cursors.Hand
                            AirportMap = -1
                            ' For a plain PPT hit, PptMap is the index into tblCampPPT or
                            ' tblMissionPPT, depending on chbCallsign.
                            PptMap = i
                            lblInfo.Location = New Point(intPosX, intPosY)
                            ' The elevation is FalconZ negated and rounded to whole feet. Example:
                            ' FalconZ = -1234.6 displays as "Elv 1235'".
                            lblInfo.Text = "PPT: " & i + 56 & " " & tblCampPPT(i).Name & Chr(13) & Chr(10) & _
                            "N" & tblCampPPT(i).North & " E" & tblCampPPT(i).East & Chr(13) & Chr(10) & _
                            "Elv " & CStr(Math.Round(tblCampPPT(i).FalconZ * -1, 0)) & "'"
                            MouseCont = "PPT"
                            ' PptType holds the PPT's name so later handlers know which kind was
                            ' hovered. It was reset to "" at the start, so it is non-empty only on
                            ' a PPT-type hit.
                            PptType = tblCampPPT(i).Name
                            If lsbSelect.Visible Then
                                lblInfo.Visible = False
                            Else
                                lblInfo.Visible = True
                            End If
                            Return
                        End If
                    End If
                Else
                    ' This mission-table branch differs from the campaign one only in the table it
                    ' reads. PptMap and PptType are set the same way.
                    If CurFeet.X >= tblMissionPPT(i).FalconX - 10000 And CurFeet.X <= tblMissionPPT(i).FalconX + 10000 Then
                        If CurFeet.Y >= tblMissionPPT(i).FalconY - 10000 And CurFeet.Y <= tblMissionPPT(i).FalconY + 10000 Then
                            Cursor = Cursors.Hand
                            AirportMap = -1
                            PptMap = i
                            lblInfo.Location = New Point(intPosX, intPosY)
                            lblInfo.Text = "PPT: " & i + 56 & " " & tblMissionPPT(i).Name & Chr(13) & Chr(10) & _
                            "N" & tblMissionPPT(i).North & " E" & tblMissionPPT(i).East & Chr(13) & Chr(10) & _
                            "Elv " & CStr(Math.Round(tblMissionPPT(i).FalconZ * -1, 0)) & "'"
                            MouseCont = "PPT"
                            PptType = tblMissionPPT(i).Name
                            If lsbSelect.Visible Then
                                lblInfo.Visible = False
                            Else
                                lblInfo.Visible = True
                            End If
                            Return
                        End If
                    End If
                End If
            Next

            'Intelligence
            For i As Integer = 0 To tblAF_PPT.Length - 1
                ' The intelligence PPTs are only scanned when chbPPT is checked, but they need no
                ' checkbox of their own. They use the same ±10000 ft box as the PPTs above.
                If CurFeet.X >= tblAF_PPT(i).FalconX - 10000 And CurFeet.X <= tblAF_PPT(i).FalconX + 10000 Then
                    If CurFeet.Y >= tblAF_PPT(i).FalconY - 10000 And CurFeet.Y <= tblAF_PPT(i).FalconY + 10000 Then
                        Cursor = Cursors.Hand
                        AirportMap = -1
                        ' For this category PptMap and SelIntelPPT both hold the index into
                        ' tblAF_PPT, not into the PPT tables.
                        PptMap = i
                        lblInfo.Location = New Point(intPosX, intPosY)
                        ' The label title is the name followed, in parentheses, by NameId with the
                        ' text from L.GetNumExt appended.
                        lblInfo.Text = tblAF_PPT(i).Name & " (" & tblAF_PPT(i).NameId & L.GetNumExt(tblAF_PPT(i).NameId) & ")" & Chr(13) & Chr(10) & _
                        "N" & tblAF_PPT(i).North & " E" & tblAF_PPT(i).East & Chr(13) & Chr(10) & _
                        "Elv " & CStr(Math.Round(tblAF_PPT(i).FalconZ * -1, 0)) & "'"

                        MouseCont = "AfPPT"
                        PptType = tblAF_PPT(i).Name
                        If lsbSelect.Visible Then
                            lblInfo.Visible = False
                        Else
                            lblInfo.Visible = True
                        End If
                        SelIntelPPT = i
                        Return
                    Else
                        ' Each miss overwrites SelIntelPPT with -1. A full pass without a hit
                        ' therefore leaves it at -1, unless the table is empty, in which case it
                        ' keeps its previous value.
                        SelIntelPPT = -1
                    End If
                Else
                    SelIntelPPT = -1
                End If
            Next

            'Non-Radar Sams
            If chbShowSamNoRadar.Checked Then
                ' SAMs without radar are tested only when both chbPPT and chbShowSamNoRadar are
                ' checked. A hit sets MouseCont to "NoRadPPT" and the indices point into
                ' tblSamNoRadar.
                For i As Integer = 0 To tblSamNoRadar.Length - 1
                    If CurFeet.X >= tblSamNoRadar(i).FalconX - 10000 And CurFeet.X <= tblSamNoRadar(i).FalconX + 10000 Then
                        If CurFeet.Y >= tblSamNoRadar(i).FalconY - 10000 And CurFeet.Y <= tblSamNoRadar(i).FalconY + 10000 Then
                            Cursor = Cursors.Hand
                            AirportMap = -1
                            ' PptMap and SelIntelPPT are reused here as indices into
                            ' tblSamNoRadar. Consumers must check MouseCont before using them.
                            PptMap = i
                            lblInfo.Location = New Point(intPosX, intPosY)
                            lblInfo.Text = tblSamNoRadar(i).Name & Chr(13) & Chr(10) & _
                            "N" & tblSamNoRadar(i).North & " E" & tblSamNoRadar(i).East & Chr(13) & Chr(10) & _
                            "Elv " & CStr(Math.Round(tblSamNoRadar(i).FalconZ * -1, 0)) & "'"

                            MouseCont = "NoRadPPT"
                            PptType = tblSamNoRadar(i).Name
                            If lsbSelect.Visible Then
                                lblInfo.Visible = False
                            Else
                                lblInfo.Visible = True
                            End If
                            SelIntelPPT = i
                            Return
                        Else
                            ' The same miss handling as the intelligence loop applies, so a scan
                            ' with no hit leaves SelIntelPPT at -1 for a non-empty table.
                            SelIntelPPT = -1
                        End If
                    Else
                        SelIntelPPT = -1
                    End If
                Next
            End If

            'Ownside Sams
            If chbShowSamOwnside.Checked Then
                ' Own-side SAMs are scanned only when chbShowSamOwnside is also checked. A hit
                ' sets MouseCont to "OwnPPT" and the indices point into tblSamOwnSide.
                For i As Integer = 0 To tblSamOwnSide.Length - 1
                    If CurFeet.X >= tblSamOwnSide(i).FalconX - 10000 And CurFeet.X <= tblSamOwnSide(i).FalconX + 10000 Then
                        If CurFeet.Y >= tblSamOwnSide(i).FalconY - 10000 And CurFeet.Y <= tblSamOwnSide(i).FalconY + 10000 Then
                            Cursor = Cursors.Hand
                            AirportMap = -1
                            PptMap = i
                            lblInfo.Location = New Point(intPosX, intPosY)
                            lblInfo.Text = tblSamOwnSide(i).Name & Chr(13) & Chr(10) & _
                            "N" & tblSamOwnSide(i).North & " E" & tblSamOwnSide(i).East & Chr(13) & Chr(10) & _
                            "Elv " & CStr(Math.Round(tblSamOwnSide(i).FalconZ * -1, 0)) & "'"

                            MouseCont = "OwnPPT"
                            PptType = tblSamOwnSide(i).Name
                            If lsbSelect.Visible Then
                                lblInfo.Visible = False
                            Else
                                lblInfo.Visible = True
                            End If
                            SelIntelPPT = i
                            Return
                        Else
                            SelIntelPPT = -1
                        End If
                    Else
                        SelIntelPPT = -1
                    End If
                Next
            End If

            'Search Radar
            If chbSearch.Checked Then
                ' Enemy search radars are scanned only when chbSearch is also checked, with the
                ' same ±10000 ft box. Here the indices point into tblEnemySearchRadar.
                For i As Integer = 0 To tblEnemySearchRadar.Length - 1
                    If CurFeet.X >= tblEnemySearchRadar(i).FalconX - 10000 And CurFeet.X <= tblEnemySearchRadar(i).FalconX + 10000 Then
                        If CurFeet.Y >= tblEnemySearchRadar(i).FalconY - 10000 And CurFeet.Y <= tblEnemySearchRadar(i).FalconY + 10000 Then
                            Cursor = Cursors.Hand
                            AirportMap = -1
                            ' This is the last of the PPT-type layers. If none of them matched,
                            ' control continues to tankers and the other non-PPT categories.
                            PptMap = i
                            lblInfo.Location = New Point(intPosX, intPosY)
                            lblInfo.Text = tblEnemySearchRadar(i).Name & Chr(13) & Chr(10) & _
                            "N" & tblEnemySearchRadar(i).North & " E" & tblEnemySearchRadar(i).East & Chr(13) & Chr(10) & _
                            "Elv " & CStr(Math.Round(tblEnemySearchRadar(i).FalconZ * -1, 0)) & "'"

                            MouseCont = "EnemySearchPPT"
                            PptType = tblEnemySearchRadar(i).Name
                            If lsbSelect.Visible Then
                                lblInfo.Visible = False
                            Else
                                lblInfo.Visible = True
                            End If
                            SelIntelPPT = i
                            Return
                        Else
                            SelIntelPPT = -1
                        End If
                    Else
                        SelIntelPPT = -1
                    End If
                Next
            End If
        End If

        'Return the Tankers
        If chbTankers.Checked Then
            ' The tanker tracks are only scanned once tblTankerTrack has been filled.
            If tblTankerTrack IsNot Nothing Then
            If chbTankers.Checked Then
                ' Any exception inside the scan is caught and ignored. The remaining tankers are
                ' then skipped and control falls through to the JSTAR check with MouseCont still
                ' empty.
                Try
                    For i As Integer = 0 To tblTankerTrack.Length - 1
                        ' Each tanker track has four anchor points, each tested with a smaller
                        ' ±5000 ft box. The first anchor that matches an on-station track ends the
                        ' method.
                        If CurFeet.X >= tblTankerTrack(i).FalconX_1 - 5000 And CurFeet.X <= tblTankerTrack(i).FalconX_1 + 5000 Then
                            If CurFeet.Y >= tblTankerTrack(i).FalconY_1 - 5000 And CurFeet.Y <= tblTankerTrack(i).FalconY_1 + 5000 Then
                                ' Tracks that are not on station never react to the mouse, even
                                ' when the cursor is inside one of their boxes.
                                If tblTankerTrack(i).OnStation Then
                                    ' When the tanker menu is already open it is left untouched so
                                    ' the user can pick from it, and only lblInfo is hidden.
                                    ' Otherwise the menu is rebuilt at the popup position.
                                    If lsbTanker.Visible Then
                                        lblInfo.Visible = False
                                    Else
                                        lsbTanker.Items.Clear()
                                        lsbTanker.Items.Add(tblTankerTrack(i).Name)
                                        lsbTanker.Items.Add("Add to line 1")
                                        lsbTanker.Items.Add("Add to line 2")
                                        lsbTanker.Items.Add("Add to line 3")
                                        lsbTanker.Items.Add("Add to line 4")
                                        ' The fixed 100 × 100 size matches the 100 px margin used
                                        ' when the popup position was clamped to cntMap.
                                        lsbTanker.Width = 100
                                        lsbTanker.Height = 100
                                        lsbTanker.Location = New Point(intPosX, intPosY)
                                        lsbTanker.Visible = True
                                    End If

                                    ' MouseCont is set to "Tanker" whether the menu was rebuilt or
                                    ' was already open.
                                    MouseCont = "Tanker"

                                    Exit Sub
                                End If
                            End If
                        End If
                        ' The second anchor repeats the first anchor's test and menu-building. All
                        ' four anchors must stay in step when the menu changes.
                        If CurFeet.X >= tblTankerTrack(i).FalconX_2 - 5000 And CurFeet.X <= tblTankerTrack(i).FalconX_2 + 5000 Then
                            If CurFeet.Y >= tblTankerTrack(i).FalconY_2 - 5000 And CurFeet.Y <= tblTankerTrack(i).FalconY_2 + 5000 Then
                                If tblTankerTrack(i).OnStation Then
                                    If lsbTanker.Visible Then
                                        lblInfo.Visible = False
                                    Else
                                        lsbTanker.Items.Clear()
                                        lsbTanker.Items.Add(tblTankerTrack(i).Name)
                                        lsbTanker.Items.Add("Add to line 1")
                                        lsbTanker.Items.Add("Add to line 2")
                                        lsbTanker.Items.Add("Add to line 3")
                                        lsbTanker.Items.Add("Add to line 4")
                                        lsbTanker.Width = 100
                                        lsbTanker.Height = 100
                                        lsbTanker.Location = New Point(intPosX, intPosY)
                                        lsbTanker.Visible = True
                                    End If

                                    MouseCont = "Tanker"
                                    Exit Sub
                                End If
                            End If
                        End If
                        ' The third anchor point uses the same ±5000 ft box and the same menu as
                        ' the first two.
                        If CurFeet.X >= tblTankerTrack(i).FalconX_3 - 5000 And CurFeet.X <= tblTankerTrack(i).FalconX_3 + 5000 Then
                            If CurFeet.Y >= tblTankerTrack(i).FalconY_3 - 5000 And CurFeet.Y <= tblTankerTrack(i).FalconY_3 + 5000 Then
                                If tblTankerTrack(i).OnStation Then
                                    If lsbTanker.Visible Then
                                        lblInfo.Visible = False
                                    Else
                                        lsbTanker.Items.Clear()
                                        lsbTanker.Items.Add(tblTankerTrack(i).Name)
                                        lsbTanker.Items.Add("Add to line 1")
                                        lsbTanker.Items.Add("Add to line 2")
                                        lsbTanker.Items.Add("Add to line 3")
                                        lsbTanker.Items.Add("Add to line 4")
                                        lsbTanker.Width = 100
                                        lsbTanker.Height = 100
                                        lsbTanker.Location = New Point(intPosX, intPosY)
                                        lsbTanker.Visible = True
                                    End If

                                    MouseCont = "Tanker"
                                    Exit Sub
                                End If
                            End If
                        End If
                        ' The fourth and last anchor point of the track is tested the same way. If
                        ' no anchor of any track matches, the loop ends and control moves on to
                        ' JSTARs.
                        If CurFeet.X >= tblTankerTrack(i).FalconX_4 - 5000 And CurFeet.X <= tblTankerTrack(i).FalconX_4 + 5000 Then
                            If CurFeet.Y >= tblTankerTrack(i).FalconY_4 - 5000 And CurFeet.Y <= tblTankerTrack(i).FalconY_4 + 5000 Then
                                If tblTankerTrack(i).OnStation Then
                                    If lsbTanker.Visible Then
                                        lblInfo.Visible = False
                                    Else
                                        lsbTanker.Items.Clear()
                                        lsbTanker.Items.Add(tblTankerTrack(i).Name)
                                        lsbTanker.Items.Add("Add to line 1")
                                        lsbTanker.Items.Add("Add to line 2")
                                        lsbTanker.Items.Add("Add to line 3")
                                        lsbTanker.Items.Add("Add to line 4")
                                        lsbTanker.Width = 100
                                        lsbTanker.Height = 100
                                        lsbTanker.Location = New Point(intPosX, intPosY)
                                        lsbTanker.Visible = True
                                    End If

                                    MouseCont = "Tanker"
                                    Exit Sub
                                End If
                            End If
                        End If
                    Next
                Catch ex As Exception

                End Try
            End If
            End If
        End If
        'Return the Jstars
        If chbJstars.Checked Then
            ' JSTAR tracks are tested only when tblJSTARTrack exists. Each track is tested at a
            ' single centre point with a ±5000 ft box.
            If tblJSTARTrack IsNot Nothing Then
            If chbJstars.Checked Then
                ' As with tankers, an exception during the scan is swallowed and control falls
                ' through to the airport check.
                Try
                    For i As Integer = 0 To tblJSTARTrack.Length - 1
                        If CurFeet.X >= tblJSTARTrack(i).CenterX - 5000 And CurFeet.X <= tblJSTARTrack(i).CenterX + 5000 Then
                            If CurFeet.Y >= tblJSTARTrack(i).CenterY - 5000 And CurFeet.Y <= tblJSTARTrack(i).CenterY + 5000 Then
                                If tblJSTARTrack(i).OnStation Then
                                    ' A JSTAR tooltip shows only the track name. Unlike the other
                                    ' hits, it is made visible even while lsbSelect is open.
                                    lblInfo.Location = New Point(intPosX, intPosY)
                                    lblInfo.Text = tblJSTARTrack(i).Name
                                    lblInfo.Visible = True
                                    MouseCont = "JSTAR"
                                    Exit Sub
                                End If
                            End If
                        End If
                    Next
                Catch ex As Exception

                End Try
            End If
            End If
        End If

        'Check if is on a Airport or Airstrip
        If chbApt.Checked Or chbAirstrips.Checked Then
            ' These locals are shared by both airport paths. The GND/APP/LSO/OPS/ATIS strings
            ' start as bare labels and are replaced only when the MinorPart/Build condition below
            ' holds.
            Dim msg As String = ""
            Dim s As String = ""
            Dim strNum As String
            Dim strNorthEast As String
            Dim tcn As String
            Dim uhf As String = ""
            Dim vhf As String = ""
            Dim runway1 As String
            Dim runway2 As String
            Dim runway3 As String
            Dim runway4 As String
            Dim z As String
            Dim cid As Integer
            Dim rid As Integer
            Dim ctid As Integer
            Dim ilsFr1 As Integer
            Dim ilsFr2 As Integer
            Dim ilsFr3 As Integer
            Dim ilsFr4 As Integer
            Dim rng As String
            Dim iD As Integer
            Dim strGND As String = "GND:"
            Dim strAPP As String = "APP:"
            Dim strLSO As String = "LSO:"
            Dim strOPS As String = "OPS:"
            Dim strATIS As String = "ATIS:"
            ' There are two ways to find an airport. With no objectives loaded, or when
            ' blnThrFound is False, AirportTable is scanned directly in feet. Otherwise
            ' ObjectiveTable is scanned in grid units and the matching airport is then looked up
            ' by campId.
            If ObjectiveTable.Length = 0 Or blnThrFound = False Then

                For i As Integer = 0 To AirportTable.Length - 1
                    ' An airport is considered only when its country's row in CountryTable belongs
                    ' to the current theatre, intTheaterID.
                    rid = GetCountryRow(AirportTable(i).countryId)

                    If CountryTable(rid).theaterId = intTheaterID Then
                        ' Airports use a ±5000 ft box around their stored x and y.
                        If CurFeet.X >= AirportTable(i).x - 5000 And CurFeet.X <= AirportTable(i).x + 5000 Then
                            If CurFeet.Y >= AirportTable(i).y - 5000 And CurFeet.Y <= AirportTable(i).y + 5000 Then
                                Cursor = Cursors.Hand
                                AirportMap = i
                                iD = -1
                                ' FeetToCoordsBoth takes y before x. Its combined result is then
                                ' split with GetNorthDeg and GetEastDeg into the "N… - E…" line.
                                strNorthEast = objC.FeetToCoordsBoth(AirportTable(i).y, AirportTable(i).x)
                                strNum = "N" & objC.GetNorthDeg(strNorthEast) & " - E" & objC.GetEastDeg(strNorthEast)
                                cid = AirportTable(i).countryId
                                ctid = GetCountryRow(cid)

                                ' The scan has no early exit, so when several arrStatIls entries
                                ' share the campId the last one wins. iD stays -1 when none match,
                                ' and the airport's own fields are used instead.
                                For j As Integer = 0 To arrStatIls.Length - 1
                                    If AirportTable(i).campId = arrStatIls(j).CampId Then
                                        iD = j
                                    End If
                                Next j

                                strName = L.FixName(AirportTable(i).name)

                                If iD = -1 Then
                                    ' TACAN is shown as "---" when the band is "Y" or the range is
                                    ' 0, but the range text is still added. Example: channel 42,
                                    ' band "X", range 60 gives "TCN: 42X" and " Rng: 60nm".
                                    If AirportTable(i).tcnBand = "Y" Then
                                        tcn = "TCN: ---"
                                    ElseIf AirportTable(i).tcnRange = 0 Then
                                        tcn = "TCN: ---"
                                    Else
                                        tcn = "TCN: " & AirportTable(i).tcnChnl & AirportTable(i).tcnBand
                                    End If
                                    rng = " Rng: " & AirportTable(i).tcnRange & "nm"
                                Else
                                    If arrStatIls(iD).TCN_Band = "Y" Then
                                        tcn = "TCN: ---"
                                    ElseIf arrStatIls(iD).TCN_Range = 0 Then
                                        tcn = "TCN: ---"
                                    Else
                                        tcn = "TCN: " & arrStatIls(iD).TCN_Channel & arrStatIls(iD).TCN_Band
                                    End If
                                    rng = " Rng: " & arrStatIls(iD).TCN_Range & "nm"
                                End If
                               
                                ' When a matching arrStatIls entry exists, its radio values take
                                ' priority over those in AirportTable for every field below.
                                If iD = -1 Then
                                    If AirportTable(i).uhf = 0 Then
                                        uhf = "UHF: ---"
                                    Else
                                        ' Frequencies are stored as integers and shown divided by
                                        ' 1000 with three decimals. Example: 251000 shows as
                                        ' "251.000", and 0 shows as "---".
                                        uhf = "UHF: " & Format(AirportTable(i).uhf / 1000, "#.000")
                                    End If
                                Else
                                    If arrStatIls(iD).UHF = 0 Then
                                        uhf = "UHF: ---"
                                    Else
                                        uhf = "UHF: " & Format(arrStatIls(iD).UHF / 1000, "#.000")
                                    End If
                                End If

                                If iD = -1 Then
                                    If AirportTable(i).vhf = 0 Then
                                        vhf = "VHF: ---"
                                    Else
                                        vhf = "VHF: " & Format(AirportTable(i).vhf / 1000, "#.000")
                                    End If
                                Else
                                    If arrStatIls(iD).VHF = 0 Then
                                        vhf = "VHF: ---"
                                    Else
                                        vhf = "VHF: " & Format(arrStatIls(iD).VHF / 1000, "#.000")
                                    End If
                                End If

                                ' The separate ground, approach, LSO, ops and ATIS frequencies are
                                ' filled only when MinorPart is at least 34 and Build exceeds
                                ' 16500. The same condition later picks the layout that shows
                                ' them.
                                If MinorPart >= 34 And Build > 16500 Then
                                    If iD = -1 Then
                                        If AirportTable(i).GndUhf = 0 Then
                                            strGND = "GND: ---"
                                        Else
                                            strGND = "GND: " & Format(AirportTable(i).GndUhf / 1000, "#.000")
                                        End If

                                        If AirportTable(i).AppUhf = 0 Then
                                            strAPP = "APP: ---"
                                        Else
                                            strAPP = "APP: " & Format(AirportTable(i).AppUhf / 1000, "#.000")
                                        End If

                                        If AirportTable(i).LsoUhf = 0 Then
                                            strLSO = "LSO: ---"
                                        Else
                                            strLSO = "LSO: " & Format(AirportTable(i).LsoUhf / 1000, "#.000")
                                        End If

                                        If AirportTable(i).OpsUhf = 0 Then
                                            ' The label text here is "Ops:", not the "OPS:" of the
                                            ' default, so the two forms can both appear depending
                                            ' on the path taken.
                                            strOPS = "Ops: ---"
                                        Else
                                            strOPS = "Ops: " & Format(AirportTable(i).OpsUhf / 1000, "#.000")
                                        End If

                                        If AirportTable(i).AtisVhf = 0 Then
                                            strATIS = "ATIS: ---"
                                        Else
                                            strATIS = "ATIS: " & Format(AirportTable(i).AtisVhf / 1000, "#.000")
                                        End If
                                    Else
                                        If arrStatIls(iD).GroundUHF = 0 Then
                                            strGND = "GND: ---"
                                        Else
                                            strGND = "GND: " & Format(arrStatIls(iD).GroundUHF / 1000, "#.000")
                                        End If

                                        If arrStatIls(iD).ApproachUHF = 0 Then
                                            strAPP = "APP: ---"
                                        Else
                                            strAPP = "APP: " & Format(arrStatIls(iD).ApproachUHF / 1000, "#.000")
                                        End If

                                        If arrStatIls(iD).LsoUHF = 0 Then
                                            strLSO = "LSO: ---"
                                        Else
                                            strLSO = "LSO: " & Format(arrStatIls(iD).LsoUHF / 1000, "#.000")
                                        End If

                                        If arrStatIls(iD).OpsUHF = 0 Then
                                            strOPS = "Ops: ---"
                                        Else
                                            strOPS = "Ops: " & Format(arrStatIls(iD).OpsUHF / 1000, "#.000")
                                        End If

                                        If arrStatIls(iD).ATIS_freq_VHF = 0 Then
                                            strATIS = "ATIS: ---"
                                        Else
                                            strATIS = "ATIS: " & Format(arrStatIls(iD).ATIS_freq_VHF / 1000, "#.000")
                                        End If
                                    End If
                                End If

                                ' Airport elevation is printed as stored, with no sign change,
                                ' unlike the negated FalconZ used for PPTs.
                                z = "Elv: " & CStr(AirportTable(i).z) & "'"

                                ' All four runway slots are read. ILS frequencies are shown
                                ' divided by 100 with two decimals, so 10950 shows as "ILS
                                ' 109.50", and a runway whose ILS value is 0 gets no ILS text.
                                ilsFr1 = AirportTable(i).runway(0).ilsFreq
                                If ilsFr1 = 0 Then
                                    runway1 = "RWY: " & L.FixName(AirportTable(i).runway(0).nr)
                                Else
                                    runway1 = "RWY: " & L.FixName(AirportTable(i).runway(0).nr) & " ILS " & Format(ilsFr1 / 100, "#.00")
                                End If

                                ilsFr2 = AirportTable(i).runway(1).ilsFreq
                                If ilsFr2 = 0 Then
                                    runway2 = "RWY: " & L.FixName(AirportTable(i).runway(1).nr)
                                Else
                                    runway2 = "RWY: " & L.FixName(AirportTable(i).runway(1).nr) & " ILS " & Format(ilsFr2 / 100, "#.00")
                                End If

                                ilsFr3 = AirportTable(i).runway(2).ilsFreq
                                If ilsFr3 = 0 Then
                                    runway3 = "RWY: " & L.FixName(AirportTable(i).runway(2).nr)
                                Else
                                    runway3 = "RWY: " & L.FixName(AirportTable(i).runway(2).nr) & " ILS " & Format(ilsFr3 / 100, "#.00")
                                End If

                                ilsFr4 = AirportTable(i).runway(3).ilsFreq
                                If ilsFr4 = 0 Then
                                    runway4 = "RWY: " & L.FixName(AirportTable(i).runway(3).nr)
                                Else
                                    runway4 = "RWY: " & L.FixName(AirportTable(i).runway(3).nr) & " ILS " & Format(ilsFr4 / 100, "#.00")
                                End If

                                ' If the fourth runway's name, after FixName, equals "0", the
                                ' airport is shown with only two runways. The newer two-runway
                                ' layout also puts position before elevation and is the only one
                                ' that includes ATIS. The newer layouts show the UHF line but no
                                ' VHF line.
                                If MinorPart >= 34 And Build > 16500 Then
                                    If L.FixName(AirportTable(i).runway(3).nr) = "0" Then
                                        msg = strName & Chr(13) & Chr(10) & _
                                        strNum & Chr(13) & Chr(10) & _
                                        z & Chr(13) & Chr(10) & _
                                        strATIS & Chr(13) & Chr(10) & strGND & Chr(13) & Chr(10) & _
                                        uhf & Chr(13) & Chr(10) & strAPP & Chr(13) & Chr(10) & _
                                        strLSO & Chr(13) & Chr(10) & _
                                        strOPS & Chr(13) & Chr(10) & _
                                        tcn & rng & Chr(13) & Chr(10) & runway1 & Chr(13) & Chr(10) & _
                                        runway2
                                    Else
                                        msg = strName & Chr(13) & Chr(10) & _
                                        z & Chr(13) & Chr(10) & _
                                        strNum & Chr(13) & Chr(10) & _
                                        strGND & Chr(13) & Chr(10) & uhf & Chr(13) & Chr(10) & _
                                        strAPP & Chr(13) & Chr(10) & strLSO & Chr(13) & Chr(10) & _
                                        strOPS & Chr(13) & Chr(10) & _
                                        tcn & rng & Chr(13) & Chr(10) & runway1 & Chr(13) & Chr(10) & _
                                        runway2 & Chr(13) & Chr(10) & runway3 & Chr(13) & Chr(10) & _
                                        runway4
                                    End If

                                Else
                                    ' The older layout shows UHF and VHF on separate lines and
                                    ' leaves out the extra frequencies. Its runway count is chosen
                                    ' by the same "0" test.
                                    If L.FixName(AirportTable(i).runway(3).nr) = "0" Then
                                        msg = strName & Chr(13) & Chr(10) & strNum & Chr(13) & Chr(10) & _
                                            z & Chr(13) & Chr(10) & uhf & Chr(13) & Chr(10) & _
                                            vhf & Chr(13) & Chr(10) & _
                                            tcn & rng & Chr(13) & Chr(10) & runway1 & Chr(13) & Chr(10) & _
                                            runway2
                                    Else
                                        msg = strName & Chr(13) & Chr(10) & _
                                        z & Chr(13) & Chr(10) & strNum & Chr(13) & Chr(10) & _
                                        uhf & Chr(13) & Chr(10) & vhf & Chr(13) & Chr(10) & _
                                        tcn & rng & Chr(13) & Chr(10) & runway1 & Chr(13) & Chr(10) & _
                                        runway2 & Chr(13) & Chr(10) & runway3 & Chr(13) & Chr(10) & runway4
                                    End If
                                End If
                                lblInfo.Location = New Point(intPosX, intPosY)
                                ' In this path msg has always been filled by one of the four
                                ' layouts, so the label shows msg.
                                If msg = "" Then
                                    lblInfo.Text = s & Chr(13) & Chr(10) & strNum
                                Else
                                    lblInfo.Text = msg
                                End If
                                If lsbSelect.Visible Then
                                    lblInfo.Visible = False
                                Else
                                    lblInfo.Visible = True
                                End If
                                MouseCont = "APT"

                                ' AirportMap now holds the AirportTable index of the hovered
                                ' airport, and MouseCont is "APT".
                                Return
                            End If
                        End If
                    End If
                Next

            Else

                ' Objective hits are tested in grid units with an inclusive box of ±intTol.
                ' Example: intTol 2 and an objective at (100, 200) match x from 98 to 102 and y
                ' from 198 to 202.
                For i As Integer = 0 To ObjectiveTable.Length - 1
                    If Not IsNothing(ObjectiveTable(i)) Then
                        If x >= ObjectiveTable(i).x - intTol And x <= ObjectiveTable(i).x + intTol Then
                            If y >= ObjectiveTable(i).y - intTol And y <= ObjectiveTable(i).y + intTol Then

                                ' entityType minus 100 gives the row in classTableEntries. Only
                                ' objectives whose first three classInfo_ values are 3, 4 and then
                                ' 1 or 2 are handled; any other objective under the cursor is
                                ' skipped and the scan goes on.
                                Dim pIdx As Integer = ObjectiveTable(i).entityType - 100
                                Dim c1 As Byte = classTableEntries(pIdx).vuClassData.classInfo_(0)
                                Dim c2 As Integer = classTableEntries(pIdx).vuClassData.classInfo_(1)
                                Dim c3 As Integer = classTableEntries(pIdx).vuClassData.classInfo_(2)
                                If (c1 = 3 AndAlso c2 = 4 AndAlso (c3 = 1 Or c3 = 2)) Then
                                    Cursor = Cursors.Hand
                                    ' The display name comes from CampName when intObjFileVer is
                                    ' 106 or more. Otherwise it comes from ObjectsText by nameId,
                                    ' and a nameId of 0 falls back to the parent objective's
                                    ' nameId. The campId is appended in both cases.
                                    If intObjFileVer >= 106 Then
                                        s = ObjectiveTable(i).CampName & " " & ObjectiveTable(i).campId
                                    Else
                                        If ObjectiveTable(i).nameId = 0 Then
                                            Dim intNr As Integer = GetObjNr(ObjectiveTable(i).parent)
                                            s = ObjectsText(ObjectiveTable(intNr).nameId) & " " & ObjectiveTable(i).campId
                                        Else
                                            s = ObjectsText(ObjectiveTable(i).nameId) & " " & ObjectiveTable(i).campId
                                        End If
                                    End If
                                    ' The position uses the rounded simPostion only when all three
                                    ' version checks pass. Otherwise the grid value plus 0.5 is
                                    ' scaled by P.KM_TO_FT, so grid x = 10 becomes 10.5 ×
                                    ' P.KM_TO_FT.
                                    If MinorPart >= 35 And Build >= 20434 And intFileVer >= 103 Then
                                        sngX = Math.Round(ObjectiveTable(i).simPostion.x)
                                        sngY = Math.Round(ObjectiveTable(i).simPostion.y)
                                    Else
                                        sngX = (ObjectiveTable(i).x + 0.5F) * P.KM_TO_FT
                                        sngY = (ObjectiveTable(i).y + 0.5F) * P.KM_TO_FT
                                    End If
                                    strNorthEast = objC.FeetToCoordsBoth(sngY, sngX)
                                    strNum = "N" & objC.GetNorthDeg(strNorthEast) & " - E" & objC.GetEastDeg(strNorthEast)

                                    ' Looks for the airport with the same campId whose country
                                    ' belongs to a theatre whose base equals intTheaterBase. Every
                                    ' layout below ends with Exit For, so the first full match is
                                    ' used. With no match, msg stays "" and AirportMap is not
                                    ' written.
                                    For j As Integer = 0 To AirportTable.Length - 1
                                        If ObjectiveTable(i).campId = AirportTable(j).campId Then
                                            cid = AirportTable(j).countryId
                                            ctid = GetCountryRow(cid)
                                            Dim thr As Integer = GetTheaterRow(CountryTable(ctid).theaterId)
                                            If intTheaterBase = TheaterTable(thr).base Then
                                                AirportMap = j
                                                iD = -1

                                                For q As Integer = 0 To arrStatIls.Length - 1
                                                    If AirportTable(j).campId = arrStatIls(q).CampId Then
                                                        iD = q
                                                    End If
                                                Next q

                                                strName = L.FixName(AirportTable(j).name)
                                                ' In this path a "Y" band also forces the range text
                                                ' to 0nm, while the AirportTable path above still
                                                ' prints the stored range.
                                                If AirportTable(j).tcnBand = "Y" Then
                                                    tcn = "TCN: ---"
                                                    rng = " Rng: " & 0 & "nm"
                                                Else
                                                    If AirportTable(j).tcnRange = 0 Then
                                                        tcn = "TCN: ---"
                                                    Else
                                                        tcn = "TCN: " & AirportTable(j).tcnChnl & AirportTable(j).tcnBand
                                                    End If
                                                    rng = " Rng: " & AirportTable(j).tcnRange & "nm"
                                                End If

                                                ' Under the newer version condition, tower UHF and
                                                ' VHF share one line. Example: UHF 251000 and VHF 0
                                                ' give "TWR: 251.000 /  ---".
                                                If MinorPart >= 34 And Build > 16500 Then
                                                    If iD = -1 Then
                                                        If AirportTable(j).uhf = 0 Then
                                                            uhf = "TWR: ---"
                                                        Else
                                                            uhf = "TWR: " & Format(AirportTable(j).uhf / 1000, "#.000")
                                                        End If

                                                        If AirportTable(j).vhf = 0 Then
                                                            uhf = uhf & " / " & " ---"
                                                        Else
                                                            uhf = uhf & " / " & Format(AirportTable(j).vhf / 1000, "#.000")
                                                        End If

                                                        If AirportTable(j).GndUhf = 0 Then
                                                            strGND = "GND: ---"
                                                        Else
                                                            strGND = "GND: " & Format(AirportTable(j).GndUhf / 1000, "#.000")
                                                        End If

                                                        If AirportTable(j).AppUhf = 0 Then
                                                            strAPP = "APP: ---"
                                                        Else
                                                            strAPP = "APP: " & Format(AirportTable(j).AppUhf / 1000, "#.000")
                                                        End If

                                                        If AirportTable(j).LsoUhf = 0 Then
                                                            strLSO = "LSO: ---"
                                                        Else
                                                            strLSO = "LSO: " & Format(AirportTable(j).LsoUhf / 1000, "#.000")
                                                        End If

                                                        If AirportTable(j).OpsUhf = 0 Then
                                                            strOPS = "Ops: ---"
                                                        Else
                                                            strOPS = "Ops: " & Format(AirportTable(j).OpsUhf / 1000, "#.000")
                                                        End If

                                                        If AirportTable(j).AtisVhf = 0 Then
                                                            strATIS = "ATIS: ---"
                                                        Else
                                                            strATIS = "ATIS: " & Format(AirportTable(j).AtisVhf / 1000, "#.000")
                                                        End If
                                                    Else
                                                        If arrStatIls(iD).UHF = 0 Then
                                                            uhf = "TWR: ---"
                                                        Else
                                                            uhf = "TWR: " & Format(arrStatIls(iD).UHF / 1000, "#.000")
                                                        End If

                                                        If arrStatIls(iD).VHF = 0 Then
                                                            uhf = uhf & " / " & " ---"
                                                        Else
                                                            uhf = uhf & " / " & Format(arrStatIls(iD).VHF / 1000, "#.000")
                                                        End If

                                                        If arrStatIls(iD).GroundUHF = 0 Then
                                                            strGND = "GND: ---"
                                                        Else
                                                            strGND = "GND: " & Format(arrStatIls(iD).GroundUHF / 1000, "#.000")
                                                        End If

                                                        If arrStatIls(iD).ApproachUHF = 0 Then
                                                            strAPP = "APP: ---"
                                                        Else
                                                            strAPP = "APP: " & Format(arrStatIls(iD).ApproachUHF / 1000, "#.000")
                                                        End If

                                                        If arrStatIls(iD).LsoUHF = 0 Then
                                                            strLSO = "LSO: ---"
                                                        Else
                                                            strLSO = "LSO: " & Format(arrStatIls(iD).LsoUHF / 1000, "#.000")
                                                        End If

                                                        If arrStatIls(iD).OpsUHF = 0 Then
                                                            strOPS = "Ops: ---"
                                                        Else
                                                            strOPS = "Ops: " & Format(arrStatIls(iD).OpsUHF / 1000, "#.000")
                                                        End If

                                                        If arrStatIls(iD).ATIS_freq_VHF = 0 Then
                                                            strATIS = "ATIS: ---"
                                                        Else
                                                            strATIS = "ATIS: " & Format(arrStatIls(iD).ATIS_freq_VHF / 1000, "#.000")
                                                        End If
                                                    End If
                                                Else
                                                    ' Under the older condition UHF and VHF are shown on
                                                    ' separate lines, and the arrStatIls entry again
                                                    ' takes priority when one was found.
                                                    If iD = -1 Then
                                                        If AirportTable(j).uhf = 0 Then
                                                            uhf = "UHF: ---"
                                                        Else
                                                            uhf = "UHF: " & Format(AirportTable(j).uhf / 1000, "#.000")
                                                        End If
                                                        If AirportTable(j).vhf = 0 Then
                                                            vhf = "VHF: ---"
                                                        Else
                                                            vhf = "VHF: " & Format(AirportTable(j).vhf / 1000, "#.000")
                                                        End If
                                                    Else
                                                        If arrStatIls(iD).UHF = 0 Then
                                                            uhf = "UHF: ---"
                                                        Else
                                                            uhf = "UHF: " & Format(arrStatIls(iD).UHF / 1000, "#.000")
                                                        End If
                                                        If arrStatIls(iD).VHF = 0 Then
                                                            vhf = "VHF: ---"
                                                        Else
                                                            vhf = "VHF: " & Format(arrStatIls(iD).VHF / 1000, "#.000")
                                                        End If
                                                    End If
                                                End If

                                                ' Elevation and runway text are built exactly as in
                                                ' the AirportTable path, only from row j.
                                                z = "Elv: " & CStr(AirportTable(j).z) & "'"

                                                ilsFr1 = AirportTable(j).runway(0).ilsFreq
                                                If ilsFr1 = 0 Then
                                                    runway1 = "RWY: " & L.FixName(AirportTable(j).runway(0).nr)
                                                Else
                                                    runway1 = "RWY: " & L.FixName(AirportTable(j).runway(0).nr) & " ILS " & Format(ilsFr1 / 100, "#.00")
                                                End If

                                                ilsFr2 = AirportTable(j).runway(1).ilsFreq
                                                If ilsFr2 = 0 Then
                                                    runway2 = "RWY: " & L.FixName(AirportTable(j).runway(1).nr)
                                                Else
                                                    runway2 = "RWY: " & L.FixName(AirportTable(j).runway(1).nr) & " ILS " & Format(ilsFr2 / 100, "#.00")
                                                End If

                                                ilsFr3 = AirportTable(j).runway(2).ilsFreq
                                                If ilsFr3 = 0 Then
                                                    runway3 = "RWY: " & L.FixName(AirportTable(j).runway(2).nr)
                                                Else
                                                    runway3 = "RWY: " & L.FixName(AirportTable(j).runway(2).nr) & " ILS " & Format(ilsFr3 / 100, "#.00")
                                                End If

                                                ilsFr4 = AirportTable(j).runway(3).ilsFreq
                                                If ilsFr4 = 0 Then
                                                    runway4 = "RWY: " & L.FixName(AirportTable(j).runway(3).nr)
                                                Else
                                                    runway4 = "RWY: " & L.FixName(AirportTable(j).runway(3).nr) & " ILS " & Format(ilsFr4 / 100, "#.00")
                                                End If

                                                ' The layout choice repeats the airport path: the
                                                ' fourth runway name "0" means a two-runway label,
                                                ' and the version condition decides whether the
                                                ' extra frequencies appear.
                                                If MinorPart >= 34 And Build > 16500 Then
                                                    If L.FixName(AirportTable(j).runway(3).nr) = "0" Then
                                                        msg = strName & Chr(13) & Chr(10) & _
                                                        strNum & Chr(13) & Chr(10) & _
                                                        z & Chr(13) & Chr(10) & _
                                                        strATIS & Chr(13) & Chr(10) & strGND & Chr(13) & Chr(10) & _
                                                        uhf & Chr(13) & Chr(10) & strAPP & Chr(13) & Chr(10) & _
                                                        strLSO & Chr(13) & Chr(10) & _
                                                        strOPS & Chr(13) & Chr(10) & _
                                                        tcn & rng & Chr(13) & Chr(10) & runway1 & Chr(13) & Chr(10) & _
                                                        runway2
                                                        Exit For
                                                    Else
                                                        msg = strName & Chr(13) & Chr(10) & _
                                                        z & Chr(13) & Chr(10) & _
                                                        strNum & Chr(13) & Chr(10) & _
                                                        strGND & Chr(13) & Chr(10) & uhf & Chr(13) & Chr(10) & _
                                                        strAPP & Chr(13) & Chr(10) & strLSO & Chr(13) & Chr(10) & _
                                                        strOPS & Chr(13) & Chr(10) & _
                                                        tcn & rng & Chr(13) & Chr(10) & runway1 & Chr(13) & Chr(10) & _
                                                        runway2 & Chr(13) & Chr(10) & runway3 & Chr(13) & Chr(10) & _
                                                        runway4
                                                        Exit For
                                                    End If

                                                Else
                                                    If L.FixName(AirportTable(j).runway(3).nr) = "0" Then
                                                        msg = strName & Chr(13) & Chr(10) & _
                                                        strNum & Chr(13) & Chr(10) & _
                                                        z & Chr(13) & Chr(10) & _
                                                        uhf & Chr(13) & Chr(10) & vhf & Chr(13) & Chr(10) & _
                                                        tcn & rng & Chr(13) & Chr(10) & runway1 & Chr(13) & Chr(10) & _
                                                        runway2
                                                        Exit For
                                                    Else
                                                        msg = strName & Chr(13) & Chr(10) & _
                                                        z & Chr(13) & Chr(10) & strNum & Chr(13) & Chr(10) & _
                                                        uhf & Chr(13) & Chr(10) & vhf & Chr(13) & Chr(10) & _
                                                        tcn & rng & Chr(13) & Chr(10) & runway1 & Chr(13) & Chr(10) & _
                                                        runway2 & Chr(13) & Chr(10) & runway3 & Chr(13) & Chr(10) & runway4
                                                        Exit For
                                                    End If
                                                End If
                                            End If
                                        End If
                                    Next
                                    ' This runs for every objective that passed the class check,
                                    ' whether or not an airport was found.
                                    lblInfo.Location = New Point(intPosX, intPosY)
                                    ' When no airport matched, msg is still "", so the label falls
                                    ' back to the objective name s and its coordinates.
                                    If msg = "" Then
                                        lblInfo.Text = s & Chr(13) & Chr(10) & strNum
                                    Else
                                        lblInfo.Text = msg
                                    End If
                                    If lsbSelect.Visible Then
                                        lblInfo.Visible = False
                                    Else
                                        lblInfo.Visible = True
                                    End If
                                    ' MouseCont is "APT" even for an objective with no matching
                                    ' airport. In that case AirportMap keeps whatever value it
                                    ' held before this call.
                                    MouseCont = "APT"
                                    Return
                                End If
                            End If
                        End If
                    End If
                Next
            End If
        End If

        ' VORTACs are tested in grid units with an uneven box from -intTol to +2×intTol. Example:
        ' TcnGridX 50 and intTol 2 match x from 48 to 54.
        If chbShowVortac.Checked Then
            Dim strTcn As String
            Dim strNorthEast As String
            Dim strNum As String
            Dim msg As String = ""

            If tblNavaids.Length <> 0 Then
                For i As Integer = 0 To tblNavaids.Length - 1
                    If Not IsNothing(tblNavaids(i)) Then
                        If x >= tblNavaids(i).TcnGridX - intTol And x <= tblNavaids(i).TcnGridX + (intTol * 2) Then
                            If y >= tblNavaids(i).TcnGridY - intTol And y <= tblNavaids(i).TcnGridY + (intTol * 2) Then
                                Cursor = Cursors.Hand
                                ' Coordinates come from the navaid's position in feet, not its
                                ' grid cell. The position line here uses "N…/E…" instead of the "
                                ' - " separator used for airports.
                                strTcn = Trim(tblNavaids(i).TcnName)
                                sngX = tblNavaids(i).TcnX
                                sngY = tblNavaids(i).TcnY
                                strNorthEast = objC.FeetToCoordsBoth(sngY, sngX)
                                strNum = "N" & objC.GetNorthDeg(strNorthEast) & "/E" & objC.GetEastDeg(strNorthEast)

                                lblInfo.Location = New Point(intPosX, intPosY)
                                ' msg is never assigned in this block, so the label always gets
                                ' the VORTAC name, channel and band, the maximum range and the
                                ' position.
                                If msg = "" Then
                                    lblInfo.Text = strTcn & " VORTAC " & tblNavaids(i).TcnChnl & tblNavaids(i).TcnBand & Chr(13) & Chr(10) & _
                                    "Max range " & tblNavaids(i).TcnRange & "nm" & Chr(13) & Chr(10) & strNum
                                Else
                                    lblInfo.Text = msg
                                End If
                                If lsbSelect.Visible Then
                                    lblInfo.Visible = False
                                Else
                                    lblInfo.Visible = True
                                End If

                                ' The form is refreshed on every call that lands on a navaid.
                                ' DrawSelTcn runs only when no navaid is recorded yet, so hovering
                                ' inside the same box does not draw the highlight again.
                                Refresh()

                                ' TcnMouseCont records the navaid index of the current highlight.
                                ' It is set only when it was -1, and the end of this method puts
                                ' it back to -1.
                                If TcnMouseCont = -1 Then
                                    TcnMouseCont = i
                                    DrawSelTcn()
                                End If

                                MouseCont = "TCN"

                                Return

                            End If
                        End If
                    End If
                Next
            End If
        End If


        ' v1 and v2 are only filled when the bullseye readout is enabled.
        Dim v1 As PointF
        Dim v2 As PointF


        ' This is reached only when no object was hit, because every hit returns earlier. Both the
        ' bullseye layer and its cursor option must be checked.
        If chbBullsEye.Checked = True And chbShowBullsEyeCursor.Checked = True Then
            lblBullseye.Visible = True

            ' Both points are built with their axes swapped: X comes from the Y value and Y from
            ' the X value. The swap must stay the same for v1 and v2, or objC.Track and objC.Distance
            ' compare mismatched axes. The bullseye and CurPos share units, which is why both are
            ' scaled by the same P.KM_TO_FT.
            lblBullseye.Location = New Point(intPosX, intPosY)

            ' Bullseye coordinate from feet
            v1.X = (CampaignTable(0).BullseyeY * P.KM_TO_FT)
            ' The bullseye comes from the first CampaignTable row. Its grid values are scaled the
            ' same way as the cursor's.
            v1.Y = (CampaignTable(0).BullseyeX * P.KM_TO_FT)

            'You
            v2.X = (y) * P.KM_TO_FT
            ' The cursor's grid position is scaled into the same space as the bullseye, with the
            ' axes swapped the same way.
            v2.Y = (x) * P.KM_TO_FT


            ' The bearing is shown as three digits with leading zeros. The distance is divided by
            ' P.NM_TO_FT and rounded to a whole number. Example: a track of 45.3 and a distance
            ' equal to 12.4 × P.NM_TO_FT display as "045º/12".
            Dim Track As String = Format(objC.Track(v1, v2), "#000") & "º"
            Dim Distance As String = Format(objC.Distance(v1, v2) / P.NM_TO_FT, "#0")

            lblBullseye.Text = Track & "/" & Distance

        Else
            ' With either checkbox off, the bullseye label is hidden on every move that hits no
            ' object.
            lblBullseye.Visible = False
        End If

        ' When nothing was hit, any tooltip from an earlier call is hidden.
        lblInfo.Visible = False
        ' If a navaid was highlighted on an earlier call, the index is cleared and the map is
        ' redrawn with Draw(True) to remove the highlight. With no highlight, no redraw happens.
        If TcnMouseCont <> -1 Then
            TcnMouseCont = -1
            Draw(True)
        End If

    End Sub

#End Region

End Class
