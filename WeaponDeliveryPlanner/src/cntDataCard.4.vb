Partial Public Class cntDataCard
    Inherits System.Windows.Forms.UserControl

#Region " Screen 1280 and larger Layout "

    ''' <summary>
    ''' Sets the position, size and font of every data card field for the 1280-and-larger layout.
    ''' All coordinates are absolute pixels within the card and nothing is computed from anything
    ''' else. Each field has to be moved on its own, and its neighbours in the same column or row
    ''' checked by hand. Running it again gives the same layout, because every value is a literal.
    ''' </summary>
    Private Sub SetScreen1280Left()
        ' lblAtis1 spans y 16 to 28 (16 + 12), and lblAtis2 starts at 31, so three pixels separate
        ' the two ATIS lines. Raising lblAtis1's height beyond 15 would make the two labels
        ' overlap.
        lblAtis1.Location = New System.Drawing.Point(59, 16)
        ' The new Font keeps the control's current font family and forces only the size, 8 points,
        ' and the Regular style. Any bold or italic set elsewhere is therefore cleared every time
        ' this runs. The same pattern repeats for almost every field below.
        lblAtis1.Font = New Font(lblAtis1.Font.FontFamily, 8, FontStyle.Regular)
        ' Font is assigned before Width and Height. A font change can make an auto-sizing control
        ' recompute its size, so the explicit sizes go last. Worked: 59 + 382 = 441, the same
        ' right edge as the ILS column (400 + 41), so the ATIS text spans the full width of the
        ' airfield table.
        lblAtis1.Width = 382
        lblAtis1.Height = 12

        ' lblAtis2 copies lblAtis1's x, width and height exactly and differs only in y (31 against
        ' 16). The two lines therefore share their left and right edges at 59 and 441, and keeping
        ' them aligned means changing both blocks together.
        lblAtis2.Location = New System.Drawing.Point(59, 31)
        ' lblAtis2 rebuilds its font from its own family, not from lblAtis1's. If the two labels
        ' hold different families, each keeps its own, and only the size and style become the
        ' same.
        lblAtis2.Font = New Font(lblAtis2.Font.FontFamily, 8, FontStyle.Regular)
        lblAtis2.Width = 382
        ' Below lblAtis2's lower edge at 43, the next field this method places is btnDepChart at y
        ' 54. That leaves an 11-pixel band in which nothing is positioned.
        lblAtis2.Height = 12

        ' lblAtisType sits in the left margin at x 9. Its top at 30 is one pixel above lblAtis2 at
        ' 31. Its width of 40 ends at 49, leaving 10 pixels before the ATIS text begins at 59.
        lblAtisType.Location = New System.Drawing.Point(9, 30)
        lblAtisType.Font = New Font(lblAtisType.Font.FontFamily, 8, FontStyle.Regular)
        lblAtisType.Width = 40
        ' A height of 13, one more than the ATIS lines, gives lblAtisType a lower edge of 43 (30 +
        ' 13). That matches lblAtis2's lower edge (31 + 12), even though the type label starts one
        ' pixel higher.
        lblAtisType.Height = 13

        ' The three chart buttons step a fixed 20 pixels (54, 74, 94), while the airfield rows
        ' they sit beside are at 63, 79 and 94. Only the alternate button shares its row's top.
        btnDepChart.Location = New System.Drawing.Point(34, 54)
        ' Only Location is assigned to the three chart buttons. Their width, height and font stay
        ' as they already are, so a button more than 25 pixels wide would reach from x 34 past the
        ' airfield name column at 59.
        btnArrChart.Location = New System.Drawing.Point(34, 74)
        ' With the fixed 20-pixel step, btnDepChart sits 9 pixels above its row (54 against 63)
        ' and btnArrChart 5 above its row (74 against 79). The offset shrinks down the column
        ' until it reaches zero at the alternate row.
        btnAltnChart.Location = New System.Drawing.Point(34, 94)

        ' The name column is 117 wide, so it ends at 176 and leaves 4 pixels before the next
        ' column at 180. The following columns start at 180, 224, 268, 311, 356 and 400 and are 41
        ' wide. That leaves gaps of 2 to 4 pixels; widening one column means shifting every column
        ' to its right.
        lblDepName.Location = New System.Drawing.Point(59, 63)
        lblDepName.Font = New Font(lblDepName.Font.FontFamily, 8, FontStyle.Regular)
        lblDepName.Width = 117
        ' The departure name is 13 tall, so it ends at 76 and leaves three pixels before the
        ' arrival row at 79.
        lblDepName.Height = 13

        ' The 180 start of lblDepTCN is reused further down by txtLead_IDM, the package UHF boxes
        ' and the waypoint heading labels. Moving it alone breaks the vertical line that those
        ' columns form down the card.
        lblDepTCN.Location = New System.Drawing.Point(180, 63)
        lblDepTCN.Font = New Font(lblDepTCN.Font.FontFamily, 8, FontStyle.Regular)
        lblDepTCN.Width = 41
        ' Heights in the departure row are mixed. The TCN, UHF, VHF and ILS labels are 12 tall and
        ' end at 75, while the name, elevation and runway labels are 13 tall and end at 76.
        lblDepTCN.Height = 12

        ' At x 224 the flight rows put their TCN box and the package rows their VHF box. The same
        ' x therefore carries a different field in each section, and a change here has to be
        ' mirrored in both.
        lblDEP_UHF.Location = New System.Drawing.Point(224, 63)
        lblDEP_UHF.Font = New Font(lblDEP_UHF.Font.FontFamily, 8, FontStyle.Regular)
        lblDEP_UHF.Width = 41
        lblDEP_UHF.Height = 12

        ' lblDEP_VHF ends at 309 and lblDepElv begins at 311. This two-pixel gap is the tightest
        ' in the row, so the VHF label has the least room to grow.
        lblDEP_VHF.Location = New System.Drawing.Point(268, 63)
        lblDEP_VHF.Font = New Font(lblDEP_VHF.Font.FontFamily, 8, FontStyle.Regular)
        lblDEP_VHF.Width = 41
        lblDEP_VHF.Height = 12

        ' lblDepElv is placed and given its font here, and the next block reads its font family
        ' for lblDepRWY. Both labels therefore end up in the elevation label's family.
        lblDepElv.Location = New System.Drawing.Point(311, 63)
        lblDepElv.Font = New Font(lblDepElv.Font.FontFamily, 8, FontStyle.Regular)
        lblDepElv.Width = 41
        lblDepElv.Height = 13

        lblDepRWY.Location = New System.Drawing.Point(356, 63)
        ' lblDepRWY builds its font from lblDepElv's family rather than its own. Because
        ' lblDepElv's font was just rebuilt from its own family, the runway label takes whatever
        ' family the elevation label had, and any other family on lblDepRWY is replaced.
        lblDepRWY.Font = New Font(lblDepElv.Font.FontFamily, 8, FontStyle.Regular)
        lblDepRWY.Width = 41
        ' Both lblDepRWY and cboDepRWY are placed in the same cell, and this method never touches
        ' Visible. Which of the two is seen is therefore decided outside this layout code.
        lblDepRWY.Height = 13
        ' The runway combo box takes the same cell as lblDepRWY, one pixel further left and five
        ' pixels higher (58 against the row's 63). Its width of 44 runs from 355 to 399, ending
        ' one pixel before the ILS column at 400.
        cboDepRWY.Location = New System.Drawing.Point(355, 58)
        cboDepRWY.Font = New Font(cboDepRWY.Font.FontFamily, 8, FontStyle.Regular)
        cboDepRWY.Width = 44
        ' A height of 42 from a top of 58 would reach y 100, past the arrival row at 79 and the
        ' alternate row at 94. How much of that height a ComboBox actually takes depends on its
        ' drop-down style, which this method does not set.
        cboDepRWY.Height = 42

        ' lblDepILS closes the airfield table at 441, where the ATIS lines also end. Further down,
        ' the package task labels stop at 440 and the Mode23 and formation boxes at 443.
        lblDepILS.Location = New System.Drawing.Point(400, 63)
        lblDepILS.Font = New Font(lblDepILS.Font.FontFamily, 8, FontStyle.Regular)
        lblDepILS.Width = 41
        lblDepILS.Height = 12

        ' The arrival row is 16 pixels below departure (79 against 63), and the alternate row is
        ' 15 below arrival. All three rows share one column grid, so a column change has to be
        ' made on all three.
        lblArrName.Location = New System.Drawing.Point(59, 79)
        ' The arrival name repeats the departure name's x, width and height; only y changes, to
        ' 79.
        lblArrName.Font = New Font(lblArrName.Font.FontFamily, 8, FontStyle.Regular)
        lblArrName.Width = 117
        ' Ending at 92 (79 + 13), the arrival name leaves two pixels before the alternate row at
        ' 94. That is one less than the three pixels between the departure and arrival rows.
        lblArrName.Height = 13

        ' The arrival TCN, UHF and VHF labels repeat the departure row's columns and sizes: 41
        ' wide and 12 tall at 180, 224 and 268.
        lblArrTCN.Location = New System.Drawing.Point(180, 79)
        lblArrTCN.Font = New Font(lblArrTCN.Font.FontFamily, 8, FontStyle.Regular)
        lblArrTCN.Width = 41
        lblArrTCN.Height = 12

        lblARR_UHF.Location = New System.Drawing.Point(224, 79)
        lblARR_UHF.Font = New Font(lblARR_UHF.Font.FontFamily, 8, FontStyle.Regular)
        lblARR_UHF.Width = 41
        lblARR_UHF.Height = 12

        lblARR_VHF.Location = New System.Drawing.Point(268, 79)
        lblARR_VHF.Font = New Font(lblARR_VHF.Font.FontFamily, 8, FontStyle.Regular)
        lblARR_VHF.Width = 41
        lblARR_VHF.Height = 12

        lblArrElv.Location = New System.Drawing.Point(311, 79)
        lblArrElv.Font = New Font(lblArrElv.Font.FontFamily, 8, FontStyle.Regular)
        lblArrElv.Width = 41
        ' lblArrElv is 12 tall, one less than lblDepElv in the departure row. Rebuilding one row
        ' by copying another's block would also carry over these per-field heights.
        lblArrElv.Height = 12

        lblArrRWY.Location = New System.Drawing.Point(356, 79)
        ' As in the departure row, the runway label takes its family from lblArrElv, whose font
        ' was rebuilt in the block just above.
        lblArrRWY.Font = New Font(lblArrElv.Font.FontFamily, 8, FontStyle.Regular)
        lblArrRWY.Width = 41
        lblArrRWY.Height = 13
        ' Same placement as the departure combo, offset from the arrival row: 74 against 79, x 355
        ' against 356.
        cboArrRWY.Location = New System.Drawing.Point(355, 74)
        cboArrRWY.Font = New Font(cboArrRWY.Font.FontFamily, 8, FontStyle.Regular)
        cboArrRWY.Width = 44
        ' With the same requested height of 42, the arrival combo's lower edge would be 116 (74 +
        ' 42). That is still above the flight selection panel, which starts at 121.
        cboArrRWY.Height = 42

        lblArrILS.Location = New System.Drawing.Point(400, 79)
        ' lblArrILS ends at 441 like lblDepILS. The ILS labels of all three airfield rows share
        ' that right edge.
        lblArrILS.Font = New Font(lblArrILS.Font.FontFamily, 8, FontStyle.Regular)
        lblArrILS.Width = 41
        lblArrILS.Height = 12

        ' The alternate name sits at 94, the same y as btnAltnChart to its left, so this row is
        ' the one where button and row tops coincide.
        lblAltnName.Location = New System.Drawing.Point(59, 94)
        lblAltnName.Font = New Font(lblAltnName.Font.FontFamily, 8, FontStyle.Regular)
        lblAltnName.Width = 117
        lblAltnName.Height = 13

        lblAltnTCN.Location = New System.Drawing.Point(180, 94)
        lblAltnTCN.Font = New Font(lblAltnTCN.Font.FontFamily, 8, FontStyle.Regular)
        lblAltnTCN.Width = 41
        lblAltnTCN.Height = 12

        lblALTN_UHF.Location = New System.Drawing.Point(224, 94)
        lblALTN_UHF.Font = New Font(lblALTN_UHF.Font.FontFamily, 8, FontStyle.Regular)
        lblALTN_UHF.Width = 41
        lblALTN_UHF.Height = 12

        lblALTN_VHF.Location = New System.Drawing.Point(268, 94)
        lblALTN_VHF.Font = New Font(lblALTN_VHF.Font.FontFamily, 8, FontStyle.Regular)
        lblALTN_VHF.Width = 41
        lblALTN_VHF.Height = 12

        lblAltnElv.Location = New System.Drawing.Point(311, 94)
        lblAltnElv.Font = New Font(lblAltnElv.Font.FontFamily, 8, FontStyle.Regular)
        lblAltnElv.Width = 41
        ' lblAltnElv is 12 tall like lblArrElv, so only the departure row has a 13-pixel elevation
        ' label.
        lblAltnElv.Height = 12

        lblAltnRWY.Location = New System.Drawing.Point(356, 94)
        ' The alternate runway label likewise takes its family from lblAltnElv, whose font is set
        ' on the lines just above.
        lblAltnRWY.Font = New Font(lblAltnElv.Font.FontFamily, 8, FontStyle.Regular)
        lblAltnRWY.Width = 41
        lblAltnRWY.Height = 13
        ' Same placement again for the alternate row: 89 against 94.
        cboAltnRWY.Location = New System.Drawing.Point(355, 89)
        cboAltnRWY.Font = New Font(cboAltnRWY.Font.FontFamily, 8, FontStyle.Regular)
        cboAltnRWY.Width = 44
        ' From a top of 89, the requested 42 pixels would end at 131, past the top of the flight
        ' panel at 121 and the lead row at 126. The height the combo actually uses again rests on
        ' its drop-down style.
        cboAltnRWY.Height = 42

        lblAltnILS.Location = New System.Drawing.Point(400, 94)
        lblAltnILS.Font = New Font(lblAltnILS.Font.FontFamily, 8, FontStyle.Regular)
        lblAltnILS.Width = 41
        ' lblAltnILS ends at 106 (94 + 12), and the flight selection panel begins at 121. This
        ' leaves 15 pixels between the airfield table and the flight section.
        lblAltnILS.Height = 12

        ' The panel is 17 wide and 66 tall and holds the four flight selection buttons. Its left
        ' edge at 41 puts the buttons at card x 44, the same x as the waypoint action column.
        pnlFlightSel.Location = New System.Drawing.Point(41, 121)
        ' At x 41 and 17 pixels wide, the panel covers x 41 to 57. It ends one pixel before the
        ' flight name column at 59.
        pnlFlightSel.Width = 17
        ' The panel is 66 tall and covers y 121 to 186. The package heading below begins at 189.
        pnlFlightSel.Height = 66
        ' Radio button coordinates are relative to pnlFlightSel, not to the card. The panel top is
        ' at 121, so rbnLead at local y 3 lands at card y 124, two pixels above the lead row at
        ' 126. Moving the panel moves all four buttons with it, so their local values stay as they
        ' are.
        rbnLead.Location = New System.Drawing.Point(3, 3)
        rbnLead.Font = New Font(rbnLead.Font.FontFamily, 8, FontStyle.Regular)
        ' rbnLead is 16 wide from local x 3, so it reaches local x 18, while the panel is only 17
        ' wide. A child control is clipped to its parent, so at most local x 3 to 16 of the
        ' button, 14 pixels, are drawn.
        rbnLead.Width = 16
        ' Every flight selection button is set to the same 16 by 16 square, so the four stay the
        ' same size whatever sizes they had before.
        rbnLead.Height = 16

        ' The flight rows reuse the airfield column grid: name at 59 with width 117, then 41-wide
        ' fields from 180 to 356. The last column differs, at 399 with width 44, which ends at
        ' 443.
        lblLead.Location = New System.Drawing.Point(59, 126)
        ' lblLead starts the flight rows and reuses the airfield name column (x 59, 117 wide), so
        ' the flight names line up under the airfield names.
        lblLead.Font = New Font(lblLead.Font.FontFamily, 8, FontStyle.Regular)
        lblLead.Width = 117
        lblLead.Height = 13

        ' txtLead_IDM at 180 sits directly under the airfield TCN column.
        txtLead_IDM.Location = New System.Drawing.Point(180, 126)
        txtLead_IDM.Font = New Font(txtLead_IDM.Font.FontFamily, 8, FontStyle.Regular)
        txtLead_IDM.Width = 41
        ' The flight text boxes get an explicit height of 12, while the package and waypoint text
        ' boxes further down do not. For a single-line TextBox that auto-sizes, the font rather
        ' than this value decides the height.
        txtLead_IDM.Height = 12

        txtLead_TCN.Location = New System.Drawing.Point(224, 126)
        txtLead_TCN.Font = New Font(txtLead_TCN.Font.FontFamily, 8, FontStyle.Regular)
        txtLead_TCN.Width = 41
        txtLead_TCN.Height = 12

        ' txtLead_TO at 268 sits under the airfield VHF column, and txtLead_Lnd at 311 under the
        ' elevation column.
        txtLead_TO.Location = New System.Drawing.Point(268, 126)
        txtLead_TO.Font = New Font(txtLead_TO.Font.FontFamily, 8, FontStyle.Regular)
        txtLead_TO.Width = 41
        txtLead_TO.Height = 12

        txtLead_Lnd.Location = New System.Drawing.Point(311, 126)
        txtLead_Lnd.Font = New Font(txtLead_Lnd.Font.FontFamily, 8, FontStyle.Regular)
        txtLead_Lnd.Width = 41
        ' txtLead_Lnd's font family is also used for the Lsr and Mode23 boxes in this row. With
        ' every font here set to the same 8-point Regular, all three end up at one size.
        txtLead_Lnd.Height = 12

        ' txtLead_Lsr is 13 tall like txtLead_Mode23, while the four boxes to its left are 12
        ' tall. The lead row's right end is therefore one pixel taller than its middle.
        txtLead_Lsr.Location = New System.Drawing.Point(356, 126)
        txtLead_Lsr.Font = New Font(txtLead_Lnd.Font.FontFamily, 8, FontStyle.Regular)
        txtLead_Lsr.Width = 41
        txtLead_Lsr.Height = 13

        ' The Mode23 boxes are three pixels wider than the other flight fields and start one pixel
        ' left of the ILS column above. Their right edge is 443, against 441 for the airfield
        ' table.
        txtLead_Mode23.Location = New System.Drawing.Point(399, 126)
        txtLead_Mode23.Font = New Font(txtLead_Lnd.Font.FontFamily, 8, FontStyle.Regular)
        txtLead_Mode23.Width = 44
        txtLead_Mode23.Height = 13

        ' Local y 19 puts rbnWing at card y 140, one pixel above the first wingman row at 141. The
        ' four buttons step 16 pixels (3, 19, 35, 51), while the flight rows they pair with are at
        ' 126, 141, 157 and 172.
        rbnWing.Location = New System.Drawing.Point(3, 19)
        ' rbnWing is given the same 16 by 16 size and 8-point font as rbnLead. Only its local y
        ' differs.
        rbnWing.Font = New Font(rbnWing.Font.FontFamily, 8, FontStyle.Regular)
        rbnWing.Width = 16
        rbnWing.Height = 16

        ' lblWing1 at 141 is 15 below the lead row at 126. The lead name ends at 139 (126 + 13),
        ' which leaves two pixels between the rows.
        lblWing1.Location = New System.Drawing.Point(59, 141)
        lblWing1.Font = New Font(lblWing1.Font.FontFamily, 8, FontStyle.Regular)
        lblWing1.Width = 117
        lblWing1.Height = 13

        ' txtWing1_IDM and txtWing1_TCN follow the lead row's columns at 180 and 224, with the
        ' same 41 by 12 size.
        txtWing1_IDM.Location = New System.Drawing.Point(180, 141)
        txtWing1_IDM.Font = New Font(txtWing1_IDM.Font.FontFamily, 8, FontStyle.Regular)
        txtWing1_IDM.Width = 41
        txtWing1_IDM.Height = 12

        txtWing1_TCN.Location = New System.Drawing.Point(224, 141)
        txtWing1_TCN.Font = New Font(txtWing1_TCN.Font.FontFamily, 8, FontStyle.Regular)
        txtWing1_TCN.Width = 41
        txtWing1_TCN.Height = 12

        txtWing1_TO.Location = New System.Drawing.Point(268, 141)
        txtWing1_TO.Font = New Font(txtWing1_TO.Font.FontFamily, 8, FontStyle.Regular)
        txtWing1_TO.Width = 41
        txtWing1_TO.Height = 12

        txtWing1_Lnd.Location = New System.Drawing.Point(311, 141)
        ' txtWing1_Lnd rebuilds its font from its own family. It is then the family source for
        ' txtWing1_Lsr and txtWing1_Mode23 below, the same arrangement as in the lead row.
        txtWing1_Lnd.Font = New Font(txtWing1_Lnd.Font.FontFamily, 8, FontStyle.Regular)
        txtWing1_Lnd.Width = 41
        txtWing1_Lnd.Height = 12

        txtWing1_Lsr.Location = New System.Drawing.Point(356, 141)
        txtWing1_Lsr.Font = New Font(txtWing1_Lnd.Font.FontFamily, 8, FontStyle.Regular)
        txtWing1_Lsr.Width = 41
        txtWing1_Lsr.Height = 13

        txtWing1_Mode23.Location = New System.Drawing.Point(399, 141)
        txtWing1_Mode23.Font = New Font(txtWing1_Lnd.Font.FontFamily, 8, FontStyle.Regular)
        txtWing1_Mode23.Width = 44
        txtWing1_Mode23.Height = 13

        ' Local y 35 gives card y 156, one pixel above the element lead row at 157.
        rbnElmLead.Location = New System.Drawing.Point(3, 35)
        rbnElmLead.Font = New Font(rbnElmLead.Font.FontFamily, 8, FontStyle.Regular)
        rbnElmLead.Width = 16
        rbnElmLead.Height = 16

        ' lblElement at 157 is 16 below lblWing1, while the step before it was 15. From 126 to 172
        ' the flight rows step 15, 16, 15.
        lblElement.Location = New System.Drawing.Point(59, 157)
        lblElement.Font = New Font(lblElement.Font.FontFamily, 8, FontStyle.Regular)
        lblElement.Width = 117
        lblElement.Height = 13

        ' The element row's IDM, TCN, TO and Lnd boxes keep the 41 by 12 size used by the rows
        ' above.
        txtElement_IDM.Location = New System.Drawing.Point(180, 157)
        txtElement_IDM.Font = New Font(txtElement_IDM.Font.FontFamily, 8, FontStyle.Regular)
        txtElement_IDM.Width = 41
        txtElement_IDM.Height = 12

        txtElement_TCN.Location = New System.Drawing.Point(224, 157)
        txtElement_TCN.Font = New Font(txtElement_TCN.Font.FontFamily, 8, FontStyle.Regular)
        txtElement_TCN.Width = 41
        txtElement_TCN.Height = 12

        txtElement_TO.Location = New System.Drawing.Point(268, 157)
        txtElement_TO.Font = New Font(txtElement_TO.Font.FontFamily, 8, FontStyle.Regular)
        txtElement_TO.Width = 41
        txtElement_TO.Height = 12

        txtElement_Lnd.Location = New System.Drawing.Point(311, 157)
        txtElement_Lnd.Font = New Font(txtElement_Lnd.Font.FontFamily, 8, FontStyle.Regular)
        txtElement_Lnd.Width = 41
        txtElement_Lnd.Height = 12

        txtElement_lsr.Location = New System.Drawing.Point(356, 157)
        ' txtElement_lsr takes its family from txtElement_Lnd, as the Lsr and Mode23 boxes do in
        ' every flight row.
        txtElement_lsr.Font = New Font(txtElement_Lnd.Font.FontFamily, 8, FontStyle.Regular)
        txtElement_lsr.Width = 41
        txtElement_lsr.Height = 13

        txtElement_Mode23.Location = New System.Drawing.Point(399, 157)
        txtElement_Mode23.Font = New Font(txtElement_Lnd.Font.FontFamily, 8, FontStyle.Regular)
        txtElement_Mode23.Width = 44
        txtElement_Mode23.Height = 13

        ' Local y 51 gives card y 172, the same top as the last flight row.
        rbnElmWing.Location = New System.Drawing.Point(3, 51)
        rbnElmWing.Font = New Font(rbnElmWing.Font.FontFamily, 8, FontStyle.Regular)
        ' Local y 51 plus the 16-pixel height gives 67, one past the panel's 66-pixel height. The
        ' bottom row of pixels of rbnElmWing therefore lies outside the panel and is clipped.
        rbnElmWing.Width = 16
        rbnElmWing.Height = 16

        ' lblWing4 ends at 185 (172 + 13), within the panel's span down to 186. The package
        ' heading starts four pixels later, at 189.
        lblWing4.Location = New System.Drawing.Point(59, 172)
        lblWing4.Font = New Font(lblWing4.Font.FontFamily, 8, FontStyle.Regular)
        lblWing4.Width = 117
        lblWing4.Height = 13

        ' The last flight row repeats the lead row's sizes exactly: 41 by 12 from IDM to Lnd, 41
        ' by 13 for Lsr and 44 by 13 for Mode23.
        txtWing4_IDM.Location = New System.Drawing.Point(180, 172)
        txtWing4_IDM.Font = New Font(txtWing4_IDM.Font.FontFamily, 8, FontStyle.Regular)
        txtWing4_IDM.Width = 41
        txtWing4_IDM.Height = 12

        txtWing4_TCN.Location = New System.Drawing.Point(224, 172)
        txtWing4_TCN.Font = New Font(txtWing4_TCN.Font.FontFamily, 8, FontStyle.Regular)
        txtWing4_TCN.Width = 41
        txtWing4_TCN.Height = 12

        txtWing4_TO.Location = New System.Drawing.Point(268, 172)
        txtWing4_TO.Font = New Font(txtWing4_TO.Font.FontFamily, 8, FontStyle.Regular)
        txtWing4_TO.Width = 41
        txtWing4_TO.Height = 12

        txtWing4_Lnd.Location = New System.Drawing.Point(311, 172)
        txtWing4_Lnd.Font = New Font(txtWing4_Lnd.Font.FontFamily, 8, FontStyle.Regular)
        txtWing4_Lnd.Width = 41
        txtWing4_Lnd.Height = 12

        txtWing4_Lsr.Location = New System.Drawing.Point(356, 172)
        ' txtWing4_Lsr's family again comes from txtWing4_Lnd, set on the lines just above.
        txtWing4_Lsr.Font = New Font(txtWing4_Lnd.Font.FontFamily, 8, FontStyle.Regular)
        txtWing4_Lsr.Width = 41
        txtWing4_Lsr.Height = 13

        txtWing4_Mode23.Location = New System.Drawing.Point(399, 172)
        txtWing4_Mode23.Font = New Font(txtWing4_Lnd.Font.FontFamily, 8, FontStyle.Regular)
        txtWing4_Mode23.Width = 44
        ' txtWing4_Mode23 is the last flight field. The package section that follows reuses the
        ' 180, 224, 268 and 311 columns but changes the outer columns: 84-wide buttons on the left
        ' and 84-wide task labels on the right.
        txtWing4_Mode23.Height = 13

        ' The package heading starts at x 60, one pixel right of the name column used above. Its
        ' top at 189 is 17 pixels below the last flight row at 172.
        lblPackage2.Location = New System.Drawing.Point(60, 189)
        lblPackage2.Font = New Font(lblPackage2.Font.FontFamily, 8, FontStyle.Regular)
        ' At 40 wide from x 60, the heading ends at x 100, the same right edge as the callsign
        ' buttons in the rows below (16 + 84).
        lblPackage2.Width = 40
        lblPackage2.Height = 12

        ' Each package row starts with a radio button at x 16, 84 wide, so it ends at 100. The
        ' rows sit at 202, 218, 233, 249 and 265. The labels and boxes in a row are three pixels
        ' lower than its button, for example 205 against 202. The button is 18 tall against their
        ' 12, so moving a row means keeping that three-pixel offset on every field in it.
        rbnCallsign1.Location = New System.Drawing.Point(16, 202)
        ' Apart from lblAtisType at 9, no field in this method sits further left than the callsign
        ' buttons at x 16.
        rbnCallsign1.Font = New Font(rbnCallsign1.Font.FontFamily, 8, FontStyle.Regular)
        rbnCallsign1.Width = 84
        ' With a height of 18, each callsign button covers its row's top plus 17. rbnCallsign1
        ' covers 202 to 219 while rbnCallsign2 starts at 218, so neighbouring buttons overlap by
        ' two pixels, or by three where the row step is 15.
        rbnCallsign1.Height = 18

        lblAC1.Location = New System.Drawing.Point(103, 205)
        ' 6.75 points is the only font size in this method other than 8. The aircraft label column
        ' is 78 wide, starting at 103 just after the radio buttons end at 100. Switching it to 8
        ' points puts larger text into the same width.
        lblAC1.Font = New Font(lblAC1.Font.FontFamily, 6.75, FontStyle.Regular)
        ' lblAC1 is 78 wide from 103, so it covers x 103 to 180. Its last pixel falls on
        ' txtC1_UHF, which starts at 180.
        lblAC1.Width = 78
        lblAC1.Height = 12

        ' Only position, font and width are set for the package boxes. Their height is not touched
        ' here, so it stays as the control already has it or as it derives from the new font.
        txtC1_UHF.Location = New System.Drawing.Point(180, 205)
        txtC1_UHF.Font = New Font(txtC1_UHF.Font.FontFamily, 8, FontStyle.Regular)
        ' txtC1_UHF begins at 180, in line with lblDepTCN and txtLead_IDM above.
        txtC1_UHF.Width = 41

        txtC1_VHF.Location = New System.Drawing.Point(224, 205)
        txtC1_VHF.Font = New Font(txtC1_VHF.Font.FontFamily, 8, FontStyle.Regular)
        txtC1_VHF.Width = 41

        ' In the package rows the third and fourth columns, at 268 and 311, hold IDM and TCN. In
        ' the flight rows above, the same x values hold TO and Lnd. The grid is shared but the
        ' meaning of each column changes between sections.
        txtIDM_1.Location = New System.Drawing.Point(268, 205)
        txtIDM_1.Font = New Font(txtIDM_1.Font.FontFamily, 8, FontStyle.Regular)
        txtIDM_1.Width = 41

        txtTCN_1.Location = New System.Drawing.Point(311, 205)
        txtTCN_1.Font = New Font(txtTCN_1.Font.FontFamily, 8, FontStyle.Regular)
        txtTCN_1.Width = 41

        ' The task label is 84 wide, running from 356 to 440. It covers the two rightmost columns
        ' that the flight rows split between Lsr and Mode23.
        lblP_Task1.Location = New System.Drawing.Point(356, 205)
        lblP_Task1.Font = New Font(lblP_Task1.Font.FontFamily, 8, FontStyle.Regular)
        ' lblP_Task1 is given a height of 12 while the text boxes beside it are not. In the
        ' package and waypoint sections the labels get a height and the text boxes do not.
        lblP_Task1.Width = 84
        lblP_Task1.Height = 12

        ' Package row 2 starts 16 below row 1 (218 against 202), and every field in it moves by
        ' the same 16 pixels.
        rbnCallsign2.Location = New System.Drawing.Point(16, 218)
        rbnCallsign2.Font = New Font(rbnCallsign2.Font.FontFamily, 8, FontStyle.Regular)
        rbnCallsign2.Width = 84
        rbnCallsign2.Height = 18

        ' The aircraft label keeps its three-pixel drop below the row's button: 221 against 218.
        lblAC2.Location = New System.Drawing.Point(103, 221)
        lblAC2.Font = New Font(lblAC2.Font.FontFamily, 6.75, FontStyle.Regular)
        lblAC2.Width = 78
        lblAC2.Height = 12

        ' txtC2_UHF and the other package fields in row 2 sit at 221, three pixels below
        ' rbnCallsign2.
        txtC2_UHF.Location = New System.Drawing.Point(180, 221)
        txtC2_UHF.Font = New Font(txtC2_UHF.Font.FontFamily, 8, FontStyle.Regular)
        txtC2_UHF.Width = 41

        txtC2_VHF.Location = New System.Drawing.Point(224, 221)
        txtC2_VHF.Font = New Font(txtC2_VHF.Font.FontFamily, 8, FontStyle.Regular)
        txtC2_VHF.Width = 41

        txtIDM_2.Location = New System.Drawing.Point(268, 221)
        txtIDM_2.Font = New Font(txtIDM_2.Font.FontFamily, 8, FontStyle.Regular)
        txtIDM_2.Width = 41

        txtTCN_2.Location = New System.Drawing.Point(311, 221)
        txtTCN_2.Font = New Font(txtTCN_2.Font.FontFamily, 8, FontStyle.Regular)
        txtTCN_2.Width = 41

        lblP_Task2.Location = New System.Drawing.Point(356, 221)
        lblP_Task2.Font = New Font(lblP_Task2.Font.FontFamily, 8, FontStyle.Regular)
        lblP_Task2.Width = 84
        lblP_Task2.Height = 12

        ' Package row 3 is only 15 below row 2 (233 against 218). Rows 1 to 5 step 16, 15, 16 and
        ' 16 rather than evenly.
        rbnCallsign3.Location = New System.Drawing.Point(16, 233)
        rbnCallsign3.Font = New Font(rbnCallsign3.Font.FontFamily, 8, FontStyle.Regular)
        rbnCallsign3.Width = 84
        rbnCallsign3.Height = 18

        ' lblAC3 at 236 keeps the three-pixel drop below rbnCallsign3 at 233.
        lblAC3.Location = New System.Drawing.Point(103, 236)
        lblAC3.Font = New Font(lblAC3.Font.FontFamily, 6.75, FontStyle.Regular)
        lblAC3.Width = 78
        lblAC3.Height = 12

        txtC3_UHF.Location = New System.Drawing.Point(180, 236)
        txtC3_UHF.Font = New Font(txtC3_UHF.Font.FontFamily, 8, FontStyle.Regular)
        txtC3_UHF.Width = 41

        txtC3_VHF.Location = New System.Drawing.Point(224, 236)
        txtC3_VHF.Font = New Font(txtC3_VHF.Font.FontFamily, 8, FontStyle.Regular)
        txtC3_VHF.Width = 41

        txtIDM_3.Location = New System.Drawing.Point(268, 236)
        txtIDM_3.Font = New Font(txtIDM_3.Font.FontFamily, 8, FontStyle.Regular)
        txtIDM_3.Width = 41

        txtTCN_3.Location = New System.Drawing.Point(311, 236)
        txtTCN_3.Font = New Font(txtTCN_3.Font.FontFamily, 8, FontStyle.Regular)
        txtTCN_3.Width = 41

        lblP_Task3.Location = New System.Drawing.Point(356, 236)
        lblP_Task3.Font = New Font(lblP_Task3.Font.FontFamily, 8, FontStyle.Regular)
        lblP_Task3.Width = 84
        lblP_Task3.Height = 12

        ' Package row 4 at 249 returns to a 16-pixel step.
        rbnCallsign4.Location = New System.Drawing.Point(16, 249)
        rbnCallsign4.Font = New Font(rbnCallsign4.Font.FontFamily, 8, FontStyle.Regular)
        rbnCallsign4.Width = 84
        rbnCallsign4.Height = 18

        lblAC4.Location = New System.Drawing.Point(103, 252)
        lblAC4.Font = New Font(lblAC4.Font.FontFamily, 6.75, FontStyle.Regular)
        lblAC4.Width = 78
        lblAC4.Height = 12

        txtC4_UHF.Location = New System.Drawing.Point(180, 252)
        txtC4_UHF.Font = New Font(txtC4_UHF.Font.FontFamily, 8, FontStyle.Regular)
        txtC4_UHF.Width = 41

        txtC4_VHF.Location = New System.Drawing.Point(224, 252)
        txtC4_VHF.Font = New Font(txtC4_VHF.Font.FontFamily, 8, FontStyle.Regular)
        txtC4_VHF.Width = 41

        txtIDM_4.Location = New System.Drawing.Point(268, 252)
        txtIDM_4.Font = New Font(txtIDM_4.Font.FontFamily, 8, FontStyle.Regular)
        txtIDM_4.Width = 41

        txtTCN_4.Location = New System.Drawing.Point(311, 252)
        txtTCN_4.Font = New Font(txtTCN_4.Font.FontFamily, 8, FontStyle.Regular)
        txtTCN_4.Width = 41

        lblP_Task4.Location = New System.Drawing.Point(356, 252)
        lblP_Task4.Font = New Font(lblP_Task4.Font.FontFamily, 8, FontStyle.Regular)
        lblP_Task4.Width = 84
        lblP_Task4.Height = 12

        ' rbnCallsign5 at 265 ends at 283 (265 + 18), exactly where lblFormation starts.
        rbnCallsign5.Location = New System.Drawing.Point(16, 265)
        rbnCallsign5.Font = New Font(rbnCallsign5.Font.FontFamily, 8, FontStyle.Regular)
        rbnCallsign5.Width = 84
        rbnCallsign5.Height = 18

        lblAC5.Location = New System.Drawing.Point(103, 268)
        lblAC5.Font = New Font(lblAC5.Font.FontFamily, 6.75, FontStyle.Regular)
        lblAC5.Width = 78
        lblAC5.Height = 12

        txtC5_UHF.Location = New System.Drawing.Point(180, 268)
        txtC5_UHF.Font = New Font(txtC5_UHF.Font.FontFamily, 8, FontStyle.Regular)
        txtC5_UHF.Width = 41

        txtC5_VHF.Location = New System.Drawing.Point(224, 268)
        txtC5_VHF.Font = New Font(txtC5_VHF.Font.FontFamily, 8, FontStyle.Regular)
        txtC5_VHF.Width = 41

        ' txtIDM_5 and txtTCN_5 are the last entries of the package IDM and TCN columns at 268 and
        ' 311, five rows deep.
        txtIDM_5.Location = New System.Drawing.Point(268, 268)
        txtIDM_5.Font = New Font(txtIDM_5.Font.FontFamily, 8, FontStyle.Regular)
        txtIDM_5.Width = 41

        txtTCN_5.Location = New System.Drawing.Point(311, 268)
        txtTCN_5.Font = New Font(txtTCN_5.Font.FontFamily, 8, FontStyle.Regular)
        txtTCN_5.Width = 41

        lblP_Task5.Location = New System.Drawing.Point(356, 268)
        lblP_Task5.Font = New Font(lblP_Task5.Font.FontFamily, 8, FontStyle.Regular)
        lblP_Task5.Width = 84
        ' lblP_Task5 ends at 280 (268 + 12), three pixels above the formation heading at 283.
        lblP_Task5.Height = 12

        ' The formation heading sits at x 399, the same as the txtFormation column, and 16 pixels
        ' above the first waypoint row at 299. Its width of 43 is one less than the 44-wide boxes
        ' under it.
        lblFormation.Location = New System.Drawing.Point(399, 283)
        lblFormation.Font = New Font(lblFormation.Font.FontFamily, 8, FontStyle.Regular)
        lblFormation.Width = 43
        ' Ending at 296 (283 + 13), the heading leaves three pixels before the first formation box
        ' at 299.
        lblFormation.Height = 13


        ' The waypoint table has 24 rows of eight fields, with columns at x 44, 101, 180, 223,
        ' 267, 312, 356 and 399. Row tops run from 299 to 661, which is 362 pixels over 23 steps,
        ' about 15.7 each. The steps are mostly 15 or 16, with one of 17 between rows 21 and 22
        ' (613 to 630). A row's position therefore cannot be worked out from its index, and each
        ' block of eight lines is edited on its own.
        lblAction1.Location = New System.Drawing.Point(44, 299)
        lblAction1.Font = New Font(lblAction1.Font.FontFamily, 8, FontStyle.Regular)
        lblAction1.Width = 56
        lblAction1.Height = 12

        ' The time-on-station column starts at 101, one pixel after the action column ends (44 +
        ' 56 = 100). It is 80 wide.
        lblTOS1.Location = New System.Drawing.Point(101, 299)
        ' lblTOS1 covers x 101 to 180, so its last pixel falls on the first pixel of lblHdg1 at
        ' 180.
        lblTOS1.Font = New Font(lblTOS1.Font.FontFamily, 8, FontStyle.Regular)
        lblTOS1.Width = 80
        lblTOS1.Height = 12

        ' The heading, distance and altitude labels are 40 wide, one less than the 41 used by the
        ' columns above. The distance column starts at 223 rather than the 224 used in the flight
        ' and package rows.
        lblHdg1.Location = New System.Drawing.Point(180, 299)
        ' lblHdg1 covers x 180 to 219, and lblDist1 starts at 223, leaving a three-pixel gap.
        lblHdg1.Font = New Font(lblHdg1.Font.FontFamily, 8, FontStyle.Regular)
        lblHdg1.Width = 40
        lblHdg1.Height = 12

        ' lblDist1 covers x 223 to 262, and txtKias1 starts at 267, four pixels later.
        lblDist1.Location = New System.Drawing.Point(223, 299)
        lblDist1.Font = New Font(lblDist1.Font.FontFamily, 8, FontStyle.Regular)
        lblDist1.Width = 40
        lblDist1.Height = 12

        ' The speed box starts at 267, one pixel left of the 268 column above, and is 42 wide, so
        ' it ends at 309. Like the other text boxes in the table, its height is left as the
        ' control already has it.
        txtKias1.Location = New System.Drawing.Point(267, 299)
        txtKias1.Font = New Font(txtKias1.Font.FontFamily, 8, FontStyle.Regular)
        ' 42 is a width used only by the speed boxes in this method. txtKias1 covers x 267 to 308
        ' and leaves three pixels before lblAlt1 at 312.
        txtKias1.Width = 42

        ' The altitude column starts at 312, one pixel right of the 311 column above, and ends at
        ' 352.
        lblAlt1.Location = New System.Drawing.Point(312, 299)
        lblAlt1.Font = New Font(lblAlt1.Font.FontFamily, 8, FontStyle.Regular)
        lblAlt1.Width = 40
        ' lblAlt1 covers x 312 to 351, and txtFuel1 starts at 356.
        lblAlt1.Height = 12

        ' Fuel shares x 356 with the Lsr and task columns above, and formation shares x 399 with
        ' Mode23. Keep these aligned if either section moves.
        txtFuel1.Location = New System.Drawing.Point(356, 299)
        txtFuel1.Font = New Font(txtFuel1.Font.FontFamily, 8, FontStyle.Regular)
        ' txtFuel1 covers x 356 to 396, and txtFormation1 starts at 399, two pixels later.
        txtFuel1.Width = 41

        ' The formation boxes end at 443, the right edge shared with the Mode23 fields, and this
        ' is the widest point of the layout.
        txtFormation1.Location = New System.Drawing.Point(399, 299)
        txtFormation1.Font = New Font(txtFormation1.Font.FontFamily, 8, FontStyle.Regular)
        txtFormation1.Width = 44

        ' Waypoint row 2 is 15 below row 1. With 12-pixel labels this leaves three clear pixels
        ' between the rows, against four after a 16-pixel step.
        lblAction2.Location = New System.Drawing.Point(44, 314)
        lblAction2.Font = New Font(lblAction2.Font.FontFamily, 8, FontStyle.Regular)
        lblAction2.Width = 56
        lblAction2.Height = 12

        lblTOS2.Location = New System.Drawing.Point(101, 314)
        lblTOS2.Font = New Font(lblTOS2.Font.FontFamily, 8, FontStyle.Regular)
        lblTOS2.Width = 80
        lblTOS2.Height = 12

        lblHdg2.Location = New System.Drawing.Point(180, 314)
        lblHdg2.Font = New Font(lblHdg2.Font.FontFamily, 8, FontStyle.Regular)
        lblHdg2.Width = 40
        lblHdg2.Height = 12

        lblDist2.Location = New System.Drawing.Point(223, 314)
        lblDist2.Font = New Font(lblDist2.Font.FontFamily, 8, FontStyle.Regular)
        lblDist2.Width = 40
        lblDist2.Height = 12

        txtKias2.Location = New System.Drawing.Point(267, 314)
        txtKias2.Font = New Font(txtKias2.Font.FontFamily, 8, FontStyle.Regular)
        txtKias2.Width = 42

        lblAlt2.Location = New System.Drawing.Point(312, 314)
        lblAlt2.Font = New Font(lblAlt2.Font.FontFamily, 8, FontStyle.Regular)
        lblAlt2.Width = 40
        lblAlt2.Height = 12

        txtFuel2.Location = New System.Drawing.Point(356, 314)
        txtFuel2.Font = New Font(txtFuel2.Font.FontFamily, 8, FontStyle.Regular)
        txtFuel2.Width = 41

        txtFormation2.Location = New System.Drawing.Point(399, 314)
        txtFormation2.Font = New Font(txtFormation2.Font.FontFamily, 8, FontStyle.Regular)
        txtFormation2.Width = 44

        ' Waypoint row 3 at 330 is a 16-pixel step. Every field in a waypoint row repeats the
        ' row's y, so changing a row's top means editing all eight Location lines with the same
        ' number.
        lblAction3.Location = New System.Drawing.Point(44, 330)
        lblAction3.Font = New Font(lblAction3.Font.FontFamily, 8, FontStyle.Regular)
        lblAction3.Width = 56
        lblAction3.Height = 12

        lblTOS3.Location = New System.Drawing.Point(101, 330)
        lblTOS3.Font = New Font(lblTOS3.Font.FontFamily, 8, FontStyle.Regular)
        lblTOS3.Width = 80
        lblTOS3.Height = 12

        lblHdg3.Location = New System.Drawing.Point(180, 330)
        lblHdg3.Font = New Font(lblHdg3.Font.FontFamily, 8, FontStyle.Regular)
        lblHdg3.Width = 40
        lblHdg3.Height = 12

        lblDist3.Location = New System.Drawing.Point(223, 330)
        lblDist3.Font = New Font(lblDist3.Font.FontFamily, 8, FontStyle.Regular)
        lblDist3.Width = 40
        lblDist3.Height = 12

        txtKias3.Location = New System.Drawing.Point(267, 330)
        txtKias3.Font = New Font(txtKias3.Font.FontFamily, 8, FontStyle.Regular)
        txtKias3.Width = 42

        lblAlt3.Location = New System.Drawing.Point(312, 330)
        lblAlt3.Font = New Font(lblAlt3.Font.FontFamily, 8, FontStyle.Regular)
        lblAlt3.Width = 40
        lblAlt3.Height = 12

        txtFuel3.Location = New System.Drawing.Point(356, 330)
        txtFuel3.Font = New Font(txtFuel3.Font.FontFamily, 8, FontStyle.Regular)
        txtFuel3.Width = 41

        txtFormation3.Location = New System.Drawing.Point(399, 330)
        txtFormation3.Font = New Font(txtFormation3.Font.FontFamily, 8, FontStyle.Regular)
        txtFormation3.Width = 44

        ' Waypoint row 4 at 345 steps 15 again, so rows 1 to 4 alternate 15 and 16 (299, 314, 330,
        ' 345).
        lblAction4.Location = New System.Drawing.Point(44, 345)
        lblAction4.Font = New Font(lblAction4.Font.FontFamily, 8, FontStyle.Regular)
        lblAction4.Width = 56
        lblAction4.Height = 12

        lblTOS4.Location = New System.Drawing.Point(101, 345)
        lblTOS4.Font = New Font(lblTOS4.Font.FontFamily, 8, FontStyle.Regular)
        lblTOS4.Width = 80
        lblTOS4.Height = 12

        lblHdg4.Location = New System.Drawing.Point(180, 345)
        lblHdg4.Font = New Font(lblHdg4.Font.FontFamily, 8, FontStyle.Regular)
        lblHdg4.Width = 40
        lblHdg4.Height = 12

        lblDist4.Location = New System.Drawing.Point(223, 345)
        lblDist4.Font = New Font(lblDist4.Font.FontFamily, 8, FontStyle.Regular)
        lblDist4.Width = 40
        lblDist4.Height = 12

        txtKias4.Location = New System.Drawing.Point(267, 345)
        txtKias4.Font = New Font(txtKias4.Font.FontFamily, 8, FontStyle.Regular)
        txtKias4.Width = 42

        lblAlt4.Location = New System.Drawing.Point(312, 345)
        lblAlt4.Font = New Font(lblAlt4.Font.FontFamily, 8, FontStyle.Regular)
        lblAlt4.Width = 40
        lblAlt4.Height = 12

        txtFuel4.Location = New System.Drawing.Point(356, 345)
        txtFuel4.Font = New Font(txtFuel4.Font.FontFamily, 8, FontStyle.Regular)
        txtFuel4.Width = 41

        txtFormation4.Location = New System.Drawing.Point(399, 345)
        txtFormation4.Font = New Font(txtFormation4.Font.FontFamily, 8, FontStyle.Regular)
        txtFormation4.Width = 44

        ' Waypoint row 5 at 361 is a 16-pixel step, the first of three in a row (361, 377, 393).
        lblAction5.Location = New System.Drawing.Point(44, 361)
        lblAction5.Font = New Font(lblAction5.Font.FontFamily, 8, FontStyle.Regular)
        lblAction5.Width = 56
        lblAction5.Height = 12

        lblTOS5.Location = New System.Drawing.Point(101, 361)
        lblTOS5.Font = New Font(lblTOS5.Font.FontFamily, 8, FontStyle.Regular)
        lblTOS5.Width = 80
        lblTOS5.Height = 12

        lblHdg5.Location = New System.Drawing.Point(180, 361)
        lblHdg5.Font = New Font(lblHdg5.Font.FontFamily, 8, FontStyle.Regular)
        lblHdg5.Width = 40
        lblHdg5.Height = 12

        lblDist5.Location = New System.Drawing.Point(223, 361)
        lblDist5.Font = New Font(lblDist5.Font.FontFamily, 8, FontStyle.Regular)
        lblDist5.Width = 40
        lblDist5.Height = 12

        txtKias5.Location = New System.Drawing.Point(267, 361)
        txtKias5.Font = New Font(txtKias5.Font.FontFamily, 8, FontStyle.Regular)
        txtKias5.Width = 42

        lblAlt5.Location = New System.Drawing.Point(312, 361)
        lblAlt5.Font = New Font(lblAlt5.Font.FontFamily, 8, FontStyle.Regular)
        lblAlt5.Width = 40
        lblAlt5.Height = 12

        txtFuel5.Location = New System.Drawing.Point(356, 361)
        txtFuel5.Font = New Font(txtFuel5.Font.FontFamily, 8, FontStyle.Regular)
        txtFuel5.Width = 41

        txtFormation5.Location = New System.Drawing.Point(399, 361)
        txtFormation5.Font = New Font(txtFormation5.Font.FontFamily, 8, FontStyle.Regular)
        txtFormation5.Width = 44

        ' Waypoint row 6 sits at 377. From row 5 only y changes; x, width, height and font are the
        ' same in every waypoint row.
        lblAction6.Location = New System.Drawing.Point(44, 377)
        lblAction6.Font = New Font(lblAction6.Font.FontFamily, 8, FontStyle.Regular)
        lblAction6.Width = 56
        lblAction6.Height = 12

        lblTOS6.Location = New System.Drawing.Point(101, 377)
        lblTOS6.Font = New Font(lblTOS6.Font.FontFamily, 8, FontStyle.Regular)
        lblTOS6.Width = 80
        lblTOS6.Height = 12

        lblHdg6.Location = New System.Drawing.Point(180, 377)
        lblHdg6.Font = New Font(lblHdg6.Font.FontFamily, 8, FontStyle.Regular)
        lblHdg6.Width = 40
        lblHdg6.Height = 12

        lblDist6.Location = New System.Drawing.Point(223, 377)
        lblDist6.Font = New Font(lblDist6.Font.FontFamily, 8, FontStyle.Regular)
        lblDist6.Width = 40
        lblDist6.Height = 12

        txtKias6.Location = New System.Drawing.Point(267, 377)
        txtKias6.Font = New Font(txtKias6.Font.FontFamily, 8, FontStyle.Regular)
        txtKias6.Width = 42

        lblAlt6.Location = New System.Drawing.Point(312, 377)
        lblAlt6.Font = New Font(lblAlt6.Font.FontFamily, 8, FontStyle.Regular)
        lblAlt6.Width = 40
        lblAlt6.Height = 12

        txtFuel6.Location = New System.Drawing.Point(356, 377)
        txtFuel6.Font = New Font(txtFuel6.Font.FontFamily, 8, FontStyle.Regular)
        txtFuel6.Width = 41

        txtFormation6.Location = New System.Drawing.Point(399, 377)
        txtFormation6.Font = New Font(txtFormation6.Font.FontFamily, 8, FontStyle.Regular)
        txtFormation6.Width = 44

        ' Waypoint row 7 at 393 ends the run of 16-pixel steps that began at row 5.
        lblAction7.Location = New System.Drawing.Point(44, 393)
        lblAction7.Font = New Font(lblAction7.Font.FontFamily, 8, FontStyle.Regular)
        lblAction7.Width = 56
        lblAction7.Height = 12

        lblTOS7.Location = New System.Drawing.Point(101, 393)
        lblTOS7.Font = New Font(lblTOS7.Font.FontFamily, 8, FontStyle.Regular)
        lblTOS7.Width = 80
        lblTOS7.Height = 12

        lblHdg7.Location = New System.Drawing.Point(180, 393)
        lblHdg7.Font = New Font(lblHdg7.Font.FontFamily, 8, FontStyle.Regular)
        lblHdg7.Width = 40
        lblHdg7.Height = 12

        lblDist7.Location = New System.Drawing.Point(223, 393)
        lblDist7.Font = New Font(lblDist7.Font.FontFamily, 8, FontStyle.Regular)
        lblDist7.Width = 40
        lblDist7.Height = 12

        txtKias7.Location = New System.Drawing.Point(267, 393)
        txtKias7.Font = New Font(txtKias7.Font.FontFamily, 8, FontStyle.Regular)
        txtKias7.Width = 42

        lblAlt7.Location = New System.Drawing.Point(312, 393)
        lblAlt7.Font = New Font(lblAlt7.Font.FontFamily, 8, FontStyle.Regular)
        lblAlt7.Width = 40
        lblAlt7.Height = 12

        txtFuel7.Location = New System.Drawing.Point(356, 393)
        txtFuel7.Font = New Font(txtFuel7.Font.FontFamily, 8, FontStyle.Regular)
        txtFuel7.Width = 41

        txtFormation7.Location = New System.Drawing.Point(399, 393)
        txtFormation7.Font = New Font(txtFormation7.Font.FontFamily, 8, FontStyle.Regular)
        txtFormation7.Width = 44

        ' Waypoint row 8 at 408 is a 15-pixel step, the third of seven such steps in the table.
        lblAction8.Location = New System.Drawing.Point(44, 408)
        lblAction8.Font = New Font(lblAction8.Font.FontFamily, 8, FontStyle.Regular)
        lblAction8.Width = 56
        lblAction8.Height = 12

        lblTOS8.Location = New System.Drawing.Point(101, 408)
        lblTOS8.Font = New Font(lblTOS8.Font.FontFamily, 8, FontStyle.Regular)
        lblTOS8.Width = 80
        lblTOS8.Height = 12

        lblHdg8.Location = New System.Drawing.Point(180, 408)
        lblHdg8.Font = New Font(lblHdg8.Font.FontFamily, 8, FontStyle.Regular)
        lblHdg8.Width = 40
        lblHdg8.Height = 12

        lblDist8.Location = New System.Drawing.Point(223, 408)
        lblDist8.Font = New Font(lblDist8.Font.FontFamily, 8, FontStyle.Regular)
        lblDist8.Width = 40
        lblDist8.Height = 12

        txtKias8.Location = New System.Drawing.Point(267, 408)
        txtKias8.Font = New Font(txtKias8.Font.FontFamily, 8, FontStyle.Regular)
        txtKias8.Width = 42

        lblAlt8.Location = New System.Drawing.Point(312, 408)
        lblAlt8.Font = New Font(lblAlt8.Font.FontFamily, 8, FontStyle.Regular)
        lblAlt8.Width = 40
        lblAlt8.Height = 12

        txtFuel8.Location = New System.Drawing.Point(356, 408)
        txtFuel8.Font = New Font(txtFuel8.Font.FontFamily, 8, FontStyle.Regular)
        txtFuel8.Width = 41

        txtFormation8.Location = New System.Drawing.Point(399, 408)
        txtFormation8.Font = New Font(txtFormation8.Font.FontFamily, 8, FontStyle.Regular)
        txtFormation8.Width = 44

        ' Waypoint row 9 at 424 begins three 16-pixel steps (424, 440, 456).
        lblAction9.Location = New System.Drawing.Point(44, 424)
        lblAction9.Font = New Font(lblAction9.Font.FontFamily, 8, FontStyle.Regular)
        lblAction9.Width = 56
        lblAction9.Height = 12

        lblTOS9.Location = New System.Drawing.Point(101, 424)
        lblTOS9.Font = New Font(lblTOS9.Font.FontFamily, 8, FontStyle.Regular)
        lblTOS9.Width = 80
        lblTOS9.Height = 12

        lblHdg9.Location = New System.Drawing.Point(180, 424)
        lblHdg9.Font = New Font(lblHdg9.Font.FontFamily, 8, FontStyle.Regular)
        lblHdg9.Width = 40
        lblHdg9.Height = 12

        lblDist9.Location = New System.Drawing.Point(223, 424)
        lblDist9.Font = New Font(lblDist9.Font.FontFamily, 8, FontStyle.Regular)
        lblDist9.Width = 40
        lblDist9.Height = 12

        txtKias9.Location = New System.Drawing.Point(267, 424)
        txtKias9.Font = New Font(txtKias9.Font.FontFamily, 8, FontStyle.Regular)
        txtKias9.Width = 42

        lblAlt9.Location = New System.Drawing.Point(312, 424)
        lblAlt9.Font = New Font(lblAlt9.Font.FontFamily, 8, FontStyle.Regular)
        lblAlt9.Width = 40
        lblAlt9.Height = 12

        txtFuel9.Location = New System.Drawing.Point(356, 424)
        txtFuel9.Font = New Font(txtFuel9.Font.FontFamily, 8, FontStyle.Regular)
        txtFuel9.Width = 41

        txtFormation9.Location = New System.Drawing.Point(399, 424)
        txtFormation9.Font = New Font(txtFormation9.Font.FontFamily, 8, FontStyle.Regular)
        txtFormation9.Width = 44

        ' The labels of waypoint row 10 end at 452 (440 + 12), four pixels above row 11 at 456.
        lblAction10.Location = New System.Drawing.Point(44, 440)
        lblAction10.Font = New Font(lblAction10.Font.FontFamily, 8, FontStyle.Regular)
        lblAction10.Width = 56
        lblAction10.Height = 12

        lblTOS10.Location = New System.Drawing.Point(101, 440)
        lblTOS10.Font = New Font(lblTOS10.Font.FontFamily, 8, FontStyle.Regular)
        lblTOS10.Width = 80
        lblTOS10.Height = 12

        lblHdg10.Location = New System.Drawing.Point(180, 440)
        lblHdg10.Font = New Font(lblHdg10.Font.FontFamily, 8, FontStyle.Regular)
        lblHdg10.Width = 40
        lblHdg10.Height = 12

        lblDist10.Location = New System.Drawing.Point(223, 440)
        lblDist10.Font = New Font(lblDist10.Font.FontFamily, 8, FontStyle.Regular)
        lblDist10.Width = 40
        lblDist10.Height = 12

        txtKias10.Location = New System.Drawing.Point(267, 440)
        txtKias10.Font = New Font(txtKias10.Font.FontFamily, 8, FontStyle.Regular)
        txtKias10.Width = 42

        lblAlt10.Location = New System.Drawing.Point(312, 440)
        lblAlt10.Font = New Font(lblAlt10.Font.FontFamily, 8, FontStyle.Regular)
        lblAlt10.Width = 40
        lblAlt10.Height = 12

        txtFuel10.Location = New System.Drawing.Point(356, 440)
        txtFuel10.Font = New Font(txtFuel10.Font.FontFamily, 8, FontStyle.Regular)
        txtFuel10.Width = 41

        txtFormation10.Location = New System.Drawing.Point(399, 440)
        txtFormation10.Font = New Font(txtFormation10.Font.FontFamily, 8, FontStyle.Regular)
        txtFormation10.Width = 44

        ' Waypoint row 11 at 456 completes those three 16-pixel steps.
        lblAction11.Location = New System.Drawing.Point(44, 456)
        lblAction11.Font = New Font(lblAction11.Font.FontFamily, 8, FontStyle.Regular)
        lblAction11.Width = 56
        lblAction11.Height = 12

        lblTOS11.Location = New System.Drawing.Point(101, 456)
        lblTOS11.Font = New Font(lblTOS11.Font.FontFamily, 8, FontStyle.Regular)
        lblTOS11.Width = 80
        lblTOS11.Height = 12

        lblHdg11.Location = New System.Drawing.Point(180, 456)
        lblHdg11.Font = New Font(lblHdg11.Font.FontFamily, 8, FontStyle.Regular)
        lblHdg11.Width = 40
        lblHdg11.Height = 12

        lblDist11.Location = New System.Drawing.Point(223, 456)
        lblDist11.Font = New Font(lblDist11.Font.FontFamily, 8, FontStyle.Regular)
        lblDist11.Width = 40
        lblDist11.Height = 12

        txtKias11.Location = New System.Drawing.Point(267, 456)
        txtKias11.Font = New Font(txtKias11.Font.FontFamily, 8, FontStyle.Regular)
        txtKias11.Width = 42

        lblAlt11.Location = New System.Drawing.Point(312, 456)
        lblAlt11.Font = New Font(lblAlt11.Font.FontFamily, 8, FontStyle.Regular)
        lblAlt11.Width = 40
        lblAlt11.Height = 12

        txtFuel11.Location = New System.Drawing.Point(356, 456)
        txtFuel11.Font = New Font(txtFuel11.Font.FontFamily, 8, FontStyle.Regular)
        txtFuel11.Width = 41

        txtFormation11.Location = New System.Drawing.Point(399, 456)
        txtFormation11.Font = New Font(txtFormation11.Font.FontFamily, 8, FontStyle.Regular)
        txtFormation11.Width = 44

        ' Waypoint row 12 at 471 is the fourth 15-pixel step. The six steps after it are all 16,
        ' the longest even run in the table, ending at 567.
        lblAction12.Location = New System.Drawing.Point(44, 471)
        lblAction12.Font = New Font(lblAction12.Font.FontFamily, 8, FontStyle.Regular)
        lblAction12.Width = 56
        lblAction12.Height = 12

        lblTOS12.Location = New System.Drawing.Point(101, 471)
        lblTOS12.Font = New Font(lblTOS12.Font.FontFamily, 8, FontStyle.Regular)
        lblTOS12.Width = 80
        lblTOS12.Height = 12

        lblHdg12.Location = New System.Drawing.Point(180, 471)
        lblHdg12.Font = New Font(lblHdg12.Font.FontFamily, 8, FontStyle.Regular)
        lblHdg12.Width = 40
        lblHdg12.Height = 12

        lblDist12.Location = New System.Drawing.Point(223, 471)
        lblDist12.Font = New Font(lblDist12.Font.FontFamily, 8, FontStyle.Regular)
        lblDist12.Width = 40
        lblDist12.Height = 12

        txtKias12.Location = New System.Drawing.Point(267, 471)
        txtKias12.Font = New Font(txtKias12.Font.FontFamily, 8, FontStyle.Regular)
        txtKias12.Width = 42

        lblAlt12.Location = New System.Drawing.Point(312, 471)
        lblAlt12.Font = New Font(lblAlt12.Font.FontFamily, 8, FontStyle.Regular)
        lblAlt12.Width = 40
        lblAlt12.Height = 12

        txtFuel12.Location = New System.Drawing.Point(356, 471)
        txtFuel12.Font = New Font(txtFuel12.Font.FontFamily, 8, FontStyle.Regular)
        txtFuel12.Width = 41

        txtFormation12.Location = New System.Drawing.Point(399, 471)
        txtFormation12.Font = New Font(txtFormation12.Font.FontFamily, 8, FontStyle.Regular)
        txtFormation12.Width = 44

        ' Waypoint row 13 at 487 begins the run of 16-pixel steps that lasts to row 18.
        lblAction13.Location = New System.Drawing.Point(44, 487)
        lblAction13.Font = New Font(lblAction13.Font.FontFamily, 8, FontStyle.Regular)
        lblAction13.Width = 56
        lblAction13.Height = 12

        lblTOS13.Location = New System.Drawing.Point(101, 487)
        lblTOS13.Font = New Font(lblTOS13.Font.FontFamily, 8, FontStyle.Regular)
        lblTOS13.Width = 80
        lblTOS13.Height = 12

        lblHdg13.Location = New System.Drawing.Point(180, 487)
        lblHdg13.Font = New Font(lblHdg13.Font.FontFamily, 8, FontStyle.Regular)
        lblHdg13.Width = 40
        lblHdg13.Height = 12

        lblDist13.Location = New System.Drawing.Point(223, 487)
        lblDist13.Font = New Font(lblDist13.Font.FontFamily, 8, FontStyle.Regular)
        lblDist13.Width = 40
        lblDist13.Height = 12

        txtKias13.Location = New System.Drawing.Point(267, 487)
        txtKias13.Font = New Font(txtKias13.Font.FontFamily, 8, FontStyle.Regular)
        txtKias13.Width = 42

        lblAlt13.Location = New System.Drawing.Point(312, 487)
        lblAlt13.Font = New Font(lblAlt13.Font.FontFamily, 8, FontStyle.Regular)
        lblAlt13.Width = 40
        lblAlt13.Height = 12

        txtFuel13.Location = New System.Drawing.Point(356, 487)
        txtFuel13.Font = New Font(txtFuel13.Font.FontFamily, 8, FontStyle.Regular)
        txtFuel13.Width = 41

        txtFormation13.Location = New System.Drawing.Point(399, 487)
        txtFormation13.Font = New Font(txtFormation13.Font.FontFamily, 8, FontStyle.Regular)
        txtFormation13.Width = 44

        ' Within that run a row's top is 487 + 16 × (row − 13), for example 487 + 16 = 503 for row
        ' 14. The formula holds only from row 13 to row 18.
        lblAction14.Location = New System.Drawing.Point(44, 503)
        lblAction14.Font = New Font(lblAction14.Font.FontFamily, 8, FontStyle.Regular)
        lblAction14.Width = 56
        lblAction14.Height = 12

        lblTOS14.Location = New System.Drawing.Point(101, 503)
        lblTOS14.Font = New Font(lblTOS14.Font.FontFamily, 8, FontStyle.Regular)
        lblTOS14.Width = 80
        lblTOS14.Height = 12

        lblHdg14.Location = New System.Drawing.Point(180, 503)
        lblHdg14.Font = New Font(lblHdg14.Font.FontFamily, 8, FontStyle.Regular)
        lblHdg14.Width = 40
        lblHdg14.Height = 12

        lblDist14.Location = New System.Drawing.Point(223, 503)
        lblDist14.Font = New Font(lblDist14.Font.FontFamily, 8, FontStyle.Regular)
        lblDist14.Width = 40
        lblDist14.Height = 12

        txtKias14.Location = New System.Drawing.Point(267, 503)
        txtKias14.Font = New Font(txtKias14.Font.FontFamily, 8, FontStyle.Regular)
        txtKias14.Width = 42

        lblAlt14.Location = New System.Drawing.Point(312, 503)
        lblAlt14.Font = New Font(lblAlt14.Font.FontFamily, 8, FontStyle.Regular)
        lblAlt14.Width = 40
        lblAlt14.Height = 12

        txtFuel14.Location = New System.Drawing.Point(356, 503)
        txtFuel14.Font = New Font(txtFuel14.Font.FontFamily, 8, FontStyle.Regular)
        txtFuel14.Width = 41

        txtFormation14.Location = New System.Drawing.Point(399, 503)
        txtFormation14.Font = New Font(txtFormation14.Font.FontFamily, 8, FontStyle.Regular)
        txtFormation14.Width = 44

        ' Waypoint row 15 at 519 fits the run's formula: 487 + 16 × 2 = 519.
        lblAction15.Location = New System.Drawing.Point(44, 519)
        lblAction15.Font = New Font(lblAction15.Font.FontFamily, 8, FontStyle.Regular)
        lblAction15.Width = 56
        lblAction15.Height = 12

        lblTOS15.Location = New System.Drawing.Point(101, 519)
        lblTOS15.Font = New Font(lblTOS15.Font.FontFamily, 8, FontStyle.Regular)
        lblTOS15.Width = 80
        lblTOS15.Height = 12

        lblHdg15.Location = New System.Drawing.Point(180, 519)
        lblHdg15.Font = New Font(lblHdg15.Font.FontFamily, 8, FontStyle.Regular)
        lblHdg15.Width = 40
        lblHdg15.Height = 12

        lblDist15.Location = New System.Drawing.Point(223, 519)
        lblDist15.Font = New Font(lblDist15.Font.FontFamily, 8, FontStyle.Regular)
        lblDist15.Width = 40
        lblDist15.Height = 12

        txtKias15.Location = New System.Drawing.Point(267, 519)
        txtKias15.Font = New Font(txtKias15.Font.FontFamily, 8, FontStyle.Regular)
        txtKias15.Width = 42

        lblAlt15.Location = New System.Drawing.Point(312, 519)
        lblAlt15.Font = New Font(lblAlt15.Font.FontFamily, 8, FontStyle.Regular)
        lblAlt15.Width = 40
        lblAlt15.Height = 12

        txtFuel15.Location = New System.Drawing.Point(356, 519)
        txtFuel15.Font = New Font(txtFuel15.Font.FontFamily, 8, FontStyle.Regular)
        txtFuel15.Width = 41

        txtFormation15.Location = New System.Drawing.Point(399, 519)
        txtFormation15.Font = New Font(txtFormation15.Font.FontFamily, 8, FontStyle.Regular)
        txtFormation15.Width = 44

        ' The labels of waypoint row 16 end at 547 (535 + 12), and row 17 starts at 551.
        lblAction16.Location = New System.Drawing.Point(44, 535)
        lblAction16.Font = New Font(lblAction16.Font.FontFamily, 8, FontStyle.Regular)
        lblAction16.Width = 56
        lblAction16.Height = 12

        lblTOS16.Location = New System.Drawing.Point(101, 535)
        lblTOS16.Font = New Font(lblTOS16.Font.FontFamily, 8, FontStyle.Regular)
        lblTOS16.Width = 80
        lblTOS16.Height = 12

        lblHdg16.Location = New System.Drawing.Point(180, 535)
        lblHdg16.Font = New Font(lblHdg16.Font.FontFamily, 8, FontStyle.Regular)
        lblHdg16.Width = 40
        lblHdg16.Height = 12

        lblDist16.Location = New System.Drawing.Point(223, 535)
        lblDist16.Font = New Font(lblDist16.Font.FontFamily, 8, FontStyle.Regular)
        lblDist16.Width = 40
        lblDist16.Height = 12

        txtKias16.Location = New System.Drawing.Point(267, 535)
        txtKias16.Font = New Font(txtKias16.Font.FontFamily, 8, FontStyle.Regular)
        txtKias16.Width = 42

        lblAlt16.Location = New System.Drawing.Point(312, 535)
        lblAlt16.Font = New Font(lblAlt16.Font.FontFamily, 8, FontStyle.Regular)
        lblAlt16.Width = 40
        lblAlt16.Height = 12

        txtFuel16.Location = New System.Drawing.Point(356, 535)
        txtFuel16.Font = New Font(txtFuel16.Font.FontFamily, 8, FontStyle.Regular)
        txtFuel16.Width = 41

        txtFormation16.Location = New System.Drawing.Point(399, 535)
        txtFormation16.Font = New Font(txtFormation16.Font.FontFamily, 8, FontStyle.Regular)
        txtFormation16.Width = 44

        ' Waypoint row 17 at 551 is 487 + 16 × 4, the second-to-last row of the even run.
        lblAction17.Location = New System.Drawing.Point(44, 551)
        lblAction17.Font = New Font(lblAction17.Font.FontFamily, 8, FontStyle.Regular)
        lblAction17.Width = 56
        lblAction17.Height = 12

        lblTOS17.Location = New System.Drawing.Point(101, 551)
        lblTOS17.Font = New Font(lblTOS17.Font.FontFamily, 8, FontStyle.Regular)
        lblTOS17.Width = 80
        lblTOS17.Height = 12

        lblHdg17.Location = New System.Drawing.Point(180, 551)
        lblHdg17.Font = New Font(lblHdg17.Font.FontFamily, 8, FontStyle.Regular)
        lblHdg17.Width = 40
        lblHdg17.Height = 12

        lblDist17.Location = New System.Drawing.Point(223, 551)
        lblDist17.Font = New Font(lblDist17.Font.FontFamily, 8, FontStyle.Regular)
        lblDist17.Width = 40
        lblDist17.Height = 12

        txtKias17.Location = New System.Drawing.Point(267, 551)
        txtKias17.Font = New Font(txtKias17.Font.FontFamily, 8, FontStyle.Regular)
        txtKias17.Width = 42

        lblAlt17.Location = New System.Drawing.Point(312, 551)
        lblAlt17.Font = New Font(lblAlt17.Font.FontFamily, 8, FontStyle.Regular)
        lblAlt17.Width = 40
        lblAlt17.Height = 12

        txtFuel17.Location = New System.Drawing.Point(356, 551)
        txtFuel17.Font = New Font(txtFuel17.Font.FontFamily, 8, FontStyle.Regular)
        txtFuel17.Width = 41

        txtFormation17.Location = New System.Drawing.Point(399, 551)
        txtFormation17.Font = New Font(txtFormation17.Font.FontFamily, 8, FontStyle.Regular)
        txtFormation17.Width = 44

        ' Waypoint row 18 at 567 is the last row of the even run (487 + 16 × 5), and the step
        ' after it is 15.
        lblAction18.Location = New System.Drawing.Point(44, 567)
        lblAction18.Font = New Font(lblAction18.Font.FontFamily, 8, FontStyle.Regular)
        lblAction18.Width = 56
        lblAction18.Height = 12

        lblTOS18.Location = New System.Drawing.Point(101, 567)
        lblTOS18.Font = New Font(lblTOS18.Font.FontFamily, 8, FontStyle.Regular)
        lblTOS18.Width = 80
        lblTOS18.Height = 12

        lblHdg18.Location = New System.Drawing.Point(180, 567)
        lblHdg18.Font = New Font(lblHdg18.Font.FontFamily, 8, FontStyle.Regular)
        lblHdg18.Width = 40
        lblHdg18.Height = 12

        lblDist18.Location = New System.Drawing.Point(223, 567)
        lblDist18.Font = New Font(lblDist18.Font.FontFamily, 8, FontStyle.Regular)
        lblDist18.Width = 40
        lblDist18.Height = 12

        txtKias18.Location = New System.Drawing.Point(267, 567)
        txtKias18.Font = New Font(txtKias18.Font.FontFamily, 8, FontStyle.Regular)
        txtKias18.Width = 42

        lblAlt18.Location = New System.Drawing.Point(312, 567)
        lblAlt18.Font = New Font(lblAlt18.Font.FontFamily, 8, FontStyle.Regular)
        lblAlt18.Width = 40
        lblAlt18.Height = 12

        txtFuel18.Location = New System.Drawing.Point(356, 567)
        txtFuel18.Font = New Font(txtFuel18.Font.FontFamily, 8, FontStyle.Regular)
        txtFuel18.Width = 41

        txtFormation18.Location = New System.Drawing.Point(399, 567)
        txtFormation18.Font = New Font(txtFormation18.Font.FontFamily, 8, FontStyle.Regular)
        txtFormation18.Width = 44


        ' The step into row 19 is 15 pixels (567 to 582), one less than the step before it.
        ' Copying the previous row's offset would put this row one pixel too low.
        lblAction19.Location = New System.Drawing.Point(44, 582)
        lblAction19.Font = New Font(lblAction19.Font.FontFamily, 8, FontStyle.Regular)
        lblAction19.Width = 56
        lblAction19.Height = 12

        lblTOS19.Location = New System.Drawing.Point(101, 582)
        lblTOS19.Font = New Font(lblTOS19.Font.FontFamily, 8, FontStyle.Regular)
        lblTOS19.Width = 80
        lblTOS19.Height = 12

        lblHdg19.Location = New System.Drawing.Point(180, 582)
        lblHdg19.Font = New Font(lblHdg19.Font.FontFamily, 8, FontStyle.Regular)
        lblHdg19.Width = 40
        lblHdg19.Height = 12

        lblDist19.Location = New System.Drawing.Point(223, 582)
        lblDist19.Font = New Font(lblDist19.Font.FontFamily, 8, FontStyle.Regular)
        lblDist19.Width = 40
        lblDist19.Height = 12

        ' txtKias19 moves with its row to 582 while keeping the 267 start and 42 width of every
        ' speed box.
        txtKias19.Location = New System.Drawing.Point(267, 582)
        txtKias19.Font = New Font(txtKias19.Font.FontFamily, 8, FontStyle.Regular)
        txtKias19.Width = 42

        lblAlt19.Location = New System.Drawing.Point(312, 582)
        lblAlt19.Font = New Font(lblAlt19.Font.FontFamily, 8, FontStyle.Regular)
        lblAlt19.Width = 40
        lblAlt19.Height = 12

        txtFuel19.Location = New System.Drawing.Point(356, 582)
        txtFuel19.Font = New Font(txtFuel19.Font.FontFamily, 8, FontStyle.Regular)
        txtFuel19.Width = 41

        txtFormation19.Location = New System.Drawing.Point(399, 582)
        txtFormation19.Font = New Font(txtFormation19.Font.FontFamily, 8, FontStyle.Regular)
        txtFormation19.Width = 44


        ' Waypoint row 20 at 598 is a 16-pixel step from row 19 at 582.
        lblAction20.Location = New System.Drawing.Point(44, 598)
        lblAction20.Font = New Font(lblAction20.Font.FontFamily, 8, FontStyle.Regular)
        lblAction20.Width = 56
        lblAction20.Height = 12

        lblTOS20.Location = New System.Drawing.Point(101, 598)
        lblTOS20.Font = New Font(lblTOS20.Font.FontFamily, 8, FontStyle.Regular)
        lblTOS20.Width = 80
        lblTOS20.Height = 12

        lblHdg20.Location = New System.Drawing.Point(180, 598)
        lblHdg20.Font = New Font(lblHdg20.Font.FontFamily, 8, FontStyle.Regular)
        lblHdg20.Width = 40
        lblHdg20.Height = 12

        lblDist20.Location = New System.Drawing.Point(223, 598)
        lblDist20.Font = New Font(lblDist20.Font.FontFamily, 8, FontStyle.Regular)
        lblDist20.Width = 40
        lblDist20.Height = 12

        txtKias20.Location = New System.Drawing.Point(267, 598)
        txtKias20.Font = New Font(txtKias20.Font.FontFamily, 8, FontStyle.Regular)
        txtKias20.Width = 42

        lblAlt20.Location = New System.Drawing.Point(312, 598)
        lblAlt20.Font = New Font(lblAlt20.Font.FontFamily, 8, FontStyle.Regular)
        lblAlt20.Width = 40
        lblAlt20.Height = 12

        txtFuel20.Location = New System.Drawing.Point(356, 598)
        txtFuel20.Font = New Font(txtFuel20.Font.FontFamily, 8, FontStyle.Regular)
        txtFuel20.Width = 41

        txtFormation20.Location = New System.Drawing.Point(399, 598)
        txtFormation20.Font = New Font(txtFormation20.Font.FontFamily, 8, FontStyle.Regular)
        txtFormation20.Width = 44

        ' Waypoint row 21 at 613 is a 15-pixel step. Its labels end at 625, leaving five pixels
        ' above row 22 at 630, the widest gap between any two waypoint rows.
        lblAction21.Location = New System.Drawing.Point(44, 613)
        lblAction21.Font = New Font(lblAction21.Font.FontFamily, 8, FontStyle.Regular)
        lblAction21.Width = 56
        lblAction21.Height = 12

        lblTOS21.Location = New System.Drawing.Point(101, 613)
        lblTOS21.Font = New Font(lblTOS21.Font.FontFamily, 8, FontStyle.Regular)
        lblTOS21.Width = 80
        lblTOS21.Height = 12

        lblHdg21.Location = New System.Drawing.Point(180, 613)
        lblHdg21.Font = New Font(lblHdg21.Font.FontFamily, 8, FontStyle.Regular)
        lblHdg21.Width = 40
        lblHdg21.Height = 12

        lblDist21.Location = New System.Drawing.Point(223, 613)
        lblDist21.Font = New Font(lblDist21.Font.FontFamily, 8, FontStyle.Regular)
        lblDist21.Width = 40
        lblDist21.Height = 12

        txtKias21.Location = New System.Drawing.Point(267, 613)
        txtKias21.Font = New Font(txtKias21.Font.FontFamily, 8, FontStyle.Regular)
        txtKias21.Width = 42

        lblAlt21.Location = New System.Drawing.Point(312, 613)
        lblAlt21.Font = New Font(lblAlt21.Font.FontFamily, 8, FontStyle.Regular)
        lblAlt21.Width = 40
        lblAlt21.Height = 12

        txtFuel21.Location = New System.Drawing.Point(356, 613)
        txtFuel21.Font = New Font(txtFuel21.Font.FontFamily, 8, FontStyle.Regular)
        txtFuel21.Width = 41

        txtFormation21.Location = New System.Drawing.Point(399, 613)
        txtFormation21.Font = New Font(txtFormation21.Font.FontFamily, 8, FontStyle.Regular)
        txtFormation21.Width = 44


        ' The step into row 22 is 17 pixels (613 to 630), the largest in the table. Row 23 returns
        ' to a 15-pixel step at 645.
        lblAction22.Location = New System.Drawing.Point(44, 630)
        lblAction22.Font = New Font(lblAction22.Font.FontFamily, 8, FontStyle.Regular)
        lblAction22.Width = 56
        lblAction22.Height = 12

        lblTOS22.Location = New System.Drawing.Point(101, 630)
        lblTOS22.Font = New Font(lblTOS22.Font.FontFamily, 8, FontStyle.Regular)
        lblTOS22.Width = 80
        lblTOS22.Height = 12

        lblHdg22.Location = New System.Drawing.Point(180, 630)
        lblHdg22.Font = New Font(lblHdg22.Font.FontFamily, 8, FontStyle.Regular)
        lblHdg22.Width = 40
        lblHdg22.Height = 12

        lblDist22.Location = New System.Drawing.Point(223, 630)
        lblDist22.Font = New Font(lblDist22.Font.FontFamily, 8, FontStyle.Regular)
        lblDist22.Width = 40
        lblDist22.Height = 12

        txtKias22.Location = New System.Drawing.Point(267, 630)
        txtKias22.Font = New Font(txtKias22.Font.FontFamily, 8, FontStyle.Regular)
        txtKias22.Width = 42

        lblAlt22.Location = New System.Drawing.Point(312, 630)
        lblAlt22.Font = New Font(lblAlt22.Font.FontFamily, 8, FontStyle.Regular)
        lblAlt22.Width = 40
        lblAlt22.Height = 12

        txtFuel22.Location = New System.Drawing.Point(356, 630)
        txtFuel22.Font = New Font(txtFuel22.Font.FontFamily, 8, FontStyle.Regular)
        txtFuel22.Width = 41

        txtFormation22.Location = New System.Drawing.Point(399, 630)
        txtFormation22.Font = New Font(txtFormation22.Font.FontFamily, 8, FontStyle.Regular)
        txtFormation22.Width = 44


        ' Waypoint row 22's labels end at 642 (630 + 12), leaving three pixels above row 23.
        lblAction23.Location = New System.Drawing.Point(44, 645)
        lblAction23.Font = New Font(lblAction23.Font.FontFamily, 8, FontStyle.Regular)
        lblAction23.Width = 56
        lblAction23.Height = 12

        lblTOS23.Location = New System.Drawing.Point(101, 645)
        lblTOS23.Font = New Font(lblTOS23.Font.FontFamily, 8, FontStyle.Regular)
        lblTOS23.Width = 80
        lblTOS23.Height = 12

        lblHdg23.Location = New System.Drawing.Point(180, 645)
        lblHdg23.Font = New Font(lblHdg23.Font.FontFamily, 8, FontStyle.Regular)
        lblHdg23.Width = 40
        lblHdg23.Height = 12

        lblDist23.Location = New System.Drawing.Point(223, 645)
        lblDist23.Font = New Font(lblDist23.Font.FontFamily, 8, FontStyle.Regular)
        lblDist23.Width = 40
        lblDist23.Height = 12

        txtKias23.Location = New System.Drawing.Point(267, 645)
        txtKias23.Font = New Font(txtKias23.Font.FontFamily, 8, FontStyle.Regular)
        txtKias23.Width = 42

        lblAlt23.Location = New System.Drawing.Point(312, 645)
        lblAlt23.Font = New Font(lblAlt23.Font.FontFamily, 8, FontStyle.Regular)
        lblAlt23.Width = 40
        lblAlt23.Height = 12

        txtFuel23.Location = New System.Drawing.Point(356, 645)
        txtFuel23.Font = New Font(txtFuel23.Font.FontFamily, 8, FontStyle.Regular)
        txtFuel23.Width = 41

        txtFormation23.Location = New System.Drawing.Point(399, 645)
        txtFormation23.Font = New Font(txtFormation23.Font.FontFamily, 8, FontStyle.Regular)
        txtFormation23.Width = 44


        ' The last waypoint row starts at 661 and, at 12 pixels tall, ends at 673. That is the
        ' lowest edge any field in this layout reaches, so the card needs at least that much
        ' height for row 24 to show.
        lblAction24.Location = New System.Drawing.Point(44, 661)
        lblAction24.Font = New Font(lblAction24.Font.FontFamily, 8, FontStyle.Regular)
        lblAction24.Width = 56
        lblAction24.Height = 12

        ' Waypoint row 24 at 661 is a 16-pixel step from row 23 at 645.
        lblTOS24.Location = New System.Drawing.Point(101, 661)
        lblTOS24.Font = New Font(lblTOS24.Font.FontFamily, 8, FontStyle.Regular)
        lblTOS24.Width = 80
        lblTOS24.Height = 12

        lblHdg24.Location = New System.Drawing.Point(180, 661)
        lblHdg24.Font = New Font(lblHdg24.Font.FontFamily, 8, FontStyle.Regular)
        lblHdg24.Width = 40
        lblHdg24.Height = 12

        lblDist24.Location = New System.Drawing.Point(223, 661)
        lblDist24.Font = New Font(lblDist24.Font.FontFamily, 8, FontStyle.Regular)
        lblDist24.Width = 40
        lblDist24.Height = 12

        txtKias24.Location = New System.Drawing.Point(267, 661)
        txtKias24.Font = New Font(txtKias24.Font.FontFamily, 8, FontStyle.Regular)
        ' The text boxes in waypoint row 24 have no height set here, so where their lower edge
        ' falls depends on the height each already has.
        txtKias24.Width = 42

        lblAlt24.Location = New System.Drawing.Point(312, 661)
        lblAlt24.Font = New Font(lblAlt24.Font.FontFamily, 8, FontStyle.Regular)
        lblAlt24.Width = 40
        lblAlt24.Height = 12

        txtFuel24.Location = New System.Drawing.Point(356, 661)
        txtFuel24.Font = New Font(txtFuel24.Font.FontFamily, 8, FontStyle.Regular)
        txtFuel24.Width = 41

        txtFormation24.Location = New System.Drawing.Point(399, 661)
        txtFormation24.Font = New Font(txtFormation24.Font.FontFamily, 8, FontStyle.Regular)
        ' txtFormation24 is the last assignment in the method. Nothing after it resizes the card
        ' or its container, so this method only places fields within whatever size the card
        ' already has.
        txtFormation24.Width = 44


    End Sub


#End Region


End Class
