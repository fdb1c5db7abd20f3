' Lays out the data card's controls in one fixed pixel arrangement by writing an absolute
' Location, Width and Height for each, plus a new Font for all but the two picture boxes. The
' controls fall into bands down the card: a heading at the top, five aircraft rows, a block of
' point coordinates with runway and pressure fields beside it, then a bullseye row, a speed row,
' two plan pictures, and blue and red area fields at the bottom. No text, value or event state is
' read or changed, so running the routine again gives the same layout, and it does not have to
' come before or after data is loaded. Option Strict Off lets implicit narrowing conversions and
' late binding compile in this file.
Option Strict Off
Option Explicit On

Partial Public Class cntDataCard
    Inherits System.Windows.Forms.UserControl

#Region " Control routines "

    ''' <summary>
    ''' Every control gets the same steps: a top-left point in its parent's client coordinates, a
    ''' font that keeps its current family, then a width and height in pixels. Controls share row y
    ''' values and column x values so that rows line up. Changing one column's x or width usually
    ''' means shifting its right-hand neighbours in every row that uses that column.
    ''' </summary>
    Private Sub SetCommScreen1280Left()
        ' The fnt variable is reused for every control. Each New Font is a separate object handed
        ' to one control, so reassigning fnt later does not change any font already applied.
        Dim fnt As Font

        ' #### Frequencies

        lblCommPackage.Location = New Point(220, 2)

        ' Each Font here reuses the control's existing FontFamily, so only size and style change.
        ' 6.75 points is the only size below 8 in the routine, which makes the heading smaller
        ' than the 8-point rows below it. Its 108 px width from x 220 puts the right edge at 328.
        fnt = New Font(lblCommPackage.Font.FontFamily, 6.75, FontStyle.Regular)
        lblCommPackage.Font = fnt

        lblCommPackage.Width = 108
        lblCommPackage.Height = 13

        ' Aircraft #1
        lblCommCallsign1.Location = New Point(2, 52)
        ' The aircraft rows share seven columns at x 2, 65, 141, 205, 255, 318 and 380, with
        ' widths 58, 71, 61, 50, 58, 60 and 50. For example, the callsign ends at 2+58=60, leaving
        ' 5 px before the next column at 65.
        fnt = New Font(lblCommCallsign1.Font.FontFamily, 8, FontStyle.Regular)
        lblCommCallsign1.Font = fnt
        lblCommCallsign1.Width = 58
        lblCommCallsign1.Height = 13

        ' The aircraft column runs from 65 to 136, 5 px short of the task column at 141.
        lblCommAc1.Location = New Point(65, 52)
        fnt = New Font(lblCommAc1.Font.FontFamily, 8, FontStyle.Regular)
        lblCommAc1.Font = fnt
        lblCommAc1.Width = 71
        lblCommAc1.Height = 13

        ' The task column ends at 141+61=202, leaving 3 px before the taxi column at 205.
        lblCommTask1.Location = New Point(141, 52)
        fnt = New Font(lblCommTask1.Font.FontFamily, 8, FontStyle.Regular)
        lblCommTask1.Font = fnt
        lblCommTask1.Width = 61
        lblCommTask1.Height = 13

        ' The taxi column ends at 205+50=255, exactly where the TO column starts, so the two touch
        ' with no gap; widening this one would run into the TO column.
        lblCommTaxi1.Location = New Point(205, 52)
        fnt = New Font(lblCommTaxi1.Font.FontFamily, 8, FontStyle.Regular)
        lblCommTaxi1.Font = fnt
        lblCommTaxi1.Width = 50
        lblCommTaxi1.Height = 13

        ' The TO column spans 255 to 313, then there is a 5 px gap to the hold-point column at
        ' 318.
        lblCommTO1.Location = New Point(255, 52)
        fnt = New Font(lblCommTO1.Font.FontFamily, 8, FontStyle.Regular)
        lblCommTO1.Font = fnt
        lblCommTO1.Width = 58
        lblCommTO1.Height = 13

        ' The hold-point column ends at 318+60=378, 2 px before the hold-altitude column at 380.
        txtCommHoldPt1.Location = New Point(318, 52)
        fnt = New Font(txtCommHoldPt1.Font.FontFamily, 8, FontStyle.Regular)
        txtCommHoldPt1.Font = fnt
        txtCommHoldPt1.Width = 60
        txtCommHoldPt1.Height = 13

        ' The hold-altitude column ends at 380+50=430. The other right-hand controls further down
        ' end between 430 and 432, so this sets the practical width of the card.
        txtCommHoldAlt1.Location = New Point(380, 52)
        fnt = New Font(txtCommHoldAlt1.Font.FontFamily, 8, FontStyle.Regular)
        txtCommHoldAlt1.Font = fnt
        txtCommHoldAlt1.Width = 50
        txtCommHoldAlt1.Height = 13

        ' Aircraft #2
        lblCommCallsign2.Location = New Point(2, 68)
        ' Row 2 repeats row 1's x values and sizes exactly, 16 px lower (52 to 68). When editing
        ' one row, keep all five rows in step.
        fnt = New Font(lblCommCallsign2.Font.FontFamily, 8, FontStyle.Regular)
        lblCommCallsign2.Font = fnt
        lblCommCallsign2.Width = 58
        lblCommCallsign2.Height = 13

        lblCommAc2.Location = New Point(65, 68)
        fnt = New Font(lblCommAc2.Font.FontFamily, 8, FontStyle.Regular)
        lblCommAc2.Font = fnt
        lblCommAc2.Width = 71
        lblCommAc2.Height = 13

        lblCommTask2.Location = New Point(141, 68)
        fnt = New Font(lblCommTask2.Font.FontFamily, 8, FontStyle.Regular)
        lblCommTask2.Font = fnt
        lblCommTask2.Width = 61
        lblCommTask2.Height = 13

        lblCommTaxi2.Location = New Point(205, 68)
        fnt = New Font(lblCommTaxi2.Font.FontFamily, 8, FontStyle.Regular)
        lblCommTaxi2.Font = fnt
        lblCommTaxi2.Width = 50
        lblCommTaxi2.Height = 13

        lblCommTO2.Location = New Point(255, 68)
        fnt = New Font(lblCommTO2.Font.FontFamily, 8, FontStyle.Regular)
        lblCommTO2.Font = fnt
        lblCommTO2.Width = 58
        lblCommTO2.Height = 13

        txtCommHoldPt2.Location = New Point(318, 68)
        fnt = New Font(txtCommHoldPt2.Font.FontFamily, 8, FontStyle.Regular)
        txtCommHoldPt2.Font = fnt
        txtCommHoldPt2.Width = 60
        txtCommHoldPt2.Height = 13

        txtCommHoldAlt2.Location = New Point(380, 68)
        fnt = New Font(txtCommHoldAlt2.Font.FontFamily, 8, FontStyle.Regular)
        txtCommHoldAlt2.Font = fnt
        txtCommHoldAlt2.Width = 50
        txtCommHoldAlt2.Height = 13

        ' Aircraft #3
        lblCommCallsign3.Location = New Point(2, 85)
        ' Row 3 sits at 85, 17 px below row 2. The row pitch is 16 px everywhere else in this
        ' block (52, 68, 85, 101, 117), so it is not constant.
        fnt = New Font(lblCommCallsign3.Font.FontFamily, 8, FontStyle.Regular)
        lblCommCallsign3.Font = fnt
        lblCommCallsign3.Width = 58
        lblCommCallsign3.Height = 13

        lblCommAc3.Location = New Point(65, 85)
        fnt = New Font(lblCommAc3.Font.FontFamily, 8, FontStyle.Regular)
        lblCommAc3.Font = fnt
        lblCommAc3.Width = 71
        lblCommAc3.Height = 13

        lblCommTask3.Location = New Point(141, 85)
        fnt = New Font(lblCommTask3.Font.FontFamily, 8, FontStyle.Regular)
        lblCommTask3.Font = fnt
        lblCommTask3.Width = 61
        lblCommTask3.Height = 13

        lblCommTaxi3.Location = New Point(205, 85)
        fnt = New Font(lblCommTaxi3.Font.FontFamily, 8, FontStyle.Regular)
        lblCommTaxi3.Font = fnt
        lblCommTaxi3.Width = 50
        lblCommTaxi3.Height = 13

        lblCommTO3.Location = New Point(255, 85)
        fnt = New Font(lblCommTO3.Font.FontFamily, 8, FontStyle.Regular)
        lblCommTO3.Font = fnt
        lblCommTO3.Width = 58
        lblCommTO3.Height = 13

        txtCommHoldPt3.Location = New Point(318, 85)
        fnt = New Font(txtCommHoldPt3.Font.FontFamily, 8, FontStyle.Regular)
        txtCommHoldPt3.Font = fnt
        txtCommHoldPt3.Width = 60
        txtCommHoldPt3.Height = 13

        txtCommHoldAlt3.Location = New Point(380, 85)
        fnt = New Font(txtCommHoldAlt3.Font.FontFamily, 8, FontStyle.Regular)
        txtCommHoldAlt3.Font = fnt
        txtCommHoldAlt3.Width = 50
        txtCommHoldAlt3.Height = 13

        ' Aircraft #4
        lblCommCallsign4.Location = New Point(2, 101)
        ' Row 4 is 16 px below row 3, with the same seven columns.
        fnt = New Font(lblCommCallsign4.Font.FontFamily, 8, FontStyle.Regular)
        lblCommCallsign4.Font = fnt
        lblCommCallsign4.Width = 58
        lblCommCallsign4.Height = 13

        lblCommAc4.Location = New Point(65, 101)
        fnt = New Font(lblCommAc4.Font.FontFamily, 8, FontStyle.Regular)
        lblCommAc4.Font = fnt
        lblCommAc4.Width = 71
        lblCommAc4.Height = 13

        lblCommTask4.Location = New Point(141, 101)
        fnt = New Font(lblCommTask4.Font.FontFamily, 8, FontStyle.Regular)
        lblCommTask4.Font = fnt
        lblCommTask4.Width = 61
        lblCommTask4.Height = 13

        lblCommTaxi4.Location = New Point(205, 101)
        fnt = New Font(lblCommTaxi4.Font.FontFamily, 8, FontStyle.Regular)
        lblCommTaxi4.Font = fnt
        lblCommTaxi4.Width = 50
        lblCommTaxi4.Height = 13

        lblCommTO4.Location = New Point(255, 101)
        fnt = New Font(lblCommTO4.Font.FontFamily, 8, FontStyle.Regular)
        lblCommTO4.Font = fnt
        lblCommTO4.Width = 58
        lblCommTO4.Height = 13

        txtCommHoldPt4.Location = New Point(318, 101)
        fnt = New Font(txtCommHoldPt4.Font.FontFamily, 8, FontStyle.Regular)
        txtCommHoldPt4.Font = fnt
        txtCommHoldPt4.Width = 60
        txtCommHoldPt4.Height = 13

        txtCommHoldAlt4.Location = New Point(380, 101)
        fnt = New Font(txtCommHoldAlt4.Font.FontFamily, 8, FontStyle.Regular)
        txtCommHoldAlt4.Font = fnt
        txtCommHoldAlt4.Width = 50
        txtCommHoldAlt4.Height = 13

        ' Aircraft #5
        lblCommCallsign5.Location = New Point(2, 117)
        ' Row 5 is the last aircraft row. Its bottom edge is 117+13=130, leaving 20 px before the
        ' header row of the next block at y 150.
        fnt = New Font(lblCommCallsign5.Font.FontFamily, 8, FontStyle.Regular)
        lblCommCallsign5.Font = fnt
        lblCommCallsign5.Width = 58
        lblCommCallsign5.Height = 13

        lblCommAc5.Location = New Point(65, 117)
        fnt = New Font(lblCommAc5.Font.FontFamily, 8, FontStyle.Regular)
        lblCommAc5.Font = fnt
        lblCommAc5.Width = 71
        lblCommAc5.Height = 13

        lblCommTask5.Location = New Point(141, 117)
        fnt = New Font(lblCommTask5.Font.FontFamily, 8, FontStyle.Regular)
        lblCommTask5.Font = fnt
        lblCommTask5.Width = 61
        lblCommTask5.Height = 13

        lblCommTaxi5.Location = New Point(205, 117)
        fnt = New Font(lblCommTaxi5.Font.FontFamily, 8, FontStyle.Regular)
        lblCommTaxi5.Font = fnt
        lblCommTaxi5.Width = 50
        lblCommTaxi5.Height = 13

        lblCommTO5.Location = New Point(255, 117)
        fnt = New Font(lblCommTO5.Font.FontFamily, 8, FontStyle.Regular)
        lblCommTO5.Font = fnt
        lblCommTO5.Width = 58
        lblCommTO5.Height = 13

        txtCommHoldPt5.Location = New Point(318, 117)
        fnt = New Font(txtCommHoldPt5.Font.FontFamily, 8, FontStyle.Regular)
        txtCommHoldPt5.Font = fnt
        txtCommHoldPt5.Width = 60
        txtCommHoldPt5.Height = 13

        txtCommHoldAlt5.Location = New Point(380, 117)
        fnt = New Font(txtCommHoldAlt5.Font.FontFamily, 8, FontStyle.Regular)
        txtCommHoldAlt5.Font = fnt
        txtCommHoldAlt5.Width = 50
        txtCommHoldAlt5.Height = 13

        ' ### Lat Lons + Taxi Rwys etc

        lblLat.Location = New Point(108, 150)
        ' lblLat and lblLon at y 150 head the coordinate columns of the nine point rows below. Lat
        ' at 108 matches the x of lblCommLat1 to lblCommLat9. Lon's right edge, 167+54=221, falls
        ' inside the point longitude column that ends at 160+64=224.
        fnt = New Font(lblLat.Font.FontFamily, 8, FontStyle.Regular)

        lblLat.Font = fnt
        lblLat.Width = 56
        lblLat.Height = 14

        lblLon.Location = New Point(167, 150)
        fnt = New Font(lblLon.Font.FontFamily, 8, FontStyle.Regular)
        lblLon.Font = fnt
        lblLon.Width = 54
        lblLon.Height = 14

        ' The runway fields share the header row at y 150 but start at x 252, to the right of the
        ' coordinate columns that end at 224, so the two groups sit side by side in the same band.
        ' Each runway set is a field, a taxi-time label and a numeric control: 252/278/300 for the
        ' first set and 359/385/405 for the second, roughly 105 to 107 px apart.
        txtRwy1.Location = New Point(252, 150)
        fnt = New Font(txtRwy1.Font.FontFamily, 8, FontStyle.Regular)
        txtRwy1.Font = fnt
        txtRwy1.Width = 24
        txtRwy1.Height = 13

        lblRwyTaxiTime1.Location = New Point(278, 150)
        fnt = New Font(lblRwyTaxiTime1.Font.FontFamily, 8, FontStyle.Regular)
        lblRwyTaxiTime1.Font = fnt
        lblRwyTaxiTime1.Width = 24
        lblRwyTaxiTime1.Height = 13

        ' numTaxi1 is 20 px tall against 13 for its neighbours, so it starts 4 px higher at 146.
        ' Its centre, 146+10=156, then lines up with the label centre, 150+6.5=156.5.
        numTaxi1.Location = New Point(300, 146)
        fnt = New Font(numTaxi1.Font.FontFamily, 8, FontStyle.Regular)
        numTaxi1.Font = fnt
        numTaxi1.Width = 18
        numTaxi1.Height = 20

        txtRwy2.Location = New Point(359, 150)
        fnt = New Font(txtRwy2.Font.FontFamily, 8, FontStyle.Regular)
        txtRwy2.Font = fnt
        txtRwy2.Width = 24
        txtRwy2.Height = 13

        lblRwyTaxiTime2.Location = New Point(385, 150)
        fnt = New Font(lblRwyTaxiTime2.Font.FontFamily, 8, FontStyle.Regular)
        lblRwyTaxiTime2.Font = fnt
        lblRwyTaxiTime2.Width = 24
        lblRwyTaxiTime2.Height = 13

        ' The second numeric control gets the same 4 px lift so that it stays centred on its 13 px
        ' runway row.
        numTaxi2.Location = New Point(405, 146)
        fnt = New Font(numTaxi2.Font.FontFamily, 8, FontStyle.Regular)
        numTaxi2.Font = fnt
        numTaxi2.Width = 18
        numTaxi2.Height = 20

        ' The two pressure fields and the transit-level pair below them form a two-row grid at y
        ' 183 and 199. The left column is at x 278, width 50, ending at 328; the right column is
        ' at x 385, width 46, ending at 431. These rows share their y values with point rows 2 and
        ' 3 but stay right of x 224, so nothing collides.
        txtStdQnh.Location = New Point(278, 183)
        fnt = New Font(txtStdQnh.Font.FontFamily, 8, FontStyle.Regular)
        txtStdQnh.Font = fnt
        txtStdQnh.Width = 50
        txtStdQnh.Height = 13

        txtForceQnh.Location = New Point(385, 183)
        fnt = New Font(txtForceQnh.Font.FontFamily, 8, FontStyle.Regular)
        txtForceQnh.Font = fnt
        txtForceQnh.Width = 46
        txtForceQnh.Height = 13

        ' The transit-level and MSAA fields repeat the x values and widths of the row above, 16 px
        ' lower.
        txtTransitLvl.Location = New Point(278, 199)
        fnt = New Font(txtTransitLvl.Font.FontFamily, 8, FontStyle.Regular)
        txtTransitLvl.Font = fnt
        txtTransitLvl.Width = 50
        txtTransitLvl.Height = 13

        txtMSAA.Location = New Point(385, 199)
        fnt = New Font(txtMSAA.Font.FontFamily, 8, FontStyle.Regular)
        txtMSAA.Font = fnt
        txtMSAA.Width = 46
        txtMSAA.Height = 13

        ' Nine point rows follow, each with function, name, latitude and longitude labels at x 2,
        ' 51, 108 and 160. The rows are at y 166, 183, 199, 216, 233, 249, 265, 282 and 298, a 16
        ' or 17 px pitch.
        lblCommFunc1.Location = New Point(2, 166)
        fnt = New Font(lblCommFunc1.Font.FontFamily, 8, FontStyle.Regular)
        lblCommFunc1.Font = fnt
        lblCommFunc1.Width = 46
        lblCommFunc1.Height = 13

        lblCommName1.Location = New Point(51, 167)
        fnt = New Font(lblCommName1.Font.FontFamily, 8, FontStyle.Regular)
        lblCommName1.Font = fnt
        lblCommName1.Width = 55
        lblCommName1.Height = 13

        ' The latitude labels are 56 px wide from 108. The longitude labels are 64 px wide from
        ' 160 and end at 224, the edge that the runway, pressure and reform-picture controls are
        ' placed against.
        lblCommLat1.Location = New Point(108, 166)
        fnt = New Font(lblCommLat1.Font.FontFamily, 8, FontStyle.Regular)
        lblCommLat1.Font = fnt
        lblCommLat1.Width = 56
        lblCommLat1.Height = 13

        lblCommLon1.Location = New Point(160, 166)
        fnt = New Font(lblCommLon1.Font.FontFamily, 8, FontStyle.Regular)
        lblCommLon1.Font = fnt
        lblCommLon1.Width = 64
        lblCommLon1.Height = 13

        ' Point row 2 at y 183 shares its y with the left pressure field at x 278.
        lblCommFunc2.Location = New Point(2, 183)
        fnt = New Font(lblCommFunc2.Font.FontFamily, 8, FontStyle.Regular)
        lblCommFunc2.Font = fnt
        lblCommFunc2.Width = 46
        lblCommFunc2.Height = 13

        lblCommName2.Location = New Point(51, 183)
        fnt = New Font(lblCommName2.Font.FontFamily, 8, FontStyle.Regular)
        lblCommName2.Font = fnt
        lblCommName2.Width = 55
        lblCommName2.Height = 13

        lblCommLat2.Location = New Point(108, 183)
        fnt = New Font(lblCommLat2.Font.FontFamily, 8, FontStyle.Regular)
        lblCommLat2.Font = fnt
        lblCommLat2.Width = 56
        lblCommLat2.Height = 13

        lblCommLon2.Location = New Point(160, 183)
        fnt = New Font(lblCommLon2.Font.FontFamily, 8, FontStyle.Regular)
        lblCommLon2.Font = fnt
        lblCommLon2.Width = 64
        lblCommLon2.Height = 13

        lblCommFunc3.Location = New Point(2, 199)
        fnt = New Font(lblCommFunc3.Font.FontFamily, 8, FontStyle.Regular)
        lblCommFunc3.Font = fnt
        lblCommFunc3.Width = 46
        lblCommFunc3.Height = 13

        lblCommName3.Location = New Point(51, 199)
        fnt = New Font(lblCommName3.Font.FontFamily, 8, FontStyle.Regular)
        lblCommName3.Font = fnt
        lblCommName3.Width = 55
        lblCommName3.Height = 13

        lblCommLat3.Location = New Point(108, 199)
        fnt = New Font(lblCommLat3.Font.FontFamily, 8, FontStyle.Regular)
        lblCommLat3.Font = fnt
        lblCommLat3.Width = 56
        lblCommLat3.Height = 13

        lblCommLon3.Location = New Point(160, 199)
        fnt = New Font(lblCommLon3.Font.FontFamily, 8, FontStyle.Regular)
        lblCommLon3.Font = fnt
        lblCommLon3.Width = 64
        lblCommLon3.Height = 13

        lblCommFunc4.Location = New Point(2, 216)
        fnt = New Font(lblCommFunc4.Font.FontFamily, 8, FontStyle.Regular)
        lblCommFunc4.Font = fnt
        lblCommFunc4.Width = 46
        lblCommFunc4.Height = 13

        lblCommName4.Location = New Point(51, 216)
        fnt = New Font(lblCommName4.Font.FontFamily, 8, FontStyle.Regular)
        lblCommName4.Font = fnt
        lblCommName4.Width = 55
        lblCommName4.Height = 13

        lblCommLat4.Location = New Point(108, 216)
        fnt = New Font(lblCommLat4.Font.FontFamily, 8, FontStyle.Regular)
        lblCommLat4.Font = fnt
        lblCommLat4.Width = 56
        lblCommLat4.Height = 13

        lblCommLon4.Location = New Point(160, 216)
        fnt = New Font(lblCommLon4.Font.FontFamily, 8, FontStyle.Regular)
        lblCommLon4.Font = fnt
        lblCommLon4.Width = 64
        lblCommLon4.Height = 13

        ' Point rows 5 to 9 (y 233 to 298) lie beside the reform picture, which starts at x 224.
        ' Their longitude labels end at 160+64=224 and meet the picture's left edge without
        ' overlapping it.
        lblCommFunc5.Location = New Point(2, 233)
        fnt = New Font(lblCommFunc5.Font.FontFamily, 8, FontStyle.Regular)
        lblCommFunc5.Font = fnt
        lblCommFunc5.Width = 46
        lblCommFunc5.Height = 13

        lblCommName5.Location = New Point(51, 233)
        fnt = New Font(lblCommName5.Font.FontFamily, 8, FontStyle.Regular)
        lblCommName5.Font = fnt
        lblCommName5.Width = 55
        lblCommName5.Height = 13

        lblCommLat5.Location = New Point(108, 233)
        fnt = New Font(lblCommLat5.Font.FontFamily, 8, FontStyle.Regular)
        lblCommLat5.Font = fnt
        lblCommLat5.Width = 56
        lblCommLat5.Height = 13

        lblCommLon5.Location = New Point(160, 233)
        fnt = New Font(lblCommLon5.Font.FontFamily, 8, FontStyle.Regular)
        lblCommLon5.Font = fnt
        lblCommLon5.Width = 64
        lblCommLon5.Height = 13

        lblCommFunc6.Location = New Point(2, 249)
        fnt = New Font(lblCommFunc6.Font.FontFamily, 8, FontStyle.Regular)
        lblCommFunc6.Font = fnt
        lblCommFunc6.Width = 46
        lblCommFunc6.Height = 13

        lblCommName6.Location = New Point(51, 249)
        fnt = New Font(lblCommName6.Font.FontFamily, 8, FontStyle.Regular)
        lblCommName6.Font = fnt
        lblCommName6.Width = 55
        lblCommName6.Height = 13

        lblCommLat6.Location = New Point(108, 249)
        fnt = New Font(lblCommLat6.Font.FontFamily, 8, FontStyle.Regular)
        lblCommLat6.Font = fnt
        lblCommLat6.Width = 56
        lblCommLat6.Height = 13

        lblCommLon6.Location = New Point(160, 249)
        fnt = New Font(lblCommLon6.Font.FontFamily, 8, FontStyle.Regular)
        lblCommLon6.Font = fnt
        lblCommLon6.Width = 64
        lblCommLon6.Height = 13

        lblCommFunc7.Location = New Point(2, 265)
        fnt = New Font(lblCommFunc7.Font.FontFamily, 8, FontStyle.Regular)
        lblCommFunc7.Font = fnt
        lblCommFunc7.Width = 46
        lblCommFunc7.Height = 13

        lblCommName7.Location = New Point(51, 265)
        fnt = New Font(lblCommName7.Font.FontFamily, 8, FontStyle.Regular)
        lblCommName7.Font = fnt
        lblCommName7.Width = 55
        lblCommName7.Height = 13

        lblCommLat7.Location = New Point(108, 265)
        fnt = New Font(lblCommLat7.Font.FontFamily, 8, FontStyle.Regular)
        lblCommLat7.Font = fnt
        lblCommLat7.Width = 56
        lblCommLat7.Height = 13

        lblCommLon7.Location = New Point(160, 265)
        fnt = New Font(lblCommLon7.Font.FontFamily, 8, FontStyle.Regular)
        lblCommLon7.Font = fnt
        lblCommLon7.Width = 64
        lblCommLon7.Height = 13

        lblCommFunc8.Location = New Point(2, 282)
        fnt = New Font(lblCommFunc8.Font.FontFamily, 8, FontStyle.Regular)
        lblCommFunc8.Font = fnt
        lblCommFunc8.Width = 46
        lblCommFunc8.Height = 13

        lblCommName8.Location = New Point(51, 282)
        fnt = New Font(lblCommName8.Font.FontFamily, 8, FontStyle.Regular)
        lblCommName8.Font = fnt
        lblCommName8.Width = 55
        lblCommName8.Height = 13

        lblCommLat8.Location = New Point(108, 282)
        fnt = New Font(lblCommLat8.Font.FontFamily, 8, FontStyle.Regular)
        lblCommLat8.Font = fnt
        lblCommLat8.Width = 56
        lblCommLat8.Height = 13

        lblCommLon8.Location = New Point(160, 282)
        fnt = New Font(lblCommLon8.Font.FontFamily, 8, FontStyle.Regular)
        lblCommLon8.Font = fnt
        lblCommLon8.Width = 64
        lblCommLon8.Height = 13

        ' Row 9 is the last point row. Its bottom edge is 298+13=311, leaving 20 px before the
        ' bullseye row at y 331.
        lblCommFunc9.Location = New Point(2, 298)
        fnt = New Font(lblCommFunc9.Font.FontFamily, 8, FontStyle.Regular)
        lblCommFunc9.Font = fnt
        lblCommFunc9.Width = 46
        lblCommFunc9.Height = 13

        lblCommName9.Location = New Point(51, 298)
        fnt = New Font(lblCommName9.Font.FontFamily, 8, FontStyle.Regular)
        lblCommName9.Font = fnt
        lblCommName9.Width = 55
        lblCommName9.Height = 13

        lblCommLat9.Location = New Point(108, 298)
        fnt = New Font(lblCommLat9.Font.FontFamily, 8, FontStyle.Regular)
        lblCommLat9.Font = fnt
        lblCommLat9.Width = 56
        lblCommLat9.Height = 13

        lblCommLon9.Location = New Point(160, 298)
        fnt = New Font(lblCommLon9.Font.FontFamily, 8, FontStyle.Regular)
        lblCommLon9.Font = fnt
        lblCommLon9.Width = 64
        lblCommLon9.Height = 13

        ' The bullseye row at y 331 follows the point-row columns, but a single 104 px field spans
        ' the function and name columns (2 to 106). Its latitude label sits at 109, 1 px right of
        ' the point latitude column.
        txtBullseye.Location = New Point(2, 331)
        fnt = New Font(txtBullseye.Font.FontFamily, 8, FontStyle.Regular)
        txtBullseye.Font = fnt
        txtBullseye.Width = 104
        txtBullseye.Height = 13

        lblCommBullLat.Location = New Point(109, 331)
        fnt = New Font(lblCommBullLat.Font.FontFamily, 8, FontStyle.Regular)
        lblCommBullLat.Font = fnt
        lblCommBullLat.Width = 56
        lblCommBullLat.Height = 13

        lblCommBullLon.Location = New Point(160, 331)
        fnt = New Font(lblCommBullLon.Font.FontFamily, 8, FontStyle.Regular)
        lblCommBullLon.Font = fnt
        lblCommBullLon.Width = 64
        lblCommBullLon.Height = 13

        ' The speed fields at y 364 sit left of the reform picture. The low-level field ends at
        ' 180+42=222, 2 px short of the picture's left edge at 224, even though y 364 falls inside
        ' the picture's vertical span of 232 to 377.
        txtSpdMedLvl.Location = New Point(69, 364)
        fnt = New Font(txtSpdMedLvl.Font.FontFamily, 8, FontStyle.Regular)
        txtSpdMedLvl.Font = fnt
        txtSpdMedLvl.Width = 42
        txtSpdMedLvl.Height = 13

        txtSpdLowLvl.Location = New Point(180, 364)
        fnt = New Font(txtSpdLowLvl.Font.FontFamily, 8, FontStyle.Regular)
        txtSpdLowLvl.Font = fnt
        txtSpdLowLvl.Width = 42
        txtSpdLowLvl.Height = 13

        ' The bottom area block starts at y 577, below the holding picture's bottom edge of
        ' 396+146=542. The blue fields use x 251 and width 60, and the red fields use x 371 and
        ' width 59, across three rows at 577, 594 and 611, a 17 px pitch.
        txtBlueSafeArea.Location = New Point(251, 577)
        fnt = New Font(txtBlueSafeArea.Font.FontFamily, 8, FontStyle.Regular)
        txtBlueSafeArea.Font = fnt
        txtBlueSafeArea.Width = 60
        txtBlueSafeArea.Height = 13

        txtBlueBlocks1.Location = New Point(251, 594)
        fnt = New Font(txtBlueBlocks1.Font.FontFamily, 8, FontStyle.Regular)
        txtBlueBlocks1.Font = fnt
        txtBlueBlocks1.Width = 60
        txtBlueBlocks1.Height = 13

        txtBlueBlocks2.Location = New Point(251, 611)
        fnt = New Font(txtBlueBlocks2.Font.FontFamily, 8, FontStyle.Regular)
        txtBlueBlocks2.Font = fnt
        txtBlueBlocks2.Width = 60
        txtBlueBlocks2.Height = 13

        ' The red column ends at 371+59=430, matching the right edge of the last aircraft column.
        txtRedSafeArea.Location = New Point(371, 577)
        fnt = New Font(txtRedSafeArea.Font.FontFamily, 8, FontStyle.Regular)
        txtRedSafeArea.Font = fnt
        txtRedSafeArea.Width = 59
        txtRedSafeArea.Height = 13

        txtRedBlocks1.Location = New Point(371, 594)
        fnt = New Font(txtRedBlocks1.Font.FontFamily, 8, FontStyle.Regular)
        txtRedBlocks1.Font = fnt
        txtRedBlocks1.Width = 59
        txtRedBlocks1.Height = 13

        txtRedBlocks2.Location = New Point(371, 611)
        fnt = New Font(txtRedBlocks2.Font.FontFamily, 8, FontStyle.Regular)
        txtRedBlocks2.Font = fnt
        txtRedBlocks2.Width = 59
        txtRedBlocks2.Height = 13

        ' The hard-deck field runs from 314 to 314+117=431 on a fourth row at y 627, 16 px below
        ' the last block row, and is the lowest control placed here.
        txtHardDeck.Location = New Point(314, 627)
        fnt = New Font(txtHardDeck.Font.FontFamily, 8, FontStyle.Regular)
        txtHardDeck.Font = fnt
        txtHardDeck.Width = 117
        txtHardDeck.Height = 13

        '#### Pics

        picReformPlan.Location = New Point(224, 232)
        ' The picture boxes get only a position and size, with no font. The reform picture covers
        ' x 224 to 431 and y 232 to 377, to the right of point rows 5 to 9 and above the holding
        ' picture.
        picReformPlan.Width = 207
        picReformPlan.Height = 145

        ' The holding picture spans nearly the full card width, x 1 to 432, and y 396 to 542. The
        ' 19 px gap below the reform picture's bottom at 377 and the 35 px gap above the area
        ' block at 577 keep the three bands apart.
        picHoldingPlan.Location = New Point(1, 396)
        picHoldingPlan.Width = 431
        picHoldingPlan.Height = 146

    End Sub

#End Region

End Class
