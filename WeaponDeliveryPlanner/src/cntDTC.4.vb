' Fills a 24-row STPT grid on this user control by writing north, east, elevation and action text
' into numbered label sets. The rows come from fclsMain.tblCampSTPT when blnCamp_TE is True and
' from fclsMain.tblMissionSTPT otherwise. The matching fclsMain method, CallsignHalfPoints or
' MissionHalfPoints, is called first, so the table is read after that call has run. Label row n
' always takes table entry n-1, so either table must hold at least 24 entries. After the chosen
' table is copied, LabelVisCheckSTPT runs, and nothing happens at all until both this control and
' fclsMain have blnLoaded set.
Partial Public Class cntDTC
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Rewrites all four labels of every row from 1 to 24 on each call and clears nothing first, so
    ''' the grid shows only the rows of whichever table was chosen this time. It reads fclsMain's
    ''' tables and calls fclsMain and L, but sets no fields of its own. Any label outside these 24
    ''' rows keeps whatever text it held before.
    ''' </summary>
    Public Sub FillLabelsSTPT()
        ' Both load flags must be True before any label is touched; otherwise the method returns
        ' with the grid unchanged. VB's Or does not short-circuit, so fclsMain.blnLoaded is read
        ' even when this control's own blnLoaded is already False. fclsMain must therefore be
        ' assigned before this method can be called at all, including early during load.
        If blnLoaded = False Or fclsMain.blnLoaded = False Then Exit Sub

        ' blnCamp_TE alone selects the source: True reads tblCampSTPT after CallsignHalfPoints,
        ' and False reads tblMissionSTPT after MissionHalfPoints. The two branches write the same
        ' 96 labels in the same order, so an edit to one row layout must be made in both.
        If blnCamp_TE = True Then
            ' Called before any entry is read, so the labels show the table as it stands after
            ' this call returns, not as it stood when the method was entered.
            fclsMain.CallsignHalfPoints()

            ' North and East go into Text without formatting, so the label shows the value's
            ' default string conversion. For a numeric field that conversion follows the current
            ' culture, including its decimal separator.
            lblSTPT_N_1.Text = fclsMain.tblCampSTPT(0).North
            lblSTPT_E_1.Text = fclsMain.tblCampSTPT(0).East
            ' Elevation is rounded first and then made positive. Math.Round with no mode rounds
            ' halves to the even neighbour, so FalconZ -1234.5 gives -1234, which displays 1234,
            ' while -1235.5 gives -1236, which displays 1236. FalconZ values of 500 and -500 both
            ' display 500, so the label never shows the sign.
            lblElv_1.Text = Math.Abs(Math.Round(fclsMain.tblCampSTPT(0).FalconZ))
            ' The Action field of the same entry is passed to L.ActionString, and the result is
            ' what the action label shows.
            lblAction1.Text = L.ActionString(fclsMain.tblCampSTPT(0).Action)

            ' Each later row repeats the same four assignments, with the label suffix one higher
            ' than the table index: label _2 reads index 1, and label _24 reads index 23.
            lblSTPT_N_2.Text = fclsMain.tblCampSTPT(1).North
            lblSTPT_E_2.Text = fclsMain.tblCampSTPT(1).East
            lblElv_2.Text = Math.Abs(Math.Round(fclsMain.tblCampSTPT(1).FalconZ))
            lblAction2.Text = L.ActionString(fclsMain.tblCampSTPT(1).Action)

            lblSTPT_N_3.Text = fclsMain.tblCampSTPT(2).North
            lblSTPT_E_3.Text = fclsMain.tblCampSTPT(2).East
            lblElv_3.Text = Math.Abs(Math.Round(fclsMain.tblCampSTPT(2).FalconZ))
            lblAction3.Text = L.ActionString(fclsMain.tblCampSTPT(2).Action)

            lblSTPT_N_4.Text = fclsMain.tblCampSTPT(3).North
            lblSTPT_E_4.Text = fclsMain.tblCampSTPT(3).East
            lblElv_4.Text = Math.Abs(Math.Round(fclsMain.tblCampSTPT(3).FalconZ))
            lblAction4.Text = L.ActionString(fclsMain.tblCampSTPT(3).Action)

            lblSTPT_N_5.Text = fclsMain.tblCampSTPT(4).North
            lblSTPT_E_5.Text = fclsMain.tblCampSTPT(4).East
            lblElv_5.Text = Math.Abs(Math.Round(fclsMain.tblCampSTPT(4).FalconZ))
            lblAction5.Text = L.ActionString(fclsMain.tblCampSTPT(4).Action)

            lblSTPT_N_6.Text = fclsMain.tblCampSTPT(5).North
            lblSTPT_E_6.Text = fclsMain.tblCampSTPT(5).East
            lblElv_6.Text = Math.Abs(Math.Round(fclsMain.tblCampSTPT(5).FalconZ))
            lblAction6.Text = L.ActionString(fclsMain.tblCampSTPT(5).Action)

            lblSTPT_N_7.Text = fclsMain.tblCampSTPT(6).North
            lblSTPT_E_7.Text = fclsMain.tblCampSTPT(6).East
            lblElv_7.Text = Math.Abs(Math.Round(fclsMain.tblCampSTPT(6).FalconZ))
            lblAction7.Text = L.ActionString(fclsMain.tblCampSTPT(6).Action)

            lblSTPT_N_8.Text = fclsMain.tblCampSTPT(7).North
            lblSTPT_E_8.Text = fclsMain.tblCampSTPT(7).East
            lblElv_8.Text = Math.Abs(Math.Round(fclsMain.tblCampSTPT(7).FalconZ))
            lblAction8.Text = L.ActionString(fclsMain.tblCampSTPT(7).Action)

            lblSTPT_N_9.Text = fclsMain.tblCampSTPT(8).North
            lblSTPT_E_9.Text = fclsMain.tblCampSTPT(8).East
            lblElv_9.Text = Math.Abs(Math.Round(fclsMain.tblCampSTPT(8).FalconZ))
            lblAction9.Text = L.ActionString(fclsMain.tblCampSTPT(8).Action)

            lblSTPT_N_10.Text = fclsMain.tblCampSTPT(9).North
            lblSTPT_E_10.Text = fclsMain.tblCampSTPT(9).East
            lblElv_10.Text = Math.Abs(Math.Round(fclsMain.tblCampSTPT(9).FalconZ))
            lblAction10.Text = L.ActionString(fclsMain.tblCampSTPT(9).Action)

            lblSTPT_N_11.Text = fclsMain.tblCampSTPT(10).North
            lblSTPT_E_11.Text = fclsMain.tblCampSTPT(10).East
            lblElv_11.Text = Math.Abs(Math.Round(fclsMain.tblCampSTPT(10).FalconZ))
            lblAction11.Text = L.ActionString(fclsMain.tblCampSTPT(10).Action)

            lblSTPT_N_12.Text = fclsMain.tblCampSTPT(11).North
            lblSTPT_E_12.Text = fclsMain.tblCampSTPT(11).East
            lblElv_12.Text = Math.Abs(Math.Round(fclsMain.tblCampSTPT(11).FalconZ))
            lblAction12.Text = L.ActionString(fclsMain.tblCampSTPT(11).Action)

            lblSTPT_N_13.Text = fclsMain.tblCampSTPT(12).North
            lblSTPT_E_13.Text = fclsMain.tblCampSTPT(12).East
            lblElv_13.Text = Math.Abs(Math.Round(fclsMain.tblCampSTPT(12).FalconZ))
            lblAction13.Text = L.ActionString(fclsMain.tblCampSTPT(12).Action)


            ' Rows 14 through 24 follow the same pattern; the extra blank lines between some rows
            ' do not change the mapping.
            lblSTPT_N_14.Text = fclsMain.tblCampSTPT(13).North
            lblSTPT_E_14.Text = fclsMain.tblCampSTPT(13).East
            lblElv_14.Text = Math.Abs(Math.Round(fclsMain.tblCampSTPT(13).FalconZ))
            lblAction14.Text = L.ActionString(fclsMain.tblCampSTPT(13).Action)

            lblSTPT_N_15.Text = fclsMain.tblCampSTPT(14).North
            lblSTPT_E_15.Text = fclsMain.tblCampSTPT(14).East
            lblElv_15.Text = Math.Abs(Math.Round(fclsMain.tblCampSTPT(14).FalconZ))
            lblAction15.Text = L.ActionString(fclsMain.tblCampSTPT(14).Action)

            lblSTPT_N_16.Text = fclsMain.tblCampSTPT(15).North
            lblSTPT_E_16.Text = fclsMain.tblCampSTPT(15).East
            lblElv_16.Text = Math.Abs(Math.Round(fclsMain.tblCampSTPT(15).FalconZ))
            lblAction16.Text = L.ActionString(fclsMain.tblCampSTPT(15).Action)


            lblSTPT_N_17.Text = fclsMain.tblCampSTPT(16).North
            lblSTPT_E_17.Text = fclsMain.tblCampSTPT(16).East
            lblElv_17.Text = Math.Abs(Math.Round(fclsMain.tblCampSTPT(16).FalconZ))
            lblAction17.Text = L.ActionString(fclsMain.tblCampSTPT(16).Action)


            lblSTPT_N_18.Text = fclsMain.tblCampSTPT(17).North
            lblSTPT_E_18.Text = fclsMain.tblCampSTPT(17).East
            lblElv_18.Text = Math.Abs(Math.Round(fclsMain.tblCampSTPT(17).FalconZ))
            lblAction18.Text = L.ActionString(fclsMain.tblCampSTPT(17).Action)


            lblSTPT_N_19.Text = fclsMain.tblCampSTPT(18).North
            lblSTPT_E_19.Text = fclsMain.tblCampSTPT(18).East
            lblElv_19.Text = Math.Abs(Math.Round(fclsMain.tblCampSTPT(18).FalconZ))
            lblAction19.Text = L.ActionString(fclsMain.tblCampSTPT(18).Action)


            ' Row 20 reads index 19. A shorter table throws at the first missing index, and the
            ' labels before it keep the new values while the labels after it keep the old ones.
            lblSTPT_N_20.Text = fclsMain.tblCampSTPT(19).North
            lblSTPT_E_20.Text = fclsMain.tblCampSTPT(19).East
            lblElv_20.Text = Math.Abs(Math.Round(fclsMain.tblCampSTPT(19).FalconZ))
            lblAction20.Text = L.ActionString(fclsMain.tblCampSTPT(19).Action)

            lblSTPT_N_21.Text = fclsMain.tblCampSTPT(20).North
            lblSTPT_E_21.Text = fclsMain.tblCampSTPT(20).East
            lblElv_21.Text = Math.Abs(Math.Round(fclsMain.tblCampSTPT(20).FalconZ))
            lblAction21.Text = L.ActionString(fclsMain.tblCampSTPT(20).Action)

            lblSTPT_N_22.Text = fclsMain.tblCampSTPT(21).North
            lblSTPT_E_22.Text = fclsMain.tblCampSTPT(21).East
            lblElv_22.Text = Math.Abs(Math.Round(fclsMain.tblCampSTPT(21).FalconZ))
            lblAction22.Text = L.ActionString(fclsMain.tblCampSTPT(21).Action)


            lblSTPT_N_23.Text = fclsMain.tblCampSTPT(22).North
            lblSTPT_E_23.Text = fclsMain.tblCampSTPT(22).East
            lblElv_23.Text = Math.Abs(Math.Round(fclsMain.tblCampSTPT(22).FalconZ))
            lblAction23.Text = L.ActionString(fclsMain.tblCampSTPT(22).Action)

            lblSTPT_N_24.Text = fclsMain.tblCampSTPT(23).North
            lblSTPT_E_24.Text = fclsMain.tblCampSTPT(23).East
            lblElv_24.Text = Math.Abs(Math.Round(fclsMain.tblCampSTPT(23).FalconZ))
            ' Row 24 reads index 23, the highest index used, so tblCampSTPT needs at least 24
            ' entries. Entries beyond index 23 are never shown by this method.
            lblAction24.Text = L.ActionString(fclsMain.tblCampSTPT(23).Action)

        Else

            ' In the tblMissionSTPT branch, MissionHalfPoints plays the role that
            ' CallsignHalfPoints plays in the other branch and is likewise called before the first
            ' read.
            fclsMain.MissionHalfPoints()

            ' Row 1 again reads index 0. North, East, elevation and action are handled exactly as
            ' in the tblCampSTPT branch.
            lblSTPT_N_1.Text = fclsMain.tblMissionSTPT(0).North
            lblSTPT_E_1.Text = fclsMain.tblMissionSTPT(0).East
            ' Elevation is again shown as the absolute value of the half-to-even rounded FalconZ.
            ' For example, 99.5 rounds to 100, while -98.5 rounds to -98 and displays 98.
            lblElv_1.Text = Math.Abs(Math.Round(fclsMain.tblMissionSTPT(0).FalconZ))
            lblAction1.Text = L.ActionString(fclsMain.tblMissionSTPT(0).Action)

            lblSTPT_N_2.Text = fclsMain.tblMissionSTPT(1).North
            lblSTPT_E_2.Text = fclsMain.tblMissionSTPT(1).East
            lblElv_2.Text = Math.Abs(Math.Round(fclsMain.tblMissionSTPT(1).FalconZ))
            lblAction2.Text = L.ActionString(fclsMain.tblMissionSTPT(1).Action)

            lblSTPT_N_3.Text = fclsMain.tblMissionSTPT(2).North
            lblSTPT_E_3.Text = fclsMain.tblMissionSTPT(2).East
            lblElv_3.Text = Math.Abs(Math.Round(fclsMain.tblMissionSTPT(2).FalconZ))
            lblAction3.Text = L.ActionString(fclsMain.tblMissionSTPT(2).Action)

            lblSTPT_N_4.Text = fclsMain.tblMissionSTPT(3).North
            lblSTPT_E_4.Text = fclsMain.tblMissionSTPT(3).East
            lblElv_4.Text = Math.Abs(Math.Round(fclsMain.tblMissionSTPT(3).FalconZ))
            lblAction4.Text = L.ActionString(fclsMain.tblMissionSTPT(3).Action)

            lblSTPT_N_5.Text = fclsMain.tblMissionSTPT(4).North
            lblSTPT_E_5.Text = fclsMain.tblMissionSTPT(4).East
            lblElv_5.Text = Math.Abs(Math.Round(fclsMain.tblMissionSTPT(4).FalconZ))
            lblAction5.Text = L.ActionString(fclsMain.tblMissionSTPT(4).Action)

            lblSTPT_N_6.Text = fclsMain.tblMissionSTPT(5).North
            lblSTPT_E_6.Text = fclsMain.tblMissionSTPT(5).East
            lblElv_6.Text = Math.Abs(Math.Round(fclsMain.tblMissionSTPT(5).FalconZ))
            lblAction6.Text = L.ActionString(fclsMain.tblMissionSTPT(5).Action)

            lblSTPT_N_7.Text = fclsMain.tblMissionSTPT(6).North
            lblSTPT_E_7.Text = fclsMain.tblMissionSTPT(6).East
            lblElv_7.Text = Math.Abs(Math.Round(fclsMain.tblMissionSTPT(6).FalconZ))
            lblAction7.Text = L.ActionString(fclsMain.tblMissionSTPT(6).Action)

            lblSTPT_N_8.Text = fclsMain.tblMissionSTPT(7).North
            lblSTPT_E_8.Text = fclsMain.tblMissionSTPT(7).East
            lblElv_8.Text = Math.Abs(Math.Round(fclsMain.tblMissionSTPT(7).FalconZ))
            lblAction8.Text = L.ActionString(fclsMain.tblMissionSTPT(7).Action)

            lblSTPT_N_9.Text = fclsMain.tblMissionSTPT(8).North
            lblSTPT_E_9.Text = fclsMain.tblMissionSTPT(8).East
            lblElv_9.Text = Math.Abs(Math.Round(fclsMain.tblMissionSTPT(8).FalconZ))
            lblAction9.Text = L.ActionString(fclsMain.tblMissionSTPT(8).Action)

            lblSTPT_N_10.Text = fclsMain.tblMissionSTPT(9).North
            lblSTPT_E_10.Text = fclsMain.tblMissionSTPT(9).East
            lblElv_10.Text = Math.Abs(Math.Round(fclsMain.tblMissionSTPT(9).FalconZ))
            lblAction10.Text = L.ActionString(fclsMain.tblMissionSTPT(9).Action)

            lblSTPT_N_11.Text = fclsMain.tblMissionSTPT(10).North
            lblSTPT_E_11.Text = fclsMain.tblMissionSTPT(10).East
            lblElv_11.Text = Math.Abs(Math.Round(fclsMain.tblMissionSTPT(10).FalconZ))
            lblAction11.Text = L.ActionString(fclsMain.tblMissionSTPT(10).Action)

            lblSTPT_N_12.Text = fclsMain.tblMissionSTPT(11).North
            lblSTPT_E_12.Text = fclsMain.tblMissionSTPT(11).East
            lblElv_12.Text = Math.Abs(Math.Round(fclsMain.tblMissionSTPT(11).FalconZ))
            lblAction12.Text = L.ActionString(fclsMain.tblMissionSTPT(11).Action)

            lblSTPT_N_13.Text = fclsMain.tblMissionSTPT(12).North
            lblSTPT_E_13.Text = fclsMain.tblMissionSTPT(12).East
            lblElv_13.Text = Math.Abs(Math.Round(fclsMain.tblMissionSTPT(12).FalconZ))
            lblAction13.Text = L.ActionString(fclsMain.tblMissionSTPT(12).Action)


            ' Rows 14 through 24 of this branch mirror the tblCampSTPT rows line for line, with
            ' the same label-to-index offset of one.
            lblSTPT_N_14.Text = fclsMain.tblMissionSTPT(13).North
            lblSTPT_E_14.Text = fclsMain.tblMissionSTPT(13).East
            lblElv_14.Text = Math.Abs(Math.Round(fclsMain.tblMissionSTPT(13).FalconZ))
            lblAction14.Text = L.ActionString(fclsMain.tblMissionSTPT(13).Action)

            lblSTPT_N_15.Text = fclsMain.tblMissionSTPT(14).North
            lblSTPT_E_15.Text = fclsMain.tblMissionSTPT(14).East
            lblElv_15.Text = Math.Abs(Math.Round(fclsMain.tblMissionSTPT(14).FalconZ))
            lblAction15.Text = L.ActionString(fclsMain.tblMissionSTPT(14).Action)

            lblSTPT_N_16.Text = fclsMain.tblMissionSTPT(15).North
            lblSTPT_E_16.Text = fclsMain.tblMissionSTPT(15).East
            lblElv_16.Text = Math.Abs(Math.Round(fclsMain.tblMissionSTPT(15).FalconZ))
            lblAction16.Text = L.ActionString(fclsMain.tblMissionSTPT(15).Action)


            lblSTPT_N_17.Text = fclsMain.tblMissionSTPT(16).North
            lblSTPT_E_17.Text = fclsMain.tblMissionSTPT(16).East
            lblElv_17.Text = Math.Abs(Math.Round(fclsMain.tblMissionSTPT(16).FalconZ))
            lblAction17.Text = L.ActionString(fclsMain.tblMissionSTPT(16).Action)


            lblSTPT_N_18.Text = fclsMain.tblMissionSTPT(17).North
            lblSTPT_E_18.Text = fclsMain.tblMissionSTPT(17).East
            lblElv_18.Text = Math.Abs(Math.Round(fclsMain.tblMissionSTPT(17).FalconZ))
            lblAction18.Text = L.ActionString(fclsMain.tblMissionSTPT(17).Action)


            lblSTPT_N_19.Text = fclsMain.tblMissionSTPT(18).North
            lblSTPT_E_19.Text = fclsMain.tblMissionSTPT(18).East
            lblElv_19.Text = Math.Abs(Math.Round(fclsMain.tblMissionSTPT(18).FalconZ))
            lblAction19.Text = L.ActionString(fclsMain.tblMissionSTPT(18).Action)


            lblSTPT_N_20.Text = fclsMain.tblMissionSTPT(19).North
            lblSTPT_E_20.Text = fclsMain.tblMissionSTPT(19).East
            lblElv_20.Text = Math.Abs(Math.Round(fclsMain.tblMissionSTPT(19).FalconZ))
            lblAction20.Text = L.ActionString(fclsMain.tblMissionSTPT(19).Action)


            lblSTPT_N_21.Text = fclsMain.tblMissionSTPT(20).North
            lblSTPT_E_21.Text = fclsMain.tblMissionSTPT(20).East
            lblElv_21.Text = Math.Abs(Math.Round(fclsMain.tblMissionSTPT(20).FalconZ))
            lblAction21.Text = L.ActionString(fclsMain.tblMissionSTPT(20).Action)


            lblSTPT_N_22.Text = fclsMain.tblMissionSTPT(21).North
            lblSTPT_E_22.Text = fclsMain.tblMissionSTPT(21).East
            lblElv_22.Text = Math.Abs(Math.Round(fclsMain.tblMissionSTPT(21).FalconZ))
            lblAction22.Text = L.ActionString(fclsMain.tblMissionSTPT(21).Action)


            lblSTPT_N_23.Text = fclsMain.tblMissionSTPT(22).North
            lblSTPT_E_23.Text = fclsMain.tblMissionSTPT(22).East
            lblElv_23.Text = Math.Abs(Math.Round(fclsMain.tblMissionSTPT(22).FalconZ))
            lblAction23.Text = L.ActionString(fclsMain.tblMissionSTPT(22).Action)

            ' The last row reads index 23, so tblMissionSTPT also needs at least 24 entries. If it
            ' is shorter, the rows written before the failing index stay updated and the later
            ' rows do not.
            lblSTPT_N_24.Text = fclsMain.tblMissionSTPT(23).North
            lblSTPT_E_24.Text = fclsMain.tblMissionSTPT(23).East
            lblElv_24.Text = Math.Abs(Math.Round(fclsMain.tblMissionSTPT(23).FalconZ))
            lblAction24.Text = L.ActionString(fclsMain.tblMissionSTPT(23).Action)

        End If

        ' Runs after either branch finishes, once all 24 rows have been written, so it sees the
        ' current values. It is skipped if an indexing failure stops the method partway through,
        ' and it is also skipped when the load guard exits early.
        LabelVisCheckSTPT()

    End Sub

End Class
