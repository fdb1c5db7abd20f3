' Keeps the display-page assignments held in fclsMain.CampMFD in step with a grid of combo boxes,
' where the NAV and MSL groups each have four pages with Left, Center and Right slots. When a
' combo changes, its handler converts the chosen item with MfdToInteger and stores it in the
' matching slot. It then compares the new index with every other combo in the same group and sends
' any match back to index 0, so no other combo in that group is left sharing a non-zero choice.
' Each reset raises that combo's own SelectedIndexChanged handler, which rewrites its slot from
' item 0. Every handler ends by clearing blnCallsignSaved and then calling Check_Saved_Status.
Partial Public Class cntDTC
    Inherits System.Windows.Forms.UserControl

#Region "MFD Changes"
    ''' <summary>
    ''' Handles the second NAV page's right slot. The CampMFD.NAV array is indexed by page number
    ''' minus one, so page 2 is NAV(1), and the same offset gives NAV(2) and NAV(3) further down.
    ''' The new index is compared with the eleven other NAV combos: first this page's Left and
    ''' Center, then pages 1, 3 and 4.
    ''' </summary>
    Private Sub cboNAV2_Right_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboNAV2_Right.SelectedIndexChanged
        ' The slot is written before the duplicate scan, and the scan never moves this combo.
        ' Cascaded resets only compare other combos against index 0, and this combo holds either
        ' its own non-zero index or 0 already, so the value stored here stands when the handler
        ' returns.
        fclsMain.CampMFD.NAV(1).Right = MfdToInteger(cboNAV2_Right.SelectedItem)
        ' Index 0 is the reset value. When this combo is itself at 0, the comparisons match combos
        ' already at 0, and assigning 0 leaves them where they are, so only non-zero choices are
        ' forced to be unique.
        If cboNAV2_Left.SelectedIndex = cboNAV2_Right.SelectedIndex Then
            cboNAV2_Left.SelectedIndex = 0
        End If
        If cboNAV2_Center.SelectedIndex = cboNAV2_Right.SelectedIndex Then
            cboNAV2_Center.SelectedIndex = 0
        End If

        ' Pages 1, 3 and 4 are checked as well, so one entry cannot stay on two different NAV
        ' pages. MSL combos are not examined here, so the same entry may appear on both a NAV page
        ' and an MSL page.
        If cboNAV1_Left.SelectedIndex = cboNAV2_Right.SelectedIndex Then
            cboNAV1_Left.SelectedIndex = 0
        End If
        If cboNAV1_Center.SelectedIndex = cboNAV2_Right.SelectedIndex Then
            cboNAV1_Center.SelectedIndex = 0
        End If
        If cboNAV1_Right.SelectedIndex = cboNAV2_Right.SelectedIndex Then
            cboNAV1_Right.SelectedIndex = 0
        End If

        ' Worked example: NAV2_Right picks index 4 while NAV3_Left holds 4. NAV3_Left is set to 0,
        ' which raises cboNAV3_Left_SelectedIndexChanged; that handler writes item 0 into
        ' NAV(2).Left and compares the other NAV combos against 0, moving nothing that is not
        ' already at 0.
        If cboNAV3_Left.SelectedIndex = cboNAV2_Right.SelectedIndex Then
            cboNAV3_Left.SelectedIndex = 0
        End If
        If cboNAV3_Center.SelectedIndex = cboNAV2_Right.SelectedIndex Then
            cboNAV3_Center.SelectedIndex = 0
        End If
        If cboNAV3_Right.SelectedIndex = cboNAV2_Right.SelectedIndex Then
            cboNAV3_Right.SelectedIndex = 0
        End If

        If cboNAV4_Left.SelectedIndex = cboNAV2_Right.SelectedIndex Then
            cboNAV4_Left.SelectedIndex = 0
        End If
        If cboNAV4_Center.SelectedIndex = cboNAV2_Right.SelectedIndex Then
            cboNAV4_Center.SelectedIndex = 0
        End If
        If cboNAV4_Right.SelectedIndex = cboNAV2_Right.SelectedIndex Then
            cboNAV4_Right.SelectedIndex = 0
        End If
        ' Any slot edit marks the settings as unsaved. The flag is cleared before
        ' Check_Saved_Status runs so that the call sees the new state; each cascaded handler
        ' clears it and calls the check again.
        blnCallsignSaved = False

        Check_Saved_Status()
    End Sub
#End Region

#Region "MFD Changes"
    ''' <summary>
    ''' Handles page three's left slot, NAV(2).Left. Its two sibling slots on page 3 are checked
    ''' first, then pages 1, 2 and 4. The order of the tests does not change the outcome, because
    ''' each reset only assigns 0 and the reference index read from cboNAV3_Left stays the same
    ''' throughout the scan.
    ''' </summary>
    Private Sub cboNAV3_Left_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboNAV3_Left.SelectedIndexChanged
        ' SelectedItem, not SelectedIndex, is handed to MfdToInteger. The stored number therefore
        ' comes from that function's mapping of the list entry, while the duplicate tests below
        ' use list positions.
        fclsMain.CampMFD.NAV(2).Left = MfdToInteger(cboNAV3_Left.SelectedItem)
        If cboNAV3_Center.SelectedIndex = cboNAV3_Left.SelectedIndex Then
            cboNAV3_Center.SelectedIndex = 0
        End If
        If cboNAV3_Right.SelectedIndex = cboNAV3_Left.SelectedIndex Then
            cboNAV3_Right.SelectedIndex = 0
        End If

        ' Slots on other pages are tested by position in their own lists. This relies on every NAV
        ' combo listing the same entries in the same order, otherwise equal indices would not mean
        ' equal choices.
        If cboNAV1_Left.SelectedIndex = cboNAV3_Left.SelectedIndex Then
            cboNAV1_Left.SelectedIndex = 0
        End If
        If cboNAV1_Center.SelectedIndex = cboNAV3_Left.SelectedIndex Then
            cboNAV1_Center.SelectedIndex = 0
        End If
        If cboNAV1_Right.SelectedIndex = cboNAV3_Left.SelectedIndex Then
            cboNAV1_Right.SelectedIndex = 0
        End If

        If cboNAV2_Left.SelectedIndex = cboNAV3_Left.SelectedIndex Then
            cboNAV2_Left.SelectedIndex = 0
        End If
        If cboNAV2_Center.SelectedIndex = cboNAV3_Left.SelectedIndex Then
            cboNAV2_Center.SelectedIndex = 0
        End If
        If cboNAV2_Right.SelectedIndex = cboNAV3_Left.SelectedIndex Then
            cboNAV2_Right.SelectedIndex = 0
        End If

        If cboNAV4_Left.SelectedIndex = cboNAV3_Left.SelectedIndex Then
            cboNAV4_Left.SelectedIndex = 0
        End If
        If cboNAV4_Center.SelectedIndex = cboNAV3_Left.SelectedIndex Then
            cboNAV4_Center.SelectedIndex = 0
        End If
        If cboNAV4_Right.SelectedIndex = cboNAV3_Left.SelectedIndex Then
            cboNAV4_Right.SelectedIndex = 0
        End If
        ' The flag is reset here even when the scan moved nothing, so re-selecting the same kind
        ' of entry still marks the data as changed.
        blnCallsignSaved = False

        Check_Saved_Status()
    End Sub
    ''' <summary>
    ''' Handles page three's center slot, NAV(2).Center. If nothing is selected here (SelectedIndex
    ''' -1), every other NAV combo that is also at -1 matches and is moved to index 0, and
    ''' MfdToInteger receives Nothing as SelectedItem.
    ''' </summary>
    Private Sub cboNAV3_Center_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboNAV3_Center.SelectedIndexChanged
        ' This runs both for user choices and when another handler resets this combo to 0. In the
        ' second case it stores item 0's converted value, so a cleared slot in CampMFD always
        ' reflects the first list entry rather than keeping its old number.
        fclsMain.CampMFD.NAV(2).Center = MfdToInteger(cboNAV3_Center.SelectedItem)
        If cboNAV3_Left.SelectedIndex = cboNAV3_Center.SelectedIndex Then
            cboNAV3_Left.SelectedIndex = 0
        End If
        If cboNAV3_Right.SelectedIndex = cboNAV3_Center.SelectedIndex Then
            cboNAV3_Right.SelectedIndex = 0
        End If

        If cboNAV1_Left.SelectedIndex = cboNAV3_Center.SelectedIndex Then
            cboNAV1_Left.SelectedIndex = 0
        End If
        If cboNAV1_Center.SelectedIndex = cboNAV3_Center.SelectedIndex Then
            cboNAV1_Center.SelectedIndex = 0
        End If
        If cboNAV1_Right.SelectedIndex = cboNAV3_Center.SelectedIndex Then
            cboNAV1_Right.SelectedIndex = 0
        End If

        If cboNAV2_Left.SelectedIndex = cboNAV3_Center.SelectedIndex Then
            cboNAV2_Left.SelectedIndex = 0
        End If
        If cboNAV2_Center.SelectedIndex = cboNAV3_Center.SelectedIndex Then
            cboNAV2_Center.SelectedIndex = 0
        End If
        If cboNAV2_Right.SelectedIndex = cboNAV3_Center.SelectedIndex Then
            cboNAV2_Right.SelectedIndex = 0
        End If

        If cboNAV4_Left.SelectedIndex = cboNAV3_Center.SelectedIndex Then
            cboNAV4_Left.SelectedIndex = 0
        End If
        If cboNAV4_Center.SelectedIndex = cboNAV3_Center.SelectedIndex Then
            cboNAV4_Center.SelectedIndex = 0
        End If
        If cboNAV4_Right.SelectedIndex = cboNAV3_Center.SelectedIndex Then
            cboNAV4_Right.SelectedIndex = 0
        End If
        blnCallsignSaved = False

        Check_Saved_Status()
    End Sub
    ''' <summary>
    ''' Handles page three's right slot, NAV(2).Right. Traced example: NAV3_Right is set to 2 while
    ''' NAV1_Center and NAV4_Right both hold 2. Both are set to 0 in test order, NAV1_Center first,
    ''' and each reset runs that combo's handler synchronously before the next comparison is made.
    ''' </summary>
    Private Sub cboNAV3_Right_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboNAV3_Right.SelectedIndexChanged
        ' The NAV3 handlers differ only in which member of NAV(2) they write (Left, Center or
        ' Right) and which combo supplies the reference index. The set of eleven combos they test
        ' is the same apart from leaving out the combo that changed.
        fclsMain.CampMFD.NAV(2).Right = MfdToInteger(cboNAV3_Right.SelectedItem)
        If cboNAV3_Left.SelectedIndex = cboNAV3_Right.SelectedIndex Then
            cboNAV3_Left.SelectedIndex = 0
        End If
        If cboNAV3_Center.SelectedIndex = cboNAV3_Right.SelectedIndex Then
            cboNAV3_Center.SelectedIndex = 0
        End If

        If cboNAV1_Left.SelectedIndex = cboNAV3_Right.SelectedIndex Then
            cboNAV1_Left.SelectedIndex = 0
        End If
        If cboNAV1_Center.SelectedIndex = cboNAV3_Right.SelectedIndex Then
            cboNAV1_Center.SelectedIndex = 0
        End If
        If cboNAV1_Right.SelectedIndex = cboNAV3_Right.SelectedIndex Then
            cboNAV1_Right.SelectedIndex = 0
        End If

        If cboNAV2_Left.SelectedIndex = cboNAV3_Right.SelectedIndex Then
            cboNAV2_Left.SelectedIndex = 0
        End If
        If cboNAV2_Center.SelectedIndex = cboNAV3_Right.SelectedIndex Then
            cboNAV2_Center.SelectedIndex = 0
        End If
        If cboNAV2_Right.SelectedIndex = cboNAV3_Right.SelectedIndex Then
            cboNAV2_Right.SelectedIndex = 0
        End If

        If cboNAV4_Left.SelectedIndex = cboNAV3_Right.SelectedIndex Then
            cboNAV4_Left.SelectedIndex = 0
        End If
        If cboNAV4_Center.SelectedIndex = cboNAV3_Right.SelectedIndex Then
            cboNAV4_Center.SelectedIndex = 0
        End If
        If cboNAV4_Right.SelectedIndex = cboNAV3_Right.SelectedIndex Then
            cboNAV4_Right.SelectedIndex = 0
        End If
        blnCallsignSaved = False

        Check_Saved_Status()
    End Sub
#End Region

#Region "MFD Changes"
    ''' <summary>
    ''' Handles page four's left slot, which maps to NAV(3), the highest NAV index written in these
    ''' handlers. The scan covers NAV4's Center and Right and all three slots on pages 1 to 3.
    ''' </summary>
    Private Sub cboNAV4_Left_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboNAV4_Left.SelectedIndexChanged
        ' Storing the value first means the CampMFD entry and the combo agree even if a later
        ' reset in the scan raises further handlers.
        fclsMain.CampMFD.NAV(3).Left = MfdToInteger(cboNAV4_Left.SelectedItem)
        If cboNAV4_Center.SelectedIndex = cboNAV4_Left.SelectedIndex Then
            cboNAV4_Center.SelectedIndex = 0
        End If
        If cboNAV4_Right.SelectedIndex = cboNAV4_Left.SelectedIndex Then
            cboNAV4_Right.SelectedIndex = 0
        End If

        If cboNAV1_Left.SelectedIndex = cboNAV4_Left.SelectedIndex Then
            cboNAV1_Left.SelectedIndex = 0
        End If
        If cboNAV1_Center.SelectedIndex = cboNAV4_Left.SelectedIndex Then
            cboNAV1_Center.SelectedIndex = 0
        End If
        If cboNAV1_Right.SelectedIndex = cboNAV4_Left.SelectedIndex Then
            cboNAV1_Right.SelectedIndex = 0
        End If

        If cboNAV2_Left.SelectedIndex = cboNAV4_Left.SelectedIndex Then
            cboNAV2_Left.SelectedIndex = 0
        End If
        If cboNAV2_Center.SelectedIndex = cboNAV4_Left.SelectedIndex Then
            cboNAV2_Center.SelectedIndex = 0
        End If
        If cboNAV2_Right.SelectedIndex = cboNAV4_Left.SelectedIndex Then
            cboNAV2_Right.SelectedIndex = 0
        End If

        If cboNAV3_Left.SelectedIndex = cboNAV4_Left.SelectedIndex Then
            cboNAV3_Left.SelectedIndex = 0
        End If
        If cboNAV3_Center.SelectedIndex = cboNAV4_Left.SelectedIndex Then
            cboNAV3_Center.SelectedIndex = 0
        End If
        If cboNAV3_Right.SelectedIndex = cboNAV4_Left.SelectedIndex Then
            cboNAV3_Right.SelectedIndex = 0
        End If
        blnCallsignSaved = False

        Check_Saved_Status()
    End Sub
    ''' <summary>
    ''' Handles page four's center slot, NAV(3).Center. A match on any of the other eleven NAV
    ''' combos pushes that combo to index 0, and its own handler then overwrites the slot it
    ''' controls.
    ''' </summary>
    Private Sub cboNAV4_Center_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboNAV4_Center.SelectedIndexChanged
        fclsMain.CampMFD.NAV(3).Center = MfdToInteger(cboNAV4_Center.SelectedItem)
        If cboNAV4_Left.SelectedIndex = cboNAV4_Center.SelectedIndex Then
            cboNAV4_Left.SelectedIndex = 0
        End If
        If cboNAV4_Right.SelectedIndex = cboNAV4_Center.SelectedIndex Then
            cboNAV4_Right.SelectedIndex = 0
        End If

        If cboNAV1_Left.SelectedIndex = cboNAV4_Center.SelectedIndex Then
            cboNAV1_Left.SelectedIndex = 0
        End If
        If cboNAV1_Center.SelectedIndex = cboNAV4_Center.SelectedIndex Then
            cboNAV1_Center.SelectedIndex = 0
        End If
        If cboNAV1_Right.SelectedIndex = cboNAV4_Center.SelectedIndex Then
            cboNAV1_Right.SelectedIndex = 0
        End If

        If cboNAV2_Left.SelectedIndex = cboNAV4_Center.SelectedIndex Then
            cboNAV2_Left.SelectedIndex = 0
        End If
        If cboNAV2_Center.SelectedIndex = cboNAV4_Center.SelectedIndex Then
            cboNAV2_Center.SelectedIndex = 0
        End If
        If cboNAV2_Right.SelectedIndex = cboNAV4_Center.SelectedIndex Then
            cboNAV2_Right.SelectedIndex = 0
        End If

        If cboNAV3_Left.SelectedIndex = cboNAV4_Center.SelectedIndex Then
            cboNAV3_Left.SelectedIndex = 0
        End If
        If cboNAV3_Center.SelectedIndex = cboNAV4_Center.SelectedIndex Then
            cboNAV3_Center.SelectedIndex = 0
        End If
        If cboNAV3_Right.SelectedIndex = cboNAV4_Center.SelectedIndex Then
            cboNAV3_Right.SelectedIndex = 0
        End If
        blnCallsignSaved = False

        Check_Saved_Status()
    End Sub
    ''' <summary>
    ''' Handles page four's right slot, NAV(3).Right. It has the same structure as its two page-four
    ''' siblings, so changing the rule for one slot means editing each of these handlers the same
    ''' way.
    ''' </summary>
    Private Sub cboNAV4_Right_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboNAV4_Right.SelectedIndexChanged
        fclsMain.CampMFD.NAV(3).Right = MfdToInteger(cboNAV4_Right.SelectedItem)
        If cboNAV4_Left.SelectedIndex = cboNAV4_Right.SelectedIndex Then
            cboNAV4_Left.SelectedIndex = 0
        End If
        If cboNAV4_Center.SelectedIndex = cboNAV4_Right.SelectedIndex Then
            cboNAV4_Center.SelectedIndex = 0
        End If

        If cboNAV1_Left.SelectedIndex = cboNAV4_Right.SelectedIndex Then
            cboNAV1_Left.SelectedIndex = 0
        End If
        If cboNAV1_Center.SelectedIndex = cboNAV4_Right.SelectedIndex Then
            cboNAV1_Center.SelectedIndex = 0
        End If
        If cboNAV1_Right.SelectedIndex = cboNAV4_Right.SelectedIndex Then
            cboNAV1_Right.SelectedIndex = 0
        End If

        If cboNAV2_Left.SelectedIndex = cboNAV4_Right.SelectedIndex Then
            cboNAV2_Left.SelectedIndex = 0
        End If
        If cboNAV2_Center.SelectedIndex = cboNAV4_Right.SelectedIndex Then
            cboNAV2_Center.SelectedIndex = 0
        End If
        If cboNAV2_Right.SelectedIndex = cboNAV4_Right.SelectedIndex Then
            cboNAV2_Right.SelectedIndex = 0
        End If

        If cboNAV3_Left.SelectedIndex = cboNAV4_Right.SelectedIndex Then
            cboNAV3_Left.SelectedIndex = 0
        End If
        If cboNAV3_Center.SelectedIndex = cboNAV4_Right.SelectedIndex Then
            cboNAV3_Center.SelectedIndex = 0
        End If
        If cboNAV3_Right.SelectedIndex = cboNAV4_Right.SelectedIndex Then
            cboNAV3_Right.SelectedIndex = 0
        End If
        ' Set after all eleven comparisons, so cascaded handlers raised during the scan have
        ' already cleared the flag and called Check_Saved_Status before this outer call does.
        blnCallsignSaved = False

        Check_Saved_Status()
    End Sub
#End Region

#Region "MFD Changes"
    ''' <summary>
    ''' The MSL handlers mirror the NAV ones but form a separate group. MSL(0) is the first MSL
    ''' page, and the scan covers only the MSL1 to MSL4 combos, which are the eleven others besides
    ''' this one.
    ''' </summary>
    Private Sub cboMSL1_Left_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMSL1_Left.SelectedIndexChanged
        ' Only MSL combos are compared below, so a choice here does not clear a NAV combo that
        ' holds the same index.
        fclsMain.CampMFD.MSL(0).Left = MfdToInteger(cboMSL1_Left.SelectedItem)
        If cboMSL1_Center.SelectedIndex = cboMSL1_Left.SelectedIndex Then
            cboMSL1_Center.SelectedIndex = 0
        End If
        If cboMSL1_Right.SelectedIndex = cboMSL1_Left.SelectedIndex Then
            cboMSL1_Right.SelectedIndex = 0
        End If

        ' Worked example: MSL1_Left takes index 3 while MSL2_Center holds 3. MSL2_Center goes to
        ' 0, and cboMSL2_Center_SelectedIndexChanged stores item 0 in MSL(1).Center, then compares
        ' against 0, leaving combos already at 0 at index 0.
        If cboMSL2_Left.SelectedIndex = cboMSL1_Left.SelectedIndex Then
            cboMSL2_Left.SelectedIndex = 0
        End If
        If cboMSL2_Center.SelectedIndex = cboMSL1_Left.SelectedIndex Then
            cboMSL2_Center.SelectedIndex = 0
        End If
        If cboMSL2_Right.SelectedIndex = cboMSL1_Left.SelectedIndex Then
            cboMSL2_Right.SelectedIndex = 0
        End If

        If cboMSL3_Left.SelectedIndex = cboMSL1_Left.SelectedIndex Then
            cboMSL3_Left.SelectedIndex = 0
        End If
        If cboMSL3_Center.SelectedIndex = cboMSL1_Left.SelectedIndex Then
            cboMSL3_Center.SelectedIndex = 0
        End If
        If cboMSL3_Right.SelectedIndex = cboMSL1_Left.SelectedIndex Then
            cboMSL3_Right.SelectedIndex = 0
        End If

        ' MSL page 4 is tested like the others. A reset here raises whatever handler is attached
        ' to that combo's SelectedIndexChanged.
        If cboMSL4_Left.SelectedIndex = cboMSL1_Left.SelectedIndex Then
            cboMSL4_Left.SelectedIndex = 0
        End If
        If cboMSL4_Center.SelectedIndex = cboMSL1_Left.SelectedIndex Then
            cboMSL4_Center.SelectedIndex = 0
        End If
        If cboMSL4_Right.SelectedIndex = cboMSL1_Left.SelectedIndex Then
            cboMSL4_Right.SelectedIndex = 0
        End If
        blnCallsignSaved = False

        Check_Saved_Status()
    End Sub
    ''' <summary>
    ''' Handles the first MSL page's center slot, MSL(0).Center. Its siblings MSL1_Left and
    ''' MSL1_Right are tested first, so a duplicate on the same page is cleared before those on
    ''' other pages; the final state is the same in either order.
    ''' </summary>
    Private Sub cboMSL1_Center_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMSL1_Center.SelectedIndexChanged
        fclsMain.CampMFD.MSL(0).Center = MfdToInteger(cboMSL1_Center.SelectedItem)
        If cboMSL1_Left.SelectedIndex = cboMSL1_Center.SelectedIndex Then
            cboMSL1_Left.SelectedIndex = 0
        End If
        If cboMSL1_Right.SelectedIndex = cboMSL1_Center.SelectedIndex Then
            cboMSL1_Right.SelectedIndex = 0
        End If

        If cboMSL2_Left.SelectedIndex = cboMSL1_Center.SelectedIndex Then
            cboMSL2_Left.SelectedIndex = 0
        End If
        If cboMSL2_Center.SelectedIndex = cboMSL1_Center.SelectedIndex Then
            cboMSL2_Center.SelectedIndex = 0
        End If
        If cboMSL2_Right.SelectedIndex = cboMSL1_Center.SelectedIndex Then
            cboMSL2_Right.SelectedIndex = 0
        End If

        If cboMSL3_Left.SelectedIndex = cboMSL1_Center.SelectedIndex Then
            cboMSL3_Left.SelectedIndex = 0
        End If
        If cboMSL3_Center.SelectedIndex = cboMSL1_Center.SelectedIndex Then
            cboMSL3_Center.SelectedIndex = 0
        End If
        If cboMSL3_Right.SelectedIndex = cboMSL1_Center.SelectedIndex Then
            cboMSL3_Right.SelectedIndex = 0
        End If

        If cboMSL4_Left.SelectedIndex = cboMSL1_Center.SelectedIndex Then
            cboMSL4_Left.SelectedIndex = 0
        End If
        If cboMSL4_Center.SelectedIndex = cboMSL1_Center.SelectedIndex Then
            cboMSL4_Center.SelectedIndex = 0
        End If
        If cboMSL4_Right.SelectedIndex = cboMSL1_Center.SelectedIndex Then
            cboMSL4_Right.SelectedIndex = 0
        End If
        blnCallsignSaved = False

        Check_Saved_Status()
    End Sub
    ''' <summary>
    ''' Handles the first MSL page's right slot, MSL(0).Right. If this combo is moved to index 0 by
    ''' another handler, the scan below only matches combos already at 0, so the cascade stops after
    ''' one level.
    ''' </summary>
    Private Sub cboMSL1_Right_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMSL1_Right.SelectedIndexChanged
        fclsMain.CampMFD.MSL(0).Right = MfdToInteger(cboMSL1_Right.SelectedItem)
        If cboMSL1_Left.SelectedIndex = cboMSL1_Right.SelectedIndex Then
            cboMSL1_Left.SelectedIndex = 0
        End If
        If cboMSL1_Center.SelectedIndex = cboMSL1_Right.SelectedIndex Then
            cboMSL1_Center.SelectedIndex = 0
        End If

        If cboMSL2_Left.SelectedIndex = cboMSL1_Right.SelectedIndex Then
            cboMSL2_Left.SelectedIndex = 0
        End If
        If cboMSL2_Center.SelectedIndex = cboMSL1_Right.SelectedIndex Then
            cboMSL2_Center.SelectedIndex = 0
        End If
        If cboMSL2_Right.SelectedIndex = cboMSL1_Right.SelectedIndex Then
            cboMSL2_Right.SelectedIndex = 0
        End If

        If cboMSL3_Left.SelectedIndex = cboMSL1_Right.SelectedIndex Then
            cboMSL3_Left.SelectedIndex = 0
        End If
        If cboMSL3_Center.SelectedIndex = cboMSL1_Right.SelectedIndex Then
            cboMSL3_Center.SelectedIndex = 0
        End If
        If cboMSL3_Right.SelectedIndex = cboMSL1_Right.SelectedIndex Then
            cboMSL3_Right.SelectedIndex = 0
        End If

        If cboMSL4_Left.SelectedIndex = cboMSL1_Right.SelectedIndex Then
            cboMSL4_Left.SelectedIndex = 0
        End If
        If cboMSL4_Center.SelectedIndex = cboMSL1_Right.SelectedIndex Then
            cboMSL4_Center.SelectedIndex = 0
        End If
        If cboMSL4_Right.SelectedIndex = cboMSL1_Right.SelectedIndex Then
            cboMSL4_Right.SelectedIndex = 0
        End If
        ' Clearing the flag comes after the scan so it also covers any slots that the scan reset.
        blnCallsignSaved = False

        Check_Saved_Status()
    End Sub
#End Region

#Region "MFD Changes"
    ''' <summary>
    ''' Handles the second MSL page's left slot, MSL(1).Left. Page 2's Center and Right are checked
    ''' first, then pages 1, 3 and 4, giving eleven comparisons in total.
    ''' </summary>
    Private Sub cboMSL2_Left_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMSL2_Left.SelectedIndexChanged
        ' The page index is one less than the number in the combo's name, matching the offset used
        ' by the NAV handlers.
        fclsMain.CampMFD.MSL(1).Left = MfdToInteger(cboMSL2_Left.SelectedItem)
        If cboMSL2_Center.SelectedIndex = cboMSL2_Left.SelectedIndex Then
            cboMSL2_Center.SelectedIndex = 0
        End If
        If cboMSL2_Right.SelectedIndex = cboMSL2_Left.SelectedIndex Then
            cboMSL2_Right.SelectedIndex = 0
        End If

        If cboMSL1_Left.SelectedIndex = cboMSL2_Left.SelectedIndex Then
            cboMSL1_Left.SelectedIndex = 0
        End If
        If cboMSL1_Center.SelectedIndex = cboMSL2_Left.SelectedIndex Then
            cboMSL1_Center.SelectedIndex = 0
        End If
        If cboMSL1_Right.SelectedIndex = cboMSL2_Left.SelectedIndex Then
            cboMSL1_Right.SelectedIndex = 0
        End If

        If cboMSL3_Left.SelectedIndex = cboMSL2_Left.SelectedIndex Then
            cboMSL3_Left.SelectedIndex = 0
        End If
        If cboMSL3_Center.SelectedIndex = cboMSL2_Left.SelectedIndex Then
            cboMSL3_Center.SelectedIndex = 0
        End If
        If cboMSL3_Right.SelectedIndex = cboMSL2_Left.SelectedIndex Then
            cboMSL3_Right.SelectedIndex = 0
        End If

        If cboMSL4_Left.SelectedIndex = cboMSL2_Left.SelectedIndex Then
            cboMSL4_Left.SelectedIndex = 0
        End If
        If cboMSL4_Center.SelectedIndex = cboMSL2_Left.SelectedIndex Then
            cboMSL4_Center.SelectedIndex = 0
        End If
        If cboMSL4_Right.SelectedIndex = cboMSL2_Left.SelectedIndex Then
            cboMSL4_Right.SelectedIndex = 0
        End If
        blnCallsignSaved = False

        Check_Saved_Status()
    End Sub
    ''' <summary>
    ''' Handles the second MSL page's center slot, MSL(1).Center. It is also the handler raised when
    ''' MSL1 or MSL3 handlers reset this combo to 0, and in that case it records item 0's value in
    ''' MSL(1).Center.
    ''' </summary>
    Private Sub cboMSL2_Center_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMSL2_Center.SelectedIndexChanged
        fclsMain.CampMFD.MSL(1).Center = MfdToInteger(cboMSL2_Center.SelectedItem)
        If cboMSL2_Left.SelectedIndex = cboMSL2_Center.SelectedIndex Then
            cboMSL2_Left.SelectedIndex = 0
        End If
        If cboMSL2_Right.SelectedIndex = cboMSL2_Center.SelectedIndex Then
            cboMSL2_Right.SelectedIndex = 0
        End If

        If cboMSL1_Left.SelectedIndex = cboMSL2_Center.SelectedIndex Then
            cboMSL1_Left.SelectedIndex = 0
        End If
        If cboMSL1_Center.SelectedIndex = cboMSL2_Center.SelectedIndex Then
            cboMSL1_Center.SelectedIndex = 0
        End If
        If cboMSL1_Right.SelectedIndex = cboMSL2_Center.SelectedIndex Then
            cboMSL1_Right.SelectedIndex = 0
        End If

        If cboMSL3_Left.SelectedIndex = cboMSL2_Center.SelectedIndex Then
            cboMSL3_Left.SelectedIndex = 0
        End If
        If cboMSL3_Center.SelectedIndex = cboMSL2_Center.SelectedIndex Then
            cboMSL3_Center.SelectedIndex = 0
        End If
        If cboMSL3_Right.SelectedIndex = cboMSL2_Center.SelectedIndex Then
            cboMSL3_Right.SelectedIndex = 0
        End If

        If cboMSL4_Left.SelectedIndex = cboMSL2_Center.SelectedIndex Then
            cboMSL4_Left.SelectedIndex = 0
        End If
        If cboMSL4_Center.SelectedIndex = cboMSL2_Center.SelectedIndex Then
            cboMSL4_Center.SelectedIndex = 0
        End If
        If cboMSL4_Right.SelectedIndex = cboMSL2_Center.SelectedIndex Then
            cboMSL4_Right.SelectedIndex = 0
        End If
        blnCallsignSaved = False

        Check_Saved_Status()
    End Sub
    ''' <summary>
    ''' Handles the second MSL page's right slot, MSL(1).Right. With eleven separate If blocks, a
    ''' duplicate present on several combos is cleared on each of them in turn, not only on the
    ''' first match.
    ''' </summary>
    Private Sub cboMSL2_Right_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMSL2_Right.SelectedIndexChanged
        fclsMain.CampMFD.MSL(1).Right = MfdToInteger(cboMSL2_Right.SelectedItem)
        If cboMSL2_Left.SelectedIndex = cboMSL2_Right.SelectedIndex Then
            cboMSL2_Left.SelectedIndex = 0
        End If
        If cboMSL2_Center.SelectedIndex = cboMSL2_Right.SelectedIndex Then
            cboMSL2_Center.SelectedIndex = 0
        End If

        If cboMSL1_Left.SelectedIndex = cboMSL2_Right.SelectedIndex Then
            cboMSL1_Left.SelectedIndex = 0
        End If
        If cboMSL1_Center.SelectedIndex = cboMSL2_Right.SelectedIndex Then
            cboMSL1_Center.SelectedIndex = 0
        End If
        If cboMSL1_Right.SelectedIndex = cboMSL2_Right.SelectedIndex Then
            cboMSL1_Right.SelectedIndex = 0
        End If

        If cboMSL3_Left.SelectedIndex = cboMSL2_Right.SelectedIndex Then
            cboMSL3_Left.SelectedIndex = 0
        End If
        If cboMSL3_Center.SelectedIndex = cboMSL2_Right.SelectedIndex Then
            cboMSL3_Center.SelectedIndex = 0
        End If
        If cboMSL3_Right.SelectedIndex = cboMSL2_Right.SelectedIndex Then
            cboMSL3_Right.SelectedIndex = 0
        End If

        If cboMSL4_Left.SelectedIndex = cboMSL2_Right.SelectedIndex Then
            cboMSL4_Left.SelectedIndex = 0
        End If
        If cboMSL4_Center.SelectedIndex = cboMSL2_Right.SelectedIndex Then
            cboMSL4_Center.SelectedIndex = 0
        End If
        If cboMSL4_Right.SelectedIndex = cboMSL2_Right.SelectedIndex Then
            cboMSL4_Right.SelectedIndex = 0
        End If

        ' Every changed slot marks the settings unsaved, whether the change came from the user or
        ' from a reset in another handler.
        blnCallsignSaved = False

        Check_Saved_Status()
    End Sub
#End Region

#Region "MFD Changes"
    ''' <summary>
    ''' Handles the third MSL page's left slot, MSL(2).Left. The scan covers page 3's Center and
    ''' Right and all slots on pages 1, 2 and 4.
    ''' </summary>
    Private Sub cboMSL3_Left_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMSL3_Left.SelectedIndexChanged
        ' Like every handler here, this writes the converted item before comparing indices, so
        ' CampMFD.MSL(2).Left already holds the new value when any reset handler runs.
        fclsMain.CampMFD.MSL(2).Left = MfdToInteger(cboMSL3_Left.SelectedItem)
        If cboMSL3_Center.SelectedIndex = cboMSL3_Left.SelectedIndex Then
            cboMSL3_Center.SelectedIndex = 0
        End If
        If cboMSL3_Right.SelectedIndex = cboMSL3_Left.SelectedIndex Then
            cboMSL3_Right.SelectedIndex = 0
        End If

        If cboMSL1_Left.SelectedIndex = cboMSL3_Left.SelectedIndex Then
            cboMSL1_Left.SelectedIndex = 0
        End If
        If cboMSL1_Center.SelectedIndex = cboMSL3_Left.SelectedIndex Then
            cboMSL1_Center.SelectedIndex = 0
        End If
        If cboMSL1_Right.SelectedIndex = cboMSL3_Left.SelectedIndex Then
            cboMSL1_Right.SelectedIndex = 0
        End If

        If cboMSL2_Left.SelectedIndex = cboMSL3_Left.SelectedIndex Then
            cboMSL2_Left.SelectedIndex = 0
        End If
        If cboMSL2_Center.SelectedIndex = cboMSL3_Left.SelectedIndex Then
            cboMSL2_Center.SelectedIndex = 0
        End If
        If cboMSL2_Right.SelectedIndex = cboMSL3_Left.SelectedIndex Then
            cboMSL2_Right.SelectedIndex = 0
        End If

        If cboMSL4_Left.SelectedIndex = cboMSL3_Left.SelectedIndex Then
            cboMSL4_Left.SelectedIndex = 0
        End If
        If cboMSL4_Center.SelectedIndex = cboMSL3_Left.SelectedIndex Then
            cboMSL4_Center.SelectedIndex = 0
        End If
        If cboMSL4_Right.SelectedIndex = cboMSL3_Left.SelectedIndex Then
            cboMSL4_Right.SelectedIndex = 0
        End If
        ' After the scan, no other MSL combo shares cboMSL3_Left's index unless that index is 0,
        ' the shared reset value.
        blnCallsignSaved = False

        ' Called last, after the flag is cleared, so it runs once for this change in addition to
        ' any calls made by handlers raised during the scan.
        Check_Saved_Status()
    End Sub

#End Region

End Class
