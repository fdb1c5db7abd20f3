Partial Public Class cntDataCard
    Inherits UserControl

#Region "Screen Adjustments"

    ''' <summary>
    ''' Places, sizes and sets the font of every field for the 1920-pixel right-hand layout. All
    ''' points are absolute pixels inside this control, and nothing here depends on its current
    ''' size, so running it again gives the same result. Most fields end on a shared right edge at x
    ''' = 1265 (1199 + 66, 1067 + 198, 1138 + 127, 1066 + 199), so widening one field pushes it past
    ''' the rest.
    ''' </summary>
    Private Sub SetScreen1920Right()

        ' The header row at y = 22 puts the callsign at 781 to 869, the package at 940 to 998 and
        ' the mission at 1070 to 1264. Each font here is built with size 12 in points, which is
        ' the unit this Font constructor uses by default. Only the family comes from the control's
        ' current font, and the style is always reset to Regular.
        lblCallsign1.Location = New Point(781, 22) : lblCallsign1.Font = New Font(lblCallsign1.Font.FontFamily, 12, FontStyle.Regular) : lblCallsign1.Width = 88 : lblCallsign1.Height = 18
        ' The package and mission labels take their family from lblCallsign1, which the line above
        ' has just rebuilt with its own family. All three header labels therefore end up in one
        ' family.
        lblPackage1.Location = New Point(940, 22) : lblPackage1.Font = New Font(lblCallsign1.Font.FontFamily, 12, FontStyle.Regular) : lblPackage1.Width = 58 : lblPackage1.Height = 18
        ' At 1070 + 194 = 1264 the mission label stops one pixel short of the shared right edge.
        ' It also starts three pixels right of the 1067 column that the rows below use.
        lblMission.Location = New Point(1070, 22) : lblMission.Font = New Font(lblCallsign1.Font.FontFamily, 12, FontStyle.Regular) : lblMission.Width = 194 : lblMission.Height = 18

        'T/O Data
        lblTOSpec.Location = New Point(1067, 45) : lblTOSpec.Font = New Font(lblTOSpec.Font.FontFamily, 12, FontStyle.Regular) : lblTOSpec.Width = 63 : lblTOSpec.Height = 18
        ' These three edit controls lie over the T/O spec and internal fuel labels. numPitch spans
        ' 1035 to 1073, cboAB spans 1072 to 1152, and the button spans 1150 to 1214, past
        ' lblIntFuel at 1199.
        numPitch.Location = New Point(1035, 41) : numPitch.Font = New Font(numPitch.Font.FontFamily, 12, FontStyle.Regular) : numPitch.Width = 38 : numPitch.Height = 20
        ' cboAB ends at 41 + 22 = 63 and numPitch ends at 41 + 20 = 61, so both stay clear of the
        ' next row, which starts at 66.
        cboAB.Location = New Point(1072, 41) : cboAB.Font = New Font(cboAB.Font.FontFamily, 12, FontStyle.Regular) : cboAB.Width = 80 : cboAB.Height = 22
        ' The button takes its family from cboAB, rebuilt on the line above. With y = 40 and a
        ' height of 28, its bottom is at 68, two pixels into the row that starts at 66. There it
        ' lies over the left 15 px of lblTOFuel (1199 to 1214).
        btnToSpecSel.Location = New Point(1150, 40) : btnToSpecSel.Font = New Font(cboAB.Font.FontFamily, 12, FontStyle.Regular) : btnToSpecSel.Width = 64 : btnToSpecSel.Height = 28
        ' The fuel column at x = 1199 holds this label and the four fields below it: lblTOFuel,
        ' txtSetFuel, txtJoker and txtBingo. All five are 66 wide, so changing one width without
        ' the others breaks the 1265 edge.
        lblIntFuel.Location = New Point(1199, 45) : lblIntFuel.Font = New Font(lblIntFuel.Font.FontFamily, 12, FontStyle.Regular) : lblIntFuel.Width = 66 : lblIntFuel.Height = 18

        ' Rows are 22 px apart (66, 88, 110, 132) with 18 px heights, which leaves a 4 px gap. A
        ' taller height or font makes adjacent rows touch.
        lblAA.Location = New Point(703, 66) : lblAA.Font = New Font(lblAA.Font.FontFamily, 12, FontStyle.Regular) : lblAA.Width = 230 : lblAA.Height = 18
        ' Gross weight uses the same 940 start and 58 width as the package label. The middle
        ' column therefore runs from 940 to 998 on every row down to y = 88.
        lblGrossWgt.Location = New Point(940, 66) : lblGrossWgt.Font = New Font(lblGrossWgt.Font.FontFamily, 12, FontStyle.Regular) : lblGrossWgt.Width = 58 : lblGrossWgt.Height = 18
        ' lblRotation copies lblTOSpec's start and width (1067 and 63) and ends at 1130, leaving
        ' open space up to the fuel column at 1199.
        lblRotation.Location = New Point(1067, 66) : lblRotation.Font = New Font(lblRotation.Font.FontFamily, 12, FontStyle.Regular) : lblRotation.Width = 63 : lblRotation.Height = 18
        lblTOFuel.Location = New Point(1199, 66) : lblTOFuel.Font = New Font(lblTOFuel.Font.FontFamily, 12, FontStyle.Regular) : lblTOFuel.Width = 66 : lblTOFuel.Height = 18

        ' The AA and AG labels span 703 to 933, which leaves 7 px before the 940 column.
        lblAG.Location = New Point(703, 88) : lblAG.Font = New Font(lblAG.Font.FontFamily, 12, FontStyle.Regular) : lblAG.Width = 230 : lblAG.Height = 18
        lblDrag.Location = New Point(940, 88) : lblDrag.Font = New Font(lblDrag.Font.FontFamily, 12, FontStyle.Regular) : lblDrag.Width = 58 : lblDrag.Height = 18
        ' lblRefusal keeps the 1067 start and 63 width shared by lblTOSpec, lblRotation and
        ' lblSolderaP, so this column ends at 1130 on each of these rows.
        lblRefusal.Location = New Point(1067, 88) : lblRefusal.Font = New Font(lblRefusal.Font.FontFamily, 12, FontStyle.Regular) : lblRefusal.Width = 63 : lblRefusal.Height = 18
        ' txtSetFuel is an edit field, but it gets the same 66 by 18 geometry as the fuel labels,
        ' so its edges line up with theirs.
        txtSetFuel.Location = New Point(1199, 88) : txtSetFuel.Font = New Font(txtSetFuel.Font.FontFamily, 12, FontStyle.Regular) : txtSetFuel.Width = 66 : txtSetFuel.Height = 18

        ' The ECM and tanks lines span 703 to 869, which is 64 px narrower than the AA and AG
        ' lines above.
        lblECM.Location = New Point(703, 110) : lblECM.Font = New Font(lblECM.Font.FontFamily, 12, FontStyle.Regular) : lblECM.Width = 166 : lblECM.Height = 18
        ' At a width of 59, the ALOW and MSL boxes end at 999, one pixel past the 998 edge of the
        ' labels above them.
        txtALOW.Location = New Point(940, 110) : txtALOW.Font = New Font(txtALOW.Font.FontFamily, 12, FontStyle.Regular) : txtALOW.Width = 59 : txtALOW.Height = 18
        lblSolderaP.Location = New Point(1067, 110) : lblSolderaP.Font = New Font(lblSolderaP.Font.FontFamily, 12, FontStyle.Regular) : lblSolderaP.Width = 63 : lblSolderaP.Height = 18
        ' txtJoker reads its family from txtBingo before txtBingo's own font is rebuilt further
        ' down. That rebuild changes only size and style, so the family comes out the same
        ' whichever line runs first.
        txtJoker.Location = New Point(1199, 110) : txtJoker.Font = New Font(txtBingo.Font.FontFamily, 12, FontStyle.Regular) : txtJoker.Width = 66 : txtJoker.Height = 18

        lblTanks.Location = New Point(703, 132) : lblTanks.Font = New Font(lblTanks.Font.FontFamily, 12, FontStyle.Regular) : lblTanks.Width = 166 : lblTanks.Height = 18
        txtMSL.Location = New Point(940, 132) : txtMSL.Font = New Font(txtMSL.Font.FontFamily, 12, FontStyle.Regular) : txtMSL.Width = 59 : txtMSL.Height = 18
        ' lblSolderaClimb breaks the 1067 column. It starts at 1064 and, at a width of 72, ends at
        ' 1136, six pixels past the 1130 edge of the labels above it.
        lblSolderaClimb.Location = New Point(1064, 132) : lblSolderaClimb.Font = New Font(lblSolderaClimb.Font.FontFamily, 12, FontStyle.Regular) : lblSolderaClimb.Width = 72 : lblSolderaClimb.Height = 18
        txtBingo.Location = New Point(1199, 132) : txtBingo.Font = New Font(txtBingo.Font.FontFamily, 12, FontStyle.Regular) : txtBingo.Width = 66 : txtBingo.Height = 18

        ' Each target row splits into a primary field from 730 to 999 and a secondary field from
        ' 1067 to 1265, with a 68 px gap between them.
        txtTGT_Pri.Location = New Point(730, 155) : txtTGT_Pri.Font = New Font(txtTGT_Pri.Font.FontFamily, 12, FontStyle.Regular) : txtTGT_Pri.Width = 269 : txtTGT_Pri.Height = 18
        txtTGT_Sec.Location = New Point(1067, 155) : txtTGT_Sec.Font = New Font(txtTGT_Sec.Font.FontFamily, 12, FontStyle.Regular) : txtTGT_Sec.Width = 198 : txtTGT_Sec.Height = 18

        ' The DMPI row sits 21 px below the target row (155 to 176), while the next step, to the
        ' lat/long row at 198, is 22 px.
        txtDMPI_Pri.Location = New Point(730, 176) : txtDMPI_Pri.Font = New Font(txtDMPI_Pri.Font.FontFamily, 12, FontStyle.Regular) : txtDMPI_Pri.Width = 269 : txtDMPI_Pri.Height = 18
        txtDMPI_Sec.Location = New Point(1067, 176) : txtDMPI_Sec.Font = New Font(txtDMPI_Sec.Font.FontFamily, 12, FontStyle.Regular) : txtDMPI_Sec.Width = 198 : txtDMPI_Sec.Height = 18

        txtLatLong_Pri.Location = New Point(730, 198) : txtLatLong_Pri.Font = New Font(txtLatLong_Pri.Font.FontFamily, 12, FontStyle.Regular) : txtLatLong_Pri.Width = 269 : txtLatLong_Pri.Height = 18
        txtLatLong_Sec.Location = New Point(1067, 198) : txtLatLong_Sec.Font = New Font(txtLatLong_Sec.Font.FontFamily, 12, FontStyle.Regular) : txtLatLong_Sec.Width = 198 : txtLatLong_Sec.Height = 18

        ' The six EWS fields run left to right from 749 to 1188 + 77 = 1265 and end on the shared
        ' right edge.
        txtEws1.Location = New Point(749, 221) : txtEws1.Font = New Font(txtEws1.Font.FontFamily, 12, FontStyle.Regular) : txtEws1.Width = 60 : txtEws1.Height = 13
        ' The gaps between the EWS boxes are 21, 20, 21, 23 and 22 px (809 to 830, 894 to 914, 978
        ' to 999, 1063 to 1086 and 1166 to 1188). Their 13 px height puts their bottom at 234,
        ' clear of the weapon controls that start at 237.
        txtEws2.Location = New Point(830, 221) : txtEws2.Font = New Font(txtEws2.Font.FontFamily, 12, FontStyle.Regular) : txtEws2.Width = 64 : txtEws2.Height = 13
        txtEws3.Location = New Point(914, 221) : txtEws3.Font = New Font(txtEws3.Font.FontFamily, 12, FontStyle.Regular) : txtEws3.Width = 64 : txtEws3.Height = 13
        txtEws4.Location = New Point(999, 221) : txtEws4.Font = New Font(txtEws4.Font.FontFamily, 12, FontStyle.Regular) : txtEws4.Width = 64 : txtEws4.Height = 13
        txtEws5.Location = New Point(1086, 221) : txtEws5.Font = New Font(txtEws5.Font.FontFamily, 12, FontStyle.Regular) : txtEws5.Width = 80 : txtEws5.Height = 13
        txtEws6.Location = New Point(1188, 221) : txtEws6.Font = New Font(txtEws6.Font.FontFamily, 12, FontStyle.Regular) : txtEws6.Width = 77 : txtEws6.Height = 13

        ' For each setting, the text box, the combo and the button share one area. The combo
        ' starts at 738 like the text box, and the button runs from 807 to 807 + 64 = 871, over
        ' the fuse column at 833. This method sets no Visible or z-order, so the control on top
        ' covers the others.
        txtWpn_SubMode1.Location = New Point(738, 253) : txtWpn_SubMode1.Font = New Font(txtWpn_SubMode1.Font.FontFamily, 12, FontStyle.Regular) : txtWpn_SubMode1.Width = 50 : txtWpn_SubMode1.Height = 18
        ' The combo is 70 wide against the text box's 50 and starts 5 px higher (248 against 253).
        ' When the combo is on top, it therefore covers the whole text box from 738 to 788.
        cboSubMode1.Location = New Point(738, 248) : cboSubMode1.Font = New Font(cboSubMode1.Font.FontFamily, 12, FontStyle.Regular) : cboSubMode1.Width = 70 : cboSubMode1.Height = 22
        ' btnSubMode1 reads its family from btnFuse1, whose font is rebuilt a few lines below with
        ' only a new size and style, so the order does not change the family. Its bottom at 247 +
        ' 28 = 275 reaches past the arm-delay row at 266, over the left part of txtWpn_ArmDly1.
        btnSubMode1.Location = New Point(807, 247) : btnSubMode1.Font = New Font(btnFuse1.Font.FontFamily, 12, FontStyle.Regular) : btnSubMode1.Width = 64 : btnSubMode1.Height = 28
        ' The fuse column at 833 holds four fields, each 42 wide (to 875), in rows 243, 266, 288
        ' and 309. The steps between those rows are 23, 22 and 21 px.
        txtWpn_Fuse1.Location = New Point(833, 243) : txtWpn_Fuse1.Font = New Font(txtWpn_Fuse1.Font.FontFamily, 12, FontStyle.Regular) : txtWpn_Fuse1.Width = 42 : txtWpn_Fuse1.Height = 18
        ' cboFuze1 starts one pixel right of its text box (834 against 833). It ends at 904, one
        ' pixel past btnFuse1's start at 903.
        cboFuze1.Location = New Point(834, 238) : cboFuze1.Font = New Font(cboFuze1.Font.FontFamily, 12, FontStyle.Regular) : cboFuze1.Width = 70 : cboFuze1.Height = 22
        ' btnFuse1 spans 903 to 967 across and 237 to 265 down. It therefore covers the left part
        ' of txtWpn_SGLPAIR1 (939 to 978) and of cboSGL_PAIR1, and it stops one pixel above the
        ' ripple row at 266.
        btnFuse1.Location = New Point(903, 237) : btnFuse1.Font = New Font(btnFuse1.Font.FontFamily, 12, FontStyle.Regular) : btnFuse1.Width = 64 : btnFuse1.Height = 28
        txtWpn_ArmDly1.Location = New Point(833, 266) : txtWpn_ArmDly1.Font = New Font(txtWpn_ArmDly1.Font.FontFamily, 12, FontStyle.Regular) : txtWpn_ArmDly1.Width = 42 : txtWpn_ArmDly1.Height = 18
        txtWpn_BA1.Location = New Point(833, 288) : txtWpn_BA1.Font = New Font(txtWpn_BA1.Font.FontFamily, 12, FontStyle.Regular) : txtWpn_BA1.Width = 42 : txtWpn_BA1.Height = 18
        txtWpn_RelAngle1.Location = New Point(833, 309) : txtWpn_RelAngle1.Font = New Font(txtWpn_RelAngle1.Font.FontFamily, 12, FontStyle.Regular) : txtWpn_RelAngle1.Width = 42 : txtWpn_RelAngle1.Height = 18
        ' The SGL/PAIR column at 939 is 39 wide here (ending at 978), while the matching column in
        ' the second block is 44 wide.
        txtWpn_SGLPAIR1.Location = New Point(939, 243) : txtWpn_SGLPAIR1.Font = New Font(txtWpn_SGLPAIR1.Font.FontFamily, 12, FontStyle.Regular) : txtWpn_SGLPAIR1.Width = 39 : txtWpn_SGLPAIR1.Height = 18
        cboSGL_PAIR1.Location = New Point(939, 238) : cboSGL_PAIR1.Font = New Font(cboSGL_PAIR1.Font.FontFamily, 12, FontStyle.Regular) : cboSGL_PAIR1.Width = 70 : cboSGL_PAIR1.Height = 22
        ' btnSGL_PAIR1 runs from 1008 to 1072 at y = 237, so it reaches over the second block's
        ' sub-mode text box and combo, which start at 1024.
        btnSGL_PAIR1.Location = New Point(1008, 237) : btnSGL_PAIR1.Font = New Font(btnSGL_PAIR1.Font.FontFamily, 12, FontStyle.Regular) : btnSGL_PAIR1.Width = 64 : btnSGL_PAIR1.Height = 28
        txtWpn_Ripple1.Location = New Point(939, 266) : txtWpn_Ripple1.Font = New Font(txtWpn_Ripple1.Font.FontFamily, 12, FontStyle.Regular) : txtWpn_Ripple1.Width = 39 : txtWpn_Ripple1.Height = 18
        txtWpn_Space1.Location = New Point(939, 288) : txtWpn_Space1.Font = New Font(txtWpn_Space1.Font.FontFamily, 12, FontStyle.Regular) : txtWpn_Space1.Width = 39 : txtWpn_Space1.Height = 18
        ' The LST boxes are 22 high instead of 18, so 309 + 22 = 331 ends one pixel above the
        ' attack-type row at 332.
        txtLaserLST1.Location = New Point(939, 309) : txtLaserLST1.Font = New Font(txtLaserLST1.Font.FontFamily, 12, FontStyle.Regular) : txtLaserLST1.Width = 39 : txtLaserLST1.Height = 22

        ' The second block starts at 1024, which is 286 px right of the first. Its fuse column,
        ' however, is 290 px right (833 to 1123) and its SGL/PAIR text box 282 px right (939 to
        ' 1221). Adding a single offset to every x therefore does not move one block onto the
        ' other.
        txtWpn_SubMode2.Location = New Point(1024, 253) : txtWpn_SubMode2.Font = New Font(txtWpn_SubMode2.Font.FontFamily, 12, FontStyle.Regular) : txtWpn_SubMode2.Width = 50 : txtWpn_SubMode2.Height = 18
        cboSubMode2.Location = New Point(1024, 248) : cboSubMode2.Font = New Font(cboSubMode2.Font.FontFamily, 12, FontStyle.Regular) : cboSubMode2.Width = 70 : cboSubMode2.Height = 22
        ' btnSubMode2 runs from 1093 to 1157, over the left part of the fuse controls at 1123. Its
        ' bottom at 275 reaches into the arm-delay row at 266.
        btnSubMode2.Location = New Point(1093, 247) : btnSubMode2.Font = New Font(btnSubMode2.Font.FontFamily, 12, FontStyle.Regular) : btnSubMode2.Width = 64 : btnSubMode2.Height = 28
        txtWpn_Fuse2.Location = New Point(1123, 243) : txtWpn_Fuse2.Font = New Font(txtWpn_Fuse2.Font.FontFamily, 12, FontStyle.Regular) : txtWpn_Fuse2.Width = 43 : txtWpn_Fuse2.Height = 18
        cboFuze2.Location = New Point(1123, 238) : cboFuze2.Font = New Font(cboFuze2.Font.FontFamily, 12, FontStyle.Regular) : cboFuze2.Width = 70 : cboFuze2.Height = 22
        ' btnFuse2 (1189 to 1253) lies over the SGL/PAIR combo at 1196 and the text box at 1221.
        ' It starts 66 px after its fuse combo, whereas btnFuse1 starts 69 px after cboFuze1.
        btnFuse2.Location = New Point(1189, 237) : btnFuse2.Font = New Font(btnFuse2.Font.FontFamily, 12, FontStyle.Regular) : btnFuse2.Width = 64 : btnFuse2.Height = 28
        txtWpn_ArmDly2.Location = New Point(1123, 266) : txtWpn_ArmDly2.Font = New Font(txtWpn_ArmDly2.Font.FontFamily, 12, FontStyle.Regular) : txtWpn_ArmDly2.Width = 43 : txtWpn_ArmDly2.Height = 18
        txtWpn_BA2.Location = New Point(1123, 288) : txtWpn_BA2.Font = New Font(txtWpn_BA2.Font.FontFamily, 12, FontStyle.Regular) : txtWpn_BA2.Width = 43 : txtWpn_BA2.Height = 18
        txtWpn_RelAngle2.Location = New Point(1123, 309) : txtWpn_RelAngle2.Font = New Font(txtWpn_RelAngle2.Font.FontFamily, 12, FontStyle.Regular) : txtWpn_RelAngle2.Width = 43 : txtWpn_RelAngle2.Height = 18
        ' This text box ends at 1221 + 44 = 1265, on the shared edge. The combo on the next line
        ' starts 25 px further left and ends at 1266.
        txtWpn_SGLPAIR2.Location = New Point(1221, 243) : txtWpn_SGLPAIR2.Font = New Font(txtWpn_SGLPAIR2.Font.FontFamily, 12, FontStyle.Regular) : txtWpn_SGLPAIR2.Width = 44 : txtWpn_SGLPAIR2.Height = 18
        cboSGL_PAIR2.Location = New Point(1196, 238) : cboSGL_PAIR2.Font = New Font(cboSGL_PAIR2.Font.FontFamily, 12, FontStyle.Regular) : cboSGL_PAIR2.Width = 70 : cboSGL_PAIR2.Height = 22
        ' Unlike btnSGL_PAIR1, this button sits under its combo instead of beside it. Placed
        ' beside, it would start at 1196 + 70 = 1266, just past the shared right edge at 1265.
        btnSGL_PAIR2.Location = New Point(1196, 260) : btnSGL_PAIR2.Font = New Font(btnSGL_PAIR2.Font.FontFamily, 12, FontStyle.Regular) : btnSGL_PAIR2.Width = 70 : btnSGL_PAIR2.Height = 28
        ' btnSGL_PAIR2 spans 260 to 288 down, so it lies over this ripple box (266 to 284) and
        ' ends at the top of the space row at 288.
        txtWpn_Ripple2.Location = New Point(1221, 266) : txtWpn_Ripple2.Font = New Font(txtWpn_Ripple2.Font.FontFamily, 12, FontStyle.Regular) : txtWpn_Ripple2.Width = 44 : txtWpn_Ripple2.Height = 18
        txtWpn_Space2.Location = New Point(1221, 288) : txtWpn_Space2.Font = New Font(txtWpn_Space2.Font.FontFamily, 12, FontStyle.Regular) : txtWpn_Space2.Width = 44 : txtWpn_Space2.Height = 18
        ' Like its first-block partner, this LST box ends at y = 331. Its right edge at 1221 + 44
        ' = 1265 also keeps the shared edge.
        txtLaserLST2.Location = New Point(1221, 309) : txtLaserLST2.Font = New Font(txtLaserLST2.Font.FontFamily, 12, FontStyle.Regular) : txtLaserLST2.Width = 44 : txtLaserLST2.Height = 22

        ' Each laser-code box starts left of its block's sub-mode column (720 against 738, and
        ' 1020 against 1024). Both sit on the same 309 row as the RelAngle and LST fields.
        txtLaserCode1.Location = New Point(720, 309) : txtLaserCode1.Font = New Font(txtLaserCode1.Font.FontFamily, 12, FontStyle.Regular) : txtLaserCode1.Width = 40 : txtLaserCode1.Height = 22
        txtLaserCode2.Location = New Point(1020, 309) : txtLaserCode2.Font = New Font(txtLaserCode2.Font.FontFamily, 12, FontStyle.Regular) : txtLaserCode2.Width = 40 : txtLaserCode2.Height = 22

        ' The attack-type box has the same point and width as btnPopUp, so both span 667 to 727.
        txtWpn_AttackType.Location = New Point(667, 332) : txtWpn_AttackType.Font = New Font(txtWpn_AttackType.Font.FontFamily, 12, FontStyle.Regular) : txtWpn_AttackType.Width = 60 : txtWpn_AttackType.Height = 18
        ' txtWpn_AttackType and btnPopUp share the point (667, 332). The four attack-type buttons
        ' are stacked 21 px apart and keep their existing height and font. Only their position and
        ' width change here.
        btnPopUp.Location = New Point(667, 332) : btnPopUp.Width = 60
        btnHADB.Location = New Point(667, 353) : btnHADB.Width = 60
        ' btnTOSS spans 667 to 727 at y = 374, and btnToggleRange starts at 710 on the same y. The
        ' toggle therefore lies over the last 17 px of this button.
        btnTOSS.Location = New Point(667, 374) : btnTOSS.Width = 60
        btnNone.Location = New Point(667, 395) : btnNone.Width = 60
        ' This is a 20 px square that ends at 710 + 20 = 730, exactly where lblVIPrng begins, so a
        ' larger size would cover the range label.
        btnToggleRange.Location = New Point(710, 374) : btnToggleRange.Height = 20 : btnToggleRange.Width = 20

        ' lblPullHdg and the five labels below it form a right-hand column from 1138 to 1265, 127
        ' wide, in rows 332 to 442. This VIP/VRP label takes the same 127 width on the left, from
        ' 730 to 857.
        lblVipVrp.Location = New Point(730, 332) : lblVipVrp.Font = New Font(lblVipVrp.Font.FontFamily, 12, FontStyle.Regular) : lblVipVrp.Width = 127 : lblVipVrp.Height = 18
        lblPullHdg.Location = New Point(1138, 332) : lblPullHdg.Font = New Font(lblPullHdg.Font.FontFamily, 12, FontStyle.Regular) : lblPullHdg.Width = 127 : lblPullHdg.Height = 18

        ' The bearing, range and elevation grid uses columns at 730, 878, 940 and 1002, each
        ' starting about 3 px after the one before ends (730 + 145 = 875).
        lblVIPbrg.Location = New Point(730, 354) : lblVIPbrg.Font = New Font(lblVIPbrg.Font.FontFamily, 12, FontStyle.Regular) : lblVIPbrg.Width = 145 : lblVIPbrg.Height = 18
        ' The OA1 and OA2 columns are 58 wide and the PUP column is 61, so the grid ends at 1063,
        ' 75 px short of the right-hand column at 1138.
        lblOA1brg.Location = New Point(878, 354) : lblOA1brg.Font = New Font(lblOA1brg.Font.FontFamily, 12, FontStyle.Regular) : lblOA1brg.Width = 58 : lblOA1brg.Height = 18
        lblOA2brg.Location = New Point(940, 354) : lblOA2brg.Font = New Font(lblOA2brg.Font.FontFamily, 12, FontStyle.Regular) : lblOA2brg.Width = 58 : lblOA2brg.Height = 18
        lblPUPbrg.Location = New Point(1002, 354) : lblPUPbrg.Font = New Font(lblPUPbrg.Font.FontFamily, 12, FontStyle.Regular) : lblPUPbrg.Width = 61 : lblPUPbrg.Height = 18
        lblClimb.Location = New Point(1138, 354) : lblClimb.Font = New Font(lblClimb.Font.FontFamily, 12, FontStyle.Regular) : lblClimb.Width = 127 : lblClimb.Height = 18

        ' The range row repeats the bearing row's x values and widths exactly, 22 px lower.
        lblVIPrng.Location = New Point(730, 376) : lblVIPrng.Font = New Font(lblVIPrng.Font.FontFamily, 12, FontStyle.Regular) : lblVIPrng.Width = 145 : lblVIPrng.Height = 18
        lblOA1rng.Location = New Point(878, 376) : lblOA1rng.Font = New Font(lblOA1rng.Font.FontFamily, 12, FontStyle.Regular) : lblOA1rng.Width = 58 : lblOA1rng.Height = 18
        lblOA2rng.Location = New Point(940, 376) : lblOA2rng.Font = New Font(lblOA2rng.Font.FontFamily, 12, FontStyle.Regular) : lblOA2rng.Width = 58 : lblOA2rng.Height = 18
        lblPUPrng.Location = New Point(1002, 376) : lblPUPrng.Font = New Font(lblPUPrng.Font.FontFamily, 12, FontStyle.Regular) : lblPUPrng.Width = 61 : lblPUPrng.Height = 18
        lblDA.Location = New Point(1138, 376) : lblDA.Font = New Font(lblDA.Font.FontFamily, 12, FontStyle.Regular) : lblDA.Width = 127 : lblDA.Height = 18

        lblVIPelv.Location = New Point(730, 398) : lblVIPelv.Font = New Font(lblVIPelv.Font.FontFamily, 12, FontStyle.Regular) : lblVIPelv.Width = 145 : lblVIPelv.Height = 18
        lblOA1elv.Location = New Point(878, 398) : lblOA1elv.Font = New Font(lblOA1elv.Font.FontFamily, 12, FontStyle.Regular) : lblOA1elv.Width = 58 : lblOA1elv.Height = 18
        lblOA2elv.Location = New Point(940, 398) : lblOA2elv.Font = New Font(lblOA2elv.Font.FontFamily, 12, FontStyle.Regular) : lblOA2elv.Width = 58 : lblOA2elv.Height = 18
        lblPUPelv.Location = New Point(1002, 398) : lblPUPelv.Font = New Font(lblPUPelv.Font.FontFamily, 12, FontStyle.Regular) : lblPUPelv.Width = 61 : lblPUPelv.Height = 18
        lblTurn.Location = New Point(1138, 398) : lblTurn.Font = New Font(lblTurn.Font.FontFamily, 12, FontStyle.Regular) : lblTurn.Width = 127 : lblTurn.Height = 18

        ' The last two rows have no 878 column. lblIngrHgt covers 730 to 875, and the release
        ' fields start at 940.
        lblIngrHgt.Location = New Point(730, 420) : lblIngrHgt.Font = New Font(lblIngrHgt.Font.FontFamily, 12, FontStyle.Regular) : lblIngrHgt.Width = 145 : lblIngrHgt.Height = 18
        ' lblRelHgt spans 940 to 1063, covering both the OA2 and PUP columns. It reads its family
        ' from lblRelSpd, whose font is rebuilt a few lines below with only a new size and style.
        lblRelHgt.Location = New Point(940, 420) : lblRelHgt.Font = New Font(lblRelSpd.Font.FontFamily, 12, FontStyle.Regular) : lblRelHgt.Width = 123 : lblRelHgt.Height = 18
        lblAttHed.Location = New Point(1138, 420) : lblAttHed.Font = New Font(lblAttHed.Font.FontFamily, 12, FontStyle.Regular) : lblAttHed.Width = 127 : lblAttHed.Height = 18

        lblIngrSpd.Location = New Point(730, 442) : lblIngrSpd.Font = New Font(lblIngrSpd.Font.FontFamily, 12, FontStyle.Regular) : lblIngrSpd.Width = 145 : lblIngrSpd.Height = 18
        lblRelSpd.Location = New Point(940, 442) : lblRelSpd.Font = New Font(lblRelSpd.Font.FontFamily, 12, FontStyle.Regular) : lblRelSpd.Width = 123 : lblRelSpd.Height = 18
        lblTGTHUD.Location = New Point(1138, 442) : lblTGTHUD.Font = New Font(lblTGTHUD.Font.FontFamily, 12, FontStyle.Regular) : lblTGTHUD.Width = 127 : lblTGTHUD.Height = 18

        ' These buttons are only moved, and they keep their existing size and font.
        btnSetTanker1.Location = New Point(715, 488)
        ' The combo and the text box two lines below share almost the same slot (730 to 876 and
        ' 730 to 875). The button at 876 starts where the combo ends (730 + 146).
        cboTanker1.Location = New Point(730, 484) : cboTanker1.Font = New Font(cboTanker2.Font.FontFamily, 12, FontStyle.Regular) : cboTanker1.Width = 146
        ' The line above takes cboTanker1's family from cboTanker2, which the tanker 2 row
        ' rebuilds with only a new size and style. btnTanker1 spans 876 to 938 across and 485 to
        ' 507 down. It covers txtTanker1_TCN (878 to 936) and lies 2 px over cboTanker2, which
        ' starts at 505.
        btnTanker1.Location = New Point(876, 485) : btnTanker1.Width = 62 : btnTanker1.Height = 22
        ' The tanker, AWACS, JSTAR and FAC rows use the column starts 730, 878, 940, 1002 and
        ' 1066. These match the bearing, range and elevation columns above, so those columns must
        ' move together.
        txtTanker1.Location = New Point(730, 486) : txtTanker1.Font = New Font(txtTanker1.Font.FontFamily, 12, FontStyle.Regular) : txtTanker1.Width = 145
        ' The TCN and UHF boxes (58 wide) and the Loc box (61 wide) repeat the OA1, OA2 and PUP
        ' widths of the grid above.
        txtTanker1_TCN.Location = New Point(878, 486) : txtTanker1_TCN.Font = New Font(txtTanker1_TCN.Font.FontFamily, 12, FontStyle.Regular) : txtTanker1_TCN.Width = 58
        txtTanker1_UHF.Location = New Point(940, 486) : txtTanker1_UHF.Font = New Font(txtTanker1_UHF.Font.FontFamily, 12, FontStyle.Regular) : txtTanker1_UHF.Width = 58
        txtTanker1_Loc.Location = New Point(1002, 486) : txtTanker1_Loc.Font = New Font(txtTanker1_Loc.Font.FontFamily, 12, FontStyle.Regular) : txtTanker1_Loc.Width = 61
        ' The notes box starts at 1066 rather than 1067 and, at a width of 199, ends on the shared
        ' 1265 edge.
        txtTanker1_Notes.Location = New Point(1066, 486) : txtTanker1_Notes.Font = New Font(txtTanker1_Notes.Font.FontFamily, 12, FontStyle.Regular) : txtTanker1_Notes.Width = 199

        ' The step from the tanker 1 row depends on the control. It is 22 for the set button (488
        ' to 510) and for the button (485 to 507), 21 for the combo (484 to 505) and 23 for the
        ' text fields (486 to 509).
        btnSetTanker2.Location = New Point(715, 510)
        cboTanker2.Location = New Point(730, 505) : cboTanker2.Font = New Font(cboTanker2.Font.FontFamily, 12, FontStyle.Regular) : cboTanker2.Width = 146
        ' btnTanker2 ends at 507 + 22 = 529, two pixels above the AWACS row at 531.
        btnTanker2.Location = New Point(876, 507) : btnTanker2.Width = 62 : btnTanker2.Height = 22
        txtTanker2.Location = New Point(730, 509) : txtTanker2.Font = New Font(txtTanker2.Font.FontFamily, 12, FontStyle.Regular) : txtTanker2.Width = 145
        txtTanker2_TCN.Location = New Point(878, 509) : txtTanker2_TCN.Font = New Font(txtTanker2_TCN.Font.FontFamily, 12, FontStyle.Regular) : txtTanker2_TCN.Width = 58
        txtTanker2_UHF.Location = New Point(940, 509) : txtTanker2_UHF.Font = New Font(txtTanker2_UHF.Font.FontFamily, 12, FontStyle.Regular) : txtTanker2_UHF.Width = 58
        txtTanker2_Loc.Location = New Point(1002, 509) : txtTanker2_Loc.Font = New Font(txtTanker2_Loc.Font.FontFamily, 12, FontStyle.Regular) : txtTanker2_Loc.Width = 61
        txtTanker2_Notes.Location = New Point(1066, 509) : txtTanker2_Notes.Font = New Font(txtTanker2_Notes.Font.FontFamily, 12, FontStyle.Regular) : txtTanker2_Notes.Width = 199

        ' The AWACS, JSTAR and FAC rows have no combo or buttons, so only their five text boxes
        ' are placed. The rows step 22 px at a time (531, 553, 575).
        txtAWACS.Location = New Point(730, 531) : txtAWACS.Font = New Font(txtAWACS.Font.FontFamily, 12, FontStyle.Regular) : txtAWACS.Width = 145
        txtAWACS_TCN.Location = New Point(878, 531) : txtAWACS_TCN.Font = New Font(txtAWACS_TCN.Font.FontFamily, 12, FontStyle.Regular) : txtAWACS_TCN.Width = 58
        txtAWACS_UHF.Location = New Point(940, 531) : txtAWACS_UHF.Font = New Font(txtAWACS_UHF.Font.FontFamily, 12, FontStyle.Regular) : txtAWACS_UHF.Width = 58
        txtAWACS_Loc.Location = New Point(1002, 531) : txtAWACS_Loc.Font = New Font(txtAWACS_Loc.Font.FontFamily, 12, FontStyle.Regular) : txtAWACS_Loc.Width = 61
        txtAWACS_Notes.Location = New Point(1066, 531) : txtAWACS_Notes.Font = New Font(txtAWACS_Notes.Font.FontFamily, 12, FontStyle.Regular) : txtAWACS_Notes.Width = 199

        ' All five JSTAR boxes read their family from txtFAC, whose font is rebuilt a few lines
        ' below with only a new size and style. Their family therefore follows txtFAC's.
        txtJSTAR.Location = New Point(730, 553) : txtJSTAR.Font = New Font(txtFAC.Font.FontFamily, 12, FontStyle.Regular) : txtJSTAR.Width = 145
        txtJSTAR_TCN.Location = New Point(878, 553) : txtJSTAR_TCN.Font = New Font(txtFAC.Font.FontFamily, 12, FontStyle.Regular) : txtJSTAR_TCN.Width = 58
        txtJSTAR_UHF.Location = New Point(940, 553) : txtJSTAR_UHF.Font = New Font(txtFAC.Font.FontFamily, 12, FontStyle.Regular) : txtJSTAR_UHF.Width = 58
        txtJSTAR_Loc.Location = New Point(1002, 553) : txtJSTAR_Loc.Font = New Font(txtFAC.Font.FontFamily, 12, FontStyle.Regular) : txtJSTAR_Loc.Width = 61
        txtJSTAR_Notes.Location = New Point(1066, 553) : txtJSTAR_Notes.Font = New Font(txtFAC.Font.FontFamily, 12, FontStyle.Regular) : txtJSTAR_Notes.Width = 199

        txtFAC.Location = New Point(730, 575) : txtFAC.Font = New Font(txtFAC.Font.FontFamily, 12, FontStyle.Regular) : txtFAC.Width = 145
        ' The FAC boxes after txtFAC read txtFAC's family as well, which the line above has just
        ' rebuilt.
        txtFAC_TCN.Location = New Point(878, 575) : txtFAC_TCN.Font = New Font(txtFAC.Font.FontFamily, 12, FontStyle.Regular) : txtFAC_TCN.Width = 58
        txtFAC_UHF.Location = New Point(940, 575) : txtFAC_UHF.Font = New Font(txtFAC.Font.FontFamily, 12, FontStyle.Regular) : txtFAC_UHF.Width = 58
        txtFAC_Loc.Location = New Point(1002, 575) : txtFAC_Loc.Font = New Font(txtFAC.Font.FontFamily, 12, FontStyle.Regular) : txtFAC_Loc.Width = 61
        txtFAC_Notes.Location = New Point(1066, 575) : txtFAC_Notes.Font = New Font(txtFAC.Font.FontFamily, 12, FontStyle.Regular) : txtFAC_Notes.Width = 199

        ' The header labels get no font here, so they keep their current one. Each sits a couple
        ' of pixels right of the text boxes below it (1102 over 1100, 1135 over 1133).
        lblClassTT.Location = New Point(1006, 598) : lblClassTT.Width = 85 : lblClassTT.Height = 18
        ' lblClassTT spans 1006 to 1091, inside the class boxes' 1002 to 1097.
        lblMtrTT.Location = New Point(1102, 598) : lblMtrTT.Width = 26 : lblMtrTT.Height = 18
        lblFrTT.Location = New Point(1135, 598) : lblFrTT.Width = 29 : lblFrTT.Height = 18
        lblMarTT.Location = New Point(1171, 598) : lblMarTT.Width = 24 : lblMarTT.Height = 18
        lblDrTT.Location = New Point(1201, 598) : lblDrTT.Width = 28 : lblDrTT.Height = 18
        ' lblDorTT spans 1235 to 1263, inside the Dor boxes' 1233 to 1265.
        lblDorTT.Location = New Point(1235, 598) : lblDorTT.Width = 28 : lblDorTT.Height = 18
        ' The four threat-class rows are at 619, 641, 663 and 686, so the last step is 23 px
        ' instead of 22. The columns run class, Mtr, Fr, Mar, Dr and Dor, each starting about 3 px
        ' after the previous one ends (1002 + 95 = 1097, next at 1100).
        txtClass1.Location = New Point(1002, 619) : txtClass1.Font = New Font(txtClass1.Font.FontFamily, 12, FontStyle.Regular) : txtClass1.Width = 95
        ' These boxes get a location, width and font but no height, so the 22 px row spacing
        ' depends on their current height fitting within it.
        txtClass2.Location = New Point(1002, 641) : txtClass2.Font = New Font(txtClass2.Font.FontFamily, 12, FontStyle.Regular) : txtClass2.Width = 95
        txtClass3.Location = New Point(1002, 663) : txtClass3.Font = New Font(txtClass3.Font.FontFamily, 12, FontStyle.Regular) : txtClass3.Width = 95
        txtClass4.Location = New Point(1002, 686) : txtClass4.Font = New Font(txtClass4.Font.FontFamily, 12, FontStyle.Regular) : txtClass4.Width = 95
        ' The Mtr boxes span 1100 to 1130, Fr 1133 to 1166, Mar 1169 to 1196, Dr 1199 to 1230 and
        ' Dor 1233 to 1265. Each column starts 3 px after the previous one ends.
        txtMtr1.Location = New Point(1100, 619) : txtMtr1.Font = New Font(txtMtr1.Font.FontFamily, 12, FontStyle.Regular) : txtMtr1.Width = 30
        txtMtr2.Location = New Point(1100, 641) : txtMtr2.Font = New Font(txtMtr2.Font.FontFamily, 12, FontStyle.Regular) : txtMtr2.Width = 30
        txtMtr3.Location = New Point(1100, 663) : txtMtr3.Font = New Font(txtMtr3.Font.FontFamily, 12, FontStyle.Regular) : txtMtr3.Width = 30
        txtMtr4.Location = New Point(1100, 686) : txtMtr4.Font = New Font(txtMtr4.Font.FontFamily, 12, FontStyle.Regular) : txtMtr4.Width = 30
        txtFr1.Location = New Point(1133, 619) : txtFr1.Font = New Font(txtFr1.Font.FontFamily, 12, FontStyle.Regular) : txtFr1.Width = 33
        txtFr2.Location = New Point(1133, 641) : txtFr2.Font = New Font(txtFr2.Font.FontFamily, 12, FontStyle.Regular) : txtFr2.Width = 33
        txtFr3.Location = New Point(1133, 663) : txtFr3.Font = New Font(txtFr3.Font.FontFamily, 12, FontStyle.Regular) : txtFr3.Width = 33
        txtFr4.Location = New Point(1133, 686) : txtFr4.Font = New Font(txtFr4.Font.FontFamily, 12, FontStyle.Regular) : txtFr4.Width = 33
        txtMar1.Location = New Point(1169, 619) : txtMar1.Font = New Font(txtMar1.Font.FontFamily, 12, FontStyle.Regular) : txtMar1.Width = 27
        txtMar2.Location = New Point(1169, 641) : txtMar2.Font = New Font(txtMar2.Font.FontFamily, 12, FontStyle.Regular) : txtMar2.Width = 27
        txtMar3.Location = New Point(1169, 663) : txtMar3.Font = New Font(txtMar3.Font.FontFamily, 12, FontStyle.Regular) : txtMar3.Width = 27
        txtMar4.Location = New Point(1169, 686) : txtMar4.Font = New Font(txtMar4.Font.FontFamily, 12, FontStyle.Regular) : txtMar4.Width = 27
        ' The Dr column starts at 1199, the same x as the fuel column at the top of the card.
        txtDr1.Location = New Point(1199, 619) : txtDr1.Font = New Font(txtDr1.Font.FontFamily, 12, FontStyle.Regular) : txtDr1.Width = 31
        txtDr2.Location = New Point(1199, 641) : txtDr2.Font = New Font(txtDr2.Font.FontFamily, 12, FontStyle.Regular) : txtDr2.Width = 31
        txtDr3.Location = New Point(1199, 663) : txtDr3.Font = New Font(txtDr3.Font.FontFamily, 12, FontStyle.Regular) : txtDr3.Width = 31
        txtDr4.Location = New Point(1199, 686) : txtDr4.Font = New Font(txtDr4.Font.FontFamily, 12, FontStyle.Regular) : txtDr4.Width = 31
        ' At 1233 + 32 = 1265, the Dor boxes close the threat grid on the shared right edge.
        txtDor1.Location = New Point(1233, 619) : txtDor1.Font = New Font(txtDor1.Font.FontFamily, 12, FontStyle.Regular) : txtDor1.Width = 32
        txtDor2.Location = New Point(1233, 641) : txtDor2.Font = New Font(txtDor2.Font.FontFamily, 12, FontStyle.Regular) : txtDor2.Width = 32
        txtDor3.Location = New Point(1233, 663) : txtDor3.Font = New Font(txtDor3.Font.FontFamily, 12, FontStyle.Regular) : txtDor3.Width = 32
        txtDor4.Location = New Point(1233, 686) : txtDor4.Font = New Font(txtDor4.Font.FontFamily, 12, FontStyle.Regular) : txtDor4.Width = 32
        ' The ROE and extra lines fill the column beside the map down to y = 929. The map's bottom
        ' edge is at 598 + 351 = 949.
        txtRoe1.Location = New Point(1002, 730) : txtRoe1.Font = New Font(txtRoe1.Font.FontFamily, 12, FontStyle.Regular) : txtRoe1.Width = 262
        ' The first ROE line at 730 sits 44 px, or two row steps, below the last threat row at
        ' 686. The ROE rows then step 22 px, except 796 to 819, which is 23.
        txtRoe2.Location = New Point(1002, 752) : txtRoe2.Font = New Font(txtRoe2.Font.FontFamily, 12, FontStyle.Regular) : txtRoe2.Width = 262
        txtRoe3.Location = New Point(1002, 774) : txtRoe3.Font = New Font(txtRoe3.Font.FontFamily, 12, FontStyle.Regular) : txtRoe3.Width = 262
        txtRoe4.Location = New Point(1002, 796) : txtRoe4.Font = New Font(txtRoe4.Font.FontFamily, 12, FontStyle.Regular) : txtRoe4.Width = 262
        txtRoe5.Location = New Point(1002, 819) : txtRoe5.Font = New Font(txtRoe5.Font.FontFamily, 12, FontStyle.Regular) : txtRoe5.Width = 262
        ' The extra lines continue the ROE column with the same 22 px step from 819. They use the
        ' same 1002 start and 262 width.
        txtExtra1.Location = New Point(1002, 841) : txtExtra1.Font = New Font(txtExtra1.Font.FontFamily, 12, FontStyle.Regular) : txtExtra1.Width = 262
        txtExtra2.Location = New Point(1002, 863) : txtExtra2.Font = New Font(txtExtra2.Font.FontFamily, 12, FontStyle.Regular) : txtExtra2.Width = 262
        txtExtra3.Location = New Point(1002, 885) : txtExtra3.Font = New Font(txtExtra3.Font.FontFamily, 12, FontStyle.Regular) : txtExtra3.Width = 262
        txtExtra4.Location = New Point(1002, 907) : txtExtra4.Font = New Font(txtExtra4.Font.FontFamily, 12, FontStyle.Regular) : txtExtra4.Width = 262
        ' The ROE and extra boxes are 262 wide and end at 1264. Like the threat boxes, they get no
        ' height here. The last one starts at 929, 20 px above the map's bottom edge at 949.
        txtExtra5.Location = New Point(1002, 929) : txtExtra5.Font = New Font(txtExtra5.Font.FontFamily, 12, FontStyle.Regular) : txtExtra5.Width = 262

        ' The map is a 351 px square. Its right edge at 647 + 351 = 998 leaves a 4 px gap before
        ' the class and ROE column at 1002.
        picMap.Location = New Point(647, 598) : picMap.Width = 351 : picMap.Height = 351
    End Sub

#End Region

End Class
