Partial Public Class cntDTC
    Inherits System.Windows.Forms.UserControl

    'Switch and Booleans.
    Public blnLoaded As Boolean

    ''' <summary>
    ''' These four labels show the rounded, unsigned elevation of points 21 through 24.
    ''' FillLabelsLines writes each one by name, so their declaration order has no effect on which
    ''' table entry reaches which label. Because they are declared WithEvents, any handler bound to
    ''' them with a Handles clause is detached and reattached whenever one of these fields is
    ''' reassigned.
    ''' </summary>
    Friend WithEvents lblL_Elv_23 As System.Windows.Forms.Label
    Friend WithEvents lblL_Elv_24 As System.Windows.Forms.Label
    Friend WithEvents lblL_Elv_21 As System.Windows.Forms.Label
    Friend WithEvents lblL_Elv_22 As System.Windows.Forms.Label

    ''' <summary>
    ''' Populates Campaign or TE Lines with values.
    ''' </summary>
    Sub FillLabelsLines()
        ' This control and the main window must both have set their loaded flags before any label
        ' is touched. Otherwise nothing is written and the labels keep their earlier text. Or does
        ' not short-circuit, so fclsMain.blnLoaded is read even when this control's own flag is
        ' False.
        If blnLoaded = False Or fclsMain.blnLoaded = False Then Return

        'Populate Labels/
        If blnCamp_TE = True Then
            ' Table index k fills the labels with suffix k+1, so index 0 fills point 1 and index
            ' 23 fills point 24. The table must hold at least 24 entries, indexes 0 through 23.
            lblLine_N_1.Text = fclsMain.tblCampLine(0).North
            ' North and East are assigned as they stand. Unlike the elevation, they get no
            ' rounding and no sign change.
            lblLine_E_1.Text = fclsMain.tblCampLine(0).East
            ' Elevation is rounded first and the sign is then dropped, so a FalconZ of -1234.6
            ' shows as 1235. Math.Round rounds halves to the even neighbour by default, so -1234.5
            ' shows as 1234 and -1235.5 shows as 1236. A positive value and a negative value of
            ' the same size show the same text.
            lblL_Elv_1.Text = CStr(Math.Abs(Math.Round(fclsMain.tblCampLine(0).FalconZ)))


            ' From point 2 on, each group of three lines repeats the point 1 pattern, with the
            ' table index one lower than the label suffix. If reading an entry throws, for example
            ' because the table has fewer than 24 entries, the labels already written keep their
            ' new text. The later labels keep their old text, and LabelVisCheckLine is not
            ' reached.
            lblLine_N_2.Text = fclsMain.tblCampLine(1).North
            lblLine_E_2.Text = fclsMain.tblCampLine(1).East
            ' Values under half a unit read as zero: a FalconZ of 0.4 or -0.4 rounds to zero and
            ' shows as 0. A value of 0.6 shows as 1, and so does -0.6 once the sign is dropped.
            lblL_Elv_2.Text = CStr(Math.Abs(Math.Round(fclsMain.tblCampLine(1).FalconZ)))

            lblLine_N_3.Text = fclsMain.tblCampLine(2).North
            lblLine_E_3.Text = fclsMain.tblCampLine(2).East
            lblL_Elv_3.Text = CStr(Math.Abs(Math.Round(fclsMain.tblCampLine(2).FalconZ)))

            lblLine_N_4.Text = fclsMain.tblCampLine(3).North
            lblLine_E_4.Text = fclsMain.tblCampLine(3).East
            lblL_Elv_4.Text = CStr(Math.Abs(Math.Round(fclsMain.tblCampLine(3).FalconZ)))

            lblLine_N_5.Text = fclsMain.tblCampLine(4).North
            lblLine_E_5.Text = fclsMain.tblCampLine(4).East
            lblL_Elv_5.Text = CStr(Math.Abs(Math.Round(fclsMain.tblCampLine(4).FalconZ)))

            lblLine_N_6.Text = fclsMain.tblCampLine(5).North
            lblLine_E_6.Text = fclsMain.tblCampLine(5).East
            lblL_Elv_6.Text = CStr(Math.Abs(Math.Round(fclsMain.tblCampLine(5).FalconZ)))

            lblLine_N_7.Text = fclsMain.tblCampLine(6).North
            lblLine_E_7.Text = fclsMain.tblCampLine(6).East
            lblL_Elv_7.Text = CStr(Math.Abs(Math.Round(fclsMain.tblCampLine(6).FalconZ)))

            lblLine_N_8.Text = fclsMain.tblCampLine(7).North
            lblLine_E_8.Text = fclsMain.tblCampLine(7).East
            lblL_Elv_8.Text = CStr(Math.Abs(Math.Round(fclsMain.tblCampLine(7).FalconZ)))

            lblLine_N_9.Text = fclsMain.tblCampLine(8).North
            lblLine_E_9.Text = fclsMain.tblCampLine(8).East
            lblL_Elv_9.Text = CStr(Math.Abs(Math.Round(fclsMain.tblCampLine(8).FalconZ)))

            ' Two-digit suffixes keep the same offset: lblLine_N_10 takes index 9, not index 10.
            ' Changing a suffix or an index in one place only would put a point's values in the
            ' wrong row on screen.
            lblLine_N_10.Text = fclsMain.tblCampLine(9).North
            lblLine_E_10.Text = fclsMain.tblCampLine(9).East
            lblL_Elv_10.Text = CStr(Math.Abs(Math.Round(fclsMain.tblCampLine(9).FalconZ)))

            lblLine_N_11.Text = fclsMain.tblCampLine(10).North
            lblLine_E_11.Text = fclsMain.tblCampLine(10).East
            lblL_Elv_11.Text = CStr(Math.Abs(Math.Round(fclsMain.tblCampLine(10).FalconZ)))

            lblLine_N_12.Text = fclsMain.tblCampLine(11).North
            lblLine_E_12.Text = fclsMain.tblCampLine(11).East
            lblL_Elv_12.Text = CStr(Math.Abs(Math.Round(fclsMain.tblCampLine(11).FalconZ)))

            lblLine_N_13.Text = fclsMain.tblCampLine(12).North
            lblLine_E_13.Text = fclsMain.tblCampLine(12).East
            lblL_Elv_13.Text = CStr(Math.Abs(Math.Round(fclsMain.tblCampLine(12).FalconZ)))

            lblLine_N_14.Text = fclsMain.tblCampLine(13).North
            lblLine_E_14.Text = fclsMain.tblCampLine(13).East
            lblL_Elv_14.Text = CStr(Math.Abs(Math.Round(fclsMain.tblCampLine(13).FalconZ)))

            lblLine_N_15.Text = fclsMain.tblCampLine(14).North
            lblLine_E_15.Text = fclsMain.tblCampLine(14).East
            lblL_Elv_15.Text = CStr(Math.Abs(Math.Round(fclsMain.tblCampLine(14).FalconZ)))

            lblLine_N_16.Text = fclsMain.tblCampLine(15).North
            lblLine_E_16.Text = fclsMain.tblCampLine(15).East
            lblL_Elv_16.Text = CStr(Math.Abs(Math.Round(fclsMain.tblCampLine(15).FalconZ)))

            lblLine_N_17.Text = fclsMain.tblCampLine(16).North
            lblLine_E_17.Text = fclsMain.tblCampLine(16).East
            lblL_Elv_17.Text = CStr(Math.Abs(Math.Round(fclsMain.tblCampLine(16).FalconZ)))

            lblLine_N_18.Text = fclsMain.tblCampLine(17).North
            lblLine_E_18.Text = fclsMain.tblCampLine(17).East
            lblL_Elv_18.Text = CStr(Math.Abs(Math.Round(fclsMain.tblCampLine(17).FalconZ)))

            lblLine_N_19.Text = fclsMain.tblCampLine(18).North
            lblLine_E_19.Text = fclsMain.tblCampLine(18).East
            lblL_Elv_19.Text = CStr(Math.Abs(Math.Round(fclsMain.tblCampLine(18).FalconZ)))

            lblLine_N_20.Text = fclsMain.tblCampLine(19).North
            lblLine_E_20.Text = fclsMain.tblCampLine(19).East
            lblL_Elv_20.Text = CStr(Math.Abs(Math.Round(fclsMain.tblCampLine(19).FalconZ)))

            ' Points 21 through 24 write to the elevation labels declared at the top of this
            ' class. Renaming any of those four fields means changing the matching line in both
            ' branches.
            lblLine_N_21.Text = fclsMain.tblCampLine(20).North
            lblLine_E_21.Text = fclsMain.tblCampLine(20).East
            lblL_Elv_21.Text = CStr(Math.Abs(Math.Round(fclsMain.tblCampLine(20).FalconZ)))

            lblLine_N_22.Text = fclsMain.tblCampLine(21).North
            lblLine_E_22.Text = fclsMain.tblCampLine(21).East
            lblL_Elv_22.Text = CStr(Math.Abs(Math.Round(fclsMain.tblCampLine(21).FalconZ)))

            lblLine_N_23.Text = fclsMain.tblCampLine(22).North
            lblLine_E_23.Text = fclsMain.tblCampLine(22).East
            ' This line and its twin in the mission branch are the only writes to lblL_Elv_23 in
            ' this method. The label is therefore always refreshed from whichever table blnCamp_TE
            ' selects.
            lblL_Elv_23.Text = CStr(Math.Abs(Math.Round(fclsMain.tblCampLine(22).FalconZ)))

            ' Index 23 is the last point read, so any table entries past it are never shown.
            lblLine_N_24.Text = fclsMain.tblCampLine(23).North
            ' Point 24's east value and elevation finish the campaign branch. No label with a
            ' suffix above 24 is written here, so showing a longer line would need new labels
            ' added to both branches in the same pattern.
            lblLine_E_24.Text = fclsMain.tblCampLine(23).East
            lblL_Elv_24.Text = CStr(Math.Abs(Math.Round(fclsMain.tblCampLine(23).FalconZ)))

        Else
            ' This branch must match the campaign branch label for label. Only the source table
            ' differs: the index-to-label mapping and the elevation rounding are the same.
            lblLine_N_1.Text = fclsMain.tblMissionLine(0).North
            ' When blnCamp_TE is not True, only tblMissionLine is read and tblCampLine is never
            ' touched. On this path only the mission table needs its 24 entries, and the campaign
            ' branch likewise needs only its own table.
            lblLine_E_1.Text = fclsMain.tblMissionLine(0).East
            ' Both branches write the same 72 labels, so after blnCamp_TE changes, one more call
            ' replaces the text of every point. No label keeps a value taken from the other table,
            ' as long as the call runs past the guard and no read throws.
            lblL_Elv_1.Text = CStr(Math.Abs(Math.Round(fclsMain.tblMissionLine(0).FalconZ)))

            lblLine_N_2.Text = fclsMain.tblMissionLine(1).North
            lblLine_E_2.Text = fclsMain.tblMissionLine(1).East
            lblL_Elv_2.Text = CStr(Math.Abs(Math.Round(fclsMain.tblMissionLine(1).FalconZ)))

            lblLine_N_3.Text = fclsMain.tblMissionLine(2).North
            lblLine_E_3.Text = fclsMain.tblMissionLine(2).East
            lblL_Elv_3.Text = CStr(Math.Abs(Math.Round(fclsMain.tblMissionLine(2).FalconZ)))

            lblLine_N_4.Text = fclsMain.tblMissionLine(3).North
            lblLine_E_4.Text = fclsMain.tblMissionLine(3).East
            lblL_Elv_4.Text = CStr(Math.Abs(Math.Round(fclsMain.tblMissionLine(3).FalconZ)))

            lblLine_N_5.Text = fclsMain.tblMissionLine(4).North
            lblLine_E_5.Text = fclsMain.tblMissionLine(4).East
            lblL_Elv_5.Text = CStr(Math.Abs(Math.Round(fclsMain.tblMissionLine(4).FalconZ)))

            lblLine_N_6.Text = fclsMain.tblMissionLine(5).North
            lblLine_E_6.Text = fclsMain.tblMissionLine(5).East
            lblL_Elv_6.Text = CStr(Math.Abs(Math.Round(fclsMain.tblMissionLine(5).FalconZ)))

            lblLine_N_7.Text = fclsMain.tblMissionLine(6).North
            lblLine_E_7.Text = fclsMain.tblMissionLine(6).East
            lblL_Elv_7.Text = CStr(Math.Abs(Math.Round(fclsMain.tblMissionLine(6).FalconZ)))

            lblLine_N_8.Text = fclsMain.tblMissionLine(7).North
            lblLine_E_8.Text = fclsMain.tblMissionLine(7).East
            lblL_Elv_8.Text = CStr(Math.Abs(Math.Round(fclsMain.tblMissionLine(7).FalconZ)))

            lblLine_N_9.Text = fclsMain.tblMissionLine(8).North
            lblLine_E_9.Text = fclsMain.tblMissionLine(8).East
            lblL_Elv_9.Text = CStr(Math.Abs(Math.Round(fclsMain.tblMissionLine(8).FalconZ)))

            ' The mission branch uses the same one-lower offset, so tblMissionLine(9) fills the
            ' suffix 10 labels. A change to the offset in one branch must be copied to the other,
            ' or the same point shows in different rows depending on blnCamp_TE.
            lblLine_N_10.Text = fclsMain.tblMissionLine(9).North
            lblLine_E_10.Text = fclsMain.tblMissionLine(9).East
            lblL_Elv_10.Text = CStr(Math.Abs(Math.Round(fclsMain.tblMissionLine(9).FalconZ)))

            lblLine_N_11.Text = fclsMain.tblMissionLine(10).North
            lblLine_E_11.Text = fclsMain.tblMissionLine(10).East
            lblL_Elv_11.Text = CStr(Math.Abs(Math.Round(fclsMain.tblMissionLine(10).FalconZ)))

            lblLine_N_12.Text = fclsMain.tblMissionLine(11).North
            lblLine_E_12.Text = fclsMain.tblMissionLine(11).East
            lblL_Elv_12.Text = CStr(Math.Abs(Math.Round(fclsMain.tblMissionLine(11).FalconZ)))

            lblLine_N_13.Text = fclsMain.tblMissionLine(12).North
            lblLine_E_13.Text = fclsMain.tblMissionLine(12).East
            lblL_Elv_13.Text = CStr(Math.Abs(Math.Round(fclsMain.tblMissionLine(12).FalconZ)))

            lblLine_N_14.Text = fclsMain.tblMissionLine(13).North
            lblLine_E_14.Text = fclsMain.tblMissionLine(13).East
            lblL_Elv_14.Text = CStr(Math.Abs(Math.Round(fclsMain.tblMissionLine(13).FalconZ)))

            lblLine_N_15.Text = fclsMain.tblMissionLine(14).North
            lblLine_E_15.Text = fclsMain.tblMissionLine(14).East
            lblL_Elv_15.Text = CStr(Math.Abs(Math.Round(fclsMain.tblMissionLine(14).FalconZ)))

            lblLine_N_16.Text = fclsMain.tblMissionLine(15).North
            lblLine_E_16.Text = fclsMain.tblMissionLine(15).East
            lblL_Elv_16.Text = CStr(Math.Abs(Math.Round(fclsMain.tblMissionLine(15).FalconZ)))

            lblLine_N_17.Text = fclsMain.tblMissionLine(16).North
            lblLine_E_17.Text = fclsMain.tblMissionLine(16).East
            lblL_Elv_17.Text = CStr(Math.Abs(Math.Round(fclsMain.tblMissionLine(16).FalconZ)))

            lblLine_N_18.Text = fclsMain.tblMissionLine(17).North
            lblLine_E_18.Text = fclsMain.tblMissionLine(17).East
            lblL_Elv_18.Text = CStr(Math.Abs(Math.Round(fclsMain.tblMissionLine(17).FalconZ)))

            lblLine_N_19.Text = fclsMain.tblMissionLine(18).North
            lblLine_E_19.Text = fclsMain.tblMissionLine(18).East
            lblL_Elv_19.Text = CStr(Math.Abs(Math.Round(fclsMain.tblMissionLine(18).FalconZ)))

            lblLine_N_20.Text = fclsMain.tblMissionLine(19).North
            lblLine_E_20.Text = fclsMain.tblMissionLine(19).East
            lblL_Elv_20.Text = CStr(Math.Abs(Math.Round(fclsMain.tblMissionLine(19).FalconZ)))

            lblLine_N_21.Text = fclsMain.tblMissionLine(20).North
            lblLine_E_21.Text = fclsMain.tblMissionLine(20).East
            lblL_Elv_21.Text = CStr(Math.Abs(Math.Round(fclsMain.tblMissionLine(20).FalconZ)))

            lblLine_N_22.Text = fclsMain.tblMissionLine(21).North
            lblLine_E_22.Text = fclsMain.tblMissionLine(21).East
            lblL_Elv_22.Text = CStr(Math.Abs(Math.Round(fclsMain.tblMissionLine(21).FalconZ)))

            lblLine_N_23.Text = fclsMain.tblMissionLine(22).North
            lblLine_E_23.Text = fclsMain.tblMissionLine(22).East
            ' As in the campaign branch, this is the only write to lblL_Elv_23 on this path. It
            ' takes its value from tblMissionLine(22).
            lblL_Elv_23.Text = CStr(Math.Abs(Math.Round(fclsMain.tblMissionLine(22).FalconZ)))

            lblLine_N_24.Text = fclsMain.tblMissionLine(23).North
            lblLine_E_24.Text = fclsMain.tblMissionLine(23).East
            ' North and East reach their labels unchanged, while the elevation is reformatted. A
            ' mission point whose FalconZ is 87.5 shows 88, because halves round to the even
            ' neighbour. The coordinates beside it keep whatever form the table holds.
            lblL_Elv_24.Text = CStr(Math.Abs(Math.Round(fclsMain.tblMissionLine(23).FalconZ)))

        End If
        ' This runs after either branch has filled all 24 points. It is skipped whenever the guard
        ' at the top returns early.
        LabelVisCheckLine()
    End Sub


End Class
