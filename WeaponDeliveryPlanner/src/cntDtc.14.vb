' Six click handlers let the user edit rows 5 to 10 of the Hpn STPT list, and all follow one
' pattern. Each copies its row's labels into a Camp_STPT and passes it to ChangeOpenSTPT for
' editing. Only when that reports a change does the handler write the result back to the labels
' and to one slot of either fclsMain.tblCampHpn or fclsMain.tblMissionHpn. The shared flag
' blnCamp_TE picks the target table and which saved flag is cleared, and in mission mode the user
' is also offered a copy to callsign.ini. Label visibility and the saved-status display are then
' refreshed.
Partial Public Class cntDTC
    Inherits System.Windows.Forms.UserControl

#Region "STPT"
    ''' <summary>
    ''' Row 5 handler. Its STPT number and table slot are literals, not derived from the button, so
    ''' moving a row to another slot means editing these constants.
    ''' </summary>
    Private Sub btnHpnChange_5_Click(sender As Object, e As System.EventArgs) Handles btnHpnChange_5.Click
        ' A declared Boolean starts as False, so if ChangeOpenSTPT does not set it, nothing below
        ' runs and the saved flags stay as they were.
        Dim blnChanged As Boolean
        Dim StptTemp As fclsMain.Camp_STPT
        ' Across the six handlers Nr is the row plus 89 and the table slot is the row minus 1, so
        ' row 5 gives Nr 94 and slot 4.
        StptTemp.Nr = 94
        StptTemp.North = lblHpn_N_5.Text
        StptTemp.East = lblHpn_E_5.Text
        StptTemp.FalconZ = lblHpn_Elv_5.Text
        ' The label holds display text. L.ActionInteger turns it into the integer kept in Action,
        ' and L.ActionString below turns the edited integer back, so the two conversions are used
        ' as a pair.
        StptTemp.Action = L.ActionInteger(lblHpnAction5.Text)
        ' StptTemp and blnChanged are both read after this call, so the handler takes the edited
        ' point and the change flag from whatever ChangeOpenSTPT leaves in them.
        ChangeOpenSTPT(StptTemp, blnChanged)
        If blnChanged Then
            lblHpn_N_5.Text = StptTemp.North
            lblHpn_E_5.Text = StptTemp.East
            lblHpn_Elv_5.Text = StptTemp.FalconZ
            lblHpnAction5.Text = L.ActionString(StptTemp.Action)
            ' The table receives FalconX and FalconY, which this handler never sets itself,
            ' instead of the North and East strings shown in the labels. Nr is not copied, so the
            ' slot keeps its own number.
            If blnCamp_TE Then
                fclsMain.tblCampHpn(4).FalconX = StptTemp.FalconX
                fclsMain.tblCampHpn(4).FalconY = StptTemp.FalconY
                fclsMain.tblCampHpn(4).FalconZ = StptTemp.FalconZ
                fclsMain.tblCampHpn(4).Action = StptTemp.Action
            Else
                fclsMain.tblMissionHpn(4).FalconX = StptTemp.FalconX
                fclsMain.tblMissionHpn(4).FalconY = StptTemp.FalconY
                fclsMain.tblMissionHpn(4).FalconZ = StptTemp.FalconZ
                fclsMain.tblMissionHpn(4).Action = StptTemp.Action
            End If
            ' Runs only after both the labels and the chosen table hold the new values, and before
            ' any prompt.
            LabelVisCheckHpn()
            ' The copy offer appears only for mission edits; campaign edits never prompt.
            If Not blnCamp_TE Then
                If MessageBox.Show("Do you want to copy the STPT to your callsign.ini?", "Question", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                    CopyHpnMtoC()
                End If
            End If
            ' Only the saved flag of the table that was edited is cleared. Answering Yes to the
            ' copy prompt does not clear blnCallsignSaved here.
            If blnCamp_TE Then
                blnCallsignSaved = False
            Else
                blnMissionSaved = False
            End If
            ' Called after the flag is cleared, so the status it evaluates includes this edit.
            Check_Saved_Status()
        End If
    End Sub

    ''' <summary>
    ''' Same sequence as row 5, for row 6: Nr 95 and table slot 5.
    ''' </summary>
    Private Sub btnHpnChange_6_Click(sender As Object, e As System.EventArgs) Handles btnHpnChange_6.Click
        Dim blnChanged As Boolean
        Dim StptTemp As fclsMain.Camp_STPT
        StptTemp.Nr = 95
        StptTemp.North = lblHpn_N_6.Text
        StptTemp.East = lblHpn_E_6.Text
        StptTemp.FalconZ = lblHpn_Elv_6.Text
        StptTemp.Action = L.ActionInteger(lblHpnAction6.Text)
        ChangeOpenSTPT(StptTemp, blnChanged)
        If blnChanged Then
            lblHpn_N_6.Text = StptTemp.North
            lblHpn_E_6.Text = StptTemp.East
            lblHpn_Elv_6.Text = StptTemp.FalconZ
            lblHpnAction6.Text = L.ActionString(StptTemp.Action)
            If blnCamp_TE Then
                ' Slot 5 is the sixth entry of the zero-based table, matching the sixth row of
                ' labels.
                fclsMain.tblCampHpn(5).FalconX = StptTemp.FalconX
                fclsMain.tblCampHpn(5).FalconY = StptTemp.FalconY
                fclsMain.tblCampHpn(5).FalconZ = StptTemp.FalconZ
                fclsMain.tblCampHpn(5).Action = StptTemp.Action
            Else
                fclsMain.tblMissionHpn(5).FalconX = StptTemp.FalconX
                fclsMain.tblMissionHpn(5).FalconY = StptTemp.FalconY
                fclsMain.tblMissionHpn(5).FalconZ = StptTemp.FalconZ
                fclsMain.tblMissionHpn(5).Action = StptTemp.Action
            End If
            LabelVisCheckHpn()
            If Not blnCamp_TE Then
                If MessageBox.Show("Do you want to copy the STPT to your callsign.ini?", "Question", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                    CopyHpnMtoC()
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

    ''' <summary>
    ''' Row 7 handler: Nr 96 and slot 6, by the row plus 89 and row minus 1 rules.
    ''' </summary>
    Private Sub btnHpnChange_7_Click(sender As Object, e As System.EventArgs) Handles btnHpnChange_7.Click
        Dim blnChanged As Boolean
        Dim StptTemp As fclsMain.Camp_STPT
        StptTemp.Nr = 96
        StptTemp.North = lblHpn_N_7.Text
        StptTemp.East = lblHpn_E_7.Text
        StptTemp.FalconZ = lblHpn_Elv_7.Text
        StptTemp.Action = L.ActionInteger(lblHpnAction7.Text)
        ChangeOpenSTPT(StptTemp, blnChanged)
        If blnChanged Then
            lblHpn_N_7.Text = StptTemp.North
            lblHpn_E_7.Text = StptTemp.East
            lblHpn_Elv_7.Text = StptTemp.FalconZ
            lblHpnAction7.Text = L.ActionString(StptTemp.Action)
            If blnCamp_TE Then
                fclsMain.tblCampHpn(6).FalconX = StptTemp.FalconX
                fclsMain.tblCampHpn(6).FalconY = StptTemp.FalconY
                fclsMain.tblCampHpn(6).FalconZ = StptTemp.FalconZ
                fclsMain.tblCampHpn(6).Action = StptTemp.Action
            Else
                fclsMain.tblMissionHpn(6).FalconX = StptTemp.FalconX
                fclsMain.tblMissionHpn(6).FalconY = StptTemp.FalconY
                fclsMain.tblMissionHpn(6).FalconZ = StptTemp.FalconZ
                fclsMain.tblMissionHpn(6).Action = StptTemp.Action
            End If
            LabelVisCheckHpn()
            ' As in every row, the prompt is reached only after tblMissionHpn(6) already holds the
            ' edited point, so CopyHpnMtoC runs after the mission table update.
            If Not blnCamp_TE Then
                If MessageBox.Show("Do you want to copy the STPT to your callsign.ini?", "Question", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                    CopyHpnMtoC()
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

    ''' <summary>
    ''' Row 8 handler: Nr 97 and slot 7.
    ''' </summary>
    Private Sub btnHpnChange_8_Click(sender As Object, e As System.EventArgs) Handles btnHpnChange_8.Click
        Dim blnChanged As Boolean
        Dim StptTemp As fclsMain.Camp_STPT
        StptTemp.Nr = 97
        StptTemp.North = lblHpn_N_8.Text
        StptTemp.East = lblHpn_E_8.Text
        StptTemp.FalconZ = lblHpn_Elv_8.Text
        StptTemp.Action = L.ActionInteger(lblHpnAction8.Text)
        ChangeOpenSTPT(StptTemp, blnChanged)
        ' When blnChanged is False, none of the labels, tables or saved flags below are touched,
        ' and the status display is not refreshed.
        If blnChanged Then
            lblHpn_N_8.Text = StptTemp.North
            lblHpn_E_8.Text = StptTemp.East
            lblHpn_Elv_8.Text = StptTemp.FalconZ
            lblHpnAction8.Text = L.ActionString(StptTemp.Action)
            If blnCamp_TE Then
                fclsMain.tblCampHpn(7).FalconX = StptTemp.FalconX
                fclsMain.tblCampHpn(7).FalconY = StptTemp.FalconY
                fclsMain.tblCampHpn(7).FalconZ = StptTemp.FalconZ
                fclsMain.tblCampHpn(7).Action = StptTemp.Action
            Else
                fclsMain.tblMissionHpn(7).FalconX = StptTemp.FalconX
                fclsMain.tblMissionHpn(7).FalconY = StptTemp.FalconY
                fclsMain.tblMissionHpn(7).FalconZ = StptTemp.FalconZ
                fclsMain.tblMissionHpn(7).Action = StptTemp.Action
            End If
            LabelVisCheckHpn()
            If Not blnCamp_TE Then
                If MessageBox.Show("Do you want to copy the STPT to your callsign.ini?", "Question", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                    CopyHpnMtoC()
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

    ''' <summary>
    ''' Row 9 handler: Nr 98 and slot 8. Only FalconX, FalconY, FalconZ and Action of that slot are
    ''' overwritten; any other fields it has are left as they were.
    ''' </summary>
    Private Sub btnHpnChange_9_Click(sender As Object, e As System.EventArgs) Handles btnHpnChange_9.Click
        Dim blnChanged As Boolean
        Dim StptTemp As fclsMain.Camp_STPT
        StptTemp.Nr = 98
        StptTemp.North = lblHpn_N_9.Text
        StptTemp.East = lblHpn_E_9.Text
        StptTemp.FalconZ = lblHpn_Elv_9.Text
        StptTemp.Action = L.ActionInteger(lblHpnAction9.Text)
        ChangeOpenSTPT(StptTemp, blnChanged)
        If blnChanged Then
            lblHpn_N_9.Text = StptTemp.North
            lblHpn_E_9.Text = StptTemp.East
            lblHpn_Elv_9.Text = StptTemp.FalconZ
            lblHpnAction9.Text = L.ActionString(StptTemp.Action)
            If blnCamp_TE Then
                fclsMain.tblCampHpn(8).FalconX = StptTemp.FalconX
                fclsMain.tblCampHpn(8).FalconY = StptTemp.FalconY
                fclsMain.tblCampHpn(8).FalconZ = StptTemp.FalconZ
                fclsMain.tblCampHpn(8).Action = StptTemp.Action
            Else
                fclsMain.tblMissionHpn(8).FalconX = StptTemp.FalconX
                fclsMain.tblMissionHpn(8).FalconY = StptTemp.FalconY
                fclsMain.tblMissionHpn(8).FalconZ = StptTemp.FalconZ
                fclsMain.tblMissionHpn(8).Action = StptTemp.Action
            End If
            LabelVisCheckHpn()
            If Not blnCamp_TE Then
                If MessageBox.Show("Do you want to copy the STPT to your callsign.ini?", "Question", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                    CopyHpnMtoC()
                End If
            End If
            ' In campaign mode blnMissionSaved is left alone, and in mission mode blnCallsignSaved
            ' is left alone, so each flag tracks only its own table.
            If blnCamp_TE Then
                blnCallsignSaved = False
            Else
                blnMissionSaved = False
            End If
            Check_Saved_Status()
        End If
    End Sub

    ''' <summary>
    ''' Row 10 handler, the last in this group: Nr 99 and slot 9. Both tables therefore need at
    ''' least ten entries, or writing slot 9 raises an index error.
    ''' </summary>
    Private Sub btnHpnChange_10_Click(sender As Object, e As System.EventArgs) Handles btnHpnChange_10.Click
        Dim blnChanged As Boolean
        Dim StptTemp As fclsMain.Camp_STPT
        StptTemp.Nr = 99
        StptTemp.North = lblHpn_N_10.Text
        StptTemp.East = lblHpn_E_10.Text
        StptTemp.FalconZ = lblHpn_Elv_10.Text
        StptTemp.Action = L.ActionInteger(lblHpnAction10.Text)
        ' The row 10 values read from the labels above are what ChangeOpenSTPT starts from, so the
        ' labels act as the only source of the current point for this edit.
        ChangeOpenSTPT(StptTemp, blnChanged)
        If blnChanged Then
            lblHpn_N_10.Text = StptTemp.North
            lblHpn_E_10.Text = StptTemp.East
            lblHpn_Elv_10.Text = StptTemp.FalconZ
            lblHpnAction10.Text = L.ActionString(StptTemp.Action)
            If blnCamp_TE Then
                fclsMain.tblCampHpn(9).FalconX = StptTemp.FalconX
                fclsMain.tblCampHpn(9).FalconY = StptTemp.FalconY
                fclsMain.tblCampHpn(9).FalconZ = StptTemp.FalconZ
                fclsMain.tblCampHpn(9).Action = StptTemp.Action
            Else
                fclsMain.tblMissionHpn(9).FalconX = StptTemp.FalconX
                fclsMain.tblMissionHpn(9).FalconY = StptTemp.FalconY
                fclsMain.tblMissionHpn(9).FalconZ = StptTemp.FalconZ
                fclsMain.tblMissionHpn(9).Action = StptTemp.Action
            End If
            LabelVisCheckHpn()
            If Not blnCamp_TE Then
                If MessageBox.Show("Do you want to copy the STPT to your callsign.ini?", "Question", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                    CopyHpnMtoC()
                End If
            End If
            If blnCamp_TE Then
                blnCallsignSaved = False
            Else
                blnMissionSaved = False
            End If
            ' Runs in both modes, after whichever saved flag applied has been cleared.
            Check_Saved_Status()
        End If
    End Sub

#End Region


End Class
