Imports System.Windows.Forms

Partial Public Class cntDataCard
    Inherits System.Windows.Forms.UserControl

#Region "Property Change Methods - Should be disusssed if should really be done"

    ''' <summary>
    ''' Sets location, size and font for every control in sections A to E for the left side of a
    ''' 1920-pixel-wide screen. Every value is a literal and nothing is derived from another
    ''' control's position. Moving a row or a column therefore means editing each control in it by
    ''' hand. Coordinates are pixels relative to the card, except the radio buttons inside
    ''' pnlFlightSel, which use panel coordinates. Each call builds new Font objects but reads back
    ''' the current family, so calling it twice gives the same layout.
    ''' </summary>
    Private Sub SetScreen1920Left()
        'Section A - Unit Data - Initialize the control
        Me.lblAtis1.Location = New System.Drawing.Point(83, 22)
        ' The new font keeps the control's own font family and forces only the size and style. The
        ' 12 is in points, as this Font constructor measures size in points. The same pattern
        ' repeats for every control below, with 8, 9 and 11 used where a smaller face is wanted.
        Me.lblAtis1.Font = New System.Drawing.Font(lblAtis1.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        ' x 83 plus width 540 ends at 623. That is the right edge shared by the ILS column (563 +
        ' 60) and the Mode23 and formation column (562 + 61). Widening the ATIS lines past 623
        ' makes them stick out beyond the grid.
        Me.lblAtis1.Width = 540
        Me.lblAtis1.Height = 18

        ' The second ATIS line sits at 22 + 23 = 45, directly under the first, with the same x and
        ' width.
        Me.lblAtis2.Location = New System.Drawing.Point(83, 45)
        Me.lblAtis2.Font = New System.Drawing.Font(lblAtis2.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblAtis2.Width = 540
        Me.lblAtis2.Height = 18

        ' lblAtisType ends at 14 + 60 = 74, clear of the ATIS text starting at 83. It shares y 45
        ' with the second ATIS line so both read as one row.
        Me.lblAtisType.Location = New System.Drawing.Point(14, 45)
        Me.lblAtisType.Font = New System.Drawing.Font(lblAtisType.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblAtisType.Width = 60
        Me.lblAtisType.Height = 18

        ' The chart buttons sit at y 86, 108 and 130, two pixels above the airfield rows at 88,
        ' 110 and 132. This keeps the same 22-pixel step. Only the location is set, so the buttons
        ' keep their existing size. x 58 leaves room before the names at 82.
        Me.btnDepChart.Location = New System.Drawing.Point(58, 86)
        Me.btnArrChart.Location = New System.Drawing.Point(58, 108)
        Me.btnAltnChart.Location = New System.Drawing.Point(58, 130)

        Me.lblDepName.Location = New System.Drawing.Point(82, 88)
        Me.lblDepName.Font = New System.Drawing.Font(lblDepName.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        ' Name column: 82 + 166 = 248, a 3-pixel gap before the TCN column at 251. The columns
        ' after it start at 251, 313, 376, 438, 500 and 563 with widths of 59 or 60, leaving gaps
        ' of 2 or 3 pixels. The member, package and stage sections reuse the same x values so the
        ' columns line up down the whole card. Change an x in every section together.
        Me.lblDepName.Width = 166
        Me.lblDepName.Height = 19

        Me.lblDepTCN.Location = New System.Drawing.Point(251, 88)
        Me.lblDepTCN.Font = New System.Drawing.Font(lblDepTCN.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        ' 251 + 60 = 311, two pixels before the UHF column at 313.
        Me.lblDepTCN.Width = 60
        Me.lblDepTCN.Height = 18

        'Section A - Unit Data - Initialize the control

        Me.lblDEP_UHF.Location = New System.Drawing.Point(313, 88)
        Me.lblDEP_UHF.Font = New System.Drawing.Font(lblDEP_UHF.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        ' 313 + 60 = 373, three pixels before the VHF column at 376.
        Me.lblDEP_UHF.Width = 60
        Me.lblDEP_UHF.Height = 18

        'Section A - Unit Data - Initialize the control

        Me.lblDEP_VHF.Location = New System.Drawing.Point(376, 88)
        Me.lblDEP_VHF.Font = New System.Drawing.Font(lblDEP_VHF.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        ' 376 + 59 = 435, three pixels before the elevation column at 438.
        Me.lblDEP_VHF.Width = 59
        Me.lblDEP_VHF.Height = 18

        'Section A - Unit Data - Initialize the control

        Me.lblDepElv.Location = New System.Drawing.Point(438, 88)
        Me.lblDepElv.Font = New System.Drawing.Font(lblDepElv.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        ' 438 + 59 = 497, three pixels before the runway column at 500.
        Me.lblDepElv.Width = 59
        Me.lblDepElv.Height = 18

        'Section A - Unit Data - Initialize the control

        Me.lblDepRWY.Location = New System.Drawing.Point(500, 88)
        Me.lblDepRWY.Font = New System.Drawing.Font(lblDepElv.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        ' 500 + 59 = 559, leaving a gap before the ILS column at 563.
        Me.lblDepRWY.Width = 59
        Me.lblDepRWY.Height = 19

        'Section A - Unit Data - Initialize the control
        Me.cboDepRWY.Location = New System.Drawing.Point(500, 83)
        ' The box shares x 500 and width with lblDepRWY, so both occupy the runway cell of the
        ' departure row. It sits 5 pixels higher (83 against the label's 88) so the taller box
        ' centres on the same row. If one of them moves, the other has to follow or the runway
        ' column splits.
        Me.cboDepRWY.Font = New System.Drawing.Font(cboDepRWY.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.cboDepRWY.Width = 60
        Me.cboDepRWY.Height = 48

        Me.lblDepILS.Location = New System.Drawing.Point(563, 88)
        ' The ILS column starts one pixel right of the Mode23 and formation columns at 562. Its
        ' width of 60 ends at 623, the same right edge as theirs.
        Me.lblDepILS.Font = New System.Drawing.Font(lblDepILS.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblDepILS.Width = 60
        Me.lblDepILS.Height = 18

        'Section B - Unit Data - Initialize the control
        Me.lblArrName.Location = New System.Drawing.Point(82, 110)
        ' The arrival row is 88 + 22 = 110, and every cell in it repeats the departure row's x and
        ' width.
        Me.lblArrName.Font = New System.Drawing.Font(lblArrName.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblArrName.Width = 166
        Me.lblArrName.Height = 19

        Me.lblArrTCN.Location = New System.Drawing.Point(251, 110)
        Me.lblArrTCN.Font = New System.Drawing.Font(lblArrTCN.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblArrTCN.Width = 60
        Me.lblArrTCN.Height = 18

        'Section A - Unit Data - Initialize the control
        Me.lblARR_UHF.Location = New System.Drawing.Point(313, 110)
        Me.lblARR_UHF.Font = New System.Drawing.Font(lblARR_UHF.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblARR_UHF.Width = 60
        Me.lblARR_UHF.Height = 18

        'Section A - Unit Data - Initialize the control
        Me.lblARR_VHF.Location = New System.Drawing.Point(376, 110)
        Me.lblARR_VHF.Font = New System.Drawing.Font(lblARR_VHF.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblARR_VHF.Width = 59
        Me.lblARR_VHF.Height = 18

        'Section A - Unit Data - Initialize the control
        Me.lblArrElv.Location = New System.Drawing.Point(438, 110)
        Me.lblArrElv.Font = New System.Drawing.Font(lblArrElv.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblArrElv.Width = 59
        Me.lblArrElv.Height = 18

        'Section A - Unit Data - Initialize the control
        Me.lblArrRWY.Location = New System.Drawing.Point(500, 110)
        Me.lblArrRWY.Font = New System.Drawing.Font(lblArrElv.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblArrRWY.Width = 59
        Me.lblArrRWY.Height = 19

        'Section A - Unit Data - Initialize the control
        Me.cboArrRWY.Location = New System.Drawing.Point(500, 105)
        ' This box is 5 pixels above lblArrRWY (105 against 110), the same offset used on the
        ' departure row.
        Me.cboArrRWY.Font = New System.Drawing.Font(cboArrRWY.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.cboArrRWY.Width = 60
        Me.cboArrRWY.Height = 48

        Me.lblArrILS.Location = New System.Drawing.Point(563, 110)
        Me.lblArrILS.Font = New System.Drawing.Font(lblArrILS.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblArrILS.Width = 60
        Me.lblArrILS.Height = 18

        'Section C - Unit Data - Initialize the control
        Me.lblAltnName.Location = New System.Drawing.Point(82, 132)
        ' The alternate row is 110 + 22 = 132. Its cells again repeat the departure row's x and
        ' width.
        Me.lblAltnName.Font = New System.Drawing.Font(lblAltnName.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblAltnName.Width = 166
        Me.lblAltnName.Height = 19

        Me.lblAltnTCN.Location = New System.Drawing.Point(251, 132)
        Me.lblAltnTCN.Font = New System.Drawing.Font(lblAltnTCN.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblAltnTCN.Width = 60
        Me.lblAltnTCN.Height = 18

        'Section A - Unit Data - Initialize the control
        Me.lblALTN_UHF.Location = New System.Drawing.Point(313, 132)
        Me.lblALTN_UHF.Font = New System.Drawing.Font(lblALTN_UHF.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblALTN_UHF.Width = 60
        Me.lblALTN_UHF.Height = 18

        'Section A - Unit Data - Initialize the control
        Me.lblALTN_VHF.Location = New System.Drawing.Point(376, 132)
        Me.lblALTN_VHF.Font = New System.Drawing.Font(lblALTN_VHF.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblALTN_VHF.Width = 59
        Me.lblALTN_VHF.Height = 18

        'Section A - Unit Data - Initialize the control
        Me.lblAltnElv.Location = New System.Drawing.Point(438, 132)
        Me.lblAltnElv.Font = New System.Drawing.Font(lblAltnElv.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblAltnElv.Width = 59
        Me.lblAltnElv.Height = 18

        'Section A - Unit Data - Initialize the control
        Me.lblAltnRWY.Location = New System.Drawing.Point(500, 132)
        Me.lblAltnRWY.Font = New System.Drawing.Font(lblAltnElv.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblAltnRWY.Width = 59
        Me.lblAltnRWY.Height = 19

        'Section A - Unit Data - Initialize the control
        Me.cboAltnRWY.Location = New System.Drawing.Point(500, 128)
        ' This offset is 4 pixels (128 against lblAltnRWY's 132), not the 5 used on the two rows
        ' above. Keep that in mind when lining the three boxes up.
        Me.cboAltnRWY.Font = New System.Drawing.Font(cboAltnRWY.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.cboAltnRWY.Width = 60
        Me.cboAltnRWY.Height = 48

        'Section A - Unit Data - Initialize the control
        Me.lblAltnILS.Location = New System.Drawing.Point(563, 132)
        Me.lblAltnILS.Font = New System.Drawing.Font(lblAltnILS.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblAltnILS.Width = 60
        Me.lblAltnILS.Height = 18

        'Section D - Flight Data - Initialize the control
        Me.pnlFlightSel.Location = New System.Drawing.Point(64, 174)
        ' The panel runs from y 174 to 174 + 90 = 264, which covers the last member row (243 + 18
        ' = 261). Its x of 64 falls between the chart-button column at 58 and the name column at
        ' 82.
        Me.pnlFlightSel.Width = 17
        Me.pnlFlightSel.Height = 90

        ' The location (3, 3) is relative to pnlFlightSel, not to the card. With the panel at y
        ' 174, the button's top lands at 174 + 3 = 177, one pixel below lblLead at 176. This lines
        ' each radio button up with its flight-member row. Moving the panel moves all four
        ' buttons, so the panel's y and the member rows' y must change together.
        Me.rbnLead.Location = New System.Drawing.Point(3, 3)
        Me.rbnLead.Font = New System.Drawing.Font(rbnLead.Font.FontFamily, 8, System.Drawing.FontStyle.Regular)
        Me.rbnLead.Width = 18
        Me.rbnLead.Height = 18

        'Section D - Flight Data - Initialize the control
        Me.lblLead.Location = New System.Drawing.Point(82, 176)
        ' The member rows start at 176, 44 pixels below the alternate row at 132. That is twice
        ' the usual 22-pixel step.
        Me.lblLead.Font = New System.Drawing.Font(lblLead.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblLead.Width = 166
        Me.lblLead.Height = 19

        ' The member rows reuse the airfield grid: IDM 251, TCN 313, TO 376, Lnd 438, Lsr 500 and
        ' Mode23 562. Cells here get an explicit height of 18 like the labels.
        Me.txtLead_IDM.Location = New System.Drawing.Point(251, 176)
        Me.txtLead_IDM.Font = New System.Drawing.Font(txtLead_IDM.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtLead_IDM.Width = 60
        Me.txtLead_IDM.Height = 18

        'Section D - Flight Data - Initialize the control
        Me.txtLead_TCN.Location = New System.Drawing.Point(313, 176)
        Me.txtLead_TCN.Font = New System.Drawing.Font(txtLead_TCN.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtLead_TCN.Width = 60
        Me.txtLead_TCN.Height = 18

        'Section D - Flight Data - Initialize the control
        Me.txtLead_TO.Location = New System.Drawing.Point(376, 176)
        Me.txtLead_TO.Font = New System.Drawing.Font(txtLead_TO.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtLead_TO.Width = 59
        Me.txtLead_TO.Height = 18

        'Section D - Flight Data - Initialize the control
        Me.txtLead_Lnd.Location = New System.Drawing.Point(438, 176)
        Me.txtLead_Lnd.Font = New System.Drawing.Font(txtLead_Lnd.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtLead_Lnd.Width = 59
        Me.txtLead_Lnd.Height = 18

        'Section D - Flight Data - Initialize the control
        Me.txtLead_Lsr.Location = New System.Drawing.Point(500, 176)
        Me.txtLead_Lsr.Font = New System.Drawing.Font(txtLead_Lnd.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtLead_Lsr.Width = 59
        Me.txtLead_Lsr.Height = 18

        'Section D - Flight Data - Initialize the control
        Me.txtLead_Mode23.Location = New System.Drawing.Point(562, 176)
        ' This column starts at 562, not 563, and is 61 wide. It ends at 623, like the ILS column
        ' above.
        Me.txtLead_Mode23.Font = New System.Drawing.Font(txtLead_Lnd.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtLead_Mode23.Width = 61
        Me.txtLead_Mode23.Height = 18

        'Section D - Flight Data - Initialize the control
        Me.rbnWing.Location = New System.Drawing.Point(3, 25)
        ' In card terms this button sits at 174 + 25 = 199, against lblWing1 at 198.
        Me.rbnWing.Font = New System.Drawing.Font(rbnWing.Font.FontFamily, 8, System.Drawing.FontStyle.Regular)
        Me.rbnWing.Width = 18
        Me.rbnWing.Height = 18

        'Section D - Flight Data - Initialize the control
        Me.lblWing1.Location = New System.Drawing.Point(82, 198)
        ' Member rows step 176, 198, 221 and 243, that is 22, 23 and 22 pixels. The radio buttons
        ' in pnlFlightSel are placed to match these values.
        Me.lblWing1.Font = New System.Drawing.Font(lblWing1.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblWing1.Width = 166
        Me.lblWing1.Height = 19

        'Section D - Flight Data - Initialize the control
        Me.txtWing1_IDM.Location = New System.Drawing.Point(251, 198)
        Me.txtWing1_IDM.Font = New System.Drawing.Font(txtWing1_IDM.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtWing1_IDM.Width = 60
        Me.txtWing1_IDM.Height = 18

        'Section D - Flight Data - Initialize the control
        Me.txtWing1_TCN.Location = New System.Drawing.Point(313, 198)
        Me.txtWing1_TCN.Font = New System.Drawing.Font(txtWing1_TCN.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtWing1_TCN.Width = 60
        Me.txtWing1_TCN.Height = 18

        'Section D - Flight Data - Initialize the control
        Me.txtWing1_TO.Location = New System.Drawing.Point(376, 198)
        Me.txtWing1_TO.Font = New System.Drawing.Font(txtWing1_TO.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtWing1_TO.Width = 59
        Me.txtWing1_TO.Height = 18

        'Section D - Flight Data - Initialize the control
        Me.txtWing1_Lnd.Location = New System.Drawing.Point(438, 198)
        Me.txtWing1_Lnd.Font = New System.Drawing.Font(txtWing1_Lnd.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtWing1_Lnd.Width = 59
        Me.txtWing1_Lnd.Height = 18

        'Section D - Flight Data - Initialize the control
        Me.txtWing1_Lsr.Location = New System.Drawing.Point(500, 198)
        Me.txtWing1_Lsr.Font = New System.Drawing.Font(txtWing1_Lnd.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtWing1_Lsr.Width = 59
        Me.txtWing1_Lsr.Height = 18

        'Section D - Flight Data - Initialize the control
        Me.txtWing1_Mode23.Location = New System.Drawing.Point(562, 198)
        Me.txtWing1_Mode23.Font = New System.Drawing.Font(txtWing1_Lnd.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtWing1_Mode23.Width = 61
        Me.txtWing1_Mode23.Height = 18

        'Section D - Flight Data - Initialize the control
        Me.rbnElmLead.Location = New System.Drawing.Point(3, 47)
        ' In card terms this button sits at 174 + 47 = 221, the lblElement row.
        Me.rbnElmLead.Font = New System.Drawing.Font(rbnElmLead.Font.FontFamily, 8, System.Drawing.FontStyle.Regular)
        Me.rbnElmLead.Width = 18
        Me.rbnElmLead.Height = 18

        'Section D - Flight Data - Initialize the control
        Me.lblElement.Location = New System.Drawing.Point(82, 221)
        ' This row is 23 below lblWing1 (198 + 23 = 221), one more than the other member-row
        ' steps.
        Me.lblElement.Font = New System.Drawing.Font(lblElement.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblElement.Width = 166
        Me.lblElement.Height = 19

        'Section D - Flight Data - Initialize the control
        Me.txtElement_IDM.Location = New System.Drawing.Point(251, 221)
        Me.txtElement_IDM.Font = New System.Drawing.Font(txtElement_IDM.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtElement_IDM.Width = 60
        Me.txtElement_IDM.Height = 18

        'Section D - Flight Data - Initialize the control
        Me.txtElement_TCN.Location = New System.Drawing.Point(313, 221)
        Me.txtElement_TCN.Font = New System.Drawing.Font(txtElement_TCN.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtElement_TCN.Width = 60
        Me.txtElement_TCN.Height = 18

        'Section D - Flight Data - Initialize the control
        Me.txtElement_TO.Location = New System.Drawing.Point(376, 221)
        Me.txtElement_TO.Font = New System.Drawing.Font(txtElement_TO.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtElement_TO.Width = 59
        Me.txtElement_TO.Height = 18

        'Section D - Flight Data - Initialize the control
        Me.txtElement_Lnd.Location = New System.Drawing.Point(438, 221)
        Me.txtElement_Lnd.Font = New System.Drawing.Font(txtElement_Lnd.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtElement_Lnd.Width = 59
        Me.txtElement_Lnd.Height = 18

        'Section D - Flight Data - Initialize the control
        Me.txtElement_lsr.Location = New System.Drawing.Point(500, 221)
        Me.txtElement_lsr.Font = New System.Drawing.Font(txtElement_Lnd.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtElement_lsr.Width = 59
        Me.txtElement_lsr.Height = 18

        'Section D - Flight Data - Initialize the control
        Me.txtElement_Mode23.Location = New System.Drawing.Point(562, 221)
        Me.txtElement_Mode23.Font = New System.Drawing.Font(txtElement_Lnd.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtElement_Mode23.Width = 61
        Me.txtElement_Mode23.Height = 18

        'Section D - Flight Data - Initialize the control
        Me.rbnElmWing.Location = New System.Drawing.Point(3, 69)
        ' In card terms this button sits at 174 + 69 = 243, the lblWing4 row. Its bottom at 69 +
        ' 18 = 87 stays inside the panel height of 90.
        Me.rbnElmWing.Font = New System.Drawing.Font(rbnElmWing.Font.FontFamily, 8, System.Drawing.FontStyle.Regular)
        Me.rbnElmWing.Width = 18
        Me.rbnElmWing.Height = 18

        'Section D - Flight Data - Initialize the control
        Me.lblWing4.Location = New System.Drawing.Point(82, 243)
        ' This is the last member row. Its bottom at 243 + 18 = 261 is what pnlFlightSel's height
        ' of 90 has to cover.
        Me.lblWing4.Font = New System.Drawing.Font(lblWing4.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblWing4.Width = 166
        Me.lblWing4.Height = 19

        'Section D - Flight Data - Initialize the control
        Me.txtWing4_IDM.Location = New System.Drawing.Point(251, 243)
        Me.txtWing4_IDM.Font = New System.Drawing.Font(txtWing4_IDM.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtWing4_IDM.Width = 60
        Me.txtWing4_IDM.Height = 18

        'Section D - Flight Data - Initialize the control
        Me.txtWing4_TCN.Location = New System.Drawing.Point(313, 243)
        Me.txtWing4_TCN.Font = New System.Drawing.Font(txtWing4_TCN.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtWing4_TCN.Width = 60
        Me.txtWing4_TCN.Height = 18

        'Section D - Flight Data - Initialize the control
        Me.txtWing4_TO.Location = New System.Drawing.Point(376, 243)
        Me.txtWing4_TO.Font = New System.Drawing.Font(txtWing4_TO.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtWing4_TO.Width = 59
        Me.txtWing4_TO.Height = 18

        'Section D - Flight Data - Initialize the control
        Me.txtWing4_Lnd.Location = New System.Drawing.Point(438, 243)
        Me.txtWing4_Lnd.Font = New System.Drawing.Font(txtWing4_Lnd.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtWing4_Lnd.Width = 59
        Me.txtWing4_Lnd.Height = 18

        'Section D - Flight Data - Initialize the control
        Me.txtWing4_Lsr.Location = New System.Drawing.Point(500, 243)
        Me.txtWing4_Lsr.Font = New System.Drawing.Font(txtWing4_Lnd.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtWing4_Lsr.Width = 59
        Me.txtWing4_Lsr.Height = 18

        'Section D - Flight Data - Initialize the control
        Me.txtWing4_Mode23.Location = New System.Drawing.Point(562, 243)
        Me.txtWing4_Mode23.Font = New System.Drawing.Font(txtWing4_Lnd.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtWing4_Mode23.Width = 61
        Me.txtWing4_Mode23.Height = 18

        'Section D - Flight Data - Initialize the control
        Me.lblPackage2.Location = New System.Drawing.Point(93, 266)
        ' The package heading sits at 266, between the last member row's bottom at 261 and the
        ' first callsign row at 284.
        Me.lblPackage2.Font = New System.Drawing.Font(lblPackage2.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblPackage2.Width = 60
        Me.lblPackage2.Height = 18

        'Section D - Flight Data - Initialize the control
        Me.rbnCallsign1.Location = New System.Drawing.Point(23, 284)
        ' The callsign buttons sit at x 23 and are 120 wide, ending at 143, two pixels before the
        ' aircraft labels at 145. At 24 high they are taller than the 18-pixel rows around them.
        ' The rows step 284, 307, 329, 351 and 372.
        Me.rbnCallsign1.Font = New System.Drawing.Font(rbnCallsign1.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.rbnCallsign1.Width = 120
        Me.rbnCallsign1.Height = 24

        'Section D - Flight Data - Initialize the control
        Me.lblAC1.Location = New System.Drawing.Point(145, 287)
        ' The label is 3 pixels below its radio button so it sits centred on it: 284 + (24 - 18) /
        ' 2 = 287. Its 9-point font is smaller than the 12 used in the rest of the row.
        Me.lblAC1.Font = New System.Drawing.Font(lblAC1.Font.FontFamily, 9, System.Drawing.FontStyle.Regular)
        Me.lblAC1.Width = 114
        Me.lblAC1.Height = 18

        'Section D - Flight Data - Initialize the control
        Me.txtC1_UHF.Location = New System.Drawing.Point(251, 287)
        ' The package cells reuse the grid: UHF 251, VHF 313, IDM 376, TCN 438. Only width is set
        ' for these boxes, so they keep whatever height they already have.
        Me.txtC1_UHF.Font = New System.Drawing.Font(txtC1_UHF.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtC1_UHF.Width = 60

        'Section D - Flight Data - Initialize the control
        Me.txtC1_VHF.Location = New System.Drawing.Point(313, 287)
        Me.txtC1_VHF.Font = New System.Drawing.Font(txtC1_VHF.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtC1_VHF.Width = 60

        'Section D - Flight Data - Initialize the control
        Me.txtIDM_1.Location = New System.Drawing.Point(376, 287)
        Me.txtIDM_1.Font = New System.Drawing.Font(txtIDM_1.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtIDM_1.Width = 59

        'Section D - Flight Data - Initialize the control
        Me.txtTCN_1.Location = New System.Drawing.Point(438, 287)
        Me.txtTCN_1.Font = New System.Drawing.Font(txtTCN_1.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtTCN_1.Width = 59

        'Section D - Flight Data - Initialize the control
        Me.lblP_Task1.Location = New System.Drawing.Point(500, 287)
        ' The task label is 140 wide from x 500, ending at 640. It spans both the Lsr and Mode23
        ' columns and runs 17 pixels past the 623 edge used by the rows above.
        Me.lblP_Task1.Font = New System.Drawing.Font(lblP_Task1.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblP_Task1.Width = 140
        Me.lblP_Task1.Height = 18

        'Section D - Flight Data - Initialize the control
        Me.rbnCallsign2.Location = New System.Drawing.Point(23, 307)
        ' The second callsign row: button at 307, label at 311, boxes at 310. Each follows the
        ' button by 3 or 4 pixels, as on the first row.
        Me.rbnCallsign2.Font = New System.Drawing.Font(rbnCallsign2.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.rbnCallsign2.Width = 120
        Me.rbnCallsign2.Height = 24

        'Section D - Flight Data - Initialize the control
        Me.lblAC2.Location = New System.Drawing.Point(145, 311)
        Me.lblAC2.Font = New System.Drawing.Font(lblAC2.Font.FontFamily, 9, System.Drawing.FontStyle.Regular)
        Me.lblAC2.Width = 114
        Me.lblAC2.Height = 18

        'Section D - Flight Data - Initialize the control
        Me.txtC2_UHF.Location = New System.Drawing.Point(251, 310)
        Me.txtC2_UHF.Font = New System.Drawing.Font(txtC2_UHF.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtC2_UHF.Width = 60

        'Section D - Flight Data - Initialize the control
        Me.txtC2_VHF.Location = New System.Drawing.Point(313, 310)
        Me.txtC2_VHF.Font = New System.Drawing.Font(txtC2_VHF.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtC2_VHF.Width = 60

        'Section D - Flight Data - Initialize the control
        Me.txtIDM_2.Location = New System.Drawing.Point(376, 310)
        Me.txtIDM_2.Font = New System.Drawing.Font(txtIDM_2.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtIDM_2.Width = 59

        'Section D - Flight Data - Initialize the control
        Me.txtTCN_2.Location = New System.Drawing.Point(438, 310)
        Me.txtTCN_2.Font = New System.Drawing.Font(txtTCN_2.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtTCN_2.Width = 59

        'Section D - Flight Data - Initialize the control
        Me.lblP_Task2.Location = New System.Drawing.Point(500, 310)
        Me.lblP_Task2.Font = New System.Drawing.Font(lblP_Task2.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblP_Task2.Width = 140
        Me.lblP_Task2.Height = 18

        'Section D - Flight Data - Initialize the control
        Me.rbnCallsign3.Location = New System.Drawing.Point(23, 329)
        ' Third callsign row: button at 329, label at 331, boxes at 332.
        Me.rbnCallsign3.Font = New System.Drawing.Font(rbnCallsign3.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.rbnCallsign3.Width = 120
        Me.rbnCallsign3.Height = 24

        'Section D - Flight Data - Initialize the control
        Me.lblAC3.Location = New System.Drawing.Point(145, 331)
        Me.lblAC3.Font = New System.Drawing.Font(lblAC3.Font.FontFamily, 9, System.Drawing.FontStyle.Regular)
        Me.lblAC3.Width = 114
        Me.lblAC3.Height = 18

        'Section D - Flight Data - Initialize the control
        Me.txtC3_UHF.Location = New System.Drawing.Point(251, 332)
        Me.txtC3_UHF.Font = New System.Drawing.Font(txtC3_UHF.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtC3_UHF.Width = 60

        'Section D - Flight Data - Initialize the control
        Me.txtC3_VHF.Location = New System.Drawing.Point(313, 332)
        Me.txtC3_VHF.Font = New System.Drawing.Font(txtC3_VHF.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtC3_VHF.Width = 60

        'Section D - Flight Data - Initialize the control
        Me.txtIDM_3.Location = New System.Drawing.Point(376, 332)
        Me.txtIDM_3.Font = New System.Drawing.Font(txtIDM_3.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtIDM_3.Width = 59

        'Section D - Flight Data - Initialize the control
        Me.txtTCN_3.Location = New System.Drawing.Point(438, 332)
        Me.txtTCN_3.Font = New System.Drawing.Font(txtTCN_3.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtTCN_3.Width = 59

        'Section D - Flight Data - Initialize the control
        Me.lblP_Task3.Location = New System.Drawing.Point(500, 332)
        Me.lblP_Task3.Font = New System.Drawing.Font(lblP_Task3.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblP_Task3.Width = 140
        Me.lblP_Task3.Height = 18

        'Section D - Flight Data - Initialize the control
        Me.rbnCallsign4.Location = New System.Drawing.Point(23, 351)
        ' Fourth callsign row: button at 351, label and boxes at 354.
        Me.rbnCallsign4.Font = New System.Drawing.Font(rbnCallsign4.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.rbnCallsign4.Width = 120
        Me.rbnCallsign4.Height = 24

        'Section D - Flight Data - Initialize the control
        Me.lblAC4.Location = New System.Drawing.Point(145, 354)
        Me.lblAC4.Font = New System.Drawing.Font(lblAC4.Font.FontFamily, 9, System.Drawing.FontStyle.Regular)
        Me.lblAC4.Width = 114
        Me.lblAC4.Height = 18

        'Section D - Flight Data - Initialize the control
        Me.txtC4_UHF.Location = New System.Drawing.Point(251, 354)
        Me.txtC4_UHF.Font = New System.Drawing.Font(txtC4_UHF.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtC4_UHF.Width = 60

        'Section D - Flight Data - Initialize the control
        Me.txtC4_VHF.Location = New System.Drawing.Point(313, 354)
        Me.txtC4_VHF.Font = New System.Drawing.Font(txtC4_VHF.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtC4_VHF.Width = 60

        'Section D - Flight Data - Initialize the control
        Me.txtIDM_4.Location = New System.Drawing.Point(376, 354)
        Me.txtIDM_4.Font = New System.Drawing.Font(txtIDM_4.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtIDM_4.Width = 59

        'Section D - Flight Data - Initialize the control
        Me.txtTCN_4.Location = New System.Drawing.Point(438, 354)
        Me.txtTCN_4.Font = New System.Drawing.Font(txtTCN_4.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtTCN_4.Width = 59

        'Section D - Flight Data - Initialize the control
        Me.lblP_Task4.Location = New System.Drawing.Point(500, 354)
        Me.lblP_Task4.Font = New System.Drawing.Font(lblP_Task4.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblP_Task4.Width = 140
        Me.lblP_Task4.Height = 18

        'Section D - Flight Data - Initialize the control
        Me.rbnCallsign5.Location = New System.Drawing.Point(23, 372)
        ' Fifth callsign row: button at 372, label and boxes at 375.
        Me.rbnCallsign5.Font = New System.Drawing.Font(rbnCallsign5.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.rbnCallsign5.Width = 120
        Me.rbnCallsign5.Height = 24

        'Section D - Flight Data - Initialize the control
        Me.lblAC5.Location = New System.Drawing.Point(145, 375)
        Me.lblAC5.Font = New System.Drawing.Font(lblAC5.Font.FontFamily, 9, System.Drawing.FontStyle.Regular)
        Me.lblAC5.Width = 114
        Me.lblAC5.Height = 18

        'Section D - Flight Data - Initialize the control
        Me.txtC5_UHF.Location = New System.Drawing.Point(251, 375)
        Me.txtC5_UHF.Font = New System.Drawing.Font(txtC5_UHF.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtC5_UHF.Width = 60

        'Section D - Flight Data - Initialize the control
        Me.txtC5_VHF.Location = New System.Drawing.Point(313, 375)
        Me.txtC5_VHF.Font = New System.Drawing.Font(txtC5_VHF.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtC5_VHF.Width = 60

        'Section D - Flight Data - Initialize the control
        Me.txtIDM_5.Location = New System.Drawing.Point(376, 375)
        Me.txtIDM_5.Font = New System.Drawing.Font(txtIDM_5.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtIDM_5.Width = 59

        'Section D - Flight Data - Initialize the control
        Me.txtTCN_5.Location = New System.Drawing.Point(438, 375)
        Me.txtTCN_5.Font = New System.Drawing.Font(txtTCN_5.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtTCN_5.Width = 59

        'Section D - Flight Data - Initialize the control
        Me.lblP_Task5.Location = New System.Drawing.Point(500, 375)
        Me.lblP_Task5.Font = New System.Drawing.Font(lblP_Task5.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblP_Task5.Width = 140
        Me.lblP_Task5.Height = 18

        'Section D - Flight Data - Initialize the control
        Me.lblFormation.Location = New System.Drawing.Point(562, 399)
        ' The formation heading shares x 562 with the formation boxes below. Its bottom at 399 +
        ' 18 = 417 is three pixels above the first stage row at 420.
        Me.lblFormation.Font = New System.Drawing.Font(lblFormation.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblFormation.Width = 60
        Me.lblFormation.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblAction1.Location = New System.Drawing.Point(61, 420)
        ' The stage section has 24 rows from y 420 to 929. The steps vary between 21 and 23 pixels
        ' (for example 486 to 509 is 23 and 509 to 530 is 21), so the y values cannot be rebuilt
        ' from one fixed step. Inserting or removing a row means shifting every following y by
        ' hand. The last row ends at 929 + 18 = 947. Action 61 + 80 ends at 141, three pixels
        ' before the time-on-station column at 144.
        Me.lblAction1.Font = New System.Drawing.Font(lblAction1.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblAction1.Width = 80
        Me.lblAction1.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblTOS1.Location = New System.Drawing.Point(144, 420)
        ' The time-on-station column uses 11 points, one point below its neighbours. At 144 + 106
        ' = 250 it fills the space up to the heading column at 251.
        Me.lblTOS1.Font = New System.Drawing.Font(lblTOS1.Font.FontFamily, 11, System.Drawing.FontStyle.Regular)
        Me.lblTOS1.Width = 106
        Me.lblTOS1.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblHdg1.Location = New System.Drawing.Point(251, 420)
        Me.lblHdg1.Font = New System.Drawing.Font(lblHdg1.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        ' From here the stage row uses the same grid as the rows above: heading 251, distance 313,
        ' speed 376, altitude 438, fuel 500, formation 562.
        Me.lblHdg1.Width = 59
        Me.lblHdg1.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblDist1.Location = New System.Drawing.Point(313, 420)
        Me.lblDist1.Font = New System.Drawing.Font(lblDist1.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblDist1.Width = 59
        Me.lblDist1.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.txtKias1.Location = New System.Drawing.Point(376, 420)
        Me.txtKias1.Font = New System.Drawing.Font(txtKias1.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        ' The speed, fuel and formation boxes get a width but no height, so they keep their
        ' existing height while the labels beside them are set to 18.
        Me.txtKias1.Width = 59

        'SectionE - Flight Stages - Initialize the control
        Me.lblAlt1.Location = New System.Drawing.Point(438, 420)
        Me.lblAlt1.Font = New System.Drawing.Font(lblAlt1.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblAlt1.Width = 59
        Me.lblAlt1.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.txtFuel1.Location = New System.Drawing.Point(500, 420)
        Me.txtFuel1.Font = New System.Drawing.Font(txtFuel1.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtFuel1.Width = 59

        'SectionE - Flight Stages - Initialize the control
        Me.txtFormation1.Location = New System.Drawing.Point(562, 420)
        Me.txtFormation1.Font = New System.Drawing.Font(txtFormation1.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        ' The formation box is 61 wide like the Mode23 column, ending at 562 + 61 = 623.
        Me.txtFormation1.Width = 61

        'SectionE - Flight Stages - Initialize the control
        Me.lblAction2.Location = New System.Drawing.Point(61, 442)
        Me.lblAction2.Font = New System.Drawing.Font(lblAction2.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblAction2.Width = 80
        Me.lblAction2.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblTOS2.Location = New System.Drawing.Point(144, 442)
        Me.lblTOS2.Font = New System.Drawing.Font(lblTOS2.Font.FontFamily, 11, System.Drawing.FontStyle.Regular)
        Me.lblTOS2.Width = 106
        Me.lblTOS2.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblHdg2.Location = New System.Drawing.Point(251, 442)
        Me.lblHdg2.Font = New System.Drawing.Font(lblHdg2.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblHdg2.Width = 59
        Me.lblHdg2.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblDist2.Location = New System.Drawing.Point(313, 442)
        Me.lblDist2.Font = New System.Drawing.Font(lblDist2.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblDist2.Width = 59
        Me.lblDist2.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.txtKias2.Location = New System.Drawing.Point(376, 442)
        Me.txtKias2.Font = New System.Drawing.Font(txtKias2.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtKias2.Width = 59

        'SectionE - Flight Stages - Initialize the control
        Me.lblAlt2.Location = New System.Drawing.Point(438, 442)
        Me.lblAlt2.Font = New System.Drawing.Font(lblAlt2.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblAlt2.Width = 59
        Me.lblAlt2.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.txtFuel2.Location = New System.Drawing.Point(500, 442)
        Me.txtFuel2.Font = New System.Drawing.Font(txtFuel2.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtFuel2.Width = 59

        'SectionE - Flight Stages - Initialize the control
        Me.txtFormation2.Location = New System.Drawing.Point(562, 442)
        Me.txtFormation2.Font = New System.Drawing.Font(txtFormation2.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtFormation2.Width = 61

        'SectionE - Flight Stages - Initialize the control
        Me.lblAction3.Location = New System.Drawing.Point(61, 464)
        Me.lblAction3.Font = New System.Drawing.Font(lblAction3.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblAction3.Width = 80
        Me.lblAction3.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblTOS3.Location = New System.Drawing.Point(144, 464)
        Me.lblTOS3.Font = New System.Drawing.Font(lblTOS3.Font.FontFamily, 11, System.Drawing.FontStyle.Regular)
        Me.lblTOS3.Width = 106
        Me.lblTOS3.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblHdg3.Location = New System.Drawing.Point(251, 464)
        Me.lblHdg3.Font = New System.Drawing.Font(lblHdg3.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblHdg3.Width = 59
        Me.lblHdg3.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblDist3.Location = New System.Drawing.Point(313, 464)
        Me.lblDist3.Font = New System.Drawing.Font(lblDist3.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblDist3.Width = 59
        Me.lblDist3.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.txtKias3.Location = New System.Drawing.Point(376, 464)
        Me.txtKias3.Font = New System.Drawing.Font(txtKias3.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtKias3.Width = 59

        'SectionE - Flight Stages - Initialize the control
        Me.lblAlt3.Location = New System.Drawing.Point(438, 464)
        Me.lblAlt3.Font = New System.Drawing.Font(lblAlt3.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblAlt3.Width = 59
        Me.lblAlt3.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.txtFuel3.Location = New System.Drawing.Point(500, 464)
        Me.txtFuel3.Font = New System.Drawing.Font(txtFuel3.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtFuel3.Width = 59

        'SectionE - Flight Stages - Initialize the control
        Me.txtFormation3.Location = New System.Drawing.Point(562, 464)
        Me.txtFormation3.Font = New System.Drawing.Font(txtFormation3.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtFormation3.Width = 61

        'SectionE - Flight Stages - Initialize the control
        Me.lblAction4.Location = New System.Drawing.Point(61, 486)
        Me.lblAction4.Font = New System.Drawing.Font(lblAction4.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblAction4.Width = 80
        Me.lblAction4.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblTOS4.Location = New System.Drawing.Point(144, 486)
        Me.lblTOS4.Font = New System.Drawing.Font(lblTOS4.Font.FontFamily, 11, System.Drawing.FontStyle.Regular)
        Me.lblTOS4.Width = 106
        Me.lblTOS4.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblHdg4.Location = New System.Drawing.Point(251, 486)
        Me.lblHdg4.Font = New System.Drawing.Font(lblHdg4.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblHdg4.Width = 59
        Me.lblHdg4.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblDist4.Location = New System.Drawing.Point(313, 486)
        Me.lblDist4.Font = New System.Drawing.Font(lblDist4.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblDist4.Width = 59
        Me.lblDist4.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.txtKias4.Location = New System.Drawing.Point(376, 486)
        Me.txtKias4.Font = New System.Drawing.Font(txtKias4.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtKias4.Width = 59

        'SectionE - Flight Stages - Initialize the control
        Me.lblAlt4.Location = New System.Drawing.Point(438, 486)
        Me.lblAlt4.Font = New System.Drawing.Font(lblAlt4.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblAlt4.Width = 59
        Me.lblAlt4.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.txtFuel4.Location = New System.Drawing.Point(500, 486)
        Me.txtFuel4.Font = New System.Drawing.Font(txtFuel4.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtFuel4.Width = 59

        'SectionE - Flight Stages - Initialize the control
        Me.txtFormation4.Location = New System.Drawing.Point(562, 486)
        Me.txtFormation4.Font = New System.Drawing.Font(txtFormation4.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtFormation4.Width = 61

        'SectionE - Flight Stages - Initialize the control
        Me.lblAction5.Location = New System.Drawing.Point(61, 509)
        ' Row 5 is 23 below row 4 (486 to 509).
        Me.lblAction5.Font = New System.Drawing.Font(lblAction5.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblAction5.Width = 80
        Me.lblAction5.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblTOS5.Location = New System.Drawing.Point(144, 509)
        Me.lblTOS5.Font = New System.Drawing.Font(lblTOS5.Font.FontFamily, 11, System.Drawing.FontStyle.Regular)
        Me.lblTOS5.Width = 106
        Me.lblTOS5.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblHdg5.Location = New System.Drawing.Point(251, 509)
        Me.lblHdg5.Font = New System.Drawing.Font(lblHdg5.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblHdg5.Width = 59
        Me.lblHdg5.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblDist5.Location = New System.Drawing.Point(313, 509)
        Me.lblDist5.Font = New System.Drawing.Font(lblDist5.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblDist5.Width = 59
        Me.lblDist5.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.txtKias5.Location = New System.Drawing.Point(376, 509)
        Me.txtKias5.Font = New System.Drawing.Font(txtKias5.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtKias5.Width = 59

        'SectionE - Flight Stages - Initialize the control
        Me.lblAlt5.Location = New System.Drawing.Point(438, 509)
        Me.lblAlt5.Font = New System.Drawing.Font(lblAlt5.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblAlt5.Width = 59
        Me.lblAlt5.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.txtFuel5.Location = New System.Drawing.Point(500, 509)
        Me.txtFuel5.Font = New System.Drawing.Font(txtFuel5.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtFuel5.Width = 59

        'SectionE - Flight Stages - Initialize the control
        Me.txtFormation5.Location = New System.Drawing.Point(562, 509)
        Me.txtFormation5.Font = New System.Drawing.Font(txtFormation5.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtFormation5.Width = 61

        'SectionE - Flight Stages - Initialize the control
        Me.lblAction6.Location = New System.Drawing.Point(61, 530)
        ' Row 6 is only 21 below row 5 (509 to 530), so the stage rows do not step evenly.
        Me.lblAction6.Font = New System.Drawing.Font(lblAction6.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblAction6.Width = 80
        Me.lblAction6.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblTOS6.Location = New System.Drawing.Point(144, 530)
        Me.lblTOS6.Font = New System.Drawing.Font(lblTOS6.Font.FontFamily, 11, System.Drawing.FontStyle.Regular)
        Me.lblTOS6.Width = 106
        Me.lblTOS6.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblHdg6.Location = New System.Drawing.Point(251, 530)
        Me.lblHdg6.Font = New System.Drawing.Font(lblHdg6.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblHdg6.Width = 59
        Me.lblHdg6.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblDist6.Location = New System.Drawing.Point(313, 530)
        Me.lblDist6.Font = New System.Drawing.Font(lblDist6.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblDist6.Width = 59
        Me.lblDist6.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.txtKias6.Location = New System.Drawing.Point(376, 530)
        Me.txtKias6.Font = New System.Drawing.Font(txtKias6.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtKias6.Width = 59

        'SectionE - Flight Stages - Initialize the control
        Me.lblAlt6.Location = New System.Drawing.Point(438, 530)
        Me.lblAlt6.Font = New System.Drawing.Font(lblAlt6.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblAlt6.Width = 59
        Me.lblAlt6.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.txtFuel6.Location = New System.Drawing.Point(500, 530)
        Me.txtFuel6.Font = New System.Drawing.Font(txtFuel6.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtFuel6.Width = 59

        'SectionE - Flight Stages - Initialize the control
        Me.txtFormation6.Location = New System.Drawing.Point(562, 530)
        Me.txtFormation6.Font = New System.Drawing.Font(txtFormation6.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtFormation6.Width = 61

        'SectionE - Flight Stages - Initialize the control
        Me.lblAction7.Location = New System.Drawing.Point(61, 553)
        ' Row 7 is 23 below row 6 (530 to 553).
        Me.lblAction7.Font = New System.Drawing.Font(lblAction7.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblAction7.Width = 80
        Me.lblAction7.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblTOS7.Location = New System.Drawing.Point(144, 553)
        Me.lblTOS7.Font = New System.Drawing.Font(lblTOS7.Font.FontFamily, 11, System.Drawing.FontStyle.Regular)
        Me.lblTOS7.Width = 106
        Me.lblTOS7.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblHdg7.Location = New System.Drawing.Point(251, 553)
        Me.lblHdg7.Font = New System.Drawing.Font(lblHdg7.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblHdg7.Width = 59
        Me.lblHdg7.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblDist7.Location = New System.Drawing.Point(313, 553)
        Me.lblDist7.Font = New System.Drawing.Font(lblDist7.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblDist7.Width = 59
        Me.lblDist7.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.txtKias7.Location = New System.Drawing.Point(376, 553)
        Me.txtKias7.Font = New System.Drawing.Font(txtKias7.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtKias7.Width = 59

        'SectionE - Flight Stages - Initialize the control
        Me.lblAlt7.Location = New System.Drawing.Point(438, 553)
        Me.lblAlt7.Font = New System.Drawing.Font(lblAlt7.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblAlt7.Width = 59
        Me.lblAlt7.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.txtFuel7.Location = New System.Drawing.Point(500, 553)
        Me.txtFuel7.Font = New System.Drawing.Font(txtFuel7.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtFuel7.Width = 59

        'SectionE - Flight Stages - Initialize the control
        Me.txtFormation7.Location = New System.Drawing.Point(562, 553)
        Me.txtFormation7.Font = New System.Drawing.Font(txtFormation7.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtFormation7.Width = 61

        'SectionE - Flight Stages - Initialize the control
        Me.lblAction8.Location = New System.Drawing.Point(61, 574)
        ' Row 8 is 21 below row 7 (553 to 574).
        Me.lblAction8.Font = New System.Drawing.Font(lblAction8.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblAction8.Width = 80
        Me.lblAction8.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblTOS8.Location = New System.Drawing.Point(144, 574)
        Me.lblTOS8.Font = New System.Drawing.Font(lblTOS8.Font.FontFamily, 11, System.Drawing.FontStyle.Regular)
        Me.lblTOS8.Width = 106
        Me.lblTOS8.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblHdg8.Location = New System.Drawing.Point(251, 574)
        Me.lblHdg8.Font = New System.Drawing.Font(lblHdg8.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblHdg8.Width = 59
        Me.lblHdg8.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblDist8.Location = New System.Drawing.Point(313, 574)
        Me.lblDist8.Font = New System.Drawing.Font(lblDist8.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblDist8.Width = 59
        Me.lblDist8.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.txtKias8.Location = New System.Drawing.Point(376, 574)
        Me.txtKias8.Font = New System.Drawing.Font(txtKias8.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtKias8.Width = 59

        'SectionE - Flight Stages - Initialize the control
        Me.lblAlt8.Location = New System.Drawing.Point(438, 574)
        Me.lblAlt8.Font = New System.Drawing.Font(lblAlt8.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblAlt8.Width = 59
        Me.lblAlt8.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.txtFuel8.Location = New System.Drawing.Point(500, 574)
        Me.txtFuel8.Font = New System.Drawing.Font(txtFuel8.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtFuel8.Width = 59

        'SectionE - Flight Stages - Initialize the control
        Me.txtFormation8.Location = New System.Drawing.Point(562, 574)
        Me.txtFormation8.Font = New System.Drawing.Font(txtFormation8.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtFormation8.Width = 61

        'SectionE - Flight Stages - Initialize the control
        Me.lblAction9.Location = New System.Drawing.Point(61, 597)
        ' Row 9 is 23 below row 8 (574 to 597). From here the step returns to mostly 22.
        Me.lblAction9.Font = New System.Drawing.Font(lblAction9.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblAction9.Width = 80
        Me.lblAction9.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblTOS9.Location = New System.Drawing.Point(144, 597)
        Me.lblTOS9.Font = New System.Drawing.Font(lblTOS9.Font.FontFamily, 11, System.Drawing.FontStyle.Regular)
        Me.lblTOS9.Width = 106
        Me.lblTOS9.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblHdg9.Location = New System.Drawing.Point(251, 597)
        Me.lblHdg9.Font = New System.Drawing.Font(lblHdg9.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblHdg9.Width = 59
        Me.lblHdg9.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblDist9.Location = New System.Drawing.Point(313, 597)
        Me.lblDist9.Font = New System.Drawing.Font(lblDist9.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblDist9.Width = 59
        Me.lblDist9.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.txtKias9.Location = New System.Drawing.Point(376, 597)
        Me.txtKias9.Font = New System.Drawing.Font(txtKias9.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtKias9.Width = 59

        'SectionE - Flight Stages - Initialize the control
        Me.lblAlt9.Location = New System.Drawing.Point(438, 597)
        Me.lblAlt9.Font = New System.Drawing.Font(lblAlt9.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblAlt9.Width = 59
        Me.lblAlt9.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.txtFuel9.Location = New System.Drawing.Point(500, 597)
        Me.txtFuel9.Font = New System.Drawing.Font(txtFuel9.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtFuel9.Width = 59

        'SectionE - Flight Stages - Initialize the control
        Me.txtFormation9.Location = New System.Drawing.Point(562, 597)
        Me.txtFormation9.Font = New System.Drawing.Font(txtFormation9.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtFormation9.Width = 61

        'SectionE - Flight Stages - Initialize the control
        Me.lblAction10.Location = New System.Drawing.Point(61, 619)
        Me.lblAction10.Font = New System.Drawing.Font(lblAction10.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblAction10.Width = 80
        Me.lblAction10.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblTOS10.Location = New System.Drawing.Point(144, 619)
        Me.lblTOS10.Font = New System.Drawing.Font(lblTOS10.Font.FontFamily, 11, System.Drawing.FontStyle.Regular)
        Me.lblTOS10.Width = 106
        Me.lblTOS10.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblHdg10.Location = New System.Drawing.Point(251, 619)
        Me.lblHdg10.Font = New System.Drawing.Font(lblHdg10.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblHdg10.Width = 59
        Me.lblHdg10.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblDist10.Location = New System.Drawing.Point(313, 619)
        Me.lblDist10.Font = New System.Drawing.Font(lblDist10.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblDist10.Width = 59
        Me.lblDist10.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.txtKias10.Location = New System.Drawing.Point(376, 619)
        Me.txtKias10.Font = New System.Drawing.Font(txtKias10.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtKias10.Width = 59

        'SectionE - Flight Stages - Initialize the control
        Me.lblAlt10.Location = New System.Drawing.Point(438, 619)
        Me.lblAlt10.Font = New System.Drawing.Font(lblAlt10.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblAlt10.Width = 59
        Me.lblAlt10.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.txtFuel10.Location = New System.Drawing.Point(500, 619)
        Me.txtFuel10.Font = New System.Drawing.Font(txtFuel10.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtFuel10.Width = 59

        'SectionE - Flight Stages - Initialize the control
        Me.txtFormation10.Location = New System.Drawing.Point(562, 619)
        Me.txtFormation10.Font = New System.Drawing.Font(txtFormation10.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtFormation10.Width = 61

        'SectionE - Flight Stages - Initialize the control
        Me.lblAction11.Location = New System.Drawing.Point(61, 641)
        Me.lblAction11.Font = New System.Drawing.Font(lblAction11.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblAction11.Width = 80
        Me.lblAction11.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblTOS11.Location = New System.Drawing.Point(144, 641)
        Me.lblTOS11.Font = New System.Drawing.Font(lblTOS11.Font.FontFamily, 11, System.Drawing.FontStyle.Regular)
        Me.lblTOS11.Width = 106
        Me.lblTOS11.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblHdg11.Location = New System.Drawing.Point(251, 641)
        Me.lblHdg11.Font = New System.Drawing.Font(lblHdg11.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblHdg11.Width = 59
        Me.lblHdg11.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblDist11.Location = New System.Drawing.Point(313, 641)
        Me.lblDist11.Font = New System.Drawing.Font(lblDist11.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblDist11.Width = 59
        Me.lblDist11.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.txtKias11.Location = New System.Drawing.Point(376, 641)
        Me.txtKias11.Font = New System.Drawing.Font(txtKias11.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtKias11.Width = 59

        'SectionE - Flight Stages - Initialize the control
        Me.lblAlt11.Location = New System.Drawing.Point(438, 641)
        Me.lblAlt11.Font = New System.Drawing.Font(lblAlt11.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblAlt11.Width = 59
        Me.lblAlt11.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.txtFuel11.Location = New System.Drawing.Point(500, 641)
        Me.txtFuel11.Font = New System.Drawing.Font(txtFuel11.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtFuel11.Width = 59

        'SectionE - Flight Stages - Initialize the control
        Me.txtFormation11.Location = New System.Drawing.Point(562, 641)
        Me.txtFormation11.Font = New System.Drawing.Font(txtFormation11.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtFormation11.Width = 61

        'SectionE - Flight Stages - Initialize the control
        Me.lblAction12.Location = New System.Drawing.Point(61, 663)
        Me.lblAction12.Font = New System.Drawing.Font(lblAction12.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblAction12.Width = 80
        Me.lblAction12.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblTOS12.Location = New System.Drawing.Point(144, 663)
        Me.lblTOS12.Font = New System.Drawing.Font(lblTOS12.Font.FontFamily, 11, System.Drawing.FontStyle.Regular)
        Me.lblTOS12.Width = 106
        Me.lblTOS12.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblHdg12.Location = New System.Drawing.Point(251, 663)
        Me.lblHdg12.Font = New System.Drawing.Font(lblHdg12.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblHdg12.Width = 59
        Me.lblHdg12.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblDist12.Location = New System.Drawing.Point(313, 663)
        Me.lblDist12.Font = New System.Drawing.Font(lblDist12.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblDist12.Width = 59
        Me.lblDist12.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.txtKias12.Location = New System.Drawing.Point(376, 663)
        Me.txtKias12.Font = New System.Drawing.Font(txtKias12.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtKias12.Width = 59

        'SectionE - Flight Stages - Initialize the control
        Me.lblAlt12.Location = New System.Drawing.Point(438, 663)
        Me.lblAlt12.Font = New System.Drawing.Font(lblAlt12.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblAlt12.Width = 59
        Me.lblAlt12.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.txtFuel12.Location = New System.Drawing.Point(500, 663)
        Me.txtFuel12.Font = New System.Drawing.Font(txtFuel12.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtFuel12.Width = 59

        'SectionE - Flight Stages - Initialize the control
        Me.txtFormation12.Location = New System.Drawing.Point(562, 663)
        Me.txtFormation12.Font = New System.Drawing.Font(txtFormation12.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtFormation12.Width = 61

        'SectionE - Flight Stages - Initialize the control
        Me.lblAction13.Location = New System.Drawing.Point(61, 686)
        ' Row 13 is 23 below row 12 (663 to 686).
        Me.lblAction13.Font = New System.Drawing.Font(lblAction13.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblAction13.Width = 80
        Me.lblAction13.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblTOS13.Location = New System.Drawing.Point(144, 686)
        Me.lblTOS13.Font = New System.Drawing.Font(lblTOS13.Font.FontFamily, 11, System.Drawing.FontStyle.Regular)
        Me.lblTOS13.Width = 106
        Me.lblTOS13.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblHdg13.Location = New System.Drawing.Point(251, 686)
        Me.lblHdg13.Font = New System.Drawing.Font(lblHdg13.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblHdg13.Width = 59
        Me.lblHdg13.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblDist13.Location = New System.Drawing.Point(313, 686)
        Me.lblDist13.Font = New System.Drawing.Font(lblDist13.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblDist13.Width = 59
        Me.lblDist13.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.txtKias13.Location = New System.Drawing.Point(376, 686)
        Me.txtKias13.Font = New System.Drawing.Font(txtKias13.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtKias13.Width = 59

        'SectionE - Flight Stages - Initialize the control
        Me.lblAlt13.Location = New System.Drawing.Point(438, 686)
        Me.lblAlt13.Font = New System.Drawing.Font(lblAlt13.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblAlt13.Width = 59
        Me.lblAlt13.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.txtFuel13.Location = New System.Drawing.Point(500, 686)
        Me.txtFuel13.Font = New System.Drawing.Font(txtFuel13.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtFuel13.Width = 59

        'SectionE - Flight Stages - Initialize the control
        Me.txtFormation13.Location = New System.Drawing.Point(562, 686)
        Me.txtFormation13.Font = New System.Drawing.Font(txtFormation13.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtFormation13.Width = 61

        'SectionE - Flight Stages - Initialize the control
        Me.lblAction14.Location = New System.Drawing.Point(61, 708)
        Me.lblAction14.Font = New System.Drawing.Font(lblAction14.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblAction14.Width = 80
        Me.lblAction14.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblTOS14.Location = New System.Drawing.Point(144, 708)
        Me.lblTOS14.Font = New System.Drawing.Font(lblTOS14.Font.FontFamily, 11, System.Drawing.FontStyle.Regular)
        Me.lblTOS14.Width = 106
        Me.lblTOS14.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblHdg14.Location = New System.Drawing.Point(251, 708)
        Me.lblHdg14.Font = New System.Drawing.Font(lblHdg14.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblHdg14.Width = 59
        Me.lblHdg14.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblDist14.Location = New System.Drawing.Point(313, 708)
        Me.lblDist14.Font = New System.Drawing.Font(lblDist14.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblDist14.Width = 59
        Me.lblDist14.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.txtKias14.Location = New System.Drawing.Point(376, 708)
        Me.txtKias14.Font = New System.Drawing.Font(txtKias14.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtKias14.Width = 59

        'SectionE - Flight Stages - Initialize the control
        Me.lblAlt14.Location = New System.Drawing.Point(438, 708)
        Me.lblAlt14.Font = New System.Drawing.Font(lblAlt14.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblAlt14.Width = 59
        Me.lblAlt14.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.txtFuel14.Location = New System.Drawing.Point(500, 708)
        Me.txtFuel14.Font = New System.Drawing.Font(txtFuel14.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtFuel14.Width = 59

        'SectionE - Flight Stages - Initialize the control
        Me.txtFormation14.Location = New System.Drawing.Point(562, 708)
        Me.txtFormation14.Font = New System.Drawing.Font(txtFormation14.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtFormation14.Width = 61

        'SectionE - Flight Stages - Initialize the control
        Me.lblAction15.Location = New System.Drawing.Point(61, 730)
        Me.lblAction15.Font = New System.Drawing.Font(lblAction15.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblAction15.Width = 80
        Me.lblAction15.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblTOS15.Location = New System.Drawing.Point(144, 730)
        Me.lblTOS15.Font = New System.Drawing.Font(lblTOS15.Font.FontFamily, 11, System.Drawing.FontStyle.Regular)
        Me.lblTOS15.Width = 106
        Me.lblTOS15.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblHdg15.Location = New System.Drawing.Point(251, 730)
        Me.lblHdg15.Font = New System.Drawing.Font(lblHdg15.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblHdg15.Width = 59
        Me.lblHdg15.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblDist15.Location = New System.Drawing.Point(313, 730)
        Me.lblDist15.Font = New System.Drawing.Font(lblDist15.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblDist15.Width = 59
        Me.lblDist15.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.txtKias15.Location = New System.Drawing.Point(376, 730)
        Me.txtKias15.Font = New System.Drawing.Font(txtKias15.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtKias15.Width = 59

        'SectionE - Flight Stages - Initialize the control
        Me.lblAlt15.Location = New System.Drawing.Point(438, 730)
        Me.lblAlt15.Font = New System.Drawing.Font(lblAlt15.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblAlt15.Width = 59
        Me.lblAlt15.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.txtFuel15.Location = New System.Drawing.Point(500, 730)
        Me.txtFuel15.Font = New System.Drawing.Font(txtFuel15.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtFuel15.Width = 59

        'SectionE - Flight Stages - Initialize the control
        Me.txtFormation15.Location = New System.Drawing.Point(562, 730)
        Me.txtFormation15.Font = New System.Drawing.Font(txtFormation15.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtFormation15.Width = 61

        'SectionE - Flight Stages - Initialize the control
        Me.lblAction16.Location = New System.Drawing.Point(61, 752)
        Me.lblAction16.Font = New System.Drawing.Font(lblAction16.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblAction16.Width = 80
        Me.lblAction16.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblTOS16.Location = New System.Drawing.Point(144, 752)
        Me.lblTOS16.Font = New System.Drawing.Font(lblTOS16.Font.FontFamily, 11, System.Drawing.FontStyle.Regular)
        Me.lblTOS16.Width = 106
        Me.lblTOS16.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblHdg16.Location = New System.Drawing.Point(251, 752)
        Me.lblHdg16.Font = New System.Drawing.Font(lblHdg16.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblHdg16.Width = 59
        Me.lblHdg16.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblDist16.Location = New System.Drawing.Point(313, 752)
        Me.lblDist16.Font = New System.Drawing.Font(lblDist16.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblDist16.Width = 59
        Me.lblDist16.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.txtKias16.Location = New System.Drawing.Point(376, 752)
        Me.txtKias16.Font = New System.Drawing.Font(txtKias16.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtKias16.Width = 59

        'SectionE - Flight Stages - Initialize the control
        Me.lblAlt16.Location = New System.Drawing.Point(438, 752)
        Me.lblAlt16.Font = New System.Drawing.Font(lblAlt16.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblAlt16.Width = 59
        Me.lblAlt16.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.txtFuel16.Location = New System.Drawing.Point(500, 752)
        Me.txtFuel16.Font = New System.Drawing.Font(txtFuel16.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtFuel16.Width = 59

        'SectionE - Flight Stages - Initialize the control
        Me.txtFormation16.Location = New System.Drawing.Point(562, 752)
        Me.txtFormation16.Font = New System.Drawing.Font(txtFormation16.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtFormation16.Width = 61

        'SectionE - Flight Stages - Initialize the control
        Me.lblAction17.Location = New System.Drawing.Point(61, 774)
        Me.lblAction17.Font = New System.Drawing.Font(lblAction17.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblAction17.Width = 80
        Me.lblAction17.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblTOS17.Location = New System.Drawing.Point(144, 774)
        Me.lblTOS17.Font = New System.Drawing.Font(lblTOS17.Font.FontFamily, 11, System.Drawing.FontStyle.Regular)
        Me.lblTOS17.Width = 106
        Me.lblTOS17.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblHdg17.Location = New System.Drawing.Point(251, 774)
        Me.lblHdg17.Font = New System.Drawing.Font(lblHdg17.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblHdg17.Width = 59
        Me.lblHdg17.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblDist17.Location = New System.Drawing.Point(313, 774)
        Me.lblDist17.Font = New System.Drawing.Font(lblDist17.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblDist17.Width = 59
        Me.lblDist17.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.txtKias17.Location = New System.Drawing.Point(376, 774)
        Me.txtKias17.Font = New System.Drawing.Font(txtKias17.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtKias17.Width = 59

        'SectionE - Flight Stages - Initialize the control
        Me.lblAlt17.Location = New System.Drawing.Point(438, 774)
        Me.lblAlt17.Font = New System.Drawing.Font(lblAlt17.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblAlt17.Width = 59
        Me.lblAlt17.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.txtFuel17.Location = New System.Drawing.Point(500, 774)
        Me.txtFuel17.Font = New System.Drawing.Font(txtFuel17.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtFuel17.Width = 59

        'SectionE - Flight Stages - Initialize the control
        Me.txtFormation17.Location = New System.Drawing.Point(562, 774)
        Me.txtFormation17.Font = New System.Drawing.Font(txtFormation17.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtFormation17.Width = 61

        'SectionE - Flight Stages - Initialize the control
        Me.lblAction18.Location = New System.Drawing.Point(61, 796)
        Me.lblAction18.Font = New System.Drawing.Font(lblAction18.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblAction18.Width = 80
        Me.lblAction18.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblTOS18.Location = New System.Drawing.Point(144, 796)
        Me.lblTOS18.Font = New System.Drawing.Font(lblTOS18.Font.FontFamily, 11, System.Drawing.FontStyle.Regular)
        Me.lblTOS18.Width = 106
        Me.lblTOS18.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblHdg18.Location = New System.Drawing.Point(251, 796)
        Me.lblHdg18.Font = New System.Drawing.Font(lblHdg18.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblHdg18.Width = 59
        Me.lblHdg18.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblDist18.Location = New System.Drawing.Point(313, 796)
        Me.lblDist18.Font = New System.Drawing.Font(lblDist18.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblDist18.Width = 59
        Me.lblDist18.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.txtKias18.Location = New System.Drawing.Point(376, 796)
        Me.txtKias18.Font = New System.Drawing.Font(txtKias18.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtKias18.Width = 59

        'SectionE - Flight Stages - Initialize the control
        Me.lblAlt18.Location = New System.Drawing.Point(438, 796)
        Me.lblAlt18.Font = New System.Drawing.Font(lblAlt18.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblAlt18.Width = 59
        Me.lblAlt18.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.txtFuel18.Location = New System.Drawing.Point(500, 796)
        Me.txtFuel18.Font = New System.Drawing.Font(txtFuel18.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtFuel18.Width = 59

        'SectionE - Flight Stages - Initialize the control
        Me.txtFormation18.Location = New System.Drawing.Point(562, 796)
        Me.txtFormation18.Font = New System.Drawing.Font(txtFormation18.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtFormation18.Width = 61

        'SectionE - Flight Stages - Initialize the control
        Me.lblAction19.Location = New System.Drawing.Point(61, 819)
        ' Row 19 is 23 below row 18 (796 to 819). After this row every step is 22 up to the last
        ' row.
        Me.lblAction19.Font = New System.Drawing.Font(lblAction19.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblAction19.Width = 80
        Me.lblAction19.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblTOS19.Location = New System.Drawing.Point(144, 819)
        Me.lblTOS19.Font = New System.Drawing.Font(lblTOS19.Font.FontFamily, 11, System.Drawing.FontStyle.Regular)
        Me.lblTOS19.Width = 106
        Me.lblTOS19.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblHdg19.Location = New System.Drawing.Point(251, 819)
        Me.lblHdg19.Font = New System.Drawing.Font(lblHdg19.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblHdg19.Width = 59
        Me.lblHdg19.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblDist19.Location = New System.Drawing.Point(313, 819)
        Me.lblDist19.Font = New System.Drawing.Font(lblDist19.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblDist19.Width = 59
        Me.lblDist19.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.txtKias19.Location = New System.Drawing.Point(376, 819)
        Me.txtKias19.Font = New System.Drawing.Font(txtKias19.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtKias19.Width = 59

        'SectionE - Flight Stages - Initialize the control
        Me.lblAlt19.Location = New System.Drawing.Point(438, 819)
        Me.lblAlt19.Font = New System.Drawing.Font(lblAlt19.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblAlt19.Width = 59
        Me.lblAlt19.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.txtFuel19.Location = New System.Drawing.Point(500, 819)
        Me.txtFuel19.Font = New System.Drawing.Font(txtFuel19.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtFuel19.Width = 59

        'SectionE - Flight Stages - Initialize the control
        Me.txtFormation19.Location = New System.Drawing.Point(562, 819)
        Me.txtFormation19.Font = New System.Drawing.Font(txtFormation19.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtFormation19.Width = 61

        'SectionE - Flight Stages - Initialize the control
        Me.lblAction20.Location = New System.Drawing.Point(61, 841)
        Me.lblAction20.Font = New System.Drawing.Font(lblAction20.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblAction20.Width = 80
        Me.lblAction20.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblTOS20.Location = New System.Drawing.Point(144, 841)
        Me.lblTOS20.Font = New System.Drawing.Font(lblTOS20.Font.FontFamily, 11, System.Drawing.FontStyle.Regular)
        Me.lblTOS20.Width = 106
        Me.lblTOS20.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblHdg20.Location = New System.Drawing.Point(251, 841)
        Me.lblHdg20.Font = New System.Drawing.Font(lblHdg20.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblHdg20.Width = 59
        Me.lblHdg20.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblDist20.Location = New System.Drawing.Point(313, 841)
        Me.lblDist20.Font = New System.Drawing.Font(lblDist20.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblDist20.Width = 59
        Me.lblDist20.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.txtKias20.Location = New System.Drawing.Point(376, 841)
        Me.txtKias20.Font = New System.Drawing.Font(txtKias20.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtKias20.Width = 59

        'SectionE - Flight Stages - Initialize the control
        Me.lblAlt20.Location = New System.Drawing.Point(438, 841)
        Me.lblAlt20.Font = New System.Drawing.Font(lblAlt20.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblAlt20.Width = 59
        Me.lblAlt20.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.txtFuel20.Location = New System.Drawing.Point(500, 841)
        Me.txtFuel20.Font = New System.Drawing.Font(txtFuel20.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtFuel20.Width = 59

        'SectionE - Flight Stages - Initialize the control
        Me.txtFormation20.Location = New System.Drawing.Point(562, 841)
        Me.txtFormation20.Font = New System.Drawing.Font(txtFormation20.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtFormation20.Width = 61

        'SectionE - Flight Stages - Initialize the control
        Me.lblAction21.Location = New System.Drawing.Point(61, 863)
        Me.lblAction21.Font = New System.Drawing.Font(lblAction21.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblAction21.Width = 80
        Me.lblAction21.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblTOS21.Location = New System.Drawing.Point(144, 863)
        Me.lblTOS21.Font = New System.Drawing.Font(lblTOS21.Font.FontFamily, 11, System.Drawing.FontStyle.Regular)
        Me.lblTOS21.Width = 106
        Me.lblTOS21.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblHdg21.Location = New System.Drawing.Point(251, 863)
        Me.lblHdg21.Font = New System.Drawing.Font(lblHdg21.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblHdg21.Width = 59
        Me.lblHdg21.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblDist21.Location = New System.Drawing.Point(313, 863)
        Me.lblDist21.Font = New System.Drawing.Font(lblDist21.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblDist21.Width = 59
        Me.lblDist21.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.txtKias21.Location = New System.Drawing.Point(376, 863)
        Me.txtKias21.Font = New System.Drawing.Font(txtKias21.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtKias21.Width = 59

        'SectionE - Flight Stages - Initialize the control
        Me.lblAlt21.Location = New System.Drawing.Point(438, 863)
        Me.lblAlt21.Font = New System.Drawing.Font(lblAlt21.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblAlt21.Width = 59
        Me.lblAlt21.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.txtFuel21.Location = New System.Drawing.Point(500, 863)
        Me.txtFuel21.Font = New System.Drawing.Font(txtFuel21.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtFuel21.Width = 59

        'SectionE - Flight Stages - Initialize the control
        Me.txtFormation21.Location = New System.Drawing.Point(562, 863)
        Me.txtFormation21.Font = New System.Drawing.Font(txtFormation21.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtFormation21.Width = 61

        'SectionE - Flight Stages - Initialize the control
        Me.lblAction22.Location = New System.Drawing.Point(61, 885)
        Me.lblAction22.Font = New System.Drawing.Font(lblAction22.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblAction22.Width = 80
        Me.lblAction22.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblTOS22.Location = New System.Drawing.Point(144, 885)
        Me.lblTOS22.Font = New System.Drawing.Font(lblTOS22.Font.FontFamily, 11, System.Drawing.FontStyle.Regular)
        Me.lblTOS22.Width = 106
        Me.lblTOS22.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblHdg22.Location = New System.Drawing.Point(251, 885)
        Me.lblHdg22.Font = New System.Drawing.Font(lblHdg22.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblHdg22.Width = 59
        Me.lblHdg22.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblDist22.Location = New System.Drawing.Point(313, 885)
        Me.lblDist22.Font = New System.Drawing.Font(lblDist22.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblDist22.Width = 59
        Me.lblDist22.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.txtKias22.Location = New System.Drawing.Point(376, 885)
        Me.txtKias22.Font = New System.Drawing.Font(txtKias22.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtKias22.Width = 59

        'SectionE - Flight Stages - Initialize the control
        Me.lblAlt22.Location = New System.Drawing.Point(438, 885)
        Me.lblAlt22.Font = New System.Drawing.Font(lblAlt22.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblAlt22.Width = 59
        Me.lblAlt22.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.txtFuel22.Location = New System.Drawing.Point(500, 885)
        Me.txtFuel22.Font = New System.Drawing.Font(txtFuel22.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtFuel22.Width = 59

        'SectionE - Flight Stages - Initialize the control
        Me.txtFormation22.Location = New System.Drawing.Point(562, 885)
        Me.txtFormation22.Font = New System.Drawing.Font(txtFormation22.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtFormation22.Width = 61

        'SectionE - Flight Stages - Initialize the control
        Me.lblAction23.Location = New System.Drawing.Point(61, 907)
        Me.lblAction23.Font = New System.Drawing.Font(lblAction23.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblAction23.Width = 80
        Me.lblAction23.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblTOS23.Location = New System.Drawing.Point(144, 907)
        Me.lblTOS23.Font = New System.Drawing.Font(lblTOS23.Font.FontFamily, 11, System.Drawing.FontStyle.Regular)
        Me.lblTOS23.Width = 106
        Me.lblTOS23.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblHdg23.Location = New System.Drawing.Point(251, 907)
        Me.lblHdg23.Font = New System.Drawing.Font(lblHdg23.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblHdg23.Width = 59
        Me.lblHdg23.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblDist23.Location = New System.Drawing.Point(313, 907)
        Me.lblDist23.Font = New System.Drawing.Font(lblDist23.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblDist23.Width = 59
        Me.lblDist23.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.txtKias23.Location = New System.Drawing.Point(376, 907)
        Me.txtKias23.Font = New System.Drawing.Font(txtKias23.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtKias23.Width = 59

        'SectionE - Flight Stages - Initialize the control
        Me.lblAlt23.Location = New System.Drawing.Point(438, 907)
        Me.lblAlt23.Font = New System.Drawing.Font(lblAlt23.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblAlt23.Width = 59
        Me.lblAlt23.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.txtFuel23.Location = New System.Drawing.Point(500, 907)
        Me.txtFuel23.Font = New System.Drawing.Font(txtFuel23.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtFuel23.Width = 59

        'SectionE - Flight Stages - Initialize the control
        Me.txtFormation23.Location = New System.Drawing.Point(562, 907)
        Me.txtFormation23.Font = New System.Drawing.Font(txtFormation23.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtFormation23.Width = 61

        'SectionE - Flight Stages - Initialize the control
        Me.lblAction24.Location = New System.Drawing.Point(61, 929)
        ' This is the last stage row at 929. Anything placed below the stage section must start
        ' after its bottom at 947.
        Me.lblAction24.Font = New System.Drawing.Font(lblAction24.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblAction24.Width = 80
        Me.lblAction24.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblTOS24.Location = New System.Drawing.Point(144, 929)
        Me.lblTOS24.Font = New System.Drawing.Font(lblTOS24.Font.FontFamily, 11, System.Drawing.FontStyle.Regular)
        Me.lblTOS24.Width = 106
        Me.lblTOS24.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblHdg24.Location = New System.Drawing.Point(251, 929)
        Me.lblHdg24.Font = New System.Drawing.Font(lblHdg24.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblHdg24.Width = 59
        Me.lblHdg24.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.lblDist24.Location = New System.Drawing.Point(313, 929)
        Me.lblDist24.Font = New System.Drawing.Font(lblDist24.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblDist24.Width = 59
        Me.lblDist24.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.txtKias24.Location = New System.Drawing.Point(376, 929)
        Me.txtKias24.Font = New System.Drawing.Font(txtKias24.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtKias24.Width = 59

        'SectionE - Flight Stages - Initialize the control
        Me.lblAlt24.Location = New System.Drawing.Point(438, 929)
        Me.lblAlt24.Font = New System.Drawing.Font(lblAlt24.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.lblAlt24.Width = 59
        Me.lblAlt24.Height = 18

        'SectionE - Flight Stages - Initialize the control
        Me.txtFuel24.Location = New System.Drawing.Point(500, 929)
        Me.txtFuel24.Font = New System.Drawing.Font(txtFuel24.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtFuel24.Width = 59

        'SectionE - Flight Stages - Initialize the control
        Me.txtFormation24.Location = New System.Drawing.Point(562, 929)
        Me.txtFormation24.Font = New System.Drawing.Font(txtFormation24.Font.FontFamily, 12, System.Drawing.FontStyle.Regular)
        Me.txtFormation24.Width = 61

    End Sub

#End Region

End Class
