Imports WeaponDeliveryPlanner.LibMath
Imports WeaponDeliveryPlanner.CoordTransforms
Imports System.Math
Imports WeaponDeliveryPlanner.clsGlobals
Imports WeaponDeliveryPlanner.LibDTC

Partial Public Class cntDTC
    Inherits UserControl

    ''' <summary>
    ''' Each preset note is stored only when its box loses focus, so text still being typed is not
    ''' yet in CampRadio. Box number n writes UHFcomment(n) for n from 1 to 20, with no check on the
    ''' text.
    ''' </summary>
    Private Sub txtUHF_1_Leave(sender As Object, e As EventArgs) Handles txtUHF_1.Leave
        ' The slot index in each handler is written out by hand to match its box, so txtUHF_1
        ' writes slot 1 and nothing else. If a box is added or renumbered, the Handles clause and
        ' the index must change together, or one box will overwrite another box's note.
        fclsMain.CampRadio.UHFcomment(1) = txtUHF_1.Text
    End Sub

    Private Sub txtUHF_2_Leave(sender As Object, e As EventArgs) Handles txtUHF_2.Leave
        ' Leaving the box without typing writes back the text FillRadiodata loaded, so the stored
        ' note only changes when the text was edited. Clearing the box stores an empty string. If
        ' FillRadiodata returned early, the box may still hold older text, and leaving it writes
        ' that older text into slot 2.
        fclsMain.CampRadio.UHFcomment(2) = txtUHF_2.Text
    End Sub

    Private Sub txtUHF_3_Leave(sender As Object, e As EventArgs) Handles txtUHF_3.Leave
        fclsMain.CampRadio.UHFcomment(3) = txtUHF_3.Text
    End Sub

    Private Sub txtUHF_4_Leave(sender As Object, e As EventArgs) Handles txtUHF_4.Leave
        fclsMain.CampRadio.UHFcomment(4) = txtUHF_4.Text
    End Sub

    Private Sub txtUHF_5_Leave(sender As Object, e As EventArgs) Handles txtUHF_5.Leave
        fclsMain.CampRadio.UHFcomment(5) = txtUHF_5.Text
    End Sub

    Private Sub txtUHF_6_Leave(sender As Object, e As EventArgs) Handles txtUHF_6.Leave
        ' Each handler does exactly one assignment, so editing one box never touches any other
        ' slot or any UHF frequency value.
        fclsMain.CampRadio.UHFcomment(6) = txtUHF_6.Text
    End Sub

    Private Sub txtUHF_7_Leave(sender As Object, e As EventArgs) Handles txtUHF_7.Leave
        fclsMain.CampRadio.UHFcomment(7) = txtUHF_7.Text
    End Sub

    Private Sub txtUHF_8_Leave(sender As Object, e As EventArgs) Handles txtUHF_8.Leave
        fclsMain.CampRadio.UHFcomment(8) = txtUHF_8.Text
    End Sub

    Private Sub txtUHF_9_Leave(sender As Object, e As EventArgs) Handles txtUHF_9.Leave
        fclsMain.CampRadio.UHFcomment(9) = txtUHF_9.Text
    End Sub

    Private Sub txtUHF_10_Leave(sender As Object, e As EventArgs) Handles txtUHF_10.Leave
        ' Slot 10 here belongs to the same preset number as lblUHF_Val_10 and txtUHF_10 in
        ' FillRadiodata, which loads the notes with the same numbering these handlers use to write
        ' them.
        fclsMain.CampRadio.UHFcomment(10) = txtUHF_10.Text
    End Sub

    Private Sub txtUHF_11_Leave(sender As Object, e As EventArgs) Handles txtUHF_11.Leave
        fclsMain.CampRadio.UHFcomment(11) = txtUHF_11.Text
    End Sub

    Private Sub txtUHF_12_Leave(sender As Object, e As EventArgs) Handles txtUHF_12.Leave
        fclsMain.CampRadio.UHFcomment(12) = txtUHF_12.Text
    End Sub

    Private Sub txtUHF_13_Leave(sender As Object, e As EventArgs) Handles txtUHF_13.Leave
        fclsMain.CampRadio.UHFcomment(13) = txtUHF_13.Text
    End Sub

    Private Sub txtUHF_14_Leave(sender As Object, e As EventArgs) Handles txtUHF_14.Leave
        fclsMain.CampRadio.UHFcomment(14) = txtUHF_14.Text
    End Sub

    Private Sub txtUHF_15_Leave(sender As Object, e As EventArgs) Handles txtUHF_15.Leave
        fclsMain.CampRadio.UHFcomment(15) = txtUHF_15.Text
    End Sub

    Private Sub txtUHF_16_Leave(sender As Object, e As EventArgs) Handles txtUHF_16.Leave
        fclsMain.CampRadio.UHFcomment(16) = txtUHF_16.Text
    End Sub

    Private Sub txtUHF_17_Leave(sender As Object, e As EventArgs) Handles txtUHF_17.Leave
        fclsMain.CampRadio.UHFcomment(17) = txtUHF_17.Text
    End Sub

    Private Sub txtUHF_18_Leave(sender As Object, e As EventArgs) Handles txtUHF_18.Leave
        fclsMain.CampRadio.UHFcomment(18) = txtUHF_18.Text
    End Sub

    Private Sub txtUHF_19_Leave(sender As Object, e As EventArgs) Handles txtUHF_19.Leave
        fclsMain.CampRadio.UHFcomment(19) = txtUHF_19.Text
    End Sub

    Private Sub txtUHF_20_Leave(sender As Object, e As EventArgs) Handles txtUHF_20.Leave
        ' Slot 20 is the highest index any handler writes. Element 0, if the array has one, is not
        ' touched by these handlers or by FillRadiodata.
        fclsMain.CampRadio.UHFcomment(20) = txtUHF_20.Text
    End Sub

    ''' <summary>
    ''' The VHF boxes follow the same rule: box n writes VHFcomment(n) when focus leaves it.
    ''' </summary>
    Private Sub txtVHF_1_Leave(sender As Object, e As EventArgs) Handles txtVHF_1.Leave
        ' VHFcomment is a separate array from UHFcomment, so VHF preset 1 and UHF preset 1 keep
        ' independent notes even though their boxes share the same numbering.
        fclsMain.CampRadio.VHFcomment(1) = txtVHF_1.Text
    End Sub

    Private Sub txtVHF_2_Leave(sender As Object, e As EventArgs) Handles txtVHF_2.Leave
        fclsMain.CampRadio.VHFcomment(2) = txtVHF_2.Text
    End Sub

    Private Sub txtVHF_3_Leave(sender As Object, e As EventArgs) Handles txtVHF_3.Leave
        fclsMain.CampRadio.VHFcomment(3) = txtVHF_3.Text
    End Sub

    Private Sub txtVHF_4_Leave(sender As Object, e As EventArgs) Handles txtVHF_4.Leave
        fclsMain.CampRadio.VHFcomment(4) = txtVHF_4.Text
    End Sub

    Private Sub txtVHF_5_Leave(sender As Object, e As EventArgs) Handles txtVHF_5.Leave
        fclsMain.CampRadio.VHFcomment(5) = txtVHF_5.Text
    End Sub

    Private Sub txtVHF_6_Leave(sender As Object, e As EventArgs) Handles txtVHF_6.Leave
        fclsMain.CampRadio.VHFcomment(6) = txtVHF_6.Text
    End Sub

    Private Sub txtVHF_7_Leave(sender As Object, e As EventArgs) Handles txtVHF_7.Leave
        fclsMain.CampRadio.VHFcomment(7) = txtVHF_7.Text
    End Sub

    Private Sub txtVHF_8_Leave(sender As Object, e As EventArgs) Handles txtVHF_8.Leave
        fclsMain.CampRadio.VHFcomment(8) = txtVHF_8.Text
    End Sub

    Private Sub txtVHF_9_Leave(sender As Object, e As EventArgs) Handles txtVHF_9.Leave
        fclsMain.CampRadio.VHFcomment(9) = txtVHF_9.Text
    End Sub

    Private Sub txtVHF_10_Leave(sender As Object, e As EventArgs) Handles txtVHF_10.Leave
        fclsMain.CampRadio.VHFcomment(10) = txtVHF_10.Text
    End Sub

    Private Sub txtVHF_11_Leave(sender As Object, e As EventArgs) Handles txtVHF_11.Leave
        ' The Leave handlers only store text. They never reformat the box, refresh the frequency
        ' labels or rerun CheckFreq, so a note change leaves every other field on the page as it
        ' was.
        fclsMain.CampRadio.VHFcomment(11) = txtVHF_11.Text
    End Sub

    Private Sub txtVHF_12_Leave(sender As Object, e As EventArgs) Handles txtVHF_12.Leave
        fclsMain.CampRadio.VHFcomment(12) = txtVHF_12.Text
    End Sub

    Private Sub txtVHF_13_Leave(sender As Object, e As EventArgs) Handles txtVHF_13.Leave
        fclsMain.CampRadio.VHFcomment(13) = txtVHF_13.Text
    End Sub

    Private Sub txtVHF_14_Leave(sender As Object, e As EventArgs) Handles txtVHF_14.Leave
        fclsMain.CampRadio.VHFcomment(14) = txtVHF_14.Text
    End Sub

    Private Sub txtVHF_15_Leave(sender As Object, e As EventArgs) Handles txtVHF_15.Leave
        fclsMain.CampRadio.VHFcomment(15) = txtVHF_15.Text
    End Sub

    Private Sub txtVHF_16_Leave(sender As Object, e As EventArgs) Handles txtVHF_16.Leave
        fclsMain.CampRadio.VHFcomment(16) = txtVHF_16.Text
    End Sub

    Private Sub txtVHF_17_Leave(sender As Object, e As EventArgs) Handles txtVHF_17.Leave
        fclsMain.CampRadio.VHFcomment(17) = txtVHF_17.Text
    End Sub

    Private Sub txtVHF_18_Leave(sender As Object, e As EventArgs) Handles txtVHF_18.Leave
        fclsMain.CampRadio.VHFcomment(18) = txtVHF_18.Text
    End Sub

    Private Sub txtVHF_19_Leave(sender As Object, e As EventArgs) Handles txtVHF_19.Leave
        fclsMain.CampRadio.VHFcomment(19) = txtVHF_19.Text
    End Sub

    Private Sub txtVHF_20_Leave(sender As Object, e As EventArgs) Handles txtVHF_20.Leave
        ' As with UHF, slot 20 is the last VHF note written, matching the twenty VHF boxes that
        ' FillRadiodata loads.
        fclsMain.CampRadio.VHFcomment(20) = txtVHF_20.Text
    End Sub

#Region "Setup"

    ''' <summary>
    ''' Fills the radio page from fclsMain.CampRadio and fclsMain.CampComm. It returns without
    ''' touching any control unless this control, the main form and the callsign DTC are all loaded,
    ''' so the fields keep whatever they showed before. Both sides of the first Or are always
    ''' evaluated.
    ''' </summary>
    Public Sub FillRadiodata()
        ' The method only exits and never queues a retry. Whatever sets these flags must call
        ' FillRadiodata again once all three are True, or the page keeps its old or
        ' designer-default contents.
        If blnLoaded = False Or fclsMain.blnLoaded = False Then Exit Sub
        ' The callsign DTC flag is checked on its own after the other two. The order makes no
        ' difference to the result, since each check only exits.
        If blnCallsignDtcLoaded = False Then Exit Sub
        ' Preset frequencies are stored scaled by 1000 and shown with three decimals, so a stored
        ' 251000 shows as "251.000". Format follows the current culture's decimal separator.
        lblUHF_Val_1.Text = Format(fclsMain.CampRadio.UHF(1) / 1000, "#0.000")
        ' Division with / gives a Double even when the stored value is a whole number, so no
        ' digits are lost. For example, 121500 becomes 121.5 and shows as "121.500", and 500 shows
        ' as "0.500" because "#0" keeps one integer digit.
        lblUHF_Val_2.Text = Format(fclsMain.CampRadio.UHF(2) / 1000, "#0.000")
        lblUHF_Val_3.Text = Format(fclsMain.CampRadio.UHF(3) / 1000, "#0.000")
        lblUHF_Val_4.Text = Format(fclsMain.CampRadio.UHF(4) / 1000, "#0.000")
        lblUHF_Val_5.Text = Format(fclsMain.CampRadio.UHF(5) / 1000, "#0.000")
        lblUHF_Val_6.Text = Format(fclsMain.CampRadio.UHF(6) / 1000, "#0.000")
        lblUHF_Val_7.Text = Format(fclsMain.CampRadio.UHF(7) / 1000, "#0.000")
        lblUHF_Val_8.Text = Format(fclsMain.CampRadio.UHF(8) / 1000, "#0.000")
        lblUHF_Val_9.Text = Format(fclsMain.CampRadio.UHF(9) / 1000, "#0.000")
        lblUHF_Val_10.Text = Format(fclsMain.CampRadio.UHF(10) / 1000, "#0.000")
        lblUHF_Val_11.Text = Format(fclsMain.CampRadio.UHF(11) / 1000, "#0.000")
        lblUHF_Val_12.Text = Format(fclsMain.CampRadio.UHF(12) / 1000, "#0.000")
        lblUHF_Val_13.Text = Format(fclsMain.CampRadio.UHF(13) / 1000, "#0.000")
        lblUHF_Val_14.Text = Format(fclsMain.CampRadio.UHF(14) / 1000, "#0.000")
        lblUHF_Val_15.Text = Format(fclsMain.CampRadio.UHF(15) / 1000, "#0.000")
        lblUHF_Val_16.Text = Format(fclsMain.CampRadio.UHF(16) / 1000, "#0.000")
        lblUHF_Val_17.Text = Format(fclsMain.CampRadio.UHF(17) / 1000, "#0.000")
        lblUHF_Val_18.Text = Format(fclsMain.CampRadio.UHF(18) / 1000, "#0.000")
        lblUHF_Val_19.Text = Format(fclsMain.CampRadio.UHF(19) / 1000, "#0.000")
        ' No range check is made on the stored values, so a zero preset simply shows as "0.000".
        lblUHF_Val_20.Text = Format(fclsMain.CampRadio.UHF(20) / 1000, "#0.000")

        ' VHF presets use the same scale of 1000 as UHF, so a stored 124850 shows as "124.850".
        lblVHF_Val_1.Text = Format(fclsMain.CampRadio.VHF(1) / 1000, "#0.000")
        lblVHF_Val_2.Text = Format(fclsMain.CampRadio.VHF(2) / 1000, "#0.000")
        lblVHF_Val_3.Text = Format(fclsMain.CampRadio.VHF(3) / 1000, "#0.000")
        lblVHF_Val_4.Text = Format(fclsMain.CampRadio.VHF(4) / 1000, "#0.000")
        lblVHF_Val_5.Text = Format(fclsMain.CampRadio.VHF(5) / 1000, "#0.000")
        lblVHF_Val_6.Text = Format(fclsMain.CampRadio.VHF(6) / 1000, "#0.000")
        lblVHF_Val_7.Text = Format(fclsMain.CampRadio.VHF(7) / 1000, "#0.000")
        lblVHF_Val_8.Text = Format(fclsMain.CampRadio.VHF(8) / 1000, "#0.000")
        lblVHF_Val_9.Text = Format(fclsMain.CampRadio.VHF(9) / 1000, "#0.000")
        lblVHF_Val_10.Text = Format(fclsMain.CampRadio.VHF(10) / 1000, "#0.000")
        lblVHF_Val_11.Text = Format(fclsMain.CampRadio.VHF(11) / 1000, "#0.000")
        lblVHF_Val_12.Text = Format(fclsMain.CampRadio.VHF(12) / 1000, "#0.000")
        lblVHF_Val_13.Text = Format(fclsMain.CampRadio.VHF(13) / 1000, "#0.000")
        lblVHF_Val_14.Text = Format(fclsMain.CampRadio.VHF(14) / 1000, "#0.000")
        lblVHF_Val_15.Text = Format(fclsMain.CampRadio.VHF(15) / 1000, "#0.000")
        lblVHF_Val_16.Text = Format(fclsMain.CampRadio.VHF(16) / 1000, "#0.000")
        lblVHF_Val_17.Text = Format(fclsMain.CampRadio.VHF(17) / 1000, "#0.000")
        lblVHF_Val_18.Text = Format(fclsMain.CampRadio.VHF(18) / 1000, "#0.000")
        lblVHF_Val_19.Text = Format(fclsMain.CampRadio.VHF(19) / 1000, "#0.000")
        lblVHF_Val_20.Text = Format(fclsMain.CampRadio.VHF(20) / 1000, "#0.000")


        ' Setting Text does not raise Leave, so loading the notes here does not write them back
        ' through the Leave handlers.
        txtUHF_1.Text = fclsMain.CampRadio.UHFcomment(1)
        txtUHF_2.Text = fclsMain.CampRadio.UHFcomment(2)
        txtUHF_3.Text = fclsMain.CampRadio.UHFcomment(3)
        txtUHF_4.Text = fclsMain.CampRadio.UHFcomment(4)
        txtUHF_5.Text = fclsMain.CampRadio.UHFcomment(5)
        txtUHF_6.Text = fclsMain.CampRadio.UHFcomment(6)
        txtUHF_7.Text = fclsMain.CampRadio.UHFcomment(7)
        txtUHF_8.Text = fclsMain.CampRadio.UHFcomment(8)
        txtUHF_9.Text = fclsMain.CampRadio.UHFcomment(9)
        txtUHF_10.Text = fclsMain.CampRadio.UHFcomment(10)
        txtUHF_11.Text = fclsMain.CampRadio.UHFcomment(11)
        txtUHF_12.Text = fclsMain.CampRadio.UHFcomment(12)
        txtUHF_13.Text = fclsMain.CampRadio.UHFcomment(13)
        txtUHF_14.Text = fclsMain.CampRadio.UHFcomment(14)
        txtUHF_15.Text = fclsMain.CampRadio.UHFcomment(15)
        txtUHF_16.Text = fclsMain.CampRadio.UHFcomment(16)
        txtUHF_17.Text = fclsMain.CampRadio.UHFcomment(17)
        txtUHF_18.Text = fclsMain.CampRadio.UHFcomment(18)
        txtUHF_19.Text = fclsMain.CampRadio.UHFcomment(19)
        txtUHF_20.Text = fclsMain.CampRadio.UHFcomment(20)

        ' VHF notes load with the same slot numbering the VHF Leave handlers write back. Loading
        ' and then leaving every box unchanged stores the same strings again.
        txtVHF_1.Text = fclsMain.CampRadio.VHFcomment(1)
        txtVHF_2.Text = fclsMain.CampRadio.VHFcomment(2)
        txtVHF_3.Text = fclsMain.CampRadio.VHFcomment(3)
        txtVHF_4.Text = fclsMain.CampRadio.VHFcomment(4)
        txtVHF_5.Text = fclsMain.CampRadio.VHFcomment(5)
        txtVHF_6.Text = fclsMain.CampRadio.VHFcomment(6)
        txtVHF_7.Text = fclsMain.CampRadio.VHFcomment(7)
        txtVHF_8.Text = fclsMain.CampRadio.VHFcomment(8)
        txtVHF_9.Text = fclsMain.CampRadio.VHFcomment(9)
        txtVHF_10.Text = fclsMain.CampRadio.VHFcomment(10)
        txtVHF_11.Text = fclsMain.CampRadio.VHFcomment(11)
        txtVHF_12.Text = fclsMain.CampRadio.VHFcomment(12)
        txtVHF_13.Text = fclsMain.CampRadio.VHFcomment(13)
        txtVHF_14.Text = fclsMain.CampRadio.VHFcomment(14)
        txtVHF_15.Text = fclsMain.CampRadio.VHFcomment(15)
        txtVHF_16.Text = fclsMain.CampRadio.VHFcomment(16)
        txtVHF_17.Text = fclsMain.CampRadio.VHFcomment(17)
        txtVHF_18.Text = fclsMain.CampRadio.VHFcomment(18)
        txtVHF_19.Text = fclsMain.CampRadio.VHFcomment(19)
        txtVHF_20.Text = fclsMain.CampRadio.VHFcomment(20)

        ' SelectedIndex takes the stored value as is, so Comm1 and Comm2 must be -1 or a valid
        ' item index of the combo. Any other value throws.
        cboPreset_1.SelectedIndex = fclsMain.CampComm.Comm1
        ' Comm2 is applied after Comm1. If Comm1 is out of range, the exception stops the fill
        ' before the second combo, the comment boxes, and the TACAN and ILS fields are loaded.
        cboPreset_2.SelectedIndex = fclsMain.CampComm.Comm2

        ' The comm notes are copied as they are, with no trimming or length check.
        txtComm1_Comment.Text = fclsMain.CampComm.Comm1_Comment
        txtComm2_Comment.Text = fclsMain.CampComm.Comm2_Comment

        ' The channel goes straight into the masked box, so how it appears depends on that box's
        ' mask and not on any check here.
        mxtTACAN.Text = fclsMain.CampComm.TACANChannel
        ' Band 0 and 1 select the matching item. Any other stored value falls back to item 0 on
        ' screen but stays unchanged in CampComm.
        If fclsMain.CampComm.TACANBand = 0 Then
            cboTACAN.SelectedIndex = 0
        ElseIf fclsMain.CampComm.TACANBand = 1 Then
            cboTACAN.SelectedIndex = 1
        Else
            ' Band values such as 2 or -1 land here. CampComm is not updated, so it keeps the odd
            ' stored value until something else writes it, even though the combo shows item 0.
            cboTACAN.SelectedIndex = 0
        End If
        ' Domain is handled like the band: 0 and 1 map straight across, and anything else shows as
        ' item 0 without being corrected in CampComm.
        If fclsMain.CampComm.TACANDomain = 0 Then
            cboTACANFunc.SelectedIndex = 0
        ElseIf fclsMain.CampComm.TACANDomain = 1 Then
            cboTACANFunc.SelectedIndex = 1
        Else
            cboTACANFunc.SelectedIndex = 0
        End If

        ' An ILS frequency below 10900 is raised to 10900 and written back into CampComm, so just
        ' showing the page can change the campaign data. Larger values are kept as they are.
        If fclsMain.CampComm.ILSFrequency < 10900 Then fclsMain.CampComm.ILSFrequency = 10900

        ' The ILS frequency is stored in hundredths, so 10900 shows as "109.00".
        mxtILS_FREQ.Text = Format(fclsMain.CampComm.ILSFrequency / 100, "#0.00")
        ' The course is assigned unchanged, with no range check. As with the TACAN channel, the
        ' box's mask governs what appears.
        mxtILS_CRS.Text = fclsMain.CampComm.ILSCRS


        ' CheckFreq runs last so it sees the values loaded above.
        CheckFreq()

    End Sub

#End Region

End Class
