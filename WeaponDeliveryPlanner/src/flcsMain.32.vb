' Finds the first map item under the mouse cursor and shows a hover label for it, recording in
' form state what kind of item was hit. MouseContact tests the groups in a fixed order:
' steerpoints, line waypoints, preplanned and intel points, tanker and JSTARS tracks, airbases,
' then navaids. Each group is tested only when its checkbox is ticked, and the method returns at
' the first hit. Most groups are tested in feet against CurFeet, while objectives, navaids and the
' bullseye readout use CurPos. Each hit writes a tag into MouseCont and may also set AirportMap,
' PptMap, PptType, SelIntelPPT or TcnMouseCont. When nothing is hit, the bullseye readout may be
' shown, the hover label is hidden and any navaid highlight is cleared.
Imports VB = Microsoft.VisualBasic
Imports System
Imports Microsoft.Win32
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports BMSUtils
Partial Public Class flcsMain
    Inherits System.Windows.Forms.Form

    Private Sub MouseContact()
        ' e is the hit tolerance for objectives and navaids, which are compared against CurPos
        ' rather than feet; it widens from 2 to 3 when blnLargeThr is set.
        Dim e, f, ff, g As Integer
        If blnLargeThr = True Then
            e = 3
        Else
            e = 2
        End If

        ' clsCoor turns feet positions into the north and east degree strings shown in the airbase
        ' and navaid labels.
        Dim clsCoor As New clsCoordinates
        ' The hover label and the tanker menu sit 20 px right of and 25 px below the mouse. If
        ' fewer than 100 px would remain inside cntMap they are pulled back by 100: MousePos.X 950
        ' on a 1000-wide map gives f = 970, and since 970 + 100 > 1000, f becomes 870.
        f = MousePos.X + 20
        g = MousePos.Y + 25
        If f + 100 > cntMap.Width Then f = f - 100
        If g + 100 > cntMap.Height Then g = g - 100
        ' ff and gg copy CurPos, the cursor position compared with ObjectiveTable x/y, navaid grid
        ' coordinates and the bullseye; every other test below uses CurFeet.
        ff = CurPos.X
        Dim gg As Integer = CurPos.Y
        Dim eehn As Integer

        Dim i As Integer
        Dim zz As Integer
        Dim yy, yp As String
        Dim BAai As Integer
        Dim BAaii As Integer

        ' Both outputs start empty and stay empty when the cursor is over nothing. A hit writes
        ' one tag into MouseCont: "STPT", "Line", "PPT", "AfPPT", "NoRadPPT", "OwnPPT",
        ' "EnemySearchPPT", "Tanker", "JSTAR", "APT" or "TCN".
        MouseCont = ""
        PptType = ""

        ' Steerpoint slots 0 to 24 are tested in index order, so when two steerpoints are both
        ' within range the lower index wins and the rest of the method is skipped.
        If chbStpt.Checked = True Then
            For i = 0 To 24
                yy = "unknown"
                zz = 0
                yp = "unknown"

                ' The time text comes from the selected flight's waypoint with the same index, but
                ' only while that index is below numWaypoints. With no flight selected
                ' (SelFlightNr -1) or a higher index, the label reads "unknown". yp is read the
                ' same way but is not placed in the label.
                If SelFlightNr <> -1 Then
                    If i < FlightTable(SelFlightNr).numWaypoints Then
                        zz = i
                        yy = L.GetTimeDay(FlightTable(SelFlightNr).waypoints(zz).Depart)
                        yp = CStr(FlightTable(SelFlightNr).waypoints(zz).Speed)
                    End If
                End If

                ' chbCallsign picks the table: tblCampSTPT when checked, tblMissionSTPT otherwise.
                ' A point is hit when the cursor lies in a square 10000 feet either side of it; a
                ' point at FalconX 500000 is hit for any CurFeet.X from 490000 to 510000, and Y
                ' works alike.
                If chbCallsign.Checked = True Then
                    If CurFeet.X >= tblCampSTPT(i).FalconX - 10000 And CurFeet.X <= tblCampSTPT(i).FalconX + 10000 Then
                        If CurFeet.Y >= tblCampSTPT(i).FalconY - 10000 And CurFeet.Y <= tblCampSTPT(i).FalconY + 10000 Then
                            Me.Cursor = Cursors.Hand
                            ' AirportMap is set to -1 because the hit here is a steerpoint, so no
                            ' airbase is under the cursor.
                            AirportMap = -1
                            lblInfo.Location = New Point(f, g)
                            ' Steerpoints are shown one-based (index 0 reads "STPT: 1"). Altitude
                            ' is the absolute value of FalconZ, so a stored -15000 displays as
                            ' 15000.
                            lblInfo.Text = "STPT: " & i + 1 & vbCrLf & _
                                "Action: " & L.ActionString(tblCampSTPT(i).Action) & vbCrLf & "ALT: " & Math.Abs(tblCampSTPT(i).FalconZ) & vbCrLf & _
                                "Time: " & yy & vbCrLf & "N" & tblCampSTPT(i).North & " E" & tblCampSTPT(i).East
                            MouseCont = "STPT"
                            ' While lsbSelect is open the label is hidden. MouseCont is still set
                            ' and the method still returns, so later groups are not tested.
                            If lsbSelect.Visible = True Then
                                lblInfo.Visible = False
                            Else
                                lblInfo.Visible = True
                            End If
                            Exit Sub
                        End If
                    End If
                Else
                    ' This is the mission-table variant of the steerpoint test, with the same
                    ' square and label layout. Action is passed through CInt before
                    ' L.ActionString.
                    If CurFeet.X >= tblMissionSTPT(i).FalconX - 10000 And CurFeet.X <= tblMissionSTPT(i).FalconX + 10000 Then
                        If CurFeet.Y >= tblMissionSTPT(i).FalconY - 10000 And CurFeet.Y <= tblMissionSTPT(i).FalconY + 10000 Then
                            Me.Cursor = Cursors.Hand
                            AirportMap = -1
                            lblInfo.Location = New Point(f, g)
                            lblInfo.Text = "STPT: " & i + 1 & vbCrLf & _
                                "Action: " & L.ActionString(CInt(tblMissionSTPT(i).Action)) & vbCrLf & "ALT: " & Math.Abs(tblMissionSTPT(i).FalconZ) & vbCrLf & _
                                "Time: " & yy & vbCrLf & "N" & tblMissionSTPT(i).North & " E" & tblMissionSTPT(i).East
                            MouseCont = "STPT"
                            If lsbSelect.Visible = True Then
                                lblInfo.Visible = False
                            Else
                                lblInfo.Visible = True
                            End If
                            Exit Sub
                        End If
                    End If
                End If
            Next
        End If

        ' Twenty line waypoints are tested in index order, five per line.
        If chbline.Checked = True Then
            For i = 0 To 19
                Dim zzq As String = "Line:"
                Dim qw As String = CStr(i + 31)

                ' Index i belongs to line i \ 5 + 1 and is shown as waypoint number i + 31; for
                ' example, i = 7 gives "Line: 2 " and "Wpt nr: 38".
                If i < 5 Then
                    zzq = "Line: 1 "
                ElseIf i >= 5 And i < 10 Then
                    zzq = "Line: 2 "
                ElseIf i >= 10 And i < 15 Then
                    zzq = "Line: 3 "
                ElseIf i >= 15 Then
                    zzq = "Line: 4 "
                End If

                ' This uses the same table choice and 10000-foot square as the steerpoints:
                ' tblCampLine when chbCallsign is checked, tblMissionLine otherwise.
                If chbCallsign.Checked = True Then
                    If CurFeet.X >= tblCampLine(i).FalconX - 10000 And CurFeet.X <= tblCampLine(i).FalconX + 10000 Then
                        If CurFeet.Y >= tblCampLine(i).FalconY - 10000 And CurFeet.Y <= tblCampLine(i).FalconY + 10000 Then
                            Me.Cursor = Cursors.Hand
                            AirportMap = -1
                            lblInfo.Location = New Point(f, g)
                            lblInfo.Text = zzq & vbCrLf & "Wpt nr: " & qw & vbCrLf & "N" & tblCampLine(i).North & " E" & tblCampLine(i).East
                            MouseCont = "Line"
                            If lsbSelect.Visible = True Then
                                lblInfo.Visible = False
                            Else
                                lblInfo.Visible = True
                            End If
                            Exit Sub
                        End If
                    End If
                Else
                    If CurFeet.X >= tblMissionLine(i).FalconX - 10000 And CurFeet.X <= tblMissionLine(i).FalconX + 10000 Then
                        If CurFeet.Y >= tblMissionLine(i).FalconY - 10000 And CurFeet.Y <= tblMissionLine(i).FalconY + 10000 Then
                            Me.Cursor = Cursors.Hand
                            AirportMap = -1
                            lblInfo.Location = New Point(f, g)
                            lblInfo.Text = zzq & vbCrLf & "Wpt nr: " & qw & vbCrLf & "N" & tblMissionLine(i).North & " E" & tblMissionLine(i).East
                            MouseCont = "Line"
                            If lsbSelect.Visible = True Then
                                lblInfo.Visible = False
                            Else
                                lblInfo.Visible = True
                            End If
                            Exit Sub
                        End If
                    End If
                End If
            Next
        End If

        ' Everything down to the enemy search radars sits under chbppt. When it is unchecked, the
        ' intel SAM and radar sites are not tested, whatever their own checkboxes say.
        If chbppt.Checked = True Then
            ' The fifteen preplanned points are numbered i + 56, so index 0 reads "PPT: 56".
            ' PptMap keeps the index and PptType the point's name for code that acts on the
            ' current hover.
            For i = 0 To 14
                If chbCallsign.Checked = True Then
                    If CurFeet.X >= tblCampPPT(i).FalconX - 10000 And CurFeet.X <= tblCampPPT(i).FalconX + 10000 Then
                        If CurFeet.Y >= tblCampPPT(i).FalconY - 10000 And CurFeet.Y <= tblCampPPT(i).FalconY + 10000 Then
                            Me.Cursor = Cursors.Hand
                            AirportMap = -1
                            PptMap = i
                            lblInfo.Location = New Point(f, g)
                            lblInfo.Text = "PPT: " & i + 56 & " " & tblCampPPT(i).Name & vbCrLf & "N" & tblCampPPT(i).North & " E" & tblCampPPT(i).East
                            MouseCont = "PPT"
                            PptType = tblCampPPT(i).Name
                            If lsbSelect.Visible = True Then
                                lblInfo.Visible = False
                            Else
                                lblInfo.Visible = True
                            End If
                            Exit Sub
                        End If
                    End If
                Else
                    If CurFeet.X >= tblMissionPPT(i).FalconX - 10000 And CurFeet.X <= tblMissionPPT(i).FalconX + 10000 Then
                        If CurFeet.Y >= tblMissionPPT(i).FalconY - 10000 And CurFeet.Y <= tblMissionPPT(i).FalconY + 10000 Then
                            Me.Cursor = Cursors.Hand
                            AirportMap = -1
                            PptMap = i
                            lblInfo.Location = New Point(f, g)
                            lblInfo.Text = "PPT: " & i + 56 & " " & tblMissionPPT(i).Name & vbCrLf & "N" & tblMissionPPT(i).North & " E" & tblMissionPPT(i).East
                            MouseCont = "PPT"
                            PptType = tblMissionPPT(i).Name
                            If lsbSelect.Visible = True Then
                                lblInfo.Visible = False
                            Else
                                lblInfo.Visible = True
                            End If
                            Exit Sub
                        End If
                    End If
                End If
            Next

            ' Airfield PPTs use one table regardless of chbCallsign. SelIntelPPT is reset to -1
            ' after each miss and set to the index on a hit, so it ends at -1 when the whole table
            ' is missed; an empty table leaves it untouched.
            For i = 0 To tblAF_PPT.Length - 1
                If CurFeet.X >= tblAF_PPT(i).FalconX - 10000 And CurFeet.X <= tblAF_PPT(i).FalconX + 10000 Then
                    If CurFeet.Y >= tblAF_PPT(i).FalconY - 10000 And CurFeet.Y <= tblAF_PPT(i).FalconY + 10000 Then
                        Me.Cursor = Cursors.Hand
                        AirportMap = -1
                        PptMap = i
                        lblInfo.Location = New Point(f, g)
                        ' The label shows the name, then NameId with the suffix from L.GetNumExt
                        ' in brackets, then the coordinates.
                        lblInfo.Text = tblAF_PPT(i).Name & " (" & tblAF_PPT(i).NameId & L.GetNumExt(tblAF_PPT(i).NameId) & ")" & vbCrLf & "N" & tblAF_PPT(i).North & " E" & tblAF_PPT(i).East
                        MouseCont = "AfPPT"
                        PptType = tblAF_PPT(i).Name
                        If lsbSelect.Visible = True Then
                            lblInfo.Visible = False
                        Else
                            lblInfo.Visible = True
                        End If
                        SelIntelPPT = i
                        Exit Sub
                    End If
                End If
                SelIntelPPT = -1
            Next

            ' The SAM and radar tables follow the same pattern: a 10000-foot square, and PptMap
            ' and SelIntelPPT set to the index within that table. MouseCont records which table
            ' PptMap refers to, since the index alone does not say.
            If chbShowSamNoRadar.Checked = True Then
                For zz = 0 To tblSamNoRadar.Length - 1
                    If CurFeet.X >= tblSamNoRadar(zz).FalconX - 10000 And CurFeet.X <= tblSamNoRadar(zz).FalconX + 10000 Then
                        If CurFeet.Y >= tblSamNoRadar(zz).FalconY - 10000 And CurFeet.Y <= tblSamNoRadar(zz).FalconY + 10000 Then
                            Me.Cursor = Cursors.Hand
                            AirportMap = -1
                            PptMap = zz
                            lblInfo.Location = New Point(f, g)
                            lblInfo.Text = tblSamNoRadar(zz).Name & vbCrLf & "N" & tblSamNoRadar(zz).North & " E" & tblSamNoRadar(zz).East
                            MouseCont = "NoRadPPT"
                            PptType = tblSamNoRadar(zz).Name
                            If lsbSelect.Visible = True Then
                                lblInfo.Visible = False
                            Else
                                lblInfo.Visible = True
                            End If
                            SelIntelPPT = zz
                            Exit Sub
                        End If
                    End If
                    SelIntelPPT = -1
                Next
            End If

            ' Own-side SAM sites are tested after sites without radar, so a cursor within range of
            ' entries in both tables reports the no-radar one.
            If chbShowSamOwnside.Checked = True Then
                For eehn = 0 To tblSamOwnSide.Length - 1
                    If CurFeet.X >= tblSamOwnSide(eehn).FalconX - 10000 And CurFeet.X <= tblSamOwnSide(eehn).FalconX + 10000 Then
                        If CurFeet.Y >= tblSamOwnSide(eehn).FalconY - 10000 And CurFeet.Y <= tblSamOwnSide(eehn).FalconY + 10000 Then
                            Me.Cursor = Cursors.Hand
                            AirportMap = -1
                            PptMap = eehn
                            lblInfo.Location = New Point(f, g)
                            lblInfo.Text = tblSamOwnSide(eehn).Name & vbCrLf & "N" & tblSamOwnSide(eehn).North & " E" & tblSamOwnSide(eehn).East
                            MouseCont = "OwnPPT"
                            PptType = tblSamOwnSide(eehn).Name
                            If lsbSelect.Visible = True Then
                                lblInfo.Visible = False
                            Else
                                lblInfo.Visible = True
                            End If
                            SelIntelPPT = eehn
                            Exit Sub
                        End If
                    End If
                    SelIntelPPT = -1
                Next
            End If

            ' Enemy search radars come last in this group; each miss here also resets SelIntelPPT
            ' to -1.
            If chbSearch.Checked = True Then
                For BAaii = 0 To tblEnemySearchRadar.Length - 1
                    If CurFeet.X >= tblEnemySearchRadar(BAaii).FalconX - 10000 And CurFeet.X <= tblEnemySearchRadar(BAaii).FalconX + 10000 Then
                        If CurFeet.Y >= tblEnemySearchRadar(BAaii).FalconY - 10000 And CurFeet.Y <= tblEnemySearchRadar(BAaii).FalconY + 10000 Then
                            Me.Cursor = Cursors.Hand
                            AirportMap = -1
                            PptMap = BAaii
                            lblInfo.Location = New Point(f, g)
                            lblInfo.Text = tblEnemySearchRadar(BAaii).Name & vbCrLf & "N" & tblEnemySearchRadar(BAaii).North & " E" & tblEnemySearchRadar(BAaii).East
                            MouseCont = "EnemySearchPPT"
                            PptType = tblEnemySearchRadar(BAaii).Name
                            If lsbSelect.Visible = True Then
                                lblInfo.Visible = False
                            Else
                                lblInfo.Visible = True
                            End If
                            SelIntelPPT = BAaii
                            Exit Sub
                        End If
                    End If
                    SelIntelPPT = -1
                Next
            End If
        End If

        ' Tanker tracks are hit inside a smaller square of 5000 feet around any of their four
        ' points. Only tracks marked OnStation can be hit, and a null table skips the section.
        If chbTankers.Checked = True Then
            If Not tblTankerTrack Is Nothing Then
                If chbTankers.Checked = True Then
                    ' An exception during the scan ends the tanker section, and execution goes on
                    ' to the JSTARS test.
                    Try
                        For i = 0 To tblTankerTrack.Length - 1
                            ' For each track point, CurFeet.X is compared with the FalconY field
                            ' and CurFeet.Y with the FalconX field.
                            If CurFeet.X >= tblTankerTrack(i).FalconY_1 - 5000 And CurFeet.X <= tblTankerTrack(i).FalconY_1 + 5000 Then
                                If CurFeet.Y >= tblTankerTrack(i).FalconX_1 - 5000 And CurFeet.Y <= tblTankerTrack(i).FalconX_1 + 5000 Then
                                    If tblTankerTrack(i).OnStation = True Then
                                        ' If the tanker menu is already open it is left as it is
                                        ' and only the label is hidden. Otherwise the menu is
                                        ' rebuilt with the track name and four "Add to line n"
                                        ' entries, sized 100 by 100, and opened at the label
                                        ' position. MouseCont is "Tanker" either way.
                                        If lsbTanker.Visible = True Then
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
                                            lsbTanker.Location = New Point(f, g)
                                            lsbTanker.Visible = True
                                        End If
                                        MouseCont = "Tanker"
                                        Exit Sub
                                    End If
                                End If
                            End If
                            ' This is the second point of the track, with the same swapped-axis
                            ' test and the same menu as the first.
                            If CurFeet.X >= tblTankerTrack(i).FalconY_2 - 5000 And CurFeet.X <= tblTankerTrack(i).FalconY_2 + 5000 Then
                                If CurFeet.Y >= tblTankerTrack(i).FalconX_2 - 5000 And CurFeet.Y <= tblTankerTrack(i).FalconX_2 + 5000 Then
                                    If tblTankerTrack(i).OnStation = True Then
                                        If lsbTanker.Visible = True Then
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
                                            lsbTanker.Location = New Point(f, g)
                                            lsbTanker.Visible = True
                                        End If
                                        MouseCont = "Tanker"
                                        Exit Sub
                                    End If
                                End If
                            End If
                            ' This is the third track point, handled like the first.
                            If CurFeet.X >= tblTankerTrack(i).FalconY_3 - 5000 And CurFeet.X <= tblTankerTrack(i).FalconY_3 + 5000 Then
                                If CurFeet.Y >= tblTankerTrack(i).FalconX_3 - 5000 And CurFeet.Y <= tblTankerTrack(i).FalconX_3 + 5000 Then
                                    If tblTankerTrack(i).OnStation = True Then
                                        If lsbTanker.Visible = True Then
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
                                            lsbTanker.Location = New Point(f, g)
                                            lsbTanker.Visible = True
                                        End If
                                        MouseCont = "Tanker"
                                        Exit Sub
                                    End If
                                End If
                            End If
                            ' This is the fourth track point. A track is passed over only when all
                            ' four points miss or it is not on station.
                            If CurFeet.X >= tblTankerTrack(i).FalconY_4 - 5000 And CurFeet.X <= tblTankerTrack(i).FalconY_4 + 5000 Then
                                If CurFeet.Y >= tblTankerTrack(i).FalconX_4 - 5000 And CurFeet.Y <= tblTankerTrack(i).FalconX_4 + 5000 Then
                                    If tblTankerTrack(i).OnStation = True Then
                                        If lsbTanker.Visible = True Then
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
                                            lsbTanker.Location = New Point(f, g)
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

        ' JSTARS tracks are hit within 5000 feet of their centre, again comparing CurFeet.X with
        ' CenterY and CurFeet.Y with CenterX. Unlike other groups, this label is shown even while
        ' lsbSelect is open, and AirportMap and the cursor are left unchanged.
        If chbJstars.Checked = True Then
            If Not tblJSTARTrack Is Nothing Then
                If chbJstars.Checked = True Then
                    ' An exception during this scan ends the JSTARS section, and the airbase test
                    ' follows.
                    Try
                        For BAai = 0 To tblJSTARTrack.Length - 1
                            If CurFeet.X >= tblJSTARTrack(BAai).CenterY - 5000 And CurFeet.X <= tblJSTARTrack(BAai).CenterY + 5000 Then
                                If CurFeet.Y >= tblJSTARTrack(BAai).CenterX - 5000 And CurFeet.Y <= tblJSTARTrack(BAai).CenterX + 5000 Then
                                    If tblJSTARTrack(BAai).OnStation = True Then
                                        lblInfo.Location = New Point(f, g)
                                        lblInfo.Text = tblJSTARTrack(BAai).Name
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

        ' Airbases are found in one of two ways. With no objectives loaded, or blnThrFound False,
        ' AirportTable is searched in feet. Otherwise ObjectiveTable is searched against CurPos,
        ' and the matching AirportTable row is looked up afterwards for the details.
        If chbApt.Checked = True Or chbAirstrips.Checked = True Then
            Dim aptstring, ccRow, coRow, tcnString, RngString, ObjectLabel As String
            Dim mapIlsIndex As Integer
            Dim uhfString, vhfString, elev, ilsInfo, rw1, rw2, rw3, rw4, theaterRow As String
            Dim ilsFreq1, ilsFreq2, ilsFreq3, ilsFreq4 As Integer

            If ObjectiveTable.Length = 0 Or blnThrFound = False Then
                ' Airports whose country belongs to a theater other than intTheaterID are skipped
                ' before the position test, which uses a 5000-foot square around x and y.
                For i = 0 To AirportTable.Length - 1
                    coRow = GetCountryRow(AirportTable(i).countryId)
                    theaterRow = CountryTable(coRow).theaterId
                    If theaterRow <> intTheaterID Then Continue For
                    If CurFeet.X >= AirportTable(i).x - 5000 And CurFeet.X <= AirportTable(i).x + 5000 Then
                        If CurFeet.Y >= AirportTable(i).y - 5000 And CurFeet.Y <= AirportTable(i).y + 5000 Then
                            Me.Cursor = Cursors.Hand
                            AirportMap = i
                            ' mapIlsIndex starts at -1 and becomes the index of the arrStatIls
                            ' entry with the same campId. The loop does not stop at a match, so
                            ' with repeated IDs the last one wins.
                            mapIlsIndex = -1
                            Dim z As String = clsCoor.FeetToCoords(AirportTable(i).x, AirportTable(i).y)
                            ilsInfo = "N" & clsCoor.GetNorthDeg(z) & " - E" & clsCoor.GetEastDeg(z)
                            Dim cpRow As Integer = AirportTable(i).countryId
                            coRow = GetCountryRow(cpRow)

                            For el As Integer = 0 To arrStatIls.Length - 1
                                If AirportTable(i).campId = arrStatIls(el).ID Then mapIlsIndex = el
                            Next

                            aptstring = L.FixName(AirportTable(i).name)
                            ' With an ILS record, its TACAN, range, UHF and VHF values replace the
                            ' airport's own. A TACAN in the "Y" band or with range 0 shows "TCN:
                            ' ---"; otherwise channel and band are joined, so channel 44 with band
                            ' "X" gives "TCN: 44X".
                            If mapIlsIndex = -1 Then
                                If AirportTable(i).tcnBand = "Y" Then
                                    tcnString = "TCN: ---"
                                Else
                                    If AirportTable(i).tcnRange = 0 Then
                                        tcnString = "TCN: ---"
                                    Else
                                        tcnString = "TCN: " & AirportTable(i).tcnChnl & AirportTable(i).tcnBand
                                    End If
                                End If
                                ' Without an ILS record the airport's own TACAN range is shown.
                                RngString = " Rng: " & AirportTable(i).tcnRange & "nm"
                            Else
                                If arrStatIls(mapIlsIndex).TcnBand = "Y" Then
                                    tcnString = "TCN: ---"
                                Else
                                    If arrStatIls(mapIlsIndex).Range = 0 Then
                                        tcnString = "TCN: ---"
                                    Else
                                        tcnString = "TCN: " & arrStatIls(mapIlsIndex).TcnChl & arrStatIls(mapIlsIndex).TcnBand
                                    End If
                                End If

                                ' Range is taken from the ILS record even when its TACAN text is
                                ' "---".
                                RngString = " Rng: " & arrStatIls(mapIlsIndex).Range & "nm"
                            End If

                            ' Radio frequencies are divided by 1000 and printed with three
                            ' decimals, so a stored 251000 shows "UHF: 251.000". A zero value
                            ' shows "---".
                            If mapIlsIndex = -1 Then
                                If AirportTable(i).uhf = 0 Then
                                    uhfString = "UHF: ---"
                                Else
                                    uhfString = "UHF: " & Format(AirportTable(i).uhf / 1000, "#.000")
                                End If
                            Else
                                If arrStatIls(mapIlsIndex).Uhf = 0 Then
                                    uhfString = "UHF: ---"
                                Else
                                    uhfString = "UHF: " & Format(arrStatIls(mapIlsIndex).Uhf / 1000, "#.000")
                                End If
                            End If
                            ' VHF follows the same rule as UHF, using the ILS record when one was
                            ' found.
                            If mapIlsIndex = -1 Then
                                If AirportTable(i).vhf = 0 Then
                                    vhfString = "VHF: ---"
                                Else
                                    vhfString = "VHF: " & Format(AirportTable(i).vhf / 1000, "#.000")
                                End If
                            Else
                                If arrStatIls(mapIlsIndex).Vhf = 0 Then
                                    vhfString = "VHF: ---"
                                Else
                                    vhfString = "VHF: " & Format(arrStatIls(mapIlsIndex).Vhf / 1000, "#.000")
                                End If
                            End If
                            ' Elevation is the airport's z rounded to a whole number by CInt and
                            ' followed by a foot mark.
                            elev = "Elv: " & CInt(AirportTable(i).z) & "'"

                            ' All four runway slots are read. Each is listed by its FixName
                            ' number, with the ILS frequency appended in the same divided-by-1000
                            ' format when ilsFreq is nonzero.
                            ilsFreq1 = AirportTable(i).runway(0).ilsFreq
                            If ilsFreq1 = 0 Then
                                rw1 = "RWY: " & L.FixName(AirportTable(i).runway(0).nr)
                            Else
                                rw1 = "RWY: " & L.FixName(AirportTable(i).runway(0).nr) & " ILS " & Format(ilsFreq1 / 1000, "#.000")
                            End If

                            ilsFreq2 = AirportTable(i).runway(1).ilsFreq
                            If ilsFreq2 = 0 Then
                                rw2 = "RWY: " & L.FixName(AirportTable(i).runway(1).nr)
                            Else
                                rw2 = "RWY: " & L.FixName(AirportTable(i).runway(1).nr) & " ILS " & Format(ilsFreq2 / 1000, "#.000")
                            End If

                            ilsFreq3 = AirportTable(i).runway(2).ilsFreq
                            If ilsFreq3 = 0 Then
                                rw3 = "RWY: " & L.FixName(AirportTable(i).runway(2).nr)
                            Else
                                rw3 = "RWY: " & L.FixName(AirportTable(i).runway(2).nr) & " ILS " & Format(ilsFreq3 / 1000, "#.000")
                            End If

                            ilsFreq4 = AirportTable(i).runway(3).ilsFreq
                            If ilsFreq4 = 0 Then
                                rw4 = "RWY: " & L.FixName(AirportTable(i).runway(3).nr)
                            Else
                                rw4 = "RWY: " & L.FixName(AirportTable(i).runway(3).nr) & " ILS " & Format(ilsFreq4 / 1000, "#.000")
                            End If

                            ' A fourth runway number of "0" after FixName marks a two-runway
                            ' layout: only rw1 and rw2 are listed, and coordinates come before
                            ' elevation. Otherwise elevation comes first and all four runways are
                            ' listed.
                            If L.FixName(AirportTable(i).runway(3).nr) = "0" Then
                                aptstring = aptstring & vbCrLf & ilsInfo & vbCrLf & elev & vbCrLf & uhfString & vbCrLf & vhfString & vbCrLf & tcnString & RngString & vbCrLf & rw1 & vbCrLf & rw2
                            Else
                                aptstring = aptstring & vbCrLf & elev & vbCrLf & ilsInfo & vbCrLf & uhfString & vbCrLf & vhfString & vbCrLf & tcnString & RngString & vbCrLf & rw1 & vbCrLf & rw2 & vbCrLf & rw3 & vbCrLf & rw4
                            End If

                            lblInfo.Location = New Point(f, g)
                            If aptstring = "" Then
                                lblInfo.Text = vbCrLf & ilsInfo
                            Else
                                lblInfo.Text = aptstring
                            End If
                            If lsbSelect.Visible = True Then
                                lblInfo.Visible = False
                            Else
                                lblInfo.Visible = True
                            End If
                            MouseCont = "APT"
                            Exit Sub
                        End If
                    End If
                Next
            Else
                ' In the objective search, empty slots are skipped. A hit needs ff and gg within e
                ' of the objective's x and y; with e = 2, an objective at x 150 is hit for ff from
                ' 148 to 152.
                For i = 0 To ObjectiveTable.Length - 1
                    If IsNothing(ObjectiveTable(i)) Then Continue For

                    If ff >= CInt(ObjectiveTable(i).x - e) And ff <= ObjectiveTable(i).x + e Then
                        If gg >= CInt(ObjectiveTable(i).y - e) And gg <= ObjectiveTable(i).y + e Then
                            ' entityType minus 100 indexes classTableEntries, whose classInfo_
                            ' entries 0 to 2 give domain, type and subtype. Only Airbase
                            ' objectives of subtype Runway or Airport go further; any other
                            ' objective under the cursor is passed over and the search continues.
                            Dim typ As Integer = ObjectiveTable(i).entityType - 100
                            Dim domain As Integer = classTableEntries(typ).vuClassData.classInfo_(0)
                            Dim type As Integer = classTableEntries(typ).vuClassData.classInfo_(1)
                            Dim subtype As Integer = classTableEntries(typ).vuClassData.classInfo_(2)

                            If domain = TheaterEntityDomain.ExtendedDomain Then
                                If type = ExtendedEntityType.Airbase Then
                                    If subtype = AirbaseSubtype.Runway Or subtype = AirbaseSubtype.Airport Then
                                        Me.Cursor = Cursors.Hand
                                        Dim coord As String
                                        Dim y1, x1 As Single

                                        ' With nameId 0, the name and position come from the
                                        ' parent objective found through GetObjNr. In both cases
                                        ' the label text is the name followed by this objective's
                                        ' own campId.
                                        If ObjectiveTable(i).nameId = 0 Then
                                            eehn = GetObjNr(ObjectiveTable(i).parent)
                                            ObjectLabel = ObjectsText(ObjectiveTable(eehn).nameId) & " " & ObjectiveTable(i).campId
                                            y1 = ObjectiveTable(eehn).y
                                            x1 = ObjectiveTable(eehn).x
                                        Else
                                            ObjectLabel = ObjectsText(ObjectiveTable(i).nameId) & " " & ObjectiveTable(i).campId
                                            y1 = ObjectiveTable(i).y
                                            x1 = ObjectiveTable(i).x
                                        End If

                                        Dim tY, tX As Double

                                        ' The position is scaled by P.KM_TO_FT and passed to
                                        ' FeetToCoords with y first, then x.
                                        tY = y1 * P.KM_TO_FT
                                        tX = x1 * P.KM_TO_FT
                                        coord = clsCoor.FeetToCoords(tY, tX)
                                        ilsInfo = "N" & clsCoor.GetNorthDeg(coord) & " - E" & clsCoor.GetEastDeg(coord)
                                        ' The details come from the AirportTable row with the same
                                        ' campId, but only if its country's theater base equals
                                        ' intTheaterBase; the first such row ends the search and
                                        ' sets AirportMap. eehn is reused here as the loop index
                                        ' after serving as the parent index above.
                                        For eehn = 0 To AirportTable.Length - 1
                                            If ObjectiveTable(i).campId = AirportTable(eehn).campId Then
                                                coRow = AirportTable(eehn).countryId
                                                ccRow = GetCountryRow(coRow)
                                                Dim tRow As Integer = GetTheaterRow(CountryTable(ccRow).theaterId)
                                                If intTheaterBase = TheaterTable(tRow).base Then
                                                    AirportMap = eehn
                                                    aptstring = L.FixName(AirportTable(eehn).name)
                                                    ' In this branch a "Y" band TACAN also forces the
                                                    ' range text to 0 nm, whereas the AirportTable
                                                    ' branch above still shows the stored range.
                                                    If AirportTable(eehn).tcnBand = "Y" Then
                                                        tcnString = "TCN: ---"
                                                        RngString = " Rng: " & 0 & "nm"
                                                    Else
                                                        If AirportTable(eehn).tcnRange = 0 Then
                                                            tcnString = "TCN: ---"
                                                        Else
                                                            tcnString = "TCN: " & AirportTable(eehn).tcnChnl & AirportTable(eehn).tcnBand
                                                        End If
                                                        RngString = " Rng: " & AirportTable(eehn).tcnRange & "nm"
                                                    End If

                                                    If AirportTable(eehn).uhf = 0 Then
                                                        uhfString = "UHF: ---"
                                                    Else
                                                        uhfString = "UHF: " & Format(AirportTable(eehn).uhf / 1000, "#.000")
                                                    End If
                                                    If AirportTable(eehn).vhf = 0 Then
                                                        vhfString = "VHF: ---"
                                                    Else
                                                        vhfString = "VHF: " & Format(AirportTable(eehn).vhf / 1000, "#.000")
                                                    End If

                                                    elev = "Elv: " & CInt(AirportTable(eehn).z) & "'"

                                                    ' The runway lines are built exactly as in the
                                                    ' AirportTable branch, from this matched row.
                                                    ilsFreq1 = AirportTable(eehn).runway(0).ilsFreq
                                                    If ilsFreq1 = 0 Then
                                                        rw1 = "RWY: " & L.FixName(AirportTable(eehn).runway(0).nr)
                                                    Else
                                                        rw1 = "RWY: " & L.FixName(AirportTable(eehn).runway(0).nr) & " ILS " & Format(ilsFreq1 / 1000, "#.000")
                                                    End If

                                                    ilsFreq2 = AirportTable(eehn).runway(1).ilsFreq
                                                    If ilsFreq2 = 0 Then
                                                        rw2 = "RWY: " & L.FixName(AirportTable(eehn).runway(1).nr)
                                                    Else
                                                        rw2 = "RWY: " & L.FixName(AirportTable(eehn).runway(1).nr) & " ILS " & Format(ilsFreq2 / 1000, "#.000")
                                                    End If

                                                    ilsFreq3 = AirportTable(eehn).runway(2).ilsFreq
                                                    If ilsFreq3 = 0 Then
                                                        rw3 = "RWY: " & L.FixName(AirportTable(eehn).runway(2).nr)
                                                    Else
                                                        rw3 = "RWY: " & L.FixName(AirportTable(eehn).runway(2).nr) & " ILS " & Format(ilsFreq3 / 1000, "#.000")
                                                    End If

                                                    ilsFreq4 = AirportTable(eehn).runway(3).ilsFreq
                                                    If ilsFreq4 = 0 Then
                                                        rw4 = "RWY: " & L.FixName(AirportTable(eehn).runway(3).nr)
                                                    Else
                                                        rw4 = "RWY: " & L.FixName(AirportTable(eehn).runway(3).nr) & " ILS " & Format(ilsFreq4 / 1000, "#.000")
                                                    End If
                                                    ' The two-runway layout here keeps elevation first
                                                    ' and ends with a line break after rw2.
                                                    If L.FixName(AirportTable(eehn).runway(3).nr) = "0" Then
                                                        aptstring = aptstring & vbCrLf & elev & vbCrLf & ilsInfo & vbCrLf & uhfString & vbCrLf & vhfString & vbCrLf & tcnString & RngString & vbCrLf & rw1 & vbCrLf & rw2 & vbCrLf
                                                    Else
                                                        aptstring = aptstring & vbCrLf & elev & vbCrLf & ilsInfo & vbCrLf & uhfString & vbCrLf & vhfString & vbCrLf & tcnString & RngString & vbCrLf & rw1 & vbCrLf & rw2 & vbCrLf & rw3 & vbCrLf & rw4
                                                    End If

                                                    Exit For
                                                End If
                                            End If
                                        Next

                                        lblInfo.Location = New Point(f, g)
                                        ' When no AirportTable row qualified, aptstring is still
                                        ' Nothing, which VB compares equal to "". The label then
                                        ' falls back to the objective name and coordinates.
                                        If aptstring = "" Then
                                            lblInfo.Text = ObjectLabel & vbCrLf & ilsInfo
                                        Else
                                            lblInfo.Text = aptstring
                                        End If
                                        If lsbSelect.Visible = True Then
                                            lblInfo.Visible = False
                                        Else
                                            lblInfo.Visible = True
                                        End If
                                        MouseCont = "APT"
                                        Exit Sub
                                    End If
                                End If
                            End If
                        End If
                    End If
                Next
            End If
        End If

        ' Navaids use an uneven window on each axis, from e below to 2·e above the grid position;
        ' with e = 2 and TcnGridX 100, any ff from 98 to 104 counts. Empty slots are skipped and
        ' an empty table skips the loop.
        If chbShowVortac.Checked = True Then
            Dim NavaidString, coord, navaidName, Div As String
            NavaidString = ""

            If tblNavaids.Length <> 0 Then
                For tr As Integer = 0 To tblNavaids.Length - 1
                    If IsNothing(tblNavaids(tr)) Then Continue For
                    If ff >= tblNavaids(tr).TcnGridX - e And ff <= tblNavaids(tr).TcnGridX + e * 2 Then
                        If gg >= tblNavaids(tr).TcnGridY - e And gg <= tblNavaids(tr).TcnGridY + e * 2 Then
                            Me.Cursor = Cursors.Hand
                            navaidName = VB.Trim(tblNavaids(tr).TcnName)
                            ' FeetToCoords is given TcnY first, then TcnX, and the result is shown
                            ' as north and east degrees separated by a slash.
                            coord = clsCoor.FeetToCoords(tblNavaids(tr).TcnY, tblNavaids(tr).TcnX)
                            Div = "N" & clsCoor.GetNorthDeg(coord) & "/E" & clsCoor.GetEastDeg(coord)
                            lblInfo.Location = New Point(f, g)

                            ' NavaidString is set to "" above and not changed, so the label is
                            ' built from the trimmed name, channel and band, range in nm and
                            ' coordinates.
                            If NavaidString = "" Then
                                lblInfo.Text = navaidName & " VORTAC " & tblNavaids(tr).TcnChnl & tblNavaids(tr).TcnBand & vbCrLf & "Max range " & tblNavaids(tr).TcnRange & "nm" & vbCrLf & Div
                            Else
                                lblInfo.Text = NavaidString
                            End If

                            If lsbSelect.Visible = True Then
                                lblInfo.Visible = False
                            Else
                                lblInfo.Visible = True
                            End If

                            ' The form is repainted on every hover. DrawSelTcn runs only when
                            ' TcnMouseCont holds -1, so staying on a navaid does not redraw the
                            ' highlight on each call.
                            Me.Refresh()
                            If TcnMouseCont = -1 Then
                                TcnMouseCont = tr
                                DrawSelTcn()
                            End If

                            MouseCont = "TCN"
                            Exit Sub
                        End If
                    End If
                Next
            End If
        End If

        ' This is reached only when nothing above was hit. The bullseye readout follows the cursor
        ' while both bullseye boxes are ticked and is hidden otherwise; on a hit it keeps whatever
        ' state it had.
        If chbBullsEye.Checked = True And chbShowBullsEyeCursor.Checked = True Then
            Dim strTrack, strDistance As String

            lblBullseye.Visible = True
            lblBullseye.Location = New Point(f, g)

            Dim iBullCord As PointF
            Dim iActualCord As PointF

            ' Both points are built with axes swapped (BullseyeY into X, gg into X) and scaled by
            ' P.KM_TO_FT, so P.Track and P.Distance receive them in the same frame.
            iBullCord.X = CampaignTable(0).BullseyeY * P.KM_TO_FT
            iBullCord.Y = CampaignTable(0).BullseyeX * P.KM_TO_FT
            iActualCord.X = gg * P.KM_TO_FT
            iActualCord.Y = ff * P.KM_TO_FT
            ' The bearing is padded to three digits, and the distance in feet is divided by
            ' P.NM_TO_FT and rounded; a track of 45.3 with a distance of 12.4 nm reads "045º/12".
            strTrack = Format(P.Track(iBullCord, iActualCord), "#000") + "º"
            strDistance = Format(CSng(P.Distance(iBullCord, iActualCord)) / P.NM_TO_FT, "#0")
            lblBullseye.Text = strTrack + "/" + strDistance

        Else
            lblBullseye.Visible = False
        End If

        ' No item was hit, so the hover label is hidden.
        lblInfo.Visible = False

        ' If a navaid was highlighted on an earlier call, the index is cleared and the map redrawn
        ' with Draw(True) so the highlight disappears.
        If TcnMouseCont <> -1 Then
            TcnMouseCont = -1
            Draw(True)
        End If
    End Sub
End Class
