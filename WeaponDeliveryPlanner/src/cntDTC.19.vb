' Copies the campaign's MFD page setup from fclsMain into this control's combo boxes and check
' boxes, one routine per master mode (NAV, MSL, DGFT and S-J) plus one for the bullseye flag. Each
' mode routine reads four entries, indices 0 to 3, from its CampMFD array and writes entry n into
' the controls numbered n+1. Each entry's Left, Center and Right values are turned into text by
' MfdToString before being matched against a combo box's items. Its Csel integer picks which one
' of three check boxes is ticked. The routines only write to the form; nothing is read back into
' CampMFD here.
Partial Public Class cntDTC
    Inherits System.Windows.Forms.UserControl

#Region "MFD"
    ''' <summary>
    ''' Loads the four NAV MFD rows from fclsMain.CampMFD.NAV. Each row follows the same steps:
    ''' convert the three page values to text, select them in the row's three combo boxes, then tick
    ''' the check box that Csel points to. Setting SelectedIndex or SelectedItem raises the usual
    ''' WinForms selection events, so any attached handlers run while this routine is filling the
    ''' form.
    ''' </summary>
    Private Sub FillMFD_NAV()
        ' Array index 0 feeds the controls numbered 1. NAV must therefore hold at least four
        ' entries, or the reads of index 3 further down throw IndexOutOfRangeException.
        Dim _l As String = MfdToString(fclsMain.CampMFD.NAV(0).Left)
        Dim _c As String = MfdToString(fclsMain.CampMFD.NAV(0).Center)
        Dim _r As String = MfdToString(fclsMain.CampMFD.NAV(0).Right)
        ' Csel is a position code, not a page value. It is read together with the three pages so
        ' the whole row is loaded from one entry.
        Dim _m As Integer = fclsMain.CampMFD.NAV(0).Csel
        ' An empty conversion result selects the first list item instead of searching for a blank
        ' entry. This needs the combo box to hold at least one item, because SelectedIndex = 0 on
        ' an empty list throws ArgumentOutOfRangeException.
        If _l = "" Then
            cboNAV1_Left.SelectedIndex = 0
        Else
            ' The text is looked up among the combo box's items, so it has to equal one of the
            ' listed entries exactly for a visible selection to result.
            cboNAV1_Left.SelectedItem = _l
        End If
        If _c = "" Then
            cboNAV1_Center.SelectedIndex = 0
        Else
            cboNAV1_Center.SelectedItem = _c
        End If
        If _r = "" Then
            cboNAV1_Right.SelectedIndex = 0
        Else
            cboNAV1_Right.SelectedItem = _r
        End If
        ' The mapping runs from right to left: 0 ticks Right, 1 ticks Center and 2 ticks Left. For
        ' example, Csel = 2 ticks chbNAV_MFD1_Left.
        If _m = 0 Then
            ' Only the chosen box is set here. The other two keep whatever state they already had,
            ' so any clearing of them has to come from elsewhere, such as their own change
            ' handlers.
            chbNAV_MFD1_Right.CheckState = CheckState.Checked
        ElseIf _m = 1 Then
            chbNAV_MFD1_Center.CheckState = CheckState.Checked
        ElseIf _m = 2 Then
            chbNAV_MFD1_Left.CheckState = CheckState.Checked
        Else
            ' Any Csel outside 0 to 2, negative values included, clears all three boxes, so the
            ' row shows no selected position.
            chbNAV_MFD1_Left.CheckState = CheckState.Unchecked
            chbNAV_MFD1_Center.CheckState = CheckState.Unchecked
            chbNAV_MFD1_Right.CheckState = CheckState.Unchecked
        End If
        ' The same locals are reused for entry 1. Each one is overwritten before it is tested, so
        ' nothing carries over from row 1.
        _l = MfdToString(fclsMain.CampMFD.NAV(1).Left)
        _c = MfdToString(fclsMain.CampMFD.NAV(1).Center)
        _r = MfdToString(fclsMain.CampMFD.NAV(1).Right)
        ' Row 2 applies the same Csel rule: 0 ticks chbNAV_MFD2_Right, 1 ticks Center, 2 ticks
        ' Left, and anything else clears all three.
        _m = fclsMain.CampMFD.NAV(1).Csel
        If _l = "" Then
            cboNAV2_Left.SelectedIndex = 0
        Else
            cboNAV2_Left.SelectedItem = _l
        End If
        If _c = "" Then
            cboNAV2_Center.SelectedIndex = 0
        Else
            cboNAV2_Center.SelectedItem = _c
        End If
        If _r = "" Then
            cboNAV2_Right.SelectedIndex = 0
        Else
            cboNAV2_Right.SelectedItem = _r
        End If
        If _m = 0 Then
            chbNAV_MFD2_Right.CheckState = CheckState.Checked
        ElseIf _m = 1 Then
            chbNAV_MFD2_Center.CheckState = CheckState.Checked
        ElseIf _m = 2 Then
            chbNAV_MFD2_Left.CheckState = CheckState.Checked
        Else
            chbNAV_MFD2_Left.CheckState = CheckState.Unchecked
            chbNAV_MFD2_Center.CheckState = CheckState.Unchecked
            chbNAV_MFD2_Right.CheckState = CheckState.Unchecked
        End If
        ' Entry 2 fills the NAV row 3 controls using the same empty-string and Csel rules.
        _l = MfdToString(fclsMain.CampMFD.NAV(2).Left)
        _c = MfdToString(fclsMain.CampMFD.NAV(2).Center)
        _r = MfdToString(fclsMain.CampMFD.NAV(2).Right)
        _m = fclsMain.CampMFD.NAV(2).Csel
        If _l = "" Then
            cboNAV3_Left.SelectedIndex = 0
        Else
            cboNAV3_Left.SelectedItem = _l
        End If
        If _c = "" Then
            cboNAV3_Center.SelectedIndex = 0
        Else
            cboNAV3_Center.SelectedItem = _c
        End If
        If _r = "" Then
            cboNAV3_Right.SelectedIndex = 0
        Else
            cboNAV3_Right.SelectedItem = _r
        End If
        If _m = 0 Then
            chbNAV_MFD3_Right.CheckState = CheckState.Checked
        ElseIf _m = 1 Then
            chbNAV_MFD3_Center.CheckState = CheckState.Checked
        ElseIf _m = 2 Then
            chbNAV_MFD3_Left.CheckState = CheckState.Checked
        Else
            chbNAV_MFD3_Left.CheckState = CheckState.Unchecked
            chbNAV_MFD3_Center.CheckState = CheckState.Unchecked
            chbNAV_MFD3_Right.CheckState = CheckState.Unchecked
        End If
        ' Entry 3 is the last NAV entry read. Any entries past index 3 are ignored by this
        ' routine.
        _l = MfdToString(fclsMain.CampMFD.NAV(3).Left)
        _c = MfdToString(fclsMain.CampMFD.NAV(3).Center)
        _r = MfdToString(fclsMain.CampMFD.NAV(3).Right)
        _m = fclsMain.CampMFD.NAV(3).Csel
        If _l = "" Then
            cboNAV4_Left.SelectedIndex = 0
        Else
            cboNAV4_Left.SelectedItem = _l
        End If
        If _c = "" Then
            cboNAV4_Center.SelectedIndex = 0
        Else
            cboNAV4_Center.SelectedItem = _c
        End If
        If _r = "" Then
            cboNAV4_Right.SelectedIndex = 0
        Else
            cboNAV4_Right.SelectedItem = _r
        End If
        ' As in the earlier rows, a Csel of 0, 1 or 2 ticks one box without unticking the other
        ' two.
        If _m = 0 Then
            chbNAV_MFD4_Right.CheckState = CheckState.Checked
        ElseIf _m = 1 Then
            chbNAV_MFD4_Center.CheckState = CheckState.Checked
        ElseIf _m = 2 Then
            chbNAV_MFD4_Left.CheckState = CheckState.Checked
        Else
            chbNAV_MFD4_Left.CheckState = CheckState.Unchecked
            chbNAV_MFD4_Center.CheckState = CheckState.Unchecked
            chbNAV_MFD4_Right.CheckState = CheckState.Unchecked
        End If
    End Sub

    ''' <summary>
    ''' Loads the four MSL rows from fclsMain.CampMFD.MSL into the cboMSL and chbMSL_MFD controls,
    ''' in the same order and with the same rules as the NAV routine.
    ''' </summary>
    Private Sub FillMFD_MSL()
        ' MSL(0) goes to row 1. This array also needs four entries for the later reads to succeed.
        Dim _l As String = MfdToString(fclsMain.CampMFD.MSL(0).Left)
        Dim _c As String = MfdToString(fclsMain.CampMFD.MSL(0).Center)
        Dim _r As String = MfdToString(fclsMain.CampMFD.MSL(0).Right)
        ' Csel is held as an Integer so it can be compared against 0, 1 and 2 below.
        Dim _m As Integer = fclsMain.CampMFD.MSL(0).Csel
        ' A blank page falls back to item 0 of cboMSL1_Left, which requires that list to be
        ' non-empty.
        If _l = "" Then
            cboMSL1_Left.SelectedIndex = 0
        Else
            cboMSL1_Left.SelectedItem = _l
        End If
        If _c = "" Then
            cboMSL1_Center.SelectedIndex = 0
        Else
            cboMSL1_Center.SelectedItem = _c
        End If
        If _r = "" Then
            cboMSL1_Right.SelectedIndex = 0
        Else
            cboMSL1_Right.SelectedItem = _r
        End If
        ' Csel 0 maps to the right-hand box, matching the NAV rows.
        If _m = 0 Then
            chbMSL_MFD1_Right.CheckState = CheckState.Checked
        ElseIf _m = 1 Then
            chbMSL_MFD1_Center.CheckState = CheckState.Checked
        ElseIf _m = 2 Then
            chbMSL_MFD1_Left.CheckState = CheckState.Checked
        Else
            ' A Csel value other than 0, 1 or 2 leaves the MSL row 1 with no box ticked.
            chbMSL_MFD1_Left.CheckState = CheckState.Unchecked
            chbMSL_MFD1_Center.CheckState = CheckState.Unchecked
            chbMSL_MFD1_Right.CheckState = CheckState.Unchecked
        End If
        ' Row 2 is loaded from MSL(1). The variables are reassigned before use, so the row 1
        ' values cannot leak into it.
        _l = MfdToString(fclsMain.CampMFD.MSL(1).Left)
        _c = MfdToString(fclsMain.CampMFD.MSL(1).Center)
        _r = MfdToString(fclsMain.CampMFD.MSL(1).Right)
        _m = fclsMain.CampMFD.MSL(1).Csel
        If _l = "" Then
            cboMSL2_Left.SelectedIndex = 0
        Else
            cboMSL2_Left.SelectedItem = _l
        End If
        If _c = "" Then
            cboMSL2_Center.SelectedIndex = 0
        Else
            cboMSL2_Center.SelectedItem = _c
        End If
        If _r = "" Then
            cboMSL2_Right.SelectedIndex = 0
        Else
            cboMSL2_Right.SelectedItem = _r
        End If
        If _m = 0 Then
            chbMSL_MFD2_Right.CheckState = CheckState.Checked
        ElseIf _m = 1 Then
            chbMSL_MFD2_Center.CheckState = CheckState.Checked
        ElseIf _m = 2 Then
            chbMSL_MFD2_Left.CheckState = CheckState.Checked
        Else
            chbMSL_MFD2_Left.CheckState = CheckState.Unchecked
            chbMSL_MFD2_Center.CheckState = CheckState.Unchecked
            chbMSL_MFD2_Right.CheckState = CheckState.Unchecked
        End If
        ' MSL(2) fills row 3. Each of its Left, Center and Right values is checked for an empty
        ' string on its own, so a row can mix defaulted and matched boxes.
        _l = MfdToString(fclsMain.CampMFD.MSL(2).Left)
        _c = MfdToString(fclsMain.CampMFD.MSL(2).Center)
        _r = MfdToString(fclsMain.CampMFD.MSL(2).Right)
        _m = fclsMain.CampMFD.MSL(2).Csel
        If _l = "" Then
            cboMSL3_Left.SelectedIndex = 0
        Else
            cboMSL3_Left.SelectedItem = _l
        End If
        If _c = "" Then
            cboMSL3_Center.SelectedIndex = 0
        Else
            cboMSL3_Center.SelectedItem = _c
        End If
        If _r = "" Then
            cboMSL3_Right.SelectedIndex = 0
        Else
            cboMSL3_Right.SelectedItem = _r
        End If
        If _m = 0 Then
            chbMSL_MFD3_Right.CheckState = CheckState.Checked
        ElseIf _m = 1 Then
            chbMSL_MFD3_Center.CheckState = CheckState.Checked
        ElseIf _m = 2 Then
            chbMSL_MFD3_Left.CheckState = CheckState.Checked
        Else
            chbMSL_MFD3_Left.CheckState = CheckState.Unchecked
            chbMSL_MFD3_Center.CheckState = CheckState.Unchecked
            chbMSL_MFD3_Right.CheckState = CheckState.Unchecked
        End If
        ' MSL(3) fills row 4, completing the four MSL rows.
        _l = MfdToString(fclsMain.CampMFD.MSL(3).Left)
        _c = MfdToString(fclsMain.CampMFD.MSL(3).Center)
        _r = MfdToString(fclsMain.CampMFD.MSL(3).Right)
        _m = fclsMain.CampMFD.MSL(3).Csel
        If _l = "" Then
            cboMSL4_Left.SelectedIndex = 0
        Else
            cboMSL4_Left.SelectedItem = _l
        End If
        If _c = "" Then
            cboMSL4_Center.SelectedIndex = 0
        Else
            cboMSL4_Center.SelectedItem = _c
        End If
        If _r = "" Then
            cboMSL4_Right.SelectedIndex = 0
        Else
            cboMSL4_Right.SelectedItem = _r
        End If
        If _m = 0 Then
            chbMSL_MFD4_Right.CheckState = CheckState.Checked
        ElseIf _m = 1 Then
            chbMSL_MFD4_Center.CheckState = CheckState.Checked
        ElseIf _m = 2 Then
            chbMSL_MFD4_Left.CheckState = CheckState.Checked
        Else
            chbMSL_MFD4_Left.CheckState = CheckState.Unchecked
            chbMSL_MFD4_Center.CheckState = CheckState.Unchecked
            chbMSL_MFD4_Right.CheckState = CheckState.Unchecked
        End If
    End Sub

    ''' <summary>
    ''' Loads the four DGFT rows. The data comes from the CampMFD.DGF array, while the controls are
    ''' named cboDGFT and chbDGFT_MFD, so the array index and the control number differ by one here
    ''' just as in the other modes.
    ''' </summary>
    Private Sub FillMFD_DGFT()
        ' DGF(0) feeds the controls numbered 1. Like the other arrays, DGF must hold at least four
        ' entries.
        Dim _l As String = MfdToString(fclsMain.CampMFD.DGF(0).Left)
        Dim _c As String = MfdToString(fclsMain.CampMFD.DGF(0).Center)
        Dim _r As String = MfdToString(fclsMain.CampMFD.DGF(0).Right)
        ' For example, a Csel of 1 here ticks chbDGFT_MFD1_Center, and Left and Right are left
        ' unchanged.
        Dim _m As Integer = fclsMain.CampMFD.DGF(0).Csel
        ' Converting with MfdToString first lets the empty case pick item 0, while every other
        ' value is selected by its text.
        If _l = "" Then
            cboDGFT1_Left.SelectedIndex = 0
        Else
            cboDGFT1_Left.SelectedItem = _l
        End If
        If _c = "" Then
            cboDGFT1_Center.SelectedIndex = 0
        Else
            cboDGFT1_Center.SelectedItem = _c
        End If
        If _r = "" Then
            cboDGFT1_Right.SelectedIndex = 0
        Else
            cboDGFT1_Right.SelectedItem = _r
        End If
        ' The right-to-left ordering used in NAV and MSL applies here as well.
        If _m = 0 Then
            chbDGFT_MFD1_Right.CheckState = CheckState.Checked
        ElseIf _m = 1 Then
            chbDGFT_MFD1_Center.CheckState = CheckState.Checked
        ElseIf _m = 2 Then
            chbDGFT_MFD1_Left.CheckState = CheckState.Checked
        Else
            ' Out-of-range Csel values clear all three boxes of DGFT row 1.
            chbDGFT_MFD1_Left.CheckState = CheckState.Unchecked
            chbDGFT_MFD1_Center.CheckState = CheckState.Unchecked
            chbDGFT_MFD1_Right.CheckState = CheckState.Unchecked
        End If

        ' Entry 1 goes to the row 2 controls.
        _l = MfdToString(fclsMain.CampMFD.DGF(1).Left)
        _c = MfdToString(fclsMain.CampMFD.DGF(1).Center)
        _r = MfdToString(fclsMain.CampMFD.DGF(1).Right)
        _m = fclsMain.CampMFD.DGF(1).Csel
        If _l = "" Then
            cboDGFT2_Left.SelectedIndex = 0
        Else
            cboDGFT2_Left.SelectedItem = _l
        End If
        If _c = "" Then
            cboDGFT2_Center.SelectedIndex = 0
        Else
            cboDGFT2_Center.SelectedItem = _c
        End If
        If _r = "" Then
            cboDGFT2_Right.SelectedIndex = 0
        Else
            cboDGFT2_Right.SelectedItem = _r
        End If
        If _m = 0 Then
            chbDGFT_MFD2_Right.CheckState = CheckState.Checked
        ElseIf _m = 1 Then
            chbDGFT_MFD2_Center.CheckState = CheckState.Checked
        ElseIf _m = 2 Then
            chbDGFT_MFD2_Left.CheckState = CheckState.Checked
        Else
            chbDGFT_MFD2_Left.CheckState = CheckState.Unchecked
            chbDGFT_MFD2_Center.CheckState = CheckState.Unchecked
            chbDGFT_MFD2_Right.CheckState = CheckState.Unchecked
        End If

        ' Entry 2 goes to the row 3 controls.
        _l = MfdToString(fclsMain.CampMFD.DGF(2).Left)
        _c = MfdToString(fclsMain.CampMFD.DGF(2).Center)
        _r = MfdToString(fclsMain.CampMFD.DGF(2).Right)
        _m = fclsMain.CampMFD.DGF(2).Csel
        If _l = "" Then
            cboDGFT3_Left.SelectedIndex = 0
        Else
            cboDGFT3_Left.SelectedItem = _l
        End If
        If _c = "" Then
            cboDGFT3_Center.SelectedIndex = 0
        Else
            cboDGFT3_Center.SelectedItem = _c
        End If
        If _r = "" Then
            cboDGFT3_Right.SelectedIndex = 0
        Else
            cboDGFT3_Right.SelectedItem = _r
        End If
        If _m = 0 Then
            chbDGFT_MFD3_Right.CheckState = CheckState.Checked
        ElseIf _m = 1 Then
            chbDGFT_MFD3_Center.CheckState = CheckState.Checked
        ElseIf _m = 2 Then
            chbDGFT_MFD3_Left.CheckState = CheckState.Checked
        Else
            chbDGFT_MFD3_Left.CheckState = CheckState.Unchecked
            chbDGFT_MFD3_Center.CheckState = CheckState.Unchecked
            chbDGFT_MFD3_Right.CheckState = CheckState.Unchecked
        End If

        ' Entry 3 goes to row 4, which is the last DGFT row.
        _l = MfdToString(fclsMain.CampMFD.DGF(3).Left)
        _c = MfdToString(fclsMain.CampMFD.DGF(3).Center)
        _r = MfdToString(fclsMain.CampMFD.DGF(3).Right)
        _m = fclsMain.CampMFD.DGF(3).Csel
        If _l = "" Then
            cboDGFT4_Left.SelectedIndex = 0
        Else
            cboDGFT4_Left.SelectedItem = _l
        End If
        If _c = "" Then
            cboDGFT4_Center.SelectedIndex = 0
        Else
            cboDGFT4_Center.SelectedItem = _c
        End If
        If _r = "" Then
            cboDGFT4_Right.SelectedIndex = 0
        Else
            cboDGFT4_Right.SelectedItem = _r
        End If
        ' Csel 0, 1 and 2 tick Right, Center and Left in that order. Any other value clears the
        ' row.
        If _m = 0 Then
            chbDGFT_MFD4_Right.CheckState = CheckState.Checked
        ElseIf _m = 1 Then
            chbDGFT_MFD4_Center.CheckState = CheckState.Checked
        ElseIf _m = 2 Then
            chbDGFT_MFD4_Left.CheckState = CheckState.Checked
        Else
            chbDGFT_MFD4_Left.CheckState = CheckState.Unchecked
            chbDGFT_MFD4_Center.CheckState = CheckState.Unchecked
            chbDGFT_MFD4_Right.CheckState = CheckState.Unchecked
        End If
    End Sub

    ''' <summary>
    ''' Loads the four S-J rows from the CampMFD.S_J array into the cboSJ and chbSJ_MFD controls,
    ''' using the same per-row steps as the other three mode routines.
    ''' </summary>
    Private Sub FillMFD_SJ()
        ' S_J(0) feeds row 1. The controls drop the underscore that the array name uses.
        Dim _l As String = MfdToString(fclsMain.CampMFD.S_J(0).Left)
        Dim _c As String = MfdToString(fclsMain.CampMFD.S_J(0).Center)
        Dim _r As String = MfdToString(fclsMain.CampMFD.S_J(0).Right)
        ' This row's Csel decides which of the three chbSJ_MFD1 boxes is ticked.
        Dim _m As Integer = fclsMain.CampMFD.S_J(0).Csel
        ' An empty result picks the first item, so cboSJ1_Left must have at least one entry.
        If _l = "" Then
            cboSJ1_Left.SelectedIndex = 0
        Else
            cboSJ1_Left.SelectedItem = _l
        End If
        If _c = "" Then
            cboSJ1_Center.SelectedIndex = 0
        Else
            cboSJ1_Center.SelectedItem = _c
        End If
        If _r = "" Then
            cboSJ1_Right.SelectedIndex = 0
        Else
            cboSJ1_Right.SelectedItem = _r
        End If
        ' The mapping is unchanged from the other modes: 0 ticks Right, 1 ticks Center, 2 ticks
        ' Left.
        If _m = 0 Then
            chbSJ_MFD1_Right.CheckState = CheckState.Checked
        ElseIf _m = 1 Then
            chbSJ_MFD1_Center.CheckState = CheckState.Checked
        ElseIf _m = 2 Then
            chbSJ_MFD1_Left.CheckState = CheckState.Checked
        Else
            ' Any other Csel clears all three S-J row 1 boxes.
            chbSJ_MFD1_Left.CheckState = CheckState.Unchecked
            chbSJ_MFD1_Center.CheckState = CheckState.Unchecked
            chbSJ_MFD1_Right.CheckState = CheckState.Unchecked
        End If

        ' S_J(1) fills row 2.
        _l = MfdToString(fclsMain.CampMFD.S_J(1).Left)
        _c = MfdToString(fclsMain.CampMFD.S_J(1).Center)
        _r = MfdToString(fclsMain.CampMFD.S_J(1).Right)
        _m = fclsMain.CampMFD.S_J(1).Csel
        If _l = "" Then
            cboSJ2_Left.SelectedIndex = 0
        Else
            cboSJ2_Left.SelectedItem = _l
        End If
        If _c = "" Then
            cboSJ2_Center.SelectedIndex = 0
        Else
            cboSJ2_Center.SelectedItem = _c
        End If
        If _r = "" Then
            cboSJ2_Right.SelectedIndex = 0
        Else
            cboSJ2_Right.SelectedItem = _r
        End If
        If _m = 0 Then
            chbSJ_MFD2_Right.CheckState = CheckState.Checked
        ElseIf _m = 1 Then
            chbSJ_MFD2_Center.CheckState = CheckState.Checked
        ElseIf _m = 2 Then
            chbSJ_MFD2_Left.CheckState = CheckState.Checked
        Else
            chbSJ_MFD2_Left.CheckState = CheckState.Unchecked
            chbSJ_MFD2_Center.CheckState = CheckState.Unchecked
            chbSJ_MFD2_Right.CheckState = CheckState.Unchecked
        End If

        ' S_J(2) fills row 3.
        _l = MfdToString(fclsMain.CampMFD.S_J(2).Left)
        _c = MfdToString(fclsMain.CampMFD.S_J(2).Center)
        _r = MfdToString(fclsMain.CampMFD.S_J(2).Right)
        _m = fclsMain.CampMFD.S_J(2).Csel
        If _l = "" Then
            cboSJ3_Left.SelectedIndex = 0
        Else
            cboSJ3_Left.SelectedItem = _l
        End If
        If _c = "" Then
            cboSJ3_Center.SelectedIndex = 0
        Else
            cboSJ3_Center.SelectedItem = _c
        End If
        If _r = "" Then
            cboSJ3_Right.SelectedIndex = 0
        Else
            cboSJ3_Right.SelectedItem = _r
        End If
        If _m = 0 Then
            chbSJ_MFD3_Right.CheckState = CheckState.Checked
        ElseIf _m = 1 Then
            chbSJ_MFD3_Center.CheckState = CheckState.Checked
        ElseIf _m = 2 Then
            chbSJ_MFD3_Left.CheckState = CheckState.Checked
        Else
            chbSJ_MFD3_Left.CheckState = CheckState.Unchecked
            chbSJ_MFD3_Center.CheckState = CheckState.Unchecked
            chbSJ_MFD3_Right.CheckState = CheckState.Unchecked
        End If

        ' S_J(3) fills row 4. It is the final entry read from this array.
        _l = MfdToString(fclsMain.CampMFD.S_J(3).Left)
        _c = MfdToString(fclsMain.CampMFD.S_J(3).Center)
        _r = MfdToString(fclsMain.CampMFD.S_J(3).Right)
        _m = fclsMain.CampMFD.S_J(3).Csel
        If _l = "" Then
            cboSJ4_Left.SelectedIndex = 0
        Else
            cboSJ4_Left.SelectedItem = _l
        End If
        If _c = "" Then
            cboSJ4_Center.SelectedIndex = 0
        Else
            cboSJ4_Center.SelectedItem = _c
        End If
        If _r = "" Then
            cboSJ4_Right.SelectedIndex = 0
        Else
            cboSJ4_Right.SelectedItem = _r
        End If
        ' As in every row, ticking the selected box does not untick its neighbours.
        If _m = 0 Then
            chbSJ_MFD4_Right.CheckState = CheckState.Checked
        ElseIf _m = 1 Then
            chbSJ_MFD4_Center.CheckState = CheckState.Checked
        ElseIf _m = 2 Then
            chbSJ_MFD4_Left.CheckState = CheckState.Checked
        Else
            chbSJ_MFD4_Left.CheckState = CheckState.Unchecked
            chbSJ_MFD4_Center.CheckState = CheckState.Unchecked
            chbSJ_MFD4_Right.CheckState = CheckState.Unchecked
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the bullseye flag from fclsMain.CampBullsEye onto chbBullseye, so it can be called
    ''' on its own alongside the MFD fill routines.
    ''' </summary>
    Private Sub FillBullseye()
        ' A True flag ticks the box and a False flag unticks it. The box is always set explicitly,
        ' so no earlier state survives.
        If fclsMain.CampBullsEye.BullseyeInfoOnMFD Then
            chbBullseye.CheckState = CheckState.Checked
        Else
            ' The box is set to Unchecked rather than Indeterminate, so only the two plain states
            ' ever result from this routine.
            chbBullseye.CheckState = CheckState.Unchecked
        End If
    End Sub

#End Region

End Class
