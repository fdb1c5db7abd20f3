Option Strict Off
Option Explicit On

Partial Public Class clsPW220
    
    ''' <summary>
    ''' Returns the hot-day military-power climb index for a gross weight in pounds and a cruise
    ''' altitude in feet. It reads the table below by linear interpolation along altitude and along
    ''' weight. Altitude rows are every 5,000 ft from 0 to 45,000, and weight columns are every
    ''' 2,000 lb from 18,000 to 38,000. Altitudes outside 0 to 45,000 return 0. Weights that round
    ''' below 18,000 also return 0. Weights that round to 38,000 or more use the 38,000 column
    ''' unchanged.
    ''' </summary>
    Public Function SolderaClimbIndex(ByVal GrossWeight As Integer, ByVal CruiseAlt As Integer) As Double

        ' This stays 0 when no branch below matches. That happens at every altitude for any weight
        ' that rounds below 18 thousand (17,400 lb becomes 17, and 0 lb stays 0). So a light or
        ' zero weight gives the same answer as sea level.
        Dim result As Double = 0.0#
        ' Weight fraction between two adjacent columns. It is used only in the exact-altitude
        ' branches, where a single row is read.
        Dim m As Double

        'HOT - MILITARY POWER - CLIMB INDEX
        Dim HOTMILSALT0(10), HOTMILSALT5000(10), HOTMILSALT10000(10), HOTMILSALT15000(10), HOTMILSALT20000(10) As Double
        ' In VB the number in each declaration is the upper bound, not the count, and the one As
        ' Double clause at the end covers every array in the list, so each of the ten rows is a
        ' Double array with slots 0 to 10. The rows are locals, so all 110 table values are
        ' assigned again on every call, and nothing left from an earlier call can change a later
        ' result. Editing a value here therefore takes effect on the next call without any other
        ' reset.
        Dim HOTMILSALT25000(10), HOTMILSALT30000(10), HOTMILSALT35000(10), HOTMILSALT40000(10), HOTMILSALT45000(10) As Double

        ' Altitude fraction between the row below and the row above. It is set and read only in
        ' the between-rows branches, and there it is always strictly between 0 and 1.
        Dim X As Double

        ' Each row holds 11 values, and index i is the column for 18 + 2 * i thousand lb, so index
        ' 0 is 18,000 lb and index 10 is 38,000 lb. Every branch below writes out its own indexes,
        ' its base weight (18 to 36) and the step 2. Changing the array size or the column spacing
        ' therefore means changing every branch. The sea-level row is all zeros, so CruiseAlt = 0
        ' gives 0, and the 0 to 5,000 ft band is the 5,000 ft row scaled by X.
        HOTMILSALT0(0) = 0.0#
        ' Only the branch for altitudes strictly between 0 and 5,000 ft reads this row, because
        ' CruiseAlt = 0 returns 0 without touching it. In that branch every HOTMILSALT0 term is 0,
        ' so at 2,500 ft and 20,000 lb the column formula reduces to 0 + (0.24 - 0) * 0.5 = 0.12.
        ' Putting a non-zero value here would change that band but not the exact sea-level answer,
        ' which is written as a literal further down.
        HOTMILSALT0(1) = 0.0#
        HOTMILSALT0(2) = 0.0#
        HOTMILSALT0(3) = 0.0#
        HOTMILSALT0(4) = 0.0#
        HOTMILSALT0(5) = 0.0#
        HOTMILSALT0(6) = 0.0#
        HOTMILSALT0(7) = 0.0#
        HOTMILSALT0(8) = 0.0#
        HOTMILSALT0(9) = 0.0#
        HOTMILSALT0(10) = 0.0#

        ' The branches pair index i of one row with index i of the next row. Every row must keep
        ' the same column order for the blend to mix values for the same weight.
        HOTMILSALT5000(0) = 0.2
        ' Across this row each value is at least the one before it, and the same holds in every
        ' row below, so at one exact row altitude a heavier column never holds a smaller value
        ' than a lighter one. The first and last entries here, 0.2 and 0.5, are what 18,000 lb and
        ' 38,000 lb or more return at exactly 5,000 ft, and they are the two ends that the 0 to
        ' 5,000 ft band scales by X.
        HOTMILSALT5000(1) = 0.24
        HOTMILSALT5000(2) = 0.26
        HOTMILSALT5000(3) = 0.3
        HOTMILSALT5000(4) = 0.33
        HOTMILSALT5000(5) = 0.35
        HOTMILSALT5000(6) = 0.37
        HOTMILSALT5000(7) = 0.4
        HOTMILSALT5000(8) = 0.43
        HOTMILSALT5000(9) = 0.47
        HOTMILSALT5000(10) = 0.5

        ' Down any one index the values rise with every row, from 0 at sea level to the 45,000 ft
        ' row; index 0, for example, runs 0, 0.2, 0.48, 0.8, 1.1, 1.39, 1.75, 2.2, 2.9, 4.05. A
        ' blend a + (b - a) * X with X between 0 and 1 stays between the two values it reads, so
        ' along one weight column the result never drops as the altitude climbs through the table.
        HOTMILSALT10000(0) = 0.48
        HOTMILSALT10000(1) = 0.55
        HOTMILSALT10000(2) = 0.6
        HOTMILSALT10000(3) = 0.65
        HOTMILSALT10000(4) = 0.73
        HOTMILSALT10000(5) = 0.8
        HOTMILSALT10000(6) = 0.85
        HOTMILSALT10000(7) = 0.92
        HOTMILSALT10000(8) = 1.0#
        HOTMILSALT10000(9) = 1.05
        HOTMILSALT10000(10) = 1.15

        ' Neighbouring steps in a row are uneven: here index 4 to 5 rises by 0.16 (1.22 to 1.38)
        ' but index 5 to 6 only by 0.07 (1.38 to 1.45). At exactly 15,000 ft, 29,000 lb therefore
        ' gets 1.38 - (1.38 - 1.45) * 0.5 = 1.415, only 0.035 above the 28,000 lb column, so the
        ' spacing of results follows the table and not the weight.
        HOTMILSALT15000(0) = 0.8
        HOTMILSALT15000(1) = 0.92
        HOTMILSALT15000(2) = 1.01
        HOTMILSALT15000(3) = 1.13
        HOTMILSALT15000(4) = 1.22
        HOTMILSALT15000(5) = 1.38
        HOTMILSALT15000(6) = 1.45
        HOTMILSALT15000(7) = 1.58
        HOTMILSALT15000(8) = 1.69
        HOTMILSALT15000(9) = 1.81
        HOTMILSALT15000(10) = 1.9

        ' The 15,000 to 20,000 ft band reads this row as its upper end and the 20,000 to 25,000 ft
        ' band as its lower end. At 18,000 ft, X = (18,000 - 15,000) / 5,000 = 0.6, and at 22,000
        ' lb (index 2) the result is 1.01 + (1.38 - 1.01) * 0.6 = 1.232.
        HOTMILSALT20000(0) = 1.1
        HOTMILSALT20000(1) = 1.22
        HOTMILSALT20000(2) = 1.38
        HOTMILSALT20000(3) = 1.52
        HOTMILSALT20000(4) = 1.65
        HOTMILSALT20000(5) = 1.8
        HOTMILSALT20000(6) = 1.98
        HOTMILSALT20000(7) = 2.12
        HOTMILSALT20000(8) = 2.24
        HOTMILSALT20000(9) = 2.45
        HOTMILSALT20000(10) = 2.6

        ' This row closes the 20,000 to 25,000 ft band and opens the next one. At 24,000 ft X is
        ' 0.8, so 38,000 lb or more gives 2.6 + (3.4 - 2.6) * 0.8 = 3.24, and at exactly 25,000 ft
        ' the exact-row branch returns 3.4 itself.
        HOTMILSALT25000(0) = 1.39
        HOTMILSALT25000(1) = 1.55
        HOTMILSALT25000(2) = 1.73
        HOTMILSALT25000(3) = 1.92
        HOTMILSALT25000(4) = 2.1
        HOTMILSALT25000(5) = 2.3
        HOTMILSALT25000(6) = 2.5
        HOTMILSALT25000(7) = 2.72
        HOTMILSALT25000(8) = 2.93
        HOTMILSALT25000(9) = 3.19
        HOTMILSALT25000(10) = 3.4

        ' At 29,000 ft, X = (29,000 - 25,000) / 5,000 = 0.8, and 32,000 lb (index 7) gives 2.72 +
        ' (3.5 - 2.72) * 0.8 = 3.344. That lies between the 25,000 ft value 2.72 and this row's
        ' 3.5, as every result of a weight column inside a band does.
        HOTMILSALT30000(0) = 1.75
        HOTMILSALT30000(1) = 1.95
        HOTMILSALT30000(2) = 2.2
        HOTMILSALT30000(3) = 2.42
        HOTMILSALT30000(4) = 2.68
        HOTMILSALT30000(5) = 2.92
        HOTMILSALT30000(6) = 3.2
        HOTMILSALT30000(7) = 3.5
        HOTMILSALT30000(8) = 3.8
        HOTMILSALT30000(9) = 4.15
        HOTMILSALT30000(10) = 4.45

        ' At 33,500 ft, X = 3,500 / 5,000 = 0.7, and 18,000 lb (index 0) gives 1.75 + (2.2 - 1.75)
        ' * 0.7 = 2.065. The last entry, 6.5, is what exactly 35,000 ft returns for any weight
        ' that rounds to 38 thousand or more.
        HOTMILSALT35000(0) = 2.2
        HOTMILSALT35000(1) = 2.5
        HOTMILSALT35000(2) = 2.8
        HOTMILSALT35000(3) = 3.13
        HOTMILSALT35000(4) = 3.45
        HOTMILSALT35000(5) = 3.82
        HOTMILSALT35000(6) = 4.2
        HOTMILSALT35000(7) = 4.68
        HOTMILSALT35000(8) = 5.2
        HOTMILSALT35000(9) = 5.85
        HOTMILSALT35000(10) = 6.5

        ' The last two entries are equal. At 40,000 ft, every weight from 36,000 lb up gives 11.4,
        ' and a 37,000 lb lookup also returns 11.4 because m has nothing to blend.
        HOTMILSALT40000(0) = 2.9
        ' Step sizes in this row grow with weight: 0.43, 0.47, 0.5, 0.6, 0.78, 0.94, 1.28, 1.7,
        ' 1.8, then 0 between the last two entries. At exactly 40,000 ft the half step that an
        ' in-between weight adds to its lighter column therefore grows from 0.215 at 19,000 lb to
        ' 0.9 at 35,000 lb, then drops to 0 at 37,000 lb.
        HOTMILSALT40000(1) = 3.33
        HOTMILSALT40000(2) = 3.8
        HOTMILSALT40000(3) = 4.3
        HOTMILSALT40000(4) = 4.9
        HOTMILSALT40000(5) = 5.68
        HOTMILSALT40000(6) = 6.62
        HOTMILSALT40000(7) = 7.9
        HOTMILSALT40000(8) = 9.6
        HOTMILSALT40000(9) = 11.4
        HOTMILSALT40000(10) = 11.4

        ' From index 5 (28,000 lb) up, this row is constant at 12. At 45,000 ft every weight from
        ' 28,000 lb up gives 12, and between 40,000 and 45,000 ft the heavy columns blend toward
        ' 12.
        HOTMILSALT45000(0) = 4.05
        ' Index 3 to 4 (24,000 to 26,000 lb) is the largest step in this row, 7.13 to 9.6, and
        ' index 4 to 5 adds another 2.4 before the row goes flat. At exactly 45,000 ft, 25,000 lb
        ' gives 7.13 - (7.13 - 9.6) * 0.5 = 8.365.
        HOTMILSALT45000(1) = 4.8
        HOTMILSALT45000(2) = 5.73
        HOTMILSALT45000(3) = 7.13
        HOTMILSALT45000(4) = 9.6
        HOTMILSALT45000(5) = 12
        HOTMILSALT45000(6) = 12
        HOTMILSALT45000(7) = 12
        HOTMILSALT45000(8) = 12
        HOTMILSALT45000(9) = 12
        HOTMILSALT45000(10) = 12

        ' Converts pounds to whole thousands. VB's / gives a Double, and CInt rounds to the
        ' nearest integer with halves going to the even number. So 27,600 gives 28, 18,500 gives
        ' 18, 19,500 gives 20, 20,500 gives 20 and 21,500 gives 22. The result is stored back in
        ' an Integer, so the between-column branches below only ever see odd values (19, 21 ...
        ' 37), and their weight fraction is always exactly 0.5. The parameter is ByVal, so the
        ' caller's value is not changed.
        GrossWeight = CInt(GrossWeight / 1000)

        ' Sea level is handled directly, and the value matches the all-zero sea-level row.
        If CruiseAlt = 0 Then
            ' This branch returns 0 for every weight, so at sea level a 60,000 lb weight and a
            ' 10,000 lb weight both give 0. The weight conversion above has already run, but
            ' nothing on this path reads its result.
            result = 0.0#
        ElseIf CruiseAlt > 0 And CruiseAlt < 5000 Then
            ' X is the fraction of the way from sea level to 5,000 ft. VB's / is floating
            ' division, so 2,500 ft gives 0.5 rather than 0. The sea-level row is zero, so each
            ' result in this band is just the 5,000 ft value times X.
            X = (CruiseAlt - 0) / 5000
            ' Each column and each gap between columns has its own test. The tests do not overlap,
            ' so their order does not change the result, and a weight below 18 matches none of
            ' them. The range tests use And, which evaluates both sides; that has no effect here
            ' because both sides are plain comparisons.
            If GrossWeight = 18 Then
                ' On a weight column, only the two altitude values need blending. At 2,500 ft and
                ' 18,000 lb the result is 0 + (0.2 - 0) * 0.5 = 0.1.
                result = HOTMILSALT0(0) + (HOTMILSALT5000(0) - HOTMILSALT0(0)) * X
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                ' Arguments, in the order passed: the lighter column's weight (18), the column
                ' spacing (2), the rounded weight, the lower- and upper-altitude values of the
                ' lighter column, the same pair for the heavier column, and X. GrossWeight is
                ' always 19 here, halfway between the two columns.
                result = Interpolate(18, 2, GrossWeight, HOTMILSALT0(0), HOTMILSALT5000(0), HOTMILSALT0(1), HOTMILSALT5000(1), X)
            ElseIf GrossWeight = 20 Then
                ' At 1,000 ft, X = 1,000 / 5,000 = 0.2, so 20,000 lb (index 1) gives 0 + 0.24 *
                ' 0.2 = 0.048.
                result = HOTMILSALT0(1) + (HOTMILSALT5000(1) - HOTMILSALT0(1)) * X
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                ' Only a rounded weight of 21 reaches here, which covers inputs from 20,501 to
                ' 21,499 lb. 20,500 lb rounds down to the even 20 and 21,500 lb rounds up to the
                ' even 22, so each even column takes 1,001 lb of input and each odd gap 999 lb.
                result = Interpolate(20, 2, GrossWeight, HOTMILSALT0(1), HOTMILSALT5000(1), HOTMILSALT0(2), HOTMILSALT5000(2), X)
            ElseIf GrossWeight = 22 Then
                ' At 4,000 ft, X = 0.8, so 22,000 lb (index 2) gives 0.26 * 0.8 = 0.208.
                result = HOTMILSALT0(2) + (HOTMILSALT5000(2) - HOTMILSALT0(2)) * X
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                ' Here the rounded weight is 23, from inputs of 22,501 to 23,499 lb. The base 22
                ' passed first is the weight of index 2, the lighter of the two columns handed
                ' over.
                result = Interpolate(22, 2, GrossWeight, HOTMILSALT0(2), HOTMILSALT5000(2), HOTMILSALT0(3), HOTMILSALT5000(3), X)
            ElseIf GrossWeight = 24 Then
                ' At 3,000 ft, X = 0.6, so 24,000 lb (index 3) gives 0.3 * 0.6 = 0.18.
                result = HOTMILSALT0(3) + (HOTMILSALT5000(3) - HOTMILSALT0(3)) * X
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                ' The base weight and the lighter index are tied by base = 18 + 2 * index; here 24
                ' = 18 + 2 * 3, and the heavier pair comes from index 4. Every Interpolate call in
                ' the function keeps this pairing, with the heavier index one above the lighter.
                result = Interpolate(24, 2, GrossWeight, HOTMILSALT0(3), HOTMILSALT5000(3), HOTMILSALT0(4), HOTMILSALT5000(4), X)
            ElseIf GrossWeight = 26 Then
                ' At 500 ft, X = 500 / 5,000 = 0.1, so 26,000 lb (index 4) gives 0.33 * 0.1 =
                ' 0.033.
                result = HOTMILSALT0(4) + (HOTMILSALT5000(4) - HOTMILSALT0(4)) * X
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                result = Interpolate(26, 2, GrossWeight, HOTMILSALT0(4), HOTMILSALT5000(4), HOTMILSALT0(5), HOTMILSALT5000(5), X)
            ElseIf GrossWeight = 28 Then
                ' At 4,999 ft, X = 0.9998, so 28,000 lb gives 0.35 * 0.9998 = 0.34993, just under
                ' the 0.35 returned at exactly 5,000 ft. The band and the exact row meet without a
                ' jump.
                result = HOTMILSALT0(5) + (HOTMILSALT5000(5) - HOTMILSALT0(5)) * X
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                result = Interpolate(28, 2, GrossWeight, HOTMILSALT0(5), HOTMILSALT5000(5), HOTMILSALT0(6), HOTMILSALT5000(6), X)
            ElseIf GrossWeight = 30 Then
                ' At 2,500 ft, 30,000 lb (index 6) gives 0.37 * 0.5 = 0.185.
                result = HOTMILSALT0(6) + (HOTMILSALT5000(6) - HOTMILSALT0(6)) * X
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                ' Here the rounded weight is 31, from 30,501 to 31,499 lb. The pair handed over is
                ' index 6 and index 7, the 30,000 and 32,000 lb columns, each with its sea-level
                ' and 5,000 ft value.
                result = Interpolate(30, 2, GrossWeight, HOTMILSALT0(6), HOTMILSALT5000(6), HOTMILSALT0(7), HOTMILSALT5000(7), X)
            ElseIf GrossWeight = 32 Then
                ' At 1 ft, X = 0.0002, so 32,000 lb gives 0.4 * 0.0002 = 0.00008. Results rise
                ' from the sea-level 0 with no step.
                result = HOTMILSALT0(7) + (HOTMILSALT5000(7) - HOTMILSALT0(7)) * X
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                result = Interpolate(32, 2, GrossWeight, HOTMILSALT0(7), HOTMILSALT5000(7), HOTMILSALT0(8), HOTMILSALT5000(8), X)
            ElseIf GrossWeight = 34 Then
                ' At 3,500 ft, X = 0.7, so 34,000 lb (index 8) gives 0.43 * 0.7 = 0.301.
                result = HOTMILSALT0(8) + (HOTMILSALT5000(8) - HOTMILSALT0(8)) * X
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                ' Inputs from 34,501 to 35,499 lb reach here as 35. The lighter column passed is
                ' index 8 (34,000 lb) and the heavier is index 9 (36,000 lb).
                result = Interpolate(34, 2, GrossWeight, HOTMILSALT0(8), HOTMILSALT5000(8), HOTMILSALT0(9), HOTMILSALT5000(9), X)
            ElseIf GrossWeight = 36 Then
                ' At 4,500 ft, X = 0.9, so 36,000 lb (index 9) gives 0.47 * 0.9 = 0.423.
                result = HOTMILSALT0(9) + (HOTMILSALT5000(9) - HOTMILSALT0(9)) * X
            ElseIf GrossWeight > 36 And GrossWeight < 38 Then
                ' This is the last gap, between index 9 and index 10. GrossWeight is always 37
                ' here.
                result = Interpolate(36, 2, GrossWeight, HOTMILSALT0(9), HOTMILSALT5000(9), HOTMILSALT0(10), HOTMILSALT5000(10), X)
            ElseIf GrossWeight >= 38 Then
                ' Any weight of 38 thousand or more uses the last column, with no extrapolation
                ' past it. At 2,500 ft that gives 0.5 * 0.5 = 0.25, whether the weight is 38,000
                ' or 60,000 lb.
                result = HOTMILSALT0(10) + (HOTMILSALT5000(10) - HOTMILSALT0(10)) * X
            End If
        ElseIf CruiseAlt = 5000 Then
            ' At an exact row altitude only that row is read, and X is not used. CruiseAlt is an
            ' Integer, so the = tests catch the row altitudes exactly. The in-between steps
            ' compute a - (a - b) * m, which is the same as a + (b - a) * m. At 19,000 lb, m = 0.5
            ' and the result is 0.2 - (0.2 - 0.24) * 0.5 = 0.22.
            If GrossWeight = 18 Then
                ' Inputs from 17,500 to 18,500 lb land here, because 17.5 and 18.5 both round to
                ' the even 18. So 17,500 lb returns 0.2 at 5,000 ft, while 17,499 lb rounds to 17,
                ' matches no branch and returns 0.
                result = HOTMILSALT5000(0)
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                ' This uses floating division. With integer division (\), every in-between weight
                ' would get m = 0 and take the lighter column's value.
                m = (GrossWeight - 18) / 2
                result = HOTMILSALT5000(0) - (HOTMILSALT5000(0) - HOTMILSALT5000(1)) * m
            ElseIf GrossWeight = 20 Then
                ' Inputs from 19,500 to 20,500 lb all reach this branch and return 0.24.
                result = HOTMILSALT5000(1)
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                m = (GrossWeight - 20) / 2
                ' At 21,000 lb, m = (21 - 20) / 2 = 0.5 and the result is 0.24 - (0.24 - 0.26) *
                ' 0.5 = 0.25. With m always 0.5, each in-between branch at an exact row returns
                ' the plain average of its two columns.
                result = HOTMILSALT5000(1) - (HOTMILSALT5000(1) - HOTMILSALT5000(2)) * m
            ElseIf GrossWeight = 22 Then
                result = HOTMILSALT5000(2)
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                m = (GrossWeight - 22) / 2
                ' At 23,000 lb the result is 0.26 - (0.26 - 0.3) * 0.5 = 0.28.
                result = HOTMILSALT5000(2) - (HOTMILSALT5000(2) - HOTMILSALT5000(3)) * m
            ElseIf GrossWeight = 24 Then
                result = HOTMILSALT5000(3)
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                m = (GrossWeight - 24) / 2
                ' At 25,000 lb the result is 0.3 - (0.3 - 0.33) * 0.5 = 0.315.
                result = HOTMILSALT5000(3) - (HOTMILSALT5000(3) - HOTMILSALT5000(4)) * m
            ElseIf GrossWeight = 26 Then
                result = HOTMILSALT5000(4)
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                m = (GrossWeight - 26) / 2
                ' At 27,000 lb the result is 0.33 - (0.33 - 0.35) * 0.5 = 0.34.
                result = HOTMILSALT5000(4) - (HOTMILSALT5000(4) - HOTMILSALT5000(5)) * m
            ElseIf GrossWeight = 28 Then
                result = HOTMILSALT5000(5)
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                m = (GrossWeight - 28) / 2
                ' At 29,000 lb the result is 0.35 - (0.35 - 0.37) * 0.5 = 0.36.
                result = HOTMILSALT5000(5) - (HOTMILSALT5000(5) - HOTMILSALT5000(6)) * m
            ElseIf GrossWeight = 30 Then
                result = HOTMILSALT5000(6)
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                m = (GrossWeight - 30) / 2
                ' At 31,000 lb the result is 0.37 - (0.37 - 0.4) * 0.5 = 0.385.
                result = HOTMILSALT5000(6) - (HOTMILSALT5000(6) - HOTMILSALT5000(7)) * m
            ElseIf GrossWeight = 32 Then
                result = HOTMILSALT5000(7)
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                m = (GrossWeight - 32) / 2
                ' At 33,000 lb the result is 0.4 - (0.4 - 0.43) * 0.5 = 0.415.
                result = HOTMILSALT5000(7) - (HOTMILSALT5000(7) - HOTMILSALT5000(8)) * m
            ElseIf GrossWeight = 34 Then
                result = HOTMILSALT5000(8)
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                m = (GrossWeight - 34) / 2
                ' At 35,000 lb the result is 0.43 - (0.43 - 0.47) * 0.5 = 0.45.
                result = HOTMILSALT5000(8) - (HOTMILSALT5000(8) - HOTMILSALT5000(9)) * m
            ElseIf GrossWeight = 36 Then
                result = HOTMILSALT5000(9)
            ElseIf GrossWeight > 36 And GrossWeight < 38 Then
                m = (GrossWeight - 36) / 2
                ' At 37,000 lb, from inputs of 36,501 to 37,499 lb, the result is 0.47 - (0.47 -
                ' 0.5) * 0.5 = 0.485. 37,500 lb rounds to the even 38 and takes the next branch
                ' instead.
                result = HOTMILSALT5000(9) - (HOTMILSALT5000(9) - HOTMILSALT5000(10)) * m
            ElseIf GrossWeight >= 38 Then
                ' Same clamp to the 38,000 lb column as in the other altitude branches.
                result = HOTMILSALT5000(10)
            End If
        ElseIf CruiseAlt > 5000 And CruiseAlt < 10000 Then
            ' 7,500 ft gives X = (7,500 - 5,000) / 5,000 = 0.5. One foot past a row already lands
            ' in the next band: 5,001 ft gives X = 0.0002.
            X = (CruiseAlt - 5000) / 5000
            If GrossWeight = 18 Then
                ' At 6,000 ft, X = 0.2, so 18,000 lb gives 0.2 + (0.48 - 0.2) * 0.2 = 0.256. From
                ' this band up, neither end is the zero sea-level row, so both row values count in
                ' the result.
                result = HOTMILSALT5000(0) + (HOTMILSALT10000(0) - HOTMILSALT5000(0)) * X
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                ' In this band the lower-altitude values passed come from the 5,000 ft row and the
                ' upper ones from the 10,000 ft row. Each later band moves both rows up by one
                ' while keeping the same argument order.
                result = Interpolate(18, 2, GrossWeight, HOTMILSALT5000(0), HOTMILSALT10000(0), HOTMILSALT5000(1), HOTMILSALT10000(1), X)
            ElseIf GrossWeight = 20 Then
                ' At 20,000 lb and 7,500 ft the result is 0.24 + (0.55 - 0.24) * 0.5 = 0.395.
                result = HOTMILSALT5000(1) + (HOTMILSALT10000(1) - HOTMILSALT5000(1)) * X
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                result = Interpolate(20, 2, GrossWeight, HOTMILSALT5000(1), HOTMILSALT10000(1), HOTMILSALT5000(2), HOTMILSALT10000(2), X)
            ElseIf GrossWeight = 22 Then
                ' At 9,000 ft, X = 0.8, so 22,000 lb gives 0.26 + (0.6 - 0.26) * 0.8 = 0.532.
                result = HOTMILSALT5000(2) + (HOTMILSALT10000(2) - HOTMILSALT5000(2)) * X
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                result = Interpolate(22, 2, GrossWeight, HOTMILSALT5000(2), HOTMILSALT10000(2), HOTMILSALT5000(3), HOTMILSALT10000(3), X)
            ElseIf GrossWeight = 24 Then
                ' At 7,000 ft, X = 0.4, so 24,000 lb gives 0.3 + (0.65 - 0.3) * 0.4 = 0.44.
                result = HOTMILSALT5000(3) + (HOTMILSALT10000(3) - HOTMILSALT5000(3)) * X
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                result = Interpolate(24, 2, GrossWeight, HOTMILSALT5000(3), HOTMILSALT10000(3), HOTMILSALT5000(4), HOTMILSALT10000(4), X)
            ElseIf GrossWeight = 26 Then
                result = HOTMILSALT5000(4) + (HOTMILSALT10000(4) - HOTMILSALT5000(4)) * X
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                result = Interpolate(26, 2, GrossWeight, HOTMILSALT5000(4), HOTMILSALT10000(4), HOTMILSALT5000(5), HOTMILSALT10000(5), X)
            ElseIf GrossWeight = 28 Then
                result = HOTMILSALT5000(5) + (HOTMILSALT10000(5) - HOTMILSALT5000(5)) * X
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                result = Interpolate(28, 2, GrossWeight, HOTMILSALT5000(5), HOTMILSALT10000(5), HOTMILSALT5000(6), HOTMILSALT10000(6), X)
            ElseIf GrossWeight = 30 Then
                ' At 8,000 ft, X = 0.6, so 30,000 lb gives 0.37 + (0.85 - 0.37) * 0.6 = 0.658.
                result = HOTMILSALT5000(6) + (HOTMILSALT10000(6) - HOTMILSALT5000(6)) * X
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                result = Interpolate(30, 2, GrossWeight, HOTMILSALT5000(6), HOTMILSALT10000(6), HOTMILSALT5000(7), HOTMILSALT10000(7), X)
            ElseIf GrossWeight = 32 Then
                result = HOTMILSALT5000(7) + (HOTMILSALT10000(7) - HOTMILSALT5000(7)) * X
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                result = Interpolate(32, 2, GrossWeight, HOTMILSALT5000(7), HOTMILSALT10000(7), HOTMILSALT5000(8), HOTMILSALT10000(8), X)
            ElseIf GrossWeight = 34 Then
                result = HOTMILSALT5000(8) + (HOTMILSALT10000(8) - HOTMILSALT5000(8)) * X
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                result = Interpolate(34, 2, GrossWeight, HOTMILSALT5000(8), HOTMILSALT10000(8), HOTMILSALT5000(9), HOTMILSALT10000(9), X)
            ElseIf GrossWeight = 36 Then
                ' At 6,500 ft, X = 0.3, so 36,000 lb gives 0.47 + (1.05 - 0.47) * 0.3 = 0.644.
                result = HOTMILSALT5000(9) + (HOTMILSALT10000(9) - HOTMILSALT5000(9)) * X
            ElseIf GrossWeight > 36 And GrossWeight < 38 Then
                result = Interpolate(36, 2, GrossWeight, HOTMILSALT5000(9), HOTMILSALT10000(9), HOTMILSALT5000(10), HOTMILSALT10000(10), X)
            ElseIf GrossWeight >= 38 Then
                ' At 9,999 ft, X = 0.9998, so 38,000 lb or more gives 0.5 + (1.15 - 0.5) * 0.9998
                ' = 1.14987, just under the 1.15 that exactly 10,000 ft returns.
                result = HOTMILSALT5000(10) + (HOTMILSALT10000(10) - HOTMILSALT5000(10)) * X
            End If
        ElseIf CruiseAlt = 10000 Then
            ' At 10,000 ft and 25,000 lb, m = 0.5, so the result is 0.65 - (0.65 - 0.73) * 0.5 =
            ' 0.69.
            If GrossWeight = 18 Then
                ' Exactly 10,000 ft at 18,000 lb returns the stored 0.48 with no arithmetic.
                result = HOTMILSALT10000(0)
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                m = (GrossWeight - 18) / 2
                result = HOTMILSALT10000(0) - (HOTMILSALT10000(0) - HOTMILSALT10000(1)) * m
            ElseIf GrossWeight = 20 Then
                result = HOTMILSALT10000(1)
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                m = (GrossWeight - 20) / 2
                ' At 21,000 lb the result is 0.55 - (0.55 - 0.6) * 0.5 = 0.575.
                result = HOTMILSALT10000(1) - (HOTMILSALT10000(1) - HOTMILSALT10000(2)) * m
            ElseIf GrossWeight = 22 Then
                result = HOTMILSALT10000(2)
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                m = (GrossWeight - 22) / 2
                result = HOTMILSALT10000(2) - (HOTMILSALT10000(2) - HOTMILSALT10000(3)) * m
            ElseIf GrossWeight = 24 Then
                result = HOTMILSALT10000(3)
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                m = (GrossWeight - 24) / 2
                result = HOTMILSALT10000(3) - (HOTMILSALT10000(3) - HOTMILSALT10000(4)) * m
            ElseIf GrossWeight = 26 Then
                result = HOTMILSALT10000(4)
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                m = (GrossWeight - 26) / 2
                ' At 27,000 lb the result is 0.73 - (0.73 - 0.8) * 0.5 = 0.765.
                result = HOTMILSALT10000(4) - (HOTMILSALT10000(4) - HOTMILSALT10000(5)) * m
            ElseIf GrossWeight = 28 Then
                result = HOTMILSALT10000(5)
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                m = (GrossWeight - 28) / 2
                ' At 29,000 lb the result is 0.8 - (0.8 - 0.85) * 0.5 = 0.825.
                result = HOTMILSALT10000(5) - (HOTMILSALT10000(5) - HOTMILSALT10000(6)) * m
            ElseIf GrossWeight = 30 Then
                result = HOTMILSALT10000(6)
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                m = (GrossWeight - 30) / 2
                result = HOTMILSALT10000(6) - (HOTMILSALT10000(6) - HOTMILSALT10000(7)) * m
            ElseIf GrossWeight = 32 Then
                result = HOTMILSALT10000(7)
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                m = (GrossWeight - 32) / 2
                ' At 33,000 lb the result is 0.92 - (0.92 - 1.0) * 0.5 = 0.96.
                result = HOTMILSALT10000(7) - (HOTMILSALT10000(7) - HOTMILSALT10000(8)) * m
            ElseIf GrossWeight = 34 Then
                result = HOTMILSALT10000(8)
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                m = (GrossWeight - 34) / 2
                result = HOTMILSALT10000(8) - (HOTMILSALT10000(8) - HOTMILSALT10000(9)) * m
            ElseIf GrossWeight = 36 Then
                result = HOTMILSALT10000(9)
            ElseIf GrossWeight > 36 And GrossWeight < 38 Then
                m = (GrossWeight - 36) / 2
                ' At 37,000 lb the result is 1.05 - (1.05 - 1.15) * 0.5 = 1.10, halfway to the
                ' 1.15 that the next branch returns.
                result = HOTMILSALT10000(9) - (HOTMILSALT10000(9) - HOTMILSALT10000(10)) * m
            ElseIf GrossWeight >= 38 Then
                result = HOTMILSALT10000(10)
            End If
        ElseIf CruiseAlt > 10000 And CruiseAlt < 15000 Then
            ' 11,000 ft gives X = 0.2. At 18,000 lb the result is 0.48 + (0.8 - 0.48) * 0.2 =
            ' 0.544.
            X = (CruiseAlt - 10000) / 5000
            If GrossWeight = 18 Then
                result = HOTMILSALT10000(0) + (HOTMILSALT15000(0) - HOTMILSALT10000(0)) * X
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                result = Interpolate(18, 2, GrossWeight, HOTMILSALT10000(0), HOTMILSALT15000(0), HOTMILSALT10000(1), HOTMILSALT15000(1), X)
            ElseIf GrossWeight = 20 Then
                ' At 12,500 ft, X = 0.5, so 20,000 lb gives 0.55 + (0.92 - 0.55) * 0.5 = 0.735.
                result = HOTMILSALT10000(1) + (HOTMILSALT15000(1) - HOTMILSALT10000(1)) * X
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                result = Interpolate(20, 2, GrossWeight, HOTMILSALT10000(1), HOTMILSALT15000(1), HOTMILSALT10000(2), HOTMILSALT15000(2), X)
            ElseIf GrossWeight = 22 Then
                result = HOTMILSALT10000(2) + (HOTMILSALT15000(2) - HOTMILSALT10000(2)) * X
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                result = Interpolate(22, 2, GrossWeight, HOTMILSALT10000(2), HOTMILSALT15000(2), HOTMILSALT10000(3), HOTMILSALT15000(3), X)
            ElseIf GrossWeight = 24 Then
                ' At 10,500 ft, X = 0.1, so 24,000 lb gives 0.65 + (1.13 - 0.65) * 0.1 = 0.698.
                result = HOTMILSALT10000(3) + (HOTMILSALT15000(3) - HOTMILSALT10000(3)) * X
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                result = Interpolate(24, 2, GrossWeight, HOTMILSALT10000(3), HOTMILSALT15000(3), HOTMILSALT10000(4), HOTMILSALT15000(4), X)
            ElseIf GrossWeight = 26 Then
                result = HOTMILSALT10000(4) + (HOTMILSALT15000(4) - HOTMILSALT10000(4)) * X
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                result = Interpolate(26, 2, GrossWeight, HOTMILSALT10000(4), HOTMILSALT15000(4), HOTMILSALT10000(5), HOTMILSALT15000(5), X)
            ElseIf GrossWeight = 28 Then
                ' At 14,000 ft, X = 0.8, so 28,000 lb (index 5) gives 0.8 + (1.38 - 0.8) * 0.8 =
                ' 1.264.
                result = HOTMILSALT10000(5) + (HOTMILSALT15000(5) - HOTMILSALT10000(5)) * X
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                result = Interpolate(28, 2, GrossWeight, HOTMILSALT10000(5), HOTMILSALT15000(5), HOTMILSALT10000(6), HOTMILSALT15000(6), X)
            ElseIf GrossWeight = 30 Then
                result = HOTMILSALT10000(6) + (HOTMILSALT15000(6) - HOTMILSALT10000(6)) * X
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                result = Interpolate(30, 2, GrossWeight, HOTMILSALT10000(6), HOTMILSALT15000(6), HOTMILSALT10000(7), HOTMILSALT15000(7), X)
            ElseIf GrossWeight = 32 Then
                ' At 12,000 ft, X = 0.4, so 32,000 lb gives 0.92 + (1.58 - 0.92) * 0.4 = 1.184.
                result = HOTMILSALT10000(7) + (HOTMILSALT15000(7) - HOTMILSALT10000(7)) * X
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                result = Interpolate(32, 2, GrossWeight, HOTMILSALT10000(7), HOTMILSALT15000(7), HOTMILSALT10000(8), HOTMILSALT15000(8), X)
            ElseIf GrossWeight = 34 Then
                result = HOTMILSALT10000(8) + (HOTMILSALT15000(8) - HOTMILSALT10000(8)) * X
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                result = Interpolate(34, 2, GrossWeight, HOTMILSALT10000(8), HOTMILSALT15000(8), HOTMILSALT10000(9), HOTMILSALT15000(9), X)
            ElseIf GrossWeight = 36 Then
                result = HOTMILSALT10000(9) + (HOTMILSALT15000(9) - HOTMILSALT10000(9)) * X
            ElseIf GrossWeight > 36 And GrossWeight < 38 Then
                result = Interpolate(36, 2, GrossWeight, HOTMILSALT10000(9), HOTMILSALT15000(9), HOTMILSALT10000(10), HOTMILSALT15000(10), X)
            ElseIf GrossWeight >= 38 Then
                ' At 13,000 ft, X = 0.6, so 38,000 lb or more gives 1.15 + (1.9 - 1.15) * 0.6 =
                ' 1.6.
                result = HOTMILSALT10000(10) + (HOTMILSALT15000(10) - HOTMILSALT10000(10)) * X
            End If
        ElseIf CruiseAlt = 15000 Then
            ' At 15,000 ft and 27,000 lb the result is 1.22 - (1.22 - 1.38) * 0.5 = 1.30.
            If GrossWeight = 18 Then
                ' Exactly 15,000 ft at 18,000 lb returns the stored 0.8.
                result = HOTMILSALT15000(0)
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                m = (GrossWeight - 18) / 2
                result = HOTMILSALT15000(0) - (HOTMILSALT15000(0) - HOTMILSALT15000(1)) * m
            ElseIf GrossWeight = 20 Then
                result = HOTMILSALT15000(1)
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                m = (GrossWeight - 20) / 2
                ' At 21,000 lb the result is 0.92 - (0.92 - 1.01) * 0.5 = 0.965.
                result = HOTMILSALT15000(1) - (HOTMILSALT15000(1) - HOTMILSALT15000(2)) * m
            ElseIf GrossWeight = 22 Then
                result = HOTMILSALT15000(2)
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                m = (GrossWeight - 22) / 2
                result = HOTMILSALT15000(2) - (HOTMILSALT15000(2) - HOTMILSALT15000(3)) * m
            ElseIf GrossWeight = 24 Then
                result = HOTMILSALT15000(3)
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                m = (GrossWeight - 24) / 2
                ' At 25,000 lb the result is 1.13 - (1.13 - 1.22) * 0.5 = 1.175.
                result = HOTMILSALT15000(3) - (HOTMILSALT15000(3) - HOTMILSALT15000(4)) * m
            ElseIf GrossWeight = 26 Then
                result = HOTMILSALT15000(4)
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                m = (GrossWeight - 26) / 2
                result = HOTMILSALT15000(4) - (HOTMILSALT15000(4) - HOTMILSALT15000(5)) * m
            ElseIf GrossWeight = 28 Then
                result = HOTMILSALT15000(5)
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                m = (GrossWeight - 28) / 2
                result = HOTMILSALT15000(5) - (HOTMILSALT15000(5) - HOTMILSALT15000(6)) * m
            ElseIf GrossWeight = 30 Then
                result = HOTMILSALT15000(6)
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                m = (GrossWeight - 30) / 2
                ' At 31,000 lb the result is 1.45 - (1.45 - 1.58) * 0.5 = 1.515.
                result = HOTMILSALT15000(6) - (HOTMILSALT15000(6) - HOTMILSALT15000(7)) * m
            ElseIf GrossWeight = 32 Then
                result = HOTMILSALT15000(7)
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                m = (GrossWeight - 32) / 2
                result = HOTMILSALT15000(7) - (HOTMILSALT15000(7) - HOTMILSALT15000(8)) * m
            ElseIf GrossWeight = 34 Then
                result = HOTMILSALT15000(8)
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                m = (GrossWeight - 34) / 2
                ' At 35,000 lb the result is 1.69 - (1.69 - 1.81) * 0.5 = 1.75.
                result = HOTMILSALT15000(8) - (HOTMILSALT15000(8) - HOTMILSALT15000(9)) * m
            ElseIf GrossWeight = 36 Then
                result = HOTMILSALT15000(9)
            ElseIf GrossWeight > 36 And GrossWeight < 38 Then
                m = (GrossWeight - 36) / 2
                result = HOTMILSALT15000(9) - (HOTMILSALT15000(9) - HOTMILSALT15000(10)) * m
            ElseIf GrossWeight >= 38 Then
                result = HOTMILSALT15000(10)
            End If
        ElseIf CruiseAlt > 15000 And CruiseAlt < 20000 Then
            ' 16,000 ft gives X = (16,000 - 15,000) / 5,000 = 0.2.
            X = (CruiseAlt - 15000) / 5000
            If GrossWeight = 18 Then
                ' At 17,500 ft, X = 0.5, so 18,000 lb gives 0.8 + (1.1 - 0.8) * 0.5 = 0.95.
                result = HOTMILSALT15000(0) + (HOTMILSALT20000(0) - HOTMILSALT15000(0)) * X
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                result = Interpolate(18, 2, GrossWeight, HOTMILSALT15000(0), HOTMILSALT20000(0), HOTMILSALT15000(1), HOTMILSALT20000(1), X)
            ElseIf GrossWeight = 20 Then
                result = HOTMILSALT15000(1) + (HOTMILSALT20000(1) - HOTMILSALT15000(1)) * X
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                result = Interpolate(20, 2, GrossWeight, HOTMILSALT15000(1), HOTMILSALT20000(1), HOTMILSALT15000(2), HOTMILSALT20000(2), X)
            ElseIf GrossWeight = 22 Then
                result = HOTMILSALT15000(2) + (HOTMILSALT20000(2) - HOTMILSALT15000(2)) * X
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                result = Interpolate(22, 2, GrossWeight, HOTMILSALT15000(2), HOTMILSALT20000(2), HOTMILSALT15000(3), HOTMILSALT20000(3), X)
            ElseIf GrossWeight = 24 Then
                ' At 19,000 ft, X = 0.8, so 24,000 lb (index 3) gives 1.13 + (1.52 - 1.13) * 0.8 =
                ' 1.442.
                result = HOTMILSALT15000(3) + (HOTMILSALT20000(3) - HOTMILSALT15000(3)) * X
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                result = Interpolate(24, 2, GrossWeight, HOTMILSALT15000(3), HOTMILSALT20000(3), HOTMILSALT15000(4), HOTMILSALT20000(4), X)
            ElseIf GrossWeight = 26 Then
                result = HOTMILSALT15000(4) + (HOTMILSALT20000(4) - HOTMILSALT15000(4)) * X
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                result = Interpolate(26, 2, GrossWeight, HOTMILSALT15000(4), HOTMILSALT20000(4), HOTMILSALT15000(5), HOTMILSALT20000(5), X)
            ElseIf GrossWeight = 28 Then
                result = HOTMILSALT15000(5) + (HOTMILSALT20000(5) - HOTMILSALT15000(5)) * X
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                result = Interpolate(28, 2, GrossWeight, HOTMILSALT15000(5), HOTMILSALT20000(5), HOTMILSALT15000(6), HOTMILSALT20000(6), X)
            ElseIf GrossWeight = 30 Then
                ' At 16,500 ft, X = 0.3, so 30,000 lb gives 1.45 + (1.98 - 1.45) * 0.3 = 1.609.
                result = HOTMILSALT15000(6) + (HOTMILSALT20000(6) - HOTMILSALT15000(6)) * X
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                result = Interpolate(30, 2, GrossWeight, HOTMILSALT15000(6), HOTMILSALT20000(6), HOTMILSALT15000(7), HOTMILSALT20000(7), X)
            ElseIf GrossWeight = 32 Then
                result = HOTMILSALT15000(7) + (HOTMILSALT20000(7) - HOTMILSALT15000(7)) * X
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                result = Interpolate(32, 2, GrossWeight, HOTMILSALT15000(7), HOTMILSALT20000(7), HOTMILSALT15000(8), HOTMILSALT20000(8), X)
            ElseIf GrossWeight = 34 Then
                result = HOTMILSALT15000(8) + (HOTMILSALT20000(8) - HOTMILSALT15000(8)) * X
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                result = Interpolate(34, 2, GrossWeight, HOTMILSALT15000(8), HOTMILSALT20000(8), HOTMILSALT15000(9), HOTMILSALT20000(9), X)
            ElseIf GrossWeight = 36 Then
                ' At 18,500 ft, X = 0.7, so 36,000 lb gives 1.81 + (2.45 - 1.81) * 0.7 = 2.258.
                result = HOTMILSALT15000(9) + (HOTMILSALT20000(9) - HOTMILSALT15000(9)) * X
            ElseIf GrossWeight > 36 And GrossWeight < 38 Then
                result = Interpolate(36, 2, GrossWeight, HOTMILSALT15000(9), HOTMILSALT20000(9), HOTMILSALT15000(10), HOTMILSALT20000(10), X)
            ElseIf GrossWeight >= 38 Then
                ' At 16,000 ft and 38,000 lb or more the result is 1.9 + (2.6 - 1.9) * 0.2 = 2.04.
                result = HOTMILSALT15000(10) + (HOTMILSALT20000(10) - HOTMILSALT15000(10)) * X
            End If
        ElseIf CruiseAlt = 20000 Then
            ' At 20,000 ft and 37,000 lb the result is 2.45 - (2.45 - 2.6) * 0.5 = 2.525.
            If GrossWeight = 18 Then
                ' Exactly 20,000 ft at 18,000 lb returns the stored 1.1.
                result = HOTMILSALT20000(0)
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                m = (GrossWeight - 18) / 2
                result = HOTMILSALT20000(0) - (HOTMILSALT20000(0) - HOTMILSALT20000(1)) * m
            ElseIf GrossWeight = 20 Then
                result = HOTMILSALT20000(1)
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                m = (GrossWeight - 20) / 2
                result = HOTMILSALT20000(1) - (HOTMILSALT20000(1) - HOTMILSALT20000(2)) * m
            ElseIf GrossWeight = 22 Then
                result = HOTMILSALT20000(2)
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                m = (GrossWeight - 22) / 2
                result = HOTMILSALT20000(2) - (HOTMILSALT20000(2) - HOTMILSALT20000(3)) * m
            ElseIf GrossWeight = 24 Then
                result = HOTMILSALT20000(3)
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                m = (GrossWeight - 24) / 2
                ' At 25,000 lb the result is 1.52 - (1.52 - 1.65) * 0.5 = 1.585.
                result = HOTMILSALT20000(3) - (HOTMILSALT20000(3) - HOTMILSALT20000(4)) * m
            ElseIf GrossWeight = 26 Then
                result = HOTMILSALT20000(4)
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                m = (GrossWeight - 26) / 2
                result = HOTMILSALT20000(4) - (HOTMILSALT20000(4) - HOTMILSALT20000(5)) * m
            ElseIf GrossWeight = 28 Then
                result = HOTMILSALT20000(5)
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                m = (GrossWeight - 28) / 2
                result = HOTMILSALT20000(5) - (HOTMILSALT20000(5) - HOTMILSALT20000(6)) * m
            ElseIf GrossWeight = 30 Then
                result = HOTMILSALT20000(6)
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                m = (GrossWeight - 30) / 2
                ' At 31,000 lb the result is 1.98 - (1.98 - 2.12) * 0.5 = 2.05.
                result = HOTMILSALT20000(6) - (HOTMILSALT20000(6) - HOTMILSALT20000(7)) * m
            ElseIf GrossWeight = 32 Then
                result = HOTMILSALT20000(7)
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                m = (GrossWeight - 32) / 2
                result = HOTMILSALT20000(7) - (HOTMILSALT20000(7) - HOTMILSALT20000(8)) * m
            ElseIf GrossWeight = 34 Then
                result = HOTMILSALT20000(8)
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                m = (GrossWeight - 34) / 2
                ' At 35,000 lb the result is 2.24 - (2.24 - 2.45) * 0.5 = 2.345.
                result = HOTMILSALT20000(8) - (HOTMILSALT20000(8) - HOTMILSALT20000(9)) * m
            ElseIf GrossWeight = 36 Then
                result = HOTMILSALT20000(9)
            ElseIf GrossWeight > 36 And GrossWeight < 38 Then
                m = (GrossWeight - 36) / 2
                result = HOTMILSALT20000(9) - (HOTMILSALT20000(9) - HOTMILSALT20000(10)) * m
            ElseIf GrossWeight >= 38 Then
                result = HOTMILSALT20000(10)
            End If
        ElseIf CruiseAlt > 20000 And CruiseAlt < 25000 Then
            ' 22,500 ft gives X = 0.5.
            X = (CruiseAlt - 20000) / 5000
            If GrossWeight = 18 Then
                ' At 21,000 ft, X = 0.2, so 18,000 lb gives 1.1 + (1.39 - 1.1) * 0.2 = 1.158.
                result = HOTMILSALT20000(0) + (HOTMILSALT25000(0) - HOTMILSALT20000(0)) * X
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                result = Interpolate(18, 2, GrossWeight, HOTMILSALT20000(0), HOTMILSALT25000(0), HOTMILSALT20000(1), HOTMILSALT25000(1), X)
            ElseIf GrossWeight = 20 Then
                result = HOTMILSALT20000(1) + (HOTMILSALT25000(1) - HOTMILSALT20000(1)) * X
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                result = Interpolate(20, 2, GrossWeight, HOTMILSALT20000(1), HOTMILSALT25000(1), HOTMILSALT20000(2), HOTMILSALT25000(2), X)
            ElseIf GrossWeight = 22 Then
                result = HOTMILSALT20000(2) + (HOTMILSALT25000(2) - HOTMILSALT20000(2)) * X
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                result = Interpolate(22, 2, GrossWeight, HOTMILSALT20000(2), HOTMILSALT25000(2), HOTMILSALT20000(3), HOTMILSALT25000(3), X)
            ElseIf GrossWeight = 24 Then
                ' At 24,000 ft, X = 0.8, so 24,000 lb gives 1.52 + (1.92 - 1.52) * 0.8 = 1.84.
                result = HOTMILSALT20000(3) + (HOTMILSALT25000(3) - HOTMILSALT20000(3)) * X
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                result = Interpolate(24, 2, GrossWeight, HOTMILSALT20000(3), HOTMILSALT25000(3), HOTMILSALT20000(4), HOTMILSALT25000(4), X)
            ElseIf GrossWeight = 26 Then
                result = HOTMILSALT20000(4) + (HOTMILSALT25000(4) - HOTMILSALT20000(4)) * X
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                result = Interpolate(26, 2, GrossWeight, HOTMILSALT20000(4), HOTMILSALT25000(4), HOTMILSALT20000(5), HOTMILSALT25000(5), X)
            ElseIf GrossWeight = 28 Then
                result = HOTMILSALT20000(5) + (HOTMILSALT25000(5) - HOTMILSALT20000(5)) * X
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                result = Interpolate(28, 2, GrossWeight, HOTMILSALT20000(5), HOTMILSALT25000(5), HOTMILSALT20000(6), HOTMILSALT25000(6), X)
            ElseIf GrossWeight = 30 Then
                ' At 22,500 ft and 30,000 lb (index 6) the result is 1.98 + (2.5 - 1.98) * 0.5 =
                ' 2.24.
                result = HOTMILSALT20000(6) + (HOTMILSALT25000(6) - HOTMILSALT20000(6)) * X
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                result = Interpolate(30, 2, GrossWeight, HOTMILSALT20000(6), HOTMILSALT25000(6), HOTMILSALT20000(7), HOTMILSALT25000(7), X)
            ElseIf GrossWeight = 32 Then
                ' At 23,000 ft, X = 0.6, so 32,000 lb gives 2.12 + (2.72 - 2.12) * 0.6 = 2.48.
                result = HOTMILSALT20000(7) + (HOTMILSALT25000(7) - HOTMILSALT20000(7)) * X
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                result = Interpolate(32, 2, GrossWeight, HOTMILSALT20000(7), HOTMILSALT25000(7), HOTMILSALT20000(8), HOTMILSALT25000(8), X)
            ElseIf GrossWeight = 34 Then
                result = HOTMILSALT20000(8) + (HOTMILSALT25000(8) - HOTMILSALT20000(8)) * X
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                result = Interpolate(34, 2, GrossWeight, HOTMILSALT20000(8), HOTMILSALT25000(8), HOTMILSALT20000(9), HOTMILSALT25000(9), X)
            ElseIf GrossWeight = 36 Then
                result = HOTMILSALT20000(9) + (HOTMILSALT25000(9) - HOTMILSALT20000(9)) * X
            ElseIf GrossWeight > 36 And GrossWeight < 38 Then
                result = Interpolate(36, 2, GrossWeight, HOTMILSALT20000(9), HOTMILSALT25000(9), HOTMILSALT20000(10), HOTMILSALT25000(10), X)
            ElseIf GrossWeight >= 38 Then
                ' At 22,500 ft, 38,000 lb or more gives 2.6 + (3.4 - 2.6) * 0.5 = 3.0.
                result = HOTMILSALT20000(10) + (HOTMILSALT25000(10) - HOTMILSALT20000(10)) * X
            End If
        ElseIf CruiseAlt = 25000 Then
            ' At 25,000 ft and 33,000 lb, between indexes 7 and 8, the result is 2.72 - (2.72 -
            ' 2.93) * 0.5 = 2.825.
            If GrossWeight = 18 Then
                ' Exactly 25,000 ft at 18,000 lb returns the stored 1.39.
                result = HOTMILSALT25000(0)
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                m = (GrossWeight - 18) / 2
                result = HOTMILSALT25000(0) - (HOTMILSALT25000(0) - HOTMILSALT25000(1)) * m
            ElseIf GrossWeight = 20 Then
                result = HOTMILSALT25000(1)
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                m = (GrossWeight - 20) / 2
                ' At 21,000 lb the result is 1.55 - (1.55 - 1.73) * 0.5 = 1.64.
                result = HOTMILSALT25000(1) - (HOTMILSALT25000(1) - HOTMILSALT25000(2)) * m
            ElseIf GrossWeight = 22 Then
                result = HOTMILSALT25000(2)
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                m = (GrossWeight - 22) / 2
                result = HOTMILSALT25000(2) - (HOTMILSALT25000(2) - HOTMILSALT25000(3)) * m
            ElseIf GrossWeight = 24 Then
                result = HOTMILSALT25000(3)
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                m = (GrossWeight - 24) / 2
                result = HOTMILSALT25000(3) - (HOTMILSALT25000(3) - HOTMILSALT25000(4)) * m
            ElseIf GrossWeight = 26 Then
                result = HOTMILSALT25000(4)
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                m = (GrossWeight - 26) / 2
                result = HOTMILSALT25000(4) - (HOTMILSALT25000(4) - HOTMILSALT25000(5)) * m
            ElseIf GrossWeight = 28 Then
                result = HOTMILSALT25000(5)
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                m = (GrossWeight - 28) / 2
                ' At 29,000 lb the result is 2.3 - (2.3 - 2.5) * 0.5 = 2.4.
                result = HOTMILSALT25000(5) - (HOTMILSALT25000(5) - HOTMILSALT25000(6)) * m
            ElseIf GrossWeight = 30 Then
                result = HOTMILSALT25000(6)
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                m = (GrossWeight - 30) / 2
                result = HOTMILSALT25000(6) - (HOTMILSALT25000(6) - HOTMILSALT25000(7)) * m
            ElseIf GrossWeight = 32 Then
                result = HOTMILSALT25000(7)
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                m = (GrossWeight - 32) / 2
                result = HOTMILSALT25000(7) - (HOTMILSALT25000(7) - HOTMILSALT25000(8)) * m
            ElseIf GrossWeight = 34 Then
                result = HOTMILSALT25000(8)
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                m = (GrossWeight - 34) / 2
                ' At 35,000 lb the result is 2.93 - (2.93 - 3.19) * 0.5 = 3.06.
                result = HOTMILSALT25000(8) - (HOTMILSALT25000(8) - HOTMILSALT25000(9)) * m
            ElseIf GrossWeight = 36 Then
                result = HOTMILSALT25000(9)
            ElseIf GrossWeight > 36 And GrossWeight < 38 Then
                m = (GrossWeight - 36) / 2
                result = HOTMILSALT25000(9) - (HOTMILSALT25000(9) - HOTMILSALT25000(10)) * m
            ElseIf GrossWeight >= 38 Then
                result = HOTMILSALT25000(10)
            End If
        ElseIf CruiseAlt > 25000 And CruiseAlt < 30000 Then
            ' 27,500 ft gives X = 0.5.
            X = (CruiseAlt - 25000) / 5000
            If GrossWeight = 18 Then
                ' At 26,000 ft, X = 0.2, so 18,000 lb gives 1.39 + (1.75 - 1.39) * 0.2 = 1.462.
                result = HOTMILSALT25000(0) + (HOTMILSALT30000(0) - HOTMILSALT25000(0)) * X
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                result = Interpolate(18, 2, GrossWeight, HOTMILSALT25000(0), HOTMILSALT30000(0), HOTMILSALT25000(1), HOTMILSALT30000(1), X)
            ElseIf GrossWeight = 20 Then
                result = HOTMILSALT25000(1) + (HOTMILSALT30000(1) - HOTMILSALT25000(1)) * X
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                result = Interpolate(20, 2, GrossWeight, HOTMILSALT25000(1), HOTMILSALT30000(1), HOTMILSALT25000(2), HOTMILSALT30000(2), X)
            ElseIf GrossWeight = 22 Then
                result = HOTMILSALT25000(2) + (HOTMILSALT30000(2) - HOTMILSALT25000(2)) * X
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                result = Interpolate(22, 2, GrossWeight, HOTMILSALT25000(2), HOTMILSALT30000(2), HOTMILSALT25000(3), HOTMILSALT30000(3), X)
            ElseIf GrossWeight = 24 Then
                ' At 24,000 lb (index 3) the result is 1.92 + (2.42 - 1.92) * 0.5 = 2.17.
                result = HOTMILSALT25000(3) + (HOTMILSALT30000(3) - HOTMILSALT25000(3)) * X
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                result = Interpolate(24, 2, GrossWeight, HOTMILSALT25000(3), HOTMILSALT30000(3), HOTMILSALT25000(4), HOTMILSALT30000(4), X)
            ElseIf GrossWeight = 26 Then
                result = HOTMILSALT25000(4) + (HOTMILSALT30000(4) - HOTMILSALT25000(4)) * X
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                result = Interpolate(26, 2, GrossWeight, HOTMILSALT25000(4), HOTMILSALT30000(4), HOTMILSALT25000(5), HOTMILSALT30000(5), X)
            ElseIf GrossWeight = 28 Then
                ' At 28,500 ft, X = 0.7, so 28,000 lb gives 2.3 + (2.92 - 2.3) * 0.7 = 2.734.
                result = HOTMILSALT25000(5) + (HOTMILSALT30000(5) - HOTMILSALT25000(5)) * X
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                result = Interpolate(28, 2, GrossWeight, HOTMILSALT25000(5), HOTMILSALT30000(5), HOTMILSALT25000(6), HOTMILSALT30000(6), X)
            ElseIf GrossWeight = 30 Then
                result = HOTMILSALT25000(6) + (HOTMILSALT30000(6) - HOTMILSALT25000(6)) * X
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                result = Interpolate(30, 2, GrossWeight, HOTMILSALT25000(6), HOTMILSALT30000(6), HOTMILSALT25000(7), HOTMILSALT30000(7), X)
            ElseIf GrossWeight = 32 Then
                ' At 26,500 ft, X = 0.3, so 32,000 lb gives 2.72 + (3.5 - 2.72) * 0.3 = 2.954.
                result = HOTMILSALT25000(7) + (HOTMILSALT30000(7) - HOTMILSALT25000(7)) * X
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                result = Interpolate(32, 2, GrossWeight, HOTMILSALT25000(7), HOTMILSALT30000(7), HOTMILSALT25000(8), HOTMILSALT30000(8), X)
            ElseIf GrossWeight = 34 Then
                result = HOTMILSALT25000(8) + (HOTMILSALT30000(8) - HOTMILSALT25000(8)) * X
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                result = Interpolate(34, 2, GrossWeight, HOTMILSALT25000(8), HOTMILSALT30000(8), HOTMILSALT25000(9), HOTMILSALT30000(9), X)
            ElseIf GrossWeight = 36 Then
                result = HOTMILSALT25000(9) + (HOTMILSALT30000(9) - HOTMILSALT25000(9)) * X
            ElseIf GrossWeight > 36 And GrossWeight < 38 Then
                result = Interpolate(36, 2, GrossWeight, HOTMILSALT25000(9), HOTMILSALT30000(9), HOTMILSALT25000(10), HOTMILSALT30000(10), X)
            ElseIf GrossWeight >= 38 Then
                ' At 27,500 ft, 38,000 lb or more gives 3.4 + (4.45 - 3.4) * 0.5 = 3.925.
                result = HOTMILSALT25000(10) + (HOTMILSALT30000(10) - HOTMILSALT25000(10)) * X
            End If
        ElseIf CruiseAlt = 30000 Then
            ' At 30,000 ft and 21,000 lb the result is 1.95 - (1.95 - 2.2) * 0.5 = 2.075.
            If GrossWeight = 18 Then
                ' Exactly 30,000 ft at 18,000 lb returns the stored 1.75.
                result = HOTMILSALT30000(0)
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                m = (GrossWeight - 18) / 2
                result = HOTMILSALT30000(0) - (HOTMILSALT30000(0) - HOTMILSALT30000(1)) * m
            ElseIf GrossWeight = 20 Then
                result = HOTMILSALT30000(1)
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                m = (GrossWeight - 20) / 2
                result = HOTMILSALT30000(1) - (HOTMILSALT30000(1) - HOTMILSALT30000(2)) * m
            ElseIf GrossWeight = 22 Then
                result = HOTMILSALT30000(2)
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                m = (GrossWeight - 22) / 2
                result = HOTMILSALT30000(2) - (HOTMILSALT30000(2) - HOTMILSALT30000(3)) * m
            ElseIf GrossWeight = 24 Then
                result = HOTMILSALT30000(3)
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                m = (GrossWeight - 24) / 2
                result = HOTMILSALT30000(3) - (HOTMILSALT30000(3) - HOTMILSALT30000(4)) * m
            ElseIf GrossWeight = 26 Then
                result = HOTMILSALT30000(4)
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                m = (GrossWeight - 26) / 2
                result = HOTMILSALT30000(4) - (HOTMILSALT30000(4) - HOTMILSALT30000(5)) * m
            ElseIf GrossWeight = 28 Then
                result = HOTMILSALT30000(5)
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                m = (GrossWeight - 28) / 2
                ' At 29,000 lb the result is 2.92 - (2.92 - 3.2) * 0.5 = 3.06.
                result = HOTMILSALT30000(5) - (HOTMILSALT30000(5) - HOTMILSALT30000(6)) * m
            ElseIf GrossWeight = 30 Then
                result = HOTMILSALT30000(6)
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                m = (GrossWeight - 30) / 2
                result = HOTMILSALT30000(6) - (HOTMILSALT30000(6) - HOTMILSALT30000(7)) * m
            ElseIf GrossWeight = 32 Then
                result = HOTMILSALT30000(7)
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                m = (GrossWeight - 32) / 2
                result = HOTMILSALT30000(7) - (HOTMILSALT30000(7) - HOTMILSALT30000(8)) * m
            ElseIf GrossWeight = 34 Then
                result = HOTMILSALT30000(8)
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                m = (GrossWeight - 34) / 2
                ' At 35,000 lb the result is 3.8 - (3.8 - 4.15) * 0.5 = 3.975.
                result = HOTMILSALT30000(8) - (HOTMILSALT30000(8) - HOTMILSALT30000(9)) * m
            ElseIf GrossWeight = 36 Then
                result = HOTMILSALT30000(9)
            ElseIf GrossWeight > 36 And GrossWeight < 38 Then
                m = (GrossWeight - 36) / 2
                result = HOTMILSALT30000(9) - (HOTMILSALT30000(9) - HOTMILSALT30000(10)) * m
            ElseIf GrossWeight >= 38 Then
                result = HOTMILSALT30000(10)
            End If
        ElseIf CruiseAlt > 30000 And CruiseAlt < 35000 Then
            ' 31,000 ft gives X = 0.2.
            X = (CruiseAlt - 30000) / 5000
            If GrossWeight = 18 Then
                ' At 32,500 ft, X = 0.5, so 18,000 lb gives 1.75 + (2.2 - 1.75) * 0.5 = 1.975.
                result = HOTMILSALT30000(0) + (HOTMILSALT35000(0) - HOTMILSALT30000(0)) * X
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                result = Interpolate(18, 2, GrossWeight, HOTMILSALT30000(0), HOTMILSALT35000(0), HOTMILSALT30000(1), HOTMILSALT35000(1), X)
            ElseIf GrossWeight = 20 Then
                result = HOTMILSALT30000(1) + (HOTMILSALT35000(1) - HOTMILSALT30000(1)) * X
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                result = Interpolate(20, 2, GrossWeight, HOTMILSALT30000(1), HOTMILSALT35000(1), HOTMILSALT30000(2), HOTMILSALT35000(2), X)
            ElseIf GrossWeight = 22 Then
                result = HOTMILSALT30000(2) + (HOTMILSALT35000(2) - HOTMILSALT30000(2)) * X
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                result = Interpolate(22, 2, GrossWeight, HOTMILSALT30000(2), HOTMILSALT35000(2), HOTMILSALT30000(3), HOTMILSALT35000(3), X)
            ElseIf GrossWeight = 24 Then
                ' At 33,000 ft, X = 0.6, so 24,000 lb gives 2.42 + (3.13 - 2.42) * 0.6 = 2.846.
                result = HOTMILSALT30000(3) + (HOTMILSALT35000(3) - HOTMILSALT30000(3)) * X
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                result = Interpolate(24, 2, GrossWeight, HOTMILSALT30000(3), HOTMILSALT35000(3), HOTMILSALT30000(4), HOTMILSALT35000(4), X)
            ElseIf GrossWeight = 26 Then
                result = HOTMILSALT30000(4) + (HOTMILSALT35000(4) - HOTMILSALT30000(4)) * X
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                result = Interpolate(26, 2, GrossWeight, HOTMILSALT30000(4), HOTMILSALT35000(4), HOTMILSALT30000(5), HOTMILSALT35000(5), X)
            ElseIf GrossWeight = 28 Then
                ' At 34,000 ft, X = 0.8, so 28,000 lb gives 2.92 + (3.82 - 2.92) * 0.8 = 3.64.
                result = HOTMILSALT30000(5) + (HOTMILSALT35000(5) - HOTMILSALT30000(5)) * X
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                result = Interpolate(28, 2, GrossWeight, HOTMILSALT30000(5), HOTMILSALT35000(5), HOTMILSALT30000(6), HOTMILSALT35000(6), X)
            ElseIf GrossWeight = 30 Then
                result = HOTMILSALT30000(6) + (HOTMILSALT35000(6) - HOTMILSALT30000(6)) * X
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                result = Interpolate(30, 2, GrossWeight, HOTMILSALT30000(6), HOTMILSALT35000(6), HOTMILSALT30000(7), HOTMILSALT35000(7), X)
            ElseIf GrossWeight = 32 Then
                result = HOTMILSALT30000(7) + (HOTMILSALT35000(7) - HOTMILSALT30000(7)) * X
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                result = Interpolate(32, 2, GrossWeight, HOTMILSALT30000(7), HOTMILSALT35000(7), HOTMILSALT30000(8), HOTMILSALT35000(8), X)
            ElseIf GrossWeight = 34 Then
                ' At 34,000 lb (index 8) the result is 3.8 + (5.2 - 3.8) * 0.2 = 4.08.
                result = HOTMILSALT30000(8) + (HOTMILSALT35000(8) - HOTMILSALT30000(8)) * X
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                result = Interpolate(34, 2, GrossWeight, HOTMILSALT30000(8), HOTMILSALT35000(8), HOTMILSALT30000(9), HOTMILSALT35000(9), X)
            ElseIf GrossWeight = 36 Then
                result = HOTMILSALT30000(9) + (HOTMILSALT35000(9) - HOTMILSALT30000(9)) * X
            ElseIf GrossWeight > 36 And GrossWeight < 38 Then
                result = Interpolate(36, 2, GrossWeight, HOTMILSALT30000(9), HOTMILSALT35000(9), HOTMILSALT30000(10), HOTMILSALT35000(10), X)
            ElseIf GrossWeight >= 38 Then
                ' At 31,000 ft, X = 0.2, so 38,000 lb or more gives 4.45 + (6.5 - 4.45) * 0.2 =
                ' 4.86.
                result = HOTMILSALT30000(10) + (HOTMILSALT35000(10) - HOTMILSALT30000(10)) * X
            End If
        ElseIf CruiseAlt = 35000 Then
            ' At 35,000 ft and 35,000 lb the result is 5.2 - (5.2 - 5.85) * 0.5 = 5.525.
            If GrossWeight = 18 Then
                ' Exactly 35,000 ft at 18,000 lb returns the stored 2.2.
                result = HOTMILSALT35000(0)
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                m = (GrossWeight - 18) / 2
                result = HOTMILSALT35000(0) - (HOTMILSALT35000(0) - HOTMILSALT35000(1)) * m
            ElseIf GrossWeight = 20 Then
                result = HOTMILSALT35000(1)
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                m = (GrossWeight - 20) / 2
                result = HOTMILSALT35000(1) - (HOTMILSALT35000(1) - HOTMILSALT35000(2)) * m
            ElseIf GrossWeight = 22 Then
                result = HOTMILSALT35000(2)
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                m = (GrossWeight - 22) / 2
                ' At 23,000 lb the result is 2.8 - (2.8 - 3.13) * 0.5 = 2.965.
                result = HOTMILSALT35000(2) - (HOTMILSALT35000(2) - HOTMILSALT35000(3)) * m
            ElseIf GrossWeight = 24 Then
                result = HOTMILSALT35000(3)
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                m = (GrossWeight - 24) / 2
                result = HOTMILSALT35000(3) - (HOTMILSALT35000(3) - HOTMILSALT35000(4)) * m
            ElseIf GrossWeight = 26 Then
                result = HOTMILSALT35000(4)
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                m = (GrossWeight - 26) / 2
                result = HOTMILSALT35000(4) - (HOTMILSALT35000(4) - HOTMILSALT35000(5)) * m
            ElseIf GrossWeight = 28 Then
                result = HOTMILSALT35000(5)
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                m = (GrossWeight - 28) / 2
                ' At 29,000 lb the result is 3.82 - (3.82 - 4.2) * 0.5 = 4.01.
                result = HOTMILSALT35000(5) - (HOTMILSALT35000(5) - HOTMILSALT35000(6)) * m
            ElseIf GrossWeight = 30 Then
                result = HOTMILSALT35000(6)
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                m = (GrossWeight - 30) / 2
                result = HOTMILSALT35000(6) - (HOTMILSALT35000(6) - HOTMILSALT35000(7)) * m
            ElseIf GrossWeight = 32 Then
                result = HOTMILSALT35000(7)
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                m = (GrossWeight - 32) / 2
                result = HOTMILSALT35000(7) - (HOTMILSALT35000(7) - HOTMILSALT35000(8)) * m
            ElseIf GrossWeight = 34 Then
                result = HOTMILSALT35000(8)
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                m = (GrossWeight - 34) / 2
                result = HOTMILSALT35000(8) - (HOTMILSALT35000(8) - HOTMILSALT35000(9)) * m
            ElseIf GrossWeight = 36 Then
                result = HOTMILSALT35000(9)
            ElseIf GrossWeight > 36 And GrossWeight < 38 Then
                m = (GrossWeight - 36) / 2
                result = HOTMILSALT35000(9) - (HOTMILSALT35000(9) - HOTMILSALT35000(10)) * m
            ElseIf GrossWeight >= 38 Then
                result = HOTMILSALT35000(10)
            End If
        ElseIf CruiseAlt > 35000 And CruiseAlt < 40000 Then
            ' 37,500 ft gives X = 0.5. The gap between these two rows is much wider at the heavy
            ' end than at the light end.
            X = (CruiseAlt - 35000) / 5000
            If GrossWeight = 18 Then
                ' At 37,500 ft, 18,000 lb gives 2.2 + (2.9 - 2.2) * 0.5 = 2.55.
                result = HOTMILSALT35000(0) + (HOTMILSALT40000(0) - HOTMILSALT35000(0)) * X
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                result = Interpolate(18, 2, GrossWeight, HOTMILSALT35000(0), HOTMILSALT40000(0), HOTMILSALT35000(1), HOTMILSALT40000(1), X)
            ElseIf GrossWeight = 20 Then
                result = HOTMILSALT35000(1) + (HOTMILSALT40000(1) - HOTMILSALT35000(1)) * X
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                result = Interpolate(20, 2, GrossWeight, HOTMILSALT35000(1), HOTMILSALT40000(1), HOTMILSALT35000(2), HOTMILSALT40000(2), X)
            ElseIf GrossWeight = 22 Then
                result = HOTMILSALT35000(2) + (HOTMILSALT40000(2) - HOTMILSALT35000(2)) * X
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                result = Interpolate(22, 2, GrossWeight, HOTMILSALT35000(2), HOTMILSALT40000(2), HOTMILSALT35000(3), HOTMILSALT40000(3), X)
            ElseIf GrossWeight = 24 Then
                result = HOTMILSALT35000(3) + (HOTMILSALT40000(3) - HOTMILSALT35000(3)) * X
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                result = Interpolate(24, 2, GrossWeight, HOTMILSALT35000(3), HOTMILSALT40000(3), HOTMILSALT35000(4), HOTMILSALT40000(4), X)
            ElseIf GrossWeight = 26 Then
                result = HOTMILSALT35000(4) + (HOTMILSALT40000(4) - HOTMILSALT35000(4)) * X
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                result = Interpolate(26, 2, GrossWeight, HOTMILSALT35000(4), HOTMILSALT40000(4), HOTMILSALT35000(5), HOTMILSALT40000(5), X)
            ElseIf GrossWeight = 28 Then
                result = HOTMILSALT35000(5) + (HOTMILSALT40000(5) - HOTMILSALT35000(5)) * X
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                result = Interpolate(28, 2, GrossWeight, HOTMILSALT35000(5), HOTMILSALT40000(5), HOTMILSALT35000(6), HOTMILSALT40000(6), X)
            ElseIf GrossWeight = 30 Then
                result = HOTMILSALT35000(6) + (HOTMILSALT40000(6) - HOTMILSALT35000(6)) * X
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                result = Interpolate(30, 2, GrossWeight, HOTMILSALT35000(6), HOTMILSALT40000(6), HOTMILSALT35000(7), HOTMILSALT40000(7), X)
            ElseIf GrossWeight = 32 Then
                ' At 36,000 ft, X = 0.2, so 32,000 lb gives 4.68 + (7.9 - 4.68) * 0.2 = 5.324.
                result = HOTMILSALT35000(7) + (HOTMILSALT40000(7) - HOTMILSALT35000(7)) * X
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                result = Interpolate(32, 2, GrossWeight, HOTMILSALT35000(7), HOTMILSALT40000(7), HOTMILSALT35000(8), HOTMILSALT40000(8), X)
            ElseIf GrossWeight = 34 Then
                result = HOTMILSALT35000(8) + (HOTMILSALT40000(8) - HOTMILSALT35000(8)) * X
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                result = Interpolate(34, 2, GrossWeight, HOTMILSALT35000(8), HOTMILSALT40000(8), HOTMILSALT35000(9), HOTMILSALT40000(9), X)
            ElseIf GrossWeight = 36 Then
                ' At 36,000 lb (index 9) the result is 5.85 + (11.4 - 5.85) * 0.5 = 8.625.
                result = HOTMILSALT35000(9) + (HOTMILSALT40000(9) - HOTMILSALT35000(9)) * X
            ElseIf GrossWeight > 36 And GrossWeight < 38 Then
                ' The upper-altitude values passed for the two columns here are both 11.4, because
                ' indexes 9 and 10 of the 40,000 ft row are equal. Only the 35,000 ft pair, 5.85
                ' and 6.5, differ.
                result = Interpolate(36, 2, GrossWeight, HOTMILSALT35000(9), HOTMILSALT40000(9), HOTMILSALT35000(10), HOTMILSALT40000(10), X)
            ElseIf GrossWeight >= 38 Then
                ' At 37,500 ft, 38,000 lb or more gives 6.5 + (11.4 - 6.5) * 0.5 = 8.95, against
                ' 2.55 for 18,000 lb at the same altitude.
                result = HOTMILSALT35000(10) + (HOTMILSALT40000(10) - HOTMILSALT35000(10)) * X
            End If
        ElseIf CruiseAlt = 40000 Then
            ' Indexes 9 and 10 are equal in this row. A 37,000 lb weight gives 11.4 - 0 * 0.5 =
            ' 11.4, the same as 38,000 lb and above.
            If GrossWeight = 18 Then
                ' Exactly 40,000 ft at 18,000 lb returns the stored 2.9.
                result = HOTMILSALT40000(0)
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                m = (GrossWeight - 18) / 2
                result = HOTMILSALT40000(0) - (HOTMILSALT40000(0) - HOTMILSALT40000(1)) * m
            ElseIf GrossWeight = 20 Then
                result = HOTMILSALT40000(1)
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                m = (GrossWeight - 20) / 2
                result = HOTMILSALT40000(1) - (HOTMILSALT40000(1) - HOTMILSALT40000(2)) * m
            ElseIf GrossWeight = 22 Then
                result = HOTMILSALT40000(2)
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                m = (GrossWeight - 22) / 2
                result = HOTMILSALT40000(2) - (HOTMILSALT40000(2) - HOTMILSALT40000(3)) * m
            ElseIf GrossWeight = 24 Then
                result = HOTMILSALT40000(3)
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                m = (GrossWeight - 24) / 2
                ' At 25,000 lb the result is 4.3 - (4.3 - 4.9) * 0.5 = 4.6.
                result = HOTMILSALT40000(3) - (HOTMILSALT40000(3) - HOTMILSALT40000(4)) * m
            ElseIf GrossWeight = 26 Then
                result = HOTMILSALT40000(4)
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                m = (GrossWeight - 26) / 2
                result = HOTMILSALT40000(4) - (HOTMILSALT40000(4) - HOTMILSALT40000(5)) * m
            ElseIf GrossWeight = 28 Then
                result = HOTMILSALT40000(5)
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                m = (GrossWeight - 28) / 2
                result = HOTMILSALT40000(5) - (HOTMILSALT40000(5) - HOTMILSALT40000(6)) * m
            ElseIf GrossWeight = 30 Then
                result = HOTMILSALT40000(6)
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                m = (GrossWeight - 30) / 2
                ' At 31,000 lb the result is 6.62 - (6.62 - 7.9) * 0.5 = 7.26.
                result = HOTMILSALT40000(6) - (HOTMILSALT40000(6) - HOTMILSALT40000(7)) * m
            ElseIf GrossWeight = 32 Then
                result = HOTMILSALT40000(7)
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                m = (GrossWeight - 32) / 2
                result = HOTMILSALT40000(7) - (HOTMILSALT40000(7) - HOTMILSALT40000(8)) * m
            ElseIf GrossWeight = 34 Then
                result = HOTMILSALT40000(8)
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                m = (GrossWeight - 34) / 2
                result = HOTMILSALT40000(8) - (HOTMILSALT40000(8) - HOTMILSALT40000(9)) * m
            ElseIf GrossWeight = 36 Then
                result = HOTMILSALT40000(9)
            ElseIf GrossWeight > 36 And GrossWeight < 38 Then
                m = (GrossWeight - 36) / 2
                result = HOTMILSALT40000(9) - (HOTMILSALT40000(9) - HOTMILSALT40000(10)) * m
            ElseIf GrossWeight >= 38 Then
                ' Exactly 40,000 ft with 38,000 lb or more returns 11.4, the same value that
                ' 36,000 and 37,000 lb get at this altitude.
                result = HOTMILSALT40000(10)
            End If
        ElseIf CruiseAlt > 40000 And CruiseAlt < 45000 Then
            ' 42,500 ft gives X = 0.5.
            X = (CruiseAlt - 40000) / 5000
            If GrossWeight = 18 Then
                ' At 41,000 ft, X = 0.2, so 18,000 lb gives 2.9 + (4.05 - 2.9) * 0.2 = 3.13.
                result = HOTMILSALT40000(0) + (HOTMILSALT45000(0) - HOTMILSALT40000(0)) * X
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                result = Interpolate(18, 2, GrossWeight, HOTMILSALT40000(0), HOTMILSALT45000(0), HOTMILSALT40000(1), HOTMILSALT45000(1), X)
            ElseIf GrossWeight = 20 Then
                result = HOTMILSALT40000(1) + (HOTMILSALT45000(1) - HOTMILSALT40000(1)) * X
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                result = Interpolate(20, 2, GrossWeight, HOTMILSALT40000(1), HOTMILSALT45000(1), HOTMILSALT40000(2), HOTMILSALT45000(2), X)
            ElseIf GrossWeight = 22 Then
                result = HOTMILSALT40000(2) + (HOTMILSALT45000(2) - HOTMILSALT40000(2)) * X
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                result = Interpolate(22, 2, GrossWeight, HOTMILSALT40000(2), HOTMILSALT45000(2), HOTMILSALT40000(3), HOTMILSALT45000(3), X)
            ElseIf GrossWeight = 24 Then
                result = HOTMILSALT40000(3) + (HOTMILSALT45000(3) - HOTMILSALT40000(3)) * X
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                result = Interpolate(24, 2, GrossWeight, HOTMILSALT40000(3), HOTMILSALT45000(3), HOTMILSALT40000(4), HOTMILSALT45000(4), X)
            ElseIf GrossWeight = 26 Then
                ' At 43,000 ft, X = 0.6, so 26,000 lb gives 4.9 + (9.6 - 4.9) * 0.6 = 7.72.
                result = HOTMILSALT40000(4) + (HOTMILSALT45000(4) - HOTMILSALT40000(4)) * X
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                result = Interpolate(26, 2, GrossWeight, HOTMILSALT40000(4), HOTMILSALT45000(4), HOTMILSALT40000(5), HOTMILSALT45000(5), X)
            ElseIf GrossWeight = 28 Then
                ' At 28,000 lb (index 5) the result is 5.68 + (12 - 5.68) * 0.5 = 8.84.
                result = HOTMILSALT40000(5) + (HOTMILSALT45000(5) - HOTMILSALT40000(5)) * X
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                result = Interpolate(28, 2, GrossWeight, HOTMILSALT40000(5), HOTMILSALT45000(5), HOTMILSALT40000(6), HOTMILSALT45000(6), X)
            ElseIf GrossWeight = 30 Then
                result = HOTMILSALT40000(6) + (HOTMILSALT45000(6) - HOTMILSALT40000(6)) * X
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                result = Interpolate(30, 2, GrossWeight, HOTMILSALT40000(6), HOTMILSALT45000(6), HOTMILSALT40000(7), HOTMILSALT45000(7), X)
            ElseIf GrossWeight = 32 Then
                result = HOTMILSALT40000(7) + (HOTMILSALT45000(7) - HOTMILSALT40000(7)) * X
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                result = Interpolate(32, 2, GrossWeight, HOTMILSALT40000(7), HOTMILSALT45000(7), HOTMILSALT40000(8), HOTMILSALT45000(8), X)
            ElseIf GrossWeight = 34 Then
                result = HOTMILSALT40000(8) + (HOTMILSALT45000(8) - HOTMILSALT40000(8)) * X
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                result = Interpolate(34, 2, GrossWeight, HOTMILSALT40000(8), HOTMILSALT45000(8), HOTMILSALT40000(9), HOTMILSALT45000(9), X)
            ElseIf GrossWeight = 36 Then
                ' At 44,000 ft, X = 0.8, so 36,000 lb gives 11.4 + (12 - 11.4) * 0.8 = 11.88.
                result = HOTMILSALT40000(9) + (HOTMILSALT45000(9) - HOTMILSALT40000(9)) * X
            ElseIf GrossWeight > 36 And GrossWeight < 38 Then
                ' Both columns handed over hold 11.4 at 40,000 ft and 12 at 45,000 ft, so the two
                ' altitude pairs passed here are identical.
                result = Interpolate(36, 2, GrossWeight, HOTMILSALT40000(9), HOTMILSALT45000(9), HOTMILSALT40000(10), HOTMILSALT45000(10), X)
            ElseIf GrossWeight >= 38 Then
                ' At 42,500 ft, 38,000 lb or more gives 11.4 + (12 - 11.4) * 0.5 = 11.7, the same
                ' as 36,000 lb gets in this band, since both columns hold equal values in both
                ' rows.
                result = HOTMILSALT40000(10) + (HOTMILSALT45000(10) - HOTMILSALT40000(10)) * X
            End If
        ElseIf CruiseAlt = 45000 Then
            ' At 45,000 ft and 19,000 lb the result is 4.05 - (4.05 - 4.8) * 0.5 = 4.425. From
            ' 28,000 lb up, every branch in this block yields 12.
            If GrossWeight = 18 Then
                ' Exactly 45,000 ft at 18,000 lb returns the stored 4.05.
                result = HOTMILSALT45000(0)
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                m = (GrossWeight - 18) / 2
                result = HOTMILSALT45000(0) - (HOTMILSALT45000(0) - HOTMILSALT45000(1)) * m
            ElseIf GrossWeight = 20 Then
                result = HOTMILSALT45000(1)
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                m = (GrossWeight - 20) / 2
                result = HOTMILSALT45000(1) - (HOTMILSALT45000(1) - HOTMILSALT45000(2)) * m
            ElseIf GrossWeight = 22 Then
                result = HOTMILSALT45000(2)
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                m = (GrossWeight - 22) / 2
                ' At 23,000 lb the result is 5.73 - (5.73 - 7.13) * 0.5 = 6.43.
                result = HOTMILSALT45000(2) - (HOTMILSALT45000(2) - HOTMILSALT45000(3)) * m
            ElseIf GrossWeight = 24 Then
                result = HOTMILSALT45000(3)
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                m = (GrossWeight - 24) / 2
                result = HOTMILSALT45000(3) - (HOTMILSALT45000(3) - HOTMILSALT45000(4)) * m
            ElseIf GrossWeight = 26 Then
                result = HOTMILSALT45000(4)
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                m = (GrossWeight - 26) / 2
                ' At 27,000 lb the result is 9.6 - (9.6 - 12) * 0.5 = 10.8.
                result = HOTMILSALT45000(4) - (HOTMILSALT45000(4) - HOTMILSALT45000(5)) * m
            ElseIf GrossWeight = 28 Then
                result = HOTMILSALT45000(5)
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                m = (GrossWeight - 28) / 2
                ' Both columns are 12 here, so (12 - 12) * 0.5 is 0 and 29,000 lb returns 12.
                result = HOTMILSALT45000(5) - (HOTMILSALT45000(5) - HOTMILSALT45000(6)) * m
            ElseIf GrossWeight = 30 Then
                result = HOTMILSALT45000(6)
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                m = (GrossWeight - 30) / 2
                result = HOTMILSALT45000(6) - (HOTMILSALT45000(6) - HOTMILSALT45000(7)) * m
            ElseIf GrossWeight = 32 Then
                result = HOTMILSALT45000(7)
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                m = (GrossWeight - 32) / 2
                result = HOTMILSALT45000(7) - (HOTMILSALT45000(7) - HOTMILSALT45000(8)) * m
            ElseIf GrossWeight = 34 Then
                result = HOTMILSALT45000(8)
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                m = (GrossWeight - 34) / 2
                result = HOTMILSALT45000(8) - (HOTMILSALT45000(8) - HOTMILSALT45000(9)) * m
            ElseIf GrossWeight = 36 Then
                result = HOTMILSALT45000(9)
            ElseIf GrossWeight > 36 And GrossWeight < 38 Then
                m = (GrossWeight - 36) / 2
                result = HOTMILSALT45000(9) - (HOTMILSALT45000(9) - HOTMILSALT45000(10)) * m
            ElseIf GrossWeight >= 38 Then
                ' This is the highest altitude that has a value. At 45,000 ft, 38,000 lb or more
                ' returns 12, while 45,001 ft falls through to the final Else and returns 0.
                result = HOTMILSALT45000(10)
            End If
        Else
            ' Negative altitudes and anything above 45,000 ft land here and return 0. That is the
            ' same value as sea level, so the result alone does not tell an out-of-range altitude
            ' from a sea-level one.
            result = 0.0#
        End If

        ' This is the only exit. Every path above either sets result or leaves its initial 0.
        Return result

    End Function
End Class
