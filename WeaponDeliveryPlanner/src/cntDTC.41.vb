' Loads one of three stored navigation-offset profiles, or a cleared set, into the shared
' fclsMain.CampNavOffsets, then updates this control's profile buttons and notice label to match.
' The profile is chosen by the text in strProfile, which must be set before Profiles is called.
' Each branch copies Modesel and then the Stpt, Bearing, Range and Elv values of eight offset
' groups (VIP, VIPPUP, VRP, VRPPUP, OA1_1, OA2_1, OA1_2, OA2_2) one field at a time from
' PopUpNavOffsets, HADBNavOffsets or TOSSNavOffsets. Every path, including a strProfile that
' matches no case, ends by calling FillNAVOFFSETSdata, so that call sees the values just written.
Partial Public Class cntDTC
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Works only on state shared through fclsMain and on this control's own buttons and label. It
    ''' takes no arguments and returns nothing.
    ''' </summary>
    Public Sub Profiles()

        ' Each case is picked by the exact text of strProfile. A value other than the five listed
        ' strings matches no branch, so the offsets, buttons and label are all left unchanged.
        Select Case strProfile
            ' Clears the offsets rather than copying from a stored profile. Modesel is reset to
            ' its default value, so no mode from the previously applied profile remains.
            Case "None"
                fclsMain.CampNavOffsets.Modesel = Nothing

                ' The four non-OA groups are all set to zero, with steerpoint, bearing, range and
                ' elevation alike.
                fclsMain.CampNavOffsets.VIP.Stpt = 0
                fclsMain.CampNavOffsets.VIP.Bearing = 0
                fclsMain.CampNavOffsets.VIP.Range = 0
                fclsMain.CampNavOffsets.VIP.Elv = 0

                fclsMain.CampNavOffsets.VIPPUP.Stpt = 0
                fclsMain.CampNavOffsets.VIPPUP.Bearing = 0
                fclsMain.CampNavOffsets.VIPPUP.Range = 0
                fclsMain.CampNavOffsets.VIPPUP.Elv = 0

                fclsMain.CampNavOffsets.VRP.Stpt = 0
                fclsMain.CampNavOffsets.VRP.Bearing = 0
                fclsMain.CampNavOffsets.VRP.Range = 0
                fclsMain.CampNavOffsets.VRP.Elv = 0

                fclsMain.CampNavOffsets.VRPPUP.Stpt = 0
                fclsMain.CampNavOffsets.VRPPUP.Bearing = 0
                fclsMain.CampNavOffsets.VRPPUP.Range = 0
                fclsMain.CampNavOffsets.VRPPUP.Elv = 0

                ' The OA groups are not cleared to a steerpoint of zero. OA1_1 and OA2_1 get Stpt
                ' 3, and OA1_2 and OA2_2 get Stpt 4, while their bearing, range and elevation are
                ' zeroed. A cleared profile therefore still holds these non-zero steerpoint
                ' numbers.
                fclsMain.CampNavOffsets.OA1_1.Stpt = 3
                fclsMain.CampNavOffsets.OA1_1.Bearing = 0
                fclsMain.CampNavOffsets.OA1_1.Range = 0
                fclsMain.CampNavOffsets.OA1_1.Elv = 0

                fclsMain.CampNavOffsets.OA2_1.Stpt = 3
                fclsMain.CampNavOffsets.OA2_1.Bearing = 0
                fclsMain.CampNavOffsets.OA2_1.Range = 0
                fclsMain.CampNavOffsets.OA2_1.Elv = 0

                fclsMain.CampNavOffsets.OA1_2.Stpt = 4
                fclsMain.CampNavOffsets.OA1_2.Bearing = 0
                fclsMain.CampNavOffsets.OA1_2.Range = 0
                fclsMain.CampNavOffsets.OA1_2.Elv = 0

                fclsMain.CampNavOffsets.OA2_2.Stpt = 4
                fclsMain.CampNavOffsets.OA2_2.Bearing = 0
                fclsMain.CampNavOffsets.OA2_2.Range = 0
                fclsMain.CampNavOffsets.OA2_2.Elv = 0

                ' Unlike the loaded profiles, the cleared state leaves every button enabled,
                ' including btnNone. This lets "None" be applied again straight away.
                btnNone.Enabled = True
                btnPopUp.Enabled = True
                btnHADB.Enabled = True
                btnTOSS.Enabled = True
                lblNotice.Text = "No Data"

            ' Copies the pop-up profile into the campaign offsets. Fields are assigned one at a
            ' time, so a field added to the offset groups must also be added to every branch.
            ' Otherwise it keeps whatever value the previous profile left in it.
            Case "PopUp"

                ' Modesel is taken from the source profile first, then the eight groups follow in
                ' the same order as in every other branch.
                fclsMain.CampNavOffsets.Modesel = fclsMain.PopUpNavOffsets.Modesel

                fclsMain.CampNavOffsets.VIP.Stpt = fclsMain.PopUpNavOffsets.VIP.Stpt
                fclsMain.CampNavOffsets.VIP.Bearing = fclsMain.PopUpNavOffsets.VIP.Bearing
                fclsMain.CampNavOffsets.VIP.Range = fclsMain.PopUpNavOffsets.VIP.Range
                fclsMain.CampNavOffsets.VIP.Elv = fclsMain.PopUpNavOffsets.VIP.Elv

                fclsMain.CampNavOffsets.VIPPUP.Stpt = fclsMain.PopUpNavOffsets.VIPPUP.Stpt
                fclsMain.CampNavOffsets.VIPPUP.Bearing = fclsMain.PopUpNavOffsets.VIPPUP.Bearing
                fclsMain.CampNavOffsets.VIPPUP.Range = fclsMain.PopUpNavOffsets.VIPPUP.Range
                fclsMain.CampNavOffsets.VIPPUP.Elv = fclsMain.PopUpNavOffsets.VIPPUP.Elv

                fclsMain.CampNavOffsets.VRP.Stpt = fclsMain.PopUpNavOffsets.VRP.Stpt
                fclsMain.CampNavOffsets.VRP.Bearing = fclsMain.PopUpNavOffsets.VRP.Bearing
                fclsMain.CampNavOffsets.VRP.Range = fclsMain.PopUpNavOffsets.VRP.Range
                fclsMain.CampNavOffsets.VRP.Elv = fclsMain.PopUpNavOffsets.VRP.Elv

                fclsMain.CampNavOffsets.VRPPUP.Stpt = fclsMain.PopUpNavOffsets.VRPPUP.Stpt
                fclsMain.CampNavOffsets.VRPPUP.Bearing = fclsMain.PopUpNavOffsets.VRPPUP.Bearing
                fclsMain.CampNavOffsets.VRPPUP.Range = fclsMain.PopUpNavOffsets.VRPPUP.Range
                fclsMain.CampNavOffsets.VRPPUP.Elv = fclsMain.PopUpNavOffsets.VRPPUP.Elv

                ' The OA groups take their steerpoints from the profile here. This differs from
                ' the fixed 3 and 4 that the "None" case writes.
                fclsMain.CampNavOffsets.OA1_1.Stpt = fclsMain.PopUpNavOffsets.OA1_1.Stpt
                fclsMain.CampNavOffsets.OA1_1.Bearing = fclsMain.PopUpNavOffsets.OA1_1.Bearing
                fclsMain.CampNavOffsets.OA1_1.Range = fclsMain.PopUpNavOffsets.OA1_1.Range
                fclsMain.CampNavOffsets.OA1_1.Elv = fclsMain.PopUpNavOffsets.OA1_1.Elv

                fclsMain.CampNavOffsets.OA2_1.Stpt = fclsMain.PopUpNavOffsets.OA2_1.Stpt
                fclsMain.CampNavOffsets.OA2_1.Bearing = fclsMain.PopUpNavOffsets.OA2_1.Bearing
                fclsMain.CampNavOffsets.OA2_1.Range = fclsMain.PopUpNavOffsets.OA2_1.Range
                fclsMain.CampNavOffsets.OA2_1.Elv = fclsMain.PopUpNavOffsets.OA2_1.Elv

                fclsMain.CampNavOffsets.OA1_2.Stpt = fclsMain.PopUpNavOffsets.OA1_2.Stpt
                fclsMain.CampNavOffsets.OA1_2.Bearing = fclsMain.PopUpNavOffsets.OA1_2.Bearing
                fclsMain.CampNavOffsets.OA1_2.Range = fclsMain.PopUpNavOffsets.OA1_2.Range
                fclsMain.CampNavOffsets.OA1_2.Elv = fclsMain.PopUpNavOffsets.OA1_2.Elv

                fclsMain.CampNavOffsets.OA2_2.Stpt = fclsMain.PopUpNavOffsets.OA2_2.Stpt
                fclsMain.CampNavOffsets.OA2_2.Bearing = fclsMain.PopUpNavOffsets.OA2_2.Bearing
                fclsMain.CampNavOffsets.OA2_2.Range = fclsMain.PopUpNavOffsets.OA2_2.Range
                fclsMain.CampNavOffsets.OA2_2.Elv = fclsMain.PopUpNavOffsets.OA2_2.Elv

                ' Only the button of the profile just applied is disabled. For example, after
                ' "PopUp" only btnPopUp is greyed out, so the user can switch to "None", "HADB" or
                ' "TOSS" but cannot reapply the same profile.
                btnNone.Enabled = True
                btnPopUp.Enabled = False
                btnHADB.Enabled = True
                btnTOSS.Enabled = True
                lblNotice.Text = "Pop Up Data"

            ' Same copy as the "PopUp" case, but the source is HADBNavOffsets. Every group and
            ' field is taken from that one object, so no value from the previous profile survives.
            Case "HADB"

                ' Modesel comes from the HADB profile, replacing whatever mode the previous
                ' profile or the "None" reset left.
                fclsMain.CampNavOffsets.Modesel = fclsMain.HADBNavOffsets.Modesel

                fclsMain.CampNavOffsets.VIP.Stpt = fclsMain.HADBNavOffsets.VIP.Stpt
                fclsMain.CampNavOffsets.VIP.Bearing = fclsMain.HADBNavOffsets.VIP.Bearing
                fclsMain.CampNavOffsets.VIP.Range = fclsMain.HADBNavOffsets.VIP.Range
                fclsMain.CampNavOffsets.VIP.Elv = fclsMain.HADBNavOffsets.VIP.Elv

                fclsMain.CampNavOffsets.VIPPUP.Stpt = fclsMain.HADBNavOffsets.VIPPUP.Stpt
                fclsMain.CampNavOffsets.VIPPUP.Bearing = fclsMain.HADBNavOffsets.VIPPUP.Bearing
                fclsMain.CampNavOffsets.VIPPUP.Range = fclsMain.HADBNavOffsets.VIPPUP.Range
                fclsMain.CampNavOffsets.VIPPUP.Elv = fclsMain.HADBNavOffsets.VIPPUP.Elv

                fclsMain.CampNavOffsets.VRP.Stpt = fclsMain.HADBNavOffsets.VRP.Stpt
                fclsMain.CampNavOffsets.VRP.Bearing = fclsMain.HADBNavOffsets.VRP.Bearing
                fclsMain.CampNavOffsets.VRP.Range = fclsMain.HADBNavOffsets.VRP.Range
                fclsMain.CampNavOffsets.VRP.Elv = fclsMain.HADBNavOffsets.VRP.Elv

                fclsMain.CampNavOffsets.VRPPUP.Stpt = fclsMain.HADBNavOffsets.VRPPUP.Stpt
                fclsMain.CampNavOffsets.VRPPUP.Bearing = fclsMain.HADBNavOffsets.VRPPUP.Bearing
                fclsMain.CampNavOffsets.VRPPUP.Range = fclsMain.HADBNavOffsets.VRPPUP.Range
                fclsMain.CampNavOffsets.VRPPUP.Elv = fclsMain.HADBNavOffsets.VRPPUP.Elv

                fclsMain.CampNavOffsets.OA1_1.Stpt = fclsMain.HADBNavOffsets.OA1_1.Stpt
                fclsMain.CampNavOffsets.OA1_1.Bearing = fclsMain.HADBNavOffsets.OA1_1.Bearing
                fclsMain.CampNavOffsets.OA1_1.Range = fclsMain.HADBNavOffsets.OA1_1.Range
                fclsMain.CampNavOffsets.OA1_1.Elv = fclsMain.HADBNavOffsets.OA1_1.Elv

                fclsMain.CampNavOffsets.OA2_1.Stpt = fclsMain.HADBNavOffsets.OA2_1.Stpt
                fclsMain.CampNavOffsets.OA2_1.Bearing = fclsMain.HADBNavOffsets.OA2_1.Bearing
                fclsMain.CampNavOffsets.OA2_1.Range = fclsMain.HADBNavOffsets.OA2_1.Range
                fclsMain.CampNavOffsets.OA2_1.Elv = fclsMain.HADBNavOffsets.OA2_1.Elv

                fclsMain.CampNavOffsets.OA1_2.Stpt = fclsMain.HADBNavOffsets.OA1_2.Stpt
                fclsMain.CampNavOffsets.OA1_2.Bearing = fclsMain.HADBNavOffsets.OA1_2.Bearing
                fclsMain.CampNavOffsets.OA1_2.Range = fclsMain.HADBNavOffsets.OA1_2.Range
                fclsMain.CampNavOffsets.OA1_2.Elv = fclsMain.HADBNavOffsets.OA1_2.Elv

                fclsMain.CampNavOffsets.OA2_2.Stpt = fclsMain.HADBNavOffsets.OA2_2.Stpt
                fclsMain.CampNavOffsets.OA2_2.Bearing = fclsMain.HADBNavOffsets.OA2_2.Bearing
                fclsMain.CampNavOffsets.OA2_2.Range = fclsMain.HADBNavOffsets.OA2_2.Range
                fclsMain.CampNavOffsets.OA2_2.Elv = fclsMain.HADBNavOffsets.OA2_2.Elv

                ' btnHADB is disabled here, and the other three buttons are re-enabled, which
                ' undoes whatever button state an earlier profile set.
                btnNone.Enabled = True
                btnPopUp.Enabled = True
                btnHADB.Enabled = False
                btnTOSS.Enabled = True
                lblNotice.Text = "HADB Data"

            ' Same copy again, this time from TOSSNavOffsets.
            Case "TOSS"

                ' Modesel is copied from the TOSS profile before its groups, the same order the
                ' other loading branches use.
                fclsMain.CampNavOffsets.Modesel = fclsMain.TOSSNavOffsets.Modesel

                fclsMain.CampNavOffsets.VIP.Stpt = fclsMain.TOSSNavOffsets.VIP.Stpt
                fclsMain.CampNavOffsets.VIP.Bearing = fclsMain.TOSSNavOffsets.VIP.Bearing
                fclsMain.CampNavOffsets.VIP.Range = fclsMain.TOSSNavOffsets.VIP.Range
                fclsMain.CampNavOffsets.VIP.Elv = fclsMain.TOSSNavOffsets.VIP.Elv

                fclsMain.CampNavOffsets.VIPPUP.Stpt = fclsMain.TOSSNavOffsets.VIPPUP.Stpt
                fclsMain.CampNavOffsets.VIPPUP.Bearing = fclsMain.TOSSNavOffsets.VIPPUP.Bearing
                fclsMain.CampNavOffsets.VIPPUP.Range = fclsMain.TOSSNavOffsets.VIPPUP.Range
                fclsMain.CampNavOffsets.VIPPUP.Elv = fclsMain.TOSSNavOffsets.VIPPUP.Elv

                fclsMain.CampNavOffsets.VRP.Stpt = fclsMain.TOSSNavOffsets.VRP.Stpt
                fclsMain.CampNavOffsets.VRP.Bearing = fclsMain.TOSSNavOffsets.VRP.Bearing
                fclsMain.CampNavOffsets.VRP.Range = fclsMain.TOSSNavOffsets.VRP.Range
                fclsMain.CampNavOffsets.VRP.Elv = fclsMain.TOSSNavOffsets.VRP.Elv

                fclsMain.CampNavOffsets.VRPPUP.Stpt = fclsMain.TOSSNavOffsets.VRPPUP.Stpt
                fclsMain.CampNavOffsets.VRPPUP.Bearing = fclsMain.TOSSNavOffsets.VRPPUP.Bearing
                fclsMain.CampNavOffsets.VRPPUP.Range = fclsMain.TOSSNavOffsets.VRPPUP.Range
                fclsMain.CampNavOffsets.VRPPUP.Elv = fclsMain.TOSSNavOffsets.VRPPUP.Elv

                fclsMain.CampNavOffsets.OA1_1.Stpt = fclsMain.TOSSNavOffsets.OA1_1.Stpt
                fclsMain.CampNavOffsets.OA1_1.Bearing = fclsMain.TOSSNavOffsets.OA1_1.Bearing
                fclsMain.CampNavOffsets.OA1_1.Range = fclsMain.TOSSNavOffsets.OA1_1.Range
                fclsMain.CampNavOffsets.OA1_1.Elv = fclsMain.TOSSNavOffsets.OA1_1.Elv

                fclsMain.CampNavOffsets.OA2_1.Stpt = fclsMain.TOSSNavOffsets.OA2_1.Stpt
                fclsMain.CampNavOffsets.OA2_1.Bearing = fclsMain.TOSSNavOffsets.OA2_1.Bearing
                fclsMain.CampNavOffsets.OA2_1.Range = fclsMain.TOSSNavOffsets.OA2_1.Range
                fclsMain.CampNavOffsets.OA2_1.Elv = fclsMain.TOSSNavOffsets.OA2_1.Elv

                fclsMain.CampNavOffsets.OA1_2.Stpt = fclsMain.TOSSNavOffsets.OA1_2.Stpt
                fclsMain.CampNavOffsets.OA1_2.Bearing = fclsMain.TOSSNavOffsets.OA1_2.Bearing
                fclsMain.CampNavOffsets.OA1_2.Range = fclsMain.TOSSNavOffsets.OA1_2.Range
                fclsMain.CampNavOffsets.OA1_2.Elv = fclsMain.TOSSNavOffsets.OA1_2.Elv

                fclsMain.CampNavOffsets.OA2_2.Stpt = fclsMain.TOSSNavOffsets.OA2_2.Stpt
                fclsMain.CampNavOffsets.OA2_2.Bearing = fclsMain.TOSSNavOffsets.OA2_2.Bearing
                fclsMain.CampNavOffsets.OA2_2.Range = fclsMain.TOSSNavOffsets.OA2_2.Range
                fclsMain.CampNavOffsets.OA2_2.Elv = fclsMain.TOSSNavOffsets.OA2_2.Elv

                ' btnTOSS is disabled and the rest are enabled, following the same one-disabled
                ' rule as the other loaded profiles.
                btnNone.Enabled = True
                btnPopUp.Enabled = True
                btnHADB.Enabled = True
                btnTOSS.Enabled = False
                lblNotice.Text = "TOSS Data"

            ' This branch matches only the literal text "Else". It writes nothing to
            ' CampNavOffsets, so the offsets already present stay in place.
            Case "Else"

                ' All buttons are re-enabled, so any of the three stored profiles or "None" can
                ' then overwrite the offsets kept by this branch.
                btnNone.Enabled = True
                btnPopUp.Enabled = True
                btnHADB.Enabled = True
                btnTOSS.Enabled = True
                ' The label text is the only sign that the offsets were left as they were rather
                ' than loaded from a stored profile.
                lblNotice.Text = "Data from DTC"

        End Select

        ' This runs after every branch and also when no case matched. Any caller that changes
        ' strProfile should call Profiles rather than this method alone, or the offsets it shows
        ' will not reflect the chosen profile.
        FillNAVOFFSETSdata()

    End Sub


End Class
