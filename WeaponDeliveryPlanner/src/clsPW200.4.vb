Partial Public Class clsPW200
    ''' <summary>
    ''' Returns the tabulated fuel index for a gross weight in pounds and a cruise altitude in feet,
    ''' interpolating linearly between table points. Weight is first rounded to whole thousands and
    ''' read across eleven columns, 16,000 to 36,000 lb in 2,000 lb steps. Altitude is read across
    ''' eleven rows, 0 to 50,000 ft in 5,000 ft steps. The result is 0 at exactly 0 ft, for any
    ''' altitude below 0 or above 50,000 ft, and for a rounded weight below 16. Weights above 36,000
    ''' lb use the 36,000 lb column; nothing is extrapolated.
    ''' </summary>
    Public Function SolderaFuelIndex(ByVal GrossWeight As Integer, ByVal CruiseAlt As Integer) As Double
        ' Starting at 0 matters: when no weight branch matches, which happens only for a rounded
        ' weight below 16, this 0 is what gets returned.
        Dim TempReturn As Double = 0
        ' Fraction of the way through the current 5,000 ft altitude band. Each between-step block
        ' sets it afresh, so it always lies strictly between 0 and 1 when used.
        Dim TempInterp As Double
        ' Fraction of the way between two weight columns, set only in the exact-altitude blocks.
        ' Weight is whole thousands and columns are 2 apart, so it only ever takes the value 0.5.
        Dim IntAlt As Double
        'Table 2-3
        Dim Fuel_5_0 As Double() = New Double(10) {}
        ' Each of the eleven arrays, starting with Fuel_5_0 above, holds eleven entries. New
        ' Double(10) sets the upper index to 10, not the length to 10.
        Dim Fuel_6_5 As Double() = New Double(10) {}
        ' Fuel_8_0 is the 10,000 ft row. Three blocks read it: the 5,000 to 10,000 ft band uses it
        ' as its upper row, the exact 10,000 ft block uses it alone, and the 10,000 to 15,000 ft
        ' band uses it as its lower row. A change to one of its entries therefore moves results on
        ' both sides of 10,000 ft.
        Dim Fuel_8_0 As Double() = New Double(10) {}
        ' Fuel_9_0 is the 15,000 ft row and is read in the same three ways around 15,000 ft: as
        ' the upper row of the band below, as the only row at exactly 15,000 ft, and as the lower
        ' row of the band above.
        Dim Fuel_9_0 As Double() = New Double(10) {}
        ' Fuel_10_0 is the 20,000 ft row. The 15,000 to 20,000 ft band, the exact 20,000 ft block
        ' and the 20,000 to 25,000 ft band all read it.
        Dim Fuel_10_0 As Double() = New Double(10) {}
        ' Fuel_10_8 is the 25,000 ft row. It is the upper row of the band ending at 25,000 ft, the
        ' only row at exactly 25,000 ft, and the lower row of the band starting there.
        Dim Fuel_10_8 As Double() = New Double(10) {}
        ' Fuel_11_3 is the 30,000 ft row, shared by the 25,000 to 30,000 ft band, the exact 30,000
        ' ft block and the 30,000 to 35,000 ft band.
        Dim Fuel_11_3 As Double() = New Double(10) {}
        ' Fuel_12_0 is the 35,000 ft row, shared by the band below 35,000 ft, the exact 35,000 ft
        ' block and the band above it.
        Dim Fuel_12_0 As Double() = New Double(10) {}
        ' Fuel_12_5 is the 40,000 ft row, shared by the 35,000 to 40,000 ft band, the exact 40,000
        ' ft block and the 40,000 to 45,000 ft band.
        Dim Fuel_12_5 As Double() = New Double(10) {}
        ' Fuel_13_0 is the 45,000 ft row, shared by the 40,000 to 45,000 ft band, the exact 45,000
        ' ft block and the 45,000 to 50,000 ft band.
        Dim Fuel_13_0 As Double() = New Double(10) {}
        ' Fuel_13_5 is the 50,000 ft top row. Unlike the rows below it, only two blocks read it:
        ' the 45,000 to 50,000 ft band as its upper row and the exact 50,000 ft block. No block
        ' reads anything above it, so altitudes over 50,000 ft go to the final Else and get 0
        ' instead of reusing this row.
        Dim Fuel_13_5 As Double() = New Double(10) {}

        ' Index i of every array is the column for 16 + 2*i thousand lb, so index 0 is 16,000 lb
        ' and index 10 is 36,000 lb. The arrays are rows in altitude order: Fuel_5_0 is read at 0
        ' ft, Fuel_6_5 at 5,000, Fuel_8_0 at 10,000 and so on up to Fuel_13_5 at 50,000 ft. Each
        ' altitude block names its two rows directly, so adding or reordering a row means editing
        ' every block that touches it.
        Fuel_5_0(0) = 0
        ' Every entry of the 0 ft row is 0. A new Double array already holds zeros, so these
        ' eleven assignments leave the values as they were and only spell out the table. Only the
        ' 0 to 5,000 ft band reads this row. The exact 0 ft case returns 0 without touching it, so
        ' editing these entries would change results only from 1 to 4,999 ft.
        Fuel_5_0(1) = 0
        Fuel_5_0(2) = 0
        Fuel_5_0(3) = 0
        Fuel_5_0(4) = 0
        Fuel_5_0(5) = 0
        Fuel_5_0(6) = 0
        Fuel_5_0(7) = 0
        Fuel_5_0(8) = 0
        Fuel_5_0(9) = 0
        Fuel_5_0(10) = 0

        ' Across all the rows, entries never decrease from one column to the next, and never
        ' decrease from one row to the row above it in the same column.
        Fuel_6_5(0) = 0.5
        ' At 5,000 ft the row climbs from 0.5 at 16,000 lb to 1.35 at 36,000 lb, a total rise of
        ' 0.85 over ten column steps.
        Fuel_6_5(1) = 0.65
        Fuel_6_5(2) = 0.8
        Fuel_6_5(3) = 0.9
        Fuel_6_5(4) = 1.0
        ' Column steps in this row are uneven: 0.08 from 24,000 to 26,000 lb, then 0.05, then
        ' 0.07. So at exactly 5,000 ft, 25,000 lb gives 1.0 - (1.0 - 1.08) * 0.5 = 1.04, while
        ' 27,000 lb gives 1.08 - (1.08 - 1.13) * 0.5 = 1.105.
        Fuel_6_5(5) = 1.08
        Fuel_6_5(6) = 1.13
        Fuel_6_5(7) = 1.2
        Fuel_6_5(8) = 1.25
        Fuel_6_5(9) = 1.3
        ' Index 10 is read by every branch for a rounded weight of 36 or more. This one entry
        ' therefore sets the result for all heavy weights at exactly 5,000 ft, and it is the upper
        ' end for them in both neighbouring bands.
        Fuel_6_5(10) = 1.35

        ' The 16,000 lb column climbs by 0.5, 0.6, 0.6 and 0.5 over the first four 5,000 ft steps
        ' (0, 0.5, 1.1, 1.7, 2.2). The rate of change with altitude therefore shifts at each row
        ' boundary rather than staying fixed.
        Fuel_8_0(0) = 1.1
        Fuel_8_0(1) = 1.28
        Fuel_8_0(2) = 1.4
        Fuel_8_0(3) = 1.62
        Fuel_8_0(4) = 1.8
        ' At 26,000 lb the step from 5,000 to 10,000 ft is 1.95 - 1.08 = 0.87, so each 1,000 ft in
        ' that band adds 0.174. At 6,000 ft the result is 1.08 + 0.87 * 0.2 = 1.254.
        Fuel_8_0(5) = 1.95
        Fuel_8_0(6) = 2.12
        Fuel_8_0(7) = 2.24
        Fuel_8_0(8) = 2.33
        Fuel_8_0(9) = 2.5
        ' A rounded weight of 36 or more returns 2.65 at exactly 10,000 ft. The same value is the
        ' upper end for such weights in the 5,000 to 10,000 ft band.
        Fuel_8_0(10) = 2.65

        ' First entry of the 15,000 ft row. A weight that rounds to 16 at exactly 15,000 ft
        ' returns it directly, and the next row up adds 0.5 in this column.
        Fuel_9_0(0) = 1.7
        Fuel_9_0(1) = 1.93
        Fuel_9_0(2) = 2.2
        Fuel_9_0(3) = 2.4
        Fuel_9_0(4) = 2.65
        Fuel_9_0(5) = 2.83
        Fuel_9_0(6) = 3.03
        Fuel_9_0(7) = 3.31
        Fuel_9_0(8) = 3.6
        Fuel_9_0(9) = 3.8
        ' The last column here, 4.1, is returned for rounded weights of 36 or more at exactly
        ' 15,000 ft. In this column the step up from the 10,000 ft row is 4.1 - 2.65 = 1.45.
        Fuel_9_0(10) = 4.1

        ' Going up the 16,000 lb column from this row, the steps are 0.55, 0.5, 0.45, 0.4, 0.45
        ' and 0.7, ending at 5.25 at 50,000 ft. No single slope describes the column.
        Fuel_10_0(0) = 2.2
        Fuel_10_0(1) = 2.5
        Fuel_10_0(2) = 2.75
        Fuel_10_0(3) = 3.03
        Fuel_10_0(4) = 3.3
        Fuel_10_0(5) = 3.6
        Fuel_10_0(6) = 3.9
        Fuel_10_0(7) = 4.25
        Fuel_10_0(8) = 4.6
        Fuel_10_0(9) = 4.9
        ' Last entry of the 20,000 ft row. The band from 15,000 ft rises toward it from 4.1, so at
        ' 16,000 ft and a rounded weight of 36 or more the result is 4.1 + 1.2 * 0.2 = 4.34.
        Fuel_10_0(10) = 5.3

        ' First entry of the 25,000 ft row. Between 20,000 and 25,000 ft the 16,000 lb column
        ' rises by 0.55, so each 1,000 ft in that band adds 0.11.
        Fuel_10_8(0) = 2.75
        Fuel_10_8(1) = 3.0
        Fuel_10_8(2) = 3.28
        Fuel_10_8(3) = 3.6
        Fuel_10_8(4) = 3.9
        Fuel_10_8(5) = 4.3
        Fuel_10_8(6) = 4.7
        Fuel_10_8(7) = 5.1
        Fuel_10_8(8) = 5.5
        Fuel_10_8(9) = 5.9
        ' This row rises by 3.65 across its columns (2.75 to 6.4), against 3.1 in the 20,000 ft
        ' row (2.2 to 5.3). The spread between the first and last column grows at every row up to
        ' 40,000 ft (8.9). It then narrows to 8.45 and 7.75 as the heavy columns hold at 13.0.
        Fuel_10_8(10) = 6.4

        ' At 30,000 ft the first column is 3.25, up 0.5 from 25,000 ft. The 36,000 lb column rises
        ' 1.3 over the same step, so heavier weights change faster with altitude.
        Fuel_11_3(0) = 3.25
        Fuel_11_3(1) = 3.55
        Fuel_11_3(2) = 3.8
        Fuel_11_3(3) = 4.2
        ' Entry for 24,000 lb at 30,000 ft. At exactly 30,000 ft, 23,000 lb gives 4.2 - (4.2 -
        ' 4.68) * 0.5 = 4.44, and 25,000 lb gives 4.68 - (4.68 - 5.1) * 0.5 = 4.89.
        Fuel_11_3(4) = 4.68
        Fuel_11_3(5) = 5.1
        Fuel_11_3(6) = 5.6
        Fuel_11_3(7) = 6.1
        Fuel_11_3(8) = 6.6
        Fuel_11_3(9) = 7.1
        Fuel_11_3(10) = 7.7

        ' Every column of the 35,000 ft row is above the 30,000 ft row. The gap grows steadily
        ' from 0.45 at 16,000 lb to 1.55 at 36,000 lb.
        Fuel_12_0(0) = 3.7
        Fuel_12_0(1) = 4.0
        Fuel_12_0(2) = 4.33
        Fuel_12_0(3) = 4.8
        Fuel_12_0(4) = 5.3
        Fuel_12_0(5) = 5.83
        Fuel_12_0(6) = 6.45
        Fuel_12_0(7) = 7.13
        Fuel_12_0(8) = 7.8
        Fuel_12_0(9) = 8.5
        ' Rounded weights of 36 or more read 9.25 at exactly 35,000 ft. Above this row the column
        ' climbs to 13.0 by 40,000 ft, a step of 3.75 in one band, so at 37,500 ft the result is
        ' 9.25 + 3.75 * 0.5 = 11.125.
        Fuel_12_0(10) = 9.25

        ' The last entry of this row is already 13.0, the largest value in the table.
        Fuel_12_5(0) = 4.1
        ' At 40,000 ft the 16,000 lb value of 4.1 is only 0.4 above the row below. The 36,000 lb
        ' value jumps by 3.75 over the same step, the widest row-to-row gap in that column.
        Fuel_12_5(1) = 4.6
        Fuel_12_5(2) = 5.1
        Fuel_12_5(3) = 5.6
        Fuel_12_5(4) = 6.2
        Fuel_12_5(5) = 6.81
        Fuel_12_5(6) = 7.63
        Fuel_12_5(7) = 8.63
        Fuel_12_5(8) = 9.8
        ' Steps across this row widen toward the heavy end: 0.5 between the first columns, 1.5
        ' from 32,000 to 34,000 lb and 1.7 into the last column. At exactly 40,000 ft, a change in
        ' rounded weight therefore moves the result most at high weights.
        Fuel_12_5(9) = 11.3
        Fuel_12_5(10) = 13.0

        ' From index 7 (30,000 lb) on, every entry is 13.0. At exactly 45,000 ft, any rounded
        ' weight of 30 or more therefore returns 13.0.
        Fuel_13_0(0) = 4.55
        ' The 45,000 ft row starts 0.45 above the 40,000 ft row at 16,000 lb. The gap peaks at
        ' 4.37 at 30,000 lb (8.63 to 13.0) and then shrinks to 0 at 36,000 lb.
        Fuel_13_0(1) = 5.2
        Fuel_13_0(2) = 5.85
        Fuel_13_0(3) = 6.75
        Fuel_13_0(4) = 7.75
        Fuel_13_0(5) = 9.1
        ' The 28,000 lb entry is the last one below 13.0 in this row, and the step to the next
        ' column is 2.3. At exactly 45,000 ft, 29,000 lb gives 10.7 - (10.7 - 13.0) * 0.5 = 11.85.
        Fuel_13_0(6) = 10.7
        Fuel_13_0(7) = 13.0
        Fuel_13_0(8) = 13.0
        Fuel_13_0(9) = 13.0
        Fuel_13_0(10) = 13.0

        ' From index 4 (24,000 lb) on, every entry is 13.0. At exactly 50,000 ft, any rounded
        ' weight of 24 or more therefore returns 13.0.
        Fuel_13_5(0) = 5.25
        ' The top row starts at 5.25, 0.7 above the 45,000 ft row in the 16,000 lb column. It
        ' reaches 13.0 three columns sooner than that row, at index 4 instead of index 7.
        Fuel_13_5(1) = 6.3
        Fuel_13_5(2) = 7.6
        ' The step from 22,000 to 24,000 lb here, 9.8 to 13.0, is 3.2, the largest between
        ' neighbouring columns anywhere in the table. At exactly 50,000 ft, 23,000 lb gives 9.8 -
        ' (9.8 - 13.0) * 0.5 = 11.4.
        Fuel_13_5(3) = 9.8
        Fuel_13_5(4) = 13.0
        Fuel_13_5(5) = 13.0
        Fuel_13_5(6) = 13.0
        Fuel_13_5(7) = 13.0
        Fuel_13_5(8) = 13.0
        Fuel_13_5(9) = 13.0
        Fuel_13_5(10) = 13.0

        ' In VB, / on integers yields a Double, and CInt rounds it to the nearest whole number
        ' with ties going to the even one. So 16,400 gives 16, 16,600 gives 17, 16,500 gives 16
        ' and 17,500 gives 18. Any weight below 15,500 lb becomes 15 or less and matches no branch
        ' below. Because the result is a whole number, the between-column branches only ever see
        ' odd values such as 17 or 19.
        GrossWeight = CInt(GrossWeight / 1000)
        ' Every altitude branch below either tests for equality with a 5,000 ft step or uses an
        ' open interval between two steps. Each integer from 0 to 50,000 therefore falls into
        ' exactly one block. Returning 0 here gives the same value the all-zero row would.
        If CruiseAlt = 0 Then
            ' Weight is not looked at in this case. At exactly 0 ft, a rounded weight below 16 or
            ' far above 36 still yields 0, the same as any other weight.
            TempReturn = 0
        ElseIf CruiseAlt > 0 And CruiseAlt < 5000 Then
            ' Band from 0 to 5,000 ft, between Fuel_5_0 and Fuel_6_5. At 2,500 ft the fraction is
            ' 2500 / 5000 = 0.5, and at 1 ft it is 0.0002.
            TempInterp = (CruiseAlt - 0) / (5000)
            ' At an exact weight column only altitude varies, so the result moves along that
            ' column between the two rows. At 16,000 lb and 2,500 ft this gives 0 + (0.5 - 0) *
            ' 0.5 = 0.25.
            If GrossWeight = 16 Then
                ' From here on, GrossWeight holds thousands of pounds. Because it is passed ByVal,
                ' the caller's own value does not change. At 16,000 lb in this band the result is
                ' 0.5 times the fraction, so 4,000 ft gives 0.4 and 4,999 ft gives 0.4999.
                TempReturn = Fuel_5_0(0) + ((Fuel_6_5(0) - Fuel_5_0(0)) * TempInterp)
            ElseIf GrossWeight > 16 And GrossWeight < 18 Then
                ' Between two columns, both weight and altitude vary. The call passes the lower
                ' column weight 16, the column spacing 2, the rounded weight, the lower-row and
                ' upper-row values at the lower column, the same pair at the upper column, and the
                ' altitude fraction. Here the rounded weight can only be 17.
                TempReturn = Interpolate(16, 2, GrossWeight, Fuel_5_0(0), Fuel_6_5(0), Fuel_5_0(1), Fuel_6_5(1), TempInterp)
            ElseIf GrossWeight = 18 Then
                ' Because the lower row is all zero, anywhere in this band the result is just the
                ' 5,000 ft entry scaled by the altitude fraction. For example, 18,000 lb at 2,500
                ' ft gives 0.65 * 0.5 = 0.325.
                TempReturn = Fuel_5_0(1) + ((Fuel_6_5(1) - Fuel_5_0(1)) * TempInterp)
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                ' Midpoint rounding sends 18,500 lb to 18 and 19,500 lb to 20, both even, so only
                ' weights from 18,501 to 19,499 lb arrive here as 19. The four table values passed
                ' are 0 and 0.65 for 18,000 lb, then 0 and 0.8 for 20,000 lb.
                TempReturn = Interpolate(18, 2, GrossWeight, Fuel_5_0(1), Fuel_6_5(1), Fuel_5_0(2), Fuel_6_5(2), TempInterp)
            ElseIf GrossWeight = 20 Then
                ' 20,000 lb at 1,000 ft: the fraction is 0.2, so the result is 0 + (0.8 - 0) * 0.2
                ' = 0.16.
                TempReturn = Fuel_5_0(2) + ((Fuel_6_5(2) - Fuel_5_0(2)) * TempInterp)
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                TempReturn = Interpolate(20, 2, GrossWeight, Fuel_5_0(2), Fuel_6_5(2), Fuel_5_0(3), Fuel_6_5(3), TempInterp)
            ElseIf GrossWeight = 22 Then
                TempReturn = Fuel_5_0(3) + ((Fuel_6_5(3) - Fuel_5_0(3)) * TempInterp)
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                TempReturn = Interpolate(22, 2, GrossWeight, Fuel_5_0(3), Fuel_6_5(3), Fuel_5_0(4), Fuel_6_5(4), TempInterp)
            ElseIf GrossWeight = 24 Then
                TempReturn = Fuel_5_0(4) + ((Fuel_6_5(4) - Fuel_5_0(4)) * TempInterp)
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                TempReturn = Interpolate(24, 2, GrossWeight, Fuel_5_0(4), Fuel_6_5(4), Fuel_5_0(5), Fuel_6_5(5), TempInterp)
            ElseIf GrossWeight = 26 Then
                ' 26,000 lb at 2,500 ft gives 0 + (1.08 - 0) * 0.5 = 0.54.
                TempReturn = Fuel_5_0(5) + ((Fuel_6_5(5) - Fuel_5_0(5)) * TempInterp)
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                TempReturn = Interpolate(26, 2, GrossWeight, Fuel_5_0(5), Fuel_6_5(5), Fuel_5_0(6), Fuel_6_5(6), TempInterp)
            ElseIf GrossWeight = 28 Then
                TempReturn = Fuel_5_0(6) + ((Fuel_6_5(6) - Fuel_5_0(6)) * TempInterp)
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                TempReturn = Interpolate(28, 2, GrossWeight, Fuel_5_0(6), Fuel_6_5(6), Fuel_5_0(7), Fuel_6_5(7), TempInterp)
            ElseIf GrossWeight = 30 Then
                TempReturn = Fuel_5_0(7) + ((Fuel_6_5(7) - Fuel_5_0(7)) * TempInterp)
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                ' The branch for 31 passes the 30,000 lb column (0 and 1.2), then the 32,000 lb
                ' column (0 and 1.25), with weights in thousands, as in every Interpolate call
                ' here.
                TempReturn = Interpolate(30, 2, GrossWeight, Fuel_5_0(7), Fuel_6_5(7), Fuel_5_0(8), Fuel_6_5(8), TempInterp)
            ElseIf GrossWeight = 32 Then
                TempReturn = Fuel_5_0(8) + ((Fuel_6_5(8) - Fuel_5_0(8)) * TempInterp)
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                TempReturn = Interpolate(32, 2, GrossWeight, Fuel_5_0(8), Fuel_6_5(8), Fuel_5_0(9), Fuel_6_5(9), TempInterp)
            ElseIf GrossWeight = 34 Then
                TempReturn = Fuel_5_0(9) + ((Fuel_6_5(9) - Fuel_5_0(9)) * TempInterp)
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                ' The last between-column branch pairs columns 9 and 10, and here the rounded
                ' weight can only be 35.
                TempReturn = Interpolate(34, 2, GrossWeight, Fuel_5_0(9), Fuel_6_5(9), Fuel_5_0(10), Fuel_6_5(10), TempInterp)
            ElseIf GrossWeight >= 36 Then
                ' Any weight from 35,500 lb up, however large, lands on this branch and reads
                ' column 10. At 4,000 ft that gives 1.35 * 0.8 = 1.08.
                TempReturn = Fuel_5_0(10) + ((Fuel_6_5(10) - Fuel_5_0(10)) * TempInterp)
            End If
        ElseIf CruiseAlt = 5000 Then
            ' At exactly 5,000 ft only Fuel_6_5 is read and only weight varies. The exact-altitude
            ' blocks below all follow this same pattern with their own row.
            If GrossWeight = 16 Then
                ' Weights from 15,500 to 16,500 lb inclusive round to 16 and read 0.5 here. 15,499
                ' lb rounds to 15, matches no branch and returns 0, so at this altitude the result
                ' jumps from 0 to 0.5 across that one pound.
                TempReturn = Fuel_6_5(0)
            ElseIf GrossWeight > 16 And GrossWeight < 18 Then
                ' The difference is divided with /, which gives a Double, so (17 - 16) / 2 is 0.5.
                ' Using \ would give 0 and always return the lower column.
                IntAlt = (GrossWeight - 16) / 2
                ' This subtraction form equals the lower value plus (upper - lower) * fraction. At
                ' 17,000 lb it gives 0.5 - (0.5 - 0.65) * 0.5 = 0.575.
                TempReturn = Fuel_6_5(0) - ((Fuel_6_5(0) - Fuel_6_5(1)) * IntAlt)
            ElseIf GrossWeight = 18 Then
                ' Both half-thousand ties next to 18 round to it, so this branch covers every
                ' weight from 17,500 to 18,500 lb inclusive. Each even column thus takes a flat
                ' stretch of 1,001 whole pounds, while an odd column takes only the 999 between
                ' its ties.
                TempReturn = Fuel_6_5(1)
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                IntAlt = (GrossWeight - 18) / 2
                ' At 19,000 lb this gives 0.65 - (0.65 - 0.8) * 0.5 = 0.725, the midpoint of the
                ' 18,000 and 20,000 lb entries.
                TempReturn = Fuel_6_5(1) - ((Fuel_6_5(1) - Fuel_6_5(2)) * IntAlt)
            ElseIf GrossWeight = 20 Then
                TempReturn = Fuel_6_5(2)
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                IntAlt = (GrossWeight - 20) / 2
                TempReturn = Fuel_6_5(2) - ((Fuel_6_5(2) - Fuel_6_5(3)) * IntAlt)
            ElseIf GrossWeight = 22 Then
                TempReturn = Fuel_6_5(3)
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                IntAlt = (GrossWeight - 22) / 2
                TempReturn = Fuel_6_5(3) - ((Fuel_6_5(3) - Fuel_6_5(4)) * IntAlt)
            ElseIf GrossWeight = 24 Then
                TempReturn = Fuel_6_5(4)
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                IntAlt = (GrossWeight - 24) / 2
                TempReturn = Fuel_6_5(4) - ((Fuel_6_5(4) - Fuel_6_5(5)) * IntAlt)
            ElseIf GrossWeight = 26 Then
                TempReturn = Fuel_6_5(5)
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                IntAlt = (GrossWeight - 26) / 2
                TempReturn = Fuel_6_5(5) - ((Fuel_6_5(5) - Fuel_6_5(6)) * IntAlt)
            ElseIf GrossWeight = 28 Then
                TempReturn = Fuel_6_5(6)
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                IntAlt = (GrossWeight - 28) / 2
                TempReturn = Fuel_6_5(6) - ((Fuel_6_5(6) - Fuel_6_5(7)) * IntAlt)
            ElseIf GrossWeight = 30 Then
                TempReturn = Fuel_6_5(7)
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                IntAlt = (GrossWeight - 30) / 2
                ' At 31,000 lb: 1.2 - (1.2 - 1.25) * 0.5 = 1.225.
                TempReturn = Fuel_6_5(7) - ((Fuel_6_5(7) - Fuel_6_5(8)) * IntAlt)
            ElseIf GrossWeight = 32 Then
                TempReturn = Fuel_6_5(8)
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                IntAlt = (GrossWeight - 32) / 2
                TempReturn = Fuel_6_5(8) - ((Fuel_6_5(8) - Fuel_6_5(9)) * IntAlt)
            ElseIf GrossWeight = 34 Then
                TempReturn = Fuel_6_5(9)
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                IntAlt = (GrossWeight - 34) / 2
                TempReturn = Fuel_6_5(9) - ((Fuel_6_5(9) - Fuel_6_5(10)) * IntAlt)
            ElseIf GrossWeight >= 36 Then
                ' Rounded weights of 36 and up stop at the last column, so at exactly 5,000 ft
                ' both 36,000 lb and 60,000 lb return 1.35.
                TempReturn = Fuel_6_5(10)
            End If
        ElseIf CruiseAlt > 5000 And CruiseAlt < 10000 Then
            ' Band from 5,000 to 10,000 ft, between Fuel_6_5 and Fuel_8_0. At 7,500 ft and 20,000
            ' lb this gives 0.8 + (1.4 - 0.8) * 0.5 = 1.1.
            TempInterp = (CruiseAlt - 5000) / (5000)
            If GrossWeight = 16 Then
                ' 16,000 lb at 6,000 ft: the fraction is 0.2, giving 0.5 + (1.1 - 0.5) * 0.2 =
                ' 0.62.
                TempReturn = Fuel_6_5(0) + ((Fuel_8_0(0) - Fuel_6_5(0)) * TempInterp)
            ElseIf GrossWeight > 16 And GrossWeight < 18 Then
                ' The argument order matches the 0 to 5,000 ft block: both rows at column 0, then
                ' both rows at column 1, then the altitude fraction.
                TempReturn = Interpolate(16, 2, GrossWeight, Fuel_6_5(0), Fuel_8_0(0), Fuel_6_5(1), Fuel_8_0(1), TempInterp)
            ElseIf GrossWeight = 18 Then
                ' 18,000 lb at 8,000 ft: fraction 0.6, so 0.65 + (1.28 - 0.65) * 0.6 = 1.028.
                TempReturn = Fuel_6_5(1) + ((Fuel_8_0(1) - Fuel_6_5(1)) * TempInterp)
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                TempReturn = Interpolate(18, 2, GrossWeight, Fuel_6_5(1), Fuel_8_0(1), Fuel_6_5(2), Fuel_8_0(2), TempInterp)
            ElseIf GrossWeight = 20 Then
                TempReturn = Fuel_6_5(2) + ((Fuel_8_0(2) - Fuel_6_5(2)) * TempInterp)
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                TempReturn = Interpolate(20, 2, GrossWeight, Fuel_6_5(2), Fuel_8_0(2), Fuel_6_5(3), Fuel_8_0(3), TempInterp)
            ElseIf GrossWeight = 22 Then
                TempReturn = Fuel_6_5(3) + ((Fuel_8_0(3) - Fuel_6_5(3)) * TempInterp)
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                TempReturn = Interpolate(22, 2, GrossWeight, Fuel_6_5(3), Fuel_8_0(3), Fuel_6_5(4), Fuel_8_0(4), TempInterp)
            ElseIf GrossWeight = 24 Then
                TempReturn = Fuel_6_5(4) + ((Fuel_8_0(4) - Fuel_6_5(4)) * TempInterp)
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                TempReturn = Interpolate(24, 2, GrossWeight, Fuel_6_5(4), Fuel_8_0(4), Fuel_6_5(5), Fuel_8_0(5), TempInterp)
            ElseIf GrossWeight = 26 Then
                TempReturn = Fuel_6_5(5) + ((Fuel_8_0(5) - Fuel_6_5(5)) * TempInterp)
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                TempReturn = Interpolate(26, 2, GrossWeight, Fuel_6_5(5), Fuel_8_0(5), Fuel_6_5(6), Fuel_8_0(6), TempInterp)
            ElseIf GrossWeight = 28 Then
                ' 28,000 lb at 7,000 ft: fraction 0.4, so 1.13 + (2.12 - 1.13) * 0.4 = 1.526.
                TempReturn = Fuel_6_5(6) + ((Fuel_8_0(6) - Fuel_6_5(6)) * TempInterp)
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                TempReturn = Interpolate(28, 2, GrossWeight, Fuel_6_5(6), Fuel_8_0(6), Fuel_6_5(7), Fuel_8_0(7), TempInterp)
            ElseIf GrossWeight = 30 Then
                TempReturn = Fuel_6_5(7) + ((Fuel_8_0(7) - Fuel_6_5(7)) * TempInterp)
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                TempReturn = Interpolate(30, 2, GrossWeight, Fuel_6_5(7), Fuel_8_0(7), Fuel_6_5(8), Fuel_8_0(8), TempInterp)
            ElseIf GrossWeight = 32 Then
                TempReturn = Fuel_6_5(8) + ((Fuel_8_0(8) - Fuel_6_5(8)) * TempInterp)
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                TempReturn = Interpolate(32, 2, GrossWeight, Fuel_6_5(8), Fuel_8_0(8), Fuel_6_5(9), Fuel_8_0(9), TempInterp)
            ElseIf GrossWeight = 34 Then
                TempReturn = Fuel_6_5(9) + ((Fuel_8_0(9) - Fuel_6_5(9)) * TempInterp)
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                TempReturn = Interpolate(34, 2, GrossWeight, Fuel_6_5(9), Fuel_8_0(9), Fuel_6_5(10), Fuel_8_0(10), TempInterp)
            ElseIf GrossWeight >= 36 Then
                ' At 9,000 ft, rounded weights of 36 or more give 1.35 + (2.65 - 1.35) * 0.8 =
                ' 2.39.
                TempReturn = Fuel_6_5(10) + ((Fuel_8_0(10) - Fuel_6_5(10)) * TempInterp)
            End If
        ElseIf CruiseAlt = 10000 Then
            ' Exactly 10,000 ft reads Fuel_8_0. At 21,000 lb this gives 1.4 - (1.4 - 1.62) * 0.5 =
            ' 1.51.
            If GrossWeight = 16 Then
                ' The exact-altitude block reads one row while the bands on either side read two,
                ' and the values still meet. At 9,999 ft and 16,000 lb the band below gives 0.5 +
                ' 0.6 * 0.9998 = 1.09988, just under the 1.1 returned here.
                TempReturn = Fuel_8_0(0)
            ElseIf GrossWeight > 16 And GrossWeight < 18 Then
                IntAlt = (GrossWeight - 16) / 2
                ' At 17,000 lb this is 1.1 - (1.1 - 1.28) * 0.5 = 1.19.
                TempReturn = Fuel_8_0(0) - ((Fuel_8_0(0) - Fuel_8_0(1)) * IntAlt)
            ElseIf GrossWeight = 18 Then
                TempReturn = Fuel_8_0(1)
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                IntAlt = (GrossWeight - 18) / 2
                TempReturn = Fuel_8_0(1) - ((Fuel_8_0(1) - Fuel_8_0(2)) * IntAlt)
            ElseIf GrossWeight = 20 Then
                TempReturn = Fuel_8_0(2)
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                IntAlt = (GrossWeight - 20) / 2
                TempReturn = Fuel_8_0(2) - ((Fuel_8_0(2) - Fuel_8_0(3)) * IntAlt)
            ElseIf GrossWeight = 22 Then
                TempReturn = Fuel_8_0(3)
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                IntAlt = (GrossWeight - 22) / 2
                TempReturn = Fuel_8_0(3) - ((Fuel_8_0(3) - Fuel_8_0(4)) * IntAlt)
            ElseIf GrossWeight = 24 Then
                TempReturn = Fuel_8_0(4)
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                IntAlt = (GrossWeight - 24) / 2
                TempReturn = Fuel_8_0(4) - ((Fuel_8_0(4) - Fuel_8_0(5)) * IntAlt)
            ElseIf GrossWeight = 26 Then
                TempReturn = Fuel_8_0(5)
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                IntAlt = (GrossWeight - 26) / 2
                ' At 27,000 lb: 1.95 - (1.95 - 2.12) * 0.5 = 2.035.
                TempReturn = Fuel_8_0(5) - ((Fuel_8_0(5) - Fuel_8_0(6)) * IntAlt)
            ElseIf GrossWeight = 28 Then
                TempReturn = Fuel_8_0(6)
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                IntAlt = (GrossWeight - 28) / 2
                TempReturn = Fuel_8_0(6) - ((Fuel_8_0(6) - Fuel_8_0(7)) * IntAlt)
            ElseIf GrossWeight = 30 Then
                TempReturn = Fuel_8_0(7)
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                IntAlt = (GrossWeight - 30) / 2
                TempReturn = Fuel_8_0(7) - ((Fuel_8_0(7) - Fuel_8_0(8)) * IntAlt)
            ElseIf GrossWeight = 32 Then
                TempReturn = Fuel_8_0(8)
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                IntAlt = (GrossWeight - 32) / 2
                TempReturn = Fuel_8_0(8) - ((Fuel_8_0(8) - Fuel_8_0(9)) * IntAlt)
            ElseIf GrossWeight = 34 Then
                TempReturn = Fuel_8_0(9)
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                IntAlt = (GrossWeight - 34) / 2
                TempReturn = Fuel_8_0(9) - ((Fuel_8_0(9) - Fuel_8_0(10)) * IntAlt)
            ElseIf GrossWeight >= 36 Then
                ' Returns 2.65 for every rounded weight from 36 up.
                TempReturn = Fuel_8_0(10)
            End If
        ElseIf CruiseAlt > 10000 And CruiseAlt < 15000 Then
            ' Band from 10,000 to 15,000 ft, between Fuel_8_0 and Fuel_9_0. At 11,000 ft the
            ' fraction is 0.2, so 24,000 lb gives 1.8 + (2.65 - 1.8) * 0.2 = 1.97.
            TempInterp = (CruiseAlt - 10000) / (5000)
            If GrossWeight = 16 Then
                ' 16,000 lb at 12,500 ft: fraction 0.5, so 1.1 + (1.7 - 1.1) * 0.5 = 1.4.
                TempReturn = Fuel_8_0(0) + ((Fuel_9_0(0) - Fuel_8_0(0)) * TempInterp)
            ElseIf GrossWeight > 16 And GrossWeight < 18 Then
                ' Passes 1.1 and 1.7 for the 16,000 lb column, then 1.28 and 1.93 for 18,000 lb.
                ' The rounded weight here can only be 17, which every weight from 16,501 to 17,499
                ' lb becomes.
                TempReturn = Interpolate(16, 2, GrossWeight, Fuel_8_0(0), Fuel_9_0(0), Fuel_8_0(1), Fuel_9_0(1), TempInterp)
            ElseIf GrossWeight = 18 Then
                TempReturn = Fuel_8_0(1) + ((Fuel_9_0(1) - Fuel_8_0(1)) * TempInterp)
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                TempReturn = Interpolate(18, 2, GrossWeight, Fuel_8_0(1), Fuel_9_0(1), Fuel_8_0(2), Fuel_9_0(2), TempInterp)
            ElseIf GrossWeight = 20 Then
                TempReturn = Fuel_8_0(2) + ((Fuel_9_0(2) - Fuel_8_0(2)) * TempInterp)
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                TempReturn = Interpolate(20, 2, GrossWeight, Fuel_8_0(2), Fuel_9_0(2), Fuel_8_0(3), Fuel_9_0(3), TempInterp)
            ElseIf GrossWeight = 22 Then
                TempReturn = Fuel_8_0(3) + ((Fuel_9_0(3) - Fuel_8_0(3)) * TempInterp)
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                TempReturn = Interpolate(22, 2, GrossWeight, Fuel_8_0(3), Fuel_9_0(3), Fuel_8_0(4), Fuel_9_0(4), TempInterp)
            ElseIf GrossWeight = 24 Then
                TempReturn = Fuel_8_0(4) + ((Fuel_9_0(4) - Fuel_8_0(4)) * TempInterp)
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                TempReturn = Interpolate(24, 2, GrossWeight, Fuel_8_0(4), Fuel_9_0(4), Fuel_8_0(5), Fuel_9_0(5), TempInterp)
            ElseIf GrossWeight = 26 Then
                TempReturn = Fuel_8_0(5) + ((Fuel_9_0(5) - Fuel_8_0(5)) * TempInterp)
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                TempReturn = Interpolate(26, 2, GrossWeight, Fuel_8_0(5), Fuel_9_0(5), Fuel_8_0(6), Fuel_9_0(6), TempInterp)
            ElseIf GrossWeight = 28 Then
                ' 28,000 lb at 13,000 ft: fraction 0.6, so 2.12 + (3.03 - 2.12) * 0.6 = 2.666.
                TempReturn = Fuel_8_0(6) + ((Fuel_9_0(6) - Fuel_8_0(6)) * TempInterp)
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                TempReturn = Interpolate(28, 2, GrossWeight, Fuel_8_0(6), Fuel_9_0(6), Fuel_8_0(7), Fuel_9_0(7), TempInterp)
            ElseIf GrossWeight = 30 Then
                TempReturn = Fuel_8_0(7) + ((Fuel_9_0(7) - Fuel_8_0(7)) * TempInterp)
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                TempReturn = Interpolate(30, 2, GrossWeight, Fuel_8_0(7), Fuel_9_0(7), Fuel_8_0(8), Fuel_9_0(8), TempInterp)
            ElseIf GrossWeight = 32 Then
                TempReturn = Fuel_8_0(8) + ((Fuel_9_0(8) - Fuel_8_0(8)) * TempInterp)
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                TempReturn = Interpolate(32, 2, GrossWeight, Fuel_8_0(8), Fuel_9_0(8), Fuel_8_0(9), Fuel_9_0(9), TempInterp)
            ElseIf GrossWeight = 34 Then
                TempReturn = Fuel_8_0(9) + ((Fuel_9_0(9) - Fuel_8_0(9)) * TempInterp)
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                TempReturn = Interpolate(34, 2, GrossWeight, Fuel_8_0(9), Fuel_9_0(9), Fuel_8_0(10), Fuel_9_0(10), TempInterp)
            ElseIf GrossWeight >= 36 Then
                ' At 14,000 ft the fraction is 0.8, so rounded weights of 36 or more give 2.65 +
                ' (4.1 - 2.65) * 0.8 = 3.81.
                TempReturn = Fuel_8_0(10) + ((Fuel_9_0(10) - Fuel_8_0(10)) * TempInterp)
            End If
        ElseIf CruiseAlt = 15000 Then
            ' Exactly 15,000 ft reads Fuel_9_0. At 29,000 lb this gives 3.03 - (3.03 - 3.31) * 0.5
            ' = 3.17.
            If GrossWeight = 16 Then
                ' A rounded weight of 16 returns 1.7 here, with no altitude fraction involved.
                TempReturn = Fuel_9_0(0)
            ElseIf GrossWeight > 16 And GrossWeight < 18 Then
                IntAlt = (GrossWeight - 16) / 2
                ' At 17,000 lb: 1.7 - (1.7 - 1.93) * 0.5 = 1.815.
                TempReturn = Fuel_9_0(0) - ((Fuel_9_0(0) - Fuel_9_0(1)) * IntAlt)
            ElseIf GrossWeight = 18 Then
                TempReturn = Fuel_9_0(1)
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                IntAlt = (GrossWeight - 18) / 2
                TempReturn = Fuel_9_0(1) - ((Fuel_9_0(1) - Fuel_9_0(2)) * IntAlt)
            ElseIf GrossWeight = 20 Then
                TempReturn = Fuel_9_0(2)
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                IntAlt = (GrossWeight - 20) / 2
                TempReturn = Fuel_9_0(2) - ((Fuel_9_0(2) - Fuel_9_0(3)) * IntAlt)
            ElseIf GrossWeight = 22 Then
                TempReturn = Fuel_9_0(3)
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                IntAlt = (GrossWeight - 22) / 2
                TempReturn = Fuel_9_0(3) - ((Fuel_9_0(3) - Fuel_9_0(4)) * IntAlt)
            ElseIf GrossWeight = 24 Then
                TempReturn = Fuel_9_0(4)
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                IntAlt = (GrossWeight - 24) / 2
                TempReturn = Fuel_9_0(4) - ((Fuel_9_0(4) - Fuel_9_0(5)) * IntAlt)
            ElseIf GrossWeight = 26 Then
                TempReturn = Fuel_9_0(5)
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                IntAlt = (GrossWeight - 26) / 2
                ' At 27,000 lb: 2.83 - (2.83 - 3.03) * 0.5 = 2.93.
                TempReturn = Fuel_9_0(5) - ((Fuel_9_0(5) - Fuel_9_0(6)) * IntAlt)
            ElseIf GrossWeight = 28 Then
                TempReturn = Fuel_9_0(6)
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                IntAlt = (GrossWeight - 28) / 2
                TempReturn = Fuel_9_0(6) - ((Fuel_9_0(6) - Fuel_9_0(7)) * IntAlt)
            ElseIf GrossWeight = 30 Then
                TempReturn = Fuel_9_0(7)
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                IntAlt = (GrossWeight - 30) / 2
                TempReturn = Fuel_9_0(7) - ((Fuel_9_0(7) - Fuel_9_0(8)) * IntAlt)
            ElseIf GrossWeight = 32 Then
                TempReturn = Fuel_9_0(8)
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                IntAlt = (GrossWeight - 32) / 2
                TempReturn = Fuel_9_0(8) - ((Fuel_9_0(8) - Fuel_9_0(9)) * IntAlt)
            ElseIf GrossWeight = 34 Then
                TempReturn = Fuel_9_0(9)
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                IntAlt = (GrossWeight - 34) / 2
                TempReturn = Fuel_9_0(9) - ((Fuel_9_0(9) - Fuel_9_0(10)) * IntAlt)
            ElseIf GrossWeight >= 36 Then
                ' Rounded weights of 36 or more return 4.1, the largest value in the 15,000 ft
                ' row.
                TempReturn = Fuel_9_0(10)
            End If
        ElseIf CruiseAlt > 15000 And CruiseAlt < 20000 Then
            ' Band from 15,000 to 20,000 ft, between Fuel_9_0 and Fuel_10_0. At 18,000 ft the
            ' fraction is 0.6, so 16,000 lb gives 1.7 + (2.2 - 1.7) * 0.6 = 2.0.
            TempInterp = (CruiseAlt - 15000) / (5000)
            If GrossWeight = 16 Then
                ' This band repeats the same branch layout with Fuel_9_0 as the lower row. At
                ' 16,000 lb and 16,000 ft the fraction 0.2 gives 1.7 + 0.5 * 0.2 = 1.8.
                TempReturn = Fuel_9_0(0) + ((Fuel_10_0(0) - Fuel_9_0(0)) * TempInterp)
            ElseIf GrossWeight > 16 And GrossWeight < 18 Then
                TempReturn = Interpolate(16, 2, GrossWeight, Fuel_9_0(0), Fuel_10_0(0), Fuel_9_0(1), Fuel_10_0(1), TempInterp)
            ElseIf GrossWeight = 18 Then
                TempReturn = Fuel_9_0(1) + ((Fuel_10_0(1) - Fuel_9_0(1)) * TempInterp)
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                TempReturn = Interpolate(18, 2, GrossWeight, Fuel_9_0(1), Fuel_10_0(1), Fuel_9_0(2), Fuel_10_0(2), TempInterp)
            ElseIf GrossWeight = 20 Then
                TempReturn = Fuel_9_0(2) + ((Fuel_10_0(2) - Fuel_9_0(2)) * TempInterp)
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                TempReturn = Interpolate(20, 2, GrossWeight, Fuel_9_0(2), Fuel_10_0(2), Fuel_9_0(3), Fuel_10_0(3), TempInterp)
            ElseIf GrossWeight = 22 Then
                TempReturn = Fuel_9_0(3) + ((Fuel_10_0(3) - Fuel_9_0(3)) * TempInterp)
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                TempReturn = Interpolate(22, 2, GrossWeight, Fuel_9_0(3), Fuel_10_0(3), Fuel_9_0(4), Fuel_10_0(4), TempInterp)
            ElseIf GrossWeight = 24 Then
                TempReturn = Fuel_9_0(4) + ((Fuel_10_0(4) - Fuel_9_0(4)) * TempInterp)
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                TempReturn = Interpolate(24, 2, GrossWeight, Fuel_9_0(4), Fuel_10_0(4), Fuel_9_0(5), Fuel_10_0(5), TempInterp)
            ElseIf GrossWeight = 26 Then
                TempReturn = Fuel_9_0(5) + ((Fuel_10_0(5) - Fuel_9_0(5)) * TempInterp)
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                TempReturn = Interpolate(26, 2, GrossWeight, Fuel_9_0(5), Fuel_10_0(5), Fuel_9_0(6), Fuel_10_0(6), TempInterp)
            ElseIf GrossWeight = 28 Then
                ' 28,000 lb at 16,000 ft: 3.03 + (3.9 - 3.03) * 0.2 = 3.204.
                TempReturn = Fuel_9_0(6) + ((Fuel_10_0(6) - Fuel_9_0(6)) * TempInterp)
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                TempReturn = Interpolate(28, 2, GrossWeight, Fuel_9_0(6), Fuel_10_0(6), Fuel_9_0(7), Fuel_10_0(7), TempInterp)
            ElseIf GrossWeight = 30 Then
                TempReturn = Fuel_9_0(7) + ((Fuel_10_0(7) - Fuel_9_0(7)) * TempInterp)
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                TempReturn = Interpolate(30, 2, GrossWeight, Fuel_9_0(7), Fuel_10_0(7), Fuel_9_0(8), Fuel_10_0(8), TempInterp)
            ElseIf GrossWeight = 32 Then
                TempReturn = Fuel_9_0(8) + ((Fuel_10_0(8) - Fuel_9_0(8)) * TempInterp)
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                TempReturn = Interpolate(32, 2, GrossWeight, Fuel_9_0(8), Fuel_10_0(8), Fuel_9_0(9), Fuel_10_0(9), TempInterp)
            ElseIf GrossWeight = 34 Then
                TempReturn = Fuel_9_0(9) + ((Fuel_10_0(9) - Fuel_9_0(9)) * TempInterp)
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                TempReturn = Interpolate(34, 2, GrossWeight, Fuel_9_0(9), Fuel_10_0(9), Fuel_9_0(10), Fuel_10_0(10), TempInterp)
            ElseIf GrossWeight >= 36 Then
                ' At 19,000 ft, rounded weights of 36 or more give 4.1 + (5.3 - 4.1) * 0.8 = 5.06.
                TempReturn = Fuel_9_0(10) + ((Fuel_10_0(10) - Fuel_9_0(10)) * TempInterp)
            End If
        ElseIf CruiseAlt = 20000 Then
            ' Exactly 20,000 ft reads Fuel_10_0. At 35,000 lb this gives 4.9 - (4.9 - 5.3) * 0.5 =
            ' 5.1.
            If GrossWeight = 16 Then
                ' At exactly 20,000 ft, a weight that rounds to 16 reads 2.2.
                TempReturn = Fuel_10_0(0)
            ElseIf GrossWeight > 16 And GrossWeight < 18 Then
                IntAlt = (GrossWeight - 16) / 2
                TempReturn = Fuel_10_0(0) - ((Fuel_10_0(0) - Fuel_10_0(1)) * IntAlt)
            ElseIf GrossWeight = 18 Then
                TempReturn = Fuel_10_0(1)
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                IntAlt = (GrossWeight - 18) / 2
                TempReturn = Fuel_10_0(1) - ((Fuel_10_0(1) - Fuel_10_0(2)) * IntAlt)
            ElseIf GrossWeight = 20 Then
                TempReturn = Fuel_10_0(2)
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                IntAlt = (GrossWeight - 20) / 2
                TempReturn = Fuel_10_0(2) - ((Fuel_10_0(2) - Fuel_10_0(3)) * IntAlt)
            ElseIf GrossWeight = 22 Then
                TempReturn = Fuel_10_0(3)
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                IntAlt = (GrossWeight - 22) / 2
                TempReturn = Fuel_10_0(3) - ((Fuel_10_0(3) - Fuel_10_0(4)) * IntAlt)
            ElseIf GrossWeight = 24 Then
                TempReturn = Fuel_10_0(4)
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                IntAlt = (GrossWeight - 24) / 2
                TempReturn = Fuel_10_0(4) - ((Fuel_10_0(4) - Fuel_10_0(5)) * IntAlt)
            ElseIf GrossWeight = 26 Then
                TempReturn = Fuel_10_0(5)
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                IntAlt = (GrossWeight - 26) / 2
                ' At 27,000 lb: 3.6 - (3.6 - 3.9) * 0.5 = 3.75.
                TempReturn = Fuel_10_0(5) - ((Fuel_10_0(5) - Fuel_10_0(6)) * IntAlt)
            ElseIf GrossWeight = 28 Then
                TempReturn = Fuel_10_0(6)
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                IntAlt = (GrossWeight - 28) / 2
                TempReturn = Fuel_10_0(6) - ((Fuel_10_0(6) - Fuel_10_0(7)) * IntAlt)
            ElseIf GrossWeight = 30 Then
                TempReturn = Fuel_10_0(7)
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                IntAlt = (GrossWeight - 30) / 2
                TempReturn = Fuel_10_0(7) - ((Fuel_10_0(7) - Fuel_10_0(8)) * IntAlt)
            ElseIf GrossWeight = 32 Then
                TempReturn = Fuel_10_0(8)
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                IntAlt = (GrossWeight - 32) / 2
                TempReturn = Fuel_10_0(8) - ((Fuel_10_0(8) - Fuel_10_0(9)) * IntAlt)
            ElseIf GrossWeight = 34 Then
                TempReturn = Fuel_10_0(9)
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                IntAlt = (GrossWeight - 34) / 2
                TempReturn = Fuel_10_0(9) - ((Fuel_10_0(9) - Fuel_10_0(10)) * IntAlt)
            ElseIf GrossWeight >= 36 Then
                ' Heavy weights stop at column 10 here, as in the other exact blocks, and return
                ' 5.3.
                TempReturn = Fuel_10_0(10)
            End If
        ElseIf CruiseAlt > 20000 And CruiseAlt < 25000 Then
            ' Band from 20,000 to 25,000 ft, between Fuel_10_0 and Fuel_10_8. At 22,500 ft and
            ' 36,000 lb or more this gives 5.3 + (6.4 - 5.3) * 0.5 = 5.85.
            TempInterp = (CruiseAlt - 20000) / (5000)
            If GrossWeight = 16 Then
                ' 16,000 lb at 21,000 ft: fraction 0.2, so 2.2 + (2.75 - 2.2) * 0.2 = 2.31.
                TempReturn = Fuel_10_0(0) + ((Fuel_10_8(0) - Fuel_10_0(0)) * TempInterp)
            ElseIf GrossWeight > 16 And GrossWeight < 18 Then
                TempReturn = Interpolate(16, 2, GrossWeight, Fuel_10_0(0), Fuel_10_8(0), Fuel_10_0(1), Fuel_10_8(1), TempInterp)
            ElseIf GrossWeight = 18 Then
                TempReturn = Fuel_10_0(1) + ((Fuel_10_8(1) - Fuel_10_0(1)) * TempInterp)
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                TempReturn = Interpolate(18, 2, GrossWeight, Fuel_10_0(1), Fuel_10_8(1), Fuel_10_0(2), Fuel_10_8(2), TempInterp)
            ElseIf GrossWeight = 20 Then
                TempReturn = Fuel_10_0(2) + ((Fuel_10_8(2) - Fuel_10_0(2)) * TempInterp)
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                TempReturn = Interpolate(20, 2, GrossWeight, Fuel_10_0(2), Fuel_10_8(2), Fuel_10_0(3), Fuel_10_8(3), TempInterp)
            ElseIf GrossWeight = 22 Then
                TempReturn = Fuel_10_0(3) + ((Fuel_10_8(3) - Fuel_10_0(3)) * TempInterp)
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                TempReturn = Interpolate(22, 2, GrossWeight, Fuel_10_0(3), Fuel_10_8(3), Fuel_10_0(4), Fuel_10_8(4), TempInterp)
            ElseIf GrossWeight = 24 Then
                TempReturn = Fuel_10_0(4) + ((Fuel_10_8(4) - Fuel_10_0(4)) * TempInterp)
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                TempReturn = Interpolate(24, 2, GrossWeight, Fuel_10_0(4), Fuel_10_8(4), Fuel_10_0(5), Fuel_10_8(5), TempInterp)
            ElseIf GrossWeight = 26 Then
                TempReturn = Fuel_10_0(5) + ((Fuel_10_8(5) - Fuel_10_0(5)) * TempInterp)
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                TempReturn = Interpolate(26, 2, GrossWeight, Fuel_10_0(5), Fuel_10_8(5), Fuel_10_0(6), Fuel_10_8(6), TempInterp)
            ElseIf GrossWeight = 28 Then
                ' 28,000 lb at 24,000 ft: 3.9 + (4.7 - 3.9) * 0.8 = 4.54.
                TempReturn = Fuel_10_0(6) + ((Fuel_10_8(6) - Fuel_10_0(6)) * TempInterp)
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                TempReturn = Interpolate(28, 2, GrossWeight, Fuel_10_0(6), Fuel_10_8(6), Fuel_10_0(7), Fuel_10_8(7), TempInterp)
            ElseIf GrossWeight = 30 Then
                TempReturn = Fuel_10_0(7) + ((Fuel_10_8(7) - Fuel_10_0(7)) * TempInterp)
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                TempReturn = Interpolate(30, 2, GrossWeight, Fuel_10_0(7), Fuel_10_8(7), Fuel_10_0(8), Fuel_10_8(8), TempInterp)
            ElseIf GrossWeight = 32 Then
                TempReturn = Fuel_10_0(8) + ((Fuel_10_8(8) - Fuel_10_0(8)) * TempInterp)
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                TempReturn = Interpolate(32, 2, GrossWeight, Fuel_10_0(8), Fuel_10_8(8), Fuel_10_0(9), Fuel_10_8(9), TempInterp)
            ElseIf GrossWeight = 34 Then
                TempReturn = Fuel_10_0(9) + ((Fuel_10_8(9) - Fuel_10_0(9)) * TempInterp)
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                TempReturn = Interpolate(34, 2, GrossWeight, Fuel_10_0(9), Fuel_10_8(9), Fuel_10_0(10), Fuel_10_8(10), TempInterp)
            ElseIf GrossWeight >= 36 Then
                ' At 24,000 ft the fraction 0.8 gives 5.3 + 1.1 * 0.8 = 6.18 for rounded weights
                ' of 36 or more.
                TempReturn = Fuel_10_0(10) + ((Fuel_10_8(10) - Fuel_10_0(10)) * TempInterp)
            End If
        ElseIf CruiseAlt = 25000 Then
            ' Exactly 25,000 ft reads Fuel_10_8. At 23,000 lb this gives 3.6 - (3.6 - 3.9) * 0.5 =
            ' 3.75.
            If GrossWeight = 16 Then
                ' A rounded weight of 16 returns 2.75 at exactly 25,000 ft.
                TempReturn = Fuel_10_8(0)
            ElseIf GrossWeight > 16 And GrossWeight < 18 Then
                IntAlt = (GrossWeight - 16) / 2
                TempReturn = Fuel_10_8(0) - ((Fuel_10_8(0) - Fuel_10_8(1)) * IntAlt)
            ElseIf GrossWeight = 18 Then
                TempReturn = Fuel_10_8(1)
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                IntAlt = (GrossWeight - 18) / 2
                TempReturn = Fuel_10_8(1) - ((Fuel_10_8(1) - Fuel_10_8(2)) * IntAlt)
            ElseIf GrossWeight = 20 Then
                TempReturn = Fuel_10_8(2)
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                IntAlt = (GrossWeight - 20) / 2
                TempReturn = Fuel_10_8(2) - ((Fuel_10_8(2) - Fuel_10_8(3)) * IntAlt)
            ElseIf GrossWeight = 22 Then
                TempReturn = Fuel_10_8(3)
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                IntAlt = (GrossWeight - 22) / 2
                TempReturn = Fuel_10_8(3) - ((Fuel_10_8(3) - Fuel_10_8(4)) * IntAlt)
            ElseIf GrossWeight = 24 Then
                TempReturn = Fuel_10_8(4)
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                IntAlt = (GrossWeight - 24) / 2
                TempReturn = Fuel_10_8(4) - ((Fuel_10_8(4) - Fuel_10_8(5)) * IntAlt)
            ElseIf GrossWeight = 26 Then
                TempReturn = Fuel_10_8(5)
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                IntAlt = (GrossWeight - 26) / 2
                TempReturn = Fuel_10_8(5) - ((Fuel_10_8(5) - Fuel_10_8(6)) * IntAlt)
            ElseIf GrossWeight = 28 Then
                TempReturn = Fuel_10_8(6)
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                IntAlt = (GrossWeight - 28) / 2
                ' At 29,000 lb: 4.7 - (4.7 - 5.1) * 0.5 = 4.9.
                TempReturn = Fuel_10_8(6) - ((Fuel_10_8(6) - Fuel_10_8(7)) * IntAlt)
            ElseIf GrossWeight = 30 Then
                TempReturn = Fuel_10_8(7)
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                IntAlt = (GrossWeight - 30) / 2
                TempReturn = Fuel_10_8(7) - ((Fuel_10_8(7) - Fuel_10_8(8)) * IntAlt)
            ElseIf GrossWeight = 32 Then
                TempReturn = Fuel_10_8(8)
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                IntAlt = (GrossWeight - 32) / 2
                TempReturn = Fuel_10_8(8) - ((Fuel_10_8(8) - Fuel_10_8(9)) * IntAlt)
            ElseIf GrossWeight = 34 Then
                TempReturn = Fuel_10_8(9)
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                IntAlt = (GrossWeight - 34) / 2
                TempReturn = Fuel_10_8(9) - ((Fuel_10_8(9) - Fuel_10_8(10)) * IntAlt)
            ElseIf GrossWeight >= 36 Then
                ' Rounded weights of 36 or more return 6.4 here.
                TempReturn = Fuel_10_8(10)
            End If
        ElseIf CruiseAlt > 25000 And CruiseAlt < 30000 Then
            ' Band from 25,000 to 30,000 ft, between Fuel_10_8 and Fuel_11_3. At 27,000 ft the
            ' fraction is 0.4, so 26,000 lb gives 4.3 + (5.1 - 4.3) * 0.4 = 4.62.
            TempInterp = (CruiseAlt - 25000) / (5000)
            If GrossWeight = 16 Then
                ' 16,000 lb at 26,000 ft: 2.75 + (3.25 - 2.75) * 0.2 = 2.85.
                TempReturn = Fuel_10_8(0) + ((Fuel_11_3(0) - Fuel_10_8(0)) * TempInterp)
            ElseIf GrossWeight > 16 And GrossWeight < 18 Then
                TempReturn = Interpolate(16, 2, GrossWeight, Fuel_10_8(0), Fuel_11_3(0), Fuel_10_8(1), Fuel_11_3(1), TempInterp)
            ElseIf GrossWeight = 18 Then
                TempReturn = Fuel_10_8(1) + ((Fuel_11_3(1) - Fuel_10_8(1)) * TempInterp)
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                TempReturn = Interpolate(18, 2, GrossWeight, Fuel_10_8(1), Fuel_11_3(1), Fuel_10_8(2), Fuel_11_3(2), TempInterp)
            ElseIf GrossWeight = 20 Then
                TempReturn = Fuel_10_8(2) + ((Fuel_11_3(2) - Fuel_10_8(2)) * TempInterp)
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                TempReturn = Interpolate(20, 2, GrossWeight, Fuel_10_8(2), Fuel_11_3(2), Fuel_10_8(3), Fuel_11_3(3), TempInterp)
            ElseIf GrossWeight = 22 Then
                TempReturn = Fuel_10_8(3) + ((Fuel_11_3(3) - Fuel_10_8(3)) * TempInterp)
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                TempReturn = Interpolate(22, 2, GrossWeight, Fuel_10_8(3), Fuel_11_3(3), Fuel_10_8(4), Fuel_11_3(4), TempInterp)
            ElseIf GrossWeight = 24 Then
                TempReturn = Fuel_10_8(4) + ((Fuel_11_3(4) - Fuel_10_8(4)) * TempInterp)
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                TempReturn = Interpolate(24, 2, GrossWeight, Fuel_10_8(4), Fuel_11_3(4), Fuel_10_8(5), Fuel_11_3(5), TempInterp)
            ElseIf GrossWeight = 26 Then
                TempReturn = Fuel_10_8(5) + ((Fuel_11_3(5) - Fuel_10_8(5)) * TempInterp)
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                TempReturn = Interpolate(26, 2, GrossWeight, Fuel_10_8(5), Fuel_11_3(5), Fuel_10_8(6), Fuel_11_3(6), TempInterp)
            ElseIf GrossWeight = 28 Then
                ' 28,000 lb at 28,000 ft: fraction 0.6, so 4.7 + (5.6 - 4.7) * 0.6 = 5.24.
                TempReturn = Fuel_10_8(6) + ((Fuel_11_3(6) - Fuel_10_8(6)) * TempInterp)
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                TempReturn = Interpolate(28, 2, GrossWeight, Fuel_10_8(6), Fuel_11_3(6), Fuel_10_8(7), Fuel_11_3(7), TempInterp)
            ElseIf GrossWeight = 30 Then
                TempReturn = Fuel_10_8(7) + ((Fuel_11_3(7) - Fuel_10_8(7)) * TempInterp)
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                TempReturn = Interpolate(30, 2, GrossWeight, Fuel_10_8(7), Fuel_11_3(7), Fuel_10_8(8), Fuel_11_3(8), TempInterp)
            ElseIf GrossWeight = 32 Then
                TempReturn = Fuel_10_8(8) + ((Fuel_11_3(8) - Fuel_10_8(8)) * TempInterp)
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                TempReturn = Interpolate(32, 2, GrossWeight, Fuel_10_8(8), Fuel_11_3(8), Fuel_10_8(9), Fuel_11_3(9), TempInterp)
            ElseIf GrossWeight = 34 Then
                TempReturn = Fuel_10_8(9) + ((Fuel_11_3(9) - Fuel_10_8(9)) * TempInterp)
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                TempReturn = Interpolate(34, 2, GrossWeight, Fuel_10_8(9), Fuel_11_3(9), Fuel_10_8(10), Fuel_11_3(10), TempInterp)
            ElseIf GrossWeight >= 36 Then
                ' At 29,000 ft and a rounded weight of 36 or more: 6.4 + (7.7 - 6.4) * 0.8 = 7.44.
                TempReturn = Fuel_10_8(10) + ((Fuel_11_3(10) - Fuel_10_8(10)) * TempInterp)
            End If
        ElseIf CruiseAlt = 30000 Then
            ' Exactly 30,000 ft reads Fuel_11_3. At 33,000 lb this gives 6.6 - (6.6 - 7.1) * 0.5 =
            ' 6.85.
            If GrossWeight = 16 Then
                ' A rounded weight of 16 reads 3.25 at exactly 30,000 ft.
                TempReturn = Fuel_11_3(0)
            ElseIf GrossWeight > 16 And GrossWeight < 18 Then
                IntAlt = (GrossWeight - 16) / 2
                TempReturn = Fuel_11_3(0) - ((Fuel_11_3(0) - Fuel_11_3(1)) * IntAlt)
            ElseIf GrossWeight = 18 Then
                TempReturn = Fuel_11_3(1)
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                IntAlt = (GrossWeight - 18) / 2
                TempReturn = Fuel_11_3(1) - ((Fuel_11_3(1) - Fuel_11_3(2)) * IntAlt)
            ElseIf GrossWeight = 20 Then
                TempReturn = Fuel_11_3(2)
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                IntAlt = (GrossWeight - 20) / 2
                TempReturn = Fuel_11_3(2) - ((Fuel_11_3(2) - Fuel_11_3(3)) * IntAlt)
            ElseIf GrossWeight = 22 Then
                TempReturn = Fuel_11_3(3)
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                IntAlt = (GrossWeight - 22) / 2
                TempReturn = Fuel_11_3(3) - ((Fuel_11_3(3) - Fuel_11_3(4)) * IntAlt)
            ElseIf GrossWeight = 24 Then
                TempReturn = Fuel_11_3(4)
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                IntAlt = (GrossWeight - 24) / 2
                TempReturn = Fuel_11_3(4) - ((Fuel_11_3(4) - Fuel_11_3(5)) * IntAlt)
            ElseIf GrossWeight = 26 Then
                TempReturn = Fuel_11_3(5)
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                IntAlt = (GrossWeight - 26) / 2
                TempReturn = Fuel_11_3(5) - ((Fuel_11_3(5) - Fuel_11_3(6)) * IntAlt)
            ElseIf GrossWeight = 28 Then
                TempReturn = Fuel_11_3(6)
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                IntAlt = (GrossWeight - 28) / 2
                ' At 29,000 lb: 5.6 - (5.6 - 6.1) * 0.5 = 5.85.
                TempReturn = Fuel_11_3(6) - ((Fuel_11_3(6) - Fuel_11_3(7)) * IntAlt)
            ElseIf GrossWeight = 30 Then
                TempReturn = Fuel_11_3(7)
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                IntAlt = (GrossWeight - 30) / 2
                TempReturn = Fuel_11_3(7) - ((Fuel_11_3(7) - Fuel_11_3(8)) * IntAlt)
            ElseIf GrossWeight = 32 Then
                TempReturn = Fuel_11_3(8)
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                IntAlt = (GrossWeight - 32) / 2
                TempReturn = Fuel_11_3(8) - ((Fuel_11_3(8) - Fuel_11_3(9)) * IntAlt)
            ElseIf GrossWeight = 34 Then
                TempReturn = Fuel_11_3(9)
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                IntAlt = (GrossWeight - 34) / 2
                TempReturn = Fuel_11_3(9) - ((Fuel_11_3(9) - Fuel_11_3(10)) * IntAlt)
            ElseIf GrossWeight >= 36 Then
                ' Rounded weights of 36 or more return 7.7.
                TempReturn = Fuel_11_3(10)
            End If
        ElseIf CruiseAlt > 30000 And CruiseAlt < 35000 Then
            ' Band from 30,000 to 35,000 ft, between Fuel_11_3 and Fuel_12_0. At 32,000 ft the
            ' fraction is 0.4, so 20,000 lb gives 3.8 + (4.33 - 3.8) * 0.4 = 4.012.
            TempInterp = (CruiseAlt - 30000) / (5000)
            If GrossWeight = 16 Then
                ' 16,000 lb at 33,000 ft: fraction 0.6, so 3.25 + (3.7 - 3.25) * 0.6 = 3.52.
                TempReturn = Fuel_11_3(0) + ((Fuel_12_0(0) - Fuel_11_3(0)) * TempInterp)
            ElseIf GrossWeight > 16 And GrossWeight < 18 Then
                TempReturn = Interpolate(16, 2, GrossWeight, Fuel_11_3(0), Fuel_12_0(0), Fuel_11_3(1), Fuel_12_0(1), TempInterp)
            ElseIf GrossWeight = 18 Then
                TempReturn = Fuel_11_3(1) + ((Fuel_12_0(1) - Fuel_11_3(1)) * TempInterp)
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                TempReturn = Interpolate(18, 2, GrossWeight, Fuel_11_3(1), Fuel_12_0(1), Fuel_11_3(2), Fuel_12_0(2), TempInterp)
            ElseIf GrossWeight = 20 Then
                TempReturn = Fuel_11_3(2) + ((Fuel_12_0(2) - Fuel_11_3(2)) * TempInterp)
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                TempReturn = Interpolate(20, 2, GrossWeight, Fuel_11_3(2), Fuel_12_0(2), Fuel_11_3(3), Fuel_12_0(3), TempInterp)
            ElseIf GrossWeight = 22 Then
                TempReturn = Fuel_11_3(3) + ((Fuel_12_0(3) - Fuel_11_3(3)) * TempInterp)
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                TempReturn = Interpolate(22, 2, GrossWeight, Fuel_11_3(3), Fuel_12_0(3), Fuel_11_3(4), Fuel_12_0(4), TempInterp)
            ElseIf GrossWeight = 24 Then
                TempReturn = Fuel_11_3(4) + ((Fuel_12_0(4) - Fuel_11_3(4)) * TempInterp)
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                TempReturn = Interpolate(24, 2, GrossWeight, Fuel_11_3(4), Fuel_12_0(4), Fuel_11_3(5), Fuel_12_0(5), TempInterp)
            ElseIf GrossWeight = 26 Then
                TempReturn = Fuel_11_3(5) + ((Fuel_12_0(5) - Fuel_11_3(5)) * TempInterp)
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                TempReturn = Interpolate(26, 2, GrossWeight, Fuel_11_3(5), Fuel_12_0(5), Fuel_11_3(6), Fuel_12_0(6), TempInterp)
            ElseIf GrossWeight = 28 Then
                TempReturn = Fuel_11_3(6) + ((Fuel_12_0(6) - Fuel_11_3(6)) * TempInterp)
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                TempReturn = Interpolate(28, 2, GrossWeight, Fuel_11_3(6), Fuel_12_0(6), Fuel_11_3(7), Fuel_12_0(7), TempInterp)
            ElseIf GrossWeight = 30 Then
                TempReturn = Fuel_11_3(7) + ((Fuel_12_0(7) - Fuel_11_3(7)) * TempInterp)
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                TempReturn = Interpolate(30, 2, GrossWeight, Fuel_11_3(7), Fuel_12_0(7), Fuel_11_3(8), Fuel_12_0(8), TempInterp)
            ElseIf GrossWeight = 32 Then
                ' 32,000 lb at 34,000 ft: fraction 0.8, so 6.6 + (7.8 - 6.6) * 0.8 = 7.56.
                TempReturn = Fuel_11_3(8) + ((Fuel_12_0(8) - Fuel_11_3(8)) * TempInterp)
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                TempReturn = Interpolate(32, 2, GrossWeight, Fuel_11_3(8), Fuel_12_0(8), Fuel_11_3(9), Fuel_12_0(9), TempInterp)
            ElseIf GrossWeight = 34 Then
                TempReturn = Fuel_11_3(9) + ((Fuel_12_0(9) - Fuel_11_3(9)) * TempInterp)
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                TempReturn = Interpolate(34, 2, GrossWeight, Fuel_11_3(9), Fuel_12_0(9), Fuel_11_3(10), Fuel_12_0(10), TempInterp)
            ElseIf GrossWeight >= 36 Then
                ' At 31,000 ft and a rounded weight of 36 or more: 7.7 + (9.25 - 7.7) * 0.2 =
                ' 8.01.
                TempReturn = Fuel_11_3(10) + ((Fuel_12_0(10) - Fuel_11_3(10)) * TempInterp)
            End If
        ElseIf CruiseAlt = 35000 Then
            ' Exactly 35,000 ft reads Fuel_12_0. At 31,000 lb this gives 7.13 - (7.13 - 7.8) * 0.5
            ' = 7.465.
            If GrossWeight = 16 Then
                ' At exactly 35,000 ft, a rounded weight of 16 returns 3.7.
                TempReturn = Fuel_12_0(0)
            ElseIf GrossWeight > 16 And GrossWeight < 18 Then
                IntAlt = (GrossWeight - 16) / 2
                TempReturn = Fuel_12_0(0) - ((Fuel_12_0(0) - Fuel_12_0(1)) * IntAlt)
            ElseIf GrossWeight = 18 Then
                TempReturn = Fuel_12_0(1)
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                IntAlt = (GrossWeight - 18) / 2
                TempReturn = Fuel_12_0(1) - ((Fuel_12_0(1) - Fuel_12_0(2)) * IntAlt)
            ElseIf GrossWeight = 20 Then
                TempReturn = Fuel_12_0(2)
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                IntAlt = (GrossWeight - 20) / 2
                TempReturn = Fuel_12_0(2) - ((Fuel_12_0(2) - Fuel_12_0(3)) * IntAlt)
            ElseIf GrossWeight = 22 Then
                TempReturn = Fuel_12_0(3)
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                IntAlt = (GrossWeight - 22) / 2
                TempReturn = Fuel_12_0(3) - ((Fuel_12_0(3) - Fuel_12_0(4)) * IntAlt)
            ElseIf GrossWeight = 24 Then
                TempReturn = Fuel_12_0(4)
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                IntAlt = (GrossWeight - 24) / 2
                TempReturn = Fuel_12_0(4) - ((Fuel_12_0(4) - Fuel_12_0(5)) * IntAlt)
            ElseIf GrossWeight = 26 Then
                TempReturn = Fuel_12_0(5)
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                IntAlt = (GrossWeight - 26) / 2
                TempReturn = Fuel_12_0(5) - ((Fuel_12_0(5) - Fuel_12_0(6)) * IntAlt)
            ElseIf GrossWeight = 28 Then
                TempReturn = Fuel_12_0(6)
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                IntAlt = (GrossWeight - 28) / 2
                ' At 29,000 lb: 6.45 - (6.45 - 7.13) * 0.5 = 6.79.
                TempReturn = Fuel_12_0(6) - ((Fuel_12_0(6) - Fuel_12_0(7)) * IntAlt)
            ElseIf GrossWeight = 30 Then
                TempReturn = Fuel_12_0(7)
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                IntAlt = (GrossWeight - 30) / 2
                TempReturn = Fuel_12_0(7) - ((Fuel_12_0(7) - Fuel_12_0(8)) * IntAlt)
            ElseIf GrossWeight = 32 Then
                TempReturn = Fuel_12_0(8)
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                IntAlt = (GrossWeight - 32) / 2
                TempReturn = Fuel_12_0(8) - ((Fuel_12_0(8) - Fuel_12_0(9)) * IntAlt)
            ElseIf GrossWeight = 34 Then
                TempReturn = Fuel_12_0(9)
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                IntAlt = (GrossWeight - 34) / 2
                TempReturn = Fuel_12_0(9) - ((Fuel_12_0(9) - Fuel_12_0(10)) * IntAlt)
            ElseIf GrossWeight >= 36 Then
                TempReturn = Fuel_12_0(10)
            End If
        ElseIf CruiseAlt > 35000 And CruiseAlt < 40000 Then
            ' Band from 35,000 to 40,000 ft, between Fuel_12_0 and Fuel_12_5. At 37,500 ft and
            ' 34,000 lb this gives 8.5 + (11.3 - 8.5) * 0.5 = 9.9.
            TempInterp = (CruiseAlt - 35000) / (5000)
            If GrossWeight = 16 Then
                ' 16,000 lb at 36,000 ft: 3.7 + (4.1 - 3.7) * 0.2 = 3.78.
                TempReturn = Fuel_12_0(0) + ((Fuel_12_5(0) - Fuel_12_0(0)) * TempInterp)
            ElseIf GrossWeight > 16 And GrossWeight < 18 Then
                TempReturn = Interpolate(16, 2, GrossWeight, Fuel_12_0(0), Fuel_12_5(0), Fuel_12_0(1), Fuel_12_5(1), TempInterp)
            ElseIf GrossWeight = 18 Then
                TempReturn = Fuel_12_0(1) + ((Fuel_12_5(1) - Fuel_12_0(1)) * TempInterp)
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                TempReturn = Interpolate(18, 2, GrossWeight, Fuel_12_0(1), Fuel_12_5(1), Fuel_12_0(2), Fuel_12_5(2), TempInterp)
            ElseIf GrossWeight = 20 Then
                TempReturn = Fuel_12_0(2) + ((Fuel_12_5(2) - Fuel_12_0(2)) * TempInterp)
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                TempReturn = Interpolate(20, 2, GrossWeight, Fuel_12_0(2), Fuel_12_5(2), Fuel_12_0(3), Fuel_12_5(3), TempInterp)
            ElseIf GrossWeight = 22 Then
                TempReturn = Fuel_12_0(3) + ((Fuel_12_5(3) - Fuel_12_0(3)) * TempInterp)
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                TempReturn = Interpolate(22, 2, GrossWeight, Fuel_12_0(3), Fuel_12_5(3), Fuel_12_0(4), Fuel_12_5(4), TempInterp)
            ElseIf GrossWeight = 24 Then
                TempReturn = Fuel_12_0(4) + ((Fuel_12_5(4) - Fuel_12_0(4)) * TempInterp)
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                TempReturn = Interpolate(24, 2, GrossWeight, Fuel_12_0(4), Fuel_12_5(4), Fuel_12_0(5), Fuel_12_5(5), TempInterp)
            ElseIf GrossWeight = 26 Then
                TempReturn = Fuel_12_0(5) + ((Fuel_12_5(5) - Fuel_12_0(5)) * TempInterp)
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                TempReturn = Interpolate(26, 2, GrossWeight, Fuel_12_0(5), Fuel_12_5(5), Fuel_12_0(6), Fuel_12_5(6), TempInterp)
            ElseIf GrossWeight = 28 Then
                TempReturn = Fuel_12_0(6) + ((Fuel_12_5(6) - Fuel_12_0(6)) * TempInterp)
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                TempReturn = Interpolate(28, 2, GrossWeight, Fuel_12_0(6), Fuel_12_5(6), Fuel_12_0(7), Fuel_12_5(7), TempInterp)
            ElseIf GrossWeight = 30 Then
                ' 30,000 lb at 38,000 ft: fraction 0.6, so 7.13 + (8.63 - 7.13) * 0.6 = 8.03.
                TempReturn = Fuel_12_0(7) + ((Fuel_12_5(7) - Fuel_12_0(7)) * TempInterp)
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                TempReturn = Interpolate(30, 2, GrossWeight, Fuel_12_0(7), Fuel_12_5(7), Fuel_12_0(8), Fuel_12_5(8), TempInterp)
            ElseIf GrossWeight = 32 Then
                TempReturn = Fuel_12_0(8) + ((Fuel_12_5(8) - Fuel_12_0(8)) * TempInterp)
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                TempReturn = Interpolate(32, 2, GrossWeight, Fuel_12_0(8), Fuel_12_5(8), Fuel_12_0(9), Fuel_12_5(9), TempInterp)
            ElseIf GrossWeight = 34 Then
                TempReturn = Fuel_12_0(9) + ((Fuel_12_5(9) - Fuel_12_0(9)) * TempInterp)
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                TempReturn = Interpolate(34, 2, GrossWeight, Fuel_12_0(9), Fuel_12_5(9), Fuel_12_0(10), Fuel_12_5(10), TempInterp)
            ElseIf GrossWeight >= 36 Then
                ' At 36,000 ft, rounded weights of 36 or more give 9.25 + (13.0 - 9.25) * 0.2 =
                ' 10.0.
                TempReturn = Fuel_12_0(10) + ((Fuel_12_5(10) - Fuel_12_0(10)) * TempInterp)
            End If
        ElseIf CruiseAlt = 40000 Then
            ' Exactly 40,000 ft reads Fuel_12_5. At 35,000 lb this gives 11.3 - (11.3 - 13.0) *
            ' 0.5 = 12.15.
            If GrossWeight = 16 Then
                ' A rounded weight of 16 returns 4.1 at exactly 40,000 ft.
                TempReturn = Fuel_12_5(0)
            ElseIf GrossWeight > 16 And GrossWeight < 18 Then
                IntAlt = (GrossWeight - 16) / 2
                TempReturn = Fuel_12_5(0) - ((Fuel_12_5(0) - Fuel_12_5(1)) * IntAlt)
            ElseIf GrossWeight = 18 Then
                TempReturn = Fuel_12_5(1)
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                IntAlt = (GrossWeight - 18) / 2
                TempReturn = Fuel_12_5(1) - ((Fuel_12_5(1) - Fuel_12_5(2)) * IntAlt)
            ElseIf GrossWeight = 20 Then
                TempReturn = Fuel_12_5(2)
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                IntAlt = (GrossWeight - 20) / 2
                TempReturn = Fuel_12_5(2) - ((Fuel_12_5(2) - Fuel_12_5(3)) * IntAlt)
            ElseIf GrossWeight = 22 Then
                TempReturn = Fuel_12_5(3)
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                IntAlt = (GrossWeight - 22) / 2
                TempReturn = Fuel_12_5(3) - ((Fuel_12_5(3) - Fuel_12_5(4)) * IntAlt)
            ElseIf GrossWeight = 24 Then
                TempReturn = Fuel_12_5(4)
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                IntAlt = (GrossWeight - 24) / 2
                TempReturn = Fuel_12_5(4) - ((Fuel_12_5(4) - Fuel_12_5(5)) * IntAlt)
            ElseIf GrossWeight = 26 Then
                TempReturn = Fuel_12_5(5)
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                IntAlt = (GrossWeight - 26) / 2
                TempReturn = Fuel_12_5(5) - ((Fuel_12_5(5) - Fuel_12_5(6)) * IntAlt)
            ElseIf GrossWeight = 28 Then
                TempReturn = Fuel_12_5(6)
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                IntAlt = (GrossWeight - 28) / 2
                ' At 29,000 lb: 7.63 - (7.63 - 8.63) * 0.5 = 8.13.
                TempReturn = Fuel_12_5(6) - ((Fuel_12_5(6) - Fuel_12_5(7)) * IntAlt)
            ElseIf GrossWeight = 30 Then
                TempReturn = Fuel_12_5(7)
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                IntAlt = (GrossWeight - 30) / 2
                TempReturn = Fuel_12_5(7) - ((Fuel_12_5(7) - Fuel_12_5(8)) * IntAlt)
            ElseIf GrossWeight = 32 Then
                TempReturn = Fuel_12_5(8)
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                IntAlt = (GrossWeight - 32) / 2
                TempReturn = Fuel_12_5(8) - ((Fuel_12_5(8) - Fuel_12_5(9)) * IntAlt)
            ElseIf GrossWeight = 34 Then
                TempReturn = Fuel_12_5(9)
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                IntAlt = (GrossWeight - 34) / 2
                TempReturn = Fuel_12_5(9) - ((Fuel_12_5(9) - Fuel_12_5(10)) * IntAlt)
            ElseIf GrossWeight >= 36 Then
                ' Rounded weights of 36 or more return 13.0. The 40,000 ft row is the lowest one
                ' holding that value.
                TempReturn = Fuel_12_5(10)
            End If
        ElseIf CruiseAlt > 40000 And CruiseAlt < 45000 Then
            ' Band from 40,000 to 45,000 ft, between Fuel_12_5 and Fuel_13_0. At 42,500 ft and
            ' 30,000 lb this gives 8.63 + (13.0 - 8.63) * 0.5 = 10.815.
            TempInterp = (CruiseAlt - 40000) / (5000)
            If GrossWeight = 16 Then
                ' 16,000 lb at 44,000 ft: fraction 0.8, so 4.1 + (4.55 - 4.1) * 0.8 = 4.46.
                TempReturn = Fuel_12_5(0) + ((Fuel_13_0(0) - Fuel_12_5(0)) * TempInterp)
            ElseIf GrossWeight > 16 And GrossWeight < 18 Then
                TempReturn = Interpolate(16, 2, GrossWeight, Fuel_12_5(0), Fuel_13_0(0), Fuel_12_5(1), Fuel_13_0(1), TempInterp)
            ElseIf GrossWeight = 18 Then
                TempReturn = Fuel_12_5(1) + ((Fuel_13_0(1) - Fuel_12_5(1)) * TempInterp)
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                TempReturn = Interpolate(18, 2, GrossWeight, Fuel_12_5(1), Fuel_13_0(1), Fuel_12_5(2), Fuel_13_0(2), TempInterp)
            ElseIf GrossWeight = 20 Then
                TempReturn = Fuel_12_5(2) + ((Fuel_13_0(2) - Fuel_12_5(2)) * TempInterp)
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                TempReturn = Interpolate(20, 2, GrossWeight, Fuel_12_5(2), Fuel_13_0(2), Fuel_12_5(3), Fuel_13_0(3), TempInterp)
            ElseIf GrossWeight = 22 Then
                TempReturn = Fuel_12_5(3) + ((Fuel_13_0(3) - Fuel_12_5(3)) * TempInterp)
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                TempReturn = Interpolate(22, 2, GrossWeight, Fuel_12_5(3), Fuel_13_0(3), Fuel_12_5(4), Fuel_13_0(4), TempInterp)
            ElseIf GrossWeight = 24 Then
                TempReturn = Fuel_12_5(4) + ((Fuel_13_0(4) - Fuel_12_5(4)) * TempInterp)
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                TempReturn = Interpolate(24, 2, GrossWeight, Fuel_12_5(4), Fuel_13_0(4), Fuel_12_5(5), Fuel_13_0(5), TempInterp)
            ElseIf GrossWeight = 26 Then
                TempReturn = Fuel_12_5(5) + ((Fuel_13_0(5) - Fuel_12_5(5)) * TempInterp)
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                TempReturn = Interpolate(26, 2, GrossWeight, Fuel_12_5(5), Fuel_13_0(5), Fuel_12_5(6), Fuel_13_0(6), TempInterp)
            ElseIf GrossWeight = 28 Then
                TempReturn = Fuel_12_5(6) + ((Fuel_13_0(6) - Fuel_12_5(6)) * TempInterp)
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                TempReturn = Interpolate(28, 2, GrossWeight, Fuel_12_5(6), Fuel_13_0(6), Fuel_12_5(7), Fuel_13_0(7), TempInterp)
            ElseIf GrossWeight = 30 Then
                ' 30,000 lb is the first column where the upper row of this band holds 13.0. At
                ' 41,000 ft it gives 8.63 + 4.37 * 0.2 = 9.504.
                TempReturn = Fuel_12_5(7) + ((Fuel_13_0(7) - Fuel_12_5(7)) * TempInterp)
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                TempReturn = Interpolate(30, 2, GrossWeight, Fuel_12_5(7), Fuel_13_0(7), Fuel_12_5(8), Fuel_13_0(8), TempInterp)
            ElseIf GrossWeight = 32 Then
                TempReturn = Fuel_12_5(8) + ((Fuel_13_0(8) - Fuel_12_5(8)) * TempInterp)
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                TempReturn = Interpolate(32, 2, GrossWeight, Fuel_12_5(8), Fuel_13_0(8), Fuel_12_5(9), Fuel_13_0(9), TempInterp)
            ElseIf GrossWeight = 34 Then
                TempReturn = Fuel_12_5(9) + ((Fuel_13_0(9) - Fuel_12_5(9)) * TempInterp)
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                TempReturn = Interpolate(34, 2, GrossWeight, Fuel_12_5(9), Fuel_13_0(9), Fuel_12_5(10), Fuel_13_0(10), TempInterp)
            ElseIf GrossWeight >= 36 Then
                ' Both rows hold 13.0 in column 10, so rounded weights of 36 or more return 13.0
                ' anywhere in this band, the same as in the exact 40,000 and 45,000 ft blocks.
                TempReturn = Fuel_12_5(10) + ((Fuel_13_0(10) - Fuel_12_5(10)) * TempInterp)
            End If
        ElseIf CruiseAlt = 45000 Then
            ' Exactly 45,000 ft reads Fuel_13_0. At 27,000 lb this gives 9.1 - (9.1 - 10.7) * 0.5
            ' = 9.9.
            If GrossWeight = 16 Then
                ' A rounded weight of 16 returns 4.55 at exactly 45,000 ft.
                TempReturn = Fuel_13_0(0)
            ElseIf GrossWeight > 16 And GrossWeight < 18 Then
                IntAlt = (GrossWeight - 16) / 2
                TempReturn = Fuel_13_0(0) - ((Fuel_13_0(0) - Fuel_13_0(1)) * IntAlt)
            ElseIf GrossWeight = 18 Then
                TempReturn = Fuel_13_0(1)
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                IntAlt = (GrossWeight - 18) / 2
                TempReturn = Fuel_13_0(1) - ((Fuel_13_0(1) - Fuel_13_0(2)) * IntAlt)
            ElseIf GrossWeight = 20 Then
                TempReturn = Fuel_13_0(2)
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                IntAlt = (GrossWeight - 20) / 2
                TempReturn = Fuel_13_0(2) - ((Fuel_13_0(2) - Fuel_13_0(3)) * IntAlt)
            ElseIf GrossWeight = 22 Then
                TempReturn = Fuel_13_0(3)
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                IntAlt = (GrossWeight - 22) / 2
                TempReturn = Fuel_13_0(3) - ((Fuel_13_0(3) - Fuel_13_0(4)) * IntAlt)
            ElseIf GrossWeight = 24 Then
                TempReturn = Fuel_13_0(4)
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                IntAlt = (GrossWeight - 24) / 2
                ' At 25,000 lb: 7.75 - (7.75 - 9.1) * 0.5 = 8.425.
                TempReturn = Fuel_13_0(4) - ((Fuel_13_0(4) - Fuel_13_0(5)) * IntAlt)
            ElseIf GrossWeight = 26 Then
                TempReturn = Fuel_13_0(5)
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                IntAlt = (GrossWeight - 26) / 2
                TempReturn = Fuel_13_0(5) - ((Fuel_13_0(5) - Fuel_13_0(6)) * IntAlt)
            ElseIf GrossWeight = 28 Then
                TempReturn = Fuel_13_0(6)
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                IntAlt = (GrossWeight - 28) / 2
                TempReturn = Fuel_13_0(6) - ((Fuel_13_0(6) - Fuel_13_0(7)) * IntAlt)
            ElseIf GrossWeight = 30 Then
                TempReturn = Fuel_13_0(7)
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                IntAlt = (GrossWeight - 30) / 2
                TempReturn = Fuel_13_0(7) - ((Fuel_13_0(7) - Fuel_13_0(8)) * IntAlt)
            ElseIf GrossWeight = 32 Then
                TempReturn = Fuel_13_0(8)
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                IntAlt = (GrossWeight - 32) / 2
                TempReturn = Fuel_13_0(8) - ((Fuel_13_0(8) - Fuel_13_0(9)) * IntAlt)
            ElseIf GrossWeight = 34 Then
                TempReturn = Fuel_13_0(9)
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                IntAlt = (GrossWeight - 34) / 2
                TempReturn = Fuel_13_0(9) - ((Fuel_13_0(9) - Fuel_13_0(10)) * IntAlt)
            ElseIf GrossWeight >= 36 Then
                ' Rounded weights of 36 or more return 13.0 here.
                TempReturn = Fuel_13_0(10)
            End If
        ElseIf CruiseAlt > 45000 And CruiseAlt < 50000 Then
            ' Band from 45,000 to 50,000 ft, between Fuel_13_0 and Fuel_13_5. At 47,500 ft and
            ' 22,000 lb this gives 6.75 + (9.8 - 6.75) * 0.5 = 8.275.
            TempInterp = (CruiseAlt - 45000) / (5000)
            If GrossWeight = 16 Then
                ' 16,000 lb at 46,000 ft: 4.55 + (5.25 - 4.55) * 0.2 = 4.69.
                TempReturn = Fuel_13_0(0) + ((Fuel_13_5(0) - Fuel_13_0(0)) * TempInterp)
            ElseIf GrossWeight > 16 And GrossWeight < 18 Then
                TempReturn = Interpolate(16, 2, GrossWeight, Fuel_13_0(0), Fuel_13_5(0), Fuel_13_0(1), Fuel_13_5(1), TempInterp)
            ElseIf GrossWeight = 18 Then
                TempReturn = Fuel_13_0(1) + ((Fuel_13_5(1) - Fuel_13_0(1)) * TempInterp)
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                TempReturn = Interpolate(18, 2, GrossWeight, Fuel_13_0(1), Fuel_13_5(1), Fuel_13_0(2), Fuel_13_5(2), TempInterp)
            ElseIf GrossWeight = 20 Then
                TempReturn = Fuel_13_0(2) + ((Fuel_13_5(2) - Fuel_13_0(2)) * TempInterp)
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                TempReturn = Interpolate(20, 2, GrossWeight, Fuel_13_0(2), Fuel_13_5(2), Fuel_13_0(3), Fuel_13_5(3), TempInterp)
            ElseIf GrossWeight = 22 Then
                TempReturn = Fuel_13_0(3) + ((Fuel_13_5(3) - Fuel_13_0(3)) * TempInterp)
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                TempReturn = Interpolate(22, 2, GrossWeight, Fuel_13_0(3), Fuel_13_5(3), Fuel_13_0(4), Fuel_13_5(4), TempInterp)
            ElseIf GrossWeight = 24 Then
                ' 24,000 lb at 46,000 ft: fraction 0.2, so 7.75 + (13.0 - 7.75) * 0.2 = 8.8. The
                ' 5.25 step between these two rows in this column is the largest row-to-row step
                ' in the table.
                TempReturn = Fuel_13_0(4) + ((Fuel_13_5(4) - Fuel_13_0(4)) * TempInterp)
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                TempReturn = Interpolate(24, 2, GrossWeight, Fuel_13_0(4), Fuel_13_5(4), Fuel_13_0(5), Fuel_13_5(5), TempInterp)
            ElseIf GrossWeight = 26 Then
                TempReturn = Fuel_13_0(5) + ((Fuel_13_5(5) - Fuel_13_0(5)) * TempInterp)
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                TempReturn = Interpolate(26, 2, GrossWeight, Fuel_13_0(5), Fuel_13_5(5), Fuel_13_0(6), Fuel_13_5(6), TempInterp)
            ElseIf GrossWeight = 28 Then
                TempReturn = Fuel_13_0(6) + ((Fuel_13_5(6) - Fuel_13_0(6)) * TempInterp)
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                TempReturn = Interpolate(28, 2, GrossWeight, Fuel_13_0(6), Fuel_13_5(6), Fuel_13_0(7), Fuel_13_5(7), TempInterp)
            ElseIf GrossWeight = 30 Then
                TempReturn = Fuel_13_0(7) + ((Fuel_13_5(7) - Fuel_13_0(7)) * TempInterp)
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                TempReturn = Interpolate(30, 2, GrossWeight, Fuel_13_0(7), Fuel_13_5(7), Fuel_13_0(8), Fuel_13_5(8), TempInterp)
            ElseIf GrossWeight = 32 Then
                TempReturn = Fuel_13_0(8) + ((Fuel_13_5(8) - Fuel_13_0(8)) * TempInterp)
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                TempReturn = Interpolate(32, 2, GrossWeight, Fuel_13_0(8), Fuel_13_5(8), Fuel_13_0(9), Fuel_13_5(9), TempInterp)
            ElseIf GrossWeight = 34 Then
                TempReturn = Fuel_13_0(9) + ((Fuel_13_5(9) - Fuel_13_0(9)) * TempInterp)
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                TempReturn = Interpolate(34, 2, GrossWeight, Fuel_13_0(9), Fuel_13_5(9), Fuel_13_0(10), Fuel_13_5(10), TempInterp)
            ElseIf GrossWeight >= 36 Then
                ' Columns 7 to 10 hold 13.0 in both rows of this band. So the exact-column
                ' branches for 30, 32, 34 and 36 or more return 13.0 at every altitude between
                ' 45,000 and 50,000 ft.
                TempReturn = Fuel_13_0(10) + ((Fuel_13_5(10) - Fuel_13_0(10)) * TempInterp)
            End If
        ElseIf CruiseAlt = 50000 Then
            ' Exactly 50,000 ft reads Fuel_13_5, the top row. At 21,000 lb this gives 7.6 - (7.6 -
            ' 9.8) * 0.5 = 8.7.
            If GrossWeight = 16 Then
                ' A rounded weight of 16 returns 5.25, the largest value in the 16,000 lb column.
                TempReturn = Fuel_13_5(0)
            ElseIf GrossWeight > 16 And GrossWeight < 18 Then
                IntAlt = (GrossWeight - 16) / 2
                TempReturn = Fuel_13_5(0) - ((Fuel_13_5(0) - Fuel_13_5(1)) * IntAlt)
            ElseIf GrossWeight = 18 Then
                TempReturn = Fuel_13_5(1)
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                IntAlt = (GrossWeight - 18) / 2
                ' At 19,000 lb: 6.3 - (6.3 - 7.6) * 0.5 = 6.95.
                TempReturn = Fuel_13_5(1) - ((Fuel_13_5(1) - Fuel_13_5(2)) * IntAlt)
            ElseIf GrossWeight = 20 Then
                TempReturn = Fuel_13_5(2)
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                IntAlt = (GrossWeight - 20) / 2
                TempReturn = Fuel_13_5(2) - ((Fuel_13_5(2) - Fuel_13_5(3)) * IntAlt)
            ElseIf GrossWeight = 22 Then
                TempReturn = Fuel_13_5(3)
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                IntAlt = (GrossWeight - 22) / 2
                TempReturn = Fuel_13_5(3) - ((Fuel_13_5(3) - Fuel_13_5(4)) * IntAlt)
            ElseIf GrossWeight = 24 Then
                TempReturn = Fuel_13_5(4)
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                IntAlt = (GrossWeight - 24) / 2
                TempReturn = Fuel_13_5(4) - ((Fuel_13_5(4) - Fuel_13_5(5)) * IntAlt)
            ElseIf GrossWeight = 26 Then
                TempReturn = Fuel_13_5(5)
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                IntAlt = (GrossWeight - 26) / 2
                TempReturn = Fuel_13_5(5) - ((Fuel_13_5(5) - Fuel_13_5(6)) * IntAlt)
            ElseIf GrossWeight = 28 Then
                TempReturn = Fuel_13_5(6)
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                IntAlt = (GrossWeight - 28) / 2
                TempReturn = Fuel_13_5(6) - ((Fuel_13_5(6) - Fuel_13_5(7)) * IntAlt)
            ElseIf GrossWeight = 30 Then
                TempReturn = Fuel_13_5(7)
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                IntAlt = (GrossWeight - 30) / 2
                TempReturn = Fuel_13_5(7) - ((Fuel_13_5(7) - Fuel_13_5(8)) * IntAlt)
            ElseIf GrossWeight = 32 Then
                TempReturn = Fuel_13_5(8)
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                IntAlt = (GrossWeight - 32) / 2
                TempReturn = Fuel_13_5(8) - ((Fuel_13_5(8) - Fuel_13_5(9)) * IntAlt)
            ElseIf GrossWeight = 34 Then
                TempReturn = Fuel_13_5(9)
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                IntAlt = (GrossWeight - 34) / 2
                TempReturn = Fuel_13_5(9) - ((Fuel_13_5(9) - Fuel_13_5(10)) * IntAlt)
            ElseIf GrossWeight >= 36 Then
                ' Rounded weights of 36 or more return 13.0 here. One foot higher, at 50,001 ft,
                ' the same weights reach the final Else and get 0.
                TempReturn = Fuel_13_5(10)
            End If
        Else
            ' Negative altitudes and any altitude above 50,000 ft arrive here. No error is raised,
            ' and the caller receives the same 0 as at exactly 0 ft.
            TempReturn = 0
        End If

        ' The value is returned as computed, with no rounding; exact table points come back
        ' unchanged, such as 0.65 at 5,000 ft and 18,000 lb.
        Return (TempReturn)
    End Function
End Class
