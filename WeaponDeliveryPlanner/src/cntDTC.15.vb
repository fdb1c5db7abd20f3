' Shows ten numbered rows (STPT 90 to 99) of coordinate data, taken from one of two tables on
' fclsMain, and hides the rows that hold no position. blnCamp_TE picks the table: tblCampHpn when
' True, tblMissionHpn otherwise. FillLabelsHpn copies entries 0 to 9 into the row labels and then
' calls LabelVisCheckHpn, which decides each row's visibility from the north label text just
' written. ClearHpn blanks the position fields of every entry in the selected table and refills
' the labels, so the rows it clears end up hidden. Nothing here changes when the control or
' fclsMain reports that it is not yet loaded.
Option Strict Off
Option Explicit On

Partial Public Class cntDTC
    Inherits System.Windows.Forms.UserControl
#Region "HPN"
    ''' <summary>
    ''' Fills the ten rows from the selected table: row k shows entry k-1. The fixed indices 0 to 9
    ''' need the selected table to hold at least ten entries, or the indexing throws. The table may
    ''' be longer, but entries past index 9 are never shown.
    ''' </summary>
    Public Sub FillLabelsHpn()

        ' Or evaluates both flags, and either one being False ends the call early. Then no label
        ' text and no visibility is touched, and the rows keep whatever they showed before.
        If blnLoaded = False Or fclsMain.blnLoaded = False Then
            Exit Sub
        Else

            ' The Campaign and Mission branches write the same labels in the same layout. Only the
            ' source table differs, so any change to one branch has to be mirrored in the other.
            If blnCamp_TE = True Then

                ' North and East go to the labels unchanged. Their exact text matters, because
                ' LabelVisCheckHpn compares the north label against "00,00.000" and the empty
                ' string to decide whether the row is shown.
                lblHpn_N_1.Text() = fclsMain.tblCampHpn(0).North
                lblHpn_E_1.Text() = fclsMain.tblCampHpn(0).East
                ' Elevation is rounded first and then made positive. For example, a FalconZ of
                ' -1234.6 rounds to -1235 and Abs gives 1235. Math.Round rounds ties to even by
                ' default, so -2.5 shows as 2, not 3. With Option Strict Off, the numeric result
                ' is converted to the label's string implicitly.
                lblHpn_Elv_1.Text() = Math.Abs(Math.Round(fclsMain.tblCampHpn(0).FalconZ))
                ' The label shows whatever L.ActionString returns for the entry's Action value.
                ' Target is copied as it is.
                lblHpnAction1.Text() = L.ActionString(fclsMain.tblCampHpn(0).Action)
                lblHpnTarget_1.Text = fclsMain.tblCampHpn(0).Target

                lblHpn_N_2.Text() = fclsMain.tblCampHpn(1).North
                lblHpn_E_2.Text() = fclsMain.tblCampHpn(1).East
                lblHpn_Elv_2.Text() = Math.Abs(Math.Round(fclsMain.tblCampHpn(1).FalconZ))
                lblHpnAction2.Text() = L.ActionString(fclsMain.tblCampHpn(1).Action)
                lblHpnTarget_2.Text = fclsMain.tblCampHpn(1).Target

                lblHpn_N_3.Text() = fclsMain.tblCampHpn(2).North
                lblHpn_E_3.Text() = fclsMain.tblCampHpn(2).East
                lblHpn_Elv_3.Text() = Math.Abs(Math.Round(fclsMain.tblCampHpn(2).FalconZ))
                lblHpnAction3.Text() = L.ActionString(fclsMain.tblCampHpn(2).Action)
                lblHpnTarget_3.Text = fclsMain.tblCampHpn(2).Target

                lblHpn_N_4.Text() = fclsMain.tblCampHpn(3).North
                lblHpn_E_4.Text() = fclsMain.tblCampHpn(3).East
                lblHpn_Elv_4.Text() = Math.Abs(Math.Round(fclsMain.tblCampHpn(3).FalconZ))
                lblHpnAction4.Text() = L.ActionString(fclsMain.tblCampHpn(3).Action)
                lblHpnTarget_4.Text = fclsMain.tblCampHpn(3).Target

                lblHpn_N_5.Text() = fclsMain.tblCampHpn(4).North
                lblHpn_E_5.Text() = fclsMain.tblCampHpn(4).East
                lblHpn_Elv_5.Text() = Math.Abs(Math.Round(fclsMain.tblCampHpn(4).FalconZ))
                lblHpnAction5.Text() = L.ActionString(fclsMain.tblCampHpn(4).Action)
                lblHpnTarget_5.Text = fclsMain.tblCampHpn(4).Target

                lblHpn_N_6.Text() = fclsMain.tblCampHpn(5).North
                lblHpn_E_6.Text() = fclsMain.tblCampHpn(5).East
                lblHpn_Elv_6.Text() = Math.Abs(Math.Round(fclsMain.tblCampHpn(5).FalconZ))
                lblHpnAction6.Text() = L.ActionString(fclsMain.tblCampHpn(5).Action)
                lblHpnTarget_6.Text = fclsMain.tblCampHpn(5).Target

                lblHpn_N_7.Text() = fclsMain.tblCampHpn(6).North
                lblHpn_E_7.Text() = fclsMain.tblCampHpn(6).East
                lblHpn_Elv_7.Text() = Math.Abs(Math.Round(fclsMain.tblCampHpn(6).FalconZ))
                lblHpnAction7.Text() = L.ActionString(fclsMain.tblCampHpn(6).Action)
                lblHpnTarget_7.Text = fclsMain.tblCampHpn(6).Target

                lblHpn_N_8.Text() = fclsMain.tblCampHpn(7).North
                lblHpn_E_8.Text() = fclsMain.tblCampHpn(7).East
                lblHpn_Elv_8.Text() = Math.Abs(Math.Round(fclsMain.tblCampHpn(7).FalconZ))
                lblHpnAction8.Text() = L.ActionString(fclsMain.tblCampHpn(7).Action)
                lblHpnTarget_8.Text = fclsMain.tblCampHpn(7).Target

                lblHpn_N_9.Text() = fclsMain.tblCampHpn(8).North
                lblHpn_E_9.Text() = fclsMain.tblCampHpn(8).East
                lblHpn_Elv_9.Text() = Math.Abs(Math.Round(fclsMain.tblCampHpn(8).FalconZ))
                lblHpnAction9.Text() = L.ActionString(fclsMain.tblCampHpn(8).Action)
                lblHpnTarget_9.Text = fclsMain.tblCampHpn(8).Target

                lblHpn_N_10.Text() = fclsMain.tblCampHpn(9).North
                lblHpn_E_10.Text() = fclsMain.tblCampHpn(9).East
                lblHpn_Elv_10.Text() = Math.Abs(Math.Round(fclsMain.tblCampHpn(9).FalconZ))
                lblHpnAction10.Text() = L.ActionString(fclsMain.tblCampHpn(9).Action)
                lblHpnTarget_10.Text = fclsMain.tblCampHpn(9).Target

            Else
                ' The mission table fills the same ten rows with the same rules as the campaign
                ' branch above, including the ten-entry requirement and the rounding of elevation.
                lblHpn_N_1.Text() = fclsMain.tblMissionHpn(0).North
                lblHpn_E_1.Text() = fclsMain.tblMissionHpn(0).East
                lblHpn_Elv_1.Text() = Math.Abs(Math.Round(fclsMain.tblMissionHpn(0).FalconZ))
                lblHpnAction1.Text() = L.ActionString(fclsMain.tblMissionHpn(0).Action)
                lblHpnTarget_1.Text = fclsMain.tblMissionHpn(0).Target

                lblHpn_N_2.Text() = fclsMain.tblMissionHpn(1).North
                lblHpn_E_2.Text() = fclsMain.tblMissionHpn(1).East
                lblHpn_Elv_2.Text() = Math.Abs(Math.Round(fclsMain.tblMissionHpn(1).FalconZ))
                lblHpnAction2.Text() = L.ActionString(fclsMain.tblMissionHpn(1).Action)
                lblHpnTarget_2.Text = fclsMain.tblMissionHpn(1).Target

                lblHpn_N_3.Text() = fclsMain.tblMissionHpn(2).North
                lblHpn_E_3.Text() = fclsMain.tblMissionHpn(2).East
                lblHpn_Elv_3.Text() = Math.Abs(Math.Round(fclsMain.tblMissionHpn(2).FalconZ))
                lblHpnAction3.Text() = L.ActionString(fclsMain.tblMissionHpn(2).Action)
                lblHpnTarget_3.Text = fclsMain.tblMissionHpn(2).Target

                lblHpn_N_4.Text() = fclsMain.tblMissionHpn(3).North
                lblHpn_E_4.Text() = fclsMain.tblMissionHpn(3).East
                lblHpn_Elv_4.Text() = Math.Abs(Math.Round(fclsMain.tblMissionHpn(3).FalconZ))
                lblHpnAction4.Text() = L.ActionString(fclsMain.tblMissionHpn(3).Action)
                lblHpnTarget_4.Text = fclsMain.tblMissionHpn(3).Target

                lblHpn_N_5.Text() = fclsMain.tblMissionHpn(4).North
                lblHpn_E_5.Text() = fclsMain.tblMissionHpn(4).East
                lblHpn_Elv_5.Text() = Math.Abs(Math.Round(fclsMain.tblMissionHpn(4).FalconZ))
                lblHpnAction5.Text() = L.ActionString(fclsMain.tblMissionHpn(4).Action)
                lblHpnTarget_5.Text = fclsMain.tblMissionHpn(4).Target

                lblHpn_N_6.Text() = fclsMain.tblMissionHpn(5).North
                lblHpn_E_6.Text() = fclsMain.tblMissionHpn(5).East
                lblHpn_Elv_6.Text() = Math.Abs(Math.Round(fclsMain.tblMissionHpn(5).FalconZ))
                lblHpnAction6.Text() = L.ActionString(fclsMain.tblMissionHpn(5).Action)
                lblHpnTarget_6.Text = fclsMain.tblMissionHpn(5).Target

                lblHpn_N_7.Text() = fclsMain.tblMissionHpn(6).North
                lblHpn_E_7.Text() = fclsMain.tblMissionHpn(6).East
                lblHpn_Elv_7.Text() = Math.Abs(Math.Round(fclsMain.tblMissionHpn(6).FalconZ))
                lblHpnAction7.Text() = L.ActionString(fclsMain.tblMissionHpn(6).Action)
                lblHpnTarget_7.Text = fclsMain.tblMissionHpn(6).Target

                lblHpn_N_8.Text() = fclsMain.tblMissionHpn(7).North
                lblHpn_E_8.Text() = fclsMain.tblMissionHpn(7).East
                lblHpn_Elv_8.Text() = Math.Abs(Math.Round(fclsMain.tblMissionHpn(7).FalconZ))
                lblHpnAction8.Text() = L.ActionString(fclsMain.tblMissionHpn(7).Action)
                lblHpnTarget_8.Text = fclsMain.tblMissionHpn(7).Target

                lblHpn_N_9.Text() = fclsMain.tblMissionHpn(8).North
                lblHpn_E_9.Text() = fclsMain.tblMissionHpn(8).East
                lblHpn_Elv_9.Text() = Math.Abs(Math.Round(fclsMain.tblMissionHpn(8).FalconZ))
                lblHpnAction9.Text() = L.ActionString(fclsMain.tblMissionHpn(8).Action)
                lblHpnTarget_9.Text = fclsMain.tblMissionHpn(8).Target

                lblHpn_N_10.Text() = fclsMain.tblMissionHpn(9).North
                lblHpn_E_10.Text() = fclsMain.tblMissionHpn(9).East
                lblHpn_Elv_10.Text() = Math.Abs(Math.Round(fclsMain.tblMissionHpn(9).FalconZ))
                lblHpnAction10.Text() = L.ActionString(fclsMain.tblMissionHpn(9).Action)
                lblHpnTarget_10.Text = fclsMain.tblMissionHpn(9).Target
            End If

            ' This must come after all the Text assignments above, because the visibility test
            ' reads the freshly written north labels. Calling it earlier would judge each row by
            ' its previous contents.
            Call LabelVisCheckHpn()

        End If

    End Sub

    ''' <summary>
    ''' Resets every entry in the selected table: FalconX, FalconY and FalconZ become 0, and North
    ''' and East become empty strings. Action and Target are left as they were, so they still hold
    ''' their old values but sit in hidden rows. The table data is changed even when the control is
    ''' not loaded, but the labels are then left stale, because FillLabelsHpn exits early.
    ''' </summary>
    Public Sub ClearHpn()
        If blnCamp_TE = True Then
            ' The loop runs over the table's whole length, which may be more than the ten rows
            ' FillLabelsHpn displays. An empty table makes the loop run zero times.
            For S As Integer = 0 To fclsMain.tblCampHpn.Length - 1
                fclsMain.tblCampHpn(S).FalconX = 0
                fclsMain.tblCampHpn(S).FalconY = 0
                fclsMain.tblCampHpn(S).FalconZ = 0
                fclsMain.tblCampHpn(S).North = ""
                fclsMain.tblCampHpn(S).East = ""
            Next S
        Else
            ' The mission table gets the same reset as the campaign table above. Only the array
            ' chosen by blnCamp_TE is cleared, and the other table keeps its data.
            For S As Integer = 0 To fclsMain.tblMissionHpn.Length - 1
                fclsMain.tblMissionHpn(S).FalconX = 0
                fclsMain.tblMissionHpn(S).FalconY = 0
                fclsMain.tblMissionHpn(S).FalconZ = 0
                fclsMain.tblMissionHpn(S).North = ""
                fclsMain.tblMissionHpn(S).East = ""
            Next S
        End If
        ' Refilling writes the empty North strings into the labels, so LabelVisCheckHpn hides
        ' every one of the ten rows, provided both loaded flags are True.
        Call FillLabelsHpn()
    End Sub

    ''' <summary>
    ''' Sets each of the ten rows to shown or hidden, based only on its north label text. Rows 1 to
    ''' 10 carry the headers STPT 90 to STPT 99. A row is treated as empty when its north text is
    ''' exactly "00,00.000" or the empty string. A hidden row hides all seven of its data and
    ''' caption labels, and a shown row shows all seven, so no row is left half visible.
    ''' </summary>
    Private Sub LabelVisCheckHpn()

        ' Only the north text is tested. A row whose east text holds a value but whose north text
        ' is empty or "00,00.000" is still hidden. The comparison is an exact string match, so a
        ' north value formatted any other way, such as "0,00.000", counts as present.
        If lblHpn_N_1.Text = "00,00.000" Or lblHpn_N_1.Text = "" Then
            ' An empty row keeps its steerpoint number but loses the trailing "N". The populated
            ' branch puts the "N" back, so the header text follows the same rule as the row's
            ' visibility.
            lblHpn_1.Text = "STPT 90: "

            lblHpn_N_1.Visible = False
            lblHpn_E_1.Visible = False
            lblHpn_Elv_1.Visible = False
            lblHpnAction1.Visible = False
            lblHe_1.Visible = False
            lblHpnElvName_1.Visible = False
            lblHpnTarget_1.Visible = False
        Else
            lblHpn_1.Text = "STPT 90: N"
            lblHpn_N_1.Visible = True
            lblHpn_E_1.Visible = True
            lblHpn_Elv_1.Visible = True
            lblHpnAction1.Visible = True
            lblHe_1.Visible = True
            lblHpnElvName_1.Visible = True
            lblHpnTarget_1.Visible = True
        End If

        ' Row 2 applies the same test to lblHpn_N_2 and uses the header STPT 91.
        If lblHpn_N_2.Text = "00,00.000" Or lblHpn_N_2.Text = "" Then
            lblHpn_2.Text = "STPT 91: "

            lblHpn_N_2.Visible = False
            lblHpn_E_2.Visible = False
            lblHpn_Elv_2.Visible = False
            lblHpnAction2.Visible = False
            lblHe_2.Visible = False
            lblHpnElvName_2.Visible = False
            lblHpnTarget_2.Visible = False
        Else
            lblHpn_2.Text = "STPT 91: N"
            lblHpn_N_2.Visible = True
            lblHpn_E_2.Visible = True
            lblHpn_Elv_2.Visible = True
            lblHpnAction2.Visible = True
            lblHe_2.Visible = True
            lblHpnElvName_2.Visible = True
            lblHpnTarget_2.Visible = True
        End If

        ' Row 3 applies the same test and uses the header STPT 92.
        If lblHpn_N_3.Text = "00,00.000" Or lblHpn_N_3.Text = "" Then
            lblHpn_3.Text = "STPT 92: "

            lblHpn_N_3.Visible = False
            lblHpn_E_3.Visible = False
            lblHpn_Elv_3.Visible = False
            lblHpnAction3.Visible = False
            lblHe_3.Visible = False
            lblHpnElvName_3.Visible = False
            lblHpnTarget_3.Visible = False
        Else
            lblHpn_3.Text = "STPT 92: N"
            lblHpn_N_3.Visible = True
            lblHpn_E_3.Visible = True
            lblHpn_Elv_3.Visible = True
            lblHpnAction3.Visible = True
            lblHe_3.Visible = True
            lblHpnElvName_3.Visible = True
            lblHpnTarget_3.Visible = True
        End If

        ' Row 4 applies the same test and uses the header STPT 93.
        If lblHpn_N_4.Text = "00,00.000" Or lblHpn_N_4.Text = "" Then
            lblHpn_4.Text = "STPT 93: "

            lblHpn_N_4.Visible = False
            lblHpn_E_4.Visible = False
            lblHpn_Elv_4.Visible = False
            lblHpnAction4.Visible = False
            lblHe_4.Visible = False
            lblHpnElvName_4.Visible = False
            lblHpnTarget_4.Visible = False
        Else
            lblHpn_4.Text = "STPT 93: N"
            lblHpn_N_4.Visible = True
            lblHpn_E_4.Visible = True
            lblHpn_Elv_4.Visible = True
            lblHpnAction4.Visible = True
            lblHe_4.Visible = True
            lblHpnElvName_4.Visible = True
            lblHpnTarget_4.Visible = True
        End If

        ' Row 5 applies the same test and uses the header STPT 94.
        If lblHpn_N_5.Text = "00,00.000" Or lblHpn_N_5.Text = "" Then
            lblHpn_5.Text = "STPT 94: "

            lblHpn_N_5.Visible = False
            lblHpn_E_5.Visible = False
            lblHpn_Elv_5.Visible = False
            lblHpnAction5.Visible = False
            lblHe_5.Visible = False
            lblHpnElvName_5.Visible = False
            lblHpnTarget_5.Visible = False
        Else
            lblHpn_5.Text = "STPT 94: N"
            lblHpn_N_5.Visible = True
            lblHpn_E_5.Visible = True
            lblHpn_Elv_5.Visible = True
            lblHpnAction5.Visible = True
            lblHe_5.Visible = True
            lblHpnElvName_5.Visible = True
            lblHpnTarget_5.Visible = True
        End If

        ' Row 6 applies the same test and uses the header STPT 95.
        If lblHpn_N_6.Text = "00,00.000" Or lblHpn_N_6.Text = "" Then
            lblHpn_6.Text = "STPT 95: "

            lblHpn_N_6.Visible = False
            lblHpn_E_6.Visible = False
            lblHpn_Elv_6.Visible = False
            lblHpnAction6.Visible = False
            lblHe_6.Visible = False
            lblHpnElvName_6.Visible = False
            lblHpnTarget_6.Visible = False
        Else
            lblHpn_6.Text = "STPT 95: N"
            lblHpn_N_6.Visible = True
            lblHpn_E_6.Visible = True
            lblHpn_Elv_6.Visible = True
            lblHpnAction6.Visible = True
            lblHe_6.Visible = True
            lblHpnElvName_6.Visible = True
            lblHpnTarget_6.Visible = True
        End If

        ' Row 7 applies the same test and uses the header STPT 96.
        If lblHpn_N_7.Text = "00,00.000" Or lblHpn_N_7.Text = "" Then
            lblHpn_7.Text = "STPT 96: "

            lblHpn_N_7.Visible = False
            lblHpn_E_7.Visible = False
            lblHpn_Elv_7.Visible = False
            lblHpnAction7.Visible = False
            lblHe_7.Visible = False
            lblHpnElvName_7.Visible = False
            lblHpnTarget_7.Visible = False
        Else
            lblHpn_7.Text = "STPT 96: N"
            lblHpn_N_7.Visible = True
            lblHpn_E_7.Visible = True
            lblHpn_Elv_7.Visible = True
            lblHpnAction7.Visible = True
            lblHe_7.Visible = True
            lblHpnElvName_7.Visible = True
            lblHpnTarget_7.Visible = True
        End If

        ' Row 8 applies the same test and uses the header STPT 97.
        If lblHpn_N_8.Text = "00,00.000" Or lblHpn_N_8.Text = "" Then
            lblHpn_8.Text = "STPT 97: "

            lblHpn_N_8.Visible = False
            lblHpn_E_8.Visible = False
            lblHpn_Elv_8.Visible = False
            lblHpnAction8.Visible = False
            lblHe_8.Visible = False
            lblHpnElvName_8.Visible = False
            lblHpnTarget_8.Visible = False
        Else
            lblHpn_8.Text = "STPT 97: N"
            lblHpn_N_8.Visible = True
            lblHpn_E_8.Visible = True
            lblHpn_Elv_8.Visible = True
            lblHpnAction8.Visible = True
            lblHe_8.Visible = True
            lblHpnElvName_8.Visible = True
            lblHpnTarget_8.Visible = True
        End If

        ' Row 9 applies the same test and uses the header STPT 98.
        If lblHpn_N_9.Text = "00,00.000" Or lblHpn_N_9.Text = "" Then
            lblHpn_9.Text = "STPT 98: "

            lblHpn_N_9.Visible = False
            lblHpn_E_9.Visible = False
            lblHpn_Elv_9.Visible = False
            lblHpnAction9.Visible = False
            lblHe_9.Visible = False
            lblHpnElvName_9.Visible = False
            lblHpnTarget_9.Visible = False
        Else
            lblHpn_9.Text = "STPT 98: N"
            lblHpn_N_9.Visible = True
            lblHpn_E_9.Visible = True
            lblHpn_Elv_9.Visible = True
            lblHpnAction9.Visible = True
            lblHe_9.Visible = True
            lblHpnElvName_9.Visible = True
            lblHpnTarget_9.Visible = True
        End If

        ' Row 10 is the last row. It corresponds to table index 9 and uses the header STPT 99.
        ' Adding an eleventh row would need new labels, a new block in FillLabelsHpn for both
        ' tables, and a matching block here.
        If lblHpn_N_10.Text = "00,00.000" Or lblHpn_N_10.Text = "" Then
            lblHpn_10.Text = "STPT 99: "

            lblHpn_N_10.Visible = False
            lblHpn_E_10.Visible = False
            lblHpn_Elv_10.Visible = False
            lblHpnAction10.Visible = False
            lblHe_10.Visible = False
            lblHpnElvName_10.Visible = False
            lblHpnTarget_10.Visible = False
        Else
            lblHpn_10.Text = "STPT 99: N"
            lblHpn_N_10.Visible = True
            lblHpn_E_10.Visible = True
            lblHpn_Elv_10.Visible = True
            lblHpnAction10.Visible = True
            lblHe_10.Visible = True
            lblHpnElvName_10.Visible = True
            lblHpnTarget_10.Visible = True
        End If
    End Sub
#End Region
End Class
