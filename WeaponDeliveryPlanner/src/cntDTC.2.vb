' Handles the change buttons for route rows 5 through 16. Each click copies that row's north,
' east, elevation and action label texts into a Camp_STPT value, with Nr set to the row number,
' and passes it to ChangeSTPT. When ChangeSTPT sets the flag, the handler writes the edited values
' back to the labels and then into one shared table on fclsMain. The shared blnCamp_TE picks the
' table: tblCampSTPT when True, tblMissionSTPT otherwise. Both tables are indexed from zero, so
' row N goes to index N − 1. All twelve handlers are identical apart from the row number, label
' names and table index, so a change to one must be repeated in the others.
Partial Public Class cntDTC
    Inherits System.Windows.Forms.UserControl

#Region "Change Route Point"

    Private Sub btnChange_5_Click(sender As Object, e As EventArgs) Handles btnChange_5.Click
        ' blnChange starts as False by language default, so if ChangeSTPT never sets it, neither
        ' the labels nor the tables are touched.
        Dim blnChange As Boolean
        ' objAction carries the row from the labels through ChangeSTPT to the table. Its FalconX
        ' and FalconY are never filled from labels here, so the values copied to the table later
        ' are whatever ChangeSTPT leaves in them.
        Dim objAction As fclsMain.Camp_STPT

        ' Nr holds the row number counted from 1, which is one more than the table index used
        ' below (row 5, index 4).
        objAction.Nr = 5
        objAction.North = lblSTPT_N_5.Text
        objAction.East = lblSTPT_E_5.Text
        ' CSng parses the elevation label with the current culture. Text that isn't a number,
        ' including an empty label, raises InvalidCastException here, before ChangeSTPT is reached
        ' and before anything is written.
        objAction.FalconZ = CSng(lblElv_5.Text)
        ' The action label text goes in through L.ActionInteger, and the edited value goes back to
        ' the label through L.ActionString below, so the label is rewritten from the stored value
        ' rather than kept as typed.
        objAction.Action = L.ActionInteger(lblAction5.Text)

        ' Everything after this call reads both objAction and blnChange, so the handler depends on
        ' ChangeSTPT updating them for the caller.
        ChangeSTPT(objAction, blnChange)

        ' A False flag skips every label and table write, but control still falls through to
        ' LabelVisCheckSTPT, so that call runs on every click.
        If blnChange Then
            lblSTPT_N_5.Text = objAction.North
            lblSTPT_E_5.Text = objAction.East
            ' CStr formats the Single with the same current culture that CSng used to read it, so
            ' the elevation text reads back the same way on the next click.
            lblElv_5.Text = CStr(objAction.FalconZ)
            lblAction5.Text = L.ActionString(objAction.Action)

            ' blnCamp_TE is read at click time, so toggling it between two edits of the same row
            ' sends the second edit to the other table.
            If blnCamp_TE Then
                ' Index 4 is row 5 minus one. The labels were already rewritten above, so the
                ' table is updated only after the display.
                fclsMain.tblCampSTPT(4).North = objAction.North
                fclsMain.tblCampSTPT(4).East = objAction.East
                fclsMain.tblCampSTPT(4).FalconX = objAction.FalconX
                fclsMain.tblCampSTPT(4).FalconY = objAction.FalconY
                fclsMain.tblCampSTPT(4).FalconZ = objAction.FalconZ
                ' The campaign table receives Action exactly as ChangeSTPT returned it, with no
                ' conversion.
                fclsMain.tblCampSTPT(4).Action = objAction.Action
            Else
                fclsMain.tblMissionSTPT(4).North = objAction.North
                fclsMain.tblMissionSTPT(4).East = objAction.East
                fclsMain.tblMissionSTPT(4).FalconX = objAction.FalconX
                fclsMain.tblMissionSTPT(4).FalconY = objAction.FalconY
                fclsMain.tblMissionSTPT(4).FalconZ = objAction.FalconZ
                ' Unlike the campaign branch, Action is converted with CStr before it is stored
                ' here; an Action of 2, for example, is stored as the text "2".
                fclsMain.tblMissionSTPT(4).Action = CStr(objAction.Action)
            End If
        End If

        'Se actualizan los labels
        LabelVisCheckSTPT()

    End Sub

    Private Sub btnChange_6_Click(sender As Object, e As EventArgs) Handles btnChange_6.Click
        Dim blnChange As Boolean
        Dim objAction As fclsMain.Camp_STPT

        ' Nr 6 tells ChangeSTPT which row is being edited. The table index below is written as the
        ' literal 5 rather than derived from Nr, so the two must change together.
        objAction.Nr = 6
        objAction.North = lblSTPT_N_6.Text
        objAction.East = lblSTPT_E_6.Text
        objAction.FalconZ = CSng(lblElv_6.Text)
        objAction.Action = L.ActionInteger(lblAction6.Text)

        ChangeSTPT(objAction, blnChange)

        If blnChange Then
            lblSTPT_N_6.Text = objAction.North
            lblSTPT_E_6.Text = objAction.East
            lblElv_6.Text = CStr(objAction.FalconZ)
            lblAction6.Text = L.ActionString(objAction.Action)

            If blnCamp_TE Then
                ' Row 6 maps to index 5, and all six fields are overwritten together, so every
                ' field is replaced even if ChangeSTPT changed only one of them.
                fclsMain.tblCampSTPT(5).North = objAction.North
                fclsMain.tblCampSTPT(5).East = objAction.East
                fclsMain.tblCampSTPT(5).FalconX = objAction.FalconX
                fclsMain.tblCampSTPT(5).FalconY = objAction.FalconY
                fclsMain.tblCampSTPT(5).FalconZ = objAction.FalconZ
                fclsMain.tblCampSTPT(5).Action = objAction.Action
            Else
                ' With blnCamp_TE False, row 6 is written to tblMissionSTPT(5) and tblCampSTPT(5)
                ' keeps its old values.
                fclsMain.tblMissionSTPT(5).North = objAction.North
                fclsMain.tblMissionSTPT(5).East = objAction.East
                fclsMain.tblMissionSTPT(5).FalconX = objAction.FalconX
                fclsMain.tblMissionSTPT(5).FalconY = objAction.FalconY
                fclsMain.tblMissionSTPT(5).FalconZ = objAction.FalconZ
                fclsMain.tblMissionSTPT(5).Action = CStr(objAction.Action)
            End If
        End If

        'Se actualizan los labels
        LabelVisCheckSTPT()

    End Sub

    Private Sub btnChange_7_Click(sender As Object, e As EventArgs) Handles btnChange_7.Click
        Dim blnChange As Boolean
        Dim objAction As fclsMain.Camp_STPT

        objAction.Nr = 7
        objAction.North = lblSTPT_N_7.Text
        objAction.East = lblSTPT_E_7.Text
        ' Elevation for row 7 is read only from lblElv_7. A non-numeric label there stops the
        ' handler at this line, so no label or table entry changes.
        objAction.FalconZ = CSng(lblElv_7.Text)
        objAction.Action = L.ActionInteger(lblAction7.Text)

        ChangeSTPT(objAction, blnChange)

        If blnChange Then
            lblSTPT_N_7.Text = objAction.North
            lblSTPT_E_7.Text = objAction.East
            lblElv_7.Text = CStr(objAction.FalconZ)
            lblAction7.Text = L.ActionString(objAction.Action)

            If blnCamp_TE Then
                ' Row 7 goes to index 6. North and East are copied as the strings ChangeSTPT
                ' returned, without parsing or checking.
                fclsMain.tblCampSTPT(6).North = objAction.North
                fclsMain.tblCampSTPT(6).East = objAction.East
                fclsMain.tblCampSTPT(6).FalconX = objAction.FalconX
                fclsMain.tblCampSTPT(6).FalconY = objAction.FalconY
                fclsMain.tblCampSTPT(6).FalconZ = objAction.FalconZ
                fclsMain.tblCampSTPT(6).Action = objAction.Action
            Else
                fclsMain.tblMissionSTPT(6).North = objAction.North
                fclsMain.tblMissionSTPT(6).East = objAction.East
                fclsMain.tblMissionSTPT(6).FalconX = objAction.FalconX
                fclsMain.tblMissionSTPT(6).FalconY = objAction.FalconY
                fclsMain.tblMissionSTPT(6).FalconZ = objAction.FalconZ
                fclsMain.tblMissionSTPT(6).Action = CStr(objAction.Action)
            End If
        End If

        'Se actualizan los labels
        LabelVisCheckSTPT()

    End Sub

    Private Sub btnChange_8_Click(sender As Object, e As EventArgs) Handles btnChange_8.Click
        Dim blnChange As Boolean
        Dim objAction As fclsMain.Camp_STPT

        objAction.Nr = 8
        objAction.North = lblSTPT_N_8.Text
        objAction.East = lblSTPT_E_8.Text
        objAction.FalconZ = CSng(lblElv_8.Text)
        objAction.Action = L.ActionInteger(lblAction8.Text)

        ' If ChangeSTPT leaves blnChange False for row 8, lblSTPT_N_8 and the other row 8 labels
        ' keep their old text.
        ChangeSTPT(objAction, blnChange)

        If blnChange Then
            lblSTPT_N_8.Text = objAction.North
            lblSTPT_E_8.Text = objAction.East
            lblElv_8.Text = CStr(objAction.FalconZ)
            lblAction8.Text = L.ActionString(objAction.Action)

            If blnCamp_TE Then
                ' Row 8 lands at index 7 of the campaign table; the mission table's index 7 is
                ' left untouched on this path.
                fclsMain.tblCampSTPT(7).North = objAction.North
                fclsMain.tblCampSTPT(7).East = objAction.East
                fclsMain.tblCampSTPT(7).FalconX = objAction.FalconX
                fclsMain.tblCampSTPT(7).FalconY = objAction.FalconY
                fclsMain.tblCampSTPT(7).FalconZ = objAction.FalconZ
                fclsMain.tblCampSTPT(7).Action = objAction.Action
            Else
                fclsMain.tblMissionSTPT(7).North = objAction.North
                fclsMain.tblMissionSTPT(7).East = objAction.East
                fclsMain.tblMissionSTPT(7).FalconX = objAction.FalconX
                fclsMain.tblMissionSTPT(7).FalconY = objAction.FalconY
                fclsMain.tblMissionSTPT(7).FalconZ = objAction.FalconZ
                fclsMain.tblMissionSTPT(7).Action = CStr(objAction.Action)
            End If
        End If

        'Se actualizan los labels
        LabelVisCheckSTPT()

    End Sub

    Private Sub btnChange_9_Click(sender As Object, e As EventArgs) Handles btnChange_9.Click
        Dim blnChange As Boolean
        Dim objAction As fclsMain.Camp_STPT

        ' Row 9's button, labels and Nr all use 9, while both table writes use index 8.
        objAction.Nr = 9
        objAction.North = lblSTPT_N_9.Text
        objAction.East = lblSTPT_E_9.Text
        objAction.FalconZ = CSng(lblElv_9.Text)
        objAction.Action = L.ActionInteger(lblAction9.Text)

        ChangeSTPT(objAction, blnChange)

        If blnChange Then
            lblSTPT_N_9.Text = objAction.North
            lblSTPT_E_9.Text = objAction.East
            lblElv_9.Text = CStr(objAction.FalconZ)
            lblAction9.Text = L.ActionString(objAction.Action)

            If blnCamp_TE Then
                fclsMain.tblCampSTPT(8).North = objAction.North
                fclsMain.tblCampSTPT(8).East = objAction.East
                fclsMain.tblCampSTPT(8).FalconX = objAction.FalconX
                fclsMain.tblCampSTPT(8).FalconY = objAction.FalconY
                fclsMain.tblCampSTPT(8).FalconZ = objAction.FalconZ
                fclsMain.tblCampSTPT(8).Action = objAction.Action
            Else
                ' Only one of the two tables is updated per click, so row 9 in the table not
                ' selected keeps its previous point.
                fclsMain.tblMissionSTPT(8).North = objAction.North
                fclsMain.tblMissionSTPT(8).East = objAction.East
                fclsMain.tblMissionSTPT(8).FalconX = objAction.FalconX
                fclsMain.tblMissionSTPT(8).FalconY = objAction.FalconY
                fclsMain.tblMissionSTPT(8).FalconZ = objAction.FalconZ
                fclsMain.tblMissionSTPT(8).Action = CStr(objAction.Action)
            End If
        End If

        'Se actualizan los labels
        LabelVisCheckSTPT()

    End Sub

    Private Sub btnChange_10_Click(sender As Object, e As EventArgs) Handles btnChange_10.Click
        Dim blnChange As Boolean
        Dim objAction As fclsMain.Camp_STPT

        ' The labels with suffix 10 feed row 10, whose table index is 9.
        objAction.Nr = 10
        objAction.North = lblSTPT_N_10.Text
        objAction.East = lblSTPT_E_10.Text
        objAction.FalconZ = CSng(lblElv_10.Text)
        objAction.Action = L.ActionInteger(lblAction10.Text)

        ChangeSTPT(objAction, blnChange)

        If blnChange Then
            lblSTPT_N_10.Text = objAction.North
            lblSTPT_E_10.Text = objAction.East
            ' The elevation label is rewritten from FalconZ after the edit, so it shows the
            ' Single's default text form, e.g. 1500.5 shows as "1500.5".
            lblElv_10.Text = CStr(objAction.FalconZ)
            lblAction10.Text = L.ActionString(objAction.Action)

            If blnCamp_TE Then
                fclsMain.tblCampSTPT(9).North = objAction.North
                fclsMain.tblCampSTPT(9).East = objAction.East
                fclsMain.tblCampSTPT(9).FalconX = objAction.FalconX
                fclsMain.tblCampSTPT(9).FalconY = objAction.FalconY
                fclsMain.tblCampSTPT(9).FalconZ = objAction.FalconZ
                fclsMain.tblCampSTPT(9).Action = objAction.Action
            Else
                fclsMain.tblMissionSTPT(9).North = objAction.North
                fclsMain.tblMissionSTPT(9).East = objAction.East
                fclsMain.tblMissionSTPT(9).FalconX = objAction.FalconX
                fclsMain.tblMissionSTPT(9).FalconY = objAction.FalconY
                fclsMain.tblMissionSTPT(9).FalconZ = objAction.FalconZ
                fclsMain.tblMissionSTPT(9).Action = CStr(objAction.Action)
            End If
        End If

        'Se actualizan los labels
        LabelVisCheckSTPT()

    End Sub

    Private Sub btnChange_11_Click(sender As Object, e As EventArgs) Handles btnChange_11.Click
        Dim blnChange As Boolean
        Dim objAction As fclsMain.Camp_STPT

        objAction.Nr = 11
        objAction.North = lblSTPT_N_11.Text
        objAction.East = lblSTPT_E_11.Text
        objAction.FalconZ = CSng(lblElv_11.Text)
        ' The action label for row 11 is lblAction11, with no underscore before the number, unlike
        ' the coordinate and elevation labels.
        objAction.Action = L.ActionInteger(lblAction11.Text)

        ChangeSTPT(objAction, blnChange)

        If blnChange Then
            lblSTPT_N_11.Text = objAction.North
            lblSTPT_E_11.Text = objAction.East
            lblElv_11.Text = CStr(objAction.FalconZ)
            lblAction11.Text = L.ActionString(objAction.Action)

            If blnCamp_TE Then
                ' Row 11 maps to index 10.
                fclsMain.tblCampSTPT(10).North = objAction.North
                fclsMain.tblCampSTPT(10).East = objAction.East
                fclsMain.tblCampSTPT(10).FalconX = objAction.FalconX
                fclsMain.tblCampSTPT(10).FalconY = objAction.FalconY
                fclsMain.tblCampSTPT(10).FalconZ = objAction.FalconZ
                fclsMain.tblCampSTPT(10).Action = objAction.Action
            Else
                fclsMain.tblMissionSTPT(10).North = objAction.North
                fclsMain.tblMissionSTPT(10).East = objAction.East
                fclsMain.tblMissionSTPT(10).FalconX = objAction.FalconX
                fclsMain.tblMissionSTPT(10).FalconY = objAction.FalconY
                fclsMain.tblMissionSTPT(10).FalconZ = objAction.FalconZ
                fclsMain.tblMissionSTPT(10).Action = CStr(objAction.Action)
            End If
        End If

        'Se actualizan los labels
        LabelVisCheckSTPT()

    End Sub

    Private Sub btnChange_12_Click(sender As Object, e As EventArgs) Handles btnChange_12.Click
        Dim blnChange As Boolean
        Dim objAction As fclsMain.Camp_STPT

        objAction.Nr = 12
        objAction.North = lblSTPT_N_12.Text
        objAction.East = lblSTPT_E_12.Text
        objAction.FalconZ = CSng(lblElv_12.Text)
        objAction.Action = L.ActionInteger(lblAction12.Text)

        ' ChangeSTPT sees row 12 only through Nr and the label values copied above, not through
        ' the labels themselves.
        ChangeSTPT(objAction, blnChange)

        If blnChange Then
            lblSTPT_N_12.Text = objAction.North
            lblSTPT_E_12.Text = objAction.East
            lblElv_12.Text = CStr(objAction.FalconZ)
            lblAction12.Text = L.ActionString(objAction.Action)

            If blnCamp_TE Then
                fclsMain.tblCampSTPT(11).North = objAction.North
                fclsMain.tblCampSTPT(11).East = objAction.East
                fclsMain.tblCampSTPT(11).FalconX = objAction.FalconX
                fclsMain.tblCampSTPT(11).FalconY = objAction.FalconY
                fclsMain.tblCampSTPT(11).FalconZ = objAction.FalconZ
                fclsMain.tblCampSTPT(11).Action = objAction.Action
            Else
                ' Row 12 maps to index 11 of the mission table, which receives the same six fields
                ' as the campaign branch.
                fclsMain.tblMissionSTPT(11).North = objAction.North
                fclsMain.tblMissionSTPT(11).East = objAction.East
                fclsMain.tblMissionSTPT(11).FalconX = objAction.FalconX
                fclsMain.tblMissionSTPT(11).FalconY = objAction.FalconY
                fclsMain.tblMissionSTPT(11).FalconZ = objAction.FalconZ
                fclsMain.tblMissionSTPT(11).Action = CStr(objAction.Action)
            End If
        End If

        'Se actualizan los labels
        LabelVisCheckSTPT()

    End Sub

    Private Sub btnChange_13_Click(sender As Object, e As EventArgs) Handles btnChange_13.Click
        Dim blnChange As Boolean
        Dim objAction As fclsMain.Camp_STPT

        objAction.Nr = 13
        objAction.North = lblSTPT_N_13.Text
        objAction.East = lblSTPT_E_13.Text
        ' For row 13 the elevation is the only label converted to a number before ChangeSTPT runs;
        ' North and East stay as text.
        objAction.FalconZ = CSng(lblElv_13.Text)
        objAction.Action = L.ActionInteger(lblAction13.Text)

        ChangeSTPT(objAction, blnChange)

        If blnChange Then
            lblSTPT_N_13.Text = objAction.North
            lblSTPT_E_13.Text = objAction.East
            lblElv_13.Text = CStr(objAction.FalconZ)
            lblAction13.Text = L.ActionString(objAction.Action)

            If blnCamp_TE Then
                ' Row 13 maps to index 12.
                fclsMain.tblCampSTPT(12).North = objAction.North
                fclsMain.tblCampSTPT(12).East = objAction.East
                fclsMain.tblCampSTPT(12).FalconX = objAction.FalconX
                fclsMain.tblCampSTPT(12).FalconY = objAction.FalconY
                fclsMain.tblCampSTPT(12).FalconZ = objAction.FalconZ
                fclsMain.tblCampSTPT(12).Action = objAction.Action
            Else
                fclsMain.tblMissionSTPT(12).North = objAction.North
                fclsMain.tblMissionSTPT(12).East = objAction.East
                fclsMain.tblMissionSTPT(12).FalconX = objAction.FalconX
                fclsMain.tblMissionSTPT(12).FalconY = objAction.FalconY
                fclsMain.tblMissionSTPT(12).FalconZ = objAction.FalconZ
                fclsMain.tblMissionSTPT(12).Action = CStr(objAction.Action)
            End If
        End If

        'Se actualizan los labels
        LabelVisCheckSTPT()

    End Sub

    Private Sub btnChange_14_Click(sender As Object, e As EventArgs) Handles btnChange_14.Click
        Dim blnChange As Boolean
        Dim objAction As fclsMain.Camp_STPT

        objAction.Nr = 14
        objAction.North = lblSTPT_N_14.Text
        objAction.East = lblSTPT_E_14.Text
        objAction.FalconZ = CSng(lblElv_14.Text)
        objAction.Action = L.ActionInteger(lblAction14.Text)

        ' The row 14 flag and point are both checked only after ChangeSTPT returns, so nothing
        ' reaches the labels or tables before that call completes.
        ChangeSTPT(objAction, blnChange)

        If blnChange Then
            lblSTPT_N_14.Text = objAction.North
            lblSTPT_E_14.Text = objAction.East
            lblElv_14.Text = CStr(objAction.FalconZ)
            lblAction14.Text = L.ActionString(objAction.Action)

            If blnCamp_TE Then
                ' Row 14 maps to index 13. FalconX and FalconY stored here come only from
                ' ChangeSTPT, since no label supplies them.
                fclsMain.tblCampSTPT(13).North = objAction.North
                fclsMain.tblCampSTPT(13).East = objAction.East
                fclsMain.tblCampSTPT(13).FalconX = objAction.FalconX
                fclsMain.tblCampSTPT(13).FalconY = objAction.FalconY
                fclsMain.tblCampSTPT(13).FalconZ = objAction.FalconZ
                fclsMain.tblCampSTPT(13).Action = objAction.Action
            Else
                fclsMain.tblMissionSTPT(13).North = objAction.North
                fclsMain.tblMissionSTPT(13).East = objAction.East
                fclsMain.tblMissionSTPT(13).FalconX = objAction.FalconX
                fclsMain.tblMissionSTPT(13).FalconY = objAction.FalconY
                fclsMain.tblMissionSTPT(13).FalconZ = objAction.FalconZ
                fclsMain.tblMissionSTPT(13).Action = CStr(objAction.Action)
            End If
        End If

        'Se actualizan los labels
        LabelVisCheckSTPT()

    End Sub

    Private Sub btnChange_15_Click(sender As Object, e As EventArgs) Handles btnChange_15.Click
        Dim blnChange As Boolean
        Dim objAction As fclsMain.Camp_STPT

        objAction.Nr = 15
        objAction.North = lblSTPT_N_15.Text
        objAction.East = lblSTPT_E_15.Text
        ' A row 15 elevation label with a culture-specific decimal separator parses only when it
        ' matches the current culture.
        objAction.FalconZ = CSng(lblElv_15.Text)
        objAction.Action = L.ActionInteger(lblAction15.Text)

        ChangeSTPT(objAction, blnChange)

        If blnChange Then
            lblSTPT_N_15.Text = objAction.North
            lblSTPT_E_15.Text = objAction.East
            lblElv_15.Text = CStr(objAction.FalconZ)
            lblAction15.Text = L.ActionString(objAction.Action)

            If blnCamp_TE Then
                ' Row 15 maps to index 14.
                fclsMain.tblCampSTPT(14).North = objAction.North
                fclsMain.tblCampSTPT(14).East = objAction.East
                fclsMain.tblCampSTPT(14).FalconX = objAction.FalconX
                fclsMain.tblCampSTPT(14).FalconY = objAction.FalconY
                fclsMain.tblCampSTPT(14).FalconZ = objAction.FalconZ
                fclsMain.tblCampSTPT(14).Action = objAction.Action
            Else
                fclsMain.tblMissionSTPT(14).North = objAction.North
                fclsMain.tblMissionSTPT(14).East = objAction.East
                fclsMain.tblMissionSTPT(14).FalconX = objAction.FalconX
                fclsMain.tblMissionSTPT(14).FalconY = objAction.FalconY
                fclsMain.tblMissionSTPT(14).FalconZ = objAction.FalconZ
                fclsMain.tblMissionSTPT(14).Action = CStr(objAction.Action)
            End If
        End If

        'Se actualizan los labels
        LabelVisCheckSTPT()

    End Sub

    Private Sub btnChange_16_Click(sender As Object, e As EventArgs) Handles btnChange_16.Click
        Dim blnChange As Boolean
        Dim objAction As fclsMain.Camp_STPT

        ' Row 16 is the last row handled here. Nr 16 maps to index 15, so both tables need at
        ' least 16 entries for these handlers to write without an index error.
        objAction.Nr = 16
        objAction.North = lblSTPT_N_16.Text
        objAction.East = lblSTPT_E_16.Text
        objAction.FalconZ = CSng(lblElv_16.Text)
        objAction.Action = L.ActionInteger(lblAction16.Text)

        ChangeSTPT(objAction, blnChange)

        If blnChange Then
            lblSTPT_N_16.Text = objAction.North
            lblSTPT_E_16.Text = objAction.East
            lblElv_16.Text = CStr(objAction.FalconZ)
            lblAction16.Text = L.ActionString(objAction.Action)

            If blnCamp_TE Then
                ' Row 16 is written to tblCampSTPT(15) when blnCamp_TE is True.
                fclsMain.tblCampSTPT(15).North = objAction.North
                fclsMain.tblCampSTPT(15).East = objAction.East
                fclsMain.tblCampSTPT(15).FalconX = objAction.FalconX
                fclsMain.tblCampSTPT(15).FalconY = objAction.FalconY
                fclsMain.tblCampSTPT(15).FalconZ = objAction.FalconZ
                fclsMain.tblCampSTPT(15).Action = objAction.Action
            Else
                fclsMain.tblMissionSTPT(15).North = objAction.North
                fclsMain.tblMissionSTPT(15).East = objAction.East
                fclsMain.tblMissionSTPT(15).FalconX = objAction.FalconX
                fclsMain.tblMissionSTPT(15).FalconY = objAction.FalconY
                fclsMain.tblMissionSTPT(15).FalconZ = objAction.FalconZ
                ' The mission table's Action for row 16 is stored as text, like every other row in
                ' this branch.
                fclsMain.tblMissionSTPT(15).Action = CStr(objAction.Action)
            End If
        End If

        'Se actualizan los labels
        LabelVisCheckSTPT()

    End Sub

#End Region

End Class
