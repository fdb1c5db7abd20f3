' Copies airport radio data shown in read-only labels into the control's editable comm and
' navigation fields, and for VHF into the shared fclsMain.CampRadio store. The VHF button writes
' the airport frequency and an "<airport> tower" comment into the preset slot chosen in cboCOMM_2.
' The TACAN and runway buttons fill the TACAN channel and band or the ILS frequency and course
' fields, then call ArrayComms. Every handler ends by clearing blnCallsignSaved and calling
' Check_Saved_Status, so each copy counts as an unsaved change.
Partial Public Class cntDTC
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Puts the airport VHF frequency into one of the twenty preset slots, keeping the on-screen
    ''' label, the comment box and fclsMain.CampRadio in step for that slot.
    ''' </summary>
    Private Sub btnSet_VHF_Click(sender As System.Object, e As System.EventArgs) Handles btnSet_VHF.Click
        Dim strIndex As String = cboCOMM_2.Text
        ' The combo text is compared numerically with each case, so the text "3" selects slot 3.
        Select Case strIndex
            ' Slot 0 is accepted but changes nothing; only the frequency check and the
            ' unsaved-state update below still run.
            Case 0
            Case 1
                lblVHF_Val_1.Text = lblAPT_VHF_Val.Text
                ' The label text is multiplied as a number and stored as an integer in
                ' thousandths, so "124.35" is stored as 124350. Every case below follows the same
                ' pattern for its own slot index.
                fclsMain.CampRadio.VHF(1) = CInt(lblVHF_Val_1.Text * 1000)
                ' The comment is the airport label plus " tower", and the same string is mirrored
                ' into VHFcomment for the slot.
                txtVHF_1.Text = lblAPT_VAL.Text & " tower"
                fclsMain.CampRadio.VHFcomment(1) = txtVHF_1.Text

            Case 2
                lblVHF_Val_2.Text = lblAPT_VHF_Val.Text
                fclsMain.CampRadio.VHF(2) = CInt(lblVHF_Val_2.Text * 1000)

                txtVHF_2.Text = lblAPT_VAL.Text & " tower"
                fclsMain.CampRadio.VHFcomment(2) = txtVHF_2.Text

            Case 3
                lblVHF_Val_3.Text = lblAPT_VHF_Val.Text
                fclsMain.CampRadio.VHF(3) = CInt(lblVHF_Val_3.Text * 1000)
                txtVHF_3.Text = lblAPT_VAL.Text & " tower"
                fclsMain.CampRadio.VHFcomment(3) = txtVHF_3.Text

            Case 4
                lblVHF_Val_4.Text = lblAPT_VHF_Val.Text
                fclsMain.CampRadio.VHF(4) = CInt(lblVHF_Val_4.Text * 1000)
                txtVHF_4.Text = lblAPT_VAL.Text & " tower"
                fclsMain.CampRadio.VHFcomment(4) = txtVHF_4.Text

            Case 5
                lblVHF_Val_5.Text = lblAPT_VHF_Val.Text
                fclsMain.CampRadio.VHF(5) = CInt(lblVHF_Val_5.Text * 1000)

                txtVHF_5.Text = lblAPT_VAL.Text & " tower"
                fclsMain.CampRadio.VHFcomment(5) = txtVHF_5.Text

            Case 6
                lblVHF_Val_6.Text = lblAPT_VHF_Val.Text
                fclsMain.CampRadio.VHF(6) = CInt(lblVHF_Val_6.Text * 1000)

                txtVHF_6.Text = lblAPT_VAL.Text & " tower"
                fclsMain.CampRadio.VHFcomment(6) = txtVHF_6.Text

            Case 7
                lblVHF_Val_7.Text = lblAPT_VHF_Val.Text
                fclsMain.CampRadio.VHF(7) = CInt(lblVHF_Val_7.Text * 1000)

                txtVHF_7.Text = lblAPT_VAL.Text & " tower"
                fclsMain.CampRadio.VHFcomment(7) = txtVHF_7.Text

            Case 8
                lblVHF_Val_8.Text = lblAPT_VHF_Val.Text
                fclsMain.CampRadio.VHF(8) = CInt(lblVHF_Val_8.Text * 1000)

                txtVHF_8.Text = lblAPT_VAL.Text & " tower"
                fclsMain.CampRadio.VHFcomment(8) = txtVHF_8.Text

            Case 9
                lblVHF_Val_9.Text = lblAPT_VHF_Val.Text
                fclsMain.CampRadio.VHF(9) = CInt(lblVHF_Val_9.Text * 1000)

                txtVHF_9.Text = lblAPT_VAL.Text & " tower"
                fclsMain.CampRadio.VHFcomment(9) = txtVHF_9.Text

            Case 10
                lblVHF_Val_10.Text = lblAPT_VHF_Val.Text
                fclsMain.CampRadio.VHF(10) = CInt(lblVHF_Val_10.Text * 1000)

                txtVHF_10.Text = lblAPT_VAL.Text & " tower"
                fclsMain.CampRadio.VHFcomment(10) = txtVHF_10.Text

            Case 11
                lblVHF_Val_11.Text = lblAPT_VHF_Val.Text
                fclsMain.CampRadio.VHF(11) = CInt(lblVHF_Val_11.Text * 1000)

                txtVHF_11.Text = lblAPT_VAL.Text & " tower"
                fclsMain.CampRadio.VHFcomment(11) = txtVHF_11.Text

            Case 12
                lblVHF_Val_12.Text = lblAPT_VHF_Val.Text
                fclsMain.CampRadio.VHF(12) = CInt(lblVHF_Val_12.Text * 1000)

                txtVHF_12.Text = lblAPT_VAL.Text & " tower"
                fclsMain.CampRadio.VHFcomment(12) = txtVHF_12.Text

            Case 13
                lblVHF_Val_13.Text = lblAPT_VHF_Val.Text
                fclsMain.CampRadio.VHF(13) = CInt(lblVHF_Val_13.Text * 1000)

                txtVHF_13.Text = lblAPT_VAL.Text & " tower"
                fclsMain.CampRadio.VHFcomment(13) = txtVHF_13.Text

            Case 14
                lblVHF_Val_14.Text = lblAPT_VHF_Val.Text
                fclsMain.CampRadio.VHF(14) = CInt(lblVHF_Val_14.Text * 1000)

                txtVHF_14.Text = lblAPT_VAL.Text & " tower"
                fclsMain.CampRadio.VHFcomment(14) = txtVHF_14.Text

            Case 15
                lblVHF_Val_15.Text = lblAPT_VHF_Val.Text
                fclsMain.CampRadio.VHF(15) = CInt(lblVHF_Val_15.Text * 1000)

                txtVHF_15.Text = lblAPT_VAL.Text & " tower"
                fclsMain.CampRadio.VHFcomment(15) = txtVHF_15.Text

            Case 16
                lblVHF_Val_16.Text = lblAPT_VHF_Val.Text
                fclsMain.CampRadio.VHF(16) = CInt(lblVHF_Val_16.Text * 1000)

                txtVHF_16.Text = lblAPT_VAL.Text & " tower"
                fclsMain.CampRadio.VHFcomment(16) = txtVHF_16.Text

            Case 17
                lblVHF_Val_17.Text = lblAPT_VHF_Val.Text
                fclsMain.CampRadio.VHF(17) = CInt(lblVHF_Val_17.Text * 1000)

                txtVHF_17.Text = lblAPT_VAL.Text & " tower"
                fclsMain.CampRadio.VHFcomment(17) = txtVHF_17.Text

            Case 18
                lblVHF_Val_18.Text = lblAPT_VHF_Val.Text
                fclsMain.CampRadio.VHF(18) = CInt(lblVHF_Val_18.Text * 1000)

                txtVHF_18.Text = lblAPT_VAL.Text & " tower"
                fclsMain.CampRadio.VHFcomment(18) = txtVHF_18.Text

            Case 19
                lblVHF_Val_19.Text = lblAPT_VHF_Val.Text
                fclsMain.CampRadio.VHF(19) = CInt(lblVHF_Val_19.Text * 1000)

                txtVHF_19.Text = lblAPT_VAL.Text & " tower"
                fclsMain.CampRadio.VHFcomment(19) = txtVHF_19.Text

            Case 20
                lblVHF_Val_20.Text = lblAPT_VHF_Val.Text
                fclsMain.CampRadio.VHF(20) = CInt(lblVHF_Val_20.Text * 1000)

                txtVHF_20.Text = lblAPT_VAL.Text & " tower"
                fclsMain.CampRadio.VHFcomment(20) = txtVHF_20.Text

        End Select
        ' CheckFreq runs after the store is updated, so it sees the new value for whichever slot
        ' was written.
        CheckFreq()
        ' The flag is cleared before Check_Saved_Status so the status check sees this copy as an
        ' unsaved change.
        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub

    ''' <summary>
    ''' Splits the airport TACAN label into a band, taken from the last character, and a channel,
    ''' taken from the first three characters, and loads both into the TACAN controls.
    ''' </summary>
    Private Sub btnTCN_Click(sender As System.Object, e As System.EventArgs) Handles btnTCN.Click
        Dim temp As String
        Dim intLength As Integer

        ' Asterisks are removed first, so a trailing "*" does not hide the band letter.
        temp = Replace(lblTCN_Val.Text, "*", "")
        intLength = temp.Length

        ' "X" selects index 0 and "Y" selects index 1.
        Select Case Microsoft.VisualBasic.Right(temp, 1)
            Case "X"
                cboTACAN.SelectedIndex = 0
            Case "Y"
                cboTACAN.SelectedIndex = 1
            ' Any other last character falls back to the X band at index 0.
            Case Else
                cboTACAN.SelectedIndex = 0
        End Select

        Dim s As String
        ' Only the first three characters form the channel; for example, "069X" gives "069".
        s = Microsoft.VisualBasic.Left(temp, 3)
        ' A leading zero is dropped, so "069" becomes "69" while "112" stays as it is.
        If CInt(Microsoft.VisualBasic.Left(s, 1)) = 0 Then
            s = Microsoft.VisualBasic.Right(s, 2)
        End If
        mxtTACAN.Text = s

        ' ArrayComms runs after the masked field is set, so it reads the new channel and band.
        ArrayComms()
        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub

    ''' <summary>
    ''' Loads runway 1's ILS frequency and course into the ILS fields; the three handlers that
    ''' follow do the same for runways 2 to 4.
    ''' </summary>
    Private Sub btnRWY_1_Click(sender As System.Object, e As System.EventArgs) Handles btnRWY_1.Click
        ' The values are copied as text into the masked boxes, with no conversion here.
        mxtILS_FREQ.Text = lblILS_Val_1.Text
        mxtILS_CRS.Text = lblCRS_Val_1.Text
        ' ArrayComms is called only after both ILS fields hold the new runway's values.
        ArrayComms()

        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub

    ''' <summary>
    ''' Same as the runway 1 handler, but reads the labels for runway 2.
    ''' </summary>
    Private Sub btnRWY_2_Click(sender As System.Object, e As System.EventArgs) Handles btnRWY_2.Click
        mxtILS_FREQ.Text = lblILS_Val_2.Text
        mxtILS_CRS.Text = lblCRS_Val_2.Text
        ArrayComms()

        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub

    ''' <summary>
    ''' Same pattern, using the runway 3 labels.
    ''' </summary>
    Private Sub btnRWY_3_Click(sender As System.Object, e As System.EventArgs) Handles btnRWY_3.Click
        mxtILS_FREQ.Text = lblILS_Val_3.Text
        mxtILS_CRS.Text = lblCRS_Val_3.Text
        ArrayComms()
        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub

    ''' <summary>
    ''' Same pattern, using the runway 4 labels.
    ''' </summary>
    Private Sub btnRWY_4_Click(sender As System.Object, e As System.EventArgs) Handles btnRWY_4.Click
        mxtILS_FREQ.Text = lblILS_Val_4.Text
        mxtILS_CRS.Text = lblCRS_Val_4.Text
        ArrayComms()

        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub


End Class
