' Handles edits on the CAMP MFD page of the DTC control, copying each choice straight into the
' shared fclsMain.CampMFD record and flagging the callsign data as unsaved. One combo handler
' writes the right-hand entry of the fourth S_J slot and then resets any other S_J combo holding
' the same list position to position 0, so a position stays in one box at a time. The other
' handlers serve groups of three check boxes (left, center, right) under A_G, A_A, NAV, MSL and
' DGF. Each group acts like a set of radio buttons and stores the choice as Csel 2, 1 or 0. Every
' handled change ends by setting blnCallsignSaved to False and then calling Check_Saved_Status.
#Region " Imports "

Option Explicit On
Option Strict On

Imports System.Math
Imports NATO_UTILS
Imports dbWDP
Imports CALLSIGN
Imports CoordConvert

#End Region ' Imports

Partial Public Class cntDTC
    Inherits UserControl

#Region " CAMP MFD Events "

#Region " SJ 1, 2 , 3, 4 "

    ''' <summary>
    ''' Runs whenever the fourth S_J right combo changes, whether the user picks an entry or code
    ''' sets its index. S_J index 3 is the fourth slot, so the array index is the slot number minus
    ''' one.
    ''' </summary>
    Private Sub cboSJ4_Right_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSJ4_Right.SelectedIndexChanged

        ' MfdToInteger turns the displayed entry into a number, and CByte narrows it for storage.
        ' CByte throws OverflowException for any result outside 0 to 255, so the values
        ' MfdToInteger returns must fit in a byte.
        fclsMain.CampMFD.S_J(3).Right = CByte(MfdToInteger(CStr(cboSJ4_Right.SelectedItem)))
        ' Duplicates are found by SelectedIndex, not by text, so this only catches equal entries
        ' when all twelve S_J lists hold the same items in the same order. For example, if
        ' position 4 is chosen here and SJ4 Left is also on 4, Left is reset to 0. Setting
        ' SelectedIndex raises that combo's own SelectedIndexChanged event when the index actually
        ' changes.
        If cboSJ4_Left.SelectedIndex = cboSJ4_Right.SelectedIndex Then cboSJ4_Left.SelectedIndex = 0
        If cboSJ4_Center.SelectedIndex = cboSJ4_Right.SelectedIndex Then cboSJ4_Center.SelectedIndex = 0

        ' The same sweep runs over SJ1, SJ2 and SJ3, so this box is compared against eleven others
        ' in all. If this box is itself at position 0, a match can only be a box already at 0, and
        ' resetting it to 0 changes nothing.
        If cboSJ1_Left.SelectedIndex = cboSJ4_Right.SelectedIndex Then cboSJ1_Left.SelectedIndex = 0
        If cboSJ1_Center.SelectedIndex = cboSJ4_Right.SelectedIndex Then cboSJ1_Center.SelectedIndex = 0
        If cboSJ1_Right.SelectedIndex = cboSJ4_Right.SelectedIndex Then cboSJ1_Right.SelectedIndex = 0

        ' Second slot row. Each line compares one box against the new index and resets it
        ' independently of the others, so several boxes can be reset by one change.
        If cboSJ2_Left.SelectedIndex = cboSJ4_Right.SelectedIndex Then cboSJ2_Left.SelectedIndex = 0
        If cboSJ2_Center.SelectedIndex = cboSJ4_Right.SelectedIndex Then cboSJ2_Center.SelectedIndex = 0
        If cboSJ2_Right.SelectedIndex = cboSJ4_Right.SelectedIndex Then cboSJ2_Right.SelectedIndex = 0

        ' Third slot row. This is the last of the sweep; the new value was already stored in
        ' S_J(3).Right before any reset ran.
        If cboSJ3_Left.SelectedIndex = cboSJ4_Right.SelectedIndex Then cboSJ3_Left.SelectedIndex = 0
        If cboSJ3_Center.SelectedIndex = cboSJ4_Right.SelectedIndex Then cboSJ3_Center.SelectedIndex = 0
        If cboSJ3_Right.SelectedIndex = cboSJ4_Right.SelectedIndex Then cboSJ3_Right.SelectedIndex = 0

        ' The unsaved flag is set first so that the status check that follows sees the edit as
        ' pending. This pair ends every handler in this file.
        blnCallsignSaved = False
        Check_Saved_Status()

    End Sub

#End Region ' SJ 1, 2, 3 ,4

#Region " A-G classes "

    ''' <summary>
    ''' Left box of the first A_G group. Checking it clears Center and Right and stores Csel 2.
    ''' Across every group the mapping is Left 2, Center 1, Right 0.
    ''' </summary>
    Private Sub chbAG_MFD1_1_CheckedChanged(sender As Object, e As EventArgs) Handles chbAG_MFD1_Left.CheckedChanged

        ' Only the change to Checked does anything. The Unchecked assignments below raise
        ' CheckedChanged on the sibling boxes, but their handlers fail this same test, so no loop
        ' occurs. Unchecking a box by hand leaves Csel at the value it last had.
        If chbAG_MFD1_Left.CheckState = CheckState.Checked Then
            chbAG_MFD1_Center.CheckState = CheckState.Unchecked
            chbAG_MFD1_Right.CheckState = CheckState.Unchecked
            ' A_G(0) belongs to the first MFD. The index is the MFD number minus one, so MFD4 uses
            ' A_G(3).
            fclsMain.CampMFD.A_G(0).Csel = 2

            ' This sits inside the If, so clearing a box never marks the data unsaved; only a new
            ' selection does.
            blnCallsignSaved = False
            Check_Saved_Status()
        End If

    End Sub

    ''' <summary>
    ''' Center box of the first A_G group; it stores Csel 1 and clears the other two boxes.
    ''' </summary>
    Private Sub chbAG_MFD1_2_CheckedChanged(sender As Object, e As EventArgs) Handles chbAG_MFD1_Center.CheckedChanged

        If chbAG_MFD1_Center.CheckState = CheckState.Checked Then
            chbAG_MFD1_Left.CheckState = CheckState.Unchecked
            chbAG_MFD1_Right.CheckState = CheckState.Unchecked
            ' Example: Left was checked, so Csel was 2. Checking Center unchecks Left, whose
            ' handler does nothing, and this line makes Csel 1.
            fclsMain.CampMFD.A_G(0).Csel = 1

            blnCallsignSaved = False
            Check_Saved_Status()
        End If

    End Sub

    ''' <summary>
    ''' Right box of the first A_G group; it stores Csel 0, the low end of the 0 to 2 range.
    ''' </summary>
    Private Sub chbAG_MFD1_3_CheckedChanged(sender As Object, e As EventArgs) Handles chbAG_MFD1_Right.CheckedChanged

        If chbAG_MFD1_Right.CheckState = CheckState.Checked Then
            chbAG_MFD1_Left.CheckState = CheckState.Unchecked
            chbAG_MFD1_Center.CheckState = CheckState.Unchecked
            ' Right maps to 0, so a freshly zeroed record reads the same as a Right selection.
            fclsMain.CampMFD.A_G(0).Csel = 0

            blnCallsignSaved = False
            Check_Saved_Status()
        End If

    End Sub

    ''' <summary>
    ''' The second MFD's A_G group follows the same three-box scheme, writing to A_G(1).
    ''' </summary>
    Private Sub chbAG_MFD2_1_CheckedChanged(sender As Object, e As EventArgs) Handles chbAG_MFD2_Left.CheckedChanged

        If chbAG_MFD2_Left.CheckState = CheckState.Checked Then
            chbAG_MFD2_Center.CheckState = CheckState.Unchecked
            chbAG_MFD2_Right.CheckState = CheckState.Unchecked
            ' Left gives 2 here as in every group, independent of the MFD number.
            fclsMain.CampMFD.A_G(1).Csel = 2

            blnCallsignSaved = False
            Check_Saved_Status()
        End If

    End Sub

    ''' <summary>
    ''' Center box of the second A_G group; it writes 1 to A_G(1).Csel.
    ''' </summary>
    Private Sub chbAG_MFD2_2_CheckedChanged(sender As Object, e As EventArgs) Handles chbAG_MFD2_Center.CheckedChanged

        If chbAG_MFD2_Center.CheckState = CheckState.Checked Then
            chbAG_MFD2_Left.CheckState = CheckState.Unchecked
            chbAG_MFD2_Right.CheckState = CheckState.Unchecked
            fclsMain.CampMFD.A_G(1).Csel = 1

            blnCallsignSaved = False
            Check_Saved_Status()
        End If

    End Sub

    ''' <summary>
    ''' Right box of the second A_G group; it writes 0 to A_G(1).Csel.
    ''' </summary>
    Private Sub chbAG_MFD2_3_CheckedChanged(sender As Object, e As EventArgs) Handles chbAG_MFD2_Right.CheckedChanged

        If chbAG_MFD2_Right.CheckState = CheckState.Checked Then
            chbAG_MFD2_Left.CheckState = CheckState.Unchecked
            chbAG_MFD2_Center.CheckState = CheckState.Unchecked
            fclsMain.CampMFD.A_G(1).Csel = 0

            blnCallsignSaved = False
            Check_Saved_Status()
        End If

    End Sub

    ''' <summary>
    ''' Third MFD's A_G group, stored in A_G(2). Checking Left writes 2.
    ''' </summary>
    Private Sub chbAG_MFD3_1_CheckedChanged(sender As Object, e As EventArgs) Handles chbAG_MFD3_Left.CheckedChanged

        If chbAG_MFD3_Left.CheckState = CheckState.Checked Then
            chbAG_MFD3_Center.CheckState = CheckState.Unchecked
            chbAG_MFD3_Right.CheckState = CheckState.Unchecked
            fclsMain.CampMFD.A_G(2).Csel = 2

            blnCallsignSaved = False
            Check_Saved_Status()
        End If

    End Sub

    ''' <summary>
    ''' Center box of the third A_G group; it writes 1.
    ''' </summary>
    Private Sub chbAG_MFD3_2_CheckedChanged(sender As Object, e As EventArgs) Handles chbAG_MFD3_Center.CheckedChanged

        If chbAG_MFD3_Center.CheckState = CheckState.Checked Then
            chbAG_MFD3_Left.CheckState = CheckState.Unchecked
            chbAG_MFD3_Right.CheckState = CheckState.Unchecked
            fclsMain.CampMFD.A_G(2).Csel = 1

            blnCallsignSaved = False
            Check_Saved_Status()
        End If

    End Sub

    ''' <summary>
    ''' Right box of the third A_G group; it writes 0.
    ''' </summary>
    Private Sub chbAG_MFD3_3_CheckedChanged(sender As Object, e As EventArgs) Handles chbAG_MFD3_Right.CheckedChanged

        If chbAG_MFD3_Right.CheckState = CheckState.Checked Then
            chbAG_MFD3_Left.CheckState = CheckState.Unchecked
            chbAG_MFD3_Center.CheckState = CheckState.Unchecked
            fclsMain.CampMFD.A_G(2).Csel = 0

            blnCallsignSaved = False
            Check_Saved_Status()
        End If

    End Sub

    ''' <summary>
    ''' Fourth MFD's A_G group, stored in A_G(3), the highest index these handlers touch.
    ''' </summary>
    Private Sub chbAG_MFD4_1_CheckedChanged(sender As Object, e As EventArgs) Handles chbAG_MFD4_Left.CheckedChanged

        If chbAG_MFD4_Left.CheckState = CheckState.Checked Then
            chbAG_MFD4_Center.CheckState = CheckState.Unchecked
            chbAG_MFD4_Right.CheckState = CheckState.Unchecked
            fclsMain.CampMFD.A_G(3).Csel = 2

            blnCallsignSaved = False
            Check_Saved_Status()
        End If

    End Sub

    ''' <summary>
    ''' Center box of the fourth A_G group; it writes 1 to A_G(3).Csel.
    ''' </summary>
    Private Sub chbAG_MFD4_2_CheckedChanged(sender As Object, e As EventArgs) Handles chbAG_MFD4_Center.CheckedChanged

        If chbAG_MFD4_Center.CheckState = CheckState.Checked Then
            chbAG_MFD4_Left.CheckState = CheckState.Unchecked
            chbAG_MFD4_Right.CheckState = CheckState.Unchecked
            fclsMain.CampMFD.A_G(3).Csel = 1

            blnCallsignSaved = False
            Check_Saved_Status()
        End If

    End Sub

    ''' <summary>
    ''' Right box of the fourth A_G group; it writes 0 to A_G(3).Csel.
    ''' </summary>
    Private Sub chbAG_MFD4_3_CheckedChanged(sender As Object, e As EventArgs) Handles chbAG_MFD4_Right.CheckedChanged

        If chbAG_MFD4_Right.CheckState = CheckState.Checked Then
            chbAG_MFD4_Left.CheckState = CheckState.Unchecked
            chbAG_MFD4_Center.CheckState = CheckState.Unchecked
            fclsMain.CampMFD.A_G(3).Csel = 0

            blnCallsignSaved = False
            Check_Saved_Status()
        End If

    End Sub

#End Region ' A-G classes

#Region " A-A classes "

    ''' <summary>
    ''' A_A groups repeat the A_G pattern exactly: for MFD n, the n-th group writes A_A(n-1).Csel as
    ''' Left 2, Center 1, Right 0.
    ''' </summary>
    Private Sub chbAA_MFD1_1_CheckedChanged(sender As Object, e As EventArgs) Handles chbAA_MFD1_Left.CheckedChanged

        ' As in every group, unchecking the siblings re-enters their handlers, which exit at this
        ' kind of test because their box is no longer checked.
        If chbAA_MFD1_Left.CheckState = CheckState.Checked Then
            chbAA_MFD1_Center.CheckState = CheckState.Unchecked
            chbAA_MFD1_Right.CheckState = CheckState.Unchecked
            fclsMain.CampMFD.A_A(0).Csel = 2

            blnCallsignSaved = False
            Check_Saved_Status()
        End If

    End Sub

    ''' <summary>
    ''' Center box of the first A_A group; it writes 1.
    ''' </summary>
    Private Sub chbAA_MFD1_2_CheckedChanged(sender As Object, e As EventArgs) Handles chbAA_MFD1_Center.CheckedChanged

        If chbAA_MFD1_Center.CheckState = CheckState.Checked Then
            chbAA_MFD1_Left.CheckState = CheckState.Unchecked
            chbAA_MFD1_Right.CheckState = CheckState.Unchecked
            fclsMain.CampMFD.A_A(0).Csel = 1

            blnCallsignSaved = False
            Check_Saved_Status()
        End If

    End Sub

    ''' <summary>
    ''' Right box of the first A_A group; it writes 0.
    ''' </summary>
    Private Sub chbAA_MFD1_3_CheckedChanged(sender As Object, e As EventArgs) Handles chbAA_MFD1_Right.CheckedChanged

        If chbAA_MFD1_Right.CheckState = CheckState.Checked Then
            chbAA_MFD1_Left.CheckState = CheckState.Unchecked
            chbAA_MFD1_Center.CheckState = CheckState.Unchecked
            fclsMain.CampMFD.A_A(0).Csel = 0

            blnCallsignSaved = False
            Check_Saved_Status()
        End If

    End Sub

    ''' <summary>
    ''' Second MFD's A_A group, stored in A_A(1). Checking Left writes 2.
    ''' </summary>
    Private Sub chbAA_MFD2_1_CheckedChanged(sender As Object, e As EventArgs) Handles chbAA_MFD2_Left.CheckedChanged

        If chbAA_MFD2_Left.CheckState = CheckState.Checked Then
            chbAA_MFD2_Center.CheckState = CheckState.Unchecked
            chbAA_MFD2_Right.CheckState = CheckState.Unchecked
            fclsMain.CampMFD.A_A(1).Csel = 2

            blnCallsignSaved = False
            Check_Saved_Status()
        End If

    End Sub

    ''' <summary>
    ''' Center box of the second A_A group; it writes 1.
    ''' </summary>
    Private Sub chbAA_MFD2_2_CheckedChanged(sender As Object, e As EventArgs) Handles chbAA_MFD2_Center.CheckedChanged

        If chbAA_MFD2_Center.CheckState = CheckState.Checked Then
            chbAA_MFD2_Left.CheckState = CheckState.Unchecked
            chbAA_MFD2_Right.CheckState = CheckState.Unchecked
            fclsMain.CampMFD.A_A(1).Csel = 1

            blnCallsignSaved = False
            Check_Saved_Status()
        End If

    End Sub

    ''' <summary>
    ''' Right box of the second A_A group; it writes 0.
    ''' </summary>
    Private Sub chbAA_MFD2_3_CheckedChanged(sender As Object, e As EventArgs) Handles chbAA_MFD2_Right.CheckedChanged

        If chbAA_MFD2_Right.CheckState = CheckState.Checked Then
            chbAA_MFD2_Left.CheckState = CheckState.Unchecked
            chbAA_MFD2_Center.CheckState = CheckState.Unchecked
            fclsMain.CampMFD.A_A(1).Csel = 0

            blnCallsignSaved = False
            Check_Saved_Status()
        End If

    End Sub

    ''' <summary>
    ''' Third MFD's A_A group, stored in A_A(2). Checking Left writes 2.
    ''' </summary>
    Private Sub chbAA_MFD3_1_CheckedChanged(sender As Object, e As EventArgs) Handles chbAA_MFD3_Left.CheckedChanged

        If chbAA_MFD3_Left.CheckState = CheckState.Checked Then
            chbAA_MFD3_Center.CheckState = CheckState.Unchecked
            chbAA_MFD3_Right.CheckState = CheckState.Unchecked
            fclsMain.CampMFD.A_A(2).Csel = 2

            blnCallsignSaved = False
            Check_Saved_Status()
        End If

    End Sub

    ''' <summary>
    ''' Center box of the third A_A group; it writes 1.
    ''' </summary>
    Private Sub chbAA_MFD3_2_CheckedChanged(sender As Object, e As EventArgs) Handles chbAA_MFD3_Center.CheckedChanged

        If chbAA_MFD3_Center.CheckState = CheckState.Checked Then
            chbAA_MFD3_Left.CheckState = CheckState.Unchecked
            chbAA_MFD3_Right.CheckState = CheckState.Unchecked
            fclsMain.CampMFD.A_A(2).Csel = 1

            blnCallsignSaved = False
            Check_Saved_Status()
        End If

    End Sub

    ''' <summary>
    ''' Right box of the third A_A group; it writes 0.
    ''' </summary>
    Private Sub chbAA_MFD3_3_CheckedChanged(sender As Object, e As EventArgs) Handles chbAA_MFD3_Right.CheckedChanged

        If chbAA_MFD3_Right.CheckState = CheckState.Checked Then
            chbAA_MFD3_Left.CheckState = CheckState.Unchecked
            chbAA_MFD3_Center.CheckState = CheckState.Unchecked
            fclsMain.CampMFD.A_A(2).Csel = 0

            blnCallsignSaved = False
            Check_Saved_Status()
        End If

    End Sub

    ''' <summary>
    ''' Fourth MFD's A_A group, stored in A_A(3). Checking Left writes 2.
    ''' </summary>
    Private Sub chbAA_MFD4_1_CheckedChanged(sender As Object, e As EventArgs) Handles chbAA_MFD4_Left.CheckedChanged

        If chbAA_MFD4_Left.CheckState = CheckState.Checked Then
            chbAA_MFD4_Center.CheckState = CheckState.Unchecked
            chbAA_MFD4_Right.CheckState = CheckState.Unchecked
            fclsMain.CampMFD.A_A(3).Csel = 2

            blnCallsignSaved = False
            Check_Saved_Status()
        End If

    End Sub

    ''' <summary>
    ''' Center box of the fourth A_A group; it writes 1.
    ''' </summary>
    Private Sub chbAA_MFD4_2_CheckedChanged(sender As Object, e As EventArgs) Handles chbAA_MFD4_Center.CheckedChanged

        If chbAA_MFD4_Center.CheckState = CheckState.Checked Then
            chbAA_MFD4_Left.CheckState = CheckState.Unchecked
            chbAA_MFD4_Right.CheckState = CheckState.Unchecked
            fclsMain.CampMFD.A_A(3).Csel = 1

            blnCallsignSaved = False
            Check_Saved_Status()
        End If

    End Sub

    ''' <summary>
    ''' Right box of the fourth A_A group; it writes 0.
    ''' </summary>
    Private Sub chbAA_MFD4_3_CheckedChanged(sender As Object, e As EventArgs) Handles chbAA_MFD4_Right.CheckedChanged

        If chbAA_MFD4_Right.CheckState = CheckState.Checked Then
            chbAA_MFD4_Left.CheckState = CheckState.Unchecked
            chbAA_MFD4_Center.CheckState = CheckState.Unchecked
            fclsMain.CampMFD.A_A(3).Csel = 0

            blnCallsignSaved = False
            Check_Saved_Status()
        End If

    End Sub

#End Region ' A-A classes

#Region " NAV classes "

    ''' <summary>
    ''' NAV groups use the same Left 2, Center 1, Right 0 mapping, with NAV(0) through NAV(3) for
    ''' MFD1 through MFD4.
    ''' </summary>
    Private Sub chbNAV_MFD1_1_CheckedChanged(sender As Object, e As EventArgs) Handles chbNAV_MFD1_Left.CheckedChanged

        If chbNAV_MFD1_Left.CheckState = CheckState.Checked Then
            chbNAV_MFD1_Center.CheckState = CheckState.Unchecked
            chbNAV_MFD1_Right.CheckState = CheckState.Unchecked
            ' For example, checking Left on MFD1 after Right was set changes NAV(0).Csel from 0 to
            ' 2 and unchecks Right.
            fclsMain.CampMFD.NAV(0).Csel = 2

            blnCallsignSaved = False
            Check_Saved_Status()
        End If

    End Sub

    ''' <summary>
    ''' Center box of the first NAV group; it writes 1.
    ''' </summary>
    Private Sub chbNAV_MFD1_2_CheckedChanged(sender As Object, e As EventArgs) Handles chbNAV_MFD1_Center.CheckedChanged

        If chbNAV_MFD1_Center.CheckState = CheckState.Checked Then
            chbNAV_MFD1_Left.CheckState = CheckState.Unchecked
            chbNAV_MFD1_Right.CheckState = CheckState.Unchecked
            fclsMain.CampMFD.NAV(0).Csel = 1

            blnCallsignSaved = False
            Check_Saved_Status()
        End If

    End Sub

    ''' <summary>
    ''' Right box of the first NAV group; it writes 0.
    ''' </summary>
    Private Sub chbNAV_MFD1_3_CheckedChanged(sender As Object, e As EventArgs) Handles chbNAV_MFD1_Right.CheckedChanged

        If chbNAV_MFD1_Right.CheckState = CheckState.Checked Then
            chbNAV_MFD1_Left.CheckState = CheckState.Unchecked
            chbNAV_MFD1_Center.CheckState = CheckState.Unchecked
            fclsMain.CampMFD.NAV(0).Csel = 0

            blnCallsignSaved = False
            Check_Saved_Status()
        End If

    End Sub

    ''' <summary>
    ''' Second MFD's NAV group, stored in NAV(1). Checking Left writes 2.
    ''' </summary>
    Private Sub chbNAV_MFD2_1_CheckedChanged(sender As Object, e As EventArgs) Handles chbNAV_MFD2_Left.CheckedChanged

        If chbNAV_MFD2_Left.CheckState = CheckState.Checked Then
            chbNAV_MFD2_Center.CheckState = CheckState.Unchecked
            chbNAV_MFD2_Right.CheckState = CheckState.Unchecked
            fclsMain.CampMFD.NAV(1).Csel = 2

            blnCallsignSaved = False
            Check_Saved_Status()
        End If

    End Sub

    ''' <summary>
    ''' Center box of the second NAV group; it writes 1.
    ''' </summary>
    Private Sub chbNAV_MFD2_2_CheckedChanged(sender As Object, e As EventArgs) Handles chbNAV_MFD2_Center.CheckedChanged

        If chbNAV_MFD2_Center.CheckState = CheckState.Checked Then
            chbNAV_MFD2_Left.CheckState = CheckState.Unchecked
            chbNAV_MFD2_Right.CheckState = CheckState.Unchecked
            fclsMain.CampMFD.NAV(1).Csel = 1

            blnCallsignSaved = False
            Check_Saved_Status()
        End If

    End Sub

    ''' <summary>
    ''' Right box of the second NAV group; it writes 0.
    ''' </summary>
    Private Sub chbNAV_MFD2_3_CheckedChanged(sender As Object, e As EventArgs) Handles chbNAV_MFD2_Right.CheckedChanged

        If chbNAV_MFD2_Right.CheckState = CheckState.Checked Then
            chbNAV_MFD2_Left.CheckState = CheckState.Unchecked
            chbNAV_MFD2_Center.CheckState = CheckState.Unchecked
            fclsMain.CampMFD.NAV(1).Csel = 0

            blnCallsignSaved = False
            Check_Saved_Status()
        End If

    End Sub

    ''' <summary>
    ''' Third MFD's NAV group, stored in NAV(2). Checking Left writes 2.
    ''' </summary>
    Private Sub chbNAV_MFD3_1_CheckedChanged(sender As Object, e As EventArgs) Handles chbNAV_MFD3_Left.CheckedChanged

        If chbNAV_MFD3_Left.CheckState = CheckState.Checked Then
            chbNAV_MFD3_Center.CheckState = CheckState.Unchecked
            chbNAV_MFD3_Right.CheckState = CheckState.Unchecked
            fclsMain.CampMFD.NAV(2).Csel = 2

            blnCallsignSaved = False
            Check_Saved_Status()
        End If

    End Sub

    ''' <summary>
    ''' Center box of the third NAV group; it writes 1.
    ''' </summary>
    Private Sub chbNAV_MFD3_2_CheckedChanged(sender As Object, e As EventArgs) Handles chbNAV_MFD3_Center.CheckedChanged

        If chbNAV_MFD3_Center.CheckState = CheckState.Checked Then
            chbNAV_MFD3_Left.CheckState = CheckState.Unchecked
            chbNAV_MFD3_Right.CheckState = CheckState.Unchecked
            fclsMain.CampMFD.NAV(2).Csel = 1

            blnCallsignSaved = False
            Check_Saved_Status()
        End If

    End Sub

    ''' <summary>
    ''' Right box of the third NAV group; it writes 0.
    ''' </summary>
    Private Sub chbNAV_MFD3_3_CheckedChanged(sender As Object, e As EventArgs) Handles chbNAV_MFD3_Right.CheckedChanged

        If chbNAV_MFD3_Right.CheckState = CheckState.Checked Then
            chbNAV_MFD3_Left.CheckState = CheckState.Unchecked
            chbNAV_MFD3_Center.CheckState = CheckState.Unchecked
            fclsMain.CampMFD.NAV(2).Csel = 0

            blnCallsignSaved = False
            Check_Saved_Status()
        End If

    End Sub

    ''' <summary>
    ''' Fourth MFD's NAV group, stored in NAV(3). Checking Left writes 2.
    ''' </summary>
    Private Sub chbNAV_MFD4_1_CheckedChanged(sender As Object, e As EventArgs) Handles chbNAV_MFD4_Left.CheckedChanged

        If chbNAV_MFD4_Left.CheckState = CheckState.Checked Then
            chbNAV_MFD4_Center.CheckState = CheckState.Unchecked
            chbNAV_MFD4_Right.CheckState = CheckState.Unchecked
            fclsMain.CampMFD.NAV(3).Csel = 2

            blnCallsignSaved = False
            Check_Saved_Status()
        End If

    End Sub

    ''' <summary>
    ''' Center box of the fourth NAV group; it writes 1.
    ''' </summary>
    Private Sub chbNAV_MFD4_2_CheckedChanged(sender As Object, e As EventArgs) Handles chbNAV_MFD4_Center.CheckedChanged

        If chbNAV_MFD4_Center.CheckState = CheckState.Checked Then
            chbNAV_MFD4_Left.CheckState = CheckState.Unchecked
            chbNAV_MFD4_Right.CheckState = CheckState.Unchecked
            fclsMain.CampMFD.NAV(3).Csel = 1

            blnCallsignSaved = False
            Check_Saved_Status()
        End If

    End Sub

    ''' <summary>
    ''' Right box of the fourth NAV group; it writes 0.
    ''' </summary>
    Private Sub chbNAV_MFD4_3_CheckedChanged(sender As Object, e As EventArgs) Handles chbNAV_MFD4_Right.CheckedChanged

        If chbNAV_MFD4_Right.CheckState = CheckState.Checked Then
            chbNAV_MFD4_Left.CheckState = CheckState.Unchecked
            chbNAV_MFD4_Center.CheckState = CheckState.Unchecked
            fclsMain.CampMFD.NAV(3).Csel = 0

            blnCallsignSaved = False
            Check_Saved_Status()
        End If

    End Sub

#End Region ' NAV classes

#Region " MSL classes "

    ''' <summary>
    ''' MSL groups follow the same scheme, with MSL(0) through MSL(3) for MFD1 through MFD4.
    ''' </summary>
    Private Sub chbMSL_MFD1_1_CheckedChanged(sender As Object, e As EventArgs) Handles chbMSL_MFD1_Left.CheckedChanged

        ' Programmatic changes also arrive here, so setting this box to Checked from code updates
        ' MSL(0).Csel and the saved status just as a click does.
        If chbMSL_MFD1_Left.CheckState = CheckState.Checked Then
            chbMSL_MFD1_Center.CheckState = CheckState.Unchecked
            chbMSL_MFD1_Right.CheckState = CheckState.Unchecked
            fclsMain.CampMFD.MSL(0).Csel = 2

            blnCallsignSaved = False
            Check_Saved_Status()
        End If

    End Sub

    ''' <summary>
    ''' Center box of the first MSL group; it writes 1.
    ''' </summary>
    Private Sub chbMSL_MFD1_2_CheckedChanged(sender As Object, e As EventArgs) Handles chbMSL_MFD1_Center.CheckedChanged

        If chbMSL_MFD1_Center.CheckState = CheckState.Checked Then
            chbMSL_MFD1_Left.CheckState = CheckState.Unchecked
            chbMSL_MFD1_Right.CheckState = CheckState.Unchecked
            fclsMain.CampMFD.MSL(0).Csel = 1

            blnCallsignSaved = False
            Check_Saved_Status()
        End If

    End Sub

    ''' <summary>
    ''' Right box of the first MSL group; it writes 0.
    ''' </summary>
    Private Sub chbMSL_MFD1_3_CheckedChanged(sender As Object, e As EventArgs) Handles chbMSL_MFD1_Right.CheckedChanged

        If chbMSL_MFD1_Right.CheckState = CheckState.Checked Then
            chbMSL_MFD1_Left.CheckState = CheckState.Unchecked
            chbMSL_MFD1_Center.CheckState = CheckState.Unchecked
            fclsMain.CampMFD.MSL(0).Csel = 0

            blnCallsignSaved = False
            Check_Saved_Status()
        End If

    End Sub

    ''' <summary>
    ''' Second MFD's MSL group, stored in MSL(1). Checking Left writes 2.
    ''' </summary>
    Private Sub chbMSL_MFD2_1_CheckedChanged(sender As Object, e As EventArgs) Handles chbMSL_MFD2_Left.CheckedChanged

        If chbMSL_MFD2_Left.CheckState = CheckState.Checked Then
            chbMSL_MFD2_Center.CheckState = CheckState.Unchecked
            chbMSL_MFD2_Right.CheckState = CheckState.Unchecked
            fclsMain.CampMFD.MSL(1).Csel = 2

            blnCallsignSaved = False
            Check_Saved_Status()
        End If

    End Sub

    ''' <summary>
    ''' Center box of the second MSL group; it writes 1.
    ''' </summary>
    Private Sub chbMSL_MFD2_2_CheckedChanged(sender As Object, e As EventArgs) Handles chbMSL_MFD2_Center.CheckedChanged

        If chbMSL_MFD2_Center.CheckState = CheckState.Checked Then
            chbMSL_MFD2_Left.CheckState = CheckState.Unchecked
            chbMSL_MFD2_Right.CheckState = CheckState.Unchecked
            fclsMain.CampMFD.MSL(1).Csel = 1

            blnCallsignSaved = False
            Check_Saved_Status()
        End If

    End Sub

    ''' <summary>
    ''' Right box of the second MSL group; it writes 0.
    ''' </summary>
    Private Sub chbMSL_MFD2_3_CheckedChanged(sender As Object, e As EventArgs) Handles chbMSL_MFD2_Right.CheckedChanged

        If chbMSL_MFD2_Right.CheckState = CheckState.Checked Then
            chbMSL_MFD2_Left.CheckState = CheckState.Unchecked
            chbMSL_MFD2_Center.CheckState = CheckState.Unchecked
            fclsMain.CampMFD.MSL(1).Csel = 0

            blnCallsignSaved = False
            Check_Saved_Status()
        End If

    End Sub

    ''' <summary>
    ''' Third MFD's MSL group, stored in MSL(2). Checking Left writes 2.
    ''' </summary>
    Private Sub chbMSL_MFD3_1_CheckedChanged(sender As Object, e As EventArgs) Handles chbMSL_MFD3_Left.CheckedChanged

        If chbMSL_MFD3_Left.CheckState = CheckState.Checked Then
            chbMSL_MFD3_Center.CheckState = CheckState.Unchecked
            chbMSL_MFD3_Right.CheckState = CheckState.Unchecked
            fclsMain.CampMFD.MSL(2).Csel = 2

            blnCallsignSaved = False
            Check_Saved_Status()
        End If

    End Sub

    ''' <summary>
    ''' Center box of the third MSL group; it writes 1.
    ''' </summary>
    Private Sub chbMSL_MFD3_2_CheckedChanged(sender As Object, e As EventArgs) Handles chbMSL_MFD3_Center.CheckedChanged

        If chbMSL_MFD3_Center.CheckState = CheckState.Checked Then
            chbMSL_MFD3_Left.CheckState = CheckState.Unchecked
            chbMSL_MFD3_Right.CheckState = CheckState.Unchecked
            fclsMain.CampMFD.MSL(2).Csel = 1

            blnCallsignSaved = False
            Check_Saved_Status()
        End If

    End Sub

    ''' <summary>
    ''' Right box of the third MSL group; it writes 0.
    ''' </summary>
    Private Sub chbMSL_MFD3_3_CheckedChanged(sender As Object, e As EventArgs) Handles chbMSL_MFD3_Right.CheckedChanged

        If chbMSL_MFD3_Right.CheckState = CheckState.Checked Then
            chbMSL_MFD3_Left.CheckState = CheckState.Unchecked
            chbMSL_MFD3_Center.CheckState = CheckState.Unchecked
            fclsMain.CampMFD.MSL(2).Csel = 0

            blnCallsignSaved = False
            Check_Saved_Status()
        End If

    End Sub

    ''' <summary>
    ''' Fourth MFD's MSL group, stored in MSL(3). Checking Left writes 2.
    ''' </summary>
    Private Sub chbMSL_MFD4_1_CheckedChanged(sender As Object, e As EventArgs) Handles chbMSL_MFD4_Left.CheckedChanged

        If chbMSL_MFD4_Left.CheckState = CheckState.Checked Then
            chbMSL_MFD4_Center.CheckState = CheckState.Unchecked
            chbMSL_MFD4_Right.CheckState = CheckState.Unchecked
            fclsMain.CampMFD.MSL(3).Csel = 2

            blnCallsignSaved = False
            Check_Saved_Status()
        End If

    End Sub

    ''' <summary>
    ''' Center box of the fourth MSL group; it writes 1.
    ''' </summary>
    Private Sub chbMSL_MFD4_2_CheckedChanged(sender As Object, e As EventArgs) Handles chbMSL_MFD4_Center.CheckedChanged

        If chbMSL_MFD4_Center.CheckState = CheckState.Checked Then
            chbMSL_MFD4_Left.CheckState = CheckState.Unchecked
            chbMSL_MFD4_Right.CheckState = CheckState.Unchecked
            fclsMain.CampMFD.MSL(3).Csel = 1

            blnCallsignSaved = False
            Check_Saved_Status()
        End If

    End Sub

    ''' <summary>
    ''' Right box of the fourth MSL group; it writes 0, closing the MSL block.
    ''' </summary>
    Private Sub chbMSL_MFD4_3_CheckedChanged(sender As Object, e As EventArgs) Handles chbMSL_MFD4_Right.CheckedChanged

        If chbMSL_MFD4_Right.CheckState = CheckState.Checked Then
            chbMSL_MFD4_Left.CheckState = CheckState.Unchecked
            chbMSL_MFD4_Center.CheckState = CheckState.Unchecked
            fclsMain.CampMFD.MSL(3).Csel = 0

            blnCallsignSaved = False
            Check_Saved_Status()
        End If

    End Sub

#End Region ' MSL classes

#Region " DGF classes "

    ''' <summary>
    ''' The first MFD's DGFT Left box writes to the DGF array, even though the controls are named
    ''' DGFT. Checking it clears its Center and Right boxes and stores Csel 2 in DGF(0).
    ''' </summary>
    Private Sub chbDGFT_MFD1_1_CheckedChanged(sender As Object, e As EventArgs) Handles chbDGFT_MFD1_Left.CheckedChanged

        ' As elsewhere, only the Checked state acts, so the Unchecked assignments to the siblings
        ' cannot bring control back here with a new value.
        If chbDGFT_MFD1_Left.CheckState = CheckState.Checked Then
            chbDGFT_MFD1_Center.CheckState = CheckState.Unchecked
            chbDGFT_MFD1_Right.CheckState = CheckState.Unchecked
            fclsMain.CampMFD.DGF(0).Csel = 2

            blnCallsignSaved = False
            Check_Saved_Status()
        End If

    End Sub

#End Region ' DGFT classes

#End Region ' CAMP MFD Events

End Class
