Partial Public Class clsPW200

    '/// <summary>
    '/// Function call to calculate fuel used, given inputs of fuel index, drag index, and ISA deviation.
    '/// </summary>
    '/// <param name="FuelIndex"></param>
    '/// <param name="DragIndex"></param>
    '/// <param name="ISA_Dev"></param>
    '/// <returns></returns>
    Public Function SolderaFuelUsed(ByVal FuelIndex As Double, ByVal DragIndex As Integer, ByVal ISA_Dev As Integer) As Integer

        'ISA temp is -40 / 220 
        Dim T200_40(30) As Integer
        ' Together with T200_40 above, these are seven tables of 31 entries each, indexes 0 to 30.
        ' Each table is one drag-index column: T200_40 at drag 0, T200_30 at 50, T200_20 at 100,
        ' T200_10 at 150, T2000 at 200, T2010 at 300 and T2020 at 400. Entry i belongs to fuel
        ' index i / 2, so entry 30 is fuel index 15. The tables are filled on every call.
        Dim T200_30(30) As Integer
        ' T200_20, like each of the seven tables, is a local array, so every call builds its own
        ' copy and no call can see or change the entries another call uses. A change to any figure
        ' takes effect only by editing its assignment below. Nothing outside the function reads
        ' these values, and the function returns only the single Integer result, never the arrays.
        Dim T200_20(30) As Integer
        ' T200_10 is the drag-150 column. It is the last column that sits only 50 drag units from
        ' both neighbours: the ranges on each side of it, 101 to 149 and 151 to 199, both divide
        ' their drag offset by 50.
        Dim T200_10(30) As Integer
        ' T2000, the drag-200 column, is where the column spacing changes. Below it the columns
        ' are 50 apart. Above it T2010 and T2020 are each 100 further on, so the two blended
        ' ranges above drag 200 span 99 integer drag values each instead of 49.
        Dim T2000(30) As Integer
        ' T2010 at drag 300 is read in three places: as the higher-drag column for drag 201 to
        ' 299, alone for drag exactly 300, and as the lower-drag column for drag 301 to 399.
        Dim T2010(30) As Integer
        ' T2020 at drag 400 is the highest column. It is read as the higher-drag column for drag
        ' 301 to 399 and alone for drag exactly 400. No blended range lies above it.
        Dim T2020(30) As Integer

        ' Every table starts at 0 for fuel index 0. So a fuel index of 0 yields 0 in every drag
        ' range, whether or not that range blends two columns.
        T200_40(0) = 0
        ' T200_40 feeds two parts of the function. It is the only column read at drag 0, and it is
        ' the lower-drag column blended with T200_30 for drag 1 to 49. Entry 1, 40, is its value
        ' at fuel index 0.5. The first two steps are both 40, so at drag 0 the result climbs 80
        ' per unit of fuel index up to fuel index 1.
        T200_40(1) = 40
        T200_40(2) = 80
        ' Entry 3, 130, is exactly the mean of 80 and 180. The steps on each side are 50 instead
        ' of the 40 before them, so at drag 0 the slope rises from 80 to 100 per unit of fuel
        ' index once the fuel index passes 1.
        T200_40(3) = 130
        T200_40(4) = 180
        ' Entry 5, 225, is exactly the mean of its neighbours 180 and 270, so at drag 0 the values
        ' from fuel index 2 to 3 lie on one straight line, and the half-step breakpoint at 2.5
        ' adds no bend. Fuel index 2.75 gives 225 + (270 - 225) * 0.5 = 247.5, which rounds to the
        ' even neighbour, 248.
        T200_40(5) = 225
        T200_40(6) = 270
        T200_40(7) = 315
        T200_40(8) = 360
        ' Entry 9, 408, is within half a unit of the mean of 360 and 455, which is 407.5. Fuel
        ' index 4.25 gives 360 + (408 - 360) * 0.5 = 384. Fuel index 4.75 gives 408 + (455 - 408)
        ' * 0.5 = 431.5, which rounds to the even neighbour, 432.
        T200_40(9) = 408
        T200_40(10) = 455
        T200_40(11) = 500
        ' Entry 11, 500, is exactly the mean of 455 and 545, so the steps on each side are both 45
        ' and fuel index 5 to 6 is one straight line of 90 per unit at drag 0.
        T200_40(12) = 545
        T200_40(13) = 595
        T200_40(14) = 645
        ' Entry 15, 685, is exactly the mean of 645 and 725. The steps of 40 here are smaller than
        ' the 50 steps just before, so the drag-0 values rise more slowly between fuel index 7 and
        ' 8 than between 6 and 7.
        T200_40(15) = 685
        T200_40(16) = 725
        ' Entry 17, 773, is within half a unit of the mean of 725 and 820, which is 772.5. The
        ' steps on each side, 48 and 47, differ by one because that mean falls on a half and the
        ' entry is a whole number.
        T200_40(17) = 773
        T200_40(18) = 820
        ' From entry 19 (865) to entry 30 (1360), T200_40 rises by exactly 45 per entry. So at
        ' drag 0 every fuel index from 9.5 to 15 lies on one straight line of 90 per unit of fuel
        ' index, and fuel index 12.25 gives 1090 + 45 * 0.5 = 1112.5, which rounds to the even
        ' neighbour, 1112.
        T200_40(19) = 865
        T200_40(20) = 910
        T200_40(21) = 955
        ' Entry 22 is fuel index 11. Here the drag-0 value is 1000 and the drag-50 value is 1500,
        ' so in the drag 1 to 49 range each drag unit adds 10 at this fuel index.
        T200_40(22) = 1000
        T200_40(23) = 1045
        T200_40(24) = 1090
        T200_40(25) = 1135
        T200_40(26) = 1180
        T200_40(27) = 1225
        T200_40(28) = 1270
        T200_40(29) = 1315
        ' T200_40 keeps rising to its last entry, so drag 0 at fuel index 15 gives 1360. The other
        ' columns level off at some entry and stay flat from there.
        T200_40(30) = 1360

        ' T200_30 is the drag-50 column. It is the higher-drag column for drag 1 to 49, the only
        ' column at drag exactly 50, and the lower-drag column for drag 51 to 99. At each of its
        ' 31 entries it is at least the matching T200_40 entry. So at a fuel breakpoint in the
        ' drag 1 to 49 range, the result never falls as drag rises.
        T200_30(0) = 0
        T200_30(1) = 46
        T200_30(2) = 93
        T200_30(3) = 146
        T200_30(4) = 200
        T200_30(5) = 253
        T200_30(6) = 305
        T200_30(7) = 359
        T200_30(8) = 413
        ' Entry 9, 470, is within half a unit of the mean of 413 and 528, which is 470.5. Fuel
        ' index 4.25 at drag 50 gives 413 + (470 - 413) * 0.5 = 441.5, which rounds to the even
        ' neighbour, 442.
        T200_30(9) = 470
        T200_30(10) = 528
        T200_30(11) = 588
        T200_30(12) = 648
        T200_30(13) = 715
        T200_30(14) = 783
        ' Entry 15, 848, is exactly the mean of 783 and 913, so fuel index 7 to 8 at drag 50 is
        ' one straight line of 130 per unit of fuel index.
        T200_30(15) = 848
        T200_30(16) = 913
        ' Entry 17, 991, is within half a unit of the mean of 913 and 1070, which is 991.5. The
        ' steps of 78 and 79 on each side are the steeper ones that follow the 65 steps before
        ' entry 16.
        T200_30(17) = 991
        T200_30(18) = 1070
        ' Entry 19, 1165, is exactly the mean of 1070 and 1260. The steps here, 95 each, are
        ' larger than the 78 and 79 below them, so at drag 50 the result climbs faster past fuel
        ' index 9.
        T200_30(19) = 1165
        ' From entry 20 (1260) to entry 26 (1980), T200_30 rises by exactly 120 per entry. So at
        ' drag 50 the fuel indexes 10 to 13 lie on one straight line of 240 per unit, and fuel
        ' index 11.25 gives 1500 + 120 * 0.5 = 1560.
        T200_30(20) = 1260
        T200_30(21) = 1380
        T200_30(22) = 1500
        T200_30(23) = 1620
        T200_30(24) = 1740
        T200_30(25) = 1860
        T200_30(26) = 1980
        ' From entry 26 (fuel index 13) on, T200_30 holds 1980. At drag 50, any fuel index from 13
        ' to 15 returns 1980, and interpolation across that span changes nothing.
        T200_30(27) = 1980
        T200_30(28) = 1980
        T200_30(29) = 1980
        T200_30(30) = 1980

        ' T200_20 is the drag-100 column. It is the higher-drag column for drag 51 to 99, the only
        ' column at drag exactly 100, and the lower-drag column for drag 101 to 149. At every
        ' entry it is at least the T200_30 value, so at a fuel breakpoint in the drag 51 to 99
        ' range the result never falls as drag rises. Its first step, 53, exceeds the 46 of
        ' T200_30 and the 40 of T200_40.
        T200_20(0) = 0
        T200_20(1) = 53
        T200_20(2) = 105
        ' Entry 3, 163, is within half a unit of the mean of 105 and 220, which is 162.5. Fuel
        ' index 1.25 at drag 100 gives 105 + (163 - 105) * 0.5 = 134.
        T200_20(3) = 163
        T200_20(4) = 220
        T200_20(5) = 280
        T200_20(6) = 340
        T200_20(7) = 403
        T200_20(8) = 465
        T200_20(9) = 533
        T200_20(10) = 600
        ' Entry 11, 675, is exactly the mean of 600 and 750, so at drag 100 fuel index 5 to 6 is
        ' one straight line of 150 per unit of fuel index.
        T200_20(11) = 675
        T200_20(12) = 750
        T200_20(13) = 835
        T200_20(14) = 920
        T200_20(15) = 1010
        T200_20(16) = 1100
        ' Entry 17, 1210, is exactly the mean of 1100 and 1320. Fuel index 8.75 at drag 100 gives
        ' 1210 + (1320 - 1210) * 0.5 = 1265.
        T200_20(17) = 1210
        T200_20(18) = 1320
        ' Entry 19, 1465, is exactly the mean of 1320 and 1610. The steps here are 145 each,
        ' against 110 each just below, so the drag-100 values climb faster past fuel index 9.
        T200_20(19) = 1465
        T200_20(20) = 1610
        ' Entry 21, 1805, is exactly the mean of 1610 and 2000. It is the last rising entry before
        ' the flat 2000. Fuel index 10.25 at drag 100 gives 1610 + (1805 - 1610) * 0.5 = 1707.5,
        ' which rounds to the even neighbour, 1708.
        T200_20(21) = 1805
        T200_20(22) = 2000
        ' From entry 22 (fuel index 11) on, T200_20 holds 2000. At drag 100, any fuel index from
        ' 11 to 15 returns 2000.
        T200_20(23) = 2000
        T200_20(24) = 2000
        T200_20(25) = 2000
        T200_20(26) = 2000
        T200_20(27) = 2000
        T200_20(28) = 2000
        T200_20(29) = 2000
        T200_20(30) = 2000

        ' T200_10 is the drag-150 column. It is the higher-drag column for drag 101 to 149, the
        ' only column at drag exactly 150, and the lower-drag column for drag 151 to 199. Entry 1,
        ' 58, is its value at fuel index 0.5, 5 above the 53 of the drag-100 column.
        T200_10(0) = 0
        T200_10(1) = 58
        T200_10(2) = 115
        ' Entry 3, 176, is within half a unit of the mean of 115 and 238, which is 176.5. Fuel
        ' index 1.25 at drag 150 gives 115 + (176 - 115) * 0.5 = 145.5, which rounds to the even
        ' neighbour, 146.
        T200_10(3) = 176
        T200_10(4) = 238
        T200_10(5) = 304
        T200_10(6) = 370
        ' Entry 7, 441, is within half a unit of the mean of 370 and 513, which is 441.5. The two
        ' steps around it, 71 and 72, differ by one for that reason.
        T200_10(7) = 441
        T200_10(8) = 513
        T200_10(9) = 594
        T200_10(10) = 675
        ' Entry 11, 770, is exactly the mean of 675 and 865. Fuel index 5.25 at drag 150 gives 675
        ' + (770 - 675) * 0.5 = 722.5, which rounds to the even neighbour, 722.
        T200_10(11) = 770
        T200_10(12) = 865
        ' Entry 13, 994, is exactly the mean of 865 and 1123. The steps here, 129 each, are larger
        ' than the 95 steps just below.
        T200_10(13) = 994
        T200_10(14) = 1123
        T200_10(15) = 1311
        T200_10(16) = 1500
        T200_10(17) = 1689
        T200_10(18) = 1878
        T200_10(19) = 2066
        T200_10(20) = 2066
        T200_10(21) = 1500
        T200_10(22) = 1500
        T200_10(23) = 1500
        T200_10(24) = 1500
        T200_10(25) = 1500
        T200_10(26) = 1500
        T200_10(27) = 1500
        T200_10(28) = 1500
        T200_10(29) = 1500
        T200_10(30) = 1500

        ' T2000 is the drag-200 column. It is the higher-drag column for drag 151 to 199, the only
        ' column at drag exactly 200, and the lower-drag column for drag 201 to 299. The range
        ' above it is the first one whose columns are 100 apart.
        T2000(0) = 0
        T2000(1) = 63
        T2000(2) = 125
        ' Entry 3, 190, is exactly the mean of 125 and 255. Fuel index 1.25 at drag 200 gives 125
        ' + (190 - 125) * 0.5 = 157.5, which rounds to the even neighbour, 158.
        T2000(3) = 190
        T2000(4) = 255
        T2000(5) = 328
        T2000(6) = 400
        T2000(7) = 480
        T2000(8) = 560
        ' Entry 9, 655, is exactly the mean of 560 and 750, so at drag 200 fuel index 4 to 5 is
        ' one straight line of 190 per unit of fuel index.
        T2000(9) = 655
        T2000(10) = 750
        T2000(11) = 865
        T2000(12) = 980
        ' Entry 13, 1153, is within half a unit of the mean of 980 and 1325, which is 1152.5. Fuel
        ' index 6.25 at drag 200 gives 980 + (1153 - 980) * 0.5 = 1066.5, which rounds to the even
        ' neighbour, 1066.
        T2000(13) = 1153
        T2000(14) = 1325
        ' Entry 15, 1613, is within half a unit of the mean of 1325 and 1900, which is 1612.5. It
        ' is the last half-step before T2000 levels off at entry 16.
        T2000(15) = 1613
        T2000(16) = 1900
        ' From entry 16 (fuel index 8) on, T2000 holds 1900. At drag 200, any fuel index from 8 to
        ' 15 returns 1900.
        T2000(17) = 1900
        T2000(18) = 1900
        T2000(19) = 1900
        T2000(20) = 1900
        T2000(21) = 1900
        T2000(22) = 1900
        T2000(23) = 1900
        T2000(24) = 1900
        T2000(25) = 1900
        T2000(26) = 1900
        T2000(27) = 1900
        T2000(28) = 1900
        T2000(29) = 1900
        T2000(30) = 1900

        ' T2010 is the drag-300 column, and entry 1, 68, is its value at fuel index 0.5. None of
        ' its entries exceeds 1725, so any result read from it alone, at drag exactly 300, is at
        ' most 1725 before the temperature correction.
        T2010(0) = 0
        T2010(1) = 68
        T2010(2) = 135
        ' Entry 3, 198, is within half a unit of the mean of 135 and 260, which is 197.5. Fuel
        ' index 1.25 at drag 300 gives 135 + (198 - 135) * 0.5 = 166.5, which rounds to the even
        ' neighbour, 166.
        T2010(3) = 198
        T2010(4) = 260
        T2010(5) = 345
        T2010(6) = 430
        T2010(7) = 525
        T2010(8) = 620
        ' Entry 9, 738, is within half a unit of the mean of 620 and 855, which is 737.5. The
        ' steps around it are 118 and 117.
        T2010(9) = 738
        T2010(10) = 855
        ' Entry 11, 1023, is within half a unit of the mean of 855 and 1190, which is 1022.5. Fuel
        ' index 5.25 at drag 300 gives 855 + (1023 - 855) * 0.5 = 939.
        T2010(11) = 1023
        T2010(12) = 1190
        ' Entry 13, 1458, is within half a unit of the mean of 1190 and 1725, which is 1457.5. The
        ' steps of 268 and 267 around it are the largest in T2010.
        T2010(13) = 1458
        T2010(14) = 1725
        ' From entry 14 (fuel index 7) on, T2010 holds 1725. At drag 300, any fuel index from 7 to
        ' 15 returns 1725.
        T2010(15) = 1725
        T2010(16) = 1725
        T2010(17) = 1725
        T2010(18) = 1725
        T2010(19) = 1725
        T2010(20) = 1725
        T2010(21) = 1725
        T2010(22) = 1725
        T2010(23) = 1725
        T2010(24) = 1725
        T2010(25) = 1725
        T2010(26) = 1725
        T2010(27) = 1725
        T2010(28) = 1725
        T2010(29) = 1725
        T2010(30) = 1725

        ' T2020 is the drag-400 column, the last one. Its entry 1, 80, is the largest value at
        ' fuel index 0.5 among all seven tables, which read 40, 46, 53, 58, 63, 68 and 80 in drag
        ' order.
        T2020(0) = 0
        T2020(1) = 80
        T2020(2) = 160
        ' Entry 3, 245, is exactly the mean of 160 and 330. Fuel index 1.25 at drag 400 gives 160
        ' + (245 - 160) * 0.5 = 202.5, which rounds to the even neighbour, 202.
        T2020(3) = 245
        T2020(4) = 330
        T2020(5) = 425
        T2020(6) = 520
        T2020(7) = 620
        T2020(8) = 720
        ' Entry 9, 855, is exactly the mean of 720 and 990. Fuel index 4.25 at drag 400 gives 720
        ' + (855 - 720) * 0.5 = 787.5, which rounds to the even neighbour, 788.
        T2020(9) = 855
        T2020(10) = 990
        ' Entry 11, 1220, is exactly the mean of 990 and 1450. Fuel index 5.25 at drag 400 gives
        ' 990 + (1220 - 990) * 0.5 = 1105, and fuel index 5.75 gives 1220 + 230 * 0.5 = 1335.
        T2020(11) = 1220
        T2020(12) = 1450
        ' From entry 12 (fuel index 6) on, T2020 holds 1450. At drag 400, any fuel index from 6 to
        ' 15 returns 1450.
        T2020(13) = 1450
        T2020(14) = 1450
        T2020(15) = 1450
        T2020(16) = 1450
        T2020(17) = 1450
        T2020(18) = 1450
        T2020(19) = 1450
        T2020(20) = 1450
        T2020(21) = 1450
        T2020(22) = 1450
        T2020(23) = 1450
        T2020(24) = 1450
        T2020(25) = 1450
        T2020(26) = 1450
        T2020(27) = 1450
        T2020(28) = 1450
        T2020(29) = 1450
        T2020(30) = 1450

        ' FuelUsed starts at 0. A fuel index below 0, above 15 or NaN, or a drag index below 0 or
        ' above 400, matches no branch and returns 0. Such input is not clamped to the nearest
        ' table edge. The temperature correction leaves that 0 unchanged, so callers cannot tell
        ' it apart from a real zero-fuel result.
        Dim FuelUsed As Integer
        ' x holds the drag index measured from the lower column of the current drag range. It is
        ' used only to form f.
        Dim x As Double
        ' f has two jobs. In a branch between two drag columns it is the drag fraction, set once
        ' before the fuel-index chain and used by Interpolate and the breakpoint blends. In a
        ' branch at an exact drag column it is recomputed in each fuel interval as the fuel
        ' fraction. Reassigning f inside a blended branch before those uses would mix the two
        ' meanings.
        Dim f As Double

        'CLAMPING should not be allowed with fuel tables, as penalties can be incurred for overweight/overfuel
        '======================================================================================================

        If DragIndex = 0 Then

            ' The breakpoints are multiples of 0.5, which are exact in binary floating point, so
            ' these equality tests hit whenever the input lies on the grid. Breakpoints and open
            ' intervals together cover 0 to 15 with no gap and no overlap, so any value in that
            ' span takes exactly one branch. A value just off a breakpoint falls into the
            ' neighbouring interval and gives almost the same result.
            If FuelIndex = 0 Then
                FuelUsed = T200_40(0)
            ElseIf FuelIndex > 0 And FuelIndex < 0.5 Then
                ' The first interval starts at fuel index 0, so no offset is subtracted. Fuel
                ' index 0.25 gives f = 0.5.
                f = FuelIndex / 0.5
                ' T(i) - (T(i) - T(i+1)) * f equals T(i) + (T(i+1) - T(i)) * f, a straight line
                ' from entry i to entry i + 1. Fuel index 0.25 gives 0 - (0 - 40) * 0.5 = 20.
                FuelUsed = T200_40(0) - ((T200_40(0) - T200_40(1)) * f)
            ElseIf FuelIndex = 0.5 Then 'OK
                ' On a breakpoint the entry is returned as is. The formulas of the two
                ' neighbouring intervals reach this same value at their ends, so the result is
                ' continuous across each 0.5 step.
                FuelUsed = T200_40(1)
            ElseIf FuelIndex > 0.5 And FuelIndex < 1 Then
                ' Subtracting the lower breakpoint and dividing by the 0.5 step maps this interval
                ' onto 0 to 1. Every later interval does the same with its own breakpoint. Fuel
                ' index 0.8 gives f = 0.6.
                f = (FuelIndex - 0.5) / 0.5
                ' Fuel index 0.8 gives 40 - (40 - 80) * 0.6 = 64.
                FuelUsed = T200_40(1) - ((T200_40(1) - T200_40(2)) * f)
            ElseIf FuelIndex = 1 Then 'OK
                ' At fuel index 1 the drag-0 result is 80. The intervals on both sides reach 80
                ' here: fuel index 0.999 gives f = 0.998 and 40 + 40 * 0.998 = 79.92, stored as
                ' 80, while fuel index 1.001 gives f = 0.002 and 80 + 50 * 0.002 = 80.1, also
                ' stored as 80.
                FuelUsed = T200_40(2)
            ElseIf FuelIndex > 1 And FuelIndex < 1.5 Then
                ' Fuel index 1.4 gives (1.4 - 1) / 0.5, close to 0.8. The subtraction is not exact
                ' in binary, but the error is far below the half unit that could change the
                ' rounded Integer result.
                f = (FuelIndex - 1) / 0.5
                ' Fuel index 1.25 gives f = 0.5 and 80 - (80 - 130) * 0.5 = 105. The subtraction
                ' in the parentheses works on Integer entries and gives -50. Multiplying by the
                ' Double f makes the whole expression a Double before the assignment rounds it
                ' back to Integer.
                FuelUsed = T200_40(2) - ((T200_40(2) - T200_40(3)) * f)
            ElseIf FuelIndex = 1.5 Then 'OK
                FuelUsed = T200_40(3)
            ElseIf FuelIndex > 1.5 And FuelIndex < 2 Then
                f = (FuelIndex - 1.5) / 0.5
                FuelUsed = T200_40(3) - ((T200_40(3) - T200_40(4)) * f)
            ElseIf FuelIndex = 2 Then 'OK
                FuelUsed = T200_40(4)
            ElseIf FuelIndex > 2 And FuelIndex < 2.5 Then
                f = (FuelIndex - 2) / 0.5
                ' Fuel index 2.25 gives 180 + (225 - 180) * 0.5 = 202.5, which the Integer
                ' assignment rounds to the even neighbour, 202.
                FuelUsed = T200_40(4) - ((T200_40(4) - T200_40(5)) * f)
            ElseIf FuelIndex = 2.5 Then 'OK
                FuelUsed = T200_40(5)
            ElseIf FuelIndex > 2.5 And FuelIndex < 3 Then
                f = (FuelIndex - 2.5) / 0.5
                FuelUsed = T200_40(5) - ((T200_40(5) - T200_40(6)) * f)
            ElseIf FuelIndex = 3 Then 'OK
                FuelUsed = T200_40(6)
            ElseIf FuelIndex > 3 And FuelIndex < 3.5 Then
                f = (FuelIndex - 3) / 0.5
                FuelUsed = T200_40(6) - ((T200_40(6) - T200_40(7)) * f)
            ElseIf FuelIndex = 3.5 Then 'OK
                FuelUsed = T200_40(7)
            ElseIf FuelIndex > 3.5 And FuelIndex < 4 Then
                f = (FuelIndex - 3.5) / 0.5
                FuelUsed = T200_40(7) - ((T200_40(7) - T200_40(8)) * f)
            ElseIf FuelIndex = 4 Then 'OK
                FuelUsed = T200_40(8)
            ElseIf FuelIndex > 4 And FuelIndex < 4.5 Then
                f = (FuelIndex - 4) / 0.5
                ' Fuel index 4.2 gives f close to 0.4, since 4.2 - 4 is not exact in binary. The
                ' result is 360 + 48 * 0.4 = 379.2, which the assignment stores as 379, so the
                ' tiny floating error never reaches the Integer result.
                FuelUsed = T200_40(8) - ((T200_40(8) - T200_40(9)) * f)
            ElseIf FuelIndex = 4.5 Then 'OK
                FuelUsed = T200_40(9)
            ElseIf FuelIndex > 4.5 And FuelIndex < 5 Then
                f = (FuelIndex - 4.5) / 0.5
                FuelUsed = T200_40(9) - ((T200_40(9) - T200_40(10)) * f)
            ElseIf FuelIndex = 5 Then 'OK
                FuelUsed = T200_40(10)
            ElseIf FuelIndex > 5 And FuelIndex < 5.5 Then
                f = (FuelIndex - 5) / 0.5
                FuelUsed = T200_40(10) - ((T200_40(10) - T200_40(11)) * f)
            ElseIf FuelIndex = 5.5 Then 'OK
                FuelUsed = T200_40(11)
            ElseIf FuelIndex > 5.5 And FuelIndex < 6 Then
                f = (FuelIndex - 5.5) / 0.5
                FuelUsed = T200_40(11) - ((T200_40(11) - T200_40(12)) * f)
            ElseIf FuelIndex = 6 Then 'OK
                FuelUsed = T200_40(12)
            ElseIf FuelIndex > 6 And FuelIndex < 6.5 Then
                f = (FuelIndex - 6) / 0.5
                ' Fuel index 6.25 gives 545 + (595 - 545) * 0.5 = 570. The step between entries 12
                ' and 13 is 50, so each 0.1 of fuel index adds 10 here.
                FuelUsed = T200_40(12) - ((T200_40(12) - T200_40(13)) * f)
            ElseIf FuelIndex = 6.5 Then 'OK
                FuelUsed = T200_40(13)
            ElseIf FuelIndex > 6.5 And FuelIndex < 7 Then
                f = (FuelIndex - 6.5) / 0.5
                FuelUsed = T200_40(13) - ((T200_40(13) - T200_40(14)) * f)
            ElseIf FuelIndex = 7 Then 'OK
                FuelUsed = T200_40(14)
            ElseIf FuelIndex > 7 And FuelIndex < 7.5 Then
                f = (FuelIndex - 7) / 0.5
                FuelUsed = T200_40(14) - ((T200_40(14) - T200_40(15)) * f)
            ElseIf FuelIndex = 7.5 Then 'OK
                FuelUsed = T200_40(15)
            ElseIf FuelIndex > 7.5 And FuelIndex < 8 Then
                f = (FuelIndex - 7.5) / 0.5
                FuelUsed = T200_40(15) - ((T200_40(15) - T200_40(16)) * f)
            ElseIf FuelIndex = 8 Then 'OK
                FuelUsed = T200_40(16)
            ElseIf FuelIndex > 8 And FuelIndex < 8.5 Then
                f = (FuelIndex - 8) / 0.5
                FuelUsed = T200_40(16) - ((T200_40(16) - T200_40(17)) * f)
            ElseIf FuelIndex = 8.5 Then 'OK
                FuelUsed = T200_40(17)
            ElseIf FuelIndex > 8.5 And FuelIndex < 9 Then
                f = (FuelIndex - 8.5) / 0.5
                ' Fuel index 8.75 gives 773 + (820 - 773) * 0.5 = 796.5, which rounds to the even
                ' neighbour, 796.
                FuelUsed = T200_40(17) - ((T200_40(17) - T200_40(18)) * f)
            ElseIf FuelIndex = 9 Then 'OK
                FuelUsed = T200_40(18)
            ElseIf FuelIndex > 9 And FuelIndex < 9.5 Then
                f = (FuelIndex - 9) / 0.5
                FuelUsed = T200_40(18) - ((T200_40(18) - T200_40(19)) * f)
            ElseIf FuelIndex = 9.5 Then 'OK
                FuelUsed = T200_40(19)
            ElseIf FuelIndex > 9.5 And FuelIndex < 10 Then
                f = (FuelIndex - 9.5) / 0.5
                FuelUsed = T200_40(19) - ((T200_40(19) - T200_40(20)) * f)
            ElseIf FuelIndex = 10 Then 'OK
                FuelUsed = T200_40(20)
            ElseIf FuelIndex > 10 And FuelIndex < 10.5 Then
                f = (FuelIndex - 10) / 0.5
                FuelUsed = T200_40(20) - ((T200_40(20) - T200_40(21)) * f)
            ElseIf FuelIndex = 10.5 Then 'OK
                FuelUsed = T200_40(21)
            ElseIf FuelIndex > 10.5 And FuelIndex < 11 Then
                f = (FuelIndex - 10.5) / 0.5
                ' Fuel index 10.75 gives 955 + (1000 - 955) * 0.5 = 977.5, which rounds to the
                ' even neighbour, 978. Two results that end in .5 can therefore round in opposite
                ' directions, as 796.5 does above.
                FuelUsed = T200_40(21) - ((T200_40(21) - T200_40(22)) * f)
            ElseIf FuelIndex = 11 Then 'OK
                FuelUsed = T200_40(22)
            ElseIf FuelIndex > 11 And FuelIndex < 11.5 Then
                f = (FuelIndex - 11) / 0.5
                FuelUsed = T200_40(22) - ((T200_40(22) - T200_40(23)) * f)
            ElseIf FuelIndex = 11.5 Then 'OK
                FuelUsed = T200_40(23)
            ElseIf FuelIndex > 11.5 And FuelIndex < 12 Then
                f = (FuelIndex - 11.5) / 0.5
                FuelUsed = T200_40(23) - ((T200_40(23) - T200_40(24)) * f)
            ElseIf FuelIndex = 12 Then 'OK
                FuelUsed = T200_40(24)
            ElseIf FuelIndex > 12 And FuelIndex < 12.5 Then
                f = (FuelIndex - 12) / 0.5
                FuelUsed = T200_40(24) - ((T200_40(24) - T200_40(25)) * f)
            ElseIf FuelIndex = 12.5 Then 'OK
                FuelUsed = T200_40(25)
            ElseIf FuelIndex > 12.5 And FuelIndex < 13 Then
                f = (FuelIndex - 12.5) / 0.5
                FuelUsed = T200_40(25) - ((T200_40(25) - T200_40(26)) * f)
            ElseIf FuelIndex = 13 Then 'ok
                FuelUsed = T200_40(26)
            ElseIf FuelIndex > 13 And FuelIndex < 13.5 Then
                f = (FuelIndex - 13) / 0.5
                FuelUsed = T200_40(26) - ((T200_40(26) - T200_40(27)) * f)
            ElseIf FuelIndex = 13.5 Then 'OK
                FuelUsed = T200_40(27)
            ElseIf FuelIndex > 13.5 And FuelIndex < 14 Then
                f = (FuelIndex - 13.5) / 0.5
                ' Fuel index 13.75 gives 1225 + (1270 - 1225) * 0.5 = 1247.5, which rounds to the
                ' even neighbour, 1248.
                FuelUsed = T200_40(27) - ((T200_40(27) - T200_40(28)) * f)
            ElseIf FuelIndex = 14 Then 'OK
                FuelUsed = T200_40(28)
            ElseIf FuelIndex > 14 And FuelIndex < 14.5 Then
                f = (FuelIndex - 14) / 0.5
                FuelUsed = T200_40(28) - ((T200_40(28) - T200_40(29)) * f)
            ElseIf FuelIndex = 14.5 Then 'OK
                FuelUsed = T200_40(29)
            ElseIf FuelIndex > 14.5 And FuelIndex < 15 Then
                f = (FuelIndex - 14.5) / 0.5
                ' Fuel index 14.75 gives 1315 + (1360 - 1315) * 0.5 = 1337.5, which rounds to the
                ' even neighbour, 1338. This is the last interval that interpolates at drag 0.
                FuelUsed = T200_40(29) - ((T200_40(29) - T200_40(30)) * f)
            ElseIf FuelIndex = 15 Then 'OK
                ' Fuel index 15 is entry 30, the last one in every table. Anything above 15
                ' matches no branch and leaves FuelUsed at 0.
                FuelUsed = T200_40(30)
            End If
        ElseIf DragIndex > 0 And DragIndex < 50 Then
            ' x is the distance above drag 0, the lower column of this range. The divisor 100 - 50
            ' evaluates to 50, the spacing between the drag 0 and drag 50 columns. So f =
            ' DragIndex / 50, and drag 25 gives f = 0.5.
            x = DragIndex - 0
            ' Drag 0 and drag 50 have their own branches, so f here stays strictly between 0 and
            ' 1. DragIndex is an Integer, so f moves in steps of 0.02 across this range.
            f = x / (100 - 50)

            ' Both columns are 0 at fuel index 0, so the lower column alone equals the blend here.
            If FuelIndex = 0 Then
                FuelUsed = T200_40(0)
            ElseIf FuelIndex > 0 And FuelIndex < 0.5 Then
                ' Arguments go in this order: the lower fuel breakpoint, the 0.5 step, the fuel
                ' index, the lower-drag and higher-drag values at the lower fuel entry, the same
                ' pair at the upper fuel entry, and the drag fraction f. Every later interval in
                ' every blended range keeps this order, with its own breakpoint and entry pair.
                FuelUsed = Interpolate(0, 0.5, FuelIndex, T200_40(0), T200_30(0), T200_40(1), T200_30(1), f)
            ElseIf FuelIndex = 0.5 Then 'OK
                ' On a fuel breakpoint only the drag direction needs blending: the lower column
                ' plus the column difference times f. Drag 25 at fuel index 0.5 gives 40 + (46 -
                ' 40) * 0.5 = 43.
                FuelUsed = T200_40(1) + (((T200_30(1)) - (T200_40(1))) * f)
            ElseIf FuelIndex > 0.5 And FuelIndex < 1 Then
                ' Whatever Interpolate returns is stored in the Integer FuelUsed, so any
                ' fractional part is rounded on this assignment, just as in the breakpoint blends.
                ' The f passed here is the drag fraction set before the chain. The fuel position
                ' reaches Interpolate only through FuelIndex and the lower breakpoint and step
                ' passed beside it.
                FuelUsed = Interpolate(0.5, 0.5, FuelIndex, T200_40(1), T200_30(1), T200_40(2), T200_30(2), f)
            ElseIf FuelIndex = 1 Then 'OK
                ' With drag 25 at fuel index 1, this gives 80 + (93 - 80) * 0.5 = 86.5. The
                ' Integer assignment rounds that half to the even neighbour, 86, not up to 87.
                FuelUsed = T200_40(2) + (((T200_30(2)) - (T200_40(2))) * f)
            ElseIf FuelIndex > 1 And FuelIndex < 1.5 Then
                FuelUsed = Interpolate(1, 0.5, FuelIndex, T200_40(2), T200_30(2), T200_40(3), T200_30(3), f)
            ElseIf FuelIndex = 1.5 Then 'OK
                ' Drag 10 gives f = 0.2. At fuel index 1.5 this blends 130 and 146 into 130 + 16 *
                ' 0.2 = 133.2, stored as 133.
                FuelUsed = T200_40(3) + (((T200_30(3)) - (T200_40(3))) * f)
            ElseIf FuelIndex > 1.5 And FuelIndex < 2 Then
                FuelUsed = Interpolate(1.5, 0.5, FuelIndex, T200_40(3), T200_30(3), T200_40(4), T200_30(4), f)
            ElseIf FuelIndex = 2 Then 'OK
                FuelUsed = T200_40(4) + (((T200_30(4)) - (T200_40(4))) * f)
            ElseIf FuelIndex > 2 And FuelIndex < 2.5 Then
                FuelUsed = Interpolate(2, 0.5, FuelIndex, T200_40(4), T200_30(4), T200_40(5), T200_30(5), f)
            ElseIf FuelIndex = 2.5 Then 'OK
                FuelUsed = T200_40(5) + (((T200_30(5)) - (T200_40(5))) * f)
            ElseIf FuelIndex > 2.5 And FuelIndex < 3 Then
                FuelUsed = Interpolate(2.5, 0.5, FuelIndex, T200_40(5), T200_30(5), T200_40(6), T200_30(6), f)
            ElseIf FuelIndex = 3 Then 'OK
                ' Drag 40 gives f = 0.8. At fuel index 3 this gives 270 + (305 - 270) * 0.8 = 298.
                FuelUsed = T200_40(6) + (((T200_30(6)) - (T200_40(6))) * f)
            ElseIf FuelIndex > 3 And FuelIndex < 3.5 Then
                FuelUsed = Interpolate(3, 0.5, FuelIndex, T200_40(6), T200_30(6), T200_40(7), T200_30(7), f)
            ElseIf FuelIndex = 3.5 Then 'OK
                FuelUsed = T200_40(7) + (((T200_30(7)) - (T200_40(7))) * f)
            ElseIf FuelIndex > 3.5 And FuelIndex < 4 Then
                FuelUsed = Interpolate(3.5, 0.5, FuelIndex, T200_40(7), T200_30(7), T200_40(8), T200_30(8), f)
            ElseIf FuelIndex = 4 Then 'OK
                FuelUsed = T200_40(8) + (((T200_30(8)) - (T200_40(8))) * f)
            ElseIf FuelIndex > 4 And FuelIndex < 4.5 Then
                FuelUsed = Interpolate(4, 0.5, FuelIndex, T200_40(8), T200_30(8), T200_40(9), T200_30(9), f)
            ElseIf FuelIndex = 4.5 Then 'OK
                FuelUsed = T200_40(9) + (((T200_30(9)) - (T200_40(9))) * f)
            ElseIf FuelIndex > 4.5 And FuelIndex < 5 Then
                FuelUsed = Interpolate(4.5, 0.5, FuelIndex, T200_40(9), T200_30(9), T200_40(10), T200_30(10), f)
            ElseIf FuelIndex = 5 Then 'OK
                ' At fuel index 5 the two columns hold 455 and 528, so each drag unit adds 73 / 50
                ' = 1.46. Drag 30 gives f = 0.6 and 455 + 73 * 0.6 = 498.8, stored as 499.
                FuelUsed = T200_40(10) + (((T200_30(10)) - (T200_40(10))) * f)
            ElseIf FuelIndex > 5 And FuelIndex < 5.5 Then
                FuelUsed = Interpolate(5, 0.5, FuelIndex, T200_40(10), T200_30(10), T200_40(11), T200_30(11), f)
            ElseIf FuelIndex = 5.5 Then 'OK
                FuelUsed = T200_40(11) + (((T200_30(11)) - (T200_40(11))) * f)
            ElseIf FuelIndex > 5.5 And FuelIndex < 6 Then
                FuelUsed = Interpolate(5.5, 0.5, FuelIndex, T200_40(11), T200_30(11), T200_40(12), T200_30(12), f)
            ElseIf FuelIndex = 6 Then 'OK
                FuelUsed = T200_40(12) + (((T200_30(12)) - (T200_40(12))) * f)
            ElseIf FuelIndex > 6 And FuelIndex < 6.5 Then
                FuelUsed = Interpolate(6, 0.5, FuelIndex, T200_40(12), T200_30(12), T200_40(13), T200_30(13), f)
            ElseIf FuelIndex = 6.5 Then 'OK
                FuelUsed = T200_40(13) + (((T200_30(13)) - (T200_40(13))) * f)
            ElseIf FuelIndex > 6.5 And FuelIndex < 7 Then
                FuelUsed = Interpolate(6.5, 0.5, FuelIndex, T200_40(13), T200_30(13), T200_40(14), T200_30(14), f)
            ElseIf FuelIndex = 7 Then 'OK
                FuelUsed = T200_40(14) + (((T200_30(14)) - (T200_40(14))) * f)
            ElseIf FuelIndex > 7 And FuelIndex < 7.5 Then
                FuelUsed = Interpolate(7, 0.5, FuelIndex, T200_40(14), T200_30(14), T200_40(15), T200_30(15), f)
            ElseIf FuelIndex = 7.5 Then 'OK
                FuelUsed = T200_40(15) + (((T200_30(15)) - (T200_40(15))) * f)
            ElseIf FuelIndex > 7.5 And FuelIndex < 8 Then
                FuelUsed = Interpolate(7.5, 0.5, FuelIndex, T200_40(15), T200_30(15), T200_40(16), T200_30(16), f)
            ElseIf FuelIndex = 8 Then 'OK
                ' Drag 40 at fuel index 8 gives 725 + (913 - 725) * 0.8 = 875.4, stored as 875.
                FuelUsed = T200_40(16) + (((T200_30(16)) - (T200_40(16))) * f)
            ElseIf FuelIndex > 8 And FuelIndex < 8.5 Then
                FuelUsed = Interpolate(8, 0.5, FuelIndex, T200_40(16), T200_30(16), T200_40(17), T200_30(17), f)
            ElseIf FuelIndex = 8.5 Then 'OK
                FuelUsed = T200_40(17) + (((T200_30(17)) - (T200_40(17))) * f)
            ElseIf FuelIndex > 8.5 And FuelIndex < 9 Then
                FuelUsed = Interpolate(8.5, 0.5, FuelIndex, T200_40(17), T200_30(17), T200_40(18), T200_30(18), f)
            ElseIf FuelIndex = 9 Then 'OK
                FuelUsed = T200_40(18) + (((T200_30(18)) - (T200_40(18))) * f)
            ElseIf FuelIndex > 9 And FuelIndex < 9.5 Then
                FuelUsed = Interpolate(9, 0.5, FuelIndex, T200_40(18), T200_30(18), T200_40(19), T200_30(19), f)
            ElseIf FuelIndex = 9.5 Then 'OK
                FuelUsed = T200_40(19) + (((T200_30(19)) - (T200_40(19))) * f)
            ElseIf FuelIndex > 9.5 And FuelIndex < 10 Then
                FuelUsed = Interpolate(9.5, 0.5, FuelIndex, T200_40(19), T200_30(19), T200_40(20), T200_30(20), f)
            ElseIf FuelIndex = 10 Then 'OK
                FuelUsed = T200_40(20) + (((T200_30(20)) - (T200_40(20))) * f)
            ElseIf FuelIndex > 10 And FuelIndex < 10.5 Then
                FuelUsed = Interpolate(10, 0.5, FuelIndex, T200_40(20), T200_30(20), T200_40(21), T200_30(21), f)
            ElseIf FuelIndex = 10.5 Then 'OK
                FuelUsed = T200_40(21) + (((T200_30(21)) - (T200_40(21))) * f)
            ElseIf FuelIndex > 10.5 And FuelIndex < 11 Then
                FuelUsed = Interpolate(10.5, 0.5, FuelIndex, T200_40(21), T200_30(21), T200_40(22), T200_30(22), f)
            ElseIf FuelIndex = 11 Then 'OK
                ' At fuel index 11 the columns hold 1000 and 1500. Drag 20 gives f = 0.4 and 1000
                ' + 500 * 0.4 = 1200.
                FuelUsed = T200_40(22) + (((T200_30(22)) - (T200_40(22))) * f)
            ElseIf FuelIndex > 11 And FuelIndex < 11.5 Then
                FuelUsed = Interpolate(11, 0.5, FuelIndex, T200_40(22), T200_30(22), T200_40(23), T200_30(23), f)
            ElseIf FuelIndex = 11.5 Then 'OK
                FuelUsed = T200_40(23) + (((T200_30(23)) - (T200_40(23))) * f)
            ElseIf FuelIndex > 11.5 And FuelIndex < 12 Then
                FuelUsed = Interpolate(11.5, 0.5, FuelIndex, T200_40(23), T200_30(23), T200_40(24), T200_30(24), f)
            ElseIf FuelIndex = 12 Then 'OK
                FuelUsed = T200_40(24) + (((T200_30(24)) - (T200_40(24))) * f)
            ElseIf FuelIndex > 12 And FuelIndex < 12.5 Then
                FuelUsed = Interpolate(12, 0.5, FuelIndex, T200_40(24), T200_30(24), T200_40(25), T200_30(25), f)
            ElseIf FuelIndex = 12.5 Then 'OK
                FuelUsed = T200_40(25) + (((T200_30(25)) - (T200_40(25))) * f)
            ElseIf FuelIndex > 12.5 And FuelIndex < 13 Then
                FuelUsed = Interpolate(12.5, 0.5, FuelIndex, T200_40(25), T200_30(25), T200_40(26), T200_30(26), f)
            ElseIf FuelIndex = 13 Then 'OK
                ' From fuel index 13 on, the drag-50 column stays at 1980 while the drag-0 column
                ' keeps rising, so the gap this blend spans shrinks from 800 at fuel index 13 to
                ' 620 at fuel index 15. Drag 25 at fuel index 13 gives 1180 + 800 * 0.5 = 1580.
                FuelUsed = T200_40(26) + (((T200_30(26)) - (T200_40(26))) * f)
            ElseIf FuelIndex > 13 And FuelIndex < 13.5 Then
                FuelUsed = Interpolate(13, 0.5, FuelIndex, T200_40(26), T200_30(26), T200_40(27), T200_30(27), f)
            ElseIf FuelIndex = 13.5 Then 'OK
                FuelUsed = T200_40(27) + (((T200_30(27)) - (T200_40(27))) * f)
            ElseIf FuelIndex > 13.5 And FuelIndex < 14 Then
                FuelUsed = Interpolate(13.5, 0.5, FuelIndex, T200_40(27), T200_30(27), T200_40(28), T200_30(28), f)
            ElseIf FuelIndex = 14 Then 'ok
                FuelUsed = T200_40(28) + (((T200_30(28)) - (T200_40(28))) * f)
            ElseIf FuelIndex > 14 And FuelIndex < 14.5 Then
                FuelUsed = Interpolate(14, 0.5, FuelIndex, T200_40(28), T200_30(28), T200_40(29), T200_30(29), f)
            ElseIf FuelIndex = 14.5 Then 'OK
                FuelUsed = T200_40(29) + (((T200_30(29)) - (T200_40(29))) * f)
            ElseIf FuelIndex > 14.5 And FuelIndex < 15 Then
                FuelUsed = Interpolate(14.5, 0.5, FuelIndex, T200_40(29), T200_30(29), T200_40(30), T200_30(30), f)
            ElseIf FuelIndex = 15 Then 'OK
                ' At fuel index 15 this blends 1360 and 1980. Drag 25 gives 1360 + 620 * 0.5 =
                ' 1670.
                FuelUsed = T200_40(30) + (((T200_30(30)) - (T200_40(30))) * f)
            End If
        ElseIf DragIndex = 50 Then

            ' Drag exactly 50 reads only T200_30, using the same single-column pattern as drag 0.
            ' Here f is the fuel fraction, not a drag fraction.
            If FuelIndex = 0 Then
                FuelUsed = T200_30(0)
            ElseIf FuelIndex > 0 And FuelIndex < 0.5 Then
                f = FuelIndex / 0.5
                ' Fuel index 0.25 gives 0 - (0 - 46) * 0.5 = 23.
                FuelUsed = T200_30(0) - ((T200_30(0) - T200_30(1)) * f)
            ElseIf FuelIndex = 0.5 Then 'OK
                FuelUsed = T200_30(1)
            ElseIf FuelIndex > 0.5 And FuelIndex < 1 Then
                f = (FuelIndex - 0.5) / 0.5
                ' Fuel index 0.75 gives 46 + (93 - 46) * 0.5 = 69.5, which rounds to the even
                ' neighbour, 70.
                FuelUsed = T200_30(1) - ((T200_30(1) - T200_30(2)) * f)
            ElseIf FuelIndex = 1 Then 'OK
                FuelUsed = T200_30(2)
            ElseIf FuelIndex > 1 And FuelIndex < 1.5 Then
                f = (FuelIndex - 1) / 0.5
                FuelUsed = T200_30(2) - ((T200_30(2) - T200_30(3)) * f)
            ElseIf FuelIndex = 1.5 Then 'OK
                FuelUsed = T200_30(3)
            ElseIf FuelIndex > 1.5 And FuelIndex < 2 Then
                f = (FuelIndex - 1.5) / 0.5
                FuelUsed = T200_30(3) - ((T200_30(3) - T200_30(4)) * f)
            ElseIf FuelIndex = 2 Then 'OK
                FuelUsed = T200_30(4)
            ElseIf FuelIndex > 2 And FuelIndex < 2.5 Then
                f = (FuelIndex - 2) / 0.5
                ' Fuel index 2.25 gives 200 + (253 - 200) * 0.5 = 226.5, which rounds to the even
                ' neighbour, 226.
                FuelUsed = T200_30(4) - ((T200_30(4) - T200_30(5)) * f)
            ElseIf FuelIndex = 2.5 Then 'OK
                FuelUsed = T200_30(5)
            ElseIf FuelIndex > 2.5 And FuelIndex < 3 Then
                f = (FuelIndex - 2.5) / 0.5
                FuelUsed = T200_30(5) - ((T200_30(5) - T200_30(6)) * f)
            ElseIf FuelIndex = 3 Then 'OK
                FuelUsed = T200_30(6)
            ElseIf FuelIndex > 3 And FuelIndex < 3.5 Then
                f = (FuelIndex - 3) / 0.5
                FuelUsed = T200_30(6) - ((T200_30(6) - T200_30(7)) * f)
            ElseIf FuelIndex = 3.5 Then 'OK
                FuelUsed = T200_30(7)
            ElseIf FuelIndex > 3.5 And FuelIndex < 4 Then
                f = (FuelIndex - 3.5) / 0.5
                FuelUsed = T200_30(7) - ((T200_30(7) - T200_30(8)) * f)
            ElseIf FuelIndex = 4 Then 'OK
                FuelUsed = T200_30(8)
            ElseIf FuelIndex > 4 And FuelIndex < 4.5 Then
                f = (FuelIndex - 4) / 0.5
                FuelUsed = T200_30(8) - ((T200_30(8) - T200_30(9)) * f)
            ElseIf FuelIndex = 4.5 Then 'OK
                FuelUsed = T200_30(9)
            ElseIf FuelIndex > 4.5 And FuelIndex < 5 Then
                f = (FuelIndex - 4.5) / 0.5
                FuelUsed = T200_30(9) - ((T200_30(9) - T200_30(10)) * f)
            ElseIf FuelIndex = 5 Then 'OK
                FuelUsed = T200_30(10)
            ElseIf FuelIndex > 5 And FuelIndex < 5.5 Then
                f = (FuelIndex - 5) / 0.5
                FuelUsed = T200_30(10) - ((T200_30(10) - T200_30(11)) * f)
            ElseIf FuelIndex = 5.5 Then 'OK
                FuelUsed = T200_30(11)
            ElseIf FuelIndex > 5.5 And FuelIndex < 6 Then
                f = (FuelIndex - 5.5) / 0.5
                FuelUsed = T200_30(11) - ((T200_30(11) - T200_30(12)) * f)
            ElseIf FuelIndex = 6 Then 'OK
                FuelUsed = T200_30(12)
            ElseIf FuelIndex > 6 And FuelIndex < 6.5 Then
                f = (FuelIndex - 6) / 0.5
                ' Fuel index 6.25 gives 648 + (715 - 648) * 0.5 = 681.5, which rounds to the even
                ' neighbour, 682.
                FuelUsed = T200_30(12) - ((T200_30(12) - T200_30(13)) * f)
            ElseIf FuelIndex = 6.5 Then 'OK
                FuelUsed = T200_30(13)
            ElseIf FuelIndex > 6.5 And FuelIndex < 7 Then
                f = (FuelIndex - 6.5) / 0.5
                FuelUsed = T200_30(13) - ((T200_30(13) - T200_30(14)) * f)
            ElseIf FuelIndex = 7 Then 'OK
                FuelUsed = T200_30(14)
            ElseIf FuelIndex > 7 And FuelIndex < 7.5 Then
                f = (FuelIndex - 7) / 0.5
                FuelUsed = T200_30(14) - ((T200_30(14) - T200_30(15)) * f)
            ElseIf FuelIndex = 7.5 Then 'OK
                FuelUsed = T200_30(15)
            ElseIf FuelIndex > 7.5 And FuelIndex < 8 Then
                f = (FuelIndex - 7.5) / 0.5
                FuelUsed = T200_30(15) - ((T200_30(15) - T200_30(16)) * f)
            ElseIf FuelIndex = 8 Then 'OK
                FuelUsed = T200_30(16)
            ElseIf FuelIndex > 8 And FuelIndex < 8.5 Then
                f = (FuelIndex - 8) / 0.5
                FuelUsed = T200_30(16) - ((T200_30(16) - T200_30(17)) * f)
            ElseIf FuelIndex = 8.5 Then 'OK
                FuelUsed = T200_30(17)
            ElseIf FuelIndex > 8.5 And FuelIndex < 9 Then
                f = (FuelIndex - 8.5) / 0.5
                FuelUsed = T200_30(17) - ((T200_30(17) - T200_30(18)) * f)
            ElseIf FuelIndex = 9 Then 'OK
                FuelUsed = T200_30(18)
            ElseIf FuelIndex > 9 And FuelIndex < 9.5 Then
                f = (FuelIndex - 9) / 0.5
                FuelUsed = T200_30(18) - ((T200_30(18) - T200_30(19)) * f)
            ElseIf FuelIndex = 9.5 Then 'OK
                FuelUsed = T200_30(19)
            ElseIf FuelIndex > 9.5 And FuelIndex < 10 Then
                f = (FuelIndex - 9.5) / 0.5
                ' Fuel index 9.75 gives 1165 + (1260 - 1165) * 0.5 = 1212.5, which rounds to the
                ' even neighbour, 1212.
                FuelUsed = T200_30(19) - ((T200_30(19) - T200_30(20)) * f)
            ElseIf FuelIndex = 10 Then 'OK
                FuelUsed = T200_30(20)
            ElseIf FuelIndex > 10 And FuelIndex < 10.5 Then
                f = (FuelIndex - 10) / 0.5
                FuelUsed = T200_30(20) - ((T200_30(20) - T200_30(21)) * f)
            ElseIf FuelIndex = 10.5 Then 'OK
                FuelUsed = T200_30(21)
            ElseIf FuelIndex > 10.5 And FuelIndex < 11 Then
                f = (FuelIndex - 10.5) / 0.5
                FuelUsed = T200_30(21) - ((T200_30(21) - T200_30(22)) * f)
            ElseIf FuelIndex = 11 Then 'OK
                FuelUsed = T200_30(22)
            ElseIf FuelIndex > 11 And FuelIndex < 11.5 Then
                f = (FuelIndex - 11) / 0.5
                FuelUsed = T200_30(22) - ((T200_30(22) - T200_30(23)) * f)
            ElseIf FuelIndex = 11.5 Then 'OK
                FuelUsed = T200_30(23)
            ElseIf FuelIndex > 11.5 And FuelIndex < 12 Then
                f = (FuelIndex - 11.5) / 0.5
                FuelUsed = T200_30(23) - ((T200_30(23) - T200_30(24)) * f)
            ElseIf FuelIndex = 12 Then 'OK
                FuelUsed = T200_30(24)
            ElseIf FuelIndex > 12 And FuelIndex < 12.5 Then
                f = (FuelIndex - 12) / 0.5
                ' Fuel index 12.25 gives 1740 + (1860 - 1740) * 0.5 = 1800. This lies on the
                ' 120-per-entry stretch of T200_30.
                FuelUsed = T200_30(24) - ((T200_30(24) - T200_30(25)) * f)
            ElseIf FuelIndex = 12.5 Then 'OK
                FuelUsed = T200_30(25)
            ElseIf FuelIndex > 12.5 And FuelIndex < 13 Then
                f = (FuelIndex - 12.5) / 0.5
                FuelUsed = T200_30(25) - ((T200_30(25) - T200_30(26)) * f)
            ElseIf FuelIndex = 13 Then 'ok
                FuelUsed = T200_30(26)
            ElseIf FuelIndex > 13 And FuelIndex < 13.5 Then
                f = (FuelIndex - 13) / 0.5
                FuelUsed = T200_30(26) - ((T200_30(26) - T200_30(27)) * f)
            ElseIf FuelIndex = 13.5 Then 'OK
                FuelUsed = T200_30(27)
            ElseIf FuelIndex > 13.5 And FuelIndex < 14 Then
                f = (FuelIndex - 13.5) / 0.5
                FuelUsed = T200_30(27) - ((T200_30(27) - T200_30(28)) * f)
            ElseIf FuelIndex = 14 Then 'OK
                FuelUsed = T200_30(28)
            ElseIf FuelIndex > 14 And FuelIndex < 14.5 Then
                f = (FuelIndex - 14) / 0.5
                FuelUsed = T200_30(28) - ((T200_30(28) - T200_30(29)) * f)
            ElseIf FuelIndex = 14.5 Then 'OK
                FuelUsed = T200_30(29)
            ElseIf FuelIndex > 14.5 And FuelIndex < 15 Then
                f = (FuelIndex - 14.5) / 0.5
                FuelUsed = T200_30(29) - ((T200_30(29) - T200_30(30)) * f)
            ElseIf FuelIndex = 15 Then 'OK
                FuelUsed = T200_30(30)
            End If
        ElseIf DragIndex > 50 And DragIndex < 100 Then
            ' x is measured from drag 50, so f = (DragIndex - 50) / 50. Drag 75 gives f = 0.5,
            ' halfway between T200_30 and T200_20.
            x = DragIndex - 50
            ' Drag 60 gives x = 10 and f = 10 / 50 = 0.2. Drag 99 gives f = 0.98, the largest drag
            ' fraction this range can produce.
            f = x / (100 - 50)

            If FuelIndex = 0 Then
                FuelUsed = T200_30(0)
            ElseIf FuelIndex > 0 And FuelIndex < 0.5 Then
                ' In this range T200_30 is the lower-drag column and T200_20 the higher one. Every
                ' Interpolate call and breakpoint blend below keeps that order.
                FuelUsed = Interpolate(0, 0.5, FuelIndex, T200_30(0), T200_20(0), T200_30(1), T200_20(1), f)
            ElseIf FuelIndex = 0.5 Then 'OK
                ' Drag 75 at fuel index 0.5 gives 46 + (53 - 46) * 0.5 = 49.5, which rounds to the
                ' even neighbour, 50.
                FuelUsed = T200_30(1) + (((T200_20(1)) - (T200_30(1))) * f)
            ElseIf FuelIndex > 0.5 And FuelIndex < 1 Then
                ' Like the other Interpolate calls in this range, this one passes a single f for
                ' both fuel entries, so the same drag fraction applies at the lower and the upper
                ' fuel breakpoint.
                FuelUsed = Interpolate(0.5, 0.5, FuelIndex, T200_30(1), T200_20(1), T200_30(2), T200_20(2), f)
            ElseIf FuelIndex = 1 Then 'OK
                FuelUsed = T200_30(2) + (((T200_20(2)) - (T200_30(2))) * f)
            ElseIf FuelIndex > 1 And FuelIndex < 1.5 Then
                FuelUsed = Interpolate(1, 0.5, FuelIndex, T200_30(2), T200_20(2), T200_30(3), T200_20(3), f)
            ElseIf FuelIndex = 1.5 Then 'OK
                FuelUsed = T200_30(3) + (((T200_20(3)) - (T200_30(3))) * f)
            ElseIf FuelIndex > 1.5 And FuelIndex < 2 Then
                FuelUsed = Interpolate(1.5, 0.5, FuelIndex, T200_30(3), T200_20(3), T200_30(4), T200_20(4), f)
            ElseIf FuelIndex = 2 Then 'OK
                ' Drag 60 gives f = 0.2. At fuel index 2 this gives 200 + (220 - 200) * 0.2 = 204.
                FuelUsed = T200_30(4) + (((T200_20(4)) - (T200_30(4))) * f)
            ElseIf FuelIndex > 2 And FuelIndex < 2.5 Then
                FuelUsed = Interpolate(2, 0.5, FuelIndex, T200_30(4), T200_20(4), T200_30(5), T200_20(5), f)
            ElseIf FuelIndex = 2.5 Then 'OK
                FuelUsed = T200_30(5) + (((T200_20(5)) - (T200_30(5))) * f)
            ElseIf FuelIndex > 2.5 And FuelIndex < 3 Then
                FuelUsed = Interpolate(2.5, 0.5, FuelIndex, T200_30(5), T200_20(5), T200_30(6), T200_20(6), f)
            ElseIf FuelIndex = 3 Then 'OK
                FuelUsed = T200_30(6) + (((T200_20(6)) - (T200_30(6))) * f)
            ElseIf FuelIndex > 3 And FuelIndex < 3.5 Then
                FuelUsed = Interpolate(3, 0.5, FuelIndex, T200_30(6), T200_20(6), T200_30(7), T200_20(7), f)
            ElseIf FuelIndex = 3.5 Then 'OK
                FuelUsed = T200_30(7) + (((T200_20(7)) - (T200_30(7))) * f)
            ElseIf FuelIndex > 3.5 And FuelIndex < 4 Then
                FuelUsed = Interpolate(3.5, 0.5, FuelIndex, T200_30(7), T200_20(7), T200_30(8), T200_20(8), f)
            ElseIf FuelIndex = 4 Then 'OK
                FuelUsed = T200_30(8) + (((T200_20(8)) - (T200_30(8))) * f)
            ElseIf FuelIndex > 4 And FuelIndex < 4.5 Then
                FuelUsed = Interpolate(4, 0.5, FuelIndex, T200_30(8), T200_20(8), T200_30(9), T200_20(9), f)
            ElseIf FuelIndex = 4.5 Then 'OK
                FuelUsed = T200_30(9) + (((T200_20(9)) - (T200_30(9))) * f)
            ElseIf FuelIndex > 4.5 And FuelIndex < 5 Then
                FuelUsed = Interpolate(4.5, 0.5, FuelIndex, T200_30(9), T200_20(9), T200_30(10), T200_20(10), f)
            ElseIf FuelIndex = 5 Then 'OK
                FuelUsed = T200_30(10) + (((T200_20(10)) - (T200_30(10))) * f)
            ElseIf FuelIndex > 5 And FuelIndex < 5.5 Then
                FuelUsed = Interpolate(5, 0.5, FuelIndex, T200_30(10), T200_20(10), T200_30(11), T200_20(11), f)
            ElseIf FuelIndex = 5.5 Then 'OK
                FuelUsed = T200_30(11) + (((T200_20(11)) - (T200_30(11))) * f)
            ElseIf FuelIndex > 5.5 And FuelIndex < 6 Then
                FuelUsed = Interpolate(5.5, 0.5, FuelIndex, T200_30(11), T200_20(11), T200_30(12), T200_20(12), f)
            ElseIf FuelIndex = 6 Then 'OK
                ' Drag 60 at fuel index 6 gives 648 + (750 - 648) * 0.2 = 668.4, stored as 668.
                FuelUsed = T200_30(12) + (((T200_20(12)) - (T200_30(12))) * f)
            ElseIf FuelIndex > 6 And FuelIndex < 6.5 Then
                FuelUsed = Interpolate(6, 0.5, FuelIndex, T200_30(12), T200_20(12), T200_30(13), T200_20(13), f)
            ElseIf FuelIndex = 6.5 Then 'OK
                FuelUsed = T200_30(13) + (((T200_20(13)) - (T200_30(13))) * f)
            ElseIf FuelIndex > 6.5 And FuelIndex < 7 Then
                FuelUsed = Interpolate(6.5, 0.5, FuelIndex, T200_30(13), T200_20(13), T200_30(14), T200_20(14), f)
            ElseIf FuelIndex = 7 Then 'OK
                FuelUsed = T200_30(14) + (((T200_20(14)) - (T200_30(14))) * f)
            ElseIf FuelIndex > 7 And FuelIndex < 7.5 Then
                FuelUsed = Interpolate(7, 0.5, FuelIndex, T200_30(14), T200_20(14), T200_30(15), T200_20(15), f)
            ElseIf FuelIndex = 7.5 Then 'OK
                FuelUsed = T200_30(15) + (((T200_20(15)) - (T200_30(15))) * f)
            ElseIf FuelIndex > 7.5 And FuelIndex < 8 Then
                FuelUsed = Interpolate(7.5, 0.5, FuelIndex, T200_30(15), T200_20(15), T200_30(16), T200_20(16), f)
            ElseIf FuelIndex = 8 Then 'OK
                FuelUsed = T200_30(16) + (((T200_20(16)) - (T200_30(16))) * f)
            ElseIf FuelIndex > 8 And FuelIndex < 8.5 Then
                FuelUsed = Interpolate(8, 0.5, FuelIndex, T200_30(16), T200_20(16), T200_30(17), T200_20(17), f)
            ElseIf FuelIndex = 8.5 Then 'OK
                FuelUsed = T200_30(17) + (((T200_20(17)) - (T200_30(17))) * f)
            ElseIf FuelIndex > 8.5 And FuelIndex < 9 Then
                FuelUsed = Interpolate(8.5, 0.5, FuelIndex, T200_30(17), T200_20(17), T200_30(18), T200_20(18), f)
            ElseIf FuelIndex = 9 Then 'OK
                FuelUsed = T200_30(18) + (((T200_20(18)) - (T200_30(18))) * f)
            ElseIf FuelIndex > 9 And FuelIndex < 9.5 Then
                FuelUsed = Interpolate(9, 0.5, FuelIndex, T200_30(18), T200_20(18), T200_30(19), T200_20(19), f)
            ElseIf FuelIndex = 9.5 Then 'OK
                FuelUsed = T200_30(19) + (((T200_20(19)) - (T200_30(19))) * f)
            ElseIf FuelIndex > 9.5 And FuelIndex < 10 Then
                FuelUsed = Interpolate(9.5, 0.5, FuelIndex, T200_30(19), T200_20(19), T200_30(20), T200_20(20), f)
            ElseIf FuelIndex = 10 Then 'OK
                FuelUsed = T200_30(20) + (((T200_20(20)) - (T200_30(20))) * f)
            ElseIf FuelIndex > 10 And FuelIndex < 10.5 Then
                FuelUsed = Interpolate(10, 0.5, FuelIndex, T200_30(20), T200_20(20), T200_30(21), T200_20(21), f)
            ElseIf FuelIndex = 10.5 Then 'OK
                FuelUsed = T200_30(21) + (((T200_20(21)) - (T200_30(21))) * f)
            ElseIf FuelIndex > 10.5 And FuelIndex < 11 Then
                FuelUsed = Interpolate(10.5, 0.5, FuelIndex, T200_30(21), T200_20(21), T200_30(22), T200_20(22), f)
            ElseIf FuelIndex = 11 Then 'OK
                ' At fuel index 11, drag 75 gives 1500 + (2000 - 1500) * 0.5 = 1750. The spread of
                ' 500 between T200_30 and T200_20 here is the largest at any fuel breakpoint in
                ' this range.
                FuelUsed = T200_30(22) + (((T200_20(22)) - (T200_30(22))) * f)
            ElseIf FuelIndex > 11 And FuelIndex < 11.5 Then
                FuelUsed = Interpolate(11, 0.5, FuelIndex, T200_30(22), T200_20(22), T200_30(23), T200_20(23), f)
            ElseIf FuelIndex = 11.5 Then 'OK
                FuelUsed = T200_30(23) + (((T200_20(23)) - (T200_30(23))) * f)
            ElseIf FuelIndex > 11.5 And FuelIndex < 12 Then
                FuelUsed = Interpolate(11.5, 0.5, FuelIndex, T200_30(23), T200_20(23), T200_30(24), T200_20(24), f)
            ElseIf FuelIndex = 12 Then 'OK
                FuelUsed = T200_30(24) + (((T200_20(24)) - (T200_30(24))) * f)
            ElseIf FuelIndex > 12 And FuelIndex < 12.5 Then
                FuelUsed = Interpolate(12, 0.5, FuelIndex, T200_30(24), T200_20(24), T200_30(25), T200_20(25), f)
            ElseIf FuelIndex = 12.5 Then 'OK
                FuelUsed = T200_30(25) + (((T200_20(25)) - (T200_30(25))) * f)
            ElseIf FuelIndex > 12.5 And FuelIndex < 13 Then
                FuelUsed = Interpolate(12.5, 0.5, FuelIndex, T200_30(25), T200_20(25), T200_30(26), T200_20(26), f)
            ElseIf FuelIndex = 13 Then 'OK
                ' At fuel index 13 the columns hold 1980 and 2000, so drag 51 to 99 moves the
                ' result by less than 20 across the whole range. Drag 90 gives f = 0.8 and 1980 +
                ' 20 * 0.8 = 1996.
                FuelUsed = T200_30(26) + (((T200_20(26)) - (T200_30(26))) * f)
            ElseIf FuelIndex > 13 And FuelIndex < 13.5 Then
                FuelUsed = Interpolate(13, 0.5, FuelIndex, T200_30(26), T200_20(26), T200_30(27), T200_20(27), f)
            ElseIf FuelIndex = 13.5 Then 'OK
                FuelUsed = T200_30(27) + (((T200_20(27)) - (T200_30(27))) * f)
            ElseIf FuelIndex > 13.5 And FuelIndex < 14 Then
                FuelUsed = Interpolate(13.5, 0.5, FuelIndex, T200_30(27), T200_20(27), T200_30(28), T200_20(28), f)
            ElseIf FuelIndex = 14 Then 'OK
                FuelUsed = T200_30(28) + (((T200_20(28)) - (T200_30(28))) * f)
            ElseIf FuelIndex > 14 And FuelIndex < 14.5 Then
                FuelUsed = Interpolate(14, 0.5, FuelIndex, T200_30(28), T200_20(28), T200_30(29), T200_20(29), f)
            ElseIf FuelIndex = 14.5 Then 'OK
                FuelUsed = T200_30(29) + (((T200_20(29)) - (T200_30(29))) * f)
            ElseIf FuelIndex > 14.5 And FuelIndex < 15 Then
                FuelUsed = Interpolate(14.5, 0.5, FuelIndex, T200_30(29), T200_20(29), T200_30(30), T200_20(30), f)
            ElseIf FuelIndex = 15 Then 'OK
                ' At fuel index 15 this gives 1980 + (2000 - 1980) * f. Drag 75 gives 1990.
                FuelUsed = T200_30(30) + (((T200_20(30)) - (T200_30(30))) * f)
            End If
        ElseIf DragIndex = 100 Then

            ' Drag exactly 100 reads only T200_20. Here f is again the fuel fraction.
            If FuelIndex = 0 Then
                FuelUsed = T200_20(0)
            ElseIf FuelIndex > 0 And FuelIndex < 0.5 Then
                f = FuelIndex / 0.5
                FuelUsed = T200_20(0) - ((T200_20(0) - T200_20(1)) * f)
            ElseIf FuelIndex = 0.5 Then 'OK
                FuelUsed = T200_20(1)
            ElseIf FuelIndex > 0.5 And FuelIndex < 1 Then
                f = (FuelIndex - 0.5) / 0.5
                FuelUsed = T200_20(1) - ((T200_20(1) - T200_20(2)) * f)
            ElseIf FuelIndex = 1 Then 'OK
                FuelUsed = T200_20(2)
            ElseIf FuelIndex > 1 And FuelIndex < 1.5 Then
                f = (FuelIndex - 1) / 0.5
                FuelUsed = T200_20(2) - ((T200_20(2) - T200_20(3)) * f)
            ElseIf FuelIndex = 1.5 Then 'OK
                FuelUsed = T200_20(3)
            ElseIf FuelIndex > 1.5 And FuelIndex < 2 Then
                f = (FuelIndex - 1.5) / 0.5
                FuelUsed = T200_20(3) - ((T200_20(3) - T200_20(4)) * f)
            ElseIf FuelIndex = 2 Then 'OK
                FuelUsed = T200_20(4)
            ElseIf FuelIndex > 2 And FuelIndex < 2.5 Then
                f = (FuelIndex - 2) / 0.5
                ' Fuel index 2.25 gives 220 + (280 - 220) * 0.5 = 250.
                FuelUsed = T200_20(4) - ((T200_20(4) - T200_20(5)) * f)
            ElseIf FuelIndex = 2.5 Then 'OK
                FuelUsed = T200_20(5)
            ElseIf FuelIndex > 2.5 And FuelIndex < 3 Then
                f = (FuelIndex - 2.5) / 0.5
                FuelUsed = T200_20(5) - ((T200_20(5) - T200_20(6)) * f)
            ElseIf FuelIndex = 3 Then 'OK
                FuelUsed = T200_20(6)
            ElseIf FuelIndex > 3 And FuelIndex < 3.5 Then
                f = (FuelIndex - 3) / 0.5
                FuelUsed = T200_20(6) - ((T200_20(6) - T200_20(7)) * f)
            ElseIf FuelIndex = 3.5 Then 'OK
                FuelUsed = T200_20(7)
            ElseIf FuelIndex > 3.5 And FuelIndex < 4 Then
                f = (FuelIndex - 3.5) / 0.5
                FuelUsed = T200_20(7) - ((T200_20(7) - T200_20(8)) * f)
            ElseIf FuelIndex = 4 Then 'OK
                FuelUsed = T200_20(8)
            ElseIf FuelIndex > 4 And FuelIndex < 4.5 Then
                f = (FuelIndex - 4) / 0.5
                FuelUsed = T200_20(8) - ((T200_20(8) - T200_20(9)) * f)
            ElseIf FuelIndex = 4.5 Then 'OK
                FuelUsed = T200_20(9)
            ElseIf FuelIndex > 4.5 And FuelIndex < 5 Then
                f = (FuelIndex - 4.5) / 0.5
                FuelUsed = T200_20(9) - ((T200_20(9) - T200_20(10)) * f)
            ElseIf FuelIndex = 5 Then 'OK
                FuelUsed = T200_20(10)
            ElseIf FuelIndex > 5 And FuelIndex < 5.5 Then
                f = (FuelIndex - 5) / 0.5
                ' Fuel index 5.25 gives 600 + (675 - 600) * 0.5 = 637.5, which rounds to the even
                ' neighbour, 638.
                FuelUsed = T200_20(10) - ((T200_20(10) - T200_20(11)) * f)
            ElseIf FuelIndex = 5.5 Then 'OK
                FuelUsed = T200_20(11)
            ElseIf FuelIndex > 5.5 And FuelIndex < 6 Then
                f = (FuelIndex - 5.5) / 0.5
                FuelUsed = T200_20(11) - ((T200_20(11) - T200_20(12)) * f)
            ElseIf FuelIndex = 6 Then 'OK
                FuelUsed = T200_20(12)
            ElseIf FuelIndex > 6 And FuelIndex < 6.5 Then
                f = (FuelIndex - 6) / 0.5
                FuelUsed = T200_20(12) - ((T200_20(12) - T200_20(13)) * f)
            ElseIf FuelIndex = 6.5 Then 'OK
                FuelUsed = T200_20(13)
            ElseIf FuelIndex > 6.5 And FuelIndex < 7 Then
                f = (FuelIndex - 6.5) / 0.5
                FuelUsed = T200_20(13) - ((T200_20(13) - T200_20(14)) * f)
            ElseIf FuelIndex = 7 Then 'OK
                FuelUsed = T200_20(14)
            ElseIf FuelIndex > 7 And FuelIndex < 7.5 Then
                f = (FuelIndex - 7) / 0.5
                FuelUsed = T200_20(14) - ((T200_20(14) - T200_20(15)) * f)
            ElseIf FuelIndex = 7.5 Then 'OK
                FuelUsed = T200_20(15)
            ElseIf FuelIndex > 7.5 And FuelIndex < 8 Then
                f = (FuelIndex - 7.5) / 0.5
                FuelUsed = T200_20(15) - ((T200_20(15) - T200_20(16)) * f)
            ElseIf FuelIndex = 8 Then 'OK
                FuelUsed = T200_20(16)
            ElseIf FuelIndex > 8 And FuelIndex < 8.5 Then
                f = (FuelIndex - 8) / 0.5
                FuelUsed = T200_20(16) - ((T200_20(16) - T200_20(17)) * f)
            ElseIf FuelIndex = 8.5 Then 'OK
                FuelUsed = T200_20(17)
            ElseIf FuelIndex > 8.5 And FuelIndex < 9 Then
                f = (FuelIndex - 8.5) / 0.5
                FuelUsed = T200_20(17) - ((T200_20(17) - T200_20(18)) * f)
            ElseIf FuelIndex = 9 Then 'OK
                FuelUsed = T200_20(18)
            ElseIf FuelIndex > 9 And FuelIndex < 9.5 Then
                f = (FuelIndex - 9) / 0.5
                FuelUsed = T200_20(18) - ((T200_20(18) - T200_20(19)) * f)
            ElseIf FuelIndex = 9.5 Then 'OK
                FuelUsed = T200_20(19)
            ElseIf FuelIndex > 9.5 And FuelIndex < 10 Then
                f = (FuelIndex - 9.5) / 0.5
                FuelUsed = T200_20(19) - ((T200_20(19) - T200_20(20)) * f)
            ElseIf FuelIndex = 10 Then 'OK
                FuelUsed = T200_20(20)
            ElseIf FuelIndex > 10 And FuelIndex < 10.5 Then
                f = (FuelIndex - 10) / 0.5
                FuelUsed = T200_20(20) - ((T200_20(20) - T200_20(21)) * f)
            ElseIf FuelIndex = 10.5 Then 'OK
                FuelUsed = T200_20(21)
            ElseIf FuelIndex > 10.5 And FuelIndex < 11 Then
                f = (FuelIndex - 10.5) / 0.5
                ' Fuel index 10.75 gives 1805 + (2000 - 1805) * 0.5 = 1902.5, which rounds to the
                ' even neighbour, 1902.
                FuelUsed = T200_20(21) - ((T200_20(21) - T200_20(22)) * f)
            ElseIf FuelIndex = 11 Then 'OK
                FuelUsed = T200_20(22)
            ElseIf FuelIndex > 11 And FuelIndex < 11.5 Then
                f = (FuelIndex - 11) / 0.5
                FuelUsed = T200_20(22) - ((T200_20(22) - T200_20(23)) * f)
            ElseIf FuelIndex = 11.5 Then 'OK
                FuelUsed = T200_20(23)
            ElseIf FuelIndex > 11.5 And FuelIndex < 12 Then
                f = (FuelIndex - 11.5) / 0.5
                FuelUsed = T200_20(23) - ((T200_20(23) - T200_20(24)) * f)
            ElseIf FuelIndex = 12 Then 'OK
                FuelUsed = T200_20(24)
            ElseIf FuelIndex > 12 And FuelIndex < 12.5 Then
                f = (FuelIndex - 12) / 0.5
                FuelUsed = T200_20(24) - ((T200_20(24) - T200_20(25)) * f)
            ElseIf FuelIndex = 12.5 Then 'OK
                FuelUsed = T200_20(25)
            ElseIf FuelIndex > 12.5 And FuelIndex < 13 Then
                f = (FuelIndex - 12.5) / 0.5
                FuelUsed = T200_20(25) - ((T200_20(25) - T200_20(26)) * f)
            ElseIf FuelIndex = 13 Then 'OK
                FuelUsed = T200_20(26)
            ElseIf FuelIndex > 13 And FuelIndex < 13.5 Then
                f = (FuelIndex - 13) / 0.5
                FuelUsed = T200_20(26) - ((T200_20(26) - T200_20(27)) * f)
            ElseIf FuelIndex = 13.5 Then 'OK
                FuelUsed = T200_20(27)
            ElseIf FuelIndex > 13.5 And FuelIndex < 14 Then
                f = (FuelIndex - 13.5) / 0.5
                FuelUsed = T200_20(27) - ((T200_20(27) - T200_20(28)) * f)
            ElseIf FuelIndex = 14 Then 'OK
                FuelUsed = T200_20(28)
            ElseIf FuelIndex > 14 And FuelIndex < 14.5 Then
                f = (FuelIndex - 14) / 0.5
                FuelUsed = T200_20(28) - ((T200_20(28) - T200_20(29)) * f)
            ElseIf FuelIndex = 14.5 Then 'OK
                FuelUsed = T200_20(29)
            ElseIf FuelIndex > 14.5 And FuelIndex < 15 Then
                f = (FuelIndex - 14.5) / 0.5
                FuelUsed = T200_20(29) - ((T200_20(29) - T200_20(30)) * f)
            ElseIf FuelIndex = 15 Then 'OK
                FuelUsed = T200_20(30)
            End If
        ElseIf DragIndex > 100 And DragIndex < 150 Then
            ' x is measured from drag 100, so f = (DragIndex - 100) / 50. Drag 125 gives f = 0.5.
            ' T200_20 is the lower-drag column and T200_10 the higher one.
            x = DragIndex - 100
            ' Drag 110 gives x = 10 and f = 0.2. Drag 149 gives f = 0.98.
            f = x / (150 - 100)

            If FuelIndex = 0 Then
                FuelUsed = T200_20(0)
            ElseIf FuelIndex > 0 And FuelIndex < 0.5 Then
                FuelUsed = Interpolate(0, 0.5, FuelIndex, T200_20(0), T200_10(0), T200_20(1), T200_10(1), f)
            ElseIf FuelIndex = 0.5 Then 'OK
                ' Drag 125 at fuel index 0.5 gives 53 + (58 - 53) * 0.5 = 55.5, which rounds to
                ' the even neighbour, 56.
                FuelUsed = T200_20(1) + (((T200_10(1)) - (T200_20(1))) * f)
            ElseIf FuelIndex > 0.5 And FuelIndex < 1 Then
                FuelUsed = Interpolate(0.5, 0.5, FuelIndex, T200_20(1), T200_10(1), T200_20(2), T200_10(2), f)
            ElseIf FuelIndex = 1 Then 'OK
                ' Drag 125 at fuel index 1 gives 105 + (115 - 105) * 0.5 = 110.
                FuelUsed = T200_20(2) + (((T200_10(2)) - (T200_20(2))) * f)
            ElseIf FuelIndex > 1 And FuelIndex < 1.5 Then
                FuelUsed = Interpolate(1, 0.5, FuelIndex, T200_20(2), T200_10(2), T200_20(3), T200_10(3), f)
            ElseIf FuelIndex = 1.5 Then 'OK
                FuelUsed = T200_20(3) + (((T200_10(3)) - (T200_20(3))) * f)
            ElseIf FuelIndex > 1.5 And FuelIndex < 2 Then
                FuelUsed = Interpolate(1.5, 0.5, FuelIndex, T200_20(3), T200_10(3), T200_20(4), T200_10(4), f)
            ElseIf FuelIndex = 2 Then 'OK
                FuelUsed = T200_20(4) + (((T200_10(4)) - (T200_20(4))) * f)
            ElseIf FuelIndex > 2 And FuelIndex < 2.5 Then
                FuelUsed = Interpolate(2, 0.5, FuelIndex, T200_20(4), T200_10(4), T200_20(5), T200_10(5), f)
            ElseIf FuelIndex = 2.5 Then 'OK
                FuelUsed = T200_20(5) + (((T200_10(5)) - (T200_20(5))) * f)
            ElseIf FuelIndex > 2.5 And FuelIndex < 3 Then
                FuelUsed = Interpolate(2.5, 0.5, FuelIndex, T200_20(5), T200_10(5), T200_20(6), T200_10(6), f)
            ElseIf FuelIndex = 3 Then 'OK
                FuelUsed = T200_20(6) + (((T200_10(6)) - (T200_20(6))) * f)
            ElseIf FuelIndex > 3 And FuelIndex < 3.5 Then
                FuelUsed = Interpolate(3, 0.5, FuelIndex, T200_20(6), T200_10(6), T200_20(7), T200_10(7), f)
            ElseIf FuelIndex = 3.5 Then 'OK
                FuelUsed = T200_20(7) + (((T200_10(7)) - (T200_20(7))) * f)
            ElseIf FuelIndex > 3.5 And FuelIndex < 4 Then
                FuelUsed = Interpolate(3.5, 0.5, FuelIndex, T200_20(7), T200_10(7), T200_20(8), T200_10(8), f)
            ElseIf FuelIndex = 4 Then 'OK
                FuelUsed = T200_20(8) + (((T200_10(8)) - (T200_20(8))) * f)
            ElseIf FuelIndex > 4 And FuelIndex < 4.5 Then
                FuelUsed = Interpolate(4, 0.5, FuelIndex, T200_20(8), T200_10(8), T200_20(9), T200_10(9), f)
            ElseIf FuelIndex = 4.5 Then 'OK
                FuelUsed = T200_20(9) + (((T200_10(9)) - (T200_20(9))) * f)
            ElseIf FuelIndex > 4.5 And FuelIndex < 5 Then
                FuelUsed = Interpolate(4.5, 0.5, FuelIndex, T200_20(9), T200_10(9), T200_20(10), T200_10(10), f)
            ElseIf FuelIndex = 5 Then 'OK
                ' Drag 140 gives f = 0.8. At fuel index 5 this gives 600 + (675 - 600) * 0.8 =
                ' 660.
                FuelUsed = T200_20(10) + (((T200_10(10)) - (T200_20(10))) * f)
            ElseIf FuelIndex > 5 And FuelIndex < 5.5 Then
                FuelUsed = Interpolate(5, 0.5, FuelIndex, T200_20(10), T200_10(10), T200_20(11), T200_10(11), f)
            ElseIf FuelIndex = 5.5 Then 'OK
                FuelUsed = T200_20(11) + (((T200_10(11)) - (T200_20(11))) * f)
            ElseIf FuelIndex > 5.5 And FuelIndex < 6 Then
                FuelUsed = Interpolate(5.5, 0.5, FuelIndex, T200_20(11), T200_10(11), T200_20(12), T200_10(12), f)
            ElseIf FuelIndex = 6 Then 'OK
                FuelUsed = T200_20(12) + (((T200_10(12)) - (T200_20(12))) * f)
            ElseIf FuelIndex > 6 And FuelIndex < 6.5 Then
                FuelUsed = Interpolate(6, 0.5, FuelIndex, T200_20(12), T200_10(12), T200_20(13), T200_10(13), f)
            ElseIf FuelIndex = 6.5 Then 'OK
                FuelUsed = T200_20(13) + (((T200_10(13)) - (T200_20(13))) * f)
            ElseIf FuelIndex > 6.5 And FuelIndex < 7 Then
                FuelUsed = Interpolate(6.5, 0.5, FuelIndex, T200_20(13), T200_10(13), T200_20(14), T200_10(14), f)
            ElseIf FuelIndex = 7 Then 'OK
                FuelUsed = T200_20(14) + (((T200_10(14)) - (T200_20(14))) * f)
            ElseIf FuelIndex > 7 And FuelIndex < 7.5 Then
                FuelUsed = Interpolate(7, 0.5, FuelIndex, T200_20(14), T200_10(14), T200_20(15), T200_10(15), f)
            ElseIf FuelIndex = 7.5 Then 'OK
                FuelUsed = T200_20(15) + (((T200_10(15)) - (T200_20(15))) * f)
            ElseIf FuelIndex > 7.5 And FuelIndex < 8 Then
                FuelUsed = Interpolate(7.5, 0.5, FuelIndex, T200_20(15), T200_10(15), T200_20(16), T200_10(16), f)
            ElseIf FuelIndex = 8 Then 'OK
                FuelUsed = T200_20(16) + (((T200_10(16)) - (T200_20(16))) * f)
            ElseIf FuelIndex > 8 And FuelIndex < 8.5 Then
                FuelUsed = Interpolate(8, 0.5, FuelIndex, T200_20(16), T200_10(16), T200_20(17), T200_10(17), f)
            ElseIf FuelIndex = 8.5 Then 'OK
                FuelUsed = T200_20(17) + (((T200_10(17)) - (T200_20(17))) * f)
            ElseIf FuelIndex > 8.5 And FuelIndex < 9 Then
                FuelUsed = Interpolate(8.5, 0.5, FuelIndex, T200_20(17), T200_10(17), T200_20(18), T200_10(18), f)
            ElseIf FuelIndex = 9 Then 'OK
                FuelUsed = T200_20(18) + (((T200_10(18)) - (T200_20(18))) * f)
            ElseIf FuelIndex > 9 And FuelIndex < 9.5 Then
                FuelUsed = Interpolate(9, 0.5, FuelIndex, T200_20(18), T200_10(18), T200_20(19), T200_10(19), f)
            ElseIf FuelIndex = 9.5 Then 'OK
                FuelUsed = T200_20(19) + (((T200_10(19)) - (T200_20(19))) * f)
            ElseIf FuelIndex > 9.5 And FuelIndex < 10 Then
                FuelUsed = Interpolate(9.5, 0.5, FuelIndex, T200_20(19), T200_10(19), T200_20(20), T200_10(20), f)
            ElseIf FuelIndex = 10 Then 'OK
                ' Drag 110 at fuel index 10 gives 1610 + (2066 - 1610) * 0.2 = 1701.2, stored as
                ' 1701.
                FuelUsed = T200_20(20) + (((T200_10(20)) - (T200_20(20))) * f)
            ElseIf FuelIndex > 10 And FuelIndex < 10.5 Then
                FuelUsed = Interpolate(10, 0.5, FuelIndex, T200_20(20), T200_10(20), T200_20(21), T200_10(21), f)
            ElseIf FuelIndex = 10.5 Then 'OK
                FuelUsed = T200_20(21) + (((T200_10(21)) - (T200_20(21))) * f)
            ElseIf FuelIndex > 10.5 And FuelIndex < 11 Then
                FuelUsed = Interpolate(10.5, 0.5, FuelIndex, T200_20(21), T200_10(21), T200_20(22), T200_10(22), f)
            ElseIf FuelIndex = 11 Then 'OK
                FuelUsed = T200_20(22) + (((T200_10(22)) - (T200_20(22))) * f)
            ElseIf FuelIndex > 11 And FuelIndex < 11.5 Then
                FuelUsed = Interpolate(11, 0.5, FuelIndex, T200_20(22), T200_10(22), T200_20(23), T200_10(23), f)
            ElseIf FuelIndex = 11.5 Then 'OK
                FuelUsed = T200_20(23) + (((T200_10(23)) - (T200_20(23))) * f)
            ElseIf FuelIndex > 11.5 And FuelIndex < 12 Then
                FuelUsed = Interpolate(11.5, 0.5, FuelIndex, T200_20(23), T200_10(23), T200_20(24), T200_10(24), f)
            ElseIf FuelIndex = 12 Then 'OK
                FuelUsed = T200_20(24) + (((T200_10(24)) - (T200_20(24))) * f)
            ElseIf FuelIndex > 12 And FuelIndex < 12.5 Then
                FuelUsed = Interpolate(12, 0.5, FuelIndex, T200_20(24), T200_10(24), T200_20(25), T200_10(25), f)
            ElseIf FuelIndex = 12.5 Then 'OK
                FuelUsed = T200_20(25) + (((T200_10(25)) - (T200_20(25))) * f)
            ElseIf FuelIndex > 12.5 And FuelIndex < 13 Then
                FuelUsed = Interpolate(12.5, 0.5, FuelIndex, T200_20(25), T200_10(25), T200_20(26), T200_10(26), f)
            ElseIf FuelIndex = 13 Then 'OK
                FuelUsed = T200_20(26) + (((T200_10(26)) - (T200_20(26))) * f)
            ElseIf FuelIndex > 13 And FuelIndex < 13.5 Then
                FuelUsed = Interpolate(13, 0.5, FuelIndex, T200_20(26), T200_10(26), T200_20(27), T200_10(27), f)
            ElseIf FuelIndex = 13.5 Then 'OK
                FuelUsed = T200_20(27) + (((T200_10(27)) - (T200_20(27))) * f)
            ElseIf FuelIndex > 13.5 And FuelIndex < 14 Then
                FuelUsed = Interpolate(13.5, 0.5, FuelIndex, T200_20(27), T200_10(27), T200_20(28), T200_10(28), f)
            ElseIf FuelIndex = 14 Then 'ok
                FuelUsed = T200_20(28) + (((T200_10(28)) - (T200_20(28))) * f)
            ElseIf FuelIndex > 14 And FuelIndex < 14.5 Then
                FuelUsed = Interpolate(14, 0.5, FuelIndex, T200_20(28), T200_10(28), T200_20(29), T200_10(29), f)
            ElseIf FuelIndex = 14.5 Then 'OK
                FuelUsed = T200_20(29) + (((T200_10(29)) - (T200_20(29))) * f)
            ElseIf FuelIndex > 14.5 And FuelIndex < 15 Then
                FuelUsed = Interpolate(14.5, 0.5, FuelIndex, T200_20(29), T200_10(29), T200_20(30), T200_10(30), f)
            ElseIf FuelIndex = 15 Then 'OK
                FuelUsed = T200_20(30) + (((T200_10(30)) - (T200_20(30))) * f)
            End If
        ElseIf DragIndex = 150 Then

            ' Drag exactly 150 reads only T200_10. Here f is the fuel fraction.
            If FuelIndex = 0 Then
                FuelUsed = T200_10(0)
            ElseIf FuelIndex > 0 And FuelIndex < 0.5 Then
                f = FuelIndex / 0.5
                ' Fuel index 0.25 gives 0 - (0 - 58) * 0.5 = 29.
                FuelUsed = T200_10(0) - ((T200_10(0) - T200_10(1)) * f)
            ElseIf FuelIndex = 0.5 Then 'OK
                FuelUsed = T200_10(1)
            ElseIf FuelIndex > 0.5 And FuelIndex < 1 Then
                f = (FuelIndex - 0.5) / 0.5
                FuelUsed = T200_10(1) - ((T200_10(1) - T200_10(2)) * f)
            ElseIf FuelIndex = 1 Then 'OK
                FuelUsed = T200_10(2)
            ElseIf FuelIndex > 1 And FuelIndex < 1.5 Then
                f = (FuelIndex - 1) / 0.5
                FuelUsed = T200_10(2) - ((T200_10(2) - T200_10(3)) * f)
            ElseIf FuelIndex = 1.5 Then 'OK
                FuelUsed = T200_10(3)
            ElseIf FuelIndex > 1.5 And FuelIndex < 2 Then
                f = (FuelIndex - 1.5) / 0.5
                FuelUsed = T200_10(3) - ((T200_10(3) - T200_10(4)) * f)
            ElseIf FuelIndex = 2 Then 'OK
                FuelUsed = T200_10(4)
            ElseIf FuelIndex > 2 And FuelIndex < 2.5 Then
                f = (FuelIndex - 2) / 0.5
                ' Fuel index 2.25 gives 238 + (304 - 238) * 0.5 = 271.
                FuelUsed = T200_10(4) - ((T200_10(4) - T200_10(5)) * f)
            ElseIf FuelIndex = 2.5 Then 'OK
                FuelUsed = T200_10(5)
            ElseIf FuelIndex > 2.5 And FuelIndex < 3 Then
                f = (FuelIndex - 2.5) / 0.5
                FuelUsed = T200_10(5) - ((T200_10(5) - T200_10(6)) * f)
            ElseIf FuelIndex = 3 Then 'OK
                FuelUsed = T200_10(6)
            ElseIf FuelIndex > 3 And FuelIndex < 3.5 Then
                f = (FuelIndex - 3) / 0.5
                FuelUsed = T200_10(6) - ((T200_10(6) - T200_10(7)) * f)
            ElseIf FuelIndex = 3.5 Then 'OK
                FuelUsed = T200_10(7)
            ElseIf FuelIndex > 3.5 And FuelIndex < 4 Then
                f = (FuelIndex - 3.5) / 0.5
                FuelUsed = T200_10(7) - ((T200_10(7) - T200_10(8)) * f)
            ElseIf FuelIndex = 4 Then 'OK
                FuelUsed = T200_10(8)
            ElseIf FuelIndex > 4 And FuelIndex < 4.5 Then
                f = (FuelIndex - 4) / 0.5
                FuelUsed = T200_10(8) - ((T200_10(8) - T200_10(9)) * f)
            ElseIf FuelIndex = 4.5 Then 'OK
                FuelUsed = T200_10(9)
            ElseIf FuelIndex > 4.5 And FuelIndex < 5 Then
                f = (FuelIndex - 4.5) / 0.5
                FuelUsed = T200_10(9) - ((T200_10(9) - T200_10(10)) * f)
            ElseIf FuelIndex = 5 Then 'OK
                FuelUsed = T200_10(10)
            ElseIf FuelIndex > 5 And FuelIndex < 5.5 Then
                f = (FuelIndex - 5) / 0.5
                ' Fuel index 5.25 gives 675 + (770 - 675) * 0.5 = 722.5, which rounds to the even
                ' neighbour, 722.
                FuelUsed = T200_10(10) - ((T200_10(10) - T200_10(11)) * f)
            ElseIf FuelIndex = 5.5 Then 'OK
                FuelUsed = T200_10(11)
            ElseIf FuelIndex > 5.5 And FuelIndex < 6 Then
                f = (FuelIndex - 5.5) / 0.5
                FuelUsed = T200_10(11) - ((T200_10(11) - T200_10(12)) * f)
            ElseIf FuelIndex = 6 Then 'OK
                FuelUsed = T200_10(12)
            ElseIf FuelIndex > 6 And FuelIndex < 6.5 Then
                f = (FuelIndex - 6) / 0.5
                FuelUsed = T200_10(12) - ((T200_10(12) - T200_10(13)) * f)
            ElseIf FuelIndex = 6.5 Then 'OK
                FuelUsed = T200_10(13)
            ElseIf FuelIndex > 6.5 And FuelIndex < 7 Then
                f = (FuelIndex - 6.5) / 0.5
                FuelUsed = T200_10(13) - ((T200_10(13) - T200_10(14)) * f)
            ElseIf FuelIndex = 7 Then 'OK
                FuelUsed = T200_10(14)
            ElseIf FuelIndex > 7 And FuelIndex < 7.5 Then
                f = (FuelIndex - 7) / 0.5
                FuelUsed = T200_10(14) - ((T200_10(14) - T200_10(15)) * f)
            ElseIf FuelIndex = 7.5 Then 'OK
                FuelUsed = T200_10(15)
            ElseIf FuelIndex > 7.5 And FuelIndex < 8 Then
                f = (FuelIndex - 7.5) / 0.5
                ' Fuel index 7.75 gives 1311 + (1500 - 1311) * 0.5 = 1405.5, which rounds to the
                ' even neighbour, 1406.
                FuelUsed = T200_10(15) - ((T200_10(15) - T200_10(16)) * f)
            ElseIf FuelIndex = 8 Then 'OK
                FuelUsed = T200_10(16)
            ElseIf FuelIndex > 8 And FuelIndex < 8.5 Then
                f = (FuelIndex - 8) / 0.5
                FuelUsed = T200_10(16) - ((T200_10(16) - T200_10(17)) * f)
            ElseIf FuelIndex = 8.5 Then 'OK
                FuelUsed = T200_10(17)
            ElseIf FuelIndex > 8.5 And FuelIndex < 9 Then
                f = (FuelIndex - 8.5) / 0.5
                FuelUsed = T200_10(17) - ((T200_10(17) - T200_10(18)) * f)
            ElseIf FuelIndex = 9 Then 'OK
                FuelUsed = T200_10(18)
            ElseIf FuelIndex > 9 And FuelIndex < 9.5 Then
                f = (FuelIndex - 9) / 0.5
                FuelUsed = T200_10(18) - ((T200_10(18) - T200_10(19)) * f)
            ElseIf FuelIndex = 9.5 Then 'OK
                FuelUsed = T200_10(19)
            ElseIf FuelIndex > 9.5 And FuelIndex < 10 Then
                f = (FuelIndex - 9.5) / 0.5
                FuelUsed = T200_10(19) - ((T200_10(19) - T200_10(20)) * f)
            ElseIf FuelIndex = 10 Then 'OK
                FuelUsed = T200_10(20)
            ElseIf FuelIndex > 10 And FuelIndex < 10.5 Then
                f = (FuelIndex - 10) / 0.5
                FuelUsed = T200_10(20) - ((T200_10(20) - T200_10(21)) * f)
            ElseIf FuelIndex = 10.5 Then 'OK
                FuelUsed = T200_10(21)
            ElseIf FuelIndex > 10.5 And FuelIndex < 11 Then
                f = (FuelIndex - 10.5) / 0.5
                FuelUsed = T200_10(21) - ((T200_10(21) - T200_10(22)) * f)
            ElseIf FuelIndex = 11 Then 'OK
                FuelUsed = T200_10(22)
            ElseIf FuelIndex > 11 And FuelIndex < 11.5 Then
                f = (FuelIndex - 11) / 0.5
                FuelUsed = T200_10(22) - ((T200_10(22) - T200_10(23)) * f)
            ElseIf FuelIndex = 11.5 Then 'OK
                FuelUsed = T200_10(23)
            ElseIf FuelIndex > 11.5 And FuelIndex < 12 Then
                f = (FuelIndex - 11.5) / 0.5
                FuelUsed = T200_10(23) - ((T200_10(23) - T200_10(24)) * f)
            ElseIf FuelIndex = 12 Then 'OK
                FuelUsed = T200_10(24)
            ElseIf FuelIndex > 12 And FuelIndex < 12.5 Then
                f = (FuelIndex - 12) / 0.5
                FuelUsed = T200_10(24) - ((T200_10(24) - T200_10(25)) * f)
            ElseIf FuelIndex = 12.5 Then 'OK
                FuelUsed = T200_10(25)
            ElseIf FuelIndex > 12.5 And FuelIndex < 13 Then
                f = (FuelIndex - 12.5) / 0.5
                FuelUsed = T200_10(25) - ((T200_10(25) - T200_10(26)) * f)
            ElseIf FuelIndex = 13 Then 'OK
                FuelUsed = T200_10(26)
            ElseIf FuelIndex > 13 And FuelIndex < 13.5 Then
                f = (FuelIndex - 13) / 0.5
                FuelUsed = T200_10(27) - ((T200_10(27) - T200_10(28)) * f)
            ElseIf FuelIndex = 13.5 Then 'OK
                FuelUsed = T200_10(28)
            ElseIf FuelIndex > 13 And FuelIndex < 13.5 Then
                f = (FuelIndex - 13) / 0.5
                FuelUsed = T200_10(26) - ((T200_10(26) - T200_10(27)) * f)
            ElseIf FuelIndex = 13.5 Then 'OK
                FuelUsed = T200_10(27)
            ElseIf FuelIndex > 13.5 And FuelIndex < 14 Then
                f = (FuelIndex - 13.5) / 0.5
                FuelUsed = T200_10(27) - ((T200_10(27) - T200_10(28)) * f)
            ElseIf FuelIndex = 14 Then 'ok
                FuelUsed = T200_10(28)
            ElseIf FuelIndex > 14 And FuelIndex < 14.5 Then
                f = (FuelIndex - 14) / 0.5
                FuelUsed = T200_10(28) - ((T200_10(28) - T200_10(29)) * f)
            ElseIf FuelIndex = 14.5 Then 'OK
                FuelUsed = T200_10(29)
            ElseIf FuelIndex > 14.5 And FuelIndex < 15 Then
                f = (FuelIndex - 14.5) / 0.5
                FuelUsed = T200_10(29) - ((T200_10(29) - T200_10(30)) * f)
            ElseIf FuelIndex = 15 Then 'OK
                FuelUsed = T200_10(30)
            End If
        ElseIf DragIndex > 150 And DragIndex < 200 Then
            ' x is measured from drag 150, so f = (DragIndex - 150) / 50. Drag 175 gives f = 0.5.
            ' This is the last range whose columns are 50 apart. T200_10 is the lower-drag column
            ' and T2000 the higher one.
            x = DragIndex - 150
            ' Drag 160 gives x = 10 and f = 0.2. Drag 199 gives f = 0.98.
            f = x / (200 - 150)

            If FuelIndex = 0 Then
                FuelUsed = T200_10(0)
            ElseIf FuelIndex > 0 And FuelIndex < 0.5 Then
                FuelUsed = Interpolate(0, 0.5, FuelIndex, T200_10(0), T2000(0), T200_10(1), T2000(1), f)
            ElseIf FuelIndex = 0.5 Then 'OK
                ' Drag 175 at fuel index 0.5 gives 58 + (63 - 58) * 0.5 = 60.5, which rounds to
                ' the even neighbour, 60.
                FuelUsed = T200_10(1) + (((T2000(1)) - (T200_10(1))) * f)
            ElseIf FuelIndex > 0.5 And FuelIndex < 1 Then
                FuelUsed = Interpolate(0.5, 0.5, FuelIndex, T200_10(1), T2000(1), T200_10(2), T2000(2), f)
            ElseIf FuelIndex = 1 Then 'OK
                FuelUsed = T200_10(2) + (((T2000(2)) - (T200_10(2))) * f)
            ElseIf FuelIndex > 1 And FuelIndex < 1.5 Then
                FuelUsed = Interpolate(1, 0.5, FuelIndex, T200_10(2), T2000(2), T200_10(3), T2000(3), f)
            ElseIf FuelIndex = 1.5 Then 'OK
                FuelUsed = T200_10(3) + (((T2000(3)) - (T200_10(3))) * f)
            ElseIf FuelIndex > 1.5 And FuelIndex < 2 Then
                FuelUsed = Interpolate(1.5, 0.5, FuelIndex, T200_10(3), T2000(3), T200_10(4), T2000(4), f)
            ElseIf FuelIndex = 2 Then 'OK
                FuelUsed = T200_10(4) + (((T2000(4)) - (T200_10(4))) * f)
            ElseIf FuelIndex > 2 And FuelIndex < 2.5 Then
                FuelUsed = Interpolate(2, 0.5, FuelIndex, T200_10(4), T2000(4), T200_10(5), T2000(5), f)
            ElseIf FuelIndex = 2.5 Then 'OK
                FuelUsed = T200_10(5) + (((T2000(5)) - (T200_10(5))) * f)
            ElseIf FuelIndex > 2.5 And FuelIndex < 3 Then
                FuelUsed = Interpolate(2.5, 0.5, FuelIndex, T200_10(5), T2000(5), T200_10(6), T2000(6), f)
            ElseIf FuelIndex = 3 Then 'OK
                FuelUsed = T200_10(6) + (((T2000(6)) - (T200_10(6))) * f)
            ElseIf FuelIndex > 3 And FuelIndex < 3.5 Then
                FuelUsed = Interpolate(3, 0.5, FuelIndex, T200_10(6), T2000(6), T200_10(7), T2000(7), f)
            ElseIf FuelIndex = 3.5 Then 'OK
                FuelUsed = T200_10(7) + (((T2000(7)) - (T200_10(7))) * f)
            ElseIf FuelIndex > 3.5 And FuelIndex < 4 Then
                FuelUsed = Interpolate(3.5, 0.5, FuelIndex, T200_10(7), T2000(7), T200_10(8), T2000(8), f)
            ElseIf FuelIndex = 4 Then 'OK
                FuelUsed = T200_10(8) + (((T2000(8)) - (T200_10(8))) * f)
            ElseIf FuelIndex > 4 And FuelIndex < 4.5 Then
                FuelUsed = Interpolate(4, 0.5, FuelIndex, T200_10(8), T2000(8), T200_10(9), T2000(9), f)
            ElseIf FuelIndex = 4.5 Then 'OK
                FuelUsed = T200_10(9) + (((T2000(9)) - (T200_10(9))) * f)
            ElseIf FuelIndex > 4.5 And FuelIndex < 5 Then
                FuelUsed = Interpolate(4.5, 0.5, FuelIndex, T200_10(9), T2000(9), T200_10(10), T2000(10), f)
            ElseIf FuelIndex = 5 Then 'OK
                ' Drag 175 at fuel index 5 gives 675 + (750 - 675) * 0.5 = 712.5, which rounds to
                ' the even neighbour, 712.
                FuelUsed = T200_10(10) + (((T2000(10)) - (T200_10(10))) * f)
            ElseIf FuelIndex > 5 And FuelIndex < 5.5 Then
                FuelUsed = Interpolate(5, 0.5, FuelIndex, T200_10(10), T2000(10), T200_10(11), T2000(11), f)
            ElseIf FuelIndex = 5.5 Then 'OK
                FuelUsed = T200_10(11) + (((T2000(11)) - (T200_10(11))) * f)
            ElseIf FuelIndex > 5.5 And FuelIndex < 6 Then
                FuelUsed = Interpolate(5.5, 0.5, FuelIndex, T200_10(11), T2000(11), T200_10(12), T2000(12), f)
            ElseIf FuelIndex = 6 Then 'OK
                FuelUsed = T200_10(12) + (((T2000(12)) - (T200_10(12))) * f)
            ElseIf FuelIndex > 6 And FuelIndex < 6.5 Then
                FuelUsed = Interpolate(6, 0.5, FuelIndex, T200_10(12), T2000(12), T200_10(13), T2000(13), f)
            ElseIf FuelIndex = 6.5 Then 'OK
                FuelUsed = T200_10(13) + (((T2000(13)) - (T200_10(13))) * f)
            ElseIf FuelIndex > 6.5 And FuelIndex < 7 Then
                FuelUsed = Interpolate(6.5, 0.5, FuelIndex, T200_10(13), T2000(13), T200_10(14), T2000(14), f)
            ElseIf FuelIndex = 7 Then 'OK
                FuelUsed = T200_10(14) + (((T2000(14)) - (T200_10(14))) * f)
            ElseIf FuelIndex > 7 And FuelIndex < 7.5 Then
                FuelUsed = Interpolate(7, 0.5, FuelIndex, T200_10(14), T2000(14), T200_10(15), T2000(15), f)
            ElseIf FuelIndex = 7.5 Then 'OK
                FuelUsed = T200_10(15) + (((T2000(15)) - (T200_10(15))) * f)
            ElseIf FuelIndex > 7.5 And FuelIndex < 8 Then
                FuelUsed = Interpolate(7.5, 0.5, FuelIndex, T200_10(15), T2000(15), T200_10(16), T2000(16), f)
            ElseIf FuelIndex = 8 Then 'OK
                ' Drag 160 at fuel index 8 gives 1500 + (1900 - 1500) * 0.2 = 1580.
                FuelUsed = T200_10(16) + (((T2000(16)) - (T200_10(16))) * f)
            ElseIf FuelIndex > 8 And FuelIndex < 8.5 Then
                FuelUsed = Interpolate(8, 0.5, FuelIndex, T200_10(16), T2000(16), T200_10(17), T2000(17), f)
            ElseIf FuelIndex = 8.5 Then 'OK
                FuelUsed = T200_10(17) + (((T2000(17)) - (T200_10(17))) * f)
            ElseIf FuelIndex > 8.5 And FuelIndex < 9 Then
                FuelUsed = Interpolate(8.5, 0.5, FuelIndex, T200_10(17), T2000(17), T200_10(18), T2000(18), f)
            ElseIf FuelIndex = 9 Then 'OK
                FuelUsed = T200_10(18) + (((T2000(18)) - (T200_10(18))) * f)
            ElseIf FuelIndex > 9 And FuelIndex < 9.5 Then
                FuelUsed = Interpolate(9, 0.5, FuelIndex, T200_10(18), T2000(18), T200_10(19), T2000(19), f)
            ElseIf FuelIndex = 9.5 Then 'OK
                FuelUsed = T200_10(19) + (((T2000(19)) - (T200_10(19))) * f)
            ElseIf FuelIndex > 9.5 And FuelIndex < 10 Then
                FuelUsed = Interpolate(9.5, 0.5, FuelIndex, T200_10(19), T2000(19), T200_10(20), T2000(20), f)
            ElseIf FuelIndex = 10 Then 'OK
                FuelUsed = T200_10(20) + (((T2000(20)) - (T200_10(20))) * f)
            ElseIf FuelIndex > 10 And FuelIndex < 10.5 Then
                FuelUsed = Interpolate(10, 0.5, FuelIndex, T200_10(20), T2000(20), T200_10(21), T2000(21), f)
            ElseIf FuelIndex = 10.5 Then 'OK
                FuelUsed = T200_10(21) + (((T2000(21)) - (T200_10(21))) * f)
            ElseIf FuelIndex > 10.5 And FuelIndex < 11 Then
                FuelUsed = Interpolate(10.5, 0.5, FuelIndex, T200_10(21), T2000(21), T200_10(22), T2000(22), f)
            ElseIf FuelIndex = 11 Then 'OK
                FuelUsed = T200_10(22) + (((T2000(22)) - (T200_10(22))) * f)
            ElseIf FuelIndex > 11 And FuelIndex < 11.5 Then
                FuelUsed = Interpolate(11, 0.5, FuelIndex, T200_10(22), T2000(22), T200_10(23), T2000(23), f)
            ElseIf FuelIndex = 11.5 Then 'OK
                FuelUsed = T200_10(23) + (((T2000(23)) - (T200_10(23))) * f)
            ElseIf FuelIndex > 11.5 And FuelIndex < 12 Then
                FuelUsed = Interpolate(11.5, 0.5, FuelIndex, T200_10(23), T2000(23), T200_10(24), T2000(24), f)
            ElseIf FuelIndex = 12 Then 'OK
                FuelUsed = T200_10(24) + (((T2000(24)) - (T200_10(24))) * f)
            ElseIf FuelIndex > 12 And FuelIndex < 12.5 Then
                FuelUsed = Interpolate(12, 0.5, FuelIndex, T200_10(24), T2000(24), T200_10(25), T2000(25), f)
            ElseIf FuelIndex = 12.5 Then 'OK
                FuelUsed = T200_10(25) + (((T2000(25)) - (T200_10(25))) * f)
            ElseIf FuelIndex > 12.5 And FuelIndex < 13 Then
                FuelUsed = Interpolate(12.5, 0.5, FuelIndex, T200_10(25), T2000(25), T200_10(26), T2000(26), f)
            ElseIf FuelIndex = 13 Then 'OK
                FuelUsed = T200_10(26) + (((T2000(26)) - (T200_10(26))) * f)
            ElseIf FuelIndex > 13 And FuelIndex < 13.5 Then
                FuelUsed = Interpolate(13, 0.5, FuelIndex, T200_10(26), T2000(26), T200_10(27), T2000(27), f)
            ElseIf FuelIndex = 13.5 Then 'OK
                FuelUsed = T200_10(27) + (((T2000(27)) - (T200_10(27))) * f)
            ElseIf FuelIndex > 13.5 And FuelIndex < 14 Then
                FuelUsed = Interpolate(13.5, 0.5, FuelIndex, T200_10(27), T2000(27), T200_10(28), T2000(28), f)
            ElseIf FuelIndex = 14 Then 'OK
                FuelUsed = T200_10(28) + (((T2000(28)) - (T200_10(28))) * f)
            ElseIf FuelIndex > 14 And FuelIndex < 14.5 Then
                FuelUsed = Interpolate(14, 0.5, FuelIndex, T200_10(28), T2000(28), T200_10(29), T2000(29), f)
            ElseIf FuelIndex = 14.5 Then 'OK
                FuelUsed = T200_10(29) + (((T2000(29)) - (T200_10(29))) * f)
            ElseIf FuelIndex > 14.5 And FuelIndex < 15 Then
                FuelUsed = Interpolate(14.5, 0.5, FuelIndex, T200_10(29), T2000(29), T200_10(30), T2000(30), f)
            ElseIf FuelIndex = 15 Then 'OK
                FuelUsed = T200_10(30) + (((T2000(30)) - (T200_10(30))) * f)
            End If
        ElseIf DragIndex = 200 Then

            ' Drag exactly 200 reads only T2000. Here f is the fuel fraction.
            If FuelIndex = 0 Then
                FuelUsed = T2000(0)
            ElseIf FuelIndex > 0 And FuelIndex < 0.5 Then
                f = FuelIndex / 0.5
                FuelUsed = T2000(0) - ((T2000(0) - T2000(1)) * f)
            ElseIf FuelIndex = 0.5 Then 'OK
                FuelUsed = T2000(1)
            ElseIf FuelIndex > 0.5 And FuelIndex < 1 Then
                f = (FuelIndex - 0.5) / 0.5
                FuelUsed = T2000(1) - ((T2000(1) - T2000(2)) * f)
            ElseIf FuelIndex = 1 Then 'OK
                FuelUsed = T2000(2)
            ElseIf FuelIndex > 1 And FuelIndex < 1.5 Then
                f = (FuelIndex - 1) / 0.5
                FuelUsed = T2000(2) - ((T2000(2) - T2000(3)) * f)
            ElseIf FuelIndex = 1.5 Then 'OK
                FuelUsed = T2000(3)
            ElseIf FuelIndex > 1.5 And FuelIndex < 2 Then
                f = (FuelIndex - 1.5) / 0.5
                FuelUsed = T2000(3) - ((T2000(3) - T2000(4)) * f)
            ElseIf FuelIndex = 2 Then 'OK
                FuelUsed = T2000(4)
            ElseIf FuelIndex > 2 And FuelIndex < 2.5 Then
                f = (FuelIndex - 2) / 0.5
                ' Fuel index 2.25 gives 255 + (328 - 255) * 0.5 = 291.5, which rounds to the even
                ' neighbour, 292.
                FuelUsed = T2000(4) - ((T2000(4) - T2000(5)) * f)
            ElseIf FuelIndex = 2.5 Then 'OK
                FuelUsed = T2000(5)
            ElseIf FuelIndex > 2.5 And FuelIndex < 3 Then
                f = (FuelIndex - 2.5) / 0.5
                FuelUsed = T2000(5) - ((T2000(5) - T2000(6)) * f)
            ElseIf FuelIndex = 3 Then 'OK
                FuelUsed = T2000(6)
            ElseIf FuelIndex > 3 And FuelIndex < 3.5 Then
                f = (FuelIndex - 3) / 0.5
                FuelUsed = T2000(6) - ((T2000(6) - T2000(7)) * f)
            ElseIf FuelIndex = 3.5 Then 'OK
                FuelUsed = T2000(7)
            ElseIf FuelIndex > 3.5 And FuelIndex < 4 Then
                f = (FuelIndex - 3.5) / 0.5
                FuelUsed = T2000(7) - ((T2000(7) - T2000(8)) * f)
            ElseIf FuelIndex = 4 Then 'OK
                FuelUsed = T2000(8)
            ElseIf FuelIndex > 4 And FuelIndex < 4.5 Then
                f = (FuelIndex - 4) / 0.5
                FuelUsed = T2000(8) - ((T2000(8) - T2000(9)) * f)
            ElseIf FuelIndex = 4.5 Then 'OK
                FuelUsed = T2000(9)
            ElseIf FuelIndex > 4.5 And FuelIndex < 5 Then
                f = (FuelIndex - 4.5) / 0.5
                ' Fuel index 4.75 gives 655 + (750 - 655) * 0.5 = 702.5, which rounds to the even
                ' neighbour, 702.
                FuelUsed = T2000(9) - ((T2000(9) - T2000(10)) * f)
            ElseIf FuelIndex = 5 Then 'OK
                FuelUsed = T2000(10)
            ElseIf FuelIndex > 5 And FuelIndex < 5.5 Then
                f = (FuelIndex - 5) / 0.5
                FuelUsed = T2000(10) - ((T2000(10) - T2000(11)) * f)
            ElseIf FuelIndex = 5.5 Then 'OK
                FuelUsed = T2000(11)
            ElseIf FuelIndex > 5.5 And FuelIndex < 6 Then
                f = (FuelIndex - 5.5) / 0.5
                FuelUsed = T2000(11) - ((T2000(11) - T2000(12)) * f)
            ElseIf FuelIndex = 6 Then 'OK
                FuelUsed = T2000(12)
            ElseIf FuelIndex > 6 And FuelIndex < 6.5 Then
                f = (FuelIndex - 6) / 0.5
                FuelUsed = T2000(12) - ((T2000(12) - T2000(13)) * f)
            ElseIf FuelIndex = 6.5 Then 'OK
                FuelUsed = T2000(13)
            ElseIf FuelIndex > 6.5 And FuelIndex < 7 Then
                f = (FuelIndex - 6.5) / 0.5
                FuelUsed = T2000(13) - ((T2000(13) - T2000(14)) * f)
            ElseIf FuelIndex = 7 Then 'OK
                FuelUsed = T2000(14)
            ElseIf FuelIndex > 7 And FuelIndex < 7.5 Then
                f = (FuelIndex - 7) / 0.5
                FuelUsed = T2000(14) - ((T2000(14) - T2000(15)) * f)
            ElseIf FuelIndex = 7.5 Then 'OK
                FuelUsed = T2000(15)
            ElseIf FuelIndex > 7.5 And FuelIndex < 8 Then
                f = (FuelIndex - 7.5) / 0.5
                ' Fuel index 7.75 gives 1613 + (1900 - 1613) * 0.5 = 1756.5, which rounds to the
                ' even neighbour, 1756.
                FuelUsed = T2000(15) - ((T2000(15) - T2000(16)) * f)
            ElseIf FuelIndex = 8 Then 'OK
                FuelUsed = T2000(16)
            ElseIf FuelIndex > 8 And FuelIndex < 8.5 Then
                f = (FuelIndex - 8) / 0.5
                FuelUsed = T2000(16) - ((T2000(16) - T2000(17)) * f)
            ElseIf FuelIndex = 8.5 Then 'OK
                FuelUsed = T2000(17)
            ElseIf FuelIndex > 8.5 And FuelIndex < 9 Then
                f = (FuelIndex - 8.5) / 0.5
                FuelUsed = T2000(17) - ((T2000(17) - T2000(18)) * f)
            ElseIf FuelIndex = 9 Then 'OK
                FuelUsed = T2000(18)
            ElseIf FuelIndex > 9 And FuelIndex < 9.5 Then
                f = (FuelIndex - 9) / 0.5
                FuelUsed = T2000(18) - ((T2000(18) - T2000(19)) * f)
            ElseIf FuelIndex = 9.5 Then 'OK
                FuelUsed = T2000(19)
            ElseIf FuelIndex > 9.5 And FuelIndex < 10 Then
                f = (FuelIndex - 9.5) / 0.5
                FuelUsed = T2000(19) - ((T2000(19) - T2000(20)) * f)
            ElseIf FuelIndex = 10 Then 'OK
                FuelUsed = T2000(20)
            ElseIf FuelIndex > 10 And FuelIndex < 10.5 Then
                f = (FuelIndex - 10) / 0.5
                FuelUsed = T2000(20) - ((T2000(20) - T2000(21)) * f)
            ElseIf FuelIndex = 10.5 Then 'OK
                FuelUsed = T2000(21)
            ElseIf FuelIndex > 10.5 And FuelIndex < 11 Then
                f = (FuelIndex - 10.5) / 0.5
                FuelUsed = T2000(21) - ((T2000(21) - T2000(22)) * f)
            ElseIf FuelIndex = 11 Then 'OK
                FuelUsed = T2000(22)
            ElseIf FuelIndex > 11 And FuelIndex < 11.5 Then
                f = (FuelIndex - 11) / 0.5
                FuelUsed = T2000(22) - ((T2000(22) - T2000(23)) * f)
            ElseIf FuelIndex = 11.5 Then 'OK
                FuelUsed = T2000(23)
            ElseIf FuelIndex > 11.5 And FuelIndex < 12 Then
                f = (FuelIndex - 11.5) / 0.5
                FuelUsed = T2000(23) - ((T2000(23) - T2000(24)) * f)
            ElseIf FuelIndex = 12 Then 'OK
                FuelUsed = T2000(24)
            ElseIf FuelIndex > 12 And FuelIndex < 12.5 Then
                f = (FuelIndex - 12) / 0.5
                FuelUsed = T2000(24) - ((T2000(24) - T2000(25)) * f)
            ElseIf FuelIndex = 12.5 Then 'OK
                FuelUsed = T2000(25)
            ElseIf FuelIndex > 12.5 And FuelIndex < 13 Then
                f = (FuelIndex - 12.5) / 0.5
                FuelUsed = T2000(25) - ((T2000(25) - T2000(26)) * f)
            ElseIf FuelIndex = 13 Then 'OK
                FuelUsed = T2000(26)
            ElseIf FuelIndex > 13 And FuelIndex < 13.5 Then
                f = (FuelIndex - 13) / 0.5
                FuelUsed = T2000(26) - ((T2000(26) - T2000(27)) * f)
            ElseIf FuelIndex = 13.5 Then 'OK
                FuelUsed = T2000(27)
            ElseIf FuelIndex > 13.5 And FuelIndex < 14 Then
                f = (FuelIndex - 13.5) / 0.5
                FuelUsed = T2000(27) - ((T2000(27) - T2000(28)) * f)
            ElseIf FuelIndex = 14 Then 'OK
                FuelUsed = T2000(28)
            ElseIf FuelIndex > 14 And FuelIndex < 14.5 Then
                f = (FuelIndex - 14) / 0.5
                FuelUsed = T2000(28) - ((T2000(28) - T2000(29)) * f)
            ElseIf FuelIndex = 14.5 Then 'OK
                FuelUsed = T2000(29)
            ElseIf FuelIndex > 14.5 And FuelIndex < 15 Then
                f = (FuelIndex - 14.5) / 0.5
                FuelUsed = T2000(29) - ((T2000(29) - T2000(30)) * f)
            ElseIf FuelIndex = 15 Then 'OK
                FuelUsed = T2000(30)
            End If
        ElseIf DragIndex > 200 And DragIndex < 300 Then
            ' From drag 200 on, the columns are 100 apart instead of 50, so x is divided by 100.
            ' Drag 250 gives f = 0.5 and drag 210 gives f = 0.1. The divisor must equal the
            ' spacing to the next column so that f would reach 1 exactly at drag 300.
            x = DragIndex - 200
            ' Drag 200 and drag 300 have their own branches, so f stays strictly between 0 and 1,
            ' in steps of 0.01.
            f = x / (300 - 200)

            If FuelIndex = 0 Then
                FuelUsed = T2000(0)
            ElseIf FuelIndex > 0 And FuelIndex < 0.5 Then
                ' In this range T2000 is the lower-drag column and T2010 the higher one.
                FuelUsed = Interpolate(0, 0.5, FuelIndex, T2000(0), T2010(0), T2000(1), T2010(1), f)
            ElseIf FuelIndex = 0.5 Then 'OK
                ' Drag 250 at fuel index 0.5 gives 63 + (68 - 63) * 0.5 = 65.5, which rounds to
                ' the even neighbour, 66.
                FuelUsed = T2000(1) + (((T2010(1)) - (T2000(1))) * f)
            ElseIf FuelIndex > 0.5 And FuelIndex < 1 Then
                FuelUsed = Interpolate(0.5, 0.5, FuelIndex, T2000(1), T2010(1), T2000(2), T2010(2), f)
            ElseIf FuelIndex = 1 Then 'OK
                FuelUsed = T2000(2) + (((T2010(2)) - (T2000(2))) * f)
            ElseIf FuelIndex > 1 And FuelIndex < 1.5 Then
                FuelUsed = Interpolate(1, 0.5, FuelIndex, T2000(2), T2010(2), T2000(3), T2010(3), f)
            ElseIf FuelIndex = 1.5 Then 'OK
                FuelUsed = T2000(3) + (((T2010(3)) - (T2000(3))) * f)
            ElseIf FuelIndex > 1.5 And FuelIndex < 2 Then
                FuelUsed = Interpolate(1.5, 0.5, FuelIndex, T2000(3), T2010(3), T2000(4), T2010(4), f)
            ElseIf FuelIndex = 2 Then 'OK
                FuelUsed = T2000(4) + (((T2010(4)) - (T2000(4))) * f)
            ElseIf FuelIndex > 2 And FuelIndex < 2.5 Then
                FuelUsed = Interpolate(2, 0.5, FuelIndex, T2000(4), T2010(4), T2000(5), T2010(5), f)
            ElseIf FuelIndex = 2.5 Then 'OK
                FuelUsed = T2000(5) + (((T2010(5)) - (T2000(5))) * f)
            ElseIf FuelIndex > 2.5 And FuelIndex < 3 Then
                FuelUsed = Interpolate(2.5, 0.5, FuelIndex, T2000(5), T2010(5), T2000(6), T2010(6), f)
            ElseIf FuelIndex = 3 Then 'OK
                ' Drag 250 at fuel index 3 gives 400 + (430 - 400) * 0.5 = 415.
                FuelUsed = T2000(6) + (((T2010(6)) - (T2000(6))) * f)
            ElseIf FuelIndex > 3 And FuelIndex < 3.5 Then
                FuelUsed = Interpolate(3, 0.5, FuelIndex, T2000(6), T2010(6), T2000(7), T2010(7), f)
            ElseIf FuelIndex = 3.5 Then 'OK
                FuelUsed = T2000(7) + (((T2010(7)) - (T2000(7))) * f)
            ElseIf FuelIndex > 3.5 And FuelIndex < 4 Then
                FuelUsed = Interpolate(3.5, 0.5, FuelIndex, T2000(7), T2010(7), T2000(8), T2010(8), f)
            ElseIf FuelIndex = 4 Then 'OK
                FuelUsed = T2000(8) + (((T2010(8)) - (T2000(8))) * f)
            ElseIf FuelIndex > 4 And FuelIndex < 4.5 Then
                FuelUsed = Interpolate(4, 0.5, FuelIndex, T2000(8), T2010(8), T2000(9), T2010(9), f)
            ElseIf FuelIndex = 4.5 Then 'OK
                FuelUsed = T2000(9) + (((T2010(9)) - (T2000(9))) * f)
            ElseIf FuelIndex > 4.5 And FuelIndex < 5 Then
                FuelUsed = Interpolate(4.5, 0.5, FuelIndex, T2000(9), T2010(9), T2000(10), T2010(10), f)
            ElseIf FuelIndex = 5 Then 'OK
                ' Drag 220 gives f = 0.2. At fuel index 5 this gives 750 + (855 - 750) * 0.2 =
                ' 771.
                FuelUsed = T2000(10) + (((T2010(10)) - (T2000(10))) * f)
            ElseIf FuelIndex > 5 And FuelIndex < 5.5 Then
                FuelUsed = Interpolate(5, 0.5, FuelIndex, T2000(10), T2010(10), T2000(11), T2010(11), f)
            ElseIf FuelIndex = 5.5 Then 'OK
                FuelUsed = T2000(11) + (((T2010(11)) - (T2000(11))) * f)
            ElseIf FuelIndex > 5.5 And FuelIndex < 6 Then
                FuelUsed = Interpolate(5.5, 0.5, FuelIndex, T2000(11), T2010(11), T2000(12), T2010(12), f)
            ElseIf FuelIndex = 6 Then 'OK
                FuelUsed = T2000(12) + (((T2010(12)) - (T2000(12))) * f)
            ElseIf FuelIndex > 6 And FuelIndex < 6.5 Then
                FuelUsed = Interpolate(6, 0.5, FuelIndex, T2000(12), T2010(12), T2000(13), T2010(13), f)
            ElseIf FuelIndex = 6.5 Then 'OK
                FuelUsed = T2000(13) + (((T2010(13)) - (T2000(13))) * f)
            ElseIf FuelIndex > 6.5 And FuelIndex < 7 Then
                FuelUsed = Interpolate(6.5, 0.5, FuelIndex, T2000(13), T2010(13), T2000(14), T2010(14), f)
            ElseIf FuelIndex = 7 Then 'OK
                ' Drag 280 gives f = 0.8. At fuel index 7 this gives 1325 + (1725 - 1325) * 0.8 =
                ' 1645.
                FuelUsed = T2000(14) + (((T2010(14)) - (T2000(14))) * f)
            ElseIf FuelIndex > 7 And FuelIndex < 7.5 Then
                FuelUsed = Interpolate(7, 0.5, FuelIndex, T2000(14), T2010(14), T2000(15), T2010(15), f)
            ElseIf FuelIndex = 7.5 Then 'OK
                FuelUsed = T2000(15) + (((T2010(15)) - (T2000(15))) * f)
            ElseIf FuelIndex > 7.5 And FuelIndex < 8 Then
                FuelUsed = Interpolate(7.5, 0.5, FuelIndex, T2000(15), T2010(15), T2000(16), T2010(16), f)
            ElseIf FuelIndex = 8 Then 'OK
                FuelUsed = T2000(16) + (((T2010(16)) - (T2000(16))) * f)
            ElseIf FuelIndex > 8 And FuelIndex < 8.5 Then
                FuelUsed = Interpolate(8, 0.5, FuelIndex, T2000(16), T2010(16), T2000(17), T2010(17), f)
            ElseIf FuelIndex = 8.5 Then 'OK
                FuelUsed = T2000(17) + (((T2010(17)) - (T2000(17))) * f)
            ElseIf FuelIndex > 8.5 And FuelIndex < 9 Then
                FuelUsed = Interpolate(8.5, 0.5, FuelIndex, T2000(17), T2010(17), T2000(18), T2010(18), f)
            ElseIf FuelIndex = 9 Then 'OK
                FuelUsed = T2000(18) + (((T2010(18)) - (T2000(18))) * f)
            ElseIf FuelIndex > 9 And FuelIndex < 9.5 Then
                FuelUsed = Interpolate(9, 0.5, FuelIndex, T2000(18), T2010(18), T2000(19), T2010(19), f)
            ElseIf FuelIndex = 9.5 Then 'OK
                FuelUsed = T2000(19) + (((T2010(19)) - (T2000(19))) * f)
            ElseIf FuelIndex > 9.5 And FuelIndex < 10 Then
                FuelUsed = Interpolate(9.5, 0.5, FuelIndex, T2000(19), T2010(19), T2000(20), T2010(20), f)
            ElseIf FuelIndex = 10 Then 'OK
                FuelUsed = T2000(20) + (((T2010(20)) - (T2000(20))) * f)
            ElseIf FuelIndex > 10 And FuelIndex < 10.5 Then
                FuelUsed = Interpolate(10, 0.5, FuelIndex, T2000(20), T2010(20), T2000(21), T2010(21), f)
            ElseIf FuelIndex = 10.5 Then 'OK
                FuelUsed = T2000(21) + (((T2010(21)) - (T2000(21))) * f)
            ElseIf FuelIndex > 10.5 And FuelIndex < 11 Then
                FuelUsed = Interpolate(10.5, 0.5, FuelIndex, T2000(21), T2010(21), T2000(22), T2010(22), f)
            ElseIf FuelIndex = 11 Then 'OK
                FuelUsed = T2000(22) + (((T2010(22)) - (T2000(22))) * f)
            ElseIf FuelIndex > 11 And FuelIndex < 11.5 Then
                FuelUsed = Interpolate(11, 0.5, FuelIndex, T2000(22), T2010(22), T2000(23), T2010(23), f)
            ElseIf FuelIndex = 11.5 Then 'OK
                FuelUsed = T2000(23) + (((T2010(23)) - (T2000(23))) * f)
            ElseIf FuelIndex > 11.5 And FuelIndex < 12 Then
                FuelUsed = Interpolate(11.5, 0.5, FuelIndex, T2000(23), T2010(23), T2000(24), T2010(24), f)
            ElseIf FuelIndex = 12 Then 'OK
                FuelUsed = T2000(24) + (((T2010(24)) - (T2000(24))) * f)
            ElseIf FuelIndex > 12 And FuelIndex < 12.5 Then
                FuelUsed = Interpolate(12, 0.5, FuelIndex, T2000(24), T2010(24), T2000(25), T2010(25), f)
            ElseIf FuelIndex = 12.5 Then 'OK
                FuelUsed = T2000(25) + (((T2010(25)) - (T2000(25))) * f)
            ElseIf FuelIndex > 12.5 And FuelIndex < 13 Then
                FuelUsed = Interpolate(12.5, 0.5, FuelIndex, T2000(25), T2010(25), T2000(26), T2010(26), f)
            ElseIf FuelIndex = 13 Then 'OK
                FuelUsed = T2000(26) + (((T2010(26)) - (T2000(26))) * f)
            ElseIf FuelIndex > 13 And FuelIndex < 13.5 Then
                FuelUsed = Interpolate(13, 0.5, FuelIndex, T2000(26), T2010(26), T2000(27), T2010(27), f)
            ElseIf FuelIndex = 13.5 Then 'OK
                FuelUsed = T2000(27) + (((T2010(27)) - (T2000(27))) * f)
            ElseIf FuelIndex > 13.5 And FuelIndex < 14 Then
                FuelUsed = Interpolate(13.5, 0.5, FuelIndex, T2000(27), T2010(27), T2000(28), T2010(28), f)
            ElseIf FuelIndex = 14 Then 'OK
                FuelUsed = T2000(28) + (((T2010(28)) - (T2000(28))) * f)
            ElseIf FuelIndex > 14 And FuelIndex < 14.5 Then
                FuelUsed = Interpolate(14, 0.5, FuelIndex, T2000(28), T2010(28), T2000(29), T2010(29), f)
            ElseIf FuelIndex = 14.5 Then 'OK
                FuelUsed = T2000(29) + (((T2010(29)) - (T2000(29))) * f)
            ElseIf FuelIndex > 14.5 And FuelIndex < 15 Then
                FuelUsed = Interpolate(14.5, 0.5, FuelIndex, T2000(29), T2010(29), T2000(30), T2010(30), f)
            ElseIf FuelIndex = 15 Then 'OK
                FuelUsed = T2000(30) + (((T2010(30)) - (T2000(30))) * f)
            End If
        ElseIf DragIndex = 300 Then

            ' Drag exactly 300 reads only T2010. Here f is the fuel fraction.
            If FuelIndex = 0 Then
                FuelUsed = T2010(0)
            ElseIf FuelIndex > 0 And FuelIndex < 0.5 Then
                f = FuelIndex / 0.5
                FuelUsed = T2010(0) - ((T2010(0) - T2010(1)) * f)
            ElseIf FuelIndex = 0.5 Then 'OK
                FuelUsed = T2010(1)
            ElseIf FuelIndex > 0.5 And FuelIndex < 1 Then
                f = (FuelIndex - 0.5) / 0.5
                FuelUsed = T2010(1) - ((T2010(1) - T2010(2)) * f)
            ElseIf FuelIndex = 1 Then 'OK
                FuelUsed = T2010(2)
            ElseIf FuelIndex > 1 And FuelIndex < 1.5 Then
                f = (FuelIndex - 1) / 0.5
                FuelUsed = T2010(2) - ((T2010(2) - T2010(3)) * f)
            ElseIf FuelIndex = 1.5 Then 'OK
                FuelUsed = T2010(3)
            ElseIf FuelIndex > 1.5 And FuelIndex < 2 Then
                f = (FuelIndex - 1.5) / 0.5
                FuelUsed = T2010(3) - ((T2010(3) - T2010(4)) * f)
            ElseIf FuelIndex = 2 Then 'OK
                FuelUsed = T2010(4)
            ElseIf FuelIndex > 2 And FuelIndex < 2.5 Then
                f = (FuelIndex - 2) / 0.5
                ' Fuel index 2.25 gives 260 + (345 - 260) * 0.5 = 302.5, which rounds to the even
                ' neighbour, 302.
                FuelUsed = T2010(4) - ((T2010(4) - T2010(5)) * f)
            ElseIf FuelIndex = 2.5 Then 'OK
                FuelUsed = T2010(5)
            ElseIf FuelIndex > 2.5 And FuelIndex < 3 Then
                f = (FuelIndex - 2.5) / 0.5
                FuelUsed = T2010(5) - ((T2010(5) - T2010(6)) * f)
            ElseIf FuelIndex = 3 Then 'OK
                FuelUsed = T2010(6)
            ElseIf FuelIndex > 3 And FuelIndex < 3.5 Then
                f = (FuelIndex - 3) / 0.5
                FuelUsed = T2010(6) - ((T2010(6) - T2010(7)) * f)
            ElseIf FuelIndex = 3.5 Then 'OK
                FuelUsed = T2010(7)
            ElseIf FuelIndex > 3.5 And FuelIndex < 4 Then
                f = (FuelIndex - 3.5) / 0.5
                FuelUsed = T2010(7) - ((T2010(7) - T2010(8)) * f)
            ElseIf FuelIndex = 4 Then 'OK
                FuelUsed = T2010(8)
            ElseIf FuelIndex > 4 And FuelIndex < 4.5 Then
                f = (FuelIndex - 4) / 0.5
                FuelUsed = T2010(8) - ((T2010(8) - T2010(9)) * f)
            ElseIf FuelIndex = 4.5 Then 'OK
                FuelUsed = T2010(9)
            ElseIf FuelIndex > 4.5 And FuelIndex < 5 Then
                f = (FuelIndex - 4.5) / 0.5
                ' Fuel index 4.75 gives 738 + (855 - 738) * 0.5 = 796.5, which rounds to the even
                ' neighbour, 796.
                FuelUsed = T2010(9) - ((T2010(9) - T2010(10)) * f)
            ElseIf FuelIndex = 5 Then 'OK
                FuelUsed = T2010(10)
            ElseIf FuelIndex > 5 And FuelIndex < 5.5 Then
                f = (FuelIndex - 5) / 0.5
                FuelUsed = T2010(10) - ((T2010(10) - T2010(11)) * f)
            ElseIf FuelIndex = 5.5 Then 'OK
                FuelUsed = T2010(11)
            ElseIf FuelIndex > 5.5 And FuelIndex < 6 Then
                f = (FuelIndex - 5.5) / 0.5
                FuelUsed = T2010(11) - ((T2010(11) - T2010(12)) * f)
            ElseIf FuelIndex = 6 Then 'OK
                FuelUsed = T2010(12)
            ElseIf FuelIndex > 6 And FuelIndex < 6.5 Then
                f = (FuelIndex - 6) / 0.5
                FuelUsed = T2010(12) - ((T2010(12) - T2010(13)) * f)
            ElseIf FuelIndex = 6.5 Then 'OK
                FuelUsed = T2010(13)
            ElseIf FuelIndex > 6.5 And FuelIndex < 7 Then
                f = (FuelIndex - 6.5) / 0.5
                ' Fuel index 6.75 gives 1458 + (1725 - 1458) * 0.5 = 1591.5, which rounds to the
                ' even neighbour, 1592.
                FuelUsed = T2010(13) - ((T2010(13) - T2010(14)) * f)
            ElseIf FuelIndex = 7 Then 'OK
                FuelUsed = T2010(14)
            ElseIf FuelIndex > 7 And FuelIndex < 7.5 Then
                f = (FuelIndex - 7) / 0.5
                FuelUsed = T2010(14) - ((T2010(14) - T2010(15)) * f)
            ElseIf FuelIndex = 7.5 Then 'OK
                FuelUsed = T2010(15)
            ElseIf FuelIndex > 7.5 And FuelIndex < 8 Then
                f = (FuelIndex - 7.5) / 0.5
                FuelUsed = T2010(15) - ((T2010(15) - T2010(16)) * f)
            ElseIf FuelIndex = 8 Then 'OK
                FuelUsed = T2010(16)
            ElseIf FuelIndex > 8 And FuelIndex < 8.5 Then
                f = (FuelIndex - 8) / 0.5
                FuelUsed = T2010(16) - ((T2010(16) - T2010(17)) * f)
            ElseIf FuelIndex = 8.5 Then 'OK
                FuelUsed = T2010(17)
            ElseIf FuelIndex > 8.5 And FuelIndex < 9 Then
                f = (FuelIndex - 8.5) / 0.5
                FuelUsed = T2010(17) - ((T2010(17) - T2010(18)) * f)
            ElseIf FuelIndex = 9 Then 'OK
                FuelUsed = T2010(18)
            ElseIf FuelIndex > 9 And FuelIndex < 9.5 Then
                f = (FuelIndex - 9) / 0.5
                FuelUsed = T2010(18) - ((T2010(18) - T2010(19)) * f)
            ElseIf FuelIndex = 9.5 Then 'OK
                FuelUsed = T2010(19)
            ElseIf FuelIndex > 9.5 And FuelIndex < 10 Then
                f = (FuelIndex - 9.5) / 0.5
                FuelUsed = T2010(19) - ((T2010(19) - T2010(20)) * f)
            ElseIf FuelIndex = 10 Then 'OK
                FuelUsed = T2010(20)
            ElseIf FuelIndex > 10 And FuelIndex < 10.5 Then
                f = (FuelIndex - 10) / 0.5
                FuelUsed = T2010(20) - ((T2010(20) - T2010(21)) * f)
            ElseIf FuelIndex = 10.5 Then 'OK
                FuelUsed = T2010(21)
            ElseIf FuelIndex > 10.5 And FuelIndex < 11 Then
                f = (FuelIndex - 10.5) / 0.5
                FuelUsed = T2010(21) - ((T2010(21) - T2010(22)) * f)
            ElseIf FuelIndex = 11 Then 'OK
                FuelUsed = T2010(22)
            ElseIf FuelIndex > 11 And FuelIndex < 11.5 Then
                f = (FuelIndex - 11) / 0.5
                FuelUsed = T2010(22) - ((T2010(22) - T2010(23)) * f)
            ElseIf FuelIndex = 11.5 Then 'OK
                FuelUsed = T2010(23)
            ElseIf FuelIndex > 11.5 And FuelIndex < 12 Then
                f = (FuelIndex - 11.5) / 0.5
                FuelUsed = T2010(23) - ((T2010(23) - T2010(24)) * f)
            ElseIf FuelIndex = 12 Then 'OK
                FuelUsed = T2010(24)
            ElseIf FuelIndex > 12 And FuelIndex < 12.5 Then
                f = (FuelIndex - 12) / 0.5
                FuelUsed = T2010(24) - ((T2010(24) - T2010(25)) * f)
            ElseIf FuelIndex = 12.5 Then 'OK
                FuelUsed = T2010(25)
            ElseIf FuelIndex > 12.5 And FuelIndex < 13 Then
                f = (FuelIndex - 12.5) / 0.5
                FuelUsed = T2010(25) - ((T2010(25) - T2010(26)) * f)
            ElseIf FuelIndex = 13 Then 'OK
                FuelUsed = T2010(26)
            ElseIf FuelIndex > 13 And FuelIndex < 13.5 Then
                f = (FuelIndex - 13) / 0.5
                FuelUsed = T2010(26) - ((T2010(26) - T2010(27)) * f)
            ElseIf FuelIndex = 13.5 Then 'OK
                FuelUsed = T2010(27)
            ElseIf FuelIndex > 13.5 And FuelIndex < 14 Then
                f = (FuelIndex - 13.5) / 0.5
                FuelUsed = T2010(27) - ((T2010(27) - T2010(28)) * f)
            ElseIf FuelIndex = 14 Then 'OK
                FuelUsed = T2010(28)
            ElseIf FuelIndex > 14 And FuelIndex < 14.5 Then
                f = (FuelIndex - 14) / 0.5
                FuelUsed = T2010(28) - ((T2010(28) - T2010(29)) * f)
            ElseIf FuelIndex = 14.5 Then 'OK
                FuelUsed = T2010(29)
            ElseIf FuelIndex > 14.5 And FuelIndex < 15 Then
                f = (FuelIndex - 14.5) / 0.5
                FuelUsed = T2010(29) - ((T2010(29) - T2010(30)) * f)
            ElseIf FuelIndex = 15 Then 'OK
                FuelUsed = T2010(30)
            End If
        ElseIf DragIndex > 300 And DragIndex < 400 Then
            ' x is measured from drag 300 and divided by the 100 spacing, so f = (DragIndex - 300)
            ' / 100. Drag 350 gives f = 0.5. T2010 is the lower-drag column and T2020 the higher
            ' one.
            x = DragIndex - 300
            ' Drag 320 gives x = 20 and f = 0.2. Drag 399 gives f = 0.99, the same largest
            ' fraction as drag 299 in the range below.
            f = x / (400 - 300)

            If FuelIndex = 0 Then
                FuelUsed = T2010(0)
            ElseIf FuelIndex > 0 And FuelIndex < 0.5 Then
                FuelUsed = Interpolate(0, 0.5, FuelIndex, T2010(0), T2020(0), T2010(1), T2020(1), f)
            ElseIf FuelIndex = 0.5 Then 'OK
                ' Drag 350 at fuel index 0.5 gives 68 + (80 - 68) * 0.5 = 74.
                FuelUsed = T2010(1) + (((T2020(1)) - (T2010(1))) * f)
            ElseIf FuelIndex > 0.5 And FuelIndex < 1 Then
                FuelUsed = Interpolate(0.5, 0.5, FuelIndex, T2010(1), T2020(1), T2010(2), T2020(2), f)
            ElseIf FuelIndex = 1 Then 'OK
                FuelUsed = T2010(2) + (((T2020(2)) - (T2010(2))) * f)
            ElseIf FuelIndex > 1 And FuelIndex < 1.5 Then
                FuelUsed = Interpolate(1, 0.5, FuelIndex, T2010(2), T2020(2), T2010(3), T2020(3), f)
            ElseIf FuelIndex = 1.5 Then 'OK
                FuelUsed = T2010(3) + (((T2020(3)) - (T2010(3))) * f)
            ElseIf FuelIndex > 1.5 And FuelIndex < 2 Then
                FuelUsed = Interpolate(1.5, 0.5, FuelIndex, T2010(3), T2020(3), T2010(4), T2020(4), f)
            ElseIf FuelIndex = 2 Then 'OK
                FuelUsed = T2010(4) + (((T2020(4)) - (T2010(4))) * f)
            ElseIf FuelIndex > 2 And FuelIndex < 2.5 Then
                FuelUsed = Interpolate(2, 0.5, FuelIndex, T2010(4), T2020(4), T2010(5), T2020(5), f)
            ElseIf FuelIndex = 2.5 Then 'OK
                FuelUsed = T2010(5) + (((T2020(5)) - (T2010(5))) * f)
            ElseIf FuelIndex > 2.5 And FuelIndex < 3 Then
                FuelUsed = Interpolate(2.5, 0.5, FuelIndex, T2010(5), T2020(5), T2010(6), T2020(6), f)
            ElseIf FuelIndex = 3 Then 'OK
                ' Drag 350 at fuel index 3 gives 430 + (520 - 430) * 0.5 = 475.
                FuelUsed = T2010(6) + (((T2020(6)) - (T2010(6))) * f)
            ElseIf FuelIndex > 3 And FuelIndex < 3.5 Then
                FuelUsed = Interpolate(3, 0.5, FuelIndex, T2010(6), T2020(6), T2010(7), T2020(7), f)
            ElseIf FuelIndex = 3.5 Then 'OK
                FuelUsed = T2010(7) + (((T2020(7)) - (T2010(7))) * f)
            ElseIf FuelIndex > 3.5 And FuelIndex < 4 Then
                FuelUsed = Interpolate(3.5, 0.5, FuelIndex, T2010(7), T2020(7), T2010(8), T2020(8), f)
            ElseIf FuelIndex = 4 Then 'OK
                FuelUsed = T2010(8) + (((T2020(8)) - (T2010(8))) * f)
            ElseIf FuelIndex > 4 And FuelIndex < 4.5 Then
                FuelUsed = Interpolate(4, 0.5, FuelIndex, T2010(8), T2020(8), T2010(9), T2020(9), f)
            ElseIf FuelIndex = 4.5 Then 'OK
                FuelUsed = T2010(9) + (((T2020(9)) - (T2010(9))) * f)
            ElseIf FuelIndex > 4.5 And FuelIndex < 5 Then
                FuelUsed = Interpolate(4.5, 0.5, FuelIndex, T2010(9), T2020(9), T2010(10), T2020(10), f)
            ElseIf FuelIndex = 5 Then 'OK
                FuelUsed = T2010(10) + (((T2020(10)) - (T2010(10))) * f)
            ElseIf FuelIndex > 5 And FuelIndex < 5.5 Then
                FuelUsed = Interpolate(5, 0.5, FuelIndex, T2010(10), T2020(10), T2010(11), T2020(11), f)
            ElseIf FuelIndex = 5.5 Then 'OK
                FuelUsed = T2010(11) + (((T2020(11)) - (T2010(11))) * f)
            ElseIf FuelIndex > 5.5 And FuelIndex < 6 Then
                FuelUsed = Interpolate(5.5, 0.5, FuelIndex, T2010(11), T2020(11), T2010(12), T2020(12), f)
            ElseIf FuelIndex = 6 Then 'OK
                ' Drag 320 at fuel index 6 gives 1190 + (1450 - 1190) * 0.2 = 1242.
                FuelUsed = T2010(12) + (((T2020(12)) - (T2010(12))) * f)
            ElseIf FuelIndex > 6 And FuelIndex < 6.5 Then
                FuelUsed = Interpolate(6, 0.5, FuelIndex, T2010(12), T2020(12), T2010(13), T2020(13), f)
            ElseIf FuelIndex = 6.5 Then 'OK
                FuelUsed = T2010(13) + (((T2020(13)) - (T2010(13))) * f)
            ElseIf FuelIndex > 6.5 And FuelIndex < 7 Then
                FuelUsed = Interpolate(6.5, 0.5, FuelIndex, T2010(13), T2020(13), T2010(14), T2020(14), f)
            ElseIf FuelIndex = 7 Then 'OK
                FuelUsed = T2010(14) + (((T2020(14)) - (T2010(14))) * f)
            ElseIf FuelIndex > 7 And FuelIndex < 7.5 Then
                FuelUsed = Interpolate(7, 0.5, FuelIndex, T2010(14), T2020(14), T2010(15), T2020(15), f)
            ElseIf FuelIndex = 7.5 Then 'OK
                FuelUsed = T2010(15) + (((T2020(15)) - (T2010(15))) * f)
            ElseIf FuelIndex > 7.5 And FuelIndex < 8 Then
                FuelUsed = Interpolate(7.5, 0.5, FuelIndex, T2010(15), T2020(15), T2010(16), T2020(16), f)
            ElseIf FuelIndex = 8 Then 'OK
                FuelUsed = T2010(16) + (((T2020(16)) - (T2010(16))) * f)
            ElseIf FuelIndex > 8 And FuelIndex < 8.5 Then
                FuelUsed = Interpolate(8, 0.5, FuelIndex, T2010(16), T2020(16), T2010(17), T2020(17), f)
            ElseIf FuelIndex = 8.5 Then 'OK
                FuelUsed = T2010(17) + (((T2020(17)) - (T2010(17))) * f)
            ElseIf FuelIndex > 8.5 And FuelIndex < 9 Then
                FuelUsed = Interpolate(8.5, 0.5, FuelIndex, T2010(17), T2020(17), T2010(18), T2020(18), f)
            ElseIf FuelIndex = 9 Then 'OK
                FuelUsed = T2010(18) + (((T2020(18)) - (T2010(18))) * f)
            ElseIf FuelIndex > 9 And FuelIndex < 9.5 Then
                FuelUsed = Interpolate(9, 0.5, FuelIndex, T2010(18), T2020(18), T2010(19), T2020(19), f)
            ElseIf FuelIndex = 9.5 Then 'OK
                FuelUsed = T2010(19) + (((T2020(19)) - (T2010(19))) * f)
            ElseIf FuelIndex > 9.5 And FuelIndex < 10 Then
                FuelUsed = Interpolate(9.5, 0.5, FuelIndex, T2010(19), T2020(19), T2010(20), T2020(20), f)
            ElseIf FuelIndex = 10 Then 'OK
                FuelUsed = T2010(20) + (((T2020(20)) - (T2010(20))) * f)
            ElseIf FuelIndex > 10 And FuelIndex < 10.5 Then
                FuelUsed = Interpolate(10, 0.5, FuelIndex, T2010(20), T2020(20), T2010(21), T2020(21), f)
            ElseIf FuelIndex = 10.5 Then 'OK
                FuelUsed = T2010(21) + (((T2020(21)) - (T2010(21))) * f)
            ElseIf FuelIndex > 10.5 And FuelIndex < 11 Then
                FuelUsed = Interpolate(10.5, 0.5, FuelIndex, T2010(21), T2020(21), T2010(22), T2020(22), f)
            ElseIf FuelIndex = 11 Then 'OK
                FuelUsed = T2010(22) + (((T2020(22)) - (T2010(22))) * f)
            ElseIf FuelIndex > 11 And FuelIndex < 11.5 Then
                FuelUsed = Interpolate(11, 0.5, FuelIndex, T2010(22), T2020(22), T2010(23), T2020(23), f)
            ElseIf FuelIndex = 11.5 Then 'OK
                FuelUsed = T2010(23) + (((T2020(23)) - (T2010(23))) * f)
            ElseIf FuelIndex > 11.5 And FuelIndex < 12 Then
                FuelUsed = Interpolate(11.5, 0.5, FuelIndex, T2010(23), T2020(23), T2010(24), T2020(24), f)
            ElseIf FuelIndex = 12 Then 'OK
                FuelUsed = T2010(24) + (((T2020(24)) - (T2010(24))) * f)
            ElseIf FuelIndex > 12 And FuelIndex < 12.5 Then
                FuelUsed = Interpolate(12, 0.5, FuelIndex, T2010(24), T2020(24), T2010(25), T2020(25), f)
            ElseIf FuelIndex = 12.5 Then 'OK
                FuelUsed = T2010(25) + (((T2020(25)) - (T2010(25))) * f)
            ElseIf FuelIndex > 12.5 And FuelIndex < 13 Then
                FuelUsed = Interpolate(12.5, 0.5, FuelIndex, T2010(25), T2020(25), T2010(26), T2020(26), f)
            ElseIf FuelIndex = 13 Then 'OK
                FuelUsed = T2010(26) + (((T2020(26)) - (T2010(26))) * f)
            ElseIf FuelIndex > 13 And FuelIndex < 13.5 Then
                FuelUsed = Interpolate(13, 0.5, FuelIndex, T2010(26), T2020(26), T2010(27), T2020(27), f)
            ElseIf FuelIndex = 13.5 Then 'OK
                FuelUsed = T2010(27) + (((T2020(27)) - (T2010(27))) * f)
            ElseIf FuelIndex > 13.5 And FuelIndex < 14 Then
                FuelUsed = Interpolate(13.5, 0.5, FuelIndex, T2010(27), T2020(27), T2010(28), T2020(28), f)
            ElseIf FuelIndex = 14 Then 'OK
                FuelUsed = T2010(28) + (((T2020(28)) - (T2010(28))) * f)
            ElseIf FuelIndex > 14 And FuelIndex < 14.5 Then
                FuelUsed = Interpolate(14, 0.5, FuelIndex, T2010(28), T2020(28), T2010(29), T2020(29), f)
            ElseIf FuelIndex = 14.5 Then 'OK
                FuelUsed = T2010(29) + (((T2020(29)) - (T2010(29))) * f)
            ElseIf FuelIndex > 14.5 And FuelIndex < 15 Then
                FuelUsed = Interpolate(14.5, 0.5, FuelIndex, T2010(29), T2020(29), T2010(30), T2020(30), f)
            ElseIf FuelIndex = 15 Then 'OK
                FuelUsed = T2010(30) + (((T2020(30)) - (T2010(30))) * f)
            End If
        ElseIf DragIndex = 400 Then

            ' Drag exactly 400 reads only T2020, the last column. Any drag index above 400 matches
            ' no branch and returns 0.
            If FuelIndex = 0 Then
                FuelUsed = T2020(0)
            ElseIf FuelIndex > 0 And FuelIndex < 0.5 Then
                f = FuelIndex / 0.5
                FuelUsed = T2020(0) - ((T2020(0) - T2020(1)) * f)
            ElseIf FuelIndex = 0.5 Then 'OK
                FuelUsed = T2020(1)
            ElseIf FuelIndex > 0.5 And FuelIndex < 1 Then
                f = (FuelIndex - 0.5) / 0.5
                FuelUsed = T2020(1) - ((T2020(1) - T2020(2)) * f)
            ElseIf FuelIndex = 1 Then 'OK
                FuelUsed = T2020(2)
            ElseIf FuelIndex > 1 And FuelIndex < 1.5 Then
                f = (FuelIndex - 1) / 0.5
                FuelUsed = T2020(2) - ((T2020(2) - T2020(3)) * f)
            ElseIf FuelIndex = 1.5 Then 'OK
                FuelUsed = T2020(3)
            ElseIf FuelIndex > 1.5 And FuelIndex < 2 Then
                f = (FuelIndex - 1.5) / 0.5
                FuelUsed = T2020(3) - ((T2020(3) - T2020(4)) * f)
            ElseIf FuelIndex = 2 Then 'OK
                FuelUsed = T2020(4)
            ElseIf FuelIndex > 2 And FuelIndex < 2.5 Then
                f = (FuelIndex - 2) / 0.5
                ' Fuel index 2.25 gives 330 + (425 - 330) * 0.5 = 377.5, which rounds to the even
                ' neighbour, 378.
                FuelUsed = T2020(4) - ((T2020(4) - T2020(5)) * f)
            ElseIf FuelIndex = 2.5 Then 'OK
                FuelUsed = T2020(5)
            ElseIf FuelIndex > 2.5 And FuelIndex < 3 Then
                f = (FuelIndex - 2.5) / 0.5
                FuelUsed = T2020(5) - ((T2020(5) - T2020(6)) * f)
            ElseIf FuelIndex = 3 Then 'OK
                FuelUsed = T2020(6)
            ElseIf FuelIndex > 3 And FuelIndex < 3.5 Then
                f = (FuelIndex - 3) / 0.5
                FuelUsed = T2020(6) - ((T2020(6) - T2020(7)) * f)
            ElseIf FuelIndex = 3.5 Then 'OK
                FuelUsed = T2020(7)
            ElseIf FuelIndex > 3.5 And FuelIndex < 4 Then
                f = (FuelIndex - 3.5) / 0.5
                ' Fuel index 3.75 gives 620 + (720 - 620) * 0.5 = 670.
                FuelUsed = T2020(7) - ((T2020(7) - T2020(8)) * f)
            ElseIf FuelIndex = 4 Then 'OK
                FuelUsed = T2020(8)
            ElseIf FuelIndex > 4 And FuelIndex < 4.5 Then
                f = (FuelIndex - 4) / 0.5
                FuelUsed = T2020(8) - ((T2020(8) - T2020(9)) * f)
            ElseIf FuelIndex = 4.5 Then 'OK
                FuelUsed = T2020(9)
            ElseIf FuelIndex > 4.5 And FuelIndex < 5 Then
                f = (FuelIndex - 4.5) / 0.5
                FuelUsed = T2020(9) - ((T2020(9) - T2020(10)) * f)
            ElseIf FuelIndex = 5 Then 'OK
                FuelUsed = T2020(10)
            ElseIf FuelIndex > 5 And FuelIndex < 5.5 Then
                f = (FuelIndex - 5) / 0.5
                FuelUsed = T2020(10) - ((T2020(10) - T2020(11)) * f)
            ElseIf FuelIndex = 5.5 Then 'OK
                FuelUsed = T2020(11)
            ElseIf FuelIndex > 5.5 And FuelIndex < 6 Then
                f = (FuelIndex - 5.5) / 0.5
                ' Fuel index 5.75 gives 1220 + (1450 - 1220) * 0.5 = 1335. Above fuel index 6 the
                ' drag-400 column stays flat, so this is the last interval in which the drag-400
                ' result still rises.
                FuelUsed = T2020(11) - ((T2020(11) - T2020(12)) * f)
            ElseIf FuelIndex = 6 Then 'OK
                FuelUsed = T2020(12)
            ElseIf FuelIndex > 6 And FuelIndex < 6.5 Then
                f = (FuelIndex - 6) / 0.5
                FuelUsed = T2020(12) - ((T2020(12) - T2020(13)) * f)
            ElseIf FuelIndex = 6.5 Then 'OK
                FuelUsed = T2020(13)
            ElseIf FuelIndex > 6.5 And FuelIndex < 7 Then
                f = (FuelIndex - 6.5) / 0.5
                FuelUsed = T2020(13) - ((T2020(13) - T2020(14)) * f)
            ElseIf FuelIndex = 7 Then 'OK
                FuelUsed = T2020(14)
            ElseIf FuelIndex > 7 And FuelIndex < 7.5 Then
                f = (FuelIndex - 7) / 0.5
                FuelUsed = T2020(14) - ((T2020(14) - T2020(15)) * f)
            ElseIf FuelIndex = 7.5 Then 'OK
                FuelUsed = T2020(15)
            ElseIf FuelIndex > 7.5 And FuelIndex < 8 Then
                f = (FuelIndex - 7.5) / 0.5
                FuelUsed = T2020(15) - ((T2020(15) - T2020(16)) * f)
            ElseIf FuelIndex = 8 Then 'OK
                FuelUsed = T2020(16)
            ElseIf FuelIndex > 8 And FuelIndex < 8.5 Then
                f = (FuelIndex - 8) / 0.5
                FuelUsed = T2020(16) - ((T2020(16) - T2020(17)) * f)
            ElseIf FuelIndex = 8.5 Then 'OK
                FuelUsed = T2020(17)
            ElseIf FuelIndex > 8.5 And FuelIndex < 9 Then
                f = (FuelIndex - 8.5) / 0.5
                FuelUsed = T2020(17) - ((T2020(17) - T2020(18)) * f)
            ElseIf FuelIndex = 9 Then 'OK
                FuelUsed = T2020(18)
            ElseIf FuelIndex > 9 And FuelIndex < 9.5 Then
                f = (FuelIndex - 9) / 0.5
                FuelUsed = T2020(18) - ((T2020(18) - T2020(19)) * f)
            ElseIf FuelIndex = 9.5 Then 'OK
                FuelUsed = T2020(19)
            ElseIf FuelIndex > 9.5 And FuelIndex < 10 Then
                f = (FuelIndex - 9.5) / 0.5
                FuelUsed = T2020(19) - ((T2020(19) - T2020(20)) * f)
            ElseIf FuelIndex = 10 Then 'OK
                FuelUsed = T2020(20)
            ElseIf FuelIndex > 10 And FuelIndex < 10.5 Then
                f = (FuelIndex - 10) / 0.5
                FuelUsed = T2020(20) - ((T2020(20) - T2020(21)) * f)
            ElseIf FuelIndex = 10.5 Then 'OK
                FuelUsed = T2020(21)
            ElseIf FuelIndex > 10.5 And FuelIndex < 11 Then
                f = (FuelIndex - 10.5) / 0.5
                FuelUsed = T2020(21) - ((T2020(21) - T2020(22)) * f)
            ElseIf FuelIndex = 11 Then 'OK
                FuelUsed = T2020(22)
            ElseIf FuelIndex > 11 And FuelIndex < 11.5 Then
                f = (FuelIndex - 11) / 0.5
                FuelUsed = T2020(22) - ((T2020(22) - T2020(23)) * f)
            ElseIf FuelIndex = 11.5 Then 'OK
                FuelUsed = T2020(23)
            ElseIf FuelIndex > 11.5 And FuelIndex < 12 Then
                f = (FuelIndex - 11.5) / 0.5
                FuelUsed = T2020(23) - ((T2020(23) - T2020(24)) * f)
            ElseIf FuelIndex = 12 Then 'OK
                FuelUsed = T2020(24)
            ElseIf FuelIndex > 12 And FuelIndex < 12.5 Then
                f = (FuelIndex - 12) / 0.5
                FuelUsed = T2020(24) - ((T2020(24) - T2020(25)) * f)
            ElseIf FuelIndex = 12.5 Then 'OK
                FuelUsed = T2020(25)
            ElseIf FuelIndex > 12.5 And FuelIndex < 13 Then
                f = (FuelIndex - 12.5) / 0.5
                FuelUsed = T2020(25) - ((T2020(25) - T2020(26)) * f)
            ElseIf FuelIndex = 13 Then 'OK
                FuelUsed = T2020(26)
            ElseIf FuelIndex > 13 And FuelIndex < 13.5 Then
                f = (FuelIndex - 13) / 0.5
                FuelUsed = T2020(26) - ((T2020(26) - T2020(27)) * f)
            ElseIf FuelIndex = 13.5 Then 'OK
                FuelUsed = T2020(27)
            ElseIf FuelIndex > 13.5 And FuelIndex < 14 Then
                f = (FuelIndex - 13.5) / 0.5
                FuelUsed = T2020(27) - ((T2020(27) - T2020(28)) * f)
            ElseIf FuelIndex = 14 Then 'OK
                FuelUsed = T2020(28)
            ElseIf FuelIndex > 14 And FuelIndex < 14.5 Then
                f = (FuelIndex - 14) / 0.5
                FuelUsed = T2020(28) - ((T2020(28) - T2020(29)) * f)
            ElseIf FuelIndex = 14.5 Then 'OK
                FuelUsed = T2020(29)
            ElseIf FuelIndex > 14.5 And FuelIndex < 15 Then
                f = (FuelIndex - 14.5) / 0.5
                FuelUsed = T2020(29) - ((T2020(29) - T2020(30)) * f)
            ElseIf FuelIndex = 15 Then 'OK
                FuelUsed = T2020(30)
            End If
        End If

        'Adjust for ISA Deviation
        If ISA_Dev < 0 Then 'If ISA deviation is negative, subtract 0.4% per deg C
            ' A negative ISA_Dev makes 0.4 * ISA_Dev negative, so this lowers the result by 0.4
            ' percent per degree. FuelUsed 1000 with ISA_Dev -5 gives 1000 + (10 * -2) = 980. The
            ' / operator always divides as Double, so FuelUsed / 100 keeps its fraction: 1265 with
            ' ISA_Dev -3 gives 1265 + (12.65 * -1.2) = 1249.82, stored as 1250. At ISA_Dev -250
            ' the result falls to 0, and any lower deviation makes it negative. Nothing clamps it.
            FuelUsed = FuelUsed + ((FuelUsed / 100) * (0.4 * ISA_Dev))
        ElseIf ISA_Dev > 0 Then 'if ISA deviation is positive, add 2.5% per deg C
            ' This adds 2.5 percent per degree above standard. FuelUsed 1000 with ISA_Dev 4 gives
            ' 1000 + (10 * 10) = 1100. The Double result is narrowed back to Integer, rounding
            ' halves to the even neighbour, so the value is rounded twice: once at the table
            ' lookup and again here. The factor grows without bound with ISA_Dev. A 2000 result
            ' would pass the Integer range at a deviation near 43 million and throw an
            ' OverflowException on that conversion.
            FuelUsed = FuelUsed + ((FuelUsed / 100) * (2.5 * ISA_Dev))
        End If

        ' An ISA_Dev of 0 takes neither correction branch, so the table value is returned
        ' unchanged. Any fractional part from interpolation or scaling was already rounded away
        ' when it was assigned to the Integer.
        Return FuelUsed

    End Function

End Class
