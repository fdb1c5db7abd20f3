' Keeps two groups of three-position drop-downs in step with the shared CampMFD settings held on
' fclsMain: the SJ combos write into S_J(0) to S_J(3), and the DGFT4 combos write into DGF(3).
' Each handler first stores the converted selection in its own slot. It then resets to index 0
' every other combo in the same group that shows the same index, so a choice made here leaves no
' other combo of the group on that index. Those resets raise the other combos' handlers, which
' write their own slots in turn. Every handler ends by marking the callsign unsaved and calling
' Check_Saved_Status.
Imports System.Windows.Forms

Partial Public Class cntDTC
	Inherits System.Windows.Forms.UserControl

	Private Sub cboSJ1_Left_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSJ1_Left.SelectedIndexChanged
		' The slot is written before any clash is cleared. The resets below fire other handlers
		' that only write their own slots, so this slot keeps the value just chosen. Combos are
		' matched by SelectedIndex rather than by item, which relies on every combo in the group
		' listing its items in the same order.
		fclsMain.CampMFD.S_J(0).Left = MfdToInteger(cboSJ1_Left.SelectedItem)

		' Index 0 is the fallback for every clash, and several combos may share it. Assigning 0
		' raises a combo's SelectedIndexChanged only when its index actually changes. A combo
		' already on 0 is therefore left alone, and each chain of handlers stops after one step.
		If cboSJ1_Center.SelectedIndex = cboSJ1_Left.SelectedIndex Then cboSJ1_Center.SelectedIndex = 0
		If cboSJ1_Right.SelectedIndex = cboSJ1_Left.SelectedIndex Then cboSJ1_Right.SelectedIndex = 0

		' Worked example: cboSJ2_Left is on index 3 and the user picks index 3 here. This line
		' sets cboSJ2_Left to 0, and its handler stores item 0 into S_J(1).Left. That handler then
		' compares the other combos against 0, so cboSJ1_Left, still on 3, is not touched.
		If cboSJ2_Left.SelectedIndex = cboSJ1_Left.SelectedIndex Then cboSJ2_Left.SelectedIndex = 0
		If cboSJ2_Center.SelectedIndex = cboSJ1_Left.SelectedIndex Then cboSJ2_Center.SelectedIndex = 0
		If cboSJ2_Right.SelectedIndex = cboSJ1_Left.SelectedIndex Then cboSJ2_Right.SelectedIndex = 0

		If cboSJ3_Left.SelectedIndex = cboSJ1_Left.SelectedIndex Then cboSJ3_Left.SelectedIndex = 0
		If cboSJ3_Center.SelectedIndex = cboSJ1_Left.SelectedIndex Then cboSJ3_Center.SelectedIndex = 0
		If cboSJ3_Right.SelectedIndex = cboSJ1_Left.SelectedIndex Then cboSJ3_Right.SelectedIndex = 0

		' The fourth set is checked last. Because every reset lands on the same index 0, the order
		' only decides which cascaded handler runs first, not the final state.
		If cboSJ4_Left.SelectedIndex = cboSJ1_Left.SelectedIndex Then cboSJ4_Left.SelectedIndex = 0
		If cboSJ4_Center.SelectedIndex = cboSJ1_Left.SelectedIndex Then cboSJ4_Center.SelectedIndex = 0
		If cboSJ4_Right.SelectedIndex = cboSJ1_Left.SelectedIndex Then cboSJ4_Right.SelectedIndex = 0

		' The flag is set after the checks, so it ends False even though each cascaded handler has
		' already set it and called Check_Saved_Status on its own.
		Me.blnCallsignSaved = False
		Me.Check_Saved_Status()
	End Sub
	Private Sub cboSJ1_Center_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSJ1_Center.SelectedIndexChanged
		' The centre position of S_J(0) follows the same write-then-clear pattern. Its two sibling
		' positions are checked before the other three sets.
		fclsMain.CampMFD.S_J(0).Center = MfdToInteger(cboSJ1_Center.SelectedItem)

		' If this combo was itself just moved to 0 by another handler's reset, every combo already
		' on 0 matches here. Reassigning 0 changes nothing and raises no further events.
		If cboSJ1_Left.SelectedIndex = cboSJ1_Center.SelectedIndex Then cboSJ1_Left.SelectedIndex = 0
		If cboSJ1_Right.SelectedIndex = cboSJ1_Center.SelectedIndex Then cboSJ1_Right.SelectedIndex = 0

		If cboSJ2_Left.SelectedIndex = cboSJ1_Center.SelectedIndex Then cboSJ2_Left.SelectedIndex = 0
		If cboSJ2_Center.SelectedIndex = cboSJ1_Center.SelectedIndex Then cboSJ2_Center.SelectedIndex = 0
		If cboSJ2_Right.SelectedIndex = cboSJ1_Center.SelectedIndex Then cboSJ2_Right.SelectedIndex = 0

		If cboSJ3_Left.SelectedIndex = cboSJ1_Center.SelectedIndex Then cboSJ3_Left.SelectedIndex = 0
		If cboSJ3_Center.SelectedIndex = cboSJ1_Center.SelectedIndex Then cboSJ3_Center.SelectedIndex = 0
		If cboSJ3_Right.SelectedIndex = cboSJ1_Center.SelectedIndex Then cboSJ3_Right.SelectedIndex = 0

		If cboSJ4_Left.SelectedIndex = cboSJ1_Center.SelectedIndex Then cboSJ4_Left.SelectedIndex = 0
		If cboSJ4_Center.SelectedIndex = cboSJ1_Center.SelectedIndex Then cboSJ4_Center.SelectedIndex = 0
		If cboSJ4_Right.SelectedIndex = cboSJ1_Center.SelectedIndex Then cboSJ4_Right.SelectedIndex = 0

		Me.blnCallsignSaved = False
		Me.Check_Saved_Status()
	End Sub
	Private Sub cboSJ1_Right_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSJ1_Right.SelectedIndexChanged
		' S_J is indexed from zero, so the first SJ set writes element 0 and the fourth writes
		' element 3.
		fclsMain.CampMFD.S_J(0).Right = MfdToInteger(cboSJ1_Right.SelectedItem)

		' If this combo has no selection (index -1), any other combo with no selection also
		' matches. That combo is set to 0 and its handler runs.
		If cboSJ1_Left.SelectedIndex = cboSJ1_Right.SelectedIndex Then cboSJ1_Left.SelectedIndex = 0
		If cboSJ1_Center.SelectedIndex = cboSJ1_Right.SelectedIndex Then cboSJ1_Center.SelectedIndex = 0

		If cboSJ2_Left.SelectedIndex = cboSJ1_Right.SelectedIndex Then cboSJ2_Left.SelectedIndex = 0
		If cboSJ2_Center.SelectedIndex = cboSJ1_Right.SelectedIndex Then cboSJ2_Center.SelectedIndex = 0
		If cboSJ2_Right.SelectedIndex = cboSJ1_Right.SelectedIndex Then cboSJ2_Right.SelectedIndex = 0

		If cboSJ3_Left.SelectedIndex = cboSJ1_Right.SelectedIndex Then cboSJ3_Left.SelectedIndex = 0
		If cboSJ3_Center.SelectedIndex = cboSJ1_Right.SelectedIndex Then cboSJ3_Center.SelectedIndex = 0
		If cboSJ3_Right.SelectedIndex = cboSJ1_Right.SelectedIndex Then cboSJ3_Right.SelectedIndex = 0

		If cboSJ4_Left.SelectedIndex = cboSJ1_Right.SelectedIndex Then cboSJ4_Left.SelectedIndex = 0
		If cboSJ4_Center.SelectedIndex = cboSJ1_Right.SelectedIndex Then cboSJ4_Center.SelectedIndex = 0
		If cboSJ4_Right.SelectedIndex = cboSJ1_Right.SelectedIndex Then cboSJ4_Right.SelectedIndex = 0

		' A selection change here counts as an unsaved edit even when the chosen value equals what
		' CampMFD already held.
		Me.blnCallsignSaved = False
		Me.Check_Saved_Status()
	End Sub

	Private Sub cboSJ2_Left_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSJ2_Left.SelectedIndexChanged
		' From here the second set, S_J(1), is handled. The handler checks its own siblings first,
		' then set 1, then sets 3 and 4.
		fclsMain.CampMFD.S_J(1).Left = MfdToInteger(cboSJ2_Left.SelectedItem)

		If cboSJ2_Center.SelectedIndex = cboSJ2_Left.SelectedIndex Then cboSJ2_Center.SelectedIndex = 0
		If cboSJ2_Right.SelectedIndex = cboSJ2_Left.SelectedIndex Then cboSJ2_Right.SelectedIndex = 0

		' Clearing set 1 here raises that set's handlers, which write S_J(0) and then compare
		' everything against 0. They do not compare against this combo's index, so this combo
		' keeps its selection.
		If cboSJ1_Left.SelectedIndex = cboSJ2_Left.SelectedIndex Then cboSJ1_Left.SelectedIndex = 0
		If cboSJ1_Center.SelectedIndex = cboSJ2_Left.SelectedIndex Then cboSJ1_Center.SelectedIndex = 0
		If cboSJ1_Right.SelectedIndex = cboSJ2_Left.SelectedIndex Then cboSJ1_Right.SelectedIndex = 0

		If cboSJ3_Left.SelectedIndex = cboSJ2_Left.SelectedIndex Then cboSJ3_Left.SelectedIndex = 0
		If cboSJ3_Center.SelectedIndex = cboSJ2_Left.SelectedIndex Then cboSJ3_Center.SelectedIndex = 0
		If cboSJ3_Right.SelectedIndex = cboSJ2_Left.SelectedIndex Then cboSJ3_Right.SelectedIndex = 0

		If cboSJ4_Left.SelectedIndex = cboSJ2_Left.SelectedIndex Then cboSJ4_Left.SelectedIndex = 0
		If cboSJ4_Center.SelectedIndex = cboSJ2_Left.SelectedIndex Then cboSJ4_Center.SelectedIndex = 0
		If cboSJ4_Right.SelectedIndex = cboSJ2_Left.SelectedIndex Then cboSJ4_Right.SelectedIndex = 0

		Me.blnCallsignSaved = False
		Me.Check_Saved_Status()
	End Sub
	Private Sub cboSJ2_Center_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSJ2_Center.SelectedIndexChanged
		' The centre of the second set writes S_J(1).Center. Apart from the combos it reads and
		' writes, it is the same as the left-position handler above.
		fclsMain.CampMFD.S_J(1).Center = MfdToInteger(cboSJ2_Center.SelectedItem)

		If cboSJ2_Left.SelectedIndex = cboSJ2_Center.SelectedIndex Then cboSJ2_Left.SelectedIndex = 0
		If cboSJ2_Right.SelectedIndex = cboSJ2_Center.SelectedIndex Then cboSJ2_Right.SelectedIndex = 0

		If cboSJ1_Left.SelectedIndex = cboSJ2_Center.SelectedIndex Then cboSJ1_Left.SelectedIndex = 0
		If cboSJ1_Center.SelectedIndex = cboSJ2_Center.SelectedIndex Then cboSJ1_Center.SelectedIndex = 0
		If cboSJ1_Right.SelectedIndex = cboSJ2_Center.SelectedIndex Then cboSJ1_Right.SelectedIndex = 0

		If cboSJ3_Left.SelectedIndex = cboSJ2_Center.SelectedIndex Then cboSJ3_Left.SelectedIndex = 0
		If cboSJ3_Center.SelectedIndex = cboSJ2_Center.SelectedIndex Then cboSJ3_Center.SelectedIndex = 0
		If cboSJ3_Right.SelectedIndex = cboSJ2_Center.SelectedIndex Then cboSJ3_Right.SelectedIndex = 0

		If cboSJ4_Left.SelectedIndex = cboSJ2_Center.SelectedIndex Then cboSJ4_Left.SelectedIndex = 0
		If cboSJ4_Center.SelectedIndex = cboSJ2_Center.SelectedIndex Then cboSJ4_Center.SelectedIndex = 0
		If cboSJ4_Right.SelectedIndex = cboSJ2_Center.SelectedIndex Then cboSJ4_Right.SelectedIndex = 0

		Me.blnCallsignSaved = False
		Me.Check_Saved_Status()
	End Sub
	Private Sub cboSJ2_Right_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSJ2_Right.SelectedIndexChanged
		' The right position of S_J(1) is written here. The eleven comparisons below cover every
		' other SJ combo named in this document.
		fclsMain.CampMFD.S_J(1).Right = MfdToInteger(cboSJ2_Right.SelectedItem)

		If cboSJ2_Left.SelectedIndex = cboSJ2_Right.SelectedIndex Then cboSJ2_Left.SelectedIndex = 0
		If cboSJ2_Center.SelectedIndex = cboSJ2_Right.SelectedIndex Then cboSJ2_Center.SelectedIndex = 0

		If cboSJ1_Left.SelectedIndex = cboSJ2_Right.SelectedIndex Then cboSJ1_Left.SelectedIndex = 0
		If cboSJ1_Center.SelectedIndex = cboSJ2_Right.SelectedIndex Then cboSJ1_Center.SelectedIndex = 0
		If cboSJ1_Right.SelectedIndex = cboSJ2_Right.SelectedIndex Then cboSJ1_Right.SelectedIndex = 0

		If cboSJ3_Left.SelectedIndex = cboSJ2_Right.SelectedIndex Then cboSJ3_Left.SelectedIndex = 0
		If cboSJ3_Center.SelectedIndex = cboSJ2_Right.SelectedIndex Then cboSJ3_Center.SelectedIndex = 0
		If cboSJ3_Right.SelectedIndex = cboSJ2_Right.SelectedIndex Then cboSJ3_Right.SelectedIndex = 0

		If cboSJ4_Left.SelectedIndex = cboSJ2_Right.SelectedIndex Then cboSJ4_Left.SelectedIndex = 0
		If cboSJ4_Center.SelectedIndex = cboSJ2_Right.SelectedIndex Then cboSJ4_Center.SelectedIndex = 0
		If cboSJ4_Right.SelectedIndex = cboSJ2_Right.SelectedIndex Then cboSJ4_Right.SelectedIndex = 0

		' Reached only after every cascaded handler triggered above has returned, because the
		' resets run their handlers synchronously within each assignment.
		Me.blnCallsignSaved = False
		Me.Check_Saved_Status()
	End Sub


	Private Sub cboSJ3_Left_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSJ3_Left.SelectedIndexChanged
		' The third set writes S_J(2). The other sets are scanned in the order 1, 2, 4 after its
		' own siblings.
		fclsMain.CampMFD.S_J(2).Left = MfdToInteger(cboSJ3_Left.SelectedItem)

		If cboSJ3_Center.SelectedIndex = cboSJ3_Left.SelectedIndex Then cboSJ3_Center.SelectedIndex = 0
		If cboSJ3_Right.SelectedIndex = cboSJ3_Left.SelectedIndex Then cboSJ3_Right.SelectedIndex = 0

		' Each line reads this combo's SelectedIndex again, and the cascaded handlers never move
		' this combo off a non-zero index, so the comparison value stays the same across the
		' block.
		If cboSJ1_Left.SelectedIndex = cboSJ3_Left.SelectedIndex Then cboSJ1_Left.SelectedIndex = 0
		If cboSJ1_Center.SelectedIndex = cboSJ3_Left.SelectedIndex Then cboSJ1_Center.SelectedIndex = 0
		If cboSJ1_Right.SelectedIndex = cboSJ3_Left.SelectedIndex Then cboSJ1_Right.SelectedIndex = 0

		If cboSJ2_Left.SelectedIndex = cboSJ3_Left.SelectedIndex Then cboSJ2_Left.SelectedIndex = 0
		If cboSJ2_Center.SelectedIndex = cboSJ3_Left.SelectedIndex Then cboSJ2_Center.SelectedIndex = 0
		If cboSJ2_Right.SelectedIndex = cboSJ3_Left.SelectedIndex Then cboSJ2_Right.SelectedIndex = 0

		If cboSJ4_Left.SelectedIndex = cboSJ3_Left.SelectedIndex Then cboSJ4_Left.SelectedIndex = 0
		If cboSJ4_Center.SelectedIndex = cboSJ3_Left.SelectedIndex Then cboSJ4_Center.SelectedIndex = 0
		If cboSJ4_Right.SelectedIndex = cboSJ3_Left.SelectedIndex Then cboSJ4_Right.SelectedIndex = 0

		Me.blnCallsignSaved = False
		Me.Check_Saved_Status()
	End Sub
	Private Sub cboSJ3_Center_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSJ3_Center.SelectedIndexChanged
		' The centre of the third set follows the pattern of the handlers above it.
		fclsMain.CampMFD.S_J(2).Center = MfdToInteger(cboSJ3_Center.SelectedItem)

		If cboSJ3_Left.SelectedIndex = cboSJ3_Center.SelectedIndex Then cboSJ3_Left.SelectedIndex = 0
		If cboSJ3_Right.SelectedIndex = cboSJ3_Center.SelectedIndex Then cboSJ3_Right.SelectedIndex = 0

		If cboSJ1_Left.SelectedIndex = cboSJ3_Center.SelectedIndex Then cboSJ1_Left.SelectedIndex = 0
		If cboSJ1_Center.SelectedIndex = cboSJ3_Center.SelectedIndex Then cboSJ1_Center.SelectedIndex = 0
		If cboSJ1_Right.SelectedIndex = cboSJ3_Center.SelectedIndex Then cboSJ1_Right.SelectedIndex = 0

		If cboSJ2_Left.SelectedIndex = cboSJ3_Center.SelectedIndex Then cboSJ2_Left.SelectedIndex = 0
		If cboSJ2_Center.SelectedIndex = cboSJ3_Center.SelectedIndex Then cboSJ2_Center.SelectedIndex = 0
		If cboSJ2_Right.SelectedIndex = cboSJ3_Center.SelectedIndex Then cboSJ2_Right.SelectedIndex = 0

		If cboSJ4_Left.SelectedIndex = cboSJ3_Center.SelectedIndex Then cboSJ4_Left.SelectedIndex = 0
		If cboSJ4_Center.SelectedIndex = cboSJ3_Center.SelectedIndex Then cboSJ4_Center.SelectedIndex = 0
		If cboSJ4_Right.SelectedIndex = cboSJ3_Center.SelectedIndex Then cboSJ4_Right.SelectedIndex = 0

		Me.blnCallsignSaved = False
		Me.Check_Saved_Status()
	End Sub
	Private Sub cboSJ3_Right_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSJ3_Right.SelectedIndexChanged
		' The right position of the third set writes S_J(2).Right.
		fclsMain.CampMFD.S_J(2).Right = MfdToInteger(cboSJ3_Right.SelectedItem)

		If cboSJ3_Left.SelectedIndex = cboSJ3_Right.SelectedIndex Then cboSJ3_Left.SelectedIndex = 0
		If cboSJ3_Center.SelectedIndex = cboSJ3_Right.SelectedIndex Then cboSJ3_Center.SelectedIndex = 0

		If cboSJ1_Left.SelectedIndex = cboSJ3_Right.SelectedIndex Then cboSJ1_Left.SelectedIndex = 0
		If cboSJ1_Center.SelectedIndex = cboSJ3_Right.SelectedIndex Then cboSJ1_Center.SelectedIndex = 0
		If cboSJ1_Right.SelectedIndex = cboSJ3_Right.SelectedIndex Then cboSJ1_Right.SelectedIndex = 0

		If cboSJ2_Left.SelectedIndex = cboSJ3_Right.SelectedIndex Then cboSJ2_Left.SelectedIndex = 0
		If cboSJ2_Center.SelectedIndex = cboSJ3_Right.SelectedIndex Then cboSJ2_Center.SelectedIndex = 0
		If cboSJ2_Right.SelectedIndex = cboSJ3_Right.SelectedIndex Then cboSJ2_Right.SelectedIndex = 0

		If cboSJ4_Left.SelectedIndex = cboSJ3_Right.SelectedIndex Then cboSJ4_Left.SelectedIndex = 0
		If cboSJ4_Center.SelectedIndex = cboSJ3_Right.SelectedIndex Then cboSJ4_Center.SelectedIndex = 0
		If cboSJ4_Right.SelectedIndex = cboSJ3_Right.SelectedIndex Then cboSJ4_Right.SelectedIndex = 0

		' Like the other handlers, this one only records that something changed.
		' Check_Saved_Status decides what the control shows about it.
		Me.blnCallsignSaved = False
		Me.Check_Saved_Status()
	End Sub


	Private Sub cboSJ4_Left_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSJ4_Left.SelectedIndexChanged
		' The fourth set writes S_J(3), the last element the SJ handlers use.
		fclsMain.CampMFD.S_J(3).Left = MfdToInteger(cboSJ4_Left.SelectedItem)

		If cboSJ4_Center.SelectedIndex = cboSJ4_Left.SelectedIndex Then cboSJ4_Center.SelectedIndex = 0
		If cboSJ4_Right.SelectedIndex = cboSJ4_Left.SelectedIndex Then cboSJ4_Right.SelectedIndex = 0

		' A clash found in set 1 is reset here even though set 1 was last edited earlier.
		' Whichever combo the user changes most recently keeps the contested index.
		If cboSJ1_Left.SelectedIndex = cboSJ4_Left.SelectedIndex Then cboSJ1_Left.SelectedIndex = 0
		If cboSJ1_Center.SelectedIndex = cboSJ4_Left.SelectedIndex Then cboSJ1_Center.SelectedIndex = 0
		If cboSJ1_Right.SelectedIndex = cboSJ4_Left.SelectedIndex Then cboSJ1_Right.SelectedIndex = 0

		If cboSJ2_Left.SelectedIndex = cboSJ4_Left.SelectedIndex Then cboSJ2_Left.SelectedIndex = 0
		If cboSJ2_Center.SelectedIndex = cboSJ4_Left.SelectedIndex Then cboSJ2_Center.SelectedIndex = 0
		If cboSJ2_Right.SelectedIndex = cboSJ4_Left.SelectedIndex Then cboSJ2_Right.SelectedIndex = 0

		If cboSJ3_Left.SelectedIndex = cboSJ4_Left.SelectedIndex Then cboSJ3_Left.SelectedIndex = 0
		If cboSJ3_Center.SelectedIndex = cboSJ4_Left.SelectedIndex Then cboSJ3_Center.SelectedIndex = 0
		If cboSJ3_Right.SelectedIndex = cboSJ4_Left.SelectedIndex Then cboSJ3_Right.SelectedIndex = 0

		Me.blnCallsignSaved = False
		Me.Check_Saved_Status()
	End Sub
	Private Sub cboSJ4_Center_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSJ4_Center.SelectedIndexChanged
		' The centre of the fourth set checks only the left and right siblings of its own set
		' before the other sets.
		fclsMain.CampMFD.S_J(3).Center = MfdToInteger(cboSJ4_Center.SelectedItem)

		If cboSJ4_Left.SelectedIndex = cboSJ4_Center.SelectedIndex Then cboSJ4_Left.SelectedIndex = 0
		If cboSJ4_Right.SelectedIndex = cboSJ4_Center.SelectedIndex Then cboSJ4_Right.SelectedIndex = 0

		If cboSJ1_Left.SelectedIndex = cboSJ4_Center.SelectedIndex Then cboSJ1_Left.SelectedIndex = 0
		If cboSJ1_Center.SelectedIndex = cboSJ4_Center.SelectedIndex Then cboSJ1_Center.SelectedIndex = 0
		If cboSJ1_Right.SelectedIndex = cboSJ4_Center.SelectedIndex Then cboSJ1_Right.SelectedIndex = 0

		If cboSJ2_Left.SelectedIndex = cboSJ4_Center.SelectedIndex Then cboSJ2_Left.SelectedIndex = 0
		If cboSJ2_Center.SelectedIndex = cboSJ4_Center.SelectedIndex Then cboSJ2_Center.SelectedIndex = 0
		If cboSJ2_Right.SelectedIndex = cboSJ4_Center.SelectedIndex Then cboSJ2_Right.SelectedIndex = 0

		If cboSJ3_Left.SelectedIndex = cboSJ4_Center.SelectedIndex Then cboSJ3_Left.SelectedIndex = 0
		If cboSJ3_Center.SelectedIndex = cboSJ4_Center.SelectedIndex Then cboSJ3_Center.SelectedIndex = 0
		If cboSJ3_Right.SelectedIndex = cboSJ4_Center.SelectedIndex Then cboSJ3_Right.SelectedIndex = 0

		' Each cascaded reset has already cleared the flag, so this final assignment restates it
		' before the closing status check.
		Me.blnCallsignSaved = False
		Me.Check_Saved_Status()
	End Sub

	Private Sub cboDGFT4_Left_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDGFT4_Left.SelectedIndexChanged
		' The DGF group is separate from the SJ group. DGFT combos are compared only with each
		' other, so the same index may be chosen once among the SJ combos and once among the DGFT
		' combos.
		fclsMain.CampMFD.DGF(3).Left = MfdToInteger(cboDGFT4_Left.SelectedItem)

		If cboDGFT4_Center.SelectedIndex = cboDGFT4_Left.SelectedIndex Then cboDGFT4_Center.SelectedIndex = 0
		If cboDGFT4_Right.SelectedIndex = cboDGFT4_Left.SelectedIndex Then cboDGFT4_Right.SelectedIndex = 0

		' The DGFT1 to DGFT3 combos are reset from here too, and each reset raises whatever
		' SelectedIndexChanged handlers those combos have.
		If cboDGFT1_Left.SelectedIndex = cboDGFT4_Left.SelectedIndex Then cboDGFT1_Left.SelectedIndex = 0
		If cboDGFT1_Center.SelectedIndex = cboDGFT4_Left.SelectedIndex Then cboDGFT1_Center.SelectedIndex = 0
		If cboDGFT1_Right.SelectedIndex = cboDGFT4_Left.SelectedIndex Then cboDGFT1_Right.SelectedIndex = 0

		If cboDGFT2_Left.SelectedIndex = cboDGFT4_Left.SelectedIndex Then cboDGFT2_Left.SelectedIndex = 0
		If cboDGFT2_Center.SelectedIndex = cboDGFT4_Left.SelectedIndex Then cboDGFT2_Center.SelectedIndex = 0
		If cboDGFT2_Right.SelectedIndex = cboDGFT4_Left.SelectedIndex Then cboDGFT2_Right.SelectedIndex = 0

		If cboDGFT3_Left.SelectedIndex = cboDGFT4_Left.SelectedIndex Then cboDGFT3_Left.SelectedIndex = 0
		If cboDGFT3_Center.SelectedIndex = cboDGFT4_Left.SelectedIndex Then cboDGFT3_Center.SelectedIndex = 0
		If cboDGFT3_Right.SelectedIndex = cboDGFT4_Left.SelectedIndex Then cboDGFT3_Right.SelectedIndex = 0

		Me.blnCallsignSaved = False
		Me.Check_Saved_Status()
	End Sub
	Private Sub cboDGFT4_Center_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDGFT4_Center.SelectedIndexChanged
		' The centre of DGFT4 writes DGF(3).Center, with the same write-then-clear order as the SJ
		' handlers.
		fclsMain.CampMFD.DGF(3).Center = MfdToInteger(cboDGFT4_Center.SelectedItem)

		' Both sibling positions of DGF(3) are cleared first, so the three positions of this set
		' never end up on the same non-zero index after this handler runs.
		If cboDGFT4_Left.SelectedIndex = cboDGFT4_Center.SelectedIndex Then cboDGFT4_Left.SelectedIndex = 0
		If cboDGFT4_Right.SelectedIndex = cboDGFT4_Center.SelectedIndex Then cboDGFT4_Right.SelectedIndex = 0

		If cboDGFT1_Left.SelectedIndex = cboDGFT4_Center.SelectedIndex Then cboDGFT1_Left.SelectedIndex = 0
		If cboDGFT1_Center.SelectedIndex = cboDGFT4_Center.SelectedIndex Then cboDGFT1_Center.SelectedIndex = 0
		If cboDGFT1_Right.SelectedIndex = cboDGFT4_Center.SelectedIndex Then cboDGFT1_Right.SelectedIndex = 0

		If cboDGFT2_Left.SelectedIndex = cboDGFT4_Center.SelectedIndex Then cboDGFT2_Left.SelectedIndex = 0
		If cboDGFT2_Center.SelectedIndex = cboDGFT4_Center.SelectedIndex Then cboDGFT2_Center.SelectedIndex = 0
		If cboDGFT2_Right.SelectedIndex = cboDGFT4_Center.SelectedIndex Then cboDGFT2_Right.SelectedIndex = 0

		If cboDGFT3_Left.SelectedIndex = cboDGFT4_Center.SelectedIndex Then cboDGFT3_Left.SelectedIndex = 0
		If cboDGFT3_Center.SelectedIndex = cboDGFT4_Center.SelectedIndex Then cboDGFT3_Center.SelectedIndex = 0
		If cboDGFT3_Right.SelectedIndex = cboDGFT4_Center.SelectedIndex Then cboDGFT3_Right.SelectedIndex = 0

		Me.blnCallsignSaved = False
		Me.Check_Saved_Status()
	End Sub
	Private Sub cboDGFT4_Right_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDGFT4_Right.SelectedIndexChanged
		' The right position of DGFT4 writes DGF(3).Right. It is the last handler in this group.
		fclsMain.CampMFD.DGF(3).Right = MfdToInteger(cboDGFT4_Right.SelectedItem)

		If cboDGFT4_Left.SelectedIndex = cboDGFT4_Right.SelectedIndex Then cboDGFT4_Left.SelectedIndex = 0
		If cboDGFT4_Center.SelectedIndex = cboDGFT4_Right.SelectedIndex Then cboDGFT4_Center.SelectedIndex = 0

		' The scan covers sets 1 to 3 in order. The final state does not depend on that order,
		' because every clash falls back to the same index 0.
		If cboDGFT1_Left.SelectedIndex = cboDGFT4_Right.SelectedIndex Then cboDGFT1_Left.SelectedIndex = 0
		If cboDGFT1_Center.SelectedIndex = cboDGFT4_Right.SelectedIndex Then cboDGFT1_Center.SelectedIndex = 0
		If cboDGFT1_Right.SelectedIndex = cboDGFT4_Right.SelectedIndex Then cboDGFT1_Right.SelectedIndex = 0

		If cboDGFT2_Left.SelectedIndex = cboDGFT4_Right.SelectedIndex Then cboDGFT2_Left.SelectedIndex = 0
		If cboDGFT2_Center.SelectedIndex = cboDGFT4_Right.SelectedIndex Then cboDGFT2_Center.SelectedIndex = 0
		If cboDGFT2_Right.SelectedIndex = cboDGFT4_Right.SelectedIndex Then cboDGFT2_Right.SelectedIndex = 0

		If cboDGFT3_Left.SelectedIndex = cboDGFT4_Right.SelectedIndex Then cboDGFT3_Left.SelectedIndex = 0
		If cboDGFT3_Center.SelectedIndex = cboDGFT4_Right.SelectedIndex Then cboDGFT3_Center.SelectedIndex = 0
		If cboDGFT3_Right.SelectedIndex = cboDGFT4_Right.SelectedIndex Then cboDGFT3_Right.SelectedIndex = 0

		' The last step matches the other handlers, so a DGF change and an SJ change both leave
		' the callsign marked unsaved.
		Me.blnCallsignSaved = False
		Me.Check_Saved_Status()
	End Sub

End Class
