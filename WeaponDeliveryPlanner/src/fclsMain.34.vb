Option Strict Off
Option Explicit On
' The view switch and the tanker list / fill slider handlers (an older copy stands in flcsMain.8.vb,
' out of the build).
Partial Public Class fclsMain

    '****Tanker
    Private Sub lsbTanker_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lsbTanker.Click

        ' The list is hidden before the lookup, so it stays hidden even when the name is not found
        ' and the handler exits early.
        lsbTanker.Visible = False

        Dim strTAC As String
        ' Item 0 holds the tanker track name. The other items are the "Add to line N" choices,
        ' which are matched literally below.
        Dim strName As String = lsbTanker.Items.Item(0)
        Dim clsCoord As clsCoordinates
        Dim i As Integer = 0
        Dim intX As Integer = -1
        Dim intC As Integer
        For intC = 0 To tblTankerTrack.Length - 1
            If strName = tblTankerTrack(intC).Name Then
                intX = intC
                Exit For
            End If
        Next

        If intX = -1 Then ' Could not find Name coords for tanker
            Exit Sub
        End If

        ' Clicking the name row itself changes nothing.
        If lsbTanker.SelectedItem = strName Then Exit Sub

        If lsbTanker.SelectedItem = "Add to line 1" Then
            ' Each slot takes its FalconX from the track's FalconY_n and its FalconY from
            ' FalconX_n. Every slot in both tables follows this crossing, so any new slot must
            ' follow it too. Altitude is always set to 0.
            tblCampLine(0).FalconX = Convert.ToSingle(tblTankerTrack(intX).FalconY_1)
            tblCampLine(0).FalconY = Convert.ToSingle(tblTankerTrack(intX).FalconX_1)
            tblCampLine(0).FalconZ = 0

            tblMissionLine(0).FalconX = Convert.ToSingle(tblTankerTrack(intX).FalconY_1)
            tblMissionLine(0).FalconY = Convert.ToSingle(tblTankerTrack(intX).FalconX_1)
            tblMissionLine(0).FalconZ = 0

            tblCampLine(1).FalconX = Convert.ToSingle(tblTankerTrack(intX).FalconY_2)
            tblCampLine(1).FalconY = Convert.ToSingle(tblTankerTrack(intX).FalconX_2)
            tblCampLine(1).FalconZ = 0

            tblMissionLine(1).FalconX = Convert.ToSingle(tblTankerTrack(intX).FalconY_2)
            tblMissionLine(1).FalconY = Convert.ToSingle(tblTankerTrack(intX).FalconX_2)
            tblMissionLine(1).FalconZ = 0

            tblCampLine(2).FalconX = Convert.ToSingle(tblTankerTrack(intX).FalconY_3)
            tblCampLine(2).FalconY = Convert.ToSingle(tblTankerTrack(intX).FalconX_3)
            tblCampLine(2).FalconZ = 0

            tblMissionLine(2).FalconX = Convert.ToSingle(tblTankerTrack(intX).FalconY_3)
            tblMissionLine(2).FalconY = Convert.ToSingle(tblTankerTrack(intX).FalconX_3)
            tblMissionLine(2).FalconZ = 0

            tblCampLine(3).FalconX = Convert.ToSingle(tblTankerTrack(intX).FalconY_4)
            tblCampLine(3).FalconY = Convert.ToSingle(tblTankerTrack(intX).FalconX_4)
            tblCampLine(3).FalconZ = 0

            tblMissionLine(3).FalconX = Convert.ToSingle(tblTankerTrack(intX).FalconY_4)
            tblMissionLine(3).FalconY = Convert.ToSingle(tblTankerTrack(intX).FalconX_4)
            tblMissionLine(3).FalconZ = 0

            ' This slot closes the orbit by repeating point 1, not point 4.
            tblCampLine(4).FalconX = Convert.ToSingle(tblTankerTrack(intX).FalconY_1)
            tblCampLine(4).FalconY = Convert.ToSingle(tblTankerTrack(intX).FalconX_1)
            tblCampLine(4).FalconZ = 0

            tblMissionLine(4).FalconX = Convert.ToSingle(tblTankerTrack(intX).FalconY_1)
            tblMissionLine(4).FalconY = Convert.ToSingle(tblTankerTrack(intX).FalconX_1)
            tblMissionLine(4).FalconZ = 0
        ElseIf lsbTanker.SelectedItem = "Add to line 2" Then
            tblCampLine(5).FalconX = Convert.ToSingle(tblTankerTrack(intX).FalconY_1)
            tblCampLine(5).FalconY = Convert.ToSingle(tblTankerTrack(intX).FalconX_1)
            tblCampLine(5).FalconZ = 0

            tblMissionLine(5).FalconX = Convert.ToSingle(tblTankerTrack(intX).FalconY_1)
            tblMissionLine(5).FalconY = Convert.ToSingle(tblTankerTrack(intX).FalconX_1)
            tblMissionLine(5).FalconZ = 0

            tblCampLine(6).FalconX = Convert.ToSingle(tblTankerTrack(intX).FalconY_2)
            tblCampLine(6).FalconY = Convert.ToSingle(tblTankerTrack(intX).FalconX_2)
            tblCampLine(6).FalconZ = 0

            tblMissionLine(6).FalconX = Convert.ToSingle(tblTankerTrack(intX).FalconY_2)
            tblMissionLine(6).FalconY = Convert.ToSingle(tblTankerTrack(intX).FalconX_2)
            tblMissionLine(6).FalconZ = 0

            tblCampLine(7).FalconX = Convert.ToSingle(tblTankerTrack(intX).FalconY_3)
            tblCampLine(7).FalconY = Convert.ToSingle(tblTankerTrack(intX).FalconX_3)
            tblCampLine(7).FalconZ = 0

            tblMissionLine(7).FalconX = Convert.ToSingle(tblTankerTrack(intX).FalconY_3)
            tblMissionLine(7).FalconY = Convert.ToSingle(tblTankerTrack(intX).FalconX_3)
            tblMissionLine(7).FalconZ = 0

            tblCampLine(8).FalconX = Convert.ToSingle(tblTankerTrack(intX).FalconY_4)
            tblCampLine(8).FalconY = Convert.ToSingle(tblTankerTrack(intX).FalconX_4)
            tblCampLine(8).FalconZ = 0

            tblMissionLine(8).FalconX = Convert.ToSingle(tblTankerTrack(intX).FalconY_4)
            tblMissionLine(8).FalconY = Convert.ToSingle(tblTankerTrack(intX).FalconX_4)
            tblMissionLine(8).FalconZ = 0

            tblCampLine(9).FalconX = Convert.ToSingle(tblTankerTrack(intX).FalconY_1)
            tblCampLine(9).FalconY = Convert.ToSingle(tblTankerTrack(intX).FalconX_1)
            tblCampLine(9).FalconZ = 0

            tblMissionLine(9).FalconX = Convert.ToSingle(tblTankerTrack(intX).FalconY_1)
            tblMissionLine(9).FalconY = Convert.ToSingle(tblTankerTrack(intX).FalconX_1)
            tblMissionLine(9).FalconZ = 0
        ElseIf lsbTanker.SelectedItem = "Add to line 3" Then
            tblCampLine(10).FalconX = Convert.ToSingle(tblTankerTrack(intX).FalconY_1)
            tblCampLine(10).FalconY = Convert.ToSingle(tblTankerTrack(intX).FalconX_1)
            tblCampLine(10).FalconZ = 0

            tblMissionLine(10).FalconX = Convert.ToSingle(tblTankerTrack(intX).FalconY_1)
            tblMissionLine(10).FalconY = Convert.ToSingle(tblTankerTrack(intX).FalconX_1)
            tblMissionLine(10).FalconZ = 0

            tblCampLine(11).FalconX = Convert.ToSingle(tblTankerTrack(intX).FalconY_2)
            tblCampLine(11).FalconY = Convert.ToSingle(tblTankerTrack(intX).FalconX_2)
            tblCampLine(11).FalconZ = 0

            tblMissionLine(11).FalconX = Convert.ToSingle(tblTankerTrack(intX).FalconY_2)
            tblMissionLine(11).FalconY = Convert.ToSingle(tblTankerTrack(intX).FalconX_2)
            tblMissionLine(11).FalconZ = 0

            tblCampLine(12).FalconX = Convert.ToSingle(tblTankerTrack(intX).FalconY_3)
            tblCampLine(12).FalconY = Convert.ToSingle(tblTankerTrack(intX).FalconX_3)
            tblCampLine(12).FalconZ = 0

            tblMissionLine(12).FalconX = Convert.ToSingle(tblTankerTrack(intX).FalconY_3)
            tblMissionLine(12).FalconY = Convert.ToSingle(tblTankerTrack(intX).FalconX_3)
            tblMissionLine(12).FalconZ = 0

            tblCampLine(13).FalconX = Convert.ToSingle(tblTankerTrack(intX).FalconY_4)
            tblCampLine(13).FalconY = Convert.ToSingle(tblTankerTrack(intX).FalconX_4)
            tblCampLine(13).FalconZ = 0

            tblMissionLine(13).FalconX = Convert.ToSingle(tblTankerTrack(intX).FalconY_4)
            tblMissionLine(13).FalconY = Convert.ToSingle(tblTankerTrack(intX).FalconX_4)
            tblMissionLine(13).FalconZ = 0

            tblCampLine(14).FalconX = Convert.ToSingle(tblTankerTrack(intX).FalconY_1)
            tblCampLine(14).FalconY = Convert.ToSingle(tblTankerTrack(intX).FalconX_1)
            tblCampLine(14).FalconZ = 0

            tblMissionLine(14).FalconX = Convert.ToSingle(tblTankerTrack(intX).FalconY_1)
            tblMissionLine(14).FalconY = Convert.ToSingle(tblTankerTrack(intX).FalconX_1)
            tblMissionLine(14).FalconZ = 0
        ElseIf lsbTanker.SelectedItem = "Add to line 4" Then
            tblCampLine(15).FalconX = Convert.ToSingle(tblTankerTrack(intX).FalconY_1)
            tblCampLine(15).FalconY = Convert.ToSingle(tblTankerTrack(intX).FalconX_1)
            tblCampLine(15).FalconZ = 0

            tblMissionLine(15).FalconX = Convert.ToSingle(tblTankerTrack(intX).FalconY_1)
            tblMissionLine(15).FalconY = Convert.ToSingle(tblTankerTrack(intX).FalconX_1)
            tblMissionLine(15).FalconZ = 0

            tblCampLine(16).FalconX = Convert.ToSingle(tblTankerTrack(intX).FalconY_2)
            tblCampLine(16).FalconY = Convert.ToSingle(tblTankerTrack(intX).FalconX_2)
            tblCampLine(16).FalconZ = 0

            tblMissionLine(16).FalconX = Convert.ToSingle(tblTankerTrack(intX).FalconY_2)
            tblMissionLine(16).FalconY = Convert.ToSingle(tblTankerTrack(intX).FalconX_2)
            tblMissionLine(16).FalconZ = 0

            tblCampLine(17).FalconX = Convert.ToSingle(tblTankerTrack(intX).FalconY_3)
            tblCampLine(17).FalconY = Convert.ToSingle(tblTankerTrack(intX).FalconX_3)
            tblCampLine(17).FalconZ = 0

            tblMissionLine(17).FalconX = Convert.ToSingle(tblTankerTrack(intX).FalconY_3)
            tblMissionLine(17).FalconY = Convert.ToSingle(tblTankerTrack(intX).FalconX_3)
            tblMissionLine(17).FalconZ = 0

            tblCampLine(18).FalconX = Convert.ToSingle(tblTankerTrack(intX).FalconY_4)
            tblCampLine(18).FalconY = Convert.ToSingle(tblTankerTrack(intX).FalconX_4)
            tblCampLine(18).FalconZ = 0

            tblMissionLine(18).FalconX = Convert.ToSingle(tblTankerTrack(intX).FalconY_4)
            tblMissionLine(18).FalconY = Convert.ToSingle(tblTankerTrack(intX).FalconX_4)
            tblMissionLine(18).FalconZ = 0

            tblCampLine(19).FalconX = Convert.ToSingle(tblTankerTrack(intX).FalconY_1)
            tblCampLine(19).FalconY = Convert.ToSingle(tblTankerTrack(intX).FalconX_1)
            tblCampLine(19).FalconZ = 0

            tblMissionLine(19).FalconX = Convert.ToSingle(tblTankerTrack(intX).FalconY_1)
            tblMissionLine(19).FalconY = Convert.ToSingle(tblTankerTrack(intX).FalconX_1)
            tblMissionLine(19).FalconZ = 0
        End If


        '****Convert to North East

        clsCoord = New clsCoordinates


        ' All 20 slots are converted, not only the line just filled, so both tables must hold at
        ' least 20 entries. The mission line's North and East are always taken from the campaign
        ' line's Falcon coordinates. Any mission slot whose Falcon values differ from the campaign
        ' slot therefore gets campaign-derived North and East.
        For i = 0 To 19
            ' FeetToCoords returns one string, and GetNorthDeg and GetEastDeg both parse it. The
            ' two getters must agree with the format FeetToCoords produces.
            strTAC = clsCoord.FeetToCoords(tblCampLine(i).FalconX, tblCampLine(i).FalconY)
            tblCampLine(i).North = clsCoord.GetNorthDeg(strTAC)
            tblMissionLine(i).North = clsCoord.GetNorthDeg(strTAC)
            tblCampLine(i).East = clsCoord.GetEastDeg(strTAC)
            tblMissionLine(i).East = clsCoord.GetEastDeg(strTAC)
        Next


        ' Only one save flag is cleared. In campaign mode the callsign data is marked unsaved,
        ' otherwise the mission is. The status check then runs before the labels and lines are
        ' refilled.
        If cntDTC.blnCamp_TE = True Then
            cntDTC.blnCallsignSaved = False
        Else
            cntDTC.blnMissionSaved = False
        End If


        cntDTC.Check_Saved_Status()

        cntDTC.FillLabelsLines()
        cntDTC.FillLines()
        ' The map is redrawn last so it shows the refilled lines. The False argument matches the
        ' other full redraws in this form, unlike the slider's Draw(True).
        Draw(False)

    End Sub

    '****Fill Slider
    Private Sub trbFill_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles trbFill.MouseUp
        ' The redraw runs only when the mouse is released, so dragging the slider updates the
        ' label without redrawing. A value changed from the keyboard updates the label but does
        ' not trigger a redraw here.
        Draw(True)
    End Sub

    Private Sub trbFill_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles trbFill.ValueChanged
        lblFillPerc.Text = trbFill.Value & "%"
    End Sub
    ' For changing the active Panel on the Tab Control
    Private Sub DataCard(ByVal Type As String)

        Me.Cursor = Cursors.WaitCursor

        grpMap.Visible = False
        Me.cntDataCard.Visible = True
        Me.cntDTC.Visible = False
        Me.cntHADB.Visible = False
        Me.cntMunition.Visible = False
        Me.cntPerformance.Visible = False


        Me.cntPopUp.Visible = False

        Me.cntTOSS.Visible = False
        Me.cntThreats.Visible = False
        tsbDTC.Enabled = True

        tsbMap.Enabled = True
        tsbPopUp.Enabled = True
        tsbHADB.Enabled = True
        tsbTOSS.Enabled = True
        tsbPerformance.Enabled = True
        tsbThreats.Enabled = True
        tsbMunition.Enabled = True


        Me.cntDataCard.picMap.Visible = False
        ' All pages are hidden and the form is refreshed before the chosen page is shown, so only
        ' one page is ever visible after a switch.
        Try
            If Type = "Brief" Then
                CurrentCard = 3
                strSelectionFlag = "DataCard"
                tsbMissionBrief.Enabled = False
                tsbDataCard.Enabled = True
                tsbCoordinationCard.Enabled = True
                Me.cntDataCard.pnlPage_1.Visible = False
                Me.cntDataCard.pnlPage_2.Visible = False
                ' Only the coordination card shows the package timing and codeword buttons. Only
                ' the brief and data card branches hide route steerpoints and taxi.
                Me.cntDataCard.pnlBrief.Visible = False
                Me.cntDataCard.Visible = True
                Me.cntDataCard.BringToFront()
                Me.cntDataCard.HideRouteStpts()
                Me.cntDataCard.HideTaxi()

                Me.cntDataCard.btnSavePackageTiming.Visible = False
                Me.cntDataCard.btnLoadPackageTiming.Visible = False
                Me.cntDataCard.btnSaveCodewords.Visible = False
                Me.cntDataCard.btnLoadCodewords.Visible = False


                Me.Refresh()
                Me.cntDataCard.pnlBrief.Visible = True


            ElseIf Type = "DataCard" Then
                CurrentCard = 1
                strSelectionFlag = "DataCard"
                tsbMissionBrief.Enabled = True
                tsbDataCard.Enabled = False
                tsbCoordinationCard.Enabled = True
                Me.cntDataCard.pnlPage_1.Visible = False
                Me.cntDataCard.pnlPage_2.Visible = False
                Me.cntDataCard.pnlBrief.Visible = False
                Me.cntDataCard.Visible = True
                Me.cntDataCard.BringToFront()
                Me.cntDataCard.HideRouteStpts()
                Me.cntDataCard.HideTaxi()

                Me.cntDataCard.btnSavePackageTiming.Visible = False
                Me.cntDataCard.btnLoadPackageTiming.Visible = False
                Me.cntDataCard.btnSaveCodewords.Visible = False
                Me.cntDataCard.btnLoadCodewords.Visible = False
                Me.Refresh()

                Me.cntDataCard.pnlPage_1.Visible = True
                Me.Refresh()
                ' The map picture must be visible before FillMap fills it. The page is shown and
                ' refreshed first so the map is laid out at its final size.
                Me.cntDataCard.picMap.Visible = True
                Me.cntDataCard.FillMap()


            ElseIf Type = "CoordinationCard" Then
                CurrentCard = 2
                strSelectionFlag = "DataCard"
                tsbMissionBrief.Enabled = True
                tsbDataCard.Enabled = True
                tsbCoordinationCard.Enabled = False
                Me.cntDataCard.pnlPage_1.Visible = False
                Me.cntDataCard.pnlPage_2.Visible = False
                Me.cntDataCard.pnlBrief.Visible = False
                Me.cntDataCard.Visible = True
                Me.cntDataCard.BringToFront()


                Me.cntDataCard.btnSavePackageTiming.Visible = True
                Me.cntDataCard.btnLoadPackageTiming.Visible = True
                Me.cntDataCard.btnSaveCodewords.Visible = True
                Me.cntDataCard.btnLoadCodewords.Visible = True


                Me.Refresh()
                Me.cntDataCard.pnlPage_2.Visible = True

            End If
        Catch ex As Exception
            ' The cursor is reset inside the handler because the message box is modal. It is set
            ' again after the Try as well.
            Me.Cursor = Cursors.Arrow
            MessageBox.Show("An error with showing the ! Error: " & ex.Message, "Switching to", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try


        Me.Cursor = Cursors.Arrow
    End Sub

    ' For changing the active Panel on the Tab Control
    Private Sub Performance()

        grpMap.Visible = False

        Me.cntPopUp.Visible = False
        Me.cntHADB.Visible = False
        Me.cntTOSS.Visible = False
        Me.cntDTC.Visible = False
        Me.cntDataCard.Visible = False
        Me.cntThreats.Visible = False
        Me.cntMunition.Visible = False
        tsbCoordinationCard.Enabled = True
        tsbMissionBrief.Enabled = True
        tsbDTC.Enabled = True
        tsbMap.Enabled = True
        tsbPopUp.Enabled = True
        tsbHADB.Enabled = True
        tsbTOSS.Enabled = True
        tsbDataCard.Enabled = True
        tsbThreats.Enabled = True
        tsbMunition.Enabled = True
        ' When Performance is already current, the panel is not brought to the front again.
        If strSelectionFlag = "Performance" Then Exit Sub
        Try
            strSelectionFlag = "Performance"
            tsbPerformance.Enabled = False
            Me.cntPerformance.Visible = True
            Me.cntPerformance.BringToFront()
        Catch ex As Exception
            MessageBox.Show("An error with showing the Performance! Error: " & ex.Message, "Switching to", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub
    ' For changing the active Panel on the Tab Control
    Private Sub DTC()

        grpMap.Visible = False
        Me.cntPopUp.Visible = False
        Me.cntHADB.Visible = False
        Me.cntTOSS.Visible = False
        Me.cntPerformance.Visible = False
        Me.cntDataCard.Visible = False
        Me.cntThreats.Visible = False
        Me.cntMunition.Visible = False
        tsbCoordinationCard.Enabled = True
        tsbMissionBrief.Enabled = True

        tsbMap.Enabled = True
        tsbPopUp.Enabled = True
        tsbHADB.Enabled = True
        tsbTOSS.Enabled = True
        tsbPerformance.Enabled = True
        tsbDataCard.Enabled = True
        tsbThreats.Enabled = True
        tsbMunition.Enabled = True
        If strSelectionFlag = "DTC" Then Exit Sub

        Try
            strSelectionFlag = "DTC"
            tsbDTC.Enabled = False
            Me.cntDTC.Visible = True


            Me.cntDTC.BringToFront()

        Catch ex As Exception
            MessageBox.Show("An error with showing the DTC! Error: " & ex.Message, "Switching to", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ' For changing the active Panel on the Tab Control
    Private Sub Map()
        Me.Cursor = Cursors.WaitCursor
        Me.cntDTC.Visible = False
        Me.cntPopUp.Visible = False
        Me.cntHADB.Visible = False
        Me.cntTOSS.Visible = False
        Me.cntPerformance.Visible = False
        Me.cntDataCard.Visible = False

        Me.cntThreats.Visible = False
        Me.cntMunition.Visible = False
        tsbCoordinationCard.Enabled = True
        tsbMissionBrief.Enabled = True
        tsbDTC.Enabled = True
        tsbPopUp.Enabled = True
        tsbHADB.Enabled = True
        tsbTOSS.Enabled = True
        tsbPerformance.Enabled = True
        tsbDataCard.Enabled = True
        tsbThreats.Enabled = True
        tsbMunition.Enabled = True
        ' This clears any pending map mouse state when the map is entered.
        TcnMouseCont = -1

        If strSelectionFlag <> "MAP" Then
            Try
                strSelectionFlag = "MAP"
                tsbMap.Enabled = False
                ' cntMap stays hidden while the group is shown and drawn, and is shown only at the
                ' end. This avoids painting a half-drawn map.
                cntMap.Visible = False
                grpMap.Visible = True
                grpMap.BringToFront()
            Catch ex As Exception
                Me.Cursor = Cursors.Arrow
                MessageBox.Show("An error with showing the MAP! Error: " & ex.Message, "Switching to", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try
        End If

        ' The width is read after the group is visible and before Draw, so drawing uses the
        ' current control size.
        ScreenWidth = cntMap.Width
        Me.Refresh()
        Draw(False)
        SetPosLabels()
        cntMap.Visible = True



        Me.Cursor = Cursors.Arrow

    End Sub
    ' For changing the active Panel on the Tab Control
    Private Sub PopUp()
        grpMap.Visible = False
        Me.cntHADB.Visible = False
        Me.cntTOSS.Visible = False
        Me.cntDTC.Visible = False
        Me.cntPerformance.Visible = False
        Me.cntDataCard.Visible = False
        Me.cntThreats.Visible = False
        Me.cntMunition.Visible = False
        tsbCoordinationCard.Enabled = True
        tsbMissionBrief.Enabled = True

        tsbDTC.Enabled = True
        tsbMap.Enabled = True

        tsbHADB.Enabled = True
        tsbTOSS.Enabled = True
        tsbPerformance.Enabled = True
        tsbDataCard.Enabled = True
        tsbThreats.Enabled = True
        tsbMunition.Enabled = True

        If strSelectionFlag = "PopUp" Then Exit Sub
        Try
            strSelectionFlag = "PopUp"
            tsbPopUp.Enabled = False
            Me.cntPopUp.Visible = True
            Me.cntPopUp.BringToFront()
        Catch ex As Exception
            MessageBox.Show("An error with showing the Pop-Up! Error: " & ex.Message, "Switching to", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub
    ' For changing the active Panel on the Tab Control
    Private Sub HADB()
        grpMap.Visible = False
        Me.cntPopUp.Visible = False

        Me.cntTOSS.Visible = False
        Me.cntDTC.Visible = False
        Me.cntPerformance.Visible = False
        Me.cntDataCard.Visible = False
        Me.cntThreats.Visible = False
        Me.cntMunition.Visible = False
        tsbCoordinationCard.Enabled = True
        tsbMissionBrief.Enabled = True

        tsbDTC.Enabled = True
        tsbMap.Enabled = True
        tsbPopUp.Enabled = True

        tsbTOSS.Enabled = True
        tsbPerformance.Enabled = True
        tsbDataCard.Enabled = True
        tsbThreats.Enabled = True
        tsbMunition.Enabled = True

        If strSelectionFlag = "HADB" Then Exit Sub
        Try
            strSelectionFlag = "HADB"
            tsbHADB.Enabled = False

            Me.cntHADB.Visible = True
            Me.cntHADB.BringToFront()
        Catch ex As Exception
            MessageBox.Show("An error with showing the HADB! Error: " & ex.Message, "Switching to", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub
    ' For changing the active Panel on the Tab Control
    Private Sub TOSS()
        grpMap.Visible = False
        Me.cntPopUp.Visible = False
        Me.cntHADB.Visible = False
        Me.cntDTC.Visible = False
        Me.cntPerformance.Visible = False
        Me.cntDataCard.Visible = False
        Me.cntThreats.Visible = False
        Me.cntMunition.Visible = False
        tsbCoordinationCard.Enabled = True
        tsbMissionBrief.Enabled = True

        tsbDTC.Enabled = True
        tsbMap.Enabled = True
        tsbPopUp.Enabled = True
        tsbHADB.Enabled = True

        tsbPerformance.Enabled = True
        tsbDataCard.Enabled = True
        tsbThreats.Enabled = True
        tsbMunition.Enabled = True

        If strSelectionFlag = "TOSS" Then Exit Sub
        Try
            strSelectionFlag = "TOSS"
            tsbTOSS.Enabled = False

            Me.cntTOSS.Visible = True
            Me.cntTOSS.BringToFront()
        Catch ex As Exception
            MessageBox.Show("An error with showing the TOSS! Error: " & ex.Message, "Switching to", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub
    ''' <summary>
    ''' Threats leaves its own toolbar button untouched, because the switch itself disables it.
    ''' </summary>
    Private Sub Threats()
        grpMap.Visible = False
        Me.cntPopUp.Visible = False
        Me.cntHADB.Visible = False
        Me.cntTOSS.Visible = False
        Me.cntDTC.Visible = False
        Me.cntPerformance.Visible = False
        Me.cntDataCard.Visible = False

        Me.cntMunition.Visible = False
        tsbCoordinationCard.Enabled = True
        tsbMissionBrief.Enabled = True

        tsbDTC.Enabled = True
        tsbMap.Enabled = True
        tsbPopUp.Enabled = True
        tsbHADB.Enabled = True
        tsbTOSS.Enabled = True
        tsbPerformance.Enabled = True
        tsbDataCard.Enabled = True

        tsbMunition.Enabled = True


        If strSelectionFlag = "Threats" Then Exit Sub
        Try
            strSelectionFlag = "Threats"
            tsbThreats.Enabled = False
            Me.cntThreats.Visible = True
            Me.cntThreats.BringToFront()
        Catch ex As Exception
            MessageBox.Show("An error with showing the Threats! Error: " & ex.Message, "Switching to", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub
    ''' <summary>
    ''' Shows cntMunition the way Threats shows cntThreats.
    ''' </summary>
    Private Sub Munition()
        grpMap.Visible = False
        Me.cntPopUp.Visible = False
        Me.cntHADB.Visible = False
        Me.cntTOSS.Visible = False
        Me.cntDTC.Visible = False
        Me.cntPerformance.Visible = False
        Me.cntDataCard.Visible = False
        Me.cntThreats.Visible = False
        tsbCoordinationCard.Enabled = True
        tsbMissionBrief.Enabled = True
        tsbDTC.Enabled = True
        tsbMap.Enabled = True
        tsbPopUp.Enabled = True
        tsbHADB.Enabled = True
        tsbTOSS.Enabled = True
        tsbPerformance.Enabled = True
        tsbDataCard.Enabled = True
        tsbThreats.Enabled = True

        If strSelectionFlag = "Munition" Then Exit Sub
        Try
            strSelectionFlag = "Munition"
            tsbMunition.Enabled = False
            Me.cntMunition.Visible = True
            Me.cntMunition.BringToFront()
        Catch ex As Exception
            MessageBox.Show("An error with showing the Munition! Error: " & ex.Message, "Switching to", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

End Class
