' Handles clicks on the PPT buttons 2 through 10. Each handler reads one row of PPT labels into a
' Camp_PPT value and passes it to ChangePPT. If ChangePPT reports success, the handler copies the
' result into the matching slot of either the campaign or the mission PPT table in fclsMain,
' chosen by blnCamp_TE. Every handler then runs the same fixed sequence: rebuild the PPT labels,
' update their visibility, clear one saved flag, let Check_Saved_Status react, and redraw the data
' card map. Button n maps to Nr 55+n, StptNr 24+n and table index n-1.
Imports System.Windows.Forms
Imports System.Drawing
Imports Geodesy

Partial Public Class cntDTC
    Inherits System.Windows.Forms.UserControl

#Region "SetPPTs"
    ''' <summary>
    ''' Applies PPT row 2. It uses Nr 57, StptNr 26 and table index 1, so button 2 gives 55+2, 24+2
    ''' and 2-1.
    ''' </summary>
    Private Sub btnPPT_2_Click(sender As Object, e As EventArgs) Handles btnPPT_2.Click
        ' Starts as False and is only tested after ChangePPT. If ChangePPT does not set it to
        ' True, neither table is touched.
        Dim blnSuccess As Boolean
        ' Fields are assigned here without New, so this is a structure local. Any field not
        ' written keeps its default of 0 or Nothing.
        Dim tmpPPT As fclsMain.Camp_PPT
        tmpPPT.Nr = 57
        tmpPPT.StptNr = 26
        ' North and East are taken as label text with no parsing or checking.
        tmpPPT.North = lblPPT_N_2.Text
        tmpPPT.East = lblPPT_E_2.Text
        Dim tmpStr As String = lblPPT_Elv_2.Text
        ' Removes the apostrophe suffix before parsing, so "1500'" becomes "1500" and then 1500.
        ' An empty or non-numeric label skips the assignment and leaves FalconZ at 0.
        tmpStr = tmpStr.Replace("'", "")
        If IsNumeric(tmpStr) = True Then
            tmpPPT.FalconZ = CSng(tmpStr)
        End If
        tmpPPT.Name = lblPPT_Name_2.Text
        Dim tmpStrR As String = lblPPT_RNG_2.Text
        ' Removes the "nm" suffix, so "12nm" becomes "12" and FalconRNG becomes 12. Text that
        ' still fails IsNumeric leaves FalconRNG at 0.
        tmpStrR = tmpStrR.Replace("nm", "")
        If IsNumeric(tmpStrR) = True Then
            tmpPPT.FalconRNG = CSng(tmpStrR)
        End If
        ' FalconX, FalconY and Code are never set in this handler. The values copied below are
        ' whatever ChangePPT leaves in tmpPPT through its parameter.
        ChangePPT(tmpPPT, blnSuccess)
        If blnSuccess = True Then
            ' blnCamp_TE picks the target table. Only that table's slot is updated, and the other
            ' table keeps its old row.
            If blnCamp_TE = True Then
                ' All eight fields are copied one by one into the existing slot, so Nr and StptNr
                ' in the table are not overwritten.
                fclsMain.tblCampPPT(1).Name = tmpPPT.Name
                fclsMain.tblCampPPT(1).North = tmpPPT.North
                fclsMain.tblCampPPT(1).East = tmpPPT.East
                fclsMain.tblCampPPT(1).FalconX = tmpPPT.FalconX
                fclsMain.tblCampPPT(1).FalconY = tmpPPT.FalconY
                fclsMain.tblCampPPT(1).FalconZ = tmpPPT.FalconZ
                fclsMain.tblCampPPT(1).FalconRNG = tmpPPT.FalconRNG
                fclsMain.tblCampPPT(1).Code = tmpPPT.Code
            Else
                fclsMain.tblMissionPPT(1).Name = tmpPPT.Name
                fclsMain.tblMissionPPT(1).North = tmpPPT.North
                fclsMain.tblMissionPPT(1).East = tmpPPT.East
                fclsMain.tblMissionPPT(1).FalconX = tmpPPT.FalconX
                fclsMain.tblMissionPPT(1).FalconY = tmpPPT.FalconY
                fclsMain.tblMissionPPT(1).FalconZ = tmpPPT.FalconZ
                fclsMain.tblMissionPPT(1).FalconRNG = tmpPPT.FalconRNG
                fclsMain.tblMissionPPT(1).Code = tmpPPT.Code
            End If
           
        End If
        ' This refresh runs whether or not ChangePPT succeeded. The labels, visibility, saved
        ' state and map are updated even when no table changed.
        FillLabelsPPT()
        LabelVisCheckPpt()
        ' The flag cleared here depends on btnCampaign.Enabled, not on blnCamp_TE. A disabled
        ' campaign button clears blnCallsignSaved; otherwise blnMissionSaved is cleared.
        If btnCampaign.Enabled = False Then blnCallsignSaved = False Else blnMissionSaved = False
        ' Must come after the flag is cleared so the saved status reflects this edit.
        Check_Saved_Status()
        ' Redraws the data card map last, after the tables and labels hold the new values.
        fclsMain.cntDataCard.FillMap()
    End Sub

    ''' <summary>
    ''' Applies PPT row 3 with the same steps as row 2. It uses Nr 58, StptNr 27 and table index 2.
    ''' </summary>
    Private Sub btnPPT_3_Click(sender As Object, e As EventArgs) Handles btnPPT_3.Click
        Dim blnSuccess As Boolean
        Dim tmpPPT As fclsMain.Camp_PPT
        tmpPPT.Nr = 58
        tmpPPT.StptNr = 27
        tmpPPT.North = lblPPT_N_3.Text
        tmpPPT.East = lblPPT_E_3.Text
        Dim tmpStr As String = lblPPT_Elv_3.Text
        tmpStr = tmpStr.Replace("'", "")
        ' A label of "---" or an empty string fails IsNumeric, so FalconZ stays 0 for this row.
        If IsNumeric(tmpStr) = True Then
            tmpPPT.FalconZ = CSng(tmpStr)
        End If
        tmpPPT.Name = lblPPT_Name_3.Text
        Dim tmpStrR As String = lblPPT_RNG_3.Text
        tmpStrR = tmpStrR.Replace("nm", "")
        If IsNumeric(tmpStrR) = True Then
            tmpPPT.FalconRNG = CSng(tmpStrR)
        End If
        ' The copy below happens only when this call sets blnSuccess to True.
        ChangePPT(tmpPPT, blnSuccess)
        If blnSuccess = True Then
            ' Index 2 in either table belongs to button 3.
            If blnCamp_TE = True Then
                fclsMain.tblCampPPT(2).Name = tmpPPT.Name
                fclsMain.tblCampPPT(2).North = tmpPPT.North
                fclsMain.tblCampPPT(2).East = tmpPPT.East
                fclsMain.tblCampPPT(2).FalconX = tmpPPT.FalconX
                fclsMain.tblCampPPT(2).FalconY = tmpPPT.FalconY
                fclsMain.tblCampPPT(2).FalconZ = tmpPPT.FalconZ
                fclsMain.tblCampPPT(2).FalconRNG = tmpPPT.FalconRNG
                fclsMain.tblCampPPT(2).Code = tmpPPT.Code
            Else
                fclsMain.tblMissionPPT(2).Name = tmpPPT.Name
                fclsMain.tblMissionPPT(2).North = tmpPPT.North
                fclsMain.tblMissionPPT(2).East = tmpPPT.East
                fclsMain.tblMissionPPT(2).FalconX = tmpPPT.FalconX
                fclsMain.tblMissionPPT(2).FalconY = tmpPPT.FalconY
                fclsMain.tblMissionPPT(2).FalconZ = tmpPPT.FalconZ
                fclsMain.tblMissionPPT(2).FalconRNG = tmpPPT.FalconRNG
                fclsMain.tblMissionPPT(2).Code = tmpPPT.Code
            End If
        End If
        ' Runs even after a failed ChangePPT, as in every handler here.
        FillLabelsPPT()
        LabelVisCheckPpt()
        If btnCampaign.Enabled = False Then blnCallsignSaved = False Else blnMissionSaved = False
        Check_Saved_Status()
        fclsMain.cntDataCard.FillMap()
    End Sub

    ''' <summary>
    ''' Applies PPT row 4. It uses Nr 59, StptNr 28 and table index 3.
    ''' </summary>
    Private Sub btnPPT_4_Click(sender As Object, e As EventArgs) Handles btnPPT_4.Click
        Dim blnSuccess As Boolean
        Dim tmpPPT As fclsMain.Camp_PPT
        tmpPPT.Nr = 59
        tmpPPT.StptNr = 28
        tmpPPT.North = lblPPT_N_4.Text
        tmpPPT.East = lblPPT_E_4.Text
        Dim tmpStr As String = lblPPT_Elv_4.Text
        ' Only the apostrophe is removed, so text such as "1500 ft" still fails IsNumeric and
        ' leaves FalconZ at 0.
        tmpStr = tmpStr.Replace("'", "")
        If IsNumeric(tmpStr) = True Then
            tmpPPT.FalconZ = CSng(tmpStr)
        End If
        tmpPPT.Name = lblPPT_Name_4.Text
        Dim tmpStrR As String = lblPPT_RNG_4.Text
        tmpStrR = tmpStrR.Replace("nm", "")
        If IsNumeric(tmpStrR) = True Then
            tmpPPT.FalconRNG = CSng(tmpStrR)
        End If
        ' The result of ChangePPT decides whether slot 3 changes. The tmpPPT fields read from the
        ' labels above are its input.
        ChangePPT(tmpPPT, blnSuccess)
        If blnSuccess = True Then
            ' Slot 3 of tblCampPPT or tblMissionPPT, depending on blnCamp_TE.
            If blnCamp_TE = True Then
                fclsMain.tblCampPPT(3).Name = tmpPPT.Name
                fclsMain.tblCampPPT(3).North = tmpPPT.North
                fclsMain.tblCampPPT(3).East = tmpPPT.East
                fclsMain.tblCampPPT(3).FalconX = tmpPPT.FalconX
                fclsMain.tblCampPPT(3).FalconY = tmpPPT.FalconY
                fclsMain.tblCampPPT(3).FalconZ = tmpPPT.FalconZ
                fclsMain.tblCampPPT(3).FalconRNG = tmpPPT.FalconRNG
                fclsMain.tblCampPPT(3).Code = tmpPPT.Code
            Else
                fclsMain.tblMissionPPT(3).Name = tmpPPT.Name
                fclsMain.tblMissionPPT(3).North = tmpPPT.North
                fclsMain.tblMissionPPT(3).East = tmpPPT.East
                fclsMain.tblMissionPPT(3).FalconX = tmpPPT.FalconX
                fclsMain.tblMissionPPT(3).FalconY = tmpPPT.FalconY
                fclsMain.tblMissionPPT(3).FalconZ = tmpPPT.FalconZ
                fclsMain.tblMissionPPT(3).FalconRNG = tmpPPT.FalconRNG
                fclsMain.tblMissionPPT(3).Code = tmpPPT.Code
            End If
        End If
        FillLabelsPPT()
        LabelVisCheckPpt()
        ' btnCampaign.Enabled decides which saved flag is cleared, independent of the table
        ' written above.
        If btnCampaign.Enabled = False Then blnCallsignSaved = False Else blnMissionSaved = False
        Check_Saved_Status()
        fclsMain.cntDataCard.FillMap()
    End Sub

    ''' <summary>
    ''' Applies PPT row 5. It uses Nr 60, StptNr 29 and table index 4.
    ''' </summary>
    Private Sub btnPPT_5_Click(sender As Object, e As EventArgs) Handles btnPPT_5.Click
        Dim blnSuccess As Boolean
        Dim tmpPPT As fclsMain.Camp_PPT
        tmpPPT.Nr = 60
        tmpPPT.StptNr = 29
        tmpPPT.North = lblPPT_N_5.Text
        tmpPPT.East = lblPPT_E_5.Text
        Dim tmpStr As String = lblPPT_Elv_5.Text
        tmpStr = tmpStr.Replace("'", "")
        If IsNumeric(tmpStr) = True Then
            tmpPPT.FalconZ = CSng(tmpStr)
        End If
        tmpPPT.Name = lblPPT_Name_5.Text
        Dim tmpStrR As String = lblPPT_RNG_5.Text
        ' Example: "8.5nm" becomes "8.5", and CSng turns it into 8.5 under the current culture's
        ' decimal separator, as IsNumeric also uses.
        tmpStrR = tmpStrR.Replace("nm", "")
        If IsNumeric(tmpStrR) = True Then
            tmpPPT.FalconRNG = CSng(tmpStrR)
        End If
        ' On return, blnSuccess and the FalconX, FalconY and Code fields carry ChangePPT's
        ' results.
        ChangePPT(tmpPPT, blnSuccess)
        If blnSuccess = True Then
            ' Writes slot 4 of the selected table.
            If blnCamp_TE = True Then
                fclsMain.tblCampPPT(4).Name = tmpPPT.Name
                fclsMain.tblCampPPT(4).North = tmpPPT.North
                fclsMain.tblCampPPT(4).East = tmpPPT.East
                fclsMain.tblCampPPT(4).FalconX = tmpPPT.FalconX
                fclsMain.tblCampPPT(4).FalconY = tmpPPT.FalconY
                fclsMain.tblCampPPT(4).FalconZ = tmpPPT.FalconZ
                fclsMain.tblCampPPT(4).FalconRNG = tmpPPT.FalconRNG
                fclsMain.tblCampPPT(4).Code = tmpPPT.Code
            Else
                fclsMain.tblMissionPPT(4).Name = tmpPPT.Name
                fclsMain.tblMissionPPT(4).North = tmpPPT.North
                fclsMain.tblMissionPPT(4).East = tmpPPT.East
                fclsMain.tblMissionPPT(4).FalconX = tmpPPT.FalconX
                fclsMain.tblMissionPPT(4).FalconY = tmpPPT.FalconY
                fclsMain.tblMissionPPT(4).FalconZ = tmpPPT.FalconZ
                fclsMain.tblMissionPPT(4).FalconRNG = tmpPPT.FalconRNG
                fclsMain.tblMissionPPT(4).Code = tmpPPT.Code
            End If
        End If
        FillLabelsPPT()
        LabelVisCheckPpt()
        If btnCampaign.Enabled = False Then blnCallsignSaved = False Else blnMissionSaved = False
        Check_Saved_Status()
        ' Map redraw after the saved status update, matching the other rows.
        fclsMain.cntDataCard.FillMap()
    End Sub

    ''' <summary>
    ''' Applies PPT row 6. It uses Nr 61, StptNr 30 and table index 5.
    ''' </summary>
    Private Sub btnPPT_6_Click(sender As Object, e As EventArgs) Handles btnPPT_6.Click
        Dim blnSuccess As Boolean
        Dim tmpPPT As fclsMain.Camp_PPT
        tmpPPT.Nr = 61
        tmpPPT.StptNr = 30
        tmpPPT.North = lblPPT_N_6.Text
        tmpPPT.East = lblPPT_E_6.Text
        Dim tmpStr As String = lblPPT_Elv_6.Text
        tmpStr = tmpStr.Replace("'", "")
        ' If the elevation text is numeric, CSng converts it to Single for FalconZ.
        If IsNumeric(tmpStr) = True Then
            tmpPPT.FalconZ = CSng(tmpStr)
        End If
        tmpPPT.Name = lblPPT_Name_6.Text
        Dim tmpStrR As String = lblPPT_RNG_6.Text
        tmpStrR = tmpStrR.Replace("nm", "")
        If IsNumeric(tmpStrR) = True Then
            tmpPPT.FalconRNG = CSng(tmpStrR)
        End If
        ' Without success, table slot 5 keeps its previous contents.
        ChangePPT(tmpPPT, blnSuccess)
        If blnSuccess = True Then
            ' Slot 5 in the campaign table when blnCamp_TE is True, otherwise in the mission
            ' table.
            If blnCamp_TE = True Then
                fclsMain.tblCampPPT(5).Name = tmpPPT.Name
                fclsMain.tblCampPPT(5).North = tmpPPT.North
                fclsMain.tblCampPPT(5).East = tmpPPT.East
                fclsMain.tblCampPPT(5).FalconX = tmpPPT.FalconX
                fclsMain.tblCampPPT(5).FalconY = tmpPPT.FalconY
                fclsMain.tblCampPPT(5).FalconZ = tmpPPT.FalconZ
                fclsMain.tblCampPPT(5).FalconRNG = tmpPPT.FalconRNG
                fclsMain.tblCampPPT(5).Code = tmpPPT.Code
            Else
                fclsMain.tblMissionPPT(5).Name = tmpPPT.Name
                fclsMain.tblMissionPPT(5).North = tmpPPT.North
                fclsMain.tblMissionPPT(5).East = tmpPPT.East
                fclsMain.tblMissionPPT(5).FalconX = tmpPPT.FalconX
                fclsMain.tblMissionPPT(5).FalconY = tmpPPT.FalconY
                fclsMain.tblMissionPPT(5).FalconZ = tmpPPT.FalconZ
                fclsMain.tblMissionPPT(5).FalconRNG = tmpPPT.FalconRNG
                fclsMain.tblMissionPPT(5).Code = tmpPPT.Code
            End If
        End If
        ' Label rebuild happens before the visibility check, since LabelVisCheckPpt follows it in
        ' every handler.
        FillLabelsPPT()
        LabelVisCheckPpt()
        If btnCampaign.Enabled = False Then blnCallsignSaved = False Else blnMissionSaved = False
        Check_Saved_Status()
        fclsMain.cntDataCard.FillMap()
    End Sub

    ''' <summary>
    ''' Applies PPT row 7. It uses Nr 62, StptNr 31 and table index 6.
    ''' </summary>
    Private Sub btnPPT_7_Click(sender As Object, e As EventArgs) Handles btnPPT_7.Click
        Dim blnSuccess As Boolean
        Dim tmpPPT As fclsMain.Camp_PPT
        tmpPPT.Nr = 62
        tmpPPT.StptNr = 31
        tmpPPT.North = lblPPT_N_7.Text
        tmpPPT.East = lblPPT_E_7.Text
        ' The elevation label for row 7 is parsed the same way: strip the apostrophe, then convert
        ' only if numeric.
        Dim tmpStr As String = lblPPT_Elv_7.Text
        tmpStr = tmpStr.Replace("'", "")
        If IsNumeric(tmpStr) = True Then
            tmpPPT.FalconZ = CSng(tmpStr)
        End If
        tmpPPT.Name = lblPPT_Name_7.Text
        Dim tmpStrR As String = lblPPT_RNG_7.Text
        tmpStrR = tmpStrR.Replace("nm", "")
        If IsNumeric(tmpStrR) = True Then
            tmpPPT.FalconRNG = CSng(tmpStrR)
        End If
        ' ChangePPT receives Nr 62 and StptNr 31 along with the label values.
        ChangePPT(tmpPPT, blnSuccess)
        If blnSuccess = True Then
            ' Writes slot 6 of the chosen table.
            If blnCamp_TE = True Then
                fclsMain.tblCampPPT(6).Name = tmpPPT.Name
                fclsMain.tblCampPPT(6).North = tmpPPT.North
                fclsMain.tblCampPPT(6).East = tmpPPT.East
                fclsMain.tblCampPPT(6).FalconX = tmpPPT.FalconX
                fclsMain.tblCampPPT(6).FalconY = tmpPPT.FalconY
                fclsMain.tblCampPPT(6).FalconZ = tmpPPT.FalconZ
                fclsMain.tblCampPPT(6).FalconRNG = tmpPPT.FalconRNG
                fclsMain.tblCampPPT(6).Code = tmpPPT.Code
            Else
                fclsMain.tblMissionPPT(6).Name = tmpPPT.Name
                fclsMain.tblMissionPPT(6).North = tmpPPT.North
                fclsMain.tblMissionPPT(6).East = tmpPPT.East
                fclsMain.tblMissionPPT(6).FalconX = tmpPPT.FalconX
                fclsMain.tblMissionPPT(6).FalconY = tmpPPT.FalconY
                fclsMain.tblMissionPPT(6).FalconZ = tmpPPT.FalconZ
                fclsMain.tblMissionPPT(6).FalconRNG = tmpPPT.FalconRNG
                fclsMain.tblMissionPPT(6).Code = tmpPPT.Code
            End If
        End If
        FillLabelsPPT()
        LabelVisCheckPpt()
        ' Marks the edit as unsaved before Check_Saved_Status runs.
        If btnCampaign.Enabled = False Then blnCallsignSaved = False Else blnMissionSaved = False
        Check_Saved_Status()
        fclsMain.cntDataCard.FillMap()
    End Sub

    ''' <summary>
    ''' Applies PPT row 8. It uses Nr 63, StptNr 32 and table index 7.
    ''' </summary>
    Private Sub btnPPT_8_Click(sender As Object, e As EventArgs) Handles btnPPT_8.Click
        Dim blnSuccess As Boolean
        Dim tmpPPT As fclsMain.Camp_PPT
        tmpPPT.Nr = 63
        tmpPPT.StptNr = 32
        tmpPPT.North = lblPPT_N_8.Text
        tmpPPT.East = lblPPT_E_8.Text
        Dim tmpStr As String = lblPPT_Elv_8.Text
        tmpStr = tmpStr.Replace("'", "")
        If IsNumeric(tmpStr) = True Then
            tmpPPT.FalconZ = CSng(tmpStr)
        End If
        tmpPPT.Name = lblPPT_Name_8.Text
        ' Range text for row 8. Only the "nm" suffix is stripped before the numeric check.
        Dim tmpStrR As String = lblPPT_RNG_8.Text
        tmpStrR = tmpStrR.Replace("nm", "")
        If IsNumeric(tmpStrR) = True Then
            tmpPPT.FalconRNG = CSng(tmpStrR)
        End If
        ' The copy into slot 7 depends on the success flag this call produces.
        ChangePPT(tmpPPT, blnSuccess)
        If blnSuccess = True Then
            ' Slot 7 of tblCampPPT when blnCamp_TE is True, otherwise of tblMissionPPT.
            If blnCamp_TE = True Then
                fclsMain.tblCampPPT(7).Name = tmpPPT.Name
                fclsMain.tblCampPPT(7).North = tmpPPT.North
                fclsMain.tblCampPPT(7).East = tmpPPT.East
                fclsMain.tblCampPPT(7).FalconX = tmpPPT.FalconX
                fclsMain.tblCampPPT(7).FalconY = tmpPPT.FalconY
                fclsMain.tblCampPPT(7).FalconZ = tmpPPT.FalconZ
                fclsMain.tblCampPPT(7).FalconRNG = tmpPPT.FalconRNG
                fclsMain.tblCampPPT(7).Code = tmpPPT.Code
            Else
                fclsMain.tblMissionPPT(7).Name = tmpPPT.Name
                fclsMain.tblMissionPPT(7).North = tmpPPT.North
                fclsMain.tblMissionPPT(7).East = tmpPPT.East
                fclsMain.tblMissionPPT(7).FalconX = tmpPPT.FalconX
                fclsMain.tblMissionPPT(7).FalconY = tmpPPT.FalconY
                fclsMain.tblMissionPPT(7).FalconZ = tmpPPT.FalconZ
                fclsMain.tblMissionPPT(7).FalconRNG = tmpPPT.FalconRNG
                fclsMain.tblMissionPPT(7).Code = tmpPPT.Code
            End If
        End If
        FillLabelsPPT()
        LabelVisCheckPpt()
        If btnCampaign.Enabled = False Then blnCallsignSaved = False Else blnMissionSaved = False
        Check_Saved_Status()
        ' Redraws the map from the updated tables.
        fclsMain.cntDataCard.FillMap()
    End Sub

    ''' <summary>
    ''' Applies PPT row 9. It uses Nr 64, StptNr 33 and table index 8.
    ''' </summary>
    Private Sub btnPPT_9_Click(sender As Object, e As EventArgs) Handles btnPPT_9.Click
        Dim blnSuccess As Boolean
        Dim tmpPPT As fclsMain.Camp_PPT
        tmpPPT.Nr = 64
        tmpPPT.StptNr = 33
        tmpPPT.North = lblPPT_N_9.Text
        tmpPPT.East = lblPPT_E_9.Text
        ' Elevation for row 9. A value without the apostrophe, such as "2000", parses directly to
        ' 2000.
        Dim tmpStr As String = lblPPT_Elv_9.Text
        tmpStr = tmpStr.Replace("'", "")
        If IsNumeric(tmpStr) = True Then
            tmpPPT.FalconZ = CSng(tmpStr)
        End If
        tmpPPT.Name = lblPPT_Name_9.Text
        Dim tmpStrR As String = lblPPT_RNG_9.Text
        tmpStrR = tmpStrR.Replace("nm", "")
        If IsNumeric(tmpStrR) = True Then
            tmpPPT.FalconRNG = CSng(tmpStrR)
        End If
        ' If blnSuccess is False afterwards, the refresh steps below still run.
        ChangePPT(tmpPPT, blnSuccess)
        If blnSuccess = True Then
            ' Writes slot 8 of the selected table.
            If blnCamp_TE = True Then
                fclsMain.tblCampPPT(8).Name = tmpPPT.Name
                fclsMain.tblCampPPT(8).North = tmpPPT.North
                fclsMain.tblCampPPT(8).East = tmpPPT.East
                fclsMain.tblCampPPT(8).FalconX = tmpPPT.FalconX
                fclsMain.tblCampPPT(8).FalconY = tmpPPT.FalconY
                fclsMain.tblCampPPT(8).FalconZ = tmpPPT.FalconZ
                fclsMain.tblCampPPT(8).FalconRNG = tmpPPT.FalconRNG
                fclsMain.tblCampPPT(8).Code = tmpPPT.Code
            Else
                fclsMain.tblMissionPPT(8).Name = tmpPPT.Name
                fclsMain.tblMissionPPT(8).North = tmpPPT.North
                fclsMain.tblMissionPPT(8).East = tmpPPT.East
                fclsMain.tblMissionPPT(8).FalconX = tmpPPT.FalconX
                fclsMain.tblMissionPPT(8).FalconY = tmpPPT.FalconY
                fclsMain.tblMissionPPT(8).FalconZ = tmpPPT.FalconZ
                fclsMain.tblMissionPPT(8).FalconRNG = tmpPPT.FalconRNG
                fclsMain.tblMissionPPT(8).Code = tmpPPT.Code
            End If
        End If
        FillLabelsPPT()
        LabelVisCheckPpt()
        ' Same saved-flag rule: a disabled btnCampaign clears blnCallsignSaved, otherwise
        ' blnMissionSaved is cleared.
        If btnCampaign.Enabled = False Then blnCallsignSaved = False Else blnMissionSaved = False
        Check_Saved_Status()
        fclsMain.cntDataCard.FillMap()
    End Sub

    ''' <summary>
    ''' Applies PPT row 10, the highest row handled here. It uses Nr 65, StptNr 34 and table index
    ''' 9.
    ''' </summary>
    Private Sub btnPPT_10_Click(sender As Object, e As EventArgs) Handles btnPPT_10.Click
        Dim blnSuccess As Boolean
        Dim tmpPPT As fclsMain.Camp_PPT
        tmpPPT.Nr = 65
        tmpPPT.StptNr = 34
        tmpPPT.North = lblPPT_N_10.Text
        tmpPPT.East = lblPPT_E_10.Text
        Dim tmpStr As String = lblPPT_Elv_10.Text
        tmpStr = tmpStr.Replace("'", "")
        If IsNumeric(tmpStr) = True Then
            tmpPPT.FalconZ = CSng(tmpStr)
        End If
        tmpPPT.Name = lblPPT_Name_10.Text
        ' Range text for row 10. A label such as "0nm" gives a FalconRNG of 0, the same as a
        ' non-numeric label.
        Dim tmpStrR As String = lblPPT_RNG_10.Text
        tmpStrR = tmpStrR.Replace("nm", "")
        If IsNumeric(tmpStrR) = True Then
            tmpPPT.FalconRNG = CSng(tmpStrR)
        End If
        ' ChangePPT decides whether slot 9 is updated.
        ChangePPT(tmpPPT, blnSuccess)
        If blnSuccess = True Then
            ' Slot 9 is the last index written by these handlers; button 10 maps to 10-1.
            If blnCamp_TE = True Then
                fclsMain.tblCampPPT(9).Name = tmpPPT.Name
                fclsMain.tblCampPPT(9).North = tmpPPT.North
                fclsMain.tblCampPPT(9).East = tmpPPT.East
                fclsMain.tblCampPPT(9).FalconX = tmpPPT.FalconX
                fclsMain.tblCampPPT(9).FalconY = tmpPPT.FalconY
                fclsMain.tblCampPPT(9).FalconZ = tmpPPT.FalconZ
                fclsMain.tblCampPPT(9).FalconRNG = tmpPPT.FalconRNG
                fclsMain.tblCampPPT(9).Code = tmpPPT.Code
            Else
                fclsMain.tblMissionPPT(9).Name = tmpPPT.Name
                fclsMain.tblMissionPPT(9).North = tmpPPT.North
                fclsMain.tblMissionPPT(9).East = tmpPPT.East
                fclsMain.tblMissionPPT(9).FalconX = tmpPPT.FalconX
                fclsMain.tblMissionPPT(9).FalconY = tmpPPT.FalconY
                fclsMain.tblMissionPPT(9).FalconZ = tmpPPT.FalconZ
                fclsMain.tblMissionPPT(9).FalconRNG = tmpPPT.FalconRNG
                fclsMain.tblMissionPPT(9).Code = tmpPPT.Code
            End If
        End If
        FillLabelsPPT()
        LabelVisCheckPpt()
        If btnCampaign.Enabled = False Then blnCallsignSaved = False Else blnMissionSaved = False
        Check_Saved_Status()
        ' Final map redraw for row 10, after the saved status check.
        fclsMain.cntDataCard.FillMap()
    End Sub

#End Region

End Class
