Partial Public Class cntDTC
    Inherits UserControl


#Region "Events"

    ''' <summary>
    ''' Area changes use the same fclsChangeLine dialog as single lines, but they store through
    ''' InsertArea instead of ChangeLine. Afterwards the labels, the line list and the map are all
    ''' rebuilt.
    ''' </summary>
    Private Sub btnChangeArea_Click(sender As Object, e As EventArgs) Handles btnChangeArea.Click

        ' The dialog's choice reaches InsertArea through fclsMain.intAreaRow1..4, which InsertArea
        ' reads, and not through frmC itself. The dialog therefore has to leave its selection in
        ' those fields before it closes with OK.
        Dim frmC As New fclsChangeLine With {.StartPosition = FormStartPosition.CenterParent}
        ' ShowDialog blocks until the dialog closes. DialogResult is read afterwards from the
        ' form's property, which keeps the value the dialog closed with.
        frmC.ShowDialog()

        ' Nothing is inserted or marked unsaved unless the dialog returns OK. Cancelling or
        ' closing it leaves all data as it was.
        If frmC.DialogResult = DialogResult.OK Then
            ' InsertArea runs first so that the flags, labels, line list and map below all reflect
            ' the inserted area.
            Call InsertArea()

            ' Which flag is cleared follows the edit mode: campaign edits mark the callsign data
            ' unsaved, mission edits mark the mission data unsaved.
            If blnCamp_TE Then
                ' With this flag False, Check_Saved_Status shows the red panel instead of the
                ' green one on all fourteen callsign pages and hides lblCampSaved.
                blnCallsignSaved = False
            Else
                ' The mission flag drives only the six point pages (STPT, PPT, line, target, open,
                ' harpoon) and lblTESaved.
                blnMissionSaved = False
            End If

            ' This is called after the flag changes, so the status it checks is already the new
            ' one.
            Call Check_Saved_Status()
            ' Labels and lines are refilled from the tables before the map is drawn, so the map
            ' matches what InsertArea wrote.
            Call FillLabelsLines()

            Call FillLines()
            ' The map is drawn last, once all the data it reads from has been refilled.
            Call fclsMain.Draw(False)
        End If

        ' Disposal runs on both the OK and the cancel path, after DialogResult has been read.
        frmC.Dispose()

    End Sub

    ''' <summary>
    ''' The copy buttons only delegate. Direction and overwrite behaviour are set entirely in
    ''' CopyLinesMtoC and CopyLinesCtoM.
    ''' </summary>
    Private Sub btnCopyLineMtoC_Click(sender As Object, e As EventArgs) Handles btnCopyLineMtoC.Click

        ' CopyLinesMtoC overwrites every campaign line row with the mission row of the same index
        ' and marks the callsign data unsaved. It then refills all point pages through Camp_TE,
        ' whichever set is on screen.
        Call CopyLinesMtoC()

    End Sub

    ''' <summary>
    ''' The reverse copy has no confirmation step either; one click overwrites the mission line
    ''' table.
    ''' </summary>
    Private Sub btnCopyLineCtoM_Click(sender As Object, e As EventArgs) Handles btnCopyLineCtoM.Click

        ' CopyLinesCtoM marks the mission data unsaved. Both copies loop over
        ' tblMissionLine.Length, so tblCampLine needs at least as many rows.
        Call CopyLinesCtoM()

    End Sub

    ''' <summary>
    ''' This button only shows help text and touches no table, flag or label.
    ''' </summary>
    Private Sub btnLineInfo_Click(sender As Object, e As EventArgs) Handles btnLineInfo.Click

        ' A new fclsInfo is made on each click and disposed after it closes, so no text carries
        ' over between clicks.
        Dim frmInfo As New fclsInfo

        ' vbNewLine splits the text into four lines in the info form.
        frmInfo.infoText = "Lines can be place anywhere you like." & vbNewLine &
            "They are shown in the MFD as white dotted lines." & vbNewLine &
            "The lines are used for many different functions, like" & vbNewLine &
            "Areas, Kill boxes, Tanker tracks, Save entry/exit routings, ect."
        ' The form is shown modally and nothing is read back from it, so this button never changes
        ' any line data.
        frmInfo.ShowDialog()
        ' Dispose runs after ShowDialog returns, so the form's resources are released on every
        ' close path.
        frmInfo.Dispose()

    End Sub

    ''' <summary>
    ''' The eighteen handlers below share one pattern: point number Nr = 30 + k reads labels
    ''' lblLine_N_k and lblLine_E_k and writes table row k - 1. Here k = 1, so it is point 31,
    ''' labels _1, row 0. LabelVisCheckLine titles its label rows with the same 30 + k numbering.
    ''' </summary>
    Private Sub btnChangeLine31_Click(sender As Object, e As EventArgs) Handles btnChangeLine31.Click

        ' The fields are assigned without New, so Camp_Line has to stay a value type. If it were a
        ' reference type, tmpLine would be Nothing and the next assignment would throw.
        Dim tmpLine As fclsMain.Camp_Line
        ' ChangeLine passes Nr to the dialog as STPT_Nr. It is not written into either table.
        tmpLine.Nr = 31
        ' Only Nr, North and East are taken from the screen. FalconX and FalconY start at their
        ' defaults and reach the table only as ChangeLine leaves them.
        tmpLine.North = lblLine_N_1.Text
        ' FalconZ stays 0 here, and ChangeLine sends CStr(FalconZ) to the dialog as the elevation.
        ' The dialog therefore opens with "0" as the elevation, whatever the table row holds.
        tmpLine.East = lblLine_E_1.Text

        ' ChangeLine sets Apply to False before opening its dialog, so this value is False on
        ' every path until the dialog returns OK.
        Dim blnDialogOK As Boolean

        ' Both tmpLine and blnDialogOK are read after this call, so ChangeLine has to write its
        ' results back into both arguments. If it changed only a copy, the labels and table would
        ' keep the old values.
        Call ChangeLine(tmpLine, blnDialogOK)

        ' If the dialog is not confirmed, neither the labels nor either table is changed.
        If blnDialogOK Then
            ' The labels are updated in both modes, but only one of the two tables is written
            ' below.
            lblLine_N_1.Text = tmpLine.North
            ' The labels take the dialog's text as returned. LabelVisCheckLine below decides from
            ' this text alone whether the row counts as set.
            lblLine_E_1.Text = tmpLine.East

            'Remark the change
            If blnCamp_TE Then
                ' Row 0 keeps its FalconZ, because only North, East, FalconX and FalconY are
                ' copied back.
                fclsMain.tblCampLine(0).North = tmpLine.North
                fclsMain.tblCampLine(0).East = tmpLine.East
                fclsMain.tblCampLine(0).FalconX = tmpLine.FalconX
                fclsMain.tblCampLine(0).FalconY = tmpLine.FalconY
            Else
                ' The mission row gets the same four fields, so the edit lands only in the set
                ' that was active when the dialog closed.
                fclsMain.tblMissionLine(0).North = tmpLine.North
                fclsMain.tblMissionLine(0).East = tmpLine.East
                fclsMain.tblMissionLine(0).FalconX = tmpLine.FalconX
                fclsMain.tblMissionLine(0).FalconY = tmpLine.FalconY
            End If

        End If

        ' LabelVisCheckLine rereads all 24 North labels, not only this one. A label reading "" or
        ' "00,00.000" hides its East and elevation labels and drops the " N" from the title. It
        ' also runs on cancel, where it only reapplies the current state.
        Call LabelVisCheckLine()
        ' Cancelling returns here, before any saved flag or status panel changes.
        If Not blnDialogOK Then Exit Sub

        'Remark the change
        If blnCamp_TE Then
            ' The unsaved flag follows the same blnCamp_TE choice as the table write, so the flag
            ' always matches the set that was edited.
            blnCallsignSaved = False
        Else
            ' Only the mission flag changes; callsign data stays marked as it was.
            blnMissionSaved = False
        End If

        ' This runs after the flag is set, so the status check sees the new value.
        Call Check_Saved_Status()

    End Sub

    ''' <summary>
    ''' k = 2: point 32 reads lblLine_N_2 and lblLine_E_2 and writes row 1.
    ''' </summary>
    Private Sub btnChangeLine32_Click(sender As Object, e As EventArgs) Handles btnChangeLine32.Click

        Dim tmpLine As fclsMain.Camp_Line
        tmpLine.Nr = 32
        tmpLine.North = lblLine_N_2.Text
        tmpLine.East = lblLine_E_2.Text

        Dim blnDialogOK As Boolean

        ' This is the same ByRef round trip as for point 31: tmpLine comes back with the dialog's
        ' North and East and the Falcon feet converted from them.
        Call ChangeLine(tmpLine, blnDialogOK)

        If blnDialogOK Then
            lblLine_N_2.Text = tmpLine.North
            lblLine_E_2.Text = tmpLine.East

            'Remark the change
            If blnCamp_TE Then
                fclsMain.tblCampLine(1).North = tmpLine.North
                fclsMain.tblCampLine(1).East = tmpLine.East
                fclsMain.tblCampLine(1).FalconX = tmpLine.FalconX
                fclsMain.tblCampLine(1).FalconY = tmpLine.FalconY
            Else
                fclsMain.tblMissionLine(1).North = tmpLine.North
                fclsMain.tblMissionLine(1).East = tmpLine.East
                fclsMain.tblMissionLine(1).FalconX = tmpLine.FalconX
                fclsMain.tblMissionLine(1).FalconY = tmpLine.FalconY
            End If

        End If

        ' Visibility is checked after the table write, but it reads only the labels, so the label
        ' update above is what changes the display.
        Call LabelVisCheckLine()
        If Not blnDialogOK Then Exit Sub

        'Remark the change
        If blnCamp_TE Then
            blnCallsignSaved = False
        Else
            blnMissionSaved = False
        End If

        ' The status panels are refreshed only on the OK path, because the cancel path exited
        ' above.
        Call Check_Saved_Status()

    End Sub

    ''' <summary>
    ''' k = 3: point 33, labels _3, row 2.
    ''' </summary>
    Private Sub btnChangeLine33_Click(sender As Object, e As EventArgs) Handles btnChangeLine33.Click

        Dim tmpLine As fclsMain.Camp_Line
        tmpLine.Nr = 33
        tmpLine.North = lblLine_N_3.Text
        tmpLine.East = lblLine_E_3.Text

        Dim blnDialogOK As Boolean

        Call ChangeLine(tmpLine, blnDialogOK)

        If blnDialogOK Then
            lblLine_N_3.Text = tmpLine.North
            lblLine_E_3.Text = tmpLine.East

            'Remark the change
            If blnCamp_TE Then
                ' Campaign row 2 keeps its FalconZ and every other field that is not assigned
                ' here.
                fclsMain.tblCampLine(2).North = tmpLine.North
                fclsMain.tblCampLine(2).East = tmpLine.East
                fclsMain.tblCampLine(2).FalconX = tmpLine.FalconX
                fclsMain.tblCampLine(2).FalconY = tmpLine.FalconY
            Else
                fclsMain.tblMissionLine(2).North = tmpLine.North
                fclsMain.tblMissionLine(2).East = tmpLine.East
                fclsMain.tblMissionLine(2).FalconX = tmpLine.FalconX
                fclsMain.tblMissionLine(2).FalconY = tmpLine.FalconY
            End If

        End If

        Call LabelVisCheckLine()
        If Not blnDialogOK Then Exit Sub

        'Remark the change
        If blnCamp_TE Then
            blnCallsignSaved = False
        Else
            blnMissionSaved = False
        End If

        Call Check_Saved_Status()

    End Sub

    ''' <summary>
    ''' k = 4: point 34, labels _4, row 3.
    ''' </summary>
    Private Sub btnChangeLine34_Click(sender As Object, e As EventArgs) Handles btnChangeLine34.Click

        Dim tmpLine As fclsMain.Camp_Line
        tmpLine.Nr = 34
        tmpLine.North = lblLine_N_4.Text
        tmpLine.East = lblLine_E_4.Text

        Dim blnDialogOK As Boolean

        Call ChangeLine(tmpLine, blnDialogOK)

        If blnDialogOK Then
            lblLine_N_4.Text = tmpLine.North
            lblLine_E_4.Text = tmpLine.East

            'Remark the change
            If blnCamp_TE Then
                fclsMain.tblCampLine(3).North = tmpLine.North
                fclsMain.tblCampLine(3).East = tmpLine.East
                fclsMain.tblCampLine(3).FalconX = tmpLine.FalconX
                fclsMain.tblCampLine(3).FalconY = tmpLine.FalconY
            Else
                fclsMain.tblMissionLine(3).North = tmpLine.North
                fclsMain.tblMissionLine(3).East = tmpLine.East
                fclsMain.tblMissionLine(3).FalconX = tmpLine.FalconX
                fclsMain.tblMissionLine(3).FalconY = tmpLine.FalconY
            End If

        End If

        Call LabelVisCheckLine()
        If Not blnDialogOK Then Exit Sub

        'Remark the change
        If blnCamp_TE Then
            blnCallsignSaved = False
        Else
            blnMissionSaved = False
        End If

        Call Check_Saved_Status()

    End Sub

    ''' <summary>
    ''' k = 5: point 35, labels _5, row 4.
    ''' </summary>
    Private Sub btnChangeLine35_Click(sender As Object, e As EventArgs) Handles btnChangeLine35.Click

        Dim tmpLine As fclsMain.Camp_Line
        tmpLine.Nr = 35
        tmpLine.North = lblLine_N_5.Text
        tmpLine.East = lblLine_E_5.Text

        Dim blnDialogOK As Boolean

        Call ChangeLine(tmpLine, blnDialogOK)

        If blnDialogOK Then
            lblLine_N_5.Text = tmpLine.North
            lblLine_E_5.Text = tmpLine.East

            'Remark the change
            If blnCamp_TE Then
                fclsMain.tblCampLine(4).North = tmpLine.North
                fclsMain.tblCampLine(4).East = tmpLine.East
                fclsMain.tblCampLine(4).FalconX = tmpLine.FalconX
                fclsMain.tblCampLine(4).FalconY = tmpLine.FalconY
            Else
                fclsMain.tblMissionLine(4).North = tmpLine.North
                fclsMain.tblMissionLine(4).East = tmpLine.East
                fclsMain.tblMissionLine(4).FalconX = tmpLine.FalconX
                fclsMain.tblMissionLine(4).FalconY = tmpLine.FalconY
            End If

        End If

        Call LabelVisCheckLine()
        If Not blnDialogOK Then Exit Sub

        'Remark the change
        If blnCamp_TE Then
            blnCallsignSaved = False
        Else
            blnMissionSaved = False
        End If

        Call Check_Saved_Status()

    End Sub

    Private Sub btnChangeLine36_Click(sender As Object, e As EventArgs) Handles btnChangeLine36.Click

        Dim tmpLine As fclsMain.Camp_Line
        tmpLine.Nr = 36
        tmpLine.North = lblLine_N_6.Text
        tmpLine.East = lblLine_E_6.Text

        Dim blnDialogOK As Boolean

        Call ChangeLine(tmpLine, blnDialogOK)

        If blnDialogOK Then
            lblLine_N_6.Text = tmpLine.North
            lblLine_E_6.Text = tmpLine.East

            'Remark the change
            If blnCamp_TE Then
                fclsMain.tblCampLine(5).North = tmpLine.North
                fclsMain.tblCampLine(5).East = tmpLine.East
                fclsMain.tblCampLine(5).FalconX = tmpLine.FalconX
                fclsMain.tblCampLine(5).FalconY = tmpLine.FalconY
            Else
                fclsMain.tblMissionLine(5).North = tmpLine.North
                fclsMain.tblMissionLine(5).East = tmpLine.East
                fclsMain.tblMissionLine(5).FalconX = tmpLine.FalconX
                fclsMain.tblMissionLine(5).FalconY = tmpLine.FalconY
            End If
        End If

        Call LabelVisCheckLine()
        If Not blnDialogOK Then Exit Sub

        'Remark the change
        If blnCamp_TE Then
            blnCallsignSaved = False
        Else
            blnMissionSaved = False
        End If

        Call Check_Saved_Status()

    End Sub

    Private Sub btnChangeLine37_Click(sender As Object, e As EventArgs) Handles btnChangeLine37.Click

        Dim tmpLine As fclsMain.Camp_Line
        tmpLine.Nr = 37
        tmpLine.North = lblLine_N_7.Text
        tmpLine.East = lblLine_E_7.Text

        Dim blnDialogOK As Boolean

        Call ChangeLine(tmpLine, blnDialogOK)

        If blnDialogOK Then
            lblLine_N_7.Text = tmpLine.North
            lblLine_E_7.Text = tmpLine.East

            'Remark the change
            If blnCamp_TE Then
                fclsMain.tblCampLine(6).North = tmpLine.North
                fclsMain.tblCampLine(6).East = tmpLine.East
                fclsMain.tblCampLine(6).FalconX = tmpLine.FalconX
                fclsMain.tblCampLine(6).FalconY = tmpLine.FalconY
            Else
                fclsMain.tblMissionLine(6).North = tmpLine.North
                fclsMain.tblMissionLine(6).East = tmpLine.East
                fclsMain.tblMissionLine(6).FalconX = tmpLine.FalconX
                fclsMain.tblMissionLine(6).FalconY = tmpLine.FalconY
            End If
        End If

        Call LabelVisCheckLine()
        If Not blnDialogOK Then Exit Sub

        'Remark the change
        If blnCamp_TE Then
            blnCallsignSaved = False
        Else
            blnMissionSaved = False
        End If

        Call Check_Saved_Status()

    End Sub

    ''' <summary>
    ''' k = 8: point 38, labels _8, row 7.
    ''' </summary>
    Private Sub btnChangeLine38_Click(sender As Object, e As EventArgs) Handles btnChangeLine38.Click

        Dim tmpLine As fclsMain.Camp_Line
        tmpLine.Nr = 38
        tmpLine.North = lblLine_N_8.Text
        tmpLine.East = lblLine_E_8.Text

        Dim blnDialogOK As Boolean

        Call ChangeLine(tmpLine, blnDialogOK)

        If blnDialogOK Then
            lblLine_N_8.Text = tmpLine.North
            lblLine_E_8.Text = tmpLine.East

            'Remark the change
            If blnCamp_TE Then
                fclsMain.tblCampLine(7).North = tmpLine.North
                fclsMain.tblCampLine(7).East = tmpLine.East
                fclsMain.tblCampLine(7).FalconX = tmpLine.FalconX
                fclsMain.tblCampLine(7).FalconY = tmpLine.FalconY
            Else
                fclsMain.tblMissionLine(7).North = tmpLine.North
                fclsMain.tblMissionLine(7).East = tmpLine.East
                fclsMain.tblMissionLine(7).FalconX = tmpLine.FalconX
                fclsMain.tblMissionLine(7).FalconY = tmpLine.FalconY
            End If

        End If

        Call LabelVisCheckLine()
        If Not blnDialogOK Then Exit Sub

        'Remark the change
        If blnCamp_TE Then
            blnCallsignSaved = False
        Else
            blnMissionSaved = False
        End If

        Call Check_Saved_Status()

    End Sub

    ''' <summary>
    ''' k = 9: point 39, labels _9, row 8.
    ''' </summary>
    Private Sub btnChangeLine39_Click(sender As Object, e As EventArgs) Handles btnChangeLine39.Click

        Dim tmpLine As fclsMain.Camp_Line
        tmpLine.Nr = 39
        tmpLine.North = lblLine_N_9.Text
        tmpLine.East = lblLine_E_9.Text

        Dim blnDialogOK As Boolean

        Call ChangeLine(tmpLine, blnDialogOK)

        If blnDialogOK Then
            lblLine_N_9.Text = tmpLine.North
            lblLine_E_9.Text = tmpLine.East

            'Remark the change
            If blnCamp_TE Then
                fclsMain.tblCampLine(8).North = tmpLine.North
                fclsMain.tblCampLine(8).East = tmpLine.East
                fclsMain.tblCampLine(8).FalconX = tmpLine.FalconX
                fclsMain.tblCampLine(8).FalconY = tmpLine.FalconY
            Else
                fclsMain.tblMissionLine(8).North = tmpLine.North
                fclsMain.tblMissionLine(8).East = tmpLine.East
                fclsMain.tblMissionLine(8).FalconX = tmpLine.FalconX
                fclsMain.tblMissionLine(8).FalconY = tmpLine.FalconY
            End If

        End If

        Call LabelVisCheckLine()
        If Not blnDialogOK Then Exit Sub

        'Remark the change
        If blnCamp_TE Then
            blnCallsignSaved = False
        Else
            blnMissionSaved = False
        End If

        Call Check_Saved_Status()

    End Sub

    ''' <summary>
    ''' k = 10: point 40, labels _10, row 9.
    ''' </summary>
    Private Sub btnChangeLine40_Click(sender As Object, e As EventArgs) Handles btnChangeLine40.Click

        Dim tmpLine As fclsMain.Camp_Line
        tmpLine.Nr = 40
        tmpLine.North = lblLine_N_10.Text
        tmpLine.East = lblLine_E_10.Text

        Dim blnDialogOK As Boolean

        Call ChangeLine(tmpLine, blnDialogOK)

        If blnDialogOK Then
            lblLine_N_10.Text = tmpLine.North
            lblLine_E_10.Text = tmpLine.East

            'Remark the change
            If blnCamp_TE Then
                fclsMain.tblCampLine(9).North = tmpLine.North
                fclsMain.tblCampLine(9).East = tmpLine.East
                fclsMain.tblCampLine(9).FalconX = tmpLine.FalconX
                fclsMain.tblCampLine(9).FalconY = tmpLine.FalconY
            Else
                fclsMain.tblMissionLine(9).North = tmpLine.North
                fclsMain.tblMissionLine(9).East = tmpLine.East
                fclsMain.tblMissionLine(9).FalconX = tmpLine.FalconX
                fclsMain.tblMissionLine(9).FalconY = tmpLine.FalconY
            End If

        End If

        Call LabelVisCheckLine()
        If Not blnDialogOK Then Exit Sub

        'Remark the change
        If blnCamp_TE Then
            blnCallsignSaved = False
        Else
            blnMissionSaved = False
        End If

        Call Check_Saved_Status()

    End Sub

    ''' <summary>
    ''' k = 11: point 41, labels _11, row 10.
    ''' </summary>
    Private Sub btnChangeLine41_Click(sender As Object, e As EventArgs) Handles btnChangeLine41.Click

        Dim tmpLine As fclsMain.Camp_Line
        tmpLine.Nr = 41
        tmpLine.North = lblLine_N_11.Text
        tmpLine.East = lblLine_E_11.Text

        Dim blnDialogOK As Boolean

        Call ChangeLine(tmpLine, blnDialogOK)

        If blnDialogOK Then
            lblLine_N_11.Text = tmpLine.North
            lblLine_E_11.Text = tmpLine.East

            'Remark the change
            If blnCamp_TE Then
                fclsMain.tblCampLine(10).North = tmpLine.North
                fclsMain.tblCampLine(10).East = tmpLine.East
                fclsMain.tblCampLine(10).FalconX = tmpLine.FalconX
                fclsMain.tblCampLine(10).FalconY = tmpLine.FalconY
            Else
                fclsMain.tblMissionLine(10).North = tmpLine.North
                fclsMain.tblMissionLine(10).East = tmpLine.East
                fclsMain.tblMissionLine(10).FalconX = tmpLine.FalconX
                fclsMain.tblMissionLine(10).FalconY = tmpLine.FalconY
            End If

        End If

        Call LabelVisCheckLine()
        If Not blnDialogOK Then Exit Sub

        'Remark the change
        If blnCamp_TE Then
            blnCallsignSaved = False
        Else
            blnMissionSaved = False
        End If

        Call Check_Saved_Status()

    End Sub

    Private Sub btnChangeLine42_Click(sender As Object, e As EventArgs) Handles btnChangeLine42.Click

        Dim tmpLine As fclsMain.Camp_Line
        tmpLine.Nr = 42
        tmpLine.North = lblLine_N_12.Text
        tmpLine.East = lblLine_E_12.Text

        Dim blnDialogOK As Boolean

        Call ChangeLine(tmpLine, blnDialogOK)

        If blnDialogOK Then
            lblLine_N_12.Text = tmpLine.North
            lblLine_E_12.Text = tmpLine.East

            'Remark the change
            If blnCamp_TE Then
                fclsMain.tblCampLine(11).North = tmpLine.North
                fclsMain.tblCampLine(11).East = tmpLine.East
                fclsMain.tblCampLine(11).FalconX = tmpLine.FalconX
                fclsMain.tblCampLine(11).FalconY = tmpLine.FalconY
            Else
                fclsMain.tblMissionLine(11).North = tmpLine.North
                fclsMain.tblMissionLine(11).East = tmpLine.East
                fclsMain.tblMissionLine(11).FalconX = tmpLine.FalconX
                fclsMain.tblMissionLine(11).FalconY = tmpLine.FalconY
            End If

        End If

        Call LabelVisCheckLine()
        If Not blnDialogOK Then Exit Sub

        'Remark the change
        If blnCamp_TE Then
            blnCallsignSaved = False
        Else
            blnMissionSaved = False
        End If

        Call Check_Saved_Status()

    End Sub

    Private Sub btnChangeLine43_Click(sender As Object, e As EventArgs) Handles btnChangeLine43.Click

        Dim tmpLine As fclsMain.Camp_Line
        tmpLine.Nr = 43
        tmpLine.North = lblLine_N_13.Text
        tmpLine.East = lblLine_E_13.Text

        Dim blnDialogOK As Boolean

        Call ChangeLine(tmpLine, blnDialogOK)

        If blnDialogOK Then
            lblLine_N_13.Text = tmpLine.North
            lblLine_E_13.Text = tmpLine.East

            'Remark the change
            If blnCamp_TE Then
                fclsMain.tblCampLine(12).North = tmpLine.North
                fclsMain.tblCampLine(12).East = tmpLine.East
                fclsMain.tblCampLine(12).FalconX = tmpLine.FalconX
                fclsMain.tblCampLine(12).FalconY = tmpLine.FalconY
            Else
                fclsMain.tblMissionLine(12).North = tmpLine.North
                fclsMain.tblMissionLine(12).East = tmpLine.East
                fclsMain.tblMissionLine(12).FalconX = tmpLine.FalconX
                fclsMain.tblMissionLine(12).FalconY = tmpLine.FalconY
            End If

        End If

        Call LabelVisCheckLine()
        If Not blnDialogOK Then Exit Sub

        'Remark the change
        If blnCamp_TE Then
            blnCallsignSaved = False
        Else
            blnMissionSaved = False
        End If

        Call Check_Saved_Status()

    End Sub

    ''' <summary>
    ''' k = 14: point 44, labels _14, row 13.
    ''' </summary>
    Private Sub btnChangeLine44_Click(sender As Object, e As EventArgs) Handles btnChangeLine44.Click

        Dim tmpLine As fclsMain.Camp_Line
        tmpLine.Nr = 44
        tmpLine.North = lblLine_N_14.Text
        tmpLine.East = lblLine_E_14.Text

        Dim blnDialogOK As Boolean

        Call ChangeLine(tmpLine, blnDialogOK)

        If blnDialogOK Then
            lblLine_N_14.Text = tmpLine.North
            lblLine_E_14.Text = tmpLine.East

            'Remark the change
            If blnCamp_TE Then
                fclsMain.tblCampLine(13).North = tmpLine.North
                fclsMain.tblCampLine(13).East = tmpLine.East
                fclsMain.tblCampLine(13).FalconX = tmpLine.FalconX
                fclsMain.tblCampLine(13).FalconY = tmpLine.FalconY
            Else
                fclsMain.tblMissionLine(13).North = tmpLine.North
                fclsMain.tblMissionLine(13).East = tmpLine.East
                fclsMain.tblMissionLine(13).FalconX = tmpLine.FalconX
                fclsMain.tblMissionLine(13).FalconY = tmpLine.FalconY
            End If

        End If

        Call LabelVisCheckLine()
        If Not blnDialogOK Then Exit Sub

        'Remark the change
        If blnCamp_TE Then
            blnCallsignSaved = False
        Else
            blnMissionSaved = False
        End If

        Call Check_Saved_Status()

    End Sub

    ''' <summary>
    ''' k = 15: point 45, labels _15, row 14.
    ''' </summary>
    Private Sub btnChangeLine45_Click(sender As Object, e As EventArgs) Handles btnChangeLine45.Click

        Dim tmpLine As fclsMain.Camp_Line
        tmpLine.Nr = 45
        tmpLine.North = lblLine_N_15.Text
        tmpLine.East = lblLine_E_15.Text

        Dim blnDialogOK As Boolean

        Call ChangeLine(tmpLine, blnDialogOK)

        If blnDialogOK Then
            lblLine_N_15.Text = tmpLine.North
            lblLine_E_15.Text = tmpLine.East

            'Remark the change
            If blnCamp_TE Then
                fclsMain.tblCampLine(14).North = tmpLine.North
                fclsMain.tblCampLine(14).East = tmpLine.East
                fclsMain.tblCampLine(14).FalconX = tmpLine.FalconX
                fclsMain.tblCampLine(14).FalconY = tmpLine.FalconY
            Else
                fclsMain.tblMissionLine(14).North = tmpLine.North
                fclsMain.tblMissionLine(14).East = tmpLine.East
                fclsMain.tblMissionLine(14).FalconX = tmpLine.FalconX
                fclsMain.tblMissionLine(14).FalconY = tmpLine.FalconY
            End If

        End If

        Call LabelVisCheckLine()
        If Not blnDialogOK Then Exit Sub

        'Remark the change
        If blnCamp_TE Then
            blnCallsignSaved = False
        Else
            blnMissionSaved = False
        End If

        Call Check_Saved_Status()

    End Sub

    ''' <summary>
    ''' k = 16: point 46, labels _16, row 15.
    ''' </summary>
    Private Sub btnChangeLine46_Click(sender As Object, e As EventArgs) Handles btnChangeLine46.Click

        Dim tmpLine As fclsMain.Camp_Line
        tmpLine.Nr = 46
        tmpLine.North = lblLine_N_16.Text
        tmpLine.East = lblLine_E_16.Text

        Dim blnDialogOK As Boolean

        Call ChangeLine(tmpLine, blnDialogOK)

        If blnDialogOK Then
            lblLine_N_16.Text = tmpLine.North
            lblLine_E_16.Text = tmpLine.East

            'Remark the change
            If blnCamp_TE Then
                fclsMain.tblCampLine(15).North = tmpLine.North
                fclsMain.tblCampLine(15).East = tmpLine.East
                fclsMain.tblCampLine(15).FalconX = tmpLine.FalconX
                fclsMain.tblCampLine(15).FalconY = tmpLine.FalconY
            Else
                fclsMain.tblMissionLine(15).North = tmpLine.North
                fclsMain.tblMissionLine(15).East = tmpLine.East
                fclsMain.tblMissionLine(15).FalconX = tmpLine.FalconX
                fclsMain.tblMissionLine(15).FalconY = tmpLine.FalconY
            End If

        End If

        Call LabelVisCheckLine()
        If Not blnDialogOK Then Exit Sub

        'Remark the change
        If blnCamp_TE Then
            blnCallsignSaved = False
        Else
            blnMissionSaved = False
        End If

        Call Check_Saved_Status()

    End Sub

    ''' <summary>
    ''' k = 17: point 47, labels _17, row 16.
    ''' </summary>
    Private Sub btnChangeLine47_Click(sender As Object, e As EventArgs) Handles btnChangeLine47.Click

        Dim tmpLine As fclsMain.Camp_Line
        tmpLine.Nr = 47
        tmpLine.North = lblLine_N_17.Text
        tmpLine.East = lblLine_E_17.Text

        Dim blnDialogOK As Boolean

        Call ChangeLine(tmpLine, blnDialogOK)

        If blnDialogOK Then
            lblLine_N_17.Text = tmpLine.North
            lblLine_E_17.Text = tmpLine.East

            'Remark the change
            If blnCamp_TE Then
                fclsMain.tblCampLine(16).North = tmpLine.North
                fclsMain.tblCampLine(16).East = tmpLine.East
                fclsMain.tblCampLine(16).FalconX = tmpLine.FalconX
                fclsMain.tblCampLine(16).FalconY = tmpLine.FalconY
            Else
                fclsMain.tblMissionLine(16).North = tmpLine.North
                fclsMain.tblMissionLine(16).East = tmpLine.East
                fclsMain.tblMissionLine(16).FalconX = tmpLine.FalconX
                fclsMain.tblMissionLine(16).FalconY = tmpLine.FalconY
            End If

        End If

        Call LabelVisCheckLine()
        If Not blnDialogOK Then Exit Sub

        'Remark the change
        If blnCamp_TE Then
            blnCallsignSaved = False
        Else
            blnMissionSaved = False
        End If

        Call Check_Saved_Status()

    End Sub

    Private Sub btnChangeLine48_Click(sender As Object, e As EventArgs) Handles btnChangeLine48.Click

        Dim tmpLine As fclsMain.Camp_Line
        tmpLine.Nr = 48
        tmpLine.North = lblLine_N_18.Text
        tmpLine.East = lblLine_E_18.Text

        Dim blnDialogOK As Boolean

        Call ChangeLine(tmpLine, blnDialogOK)

        If blnDialogOK Then
            lblLine_N_18.Text = tmpLine.North
            lblLine_E_18.Text = tmpLine.East

            'Remark the change
            If blnCamp_TE Then
                ' Row 17 is written here; a shorter tblCampLine would throw at this line instead
                ' of storing the change.
                fclsMain.tblCampLine(17).North = tmpLine.North
                fclsMain.tblCampLine(17).East = tmpLine.East
                fclsMain.tblCampLine(17).FalconX = tmpLine.FalconX
                fclsMain.tblCampLine(17).FalconY = tmpLine.FalconY
            Else
                ' Row 17 is written here too; tblMissionLine needs the same 18 rows as the
                ' campaign table.
                fclsMain.tblMissionLine(17).North = tmpLine.North
                fclsMain.tblMissionLine(17).East = tmpLine.East
                fclsMain.tblMissionLine(17).FalconX = tmpLine.FalconX
                fclsMain.tblMissionLine(17).FalconY = tmpLine.FalconY
            End If

        End If

        ' This reapplies the 30 + k titles to all 24 rows, including rows 19 to 24, which these
        ' handlers leave unedited.
        Call LabelVisCheckLine()
        If Not blnDialogOK Then Exit Sub

        'Remark the change
        If blnCamp_TE Then
            blnCallsignSaved = False
        Else
            blnMissionSaved = False
        End If

        ' Once the control has loaded, Check_Saved_Status also forwards the status to
        ' fclsMain.Check_Saved_Status.
        Call Check_Saved_Status()

    End Sub

#End Region
End Class
