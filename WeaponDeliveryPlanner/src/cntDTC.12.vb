' Shows nine open steerpoint rows on a Windows Forms user control and keeps them in step with the
' shared tables on fclsMain. The flag blnCamp_TE picks the backing table for every read and write:
' tblCampOpen when set, tblMissionOpen otherwise. Row N of labels maps to table index N-1.
' FillLabelsOpen pushes table data into the labels, and ClearOpen blanks coordinates in the table
' and then calls FillLabelsOpen. The row 8 and 9 change handlers go the other way: they send label
' values through ChangeOpenSTPT and write accepted results back to both the labels and the table,
' then refresh visibility, ask cntPopUp, cntHADB and cntTOSS to re-read coordinates, and mark the
' active file unsaved.
Partial Public Class cntDTC
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Action column for rows 1 to 9; the change handlers feed this text back in as the starting
    ''' Action of an edit, so it must be text L.ActionInteger accepts.
    ''' </summary>
    Friend WithEvents lblOpenAction9 As System.Windows.Forms.Label
    Friend WithEvents lblOpenAction8 As System.Windows.Forms.Label
    Friend WithEvents lblOpenAction7 As System.Windows.Forms.Label
    Friend WithEvents lblOpenAction6 As System.Windows.Forms.Label
    Friend WithEvents lblOpenAction5 As System.Windows.Forms.Label
    Friend WithEvents lblOpenAction4 As System.Windows.Forms.Label
    Friend WithEvents lblOpenAction3 As System.Windows.Forms.Label
    Friend WithEvents lblOpenAction2 As System.Windows.Forms.Label
    Friend WithEvents lblOpenAction1 As System.Windows.Forms.Label
    ''' <summary>
    ''' East column; its text is copied unchanged into an edit and back, with no parsing in this
    ''' control.
    ''' </summary>
    Friend WithEvents lblOpen_E_9 As System.Windows.Forms.Label
    Friend WithEvents lblOpen_E_8 As System.Windows.Forms.Label
    Friend WithEvents lblOpen_E_7 As System.Windows.Forms.Label
    Friend WithEvents lblOpen_E_6 As System.Windows.Forms.Label
    Friend WithEvents lblOpen_E_5 As System.Windows.Forms.Label
    Friend WithEvents lblOpen_E_4 As System.Windows.Forms.Label
    Friend WithEvents lblOpen_E_3 As System.Windows.Forms.Label
    Friend WithEvents lblOpen_E_2 As System.Windows.Forms.Label
    Friend WithEvents lblOpen_E_1 As System.Windows.Forms.Label
    ''' <summary>
    ''' North column, handled the same way as the East labels.
    ''' </summary>
    Friend WithEvents lblOpen_N_9 As System.Windows.Forms.Label
    Friend WithEvents lblOpen_N_8 As System.Windows.Forms.Label
    Friend WithEvents lblOpen_N_7 As System.Windows.Forms.Label
    Friend WithEvents lblOpen_N_6 As System.Windows.Forms.Label
    Friend WithEvents lblOpen_N_5 As System.Windows.Forms.Label
    Friend WithEvents lblOpen_N_4 As System.Windows.Forms.Label
    Friend WithEvents lblOpen_N_3 As System.Windows.Forms.Label
    Friend WithEvents lblOpen_N_2 As System.Windows.Forms.Label
    Friend WithEvents lblOpen_N_1 As System.Windows.Forms.Label
    ''' <summary>
    ''' Elevation column; FillLabelsOpen writes the rounded magnitude of FalconZ here and the change
    ''' handlers parse it back with CSng, so text that is not a number makes a click throw.
    ''' </summary>
    Friend WithEvents lblOpen_Elv_9 As System.Windows.Forms.Label
    Friend WithEvents lblOpen_Elv_8 As System.Windows.Forms.Label
    Friend WithEvents lblOpen_Elv_7 As System.Windows.Forms.Label
    Friend WithEvents lblOpen_Elv_6 As System.Windows.Forms.Label
    Friend WithEvents lblOpen_Elv_5 As System.Windows.Forms.Label
    Friend WithEvents lblOpen_Elv_4 As System.Windows.Forms.Label
    Friend WithEvents lblOpen_Elv_3 As System.Windows.Forms.Label
    Friend WithEvents lblOpen_Elv_2 As System.Windows.Forms.Label
    Friend WithEvents lblOpen_Elv_1 As System.Windows.Forms.Label
    ''' <summary>
    ''' Target column; only FillLabelsOpen writes these, and the change handlers leave them alone.
    ''' </summary>
    Friend WithEvents lblOpenTarget_1 As System.Windows.Forms.Label
    Friend WithEvents lblOpenTarget_9 As System.Windows.Forms.Label
    Friend WithEvents lblOpenTarget_8 As System.Windows.Forms.Label
    Friend WithEvents lblOpenTarget_7 As System.Windows.Forms.Label
    Friend WithEvents lblOpenTarget_6 As System.Windows.Forms.Label
    Friend WithEvents lblOpenTarget_5 As System.Windows.Forms.Label
    Friend WithEvents lblOpenTarget_4 As System.Windows.Forms.Label
    Friend WithEvents lblOpenTarget_3 As System.Windows.Forms.Label
    Friend WithEvents lblOpenTarget_2 As System.Windows.Forms.Label


#Region " Emitters "

    ''' <summary>
    ''' Edits row 8, which is index 7 in whichever table blnCamp_TE selects. The row's current
    ''' labels seed a temporary steerpoint, ChangeOpenSTPT runs the edit, and nothing is written
    ''' unless Okay comes back True; a cancelled edit leaves labels, tables and saved flags
    ''' untouched.
    ''' </summary>
    Private Sub btnOpenChange_8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenChange_8.Click
        Dim Okay As Boolean

        Dim tmpSTPT As fclsMain.Camp_STPT
        tmpSTPT.Nr = 88
        tmpSTPT.North = lblOpen_N_8.Text
        tmpSTPT.East = lblOpen_E_8.Text
        ' If the label was filled by FillLabelsOpen from a FalconZ of -1234.6, it reads "1235" and
        ' enters here as +1235, so a negative stored sign is not carried into the edit.
        tmpSTPT.FalconZ = CSng(lblOpen_Elv_8.Text)
        tmpSTPT.Action = L.ActionInteger(lblOpenAction8.Text)
        ' Both Okay and tmpSTPT are read again after this call, so the rest of the handler depends
        ' on ChangeOpenSTPT having set them.
        ChangeOpenSTPT(tmpSTPT, Okay)

        ' No Return Value
        If (Okay) Then
            lblOpen_N_8.Text = tmpSTPT.North
            lblOpen_E_8.Text = tmpSTPT.East
            ' Elevation is written straight from FalconZ here, without the Round and Abs that
            ' FillLabelsOpen applies, so the text can differ from what a later refill shows.
            lblOpen_Elv_8.Text = tmpSTPT.FalconZ
            lblOpenAction8.Text = L.ActionString(tmpSTPT.Action)
            ' Only FalconX, FalconY, FalconZ and Action go into the table; this handler does not
            ' update the table's North and East text, which stays only in the labels.
            If (blnCamp_TE) Then
                fclsMain.tblCampOpen(7).FalconX = tmpSTPT.FalconX
                fclsMain.tblCampOpen(7).FalconY = tmpSTPT.FalconY
                fclsMain.tblCampOpen(7).FalconZ = tmpSTPT.FalconZ
                fclsMain.tblCampOpen(7).Action = tmpSTPT.Action
            Else
                ' The mission table keeps Action as text, so it is converted with CStr here and
                ' back with CInt in FillLabelsOpen.
                fclsMain.tblMissionOpen(7).FalconX = tmpSTPT.FalconX
                fclsMain.tblMissionOpen(7).FalconY = tmpSTPT.FalconY
                fclsMain.tblMissionOpen(7).FalconZ = tmpSTPT.FalconZ
                fclsMain.tblMissionOpen(7).Action = CStr(tmpSTPT.Action)
            End If
            LabelVisCheckOpen()
            ' These controls are told to re-read coordinates only after the table has been
            ' updated; calling them earlier would leave them with the old values.
            fclsMain.cntPopUp.Get_Coords()
            fclsMain.cntHADB.Get_Coords()
            fclsMain.cntTOSS.Get_Coords()

            ' The copy is offered only in mission mode; in campaign mode the edit already counts
            ' against the callsign file, as the saved flags below show.
            If Not blnCamp_TE Then
                If MessageBox.Show("Do you want to copy the STPT to your callsign.ini?", "Question", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                    CopyOpenMtoC()
                End If
            End If
            ' The campaign side clears blnCallsignSaved and the mission side clears
            ' blnMissionSaved, matching the table that was written above, before
            ' Check_Saved_Status runs.
            If blnCamp_TE Then
                blnCallsignSaved = False
            Else
                blnMissionSaved = False
            End If
            Check_Saved_Status()
        End If
    End Sub

    ''' <summary>
    ''' Same flow as row 8, applied to row 9 and table index 8; a change to one of these handlers
    ''' normally needs the same change in the other.
    ''' </summary>
    Private Sub btnOpenChange_9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenChange_9.Click
        Dim Okay As Boolean

        Dim tmpSTPT As fclsMain.Camp_STPT
        tmpSTPT.Nr = 89
        tmpSTPT.North = lblOpen_N_9.Text
        tmpSTPT.East = lblOpen_E_9.Text
        ' As in row 8, elevation text that is not numeric throws here, before ChangeOpenSTPT is
        ' reached.
        tmpSTPT.FalconZ = CSng(lblOpen_Elv_9.Text)
        tmpSTPT.Action = L.ActionInteger(lblOpenAction9.Text)
        ChangeOpenSTPT(tmpSTPT, Okay)

        ' No Return Value
        If (Okay) Then
            lblOpen_N_9.Text = tmpSTPT.North
            lblOpen_E_9.Text = tmpSTPT.East
            lblOpen_Elv_9.Text = tmpSTPT.FalconZ
            lblOpenAction9.Text = L.ActionString(tmpSTPT.Action)
            If (blnCamp_TE) Then
                ' Index 8 is the ninth table entry, the one FillLabelsOpen shows in the row 9
                ' labels.
                fclsMain.tblCampOpen(8).FalconX = tmpSTPT.FalconX
                fclsMain.tblCampOpen(8).FalconY = tmpSTPT.FalconY
                fclsMain.tblCampOpen(8).FalconZ = tmpSTPT.FalconZ
                fclsMain.tblCampOpen(8).Action = tmpSTPT.Action
            Else
                fclsMain.tblMissionOpen(8).FalconX = tmpSTPT.FalconX
                fclsMain.tblMissionOpen(8).FalconY = tmpSTPT.FalconY
                fclsMain.tblMissionOpen(8).FalconZ = tmpSTPT.FalconZ
                fclsMain.tblMissionOpen(8).Action = CStr(tmpSTPT.Action)
            End If
            LabelVisCheckOpen()
            fclsMain.cntPopUp.Get_Coords()
            fclsMain.cntHADB.Get_Coords()
            fclsMain.cntTOSS.Get_Coords()

            If Not blnCamp_TE Then
                If MessageBox.Show("Do you want to copy the STPT to your callsign.ini?", "Question", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                    CopyOpenMtoC()
                End If
            End If
            If blnCamp_TE Then
                blnCallsignSaved = False
            Else
                blnMissionSaved = False
            End If
            Check_Saved_Status()
        End If
    End Sub

#End Region

#Region " Subs "

    ''' <summary>
    ''' Copies all nine rows from the active table into the labels, reading fixed indices 0 to 8, so
    ''' the table needs at least nine entries. Elevation is shown as the absolute value of FalconZ,
    ''' rounded with Math.Round's default round-half-to-even rule: -1234.6 gives 1235, and -2.5
    ''' gives 2.
    ''' </summary>
    Public Sub FillLabelsOpen()

        ' Returns without touching the labels until both this control and fclsMain report loaded,
        ' so calls made before then leave the labels holding whatever they held.
        If (Not blnLoaded) Or (Not fclsMain.blnLoaded) Then
            Exit Sub
        End If

        If blnCamp_TE Then
            lblOpen_N_1.Text = fclsMain.tblCampOpen(0).North
            lblOpen_E_1.Text = fclsMain.tblCampOpen(0).East
            ' Campaign Action is passed as stored, with no conversion, unlike the mission branch
            ' below.
            lblOpen_Elv_1.Text = CStr(Math.Abs(Math.Round(fclsMain.tblCampOpen(0).FalconZ)))
            lblOpenAction1.Text = L.ActionString(fclsMain.tblCampOpen(0).Action)
            lblOpenTarget_1.Text = fclsMain.tblCampOpen(0).Target

            lblOpen_N_2.Text = fclsMain.tblCampOpen(1).North
            lblOpen_E_2.Text = fclsMain.tblCampOpen(1).East
            lblOpen_Elv_2.Text = CStr(Math.Abs(Math.Round(fclsMain.tblCampOpen(1).FalconZ)))
            lblOpenAction2.Text = L.ActionString(fclsMain.tblCampOpen(1).Action)
            lblOpenTarget_2.Text = fclsMain.tblCampOpen(1).Target

            lblOpen_N_3.Text = fclsMain.tblCampOpen(2).North
            lblOpen_E_3.Text = fclsMain.tblCampOpen(2).East
            lblOpen_Elv_3.Text = CStr(Math.Abs(Math.Round(fclsMain.tblCampOpen(2).FalconZ)))
            lblOpenAction3.Text = L.ActionString(fclsMain.tblCampOpen(2).Action)
            lblOpenTarget_3.Text = fclsMain.tblCampOpen(2).Target


            lblOpen_N_4.Text = fclsMain.tblCampOpen(3).North
            lblOpen_E_4.Text = fclsMain.tblCampOpen(3).East
            lblOpen_Elv_4.Text = CStr(Math.Abs(Math.Round(fclsMain.tblCampOpen(3).FalconZ)))
            lblOpenAction4.Text = L.ActionString(fclsMain.tblCampOpen(3).Action)
            lblOpenTarget_4.Text = fclsMain.tblCampOpen(3).Target


            lblOpen_N_5.Text = fclsMain.tblCampOpen(4).North
            lblOpen_E_5.Text = fclsMain.tblCampOpen(4).East
            lblOpen_Elv_5.Text = CStr(Math.Abs(Math.Round(fclsMain.tblCampOpen(4).FalconZ)))
            lblOpenAction5.Text = L.ActionString(fclsMain.tblCampOpen(4).Action)
            lblOpenTarget_5.Text = fclsMain.tblCampOpen(4).Target

            lblOpen_N_6.Text = fclsMain.tblCampOpen(5).North
            lblOpen_E_6.Text = fclsMain.tblCampOpen(5).East
            lblOpen_Elv_6.Text = CStr(Math.Abs(Math.Round(fclsMain.tblCampOpen(5).FalconZ)))
            lblOpenAction6.Text = L.ActionString(fclsMain.tblCampOpen(5).Action)
            lblOpenTarget_6.Text = fclsMain.tblCampOpen(5).Target

            lblOpen_N_7.Text = fclsMain.tblCampOpen(6).North
            lblOpen_E_7.Text = fclsMain.tblCampOpen(6).East
            lblOpen_Elv_7.Text = CStr(Math.Abs(Math.Round(fclsMain.tblCampOpen(6).FalconZ)))
            lblOpenAction7.Text = L.ActionString(fclsMain.tblCampOpen(6).Action)
            lblOpenTarget_7.Text = fclsMain.tblCampOpen(6).Target

            lblOpen_N_8.Text = fclsMain.tblCampOpen(7).North
            lblOpen_E_8.Text = fclsMain.tblCampOpen(7).East
            lblOpen_Elv_8.Text = CStr(Math.Abs(Math.Round(fclsMain.tblCampOpen(7).FalconZ)))
            lblOpenAction8.Text = L.ActionString(fclsMain.tblCampOpen(7).Action)
            lblOpenTarget_8.Text = fclsMain.tblCampOpen(7).Target

            lblOpen_N_9.Text = fclsMain.tblCampOpen(8).North
            lblOpen_E_9.Text = fclsMain.tblCampOpen(8).East
            lblOpen_Elv_9.Text = CStr(Math.Abs(Math.Round(fclsMain.tblCampOpen(8).FalconZ)))
            lblOpenAction9.Text = L.ActionString(fclsMain.tblCampOpen(8).Action)
            lblOpenTarget_9.Text = fclsMain.tblCampOpen(8).Target
        Else
            lblOpen_N_1.Text = fclsMain.tblMissionOpen(0).North
            lblOpen_E_1.Text = fclsMain.tblMissionOpen(0).East
            lblOpen_Elv_1.Text = CStr(Math.Abs(Math.Round(fclsMain.tblMissionOpen(0).FalconZ)))
            ' Mission Action is stored as text and converted with CInt first, so empty or
            ' non-numeric text throws InvalidCastException here.
            lblOpenAction1.Text = L.ActionString(CInt(fclsMain.tblMissionOpen(0).Action))
            lblOpenTarget_1.Text = fclsMain.tblMissionOpen(0).Target

            lblOpen_N_2.Text = fclsMain.tblMissionOpen(1).North
            lblOpen_E_2.Text = fclsMain.tblMissionOpen(1).East
            lblOpen_Elv_2.Text = CStr(Math.Abs(Math.Round(fclsMain.tblMissionOpen(1).FalconZ)))
            lblOpenAction2.Text = L.ActionString(CInt(fclsMain.tblMissionOpen(1).Action))
            lblOpenTarget_2.Text = fclsMain.tblMissionOpen(1).Target

            lblOpen_N_3.Text = fclsMain.tblMissionOpen(2).North
            lblOpen_E_3.Text = fclsMain.tblMissionOpen(2).East
            lblOpen_Elv_3.Text = CStr(Math.Abs(Math.Round(fclsMain.tblMissionOpen(2).FalconZ)))
            lblOpenAction3.Text = L.ActionString(CInt(fclsMain.tblMissionOpen(2).Action))
            lblOpenTarget_3.Text = fclsMain.tblMissionOpen(2).Target


            lblOpen_N_4.Text = fclsMain.tblMissionOpen(3).North
            lblOpen_E_4.Text = fclsMain.tblMissionOpen(3).East
            lblOpen_Elv_4.Text = CStr(Math.Abs(Math.Round(fclsMain.tblMissionOpen(3).FalconZ)))
            lblOpenAction4.Text = L.ActionString(CInt(fclsMain.tblMissionOpen(3).Action))
            lblOpenTarget_4.Text = fclsMain.tblMissionOpen(3).Target


            lblOpen_N_5.Text = fclsMain.tblMissionOpen(4).North
            lblOpen_E_5.Text = fclsMain.tblMissionOpen(4).East
            lblOpen_Elv_5.Text = CStr(Math.Abs(Math.Round(fclsMain.tblMissionOpen(4).FalconZ)))
            lblOpenAction5.Text = L.ActionString(CInt(fclsMain.tblMissionOpen(4).Action))
            lblOpenTarget_5.Text = fclsMain.tblMissionOpen(4).Target

            lblOpen_N_6.Text = fclsMain.tblMissionOpen(5).North
            lblOpen_E_6.Text = fclsMain.tblMissionOpen(5).East
            lblOpen_Elv_6.Text = CStr(Math.Abs(Math.Round(fclsMain.tblMissionOpen(5).FalconZ)))
            lblOpenAction6.Text = L.ActionString(CInt(fclsMain.tblMissionOpen(5).Action))
            lblOpenTarget_6.Text = fclsMain.tblMissionOpen(5).Target

            lblOpen_N_7.Text = fclsMain.tblMissionOpen(6).North
            lblOpen_E_7.Text = fclsMain.tblMissionOpen(6).East
            lblOpen_Elv_7.Text = CStr(Math.Abs(Math.Round(fclsMain.tblMissionOpen(6).FalconZ)))
            lblOpenAction7.Text = L.ActionString(CInt(fclsMain.tblMissionOpen(6).Action))
            lblOpenTarget_7.Text = fclsMain.tblMissionOpen(6).Target

            lblOpen_N_8.Text = fclsMain.tblMissionOpen(7).North
            lblOpen_E_8.Text = fclsMain.tblMissionOpen(7).East
            lblOpen_Elv_8.Text = CStr(Math.Abs(Math.Round(fclsMain.tblMissionOpen(7).FalconZ)))
            lblOpenAction8.Text = L.ActionString(CInt(fclsMain.tblMissionOpen(7).Action))
            lblOpenTarget_8.Text = fclsMain.tblMissionOpen(7).Target

            lblOpen_N_9.Text = fclsMain.tblMissionOpen(8).North
            lblOpen_E_9.Text = fclsMain.tblMissionOpen(8).East
            lblOpen_Elv_9.Text = CStr(Math.Abs(Math.Round(fclsMain.tblMissionOpen(8).FalconZ)))
            lblOpenAction9.Text = L.ActionString(CInt(fclsMain.tblMissionOpen(8).Action))
            lblOpenTarget_9.Text = fclsMain.tblMissionOpen(8).Target
        End If
        ' Called once in either branch, after all nine rows are written, so the visibility check
        ' follows a full refill.
        LabelVisCheckOpen()
    End Sub

    ''' <summary>
    ''' Blanks the coordinates of every entry in the active table, not just the nine shown, then
    ''' refreshes the labels. Action and Target are kept, so rows still show their action and target
    ''' text after a clear.
    ''' </summary>
    Public Sub ClearOpen()
        Dim i As Integer

        If blnCamp_TE Then
            For i = 0 To fclsMain.tblCampOpen.Length - 1
                fclsMain.tblCampOpen(i).FalconX = Nothing
                fclsMain.tblCampOpen(i).FalconY = Nothing
                ' For the Single FalconZ, Nothing means 0, so after the refill each elevation
                ' label reads "0" while North and East read empty.
                fclsMain.tblCampOpen(i).FalconZ = Nothing
                fclsMain.tblCampOpen(i).North = ""
                fclsMain.tblCampOpen(i).East = ""
            Next
        Else
            For i = 0 To fclsMain.tblMissionOpen.Length - 1
                fclsMain.tblMissionOpen(i).FalconX = Nothing
                fclsMain.tblMissionOpen(i).FalconY = Nothing
                fclsMain.tblMissionOpen(i).FalconZ = Nothing
                fclsMain.tblMissionOpen(i).North = ""
                fclsMain.tblMissionOpen(i).East = ""
            Next
        End If
        ' If the control or fclsMain is not yet loaded, FillLabelsOpen exits early and the labels
        ' keep their old coordinates even though the table has been cleared.
        FillLabelsOpen()
    End Sub

#End Region

End Class
