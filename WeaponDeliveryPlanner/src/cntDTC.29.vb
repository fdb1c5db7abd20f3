' Event handlers for the radio and navigation page of the cntDTC user control. They write into the
' shared fclsMain.CampRadio and fclsMain.CampComm objects and mirror those values into the page's
' labels, text boxes, combo boxes and masked boxes. The default button fills fixed tables, and the
' Blue and Red buttons load a side's .rad file from the program folder; after a successful load,
' each of the three calls CheckFreq, sets blnCallsignSaved to False and calls Check_Saved_Status,
' in that order. Leave events on the entry fields call ArrayComms, while combo selection changes
' clear blnCallsignSaved and refresh the saved status. Clicks on runway coordinate labels are
' forwarded to the SetRwyThr and SetRwyCnt routines.
Imports System.Drawing.Printing
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Drawing.Drawing2D

Partial Public Class cntDTC
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Resets all twenty UHF and twenty VHF presets plus the TACAN and ILS fields to built-in
    ''' values. Frequencies are always replaced, but preset comments are replaced only if the user
    ''' agrees. Unlike the Blue and Red buttons, no file is read.
    ''' </summary>
    Private Sub btnDefault_Click(sender As Object, e As EventArgs) Handles btnDefault.Click
        ' The side becomes Blue here, but fclsMain.strRadio_file is left with whatever value it
        ' already had.
        strSide = "Blue"

        ' UHF
        fclsMain.CampRadio.UHF(1) = 297500
        ' Only slots 1 to 20 are written, so each preset array must reach at least index 20; any
        ' slot 0 is left untouched.
        fclsMain.CampRadio.UHF(2) = 381300
        fclsMain.CampRadio.UHF(3) = 275800
        fclsMain.CampRadio.UHF(4) = 294700
        fclsMain.CampRadio.UHF(5) = 279600
        fclsMain.CampRadio.UHF(6) = 349000
        fclsMain.CampRadio.UHF(7) = 377100
        fclsMain.CampRadio.UHF(8) = 292200
        fclsMain.CampRadio.UHF(9) = 264600
        fclsMain.CampRadio.UHF(10) = 286400
        fclsMain.CampRadio.UHF(11) = 354400
        fclsMain.CampRadio.UHF(12) = 269100
        fclsMain.CampRadio.UHF(13) = 307300
        fclsMain.CampRadio.UHF(14) = 377200
        fclsMain.CampRadio.UHF(15) = 354000
        fclsMain.CampRadio.UHF(16) = 318100
        fclsMain.CampRadio.UHF(17) = 359300
        fclsMain.CampRadio.UHF(18) = 324500
        fclsMain.CampRadio.UHF(19) = 339100
        fclsMain.CampRadio.UHF(20) = 280500

        ' Each label is read back from the model rather than from the literal, so it shows what
        ' was stored. For example, UHF(1) = 297500 divides to 297.5, and the "#0.000" format shows
        ' it as "297.500".
        lblUHF_Val_1.Text = Format(fclsMain.CampRadio.UHF(1) / 1000, "#0.000")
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
        lblUHF_Val_20.Text = Format(fclsMain.CampRadio.UHF(20) / 1000, "#0.000")

        ' VHF
        fclsMain.CampRadio.VHF(1) = 138050
        fclsMain.CampRadio.VHF(2) = 138100
        fclsMain.CampRadio.VHF(3) = 138200
        fclsMain.CampRadio.VHF(4) = 126200
        fclsMain.CampRadio.VHF(5) = 134250
        fclsMain.CampRadio.VHF(6) = 133150
        fclsMain.CampRadio.VHF(7) = 132350
        fclsMain.CampRadio.VHF(8) = 126150
        fclsMain.CampRadio.VHF(9) = 132875
        fclsMain.CampRadio.VHF(10) = 132325
        fclsMain.CampRadio.VHF(11) = 132575
        fclsMain.CampRadio.VHF(12) = 121200
        fclsMain.CampRadio.VHF(13) = 119500
        fclsMain.CampRadio.VHF(14) = 120100
        fclsMain.CampRadio.VHF(15) = 134100
        fclsMain.CampRadio.VHF(16) = 126800
        fclsMain.CampRadio.VHF(17) = 120000
        fclsMain.CampRadio.VHF(18) = 141800
        fclsMain.CampRadio.VHF(19) = 123700
        fclsMain.CampRadio.VHF(20) = 121700

        ' Same display rule as UHF: VHF(9) = 132875 divides to 132.875 and is shown as "132.875".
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

        ' The frequencies above are already overwritten whatever the answer is. Choosing No keeps
        ' the existing comment arrays and the comment text boxes unchanged.
        If MessageBox.Show("Do you want to overwrite your comments?", "Question",
                  MessageBoxButtons.YesNo) = DialogResult.Yes Then

            ' Default comments follow the pattern "UHF Preset N", except that slots 12 and 13 get
            ' their own names. The VHF block below uses the same pattern.
            fclsMain.CampRadio.UHFcomment(1) = "UHF Preset 1"
            fclsMain.CampRadio.UHFcomment(2) = "UHF Preset 2"
            fclsMain.CampRadio.UHFcomment(3) = "UHF Preset 3"
            fclsMain.CampRadio.UHFcomment(4) = "UHF Preset 4"
            fclsMain.CampRadio.UHFcomment(5) = "UHF Preset 5"
            fclsMain.CampRadio.UHFcomment(6) = "UHF Preset 6"
            fclsMain.CampRadio.UHFcomment(7) = "UHF Preset 7"
            fclsMain.CampRadio.UHFcomment(8) = "UHF Preset 8"
            fclsMain.CampRadio.UHFcomment(9) = "UHF Preset 9"
            fclsMain.CampRadio.UHFcomment(10) = "UHF Preset 10"
            fclsMain.CampRadio.UHFcomment(11) = "UHF Preset 11"
            fclsMain.CampRadio.UHFcomment(12) = "UHF Proximity"
            fclsMain.CampRadio.UHFcomment(13) = "UHF UI"
            fclsMain.CampRadio.UHFcomment(14) = "UHF Preset 14"
            fclsMain.CampRadio.UHFcomment(15) = "UHF Preset 15"
            fclsMain.CampRadio.UHFcomment(16) = "UHF Preset 16"
            fclsMain.CampRadio.UHFcomment(17) = "UHF Preset 17"
            fclsMain.CampRadio.UHFcomment(18) = "UHF Preset 18"
            fclsMain.CampRadio.UHFcomment(19) = "UHF Preset 19"
            fclsMain.CampRadio.UHFcomment(20) = "UHF Preset 20"

            ' The text boxes are refreshed from the model, so the screen matches the stored
            ' comments.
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

            fclsMain.CampRadio.VHFcomment(1) = "VHF Preset 1"
            fclsMain.CampRadio.VHFcomment(2) = "VHF Preset 2"
            fclsMain.CampRadio.VHFcomment(3) = "VHF Preset 3"
            fclsMain.CampRadio.VHFcomment(4) = "VHF Preset 4"
            fclsMain.CampRadio.VHFcomment(5) = "VHF Preset 5"
            fclsMain.CampRadio.VHFcomment(6) = "VHF Preset 6"
            fclsMain.CampRadio.VHFcomment(7) = "VHF Preset 7"
            fclsMain.CampRadio.VHFcomment(8) = "VHF Preset 8"
            fclsMain.CampRadio.VHFcomment(9) = "VHF Preset 9"
            fclsMain.CampRadio.VHFcomment(10) = "VHF Preset 10"
            fclsMain.CampRadio.VHFcomment(11) = "VHF Preset 11"
            fclsMain.CampRadio.VHFcomment(12) = "VHF Proximity"
            fclsMain.CampRadio.VHFcomment(13) = "VHF UI"
            fclsMain.CampRadio.VHFcomment(14) = "VHF Preset 14"
            fclsMain.CampRadio.VHFcomment(15) = "VHF Preset 15"
            fclsMain.CampRadio.VHFcomment(16) = "VHF Preset 16"
            fclsMain.CampRadio.VHFcomment(17) = "VHF Preset 17"
            fclsMain.CampRadio.VHFcomment(18) = "VHF Preset 18"
            fclsMain.CampRadio.VHFcomment(19) = "VHF Preset 19"
            fclsMain.CampRadio.VHFcomment(20) = "VHF Preset 20"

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
        End If

        ' The masked text and the model channel are set separately. The text box is not parsed
        ' here, so the two literals must be kept in step by hand.
        mxtTACAN.Text = "94"
        fclsMain.CampComm.TACANChannel = 94
        ' Setting SelectedIndex raises SelectedIndexChanged when the index actually changes.
        ' cboTACAN_SelectedIndexChanged then writes TACANBand, calls ArrayComms and clears the
        ' saved flag, all before the ILS fields below are assigned. The explicit assignment that
        ' follows keeps the model at 0 whether or not the event fired.
        cboTACAN.SelectedIndex = 0
        fclsMain.CampComm.TACANBand = 0
        ' The same event chain applies to cboTACANFunc and TACANDomain.
        cboTACANFunc.SelectedIndex = 0
        fclsMain.CampComm.TACANDomain = 0

        ' The ILS frequency is stored as the displayed value times 100, so "109.00" becomes 10900.
        ' The course text "000" is stored as 0.
        mxtILS_FREQ.Text = "109.00"
        fclsMain.CampComm.ILSFrequency = 10900
        mxtILS_CRS.Text = "000"
        fclsMain.CampComm.ILSCRS = 0

        ' These closing steps match the ones in the Blue and Red handlers, so all three reset
        ' paths leave the page marked unsaved.
        CheckFreq()
        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub

    ''' <summary>
    ''' Loads the Blue preset file from the Files\Radio folder under ProgramPath. The side, the
    ''' remembered file path and the loaded data change only when the file exists.
    ''' </summary>
    Private Sub btnBlue_Click(sender As Object, e As EventArgs) Handles btnBlue.Click
        Dim strDtcRad_file As String

        strDtcRad_file = ProgramPath & "\Files\Radio\Blue.rad"

        If System.IO.File.Exists(strDtcRad_file) Then
            strSide = "Blue"
            ' The path is recorded in fclsMain before LoadRadio runs, so it is already set even if
            ' LoadRadio does not finish.
            fclsMain.strRadio_file = strDtcRad_file
            LoadRadio(strDtcRad_file)
        Else
            MessageBox.Show("Could not find the Blue.rad file. " & vbNewLine _
                            & "Save your own file and call it ..\Files\Radio\Blue.rad.", _
                            "Error", MessageBoxButtons.OK)
            ' Exiting here also skips CheckFreq and the saved-flag reset, so strSide and the saved
            ' status stay as they were.
            Exit Sub
        End If

        CheckFreq()
        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub


    ''' <summary>
    ''' Same flow as btnBlue_Click; only the file name and the strSide value "Red" differ.
    ''' </summary>
    Private Sub btnRed_Click(sender As Object, e As EventArgs) Handles btnRed.Click
        Dim strDtcRad_file As String

        strDtcRad_file = ProgramPath & "\Files\Radio\Red.rad"

        If System.IO.File.Exists(strDtcRad_file) Then
            strSide = "Red"
            fclsMain.strRadio_file = strDtcRad_file
            LoadRadio(strDtcRad_file)
        Else
            MessageBox.Show("Could not find the Red.rad file. " & vbNewLine _
                            & "Save your own file and call it ..\Files\Radio\Red.rad. ", _
                            "Error", MessageBoxButtons.OK)
            Exit Sub
        End If

        CheckFreq()
        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub

    Private Sub btnCreatePPT_Click(sender As Object, e As EventArgs) Handles btnCreatePPT.Click
        CreatePpt()
    End Sub

    ''' <summary>
    ''' Only Save_File is called; blnCallsignSaved and the status display are not touched here.
    ''' </summary>
    Private Sub btnSave_Radio_Click(sender As Object, e As EventArgs) Handles btnRadio_Save.Click
        Save_File("rad")
    End Sub

    Private Sub btnLoad_Radio_Click(sender As Object, e As EventArgs) Handles btnRadio_Load.Click
        ' The flag is cleared after Open_File returns, whatever happened inside it, so using the
        ' load button always marks the data as needing a save.
        Open_File("rad")
        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub

    Private Sub btnSaveDtcRad_Click(sender As Object, e As EventArgs) Handles btnSaveDtcRad.Click
        ' The callsign save runs first and the TE save second, each with the argument shown.
        fclsMain.SaveCallsign_DTC(True)
        fclsMain.SaveTE_DTC("Both")
    End Sub

    ''' <summary>
    ''' A preset selection reaches ArrayComms only when focus leaves the combo. The selection-change
    ''' handler below only marks the data unsaved.
    ''' </summary>
    Private Sub cboPreset_1_Leave(sender As Object, e As EventArgs) Handles cboPreset_1.Leave
        ArrayComms()
    End Sub

    Private Sub cboPreset_1_SelectedIndexChanged(sender As Object, e As EventArgs) _
        Handles cboPreset_1.SelectedIndexChanged
        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub

    Private Sub cboPreset_2_Leave(sender As Object, e As EventArgs) Handles cboPreset_2.Leave
        ArrayComms()
    End Sub

    Private Sub cboPreset_2_SelectedIndexChanged(sender As Object, e As EventArgs) _
    Handles cboPreset_2.SelectedIndexChanged
        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub

    Private Sub cboTACAN_SelectedIndexChanged(sender As Object, e As EventArgs) _
        Handles cboTACAN.SelectedIndexChanged
        ' SelectedIndex is copied as is, so an empty selection would store -1 in TACANBand.
        fclsMain.CampComm.TACANBand = cboTACAN.SelectedIndex

        ' ArrayComms runs after the model update, so it sees the new band.
        ArrayComms()

        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub

    Private Sub cboTACANFunc_SelectedIndexChanged(sender As Object, e As EventArgs) _
        Handles cboTACANFunc.SelectedIndexChanged
        ' Same rule as the band combo: the raw index, including -1 for no selection, goes into
        ' TACANDomain before ArrayComms runs.
        fclsMain.CampComm.TACANDomain = cboTACANFunc.SelectedIndex

        ArrayComms()

        blnCallsignSaved = False
        Check_Saved_Status()
    End Sub

    ''' <summary>
    ''' The masked-box Leave handlers only call ArrayComms and do not clear blnCallsignSaved
    ''' themselves.
    ''' </summary>
    Private Sub mxtTACAN_Leave(sender As Object, e As EventArgs) Handles mxtTACAN.Leave
        ArrayComms()
    End Sub

    Private Sub mxtILS_FREQ_Leave(sender As Object, e As EventArgs) Handles mxtILS_FREQ.Leave
        ArrayComms()
    End Sub

    Private Sub mxtILS_CRS_Leave(sender As Object, e As EventArgs) Handles mxtILS_CRS.Leave
        ArrayComms()
    End Sub

    Private Sub lblN_CoordsRwy1_Click(sender As Object, e As EventArgs) _
        Handles lblN_CoordsRwy1.Click
        ' The north and east labels of runway 1's threshold share one routine, so clicking either
        ' one has the same effect.
        SetRwyThr1()
    End Sub

    Private Sub lblE_CoordsRwy1_Click(sender As Object, e As EventArgs) _
        Handles lblE_CoordsRwy1.Click
        SetRwyThr1()
    End Sub

    Private Sub lblCntNorthRwy1_Click(sender As Object, e As EventArgs) _
        Handles lblCntNorthRwy1.Click
        ' Both centre-point labels of runway 1 route to SetRwyCnt1.
        SetRwyCnt1()
    End Sub

    Private Sub lblCntEastRwy1_Click(sender As Object, e As EventArgs) _
        Handles lblCntEastRwy1.Click
        SetRwyCnt1()
    End Sub

    Private Sub lblN_CoordsRwy2_Click(sender As Object, e As EventArgs) _
        Handles lblN_CoordsRwy2.Click
        ' The runway 2, 3 and 4 threshold labels follow the same paired pattern with their own
        ' routines.
        SetRwyThr2()
    End Sub

    Private Sub lblE_CoordsRwy2_Click(sender As Object, e As EventArgs) _
        Handles lblE_CoordsRwy2.Click
        SetRwyThr2()
    End Sub

    Private Sub lblN_CoordsRwy3_Click(sender As Object, e As EventArgs) _
        Handles lblN_CoordsRwy3.Click
        SetRwyThr3()
    End Sub

    Private Sub lblE_CoordsRwy3_Click(sender As Object, e As EventArgs) _
        Handles lblE_CoordsRwy3.Click
        SetRwyThr3()
    End Sub

    Private Sub lblCntNorthRwy2_Click(sender As Object, e As EventArgs) _
        Handles lblCntNorthRwy2.Click
        SetRwyCnt3()
    End Sub

    Private Sub lblCntEastRwy2_Click(sender As Object, e As EventArgs) _
        Handles lblCntEastRwy2.Click
        SetRwyCnt3()
    End Sub

    Private Sub lblN_CoordsRwy4_Click(sender As Object, e As EventArgs) _
        Handles lblN_CoordsRwy4.Click
        SetRwyThr4()
    End Sub

    Private Sub lblE_CoordsRwy4_Click(sender As Object, e As EventArgs) _
        Handles lblE_CoordsRwy4.Click
        SetRwyThr4()
    End Sub

    ''' <summary>
    ''' The comment is copied into CampComm only when focus leaves the box. Typing alone does not
    ''' update the model or clear blnCallsignSaved.
    ''' </summary>
    Private Sub txtComm1_Comment_Leave(sender As Object, e As EventArgs) Handles txtComm1_Comment.Leave
        ' enter text in string
        fclsMain.CampComm.Comm1_Comment = txtComm1_Comment.Text
    End Sub

    ''' <summary>
    ''' Same Leave-only copy as Comm1, into Comm2_Comment.
    ''' </summary>
    Private Sub txtComm2_Comment_Leave(sender As Object, e As EventArgs) Handles txtComm2_Comment.Leave
        ' enter text in string
        fclsMain.CampComm.Comm2_Comment = txtComm2_Comment.Text
    End Sub
End Class
