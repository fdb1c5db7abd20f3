' Handles the edit buttons for the programmed-point rows numbered 11 to 15 on the data-card
' control. Each handler reads the row's labels into a local Camp_PPT, strips the unit marks from
' elevation and range, and passes the point to ChangePPT. Only when ChangePPT leaves the accept
' flag True are the fields copied into slot row minus one of tblCampPPT or tblMissionPPT, chosen
' by blnCamp_TE. Every click, accepted or not, then rebuilds the labels, clears one saved flag,
' rechecks saved status and redraws the map, so what is shown always reflects the tables.
Partial Public Class cntDTC
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Elevation labels for rows 11 to 15. Their text carries a trailing apostrophe that the
    ''' handlers remove before parsing.
    ''' </summary>
    Friend WithEvents lblPPT_Elv_14 As System.Windows.Forms.Label
    Friend WithEvents lblPPT_Elv_13 As System.Windows.Forms.Label
    Friend WithEvents lblPPT_Elv_12 As System.Windows.Forms.Label
    Friend WithEvents lblPPT_Elv_11 As System.Windows.Forms.Label
    Friend WithEvents lblPPT_Elv_15 As System.Windows.Forms.Label

#Region "PPT"

    ''' <summary>
    ''' Row 11 maps to point number 66, steerpoint 35 and table slot 10.
    ''' </summary>
    Private Sub btnPPT_11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPPT_11.Click
        Dim blnChangeAccepted As Boolean
        Dim PPT As fclsMain.Camp_PPT

        ' Each row follows one rule: Nr is row plus 55 and StptNr is row plus 24. For row 11 that
        ' gives 66 and 35.
        PPT.Nr = 66
        PPT.StptNr = 35

        ' North and East are taken as the label text with no parsing or checks.
        PPT.North = lblPPT_N_11.Text
        PPT.East = lblPPT_E_11.Text

        Dim strAlt As String = lblPPT_Elv_11.Text
        ' Stripping the apostrophe lets a label such as 1500' pass IsNumeric. If the text is still
        ' not numeric, FalconZ is left unassigned and no error is raised.
        strAlt = strAlt.Replace("'", "")
        If IsNumeric(strAlt) Then PPT.FalconZ = CSng(strAlt)

        PPT.Name = lblPPT_Name_11.Text

        Dim strRng As String = lblPPT_RNG_11.Text
        ' Range labels end in "nm", so 12nm becomes 12 before conversion. Text that does not parse
        ' leaves FalconRNG unassigned.
        strRng = strRng.Replace("nm", "")
        If IsNumeric(strRng) Then PPT.FalconRNG = CSng(strRng)

        ' blnChangeAccepted starts False and is read only after this call, so the tables change
        ' only if ChangePPT leaves it True. FalconX, FalconY and Code are never set in this
        ' handler, so the values copied below are whatever ChangePPT leaves in them.
        ChangePPT(PPT, blnChangeAccepted)

        If blnChangeAccepted Then
            ' blnCamp_TE picks the campaign table or the mission table. Either way the slot is the
            ' row number minus one, so index 10 here.
            If blnCamp_TE Then
                ' The fields are copied one by one, so Nr and StptNr are not written to the table.
                ' Any fields of the entry not listed here keep their old values.
                fclsMain.tblCampPPT(10).Name = PPT.Name
                fclsMain.tblCampPPT(10).North = PPT.North
                fclsMain.tblCampPPT(10).East = PPT.East
                fclsMain.tblCampPPT(10).FalconX = PPT.FalconX
                fclsMain.tblCampPPT(10).FalconY = PPT.FalconY
                fclsMain.tblCampPPT(10).FalconZ = PPT.FalconZ
                fclsMain.tblCampPPT(10).FalconRNG = PPT.FalconRNG
                fclsMain.tblCampPPT(10).Code = PPT.Code
            Else
                fclsMain.tblMissionPPT(10).Name = PPT.Name
                fclsMain.tblMissionPPT(10).North = PPT.North
                fclsMain.tblMissionPPT(10).East = PPT.East
                fclsMain.tblMissionPPT(10).FalconX = PPT.FalconX
                fclsMain.tblMissionPPT(10).FalconY = PPT.FalconY
                fclsMain.tblMissionPPT(10).FalconZ = PPT.FalconZ
                fclsMain.tblMissionPPT(10).FalconRNG = PPT.FalconRNG
                fclsMain.tblMissionPPT(10).Code = PPT.Code
            End If
        End If

        ' The labels are refilled from the tables even when the change was rejected, which undoes
        ' any stale text. The visibility check runs after the refill so it sees the new label
        ' contents.
        FillLabelsPPT()
        LabelVisCheckPpt()

        ' The saved flag to clear is chosen by btnCampaign.Enabled, not by blnCamp_TE. Either flag
        ' is cleared even if the change was rejected.
        If Not btnCampaign.Enabled Then
            blnCallsignSaved = False
        Else
            blnMissionSaved = False
        End If
        ' Saved status must be rechecked after a flag is cleared so it reflects that flag. The
        ' data-card map is redrawn last, after the table has changed.
        Check_Saved_Status()
        fclsMain.cntDataCard.FillMap()
    End Sub

    ''' <summary>
    ''' Row 12 uses the same steps as row 11, with point 67, steerpoint 36 and slot 11.
    ''' </summary>
    Private Sub btnPPT_12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPPT_12.Click
        Dim blnChangeAccepted As Boolean
        Dim PPT As fclsMain.Camp_PPT

        PPT.Nr = 67
        PPT.StptNr = 36

        PPT.North = lblPPT_N_12.Text
        PPT.East = lblPPT_E_12.Text

        ' Unparseable elevation or range text leaves that field unassigned, as in row 11.
        Dim strAlt As String = lblPPT_Elv_12.Text
        strAlt = strAlt.Replace("'", "")
        If IsNumeric(strAlt) Then PPT.FalconZ = CSng(strAlt)

        PPT.Name = lblPPT_Name_12.Text

        Dim strRng As String = lblPPT_RNG_12.Text
        strRng = strRng.Replace("nm", "")
        If IsNumeric(strRng) Then PPT.FalconRNG = CSng(strRng)

        ' The tables are written only if ChangePPT leaves the flag True.
        ChangePPT(PPT, blnChangeAccepted)

        If blnChangeAccepted Then
            If blnCamp_TE Then
                ' Slot 11 is row 12 minus one, in whichever table blnCamp_TE picks.
                fclsMain.tblCampPPT(11).Name = PPT.Name
                fclsMain.tblCampPPT(11).North = PPT.North
                fclsMain.tblCampPPT(11).East = PPT.East
                fclsMain.tblCampPPT(11).FalconX = PPT.FalconX
                fclsMain.tblCampPPT(11).FalconY = PPT.FalconY
                fclsMain.tblCampPPT(11).FalconZ = PPT.FalconZ
                fclsMain.tblCampPPT(11).FalconRNG = PPT.FalconRNG
                fclsMain.tblCampPPT(11).Code = PPT.Code
            Else
                fclsMain.tblMissionPPT(11).Name = PPT.Name
                fclsMain.tblMissionPPT(11).North = PPT.North
                fclsMain.tblMissionPPT(11).East = PPT.East
                fclsMain.tblMissionPPT(11).FalconX = PPT.FalconX
                fclsMain.tblMissionPPT(11).FalconY = PPT.FalconY
                fclsMain.tblMissionPPT(11).FalconZ = PPT.FalconZ
                fclsMain.tblMissionPPT(11).FalconRNG = PPT.FalconRNG
                fclsMain.tblMissionPPT(11).Code = PPT.Code
            End If
        End If

        FillLabelsPPT()
        LabelVisCheckPpt()

        ' This branch clears either the callsign or the mission saved flag, whether or not the
        ' change was accepted.
        If Not btnCampaign.Enabled Then
            blnCallsignSaved = False
        Else
            blnMissionSaved = False
        End If
        Check_Saved_Status()
        fclsMain.cntDataCard.FillMap()
    End Sub

    ''' <summary>
    ''' Row 13 maps to point 68, steerpoint 37 and slot 12, following the same add-55 and add-24
    ''' rule.
    ''' </summary>
    Private Sub btnPPT_13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPPT_13.Click
        Dim blnChangeAccepted As Boolean
        Dim PPT As fclsMain.Camp_PPT

        PPT.Nr = 68
        PPT.StptNr = 37

        PPT.North = lblPPT_N_13.Text
        PPT.East = lblPPT_E_13.Text

        Dim strAlt As String = lblPPT_Elv_13.Text
        strAlt = strAlt.Replace("'", "")
        If IsNumeric(strAlt) Then PPT.FalconZ = CSng(strAlt)

        PPT.Name = lblPPT_Name_13.Text

        Dim strRng As String = lblPPT_RNG_13.Text
        strRng = strRng.Replace("nm", "")
        If IsNumeric(strRng) Then PPT.FalconRNG = CSng(strRng)

        ' ChangePPT decides acceptance. Rejection leaves both tables untouched.
        ChangePPT(PPT, blnChangeAccepted)

        If blnChangeAccepted Then
            If blnCamp_TE Then
                ' Eight fields are copied into slot 12. The point and steerpoint numbers stay out
                ' of the table.
                fclsMain.tblCampPPT(12).Name = PPT.Name
                fclsMain.tblCampPPT(12).North = PPT.North
                fclsMain.tblCampPPT(12).East = PPT.East
                fclsMain.tblCampPPT(12).FalconX = PPT.FalconX
                fclsMain.tblCampPPT(12).FalconY = PPT.FalconY
                fclsMain.tblCampPPT(12).FalconZ = PPT.FalconZ
                fclsMain.tblCampPPT(12).FalconRNG = PPT.FalconRNG
                fclsMain.tblCampPPT(12).Code = PPT.Code
            Else
                fclsMain.tblMissionPPT(12).Name = PPT.Name
                fclsMain.tblMissionPPT(12).North = PPT.North
                fclsMain.tblMissionPPT(12).East = PPT.East
                fclsMain.tblMissionPPT(12).FalconX = PPT.FalconX
                fclsMain.tblMissionPPT(12).FalconY = PPT.FalconY
                fclsMain.tblMissionPPT(12).FalconZ = PPT.FalconZ
                fclsMain.tblMissionPPT(12).FalconRNG = PPT.FalconRNG
                fclsMain.tblMissionPPT(12).Code = PPT.Code
            End If
        End If

        ' The refill and visibility pass run in the same order as in the other rows.
        FillLabelsPPT()
        LabelVisCheckPpt()

        If Not btnCampaign.Enabled Then
            blnCallsignSaved = False
        Else
            blnMissionSaved = False
        End If
        Check_Saved_Status()
        fclsMain.cntDataCard.FillMap()
    End Sub

    ''' <summary>
    ''' Row 14 gives point 69, steerpoint 38 and slot 13.
    ''' </summary>
    Private Sub btnPPT_14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPPT_14.Click
        Dim blnChangeAccepted As Boolean
        Dim PPT As fclsMain.Camp_PPT

        PPT.Nr = 69
        PPT.StptNr = 38

        PPT.North = lblPPT_N_14.Text
        PPT.East = lblPPT_E_14.Text

        ' The apostrophe is stripped before IsNumeric, so a marked elevation still parses.
        Dim strAlt As String = lblPPT_Elv_14.Text
        strAlt = strAlt.Replace("'", "")
        If IsNumeric(strAlt) Then PPT.FalconZ = CSng(strAlt)

        PPT.Name = lblPPT_Name_14.Text

        Dim strRng As String = lblPPT_RNG_14.Text
        strRng = strRng.Replace("nm", "")
        If IsNumeric(strRng) Then PPT.FalconRNG = CSng(strRng)

        ChangePPT(PPT, blnChangeAccepted)

        ' The table is written only when ChangePPT leaves the flag True.
        If blnChangeAccepted Then
            If blnCamp_TE Then
                fclsMain.tblCampPPT(13).Name = PPT.Name
                fclsMain.tblCampPPT(13).North = PPT.North
                fclsMain.tblCampPPT(13).East = PPT.East
                fclsMain.tblCampPPT(13).FalconX = PPT.FalconX
                fclsMain.tblCampPPT(13).FalconY = PPT.FalconY
                fclsMain.tblCampPPT(13).FalconZ = PPT.FalconZ
                fclsMain.tblCampPPT(13).FalconRNG = PPT.FalconRNG
                fclsMain.tblCampPPT(13).Code = PPT.Code
            Else
                fclsMain.tblMissionPPT(13).Name = PPT.Name
                fclsMain.tblMissionPPT(13).North = PPT.North
                fclsMain.tblMissionPPT(13).East = PPT.East
                fclsMain.tblMissionPPT(13).FalconX = PPT.FalconX
                fclsMain.tblMissionPPT(13).FalconY = PPT.FalconY
                fclsMain.tblMissionPPT(13).FalconZ = PPT.FalconZ
                fclsMain.tblMissionPPT(13).FalconRNG = PPT.FalconRNG
                fclsMain.tblMissionPPT(13).Code = PPT.Code
            End If
        End If

        ' The labels are refreshed from the tables whatever ChangePPT decided.
        FillLabelsPPT()
        LabelVisCheckPpt()

        If Not btnCampaign.Enabled Then
            blnCallsignSaved = False
        Else
            blnMissionSaved = False
        End If
        Check_Saved_Status()
        fclsMain.cntDataCard.FillMap()
    End Sub

    ''' <summary>
    ''' Row 15 is the last in this group: point 70, steerpoint 39 and slot 14.
    ''' </summary>
    Private Sub btnPPT_15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPPT_15.Click
        Dim blnChangeAccepted As Boolean
        Dim PPT As fclsMain.Camp_PPT

        PPT.Nr = 70
        PPT.StptNr = 39

        PPT.North = lblPPT_N_15.Text
        PPT.East = lblPPT_E_15.Text

        Dim strAlt As String = lblPPT_Elv_15.Text
        strAlt = strAlt.Replace("'", "")
        If IsNumeric(strAlt) Then PPT.FalconZ = CSng(strAlt)

        PPT.Name = lblPPT_Name_15.Text

        ' Range text loses its nm suffix before IsNumeric and CSng.
        Dim strRng As String = lblPPT_RNG_15.Text
        strRng = strRng.Replace("nm", "")
        If IsNumeric(strRng) Then PPT.FalconRNG = CSng(strRng)

        ChangePPT(PPT, blnChangeAccepted)

        If blnChangeAccepted Then
            If blnCamp_TE Then
                ' Slot 14 is the highest index this group writes, so both tables need at least 15
                ' entries.
                fclsMain.tblCampPPT(14).Name = PPT.Name
                fclsMain.tblCampPPT(14).North = PPT.North
                fclsMain.tblCampPPT(14).East = PPT.East
                fclsMain.tblCampPPT(14).FalconX = PPT.FalconX
                fclsMain.tblCampPPT(14).FalconY = PPT.FalconY
                fclsMain.tblCampPPT(14).FalconZ = PPT.FalconZ
                fclsMain.tblCampPPT(14).FalconRNG = PPT.FalconRNG
                fclsMain.tblCampPPT(14).Code = PPT.Code
            Else
                fclsMain.tblMissionPPT(14).Name = PPT.Name
                fclsMain.tblMissionPPT(14).North = PPT.North
                fclsMain.tblMissionPPT(14).East = PPT.East
                fclsMain.tblMissionPPT(14).FalconX = PPT.FalconX
                fclsMain.tblMissionPPT(14).FalconY = PPT.FalconY
                fclsMain.tblMissionPPT(14).FalconZ = PPT.FalconZ
                fclsMain.tblMissionPPT(14).FalconRNG = PPT.FalconRNG
                fclsMain.tblMissionPPT(14).Code = PPT.Code
            End If
        End If

        FillLabelsPPT()
        LabelVisCheckPpt()

        ' As in the other rows, the flag is chosen by the campaign button's enabled state.
        If Not btnCampaign.Enabled Then
            blnCallsignSaved = False
        Else
            blnMissionSaved = False
        End If
        Check_Saved_Status()
        ' The map is redrawn even when nothing in the tables changed.
        fclsMain.cntDataCard.FillMap()
    End Sub
#End Region

End Class
