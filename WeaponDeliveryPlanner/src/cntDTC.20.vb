' Keeps the air-to-ground and air-to-air slot selectors in step with fclsMain.CampMFD, so that a
' page choice is used in only one slot of its group. Each handler converts its combo's selected
' item with MfdToInteger and stores it in one A_G or A_A element. Rows 1 to 4 map to array indexes
' 0 to 3, and the column maps to Left, Center or Right. The handler then sets back to index 0 any
' other combo in the same twelve-combo group that holds the same SelectedIndex. Each reset raises
' that combo's own handler, which stores the index-0 entry in the slot it gave up before the outer
' handler resumes. Every handler ends by clearing blnCallsignSaved and calling Check_Saved_Status.
Partial Public Class cntDTC
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Row 1, left column, stored in A_G(0).Left. The clearing pass checks the rest of row 1 first
    ''' and then rows 2 to 4. Matching is by SelectedIndex, not by item. It therefore finds the same
    ''' entry only while all twelve air-to-ground lists hold their items in the same order.
    ''' </summary>
    Private Sub cboAG1_Left_SelectedIndexChanged( _
                ByVal sender As System.Object, _
                ByVal e As System.EventArgs) _
                Handles cboAG1_Left.SelectedIndexChanged

        'unsaved setting check
        fclsMain.CampMFD.A_G(0).Left = MfdToInteger(cboAG1_Left.SelectedItem)

        'check for conflicting settings

        If cboAG1_Center.SelectedIndex = cboAG1_Left.SelectedIndex Then
            ' Assigning a different index raises cboAG1_Center_SelectedIndexChanged at this point.
            ' A_G(0).Center is rewritten with the index-0 entry, and that handler's own pass runs
            ' before this method continues. The nested pass compares against 0, and setting a
            ' combo that is already at 0 to 0 raises no event, so the chain stops after one level.
            cboAG1_Center.SelectedIndex = 0
        End If
        If cboAG1_Right.SelectedIndex = cboAG1_Left.SelectedIndex Then
            ' Example: Left is changed to 4 while Right holds 4. Right drops to 0, and its handler
            ' stores the index-0 entry in A_G(0).Right. Left keeps 4, because the nested pass only
            ' matches combos equal to 0.
            cboAG1_Right.SelectedIndex = 0
        End If
        If cboAG2_Left.SelectedIndex = cboAG1_Left.SelectedIndex Then
            cboAG2_Left.SelectedIndex = 0
        End If
        If cboAG2_Center.SelectedIndex = cboAG1_Left.SelectedIndex Then
            cboAG2_Center.SelectedIndex = 0
        End If
        If cboAG2_Right.SelectedIndex = cboAG1_Left.SelectedIndex Then
            cboAG2_Right.SelectedIndex = 0
        End If
        If cboAG3_Left.SelectedIndex = cboAG1_Left.SelectedIndex Then
            cboAG3_Left.SelectedIndex = 0
        End If
        If cboAG3_Center.SelectedIndex = cboAG1_Left.SelectedIndex Then
            cboAG3_Center.SelectedIndex = 0
        End If
        If cboAG3_Right.SelectedIndex = cboAG1_Left.SelectedIndex Then
            cboAG3_Right.SelectedIndex = 0
        End If
        If cboAG4_Left.SelectedIndex = cboAG1_Left.SelectedIndex Then
            cboAG4_Left.SelectedIndex = 0
        End If
        If cboAG4_Center.SelectedIndex = cboAG1_Left.SelectedIndex Then
            cboAG4_Center.SelectedIndex = 0
        End If
        If cboAG4_Right.SelectedIndex = cboAG1_Left.SelectedIndex Then
            ' The changed combo is never compared with itself, so it keeps its own index. If that
            ' index is 0, every match is a combo already at 0 and nothing changes.
            cboAG4_Right.SelectedIndex = 0
        End If

        'set callsign to unsaved 
        blnCallsignSaved = False
        ' Runs here and again inside each nested handler that a reset above fired, so one user
        ' pick can trigger several calls.
        Check_Saved_Status()

    End Sub

    ''' <summary>
    ''' Row 1, center column, stored in A_G(0).Center. It uses the same clearing pass as the left
    ''' handler, with Left and Right as the row partners checked first.
    ''' </summary>
    Private Sub cboAG1_Center_SelectedIndexChanged( _
                ByVal sender As System.Object, _
                ByVal e As System.EventArgs) _
                Handles cboAG1_Center.SelectedIndexChanged

        'unsaved setting check
        fclsMain.CampMFD.A_G(0).Center = MfdToInteger(cboAG1_Center.SelectedItem)

        'check for conflicting settings
        If cboAG1_Left.SelectedIndex = cboAG1_Center.SelectedIndex Then
            ' A combo with no selection has SelectedIndex -1. If this combo reads -1, any other
            ' combo also at -1 is set to 0 here and through the rest of the pass.
            cboAG1_Left.SelectedIndex = 0
        End If
        If cboAG1_Right.SelectedIndex = cboAG1_Center.SelectedIndex Then
            cboAG1_Right.SelectedIndex = 0
        End If
        If cboAG2_Left.SelectedIndex = cboAG1_Center.SelectedIndex Then
            cboAG2_Left.SelectedIndex = 0
        End If
        If cboAG2_Center.SelectedIndex = cboAG1_Center.SelectedIndex Then
            cboAG2_Center.SelectedIndex = 0
        End If
        If cboAG2_Right.SelectedIndex = cboAG1_Center.SelectedIndex Then
            cboAG2_Right.SelectedIndex = 0
        End If
        If cboAG3_Left.SelectedIndex = cboAG1_Center.SelectedIndex Then
            cboAG3_Left.SelectedIndex = 0
        End If
        If cboAG3_Center.SelectedIndex = cboAG1_Center.SelectedIndex Then
            cboAG3_Center.SelectedIndex = 0
        End If
        If cboAG3_Right.SelectedIndex = cboAG1_Center.SelectedIndex Then
            cboAG3_Right.SelectedIndex = 0
        End If
        If cboAG4_Left.SelectedIndex = cboAG1_Center.SelectedIndex Then
            cboAG4_Left.SelectedIndex = 0
        End If
        If cboAG4_Center.SelectedIndex = cboAG1_Center.SelectedIndex Then
            cboAG4_Center.SelectedIndex = 0
        End If
        If cboAG4_Right.SelectedIndex = cboAG1_Center.SelectedIndex Then
            cboAG4_Right.SelectedIndex = 0
        End If

        'set callsign to unsaved 
        blnCallsignSaved = False
        ' Called after the flag is cleared, so whatever it reads of blnCallsignSaved is already
        ' False, even when no conflict was found.
        Check_Saved_Status()

    End Sub

    ''' <summary>
    ''' Row 1, right column, stored in A_G(0).Right. Each reset re-enters another handler that
    ''' writes its own element. One call to this method can therefore change several entries of
    ''' CampMFD.A_G.
    ''' </summary>
    Private Sub cboAG1_Right_SelectedIndexChanged( _
                ByVal sender As System.Object, _
                ByVal e As System.EventArgs) _
                Handles cboAG1_Right.SelectedIndexChanged

        'unsaved setting check
        fclsMain.CampMFD.A_G(0).Right = MfdToInteger(cboAG1_Right.SelectedItem)

        'check for conflicting settings
        If cboAG1_Left.SelectedIndex = cboAG1_Right.SelectedIndex Then
            ' Example: Right is set to 2 while Left is 2 and Center is 5. Left becomes 0, and its
            ' handler stores the index-0 entry in A_G(0).Left. Center stays at 5.
            cboAG1_Left.SelectedIndex = 0
        End If
        If cboAG1_Center.SelectedIndex = cboAG1_Right.SelectedIndex Then
            cboAG1_Center.SelectedIndex = 0
        End If
        If cboAG2_Left.SelectedIndex = cboAG1_Right.SelectedIndex Then
            cboAG2_Left.SelectedIndex = 0
        End If
        If cboAG2_Center.SelectedIndex = cboAG1_Right.SelectedIndex Then
            cboAG2_Center.SelectedIndex = 0
        End If
        If cboAG2_Right.SelectedIndex = cboAG1_Right.SelectedIndex Then
            cboAG2_Right.SelectedIndex = 0
        End If
        If cboAG3_Left.SelectedIndex = cboAG1_Right.SelectedIndex Then
            cboAG3_Left.SelectedIndex = 0
        End If
        If cboAG3_Center.SelectedIndex = cboAG1_Right.SelectedIndex Then
            cboAG3_Center.SelectedIndex = 0
        End If
        If cboAG3_Right.SelectedIndex = cboAG1_Right.SelectedIndex Then
            cboAG3_Right.SelectedIndex = 0
        End If
        If cboAG4_Left.SelectedIndex = cboAG1_Right.SelectedIndex Then
            cboAG4_Left.SelectedIndex = 0
        End If
        If cboAG4_Center.SelectedIndex = cboAG1_Right.SelectedIndex Then
            cboAG4_Center.SelectedIndex = 0
        End If
        If cboAG4_Right.SelectedIndex = cboAG1_Right.SelectedIndex Then
            cboAG4_Right.SelectedIndex = 0
        End If

        'set callsign to unsaved 
        blnCallsignSaved = False
        Check_Saved_Status()

    End Sub

    ''' <summary>
    ''' Row 2, left column, stored in A_G(1).Left. The pass checks row 2's Center and Right first,
    ''' then rows 1, 3 and 4. The order only affects which nested handler runs first, because every
    ''' matching combo ends at 0 either way.
    ''' </summary>
    Private Sub cboAG2_Left_SelectedIndexChanged( _
                ByVal sender As System.Object, _
                ByVal e As System.EventArgs) _
                Handles cboAG2_Left.SelectedIndexChanged

        'unsaved setting check
        fclsMain.CampMFD.A_G(1).Left = MfdToInteger(cboAG2_Left.SelectedItem)

        'check for conflicting settings
        If cboAG2_Center.SelectedIndex = cboAG2_Left.SelectedIndex Then
            cboAG2_Center.SelectedIndex = 0
        End If
        If cboAG2_Right.SelectedIndex = cboAG2_Left.SelectedIndex Then
            cboAG2_Right.SelectedIndex = 0
        End If
        ' Clearing a row-1 combo re-enters a row-1 handler, which writes A_G(0) rather than
        ' A_G(1). A change in row 2 can therefore alter a slot stored for row 1.
        If cboAG1_Left.SelectedIndex = cboAG2_Left.SelectedIndex Then
            cboAG1_Left.SelectedIndex = 0
        End If
        If cboAG1_Center.SelectedIndex = cboAG2_Left.SelectedIndex Then
            cboAG1_Center.SelectedIndex = 0
        End If
        If cboAG1_Right.SelectedIndex = cboAG2_Left.SelectedIndex Then
            cboAG1_Right.SelectedIndex = 0
        End If
        If cboAG3_Left.SelectedIndex = cboAG2_Left.SelectedIndex Then
            cboAG3_Left.SelectedIndex = 0
        End If
        If cboAG3_Center.SelectedIndex = cboAG2_Left.SelectedIndex Then
            cboAG3_Center.SelectedIndex = 0
        End If
        If cboAG3_Right.SelectedIndex = cboAG2_Left.SelectedIndex Then
            cboAG3_Right.SelectedIndex = 0
        End If
        If cboAG4_Left.SelectedIndex = cboAG2_Left.SelectedIndex Then
            cboAG4_Left.SelectedIndex = 0
        End If
        If cboAG4_Center.SelectedIndex = cboAG2_Left.SelectedIndex Then
            cboAG4_Center.SelectedIndex = 0
        End If
        If cboAG4_Right.SelectedIndex = cboAG2_Left.SelectedIndex Then
            cboAG4_Right.SelectedIndex = 0
        End If

        'set callsign to unsaved 
        blnCallsignSaved = False
        ' Comes after the whole pass, so it runs once the changed combo's conflicts and their
        ' nested writes are finished.
        Check_Saved_Status()

    End Sub

    ''' <summary>
    ''' Row 2, center column. A_G(1).Center is written before any check, so the model already holds
    ''' the new pick while the resets below push index-0 entries into the slots they displace.
    ''' </summary>
    Private Sub cboAG2_Center_SelectedIndexChanged( _
                ByVal sender As System.Object, _
                ByVal e As System.EventArgs) _
                Handles cboAG2_Center.SelectedIndexChanged

        'unsaved setting check
        fclsMain.CampMFD.A_G(1).Center = MfdToInteger(cboAG2_Center.SelectedItem)

        'check for conflicting settings
        If cboAG2_Left.SelectedIndex = cboAG2_Center.SelectedIndex Then
            cboAG2_Left.SelectedIndex = 0
        End If
        If cboAG2_Right.SelectedIndex = cboAG2_Center.SelectedIndex Then
            cboAG2_Right.SelectedIndex = 0
        End If
        If cboAG1_Left.SelectedIndex = cboAG2_Center.SelectedIndex Then
            cboAG1_Left.SelectedIndex = 0
        End If
        If cboAG1_Center.SelectedIndex = cboAG2_Center.SelectedIndex Then
            cboAG1_Center.SelectedIndex = 0
        End If
        If cboAG1_Right.SelectedIndex = cboAG2_Center.SelectedIndex Then
            cboAG1_Right.SelectedIndex = 0
        End If
        If cboAG3_Left.SelectedIndex = cboAG2_Center.SelectedIndex Then
            cboAG3_Left.SelectedIndex = 0
        End If
        ' Example: choosing 7 here while cboAG3_Center holds 7 sets that combo to 0. Its handler
        ' writes the index-0 entry into A_G(2).Center. Its pass then matches only combos already
        ' at 0 and leaves them as they are.
        If cboAG3_Center.SelectedIndex = cboAG2_Center.SelectedIndex Then
            cboAG3_Center.SelectedIndex = 0
        End If
        If cboAG3_Right.SelectedIndex = cboAG2_Center.SelectedIndex Then
            cboAG3_Right.SelectedIndex = 0
        End If
        If cboAG4_Left.SelectedIndex = cboAG2_Center.SelectedIndex Then
            cboAG4_Left.SelectedIndex = 0
        End If
        If cboAG4_Center.SelectedIndex = cboAG2_Center.SelectedIndex Then
            cboAG4_Center.SelectedIndex = 0
        End If
        If cboAG4_Right.SelectedIndex = cboAG2_Center.SelectedIndex Then
            cboAG4_Right.SelectedIndex = 0
        End If

        'set callsign to unsaved 
        blnCallsignSaved = False
        Check_Saved_Status()

    End Sub

    ''' <summary>
    ''' Row 2, right column, stored in A_G(1).Right, with the same twelve-combo clearing pass.
    ''' </summary>
    Private Sub cboAG2_Right_SelectedIndexChanged( _
                ByVal sender As System.Object, _
                ByVal e As System.EventArgs) _
                Handles cboAG2_Right.SelectedIndexChanged

        'unsaved setting check
        fclsMain.CampMFD.A_G(1).Right = MfdToInteger(cboAG2_Right.SelectedItem)

        'check for conflicting settings
        If cboAG2_Left.SelectedIndex = cboAG2_Right.SelectedIndex Then
            cboAG2_Left.SelectedIndex = 0
        End If
        If cboAG2_Center.SelectedIndex = cboAG2_Right.SelectedIndex Then
            cboAG2_Center.SelectedIndex = 0
        End If
        If cboAG1_Left.SelectedIndex = cboAG2_Right.SelectedIndex Then
            cboAG1_Left.SelectedIndex = 0
        End If
        If cboAG1_Center.SelectedIndex = cboAG2_Right.SelectedIndex Then
            cboAG1_Center.SelectedIndex = 0
        End If
        If cboAG1_Right.SelectedIndex = cboAG2_Right.SelectedIndex Then
            cboAG1_Right.SelectedIndex = 0
        End If
        If cboAG3_Left.SelectedIndex = cboAG2_Right.SelectedIndex Then
            cboAG3_Left.SelectedIndex = 0
        End If
        If cboAG3_Center.SelectedIndex = cboAG2_Right.SelectedIndex Then
            cboAG3_Center.SelectedIndex = 0
        End If
        If cboAG3_Right.SelectedIndex = cboAG2_Right.SelectedIndex Then
            cboAG3_Right.SelectedIndex = 0
        End If
        If cboAG4_Left.SelectedIndex = cboAG2_Right.SelectedIndex Then
            cboAG4_Left.SelectedIndex = 0
        End If
        If cboAG4_Center.SelectedIndex = cboAG2_Right.SelectedIndex Then
            cboAG4_Center.SelectedIndex = 0
        End If
        If cboAG4_Right.SelectedIndex = cboAG2_Right.SelectedIndex Then
            ' Last check of the pass. After it, no other air-to-ground combo shares cboAG2_Right's
            ' index unless that index is 0.
            cboAG4_Right.SelectedIndex = 0
        End If

        'set callsign to unsaved 
        blnCallsignSaved = False
        Check_Saved_Status()

    End Sub

    ''' <summary>
    ''' Row 3, left column, stored in A_G(2).Left. Row 3's other two columns are checked first, then
    ''' rows 1, 2 and 4.
    ''' </summary>
    Private Sub cboAG3_Left_SelectedIndexChanged( _
                ByVal sender As System.Object, _
                ByVal e As System.EventArgs) _
                Handles cboAG3_Left.SelectedIndexChanged

        'unsaved setting check
        fclsMain.CampMFD.A_G(2).Left = MfdToInteger(cboAG3_Left.SelectedItem)

        'check for conflicting settings
        If cboAG3_Center.SelectedIndex = cboAG3_Left.SelectedIndex Then
            cboAG3_Center.SelectedIndex = 0
        End If
        If cboAG3_Right.SelectedIndex = cboAG3_Left.SelectedIndex Then
            cboAG3_Right.SelectedIndex = 0
        End If
        ' Only cboAG combos are compared here. The same entry can therefore be chosen both in this
        ' slot and in an air-to-air slot.
        If cboAG1_Left.SelectedIndex = cboAG3_Left.SelectedIndex Then
            cboAG1_Left.SelectedIndex = 0
        End If
        If cboAG1_Center.SelectedIndex = cboAG3_Left.SelectedIndex Then
            cboAG1_Center.SelectedIndex = 0
        End If
        If cboAG1_Right.SelectedIndex = cboAG3_Left.SelectedIndex Then
            cboAG1_Right.SelectedIndex = 0
        End If
        If cboAG2_Left.SelectedIndex = cboAG3_Left.SelectedIndex Then
            cboAG2_Left.SelectedIndex = 0
        End If
        If cboAG2_Center.SelectedIndex = cboAG3_Left.SelectedIndex Then
            cboAG2_Center.SelectedIndex = 0
        End If
        If cboAG2_Right.SelectedIndex = cboAG3_Left.SelectedIndex Then
            cboAG2_Right.SelectedIndex = 0
        End If
        If cboAG4_Left.SelectedIndex = cboAG3_Left.SelectedIndex Then
            cboAG4_Left.SelectedIndex = 0
        End If
        If cboAG4_Center.SelectedIndex = cboAG3_Left.SelectedIndex Then
            cboAG4_Center.SelectedIndex = 0
        End If
        If cboAG4_Right.SelectedIndex = cboAG3_Left.SelectedIndex Then
            cboAG4_Right.SelectedIndex = 0
        End If

        'set callsign to unsaved 
        blnCallsignSaved = False
        ' Because each reset above runs its own handler to the end, this call sees the flag
        ' cleared by both the nested calls and this method.
        Check_Saved_Status()

    End Sub

    ''' <summary>
    ''' Row 3, center column, stored in A_G(2).Center. Its pass skips only itself among the twelve
    ''' air-to-ground combos.
    ''' </summary>
    Private Sub cboAG3_Center_SelectedIndexChanged( _
                ByVal sender As System.Object, _
                ByVal e As System.EventArgs) _
                Handles cboAG3_Center.SelectedIndexChanged

        'unsaved setting check
        fclsMain.CampMFD.A_G(2).Center = MfdToInteger(cboAG3_Center.SelectedItem)

        'check for conflicting settings
        If cboAG3_Left.SelectedIndex = cboAG3_Center.SelectedIndex Then
            ' A reset here re-enters the row-3 left handler. That handler overwrites A_G(2).Left
            ' with the index-0 entry and then compares the other eleven combos against 0.
            cboAG3_Left.SelectedIndex = 0
        End If
        If cboAG3_Right.SelectedIndex = cboAG3_Center.SelectedIndex Then
            cboAG3_Right.SelectedIndex = 0
        End If
        If cboAG1_Left.SelectedIndex = cboAG3_Center.SelectedIndex Then
            cboAG1_Left.SelectedIndex = 0
        End If
        If cboAG1_Center.SelectedIndex = cboAG3_Center.SelectedIndex Then
            cboAG1_Center.SelectedIndex = 0
        End If
        If cboAG1_Right.SelectedIndex = cboAG3_Center.SelectedIndex Then
            cboAG1_Right.SelectedIndex = 0
        End If
        If cboAG2_Left.SelectedIndex = cboAG3_Center.SelectedIndex Then
            cboAG2_Left.SelectedIndex = 0
        End If
        If cboAG2_Center.SelectedIndex = cboAG3_Center.SelectedIndex Then
            cboAG2_Center.SelectedIndex = 0
        End If
        If cboAG2_Right.SelectedIndex = cboAG3_Center.SelectedIndex Then
            cboAG2_Right.SelectedIndex = 0
        End If
        If cboAG4_Left.SelectedIndex = cboAG3_Center.SelectedIndex Then
            cboAG4_Left.SelectedIndex = 0
        End If
        If cboAG4_Center.SelectedIndex = cboAG3_Center.SelectedIndex Then
            cboAG4_Center.SelectedIndex = 0
        End If
        If cboAG4_Right.SelectedIndex = cboAG3_Center.SelectedIndex Then
            cboAG4_Right.SelectedIndex = 0
        End If

        'set callsign to unsaved 
        blnCallsignSaved = False
        ' Runs once this handler has finished, after any nested status checks from the resets
        ' above.
        Check_Saved_Status()

    End Sub

    ''' <summary>
    ''' Row 3, right column, stored in A_G(2).Right. The pass matches by position in the list and
    ''' never reads the items themselves.
    ''' </summary>
    Private Sub cboAG3_Right_SelectedIndexChanged( _
       ByVal sender As System.Object, _
       ByVal e As System.EventArgs) _
       Handles cboAG3_Right.SelectedIndexChanged

        'unsaved setting check
        fclsMain.CampMFD.A_G(2).Right = MfdToInteger(cboAG3_Right.SelectedItem)

        'check for conflicting settings
        If cboAG3_Left.SelectedIndex = cboAG3_Right.SelectedIndex Then
            cboAG3_Left.SelectedIndex = 0
        End If
        If cboAG3_Center.SelectedIndex = cboAG3_Right.SelectedIndex Then
            cboAG3_Center.SelectedIndex = 0
        End If
        If cboAG1_Left.SelectedIndex = cboAG3_Right.SelectedIndex Then
            cboAG1_Left.SelectedIndex = 0
        End If
        If cboAG1_Center.SelectedIndex = cboAG3_Right.SelectedIndex Then
            cboAG1_Center.SelectedIndex = 0
        End If
        If cboAG1_Right.SelectedIndex = cboAG3_Right.SelectedIndex Then
            cboAG1_Right.SelectedIndex = 0
        End If
        If cboAG2_Left.SelectedIndex = cboAG3_Right.SelectedIndex Then
            cboAG2_Left.SelectedIndex = 0
        End If
        If cboAG2_Center.SelectedIndex = cboAG3_Right.SelectedIndex Then
            cboAG2_Center.SelectedIndex = 0
        End If
        If cboAG2_Right.SelectedIndex = cboAG3_Right.SelectedIndex Then
            cboAG2_Right.SelectedIndex = 0
        End If
        If cboAG4_Left.SelectedIndex = cboAG3_Right.SelectedIndex Then
            cboAG4_Left.SelectedIndex = 0
        End If
        If cboAG4_Center.SelectedIndex = cboAG3_Right.SelectedIndex Then
            cboAG4_Center.SelectedIndex = 0
        End If
        ' Final comparison in this pass. Row 4's right combo is the last one that can be reset to
        ' 0 for sharing A_G(2).Right's index.
        If cboAG4_Right.SelectedIndex = cboAG3_Right.SelectedIndex Then
            cboAG4_Right.SelectedIndex = 0
        End If

        'set callsign to unsaved 
        blnCallsignSaved = False
        Check_Saved_Status()

    End Sub

    ''' <summary>
    ''' Row 4, left column, stored in A_G(3).Left. A_G(3) is the highest element these handlers
    ''' write, so the array needs at least four elements or this assignment throws.
    ''' </summary>
    Private Sub cboAG4_Left_SelectedIndexChanged( _
                ByVal sender As System.Object, _
                ByVal e As System.EventArgs) _
                Handles cboAG4_Left.SelectedIndexChanged

        'unsaved setting check
        fclsMain.CampMFD.A_G(3).Left = MfdToInteger(cboAG4_Left.SelectedItem)

        'check for conflicting settings
        If cboAG4_Center.SelectedIndex = cboAG4_Left.SelectedIndex Then
            cboAG4_Center.SelectedIndex = 0
        End If
        If cboAG4_Right.SelectedIndex = cboAG4_Left.SelectedIndex Then
            cboAG4_Right.SelectedIndex = 0
        End If
        ' For row 4, the other rows are checked in the order 1, 2, 3 after row 4's own partners.
        ' Each match fires that row's handler, which updates the element for its own row.
        If cboAG1_Left.SelectedIndex = cboAG4_Left.SelectedIndex Then
            cboAG1_Left.SelectedIndex = 0
        End If
        If cboAG1_Center.SelectedIndex = cboAG4_Left.SelectedIndex Then
            cboAG1_Center.SelectedIndex = 0
        End If
        If cboAG1_Right.SelectedIndex = cboAG4_Left.SelectedIndex Then
            cboAG1_Right.SelectedIndex = 0
        End If
        If cboAG2_Left.SelectedIndex = cboAG4_Left.SelectedIndex Then
            cboAG2_Left.SelectedIndex = 0
        End If
        If cboAG2_Center.SelectedIndex = cboAG4_Left.SelectedIndex Then
            cboAG2_Center.SelectedIndex = 0
        End If
        If cboAG2_Right.SelectedIndex = cboAG4_Left.SelectedIndex Then
            cboAG2_Right.SelectedIndex = 0
        End If
        If cboAG3_Left.SelectedIndex = cboAG4_Left.SelectedIndex Then
            cboAG3_Left.SelectedIndex = 0
        End If
        If cboAG3_Center.SelectedIndex = cboAG4_Left.SelectedIndex Then
            cboAG3_Center.SelectedIndex = 0
        End If
        If cboAG3_Right.SelectedIndex = cboAG4_Left.SelectedIndex Then
            cboAG3_Right.SelectedIndex = 0
        End If

        'set callsign to unsaved 
        blnCallsignSaved = False
        ' Every change of this combo marks the callsign unsaved, including a change to the same
        ' entry another combo just gave up.
        Check_Saved_Status()

    End Sub

    ''' <summary>
    ''' Row 4, center column, stored in A_G(3).Center, with the clearing pass over the other eleven
    ''' air-to-ground combos.
    ''' </summary>
    Private Sub cboAG4_Center_SelectedIndexChanged( _
                ByVal sender As System.Object, _
                ByVal e As System.EventArgs) _
                Handles cboAG4_Center.SelectedIndexChanged

        'unsaved setting check
        fclsMain.CampMFD.A_G(3).Center = MfdToInteger(cboAG4_Center.SelectedItem)

        'check for conflicting settings
        If cboAG4_Left.SelectedIndex = cboAG4_Center.SelectedIndex Then
            cboAG4_Left.SelectedIndex = 0
        End If
        If cboAG4_Right.SelectedIndex = cboAG4_Center.SelectedIndex Then
            cboAG4_Right.SelectedIndex = 0
        End If
        ' Example: Center is set to 1 while cboAG1_Left is 1. cboAG1_Left goes to 0, and its
        ' handler stores the index-0 entry in A_G(0).Left. Its nested pass leaves this combo at 1.
        If cboAG1_Left.SelectedIndex = cboAG4_Center.SelectedIndex Then
            cboAG1_Left.SelectedIndex = 0
        End If
        If cboAG1_Center.SelectedIndex = cboAG4_Center.SelectedIndex Then
            cboAG1_Center.SelectedIndex = 0
        End If
        If cboAG1_Right.SelectedIndex = cboAG4_Center.SelectedIndex Then
            cboAG1_Right.SelectedIndex = 0
        End If
        If cboAG2_Left.SelectedIndex = cboAG4_Center.SelectedIndex Then
            cboAG2_Left.SelectedIndex = 0
        End If
        If cboAG2_Center.SelectedIndex = cboAG4_Center.SelectedIndex Then
            cboAG2_Center.SelectedIndex = 0
        End If
        If cboAG2_Right.SelectedIndex = cboAG4_Center.SelectedIndex Then
            cboAG2_Right.SelectedIndex = 0
        End If
        If cboAG3_Left.SelectedIndex = cboAG4_Center.SelectedIndex Then
            cboAG3_Left.SelectedIndex = 0
        End If
        If cboAG3_Center.SelectedIndex = cboAG4_Center.SelectedIndex Then
            cboAG3_Center.SelectedIndex = 0
        End If
        If cboAG3_Right.SelectedIndex = cboAG4_Center.SelectedIndex Then
            cboAG3_Right.SelectedIndex = 0
        End If

        'set callsign to unsaved 
        blnCallsignSaved = False
        ' Reached only after all nested handlers from the resets above have returned, so it
        ' reports status for the fully resolved group.
        Check_Saved_Status()

    End Sub

    ''' <summary>
    ''' Row 4, right column, stored in A_G(3).Right. This is the last air-to-ground handler, and its
    ''' pass covers rows 1 to 3 after row 4's own Left and Center.
    ''' </summary>
    Private Sub cboAG4_Right_SelectedIndexChanged( _
                ByVal sender As System.Object, _
                ByVal e As System.EventArgs) _
                Handles cboAG4_Right.SelectedIndexChanged

        'unsaved setting check
        fclsMain.CampMFD.A_G(3).Right = MfdToInteger(cboAG4_Right.SelectedItem)

        'check for conflicting settings
        If cboAG4_Left.SelectedIndex = cboAG4_Right.SelectedIndex Then
            ' A reset here re-enters the row-4 left handler, which rewrites A_G(3).Left. The same
            ' row's stored slot can change while its right slot is being set.
            cboAG4_Left.SelectedIndex = 0
        End If
        If cboAG4_Center.SelectedIndex = cboAG4_Right.SelectedIndex Then
            cboAG4_Center.SelectedIndex = 0
        End If
        If cboAG1_Left.SelectedIndex = cboAG4_Right.SelectedIndex Then
            cboAG1_Left.SelectedIndex = 0
        End If
        If cboAG1_Center.SelectedIndex = cboAG4_Right.SelectedIndex Then
            cboAG1_Center.SelectedIndex = 0
        End If
        If cboAG1_Right.SelectedIndex = cboAG4_Right.SelectedIndex Then
            cboAG1_Right.SelectedIndex = 0
        End If
        If cboAG2_Left.SelectedIndex = cboAG4_Right.SelectedIndex Then
            cboAG2_Left.SelectedIndex = 0
        End If
        If cboAG2_Center.SelectedIndex = cboAG4_Right.SelectedIndex Then
            cboAG2_Center.SelectedIndex = 0
        End If
        If cboAG2_Right.SelectedIndex = cboAG4_Right.SelectedIndex Then
            cboAG2_Right.SelectedIndex = 0
        End If
        If cboAG3_Left.SelectedIndex = cboAG4_Right.SelectedIndex Then
            cboAG3_Left.SelectedIndex = 0
        End If
        If cboAG3_Center.SelectedIndex = cboAG4_Right.SelectedIndex Then
            cboAG3_Center.SelectedIndex = 0
        End If
        If cboAG3_Right.SelectedIndex = cboAG4_Right.SelectedIndex Then
            cboAG3_Right.SelectedIndex = 0
        End If

        'set callsign to unsaved 
        blnCallsignSaved = False
        ' Called after the flag is cleared so the check treats the air-to-ground change as
        ' unsaved.
        Check_Saved_Status()

    End Sub

    ''' <summary>
    ''' First air-to-air handler, stored in A_A(0).Left. Its pass covers only the twelve cboAA
    ''' combos and never reads the cboAG combos, so the two groups are deduplicated independently.
    ''' </summary>
    Private Sub cboAA1_Left_SelectedIndexChanged( _
                ByVal sender As System.Object, _
                ByVal e As System.EventArgs) _
                Handles cboAA1_Left.SelectedIndexChanged

        'unsaved setting check
        fclsMain.CampMFD.A_A(0).Left = MfdToInteger(cboAA1_Left.SelectedItem)

        'check for conflicting settings
        If cboAA1_Center.SelectedIndex = cboAA1_Left.SelectedIndex Then
            ' Assigning a different index raises cboAA1_Center_SelectedIndexChanged. That handler
            ' rewrites A_A(0).Center with the index-0 entry and then compares the air-to-air
            ' combos against 0.
            cboAA1_Center.SelectedIndex = 0
        End If
        If cboAA1_Right.SelectedIndex = cboAA1_Left.SelectedIndex Then
            cboAA1_Right.SelectedIndex = 0
        End If
        If cboAA2_Left.SelectedIndex = cboAA1_Left.SelectedIndex Then
            cboAA2_Left.SelectedIndex = 0
        End If
        If cboAA2_Center.SelectedIndex = cboAA1_Left.SelectedIndex Then
            cboAA2_Center.SelectedIndex = 0
        End If
        If cboAA2_Right.SelectedIndex = cboAA1_Left.SelectedIndex Then
            cboAA2_Right.SelectedIndex = 0
        End If
        If cboAA3_Left.SelectedIndex = cboAA1_Left.SelectedIndex Then
            cboAA3_Left.SelectedIndex = 0
        End If
        If cboAA3_Center.SelectedIndex = cboAA1_Left.SelectedIndex Then
            cboAA3_Center.SelectedIndex = 0
        End If
        If cboAA3_Right.SelectedIndex = cboAA1_Left.SelectedIndex Then
            cboAA3_Right.SelectedIndex = 0
        End If
        ' Row 4 of the air-to-air group is matched against A_A(0).Left's index like the others.
        ' The comparison is by position, so all cboAA lists must share one item order.
        If cboAA4_Left.SelectedIndex = cboAA1_Left.SelectedIndex Then
            cboAA4_Left.SelectedIndex = 0
        End If
        If cboAA4_Center.SelectedIndex = cboAA1_Left.SelectedIndex Then
            cboAA4_Center.SelectedIndex = 0
        End If
        If cboAA4_Right.SelectedIndex = cboAA1_Left.SelectedIndex Then
            cboAA4_Right.SelectedIndex = 0
        End If

        'set callsign to unsaved 
        blnCallsignSaved = False
        ' An air-to-air change marks the callsign unsaved in the same way as an air-to-ground one.
        Check_Saved_Status()

    End Sub

    ''' <summary>
    ''' Row 1, center column of the air-to-air group, stored in A_A(0).Center, with the same
    ''' write-then-clear order as the other handlers.
    ''' </summary>
    Private Sub cboAA1_Center_SelectedIndexChanged( _
                ByVal sender As System.Object, _
                ByVal e As System.EventArgs) _
                Handles cboAA1_Center.SelectedIndexChanged

        'unsaved setting check
        fclsMain.CampMFD.A_A(0).Center = MfdToInteger(cboAA1_Center.SelectedItem)

        'check for conflicting settings
        If cboAA1_Left.SelectedIndex = cboAA1_Center.SelectedIndex Then
            ' Example: Center is set to 3 while cboAA1_Left is 3. Left drops to 0, and its handler
            ' stores the index-0 entry in A_A(0).Left. Center stays at 3, because the nested pass
            ' only matches 0.
            cboAA1_Left.SelectedIndex = 0
        End If
        If cboAA1_Right.SelectedIndex = cboAA1_Center.SelectedIndex Then
            cboAA1_Right.SelectedIndex = 0
        End If
        If cboAA2_Left.SelectedIndex = cboAA1_Center.SelectedIndex Then
            cboAA2_Left.SelectedIndex = 0
        End If
        If cboAA2_Center.SelectedIndex = cboAA1_Center.SelectedIndex Then
            cboAA2_Center.SelectedIndex = 0
        End If
        If cboAA2_Right.SelectedIndex = cboAA1_Center.SelectedIndex Then
            cboAA2_Right.SelectedIndex = 0
        End If
        If cboAA3_Left.SelectedIndex = cboAA1_Center.SelectedIndex Then
            cboAA3_Left.SelectedIndex = 0
        End If
        If cboAA3_Center.SelectedIndex = cboAA1_Center.SelectedIndex Then
            cboAA3_Center.SelectedIndex = 0
        End If
        If cboAA3_Right.SelectedIndex = cboAA1_Center.SelectedIndex Then
            cboAA3_Right.SelectedIndex = 0
        End If
        If cboAA4_Left.SelectedIndex = cboAA1_Center.SelectedIndex Then
            cboAA4_Left.SelectedIndex = 0
        End If
        If cboAA4_Center.SelectedIndex = cboAA1_Center.SelectedIndex Then
            cboAA4_Center.SelectedIndex = 0
        End If
        If cboAA4_Right.SelectedIndex = cboAA1_Center.SelectedIndex Then
            cboAA4_Right.SelectedIndex = 0
        End If

        'set callsign to unsaved 
        blnCallsignSaved = False
        ' Runs after the pass, once more for each nested handler that a reset fired.
        Check_Saved_Status()

    End Sub

    ''' <summary>
    ''' Row 1, right column of the air-to-air group, stored in A_A(0).Right. If its index is 0,
    ''' every check matches only combos already at 0 and changes nothing.
    ''' </summary>
    Private Sub cboAA1_Right_SelectedIndexChanged( _
                ByVal sender As System.Object, _
                ByVal e As System.EventArgs) _
                Handles cboAA1_Right.SelectedIndexChanged

        'unsaved setting check
        fclsMain.CampMFD.A_A(0).Right = MfdToInteger(cboAA1_Right.SelectedItem)

        'check for conflicting settings
        If cboAA1_Left.SelectedIndex = cboAA1_Right.SelectedIndex Then
            ' A reset here re-enters the air-to-air left handler, which rewrites A_A(0).Left
            ' before this pass continues with Center and rows 2 to 4.
            cboAA1_Left.SelectedIndex = 0
        End If
        If cboAA1_Center.SelectedIndex = cboAA1_Right.SelectedIndex Then
            cboAA1_Center.SelectedIndex = 0
        End If
        If cboAA2_Left.SelectedIndex = cboAA1_Right.SelectedIndex Then
            cboAA2_Left.SelectedIndex = 0
        End If
        If cboAA2_Center.SelectedIndex = cboAA1_Right.SelectedIndex Then
            cboAA2_Center.SelectedIndex = 0
        End If
        If cboAA2_Right.SelectedIndex = cboAA1_Right.SelectedIndex Then
            cboAA2_Right.SelectedIndex = 0
        End If
        If cboAA3_Left.SelectedIndex = cboAA1_Right.SelectedIndex Then
            cboAA3_Left.SelectedIndex = 0
        End If
        If cboAA3_Center.SelectedIndex = cboAA1_Right.SelectedIndex Then
            cboAA3_Center.SelectedIndex = 0
        End If
        If cboAA3_Right.SelectedIndex = cboAA1_Right.SelectedIndex Then
            cboAA3_Right.SelectedIndex = 0
        End If
        If cboAA4_Left.SelectedIndex = cboAA1_Right.SelectedIndex Then
            cboAA4_Left.SelectedIndex = 0
        End If
        If cboAA4_Center.SelectedIndex = cboAA1_Right.SelectedIndex Then
            cboAA4_Center.SelectedIndex = 0
        End If
        If cboAA4_Right.SelectedIndex = cboAA1_Right.SelectedIndex Then
            cboAA4_Right.SelectedIndex = 0
        End If

        'set callsign to unsaved 
        blnCallsignSaved = False
        ' Called last, after the A_A write and every nested reset, so the reported status reflects
        ' the group as it now stands.
        Check_Saved_Status()

    End Sub

End Class
