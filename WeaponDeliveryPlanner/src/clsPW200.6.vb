' Turns a gross weight and a cruise altitude into a climb index by linear lookup in a grid of
' eleven weight columns by eleven altitude rows. SolderaClimbIndex fills the grid as local arrays
' on each call and rounds the weight to whole thousands. It then walks one ElseIf chain that first
' picks an altitude row or a pair of rows, then a weight column or a pair of columns. Exact grid
' points are read directly, points between two columns at an exact altitude are blended inline,
' and points between two rows are blended along altitude inline or handed with their four corner
' values to the class's Interpolate method. Altitudes outside 0 to 50000 and weights that round
' below 16 thousand give zero, while weights from 36 thousand up reuse the last column.
Partial Public Class clsPW200

    ''' <summary>
    ''' Takes a gross weight whose thousands pick one of eleven columns from 16 to 36, and a cruise
    ''' altitude that picks one of eleven rows from 0 to 50000 in steps of 5000. It returns the grid
    ''' value at that point, blended linearly where the point falls between grid lines. Both
    ''' parameters are ByVal, so rescaling GrossWeight below changes only the local copy and never
    ''' the caller's variable.
    ''' </summary>
    Public Function SolderaClimbIndex(ByVal GrossWeight As Integer, ByVal CruiseAlt As Integer) As Double
        ' Result accumulator. It starts at 0 and stays there when no branch matches. That happens
        ' for weights that round below 16 thousand at any altitude, and for altitudes outside 0 to
        ' 50000.
        Dim calcclimbindex As Double = 0
        ' Fraction of the way from the lower weight column to the upper one, used only in the
        ' exact-altitude branches. The weight is whole thousands and the columns sit 2 apart, so
        ' the only weight that reaches a dx line is the odd value between two columns, and dx is
        ' 0.5 wherever it is set.
        Dim dx As Double
        ' Fraction of the way from the lower altitude row to the upper one, set once at the top of
        ' each in-between band before any weight branch reads it. For example, 12000 in the 10000
        ' to 15000 band gives (12000 - 10000) / 5000 = 0.4. It stays below 1 because each band's
        ' upper boundary has its own exact-match branch.
        Dim mi As Double
        ' Each row is declared with upper bound 10, so it holds 11 entries at indices 0 to 10.
        ' Index k is the column for 16 + 2k thousand: 16k at index 0, 26k at index 5 and 36k at
        ' index 10. The digits in a row's name times 1000 give its altitude, from FL00 at 0 to
        ' FL50 at 50000.
        Dim FL00(10) As Double
        Dim FL05(10) As Double
        Dim FL10(10) As Double
        Dim FL15(10) As Double
        Dim FL20(10) As Double
        Dim FL25(10) As Double
        Dim FL30(10) As Double
        Dim FL35(10) As Double
        Dim FL40(10) As Double
        Dim FL45(10) As Double
        ' The grid lives only in these local arrays and is rebuilt on every call. The function
        ' keeps no state between calls, so the order or number of calls never changes a result.
        Dim FL50(10) As Double

        ' Every entry of the altitude-zero row is 0.0. That makes the sea-level branch return 0,
        ' and in the 0 to 5000 band each formula reduces to the 5000 row value times mi, so 2500
        ' at 16k gives 0.25 * 0.5 = 0.125.
        FL00(0) = 0.0
        FL00(1) = 0.0
        FL00(2) = 0.0
        FL00(3) = 0.0
        FL00(4) = 0.0
        FL00(5) = 0.0
        FL00(6) = 0.0
        FL00(7) = 0.0
        FL00(8) = 0.0
        FL00(9) = 0.0
        FL00(10) = 0.0

        ' Within this row and each row after it, values never fall as the index, and so the
        ' weight, grows. The inline column blends therefore move upward toward the heavier column.
        ' Here 16k reads 0.25 and 36k reads 0.7.
        FL05(0) = 0.25
        FL05(1) = 0.28
        FL05(2) = 0.3
        FL05(3) = 0.36
        FL05(4) = 0.42
        FL05(5) = 0.46
        FL05(6) = 0.5
        FL05(7) = 0.52
        FL05(8) = 0.55
        FL05(9) = 0.6
        FL05(10) = 0.7

        ' Row for 10000, where a 26,000 weight lands on index 5 and reads 0.9. It is the upper row
        ' of the 5000 to 10000 band and the lower row of the 10000 to 15000 band. Changing a value
        ' here therefore shifts results in both bands and at the exact altitude.
        FL10(0) = 0.5
        FL10(1) = 0.58
        FL10(2) = 0.68
        FL10(3) = 0.72
        FL10(4) = 0.8
        FL10(5) = 0.9
        FL10(6) = 0.98
        FL10(7) = 1.05
        FL10(8) = 1.14
        FL10(9) = 1.23
        FL10(10) = 1.27

        ' Row for 15000. Index 1, the 18k column, is 1.0, so at exactly 15000 an 18,000 weight
        ' returns 1.0. A 17,000 weight returns 0.915, the midpoint of 0.83 and 1.0.
        FL15(0) = 0.83
        FL15(1) = 1.0
        FL15(2) = 1.12
        FL15(3) = 1.25
        FL15(4) = 1.33
        FL15(5) = 1.5
        FL15(6) = 1.65
        FL15(7) = 1.77
        FL15(8) = 1.95
        FL15(9) = 2.1
        FL15(10) = 2.28

        ' Row for 20000. The 30k column is index 7 at 2.45 and 32k is index 8 at 2.63, so a 31,000
        ' weight at exactly 20000 gives 2.54.
        FL20(0) = 1.2
        FL20(1) = 1.3
        FL20(2) = 1.52
        FL20(3) = 1.7
        FL20(4) = 1.83
        FL20(5) = 2.02
        FL20(6) = 2.23
        FL20(7) = 2.45
        FL20(8) = 2.63
        FL20(9) = 2.8
        FL20(10) = 3.13

        ' Row for 25000. A 34,000 weight maps to index 9 and reads 3.68. A 35,000 weight falls
        ' between index 9 and index 10 and gives 3.68 + (3.97 - 3.68) * 0.5 = 3.825.
        FL25(0) = 1.5
        FL25(1) = 1.7
        FL25(2) = 1.95
        FL25(3) = 2.2
        FL25(4) = 2.34
        FL25(5) = 2.63
        FL25(6) = 2.8
        FL25(7) = 3.1
        FL25(8) = 3.37
        FL25(9) = 3.68
        FL25(10) = 3.97

        ' Row for 30000. Its 36k entry, 5.13, is also what any heavier weight reads at this
        ' altitude, because weights of 36 thousand and above all use index 10.
        FL30(0) = 1.95
        FL30(1) = 2.18
        FL30(2) = 2.45
        FL30(3) = 2.7
        FL30(4) = 3.0
        FL30(5) = 3.27
        FL30(6) = 3.6
        FL30(7) = 3.98
        FL30(8) = 4.3
        FL30(9) = 4.7
        FL30(10) = 5.13

        ' Row for 35000. Its 24k entry, index 4, is 3.8. Halfway between 30000 and 35000, a 24,000
        ' weight gives 3.0 + (3.8 - 3.0) * 0.5 = 3.4.
        FL35(0) = 2.3
        FL35(1) = 2.73
        FL35(2) = 3.05
        FL35(3) = 3.45
        FL35(4) = 3.8
        FL35(5) = 4.25
        FL35(6) = 4.7
        FL35(7) = 5.2
        FL35(8) = 5.75
        FL35(9) = 6.33
        FL35(10) = 7.13

        ' Row for 40000. Its upper entries climb in larger steps (7.8, 9.3, 11.0, 13.0 from index
        ' 7), so a 35,000 weight at exactly 40000 lands halfway between 11.0 and 13.0 and gives
        ' 12.0.
        FL40(0) = 3.14
        FL40(1) = 3.55
        FL40(2) = 4.1
        FL40(3) = 4.63
        FL40(4) = 5.25
        FL40(5) = 5.95
        FL40(6) = 6.78
        FL40(7) = 7.8
        FL40(8) = 9.3
        FL40(9) = 11.0
        FL40(10) = 13.0

        ' Row for 45000. Entries from index 6 (28k) onward are all 12.3. At exactly 45000, every
        ' weight from 28 thousand up therefore returns 12.3, and the inline blends between those
        ' columns return it unchanged because the difference term is zero.
        FL45(0) = 3.95
        FL45(1) = 4.75
        FL45(2) = 5.63
        FL45(3) = 6.7
        FL45(4) = 8.0
        FL45(5) = 10.0
        FL45(6) = 12.3
        FL45(7) = 12.3
        FL45(8) = 12.3
        FL45(9) = 12.3
        FL45(10) = 12.3

        ' Row for 50000, the top row. Entries from index 3 (22k) onward are all 14.0, so any
        ' weight from 22 thousand up returns 14.0 at exactly 50000. No row lies above it, so
        ' altitudes past 50000 reach the final Else instead.
        FL50(0) = 6.08
        FL50(1) = 7.55
        FL50(2) = 10.0
        FL50(3) = 14.0
        FL50(4) = 14.0
        FL50(5) = 14.0
        FL50(6) = 14.0
        FL50(7) = 14.0
        FL50(8) = 14.0
        FL50(9) = 14.0
        FL50(10) = 14.0

        ' Converts to whole thousands with CInt, which rounds rather than truncates and sends
        ' exact halves to the even neighbour. So 17,400 becomes 17, 17,600 becomes 18, 17,500
        ' becomes 18, 16,500 becomes 16, and 15,500 becomes 16 and so lands on the first column.
        ' After this the weight is an integer, so each open range such as > 16 And < 18 can only
        ' match the single odd value between two columns.
        GrossWeight = CInt(GrossWeight / 1000.0)

        '...........passing soldera power, sl climb rate, to the next altitude......................



        If CruiseAlt = 0 Then    'sea level
            ' At exact sea level the result is 0 for every weight, matching the all-zero
            ' altitude-zero row, so no column lookup is needed.
            calcclimbindex = 0.0
        ElseIf (CruiseAlt > 0 And CruiseAlt < 5000) Then   'less than 5000
            ' Fraction into the 0 to 5000 band: 1000 gives 0.2 and 4999 gives 0.9998. CruiseAlt is
            ' an Integer, but / in Visual Basic always divides in floating point, so the fraction
            ' is not truncated to 0.
            mi = (CruiseAlt - 0) / 5000

            '   interpolate between 0 and 5000
            If GrossWeight = 16 Then

                '   simply use 16k data
                calcclimbindex = (FL00(0) + ((FL05(0) - FL00(0)) * mi))
            ElseIf (GrossWeight > 16 And GrossWeight < 18) Then

                ' interpolate 16k and 18k data
                calcclimbindex = Interpolate(16.0, 2.0, GrossWeight, FL00(0), FL05(0), FL00(1), FL05(1), mi)
            ElseIf Grossweight = 18 Then

                ' simple 18k data
                calcclimbindex = (FL00(1) + ((FL05(1) - FL00(1)) * mi))
            ElseIf (GrossWeight > 18 And GrossWeight < 20) Then

                ' interpolate 18k and 20k data
                calcclimbindex = Interpolate(18.0, 2.0, GrossWeight, FL00(1), FL05(1), FL00(2), FL05(2), mi)
            ElseIf Grossweight = 20 Then

                ' simple 20k data
                calcclimbindex = (FL00(2) + ((FL05(2) - FL00(2)) * mi))
            ElseIf (GrossWeight > 20 And GrossWeight < 22) Then

                ' interpolate 20k and 22k data
                calcclimbindex = Interpolate(20.0, 2.0, GrossWeight, FL00(2), FL05(2), FL00(3), FL05(3), mi)
            ElseIf Grossweight = 22 Then

                ' simple 22k data
                calcclimbindex = (FL00(3) + ((FL05(3) - FL00(3)) * mi))
            ElseIf (GrossWeight > 22 And GrossWeight < 24) Then

                ' Between the 22k and 24k columns the weight can only be 23 after rounding.
                ' Interpolate receives, in order: the lower column's weight 22, the column spacing
                ' 2, and the weight. It then gets the 22k column's values at the lower and upper
                ' altitude, the 24k column's values at the same two altitudes, and the altitude
                ' fraction. Its return value becomes the result unchanged.
                calcclimbindex = Interpolate(22.0, 2.0, GrossWeight, FL00(3), FL05(3), FL00(4), FL05(4), mi)
            ElseIf Grossweight = 24 Then

                ' simple 24k data
                calcclimbindex = (FL00(4) + ((FL05(4) - FL00(4)) * mi))
            ElseIf (GrossWeight > 24 And GrossWeight < 26) Then

                ' Same argument order one column pair up, for a weight of 25. The 24k corners are
                ' FL00(4) = 0 and FL05(4) = 0.42, and the 26k corners are FL00(5) = 0 and FL05(5)
                ' = 0.46. The first argument is always the lower column's weight, so it has to
                ' match the index of the first corner pair.
                calcclimbindex = Interpolate(24.0, 2.0, GrossWeight, FL00(4), FL05(4), FL00(5), FL05(5), mi)
            ElseIf Grossweight = 26 Then

                ' simple 26k data
                calcclimbindex = (FL00(5) + ((FL05(5) - FL00(5)) * mi))
            ElseIf (GrossWeight > 26 And GrossWeight < 28) Then

                ' For 27, the base weight passed is 26 and the corner pairs come from indices 5
                ' and 6. A base weight that disagrees with its indices would describe a different
                ' column than the values handed over.
                calcclimbindex = Interpolate(26.0, 2.0, GrossWeight, FL00(5), FL05(5), FL00(6), FL05(6), mi)
            ElseIf Grossweight = 28 Then

                ' simple 28k data
                calcclimbindex = (FL00(6) + ((FL05(6) - FL00(6)) * mi))
            ElseIf (GrossWeight > 28 And GrossWeight < 30) Then

                ' Weight 29 sits between index 6 (28k) and index 7 (30k). In this lowest band both
                ' lower-altitude corners are 0 because they come from the altitude-zero row.
                calcclimbindex = Interpolate(28.0, 2.0, GrossWeight, FL00(6), FL05(6), FL00(7), FL05(7), mi)
            ElseIf Grossweight = 30 Then

                ' simple 30k data
                calcclimbindex = (FL00(7) + ((FL05(7) - FL00(7)) * mi))
            ElseIf (GrossWeight > 30 And GrossWeight < 32) Then

                ' Weight 31 takes its corners from indices 7 and 8: 0 and 0.52 for 30k, and 0 and
                ' 0.55 for 32k.
                calcclimbindex = Interpolate(30.0, 2.0, GrossWeight, FL00(7), FL05(7), FL00(8), FL05(8), mi)
            ElseIf Grossweight = 32 Then

                ' simple 32k data
                calcclimbindex = (FL00(8) + ((FL05(8) - FL00(8)) * mi))
            ElseIf (GrossWeight > 32 And GrossWeight < 34) Then

                ' Weight 33 uses base 32 with indices 8 and 9, where the 5000 row gives 0.55 and
                ' 0.6.
                calcclimbindex = Interpolate(32.0, 2.0, GrossWeight, FL00(8), FL05(8), FL00(9), FL05(9), mi)
            ElseIf Grossweight = 34 Then

                ' simple 34k data
                calcclimbindex = (FL00(9) + ((FL05(9) - FL00(9)) * mi))
            ElseIf (GrossWeight > 34 And GrossWeight < 36) Then

                ' Weight 35 is the last in-between case. It pairs index 9 with index 10, the final
                ' column, so there is no heavier pair to fall through to.
                calcclimbindex = Interpolate(34.0, 2.0, GrossWeight, FL00(9), FL05(9), FL00(10), FL05(10), mi)

            ElseIf Grossweight >= 36 Then
                ' Any weight of 36 thousand or more is clamped to the last column. At 2500, 40,000
                ' therefore gives 0 + (0.7 - 0) * 0.5 = 0.35, the same as 36,000.
                calcclimbindex = (FL00(10) + ((FL05(10) - FL00(10)) * mi))
            End If
        ElseIf CruiseAlt = 5000 Then


            ' simple match data
            If GrossWeight = 16 Then

                '   simply use 16k data
                calcclimbindex = FL05(0)
            ElseIf (GrossWeight > 16 And GrossWeight < 18) Then

                ' interpolate 16k and 18k data
                dx = (GrossWeight - 16) / 2
                ' At exactly 5000 only the weight direction varies, so the blend is done inline
                ' instead of through Interpolate. It subtracts the drop from the lighter to the
                ' heavier column; since the heavier value is larger, the drop is negative and the
                ' result rises: 0.25 - (0.25 - 0.28) * 0.5 = 0.265 for 17,000.
                calcclimbindex = (FL05(0) - ((FL05(0) - FL05(1)) * dx))
            ElseIf GrossWeight = 18 Then

                ' simple 18k data
                calcclimbindex = FL05(1)
            ElseIf (GrossWeight > 18 And GrossWeight < 20) Then

                ' interpolate 18k and 20k data
                dx = (GrossWeight - 18) / 2
                ' For 19,000: dx = (19 - 18) / 2 = 0.5, and 0.28 - (0.28 - 0.3) * 0.5 = 0.29, the
                ' midpoint of the 18k and 20k entries.
                calcclimbindex = (FL05(1) - ((FL05(1) - FL05(2)) * dx))
            ElseIf GrossWeight = 20 Then

                ' simple 20k data
                calcclimbindex = FL05(2)
            ElseIf (GrossWeight > 20 And GrossWeight < 22) Then

                ' interpolate 20k and 22k data
                dx = (GrossWeight - 20) / 2
                ' For 21,000 the result is 0.3 - (0.3 - 0.36) * 0.5 = 0.33.
                calcclimbindex = (FL05(2) - ((FL05(2) - FL05(3)) * dx))
            ElseIf GrossWeight = 22 Then

                ' simple 22k data
                calcclimbindex = FL05(3)
            ElseIf (GrossWeight > 22 And GrossWeight < 24) Then

                ' Each branch recomputes dx from its own lower column weight, so it never carries
                ' a value over from another branch. For 23 it is (23 - 22) / 2 = 0.5.
                dx = (GrossWeight - 22) / 2
                calcclimbindex = (FL05(3) - ((FL05(3) - FL05(4)) * dx))
            ElseIf GrossWeight = 24 Then

                ' simple 24k data
                calcclimbindex = FL05(4)
            ElseIf (GrossWeight > 24 And GrossWeight < 26) Then

                dx = (GrossWeight - 24) / 2
                ' 25,000 gives 0.42 - (0.42 - 0.46) * 0.5 = 0.44.
                calcclimbindex = (FL05(4) - ((FL05(4) - FL05(5)) * dx))
            ElseIf GrossWeight = 26 Then

                ' simple 26k data
                calcclimbindex = FL05(5)
            ElseIf (GrossWeight > 26 And GrossWeight < 28) Then

                dx = (GrossWeight - 26) / 2
                ' 27,000 gives 0.46 + 0.02 = 0.48, between the 26k value 0.46 and the 28k value
                ' 0.5.
                calcclimbindex = (FL05(5) - ((FL05(5) - FL05(6)) * dx))
            ElseIf GrossWeight = 28 Then

                ' simple 28k data
                calcclimbindex = FL05(6)
            ElseIf (GrossWeight > 28 And GrossWeight < 30) Then

                dx = (GrossWeight - 28) / 2
                ' 29,000 gives 0.5 - (0.5 - 0.52) * 0.5 = 0.51.
                calcclimbindex = (FL05(6) - ((FL05(6) - FL05(7)) * dx))
            ElseIf GrossWeight = 30 Then

                ' simple 30k data
                calcclimbindex = FL05(7)
            ElseIf (GrossWeight > 30 And GrossWeight < 32) Then

                dx = (GrossWeight - 30) / 2
                ' 31,000 gives 0.52 - (0.52 - 0.55) * 0.5 = 0.535.
                calcclimbindex = (FL05(7) - ((FL05(7) - FL05(8)) * dx))
            ElseIf GrossWeight = 32 Then

                ' simple 32k data
                calcclimbindex = FL05(8)
            ElseIf (GrossWeight > 32 And GrossWeight < 34) Then

                dx = (GrossWeight - 32) / 2
                ' 33,000 gives 0.55 - (0.55 - 0.6) * 0.5 = 0.575.
                calcclimbindex = (FL05(8) - ((FL05(8) - FL05(9)) * dx))
            ElseIf GrossWeight = 34 Then

                ' simple 34k data
                calcclimbindex = FL05(9)
            ElseIf (GrossWeight > 34 And GrossWeight < 36) Then

                dx = (GrossWeight - 34) / 2
                ' 35,000 gives 0.6 - (0.6 - 0.7) * 0.5 = 0.65, halfway to the last column.
                calcclimbindex = (FL05(9) - ((FL05(9) - FL05(10)) * dx))

            ElseIf GrossWeight >= 36 Then
                ' At 5000, any weight from 36,000 up reads the last column, 0.7.
                calcclimbindex = FL05(10)
            End If

        ElseIf (CruiseAlt > 5000 And CruiseAlt < 10000) Then


            ' interpolate between 5000 and 10000
            mi = (CruiseAlt - 5000) / 5000

            ' At 7500, mi = 0.5, so a 16,000 weight reads 0.25 + (0.5 - 0.25) * 0.5 = 0.375,
            ' halfway between the 5000 and 10000 entries of the 16k column. Weights that sit
            ' exactly on a column blend only along altitude and need no call to Interpolate.
            If GrossWeight = 16 Then

                '   simply use 16k data
                calcclimbindex = (FL05(0) + ((FL10(0) - FL05(0)) * mi))
            ElseIf (GrossWeight > 16 And GrossWeight < 18) Then


                ' Both directions vary here, so the four surrounding grid values go to
                ' Interpolate: 0.25 and 0.5 for 16k at 5000 and 10000, then 0.28 and 0.58 for 18k.
                calcclimbindex = Interpolate(16.0, 2.0, GrossWeight, FL05(0), FL10(0), FL05(1), FL10(1), mi)
            ElseIf GrossWeight = 18 Then

                ' simple 18k data
                calcclimbindex = (FL05(1) + ((FL10(1) - FL05(1)) * mi))
            ElseIf (GrossWeight > 18 And GrossWeight < 20) Then


                ' For 19, the corners are 0.28 and 0.58 on the 18k side, and 0.3 and 0.68 on the
                ' 20k side.
                calcclimbindex = Interpolate(18.0, 2.0, GrossWeight, FL05(1), FL10(1), FL05(2), FL10(2), mi)
            ElseIf GrossWeight = 20 Then

                ' simple 20k data
                calcclimbindex = (FL05(2) + ((FL10(2) - FL05(2)) * mi))
            ElseIf (GrossWeight > 20 And GrossWeight < 22) Then

                ' For 21, the corners come from indices 2 and 3: 0.3, 0.68, 0.36 and 0.72.
                calcclimbindex = Interpolate(20.0, 2.0, GrossWeight, FL05(2), FL10(2), FL05(3), FL10(3), mi)
            ElseIf GrossWeight = 22 Then

                ' simple 22k data
                calcclimbindex = (FL05(3) + ((FL10(3) - FL05(3)) * mi))
            ElseIf (GrossWeight > 22 And GrossWeight < 24) Then
                calcclimbindex = Interpolate(22.0, 2.0, GrossWeight, FL05(3), FL10(3), FL05(4), FL10(4), mi)
            ElseIf GrossWeight = 24 Then

                ' simple 24k data
                calcclimbindex = (FL05(4) + ((FL10(4) - FL05(4)) * mi))
            ElseIf (GrossWeight > 24 And GrossWeight < 26) Then
                ' For 25, the 24k corners are 0.42 and 0.8 and the 26k corners are 0.46 and 0.9,
                ' with the same mi for both columns.
                calcclimbindex = Interpolate(24.0, 2.0, GrossWeight, FL05(4), FL10(4), FL05(5), FL10(5), mi)
            ElseIf GrossWeight = 26 Then

                ' simple 26k data
                calcclimbindex = (FL05(5) + ((FL10(5) - FL05(5)) * mi))
            ElseIf (GrossWeight > 26 And GrossWeight < 28) Then
                calcclimbindex = Interpolate(26.0, 2.0, GrossWeight, FL05(5), FL10(5), FL05(6), FL10(6), mi)
            ElseIf GrossWeight = 28 Then

                ' simple 28k data
                calcclimbindex = (FL05(6) + ((FL10(6) - FL05(6)) * mi))
            ElseIf (GrossWeight > 28 And GrossWeight < 30) Then
                calcclimbindex = Interpolate(28.0, 2.0, GrossWeight, FL05(6), FL10(6), FL05(7), FL10(7), mi)
            ElseIf GrossWeight = 30 Then

                ' simple 30k data
                calcclimbindex = (FL05(7) + ((FL10(7) - FL05(7)) * mi))
            ElseIf (GrossWeight > 30 And GrossWeight < 32) Then
                calcclimbindex = Interpolate(30.0, 2.0, GrossWeight, FL05(7), FL10(7), FL05(8), FL10(8), mi)
            ElseIf GrossWeight = 32 Then

                ' simple 32k data
                calcclimbindex = (FL05(8) + ((FL10(8) - FL05(8)) * mi))
            ElseIf (GrossWeight > 32 And GrossWeight < 34) Then
                calcclimbindex = Interpolate(32.0, 2.0, GrossWeight, FL05(8), FL10(8), FL05(9), FL10(9), mi)
            ElseIf GrossWeight = 34 Then

                ' simple 34k data
                calcclimbindex = (FL05(9) + ((FL10(9) - FL05(9)) * mi))
            ElseIf (GrossWeight > 34 And GrossWeight < 36) Then
                calcclimbindex = Interpolate(34.0, 2.0, GrossWeight, FL05(9), FL10(9), FL05(10), FL10(10), mi)
            ElseIf GrossWeight >= 36 Then
                ' A weight of 36,000 or more at 7500 gives 0.7 + (1.27 - 0.7) * 0.5 = 0.985.
                calcclimbindex = (FL05(10) + ((FL10(10) - FL05(10)) * mi))
            End If
        ElseIf CruiseAlt = 10000 Then

            ' simple match data
            If GrossWeight = 16 Then

                '   simply use 16k data
                calcclimbindex = FL10(0)
            ElseIf (GrossWeight > 16 And GrossWeight < 18) Then

                ' At exactly 10000 with 17,000: dx = 0.5, and 0.5 - (0.5 - 0.58) * 0.5 = 0.54.
                dx = (GrossWeight - 16) / 2
                calcclimbindex = (FL10(0) - ((FL10(0) - FL10(1)) * dx))
            ElseIf GrossWeight = 18 Then

                ' simple 18k data
                calcclimbindex = FL10(1)
            ElseIf (GrossWeight > 18 And GrossWeight < 20) Then

                ' 19,000 at 10000 gives 0.58 - (0.58 - 0.68) * 0.5 = 0.63.
                dx = (GrossWeight - 18) / 2
                calcclimbindex = (FL10(1) - ((FL10(1) - FL10(2)) * dx))
            ElseIf GrossWeight = 20 Then

                ' simple 20k data
                calcclimbindex = FL10(2)
            ElseIf (GrossWeight > 20 And GrossWeight < 22) Then
                dx = (GrossWeight - 20) / 2
                calcclimbindex = (FL10(2) - ((FL10(2) - FL10(3)) * dx))
            ElseIf GrossWeight = 22 Then

                ' simple 22k data
                calcclimbindex = FL10(3)
            ElseIf (GrossWeight > 22 And GrossWeight < 24) Then
                dx = (GrossWeight - 22) / 2
                calcclimbindex = (FL10(3) - ((FL10(3) - FL10(4)) * dx))
            ElseIf GrossWeight = 24 Then

                ' simple 24k data
                calcclimbindex = FL10(4)
            ElseIf (GrossWeight > 24 And GrossWeight < 26) Then
                dx = (GrossWeight - 24) / 2
                ' 25,000 at 10000 gives 0.8 - (0.8 - 0.9) * 0.5 = 0.85.
                calcclimbindex = (FL10(4) - ((FL10(4) - FL10(5)) * dx))
            ElseIf GrossWeight = 26 Then

                ' simple 26k data
                calcclimbindex = FL10(5)
            ElseIf (GrossWeight > 26 And GrossWeight < 28) Then
                dx = (GrossWeight - 26) / 2
                calcclimbindex = (FL10(5) - ((FL10(5) - FL10(6)) * dx))
            ElseIf GrossWeight = 28 Then

                ' simple 28k data
                calcclimbindex = FL10(6)
            ElseIf (GrossWeight > 28 And GrossWeight < 30) Then
                dx = (GrossWeight - 28) / 2
                calcclimbindex = (FL10(6) - ((FL10(6) - FL10(7)) * dx))
            ElseIf GrossWeight = 30 Then

                ' simple 30k data
                calcclimbindex = FL10(7)
            ElseIf (GrossWeight > 30 And GrossWeight < 32) Then
                dx = (GrossWeight - 30) / 2
                calcclimbindex = (FL10(7) - ((FL10(7) - FL10(8)) * dx))
            ElseIf GrossWeight = 32 Then

                ' simple 32k data
                calcclimbindex = FL10(8)
            ElseIf (GrossWeight > 32 And GrossWeight < 34) Then
                dx = (GrossWeight - 32) / 2
                calcclimbindex = (FL10(8) - ((FL10(8) - FL10(9)) * dx))
            ElseIf GrossWeight = 34 Then

                ' simple 34k data
                calcclimbindex = FL10(9)
            ElseIf (GrossWeight > 34 And GrossWeight < 36) Then
                dx = (GrossWeight - 34) / 2
                calcclimbindex = (FL10(9) - ((FL10(9) - FL10(10)) * dx))
            ElseIf GrossWeight >= 36 Then
                ' Heavy weights at exactly 10000 read 1.27.
                calcclimbindex = FL10(10)
            End If
        ElseIf (CruiseAlt > 10000 And CruiseAlt < 15000) Then

            ' interpolate between 10000 and 15000
            mi = (CruiseAlt - 10000) / 5000

            ' The band fraction for 12000 is 0.4, so 16,000 gives 0.5 + (0.83 - 0.5) * 0.4 =
            ' 0.632.
            If GrossWeight = 16 Then

                '   simply use 16k data
                calcclimbindex = (FL10(0) + ((FL15(0) - FL10(0)) * mi))
            ElseIf (GrossWeight > 16 And GrossWeight < 18) Then

                ' Corner values for 17: 0.5 and 0.83 for 16k, then 0.58 and 1.0 for 18k, with mi
                ' shared by both columns.
                calcclimbindex = Interpolate(16.0, 2.0, GrossWeight, FL10(0), FL15(0), FL10(1), FL15(1), mi)
            ElseIf GrossWeight = 18 Then

                ' simple 18k data
                calcclimbindex = (FL10(1) + ((FL15(1) - FL10(1)) * mi))
            ElseIf (GrossWeight > 18 And GrossWeight < 20) Then


                calcclimbindex = Interpolate(18.0, 2.0, GrossWeight, FL10(1), FL15(1), FL10(2), FL15(2), mi)
            ElseIf GrossWeight = 20 Then

                ' simple 20k data
                calcclimbindex = (FL10(2) + ((FL15(2) - FL10(2)) * mi))
            ElseIf (GrossWeight > 20 And GrossWeight < 22) Then

                calcclimbindex = Interpolate(20.0, 2.0, GrossWeight, FL10(2), FL15(2), FL10(3), FL15(3), mi)
            ElseIf GrossWeight = 22 Then

                ' simple 22k data
                calcclimbindex = (FL10(3) + ((FL15(3) - FL10(3)) * mi))
            ElseIf (GrossWeight > 22 And GrossWeight < 24) Then
                calcclimbindex = Interpolate(22.0, 2.0, GrossWeight, FL10(3), FL15(3), FL10(4), FL15(4), mi)
            ElseIf GrossWeight = 24 Then

                ' simple 24k data
                calcclimbindex = (FL10(4) + ((FL15(4) - FL10(4)) * mi))
            ElseIf (GrossWeight > 24 And GrossWeight < 26) Then
                calcclimbindex = Interpolate(24.0, 2.0, GrossWeight, FL10(4), FL15(4), FL10(5), FL15(5), mi)
            ElseIf GrossWeight = 26 Then

                ' simple 26k data
                calcclimbindex = (FL10(5) + ((FL15(5) - FL10(5)) * mi))
            ElseIf (GrossWeight > 26 And GrossWeight < 28) Then
                calcclimbindex = Interpolate(26.0, 2.0, GrossWeight, FL10(5), FL15(5), FL10(6), FL15(6), mi)
            ElseIf GrossWeight = 28 Then

                ' simple 28k data
                calcclimbindex = (FL10(6) + ((FL15(6) - FL10(6)) * mi))
            ElseIf (GrossWeight > 28 And GrossWeight < 30) Then
                calcclimbindex = Interpolate(28.0, 2.0, GrossWeight, FL10(6), FL15(6), FL10(7), FL15(7), mi)
            ElseIf GrossWeight = 30 Then


                ' Exactly 30,000 at 12500 (mi 0.5) gives 1.05 + (1.77 - 1.05) * 0.5 = 1.41.
                calcclimbindex = (FL10(7) + ((FL15(7) - FL10(7)) * mi))
            ElseIf (GrossWeight > 30 And GrossWeight < 32) Then
                calcclimbindex = Interpolate(30.0, 2.0, GrossWeight, FL10(7), FL15(7), FL10(8), FL15(8), mi)
            ElseIf GrossWeight = 32 Then

                ' simple 32k data
                calcclimbindex = (FL10(8) + ((FL15(8) - FL10(8)) * mi))
            ElseIf (GrossWeight > 32 And GrossWeight < 34) Then
                calcclimbindex = Interpolate(32.0, 2.0, GrossWeight, FL10(8), FL15(8), FL10(9), FL15(9), mi)
            ElseIf GrossWeight = 34 Then

                ' simple 34k data
                calcclimbindex = (FL10(9) + ((FL15(9) - FL10(9)) * mi))
            ElseIf (GrossWeight > 34 And GrossWeight < 36) Then
                calcclimbindex = Interpolate(34.0, 2.0, GrossWeight, FL10(9), FL15(9), FL10(10), FL15(10), mi)
            ElseIf GrossWeight >= 36 Then
                ' 36k and above at 14000 (mi 0.8) gives 1.27 + (2.28 - 1.27) * 0.8 = 2.078.
                calcclimbindex = (FL10(10) + ((FL15(10) - FL10(10)) * mi))
            End If
        ElseIf CruiseAlt = 15000 Then

            ' simple match data
            If GrossWeight = 16 Then

                '   simply use 16k data
                calcclimbindex = FL15(0)
            ElseIf (GrossWeight > 16 And GrossWeight < 18) Then

                ' At exactly 15000, 17,000 gives 0.83 - (0.83 - 1.0) * 0.5 = 0.915.
                dx = (GrossWeight - 16) / 2
                calcclimbindex = (FL15(0) - ((FL15(0) - FL15(1)) * dx))
            ElseIf GrossWeight = 18 Then

                ' simple 18k data
                calcclimbindex = FL15(1)
            ElseIf (GrossWeight > 18 And GrossWeight < 20) Then

                dx = (GrossWeight - 18) / 2
                calcclimbindex = (FL15(1) - ((FL15(1) - FL15(2)) * dx))
            ElseIf GrossWeight = 20 Then

                ' simple 20k data
                calcclimbindex = FL15(2)
            ElseIf (GrossWeight > 20 And GrossWeight < 22) Then
                dx = (GrossWeight - 20) / 2
                calcclimbindex = (FL15(2) - ((FL15(2) - FL15(3)) * dx))
            ElseIf GrossWeight = 22 Then

                ' simple 22k data
                calcclimbindex = FL15(3)
            ElseIf (GrossWeight > 22 And GrossWeight < 24) Then
                dx = (GrossWeight - 22) / 2
                calcclimbindex = (FL15(3) - ((FL15(3) - FL15(4)) * dx))
            ElseIf GrossWeight = 24 Then

                ' simple 24k data
                calcclimbindex = (FL15(4))
            ElseIf (GrossWeight > 24 And GrossWeight < 26) Then
                dx = (GrossWeight - 24) / 2
                ' 25,000 at 15000 gives 1.33 - (1.33 - 1.5) * 0.5 = 1.415.
                calcclimbindex = (FL15(4) - ((FL15(4) - FL15(5)) * dx))
            ElseIf GrossWeight = 26 Then

                ' simple 26k data
                calcclimbindex = FL15(5)
            ElseIf (GrossWeight > 26 And GrossWeight < 28) Then
                dx = (GrossWeight - 26) / 2
                calcclimbindex = (FL15(5) - ((FL15(5) - FL15(6)) * dx))
            ElseIf GrossWeight = 28 Then

                ' simple 28k data
                calcclimbindex = FL15(6)
            ElseIf (GrossWeight > 28 And GrossWeight < 30) Then
                dx = (GrossWeight - 28) / 2
                calcclimbindex = (FL15(6) - ((FL15(6) - FL15(7)) * dx))
            ElseIf GrossWeight = 30 Then

                ' simple 30k data
                calcclimbindex = FL15(7)
            ElseIf (GrossWeight > 30 And GrossWeight < 32) Then
                dx = (GrossWeight - 30) / 2
                calcclimbindex = (FL15(7) - ((FL15(7) - FL15(8)) * dx))
            ElseIf GrossWeight = 32 Then

                ' simple 32k data
                calcclimbindex = FL15(8)
            ElseIf (GrossWeight > 32 And GrossWeight < 34) Then
                dx = (GrossWeight - 32) / 2
                calcclimbindex = (FL15(8) - ((FL15(8) - FL15(9)) * dx))
            ElseIf GrossWeight = 34 Then

                ' simple 34k data
                calcclimbindex = FL15(9)
            ElseIf (GrossWeight > 34 And GrossWeight < 36) Then
                dx = (GrossWeight - 34) / 2
                calcclimbindex = (FL15(9) - ((FL15(9) - FL15(10)) * dx))
            ElseIf GrossWeight >= 36 Then
                ' Heavy weights at exactly 15000 read 2.28.
                calcclimbindex = FL15(10)
            End If
        ElseIf (CruiseAlt > 15000 And CruiseAlt < 20000) Then


            ' interpolate between 15000 and 20000
            mi = (CruiseAlt - 15000) / 5000

            ' 17500 gives mi 0.5, so 16,000 reads 0.83 + (1.2 - 0.83) * 0.5 = 1.015.
            If GrossWeight = 16 Then

                '   simply use 16k data
                calcclimbindex = (FL15(0) + ((FL20(0) - FL15(0)) * mi))
            ElseIf (GrossWeight > 16 And GrossWeight < 18) Then

                ' For 17, the corners passed are 0.83 and 1.2 for 16k, then 1.0 and 1.3 for 18k.
                calcclimbindex = Interpolate(16.0, 2.0, GrossWeight, FL15(0), FL20(0), FL15(1), FL20(1), mi)
            ElseIf GrossWeight = 18 Then

                ' simple 18k data
                calcclimbindex = (FL15(1) + ((FL20(1) - FL15(1)) * mi))
            ElseIf (GrossWeight > 18 And GrossWeight < 20) Then

                calcclimbindex = Interpolate(18.0, 2.0, GrossWeight, FL15(1), FL20(1), FL15(2), FL20(2), mi)
            ElseIf GrossWeight = 20 Then

                ' simple 20k data
                calcclimbindex = (FL15(2) + ((FL20(2) - FL15(2)) * mi))
            ElseIf (GrossWeight > 20 And GrossWeight < 22) Then
                calcclimbindex = Interpolate(20.0, 2.0, GrossWeight, FL15(2), FL20(2), FL15(3), FL20(3), mi)
            ElseIf GrossWeight = 22 Then

                ' simple 22k data
                calcclimbindex = (FL15(3) + ((FL20(3) - FL15(3)) * mi))
            ElseIf (GrossWeight > 22 And GrossWeight < 24) Then
                calcclimbindex = Interpolate(22.0, 2.0, GrossWeight, FL15(3), FL20(3), FL15(4), FL20(4), mi)
            ElseIf GrossWeight = 24 Then

                ' simple 24k data
                calcclimbindex = (FL15(4) + ((FL20(4) - FL15(4)) * mi))
            ElseIf (GrossWeight > 24 And GrossWeight < 26) Then
                calcclimbindex = Interpolate(24.0, 2.0, GrossWeight, FL15(4), FL20(4), FL15(5), FL20(5), mi)
            ElseIf GrossWeight = 26 Then

                ' simple 26k data
                calcclimbindex = (FL15(5) + ((FL20(5) - FL15(5)) * mi))
            ElseIf (GrossWeight > 26 And GrossWeight < 28) Then
                calcclimbindex = Interpolate(26.0, 2.0, GrossWeight, FL15(5), FL20(5), FL15(6), FL20(6), mi)
            ElseIf GrossWeight = 28 Then

                ' simple 28k data
                calcclimbindex = (FL15(6) + ((FL20(6) - FL15(6)) * mi))
            ElseIf (GrossWeight > 28 And GrossWeight < 30) Then
                calcclimbindex = Interpolate(28.0, 2.0, GrossWeight, FL15(6), FL20(6), FL15(7), FL20(7), mi)
            ElseIf GrossWeight = 30 Then

                ' simple 30k data
                calcclimbindex = (FL15(7) + ((FL20(7) - FL15(7)) * mi))
            ElseIf (GrossWeight > 30 And GrossWeight < 32) Then
                calcclimbindex = Interpolate(30.0, 2.0, GrossWeight, FL15(7), FL20(7), FL15(8), FL20(8), mi)
            ElseIf GrossWeight = 32 Then

                ' simple 32k data
                calcclimbindex = (FL15(8) + ((FL20(8) - FL15(8)) * mi))
            ElseIf (GrossWeight > 32 And GrossWeight < 34) Then
                calcclimbindex = Interpolate(32.0, 2.0, GrossWeight, FL15(8), FL20(8), FL15(9), FL20(9), mi)
            ElseIf GrossWeight = 34 Then

                ' simple 34k data
                calcclimbindex = (FL15(9) + ((FL20(9) - FL15(9)) * mi))
            ElseIf (GrossWeight > 34 And GrossWeight < 36) Then
                calcclimbindex = Interpolate(34.0, 2.0, GrossWeight, FL15(9), FL20(9), FL15(10), FL20(10), mi)
            ElseIf GrossWeight >= 36 Then
                ' 36k and above at 16000 (mi 0.2) gives 2.28 + (3.13 - 2.28) * 0.2 = 2.45.
                calcclimbindex = (FL15(10) + ((FL20(10) - FL15(10)) * mi))
            End If
        ElseIf CruiseAlt = 20000 Then

            ' simple match data
            If GrossWeight = 16 Then

                '   simply use 16k data
                calcclimbindex = FL20(0)
            ElseIf (GrossWeight > 16 And GrossWeight < 18) Then

                ' At exactly 20000, 17,000 gives 1.2 - (1.2 - 1.3) * 0.5 = 1.25.
                dx = (GrossWeight - 16) / 2
                calcclimbindex = (FL20(0) - ((FL20(0) - FL20(1)) * dx))
            ElseIf GrossWeight = 18 Then

                ' simple 18k data
                calcclimbindex = FL20(1)
            ElseIf (GrossWeight > 18 And GrossWeight < 20) Then

                dx = (GrossWeight - 18) / 2
                calcclimbindex = (FL20(1) - ((FL20(1) - FL20(2)) * dx))
            ElseIf GrossWeight = 20 Then

                ' simple 20k data
                calcclimbindex = FL20(2)
            ElseIf (GrossWeight > 20 And GrossWeight < 22) Then
                dx = (GrossWeight - 20) / 2
                calcclimbindex = (FL20(2) - ((FL20(2) - FL20(3)) * dx))
            ElseIf GrossWeight = 22 Then

                ' simple 22k data
                calcclimbindex = (FL20(3))
            ElseIf (GrossWeight > 22 And GrossWeight < 24) Then
                dx = (GrossWeight - 22) / 2
                calcclimbindex = (FL20(3) - ((FL20(3) - FL20(4)) * dx))
            ElseIf GrossWeight = 24 Then

                ' simple 24k data
                calcclimbindex = FL20(4)
            ElseIf (GrossWeight > 24 And GrossWeight < 26) Then
                dx = (GrossWeight - 24) / 2
                ' 25,000 at 20000 gives 1.83 - (1.83 - 2.02) * 0.5 = 1.925.
                calcclimbindex = (FL20(4) - ((FL20(4) - FL20(5)) * dx))
            ElseIf GrossWeight = 26 Then

                ' simple 26k data
                calcclimbindex = FL20(5)
            ElseIf (GrossWeight > 26 And GrossWeight < 28) Then
                dx = (GrossWeight - 26) / 2
                calcclimbindex = (FL20(5) - ((FL20(5) - FL20(6)) * dx))
            ElseIf GrossWeight = 28 Then

                ' simple 28k data
                calcclimbindex = FL20(6)
            ElseIf (GrossWeight > 28 And GrossWeight < 30) Then
                dx = (GrossWeight - 28) / 2
                calcclimbindex = (FL20(6) - ((FL20(6) - FL20(7)) * dx))
            ElseIf GrossWeight = 30 Then

                ' simple 30k data
                calcclimbindex = (FL20(7))
            ElseIf (GrossWeight > 30 And GrossWeight < 32) Then
                dx = (GrossWeight - 30) / 2
                calcclimbindex = (FL20(7) - ((FL20(7) - FL20(8)) * dx))
            ElseIf GrossWeight = 32 Then

                ' simple 32k data
                calcclimbindex = (FL20(8))
            ElseIf (GrossWeight > 32 And GrossWeight < 34) Then
                dx = (GrossWeight - 32) / 2
                calcclimbindex = (FL20(8) - ((FL20(8) - FL20(9)) * dx))
            ElseIf GrossWeight = 34 Then

                ' simple 34k data
                calcclimbindex = FL20(9)
            ElseIf (GrossWeight > 34 And GrossWeight < 36) Then
                dx = (GrossWeight - 34) / 2
                calcclimbindex = (FL20(9) - ((FL20(9) - FL20(10)) * dx))
            ElseIf GrossWeight >= 36 Then
                ' Heavy weights at exactly 20000 read 3.13.
                calcclimbindex = FL20(10)
            End If
        ElseIf (CruiseAlt > 20000 And CruiseAlt < 25000) Then


            ' interpolate between 20000 and 25000
            mi = (CruiseAlt - 20000) / 5000

            ' At 22500 (mi 0.5), 16,000 gives 1.2 + (1.5 - 1.2) * 0.5 = 1.35.
            If GrossWeight = 16 Then

                '   simply use 16k data
                calcclimbindex = (FL20(0) + ((FL25(0) - FL20(0)) * mi))
            ElseIf (GrossWeight > 16 And GrossWeight < 18) Then

                ' For 17, the corners passed are 1.2 and 1.5 for 16k, then 1.3 and 1.7 for 18k.
                calcclimbindex = Interpolate(16.0, 2.0, GrossWeight, FL20(0), FL25(0), FL20(1), FL25(1), mi)
            ElseIf GrossWeight = 18 Then

                ' simple 18k data
                calcclimbindex = (FL20(1) + ((FL25(1) - FL20(1)) * mi))
            ElseIf (GrossWeight > 18 And GrossWeight < 20) Then


                calcclimbindex = Interpolate(18.0, 2.0, GrossWeight, FL20(1), FL25(1), FL20(2), FL25(2), mi)
            ElseIf GrossWeight = 20 Then

                ' simple 20k data
                calcclimbindex = (FL20(2) + ((FL25(2) - FL20(2)) * mi))
            ElseIf (GrossWeight > 20 And GrossWeight < 22) Then
                calcclimbindex = Interpolate(20.0, 2.0, GrossWeight, FL20(2), FL25(2), FL20(3), FL25(3), mi)
            ElseIf GrossWeight = 22 Then

                ' simple 22k data
                calcclimbindex = (FL20(3) + ((FL25(3) - FL20(3)) * mi))
            ElseIf (GrossWeight > 22 And GrossWeight < 24) Then
                calcclimbindex = Interpolate(22.0, 2.0, GrossWeight, FL20(3), FL25(3), FL20(4), FL25(4), mi)
            ElseIf GrossWeight = 24 Then

                ' simple 24k data
                calcclimbindex = (FL20(4) + ((FL25(4) - FL20(4)) * mi))
            ElseIf (GrossWeight > 24 And GrossWeight < 26) Then
                calcclimbindex = Interpolate(24.0, 2.0, GrossWeight, FL20(4), FL25(4), FL20(5), FL25(5), mi)
            ElseIf GrossWeight = 26 Then

                ' simple 26k data
                calcclimbindex = (FL20(5) + ((FL25(5) - FL20(5)) * mi))
            ElseIf (GrossWeight > 26 And GrossWeight < 28) Then
                calcclimbindex = Interpolate(26.0, 2.0, GrossWeight, FL20(5), FL25(5), FL20(6), FL25(6), mi)
            ElseIf GrossWeight = 28 Then

                ' simple 28k data
                calcclimbindex = (FL20(6) + ((FL25(6) - FL20(6)) * mi))
            ElseIf (GrossWeight > 28 And GrossWeight < 30) Then
                calcclimbindex = Interpolate(28.0, 2.0, GrossWeight, FL20(6), FL25(6), FL20(7), FL25(7), mi)
            ElseIf GrossWeight = 30 Then

                ' simple 30k data
                calcclimbindex = (FL20(7) + ((FL25(7) - FL20(7)) * mi))
            ElseIf (GrossWeight > 30 And GrossWeight < 32) Then
                calcclimbindex = Interpolate(30.0, 2.0, GrossWeight, FL20(7), FL25(7), FL20(8), FL25(8), mi)
            ElseIf GrossWeight = 32 Then

                ' simple 32k data
                calcclimbindex = (FL20(8) + ((FL25(8) - FL20(8)) * mi))
            ElseIf (GrossWeight > 32 And GrossWeight < 34) Then
                calcclimbindex = Interpolate(32.0, 2.0, GrossWeight, FL20(8), FL25(8), FL20(9), FL25(9), mi)
            ElseIf GrossWeight = 34 Then

                ' simple 34k data
                calcclimbindex = (FL20(9) + ((FL25(9) - FL20(9)) * mi))
            ElseIf (GrossWeight > 34 And GrossWeight < 36) Then
                calcclimbindex = Interpolate(34.0, 2.0, GrossWeight, FL20(9), FL25(9), FL20(10), FL25(10), mi)
            ElseIf GrossWeight >= 36 Then
                ' 36k and above at 24000 (mi 0.8) gives 3.13 + (3.97 - 3.13) * 0.8 = 3.802.
                calcclimbindex = (FL20(10) + ((FL25(10) - FL20(10)) * mi))
            End If
        ElseIf CruiseAlt = 25000 Then

            ' simple match data
            If GrossWeight = 16 Then

                '   simply use 16k data
                calcclimbindex = FL25(0)
            ElseIf (GrossWeight > 16 And GrossWeight < 18) Then

                ' At exactly 25000, 17,000 gives 1.5 - (1.5 - 1.7) * 0.5 = 1.6.
                dx = (GrossWeight - 16) / 2
                calcclimbindex = (FL25(0) - ((FL25(0) - FL25(1)) * dx))
            ElseIf GrossWeight = 18 Then

                ' simple 18k data
                calcclimbindex = FL25(1)
            ElseIf (GrossWeight > 18 And GrossWeight < 20) Then

                dx = (GrossWeight - 18) / 2
                calcclimbindex = (FL25(1) - ((FL25(1) - FL25(2)) * dx))
            ElseIf GrossWeight = 20 Then

                ' simple 20k data
                calcclimbindex = FL25(2)
            ElseIf (GrossWeight > 20 And GrossWeight < 22) Then
                dx = (GrossWeight - 20) / 2
                calcclimbindex = (FL25(2) - ((FL25(2) - FL25(3)) * dx))
            ElseIf GrossWeight = 22 Then

                ' simple 22k data
                calcclimbindex = FL25(3)
            ElseIf (GrossWeight > 22 And GrossWeight < 24) Then
                dx = (GrossWeight - 22) / 2
                calcclimbindex = (FL25(3) - ((FL25(3) - FL25(4)) * dx))
            ElseIf GrossWeight = 24 Then

                ' simple 24k data
                calcclimbindex = FL25(4)
            ElseIf (GrossWeight > 24 And GrossWeight < 26) Then
                dx = (GrossWeight - 24) / 2
                calcclimbindex = (FL25(4) - ((FL25(4) - FL25(5)) * dx))
            ElseIf GrossWeight = 26 Then

                ' simple 26k data
                calcclimbindex = FL25(5)
            ElseIf (GrossWeight > 26 And GrossWeight < 28) Then
                dx = (GrossWeight - 26) / 2
                calcclimbindex = (FL25(5) - ((FL25(5) - FL25(6)) * dx))
            ElseIf GrossWeight = 28 Then

                ' simple 28k data
                calcclimbindex = FL25(6)
            ElseIf (GrossWeight > 28 And GrossWeight < 30) Then
                dx = (GrossWeight - 28) / 2
                calcclimbindex = (FL25(6) - ((FL25(6) - FL25(7)) * dx))
            ElseIf GrossWeight = 30 Then

                ' simple 30k data
                calcclimbindex = FL25(7)
            ElseIf (GrossWeight > 30 And GrossWeight < 32) Then
                dx = (GrossWeight - 30) / 2
                calcclimbindex = (FL25(7) - ((FL25(7) - FL25(8)) * dx))
            ElseIf GrossWeight = 32 Then

                ' simple 32k data
                calcclimbindex = FL25(8)
            ElseIf (GrossWeight > 32 And GrossWeight < 34) Then
                dx = (GrossWeight - 32) / 2
                calcclimbindex = (FL25(8) - ((FL25(8) - FL25(9)) * dx))
            ElseIf GrossWeight = 34 Then

                ' simple 34k data
                calcclimbindex = FL25(9)
            ElseIf (GrossWeight > 34 And GrossWeight < 36) Then
                dx = (GrossWeight - 34) / 2
                calcclimbindex = (FL25(9) - ((FL25(9) - FL25(10)) * dx))
            ElseIf GrossWeight >= 36 Then
                ' Heavy weights at exactly 25000 read 3.97.
                calcclimbindex = FL25(10)
            End If
        ElseIf (CruiseAlt > 25000 And CruiseAlt < 30000) Then


            ' interpolate between 25000 and 30000
            mi = (CruiseAlt - 25000) / 5000

            ' At 27500 (mi 0.5), 16,000 gives 1.5 + (1.95 - 1.5) * 0.5 = 1.725.
            If GrossWeight = 16 Then

                '   simply use 16k data
                calcclimbindex = (FL25(0) + ((FL30(0) - FL25(0)) * mi))
            ElseIf (GrossWeight > 16 And GrossWeight < 18) Then

                ' For 17, the corners passed are 1.5 and 1.95 for 16k, then 1.7 and 2.18 for 18k.
                calcclimbindex = Interpolate(16.0, 2.0, GrossWeight, FL25(0), FL30(0), FL25(1), FL30(1), mi)
            ElseIf GrossWeight = 18 Then

                ' simple 18k data
                calcclimbindex = (FL25(1) + ((FL30(1) - FL25(1)) * mi))
            ElseIf (GrossWeight > 18 And GrossWeight < 20) Then

                calcclimbindex = Interpolate(18.0, 2.0, GrossWeight, FL25(1), FL30(1), FL25(2), FL30(2), mi)
            ElseIf GrossWeight = 20 Then

                ' simple 20k data
                calcclimbindex = (FL25(2) + ((FL30(2) - FL25(2)) * mi))
            ElseIf (GrossWeight > 20 And GrossWeight < 22) Then
                calcclimbindex = Interpolate(20.0, 2.0, GrossWeight, FL25(2), FL30(2), FL25(3), FL30(3), mi)
            ElseIf GrossWeight = 22 Then

                ' simple 22k data
                calcclimbindex = (FL25(3) + ((FL30(3) - FL25(3)) * mi))
            ElseIf (GrossWeight > 22 And GrossWeight < 24) Then
                calcclimbindex = Interpolate(22.0, 2.0, GrossWeight, FL25(3), FL30(3), FL25(4), FL30(4), mi)
            ElseIf GrossWeight = 24 Then

                ' simple 24k data
                calcclimbindex = (FL25(4) + ((FL30(4) - FL25(4)) * mi))
            ElseIf (GrossWeight > 24 And GrossWeight < 26) Then
                calcclimbindex = Interpolate(24.0, 2.0, GrossWeight, FL25(4), FL30(4), FL25(5), FL30(5), mi)
            ElseIf GrossWeight = 26 Then

                ' simple 26k data
                calcclimbindex = (FL25(5) + ((FL30(5) - FL25(5)) * mi))
            ElseIf (GrossWeight > 26 And GrossWeight < 28) Then
                calcclimbindex = Interpolate(26.0, 2.0, GrossWeight, FL25(5), FL30(5), FL25(6), FL30(6), mi)
            ElseIf GrossWeight = 28 Then

                ' simple 28k data
                calcclimbindex = (FL25(6) + ((FL30(6) - FL25(6)) * mi))
            ElseIf (GrossWeight > 28 And GrossWeight < 30) Then
                calcclimbindex = Interpolate(28.0, 2.0, GrossWeight, FL25(6), FL30(6), FL25(7), FL30(7), mi)
            ElseIf GrossWeight = 30 Then

                ' simple 30k data
                calcclimbindex = (FL25(7) + ((FL30(7) - FL25(7)) * mi))
            ElseIf (GrossWeight > 30 And GrossWeight < 32) Then
                calcclimbindex = Interpolate(30.0, 2.0, GrossWeight, FL25(7), FL30(7), FL25(8), FL30(8), mi)
            ElseIf GrossWeight = 32 Then

                ' simple 32k data
                calcclimbindex = (FL25(8) + ((FL30(8) - FL25(8)) * mi))
            ElseIf (GrossWeight > 32 And GrossWeight < 34) Then
                calcclimbindex = Interpolate(32.0, 2.0, GrossWeight, FL25(8), FL30(8), FL25(9), FL30(9), mi)
            ElseIf GrossWeight = 34 Then

                ' simple 34k data
                calcclimbindex = (FL25(9) + ((FL30(9) - FL25(9)) * mi))
            ElseIf (GrossWeight > 34 And GrossWeight < 36) Then
                calcclimbindex = Interpolate(34.0, 2.0, GrossWeight, FL25(9), FL30(9), FL25(10), FL30(10), mi)
            ElseIf GrossWeight >= 36 Then
                ' 36k and above at 26000 (mi 0.2) gives 3.97 + (5.13 - 3.97) * 0.2 = 4.202.
                calcclimbindex = (FL25(10) + ((FL30(10) - FL25(10)) * mi))
            End If
        ElseIf CruiseAlt = 30000 Then

            ' simple match data
            If GrossWeight = 16 Then

                '   simply use 16k data
                calcclimbindex = FL30(0)
            ElseIf (GrossWeight > 16 And GrossWeight < 18) Then

                ' At exactly 30000, 17,000 gives 1.95 - (1.95 - 2.18) * 0.5 = 2.065.
                dx = (GrossWeight - 16) / 2
                calcclimbindex = (FL30(0) - ((FL30(0) - FL30(1)) * dx))
            ElseIf GrossWeight = 18 Then

                ' simple 18k data
                calcclimbindex = FL30(1)
            ElseIf (GrossWeight > 18 And GrossWeight < 20) Then

                dx = (GrossWeight - 18) / 2
                calcclimbindex = (FL30(1) - ((FL30(1) - FL30(2)) * dx))
            ElseIf GrossWeight = 20 Then

                ' simple 20k data
                calcclimbindex = FL30(2)
            ElseIf (GrossWeight > 20 And GrossWeight < 22) Then
                dx = (GrossWeight - 20) / 2
                calcclimbindex = (FL30(2) - ((FL30(2) - FL30(3)) * dx))
            ElseIf GrossWeight = 22 Then

                ' simple 22k data
                calcclimbindex = FL30(3)
            ElseIf (GrossWeight > 22 And GrossWeight < 24) Then
                dx = (GrossWeight - 22) / 2
                calcclimbindex = (FL30(3) - ((FL30(3) - FL30(4)) * dx))
            ElseIf GrossWeight = 24 Then

                ' simple 24k data
                calcclimbindex = (FL30(4))
            ElseIf (GrossWeight > 24 And GrossWeight < 26) Then
                dx = (GrossWeight - 24) / 2
                calcclimbindex = (FL30(4) - ((FL30(4) - FL30(5)) * dx))
            ElseIf GrossWeight = 26 Then

                ' simple 26k data
                calcclimbindex = FL30(5)
            ElseIf (GrossWeight > 26 And GrossWeight < 28) Then
                dx = (GrossWeight - 26) / 2
                calcclimbindex = (FL30(5) - ((FL30(5) - FL30(6)) * dx))
            ElseIf GrossWeight = 28 Then

                ' simple 28k data
                calcclimbindex = FL30(6)
            ElseIf (GrossWeight > 28 And GrossWeight < 30) Then
                dx = (GrossWeight - 28) / 2
                calcclimbindex = (FL30(6) - ((FL30(6) - FL30(7)) * dx))
            ElseIf GrossWeight = 30 Then

                ' simple 30k data
                calcclimbindex = FL30(7)
            ElseIf (GrossWeight > 30 And GrossWeight < 32) Then
                dx = (GrossWeight - 30) / 2
                calcclimbindex = (FL30(7) - ((FL30(7) - FL30(8)) * dx))
            ElseIf GrossWeight = 32 Then

                ' simple 32k data
                calcclimbindex = FL30(8)
            ElseIf (GrossWeight > 32 And GrossWeight < 34) Then
                dx = (GrossWeight - 32) / 2
                calcclimbindex = (FL30(8) - ((FL30(8) - FL30(9)) * dx))
            ElseIf GrossWeight = 34 Then

                ' simple 34k data
                calcclimbindex = FL30(9)
            ElseIf (GrossWeight > 34 And GrossWeight < 36) Then
                dx = (GrossWeight - 34) / 2
                calcclimbindex = (FL30(9) - ((FL30(9) - FL30(10)) * dx))
            ElseIf GrossWeight >= 36 Then
                ' Heavy weights at exactly 30000 read 5.13.
                calcclimbindex = FL30(10)
            End If

        ElseIf (CruiseAlt > 30000 And CruiseAlt < 35000) Then

            ' interpolate between 30000 and 35000
            mi = (CruiseAlt - 30000) / 5000

            ' At 32500 (mi 0.5), 16,000 gives 1.95 + (2.3 - 1.95) * 0.5 = 2.125.
            If GrossWeight = 16 Then

                '   simply use 16k data
                calcclimbindex = (FL30(0) + ((FL35(0) - FL30(0)) * mi))
            ElseIf (GrossWeight > 16 And GrossWeight < 18) Then

                ' For 17, the corners passed are 1.95 and 2.3 for 16k, then 2.18 and 2.73 for 18k.
                calcclimbindex = Interpolate(16.0, 2.0, GrossWeight, FL30(0), FL35(0), FL30(1), FL35(1), mi)
            ElseIf GrossWeight = 18 Then

                ' simple 18k data
                calcclimbindex = (FL30(1) + ((FL35(1) - FL30(1)) * mi))
            ElseIf (GrossWeight > 18 And GrossWeight < 20) Then

                calcclimbindex = Interpolate(18.0, 2.0, GrossWeight, FL30(1), FL35(1), FL30(2), FL35(2), mi)
            ElseIf GrossWeight = 20 Then

                ' simple 20k data
                calcclimbindex = (FL30(2) + ((FL35(2) - FL30(2)) * mi))
            ElseIf (GrossWeight > 20 And GrossWeight < 22) Then
                calcclimbindex = Interpolate(20.0, 2.0, GrossWeight, FL30(2), FL35(2), FL30(3), FL35(3), mi)
            ElseIf GrossWeight = 22 Then

                ' simple 22k data
                calcclimbindex = (FL30(3) + ((FL35(3) - FL30(3)) * mi))
            ElseIf (GrossWeight > 22 And GrossWeight < 24) Then
                calcclimbindex = Interpolate(22.0, 2.0, GrossWeight, FL30(3), FL35(3), FL30(4), FL35(4), mi)
            ElseIf GrossWeight = 24 Then

                ' simple 24k data
                calcclimbindex = (FL30(4) + ((FL35(4) - FL30(4)) * mi))
            ElseIf (GrossWeight > 24 And GrossWeight < 26) Then
                calcclimbindex = Interpolate(24.0, 2.0, GrossWeight, FL30(4), FL35(4), FL30(5), FL35(5), mi)
            ElseIf GrossWeight = 26 Then

                ' simple 26k data
                calcclimbindex = (FL30(5) + ((FL35(5) - FL30(5)) * mi))
            ElseIf (GrossWeight > 26 And GrossWeight < 28) Then
                calcclimbindex = Interpolate(26.0, 2.0, GrossWeight, FL30(5), FL35(5), FL30(6), FL35(6), mi)
            ElseIf GrossWeight = 28 Then

                ' simple 28k data
                calcclimbindex = (FL30(6) + ((FL35(6) - FL30(6)) * mi))
            ElseIf (GrossWeight > 28 And GrossWeight < 30) Then
                calcclimbindex = Interpolate(28.0, 2.0, GrossWeight, FL30(6), FL35(6), FL30(7), FL35(7), mi)
            ElseIf GrossWeight = 30 Then

                ' simple 30k data
                calcclimbindex = (FL30(7) + ((FL35(7) - FL30(7)) * mi))
            ElseIf (GrossWeight > 30 And GrossWeight < 32) Then
                calcclimbindex = Interpolate(30.0, 2.0, GrossWeight, FL30(7), FL35(7), FL30(8), FL35(8), mi)
            ElseIf GrossWeight = 32 Then

                ' simple 32k data
                calcclimbindex = (FL30(8) + ((FL35(8) - FL30(8)) * mi))
            ElseIf (GrossWeight > 32 And GrossWeight < 34) Then
                calcclimbindex = Interpolate(32.0, 2.0, GrossWeight, FL30(8), FL35(8), FL30(9), FL35(9), mi)
            ElseIf GrossWeight = 34 Then

                ' simple 34k data
                calcclimbindex = (FL30(9) + ((FL35(9) - FL30(9)) * mi))
            ElseIf (GrossWeight > 34 And GrossWeight < 36) Then
                calcclimbindex = Interpolate(34.0, 2.0, GrossWeight, FL30(9), FL35(9), FL30(10), FL35(10), mi)
            ElseIf GrossWeight >= 36 Then
                ' 36k and above at 34000 (mi 0.8) gives 5.13 + (7.13 - 5.13) * 0.8 = 6.73.
                calcclimbindex = (FL30(10) + ((FL35(10) - FL30(10)) * mi))
            End If
        ElseIf CruiseAlt = 35000 Then

            ' simple match data
            If GrossWeight = 16 Then

                '   simply use 16k data
                calcclimbindex = FL35(0)
            ElseIf (GrossWeight > 16 And GrossWeight < 18) Then

                ' At exactly 35000, 17,000 gives 2.3 - (2.3 - 2.73) * 0.5 = 2.515.
                dx = (GrossWeight - 16) / 2
                calcclimbindex = (FL35(0) - ((FL35(0) - FL35(1)) * dx))
            ElseIf GrossWeight = 18 Then

                ' simple 18k data
                calcclimbindex = FL35(1)
            ElseIf (GrossWeight > 18 And GrossWeight < 20) Then

                dx = (GrossWeight - 18) / 2
                calcclimbindex = (FL35(1) - ((FL35(1) - FL35(2)) * dx))
            ElseIf GrossWeight = 20 Then

                ' simple 20k data
                calcclimbindex = FL35(2)
            ElseIf (GrossWeight > 20 And GrossWeight < 22) Then
                dx = (GrossWeight - 20) / 2
                calcclimbindex = (FL35(2) - ((FL35(2) - FL35(3)) * dx))
            ElseIf GrossWeight = 22 Then

                ' simple 22k data
                calcclimbindex = FL35(3)
            ElseIf (GrossWeight > 22 And GrossWeight < 24) Then
                dx = (GrossWeight - 22) / 2
                calcclimbindex = (FL35(3) - ((FL35(3) - FL35(4)) * dx))
            ElseIf GrossWeight = 24 Then

                ' simple 24k data
                calcclimbindex = (FL35(4))
            ElseIf (GrossWeight > 24 And GrossWeight < 26) Then
                dx = (GrossWeight - 24) / 2
                calcclimbindex = (FL35(4) - ((FL35(4) - FL35(5)) * dx))
            ElseIf GrossWeight = 26 Then

                ' simple 26k data
                calcclimbindex = FL35(5)
            ElseIf (GrossWeight > 26 And GrossWeight < 28) Then
                dx = (GrossWeight - 26) / 2
                calcclimbindex = (FL35(5) - ((FL35(5) - FL35(6)) * dx))
            ElseIf GrossWeight = 28 Then

                ' simple 28k data
                calcclimbindex = FL35(6)
            ElseIf (GrossWeight > 28 And GrossWeight < 30) Then
                dx = (GrossWeight - 28) / 2
                calcclimbindex = (FL35(6) - ((FL35(6) - FL35(7)) * dx))
            ElseIf GrossWeight = 30 Then

                ' simple 30k data
                calcclimbindex = FL35(7)
            ElseIf (GrossWeight > 30 And GrossWeight < 32) Then
                dx = (GrossWeight - 30) / 2
                calcclimbindex = (FL35(7) - ((FL35(7) - FL35(8)) * dx))
            ElseIf GrossWeight = 32 Then

                ' simple 32k data
                calcclimbindex = FL35(8)
            ElseIf (GrossWeight > 32 And GrossWeight < 34) Then
                dx = (GrossWeight - 32) / 2
                calcclimbindex = (FL35(8) - ((FL35(8) - FL35(9)) * dx))
            ElseIf GrossWeight = 34 Then

                ' simple 34k data
                calcclimbindex = FL35(9)
            ElseIf (GrossWeight > 34 And GrossWeight < 36) Then
                dx = (GrossWeight - 34) / 2
                calcclimbindex = (FL35(9) - ((FL35(9) - FL35(10)) * dx))
            ElseIf GrossWeight >= 36 Then
                ' Heavy weights at exactly 35000 read 7.13.
                calcclimbindex = FL35(10)
            End If
        ElseIf (CruiseAlt > 35000 And CruiseAlt < 40000) Then


            ' interpolate between 35000 and 40000
            mi = (CruiseAlt - 35000) / 5000

            ' At 37500 (mi 0.5), 16,000 gives 2.3 + (3.14 - 2.3) * 0.5 = 2.72.
            If GrossWeight = 16 Then

                '   simply use 16k data
                calcclimbindex = (FL35(0) + ((FL40(0) - FL35(0)) * mi))
            ElseIf (GrossWeight > 16 And GrossWeight < 18) Then

                ' For 17, the corners passed are 2.3 and 3.14 for 16k, then 2.73 and 3.55 for 18k.
                calcclimbindex = Interpolate(16.0, 2.0, GrossWeight, FL35(0), FL40(0), FL35(1), FL40(1), mi)
            ElseIf GrossWeight = 18 Then

                ' simple 18k data
                calcclimbindex = (FL35(1) + ((FL40(1) - FL35(1)) * mi))
            ElseIf (GrossWeight > 18 And GrossWeight < 20) Then

                calcclimbindex = Interpolate(18.0, 2.0, GrossWeight, FL35(1), FL40(1), FL35(2), FL40(2), mi)
            ElseIf GrossWeight = 20 Then

                ' simple 20k data
                calcclimbindex = (FL35(2) + ((FL40(2) - FL35(2)) * mi))
            ElseIf (GrossWeight > 20 And GrossWeight < 22) Then
                calcclimbindex = Interpolate(20.0, 2.0, GrossWeight, FL35(2), FL40(2), FL35(3), FL40(3), mi)
            ElseIf GrossWeight = 22 Then

                ' simple 22k data
                calcclimbindex = (FL35(3) + ((FL40(3) - FL35(3)) * mi))
            ElseIf (GrossWeight > 22 And GrossWeight < 24) Then
                calcclimbindex = Interpolate(22.0, 2.0, GrossWeight, FL35(3), FL40(3), FL35(4), FL40(4), mi)
            ElseIf GrossWeight = 24 Then

                ' simple 24k data
                calcclimbindex = (FL35(4) + ((FL40(4) - FL35(4)) * mi))
            ElseIf (GrossWeight > 24 And GrossWeight < 26) Then
                calcclimbindex = Interpolate(24.0, 2.0, GrossWeight, FL35(4), FL40(4), FL35(5), FL40(5), mi)
            ElseIf GrossWeight = 26 Then

                ' simple 26k data
                calcclimbindex = (FL35(5) + ((FL40(5) - FL35(5)) * mi))
            ElseIf (GrossWeight > 26 And GrossWeight < 28) Then
                calcclimbindex = Interpolate(26.0, 2.0, GrossWeight, FL35(5), FL40(5), FL35(6), FL40(6), mi)
            ElseIf GrossWeight = 28 Then

                ' simple 28k data
                calcclimbindex = (FL35(6) + ((FL40(6) - FL35(6)) * mi))
            ElseIf (GrossWeight > 28 And GrossWeight < 30) Then
                calcclimbindex = Interpolate(28.0, 2.0, GrossWeight, FL35(6), FL40(6), FL35(7), FL40(7), mi)
            ElseIf GrossWeight = 30 Then

                ' simple 30k data
                calcclimbindex = (FL35(7) + ((FL40(7) - FL35(7)) * mi))
            ElseIf (GrossWeight > 30 And GrossWeight < 32) Then
                calcclimbindex = Interpolate(30.0, 2.0, GrossWeight, FL35(7), FL40(7), FL35(8), FL40(8), mi)
            ElseIf GrossWeight = 32 Then

                ' simple 32k data
                calcclimbindex = (FL35(8) + ((FL40(8) - FL35(8)) * mi))
            ElseIf (GrossWeight > 32 And GrossWeight < 34) Then
                calcclimbindex = Interpolate(32.0, 2.0, GrossWeight, FL35(8), FL40(8), FL35(9), FL40(9), mi)
            ElseIf GrossWeight = 34 Then

                ' simple 34k data
                calcclimbindex = (FL35(9) + ((FL40(9) - FL35(9)) * mi))
            ElseIf (GrossWeight > 34 And GrossWeight < 36) Then
                calcclimbindex = Interpolate(34.0, 2.0, GrossWeight, FL35(9), FL40(9), FL35(10), FL40(10), mi)
            ElseIf GrossWeight >= 36 Then
                ' 36k and above at 36000 (mi 0.2) gives 7.13 + (13.0 - 7.13) * 0.2 = 8.304.
                calcclimbindex = (FL35(10) + ((FL40(10) - FL35(10)) * mi))
            End If
        ElseIf CruiseAlt = 40000 Then

            ' simple match data
            If GrossWeight = 16 Then

                '   simply use 16k data
                calcclimbindex = FL40(0)
            ElseIf (GrossWeight > 16 And GrossWeight < 18) Then

                ' At exactly 40000, 17,000 gives 3.14 - (3.14 - 3.55) * 0.5 = 3.345.
                dx = (GrossWeight - 16) / 2
                calcclimbindex = (FL40(0) - ((FL40(0) - FL40(1)) * dx))
            ElseIf GrossWeight = 18 Then

                ' simple 18k data
                calcclimbindex = FL40(1)
            ElseIf (GrossWeight > 18 And GrossWeight < 20) Then

                dx = (GrossWeight - 18) / 2
                calcclimbindex = (FL40(1) - ((FL40(1) - FL40(2)) * dx))
            ElseIf GrossWeight = 20 Then

                ' simple 20k data
                calcclimbindex = FL40(2)
            ElseIf (GrossWeight > 20 And GrossWeight < 22) Then
                dx = (GrossWeight - 20) / 2
                calcclimbindex = (FL40(2) - ((FL40(2) - FL40(3)) * dx))
            ElseIf GrossWeight = 22 Then

                ' simple 22k data
                calcclimbindex = FL40(3)
            ElseIf (GrossWeight > 22 And GrossWeight < 24) Then
                dx = (GrossWeight - 22) / 2
                calcclimbindex = (FL40(3) - ((FL40(3) - FL40(4)) * dx))
            ElseIf GrossWeight = 24 Then

                ' simple 24k data
                calcclimbindex = (FL40(4))
            ElseIf (GrossWeight > 24 And GrossWeight < 26) Then
                dx = (GrossWeight - 24) / 2
                calcclimbindex = (FL40(4) - ((FL40(4) - FL40(5)) * dx))
            ElseIf GrossWeight = 26 Then

                ' simple 26k data
                calcclimbindex = FL40(5)
            ElseIf (GrossWeight > 26 And GrossWeight < 28) Then
                dx = (GrossWeight - 26) / 2
                calcclimbindex = (FL40(5) - ((FL40(5) - FL40(6)) * dx))
            ElseIf GrossWeight = 28 Then

                ' simple 28k data
                calcclimbindex = FL40(6)
            ElseIf (GrossWeight > 28 And GrossWeight < 30) Then
                dx = (GrossWeight - 28) / 2
                calcclimbindex = (FL40(6) - ((FL40(6) - FL40(7)) * dx))
            ElseIf GrossWeight = 30 Then

                ' simple 30k data
                calcclimbindex = FL40(7)
            ElseIf (GrossWeight > 30 And GrossWeight < 32) Then
                dx = (GrossWeight - 30) / 2
                calcclimbindex = (FL40(7) - ((FL40(7) - FL40(8)) * dx))
            ElseIf GrossWeight = 32 Then

                ' simple 32k data
                calcclimbindex = FL40(8)
            ElseIf (GrossWeight > 32 And GrossWeight < 34) Then
                dx = (GrossWeight - 32) / 2
                calcclimbindex = (FL40(8) - ((FL40(8) - FL40(9)) * dx))
            ElseIf GrossWeight = 34 Then

                ' simple 34k data
                calcclimbindex = FL40(9)
            ElseIf (GrossWeight > 34 And GrossWeight < 36) Then
                dx = (GrossWeight - 34) / 2
                calcclimbindex = (FL40(9) - ((FL40(9) - FL40(10)) * dx))
            ElseIf GrossWeight >= 36 Then
                ' Heavy weights at exactly 40000 read 13.0.
                calcclimbindex = FL40(10)
            End If
        ElseIf (CruiseAlt > 40000 And CruiseAlt < 45000) Then

            ' interpolate between 40000 and 45000
            mi = (CruiseAlt - 40000) / 5000

            ' At 42500 (mi 0.5), 16,000 gives 3.14 + (3.95 - 3.14) * 0.5 = 3.545.
            If GrossWeight = 16 Then

                '   simply use 16k data
                calcclimbindex = (FL40(0) + ((FL45(0) - FL40(0)) * mi))
            ElseIf (GrossWeight > 16 And GrossWeight < 18) Then

                ' For 17, the corners passed are 3.14 and 3.95 for 16k, then 3.55 and 4.75 for
                ' 18k.
                calcclimbindex = Interpolate(16.0, 2.0, GrossWeight, FL40(0), FL45(0), FL40(1), FL45(1), mi)
            ElseIf GrossWeight = 18 Then

                ' simple 18k data
                calcclimbindex = (FL40(1) + ((FL45(1) - FL40(1)) * mi))
            ElseIf (GrossWeight > 18 And GrossWeight < 20) Then

                calcclimbindex = Interpolate(18.0, 2.0, GrossWeight, FL40(1), FL45(1), FL40(2), FL45(2), mi)
            ElseIf GrossWeight = 20 Then

                ' simple 20k data
                calcclimbindex = (FL40(2) + ((FL45(2) - FL40(2)) * mi))
            ElseIf (GrossWeight > 20 And GrossWeight < 22) Then
                calcclimbindex = Interpolate(20.0, 2.0, GrossWeight, FL40(2), FL45(2), FL40(3), FL45(3), mi)
            ElseIf GrossWeight = 22 Then

                ' simple 22k data
                calcclimbindex = (FL40(3) + ((FL45(3) - FL40(3)) * mi))
            ElseIf (GrossWeight > 22 And GrossWeight < 24) Then
                calcclimbindex = Interpolate(22.0, 2.0, GrossWeight, FL40(3), FL45(3), FL40(4), FL45(4), mi)
            ElseIf GrossWeight = 24 Then

                ' simple 24k data
                calcclimbindex = (FL40(4) + ((FL45(4) - FL40(4)) * mi))
            ElseIf (GrossWeight > 24 And GrossWeight < 26) Then
                calcclimbindex = Interpolate(24.0, 2.0, GrossWeight, FL40(4), FL45(4), FL40(5), FL45(5), mi)
            ElseIf GrossWeight = 26 Then

                ' simple 26k data
                calcclimbindex = (FL40(5) + ((FL45(5) - FL40(5)) * mi))
            ElseIf (GrossWeight > 26 And GrossWeight < 28) Then
                calcclimbindex = Interpolate(26.0, 2.0, GrossWeight, FL40(5), FL45(5), FL40(6), FL45(6), mi)
            ElseIf GrossWeight = 28 Then

                ' simple 28k data
                calcclimbindex = (FL40(6) + ((FL45(6) - FL40(6)) * mi))
            ElseIf (GrossWeight > 28 And GrossWeight < 30) Then
                calcclimbindex = Interpolate(28.0, 2.0, GrossWeight, FL40(6), FL45(6), FL40(7), FL45(7), mi)
            ElseIf GrossWeight = 30 Then

                ' simple 30k data
                calcclimbindex = (FL40(7) + ((FL45(7) - FL40(7)) * mi))
            ElseIf (GrossWeight > 30 And GrossWeight < 32) Then
                calcclimbindex = Interpolate(30.0, 2.0, GrossWeight, FL40(7), FL45(7), FL40(8), FL45(8), mi)
            ElseIf GrossWeight = 32 Then

                ' simple 32k data
                calcclimbindex = (FL40(8) + ((FL45(8) - FL40(8)) * mi))
            ElseIf (GrossWeight > 32 And GrossWeight < 34) Then
                calcclimbindex = Interpolate(32.0, 2.0, GrossWeight, FL40(8), FL45(8), FL40(9), FL45(9), mi)
            ElseIf GrossWeight = 34 Then

                ' simple 34k data
                calcclimbindex = (FL40(9) + ((FL45(9) - FL40(9)) * mi))
            ElseIf (GrossWeight > 34 And GrossWeight < 36) Then
                calcclimbindex = Interpolate(34.0, 2.0, GrossWeight, FL40(9), FL45(9), FL40(10), FL45(10), mi)
            ElseIf GrossWeight >= 36 Then
                ' Here the 45000 value 12.3 is below the 40000 value 13.0, so the difference term
                ' is negative and the result falls as altitude rises. At 42500, 13.0 + (12.3 -
                ' 13.0) * 0.5 = 12.65.
                calcclimbindex = (FL40(10) + ((FL45(10) - FL40(10)) * mi))
            End If
        ElseIf CruiseAlt = 45000 Then

            ' simple match data
            If GrossWeight = 16 Then

                '   simply use 16k data
                calcclimbindex = FL45(0)
            ElseIf (GrossWeight > 16 And GrossWeight < 18) Then

                ' At exactly 45000, 17,000 gives 3.95 - (3.95 - 4.75) * 0.5 = 4.35.
                dx = (GrossWeight - 16) / 2
                calcclimbindex = (FL45(0) - ((FL45(0) - FL45(1)) * dx))
            ElseIf GrossWeight = 18 Then

                ' simple 18k data
                calcclimbindex = FL45(1)
            ElseIf (GrossWeight > 18 And GrossWeight < 20) Then

                dx = (GrossWeight - 18) / 2
                calcclimbindex = (FL45(1) - ((FL45(1) - FL45(2)) * dx))
            ElseIf GrossWeight = 20 Then

                ' simple 20k data
                calcclimbindex = FL45(2)
            ElseIf (GrossWeight > 20 And GrossWeight < 22) Then
                dx = (GrossWeight - 20) / 2
                calcclimbindex = (FL45(2) - ((FL45(2) - FL45(3)) * dx))
            ElseIf GrossWeight = 22 Then

                ' simple 22k data
                calcclimbindex = FL45(3)
            ElseIf (GrossWeight > 22 And GrossWeight < 24) Then
                dx = (GrossWeight - 22) / 2
                calcclimbindex = (FL45(3) - ((FL45(3) - FL45(4)) * dx))
            ElseIf GrossWeight = 24 Then

                ' simple 24k data
                calcclimbindex = (FL45(4))
            ElseIf (GrossWeight > 24 And GrossWeight < 26) Then
                dx = (GrossWeight - 24) / 2
                calcclimbindex = (FL45(4) - ((FL45(4) - FL45(5)) * dx))
            ElseIf GrossWeight = 26 Then

                ' simple 26k data
                calcclimbindex = FL45(5)
            ElseIf (GrossWeight > 26 And GrossWeight < 28) Then
                dx = (GrossWeight - 26) / 2
                calcclimbindex = (FL45(5) - ((FL45(5) - FL45(6)) * dx))
            ElseIf GrossWeight = 28 Then

                ' simple 28k data
                calcclimbindex = FL45(6)
            ElseIf (GrossWeight > 28 And GrossWeight < 30) Then
                ' Both neighbours are 12.3 at 45000, so 29,000 gives 12.3 - 0 * 0.5 = 12.3.
                dx = (GrossWeight - 28) / 2
                calcclimbindex = (FL45(6) - ((FL45(6) - FL45(7)) * dx))
            ElseIf GrossWeight = 30 Then

                ' simple 30k data
                calcclimbindex = FL45(7)
            ElseIf (GrossWeight > 30 And GrossWeight < 32) Then
                dx = (GrossWeight - 30) / 2
                calcclimbindex = (FL45(7) - ((FL45(7) - FL45(8)) * dx))
            ElseIf GrossWeight = 32 Then

                ' simple 32k data
                calcclimbindex = FL45(8)
            ElseIf (GrossWeight > 32 And GrossWeight < 34) Then
                dx = (GrossWeight - 32) / 2
                calcclimbindex = (FL45(8) - ((FL45(8) - FL45(9)) * dx))
            ElseIf GrossWeight = 34 Then

                ' simple 34k data
                calcclimbindex = FL45(9)
            ElseIf (GrossWeight > 34 And GrossWeight < 36) Then
                dx = (GrossWeight - 34) / 2
                calcclimbindex = (FL45(9) - ((FL45(9) - FL45(10)) * dx))
            ElseIf GrossWeight >= 36 Then
                ' Heavy weights at exactly 45000 read 12.3.
                calcclimbindex = FL45(10)
            End If
        ElseIf (CruiseAlt > 45000 And CruiseAlt < 50000) Then
            ' 47500 gives 0.5 and 49999 gives 0.9998; mi never reaches 1 here, because 50000 takes
            ' the exact-match branch below.
            mi = (CruiseAlt - 45000) / 5000

            ' interpolate between 45000 and 50000
            If GrossWeight = 16 Then

                '   simply use 16k data
                calcclimbindex = (FL45(0) + ((FL50(0) - FL45(0)) * mi))
            ElseIf (GrossWeight > 16 And GrossWeight < 18) Then

                ' For 17, the corners passed are 3.95 and 6.08 for 16k, then 4.75 and 7.55 for
                ' 18k.
                calcclimbindex = Interpolate(16.0, 2.0, GrossWeight, FL45(0), FL50(0), FL45(1), FL50(1), mi)
            ElseIf GrossWeight = 18 Then

                ' simple 18k data
                calcclimbindex = (FL45(1) + ((FL50(1) - FL45(1)) * mi))
            ElseIf (GrossWeight > 18 And GrossWeight < 20) Then

                calcclimbindex = Interpolate(18.0, 2.0, GrossWeight, FL45(1), FL50(1), FL45(2), FL50(2), mi)
            ElseIf GrossWeight = 20 Then

                ' simple 20k data
                calcclimbindex = (FL45(2) + ((FL50(2) - FL45(2)) * mi))
            ElseIf (GrossWeight > 20 And GrossWeight < 22) Then
                calcclimbindex = Interpolate(20.0, 2.0, GrossWeight, FL45(2), FL50(2), FL45(3), FL50(3), mi)
            ElseIf GrossWeight = 22 Then

                ' simple 22k data
                calcclimbindex = (FL45(3) + ((FL50(3) - FL45(3)) * mi))
            ElseIf (GrossWeight > 22 And GrossWeight < 24) Then
                calcclimbindex = Interpolate(22.0, 2.0, GrossWeight, FL45(3), FL50(3), FL45(4), FL50(4), mi)
            ElseIf GrossWeight = 24 Then

                ' simple 24k data
                calcclimbindex = (FL45(4) + ((FL50(4) - FL45(4)) * mi))
            ElseIf (GrossWeight > 24 And GrossWeight < 26) Then
                calcclimbindex = Interpolate(24.0, 2.0, GrossWeight, FL45(4), FL50(4), FL45(5), FL50(5), mi)
            ElseIf GrossWeight = 26 Then

                ' simple 26k data
                calcclimbindex = (FL45(5) + ((FL50(5) - FL45(5)) * mi))
            ElseIf (GrossWeight > 26 And GrossWeight < 28) Then
                calcclimbindex = Interpolate(26.0, 2.0, GrossWeight, FL45(5), FL50(5), FL45(6), FL50(6), mi)
            ElseIf GrossWeight = 28 Then

                ' simple 28k data
                calcclimbindex = (FL45(6) + ((FL50(6) - FL45(6)) * mi))
            ElseIf (GrossWeight > 28 And GrossWeight < 30) Then
                calcclimbindex = Interpolate(28.0, 2.0, GrossWeight, FL45(6), FL50(6), FL45(7), FL50(7), mi)
            ElseIf GrossWeight = 30 Then

                ' simple 30k data
                calcclimbindex = (FL45(7) + ((FL50(7) - FL45(7)) * mi))
            ElseIf (GrossWeight > 30 And GrossWeight < 32) Then
                calcclimbindex = Interpolate(30.0, 2.0, GrossWeight, FL45(7), FL50(7), FL45(8), FL50(8), mi)
            ElseIf GrossWeight = 32 Then

                ' simple 32k data
                calcclimbindex = (FL45(8) + ((FL50(8) - FL45(8)) * mi))
            ElseIf (GrossWeight > 32 And GrossWeight < 34) Then
                calcclimbindex = Interpolate(32.0, 2.0, GrossWeight, FL45(8), FL50(8), FL45(9), FL50(9), mi)
            ElseIf GrossWeight = 34 Then

                ' simple 34k data
                calcclimbindex = (FL45(9) + ((FL50(9) - FL45(9)) * mi))
            ElseIf (GrossWeight > 34 And GrossWeight < 36) Then
                calcclimbindex = Interpolate(34.0, 2.0, GrossWeight, FL45(9), FL50(9), FL45(10), FL50(10), mi)
            ElseIf GrossWeight >= 36 Then
                ' 36k and above at 47500 (mi 0.5) gives 12.3 + (14.0 - 12.3) * 0.5 = 13.15.
                calcclimbindex = (FL45(10) + ((FL50(10) - FL45(10)) * mi))
            End If
        ElseIf CruiseAlt = 50000 Then

            ' simple match data
            If GrossWeight = 16 Then

                '   simply use 16k data
                calcclimbindex = FL50(0)
            ElseIf (GrossWeight > 16 And GrossWeight < 18) Then

                ' At exactly 50000, 17,000 gives 6.08 - (6.08 - 7.55) * 0.5 = 6.815.
                dx = (GrossWeight - 16) / 2
                calcclimbindex = (FL50(0) - ((FL50(0) - FL50(1)) * dx))
            ElseIf GrossWeight = 18 Then

                ' simple 18k data
                calcclimbindex = FL50(1)
            ElseIf (GrossWeight > 18 And GrossWeight < 20) Then

                dx = (GrossWeight - 18) / 2
                calcclimbindex = (FL50(1) - ((FL50(1) - FL50(2)) * dx))
            ElseIf GrossWeight = 20 Then

                ' simple 20k data
                calcclimbindex = FL50(2)
            ElseIf (GrossWeight > 20 And GrossWeight < 22) Then
                dx = (GrossWeight - 20) / 2
                ' 21,000 at 50000 gives 10.0 - (10.0 - 14.0) * 0.5 = 12.0.
                calcclimbindex = (FL50(2) - ((FL50(2) - FL50(3)) * dx))
            ElseIf GrossWeight = 22 Then

                ' simple 22k data
                calcclimbindex = FL50(3)
            ElseIf (GrossWeight > 22 And GrossWeight < 24) Then
                dx = (GrossWeight - 22) / 2
                ' From 22k onward both neighbours are 14.0, so 23,000 gives 14.0.
                calcclimbindex = (FL50(3) - ((FL50(3) - FL50(4)) * dx))
            ElseIf GrossWeight = 24 Then

                ' simple 24k data
                calcclimbindex = (FL50(4))
            ElseIf (GrossWeight > 24 And GrossWeight < 26) Then
                dx = (GrossWeight - 24) / 2
                calcclimbindex = (FL50(4) - ((FL50(4) - FL50(5)) * dx))
            ElseIf GrossWeight = 26 Then

                ' simple 26k data
                calcclimbindex = FL50(5)
            ElseIf (GrossWeight > 26 And GrossWeight < 28) Then
                dx = (GrossWeight - 26) / 2
                calcclimbindex = (FL50(5) - ((FL50(5) - FL50(6)) * dx))
            ElseIf GrossWeight = 28 Then

                ' simple 28k data
                calcclimbindex = FL50(6)
            ElseIf (GrossWeight > 28 And GrossWeight < 30) Then
                dx = (GrossWeight - 28) / 2
                calcclimbindex = (FL50(6) - ((FL50(6) - FL50(7)) * dx))
            ElseIf GrossWeight = 30 Then

                ' simple 30k data
                calcclimbindex = FL50(7)
            ElseIf (GrossWeight > 30 And GrossWeight < 32) Then
                dx = (GrossWeight - 30) / 2
                calcclimbindex = (FL50(7) - ((FL50(7) - FL50(8)) * dx))
            ElseIf GrossWeight = 32 Then

                ' simple 32k data
                calcclimbindex = FL50(8)
            ElseIf (GrossWeight > 32 And GrossWeight < 34) Then
                dx = (GrossWeight - 32) / 2
                calcclimbindex = (FL50(8) - ((FL50(8) - FL50(9)) * dx))
            ElseIf GrossWeight = 34 Then

                ' simple 34k data
                calcclimbindex = FL50(9)
            ElseIf (GrossWeight > 34 And GrossWeight < 36) Then
                dx = (GrossWeight - 34) / 2
                calcclimbindex = (FL50(9) - ((FL50(9) - FL50(10)) * dx))
            ElseIf GrossWeight >= 36 Then
                ' Heavy weights at exactly 50000 read 14.0.
                calcclimbindex = FL50(10)
            End If
        Else
            ' Reached for negative altitudes and anything above 50000. The result is 0, the same
            ' value exact sea level gives.
            calcclimbindex = 0
        End If


        ' No branch returns early; each one only assigns calcclimbindex, so this single Return
        ' yields either the matched grid value or the starting 0.
        Return calcclimbindex

    End Function

End Class
