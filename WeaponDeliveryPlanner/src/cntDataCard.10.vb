Imports System.Math
Imports NetGIS
Imports BMS.FileConversion
Imports BMS.CoordinateConversion
Partial Public Class cntDataCard
    Inherits UserControl

    ''' <summary>
    ''' All positions and widths here are absolute pixels, so moving or widening one field means
    ''' shifting every field after it in that row. Most sections end at a shared right edge of x =
    ''' 898: txtBfuel is 866 + 32, txtTakeOffToPushHq stays inside it at 857 + 40 = 897, txtSpoofing
    ''' is 830 + 68, and the pictures are 468 + 430. The comm table ends earlier, at 733 + 44 = 777.
    ''' </summary>
    Private Sub SetCommScreen1280Right()
        ' Comm columns run left to right as calls 469..527, freq 532..564, tcn 567..589, trans alt
        ' 589..632, push time 634..680, push alt 684..730 and tot 733..777. The tcn label ends
        ' exactly where the trans alt box starts, so widening it makes the two overlap.
        lblCommCalls1.Location = New Point(469, 36)
        ' Each new Font keeps only the control's current font family and replaces the size and
        ' style. Any bold or italic set in the designer becomes Regular once this runs.
        lblCommCalls1.Font = New Font(lblCommCalls1.Font.FontFamily, 6.75, FontStyle.Regular)
        ' Width and Height are assigned after Font in every group that sets a Font. If they came
        ' first, a control that resizes itself when its font changes could replace them. Assigned
        ' last, the 58 by 13 here is the final size applied.
        lblCommCalls1.Width = 58
        lblCommCalls1.Height = 13
        ' Freq starts at 532, five pixels after the callsign label ends at 469 + 58 = 527. That is
        ' the widest gap in the row: the others are 3, 0, 2, 4 and 3 pixels from left to right.
        lblCommFreq1.Location = New Point(532, 36)
        ' The size argument is in points, because no GraphicsUnit is passed to the Font
        ' constructor. At 96 dots per inch, 6.75 points is 6.75 × 96 / 72 = 9 pixels of em height,
        ' which leaves room inside the 13-pixel label height.
        lblCommFreq1.Font = New Font(lblCommFreq1.Font.FontFamily, 6.75, FontStyle.Regular)
        lblCommFreq1.Width = 32
        lblCommFreq1.Height = 13
        lblCommTcn1.Location = New Point(567, 36)
        lblCommTcn1.Font = New Font(lblCommTcn1.Font.FontFamily, 6.75, FontStyle.Regular)
        lblCommTcn1.Width = 22
        lblCommTcn1.Height = 13
        ' No Height is set for the trans alt boxes, so their height comes from the control itself
        ' at the new font. The labels in the same row are fixed at 13 pixels.
        txtCommTransAlt1.Location = New Point(589, 36)
        txtCommTransAlt1.Font = New Font(txtCommTransAlt1.Font.FontFamily, 6.75, FontStyle.Regular)
        ' At 43 pixels this box ends at 589 + 43 = 632, which leaves a 2-pixel gap before the push
        ' time label at 634.
        txtCommTransAlt1.Width = 43
        ' Push time and push alt share a width of 46 and start 50 pixels apart, at 634 and 684.
        ' That leaves a 4-pixel gap between them.
        lblCommPushTime1.Location = New Point(634, 36)
        lblCommPushTime1.Font = New Font(lblCommPushTime1.Font.FontFamily, 6.75, FontStyle.Regular)
        lblCommPushTime1.Width = 46
        lblCommPushTime1.Height = 13
        lblCommPushAlt1.Location = New Point(684, 36)
        lblCommPushAlt1.Font = New Font(lblCommPushAlt1.Font.FontFamily, 6.75, FontStyle.Regular)
        lblCommPushAlt1.Width = 46
        lblCommPushAlt1.Height = 13
        ' Tot is the last column of the comm table. Its right edge at 777 is 898 - 777 = 121
        ' pixels short of the edge that the sections below share.
        lblCommTot1.Location = New Point(733, 36)
        lblCommTot1.Font = New Font(lblCommTot1.Font.FontFamily, 6.75, FontStyle.Regular)
        lblCommTot1.Width = 44
        lblCommTot1.Height = 13

        ' Row tops are 36, 53, 69, 85 and 101: a 17-pixel step to the second row, then 16 after
        ' that.
        lblCommCalls2.Location = New Point(469, 53)
        ' The second row repeats the first row's x positions, widths, font size and heights
        ' exactly, and only y changes. A column moved or resized in one row therefore has to be
        ' changed the same way in all five rows.
        lblCommCalls2.Font = New Font(lblCommCalls2.Font.FontFamily, 6.75, FontStyle.Regular)
        lblCommCalls2.Width = 58
        lblCommCalls2.Height = 13
        lblCommFreq2.Location = New Point(532, 53)
        lblCommFreq2.Font = New Font(lblCommFreq2.Font.FontFamily, 6.75, FontStyle.Regular)
        lblCommFreq2.Width = 32
        lblCommFreq2.Height = 13
        lblCommTcn2.Location = New Point(567, 53)
        lblCommTcn2.Font = New Font(lblCommTcn2.Font.FontFamily, 6.75, FontStyle.Regular)
        lblCommTcn2.Width = 22
        lblCommTcn2.Height = 13
        txtCommTransAlt2.Location = New Point(589, 53)
        txtCommTransAlt2.Font = New Font(txtCommTransAlt2.Font.FontFamily, 6.75, FontStyle.Regular)
        txtCommTransAlt2.Width = 43
        lblCommPushTime2.Location = New Point(634, 53)
        lblCommPushTime2.Font = New Font(lblCommPushTime2.Font.FontFamily, 6.75, FontStyle.Regular)
        lblCommPushTime2.Width = 46
        lblCommPushTime2.Height = 13
        lblCommPushAlt2.Location = New Point(684, 53)
        lblCommPushAlt2.Font = New Font(lblCommPushAlt2.Font.FontFamily, 6.75, FontStyle.Regular)
        lblCommPushAlt2.Width = 46
        lblCommPushAlt2.Height = 13
        lblCommTot2.Location = New Point(733, 53)
        lblCommTot2.Font = New Font(lblCommTot2.Font.FontFamily, 6.75, FontStyle.Regular)
        lblCommTot2.Width = 44
        lblCommTot2.Height = 13

        ' With 13-pixel labels, the 17-pixel step after the first row leaves a 4-pixel gap (36 +
        ' 13 = 49, next row at 53). Each 16-pixel step after that leaves 3 pixels.
        lblCommCalls3.Location = New Point(469, 69)
        lblCommCalls3.Font = New Font(lblCommCalls3.Font.FontFamily, 6.75, FontStyle.Regular)
        lblCommCalls3.Width = 58
        lblCommCalls3.Height = 13
        lblCommFreq3.Location = New Point(532, 69)
        lblCommFreq3.Font = New Font(lblCommFreq3.Font.FontFamily, 6.75, FontStyle.Regular)
        lblCommFreq3.Width = 32
        lblCommFreq3.Height = 13
        lblCommTcn3.Location = New Point(567, 69)
        lblCommTcn3.Font = New Font(lblCommTcn3.Font.FontFamily, 6.75, FontStyle.Regular)
        lblCommTcn3.Width = 22
        lblCommTcn3.Height = 13
        txtCommTransAlt3.Location = New Point(589, 69)
        txtCommTransAlt3.Font = New Font(txtCommTransAlt3.Font.FontFamily, 6.75, FontStyle.Regular)
        txtCommTransAlt3.Width = 43
        lblCommPushTime3.Location = New Point(634, 69)
        lblCommPushTime3.Font = New Font(lblCommPushTime3.Font.FontFamily, 6.75, FontStyle.Regular)
        lblCommPushTime3.Width = 46
        lblCommPushTime3.Height = 13
        lblCommPushAlt3.Location = New Point(684, 69)
        lblCommPushAlt3.Font = New Font(lblCommPushAlt3.Font.FontFamily, 6.75, FontStyle.Regular)
        lblCommPushAlt3.Width = 46
        lblCommPushAlt3.Height = 13
        lblCommTot3.Location = New Point(733, 69)
        lblCommTot3.Font = New Font(lblCommTot3.Font.FontFamily, 6.75, FontStyle.Regular)
        lblCommTot3.Width = 44
        lblCommTot3.Height = 13

        lblCommCalls4.Location = New Point(469, 85)
        lblCommCalls4.Font = New Font(lblCommCalls4.Font.FontFamily, 6.75, FontStyle.Regular)
        lblCommCalls4.Width = 58
        lblCommCalls4.Height = 13
        lblCommFreq4.Location = New Point(532, 85)
        lblCommFreq4.Font = New Font(lblCommFreq4.Font.FontFamily, 6.75, FontStyle.Regular)
        lblCommFreq4.Width = 32
        lblCommFreq4.Height = 13
        lblCommTcn4.Location = New Point(567, 85)
        lblCommTcn4.Font = New Font(lblCommTcn4.Font.FontFamily, 6.75, FontStyle.Regular)
        lblCommTcn4.Width = 22
        lblCommTcn4.Height = 13
        txtCommTransAlt4.Location = New Point(589, 86)
        txtCommTransAlt4.Font = New Font(txtCommTransAlt4.Font.FontFamily, 6.75, FontStyle.Regular)
        txtCommTransAlt4.Width = 43
        lblCommPushTime4.Location = New Point(634, 85)
        lblCommPushTime4.Font = New Font(lblCommPushTime4.Font.FontFamily, 6.75, FontStyle.Regular)
        lblCommPushTime4.Width = 46
        lblCommPushTime4.Height = 13
        lblCommPushAlt4.Location = New Point(684, 85)
        lblCommPushAlt4.Font = New Font(lblCommPushAlt4.Font.FontFamily, 6.75, FontStyle.Regular)
        lblCommPushAlt4.Width = 46
        lblCommPushAlt4.Height = 13
        lblCommTot4.Location = New Point(733, 85)
        lblCommTot4.Font = New Font(lblCommTot4.Font.FontFamily, 6.75, FontStyle.Regular)
        lblCommTot4.Width = 44
        lblCommTot4.Height = 13

        ' This is the last comm row. Its labels end at 101 + 13 = 114, which is 20 pixels above
        ' the ramrod and roll call row at 134.
        lblCommCalls5.Location = New Point(469, 101)
        lblCommCalls5.Font = New Font(lblCommCalls5.Font.FontFamily, 6.75, FontStyle.Regular)
        lblCommCalls5.Width = 58
        lblCommCalls5.Height = 13
        lblCommFreq5.Location = New Point(532, 101)
        lblCommFreq5.Font = New Font(lblCommFreq5.Font.FontFamily, 6.75, FontStyle.Regular)
        lblCommFreq5.Width = 32
        lblCommFreq5.Height = 13
        lblCommTcn5.Location = New Point(567, 101)
        lblCommTcn5.Font = New Font(lblCommTcn5.Font.FontFamily, 6.75, FontStyle.Regular)
        lblCommTcn5.Width = 22
        lblCommTcn5.Height = 13
        txtCommTransAlt5.Location = New Point(589, 102)
        txtCommTransAlt5.Font = New Font(txtCommTransAlt5.Font.FontFamily, 6.75, FontStyle.Regular)
        txtCommTransAlt5.Width = 43
        lblCommPushTime5.Location = New Point(634, 101)
        lblCommPushTime5.Font = New Font(lblCommPushTime5.Font.FontFamily, 6.75, FontStyle.Regular)
        lblCommPushTime5.Width = 46
        lblCommPushTime5.Height = 13
        lblCommPushAlt5.Location = New Point(684, 101)
        lblCommPushAlt5.Font = New Font(lblCommPushAlt5.Font.FontFamily, 6.75, FontStyle.Regular)
        lblCommPushAlt5.Width = 46
        lblCommPushAlt5.Height = 13
        lblCommTot5.Location = New Point(733, 101)
        lblCommTot5.Font = New Font(lblCommTot5.Font.FontFamily, 6.75, FontStyle.Regular)
        lblCommTot5.Width = 44
        lblCommTot5.Height = 13

        ' Ten 15-pixel boxes, indices 0 to 9, are spaced 18 or 17 pixels apart, which leaves a 2-
        ' or 3-pixel gap between them. txtRamrod_9 ends at 741 + 15 = 756, three pixels left of
        ' txtBalt at 759.
        txtRamrod_0.Location = New Point(581, 134)
        ' The sections from here down use 8-point text instead of 6.75. At 96 dots per inch that
        ' is about 10.7 pixels of em height, against 9 pixels for the comm table.
        txtRamrod_0.Font = New Font(txtRamrod_0.Font.FontFamily, 8, FontStyle.Regular)
        ' The gaps between ramrod boxes are only 2 or 3 pixels. Widening any one box by more than
        ' that makes it overlap the next unless every box to its right moves too.
        txtRamrod_0.Width = 15
        txtRamrod_1.Location = New Point(599, 134)
        txtRamrod_1.Font = New Font(txtRamrod_1.Font.FontFamily, 8, FontStyle.Regular)
        txtRamrod_1.Width = 15
        txtRamrod_2.Location = New Point(617, 134)
        txtRamrod_2.Font = New Font(txtRamrod_2.Font.FontFamily, 8, FontStyle.Regular)
        txtRamrod_2.Width = 15
        txtRamrod_3.Location = New Point(635, 134)
        txtRamrod_3.Font = New Font(txtRamrod_3.Font.FontFamily, 8, FontStyle.Regular)
        txtRamrod_3.Width = 15
        ' The nine steps from 581 to 741 add up to 160 pixels: seven steps of 18 and two of 17.
        ' The 17-pixel steps are the one into this box and the one into txtRamrod_6.
        txtRamrod_4.Location = New Point(652, 134)
        txtRamrod_4.Font = New Font(txtRamrod_4.Font.FontFamily, 8, FontStyle.Regular)
        txtRamrod_4.Width = 15
        txtRamrod_5.Location = New Point(670, 134)
        txtRamrod_5.Font = New Font(txtRamrod_5.Font.FontFamily, 8, FontStyle.Regular)
        txtRamrod_5.Width = 15
        txtRamrod_6.Location = New Point(687, 134)
        txtRamrod_6.Font = New Font(txtRamrod_6.Font.FontFamily, 8, FontStyle.Regular)
        txtRamrod_6.Width = 15
        txtRamrod_7.Location = New Point(705, 134)
        txtRamrod_7.Font = New Font(txtRamrod_7.Font.FontFamily, 8, FontStyle.Regular)
        txtRamrod_7.Width = 15
        txtRamrod_8.Location = New Point(723, 134)
        txtRamrod_8.Font = New Font(txtRamrod_8.Font.FontFamily, 8, FontStyle.Regular)
        txtRamrod_8.Width = 15
        txtRamrod_9.Location = New Point(741, 134)
        txtRamrod_9.Font = New Font(txtRamrod_9.Font.FontFamily, 8, FontStyle.Regular)
        txtRamrod_9.Width = 15

        ' These four boxes sit at y = 133, one pixel above the ramrod boxes at 134, and are spaced
        ' 35 or 36 pixels apart. txtBfuel ends at 866 + 32 = 898, on the shared right edge.
        txtBalt.Location = New Point(759, 133)
        txtBalt.Font = New Font(txtBalt.Font.FontFamily, 8, FontStyle.Regular)
        txtBalt.Width = 32
        txtBhead.Location = New Point(795, 133)
        txtBhead.Font = New Font(txtBhead.Font.FontFamily, 8, FontStyle.Regular)
        txtBhead.Width = 32
        txtBnum.Location = New Point(830, 133)
        txtBnum.Font = New Font(txtBnum.Font.FontFamily, 8, FontStyle.Regular)
        txtBnum.Width = 32
        txtBfuel.Location = New Point(866, 133)
        txtBfuel.Font = New Font(txtBfuel.Font.FontFamily, 8, FontStyle.Regular)
        txtBfuel.Width = 32

        ' This column at x = 545 ends at 545 + 32 = 577, four pixels before the ramrod and
        ' callsign boxes start at 581. Row tops are 134, 151, 167, 184, 200 and 216.
        txtRollCall.Location = New Point(545, 134)
        txtRollCall.Font = New Font(txtRollCall.Font.FontFamily, 8, FontStyle.Regular)
        txtRollCall.Width = 32
        ' At y = 151, txtEobUpdate is the only control this method places in that row. Nothing to
        ' its right is positioned at 151.
        txtEobUpdate.Location = New Point(545, 151)
        txtEobUpdate.Font = New Font(txtEobUpdate.Font.FontFamily, 8, FontStyle.Regular)
        txtEobUpdate.Width = 32
        ' From here on, each of the four timing rows at 167, 184, 200 and 216 holds six boxes that
        ' share one y. They are this column, a callsign box, and the Pri, Sec, Ter and Hq boxes.
        txtTakeOffToPush.Location = New Point(545, 167)
        txtTakeOffToPush.Font = New Font(txtTakeOffToPush.Font.FontFamily, 8, FontStyle.Regular)
        txtTakeOffToPush.Width = 32
        txtTotWindow.Location = New Point(545, 184)
        txtTotWindow.Font = New Font(txtTotWindow.Font.FontFamily, 8, FontStyle.Regular)
        txtTotWindow.Width = 32
        txtReAttackWindow.Location = New Point(545, 200)
        txtReAttackWindow.Font = New Font(txtReAttackWindow.Font.FontFamily, 8, FontStyle.Regular)
        txtReAttackWindow.Width = 32
        ' txtLastOut's top at 216 is 32 pixels above the ingress picture's top at 248. Any height
        ' this box takes from its font has to fit inside that space.
        txtLastOut.Location = New Point(545, 216)
        txtLastOut.Font = New Font(txtLastOut.Font.FontFamily, 8, FontStyle.Regular)
        txtLastOut.Width = 32
        'TAKE
        txtTakeOffToPushCallsign.Location = New Point(581, 167)
        txtTakeOffToPushCallsign.Font = New Font(txtTakeOffToPushCallsign.Font.FontFamily, 8, FontStyle.Regular)
        ' At 126 pixels this is the widest box in the timing rows, almost three times the 46-pixel
        ' Pri, Sec and Ter width.
        txtTakeOffToPushCallsign.Width = 126
        ' The callsign boxes span 581 to 707, three pixels short of the Pri column at 710.
        txtTotWindowCallsign.Location = New Point(581, 184)
        txtTotWindowCallsign.Font = New Font(txtTotWindowCallsign.Font.FontFamily, 8, FontStyle.Regular)
        txtTotWindowCallsign.Width = 126
        txtReAttackWindowCallsign.Location = New Point(581, 200)
        txtReAttackWindowCallsign.Font = New Font(txtReAttackWindowCallsign.Font.FontFamily, 8, FontStyle.Regular)
        txtReAttackWindowCallsign.Width = 126
        txtLastOutCallsign.Location = New Point(581, 216)
        txtLastOutCallsign.Font = New Font(txtLastOutCallsign.Font.FontFamily, 8, FontStyle.Regular)
        txtLastOutCallsign.Width = 126
        ' The Pri, Sec and Ter columns are 46 wide and start 49 pixels apart (710, 759, 808),
        ' leaving a 3-pixel gap between them. The Hq column at 857 is 40 wide, so it ends at 897.
        txtTakeOffToPushPri.Location = New Point(710, 167)
        txtTakeOffToPushPri.Font = New Font(txtTakeOffToPushPri.Font.FontFamily, 8, FontStyle.Regular)
        txtTakeOffToPushPri.Width = 46
        ' The timing rows step 17, 16 and 16 pixels. The code writes each column top to bottom
        ' before the next, so a row's y has to be changed in the callsign, Pri, Sec, Ter and Hq
        ' groups alike.
        txtTotWindowPri.Location = New Point(710, 184)
        txtTotWindowPri.Font = New Font(txtTotWindowPri.Font.FontFamily, 8, FontStyle.Regular)
        txtTotWindowPri.Width = 46
        txtReAttackWindowPri.Location = New Point(710, 200)
        txtReAttackWindowPri.Font = New Font(txtReAttackWindowPri.Font.FontFamily, 8, FontStyle.Regular)
        txtReAttackWindowPri.Width = 46
        txtLastOutPri.Location = New Point(710, 216)
        txtLastOutPri.Font = New Font(txtLastOutPri.Font.FontFamily, 8, FontStyle.Regular)
        txtLastOutPri.Width = 46
        txtTakeOffToPushSec.Location = New Point(759, 167)
        txtTakeOffToPushSec.Font = New Font(txtTakeOffToPushSec.Font.FontFamily, 8, FontStyle.Regular)
        txtTakeOffToPushSec.Width = 46
        txtTotWindowSec.Location = New Point(759, 184)
        txtTotWindowSec.Font = New Font(txtTotWindowSec.Font.FontFamily, 8, FontStyle.Regular)
        txtTotWindowSec.Width = 46
        txtReAttackWindowSec.Location = New Point(759, 200)
        txtReAttackWindowSec.Font = New Font(txtReAttackWindowSec.Font.FontFamily, 8, FontStyle.Regular)
        txtReAttackWindowSec.Width = 46
        txtLastOutSec.Location = New Point(759, 216)
        txtLastOutSec.Font = New Font(txtLastOutSec.Font.FontFamily, 8, FontStyle.Regular)
        txtLastOutSec.Width = 46
        ' Ter at 808 ends at 808 + 46 = 854, three pixels before the Hq column at 857. That keeps
        ' the same 3-pixel spacing as Pri to Sec and Sec to Ter.
        txtTakeOffToPushTer.Location = New Point(808, 167)
        txtTakeOffToPushTer.Font = New Font(txtTakeOffToPushTer.Font.FontFamily, 8, FontStyle.Regular)
        txtTakeOffToPushTer.Width = 46
        txtTotWindowTer.Location = New Point(808, 184)
        txtTotWindowTer.Font = New Font(txtTotWindowTer.Font.FontFamily, 8, FontStyle.Regular)
        txtTotWindowTer.Width = 46
        txtReAttackWindowTer.Location = New Point(808, 200)
        txtReAttackWindowTer.Font = New Font(txtReAttackWindowTer.Font.FontFamily, 8, FontStyle.Regular)
        txtReAttackWindowTer.Width = 46
        txtLastOutTer.Location = New Point(808, 216)
        txtLastOutTer.Font = New Font(txtLastOutTer.Font.FontFamily, 8, FontStyle.Regular)
        txtLastOutTer.Width = 46
        txtTakeOffToPushHq.Location = New Point(857, 167)
        txtTakeOffToPushHq.Font = New Font(txtTakeOffToPushHq.Font.FontFamily, 8, FontStyle.Regular)
        txtTakeOffToPushHq.Width = 40
        txtTotWindowHq.Location = New Point(857, 184)
        txtTotWindowHq.Font = New Font(txtTotWindowHq.Font.FontFamily, 8, FontStyle.Regular)
        txtTotWindowHq.Width = 40
        txtReAttackWindowHq.Location = New Point(857, 200)
        txtReAttackWindowHq.Font = New Font(txtReAttackWindowHq.Font.FontFamily, 8, FontStyle.Regular)
        txtReAttackWindowHq.Width = 40
        txtLastOutHq.Location = New Point(857, 216)
        txtLastOutHq.Font = New Font(txtLastOutHq.Font.FontFamily, 8, FontStyle.Regular)
        txtLastOutHq.Width = 40

        ' The code-word grid has three columns at x = 545, 687 and 830, with widths 63, 63 and 68.
        ' Its rows run every 16 or 17 pixels from 495 to 659. Any property not assigned here keeps
        ' whatever value the control already had, so a box left out of a row stays where it was.
        txtAsFragged.Location = New Point(545, 495)
        ' Every box in the grid is given a height of 13, so each 16- or 17-pixel step leaves a 3-
        ' or 4-pixel gap. Between the eleven rows the steps run 17, 16, 17, 16, 16, 17, 16, 17,
        ' 16, 16.
        txtAsFragged.Font = New Font(txtAsFragged.Font.FontFamily, 8, FontStyle.Regular)
        txtAsFragged.Width = 63
        txtAsFragged.Height = 13
        ' The first column ends at 545 + 63 = 608 and this one at 687 + 63 = 750, leaving 79
        ' pixels between them that these rows do not use.
        txtAMR.Location = New Point(687, 495)
        txtAMR.Font = New Font(txtAMR.Font.FontFamily, 8, FontStyle.Regular)
        txtAMR.Width = 63
        txtAMR.Height = 13
        ' The third column is 68 wide, five more than the first two. That puts its right edge at
        ' 830 + 68 = 898, level with txtBfuel above.
        txtSpoofing.Location = New Point(830, 495)
        txtSpoofing.Font = New Font(txtSpoofing.Font.FontFamily, 8, FontStyle.Regular)
        txtSpoofing.Width = 68
        txtSpoofing.Height = 13

        ' The first grid column reuses x = 545 from the timing column above, so the left edges of
        ' the two sections line up. Nothing here computes positions, so a new row needs its own y
        ' that keeps the gaps above and below it.
        txtOnStation.Location = New Point(545, 512)
        txtOnStation.Font = New Font(txtOnStation.Font.FontFamily, 8, FontStyle.Regular)
        txtOnStation.Width = 63
        txtOnStation.Height = 13
        txtWfZoneActive.Location = New Point(687, 512)
        txtWfZoneActive.Font = New Font(txtWfZoneActive.Font.FontFamily, 8, FontStyle.Regular)
        txtWfZoneActive.Width = 63
        txtWfZoneActive.Height = 13
        txtChatterMarkPri.Location = New Point(830, 512)
        txtChatterMarkPri.Font = New Font(txtChatterMarkPri.Font.FontFamily, 8, FontStyle.Regular)
        txtChatterMarkPri.Width = 68
        txtChatterMarkPri.Height = 13

        txtOffStation.Location = New Point(545, 528)
        txtOffStation.Font = New Font(txtOffStation.Font.FontFamily, 8, FontStyle.Regular)
        txtOffStation.Width = 63
        txtOffStation.Height = 13
        txtWfZoneCancelled.Location = New Point(687, 528)
        txtWfZoneCancelled.Font = New Font(txtWfZoneCancelled.Font.FontFamily, 8, FontStyle.Regular)
        txtWfZoneCancelled.Width = 63
        txtWfZoneCancelled.Height = 13
        txtChatterMarkSec.Location = New Point(830, 528)
        txtChatterMarkSec.Font = New Font(txtChatterMarkSec.Font.FontFamily, 8, FontStyle.Regular)
        txtChatterMarkSec.Width = 68
        txtChatterMarkSec.Height = 13

        ' The grid's second column at 687 is the same x as txtRamrod_6 in the strip above.
        txtPushing.Location = New Point(545, 545)
        txtPushing.Font = New Font(txtPushing.Font.FontFamily, 8, FontStyle.Regular)
        txtPushing.Width = 63
        txtPushing.Height = 13
        txtAttPriTgt.Location = New Point(687, 545)
        txtAttPriTgt.Font = New Font(txtAttPriTgt.Font.FontFamily, 8, FontStyle.Regular)
        txtAttPriTgt.Width = 63
        txtAttPriTgt.Height = 13
        txtChatterMarkTer.Location = New Point(830, 545)
        txtChatterMarkTer.Font = New Font(txtChatterMarkTer.Font.FontFamily, 8, FontStyle.Regular)
        txtChatterMarkTer.Width = 68
        txtChatterMarkTer.Height = 13

        txtReqRolex.Location = New Point(545, 561)
        txtReqRolex.Font = New Font(txtReqRolex.Font.FontFamily, 8, FontStyle.Regular)
        txtReqRolex.Width = 63
        txtReqRolex.Height = 13
        txtAttSecTgt.Location = New Point(687, 561)
        txtAttSecTgt.Font = New Font(txtAttSecTgt.Font.FontFamily, 8, FontStyle.Regular)
        txtAttSecTgt.Width = 63
        txtAttSecTgt.Height = 13
        txtChatterMarkHq.Location = New Point(830, 561)
        txtChatterMarkHq.Font = New Font(txtChatterMarkHq.Font.FontFamily, 8, FontStyle.Regular)
        txtChatterMarkHq.Width = 68
        txtChatterMarkHq.Height = 13

        txtRolex.Location = New Point(545, 577)
        txtRolex.Font = New Font(txtRolex.Font.FontFamily, 8, FontStyle.Regular)
        txtRolex.Width = 63
        txtRolex.Height = 13
        txtAttSucc.Location = New Point(687, 577)
        txtAttSucc.Font = New Font(txtAttSucc.Font.FontFamily, 8, FontStyle.Regular)
        txtAttSucc.Width = 63
        txtAttSucc.Height = 13
        txtLameDuck.Location = New Point(830, 577)
        txtLameDuck.Font = New Font(txtLameDuck.Font.FontFamily, 8, FontStyle.Regular)
        txtLameDuck.Width = 68
        txtLameDuck.Height = 13

        ' The step into this row is 17 pixels (577 to 594), and the step after it is 16 (594 to
        ' 610).
        txtMissionAbort.Location = New Point(545, 594)
        txtMissionAbort.Font = New Font(txtMissionAbort.Font.FontFamily, 8, FontStyle.Regular)
        txtMissionAbort.Width = 63
        txtMissionAbort.Height = 13
        txtAttUnSucc.Location = New Point(687, 594)
        txtAttUnSucc.Font = New Font(txtAttUnSucc.Font.FontFamily, 8, FontStyle.Regular)
        txtAttUnSucc.Width = 63
        txtAttUnSucc.Height = 13
        txtWoundedBird.Location = New Point(830, 594)
        txtWoundedBird.Font = New Font(txtWoundedBird.Font.FontFamily, 8, FontStyle.Regular)
        txtWoundedBird.Width = 68
        txtWoundedBird.Height = 13

        txtPackageAbort.Location = New Point(545, 610)
        txtPackageAbort.Font = New Font(txtPackageAbort.Font.FontFamily, 8, FontStyle.Regular)
        txtPackageAbort.Width = 63
        txtPackageAbort.Height = 13
        txtTgtObs.Location = New Point(687, 610)
        txtTgtObs.Font = New Font(txtTgtObs.Font.FontFamily, 8, FontStyle.Regular)
        txtTgtObs.Width = 63
        txtTgtObs.Height = 13
        txtBailout.Location = New Point(830, 610)
        txtBailout.Font = New Font(txtBailout.Font.FontFamily, 8, FontStyle.Regular)
        txtBailout.Width = 68
        txtBailout.Height = 13

        txtMissionSucc.Location = New Point(545, 627)
        txtMissionSucc.Font = New Font(txtMissionSucc.Font.FontFamily, 8, FontStyle.Regular)
        txtMissionSucc.Width = 63
        txtMissionSucc.Height = 13
        txtReattack.Location = New Point(687, 627)
        txtReattack.Font = New Font(txtReattack.Font.FontFamily, 8, FontStyle.Regular)
        txtReattack.Width = 63
        txtReattack.Height = 13
        txtEscortRoll.Location = New Point(830, 627)
        txtEscortRoll.Font = New Font(txtEscortRoll.Font.FontFamily, 8, FontStyle.Regular)
        txtEscortRoll.Width = 68
        txtEscortRoll.Height = 13

        txtMissionUnSucc.Location = New Point(545, 643)
        txtMissionUnSucc.Font = New Font(txtMissionUnSucc.Font.FontFamily, 8, FontStyle.Regular)
        txtMissionUnSucc.Width = 63
        txtMissionUnSucc.Height = 13
        ' txtLastOfTgt ends at 687 + 63 = 750, five pixels before txtExtra1_1 starts at 755. These
        ' two rows therefore use part of the space the other rows leave empty between the second
        ' and third columns.
        txtLastOfTgt.Location = New Point(687, 643)
        txtLastOfTgt.Font = New Font(txtLastOfTgt.Font.FontFamily, 8, FontStyle.Regular)
        txtLastOfTgt.Width = 63
        txtLastOfTgt.Height = 13
        ' txtExtra1_1 sits in the gap between the second and third columns: 755 + 72 = 827, three
        ' pixels before 830. Only the last two rows of the grid set these extra boxes.
        txtExtra1_1.Location = New Point(755, 643)
        txtExtra1_1.Font = New Font(txtExtra1_1.Font.FontFamily, 8, FontStyle.Regular)
        txtExtra1_1.Width = 72
        txtExtra1_1.Height = 13
        ' txtExtra1_2 takes the third column's x and width, 830 and 68, so it lines up with
        ' txtSpoofing and the rest of that column and ends on the 898 edge.
        txtExtra1_2.Location = New Point(830, 643)
        txtExtra1_2.Font = New Font(txtExtra1_2.Font.FontFamily, 8, FontStyle.Regular)
        txtExtra1_2.Width = 68
        txtExtra1_2.Height = 13

        ' 659 is the largest y set anywhere in this method. With the 13-pixel height, this row's
        ' boxes end at 672.
        txtBombJett.Location = New Point(545, 659)
        txtBombJett.Font = New Font(txtBombJett.Font.FontFamily, 8, FontStyle.Regular)
        txtBombJett.Width = 63
        txtBombJett.Height = 13
        txtRtb.Location = New Point(687, 659)
        txtRtb.Font = New Font(txtRtb.Font.FontFamily, 8, FontStyle.Regular)
        txtRtb.Width = 63
        txtRtb.Height = 13
        ' txtExtra2_1 mirrors txtExtra1_1 one row down, with the same x of 755 and width of 72.
        ' That keeps the 3-pixel gap before the third column.
        txtExtra2_1.Location = New Point(755, 659)
        ' The font family here is read from txtBombJett, not from txtExtra2_1 itself. txtExtra2_1
        ' and txtExtra2_2 therefore take on txtBombJett's family, while their size and style still
        ' match the rest of the grid.
        txtExtra2_1.Font = New Font(txtBombJett.Font.FontFamily, 8, FontStyle.Regular)
        txtExtra2_1.Width = 72
        txtExtra2_1.Height = 13
        ' txtExtra2_2 mirrors txtExtra1_2, at x = 830 with width 68. Its right edge is again 898.
        txtExtra2_2.Location = New Point(830, 659)
        txtExtra2_2.Font = New Font(txtBombJett.Font.FontFamily, 8, FontStyle.Regular)
        txtExtra2_2.Width = 68
        txtExtra2_2.Height = 13

        ' The route previews are stacked vertically. The last timing row starts at 216, and the
        ' ingress picture begins at 248 and ends at 248 + 114 = 362. The target picture runs from
        ' 380 to 380 + 96 = 476, and the code-word grid starts below it at 495. Only position and
        ' size are set for the pictures.
        picIngressPlan.Location = New Point(468, 248)
        ' Both pictures use x = 468 and width 430. That is one pixel left of the comm table's
        ' first column at 469, and both pictures reach the 898 edge.
        picIngressPlan.Width = 430
        picIngressPlan.Height = 114
        ' The gap between the two pictures is 380 - 362 = 18 pixels. From the target picture's
        ' bottom at 476 to the grid's first row at 495 is 19 pixels.
        picTargetPlan.Location = New Point(468, 380)
        picTargetPlan.Width = 430
        ' The pictures get an explicit Height and no Font, so their size does not depend on a font
        ' change the way the text boxes here without a Height may.
        picTargetPlan.Height = 96
    End Sub


End Class
