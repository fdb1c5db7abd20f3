Imports System.IO

Partial Public Class cntDTC
    Inherits System.Windows.Forms.UserControl

#Region "Main"
    ''' <summary>
    ''' blnLoadCampOrTE is set before the file dialog opens. The campaign save below also sets it to
    ''' True, and the TE save sets it to False.
    ''' </summary>
    Private Sub btnGetCampFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetCampFile.Click
        blnLoadCampOrTE = True
        Dim frmFiles As New fclsDTCFiles
        ' AndAlso short-circuits, so GetCampFile runs only when the dialog returns OK and
        ' strCallsignFile is not empty at that moment. The dialog is disposed on both paths.
        If frmFiles.ShowDialog() = DialogResult.OK AndAlso fclsMain.strCallsignFile <> "" Then
            GetCampFile()
        End If
        frmFiles.Dispose()
    End Sub

    Private Sub btnGetTEFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetTEFile.Click
        OpenTEFile()
    End Sub

    Private Sub btnSaveCampFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveCampFile.Click
        blnLoadCampOrTE = True
        Dim frmSave As New fclsDTCSave
        If frmSave.ShowDialog() = DialogResult.OK Then
            ' Passes True, as btnSaveDtcIff does, so both buttons save the callsign DTC the same
            ' way. Here the save runs only after the save dialog returns OK.
            fclsMain.SaveCallsign_DTC(True)
        End If
        frmSave.Dispose()
    End Sub

    Private Sub btnSaveTEFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveTEFile.Click
        blnLoadCampOrTE = False
        Dim frmSave As New fclsDTCSave
        If frmSave.ShowDialog() = DialogResult.OK Then
            ' Only the TE save passes "Both". Like the campaign save, it runs only when the dialog
            ' returns OK.
            fclsMain.SaveTE_DTC("Both")
        End If
        frmSave.Dispose()
    End Sub

    Private Sub btnPilot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPilot.Click
        ' Opens an inline editor over the pilot label, filled with the current user name and
        ' focused. txtPilot_KeyDown commits and closes it.
        txtPilot.Text = fclsMain.strUserName
        txtPilot.Visible = True
        txtPilot.BringToFront()
        txtPilot.Select()
    End Sub

    Private Sub txtPilot_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPilot.KeyDown
        ' Any key other than Enter leaves the editor open and changes nothing, so the name is
        ' committed only on Enter.
        If e.KeyCode <> Keys.Enter Then Exit Sub
        ' The trimmed name is stored first because the callsign path below is built from it.
        fclsMain.strUserName = Trim(txtPilot.Text)
        lblPilotName.Text = fclsMain.strUserName
        txtPilot.Visible = False
        ' The callsign path is plain concatenation of the Falcon folder, the callsign location,
        ' the name and .ini. For a pilot named Viper the last part is Viper.ini, and no separator
        ' is inserted between the parts.
        fclsMain.strCallsignFile = fclsMain.strFalconDir & fclsMain.strCallsignLoc & fclsMain.strUserName & ".ini"
    End Sub
#End Region

#Region "STPT"
    Private Sub btnSaveDtcIff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveDtcIff.Click
        ' Same save call as btnSaveCampFile, but without the save dialog.
        fclsMain.SaveCallsign_DTC(True)
    End Sub
#End Region

#Region "PPT"
    ''' <summary>
    ''' PPT slot 1: Nr 56, StptNr 25, row 0. The steps match slot 2.
    ''' </summary>
    Private Sub btnPPT_1_Click(sender As Object, e As EventArgs) Handles btnPPT_1.Click
        ' Starts False, and only ChangePPT can set it True, so a cancelled edit leaves both PPT
        ' tables unchanged.
        Dim blnSuccess As Boolean
        Dim tmpPPT As fclsMain.Camp_PPT
        ' Fixed mapping for this slot: PPT number 56, StptNr 25 and row 0 of the campaign or
        ' mission PPT table.
        tmpPPT.Nr = 56
        tmpPPT.StptNr = 25
        tmpPPT.North = lblPPT_N_1.Text
        tmpPPT.East = lblPPT_E_1.Text
        Dim tmpStr As String = lblPPT_Elv_1.Text
        ' The elevation label carries a feet mark, and stripping it lets 1500' convert as 1500.
        ' Text that is still not numeric leaves FalconZ unset.
        tmpStr = tmpStr.Replace("'", "")
        If IsNumeric(tmpStr) = True Then
            tmpPPT.FalconZ = CSng(tmpStr)
        End If
        tmpPPT.Name = lblPPT_Name_1.Text
        Dim tmpStrR As String = lblPPT_RNG_1.Text
        ' Same for range: 12nm becomes 12 before conversion. A non-numeric range leaves FalconRNG
        ' unset.
        tmpStrR = tmpStrR.Replace("nm", "")
        If IsNumeric(tmpStrR) = True Then
            tmpPPT.FalconRNG = CSng(tmpStrR)
        End If
        ' FalconX, FalconY and Code are copied to the table below but never set in this method, so
        ' their values are whatever ChangePPT leaves in tmpPPT.
        ChangePPT(tmpPPT, blnSuccess)
        If blnSuccess = True Then
            ' True writes row 0 of tblCampPPT and False writes row 0 of tblMissionPPT. The other
            ' table keeps its old row 0.
            If blnCamp_TE = True Then
                fclsMain.tblCampPPT(0).Name = tmpPPT.Name
                fclsMain.tblCampPPT(0).North = tmpPPT.North
                fclsMain.tblCampPPT(0).East = tmpPPT.East
                fclsMain.tblCampPPT(0).FalconX = tmpPPT.FalconX
                fclsMain.tblCampPPT(0).FalconY = tmpPPT.FalconY
                fclsMain.tblCampPPT(0).FalconZ = tmpPPT.FalconZ
                fclsMain.tblCampPPT(0).FalconRNG = tmpPPT.FalconRNG
                fclsMain.tblCampPPT(0).Code = tmpPPT.Code
            Else
                fclsMain.tblMissionPPT(0).Name = tmpPPT.Name
                fclsMain.tblMissionPPT(0).North = tmpPPT.North
                fclsMain.tblMissionPPT(0).East = tmpPPT.East
                fclsMain.tblMissionPPT(0).FalconX = tmpPPT.FalconX
                fclsMain.tblMissionPPT(0).FalconY = tmpPPT.FalconY
                fclsMain.tblMissionPPT(0).FalconZ = tmpPPT.FalconZ
                fclsMain.tblMissionPPT(0).FalconRNG = tmpPPT.FalconRNG
                fclsMain.tblMissionPPT(0).Code = tmpPPT.Code
            End If
        End If
        ' These steps run even when the edit was cancelled. The labels are refilled, the save flag
        ' is cleared and the map is rebuilt either way.
        FillLabelsPPT()
        LabelVisCheckPpt()
        ' With btnCampaign disabled the callsign data is marked unsaved, otherwise the mission
        ' data. Check_Saved_Status then runs with the new flag.
        If btnCampaign.Enabled = False Then blnCallsignSaved = False Else blnMissionSaved = False
        Check_Saved_Status()
        fclsMain.cntDataCard.FillMap()
    End Sub

    Private Sub btnClearPPT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearPPT.Click
        ClearPPT()
        ' Same flag rule as the PPT slot, applied after the clear.
        If btnCampaign.Enabled = False Then blnCallsignSaved = False Else blnMissionSaved = False
        Check_Saved_Status()
    End Sub

    Private Sub btnCopyPptMtoC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyPptMtoC.Click
        CopyPPTMtoC()
    End Sub

    Private Sub btnCopyPptCtoM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyPptCtoM.Click
        CopyPPTCtoM()
    End Sub

    Private Sub btnLoad_PPT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoad_PPT.Click
        ' Open_File is told the section by keyword. The saved flag is cleared after it returns
        ' whatever the file dialog outcome.
        Open_File("ppt")
        If btnCampaign.Enabled = False Then blnCallsignSaved = False Else blnMissionSaved = False
        Check_Saved_Status()
    End Sub

    Private Sub btnSave_PPT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave_PPT.Click
        ' Writing the section file does not change either saved flag.
        Save_File("ppt")
    End Sub

    Private Sub btnPptInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPptInfo.Click
        Dim fInfo As New fclsInfo
        fInfo.infoText = "Pre-planned threats (PPT) are STPTs 56 to 70." & vbNewLine
        fInfo.infoText &= "They show a threat circle with the given range on the HSD." & vbNewLine
        fInfo.infoText &= "The code and range come from the ppt.ini list (PPT management)."
        fInfo.ShowDialog()
        fInfo.Dispose()
    End Sub

    Private Sub dgvPPT_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvPPT.SelectionChanged
        ' SelectionChanged can fire when no row is current, and the early exit avoids reading a
        ' missing row.
        If dgvPPT.CurrentRow Is Nothing Then Exit Sub
        ' RowIndex keeps the selected row. Cells 0, 1 and 2 hold code, range and name and are
        ' copied into the three text boxes.
        RowIndex = dgvPPT.CurrentRow.Index
        txtCode.Text = CStr(dgvPPT.CurrentRow.Cells(0).Value)
        txtRange.Text = CStr(dgvPPT.CurrentRow.Cells(1).Value)
        txtName.Text = CStr(dgvPPT.CurrentRow.Cells(2).Value)
    End Sub

    Private Sub txtRange_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRange.TextChanged
        ' Non-numeric text leaves the km and feet labels at their last values.
        If IsNumeric(txtRange.Text) = False Then Exit Sub
        ' The range is taken as nautical miles and converted with L.NM_TO_KM and P.NM_TO_FT.
        ' Kilometres show one decimal, feet a whole number.
        lblRangeKm.Text = Format(CDbl(txtRange.Text) * L.NM_TO_KM, "#0.0") & " km"
        lblRangeFeet.Text = Format(CDbl(txtRange.Text) * P.NM_TO_FT, "#0") & " ft"
    End Sub

    Private Sub btnLoadPersonal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadPersonal.Click
        Dim ofd As New OpenFileDialog
        ofd.Title = "Load personal PPT list"
        ofd.Filter = "ini files (*.ini)|*.ini"
        If ofd.ShowDialog() = DialogResult.OK Then
            ' The chosen path is kept in PptfName, then passed to ReadPPT together with True.
            PptfName = ofd.FileName
            fclsMain.ReadPPT(PptfName, True)
        End If
        ofd.Dispose()
    End Sub

    Private Sub btnSavePersonal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSavePersonal.Click
        Dim sfd As New SaveFileDialog
        sfd.Title = "Save personal PPT list"
        sfd.Filter = "ini files (*.ini)|*.ini"
        ' Suggests ppt as the name, and the ini filter supplies the extension.
        sfd.FileName = "ppt"
        If sfd.ShowDialog() = DialogResult.OK Then
            SavePPT(sfd.FileName)
        End If
        sfd.Dispose()
    End Sub
#End Region

#Region "Lines"
    Private Sub btnClearLines_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearLines.Click
        ClearLines()
        If btnCampaign.Enabled = False Then blnCallsignSaved = False Else blnMissionSaved = False
        Check_Saved_Status()
    End Sub

    Private Sub btnLoad_Line_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoad_Line.Click
        Open_File("line")
        If btnCampaign.Enabled = False Then blnCallsignSaved = False Else blnMissionSaved = False
        Check_Saved_Status()
    End Sub

    Private Sub btnSave_Line_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave_Line.Click
        Save_File("line")
    End Sub
#End Region

#Region "Targets"
    Private Sub btnClearTgt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearTgt.Click
        ClearTgt()
        If btnCampaign.Enabled = False Then blnCallsignSaved = False Else blnMissionSaved = False
        Check_Saved_Status()
    End Sub

    Private Sub btnCopyTgtMtoC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyTgtMtoC.Click
        CopyTgtMtoC()
    End Sub

    Private Sub btnCopyTgtCtoM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyTgtCtoM.Click
        CopyTgtCtoM()
    End Sub

    Private Sub btnLoad_Target_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoad_Target.Click
        Open_File("target")
        If btnCampaign.Enabled = False Then blnCallsignSaved = False Else blnMissionSaved = False
        Check_Saved_Status()
    End Sub

    Private Sub btnSave_Target_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave_Target.Click
        Save_File("target")
    End Sub

    Private Sub btnTgtInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTgtInfo.Click
        Dim fInfo As New fclsInfo
        fInfo.infoText = "The DTC holds a list of 100 weapon targets." & vbNewLine
        fInfo.infoText &= "Double click a target to change it." & vbNewLine
        fInfo.infoText &= "The list can be saved as a picture for the kneeboard."
        fInfo.ShowDialog()
        fInfo.Dispose()
    End Sub

    Private Sub btnSaveList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveList.Click
        Dim sfd As New SaveFileDialog
        sfd.Title = "Save target list"
        sfd.DefaultExt = ".jpg"
        sfd.Filter = "JPEG (*.jpg)|*.jpg"
        ' The text in txtTargetList becomes the suggested file name.
        sfd.FileName = txtTargetList.Text
        If sfd.ShowDialog() = DialogResult.OK Then
            ' The list is rendered in two parts that are stacked. The canvas takes the first
            ' part's width and the sum of both heights, and the second part is drawn at y equal to
            ' the first part's height.
            Dim bmp1 As Bitmap = CreateTgtList(1)
            Dim bmp2 As Bitmap = CreateTgtList(2)
            Dim bmpList As New Bitmap(bmp1.Width, bmp1.Height + bmp2.Height)
            Dim g As Graphics = Graphics.FromImage(bmpList)
            g.DrawImage(bmp1, 0, 0)
            g.DrawImage(bmp2, 0, bmp1.Height)
            ' The Graphics object is released before saving, and the three bitmaps only after the
            ' combined JPEG is written.
            g.Dispose()
            bmpList.Save(sfd.FileName, Imaging.ImageFormat.Jpeg)
            bmpList.Dispose()
            bmp1.Dispose()
            bmp2.Dispose()
        End If
        sfd.Dispose()
    End Sub

    ''' <summary>
    ''' Edits the double-clicked target in fclsChangeTgt and writes it into the shown table.
    ''' </summary>
    Private Sub dgvTargets_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvTargets.MouseDoubleClick
        ' HitTest gives row -1 for clicks outside any data row, such as the header. The check then
        ' limits edits to rows 0 to 99, the 100 targets.
        Dim intRow As Integer = dgvTargets.HitTest(e.X, e.Y).RowIndex
        If intRow < 0 Or intRow > 99 Then Exit Sub

        Dim frmTgt As New fclsChangeTgt
        ' SetCoordData runs before the dialog is given the target number and the cell values.
        frmTgt.SetCoordData()
        ' TargetNr is one-based, so grid row 4 is target 5.
        frmTgt.TargetNr = intRow + 1
        frmTgt.UseNorth = CStr(dgvTargets.Rows(intRow).Cells(1).Value)
        frmTgt.UseEast = CStr(dgvTargets.Rows(intRow).Cells(2).Value)
        ' Val reads the leading number of the elevation cell, and CInt rounds it for the dialog.
        frmTgt.UseElv = CInt(Val(dgvTargets.Rows(intRow).Cells(3).Value))
        If frmTgt.ShowDialog() = DialogResult.OK Then
            ' On OK the matching table row is overwritten, including FalconZ from the dialog
            ' elevation, and only that table's saved flag is cleared. A cancel skips the grid,
            ' saved-status and map refresh.
            If blnCamp_TE Then
                fclsMain.tblCampTgt(intRow).FalconX = frmTgt.UseFalconX
                fclsMain.tblCampTgt(intRow).FalconY = frmTgt.UseFalconY
                fclsMain.tblCampTgt(intRow).FalconZ = frmTgt.UseElv
                fclsMain.tblCampTgt(intRow).North = frmTgt.UseNorth
                fclsMain.tblCampTgt(intRow).East = frmTgt.UseEast
                fclsMain.tblCampTgt(intRow).Target = frmTgt.UseBuilding
                blnCallsignSaved = False
            Else
                fclsMain.tblMissionTgt(intRow).FalconX = frmTgt.UseFalconX
                fclsMain.tblMissionTgt(intRow).FalconY = frmTgt.UseFalconY
                fclsMain.tblMissionTgt(intRow).FalconZ = frmTgt.UseElv
                fclsMain.tblMissionTgt(intRow).North = frmTgt.UseNorth
                fclsMain.tblMissionTgt(intRow).East = frmTgt.UseEast
                fclsMain.tblMissionTgt(intRow).Target = frmTgt.UseBuilding
                blnMissionSaved = False
            End If
            FillTargets()
            Check_Saved_Status()
            fclsMain.cntDataCard.FillMap()
        End If
        frmTgt.Dispose()
    End Sub
#End Region

#Region "Open 1"
    ''' <summary>
    ''' Open STPT rows 1-7 (STPT 81-87, table index 0-6) work as rows 8 and 9 do.
    ''' </summary>
    Private Sub btnOpenChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenChange_1.Click, btnOpenChange_2.Click, btnOpenChange_3.Click, btnOpenChange_4.Click, btnOpenChange_5.Click, btnOpenChange_6.Click, btnOpenChange_7.Click
        ' The slot number is read after the btnOpenChange_ prefix. For btnOpenChange_3, n is 3,
        ' the STPT is 83, the table index is 2, and labels such as lblOpen_N_3 are found through
        ' Ctl.
        Dim n As Integer = CInt(Mid(CType(sender, Button).Name, Len("btnOpenChange_") + 1))
        Dim Okay As Boolean
        Dim tmpSTPT As fclsMain.Camp_STPT
        tmpSTPT.Nr = 80 + n
        tmpSTPT.North = Ctl("lblOpen_N_" & n).Text
        tmpSTPT.East = Ctl("lblOpen_E_" & n).Text
        tmpSTPT.FalconZ = CSng(Ctl("lblOpen_Elv_" & n).Text)
        ' L.ActionInteger turns the action label text into its code, and L.ActionString turns the
        ' edited code back into text below.
        tmpSTPT.Action = L.ActionInteger(Ctl("lblOpenAction" & n).Text)

        ' Okay starts False, so nothing below runs unless ChangeOpenSTPT reports a change.
        ChangeOpenSTPT(tmpSTPT, Okay)

        If Okay Then
            Ctl("lblOpen_N_" & n).Text = tmpSTPT.North
            Ctl("lblOpen_E_" & n).Text = tmpSTPT.East
            Ctl("lblOpen_Elv_" & n).Text = tmpSTPT.FalconZ
            Ctl("lblOpenAction" & n).Text = L.ActionString(tmpSTPT.Action)
            If blnCamp_TE Then
                ' Only FalconX, FalconY, FalconZ and Action go into the table. North and East are
                ' written only to the labels.
                fclsMain.tblCampOpen(n - 1).FalconX = tmpSTPT.FalconX
                fclsMain.tblCampOpen(n - 1).FalconY = tmpSTPT.FalconY
                fclsMain.tblCampOpen(n - 1).FalconZ = tmpSTPT.FalconZ
                fclsMain.tblCampOpen(n - 1).Action = tmpSTPT.Action
            Else
                fclsMain.tblMissionOpen(n - 1).FalconX = tmpSTPT.FalconX
                fclsMain.tblMissionOpen(n - 1).FalconY = tmpSTPT.FalconY
                fclsMain.tblMissionOpen(n - 1).FalconZ = tmpSTPT.FalconZ
                fclsMain.tblMissionOpen(n - 1).Action = CStr(tmpSTPT.Action)
            End If
            LabelVisCheckOpen()
            ' cntPopUp, cntHADB and cntTOSS re-read coordinates after the table write, so they
            ' pick up the new STPT.
            fclsMain.cntPopUp.Get_Coords()
            fclsMain.cntHADB.Get_Coords()
            fclsMain.cntTOSS.Get_Coords()

            ' Mission edits offer a copy to the callsign data. Afterwards this handler clears only
            ' blnMissionSaved.
            If Not blnCamp_TE Then
                If MessageBox.Show("Do you want to copy the STPT to your callsign.ini?", "Question", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                    CopyOpenMtoC()
                End If
            End If
            If blnCamp_TE Then
                blnCallsignSaved = False
            Else
                blnMissionSaved = False
            End If
            Check_Saved_Status()
        End If
    End Sub

    Private Sub btnClearOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearOpen.Click
        ClearOpen()
        If btnCampaign.Enabled = False Then blnCallsignSaved = False Else blnMissionSaved = False
        Check_Saved_Status()
    End Sub

    Private Sub btnCopyOpenMtoC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyOpenMtoC.Click
        CopyOpenMtoC()
    End Sub

    Private Sub btnCopyOpenCtoM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyOpenCtoM.Click
        CopyOpenCtoM()
    End Sub

    Private Sub btnLoad_Open_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoad_Open.Click
        Open_File("open")
        If btnCampaign.Enabled = False Then blnCallsignSaved = False Else blnMissionSaved = False
        Check_Saved_Status()
    End Sub

    Private Sub btnSave_Open_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave_Open.Click
        Save_File("open")
    End Sub

    Private Sub btnOpenInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenInfo.Click
        Dim fInfo As New fclsInfo
        fInfo.infoText = "9 open STPTs (81 to 89)."
        fInfo.ShowDialog()
        fInfo.Dispose()
    End Sub
#End Region

#Region "Comms"
    ''' <summary>
    ''' UHF presets 1-19 work as btnUHF_20 does: the button's number is the preset.
    ''' </summary>
    Private Sub btnUHF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUHF_1.Click, btnUHF_2.Click, btnUHF_3.Click, btnUHF_4.Click, btnUHF_5.Click, btnUHF_6.Click, btnUHF_7.Click, btnUHF_8.Click, btnUHF_9.Click, btnUHF_10.Click,
            btnUHF_11.Click, btnUHF_12.Click, btnUHF_13.Click, btnUHF_14.Click, btnUHF_15.Click, btnUHF_16.Click, btnUHF_17.Click, btnUHF_18.Click, btnUHF_19.Click
        ' The preset number follows btnUHF_: btnUHF_12 gives 12 and reads lblUHF_Val_12.
        ' ChangeCOMM takes no arguments, so intCommNr and strUHF are set first as fields.
        intCommNr = CInt(Mid(CType(sender, Button).Name, Len("btnUHF_") + 1))
        strUHF = Ctl("lblUHF_Val_" & intCommNr).Text
        ChangeCOMM()
    End Sub
#End Region

End Class
