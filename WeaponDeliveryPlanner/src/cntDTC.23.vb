' Keeps two groups of twelve display-slot combos in step with the campaign MFD settings held in
' fclsMain.CampMFD. The MSL combos write into MSL(0) to MSL(3) and the DGFT combos into DGF(0) to
' DGF(3), each entry having a Left, Center and Right value. Every handler first stores its own
' combo's choice as a byte. It then resets to index 0 any other combo in the same group that shows
' the same index, so a nonzero choice made here is not left on two combos of one group. Each reset
' raises that combo's own handler, which stores its new value before the outer handler continues.
' Every change then clears blnCallsignSaved and calls Check_Saved_Status last.
Partial Public Class cntDTC
    Inherits UserControl

    ''' <summary>
    ''' Row 3 of the MSL group maps to MSL(2) because the array is indexed from zero. Every handler
    ''' below has this same shape and differs only in the slot written and the combos it checks:
    ''' first the two row-mates, then the other three rows of the same group.
    ''' </summary>
    Private Sub cboMSL3_Center_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboMSL3_Center.SelectedIndexChanged
        ' The selected item text goes through MfdToInteger and then CByte. CByte raises an
        ' OverflowException for any result outside 0 to 255, which would end the handler before
        ' any duplicate is cleared or the unsaved flag is set.
        fclsMain.CampMFD.MSL(2).Center = CByte(MfdToInteger(CStr(cboMSL3_Center.SelectedItem)))
        ' Duplicates are matched by SelectedIndex, not by text, so this holds only while every
        ' combo in the group lists the same items in the same order. Example: picking index 4 here
        ' while cboMSL3_Left shows 4 sets Left to 0. Its handler then writes MSL(2).Left from item
        ' 0 and compares the others against 0.
        If cboMSL3_Left.SelectedIndex = cboMSL3_Center.SelectedIndex Then cboMSL3_Left.SelectedIndex = 0
        If cboMSL3_Right.SelectedIndex = cboMSL3_Center.SelectedIndex Then cboMSL3_Right.SelectedIndex = 0
        ' Index 0 is the shared reset choice. When this combo itself sits at 0, any other combo
        ' already at 0 is assigned 0 again. Its SelectedIndex does not change, no nested handler
        ' runs, and several combos may keep 0 at once.
        If cboMSL1_Left.SelectedIndex = cboMSL3_Center.SelectedIndex Then cboMSL1_Left.SelectedIndex = 0
        If cboMSL1_Center.SelectedIndex = cboMSL3_Center.SelectedIndex Then cboMSL1_Center.SelectedIndex = 0
        If cboMSL1_Right.SelectedIndex = cboMSL3_Center.SelectedIndex Then cboMSL1_Right.SelectedIndex = 0
        If cboMSL2_Left.SelectedIndex = cboMSL3_Center.SelectedIndex Then cboMSL2_Left.SelectedIndex = 0
        ' Resetting a combo in another row writes that row's slot, here MSL(1).Center, through the
        ' nested handler. So one selection can change up to eleven other model values besides
        ' MSL(2).Center.
        If cboMSL2_Center.SelectedIndex = cboMSL3_Center.SelectedIndex Then cboMSL2_Center.SelectedIndex = 0
        If cboMSL2_Right.SelectedIndex = cboMSL3_Center.SelectedIndex Then cboMSL2_Right.SelectedIndex = 0
        If cboMSL4_Left.SelectedIndex = cboMSL3_Center.SelectedIndex Then cboMSL4_Left.SelectedIndex = 0
        If cboMSL4_Center.SelectedIndex = cboMSL3_Center.SelectedIndex Then cboMSL4_Center.SelectedIndex = 0
        If cboMSL4_Right.SelectedIndex = cboMSL3_Center.SelectedIndex Then cboMSL4_Right.SelectedIndex = 0
        ' The flag is cleared only after all checks are done, so even a choice that collided with
        ' nothing still marks the settings as unsaved.
        blnCallsignSaved = False
        ' Each nested handler raised by a reset has already called Check_Saved_Status once. This
        ' final call sees the model after every slot touched by this change has been written.
        Call Check_Saved_Status()
    End Sub

    ''' <summary>
    ''' Same steps as the row 3 Center handler, storing into MSL(2).Right. The Left and Center
    ''' row-mates are compared first, then rows 1, 2 and 4.
    ''' </summary>
    Private Sub cboMSL3_Right_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboMSL3_Right.SelectedIndexChanged
        fclsMain.CampMFD.MSL(2).Right = CByte(MfdToInteger(CStr(cboMSL3_Right.SelectedItem)))
        ' Each reset runs the row-mate's handler synchronously, so MSL(2).Left may already hold
        ' the item-0 value before this method reaches the checks for the other rows.
        If cboMSL3_Left.SelectedIndex = cboMSL3_Right.SelectedIndex Then cboMSL3_Left.SelectedIndex = 0
        If cboMSL3_Center.SelectedIndex = cboMSL3_Right.SelectedIndex Then cboMSL3_Center.SelectedIndex = 0
        ' Cascades stop after one level. A reset combo's handler compares the others against index
        ' 0, which only matches combos already at 0, and assigning 0 to those changes nothing.
        If cboMSL1_Left.SelectedIndex = cboMSL3_Right.SelectedIndex Then cboMSL1_Left.SelectedIndex = 0
        If cboMSL1_Center.SelectedIndex = cboMSL3_Right.SelectedIndex Then cboMSL1_Center.SelectedIndex = 0
        If cboMSL1_Right.SelectedIndex = cboMSL3_Right.SelectedIndex Then cboMSL1_Right.SelectedIndex = 0
        If cboMSL2_Left.SelectedIndex = cboMSL3_Right.SelectedIndex Then cboMSL2_Left.SelectedIndex = 0
        If cboMSL2_Center.SelectedIndex = cboMSL3_Right.SelectedIndex Then cboMSL2_Center.SelectedIndex = 0
        If cboMSL2_Right.SelectedIndex = cboMSL3_Right.SelectedIndex Then cboMSL2_Right.SelectedIndex = 0
        If cboMSL4_Left.SelectedIndex = cboMSL3_Right.SelectedIndex Then cboMSL4_Left.SelectedIndex = 0
        If cboMSL4_Center.SelectedIndex = cboMSL3_Right.SelectedIndex Then cboMSL4_Center.SelectedIndex = 0
        If cboMSL4_Right.SelectedIndex = cboMSL3_Right.SelectedIndex Then cboMSL4_Right.SelectedIndex = 0
        ' Set even when the same value is chosen again through code, because any real change of
        ' SelectedIndex reaches this line.
        blnCallsignSaved = False
        Call Check_Saved_Status()
    End Sub

   ''' <summary>
   ''' Row 4 of the MSL group maps to MSL(3). Its own row-mates are Center and Right, and rows 1 to
   ''' 3 are checked after them.
   ''' </summary>
   Private Sub cboMSL4_Left_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboMSL4_Left.SelectedIndexChanged
        ' The slot is written before any duplicate check. A nested handler for another combo
        ' therefore never overwrites MSL(3).Left; it only writes its own slot.
        fclsMain.CampMFD.MSL(3).Left = CByte(MfdToInteger(CStr(cboMSL4_Left.SelectedItem)))
        If cboMSL4_Center.SelectedIndex = cboMSL4_Left.SelectedIndex Then cboMSL4_Center.SelectedIndex = 0
        If cboMSL4_Right.SelectedIndex = cboMSL4_Left.SelectedIndex Then cboMSL4_Right.SelectedIndex = 0
        ' Example: with cboMSL1_Left at 2 and this combo just set to 2, cboMSL1_Left becomes 0.
        ' Its handler then writes MSL(0).Left from item 0 and leaves all other combos as they are.
        If cboMSL1_Left.SelectedIndex = cboMSL4_Left.SelectedIndex Then cboMSL1_Left.SelectedIndex = 0
        If cboMSL1_Center.SelectedIndex = cboMSL4_Left.SelectedIndex Then cboMSL1_Center.SelectedIndex = 0
        If cboMSL1_Right.SelectedIndex = cboMSL4_Left.SelectedIndex Then cboMSL1_Right.SelectedIndex = 0
        If cboMSL2_Left.SelectedIndex = cboMSL4_Left.SelectedIndex Then cboMSL2_Left.SelectedIndex = 0
        If cboMSL2_Center.SelectedIndex = cboMSL4_Left.SelectedIndex Then cboMSL2_Center.SelectedIndex = 0
        If cboMSL2_Right.SelectedIndex = cboMSL4_Left.SelectedIndex Then cboMSL2_Right.SelectedIndex = 0
        If cboMSL3_Left.SelectedIndex = cboMSL4_Left.SelectedIndex Then cboMSL3_Left.SelectedIndex = 0
        If cboMSL3_Center.SelectedIndex = cboMSL4_Left.SelectedIndex Then cboMSL3_Center.SelectedIndex = 0
        If cboMSL3_Right.SelectedIndex = cboMSL4_Left.SelectedIndex Then cboMSL3_Right.SelectedIndex = 0
        ' Marks the callsign data as changed whether or not any other combo was reset.
        blnCallsignSaved = False
        Call Check_Saved_Status()
   End Sub

   ''' <summary>
   ''' Stores the row 4 Center choice into MSL(3).Center and frees the same index from the other
   ''' eleven MSL combos.
   ''' </summary>
   Private Sub cboMSL4_Center_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboMSL4_Center.SelectedIndexChanged
        fclsMain.CampMFD.MSL(3).Center = CByte(MfdToInteger(CStr(cboMSL4_Center.SelectedItem)))
        ' The Left row-mate is checked before Right. Either reset fires its own handler, so
        ' MSL(3).Left or MSL(3).Right is rewritten with the item-0 value.
        If cboMSL4_Left.SelectedIndex = cboMSL4_Center.SelectedIndex Then cboMSL4_Left.SelectedIndex = 0
        If cboMSL4_Right.SelectedIndex = cboMSL4_Center.SelectedIndex Then cboMSL4_Right.SelectedIndex = 0
        If cboMSL1_Left.SelectedIndex = cboMSL4_Center.SelectedIndex Then cboMSL1_Left.SelectedIndex = 0
        If cboMSL1_Center.SelectedIndex = cboMSL4_Center.SelectedIndex Then cboMSL1_Center.SelectedIndex = 0
        If cboMSL1_Right.SelectedIndex = cboMSL4_Center.SelectedIndex Then cboMSL1_Right.SelectedIndex = 0
        If cboMSL2_Left.SelectedIndex = cboMSL4_Center.SelectedIndex Then cboMSL2_Left.SelectedIndex = 0
        If cboMSL2_Center.SelectedIndex = cboMSL4_Center.SelectedIndex Then cboMSL2_Center.SelectedIndex = 0
        If cboMSL2_Right.SelectedIndex = cboMSL4_Center.SelectedIndex Then cboMSL2_Right.SelectedIndex = 0
        ' The row 3 combos are checked last. Any of them that matches is reset and rewrites its
        ' MSL(2) slot through its own handler.
        If cboMSL3_Left.SelectedIndex = cboMSL4_Center.SelectedIndex Then cboMSL3_Left.SelectedIndex = 0
        If cboMSL3_Center.SelectedIndex = cboMSL4_Center.SelectedIndex Then cboMSL3_Center.SelectedIndex = 0
        If cboMSL3_Right.SelectedIndex = cboMSL4_Center.SelectedIndex Then cboMSL3_Right.SelectedIndex = 0
       blnCallsignSaved = False
        ' Called again after the nested handlers' own calls, so the saved-state check reflects the
        ' final values.
        Call Check_Saved_Status()
   End Sub

   ''' <summary>
   ''' Stores the row 4 Right choice into MSL(3).Right. This is the last MSL handler in this part of
   ''' the class.
   ''' </summary>
   Private Sub cboMSL4_Right_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboMSL4_Right.SelectedIndexChanged
        ' Overflow from CByte here would leave the MSL combos showing a value that was never
        ' stored, and the duplicates would stay in place.
        fclsMain.CampMFD.MSL(3).Right = CByte(MfdToInteger(CStr(cboMSL4_Right.SelectedItem)))
        If cboMSL4_Left.SelectedIndex = cboMSL4_Right.SelectedIndex Then cboMSL4_Left.SelectedIndex = 0
        If cboMSL4_Center.SelectedIndex = cboMSL4_Right.SelectedIndex Then cboMSL4_Center.SelectedIndex = 0
        If cboMSL1_Left.SelectedIndex = cboMSL4_Right.SelectedIndex Then cboMSL1_Left.SelectedIndex = 0
        If cboMSL1_Center.SelectedIndex = cboMSL4_Right.SelectedIndex Then cboMSL1_Center.SelectedIndex = 0
        If cboMSL1_Right.SelectedIndex = cboMSL4_Right.SelectedIndex Then cboMSL1_Right.SelectedIndex = 0
        If cboMSL2_Left.SelectedIndex = cboMSL4_Right.SelectedIndex Then cboMSL2_Left.SelectedIndex = 0
        If cboMSL2_Center.SelectedIndex = cboMSL4_Right.SelectedIndex Then cboMSL2_Center.SelectedIndex = 0
        If cboMSL2_Right.SelectedIndex = cboMSL4_Right.SelectedIndex Then cboMSL2_Right.SelectedIndex = 0
        If cboMSL3_Left.SelectedIndex = cboMSL4_Right.SelectedIndex Then cboMSL3_Left.SelectedIndex = 0
        If cboMSL3_Center.SelectedIndex = cboMSL4_Right.SelectedIndex Then cboMSL3_Center.SelectedIndex = 0
        If cboMSL3_Right.SelectedIndex = cboMSL4_Right.SelectedIndex Then cboMSL3_Right.SelectedIndex = 0
        ' Reset after all eleven comparisons, including any that triggered nested handlers.
        blnCallsignSaved = False
        Call Check_Saved_Status()
   End Sub

  ''' <summary>
  ''' The DGFT group is kept apart from the MSL group. These handlers compare only DGFT combos, so
  ''' the same index may appear once in each group. Row 1 maps to DGF(0).
  ''' </summary>
  Private Sub cboDGFT1_Left_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboDGFT1_Left.SelectedIndexChanged
        ' Same conversion as the MSL handlers: the selected text is passed through MfdToInteger,
        ' and the result must fit into a byte.
        fclsMain.CampMFD.DGF(0).Left = CByte(MfdToInteger(CStr(cboDGFT1_Left.SelectedItem)))
        ' Index comparison again relies on all twelve DGFT combos sharing one item list. If a
        ' combo had a different list, a different item at the same index would be treated as a
        ' duplicate.
        If cboDGFT1_Center.SelectedIndex = cboDGFT1_Left.SelectedIndex Then cboDGFT1_Center.SelectedIndex = 0
        If cboDGFT1_Right.SelectedIndex = cboDGFT1_Left.SelectedIndex Then cboDGFT1_Right.SelectedIndex = 0
        If cboDGFT2_Left.SelectedIndex = cboDGFT1_Left.SelectedIndex Then cboDGFT2_Left.SelectedIndex = 0
        If cboDGFT2_Center.SelectedIndex = cboDGFT1_Left.SelectedIndex Then cboDGFT2_Center.SelectedIndex = 0
        If cboDGFT2_Right.SelectedIndex = cboDGFT1_Left.SelectedIndex Then cboDGFT2_Right.SelectedIndex = 0
        If cboDGFT3_Left.SelectedIndex = cboDGFT1_Left.SelectedIndex Then cboDGFT3_Left.SelectedIndex = 0
        If cboDGFT3_Center.SelectedIndex = cboDGFT1_Left.SelectedIndex Then cboDGFT3_Center.SelectedIndex = 0
        If cboDGFT3_Right.SelectedIndex = cboDGFT1_Left.SelectedIndex Then cboDGFT3_Right.SelectedIndex = 0
        ' Example: with cboDGFT4_Left at 3 and this combo just set to 3, cboDGFT4_Left becomes 0.
        ' Its handler writes DGF(3).Left from item 0 and then finds nothing else to reset.
        If cboDGFT4_Left.SelectedIndex = cboDGFT1_Left.SelectedIndex Then cboDGFT4_Left.SelectedIndex = 0
        If cboDGFT4_Center.SelectedIndex = cboDGFT1_Left.SelectedIndex Then cboDGFT4_Center.SelectedIndex = 0
        If cboDGFT4_Right.SelectedIndex = cboDGFT1_Left.SelectedIndex Then cboDGFT4_Right.SelectedIndex = 0
        blnCallsignSaved = False
        Call Check_Saved_Status()
  End Sub

  ''' <summary>
  ''' Stores the DGFT row 1 Center choice into DGF(0).Center and clears the same index from the
  ''' other eleven DGFT combos.
  ''' </summary>
  Private Sub cboDGFT1_Center_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboDGFT1_Center.SelectedIndexChanged
        fclsMain.CampMFD.DGF(0).Center = CByte(MfdToInteger(CStr(cboDGFT1_Center.SelectedItem)))
        ' When this combo is at index 0, a row-mate also at 0 is assigned 0 again without a change
        ' or a nested handler call.
        If cboDGFT1_Left.SelectedIndex = cboDGFT1_Center.SelectedIndex Then cboDGFT1_Left.SelectedIndex = 0
        If cboDGFT1_Right.SelectedIndex = cboDGFT1_Center.SelectedIndex Then cboDGFT1_Right.SelectedIndex = 0
        If cboDGFT2_Left.SelectedIndex = cboDGFT1_Center.SelectedIndex Then cboDGFT2_Left.SelectedIndex = 0
        If cboDGFT2_Center.SelectedIndex = cboDGFT1_Center.SelectedIndex Then cboDGFT2_Center.SelectedIndex = 0
        If cboDGFT2_Right.SelectedIndex = cboDGFT1_Center.SelectedIndex Then cboDGFT2_Right.SelectedIndex = 0
        If cboDGFT3_Left.SelectedIndex = cboDGFT1_Center.SelectedIndex Then cboDGFT3_Left.SelectedIndex = 0
        If cboDGFT3_Center.SelectedIndex = cboDGFT1_Center.SelectedIndex Then cboDGFT3_Center.SelectedIndex = 0
        If cboDGFT3_Right.SelectedIndex = cboDGFT1_Center.SelectedIndex Then cboDGFT3_Right.SelectedIndex = 0
        If cboDGFT4_Left.SelectedIndex = cboDGFT1_Center.SelectedIndex Then cboDGFT4_Left.SelectedIndex = 0
        If cboDGFT4_Center.SelectedIndex = cboDGFT1_Center.SelectedIndex Then cboDGFT4_Center.SelectedIndex = 0
        If cboDGFT4_Right.SelectedIndex = cboDGFT1_Center.SelectedIndex Then cboDGFT4_Right.SelectedIndex = 0
        blnCallsignSaved = False
        Call Check_Saved_Status()
  End Sub

  ''' <summary>
  ''' Stores the DGFT row 1 Right choice into DGF(0).Right, then checks the Left and Center
  ''' row-mates before rows 2 to 4.
  ''' </summary>
  Private Sub cboDGFT1_Right_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboDGFT1_Right.SelectedIndexChanged
     ' The slot is written first, so the nested handlers raised below cannot replace DGF(0).Right;
     ' each writes only its own slot.
     fclsMain.CampMFD.DGF(0).Right = CByte(MfdToInteger(CStr(cboDGFT1_Right.SelectedItem)))
        If cboDGFT1_Left.SelectedIndex = cboDGFT1_Right.SelectedIndex Then cboDGFT1_Left.SelectedIndex = 0
        If cboDGFT1_Center.SelectedIndex = cboDGFT1_Right.SelectedIndex Then cboDGFT1_Center.SelectedIndex = 0
        If cboDGFT2_Left.SelectedIndex = cboDGFT1_Right.SelectedIndex Then cboDGFT2_Left.SelectedIndex = 0
        If cboDGFT2_Center.SelectedIndex = cboDGFT1_Right.SelectedIndex Then cboDGFT2_Center.SelectedIndex = 0
        If cboDGFT2_Right.SelectedIndex = cboDGFT1_Right.SelectedIndex Then cboDGFT2_Right.SelectedIndex = 0
        If cboDGFT3_Left.SelectedIndex = cboDGFT1_Right.SelectedIndex Then cboDGFT3_Left.SelectedIndex = 0
        If cboDGFT3_Center.SelectedIndex = cboDGFT1_Right.SelectedIndex Then cboDGFT3_Center.SelectedIndex = 0
        If cboDGFT3_Right.SelectedIndex = cboDGFT1_Right.SelectedIndex Then cboDGFT3_Right.SelectedIndex = 0
        If cboDGFT4_Left.SelectedIndex = cboDGFT1_Right.SelectedIndex Then cboDGFT4_Left.SelectedIndex = 0
        If cboDGFT4_Center.SelectedIndex = cboDGFT1_Right.SelectedIndex Then cboDGFT4_Center.SelectedIndex = 0
        If cboDGFT4_Right.SelectedIndex = cboDGFT1_Right.SelectedIndex Then cboDGFT4_Right.SelectedIndex = 0
        ' A single selection can reach Check_Saved_Status up to twelve times: once in each nested
        ' handler, plus here.
        blnCallsignSaved = False
        Call Check_Saved_Status()
  End Sub

  ''' <summary>
  ''' DGFT row 2 maps to DGF(1). The row-mates are checked first, then rows 1, 3 and 4.
  ''' </summary>
  Private Sub cboDGFT2_Left_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboDGFT2_Left.SelectedIndexChanged
        fclsMain.CampMFD.DGF(1).Left = CByte(MfdToInteger(CStr(cboDGFT2_Left.SelectedItem)))
        If cboDGFT2_Center.SelectedIndex = cboDGFT2_Left.SelectedIndex Then cboDGFT2_Center.SelectedIndex = 0
        If cboDGFT2_Right.SelectedIndex = cboDGFT2_Left.SelectedIndex Then cboDGFT2_Right.SelectedIndex = 0
        ' Resetting a row 1 combo rewrites the matching DGF(0) slot with the item-0 value through
        ' that combo's handler.
        If cboDGFT1_Left.SelectedIndex = cboDGFT2_Left.SelectedIndex Then cboDGFT1_Left.SelectedIndex = 0
        If cboDGFT1_Center.SelectedIndex = cboDGFT2_Left.SelectedIndex Then cboDGFT1_Center.SelectedIndex = 0
        If cboDGFT1_Right.SelectedIndex = cboDGFT2_Left.SelectedIndex Then cboDGFT1_Right.SelectedIndex = 0
        If cboDGFT3_Left.SelectedIndex = cboDGFT2_Left.SelectedIndex Then cboDGFT3_Left.SelectedIndex = 0
        If cboDGFT3_Center.SelectedIndex = cboDGFT2_Left.SelectedIndex Then cboDGFT3_Center.SelectedIndex = 0
        If cboDGFT3_Right.SelectedIndex = cboDGFT2_Left.SelectedIndex Then cboDGFT3_Right.SelectedIndex = 0
        If cboDGFT4_Left.SelectedIndex = cboDGFT2_Left.SelectedIndex Then cboDGFT4_Left.SelectedIndex = 0
        If cboDGFT4_Center.SelectedIndex = cboDGFT2_Left.SelectedIndex Then cboDGFT4_Center.SelectedIndex = 0
        If cboDGFT4_Right.SelectedIndex = cboDGFT2_Left.SelectedIndex Then cboDGFT4_Right.SelectedIndex = 0
        blnCallsignSaved = False
        Call Check_Saved_Status()
  End Sub

  ''' <summary>
  ''' Stores the DGFT row 2 Center choice into DGF(1).Center, with the same group-wide duplicate
  ''' reset as the other DGFT handlers.
  ''' </summary>
  Private Sub cboDGFT2_Center_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboDGFT2_Center.SelectedIndexChanged
        fclsMain.CampMFD.DGF(1).Center = CByte(MfdToInteger(CStr(cboDGFT2_Center.SelectedItem)))
        If cboDGFT2_Left.SelectedIndex = cboDGFT2_Center.SelectedIndex Then cboDGFT2_Left.SelectedIndex = 0
        If cboDGFT2_Right.SelectedIndex = cboDGFT2_Center.SelectedIndex Then cboDGFT2_Right.SelectedIndex = 0
        If cboDGFT1_Left.SelectedIndex = cboDGFT2_Center.SelectedIndex Then cboDGFT1_Left.SelectedIndex = 0
        If cboDGFT1_Center.SelectedIndex = cboDGFT2_Center.SelectedIndex Then cboDGFT1_Center.SelectedIndex = 0
        If cboDGFT1_Right.SelectedIndex = cboDGFT2_Center.SelectedIndex Then cboDGFT1_Right.SelectedIndex = 0
        If cboDGFT3_Left.SelectedIndex = cboDGFT2_Center.SelectedIndex Then cboDGFT3_Left.SelectedIndex = 0
        If cboDGFT3_Center.SelectedIndex = cboDGFT2_Center.SelectedIndex Then cboDGFT3_Center.SelectedIndex = 0
        If cboDGFT3_Right.SelectedIndex = cboDGFT2_Center.SelectedIndex Then cboDGFT3_Right.SelectedIndex = 0
        If cboDGFT4_Left.SelectedIndex = cboDGFT2_Center.SelectedIndex Then cboDGFT4_Left.SelectedIndex = 0
        If cboDGFT4_Center.SelectedIndex = cboDGFT2_Center.SelectedIndex Then cboDGFT4_Center.SelectedIndex = 0
        If cboDGFT4_Right.SelectedIndex = cboDGFT2_Center.SelectedIndex Then cboDGFT4_Right.SelectedIndex = 0
        ' Cleared after the cascade, so the unsaved state covers every slot that the nested
        ' handlers changed.
        blnCallsignSaved = False
        Call Check_Saved_Status()
  End Sub

  ''' <summary>
  ''' Stores the DGFT row 2 Right choice into DGF(1).Right. Nested resets run in order: Left and
  ''' Center, then rows 1, 3 and 4.
  ''' </summary>
  Private Sub cboDGFT2_Right_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboDGFT2_Right.SelectedIndexChanged
        fclsMain.CampMFD.DGF(1).Right = CByte(MfdToInteger(CStr(cboDGFT2_Right.SelectedItem)))
        If cboDGFT2_Left.SelectedIndex = cboDGFT2_Right.SelectedIndex Then cboDGFT2_Left.SelectedIndex = 0
        If cboDGFT2_Center.SelectedIndex = cboDGFT2_Right.SelectedIndex Then cboDGFT2_Center.SelectedIndex = 0
        If cboDGFT1_Left.SelectedIndex = cboDGFT2_Right.SelectedIndex Then cboDGFT1_Left.SelectedIndex = 0
        If cboDGFT1_Center.SelectedIndex = cboDGFT2_Right.SelectedIndex Then cboDGFT1_Center.SelectedIndex = 0
        If cboDGFT1_Right.SelectedIndex = cboDGFT2_Right.SelectedIndex Then cboDGFT1_Right.SelectedIndex = 0
        If cboDGFT3_Left.SelectedIndex = cboDGFT2_Right.SelectedIndex Then cboDGFT3_Left.SelectedIndex = 0
        If cboDGFT3_Center.SelectedIndex = cboDGFT2_Right.SelectedIndex Then cboDGFT3_Center.SelectedIndex = 0
        If cboDGFT3_Right.SelectedIndex = cboDGFT2_Right.SelectedIndex Then cboDGFT3_Right.SelectedIndex = 0
        ' The row 4 checks come last. By this point, earlier resets may already have rewritten
        ' other DGF slots.
        If cboDGFT4_Left.SelectedIndex = cboDGFT2_Right.SelectedIndex Then cboDGFT4_Left.SelectedIndex = 0
        If cboDGFT4_Center.SelectedIndex = cboDGFT2_Right.SelectedIndex Then cboDGFT4_Center.SelectedIndex = 0
        If cboDGFT4_Right.SelectedIndex = cboDGFT2_Right.SelectedIndex Then cboDGFT4_Right.SelectedIndex = 0
        blnCallsignSaved = False
        Call Check_Saved_Status()
  End Sub

  ''' <summary>
  ''' DGFT row 3 maps to DGF(2). Rows 1, 2 and 4 are checked after the Center and Right row-mates.
  ''' </summary>
  Private Sub cboDGFT3_Left_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboDGFT3_Left.SelectedIndexChanged
        ' Conversion happens before any comparison, so a failing conversion leaves every other
        ' combo and slot untouched.
        fclsMain.CampMFD.DGF(2).Left = CByte(MfdToInteger(CStr(cboDGFT3_Left.SelectedItem)))
        If cboDGFT3_Center.SelectedIndex = cboDGFT3_Left.SelectedIndex Then cboDGFT3_Center.SelectedIndex = 0
        If cboDGFT3_Right.SelectedIndex = cboDGFT3_Left.SelectedIndex Then cboDGFT3_Right.SelectedIndex = 0
        If cboDGFT1_Left.SelectedIndex = cboDGFT3_Left.SelectedIndex Then cboDGFT1_Left.SelectedIndex = 0
        If cboDGFT1_Center.SelectedIndex = cboDGFT3_Left.SelectedIndex Then cboDGFT1_Center.SelectedIndex = 0
        If cboDGFT1_Right.SelectedIndex = cboDGFT3_Left.SelectedIndex Then cboDGFT1_Right.SelectedIndex = 0
        If cboDGFT2_Left.SelectedIndex = cboDGFT3_Left.SelectedIndex Then cboDGFT2_Left.SelectedIndex = 0
        If cboDGFT2_Center.SelectedIndex = cboDGFT3_Left.SelectedIndex Then cboDGFT2_Center.SelectedIndex = 0
        If cboDGFT2_Right.SelectedIndex = cboDGFT3_Left.SelectedIndex Then cboDGFT2_Right.SelectedIndex = 0
        If cboDGFT4_Left.SelectedIndex = cboDGFT3_Left.SelectedIndex Then cboDGFT4_Left.SelectedIndex = 0
        If cboDGFT4_Center.SelectedIndex = cboDGFT3_Left.SelectedIndex Then cboDGFT4_Center.SelectedIndex = 0
        If cboDGFT4_Right.SelectedIndex = cboDGFT3_Left.SelectedIndex Then cboDGFT4_Right.SelectedIndex = 0
        ' Clears the saved flag so Check_Saved_Status sees the changed state.
        blnCallsignSaved = False
        Call Check_Saved_Status()
  End Sub

  ''' <summary>
  ''' Stores the DGFT row 3 Center choice into DGF(2).Center and frees the same index from every
  ''' other DGFT combo.
  ''' </summary>
  Private Sub cboDGFT3_Center_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboDGFT3_Center.SelectedIndexChanged
        fclsMain.CampMFD.DGF(2).Center = CByte(MfdToInteger(CStr(cboDGFT3_Center.SelectedItem)))
        If cboDGFT3_Left.SelectedIndex = cboDGFT3_Center.SelectedIndex Then cboDGFT3_Left.SelectedIndex = 0
        If cboDGFT3_Right.SelectedIndex = cboDGFT3_Center.SelectedIndex Then cboDGFT3_Right.SelectedIndex = 0
        If cboDGFT1_Left.SelectedIndex = cboDGFT3_Center.SelectedIndex Then cboDGFT1_Left.SelectedIndex = 0
        If cboDGFT1_Center.SelectedIndex = cboDGFT3_Center.SelectedIndex Then cboDGFT1_Center.SelectedIndex = 0
        If cboDGFT1_Right.SelectedIndex = cboDGFT3_Center.SelectedIndex Then cboDGFT1_Right.SelectedIndex = 0
        ' Example: if cboDGFT2_Left and this combo both show 5, cboDGFT2_Left drops to 0.
        ' DGF(1).Left is then rewritten from item 0.
        If cboDGFT2_Left.SelectedIndex = cboDGFT3_Center.SelectedIndex Then cboDGFT2_Left.SelectedIndex = 0
        If cboDGFT2_Center.SelectedIndex = cboDGFT3_Center.SelectedIndex Then cboDGFT2_Center.SelectedIndex = 0
        If cboDGFT2_Right.SelectedIndex = cboDGFT3_Center.SelectedIndex Then cboDGFT2_Right.SelectedIndex = 0
        If cboDGFT4_Left.SelectedIndex = cboDGFT3_Center.SelectedIndex Then cboDGFT4_Left.SelectedIndex = 0
        If cboDGFT4_Center.SelectedIndex = cboDGFT3_Center.SelectedIndex Then cboDGFT4_Center.SelectedIndex = 0
        If cboDGFT4_Right.SelectedIndex = cboDGFT3_Center.SelectedIndex Then cboDGFT4_Right.SelectedIndex = 0
        blnCallsignSaved = False
        Call Check_Saved_Status()
  End Sub

  ''' <summary>
  ''' Stores the DGFT row 3 Right choice into DGF(2).Right. It follows the same order as the other
  ''' handlers: store, reset duplicates, clear the flag, recheck.
  ''' </summary>
  Private Sub cboDGFT3_Right_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboDGFT3_Right.SelectedIndexChanged
        fclsMain.CampMFD.DGF(2).Right = CByte(MfdToInteger(CStr(cboDGFT3_Right.SelectedItem)))
        ' A reset here raises cboDGFT3_Left's handler, which writes DGF(2).Left and compares
        ' against index 0. That can only match combos already at 0, so the cascade goes no
        ' further.
        If cboDGFT3_Left.SelectedIndex = cboDGFT3_Right.SelectedIndex Then cboDGFT3_Left.SelectedIndex = 0
        If cboDGFT3_Center.SelectedIndex = cboDGFT3_Right.SelectedIndex Then cboDGFT3_Center.SelectedIndex = 0
        If cboDGFT1_Left.SelectedIndex = cboDGFT3_Right.SelectedIndex Then cboDGFT1_Left.SelectedIndex = 0
        If cboDGFT1_Center.SelectedIndex = cboDGFT3_Right.SelectedIndex Then cboDGFT1_Center.SelectedIndex = 0
        If cboDGFT1_Right.SelectedIndex = cboDGFT3_Right.SelectedIndex Then cboDGFT1_Right.SelectedIndex = 0
        If cboDGFT2_Left.SelectedIndex = cboDGFT3_Right.SelectedIndex Then cboDGFT2_Left.SelectedIndex = 0
        If cboDGFT2_Center.SelectedIndex = cboDGFT3_Right.SelectedIndex Then cboDGFT2_Center.SelectedIndex = 0
        If cboDGFT2_Right.SelectedIndex = cboDGFT3_Right.SelectedIndex Then cboDGFT2_Right.SelectedIndex = 0
        If cboDGFT4_Left.SelectedIndex = cboDGFT3_Right.SelectedIndex Then cboDGFT4_Left.SelectedIndex = 0
        If cboDGFT4_Center.SelectedIndex = cboDGFT3_Right.SelectedIndex Then cboDGFT4_Center.SelectedIndex = 0
        If cboDGFT4_Right.SelectedIndex = cboDGFT3_Right.SelectedIndex Then cboDGFT4_Right.SelectedIndex = 0
        ' Set after every nested handler has returned, so the flag ends up False even if a nested
        ' handler's Check_Saved_Status call changed anything.
        blnCallsignSaved = False
        ' This runs last, so the saved-state check sees DGF(2).Right and any slots that the resets
        ' rewrote.
        Call Check_Saved_Status()
  End Sub

End Class
