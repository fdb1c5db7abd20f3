Option Strict Off
Option Explicit On
Imports System.IO
' The main window's menus and the map panel's controls joined to the routines their names and
' the program call for.
Partial Public Class fclsMain

#Region "Options menu (the toolbar's twins) and the File / Help menus"
    Private Sub mnuBriefing_Click(sender As Object, e As EventArgs) Handles mnuBriefing.Click
        DataCard("Brief")
    End Sub

    Private Sub mnuDataCard_Click(sender As Object, e As EventArgs) Handles mnuDataCard.Click
        DataCard("DataCard")
    End Sub

    Private Sub mnuCoordinationCard_Click(sender As Object, e As EventArgs) Handles mnuCoordinationCard.Click
        DataCard("CoordinationCard")
    End Sub

    Private Sub mnuMAP_Click(sender As Object, e As EventArgs) Handles mnuMAP.Click
        Map()
    End Sub

    Private Sub mnuDTC_Click(sender As Object, e As EventArgs) Handles mnuDTC.Click
        DTC()
    End Sub

    Private Sub mnuPerformance_Click(sender As Object, e As EventArgs) Handles mnuPerformance.Click
        Performance()
    End Sub

    Private Sub mnuPopUp_Click(sender As Object, e As EventArgs) Handles mnuPopUp.Click
        PopUp()
    End Sub

    Private Sub mnuHADB_Click(sender As Object, e As EventArgs) Handles mnuHADB.Click
        HADB()
    End Sub

    Private Sub mnuTOSS_Click(sender As Object, e As EventArgs) Handles mnuTOSS.Click
        TOSS()
    End Sub

    Private Sub mnuThreats_Click(sender As Object, e As EventArgs) Handles mnuThreats.Click
        Threats()
    End Sub

    Private Sub mnuMunition_Click(sender As Object, e As EventArgs) Handles mnuMunition.Click
        Munition()
    End Sub

    ''' <summary>The recent campaign files: menu items 5 to 9 are arrRecentCampList 0 to 4.</summary>
    Private Sub mnuRecentCamp_Click(sender As Object, e As EventArgs) Handles mnuRecent5.Click, mnuRecent6.Click, mnuRecent7.Click, mnuRecent8.Click, mnuRecent9.Click
        ' The handler is wired only to these five items, so IndexOf returns 0 to 4, in the order
        ' of this array. For example, mnuRecent7 opens arrRecentCampList(2), so the array order
        ' must match the numbering of the menu items.
        Dim i As Integer = Array.IndexOf(New MenuItem() {mnuRecent5, mnuRecent6, mnuRecent7, mnuRecent8, mnuRecent9}, sender)
        cntDataCard.OpenFile(arrRecentCampList(i))
    End Sub

    Private Sub mnuExit_Click(sender As Object, e As EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub

    Private Sub mnuAbout_Click(sender As Object, e As EventArgs) Handles mnuAbout.Click
        ' The dialog text is the program title, then on a new line "Version: " followed by
        ' WdpVersion.
        MessageBox.Show(TITLE & vbCrLf & "Version: " & WdpVersion, "About", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>The settings the program offers: the choice of the game install.</summary>
    Private Sub mnuSettings_Click(sender As Object, e As EventArgs) Handles mnuSettings.Click
        SelFalconLoc()
    End Sub

    Private Sub mnuAtoTgtList_Click(sender As Object, e As EventArgs) Handles mnuAtoTgtList.Click
        ' The list form is modal. A form shown with ShowDialog is not disposed when it closes, so
        ' it is disposed once ShowDialog returns.
        Dim frm As New fclsAtoTargetList()
        frm.ShowDialog()
        frm.Dispose()
    End Sub
#End Region

#Region "Map panel"
    ''' <summary>Keeps the pan position and redraws the map.</summary>
    Private Sub RedrawMap()
        ' The current pan (cntMap.Origin) is copied into MapPoint before Draw(False), so the
        ' redraw keeps the view where it is. Display toggles in this region redraw through here,
        ' while handlers that change plan data call Draw(True) themselves.
        MapPoint = cntMap.Origin
        Call Draw(False)
    End Sub

    Private Sub chbGrid_CheckedChanged(sender As Object, e As EventArgs) Handles chbGrid.CheckedChanged
        GridSelection()
    End Sub

    ''' <summary>
    ''' Both the airport box and the airstrip box rebuild the airport layer with the same routine.
    ''' </summary>
    Private Sub chbApt_CheckedChanged(sender As Object, e As EventArgs) Handles chbApt.CheckedChanged, chbAirstrips.CheckedChanged
        AptSelection()
    End Sub

    Private Sub chbAptName_CheckedChanged(sender As Object, e As EventArgs) Handles chbAptName.CheckedChanged
        ' Each label box passes its own mode string ("Name", "ICAO" or "IATA"). fclsMain_Load
        ' passes "empty" when names are off at startup.
        AptNameSelection("Name")
    End Sub

    Private Sub chbIcao_CheckedChanged(sender As Object, e As EventArgs) Handles chbIcao.CheckedChanged
        AptNameSelection("ICAO")
    End Sub

    Private Sub chbIata_CheckedChanged(sender As Object, e As EventArgs) Handles chbIata.CheckedChanged
        AptNameSelection("IATA")
    End Sub

    Private Sub chbSTPT_CheckedChanged(sender As Object, e As EventArgs) Handles chbSTPT.CheckedChanged
        STPTSelection()
    End Sub

    Private Sub chbSTPT_Nr_CheckedChanged(sender As Object, e As EventArgs) Handles chbSTPT_Nr.CheckedChanged
        showSTPTnr()
    End Sub

    ''' <summary>
    ''' Changing the distance value runs the same refresh as ticking the box, so the track distances
    ''' follow the number box live.
    ''' </summary>
    Private Sub chbTrkDist_CheckedChanged(sender As Object, e As EventArgs) Handles chbTrkDist.CheckedChanged, numTrkDist.ValueChanged
        ShowTrkDist()
    End Sub

    Private Sub chbPPT_CheckedChanged(sender As Object, e As EventArgs) Handles chbPPT.CheckedChanged
        PPTSelection()
    End Sub

    Private Sub chbPPT_Nr_CheckedChanged(sender As Object, e As EventArgs) Handles chbPPT_Nr.CheckedChanged
        ShowPPTnr()
    End Sub

    Private Sub chbLine_CheckedChanged(sender As Object, e As EventArgs) Handles chbLine.CheckedChanged
        LineSelection()
    End Sub

    Private Sub chbTankers_CheckedChanged(sender As Object, e As EventArgs) Handles chbTankers.CheckedChanged
        TankerSelection()
    End Sub

    Private Sub chbNavOffsets_CheckedChanged(sender As Object, e As EventArgs) Handles chbNavOffsets.CheckedChanged
        ' The offsets are set before RedrawMap, so the redraw is drawn with the new setting.
        SetNavOffsets()
        RedrawMap()
    End Sub

    Private Sub chbBullsEye_CheckedChanged(sender As Object, e As EventArgs) Handles chbBullsEye.CheckedChanged
        ' The bullseye's own options show with it.
        btnSaveBullseye.Enabled = chbBullsEye.Checked
        chbExtraLines.Visible = chbBullsEye.Checked
        chbShowBullsEyeCursor.Visible = chbBullsEye.Checked
        RedrawMap()
    End Sub

    Private Sub chbShowVortac_CheckedChanged(sender As Object, e As EventArgs) Handles chbShowVortac.CheckedChanged
        ' The range option is visible only while VORTACs are shown.
        chbTcnMaxRange.Visible = chbShowVortac.Checked
        RedrawMap()
    End Sub

    ' Layers and colours Draw reads straight from the check boxes
    Private Sub MapOption_Changed(sender As Object, e As EventArgs) Handles chbFineGrid.CheckedChanged, chbNumbers.CheckedChanged,
            chbExtraLines.CheckedChanged, chbTcnMaxRange.CheckedChanged, chbWhiteMap.CheckedChanged,
            chbTranspartent.CheckedChanged, cboTextColor.SelectedIndexChanged, chbShowSamNoRadar.CheckedChanged,
            chbShowSamOwnside.CheckedChanged, chbCheatSamNoSpot.CheckedChanged, chbCheatSamOnMove.CheckedChanged,
            chbCheatSamInActive.CheckedChanged
        RedrawMap()
    End Sub

    ' The SAM and radar filters: SAMsNew (run by Draw) picks the sites of the ticked types
    Private Sub SamFilter_Click(sender As Object, e As EventArgs) Handles chbSA2.Click, chbSA3.Click, chbSA4.Click, chbSA5.Click,
            chbSA6.Click, chbSA8.Click, chbSA10.Click, chbSA11.Click, chbSA12.Click, chbSA13.Click, chbSA15.Click, chbSA17.Click,
            chbSA19.Click, chbHawk.Click, chbPatriot.Click, chbRoland.Click, chbCrotale.Click, chbNike.Click, chbSkyGuard.Click,
            chbChapparal.Click, chbSearchLarge.Click, chbShowSearchOwnside.Click
        RedrawMap()
    End Sub

    Private Sub chbSearch_Click(sender As Object, e As EventArgs) Handles chbSearch.Click
        ' A CheckBox changes Checked before raising Click, so Checked already holds the new state
        ' here. Search radars are read only when the box is ticked; unticking just redraws without
        ' them.
        If chbSearch.Checked Then ReadSearchRadars()
        RedrawMap()
    End Sub

    ''' <summary>
    ''' The list holds twenty type boxes. chbSearchLarge and chbShowSearchOwnside are handled by
    ''' SamFilter_Click but are not in it, so Select All leaves them as they are.
    ''' </summary>
    Private Function SamFilterBoxes() As CheckBox()
        Return New CheckBox() {chbSA2, chbSA3, chbSA4, chbSA5, chbSA6, chbSA8, chbSA10, chbSA11, chbSA12, chbSA13, chbSA15, chbSA17,
                               chbSA19, chbHawk, chbPatriot, chbRoland, chbCrotale, chbNike, chbSkyGuard, chbChapparal}
    End Function

    Private Sub btnSelectAll_Click(sender As Object, e As EventArgs) Handles btnSelectAll.Click
        For Each c As CheckBox In SamFilterBoxes()
            ' Setting Checked in code raises CheckedChanged, not Click, so SamFilter_Click does
            ' not run for each box. The map is redrawn once after the loop.
            c.Checked = True
        Next
        RedrawMap()
    End Sub

    Private Sub chbJstars_Click(sender As Object, e As EventArgs) Handles chbJstars.Click
        JSTAR()
        RedrawMap()
    End Sub

    ' Campaign (callsign) or mission plan: one of the two is shown
    Private Sub chbCallsign_Click(sender As Object, e As EventArgs) Handles chbCallsign.Click
        ' The click has already toggled this box, so it is forced back on and the other box off. A
        ' second click therefore cannot untick both, and the two boxes act as a radio pair.
        chbCallsign.Checked = True
        chbMission.Checked = False
        Draw(True)
    End Sub

    Private Sub chbMission_Click(sender As Object, e As EventArgs) Handles chbMission.Click
        chbMission.Checked = True
        chbCallsign.Checked = False
        Draw(True)
    End Sub

    Private Sub btnMapBuilding_Click(sender As Object, e As EventArgs) Handles btnMapBuilding.Click
        MapBuildingSelection()
    End Sub

    Private Sub btnRedoIntel_Click(sender As Object, e As EventArgs) Handles btnRedoIntel.Click
        ' The intel data is rebuilt before Draw(True), so the redraw shows the new result.
        SamIntel()
        Draw(True)
    End Sub

    Private Sub btnAutoPPT_Click(sender As Object, e As EventArgs) Handles btnAutoPPT.Click
        AutoFillPPT()
        Draw(True)
    End Sub

    Private Sub btnClearPPT_Click(sender As Object, e As EventArgs) Handles btnClearPPT.Click
        cntDTC.ClearPPT()
        ' blnCamp_TE picks which file's saved flag is cleared: the callsign file when it is True,
        ' the mission file when it is False. Check_Saved_Status then shows the unsaved state. The
        ' same pattern follows every edit in this region.
        If cntDTC.blnCamp_TE Then cntDTC.blnCallsignSaved = False Else cntDTC.blnMissionSaved = False
        cntDTC.Check_Saved_Status()
        Draw(True)
    End Sub

    Private Sub btnClearLines_Click(sender As Object, e As EventArgs) Handles btnClearLines.Click
        cntDTC.ClearLines()
        If cntDTC.blnCamp_TE Then cntDTC.blnCallsignSaved = False Else cntDTC.blnMissionSaved = False
        cntDTC.Check_Saved_Status()
        Draw(True)
    End Sub

    Private Sub btnChangeArea_Click(sender As Object, e As EventArgs) Handles btnChangeArea.Click
        Dim frmC As New fclsChangeLine With {.StartPosition = FormStartPosition.CenterParent}
        ' The area is inserted only on OK. The line labels and then the lines are refilled before
        ' the draw, and the dialog is disposed whatever the outcome.
        If frmC.ShowDialog() = DialogResult.OK Then
            cntDTC.InsertArea()
            If cntDTC.blnCamp_TE Then cntDTC.blnCallsignSaved = False Else cntDTC.blnMissionSaved = False
            cntDTC.Check_Saved_Status()
            cntDTC.FillLabelsLines()
            cntDTC.FillLines()
            Draw(True)
        End If
        frmC.Dispose()
    End Sub

    Private Sub btnSaveDTC_Click(sender As Object, e As EventArgs) Handles btnSaveDTC.Click
        ' With CamTeTrn 0, the callsign DTC is saved with True, and a backup TE DTC is written
        ' only when a backup ini was loaded. Any other value saves the callsign DTC with False and
        ' writes the TE DTC as "Both". Both branches leave cntDTC.blnCamp_TE True.
        If CamTeTrn = 0 Then
            SaveCallsign_DTC(True)
            cntDTC.blnCamp_TE = True
            If blnBackupIniLoaded Then SaveTE_DTC("Backup")
        Else
            SaveCallsign_DTC(False)
            SaveTE_DTC("Both")
            cntDTC.blnCamp_TE = True
        End If
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        SaveMap(True)
    End Sub

    ''' <summary>Writes the bullseye section into the callsign DTC file.</summary>
    Private Sub btnSaveBullseye_Click(sender As Object, e As EventArgs) Handles btnSaveBullseye.Click
        Dim fName As String = strCallsignFile
        ' With no callsign file loaded, the path is built as strFalconDir & "\User\Config\" &
        ' strUserName & ".ini". strCallsignLoc starts with a backslash, so strFalconDir must not
        ' end with one.
        If fName = "" Then fName = strFalconDir & strCallsignLoc & strUserName & ".ini"
        Dim objSave As New clsSaveDTC
        objSave.SaveCallsign_Bullseye(fName)
    End Sub

    Private Sub btnSavePng_Click(sender As Object, e As EventArgs) Handles btnSavePng.Click
        sfdMAP.Title = "Save Map"
        sfdMAP.Filter = "(*.png)|*.png"
        ' This file-name overload of SaveMap writes the PNG, unlike SaveMap(True) used by btnSave.
        If sfdMAP.ShowDialog() = DialogResult.OK Then SaveMap(sfdMAP.FileName)
    End Sub

    Private Sub btnZoomIn_Click(sender As Object, e As EventArgs) Handles btnZoomIn.Click
        ' Zooming moves the map origin, so MapPoint is copied after the zoom and then the position
        ' labels are refreshed. No redraw is called here.
        cntMap.ZoomIn()
        MapPoint = cntMap.Origin
        SetPosLabels()
    End Sub

    Private Sub btnZoomOut_Click(sender As Object, e As EventArgs) Handles btnZoomOut.Click
        cntMap.ZoomOut()
        MapPoint = cntMap.Origin
        SetPosLabels()
    End Sub

    ''' <summary>Measure on: the map as it is now is kept (bitRuler), so DrawRuler can put it back.</summary>
    Private Sub btnMeasure_Click(sender As Object, e As EventArgs) Handles btnMeasure.Click
        Measure()
        ' New Bitmap makes a separate copy, so later drawing on cntMap.Image does not alter the
        ' kept map. The copy is taken only when Measure left measuring on and an image exists.
        If blnMeasure AndAlso cntMap.Image IsNot Nothing Then bitRuler = New Bitmap(cntMap.Image)
    End Sub

    Private Sub bgwCreateNewHDR_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bgwCreateNewHDR.DoWork
        ' This runs on a worker thread and touches no controls. KoreaObj.hdr is looked for first
        ' under threeddatadir, then under objectdir. When neither file exists, e.Result stays
        ' Nothing.
        Dim strHdrFile As String = threeddatadir & "KoreaObj.hdr"
        If Not File.Exists(strHdrFile) Then strHdrFile = objectdir & "KoreaObj.hdr"
        If File.Exists(strHdrFile) Then e.Result = New BMSUtils.HDRTable().ReadHDRTable(strHdrFile)
    End Sub

    Private Sub bgwCreateNewHDR_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwCreateNewHDR.RunWorkerCompleted
        ' e.Result throws when the work failed, so e.Error is tested first and AndAlso stops
        ' before Result is read. The table is replaced only by a successful read.
        If e.Error Is Nothing AndAlso e.Result IsNot Nothing Then Me.HDRTable = e.Result
    End Sub
#End Region

#Region "Map mouse"
    Private Sub cntMap_MouseMove(sender As Object, e As MouseEventArgs) Handles cntMap.MouseMove
        ' MousePos and MapPoint are stored before SetPosLabels. A click repeats this step, so it
        ' uses the exact click point even when no move event came first.
        MousePos = e.Location
        MapPoint = cntMap.Origin
        SetPosLabels()
    End Sub

    ''' <summary>Left click: a measure point while measuring, else what is under the cursor (a PPT
    ''' opens fclsPPT, an airport its chart). Right click: the list to put a PPT or a line point here.</summary>
    Private Sub cntMap_MouseClick(sender As Object, e As MouseEventArgs) Handles cntMap.MouseClick
        MousePos = e.Location
        MapPoint = cntMap.Origin
        SetPosLabels()
        If e.Button = MouseButtons.Right Then
            ' e.X and e.Y are relative to cntMap, so the map's Left and Top are added to place the
            ' list in its parent. For example, a map at Left 200 clicked at X 50 puts the list at
            ' 250. BringToFront keeps the list above the map.
            lsbSelect.Location = New Point(cntMap.Left + e.X, cntMap.Top + e.Y)
            lsbSelect.Visible = True
            lsbSelect.BringToFront()
        ElseIf blnMeasure Then
            ' Both flags are read before MeasurePoints, so the test sees the state before this
            ' click. VB And evaluates both sides. When a full pair already existed, DrawRuler runs
            ' after the new point, as long as a map copy was kept.
            Dim Reset As Boolean = blnPoint1 And blnPoint2
            MeasurePoints(cntMap.Left + e.X, cntMap.Top + e.Y)
            If Reset AndAlso bitRuler IsNot Nothing Then DrawRuler()
        Else
            MapMouseClick()
        End If
    End Sub

    Private Sub lsbSelect_Click(sender As Object, e As EventArgs) Handles lsbSelect.Click
        Dim Item As String = CStr(lsbSelect.SelectedItem)
        ' The list is hidden first, so it closes whether or not an item was chosen.
        lsbSelect.Visible = False
        If Item Is Nothing Then Exit Sub
        If Item = "PPT" Then
            AddPptAtCursor()
        ElseIf Item.StartsWith("Line ") Then
            intLine = CInt(Item.Substring(5))
            Dim f As New fclsLines
            f.ShowDialog()
            f.Dispose()
            Draw(True)
        End If
    End Sub

    ''' <summary>The cursor position as the next free PPT, named and coded in the PPT dialog.</summary>
    Private Sub AddPptAtCursor()
        ' Slots 0 to 13 are accepted. tblCampPPT ends at index 14 and tblMissionPPT at 15, so
        ' Tbl(Slot) below stays in bounds. The dialog numbers are one-based: slot 0 shows as PPT
        ' 1.
        Dim Slot As Integer = CInt(CheckLastPPT())
        If Slot >= 14 Then
            MessageBox.Show("All PPTs are in use.", "PPT", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' The feet point is passed Y first, then X. FalconX takes CurFeet.Y and FalconY takes
        ' CurFeet.X in the same swapped order, so the two must change together.
        Dim strLoc As String = objC.FeetToCoordsBoth(CurFeet.Y, CurFeet.X)
        Dim f As New fclsChangePPT
        f.Version = blnVersion
        f.PPT_Nr = Slot + 1
        f.PPT_N = objC.GetNorthDeg(strLoc)
        f.PPT_E = objC.GetEastDeg(strLoc)
        f.PPT_Elv = "0"
        f.PPT_Name = ""
        If f.ShowDialog() = DialogResult.OK Then
            ' Tbl refers to the same array as the chosen table, so the writes below land directly
            ' in tblCampPPT or tblMissionPPT.
            Dim Tbl() As Camp_PPT = If(cntDTC.blnCamp_TE, tblCampPPT, tblMissionPPT)
            Tbl(Slot).North = f.PPT_N
            Tbl(Slot).East = f.PPT_E
            Tbl(Slot).FalconX = CurFeet.Y
            Tbl(Slot).FalconY = CurFeet.X
            ' A positive elevation is stored negated, so "500" becomes -500. Non-numeric text
            ' leaves the slot's earlier FalconZ unchanged.
            If IsNumeric(f.PPT_Elv) Then Tbl(Slot).FalconZ = CSng(CDbl(f.PPT_Elv) * (-1))
            Tbl(Slot).FalconRNG = f.PPT_Rng
            Tbl(Slot).Name = f.PPT_Name
            Tbl(Slot).Code = f.PPT_Code
            If cntDTC.blnCamp_TE Then cntDTC.blnCallsignSaved = False Else cntDTC.blnMissionSaved = False
            cntDTC.Check_Saved_Status()
            ' The DTC panel's PPT view is refilled from the updated table before the map is
            ' redrawn.
            cntDTC.FillPPTdata()
            Draw(True)
        End If
        f.Dispose()
    End Sub

    Private Sub lsbSelect_MouseMove(sender As Object, e As MouseEventArgs) Handles lsbSelect.MouseMove
        ' NoMatches, for example below the last item, leaves the current selection as it is. Items
        ' therefore highlight as the cursor moves, with no click needed.
        Dim i As Integer = lsbSelect.IndexFromPoint(e.Location)
        If i <> ListBox.NoMatches Then lsbSelect.SelectedIndex = i
    End Sub

    Private Sub lsbSelect_MouseHover(sender As Object, e As EventArgs) Handles lsbSelect.MouseHover, lsbTanker.MouseHover
        ' Hovering gives the list focus. For lsbTanker this also means its Leave event hides it
        ' once focus moves elsewhere.
        CType(sender, ListBox).Focus()
    End Sub

    Private Sub lsbSelect_MouseLeave(sender As Object, e As EventArgs) Handles lsbSelect.MouseLeave
        ' The right-click list closes as soon as the mouse leaves it without a choice.
        lsbSelect.Visible = False
    End Sub

    Private Sub lsbTanker_Leave(sender As Object, e As EventArgs) Handles lsbTanker.Leave
        lsbTanker.Visible = False
    End Sub
#End Region

End Class
