Partial Public Class cntDataCard
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Sets fixed pixel positions, sizes and fonts for every communication field of this one screen
    ''' layout. The right edge of the card stays near x 606 to 607: 534 + 72 for the hold altitude
    ''' column, 541 + 66 for the MSAA box, 523 + 83 for the red safe area, 441 + 166 for the hard
    ''' deck and 1 + 606 for the holding picture. A new field on the right should keep to that edge.
    ''' </summary>
    Private Sub SetCommScreen1920Left()
        'Comm  ----------------------------
        lblCommPackage.Location = New Point(310, 6)
        ' Each call builds a new Font from the control's current family, so only size and style
        ' change here, and any bold or italic set elsewhere becomes Regular. The size is in
        ' points, so 8 pt is about 10.7 px at 96 DPI inside a 13 px box.
        lblCommPackage.Font = New Font(lblCommPackage.Font.FontFamily, 8, FontStyle.Regular)
        ' The package label runs from x 310 to 462 (310 + 152) at y 6, well above the first flight
        ' row at 72, so it shares a row with no other field set here. Every value in this method
        ' is absolute rather than an offset, so running it again gives the same layout and undoes
        ' any move made in between.
        lblCommPackage.Width = 152
        ' Height 13 is sized for the 8 pt font above, and raising that size without raising this
        ' height can clip the text when AutoSize is off.
        lblCommPackage.Height = 13


        ' Flight rows start at y 72 and step about 23 px: 72, 95, 118, 142 and 165. With a height
        ' of 19, each row leaves a 4 to 5 px gap, for example 72 + 19 = 91 before the next row at
        ' 95. The columns at x 1, 90, 196, 290, 363, 448 and 534 repeat in all five rows, so a
        ' column change has to be made in every row.
        lblCommCallsign1.Location = New Point(1, 72)
        ' A Label or single-line TextBox with AutoSize on sizes itself from its text or font, so
        ' the Width and Height set in this method only hold where AutoSize is off. 12 pt is 16 px
        ' at 96 DPI, which leaves about 3 px in a 19 px row.
        lblCommCallsign1.Font = New Font(lblCommCallsign1.Font.FontFamily, 12, FontStyle.Regular)
        ' The callsign box ends at 1 + 86 = 87, which leaves 3 px before the aircraft column at
        ' 90.
        lblCommCallsign1.Width = 86
        lblCommCallsign1.Height = 19
        lblCommAc1.Location = New Point(90, 72)
        ' The aircraft column is the only one in the row at 10 pt, and it has the widest box in
        ' the row at 110 px.
        lblCommAc1.Font = New Font(lblCommAc1.Font.FontFamily, 10, FontStyle.Regular)
        lblCommAc1.Width = 110
        lblCommAc1.Height = 19
        lblCommTask1.Location = New Point(196, 72)
        lblCommTask1.Font = New Font(lblCommTask1.Font.FontFamily, 12, FontStyle.Regular)
        ' The task box ends at 196 + 91 = 287, 3 px before the taxi column at 290.
        lblCommTask1.Width = 91
        lblCommTask1.Height = 19
        lblCommTaxi1.Location = New Point(290, 72)
        lblCommTaxi1.Font = New Font(lblCommTaxi1.Font.FontFamily, 12, FontStyle.Regular)
        ' The taxi box ends at 290 + 72 = 362, which leaves only 1 px before the take-off column
        ' at 363, so widening it by even 2 px makes the two boxes touch.
        lblCommTaxi1.Width = 72
        lblCommTaxi1.Height = 19
        lblCommTO1.Location = New Point(363, 72)
        lblCommTO1.Font = New Font(lblCommTO1.Font.FontFamily, 12, FontStyle.Regular)
        ' The take-off box ends at 363 + 81 = 444, 4 px before the hold point column at 448.
        lblCommTO1.Width = 81
        lblCommTO1.Height = 19
        txtCommHoldPt1.Location = New Point(448, 72)
        txtCommHoldPt1.Font = New Font(txtCommHoldPt1.Font.FontFamily, 12, FontStyle.Regular)
        ' The hold point box ends at 448 + 83 = 531, 3 px before the hold altitude column at 534.
        txtCommHoldPt1.Width = 83
        txtCommHoldPt1.Height = 19
        txtCommHoldAlt1.Location = New Point(534, 72)
        txtCommHoldAlt1.Font = New Font(txtCommHoldAlt1.Font.FontFamily, 12, FontStyle.Regular)
        ' The hold altitude box ends at 534 + 72 = 606, which is the card's right edge for this
        ' row.
        txtCommHoldAlt1.Width = 72
        txtCommHoldAlt1.Height = 19

        ' Row two repeats row one with only y changed from 72 to 95, and the aircraft label keeps
        ' its 10 pt font here as well.
        lblCommCallsign2.Location = New Point(1, 95)
        lblCommCallsign2.Font = New Font(lblCommCallsign2.Font.FontFamily, 12, FontStyle.Regular)
        lblCommCallsign2.Width = 86
        lblCommCallsign2.Height = 19
        lblCommAc2.Location = New Point(90, 95)
        lblCommAc2.Font = New Font(lblCommAc2.Font.FontFamily, 10, FontStyle.Regular)
        lblCommAc2.Width = 110
        lblCommAc2.Height = 19
        lblCommTask2.Location = New Point(196, 95)
        lblCommTask2.Font = New Font(lblCommTask2.Font.FontFamily, 12, FontStyle.Regular)
        lblCommTask2.Width = 91
        lblCommTask2.Height = 19
        lblCommTaxi2.Location = New Point(290, 95)
        lblCommTaxi2.Font = New Font(lblCommTaxi2.Font.FontFamily, 12, FontStyle.Regular)
        lblCommTaxi2.Width = 72
        lblCommTaxi2.Height = 19
        lblCommTO2.Location = New Point(363, 95)
        lblCommTO2.Font = New Font(lblCommTO2.Font.FontFamily, 12, FontStyle.Regular)
        lblCommTO2.Width = 81
        lblCommTO2.Height = 19
        txtCommHoldPt2.Location = New Point(448, 95)
        txtCommHoldPt2.Font = New Font(txtCommHoldPt2.Font.FontFamily, 12, FontStyle.Regular)
        txtCommHoldPt2.Width = 83
        txtCommHoldPt2.Height = 19
        txtCommHoldAlt2.Location = New Point(534, 95)
        txtCommHoldAlt2.Font = New Font(txtCommHoldAlt2.Font.FontFamily, 12, FontStyle.Regular)
        txtCommHoldAlt2.Width = 72
        txtCommHoldAlt2.Height = 19
        ' Row three at y 118 is 23 px below row two.
        lblCommCallsign3.Location = New Point(1, 118)
        lblCommCallsign3.Font = New Font(lblCommCallsign3.Font.FontFamily, 12, FontStyle.Regular)
        lblCommCallsign3.Width = 86
        lblCommCallsign3.Height = 19
        lblCommAc3.Location = New Point(90, 118)
        lblCommAc3.Font = New Font(lblCommAc3.Font.FontFamily, 10, FontStyle.Regular)
        lblCommAc3.Width = 110
        lblCommAc3.Height = 19
        lblCommTask3.Location = New Point(196, 118)
        lblCommTask3.Font = New Font(lblCommTask3.Font.FontFamily, 12, FontStyle.Regular)
        lblCommTask3.Width = 91
        lblCommTask3.Height = 19
        lblCommTaxi3.Location = New Point(290, 118)
        lblCommTaxi3.Font = New Font(lblCommTaxi3.Font.FontFamily, 12, FontStyle.Regular)
        lblCommTaxi3.Width = 72
        lblCommTaxi3.Height = 19
        lblCommTO3.Location = New Point(363, 118)
        lblCommTO3.Font = New Font(lblCommTO3.Font.FontFamily, 12, FontStyle.Regular)
        lblCommTO3.Width = 81
        lblCommTO3.Height = 19
        txtCommHoldPt3.Location = New Point(448, 118)
        txtCommHoldPt3.Font = New Font(txtCommHoldPt3.Font.FontFamily, 12, FontStyle.Regular)
        txtCommHoldPt3.Width = 83
        txtCommHoldPt3.Height = 19
        txtCommHoldAlt3.Location = New Point(534, 118)
        txtCommHoldAlt3.Font = New Font(txtCommHoldAlt3.Font.FontFamily, 12, FontStyle.Regular)
        txtCommHoldAlt3.Width = 72
        txtCommHoldAlt3.Height = 19
        ' Row four at y 142 is 24 px below row three, the one step in the flight block that is not
        ' 23 px. The contact rows below have the same 24 px step between their third and fourth
        ' rows, 280 to 304.
        lblCommCallsign4.Location = New Point(1, 142)
        lblCommCallsign4.Font = New Font(lblCommCallsign4.Font.FontFamily, 12, FontStyle.Regular)
        lblCommCallsign4.Width = 86
        lblCommCallsign4.Height = 19
        lblCommAc4.Location = New Point(90, 142)
        lblCommAc4.Font = New Font(lblCommAc4.Font.FontFamily, 10, FontStyle.Regular)
        lblCommAc4.Width = 110
        lblCommAc4.Height = 19
        lblCommTask4.Location = New Point(196, 142)
        lblCommTask4.Font = New Font(lblCommTask4.Font.FontFamily, 12, FontStyle.Regular)
        lblCommTask4.Width = 91
        lblCommTask4.Height = 19
        lblCommTaxi4.Location = New Point(290, 142)
        lblCommTaxi4.Font = New Font(lblCommTaxi4.Font.FontFamily, 12, FontStyle.Regular)
        lblCommTaxi4.Width = 72
        lblCommTaxi4.Height = 19
        lblCommTO4.Location = New Point(363, 142)
        lblCommTO4.Font = New Font(lblCommTO4.Font.FontFamily, 12, FontStyle.Regular)
        lblCommTO4.Width = 81
        lblCommTO4.Height = 19
        txtCommHoldPt4.Location = New Point(448, 142)
        txtCommHoldPt4.Font = New Font(txtCommHoldPt4.Font.FontFamily, 12, FontStyle.Regular)
        txtCommHoldPt4.Width = 83
        txtCommHoldPt4.Height = 19
        txtCommHoldAlt4.Location = New Point(534, 142)
        txtCommHoldAlt4.Font = New Font(txtCommHoldAlt4.Font.FontFamily, 12, FontStyle.Regular)
        txtCommHoldAlt4.Width = 72
        txtCommHoldAlt4.Height = 19

        ' Row five at y 165 is the last flight row. It ends at 165 + 19 = 184, which leaves 27 px
        ' before the runway line at y 211.
        lblCommCallsign5.Location = New Point(1, 165)
        lblCommCallsign5.Font = New Font(lblCommCallsign5.Font.FontFamily, 12, FontStyle.Regular)
        lblCommCallsign5.Width = 86
        lblCommCallsign5.Height = 19
        lblCommAc5.Location = New Point(90, 165)
        lblCommAc5.Font = New Font(lblCommAc5.Font.FontFamily, 10, FontStyle.Regular)
        lblCommAc5.Width = 110
        lblCommAc5.Height = 19
        lblCommTask5.Location = New Point(196, 165)
        lblCommTask5.Font = New Font(lblCommTask5.Font.FontFamily, 12, FontStyle.Regular)
        lblCommTask5.Width = 91
        lblCommTask5.Height = 19
        lblCommTaxi5.Location = New Point(290, 165)
        lblCommTaxi5.Font = New Font(lblCommTaxi5.Font.FontFamily, 12, FontStyle.Regular)
        lblCommTaxi5.Width = 72
        lblCommTaxi5.Height = 19
        lblCommTO5.Location = New Point(363, 165)
        lblCommTO5.Font = New Font(lblCommTO5.Font.FontFamily, 12, FontStyle.Regular)
        lblCommTO5.Width = 81
        lblCommTO5.Height = 19
        txtCommHoldPt5.Location = New Point(448, 165)
        txtCommHoldPt5.Font = New Font(txtCommHoldPt5.Font.FontFamily, 12, FontStyle.Regular)
        txtCommHoldPt5.Width = 83
        txtCommHoldPt5.Height = 19
        txtCommHoldAlt5.Location = New Point(534, 165)
        txtCommHoldAlt5.Font = New Font(txtCommHoldAlt5.Font.FontFamily, 12, FontStyle.Regular)
        txtCommHoldAlt5.Width = 72
        txtCommHoldAlt5.Height = 19

        ' The latitude heading starts at x 152, the same column as the contact latitude labels
        ' below, and it ends at 152 + 78 = 230. Its line at y 211 is 46 px, two row steps, below
        ' the last flight row at 165, and both headings are 20 px tall against 19 for the contact
        ' rows.
        lblLat.Location = New Point(152, 211)
        lblLat.Font = New Font(lblLat.Font.FontFamily, 12, FontStyle.Regular)
        lblLat.Width = 78
        lblLat.Height = 20
        ' The longitude heading starts at x 234, 4 px after the latitude heading ends, and ends at
        ' 234 + 78 = 312, while the contact longitude labels below start at x 225.
        lblLon.Location = New Point(234, 211)
        lblLon.Font = New Font(lblLon.Font.FontFamily, 12, FontStyle.Regular)
        lblLon.Width = 78
        lblLon.Height = 20

        ' The first runway group starts at x 358, and its runway box ends at 358 + 30 = 388, 3 px
        ' before the taxi time label at 391.
        txtRwy1.Location = New Point(358, 211)
        txtRwy1.Font = New Font(txtRwy1.Font.FontFamily, 12, FontStyle.Regular)
        txtRwy1.Width = 30
        txtRwy1.Height = 19
        lblRwyTaxiTime1.Location = New Point(391, 211)
        lblRwyTaxiTime1.Font = New Font(lblRwyTaxiTime1.Font.FontFamily, 12, FontStyle.Regular)
        lblRwyTaxiTime1.Width = 30
        lblRwyTaxiTime1.Height = 19
        ' The spinner sits 4 px higher than the runway box beside it (y 207 against 211) and is 1
        ' px taller (20 against 19).
        numTaxi1.Location = New Point(420, 207)
        numTaxi1.Font = New Font(numTaxi1.Font.FontFamily, 12, FontStyle.Regular)
        ' The spinner is only 18 px wide, so the first group ends at 420 + 18 = 438 and the second
        ' group's runway box at 508 starts 70 px later.
        numTaxi1.Width = 18
        numTaxi1.Height = 20

        ' The second runway group repeats the first shifted 150 px to the right: 358, 391 and 420
        ' become 508, 541 and 570.
        txtRwy2.Location = New Point(508, 211)
        txtRwy2.Font = New Font(txtRwy2.Font.FontFamily, 12, FontStyle.Regular)
        txtRwy2.Width = 30
        txtRwy2.Height = 19
        lblRwyTaxiTime2.Location = New Point(541, 211)
        lblRwyTaxiTime2.Font = New Font(lblRwyTaxiTime2.Font.FontFamily, 12, FontStyle.Regular)
        lblRwyTaxiTime2.Width = 30
        lblRwyTaxiTime2.Height = 19
        ' The second spinner ends at 570 + 18 = 588, about 19 px short of the right edge at 607
        ' that the other right-hand fields keep.
        numTaxi2.Location = New Point(570, 207)
        numTaxi2.Font = New Font(numTaxi2.Font.FontFamily, 12, FontStyle.Regular)
        numTaxi2.Width = 18
        numTaxi2.Height = 20

        ' The QNH, transition level and MSAA boxes use the same two columns as the runway groups,
        ' x 391 and 541, on rows 257 and 280.
        txtStdQnh.Location = New Point(391, 257)
        txtStdQnh.Font = New Font(txtStdQnh.Font.FontFamily, 12, FontStyle.Regular)
        ' The standard QNH box ends at 391 + 71 = 462, while the force QNH box ends at 541 + 66 =
        ' 607 on the right edge.
        txtStdQnh.Width = 71
        txtStdQnh.Height = 19
        txtForceQnh.Location = New Point(541, 257)
        txtForceQnh.Font = New Font(txtForceQnh.Font.FontFamily, 12, FontStyle.Regular)
        txtForceQnh.Width = 66
        txtForceQnh.Height = 19
        ' The transition level row at y 280 is one 23 px step below the QNH row at 257. Both rows
        ' share their y with the second and third contact rows on the left.
        txtTransitLvl.Location = New Point(391, 280)
        txtTransitLvl.Font = New Font(txtTransitLvl.Font.FontFamily, 12, FontStyle.Regular)
        txtTransitLvl.Width = 71
        txtTransitLvl.Height = 19
        txtMSAA.Location = New Point(541, 280)
        txtMSAA.Font = New Font(txtMSAA.Font.FontFamily, 12, FontStyle.Regular)
        txtMSAA.Width = 66
        txtMSAA.Height = 19

        'Communications
        lblCommFunc1.Location = New Point(1, 234)
        ' Nine contact rows follow at x 1, 71, 152 and 225. They start 23 px below the runway line
        ' at 211 and step 23 px apart except for one 24 px step: 234, 257, 280, 304, 327, 350,
        ' 373, 396 and 419. As with the flight rows, a column change has to be made in all nine
        ' rows.
        lblCommFunc1.Font = New Font(lblCommFunc1.Font.FontFamily, 12, FontStyle.Regular)
        ' The function box ends at 1 + 67 = 68, 3 px before the name column at 71, and the name
        ' box ends at 71 + 78 = 149, 3 px before the latitude column at 152.
        lblCommFunc1.Width = 67
        lblCommFunc1.Height = 19
        lblCommName1.Location = New Point(71, 234)
        lblCommName1.Font = New Font(lblCommName1.Font.FontFamily, 12, FontStyle.Regular)
        lblCommName1.Width = 78
        lblCommName1.Height = 19
        lblCommLat1.Location = New Point(152, 234)
        lblCommLat1.Font = New Font(lblCommLat1.Font.FontFamily, 12, FontStyle.Regular)
        lblCommLat1.Width = 78
        lblCommLat1.Height = 19
        lblCommLon1.Location = New Point(225, 234)
        lblCommLon1.Font = New Font(lblCommLon1.Font.FontFamily, 12, FontStyle.Regular)
        ' The longitude box is 86 px wide, 8 px wider than the latitude box. Its right edge at 225
        ' + 86 = 311 is the limit that the reform picture at x 314 leaves for this column.
        lblCommLon1.Width = 86
        lblCommLon1.Height = 19
        ' Row two at y 257 lines up with the standard and force QNH boxes on the right, so moving
        ' this row without them breaks the shared line.
        lblCommFunc2.Location = New Point(1, 257)
        lblCommFunc2.Font = New Font(lblCommFunc2.Font.FontFamily, 12, FontStyle.Regular)
        lblCommFunc2.Width = 67
        lblCommFunc2.Height = 19
        lblCommName2.Location = New Point(71, 257)
        lblCommName2.Font = New Font(lblCommName2.Font.FontFamily, 12, FontStyle.Regular)
        lblCommName2.Width = 78
        lblCommName2.Height = 19
        lblCommLat2.Location = New Point(152, 257)
        lblCommLat2.Font = New Font(lblCommLat2.Font.FontFamily, 12, FontStyle.Regular)
        lblCommLat2.Width = 78
        lblCommLat2.Height = 19
        lblCommLon2.Location = New Point(225, 257)
        lblCommLon2.Font = New Font(lblCommLon2.Font.FontFamily, 12, FontStyle.Regular)
        lblCommLon2.Width = 86
        lblCommLon2.Height = 19
        lblCommFunc3.Location = New Point(1, 280)
        lblCommFunc3.Font = New Font(lblCommFunc3.Font.FontFamily, 12, FontStyle.Regular)
        lblCommFunc3.Width = 67
        lblCommFunc3.Height = 19
        lblCommName3.Location = New Point(71, 280)
        lblCommName3.Font = New Font(lblCommName3.Font.FontFamily, 12, FontStyle.Regular)
        lblCommName3.Width = 78
        lblCommName3.Height = 19
        lblCommLat3.Location = New Point(152, 280)
        lblCommLat3.Font = New Font(lblCommLat3.Font.FontFamily, 12, FontStyle.Regular)
        lblCommLat3.Width = 78
        lblCommLat3.Height = 19
        lblCommLon3.Location = New Point(225, 280)
        lblCommLon3.Font = New Font(lblCommLon3.Font.FontFamily, 12, FontStyle.Regular)
        lblCommLon3.Width = 86
        lblCommLon3.Height = 19
        ' Row four at y 304 is 24 px below row three at 280. From row five at 327 onward, the rows
        ' sit beside the reform picture, which starts at y 326.
        lblCommFunc4.Location = New Point(1, 304)
        lblCommFunc4.Font = New Font(lblCommFunc4.Font.FontFamily, 12, FontStyle.Regular)
        lblCommFunc4.Width = 67
        lblCommFunc4.Height = 19
        lblCommName4.Location = New Point(71, 304)
        lblCommName4.Font = New Font(lblCommName4.Font.FontFamily, 12, FontStyle.Regular)
        lblCommName4.Width = 78
        lblCommName4.Height = 19
        lblCommLat4.Location = New Point(152, 304)
        lblCommLat4.Font = New Font(lblCommLat4.Font.FontFamily, 12, FontStyle.Regular)
        lblCommLat4.Width = 78
        lblCommLat4.Height = 19
        lblCommLon4.Location = New Point(225, 304)
        lblCommLon4.Font = New Font(lblCommLon4.Font.FontFamily, 12, FontStyle.Regular)
        lblCommLon4.Width = 86
        lblCommLon4.Height = 19
        lblCommFunc5.Location = New Point(1, 327)
        lblCommFunc5.Font = New Font(lblCommFunc5.Font.FontFamily, 12, FontStyle.Regular)
        lblCommFunc5.Width = 67
        lblCommFunc5.Height = 19
        lblCommName5.Location = New Point(71, 327)
        lblCommName5.Font = New Font(lblCommName5.Font.FontFamily, 12, FontStyle.Regular)
        lblCommName5.Width = 78
        lblCommName5.Height = 19
        lblCommLat5.Location = New Point(152, 327)
        lblCommLat5.Font = New Font(lblCommLat5.Font.FontFamily, 12, FontStyle.Regular)
        lblCommLat5.Width = 78
        lblCommLat5.Height = 19
        lblCommLon5.Location = New Point(225, 327)
        lblCommLon5.Font = New Font(lblCommLon5.Font.FontFamily, 12, FontStyle.Regular)
        lblCommLon5.Width = 86
        lblCommLon5.Height = 19
        lblCommFunc6.Location = New Point(1, 350)
        lblCommFunc6.Font = New Font(lblCommFunc6.Font.FontFamily, 12, FontStyle.Regular)
        lblCommFunc6.Width = 67
        lblCommFunc6.Height = 19
        lblCommName6.Location = New Point(71, 350)
        lblCommName6.Font = New Font(lblCommName6.Font.FontFamily, 12, FontStyle.Regular)
        lblCommName6.Width = 78
        lblCommName6.Height = 19
        lblCommLat6.Location = New Point(152, 350)
        lblCommLat6.Font = New Font(lblCommLat6.Font.FontFamily, 12, FontStyle.Regular)
        lblCommLat6.Width = 78
        lblCommLat6.Height = 19
        lblCommLon6.Location = New Point(225, 350)
        lblCommLon6.Font = New Font(lblCommLon6.Font.FontFamily, 12, FontStyle.Regular)
        lblCommLon6.Width = 86
        lblCommLon6.Height = 19
        lblCommFunc7.Location = New Point(1, 373)
        lblCommFunc7.Font = New Font(lblCommFunc7.Font.FontFamily, 12, FontStyle.Regular)
        lblCommFunc7.Width = 67
        lblCommFunc7.Height = 19
        lblCommName7.Location = New Point(71, 373)
        lblCommName7.Font = New Font(lblCommName7.Font.FontFamily, 12, FontStyle.Regular)
        lblCommName7.Width = 78
        lblCommName7.Height = 19
        lblCommLat7.Location = New Point(152, 373)
        lblCommLat7.Font = New Font(lblCommLat7.Font.FontFamily, 12, FontStyle.Regular)
        lblCommLat7.Width = 78
        lblCommLat7.Height = 19
        lblCommLon7.Location = New Point(225, 373)
        lblCommLon7.Font = New Font(lblCommLon7.Font.FontFamily, 12, FontStyle.Regular)
        lblCommLon7.Width = 86
        lblCommLon7.Height = 19
        lblCommFunc8.Location = New Point(1, 396)
        lblCommFunc8.Font = New Font(lblCommFunc8.Font.FontFamily, 12, FontStyle.Regular)
        lblCommFunc8.Width = 67
        lblCommFunc8.Height = 19
        lblCommName8.Location = New Point(71, 396)
        lblCommName8.Font = New Font(lblCommName8.Font.FontFamily, 12, FontStyle.Regular)
        lblCommName8.Width = 78
        lblCommName8.Height = 19
        lblCommLat8.Location = New Point(152, 396)
        lblCommLat8.Font = New Font(lblCommLat8.Font.FontFamily, 12, FontStyle.Regular)
        lblCommLat8.Width = 78
        lblCommLat8.Height = 19
        lblCommLon8.Location = New Point(225, 396)
        lblCommLon8.Font = New Font(lblCommLon8.Font.FontFamily, 12, FontStyle.Regular)
        lblCommLon8.Width = 86
        lblCommLon8.Height = 19
        ' Row nine at y 419 is the last contact row, and it ends at 419 + 19 = 438, which leaves
        ' 27 px before the bullseye line at 465.
        lblCommFunc9.Location = New Point(1, 419)
        lblCommFunc9.Font = New Font(lblCommFunc9.Font.FontFamily, 12, FontStyle.Regular)
        lblCommFunc9.Width = 67
        lblCommFunc9.Height = 19
        lblCommName9.Location = New Point(71, 419)
        lblCommName9.Font = New Font(lblCommName9.Font.FontFamily, 12, FontStyle.Regular)
        lblCommName9.Width = 78
        lblCommName9.Height = 19
        lblCommLat9.Location = New Point(152, 419)
        lblCommLat9.Font = New Font(lblCommLat9.Font.FontFamily, 12, FontStyle.Regular)
        lblCommLat9.Width = 78
        lblCommLat9.Height = 19
        lblCommLon9.Location = New Point(225, 419)
        lblCommLon9.Font = New Font(lblCommLon9.Font.FontFamily, 12, FontStyle.Regular)
        lblCommLon9.Width = 86
        lblCommLon9.Height = 19


        ' The bullseye line keeps the contact columns at x 1 and 152, so its name box spans the
        ' function and name columns: 1 + 148 ends at 149, just before 152.
        txtBullseye.Location = New Point(1, 465)
        ' The bullseye line at y 465 is 46 px, two row steps, below the last contact row at 419.
        ' This is the same gap as the one between the last flight row and the runway line.
        txtBullseye.Font = New Font(txtBullseye.Font.FontFamily, 12, FontStyle.Regular)
        txtBullseye.Width = 148
        txtBullseye.Height = 19
        lblCommBullLat.Location = New Point(152, 465)
        lblCommBullLat.Font = New Font(lblCommBullLat.Font.FontFamily, 12, FontStyle.Regular)
        lblCommBullLat.Width = 78
        lblCommBullLat.Height = 19
        ' The bullseye longitude starts at x 230, exactly where the bullseye latitude box ends
        ' (152 + 78), not at the contact longitude column at 225. It ends at 230 + 80 = 310,
        ' inside the 311 edge that the contact longitude boxes keep.
        lblCommBullLon.Location = New Point(230, 465)
        lblCommBullLon.Font = New Font(lblCommBullLon.Font.FontFamily, 12, FontStyle.Regular)
        lblCommBullLon.Width = 80
        lblCommBullLon.Height = 19

        'Speed
        txtSpdMedLvl.Location = New Point(96, 511)
        ' The speed row at y 511 is again 46 px below the bullseye line at 465. It sits beside the
        ' lower part of the reform picture, which ends at y 526.
        txtSpdMedLvl.Font = New Font(txtSpdMedLvl.Font.FontFamily, 12, FontStyle.Regular)
        ' The medium level box runs from x 96 to 156 (96 + 60), and the low level box starts 97 px
        ' later at 253.
        txtSpdMedLvl.Width = 60
        txtSpdMedLvl.Height = 19
        txtSpdLowLvl.Location = New Point(253, 511)
        txtSpdLowLvl.Font = New Font(txtSpdLowLvl.Font.FontFamily, 12, FontStyle.Regular)
        txtSpdLowLvl.Width = 59
        txtSpdLowLvl.Height = 19

        'Return Bullseye
        txtBlueSafeArea.Location = New Point(353, 813)
        ' The safe area boxes are 18 px tall, 1 px less than most fields in this method, which
        ' leaves 2 px around the 16 px of a 12 pt font at 96 DPI. Their rows at 813, 836 and 859
        ' step 23 px apart.
        txtBlueSafeArea.Font = New Font(txtBlueSafeArea.Font.FontFamily, 12, FontStyle.Regular)
        ' The blue column runs from x 353 to 438 (353 + 85), the same right edge as the first
        ' runway group above.
        txtBlueSafeArea.Width = 85
        txtBlueSafeArea.Height = 18
        txtBlueBlocks1.Location = New Point(353, 836)
        txtBlueBlocks1.Font = New Font(txtBlueBlocks1.Font.FontFamily, 12, FontStyle.Regular)
        txtBlueBlocks1.Width = 85
        txtBlueBlocks1.Height = 18
        txtBlueBlocks2.Location = New Point(353, 859)
        txtBlueBlocks2.Font = New Font(txtBlueBlocks2.Font.FontFamily, 12, FontStyle.Regular)
        txtBlueBlocks2.Width = 85
        txtBlueBlocks2.Height = 18
        ' The red column starts at x 523, 85 px after the blue column ends at 438, and its 83 px
        ' width brings it to x 606.
        txtRedSafeArea.Location = New Point(523, 813)
        txtRedSafeArea.Font = New Font(txtRedSafeArea.Font.FontFamily, 12, FontStyle.Regular)
        txtRedSafeArea.Width = 83
        txtRedSafeArea.Height = 18
        txtRedBlocks1.Location = New Point(523, 836)
        txtRedBlocks1.Font = New Font(txtRedBlocks1.Font.FontFamily, 12, FontStyle.Regular)
        txtRedBlocks1.Width = 83
        txtRedBlocks1.Height = 18
        txtRedBlocks2.Location = New Point(523, 859)
        txtRedBlocks2.Font = New Font(txtRedBlocks2.Font.FontFamily, 12, FontStyle.Regular)
        txtRedBlocks2.Width = 83
        txtRedBlocks2.Height = 18

        ' The hard deck box sits one 23 px step below the last block row (859 + 23 = 882). It
        ' starts at x 441, 3 px after the blue column ends at 438, so it runs under the gap and
        ' the whole red column out to x 607.
        txtHardDeck.Location = New Point(441, 882)
        txtHardDeck.Font = New Font(txtHardDeck.Font.FontFamily, 12, FontStyle.Regular)
        txtHardDeck.Width = 166
        txtHardDeck.Height = 18

        ' The reform picture spans x 314 to 606 and y 326 to 526, beside the contact rows and the
        ' speed row. The contact longitude column ends at 225 + 86 = 311 and the low level speed
        ' box at 253 + 59 = 312. Widening either one past x 314 puts it under the picture.
        picReformPlan.Location = New Point(314, 326)
        picReformPlan.Width = 292
        picReformPlan.Height = 200
        ' The holding picture spans x 1 to 607 and y 558 to 762, between the speed row and the
        ' safe area boxes at 813. The pictures get no font because they only show an image.
        picHoldingPlan.Location = New Point(1, 558)
        ' The holding picture starts 28 px below the speed row's bottom edge (511 + 19 = 530), and
        ' its bottom at 762 leaves 51 px before the first safe area row at 813.
        picHoldingPlan.Width = 606
        picHoldingPlan.Height = 204

    End Sub


End Class
