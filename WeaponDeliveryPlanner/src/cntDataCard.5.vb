' Lays out the right-hand block of controls on this user control by assigning each one a fixed
' pixel position, width and height. The block runs from about x 459 to x 913 and from y 16 down to
' the map's bottom edge at y 674. Most text-bearing controls also get a new 8-point regular font
' in the family they already use. The method keeps no state of its own and reads no layout values
' back, so calling it again gives the same arrangement. Controls that share a spot overlap, and
' which one shows on top depends on their z-order, not on the order of the assignments here.
Partial Public Class cntDataCard
    Inherits UserControl

    ''' <summary>
    ''' Works down the card in horizontal bands: a header and fuel grid (y 16 to 94), target rows
    ''' (110 to 142), a six-cell row (157), two weapon groups (169 to 232), an attack-geometry grid
    ''' (236 to 315), tanker and support rows (342 to 408), then a small table, text lines and the
    ''' picture box (424 to 674). Each block sets Location first and then size. Font, where set,
    ''' replaces the whole Font object.
    ''' </summary>
    Private Sub SetScreen1280Right()


        ' right side
        lblCallsign1.Location = New Point(556, 16)
        ' New Font(family, size, style) measures size in points, so this label ends up 8 pt
        ' regular whatever style it had before. Reading FontFamily from the control's current font
        ' keeps the typeface and changes only the size and style. The same three-step pattern of
        ' position, font and size repeats for almost every control below.
        lblCallsign1.Font = New Font(lblCallsign1.Font.FontFamily, 8, FontStyle.Regular)
        lblCallsign1.Width = 60
        lblCallsign1.Height = 12

        lblPackage1.Location = New Point(668, 16)
        lblPackage1.Font = New Font(lblCallsign1.Font.FontFamily, 8, FontStyle.Regular)
        lblPackage1.Width = 40
        lblPackage1.Height = 12

        ' lblMission runs from 760 to 760 + 138 = 898. Most rows in this method end at x 898 or
        ' 899, which acts as the block's working right edge.
        lblMission.Location = New Point(760, 16)
        lblMission.Font = New Font(lblCallsign1.Font.FontFamily, 8, FontStyle.Regular)
        lblMission.Width = 138
        lblMission.Height = 12

        ' This band holds a label and three edit controls. numPitch covers x 757 to 795, cboAB 795
        ' to 855 and btnToSpecSel 854 to 900, so the three sit side by side. lblTOSpec (758 to
        ' 803, y 31) lies inside numPitch's area.
        lblTOSpec.Location = New Point(758, 31)
        lblTOSpec.Font = New Font(lblTOSpec.Font.FontFamily, 8, FontStyle.Regular)
        lblTOSpec.Width = 45
        lblTOSpec.Height = 13

        ' numPitch and cboAB are given a height of 22 starting at y 27, so they reach y 49 and
        ' cover the top of the y 47 row below.
        numPitch.Location = New Point(757, 27)
        numPitch.Font = New Font(numPitch.Font.FontFamily, 8, FontStyle.Regular)
        numPitch.Width = 38
        numPitch.Height = 22

        cboAB.Location = New Point(795, 27)
        cboAB.Font = New Font(cboAB.Font.FontFamily, 8, FontStyle.Regular)
        cboAB.Width = 60
        cboAB.Height = 22

        btnToSpecSel.Location = New Point(854, 27)
        btnToSpecSel.Font = New Font(cboAB.Font.FontFamily, 8, FontStyle.Regular)
        btnToSpecSel.Width = 46
        btnToSpecSel.Height = 22

        ' lblIntFuel (852 to 898, y 31) falls inside the same area as btnToSpecSel (854 to 900, y
        ' 27 to 49), so these two also overlap.
        lblIntFuel.Location = New Point(852, 31)
        lblIntFuel.Font = New Font(lblIntFuel.Font.FontFamily, 8, FontStyle.Regular)
        lblIntFuel.Width = 46
        lblIntFuel.Height = 12

        ' Rows at y 47, 63, 79 and 94 form a four-column grid. The columns start at about x 500,
        ' 668, 758 and 852. The rows are 16 px apart, except 79 to 94, which is 15.
        lblAA.Location = New Point(500, 47)
        lblAA.Font = New Font(lblAA.Font.FontFamily, 8, FontStyle.Regular)
        lblAA.Width = 160
        lblAA.Height = 12

        ' The second column is 40 to 41 px wide, ending at x 709. That matches the right edge of
        ' the primary target fields further down.
        lblGrossWgt.Location = New Point(669, 47)
        lblGrossWgt.Font = New Font(lblGrossWgt.Font.FontFamily, 8, FontStyle.Regular)
        lblGrossWgt.Width = 40
        lblGrossWgt.Height = 12

        lblRotation.Location = New Point(758, 47)
        lblRotation.Font = New Font(lblRotation.Font.FontFamily, 8, FontStyle.Regular)
        lblRotation.Width = 44
        lblRotation.Height = 12

        ' The fourth column (x 852, width 46, ending at 898) holds the fuel values. In rows 63, 79
        ' and 94 that column is text boxes (txtSetFuel, txtJoker, txtBingo) instead of labels.
        lblTOFuel.Location = New Point(852, 47)
        lblTOFuel.Font = New Font(lblTOFuel.Font.FontFamily, 8, FontStyle.Regular)
        lblTOFuel.Width = 46
        lblTOFuel.Height = 12

        lblAG.Location = New Point(500, 63)
        lblAG.Font = New Font(lblAG.Font.FontFamily, 8, FontStyle.Regular)
        lblAG.Width = 160
        lblAG.Height = 12

        lblDrag.Location = New Point(669, 63)
        lblDrag.Font = New Font(lblDrag.Font.FontFamily, 8, FontStyle.Regular)
        lblDrag.Width = 40
        lblDrag.Height = 12

        lblRefusal.Location = New Point(758, 63)
        lblRefusal.Font = New Font(lblRefusal.Font.FontFamily, 8, FontStyle.Regular)
        lblRefusal.Width = 44
        lblRefusal.Height = 12

        txtSetFuel.Location = New Point(852, 63)
        txtSetFuel.Font = New Font(txtSetFuel.Font.FontFamily, 8, FontStyle.Regular)
        txtSetFuel.Width = 46
        txtSetFuel.Height = 12


        ' From this row on, the first cell narrows from lblAA's 160 px (500 to 660) to 116 px (501
        ' to 617).
        lblECM.Location = New Point(501, 79)
        lblECM.Font = New Font(lblECM.Font.FontFamily, 8, FontStyle.Regular)
        lblECM.Width = 116
        lblECM.Height = 12

        txtALOW.Location = New Point(668, 79)
        txtALOW.Font = New Font(txtALOW.Font.FontFamily, 8, FontStyle.Regular)
        txtALOW.Width = 41
        txtALOW.Height = 12

        lblSolderaP.Location = New Point(758, 79)
        lblSolderaP.Font = New Font(lblSolderaP.Font.FontFamily, 8, FontStyle.Regular)
        lblSolderaP.Width = 44
        lblSolderaP.Height = 12

        txtJoker.Location = New Point(852, 79)
        txtJoker.Font = New Font(txtBingo.Font.FontFamily, 8, FontStyle.Regular)
        txtJoker.Width = 46
        txtJoker.Height = 12


        lblTanks.Location = New Point(501, 94)
        lblTanks.Font = New Font(lblTanks.Font.FontFamily, 8, FontStyle.Regular)
        lblTanks.Width = 116
        lblTanks.Height = 12

        txtMSL.Location = New Point(668, 94)
        txtMSL.Font = New Font(txtMSL.Font.FontFamily, 8, FontStyle.Regular)
        txtMSL.Width = 41
        txtMSL.Height = 12

        ' lblSolderaClimb starts 2 px left of its column (756) and is 50 wide, ending at 806. The
        ' other cells in that column span 758 to 802.
        lblSolderaClimb.Location = New Point(756, 94)
        lblSolderaClimb.Font = New Font(lblSolderaClimb.Font.FontFamily, 8, FontStyle.Regular)
        lblSolderaClimb.Width = 50
        lblSolderaClimb.Height = 12

        txtBingo.Location = New Point(852, 94)
        txtBingo.Font = New Font(txtBingo.Font.FontFamily, 8, FontStyle.Regular)
        txtBingo.Width = 46
        txtBingo.Height = 12

        ' Each of the three target rows has a primary cell at x 519 to 709 (width 190) and a
        ' secondary cell at x 758 to 899 (width 141). The rows sit at y 110, 126 and 142, 16 px
        ' apart. The gap from 709 to 758 is not covered by any control placed here.
        txtTGT_Pri.Location = New Point(519, 110)
        txtTGT_Pri.Font = New Font(txtTGT_Pri.Font.FontFamily, 8, FontStyle.Regular)
        txtTGT_Pri.Width = 190
        txtTGT_Pri.Height = 12

        txtTGT_Sec.Location = New Point(758, 110)
        txtTGT_Sec.Font = New Font(txtTGT_Sec.Font.FontFamily, 8, FontStyle.Regular)
        txtTGT_Sec.Width = 141
        txtTGT_Sec.Height = 12

        txtDMPI_Pri.Location = New Point(519, 126)
        txtDMPI_Pri.Font = New Font(txtDMPI_Pri.Font.FontFamily, 8, FontStyle.Regular)
        txtDMPI_Pri.Width = 190
        txtDMPI_Pri.Height = 12

        txtDMPI_Sec.Location = New Point(758, 126)
        txtDMPI_Sec.Font = New Font(txtDMPI_Sec.Font.FontFamily, 8, FontStyle.Regular)
        txtDMPI_Sec.Width = 141
        txtDMPI_Sec.Height = 12

        txtLatLong_Pri.Location = New Point(519, 142)
        txtLatLong_Pri.Font = New Font(txtLatLong_Pri.Font.FontFamily, 8, FontStyle.Regular)
        txtLatLong_Pri.Width = 190
        txtLatLong_Pri.Height = 12

        txtLatLong_Sec.Location = New Point(758, 142)
        txtLatLong_Sec.Font = New Font(txtLatLong_Sec.Font.FontFamily, 8, FontStyle.Regular)
        txtLatLong_Sec.Width = 141
        txtLatLong_Sec.Height = 12

        ' Six cells across y 157, each 13 px high: 534 to 574, 593 to 636, 652 to 695, 713 to 756,
        ' 773 to 829 and 846 to 898. The gaps between them are 16 to 19 px, and the last two cells
        ' are wider (56 and 52).
        txtEws1.Location = New Point(534, 157)
        txtEws1.Font = New Font(txtEws1.Font.FontFamily, 8, FontStyle.Regular)
        txtEws1.Width = 40
        txtEws1.Height = 13

        txtEws2.Location = New Point(593, 157)
        txtEws2.Font = New Font(txtEws2.Font.FontFamily, 8, FontStyle.Regular)
        txtEws2.Width = 43
        txtEws2.Height = 13

        txtEws3.Location = New Point(652, 157)
        txtEws3.Font = New Font(txtEws3.Font.FontFamily, 8, FontStyle.Regular)
        txtEws3.Width = 43
        txtEws3.Height = 13

        txtEws4.Location = New Point(713, 157)
        txtEws4.Font = New Font(txtEws4.Font.FontFamily, 8, FontStyle.Regular)
        txtEws4.Width = 43
        txtEws4.Height = 13

        txtEws5.Location = New Point(773, 157)
        txtEws5.Font = New Font(txtEws5.Font.FontFamily, 8, FontStyle.Regular)
        txtEws5.Width = 56
        txtEws5.Height = 13

        txtEws6.Location = New Point(846, 157)
        txtEws6.Font = New Font(txtEws6.Font.FontFamily, 8, FontStyle.Regular)
        txtEws6.Width = 52
        txtEws6.Height = 13

        ' Weapon group 1, sub-mode cell. The text box (30 wide) and the combo box (52 wide) share
        ' the origin (529, 180), so the combo's 529 to 581 footprint covers the text box
        ' completely. The button starts at 580, one pixel inside the combo.
        txtWpn_SubMode1.Location = New Point(529, 180)
        txtWpn_SubMode1.Font = New Font(txtWpn_SubMode1.Font.FontFamily, 8, FontStyle.Regular)
        txtWpn_SubMode1.Width = 30
        txtWpn_SubMode1.Height = 12
        cboSubMode1.Location = New Point(529, 180)
        cboSubMode1.Font = New Font(cboSubMode1.Font.FontFamily, 8, FontStyle.Regular)
        cboSubMode1.Width = 52
        cboSubMode1.Height = 22
        btnSubMode1.Location = New Point(580, 180)
        btnSubMode1.Font = New Font(btnFuse1.Font.FontFamily, 8, FontStyle.Regular)
        btnSubMode1.Width = 46
        btnSubMode1.Height = 22

        ' The fuse cell uses the same text-plus-combo-plus-button trio. The combo is set 4 px
        ' higher than the text box (169 vs 173) and is 22 tall against 12. btnFuse1 starts at 663,
        ' two pixels before the combo's right edge at 593 + 72 = 665.
        txtWpn_Fuse1.Location = New Point(593, 173)
        txtWpn_Fuse1.Font = New Font(txtWpn_Fuse1.Font.FontFamily, 8, FontStyle.Regular)
        txtWpn_Fuse1.Width = 29
        txtWpn_Fuse1.Height = 12
        cboFuze1.Location = New Point(593, 169)
        cboFuze1.Font = New Font(cboFuze1.Font.FontFamily, 8, FontStyle.Regular)
        cboFuze1.Width = 72
        cboFuze1.Height = 22
        btnFuse1.Location = New Point(663, 169)
        btnFuse1.Font = New Font(btnFuse1.Font.FontFamily, 8, FontStyle.Regular)
        btnFuse1.Width = 46
        btnFuse1.Height = 22

        ' Column x 593 continues downward at y 173, 189, 204 and 220 for fuse, arm delay, BA and
        ' release angle. Each box is 29 wide, ending at 622.
        txtWpn_ArmDly1.Location = New Point(593, 189)
        txtWpn_ArmDly1.Font = New Font(txtWpn_ArmDly1.Font.FontFamily, 8, FontStyle.Regular)
        txtWpn_ArmDly1.Width = 29
        txtWpn_ArmDly1.Height = 12

        txtWpn_BA1.Location = New Point(593, 204)
        txtWpn_BA1.Font = New Font(txtWpn_BA1.Font.FontFamily, 8, FontStyle.Regular)
        txtWpn_BA1.Width = 29
        txtWpn_BA1.Height = 12

        txtWpn_RelAngle1.Location = New Point(593, 220)
        txtWpn_RelAngle1.Font = New Font(txtWpn_RelAngle1.Font.FontFamily, 8, FontStyle.Regular)
        txtWpn_RelAngle1.Width = 29
        txtWpn_RelAngle1.Height = 12


        ' Third column of group 1, at x 667 and 27 wide (to 694), holds single/pair, ripple,
        ' spacing and laser LST at the same y steps as the 593 column. cboSGL_PAIR1 spans 667 to
        ' 713, and its button continues 713 to 759.
        txtWpn_SGLPAIR1.Location = New Point(667, 173)
        txtWpn_SGLPAIR1.Font = New Font(txtWpn_SGLPAIR1.Font.FontFamily, 8, FontStyle.Regular)
        txtWpn_SGLPAIR1.Width = 27
        txtWpn_SGLPAIR1.Height = 12
        cboSGL_PAIR1.Location = New Point(667, 169)
        cboSGL_PAIR1.Font = New Font(cboSGL_PAIR1.Font.FontFamily, 8, FontStyle.Regular)
        cboSGL_PAIR1.Width = 46
        cboSGL_PAIR1.Height = 22
        btnSGL_PAIR1.Location = New Point(713, 169)
        btnSGL_PAIR1.Font = New Font(btnSGL_PAIR1.Font.FontFamily, 8, FontStyle.Regular)
        btnSGL_PAIR1.Width = 46
        btnSGL_PAIR1.Height = 22

        txtWpn_Ripple1.Location = New Point(667, 189)
        txtWpn_Ripple1.Font = New Font(txtWpn_Ripple1.Font.FontFamily, 8, FontStyle.Regular)
        txtWpn_Ripple1.Width = 27
        txtWpn_Ripple1.Height = 12

        txtWpn_Space1.Location = New Point(667, 204)
        txtWpn_Space1.Font = New Font(txtWpn_Space1.Font.FontFamily, 8, FontStyle.Regular)
        txtWpn_Space1.Width = 27
        txtWpn_Space1.Height = 12

        txtLaserLST1.Location = New Point(667, 220)
        txtLaserLST1.Font = New Font(txtLaserLST1.Font.FontFamily, 8, FontStyle.Regular)
        txtLaserLST1.Width = 27
        txtLaserLST1.Height = 13

        ' Weapon group 2 repeats group 1 shifted 204 px right for the first two columns (529 to
        ' 733, 593 to 797). Its text boxes are a few pixels wider (32 vs 29, 30 vs 27).
        txtWpn_SubMode2.Location = New Point(733, 180)
        txtWpn_SubMode2.Font = New Font(txtWpn_SubMode1.Font.FontFamily, 8, FontStyle.Regular)
        txtWpn_SubMode2.Width = 30
        txtWpn_SubMode2.Height = 12
        ' Unlike cboSubMode1, which shares its text box's y of 180, cboSubMode2 and btnSubMode2
        ' start at y 176.
        cboSubMode2.Location = New Point(733, 176)
        cboSubMode2.Font = New Font(cboSubMode2.Font.FontFamily, 8, FontStyle.Regular)
        cboSubMode2.Width = 52
        cboSubMode2.Height = 22
        btnSubMode2.Location = New Point(784, 176)
        btnSubMode2.Font = New Font(cboSubMode2.Font.FontFamily, 8, FontStyle.Regular)
        btnSubMode2.Width = 46
        btnSubMode2.Height = 22

        txtWpn_Fuse2.Location = New Point(797, 173)
        txtWpn_Fuse2.Font = New Font(txtWpn_Fuse2.Font.FontFamily, 8, FontStyle.Regular)
        txtWpn_Fuse2.Width = 32
        txtWpn_Fuse2.Height = 12
        cboFuze2.Location = New Point(797, 169)
        cboFuze2.Font = New Font(cboFuze2.Font.FontFamily, 8, FontStyle.Regular)
        cboFuze2.Width = 72
        cboFuze2.Height = 22
        btnFuse2.Location = New Point(867, 169)
        btnFuse2.Font = New Font(btnFuse2.Font.FontFamily, 8, FontStyle.Regular)
        btnFuse2.Width = 46
        btnFuse2.Height = 22

        txtWpn_ArmDly2.Location = New Point(797, 189)
        txtWpn_ArmDly2.Font = New Font(txtWpn_ArmDly2.Font.FontFamily, 8, FontStyle.Regular)
        txtWpn_ArmDly2.Width = 32
        txtWpn_ArmDly2.Height = 12

        txtWpn_BA2.Location = New Point(797, 204)
        txtWpn_BA2.Font = New Font(txtWpn_BA2.Font.FontFamily, 8, FontStyle.Regular)
        txtWpn_BA2.Width = 32
        txtWpn_BA2.Height = 12

        txtWpn_RelAngle2.Location = New Point(797, 220)
        txtWpn_RelAngle2.Font = New Font(txtWpn_RelAngle2.Font.FontFamily, 8, FontStyle.Regular)
        txtWpn_RelAngle2.Width = 32
        txtWpn_RelAngle2.Height = 12


        ' Group 2's third column starts at 868, not 667 + 204 = 871, so that 868 + 30 = 898 stays
        ' on the common right edge.
        txtWpn_SGLPAIR2.Location = New Point(868, 173)
        txtWpn_SGLPAIR2.Font = New Font(txtWpn_SGLPAIR2.Font.FontFamily, 8, FontStyle.Regular)
        txtWpn_SGLPAIR2.Width = 30
        txtWpn_SGLPAIR2.Height = 12
        ' cboSGL_PAIR2 spans 853 to 899, leaving no room on its right. Its button is therefore
        ' placed below it at (854, 191), not beside it as in group 1. That position puts the
        ' button over txtWpn_Ripple2 at (868, 189).
        cboSGL_PAIR2.Location = New Point(853, 170)
        cboSGL_PAIR2.Font = New Font(cboSGL_PAIR2.Font.FontFamily, 8, FontStyle.Regular)
        cboSGL_PAIR2.Width = 46
        cboSGL_PAIR2.Height = 22

        btnSGL_PAIR2.Location = New Point(854, 191)
        btnSGL_PAIR2.Font = New Font(btnSGL_PAIR2.Font.FontFamily, 8, FontStyle.Regular)
        btnSGL_PAIR2.Width = 46
        btnSGL_PAIR2.Height = 22

        txtWpn_Ripple2.Location = New Point(868, 189)
        txtWpn_Ripple2.Font = New Font(txtWpn_Ripple2.Font.FontFamily, 8, FontStyle.Regular)
        txtWpn_Ripple2.Width = 30
        txtWpn_Ripple2.Height = 12

        txtWpn_Space2.Location = New Point(868, 204)
        txtWpn_Space2.Font = New Font(txtWpn_Space2.Font.FontFamily, 8, FontStyle.Regular)
        txtWpn_Space2.Width = 30
        txtWpn_Space2.Height = 12

        txtLaserLST2.Location = New Point(868, 220)
        txtLaserLST2.Font = New Font(txtLaserLST2.Font.FontFamily, 8, FontStyle.Regular)
        txtLaserLST2.Width = 30
        txtLaserLST2.Height = 13


        ' Both laser-code boxes share the release-angle row at y 220. Code 1 (509 to 539) sits
        ' left of group 1. Code 2 (724 to 754) sits between group 1's LST box (667 to 694) and
        ' group 2's 797 column.
        txtLaserCode1.Location = New Point(509, 220)
        txtLaserCode1.Font = New Font(txtLaserCode1.Font.FontFamily, 8, FontStyle.Regular)
        txtLaserCode1.Width = 30
        txtLaserCode1.Height = 13

        txtLaserCode2.Location = New Point(724, 220)
        txtLaserCode2.Font = New Font(txtLaserCode2.Font.FontFamily, 8, FontStyle.Regular)
        txtLaserCode2.Width = 30
        txtLaserCode2.Height = 13


        ' The attack-type text box (474 to 517, y 236) lies under btnPopUp (473 to 519, same y).
        ' The four buttons below are stacked 21 px apart (236, 257, 278, 299). Only their Location
        ' and Width are set, so their height and font keep whatever values they already had.
        txtWpn_AttackType.Location = New Point(474, 236)
        txtWpn_AttackType.Font = New Font(txtWpn_AttackType.Font.FontFamily, 8, FontStyle.Regular)
        txtWpn_AttackType.Width = 43
        txtWpn_AttackType.Height = 12

        btnPopUp.Location = New Point(473, 236)
        btnPopUp.Width = 46

        btnHADB.Location = New Point(473, 257)
        btnHADB.Width = 46

        btnTOSS.Location = New Point(473, 278)
        btnTOSS.Width = 46

        btnNone.Location = New Point(473, 299)
        btnNone.Width = 46

        ' The 18 × 18 toggle at x 501 ends at 519, exactly where the VIP/VRP column begins.
        btnToggleRange.Location = New Point(501, 264)
        btnToggleRange.Height = 18
        btnToggleRange.Width = 18

        ' Header row at y 236 for the geometry grid: the left cell is at 519 and the right cell at
        ' 808. The columns between them get their labels in the rows below.
        lblVipVrp.Location = New Point(519, 236)
        lblVipVrp.Font = New Font(lblVipVrp.Font.FontFamily, 8, FontStyle.Regular)
        lblVipVrp.Width = 88
        lblVipVrp.Height = 12

        lblPullHdg.Location = New Point(808, 236)
        lblPullHdg.Font = New Font(lblPullHdg.Font.FontFamily, 8, FontStyle.Regular)
        lblPullHdg.Width = 88
        lblPullHdg.Height = 12

        ' Rows 252, 268 and 283 share the same five columns: 519 to 617, 625 to 665, 668 to 708,
        ' 713 to 753 and 809 to 897. Each column thus stacks a bearing, a range and an elevation
        ' label. Moving one cell's x means moving the matching cells in the other two rows.
        lblVIPbrg.Location = New Point(519, 252)
        lblVIPbrg.Font = New Font(lblVIPbrg.Font.FontFamily, 8, FontStyle.Regular)
        lblVIPbrg.Width = 98
        lblVIPbrg.Height = 12
        lblOA1brg.Location = New Point(625, 252)
        lblOA1brg.Font = New Font(lblOA1brg.Font.FontFamily, 8, FontStyle.Regular)
        lblOA1brg.Width = 40
        lblOA1brg.Height = 12
        lblOA2brg.Location = New Point(668, 252)
        lblOA2brg.Font = New Font(lblOA2brg.Font.FontFamily, 8, FontStyle.Regular)
        lblOA2brg.Width = 40
        lblOA2brg.Height = 12
        lblPUPbrg.Location = New Point(713, 252)
        lblPUPbrg.Font = New Font(lblPUPbrg.Font.FontFamily, 8, FontStyle.Regular)
        lblPUPbrg.Width = 40
        lblPUPbrg.Height = 12
        ' The right-hand column (x 809, width 88) runs through climb, DA, turn, attack heading and
        ' TGT HUD at y 252, 268, 283, 299 and 315.
        lblClimb.Location = New Point(809, 252)
        lblClimb.Font = New Font(lblClimb.Font.FontFamily, 8, FontStyle.Regular)
        lblClimb.Width = 88
        lblClimb.Height = 12

        lblVIPrng.Location = New Point(519, 268)
        lblVIPrng.Font = New Font(lblVIPrng.Font.FontFamily, 8, FontStyle.Regular)
        lblVIPrng.Width = 98
        lblVIPrng.Height = 12
        lblOA1rng.Location = New Point(625, 268)
        lblOA1rng.Font = New Font(lblOA1rng.Font.FontFamily, 8, FontStyle.Regular)
        lblOA1rng.Width = 40
        lblOA1rng.Height = 12
        lblOA2rng.Location = New Point(668, 268)
        lblOA2rng.Font = New Font(lblOA2rng.Font.FontFamily, 8, FontStyle.Regular)
        lblOA2rng.Width = 40
        lblOA2rng.Height = 12
        lblPUPrng.Location = New Point(713, 268)
        lblPUPrng.Font = New Font(lblPUPrng.Font.FontFamily, 8, FontStyle.Regular)
        lblPUPrng.Width = 40
        lblPUPrng.Height = 12
        lblDA.Location = New Point(809, 268)
        lblDA.Font = New Font(lblDA.Font.FontFamily, 8, FontStyle.Regular)
        lblDA.Width = 88
        lblDA.Height = 12

        lblVIPelv.Location = New Point(519, 283)
        lblVIPelv.Font = New Font(lblVIPelv.Font.FontFamily, 8, FontStyle.Regular)
        lblVIPelv.Width = 98
        lblVIPelv.Height = 12
        lblOA1elv.Location = New Point(625, 283)
        lblOA1elv.Font = New Font(lblOA1elv.Font.FontFamily, 8, FontStyle.Regular)
        lblOA1elv.Width = 40
        lblOA1elv.Height = 12
        lblOA2elv.Location = New Point(668, 283)
        lblOA2elv.Font = New Font(lblOA2elv.Font.FontFamily, 8, FontStyle.Regular)
        lblOA2elv.Width = 40
        lblOA2elv.Height = 12
        lblPUPelv.Location = New Point(713, 283)
        lblPUPelv.Font = New Font(lblPUPelv.Font.FontFamily, 8, FontStyle.Regular)
        lblPUPelv.Width = 40
        lblPUPelv.Height = 12
        lblTurn.Location = New Point(809, 283)
        lblTurn.Font = New Font(lblTurn.Font.FontFamily, 8, FontStyle.Regular)
        lblTurn.Width = 88
        lblTurn.Height = 12

        ' The height and speed rows drop the OA1 column. lblRelHgt and lblRelSpd start at 668 and
        ' are 86 wide, spanning the OA2 and PUP columns up to 754.
        lblIngrHgt.Location = New Point(519, 299)
        lblIngrHgt.Font = New Font(lblIngrHgt.Font.FontFamily, 8, FontStyle.Regular)
        lblIngrHgt.Width = 98
        lblIngrHgt.Height = 12
        lblRelHgt.Location = New Point(668, 299)
        lblRelHgt.Font = New Font(lblRelHgt.Font.FontFamily, 8, FontStyle.Regular)
        lblRelHgt.Width = 86
        lblRelHgt.Height = 12
        lblAttHed.Location = New Point(809, 299)
        lblAttHed.Font = New Font(lblAttHed.Font.FontFamily, 8, FontStyle.Regular)
        lblAttHed.Width = 88
        lblAttHed.Height = 12

        lblIngrSpd.Location = New Point(519, 315)
        lblIngrSpd.Font = New Font(lblIngrSpd.Font.FontFamily, 8, FontStyle.Regular)
        lblIngrSpd.Width = 98
        lblIngrSpd.Height = 12
        lblRelSpd.Location = New Point(668, 315)
        lblRelSpd.Font = New Font(lblRelSpd.Font.FontFamily, 8, FontStyle.Regular)
        lblRelSpd.Width = 86
        lblRelSpd.Height = 12
        lblTGTHUD.Location = New Point(809, 315)
        lblTGTHUD.Font = New Font(lblTGTHUD.Font.FontFamily, 8, FontStyle.Regular)
        lblTGTHUD.Width = 88
        lblTGTHUD.Height = 12

        ' Tanker row 1 at y 342 to 346. cboTanker1 (519 to 623) and btnTanker1 (623 to 668) sit on
        ' the same strip as txtTanker1 (520 to 622) and txtTanker1_TCN (625 to 665). The remaining
        ' cells are UHF 668 to 709, Loc 712 to 755 and Notes 757 to 899. btnSetTanker1 is only
        ' moved and keeps its size and font.
        btnSetTanker1.Location = New Point(505, 344)
        cboTanker1.Location = New Point(519, 342)
        ' This combo's font family is read from cboTanker2. Only the family is copied; size and
        ' style are fixed at 8 pt regular here.
        cboTanker1.Font = New Font(cboTanker2.Font.FontFamily, 8, FontStyle.Regular)
        cboTanker1.Width = 104
        btnTanker1.Location = New Point(623, 342)
        btnTanker1.Width = 45
        ' The 22 px height takes btnTanker1 from y 342 to 364, below the start of tanker row 2 at
        ' y 358.
        btnTanker1.Height = 22
        txtTanker1.Location = New Point(520, 346)
        txtTanker1.Font = New Font(txtTanker1.Font.FontFamily, 8, FontStyle.Regular)
        txtTanker1.Width = 102
        txtTanker1_TCN.Location = New Point(625, 346)
        txtTanker1_TCN.Font = New Font(txtTanker1_TCN.Font.FontFamily, 8, FontStyle.Regular)
        txtTanker1_TCN.Width = 40
        txtTanker1_UHF.Location = New Point(668, 346)
        txtTanker1_UHF.Font = New Font(txtTanker1_UHF.Font.FontFamily, 8, FontStyle.Regular)
        txtTanker1_UHF.Width = 41
        txtTanker1_Loc.Location = New Point(712, 346)
        txtTanker1_Loc.Font = New Font(txtTanker1_Loc.Font.FontFamily, 8, FontStyle.Regular)
        txtTanker1_Loc.Width = 43
        txtTanker1_Notes.Location = New Point(757, 346)
        txtTanker1_Notes.Font = New Font(txtTanker1_Notes.Font.FontFamily, 8, FontStyle.Regular)
        txtTanker1_Notes.Width = 142

        ' Tanker row 2 repeats row 1's x positions 16 px lower (346 to 362). The exception is
        ' txtTanker2_Notes, which is set at y 361.
        btnSetTanker2.Location = New Point(505, 361)
        cboTanker2.Location = New Point(519, 358)
        cboTanker2.Font = New Font(cboTanker2.Font.FontFamily, 8, FontStyle.Regular)
        cboTanker2.Width = 104
        btnTanker2.Location = New Point(623, 358)
        btnTanker2.Width = 45
        btnTanker2.Height = 22
        txtTanker2.Location = New Point(520, 362)
        txtTanker2.Font = New Font(txtTanker2.Font.FontFamily, 8, FontStyle.Regular)
        txtTanker2.Width = 102
        txtTanker2_TCN.Location = New Point(625, 362)
        txtTanker2_TCN.Font = New Font(txtTanker2_TCN.Font.FontFamily, 8, FontStyle.Regular)
        txtTanker2_TCN.Width = 40
        txtTanker2_UHF.Location = New Point(668, 362)
        txtTanker2_UHF.Font = New Font(txtTanker2_UHF.Font.FontFamily, 8, FontStyle.Regular)
        txtTanker2_UHF.Width = 41
        txtTanker2_Loc.Location = New Point(712, 362)
        txtTanker2_Loc.Font = New Font(txtTanker2_Loc.Font.FontFamily, 8, FontStyle.Regular)
        txtTanker2_Loc.Width = 43
        txtTanker2_Notes.Location = New Point(757, 361)
        txtTanker2_Notes.Font = New Font(txtTanker2_Notes.Font.FontFamily, 8, FontStyle.Regular)
        txtTanker2_Notes.Width = 142

        ' The AWACS, JSTAR and FAC rows (y 377, 393, 408) reuse the tanker text-box columns and
        ' widths but have no combo or button. That keeps the five contact rows aligned as one
        ' table from 520 to 899.
        txtAWACS.Location = New Point(520, 377)
        txtAWACS.Font = New Font(txtAWACS.Font.FontFamily, 8, FontStyle.Regular)
        txtAWACS.Width = 102
        txtAWACS_TCN.Location = New Point(625, 377)
        txtAWACS_TCN.Font = New Font(txtAWACS_TCN.Font.FontFamily, 8, FontStyle.Regular)
        txtAWACS_TCN.Width = 40
        txtAWACS_UHF.Location = New Point(668, 377)
        txtAWACS_UHF.Font = New Font(txtAWACS_UHF.Font.FontFamily, 8, FontStyle.Regular)
        txtAWACS_UHF.Width = 41
        txtAWACS_Loc.Location = New Point(712, 377)
        txtAWACS_Loc.Font = New Font(txtAWACS_Loc.Font.FontFamily, 8, FontStyle.Regular)
        txtAWACS_Loc.Width = 43
        txtAWACS_Notes.Location = New Point(757, 377)
        txtAWACS_Notes.Font = New Font(txtAWACS_Notes.Font.FontFamily, 8, FontStyle.Regular)
        txtAWACS_Notes.Width = 142

        txtJSTAR.Location = New Point(520, 393)
        txtJSTAR.Font = New Font(txtJSTAR.Font.FontFamily, 8, FontStyle.Regular)
        txtJSTAR.Width = 102
        txtJSTAR_TCN.Location = New Point(625, 393)
        txtJSTAR_TCN.Font = New Font(txtJSTAR_TCN.Font.FontFamily, 8, FontStyle.Regular)
        txtJSTAR_TCN.Width = 40
        txtJSTAR_UHF.Location = New Point(668, 393)
        txtJSTAR_UHF.Font = New Font(txtJSTAR_UHF.Font.FontFamily, 8, FontStyle.Regular)
        txtJSTAR_UHF.Width = 41
        txtJSTAR_Loc.Location = New Point(712, 393)
        txtJSTAR_Loc.Font = New Font(txtJSTAR_Loc.Font.FontFamily, 8, FontStyle.Regular)
        txtJSTAR_Loc.Width = 43
        txtJSTAR_Notes.Location = New Point(757, 393)
        txtJSTAR_Notes.Font = New Font(txtJSTAR_Notes.Font.FontFamily, 8, FontStyle.Regular)
        txtJSTAR_Notes.Width = 142

        txtFAC.Location = New Point(520, 408)
        txtFAC.Font = New Font(txtFAC.Font.FontFamily, 8, FontStyle.Regular)
        txtFAC.Width = 102
        txtFAC_TCN.Location = New Point(625, 408)
        txtFAC_TCN.Font = New Font(txtFAC_TCN.Font.FontFamily, 8, FontStyle.Regular)
        txtFAC_TCN.Width = 40
        txtFAC_UHF.Location = New Point(668, 408)
        txtFAC_UHF.Font = New Font(txtFAC_UHF.Font.FontFamily, 8, FontStyle.Regular)
        txtFAC_UHF.Width = 41
        txtFAC_Loc.Location = New Point(712, 408)
        txtFAC_Loc.Font = New Font(txtFAC_Loc.Font.FontFamily, 8, FontStyle.Regular)
        txtFAC_Loc.Width = 43
        txtFAC_Notes.Location = New Point(757, 408)
        txtFAC_Notes.Font = New Font(txtFAC_Notes.Font.FontFamily, 8, FontStyle.Regular)
        txtFAC_Notes.Width = 142

        ' The headers of the small table are only moved and sized; their fonts are left as they
        ' are. The 14 px headers at 785, 809, 833, 855 and 880 each sit over the column of the
        ' same name below.
        lblClassTT.Location = New Point(722, 424)
        lblClassTT.Width = 50
        lblClassTT.Height = 13

        lblMtrTT.Location = New Point(785, 425)
        lblMtrTT.Width = 14

        lblFrTT.Location = New Point(809, 425)
        lblFrTT.Width = 14

        lblMarTT.Location = New Point(833, 425)
        lblMarTT.Width = 14

        lblDrTT.Location = New Point(855, 425)
        lblDrTT.Width = 14

        lblDorTT.Location = New Point(880, 425)
        lblDorTT.Width = 14

        ' Four table rows at y 440, 456, 472 and 488. The class column spans 712 to 780. The
        ' columns to its right sit almost edge to edge: Mtr 781 to 803, Fr 805 to 828, Mar 830 to
        ' 850, Dr 852 to 874 and Dor 876 to 898.
        txtClass1.Location = New Point(712, 440)
        txtClass1.Font = New Font(txtClass1.Font.FontFamily, 8, FontStyle.Regular)
        txtClass1.Width = 68
        txtClass2.Location = New Point(712, 456)
        txtClass2.Font = New Font(txtClass2.Font.FontFamily, 8, FontStyle.Regular)
        txtClass2.Width = 68
        txtClass3.Location = New Point(712, 472)
        txtClass3.Font = New Font(txtClass3.Font.FontFamily, 8, FontStyle.Regular)
        txtClass3.Width = 68
        txtClass4.Location = New Point(712, 488)
        txtClass4.Font = New Font(txtClass4.Font.FontFamily, 8, FontStyle.Regular)
        txtClass4.Width = 68

        txtMtr1.Location = New Point(781, 440)
        txtMtr1.Font = New Font(txtMtr1.Font.FontFamily, 8, FontStyle.Regular)
        txtMtr1.Width = 22
        txtMtr2.Location = New Point(781, 456)
        txtMtr2.Font = New Font(txtMtr2.Font.FontFamily, 8, FontStyle.Regular)
        txtMtr2.Width = 22
        txtMtr3.Location = New Point(781, 472)
        txtMtr3.Font = New Font(txtMtr3.Font.FontFamily, 8, FontStyle.Regular)
        txtMtr3.Width = 22
        txtMtr4.Location = New Point(781, 488)
        txtMtr4.Font = New Font(txtMtr4.Font.FontFamily, 8, FontStyle.Regular)
        txtMtr4.Width = 22

        txtFr1.Location = New Point(805, 440)
        txtFr1.Font = New Font(txtFr1.Font.FontFamily, 8, FontStyle.Regular)
        txtFr1.Width = 23
        txtFr2.Location = New Point(805, 456)
        txtFr2.Font = New Font(txtFr2.Font.FontFamily, 8, FontStyle.Regular)
        txtFr2.Width = 23
        txtFr3.Location = New Point(805, 472)
        txtFr3.Font = New Font(txtFr3.Font.FontFamily, 8, FontStyle.Regular)
        txtFr3.Width = 23
        txtFr4.Location = New Point(805, 488)
        txtFr4.Font = New Font(txtFr4.Font.FontFamily, 8, FontStyle.Regular)
        txtFr4.Width = 23

        txtMar1.Location = New Point(830, 440)
        txtMar1.Font = New Font(txtMar1.Font.FontFamily, 8, FontStyle.Regular)
        txtMar1.Width = 20
        txtMar2.Location = New Point(830, 456)
        txtMar2.Font = New Font(txtMar2.Font.FontFamily, 8, FontStyle.Regular)
        txtMar2.Width = 20
        txtMar3.Location = New Point(830, 472)
        txtMar3.Font = New Font(txtMar3.Font.FontFamily, 8, FontStyle.Regular)
        txtMar3.Width = 20
        txtMar4.Location = New Point(830, 488)
        txtMar4.Font = New Font(txtMar4.Font.FontFamily, 8, FontStyle.Regular)
        txtMar4.Width = 20

        txtDr1.Location = New Point(852, 440)
        txtDr1.Font = New Font(txtDr1.Font.FontFamily, 8, FontStyle.Regular)
        txtDr1.Width = 22
        txtDr2.Location = New Point(852, 456)
        txtDr2.Font = New Font(txtDr2.Font.FontFamily, 8, FontStyle.Regular)
        txtDr2.Width = 22
        txtDr3.Location = New Point(852, 472)
        txtDr3.Font = New Font(txtDr3.Font.FontFamily, 8, FontStyle.Regular)
        txtDr3.Width = 22
        txtDr4.Location = New Point(852, 488)
        txtDr4.Font = New Font(txtDr4.Font.FontFamily, 8, FontStyle.Regular)
        txtDr4.Width = 22

        txtDor1.Location = New Point(876, 440)
        txtDor1.Font = New Font(txtDor1.Font.FontFamily, 8, FontStyle.Regular)
        txtDor1.Width = 22
        txtDor2.Location = New Point(876, 456)
        txtDor2.Font = New Font(txtDor2.Font.FontFamily, 8, FontStyle.Regular)
        txtDor2.Width = 22
        txtDor3.Location = New Point(876, 472)
        txtDor3.Font = New Font(txtDor3.Font.FontFamily, 8, FontStyle.Regular)
        txtDor3.Width = 22
        txtDor4.Location = New Point(876, 488)
        txtDor4.Font = New Font(txtDor4.Font.FontFamily, 8, FontStyle.Regular)
        txtDor4.Width = 22

        ' Five full-width lines from 713 to 899 (width 186), spaced 16 px except 567 to 582, which
        ' is 15. The txtExtra lines below continue the same column from 598 to 661.
        txtRoe1.Location = New Point(713, 519)
        txtRoe1.Font = New Font(txtRoe1.Font.FontFamily, 8, FontStyle.Regular)
        txtRoe1.Width = 186
        txtRoe2.Location = New Point(713, 535)
        txtRoe2.Font = New Font(txtRoe2.Font.FontFamily, 8, FontStyle.Regular)
        txtRoe2.Width = 186
        txtRoe3.Location = New Point(713, 551)
        txtRoe3.Font = New Font(txtRoe3.Font.FontFamily, 8, FontStyle.Regular)
        txtRoe3.Width = 186
        txtRoe4.Location = New Point(713, 567)
        txtRoe4.Font = New Font(txtRoe4.Font.FontFamily, 8, FontStyle.Regular)
        txtRoe4.Width = 186
        txtRoe5.Location = New Point(713, 582)
        txtRoe5.Font = New Font(txtRoe5.Font.FontFamily, 8, FontStyle.Regular)
        txtRoe5.Width = 186

        txtExtra1.Location = New Point(713, 598)
        txtExtra1.Font = New Font(txtExtra1.Font.FontFamily, 8, FontStyle.Regular)
        txtExtra1.Width = 186
        txtExtra2.Location = New Point(713, 614)
        txtExtra2.Font = New Font(txtExtra2.Font.FontFamily, 8, FontStyle.Regular)
        txtExtra2.Width = 186
        txtExtra3.Location = New Point(713, 630)
        txtExtra3.Font = New Font(txtExtra3.Font.FontFamily, 8, FontStyle.Regular)
        txtExtra3.Width = 186
        txtExtra4.Location = New Point(713, 645)
        txtExtra4.Font = New Font(txtExtra4.Font.FontFamily, 8, FontStyle.Regular)
        txtExtra4.Width = 186
        txtExtra5.Location = New Point(713, 661)
        txtExtra5.Font = New Font(txtExtra5.Font.FontFamily, 8, FontStyle.Regular)
        txtExtra5.Width = 186

        ' The picture box covers x 459 to 709 and y 424 to 674. That is the leftmost control in
        ' this block and sits 3 px left of the table's 712 column. Its bottom edge is the lowest
        ' point the method sets, 13 px below the top of txtExtra5.
        picMap.Location = New Point(459, 424)
        picMap.Width = 250
        picMap.Height = 250

    End Sub

End Class
