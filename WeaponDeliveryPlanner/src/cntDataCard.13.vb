Option Strict Off
Option Explicit On

Partial Public Class cntDataCard
    Inherits System.Windows.Forms.UserControl

#Region "Display"

    ''' <summary>
    ''' Lays out the briefing panel for the resolution held in fclsMain.Screen. The match is an
    ''' exact string comparison. Any value other than the three listed leaves the panel and every
    ''' field at their current positions, sizes and fonts.
    ''' </summary>
    Public Sub SetBriefingScreen()

        ' The 1280x960 layout is about 0.71 of the larger one. The panel is 450x675 against
        ' 634x950, the offset is 113 against 160, and fonts are 8 against 12 points.
        If fclsMain.Screen = "1280x960" Then

            ' Only the x offset differs between the two layouts. Both branches put the panel's top
            ' at y = 7, so the taller layout grows downward only. Here the panel's bottom lands at
            ' 7 + 675 = 682.
            pnlBrief.Location = New Point(113, 7)
            ' The panel must stay at least as large as the field extents set in SetBrief1280. The
            ' widest rows end at x = 2 + 446 = 448 and the last notes row ends at y = 658 + 13 =
            ' 671, inside 450 by 675.
            pnlBrief.Width = 450
            ' Width and Height are assigned one at a time. Between the two lines the panel briefly
            ' has the new width and the old height, and a Resize handler on the panel runs for
            ' each assignment.
            pnlBrief.Height = 675
            ' The panel's position and size are final before any field moves, so the field layout
            ' is always applied to a panel already at its target size.
            SetBrief1280()

        ElseIf fclsMain.Screen = "1920x1080" Or fclsMain.Screen = "1600x1200" Then

            ' 1600x1200 shares the 1920x1080 layout, so any change in this branch or in
            ' SetBrief1920 applies to both resolutions.
            pnlBrief.Location = New Point(160, 7)
            ' Fields in SetBrief1920 end at x = 2 + 630 = 632 and y = 927 + 18 = 945, inside the
            ' 634 by 950 panel.
            pnlBrief.Width = 634
            ' In this branch the panel's bottom edge lands at 7 + 950 = 957, against 682 in the
            ' 1280x960 branch.
            pnlBrief.Height = 950
            ' As in the 1280x960 branch, the field method runs last, after the panel's final
            ' bounds are set.
            SetBrief1920()
        End If

    End Sub

    ''' <summary>
    ''' Places every briefing field for the 1280x960 panel on a fixed grid. Header rows sit at 16,
    ''' 31, 47, 63 and 79 with height 12. Situation lines step 15 pixels (111 to 171). Intel,
    ''' objective and notes lines step 14 (203 to 315, 345 to 471, 504 to 658). Adding a line means
    ''' shifting every row below it and rechecking the panel height in SetBriefingScreen.
    ''' </summary>
    Private Sub SetBrief1280()

        ' Header fields sit in three columns: the left at x = 72, the middle at 261 to 263 and the
        ' right at 380 or 381. The middle and right columns shift by a pixel from row to row, so a
        ' new field has to copy one particular row's x value.
        lblBrfMission.Location = New Point(72, 16)
        ' Each New Font keeps only the font family. Style is forced to Regular and size is given
        ' in points, so bold or italic set on the control elsewhere is dropped. The font is set
        ' before Width and Height, so any resize caused by the font change comes before the
        ' explicit size.
        lblBrfMission.Font = New Font(lblBrfMission.Font.FontFamily, 8, FontStyle.Regular)
        ' The left column is 140 wide. It ends at 212, leaving a 50-pixel gap before the middle
        ' column at 262.
        lblBrfMission.Width = 140
        ' At 96 DPI an 8-point font is about 10.7 pixels tall (8 / 72 × 96). A 12-pixel row leaves
        ' little more than a pixel of room, so a larger font needs a taller row as well.
        lblBrfMission.Height = 12

        ' The middle and right columns are both 67 wide. The package field ends at 262 + 67 = 329,
        ' 52 pixels short of the callsign column.
        lblBrfPackage.Location = New Point(262, 16)
        lblBrfPackage.Font = New Font(lblBrfPackage.Font.FontFamily, 8, FontStyle.Regular)
        lblBrfPackage.Width = 67
        lblBrfPackage.Height = 12

        ' The right column sets the layout's right edge at 381 + 67 = 448. The full-width header
        ' rows end at this edge, and so do the 446-wide body lines, which start at x = 2.
        lblBrfCallsign.Location = New Point(381, 16)
        lblBrfCallsign.Font = New Font(lblBrfCallsign.Font.FontFamily, 8, FontStyle.Regular)
        lblBrfCallsign.Width = 67
        lblBrfCallsign.Height = 12

        ' Header rows step 15 pixels from the first row to the second (16 to 31), then 16 (31, 47,
        ' 63, 79). The pitch is not uniform, so the gaps between the 12-pixel rows are 3 or 4
        ' pixels.
        lblBrfAirbase.Location = New Point(72, 31)
        lblBrfAirbase.Font = New Font(lblBrfAirbase.Font.FontFamily, 8, FontStyle.Regular)
        lblBrfAirbase.Width = 140
        lblBrfAirbase.Height = 12

        ' The aircraft field sits at 263, one pixel right of the package field above it at 262, so
        ' its right edge is 330.
        lblBrfAircraft.Location = New Point(263, 31)
        lblBrfAircraft.Font = New Font(lblBrfAircraft.Font.FontFamily, 8, FontStyle.Regular)
        lblBrfAircraft.Width = 67
        lblBrfAircraft.Height = 12

        ' Squad shares x = 381 with callsign, so the right column lines up in the first two header
        ' rows only. The third row uses 380.
        lblBrfSquad.Location = New Point(381, 31)
        lblBrfSquad.Font = New Font(lblBrfSquad.Font.FontFamily, 8, FontStyle.Regular)
        lblBrfSquad.Width = 67
        lblBrfSquad.Height = 12

        ' The description spans all three header columns. It ends at 72 + 376 = 448, the right
        ' edge of the callsign column (381 + 67).
        txtBrfDescription.Location = New Point(72, 47)
        txtBrfDescription.Font = New Font(txtBrfDescription.Font.FontFamily, 8, FontStyle.Regular)
        txtBrfDescription.Width = 376
        txtBrfDescription.Height = 12

        ' The third header row combines a 140-wide left-column field with two 67-wide fields at
        ' 261 and 380. Each of these is one pixel left of the matching column in the first row.
        txtBrfYourTask.Location = New Point(72, 63)
        txtBrfYourTask.Font = New Font(txtBrfYourTask.Font.FontFamily, 8, FontStyle.Regular)
        txtBrfYourTask.Width = 140
        txtBrfYourTask.Height = 12

        ' TakeOff at 261 is one pixel left of package (262) and two pixels left of aircraft (263).
        lblBrfTakeOff.Location = New Point(261, 63)
        lblBrfTakeOff.Font = New Font(lblBrfTakeOff.Font.FontFamily, 8, FontStyle.Regular)
        lblBrfTakeOff.Width = 67
        lblBrfTakeOff.Height = 12

        ' The time field at 380 ends at 447, one pixel short of the 448 right edge reached by
        ' callsign and squad.
        lblBrfTot.Location = New Point(380, 63)
        lblBrfTot.Font = New Font(lblBrfTot.Font.FontFamily, 8, FontStyle.Regular)
        lblBrfTot.Width = 67
        lblBrfTot.Height = 12

        ' This row has the same x and width as txtBrfDescription, so the two full-width header
        ' rows share both edges, 72 and 448.
        txtBrfYourDescription.Location = New Point(72, 79)
        txtBrfYourDescription.Font = New Font(txtBrfYourDescription.Font.FontFamily, 8, FontStyle.Regular)
        txtBrfYourDescription.Width = 376
        txtBrfYourDescription.Height = 12

        ' The last header row ends at 79 + 12 = 91, leaving a 20-pixel gap before the situation
        ' block. The later blocks are separated the same way: 184 to 203, 328 to 345, and 484 to
        ' 504.
        txtBrfSituation1.Location = New Point(2, 111)
        ' Body lines all start at x = 2 and are 446 wide. Their 13-pixel height gives one pixel
        ' more than the 12-pixel header rows for the same 8-point font.
        txtBrfSituation1.Font = New Font(txtBrfSituation1.Font.FontFamily, 8, FontStyle.Regular)
        txtBrfSituation1.Width = 446
        txtBrfSituation1.Height = 13

        txtBrfSituation2.Location = New Point(2, 126)
        txtBrfSituation2.Font = New Font(txtBrfSituation2.Font.FontFamily, 8, FontStyle.Regular)
        txtBrfSituation2.Width = 446
        txtBrfSituation2.Height = 13

        txtBrfSituation3.Location = New Point(2, 141)
        txtBrfSituation3.Font = New Font(txtBrfSituation3.Font.FontFamily, 8, FontStyle.Regular)
        txtBrfSituation3.Width = 446
        txtBrfSituation3.Height = 13

        txtBrfSituation4.Location = New Point(2, 156)
        txtBrfSituation4.Font = New Font(txtBrfSituation4.Font.FontFamily, 8, FontStyle.Regular)
        txtBrfSituation4.Width = 446
        txtBrfSituation4.Height = 13

        txtBrfSituation5.Location = New Point(2, 171)
        txtBrfSituation5.Font = New Font(txtBrfSituation5.Font.FontFamily, 8, FontStyle.Regular)
        txtBrfSituation5.Width = 446
        ' The situation block ends at 171 + 13 = 184. A sixth line at the same pitch would sit at
        ' 186 and end at 199, leaving a 4-pixel gap before the intel block instead of 19.
        txtBrfSituation5.Height = 13

        ' Intel, objective and notes lines step 14 pixels at height 13, a 1-pixel gap. Situation
        ' lines step 15.
        txtBrfIntel1.Location = New Point(2, 203)
        ' The nine intel lines at pitch 14 make a block 8 × 14 + 13 = 125 pixels tall, running
        ' from 203 to 328.
        txtBrfIntel1.Font = New Font(txtBrfIntel1.Font.FontFamily, 8, FontStyle.Regular)
        txtBrfIntel1.Width = 446
        txtBrfIntel1.Height = 13

        txtBrfIntel2.Location = New Point(2, 217)
        txtBrfIntel2.Font = New Font(txtBrfIntel2.Font.FontFamily, 8, FontStyle.Regular)
        txtBrfIntel2.Width = 446
        txtBrfIntel2.Height = 13

        txtBrfIntel3.Location = New Point(2, 231)
        txtBrfIntel3.Font = New Font(txtBrfIntel3.Font.FontFamily, 8, FontStyle.Regular)
        txtBrfIntel3.Width = 446
        txtBrfIntel3.Height = 13

        txtBrfIntel4.Location = New Point(2, 245)
        txtBrfIntel4.Font = New Font(txtBrfIntel4.Font.FontFamily, 8, FontStyle.Regular)
        txtBrfIntel4.Width = 446
        txtBrfIntel4.Height = 13

        txtBrfIntel5.Location = New Point(2, 259)
        txtBrfIntel5.Font = New Font(txtBrfIntel5.Font.FontFamily, 8, FontStyle.Regular)
        txtBrfIntel5.Width = 446
        txtBrfIntel5.Height = 13

        txtBrfIntel6.Location = New Point(2, 273)
        txtBrfIntel6.Font = New Font(txtBrfIntel6.Font.FontFamily, 8, FontStyle.Regular)
        txtBrfIntel6.Width = 446
        txtBrfIntel6.Height = 13

        txtBrfIntel7.Location = New Point(2, 287)
        txtBrfIntel7.Font = New Font(txtBrfIntel7.Font.FontFamily, 8, FontStyle.Regular)
        txtBrfIntel7.Width = 446
        txtBrfIntel7.Height = 13

        txtBrfIntel8.Location = New Point(2, 301)
        txtBrfIntel8.Font = New Font(txtBrfIntel8.Font.FontFamily, 8, FontStyle.Regular)
        txtBrfIntel8.Width = 446
        txtBrfIntel8.Height = 13

        txtBrfIntel9.Location = New Point(2, 315)
        txtBrfIntel9.Font = New Font(txtBrfIntel9.Font.FontFamily, 8, FontStyle.Regular)
        txtBrfIntel9.Width = 446
        txtBrfIntel9.Height = 13

        ' The ten objective lines make a block 9 × 14 + 13 = 139 pixels tall, running from 345 to
        ' 484.
        txtBrfObjective1.Location = New Point(2, 345)
        txtBrfObjective1.Font = New Font(txtBrfObjective1.Font.FontFamily, 8, FontStyle.Regular)
        txtBrfObjective1.Width = 446
        txtBrfObjective1.Height = 13

        txtBrfObjective2.Location = New Point(2, 359)
        txtBrfObjective2.Font = New Font(txtBrfObjective2.Font.FontFamily, 8, FontStyle.Regular)
        txtBrfObjective2.Width = 446
        txtBrfObjective2.Height = 13

        txtBrfObjective3.Location = New Point(2, 373)
        txtBrfObjective3.Font = New Font(txtBrfObjective3.Font.FontFamily, 8, FontStyle.Regular)
        txtBrfObjective3.Width = 446
        txtBrfObjective3.Height = 13

        txtBrfObjective4.Location = New Point(2, 387)
        txtBrfObjective4.Font = New Font(txtBrfObjective4.Font.FontFamily, 8, FontStyle.Regular)
        txtBrfObjective4.Width = 446
        txtBrfObjective4.Height = 13

        txtBrfObjective5.Location = New Point(2, 401)
        txtBrfObjective5.Font = New Font(txtBrfObjective5.Font.FontFamily, 8, FontStyle.Regular)
        txtBrfObjective5.Width = 446
        txtBrfObjective5.Height = 13

        txtBrfObjective6.Location = New Point(2, 415)
        txtBrfObjective6.Font = New Font(txtBrfObjective6.Font.FontFamily, 8, FontStyle.Regular)
        txtBrfObjective6.Width = 446
        txtBrfObjective6.Height = 13

        txtBrfObjective7.Location = New Point(2, 429)
        txtBrfObjective7.Font = New Font(txtBrfObjective7.Font.FontFamily, 8, FontStyle.Regular)
        txtBrfObjective7.Width = 446
        txtBrfObjective7.Height = 13

        txtBrfObjective8.Location = New Point(2, 443)
        txtBrfObjective8.Font = New Font(txtBrfObjective8.Font.FontFamily, 8, FontStyle.Regular)
        txtBrfObjective8.Width = 446
        txtBrfObjective8.Height = 13

        txtBrfObjective9.Location = New Point(2, 457)
        txtBrfObjective9.Font = New Font(txtBrfObjective9.Font.FontFamily, 8, FontStyle.Regular)
        txtBrfObjective9.Width = 446
        txtBrfObjective9.Height = 13

        txtBrfObjective10.Location = New Point(2, 471)
        txtBrfObjective10.Font = New Font(txtBrfObjective10.Font.FontFamily, 8, FontStyle.Regular)
        txtBrfObjective10.Width = 446
        txtBrfObjective10.Height = 13

        ' The twelve notes lines make the tallest block, 11 × 14 + 13 = 167 pixels, running from
        ' 504 to 671, the lowest content in this layout.
        txtBrfNotes1.Location = New Point(2, 504)
        txtBrfNotes1.Font = New Font(txtBrfNotes1.Font.FontFamily, 8, FontStyle.Regular)
        txtBrfNotes1.Width = 446
        txtBrfNotes1.Height = 13

        txtBrfNotes2.Location = New Point(2, 518)
        txtBrfNotes2.Font = New Font(txtBrfNotes2.Font.FontFamily, 8, FontStyle.Regular)
        txtBrfNotes2.Width = 446
        txtBrfNotes2.Height = 13

        txtBrfNotes3.Location = New Point(2, 532)
        txtBrfNotes3.Font = New Font(txtBrfNotes3.Font.FontFamily, 8, FontStyle.Regular)
        txtBrfNotes3.Width = 446
        txtBrfNotes3.Height = 13

        txtBrfNotes4.Location = New Point(2, 546)
        txtBrfNotes4.Font = New Font(txtBrfNotes4.Font.FontFamily, 8, FontStyle.Regular)
        txtBrfNotes4.Width = 446
        txtBrfNotes4.Height = 13

        txtBrfNotes5.Location = New Point(2, 560)
        txtBrfNotes5.Font = New Font(txtBrfNotes5.Font.FontFamily, 8, FontStyle.Regular)
        txtBrfNotes5.Width = 446
        txtBrfNotes5.Height = 13

        txtBrfNotes6.Location = New Point(2, 574)
        txtBrfNotes6.Font = New Font(txtBrfNotes6.Font.FontFamily, 8, FontStyle.Regular)
        txtBrfNotes6.Width = 446
        txtBrfNotes6.Height = 13

        txtBrfNotes7.Location = New Point(2, 588)
        txtBrfNotes7.Font = New Font(txtBrfNotes7.Font.FontFamily, 8, FontStyle.Regular)
        txtBrfNotes7.Width = 446
        txtBrfNotes7.Height = 13

        txtBrfNotes8.Location = New Point(2, 602)
        txtBrfNotes8.Font = New Font(txtBrfNotes8.Font.FontFamily, 8, FontStyle.Regular)
        txtBrfNotes8.Width = 446
        txtBrfNotes8.Height = 13

        txtBrfNotes9.Location = New Point(2, 616)
        txtBrfNotes9.Font = New Font(txtBrfNotes9.Font.FontFamily, 8, FontStyle.Regular)
        txtBrfNotes9.Width = 446
        txtBrfNotes9.Height = 13

        txtBrfNotes10.Location = New Point(2, 630)
        txtBrfNotes10.Font = New Font(txtBrfNotes10.Font.FontFamily, 8, FontStyle.Regular)
        txtBrfNotes10.Width = 446
        txtBrfNotes10.Height = 13

        txtBrfNotes11.Location = New Point(2, 644)
        txtBrfNotes11.Font = New Font(txtBrfNotes11.Font.FontFamily, 8, FontStyle.Regular)
        txtBrfNotes11.Width = 446
        txtBrfNotes11.Height = 13

        ' Only 4 pixels remain between this row and the bottom of the 675-pixel panel. Moving the
        ' notes block down by 5 or more pixels requires a taller panel.
        txtBrfNotes12.Location = New Point(2, 658)
        txtBrfNotes12.Font = New Font(txtBrfNotes12.Font.FontFamily, 8, FontStyle.Regular)
        txtBrfNotes12.Width = 446
        txtBrfNotes12.Height = 13

    End Sub
    ''' <summary>
    ''' Sets the same fields as SetBrief1280, scaled by roughly 1.4 with 12-point fonts. Header rows
    ''' sit at 22, 44, 66, 88 and 110 with height 18. Situation lines step 21 (156 to 240). Intel,
    ''' objective and notes lines step 20 (283 to 443, 483 to 663, 707 to 927). A field set in only
    ''' one of the two methods keeps the previous layout's position after a resolution change.
    ''' </summary>
    Private Sub SetBrief1920()

        ' The scaling from the 1280x960 layout is not uniform. X offsets grow about 1.42 times (72
        ' to 102), the first row's y 1.375 times (16 to 22), widths 1.4 times (140 to 196) and the
        ' font 1.5 times (8 to 12 points).
        lblBrfMission.Location = New Point(102, 22)
        lblBrfMission.Font = New Font(lblBrfMission.Font.FontFamily, 12, FontStyle.Regular)
        lblBrfMission.Width = 196
        ' At 96 DPI a 12-point font is 16 pixels tall, so an 18-pixel row leaves about two pixels
        ' of room.
        lblBrfMission.Height = 18

        ' In this layout the middle column is at 368 and the right column at 534 in all three
        ' column rows, without the one-pixel shifts of SetBrief1280.
        lblBrfPackage.Location = New Point(368, 22)
        lblBrfPackage.Font = New Font(lblBrfPackage.Font.FontFamily, 12, FontStyle.Regular)
        lblBrfPackage.Width = 98
        lblBrfPackage.Height = 18

        ' The right column ends at 534 + 98 = 632, which is the right edge for the whole layout.
        lblBrfCallsign.Location = New Point(534, 22)
        lblBrfCallsign.Font = New Font(lblBrfCallsign.Font.FontFamily, 12, FontStyle.Regular)
        lblBrfCallsign.Width = 98
        lblBrfCallsign.Height = 18

        ' Header rows step a uniform 22 pixels here (22, 44, 66, 88, 110), where the smaller
        ' layout steps 15 and then 16.
        lblBrfAirbase.Location = New Point(102, 44)
        lblBrfAirbase.Font = New Font(lblBrfAirbase.Font.FontFamily, 12, FontStyle.Regular)
        lblBrfAirbase.Width = 196
        lblBrfAirbase.Height = 18

        lblBrfAircraft.Location = New Point(368, 44)
        lblBrfAircraft.Font = New Font(lblBrfAircraft.Font.FontFamily, 12, FontStyle.Regular)
        lblBrfAircraft.Width = 98
        lblBrfAircraft.Height = 18

        lblBrfSquad.Location = New Point(534, 44)
        lblBrfSquad.Font = New Font(lblBrfSquad.Font.FontFamily, 12, FontStyle.Regular)
        lblBrfSquad.Width = 98
        lblBrfSquad.Height = 18

        ' The description ends at 101 + 530 = 631, against the callsign column's right edge at 534
        ' + 98 = 632.
        txtBrfDescription.Location = New Point(101, 66)
        ' The description and task fields start at 101, while the other left-column fields start
        ' at 102, so the left edges differ by one pixel in this layout.
        txtBrfDescription.Font = New Font(txtBrfDescription.Font.FontFamily, 12, FontStyle.Regular)
        txtBrfDescription.Width = 530
        txtBrfDescription.Height = 18

        txtBrfYourTask.Location = New Point(101, 88)
        txtBrfYourTask.Font = New Font(txtBrfYourTask.Font.FontFamily, 12, FontStyle.Regular)
        ' With x = 101 and width 197 this field ends at 298, the same right edge as the 196-wide
        ' fields that start at 102.
        txtBrfYourTask.Width = 197
        txtBrfYourTask.Height = 18

        lblBrfTakeOff.Location = New Point(368, 88)
        lblBrfTakeOff.Font = New Font(lblBrfTakeOff.Font.FontFamily, 12, FontStyle.Regular)
        lblBrfTakeOff.Width = 98
        lblBrfTakeOff.Height = 18

        lblBrfTot.Location = New Point(534, 88)
        lblBrfTot.Font = New Font(lblBrfTot.Font.FontFamily, 12, FontStyle.Regular)
        lblBrfTot.Width = 98
        lblBrfTot.Height = 18

        ' At x = 102 with width 530 this row ends at 632, one pixel past the description row above
        ' it, which ends at 631.
        txtBrfYourDescription.Location = New Point(102, 110)
        txtBrfYourDescription.Font = New Font(txtBrfYourDescription.Font.FontFamily, 12, FontStyle.Regular)
        txtBrfYourDescription.Width = 530
        txtBrfYourDescription.Height = 18

        ' At width 630 from x = 2, situation lines reach 632, the right edge of the header block.
        txtBrfSituation1.Location = New Point(2, 156)
        ' The header block ends at 110 + 18 = 128, and the situation block starts 28 pixels lower,
        ' at 156.
        txtBrfSituation1.Font = New Font(txtBrfSituation1.Font.FontFamily, 12, FontStyle.Regular)
        txtBrfSituation1.Width = 630
        ' A height of 18 at a 21-pixel pitch leaves 3-pixel gaps between situation lines. The
        ' intel, objective and notes lines step 20, which leaves 2-pixel gaps.
        txtBrfSituation1.Height = 18

        txtBrfSituation2.Location = New Point(2, 177)
        txtBrfSituation2.Font = New Font(txtBrfSituation2.Font.FontFamily, 12, FontStyle.Regular)
        txtBrfSituation2.Width = 630
        txtBrfSituation2.Height = 18

        txtBrfSituation3.Location = New Point(2, 198)
        txtBrfSituation3.Font = New Font(txtBrfSituation3.Font.FontFamily, 12, FontStyle.Regular)
        txtBrfSituation3.Width = 630
        txtBrfSituation3.Height = 18

        txtBrfSituation4.Location = New Point(2, 219)
        txtBrfSituation4.Font = New Font(txtBrfSituation4.Font.FontFamily, 12, FontStyle.Regular)
        txtBrfSituation4.Width = 630
        txtBrfSituation4.Height = 18

        txtBrfSituation5.Location = New Point(2, 240)
        txtBrfSituation5.Font = New Font(txtBrfSituation5.Font.FontFamily, 12, FontStyle.Regular)
        txtBrfSituation5.Width = 630
        txtBrfSituation5.Height = 18

        ' The last situation line ends at 240 + 18 = 258, leaving a 25-pixel gap before the intel
        ' block. Gaps before objectives (461 to 483) and notes (681 to 707) are 22 and 26.
        txtBrfIntel1.Location = New Point(2, 283)
        ' The nine intel lines make a block 8 × 20 + 18 = 178 pixels tall, ending at 461.
        txtBrfIntel1.Font = New Font(txtBrfIntel1.Font.FontFamily, 12, FontStyle.Regular)
        txtBrfIntel1.Width = 630
        txtBrfIntel1.Height = 18

        txtBrfIntel2.Location = New Point(2, 303)
        txtBrfIntel2.Font = New Font(txtBrfIntel2.Font.FontFamily, 12, FontStyle.Regular)
        txtBrfIntel2.Width = 630
        txtBrfIntel2.Height = 18

        txtBrfIntel3.Location = New Point(2, 323)
        txtBrfIntel3.Font = New Font(txtBrfIntel3.Font.FontFamily, 12, FontStyle.Regular)
        txtBrfIntel3.Width = 630
        txtBrfIntel3.Height = 18

        txtBrfIntel4.Location = New Point(2, 343)
        txtBrfIntel4.Font = New Font(txtBrfIntel4.Font.FontFamily, 12, FontStyle.Regular)
        txtBrfIntel4.Width = 630
        txtBrfIntel4.Height = 18

        txtBrfIntel5.Location = New Point(2, 363)
        txtBrfIntel5.Font = New Font(txtBrfIntel5.Font.FontFamily, 12, FontStyle.Regular)
        txtBrfIntel5.Width = 630
        txtBrfIntel5.Height = 18

        txtBrfIntel6.Location = New Point(2, 383)
        txtBrfIntel6.Font = New Font(txtBrfIntel6.Font.FontFamily, 12, FontStyle.Regular)
        txtBrfIntel6.Width = 630
        txtBrfIntel6.Height = 18

        txtBrfIntel7.Location = New Point(2, 403)
        txtBrfIntel7.Font = New Font(txtBrfIntel7.Font.FontFamily, 12, FontStyle.Regular)
        txtBrfIntel7.Width = 630
        txtBrfIntel7.Height = 18

        txtBrfIntel8.Location = New Point(2, 423)
        txtBrfIntel8.Font = New Font(txtBrfIntel8.Font.FontFamily, 12, FontStyle.Regular)
        txtBrfIntel8.Width = 630
        txtBrfIntel8.Height = 18

        txtBrfIntel9.Location = New Point(2, 443)
        txtBrfIntel9.Font = New Font(txtBrfIntel9.Font.FontFamily, 12, FontStyle.Regular)
        txtBrfIntel9.Width = 630
        txtBrfIntel9.Height = 18

        ' The ten objective lines make a block 9 × 20 + 18 = 198 pixels tall, running from 483 to
        ' 681.
        txtBrfObjective1.Location = New Point(2, 483)
        txtBrfObjective1.Font = New Font(txtBrfObjective1.Font.FontFamily, 12, FontStyle.Regular)
        txtBrfObjective1.Width = 630
        txtBrfObjective1.Height = 18

        txtBrfObjective2.Location = New Point(2, 503)
        txtBrfObjective2.Font = New Font(txtBrfObjective2.Font.FontFamily, 12, FontStyle.Regular)
        txtBrfObjective2.Width = 630
        txtBrfObjective2.Height = 18

        txtBrfObjective3.Location = New Point(2, 523)
        txtBrfObjective3.Font = New Font(txtBrfObjective3.Font.FontFamily, 12, FontStyle.Regular)
        txtBrfObjective3.Width = 630
        txtBrfObjective3.Height = 18

        txtBrfObjective4.Location = New Point(2, 543)
        txtBrfObjective4.Font = New Font(txtBrfObjective4.Font.FontFamily, 12, FontStyle.Regular)
        txtBrfObjective4.Width = 630
        txtBrfObjective4.Height = 18

        txtBrfObjective5.Location = New Point(2, 563)
        txtBrfObjective5.Font = New Font(txtBrfObjective5.Font.FontFamily, 12, FontStyle.Regular)
        txtBrfObjective5.Width = 630
        txtBrfObjective5.Height = 18

        txtBrfObjective6.Location = New Point(2, 583)
        txtBrfObjective6.Font = New Font(txtBrfObjective6.Font.FontFamily, 12, FontStyle.Regular)
        txtBrfObjective6.Width = 630
        txtBrfObjective6.Height = 18

        txtBrfObjective7.Location = New Point(2, 603)
        txtBrfObjective7.Font = New Font(txtBrfObjective7.Font.FontFamily, 12, FontStyle.Regular)
        txtBrfObjective7.Width = 630
        txtBrfObjective7.Height = 18

        txtBrfObjective8.Location = New Point(2, 623)
        txtBrfObjective8.Font = New Font(txtBrfObjective8.Font.FontFamily, 12, FontStyle.Regular)
        txtBrfObjective8.Width = 630
        txtBrfObjective8.Height = 18

        txtBrfObjective9.Location = New Point(2, 643)
        txtBrfObjective9.Font = New Font(txtBrfObjective9.Font.FontFamily, 12, FontStyle.Regular)
        txtBrfObjective9.Width = 630
        txtBrfObjective9.Height = 18

        txtBrfObjective10.Location = New Point(2, 663)
        txtBrfObjective10.Font = New Font(txtBrfObjective10.Font.FontFamily, 12, FontStyle.Regular)
        txtBrfObjective10.Width = 630
        txtBrfObjective10.Height = 18

        ' The twelve notes lines make a block 11 × 20 + 18 = 238 pixels tall, running from 707 to
        ' 945.
        txtBrfNotes1.Location = New Point(2, 707)
        txtBrfNotes1.Font = New Font(txtBrfNotes1.Font.FontFamily, 12, FontStyle.Regular)
        txtBrfNotes1.Width = 630
        txtBrfNotes1.Height = 18

        txtBrfNotes2.Location = New Point(2, 727)
        txtBrfNotes2.Font = New Font(txtBrfNotes2.Font.FontFamily, 12, FontStyle.Regular)
        txtBrfNotes2.Width = 630
        txtBrfNotes2.Height = 18

        txtBrfNotes3.Location = New Point(2, 747)
        txtBrfNotes3.Font = New Font(txtBrfNotes3.Font.FontFamily, 12, FontStyle.Regular)
        txtBrfNotes3.Width = 630
        txtBrfNotes3.Height = 18

        txtBrfNotes4.Location = New Point(2, 767)
        txtBrfNotes4.Font = New Font(txtBrfNotes4.Font.FontFamily, 12, FontStyle.Regular)
        txtBrfNotes4.Width = 630
        txtBrfNotes4.Height = 18

        txtBrfNotes5.Location = New Point(2, 787)
        txtBrfNotes5.Font = New Font(txtBrfNotes5.Font.FontFamily, 12, FontStyle.Regular)
        txtBrfNotes5.Width = 630
        txtBrfNotes5.Height = 18

        txtBrfNotes6.Location = New Point(2, 807)
        txtBrfNotes6.Font = New Font(txtBrfNotes6.Font.FontFamily, 12, FontStyle.Regular)
        txtBrfNotes6.Width = 630
        txtBrfNotes6.Height = 18

        txtBrfNotes7.Location = New Point(2, 827)
        txtBrfNotes7.Font = New Font(txtBrfNotes7.Font.FontFamily, 12, FontStyle.Regular)
        txtBrfNotes7.Width = 630
        txtBrfNotes7.Height = 18

        txtBrfNotes8.Location = New Point(2, 847)
        txtBrfNotes8.Font = New Font(txtBrfNotes8.Font.FontFamily, 12, FontStyle.Regular)
        txtBrfNotes8.Width = 630
        txtBrfNotes8.Height = 18

        txtBrfNotes9.Location = New Point(2, 867)
        txtBrfNotes9.Font = New Font(txtBrfNotes9.Font.FontFamily, 12, FontStyle.Regular)
        txtBrfNotes9.Width = 630
        txtBrfNotes9.Height = 18

        txtBrfNotes10.Location = New Point(2, 887)
        txtBrfNotes10.Font = New Font(txtBrfNotes10.Font.FontFamily, 12, FontStyle.Regular)
        txtBrfNotes10.Width = 630
        txtBrfNotes10.Height = 18

        txtBrfNotes11.Location = New Point(2, 907)
        txtBrfNotes11.Font = New Font(txtBrfNotes11.Font.FontFamily, 12, FontStyle.Regular)
        txtBrfNotes11.Width = 630
        txtBrfNotes11.Height = 18

        ' This row's bottom at 945 leaves 5 pixels inside the 950-pixel panel. A thirteenth notes
        ' line at 947 would end at 965, outside the panel.
        txtBrfNotes12.Location = New Point(2, 927)
        txtBrfNotes12.Font = New Font(txtBrfNotes12.Font.FontFamily, 12, FontStyle.Regular)
        txtBrfNotes12.Width = 630
        txtBrfNotes12.Height = 18

    End Sub
    ''' <summary>
    ''' Hides the nine route steerpoint fields. It only changes visibility, so their values stay as
    ''' they were, and calling it again has no further effect.
    ''' </summary>
    Public Sub HideRouteStpts()
        ' Each control is hidden by its own assignment. The nine are independent, so any one can
        ' be shown again without affecting the others.
        numRouteStpt1.Visible = False
        numRouteStpt2.Visible = False
        numRouteStpt3.Visible = False
        numRouteStpt4.Visible = False
        ' Hidden controls take no mouse input and are skipped by Tab navigation. Code can still
        ' read and set their values while they are hidden.
        numRouteStpt5.Visible = False
        numRouteStpt6.Visible = False
        numRouteStpt7.Visible = False
        numRouteStpt8.Visible = False
        ' This method changes only visibility and leaves every position, size and font set by
        ' SetBriefingScreen unchanged, so the two methods can be called in either order.
        numRouteStpt9.Visible = False
    End Sub
#End Region

End Class
