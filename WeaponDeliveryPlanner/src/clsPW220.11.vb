Partial Public Class clsPW220

    ''' <summary>
    ''' Returns the burn in whole pounds. FuelIndex must lie from 0 to 12, and the tables have a row
    ''' every 0.5. DragIndex must lie from 0 to 400, with table columns at 0, 50, 100, 150, 200, 300
    ''' and 400. A FuelIndex or DragIndex outside those ranges, or a NaN FuelIndex, matches no
    ''' branch, so the function returns 0 rather than raising an error. Every intermediate Double is
    ''' rounded to the nearest whole number when it is stored in iRtrn, with halves going to the
    ''' even number.
    ''' </summary>
    Function ABFuelUsed(ByVal FuelIndex As Double, ByVal DragIndex As Integer, ByVal ISA_Dev As Integer) As Integer
        'Primary Fuel Burn Data (Vne) in Lbs
        Dim iRtrn As Integer

        ' int0 through int400 each hold how far DragIndex lies across one column gap, from 0 up to
        ' just under 1. Each one is set and read only inside its own drag range.
        Dim int0 As Double
        ' int100 is named for the upper column of its gap, not the lower. It serves drags 51 to
        ' 99, measured from the 50 column, so it runs from 0.02 to 0.98 in steps of 0.02. No
        ' variable is named int50, because int0 already covers the gap from 0 to 50.
        Dim int100 As Double
        ' int150 serves drags 101 to 149 and is measured from the 100 column over a width of 50.
        ' DragIndex 101 gives 0.02 and DragIndex 149 gives 0.98, and neither end reaches a column,
        ' because the exact tests catch 100 and 150.
        Dim int150 As Double
        ' int200 serves drags 151 to 199 and is measured from the 150 column over a width of 50.
        ' Example: DragIndex 190 gives (190 - 150) / 50 = 0.8.
        Dim int200 As Double
        ' int300 serves drags 201 to 299 over a width of 100, so it runs from 0.01 to 0.99.
        ' Example: DragIndex 225 gives exactly 0.25, which binary holds without error, so blends
        ' at that drag carry no representation error.
        Dim int300 As Double
        ' int400 serves drags 301 to 399 over a width of 100. DragIndex 399 gives 0.99, so at
        ' exact fuel breakpoints the blend never quite reaches the 400 column; only the exact
        ' DragIndex 400 test reads TBL_F400 alone.
        Dim int400 As Double
        ' Holds the fuel fraction within one 0.5 row for the exact-column branches. It runs from
        ' just above 0 to just under 1 and is recomputed in every branch before it is read.
        Dim ExtInterAmount As Double

        ' Dim (24) gives 25 slots, 0 to 24, because VB takes the upper bound inclusively. Slot i
        ' holds the burn for FuelIndex i * 0.5, so slot 24 is FuelIndex 12. The number in each
        ' name is the drag column the table serves.
        Dim TBL_F0(24) As Integer
        ' TBL_F50 has three roles: it is read alone when DragIndex is exactly 50, it is the
        ' heavier column in the blend for drags 1 to 49, and it is the lighter column in the blend
        ' for drags 51 to 99.
        Dim TBL_F50(24) As Integer
        ' TBL_F100 is read alone at DragIndex 100, is the heavier column for drags 51 to 99, and
        ' is the lighter column for drags 101 to 149.
        Dim TBL_F100(24) As Integer
        ' TBL_F150 is read alone at DragIndex 150, is the heavier column for drags 101 to 149, and
        ' is the lighter column for drags 151 to 199.
        Dim TBL_F150(24) As Integer
        ' TBL_F200 is read alone at DragIndex 200 and is the heavier column for drags 151 to 199.
        ' It is also the lighter column for drags 201 to 299, where the gap to the next column
        ' doubles to 100.
        Dim TBL_F200(24) As Integer
        ' TBL_F300 is read alone at DragIndex 300, is the heavier column for drags 201 to 299, and
        ' is the lighter column for drags 301 to 399.
        Dim TBL_F300(24) As Integer
        ' TBL_F400 has no column above it. It is only ever read alone at DragIndex 400 or used as
        ' the heavier column for drags 301 to 399.
        Dim TBL_F400(24) As Integer

        ' Row 0 is 0 in every table. So FuelIndex 0 returns 0 at any drag, and the temperature
        ' correction keeps it 0.
        TBL_F0(0) = 0
        ' In TBL_F0 every odd slot is the average of its two even neighbours, rounded up when that
        ' average ends in .5. Slot 1 is (0 + 140) / 2 = 70, and slot 3 is (140 + 285) / 2 = 212.5,
        ' written here as 213. A half-row interpolation therefore stays within half a pound of a
        ' straight line drawn across the whole unit of FuelIndex.
        TBL_F0(1) = 70
        TBL_F0(2) = 140
        TBL_F0(3) = 213
        TBL_F0(4) = 285
        TBL_F0(5) = 353
        TBL_F0(6) = 420
        ' Slots 6 to 8 climb by 65 each, while slots 8 to 10 climb by 75 each. So the drag-0 burn
        ' per whole FuelIndex is 130 between FuelIndex 3 and 4 and 150 between 4 and 5, and the
        ' slope changes at FuelIndex 4.
        TBL_F0(7) = 485
        TBL_F0(8) = 550
        TBL_F0(9) = 625
        TBL_F0(10) = 700
        TBL_F0(11) = 770
        ' From slot 10 to slot 16 every step is exactly 70. Between FuelIndex 5 and 8 the drag-0
        ' burn is therefore a straight line of 140 per whole FuelIndex, and 840 here equals 12 *
        ' 70.
        TBL_F0(12) = 840
        TBL_F0(13) = 910
        TBL_F0(14) = 980
        TBL_F0(15) = 1050
        TBL_F0(16) = 1120
        TBL_F0(17) = 1185
        TBL_F0(18) = 1250
        TBL_F0(19) = 1325
        ' From slot 20 (FuelIndex 10, value 1400) up to slot 24 every step is again 70, so at drag
        ' 0 FuelIndex 10 to 12 rises a steady 140 per whole unit.
        TBL_F0(20) = 1400
        TBL_F0(21) = 1470
        TBL_F0(22) = 1540
        TBL_F0(23) = 1610
        ' 1680 is the largest TBL_F0 entry, so no drag-0 lookup exceeds it before the temperature
        ' correction.
        TBL_F0(24) = 1680


        ' At every row each table is at least as large as the table for the lower drag. Example
        ' for slot 24: 1680, 1953, 2225, 2438, 2650, 3180, 3200. A blend across drag at an exact
        ' row therefore lies between the two columns it mixes.
        TBL_F50(0) = 0
        ' Slot 1 of TBL_F50 is 15 above slot 1 of TBL_F0 (85 against 70). At the exact FuelIndex
        ' 0.5, each drag unit from 1 to 49 therefore adds 15 / 50 = 0.3 pounds to 70.
        TBL_F50(1) = 85
        TBL_F50(2) = 170
        TBL_F50(3) = 254
        TBL_F50(4) = 338
        ' Slot 5 holds 411, half a pound below the average of 338 and 485. Every other odd slot in
        ' TBL_F50 sits on that average or half a pound above it, so this one row rounds the other
        ' way.
        TBL_F50(5) = 411
        TBL_F50(6) = 485
        TBL_F50(7) = 558
        TBL_F50(8) = 630
        TBL_F50(9) = 710
        TBL_F50(10) = 790
        TBL_F50(11) = 868
        TBL_F50(12) = 945
        TBL_F50(13) = 1030
        ' Slots 12 to 14 rise by 85 each (945, 1030, 1115), steeper than the 78 and 77 steps just
        ' below. At drag 50 the burn per whole FuelIndex therefore jumps from 155 to 170 at
        ' FuelIndex 6.
        TBL_F50(14) = 1115
        TBL_F50(15) = 1198
        TBL_F50(16) = 1280
        TBL_F50(17) = 1363
        TBL_F50(18) = 1445
        TBL_F50(19) = 1529
        TBL_F50(20) = 1613
        TBL_F50(21) = 1698
        TBL_F50(22) = 1783
        TBL_F50(23) = 1868
        ' The gap between TBL_F0 and TBL_F50 widens at every slot, from 15 at slot 1 to 273 at
        ' slot 24. The same DragIndex between 1 and 49 therefore moves the result far more at high
        ' FuelIndex than at low.
        TBL_F50(24) = 1953

        ' Values rise with every slot, so interpolating between neighbouring slots always yields a
        ' value from the lower slot to the upper one.
        TBL_F100(0) = 0
        ' Slots 0 to 2 of TBL_F100 step by exactly 100, so at drag 100 the burn up to FuelIndex 1
        ' is 200 per whole FuelIndex. Example: FuelIndex 0.25 gives 0 + 100 * 0.5 = 50.
        TBL_F100(1) = 100
        TBL_F100(2) = 200
        TBL_F100(3) = 295
        ' Slot 4 (FuelIndex 2) is 390, after two steps of 95. From slot 4 to slot 8 the steps
        ' shrink to 80 each (470, 550, 630, 710).
        TBL_F100(4) = 390
        TBL_F100(5) = 470
        TBL_F100(6) = 550
        TBL_F100(7) = 630
        TBL_F100(8) = 710
        TBL_F100(9) = 795
        TBL_F100(10) = 880
        TBL_F100(11) = 965
        TBL_F100(12) = 1050
        ' At slot 13 the step widens to 100 (1050 to 1150), after steps of 85 for every slot from
        ' 8 to 12, so the drag-100 slope changes at FuelIndex 6.
        TBL_F100(13) = 1150
        TBL_F100(14) = 1250
        TBL_F100(15) = 1345
        TBL_F100(16) = 1440
        TBL_F100(17) = 1540
        TBL_F100(18) = 1640
        TBL_F100(19) = 1733
        ' Slot 19 holds 1733, half a pound above the average of 1640 and 1825. The two half steps
        ' around it are 93 and 92, while the steps on either side of this pair are 100.
        TBL_F100(20) = 1825
        TBL_F100(21) = 1925
        TBL_F100(22) = 2025
        TBL_F100(23) = 2125
        ' Slots 20 to 24 rise by exactly 100, so at drag 100 FuelIndex 10 to 12 is a straight
        ' line. Example: FuelIndex 11.25 gives 2025 + 100 * 0.5 = 2075.
        TBL_F100(24) = 2225

        TBL_F150(0) = 0
        ' Slot 1 of TBL_F150 is 108, the average 107.5 of 0 and 215 rounded up. Example: at drag
        ' 150, FuelIndex 0.25 gives 0 + 108 * 0.5 = 54.
        TBL_F150(1) = 108
        TBL_F150(2) = 215
        TBL_F150(3) = 323
        TBL_F150(4) = 430
        ' Slot 5 is 523, only 93 above slot 4, after four half steps of 107 or 108. At drag 150
        ' the burn per whole FuelIndex therefore falls from 215 to 185 across FuelIndex 2.
        TBL_F150(5) = 523
        TBL_F150(6) = 615
        TBL_F150(7) = 710
        TBL_F150(8) = 805
        TBL_F150(9) = 905
        TBL_F150(10) = 1005
        TBL_F150(11) = 1100
        TBL_F150(12) = 1195
        ' From slot 12 to slot 16 every step is 105 (1195, 1300, 1405, 1510, 1615), so at drag 150
        ' FuelIndex 6 to 8 is a straight line of 210 per whole unit.
        TBL_F150(13) = 1300
        TBL_F150(14) = 1405
        TBL_F150(15) = 1510
        TBL_F150(16) = 1615
        TBL_F150(17) = 1718
        TBL_F150(18) = 1820
        TBL_F150(19) = 1920
        TBL_F150(20) = 2020
        TBL_F150(21) = 2123
        TBL_F150(22) = 2225
        TBL_F150(23) = 2331
        ' Slot 23 holds 2331, half a pound below the average of 2225 and 2438, so the lower half
        ' row rises 106 and the upper one 107.
        TBL_F150(24) = 2438

        TBL_F200(0) = 0
        ' Slots 0 to 2 of TBL_F200 step by 115 each, so at drag 200 the burn up to FuelIndex 1 is
        ' 230 per whole FuelIndex.
        TBL_F200(1) = 115
        TBL_F200(2) = 230
        ' Slots 3 and 4 step by 120 (350, 470), the largest steps in TBL_F200, before the steps
        ' drop to 105 for slots 5 and 6 (575, 680). The drag-200 column is therefore steepest
        ' between FuelIndex 1 and 2.
        TBL_F200(3) = 350
        TBL_F200(4) = 470
        TBL_F200(5) = 575
        TBL_F200(6) = 680
        TBL_F200(7) = 790
        TBL_F200(8) = 900
        ' Around FuelIndex 4.5 the steps are 115 each (900, 1015, 1130). For most of its length
        ' TBL_F200 moves in pairs of equal steps of 105, 110 or 115.
        TBL_F200(9) = 1015
        TBL_F200(10) = 1130
        TBL_F200(11) = 1235
        TBL_F200(12) = 1340
        TBL_F200(13) = 1450
        TBL_F200(14) = 1560
        TBL_F200(15) = 1675
        TBL_F200(16) = 1790
        TBL_F200(17) = 1895
        TBL_F200(18) = 2000
        ' Slot 19 holds 2108, the average 2107.5 of 2000 and 2215 rounded up, so its half steps
        ' are 108 and 107.
        TBL_F200(19) = 2108
        TBL_F200(20) = 2215
        TBL_F200(21) = 2320
        TBL_F200(22) = 2425
        TBL_F200(23) = 2538
        ' At slot 24 the next column, TBL_F300, is 530 higher, so at FuelIndex 12 each drag unit
        ' from 201 to 299 adds 5.3 pounds to 2650.
        TBL_F200(24) = 2650

        ' Slots 22 to 24 all hold 3180. At drag 300, any FuelIndex from 11 to 12 therefore returns
        ' 3180. Between 200 and 300 above FuelIndex 11, only the 200 column still grows.
        TBL_F300(0) = 0
        ' At slot 1 TBL_F300 is only 5 above TBL_F200 (120 against 115), but at slot 22 it is 755
        ' above. The 200-to-300 drag blend therefore barely matters at low FuelIndex and dominates
        ' near FuelIndex 11.
        TBL_F300(1) = 120
        TBL_F300(2) = 240
        TBL_F300(3) = 368
        TBL_F300(4) = 495
        ' Slot 5 holds 638, the average 637.5 rounded up. The half steps around FuelIndex 2.5 are
        ' 143 and 142, against 128 and 127 below.
        TBL_F300(5) = 638
        TBL_F300(6) = 780
        TBL_F300(7) = 925
        TBL_F300(8) = 1070
        TBL_F300(9) = 1220
        TBL_F300(10) = 1370
        TBL_F300(11) = 1515
        TBL_F300(12) = 1660
        TBL_F300(13) = 1805
        TBL_F300(14) = 1950
        ' Slots 14 to 16 step by 155 (1950, 2105, 2260), the widest half steps in TBL_F300 before
        ' the final pair of 160.
        TBL_F300(15) = 2105
        TBL_F300(16) = 2260
        TBL_F300(17) = 2410
        TBL_F300(18) = 2560
        TBL_F300(19) = 2710
        TBL_F300(20) = 2860
        ' Slots 20 to 22 step by 160 each and then stop, so at drag 300 the burn climbs fastest
        ' just before it flattens at 3180.
        TBL_F300(21) = 3020
        TBL_F300(22) = 3180
        TBL_F300(23) = 3180
        ' In the 300-to-400 blend this flat run meets TBL_F400, which is flat at 3200 from slot
        ' 20. From FuelIndex 11 up, the two columns therefore differ by a constant 20.
        TBL_F300(24) = 3180

        ' Slots 20 to 24 all hold 3200. At drag 400, any FuelIndex from 10 to 12 therefore returns
        ' 3200, and the 300 to 400 blend flattens toward that value.
        TBL_F400(0) = 0
        ' TBL_F400 starts only 5 and 10 above TBL_F300 at slots 1 and 2 (125 and 250 against 120
        ' and 240).
        TBL_F400(1) = 125
        TBL_F400(2) = 250
        TBL_F400(3) = 380
        TBL_F400(4) = 510
        ' Slots 4 to 6 step by 165 each (510, 675, 840), a jump from the 130 steps just below.
        TBL_F400(5) = 675
        TBL_F400(6) = 840
        TBL_F400(7) = 1000
        TBL_F400(8) = 1160
        TBL_F400(9) = 1330
        ' From slot 8 to slot 16 every step is 170, so at drag 400 FuelIndex 4 to 8 is a straight
        ' line of 340 per whole unit. Slot 10 here is FuelIndex 5.
        TBL_F400(10) = 1500
        TBL_F400(11) = 1670
        TBL_F400(12) = 1840
        TBL_F400(13) = 2010
        TBL_F400(14) = 2180
        TBL_F400(15) = 2350
        TBL_F400(16) = 2520
        TBL_F400(17) = 2680
        TBL_F400(18) = 2840
        ' Slots 18 to 20 step by 180 each, the largest steps in TBL_F400, just before the column
        ' flattens at 3200.
        TBL_F400(19) = 3020
        TBL_F400(20) = 3200
        TBL_F400(21) = 3200
        TBL_F400(22) = 3200
        TBL_F400(23) = 3200
        ' 3200 is the largest entry in any of the seven tables.
        TBL_F400(24) = 3200

        ' Each exact column value uses one table and interpolates only along fuel. Each open range
        ' between two columns blends the two neighbouring tables by drag. The ranges do not
        ' overlap, so the order of these ElseIf tests does not change the result. They do have to
        ' stay contiguous, or some drags would fall through and return 0.
        If DragIndex = 0 Then
            ' The fuel branches alternate between an exact breakpoint and the open interval above
            ' it: = 0, (0, 0.5), = 0.5, (0.5, 1) and so on up to = 12. Together they cover every
            ' value from 0 to 12 with no gap. Multiples of 0.5 are exact in binary, so the
            ' equality tests hit reliably.
            If FuelIndex = 0 Then 'Drag O Fuel 0
                ' FuelIndex 0 reads slot 0 directly. A value only just above 0, such as the Double
                ' result of 0.1 + 0.2 - 0.3, skips this test and takes the next branch, where the
                ' fraction is tiny and the stored result is still 0.
                iRtrn = TBL_F0(0)
            ElseIf FuelIndex > 0 And FuelIndex < 0.5 Then 'Drag O Fuel 0 to 0.5
                ' (FuelIndex - 0) / 0.5 turns the offset above the lower breakpoint into a
                ' fraction of the 0.5 row width. It stays strictly between 0 and 1 because both
                ' ends are caught by the equality branches.
                ExtInterAmount = (FuelIndex - 0) / 0.5
                ' T(i) - (T(i) - T(i+1)) * f is the same as T(i) + (T(i+1) - T(i)) * f. Example:
                ' FuelIndex 0.25 gives 0 + 70 * 0.5 = 35.
                iRtrn = TBL_F0(0) - ((TBL_F0(0) - TBL_F0(1)) * ExtInterAmount)
            ElseIf FuelIndex = 0.5 Then 'Drag O Fuel 0.5
                ' The slot is always twice the fuel breakpoint: 0.5 maps to 1, 1 maps to 2, and 12
                ' maps to 24.
                iRtrn = TBL_F0(1)
            ElseIf FuelIndex > 0.5 And FuelIndex < 1 Then 'Drag 0 Fuel 0.5 to 1
                ExtInterAmount = (FuelIndex - 0.5) / 0.5
                ' Example: FuelIndex 0.75 gives 70 + 70 * 0.5 = 105.
                iRtrn = TBL_F0(1) - ((TBL_F0(1) - TBL_F0(2)) * ExtInterAmount)
            ElseIf FuelIndex = 1 Then  'Drag O Fuel 1
                ' FuelIndex 1 reads slot 2 (140). A FuelIndex a hair under 1, such as ten
                ' additions of 0.1, misses this test and falls in the 0.5 to 1 branch. That branch
                ' gives just under 140, which is stored as 140, so inputs near a breakpoint do not
                ' jump.
                iRtrn = TBL_F0(2)
            ElseIf FuelIndex > 1 And FuelIndex < 1.5 Then 'Drag 0 Fuel 1 to 1.5
                ExtInterAmount = (FuelIndex - 1) / 0.5
                ' Example: FuelIndex 1.25 gives 140 + 73 * 0.5 = 176.5. Storing that in the
                ' Integer gives 176, because halves round to the even number.
                iRtrn = TBL_F0(2) - ((TBL_F0(2) - TBL_F0(3)) * ExtInterAmount)
            ElseIf FuelIndex = 1.5 Then 'Drag 0 Fuel 1.5
                iRtrn = TBL_F0(3)
            ElseIf FuelIndex > 1.5 And FuelIndex < 2 Then 'Drag 0 Fuel 1.5 to 2
                ExtInterAmount = (FuelIndex - 1.5) / 0.5
                ' Example: FuelIndex 1.75 gives 213 + 72 * 0.5 = 249.
                iRtrn = TBL_F0(3) - ((TBL_F0(3) - TBL_F0(4)) * ExtInterAmount)
            ElseIf FuelIndex = 2 Then 'Drag 0 Fuel 2
                iRtrn = TBL_F0(4)
            ElseIf FuelIndex > 2 And FuelIndex < 2.5 Then 'Drag 0 Fuel 2 to 2.5
                ' Example: FuelIndex 2.2 gives a fraction of about 0.4. TBL_F0(4) - TBL_F0(5) is
                ' -68, so subtracting -68 * 0.4 adds 27.2 to 285, giving 312.2, stored as 312.
                ExtInterAmount = (FuelIndex - 2) / 0.5
                iRtrn = TBL_F0(4) - ((TBL_F0(4) - TBL_F0(5)) * ExtInterAmount)
            ElseIf FuelIndex = 2.5 Then  'Drag 0 fuel 2.5
                iRtrn = TBL_F0(5)
            ElseIf FuelIndex > 2.5 And FuelIndex < 3 Then 'Drag 0 Fuel 2.5 to 3
                ' Example: FuelIndex 2.75 gives a fraction of exactly 0.5, so 353 + 67 * 0.5 =
                ' 386.5, stored as 386 because 386 is the even neighbour.
                ExtInterAmount = (FuelIndex - 2.5) / 0.5
                iRtrn = TBL_F0(5) - ((TBL_F0(5) - TBL_F0(6)) * ExtInterAmount)
            ElseIf FuelIndex = 3 Then  'Drag 0 Fuel 3
                iRtrn = TBL_F0(6)
            ElseIf FuelIndex > 3 And FuelIndex < 3.5 Then 'Drag 0 Fuel 3 to 3.5
                ' Example: FuelIndex 3.1 gives a fraction of about 0.2, so 420 + 65 * 0.2 = 433.
                ExtInterAmount = (FuelIndex - 3) / 0.5
                iRtrn = TBL_F0(6) - ((TBL_F0(6) - TBL_F0(7)) * ExtInterAmount)
            ElseIf FuelIndex = 3.5 Then  'Drag 0 Fuel 3.5
                iRtrn = TBL_F0(7)
            ElseIf FuelIndex > 3.5 And FuelIndex < 4 Then 'Drag 0 Fuel 3.5 to 4
                ' Example: FuelIndex 3.9 gives a fraction of about 0.8, so 485 + 65 * 0.8 = 537.
                ExtInterAmount = (FuelIndex - 3.5) / 0.5
                iRtrn = TBL_F0(7) - ((TBL_F0(7) - TBL_F0(8)) * ExtInterAmount)
            ElseIf FuelIndex = 4 Then  'Drag 0 Fuel 4
                iRtrn = TBL_F0(8)
            ElseIf FuelIndex > 4 And FuelIndex < 4.5 Then 'Drag 0 Fuel 4 to 4.5
                ' Example: FuelIndex 4.25 gives 550 + 75 * 0.5 = 587.5, stored as 588, the even
                ' neighbour.
                ExtInterAmount = (FuelIndex - 4) / 0.5
                iRtrn = TBL_F0(8) - ((TBL_F0(8) - TBL_F0(9)) * ExtInterAmount)
            ElseIf FuelIndex = 4.5 Then  'Drag 0 Fuel 4.5
                iRtrn = TBL_F0(9)
            ElseIf FuelIndex > 4.5 And FuelIndex < 5 Then 'Drag 0 Fuel 4.5 to 5
                ExtInterAmount = (FuelIndex - 4.5) / 0.5
                ' Example: FuelIndex 4.6 gives a fraction just under 0.2 through binary error, so
                ' 625 + 75 * f comes to 639.99999… The Integer store rounds that to 640, which
                ' absorbs the error.
                iRtrn = TBL_F0(9) - ((TBL_F0(9) - TBL_F0(10)) * ExtInterAmount)
            ElseIf FuelIndex = 5 Then  'Drag 0 Fuel 5
                iRtrn = TBL_F0(10)
            ElseIf FuelIndex > 5 And FuelIndex < 5.5 Then 'Drag 0 Fuel 5 to 5.5
                ' Example: FuelIndex 5.25 gives 700 + 70 * 0.5 = 735.
                ExtInterAmount = (FuelIndex - 5) / 0.5
                iRtrn = TBL_F0(10) - ((TBL_F0(10) - TBL_F0(11)) * ExtInterAmount)
            ElseIf FuelIndex = 5.5 Then  'Drag 0 Fuel 5.5
                iRtrn = TBL_F0(11)
            ElseIf FuelIndex > 5.5 And FuelIndex < 6 Then 'Drag 0 Fuel 5.5 to 6
                ' Example: FuelIndex 5.8 gives a fraction of about 0.6, so 770 + 70 * 0.6 = 812.
                ExtInterAmount = (FuelIndex - 5.5) / 0.5
                iRtrn = TBL_F0(11) - ((TBL_F0(11) - TBL_F0(12)) * ExtInterAmount)
            ElseIf FuelIndex = 6 Then  'Drag 0 Fuel 6
                iRtrn = TBL_F0(12)
            ElseIf FuelIndex > 6 And FuelIndex < 6.5 Then 'Drag 0 Fuel 6 to 6.5
                ' Example: FuelIndex 6.4 gives a fraction of about 0.8, so 840 + 70 * 0.8 = 896.
                ExtInterAmount = (FuelIndex - 6) / 0.5
                iRtrn = TBL_F0(12) - ((TBL_F0(12) - TBL_F0(13)) * ExtInterAmount)
            ElseIf FuelIndex = 6.5 Then  'Drag 0 Fuel 6.5
                iRtrn = TBL_F0(13)
            ElseIf FuelIndex > 6.5 And FuelIndex < 7 Then 'Drag 0 Fuel 6.5 to 7
                ' Example: FuelIndex 6.75 gives 910 + 70 * 0.5 = 945.
                ExtInterAmount = (FuelIndex - 6.5) / 0.5
                iRtrn = TBL_F0(13) - ((TBL_F0(13) - TBL_F0(14)) * ExtInterAmount)
            ElseIf FuelIndex = 7 Then  'Drag 0 Fuel 7
                iRtrn = TBL_F0(14)
            ElseIf FuelIndex > 7 And FuelIndex < 7.5 Then 'Drag 0 Fuel 7 to 7.5
                ' Example: FuelIndex 7.3 gives a fraction of about 0.6, so 980 + 70 * 0.6 = 1022.
                ExtInterAmount = (FuelIndex - 7) / 0.5
                iRtrn = TBL_F0(14) - ((TBL_F0(14) - TBL_F0(15)) * ExtInterAmount)
            ElseIf FuelIndex = 7.5 Then  'Drag 0 Fuel 7.5
                iRtrn = TBL_F0(15)
            ElseIf FuelIndex > 7.5 And FuelIndex < 8 Then 'Drag 0 Fuel 7.5 to 8
                ' Example: FuelIndex 7.6 gives a fraction of about 0.2, so 1050 + 70 * 0.2 = 1064.
                ExtInterAmount = (FuelIndex - 7.5) / 0.5
                iRtrn = TBL_F0(15) - ((TBL_F0(15) - TBL_F0(16)) * ExtInterAmount)
            ElseIf FuelIndex = 8 Then  'Drag 0 Fuel 8
                iRtrn = TBL_F0(16)
            ElseIf FuelIndex > 8 And FuelIndex < 8.5 Then 'Drag 0 Fuel 8 to 8.5
                ' Example: FuelIndex 8.25 gives 1120 + 65 * 0.5 = 1152.5, stored as 1152. The 65
                ' steps at slots 16 to 18 make this row flatter than its neighbours.
                ExtInterAmount = (FuelIndex - 8) / 0.5
                iRtrn = TBL_F0(16) - ((TBL_F0(16) - TBL_F0(17)) * ExtInterAmount)
            ElseIf FuelIndex = 8.5 Then  'Drag 0 Fuel 8.5
                iRtrn = TBL_F0(17)
            ElseIf FuelIndex > 8.5 And FuelIndex < 9 Then 'Drag 0 Fuel 8.5 to 9
                ' Example: FuelIndex 8.75 gives 1185 + 65 * 0.5 = 1217.5, stored as 1218.
                ExtInterAmount = (FuelIndex - 8.5) / 0.5
                iRtrn = TBL_F0(17) - ((TBL_F0(17) - TBL_F0(18)) * ExtInterAmount)
            ElseIf FuelIndex = 9 Then  'Drag 0 Fuel 9
                iRtrn = TBL_F0(18)
            ElseIf FuelIndex > 9 And FuelIndex < 9.5 Then 'Drag 0 Fuel 9 to 9.5
                ' Example: FuelIndex 9.25 gives 1250 + 75 * 0.5 = 1287.5, stored as 1288.
                ExtInterAmount = (FuelIndex - 9) / 0.5
                iRtrn = TBL_F0(18) - ((TBL_F0(18) - TBL_F0(19)) * ExtInterAmount)
            ElseIf FuelIndex = 9.5 Then  'Drag 0 Fuel 9.5
                iRtrn = TBL_F0(19)
            ElseIf FuelIndex > 9.5 And FuelIndex < 10 Then 'Drag 0 Fuel 9.5 to 10
                ExtInterAmount = (FuelIndex - 9.5) / 0.5
                ' Example: FuelIndex 9.75 gives 1325 + 75 * 0.5 = 1362.5, which is stored as 1362.
                iRtrn = TBL_F0(19) - ((TBL_F0(19) - TBL_F0(20)) * ExtInterAmount)
            ElseIf FuelIndex = 10 Then  'Drag 0 Fuel 10
                iRtrn = TBL_F0(20)
            ElseIf FuelIndex > 10 And FuelIndex < 10.5 Then 'Drag 0 Fuel 10 to 10.5
                ' Example: FuelIndex 10.2 gives a fraction of about 0.4, so 1400 + 70 * 0.4 =
                ' 1428.
                ExtInterAmount = (FuelIndex - 10) / 0.5
                iRtrn = TBL_F0(20) - ((TBL_F0(20) - TBL_F0(21)) * ExtInterAmount)
            ElseIf FuelIndex = 10.5 Then  'Drag 0 Fuel 10.5
                iRtrn = TBL_F0(21)
            ElseIf FuelIndex > 10.5 And FuelIndex < 11 Then 'Drag 0 Fuel 10.5 to 11
                ' Example: FuelIndex 10.75 gives 1470 + 70 * 0.5 = 1505.
                ExtInterAmount = (FuelIndex - 10.5) / 0.5
                iRtrn = TBL_F0(21) - ((TBL_F0(21) - TBL_F0(22)) * ExtInterAmount)
            ElseIf FuelIndex = 11 Then  'Drag 0 Fuel 11
                iRtrn = TBL_F0(22)
            ElseIf FuelIndex > 11 And FuelIndex < 11.5 Then 'Drag 0 Fuel 11 to 11.5
                ' Example: FuelIndex 11.1 gives a fraction of about 0.2, so 1540 + 70 * 0.2 =
                ' 1554.
                ExtInterAmount = (FuelIndex - 11) / 0.5
                iRtrn = TBL_F0(22) - ((TBL_F0(22) - TBL_F0(23)) * ExtInterAmount)
            ElseIf FuelIndex = 11.5 Then  'Drag 0 Fuel 11.5
                iRtrn = TBL_F0(23)
            ElseIf FuelIndex > 11.5 And FuelIndex < 12 Then 'Drag 0 Fuel 11.5 to 12
                ExtInterAmount = (FuelIndex - 11.5) / 0.5
                ' Example: FuelIndex 11.9 gives a fraction of about 0.8, so 1610 + 70 * 0.8 is
                ' about 1666.
                iRtrn = TBL_F0(23) - ((TBL_F0(23) - TBL_F0(24)) * ExtInterAmount)
            ElseIf FuelIndex = 12 Then  'Drag 0 Fuel 12
                ' 12 is the last breakpoint. Any larger FuelIndex matches no branch and the
                ' function returns 0.
                iRtrn = TBL_F0(24)
            End If

        ElseIf DragIndex > 0 And DragIndex < 50 Then

            ' VB "/" always does floating division, even with an Integer DragIndex. So int0 takes
            ' fractions such as 20 / 50 = 0.4. Changing it to "\" would do integer division and
            ' give 0 for every drag from 1 to 49, which would always return the drag 0 column.
            int0 = (DragIndex - 0) / 50

            ' Both columns are 0 at fuel 0, so no blend is needed and the lower table's slot 0 is
            ' used directly.
            If FuelIndex = 0 Then 'Drag Inter 0-50
                iRtrn = TBL_F0(0)
            ElseIf FuelIndex > 0 And FuelIndex < 0.5 Then
                ' Every Interpolate call passes its arguments in the same order: lower fuel
                ' breakpoint, row width 0.5, FuelIndex, lighter column at the lower slot, heavier
                ' column at the lower slot, lighter column at the upper slot, heavier column at
                ' the upper slot, drag fraction. Swapping any pair mixes the wrong cells.
                iRtrn = Interpolate(0, 0.5, FuelIndex, TBL_F0(0), TBL_F50(0), TBL_F0(1), TBL_F50(1), int0)
            ElseIf FuelIndex = 0.5 Then
                ' At an exact fuel breakpoint only drag needs blending. Example: DragIndex 25
                ' gives int0 0.5, so 70 + 15 * 0.5 = 77.5, stored as 78.
                iRtrn = TBL_F0(1) + ((TBL_F50(1) - TBL_F0(1)) * int0)
            ElseIf FuelIndex > 0.5 And FuelIndex < 1 Then
                ' The open-interval branches pass both FuelIndex and int0 to Interpolate. The
                ' exact-breakpoint branches blend drag inline and never call it, so within this
                ' function a change to Interpolate affects only the open fuel intervals of the six
                ' blend ranges.
                iRtrn = Interpolate(0.5, 0.5, FuelIndex, TBL_F0(1), TBL_F50(1), TBL_F0(2), TBL_F50(2), int0)
            ElseIf FuelIndex = 1 Then
                ' Example: FuelIndex 1 with DragIndex 25 gives 140 + 30 * 0.5 = 155.
                iRtrn = TBL_F0(2) + ((TBL_F50(2) - TBL_F0(2)) * int0)
            ElseIf FuelIndex > 1 And FuelIndex < 1.5 Then
                ' The slot numbers passed are always twice the first argument, and the next slot
                ' up. Fuel breakpoint 1 pairs slots 2 and 3, here the cells 140, 170, 213 and 254.
                iRtrn = Interpolate(1, 0.5, FuelIndex, TBL_F0(2), TBL_F50(2), TBL_F0(3), TBL_F50(3), int0)
            ElseIf FuelIndex = 1.5 Then
                ' Example: DragIndex 30 gives int0 0.6, so 213 + 41 * 0.6 = 237.6, stored as 238.
                iRtrn = TBL_F0(3) + ((TBL_F50(3) - TBL_F0(3)) * int0)
            ElseIf FuelIndex > 1.5 And FuelIndex < 2 Then
                iRtrn = Interpolate(1.5, 0.5, FuelIndex, TBL_F0(3), TBL_F50(3), TBL_F0(4), TBL_F50(4), int0)
            ElseIf FuelIndex = 2 Then
                ' Example: DragIndex 40 gives int0 0.8, so 285 + 53 * 0.8 = 327.4, stored as 327.
                iRtrn = TBL_F0(4) + ((TBL_F50(4) - TBL_F0(4)) * int0)
            ElseIf FuelIndex > 2 And FuelIndex < 2.5 Then
                iRtrn = Interpolate(2, 0.5, FuelIndex, TBL_F0(4), TBL_F50(4), TBL_F0(5), TBL_F50(5), int0)
            ElseIf FuelIndex = 2.5 Then
                ' Example: DragIndex 5 gives int0 0.1, so 353 + 58 * 0.1 = 358.8, stored as 359.
                iRtrn = TBL_F0(5) + ((TBL_F50(5) - TBL_F0(5)) * int0)
            ElseIf FuelIndex > 2.5 And FuelIndex < 3 Then
                iRtrn = Interpolate(2.5, 0.5, FuelIndex, TBL_F0(5), TBL_F50(5), TBL_F0(6), TBL_F50(6), int0)
            ElseIf FuelIndex = 3 Then
                ' Example: DragIndex 49 gives int0 0.98, so 420 + 65 * 0.98 = 483.7, stored as
                ' 484. That is one pound short of the 485 that DragIndex 50 reads at this
                ' FuelIndex.
                iRtrn = TBL_F0(6) + ((TBL_F50(6) - TBL_F0(6)) * int0)
            ElseIf FuelIndex > 3 And FuelIndex < 3.5 Then
                iRtrn = Interpolate(3, 0.5, FuelIndex, TBL_F0(6), TBL_F50(6), TBL_F0(7), TBL_F50(7), int0)
            ElseIf FuelIndex = 3.5 Then
                ' Example: DragIndex 1 gives int0 0.02, so 485 + 73 * 0.02 = 486.46, stored as
                ' 486.
                iRtrn = TBL_F0(7) + ((TBL_F50(7) - TBL_F0(7)) * int0)
            ElseIf FuelIndex > 3.5 And FuelIndex < 4 Then
                iRtrn = Interpolate(3.5, 0.5, FuelIndex, TBL_F0(7), TBL_F50(7), TBL_F0(8), TBL_F50(8), int0)
            ElseIf FuelIndex = 4 Then
                ' Example: DragIndex 25 gives 550 + 80 * 0.5 = 590.
                iRtrn = TBL_F0(8) + ((TBL_F50(8) - TBL_F0(8)) * int0)
            ElseIf FuelIndex > 4 And FuelIndex < 4.5 Then
                iRtrn = Interpolate(4, 0.5, FuelIndex, TBL_F0(8), TBL_F50(8), TBL_F0(9), TBL_F50(9), int0)
            ElseIf FuelIndex = 4.5 Then
                ' Example: DragIndex 20 gives int0 0.4, so 625 + 85 * 0.4 = 659.
                iRtrn = TBL_F0(9) + ((TBL_F50(9) - TBL_F0(9)) * int0)
            ElseIf FuelIndex > 4.5 And FuelIndex < 5 Then
                iRtrn = Interpolate(4.5, 0.5, FuelIndex, TBL_F0(9), TBL_F50(9), TBL_F0(10), TBL_F50(10), int0)
            ElseIf FuelIndex = 5 Then
                ' Example: DragIndex 25 gives 700 + 90 * 0.5 = 745.
                iRtrn = TBL_F0(10) + ((TBL_F50(10) - TBL_F0(10)) * int0)
            ElseIf FuelIndex > 5 And FuelIndex < 5.5 Then
                iRtrn = Interpolate(5, 0.5, FuelIndex, TBL_F0(10), TBL_F50(10), TBL_F0(11), TBL_F50(11), int0)
            ElseIf FuelIndex = 5.5 Then
                ' Example: DragIndex 10 gives int0 0.2, so 770 + 98 * 0.2 = 789.6, stored as 790.
                iRtrn = TBL_F0(11) + ((TBL_F50(11) - TBL_F0(11)) * int0)
            ElseIf FuelIndex > 5.5 And FuelIndex < 6 Then
                iRtrn = Interpolate(5.5, 0.5, FuelIndex, TBL_F0(11), TBL_F50(11), TBL_F0(12), TBL_F50(12), int0)
            ElseIf FuelIndex = 6 Then
                ' Example: DragIndex 10 gives int0 0.2, so 840 + 105 * 0.2 = 861.
                iRtrn = TBL_F0(12) + ((TBL_F50(12) - TBL_F0(12)) * int0)
            ElseIf FuelIndex > 6 And FuelIndex < 6.5 Then
                ' The four cells here are 840 and 945 at FuelIndex 6 and 910 and 1030 at FuelIndex
                ' 6.5, so the drag gap this call works across grows from 105 to 120 within the
                ' row.
                iRtrn = Interpolate(6, 0.5, FuelIndex, TBL_F0(12), TBL_F50(12), TBL_F0(13), TBL_F50(13), int0)
            ElseIf FuelIndex = 6.5 Then
                ' Example: DragIndex 25 gives 910 + 120 * 0.5 = 970.
                iRtrn = TBL_F0(13) + ((TBL_F50(13) - TBL_F0(13)) * int0)
            ElseIf FuelIndex > 6.5 And FuelIndex < 7 Then
                iRtrn = Interpolate(6.5, 0.5, FuelIndex, TBL_F0(13), TBL_F50(13), TBL_F0(14), TBL_F50(14), int0)
            ElseIf FuelIndex = 7 Then
                ' Example: DragIndex 30 gives int0 0.6, so 980 + 135 * 0.6 = 1061.
                iRtrn = TBL_F0(14) + ((TBL_F50(14) - TBL_F0(14)) * int0)
            ElseIf FuelIndex > 7 And FuelIndex < 7.5 Then
                iRtrn = Interpolate(7, 0.5, FuelIndex, TBL_F0(14), TBL_F50(14), TBL_F0(15), TBL_F50(15), int0)
            ElseIf FuelIndex = 7.5 Then
                ' Example: DragIndex 40 gives int0 0.8, so 1050 + 148 * 0.8 = 1168.4, stored as
                ' 1168.
                iRtrn = TBL_F0(15) + ((TBL_F50(15) - TBL_F0(15)) * int0)
            ElseIf FuelIndex > 7.5 And FuelIndex < 8 Then
                iRtrn = Interpolate(7.5, 0.5, FuelIndex, TBL_F0(15), TBL_F50(15), TBL_F0(16), TBL_F50(16), int0)
            ElseIf FuelIndex = 8 Then
                ' Example: DragIndex 25 gives 1120 + 160 * 0.5 = 1200.
                iRtrn = TBL_F0(16) + ((TBL_F50(16) - TBL_F0(16)) * int0)
            ElseIf FuelIndex > 8 And FuelIndex < 8.5 Then
                iRtrn = Interpolate(8, 0.5, FuelIndex, TBL_F0(16), TBL_F50(16), TBL_F0(17), TBL_F50(17), int0)
            ElseIf FuelIndex = 8.5 Then
                ' Example: DragIndex 15 gives int0 0.3, so 1185 + 178 * 0.3 = 1238.4, stored as
                ' 1238.
                iRtrn = TBL_F0(17) + ((TBL_F50(17) - TBL_F0(17)) * int0)
            ElseIf FuelIndex > 8.5 And FuelIndex < 9 Then
                iRtrn = Interpolate(8.5, 0.5, FuelIndex, TBL_F0(17), TBL_F50(17), TBL_F0(18), TBL_F50(18), int0)
            ElseIf FuelIndex = 9 Then
                ' Example: DragIndex 25 gives 1250 + 195 * 0.5 = 1347.5, stored as 1348, the even
                ' neighbour.
                iRtrn = TBL_F0(18) + ((TBL_F50(18) - TBL_F0(18)) * int0)
            ElseIf FuelIndex > 9 And FuelIndex < 9.5 Then
                iRtrn = Interpolate(9, 0.5, FuelIndex, TBL_F0(18), TBL_F50(18), TBL_F0(19), TBL_F50(19), int0)
            ElseIf FuelIndex = 9.5 Then
                ' Example: DragIndex 45 gives int0 0.9, so 1325 + 204 * 0.9 = 1508.6, stored as
                ' 1509.
                iRtrn = TBL_F0(19) + ((TBL_F50(19) - TBL_F0(19)) * int0)
            ElseIf FuelIndex > 9.5 And FuelIndex < 10 Then
                iRtrn = Interpolate(9.5, 0.5, FuelIndex, TBL_F0(19), TBL_F50(19), TBL_F0(20), TBL_F50(20), int0)
            ElseIf FuelIndex = 10 Then
                ' Example: DragIndex 25 gives 1400 + 213 * 0.5 = 1506.5, stored as 1506.
                iRtrn = TBL_F0(20) + ((TBL_F50(20) - TBL_F0(20)) * int0)
            ElseIf FuelIndex > 10 And FuelIndex < 10.5 Then
                iRtrn = Interpolate(10, 0.5, FuelIndex, TBL_F0(20), TBL_F50(20), TBL_F0(21), TBL_F50(21), int0)
            ElseIf FuelIndex = 10.5 Then
                ' Example: DragIndex 10 gives int0 0.2, so 1470 + 228 * 0.2 = 1515.6, stored as
                ' 1516.
                iRtrn = TBL_F0(21) + ((TBL_F50(21) - TBL_F0(21)) * int0)
            ElseIf FuelIndex > 10.5 And FuelIndex < 11 Then
                iRtrn = Interpolate(10.5, 0.5, FuelIndex, TBL_F0(21), TBL_F50(21), TBL_F0(22), TBL_F50(22), int0)
            ElseIf FuelIndex = 11 Then
                ' Example: DragIndex 20 gives int0 0.4, so 1540 + 243 * 0.4 = 1637.2, stored as
                ' 1637.
                iRtrn = TBL_F0(22) + ((TBL_F50(22) - TBL_F0(22)) * int0)
            ElseIf FuelIndex > 11 And FuelIndex < 11.5 Then
                iRtrn = Interpolate(11, 0.5, FuelIndex, TBL_F0(22), TBL_F50(22), TBL_F0(23), TBL_F50(23), int0)
            ElseIf FuelIndex = 11.5 Then
                ' Example: DragIndex 35 gives int0 0.7, so 1610 + 258 * 0.7 = 1790.6, stored as
                ' 1791.
                iRtrn = TBL_F0(23) + ((TBL_F50(23) - TBL_F0(23)) * int0)
            ElseIf FuelIndex > 11.5 And FuelIndex < 12 Then
                ' This is the last open interval in the range. Its cells are 1610 and 1868 at
                ' FuelIndex 11.5, and 1680 and 1953 at FuelIndex 12.
                iRtrn = Interpolate(11.5, 0.5, FuelIndex, TBL_F0(23), TBL_F50(23), TBL_F0(24), TBL_F50(24), int0)
            ElseIf FuelIndex = 12 Then
                ' Example: DragIndex 25 gives 1680 + 273 * 0.5 = 1816.5, stored as 1816. A
                ' FuelIndex above 12 returns 0 in this range too.
                iRtrn = TBL_F0(24) + ((TBL_F50(24) - TBL_F0(24)) * int0)
            End If

        ElseIf DragIndex = 50 Then
            ' Same pattern as drag 0, read from TBL_F50 only.
            If FuelIndex = 0 Then 'Drag 50 Fuel 0
                ' DragIndex exactly 50 enters neither the 1-to-49 blend nor the 51-to-99 blend, so
                ' at this drag no drag fraction is computed and only ExtInterAmount is used.
                iRtrn = TBL_F50(0)
            ElseIf FuelIndex > 0 And FuelIndex < 0.5 Then 'Drag 50 Fuel 0 to 0.5
                ExtInterAmount = (FuelIndex - 0) / 0.5
                ' Example: FuelIndex 0.25 gives 0 + 85 * 0.5 = 42.5, stored as 42.
                iRtrn = TBL_F50(0) - ((TBL_F50(0) - TBL_F50(1)) * ExtInterAmount)
            ElseIf FuelIndex = 0.5 Then 'Drag 50 Fuel 0.5
                iRtrn = TBL_F50(1)
            ElseIf FuelIndex > 0.5 And FuelIndex < 1 Then 'Drag 50 Fuel 0.5 to 1
                ExtInterAmount = (FuelIndex - 0.5) / 0.5
                ' Example: FuelIndex 0.75 gives 85 + 85 * 0.5 = 127.5, stored as 128.
                iRtrn = TBL_F50(1) - ((TBL_F50(1) - TBL_F50(2)) * ExtInterAmount)
            ElseIf FuelIndex = 1 Then  'Drag 50 Fuel 1
                iRtrn = TBL_F50(2)
            ElseIf FuelIndex > 1 And FuelIndex < 1.5 Then 'Drag 50 Fuel 1 to 1.5
                ' Example: FuelIndex 1.4 gives a fraction of about 0.8, so 170 + 84 * 0.8 = 237.2,
                ' stored as 237.
                ExtInterAmount = (FuelIndex - 1) / 0.5
                iRtrn = TBL_F50(2) - ((TBL_F50(2) - TBL_F50(3)) * ExtInterAmount)
            ElseIf FuelIndex = 1.5 Then 'Drag 50 Fuel 1.5
                iRtrn = TBL_F50(3)
            ElseIf FuelIndex > 1.5 And FuelIndex < 2 Then 'Drag 50 Fuel 1.5 to 2
                ' Example: FuelIndex 1.75 gives 254 + 84 * 0.5 = 296.
                ExtInterAmount = (FuelIndex - 1.5) / 0.5
                iRtrn = TBL_F50(3) - ((TBL_F50(3) - TBL_F50(4)) * ExtInterAmount)
            ElseIf FuelIndex = 2 Then 'Drag 50 Fuel 2
                iRtrn = TBL_F50(4)
            ElseIf FuelIndex > 2 And FuelIndex < 2.5 Then 'Drag 50 Fuel 2 to 2.5
                ' Example: FuelIndex 2.1 gives a fraction of about 0.2, so 338 + 73 * 0.2 = 352.6,
                ' stored as 353.
                ExtInterAmount = (FuelIndex - 2) / 0.5
                iRtrn = TBL_F50(4) - ((TBL_F50(4) - TBL_F50(5)) * ExtInterAmount)
            ElseIf FuelIndex = 2.5 Then  'Drag 50 fuel 2.5
                iRtrn = TBL_F50(5)
            ElseIf FuelIndex > 2.5 And FuelIndex < 3 Then 'Drag 50 Fuel 2.5 to 3
                ' Example: FuelIndex 2.75 gives 411 + 74 * 0.5 = 448.
                ExtInterAmount = (FuelIndex - 2.5) / 0.5
                iRtrn = TBL_F50(5) - ((TBL_F50(5) - TBL_F50(6)) * ExtInterAmount)
            ElseIf FuelIndex = 3 Then  'Drag 50 Fuel 3
                iRtrn = TBL_F50(6)
            ElseIf FuelIndex > 3 And FuelIndex < 3.5 Then 'Drag 50 Fuel 3 to 3.5
                ' Example: FuelIndex 3.25 gives 485 + 73 * 0.5 = 521.5, stored as 522.
                ExtInterAmount = (FuelIndex - 3) / 0.5
                iRtrn = TBL_F50(6) - ((TBL_F50(6) - TBL_F50(7)) * ExtInterAmount)
            ElseIf FuelIndex = 3.5 Then  'Drag 50 Fuel 3.5
                iRtrn = TBL_F50(7)
            ElseIf FuelIndex > 3.5 And FuelIndex < 4 Then 'Drag 50 Fuel 3.5 to 4
                ' Example: FuelIndex 3.75 gives 558 + 72 * 0.5 = 594.
                ExtInterAmount = (FuelIndex - 3.5) / 0.5
                iRtrn = TBL_F50(7) - ((TBL_F50(7) - TBL_F50(8)) * ExtInterAmount)
            ElseIf FuelIndex = 4 Then  'Drag 50 Fuel 4
                iRtrn = TBL_F50(8)
            ElseIf FuelIndex > 4 And FuelIndex < 4.5 Then 'Drag 50 Fuel 4 to 4.5
                ' Example: FuelIndex 4.25 gives 630 + 80 * 0.5 = 670.
                ExtInterAmount = (FuelIndex - 4) / 0.5
                iRtrn = TBL_F50(8) - ((TBL_F50(8) - TBL_F50(9)) * ExtInterAmount)
            ElseIf FuelIndex = 4.5 Then  'Drag 50 Fuel 4.5
                iRtrn = TBL_F50(9)
            ElseIf FuelIndex > 4.5 And FuelIndex < 5 Then 'Drag 50 Fuel 4.5 to 5
                ' Example: FuelIndex 4.75 gives 710 + 80 * 0.5 = 750.
                ExtInterAmount = (FuelIndex - 4.5) / 0.5
                iRtrn = TBL_F50(9) - ((TBL_F50(9) - TBL_F50(10)) * ExtInterAmount)
            ElseIf FuelIndex = 5 Then  'Drag 50 Fuel 5
                iRtrn = TBL_F50(10)
            ElseIf FuelIndex > 5 And FuelIndex < 5.5 Then 'Drag 50 Fuel 5 to 5.5
                ' Example: FuelIndex 5.25 gives 790 + 78 * 0.5 = 829.
                ExtInterAmount = (FuelIndex - 5) / 0.5
                iRtrn = TBL_F50(10) - ((TBL_F50(10) - TBL_F50(11)) * ExtInterAmount)
            ElseIf FuelIndex = 5.5 Then  'Drag 50 Fuel 5.5
                iRtrn = TBL_F50(11)
            ElseIf FuelIndex > 5.5 And FuelIndex < 6 Then 'Drag 50 Fuel 5.5 to 6
                ExtInterAmount = (FuelIndex - 5.5) / 0.5
                ' Example: FuelIndex 5.75 gives 868 + 77 * 0.5 = 906.5, stored as 906.
                iRtrn = TBL_F50(11) - ((TBL_F50(11) - TBL_F50(12)) * ExtInterAmount)
            ElseIf FuelIndex = 6 Then  'Drag 50 Fuel 6
                iRtrn = TBL_F50(12)
            ElseIf FuelIndex > 6 And FuelIndex < 6.5 Then 'Drag 50 Fuel 6 to 6.5
                ' Example: FuelIndex 6.25 gives 945 + 85 * 0.5 = 987.5, stored as 988.
                ExtInterAmount = (FuelIndex - 6) / 0.5
                iRtrn = TBL_F50(12) - ((TBL_F50(12) - TBL_F50(13)) * ExtInterAmount)
            ElseIf FuelIndex = 6.5 Then  'Drag 50 Fuel 6.5
                iRtrn = TBL_F50(13)
            ElseIf FuelIndex > 6.5 And FuelIndex < 7 Then 'Drag 50 Fuel 6.5 to 7
                ' Example: FuelIndex 6.75 gives 1030 + 85 * 0.5 = 1072.5, stored as 1072.
                ExtInterAmount = (FuelIndex - 6.5) / 0.5
                iRtrn = TBL_F50(13) - ((TBL_F50(13) - TBL_F50(14)) * ExtInterAmount)
            ElseIf FuelIndex = 7 Then  'Drag 50 Fuel 7
                iRtrn = TBL_F50(14)
            ElseIf FuelIndex > 7 And FuelIndex < 7.5 Then 'Drag 50 Fuel 7 to 7.5
                ' Example: FuelIndex 7.25 gives 1115 + 83 * 0.5 = 1156.5, stored as 1156.
                ExtInterAmount = (FuelIndex - 7) / 0.5
                iRtrn = TBL_F50(14) - ((TBL_F50(14) - TBL_F50(15)) * ExtInterAmount)
            ElseIf FuelIndex = 7.5 Then  'Drag 50 Fuel 7.5
                iRtrn = TBL_F50(15)
            ElseIf FuelIndex > 7.5 And FuelIndex < 8 Then 'Drag 50 Fuel 7.5 to 8
                ' Example: FuelIndex 7.75 gives 1198 + 82 * 0.5 = 1239.
                ExtInterAmount = (FuelIndex - 7.5) / 0.5
                iRtrn = TBL_F50(15) - ((TBL_F50(15) - TBL_F50(16)) * ExtInterAmount)
            ElseIf FuelIndex = 8 Then  'Drag 50 Fuel 8
                iRtrn = TBL_F50(16)
            ElseIf FuelIndex > 8 And FuelIndex < 8.5 Then 'Drag 50 Fuel 8 to 8.5
                ' Example: FuelIndex 8.25 gives 1280 + 83 * 0.5 = 1321.5, stored as 1322.
                ExtInterAmount = (FuelIndex - 8) / 0.5
                iRtrn = TBL_F50(16) - ((TBL_F50(16) - TBL_F50(17)) * ExtInterAmount)
            ElseIf FuelIndex = 8.5 Then  'Drag 50 Fuel 8.5
                iRtrn = TBL_F50(17)
            ElseIf FuelIndex > 8.5 And FuelIndex < 9 Then 'Drag 50 Fuel 8.5 to 9
                ' Example: FuelIndex 8.6 gives a fraction of about 0.2, so 1363 + 82 * 0.2 =
                ' 1379.4, stored as 1379.
                ExtInterAmount = (FuelIndex - 8.5) / 0.5
                iRtrn = TBL_F50(17) - ((TBL_F50(17) - TBL_F50(18)) * ExtInterAmount)
            ElseIf FuelIndex = 9 Then  'Drag 50 Fuel 9
                iRtrn = TBL_F50(18)
            ElseIf FuelIndex > 9 And FuelIndex < 9.5 Then 'Drag 50 Fuel 9 to 9.5
                ' Example: FuelIndex 9.25 gives 1445 + 84 * 0.5 = 1487.
                ExtInterAmount = (FuelIndex - 9) / 0.5
                iRtrn = TBL_F50(18) - ((TBL_F50(18) - TBL_F50(19)) * ExtInterAmount)
            ElseIf FuelIndex = 9.5 Then  'Drag 50 Fuel 9.5
                iRtrn = TBL_F50(19)
            ElseIf FuelIndex > 9.5 And FuelIndex < 10 Then 'Drag 50 Fuel 9.5 to 10
                ' Example: FuelIndex 9.9 gives a fraction of about 0.8, so 1529 + 84 * 0.8 =
                ' 1596.2, stored as 1596.
                ExtInterAmount = (FuelIndex - 9.5) / 0.5
                iRtrn = TBL_F50(19) - ((TBL_F50(19) - TBL_F50(20)) * ExtInterAmount)
            ElseIf FuelIndex = 10 Then  'Drag 50 Fuel 10
                iRtrn = TBL_F50(20)
            ElseIf FuelIndex > 10 And FuelIndex < 10.5 Then 'Drag 50 Fuel 10 to 10.5
                ' Example: FuelIndex 10.25 gives 1613 + 85 * 0.5 = 1655.5, stored as 1656.
                ExtInterAmount = (FuelIndex - 10) / 0.5
                iRtrn = TBL_F50(20) - ((TBL_F50(20) - TBL_F50(21)) * ExtInterAmount)
            ElseIf FuelIndex = 10.5 Then  'Drag 50 Fuel 10.5
                iRtrn = TBL_F50(21)
            ElseIf FuelIndex > 10.5 And FuelIndex < 11 Then 'Drag 50 Fuel 10.5 to 11
                ' Example: FuelIndex 10.75 gives 1698 + 85 * 0.5 = 1740.5, stored as 1740.
                ExtInterAmount = (FuelIndex - 10.5) / 0.5
                iRtrn = TBL_F50(21) - ((TBL_F50(21) - TBL_F50(22)) * ExtInterAmount)
            ElseIf FuelIndex = 11 Then  'Drag 50 Fuel 11
                iRtrn = TBL_F50(22)
            ElseIf FuelIndex > 11 And FuelIndex < 11.5 Then 'Drag 50 Fuel 11 to 11.5
                ' Example: FuelIndex 11.25 gives 1783 + 85 * 0.5 = 1825.5, stored as 1826.
                ExtInterAmount = (FuelIndex - 11) / 0.5
                iRtrn = TBL_F50(22) - ((TBL_F50(22) - TBL_F50(23)) * ExtInterAmount)
            ElseIf FuelIndex = 11.5 Then  'Drag 50 Fuel 11.5
                iRtrn = TBL_F50(23)
            ElseIf FuelIndex > 11.5 And FuelIndex < 12 Then 'Drag 50 Fuel 11.5 to 12
                ExtInterAmount = (FuelIndex - 11.5) / 0.5
                ' Example: FuelIndex 11.75 gives 1868 + 85 * 0.5 = 1910.5, stored as 1910.
                iRtrn = TBL_F50(23) - ((TBL_F50(23) - TBL_F50(24)) * ExtInterAmount)
            ElseIf FuelIndex = 12 Then  'Drag 50 Fuel 12
                iRtrn = TBL_F50(24)
            End If
        ElseIf DragIndex > 50 And DragIndex < 100 Then

            ' The drag offset is measured from the 50 column. DragIndex 75 gives 0.5, DragIndex 51
            ' gives 0.02, and DragIndex 99 gives 0.98.
            int100 = (DragIndex - 50) / 50
            ' The lighter column of this pair is TBL_F50, and its slot 0 is 0.
            If FuelIndex = 0 Then 'Drag Inter 50-100
                iRtrn = TBL_F50(0)
            ElseIf FuelIndex > 0 And FuelIndex < 0.5 Then
                ' The first open interval mixes the cells 0 and 0 at FuelIndex 0 with 85 and 100
                ' at FuelIndex 0.5.
                iRtrn = Interpolate(0, 0.5, FuelIndex, TBL_F50(0), TBL_F100(0), TBL_F50(1), TBL_F100(1), int100)
            ElseIf FuelIndex = 0.5 Then
                ' Example: DragIndex 60 gives int100 0.2, so 85 + 15 * 0.2 = 88.
                iRtrn = TBL_F50(1) + ((TBL_F100(1) - TBL_F50(1)) * int100)
            ElseIf FuelIndex > 0.5 And FuelIndex < 1 Then
                iRtrn = Interpolate(0.5, 0.5, FuelIndex, TBL_F50(1), TBL_F100(1), TBL_F50(2), TBL_F100(2), int100)
            ElseIf FuelIndex = 1 Then
                ' Example: DragIndex 75 gives int100 0.5, so 170 + 30 * 0.5 = 185.
                iRtrn = TBL_F50(2) + ((TBL_F100(2) - TBL_F50(2)) * int100)
            ElseIf FuelIndex > 1 And FuelIndex < 1.5 Then
                iRtrn = Interpolate(1, 0.5, FuelIndex, TBL_F50(2), TBL_F100(2), TBL_F50(3), TBL_F100(3), int100)
            ElseIf FuelIndex = 1.5 Then
                ' Example: DragIndex 90 gives int100 0.8, so 254 + 41 * 0.8 = 286.8, stored as
                ' 287.
                iRtrn = TBL_F50(3) + ((TBL_F100(3) - TBL_F50(3)) * int100)
            ElseIf FuelIndex > 1.5 And FuelIndex < 2 Then
                iRtrn = Interpolate(1.5, 0.5, FuelIndex, TBL_F50(3), TBL_F100(3), TBL_F50(4), TBL_F100(4), int100)
            ElseIf FuelIndex = 2 Then
                ' Example: DragIndex 70 gives int100 0.4, so 338 + 52 * 0.4 = 358.8, stored as
                ' 359.
                iRtrn = TBL_F50(4) + ((TBL_F100(4) - TBL_F50(4)) * int100)
            ElseIf FuelIndex > 2 And FuelIndex < 2.5 Then
                iRtrn = Interpolate(2, 0.5, FuelIndex, TBL_F50(4), TBL_F100(4), TBL_F50(5), TBL_F100(5), int100)
            ElseIf FuelIndex = 2.5 Then
                ' Example: DragIndex 55 gives int100 0.1, so 411 + 59 * 0.1 = 416.9, stored as
                ' 417.
                iRtrn = TBL_F50(5) + ((TBL_F100(5) - TBL_F50(5)) * int100)
            ElseIf FuelIndex > 2.5 And FuelIndex < 3 Then
                iRtrn = Interpolate(2.5, 0.5, FuelIndex, TBL_F50(5), TBL_F100(5), TBL_F50(6), TBL_F100(6), int100)
            ElseIf FuelIndex = 3 Then
                ' Example: DragIndex 75 gives 485 + 65 * 0.5 = 517.5, stored as 518.
                iRtrn = TBL_F50(6) + ((TBL_F100(6) - TBL_F50(6)) * int100)
            ElseIf FuelIndex > 3 And FuelIndex < 3.5 Then
                iRtrn = Interpolate(3, 0.5, FuelIndex, TBL_F50(6), TBL_F100(6), TBL_F50(7), TBL_F100(7), int100)
            ElseIf FuelIndex = 3.5 Then
                ' Example: DragIndex 65 gives int100 0.3, so 558 + 72 * 0.3 = 579.6, stored as
                ' 580.
                iRtrn = TBL_F50(7) + ((TBL_F100(7) - TBL_F50(7)) * int100)
            ElseIf FuelIndex > 3.5 And FuelIndex < 4 Then
                iRtrn = Interpolate(3.5, 0.5, FuelIndex, TBL_F50(7), TBL_F100(7), TBL_F50(8), TBL_F100(8), int100)
            ElseIf FuelIndex = 4 Then
                ' Example: DragIndex 99 gives int100 0.98, so 630 + 80 * 0.98 = 708.4, stored as
                ' 708. That is two pounds short of the 710 that DragIndex 100 reads at this
                ' FuelIndex.
                iRtrn = TBL_F50(8) + ((TBL_F100(8) - TBL_F50(8)) * int100)
            ElseIf FuelIndex > 4 And FuelIndex < 4.5 Then
                iRtrn = Interpolate(4, 0.5, FuelIndex, TBL_F50(8), TBL_F100(8), TBL_F50(9), TBL_F100(9), int100)
            ElseIf FuelIndex = 4.5 Then
                ' Example: DragIndex 75 gives 710 + 85 * 0.5 = 752.5, stored as 752.
                iRtrn = TBL_F50(9) + ((TBL_F100(9) - TBL_F50(9)) * int100)
            ElseIf FuelIndex > 4.5 And FuelIndex < 5 Then
                iRtrn = Interpolate(4.5, 0.5, FuelIndex, TBL_F50(9), TBL_F100(9), TBL_F50(10), TBL_F100(10), int100)
            ElseIf FuelIndex = 5 Then
                ' Example: DragIndex 60 gives int100 0.2, so 790 + 90 * 0.2 = 808.
                iRtrn = TBL_F50(10) + ((TBL_F100(10) - TBL_F50(10)) * int100)
            ElseIf FuelIndex > 5 And FuelIndex < 5.5 Then
                iRtrn = Interpolate(5, 0.5, FuelIndex, TBL_F50(10), TBL_F100(10), TBL_F50(11), TBL_F100(11), int100)
            ElseIf FuelIndex = 5.5 Then
                ' Example: DragIndex 80 gives int100 0.6, so 868 + 97 * 0.6 = 926.2, stored as
                ' 926.
                iRtrn = TBL_F50(11) + ((TBL_F100(11) - TBL_F50(11)) * int100)
            ElseIf FuelIndex > 5.5 And FuelIndex < 6 Then
                iRtrn = Interpolate(5.5, 0.5, FuelIndex, TBL_F50(11), TBL_F100(11), TBL_F50(12), TBL_F100(12), int100)
            ElseIf FuelIndex = 6 Then
                ' Example: DragIndex 75 gives 945 + 105 * 0.5 = 997.5, stored as 998.
                iRtrn = TBL_F50(12) + ((TBL_F100(12) - TBL_F50(12)) * int100)
            ElseIf FuelIndex > 6 And FuelIndex < 6.5 Then
                iRtrn = Interpolate(6, 0.5, FuelIndex, TBL_F50(12), TBL_F100(12), TBL_F50(13), TBL_F100(13), int100)
            ElseIf FuelIndex = 6.5 Then
                ' Example: DragIndex 85 gives int100 0.7, so 1030 + 120 * 0.7 = 1114.
                iRtrn = TBL_F50(13) + ((TBL_F100(13) - TBL_F50(13)) * int100)
            ElseIf FuelIndex > 6.5 And FuelIndex < 7 Then
                iRtrn = Interpolate(6.5, 0.5, FuelIndex, TBL_F50(13), TBL_F100(13), TBL_F50(14), TBL_F100(14), int100)
            ElseIf FuelIndex = 7 Then
                ' Example: DragIndex 52 gives int100 0.04, so 1115 + 135 * 0.04 = 1120.4, stored
                ' as 1120.
                iRtrn = TBL_F50(14) + ((TBL_F100(14) - TBL_F50(14)) * int100)
            ElseIf FuelIndex > 7 And FuelIndex < 7.5 Then
                iRtrn = Interpolate(7, 0.5, FuelIndex, TBL_F50(14), TBL_F100(14), TBL_F50(15), TBL_F100(15), int100)
            ElseIf FuelIndex = 7.5 Then
                ' Example: DragIndex 75 gives 1198 + 147 * 0.5 = 1271.5, stored as 1272.
                iRtrn = TBL_F50(15) + ((TBL_F100(15) - TBL_F50(15)) * int100)
            ElseIf FuelIndex > 7.5 And FuelIndex < 8 Then
                iRtrn = Interpolate(7.5, 0.5, FuelIndex, TBL_F50(15), TBL_F100(15), TBL_F50(16), TBL_F100(16), int100)
            ElseIf FuelIndex = 8 Then
                ' Example: DragIndex 70 gives int100 0.4, so 1280 + 160 * 0.4 = 1344.
                iRtrn = TBL_F50(16) + ((TBL_F100(16) - TBL_F50(16)) * int100)
            ElseIf FuelIndex > 8 And FuelIndex < 8.5 Then
                iRtrn = Interpolate(8, 0.5, FuelIndex, TBL_F50(16), TBL_F100(16), TBL_F50(17), TBL_F100(17), int100)
            ElseIf FuelIndex = 8.5 Then
                ' Example: DragIndex 95 gives int100 0.9, so 1363 + 177 * 0.9 = 1522.3, stored as
                ' 1522.
                iRtrn = TBL_F50(17) + ((TBL_F100(17) - TBL_F50(17)) * int100)
            ElseIf FuelIndex > 8.5 And FuelIndex < 9 Then
                iRtrn = Interpolate(8.5, 0.5, FuelIndex, TBL_F50(17), TBL_F100(17), TBL_F50(18), TBL_F100(18), int100)
            ElseIf FuelIndex = 9 Then
                ' Example: DragIndex 75 gives 1445 + 195 * 0.5 = 1542.5, stored as 1542.
                iRtrn = TBL_F50(18) + ((TBL_F100(18) - TBL_F50(18)) * int100)
            ElseIf FuelIndex > 9 And FuelIndex < 9.5 Then
                iRtrn = Interpolate(9, 0.5, FuelIndex, TBL_F50(18), TBL_F100(18), TBL_F50(19), TBL_F100(19), int100)
            ElseIf FuelIndex = 9.5 Then
                ' Example: DragIndex 60 gives int100 0.2, so 1529 + 204 * 0.2 = 1569.8, stored as
                ' 1570.
                iRtrn = TBL_F50(19) + ((TBL_F100(19) - TBL_F50(19)) * int100)
            ElseIf FuelIndex > 9.5 And FuelIndex < 10 Then
                iRtrn = Interpolate(9.5, 0.5, FuelIndex, TBL_F50(19), TBL_F100(19), TBL_F50(20), TBL_F100(20), int100)
            ElseIf FuelIndex = 10 Then
                ' Example: DragIndex 80 gives int100 0.6, so 1613 + 212 * 0.6 = 1740.2, stored as
                ' 1740.
                iRtrn = TBL_F50(20) + ((TBL_F100(20) - TBL_F50(20)) * int100)
            ElseIf FuelIndex > 10 And FuelIndex < 10.5 Then
                iRtrn = Interpolate(10, 0.5, FuelIndex, TBL_F50(20), TBL_F100(20), TBL_F50(21), TBL_F100(21), int100)
            ElseIf FuelIndex = 10.5 Then
                ' Example: DragIndex 75 gives 1698 + 227 * 0.5 = 1811.5, stored as 1812.
                iRtrn = TBL_F50(21) + ((TBL_F100(21) - TBL_F50(21)) * int100)
            ElseIf FuelIndex > 10.5 And FuelIndex < 11 Then
                iRtrn = Interpolate(10.5, 0.5, FuelIndex, TBL_F50(21), TBL_F100(21), TBL_F50(22), TBL_F100(22), int100)
            ElseIf FuelIndex = 11 Then
                ' Example: DragIndex 90 gives int100 0.8, so 1783 + 242 * 0.8 = 1976.6, stored as
                ' 1977.
                iRtrn = TBL_F50(22) + ((TBL_F100(22) - TBL_F50(22)) * int100)
            ElseIf FuelIndex > 11 And FuelIndex < 11.5 Then
                iRtrn = Interpolate(11, 0.5, FuelIndex, TBL_F50(22), TBL_F100(22), TBL_F50(23), TBL_F100(23), int100)
            ElseIf FuelIndex = 11.5 Then
                ' Example: DragIndex 55 gives int100 0.1, so 1868 + 257 * 0.1 = 1893.7, stored as
                ' 1894.
                iRtrn = TBL_F50(23) + ((TBL_F100(23) - TBL_F50(23)) * int100)
            ElseIf FuelIndex > 11.5 And FuelIndex < 12 Then
                ' The last open interval mixes 1868 and 2125 at FuelIndex 11.5 with 1953 and 2225
                ' at FuelIndex 12.
                iRtrn = Interpolate(11.5, 0.5, FuelIndex, TBL_F50(23), TBL_F100(23), TBL_F50(24), TBL_F100(24), int100)
            ElseIf FuelIndex = 12 Then
                ' Example: DragIndex 75 gives 1953 + 272 * 0.5 = 2089.
                iRtrn = TBL_F50(24) + ((TBL_F100(24) - TBL_F50(24)) * int100)
            End If

        ElseIf DragIndex = 100 Then
            ' Same pattern as drag 0, read from TBL_F100 only.
            If FuelIndex = 0 Then 'Drag 100 Fuel 0
                iRtrn = TBL_F100(0)
            ElseIf FuelIndex > 0 And FuelIndex < 0.5 Then 'Drag 100 Fuel 0 to 0.5
                ' Example: FuelIndex 0.1 gives a fraction of about 0.2, so 0 + 100 * 0.2 = 20.
                ExtInterAmount = (FuelIndex - 0) / 0.5
                iRtrn = TBL_F100(0) - ((TBL_F100(0) - TBL_F100(1)) * ExtInterAmount)
            ElseIf FuelIndex = 0.5 Then 'Drag 100 Fuel 0.5
                iRtrn = TBL_F100(1)
            ElseIf FuelIndex > 0.5 And FuelIndex < 1 Then 'Drag 100 Fuel 0.5 to 1
                ExtInterAmount = (FuelIndex - 0.5) / 0.5
                ' Example: FuelIndex 0.6 gives a fraction of about 0.2, so 100 + 100 * 0.2 comes
                ' to 120 after rounding.
                iRtrn = TBL_F100(1) - ((TBL_F100(1) - TBL_F100(2)) * ExtInterAmount)
            ElseIf FuelIndex = 1 Then  'Drag 100 Fuel 1
                iRtrn = TBL_F100(2)
            ElseIf FuelIndex > 1 And FuelIndex < 1.5 Then 'Drag 100 Fuel 1 to 1.5
                ' Example: FuelIndex 1.25 gives 200 + 95 * 0.5 = 247.5, stored as 248.
                ExtInterAmount = (FuelIndex - 1) / 0.5
                iRtrn = TBL_F100(2) - ((TBL_F100(2) - TBL_F100(3)) * ExtInterAmount)
            ElseIf FuelIndex = 1.5 Then 'Drag 100 Fuel 1.5
                iRtrn = TBL_F100(3)
            ElseIf FuelIndex > 1.5 And FuelIndex < 2 Then 'Drag 100 Fuel 1.5 to 2
                ' Example: FuelIndex 1.75 gives 295 + 95 * 0.5 = 342.5, stored as 342.
                ExtInterAmount = (FuelIndex - 1.5) / 0.5
                iRtrn = TBL_F100(3) - ((TBL_F100(3) - TBL_F100(4)) * ExtInterAmount)
            ElseIf FuelIndex = 2 Then 'Drag 100 Fuel 2
                iRtrn = TBL_F100(4)
            ElseIf FuelIndex > 2 And FuelIndex < 2.5 Then 'Drag 100 Fuel 2 to 2.5
                ' Example: FuelIndex 2.25 gives 390 + 80 * 0.5 = 430.
                ExtInterAmount = (FuelIndex - 2) / 0.5
                iRtrn = TBL_F100(4) - ((TBL_F100(4) - TBL_F100(5)) * ExtInterAmount)
            ElseIf FuelIndex = 2.5 Then  'Drag 100 fuel 2.5
                iRtrn = TBL_F100(5)
            ElseIf FuelIndex > 2.5 And FuelIndex < 3 Then 'Drag 100 Fuel 2.5 to 3
                ' Example: FuelIndex 2.75 gives 470 + 80 * 0.5 = 510.
                ExtInterAmount = (FuelIndex - 2.5) / 0.5
                iRtrn = TBL_F100(5) - ((TBL_F100(5) - TBL_F100(6)) * ExtInterAmount)
            ElseIf FuelIndex = 3 Then  'Drag 100 Fuel 3
                iRtrn = TBL_F100(6)
            ElseIf FuelIndex > 3 And FuelIndex < 3.5 Then 'Drag 100 Fuel 3 to 3.5
                ' Example: FuelIndex 3.2 gives a fraction of about 0.4, so 550 + 80 * 0.4 = 582.
                ExtInterAmount = (FuelIndex - 3) / 0.5
                iRtrn = TBL_F100(6) - ((TBL_F100(6) - TBL_F100(7)) * ExtInterAmount)
            ElseIf FuelIndex = 3.5 Then  'Drag 100 Fuel 3.5
                iRtrn = TBL_F100(7)
            ElseIf FuelIndex > 3.5 And FuelIndex < 4 Then 'Drag 100 Fuel 3.5 to 4
                ' Example: FuelIndex 3.75 gives 630 + 80 * 0.5 = 670.
                ExtInterAmount = (FuelIndex - 3.5) / 0.5
                iRtrn = TBL_F100(7) - ((TBL_F100(7) - TBL_F100(8)) * ExtInterAmount)
            ElseIf FuelIndex = 4 Then  'Drag 100 Fuel 4
                iRtrn = TBL_F100(8)
            ElseIf FuelIndex > 4 And FuelIndex < 4.5 Then 'Drag 100 Fuel 4 to 4.5
                ' Example: FuelIndex 4.25 gives 710 + 85 * 0.5 = 752.5, stored as 752.
                ExtInterAmount = (FuelIndex - 4) / 0.5
                iRtrn = TBL_F100(8) - ((TBL_F100(8) - TBL_F100(9)) * ExtInterAmount)
            ElseIf FuelIndex = 4.5 Then  'Drag 100 Fuel 4.5
                iRtrn = TBL_F100(9)
            ElseIf FuelIndex > 4.5 And FuelIndex < 5 Then 'Drag 100 Fuel 4.5 to 5
                ' Example: FuelIndex 4.75 gives 795 + 85 * 0.5 = 837.5, stored as 838.
                ExtInterAmount = (FuelIndex - 4.5) / 0.5
                iRtrn = TBL_F100(9) - ((TBL_F100(9) - TBL_F100(10)) * ExtInterAmount)
            ElseIf FuelIndex = 5 Then  'Drag 100 Fuel 5
                iRtrn = TBL_F100(10)
            ElseIf FuelIndex > 5 And FuelIndex < 5.5 Then 'Drag 100 Fuel 5 to 5.5
                ' Example: FuelIndex 5.25 gives 880 + 85 * 0.5 = 922.5, stored as 922.
                ExtInterAmount = (FuelIndex - 5) / 0.5
                iRtrn = TBL_F100(10) - ((TBL_F100(10) - TBL_F100(11)) * ExtInterAmount)
            ElseIf FuelIndex = 5.5 Then  'Drag 100 Fuel 5.5
                iRtrn = TBL_F100(11)
            ElseIf FuelIndex > 5.5 And FuelIndex < 6 Then 'Drag 100 Fuel 5.5 to 6
                ' Example: FuelIndex 5.75 gives 965 + 85 * 0.5 = 1007.5, stored as 1008.
                ExtInterAmount = (FuelIndex - 5.5) / 0.5
                iRtrn = TBL_F100(11) - ((TBL_F100(11) - TBL_F100(12)) * ExtInterAmount)
            ElseIf FuelIndex = 6 Then  'Drag 100 Fuel 6
                iRtrn = TBL_F100(12)
            ElseIf FuelIndex > 6 And FuelIndex < 6.5 Then 'Drag 100 Fuel 6 to 6.5
                ' Example: FuelIndex 6.25 gives 1050 + 100 * 0.5 = 1100.
                ExtInterAmount = (FuelIndex - 6) / 0.5
                iRtrn = TBL_F100(12) - ((TBL_F100(12) - TBL_F100(13)) * ExtInterAmount)
            ElseIf FuelIndex = 6.5 Then  'Drag 100 Fuel 6.5
                iRtrn = TBL_F100(13)
            ElseIf FuelIndex > 6.5 And FuelIndex < 7 Then 'Drag 100 Fuel 6.5 to 7
                ' Example: FuelIndex 6.9 gives a fraction of about 0.8, so 1150 + 100 * 0.8 =
                ' 1230.
                ExtInterAmount = (FuelIndex - 6.5) / 0.5
                iRtrn = TBL_F100(13) - ((TBL_F100(13) - TBL_F100(14)) * ExtInterAmount)
            ElseIf FuelIndex = 7 Then  'Drag 100 Fuel 7
                iRtrn = TBL_F100(14)
            ElseIf FuelIndex > 7 And FuelIndex < 7.5 Then 'Drag 100 Fuel 7 to 7.5
                ExtInterAmount = (FuelIndex - 7) / 0.5
                ' Example: FuelIndex 7.25 gives 1250 + 95 * 0.5 = 1297.5, stored as 1298.
                iRtrn = TBL_F100(14) - ((TBL_F100(14) - TBL_F100(15)) * ExtInterAmount)
            ElseIf FuelIndex = 7.5 Then  'Drag 100 Fuel 7.5
                iRtrn = TBL_F100(15)
            ElseIf FuelIndex > 7.5 And FuelIndex < 8 Then 'Drag 100 Fuel 7.5 to 8
                ' Example: FuelIndex 7.75 gives 1345 + 95 * 0.5 = 1392.5, stored as 1392.
                ExtInterAmount = (FuelIndex - 7.5) / 0.5
                iRtrn = TBL_F100(15) - ((TBL_F100(15) - TBL_F100(16)) * ExtInterAmount)
            ElseIf FuelIndex = 8 Then  'Drag 100 Fuel 8
                iRtrn = TBL_F100(16)
            ElseIf FuelIndex > 8 And FuelIndex < 8.5 Then 'Drag 100 Fuel 8 to 8.5
                ' Example: FuelIndex 8.25 gives 1440 + 100 * 0.5 = 1490.
                ExtInterAmount = (FuelIndex - 8) / 0.5
                iRtrn = TBL_F100(16) - ((TBL_F100(16) - TBL_F100(17)) * ExtInterAmount)
            ElseIf FuelIndex = 8.5 Then  'Drag 100 Fuel 8.5
                iRtrn = TBL_F100(17)
            ElseIf FuelIndex > 8.5 And FuelIndex < 9 Then 'Drag 100 Fuel 8.5 to 9
                ' Example: FuelIndex 8.75 gives 1540 + 100 * 0.5 = 1590.
                ExtInterAmount = (FuelIndex - 8.5) / 0.5
                iRtrn = TBL_F100(17) - ((TBL_F100(17) - TBL_F100(18)) * ExtInterAmount)
            ElseIf FuelIndex = 9 Then  'Drag 100 Fuel 9
                iRtrn = TBL_F100(18)
            ElseIf FuelIndex > 9 And FuelIndex < 9.5 Then 'Drag 100 Fuel 9 to 9.5
                ' Example: FuelIndex 9.25 gives 1640 + 93 * 0.5 = 1686.5, stored as 1686.
                ExtInterAmount = (FuelIndex - 9) / 0.5
                iRtrn = TBL_F100(18) - ((TBL_F100(18) - TBL_F100(19)) * ExtInterAmount)
            ElseIf FuelIndex = 9.5 Then  'Drag 100 Fuel 9.5
                iRtrn = TBL_F100(19)
            ElseIf FuelIndex > 9.5 And FuelIndex < 10 Then 'Drag 100 Fuel 9.5 to 10
                ' Example: FuelIndex 9.75 gives 1733 + 92 * 0.5 = 1779.
                ExtInterAmount = (FuelIndex - 9.5) / 0.5
                iRtrn = TBL_F100(19) - ((TBL_F100(19) - TBL_F100(20)) * ExtInterAmount)
            ElseIf FuelIndex = 10 Then  'Drag 100 Fuel 10
                iRtrn = TBL_F100(20)
            ElseIf FuelIndex > 10 And FuelIndex < 10.5 Then 'Drag 100 Fuel 10 to 10.5
                ' Example: FuelIndex 10.25 gives 1825 + 100 * 0.5 = 1875.
                ExtInterAmount = (FuelIndex - 10) / 0.5
                iRtrn = TBL_F100(20) - ((TBL_F100(20) - TBL_F100(21)) * ExtInterAmount)
            ElseIf FuelIndex = 10.5 Then  'Drag 100 Fuel 10.5
                iRtrn = TBL_F100(21)
            ElseIf FuelIndex > 10.5 And FuelIndex < 11 Then 'Drag 100 Fuel 10.5 to 11
                ' Example: FuelIndex 10.75 gives 1925 + 100 * 0.5 = 1975.
                ExtInterAmount = (FuelIndex - 10.5) / 0.5
                iRtrn = TBL_F100(21) - ((TBL_F100(21) - TBL_F100(22)) * ExtInterAmount)
            ElseIf FuelIndex = 11 Then  'Drag 100 Fuel 11
                iRtrn = TBL_F100(22)
            ElseIf FuelIndex > 11 And FuelIndex < 11.5 Then 'Drag 100 Fuel 11 to 11.5
                ' Example: FuelIndex 11.4 gives a fraction of about 0.8, so 2025 + 100 * 0.8 =
                ' 2105.
                ExtInterAmount = (FuelIndex - 11) / 0.5
                iRtrn = TBL_F100(22) - ((TBL_F100(22) - TBL_F100(23)) * ExtInterAmount)
            ElseIf FuelIndex = 11.5 Then  'Drag 100 Fuel 11.5
                iRtrn = TBL_F100(23)
            ElseIf FuelIndex > 11.5 And FuelIndex < 12 Then 'Drag 100 Fuel 11.5 to 12
                ExtInterAmount = (FuelIndex - 11.5) / 0.5
                ' Example: FuelIndex 11.6 gives a fraction of about 0.2, so 2125 + 100 * 0.2 =
                ' 2145.
                iRtrn = TBL_F100(23) - ((TBL_F100(23) - TBL_F100(24)) * ExtInterAmount)
            ElseIf FuelIndex = 12 Then  'Drag 100 Fuel 12
                iRtrn = TBL_F100(24)
            End If
        ElseIf DragIndex > 100 And DragIndex < 150 Then

            ' The drag offset is measured from the 100 column. DragIndex 120 gives 0.4.
            int150 = (DragIndex - 100) / 50

            If FuelIndex = 0 Then 'Drag Inter 100 - 150
                iRtrn = TBL_F100(0)
            ElseIf FuelIndex > 0 And FuelIndex < 0.5 Then
                ' The first open interval mixes 0 and 0 at FuelIndex 0 with 100 and 108 at
                ' FuelIndex 0.5.
                iRtrn = Interpolate(0, 0.5, FuelIndex, TBL_F100(0), TBL_F150(0), TBL_F100(1), TBL_F150(1), int150)
            ElseIf FuelIndex = 0.5 Then
                ' Example: DragIndex 120 gives 100 + 8 * 0.4 = 103.2, stored as 103.
                iRtrn = TBL_F100(1) + ((TBL_F150(1) - TBL_F100(1)) * int150)
            ElseIf FuelIndex > 0.5 And FuelIndex < 1 Then
                iRtrn = Interpolate(0.5, 0.5, FuelIndex, TBL_F100(1), TBL_F150(1), TBL_F100(2), TBL_F150(2), int150)
            ElseIf FuelIndex = 1 Then
                ' Example: DragIndex 125 gives int150 0.5, so 200 + 15 * 0.5 = 207.5, stored as
                ' 208.
                iRtrn = TBL_F100(2) + ((TBL_F150(2) - TBL_F100(2)) * int150)
            ElseIf FuelIndex > 1 And FuelIndex < 1.5 Then
                iRtrn = Interpolate(1, 0.5, FuelIndex, TBL_F100(2), TBL_F150(2), TBL_F100(3), TBL_F150(3), int150)
            ElseIf FuelIndex = 1.5 Then
                ' Example: DragIndex 110 gives int150 0.2, so 295 + 28 * 0.2 = 300.6, stored as
                ' 301.
                iRtrn = TBL_F100(3) + ((TBL_F150(3) - TBL_F100(3)) * int150)
            ElseIf FuelIndex > 1.5 And FuelIndex < 2 Then
                iRtrn = Interpolate(1.5, 0.5, FuelIndex, TBL_F100(3), TBL_F150(3), TBL_F100(4), TBL_F150(4), int150)
            ElseIf FuelIndex = 2 Then
                ' Example: DragIndex 140 gives int150 0.8, so 390 + 40 * 0.8 = 422.
                iRtrn = TBL_F100(4) + ((TBL_F150(4) - TBL_F100(4)) * int150)
            ElseIf FuelIndex > 2 And FuelIndex < 2.5 Then
                iRtrn = Interpolate(2, 0.5, FuelIndex, TBL_F100(4), TBL_F150(4), TBL_F100(5), TBL_F150(5), int150)
            ElseIf FuelIndex = 2.5 Then
                ' Example: DragIndex 130 gives int150 0.6, so 470 + 53 * 0.6 = 501.8, stored as
                ' 502.
                iRtrn = TBL_F100(5) + ((TBL_F150(5) - TBL_F100(5)) * int150)
            ElseIf FuelIndex > 2.5 And FuelIndex < 3 Then
                iRtrn = Interpolate(2.5, 0.5, FuelIndex, TBL_F100(5), TBL_F150(5), TBL_F100(6), TBL_F150(6), int150)
            ElseIf FuelIndex = 3 Then
                ' Example: DragIndex 125 gives 550 + 65 * 0.5 = 582.5, stored as 582.
                iRtrn = TBL_F100(6) + ((TBL_F150(6) - TBL_F100(6)) * int150)
            ElseIf FuelIndex > 3 And FuelIndex < 3.5 Then
                iRtrn = Interpolate(3, 0.5, FuelIndex, TBL_F100(6), TBL_F150(6), TBL_F100(7), TBL_F150(7), int150)
            ElseIf FuelIndex = 3.5 Then
                ' Example: DragIndex 105 gives int150 0.1, so 630 + 80 * 0.1 = 638.
                iRtrn = TBL_F100(7) + ((TBL_F150(7) - TBL_F100(7)) * int150)
            ElseIf FuelIndex > 3.5 And FuelIndex < 4 Then
                iRtrn = Interpolate(3.5, 0.5, FuelIndex, TBL_F100(7), TBL_F150(7), TBL_F100(8), TBL_F150(8), int150)
            ElseIf FuelIndex = 4 Then
                ' Example: DragIndex 125 gives 710 + 95 * 0.5 = 757.5, stored as 758.
                iRtrn = TBL_F100(8) + ((TBL_F150(8) - TBL_F100(8)) * int150)
            ElseIf FuelIndex > 4 And FuelIndex < 4.5 Then
                iRtrn = Interpolate(4, 0.5, FuelIndex, TBL_F100(8), TBL_F150(8), TBL_F100(9), TBL_F150(9), int150)
            ElseIf FuelIndex = 4.5 Then
                ' Example: DragIndex 120 gives int150 0.4, so 795 + 110 * 0.4 = 839.
                iRtrn = TBL_F100(9) + ((TBL_F150(9) - TBL_F100(9)) * int150)
            ElseIf FuelIndex > 4.5 And FuelIndex < 5 Then
                iRtrn = Interpolate(4.5, 0.5, FuelIndex, TBL_F100(9), TBL_F150(9), TBL_F100(10), TBL_F150(10), int150)
            ElseIf FuelIndex = 5 Then
                ' Example: DragIndex 125 gives 880 + 125 * 0.5 = 942.5, stored as 942.
                iRtrn = TBL_F100(10) + ((TBL_F150(10) - TBL_F100(10)) * int150)
            ElseIf FuelIndex > 5 And FuelIndex < 5.5 Then
                iRtrn = Interpolate(5, 0.5, FuelIndex, TBL_F100(10), TBL_F150(10), TBL_F100(11), TBL_F150(11), int150)
            ElseIf FuelIndex = 5.5 Then
                ' Example: DragIndex 110 gives int150 0.2, so 965 + 135 * 0.2 = 992.
                iRtrn = TBL_F100(11) + ((TBL_F150(11) - TBL_F100(11)) * int150)
            ElseIf FuelIndex > 5.5 And FuelIndex < 6 Then
                iRtrn = Interpolate(5.5, 0.5, FuelIndex, TBL_F100(11), TBL_F150(11), TBL_F100(12), TBL_F150(12), int150)
            ElseIf FuelIndex = 6 Then
                ' Example: DragIndex 125 gives 1050 + 145 * 0.5 = 1122.5, stored as 1122.
                iRtrn = TBL_F100(12) + ((TBL_F150(12) - TBL_F100(12)) * int150)
            ElseIf FuelIndex > 6 And FuelIndex < 6.5 Then
                iRtrn = Interpolate(6, 0.5, FuelIndex, TBL_F100(12), TBL_F150(12), TBL_F100(13), TBL_F150(13), int150)
            ElseIf FuelIndex = 6.5 Then
                ' Example: DragIndex 145 gives int150 0.9, so 1150 + 150 * 0.9 = 1285.
                iRtrn = TBL_F100(13) + ((TBL_F150(13) - TBL_F100(13)) * int150)
            ElseIf FuelIndex > 6.5 And FuelIndex < 7 Then
                iRtrn = Interpolate(6.5, 0.5, FuelIndex, TBL_F100(13), TBL_F150(13), TBL_F100(14), TBL_F150(14), int150)
            ElseIf FuelIndex = 7 Then
                ' Example: DragIndex 125 gives 1250 + 155 * 0.5 = 1327.5, stored as 1328.
                iRtrn = TBL_F100(14) + ((TBL_F150(14) - TBL_F100(14)) * int150)
            ElseIf FuelIndex > 7 And FuelIndex < 7.5 Then
                iRtrn = Interpolate(7, 0.5, FuelIndex, TBL_F100(14), TBL_F150(14), TBL_F100(15), TBL_F150(15), int150)
            ElseIf FuelIndex = 7.5 Then
                ' Example: DragIndex 120 gives int150 0.4, so 1345 + 165 * 0.4 = 1411.
                iRtrn = TBL_F100(15) + ((TBL_F150(15) - TBL_F100(15)) * int150)
            ElseIf FuelIndex > 7.5 And FuelIndex < 8 Then
                iRtrn = Interpolate(7.5, 0.5, FuelIndex, TBL_F100(15), TBL_F150(15), TBL_F100(16), TBL_F150(16), int150)
            ElseIf FuelIndex = 8 Then
                ' Example: DragIndex 125 gives 1440 + 175 * 0.5 = 1527.5, stored as 1528.
                iRtrn = TBL_F100(16) + ((TBL_F150(16) - TBL_F100(16)) * int150)
            ElseIf FuelIndex > 8 And FuelIndex < 8.5 Then
                iRtrn = Interpolate(8, 0.5, FuelIndex, TBL_F100(16), TBL_F150(16), TBL_F100(17), TBL_F150(17), int150)
            ElseIf FuelIndex = 8.5 Then
                ' Example: DragIndex 101 gives int150 0.02, so 1540 + 178 * 0.02 = 1543.56, stored
                ' as 1544.
                iRtrn = TBL_F100(17) + ((TBL_F150(17) - TBL_F100(17)) * int150)
            ElseIf FuelIndex > 8.5 And FuelIndex < 9 Then
                iRtrn = Interpolate(8.5, 0.5, FuelIndex, TBL_F100(17), TBL_F150(17), TBL_F100(18), TBL_F150(18), int150)
            ElseIf FuelIndex = 9 Then
                ' Example: DragIndex 125 gives 1640 + 180 * 0.5 = 1730.
                iRtrn = TBL_F100(18) + ((TBL_F150(18) - TBL_F100(18)) * int150)
            ElseIf FuelIndex > 9 And FuelIndex < 9.5 Then
                iRtrn = Interpolate(9, 0.5, FuelIndex, TBL_F100(18), TBL_F150(18), TBL_F100(19), TBL_F150(19), int150)
            ElseIf FuelIndex = 9.5 Then
                ' Example: DragIndex 130 gives int150 0.6, so 1733 + 187 * 0.6 = 1845.2, stored as
                ' 1845.
                iRtrn = TBL_F100(19) + ((TBL_F150(19) - TBL_F100(19)) * int150)
            ElseIf FuelIndex > 9.5 And FuelIndex < 10 Then
                iRtrn = Interpolate(9.5, 0.5, FuelIndex, TBL_F100(19), TBL_F150(19), TBL_F100(20), TBL_F150(20), int150)
            ElseIf FuelIndex = 10 Then
                ' Example: DragIndex 125 gives 1825 + 195 * 0.5 = 1922.5, stored as 1922.
                iRtrn = TBL_F100(20) + ((TBL_F150(20) - TBL_F100(20)) * int150)
            ElseIf FuelIndex > 10 And FuelIndex < 10.5 Then
                iRtrn = Interpolate(10, 0.5, FuelIndex, TBL_F100(20), TBL_F150(20), TBL_F100(21), TBL_F150(21), int150)
            ElseIf FuelIndex = 10.5 Then
                ' Example: DragIndex 125 gives 1925 + 198 * 0.5 = 2024.
                iRtrn = TBL_F100(21) + ((TBL_F150(21) - TBL_F100(21)) * int150)
            ElseIf FuelIndex > 10.5 And FuelIndex < 11 Then
                iRtrn = Interpolate(10.5, 0.5, FuelIndex, TBL_F100(21), TBL_F150(21), TBL_F100(22), TBL_F150(22), int150)
            ElseIf FuelIndex = 11 Then
                ' Example: DragIndex 149 gives int150 0.98, so 2025 + 200 * 0.98 = 2221, four
                ' pounds short of the 2225 that DragIndex 150 reads.
                iRtrn = TBL_F100(22) + ((TBL_F150(22) - TBL_F100(22)) * int150)
            ElseIf FuelIndex > 11 And FuelIndex < 11.5 Then
                iRtrn = Interpolate(11, 0.5, FuelIndex, TBL_F100(22), TBL_F150(22), TBL_F100(23), TBL_F150(23), int150)
            ElseIf FuelIndex = 11.5 Then
                ' Example: DragIndex 125 gives 2125 + 206 * 0.5 = 2228.
                iRtrn = TBL_F100(23) + ((TBL_F150(23) - TBL_F100(23)) * int150)
            ElseIf FuelIndex > 11.5 And FuelIndex < 12 Then
                iRtrn = Interpolate(11.5, 0.5, FuelIndex, TBL_F100(23), TBL_F150(23), TBL_F100(24), TBL_F150(24), int150)
            ElseIf FuelIndex = 12 Then
                ' Example: DragIndex 140 gives int150 0.8, so 2225 + 213 * 0.8 = 2395.4, stored as
                ' 2395.
                iRtrn = TBL_F100(24) + ((TBL_F150(24) - TBL_F100(24)) * int150)
            End If

        ElseIf DragIndex = 150 Then
            ' Same pattern as drag 0, read from TBL_F150 only.
            If FuelIndex = 0 Then 'Drag 150 Fuel 0
                iRtrn = TBL_F150(0)
            ElseIf FuelIndex > 0 And FuelIndex < 0.5 Then 'Drag 150 Fuel 0 to 0.5
                ' Example: FuelIndex 0.4 gives a fraction of about 0.8, so 0 + 108 * 0.8 = 86.4,
                ' stored as 86.
                ExtInterAmount = (FuelIndex - 0) / 0.5
                iRtrn = TBL_F150(0) - ((TBL_F150(0) - TBL_F150(1)) * ExtInterAmount)
            ElseIf FuelIndex = 0.5 Then 'Drag 150 Fuel 0.5
                iRtrn = TBL_F150(1)
            ElseIf FuelIndex > 0.5 And FuelIndex < 1 Then 'Drag 150 Fuel 0.5 to 1
                ' Slots 1 and 2 of TBL_F150 differ by 107, one less than the 108 between slots 0
                ' and 1, because slot 1 is written rounded up from 107.5.
                ExtInterAmount = (FuelIndex - 0.5) / 0.5
                ' Example: FuelIndex 0.75 gives 108 + 107 * 0.5 = 161.5, stored as 162.
                iRtrn = TBL_F150(1) - ((TBL_F150(1) - TBL_F150(2)) * ExtInterAmount)
            ElseIf FuelIndex = 1 Then  'Drag 150 Fuel 1
                iRtrn = TBL_F150(2)
            ElseIf FuelIndex > 1 And FuelIndex < 1.5 Then 'Drag 150 Fuel 1 to 1.5
                ' Example: FuelIndex 1.25 gives 215 + 108 * 0.5 = 269.
                ExtInterAmount = (FuelIndex - 1) / 0.5
                iRtrn = TBL_F150(2) - ((TBL_F150(2) - TBL_F150(3)) * ExtInterAmount)
            ElseIf FuelIndex = 1.5 Then 'Drag 150 Fuel 1.5
                iRtrn = TBL_F150(3)
            ElseIf FuelIndex > 1.5 And FuelIndex < 2 Then 'Drag 150 Fuel 1.5 to 2
                ' Example: FuelIndex 1.75 gives 323 + 107 * 0.5 = 376.5, stored as 376.
                ExtInterAmount = (FuelIndex - 1.5) / 0.5
                iRtrn = TBL_F150(3) - ((TBL_F150(3) - TBL_F150(4)) * ExtInterAmount)
            ElseIf FuelIndex = 2 Then 'Drag 150 Fuel 2
                iRtrn = TBL_F150(4)
            ElseIf FuelIndex > 2 And FuelIndex < 2.5 Then 'Drag 150 Fuel 2 to 2.5
                ' Example: FuelIndex 2.25 gives 430 + 93 * 0.5 = 476.5, stored as 476.
                ExtInterAmount = (FuelIndex - 2) / 0.5
                iRtrn = TBL_F150(4) - ((TBL_F150(4) - TBL_F150(5)) * ExtInterAmount)
            ElseIf FuelIndex = 2.5 Then  'Drag 150 fuel 2.5
                iRtrn = TBL_F150(5)
            ElseIf FuelIndex > 2.5 And FuelIndex < 3 Then 'Drag 150 Fuel 2.5 to 3
                ' Example: FuelIndex 2.75 gives 523 + 92 * 0.5 = 569.
                ExtInterAmount = (FuelIndex - 2.5) / 0.5
                iRtrn = TBL_F150(5) - ((TBL_F150(5) - TBL_F150(6)) * ExtInterAmount)
            ElseIf FuelIndex = 3 Then  'Drag 150 Fuel 3
                iRtrn = TBL_F150(6)
            ElseIf FuelIndex > 3 And FuelIndex < 3.5 Then 'Drag 150 Fuel 3 to 3.5
                ' Example: FuelIndex 3.25 gives 615 + 95 * 0.5 = 662.5, stored as 662.
                ExtInterAmount = (FuelIndex - 3) / 0.5
                iRtrn = TBL_F150(6) - ((TBL_F150(6) - TBL_F150(7)) * ExtInterAmount)
            ElseIf FuelIndex = 3.5 Then  'Drag 150 Fuel 3.5
                iRtrn = TBL_F150(7)
            ElseIf FuelIndex > 3.5 And FuelIndex < 4 Then 'Drag 150 Fuel 3.5 to 4
                ' Example: FuelIndex 3.75 gives 710 + 95 * 0.5 = 757.5, stored as 758.
                ExtInterAmount = (FuelIndex - 3.5) / 0.5
                iRtrn = TBL_F150(7) - ((TBL_F150(7) - TBL_F150(8)) * ExtInterAmount)
            ElseIf FuelIndex = 4 Then  'Drag 150 Fuel 4
                iRtrn = TBL_F150(8)
            ElseIf FuelIndex > 4 And FuelIndex < 4.5 Then 'Drag 150 Fuel 4 to 4.5
                ' Example: FuelIndex 4.25 gives 805 + 100 * 0.5 = 855.
                ExtInterAmount = (FuelIndex - 4) / 0.5
                iRtrn = TBL_F150(8) - ((TBL_F150(8) - TBL_F150(9)) * ExtInterAmount)
            ElseIf FuelIndex = 4.5 Then  'Drag 150 Fuel 4.5
                iRtrn = TBL_F150(9)
            ElseIf FuelIndex > 4.5 And FuelIndex < 5 Then 'Drag 150 Fuel 4.5 to 5
                ' Example: FuelIndex 4.75 gives 905 + 100 * 0.5 = 955.
                ExtInterAmount = (FuelIndex - 4.5) / 0.5
                iRtrn = TBL_F150(9) - ((TBL_F150(9) - TBL_F150(10)) * ExtInterAmount)
            ElseIf FuelIndex = 5 Then  'Drag 150 Fuel 5
                iRtrn = TBL_F150(10)
            ElseIf FuelIndex > 5 And FuelIndex < 5.5 Then 'Drag 150 Fuel 5 to 5.5
                ' Example: FuelIndex 5.25 gives 1005 + 95 * 0.5 = 1052.5, stored as 1052.
                ExtInterAmount = (FuelIndex - 5) / 0.5
                iRtrn = TBL_F150(10) - ((TBL_F150(10) - TBL_F150(11)) * ExtInterAmount)
            ElseIf FuelIndex = 5.5 Then  'Drag 150 Fuel 5.5
                iRtrn = TBL_F150(11)
            ElseIf FuelIndex > 5.5 And FuelIndex < 6 Then 'Drag 150 Fuel 5.5 to 6
                ' Example: FuelIndex 5.75 gives 1100 + 95 * 0.5 = 1147.5, stored as 1148.
                ExtInterAmount = (FuelIndex - 5.5) / 0.5
                iRtrn = TBL_F150(11) - ((TBL_F150(11) - TBL_F150(12)) * ExtInterAmount)
            ElseIf FuelIndex = 6 Then  'Drag 150 Fuel 6
                iRtrn = TBL_F150(12)
            ElseIf FuelIndex > 6 And FuelIndex < 6.5 Then 'Drag 150 Fuel 6 to 6.5
                ' Example: FuelIndex 6.25 gives 1195 + 105 * 0.5 = 1247.5, stored as 1248.
                ExtInterAmount = (FuelIndex - 6) / 0.5
                iRtrn = TBL_F150(12) - ((TBL_F150(12) - TBL_F150(13)) * ExtInterAmount)
            ElseIf FuelIndex = 6.5 Then  'Drag 150 Fuel 6.5
                iRtrn = TBL_F150(13)
            ElseIf FuelIndex > 6.5 And FuelIndex < 7 Then 'Drag 150 Fuel 6.5 to 7
                ' Example: FuelIndex 6.75 gives 1300 + 105 * 0.5 = 1352.5, stored as 1352.
                ExtInterAmount = (FuelIndex - 6.5) / 0.5
                iRtrn = TBL_F150(13) - ((TBL_F150(13) - TBL_F150(14)) * ExtInterAmount)
            ElseIf FuelIndex = 7 Then  'Drag 150 Fuel 7
                iRtrn = TBL_F150(14)
            ElseIf FuelIndex > 7 And FuelIndex < 7.5 Then 'Drag 150 Fuel 7 to 7.5
                ' Example: FuelIndex 7.2 gives a fraction of about 0.4, so 1405 + 105 * 0.4 =
                ' 1447.
                ExtInterAmount = (FuelIndex - 7) / 0.5
                iRtrn = TBL_F150(14) - ((TBL_F150(14) - TBL_F150(15)) * ExtInterAmount)
            ElseIf FuelIndex = 7.5 Then  'Drag 150 Fuel 7.5
                iRtrn = TBL_F150(15)
            ElseIf FuelIndex > 7.5 And FuelIndex < 8 Then 'Drag 150 Fuel 7.5 to 8
                ' Example: FuelIndex 7.75 gives 1510 + 105 * 0.5 = 1562.5, stored as 1562.
                ExtInterAmount = (FuelIndex - 7.5) / 0.5
                iRtrn = TBL_F150(15) - ((TBL_F150(15) - TBL_F150(16)) * ExtInterAmount)
            ElseIf FuelIndex = 8 Then  'Drag 150 Fuel 8
                iRtrn = TBL_F150(16)
            ElseIf FuelIndex > 8 And FuelIndex < 8.5 Then 'Drag 150 Fuel 8 to 8.5
                ' Example: FuelIndex 8.25 gives 1615 + 103 * 0.5 = 1666.5, stored as 1666.
                ExtInterAmount = (FuelIndex - 8) / 0.5
                iRtrn = TBL_F150(16) - ((TBL_F150(16) - TBL_F150(17)) * ExtInterAmount)
            ElseIf FuelIndex = 8.5 Then  'Drag 150 Fuel 8.5
                iRtrn = TBL_F150(17)
            ElseIf FuelIndex > 8.5 And FuelIndex < 9 Then 'Drag 150 Fuel 8.5 to 9
                ' Example: FuelIndex 8.75 gives 1718 + 102 * 0.5 = 1769.
                ExtInterAmount = (FuelIndex - 8.5) / 0.5
                iRtrn = TBL_F150(17) - ((TBL_F150(17) - TBL_F150(18)) * ExtInterAmount)
            ElseIf FuelIndex = 9 Then  'Drag 150 Fuel 9
                iRtrn = TBL_F150(18)
            ElseIf FuelIndex > 9 And FuelIndex < 9.5 Then 'Drag 150 Fuel 9 to 9.5
                ' Example: FuelIndex 9.25 gives 1820 + 100 * 0.5 = 1870.
                ExtInterAmount = (FuelIndex - 9) / 0.5
                iRtrn = TBL_F150(18) - ((TBL_F150(18) - TBL_F150(19)) * ExtInterAmount)
            ElseIf FuelIndex = 9.5 Then  'Drag 150 Fuel 9.5
                iRtrn = TBL_F150(19)
            ElseIf FuelIndex > 9.5 And FuelIndex < 10 Then 'Drag 150 Fuel 9.5 to 10
                ' Example: FuelIndex 9.75 gives 1920 + 100 * 0.5 = 1970.
                ExtInterAmount = (FuelIndex - 9.5) / 0.5
                iRtrn = TBL_F150(19) - ((TBL_F150(19) - TBL_F150(20)) * ExtInterAmount)
            ElseIf FuelIndex = 10 Then  'Drag 150 Fuel 10
                iRtrn = TBL_F150(20)
            ElseIf FuelIndex > 10 And FuelIndex < 10.5 Then 'Drag 150 Fuel 10 to 10.5
                ' Example: FuelIndex 10.25 gives 2020 + 103 * 0.5 = 2071.5, stored as 2072.
                ExtInterAmount = (FuelIndex - 10) / 0.5
                iRtrn = TBL_F150(20) - ((TBL_F150(20) - TBL_F150(21)) * ExtInterAmount)
            ElseIf FuelIndex = 10.5 Then  'Drag 150 Fuel 10.5
                iRtrn = TBL_F150(21)
            ElseIf FuelIndex > 10.5 And FuelIndex < 11 Then 'Drag 150 Fuel 10.5 to 11
                ' Example: FuelIndex 10.75 gives 2123 + 102 * 0.5 = 2174.
                ExtInterAmount = (FuelIndex - 10.5) / 0.5
                iRtrn = TBL_F150(21) - ((TBL_F150(21) - TBL_F150(22)) * ExtInterAmount)
            ElseIf FuelIndex = 11 Then  'Drag 150 Fuel 11
                iRtrn = TBL_F150(22)
            ElseIf FuelIndex > 11 And FuelIndex < 11.5 Then 'Drag 150 Fuel 11 to 11.5
                ' Example: FuelIndex 11.25 gives 2225 + 106 * 0.5 = 2278.
                ExtInterAmount = (FuelIndex - 11) / 0.5
                iRtrn = TBL_F150(22) - ((TBL_F150(22) - TBL_F150(23)) * ExtInterAmount)
            ElseIf FuelIndex = 11.5 Then  'Drag 150 Fuel 11.5
                iRtrn = TBL_F150(23)
            ElseIf FuelIndex > 11.5 And FuelIndex < 12 Then 'Drag 150 Fuel 11.5 to 12
                ExtInterAmount = (FuelIndex - 11.5) / 0.5
                ' Example: FuelIndex 11.75 gives 2331 + 107 * 0.5 = 2384.5, stored as 2384.
                iRtrn = TBL_F150(23) - ((TBL_F150(23) - TBL_F150(24)) * ExtInterAmount)
            ElseIf FuelIndex = 12 Then  'Drag 150 Fuel 12
                iRtrn = TBL_F150(24)
            End If
        ElseIf DragIndex > 150 And DragIndex < 200 Then

            ' The drag offset is measured from the 150 column, and this is the last 50-wide gap.
            ' DragIndex 175 gives 0.5.
            int200 = (DragIndex - 150) / 50

            If FuelIndex = 0 Then 'Drag Inter 150 - 200
                iRtrn = TBL_F150(0)
            ElseIf FuelIndex > 0 And FuelIndex < 0.5 Then
                ' The first open interval mixes 0 and 0 at FuelIndex 0 with 108 and 115 at
                ' FuelIndex 0.5.
                iRtrn = Interpolate(0, 0.5, FuelIndex, TBL_F150(0), TBL_F200(0), TBL_F150(1), TBL_F200(1), int200)
            ElseIf FuelIndex = 0.5 Then
                ' Example: DragIndex 175 gives int200 0.5, so 108 + 7 * 0.5 = 111.5, stored as
                ' 112.
                iRtrn = TBL_F150(1) + ((TBL_F200(1) - TBL_F150(1)) * int200)
            ElseIf FuelIndex > 0.5 And FuelIndex < 1 Then
                iRtrn = Interpolate(0.5, 0.5, FuelIndex, TBL_F150(1), TBL_F200(1), TBL_F150(2), TBL_F200(2), int200)
            ElseIf FuelIndex = 1 Then
                ' Example: DragIndex 160 gives int200 0.2, so 215 + 15 * 0.2 = 218.
                iRtrn = TBL_F150(2) + ((TBL_F200(2) - TBL_F150(2)) * int200)
            ElseIf FuelIndex > 1 And FuelIndex < 1.5 Then
                iRtrn = Interpolate(1, 0.5, FuelIndex, TBL_F150(2), TBL_F200(2), TBL_F150(3), TBL_F200(3), int200)
            ElseIf FuelIndex = 1.5 Then
                ' Example: DragIndex 175 gives 323 + 27 * 0.5 = 336.5, stored as 336.
                iRtrn = TBL_F150(3) + ((TBL_F200(3) - TBL_F150(3)) * int200)
            ElseIf FuelIndex > 1.5 And FuelIndex < 2 Then
                iRtrn = Interpolate(1.5, 0.5, FuelIndex, TBL_F150(3), TBL_F200(3), TBL_F150(4), TBL_F200(4), int200)
            ElseIf FuelIndex = 2 Then
                ' Example: DragIndex 190 gives int200 0.8, so 430 + 40 * 0.8 = 462.
                iRtrn = TBL_F150(4) + ((TBL_F200(4) - TBL_F150(4)) * int200)
            ElseIf FuelIndex > 2 And FuelIndex < 2.5 Then
                iRtrn = Interpolate(2, 0.5, FuelIndex, TBL_F150(4), TBL_F200(4), TBL_F150(5), TBL_F200(5), int200)
            ElseIf FuelIndex = 2.5 Then
                ' Example: DragIndex 175 gives 523 + 52 * 0.5 = 549.
                iRtrn = TBL_F150(5) + ((TBL_F200(5) - TBL_F150(5)) * int200)
            ElseIf FuelIndex > 2.5 And FuelIndex < 3 Then
                iRtrn = Interpolate(2.5, 0.5, FuelIndex, TBL_F150(5), TBL_F200(5), TBL_F150(6), TBL_F200(6), int200)
            ElseIf FuelIndex = 3 Then
                ' Example: DragIndex 180 gives int200 0.6, so 615 + 65 * 0.6 = 654.
                iRtrn = TBL_F150(6) + ((TBL_F200(6) - TBL_F150(6)) * int200)
            ElseIf FuelIndex > 3 And FuelIndex < 3.5 Then
                iRtrn = Interpolate(3, 0.5, FuelIndex, TBL_F150(6), TBL_F200(6), TBL_F150(7), TBL_F200(7), int200)
            ElseIf FuelIndex = 3.5 Then
                ' Example: DragIndex 175 gives 710 + 80 * 0.5 = 750.
                iRtrn = TBL_F150(7) + ((TBL_F200(7) - TBL_F150(7)) * int200)
            ElseIf FuelIndex > 3.5 And FuelIndex < 4 Then
                iRtrn = Interpolate(3.5, 0.5, FuelIndex, TBL_F150(7), TBL_F200(7), TBL_F150(8), TBL_F200(8), int200)
            ElseIf FuelIndex = 4 Then
                ' Example: DragIndex 175 gives 805 + 95 * 0.5 = 852.5, stored as 852.
                iRtrn = TBL_F150(8) + ((TBL_F200(8) - TBL_F150(8)) * int200)
            ElseIf FuelIndex > 4 And FuelIndex < 4.5 Then
                iRtrn = Interpolate(4, 0.5, FuelIndex, TBL_F150(8), TBL_F200(8), TBL_F150(9), TBL_F200(9), int200)
            ElseIf FuelIndex = 4.5 Then
                ' Example: DragIndex 155 gives int200 0.1, so 905 + 110 * 0.1 = 916.
                iRtrn = TBL_F150(9) + ((TBL_F200(9) - TBL_F150(9)) * int200)
            ElseIf FuelIndex > 4.5 And FuelIndex < 5 Then
                iRtrn = Interpolate(4.5, 0.5, FuelIndex, TBL_F150(9), TBL_F200(9), TBL_F150(10), TBL_F200(10), int200)
            ElseIf FuelIndex = 5 Then
                ' Example: DragIndex 175 gives 1005 + 125 * 0.5 = 1067.5, stored as 1068.
                iRtrn = TBL_F150(10) + ((TBL_F200(10) - TBL_F150(10)) * int200)
            ElseIf FuelIndex > 5 And FuelIndex < 5.5 Then
                iRtrn = Interpolate(5, 0.5, FuelIndex, TBL_F150(10), TBL_F200(10), TBL_F150(11), TBL_F200(11), int200)
            ElseIf FuelIndex = 5.5 Then
                ' Example: DragIndex 170 gives int200 0.4, so 1100 + 135 * 0.4 = 1154.
                iRtrn = TBL_F150(11) + ((TBL_F200(11) - TBL_F150(11)) * int200)
            ElseIf FuelIndex > 5.5 And FuelIndex < 6 Then
                iRtrn = Interpolate(5.5, 0.5, FuelIndex, TBL_F150(11), TBL_F200(11), TBL_F150(12), TBL_F200(12), int200)
            ElseIf FuelIndex = 6 Then
                ' Example: DragIndex 175 gives 1195 + 145 * 0.5 = 1267.5, stored as 1268.
                iRtrn = TBL_F150(12) + ((TBL_F200(12) - TBL_F150(12)) * int200)
            ElseIf FuelIndex > 6 And FuelIndex < 6.5 Then
                iRtrn = Interpolate(6, 0.5, FuelIndex, TBL_F150(12), TBL_F200(12), TBL_F150(13), TBL_F200(13), int200)
            ElseIf FuelIndex = 6.5 Then
                ' Example: DragIndex 199 gives int200 0.98, so 1300 + 150 * 0.98 = 1447, three
                ' pounds short of the 1450 that DragIndex 200 reads.
                iRtrn = TBL_F150(13) + ((TBL_F200(13) - TBL_F150(13)) * int200)
            ElseIf FuelIndex > 6.5 And FuelIndex < 7 Then
                iRtrn = Interpolate(6.5, 0.5, FuelIndex, TBL_F150(13), TBL_F200(13), TBL_F150(14), TBL_F200(14), int200)
            ElseIf FuelIndex = 7 Then
                ' Example: DragIndex 175 gives 1405 + 155 * 0.5 = 1482.5, stored as 1482.
                iRtrn = TBL_F150(14) + ((TBL_F200(14) - TBL_F150(14)) * int200)
            ElseIf FuelIndex > 7 And FuelIndex < 7.5 Then
                iRtrn = Interpolate(7, 0.5, FuelIndex, TBL_F150(14), TBL_F200(14), TBL_F150(15), TBL_F200(15), int200)
            ElseIf FuelIndex = 7.5 Then
                ' Example: DragIndex 160 gives int200 0.2, so 1510 + 165 * 0.2 = 1543.
                iRtrn = TBL_F150(15) + ((TBL_F200(15) - TBL_F150(15)) * int200)
            ElseIf FuelIndex > 7.5 And FuelIndex < 8 Then
                iRtrn = Interpolate(7.5, 0.5, FuelIndex, TBL_F150(15), TBL_F200(15), TBL_F150(16), TBL_F200(16), int200)
            ElseIf FuelIndex = 8 Then
                ' Example: DragIndex 175 gives 1615 + 175 * 0.5 = 1702.5, stored as 1702.
                iRtrn = TBL_F150(16) + ((TBL_F200(16) - TBL_F150(16)) * int200)
            ElseIf FuelIndex > 8 And FuelIndex < 8.5 Then
                iRtrn = Interpolate(8, 0.5, FuelIndex, TBL_F150(16), TBL_F200(16), TBL_F150(17), TBL_F200(17), int200)
            ElseIf FuelIndex = 8.5 Then
                ' Example: DragIndex 175 gives 1718 + 177 * 0.5 = 1806.5, stored as 1806.
                iRtrn = TBL_F150(17) + ((TBL_F200(17) - TBL_F150(17)) * int200)
            ElseIf FuelIndex > 8.5 And FuelIndex < 9 Then
                iRtrn = Interpolate(8.5, 0.5, FuelIndex, TBL_F150(17), TBL_F200(17), TBL_F150(18), TBL_F200(18), int200)
            ElseIf FuelIndex = 9 Then
                ' Example: DragIndex 185 gives int200 0.7, so 1820 + 180 * 0.7 = 1946.
                iRtrn = TBL_F150(18) + ((TBL_F200(18) - TBL_F150(18)) * int200)
            ElseIf FuelIndex > 9 And FuelIndex < 9.5 Then
                iRtrn = Interpolate(9, 0.5, FuelIndex, TBL_F150(18), TBL_F200(18), TBL_F150(19), TBL_F200(19), int200)
            ElseIf FuelIndex = 9.5 Then
                ' Example: DragIndex 175 gives 1920 + 188 * 0.5 = 2014.
                iRtrn = TBL_F150(19) + ((TBL_F200(19) - TBL_F150(19)) * int200)
            ElseIf FuelIndex > 9.5 And FuelIndex < 10 Then
                iRtrn = Interpolate(9.5, 0.5, FuelIndex, TBL_F150(19), TBL_F200(19), TBL_F150(20), TBL_F200(20), int200)
            ElseIf FuelIndex = 10 Then
                ' Example: DragIndex 175 gives 2020 + 195 * 0.5 = 2117.5, stored as 2118.
                iRtrn = TBL_F150(20) + ((TBL_F200(20) - TBL_F150(20)) * int200)
            ElseIf FuelIndex > 10 And FuelIndex < 10.5 Then
                iRtrn = Interpolate(10, 0.5, FuelIndex, TBL_F150(20), TBL_F200(20), TBL_F150(21), TBL_F200(21), int200)
            ElseIf FuelIndex = 10.5 Then
                ' Example: DragIndex 175 gives 2123 + 197 * 0.5 = 2221.5, stored as 2222.
                iRtrn = TBL_F150(21) + ((TBL_F200(21) - TBL_F150(21)) * int200)
            ElseIf FuelIndex > 10.5 And FuelIndex < 11 Then
                iRtrn = Interpolate(10.5, 0.5, FuelIndex, TBL_F150(21), TBL_F200(21), TBL_F150(22), TBL_F200(22), int200)
            ElseIf FuelIndex = 11 Then
                ' Example: DragIndex 175 gives 2225 + 200 * 0.5 = 2325.
                iRtrn = TBL_F150(22) + ((TBL_F200(22) - TBL_F150(22)) * int200)
            ElseIf FuelIndex > 11 And FuelIndex < 11.5 Then
                iRtrn = Interpolate(11, 0.5, FuelIndex, TBL_F150(22), TBL_F200(22), TBL_F150(23), TBL_F200(23), int200)
            ElseIf FuelIndex = 11.5 Then
                ' Example: DragIndex 175 gives 2331 + 207 * 0.5 = 2434.5, stored as 2434.
                iRtrn = TBL_F150(23) + ((TBL_F200(23) - TBL_F150(23)) * int200)
            ElseIf FuelIndex > 11.5 And FuelIndex < 12 Then
                iRtrn = Interpolate(11.5, 0.5, FuelIndex, TBL_F150(23), TBL_F200(23), TBL_F150(24), TBL_F200(24), int200)
            ElseIf FuelIndex = 12 Then
                ' Example: DragIndex 175 gives 2438 + 212 * 0.5 = 2544.
                iRtrn = TBL_F150(24) + ((TBL_F200(24) - TBL_F150(24)) * int200)
            End If

        ElseIf DragIndex = 200 Then
            ' Same pattern as drag 0, read from TBL_F200 only.
            If FuelIndex = 0 Then 'Drag 200 Fuel 0
                iRtrn = TBL_F200(0)
            ElseIf FuelIndex > 0 And FuelIndex < 0.5 Then 'Drag 200 Fuel 0 to 0.5
                ' Example: FuelIndex 0.25 gives 0 + 115 * 0.5 = 57.5, stored as 58.
                ExtInterAmount = (FuelIndex - 0) / 0.5
                iRtrn = TBL_F200(0) - ((TBL_F200(0) - TBL_F200(1)) * ExtInterAmount)
            ElseIf FuelIndex = 0.5 Then 'Drag 200 Fuel 0.5
                iRtrn = TBL_F200(1)
            ElseIf FuelIndex > 0.5 And FuelIndex < 1 Then 'Drag 200 Fuel 0.5 to 1
                ExtInterAmount = (FuelIndex - 0.5) / 0.5
                ' Example: FuelIndex 0.75 gives 115 + 115 * 0.5 = 172.5, stored as 172.
                iRtrn = TBL_F200(1) - ((TBL_F200(1) - TBL_F200(2)) * ExtInterAmount)
            ElseIf FuelIndex = 1 Then  'Drag 200 Fuel 1
                iRtrn = TBL_F200(2)
            ElseIf FuelIndex > 1 And FuelIndex < 1.5 Then 'Drag 200 Fuel 1 to 1.5
                ' Example: FuelIndex 1.25 gives 230 + 120 * 0.5 = 290.
                ExtInterAmount = (FuelIndex - 1) / 0.5
                iRtrn = TBL_F200(2) - ((TBL_F200(2) - TBL_F200(3)) * ExtInterAmount)
            ElseIf FuelIndex = 1.5 Then 'Drag 200 Fuel 1.5
                iRtrn = TBL_F200(3)
            ElseIf FuelIndex > 1.5 And FuelIndex < 2 Then 'Drag 200 Fuel 1.5 to 2
                ' Example: FuelIndex 1.75 gives 350 + 120 * 0.5 = 410.
                ExtInterAmount = (FuelIndex - 1.5) / 0.5
                iRtrn = TBL_F200(3) - ((TBL_F200(3) - TBL_F200(4)) * ExtInterAmount)
            ElseIf FuelIndex = 2 Then 'Drag 200 Fuel 2
                iRtrn = TBL_F200(4)
            ElseIf FuelIndex > 2 And FuelIndex < 2.5 Then 'Drag 200 Fuel 2 to 2.5
                ' Example: FuelIndex 2.25 gives 470 + 105 * 0.5 = 522.5, stored as 522.
                ExtInterAmount = (FuelIndex - 2) / 0.5
                iRtrn = TBL_F200(4) - ((TBL_F200(4) - TBL_F200(5)) * ExtInterAmount)
            ElseIf FuelIndex = 2.5 Then  'Drag 200 fuel 2.5
                iRtrn = TBL_F200(5)
            ElseIf FuelIndex > 2.5 And FuelIndex < 3 Then 'Drag 200 Fuel 2.5 to 3
                ' Example: FuelIndex 2.75 gives 575 + 105 * 0.5 = 627.5, stored as 628.
                ExtInterAmount = (FuelIndex - 2.5) / 0.5
                iRtrn = TBL_F200(5) - ((TBL_F200(5) - TBL_F200(6)) * ExtInterAmount)
            ElseIf FuelIndex = 3 Then  'Drag 200 Fuel 3
                iRtrn = TBL_F200(6)
            ElseIf FuelIndex > 3 And FuelIndex < 3.5 Then 'Drag 200 Fuel 3 to 3.5
                ' Example: FuelIndex 3.4 gives a fraction of about 0.8, so 680 + 110 * 0.8 = 768.
                ExtInterAmount = (FuelIndex - 3) / 0.5
                iRtrn = TBL_F200(6) - ((TBL_F200(6) - TBL_F200(7)) * ExtInterAmount)
            ElseIf FuelIndex = 3.5 Then  'Drag 200 Fuel 3.5
                iRtrn = TBL_F200(7)
            ElseIf FuelIndex > 3.5 And FuelIndex < 4 Then 'Drag 200 Fuel 3.5 to 4
                ' Example: FuelIndex 3.75 gives 790 + 110 * 0.5 = 845.
                ExtInterAmount = (FuelIndex - 3.5) / 0.5
                iRtrn = TBL_F200(7) - ((TBL_F200(7) - TBL_F200(8)) * ExtInterAmount)
            ElseIf FuelIndex = 4 Then  'Drag 200 Fuel 4
                iRtrn = TBL_F200(8)
            ElseIf FuelIndex > 4 And FuelIndex < 4.5 Then 'Drag 200 Fuel 4 to 4.5
                ' Example: FuelIndex 4.25 gives 900 + 115 * 0.5 = 957.5, stored as 958.
                ExtInterAmount = (FuelIndex - 4) / 0.5
                iRtrn = TBL_F200(8) - ((TBL_F200(8) - TBL_F200(9)) * ExtInterAmount)
            ElseIf FuelIndex = 4.5 Then  'Drag 200 Fuel 4.5
                iRtrn = TBL_F200(9)
            ElseIf FuelIndex > 4.5 And FuelIndex < 5 Then 'Drag 200 Fuel 4.5 to 5
                ' Example: FuelIndex 4.75 gives 1015 + 115 * 0.5 = 1072.5, stored as 1072.
                ExtInterAmount = (FuelIndex - 4.5) / 0.5
                iRtrn = TBL_F200(9) - ((TBL_F200(9) - TBL_F200(10)) * ExtInterAmount)
            ElseIf FuelIndex = 5 Then  'Drag 200 Fuel 5
                iRtrn = TBL_F200(10)
            ElseIf FuelIndex > 5 And FuelIndex < 5.5 Then 'Drag 200 Fuel 5 to 5.5
                ' Example: FuelIndex 5.25 gives 1130 + 105 * 0.5 = 1182.5, stored as 1182.
                ExtInterAmount = (FuelIndex - 5) / 0.5
                iRtrn = TBL_F200(10) - ((TBL_F200(10) - TBL_F200(11)) * ExtInterAmount)
            ElseIf FuelIndex = 5.5 Then  'Drag 200 Fuel 5.5
                iRtrn = TBL_F200(11)
            ElseIf FuelIndex > 5.5 And FuelIndex < 6 Then 'Drag 200 Fuel 5.5 to 6
                ' Example: FuelIndex 5.75 gives 1235 + 105 * 0.5 = 1287.5, stored as 1288.
                ExtInterAmount = (FuelIndex - 5.5) / 0.5
                iRtrn = TBL_F200(11) - ((TBL_F200(11) - TBL_F200(12)) * ExtInterAmount)
            ElseIf FuelIndex = 6 Then  'Drag 200 Fuel 6
                iRtrn = TBL_F200(12)
            ElseIf FuelIndex > 6 And FuelIndex < 6.5 Then 'Drag 200 Fuel 6 to 6.5
                ' Example: FuelIndex 6.25 gives 1340 + 110 * 0.5 = 1395.
                ExtInterAmount = (FuelIndex - 6) / 0.5
                iRtrn = TBL_F200(12) - ((TBL_F200(12) - TBL_F200(13)) * ExtInterAmount)
            ElseIf FuelIndex = 6.5 Then  'Drag 200 Fuel 6.5
                iRtrn = TBL_F200(13)
            ElseIf FuelIndex > 6.5 And FuelIndex < 7 Then 'Drag 200 Fuel 6.5 to 7
                ' Example: FuelIndex 6.6 gives a fraction of about 0.2, so 1450 + 110 * 0.2 =
                ' 1472.
                ExtInterAmount = (FuelIndex - 6.5) / 0.5
                iRtrn = TBL_F200(13) - ((TBL_F200(13) - TBL_F200(14)) * ExtInterAmount)
            ElseIf FuelIndex = 7 Then  'Drag 200 Fuel 7
                iRtrn = TBL_F200(14)
            ElseIf FuelIndex > 7 And FuelIndex < 7.5 Then 'Drag 200 Fuel 7 to 7.5
                ' Example: FuelIndex 7.25 gives 1560 + 115 * 0.5 = 1617.5, stored as 1618.
                ExtInterAmount = (FuelIndex - 7) / 0.5
                iRtrn = TBL_F200(14) - ((TBL_F200(14) - TBL_F200(15)) * ExtInterAmount)
            ElseIf FuelIndex = 7.5 Then  'Drag 200 Fuel 7.5
                iRtrn = TBL_F200(15)
            ElseIf FuelIndex > 7.5 And FuelIndex < 8 Then 'Drag 200 Fuel 7.5 to 8
                ' Example: FuelIndex 7.75 gives 1675 + 115 * 0.5 = 1732.5, stored as 1732.
                ExtInterAmount = (FuelIndex - 7.5) / 0.5
                iRtrn = TBL_F200(15) - ((TBL_F200(15) - TBL_F200(16)) * ExtInterAmount)
            ElseIf FuelIndex = 8 Then  'Drag 200 Fuel 8
                iRtrn = TBL_F200(16)
            ElseIf FuelIndex > 8 And FuelIndex < 8.5 Then 'Drag 200 Fuel 8 to 8.5
                ' Example: FuelIndex 8.25 gives 1790 + 105 * 0.5 = 1842.5, stored as 1842.
                ExtInterAmount = (FuelIndex - 8) / 0.5
                iRtrn = TBL_F200(16) - ((TBL_F200(16) - TBL_F200(17)) * ExtInterAmount)
            ElseIf FuelIndex = 8.5 Then  'Drag 200 Fuel 8.5
                iRtrn = TBL_F200(17)
            ElseIf FuelIndex > 8.5 And FuelIndex < 9 Then 'Drag 200 Fuel 8.5 to 9
                ' Example: FuelIndex 8.75 gives 1895 + 105 * 0.5 = 1947.5, stored as 1948.
                ExtInterAmount = (FuelIndex - 8.5) / 0.5
                iRtrn = TBL_F200(17) - ((TBL_F200(17) - TBL_F200(18)) * ExtInterAmount)
            ElseIf FuelIndex = 9 Then  'Drag 200 Fuel 9
                iRtrn = TBL_F200(18)
            ElseIf FuelIndex > 9 And FuelIndex < 9.5 Then 'Drag 200 Fuel 9 to 9.5
                ' Example: FuelIndex 9.25 gives 2000 + 108 * 0.5 = 2054.
                ExtInterAmount = (FuelIndex - 9) / 0.5
                iRtrn = TBL_F200(18) - ((TBL_F200(18) - TBL_F200(19)) * ExtInterAmount)
            ElseIf FuelIndex = 9.5 Then  'Drag 200 Fuel 9.5
                iRtrn = TBL_F200(19)
            ElseIf FuelIndex > 9.5 And FuelIndex < 10 Then 'Drag 200 Fuel 9.5 to 10
                ' Example: FuelIndex 9.75 gives 2108 + 107 * 0.5 = 2161.5, stored as 2162.
                ExtInterAmount = (FuelIndex - 9.5) / 0.5
                iRtrn = TBL_F200(19) - ((TBL_F200(19) - TBL_F200(20)) * ExtInterAmount)
            ElseIf FuelIndex = 10 Then  'Drag 200 Fuel 10
                iRtrn = TBL_F200(20)
            ElseIf FuelIndex > 10 And FuelIndex < 10.5 Then 'Drag 200 Fuel 10 to 10.5
                ' Example: FuelIndex 10.25 gives 2215 + 105 * 0.5 = 2267.5, stored as 2268.
                ExtInterAmount = (FuelIndex - 10) / 0.5
                iRtrn = TBL_F200(20) - ((TBL_F200(20) - TBL_F200(21)) * ExtInterAmount)
            ElseIf FuelIndex = 10.5 Then  'Drag 200 Fuel 10.5
                iRtrn = TBL_F200(21)
            ElseIf FuelIndex > 10.5 And FuelIndex < 11 Then 'Drag 200 Fuel 10.5 to 11
                ' Example: FuelIndex 10.75 gives 2320 + 105 * 0.5 = 2372.5, stored as 2372.
                ExtInterAmount = (FuelIndex - 10.5) / 0.5
                iRtrn = TBL_F200(21) - ((TBL_F200(21) - TBL_F200(22)) * ExtInterAmount)
            ElseIf FuelIndex = 11 Then  'Drag 200 Fuel 11
                iRtrn = TBL_F200(22)
            ElseIf FuelIndex > 11 And FuelIndex < 11.5 Then 'Drag 200 Fuel 11 to 11.5
                ' Example: FuelIndex 11.25 gives 2425 + 113 * 0.5 = 2481.5, stored as 2482.
                ExtInterAmount = (FuelIndex - 11) / 0.5
                iRtrn = TBL_F200(22) - ((TBL_F200(22) - TBL_F200(23)) * ExtInterAmount)
            ElseIf FuelIndex = 11.5 Then  'Drag 200 Fuel 11.5
                iRtrn = TBL_F200(23)
            ElseIf FuelIndex > 11.5 And FuelIndex < 12 Then 'Drag 200 Fuel 11.5 to 12
                ExtInterAmount = (FuelIndex - 11.5) / 0.5
                ' Example: FuelIndex 11.75 gives 2538 + 112 * 0.5 = 2594.
                iRtrn = TBL_F200(23) - ((TBL_F200(23) - TBL_F200(24)) * ExtInterAmount)
            ElseIf FuelIndex = 12 Then  'Drag 200 Fuel 12
                iRtrn = TBL_F200(24)
            End If
        ElseIf DragIndex > 200 And DragIndex < 300 Then

            ' The divisor is 100 here, not 50, because the columns jump from 200 to 300. Example:
            ' DragIndex 250 gives 0.5. With 50 the fraction would run from 1.02 to 1.98 for drags
            ' 201 to 299 and push past the 300 column.
            int300 = (DragIndex - 200) / 100
            If FuelIndex = 0 Then 'Drag Inter 200-300
                iRtrn = TBL_F200(0)
            ElseIf FuelIndex > 0 And FuelIndex < 0.5 Then
                ' The first open interval mixes 0 and 0 at FuelIndex 0 with 115 and 120 at
                ' FuelIndex 0.5.
                iRtrn = Interpolate(0, 0.5, FuelIndex, TBL_F200(0), TBL_F300(0), TBL_F200(1), TBL_F300(1), int300)
            ElseIf FuelIndex = 0.5 Then
                ' Example: DragIndex 250 gives 115 + 5 * 0.5 = 117.5, stored as 118.
                iRtrn = TBL_F200(1) + ((TBL_F300(1) - TBL_F200(1)) * int300)
            ElseIf FuelIndex > 0.5 And FuelIndex < 1 Then
                iRtrn = Interpolate(0.5, 0.5, FuelIndex, TBL_F200(1), TBL_F300(1), TBL_F200(2), TBL_F300(2), int300)
            ElseIf FuelIndex = 1 Then
                ' Example: DragIndex 250 gives int300 0.5, so 230 + 10 * 0.5 = 235.
                iRtrn = TBL_F200(2) + ((TBL_F300(2) - TBL_F200(2)) * int300)
            ElseIf FuelIndex > 1 And FuelIndex < 1.5 Then
                iRtrn = Interpolate(1, 0.5, FuelIndex, TBL_F200(2), TBL_F300(2), TBL_F200(3), TBL_F300(3), int300)
            ElseIf FuelIndex = 1.5 Then
                ' Example: DragIndex 225 gives int300 0.25, so 350 + 18 * 0.25 = 354.5, stored as
                ' 354, the even neighbour.
                iRtrn = TBL_F200(3) + ((TBL_F300(3) - TBL_F200(3)) * int300)
            ElseIf FuelIndex > 1.5 And FuelIndex < 2 Then
                iRtrn = Interpolate(1.5, 0.5, FuelIndex, TBL_F200(3), TBL_F300(3), TBL_F200(4), TBL_F300(4), int300)
            ElseIf FuelIndex = 2 Then
                ' Example: DragIndex 275 gives int300 0.75, so 470 + 25 * 0.75 = 488.75, stored as
                ' 489.
                iRtrn = TBL_F200(4) + ((TBL_F300(4) - TBL_F200(4)) * int300)
            ElseIf FuelIndex > 2 And FuelIndex < 2.5 Then
                iRtrn = Interpolate(2, 0.5, FuelIndex, TBL_F200(4), TBL_F300(4), TBL_F200(5), TBL_F300(5), int300)
            ElseIf FuelIndex = 2.5 Then
                ' Example: DragIndex 250 gives 575 + 63 * 0.5 = 606.5, stored as 606.
                iRtrn = TBL_F200(5) + ((TBL_F300(5) - TBL_F200(5)) * int300)
            ElseIf FuelIndex > 2.5 And FuelIndex < 3 Then
                iRtrn = Interpolate(2.5, 0.5, FuelIndex, TBL_F200(5), TBL_F300(5), TBL_F200(6), TBL_F300(6), int300)
            ElseIf FuelIndex = 3 Then
                ' Example: DragIndex 250 gives 680 + 100 * 0.5 = 730.
                iRtrn = TBL_F200(6) + ((TBL_F300(6) - TBL_F200(6)) * int300)
            ElseIf FuelIndex > 3 And FuelIndex < 3.5 Then
                iRtrn = Interpolate(3, 0.5, FuelIndex, TBL_F200(6), TBL_F300(6), TBL_F200(7), TBL_F300(7), int300)
            ElseIf FuelIndex = 3.5 Then
                ' Example: DragIndex 220 gives int300 0.2, so 790 + 135 * 0.2 = 817.
                iRtrn = TBL_F200(7) + ((TBL_F300(7) - TBL_F200(7)) * int300)
            ElseIf FuelIndex > 3.5 And FuelIndex < 4 Then
                iRtrn = Interpolate(3.5, 0.5, FuelIndex, TBL_F200(7), TBL_F300(7), TBL_F200(8), TBL_F300(8), int300)
            ElseIf FuelIndex = 4 Then
                ' Example: DragIndex 250 gives 900 + 170 * 0.5 = 985.
                iRtrn = TBL_F200(8) + ((TBL_F300(8) - TBL_F200(8)) * int300)
            ElseIf FuelIndex > 4 And FuelIndex < 4.5 Then
                iRtrn = Interpolate(4, 0.5, FuelIndex, TBL_F200(8), TBL_F300(8), TBL_F200(9), TBL_F300(9), int300)
            ElseIf FuelIndex = 4.5 Then
                ' Example: DragIndex 240 gives int300 0.4, so 1015 + 205 * 0.4 = 1097.
                iRtrn = TBL_F200(9) + ((TBL_F300(9) - TBL_F200(9)) * int300)
            ElseIf FuelIndex > 4.5 And FuelIndex < 5 Then
                iRtrn = Interpolate(4.5, 0.5, FuelIndex, TBL_F200(9), TBL_F300(9), TBL_F200(10), TBL_F300(10), int300)
            ElseIf FuelIndex = 5 Then
                ' Example: DragIndex 250 gives 1130 + 240 * 0.5 = 1250.
                iRtrn = TBL_F200(10) + ((TBL_F300(10) - TBL_F200(10)) * int300)
            ElseIf FuelIndex > 5 And FuelIndex < 5.5 Then
                iRtrn = Interpolate(5, 0.5, FuelIndex, TBL_F200(10), TBL_F300(10), TBL_F200(11), TBL_F300(11), int300)
            ElseIf FuelIndex = 5.5 Then
                ' Example: DragIndex 290 gives int300 0.9, so 1235 + 280 * 0.9 = 1487.
                iRtrn = TBL_F200(11) + ((TBL_F300(11) - TBL_F200(11)) * int300)
            ElseIf FuelIndex > 5.5 And FuelIndex < 6 Then
                iRtrn = Interpolate(5.5, 0.5, FuelIndex, TBL_F200(11), TBL_F300(11), TBL_F200(12), TBL_F300(12), int300)
            ElseIf FuelIndex = 6 Then
                ' Example: DragIndex 250 gives 1340 + 320 * 0.5 = 1500.
                iRtrn = TBL_F200(12) + ((TBL_F300(12) - TBL_F200(12)) * int300)
            ElseIf FuelIndex > 6 And FuelIndex < 6.5 Then
                iRtrn = Interpolate(6, 0.5, FuelIndex, TBL_F200(12), TBL_F300(12), TBL_F200(13), TBL_F300(13), int300)
            ElseIf FuelIndex = 6.5 Then
                ' Example: DragIndex 260 gives int300 0.6, so 1450 + 355 * 0.6 = 1663.
                iRtrn = TBL_F200(13) + ((TBL_F300(13) - TBL_F200(13)) * int300)
            ElseIf FuelIndex > 6.5 And FuelIndex < 7 Then
                iRtrn = Interpolate(6.5, 0.5, FuelIndex, TBL_F200(13), TBL_F300(13), TBL_F200(14), TBL_F300(14), int300)
            ElseIf FuelIndex = 7 Then
                ' Example: DragIndex 250 gives 1560 + 390 * 0.5 = 1755.
                iRtrn = TBL_F200(14) + ((TBL_F300(14) - TBL_F200(14)) * int300)
            ElseIf FuelIndex > 7 And FuelIndex < 7.5 Then
                iRtrn = Interpolate(7, 0.5, FuelIndex, TBL_F200(14), TBL_F300(14), TBL_F200(15), TBL_F300(15), int300)
            ElseIf FuelIndex = 7.5 Then
                ' Example: DragIndex 250 gives 1675 + 430 * 0.5 = 1890.
                iRtrn = TBL_F200(15) + ((TBL_F300(15) - TBL_F200(15)) * int300)
            ElseIf FuelIndex > 7.5 And FuelIndex < 8 Then
                iRtrn = Interpolate(7.5, 0.5, FuelIndex, TBL_F200(15), TBL_F300(15), TBL_F200(16), TBL_F300(16), int300)
            ElseIf FuelIndex = 8 Then
                ' Example: DragIndex 225 gives int300 0.25, so 1790 + 470 * 0.25 = 1907.5, stored
                ' as 1908.
                iRtrn = TBL_F200(16) + ((TBL_F300(16) - TBL_F200(16)) * int300)
            ElseIf FuelIndex > 8 And FuelIndex < 8.5 Then
                iRtrn = Interpolate(8, 0.5, FuelIndex, TBL_F200(16), TBL_F300(16), TBL_F200(17), TBL_F300(17), int300)
            ElseIf FuelIndex = 8.5 Then
                ' Example: DragIndex 250 gives 1895 + 515 * 0.5 = 2152.5, stored as 2152.
                iRtrn = TBL_F200(17) + ((TBL_F300(17) - TBL_F200(17)) * int300)
            ElseIf FuelIndex > 8.5 And FuelIndex < 9 Then
                iRtrn = Interpolate(8.5, 0.5, FuelIndex, TBL_F200(17), TBL_F300(17), TBL_F200(18), TBL_F300(18), int300)
            ElseIf FuelIndex = 9 Then
                ' Example: DragIndex 250 gives 2000 + 560 * 0.5 = 2280.
                iRtrn = TBL_F200(18) + ((TBL_F300(18) - TBL_F200(18)) * int300)
            ElseIf FuelIndex > 9 And FuelIndex < 9.5 Then
                iRtrn = Interpolate(9, 0.5, FuelIndex, TBL_F200(18), TBL_F300(18), TBL_F200(19), TBL_F300(19), int300)
            ElseIf FuelIndex = 9.5 Then
                ' Example: DragIndex 250 gives 2108 + 602 * 0.5 = 2409.
                iRtrn = TBL_F200(19) + ((TBL_F300(19) - TBL_F200(19)) * int300)
            ElseIf FuelIndex > 9.5 And FuelIndex < 10 Then
                iRtrn = Interpolate(9.5, 0.5, FuelIndex, TBL_F200(19), TBL_F300(19), TBL_F200(20), TBL_F300(20), int300)
            ElseIf FuelIndex = 10 Then
                ' Example: DragIndex 250 gives 2215 + 645 * 0.5 = 2537.5, stored as 2538.
                iRtrn = TBL_F200(20) + ((TBL_F300(20) - TBL_F200(20)) * int300)
            ElseIf FuelIndex > 10 And FuelIndex < 10.5 Then
                iRtrn = Interpolate(10, 0.5, FuelIndex, TBL_F200(20), TBL_F300(20), TBL_F200(21), TBL_F300(21), int300)
            ElseIf FuelIndex = 10.5 Then
                ' Example: DragIndex 250 gives 2320 + 700 * 0.5 = 2670.
                iRtrn = TBL_F200(21) + ((TBL_F300(21) - TBL_F200(21)) * int300)
            ElseIf FuelIndex > 10.5 And FuelIndex < 11 Then
                ' From FuelIndex 10.5 to 11 the drag gap across the cells of this call grows from
                ' 700 to 755, the widest gap anywhere in the 200-to-300 range.
                iRtrn = Interpolate(10.5, 0.5, FuelIndex, TBL_F200(21), TBL_F300(21), TBL_F200(22), TBL_F300(22), int300)
            ElseIf FuelIndex = 11 Then
                ' Example: DragIndex 250 gives 2425 + 755 * 0.5 = 2802.5, stored as 2802.
                iRtrn = TBL_F200(22) + ((TBL_F300(22) - TBL_F200(22)) * int300)
            ElseIf FuelIndex > 11 And FuelIndex < 11.5 Then
                ' From FuelIndex 11 to 11.5 the drag gap falls from 755 to 642, because TBL_F300
                ' stays at 3180 while TBL_F200 climbs.
                iRtrn = Interpolate(11, 0.5, FuelIndex, TBL_F200(22), TBL_F300(22), TBL_F200(23), TBL_F300(23), int300)
            ElseIf FuelIndex = 11.5 Then
                ' Example: DragIndex 280 gives int300 0.8, so 2538 + 642 * 0.8 = 3051.6, stored as
                ' 3052.
                iRtrn = TBL_F200(23) + ((TBL_F300(23) - TBL_F200(23)) * int300)
            ElseIf FuelIndex > 11.5 And FuelIndex < 12 Then
                ' From FuelIndex 11.5 to 12 the drag gap falls again, from 642 to 530.
                iRtrn = Interpolate(11.5, 0.5, FuelIndex, TBL_F200(23), TBL_F300(23), TBL_F200(24), TBL_F300(24), int300)
            ElseIf FuelIndex = 12 Then
                ' Example: DragIndex 250 gives 2650 + 530 * 0.5 = 2915.
                iRtrn = TBL_F200(24) + ((TBL_F300(24) - TBL_F200(24)) * int300)
            End If

        ElseIf DragIndex = 300 Then
            ' Same pattern as drag 0, read from TBL_F300 only.
            If FuelIndex = 0 Then 'Drag 300 Fuel 0
                iRtrn = TBL_F300(0)
            ElseIf FuelIndex > 0 And FuelIndex < 0.5 Then 'Drag 300 Fuel 0 to 0.5
                ' Example: FuelIndex 0.25 gives 0 + 120 * 0.5 = 60.
                ExtInterAmount = (FuelIndex - 0) / 0.5
                iRtrn = TBL_F300(0) - ((TBL_F300(0) - TBL_F300(1)) * ExtInterAmount)
            ElseIf FuelIndex = 0.5 Then 'Drag 300 Fuel 0.5
                iRtrn = TBL_F300(1)
            ElseIf FuelIndex > 0.5 And FuelIndex < 1 Then 'Drag 300 Fuel 0.5 to 1
                ExtInterAmount = (FuelIndex - 0.5) / 0.5
                ' Example: FuelIndex 0.75 gives 120 + 120 * 0.5 = 180.
                iRtrn = TBL_F300(1) - ((TBL_F300(1) - TBL_F300(2)) * ExtInterAmount)
            ElseIf FuelIndex = 1 Then  'Drag 300 Fuel 1
                iRtrn = TBL_F300(2)
            ElseIf FuelIndex > 1 And FuelIndex < 1.5 Then 'Drag 300 Fuel 1 to 1.5
                ' Example: FuelIndex 1.25 gives 240 + 128 * 0.5 = 304.
                ExtInterAmount = (FuelIndex - 1) / 0.5
                iRtrn = TBL_F300(2) - ((TBL_F300(2) - TBL_F300(3)) * ExtInterAmount)
            ElseIf FuelIndex = 1.5 Then 'Drag 300 Fuel 1.5
                iRtrn = TBL_F300(3)
            ElseIf FuelIndex > 1.5 And FuelIndex < 2 Then 'Drag 300 Fuel 1.5 to 2
                ' Example: FuelIndex 1.75 gives 368 + 127 * 0.5 = 431.5, stored as 432.
                ExtInterAmount = (FuelIndex - 1.5) / 0.5
                iRtrn = TBL_F300(3) - ((TBL_F300(3) - TBL_F300(4)) * ExtInterAmount)
            ElseIf FuelIndex = 2 Then 'Drag 300 Fuel 2
                iRtrn = TBL_F300(4)
            ElseIf FuelIndex > 2 And FuelIndex < 2.5 Then 'Drag 300 Fuel 2 to 2.5
                ' Example: FuelIndex 2.25 gives 495 + 143 * 0.5 = 566.5, stored as 566.
                ExtInterAmount = (FuelIndex - 2) / 0.5
                iRtrn = TBL_F300(4) - ((TBL_F300(4) - TBL_F300(5)) * ExtInterAmount)
            ElseIf FuelIndex = 2.5 Then  'Drag 300 fuel 2.5
                iRtrn = TBL_F300(5)
            ElseIf FuelIndex > 2.5 And FuelIndex < 3 Then 'Drag 300 Fuel 2.5 to 3
                ' Example: FuelIndex 2.75 gives 638 + 142 * 0.5 = 709.
                ExtInterAmount = (FuelIndex - 2.5) / 0.5
                iRtrn = TBL_F300(5) - ((TBL_F300(5) - TBL_F300(6)) * ExtInterAmount)
            ElseIf FuelIndex = 3 Then  'Drag 300 Fuel 3
                iRtrn = TBL_F300(6)
            ElseIf FuelIndex > 3 And FuelIndex < 3.5 Then 'Drag 300 Fuel 3 to 3.5
                ' Example: FuelIndex 3.25 gives 780 + 145 * 0.5 = 852.5, stored as 852.
                ExtInterAmount = (FuelIndex - 3) / 0.5
                iRtrn = TBL_F300(6) - ((TBL_F300(6) - TBL_F300(7)) * ExtInterAmount)
            ElseIf FuelIndex = 3.5 Then  'Drag 300 Fuel 3.5
                iRtrn = TBL_F300(7)
            ElseIf FuelIndex > 3.5 And FuelIndex < 4 Then 'Drag 300 Fuel 3.5 to 4
                ' Example: FuelIndex 3.75 gives 925 + 145 * 0.5 = 997.5, stored as 998.
                ExtInterAmount = (FuelIndex - 3.5) / 0.5
                iRtrn = TBL_F300(7) - ((TBL_F300(7) - TBL_F300(8)) * ExtInterAmount)
            ElseIf FuelIndex = 4 Then  'Drag 300 Fuel 4
                iRtrn = TBL_F300(8)
            ElseIf FuelIndex > 4 And FuelIndex < 4.5 Then 'Drag 300 Fuel 4 to 4.5
                ' Example: FuelIndex 4.25 gives 1070 + 150 * 0.5 = 1145.
                ExtInterAmount = (FuelIndex - 4) / 0.5
                iRtrn = TBL_F300(8) - ((TBL_F300(8) - TBL_F300(9)) * ExtInterAmount)
            ElseIf FuelIndex = 4.5 Then  'Drag 300 Fuel 4.5
                iRtrn = TBL_F300(9)
            ElseIf FuelIndex > 4.5 And FuelIndex < 5 Then 'Drag 300 Fuel 4.5 to 5
                ' Example: FuelIndex 4.75 gives 1220 + 150 * 0.5 = 1295.
                ExtInterAmount = (FuelIndex - 4.5) / 0.5
                iRtrn = TBL_F300(9) - ((TBL_F300(9) - TBL_F300(10)) * ExtInterAmount)
            ElseIf FuelIndex = 5 Then  'Drag 300 Fuel 5
                iRtrn = TBL_F300(10)
            ElseIf FuelIndex > 5 And FuelIndex < 5.5 Then 'Drag 300 Fuel 5 to 5.5
                ' Example: FuelIndex 5.25 gives 1370 + 145 * 0.5 = 1442.5, stored as 1442.
                ExtInterAmount = (FuelIndex - 5) / 0.5
                iRtrn = TBL_F300(10) - ((TBL_F300(10) - TBL_F300(11)) * ExtInterAmount)
            ElseIf FuelIndex = 5.5 Then  'Drag 300 Fuel 5.5
                iRtrn = TBL_F300(11)
            ElseIf FuelIndex > 5.5 And FuelIndex < 6 Then 'Drag 300 Fuel 5.5 to 6
                ' Example: FuelIndex 5.75 gives 1515 + 145 * 0.5 = 1587.5, stored as 1588.
                ExtInterAmount = (FuelIndex - 5.5) / 0.5
                iRtrn = TBL_F300(11) - ((TBL_F300(11) - TBL_F300(12)) * ExtInterAmount)
            ElseIf FuelIndex = 6 Then  'Drag 300 Fuel 6
                iRtrn = TBL_F300(12)
            ElseIf FuelIndex > 6 And FuelIndex < 6.5 Then 'Drag 300 Fuel 6 to 6.5
                ' Example: FuelIndex 6.25 gives 1660 + 145 * 0.5 = 1732.5, stored as 1732.
                ExtInterAmount = (FuelIndex - 6) / 0.5
                iRtrn = TBL_F300(12) - ((TBL_F300(12) - TBL_F300(13)) * ExtInterAmount)
            ElseIf FuelIndex = 6.5 Then  'Drag 300 Fuel 6.5
                iRtrn = TBL_F300(13)
            ElseIf FuelIndex > 6.5 And FuelIndex < 7 Then 'Drag 300 Fuel 6.5 to 7
                ' Example: FuelIndex 6.75 gives 1805 + 145 * 0.5 = 1877.5, stored as 1878.
                ExtInterAmount = (FuelIndex - 6.5) / 0.5
                iRtrn = TBL_F300(13) - ((TBL_F300(13) - TBL_F300(14)) * ExtInterAmount)
            ElseIf FuelIndex = 7 Then  'Drag 300 Fuel 7
                iRtrn = TBL_F300(14)
            ElseIf FuelIndex > 7 And FuelIndex < 7.5 Then 'Drag 300 Fuel 7 to 7.5
                ' Example: FuelIndex 7.25 gives 1950 + 155 * 0.5 = 2027.5, stored as 2028.
                ExtInterAmount = (FuelIndex - 7) / 0.5
                iRtrn = TBL_F300(14) - ((TBL_F300(14) - TBL_F300(15)) * ExtInterAmount)
            ElseIf FuelIndex = 7.5 Then  'Drag 300 Fuel 7.5
                iRtrn = TBL_F300(15)
            ElseIf FuelIndex > 7.5 And FuelIndex < 8 Then 'Drag 300 Fuel 7.5 to 8
                ' Example: FuelIndex 7.75 gives 2105 + 155 * 0.5 = 2182.5, stored as 2182.
                ExtInterAmount = (FuelIndex - 7.5) / 0.5
                iRtrn = TBL_F300(15) - ((TBL_F300(15) - TBL_F300(16)) * ExtInterAmount)
            ElseIf FuelIndex = 8 Then  'Drag 300 Fuel 8
                iRtrn = TBL_F300(16)
            ElseIf FuelIndex > 8 And FuelIndex < 8.5 Then 'Drag 300 Fuel 8 to 8.5
                ' Example: FuelIndex 8.25 gives 2260 + 150 * 0.5 = 2335.
                ExtInterAmount = (FuelIndex - 8) / 0.5
                iRtrn = TBL_F300(16) - ((TBL_F300(16) - TBL_F300(17)) * ExtInterAmount)
            ElseIf FuelIndex = 8.5 Then  'Drag 300 Fuel 8.5
                iRtrn = TBL_F300(17)
            ElseIf FuelIndex > 8.5 And FuelIndex < 9 Then 'Drag 300 Fuel 8.5 to 9
                ' Example: FuelIndex 8.75 gives 2410 + 150 * 0.5 = 2485.
                ExtInterAmount = (FuelIndex - 8.5) / 0.5
                iRtrn = TBL_F300(17) - ((TBL_F300(17) - TBL_F300(18)) * ExtInterAmount)
            ElseIf FuelIndex = 9 Then  'Drag 300 Fuel 9
                iRtrn = TBL_F300(18)
            ElseIf FuelIndex > 9 And FuelIndex < 9.5 Then 'Drag 300 Fuel 9 to 9.5
                ' Example: FuelIndex 9.25 gives 2560 + 150 * 0.5 = 2635.
                ExtInterAmount = (FuelIndex - 9) / 0.5
                iRtrn = TBL_F300(18) - ((TBL_F300(18) - TBL_F300(19)) * ExtInterAmount)
            ElseIf FuelIndex = 9.5 Then  'Drag 300 Fuel 9.5
                iRtrn = TBL_F300(19)
            ElseIf FuelIndex > 9.5 And FuelIndex < 10 Then 'Drag 300 Fuel 9.5 to 10
                ' Example: FuelIndex 9.75 gives 2710 + 150 * 0.5 = 2785.
                ExtInterAmount = (FuelIndex - 9.5) / 0.5
                iRtrn = TBL_F300(19) - ((TBL_F300(19) - TBL_F300(20)) * ExtInterAmount)
            ElseIf FuelIndex = 10 Then  'Drag 300 Fuel 10
                iRtrn = TBL_F300(20)
            ElseIf FuelIndex > 10 And FuelIndex < 10.5 Then 'Drag 300 Fuel 10 to 10.5
                ' Example: FuelIndex 10.25 gives 2860 + 160 * 0.5 = 2940.
                ExtInterAmount = (FuelIndex - 10) / 0.5
                iRtrn = TBL_F300(20) - ((TBL_F300(20) - TBL_F300(21)) * ExtInterAmount)
            ElseIf FuelIndex = 10.5 Then  'Drag 300 Fuel 10.5
                iRtrn = TBL_F300(21)
            ElseIf FuelIndex > 10.5 And FuelIndex < 11 Then 'Drag 300 Fuel 10.5 to 11
                ExtInterAmount = (FuelIndex - 10.5) / 0.5
                ' Example: FuelIndex 10.75 gives 3020 + 160 * 0.5 = 3100.
                iRtrn = TBL_F300(21) - ((TBL_F300(21) - TBL_F300(22)) * ExtInterAmount)
            ElseIf FuelIndex = 11 Then  'Drag 300 Fuel 11
                iRtrn = TBL_F300(22)
            ElseIf FuelIndex > 11 And FuelIndex < 11.5 Then 'Drag 300 Fuel 11 to 11.5
                ExtInterAmount = (FuelIndex - 11) / 0.5
                ' Slots 22 and 23 are both 3180, so every FuelIndex in this interval returns 3180.
                iRtrn = TBL_F300(22) - ((TBL_F300(22) - TBL_F300(23)) * ExtInterAmount)
            ElseIf FuelIndex = 11.5 Then  'Drag 300 Fuel 11.5
                iRtrn = TBL_F300(23)
            ElseIf FuelIndex > 11.5 And FuelIndex < 12 Then 'Drag 300 Fuel 11.5 to 12
                ExtInterAmount = (FuelIndex - 11.5) / 0.5
                iRtrn = TBL_F300(23) - ((TBL_F300(23) - TBL_F300(24)) * ExtInterAmount)
            ElseIf FuelIndex = 12 Then  'Drag 300 Fuel 12
                iRtrn = TBL_F300(24)
            End If
        ElseIf DragIndex > 300 And DragIndex < 400 Then

            ' The divisor is again 100 because the 300 and 400 columns are 100 apart. DragIndex
            ' 350 gives 0.5, and DragIndex 301 gives 0.01. Because DragIndex is an Integer, the
            ' drag fraction moves in steps of 1/100 here and 1/50 below 200.
            int400 = (DragIndex - 300) / 100

            If FuelIndex = 0 Then 'Drag Inter 300-400
                iRtrn = TBL_F300(0)
            ElseIf FuelIndex > 0 And FuelIndex < 0.5 Then
                ' The first open interval mixes 0 and 0 at FuelIndex 0 with 120 and 125 at
                ' FuelIndex 0.5.
                iRtrn = Interpolate(0, 0.5, FuelIndex, TBL_F300(0), TBL_F400(0), TBL_F300(1), TBL_F400(1), int400)
            ElseIf FuelIndex = 0.5 Then
                ' Example: DragIndex 350 gives int400 0.5, so 120 + 5 * 0.5 = 122.5, stored as
                ' 122.
                iRtrn = TBL_F300(1) + ((TBL_F400(1) - TBL_F300(1)) * int400)
            ElseIf FuelIndex > 0.5 And FuelIndex < 1 Then
                iRtrn = Interpolate(0.5, 0.5, FuelIndex, TBL_F300(1), TBL_F400(1), TBL_F300(2), TBL_F400(2), int400)
            ElseIf FuelIndex = 1 Then
                ' Example: DragIndex 350 gives int400 0.5, so 240 + 10 * 0.5 = 245.
                iRtrn = TBL_F300(2) + ((TBL_F400(2) - TBL_F300(2)) * int400)
            ElseIf FuelIndex > 1 And FuelIndex < 1.5 Then
                iRtrn = Interpolate(1, 0.5, FuelIndex, TBL_F300(2), TBL_F400(2), TBL_F300(3), TBL_F400(3), int400)
            ElseIf FuelIndex = 1.5 Then
                ' Example: DragIndex 325 gives int400 0.25, so 368 + 12 * 0.25 = 371.
                iRtrn = TBL_F300(3) + ((TBL_F400(3) - TBL_F300(3)) * int400)
            ElseIf FuelIndex > 1.5 And FuelIndex < 2 Then
                iRtrn = Interpolate(1.5, 0.5, FuelIndex, TBL_F300(3), TBL_F400(3), TBL_F300(4), TBL_F400(4), int400)
            ElseIf FuelIndex = 2 Then
                ' Example: DragIndex 375 gives int400 0.75, so 495 + 15 * 0.75 = 506.25, stored as
                ' 506.
                iRtrn = TBL_F300(4) + ((TBL_F400(4) - TBL_F300(4)) * int400)
            ElseIf FuelIndex > 2 And FuelIndex < 2.5 Then
                iRtrn = Interpolate(2, 0.5, FuelIndex, TBL_F300(4), TBL_F400(4), TBL_F300(5), TBL_F400(5), int400)
            ElseIf FuelIndex = 2.5 Then
                ' Example: DragIndex 350 gives 638 + 37 * 0.5 = 656.5, stored as 656.
                iRtrn = TBL_F300(5) + ((TBL_F400(5) - TBL_F300(5)) * int400)
            ElseIf FuelIndex > 2.5 And FuelIndex < 3 Then
                iRtrn = Interpolate(2.5, 0.5, FuelIndex, TBL_F300(5), TBL_F400(5), TBL_F300(6), TBL_F400(6), int400)
            ElseIf FuelIndex = 3 Then
                ' Example: DragIndex 350 gives 780 + 60 * 0.5 = 810.
                iRtrn = TBL_F300(6) + ((TBL_F400(6) - TBL_F300(6)) * int400)
            ElseIf FuelIndex > 3 And FuelIndex < 3.5 Then
                iRtrn = Interpolate(3, 0.5, FuelIndex, TBL_F300(6), TBL_F400(6), TBL_F300(7), TBL_F400(7), int400)
            ElseIf FuelIndex = 3.5 Then
                ' Example: DragIndex 320 gives int400 0.2, so 925 + 75 * 0.2 = 940.
                iRtrn = TBL_F300(7) + ((TBL_F400(7) - TBL_F300(7)) * int400)
            ElseIf FuelIndex > 3.5 And FuelIndex < 4 Then
                iRtrn = Interpolate(3.5, 0.5, FuelIndex, TBL_F300(7), TBL_F400(7), TBL_F300(8), TBL_F400(8), int400)
            ElseIf FuelIndex = 4 Then
                ' Example: DragIndex 350 gives 1070 + 90 * 0.5 = 1115.
                iRtrn = TBL_F300(8) + ((TBL_F400(8) - TBL_F300(8)) * int400)
            ElseIf FuelIndex > 4 And FuelIndex < 4.5 Then
                iRtrn = Interpolate(4, 0.5, FuelIndex, TBL_F300(8), TBL_F400(8), TBL_F300(9), TBL_F400(9), int400)
            ElseIf FuelIndex = 4.5 Then
                ' Example: DragIndex 380 gives int400 0.8, so 1220 + 110 * 0.8 = 1308.
                iRtrn = TBL_F300(9) + ((TBL_F400(9) - TBL_F300(9)) * int400)
            ElseIf FuelIndex > 4.5 And FuelIndex < 5 Then
                iRtrn = Interpolate(4.5, 0.5, FuelIndex, TBL_F300(9), TBL_F400(9), TBL_F300(10), TBL_F400(10), int400)
            ElseIf FuelIndex = 5 Then
                ' Example: DragIndex 350 gives 1370 + 130 * 0.5 = 1435.
                iRtrn = TBL_F300(10) + ((TBL_F400(10) - TBL_F300(10)) * int400)
            ElseIf FuelIndex > 5 And FuelIndex < 5.5 Then
                iRtrn = Interpolate(5, 0.5, FuelIndex, TBL_F300(10), TBL_F400(10), TBL_F300(11), TBL_F400(11), int400)
            ElseIf FuelIndex = 5.5 Then
                ' Example: DragIndex 340 gives int400 0.4, so 1515 + 155 * 0.4 = 1577.
                iRtrn = TBL_F300(11) + ((TBL_F400(11) - TBL_F300(11)) * int400)
            ElseIf FuelIndex > 5.5 And FuelIndex < 6 Then
                iRtrn = Interpolate(5.5, 0.5, FuelIndex, TBL_F300(11), TBL_F400(11), TBL_F300(12), TBL_F400(12), int400)
            ElseIf FuelIndex = 6 Then
                ' Example: DragIndex 350 gives 1660 + 180 * 0.5 = 1750.
                iRtrn = TBL_F300(12) + ((TBL_F400(12) - TBL_F300(12)) * int400)
            ElseIf FuelIndex > 6 And FuelIndex < 6.5 Then
                iRtrn = Interpolate(6, 0.5, FuelIndex, TBL_F300(12), TBL_F400(12), TBL_F300(13), TBL_F400(13), int400)
            ElseIf FuelIndex = 6.5 Then
                ' Example: DragIndex 375 gives int400 0.75, so 1805 + 205 * 0.75 = 1958.75, stored
                ' as 1959.
                iRtrn = TBL_F300(13) + ((TBL_F400(13) - TBL_F300(13)) * int400)
            ElseIf FuelIndex > 6.5 And FuelIndex < 7 Then
                iRtrn = Interpolate(6.5, 0.5, FuelIndex, TBL_F300(13), TBL_F400(13), TBL_F300(14), TBL_F400(14), int400)
            ElseIf FuelIndex = 7 Then
                ' Example: DragIndex 350 gives 1950 + 230 * 0.5 = 2065.
                iRtrn = TBL_F300(14) + ((TBL_F400(14) - TBL_F300(14)) * int400)
            ElseIf FuelIndex > 7 And FuelIndex < 7.5 Then
                iRtrn = Interpolate(7, 0.5, FuelIndex, TBL_F300(14), TBL_F400(14), TBL_F300(15), TBL_F400(15), int400)
            ElseIf FuelIndex = 7.5 Then
                ' Example: DragIndex 350 gives 2105 + 245 * 0.5 = 2227.5, stored as 2228.
                iRtrn = TBL_F300(15) + ((TBL_F400(15) - TBL_F300(15)) * int400)
            ElseIf FuelIndex > 7.5 And FuelIndex < 8 Then
                iRtrn = Interpolate(7.5, 0.5, FuelIndex, TBL_F300(15), TBL_F400(15), TBL_F300(16), TBL_F400(16), int400)
            ElseIf FuelIndex = 8 Then
                ' Example: DragIndex 310 gives int400 0.1, so 2260 + 260 * 0.1 = 2286.
                iRtrn = TBL_F300(16) + ((TBL_F400(16) - TBL_F300(16)) * int400)
            ElseIf FuelIndex > 8 And FuelIndex < 8.5 Then
                iRtrn = Interpolate(8, 0.5, FuelIndex, TBL_F300(16), TBL_F400(16), TBL_F300(17), TBL_F400(17), int400)
            ElseIf FuelIndex = 8.5 Then
                ' Example: DragIndex 350 gives 2410 + 270 * 0.5 = 2545.
                iRtrn = TBL_F300(17) + ((TBL_F400(17) - TBL_F300(17)) * int400)
            ElseIf FuelIndex > 8.5 And FuelIndex < 9 Then
                iRtrn = Interpolate(8.5, 0.5, FuelIndex, TBL_F300(17), TBL_F400(17), TBL_F300(18), TBL_F400(18), int400)
            ElseIf FuelIndex = 9 Then
                ' Example: DragIndex 390 gives int400 0.9, so 2560 + 280 * 0.9 = 2812.
                iRtrn = TBL_F300(18) + ((TBL_F400(18) - TBL_F300(18)) * int400)
            ElseIf FuelIndex > 9 And FuelIndex < 9.5 Then
                iRtrn = Interpolate(9, 0.5, FuelIndex, TBL_F300(18), TBL_F400(18), TBL_F300(19), TBL_F400(19), int400)
            ElseIf FuelIndex = 9.5 Then
                ' Example: DragIndex 350 gives 2710 + 310 * 0.5 = 2865.
                iRtrn = TBL_F300(19) + ((TBL_F400(19) - TBL_F300(19)) * int400)
            ElseIf FuelIndex > 9.5 And FuelIndex < 10 Then
                iRtrn = Interpolate(9.5, 0.5, FuelIndex, TBL_F300(19), TBL_F400(19), TBL_F300(20), TBL_F400(20), int400)
            ElseIf FuelIndex = 10 Then
                ' Example: DragIndex 350 gives 2860 + 340 * 0.5 = 3030.
                iRtrn = TBL_F300(20) + ((TBL_F400(20) - TBL_F300(20)) * int400)
            ElseIf FuelIndex > 10 And FuelIndex < 10.5 Then
                ' Between FuelIndex 10 and 10.5 TBL_F400 is flat at 3200 while TBL_F300 rises from
                ' 2860 to 3020, so the drag gap across this call's cells shrinks from 340 to 180.
                iRtrn = Interpolate(10, 0.5, FuelIndex, TBL_F300(20), TBL_F400(20), TBL_F300(21), TBL_F400(21), int400)
            ElseIf FuelIndex = 10.5 Then
                ' Example: DragIndex 350 gives 3020 + 180 * 0.5 = 3110.
                iRtrn = TBL_F300(21) + ((TBL_F400(21) - TBL_F300(21)) * int400)
            ElseIf FuelIndex > 10.5 And FuelIndex < 11 Then
                ' From FuelIndex 10.5 to 11 the drag gap shrinks again, from 180 to 20, as
                ' TBL_F300 climbs to 3180 beneath a flat 3200.
                iRtrn = Interpolate(10.5, 0.5, FuelIndex, TBL_F300(21), TBL_F400(21), TBL_F300(22), TBL_F400(22), int400)
            ElseIf FuelIndex = 11 Then
                ' Example: DragIndex 350 gives 3180 + 20 * 0.5 = 3190. The same 20-pound gap holds
                ' at FuelIndex 11.5 and 12, so those exact breakpoints give the same 3190 at this
                ' drag.
                iRtrn = TBL_F300(22) + ((TBL_F400(22) - TBL_F300(22)) * int400)
            ElseIf FuelIndex > 11 And FuelIndex < 11.5 Then
                iRtrn = Interpolate(11, 0.5, FuelIndex, TBL_F300(22), TBL_F400(22), TBL_F300(23), TBL_F400(23), int400)
            ElseIf FuelIndex = 11.5 Then
                ' Example: DragIndex 301 gives int400 0.01, so 3180 + 20 * 0.01 = 3180.2, stored
                ' as 3180.
                iRtrn = TBL_F300(23) + ((TBL_F400(23) - TBL_F300(23)) * int400)
            ElseIf FuelIndex > 11.5 And FuelIndex < 12 Then
                iRtrn = Interpolate(11.5, 0.5, FuelIndex, TBL_F300(23), TBL_F400(23), TBL_F300(24), TBL_F400(24), int400)
            ElseIf FuelIndex = 12 Then
                ' Slot 24 is 3180 and 3200 in the two tables, so at FuelIndex 12 the result moves
                ' only from 3180 to 3200 across this whole drag range.
                iRtrn = TBL_F300(24) + ((TBL_F400(24) - TBL_F300(24)) * int400)
            End If

        ElseIf DragIndex = 400 Then
            ' Same pattern as drag 0, read from TBL_F400 only. A drag above 400 matches no branch
            ' and returns 0.
            If FuelIndex = 0 Then 'Drag 400 Fuel 0
                iRtrn = TBL_F400(0)
            ElseIf FuelIndex > 0 And FuelIndex < 0.5 Then 'Drag 400 Fuel 0 to 0.5
                ' Example: FuelIndex 0.25 gives 0 + 125 * 0.5 = 62.5, stored as 62.
                ExtInterAmount = (FuelIndex - 0) / 0.5
                iRtrn = TBL_F400(0) - ((TBL_F400(0) - TBL_F400(1)) * ExtInterAmount)
            ElseIf FuelIndex = 0.5 Then 'Drag 400 Fuel 0.5
                iRtrn = TBL_F400(1)
            ElseIf FuelIndex > 0.5 And FuelIndex < 1 Then 'Drag 400 Fuel 0.5 to 1
                ExtInterAmount = (FuelIndex - 0.5) / 0.5
                ' Example: FuelIndex 0.75 gives 125 + 125 * 0.5 = 187.5, stored as 188.
                iRtrn = TBL_F400(1) - ((TBL_F400(1) - TBL_F400(2)) * ExtInterAmount)
            ElseIf FuelIndex = 1 Then  'Drag 400 Fuel 1
                iRtrn = TBL_F400(2)
            ElseIf FuelIndex > 1 And FuelIndex < 1.5 Then 'Drag 400 Fuel 1 to 1.5
                ' Example: FuelIndex 1.25 gives 250 + 130 * 0.5 = 315.
                ExtInterAmount = (FuelIndex - 1) / 0.5
                iRtrn = TBL_F400(2) - ((TBL_F400(2) - TBL_F400(3)) * ExtInterAmount)
            ElseIf FuelIndex = 1.5 Then 'Drag 400 Fuel 1.5
                iRtrn = TBL_F400(3)
            ElseIf FuelIndex > 1.5 And FuelIndex < 2 Then 'Drag 400 Fuel 1.5 to 2
                ' Example: FuelIndex 1.75 gives 380 + 130 * 0.5 = 445.
                ExtInterAmount = (FuelIndex - 1.5) / 0.5
                iRtrn = TBL_F400(3) - ((TBL_F400(3) - TBL_F400(4)) * ExtInterAmount)
            ElseIf FuelIndex = 2 Then 'Drag 400 Fuel 2
                iRtrn = TBL_F400(4)
            ElseIf FuelIndex > 2 And FuelIndex < 2.5 Then 'Drag 400 Fuel 2 to 2.5
                ' Example: FuelIndex 2.25 gives 510 + 165 * 0.5 = 592.5, stored as 592.
                ExtInterAmount = (FuelIndex - 2) / 0.5
                iRtrn = TBL_F400(4) - ((TBL_F400(4) - TBL_F400(5)) * ExtInterAmount)
            ElseIf FuelIndex = 2.5 Then  'Drag 400 fuel 2.5
                iRtrn = TBL_F400(5)
            ElseIf FuelIndex > 2.5 And FuelIndex < 3 Then 'Drag 400 Fuel 2.5 to 3
                ' Example: FuelIndex 2.75 gives 675 + 165 * 0.5 = 757.5, stored as 758.
                ExtInterAmount = (FuelIndex - 2.5) / 0.5
                iRtrn = TBL_F400(5) - ((TBL_F400(5) - TBL_F400(6)) * ExtInterAmount)
            ElseIf FuelIndex = 3 Then  'Drag 400 Fuel 3
                iRtrn = TBL_F400(6)
            ElseIf FuelIndex > 3 And FuelIndex < 3.5 Then 'Drag 400 Fuel 3 to 3.5
                ' Example: FuelIndex 3.25 gives 840 + 160 * 0.5 = 920.
                ExtInterAmount = (FuelIndex - 3) / 0.5
                iRtrn = TBL_F400(6) - ((TBL_F400(6) - TBL_F400(7)) * ExtInterAmount)
            ElseIf FuelIndex = 3.5 Then  'Drag 400 Fuel 3.5
                iRtrn = TBL_F400(7)
            ElseIf FuelIndex > 3.5 And FuelIndex < 4 Then 'Drag 400 Fuel 3.5 to 4
                ' Example: FuelIndex 3.75 gives 1000 + 160 * 0.5 = 1080.
                ExtInterAmount = (FuelIndex - 3.5) / 0.5
                iRtrn = TBL_F400(7) - ((TBL_F400(7) - TBL_F400(8)) * ExtInterAmount)
            ElseIf FuelIndex = 4 Then  'Drag 400 Fuel 4
                iRtrn = TBL_F400(8)
            ElseIf FuelIndex > 4 And FuelIndex < 4.5 Then 'Drag 400 Fuel 4 to 4.5
                ' Example: FuelIndex 4.25 gives 1160 + 170 * 0.5 = 1245.
                ExtInterAmount = (FuelIndex - 4) / 0.5
                iRtrn = TBL_F400(8) - ((TBL_F400(8) - TBL_F400(9)) * ExtInterAmount)
            ElseIf FuelIndex = 4.5 Then  'Drag 400 Fuel 4.5
                iRtrn = TBL_F400(9)
            ElseIf FuelIndex > 4.5 And FuelIndex < 5 Then 'Drag 400 Fuel 4.5 to 5
                ' Example: FuelIndex 4.75 gives 1330 + 170 * 0.5 = 1415.
                ExtInterAmount = (FuelIndex - 4.5) / 0.5
                iRtrn = TBL_F400(9) - ((TBL_F400(9) - TBL_F400(10)) * ExtInterAmount)
            ElseIf FuelIndex = 5 Then  'Drag 400 Fuel 5
                iRtrn = TBL_F400(10)
            ElseIf FuelIndex > 5 And FuelIndex < 5.5 Then 'Drag 400 Fuel 5 to 5.5
                ' Example: FuelIndex 5.25 gives 1500 + 170 * 0.5 = 1585.
                ExtInterAmount = (FuelIndex - 5) / 0.5
                iRtrn = TBL_F400(10) - ((TBL_F400(10) - TBL_F400(11)) * ExtInterAmount)
            ElseIf FuelIndex = 5.5 Then  'Drag 400 Fuel 5.5
                iRtrn = TBL_F400(11)
            ElseIf FuelIndex > 5.5 And FuelIndex < 6 Then 'Drag 400 Fuel 5.5 to 6
                ' Example: FuelIndex 5.75 gives 1670 + 170 * 0.5 = 1755.
                ExtInterAmount = (FuelIndex - 5.5) / 0.5
                iRtrn = TBL_F400(11) - ((TBL_F400(11) - TBL_F400(12)) * ExtInterAmount)
            ElseIf FuelIndex = 6 Then  'Drag 400 Fuel 6
                iRtrn = TBL_F400(12)
            ElseIf FuelIndex > 6 And FuelIndex < 6.5 Then 'Drag 400 Fuel 6 to 6.5
                ' Example: FuelIndex 6.25 gives 1840 + 170 * 0.5 = 1925.
                ExtInterAmount = (FuelIndex - 6) / 0.5
                iRtrn = TBL_F400(12) - ((TBL_F400(12) - TBL_F400(13)) * ExtInterAmount)
            ElseIf FuelIndex = 6.5 Then  'Drag 400 Fuel 6.5
                iRtrn = TBL_F400(13)
            ElseIf FuelIndex > 6.5 And FuelIndex < 7 Then 'Drag 400 Fuel 6.5 to 7
                ' Example: FuelIndex 6.75 gives 2010 + 170 * 0.5 = 2095.
                ExtInterAmount = (FuelIndex - 6.5) / 0.5
                iRtrn = TBL_F400(13) - ((TBL_F400(13) - TBL_F400(14)) * ExtInterAmount)
            ElseIf FuelIndex = 7 Then  'Drag 400 Fuel 7
                iRtrn = TBL_F400(14)
            ElseIf FuelIndex > 7 And FuelIndex < 7.5 Then 'Drag 400 Fuel 7 to 7.5
                ' Example: FuelIndex 7.25 gives 2180 + 170 * 0.5 = 2265.
                ExtInterAmount = (FuelIndex - 7) / 0.5
                iRtrn = TBL_F400(14) - ((TBL_F400(14) - TBL_F400(15)) * ExtInterAmount)
            ElseIf FuelIndex = 7.5 Then  'Drag 400 Fuel 7.5
                iRtrn = TBL_F400(15)
            ElseIf FuelIndex > 7.5 And FuelIndex < 8 Then 'Drag 400 Fuel 7.5 to 8
                ' Example: FuelIndex 7.75 gives 2350 + 170 * 0.5 = 2435.
                ExtInterAmount = (FuelIndex - 7.5) / 0.5
                iRtrn = TBL_F400(15) - ((TBL_F400(15) - TBL_F400(16)) * ExtInterAmount)
            ElseIf FuelIndex = 8 Then  'Drag 400 Fuel 8
                iRtrn = TBL_F400(16)
            ElseIf FuelIndex > 8 And FuelIndex < 8.5 Then 'Drag 400 Fuel 8 to 8.5
                ' Example: FuelIndex 8.25 gives 2520 + 160 * 0.5 = 2600.
                ExtInterAmount = (FuelIndex - 8) / 0.5
                iRtrn = TBL_F400(16) - ((TBL_F400(16) - TBL_F400(17)) * ExtInterAmount)
            ElseIf FuelIndex = 8.5 Then  'Drag 400 Fuel 8.5
                iRtrn = TBL_F400(17)
            ElseIf FuelIndex > 8.5 And FuelIndex < 9 Then 'Drag 400 Fuel 8.5 to 9
                ' Example: FuelIndex 8.75 gives 2680 + 160 * 0.5 = 2760.
                ExtInterAmount = (FuelIndex - 8.5) / 0.5
                iRtrn = TBL_F400(17) - ((TBL_F400(17) - TBL_F400(18)) * ExtInterAmount)
            ElseIf FuelIndex = 9 Then  'Drag 400 Fuel 9
                iRtrn = TBL_F400(18)
            ElseIf FuelIndex > 9 And FuelIndex < 9.5 Then 'Drag 400 Fuel 9 to 9.5
                ' Example: FuelIndex 9.25 gives 2840 + 180 * 0.5 = 2930.
                ExtInterAmount = (FuelIndex - 9) / 0.5
                iRtrn = TBL_F400(18) - ((TBL_F400(18) - TBL_F400(19)) * ExtInterAmount)
            ElseIf FuelIndex = 9.5 Then  'Drag 400 Fuel 9.5
                iRtrn = TBL_F400(19)
            ElseIf FuelIndex > 9.5 And FuelIndex < 10 Then 'Drag 400 Fuel 9.5 to 10
                ExtInterAmount = (FuelIndex - 9.5) / 0.5
                ' Example: FuelIndex 9.75 gives 3020 + 180 * 0.5 = 3110.
                iRtrn = TBL_F400(19) - ((TBL_F400(19) - TBL_F400(20)) * ExtInterAmount)
            ElseIf FuelIndex = 10 Then  'Drag 400 Fuel 10
                iRtrn = TBL_F400(20)
            ElseIf FuelIndex > 10 And FuelIndex < 10.5 Then 'Drag 400 Fuel 10 to 10.5
                ExtInterAmount = (FuelIndex - 10) / 0.5
                ' Slots 20 and 21 are both 3200, so from here up to FuelIndex 12 the result stays
                ' 3200.
                iRtrn = TBL_F400(20) - ((TBL_F400(20) - TBL_F400(21)) * ExtInterAmount)
            ElseIf FuelIndex = 10.5 Then  'Drag 400 Fuel 10.5
                iRtrn = TBL_F400(21)
            ElseIf FuelIndex > 10.5 And FuelIndex < 11 Then 'Drag 400 Fuel 10.5 to 11
                ExtInterAmount = (FuelIndex - 10.5) / 0.5
                iRtrn = TBL_F400(21) - ((TBL_F400(21) - TBL_F400(22)) * ExtInterAmount)
            ElseIf FuelIndex = 11 Then  'Drag 400 Fuel 11
                iRtrn = TBL_F400(22)
            ElseIf FuelIndex > 11 And FuelIndex < 11.5 Then 'Drag 400 Fuel 11 to 11.5
                ExtInterAmount = (FuelIndex - 11) / 0.5
                iRtrn = TBL_F400(22) - ((TBL_F400(22) - TBL_F400(23)) * ExtInterAmount)
            ElseIf FuelIndex = 11.5 Then  'Drag 400 Fuel 11.5
                iRtrn = TBL_F400(23)
            ElseIf FuelIndex > 11.5 And FuelIndex < 12 Then 'Drag 400 Fuel 11.5 to 12
                ExtInterAmount = (FuelIndex - 11.5) / 0.5
                iRtrn = TBL_F400(23) - ((TBL_F400(23) - TBL_F400(24)) * ExtInterAmount)
            ElseIf FuelIndex = 12 Then  'Drag 400 Fuel 12
                ' FuelIndex 12 at DragIndex 400 gives 3200, the largest value any exact column
                ' holds. The temperature step that follows turns 3200 with ISA_Dev +1 into 3200 +
                ' 32 * 1.56 = 3249.92, stored as 3250, and with ISA_Dev -1 into 3200 - 32 * 0.54 =
                ' 3182.72, stored as 3183.
                iRtrn = TBL_F400(24)
            End If
        End If

        ' The temperature correction acts on iRtrn after the lookup has already been rounded to a
        ' whole number, so it scales 176, not 176.5. An ISA_Dev of exactly 0 skips both branches
        ' and leaves the lookup unchanged. When no table branch matched, iRtrn is 0 and stays 0
        ' whatever ISA_Dev is.
        If ISA_Dev < 0 Then
            ' Below standard the lookup result drops by 0.54 percent per unit of ISA_Dev. "/" here
            ' is floating division, so iRtrn / 100 keeps its fraction: 70 / 100 gives 0.7, not 0.
            ' Example: 1000 with ISA_Dev -10 gives 1000 + 10 * (0.54 * -10) = 1000 - 54 = 946.
            ' Assigning back to the Integer rounds once more.
            iRtrn = iRtrn + ((iRtrn / 100) * (0.54 * (ISA_Dev)))
        ElseIf ISA_Dev > 0 Then
            ' Above standard the rate is 1.56 percent per unit, almost three times the rate below,
            ' so equal offsets on either side do not cancel. Example: 1000 with ISA_Dev +10 gives
            ' 1000 + 10 * 15.6 = 1156. The rates sit only here, so change both lines together if
            ' the curve changes.
            iRtrn = iRtrn + ((iRtrn / 100) * (1.56 * (ISA_Dev)))
        End If

        ' The result is a whole number of pounds, rounded twice: once after the lookup and once
        ' after the temperature correction. It is 0 whenever FuelIndex or DragIndex fell outside
        ' the table.
        Return iRtrn


    End Function



End Class
