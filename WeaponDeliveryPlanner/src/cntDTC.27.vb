' Lets the user pick radio presets and an airport, and writes airport tower frequencies into
' numbered UHF presets. Each preset button copies its displayed frequency into strUHF or strVHF,
' records a channel number in intCommNr and then calls ChangeCOMM, so those fields are always set
' before that call. Airport selection resolves the displayed airport through fclsMain and runs a
' selection dialog. It then reloads this control's database and departure data and the performance
' control, for the chosen airport or, on cancel, the original one. Setting a UHF preset updates
' the label, the shared CampRadio store and the comment box together, then rechecks frequencies
' and clears the saved flag.
Partial Public Class cntDTC
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Holds the text of the last UHF preset label clicked and is written just before ChangeCOMM is
    ''' called.
    ''' </summary>
    Public strUHF As String
    Public strVHF As String
    ''' <summary>
    ''' Channel number paired with the frequency. UHF presets keep their own number (20 for preset
    ''' 20), while VHF presets are offset by 30, so VHF 1 to 20 give 31 to 50 and the two bands
    ''' never share a value.
    ''' </summary>
    Public intCommNr As Integer

    ''' <summary>
    ''' Public selected-airport id for this control; btnSelect_Click reads and writes
    ''' fclsMain.intSelApt rather than this field.
    ''' </summary>
    Public intSelApt As Integer

    ''' <summary>
    ''' Row number handed to the chart dialog as its AptRow.
    ''' </summary>
    Private DbRow As Integer

#Region "Freq buttons"

    ''' <summary>
    ''' Every handler in this region follows one pattern: copy the preset's label text, set
    ''' intCommNr, then call ChangeCOMM, so the call is made with both fields already updated.
    ''' </summary>
    Private Sub btnUHF_20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUHF_20.Click
        strUHF = lblUHF_Val_20.Text
        intCommNr = 20
        ChangeCOMM()
    End Sub

    ''' <summary>
    ''' VHF numbering starts at 31, so preset n maps to 30 + n; for example, VHF 7 gives 37.
    ''' </summary>
    Private Sub btnVHF_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVHF_1.Click
        strVHF = lblVHF_Val_1.Text
        intCommNr = 31
        ChangeCOMM()
    End Sub


    Private Sub btnVHF_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVHF_2.Click
        strVHF = lblVHF_Val_2.Text
        intCommNr = 32
        ChangeCOMM()
    End Sub

    Private Sub btnVHF_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVHF_3.Click
        strVHF = lblVHF_Val_3.Text
        intCommNr = 33
        ChangeCOMM()
    End Sub

    Private Sub btnVHF_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVHF_4.Click
        strVHF = lblVHF_Val_4.Text
        intCommNr = 34
        ChangeCOMM()
    End Sub

    Private Sub btnVHF_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVHF_5.Click
        strVHF = lblVHF_Val_5.Text
        intCommNr = 35
        ChangeCOMM()
    End Sub

    Private Sub btnVHF_6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVHF_6.Click
        strVHF = lblVHF_Val_6.Text
        intCommNr = 36
        ChangeCOMM()
    End Sub

    Private Sub btnVHF_7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVHF_7.Click
        strVHF = lblVHF_Val_7.Text
        intCommNr = 37
        ChangeCOMM()
    End Sub

    Private Sub btnVHF_8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVHF_8.Click
        strVHF = lblVHF_Val_8.Text
        intCommNr = 38
        ChangeCOMM()
    End Sub

    Private Sub btnVHF_9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVHF_9.Click
        strVHF = lblVHF_Val_9.Text
        intCommNr = 39
        ChangeCOMM()
    End Sub

    Private Sub btnVHF_10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVHF_10.Click
        strVHF = lblVHF_Val_10.Text
        intCommNr = 40
        ChangeCOMM()
    End Sub

    Private Sub btnVHF_11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVHF_11.Click
        strVHF = lblVHF_Val_11.Text
        intCommNr = 41
        ChangeCOMM()
    End Sub

    Private Sub btnVHF_12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVHF_12.Click
        strVHF = lblVHF_Val_12.Text
        intCommNr = 42
        ChangeCOMM()
    End Sub


    Private Sub btnVHF_13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVHF_13.Click
        strVHF = lblVHF_Val_13.Text
        intCommNr = 43
        ChangeCOMM()
    End Sub

    Private Sub btnVHF_14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVHF_14.Click
        strVHF = lblVHF_Val_14.Text
        intCommNr = 44
        ChangeCOMM()
    End Sub

    Private Sub btnVHF_15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVHF_15.Click
        strVHF = lblVHF_Val_15.Text
        intCommNr = 45
        ChangeCOMM()
    End Sub

    Private Sub btnVHF_16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVHF_16.Click
        strVHF = lblVHF_Val_16.Text
        intCommNr = 46
        ChangeCOMM()
    End Sub

    Private Sub btnVHF_17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVHF_17.Click
        strVHF = lblVHF_Val_17.Text
        intCommNr = 47
        ChangeCOMM()
    End Sub

    Private Sub btnVHF_18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVHF_18.Click
        strVHF = lblVHF_Val_18.Text
        intCommNr = 48
        ChangeCOMM()
    End Sub

    Private Sub btnVHF_19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVHF_19.Click
        strVHF = lblVHF_Val_19.Text
        intCommNr = 49
        ChangeCOMM()
    End Sub

    Private Sub btnVHF_20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVHF_20.Click
        strVHF = lblVHF_Val_20.Text
        intCommNr = 50
        ChangeCOMM()
    End Sub

#End Region

    ''' <summary>
    ''' Opens the airport procedure dialog seeded with the airport named in lblAPT_VAL and reloads
    ''' dependent data whichever way the dialog closes.
    ''' </summary>
    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click

        ' Looks the airport up by its displayed name in the database named by
        ' fclsMain.ThrDatabaseName and stores the id on fclsMain before loading its row.
        fclsMain.intSelApt = fclsMain.GetAirportID(lblAPT_VAL.Text, fclsMain.ThrDatabaseName)
        fclsMain.GetAirportRow(fclsMain.intSelApt)
        ' Keeps the id from before the dialog so that a cancel reloads the original airport even
        ' if the dialog changed its own AptId.
        Dim intMemAptId As Integer = fclsMain.intSelApt

        Dim ProceduresFrm As New fclsSelAPT()
        ' The country id is fixed at 1, and the dialog starts on the current airport.
        ProceduresFrm.CountryId = 1
        ProceduresFrm.AptId = fclsMain.intSelApt
        ProceduresFrm.ShowDialog()

        ' Only OK adopts the dialog's AptId, and any other result falls back to the remembered id.
        ' Both branches make the same three reload calls in the same order, each passing 0 as the
        ' second argument.
        If ProceduresFrm.DialogResult = Windows.Forms.DialogResult.OK Then
            Database(ProceduresFrm.AptId)
            Departure(ProceduresFrm.AptId, 0)
            fclsMain.cntPerformance.Database(ProceduresFrm.AptId, 0)
        Else
            Database(intMemAptId)
            Departure(intMemAptId, 0)
            fclsMain.cntPerformance.Database(intMemAptId, 0)
        End If

        ' A form shown with ShowDialog is not disposed when it closes, so the dialog is released
        ' explicitly once its AptId has been read.
        ProceduresFrm.Dispose()

    End Sub

    Private Sub btnChart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChart.Click

        ' The chart flag is set on fclsMain and LayoutLoc runs before the chart opens, so the
        ' layout pass happens with chart mode already on.
        fclsMain.blnChart = True
        LayoutLoc()

        Dim ChartFrm As New fclsChart()
        ' Passes DbRow, a row number, not the airport id that btnSelect_Click works with.
        ChartFrm.AptRow = DbRow
        ChartFrm.ShowDialog()

        ' Released after ShowDialog returns, for the same reason as the selection dialog.
        ChartFrm.Dispose()

    End Sub

    ''' <summary>
    ''' Copies the current airport's UHF frequency into the preset chosen in cboCOMM_1. Four places
    ''' are kept in step: the preset label, CampRadio.UHF, the comment box and CampRadio.UHFcomment.
    ''' </summary>
    Private Sub btnSet_UHF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSet_UHF.Click

        ' The combo text is compared against Integer cases, so it is converted to a number first.
        ' A value outside 1 to 20 matches no case and nothing is written, yet the steps after End
        ' Select still run.
        Select Case cboCOMM_1.Text

            Case 1
                lblUHF_Val_1.Text = lblAPT_UHF_Val.Text
                ' The frequency is stored as an integer in thousandths of the displayed unit, so
                ' "251.525" times 1000 gives 251525. CInt rounds any remaining fraction to even,
                ' so "251.5255" gives 251525.5, which becomes 251526.
                fclsMain.CampRadio.UHF(1) = CInt(lblUHF_Val_1.Text * 1000)
                ' The comment is the airport label plus " tower", so a label of "ABC" gives "ABC
                ' tower".
                txtUHF_1.Text = lblAPT_VAL.Text & " tower"
                fclsMain.CampRadio.UHFcomment(1) = txtUHF_1.Text

            Case 2
                lblUHF_Val_2.Text = lblAPT_UHF_Val.Text
                fclsMain.CampRadio.UHF(2) = CInt(lblUHF_Val_2.Text * 1000)
                txtUHF_2.Text = lblAPT_VAL.Text & " tower"
                fclsMain.CampRadio.UHFcomment(2) = txtUHF_2.Text

            Case 3
                lblUHF_Val_3.Text = lblAPT_UHF_Val.Text
                fclsMain.CampRadio.UHF(3) = CInt(lblUHF_Val_3.Text * 1000)
                txtUHF_3.Text = lblAPT_VAL.Text & " tower"
                fclsMain.CampRadio.UHFcomment(3) = txtUHF_3.Text

            Case 4
                lblUHF_Val_4.Text = lblAPT_UHF_Val.Text
                fclsMain.CampRadio.UHF(4) = CInt(lblUHF_Val_4.Text * 1000)
                txtUHF_4.Text = lblAPT_VAL.Text & " tower"
                fclsMain.CampRadio.UHFcomment(4) = txtUHF_4.Text

            Case 5
                lblUHF_Val_5.Text = lblAPT_UHF_Val.Text
                fclsMain.CampRadio.UHF(5) = CInt(lblUHF_Val_5.Text * 1000)
                txtUHF_5.Text = lblAPT_VAL.Text & " tower"
                fclsMain.CampRadio.UHFcomment(5) = txtUHF_5.Text

            Case 6
                lblUHF_Val_6.Text = lblAPT_UHF_Val.Text
                fclsMain.CampRadio.UHF(6) = CInt(lblUHF_Val_6.Text * 1000)
                txtUHF_6.Text = lblAPT_VAL.Text & " tower"
                fclsMain.CampRadio.UHFcomment(6) = txtUHF_6.Text

            Case 7
                lblUHF_Val_7.Text = lblAPT_UHF_Val.Text
                fclsMain.CampRadio.UHF(7) = CInt(lblUHF_Val_7.Text * 1000)
                txtUHF_7.Text = lblAPT_VAL.Text & " tower"
                fclsMain.CampRadio.UHFcomment(7) = txtUHF_7.Text

            Case 8
                lblUHF_Val_8.Text = lblAPT_UHF_Val.Text
                fclsMain.CampRadio.UHF(8) = CInt(lblUHF_Val_8.Text * 1000)
                txtUHF_8.Text = lblAPT_VAL.Text & " tower"
                fclsMain.CampRadio.UHFcomment(8) = txtUHF_8.Text

            Case 9
                lblUHF_Val_9.Text = lblAPT_UHF_Val.Text
                fclsMain.CampRadio.UHF(9) = CInt(lblUHF_Val_9.Text * 1000)
                txtUHF_9.Text = lblAPT_VAL.Text & " tower"
                fclsMain.CampRadio.UHFcomment(9) = txtUHF_9.Text

            Case 10
                lblUHF_Val_10.Text = lblAPT_UHF_Val.Text
                fclsMain.CampRadio.UHF(10) = CInt(lblUHF_Val_10.Text * 1000)
                txtUHF_10.Text = lblAPT_VAL.Text & " tower"
                fclsMain.CampRadio.UHFcomment(10) = txtUHF_10.Text

            Case 11
                lblUHF_Val_11.Text = lblAPT_UHF_Val.Text
                fclsMain.CampRadio.UHF(11) = CInt(lblUHF_Val_11.Text * 1000)
                txtUHF_11.Text = lblAPT_VAL.Text & " tower"
                fclsMain.CampRadio.UHFcomment(11) = txtUHF_11.Text

            Case 12
                lblUHF_Val_12.Text = lblAPT_UHF_Val.Text
                fclsMain.CampRadio.UHF(12) = CInt(lblUHF_Val_12.Text * 1000)
                txtUHF_12.Text = lblAPT_VAL.Text & " tower"
                fclsMain.CampRadio.UHFcomment(12) = txtUHF_12.Text

            Case 13
                lblUHF_Val_13.Text = lblAPT_UHF_Val.Text
                fclsMain.CampRadio.UHF(13) = CInt(lblUHF_Val_13.Text * 1000)
                txtUHF_13.Text = lblAPT_VAL.Text & " tower"
                fclsMain.CampRadio.UHFcomment(13) = txtUHF_13.Text

            Case 14
                lblUHF_Val_14.Text = lblAPT_UHF_Val.Text
                fclsMain.CampRadio.UHF(14) = CInt(lblUHF_Val_14.Text * 1000)
                txtUHF_14.Text = lblAPT_VAL.Text & " tower"
                fclsMain.CampRadio.UHFcomment(14) = txtUHF_14.Text

            Case 15
                lblUHF_Val_15.Text = lblAPT_UHF_Val.Text
                fclsMain.CampRadio.UHF(15) = CInt(lblUHF_Val_15.Text * 1000)
                txtUHF_15.Text = lblAPT_VAL.Text & " tower"
                fclsMain.CampRadio.UHFcomment(15) = txtUHF_15.Text

            Case 16
                lblUHF_Val_16.Text = lblAPT_UHF_Val.Text
                fclsMain.CampRadio.UHF(16) = CInt(lblUHF_Val_16.Text * 1000)
                txtUHF_16.Text = lblAPT_VAL.Text & " tower"
                fclsMain.CampRadio.UHFcomment(16) = txtUHF_16.Text

            Case 17
                lblUHF_Val_17.Text = lblAPT_UHF_Val.Text
                fclsMain.CampRadio.UHF(17) = CInt(lblUHF_Val_17.Text * 1000)
                txtUHF_17.Text = lblAPT_VAL.Text & " tower"
                fclsMain.CampRadio.UHFcomment(17) = txtUHF_17.Text

            Case 18
                lblUHF_Val_18.Text = lblAPT_UHF_Val.Text
                fclsMain.CampRadio.UHF(18) = CInt(lblUHF_Val_18.Text * 1000)
                txtUHF_18.Text = lblAPT_VAL.Text & " tower"
                fclsMain.CampRadio.UHFcomment(18) = txtUHF_18.Text

            Case 19
                lblUHF_Val_19.Text = lblAPT_UHF_Val.Text
                fclsMain.CampRadio.UHF(19) = CInt(lblUHF_Val_19.Text * 1000)
                txtUHF_19.Text = lblAPT_VAL.Text & " tower"
                fclsMain.CampRadio.UHFcomment(19) = txtUHF_19.Text

            ' Each case uses the same index for the label, the text box and both CampRadio arrays,
            ' so a preset's four targets must change together.
            Case 20
                lblUHF_Val_20.Text = lblAPT_UHF_Val.Text
                fclsMain.CampRadio.UHF(20) = CInt(lblUHF_Val_20.Text * 1000)
                txtUHF_20.Text = lblAPT_VAL.Text & " tower"
                fclsMain.CampRadio.UHFcomment(20) = txtUHF_20.Text

        End Select

        ' Runs after the write, so any preset it inspects already holds the new value.
        CheckFreq()

        ' The flag is cleared before Check_Saved_Status runs, so that check sees the preset change
        ' as unsaved.
        blnCallsignSaved = False
        Check_Saved_Status()

    End Sub

End Class
