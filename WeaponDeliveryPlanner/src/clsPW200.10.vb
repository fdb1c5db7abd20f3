Partial Public Class clsPW200

    ''' <summary>
    ''' Looks up the afterburner fuel figure for a fuel index from 0 to 15 and a drag index from 0
    ''' to 400, blending between table points, then scales it for the temperature deviation from
    ''' standard. The result is in the tables' own units, rounded to a whole number. Inputs outside
    ''' those ranges, or a NaN fuel index, match no branch, so the function returns its default of
    ''' 0, and the temperature step leaves 0 unchanged.
    ''' </summary>
    Public Function ABFuelUsed(FuelIndex As Double, DragIndex As Integer, ISA_Dev As Integer) As Integer

        'fuel use for ICAO at each drag index and fuel index

        Dim Drag_0(30) As Integer
        ' Each array here, like Drag_0 above, has an upper bound of 30, so it holds 31 entries
        ' with indexes 0 to 30. There is one entry for each 0.5 step of fuel index from 0 to 15,
        ' and entry i belongs to fuel index i * 0.5; for example, entry 21 is fuel index 10.5.
        Dim Drag_50(30) As Integer
        ' Drag_100 is the third of the seven rows. Like the others it holds whole numbers, but
        ' every formula below multiplies by the Double F, so each blend is worked out in Double
        ' and is rounded only when it is assigned to the Integer return value.
        Dim Drag_100(30) As Integer
        ' Drag_150 sits midway between the drag 100 and drag 200 rows, so the bands on each side
        ' of it are 50 drag points wide and divide by 50 when F is worked out.
        Dim Drag_150(30) As Integer
        ' Drag_200 is the last row that has a neighbour 50 drag points below it. There is no row
        ' at drag index 250, so every drag index from 201 to 299 is blended against Drag_300.
        Dim Drag_200(30) As Integer
        ' Drag_300 is paired with Drag_200 below it and Drag_400 above it. It therefore takes part
        ' in two blended bands as well as in its own exact section.
        Dim Drag_300(30) As Integer
        ' Drag_400 is the highest row and nothing blends beyond it. It is used only in the band
        ' from 301 to 399 and in the section for exactly 400.
        Dim Drag_400(30) As Integer
        ' F is reused for two different fractions. In the sections for an exact drag index it is
        ' the share of the way between two fuel index points, and it is recomputed in each branch.
        ' In the blended sections it is the share of the way between two drag tables, and it stays
        ' fixed for the whole section.
        Dim F As Double

        'Fuel Index     0   0.5    1    1.5   2    2.5    3    3.5    4     4.5    5     5.5     6     6.5     7    7.5     8     8.5     9    9.5      10   10.5     11    11.5     12    12.5     13    13.5     14   14.5     15
        Drag_0(0) = 0 : Drag_0(1) = 65 : Drag_0(2) = 130 : Drag_0(3) = 200 : Drag_0(4) = 270 : Drag_0(5) = 335 : Drag_0(6) = 400 : Drag_0(7) = 455 : Drag_0(8) = 510 : Drag_0(9) = 585 : Drag_0(10) = 660 : Drag_0(11) = 730 : Drag_0(12) = 800 : Drag_0(13) = 865 : Drag_0(14) = 930 : Drag_0(15) = 1010 : Drag_0(16) = 1090 : Drag_0(17) = 1148 : Drag_0(18) = 1205 : Drag_0(19) = 1265 : Drag_0(20) = 1325 : Drag_0(21) = 1383 : Drag_0(22) = 1440 : Drag_0(23) = 1505 : Drag_0(24) = 1575 : Drag_0(25) = 1638 : Drag_0(26) = 1700 : Drag_0(27) = 1765 : Drag_0(28) = 1830 : Drag_0(29) = 1913 : Drag_0(30) = 1995
        ' The tables are local and are filled again on every call. Every row begins with 0 at fuel
        ' index 0, which is why a fuel index of 0 returns 0 whatever the drag index. The fuel
        ' bounds 0, 0.5 and so on up to 15, and the 0.5 step, are written out as literals in every
        ' branch below, so a change to the table range or resolution has to be made in every
        ' section as well.
        Drag_50(0) = 0 : Drag_50(1) = 83 : Drag_50(2) = 165 : Drag_50(3) = 245 : Drag_50(4) = 325 : Drag_50(5) = 390 : Drag_50(6) = 455 : Drag_50(7) = 526 : Drag_50(8) = 598 : Drag_50(9) = 674 : Drag_50(10) = 750 : Drag_50(11) = 824 : Drag_50(12) = 898 : Drag_50(13) = 971 : Drag_50(14) = 1045 : Drag_50(15) = 1125 : Drag_50(16) = 1205 : Drag_50(17) = 1279 : Drag_50(18) = 1353 : Drag_50(19) = 1426 : Drag_50(20) = 1500 : Drag_50(21) = 1573 : Drag_50(22) = 1645 : Drag_50(23) = 1726 : Drag_50(24) = 1808 : Drag_50(25) = 1889 : Drag_50(26) = 1970 : Drag_50(27) = 2053 : Drag_50(28) = 2135 : Drag_50(29) = 2241 : Drag_50(30) = 2348
        ' The steps along the Drag_100 row run from 65, for fuel index 2 to 2.5 and 2.5 to 3, up
        ' to 130, for the last two steps from 2440 to 2570 to 2700. Unlike the rows from Drag_150
        ' upward, it never levels off before fuel index 15.
        Drag_100(0) = 0 : Drag_100(1) = 100 : Drag_100(2) = 200 : Drag_100(3) = 290 : Drag_100(4) = 380 : Drag_100(5) = 445 : Drag_100(6) = 510 : Drag_100(7) = 598 : Drag_100(8) = 685 : Drag_100(9) = 763 : Drag_100(10) = 840 : Drag_100(11) = 918 : Drag_100(12) = 995 : Drag_100(13) = 1078 : Drag_100(14) = 1160 : Drag_100(15) = 1240 : Drag_100(16) = 1320 : Drag_100(17) = 1410 : Drag_100(18) = 1500 : Drag_100(19) = 1588 : Drag_100(20) = 1675 : Drag_100(21) = 1763 : Drag_100(22) = 1850 : Drag_100(23) = 1945 : Drag_100(24) = 2040 : Drag_100(25) = 2140 : Drag_100(26) = 2240 : Drag_100(27) = 2340 : Drag_100(28) = 2440 : Drag_100(29) = 2570 : Drag_100(30) = 2700
        ' From entry 26 (fuel index 13) to the end, the Drag_150 row stays at 2695.
        Drag_150(0) = 0 : Drag_150(1) = 113 : Drag_150(2) = 225 : Drag_150(3) = 318 : Drag_150(4) = 410 : Drag_150(5) = 490 : Drag_150(6) = 570 : Drag_150(7) = 663 : Drag_150(8) = 755 : Drag_150(9) = 843 : Drag_150(10) = 930 : Drag_150(11) = 1025 : Drag_150(12) = 1120 : Drag_150(13) = 1215 : Drag_150(14) = 1310 : Drag_150(15) = 1409 : Drag_150(16) = 1508 : Drag_150(17) = 1614 : Drag_150(18) = 1720 : Drag_150(19) = 1826 : Drag_150(20) = 1933 : Drag_150(21) = 2048 : Drag_150(22) = 2163 : Drag_150(23) = 2284 : Drag_150(24) = 2405 : Drag_150(25) = 2550 : Drag_150(26) = 2695 : Drag_150(27) = 2695 : Drag_150(28) = 2695 : Drag_150(29) = 2695 : Drag_150(30) = 2695
        ' From entry 26 (fuel index 13) to the end, the Drag_200 row stays at 3150.
        Drag_200(0) = 0 : Drag_200(1) = 125 : Drag_200(2) = 250 : Drag_200(3) = 345 : Drag_200(4) = 440 : Drag_200(5) = 535 : Drag_200(6) = 630 : Drag_200(7) = 728 : Drag_200(8) = 825 : Drag_200(9) = 923 : Drag_200(10) = 1020 : Drag_200(11) = 1133 : Drag_200(12) = 1245 : Drag_200(13) = 1353 : Drag_200(14) = 1460 : Drag_200(15) = 1578 : Drag_200(16) = 1695 : Drag_200(17) = 1818 : Drag_200(18) = 1940 : Drag_200(19) = 2065 : Drag_200(20) = 2190 : Drag_200(21) = 2333 : Drag_200(22) = 2475 : Drag_200(23) = 2623 : Drag_200(24) = 2770 : Drag_200(25) = 2960 : Drag_200(26) = 3150 : Drag_200(27) = 3150 : Drag_200(28) = 3150 : Drag_200(29) = 3150 : Drag_200(30) = 3150
        ' From entry 24 (fuel index 12) to the end, the Drag_300 row stays at 3200.
        Drag_300(0) = 0 : Drag_300(1) = 145 : Drag_300(2) = 290 : Drag_300(3) = 395 : Drag_300(4) = 500 : Drag_300(5) = 610 : Drag_300(6) = 720 : Drag_300(7) = 823 : Drag_300(8) = 925 : Drag_300(9) = 1038 : Drag_300(10) = 1150 : Drag_300(11) = 1270 : Drag_300(12) = 1390 : Drag_300(13) = 1508 : Drag_300(14) = 1625 : Drag_300(15) = 1753 : Drag_300(16) = 1880 : Drag_300(17) = 2020 : Drag_300(18) = 2160 : Drag_300(19) = 2310 : Drag_300(20) = 2460 : Drag_300(21) = 2625 : Drag_300(22) = 2790 : Drag_300(23) = 2995 : Drag_300(24) = 3200 : Drag_300(25) = 3200 : Drag_300(26) = 3200 : Drag_300(27) = 3200 : Drag_300(28) = 3200 : Drag_300(29) = 3200 : Drag_300(30) = 3200
        ' From entry 20 (fuel index 10) to the end, the Drag_400 row stays at 3000. From fuel
        ' index 12 upward this is below the 3200 in the Drag_300 row, so blends between those two
        ' rows fall as drag rises.
        Drag_400(0) = 0 : Drag_400(1) = 160 : Drag_400(2) = 320 : Drag_400(3) = 460 : Drag_400(4) = 600 : Drag_400(5) = 725 : Drag_400(6) = 850 : Drag_400(7) = 970 : Drag_400(8) = 1090 : Drag_400(9) = 1220 : Drag_400(10) = 1350 : Drag_400(11) = 1480 : Drag_400(12) = 1610 : Drag_400(13) = 1755 : Drag_400(14) = 1900 : Drag_400(15) = 2050 : Drag_400(16) = 2200 : Drag_400(17) = 2388 : Drag_400(18) = 2575 : Drag_400(19) = 2788 : Drag_400(20) = 3000 : Drag_400(21) = 3000 : Drag_400(22) = 3000 : Drag_400(23) = 3000 : Drag_400(24) = 3000 : Drag_400(25) = 3000 : Drag_400(26) = 3000 : Drag_400(27) = 3000 : Drag_400(28) = 3000 : Drag_400(29) = 3000 : Drag_400(30) = 3000

        ' The drag index selects one table when it is exactly 0, 50, 100, 150, 200, 300 or 400,
        ' and a pair of neighbouring tables to blend when it falls between two of them. The ranges
        ' do not overlap, so the order of the tests does not change the result. A drag index below
        ' 0 or above 400 matches nothing here, and the lookup leaves the result at 0.
        If DragIndex = 0 Then
            ' The equality tests are exact for grid points because every multiple of 0.5 is held
            ' exactly in a Double. A value slightly off a grid point, for example from earlier
            ' arithmetic, lands in the open range beside it and is blended, which gives almost the
            ' same figure. A fuel index below 0, above 15 or NaN fails every test and leaves the
            ' result at 0.
            If FuelIndex = 0 Then
                ' Every table starts at 0, so this is 0.
                ABFuelUsed = Drag_0(0)
            ElseIf FuelIndex > 0 And FuelIndex < 0.5 Then
                ' F is how far the fuel index sits into its 0.5-wide step. It runs from 0 at the
                ' lower point to just under 1 at the upper point; for example, FuelIndex 0.2 gives
                ' F = 0.4.
                F = (FuelIndex - 0) / 0.5
                ' a - ((a - b) * F) is the same as a + ((b - a) * F), a straight line from one
                ' entry to the next. The Double result is rounded when it is assigned to the
                ' Integer return value, with halves going to the even number as CInt does. For
                ' FuelIndex 0.2: 0 - ((0 - 65) * 0.4) = 26.
                ABFuelUsed = Drag_0(0) - ((Drag_0(0) - Drag_0(1)) * F)
            ElseIf FuelIndex = 0.5 Then
                ' On a grid point the table entry is returned as it stands.
                ABFuelUsed = Drag_0(1)
            ElseIf FuelIndex > 0.5 And FuelIndex < 1 Then
                ' FuelIndex 0.8 gives F = (0.8 - 0.5) / 0.5 = 0.6.
                F = (FuelIndex - 0.5) / 0.5
                ' With F = 0.6: 65 - ((65 - 130) * 0.6) = 65 + 39 = 104.
                ABFuelUsed = Drag_0(1) - ((Drag_0(1) - Drag_0(2)) * F)
            ElseIf FuelIndex = 1 Then
                ' On a grid point the entry index is twice the fuel index. Fuel index 1 therefore
                ' reads entry 2, which holds 130 in the drag 0 row.
                ABFuelUsed = Drag_0(2)
            ElseIf FuelIndex > 1 And FuelIndex < 1.5 Then
                ' Dividing by 0.5 doubles the distance past the lower point. FuelIndex 1.2 gives F
                ' of about 0.4, not exactly 0.4, because 1.2 - 1 is not held exactly in a Double.
                F = (FuelIndex - 1) / 0.5
                ' With F = 0.4, the step from 130 to 200 gives 130 + (70 * 0.4) = 158. A small
                ' error in F does not move the rounded figure.
                ABFuelUsed = Drag_0(2) - ((Drag_0(2) - Drag_0(3)) * F)
            ElseIf FuelIndex = 1.5 Then
                ' Fuel index 1.5 reads entry 3, which is 200. The open range below ends at this
                ' value and the open range above starts from it, so the result does not jump at a
                ' grid point apart from rounding.
                ABFuelUsed = Drag_0(3)
            ElseIf FuelIndex > 1.5 And FuelIndex < 2 Then
                F = (FuelIndex - 1.5) / 0.5
                ' Between fuel index 1.5 and 2 the row climbs 70, from 200 to 270. FuelIndex 1.75
                ' gives F = 0.5 and 200 + 35 = 235.
                ABFuelUsed = Drag_0(3) - ((Drag_0(3) - Drag_0(4)) * F)
            ElseIf FuelIndex = 2 Then
                ABFuelUsed = Drag_0(4)
            ElseIf FuelIndex > 2 And FuelIndex < 2.5 Then
                F = (FuelIndex - 2) / 0.5
                ' Here the row rises 65, from 270 to 335. FuelIndex 2.25 gives 270 + 32.5 = 302.5,
                ' which is assigned as the even neighbour 302.
                ABFuelUsed = Drag_0(4) - ((Drag_0(4) - Drag_0(5)) * F)
            ElseIf FuelIndex = 2.5 Then
                ABFuelUsed = Drag_0(5)
            ElseIf FuelIndex > 2.5 And FuelIndex < 3 Then
                F = (FuelIndex - 2.5) / 0.5
                ' The step from 335 to 400 is also 65. FuelIndex 2.75 gives 367.5, which is
                ' assigned as 368.
                ABFuelUsed = Drag_0(5) - ((Drag_0(5) - Drag_0(6)) * F)
            ElseIf FuelIndex = 3 Then
                ABFuelUsed = Drag_0(6)
            ElseIf FuelIndex > 3 And FuelIndex < 3.5 Then
                F = (FuelIndex - 3) / 0.5
                ' This step is only 55, from 400 to 455, which is smaller than the 65 before it.
                ' FuelIndex 3.25 gives 427.5, which rounds to the even 428.
                ABFuelUsed = Drag_0(6) - ((Drag_0(6) - Drag_0(7)) * F)
            ElseIf FuelIndex = 3.5 Then
                ABFuelUsed = Drag_0(7)
            ElseIf FuelIndex > 3.5 And FuelIndex < 4 Then
                F = (FuelIndex - 3.5) / 0.5
                ' The step from 455 to 510 is also 55. FuelIndex 3.75 gives 482.5, which is
                ' assigned as 482.
                ABFuelUsed = Drag_0(7) - ((Drag_0(7) - Drag_0(8)) * F)
            ElseIf FuelIndex = 4 Then
                ABFuelUsed = Drag_0(8)
            ElseIf FuelIndex > 4 And FuelIndex < 4.5 Then
                F = (FuelIndex - 4) / 0.5
                ' From fuel index 4 the row climbs faster, 75 per half step, from 510 to 585.
                ' FuelIndex 4.25 gives 547.5, which is assigned as 548.
                ABFuelUsed = Drag_0(8) - ((Drag_0(8) - Drag_0(9)) * F)
            ElseIf FuelIndex = 4.5 Then
                ABFuelUsed = Drag_0(9)
            ElseIf FuelIndex > 4.5 And FuelIndex < 5 Then
                F = (FuelIndex - 4.5) / 0.5
                ' The step from 585 to 660 is again 75. FuelIndex 4.75 gives 622.5, which rounds
                ' to the even 622, so two inputs an equal distance from the midpoint of
                ' neighbouring steps can round in different directions.
                ABFuelUsed = Drag_0(9) - ((Drag_0(9) - Drag_0(10)) * F)
            ElseIf FuelIndex = 5 Then
                ABFuelUsed = Drag_0(10)
            ElseIf FuelIndex > 5 And FuelIndex < 5.5 Then
                F = (FuelIndex - 5) / 0.5
                ' From 660 to 730 the row rises 70. FuelIndex 5.25 gives 660 + 35 = 695.
                ABFuelUsed = Drag_0(10) - ((Drag_0(10) - Drag_0(11)) * F)
            ElseIf FuelIndex = 5.5 Then
                ABFuelUsed = Drag_0(11)
            ElseIf FuelIndex > 5.5 And FuelIndex < 6 Then
                F = (FuelIndex - 5.5) / 0.5
                ABFuelUsed = Drag_0(11) - ((Drag_0(11) - Drag_0(12)) * F)
            ElseIf FuelIndex = 6 Then
                ABFuelUsed = Drag_0(12)
            ElseIf FuelIndex > 6 And FuelIndex < 6.5 Then
                F = (FuelIndex - 6) / 0.5
                ' From 800 to 865 the row rises 65. FuelIndex 6.25 gives 832.5, which is assigned
                ' as 832.
                ABFuelUsed = Drag_0(12) - ((Drag_0(12) - Drag_0(13)) * F)
            ElseIf FuelIndex = 6.5 Then
                ABFuelUsed = Drag_0(13)
            ElseIf FuelIndex > 6.5 And FuelIndex < 7 Then
                F = (FuelIndex - 6.5) / 0.5
                ABFuelUsed = Drag_0(13) - ((Drag_0(13) - Drag_0(14)) * F)
            ElseIf FuelIndex = 7 Then
                ABFuelUsed = Drag_0(14)
            ElseIf FuelIndex > 7 And FuelIndex < 7.5 Then
                F = (FuelIndex - 7) / 0.5
                ABFuelUsed = Drag_0(14) - ((Drag_0(14) - Drag_0(15)) * F)
            ElseIf FuelIndex = 7.5 Then
                ABFuelUsed = Drag_0(15)
            ElseIf FuelIndex > 7.5 And FuelIndex < 8 Then
                F = (FuelIndex - 7.5) / 0.5
                ' From 1010 to 1090 is 80, the same as the step just before it and the largest so
                ' far in this row. FuelIndex 7.75 gives 1050.
                ABFuelUsed = Drag_0(15) - ((Drag_0(15) - Drag_0(16)) * F)
            ElseIf FuelIndex = 8 Then
                ' Fuel index 8 reads entry 16, which is 1090.
                ABFuelUsed = Drag_0(16)
            ElseIf FuelIndex > 8 And FuelIndex < 8.5 Then
                F = (FuelIndex - 8) / 0.5
                ABFuelUsed = Drag_0(16) - ((Drag_0(16) - Drag_0(17)) * F)
            ElseIf FuelIndex = 8.5 Then
                ABFuelUsed = Drag_0(17)
            ElseIf FuelIndex > 8.5 And FuelIndex < 9 Then
                F = (FuelIndex - 8.5) / 0.5
                ' From 1148 to 1205 is 57. FuelIndex 8.75 gives 1176.5, which is assigned as the
                ' even 1176.
                ABFuelUsed = Drag_0(17) - ((Drag_0(17) - Drag_0(18)) * F)
            ElseIf FuelIndex = 9 Then
                ABFuelUsed = Drag_0(18)
            ElseIf FuelIndex > 9 And FuelIndex < 9.5 Then
                F = (FuelIndex - 9) / 0.5
                ABFuelUsed = Drag_0(18) - ((Drag_0(18) - Drag_0(19)) * F)
            ElseIf FuelIndex = 9.5 Then
                ABFuelUsed = Drag_0(19)
            ElseIf FuelIndex > 9.5 And FuelIndex < 10 Then
                F = (FuelIndex - 9.5) / 0.5
                ABFuelUsed = Drag_0(19) - ((Drag_0(19) - Drag_0(20)) * F)
            ElseIf FuelIndex = 10 Then
                ' Fuel index 10 reads entry 20, which is 1325. With ISA_Dev -2, the correction
                ' after the lookup gives 1325 + (13.25 * -1) = 1311.75, which is assigned as 1312.
                ABFuelUsed = Drag_0(20)
            ElseIf FuelIndex > 10 And FuelIndex < 10.5 Then
                F = (FuelIndex - 10) / 0.5
                ABFuelUsed = Drag_0(20) - ((Drag_0(20) - Drag_0(21)) * F)
            ElseIf FuelIndex = 10.5 Then
                ABFuelUsed = Drag_0(21)
            ElseIf FuelIndex > 10.5 And FuelIndex < 11 Then
                F = (FuelIndex - 10.5) / 0.5
                ' From 1383 to 1440 is 57. FuelIndex 10.75 gives 1411.5, which rounds to the even
                ' 1412.
                ABFuelUsed = Drag_0(21) - ((Drag_0(21) - Drag_0(22)) * F)
            ElseIf FuelIndex = 11 Then
                ABFuelUsed = Drag_0(22)
            ElseIf FuelIndex > 11 And FuelIndex < 11.5 Then
                F = (FuelIndex - 11) / 0.5
                ABFuelUsed = Drag_0(22) - ((Drag_0(22) - Drag_0(23)) * F)
            ElseIf FuelIndex = 11.5 Then
                ABFuelUsed = Drag_0(23)
            ElseIf FuelIndex > 11.5 And FuelIndex < 12 Then
                F = (FuelIndex - 11.5) / 0.5
                ABFuelUsed = Drag_0(23) - ((Drag_0(23) - Drag_0(24)) * F)
            ElseIf FuelIndex = 12 Then
                ABFuelUsed = Drag_0(24)
            ElseIf FuelIndex > 12 And FuelIndex < 12.5 Then
                F = (FuelIndex - 12) / 0.5
                ABFuelUsed = Drag_0(24) - ((Drag_0(24) - Drag_0(25)) * F)
            ElseIf FuelIndex = 12.5 Then
                ABFuelUsed = Drag_0(25)
            ElseIf FuelIndex > 12.5 And FuelIndex < 13 Then
                F = (FuelIndex - 12.5) / 0.5
                ' From 1638 to 1700 is 62. FuelIndex 12.75 gives 1638 + 46.5 = 1684.5, which is
                ' assigned as 1684.
                ABFuelUsed = Drag_0(25) - ((Drag_0(25) - Drag_0(26)) * F)
            ElseIf FuelIndex = 13 Then
                ' Fuel index 13 reads entry 26, which is 1700.
                ABFuelUsed = Drag_0(26)
            ElseIf FuelIndex > 13 And FuelIndex < 13.5 Then
                F = (FuelIndex - 13) / 0.5
                ABFuelUsed = Drag_0(26) - ((Drag_0(26) - Drag_0(27)) * F)
            ElseIf FuelIndex = 13.5 Then
                ABFuelUsed = Drag_0(27)
            ElseIf FuelIndex > 13.5 And FuelIndex < 14 Then
                F = (FuelIndex - 13.5) / 0.5
                ABFuelUsed = Drag_0(27) - ((Drag_0(27) - Drag_0(28)) * F)
            ElseIf FuelIndex = 14 Then
                ABFuelUsed = Drag_0(28)
            ElseIf FuelIndex > 14 And FuelIndex < 14.5 Then
                F = (FuelIndex - 14) / 0.5
                ' From 1830 to 1913 is 83, one of the two largest steps in this row. FuelIndex
                ' 14.25 gives 1871.5, which rounds to the even 1872.
                ABFuelUsed = Drag_0(28) - ((Drag_0(28) - Drag_0(29)) * F)
            ElseIf FuelIndex = 14.5 Then
                ABFuelUsed = Drag_0(29)
            ElseIf FuelIndex > 14.5 And FuelIndex < 15 Then
                F = (FuelIndex - 14.5) / 0.5
                ' This is the last open range of the drag 0 row, from 1913 to 1995, a rise of 82.
                ' FuelIndex 14.75 gives 1913 + 41 = 1954.
                ABFuelUsed = Drag_0(29) - ((Drag_0(29) - Drag_0(30)) * F)
            ElseIf FuelIndex = 15 Then
                ' 15 is the last point of the tables, so a fuel index above it matches no branch
                ' and returns 0.
                ABFuelUsed = Drag_0(30)
            End If

        ElseIf DragIndex > 0 And DragIndex < 50 Then
            'complete interpolation
            F = (DragIndex - 0) / 50
            ' In this band F = DragIndex / 50, the share of the way from the drag 0 table to the
            ' drag 50 table; for example, drag index 30 gives 0.6. The divisor must equal the gap
            ' between the two tables named in the band. That gap is 50 for the bands up to 200 and
            ' 100 for the bands above 200. None of the fuel branches below change F.
            If FuelIndex = 0 Then
                ' Both tables hold 0 at fuel index 0, so no drag blend is needed here.
                ABFuelUsed = Drag_0(0)
            ElseIf FuelIndex > 0 And FuelIndex < 0.5 Then
                ' Between fuel points both fuel and drag vary. The call receives, in order: the
                ' lower fuel point of the step, the 0.5 step size, the fuel index, the two tables'
                ' entries at the lower fuel point, the two tables' entries at the upper fuel
                ' point, and the drag fraction F. Every call in the blended sections keeps this
                ' argument order, and the first argument always equals the lower bound tested by
                ' its own branch.
                ABFuelUsed = Interpolate(0, 0.5, FuelIndex, Drag_0(0), Drag_50(0), Drag_0(1), Drag_50(1), F)
            ElseIf FuelIndex = 0.5 Then
                ' On a fuel point only the drag blend is needed. At drag index 30 (F = 0.6): 65 +
                ' ((83 - 65) * 0.6) = 75.8, returned as 76.
                ABFuelUsed = Drag_0(1) + ((Drag_50(1) - Drag_0(1)) * F)
            ElseIf FuelIndex > 0.5 And FuelIndex < 1 Then
                ' DragIndex is an Integer and "/" is floating division, so F in this band can only
                ' be a multiple of 0.02, from 0.02 to 0.98. For this step the lower pair at fuel
                ' index 0.5 is 65 and 83, and the upper pair at fuel index 1 is 130 and 165.
                ABFuelUsed = Interpolate(0.5, 0.5, FuelIndex, Drag_0(1), Drag_50(1), Drag_0(2), Drag_50(2), F)
            ElseIf FuelIndex = 1 Then
                ' At drag index 25, F = 0.5 and 130 + ((165 - 130) * 0.5) = 147.5. This becomes
                ' the even 148.
                ABFuelUsed = Drag_0(2) + ((Drag_50(2) - Drag_0(2)) * F)
            ElseIf FuelIndex > 1 And FuelIndex < 1.5 Then
                ABFuelUsed = Interpolate(1, 0.5, FuelIndex, Drag_0(2), Drag_50(2), Drag_0(3), Drag_50(3), F)
            ElseIf FuelIndex = 1.5 Then
                ' At drag index 10, F = 0.2 and 200 + (45 * 0.2) = 209.
                ABFuelUsed = Drag_0(3) + ((Drag_50(3) - Drag_0(3)) * F)
            ElseIf FuelIndex > 1.5 And FuelIndex < 2 Then
                ABFuelUsed = Interpolate(1.5, 0.5, FuelIndex, Drag_0(3), Drag_50(3), Drag_0(4), Drag_50(4), F)
            ElseIf FuelIndex = 2 Then
                ' At drag index 40, F = 0.8 and 270 + (55 * 0.8) = 314.
                ABFuelUsed = Drag_0(4) + ((Drag_50(4) - Drag_0(4)) * F)
            ElseIf FuelIndex > 2 And FuelIndex < 2.5 Then
                ABFuelUsed = Interpolate(2, 0.5, FuelIndex, Drag_0(4), Drag_50(4), Drag_0(5), Drag_50(5), F)
            ElseIf FuelIndex = 2.5 Then
                ABFuelUsed = Drag_0(5) + ((Drag_50(5) - Drag_0(5)) * F)
            ElseIf FuelIndex > 2.5 And FuelIndex < 3 Then
                ABFuelUsed = Interpolate(2.5, 0.5, FuelIndex, Drag_0(5), Drag_50(5), Drag_0(6), Drag_50(6), F)
            ElseIf FuelIndex = 3 Then
                ' At drag index 20, F = 0.4 and 400 + (55 * 0.4) = 422.
                ABFuelUsed = Drag_0(6) + ((Drag_50(6) - Drag_0(6)) * F)
            ElseIf FuelIndex > 3 And FuelIndex < 3.5 Then
                ABFuelUsed = Interpolate(3, 0.5, FuelIndex, Drag_0(6), Drag_50(6), Drag_0(7), Drag_50(7), F)
            ElseIf FuelIndex = 3.5 Then
                ABFuelUsed = Drag_0(7) + ((Drag_50(7) - Drag_0(7)) * F)
            ElseIf FuelIndex > 3.5 And FuelIndex < 4 Then
                ABFuelUsed = Interpolate(3.5, 0.5, FuelIndex, Drag_0(7), Drag_50(7), Drag_0(8), Drag_50(8), F)
            ElseIf FuelIndex = 4 Then
                ABFuelUsed = Drag_0(8) + ((Drag_50(8) - Drag_0(8)) * F)
            ElseIf FuelIndex > 4 And FuelIndex < 4.5 Then
                ABFuelUsed = Interpolate(4, 0.5, FuelIndex, Drag_0(8), Drag_50(8), Drag_0(9), Drag_50(9), F)
            ElseIf FuelIndex = 4.5 Then
                ABFuelUsed = Drag_0(9) + ((Drag_50(9) - Drag_0(9)) * F)
            ElseIf FuelIndex > 4.5 And FuelIndex < 5 Then
                ABFuelUsed = Interpolate(4.5, 0.5, FuelIndex, Drag_0(9), Drag_50(9), Drag_0(10), Drag_50(10), F)
            ElseIf FuelIndex = 5 Then
                ' At drag index 25, 660 + ((750 - 660) * 0.5) = 705, exactly halfway between the
                ' two rows at fuel index 5.
                ABFuelUsed = Drag_0(10) + ((Drag_50(10) - Drag_0(10)) * F)
            ElseIf FuelIndex > 5 And FuelIndex < 5.5 Then
                ABFuelUsed = Interpolate(5, 0.5, FuelIndex, Drag_0(10), Drag_50(10), Drag_0(11), Drag_50(11), F)
            ElseIf FuelIndex = 5.5 Then
                ABFuelUsed = Drag_0(11) + ((Drag_50(11) - Drag_0(11)) * F)
            ElseIf FuelIndex > 5.5 And FuelIndex < 6 Then
                ABFuelUsed = Interpolate(5.5, 0.5, FuelIndex, Drag_0(11), Drag_50(11), Drag_0(12), Drag_50(12), F)
            ElseIf FuelIndex = 6 Then
                ABFuelUsed = Drag_0(12) + ((Drag_50(12) - Drag_0(12)) * F)
            ElseIf FuelIndex > 6 And FuelIndex < 6.5 Then
                ABFuelUsed = Interpolate(6, 0.5, FuelIndex, Drag_0(12), Drag_50(12), Drag_0(13), Drag_50(13), F)
            ElseIf FuelIndex = 6.5 Then
                ABFuelUsed = Drag_0(13) + ((Drag_50(13) - Drag_0(13)) * F)
            ElseIf FuelIndex > 6.5 And FuelIndex < 7 Then
                ABFuelUsed = Interpolate(6.5, 0.5, FuelIndex, Drag_0(13), Drag_50(13), Drag_0(14), Drag_50(14), F)
            ElseIf FuelIndex = 7 Then
                ABFuelUsed = Drag_0(14) + ((Drag_50(14) - Drag_0(14)) * F)
            ElseIf FuelIndex > 7 And FuelIndex < 7.5 Then
                ABFuelUsed = Interpolate(7, 0.5, FuelIndex, Drag_0(14), Drag_50(14), Drag_0(15), Drag_50(15), F)
            ElseIf FuelIndex = 7.5 Then
                ABFuelUsed = Drag_0(15) + ((Drag_50(15) - Drag_0(15)) * F)
            ElseIf FuelIndex > 7.5 And FuelIndex < 8 Then
                ABFuelUsed = Interpolate(7.5, 0.5, FuelIndex, Drag_0(15), Drag_50(15), Drag_0(16), Drag_50(16), F)
            ElseIf FuelIndex = 8 Then
                ' The gap between the two rows grows with fuel index. Here it is 115, from 1090 to
                ' 1205, so drag index 10 adds 23 and gives 1113.
                ABFuelUsed = Drag_0(16) + ((Drag_50(16) - Drag_0(16)) * F)
            ElseIf FuelIndex > 8 And FuelIndex < 8.5 Then
                ABFuelUsed = Interpolate(8, 0.5, FuelIndex, Drag_0(16), Drag_50(16), Drag_0(17), Drag_50(17), F)
            ElseIf FuelIndex = 8.5 Then
                ABFuelUsed = Drag_0(17) + ((Drag_50(17) - Drag_0(17)) * F)
            ElseIf FuelIndex > 8.5 And FuelIndex < 9 Then
                ABFuelUsed = Interpolate(8.5, 0.5, FuelIndex, Drag_0(17), Drag_50(17), Drag_0(18), Drag_50(18), F)
            ElseIf FuelIndex = 9 Then
                ABFuelUsed = Drag_0(18) + ((Drag_50(18) - Drag_0(18)) * F)
            ElseIf FuelIndex > 9 And FuelIndex < 9.5 Then
                ABFuelUsed = Interpolate(9, 0.5, FuelIndex, Drag_0(18), Drag_50(18), Drag_0(19), Drag_50(19), F)
            ElseIf FuelIndex = 9.5 Then
                ABFuelUsed = Drag_0(19) + ((Drag_50(19) - Drag_0(19)) * F)
            ElseIf FuelIndex > 9.5 And FuelIndex < 10 Then
                ABFuelUsed = Interpolate(9.5, 0.5, FuelIndex, Drag_0(19), Drag_50(19), Drag_0(20), Drag_50(20), F)
            ElseIf FuelIndex = 10 Then
                ' At fuel index 10 the rows hold 1325 and 1500, which are 175 apart. Drag index 48
                ' (F = 0.96) gives 1325 + 168 = 1493, just short of the drag 50 figure.
                ABFuelUsed = Drag_0(20) + ((Drag_50(20) - Drag_0(20)) * F)
            ElseIf FuelIndex > 10 And FuelIndex < 10.5 Then
                ABFuelUsed = Interpolate(10, 0.5, FuelIndex, Drag_0(20), Drag_50(20), Drag_0(21), Drag_50(21), F)
            ElseIf FuelIndex = 10.5 Then
                ABFuelUsed = Drag_0(21) + ((Drag_50(21) - Drag_0(21)) * F)
            ElseIf FuelIndex > 10.5 And FuelIndex < 11 Then
                ABFuelUsed = Interpolate(10.5, 0.5, FuelIndex, Drag_0(21), Drag_50(21), Drag_0(22), Drag_50(22), F)
            ElseIf FuelIndex = 11 Then
                ABFuelUsed = Drag_0(22) + ((Drag_50(22) - Drag_0(22)) * F)
            ElseIf FuelIndex > 11 And FuelIndex < 11.5 Then
                ABFuelUsed = Interpolate(11, 0.5, FuelIndex, Drag_0(22), Drag_50(22), Drag_0(23), Drag_50(23), F)
            ElseIf FuelIndex = 11.5 Then
                ABFuelUsed = Drag_0(23) + ((Drag_50(23) - Drag_0(23)) * F)
            ElseIf FuelIndex > 11.5 And FuelIndex < 12 Then
                ABFuelUsed = Interpolate(11.5, 0.5, FuelIndex, Drag_0(23), Drag_50(23), Drag_0(24), Drag_50(24), F)
            ElseIf FuelIndex = 12 Then
                ' At drag index 40, 1575 + ((1808 - 1575) * 0.8) = 1761.4, which is assigned as
                ' 1761.
                ABFuelUsed = Drag_0(24) + ((Drag_50(24) - Drag_0(24)) * F)
            ElseIf FuelIndex > 12 And FuelIndex < 12.5 Then
                ABFuelUsed = Interpolate(12, 0.5, FuelIndex, Drag_0(24), Drag_50(24), Drag_0(25), Drag_50(25), F)
            ElseIf FuelIndex = 12.5 Then
                ABFuelUsed = Drag_0(25) + ((Drag_50(25) - Drag_0(25)) * F)
            ElseIf FuelIndex > 12.5 And FuelIndex < 13 Then
                ABFuelUsed = Interpolate(12.5, 0.5, FuelIndex, Drag_0(25), Drag_50(25), Drag_0(26), Drag_50(26), F)
            ElseIf FuelIndex = 13 Then
                ABFuelUsed = Drag_0(26) + ((Drag_50(26) - Drag_0(26)) * F)
            ElseIf FuelIndex > 13 And FuelIndex < 13.5 Then
                ABFuelUsed = Interpolate(13, 0.5, FuelIndex, Drag_0(26), Drag_50(26), Drag_0(27), Drag_50(27), F)
            ElseIf FuelIndex = 13.5 Then
                ABFuelUsed = Drag_0(27) + ((Drag_50(27) - Drag_0(27)) * F)
            ElseIf FuelIndex > 13.5 And FuelIndex < 14 Then
                ABFuelUsed = Interpolate(13.5, 0.5, FuelIndex, Drag_0(27), Drag_50(27), Drag_0(28), Drag_50(28), F)
            ElseIf FuelIndex = 14 Then
                ' At drag index 20, 1830 + ((2135 - 1830) * 0.4) = 1952.
                ABFuelUsed = Drag_0(28) + ((Drag_50(28) - Drag_0(28)) * F)
            ElseIf FuelIndex > 14 And FuelIndex < 14.5 Then
                ABFuelUsed = Interpolate(14, 0.5, FuelIndex, Drag_0(28), Drag_50(28), Drag_0(29), Drag_50(29), F)
            ElseIf FuelIndex = 14.5 Then
                ABFuelUsed = Drag_0(29) + ((Drag_50(29) - Drag_0(29)) * F)
            ElseIf FuelIndex > 14.5 And FuelIndex < 15 Then
                ' The last blended step passes 1913 and 2241 for fuel index 14.5, and 1995 and
                ' 2348 for fuel index 15. The gap of 353 at the upper point is the widest between
                ' these two rows.
                ABFuelUsed = Interpolate(14.5, 0.5, FuelIndex, Drag_0(29), Drag_50(29), Drag_0(30), Drag_50(30), F)
            ElseIf FuelIndex = 15 Then
                ' At fuel index 15 with drag index 30: 1995 + ((2348 - 1995) * 0.6) = 2206.8,
                ' returned as 2207.
                ABFuelUsed = Drag_0(30) + ((Drag_50(30) - Drag_0(30)) * F)
            End If
            '**************
        ElseIf DragIndex = 50 Then
            ' At a drag index of exactly 50, only the Drag_50 row is used, and inside each branch
            ' F again means the fuel fraction.
            If FuelIndex = 0 Then
                ABFuelUsed = Drag_50(0)
            ElseIf FuelIndex > 0 And FuelIndex < 0.5 Then
                ' FuelIndex 0.25 gives exactly F = 0.5 here, because 0.25 and 0.5 are both held
                ' exactly in a Double.
                F = (FuelIndex - 0) / 0.5
                ' With F = 0.5, 0 + (83 * 0.5) = 41.5. This is assigned as the even 42.
                ABFuelUsed = Drag_50(0) - ((Drag_50(0) - Drag_50(1)) * F)
            ElseIf FuelIndex = 0.5 Then
                ABFuelUsed = Drag_50(1)
            ElseIf FuelIndex > 0.5 And FuelIndex < 1 Then
                ' FuelIndex 0.75 gives F = 0.5.
                F = (FuelIndex - 0.5) / 0.5
                ' With F = 0.5: 83 - ((83 - 165) * 0.5) = 124.
                ABFuelUsed = Drag_50(1) - ((Drag_50(1) - Drag_50(2)) * F)
            ElseIf FuelIndex = 1 Then
                ABFuelUsed = Drag_50(2)
            ElseIf FuelIndex > 1 And FuelIndex < 1.5 Then
                F = (FuelIndex - 1) / 0.5
                ' The drag 50 row climbs 80 here, from 165 to 245. FuelIndex 1.25 gives 205.
                ABFuelUsed = Drag_50(2) - ((Drag_50(2) - Drag_50(3)) * F)
            ElseIf FuelIndex = 1.5 Then
                ABFuelUsed = Drag_50(3)
            ElseIf FuelIndex > 1.5 And FuelIndex < 2 Then
                F = (FuelIndex - 1.5) / 0.5
                ABFuelUsed = Drag_50(3) - ((Drag_50(3) - Drag_50(4)) * F)
            ElseIf FuelIndex = 2 Then
                ABFuelUsed = Drag_50(4)
            ElseIf FuelIndex > 2 And FuelIndex < 2.5 Then
                F = (FuelIndex - 2) / 0.5
                ' From 325 to 390 is 65. FuelIndex 2.25 gives 357.5, which rounds to the even 358.
                ABFuelUsed = Drag_50(4) - ((Drag_50(4) - Drag_50(5)) * F)
            ElseIf FuelIndex = 2.5 Then
                ABFuelUsed = Drag_50(5)
            ElseIf FuelIndex > 2.5 And FuelIndex < 3 Then
                F = (FuelIndex - 2.5) / 0.5
                ABFuelUsed = Drag_50(5) - ((Drag_50(5) - Drag_50(6)) * F)
            ElseIf FuelIndex = 3 Then
                ABFuelUsed = Drag_50(6)
            ElseIf FuelIndex > 3 And FuelIndex < 3.5 Then
                F = (FuelIndex - 3) / 0.5
                ' From 455 to 526 is 71. FuelIndex 3.25 gives 490.5, which is assigned as the even
                ' 490.
                ABFuelUsed = Drag_50(6) - ((Drag_50(6) - Drag_50(7)) * F)
            ElseIf FuelIndex = 3.5 Then
                ABFuelUsed = Drag_50(7)
            ElseIf FuelIndex > 3.5 And FuelIndex < 4 Then
                F = (FuelIndex - 3.5) / 0.5
                ABFuelUsed = Drag_50(7) - ((Drag_50(7) - Drag_50(8)) * F)
            ElseIf FuelIndex = 4 Then
                ABFuelUsed = Drag_50(8)
            ElseIf FuelIndex > 4 And FuelIndex < 4.5 Then
                F = (FuelIndex - 4) / 0.5
                ABFuelUsed = Drag_50(8) - ((Drag_50(8) - Drag_50(9)) * F)
            ElseIf FuelIndex = 4.5 Then
                ABFuelUsed = Drag_50(9)
            ElseIf FuelIndex > 4.5 And FuelIndex < 5 Then
                F = (FuelIndex - 4.5) / 0.5
                ABFuelUsed = Drag_50(9) - ((Drag_50(9) - Drag_50(10)) * F)
            ElseIf FuelIndex = 5 Then
                ABFuelUsed = Drag_50(10)
            ElseIf FuelIndex > 5 And FuelIndex < 5.5 Then
                F = (FuelIndex - 5) / 0.5
                ' From 750 to 824 is 74. FuelIndex 5.25 gives 750 + 37 = 787.
                ABFuelUsed = Drag_50(10) - ((Drag_50(10) - Drag_50(11)) * F)
            ElseIf FuelIndex = 5.5 Then
                ABFuelUsed = Drag_50(11)
            ElseIf FuelIndex > 5.5 And FuelIndex < 6 Then
                F = (FuelIndex - 5.5) / 0.5
                ABFuelUsed = Drag_50(11) - ((Drag_50(11) - Drag_50(12)) * F)
            ElseIf FuelIndex = 6 Then
                ABFuelUsed = Drag_50(12)
            ElseIf FuelIndex > 6 And FuelIndex < 6.5 Then
                F = (FuelIndex - 6) / 0.5
                ABFuelUsed = Drag_50(12) - ((Drag_50(12) - Drag_50(13)) * F)
            ElseIf FuelIndex = 6.5 Then
                ABFuelUsed = Drag_50(13)
            ElseIf FuelIndex > 6.5 And FuelIndex < 7 Then
                F = (FuelIndex - 6.5) / 0.5
                ABFuelUsed = Drag_50(13) - ((Drag_50(13) - Drag_50(14)) * F)
            ElseIf FuelIndex = 7 Then
                ABFuelUsed = Drag_50(14)
            ElseIf FuelIndex > 7 And FuelIndex < 7.5 Then
                F = (FuelIndex - 7) / 0.5
                ABFuelUsed = Drag_50(14) - ((Drag_50(14) - Drag_50(15)) * F)
            ElseIf FuelIndex = 7.5 Then
                ABFuelUsed = Drag_50(15)
            ElseIf FuelIndex > 7.5 And FuelIndex < 8 Then
                F = (FuelIndex - 7.5) / 0.5
                ABFuelUsed = Drag_50(15) - ((Drag_50(15) - Drag_50(16)) * F)
            ElseIf FuelIndex = 8 Then
                ABFuelUsed = Drag_50(16)
            ElseIf FuelIndex > 8 And FuelIndex < 8.5 Then
                F = (FuelIndex - 8) / 0.5
                ' From 1205 to 1279 is 74. FuelIndex 8.25 gives 1205 + 37 = 1242.
                ABFuelUsed = Drag_50(16) - ((Drag_50(16) - Drag_50(17)) * F)
            ElseIf FuelIndex = 8.5 Then
                ABFuelUsed = Drag_50(17)
            ElseIf FuelIndex > 8.5 And FuelIndex < 9 Then
                F = (FuelIndex - 8.5) / 0.5
                ABFuelUsed = Drag_50(17) - ((Drag_50(17) - Drag_50(18)) * F)
            ElseIf FuelIndex = 9 Then
                ABFuelUsed = Drag_50(18)
            ElseIf FuelIndex > 9 And FuelIndex < 9.5 Then
                F = (FuelIndex - 9) / 0.5
                ABFuelUsed = Drag_50(18) - ((Drag_50(18) - Drag_50(19)) * F)
            ElseIf FuelIndex = 9.5 Then
                ABFuelUsed = Drag_50(19)
            ElseIf FuelIndex > 9.5 And FuelIndex < 10 Then
                F = (FuelIndex - 9.5) / 0.5
                ABFuelUsed = Drag_50(19) - ((Drag_50(19) - Drag_50(20)) * F)
            ElseIf FuelIndex = 10 Then
                ABFuelUsed = Drag_50(20)
            ElseIf FuelIndex > 10 And FuelIndex < 10.5 Then
                F = (FuelIndex - 10) / 0.5
                ABFuelUsed = Drag_50(20) - ((Drag_50(20) - Drag_50(21)) * F)
            ElseIf FuelIndex = 10.5 Then
                ABFuelUsed = Drag_50(21)
            ElseIf FuelIndex > 10.5 And FuelIndex < 11 Then
                F = (FuelIndex - 10.5) / 0.5
                ABFuelUsed = Drag_50(21) - ((Drag_50(21) - Drag_50(22)) * F)
            ElseIf FuelIndex = 11 Then
                ABFuelUsed = Drag_50(22)
            ElseIf FuelIndex > 11 And FuelIndex < 11.5 Then
                F = (FuelIndex - 11) / 0.5
                ' From 1645 to 1726 is 81. FuelIndex 11.25 gives 1685.5, which rounds to the even
                ' 1686.
                ABFuelUsed = Drag_50(22) - ((Drag_50(22) - Drag_50(23)) * F)
            ElseIf FuelIndex = 11.5 Then
                ABFuelUsed = Drag_50(23)
            ElseIf FuelIndex > 11.5 And FuelIndex < 12 Then
                F = (FuelIndex - 11.5) / 0.5
                ABFuelUsed = Drag_50(23) - ((Drag_50(23) - Drag_50(24)) * F)
            ElseIf FuelIndex = 12 Then
                ABFuelUsed = Drag_50(24)
            ElseIf FuelIndex > 12 And FuelIndex < 12.5 Then
                F = (FuelIndex - 12) / 0.5
                ABFuelUsed = Drag_50(24) - ((Drag_50(24) - Drag_50(25)) * F)
            ElseIf FuelIndex = 12.5 Then
                ABFuelUsed = Drag_50(25)
            ElseIf FuelIndex > 12.5 And FuelIndex < 13 Then
                F = (FuelIndex - 12.5) / 0.5
                ABFuelUsed = Drag_50(25) - ((Drag_50(25) - Drag_50(26)) * F)
            ElseIf FuelIndex = 13 Then
                ABFuelUsed = Drag_50(26)
            ElseIf FuelIndex > 13 And FuelIndex < 13.5 Then
                F = (FuelIndex - 13) / 0.5
                ABFuelUsed = Drag_50(26) - ((Drag_50(26) - Drag_50(27)) * F)
            ElseIf FuelIndex = 13.5 Then
                ABFuelUsed = Drag_50(27)
            ElseIf FuelIndex > 13.5 And FuelIndex < 14 Then
                F = (FuelIndex - 13.5) / 0.5
                ' From 2053 to 2135 is 82. FuelIndex 13.75 gives 2053 + 41 = 2094.
                ABFuelUsed = Drag_50(27) - ((Drag_50(27) - Drag_50(28)) * F)
            ElseIf FuelIndex = 14 Then
                ABFuelUsed = Drag_50(28)
            ElseIf FuelIndex > 14 And FuelIndex < 14.5 Then
                F = (FuelIndex - 14) / 0.5
                ABFuelUsed = Drag_50(28) - ((Drag_50(28) - Drag_50(29)) * F)
            ElseIf FuelIndex = 14.5 Then
                ABFuelUsed = Drag_50(29)
            ElseIf FuelIndex > 14.5 And FuelIndex < 15 Then
                F = (FuelIndex - 14.5) / 0.5
                ' From 2241 to 2348 is 107, the largest step in the drag 50 row. FuelIndex 14.75
                ' gives 2294.5, which is assigned as the even 2294.
                ABFuelUsed = Drag_50(29) - ((Drag_50(29) - Drag_50(30)) * F)
            ElseIf FuelIndex = 15 Then
                ' Fuel index 15 gives 2348. With ISA_Dev -1, the later correction gives 2348 +
                ' (23.48 * -0.5) = 2336.26, which is assigned as 2336.
                ABFuelUsed = Drag_50(30)
            End If
        ElseIf DragIndex > 50 And DragIndex < 100 Then
            'complete interpolation
            F = (DragIndex - 50) / 50
            ' F = (DragIndex - 50) / 50, so drag index 80 gives 0.6, the share of the way from the
            ' drag 50 table to the drag 100 table.
            If FuelIndex = 0 Then
                ' 0 in both tables.
                ABFuelUsed = Drag_50(0)
            ElseIf FuelIndex > 0 And FuelIndex < 0.5 Then
                ' As in the band below 50, F here is a multiple of 0.02, from 0.02 at drag index
                ' 51 to 0.98 at drag index 99. For this first step the lower pair is 0 and 0, and
                ' the upper pair at fuel index 0.5 is 83 and 100.
                ABFuelUsed = Interpolate(0, 0.5, FuelIndex, Drag_50(0), Drag_100(0), Drag_50(1), Drag_100(1), F)
            ElseIf FuelIndex = 0.5 Then
                ' At drag index 75, F = 0.5 exactly and 83 + (17 * 0.5) = 91.5. This rounds to the
                ' even 92.
                ABFuelUsed = Drag_50(1) + ((Drag_100(1) - Drag_50(1)) * F)
            ElseIf FuelIndex > 0.5 And FuelIndex < 1 Then
                ABFuelUsed = Interpolate(0.5, 0.5, FuelIndex, Drag_50(1), Drag_100(1), Drag_50(2), Drag_100(2), F)
            ElseIf FuelIndex = 1 Then
                ' At drag index 60, F = 0.2 and 165 + (35 * 0.2) = 172.
                ABFuelUsed = Drag_50(2) + ((Drag_100(2) - Drag_50(2)) * F)
            ElseIf FuelIndex > 1 And FuelIndex < 1.5 Then
                ABFuelUsed = Interpolate(1, 0.5, FuelIndex, Drag_50(2), Drag_100(2), Drag_50(3), Drag_100(3), F)
            ElseIf FuelIndex = 1.5 Then
                ABFuelUsed = Drag_50(3) + ((Drag_100(3) - Drag_50(3)) * F)
            ElseIf FuelIndex > 1.5 And FuelIndex < 2 Then
                ABFuelUsed = Interpolate(1.5, 0.5, FuelIndex, Drag_50(3), Drag_100(3), Drag_50(4), Drag_100(4), F)
            ElseIf FuelIndex = 2 Then
                ' At drag index 90, F = 0.8 and 325 + ((380 - 325) * 0.8) = 369.
                ABFuelUsed = Drag_50(4) + ((Drag_100(4) - Drag_50(4)) * F)
            ElseIf FuelIndex > 2 And FuelIndex < 2.5 Then
                ABFuelUsed = Interpolate(2, 0.5, FuelIndex, Drag_50(4), Drag_100(4), Drag_50(5), Drag_100(5), F)
            ElseIf FuelIndex = 2.5 Then
                ABFuelUsed = Drag_50(5) + ((Drag_100(5) - Drag_50(5)) * F)
            ElseIf FuelIndex > 2.5 And FuelIndex < 3 Then
                ABFuelUsed = Interpolate(2.5, 0.5, FuelIndex, Drag_50(5), Drag_100(5), Drag_50(6), Drag_100(6), F)
            ElseIf FuelIndex = 3 Then
                ' At drag index 75, 455 + ((510 - 455) * 0.5) = 482.5, which is assigned as the
                ' even 482.
                ABFuelUsed = Drag_50(6) + ((Drag_100(6) - Drag_50(6)) * F)
            ElseIf FuelIndex > 3 And FuelIndex < 3.5 Then
                ABFuelUsed = Interpolate(3, 0.5, FuelIndex, Drag_50(6), Drag_100(6), Drag_50(7), Drag_100(7), F)
            ElseIf FuelIndex = 3.5 Then
                ABFuelUsed = Drag_50(7) + ((Drag_100(7) - Drag_50(7)) * F)
            ElseIf FuelIndex > 3.5 And FuelIndex < 4 Then
                ABFuelUsed = Interpolate(3.5, 0.5, FuelIndex, Drag_50(7), Drag_100(7), Drag_50(8), Drag_100(8), F)
            ElseIf FuelIndex = 4 Then
                ' At drag index 60, 598 + ((685 - 598) * 0.2) = 615.4, which is assigned as 615.
                ABFuelUsed = Drag_50(8) + ((Drag_100(8) - Drag_50(8)) * F)
            ElseIf FuelIndex > 4 And FuelIndex < 4.5 Then
                ABFuelUsed = Interpolate(4, 0.5, FuelIndex, Drag_50(8), Drag_100(8), Drag_50(9), Drag_100(9), F)
            ElseIf FuelIndex = 4.5 Then
                ABFuelUsed = Drag_50(9) + ((Drag_100(9) - Drag_50(9)) * F)
            ElseIf FuelIndex > 4.5 And FuelIndex < 5 Then
                ABFuelUsed = Interpolate(4.5, 0.5, FuelIndex, Drag_50(9), Drag_100(9), Drag_50(10), Drag_100(10), F)
            ElseIf FuelIndex = 5 Then
                ' Drag index 80 at fuel index 5: 750 + ((840 - 750) * 0.6) = 804.
                ABFuelUsed = Drag_50(10) + ((Drag_100(10) - Drag_50(10)) * F)
            ElseIf FuelIndex > 5 And FuelIndex < 5.5 Then
                ABFuelUsed = Interpolate(5, 0.5, FuelIndex, Drag_50(10), Drag_100(10), Drag_50(11), Drag_100(11), F)
            ElseIf FuelIndex = 5.5 Then
                ABFuelUsed = Drag_50(11) + ((Drag_100(11) - Drag_50(11)) * F)
            ElseIf FuelIndex > 5.5 And FuelIndex < 6 Then
                ABFuelUsed = Interpolate(5.5, 0.5, FuelIndex, Drag_50(11), Drag_100(11), Drag_50(12), Drag_100(12), F)
            ElseIf FuelIndex = 6 Then
                ABFuelUsed = Drag_50(12) + ((Drag_100(12) - Drag_50(12)) * F)
            ElseIf FuelIndex > 6 And FuelIndex < 6.5 Then
                ABFuelUsed = Interpolate(6, 0.5, FuelIndex, Drag_50(12), Drag_100(12), Drag_50(13), Drag_100(13), F)
            ElseIf FuelIndex = 6.5 Then
                ABFuelUsed = Drag_50(13) + ((Drag_100(13) - Drag_50(13)) * F)
            ElseIf FuelIndex > 6.5 And FuelIndex < 7 Then
                ABFuelUsed = Interpolate(6.5, 0.5, FuelIndex, Drag_50(13), Drag_100(13), Drag_50(14), Drag_100(14), F)
            ElseIf FuelIndex = 7 Then
                ' At drag index 80 (F = 0.6), 1045 + ((1160 - 1045) * 0.6) = 1114.
                ABFuelUsed = Drag_50(14) + ((Drag_100(14) - Drag_50(14)) * F)
            ElseIf FuelIndex > 7 And FuelIndex < 7.5 Then
                ABFuelUsed = Interpolate(7, 0.5, FuelIndex, Drag_50(14), Drag_100(14), Drag_50(15), Drag_100(15), F)
            ElseIf FuelIndex = 7.5 Then
                ABFuelUsed = Drag_50(15) + ((Drag_100(15) - Drag_50(15)) * F)
            ElseIf FuelIndex > 7.5 And FuelIndex < 8 Then
                ABFuelUsed = Interpolate(7.5, 0.5, FuelIndex, Drag_50(15), Drag_100(15), Drag_50(16), Drag_100(16), F)
            ElseIf FuelIndex = 8 Then
                ABFuelUsed = Drag_50(16) + ((Drag_100(16) - Drag_50(16)) * F)
            ElseIf FuelIndex > 8 And FuelIndex < 8.5 Then
                ABFuelUsed = Interpolate(8, 0.5, FuelIndex, Drag_50(16), Drag_100(16), Drag_50(17), Drag_100(17), F)
            ElseIf FuelIndex = 8.5 Then
                ABFuelUsed = Drag_50(17) + ((Drag_100(17) - Drag_50(17)) * F)
            ElseIf FuelIndex > 8.5 And FuelIndex < 9 Then
                ABFuelUsed = Interpolate(8.5, 0.5, FuelIndex, Drag_50(17), Drag_100(17), Drag_50(18), Drag_100(18), F)
            ElseIf FuelIndex = 9 Then
                ABFuelUsed = Drag_50(18) + ((Drag_100(18) - Drag_50(18)) * F)
            ElseIf FuelIndex > 9 And FuelIndex < 9.5 Then
                ABFuelUsed = Interpolate(9, 0.5, FuelIndex, Drag_50(18), Drag_100(18), Drag_50(19), Drag_100(19), F)
            ElseIf FuelIndex = 9.5 Then
                ABFuelUsed = Drag_50(19) + ((Drag_100(19) - Drag_50(19)) * F)
            ElseIf FuelIndex > 9.5 And FuelIndex < 10 Then
                ABFuelUsed = Interpolate(9.5, 0.5, FuelIndex, Drag_50(19), Drag_100(19), Drag_50(20), Drag_100(20), F)
            ElseIf FuelIndex = 10 Then
                ' At drag index 75, 1500 + ((1675 - 1500) * 0.5) = 1587.5, which rounds to the
                ' even 1588.
                ABFuelUsed = Drag_50(20) + ((Drag_100(20) - Drag_50(20)) * F)
            ElseIf FuelIndex > 10 And FuelIndex < 10.5 Then
                ABFuelUsed = Interpolate(10, 0.5, FuelIndex, Drag_50(20), Drag_100(20), Drag_50(21), Drag_100(21), F)
            ElseIf FuelIndex = 10.5 Then
                ABFuelUsed = Drag_50(21) + ((Drag_100(21) - Drag_50(21)) * F)
            ElseIf FuelIndex > 10.5 And FuelIndex < 11 Then
                ABFuelUsed = Interpolate(10.5, 0.5, FuelIndex, Drag_50(21), Drag_100(21), Drag_50(22), Drag_100(22), F)
            ElseIf FuelIndex = 11 Then
                ABFuelUsed = Drag_50(22) + ((Drag_100(22) - Drag_50(22)) * F)
            ElseIf FuelIndex > 11 And FuelIndex < 11.5 Then
                ABFuelUsed = Interpolate(11, 0.5, FuelIndex, Drag_50(22), Drag_100(22), Drag_50(23), Drag_100(23), F)
            ElseIf FuelIndex = 11.5 Then
                ABFuelUsed = Drag_50(23) + ((Drag_100(23) - Drag_50(23)) * F)
            ElseIf FuelIndex > 11.5 And FuelIndex < 12 Then
                ABFuelUsed = Interpolate(11.5, 0.5, FuelIndex, Drag_50(23), Drag_100(23), Drag_50(24), Drag_100(24), F)
            ElseIf FuelIndex = 12 Then
                ' At drag index 90, 1808 + ((2040 - 1808) * 0.8) = 1993.6, which is assigned as
                ' 1994.
                ABFuelUsed = Drag_50(24) + ((Drag_100(24) - Drag_50(24)) * F)
            ElseIf FuelIndex > 12 And FuelIndex < 12.5 Then
                ABFuelUsed = Interpolate(12, 0.5, FuelIndex, Drag_50(24), Drag_100(24), Drag_50(25), Drag_100(25), F)
            ElseIf FuelIndex = 12.5 Then
                ABFuelUsed = Drag_50(25) + ((Drag_100(25) - Drag_50(25)) * F)
            ElseIf FuelIndex > 12.5 And FuelIndex < 13 Then
                ABFuelUsed = Interpolate(12.5, 0.5, FuelIndex, Drag_50(25), Drag_100(25), Drag_50(26), Drag_100(26), F)
            ElseIf FuelIndex = 13 Then
                ABFuelUsed = Drag_50(26) + ((Drag_100(26) - Drag_50(26)) * F)
            ElseIf FuelIndex > 13 And FuelIndex < 13.5 Then
                ABFuelUsed = Interpolate(13, 0.5, FuelIndex, Drag_50(26), Drag_100(26), Drag_50(27), Drag_100(27), F)
            ElseIf FuelIndex = 13.5 Then
                ABFuelUsed = Drag_50(27) + ((Drag_100(27) - Drag_50(27)) * F)
            ElseIf FuelIndex > 13.5 And FuelIndex < 14 Then
                ABFuelUsed = Interpolate(13.5, 0.5, FuelIndex, Drag_50(27), Drag_100(27), Drag_50(28), Drag_100(28), F)
            ElseIf FuelIndex = 14 Then
                ' At drag index 60, 2135 + ((2440 - 2135) * 0.2) = 2196.
                ABFuelUsed = Drag_50(28) + ((Drag_100(28) - Drag_50(28)) * F)
            ElseIf FuelIndex > 14 And FuelIndex < 14.5 Then
                ABFuelUsed = Interpolate(14, 0.5, FuelIndex, Drag_50(28), Drag_100(28), Drag_50(29), Drag_100(29), F)
            ElseIf FuelIndex = 14.5 Then
                ABFuelUsed = Drag_50(29) + ((Drag_100(29) - Drag_50(29)) * F)
            ElseIf FuelIndex > 14.5 And FuelIndex < 15 Then
                ABFuelUsed = Interpolate(14.5, 0.5, FuelIndex, Drag_50(29), Drag_100(29), Drag_50(30), Drag_100(30), F)
            ElseIf FuelIndex = 15 Then
                ' At drag index 75, 2348 + ((2700 - 2348) * 0.5) = 2524.
                ABFuelUsed = Drag_50(30) + ((Drag_100(30) - Drag_50(30)) * F)
            End If
            '**************
        ElseIf DragIndex = 100 Then
            ' At a drag index of exactly 100, only the Drag_100 row is used.
            If FuelIndex = 0 Then
                ABFuelUsed = Drag_100(0)
            ElseIf FuelIndex > 0 And FuelIndex < 0.5 Then
                F = (FuelIndex - 0) / 0.5
                ' FuelIndex 0.25 gives F = 0.5 and 0 + (100 * 0.5) = 50.
                ABFuelUsed = Drag_100(0) - ((Drag_100(0) - Drag_100(1)) * F)
            ElseIf FuelIndex = 0.5 Then
                ABFuelUsed = Drag_100(1)
            ElseIf FuelIndex > 0.5 And FuelIndex < 1 Then
                F = (FuelIndex - 0.5) / 0.5
                ABFuelUsed = Drag_100(1) - ((Drag_100(1) - Drag_100(2)) * F)
            ElseIf FuelIndex = 1 Then
                ABFuelUsed = Drag_100(2)
            ElseIf FuelIndex > 1 And FuelIndex < 1.5 Then
                F = (FuelIndex - 1) / 0.5
                ' The drag 100 row climbs 90 here, from 200 to 290. FuelIndex 1.25 gives 245.
                ABFuelUsed = Drag_100(2) - ((Drag_100(2) - Drag_100(3)) * F)
            ElseIf FuelIndex = 1.5 Then
                ABFuelUsed = Drag_100(3)
            ElseIf FuelIndex > 1.5 And FuelIndex < 2 Then
                F = (FuelIndex - 1.5) / 0.5
                ABFuelUsed = Drag_100(3) - ((Drag_100(3) - Drag_100(4)) * F)
            ElseIf FuelIndex = 2 Then
                ABFuelUsed = Drag_100(4)
            ElseIf FuelIndex > 2 And FuelIndex < 2.5 Then
                F = (FuelIndex - 2) / 0.5
                ' From 380 to 445 is 65, the smallest step in this row. FuelIndex 2.25 gives
                ' 412.5, which is assigned as the even 412.
                ABFuelUsed = Drag_100(4) - ((Drag_100(4) - Drag_100(5)) * F)
            ElseIf FuelIndex = 2.5 Then
                ABFuelUsed = Drag_100(5)
            ElseIf FuelIndex > 2.5 And FuelIndex < 3 Then
                F = (FuelIndex - 2.5) / 0.5
                ABFuelUsed = Drag_100(5) - ((Drag_100(5) - Drag_100(6)) * F)
            ElseIf FuelIndex = 3 Then
                ABFuelUsed = Drag_100(6)
            ElseIf FuelIndex > 3 And FuelIndex < 3.5 Then
                F = (FuelIndex - 3) / 0.5
                ' From 510 to 598 is 88. FuelIndex 3.25 gives 510 + 44 = 554.
                ABFuelUsed = Drag_100(6) - ((Drag_100(6) - Drag_100(7)) * F)
            ElseIf FuelIndex = 3.5 Then
                ABFuelUsed = Drag_100(7)
            ElseIf FuelIndex > 3.5 And FuelIndex < 4 Then
                F = (FuelIndex - 3.5) / 0.5
                ABFuelUsed = Drag_100(7) - ((Drag_100(7) - Drag_100(8)) * F)
            ElseIf FuelIndex = 4 Then
                ABFuelUsed = Drag_100(8)
            ElseIf FuelIndex > 4 And FuelIndex < 4.5 Then
                F = (FuelIndex - 4) / 0.5
                ABFuelUsed = Drag_100(8) - ((Drag_100(8) - Drag_100(9)) * F)
            ElseIf FuelIndex = 4.5 Then
                ABFuelUsed = Drag_100(9)
            ElseIf FuelIndex > 4.5 And FuelIndex < 5 Then
                F = (FuelIndex - 4.5) / 0.5
                ABFuelUsed = Drag_100(9) - ((Drag_100(9) - Drag_100(10)) * F)
            ElseIf FuelIndex = 5 Then
                ABFuelUsed = Drag_100(10)
            ElseIf FuelIndex > 5 And FuelIndex < 5.5 Then
                F = (FuelIndex - 5) / 0.5
                ' From 840 to 918 is 78. FuelIndex 5.25 gives 840 + 39 = 879.
                ABFuelUsed = Drag_100(10) - ((Drag_100(10) - Drag_100(11)) * F)
            ElseIf FuelIndex = 5.5 Then
                ABFuelUsed = Drag_100(11)
            ElseIf FuelIndex > 5.5 And FuelIndex < 6 Then
                F = (FuelIndex - 5.5) / 0.5
                ABFuelUsed = Drag_100(11) - ((Drag_100(11) - Drag_100(12)) * F)
            ElseIf FuelIndex = 6 Then
                ABFuelUsed = Drag_100(12)
            ElseIf FuelIndex > 6 And FuelIndex < 6.5 Then
                F = (FuelIndex - 6) / 0.5
                ABFuelUsed = Drag_100(12) - ((Drag_100(12) - Drag_100(13)) * F)
            ElseIf FuelIndex = 6.5 Then
                ABFuelUsed = Drag_100(13)
            ElseIf FuelIndex > 6.5 And FuelIndex < 7 Then
                F = (FuelIndex - 6.5) / 0.5
                ABFuelUsed = Drag_100(13) - ((Drag_100(13) - Drag_100(14)) * F)
            ElseIf FuelIndex = 7 Then
                ABFuelUsed = Drag_100(14)
            ElseIf FuelIndex > 7 And FuelIndex < 7.5 Then
                F = (FuelIndex - 7) / 0.5
                ABFuelUsed = Drag_100(14) - ((Drag_100(14) - Drag_100(15)) * F)
            ElseIf FuelIndex = 7.5 Then
                ABFuelUsed = Drag_100(15)
            ElseIf FuelIndex > 7.5 And FuelIndex < 8 Then
                F = (FuelIndex - 7.5) / 0.5
                ' From 1240 to 1320 is 80. FuelIndex 7.75 gives 1280.
                ABFuelUsed = Drag_100(15) - ((Drag_100(15) - Drag_100(16)) * F)
            ElseIf FuelIndex = 8 Then
                ABFuelUsed = Drag_100(16)
            ElseIf FuelIndex > 8 And FuelIndex < 8.5 Then
                F = (FuelIndex - 8) / 0.5
                ABFuelUsed = Drag_100(16) - ((Drag_100(16) - Drag_100(17)) * F)
            ElseIf FuelIndex = 8.5 Then
                ABFuelUsed = Drag_100(17)
            ElseIf FuelIndex > 8.5 And FuelIndex < 9 Then
                F = (FuelIndex - 8.5) / 0.5
                ABFuelUsed = Drag_100(17) - ((Drag_100(17) - Drag_100(18)) * F)
            ElseIf FuelIndex = 9 Then
                ABFuelUsed = Drag_100(18)
            ElseIf FuelIndex > 9 And FuelIndex < 9.5 Then
                F = (FuelIndex - 9) / 0.5
                ' From 1500 to 1588 is 88. FuelIndex 9.25 gives 1544.
                ABFuelUsed = Drag_100(18) - ((Drag_100(18) - Drag_100(19)) * F)
            ElseIf FuelIndex = 9.5 Then
                ABFuelUsed = Drag_100(19)
            ElseIf FuelIndex > 9.5 And FuelIndex < 10 Then
                F = (FuelIndex - 9.5) / 0.5
                ABFuelUsed = Drag_100(19) - ((Drag_100(19) - Drag_100(20)) * F)
            ElseIf FuelIndex = 10 Then
                ABFuelUsed = Drag_100(20)
            ElseIf FuelIndex > 10 And FuelIndex < 10.5 Then
                ' FuelIndex 10.25 gives F = 0.5.
                F = (FuelIndex - 10) / 0.5
                ' With F = 0.5: 1675 - ((1675 - 1763) * 0.5) = 1719.
                ABFuelUsed = Drag_100(20) - ((Drag_100(20) - Drag_100(21)) * F)
            ElseIf FuelIndex = 10.5 Then
                ABFuelUsed = Drag_100(21)
            ElseIf FuelIndex > 10.5 And FuelIndex < 11 Then
                F = (FuelIndex - 10.5) / 0.5
                ABFuelUsed = Drag_100(21) - ((Drag_100(21) - Drag_100(22)) * F)
            ElseIf FuelIndex = 11 Then
                ABFuelUsed = Drag_100(22)
            ElseIf FuelIndex > 11 And FuelIndex < 11.5 Then
                F = (FuelIndex - 11) / 0.5
                ABFuelUsed = Drag_100(22) - ((Drag_100(22) - Drag_100(23)) * F)
            ElseIf FuelIndex = 11.5 Then
                ABFuelUsed = Drag_100(23)
            ElseIf FuelIndex > 11.5 And FuelIndex < 12 Then
                F = (FuelIndex - 11.5) / 0.5
                ABFuelUsed = Drag_100(23) - ((Drag_100(23) - Drag_100(24)) * F)
            ElseIf FuelIndex = 12 Then
                ABFuelUsed = Drag_100(24)
            ElseIf FuelIndex > 12 And FuelIndex < 12.5 Then
                F = (FuelIndex - 12) / 0.5
                ' From 2040 to 2140 is 100. FuelIndex 12.25 gives 2090.
                ABFuelUsed = Drag_100(24) - ((Drag_100(24) - Drag_100(25)) * F)
            ElseIf FuelIndex = 12.5 Then
                ABFuelUsed = Drag_100(25)
            ElseIf FuelIndex > 12.5 And FuelIndex < 13 Then
                F = (FuelIndex - 12.5) / 0.5
                ABFuelUsed = Drag_100(25) - ((Drag_100(25) - Drag_100(26)) * F)
            ElseIf FuelIndex = 13 Then
                ABFuelUsed = Drag_100(26)
            ElseIf FuelIndex > 13 And FuelIndex < 13.5 Then
                F = (FuelIndex - 13) / 0.5
                ABFuelUsed = Drag_100(26) - ((Drag_100(26) - Drag_100(27)) * F)
            ElseIf FuelIndex = 13.5 Then
                ABFuelUsed = Drag_100(27)
            ElseIf FuelIndex > 13.5 And FuelIndex < 14 Then
                F = (FuelIndex - 13.5) / 0.5
                ABFuelUsed = Drag_100(27) - ((Drag_100(27) - Drag_100(28)) * F)
            ElseIf FuelIndex = 14 Then
                ABFuelUsed = Drag_100(28)
            ElseIf FuelIndex > 14 And FuelIndex < 14.5 Then
                F = (FuelIndex - 14) / 0.5
                ' From 2440 to 2570 is 130, one of the two largest steps in the row. FuelIndex
                ' 14.25 gives 2505.
                ABFuelUsed = Drag_100(28) - ((Drag_100(28) - Drag_100(29)) * F)
            ElseIf FuelIndex = 14.5 Then
                ABFuelUsed = Drag_100(29)
            ElseIf FuelIndex > 14.5 And FuelIndex < 15 Then
                F = (FuelIndex - 14.5) / 0.5
                ABFuelUsed = Drag_100(29) - ((Drag_100(29) - Drag_100(30)) * F)
            ElseIf FuelIndex = 15 Then
                ' Fuel index 15 gives 2700. With ISA_Dev 1, the later correction gives 2700 + (27
                ' * 2.5) = 2767.5, which is assigned as the even 2768.
                ABFuelUsed = Drag_100(30)
            End If
        ElseIf DragIndex > 100 And DragIndex < 150 Then
            'complete interpolation
            F = (DragIndex - 100) / 50
            ' F = (DragIndex - 100) / 50, so drag index 120 gives 0.4.
            If FuelIndex = 0 Then
                ABFuelUsed = Drag_100(0)
            ElseIf FuelIndex > 0 And FuelIndex < 0.5 Then
                ' F here is a multiple of 0.02 again, from 0.02 at drag index 101 to 0.98 at 149.
                ' For this first step the lower pair is 0 and 0, and the upper pair at fuel index
                ' 0.5 is 100 and 113.
                ABFuelUsed = Interpolate(0, 0.5, FuelIndex, Drag_100(0), Drag_150(0), Drag_100(1), Drag_150(1), F)
            ElseIf FuelIndex = 0.5 Then
                ' At drag index 125, F = 0.5 exactly and 100 + (13 * 0.5) = 106.5. This is
                ' assigned as the even 106.
                ABFuelUsed = Drag_100(1) + ((Drag_150(1) - Drag_100(1)) * F)
            ElseIf FuelIndex > 0.5 And FuelIndex < 1 Then
                ABFuelUsed = Interpolate(0.5, 0.5, FuelIndex, Drag_100(1), Drag_150(1), Drag_100(2), Drag_150(2), F)
            ElseIf FuelIndex = 1 Then
                ABFuelUsed = Drag_100(2) + ((Drag_150(2) - Drag_100(2)) * F)
            ElseIf FuelIndex > 1 And FuelIndex < 1.5 Then
                ABFuelUsed = Interpolate(1, 0.5, FuelIndex, Drag_100(2), Drag_150(2), Drag_100(3), Drag_150(3), F)
            ElseIf FuelIndex = 1.5 Then
                ABFuelUsed = Drag_100(3) + ((Drag_150(3) - Drag_100(3)) * F)
            ElseIf FuelIndex > 1.5 And FuelIndex < 2 Then
                ABFuelUsed = Interpolate(1.5, 0.5, FuelIndex, Drag_100(3), Drag_150(3), Drag_100(4), Drag_150(4), F)
            ElseIf FuelIndex = 2 Then
                ' At drag index 110, F = 0.2 and 380 + ((410 - 380) * 0.2) = 386.
                ABFuelUsed = Drag_100(4) + ((Drag_150(4) - Drag_100(4)) * F)
            ElseIf FuelIndex > 2 And FuelIndex < 2.5 Then
                ABFuelUsed = Interpolate(2, 0.5, FuelIndex, Drag_100(4), Drag_150(4), Drag_100(5), Drag_150(5), F)
            ElseIf FuelIndex = 2.5 Then
                ABFuelUsed = Drag_100(5) + ((Drag_150(5) - Drag_100(5)) * F)
            ElseIf FuelIndex > 2.5 And FuelIndex < 3 Then
                ABFuelUsed = Interpolate(2.5, 0.5, FuelIndex, Drag_100(5), Drag_150(5), Drag_100(6), Drag_150(6), F)
            ElseIf FuelIndex = 3 Then
                ABFuelUsed = Drag_100(6) + ((Drag_150(6) - Drag_100(6)) * F)
            ElseIf FuelIndex > 3 And FuelIndex < 3.5 Then
                ABFuelUsed = Interpolate(3, 0.5, FuelIndex, Drag_100(6), Drag_150(6), Drag_100(7), Drag_150(7), F)
            ElseIf FuelIndex = 3.5 Then
                ABFuelUsed = Drag_100(7) + ((Drag_150(7) - Drag_100(7)) * F)
            ElseIf FuelIndex > 3.5 And FuelIndex < 4 Then
                ABFuelUsed = Interpolate(3.5, 0.5, FuelIndex, Drag_100(7), Drag_150(7), Drag_100(8), Drag_150(8), F)
            ElseIf FuelIndex = 4 Then
                ' At drag index 140, F = 0.8 and 685 + ((755 - 685) * 0.8) = 741.
                ABFuelUsed = Drag_100(8) + ((Drag_150(8) - Drag_100(8)) * F)
            ElseIf FuelIndex > 4 And FuelIndex < 4.5 Then
                ABFuelUsed = Interpolate(4, 0.5, FuelIndex, Drag_100(8), Drag_150(8), Drag_100(9), Drag_150(9), F)
            ElseIf FuelIndex = 4.5 Then
                ABFuelUsed = Drag_100(9) + ((Drag_150(9) - Drag_100(9)) * F)
            ElseIf FuelIndex > 4.5 And FuelIndex < 5 Then
                ABFuelUsed = Interpolate(4.5, 0.5, FuelIndex, Drag_100(9), Drag_150(9), Drag_100(10), Drag_150(10), F)
            ElseIf FuelIndex = 5 Then
                ABFuelUsed = Drag_100(10) + ((Drag_150(10) - Drag_100(10)) * F)
            ElseIf FuelIndex > 5 And FuelIndex < 5.5 Then
                ABFuelUsed = Interpolate(5, 0.5, FuelIndex, Drag_100(10), Drag_150(10), Drag_100(11), Drag_150(11), F)
            ElseIf FuelIndex = 5.5 Then
                ABFuelUsed = Drag_100(11) + ((Drag_150(11) - Drag_100(11)) * F)
            ElseIf FuelIndex > 5.5 And FuelIndex < 6 Then
                ABFuelUsed = Interpolate(5.5, 0.5, FuelIndex, Drag_100(11), Drag_150(11), Drag_100(12), Drag_150(12), F)
            ElseIf FuelIndex = 6 Then
                ' At drag index 125, 995 + ((1120 - 995) * 0.5) = 1057.5, which rounds to the even
                ' 1058.
                ABFuelUsed = Drag_100(12) + ((Drag_150(12) - Drag_100(12)) * F)
            ElseIf FuelIndex > 6 And FuelIndex < 6.5 Then
                ABFuelUsed = Interpolate(6, 0.5, FuelIndex, Drag_100(12), Drag_150(12), Drag_100(13), Drag_150(13), F)
            ElseIf FuelIndex = 6.5 Then
                ABFuelUsed = Drag_100(13) + ((Drag_150(13) - Drag_100(13)) * F)
            ElseIf FuelIndex > 6.5 And FuelIndex < 7 Then
                ABFuelUsed = Interpolate(6.5, 0.5, FuelIndex, Drag_100(13), Drag_150(13), Drag_100(14), Drag_150(14), F)
            ElseIf FuelIndex = 7 Then
                ABFuelUsed = Drag_100(14) + ((Drag_150(14) - Drag_100(14)) * F)
            ElseIf FuelIndex > 7 And FuelIndex < 7.5 Then
                ABFuelUsed = Interpolate(7, 0.5, FuelIndex, Drag_100(14), Drag_150(14), Drag_100(15), Drag_150(15), F)
            ElseIf FuelIndex = 7.5 Then
                ABFuelUsed = Drag_100(15) + ((Drag_150(15) - Drag_100(15)) * F)
            ElseIf FuelIndex > 7.5 And FuelIndex < 8 Then
                ABFuelUsed = Interpolate(7.5, 0.5, FuelIndex, Drag_100(15), Drag_150(15), Drag_100(16), Drag_150(16), F)
            ElseIf FuelIndex = 8 Then
                ABFuelUsed = Drag_100(16) + ((Drag_150(16) - Drag_100(16)) * F)
            ElseIf FuelIndex > 8 And FuelIndex < 8.5 Then
                ABFuelUsed = Interpolate(8, 0.5, FuelIndex, Drag_100(16), Drag_150(16), Drag_100(17), Drag_150(17), F)
            ElseIf FuelIndex = 8.5 Then
                ABFuelUsed = Drag_100(17) + ((Drag_150(17) - Drag_100(17)) * F)
            ElseIf FuelIndex > 8.5 And FuelIndex < 9 Then
                ABFuelUsed = Interpolate(8.5, 0.5, FuelIndex, Drag_100(17), Drag_150(17), Drag_100(18), Drag_150(18), F)
            ElseIf FuelIndex = 9 Then
                ' At drag index 110, 1500 + ((1720 - 1500) * 0.2) = 1544.
                ABFuelUsed = Drag_100(18) + ((Drag_150(18) - Drag_100(18)) * F)
            ElseIf FuelIndex > 9 And FuelIndex < 9.5 Then
                ABFuelUsed = Interpolate(9, 0.5, FuelIndex, Drag_100(18), Drag_150(18), Drag_100(19), Drag_150(19), F)
            ElseIf FuelIndex = 9.5 Then
                ABFuelUsed = Drag_100(19) + ((Drag_150(19) - Drag_100(19)) * F)
            ElseIf FuelIndex > 9.5 And FuelIndex < 10 Then
                ABFuelUsed = Interpolate(9.5, 0.5, FuelIndex, Drag_100(19), Drag_150(19), Drag_100(20), Drag_150(20), F)
            ElseIf FuelIndex = 10 Then
                ABFuelUsed = Drag_100(20) + ((Drag_150(20) - Drag_100(20)) * F)
            ElseIf FuelIndex > 10 And FuelIndex < 10.5 Then
                ABFuelUsed = Interpolate(10, 0.5, FuelIndex, Drag_100(20), Drag_150(20), Drag_100(21), Drag_150(21), F)
            ElseIf FuelIndex = 10.5 Then
                ABFuelUsed = Drag_100(21) + ((Drag_150(21) - Drag_100(21)) * F)
            ElseIf FuelIndex > 10.5 And FuelIndex < 11 Then
                ABFuelUsed = Interpolate(10.5, 0.5, FuelIndex, Drag_100(21), Drag_150(21), Drag_100(22), Drag_150(22), F)
            ElseIf FuelIndex = 11 Then
                ' At drag index 125, 1850 + ((2163 - 1850) * 0.5) = 2006.5, which is assigned as
                ' the even 2006.
                ABFuelUsed = Drag_100(22) + ((Drag_150(22) - Drag_100(22)) * F)
            ElseIf FuelIndex > 11 And FuelIndex < 11.5 Then
                ABFuelUsed = Interpolate(11, 0.5, FuelIndex, Drag_100(22), Drag_150(22), Drag_100(23), Drag_150(23), F)
            ElseIf FuelIndex = 11.5 Then
                ABFuelUsed = Drag_100(23) + ((Drag_150(23) - Drag_100(23)) * F)
            ElseIf FuelIndex > 11.5 And FuelIndex < 12 Then
                ABFuelUsed = Interpolate(11.5, 0.5, FuelIndex, Drag_100(23), Drag_150(23), Drag_100(24), Drag_150(24), F)
            ElseIf FuelIndex = 12 Then
                ' Drag index 120 at fuel index 12: 2040 + ((2405 - 2040) * 0.4) = 2186.
                ABFuelUsed = Drag_100(24) + ((Drag_150(24) - Drag_100(24)) * F)
            ElseIf FuelIndex > 12 And FuelIndex < 12.5 Then
                ABFuelUsed = Interpolate(12, 0.5, FuelIndex, Drag_100(24), Drag_150(24), Drag_100(25), Drag_150(25), F)
            ElseIf FuelIndex = 12.5 Then
                ABFuelUsed = Drag_100(25) + ((Drag_150(25) - Drag_100(25)) * F)
            ElseIf FuelIndex > 12.5 And FuelIndex < 13 Then
                ABFuelUsed = Interpolate(12.5, 0.5, FuelIndex, Drag_100(25), Drag_150(25), Drag_100(26), Drag_150(26), F)
            ElseIf FuelIndex = 13 Then
                ' At fuel index 13 the two rows are 455 apart, the widest gap in this band,
                ' because the drag 150 row jumps to 2695 there. Drag index 140 gives 2240 + 364 =
                ' 2604.
                ABFuelUsed = Drag_100(26) + ((Drag_150(26) - Drag_100(26)) * F)
            ElseIf FuelIndex > 13 And FuelIndex < 13.5 Then
                ABFuelUsed = Interpolate(13, 0.5, FuelIndex, Drag_100(26), Drag_150(26), Drag_100(27), Drag_150(27), F)
            ElseIf FuelIndex = 13.5 Then
                ABFuelUsed = Drag_100(27) + ((Drag_150(27) - Drag_100(27)) * F)
            ElseIf FuelIndex > 13.5 And FuelIndex < 14 Then
                ABFuelUsed = Interpolate(13.5, 0.5, FuelIndex, Drag_100(27), Drag_150(27), Drag_100(28), Drag_150(28), F)
            ElseIf FuelIndex = 14 Then
                ' At drag index 110, 2440 + ((2695 - 2440) * 0.2) = 2491.
                ABFuelUsed = Drag_100(28) + ((Drag_150(28) - Drag_100(28)) * F)
            ElseIf FuelIndex > 14 And FuelIndex < 14.5 Then
                ABFuelUsed = Interpolate(14, 0.5, FuelIndex, Drag_100(28), Drag_150(28), Drag_100(29), Drag_150(29), F)
            ElseIf FuelIndex = 14.5 Then
                ABFuelUsed = Drag_100(29) + ((Drag_150(29) - Drag_100(29)) * F)
            ElseIf FuelIndex > 14.5 And FuelIndex < 15 Then
                ' The last step passes 2570 and 2695 for fuel index 14.5, and 2700 and 2695 for
                ' fuel index 15. The drag 150 side is the same at both ends.
                ABFuelUsed = Interpolate(14.5, 0.5, FuelIndex, Drag_100(29), Drag_150(29), Drag_100(30), Drag_150(30), F)
            ElseIf FuelIndex = 15 Then
                ' At fuel index 15 the drag 100 entry (2700) is above the drag 150 entry (2695),
                ' so here the figure falls slightly as drag rises: drag index 120 gives 2700 +
                ' ((2695 - 2700) * 0.4) = 2698.
                ABFuelUsed = Drag_100(30) + ((Drag_150(30) - Drag_100(30)) * F)
            End If
            '**************
        ElseIf DragIndex = 150 Then
            ' At a drag index of exactly 150, only the Drag_150 row is used.
            If FuelIndex = 0 Then
                ABFuelUsed = Drag_150(0)
            ElseIf FuelIndex > 0 And FuelIndex < 0.5 Then
                F = (FuelIndex - 0) / 0.5
                ' FuelIndex 0.25 gives F = 0.5 and 113 * 0.5 = 56.5. This is assigned as the even
                ' 56.
                ABFuelUsed = Drag_150(0) - ((Drag_150(0) - Drag_150(1)) * F)
            ElseIf FuelIndex = 0.5 Then
                ABFuelUsed = Drag_150(1)
            ElseIf FuelIndex > 0.5 And FuelIndex < 1 Then
                F = (FuelIndex - 0.5) / 0.5
                ABFuelUsed = Drag_150(1) - ((Drag_150(1) - Drag_150(2)) * F)
            ElseIf FuelIndex = 1 Then
                ABFuelUsed = Drag_150(2)
            ElseIf FuelIndex > 1 And FuelIndex < 1.5 Then
                F = (FuelIndex - 1) / 0.5
                ' The drag 150 row climbs 93 here, from 225 to 318. FuelIndex 1.25 gives 271.5,
                ' which rounds to the even 272.
                ABFuelUsed = Drag_150(2) - ((Drag_150(2) - Drag_150(3)) * F)
            ElseIf FuelIndex = 1.5 Then
                ABFuelUsed = Drag_150(3)
            ElseIf FuelIndex > 1.5 And FuelIndex < 2 Then
                F = (FuelIndex - 1.5) / 0.5
                ABFuelUsed = Drag_150(3) - ((Drag_150(3) - Drag_150(4)) * F)
            ElseIf FuelIndex = 2 Then
                ABFuelUsed = Drag_150(4)
            ElseIf FuelIndex > 2 And FuelIndex < 2.5 Then
                F = (FuelIndex - 2) / 0.5
                ABFuelUsed = Drag_150(4) - ((Drag_150(4) - Drag_150(5)) * F)
            ElseIf FuelIndex = 2.5 Then
                ABFuelUsed = Drag_150(5)
            ElseIf FuelIndex > 2.5 And FuelIndex < 3 Then
                F = (FuelIndex - 2.5) / 0.5
                ' From 490 to 570 is 80. FuelIndex 2.75 gives 490 + 40 = 530.
                ABFuelUsed = Drag_150(5) - ((Drag_150(5) - Drag_150(6)) * F)
            ElseIf FuelIndex = 3 Then
                ABFuelUsed = Drag_150(6)
            ElseIf FuelIndex > 3 And FuelIndex < 3.5 Then
                F = (FuelIndex - 3) / 0.5
                ABFuelUsed = Drag_150(6) - ((Drag_150(6) - Drag_150(7)) * F)
            ElseIf FuelIndex = 3.5 Then
                ABFuelUsed = Drag_150(7)
            ElseIf FuelIndex > 3.5 And FuelIndex < 4 Then
                F = (FuelIndex - 3.5) / 0.5
                ABFuelUsed = Drag_150(7) - ((Drag_150(7) - Drag_150(8)) * F)
            ElseIf FuelIndex = 4 Then
                ABFuelUsed = Drag_150(8)
            ElseIf FuelIndex > 4 And FuelIndex < 4.5 Then
                F = (FuelIndex - 4) / 0.5
                ABFuelUsed = Drag_150(8) - ((Drag_150(8) - Drag_150(9)) * F)
            ElseIf FuelIndex = 4.5 Then
                ABFuelUsed = Drag_150(9)
            ElseIf FuelIndex > 4.5 And FuelIndex < 5 Then
                F = (FuelIndex - 4.5) / 0.5
                ABFuelUsed = Drag_150(9) - ((Drag_150(9) - Drag_150(10)) * F)
            ElseIf FuelIndex = 5 Then
                ABFuelUsed = Drag_150(10)
            ElseIf FuelIndex > 5 And FuelIndex < 5.5 Then
                F = (FuelIndex - 5) / 0.5
                ' From 930 to 1025 is 95. FuelIndex 5.25 gives 977.5, which is assigned as the
                ' even 978.
                ABFuelUsed = Drag_150(10) - ((Drag_150(10) - Drag_150(11)) * F)
            ElseIf FuelIndex = 5.5 Then
                ABFuelUsed = Drag_150(11)
            ElseIf FuelIndex > 5.5 And FuelIndex < 6 Then
                F = (FuelIndex - 5.5) / 0.5
                ABFuelUsed = Drag_150(11) - ((Drag_150(11) - Drag_150(12)) * F)
            ElseIf FuelIndex = 6 Then
                ABFuelUsed = Drag_150(12)
            ElseIf FuelIndex > 6 And FuelIndex < 6.5 Then
                F = (FuelIndex - 6) / 0.5
                ABFuelUsed = Drag_150(12) - ((Drag_150(12) - Drag_150(13)) * F)
            ElseIf FuelIndex = 6.5 Then
                ABFuelUsed = Drag_150(13)
            ElseIf FuelIndex > 6.5 And FuelIndex < 7 Then
                F = (FuelIndex - 6.5) / 0.5
                ABFuelUsed = Drag_150(13) - ((Drag_150(13) - Drag_150(14)) * F)
            ElseIf FuelIndex = 7 Then
                ABFuelUsed = Drag_150(14)
            ElseIf FuelIndex > 7 And FuelIndex < 7.5 Then
                F = (FuelIndex - 7) / 0.5
                ABFuelUsed = Drag_150(14) - ((Drag_150(14) - Drag_150(15)) * F)
            ElseIf FuelIndex = 7.5 Then
                ABFuelUsed = Drag_150(15)
            ElseIf FuelIndex > 7.5 And FuelIndex < 8 Then
                F = (FuelIndex - 7.5) / 0.5
                ABFuelUsed = Drag_150(15) - ((Drag_150(15) - Drag_150(16)) * F)
            ElseIf FuelIndex = 8 Then
                ABFuelUsed = Drag_150(16)
            ElseIf FuelIndex > 8 And FuelIndex < 8.5 Then
                F = (FuelIndex - 8) / 0.5
                ' From 1508 to 1614 is 106. FuelIndex 8.25 gives 1508 + 53 = 1561.
                ABFuelUsed = Drag_150(16) - ((Drag_150(16) - Drag_150(17)) * F)
            ElseIf FuelIndex = 8.5 Then
                ABFuelUsed = Drag_150(17)
            ElseIf FuelIndex > 8.5 And FuelIndex < 9 Then
                F = (FuelIndex - 8.5) / 0.5
                ABFuelUsed = Drag_150(17) - ((Drag_150(17) - Drag_150(18)) * F)
            ElseIf FuelIndex = 9 Then
                ABFuelUsed = Drag_150(18)
            ElseIf FuelIndex > 9 And FuelIndex < 9.5 Then
                F = (FuelIndex - 9) / 0.5
                ABFuelUsed = Drag_150(18) - ((Drag_150(18) - Drag_150(19)) * F)
            ElseIf FuelIndex = 9.5 Then
                ABFuelUsed = Drag_150(19)
            ElseIf FuelIndex > 9.5 And FuelIndex < 10 Then
                F = (FuelIndex - 9.5) / 0.5
                ABFuelUsed = Drag_150(19) - ((Drag_150(19) - Drag_150(20)) * F)
            ElseIf FuelIndex = 10 Then
                ABFuelUsed = Drag_150(20)
            ElseIf FuelIndex > 10 And FuelIndex < 10.5 Then
                F = (FuelIndex - 10) / 0.5
                ABFuelUsed = Drag_150(20) - ((Drag_150(20) - Drag_150(21)) * F)
            ElseIf FuelIndex = 10.5 Then
                ABFuelUsed = Drag_150(21)
            ElseIf FuelIndex > 10.5 And FuelIndex < 11 Then
                F = (FuelIndex - 10.5) / 0.5
                ' From 2048 to 2163 is 115. FuelIndex 10.75 gives 2105.5, which rounds to the even
                ' 2106.
                ABFuelUsed = Drag_150(21) - ((Drag_150(21) - Drag_150(22)) * F)
            ElseIf FuelIndex = 11 Then
                ABFuelUsed = Drag_150(22)
            ElseIf FuelIndex > 11 And FuelIndex < 11.5 Then
                F = (FuelIndex - 11) / 0.5
                ABFuelUsed = Drag_150(22) - ((Drag_150(22) - Drag_150(23)) * F)
            ElseIf FuelIndex = 11.5 Then
                ABFuelUsed = Drag_150(23)
            ElseIf FuelIndex > 11.5 And FuelIndex < 12 Then
                F = (FuelIndex - 11.5) / 0.5
                ABFuelUsed = Drag_150(23) - ((Drag_150(23) - Drag_150(24)) * F)
            ElseIf FuelIndex = 12 Then
                ABFuelUsed = Drag_150(24)
            ElseIf FuelIndex > 12 And FuelIndex < 12.5 Then
                F = (FuelIndex - 12) / 0.5
                ' From 2405 to 2550 is 145. FuelIndex 12.25 gives 2477.5, which is assigned as the
                ' even 2478.
                ABFuelUsed = Drag_150(24) - ((Drag_150(24) - Drag_150(25)) * F)
            ElseIf FuelIndex = 12.5 Then
                ABFuelUsed = Drag_150(25)
            ElseIf FuelIndex > 12.5 And FuelIndex < 13 Then
                F = (FuelIndex - 12.5) / 0.5
                ' This is the last rising step of the Drag_150 row. FuelIndex 12.75 gives F = 0.5,
                ' and 2550 + 72.5 = 2622.5, which is assigned as the even neighbour 2622.
                ABFuelUsed = Drag_150(25) - ((Drag_150(25) - Drag_150(26)) * F)
            ElseIf FuelIndex = 13 Then
                ' From fuel index 13 up to 15, every branch of this section returns 2695, because
                ' the neighbouring entries are equal.
                ABFuelUsed = Drag_150(26)
            ElseIf FuelIndex > 13 And FuelIndex < 13.5 Then
                F = (FuelIndex - 13) / 0.5
                ABFuelUsed = Drag_150(26) - ((Drag_150(26) - Drag_150(27)) * F)
            ElseIf FuelIndex = 13.5 Then
                ABFuelUsed = Drag_150(27)
            ElseIf FuelIndex > 13.5 And FuelIndex < 14 Then
                F = (FuelIndex - 13.5) / 0.5
                ABFuelUsed = Drag_150(27) - ((Drag_150(27) - Drag_150(28)) * F)
            ElseIf FuelIndex = 14 Then
                ABFuelUsed = Drag_150(28)
            ElseIf FuelIndex > 14 And FuelIndex < 14.5 Then
                F = (FuelIndex - 14) / 0.5
                ABFuelUsed = Drag_150(28) - ((Drag_150(28) - Drag_150(29)) * F)
            ElseIf FuelIndex = 14.5 Then
                ABFuelUsed = Drag_150(29)
            ElseIf FuelIndex > 14.5 And FuelIndex < 15 Then
                F = (FuelIndex - 14.5) / 0.5
                ABFuelUsed = Drag_150(29) - ((Drag_150(29) - Drag_150(30)) * F)
            ElseIf FuelIndex = 15 Then
                ' Fuel index 15 gives 2695. With ISA_Dev -2, the later correction gives 2695 +
                ' (26.95 * -1) = 2668.05, which is assigned as 2668.
                ABFuelUsed = Drag_150(30)
            End If
        ElseIf DragIndex > 150 And DragIndex < 200 Then
            'complete interpolation
            F = (DragIndex - 150) / 50
            ' F = (DragIndex - 150) / 50, so drag index 175 gives 0.5.
            If FuelIndex = 0 Then
                ABFuelUsed = Drag_150(0)
            ElseIf FuelIndex > 0 And FuelIndex < 0.5 Then
                ' For this first step the lower pair is 0 and 0, and the upper pair at fuel index
                ' 0.5 is 113 and 125. As in the other 50-wide bands, F moves in steps of 0.02.
                ABFuelUsed = Interpolate(0, 0.5, FuelIndex, Drag_150(0), Drag_200(0), Drag_150(1), Drag_200(1), F)
            ElseIf FuelIndex = 0.5 Then
                ' At drag index 160, F = 0.2 and 113 + (12 * 0.2) = 115.4, which is assigned as
                ' 115.
                ABFuelUsed = Drag_150(1) + ((Drag_200(1) - Drag_150(1)) * F)
            ElseIf FuelIndex > 0.5 And FuelIndex < 1 Then
                ABFuelUsed = Interpolate(0.5, 0.5, FuelIndex, Drag_150(1), Drag_200(1), Drag_150(2), Drag_200(2), F)
            ElseIf FuelIndex = 1 Then
                ABFuelUsed = Drag_150(2) + ((Drag_200(2) - Drag_150(2)) * F)
            ElseIf FuelIndex > 1 And FuelIndex < 1.5 Then
                ABFuelUsed = Interpolate(1, 0.5, FuelIndex, Drag_150(2), Drag_200(2), Drag_150(3), Drag_200(3), F)
            ElseIf FuelIndex = 1.5 Then
                ABFuelUsed = Drag_150(3) + ((Drag_200(3) - Drag_150(3)) * F)
            ElseIf FuelIndex > 1.5 And FuelIndex < 2 Then
                ABFuelUsed = Interpolate(1.5, 0.5, FuelIndex, Drag_150(3), Drag_200(3), Drag_150(4), Drag_200(4), F)
            ElseIf FuelIndex = 2 Then
                ' At drag index 190, F = 0.8 and 410 + ((440 - 410) * 0.8) = 434.
                ABFuelUsed = Drag_150(4) + ((Drag_200(4) - Drag_150(4)) * F)
            ElseIf FuelIndex > 2 And FuelIndex < 2.5 Then
                ABFuelUsed = Interpolate(2, 0.5, FuelIndex, Drag_150(4), Drag_200(4), Drag_150(5), Drag_200(5), F)
            ElseIf FuelIndex = 2.5 Then
                ABFuelUsed = Drag_150(5) + ((Drag_200(5) - Drag_150(5)) * F)
            ElseIf FuelIndex > 2.5 And FuelIndex < 3 Then
                ABFuelUsed = Interpolate(2.5, 0.5, FuelIndex, Drag_150(5), Drag_200(5), Drag_150(6), Drag_200(6), F)
            ElseIf FuelIndex = 3 Then
                ABFuelUsed = Drag_150(6) + ((Drag_200(6) - Drag_150(6)) * F)
            ElseIf FuelIndex > 3 And FuelIndex < 3.5 Then
                ABFuelUsed = Interpolate(3, 0.5, FuelIndex, Drag_150(6), Drag_200(6), Drag_150(7), Drag_200(7), F)
            ElseIf FuelIndex = 3.5 Then
                ABFuelUsed = Drag_150(7) + ((Drag_200(7) - Drag_150(7)) * F)
            ElseIf FuelIndex > 3.5 And FuelIndex < 4 Then
                ABFuelUsed = Interpolate(3.5, 0.5, FuelIndex, Drag_150(7), Drag_200(7), Drag_150(8), Drag_200(8), F)
            ElseIf FuelIndex = 4 Then
                ' At drag index 175, 755 + ((825 - 755) * 0.5) = 790.
                ABFuelUsed = Drag_150(8) + ((Drag_200(8) - Drag_150(8)) * F)
            ElseIf FuelIndex > 4 And FuelIndex < 4.5 Then
                ABFuelUsed = Interpolate(4, 0.5, FuelIndex, Drag_150(8), Drag_200(8), Drag_150(9), Drag_200(9), F)
            ElseIf FuelIndex = 4.5 Then
                ABFuelUsed = Drag_150(9) + ((Drag_200(9) - Drag_150(9)) * F)
            ElseIf FuelIndex > 4.5 And FuelIndex < 5 Then
                ABFuelUsed = Interpolate(4.5, 0.5, FuelIndex, Drag_150(9), Drag_200(9), Drag_150(10), Drag_200(10), F)
            ElseIf FuelIndex = 5 Then
                ABFuelUsed = Drag_150(10) + ((Drag_200(10) - Drag_150(10)) * F)
            ElseIf FuelIndex > 5 And FuelIndex < 5.5 Then
                ABFuelUsed = Interpolate(5, 0.5, FuelIndex, Drag_150(10), Drag_200(10), Drag_150(11), Drag_200(11), F)
            ElseIf FuelIndex = 5.5 Then
                ABFuelUsed = Drag_150(11) + ((Drag_200(11) - Drag_150(11)) * F)
            ElseIf FuelIndex > 5.5 And FuelIndex < 6 Then
                ABFuelUsed = Interpolate(5.5, 0.5, FuelIndex, Drag_150(11), Drag_200(11), Drag_150(12), Drag_200(12), F)
            ElseIf FuelIndex = 6 Then
                ' Drag index 175 at fuel index 6: 1120 + ((1245 - 1120) * 0.5) = 1182.5, returned
                ' as 1182 because halves round to even.
                ABFuelUsed = Drag_150(12) + ((Drag_200(12) - Drag_150(12)) * F)
            ElseIf FuelIndex > 6 And FuelIndex < 6.5 Then
                ABFuelUsed = Interpolate(6, 0.5, FuelIndex, Drag_150(12), Drag_200(12), Drag_150(13), Drag_200(13), F)
            ElseIf FuelIndex = 6.5 Then
                ABFuelUsed = Drag_150(13) + ((Drag_200(13) - Drag_150(13)) * F)
            ElseIf FuelIndex > 6.5 And FuelIndex < 7 Then
                ABFuelUsed = Interpolate(6.5, 0.5, FuelIndex, Drag_150(13), Drag_200(13), Drag_150(14), Drag_200(14), F)
            ElseIf FuelIndex = 7 Then
                ABFuelUsed = Drag_150(14) + ((Drag_200(14) - Drag_150(14)) * F)
            ElseIf FuelIndex > 7 And FuelIndex < 7.5 Then
                ABFuelUsed = Interpolate(7, 0.5, FuelIndex, Drag_150(14), Drag_200(14), Drag_150(15), Drag_200(15), F)
            ElseIf FuelIndex = 7.5 Then
                ABFuelUsed = Drag_150(15) + ((Drag_200(15) - Drag_150(15)) * F)
            ElseIf FuelIndex > 7.5 And FuelIndex < 8 Then
                ABFuelUsed = Interpolate(7.5, 0.5, FuelIndex, Drag_150(15), Drag_200(15), Drag_150(16), Drag_200(16), F)
            ElseIf FuelIndex = 8 Then
                ' At drag index 160, 1508 + ((1695 - 1508) * 0.2) = 1545.4, which is assigned as
                ' 1545.
                ABFuelUsed = Drag_150(16) + ((Drag_200(16) - Drag_150(16)) * F)
            ElseIf FuelIndex > 8 And FuelIndex < 8.5 Then
                ABFuelUsed = Interpolate(8, 0.5, FuelIndex, Drag_150(16), Drag_200(16), Drag_150(17), Drag_200(17), F)
            ElseIf FuelIndex = 8.5 Then
                ABFuelUsed = Drag_150(17) + ((Drag_200(17) - Drag_150(17)) * F)
            ElseIf FuelIndex > 8.5 And FuelIndex < 9 Then
                ABFuelUsed = Interpolate(8.5, 0.5, FuelIndex, Drag_150(17), Drag_200(17), Drag_150(18), Drag_200(18), F)
            ElseIf FuelIndex = 9 Then
                ABFuelUsed = Drag_150(18) + ((Drag_200(18) - Drag_150(18)) * F)
            ElseIf FuelIndex > 9 And FuelIndex < 9.5 Then
                ABFuelUsed = Interpolate(9, 0.5, FuelIndex, Drag_150(18), Drag_200(18), Drag_150(19), Drag_200(19), F)
            ElseIf FuelIndex = 9.5 Then
                ABFuelUsed = Drag_150(19) + ((Drag_200(19) - Drag_150(19)) * F)
            ElseIf FuelIndex > 9.5 And FuelIndex < 10 Then
                ABFuelUsed = Interpolate(9.5, 0.5, FuelIndex, Drag_150(19), Drag_200(19), Drag_150(20), Drag_200(20), F)
            ElseIf FuelIndex = 10 Then
                ' At drag index 190, 1933 + ((2190 - 1933) * 0.8) = 2138.6, which is assigned as
                ' 2139.
                ABFuelUsed = Drag_150(20) + ((Drag_200(20) - Drag_150(20)) * F)
            ElseIf FuelIndex > 10 And FuelIndex < 10.5 Then
                ABFuelUsed = Interpolate(10, 0.5, FuelIndex, Drag_150(20), Drag_200(20), Drag_150(21), Drag_200(21), F)
            ElseIf FuelIndex = 10.5 Then
                ABFuelUsed = Drag_150(21) + ((Drag_200(21) - Drag_150(21)) * F)
            ElseIf FuelIndex > 10.5 And FuelIndex < 11 Then
                ABFuelUsed = Interpolate(10.5, 0.5, FuelIndex, Drag_150(21), Drag_200(21), Drag_150(22), Drag_200(22), F)
            ElseIf FuelIndex = 11 Then
                ABFuelUsed = Drag_150(22) + ((Drag_200(22) - Drag_150(22)) * F)
            ElseIf FuelIndex > 11 And FuelIndex < 11.5 Then
                ABFuelUsed = Interpolate(11, 0.5, FuelIndex, Drag_150(22), Drag_200(22), Drag_150(23), Drag_200(23), F)
            ElseIf FuelIndex = 11.5 Then
                ABFuelUsed = Drag_150(23) + ((Drag_200(23) - Drag_150(23)) * F)
            ElseIf FuelIndex > 11.5 And FuelIndex < 12 Then
                ABFuelUsed = Interpolate(11.5, 0.5, FuelIndex, Drag_150(23), Drag_200(23), Drag_150(24), Drag_200(24), F)
            ElseIf FuelIndex = 12 Then
                ' At drag index 175, 2405 + ((2770 - 2405) * 0.5) = 2587.5, which rounds to the
                ' even 2588.
                ABFuelUsed = Drag_150(24) + ((Drag_200(24) - Drag_150(24)) * F)
            ElseIf FuelIndex > 12 And FuelIndex < 12.5 Then
                ABFuelUsed = Interpolate(12, 0.5, FuelIndex, Drag_150(24), Drag_200(24), Drag_150(25), Drag_200(25), F)
            ElseIf FuelIndex = 12.5 Then
                ABFuelUsed = Drag_150(25) + ((Drag_200(25) - Drag_150(25)) * F)
            ElseIf FuelIndex > 12.5 And FuelIndex < 13 Then
                ABFuelUsed = Interpolate(12.5, 0.5, FuelIndex, Drag_150(25), Drag_200(25), Drag_150(26), Drag_200(26), F)
            ElseIf FuelIndex = 13 Then
                ' From fuel index 13 upward both rows are flat, so every fuel index from 13 to 15
                ' gives the same figure for a given drag index. At drag index 175: 2695 + ((3150 -
                ' 2695) * 0.5) = 2922.5, returned as 2922.
                ABFuelUsed = Drag_150(26) + ((Drag_200(26) - Drag_150(26)) * F)
            ElseIf FuelIndex > 13 And FuelIndex < 13.5 Then
                ABFuelUsed = Interpolate(13, 0.5, FuelIndex, Drag_150(26), Drag_200(26), Drag_150(27), Drag_200(27), F)
            ElseIf FuelIndex = 13.5 Then
                ABFuelUsed = Drag_150(27) + ((Drag_200(27) - Drag_150(27)) * F)
            ElseIf FuelIndex > 13.5 And FuelIndex < 14 Then
                ABFuelUsed = Interpolate(13.5, 0.5, FuelIndex, Drag_150(27), Drag_200(27), Drag_150(28), Drag_200(28), F)
            ElseIf FuelIndex = 14 Then
                ABFuelUsed = Drag_150(28) + ((Drag_200(28) - Drag_150(28)) * F)
            ElseIf FuelIndex > 14 And FuelIndex < 14.5 Then
                ABFuelUsed = Interpolate(14, 0.5, FuelIndex, Drag_150(28), Drag_200(28), Drag_150(29), Drag_200(29), F)
            ElseIf FuelIndex = 14.5 Then
                ABFuelUsed = Drag_150(29) + ((Drag_200(29) - Drag_150(29)) * F)
            ElseIf FuelIndex > 14.5 And FuelIndex < 15 Then
                ABFuelUsed = Interpolate(14.5, 0.5, FuelIndex, Drag_150(29), Drag_200(29), Drag_150(30), Drag_200(30), F)
            ElseIf FuelIndex = 15 Then
                ' At drag index 160, 2695 + ((3150 - 2695) * 0.2) = 2786.
                ABFuelUsed = Drag_150(30) + ((Drag_200(30) - Drag_150(30)) * F)
            End If
            '*******************************
        ElseIf DragIndex = 200 Then
            ' At a drag index of exactly 200, only the Drag_200 row is used.
            If FuelIndex = 0 Then
                ABFuelUsed = Drag_200(0)
            ElseIf FuelIndex > 0 And FuelIndex < 0.5 Then
                F = (FuelIndex - 0) / 0.5
                ' FuelIndex 0.25 gives F = 0.5 and 125 * 0.5 = 62.5. This is assigned as the even
                ' 62.
                ABFuelUsed = Drag_200(0) - ((Drag_200(0) - Drag_200(1)) * F)
            ElseIf FuelIndex = 0.5 Then
                ABFuelUsed = Drag_200(1)
            ElseIf FuelIndex > 0.5 And FuelIndex < 1 Then
                F = (FuelIndex - 0.5) / 0.5
                ABFuelUsed = Drag_200(1) - ((Drag_200(1) - Drag_200(2)) * F)
            ElseIf FuelIndex = 1 Then
                ABFuelUsed = Drag_200(2)
            ElseIf FuelIndex > 1 And FuelIndex < 1.5 Then
                F = (FuelIndex - 1) / 0.5
                ' The drag 200 row climbs 95 here, from 250 to 345. FuelIndex 1.25 gives 297.5,
                ' which rounds to the even 298.
                ABFuelUsed = Drag_200(2) - ((Drag_200(2) - Drag_200(3)) * F)
            ElseIf FuelIndex = 1.5 Then
                ABFuelUsed = Drag_200(3)
            ElseIf FuelIndex > 1.5 And FuelIndex < 2 Then
                F = (FuelIndex - 1.5) / 0.5
                ABFuelUsed = Drag_200(3) - ((Drag_200(3) - Drag_200(4)) * F)
            ElseIf FuelIndex = 2 Then
                ABFuelUsed = Drag_200(4)
            ElseIf FuelIndex > 2 And FuelIndex < 2.5 Then
                F = (FuelIndex - 2) / 0.5
                ABFuelUsed = Drag_200(4) - ((Drag_200(4) - Drag_200(5)) * F)
            ElseIf FuelIndex = 2.5 Then
                ABFuelUsed = Drag_200(5)
            ElseIf FuelIndex > 2.5 And FuelIndex < 3 Then
                F = (FuelIndex - 2.5) / 0.5
                ' From 535 to 630 is 95. FuelIndex 2.75 gives 582.5, which is assigned as the even
                ' 582.
                ABFuelUsed = Drag_200(5) - ((Drag_200(5) - Drag_200(6)) * F)
            ElseIf FuelIndex = 3 Then
                ABFuelUsed = Drag_200(6)
            ElseIf FuelIndex > 3 And FuelIndex < 3.5 Then
                F = (FuelIndex - 3) / 0.5
                ABFuelUsed = Drag_200(6) - ((Drag_200(6) - Drag_200(7)) * F)
            ElseIf FuelIndex = 3.5 Then
                ABFuelUsed = Drag_200(7)
            ElseIf FuelIndex > 3.5 And FuelIndex < 4 Then
                F = (FuelIndex - 3.5) / 0.5
                ABFuelUsed = Drag_200(7) - ((Drag_200(7) - Drag_200(8)) * F)
            ElseIf FuelIndex = 4 Then
                ABFuelUsed = Drag_200(8)
            ElseIf FuelIndex > 4 And FuelIndex < 4.5 Then
                F = (FuelIndex - 4) / 0.5
                ABFuelUsed = Drag_200(8) - ((Drag_200(8) - Drag_200(9)) * F)
            ElseIf FuelIndex = 4.5 Then
                ABFuelUsed = Drag_200(9)
            ElseIf FuelIndex > 4.5 And FuelIndex < 5 Then
                F = (FuelIndex - 4.5) / 0.5
                ABFuelUsed = Drag_200(9) - ((Drag_200(9) - Drag_200(10)) * F)
            ElseIf FuelIndex = 5 Then
                ABFuelUsed = Drag_200(10)
            ElseIf FuelIndex > 5 And FuelIndex < 5.5 Then
                F = (FuelIndex - 5) / 0.5
                ' From 1020 to 1133 is 113. FuelIndex 5.25 gives 1076.5, which is assigned as the
                ' even 1076.
                ABFuelUsed = Drag_200(10) - ((Drag_200(10) - Drag_200(11)) * F)
            ElseIf FuelIndex = 5.5 Then
                ABFuelUsed = Drag_200(11)
            ElseIf FuelIndex > 5.5 And FuelIndex < 6 Then
                F = (FuelIndex - 5.5) / 0.5
                ABFuelUsed = Drag_200(11) - ((Drag_200(11) - Drag_200(12)) * F)
            ElseIf FuelIndex = 6 Then
                ABFuelUsed = Drag_200(12)
            ElseIf FuelIndex > 6 And FuelIndex < 6.5 Then
                F = (FuelIndex - 6) / 0.5
                ABFuelUsed = Drag_200(12) - ((Drag_200(12) - Drag_200(13)) * F)
            ElseIf FuelIndex = 6.5 Then
                ABFuelUsed = Drag_200(13)
            ElseIf FuelIndex > 6.5 And FuelIndex < 7 Then
                F = (FuelIndex - 6.5) / 0.5
                ABFuelUsed = Drag_200(13) - ((Drag_200(13) - Drag_200(14)) * F)
            ElseIf FuelIndex = 7 Then
                ABFuelUsed = Drag_200(14)
            ElseIf FuelIndex > 7 And FuelIndex < 7.5 Then
                F = (FuelIndex - 7) / 0.5
                ABFuelUsed = Drag_200(14) - ((Drag_200(14) - Drag_200(15)) * F)
            ElseIf FuelIndex = 7.5 Then
                ABFuelUsed = Drag_200(15)
            ElseIf FuelIndex > 7.5 And FuelIndex < 8 Then
                F = (FuelIndex - 7.5) / 0.5
                ' From 1578 to 1695 is 117. FuelIndex 7.75 gives 1636.5, which rounds to the even
                ' 1636.
                ABFuelUsed = Drag_200(15) - ((Drag_200(15) - Drag_200(16)) * F)
            ElseIf FuelIndex = 8 Then
                ABFuelUsed = Drag_200(16)
            ElseIf FuelIndex > 8 And FuelIndex < 8.5 Then
                F = (FuelIndex - 8) / 0.5
                ABFuelUsed = Drag_200(16) - ((Drag_200(16) - Drag_200(17)) * F)
            ElseIf FuelIndex = 8.5 Then
                ABFuelUsed = Drag_200(17)
            ElseIf FuelIndex > 8.5 And FuelIndex < 9 Then
                F = (FuelIndex - 8.5) / 0.5
                ABFuelUsed = Drag_200(17) - ((Drag_200(17) - Drag_200(18)) * F)
            ElseIf FuelIndex = 9 Then
                ABFuelUsed = Drag_200(18)
            ElseIf FuelIndex > 9 And FuelIndex < 9.5 Then
                F = (FuelIndex - 9) / 0.5
                ABFuelUsed = Drag_200(18) - ((Drag_200(18) - Drag_200(19)) * F)
            ElseIf FuelIndex = 9.5 Then
                ABFuelUsed = Drag_200(19)
            ElseIf FuelIndex > 9.5 And FuelIndex < 10 Then
                F = (FuelIndex - 9.5) / 0.5
                ' From 2065 to 2190 is 125. FuelIndex 9.75 gives 2127.5, which rounds to the even
                ' 2128.
                ABFuelUsed = Drag_200(19) - ((Drag_200(19) - Drag_200(20)) * F)
            ElseIf FuelIndex = 10 Then
                ABFuelUsed = Drag_200(20)
            ElseIf FuelIndex > 10 And FuelIndex < 10.5 Then
                F = (FuelIndex - 10) / 0.5
                ABFuelUsed = Drag_200(20) - ((Drag_200(20) - Drag_200(21)) * F)
            ElseIf FuelIndex = 10.5 Then
                ABFuelUsed = Drag_200(21)
            ElseIf FuelIndex > 10.5 And FuelIndex < 11 Then
                F = (FuelIndex - 10.5) / 0.5
                ABFuelUsed = Drag_200(21) - ((Drag_200(21) - Drag_200(22)) * F)
            ElseIf FuelIndex = 11 Then
                ABFuelUsed = Drag_200(22)
            ElseIf FuelIndex > 11 And FuelIndex < 11.5 Then
                F = (FuelIndex - 11) / 0.5
                ABFuelUsed = Drag_200(22) - ((Drag_200(22) - Drag_200(23)) * F)
            ElseIf FuelIndex = 11.5 Then
                ABFuelUsed = Drag_200(23)
            ElseIf FuelIndex > 11.5 And FuelIndex < 12 Then
                F = (FuelIndex - 11.5) / 0.5
                ' From 2623 to 2770 is 147. FuelIndex 11.75 gives 2696.5, which is assigned as the
                ' even 2696.
                ABFuelUsed = Drag_200(23) - ((Drag_200(23) - Drag_200(24)) * F)
            ElseIf FuelIndex = 12 Then
                ABFuelUsed = Drag_200(24)
            ElseIf FuelIndex > 12 And FuelIndex < 12.5 Then
                F = (FuelIndex - 12) / 0.5
                ' From 2770 to 2960 is 190. Together with the step after it, this is the largest
                ' step in the row. FuelIndex 12.25 gives 2770 + 95 = 2865.
                ABFuelUsed = Drag_200(24) - ((Drag_200(24) - Drag_200(25)) * F)
            ElseIf FuelIndex = 12.5 Then
                ABFuelUsed = Drag_200(25)
            ElseIf FuelIndex > 12.5 And FuelIndex < 13 Then
                F = (FuelIndex - 12.5) / 0.5
                ' This is the last rising step of the Drag_200 row, from 2960 at fuel index 12.5
                ' to 3150 at 13.
                ABFuelUsed = Drag_200(25) - ((Drag_200(25) - Drag_200(26)) * F)
            ElseIf FuelIndex = 13 Then
                ' From fuel index 13 up to 15, every branch of this section returns 3150.
                ABFuelUsed = Drag_200(26)
            ElseIf FuelIndex > 13 And FuelIndex < 13.5 Then
                F = (FuelIndex - 13) / 0.5
                ABFuelUsed = Drag_200(26) - ((Drag_200(26) - Drag_200(27)) * F)
            ElseIf FuelIndex = 13.5 Then
                ABFuelUsed = Drag_200(27)
            ElseIf FuelIndex > 13.5 And FuelIndex < 14 Then
                F = (FuelIndex - 13.5) / 0.5
                ABFuelUsed = Drag_200(27) - ((Drag_200(27) - Drag_200(28)) * F)
            ElseIf FuelIndex = 14 Then
                ABFuelUsed = Drag_200(28)
            ElseIf FuelIndex > 14 And FuelIndex < 14.5 Then
                F = (FuelIndex - 14) / 0.5
                ABFuelUsed = Drag_200(28) - ((Drag_200(28) - Drag_200(29)) * F)
            ElseIf FuelIndex = 14.5 Then
                ABFuelUsed = Drag_200(29)
            ElseIf FuelIndex > 14.5 And FuelIndex < 15 Then
                F = (FuelIndex - 14.5) / 0.5
                ABFuelUsed = Drag_200(29) - ((Drag_200(29) - Drag_200(30)) * F)
            ElseIf FuelIndex = 15 Then
                ' Fuel index 15 gives 3150. With ISA_Dev -4, the later correction gives 3150 +
                ' (31.5 * -2) = 3087.
                ABFuelUsed = Drag_200(30)
            End If
            '****************************
        ElseIf DragIndex > 200 And DragIndex < 300 Then
            'complete interpolation
            F = (DragIndex - 200) / 100
            ' The next table is at drag index 300, so the divisor here is 100: F = (DragIndex -
            ' 200) / 100, and drag index 250 gives 0.5. A divisor of 50 would push F past 1 and
            ' carry the line beyond the drag 300 figure.
            If FuelIndex = 0 Then
                ABFuelUsed = Drag_200(0)
            ElseIf FuelIndex > 0 And FuelIndex < 0.5 Then
                ' The divisor is 100 here, so F is a multiple of 0.01, from 0.01 at drag index 201
                ' to 0.99 at 299. For this first step the lower pair is 0 and 0, and the upper
                ' pair at fuel index 0.5 is 125 and 145.
                ABFuelUsed = Interpolate(0, 0.5, FuelIndex, Drag_200(0), Drag_300(0), Drag_200(1), Drag_300(1), F)
            ElseIf FuelIndex = 0.5 Then
                ' At drag index 220, F = 0.2 and 125 + (20 * 0.2) = 129.
                ABFuelUsed = Drag_200(1) + ((Drag_300(1) - Drag_200(1)) * F)
            ElseIf FuelIndex > 0.5 And FuelIndex < 1 Then
                ABFuelUsed = Interpolate(0.5, 0.5, FuelIndex, Drag_200(1), Drag_300(1), Drag_200(2), Drag_300(2), F)
            ElseIf FuelIndex = 1 Then
                ABFuelUsed = Drag_200(2) + ((Drag_300(2) - Drag_200(2)) * F)
            ElseIf FuelIndex > 1 And FuelIndex < 1.5 Then
                ABFuelUsed = Interpolate(1, 0.5, FuelIndex, Drag_200(2), Drag_300(2), Drag_200(3), Drag_300(3), F)
            ElseIf FuelIndex = 1.5 Then
                ABFuelUsed = Drag_200(3) + ((Drag_300(3) - Drag_200(3)) * F)
            ElseIf FuelIndex > 1.5 And FuelIndex < 2 Then
                ABFuelUsed = Interpolate(1.5, 0.5, FuelIndex, Drag_200(3), Drag_300(3), Drag_200(4), Drag_300(4), F)
            ElseIf FuelIndex = 2 Then
                ' At drag index 280, F = 0.8 and 440 + ((500 - 440) * 0.8) = 488.
                ABFuelUsed = Drag_200(4) + ((Drag_300(4) - Drag_200(4)) * F)
            ElseIf FuelIndex > 2 And FuelIndex < 2.5 Then
                ABFuelUsed = Interpolate(2, 0.5, FuelIndex, Drag_200(4), Drag_300(4), Drag_200(5), Drag_300(5), F)
            ElseIf FuelIndex = 2.5 Then
                ABFuelUsed = Drag_200(5) + ((Drag_300(5) - Drag_200(5)) * F)
            ElseIf FuelIndex > 2.5 And FuelIndex < 3 Then
                ABFuelUsed = Interpolate(2.5, 0.5, FuelIndex, Drag_200(5), Drag_300(5), Drag_200(6), Drag_300(6), F)
            ElseIf FuelIndex = 3 Then
                ABFuelUsed = Drag_200(6) + ((Drag_300(6) - Drag_200(6)) * F)
            ElseIf FuelIndex > 3 And FuelIndex < 3.5 Then
                ABFuelUsed = Interpolate(3, 0.5, FuelIndex, Drag_200(6), Drag_300(6), Drag_200(7), Drag_300(7), F)
            ElseIf FuelIndex = 3.5 Then
                ABFuelUsed = Drag_200(7) + ((Drag_300(7) - Drag_200(7)) * F)
            ElseIf FuelIndex > 3.5 And FuelIndex < 4 Then
                ABFuelUsed = Interpolate(3.5, 0.5, FuelIndex, Drag_200(7), Drag_300(7), Drag_200(8), Drag_300(8), F)
            ElseIf FuelIndex = 4 Then
                ' At drag index 250, 825 + ((925 - 825) * 0.5) = 875.
                ABFuelUsed = Drag_200(8) + ((Drag_300(8) - Drag_200(8)) * F)
            ElseIf FuelIndex > 4 And FuelIndex < 4.5 Then
                ABFuelUsed = Interpolate(4, 0.5, FuelIndex, Drag_200(8), Drag_300(8), Drag_200(9), Drag_300(9), F)
            ElseIf FuelIndex = 4.5 Then
                ABFuelUsed = Drag_200(9) + ((Drag_300(9) - Drag_200(9)) * F)
            ElseIf FuelIndex > 4.5 And FuelIndex < 5 Then
                ABFuelUsed = Interpolate(4.5, 0.5, FuelIndex, Drag_200(9), Drag_300(9), Drag_200(10), Drag_300(10), F)
            ElseIf FuelIndex = 5 Then
                ABFuelUsed = Drag_200(10) + ((Drag_300(10) - Drag_200(10)) * F)
            ElseIf FuelIndex > 5 And FuelIndex < 5.5 Then
                ABFuelUsed = Interpolate(5, 0.5, FuelIndex, Drag_200(10), Drag_300(10), Drag_200(11), Drag_300(11), F)
            ElseIf FuelIndex = 5.5 Then
                ABFuelUsed = Drag_200(11) + ((Drag_300(11) - Drag_200(11)) * F)
            ElseIf FuelIndex > 5.5 And FuelIndex < 6 Then
                ABFuelUsed = Interpolate(5.5, 0.5, FuelIndex, Drag_200(11), Drag_300(11), Drag_200(12), Drag_300(12), F)
            ElseIf FuelIndex = 6 Then
                ABFuelUsed = Drag_200(12) + ((Drag_300(12) - Drag_200(12)) * F)
            ElseIf FuelIndex > 6 And FuelIndex < 6.5 Then
                ABFuelUsed = Interpolate(6, 0.5, FuelIndex, Drag_200(12), Drag_300(12), Drag_200(13), Drag_300(13), F)
            ElseIf FuelIndex = 6.5 Then
                ABFuelUsed = Drag_200(13) + ((Drag_300(13) - Drag_200(13)) * F)
            ElseIf FuelIndex > 6.5 And FuelIndex < 7 Then
                ABFuelUsed = Interpolate(6.5, 0.5, FuelIndex, Drag_200(13), Drag_300(13), Drag_200(14), Drag_300(14), F)
            ElseIf FuelIndex = 7 Then
                ' At drag index 220, 1460 + ((1625 - 1460) * 0.2) = 1493.
                ABFuelUsed = Drag_200(14) + ((Drag_300(14) - Drag_200(14)) * F)
            ElseIf FuelIndex > 7 And FuelIndex < 7.5 Then
                ABFuelUsed = Interpolate(7, 0.5, FuelIndex, Drag_200(14), Drag_300(14), Drag_200(15), Drag_300(15), F)
            ElseIf FuelIndex = 7.5 Then
                ABFuelUsed = Drag_200(15) + ((Drag_300(15) - Drag_200(15)) * F)
            ElseIf FuelIndex > 7.5 And FuelIndex < 8 Then
                ABFuelUsed = Interpolate(7.5, 0.5, FuelIndex, Drag_200(15), Drag_300(15), Drag_200(16), Drag_300(16), F)
            ElseIf FuelIndex = 8 Then
                ABFuelUsed = Drag_200(16) + ((Drag_300(16) - Drag_200(16)) * F)
            ElseIf FuelIndex > 8 And FuelIndex < 8.5 Then
                ABFuelUsed = Interpolate(8, 0.5, FuelIndex, Drag_200(16), Drag_300(16), Drag_200(17), Drag_300(17), F)
            ElseIf FuelIndex = 8.5 Then
                ABFuelUsed = Drag_200(17) + ((Drag_300(17) - Drag_200(17)) * F)
            ElseIf FuelIndex > 8.5 And FuelIndex < 9 Then
                ABFuelUsed = Interpolate(8.5, 0.5, FuelIndex, Drag_200(17), Drag_300(17), Drag_200(18), Drag_300(18), F)
            ElseIf FuelIndex = 9 Then
                ABFuelUsed = Drag_200(18) + ((Drag_300(18) - Drag_200(18)) * F)
            ElseIf FuelIndex > 9 And FuelIndex < 9.5 Then
                ABFuelUsed = Interpolate(9, 0.5, FuelIndex, Drag_200(18), Drag_300(18), Drag_200(19), Drag_300(19), F)
            ElseIf FuelIndex = 9.5 Then
                ABFuelUsed = Drag_200(19) + ((Drag_300(19) - Drag_200(19)) * F)
            ElseIf FuelIndex > 9.5 And FuelIndex < 10 Then
                ABFuelUsed = Interpolate(9.5, 0.5, FuelIndex, Drag_200(19), Drag_300(19), Drag_200(20), Drag_300(20), F)
            ElseIf FuelIndex = 10 Then
                ' At drag index 280, 2190 + ((2460 - 2190) * 0.8) = 2406.
                ABFuelUsed = Drag_200(20) + ((Drag_300(20) - Drag_200(20)) * F)
            ElseIf FuelIndex > 10 And FuelIndex < 10.5 Then
                ABFuelUsed = Interpolate(10, 0.5, FuelIndex, Drag_200(20), Drag_300(20), Drag_200(21), Drag_300(21), F)
            ElseIf FuelIndex = 10.5 Then
                ABFuelUsed = Drag_200(21) + ((Drag_300(21) - Drag_200(21)) * F)
            ElseIf FuelIndex > 10.5 And FuelIndex < 11 Then
                ABFuelUsed = Interpolate(10.5, 0.5, FuelIndex, Drag_200(21), Drag_300(21), Drag_200(22), Drag_300(22), F)
            ElseIf FuelIndex = 11 Then
                ' At drag index 250, 2475 + ((2790 - 2475) * 0.5) = 2632.5, which is assigned as
                ' the even 2632.
                ABFuelUsed = Drag_200(22) + ((Drag_300(22) - Drag_200(22)) * F)
            ElseIf FuelIndex > 11 And FuelIndex < 11.5 Then
                ABFuelUsed = Interpolate(11, 0.5, FuelIndex, Drag_200(22), Drag_300(22), Drag_200(23), Drag_300(23), F)
            ElseIf FuelIndex = 11.5 Then
                ABFuelUsed = Drag_200(23) + ((Drag_300(23) - Drag_200(23)) * F)
            ElseIf FuelIndex > 11.5 And FuelIndex < 12 Then
                ABFuelUsed = Interpolate(11.5, 0.5, FuelIndex, Drag_200(23), Drag_300(23), Drag_200(24), Drag_300(24), F)
            ElseIf FuelIndex = 12 Then
                ' Drag index 250 at fuel index 12: 2770 + ((3200 - 2770) * 0.5) = 2985.
                ABFuelUsed = Drag_200(24) + ((Drag_300(24) - Drag_200(24)) * F)
            ElseIf FuelIndex > 12 And FuelIndex < 12.5 Then
                ABFuelUsed = Interpolate(12, 0.5, FuelIndex, Drag_200(24), Drag_300(24), Drag_200(25), Drag_300(25), F)
            ElseIf FuelIndex = 12.5 Then
                ' At drag index 220, 2960 + ((3200 - 2960) * 0.2) = 3008.
                ABFuelUsed = Drag_200(25) + ((Drag_300(25) - Drag_200(25)) * F)
            ElseIf FuelIndex > 12.5 And FuelIndex < 13 Then
                ABFuelUsed = Interpolate(12.5, 0.5, FuelIndex, Drag_200(25), Drag_300(25), Drag_200(26), Drag_300(26), F)
            ElseIf FuelIndex = 13 Then
                ' Drag index 250 at fuel index 13: 3150 + ((3200 - 3150) * 0.5) = 3175. From here
                ' up to 15 both rows are flat, so the figure stays at 3175 for this drag index.
                ABFuelUsed = Drag_200(26) + ((Drag_300(26) - Drag_200(26)) * F)
            ElseIf FuelIndex > 13 And FuelIndex < 13.5 Then
                ABFuelUsed = Interpolate(13, 0.5, FuelIndex, Drag_200(26), Drag_300(26), Drag_200(27), Drag_300(27), F)
            ElseIf FuelIndex = 13.5 Then
                ABFuelUsed = Drag_200(27) + ((Drag_300(27) - Drag_200(27)) * F)
            ElseIf FuelIndex > 13.5 And FuelIndex < 14 Then
                ABFuelUsed = Interpolate(13.5, 0.5, FuelIndex, Drag_200(27), Drag_300(27), Drag_200(28), Drag_300(28), F)
            ElseIf FuelIndex = 14 Then
                ABFuelUsed = Drag_200(28) + ((Drag_300(28) - Drag_200(28)) * F)
            ElseIf FuelIndex > 14 And FuelIndex < 14.5 Then
                ABFuelUsed = Interpolate(14, 0.5, FuelIndex, Drag_200(28), Drag_300(28), Drag_200(29), Drag_300(29), F)
            ElseIf FuelIndex = 14.5 Then
                ABFuelUsed = Drag_200(29) + ((Drag_300(29) - Drag_200(29)) * F)
            ElseIf FuelIndex > 14.5 And FuelIndex < 15 Then
                ABFuelUsed = Interpolate(14.5, 0.5, FuelIndex, Drag_200(29), Drag_300(29), Drag_200(30), Drag_300(30), F)
            ElseIf FuelIndex = 15 Then
                ' At drag index 280, 3150 + ((3200 - 3150) * 0.8) = 3190.
                ABFuelUsed = Drag_200(30) + ((Drag_300(30) - Drag_200(30)) * F)
            End If
            '*******************************
        ElseIf DragIndex = 300 Then
            ' At a drag index of exactly 300, only the Drag_300 row is used.
            If FuelIndex = 0 Then
                ABFuelUsed = Drag_300(0)
            ElseIf FuelIndex > 0 And FuelIndex < 0.5 Then
                F = (FuelIndex - 0) / 0.5
                ' FuelIndex 0.25 gives F = 0.5 and 145 * 0.5 = 72.5. This is assigned as the even
                ' 72.
                ABFuelUsed = Drag_300(0) - ((Drag_300(0) - Drag_300(1)) * F)
            ElseIf FuelIndex = 0.5 Then
                ABFuelUsed = Drag_300(1)
            ElseIf FuelIndex > 0.5 And FuelIndex < 1 Then
                F = (FuelIndex - 0.5) / 0.5
                ABFuelUsed = Drag_300(1) - ((Drag_300(1) - Drag_300(2)) * F)
            ElseIf FuelIndex = 1 Then
                ABFuelUsed = Drag_300(2)
            ElseIf FuelIndex > 1 And FuelIndex < 1.5 Then
                F = (FuelIndex - 1) / 0.5
                ' The drag 300 row climbs 105 here, from 290 to 395. FuelIndex 1.25 gives 342.5,
                ' which rounds to the even 342.
                ABFuelUsed = Drag_300(2) - ((Drag_300(2) - Drag_300(3)) * F)
            ElseIf FuelIndex = 1.5 Then
                ABFuelUsed = Drag_300(3)
            ElseIf FuelIndex > 1.5 And FuelIndex < 2 Then
                F = (FuelIndex - 1.5) / 0.5
                ABFuelUsed = Drag_300(3) - ((Drag_300(3) - Drag_300(4)) * F)
            ElseIf FuelIndex = 2 Then
                ABFuelUsed = Drag_300(4)
            ElseIf FuelIndex > 2 And FuelIndex < 2.5 Then
                F = (FuelIndex - 2) / 0.5
                ABFuelUsed = Drag_300(4) - ((Drag_300(4) - Drag_300(5)) * F)
            ElseIf FuelIndex = 2.5 Then
                ABFuelUsed = Drag_300(5)
            ElseIf FuelIndex > 2.5 And FuelIndex < 3 Then
                F = (FuelIndex - 2.5) / 0.5
                ABFuelUsed = Drag_300(5) - ((Drag_300(5) - Drag_300(6)) * F)
            ElseIf FuelIndex = 3 Then
                ABFuelUsed = Drag_300(6)
            ElseIf FuelIndex > 3 And FuelIndex < 3.5 Then
                F = (FuelIndex - 3) / 0.5
                ' From 720 to 823 is 103. FuelIndex 3.25 gives 771.5, which is assigned as the
                ' even 772.
                ABFuelUsed = Drag_300(6) - ((Drag_300(6) - Drag_300(7)) * F)
            ElseIf FuelIndex = 3.5 Then
                ABFuelUsed = Drag_300(7)
            ElseIf FuelIndex > 3.5 And FuelIndex < 4 Then
                F = (FuelIndex - 3.5) / 0.5
                ABFuelUsed = Drag_300(7) - ((Drag_300(7) - Drag_300(8)) * F)
            ElseIf FuelIndex = 4 Then
                ABFuelUsed = Drag_300(8)
            ElseIf FuelIndex > 4 And FuelIndex < 4.5 Then
                F = (FuelIndex - 4) / 0.5
                ABFuelUsed = Drag_300(8) - ((Drag_300(8) - Drag_300(9)) * F)
            ElseIf FuelIndex = 4.5 Then
                ABFuelUsed = Drag_300(9)
            ElseIf FuelIndex > 4.5 And FuelIndex < 5 Then
                F = (FuelIndex - 4.5) / 0.5
                ' From 1038 to 1150 is 112. FuelIndex 4.75 gives 1038 + 56 = 1094.
                ABFuelUsed = Drag_300(9) - ((Drag_300(9) - Drag_300(10)) * F)
            ElseIf FuelIndex = 5 Then
                ABFuelUsed = Drag_300(10)
            ElseIf FuelIndex > 5 And FuelIndex < 5.5 Then
                F = (FuelIndex - 5) / 0.5
                ABFuelUsed = Drag_300(10) - ((Drag_300(10) - Drag_300(11)) * F)
            ElseIf FuelIndex = 5.5 Then
                ABFuelUsed = Drag_300(11)
            ElseIf FuelIndex > 5.5 And FuelIndex < 6 Then
                F = (FuelIndex - 5.5) / 0.5
                ABFuelUsed = Drag_300(11) - ((Drag_300(11) - Drag_300(12)) * F)
            ElseIf FuelIndex = 6 Then
                ABFuelUsed = Drag_300(12)
            ElseIf FuelIndex > 6 And FuelIndex < 6.5 Then
                F = (FuelIndex - 6) / 0.5
                ABFuelUsed = Drag_300(12) - ((Drag_300(12) - Drag_300(13)) * F)
            ElseIf FuelIndex = 6.5 Then
                ABFuelUsed = Drag_300(13)
            ElseIf FuelIndex > 6.5 And FuelIndex < 7 Then
                F = (FuelIndex - 6.5) / 0.5
                ABFuelUsed = Drag_300(13) - ((Drag_300(13) - Drag_300(14)) * F)
            ElseIf FuelIndex = 7 Then
                ABFuelUsed = Drag_300(14)
            ElseIf FuelIndex > 7 And FuelIndex < 7.5 Then
                F = (FuelIndex - 7) / 0.5
                ' From 1625 to 1753 is 128. FuelIndex 7.25 gives 1625 + 64 = 1689.
                ABFuelUsed = Drag_300(14) - ((Drag_300(14) - Drag_300(15)) * F)
            ElseIf FuelIndex = 7.5 Then
                ABFuelUsed = Drag_300(15)
            ElseIf FuelIndex > 7.5 And FuelIndex < 8 Then
                F = (FuelIndex - 7.5) / 0.5
                ABFuelUsed = Drag_300(15) - ((Drag_300(15) - Drag_300(16)) * F)
            ElseIf FuelIndex = 8 Then
                ABFuelUsed = Drag_300(16)
            ElseIf FuelIndex > 8 And FuelIndex < 8.5 Then
                F = (FuelIndex - 8) / 0.5
                ABFuelUsed = Drag_300(16) - ((Drag_300(16) - Drag_300(17)) * F)
            ElseIf FuelIndex = 8.5 Then
                ABFuelUsed = Drag_300(17)
            ElseIf FuelIndex > 8.5 And FuelIndex < 9 Then
                F = (FuelIndex - 8.5) / 0.5
                ABFuelUsed = Drag_300(17) - ((Drag_300(17) - Drag_300(18)) * F)
            ElseIf FuelIndex = 9 Then
                ABFuelUsed = Drag_300(18)
            ElseIf FuelIndex > 9 And FuelIndex < 9.5 Then
                F = (FuelIndex - 9) / 0.5
                ABFuelUsed = Drag_300(18) - ((Drag_300(18) - Drag_300(19)) * F)
            ElseIf FuelIndex = 9.5 Then
                ABFuelUsed = Drag_300(19)
            ElseIf FuelIndex > 9.5 And FuelIndex < 10 Then
                F = (FuelIndex - 9.5) / 0.5
                ' From 2310 to 2460 is 150. FuelIndex 9.75 gives 2385.
                ABFuelUsed = Drag_300(19) - ((Drag_300(19) - Drag_300(20)) * F)
            ElseIf FuelIndex = 10 Then
                ABFuelUsed = Drag_300(20)
            ElseIf FuelIndex > 10 And FuelIndex < 10.5 Then
                F = (FuelIndex - 10) / 0.5
                ABFuelUsed = Drag_300(20) - ((Drag_300(20) - Drag_300(21)) * F)
            ElseIf FuelIndex = 10.5 Then
                ABFuelUsed = Drag_300(21)
            ElseIf FuelIndex > 10.5 And FuelIndex < 11 Then
                F = (FuelIndex - 10.5) / 0.5
                ABFuelUsed = Drag_300(21) - ((Drag_300(21) - Drag_300(22)) * F)
            ElseIf FuelIndex = 11 Then
                ABFuelUsed = Drag_300(22)
            ElseIf FuelIndex > 11 And FuelIndex < 11.5 Then
                F = (FuelIndex - 11) / 0.5
                ' From 2790 to 2995 is 205. This ties with the next step as the largest in the
                ' row. FuelIndex 11.25 gives 2892.5, which is assigned as the even 2892.
                ABFuelUsed = Drag_300(22) - ((Drag_300(22) - Drag_300(23)) * F)
            ElseIf FuelIndex = 11.5 Then
                ABFuelUsed = Drag_300(23)
            ElseIf FuelIndex > 11.5 And FuelIndex < 12 Then
                F = (FuelIndex - 11.5) / 0.5
                ' This is the last rising step of the Drag_300 row, from 2995 at fuel index 11.5
                ' to 3200 at 12.
                ABFuelUsed = Drag_300(23) - ((Drag_300(23) - Drag_300(24)) * F)
            ElseIf FuelIndex = 12 Then
                ' From fuel index 12 up to 15, every branch of this section returns 3200.
                ABFuelUsed = Drag_300(24)
            ElseIf FuelIndex > 12 And FuelIndex < 12.5 Then
                F = (FuelIndex - 12) / 0.5
                ABFuelUsed = Drag_300(24) - ((Drag_300(24) - Drag_300(25)) * F)
            ElseIf FuelIndex = 12.5 Then
                ABFuelUsed = Drag_300(25)
            ElseIf FuelIndex > 12.5 And FuelIndex < 13 Then
                F = (FuelIndex - 12.5) / 0.5
                ABFuelUsed = Drag_300(25) - ((Drag_300(25) - Drag_300(26)) * F)
            ElseIf FuelIndex = 13 Then
                ABFuelUsed = Drag_300(26)
            ElseIf FuelIndex > 13 And FuelIndex < 13.5 Then
                F = (FuelIndex - 13) / 0.5
                ABFuelUsed = Drag_300(26) - ((Drag_300(26) - Drag_300(27)) * F)
            ElseIf FuelIndex = 13.5 Then
                ABFuelUsed = Drag_300(27)
            ElseIf FuelIndex > 13.5 And FuelIndex < 14 Then
                F = (FuelIndex - 13.5) / 0.5
                ABFuelUsed = Drag_300(27) - ((Drag_300(27) - Drag_300(28)) * F)
            ElseIf FuelIndex = 14 Then
                ABFuelUsed = Drag_300(28)
            ElseIf FuelIndex > 14 And FuelIndex < 14.5 Then
                F = (FuelIndex - 14) / 0.5
                ABFuelUsed = Drag_300(28) - ((Drag_300(28) - Drag_300(29)) * F)
            ElseIf FuelIndex = 14.5 Then
                ABFuelUsed = Drag_300(29)
            ElseIf FuelIndex > 14.5 And FuelIndex < 15 Then
                F = (FuelIndex - 14.5) / 0.5
                ABFuelUsed = Drag_300(29) - ((Drag_300(29) - Drag_300(30)) * F)
            ElseIf FuelIndex = 15 Then
                ' Fuel index 15 gives 3200. With ISA_Dev 3, the later correction gives 3200 + (32
                ' * 7.5) = 3440.
                ABFuelUsed = Drag_300(30)
            End If
            '*******************************
        ElseIf DragIndex > 300 And DragIndex < 400 Then
            'complete interpolation
            F = (DragIndex - 300) / 100
            ' F = (DragIndex - 300) / 100, so drag index 350 gives 0.5.
            If FuelIndex = 0 Then
                ABFuelUsed = Drag_300(0)
            ElseIf FuelIndex > 0 And FuelIndex < 0.5 Then
                ' F is a multiple of 0.01 here, as in the band above 200. For this first step the
                ' lower pair is 0 and 0, and the upper pair at fuel index 0.5 is 145 and 160.
                ABFuelUsed = Interpolate(0, 0.5, FuelIndex, Drag_300(0), Drag_400(0), Drag_300(1), Drag_400(1), F)
            ElseIf FuelIndex = 0.5 Then
                ' At drag index 320, F = 0.2 and 145 + (15 * 0.2) = 148.
                ABFuelUsed = Drag_300(1) + ((Drag_400(1) - Drag_300(1)) * F)
            ElseIf FuelIndex > 0.5 And FuelIndex < 1 Then
                ABFuelUsed = Interpolate(0.5, 0.5, FuelIndex, Drag_300(1), Drag_400(1), Drag_300(2), Drag_400(2), F)
            ElseIf FuelIndex = 1 Then
                ABFuelUsed = Drag_300(2) + ((Drag_400(2) - Drag_300(2)) * F)
            ElseIf FuelIndex > 1 And FuelIndex < 1.5 Then
                ABFuelUsed = Interpolate(1, 0.5, FuelIndex, Drag_300(2), Drag_400(2), Drag_300(3), Drag_400(3), F)
            ElseIf FuelIndex = 1.5 Then
                ABFuelUsed = Drag_300(3) + ((Drag_400(3) - Drag_300(3)) * F)
            ElseIf FuelIndex > 1.5 And FuelIndex < 2 Then
                ABFuelUsed = Interpolate(1.5, 0.5, FuelIndex, Drag_300(3), Drag_400(3), Drag_300(4), Drag_400(4), F)
            ElseIf FuelIndex = 2 Then
                ' At drag index 380, F = 0.8 and 500 + ((600 - 500) * 0.8) = 580.
                ABFuelUsed = Drag_300(4) + ((Drag_400(4) - Drag_300(4)) * F)
            ElseIf FuelIndex > 2 And FuelIndex < 2.5 Then
                ABFuelUsed = Interpolate(2, 0.5, FuelIndex, Drag_300(4), Drag_400(4), Drag_300(5), Drag_400(5), F)
            ElseIf FuelIndex = 2.5 Then
                ABFuelUsed = Drag_300(5) + ((Drag_400(5) - Drag_300(5)) * F)
            ElseIf FuelIndex > 2.5 And FuelIndex < 3 Then
                ABFuelUsed = Interpolate(2.5, 0.5, FuelIndex, Drag_300(5), Drag_400(5), Drag_300(6), Drag_400(6), F)
            ElseIf FuelIndex = 3 Then
                ABFuelUsed = Drag_300(6) + ((Drag_400(6) - Drag_300(6)) * F)
            ElseIf FuelIndex > 3 And FuelIndex < 3.5 Then
                ABFuelUsed = Interpolate(3, 0.5, FuelIndex, Drag_300(6), Drag_400(6), Drag_300(7), Drag_400(7), F)
            ElseIf FuelIndex = 3.5 Then
                ABFuelUsed = Drag_300(7) + ((Drag_400(7) - Drag_300(7)) * F)
            ElseIf FuelIndex > 3.5 And FuelIndex < 4 Then
                ABFuelUsed = Interpolate(3.5, 0.5, FuelIndex, Drag_300(7), Drag_400(7), Drag_300(8), Drag_400(8), F)
            ElseIf FuelIndex = 4 Then
                ' Drag index 350 at fuel index 4: 925 + ((1090 - 925) * 0.5) = 1007.5, returned as
                ' 1008, the even neighbour.
                ABFuelUsed = Drag_300(8) + ((Drag_400(8) - Drag_300(8)) * F)
            ElseIf FuelIndex > 4 And FuelIndex < 4.5 Then
                ABFuelUsed = Interpolate(4, 0.5, FuelIndex, Drag_300(8), Drag_400(8), Drag_300(9), Drag_400(9), F)
            ElseIf FuelIndex = 4.5 Then
                ABFuelUsed = Drag_300(9) + ((Drag_400(9) - Drag_300(9)) * F)
            ElseIf FuelIndex > 4.5 And FuelIndex < 5 Then
                ABFuelUsed = Interpolate(4.5, 0.5, FuelIndex, Drag_300(9), Drag_400(9), Drag_300(10), Drag_400(10), F)
            ElseIf FuelIndex = 5 Then
                ' At drag index 320, 1150 + ((1350 - 1150) * 0.2) = 1190.
                ABFuelUsed = Drag_300(10) + ((Drag_400(10) - Drag_300(10)) * F)
            ElseIf FuelIndex > 5 And FuelIndex < 5.5 Then
                ABFuelUsed = Interpolate(5, 0.5, FuelIndex, Drag_300(10), Drag_400(10), Drag_300(11), Drag_400(11), F)
            ElseIf FuelIndex = 5.5 Then
                ABFuelUsed = Drag_300(11) + ((Drag_400(11) - Drag_300(11)) * F)
            ElseIf FuelIndex > 5.5 And FuelIndex < 6 Then
                ABFuelUsed = Interpolate(5.5, 0.5, FuelIndex, Drag_300(11), Drag_400(11), Drag_300(12), Drag_400(12), F)
            ElseIf FuelIndex = 6 Then
                ABFuelUsed = Drag_300(12) + ((Drag_400(12) - Drag_300(12)) * F)
            ElseIf FuelIndex > 6 And FuelIndex < 6.5 Then
                ABFuelUsed = Interpolate(6, 0.5, FuelIndex, Drag_300(12), Drag_400(12), Drag_300(13), Drag_400(13), F)
            ElseIf FuelIndex = 6.5 Then
                ABFuelUsed = Drag_300(13) + ((Drag_400(13) - Drag_300(13)) * F)
            ElseIf FuelIndex > 6.5 And FuelIndex < 7 Then
                ABFuelUsed = Interpolate(6.5, 0.5, FuelIndex, Drag_300(13), Drag_400(13), Drag_300(14), Drag_400(14), F)
            ElseIf FuelIndex = 7 Then
                ' At drag index 380, 1625 + ((1900 - 1625) * 0.8) = 1845.
                ABFuelUsed = Drag_300(14) + ((Drag_400(14) - Drag_300(14)) * F)
            ElseIf FuelIndex > 7 And FuelIndex < 7.5 Then
                ABFuelUsed = Interpolate(7, 0.5, FuelIndex, Drag_300(14), Drag_400(14), Drag_300(15), Drag_400(15), F)
            ElseIf FuelIndex = 7.5 Then
                ABFuelUsed = Drag_300(15) + ((Drag_400(15) - Drag_300(15)) * F)
            ElseIf FuelIndex > 7.5 And FuelIndex < 8 Then
                ABFuelUsed = Interpolate(7.5, 0.5, FuelIndex, Drag_300(15), Drag_400(15), Drag_300(16), Drag_400(16), F)
            ElseIf FuelIndex = 8 Then
                ABFuelUsed = Drag_300(16) + ((Drag_400(16) - Drag_300(16)) * F)
            ElseIf FuelIndex > 8 And FuelIndex < 8.5 Then
                ABFuelUsed = Interpolate(8, 0.5, FuelIndex, Drag_300(16), Drag_400(16), Drag_300(17), Drag_400(17), F)
            ElseIf FuelIndex = 8.5 Then
                ABFuelUsed = Drag_300(17) + ((Drag_400(17) - Drag_300(17)) * F)
            ElseIf FuelIndex > 8.5 And FuelIndex < 9 Then
                ABFuelUsed = Interpolate(8.5, 0.5, FuelIndex, Drag_300(17), Drag_400(17), Drag_300(18), Drag_400(18), F)
            ElseIf FuelIndex = 9 Then
                ' At drag index 350, 2160 + ((2575 - 2160) * 0.5) = 2367.5, which rounds to the
                ' even 2368.
                ABFuelUsed = Drag_300(18) + ((Drag_400(18) - Drag_300(18)) * F)
            ElseIf FuelIndex > 9 And FuelIndex < 9.5 Then
                ABFuelUsed = Interpolate(9, 0.5, FuelIndex, Drag_300(18), Drag_400(18), Drag_300(19), Drag_400(19), F)
            ElseIf FuelIndex = 9.5 Then
                ABFuelUsed = Drag_300(19) + ((Drag_400(19) - Drag_300(19)) * F)
            ElseIf FuelIndex > 9.5 And FuelIndex < 10 Then
                ABFuelUsed = Interpolate(9.5, 0.5, FuelIndex, Drag_300(19), Drag_400(19), Drag_300(20), Drag_400(20), F)
            ElseIf FuelIndex = 10 Then
                ' From fuel index 10 the drag 400 entry is fixed at 3000 while the drag 300 entry
                ' keeps rising. At drag index 350: 2460 + ((3000 - 2460) * 0.5) = 2730.
                ABFuelUsed = Drag_300(20) + ((Drag_400(20) - Drag_300(20)) * F)
            ElseIf FuelIndex > 10 And FuelIndex < 10.5 Then
                ABFuelUsed = Interpolate(10, 0.5, FuelIndex, Drag_300(20), Drag_400(20), Drag_300(21), Drag_400(21), F)
            ElseIf FuelIndex = 10.5 Then
                ABFuelUsed = Drag_300(21) + ((Drag_400(21) - Drag_300(21)) * F)
            ElseIf FuelIndex > 10.5 And FuelIndex < 11 Then
                ABFuelUsed = Interpolate(10.5, 0.5, FuelIndex, Drag_300(21), Drag_400(21), Drag_300(22), Drag_400(22), F)
            ElseIf FuelIndex = 11 Then
                ' At drag index 320, 2790 + ((3000 - 2790) * 0.2) = 2832.
                ABFuelUsed = Drag_300(22) + ((Drag_400(22) - Drag_300(22)) * F)
            ElseIf FuelIndex > 11 And FuelIndex < 11.5 Then
                ABFuelUsed = Interpolate(11, 0.5, FuelIndex, Drag_300(22), Drag_400(22), Drag_300(23), Drag_400(23), F)
            ElseIf FuelIndex = 11.5 Then
                ' At fuel index 11.5 the rows differ by only 5 (2995 and 3000), so drag hardly
                ' matters here. Drag index 380 gives 2995 + 4 = 2999.
                ABFuelUsed = Drag_300(23) + ((Drag_400(23) - Drag_300(23)) * F)
            ElseIf FuelIndex > 11.5 And FuelIndex < 12 Then
                ABFuelUsed = Interpolate(11.5, 0.5, FuelIndex, Drag_300(23), Drag_400(23), Drag_300(24), Drag_400(24), F)
            ElseIf FuelIndex = 12 Then
                ' From fuel index 12 upward the drag 400 entry (3000) is below the drag 300 entry
                ' (3200), so the figure falls as drag rises. Drag index 350 gives 3200 + ((3000 -
                ' 3200) * 0.5) = 3100.
                ABFuelUsed = Drag_300(24) + ((Drag_400(24) - Drag_300(24)) * F)
            ElseIf FuelIndex > 12 And FuelIndex < 12.5 Then
                ABFuelUsed = Interpolate(12, 0.5, FuelIndex, Drag_300(24), Drag_400(24), Drag_300(25), Drag_400(25), F)
            ElseIf FuelIndex = 12.5 Then
                ABFuelUsed = Drag_300(25) + ((Drag_400(25) - Drag_300(25)) * F)
            ElseIf FuelIndex > 12.5 And FuelIndex < 13 Then
                ABFuelUsed = Interpolate(12.5, 0.5, FuelIndex, Drag_300(25), Drag_400(25), Drag_300(26), Drag_400(26), F)
            ElseIf FuelIndex = 13 Then
                ABFuelUsed = Drag_300(26) + ((Drag_400(26) - Drag_300(26)) * F)
            ElseIf FuelIndex > 13 And FuelIndex < 13.5 Then
                ABFuelUsed = Interpolate(13, 0.5, FuelIndex, Drag_300(26), Drag_400(26), Drag_300(27), Drag_400(27), F)
            ElseIf FuelIndex = 13.5 Then
                ABFuelUsed = Drag_300(27) + ((Drag_400(27) - Drag_300(27)) * F)
            ElseIf FuelIndex > 13.5 And FuelIndex < 14 Then
                ABFuelUsed = Interpolate(13.5, 0.5, FuelIndex, Drag_300(27), Drag_400(27), Drag_300(28), Drag_400(28), F)
            ElseIf FuelIndex = 14 Then
                ' At drag index 380, 3200 + ((3000 - 3200) * 0.8) = 3040, lower than at drag index
                ' 300.
                ABFuelUsed = Drag_300(28) + ((Drag_400(28) - Drag_300(28)) * F)
            ElseIf FuelIndex > 14 And FuelIndex < 14.5 Then
                ABFuelUsed = Interpolate(14, 0.5, FuelIndex, Drag_300(28), Drag_400(28), Drag_300(29), Drag_400(29), F)
            ElseIf FuelIndex = 14.5 Then
                ABFuelUsed = Drag_300(29) + ((Drag_400(29) - Drag_300(29)) * F)
            ElseIf FuelIndex > 14.5 And FuelIndex < 15 Then
                ABFuelUsed = Interpolate(14.5, 0.5, FuelIndex, Drag_300(29), Drag_400(29), Drag_300(30), Drag_400(30), F)
            ElseIf FuelIndex = 15 Then
                ' At drag index 320, 3200 + (-200 * 0.2) = 3160.
                ABFuelUsed = Drag_300(30) + ((Drag_400(30) - Drag_300(30)) * F)
            End If
            '*******************************
        ElseIf DragIndex = 400 Then
            ' A drag index of exactly 400 is the top of the tables, and 401 or more returns 0.
            If FuelIndex = 0 Then
                ABFuelUsed = Drag_400(0)
            ElseIf FuelIndex > 0 And FuelIndex < 0.5 Then
                F = (FuelIndex - 0) / 0.5
                ' FuelIndex 0.25 gives F = 0.5 and 160 * 0.5 = 80.
                ABFuelUsed = Drag_400(0) - ((Drag_400(0) - Drag_400(1)) * F)
            ElseIf FuelIndex = 0.5 Then
                ABFuelUsed = Drag_400(1)
            ElseIf FuelIndex > 0.5 And FuelIndex < 1 Then
                F = (FuelIndex - 0.5) / 0.5
                ABFuelUsed = Drag_400(1) - ((Drag_400(1) - Drag_400(2)) * F)
            ElseIf FuelIndex = 1 Then
                ABFuelUsed = Drag_400(2)
            ElseIf FuelIndex > 1 And FuelIndex < 1.5 Then
                F = (FuelIndex - 1) / 0.5
                ' The drag 400 row climbs 140 here, from 320 to 460. FuelIndex 1.25 gives 390.
                ABFuelUsed = Drag_400(2) - ((Drag_400(2) - Drag_400(3)) * F)
            ElseIf FuelIndex = 1.5 Then
                ABFuelUsed = Drag_400(3)
            ElseIf FuelIndex > 1.5 And FuelIndex < 2 Then
                F = (FuelIndex - 1.5) / 0.5
                ABFuelUsed = Drag_400(3) - ((Drag_400(3) - Drag_400(4)) * F)
            ElseIf FuelIndex = 2 Then
                ABFuelUsed = Drag_400(4)
            ElseIf FuelIndex > 2 And FuelIndex < 2.5 Then
                F = (FuelIndex - 2) / 0.5
                ABFuelUsed = Drag_400(4) - ((Drag_400(4) - Drag_400(5)) * F)
            ElseIf FuelIndex = 2.5 Then
                ABFuelUsed = Drag_400(5)
            ElseIf FuelIndex > 2.5 And FuelIndex < 3 Then
                F = (FuelIndex - 2.5) / 0.5
                ' From 725 to 850 is 125. FuelIndex 2.75 gives 787.5, which is assigned as the
                ' even 788.
                ABFuelUsed = Drag_400(5) - ((Drag_400(5) - Drag_400(6)) * F)
            ElseIf FuelIndex = 3 Then
                ABFuelUsed = Drag_400(6)
            ElseIf FuelIndex > 3 And FuelIndex < 3.5 Then
                F = (FuelIndex - 3) / 0.5
                ABFuelUsed = Drag_400(6) - ((Drag_400(6) - Drag_400(7)) * F)
            ElseIf FuelIndex = 3.5 Then
                ABFuelUsed = Drag_400(7)
            ElseIf FuelIndex > 3.5 And FuelIndex < 4 Then
                F = (FuelIndex - 3.5) / 0.5
                ABFuelUsed = Drag_400(7) - ((Drag_400(7) - Drag_400(8)) * F)
            ElseIf FuelIndex = 4 Then
                ABFuelUsed = Drag_400(8)
            ElseIf FuelIndex > 4 And FuelIndex < 4.5 Then
                F = (FuelIndex - 4) / 0.5
                ' From 1090 to 1220 is 130. FuelIndex 4.25 gives 1090 + 65 = 1155.
                ABFuelUsed = Drag_400(8) - ((Drag_400(8) - Drag_400(9)) * F)
            ElseIf FuelIndex = 4.5 Then
                ABFuelUsed = Drag_400(9)
            ElseIf FuelIndex > 4.5 And FuelIndex < 5 Then
                F = (FuelIndex - 4.5) / 0.5
                ABFuelUsed = Drag_400(9) - ((Drag_400(9) - Drag_400(10)) * F)
            ElseIf FuelIndex = 5 Then
                ABFuelUsed = Drag_400(10)
            ElseIf FuelIndex > 5 And FuelIndex < 5.5 Then
                F = (FuelIndex - 5) / 0.5
                ABFuelUsed = Drag_400(10) - ((Drag_400(10) - Drag_400(11)) * F)
            ElseIf FuelIndex = 5.5 Then
                ABFuelUsed = Drag_400(11)
            ElseIf FuelIndex > 5.5 And FuelIndex < 6 Then
                F = (FuelIndex - 5.5) / 0.5
                ABFuelUsed = Drag_400(11) - ((Drag_400(11) - Drag_400(12)) * F)
            ElseIf FuelIndex = 6 Then
                ABFuelUsed = Drag_400(12)
            ElseIf FuelIndex > 6 And FuelIndex < 6.5 Then
                F = (FuelIndex - 6) / 0.5
                ABFuelUsed = Drag_400(12) - ((Drag_400(12) - Drag_400(13)) * F)
            ElseIf FuelIndex = 6.5 Then
                ABFuelUsed = Drag_400(13)
            ElseIf FuelIndex > 6.5 And FuelIndex < 7 Then
                F = (FuelIndex - 6.5) / 0.5
                ABFuelUsed = Drag_400(13) - ((Drag_400(13) - Drag_400(14)) * F)
            ElseIf FuelIndex = 7 Then
                ABFuelUsed = Drag_400(14)
            ElseIf FuelIndex > 7 And FuelIndex < 7.5 Then
                F = (FuelIndex - 7) / 0.5
                ' From 1900 to 2050 is 150. FuelIndex 7.25 gives 1975.
                ABFuelUsed = Drag_400(14) - ((Drag_400(14) - Drag_400(15)) * F)
            ElseIf FuelIndex = 7.5 Then
                ABFuelUsed = Drag_400(15)
            ElseIf FuelIndex > 7.5 And FuelIndex < 8 Then
                F = (FuelIndex - 7.5) / 0.5
                ABFuelUsed = Drag_400(15) - ((Drag_400(15) - Drag_400(16)) * F)
            ElseIf FuelIndex = 8 Then
                ABFuelUsed = Drag_400(16)
            ElseIf FuelIndex > 8 And FuelIndex < 8.5 Then
                F = (FuelIndex - 8) / 0.5
                ABFuelUsed = Drag_400(16) - ((Drag_400(16) - Drag_400(17)) * F)
            ElseIf FuelIndex = 8.5 Then
                ABFuelUsed = Drag_400(17)
            ElseIf FuelIndex > 8.5 And FuelIndex < 9 Then
                F = (FuelIndex - 8.5) / 0.5
                ' From 2388 to 2575 is 187. FuelIndex 8.75 gives 2481.5, which rounds to the even
                ' 2482.
                ABFuelUsed = Drag_400(17) - ((Drag_400(17) - Drag_400(18)) * F)
            ElseIf FuelIndex = 9 Then
                ABFuelUsed = Drag_400(18)
            ElseIf FuelIndex > 9 And FuelIndex < 9.5 Then
                F = (FuelIndex - 9) / 0.5
                ABFuelUsed = Drag_400(18) - ((Drag_400(18) - Drag_400(19)) * F)
            ElseIf FuelIndex = 9.5 Then
                ABFuelUsed = Drag_400(19)
            ElseIf FuelIndex > 9.5 And FuelIndex < 10 Then
                F = (FuelIndex - 9.5) / 0.5
                ' This is the last rising step of the Drag_400 row, from 2788 at fuel index 9.5 to
                ' 3000 at 10.
                ABFuelUsed = Drag_400(19) - ((Drag_400(19) - Drag_400(20)) * F)
            ElseIf FuelIndex = 10 Then
                ' From fuel index 10 up to 15, every branch of this section returns 3000.
                ABFuelUsed = Drag_400(20)
            ElseIf FuelIndex > 10 And FuelIndex < 10.5 Then
                F = (FuelIndex - 10) / 0.5
                ABFuelUsed = Drag_400(20) - ((Drag_400(20) - Drag_400(21)) * F)
            ElseIf FuelIndex = 10.5 Then
                ABFuelUsed = Drag_400(21)
            ElseIf FuelIndex > 10.5 And FuelIndex < 11 Then
                F = (FuelIndex - 10.5) / 0.5
                ABFuelUsed = Drag_400(21) - ((Drag_400(21) - Drag_400(22)) * F)
            ElseIf FuelIndex = 11 Then
                ABFuelUsed = Drag_400(22)
            ElseIf FuelIndex > 11 And FuelIndex < 11.5 Then
                F = (FuelIndex - 11) / 0.5
                ABFuelUsed = Drag_400(22) - ((Drag_400(22) - Drag_400(23)) * F)
            ElseIf FuelIndex = 11.5 Then
                ABFuelUsed = Drag_400(23)
            ElseIf FuelIndex > 11.5 And FuelIndex < 12 Then
                F = (FuelIndex - 11.5) / 0.5
                ABFuelUsed = Drag_400(23) - ((Drag_400(23) - Drag_400(24)) * F)
            ElseIf FuelIndex = 12 Then
                ABFuelUsed = Drag_400(24)
            ElseIf FuelIndex > 12 And FuelIndex < 12.5 Then
                F = (FuelIndex - 12) / 0.5
                ABFuelUsed = Drag_400(24) - ((Drag_400(24) - Drag_400(25)) * F)
            ElseIf FuelIndex = 12.5 Then
                ABFuelUsed = Drag_400(25)
            ElseIf FuelIndex > 12.5 And FuelIndex < 13 Then
                F = (FuelIndex - 12.5) / 0.5
                ABFuelUsed = Drag_400(25) - ((Drag_400(25) - Drag_400(26)) * F)
            ElseIf FuelIndex = 13 Then
                ABFuelUsed = Drag_400(26)
            ElseIf FuelIndex > 13 And FuelIndex < 13.5 Then
                F = (FuelIndex - 13) / 0.5
                ABFuelUsed = Drag_400(26) - ((Drag_400(26) - Drag_400(27)) * F)
            ElseIf FuelIndex = 13.5 Then
                ABFuelUsed = Drag_400(27)
            ElseIf FuelIndex > 13.5 And FuelIndex < 14 Then
                F = (FuelIndex - 13.5) / 0.5
                ABFuelUsed = Drag_400(27) - ((Drag_400(27) - Drag_400(28)) * F)
            ElseIf FuelIndex = 14 Then
                ABFuelUsed = Drag_400(28)
            ElseIf FuelIndex > 14 And FuelIndex < 14.5 Then
                F = (FuelIndex - 14) / 0.5
                ABFuelUsed = Drag_400(28) - ((Drag_400(28) - Drag_400(29)) * F)
            ElseIf FuelIndex = 14.5 Then
                ABFuelUsed = Drag_400(29)
            ElseIf FuelIndex > 14.5 And FuelIndex < 15 Then
                F = (FuelIndex - 14.5) / 0.5
                ABFuelUsed = Drag_400(29) - ((Drag_400(29) - Drag_400(30)) * F)
            ElseIf FuelIndex = 15 Then
                ' Fuel index 15 gives 3000. With ISA_Dev 2, the later correction gives 3000 + (30
                ' * 5) = 3150.
                ABFuelUsed = Drag_400(30)
            End If
            '*******************************
        End If
        'apply variation from ISA.
        If ISA_Dev < 0 Then
            ' The correction runs after the lookup, on the already rounded whole number, and the
            ' result is rounded again. ABFuelUsed / 100 is floating division, so small figures
            ' keep their share; integer division would turn the correction for any figure under
            ' 100 into 0. With ISA_Dev negative, 0.5 * ISA_Dev is negative, and adding it
            ' lowers the figure by 0.5% per degree: 1000 at ISA_Dev -10 gives 1000 + (10 * -5) =
            ' 950.
            ABFuelUsed = ABFuelUsed + ((ABFuelUsed / 100) * (0.5 * ISA_Dev))
        ElseIf ISA_Dev > 0 Then
            ' Above standard the figure rises by 2.5% per degree: 1000 at ISA_Dev 4 gives 1000 +
            ' (10 * 10) = 1100. An ISA_Dev of 0 skips both branches and leaves the table figure as
            ' it is. A deviation large enough to push the figure past the Integer range throws an
            ' OverflowException on this assignment.
            ABFuelUsed = ABFuelUsed + ((ABFuelUsed / 100) * (2.5 * ISA_Dev))
        End If

    End Function

End Class
