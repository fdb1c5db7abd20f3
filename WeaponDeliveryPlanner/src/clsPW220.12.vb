Option Strict Off
Option Explicit On

Imports System.Math

Partial Public Class clsPW220
    '================================================================================
    'AB CLIMB INDEX CALCULATION PROCEDURE
    '================================================================================
    Public Function ABClimbIndex(ByVal GrossWeight As Integer, ByVal CruiseAlt As Integer) As Double

        ' Returns a climb index for a gross weight in pounds and a cruise altitude in feet.
        ' Altitudes above 0 and up to 50000 ft are read from rows 5000 ft apart. Exact row
        ' altitudes interpolate across weight only; altitudes between rows also interpolate across
        ' altitude. Zero, negative and above-50000 altitudes return 0, as do rounded weights below
        ' 18. Deriv is set only in the band blocks and p only in the exact-altitude blocks, so
        ' neither carries a value from one call path to another.
        Dim Deriv As Double

        ' Fraction of the way between two weight columns, used only in the exact-altitude blocks.
        ' GrossWeight is an Integer and the columns are 2 apart. So the only weight that reaches a
        ' fraction branch is the odd one between two columns, and p is always 0.5 there. The
        ' formulas themselves are general straight-line ones and do not depend on that.
        Dim p As Double

        ' In VB.NET every name in a Dim list before a single As clause takes that type, so all of
        ' these are Double. There is one variable per weight column, named by thousands of pounds
        ' from 18 to 38 in steps of 2. Each row below uses the same suffixes. A new column would
        ' need a variable in all eleven rows and a new pair of branches in every altitude block.
        Dim clb_base1_18, clb_base2_20, clb_base3_22, clb_base4_24, clb_base5_26, clb_base6_28, clb_base7_30 As Double
        ' Only the 0 to 5000 ft band reads the eleven base variables. There they serve as the
        ' lower end of each exact-column step and as the first and third row arguments of each
        ' Interpolate call.
        Dim clb_base8_32, clb_base9_34, clb_base10_36, clb_base11_38 As Double

        ' The clb_50001 row is the one returned at exactly 5000 ft. Each row after it is 5000 ft
        ' higher, up to clb_500001 at exactly 50000 ft. Each row except the top one serves as the
        ' lower end of one band and the upper end of the band below it.
        Dim clb_50001_18, clb_50001_20, clb_50001_22, clb_50001_24, clb_50001_26, clb_50001_28, clb_50001_30 As Double
        ' The 5000 ft row is read in three places. It is the upper row of the 0 to 5000 ft band,
        ' the only row in the exact 5000 ft block, and the lower row of the 5000 to 10000 ft band.
        Dim clb_50001_32, clb_50001_34, clb_50001_36, clb_50001_38 As Double

        ' At the 18 column the 10000 ft row holds the same 0.2 as the 5000 and 15000 ft rows. So
        ' every altitude from 5000 to 15000 ft inclusive returns 0.2 for a rounded weight of 18.
        Dim clb_100001_18, clb_100001_20, clb_100001_22, clb_100001_24, clb_100001_26, clb_100001_28, clb_100001_30 As Double
        Dim clb_100001_32, clb_100001_34, clb_100001_36, clb_100001_38 As Double

        ' The 15000 ft row is read by the 10000 to 15000 ft band, the exact 15000 ft block and the
        ' 15000 to 20000 ft band, and by no other block.
        Dim clb_150001_18, clb_150001_20, clb_150001_22, clb_150001_24, clb_150001_26, clb_150001_28, clb_150001_30 As Double
        Dim clb_150001_32, clb_150001_34, clb_150001_36, clb_150001_38 As Double

        ' The 20000 ft row is the first in which the 18 column rises above 0.2, to 0.35. Below it
        ' that column stays flat from 5000 ft up.
        Dim clb_200001_18, clb_200001_20, clb_200001_22, clb_200001_24, clb_200001_26, clb_200001_28, clb_200001_30 As Double
        Dim clb_200001_32, clb_200001_34, clb_200001_36, clb_200001_38 As Double

        Dim clb_250001_18, clb_250001_20, clb_250001_22, clb_250001_24, clb_250001_26, clb_250001_28, clb_250001_30 As Double
        Dim clb_250001_32, clb_250001_34, clb_250001_36, clb_250001_38 As Double

        Dim clb_300001_18, clb_300001_20, clb_300001_22, clb_300001_24, clb_300001_26, clb_300001_28, clb_300001_30 As Double
        Dim clb_300001_32, clb_300001_34, clb_300001_36, clb_300001_38 As Double

        Dim clb_350001_18, clb_350001_20, clb_350001_22, clb_350001_24, clb_350001_26, clb_350001_28, clb_350001_30 As Double
        Dim clb_350001_32, clb_350001_34, clb_350001_36, clb_350001_38 As Double

        ' In the 40000 ft row the gap between the 18 and 38 columns is 5.27 (7.22 - 1.95). At 5000
        ' ft the same gap is only 0.48.
        Dim clb_400001_18, clb_400001_20, clb_400001_22, clb_400001_24, clb_400001_26, clb_400001_28, clb_400001_30 As Double
        Dim clb_400001_32, clb_400001_34, clb_400001_36, clb_400001_38 As Double

        ' The 45000 ft row holds 12.0 under the 38 column. That is the largest value stored in any
        ' row, and it is above the 11.0 that the 50000 ft row holds in the same column.
        Dim clb_450001_18, clb_450001_20, clb_450001_22, clb_450001_24, clb_450001_26, clb_450001_28, clb_450001_30 As Double
        Dim clb_450001_32, clb_450001_34, clb_450001_36, clb_450001_38 As Double

        ' The 50000 ft row is the top row. Only the 45000 to 50000 ft band and the exact 50000 ft
        ' block read it, and no block reads any altitude above it.
        Dim clb_500001_18, clb_500001_20, clb_500001_22, clb_500001_24, clb_500001_26, clb_500001_28, clb_500001_30 As Double
        Dim clb_500001_32, clb_500001_34, clb_500001_36, clb_500001_38 As Double

        ' The base row is all zeros and forms the bottom of the lowest band. Between 0 and 5000 ft
        ' the result is therefore just the 5000 ft value scaled by the altitude fraction.
        clb_base1_18 = 0# : clb_base2_20 = 0# : clb_base3_22 = 0# : clb_base4_24 = 0# : clb_base5_26 = 0# : clb_base6_28 = 0#
        ' The # suffix makes each zero a Double literal. Local Doubles in VB.NET already start at
        ' 0, so leaving these assignments out would change no result. Any nonzero value put here
        ' would change every result in the 0 to 5000 ft band.
        clb_base7_30 = 0# : clb_base8_32 = 0# : clb_base9_34 = 0# : clb_base10_36 = 0# : clb_base11_38 = 0#

        ' The 5000 ft values rise across the columns, from 0.2 at 18 to 0.68 at 38. As the
        ' altitude nears 5000 ft, the band below approaches these values. For example, 4999 ft at
        ' a rounded weight of 24 gives Deriv 0.9998 and 0.38 * 0.9998 = 0.379924.
        clb_50001_18 = 0.2 : clb_50001_20 = 0.28 : clb_50001_22 = 0.3 : clb_50001_24 = 0.38 : clb_50001_26 = 0.4
        clb_50001_28 = 0.48 : clb_50001_30 = 0.5 : clb_50001_32 = 0.58 : clb_50001_34 = 0.6 : clb_50001_36 = 0.62
        clb_50001_38 = 0.68

        ' A worked case for the band below this row, at the 34 column: 9000 ft gives Deriv 0.8,
        ' and 0.6 + (1.0 - 0.6) * 0.8 = 0.92.
        clb_100001_18 = 0.2 : clb_100001_20 = 0.3 : clb_100001_22 = 0.42 : clb_100001_24 = 0.55 : clb_100001_26 = 0.63
        clb_100001_28 = 0.75 : clb_100001_30 = 0.81 : clb_100001_32 = 0.9 : clb_100001_34 = 1.0 : clb_100001_36 = 1.08
        clb_100001_38 = 1.15

        ' At the 38 column the 10000 to 15000 ft band runs from 1.15 up to this row's 1.65. So
        ' 14000 ft gives Deriv 0.8 and 1.15 + 0.5 * 0.8 = 1.55.
        clb_150001_18 = 0.2 : clb_150001_20 = 0.41 : clb_150001_22 = 0.6 : clb_150001_24 = 0.79 : clb_150001_26 = 0.93
        clb_150001_28 = 1.05 : clb_150001_30 = 1.2 : clb_150001_32 = 1.3 : clb_150001_34 = 1.43 : clb_150001_36 = 1.58
        clb_150001_38 = 1.65

        ' At the 18 column the band below this row climbs from 0.2 to 0.35. At 19000 ft, Deriv is
        ' 0.8 and the result is 0.2 + 0.15 * 0.8 = 0.32.
        clb_200001_18 = 0.35 : clb_200001_20 = 0.6 : clb_200001_22 = 0.85 : clb_200001_24 = 1.1 : clb_200001_26 = 1.3
        clb_200001_28 = 1.48 : clb_200001_30 = 1.63 : clb_200001_32 = 1.8 : clb_200001_34 = 1.98 : clb_200001_36 = 2.15
        clb_200001_38 = 2.3

        ' The 38 column here, 3.2, is 0.38 above the 36 column. That is the widest step between
        ' neighbouring columns in this row. At exactly 25000 ft a rounded weight of 37 therefore
        ' returns 2.82 - (2.82 - 3.2) * 0.5 = 3.01.
        clb_250001_18 = 0.58 : clb_250001_20 = 0.88 : clb_250001_22 = 1.2 : clb_250001_24 = 1.45 : clb_250001_26 = 1.72
        clb_250001_28 = 1.95 : clb_250001_30 = 2.19 : clb_250001_32 = 2.4 : clb_250001_34 = 2.6 : clb_250001_36 = 2.82
        clb_250001_38 = 3.2

        ' At the 22 column, 26000 ft in the band below this row gives Deriv 0.2, and 1.2 + (1.6 -
        ' 1.2) * 0.2 = 1.28.
        clb_300001_18 = 0.85 : clb_300001_20 = 1.22 : clb_300001_22 = 1.6 : clb_300001_24 = 1.98 : clb_300001_26 = 2.28
        clb_300001_28 = 2.58 : clb_300001_30 = 2.85 : clb_300001_32 = 3.12 : clb_300001_34 = 3.4 : clb_300001_36 = 3.7
        clb_300001_38 = 3.9

        ' At the 26 column, 33000 ft in the band below this row gives Deriv 0.6, and 2.28 + (2.99
        ' - 2.28) * 0.6 = 2.706.
        clb_350001_18 = 1.28 : clb_350001_20 = 1.7 : clb_350001_22 = 2.19 : clb_350001_24 = 2.6 : clb_350001_26 = 2.99
        clb_350001_28 = 3.35 : clb_350001_30 = 3.7 : clb_350001_32 = 4.09 : clb_350001_34 = 4.45 : clb_350001_36 = 4.82
        clb_350001_38 = 5.2

        ' At the 30 column, 38000 ft in the band below this row gives Deriv 0.6, and 3.7 + (5.05 -
        ' 3.7) * 0.6 = 4.51.
        clb_400001_18 = 1.95 : clb_400001_20 = 2.5 : clb_400001_22 = 3.03 : clb_400001_24 = 3.58 : clb_400001_26 = 4.08
        clb_400001_28 = 4.59 : clb_400001_30 = 5.05 : clb_400001_32 = 5.58 : clb_400001_34 = 6.1 : clb_400001_36 = 6.68
        clb_400001_38 = 7.22

        ' The step between rows grows with altitude. At the 38 column the 40000 to 45000 ft band
        ' rises by 4.78 (7.22 to 12.0), against only 0.47 across 5000 to 10000 ft (0.68 to 1.15).
        clb_450001_18 = 2.9 : clb_450001_20 = 3.63 : clb_450001_22 = 4.35 : clb_450001_24 = 5.05 : clb_450001_26 = 5.75
        clb_450001_28 = 6.5 : clb_450001_30 = 7.28 : clb_450001_32 = 8.15 : clb_450001_34 = 9.15 : clb_450001_36 = 10.5
        clb_450001_38 = 12.0

        ' From the 28 column upward this row holds 11.0. So any rounded weight of 28 or more at
        ' exactly 50000 ft returns 11.0. Between 45000 and 50000 ft these columns blend toward
        ' 11.0.
        clb_500001_18 = 4.45 : clb_500001_20 = 5.45 : clb_500001_22 = 6.5 : clb_500001_24 = 7.6 : clb_500001_26 = 8.9
        ' In the band below this row the 28 column moves from 6.5 at 45000 ft to 11.0 here. So
        ' 46000 ft gives Deriv 0.2 and 6.5 + 4.5 * 0.2 = 7.4.
        clb_500001_28 = 11.0 : clb_500001_30 = 11.0 : clb_500001_32 = 11.0 : clb_500001_34 = 11.0 : clb_500001_36 = 11.0
        ' The 38 column falls from 12.0 at 45000 ft to 11.0 here. So within the top band the
        ' 38-and-above result goes down as the altitude rises: 47500 ft gives 12.0 - 1.0 * 0.5 =
        ' 11.5.
        clb_500001_38 = 11.0

        ' From here GrossWeight is in thousands of pounds, not pounds. Assigning the Double
        ' quotient back to an Integer needs Option Strict Off. It rounds to the nearest whole
        ' number, and halves go to the even neighbour. So 19400 gives 19, 19600 gives 20, 19500
        ' gives 20 and 20500 also gives 20. A half always lands on an even value, which is always
        ' a chart column. Anything under 17500 lb rounds to 17 or less and matches no weight
        ' branch below.
        GrossWeight = GrossWeight / 1000

        ' Zero altitude returns 0 at once. A zero altitude would also fall through every test to
        ' the final Else and get the same 0. The base row is all zeros as well. Keep these three
        ' in agreement if any of them is changed.
        If CruiseAlt = 0 Then
            ' This test runs before any weight is looked at. So every gross weight, even one that
            ' rounds below 18 or is negative, returns 0 at zero altitude.
            ABClimbIndex = 0
            ' Leaving here skips every altitude and weight test below, so no block ever sees a
            ' zero altitude.
            Exit Function
        End If


        'cruise alt between 0 and 5000
        '============================
        If CruiseAlt > 0 And CruiseAlt < 5000 Then
            ' The / operator divides as Double even with two Integer operands, so Deriv is the
            ' true fraction of the band and lies strictly between 0 and 1 here. For an exact
            ' column the result nears the 5000 ft row value as Deriv nears 1, so it meets the
            ' exact-altitude block below without a jump. Example: 2500 ft gives 0.5, and a rounded
            ' weight of 24 returns 0 + (0.38 - 0) * 0.5 = 0.19.
            Deriv = (CruiseAlt - 0) / (5000 - 0)

            ' Each weight block tests exact columns and the gaps between them in ascending order,
            ' and the last branch catches 38 and above. An exact column interpolates only along
            ' altitude, between the same column in the lower and upper rows.
            If GrossWeight = 18 Then
                ' A rounded weight of 18 covers 17500 to 18500 lb, because both .5 ends round to
                ' the even 18. The lower row is zero, so this reduces to 0.2 * Deriv. At 1000 ft,
                ' Deriv is 0.2 and the result is 0.04.
                ABClimbIndex = clb_base1_18 + (clb_50001_18 - clb_base1_18) * Deriv
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                ' The arguments are, in order: the lower column, the 2 thousand lb spacing and the
                ' rounded weight. Then come the lower column at the lower and at the upper row,
                ' the upper column at the lower and at the upper row, and last the altitude
                ' fraction. Every call in this method keeps that order, so a new call must follow
                ' it too.
                ABClimbIndex = Interpolate(18, 2, GrossWeight, clb_base1_18, clb_50001_18, clb_base2_20, clb_50001_20, Deriv)
            ElseIf GrossWeight = 20 Then
                ' At 3000 ft, Deriv is 0.6, so a rounded weight of 20 returns 0.28 * 0.6 = 0.168.
                ABClimbIndex = clb_base2_20 + (clb_50001_20 - clb_base2_20) * Deriv
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                ' Only a rounded weight of 21 reaches this call, and that covers 20501 to 21499
                ' lb. The first and third row arguments are base-row zeros, so only the 5000 ft
                ' values 0.28 and 0.3 are nonzero here.
                ABClimbIndex = Interpolate(20, 2, GrossWeight, clb_base2_20, clb_50001_20, clb_base3_22, clb_50001_22, Deriv)
            ElseIf GrossWeight = 22 Then
                ' At a rounded weight of 22, any altitude in this band returns 0.3 * Deriv. So
                ' 2000 ft, with Deriv 0.4, gives 0.12.
                ABClimbIndex = clb_base3_22 + (clb_50001_22 - clb_base3_22) * Deriv
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                ' Only a rounded weight of 23 reaches this call, which covers 22501 to 23499 lb.
                ' The two columns passed are 22 and 24, so the first argument is 22 and the
                ' spacing is 2.
                ABClimbIndex = Interpolate(22, 2, GrossWeight, clb_base3_22, clb_50001_22, clb_base4_24, clb_50001_24, Deriv)
            ElseIf GrossWeight = 24 Then
                ABClimbIndex = clb_base4_24 + (clb_50001_24 - clb_base4_24) * Deriv
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                ' The same pattern holds for a rounded weight of 25 (24501 to 24499 would be
                ' empty, so read this as 24501 to 25499 lb). The lower column argument is 24, and
                ' the four row values come from the 24 and 26 columns in the order the earlier
                ' comment gives.
                ABClimbIndex = Interpolate(24, 2, GrossWeight, clb_base4_24, clb_50001_24, clb_base5_26, clb_50001_26, Deriv)
            ElseIf GrossWeight = 26 Then
                ' At 1500 ft, Deriv is 0.3, so a rounded weight of 26 returns 0.4 * 0.3 = 0.12.
                ABClimbIndex = clb_base5_26 + (clb_50001_26 - clb_base5_26) * Deriv
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                ABClimbIndex = Interpolate(26, 2, GrossWeight, clb_base5_26, clb_50001_26, clb_base6_28, clb_50001_28, Deriv)
            ElseIf GrossWeight = 28 Then
                ' At 4000 ft, Deriv is 0.8, so a rounded weight of 28 returns 0.48 * 0.8 = 0.384.
                ABClimbIndex = clb_base6_28 + (clb_50001_28 - clb_base6_28) * Deriv
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                ABClimbIndex = Interpolate(28, 2, GrossWeight, clb_base6_28, clb_50001_28, clb_base7_30, clb_50001_30, Deriv)
            ElseIf GrossWeight = 30 Then
                ABClimbIndex = clb_base7_30 + (clb_50001_30 - clb_base7_30) * Deriv
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                ' Only a rounded weight of 31 reaches this call, covering 30501 to 31499 lb. A
                ' weight of exactly 30500 lb rounds to the even 30 and takes the branch above
                ' instead.
                ABClimbIndex = Interpolate(30, 2, GrossWeight, clb_base7_30, clb_50001_30, clb_base8_32, clb_50001_32, Deriv)
            ElseIf GrossWeight = 32 Then
                ABClimbIndex = clb_base8_32 + (clb_50001_32 - clb_base8_32) * Deriv
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                ABClimbIndex = Interpolate(32, 2, GrossWeight, clb_base8_32, clb_50001_32, clb_base9_34, clb_50001_34, Deriv)
            ElseIf GrossWeight = 34 Then
                ' At 500 ft, Deriv is 0.1, so a rounded weight of 34 returns 0.6 * 0.1 = 0.06.
                ABClimbIndex = clb_base9_34 + (clb_50001_34 - clb_base9_34) * Deriv
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                ABClimbIndex = Interpolate(34, 2, GrossWeight, clb_base9_34, clb_50001_34, clb_base10_36, clb_50001_36, Deriv)
            ElseIf GrossWeight = 36 Then
                ABClimbIndex = clb_base10_36 + (clb_50001_36 - clb_base10_36) * Deriv
            ElseIf GrossWeight > 36 And GrossWeight < 38 Then
                ' A rounded weight of 37 covers 36501 to 37499 lb. A weight of 37500 lb rounds to
                ' the even 38 and goes to the next branch.
                ABClimbIndex = Interpolate(36, 2, GrossWeight, clb_base10_36, clb_50001_36, clb_base11_38, clb_50001_38, Deriv)
            ElseIf GrossWeight >= 38 Then
                ' Rounded weights of 38 or more use the 38 column unchanged, so 45000 lb reads the
                ' same value as 38000 lb. No altitude block has a branch for rounded weights below
                ' 18. Such weights leave the function's return value at its Double default of 0.
                ABClimbIndex = clb_base11_38 + (clb_50001_38 - clb_base11_38) * Deriv
            End If

            'cruise alt = 5000
            '=================
        ElseIf CruiseAlt = 5000 Then

            ' At an exact row altitude only the weight is interpolated. An exact column returns
            ' the stored value as it is.
            If GrossWeight = 18 Then
                ' The stored value comes back unchanged, so a rounded weight of 18 at 5000 ft
                ' returns 0.2. That matches the limit of the band below and the start of the band
                ' above, so there is no jump at this altitude.
                ABClimbIndex = clb_50001_18
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                ' For the only weight that reaches this branch, p = (19 - 18) / 2 = 0.5.
                p = (GrossWeight - 18) / (20 - 18)
                ' The lower value minus the difference times p is the same as lower + (upper -
                ' lower) * p. For 19 this is 0.2 - (0.2 - 0.28) * 0.5 = 0.24.
                ABClimbIndex = clb_50001_18 - (clb_50001_18 - clb_50001_20) * p
            ElseIf GrossWeight = 20 Then
                ' A rounded weight of 20 here returns 0.28. That is also the value the 0 to 5000
                ' ft band approaches at this column as Deriv nears 1.
                ABClimbIndex = clb_50001_20
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                ' Both operands are Integers, but the / operator still gives a Double. So a
                ' rounded weight of 21 gives exactly 0.5 rather than a truncated 0.
                p = (GrossWeight - 20) / (22 - 20)
                ' For a rounded weight of 21: 0.28 - (0.28 - 0.3) * 0.5 = 0.29.
                ABClimbIndex = clb_50001_20 - (clb_50001_20 - clb_50001_22) * p
            ElseIf GrossWeight = 22 Then
                ABClimbIndex = clb_50001_22
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                p = (GrossWeight - 22) / (24 - 22)
                ' For a rounded weight of 23: 0.3 - (0.3 - 0.38) * 0.5 = 0.34.
                ABClimbIndex = clb_50001_22 - (clb_50001_22 - clb_50001_24) * p
            ElseIf GrossWeight = 24 Then
                ABClimbIndex = clb_50001_24
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                p = (GrossWeight - 24) / (26 - 24)
                ' For a rounded weight of 25: 0.38 - (0.38 - 0.4) * 0.5 = 0.39.
                ABClimbIndex = clb_50001_24 - (clb_50001_24 - clb_50001_26) * p
            ElseIf GrossWeight = 26 Then
                ABClimbIndex = clb_50001_26
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                p = (GrossWeight - 26) / (28 - 26)
                ' For a rounded weight of 27: 0.4 - (0.4 - 0.48) * 0.5 = 0.44.
                ABClimbIndex = clb_50001_26 - (clb_50001_26 - clb_50001_28) * p
            ElseIf GrossWeight = 28 Then
                ABClimbIndex = clb_50001_28
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                p = (GrossWeight - 28) / (30 - 28)
                ' For a rounded weight of 29: 0.48 - (0.48 - 0.5) * 0.5 = 0.49.
                ABClimbIndex = clb_50001_28 - (clb_50001_28 - clb_50001_30) * p
            ElseIf GrossWeight = 30 Then
                ABClimbIndex = clb_50001_30
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                p = (GrossWeight - 30) / (32 - 30)
                ' For a rounded weight of 31: 0.5 - (0.5 - 0.58) * 0.5 = 0.54.
                ABClimbIndex = clb_50001_30 - (clb_50001_30 - clb_50001_32) * p
            ElseIf GrossWeight = 32 Then
                ABClimbIndex = clb_50001_32
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                p = (GrossWeight - 32) / (34 - 32)
                ' For a rounded weight of 33: 0.58 - (0.58 - 0.6) * 0.5 = 0.59.
                ABClimbIndex = clb_50001_32 - (clb_50001_32 - clb_50001_34) * p
            ElseIf GrossWeight = 34 Then
                ABClimbIndex = clb_50001_34
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                p = (GrossWeight - 34) / (36 - 34)
                ' For a rounded weight of 35: 0.6 - (0.6 - 0.62) * 0.5 = 0.61.
                ABClimbIndex = clb_50001_34 - (clb_50001_34 - clb_50001_36) * p
            ElseIf GrossWeight = 36 Then
                ABClimbIndex = clb_50001_36
            ElseIf GrossWeight > 36 And GrossWeight < 38 Then
                p = (GrossWeight - 36) / (38 - 36)
                ' For a rounded weight of 37: 0.62 - (0.62 - 0.68) * 0.5 = 0.65.
                ABClimbIndex = clb_50001_36 - (clb_50001_36 - clb_50001_38) * p
            ElseIf GrossWeight >= 38 Then
                ' Every weight from 37500 lb upward reads the 38 column here and returns 0.68. No
                ' value is extrapolated past that column.
                ABClimbIndex = clb_50001_38
            End If

            'cruise alt between 5000 and 10000
            '================================
        ElseIf CruiseAlt > 5000 And CruiseAlt < 10000 Then
            ' Example: 7000 ft gives (7000 - 5000) / 5000 = 0.4. At a rounded weight of 22 the
            ' result is 0.3 + (0.42 - 0.3) * 0.4 = 0.348.
            Deriv = (CruiseAlt - 5000) / (10000 - 5000)

            If GrossWeight = 18 Then
                ' The 18 column is 0.2 at both rows of this band, so the difference is 0. Every
                ' altitude from 5001 to 9999 ft returns 0.2 for this weight.
                ABClimbIndex = clb_50001_18 + (clb_100001_18 - clb_50001_18) * Deriv
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                ' Only a rounded weight of 19 reaches this call, covering 18501 to 19499 lb. The
                ' two 18-column arguments are both 0.2, while the 20 column runs from 0.28 to 0.3.
                ABClimbIndex = Interpolate(18, 2, GrossWeight, clb_50001_18, clb_100001_18, clb_50001_20, clb_100001_20, Deriv)
            ElseIf GrossWeight = 20 Then
                ' At 6000 ft, Deriv is 0.2, so a rounded weight of 20 returns 0.28 + (0.3 - 0.28)
                ' * 0.2 = 0.284.
                ABClimbIndex = clb_50001_20 + (clb_100001_20 - clb_50001_20) * Deriv
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                ABClimbIndex = Interpolate(20, 2, GrossWeight, clb_50001_20, clb_100001_20, clb_50001_22, clb_100001_22, Deriv)
            ElseIf GrossWeight = 22 Then
                ABClimbIndex = clb_50001_22 + (clb_100001_22 - clb_50001_22) * Deriv
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                ABClimbIndex = Interpolate(22, 2, GrossWeight, clb_50001_22, clb_100001_22, clb_50001_24, clb_100001_24, Deriv)
            ElseIf GrossWeight = 24 Then
                ' At 8000 ft, Deriv is 0.6, so a rounded weight of 24 returns 0.38 + (0.55 - 0.38)
                ' * 0.6 = 0.482.
                ABClimbIndex = clb_50001_24 + (clb_100001_24 - clb_50001_24) * Deriv
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                ABClimbIndex = Interpolate(24, 2, GrossWeight, clb_50001_24, clb_100001_24, clb_50001_26, clb_100001_26, Deriv)
            ElseIf GrossWeight = 26 Then
                ABClimbIndex = clb_50001_26 + (clb_100001_26 - clb_50001_26) * Deriv
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                ABClimbIndex = Interpolate(26, 2, GrossWeight, clb_50001_26, clb_100001_26, clb_50001_28, clb_100001_28, Deriv)
            ElseIf GrossWeight = 28 Then
                ' At 9500 ft, Deriv is 0.9, so a rounded weight of 28 returns 0.48 + 0.27 * 0.9 =
                ' 0.723.
                ABClimbIndex = clb_50001_28 + (clb_100001_28 - clb_50001_28) * Deriv
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                ABClimbIndex = Interpolate(28, 2, GrossWeight, clb_50001_28, clb_100001_28, clb_50001_30, clb_100001_30, Deriv)
            ElseIf GrossWeight = 30 Then
                ABClimbIndex = clb_50001_30 + (clb_100001_30 - clb_50001_30) * Deriv
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                ABClimbIndex = Interpolate(30, 2, GrossWeight, clb_50001_30, clb_100001_30, clb_50001_32, clb_100001_32, Deriv)
            ElseIf GrossWeight = 32 Then
                ' At 7500 ft, Deriv is 0.5, so a rounded weight of 32 returns 0.58 + (0.9 - 0.58)
                ' * 0.5 = 0.74.
                ABClimbIndex = clb_50001_32 + (clb_100001_32 - clb_50001_32) * Deriv
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                ABClimbIndex = Interpolate(32, 2, GrossWeight, clb_50001_32, clb_100001_32, clb_50001_34, clb_100001_34, Deriv)
            ElseIf GrossWeight = 34 Then
                ABClimbIndex = clb_50001_34 + (clb_100001_34 - clb_50001_34) * Deriv
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                ABClimbIndex = Interpolate(34, 2, GrossWeight, clb_50001_34, clb_100001_34, clb_50001_36, clb_100001_36, Deriv)
            ElseIf GrossWeight = 36 Then
                ABClimbIndex = clb_50001_36 + (clb_100001_36 - clb_50001_36) * Deriv
            ElseIf GrossWeight > 36 And GrossWeight < 38 Then
                ABClimbIndex = Interpolate(36, 2, GrossWeight, clb_50001_36, clb_100001_36, clb_50001_38, clb_100001_38, Deriv)
            ElseIf GrossWeight >= 38 Then
                ' Just above the lower row the result stays close to the exact 5000 ft value. At
                ' 5001 ft, Deriv is 0.0002, and 0.68 + 0.47 * 0.0002 = 0.680094.
                ABClimbIndex = clb_50001_38 + (clb_100001_38 - clb_50001_38) * Deriv
            End If

            'cruise alt = 10000
            '=================
        ElseIf CruiseAlt = 10000 Then

            If GrossWeight = 18 Then
                ' A rounded weight of 18 returns 0.2 here, the same value as at 5000 and 15000 ft.
                ABClimbIndex = clb_100001_18
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                p = (GrossWeight - 18) / (20 - 18)
                ABClimbIndex = clb_100001_18 - (clb_100001_18 - clb_100001_20) * p
            ElseIf GrossWeight = 20 Then
                ABClimbIndex = clb_100001_20
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                p = (GrossWeight - 20) / (22 - 20)
                ' At 10000 ft a rounded weight of 21 returns 0.3 - (0.3 - 0.42) * 0.5 = 0.36,
                ' midway between the 20 and 22 columns.
                ABClimbIndex = clb_100001_20 - (clb_100001_20 - clb_100001_22) * p
            ElseIf GrossWeight = 22 Then
                ABClimbIndex = clb_100001_22
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                p = (GrossWeight - 22) / (24 - 22)
                ' For a rounded weight of 23: 0.42 - (0.42 - 0.55) * 0.5 = 0.485.
                ABClimbIndex = clb_100001_22 - (clb_100001_22 - clb_100001_24) * p
            ElseIf GrossWeight = 24 Then
                ABClimbIndex = clb_100001_24
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                p = (GrossWeight - 24) / (26 - 24)
                ABClimbIndex = clb_100001_24 - (clb_100001_24 - clb_100001_26) * p
            ElseIf GrossWeight = 26 Then
                ABClimbIndex = clb_100001_26
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                p = (GrossWeight - 26) / (28 - 26)
                ' For a rounded weight of 27: 0.63 - (0.63 - 0.75) * 0.5 = 0.69.
                ABClimbIndex = clb_100001_26 - (clb_100001_26 - clb_100001_28) * p
            ElseIf GrossWeight = 28 Then
                ABClimbIndex = clb_100001_28
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                p = (GrossWeight - 28) / (30 - 28)
                ABClimbIndex = clb_100001_28 - (clb_100001_28 - clb_100001_30) * p
            ElseIf GrossWeight = 30 Then
                ABClimbIndex = clb_100001_30
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                p = (GrossWeight - 30) / (32 - 30)
                ' For a rounded weight of 31: 0.81 - (0.81 - 0.9) * 0.5 = 0.855.
                ABClimbIndex = clb_100001_30 - (clb_100001_30 - clb_100001_32) * p
            ElseIf GrossWeight = 32 Then
                ABClimbIndex = clb_100001_32
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                p = (GrossWeight - 32) / (34 - 32)
                ABClimbIndex = clb_100001_32 - (clb_100001_32 - clb_100001_34) * p
            ElseIf GrossWeight = 34 Then
                ABClimbIndex = clb_100001_34
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                p = (GrossWeight - 34) / (36 - 34)
                ' For a rounded weight of 35: 1.0 - (1.0 - 1.08) * 0.5 = 1.04.
                ABClimbIndex = clb_100001_34 - (clb_100001_34 - clb_100001_36) * p
            ElseIf GrossWeight = 36 Then
                ABClimbIndex = clb_100001_36
            ElseIf GrossWeight > 36 And GrossWeight < 38 Then
                p = (GrossWeight - 36) / (38 - 36)
                ABClimbIndex = clb_100001_36 - (clb_100001_36 - clb_100001_38) * p
            ElseIf GrossWeight >= 38 Then
                ' Weights from 37500 lb upward return 1.15 at exactly 10000 ft.
                ABClimbIndex = clb_100001_38
            End If

            'cruise alt between 10000 and 15000
            '=================================
        ElseIf CruiseAlt > 10000 And CruiseAlt < 15000 Then
            ' Example: 12500 ft gives Deriv 0.5. At a rounded weight of 30 the result is 0.81 +
            ' (1.2 - 0.81) * 0.5 = 1.005.
            Deriv = (CruiseAlt - 10000) / (15000 - 10000)

            If GrossWeight = 18 Then
                ' As in the band below, the 18 column holds 0.2 at both rows. So this branch
                ' returns 0.2 for any altitude in the band.
                ABClimbIndex = clb_100001_18 + (clb_150001_18 - clb_100001_18) * Deriv
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                ABClimbIndex = Interpolate(18, 2, GrossWeight, clb_100001_18, clb_150001_18, clb_100001_20, clb_150001_20, Deriv)
            ElseIf GrossWeight = 20 Then
                ' At 11000 ft, Deriv is 0.2, so a rounded weight of 20 returns 0.3 + (0.41 - 0.3)
                ' * 0.2 = 0.322.
                ABClimbIndex = clb_100001_20 + (clb_150001_20 - clb_100001_20) * Deriv
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                ABClimbIndex = Interpolate(20, 2, GrossWeight, clb_100001_20, clb_150001_20, clb_100001_22, clb_150001_22, Deriv)
            ElseIf GrossWeight = 22 Then
                ABClimbIndex = clb_100001_22 + (clb_150001_22 - clb_100001_22) * Deriv
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                ABClimbIndex = Interpolate(22, 2, GrossWeight, clb_100001_22, clb_150001_22, clb_100001_24, clb_150001_24, Deriv)
            ElseIf GrossWeight = 24 Then
                ' At 13000 ft, Deriv is 0.6, so a rounded weight of 24 returns 0.55 + 0.24 * 0.6 =
                ' 0.694.
                ABClimbIndex = clb_100001_24 + (clb_150001_24 - clb_100001_24) * Deriv
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                ABClimbIndex = Interpolate(24, 2, GrossWeight, clb_100001_24, clb_150001_24, clb_100001_26, clb_150001_26, Deriv)
            ElseIf GrossWeight = 26 Then
                ABClimbIndex = clb_100001_26 + (clb_150001_26 - clb_100001_26) * Deriv
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                ABClimbIndex = Interpolate(26, 2, GrossWeight, clb_100001_26, clb_150001_26, clb_100001_28, clb_150001_28, Deriv)
            ElseIf GrossWeight = 28 Then
                ' At 14500 ft, Deriv is 0.9, so a rounded weight of 28 returns 0.75 + 0.3 * 0.9 =
                ' 1.02.
                ABClimbIndex = clb_100001_28 + (clb_150001_28 - clb_100001_28) * Deriv
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                ABClimbIndex = Interpolate(28, 2, GrossWeight, clb_100001_28, clb_150001_28, clb_100001_30, clb_150001_30, Deriv)
            ElseIf GrossWeight = 30 Then
                ABClimbIndex = clb_100001_30 + (clb_150001_30 - clb_100001_30) * Deriv
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                ABClimbIndex = Interpolate(30, 2, GrossWeight, clb_100001_30, clb_150001_30, clb_100001_32, clb_150001_32, Deriv)
            ElseIf GrossWeight = 32 Then
                ABClimbIndex = clb_100001_32 + (clb_150001_32 - clb_100001_32) * Deriv
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                ABClimbIndex = Interpolate(32, 2, GrossWeight, clb_100001_32, clb_150001_32, clb_100001_34, clb_150001_34, Deriv)
            ElseIf GrossWeight = 34 Then
                ' At 12000 ft, Deriv is 0.4, so a rounded weight of 34 returns 1.0 + 0.43 * 0.4 =
                ' 1.172.
                ABClimbIndex = clb_100001_34 + (clb_150001_34 - clb_100001_34) * Deriv
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                ABClimbIndex = Interpolate(34, 2, GrossWeight, clb_100001_34, clb_150001_34, clb_100001_36, clb_150001_36, Deriv)
            ElseIf GrossWeight = 36 Then
                ABClimbIndex = clb_100001_36 + (clb_150001_36 - clb_100001_36) * Deriv
            ElseIf GrossWeight > 36 And GrossWeight < 38 Then
                ABClimbIndex = Interpolate(36, 2, GrossWeight, clb_100001_36, clb_150001_36, clb_100001_38, clb_150001_38, Deriv)
            ElseIf GrossWeight >= 38 Then
                ' At 14999 ft, Deriv is 0.9998, so the result is 1.15 + 0.5 * 0.9998 = 1.6499.
                ' That is just below the 1.65 the exact 15000 ft block returns.
                ABClimbIndex = clb_100001_38 + (clb_150001_38 - clb_100001_38) * Deriv
            End If

            'cruise alt = 15000
            '=================
        ElseIf CruiseAlt = 15000 Then

            If GrossWeight = 18 Then
                ' A rounded weight of 18 returns 0.2 here. This is the last exact row at which
                ' that column still holds 0.2.
                ABClimbIndex = clb_150001_18
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                p = (GrossWeight - 18) / (20 - 18)
                ABClimbIndex = clb_150001_18 - (clb_150001_18 - clb_150001_20) * p
            ElseIf GrossWeight = 20 Then
                ABClimbIndex = clb_150001_20
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                p = (GrossWeight - 20) / (22 - 20)
                ABClimbIndex = clb_150001_20 - (clb_150001_20 - clb_150001_22) * p
            ElseIf GrossWeight = 22 Then
                ABClimbIndex = clb_150001_22
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                p = (GrossWeight - 22) / (24 - 22)
                ' At 15000 ft a rounded weight of 23 returns 0.6 - (0.6 - 0.79) * 0.5 = 0.695.
                ABClimbIndex = clb_150001_22 - (clb_150001_22 - clb_150001_24) * p
            ElseIf GrossWeight = 24 Then
                ABClimbIndex = clb_150001_24
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                p = (GrossWeight - 24) / (26 - 24)
                ' For a rounded weight of 25: 0.79 - (0.79 - 0.93) * 0.5 = 0.86.
                ABClimbIndex = clb_150001_24 - (clb_150001_24 - clb_150001_26) * p
            ElseIf GrossWeight = 26 Then
                ABClimbIndex = clb_150001_26
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                p = (GrossWeight - 26) / (28 - 26)
                ABClimbIndex = clb_150001_26 - (clb_150001_26 - clb_150001_28) * p
            ElseIf GrossWeight = 28 Then
                ABClimbIndex = clb_150001_28
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                p = (GrossWeight - 28) / (30 - 28)
                ' For a rounded weight of 29: 1.05 - (1.05 - 1.2) * 0.5 = 1.125.
                ABClimbIndex = clb_150001_28 - (clb_150001_28 - clb_150001_30) * p
            ElseIf GrossWeight = 30 Then
                ABClimbIndex = clb_150001_30
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                p = (GrossWeight - 30) / (32 - 30)
                ABClimbIndex = clb_150001_30 - (clb_150001_30 - clb_150001_32) * p
            ElseIf GrossWeight = 32 Then
                ABClimbIndex = clb_150001_32
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                p = (GrossWeight - 32) / (34 - 32)
                ' For a rounded weight of 33: 1.3 - (1.3 - 1.43) * 0.5 = 1.365.
                ABClimbIndex = clb_150001_32 - (clb_150001_32 - clb_150001_34) * p
            ElseIf GrossWeight = 34 Then
                ABClimbIndex = clb_150001_34
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                p = (GrossWeight - 34) / (36 - 34)
                ABClimbIndex = clb_150001_34 - (clb_150001_34 - clb_150001_36) * p
            ElseIf GrossWeight = 36 Then
                ABClimbIndex = clb_150001_36
            ElseIf GrossWeight > 36 And GrossWeight < 38 Then
                p = (GrossWeight - 36) / (38 - 36)
                ' For a rounded weight of 37: 1.58 - (1.58 - 1.65) * 0.5 = 1.615.
                ABClimbIndex = clb_150001_36 - (clb_150001_36 - clb_150001_38) * p
            ElseIf GrossWeight >= 38 Then
                ' Weights from 37500 lb upward return 1.65 at exactly 15000 ft.
                ABClimbIndex = clb_150001_38
            End If

            'Cruise Alt between 15000 and 20000
            '==================================
        ElseIf CruiseAlt > 15000 And CruiseAlt < 20000 Then
            ' Example: 16000 ft gives (16000 - 15000) / 5000 = 0.2. At a rounded weight of 20 the
            ' result is 0.41 + (0.6 - 0.41) * 0.2 = 0.448.
            Deriv = (CruiseAlt - 15000) / (20000 - 15000)

            If GrossWeight = 18 Then
                ' The 18 column first changes with altitude in this band. At 17500 ft, Deriv is
                ' 0.5, and 0.2 + 0.15 * 0.5 = 0.275.
                ABClimbIndex = clb_150001_18 + (clb_200001_18 - clb_150001_18) * Deriv
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                ' Only a rounded weight of 19 reaches this call. Here both columns change with
                ' altitude: 18 goes from 0.2 to 0.35, and 20 goes from 0.41 to 0.6.
                ABClimbIndex = Interpolate(18, 2, GrossWeight, clb_150001_18, clb_200001_18, clb_150001_20, clb_200001_20, Deriv)
            ElseIf GrossWeight = 20 Then
                ABClimbIndex = clb_150001_20 + (clb_200001_20 - clb_150001_20) * Deriv
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                ABClimbIndex = Interpolate(20, 2, GrossWeight, clb_150001_20, clb_200001_20, clb_150001_22, clb_200001_22, Deriv)
            ElseIf GrossWeight = 22 Then
                ABClimbIndex = clb_150001_22 + (clb_200001_22 - clb_150001_22) * Deriv
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                ABClimbIndex = Interpolate(22, 2, GrossWeight, clb_150001_22, clb_200001_22, clb_150001_24, clb_200001_24, Deriv)
            ElseIf GrossWeight = 24 Then
                ' At 18000 ft, Deriv is 0.6, so a rounded weight of 24 returns 0.79 + 0.31 * 0.6 =
                ' 0.976.
                ABClimbIndex = clb_150001_24 + (clb_200001_24 - clb_150001_24) * Deriv
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                ABClimbIndex = Interpolate(24, 2, GrossWeight, clb_150001_24, clb_200001_24, clb_150001_26, clb_200001_26, Deriv)
            ElseIf GrossWeight = 26 Then
                ABClimbIndex = clb_150001_26 + (clb_200001_26 - clb_150001_26) * Deriv
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                ABClimbIndex = Interpolate(26, 2, GrossWeight, clb_150001_26, clb_200001_26, clb_150001_28, clb_200001_28, Deriv)
            ElseIf GrossWeight = 28 Then
                ' At 19000 ft, Deriv is 0.8, so a rounded weight of 28 returns 1.05 + 0.43 * 0.8 =
                ' 1.394.
                ABClimbIndex = clb_150001_28 + (clb_200001_28 - clb_150001_28) * Deriv
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                ABClimbIndex = Interpolate(28, 2, GrossWeight, clb_150001_28, clb_200001_28, clb_150001_30, clb_200001_30, Deriv)
            ElseIf GrossWeight = 30 Then
                ABClimbIndex = clb_150001_30 + (clb_200001_30 - clb_150001_30) * Deriv
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                ABClimbIndex = Interpolate(30, 2, GrossWeight, clb_150001_30, clb_200001_30, clb_150001_32, clb_200001_32, Deriv)
            ElseIf GrossWeight = 32 Then
                ABClimbIndex = clb_150001_32 + (clb_200001_32 - clb_150001_32) * Deriv
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                ABClimbIndex = Interpolate(32, 2, GrossWeight, clb_150001_32, clb_200001_32, clb_150001_34, clb_200001_34, Deriv)
            ElseIf GrossWeight = 34 Then
                ' At 15500 ft, Deriv is 0.1, so a rounded weight of 34 returns 1.43 + 0.55 * 0.1 =
                ' 1.485.
                ABClimbIndex = clb_150001_34 + (clb_200001_34 - clb_150001_34) * Deriv
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                ABClimbIndex = Interpolate(34, 2, GrossWeight, clb_150001_34, clb_200001_34, clb_150001_36, clb_200001_36, Deriv)
            ElseIf GrossWeight = 36 Then
                ABClimbIndex = clb_150001_36 + (clb_200001_36 - clb_150001_36) * Deriv
            ElseIf GrossWeight > 36 And GrossWeight < 38 Then
                ABClimbIndex = Interpolate(36, 2, GrossWeight, clb_150001_36, clb_200001_36, clb_150001_38, clb_200001_38, Deriv)
            ElseIf GrossWeight >= 38 Then
                ' At 17000 ft, Deriv is 0.4, so weights of 37500 lb or more return 1.65 + 0.65 *
                ' 0.4 = 1.91.
                ABClimbIndex = clb_150001_38 + (clb_200001_38 - clb_150001_38) * Deriv
            End If

            'cruise alt = 20000
            '=================
        ElseIf CruiseAlt = 20000 Then

            If GrossWeight = 18 Then
                ' A rounded weight of 18 returns 0.35 at exactly 20000 ft.
                ABClimbIndex = clb_200001_18
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                p = (GrossWeight - 18) / (20 - 18)
                ABClimbIndex = clb_200001_18 - (clb_200001_18 - clb_200001_20) * p
            ElseIf GrossWeight = 20 Then
                ABClimbIndex = clb_200001_20
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                p = (GrossWeight - 20) / (22 - 20)
                ' For a rounded weight of 21: 0.6 - (0.6 - 0.85) * 0.5 = 0.725.
                ABClimbIndex = clb_200001_20 - (clb_200001_20 - clb_200001_22) * p
            ElseIf GrossWeight = 22 Then
                ABClimbIndex = clb_200001_22
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                p = (GrossWeight - 22) / (24 - 22)
                ABClimbIndex = clb_200001_22 - (clb_200001_22 - clb_200001_24) * p
            ElseIf GrossWeight = 24 Then
                ABClimbIndex = clb_200001_24
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                p = (GrossWeight - 24) / (26 - 24)
                ' At 20000 ft a rounded weight of 25 returns 1.1 - (1.1 - 1.3) * 0.5 = 1.2.
                ABClimbIndex = clb_200001_24 - (clb_200001_24 - clb_200001_26) * p
            ElseIf GrossWeight = 26 Then
                ABClimbIndex = clb_200001_26
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                p = (GrossWeight - 26) / (28 - 26)
                ' For a rounded weight of 27: 1.3 - (1.3 - 1.48) * 0.5 = 1.39.
                ABClimbIndex = clb_200001_26 - (clb_200001_26 - clb_200001_28) * p
            ElseIf GrossWeight = 28 Then
                ABClimbIndex = clb_200001_28
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                p = (GrossWeight - 28) / (30 - 28)
                ABClimbIndex = clb_200001_28 - (clb_200001_28 - clb_200001_30) * p
            ElseIf GrossWeight = 30 Then
                ABClimbIndex = clb_200001_30
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                p = (GrossWeight - 30) / (32 - 30)
                ' For a rounded weight of 31: 1.63 - (1.63 - 1.8) * 0.5 = 1.715.
                ABClimbIndex = clb_200001_30 - (clb_200001_30 - clb_200001_32) * p
            ElseIf GrossWeight = 32 Then
                ABClimbIndex = clb_200001_32
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                p = (GrossWeight - 32) / (34 - 32)
                ABClimbIndex = clb_200001_32 - (clb_200001_32 - clb_200001_34) * p
            ElseIf GrossWeight = 34 Then
                ABClimbIndex = clb_200001_34
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                p = (GrossWeight - 34) / (36 - 34)
                ' For a rounded weight of 35: 1.98 - (1.98 - 2.15) * 0.5 = 2.065.
                ABClimbIndex = clb_200001_34 - (clb_200001_34 - clb_200001_36) * p
            ElseIf GrossWeight = 36 Then
                ABClimbIndex = clb_200001_36
            ElseIf GrossWeight > 36 And GrossWeight < 38 Then
                p = (GrossWeight - 36) / (38 - 36)
                ABClimbIndex = clb_200001_36 - (clb_200001_36 - clb_200001_38) * p
            ElseIf GrossWeight >= 38 Then
                ' Weights from 37500 lb upward return 2.3 at exactly 20000 ft.
                ABClimbIndex = clb_200001_38
            End If

            'Cruise Alt between 20000 and 25000
            '==================================
        ElseIf CruiseAlt > 20000 And CruiseAlt < 25000 Then
            ' Example: 21000 ft gives Deriv 0.2. At a rounded weight of 26 the result is 1.3 +
            ' (1.72 - 1.3) * 0.2 = 1.384.
            Deriv = (CruiseAlt - 20000) / (25000 - 20000)

            If GrossWeight = 18 Then
                ' At 22500 ft, Deriv is 0.5, so a rounded weight of 18 returns 0.35 + 0.23 * 0.5 =
                ' 0.465.
                ABClimbIndex = clb_200001_18 + (clb_250001_18 - clb_200001_18) * Deriv
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                ABClimbIndex = Interpolate(18, 2, GrossWeight, clb_200001_18, clb_250001_18, clb_200001_20, clb_250001_20, Deriv)
            ElseIf GrossWeight = 20 Then
                ABClimbIndex = clb_200001_20 + (clb_250001_20 - clb_200001_20) * Deriv
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                ABClimbIndex = Interpolate(20, 2, GrossWeight, clb_200001_20, clb_250001_20, clb_200001_22, clb_250001_22, Deriv)
            ElseIf GrossWeight = 22 Then
                ABClimbIndex = clb_200001_22 + (clb_250001_22 - clb_200001_22) * Deriv
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                ABClimbIndex = Interpolate(22, 2, GrossWeight, clb_200001_22, clb_250001_22, clb_200001_24, clb_250001_24, Deriv)
            ElseIf GrossWeight = 24 Then
                ' At 24000 ft, Deriv is 0.8, so a rounded weight of 24 returns 1.1 + 0.35 * 0.8 =
                ' 1.38.
                ABClimbIndex = clb_200001_24 + (clb_250001_24 - clb_200001_24) * Deriv
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                ABClimbIndex = Interpolate(24, 2, GrossWeight, clb_200001_24, clb_250001_24, clb_200001_26, clb_250001_26, Deriv)
            ElseIf GrossWeight = 26 Then
                ABClimbIndex = clb_200001_26 + (clb_250001_26 - clb_200001_26) * Deriv
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                ABClimbIndex = Interpolate(26, 2, GrossWeight, clb_200001_26, clb_250001_26, clb_200001_28, clb_250001_28, Deriv)
            ElseIf GrossWeight = 28 Then
                ABClimbIndex = clb_200001_28 + (clb_250001_28 - clb_200001_28) * Deriv
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                ABClimbIndex = Interpolate(28, 2, GrossWeight, clb_200001_28, clb_250001_28, clb_200001_30, clb_250001_30, Deriv)
            ElseIf GrossWeight = 30 Then
                ' At 23000 ft, Deriv is 0.6, so a rounded weight of 30 returns 1.63 + 0.56 * 0.6 =
                ' 1.966.
                ABClimbIndex = clb_200001_30 + (clb_250001_30 - clb_200001_30) * Deriv
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                ABClimbIndex = Interpolate(30, 2, GrossWeight, clb_200001_30, clb_250001_30, clb_200001_32, clb_250001_32, Deriv)
            ElseIf GrossWeight = 32 Then
                ABClimbIndex = clb_200001_32 + (clb_250001_32 - clb_200001_32) * Deriv
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                ABClimbIndex = Interpolate(32, 2, GrossWeight, clb_200001_32, clb_250001_32, clb_200001_34, clb_250001_34, Deriv)
            ElseIf GrossWeight = 34 Then
                ABClimbIndex = clb_200001_34 + (clb_250001_34 - clb_200001_34) * Deriv
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                ABClimbIndex = Interpolate(34, 2, GrossWeight, clb_200001_34, clb_250001_34, clb_200001_36, clb_250001_36, Deriv)
            ElseIf GrossWeight = 36 Then
                ABClimbIndex = clb_200001_36 + (clb_250001_36 - clb_200001_36) * Deriv
            ElseIf GrossWeight > 36 And GrossWeight < 38 Then
                ABClimbIndex = Interpolate(36, 2, GrossWeight, clb_200001_36, clb_250001_36, clb_200001_38, clb_250001_38, Deriv)
            ElseIf GrossWeight >= 38 Then
                ' At 20500 ft, Deriv is 0.1, so weights of 37500 lb or more return 2.3 + 0.9 * 0.1
                ' = 2.39.
                ABClimbIndex = clb_200001_38 + (clb_250001_38 - clb_200001_38) * Deriv
            End If

            'cruise alt = 25000
            '=================
        ElseIf CruiseAlt = 25000 Then

            If GrossWeight = 18 Then
                ' A rounded weight of 18 returns 0.58 at exactly 25000 ft.
                ABClimbIndex = clb_250001_18
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                p = (GrossWeight - 18) / (20 - 18)
                ABClimbIndex = clb_250001_18 - (clb_250001_18 - clb_250001_20) * p
            ElseIf GrossWeight = 20 Then
                ABClimbIndex = clb_250001_20
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                p = (GrossWeight - 20) / (22 - 20)
                ' For a rounded weight of 21: 0.88 - (0.88 - 1.2) * 0.5 = 1.04.
                ABClimbIndex = clb_250001_20 - (clb_250001_20 - clb_250001_22) * p
            ElseIf GrossWeight = 22 Then
                ABClimbIndex = clb_250001_22
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                p = (GrossWeight - 22) / (24 - 22)
                ABClimbIndex = clb_250001_22 - (clb_250001_22 - clb_250001_24) * p
            ElseIf GrossWeight = 24 Then
                ABClimbIndex = clb_250001_24
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                p = (GrossWeight - 24) / (26 - 24)
                ' For a rounded weight of 25: 1.45 - (1.45 - 1.72) * 0.5 = 1.585.
                ABClimbIndex = clb_250001_24 - (clb_250001_24 - clb_250001_26) * p
            ElseIf GrossWeight = 26 Then
                ABClimbIndex = clb_250001_26
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                p = (GrossWeight - 26) / (28 - 26)
                ' At 25000 ft a rounded weight of 27 returns 1.72 - (1.72 - 1.95) * 0.5 = 1.835.
                ABClimbIndex = clb_250001_26 - (clb_250001_26 - clb_250001_28) * p
            ElseIf GrossWeight = 28 Then
                ABClimbIndex = clb_250001_28
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                p = (GrossWeight - 28) / (30 - 28)
                ABClimbIndex = clb_250001_28 - (clb_250001_28 - clb_250001_30) * p
            ElseIf GrossWeight = 30 Then
                ABClimbIndex = clb_250001_30
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                p = (GrossWeight - 30) / (32 - 30)
                ' For a rounded weight of 31: 2.19 - (2.19 - 2.4) * 0.5 = 2.295.
                ABClimbIndex = clb_250001_30 - (clb_250001_30 - clb_250001_32) * p
            ElseIf GrossWeight = 32 Then
                ABClimbIndex = clb_250001_32
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                p = (GrossWeight - 32) / (34 - 32)
                ABClimbIndex = clb_250001_32 - (clb_250001_32 - clb_250001_34) * p
            ElseIf GrossWeight = 34 Then
                ABClimbIndex = clb_250001_34
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                p = (GrossWeight - 34) / (36 - 34)
                ABClimbIndex = clb_250001_34 - (clb_250001_34 - clb_250001_36) * p
            ElseIf GrossWeight = 36 Then
                ABClimbIndex = clb_250001_36
            ElseIf GrossWeight > 36 And GrossWeight < 38 Then
                p = (GrossWeight - 36) / (38 - 36)
                ABClimbIndex = clb_250001_36 - (clb_250001_36 - clb_250001_38) * p
            ElseIf GrossWeight >= 38 Then
                ' Weights from 37500 lb upward return 3.2 at exactly 25000 ft.
                ABClimbIndex = clb_250001_38
            End If

            'Cruise Alt between 25000 and 30000
            '==================================
        ElseIf CruiseAlt > 25000 And CruiseAlt < 30000 Then
            ' Example: 27500 ft gives Deriv 0.5. At a rounded weight of 28 the result is 1.95 +
            ' (2.58 - 1.95) * 0.5 = 2.265.
            Deriv = (CruiseAlt - 25000) / (30000 - 25000)

            If GrossWeight = 18 Then
                ' At 26000 ft, Deriv is 0.2, so a rounded weight of 18 returns 0.58 + 0.27 * 0.2 =
                ' 0.634.
                ABClimbIndex = clb_250001_18 + (clb_300001_18 - clb_250001_18) * Deriv
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                ABClimbIndex = Interpolate(18, 2, GrossWeight, clb_250001_18, clb_300001_18, clb_250001_20, clb_300001_20, Deriv)
            ElseIf GrossWeight = 20 Then
                ABClimbIndex = clb_250001_20 + (clb_300001_20 - clb_250001_20) * Deriv
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                ABClimbIndex = Interpolate(20, 2, GrossWeight, clb_250001_20, clb_300001_20, clb_250001_22, clb_300001_22, Deriv)
            ElseIf GrossWeight = 22 Then
                ABClimbIndex = clb_250001_22 + (clb_300001_22 - clb_250001_22) * Deriv
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                ' Only a rounded weight of 23 reaches this call, covering 22501 to 23499 lb. The
                ' lower and upper rows passed are the 25000 and 30000 ft rows.
                ABClimbIndex = Interpolate(22, 2, GrossWeight, clb_250001_22, clb_300001_22, clb_250001_24, clb_300001_24, Deriv)
            ElseIf GrossWeight = 24 Then
                ABClimbIndex = clb_250001_24 + (clb_300001_24 - clb_250001_24) * Deriv
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                ABClimbIndex = Interpolate(24, 2, GrossWeight, clb_250001_24, clb_300001_24, clb_250001_26, clb_300001_26, Deriv)
            ElseIf GrossWeight = 26 Then
                ' At 29000 ft, Deriv is 0.8, so a rounded weight of 26 returns 1.72 + 0.56 * 0.8 =
                ' 2.168.
                ABClimbIndex = clb_250001_26 + (clb_300001_26 - clb_250001_26) * Deriv
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                ABClimbIndex = Interpolate(26, 2, GrossWeight, clb_250001_26, clb_300001_26, clb_250001_28, clb_300001_28, Deriv)
            ElseIf GrossWeight = 28 Then
                ABClimbIndex = clb_250001_28 + (clb_300001_28 - clb_250001_28) * Deriv
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                ABClimbIndex = Interpolate(28, 2, GrossWeight, clb_250001_28, clb_300001_28, clb_250001_30, clb_300001_30, Deriv)
            ElseIf GrossWeight = 30 Then
                ABClimbIndex = clb_250001_30 + (clb_300001_30 - clb_250001_30) * Deriv
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                ABClimbIndex = Interpolate(30, 2, GrossWeight, clb_250001_30, clb_300001_30, clb_250001_32, clb_300001_32, Deriv)
            ElseIf GrossWeight = 32 Then
                ABClimbIndex = clb_250001_32 + (clb_300001_32 - clb_250001_32) * Deriv
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                ABClimbIndex = Interpolate(32, 2, GrossWeight, clb_250001_32, clb_300001_32, clb_250001_34, clb_300001_34, Deriv)
            ElseIf GrossWeight = 34 Then
                ABClimbIndex = clb_250001_34 + (clb_300001_34 - clb_250001_34) * Deriv
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                ABClimbIndex = Interpolate(34, 2, GrossWeight, clb_250001_34, clb_300001_34, clb_250001_36, clb_300001_36, Deriv)
            ElseIf GrossWeight = 36 Then
                ABClimbIndex = clb_250001_36 + (clb_300001_36 - clb_250001_36) * Deriv
            ElseIf GrossWeight > 36 And GrossWeight < 38 Then
                ABClimbIndex = Interpolate(36, 2, GrossWeight, clb_250001_36, clb_300001_36, clb_250001_38, clb_300001_38, Deriv)
            ElseIf GrossWeight >= 38 Then
                ' At 28500 ft, Deriv is 0.7, so weights of 37500 lb or more return 3.2 + 0.7 * 0.7
                ' = 3.69.
                ABClimbIndex = clb_250001_38 + (clb_300001_38 - clb_250001_38) * Deriv
            End If

            'cruise alt = 30000
            '=================
        ElseIf CruiseAlt = 30000 Then

            If GrossWeight = 18 Then
                ' A rounded weight of 18 returns 0.85 at exactly 30000 ft.
                ABClimbIndex = clb_300001_18
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                p = (GrossWeight - 18) / (20 - 18)
                ABClimbIndex = clb_300001_18 - (clb_300001_18 - clb_300001_20) * p
            ElseIf GrossWeight = 20 Then
                ABClimbIndex = clb_300001_20
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                p = (GrossWeight - 20) / (22 - 20)
                ' For a rounded weight of 21: 1.22 - (1.22 - 1.6) * 0.5 = 1.41.
                ABClimbIndex = clb_300001_20 - (clb_300001_20 - clb_300001_22) * p
            ElseIf GrossWeight = 22 Then
                ABClimbIndex = clb_300001_22
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                p = (GrossWeight - 22) / (24 - 22)
                ABClimbIndex = clb_300001_22 - (clb_300001_22 - clb_300001_24) * p
            ElseIf GrossWeight = 24 Then
                ABClimbIndex = clb_300001_24
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                p = (GrossWeight - 24) / (26 - 24)
                ' For a rounded weight of 25: 1.98 - (1.98 - 2.28) * 0.5 = 2.13.
                ABClimbIndex = clb_300001_24 - (clb_300001_24 - clb_300001_26) * p
            ElseIf GrossWeight = 26 Then
                ABClimbIndex = clb_300001_26
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                p = (GrossWeight - 26) / (28 - 26)
                ABClimbIndex = clb_300001_26 - (clb_300001_26 - clb_300001_28) * p
            ElseIf GrossWeight = 28 Then
                ABClimbIndex = clb_300001_28
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                p = (GrossWeight - 28) / (30 - 28)
                ' At 30000 ft a rounded weight of 29 returns 2.58 - (2.58 - 2.85) * 0.5 = 2.715.
                ABClimbIndex = clb_300001_28 - (clb_300001_28 - clb_300001_30) * p
            ElseIf GrossWeight = 30 Then
                ABClimbIndex = clb_300001_30
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                p = (GrossWeight - 30) / (32 - 30)
                ABClimbIndex = clb_300001_30 - (clb_300001_30 - clb_300001_32) * p
            ElseIf GrossWeight = 32 Then
                ABClimbIndex = clb_300001_32
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                p = (GrossWeight - 32) / (34 - 32)
                ' For a rounded weight of 33: 3.12 - (3.12 - 3.4) * 0.5 = 3.26.
                ABClimbIndex = clb_300001_32 - (clb_300001_32 - clb_300001_34) * p
            ElseIf GrossWeight = 34 Then
                ABClimbIndex = clb_300001_34
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                p = (GrossWeight - 34) / (36 - 34)
                ABClimbIndex = clb_300001_34 - (clb_300001_34 - clb_300001_36) * p
            ElseIf GrossWeight = 36 Then
                ABClimbIndex = clb_300001_36
            ElseIf GrossWeight > 36 And GrossWeight < 38 Then
                p = (GrossWeight - 36) / (38 - 36)
                ABClimbIndex = clb_300001_36 - (clb_300001_36 - clb_300001_38) * p
            ElseIf GrossWeight >= 38 Then
                ' Weights from 37500 lb upward return 3.9 at exactly 30000 ft.
                ABClimbIndex = clb_300001_38
            End If

            'Cruise Alt between 30000 and 35000
            '==================================
        ElseIf CruiseAlt > 30000 And CruiseAlt < 35000 Then
            ' Example: 31000 ft gives Deriv 0.2. At a rounded weight of 34 the result is 3.4 +
            ' (4.45 - 3.4) * 0.2 = 3.61.
            Deriv = (CruiseAlt - 30000) / (35000 - 30000)

            If GrossWeight = 18 Then
                ' At 32500 ft, Deriv is 0.5, so a rounded weight of 18 returns 0.85 + 0.43 * 0.5 =
                ' 1.065.
                ABClimbIndex = clb_300001_18 + (clb_350001_18 - clb_300001_18) * Deriv
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                ABClimbIndex = Interpolate(18, 2, GrossWeight, clb_300001_18, clb_350001_18, clb_300001_20, clb_350001_20, Deriv)
            ElseIf GrossWeight = 20 Then
                ABClimbIndex = clb_300001_20 + (clb_350001_20 - clb_300001_20) * Deriv
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                ABClimbIndex = Interpolate(20, 2, GrossWeight, clb_300001_20, clb_350001_20, clb_300001_22, clb_350001_22, Deriv)
            ElseIf GrossWeight = 22 Then
                ABClimbIndex = clb_300001_22 + (clb_350001_22 - clb_300001_22) * Deriv
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                ABClimbIndex = Interpolate(22, 2, GrossWeight, clb_300001_22, clb_350001_22, clb_300001_24, clb_350001_24, Deriv)
            ElseIf GrossWeight = 24 Then
                ' At 34000 ft, Deriv is 0.8, so a rounded weight of 24 returns 1.98 + 0.62 * 0.8 =
                ' 2.476.
                ABClimbIndex = clb_300001_24 + (clb_350001_24 - clb_300001_24) * Deriv
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                ABClimbIndex = Interpolate(24, 2, GrossWeight, clb_300001_24, clb_350001_24, clb_300001_26, clb_350001_26, Deriv)
            ElseIf GrossWeight = 26 Then
                ABClimbIndex = clb_300001_26 + (clb_350001_26 - clb_300001_26) * Deriv
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                ABClimbIndex = Interpolate(26, 2, GrossWeight, clb_300001_26, clb_350001_26, clb_300001_28, clb_350001_28, Deriv)
            ElseIf GrossWeight = 28 Then
                ABClimbIndex = clb_300001_28 + (clb_350001_28 - clb_300001_28) * Deriv
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                ABClimbIndex = Interpolate(28, 2, GrossWeight, clb_300001_28, clb_350001_28, clb_300001_30, clb_350001_30, Deriv)
            ElseIf GrossWeight = 30 Then
                ' At 33000 ft, Deriv is 0.6, so a rounded weight of 30 returns 2.85 + 0.85 * 0.6 =
                ' 3.36.
                ABClimbIndex = clb_300001_30 + (clb_350001_30 - clb_300001_30) * Deriv
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                ABClimbIndex = Interpolate(30, 2, GrossWeight, clb_300001_30, clb_350001_30, clb_300001_32, clb_350001_32, Deriv)
            ElseIf GrossWeight = 32 Then
                ABClimbIndex = clb_300001_32 + (clb_350001_32 - clb_300001_32) * Deriv
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                ABClimbIndex = Interpolate(32, 2, GrossWeight, clb_300001_32, clb_350001_32, clb_300001_34, clb_350001_34, Deriv)
            ElseIf GrossWeight = 34 Then
                ABClimbIndex = clb_300001_34 + (clb_350001_34 - clb_300001_34) * Deriv
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                ABClimbIndex = Interpolate(34, 2, GrossWeight, clb_300001_34, clb_350001_34, clb_300001_36, clb_350001_36, Deriv)
            ElseIf GrossWeight = 36 Then
                ABClimbIndex = clb_300001_36 + (clb_350001_36 - clb_300001_36) * Deriv
            ElseIf GrossWeight > 36 And GrossWeight < 38 Then
                ABClimbIndex = Interpolate(36, 2, GrossWeight, clb_300001_36, clb_350001_36, clb_300001_38, clb_350001_38, Deriv)
            ElseIf GrossWeight >= 38 Then
                ' At 30500 ft, Deriv is 0.1, so weights of 37500 lb or more return 3.9 + 1.3 * 0.1
                ' = 4.03.
                ABClimbIndex = clb_300001_38 + (clb_350001_38 - clb_300001_38) * Deriv
            End If

            'cruise alt = 35000
            '=================
        ElseIf CruiseAlt = 35000 Then

            If GrossWeight = 18 Then
                ' A rounded weight of 18 returns 1.28 at exactly 35000 ft.
                ABClimbIndex = clb_350001_18
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                p = (GrossWeight - 18) / (20 - 18)
                ABClimbIndex = clb_350001_18 - (clb_350001_18 - clb_350001_20) * p
            ElseIf GrossWeight = 20 Then
                ABClimbIndex = clb_350001_20
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                p = (GrossWeight - 20) / (22 - 20)
                ' For a rounded weight of 21: 1.7 - (1.7 - 2.19) * 0.5 = 1.945.
                ABClimbIndex = clb_350001_20 - (clb_350001_20 - clb_350001_22) * p
            ElseIf GrossWeight = 22 Then
                ABClimbIndex = clb_350001_22
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                p = (GrossWeight - 22) / (24 - 22)
                ABClimbIndex = clb_350001_22 - (clb_350001_22 - clb_350001_24) * p
            ElseIf GrossWeight = 24 Then
                ABClimbIndex = clb_350001_24
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                p = (GrossWeight - 24) / (26 - 24)
                ' For a rounded weight of 25: 2.6 - (2.6 - 2.99) * 0.5 = 2.795.
                ABClimbIndex = clb_350001_24 - (clb_350001_24 - clb_350001_26) * p
            ElseIf GrossWeight = 26 Then
                ABClimbIndex = clb_350001_26
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                p = (GrossWeight - 26) / (28 - 26)
                ABClimbIndex = clb_350001_26 - (clb_350001_26 - clb_350001_28) * p
            ElseIf GrossWeight = 28 Then
                ABClimbIndex = clb_350001_28
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                p = (GrossWeight - 28) / (30 - 28)
                ABClimbIndex = clb_350001_28 - (clb_350001_28 - clb_350001_30) * p
            ElseIf GrossWeight = 30 Then
                ABClimbIndex = clb_350001_30
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                p = (GrossWeight - 30) / (32 - 30)
                ' At 35000 ft a rounded weight of 31 returns 3.7 - (3.7 - 4.09) * 0.5 = 3.895.
                ABClimbIndex = clb_350001_30 - (clb_350001_30 - clb_350001_32) * p
            ElseIf GrossWeight = 32 Then
                ABClimbIndex = clb_350001_32
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                p = (GrossWeight - 32) / (34 - 32)
                ABClimbIndex = clb_350001_32 - (clb_350001_32 - clb_350001_34) * p
            ElseIf GrossWeight = 34 Then
                ABClimbIndex = clb_350001_34
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                p = (GrossWeight - 34) / (36 - 34)
                ' For a rounded weight of 35: 4.45 - (4.45 - 4.82) * 0.5 = 4.635.
                ABClimbIndex = clb_350001_34 - (clb_350001_34 - clb_350001_36) * p
            ElseIf GrossWeight = 36 Then
                ABClimbIndex = clb_350001_36
            ElseIf GrossWeight > 36 And GrossWeight < 38 Then
                p = (GrossWeight - 36) / (38 - 36)
                ABClimbIndex = clb_350001_36 - (clb_350001_36 - clb_350001_38) * p
            ElseIf GrossWeight >= 38 Then
                ' Weights from 37500 lb upward return 5.2 at exactly 35000 ft.
                ABClimbIndex = clb_350001_38
            End If

            'Cruise Alt between 35000 and 40000
            '==================================
        ElseIf CruiseAlt > 35000 And CruiseAlt < 40000 Then
            ' Example: 36000 ft gives Deriv 0.2. At a rounded weight of 18 the result is 1.28 +
            ' (1.95 - 1.28) * 0.2 = 1.414.
            Deriv = (CruiseAlt - 35000) / (40000 - 35000)

            If GrossWeight = 18 Then
                ABClimbIndex = clb_350001_18 + (clb_400001_18 - clb_350001_18) * Deriv
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                ABClimbIndex = Interpolate(18, 2, GrossWeight, clb_350001_18, clb_400001_18, clb_350001_20, clb_400001_20, Deriv)
            ElseIf GrossWeight = 20 Then
                ' At 37500 ft, Deriv is 0.5, so a rounded weight of 20 returns 1.7 + 0.8 * 0.5 =
                ' 2.1.
                ABClimbIndex = clb_350001_20 + (clb_400001_20 - clb_350001_20) * Deriv
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                ABClimbIndex = Interpolate(20, 2, GrossWeight, clb_350001_20, clb_400001_20, clb_350001_22, clb_400001_22, Deriv)
            ElseIf GrossWeight = 22 Then
                ABClimbIndex = clb_350001_22 + (clb_400001_22 - clb_350001_22) * Deriv
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                ABClimbIndex = Interpolate(22, 2, GrossWeight, clb_350001_22, clb_400001_22, clb_350001_24, clb_400001_24, Deriv)
            ElseIf GrossWeight = 24 Then
                ABClimbIndex = clb_350001_24 + (clb_400001_24 - clb_350001_24) * Deriv
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                ABClimbIndex = Interpolate(24, 2, GrossWeight, clb_350001_24, clb_400001_24, clb_350001_26, clb_400001_26, Deriv)
            ElseIf GrossWeight = 26 Then
                ' At 39000 ft, Deriv is 0.8, so a rounded weight of 26 returns 2.99 + 1.09 * 0.8 =
                ' 3.862.
                ABClimbIndex = clb_350001_26 + (clb_400001_26 - clb_350001_26) * Deriv
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                ABClimbIndex = Interpolate(26, 2, GrossWeight, clb_350001_26, clb_400001_26, clb_350001_28, clb_400001_28, Deriv)
            ElseIf GrossWeight = 28 Then
                ABClimbIndex = clb_350001_28 + (clb_400001_28 - clb_350001_28) * Deriv
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                ABClimbIndex = Interpolate(28, 2, GrossWeight, clb_350001_28, clb_400001_28, clb_350001_30, clb_400001_30, Deriv)
            ElseIf GrossWeight = 30 Then
                ABClimbIndex = clb_350001_30 + (clb_400001_30 - clb_350001_30) * Deriv
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                ABClimbIndex = Interpolate(30, 2, GrossWeight, clb_350001_30, clb_400001_30, clb_350001_32, clb_400001_32, Deriv)
            ElseIf GrossWeight = 32 Then
                ' At 38000 ft, Deriv is 0.6, so a rounded weight of 32 returns 4.09 + 1.49 * 0.6 =
                ' 4.984.
                ABClimbIndex = clb_350001_32 + (clb_400001_32 - clb_350001_32) * Deriv
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                ABClimbIndex = Interpolate(32, 2, GrossWeight, clb_350001_32, clb_400001_32, clb_350001_34, clb_400001_34, Deriv)
            ElseIf GrossWeight = 34 Then
                ABClimbIndex = clb_350001_34 + (clb_400001_34 - clb_350001_34) * Deriv
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                ABClimbIndex = Interpolate(34, 2, GrossWeight, clb_350001_34, clb_400001_34, clb_350001_36, clb_400001_36, Deriv)
            ElseIf GrossWeight = 36 Then
                ABClimbIndex = clb_350001_36 + (clb_400001_36 - clb_350001_36) * Deriv
            ElseIf GrossWeight > 36 And GrossWeight < 38 Then
                ABClimbIndex = Interpolate(36, 2, GrossWeight, clb_350001_36, clb_400001_36, clb_350001_38, clb_400001_38, Deriv)
            ElseIf GrossWeight >= 38 Then
                ' At 35500 ft, Deriv is 0.1, so weights of 37500 lb or more return 5.2 + 2.02 *
                ' 0.1 = 5.402.
                ABClimbIndex = clb_350001_38 + (clb_400001_38 - clb_350001_38) * Deriv
            End If

            'cruise alt = 40000
            '=================
        ElseIf CruiseAlt = 40000 Then

            If GrossWeight = 18 Then
                ' A rounded weight of 18 returns 1.95 at exactly 40000 ft.
                ABClimbIndex = clb_400001_18
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                p = (GrossWeight - 18) / (20 - 18)
                ABClimbIndex = clb_400001_18 - (clb_400001_18 - clb_400001_20) * p
            ElseIf GrossWeight = 20 Then
                ABClimbIndex = clb_400001_20
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                p = (GrossWeight - 20) / (22 - 20)
                ' For a rounded weight of 21: 2.5 - (2.5 - 3.03) * 0.5 = 2.765.
                ABClimbIndex = clb_400001_20 - (clb_400001_20 - clb_400001_22) * p
            ElseIf GrossWeight = 22 Then
                ABClimbIndex = clb_400001_22
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                p = (GrossWeight - 22) / (24 - 22)
                ABClimbIndex = clb_400001_22 - (clb_400001_22 - clb_400001_24) * p
            ElseIf GrossWeight = 24 Then
                ABClimbIndex = clb_400001_24
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                p = (GrossWeight - 24) / (26 - 24)
                ' For a rounded weight of 25: 3.58 - (3.58 - 4.08) * 0.5 = 3.83.
                ABClimbIndex = clb_400001_24 - (clb_400001_24 - clb_400001_26) * p
            ElseIf GrossWeight = 26 Then
                ABClimbIndex = clb_400001_26
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                p = (GrossWeight - 26) / (28 - 26)
                ABClimbIndex = clb_400001_26 - (clb_400001_26 - clb_400001_28) * p
            ElseIf GrossWeight = 28 Then
                ABClimbIndex = clb_400001_28
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                p = (GrossWeight - 28) / (30 - 28)
                ' For a rounded weight of 29: 4.59 - (4.59 - 5.05) * 0.5 = 4.82.
                ABClimbIndex = clb_400001_28 - (clb_400001_28 - clb_400001_30) * p
            ElseIf GrossWeight = 30 Then
                ABClimbIndex = clb_400001_30
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                p = (GrossWeight - 30) / (32 - 30)
                ABClimbIndex = clb_400001_30 - (clb_400001_30 - clb_400001_32) * p
            ElseIf GrossWeight = 32 Then
                ABClimbIndex = clb_400001_32
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                p = (GrossWeight - 32) / (34 - 32)
                ' At 40000 ft a rounded weight of 33 returns 5.58 - (5.58 - 6.1) * 0.5 = 5.84.
                ABClimbIndex = clb_400001_32 - (clb_400001_32 - clb_400001_34) * p
            ElseIf GrossWeight = 34 Then
                ABClimbIndex = clb_400001_34
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                p = (GrossWeight - 34) / (36 - 34)
                ABClimbIndex = clb_400001_34 - (clb_400001_34 - clb_400001_36) * p
            ElseIf GrossWeight = 36 Then
                ABClimbIndex = clb_400001_36
            ElseIf GrossWeight > 36 And GrossWeight < 38 Then
                p = (GrossWeight - 36) / (38 - 36)
                ' For a rounded weight of 37: 6.68 - (6.68 - 7.22) * 0.5 = 6.95.
                ABClimbIndex = clb_400001_36 - (clb_400001_36 - clb_400001_38) * p
            ElseIf GrossWeight >= 38 Then
                ' Weights from 37500 lb upward return 7.22 at exactly 40000 ft.
                ABClimbIndex = clb_400001_38
            End If

            'Cruise Alt between 40000 and 45000
            '==================================
        ElseIf CruiseAlt > 40000 And CruiseAlt < 45000 Then
            ' Example: 42500 ft gives Deriv 0.5. At a rounded weight of 36 the result is 6.68 +
            ' (10.5 - 6.68) * 0.5 = 8.59.
            Deriv = (CruiseAlt - 40000) / (45000 - 40000)

            If GrossWeight = 18 Then
                ' At 41000 ft, Deriv is 0.2, so a rounded weight of 18 returns 1.95 + 0.95 * 0.2 =
                ' 2.14.
                ABClimbIndex = clb_400001_18 + (clb_450001_18 - clb_400001_18) * Deriv
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                ABClimbIndex = Interpolate(18, 2, GrossWeight, clb_400001_18, clb_450001_18, clb_400001_20, clb_450001_20, Deriv)
            ElseIf GrossWeight = 20 Then
                ABClimbIndex = clb_400001_20 + (clb_450001_20 - clb_400001_20) * Deriv
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                ABClimbIndex = Interpolate(20, 2, GrossWeight, clb_400001_20, clb_450001_20, clb_400001_22, clb_450001_22, Deriv)
            ElseIf GrossWeight = 22 Then
                ABClimbIndex = clb_400001_22 + (clb_450001_22 - clb_400001_22) * Deriv
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                ABClimbIndex = Interpolate(22, 2, GrossWeight, clb_400001_22, clb_450001_22, clb_400001_24, clb_450001_24, Deriv)
            ElseIf GrossWeight = 24 Then
                ' At 43000 ft, Deriv is 0.6, so a rounded weight of 24 returns 3.58 + 1.47 * 0.6 =
                ' 4.462.
                ABClimbIndex = clb_400001_24 + (clb_450001_24 - clb_400001_24) * Deriv
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                ABClimbIndex = Interpolate(24, 2, GrossWeight, clb_400001_24, clb_450001_24, clb_400001_26, clb_450001_26, Deriv)
            ElseIf GrossWeight = 26 Then
                ABClimbIndex = clb_400001_26 + (clb_450001_26 - clb_400001_26) * Deriv
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                ABClimbIndex = Interpolate(26, 2, GrossWeight, clb_400001_26, clb_450001_26, clb_400001_28, clb_450001_28, Deriv)
            ElseIf GrossWeight = 28 Then
                ABClimbIndex = clb_400001_28 + (clb_450001_28 - clb_400001_28) * Deriv
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                ABClimbIndex = Interpolate(28, 2, GrossWeight, clb_400001_28, clb_450001_28, clb_400001_30, clb_450001_30, Deriv)
            ElseIf GrossWeight = 30 Then
                ' At 44000 ft, Deriv is 0.8, so a rounded weight of 30 returns 5.05 + 2.23 * 0.8 =
                ' 6.834.
                ABClimbIndex = clb_400001_30 + (clb_450001_30 - clb_400001_30) * Deriv
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                ABClimbIndex = Interpolate(30, 2, GrossWeight, clb_400001_30, clb_450001_30, clb_400001_32, clb_450001_32, Deriv)
            ElseIf GrossWeight = 32 Then
                ABClimbIndex = clb_400001_32 + (clb_450001_32 - clb_400001_32) * Deriv
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                ABClimbIndex = Interpolate(32, 2, GrossWeight, clb_400001_32, clb_450001_32, clb_400001_34, clb_450001_34, Deriv)
            ElseIf GrossWeight = 34 Then
                ABClimbIndex = clb_400001_34 + (clb_450001_34 - clb_400001_34) * Deriv
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                ABClimbIndex = Interpolate(34, 2, GrossWeight, clb_400001_34, clb_450001_34, clb_400001_36, clb_450001_36, Deriv)
            ElseIf GrossWeight = 36 Then
                ABClimbIndex = clb_400001_36 + (clb_450001_36 - clb_400001_36) * Deriv
            ElseIf GrossWeight > 36 And GrossWeight < 38 Then
                ABClimbIndex = Interpolate(36, 2, GrossWeight, clb_400001_36, clb_450001_36, clb_400001_38, clb_450001_38, Deriv)
            ElseIf GrossWeight >= 38 Then
                ' At 42500 ft, Deriv is 0.5, so weights of 37500 lb or more return 7.22 + 4.78 *
                ' 0.5 = 9.61.
                ABClimbIndex = clb_400001_38 + (clb_450001_38 - clb_400001_38) * Deriv
            End If

            'cruise alt = 45000
            '=================
        ElseIf CruiseAlt = 45000 Then

            If GrossWeight = 18 Then
                ' A rounded weight of 18 returns 2.9 at exactly 45000 ft.
                ABClimbIndex = clb_450001_18
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                p = (GrossWeight - 18) / (20 - 18)
                ABClimbIndex = clb_450001_18 - (clb_450001_18 - clb_450001_20) * p
            ElseIf GrossWeight = 20 Then
                ABClimbIndex = clb_450001_20
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                p = (GrossWeight - 20) / (22 - 20)
                ' For a rounded weight of 21: 3.63 - (3.63 - 4.35) * 0.5 = 3.99.
                ABClimbIndex = clb_450001_20 - (clb_450001_20 - clb_450001_22) * p
            ElseIf GrossWeight = 22 Then
                ABClimbIndex = clb_450001_22
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                p = (GrossWeight - 22) / (24 - 22)
                ABClimbIndex = clb_450001_22 - (clb_450001_22 - clb_450001_24) * p
            ElseIf GrossWeight = 24 Then
                ABClimbIndex = clb_450001_24
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                p = (GrossWeight - 24) / (26 - 24)
                ' For a rounded weight of 25: 5.05 - (5.05 - 5.75) * 0.5 = 5.4.
                ABClimbIndex = clb_450001_24 - (clb_450001_24 - clb_450001_26) * p
            ElseIf GrossWeight = 26 Then
                ABClimbIndex = clb_450001_26
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                p = (GrossWeight - 26) / (28 - 26)
                ABClimbIndex = clb_450001_26 - (clb_450001_26 - clb_450001_28) * p
            ElseIf GrossWeight = 28 Then
                ABClimbIndex = clb_450001_28
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                p = (GrossWeight - 28) / (30 - 28)
                ABClimbIndex = clb_450001_28 - (clb_450001_28 - clb_450001_30) * p
            ElseIf GrossWeight = 30 Then
                ABClimbIndex = clb_450001_30
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                p = (GrossWeight - 30) / (32 - 30)
                ' For a rounded weight of 31: 7.28 - (7.28 - 8.15) * 0.5 = 7.715.
                ABClimbIndex = clb_450001_30 - (clb_450001_30 - clb_450001_32) * p
            ElseIf GrossWeight = 32 Then
                ABClimbIndex = clb_450001_32
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                p = (GrossWeight - 32) / (34 - 32)
                ABClimbIndex = clb_450001_32 - (clb_450001_32 - clb_450001_34) * p
            ElseIf GrossWeight = 34 Then
                ABClimbIndex = clb_450001_34
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                p = (GrossWeight - 34) / (36 - 34)
                ' At 45000 ft a rounded weight of 35 returns 9.15 - (9.15 - 10.5) * 0.5 = 9.825.
                ABClimbIndex = clb_450001_34 - (clb_450001_34 - clb_450001_36) * p
            ElseIf GrossWeight = 36 Then
                ABClimbIndex = clb_450001_36
            ElseIf GrossWeight > 36 And GrossWeight < 38 Then
                p = (GrossWeight - 36) / (38 - 36)
                ' For a rounded weight of 37: 10.5 - (10.5 - 12.0) * 0.5 = 11.25.
                ABClimbIndex = clb_450001_36 - (clb_450001_36 - clb_450001_38) * p
            ElseIf GrossWeight >= 38 Then
                ' Weights from 37500 lb upward return 12.0 here, the largest value stored in the
                ' table.
                ABClimbIndex = clb_450001_38
            End If

            'Cruise Alt between 45000 and 50000
            '==================================
        ElseIf CruiseAlt > 45000 And CruiseAlt < 50000 Then
            ' This is the top band, so Deriv never reaches 1 here; exactly 50000 ft has its own
            ' block. Example: 47500 ft gives Deriv 0.5. At a rounded weight of 24 the result is
            ' 5.05 + (7.6 - 5.05) * 0.5 = 6.325.
            Deriv = (CruiseAlt - 45000) / (50000 - 45000)

            If GrossWeight = 18 Then
                ' At 49000 ft, Deriv is 0.8, so a rounded weight of 18 returns 2.9 + 1.55 * 0.8 =
                ' 4.14.
                ABClimbIndex = clb_450001_18 + (clb_500001_18 - clb_450001_18) * Deriv
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                ABClimbIndex = Interpolate(18, 2, GrossWeight, clb_450001_18, clb_500001_18, clb_450001_20, clb_500001_20, Deriv)
            ElseIf GrossWeight = 20 Then
                ABClimbIndex = clb_450001_20 + (clb_500001_20 - clb_450001_20) * Deriv
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                ABClimbIndex = Interpolate(20, 2, GrossWeight, clb_450001_20, clb_500001_20, clb_450001_22, clb_500001_22, Deriv)
            ElseIf GrossWeight = 22 Then
                ABClimbIndex = clb_450001_22 + (clb_500001_22 - clb_450001_22) * Deriv
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                ABClimbIndex = Interpolate(22, 2, GrossWeight, clb_450001_22, clb_500001_22, clb_450001_24, clb_500001_24, Deriv)
            ElseIf GrossWeight = 24 Then
                ABClimbIndex = clb_450001_24 + (clb_500001_24 - clb_450001_24) * Deriv
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                ABClimbIndex = Interpolate(24, 2, GrossWeight, clb_450001_24, clb_500001_24, clb_450001_26, clb_500001_26, Deriv)
            ElseIf GrossWeight = 26 Then
                ABClimbIndex = clb_450001_26 + (clb_500001_26 - clb_450001_26) * Deriv
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                ABClimbIndex = Interpolate(26, 2, GrossWeight, clb_450001_26, clb_500001_26, clb_450001_28, clb_500001_28, Deriv)
            ElseIf GrossWeight = 28 Then
                ABClimbIndex = clb_450001_28 + (clb_500001_28 - clb_450001_28) * Deriv
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                ABClimbIndex = Interpolate(28, 2, GrossWeight, clb_450001_28, clb_500001_28, clb_450001_30, clb_500001_30, Deriv)
            ElseIf GrossWeight = 30 Then
                ' At 48000 ft, Deriv is 0.6, so a rounded weight of 30 returns 7.28 + 3.72 * 0.6 =
                ' 9.512.
                ABClimbIndex = clb_450001_30 + (clb_500001_30 - clb_450001_30) * Deriv
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                ABClimbIndex = Interpolate(30, 2, GrossWeight, clb_450001_30, clb_500001_30, clb_450001_32, clb_500001_32, Deriv)
            ElseIf GrossWeight = 32 Then
                ABClimbIndex = clb_450001_32 + (clb_500001_32 - clb_450001_32) * Deriv
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                ABClimbIndex = Interpolate(32, 2, GrossWeight, clb_450001_32, clb_500001_32, clb_450001_34, clb_500001_34, Deriv)
            ElseIf GrossWeight = 34 Then
                ABClimbIndex = clb_450001_34 + (clb_500001_34 - clb_450001_34) * Deriv
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                ABClimbIndex = Interpolate(34, 2, GrossWeight, clb_450001_34, clb_500001_34, clb_450001_36, clb_500001_36, Deriv)
            ElseIf GrossWeight = 36 Then
                ' At 47500 ft, Deriv is 0.5, so a rounded weight of 36 returns 10.5 + 0.5 * 0.5 =
                ' 10.75.
                ABClimbIndex = clb_450001_36 + (clb_500001_36 - clb_450001_36) * Deriv
            ElseIf GrossWeight > 36 And GrossWeight < 38 Then
                ABClimbIndex = Interpolate(36, 2, GrossWeight, clb_450001_36, clb_500001_36, clb_450001_38, clb_500001_38, Deriv)
            ElseIf GrossWeight >= 38 Then
                ' At 49999 ft, Deriv is 0.9998, so this gives 12.0 - 1.0 * 0.9998 = 11.0002. That
                ' is just above the 11.0 the exact 50000 ft block returns.
                ABClimbIndex = clb_450001_38 + (clb_500001_38 - clb_450001_38) * Deriv
            End If

            'cruise alt = 50000
            '=================
        ElseIf CruiseAlt = 50000 Then

            If GrossWeight = 18 Then
                ' A rounded weight of 18 returns 4.45 at exactly 50000 ft.
                ABClimbIndex = clb_500001_18
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                p = (GrossWeight - 18) / (20 - 18)
                ABClimbIndex = clb_500001_18 - (clb_500001_18 - clb_500001_20) * p
            ElseIf GrossWeight = 20 Then
                ABClimbIndex = clb_500001_20
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                p = (GrossWeight - 20) / (22 - 20)
                ' For a rounded weight of 21: 5.45 - (5.45 - 6.5) * 0.5 = 5.975.
                ABClimbIndex = clb_500001_20 - (clb_500001_20 - clb_500001_22) * p
            ElseIf GrossWeight = 22 Then
                ABClimbIndex = clb_500001_22
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                p = (GrossWeight - 22) / (24 - 22)
                ABClimbIndex = clb_500001_22 - (clb_500001_22 - clb_500001_24) * p
            ElseIf GrossWeight = 24 Then
                ABClimbIndex = clb_500001_24
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                p = (GrossWeight - 24) / (26 - 24)
                ' For a rounded weight of 25: 7.6 - (7.6 - 8.9) * 0.5 = 8.25.
                ABClimbIndex = clb_500001_24 - (clb_500001_24 - clb_500001_26) * p
            ElseIf GrossWeight = 26 Then
                ABClimbIndex = clb_500001_26
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                p = (GrossWeight - 26) / (28 - 26)
                ' At 50000 ft a rounded weight of 27 returns 8.9 - (8.9 - 11.0) * 0.5 = 9.95.
                ABClimbIndex = clb_500001_26 - (clb_500001_26 - clb_500001_28) * p
            ElseIf GrossWeight = 28 Then
                ABClimbIndex = clb_500001_28
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                p = (GrossWeight - 28) / (30 - 28)
                ' Both columns hold 11.0, so the difference is 0 and a rounded weight of 29
                ' returns 11.0 whatever p is.
                ABClimbIndex = clb_500001_28 - (clb_500001_28 - clb_500001_30) * p
            ElseIf GrossWeight = 30 Then
                ABClimbIndex = clb_500001_30
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                p = (GrossWeight - 30) / (32 - 30)
                ABClimbIndex = clb_500001_30 - (clb_500001_30 - clb_500001_32) * p
            ElseIf GrossWeight = 32 Then
                ABClimbIndex = clb_500001_32
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                p = (GrossWeight - 32) / (34 - 32)
                ABClimbIndex = clb_500001_32 - (clb_500001_32 - clb_500001_34) * p
            ElseIf GrossWeight = 34 Then
                ABClimbIndex = clb_500001_34
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                p = (GrossWeight - 34) / (36 - 34)
                ABClimbIndex = clb_500001_34 - (clb_500001_34 - clb_500001_36) * p
            ElseIf GrossWeight = 36 Then
                ABClimbIndex = clb_500001_36
            ElseIf GrossWeight > 36 And GrossWeight < 38 Then
                p = (GrossWeight - 36) / (38 - 36)
                ABClimbIndex = clb_500001_36 - (clb_500001_36 - clb_500001_38) * p
            ElseIf GrossWeight >= 38 Then
                ' Weights from 37500 lb upward return 11.0 at exactly 50000 ft. One foot higher,
                ' the final Else returns 0 instead.
                ABClimbIndex = clb_500001_38
            End If

        Else
            ' Reached for negative altitudes and for any altitude above 50000 ft. Nothing is
            ' extrapolated past the top row, so 50001 ft already returns 0.
            ABClimbIndex = 0

        End If

    End Function

End Class
