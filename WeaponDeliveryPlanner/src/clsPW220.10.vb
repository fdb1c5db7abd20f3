Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class clsPW220

    ''' <summary>
    ''' Returns the chart figure for a gross weight in pounds and a cruise altitude in feet. The
    ''' chart has eleven altitude rows, 5000 ft apart from 0 to 50000 ft, and eleven weight columns,
    ''' 2000 lb apart from 18000 to 38000 lb. Values between rows are blended by altitude. Values
    ''' between columns are blended by weight. A zero result means one of three things: altitude 0,
    ''' an altitude below 0 or above 50000 ft, or a weight that rounds below 18000 lb.
    ''' </summary>
    Public Function ABFuelIndex(ByVal GrossWeight As Integer, ByVal CruiseAlt As Integer) As Double
        'Fuel Index Algorithm: Table 6 data (Page 300 of original NATOPS document)

        Dim TempFuelIndex As Double 'Interpolated Fuel Consumption (pounds/nautical mile)
        ' Fraction of the way through the current 5000 ft altitude band, always strictly between 0
        ' and 1. It is only set and used in the between-row branches.
        Dim CAltFactor As Double
        ' Fraction of the way across a 2000 lb weight span. The weight is whole thousands by the
        ' time it is used, so only odd values reach these branches and this is always 0.5.
        Dim f As Double

        ' Each array is one altitude row: A is 0 ft, B is 5000 ft, and so on up to K at 50000 ft.
        ' Index i is the column for 18 + 2*i thousand pounds. Bounds of 10 give eleven entries,
        ' indexes 0 to 10, to match the eleven columns.
        Dim Var6A(10), Var6B(10), Var6C(10), Var6D(10), Var6E(10), Var6F(10), Var6G(10) As Double  'Table 6 indexes (1000 pounds/(1000 pounds/nautical mile)
        ' Same layout as the line above. Rows B to J are each shared by two altitude bands, so
        ' editing one value changes results both above and below that row's altitude.
        Dim Var6H(10), Var6I(10), Var6J(10), Var6K(10) As Double

        ' These arrays are locals refilled on every call, so the function keeps no state between
        ' calls. Row A is all zero, so the 0 to 5000 ft band ramps from zero up to row B.
        Var6A(0) = 0.0
        ' Double array elements start at 0.0, so these assignments leave row A as it would be
        ' without them. Row A is read only in the band above 0 and below 5000 ft. The exact 0 ft
        ' branch returns 0.0 without touching it, so a nonzero value here would change results
        ' from 1 to 4999 ft but never at 0 ft.
        Var6A(1) = 0.0
        Var6A(2) = 0.0
        Var6A(3) = 0.0
        Var6A(4) = 0.0
        ' A(5) pairs with B(5) = 1.25 for the 28000 lb column. Because A(5) is zero, 28000 lb at
        ' 4000 ft gives 0 + (1.25 - 0) * 0.8 = 1.0, where 0.8 is (4000 - 0) / 5000.
        Var6A(5) = 0.0
        Var6A(6) = 0.0
        Var6A(7) = 0.0
        Var6A(8) = 0.0
        Var6A(9) = 0.0
        ' A(10) and B(10) set the result below 5000 ft for every weight that rounds to 38 or more.
        ' The last branch of each ladder falls back to index 10 instead of leaving the result at
        ' zero, so 45000 lb at 2500 ft gives 0 + (1.7 - 0) * 0.5 = 0.85.
        Var6A(10) = 0.0

        ' Row B (5000 ft) is the top of the 0 to 5000 ft band, the exact 5000 ft lookup, and the
        ' bottom of the 5000 to 10000 ft band.
        Var6B(0) = 0.8
        ' Worked case for the exact 5000 ft branch with a rounded weight of 21, which covers 20501
        ' to 21499 lb: f = (21 - 20) / 2 = 0.5, and the result is 0.9 - (0.9 - 0.99) * 0.5 =
        ' 0.945, midway between this entry and the next.
        Var6B(1) = 0.9
        Var6B(2) = 0.99
        Var6B(3) = 1.08
        ' Row B climbs by 0.07 to 0.1 per 2000 lb column, so the half-step that an odd rounded
        ' weight produces moves the result by at most 0.05. Here B(3) = 1.08 and B(4) = 1.18 give
        ' 1.13 for rounded weight 25 at exactly 5000 ft.
        Var6B(4) = 1.18
        Var6B(5) = 1.25
        ' B(6) is the 30000 lb column. Because row A is all zero, each even-column result in the
        ' lowest band is the row B value times the altitude fraction, so 30000 lb at 2500 ft gives
        ' 1.35 * 0.5 = 0.675.
        Var6B(6) = 1.35
        Var6B(7) = 1.42
        Var6B(8) = 1.52
        Var6B(9) = 1.6
        ' B(10) = 1.7 is the 5000 ft figure for any weight from 37500 lb up. 37500 rounds to 38
        ' because the tie goes to the even number, while 37499 rounds to 37 and is blended with
        ' B(9) instead.
        Var6B(10) = 1.7

        ' Row C (10000 ft) reaches every altitude from 5001 to 14999 ft. It is the upper edge for
        ' 5001 to 9999 ft, the whole answer at exactly 10000 ft, and the lower edge for 10001 to
        ' 14999 ft.
        Var6C(0) = 1.01
        Var6C(1) = 1.3
        Var6C(2) = 1.55
        ' C(3) = 1.78 is the 24000 lb column. Every gross weight from 23500 to 24500 lb lands
        ' here, because both 23.5 and 24.5 round to the even 24.
        Var6C(3) = 1.78
        Var6C(4) = 1.92
        ' Worked case at exactly 10000 ft for a rounded weight of 27: f = (27 - 26) / 2 = 0.5, and
        ' the result is 1.92 - (1.92 - 2.08) * 0.5 = 2.0, halfway between C(4) and C(5).
        Var6C(5) = 2.08
        Var6C(6) = 2.2
        Var6C(7) = 2.33
        Var6C(8) = 2.48
        Var6C(9) = 2.62
        ' C(10) = 2.8 is the exact 10000 ft result for weights of 37500 lb and up. It is also the
        ' value that the heavy-weight branch of the 5000 to 10000 ft band approaches as altitude
        ' nears 10000 ft: at 9999 ft that branch gives 1.7 + 1.1 * 0.9998, about 2.7998.
        Var6C(10) = 2.8

        ' Row D (15000 ft) feeds altitudes from 10001 to 19999 ft. Its step above row C is 0.34 at
        ' the 18000 lb column and 1.02 at the 38000 lb column, so the altitude blend moves heavy
        ' weights further than light ones.
        Var6D(0) = 1.35
        Var6D(1) = 1.72
        Var6D(2) = 2.12
        ' D(3) = 2.45 at 24000 lb, with D(2) = 2.12 before it. Rounded weight 23 at exactly 15000
        ' ft therefore gives 2.12 - (2.12 - 2.45) * 0.5 = 2.285.
        Var6D(3) = 2.45
        Var6D(4) = 2.68
        Var6D(5) = 2.85
        ' D(6) = 3.0 and D(7) = 3.2, so rounded weight 31 at exactly 15000 ft gives 3.0 - (3.0 -
        ' 3.2) * 0.5 = 3.1.
        Var6D(6) = 3.0
        Var6D(7) = 3.2
        Var6D(8) = 3.4
        Var6D(9) = 3.6
        ' D(10) = 3.82 is the 15000 ft result for any weight of 37500 lb or more. It is also the
        ' lower edge of the heavy-weight blend from 15001 to 19999 ft and the upper edge from
        ' 10001 to 14999 ft.
        Var6D(10) = 3.82

        ' Row E (20000 ft) is read from 15001 to 24999 ft. It sits 0.45 above row D at 18000 lb
        ' (1.8 against 1.35) and 1.06 above it at 38000 lb (4.88 against 3.82).
        Var6E(0) = 1.8
        Var6E(1) = 2.25
        Var6E(2) = 2.7
        ' E(3) = 3.08 at 24000 lb and E(4) = 3.38 at 26000 lb. At exactly 20000 ft, rounded weight
        ' 25 gives 3.08 - (3.08 - 3.38) * 0.5 = 3.23.
        Var6E(3) = 3.08
        Var6E(4) = 3.38
        Var6E(5) = 3.6
        Var6E(6) = 3.8
        Var6E(7) = 4.08
        Var6E(8) = 4.3
        Var6E(9) = 4.6
        ' E(10) = 4.88 is used for any weight from 37500 lb at exactly 20000 ft. It is also an
        ' edge of the heavy-weight blends in the bands on both sides of that altitude.
        Var6E(10) = 4.88

        ' Row F (25000 ft) is read from 20001 to 29999 ft. F(0) = 2.28 is 0.48 above E(0), and
        ' F(10) = 5.9 is 1.02 above E(10).
        Var6F(0) = 2.28
        Var6F(1) = 2.8
        Var6F(2) = 3.3
        Var6F(3) = 3.7
        ' F(3) = 3.7 and F(4) = 4.02, so rounded weight 25 at exactly 25000 ft gives 3.7 - (3.7 -
        ' 4.02) * 0.5 = 3.86.
        Var6F(4) = 4.02
        Var6F(5) = 4.35
        Var6F(6) = 4.61
        Var6F(7) = 4.9
        Var6F(8) = 5.22
        Var6F(9) = 5.6
        ' F(10) = 5.9 is the 25000 ft figure for 37500 lb and up. Together with G(10) = 7.0, it
        ' makes the heavy branch of the 25001 to 29999 ft band equal to 5.9 + 1.1 * CAltFactor.
        Var6F(10) = 5.9

        ' Row G (30000 ft) is read from 25001 to 34999 ft. G(1) = 3.3 equals F(2), so 20000 lb at
        ' 30000 ft and 22000 lb at 25000 ft give the same figure.
        Var6G(0) = 2.72
        Var6G(1) = 3.3
        Var6G(2) = 3.83
        Var6G(3) = 4.3
        ' G(4) = 4.7 and G(5) = 5.05, so rounded weight 27 at exactly 30000 ft gives 4.7 - (4.7 -
        ' 5.05) * 0.5 = 4.875.
        Var6G(4) = 4.7
        Var6G(5) = 5.05
        Var6G(6) = 5.4
        Var6G(7) = 5.75
        Var6G(8) = 6.15
        Var6G(9) = 6.58
        ' G(10) = 7.0 is the 30000 ft figure for 37500 lb and up. With G(9) = 6.58 beside it,
        ' rounded weight 37 gets 6.58 - (6.58 - 7.0) * 0.5 = 6.79.
        Var6G(10) = 7.0

        ' Row H (35000 ft) is read from 30001 to 39999 ft. It lies 0.47 above row G at 18000 lb
        ' and 1.1 above it at 38000 lb.
        Var6H(0) = 3.19
        Var6H(1) = 3.8
        Var6H(2) = 4.4
        Var6H(3) = 4.9
        ' H(3) = 4.9 and H(4) = 5.4, so rounded weight 25 at exactly 35000 ft gives 4.9 - (4.9 -
        ' 5.4) * 0.5 = 5.15.
        Var6H(4) = 5.4
        Var6H(5) = 5.8
        Var6H(6) = 6.2
        Var6H(7) = 6.62
        Var6H(8) = 7.1
        Var6H(9) = 7.59
        ' H(10) = 8.1 closes row H. From 35001 to 39999 ft, the heavy-weight branch runs from 8.1
        ' toward I(10) = 9.5.
        Var6H(10) = 8.1

        ' Row I (40000 ft) is read from 35001 to 44999 ft. I(0) = 3.68 sits 0.49 above H(0), and
        ' I(10) = 9.5 sits 1.4 above H(10).
        Var6I(0) = 3.68
        Var6I(1) = 4.38
        Var6I(2) = 5.02
        Var6I(3) = 5.62
        Var6I(4) = 6.18
        ' I(5) = 6.68 at 28000 lb and I(6) = 7.2 at 30000 lb. Rounded weight 29 at exactly 40000
        ' ft therefore gives 6.68 - (6.68 - 7.2) * 0.5 = 6.94.
        Var6I(5) = 6.68
        Var6I(6) = 7.2
        Var6I(7) = 7.7
        Var6I(8) = 8.28
        Var6I(9) = 8.9
        ' I(10) = 9.5 is the 40000 ft figure for any weight from 37500 lb up, and the lower edge
        ' of the heavy-weight blend from 40001 to 44999 ft.
        Var6I(10) = 9.5

        Var6J(0) = 4.22
        Var6J(1) = 5.0
        Var6J(2) = 5.7
        Var6J(3) = 6.45
        Var6J(4) = 7.08
        ' J(5) = 7.7 equals I(7), so 28000 lb at 45000 ft and 32000 lb at 40000 ft give the same
        ' figure.
        Var6J(5) = 7.7
        Var6J(6) = 8.33
        Var6J(7) = 9.05
        Var6J(8) = 9.87
        ' J(9) = 10.9 and J(10) = 12.0, so rounded weight 37 at exactly 45000 ft gives 10.9 -
        ' (10.9 - 12.0) * 0.5 = 11.45.
        Var6J(9) = 10.9
        ' J(10) = 12.0 is the largest entry in the table. It is the result at exactly 45000 ft for
        ' any weight from 37500 lb up.
        Var6J(10) = 12.0

        ' In row K, entries 6 to 10 are all 10.85. At 50000 ft, every weight from the 30000 lb
        ' column up gives the same figure.
        Var6K(0) = 4.82
        ' Row K (50000 ft) is the upper edge for 45001 to 49999 ft and the only row read at
        ' exactly 50000 ft. No band uses it as a lower edge, because altitudes above 50000 ft fall
        ' to the zero branch.
        Var6K(1) = 5.75
        Var6K(2) = 6.65
        Var6K(3) = 7.42
        ' K(4) = 8.2 and K(5) = 9.22, so rounded weight 27 at exactly 50000 ft gives 8.2 - (8.2 -
        ' 9.22) * 0.5 = 8.71.
        Var6K(4) = 8.2
        Var6K(5) = 9.22
        ' From this column on, each exact 50000 ft branch returns 10.85. That holds whether it
        ' reads K directly or blends two equal neighbours, since V0 - (V0 - V1) * f reduces to V0
        ' when V0 equals V1.
        Var6K(6) = 10.85
        Var6K(7) = 10.85
        Var6K(8) = 10.85
        Var6K(9) = 10.85
        ' Column 9 also drops from row J to row K (10.9 to 10.85), while columns 0 to 8 all rise
        ' from J to K. The top band is therefore not increasing with altitude at every weight.
        Var6K(10) = 10.85

        ' Assigning the Double quotient back to an Integer rounds to the nearest whole thousand,
        ' with ties going to the even number. For example, 19400 becomes 19, 19600 becomes 20,
        ' 18500 becomes 18, 19500 becomes 20 and 17500 becomes 18. Every comparison below works in
        ' these thousands. The parameter is ByVal, so the caller's value is untouched.
        GrossWeight = GrossWeight / 1000

        'Find Cruise Ft Factor from table
        If CruiseAlt = 0 Then
            ' At altitude 0 the result is zero, which matches row A.
            TempFuelIndex = 0.0
        ElseIf CruiseAlt > 0 And CruiseAlt < 5000 Then
            ' Example: 2500 ft gives (2500 - 0) / 5000 = 0.5. Integer / Integer yields a Double in
            ' VB, so the fraction is not truncated.
            CAltFactor = (CruiseAlt - 0) / 5000
            ' CAltFactor is set once per band, before this ladder, so every weight branch in the
            ' band uses the same fraction. The ladder tries rounded weights in ascending order and
            ' the first match wins. A weight that rounds under 18 passes every test, and the
            ' result stays 0.0.
            If GrossWeight = 18 Then
                ' At an exact column weight only altitude is blended. Example: 18000 lb at 2500 ft
                ' gives 0 + (0.8 - 0) * 0.5 = 0.4.
                TempFuelIndex = Var6A(0) + (Var6B(0) - Var6A(0)) * CAltFactor
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                ' Arguments are passed as: span start, span width 2, rounded weight, then the
                ' lower-row and upper-row values at the lower column, then the same pair at the
                ' upper column, then the altitude fraction. Every between-column call below
                ' follows this order. With integer weights, this branch only sees 19.
                TempFuelIndex = Interpolate(18, 2, GrossWeight, Var6A(0), Var6B(0), Var6A(1), Var6B(1), CAltFactor)
            ElseIf GrossWeight = 20 Then
                ' Rounded weight 20 covers 19500 to 20500 lb, since 19.5 and 20.5 both round to
                ' the even 20. At 1000 ft CAltFactor is 0.2, so the result is 0 + (0.9 - 0) * 0.2
                ' = 0.18.
                TempFuelIndex = Var6A(1) + (Var6B(1) - Var6A(1)) * CAltFactor
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                ' Only rounded weight 21 reaches this branch, which means gross weights 20501 to
                ' 21499 lb. 20500 and 21500 lb round to 20 and 22 and take the neighbouring column
                ' branches. The call passes A(1), B(1) for the 20000 lb column and A(2), B(2) for
                ' the 22000 lb column.
                TempFuelIndex = Interpolate(20, 2, GrossWeight, Var6A(1), Var6B(1), Var6A(2), Var6B(2), CAltFactor)
            ElseIf GrossWeight = 22 Then
                TempFuelIndex = Var6A(2) + (Var6B(2) - Var6A(2)) * CAltFactor
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                TempFuelIndex = Interpolate(22, 2, GrossWeight, Var6A(2), Var6B(2), Var6A(3), Var6B(3), CAltFactor)
            ElseIf GrossWeight = 24 Then
                ' 24000 lb at 3000 ft: CAltFactor = 3000 / 5000 = 0.6, and the result is 0 + (1.08
                ' - 0) * 0.6 = 0.648.
                TempFuelIndex = Var6A(3) + (Var6B(3) - Var6A(3)) * CAltFactor
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                TempFuelIndex = Interpolate(24, 2, GrossWeight, Var6A(3), Var6B(3), Var6A(4), Var6B(4), CAltFactor)
            ElseIf GrossWeight = 26 Then
                TempFuelIndex = Var6A(4) + (Var6B(4) - Var6A(4)) * CAltFactor
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                TempFuelIndex = Interpolate(26, 2, GrossWeight, Var6A(4), Var6B(4), Var6A(5), Var6B(5), CAltFactor)
            ElseIf GrossWeight = 28 Then
                ' 28000 lb at 1000 ft: CAltFactor = 0.2, and the result is 1.25 * 0.2 = 0.25.
                TempFuelIndex = Var6A(5) + (Var6B(5) - Var6A(5)) * CAltFactor
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                TempFuelIndex = Interpolate(28, 2, GrossWeight, Var6A(5), Var6B(5), Var6A(6), Var6B(6), CAltFactor)
            ElseIf GrossWeight = 30 Then
                TempFuelIndex = Var6A(6) + (Var6B(6) - Var6A(6)) * CAltFactor
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                TempFuelIndex = Interpolate(30, 2, GrossWeight, Var6A(6), Var6B(6), Var6A(7), Var6B(7), CAltFactor)
            ElseIf GrossWeight = 32 Then
                TempFuelIndex = Var6A(7) + (Var6B(7) - Var6A(7)) * CAltFactor
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                ' The span 32 to 34 pairs columns 7 and 8. Rounded weight 33, from 32501 to 33499
                ' lb, blends rows A and B at 32000 and 34000 lb.
                TempFuelIndex = Interpolate(32, 2, GrossWeight, Var6A(7), Var6B(7), Var6A(8), Var6B(8), CAltFactor)
            ElseIf GrossWeight = 34 Then
                TempFuelIndex = Var6A(8) + (Var6B(8) - Var6A(8)) * CAltFactor
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                TempFuelIndex = Interpolate(34, 2, GrossWeight, Var6A(8), Var6B(8), Var6A(9), Var6B(9), CAltFactor)
            ElseIf GrossWeight = 36 Then
                ' 36000 lb at 4999 ft, the highest altitude in this band: CAltFactor = 0.9998 and
                ' the result is 1.6 * 0.9998 = 1.59968, just under the exact 5000 ft value B(9) =
                ' 1.6.
                TempFuelIndex = Var6A(9) + (Var6B(9) - Var6A(9)) * CAltFactor
            ElseIf GrossWeight > 36 And GrossWeight < 38 Then
                ' This is the last in-table span, columns 9 and 10, for rounded weight 37 (gross
                ' weights 36501 to 37499 lb).
                TempFuelIndex = Interpolate(36, 2, GrossWeight, Var6A(9), Var6B(9), Var6A(10), Var6B(10), CAltFactor)
            ElseIf GrossWeight >= 38 Then
                ' From 38 up (any weight from 37500 lb) the last column is used as is. There is no
                ' extrapolation past the chart edge.
                TempFuelIndex = Var6A(10) + (Var6B(10) - Var6A(10)) * CAltFactor
            End If
        ElseIf CruiseAlt = 5000 Then
            'Find Cruise Ft Factor from table
            If GrossWeight = 18 Then
                ' At exactly 5000 ft only row B is read, with no altitude blending. Weights that
                ' round below 18 match no branch, so the result stays 0.0.
                TempFuelIndex = Var6B(0)
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                ' For weight 19 this gives (19 - 18) / 2 = 0.5. The same pattern repeats for 21,
                ' 23 and so on up to 37.
                f = (GrossWeight - 18) / 2
                ' V0 - (V0 - V1) * f equals V0 + (V1 - V0) * f. For example, 0.8 - (0.8 - 0.9) *
                ' 0.5 = 0.85.
                TempFuelIndex = Var6B(0) - (Var6B(0) - Var6B(1)) * f
            ElseIf GrossWeight = 20 Then
                ' At exactly 5000 ft, the 20000 lb figure 0.9 sits between the band results on
                ' either side: 0.9 * 0.9998 = 0.89982 at 4999 ft and 0.9 + (1.3 - 0.9) * 0.0002 =
                ' 0.90008 at 5001 ft.
                TempFuelIndex = Var6B(1)
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                ' f is reassigned just before each use, so no value left from another branch in
                ' the same call is ever read. Here it is (21 - 20) / 2 = 0.5 for the only rounded
                ' weight that reaches this branch.
                f = (GrossWeight - 20) / 2
                TempFuelIndex = Var6B(1) - (Var6B(1) - Var6B(2)) * f
            ElseIf GrossWeight = 22 Then
                TempFuelIndex = Var6B(2)
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                f = (GrossWeight - 22) / 2
                ' Rounded weight 23 at exactly 5000 ft: f = 0.5, and the result is 0.99 - (0.99 -
                ' 1.08) * 0.5 = 1.035.
                TempFuelIndex = Var6B(2) - (Var6B(2) - Var6B(3)) * f
            ElseIf GrossWeight = 24 Then
                TempFuelIndex = Var6B(3)
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                f = (GrossWeight - 24) / 2
                TempFuelIndex = Var6B(3) - (Var6B(3) - Var6B(4)) * f
            ElseIf GrossWeight = 26 Then
                TempFuelIndex = Var6B(4)
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                f = (GrossWeight - 26) / 2
                ' Rounded weight 27 at exactly 5000 ft: 1.18 - (1.18 - 1.25) * 0.5 = 1.215.
                TempFuelIndex = Var6B(4) - (Var6B(4) - Var6B(5)) * f
            ElseIf GrossWeight = 28 Then
                TempFuelIndex = Var6B(5)
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                f = (GrossWeight - 28) / 2
                TempFuelIndex = Var6B(5) - (Var6B(5) - Var6B(6)) * f
            ElseIf GrossWeight = 30 Then
                TempFuelIndex = Var6B(6)
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                f = (GrossWeight - 30) / 2
                ' Rounded weight 31 at exactly 5000 ft: 1.35 - (1.35 - 1.42) * 0.5 = 1.385.
                TempFuelIndex = Var6B(6) - (Var6B(6) - Var6B(7)) * f
            ElseIf GrossWeight = 32 Then
                TempFuelIndex = Var6B(7)
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                f = (GrossWeight - 32) / 2
                TempFuelIndex = Var6B(7) - (Var6B(7) - Var6B(8)) * f
            ElseIf GrossWeight = 34 Then
                TempFuelIndex = Var6B(8)
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                f = (GrossWeight - 34) / 2
                ' Rounded weight 35 at exactly 5000 ft: 1.52 - (1.52 - 1.6) * 0.5 = 1.56.
                TempFuelIndex = Var6B(8) - (Var6B(8) - Var6B(9)) * f
            ElseIf GrossWeight = 36 Then
                TempFuelIndex = Var6B(9)
            ElseIf GrossWeight > 36 And GrossWeight < 38 Then
                f = (GrossWeight - 36) / 2
                ' Rounded weight 37 (36501 to 37499 lb) at exactly 5000 ft: 1.6 - (1.6 - 1.7) *
                ' 0.5 = 1.65.
                TempFuelIndex = Var6B(9) - (Var6B(9) - Var6B(10)) * f
            ElseIf GrossWeight >= 38 Then
                ' Any weight of 37500 lb or more gives 1.7 at 5000 ft.
                TempFuelIndex = Var6B(10)
            End If
        ElseIf CruiseAlt > 5000 And CruiseAlt < 10000 Then
            ' Example: 7500 ft gives (7500 - 5000) / 5000 = 0.5. At 5000 ft the fraction would be
            ' 0, which gives row B, so this band joins the exact-altitude branch without a jump.
            CAltFactor = (CruiseAlt - 5000) / 5000
            ' This ladder matches the lowest band, with row B as the lower edge and row C as the
            ' upper edge. The altitude tests use strict bounds, so the fraction runs from 0.0002
            ' at 5001 ft to 0.9998 at 9999 ft. The ten band ladders differ only in which two rows
            ' they read, so an edit to one needs the same edit in the others to keep them alike.
            If GrossWeight = 18 Then
                ' Example: 18000 lb at 7500 ft gives 0.8 + (1.01 - 0.8) * 0.5 = 0.905.
                TempFuelIndex = Var6B(0) + (Var6C(0) - Var6B(0)) * CAltFactor
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                ' For rounded weight 19, the call passes B(0) = 0.8 and C(0) = 1.01 for the 18000
                ' lb column, then B(1) = 0.9 and C(1) = 1.3 for the 20000 lb column, along with
                ' this band's altitude fraction.
                TempFuelIndex = Interpolate(18, 2, GrossWeight, Var6B(0), Var6C(0), Var6B(1), Var6C(1), CAltFactor)
            ElseIf GrossWeight = 20 Then
                TempFuelIndex = Var6B(1) + (Var6C(1) - Var6B(1)) * CAltFactor
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                TempFuelIndex = Interpolate(20, 2, GrossWeight, Var6B(1), Var6C(1), Var6B(2), Var6C(2), CAltFactor)
            ElseIf GrossWeight = 22 Then
                TempFuelIndex = Var6B(2) + (Var6C(2) - Var6B(2)) * CAltFactor
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                TempFuelIndex = Interpolate(22, 2, GrossWeight, Var6B(2), Var6C(2), Var6B(3), Var6C(3), CAltFactor)
            ElseIf GrossWeight = 24 Then
                ' Example: 24000 lb at 7500 ft gives 1.08 + (1.78 - 1.08) * 0.5 = 1.43.
                TempFuelIndex = Var6B(3) + (Var6C(3) - Var6B(3)) * CAltFactor
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                TempFuelIndex = Interpolate(24, 2, GrossWeight, Var6B(3), Var6C(3), Var6B(4), Var6C(4), CAltFactor)
            ElseIf GrossWeight = 26 Then
                ' 26000 lb at 6000 ft: CAltFactor = 0.2, and the result is 1.18 + (1.92 - 1.18) *
                ' 0.2 = 1.328.
                TempFuelIndex = Var6B(4) + (Var6C(4) - Var6B(4)) * CAltFactor
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                TempFuelIndex = Interpolate(26, 2, GrossWeight, Var6B(4), Var6C(4), Var6B(5), Var6C(5), CAltFactor)
            ElseIf GrossWeight = 28 Then
                TempFuelIndex = Var6B(5) + (Var6C(5) - Var6B(5)) * CAltFactor
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                TempFuelIndex = Interpolate(28, 2, GrossWeight, Var6B(5), Var6C(5), Var6B(6), Var6C(6), CAltFactor)
            ElseIf GrossWeight = 30 Then
                TempFuelIndex = Var6B(6) + (Var6C(6) - Var6B(6)) * CAltFactor
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                TempFuelIndex = Interpolate(30, 2, GrossWeight, Var6B(6), Var6C(6), Var6B(7), Var6C(7), CAltFactor)
            ElseIf GrossWeight = 32 Then
                ' 32000 lb at 9000 ft: CAltFactor = 0.8, and the result is 1.42 + (2.33 - 1.42) *
                ' 0.8 = 2.148.
                TempFuelIndex = Var6B(7) + (Var6C(7) - Var6B(7)) * CAltFactor
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                TempFuelIndex = Interpolate(32, 2, GrossWeight, Var6B(7), Var6C(7), Var6B(8), Var6C(8), CAltFactor)
            ElseIf GrossWeight = 34 Then
                TempFuelIndex = Var6B(8) + (Var6C(8) - Var6B(8)) * CAltFactor
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                TempFuelIndex = Interpolate(34, 2, GrossWeight, Var6B(8), Var6C(8), Var6B(9), Var6C(9), CAltFactor)
            ElseIf GrossWeight = 36 Then
                TempFuelIndex = Var6B(9) + (Var6C(9) - Var6B(9)) * CAltFactor
            ElseIf GrossWeight > 36 And GrossWeight < 38 Then
                TempFuelIndex = Interpolate(36, 2, GrossWeight, Var6B(9), Var6C(9), Var6B(10), Var6C(10), CAltFactor)
            ElseIf GrossWeight >= 38 Then
                ' Weights of 37500 lb and up at 7500 ft: 1.7 + (2.8 - 1.7) * 0.5 = 2.25.
                TempFuelIndex = Var6B(10) + (Var6C(10) - Var6B(10)) * CAltFactor
            End If
        ElseIf CruiseAlt = 10000 Then
            ' At exactly 10000 ft only row C is read.
            If GrossWeight = 18 Then
                ' At exactly 10000 ft, 18000 lb returns C(0) = 1.01. The neighbouring bands
                ' approach it from both sides, giving about 1.00996 at 9999 ft and about 1.01007
                ' at 10001 ft, so there is no visible jump at the row altitude.
                TempFuelIndex = Var6C(0)
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                f = (GrossWeight - 18) / 2
                ' Example: 21000 lb at 10000 ft gives f = 0.5, then 1.3 - (1.3 - 1.55) * 0.5 =
                ' 1.425.
                TempFuelIndex = Var6C(0) - (Var6C(0) - Var6C(1)) * f
            ElseIf GrossWeight = 20 Then
                ' Every gross weight from 19500 to 20500 lb rounds to 20 and gets 1.3 here.
                TempFuelIndex = Var6C(1)
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                f = (GrossWeight - 20) / 2
                TempFuelIndex = Var6C(1) - (Var6C(1) - Var6C(2)) * f
            ElseIf GrossWeight = 22 Then
                TempFuelIndex = Var6C(2)
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                f = (GrossWeight - 22) / 2
                ' Rounded weight 23 at exactly 10000 ft: f = 0.5, and the result is 1.55 - (1.55 -
                ' 1.78) * 0.5 = 1.665.
                TempFuelIndex = Var6C(2) - (Var6C(2) - Var6C(3)) * f
            ElseIf GrossWeight = 24 Then
                TempFuelIndex = Var6C(3)
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                f = (GrossWeight - 24) / 2
                TempFuelIndex = Var6C(3) - (Var6C(3) - Var6C(4)) * f
            ElseIf GrossWeight = 26 Then
                TempFuelIndex = Var6C(4)
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                f = (GrossWeight - 26) / 2
                TempFuelIndex = Var6C(4) - (Var6C(4) - Var6C(5)) * f
            ElseIf GrossWeight = 28 Then
                TempFuelIndex = Var6C(5)
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                f = (GrossWeight - 28) / 2
                TempFuelIndex = Var6C(5) - (Var6C(5) - Var6C(6)) * f
            ElseIf GrossWeight = 30 Then
                TempFuelIndex = Var6C(6)
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                f = (GrossWeight - 30) / 2
                ' Rounded weight 31 at exactly 10000 ft: 2.2 - (2.2 - 2.33) * 0.5 = 2.265.
                TempFuelIndex = Var6C(6) - (Var6C(6) - Var6C(7)) * f
            ElseIf GrossWeight = 32 Then
                TempFuelIndex = Var6C(7)
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                f = (GrossWeight - 32) / 2
                TempFuelIndex = Var6C(7) - (Var6C(7) - Var6C(8)) * f
            ElseIf GrossWeight = 34 Then
                TempFuelIndex = Var6C(8)
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                f = (GrossWeight - 34) / 2
                TempFuelIndex = Var6C(8) - (Var6C(8) - Var6C(9)) * f
            ElseIf GrossWeight = 36 Then
                TempFuelIndex = Var6C(9)
            ElseIf GrossWeight > 36 And GrossWeight < 38 Then
                f = (GrossWeight - 36) / 2
                ' Rounded weight 37 at exactly 10000 ft: 2.62 - (2.62 - 2.8) * 0.5 = 2.71.
                TempFuelIndex = Var6C(9) - (Var6C(9) - Var6C(10)) * f
            ElseIf GrossWeight >= 38 Then
                TempFuelIndex = Var6C(10)
            End If
        ElseIf CruiseAlt > 10000 And CruiseAlt < 15000 Then
            ' Example: 12500 ft gives 0.5.
            CAltFactor = (CruiseAlt - 10000) / 5000
            ' The band from 10001 to 14999 ft blends row C, the lower edge, with row D, the upper
            ' edge. It uses the same ladder as the band below, with every B replaced by C and
            ' every C by D.
            If GrossWeight = 18 Then
                ' At 14000 ft, CAltFactor = (14000 - 10000) / 5000 = 0.8, and 18000 lb gives 1.01
                ' + (1.35 - 1.01) * 0.8 = 1.282.
                TempFuelIndex = Var6C(0) + (Var6D(0) - Var6C(0)) * CAltFactor
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                ' Rounded weight 19 in this band pairs C(0) = 1.01 and D(0) = 1.35 at 18000 lb
                ' with C(1) = 1.3 and D(1) = 1.72 at 20000 lb.
                TempFuelIndex = Interpolate(18, 2, GrossWeight, Var6C(0), Var6D(0), Var6C(1), Var6D(1), CAltFactor)
            ElseIf GrossWeight = 20 Then
                TempFuelIndex = Var6C(1) + (Var6D(1) - Var6C(1)) * CAltFactor
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                TempFuelIndex = Interpolate(20, 2, GrossWeight, Var6C(1), Var6D(1), Var6C(2), Var6D(2), CAltFactor)
            ElseIf GrossWeight = 22 Then
                TempFuelIndex = Var6C(2) + (Var6D(2) - Var6C(2)) * CAltFactor
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                TempFuelIndex = Interpolate(22, 2, GrossWeight, Var6C(2), Var6D(2), Var6C(3), Var6D(3), CAltFactor)
            ElseIf GrossWeight = 24 Then
                ' Example: 24000 lb at 12500 ft gives 1.78 + (2.45 - 1.78) * 0.5 = 2.115.
                TempFuelIndex = Var6C(3) + (Var6D(3) - Var6C(3)) * CAltFactor
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                TempFuelIndex = Interpolate(24, 2, GrossWeight, Var6C(3), Var6D(3), Var6C(4), Var6D(4), CAltFactor)
            ElseIf GrossWeight = 26 Then
                TempFuelIndex = Var6C(4) + (Var6D(4) - Var6C(4)) * CAltFactor
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                TempFuelIndex = Interpolate(26, 2, GrossWeight, Var6C(4), Var6D(4), Var6C(5), Var6D(5), CAltFactor)
            ElseIf GrossWeight = 28 Then
                TempFuelIndex = Var6C(5) + (Var6D(5) - Var6C(5)) * CAltFactor
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                TempFuelIndex = Interpolate(28, 2, GrossWeight, Var6C(5), Var6D(5), Var6C(6), Var6D(6), CAltFactor)
            ElseIf GrossWeight = 30 Then
                TempFuelIndex = Var6C(6) + (Var6D(6) - Var6C(6)) * CAltFactor
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                TempFuelIndex = Interpolate(30, 2, GrossWeight, Var6C(6), Var6D(6), Var6C(7), Var6D(7), CAltFactor)
            ElseIf GrossWeight = 32 Then
                TempFuelIndex = Var6C(7) + (Var6D(7) - Var6C(7)) * CAltFactor
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                TempFuelIndex = Interpolate(32, 2, GrossWeight, Var6C(7), Var6D(7), Var6C(8), Var6D(8), CAltFactor)
            ElseIf GrossWeight = 34 Then
                TempFuelIndex = Var6C(8) + (Var6D(8) - Var6C(8)) * CAltFactor
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                TempFuelIndex = Interpolate(34, 2, GrossWeight, Var6C(8), Var6D(8), Var6C(9), Var6D(9), CAltFactor)
            ElseIf GrossWeight = 36 Then
                TempFuelIndex = Var6C(9) + (Var6D(9) - Var6C(9)) * CAltFactor
            ElseIf GrossWeight > 36 And GrossWeight < 38 Then
                TempFuelIndex = Interpolate(36, 2, GrossWeight, Var6C(9), Var6D(9), Var6C(10), Var6D(10), CAltFactor)
            ElseIf GrossWeight >= 38 Then
                ' Weights of 37500 lb or more at 12500 ft: 2.8 + (3.82 - 2.8) * 0.5 = 3.31.
                TempFuelIndex = Var6C(10) + (Var6D(10) - Var6C(10)) * CAltFactor
            End If
        ElseIf CruiseAlt = 15000 Then
            ' At exactly 15000 ft only row D is read.
            If GrossWeight = 18 Then
                ' At exactly 15000 ft, 18000 lb returns D(0) = 1.35, the value both neighbouring
                ' bands approach at this column.
                TempFuelIndex = Var6D(0)
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                f = (GrossWeight - 18) / 2
                ' Rounded weight 19 at exactly 15000 ft: f = 0.5, and the result is 1.35 - (1.35 -
                ' 1.72) * 0.5 = 1.535.
                TempFuelIndex = Var6D(0) - (Var6D(0) - Var6D(1)) * f
            ElseIf GrossWeight = 20 Then
                TempFuelIndex = Var6D(1)
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                f = (GrossWeight - 20) / 2
                TempFuelIndex = Var6D(1) - (Var6D(1) - Var6D(2)) * f
            ElseIf GrossWeight = 22 Then
                TempFuelIndex = Var6D(2)
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                f = (GrossWeight - 22) / 2
                TempFuelIndex = Var6D(2) - (Var6D(2) - Var6D(3)) * f
            ElseIf GrossWeight = 24 Then
                TempFuelIndex = Var6D(3)
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                f = (GrossWeight - 24) / 2
                ' Example: 25000 lb at 15000 ft gives 2.45 - (2.45 - 2.68) * 0.5 = 2.565.
                TempFuelIndex = Var6D(3) - (Var6D(3) - Var6D(4)) * f
            ElseIf GrossWeight = 26 Then
                TempFuelIndex = Var6D(4)
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                f = (GrossWeight - 26) / 2
                TempFuelIndex = Var6D(4) - (Var6D(4) - Var6D(5)) * f
            ElseIf GrossWeight = 28 Then
                TempFuelIndex = Var6D(5)
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                f = (GrossWeight - 28) / 2
                TempFuelIndex = Var6D(5) - (Var6D(5) - Var6D(6)) * f
            ElseIf GrossWeight = 30 Then
                TempFuelIndex = Var6D(6)
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                f = (GrossWeight - 30) / 2
                TempFuelIndex = Var6D(6) - (Var6D(6) - Var6D(7)) * f
            ElseIf GrossWeight = 32 Then
                TempFuelIndex = Var6D(7)
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                f = (GrossWeight - 32) / 2
                TempFuelIndex = Var6D(7) - (Var6D(7) - Var6D(8)) * f
            ElseIf GrossWeight = 34 Then
                TempFuelIndex = Var6D(8)
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                f = (GrossWeight - 34) / 2
                TempFuelIndex = Var6D(8) - (Var6D(8) - Var6D(9)) * f
            ElseIf GrossWeight = 36 Then
                TempFuelIndex = Var6D(9)
            ElseIf GrossWeight > 36 And GrossWeight < 38 Then
                f = (GrossWeight - 36) / 2
                TempFuelIndex = Var6D(9) - (Var6D(9) - Var6D(10)) * f
            ElseIf GrossWeight >= 38 Then
                ' At exactly 15000 ft, any weight of 37500 lb or more gives D(10) = 3.82.
                TempFuelIndex = Var6D(10)
            End If
        ElseIf CruiseAlt > 15000 And CruiseAlt < 20000 Then
            ' Example: 16000 ft gives (16000 - 15000) / 5000 = 0.2.
            CAltFactor = (CruiseAlt - 15000) / 5000
            ' The band from 15001 to 19999 ft blends row D, the lower edge, with row E, the upper
            ' edge. The fraction runs from 0.0002 to 0.9998.
            If GrossWeight = 18 Then
                ' 18000 lb at 16000 ft: 1.35 + (1.8 - 1.35) * 0.2 = 1.44.
                TempFuelIndex = Var6D(0) + (Var6E(0) - Var6D(0)) * CAltFactor
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                TempFuelIndex = Interpolate(18, 2, GrossWeight, Var6D(0), Var6E(0), Var6D(1), Var6E(1), CAltFactor)
            ElseIf GrossWeight = 20 Then
                TempFuelIndex = Var6D(1) + (Var6E(1) - Var6D(1)) * CAltFactor
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                TempFuelIndex = Interpolate(20, 2, GrossWeight, Var6D(1), Var6E(1), Var6D(2), Var6E(2), CAltFactor)
            ElseIf GrossWeight = 22 Then
                TempFuelIndex = Var6D(2) + (Var6E(2) - Var6D(2)) * CAltFactor
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                TempFuelIndex = Interpolate(22, 2, GrossWeight, Var6D(2), Var6E(2), Var6D(3), Var6E(3), CAltFactor)
            ElseIf GrossWeight = 24 Then
                TempFuelIndex = Var6D(3) + (Var6E(3) - Var6D(3)) * CAltFactor
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                ' Rounded weight 25 here passes D(3) = 2.45 and E(3) = 3.08 for 24000 lb, then
                ' D(4) = 2.68 and E(4) = 3.38 for 26000 lb.
                TempFuelIndex = Interpolate(24, 2, GrossWeight, Var6D(3), Var6E(3), Var6D(4), Var6E(4), CAltFactor)
            ElseIf GrossWeight = 26 Then
                TempFuelIndex = Var6D(4) + (Var6E(4) - Var6D(4)) * CAltFactor
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                TempFuelIndex = Interpolate(26, 2, GrossWeight, Var6D(4), Var6E(4), Var6D(5), Var6E(5), CAltFactor)
            ElseIf GrossWeight = 28 Then
                TempFuelIndex = Var6D(5) + (Var6E(5) - Var6D(5)) * CAltFactor
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                TempFuelIndex = Interpolate(28, 2, GrossWeight, Var6D(5), Var6E(5), Var6D(6), Var6E(6), CAltFactor)
            ElseIf GrossWeight = 30 Then
                ' Example: 30000 lb at 16000 ft gives 3.0 + (3.8 - 3.0) * 0.2 = 3.16.
                TempFuelIndex = Var6D(6) + (Var6E(6) - Var6D(6)) * CAltFactor
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                TempFuelIndex = Interpolate(30, 2, GrossWeight, Var6D(6), Var6E(6), Var6D(7), Var6E(7), CAltFactor)
            ElseIf GrossWeight = 32 Then
                TempFuelIndex = Var6D(7) + (Var6E(7) - Var6D(7)) * CAltFactor
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                TempFuelIndex = Interpolate(32, 2, GrossWeight, Var6D(7), Var6E(7), Var6D(8), Var6E(8), CAltFactor)
            ElseIf GrossWeight = 34 Then
                TempFuelIndex = Var6D(8) + (Var6E(8) - Var6D(8)) * CAltFactor
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                TempFuelIndex = Interpolate(34, 2, GrossWeight, Var6D(8), Var6E(8), Var6D(9), Var6E(9), CAltFactor)
            ElseIf GrossWeight = 36 Then
                TempFuelIndex = Var6D(9) + (Var6E(9) - Var6D(9)) * CAltFactor
            ElseIf GrossWeight > 36 And GrossWeight < 38 Then
                TempFuelIndex = Interpolate(36, 2, GrossWeight, Var6D(9), Var6E(9), Var6D(10), Var6E(10), CAltFactor)
            ElseIf GrossWeight >= 38 Then
                ' Heavy weights at 16000 ft: 3.82 + (4.88 - 3.82) * 0.2 = 4.032.
                TempFuelIndex = Var6D(10) + (Var6E(10) - Var6D(10)) * CAltFactor
            End If
        ElseIf CruiseAlt = 20000 Then
            ' At exactly 20000 ft only row E is read.
            If GrossWeight = 18 Then
                ' At exactly 20000 ft, 18000 lb returns E(0) = 1.8.
                TempFuelIndex = Var6E(0)
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                f = (GrossWeight - 18) / 2
                TempFuelIndex = Var6E(0) - (Var6E(0) - Var6E(1)) * f
            ElseIf GrossWeight = 20 Then
                TempFuelIndex = Var6E(1)
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                f = (GrossWeight - 20) / 2
                TempFuelIndex = Var6E(1) - (Var6E(1) - Var6E(2)) * f
            ElseIf GrossWeight = 22 Then
                TempFuelIndex = Var6E(2)
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                f = (GrossWeight - 22) / 2
                ' Rounded weight 23 at exactly 20000 ft: 2.7 - (2.7 - 3.08) * 0.5 = 2.89.
                TempFuelIndex = Var6E(2) - (Var6E(2) - Var6E(3)) * f
            ElseIf GrossWeight = 24 Then
                TempFuelIndex = Var6E(3)
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                f = (GrossWeight - 24) / 2
                TempFuelIndex = Var6E(3) - (Var6E(3) - Var6E(4)) * f
            ElseIf GrossWeight = 26 Then
                TempFuelIndex = Var6E(4)
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                f = (GrossWeight - 26) / 2
                TempFuelIndex = Var6E(4) - (Var6E(4) - Var6E(5)) * f
            ElseIf GrossWeight = 28 Then
                TempFuelIndex = Var6E(5)
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                f = (GrossWeight - 28) / 2
                TempFuelIndex = Var6E(5) - (Var6E(5) - Var6E(6)) * f
            ElseIf GrossWeight = 30 Then
                TempFuelIndex = Var6E(6)
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                f = (GrossWeight - 30) / 2
                TempFuelIndex = Var6E(6) - (Var6E(6) - Var6E(7)) * f
            ElseIf GrossWeight = 32 Then
                TempFuelIndex = Var6E(7)
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                f = (GrossWeight - 32) / 2
                TempFuelIndex = Var6E(7) - (Var6E(7) - Var6E(8)) * f
            ElseIf GrossWeight = 34 Then
                TempFuelIndex = Var6E(8)
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                f = (GrossWeight - 34) / 2
                TempFuelIndex = Var6E(8) - (Var6E(8) - Var6E(9)) * f
            ElseIf GrossWeight = 36 Then
                TempFuelIndex = Var6E(9)
            ElseIf GrossWeight > 36 And GrossWeight < 38 Then
                f = (GrossWeight - 36) / 2
                ' Example: 37000 lb at 20000 ft gives 4.6 - (4.6 - 4.88) * 0.5 = 4.74.
                TempFuelIndex = Var6E(9) - (Var6E(9) - Var6E(10)) * f
            ElseIf GrossWeight >= 38 Then
                TempFuelIndex = Var6E(10)
            End If
        ElseIf CruiseAlt > 20000 And CruiseAlt < 25000 Then
            ' Example: 22500 ft gives 0.5.
            CAltFactor = (CruiseAlt - 20000) / 5000
            ' The band from 20001 to 24999 ft blends row E, the lower edge, with row F, the upper
            ' edge.
            If GrossWeight = 18 Then
                ' 18000 lb at 22500 ft: 1.8 + (2.28 - 1.8) * 0.5 = 2.04.
                TempFuelIndex = Var6E(0) + (Var6F(0) - Var6E(0)) * CAltFactor
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                TempFuelIndex = Interpolate(18, 2, GrossWeight, Var6E(0), Var6F(0), Var6E(1), Var6F(1), CAltFactor)
            ElseIf GrossWeight = 20 Then
                TempFuelIndex = Var6E(1) + (Var6F(1) - Var6E(1)) * CAltFactor
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                TempFuelIndex = Interpolate(20, 2, GrossWeight, Var6E(1), Var6F(1), Var6E(2), Var6F(2), CAltFactor)
            ElseIf GrossWeight = 22 Then
                TempFuelIndex = Var6E(2) + (Var6F(2) - Var6E(2)) * CAltFactor
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                TempFuelIndex = Interpolate(22, 2, GrossWeight, Var6E(2), Var6F(2), Var6E(3), Var6F(3), CAltFactor)
            ElseIf GrossWeight = 24 Then
                TempFuelIndex = Var6E(3) + (Var6F(3) - Var6E(3)) * CAltFactor
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                TempFuelIndex = Interpolate(24, 2, GrossWeight, Var6E(3), Var6F(3), Var6E(4), Var6F(4), CAltFactor)
            ElseIf GrossWeight = 26 Then
                ' Example: 26000 lb at 22500 ft gives 3.38 + (4.02 - 3.38) * 0.5 = 3.70.
                TempFuelIndex = Var6E(4) + (Var6F(4) - Var6E(4)) * CAltFactor
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                TempFuelIndex = Interpolate(26, 2, GrossWeight, Var6E(4), Var6F(4), Var6E(5), Var6F(5), CAltFactor)
            ElseIf GrossWeight = 28 Then
                TempFuelIndex = Var6E(5) + (Var6F(5) - Var6E(5)) * CAltFactor
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                TempFuelIndex = Interpolate(28, 2, GrossWeight, Var6E(5), Var6F(5), Var6E(6), Var6F(6), CAltFactor)
            ElseIf GrossWeight = 30 Then
                TempFuelIndex = Var6E(6) + (Var6F(6) - Var6E(6)) * CAltFactor
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                TempFuelIndex = Interpolate(30, 2, GrossWeight, Var6E(6), Var6F(6), Var6E(7), Var6F(7), CAltFactor)
            ElseIf GrossWeight = 32 Then
                TempFuelIndex = Var6E(7) + (Var6F(7) - Var6E(7)) * CAltFactor
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                TempFuelIndex = Interpolate(32, 2, GrossWeight, Var6E(7), Var6F(7), Var6E(8), Var6F(8), CAltFactor)
            ElseIf GrossWeight = 34 Then
                TempFuelIndex = Var6E(8) + (Var6F(8) - Var6E(8)) * CAltFactor
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                TempFuelIndex = Interpolate(34, 2, GrossWeight, Var6E(8), Var6F(8), Var6E(9), Var6F(9), CAltFactor)
            ElseIf GrossWeight = 36 Then
                TempFuelIndex = Var6E(9) + (Var6F(9) - Var6E(9)) * CAltFactor
            ElseIf GrossWeight > 36 And GrossWeight < 38 Then
                TempFuelIndex = Interpolate(36, 2, GrossWeight, Var6E(9), Var6F(9), Var6E(10), Var6F(10), CAltFactor)
            ElseIf GrossWeight >= 38 Then
                ' Heavy weights at 22500 ft: 4.88 + (5.9 - 4.88) * 0.5 = 5.39.
                TempFuelIndex = Var6E(10) + (Var6F(10) - Var6E(10)) * CAltFactor
            End If
        ElseIf CruiseAlt = 25000 Then
            ' At exactly 25000 ft only row F is read.
            If GrossWeight = 18 Then
                ' At exactly 25000 ft, 18000 lb returns F(0) = 2.28.
                TempFuelIndex = Var6F(0)
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                f = (GrossWeight - 18) / 2
                TempFuelIndex = Var6F(0) - (Var6F(0) - Var6F(1)) * f
            ElseIf GrossWeight = 20 Then
                TempFuelIndex = Var6F(1)
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                f = (GrossWeight - 20) / 2
                TempFuelIndex = Var6F(1) - (Var6F(1) - Var6F(2)) * f
            ElseIf GrossWeight = 22 Then
                TempFuelIndex = Var6F(2)
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                f = (GrossWeight - 22) / 2
                ' Rounded weight 23 at exactly 25000 ft: 3.3 - (3.3 - 3.7) * 0.5 = 3.5.
                TempFuelIndex = Var6F(2) - (Var6F(2) - Var6F(3)) * f
            ElseIf GrossWeight = 24 Then
                TempFuelIndex = Var6F(3)
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                f = (GrossWeight - 24) / 2
                TempFuelIndex = Var6F(3) - (Var6F(3) - Var6F(4)) * f
            ElseIf GrossWeight = 26 Then
                TempFuelIndex = Var6F(4)
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                f = (GrossWeight - 26) / 2
                TempFuelIndex = Var6F(4) - (Var6F(4) - Var6F(5)) * f
            ElseIf GrossWeight = 28 Then
                TempFuelIndex = Var6F(5)
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                f = (GrossWeight - 28) / 2
                ' Example: 29000 lb at 25000 ft gives 4.35 - (4.35 - 4.61) * 0.5 = 4.48.
                TempFuelIndex = Var6F(5) - (Var6F(5) - Var6F(6)) * f
            ElseIf GrossWeight = 30 Then
                TempFuelIndex = Var6F(6)
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                f = (GrossWeight - 30) / 2
                TempFuelIndex = Var6F(6) - (Var6F(6) - Var6F(7)) * f
            ElseIf GrossWeight = 32 Then
                TempFuelIndex = Var6F(7)
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                f = (GrossWeight - 32) / 2
                TempFuelIndex = Var6F(7) - (Var6F(7) - Var6F(8)) * f
            ElseIf GrossWeight = 34 Then
                TempFuelIndex = Var6F(8)
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                f = (GrossWeight - 34) / 2
                TempFuelIndex = Var6F(8) - (Var6F(8) - Var6F(9)) * f
            ElseIf GrossWeight = 36 Then
                TempFuelIndex = Var6F(9)
            ElseIf GrossWeight > 36 And GrossWeight < 38 Then
                f = (GrossWeight - 36) / 2
                TempFuelIndex = Var6F(9) - (Var6F(9) - Var6F(10)) * f
            ElseIf GrossWeight >= 38 Then
                TempFuelIndex = Var6F(10)
            End If
        ElseIf CruiseAlt > 25000 And CruiseAlt < 30000 Then
            ' Example: 27000 ft gives (27000 - 25000) / 5000 = 0.4.
            CAltFactor = (CruiseAlt - 25000) / 5000
            ' The band from 25001 to 29999 ft blends row F, the lower edge, with row G, the upper
            ' edge.
            If GrossWeight = 18 Then
                ' 18000 lb at 27000 ft: 2.28 + (2.72 - 2.28) * 0.4 = 2.456.
                TempFuelIndex = Var6F(0) + (Var6G(0) - Var6F(0)) * CAltFactor
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                TempFuelIndex = Interpolate(18, 2, GrossWeight, Var6F(0), Var6G(0), Var6F(1), Var6G(1), CAltFactor)
            ElseIf GrossWeight = 20 Then
                ' Example: 20000 lb at 27000 ft gives 2.8 + (3.3 - 2.8) * 0.4 = 3.0.
                TempFuelIndex = Var6F(1) + (Var6G(1) - Var6F(1)) * CAltFactor
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                TempFuelIndex = Interpolate(20, 2, GrossWeight, Var6F(1), Var6G(1), Var6F(2), Var6G(2), CAltFactor)
            ElseIf GrossWeight = 22 Then
                TempFuelIndex = Var6F(2) + (Var6G(2) - Var6F(2)) * CAltFactor
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                TempFuelIndex = Interpolate(22, 2, GrossWeight, Var6F(2), Var6G(2), Var6F(3), Var6G(3), CAltFactor)
            ElseIf GrossWeight = 24 Then
                TempFuelIndex = Var6F(3) + (Var6G(3) - Var6F(3)) * CAltFactor
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                TempFuelIndex = Interpolate(24, 2, GrossWeight, Var6F(3), Var6G(3), Var6F(4), Var6G(4), CAltFactor)
            ElseIf GrossWeight = 26 Then
                TempFuelIndex = Var6F(4) + (Var6G(4) - Var6F(4)) * CAltFactor
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                TempFuelIndex = Interpolate(26, 2, GrossWeight, Var6F(4), Var6G(4), Var6F(5), Var6G(5), CAltFactor)
            ElseIf GrossWeight = 28 Then
                TempFuelIndex = Var6F(5) + (Var6G(5) - Var6F(5)) * CAltFactor
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                TempFuelIndex = Interpolate(28, 2, GrossWeight, Var6F(5), Var6G(5), Var6F(6), Var6G(6), CAltFactor)
            ElseIf GrossWeight = 30 Then
                TempFuelIndex = Var6F(6) + (Var6G(6) - Var6F(6)) * CAltFactor
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                TempFuelIndex = Interpolate(30, 2, GrossWeight, Var6F(6), Var6G(6), Var6F(7), Var6G(7), CAltFactor)
            ElseIf GrossWeight = 32 Then
                TempFuelIndex = Var6F(7) + (Var6G(7) - Var6F(7)) * CAltFactor
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                TempFuelIndex = Interpolate(32, 2, GrossWeight, Var6F(7), Var6G(7), Var6F(8), Var6G(8), CAltFactor)
            ElseIf GrossWeight = 34 Then
                TempFuelIndex = Var6F(8) + (Var6G(8) - Var6F(8)) * CAltFactor
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                TempFuelIndex = Interpolate(34, 2, GrossWeight, Var6F(8), Var6G(8), Var6F(9), Var6G(9), CAltFactor)
            ElseIf GrossWeight = 36 Then
                TempFuelIndex = Var6F(9) + (Var6G(9) - Var6F(9)) * CAltFactor
            ElseIf GrossWeight > 36 And GrossWeight < 38 Then
                TempFuelIndex = Interpolate(36, 2, GrossWeight, Var6F(9), Var6G(9), Var6F(10), Var6G(10), CAltFactor)
            ElseIf GrossWeight >= 38 Then
                ' Heavy weights at 27000 ft: 5.9 + (7.0 - 5.9) * 0.4 = 6.34.
                TempFuelIndex = Var6F(10) + (Var6G(10) - Var6F(10)) * CAltFactor
            End If
        ElseIf CruiseAlt = 30000 Then
            ' At exactly 30000 ft only row G is read.
            If GrossWeight = 18 Then
                ' At exactly 30000 ft, 18000 lb returns G(0) = 2.72.
                TempFuelIndex = Var6G(0)
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                f = (GrossWeight - 18) / 2
                TempFuelIndex = Var6G(0) - (Var6G(0) - Var6G(1)) * f
            ElseIf GrossWeight = 20 Then
                TempFuelIndex = Var6G(1)
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                f = (GrossWeight - 20) / 2
                TempFuelIndex = Var6G(1) - (Var6G(1) - Var6G(2)) * f
            ElseIf GrossWeight = 22 Then
                TempFuelIndex = Var6G(2)
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                f = (GrossWeight - 22) / 2
                ' Example: 23000 lb at 30000 ft gives 3.83 - (3.83 - 4.3) * 0.5 = 4.065.
                TempFuelIndex = Var6G(2) - (Var6G(2) - Var6G(3)) * f
            ElseIf GrossWeight = 24 Then
                TempFuelIndex = Var6G(3)
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                f = (GrossWeight - 24) / 2
                TempFuelIndex = Var6G(3) - (Var6G(3) - Var6G(4)) * f
            ElseIf GrossWeight = 26 Then
                TempFuelIndex = Var6G(4)
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                f = (GrossWeight - 26) / 2
                TempFuelIndex = Var6G(4) - (Var6G(4) - Var6G(5)) * f
            ElseIf GrossWeight = 28 Then
                TempFuelIndex = Var6G(5)
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                f = (GrossWeight - 28) / 2
                TempFuelIndex = Var6G(5) - (Var6G(5) - Var6G(6)) * f
            ElseIf GrossWeight = 30 Then
                TempFuelIndex = Var6G(6)
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                f = (GrossWeight - 30) / 2
                ' Rounded weight 31 at exactly 30000 ft: 5.4 - (5.4 - 5.75) * 0.5 = 5.575.
                TempFuelIndex = Var6G(6) - (Var6G(6) - Var6G(7)) * f
            ElseIf GrossWeight = 32 Then
                TempFuelIndex = Var6G(7)
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                f = (GrossWeight - 32) / 2
                TempFuelIndex = Var6G(7) - (Var6G(7) - Var6G(8)) * f
            ElseIf GrossWeight = 34 Then
                TempFuelIndex = Var6G(8)
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                f = (GrossWeight - 34) / 2
                TempFuelIndex = Var6G(8) - (Var6G(8) - Var6G(9)) * f
            ElseIf GrossWeight = 36 Then
                TempFuelIndex = Var6G(9)
            ElseIf GrossWeight > 36 And GrossWeight < 38 Then
                f = (GrossWeight - 36) / 2
                TempFuelIndex = Var6G(9) - (Var6G(9) - Var6G(10)) * f
            ElseIf GrossWeight >= 38 Then
                TempFuelIndex = Var6G(10)
            End If
        ElseIf CruiseAlt > 30000 And CruiseAlt < 35000 Then
            ' Example: 31000 ft gives 0.2.
            CAltFactor = (CruiseAlt - 30000) / 5000
            ' The band from 30001 to 34999 ft blends row G, the lower edge, with row H, the upper
            ' edge.
            If GrossWeight = 18 Then
                ' 18000 lb at 31000 ft: 2.72 + (3.19 - 2.72) * 0.2 = 2.814.
                TempFuelIndex = Var6G(0) + (Var6H(0) - Var6G(0)) * CAltFactor
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                TempFuelIndex = Interpolate(18, 2, GrossWeight, Var6G(0), Var6H(0), Var6G(1), Var6H(1), CAltFactor)
            ElseIf GrossWeight = 20 Then
                TempFuelIndex = Var6G(1) + (Var6H(1) - Var6G(1)) * CAltFactor
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                TempFuelIndex = Interpolate(20, 2, GrossWeight, Var6G(1), Var6H(1), Var6G(2), Var6H(2), CAltFactor)
            ElseIf GrossWeight = 22 Then
                TempFuelIndex = Var6G(2) + (Var6H(2) - Var6G(2)) * CAltFactor
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                TempFuelIndex = Interpolate(22, 2, GrossWeight, Var6G(2), Var6H(2), Var6G(3), Var6H(3), CAltFactor)
            ElseIf GrossWeight = 24 Then
                TempFuelIndex = Var6G(3) + (Var6H(3) - Var6G(3)) * CAltFactor
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                TempFuelIndex = Interpolate(24, 2, GrossWeight, Var6G(3), Var6H(3), Var6G(4), Var6H(4), CAltFactor)
            ElseIf GrossWeight = 26 Then
                TempFuelIndex = Var6G(4) + (Var6H(4) - Var6G(4)) * CAltFactor
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                TempFuelIndex = Interpolate(26, 2, GrossWeight, Var6G(4), Var6H(4), Var6G(5), Var6H(5), CAltFactor)
            ElseIf GrossWeight = 28 Then
                TempFuelIndex = Var6G(5) + (Var6H(5) - Var6G(5)) * CAltFactor
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                TempFuelIndex = Interpolate(28, 2, GrossWeight, Var6G(5), Var6H(5), Var6G(6), Var6H(6), CAltFactor)
            ElseIf GrossWeight = 30 Then
                TempFuelIndex = Var6G(6) + (Var6H(6) - Var6G(6)) * CAltFactor
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                TempFuelIndex = Interpolate(30, 2, GrossWeight, Var6G(6), Var6H(6), Var6G(7), Var6H(7), CAltFactor)
            ElseIf GrossWeight = 32 Then
                TempFuelIndex = Var6G(7) + (Var6H(7) - Var6G(7)) * CAltFactor
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                TempFuelIndex = Interpolate(32, 2, GrossWeight, Var6G(7), Var6H(7), Var6G(8), Var6H(8), CAltFactor)
            ElseIf GrossWeight = 34 Then
                TempFuelIndex = Var6G(8) + (Var6H(8) - Var6G(8)) * CAltFactor
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                TempFuelIndex = Interpolate(34, 2, GrossWeight, Var6G(8), Var6H(8), Var6G(9), Var6H(9), CAltFactor)
            ElseIf GrossWeight = 36 Then
                ' Example: 36000 lb at 31000 ft gives 6.58 + (7.59 - 6.58) * 0.2 = 6.782.
                TempFuelIndex = Var6G(9) + (Var6H(9) - Var6G(9)) * CAltFactor
            ElseIf GrossWeight > 36 And GrossWeight < 38 Then
                TempFuelIndex = Interpolate(36, 2, GrossWeight, Var6G(9), Var6H(9), Var6G(10), Var6H(10), CAltFactor)
            ElseIf GrossWeight >= 38 Then
                ' Heavy weights at 31000 ft: 7.0 + (8.1 - 7.0) * 0.2 = 7.22.
                TempFuelIndex = Var6G(10) + (Var6H(10) - Var6G(10)) * CAltFactor
            End If
        ElseIf CruiseAlt = 35000 Then
            ' At exactly 35000 ft only row H is read.
            If GrossWeight = 18 Then
                ' At exactly 35000 ft, 18000 lb returns H(0) = 3.19.
                TempFuelIndex = Var6H(0)
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                f = (GrossWeight - 18) / 2
                TempFuelIndex = Var6H(0) - (Var6H(0) - Var6H(1)) * f
            ElseIf GrossWeight = 20 Then
                TempFuelIndex = Var6H(1)
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                f = (GrossWeight - 20) / 2
                TempFuelIndex = Var6H(1) - (Var6H(1) - Var6H(2)) * f
            ElseIf GrossWeight = 22 Then
                TempFuelIndex = Var6H(2)
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                f = (GrossWeight - 22) / 2
                TempFuelIndex = Var6H(2) - (Var6H(2) - Var6H(3)) * f
            ElseIf GrossWeight = 24 Then
                TempFuelIndex = Var6H(3)
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                f = (GrossWeight - 24) / 2
                TempFuelIndex = Var6H(3) - (Var6H(3) - Var6H(4)) * f
            ElseIf GrossWeight = 26 Then
                TempFuelIndex = Var6H(4)
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                f = (GrossWeight - 26) / 2
                ' Rounded weight 27 at exactly 35000 ft: 5.4 - (5.4 - 5.8) * 0.5 = 5.6.
                TempFuelIndex = Var6H(4) - (Var6H(4) - Var6H(5)) * f
            ElseIf GrossWeight = 28 Then
                TempFuelIndex = Var6H(5)
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                f = (GrossWeight - 28) / 2
                TempFuelIndex = Var6H(5) - (Var6H(5) - Var6H(6)) * f
            ElseIf GrossWeight = 30 Then
                TempFuelIndex = Var6H(6)
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                f = (GrossWeight - 30) / 2
                TempFuelIndex = Var6H(6) - (Var6H(6) - Var6H(7)) * f
            ElseIf GrossWeight = 32 Then
                TempFuelIndex = Var6H(7)
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                f = (GrossWeight - 32) / 2
                ' Example: 33000 lb at 35000 ft gives 6.62 - (6.62 - 7.1) * 0.5 = 6.86.
                TempFuelIndex = Var6H(7) - (Var6H(7) - Var6H(8)) * f
            ElseIf GrossWeight = 34 Then
                TempFuelIndex = Var6H(8)
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                f = (GrossWeight - 34) / 2
                TempFuelIndex = Var6H(8) - (Var6H(8) - Var6H(9)) * f
            ElseIf GrossWeight = 36 Then
                TempFuelIndex = Var6H(9)
            ElseIf GrossWeight > 36 And GrossWeight < 38 Then
                f = (GrossWeight - 36) / 2
                TempFuelIndex = Var6H(9) - (Var6H(9) - Var6H(10)) * f
            ElseIf GrossWeight >= 38 Then
                TempFuelIndex = Var6H(10)
            End If
        ElseIf CruiseAlt > 35000 And CruiseAlt < 40000 Then
            ' Example: 37500 ft gives 0.5.
            CAltFactor = (CruiseAlt - 35000) / 5000
            ' The band from 35001 to 39999 ft blends row H, the lower edge, with row I, the upper
            ' edge.
            If GrossWeight = 18 Then
                ' 18000 lb at 37500 ft: 3.19 + (3.68 - 3.19) * 0.5 = 3.435.
                TempFuelIndex = Var6H(0) + (Var6I(0) - Var6H(0)) * CAltFactor
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                TempFuelIndex = Interpolate(18, 2, GrossWeight, Var6H(0), Var6I(0), Var6H(1), Var6I(1), CAltFactor)
            ElseIf GrossWeight = 20 Then
                TempFuelIndex = Var6H(1) + (Var6I(1) - Var6H(1)) * CAltFactor
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                TempFuelIndex = Interpolate(20, 2, GrossWeight, Var6H(1), Var6I(1), Var6H(2), Var6I(2), CAltFactor)
            ElseIf GrossWeight = 22 Then
                TempFuelIndex = Var6H(2) + (Var6I(2) - Var6H(2)) * CAltFactor
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                TempFuelIndex = Interpolate(22, 2, GrossWeight, Var6H(2), Var6I(2), Var6H(3), Var6I(3), CAltFactor)
            ElseIf GrossWeight = 24 Then
                TempFuelIndex = Var6H(3) + (Var6I(3) - Var6H(3)) * CAltFactor
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                TempFuelIndex = Interpolate(24, 2, GrossWeight, Var6H(3), Var6I(3), Var6H(4), Var6I(4), CAltFactor)
            ElseIf GrossWeight = 26 Then
                TempFuelIndex = Var6H(4) + (Var6I(4) - Var6H(4)) * CAltFactor
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                TempFuelIndex = Interpolate(26, 2, GrossWeight, Var6H(4), Var6I(4), Var6H(5), Var6I(5), CAltFactor)
            ElseIf GrossWeight = 28 Then
                ' Example: 28000 lb at 37500 ft gives 5.8 + (6.68 - 5.8) * 0.5 = 6.24.
                TempFuelIndex = Var6H(5) + (Var6I(5) - Var6H(5)) * CAltFactor
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                TempFuelIndex = Interpolate(28, 2, GrossWeight, Var6H(5), Var6I(5), Var6H(6), Var6I(6), CAltFactor)
            ElseIf GrossWeight = 30 Then
                TempFuelIndex = Var6H(6) + (Var6I(6) - Var6H(6)) * CAltFactor
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                TempFuelIndex = Interpolate(30, 2, GrossWeight, Var6H(6), Var6I(6), Var6H(7), Var6I(7), CAltFactor)
            ElseIf GrossWeight = 32 Then
                TempFuelIndex = Var6H(7) + (Var6I(7) - Var6H(7)) * CAltFactor
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                TempFuelIndex = Interpolate(32, 2, GrossWeight, Var6H(7), Var6I(7), Var6H(8), Var6I(8), CAltFactor)
            ElseIf GrossWeight = 34 Then
                TempFuelIndex = Var6H(8) + (Var6I(8) - Var6H(8)) * CAltFactor
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                TempFuelIndex = Interpolate(34, 2, GrossWeight, Var6H(8), Var6I(8), Var6H(9), Var6I(9), CAltFactor)
            ElseIf GrossWeight = 36 Then
                TempFuelIndex = Var6H(9) + (Var6I(9) - Var6H(9)) * CAltFactor
            ElseIf GrossWeight > 36 And GrossWeight < 38 Then
                TempFuelIndex = Interpolate(36, 2, GrossWeight, Var6H(9), Var6I(9), Var6H(10), Var6I(10), CAltFactor)
            ElseIf GrossWeight >= 38 Then
                ' Heavy weights at 37500 ft: 8.1 + (9.5 - 8.1) * 0.5 = 8.8.
                TempFuelIndex = Var6H(10) + (Var6I(10) - Var6H(10)) * CAltFactor
            End If
        ElseIf CruiseAlt = 40000 Then
            If GrossWeight = 18 Then
                ' 18000 lb at 40000 ft returns I(0) = 3.68.
                TempFuelIndex = Var6I(0)
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                f = (GrossWeight - 18) / 2
                TempFuelIndex = Var6I(0) - (Var6I(0) - Var6I(1)) * f
            ElseIf GrossWeight = 20 Then
                TempFuelIndex = Var6I(1)
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                f = (GrossWeight - 20) / 2
                TempFuelIndex = Var6I(1) - (Var6I(1) - Var6I(2)) * f
            ElseIf GrossWeight = 22 Then
                TempFuelIndex = Var6I(2)
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                f = (GrossWeight - 22) / 2
                TempFuelIndex = Var6I(2) - (Var6I(2) - Var6I(3)) * f
            ElseIf GrossWeight = 24 Then
                TempFuelIndex = Var6I(3)
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                f = (GrossWeight - 24) / 2
                TempFuelIndex = Var6I(3) - (Var6I(3) - Var6I(4)) * f
            ElseIf GrossWeight = 26 Then
                TempFuelIndex = Var6I(4)
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                f = (GrossWeight - 26) / 2
                ' Example: 27000 lb at 40000 ft gives 6.18 - (6.18 - 6.68) * 0.5 = 6.43.
                TempFuelIndex = Var6I(4) - (Var6I(4) - Var6I(5)) * f
            ElseIf GrossWeight = 28 Then
                TempFuelIndex = Var6I(5)
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                f = (GrossWeight - 28) / 2
                TempFuelIndex = Var6I(5) - (Var6I(5) - Var6I(6)) * f
            ElseIf GrossWeight = 30 Then
                TempFuelIndex = Var6I(6)
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                f = (GrossWeight - 30) / 2
                TempFuelIndex = Var6I(6) - (Var6I(6) - Var6I(7)) * f
            ElseIf GrossWeight = 32 Then
                TempFuelIndex = Var6I(7)
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                f = (GrossWeight - 32) / 2
                TempFuelIndex = Var6I(7) - (Var6I(7) - Var6I(8)) * f
            ElseIf GrossWeight = 34 Then
                TempFuelIndex = Var6I(8)
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                f = (GrossWeight - 34) / 2
                TempFuelIndex = Var6I(8) - (Var6I(8) - Var6I(9)) * f
            ElseIf GrossWeight = 36 Then
                TempFuelIndex = Var6I(9)
            ElseIf GrossWeight > 36 And GrossWeight < 38 Then
                f = (GrossWeight - 36) / 2
                TempFuelIndex = Var6I(9) - (Var6I(9) - Var6I(10)) * f
            ElseIf GrossWeight >= 38 Then
                ' Any weight of 37500 lb or more at exactly 40000 ft gives 9.5.
                TempFuelIndex = Var6I(10)
            End If
        ElseIf CruiseAlt > 40000 And CruiseAlt < 45000 Then
            ' Example: 44000 ft gives (44000 - 40000) / 5000 = 0.8.
            CAltFactor = (CruiseAlt - 40000) / 5000
            ' The band from 40001 to 44999 ft blends row I, the lower edge, with row J, the upper
            ' edge. It has the widest row gap at the heavy end, so results there change fastest
            ' with altitude.
            If GrossWeight = 18 Then
                ' 18000 lb at 44000 ft: 3.68 + (4.22 - 3.68) * 0.8 = 4.112.
                TempFuelIndex = Var6I(0) + (Var6J(0) - Var6I(0)) * CAltFactor
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                TempFuelIndex = Interpolate(18, 2, GrossWeight, Var6I(0), Var6J(0), Var6I(1), Var6J(1), CAltFactor)
            ElseIf GrossWeight = 20 Then
                TempFuelIndex = Var6I(1) + (Var6J(1) - Var6I(1)) * CAltFactor
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                TempFuelIndex = Interpolate(20, 2, GrossWeight, Var6I(1), Var6J(1), Var6I(2), Var6J(2), CAltFactor)
            ElseIf GrossWeight = 22 Then
                ' Example: 22000 lb at 44000 ft gives 5.02 + (5.7 - 5.02) * 0.8 = 5.564.
                TempFuelIndex = Var6I(2) + (Var6J(2) - Var6I(2)) * CAltFactor
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                TempFuelIndex = Interpolate(22, 2, GrossWeight, Var6I(2), Var6J(2), Var6I(3), Var6J(3), CAltFactor)
            ElseIf GrossWeight = 24 Then
                TempFuelIndex = Var6I(3) + (Var6J(3) - Var6I(3)) * CAltFactor
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                TempFuelIndex = Interpolate(24, 2, GrossWeight, Var6I(3), Var6J(3), Var6I(4), Var6J(4), CAltFactor)
            ElseIf GrossWeight = 26 Then
                TempFuelIndex = Var6I(4) + (Var6J(4) - Var6I(4)) * CAltFactor
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                TempFuelIndex = Interpolate(26, 2, GrossWeight, Var6I(4), Var6J(4), Var6I(5), Var6J(5), CAltFactor)
            ElseIf GrossWeight = 28 Then
                TempFuelIndex = Var6I(5) + (Var6J(5) - Var6I(5)) * CAltFactor
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                TempFuelIndex = Interpolate(28, 2, GrossWeight, Var6I(5), Var6J(5), Var6I(6), Var6J(6), CAltFactor)
            ElseIf GrossWeight = 30 Then
                TempFuelIndex = Var6I(6) + (Var6J(6) - Var6I(6)) * CAltFactor
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                TempFuelIndex = Interpolate(30, 2, GrossWeight, Var6I(6), Var6J(6), Var6I(7), Var6J(7), CAltFactor)
            ElseIf GrossWeight = 32 Then
                TempFuelIndex = Var6I(7) + (Var6J(7) - Var6I(7)) * CAltFactor
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                TempFuelIndex = Interpolate(32, 2, GrossWeight, Var6I(7), Var6J(7), Var6I(8), Var6J(8), CAltFactor)
            ElseIf GrossWeight = 34 Then
                TempFuelIndex = Var6I(8) + (Var6J(8) - Var6I(8)) * CAltFactor
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                TempFuelIndex = Interpolate(34, 2, GrossWeight, Var6I(8), Var6J(8), Var6I(9), Var6J(9), CAltFactor)
            ElseIf GrossWeight = 36 Then
                TempFuelIndex = Var6I(9) + (Var6J(9) - Var6I(9)) * CAltFactor
            ElseIf GrossWeight > 36 And GrossWeight < 38 Then
                TempFuelIndex = Interpolate(36, 2, GrossWeight, Var6I(9), Var6J(9), Var6I(10), Var6J(10), CAltFactor)
            ElseIf GrossWeight >= 38 Then
                ' Heavy weights at 44000 ft: 9.5 + (12.0 - 9.5) * 0.8 = 11.5.
                TempFuelIndex = Var6I(10) + (Var6J(10) - Var6I(10)) * CAltFactor
            End If
        ElseIf CruiseAlt = 45000 Then
            ' At exactly 45000 ft only row J is read.
            If GrossWeight = 18 Then
                ' At exactly 45000 ft, 18000 lb returns J(0) = 4.22.
                TempFuelIndex = Var6J(0)
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                f = (GrossWeight - 18) / 2
                TempFuelIndex = Var6J(0) - (Var6J(0) - Var6J(1)) * f
            ElseIf GrossWeight = 20 Then
                TempFuelIndex = Var6J(1)
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                f = (GrossWeight - 20) / 2
                TempFuelIndex = Var6J(1) - (Var6J(1) - Var6J(2)) * f
            ElseIf GrossWeight = 22 Then
                TempFuelIndex = Var6J(2)
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                f = (GrossWeight - 22) / 2
                TempFuelIndex = Var6J(2) - (Var6J(2) - Var6J(3)) * f
            ElseIf GrossWeight = 24 Then
                TempFuelIndex = Var6J(3)
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                f = (GrossWeight - 24) / 2
                TempFuelIndex = Var6J(3) - (Var6J(3) - Var6J(4)) * f
            ElseIf GrossWeight = 26 Then
                TempFuelIndex = Var6J(4)
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                f = (GrossWeight - 26) / 2
                ' Rounded weight 27 at exactly 45000 ft: 7.08 - (7.08 - 7.7) * 0.5 = 7.39.
                TempFuelIndex = Var6J(4) - (Var6J(4) - Var6J(5)) * f
            ElseIf GrossWeight = 28 Then
                TempFuelIndex = Var6J(5)
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                f = (GrossWeight - 28) / 2
                TempFuelIndex = Var6J(5) - (Var6J(5) - Var6J(6)) * f
            ElseIf GrossWeight = 30 Then
                TempFuelIndex = Var6J(6)
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                f = (GrossWeight - 30) / 2
                TempFuelIndex = Var6J(6) - (Var6J(6) - Var6J(7)) * f
            ElseIf GrossWeight = 32 Then
                TempFuelIndex = Var6J(7)
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                f = (GrossWeight - 32) / 2
                TempFuelIndex = Var6J(7) - (Var6J(7) - Var6J(8)) * f
            ElseIf GrossWeight = 34 Then
                TempFuelIndex = Var6J(8)
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                f = (GrossWeight - 34) / 2
                ' Example: 35000 lb at 45000 ft gives 9.87 - (9.87 - 10.9) * 0.5 = 10.385.
                TempFuelIndex = Var6J(8) - (Var6J(8) - Var6J(9)) * f
            ElseIf GrossWeight = 36 Then
                TempFuelIndex = Var6J(9)
            ElseIf GrossWeight > 36 And GrossWeight < 38 Then
                f = (GrossWeight - 36) / 2
                TempFuelIndex = Var6J(9) - (Var6J(9) - Var6J(10)) * f
            ElseIf GrossWeight >= 38 Then
                TempFuelIndex = Var6J(10)
            End If
        ElseIf CruiseAlt > 45000 And CruiseAlt < 50000 Then
            ' Example: 46000 ft gives 0.2. This is the top band, and row K is its upper edge.
            CAltFactor = (CruiseAlt - 45000) / 5000
            ' The band from 45001 to 49999 ft blends row J, the lower edge, with row K, the upper
            ' edge.
            If GrossWeight = 18 Then
                ' 18000 lb at 46000 ft: 4.22 + (4.82 - 4.22) * 0.2 = 4.34.
                TempFuelIndex = Var6J(0) + (Var6K(0) - Var6J(0)) * CAltFactor
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                TempFuelIndex = Interpolate(18, 2, GrossWeight, Var6J(0), Var6K(0), Var6J(1), Var6K(1), CAltFactor)
            ElseIf GrossWeight = 20 Then
                TempFuelIndex = Var6J(1) + (Var6K(1) - Var6J(1)) * CAltFactor
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                TempFuelIndex = Interpolate(20, 2, GrossWeight, Var6J(1), Var6K(1), Var6J(2), Var6K(2), CAltFactor)
            ElseIf GrossWeight = 22 Then
                TempFuelIndex = Var6J(2) + (Var6K(2) - Var6J(2)) * CAltFactor
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                TempFuelIndex = Interpolate(22, 2, GrossWeight, Var6J(2), Var6K(2), Var6J(3), Var6K(3), CAltFactor)
            ElseIf GrossWeight = 24 Then
                TempFuelIndex = Var6J(3) + (Var6K(3) - Var6J(3)) * CAltFactor
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                TempFuelIndex = Interpolate(24, 2, GrossWeight, Var6J(3), Var6K(3), Var6J(4), Var6K(4), CAltFactor)
            ElseIf GrossWeight = 26 Then
                TempFuelIndex = Var6J(4) + (Var6K(4) - Var6J(4)) * CAltFactor
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                TempFuelIndex = Interpolate(26, 2, GrossWeight, Var6J(4), Var6K(4), Var6J(5), Var6K(5), CAltFactor)
            ElseIf GrossWeight = 28 Then
                TempFuelIndex = Var6J(5) + (Var6K(5) - Var6J(5)) * CAltFactor
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                TempFuelIndex = Interpolate(28, 2, GrossWeight, Var6J(5), Var6K(5), Var6J(6), Var6K(6), CAltFactor)
            ElseIf GrossWeight = 30 Then
                ' 30000 lb at 48000 ft: CAltFactor = 0.6, and the result is 8.33 + (10.85 - 8.33)
                ' * 0.6 = 9.842.
                TempFuelIndex = Var6J(6) + (Var6K(6) - Var6J(6)) * CAltFactor
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                TempFuelIndex = Interpolate(30, 2, GrossWeight, Var6J(6), Var6K(6), Var6J(7), Var6K(7), CAltFactor)
            ElseIf GrossWeight = 32 Then
                ' Example: 32000 lb at 46000 ft gives 9.05 + (10.85 - 9.05) * 0.2 = 9.41.
                TempFuelIndex = Var6J(7) + (Var6K(7) - Var6J(7)) * CAltFactor
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                TempFuelIndex = Interpolate(32, 2, GrossWeight, Var6J(7), Var6K(7), Var6J(8), Var6K(8), CAltFactor)
            ElseIf GrossWeight = 34 Then
                TempFuelIndex = Var6J(8) + (Var6K(8) - Var6J(8)) * CAltFactor
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                TempFuelIndex = Interpolate(34, 2, GrossWeight, Var6J(8), Var6K(8), Var6J(9), Var6K(9), CAltFactor)
            ElseIf GrossWeight = 36 Then
                ' 36000 lb at 46000 ft: 10.9 + (10.85 - 10.9) * 0.2 = 10.89, a slight drop,
                ' because column 9 falls from row J to row K.
                TempFuelIndex = Var6J(9) + (Var6K(9) - Var6J(9)) * CAltFactor
            ElseIf GrossWeight > 36 And GrossWeight < 38 Then
                TempFuelIndex = Interpolate(36, 2, GrossWeight, Var6J(9), Var6K(9), Var6J(10), Var6K(10), CAltFactor)
            ElseIf GrossWeight >= 38 Then
                ' Row K(10) is 10.85 and row J(10) is 12.0, so in this band the heaviest column
                ' falls from 12.0 to 10.85 as altitude rises.
                TempFuelIndex = Var6J(10) + (Var6K(10) - Var6J(10)) * CAltFactor
            End If
        ElseIf CruiseAlt = 50000 Then
            ' At exactly 50000 ft only row K is read.
            If GrossWeight = 18 Then
                ' At exactly 50000 ft, 18000 lb returns K(0) = 4.82.
                TempFuelIndex = Var6K(0)
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                f = (GrossWeight - 18) / 2
                TempFuelIndex = Var6K(0) - (Var6K(0) - Var6K(1)) * f
            ElseIf GrossWeight = 20 Then
                TempFuelIndex = Var6K(1)
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                f = (GrossWeight - 20) / 2
                TempFuelIndex = Var6K(1) - (Var6K(1) - Var6K(2)) * f
            ElseIf GrossWeight = 22 Then
                TempFuelIndex = Var6K(2)
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                f = (GrossWeight - 22) / 2
                TempFuelIndex = Var6K(2) - (Var6K(2) - Var6K(3)) * f
            ElseIf GrossWeight = 24 Then
                TempFuelIndex = Var6K(3)
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                f = (GrossWeight - 24) / 2
                TempFuelIndex = Var6K(3) - (Var6K(3) - Var6K(4)) * f
            ElseIf GrossWeight = 26 Then
                TempFuelIndex = Var6K(4)
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                f = (GrossWeight - 26) / 2
                TempFuelIndex = Var6K(4) - (Var6K(4) - Var6K(5)) * f
            ElseIf GrossWeight = 28 Then
                TempFuelIndex = Var6K(5)
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                f = (GrossWeight - 28) / 2
                ' Rounded weight 29 at exactly 50000 ft: 9.22 - (9.22 - 10.85) * 0.5 = 10.035.
                ' This is the last step before the row levels off.
                TempFuelIndex = Var6K(5) - (Var6K(5) - Var6K(6)) * f
            ElseIf GrossWeight = 30 Then
                TempFuelIndex = Var6K(6)
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                f = (GrossWeight - 30) / 2
                ' K(6) and K(7) are both 10.85, so 31000 lb at 50000 ft gives 10.85, the same as
                ' its neighbours.
                TempFuelIndex = Var6K(6) - (Var6K(6) - Var6K(7)) * f
            ElseIf GrossWeight = 32 Then
                TempFuelIndex = Var6K(7)
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                f = (GrossWeight - 32) / 2
                TempFuelIndex = Var6K(7) - (Var6K(7) - Var6K(8)) * f
            ElseIf GrossWeight = 34 Then
                TempFuelIndex = Var6K(8)
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                f = (GrossWeight - 34) / 2
                TempFuelIndex = Var6K(8) - (Var6K(8) - Var6K(9)) * f
            ElseIf GrossWeight = 36 Then
                TempFuelIndex = Var6K(9)
            ElseIf GrossWeight > 36 And GrossWeight < 38 Then
                f = (GrossWeight - 36) / 2
                TempFuelIndex = Var6K(9) - (Var6K(9) - Var6K(10)) * f
            ElseIf GrossWeight >= 38 Then
                ' At exactly 50000 ft, every weight from 29500 lb up gives 10.85, since 29500
                ' rounds to the even 30 and each column from 30 onward holds that value.
                TempFuelIndex = Var6K(10)
            End If
        Else
            ' Reached for negative altitudes and anything above 50000 ft. Every integer altitude
            ' from 0 to 50000 matches exactly one branch above.
            TempFuelIndex = 0.0
        End If

        ' No branch assigns the value when the rounded weight is under 18, so it keeps its 0.0
        ' default. It is declared fresh on each call, so no earlier result carries over.
        ABFuelIndex = TempFuelIndex
    End Function

End Class
