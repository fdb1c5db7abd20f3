' Keeps the air-to-air and navigation MFD page choices in fclsMain.CampMFD in step with a grid of
' combo boxes, one combo for each left, center and right slot on each page. Each handler stores
' the picked entry, run through MfdToInteger, into the matching A_A or NAV element. It then moves
' to index 0 every other combo in the same group (all AA pages, or all NAV pages) that shows the
' same index. Those moves raise the moved combo's own handler, which writes its new value into
' CampMFD as well, so the model and the controls stay aligned. Every handler ends by clearing
' blnCallsignSaved and calling Check_Saved_Status.
Partial Public Class cntDTC
    Inherits System.Windows.Forms.UserControl

#Region "Special functions"

    ''' <summary>
    ''' Handles the left slot of the second AA page, which maps to A_A(1) because A_A is indexed
    ''' from zero (control number 2 minus 1). WinForms raises this event for SelectedIndex changes
    ''' made in code as well as for user picks, so any routine that fills these combos also writes
    ''' CampMFD and clears blnCallsignSaved.
    ''' </summary>
    Private Sub cboAA2_Left_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAA2_Left.SelectedIndexChanged
        ' The model is written before the sweep below. Each combo that the sweep moves then runs
        ' its own handler and writes its own slot, so after the whole cascade every touched
        ' element of A_A holds whatever its combo shows.
        fclsMain.CampMFD.A_A(1).Left = MfdToInteger(cboAA2_Left.SelectedItem)

        ' The checks compare list positions, not items, so they find a real duplicate only when
        ' every AA combo lists its entries in the same order. Example: this combo moves to index 3
        ' while cboAA2_Center is already at 3. Center drops to 0, its handler writes that into
        ' A_A(1).Center, and its own sweep then looks only for index 0.
        If cboAA2_Center.SelectedIndex = cboAA2_Left.SelectedIndex Then cboAA2_Center.SelectedIndex = 0
        ' If this combo has no selection, SelectedIndex is -1, and any other AA combo that also
        ' has no selection is pushed to index 0 by these same comparisons.
        If cboAA2_Right.SelectedIndex = cboAA2_Left.SelectedIndex Then cboAA2_Right.SelectedIndex = 0

        ' The sweep covers all four AA pages, not just this one, so afterwards a nonzero index
        ' here appears in none of the other eleven AA combos. Index 0 is the only value that can
        ' repeat: setting a combo that is already at 0 back to 0 changes nothing and raises no
        ' event.
        If cboAA1_Left.SelectedIndex = cboAA2_Left.SelectedIndex Then cboAA1_Left.SelectedIndex = 0
        If cboAA1_Center.SelectedIndex = cboAA2_Left.SelectedIndex Then cboAA1_Center.SelectedIndex = 0
        If cboAA1_Right.SelectedIndex = cboAA2_Left.SelectedIndex Then cboAA1_Right.SelectedIndex = 0

        If cboAA3_Left.SelectedIndex = cboAA2_Left.SelectedIndex Then cboAA3_Left.SelectedIndex = 0
        If cboAA3_Center.SelectedIndex = cboAA2_Left.SelectedIndex Then cboAA3_Center.SelectedIndex = 0
        If cboAA3_Right.SelectedIndex = cboAA2_Left.SelectedIndex Then cboAA3_Right.SelectedIndex = 0

        If cboAA4_Left.SelectedIndex = cboAA2_Left.SelectedIndex Then cboAA4_Left.SelectedIndex = 0
        If cboAA4_Center.SelectedIndex = cboAA2_Left.SelectedIndex Then cboAA4_Center.SelectedIndex = 0
        If cboAA4_Right.SelectedIndex = cboAA2_Left.SelectedIndex Then cboAA4_Right.SelectedIndex = 0

        ' The flag is cleared before Check_Saved_Status runs, so anything reading blnCallsignSaved
        ' inside that call sees this edit as unsaved. Nested handlers raised by the sweep have
        ' already done the same, so the status is refreshed once for each combo that changed.
        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub

    ''' <summary>
    ''' Center slot of A_A(1). Only the field written and the combo used as the reference index
    ''' differ from the left-slot handler above.
    ''' </summary>
    Private Sub cboAA2_Center_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAA2_Center.SelectedIndexChanged
        fclsMain.CampMFD.A_A(1).Center = MfdToInteger(cboAA2_Center.SelectedItem)

        ' cboAA2_Center.SelectedIndex is read again on each check, but it cannot shift during the
        ' sweep. A nested handler for a combo just moved to 0 only moves combos already at 0,
        ' which leaves this combo's index unchanged.
        If cboAA2_Left.SelectedIndex = cboAA2_Center.SelectedIndex Then cboAA2_Left.SelectedIndex = 0
        If cboAA2_Right.SelectedIndex = cboAA2_Center.SelectedIndex Then cboAA2_Right.SelectedIndex = 0

        If cboAA1_Left.SelectedIndex = cboAA2_Center.SelectedIndex Then cboAA1_Left.SelectedIndex = 0
        If cboAA1_Center.SelectedIndex = cboAA2_Center.SelectedIndex Then cboAA1_Center.SelectedIndex = 0
        If cboAA1_Right.SelectedIndex = cboAA2_Center.SelectedIndex Then cboAA1_Right.SelectedIndex = 0

        If cboAA3_Left.SelectedIndex = cboAA2_Center.SelectedIndex Then cboAA3_Left.SelectedIndex = 0
        If cboAA3_Center.SelectedIndex = cboAA2_Center.SelectedIndex Then cboAA3_Center.SelectedIndex = 0
        If cboAA3_Right.SelectedIndex = cboAA2_Center.SelectedIndex Then cboAA3_Right.SelectedIndex = 0

        If cboAA4_Left.SelectedIndex = cboAA2_Center.SelectedIndex Then cboAA4_Left.SelectedIndex = 0
        If cboAA4_Center.SelectedIndex = cboAA2_Center.SelectedIndex Then cboAA4_Center.SelectedIndex = 0
        If cboAA4_Right.SelectedIndex = cboAA2_Center.SelectedIndex Then cboAA4_Right.SelectedIndex = 0

        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub

    ''' <summary>
    ''' Right slot of A_A(1). When the sweep is done, the index shown here is unique among all
    ''' twelve AA combos unless it is 0.
    ''' </summary>
    Private Sub cboAA2_Right_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAA2_Right.SelectedIndexChanged
        fclsMain.CampMFD.A_A(1).Right = MfdToInteger(cboAA2_Right.SelectedItem)

        ' Clashes inside the same page are checked first, but the order has no effect on the
        ' result, because every clash is settled the same way: the other combo goes to index 0.
        If cboAA2_Left.SelectedIndex = cboAA2_Right.SelectedIndex Then cboAA2_Left.SelectedIndex = 0
        If cboAA2_Center.SelectedIndex = cboAA2_Right.SelectedIndex Then cboAA2_Center.SelectedIndex = 0

        If cboAA1_Left.SelectedIndex = cboAA2_Right.SelectedIndex Then cboAA1_Left.SelectedIndex = 0
        If cboAA1_Center.SelectedIndex = cboAA2_Right.SelectedIndex Then cboAA1_Center.SelectedIndex = 0
        If cboAA1_Right.SelectedIndex = cboAA2_Right.SelectedIndex Then cboAA1_Right.SelectedIndex = 0

        If cboAA3_Left.SelectedIndex = cboAA2_Right.SelectedIndex Then cboAA3_Left.SelectedIndex = 0
        If cboAA3_Center.SelectedIndex = cboAA2_Right.SelectedIndex Then cboAA3_Center.SelectedIndex = 0
        If cboAA3_Right.SelectedIndex = cboAA2_Right.SelectedIndex Then cboAA3_Right.SelectedIndex = 0

        If cboAA4_Left.SelectedIndex = cboAA2_Right.SelectedIndex Then cboAA4_Left.SelectedIndex = 0
        If cboAA4_Center.SelectedIndex = cboAA2_Right.SelectedIndex Then cboAA4_Center.SelectedIndex = 0
        If cboAA4_Right.SelectedIndex = cboAA2_Right.SelectedIndex Then cboAA4_Right.SelectedIndex = 0
        ' These two calls come after every reset, so they run last, once all nested handler calls
        ' have returned.
        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub

    ''' <summary>
    ''' Third AA page, written to A_A(2). A combo at index 0 passes through the comparisons below
    ''' untouched unless this combo is also at 0.
    ''' </summary>
    Private Sub cboAA3_Left_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAA3_Left.SelectedIndexChanged
        fclsMain.CampMFD.A_A(2).Left = MfdToInteger(cboAA3_Left.SelectedItem)

        If cboAA3_Center.SelectedIndex = cboAA3_Left.SelectedIndex Then cboAA3_Center.SelectedIndex = 0
        If cboAA3_Right.SelectedIndex = cboAA3_Left.SelectedIndex Then cboAA3_Right.SelectedIndex = 0

        ' Example: choosing index 5 here while cboAA1_Right shows 5 drops AA1 Right to 0, and its
        ' handler writes the MfdToInteger value of its first item into that slot of the first AA
        ' page.
        If cboAA1_Left.SelectedIndex = cboAA3_Left.SelectedIndex Then cboAA1_Left.SelectedIndex = 0
        If cboAA1_Center.SelectedIndex = cboAA3_Left.SelectedIndex Then cboAA1_Center.SelectedIndex = 0
        If cboAA1_Right.SelectedIndex = cboAA3_Left.SelectedIndex Then cboAA1_Right.SelectedIndex = 0

        If cboAA2_Left.SelectedIndex = cboAA3_Left.SelectedIndex Then cboAA2_Left.SelectedIndex = 0
        If cboAA2_Center.SelectedIndex = cboAA3_Left.SelectedIndex Then cboAA2_Center.SelectedIndex = 0
        If cboAA2_Right.SelectedIndex = cboAA3_Left.SelectedIndex Then cboAA2_Right.SelectedIndex = 0

        If cboAA4_Left.SelectedIndex = cboAA3_Left.SelectedIndex Then cboAA4_Left.SelectedIndex = 0
        If cboAA4_Center.SelectedIndex = cboAA3_Left.SelectedIndex Then cboAA4_Center.SelectedIndex = 0
        If cboAA4_Right.SelectedIndex = cboAA3_Left.SelectedIndex Then cboAA4_Right.SelectedIndex = 0

        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub

    ''' <summary>
    ''' Center slot of A_A(2). It follows the same store-then-sweep order as the other handlers, so
    ''' CampMFD gets the new value even if the sweep finds nothing to change.
    ''' </summary>
    Private Sub cboAA3_Center_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAA3_Center.SelectedIndexChanged
        fclsMain.CampMFD.A_A(2).Center = MfdToInteger(cboAA3_Center.SelectedItem)

        If cboAA3_Left.SelectedIndex = cboAA3_Center.SelectedIndex Then cboAA3_Left.SelectedIndex = 0
        If cboAA3_Right.SelectedIndex = cboAA3_Center.SelectedIndex Then cboAA3_Right.SelectedIndex = 0

        If cboAA1_Left.SelectedIndex = cboAA3_Center.SelectedIndex Then cboAA1_Left.SelectedIndex = 0
        If cboAA1_Center.SelectedIndex = cboAA3_Center.SelectedIndex Then cboAA1_Center.SelectedIndex = 0
        If cboAA1_Right.SelectedIndex = cboAA3_Center.SelectedIndex Then cboAA1_Right.SelectedIndex = 0

        If cboAA2_Left.SelectedIndex = cboAA3_Center.SelectedIndex Then cboAA2_Left.SelectedIndex = 0
        If cboAA2_Center.SelectedIndex = cboAA3_Center.SelectedIndex Then cboAA2_Center.SelectedIndex = 0
        If cboAA2_Right.SelectedIndex = cboAA3_Center.SelectedIndex Then cboAA2_Right.SelectedIndex = 0

        If cboAA4_Left.SelectedIndex = cboAA3_Center.SelectedIndex Then cboAA4_Left.SelectedIndex = 0
        If cboAA4_Center.SelectedIndex = cboAA3_Center.SelectedIndex Then cboAA4_Center.SelectedIndex = 0
        If cboAA4_Right.SelectedIndex = cboAA3_Center.SelectedIndex Then cboAA4_Right.SelectedIndex = 0
        ' Reached whether or not any other combo was moved, so merely reselecting a different
        ' entry still marks the data unsaved.
        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub

    ''' <summary>
    ''' Right slot of A_A(2). Picking an index that an AA combo on another page already holds moves
    ''' the choice to this slot and blanks it there, rather than refusing the pick.
    ''' </summary>
    Private Sub cboAA3_Right_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAA3_Right.SelectedIndexChanged
        fclsMain.CampMFD.A_A(2).Right = MfdToInteger(cboAA3_Right.SelectedItem)

        If cboAA3_Left.SelectedIndex = cboAA3_Right.SelectedIndex Then cboAA3_Left.SelectedIndex = 0
        If cboAA3_Center.SelectedIndex = cboAA3_Right.SelectedIndex Then cboAA3_Center.SelectedIndex = 0

        If cboAA1_Left.SelectedIndex = cboAA3_Right.SelectedIndex Then cboAA1_Left.SelectedIndex = 0
        If cboAA1_Center.SelectedIndex = cboAA3_Right.SelectedIndex Then cboAA1_Center.SelectedIndex = 0
        If cboAA1_Right.SelectedIndex = cboAA3_Right.SelectedIndex Then cboAA1_Right.SelectedIndex = 0

        If cboAA2_Left.SelectedIndex = cboAA3_Right.SelectedIndex Then cboAA2_Left.SelectedIndex = 0
        If cboAA2_Center.SelectedIndex = cboAA3_Right.SelectedIndex Then cboAA2_Center.SelectedIndex = 0
        If cboAA2_Right.SelectedIndex = cboAA3_Right.SelectedIndex Then cboAA2_Right.SelectedIndex = 0

        If cboAA4_Left.SelectedIndex = cboAA3_Right.SelectedIndex Then cboAA4_Left.SelectedIndex = 0
        If cboAA4_Center.SelectedIndex = cboAA3_Right.SelectedIndex Then cboAA4_Center.SelectedIndex = 0
        If cboAA4_Right.SelectedIndex = cboAA3_Right.SelectedIndex Then cboAA4_Right.SelectedIndex = 0
        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub

    ''' <summary>
    ''' Fourth AA page, written to A_A(3), the highest A_A element set in these handlers.
    ''' </summary>
    Private Sub cboAA4_Left_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAA4_Left.SelectedIndexChanged
        fclsMain.CampMFD.A_A(3).Left = MfdToInteger(cboAA4_Left.SelectedItem)

        If cboAA4_Center.SelectedIndex = cboAA4_Left.SelectedIndex Then cboAA4_Center.SelectedIndex = 0
        If cboAA4_Right.SelectedIndex = cboAA4_Left.SelectedIndex Then cboAA4_Right.SelectedIndex = 0

        ' Each of these writes triggers that combo's handler only if its index actually changes. A
        ' combo that differs from this one is left alone and raises nothing.
        If cboAA1_Left.SelectedIndex = cboAA4_Left.SelectedIndex Then cboAA1_Left.SelectedIndex = 0
        If cboAA1_Center.SelectedIndex = cboAA4_Left.SelectedIndex Then cboAA1_Center.SelectedIndex = 0
        If cboAA1_Right.SelectedIndex = cboAA4_Left.SelectedIndex Then cboAA1_Right.SelectedIndex = 0

        If cboAA2_Left.SelectedIndex = cboAA4_Left.SelectedIndex Then cboAA2_Left.SelectedIndex = 0
        If cboAA2_Center.SelectedIndex = cboAA4_Left.SelectedIndex Then cboAA2_Center.SelectedIndex = 0
        If cboAA2_Right.SelectedIndex = cboAA4_Left.SelectedIndex Then cboAA2_Right.SelectedIndex = 0

        If cboAA3_Left.SelectedIndex = cboAA4_Left.SelectedIndex Then cboAA3_Left.SelectedIndex = 0
        If cboAA3_Center.SelectedIndex = cboAA4_Left.SelectedIndex Then cboAA3_Center.SelectedIndex = 0
        If cboAA3_Right.SelectedIndex = cboAA4_Left.SelectedIndex Then cboAA3_Right.SelectedIndex = 0

        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub

    ''' <summary>
    ''' Center slot of A_A(3). It writes its own element first, so an AA combo moved to 0 here later
    ''' stores the value for index 0 in its own slot.
    ''' </summary>
    Private Sub cboAA4_Center_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAA4_Center.SelectedIndexChanged
        fclsMain.CampMFD.A_A(3).Center = MfdToInteger(cboAA4_Center.SelectedItem)

        If cboAA4_Left.SelectedIndex = cboAA4_Center.SelectedIndex Then cboAA4_Left.SelectedIndex = 0
        If cboAA4_Right.SelectedIndex = cboAA4_Center.SelectedIndex Then cboAA4_Right.SelectedIndex = 0

        If cboAA1_Left.SelectedIndex = cboAA4_Center.SelectedIndex Then cboAA1_Left.SelectedIndex = 0
        If cboAA1_Center.SelectedIndex = cboAA4_Center.SelectedIndex Then cboAA1_Center.SelectedIndex = 0
        If cboAA1_Right.SelectedIndex = cboAA4_Center.SelectedIndex Then cboAA1_Right.SelectedIndex = 0

        If cboAA2_Left.SelectedIndex = cboAA4_Center.SelectedIndex Then cboAA2_Left.SelectedIndex = 0
        If cboAA2_Center.SelectedIndex = cboAA4_Center.SelectedIndex Then cboAA2_Center.SelectedIndex = 0
        If cboAA2_Right.SelectedIndex = cboAA4_Center.SelectedIndex Then cboAA2_Right.SelectedIndex = 0

        If cboAA3_Left.SelectedIndex = cboAA4_Center.SelectedIndex Then cboAA3_Left.SelectedIndex = 0
        If cboAA3_Center.SelectedIndex = cboAA4_Center.SelectedIndex Then cboAA3_Center.SelectedIndex = 0
        If cboAA3_Right.SelectedIndex = cboAA4_Center.SelectedIndex Then cboAA3_Right.SelectedIndex = 0
        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub

    ''' <summary>
    ''' Right slot of A_A(3). The sweep below runs through the same twelve AA combos in page order
    ''' 4, 1, 2, 3.
    ''' </summary>
    Private Sub cboAA4_Right_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAA4_Right.SelectedIndexChanged
        fclsMain.CampMFD.A_A(3).Right = MfdToInteger(cboAA4_Right.SelectedItem)

        If cboAA4_Left.SelectedIndex = cboAA4_Right.SelectedIndex Then cboAA4_Left.SelectedIndex = 0
        If cboAA4_Center.SelectedIndex = cboAA4_Right.SelectedIndex Then cboAA4_Center.SelectedIndex = 0

        If cboAA1_Left.SelectedIndex = cboAA4_Right.SelectedIndex Then cboAA1_Left.SelectedIndex = 0
        If cboAA1_Center.SelectedIndex = cboAA4_Right.SelectedIndex Then cboAA1_Center.SelectedIndex = 0
        If cboAA1_Right.SelectedIndex = cboAA4_Right.SelectedIndex Then cboAA1_Right.SelectedIndex = 0

        If cboAA2_Left.SelectedIndex = cboAA4_Right.SelectedIndex Then cboAA2_Left.SelectedIndex = 0
        If cboAA2_Center.SelectedIndex = cboAA4_Right.SelectedIndex Then cboAA2_Center.SelectedIndex = 0
        If cboAA2_Right.SelectedIndex = cboAA4_Right.SelectedIndex Then cboAA2_Right.SelectedIndex = 0

        If cboAA3_Left.SelectedIndex = cboAA4_Right.SelectedIndex Then cboAA3_Left.SelectedIndex = 0
        If cboAA3_Center.SelectedIndex = cboAA4_Right.SelectedIndex Then cboAA3_Center.SelectedIndex = 0
        If cboAA3_Right.SelectedIndex = cboAA4_Right.SelectedIndex Then cboAA3_Right.SelectedIndex = 0
        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub

    ''' <summary>
    ''' First NAV page, written to NAV(0). The NAV group is swept apart from AA: a NAV combo is
    ''' compared only with the twelve NAV combos, so one index may be used on an AA page and on a
    ''' NAV page at the same time.
    ''' </summary>
    Private Sub cboNAV1_Left_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboNAV1_Left.SelectedIndexChanged
        fclsMain.CampMFD.NAV(0).Left = MfdToInteger(cboNAV1_Left.SelectedItem)

        If cboNAV1_Center.SelectedIndex = cboNAV1_Left.SelectedIndex Then cboNAV1_Center.SelectedIndex = 0
        If cboNAV1_Right.SelectedIndex = cboNAV1_Left.SelectedIndex Then cboNAV1_Right.SelectedIndex = 0

        ' Moving a combo on another NAV page to 0 runs that page's handler, which writes into its
        ' NAV element, so NAV(1) and the other pages change as a side effect of this pick.
        If cboNAV2_Left.SelectedIndex = cboNAV1_Left.SelectedIndex Then cboNAV2_Left.SelectedIndex = 0
        If cboNAV2_Center.SelectedIndex = cboNAV1_Left.SelectedIndex Then cboNAV2_Center.SelectedIndex = 0
        If cboNAV2_Right.SelectedIndex = cboNAV1_Left.SelectedIndex Then cboNAV2_Right.SelectedIndex = 0

        If cboNAV3_Left.SelectedIndex = cboNAV1_Left.SelectedIndex Then cboNAV3_Left.SelectedIndex = 0
        If cboNAV3_Center.SelectedIndex = cboNAV1_Left.SelectedIndex Then cboNAV3_Center.SelectedIndex = 0
        If cboNAV3_Right.SelectedIndex = cboNAV1_Left.SelectedIndex Then cboNAV3_Right.SelectedIndex = 0

        If cboNAV4_Left.SelectedIndex = cboNAV1_Left.SelectedIndex Then cboNAV4_Left.SelectedIndex = 0
        If cboNAV4_Center.SelectedIndex = cboNAV1_Left.SelectedIndex Then cboNAV4_Center.SelectedIndex = 0
        If cboNAV4_Right.SelectedIndex = cboNAV1_Left.SelectedIndex Then cboNAV4_Right.SelectedIndex = 0
        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub

    ''' <summary>
    ''' Center slot of NAV(0). Like every handler here, it does not check whether the new index is
    ''' in range or whether SelectedItem is set before passing it to MfdToInteger.
    ''' </summary>
    Private Sub cboNAV1_Center_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboNAV1_Center.SelectedIndexChanged
        fclsMain.CampMFD.NAV(0).Center = MfdToInteger(cboNAV1_Center.SelectedItem)

        If cboNAV1_Left.SelectedIndex = cboNAV1_Center.SelectedIndex Then cboNAV1_Left.SelectedIndex = 0
        If cboNAV1_Right.SelectedIndex = cboNAV1_Center.SelectedIndex Then cboNAV1_Right.SelectedIndex = 0

        If cboNAV2_Left.SelectedIndex = cboNAV1_Center.SelectedIndex Then cboNAV2_Left.SelectedIndex = 0
        If cboNAV2_Center.SelectedIndex = cboNAV1_Center.SelectedIndex Then cboNAV2_Center.SelectedIndex = 0
        If cboNAV2_Right.SelectedIndex = cboNAV1_Center.SelectedIndex Then cboNAV2_Right.SelectedIndex = 0

        If cboNAV3_Left.SelectedIndex = cboNAV1_Center.SelectedIndex Then cboNAV3_Left.SelectedIndex = 0
        If cboNAV3_Center.SelectedIndex = cboNAV1_Center.SelectedIndex Then cboNAV3_Center.SelectedIndex = 0
        If cboNAV3_Right.SelectedIndex = cboNAV1_Center.SelectedIndex Then cboNAV3_Right.SelectedIndex = 0


        ' These NAV4 checks compare with the center index just chosen. Example: picking index 2
        ' here while cboNAV4_Left shows 2 leaves NAV4 Left at 0 and its slot rewritten to match.
        If cboNAV4_Left.SelectedIndex = cboNAV1_Center.SelectedIndex Then cboNAV4_Left.SelectedIndex = 0
        If cboNAV4_Center.SelectedIndex = cboNAV1_Center.SelectedIndex Then cboNAV4_Center.SelectedIndex = 0
        If cboNAV4_Right.SelectedIndex = cboNAV1_Center.SelectedIndex Then cboNAV4_Right.SelectedIndex = 0
        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub

    ''' <summary>
    ''' Right slot of NAV(0). It ends the same way as the left and center handlers, so the NAV pages
    ''' follow the same uniqueness rule: nonzero indices never repeat across the group once the
    ''' cascade settles.
    ''' </summary>
    Private Sub cboNAV1_Right_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboNAV1_Right.SelectedIndexChanged
        fclsMain.CampMFD.NAV(0).Right = MfdToInteger(cboNAV1_Right.SelectedItem)

        If cboNAV1_Left.SelectedIndex = cboNAV1_Right.SelectedIndex Then cboNAV1_Left.SelectedIndex = 0
        If cboNAV1_Center.SelectedIndex = cboNAV1_Right.SelectedIndex Then cboNAV1_Center.SelectedIndex = 0

        If cboNAV2_Left.SelectedIndex = cboNAV1_Right.SelectedIndex Then cboNAV2_Left.SelectedIndex = 0
        If cboNAV2_Center.SelectedIndex = cboNAV1_Right.SelectedIndex Then cboNAV2_Center.SelectedIndex = 0
        If cboNAV2_Right.SelectedIndex = cboNAV1_Right.SelectedIndex Then cboNAV2_Right.SelectedIndex = 0

        If cboNAV3_Left.SelectedIndex = cboNAV1_Right.SelectedIndex Then cboNAV3_Left.SelectedIndex = 0
        If cboNAV3_Center.SelectedIndex = cboNAV1_Right.SelectedIndex Then cboNAV3_Center.SelectedIndex = 0
        If cboNAV3_Right.SelectedIndex = cboNAV1_Right.SelectedIndex Then cboNAV3_Right.SelectedIndex = 0


        If cboNAV4_Left.SelectedIndex = cboNAV1_Right.SelectedIndex Then cboNAV4_Left.SelectedIndex = 0
        If cboNAV4_Center.SelectedIndex = cboNAV1_Right.SelectedIndex Then cboNAV4_Center.SelectedIndex = 0
        If cboNAV4_Right.SelectedIndex = cboNAV1_Right.SelectedIndex Then cboNAV4_Right.SelectedIndex = 0
        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub

    ''' <summary>
    ''' Second NAV page, written to NAV(1) (control number 2 minus 1). It sweeps NAV pages 1, 3 and
    ''' 4 after its own page.
    ''' </summary>
    Private Sub cboNAV2_Left_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboNAV2_Left.SelectedIndexChanged
        fclsMain.CampMFD.NAV(1).Left = MfdToInteger(cboNAV2_Left.SelectedItem)

        If cboNAV2_Center.SelectedIndex = cboNAV2_Left.SelectedIndex Then cboNAV2_Center.SelectedIndex = 0
        If cboNAV2_Right.SelectedIndex = cboNAV2_Left.SelectedIndex Then cboNAV2_Right.SelectedIndex = 0

        If cboNAV1_Left.SelectedIndex = cboNAV2_Left.SelectedIndex Then cboNAV1_Left.SelectedIndex = 0
        If cboNAV1_Center.SelectedIndex = cboNAV2_Left.SelectedIndex Then cboNAV1_Center.SelectedIndex = 0
        If cboNAV1_Right.SelectedIndex = cboNAV2_Left.SelectedIndex Then cboNAV1_Right.SelectedIndex = 0

        If cboNAV3_Left.SelectedIndex = cboNAV2_Left.SelectedIndex Then cboNAV3_Left.SelectedIndex = 0
        If cboNAV3_Center.SelectedIndex = cboNAV2_Left.SelectedIndex Then cboNAV3_Center.SelectedIndex = 0
        If cboNAV3_Right.SelectedIndex = cboNAV2_Left.SelectedIndex Then cboNAV3_Right.SelectedIndex = 0

        If cboNAV4_Left.SelectedIndex = cboNAV2_Left.SelectedIndex Then cboNAV4_Left.SelectedIndex = 0
        If cboNAV4_Center.SelectedIndex = cboNAV2_Left.SelectedIndex Then cboNAV4_Center.SelectedIndex = 0
        If cboNAV4_Right.SelectedIndex = cboNAV2_Left.SelectedIndex Then cboNAV4_Right.SelectedIndex = 0
        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub

    ''' <summary>
    ''' Center slot of NAV(1). A clash found here is cleared before the saved status is refreshed,
    ''' so Check_Saved_Status runs on the settled state.
    ''' </summary>
    Private Sub cboNAV2_Center_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboNAV2_Center.SelectedIndexChanged
        fclsMain.CampMFD.NAV(1).Center = MfdToInteger(cboNAV2_Center.SelectedItem)

        If cboNAV2_Left.SelectedIndex = cboNAV2_Center.SelectedIndex Then cboNAV2_Left.SelectedIndex = 0
        If cboNAV2_Right.SelectedIndex = cboNAV2_Center.SelectedIndex Then cboNAV2_Right.SelectedIndex = 0

        If cboNAV1_Left.SelectedIndex = cboNAV2_Center.SelectedIndex Then cboNAV1_Left.SelectedIndex = 0
        If cboNAV1_Center.SelectedIndex = cboNAV2_Center.SelectedIndex Then cboNAV1_Center.SelectedIndex = 0
        If cboNAV1_Right.SelectedIndex = cboNAV2_Center.SelectedIndex Then cboNAV1_Right.SelectedIndex = 0

        If cboNAV3_Left.SelectedIndex = cboNAV2_Center.SelectedIndex Then cboNAV3_Left.SelectedIndex = 0
        If cboNAV3_Center.SelectedIndex = cboNAV2_Center.SelectedIndex Then cboNAV3_Center.SelectedIndex = 0
        If cboNAV3_Right.SelectedIndex = cboNAV2_Center.SelectedIndex Then cboNAV3_Right.SelectedIndex = 0

        If cboNAV4_Left.SelectedIndex = cboNAV2_Center.SelectedIndex Then cboNAV4_Left.SelectedIndex = 0
        If cboNAV4_Center.SelectedIndex = cboNAV2_Center.SelectedIndex Then cboNAV4_Center.SelectedIndex = 0
        If cboNAV4_Right.SelectedIndex = cboNAV2_Center.SelectedIndex Then cboNAV4_Right.SelectedIndex = 0
        ' Cleared even when the chosen index equals what CampMFD already held, since the handler
        ' does not compare old and new values.
        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub

#End Region


End Class
