' Sets absolute pixel positions, sizes and fonts for a fixed set of labels, text boxes and two
' picture boxes, all within a band from about x=659 to x=1265 and y=48 to y=948. The single
' routine works from top to bottom. It places a five-row table of labels with one text box per
' row, then a row of narrow boxes followed by four wider ones, then a six-row timing column with a
' four-row grid beside it, then two stacked picture areas, and finally an eleven-row grid of
' mostly three columns. Each font change reuses the family of an existing control's font and
' replaces only its size and style. Nothing is read or stored apart from the controls themselves,
' so the result depends only on the constants written here.
Partial Public Class cntDataCard
    Inherits UserControl

    ''' <summary>
    ''' Takes no input and has no branches, so each call writes the same coordinates, sizes and
    ''' fonts whatever the control's current size. It sets no anchoring, docking or scaling, so the
    ''' layout needs a host area of at least about 1265 by 948 pixels: txtExtra2_2 reaches
    ''' 1167+98=1265 across and 927+21=948 down. Being Private, it can only be called from inside
    ''' cntDataCard, and a repeat call reapplies the same values.
    ''' </summary>
    Private Sub SetCommScreen1920Right()
        ' Row 1 of the comm table. Each column starts just after the previous one ends: Calls
        ' spans 660–745, Freq starts at 748, Tcn at 798, the altitude text box at 829, push time
        ' at 893, push altitude at 962 and Tot at 1030, ending at 1096. This table uses 10 pt,
        ' while everything else in the method uses 12 pt.
        lblCommCalls1.Location = New System.Drawing.Point(660, 48)
        ' A new Font is built from the label's own FontFamily. This keeps the typeface it already
        ' had but forces the size to 10 and the style to Regular, which drops any bold or italic
        ' applied earlier.
        lblCommCalls1.Font = New System.Drawing.Font(lblCommCalls1.Font.FontFamily, 10, FontStyle.Regular)
        lblCommCalls1.Width = 85
        ' Label heights are fixed at 19. With a 23-pixel row pitch this leaves a 4-pixel gap
        ' between rows: 48+19=67, and the next row starts at 71.
        lblCommCalls1.Height = 19

        ' Freq is 48 wide, spanning 748–796, and Tcn starts 2 pixels after it at 798.
        lblCommFreq1.Location = New System.Drawing.Point(748, 48)
        lblCommFreq1.Font = New System.Drawing.Font(lblCommFreq1.Font.FontFamily, 10, FontStyle.Regular)
        lblCommFreq1.Width = 48
        lblCommFreq1.Height = 19
        lblCommTcn1.Location = New System.Drawing.Point(798, 48)
        lblCommTcn1.Font = New System.Drawing.Font(lblCommTcn1.Font.FontFamily, 10, FontStyle.Regular)
        lblCommTcn1.Width = 34
        lblCommTcn1.Height = 19
        ' The text box sits 3 pixels below the row's labels (51 against 48). No Height is
        ' assigned, so it keeps whatever height it has after the font change.
        txtCommTransAlt1.Location = New System.Drawing.Point(829, 51)
        txtCommTransAlt1.Font = New System.Drawing.Font(txtCommTransAlt1.Font.FontFamily, 10, FontStyle.Regular)
        txtCommTransAlt1.Width = 60
        ' In row 1, push time and push altitude sit at y=49, one pixel below the row's other
        ' labels. In rows 2 to 5 these two share their row's y.
        lblCommPushTime1.Location = New System.Drawing.Point(893, 49)
        lblCommPushTime1.Font = New System.Drawing.Font(lblCommPushTime1.Font.FontFamily, 10, FontStyle.Regular)
        lblCommPushTime1.Width = 64
        lblCommPushTime1.Height = 19
        ' Push time ends at 893+64=957 and push altitude starts 5 pixels later at 962. Push
        ' altitude ends at 1026, 4 pixels before Tot.
        lblCommPushAlt1.Location = New System.Drawing.Point(962, 49)
        lblCommPushAlt1.Font = New System.Drawing.Font(lblCommPushAlt1.Font.FontFamily, 10, FontStyle.Regular)
        lblCommPushAlt1.Width = 64
        lblCommPushAlt1.Height = 19
        ' Tot is the widest label after Calls, at 66 pixels, and closes the row at 1096.
        lblCommTot1.Location = New System.Drawing.Point(1030, 48)
        lblCommTot1.Font = New System.Drawing.Font(lblCommTot1.Font.FontFamily, 10, FontStyle.Regular)
        lblCommTot1.Width = 66
        lblCommTot1.Height = 19


        ' Row 2 repeats row 1's x positions, widths and fonts, with y moved 23 pixels down to 71.
        ' Any column change made in one row must be repeated in all five rows for the columns to
        ' stay aligned.
        lblCommCalls2.Location = New System.Drawing.Point(660, 71)
        lblCommCalls2.Font = New System.Drawing.Font(lblCommCalls2.Font.FontFamily, 10, FontStyle.Regular)
        lblCommCalls2.Width = 85
        lblCommCalls2.Height = 19

        lblCommFreq2.Location = New System.Drawing.Point(748, 71)
        lblCommFreq2.Font = New System.Drawing.Font(lblCommFreq2.Font.FontFamily, 10, FontStyle.Regular)
        lblCommFreq2.Width = 48
        lblCommFreq2.Height = 19
        lblCommTcn2.Location = New System.Drawing.Point(798, 71)
        lblCommTcn2.Font = New System.Drawing.Font(lblCommTcn2.Font.FontFamily, 10, FontStyle.Regular)
        lblCommTcn2.Width = 34
        lblCommTcn2.Height = 19
        ' The same 3-pixel drop is used for the text box here: 74 against 71.
        txtCommTransAlt2.Location = New System.Drawing.Point(829, 74)
        txtCommTransAlt2.Font = New System.Drawing.Font(txtCommTransAlt2.Font.FontFamily, 10, FontStyle.Regular)
        txtCommTransAlt2.Width = 60
        lblCommPushTime2.Location = New System.Drawing.Point(893, 71)
        lblCommPushTime2.Font = New System.Drawing.Font(lblCommPushTime2.Font.FontFamily, 10, FontStyle.Regular)
        lblCommPushTime2.Width = 64
        lblCommPushTime2.Height = 19
        lblCommPushAlt2.Location = New System.Drawing.Point(962, 71)
        lblCommPushAlt2.Font = New System.Drawing.Font(lblCommPushAlt2.Font.FontFamily, 10, FontStyle.Regular)
        lblCommPushAlt2.Width = 64
        lblCommPushAlt2.Height = 19
        lblCommTot2.Location = New System.Drawing.Point(1030, 71)
        lblCommTot2.Font = New System.Drawing.Font(lblCommTot2.Font.FontFamily, 10, FontStyle.Regular)
        lblCommTot2.Width = 66
        lblCommTot2.Height = 19

        ' Row 3 is at y=94, again 23 pixels below the previous row.
        lblCommCalls3.Location = New System.Drawing.Point(660, 94)
        lblCommCalls3.Font = New System.Drawing.Font(lblCommCalls3.Font.FontFamily, 10, FontStyle.Regular)
        lblCommCalls3.Width = 85
        lblCommCalls3.Height = 19

        lblCommFreq3.Location = New System.Drawing.Point(748, 94)
        lblCommFreq3.Font = New System.Drawing.Font(lblCommFreq3.Font.FontFamily, 10, FontStyle.Regular)
        lblCommFreq3.Width = 48
        lblCommFreq3.Height = 19
        lblCommTcn3.Location = New System.Drawing.Point(798, 94)
        lblCommTcn3.Font = New System.Drawing.Font(lblCommTcn3.Font.FontFamily, 10, FontStyle.Regular)
        lblCommTcn3.Width = 34
        lblCommTcn3.Height = 19
        txtCommTransAlt3.Location = New System.Drawing.Point(829, 97)
        txtCommTransAlt3.Font = New System.Drawing.Font(txtCommTransAlt3.Font.FontFamily, 10, FontStyle.Regular)
        txtCommTransAlt3.Width = 60
        lblCommPushTime3.Location = New System.Drawing.Point(893, 94)
        lblCommPushTime3.Font = New System.Drawing.Font(lblCommPushTime3.Font.FontFamily, 10, FontStyle.Regular)
        lblCommPushTime3.Width = 64
        lblCommPushTime3.Height = 19
        lblCommPushAlt3.Location = New System.Drawing.Point(962, 94)
        lblCommPushAlt3.Font = New System.Drawing.Font(lblCommPushAlt3.Font.FontFamily, 10, FontStyle.Regular)
        lblCommPushAlt3.Width = 64
        lblCommPushAlt3.Height = 19
        lblCommTot3.Location = New System.Drawing.Point(1030, 94)
        lblCommTot3.Font = New System.Drawing.Font(lblCommTot3.Font.FontFamily, 10, FontStyle.Regular)
        lblCommTot3.Width = 66
        lblCommTot3.Height = 19

        ' Row 4 steps 24 pixels instead of 23 (94 to 118). Its text box is only 2 pixels lower
        ' than its labels (120 against 118), whereas the other rows use 3.
        lblCommCalls4.Location = New System.Drawing.Point(660, 118)
        lblCommCalls4.Font = New System.Drawing.Font(lblCommCalls4.Font.FontFamily, 10, FontStyle.Regular)
        lblCommCalls4.Width = 85
        lblCommCalls4.Height = 19

        lblCommFreq4.Location = New System.Drawing.Point(748, 118)
        lblCommFreq4.Font = New System.Drawing.Font(lblCommFreq4.Font.FontFamily, 10, FontStyle.Regular)
        lblCommFreq4.Width = 48
        lblCommFreq4.Height = 19
        lblCommTcn4.Location = New System.Drawing.Point(798, 118)
        lblCommTcn4.Font = New System.Drawing.Font(lblCommTcn4.Font.FontFamily, 10, FontStyle.Regular)
        lblCommTcn4.Width = 34
        lblCommTcn4.Height = 19
        txtCommTransAlt4.Location = New System.Drawing.Point(829, 120)
        txtCommTransAlt4.Font = New System.Drawing.Font(txtCommTransAlt4.Font.FontFamily, 10, FontStyle.Regular)
        txtCommTransAlt4.Width = 60
        lblCommPushTime4.Location = New System.Drawing.Point(893, 118)
        lblCommPushTime4.Font = New System.Drawing.Font(lblCommPushTime4.Font.FontFamily, 10, FontStyle.Regular)
        lblCommPushTime4.Width = 64
        lblCommPushTime4.Height = 19
        lblCommPushAlt4.Location = New System.Drawing.Point(962, 118)
        lblCommPushAlt4.Font = New System.Drawing.Font(lblCommPushAlt4.Font.FontFamily, 10, FontStyle.Regular)
        lblCommPushAlt4.Width = 64
        lblCommPushAlt4.Height = 19
        lblCommTot4.Location = New System.Drawing.Point(1030, 118)
        lblCommTot4.Font = New System.Drawing.Font(lblCommTot4.Font.FontFamily, 10, FontStyle.Regular)
        lblCommTot4.Width = 66
        lblCommTot4.Height = 19

        ' Row 5 at y=141 closes the comm table. With 19-pixel labels it ends at 160, well above
        ' the next block at 187.
        lblCommCalls5.Location = New System.Drawing.Point(660, 141)
        lblCommCalls5.Font = New System.Drawing.Font(lblCommCalls5.Font.FontFamily, 10, FontStyle.Regular)
        lblCommCalls5.Width = 85
        lblCommCalls5.Height = 19

        lblCommFreq5.Location = New System.Drawing.Point(748, 141)
        lblCommFreq5.Font = New System.Drawing.Font(lblCommFreq5.Font.FontFamily, 10, FontStyle.Regular)
        lblCommFreq5.Width = 48
        lblCommFreq5.Height = 19
        lblCommTcn5.Location = New System.Drawing.Point(798, 141)
        lblCommTcn5.Font = New System.Drawing.Font(lblCommTcn5.Font.FontFamily, 10, FontStyle.Regular)
        lblCommTcn5.Width = 34
        lblCommTcn5.Height = 19
        txtCommTransAlt5.Location = New System.Drawing.Point(829, 143)
        txtCommTransAlt5.Font = New System.Drawing.Font(txtCommTransAlt5.Font.FontFamily, 10, FontStyle.Regular)
        txtCommTransAlt5.Width = 60
        lblCommPushTime5.Location = New System.Drawing.Point(893, 141)
        lblCommPushTime5.Font = New System.Drawing.Font(lblCommPushTime5.Font.FontFamily, 10, FontStyle.Regular)
        lblCommPushTime5.Width = 64
        lblCommPushTime5.Height = 19
        lblCommPushAlt5.Location = New System.Drawing.Point(962, 141)
        lblCommPushAlt5.Font = New System.Drawing.Font(lblCommPushAlt5.Font.FontFamily, 10, FontStyle.Regular)
        lblCommPushAlt5.Width = 64
        lblCommPushAlt5.Height = 19
        lblCommTot5.Location = New System.Drawing.Point(1030, 141)
        lblCommTot5.Font = New System.Drawing.Font(lblCommTot5.Font.FontFamily, 10, FontStyle.Regular)
        lblCommTot5.Width = 66
        lblCommTot5.Height = 19

        ' Ten narrow 22-pixel boxes in 12 pt share y=187 with txtRollCall and the four wider boxes
        ' that follow. Their x values step by 24 to 26 (816, 842, 867, … 1042), so the gaps vary
        ' from 2 to 4 pixels. The row starts 4 pixels after txtRollCall ends at 766+46=812.
        txtRamrod_0.Location = New System.Drawing.Point(816, 187)
        txtRamrod_0.Font = New System.Drawing.Font(txtRamrod_0.Font.FontFamily, 12, FontStyle.Regular)
        txtRamrod_0.Width = 22
        txtRamrod_1.Location = New System.Drawing.Point(842, 187)
        txtRamrod_1.Font = New System.Drawing.Font(txtRamrod_1.Font.FontFamily, 12, FontStyle.Regular)
        txtRamrod_1.Width = 22
        txtRamrod_2.Location = New System.Drawing.Point(867, 187)
        txtRamrod_2.Font = New System.Drawing.Font(txtRamrod_2.Font.FontFamily, 12, FontStyle.Regular)
        txtRamrod_2.Width = 22
        txtRamrod_3.Location = New System.Drawing.Point(892, 187)
        txtRamrod_3.Font = New System.Drawing.Font(txtRamrod_3.Font.FontFamily, 12, FontStyle.Regular)
        txtRamrod_3.Width = 22
        txtRamrod_4.Location = New System.Drawing.Point(917, 187)
        txtRamrod_4.Font = New System.Drawing.Font(txtRamrod_4.Font.FontFamily, 12, FontStyle.Regular)
        txtRamrod_4.Width = 22
        txtRamrod_5.Location = New System.Drawing.Point(943, 187)
        txtRamrod_5.Font = New System.Drawing.Font(txtRamrod_5.Font.FontFamily, 12, FontStyle.Regular)
        txtRamrod_5.Width = 22
        txtRamrod_6.Location = New System.Drawing.Point(968, 187)
        txtRamrod_6.Font = New System.Drawing.Font(txtRamrod_6.Font.FontFamily, 12, FontStyle.Regular)
        txtRamrod_6.Width = 22
        txtRamrod_7.Location = New System.Drawing.Point(993, 187)
        txtRamrod_7.Font = New System.Drawing.Font(txtRamrod_7.Font.FontFamily, 12, FontStyle.Regular)
        txtRamrod_7.Width = 22
        txtRamrod_8.Location = New System.Drawing.Point(1018, 187)
        txtRamrod_8.Font = New System.Drawing.Font(txtRamrod_8.Font.FontFamily, 12, FontStyle.Regular)
        txtRamrod_8.Width = 22
        txtRamrod_9.Location = New System.Drawing.Point(1042, 187)
        txtRamrod_9.Font = New System.Drawing.Font(txtRamrod_9.Font.FontFamily, 12, FontStyle.Regular)
        txtRamrod_9.Width = 22

        ' Four 46-pixel boxes continue the same row on a 50-pixel pitch. The last narrow box ends
        ' at 1042+22=1064 and txtBalt starts at 1068. txtBfuel ends at 1218+46=1264, the same
        ' right edge as the Hq column below.
        txtBalt.Location = New System.Drawing.Point(1068, 187)
        txtBalt.Font = New System.Drawing.Font(txtBalt.Font.FontFamily, 12, FontStyle.Regular)
        txtBalt.Width = 46
        txtBhead.Location = New System.Drawing.Point(1118, 187)
        txtBhead.Font = New System.Drawing.Font(txtBhead.Font.FontFamily, 12, FontStyle.Regular)
        txtBhead.Width = 46
        txtBnum.Location = New System.Drawing.Point(1168, 187)
        txtBnum.Font = New System.Drawing.Font(txtBnum.Font.FontFamily, 12, FontStyle.Regular)
        txtBnum.Width = 46
        txtBfuel.Location = New System.Drawing.Point(1218, 187)
        txtBfuel.Font = New System.Drawing.Font(txtBfuel.Font.FontFamily, 12, FontStyle.Regular)
        txtBfuel.Width = 46

        ' A column of 46-pixel boxes at x=766 runs from y=187 to 303 (187, 211, 234, 257, 280,
        ' 303), so the pitch is 24 for the first step and 23 after. The first box shares its row
        ' with the narrow boxes. Among the controls placed here, the second has nothing beside it,
        ' and each of the last four starts a row of the grid to its right.
        txtRollCall.Location = New System.Drawing.Point(766, 187)
        txtRollCall.Font = New System.Drawing.Font(txtRollCall.Font.FontFamily, 12, FontStyle.Regular)
        txtRollCall.Width = 46
        txtEobUpdate.Location = New System.Drawing.Point(766, 211)
        txtEobUpdate.Font = New System.Drawing.Font(txtEobUpdate.Font.FontFamily, 12, FontStyle.Regular)
        txtEobUpdate.Width = 46
        txtTakeOffToPush.Location = New System.Drawing.Point(766, 234)
        txtTakeOffToPush.Font = New System.Drawing.Font(txtTakeOffToPush.Font.FontFamily, 12, FontStyle.Regular)
        txtTakeOffToPush.Width = 46
        txtTotWindow.Location = New System.Drawing.Point(766, 257)
        txtTotWindow.Font = New System.Drawing.Font(txtTotWindow.Font.FontFamily, 12, FontStyle.Regular)
        txtTotWindow.Width = 46
        txtReAttackWindow.Location = New System.Drawing.Point(766, 280)
        txtReAttackWindow.Font = New System.Drawing.Font(txtReAttackWindow.Font.FontFamily, 12, FontStyle.Regular)
        txtReAttackWindow.Width = 46
        txtLastOut.Location = New System.Drawing.Point(766, 303)
        txtLastOut.Font = New System.Drawing.Font(txtLastOut.Font.FontFamily, 12, FontStyle.Regular)
        txtLastOut.Width = 46

        ' The four-row grid reuses the timing column's y values of 234, 257, 280 and 303. The
        ' callsign column is 180 wide, spanning 816–996, and sits 4 pixels after the timing boxes
        ' end at 812.
        txtTakeOffToPushCallsign.Location = New System.Drawing.Point(816, 234)
        txtTakeOffToPushCallsign.Font = New System.Drawing.Font(txtTakeOffToPushCallsign.Font.FontFamily, 12, FontStyle.Regular)
        txtTakeOffToPushCallsign.Width = 180
        txtTotWindowCallsign.Location = New System.Drawing.Point(816, 257)
        txtTotWindowCallsign.Font = New System.Drawing.Font(txtTotWindowCallsign.Font.FontFamily, 12, FontStyle.Regular)
        txtTotWindowCallsign.Width = 180
        txtReAttackWindowCallsign.Location = New System.Drawing.Point(816, 280)
        txtReAttackWindowCallsign.Font = New System.Drawing.Font(txtReAttackWindowCallsign.Font.FontFamily, 12, FontStyle.Regular)
        txtReAttackWindowCallsign.Width = 180
        txtLastOutCallsign.Location = New System.Drawing.Point(816, 303)
        txtLastOutCallsign.Font = New System.Drawing.Font(txtLastOutCallsign.Font.FontFamily, 12, FontStyle.Regular)
        txtLastOutCallsign.Width = 180
        ' The Pri column is 66 wide: 999+66=1065, which leaves 3 pixels before Sec at 1068.
        txtTakeOffToPushPri.Location = New System.Drawing.Point(999, 234)
        txtTakeOffToPushPri.Font = New System.Drawing.Font(txtTakeOffToPushPri.Font.FontFamily, 12, FontStyle.Regular)
        txtTakeOffToPushPri.Width = 66
        txtTotWindowPri.Location = New System.Drawing.Point(999, 257)
        txtTotWindowPri.Font = New System.Drawing.Font(txtTotWindowPri.Font.FontFamily, 12, FontStyle.Regular)
        txtTotWindowPri.Width = 66
        txtReAttackWindowPri.Location = New System.Drawing.Point(999, 280)
        txtReAttackWindowPri.Font = New System.Drawing.Font(txtReAttackWindowPri.Font.FontFamily, 12, FontStyle.Regular)
        txtReAttackWindowPri.Width = 66
        txtLastOutPri.Location = New System.Drawing.Point(999, 303)
        txtLastOutPri.Font = New System.Drawing.Font(txtLastOutPri.Font.FontFamily, 12, FontStyle.Regular)
        txtLastOutPri.Width = 66

        ' Sec ends at 1068+66=1134, and Ter starts 2 pixels later.
        txtTakeOffToPushSec.Location = New System.Drawing.Point(1068, 234)
        txtTakeOffToPushSec.Font = New System.Drawing.Font(txtTakeOffToPushSec.Font.FontFamily, 12, FontStyle.Regular)
        txtTakeOffToPushSec.Width = 66
        txtTotWindowSec.Location = New System.Drawing.Point(1068, 257)
        txtTotWindowSec.Font = New System.Drawing.Font(txtTotWindowSec.Font.FontFamily, 12, FontStyle.Regular)
        txtTotWindowSec.Width = 66
        txtReAttackWindowSec.Location = New System.Drawing.Point(1068, 280)
        txtReAttackWindowSec.Font = New System.Drawing.Font(txtReAttackWindowSec.Font.FontFamily, 12, FontStyle.Regular)
        txtReAttackWindowSec.Width = 66
        txtLastOutSec.Location = New System.Drawing.Point(1068, 303)
        txtLastOutSec.Font = New System.Drawing.Font(txtLastOutSec.Font.FontFamily, 12, FontStyle.Regular)
        txtLastOutSec.Width = 66

        ' Ter ends at 1136+66=1202, 4 pixels before Hq.
        txtTakeOffToPushTer.Location = New System.Drawing.Point(1136, 234)
        txtTakeOffToPushTer.Font = New System.Drawing.Font(txtTakeOffToPushTer.Font.FontFamily, 12, FontStyle.Regular)
        txtTakeOffToPushTer.Width = 66
        txtTotWindowTer.Location = New System.Drawing.Point(1136, 257)
        txtTotWindowTer.Font = New System.Drawing.Font(txtTotWindowTer.Font.FontFamily, 12, FontStyle.Regular)
        txtTotWindowTer.Width = 66
        txtReAttackWindowTer.Location = New System.Drawing.Point(1136, 280)
        txtReAttackWindowTer.Font = New System.Drawing.Font(txtReAttackWindowTer.Font.FontFamily, 12, FontStyle.Regular)
        txtReAttackWindowTer.Width = 66
        txtLastOutTer.Location = New System.Drawing.Point(1136, 303)
        txtLastOutTer.Font = New System.Drawing.Font(txtLastOutTer.Font.FontFamily, 12, FontStyle.Regular)
        txtLastOutTer.Width = 66

        ' Hq is narrower at 58 pixels, so it ends at 1206+58=1264, the same right edge as txtBfuel
        ' in the row above.
        txtTakeOffToPushHq.Location = New System.Drawing.Point(1206, 234)
        txtTakeOffToPushHq.Font = New System.Drawing.Font(txtTakeOffToPushHq.Font.FontFamily, 12, FontStyle.Regular)
        txtTakeOffToPushHq.Width = 58
        txtTotWindowHq.Location = New System.Drawing.Point(1206, 257)
        txtTotWindowHq.Font = New System.Drawing.Font(txtTotWindowHq.Font.FontFamily, 12, FontStyle.Regular)
        txtTotWindowHq.Width = 58
        txtReAttackWindowHq.Location = New System.Drawing.Point(1206, 280)
        txtReAttackWindowHq.Font = New System.Drawing.Font(txtReAttackWindowHq.Font.FontFamily, 12, FontStyle.Regular)
        txtReAttackWindowHq.Width = 58
        txtLastOutHq.Location = New System.Drawing.Point(1206, 303)
        txtLastOutHq.Font = New System.Drawing.Font(txtLastOutHq.Font.FontFamily, 12, FontStyle.Regular)
        txtLastOutHq.Width = 58

        ' The event grid has three columns at x=767, 967 and 1167, with widths 90, 90 and 98 and
        ' explicit 21-pixel heights. Rows run from y=696/697 down to 927, mostly 23 apart. The
        ' steps from 743 to 767 (24) and from 905 to 927 (22) are exceptions, so each row's y must
        ' be edited by hand rather than derived from a pitch. The first row starts just below the
        ' target picture, which ends at 534+160=694.
        txtAsFragged.Location = New System.Drawing.Point(767, 697)
        txtAsFragged.Font = New System.Drawing.Font(txtAsFragged.Font.FontFamily, 12, FontStyle.Regular)
        txtAsFragged.Width = 90
        txtAsFragged.Height = 21
        txtAMR.Location = New System.Drawing.Point(967, 697)
        txtAMR.Font = New System.Drawing.Font(txtAMR.Font.FontFamily, 12, FontStyle.Regular)
        txtAMR.Width = 90
        txtAMR.Height = 21
        ' txtSpoofing sits at y=696, one pixel above the other two boxes in its row.
        txtSpoofing.Location = New System.Drawing.Point(1167, 696)
        txtSpoofing.Font = New System.Drawing.Font(txtSpoofing.Font.FontFamily, 12, FontStyle.Regular)
        txtSpoofing.Width = 98
        txtSpoofing.Height = 21

        ' The second grid row is at 720, 23 pixels below the first.
        txtOnStation.Location = New System.Drawing.Point(767, 720)
        txtOnStation.Font = New System.Drawing.Font(txtOnStation.Font.FontFamily, 12, FontStyle.Regular)
        txtOnStation.Width = 90
        txtOnStation.Height = 21
        txtWfZoneActive.Location = New System.Drawing.Point(967, 720)
        txtWfZoneActive.Font = New System.Drawing.Font(txtWfZoneActive.Font.FontFamily, 12, FontStyle.Regular)
        txtWfZoneActive.Width = 90
        txtWfZoneActive.Height = 21
        txtChatterMarkPri.Location = New System.Drawing.Point(1167, 720)
        txtChatterMarkPri.Font = New System.Drawing.Font(txtChatterMarkPri.Font.FontFamily, 12, FontStyle.Regular)
        txtChatterMarkPri.Width = 98
        txtChatterMarkPri.Height = 21

        txtOffStation.Location = New System.Drawing.Point(767, 743)
        txtOffStation.Font = New System.Drawing.Font(txtOffStation.Font.FontFamily, 12, FontStyle.Regular)
        txtOffStation.Width = 90
        txtOffStation.Height = 21
        txtWfZoneCancelled.Location = New System.Drawing.Point(967, 743)
        txtWfZoneCancelled.Font = New System.Drawing.Font(txtWfZoneCancelled.Font.FontFamily, 12, FontStyle.Regular)
        txtWfZoneCancelled.Width = 90
        txtWfZoneCancelled.Height = 21
        txtChatterMarkSec.Location = New System.Drawing.Point(1167, 743)
        txtChatterMarkSec.Font = New System.Drawing.Font(txtChatterMarkSec.Font.FontFamily, 12, FontStyle.Regular)
        txtChatterMarkSec.Width = 98
        txtChatterMarkSec.Height = 21

        ' This row is 24 pixels below the previous one (743 to 767), not 23.
        txtPushing.Location = New System.Drawing.Point(767, 767)
        txtPushing.Font = New System.Drawing.Font(txtPushing.Font.FontFamily, 12, FontStyle.Regular)
        txtPushing.Width = 90
        txtPushing.Height = 21
        txtAttPriTgt.Location = New System.Drawing.Point(967, 767)
        txtAttPriTgt.Font = New System.Drawing.Font(txtAttPriTgt.Font.FontFamily, 12, FontStyle.Regular)
        txtAttPriTgt.Width = 90
        txtAttPriTgt.Height = 21
        txtChatterMarkTer.Location = New System.Drawing.Point(1167, 767)
        txtChatterMarkTer.Font = New System.Drawing.Font(txtChatterMarkTer.Font.FontFamily, 12, FontStyle.Regular)
        txtChatterMarkTer.Width = 98
        txtChatterMarkTer.Height = 21

        txtReqRolex.Location = New System.Drawing.Point(767, 790)
        txtReqRolex.Font = New System.Drawing.Font(txtReqRolex.Font.FontFamily, 12, FontStyle.Regular)
        txtReqRolex.Width = 90
        txtReqRolex.Height = 21
        txtAttSecTgt.Location = New System.Drawing.Point(967, 790)
        txtAttSecTgt.Font = New System.Drawing.Font(txtAttSecTgt.Font.FontFamily, 12, FontStyle.Regular)
        txtAttSecTgt.Width = 90
        txtAttSecTgt.Height = 21
        txtChatterMarkHq.Location = New System.Drawing.Point(1167, 790)
        txtChatterMarkHq.Font = New System.Drawing.Font(txtChatterMarkHq.Font.FontFamily, 12, FontStyle.Regular)
        txtChatterMarkHq.Width = 98
        txtChatterMarkHq.Height = 21

        txtRolex.Location = New System.Drawing.Point(767, 813)
        txtRolex.Font = New System.Drawing.Font(txtRolex.Font.FontFamily, 12, FontStyle.Regular)
        txtRolex.Width = 90
        txtRolex.Height = 21
        txtAttSucc.Location = New System.Drawing.Point(967, 813)
        txtAttSucc.Font = New System.Drawing.Font(txtAttSucc.Font.FontFamily, 12, FontStyle.Regular)
        txtAttSucc.Width = 90
        txtAttSucc.Height = 21
        txtLameDuck.Location = New System.Drawing.Point(1167, 813)
        txtLameDuck.Font = New System.Drawing.Font(txtLameDuck.Font.FontFamily, 12, FontStyle.Regular)
        txtLameDuck.Width = 98
        txtLameDuck.Height = 21

        txtMissionAbort.Location = New System.Drawing.Point(767, 836)
        txtMissionAbort.Font = New System.Drawing.Font(txtMissionAbort.Font.FontFamily, 12, FontStyle.Regular)
        txtMissionAbort.Width = 90
        txtMissionAbort.Height = 21
        txtAttUnSucc.Location = New System.Drawing.Point(967, 836)
        txtAttUnSucc.Font = New System.Drawing.Font(txtAttUnSucc.Font.FontFamily, 12, FontStyle.Regular)
        txtAttUnSucc.Width = 90
        txtAttUnSucc.Height = 21
        txtWoundedBird.Location = New System.Drawing.Point(1167, 836)
        txtWoundedBird.Font = New System.Drawing.Font(txtWoundedBird.Font.FontFamily, 12, FontStyle.Regular)
        txtWoundedBird.Width = 98
        txtWoundedBird.Height = 21

        txtPackageAbort.Location = New System.Drawing.Point(767, 859)
        txtPackageAbort.Font = New System.Drawing.Font(txtPackageAbort.Font.FontFamily, 12, FontStyle.Regular)
        txtPackageAbort.Width = 90
        txtPackageAbort.Height = 21
        txtTgtObs.Location = New System.Drawing.Point(967, 859)
        txtTgtObs.Font = New System.Drawing.Font(txtTgtObs.Font.FontFamily, 12, FontStyle.Regular)
        txtTgtObs.Width = 90
        txtTgtObs.Height = 21
        txtBailout.Location = New System.Drawing.Point(1167, 859)
        txtBailout.Font = New System.Drawing.Font(txtBailout.Font.FontFamily, 12, FontStyle.Regular)
        txtBailout.Width = 98
        txtBailout.Height = 21

        txtMissionSucc.Location = New System.Drawing.Point(767, 882)
        txtMissionSucc.Font = New System.Drawing.Font(txtMissionSucc.Font.FontFamily, 12, FontStyle.Regular)
        txtMissionSucc.Width = 90
        txtMissionSucc.Height = 21
        txtReattack.Location = New System.Drawing.Point(967, 882)
        txtReattack.Font = New System.Drawing.Font(txtReattack.Font.FontFamily, 12, FontStyle.Regular)
        txtReattack.Width = 90
        txtReattack.Height = 21
        txtEscortRoll.Location = New System.Drawing.Point(1167, 882)
        txtEscortRoll.Font = New System.Drawing.Font(txtEscortRoll.Font.FontFamily, 12, FontStyle.Regular)
        txtEscortRoll.Width = 98
        txtEscortRoll.Height = 21

        txtMissionUnSucc.Location = New System.Drawing.Point(767, 905)
        txtMissionUnSucc.Font = New System.Drawing.Font(txtMissionUnSucc.Font.FontFamily, 12, FontStyle.Regular)
        txtMissionUnSucc.Width = 90
        txtMissionUnSucc.Height = 21
        txtLastOfTgt.Location = New System.Drawing.Point(967, 905)
        txtLastOfTgt.Font = New System.Drawing.Font(txtLastOfTgt.Font.FontFamily, 12, FontStyle.Regular)
        txtLastOfTgt.Width = 90
        txtLastOfTgt.Height = 21
        ' In this row two extra boxes take over the right side. txtExtra1_1 fills 1060–1164,
        ' between the middle column's end at 967+90=1057 and the right column. txtExtra1_2 takes
        ' the right-column slot at 1167 with the usual 98-pixel width.
        txtExtra1_1.Location = New System.Drawing.Point(1060, 905)
        txtExtra1_1.Font = New System.Drawing.Font(txtExtra1_1.Font.FontFamily, 12, FontStyle.Regular)
        txtExtra1_1.Width = 104
        txtExtra1_1.Height = 21
        txtExtra1_2.Location = New System.Drawing.Point(1167, 905)
        txtExtra1_2.Font = New System.Drawing.Font(txtExtra1_2.Font.FontFamily, 12, FontStyle.Regular)
        txtExtra1_2.Width = 98
        txtExtra1_2.Height = 21

        ' The last grid row is 22 pixels below the previous one (905 to 927). It ends at
        ' 927+21=948, the lowest edge set by this method.
        txtBombJett.Location = New System.Drawing.Point(767, 927)
        txtBombJett.Font = New System.Drawing.Font(txtBombJett.Font.FontFamily, 12, FontStyle.Regular)
        txtBombJett.Width = 90
        txtBombJett.Height = 21
        txtRtb.Location = New System.Drawing.Point(967, 927)
        txtRtb.Font = New System.Drawing.Font(txtRtb.Font.FontFamily, 12, FontStyle.Regular)
        txtRtb.Width = 90
        txtRtb.Height = 21
        ' These two extra boxes take their font family from txtBombJett, not from their own font.
        ' Whatever family txtBombJett has when this method runs therefore becomes theirs too.
        txtExtra2_1.Location = New System.Drawing.Point(1060, 927)
        txtExtra2_1.Font = New System.Drawing.Font(txtBombJett.Font.FontFamily, 12, FontStyle.Regular)
        txtExtra2_1.Width = 104
        txtExtra2_1.Height = 21
        txtExtra2_2.Location = New System.Drawing.Point(1167, 927)
        txtExtra2_2.Font = New System.Drawing.Font(txtBombJett.Font.FontFamily, 12, FontStyle.Regular)
        txtExtra2_2.Width = 98
        txtExtra2_2.Height = 21

        ' Two picture boxes, each 606 by 160 pixels, both at x=659, so they span 659–1265. They
        ' get no font because only position and size are set for them. The ingress picture covers
        ' y=349–509, starting 46 pixels below the last timing row at 303.
        picIngressPlan.Location = New System.Drawing.Point(659, 349)
        picIngressPlan.Width = 606
        picIngressPlan.Height = 160

        ' The target picture starts 25 pixels below the ingress picture (509 to 534) and ends at
        ' 694, just above the event grid's first row at 696–697.
        picTargetPlan.Location = New System.Drawing.Point(659, 534)
        picTargetPlan.Width = 606
        picTargetPlan.Height = 160

    End Sub

End Class
