Partial Public Class cntDTC
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Fills the fifteen threat rows of the panel with north, east, elevation, range and name,
    ''' colouring each range and name. It then shows or hides the two warning notes. Every row is
    ''' rewritten on each call, so calling it again after the data changes refreshes the whole
    ''' panel.
    ''' </summary>
    Public Sub FillLabelsPPT()
        ' Or evaluates both sides. If either this control or the main form is not loaded yet,
        ' nothing is touched: the labels keep what they showed before, and the notes keep their
        ' visibility.
        If blnLoaded = False Or fclsMain.blnLoaded = False Then Exit Sub
        ' Both flags start false on every call and are only ever set to true inside the rows. One
        ' flagged row out of fifteen is enough to show its note, and a call with no flagged rows
        ' hides the note again.
        Dim RangeWarning As Boolean = False
        ' TypeWarning is kept apart from RangeWarning, so a single row can raise both notes. A row
        ' with a blank name still goes through the range comparison, with GetSAMRng given that
        ' blank name.
        Dim TypeWarning As Boolean = False
        ' These three values are reused for every row. Each row assigns all of them before reading
        ' them, so nothing carries over from one row to the next.
        Dim tmpnm As Single
        ' tmpsamrng holds the looked-up range, already scaled to the display unit. It is never
        ' shown and exists only so dtmp can be computed. Each row overwrites it before using it.
        Dim tmpsamrng As Single
        ' dtmp is the unsigned gap between the shown range and the looked-up one, so a short range
        ' counts the same as a long one. Example: 7.4 or 8.6 against a known 8.0 both give 0.6,
        ' and both turn orange.
        Dim dtmp As Single

        ' When blnCamp_TE is set, the campaign table is used; otherwise the mission table is used.
        ' Both branches read entries 0 to 14 in fixed order into rows 1 to 15, so whichever table
        ' is active must hold at least fifteen entries.
        If blnCamp_TE Then
            ' North and East go into their labels as stored, with no rounding, unit mark or colour
            ' change, unlike the elevation, range and name cells of the same row. Neither value
            ' takes part in any check, so they can never raise a note.
            lblPPT_N_1.Text = fclsMain.tblCampPPT(0).North
            ' The Text of every cell is replaced on every call. An entry with empty fields
            ' therefore clears whatever that row showed last time, rather than leaving the old
            ' text in place.
            lblPPT_E_1.Text = fclsMain.tblCampPPT(0).East
            ' The value is rounded to a whole number first and Abs is applied after, so the sign
            ' of FalconZ is dropped and only the magnitude is shown, followed by a foot mark.
            ' Math.Round with no mode given rounds halves to even, so -1234.5 gives -1234 and
            ' shows as 1234'.
            lblPPT_Elv_1.Text = Math.Abs(Math.Round(fclsMain.tblCampPPT(0).FalconZ, 0)) & "'"
            ' GetSAMRng is looked up by the point's Name and scaled by the same P.FT_TO_NM factor
            ' as FalconRNG on the next line, so both sides of the comparison get the same scaling.
            ' It is called even when Name is empty.
            tmpsamrng = (fclsMain.GetSAMRng(fclsMain.tblCampPPT(0).Name) * P.FT_TO_NM)
            ' FalconRNG is the point's own range and is the figure shown. The looked-up range is
            ' only used for the comparison and is never displayed.
            tmpnm = fclsMain.tblCampPPT(0).FalconRNG * P.FT_TO_NM
            ' Both operands are in the same scaled unit before the subtraction, so the 0.5
            ' tolerance below is measured in nm, not in the table's raw units. Example: a shown
            ' 12.2 against a looked-up 11.5 gives 0.7, which is flagged.
            dtmp = Math.Abs(tmpnm - tmpsamrng)
            ' The "0.0" format always shows one decimal, so 8 becomes 8.0. The decimal separator
            ' follows the current culture.
            lblPPT_RNG_1.Text = Format(tmpnm, "0.0") & "nm"
            ' The test uses the unrounded values, not the one-decimal text, so two rows that show
            ' the same figure can still get different colours. Example: 8.6 against a known 8.0
            ' gives 0.6 and turns orange, while 8.3 against 8.0 gives 0.3 and stays white. A
            ' difference of exactly 0.5 is not flagged.
            If dtmp > 0.5 Then
                ' Once set, RangeWarning is never cleared during the call. Later rows that pass
                ' cannot hide a note raised by an earlier row, and a flagged row 15 counts as much
                ' as a flagged row 1.
                RangeWarning = True
                ' Only rows that take this path set RangeWarning, which later makes the range note
                ' visible.
                lblPPT_RNG_1.ForeColor = Color.Orange
            Else
                ' The colour is set on both paths because the labels keep their state between
                ' calls. Without this reset, a row that turned orange once would stay orange after
                ' its range came back within 0.5.
                lblPPT_RNG_1.ForeColor = Color.White
            End If
            ' In Visual Basic a Nothing string compares equal to "", so a point whose Name is
            ' Nothing also takes the red branch and shows its Code. A blank or missing name is
            ' what raises the type note; a name that GetSAMRng does not know does not.
            If fclsMain.tblCampPPT(0).Name <> "" Then
                ' The name is copied verbatim. A name made only of spaces is not equal to the
                ' empty string, so it shows in white and raises no type note, even though nothing
                ' readable appears in the cell.
                lblPPT_Name_1.Text = fclsMain.tblCampPPT(0).Name
                ' The name colour is reset to white for the same reason as the range colour;
                ' without this, a row that was red once would stay red.
                lblPPT_Name_1.ForeColor = Color.White
            Else
                ' Only rows that take this path set TypeWarning. The Code is shown in place of the
                ' blank name so the row still identifies its point.
                TypeWarning = True
                ' Code is read only on this path, so rows that have a name never show it. If Code
                ' is also empty, the cell stays blank but still turns red, and the type note is
                ' still raised.
                lblPPT_Name_1.Text = fclsMain.tblCampPPT(0).Code
                ' Orange only ever appears on range labels and red only on name labels, so the
                ' colour alone tells which check a row failed. The first call overwrites whatever
                ' colour these labels had at design time.
                lblPPT_Name_1.ForeColor = Color.Red
            End If
            ' Row 2 repeats the row 1 steps with entry 1. Each later row n uses entry n − 1 and
            ' the labels ending in _n. A change to one row has to be made in all fifteen rows and
            ' in the mission branch as well.
            lblPPT_N_2.Text = fclsMain.tblCampPPT(1).North
            ' If reading an entry throws partway, the rows before it already show new values.
            ' Later rows, LabelVisCheckPpt and both notes are left as they were, because nothing
            ' in this method catches the error.
            lblPPT_E_2.Text = fclsMain.tblCampPPT(1).East
            ' Rounding happens before Abs. Example: a FalconZ of 2999.6 rounds to 3000 and shows
            ' 3000'; a FalconZ of -0.4 rounds to zero and shows 0'.
            lblPPT_Elv_2.Text = Math.Abs(Math.Round(fclsMain.tblCampPPT(1).FalconZ, 0)) & "'"
            ' GetSAMRng depends only on Name. Two entries with the same name are therefore checked
            ' against the same looked-up figure, yet their own FalconRNG values can differ, so one
            ' can be white and the other orange.
            tmpsamrng = (fclsMain.GetSAMRng(fclsMain.tblCampPPT(1).Name) * P.FT_TO_NM)
            tmpnm = fclsMain.tblCampPPT(1).FalconRNG * P.FT_TO_NM
            dtmp = Math.Abs(tmpnm - tmpsamrng)
            ' Format rounds only the text. Example: 12.34 shows 12.3nm and a zero range shows
            ' 0.0nm. Unlike elevation, a negative range keeps its minus sign here, so -3 shows as
            ' -3.0nm.
            lblPPT_RNG_2.Text = Format(tmpnm, "0.0") & "nm"
            ' The 0.5 limit is written out separately in each of the fifteen rows of both
            ' branches. Changing the tolerance means editing all thirty comparisons.
            If dtmp > 0.5 Then
                RangeWarning = True
                lblPPT_RNG_2.ForeColor = Color.Orange
            Else
                lblPPT_RNG_2.ForeColor = Color.White
            End If
            If fclsMain.tblCampPPT(1).Name <> "" Then
                lblPPT_Name_2.Text = fclsMain.tblCampPPT(1).Name
                lblPPT_Name_2.ForeColor = Color.White
            Else
                TypeWarning = True
                lblPPT_Name_2.Text = fclsMain.tblCampPPT(1).Code
                lblPPT_Name_2.ForeColor = Color.Red
            End If
            ' The entry index is always one less than the label suffix, so entry 2 feeds the _3
            ' labels. A slip in either number would show one point's data in another point's row
            ' without any error being raised.
            lblPPT_N_3.Text = fclsMain.tblCampPPT(2).North
            lblPPT_E_3.Text = fclsMain.tblCampPPT(2).East
            ' The & operator turns the rounded number into plain text with no thousands separator.
            ' Example: an elevation of 12000 shows as 12000', with no grouping mark.
            lblPPT_Elv_3.Text = Math.Abs(Math.Round(fclsMain.tblCampPPT(2).FalconZ, 0)) & "'"
            ' GetSAMRng runs once per row whether or not its answer changes anything on screen, so
            ' every refresh makes fifteen lookups. Its result feeds only dtmp and the range
            ' colour.
            tmpsamrng = (fclsMain.GetSAMRng(fclsMain.tblCampPPT(2).Name) * P.FT_TO_NM)
            tmpnm = fclsMain.tblCampPPT(2).FalconRNG * P.FT_TO_NM
            dtmp = Math.Abs(tmpnm - tmpsamrng)
            lblPPT_RNG_3.Text = Format(tmpnm, "0.0") & "nm"
            If dtmp > 0.5 Then
                RangeWarning = True
                lblPPT_RNG_3.ForeColor = Color.Orange
            Else
                lblPPT_RNG_3.ForeColor = Color.White
            End If
            If fclsMain.tblCampPPT(2).Name <> "" Then
                lblPPT_Name_3.Text = fclsMain.tblCampPPT(2).Name
                lblPPT_Name_3.ForeColor = Color.White
            Else
                TypeWarning = True
                lblPPT_Name_3.Text = fclsMain.tblCampPPT(2).Code
                lblPPT_Name_3.ForeColor = Color.Red
            End If
            lblPPT_N_4.Text = fclsMain.tblCampPPT(3).North
            lblPPT_E_4.Text = fclsMain.tblCampPPT(3).East
            lblPPT_Elv_4.Text = Math.Abs(Math.Round(fclsMain.tblCampPPT(3).FalconZ, 0)) & "'"
            tmpsamrng = (fclsMain.GetSAMRng(fclsMain.tblCampPPT(3).Name) * P.FT_TO_NM)
            tmpnm = fclsMain.tblCampPPT(3).FalconRNG * P.FT_TO_NM
            dtmp = Math.Abs(tmpnm - tmpsamrng)
            lblPPT_RNG_4.Text = Format(tmpnm, "0.0") & "nm"
            If dtmp > 0.5 Then
                RangeWarning = True
                lblPPT_RNG_4.ForeColor = Color.Orange
            Else
                lblPPT_RNG_4.ForeColor = Color.White
            End If
            If fclsMain.tblCampPPT(3).Name <> "" Then
                lblPPT_Name_4.Text = fclsMain.tblCampPPT(3).Name
                lblPPT_Name_4.ForeColor = Color.White
            Else
                ' Setting TypeWarning here has no effect on this row's range colour. It only
                ' decides the type note's visibility after all fifteen rows are done.
                TypeWarning = True
                lblPPT_Name_4.Text = fclsMain.tblCampPPT(3).Code
                lblPPT_Name_4.ForeColor = Color.Red
            End If
            ' Rows 5 to 15 repeat the row 1 steps exactly. Comparing an edited row against row 1,
            ' line by line, is the quickest way to confirm the change reached every row.
            lblPPT_N_5.Text = fclsMain.tblCampPPT(4).North
            lblPPT_E_5.Text = fclsMain.tblCampPPT(4).East
            lblPPT_Elv_5.Text = Math.Abs(Math.Round(fclsMain.tblCampPPT(4).FalconZ, 0)) & "'"
            tmpsamrng = (fclsMain.GetSAMRng(fclsMain.tblCampPPT(4).Name) * P.FT_TO_NM)
            tmpnm = fclsMain.tblCampPPT(4).FalconRNG * P.FT_TO_NM
            dtmp = Math.Abs(tmpnm - tmpsamrng)
            lblPPT_RNG_5.Text = Format(tmpnm, "0.0") & "nm"
            If dtmp > 0.5 Then
                RangeWarning = True
                lblPPT_RNG_5.ForeColor = Color.Orange
            Else
                lblPPT_RNG_5.ForeColor = Color.White
            End If
            If fclsMain.tblCampPPT(4).Name <> "" Then
                lblPPT_Name_5.Text = fclsMain.tblCampPPT(4).Name
                lblPPT_Name_5.ForeColor = Color.White
            Else
                TypeWarning = True
                lblPPT_Name_5.Text = fclsMain.tblCampPPT(4).Code
                lblPPT_Name_5.ForeColor = Color.Red
            End If
            ' Only the range and name cells ever change colour. North, East and elevation keep
            ' their design-time colour on every call.
            lblPPT_N_6.Text = fclsMain.tblCampPPT(5).North
            lblPPT_E_6.Text = fclsMain.tblCampPPT(5).East
            lblPPT_Elv_6.Text = Math.Abs(Math.Round(fclsMain.tblCampPPT(5).FalconZ, 0)) & "'"
            tmpsamrng = (fclsMain.GetSAMRng(fclsMain.tblCampPPT(5).Name) * P.FT_TO_NM)
            tmpnm = fclsMain.tblCampPPT(5).FalconRNG * P.FT_TO_NM
            dtmp = Math.Abs(tmpnm - tmpsamrng)
            lblPPT_RNG_6.Text = Format(tmpnm, "0.0") & "nm"
            If dtmp > 0.5 Then
                RangeWarning = True
                lblPPT_RNG_6.ForeColor = Color.Orange
            Else
                lblPPT_RNG_6.ForeColor = Color.White
            End If
            If fclsMain.tblCampPPT(5).Name <> "" Then
                lblPPT_Name_6.Text = fclsMain.tblCampPPT(5).Name
                lblPPT_Name_6.ForeColor = Color.White
            Else
                TypeWarning = True
                lblPPT_Name_6.Text = fclsMain.tblCampPPT(5).Code
                lblPPT_Name_6.ForeColor = Color.Red
            End If
            lblPPT_N_7.Text = fclsMain.tblCampPPT(6).North
            lblPPT_E_7.Text = fclsMain.tblCampPPT(6).East
            lblPPT_Elv_7.Text = Math.Abs(Math.Round(fclsMain.tblCampPPT(6).FalconZ, 0)) & "'"
            tmpsamrng = (fclsMain.GetSAMRng(fclsMain.tblCampPPT(6).Name) * P.FT_TO_NM)
            tmpnm = fclsMain.tblCampPPT(6).FalconRNG * P.FT_TO_NM
            dtmp = Math.Abs(tmpnm - tmpsamrng)
            lblPPT_RNG_7.Text = Format(tmpnm, "0.0") & "nm"
            If dtmp > 0.5 Then
                RangeWarning = True
                lblPPT_RNG_7.ForeColor = Color.Orange
            Else
                lblPPT_RNG_7.ForeColor = Color.White
            End If
            If fclsMain.tblCampPPT(6).Name <> "" Then
                lblPPT_Name_7.Text = fclsMain.tblCampPPT(6).Name
                lblPPT_Name_7.ForeColor = Color.White
            Else
                TypeWarning = True
                lblPPT_Name_7.Text = fclsMain.tblCampPPT(6).Code
                lblPPT_Name_7.ForeColor = Color.Red
            End If
            ' Each row writes exactly five labels (N, E, Elv, RNG and Name), all with the same
            ' suffix. No label is shared between rows.
            lblPPT_N_8.Text = fclsMain.tblCampPPT(7).North
            lblPPT_E_8.Text = fclsMain.tblCampPPT(7).East
            lblPPT_Elv_8.Text = Math.Abs(Math.Round(fclsMain.tblCampPPT(7).FalconZ, 0)) & "'"
            tmpsamrng = (fclsMain.GetSAMRng(fclsMain.tblCampPPT(7).Name) * P.FT_TO_NM)
            tmpnm = fclsMain.tblCampPPT(7).FalconRNG * P.FT_TO_NM
            dtmp = Math.Abs(tmpnm - tmpsamrng)
            lblPPT_RNG_8.Text = Format(tmpnm, "0.0") & "nm"
            If dtmp > 0.5 Then
                RangeWarning = True
                lblPPT_RNG_8.ForeColor = Color.Orange
            Else
                lblPPT_RNG_8.ForeColor = Color.White
            End If
            If fclsMain.tblCampPPT(7).Name <> "" Then
                lblPPT_Name_8.Text = fclsMain.tblCampPPT(7).Name
                lblPPT_Name_8.ForeColor = Color.White
            Else
                TypeWarning = True
                lblPPT_Name_8.Text = fclsMain.tblCampPPT(7).Code
                lblPPT_Name_8.ForeColor = Color.Red
            End If
            ' The text and colours set here last until the next call. Values changed in fclsMain
            ' afterwards do not reach the panel until this method runs again.
            lblPPT_N_9.Text = fclsMain.tblCampPPT(8).North
            lblPPT_E_9.Text = fclsMain.tblCampPPT(8).East
            lblPPT_Elv_9.Text = Math.Abs(Math.Round(fclsMain.tblCampPPT(8).FalconZ, 0)) & "'"
            tmpsamrng = (fclsMain.GetSAMRng(fclsMain.tblCampPPT(8).Name) * P.FT_TO_NM)
            tmpnm = fclsMain.tblCampPPT(8).FalconRNG * P.FT_TO_NM
            dtmp = Math.Abs(tmpnm - tmpsamrng)
            lblPPT_RNG_9.Text = Format(tmpnm, "0.0") & "nm"
            If dtmp > 0.5 Then
                RangeWarning = True
                lblPPT_RNG_9.ForeColor = Color.Orange
            Else
                lblPPT_RNG_9.ForeColor = Color.White
            End If
            If fclsMain.tblCampPPT(8).Name <> "" Then
                lblPPT_Name_9.Text = fclsMain.tblCampPPT(8).Name
                lblPPT_Name_9.ForeColor = Color.White
            Else
                TypeWarning = True
                lblPPT_Name_9.Text = fclsMain.tblCampPPT(8).Code
                lblPPT_Name_9.ForeColor = Color.Red
            End If
            ' From row 10 the suffix has two digits, but the index still lags by one, so entry 9
            ' feeds the _10 labels.
            lblPPT_N_10.Text = fclsMain.tblCampPPT(9).North
            lblPPT_E_10.Text = fclsMain.tblCampPPT(9).East
            lblPPT_Elv_10.Text = Math.Abs(Math.Round(fclsMain.tblCampPPT(9).FalconZ, 0)) & "'"
            tmpsamrng = (fclsMain.GetSAMRng(fclsMain.tblCampPPT(9).Name) * P.FT_TO_NM)
            tmpnm = fclsMain.tblCampPPT(9).FalconRNG * P.FT_TO_NM
            dtmp = Math.Abs(tmpnm - tmpsamrng)
            lblPPT_RNG_10.Text = Format(tmpnm, "0.0") & "nm"
            If dtmp > 0.5 Then
                RangeWarning = True
                lblPPT_RNG_10.ForeColor = Color.Orange
            Else
                lblPPT_RNG_10.ForeColor = Color.White
            End If
            If fclsMain.tblCampPPT(9).Name <> "" Then
                lblPPT_Name_10.Text = fclsMain.tblCampPPT(9).Name
                lblPPT_Name_10.ForeColor = Color.White
            Else
                TypeWarning = True
                lblPPT_Name_10.Text = fclsMain.tblCampPPT(9).Code
                lblPPT_Name_10.ForeColor = Color.Red
            End If
            lblPPT_N_11.Text = fclsMain.tblCampPPT(10).North
            lblPPT_E_11.Text = fclsMain.tblCampPPT(10).East
            lblPPT_Elv_11.Text = Math.Abs(Math.Round(fclsMain.tblCampPPT(10).FalconZ, 0)) & "'"
            tmpsamrng = (fclsMain.GetSAMRng(fclsMain.tblCampPPT(10).Name) * P.FT_TO_NM)
            tmpnm = fclsMain.tblCampPPT(10).FalconRNG * P.FT_TO_NM
            dtmp = Math.Abs(tmpnm - tmpsamrng)
            lblPPT_RNG_11.Text = Format(tmpnm, "0.0") & "nm"
            If dtmp > 0.5 Then
                RangeWarning = True
                lblPPT_RNG_11.ForeColor = Color.Orange
            Else
                lblPPT_RNG_11.ForeColor = Color.White
            End If
            If fclsMain.tblCampPPT(10).Name <> "" Then
                lblPPT_Name_11.Text = fclsMain.tblCampPPT(10).Name
                lblPPT_Name_11.ForeColor = Color.White
            Else
                TypeWarning = True
                lblPPT_Name_11.Text = fclsMain.tblCampPPT(10).Code
                lblPPT_Name_11.ForeColor = Color.Red
            End If
            ' North and East are written even when Name is blank. A red row therefore still shows
            ' where its point lies.
            lblPPT_N_12.Text = fclsMain.tblCampPPT(11).North
            lblPPT_E_12.Text = fclsMain.tblCampPPT(11).East
            lblPPT_Elv_12.Text = Math.Abs(Math.Round(fclsMain.tblCampPPT(11).FalconZ, 0)) & "'"
            tmpsamrng = (fclsMain.GetSAMRng(fclsMain.tblCampPPT(11).Name) * P.FT_TO_NM)
            tmpnm = fclsMain.tblCampPPT(11).FalconRNG * P.FT_TO_NM
            dtmp = Math.Abs(tmpnm - tmpsamrng)
            lblPPT_RNG_12.Text = Format(tmpnm, "0.0") & "nm"
            If dtmp > 0.5 Then
                RangeWarning = True
                lblPPT_RNG_12.ForeColor = Color.Orange
            Else
                lblPPT_RNG_12.ForeColor = Color.White
            End If
            If fclsMain.tblCampPPT(11).Name <> "" Then
                lblPPT_Name_12.Text = fclsMain.tblCampPPT(11).Name
                lblPPT_Name_12.ForeColor = Color.White
            Else
                TypeWarning = True
                lblPPT_Name_12.Text = fclsMain.tblCampPPT(11).Code
                lblPPT_Name_12.ForeColor = Color.Red
            End If
            lblPPT_N_13.Text = fclsMain.tblCampPPT(12).North
            lblPPT_E_13.Text = fclsMain.tblCampPPT(12).East
            lblPPT_Elv_13.Text = Math.Abs(Math.Round(fclsMain.tblCampPPT(12).FalconZ, 0)) & "'"
            tmpsamrng = (fclsMain.GetSAMRng(fclsMain.tblCampPPT(12).Name) * P.FT_TO_NM)
            tmpnm = fclsMain.tblCampPPT(12).FalconRNG * P.FT_TO_NM
            dtmp = Math.Abs(tmpnm - tmpsamrng)
            lblPPT_RNG_13.Text = Format(tmpnm, "0.0") & "nm"
            If dtmp > 0.5 Then
                RangeWarning = True
                lblPPT_RNG_13.ForeColor = Color.Orange
            Else
                lblPPT_RNG_13.ForeColor = Color.White
            End If
            If fclsMain.tblCampPPT(12).Name <> "" Then
                lblPPT_Name_13.Text = fclsMain.tblCampPPT(12).Name
                lblPPT_Name_13.ForeColor = Color.White
            Else
                TypeWarning = True
                lblPPT_Name_13.Text = fclsMain.tblCampPPT(12).Code
                lblPPT_Name_13.ForeColor = Color.Red
            End If
            lblPPT_N_14.Text = fclsMain.tblCampPPT(13).North
            lblPPT_E_14.Text = fclsMain.tblCampPPT(13).East
            lblPPT_Elv_14.Text = Math.Abs(Math.Round(fclsMain.tblCampPPT(13).FalconZ, 0)) & "'"
            tmpsamrng = (fclsMain.GetSAMRng(fclsMain.tblCampPPT(13).Name) * P.FT_TO_NM)
            tmpnm = fclsMain.tblCampPPT(13).FalconRNG * P.FT_TO_NM
            dtmp = Math.Abs(tmpnm - tmpsamrng)
            lblPPT_RNG_14.Text = Format(tmpnm, "0.0") & "nm"
            If dtmp > 0.5 Then
                RangeWarning = True
                lblPPT_RNG_14.ForeColor = Color.Orange
            Else
                lblPPT_RNG_14.ForeColor = Color.White
            End If
            If fclsMain.tblCampPPT(13).Name <> "" Then
                lblPPT_Name_14.Text = fclsMain.tblCampPPT(13).Name
                lblPPT_Name_14.ForeColor = Color.White
            Else
                TypeWarning = True
                lblPPT_Name_14.Text = fclsMain.tblCampPPT(13).Code
                lblPPT_Name_14.ForeColor = Color.Red
            End If


            ' Row 15 reads entry 14, the last campaign entry used; any entries past it are never
            ' shown.
            lblPPT_N_15.Text = fclsMain.tblCampPPT(14).North
            ' After row 15 the campaign branch ends, and control goes straight to
            ' LabelVisCheckPpt. tblMissionPPT is not read at all on this path.
            lblPPT_E_15.Text = fclsMain.tblCampPPT(14).East
            lblPPT_Elv_15.Text = Math.Abs(Math.Round(fclsMain.tblCampPPT(14).FalconZ, 0)) & "'"
            tmpsamrng = (fclsMain.GetSAMRng(fclsMain.tblCampPPT(14).Name) * P.FT_TO_NM)
            tmpnm = fclsMain.tblCampPPT(14).FalconRNG * P.FT_TO_NM
            dtmp = Math.Abs(tmpnm - tmpsamrng)
            lblPPT_RNG_15.Text = Format(tmpnm, "0.0") & "nm"
            If dtmp > 0.5 Then
                RangeWarning = True
                lblPPT_RNG_15.ForeColor = Color.Orange
            Else
                lblPPT_RNG_15.ForeColor = Color.White
            End If
            If fclsMain.tblCampPPT(14).Name <> "" Then
                lblPPT_Name_15.Text = fclsMain.tblCampPPT(14).Name
                lblPPT_Name_15.ForeColor = Color.White
            Else
                TypeWarning = True
                lblPPT_Name_15.Text = fclsMain.tblCampPPT(14).Code
                lblPPT_Name_15.ForeColor = Color.Red
            End If

        Else
            ' The mission branch uses the same steps, the same 0.5 tolerance and the same colours
            ' as the campaign branch, but reads tblMissionPPT. Nothing shares the per-row logic,
            ' so the two branches have to be kept in step by hand.
            lblPPT_N_1.Text = fclsMain.tblMissionPPT(0).North
            ' blnCamp_TE is tested only once, at the top. Every row in a call therefore comes from
            ' the same table, and the panel never mixes campaign and mission points.
            lblPPT_E_1.Text = fclsMain.tblMissionPPT(0).East
            lblPPT_Elv_1.Text = Math.Abs(Math.Round(fclsMain.tblMissionPPT(0).FalconZ, 0)) & "'"
            tmpsamrng = (fclsMain.GetSAMRng(fclsMain.tblMissionPPT(0).Name) * P.FT_TO_NM)
            tmpnm = fclsMain.tblMissionPPT(0).FalconRNG * P.FT_TO_NM
            dtmp = Math.Abs(tmpnm - tmpsamrng)
            lblPPT_RNG_1.Text = Format(tmpnm, "0.0") & "nm"
            If dtmp > 0.5 Then
                RangeWarning = True
                lblPPT_RNG_1.ForeColor = Color.Orange
            Else
                lblPPT_RNG_1.ForeColor = Color.White
            End If
            If fclsMain.tblMissionPPT(0).Name <> "" Then
                lblPPT_Name_1.Text = fclsMain.tblMissionPPT(0).Name
                lblPPT_Name_1.ForeColor = Color.White
            Else
                TypeWarning = True
                lblPPT_Name_1.Text = fclsMain.tblMissionPPT(0).Code
                lblPPT_Name_1.ForeColor = Color.Red
            End If
            lblPPT_N_2.Text = fclsMain.tblMissionPPT(1).North
            lblPPT_E_2.Text = fclsMain.tblMissionPPT(1).East
            lblPPT_Elv_2.Text = Math.Abs(Math.Round(fclsMain.tblMissionPPT(1).FalconZ, 0)) & "'"
            tmpsamrng = (fclsMain.GetSAMRng(fclsMain.tblMissionPPT(1).Name) * P.FT_TO_NM)
            tmpnm = fclsMain.tblMissionPPT(1).FalconRNG * P.FT_TO_NM
            dtmp = Math.Abs(tmpnm - tmpsamrng)
            lblPPT_RNG_2.Text = Format(tmpnm, "0.0") & "nm"
            If dtmp > 0.5 Then
                RangeWarning = True
                lblPPT_RNG_2.ForeColor = Color.Orange
            Else
                lblPPT_RNG_2.ForeColor = Color.White
            End If
            If fclsMain.tblMissionPPT(1).Name <> "" Then
                lblPPT_Name_2.Text = fclsMain.tblMissionPPT(1).Name
                lblPPT_Name_2.ForeColor = Color.White
            Else
                TypeWarning = True
                lblPPT_Name_2.Text = fclsMain.tblMissionPPT(1).Code
                lblPPT_Name_2.ForeColor = Color.Red
            End If
            lblPPT_N_3.Text = fclsMain.tblMissionPPT(2).North
            lblPPT_E_3.Text = fclsMain.tblMissionPPT(2).East
            lblPPT_Elv_3.Text = Math.Abs(Math.Round(fclsMain.tblMissionPPT(2).FalconZ, 0)) & "'"
            tmpsamrng = (fclsMain.GetSAMRng(fclsMain.tblMissionPPT(2).Name) * P.FT_TO_NM)
            tmpnm = fclsMain.tblMissionPPT(2).FalconRNG * P.FT_TO_NM
            dtmp = Math.Abs(tmpnm - tmpsamrng)
            lblPPT_RNG_3.Text = Format(tmpnm, "0.0") & "nm"
            If dtmp > 0.5 Then
                RangeWarning = True
                lblPPT_RNG_3.ForeColor = Color.Orange
            Else
                lblPPT_RNG_3.ForeColor = Color.White
            End If
            If fclsMain.tblMissionPPT(2).Name <> "" Then
                lblPPT_Name_3.Text = fclsMain.tblMissionPPT(2).Name
                lblPPT_Name_3.ForeColor = Color.White
            Else
                TypeWarning = True
                lblPPT_Name_3.Text = fclsMain.tblMissionPPT(2).Code
                lblPPT_Name_3.ForeColor = Color.Red
            End If
            lblPPT_N_4.Text = fclsMain.tblMissionPPT(3).North
            lblPPT_E_4.Text = fclsMain.tblMissionPPT(3).East
            lblPPT_Elv_4.Text = Math.Abs(Math.Round(fclsMain.tblMissionPPT(3).FalconZ, 0)) & "'"
            tmpsamrng = (fclsMain.GetSAMRng(fclsMain.tblMissionPPT(3).Name) * P.FT_TO_NM)
            tmpnm = fclsMain.tblMissionPPT(3).FalconRNG * P.FT_TO_NM
            ' A negative FalconRNG makes the gap larger rather than smaller. Example: -1.0 against
            ' a known 8.0 gives 9.0, so the cell turns orange.
            dtmp = Math.Abs(tmpnm - tmpsamrng)
            lblPPT_RNG_4.Text = Format(tmpnm, "0.0") & "nm"
            If dtmp > 0.5 Then
                RangeWarning = True
                lblPPT_RNG_4.ForeColor = Color.Orange
            Else
                lblPPT_RNG_4.ForeColor = Color.White
            End If
            If fclsMain.tblMissionPPT(3).Name <> "" Then
                lblPPT_Name_4.Text = fclsMain.tblMissionPPT(3).Name
                lblPPT_Name_4.ForeColor = Color.White
            Else
                TypeWarning = True
                lblPPT_Name_4.Text = fclsMain.tblMissionPPT(3).Code
                lblPPT_Name_4.ForeColor = Color.Red
            End If
            lblPPT_N_5.Text = fclsMain.tblMissionPPT(4).North
            lblPPT_E_5.Text = fclsMain.tblMissionPPT(4).East
            lblPPT_Elv_5.Text = Math.Abs(Math.Round(fclsMain.tblMissionPPT(4).FalconZ, 0)) & "'"
            tmpsamrng = (fclsMain.GetSAMRng(fclsMain.tblMissionPPT(4).Name) * P.FT_TO_NM)
            tmpnm = fclsMain.tblMissionPPT(4).FalconRNG * P.FT_TO_NM
            dtmp = Math.Abs(tmpnm - tmpsamrng)
            lblPPT_RNG_5.Text = Format(tmpnm, "0.0") & "nm"
            If dtmp > 0.5 Then
                RangeWarning = True
                lblPPT_RNG_5.ForeColor = Color.Orange
            Else
                lblPPT_RNG_5.ForeColor = Color.White
            End If
            If fclsMain.tblMissionPPT(4).Name <> "" Then
                lblPPT_Name_5.Text = fclsMain.tblMissionPPT(4).Name
                lblPPT_Name_5.ForeColor = Color.White
            Else
                TypeWarning = True
                lblPPT_Name_5.Text = fclsMain.tblMissionPPT(4).Code
                lblPPT_Name_5.ForeColor = Color.Red
            End If
            ' Mission indices match the campaign ones row for row, so this row reads entry 5. Each
            ' table's points appear on the panel in the table's own order.
            lblPPT_N_6.Text = fclsMain.tblMissionPPT(5).North
            lblPPT_E_6.Text = fclsMain.tblMissionPPT(5).East
            lblPPT_Elv_6.Text = Math.Abs(Math.Round(fclsMain.tblMissionPPT(5).FalconZ, 0)) & "'"
            tmpsamrng = (fclsMain.GetSAMRng(fclsMain.tblMissionPPT(5).Name) * P.FT_TO_NM)
            tmpnm = fclsMain.tblMissionPPT(5).FalconRNG * P.FT_TO_NM
            dtmp = Math.Abs(tmpnm - tmpsamrng)
            lblPPT_RNG_6.Text = Format(tmpnm, "0.0") & "nm"
            If dtmp > 0.5 Then
                RangeWarning = True
                lblPPT_RNG_6.ForeColor = Color.Orange
            Else
                lblPPT_RNG_6.ForeColor = Color.White
            End If
            If fclsMain.tblMissionPPT(5).Name <> "" Then
                lblPPT_Name_6.Text = fclsMain.tblMissionPPT(5).Name
                lblPPT_Name_6.ForeColor = Color.White
            Else
                TypeWarning = True
                lblPPT_Name_6.Text = fclsMain.tblMissionPPT(5).Code
                lblPPT_Name_6.ForeColor = Color.Red
            End If
            lblPPT_N_7.Text = fclsMain.tblMissionPPT(6).North
            lblPPT_E_7.Text = fclsMain.tblMissionPPT(6).East
            lblPPT_Elv_7.Text = Math.Abs(Math.Round(fclsMain.tblMissionPPT(6).FalconZ, 0)) & "'"
            tmpsamrng = (fclsMain.GetSAMRng(fclsMain.tblMissionPPT(6).Name) * P.FT_TO_NM)
            tmpnm = fclsMain.tblMissionPPT(6).FalconRNG * P.FT_TO_NM
            dtmp = Math.Abs(tmpnm - tmpsamrng)
            lblPPT_RNG_7.Text = Format(tmpnm, "0.0") & "nm"
            If dtmp > 0.5 Then
                RangeWarning = True
                lblPPT_RNG_7.ForeColor = Color.Orange
            Else
                lblPPT_RNG_7.ForeColor = Color.White
            End If
            If fclsMain.tblMissionPPT(6).Name <> "" Then
                lblPPT_Name_7.Text = fclsMain.tblMissionPPT(6).Name
                lblPPT_Name_7.ForeColor = Color.White
            Else
                TypeWarning = True
                lblPPT_Name_7.Text = fclsMain.tblMissionPPT(6).Code
                lblPPT_Name_7.ForeColor = Color.Red
            End If
            lblPPT_N_8.Text = fclsMain.tblMissionPPT(7).North
            lblPPT_E_8.Text = fclsMain.tblMissionPPT(7).East
            lblPPT_Elv_8.Text = Math.Abs(Math.Round(fclsMain.tblMissionPPT(7).FalconZ, 0)) & "'"
            tmpsamrng = (fclsMain.GetSAMRng(fclsMain.tblMissionPPT(7).Name) * P.FT_TO_NM)
            tmpnm = fclsMain.tblMissionPPT(7).FalconRNG * P.FT_TO_NM
            dtmp = Math.Abs(tmpnm - tmpsamrng)
            lblPPT_RNG_8.Text = Format(tmpnm, "0.0") & "nm"
            If dtmp > 0.5 Then
                RangeWarning = True
                lblPPT_RNG_8.ForeColor = Color.Orange
            Else
                lblPPT_RNG_8.ForeColor = Color.White
            End If
            ' An entry whose name is present never sets TypeWarning, whatever its range. The two
            ' notes can therefore appear in any combination.
            If fclsMain.tblMissionPPT(7).Name <> "" Then
                lblPPT_Name_8.Text = fclsMain.tblMissionPPT(7).Name
                lblPPT_Name_8.ForeColor = Color.White
            Else
                TypeWarning = True
                lblPPT_Name_8.Text = fclsMain.tblMissionPPT(7).Code
                lblPPT_Name_8.ForeColor = Color.Red
            End If
            lblPPT_N_9.Text = fclsMain.tblMissionPPT(8).North
            lblPPT_E_9.Text = fclsMain.tblMissionPPT(8).East
            lblPPT_Elv_9.Text = Math.Abs(Math.Round(fclsMain.tblMissionPPT(8).FalconZ, 0)) & "'"
            tmpsamrng = (fclsMain.GetSAMRng(fclsMain.tblMissionPPT(8).Name) * P.FT_TO_NM)
            tmpnm = fclsMain.tblMissionPPT(8).FalconRNG * P.FT_TO_NM
            dtmp = Math.Abs(tmpnm - tmpsamrng)
            lblPPT_RNG_9.Text = Format(tmpnm, "0.0") & "nm"
            If dtmp > 0.5 Then
                RangeWarning = True
                lblPPT_RNG_9.ForeColor = Color.Orange
            Else
                lblPPT_RNG_9.ForeColor = Color.White
            End If
            If fclsMain.tblMissionPPT(8).Name <> "" Then
                lblPPT_Name_9.Text = fclsMain.tblMissionPPT(8).Name
                lblPPT_Name_9.ForeColor = Color.White
            Else
                TypeWarning = True
                lblPPT_Name_9.Text = fclsMain.tblMissionPPT(8).Code
                lblPPT_Name_9.ForeColor = Color.Red
            End If
            lblPPT_N_10.Text = fclsMain.tblMissionPPT(9).North
            lblPPT_E_10.Text = fclsMain.tblMissionPPT(9).East
            lblPPT_Elv_10.Text = Math.Abs(Math.Round(fclsMain.tblMissionPPT(9).FalconZ, 0)) & "'"
            tmpsamrng = (fclsMain.GetSAMRng(fclsMain.tblMissionPPT(9).Name) * P.FT_TO_NM)
            tmpnm = fclsMain.tblMissionPPT(9).FalconRNG * P.FT_TO_NM
            dtmp = Math.Abs(tmpnm - tmpsamrng)
            lblPPT_RNG_10.Text = Format(tmpnm, "0.0") & "nm"
            If dtmp > 0.5 Then
                RangeWarning = True
                lblPPT_RNG_10.ForeColor = Color.Orange
            Else
                lblPPT_RNG_10.ForeColor = Color.White
            End If
            If fclsMain.tblMissionPPT(9).Name <> "" Then
                lblPPT_Name_10.Text = fclsMain.tblMissionPPT(9).Name
                lblPPT_Name_10.ForeColor = Color.White
            Else
                TypeWarning = True
                lblPPT_Name_10.Text = fclsMain.tblMissionPPT(9).Code
                lblPPT_Name_10.ForeColor = Color.Red
            End If
            ' As in the campaign branch, the range text is written before the colour is chosen.
            ' Both the figure and its colour come from this call's tmpnm.
            lblPPT_N_11.Text = fclsMain.tblMissionPPT(10).North
            lblPPT_E_11.Text = fclsMain.tblMissionPPT(10).East
            lblPPT_Elv_11.Text = Math.Abs(Math.Round(fclsMain.tblMissionPPT(10).FalconZ, 0)) & "'"
            tmpsamrng = (fclsMain.GetSAMRng(fclsMain.tblMissionPPT(10).Name) * P.FT_TO_NM)
            tmpnm = fclsMain.tblMissionPPT(10).FalconRNG * P.FT_TO_NM
            dtmp = Math.Abs(tmpnm - tmpsamrng)
            lblPPT_RNG_11.Text = Format(tmpnm, "0.0") & "nm"
            If dtmp > 0.5 Then
                RangeWarning = True
                lblPPT_RNG_11.ForeColor = Color.Orange
            Else
                lblPPT_RNG_11.ForeColor = Color.White
            End If
            If fclsMain.tblMissionPPT(10).Name <> "" Then
                lblPPT_Name_11.Text = fclsMain.tblMissionPPT(10).Name
                lblPPT_Name_11.ForeColor = Color.White
            Else
                TypeWarning = True
                lblPPT_Name_11.Text = fclsMain.tblMissionPPT(10).Code
                lblPPT_Name_11.ForeColor = Color.Red
            End If
            ' Mission rows 12 to 15 still read fixed indices up to 14. The mission table must hold
            ' at least fifteen entries whenever this branch runs.
            lblPPT_N_12.Text = fclsMain.tblMissionPPT(11).North
            lblPPT_E_12.Text = fclsMain.tblMissionPPT(11).East
            lblPPT_Elv_12.Text = Math.Abs(Math.Round(fclsMain.tblMissionPPT(11).FalconZ, 0)) & "'"
            tmpsamrng = (fclsMain.GetSAMRng(fclsMain.tblMissionPPT(11).Name) * P.FT_TO_NM)
            tmpnm = fclsMain.tblMissionPPT(11).FalconRNG * P.FT_TO_NM
            dtmp = Math.Abs(tmpnm - tmpsamrng)
            lblPPT_RNG_12.Text = Format(tmpnm, "0.0") & "nm"
            If dtmp > 0.5 Then
                RangeWarning = True
                lblPPT_RNG_12.ForeColor = Color.Orange
            Else
                lblPPT_RNG_12.ForeColor = Color.White
            End If
            If fclsMain.tblMissionPPT(11).Name <> "" Then
                lblPPT_Name_12.Text = fclsMain.tblMissionPPT(11).Name
                lblPPT_Name_12.ForeColor = Color.White
            Else
                TypeWarning = True
                lblPPT_Name_12.Text = fclsMain.tblMissionPPT(11).Code
                lblPPT_Name_12.ForeColor = Color.Red
            End If
            ' The notes below depend on all fifteen rows, not on the row being written. Their
            ' final state is known only after the last row has run.
            lblPPT_N_13.Text = fclsMain.tblMissionPPT(12).North
            lblPPT_E_13.Text = fclsMain.tblMissionPPT(12).East
            lblPPT_Elv_13.Text = Math.Abs(Math.Round(fclsMain.tblMissionPPT(12).FalconZ, 0)) & "'"
            tmpsamrng = (fclsMain.GetSAMRng(fclsMain.tblMissionPPT(12).Name) * P.FT_TO_NM)
            tmpnm = fclsMain.tblMissionPPT(12).FalconRNG * P.FT_TO_NM
            dtmp = Math.Abs(tmpnm - tmpsamrng)
            lblPPT_RNG_13.Text = Format(tmpnm, "0.0") & "nm"
            If dtmp > 0.5 Then
                RangeWarning = True
                lblPPT_RNG_13.ForeColor = Color.Orange
            Else
                lblPPT_RNG_13.ForeColor = Color.White
            End If
            If fclsMain.tblMissionPPT(12).Name <> "" Then
                lblPPT_Name_13.Text = fclsMain.tblMissionPPT(12).Name
                lblPPT_Name_13.ForeColor = Color.White
            Else
                TypeWarning = True
                lblPPT_Name_13.Text = fclsMain.tblMissionPPT(12).Code
                lblPPT_Name_13.ForeColor = Color.Red
            End If
            lblPPT_N_14.Text = fclsMain.tblMissionPPT(13).North
            lblPPT_E_14.Text = fclsMain.tblMissionPPT(13).East
            lblPPT_Elv_14.Text = Math.Abs(Math.Round(fclsMain.tblMissionPPT(13).FalconZ, 0)) & "'"
            tmpsamrng = (fclsMain.GetSAMRng(fclsMain.tblMissionPPT(13).Name) * P.FT_TO_NM)
            tmpnm = fclsMain.tblMissionPPT(13).FalconRNG * P.FT_TO_NM
            dtmp = Math.Abs(tmpnm - tmpsamrng)
            lblPPT_RNG_14.Text = Format(tmpnm, "0.0") & "nm"
            If dtmp > 0.5 Then
                RangeWarning = True
                lblPPT_RNG_14.ForeColor = Color.Orange
            Else
                lblPPT_RNG_14.ForeColor = Color.White
            End If
            If fclsMain.tblMissionPPT(13).Name <> "" Then
                lblPPT_Name_14.Text = fclsMain.tblMissionPPT(13).Name
                lblPPT_Name_14.ForeColor = Color.White
            Else
                TypeWarning = True
                lblPPT_Name_14.Text = fclsMain.tblMissionPPT(13).Code
                lblPPT_Name_14.ForeColor = Color.Red
            End If
            ' Row 15 reads entry 14, the highest index touched in either table.
            lblPPT_N_15.Text = fclsMain.tblMissionPPT(14).North
            lblPPT_E_15.Text = fclsMain.tblMissionPPT(14).East
            lblPPT_Elv_15.Text = Math.Abs(Math.Round(fclsMain.tblMissionPPT(14).FalconZ, 0)) & "'"
            tmpsamrng = (fclsMain.GetSAMRng(fclsMain.tblMissionPPT(14).Name) * P.FT_TO_NM)
            tmpnm = fclsMain.tblMissionPPT(14).FalconRNG * P.FT_TO_NM
            dtmp = Math.Abs(tmpnm - tmpsamrng)
            lblPPT_RNG_15.Text = Format(tmpnm, "0.0") & "nm"
            If dtmp > 0.5 Then
                RangeWarning = True
                lblPPT_RNG_15.ForeColor = Color.Orange
            Else
                lblPPT_RNG_15.ForeColor = Color.White
            End If
            If fclsMain.tblMissionPPT(14).Name <> "" Then
                lblPPT_Name_15.Text = fclsMain.tblMissionPPT(14).Name
                lblPPT_Name_15.ForeColor = Color.White
            Else
                TypeWarning = True
                lblPPT_Name_15.Text = fclsMain.tblMissionPPT(14).Code
                lblPPT_Name_15.ForeColor = Color.Red
            End If
        End If

        ' This runs after all fifteen rows are written and before the notes are set, so it sees
        ' this call's values.
        LabelVisCheckPpt()

        ' Each note reflects this call only. It is visible if at least one row was flagged and
        ' hidden otherwise, so a note clears once every row passes.
        If RangeWarning = True Then
            ' Visible is written in both directions on every call that gets past the loaded check.
            ' After such a call the note always matches the current rows, whatever it showed
            ' before.
            lblPPT_RangeInfo.Visible = True
        Else
            lblPPT_RangeInfo.Visible = False
        End If

        ' The type note depends only on blank or missing names, never on range. It can show alone,
        ' together with the range note, or not at all.
        If TypeWarning = True Then
            lblPPT_TypeInfo.Visible = True
        Else
            ' Hiding a note changes only its visibility and leaves its text as it was.
            lblPPT_TypeInfo.Visible = False
        End If
    End Sub

End Class
