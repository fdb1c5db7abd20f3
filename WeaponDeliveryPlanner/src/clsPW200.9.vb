Partial Public Class clsPW200

    ''' <summary>
    ''' Returns the afterburner fuel index for a gross weight in pounds and a cruise altitude in
    ''' feet. Gross weight is first rounded to whole thousands, and the table is read along weight
    ''' in 2-thousand steps from 16 to 36. Altitude is read in 5000-foot steps from 0 to 50000.
    ''' Exact table altitudes read a single row. Altitudes in between blend the two rows around
    ''' them. Altitudes of 0, below 0 or above 50000 return 0.
    ''' </summary>
    Public Function ABFuelIndex(ByVal GrossWeight As Integer, ByVal CruiseAlt As Integer) As Double
        'this function assumes that gross weight and cruisealt are within limits
        'INPUTS
        'grossweight = aircraft gross weight
        'cruisealt = aircraft cruise altitude
        'OUTPUTS
        'ABFI

        'interp variables
        Dim abfi As Double = 0
        ' Weight fraction between two neighbouring table columns. It is used only in the
        ' exact-altitude blocks, which interpolate along weight alone. After rounding it can only
        ' be 0.5, because the one weight between two even columns is the odd thousand.
        Dim terp As Double
        ' Altitude fraction between the two table rows around CruiseAlt, always strictly between 0
        ' and 1. Example: 12500 ft gives (12500 - 10000) / 5000 = 0.5.
        Dim dterp As Double

        'declare required variables
        Dim ABFITABLE_0(10) As Double
        ' Each row has 11 entries, indices 0 to 10. The branches read index i as gross weight 16 +
        ' 2*i thousand pounds, so index 0 is 16, index 9 is 34 and index 10 is 36. The number in
        ' each row's name is the altitude in thousands of feet at which the branches use it.
        Dim ABFITABLE_5(10) As Double
        ' ABFITABLE_10 is used on three paths: as the upper row for 5001 to 9999 ft, as the only
        ' row read at exactly 10000 ft, and as the lower row for 10001 to 14999 ft. Every row from
        ' 5 to 45 is used in these same three ways, so editing one entry changes results in all
        ' three altitude ranges.
        Dim ABFITABLE_10(10) As Double
        ' Each row is declared with an upper bound of 10, which in Visual Basic gives 11 slots,
        ' one per weight column. The arrays are local, so every call rebuilds and refills them,
        ' and no table values carry over from one call to the next.
        Dim ABFITABLE_15(10) As Double
        ' ABFITABLE_20 is read directly at exactly 20000 ft. It is also blended with the
        ' 15000-foot row below it and the 25000-foot row above it, so any altitude from 15001 to
        ' 24999 ft reads it.
        Dim ABFITABLE_20(10) As Double
        ' A change to one column only affects the weights that touch that column. For example,
        ' index 4 (24 thousand) feeds rounded weights 23, 24 and 25 in every altitude range that
        ' reads this row, and no other weights.
        Dim ABFITABLE_25(10) As Double
        ' Every dterp formula below assumes rows exactly 5000 ft apart. Each one subtracts the
        ' lower row's altitude and divides by 5000, so the row number and the altitude in its
        ' branch test must stay in step.
        Dim ABFITABLE_30(10) As Double
        ' ABFITABLE_35 is the upper row of the 30001 to 34999 ft band and the lower row of the
        ' 35001 to 39999 ft band.
        Dim ABFITABLE_35(10) As Double
        ' ABFITABLE_40 is the lower row of the 40000 to 45000 ft band. There the gap to the
        ' 45000-foot row grows from 4.15 - 3.7 = 0.45 at 16 thousand to 11.6 - 9.6 = 2 at 36
        ' thousand.
        Dim ABFITABLE_40(10) As Double
        ' ABFITABLE_45 is the highest row that serves as a lower row. The band above it, 45001 to
        ' 49999 ft, is the last one blended before the chain ends at 50000 ft.
        Dim ABFITABLE_45(10) As Double
        ' ABFITABLE_50 is never a lower row. It is read only as the upper row for 45001 to 49999
        ' ft and directly at exactly 50000 ft, because altitudes above 50000 take the final Else
        ' and are not blended.
        Dim ABFITABLE_50(10) As Double

        ' Every entry in the 0-foot row is 0. Any altitude below 5000 is therefore a blend from 0
        ' up to the 5000-foot row.
        ABFITABLE_0(0) = 0 : ABFITABLE_0(1) = 0 : ABFITABLE_0(2) = 0 : ABFITABLE_0(3) = 0 : ABFITABLE_0(4) = 0 : ABFITABLE_0(5) = 0 : ABFITABLE_0(6) = 0 : ABFITABLE_0(7) = 0 : ABFITABLE_0(8) = 0 : ABFITABLE_0(9) = 0 : ABFITABLE_0(10) = 0
        ' At 5000 ft the index climbs from 0.36 to 1.27 across the weight range. The steps between
        ' neighbouring columns range from 0.04 (18 to 20 thousand) to 0.14 (26 to 28 thousand).
        ABFITABLE_5(0) = 0.36 : ABFITABLE_5(1) = 0.48 : ABFITABLE_5(2) = 0.52 : ABFITABLE_5(3) = 0.6 : ABFITABLE_5(4) = 0.7 : ABFITABLE_5(5) = 0.76 : ABFITABLE_5(6) = 0.9 : ABFITABLE_5(7) = 1 : ABFITABLE_5(8) = 1.1 : ABFITABLE_5(9) = 1.19 : ABFITABLE_5(10) = 1.27
        ' The 10000-foot row starts at 0.9, two and a half times the 5000-foot value of 0.36 at 16
        ' thousand, and ends at 2.48 at 36 thousand.
        ABFITABLE_10(0) = 0.9 : ABFITABLE_10(1) = 1.13 : ABFITABLE_10(2) = 1.27 : ABFITABLE_10(3) = 1.45 : ABFITABLE_10(4) = 1.6 : ABFITABLE_10(5) = 1.75 : ABFITABLE_10(6) = 1.9 : ABFITABLE_10(7) = 2.05 : ABFITABLE_10(8) = 2.2 : ABFITABLE_10(9) = 2.3 : ABFITABLE_10(10) = 2.48
        ' Each row is filled by explicit index assignments joined with colons. Each line must list
        ' indices 0 to 10 exactly once. A skipped index would stay at the Double default of 0, and
        ' a repeated index would overwrite a neighbour's value.
        ABFITABLE_15(0) = 1.3 : ABFITABLE_15(1) = 1.55 : ABFITABLE_15(2) = 1.78 : ABFITABLE_15(3) = 2 : ABFITABLE_15(4) = 2.25 : ABFITABLE_15(5) = 2.48 : ABFITABLE_15(6) = 2.7 : ABFITABLE_15(7) = 2.9 : ABFITABLE_15(8) = 3.12 : ABFITABLE_15(9) = 3.3 : ABFITABLE_15(10) = 3.55
        ' The 20000-foot row runs from 1.8 to 4.6. Its largest step is 0.35, between 20 and 22
        ' thousand, and its smallest is 0.2, between 18 and 20 thousand.
        ABFITABLE_20(0) = 1.8 : ABFITABLE_20(1) = 2.13 : ABFITABLE_20(2) = 2.33 : ABFITABLE_20(3) = 2.68 : ABFITABLE_20(4) = 2.9 : ABFITABLE_20(5) = 3.2 : ABFITABLE_20(6) = 3.5 : ABFITABLE_20(7) = 3.75 : ABFITABLE_20(8) = 4 : ABFITABLE_20(9) = 4.26 : ABFITABLE_20(10) = 4.6
        ' The 25000-foot row mostly rises by 0.35 per column. It rises by 0.3 from 18 to 20 and
        ' from 24 to 26 thousand, and by 0.4 on the last step, from 5.3 to 5.7.
        ABFITABLE_25(0) = 2.25 : ABFITABLE_25(1) = 2.6 : ABFITABLE_25(2) = 2.9 : ABFITABLE_25(3) = 3.25 : ABFITABLE_25(4) = 3.6 : ABFITABLE_25(5) = 3.9 : ABFITABLE_25(6) = 4.25 : ABFITABLE_25(7) = 4.6 : ABFITABLE_25(8) = 4.95 : ABFITABLE_25(9) = 5.3 : ABFITABLE_25(10) = 5.7
        ' From index 5 to index 9 (26 to 34 thousand) the 30000-foot row rises by exactly 0.4 per
        ' column. At 30000 ft the odd weights 27, 29, 31 and 33 therefore come out 0.2 above their
        ' lower column.
        ABFITABLE_30(0) = 2.75 : ABFITABLE_30(1) = 3.11 : ABFITABLE_30(2) = 3.5 : ABFITABLE_30(3) = 3.83 : ABFITABLE_30(4) = 4.28 : ABFITABLE_30(5) = 4.7 : ABFITABLE_30(6) = 5.1 : ABFITABLE_30(7) = 5.5 : ABFITABLE_30(8) = 5.9 : ABFITABLE_30(9) = 6.3 : ABFITABLE_30(10) = 6.8
        ' From index 4 onward the 35000-foot row rises by exactly 0.5 per column. At 35000 ft the
        ' odd weights 25 to 35 thousand therefore land 0.25 above the lower column, giving quarter
        ' values such as 5.25 and 5.75.
        ABFITABLE_35(0) = 3.1 : ABFITABLE_35(1) = 3.55 : ABFITABLE_35(2) = 4.05 : ABFITABLE_35(3) = 4.55 : ABFITABLE_35(4) = 5 : ABFITABLE_35(5) = 5.5 : ABFITABLE_35(6) = 6 : ABFITABLE_35(7) = 6.5 : ABFITABLE_35(8) = 7 : ABFITABLE_35(9) = 7.5 : ABFITABLE_35(10) = 8
        ' Changing one entry of the 40000-foot row moves results only at that weight column and
        ' its two odd neighbours. That holds at exactly 40000 ft and in the 35001 to 39999 and
        ' 40001 to 44999 ft bands.
        ABFITABLE_40(0) = 3.7 : ABFITABLE_40(1) = 4.2 : ABFITABLE_40(2) = 4.73 : ABFITABLE_40(3) = 5.3 : ABFITABLE_40(4) = 5.8 : ABFITABLE_40(5) = 6.45 : ABFITABLE_40(6) = 7.02 : ABFITABLE_40(7) = 7.6 : ABFITABLE_40(8) = 8.25 : ABFITABLE_40(9) = 8.87 : ABFITABLE_40(10) = 9.6
        ' Between the 45000 and 50000 rows the gap is largest at 32 thousand (13.4 - 9.75 = 3.65).
        ' It shrinks to 13.4 - 11.6 = 1.8 at 36 thousand because the 50000-foot row levels off.
        ABFITABLE_45(0) = 4.15 : ABFITABLE_45(1) = 4.73 : ABFITABLE_45(2) = 5.3 : ABFITABLE_45(3) = 6 : ABFITABLE_45(4) = 6.7 : ABFITABLE_45(5) = 7.38 : ABFITABLE_45(6) = 8.13 : ABFITABLE_45(7) = 8.88 : ABFITABLE_45(8) = 9.75 : ABFITABLE_45(9) = 10.72 : ABFITABLE_45(10) = 11.6
        ' The last three entries of the 50000-foot row are all 13.4. At 50000 ft, weights from 32
        ' to 36 thousand therefore give a flat 13.4.
        ABFITABLE_50(0) = 4.65 : ABFITABLE_50(1) = 5.3 : ABFITABLE_50(2) = 6.1 : ABFITABLE_50(3) = 6.9 : ABFITABLE_50(4) = 7.8 : ABFITABLE_50(5) = 8.8 : ABFITABLE_50(6) = 10.05 : ABFITABLE_50(7) = 11.55 : ABFITABLE_50(8) = 13.4 : ABFITABLE_50(9) = 13.4 : ABFITABLE_50(10) = 13.4

        'start by converting gross weight to nearest thousand
        GrossWeight = CInt(GrossWeight / 1000)

        ' Matches the all-zero 0-foot row. The exact altitudes 5000, 10000 and so on up to 50000
        ' each have their own block below. The in-between tests use strict < and >, so an exact
        ' table altitude never goes through the altitude blend.
        If CruiseAlt = 0 Then
            ' ABFuelIndex is the function's return variable, so assigning it sets the result while
            ' the If chain simply ends. The 0 returned here is what the all-zero 0-foot row would
            ' give at any weight, including weights below 16 thousand.
            ABFuelIndex = 0
        ElseIf CruiseAlt > 0 And CruiseAlt < 5000 Then
            'interpolate
            dterp = (CruiseAlt - 0) / 5000

            ' Below 5000 ft the lower row is all zeros, so at an even weight the result is the
            ' 5000-foot value scaled by dterp. Example: 2500 ft at 16 thousand gives 0 + (0.36 -
            ' 0) * 0.5 = 0.18.
            If GrossWeight = 16 Then
                ' An even weight lands exactly on a table column, so only the altitude needs
                ' blending: lower row + (upper row - lower row) * dterp.
                ABFuelIndex = ABFITABLE_0(0) + (ABFITABLE_5(0) - ABFITABLE_0(0)) * dterp
            ElseIf GrossWeight > 16 And GrossWeight < 18 Then
                ' Between two columns, the arguments are the lower column weight, the 2-thousand
                ' column spacing and the rounded weight. They are followed by the four corners in
                ' this order: lower column at lower and upper altitude, then upper column at lower
                ' and upper altitude. The altitude fraction comes last. Other blocks keep this
                ' argument order and change only the rows and columns.
                ABFuelIndex = Me.Interpolate(16, 2, GrossWeight, ABFITABLE_0(0), ABFITABLE_5(0), ABFITABLE_0(1), ABFITABLE_5(1), dterp)
            ElseIf GrossWeight = 18 Then
                ' GrossWeight was rounded with CInt, which rounds halves to the even number. 17500
                ' lb becomes 18 and lands here, and 18500 lb also becomes 18. 16500 lb becomes 16
                ' instead.
                ABFuelIndex = ABFITABLE_0(1) + (ABFITABLE_5(1) - ABFITABLE_0(1)) * dterp
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                ' Only a rounded weight of 19 reaches this call. That covers gross weights from
                ' 18501 to 19499 lb, because 18500 rounds down to 18 and 19500 rounds up to 20.
                ABFuelIndex = Me.Interpolate(18, 2, GrossWeight, ABFITABLE_0(1), ABFITABLE_5(1), ABFITABLE_0(2), ABFITABLE_5(2), dterp)
            ElseIf GrossWeight = 20 Then
                ' At 20 thousand and 2500 ft the result is 0 + (0.52 - 0) * 0.5 = 0.26, half of
                ' the 5000-foot value.
                ABFuelIndex = ABFITABLE_0(2) + (ABFITABLE_5(2) - ABFITABLE_0(2)) * dterp
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                ' In this band the first and third corners passed are always zeros from
                ' ABFITABLE_0. For 21 thousand, only 0.52 and 0.6 from the 5000-foot row carry any
                ' value into the call.
                ABFuelIndex = Me.Interpolate(20, 2, GrossWeight, ABFITABLE_0(2), ABFITABLE_5(2), ABFITABLE_0(3), ABFITABLE_5(3), dterp)
            ElseIf GrossWeight = 22 Then
                ' At 22 thousand and 1000 ft, dterp is 1000 / 5000 = 0.2, so the result is 0.6 *
                ' 0.2 = 0.12.
                ABFuelIndex = ABFITABLE_0(3) + (ABFITABLE_5(3) - ABFITABLE_0(3)) * dterp
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                ' A rounded 23 covers gross weights from 22501 to 23499 lb. Under the half-to-even
                ' rule, 22500 rounds to 22 and 23500 rounds to 24.
                ABFuelIndex = Me.Interpolate(22, 2, GrossWeight, ABFITABLE_0(3), ABFITABLE_5(3), ABFITABLE_0(4), ABFITABLE_5(4), dterp)
            ElseIf GrossWeight = 24 Then
                ' At 24 thousand and 4000 ft, dterp is 0.8, so the result is 0 + (0.7 - 0) * 0.8 =
                ' 0.56.
                ABFuelIndex = ABFITABLE_0(4) + (ABFITABLE_5(4) - ABFITABLE_0(4)) * dterp
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                ' Only the odd weight 25 reaches this call, because its even neighbours 24 and 26
                ' have exact branches of their own.
                ABFuelIndex = Me.Interpolate(24, 2, GrossWeight, ABFITABLE_0(4), ABFITABLE_5(4), ABFITABLE_0(5), ABFITABLE_5(5), dterp)
            ElseIf GrossWeight = 26 Then
                ' At 26 thousand and 2500 ft the result is 0.76 * 0.5 = 0.38.
                ABFuelIndex = ABFITABLE_0(5) + (ABFITABLE_5(5) - ABFITABLE_0(5)) * dterp
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                ABFuelIndex = Me.Interpolate(26, 2, GrossWeight, ABFITABLE_0(5), ABFITABLE_5(5), ABFITABLE_0(6), ABFITABLE_5(6), dterp)
            ElseIf GrossWeight = 28 Then
                ' At 28 thousand and 3000 ft, dterp is 0.6, so the result is 0.9 * 0.6 = 0.54.
                ABFuelIndex = ABFITABLE_0(6) + (ABFITABLE_5(6) - ABFITABLE_0(6)) * dterp
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                ABFuelIndex = Me.Interpolate(28, 2, GrossWeight, ABFITABLE_0(6), ABFITABLE_5(6), ABFITABLE_0(7), ABFITABLE_5(7), dterp)
            ElseIf GrossWeight = 30 Then
                ' The 5000-foot entry at 30 thousand is exactly 1, so in this band the result
                ' equals dterp itself. At 4500 ft that is 0.9.
                ABFuelIndex = ABFITABLE_0(7) + (ABFITABLE_5(7) - ABFITABLE_0(7)) * dterp
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                ABFuelIndex = Me.Interpolate(30, 2, GrossWeight, ABFITABLE_0(7), ABFITABLE_5(7), ABFITABLE_0(8), ABFITABLE_5(8), dterp)
            ElseIf GrossWeight = 32 Then
                ' At 32 thousand and 2500 ft the result is 1.1 * 0.5 = 0.55.
                ABFuelIndex = ABFITABLE_0(8) + (ABFITABLE_5(8) - ABFITABLE_0(8)) * dterp
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                ABFuelIndex = Me.Interpolate(32, 2, GrossWeight, ABFITABLE_0(8), ABFITABLE_5(8), ABFITABLE_0(9), ABFITABLE_5(9), dterp)
            ElseIf GrossWeight = 34 Then
                ' At 34 thousand and 1000 ft the result is 1.19 * 0.2 = 0.238.
                ABFuelIndex = ABFITABLE_0(9) + (ABFITABLE_5(9) - ABFITABLE_0(9)) * dterp
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                ' A rounded 35 is the last odd weight. Its corners come from index 9 and the final
                ' index 10.
                ABFuelIndex = Me.Interpolate(34, 2, GrossWeight, ABFITABLE_0(9), ABFITABLE_5(9), ABFITABLE_0(10), ABFITABLE_5(10), dterp)
            ElseIf GrossWeight >= 36 Then
                ' The test is >= 36 with no upper limit, so heavier aircraft read the 36-thousand
                ' column. For example, 50000 lb rounds to 50, and at 2500 ft it gives 1.27 * 0.5 =
                ' 0.635.
                ABFuelIndex = ABFITABLE_0(10) + (ABFITABLE_5(10) - ABFITABLE_0(10)) * dterp
            End If

        ElseIf CruiseAlt = 5000 Then
            'linearly get ABFI
            If GrossWeight = 16 Then
                ' A rounded weight under 16, such as 15000 lb or any negative weight, matches none
                ' of the tests in this or any other altitude block. ABFuelIndex is then never
                ' assigned, and the function returns the Double default of 0.
                ABFuelIndex = ABFITABLE_5(0)
            ElseIf GrossWeight > 16 And GrossWeight < 18 Then
                ' At an exact table altitude only weight needs interpolating. A - (A - B) * terp
                ' is the same as A + (B - A) * terp. Example: 5000 ft at 17 thousand gives 0.36 -
                ' (0.36 - 0.48) * 0.5 = 0.42.
                terp = (GrossWeight - 16) / 2
                ABFuelIndex = ABFITABLE_5(0) - (ABFITABLE_5(0) - ABFITABLE_5(1)) * terp
            ElseIf GrossWeight = 18 Then
                ' At 18 thousand the 5000-foot entry 0.48 is returned with no arithmetic.
                ABFuelIndex = ABFITABLE_5(1)
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                terp = (GrossWeight - 18) / 2
                ' At 19 thousand the result is 0.48 - (0.48 - 0.52) * 0.5 = 0.5, the midpoint
                ' between the 18 and 20 columns.
                ABFuelIndex = ABFITABLE_5(1) - (ABFITABLE_5(1) - ABFITABLE_5(2)) * terp
            ElseIf GrossWeight = 20 Then
                ABFuelIndex = ABFITABLE_5(2)
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                ' terp is reassigned inside each weight branch, and only one branch runs per call.
                ' The fraction used is therefore always the one computed just above it.
                terp = (GrossWeight - 20) / 2
                ' At 21 thousand the result is 0.52 - (0.52 - 0.6) * 0.5 = 0.56.
                ABFuelIndex = ABFITABLE_5(2) - (ABFITABLE_5(2) - ABFITABLE_5(3)) * terp
            ElseIf GrossWeight = 22 Then
                ABFuelIndex = ABFITABLE_5(3)
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                terp = (GrossWeight - 22) / 2
                ' At 23 thousand the result is 0.6 + 0.1 * 0.5 = 0.65.
                ABFuelIndex = ABFITABLE_5(3) - (ABFITABLE_5(3) - ABFITABLE_5(4)) * terp
            ElseIf GrossWeight = 24 Then
                ABFuelIndex = ABFITABLE_5(4)
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                terp = (GrossWeight - 24) / 2
                ' At 25 thousand the result is 0.7 + 0.06 * 0.5 = 0.73.
                ABFuelIndex = ABFITABLE_5(4) - (ABFITABLE_5(4) - ABFITABLE_5(5)) * terp
            ElseIf GrossWeight = 26 Then
                ABFuelIndex = ABFITABLE_5(5)
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                terp = (GrossWeight - 26) / 2
                ' At 27 thousand the result is 0.76 + 0.14 * 0.5 = 0.83. This uses the largest
                ' step in the 5000-foot row.
                ABFuelIndex = ABFITABLE_5(5) - (ABFITABLE_5(5) - ABFITABLE_5(6)) * terp
            ElseIf GrossWeight = 28 Then
                ABFuelIndex = ABFITABLE_5(6)
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                terp = (GrossWeight - 28) / 2
                ' At 29 thousand the result is 0.9 + 0.1 * 0.5 = 0.95.
                ABFuelIndex = ABFITABLE_5(6) - (ABFITABLE_5(6) - ABFITABLE_5(7)) * terp
            ElseIf GrossWeight = 30 Then
                ABFuelIndex = ABFITABLE_5(7)
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                terp = (GrossWeight - 30) / 2
                ' At 31 thousand the result is 1 + 0.1 * 0.5 = 1.05.
                ABFuelIndex = ABFITABLE_5(7) - (ABFITABLE_5(7) - ABFITABLE_5(8)) * terp
            ElseIf GrossWeight = 32 Then
                ABFuelIndex = ABFITABLE_5(8)
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                terp = (GrossWeight - 32) / 2
                ' At 33 thousand the result is 1.1 + 0.09 * 0.5 = 1.145.
                ABFuelIndex = ABFITABLE_5(8) - (ABFITABLE_5(8) - ABFITABLE_5(9)) * terp
            ElseIf GrossWeight = 34 Then
                ABFuelIndex = ABFITABLE_5(9)
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                terp = (GrossWeight - 34) / 2
                ' At 35 thousand the result is 1.19 + 0.08 * 0.5 = 1.23.
                ABFuelIndex = ABFITABLE_5(9) - (ABFITABLE_5(9) - ABFITABLE_5(10)) * terp
            ElseIf GrossWeight >= 36 Then
                ' Any rounded weight of 36 or more, such as 45000 lb, returns the last entry,
                ' 1.27.
                ABFuelIndex = ABFITABLE_5(10)
            End If

        ElseIf CruiseAlt > 5000 And CruiseAlt < 10000 Then
            'interpolate
            dterp = (CruiseAlt - 5000) / 5000

            ' 5000 to 10000 ft blends the 5000 and 10000 rows. Example: 7500 ft at 16 thousand
            ' gives 0.36 + (0.9 - 0.36) * 0.5 = 0.63.
            If GrossWeight = 16 Then
                ' The / operator on two Integers gives a Double, so dterp keeps its fraction. At
                ' 6000 ft dterp is 0.2, and 16 thousand reads 0.36 + (0.9 - 0.36) * 0.2 = 0.468.
                ABFuelIndex = ABFITABLE_5(0) + (ABFITABLE_10(0) - ABFITABLE_5(0)) * dterp
            ElseIf GrossWeight > 16 And GrossWeight < 18 Then
                ' For 17 thousand the call receives 0.36 and 0.9 from the 16 column and 0.48 and
                ' 1.13 from the 18 column.
                ABFuelIndex = Me.Interpolate(16, 2, GrossWeight, ABFITABLE_5(0), ABFITABLE_10(0), ABFITABLE_5(1), ABFITABLE_10(1), dterp)
            ElseIf GrossWeight = 18 Then
                ' At 18 thousand and 7500 ft the result is 0.48 + (1.13 - 0.48) * 0.5 = 0.805.
                ABFuelIndex = ABFITABLE_5(1) + (ABFITABLE_10(1) - ABFITABLE_5(1)) * dterp
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                ABFuelIndex = Me.Interpolate(18, 2, GrossWeight, ABFITABLE_5(1), ABFITABLE_10(1), ABFITABLE_5(2), ABFITABLE_10(2), dterp)
            ElseIf GrossWeight = 20 Then
                ' At 20 thousand and 9000 ft, dterp is 0.8, so the result is 0.52 + (1.27 - 0.52)
                ' * 0.8 = 1.12.
                ABFuelIndex = ABFITABLE_5(2) + (ABFITABLE_10(2) - ABFITABLE_5(2)) * dterp
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                ABFuelIndex = Me.Interpolate(20, 2, GrossWeight, ABFITABLE_5(2), ABFITABLE_10(2), ABFITABLE_5(3), ABFITABLE_10(3), dterp)
            ElseIf GrossWeight = 22 Then
                ' At 22 thousand and 7500 ft the result is 0.6 + (1.45 - 0.6) * 0.5 = 1.025.
                ABFuelIndex = ABFITABLE_5(3) + (ABFITABLE_10(3) - ABFITABLE_5(3)) * dterp
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                ABFuelIndex = Me.Interpolate(22, 2, GrossWeight, ABFITABLE_5(3), ABFITABLE_10(3), ABFITABLE_5(4), ABFITABLE_10(4), dterp)
            ElseIf GrossWeight = 24 Then
                ' Just above a table altitude the blend almost matches the exact block. At 5001
                ' ft, dterp is 0.0002, so 24 thousand gives 0.7 + 0.9 * 0.0002 = 0.70018, against
                ' 0.7 at exactly 5000.
                ABFuelIndex = ABFITABLE_5(4) + (ABFITABLE_10(4) - ABFITABLE_5(4)) * dterp
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                ABFuelIndex = Me.Interpolate(24, 2, GrossWeight, ABFITABLE_5(4), ABFITABLE_10(4), ABFITABLE_5(5), ABFITABLE_10(5), dterp)
            ElseIf GrossWeight = 26 Then
                ' Just below the top of the band, 9999 ft gives dterp 0.9998. At 26 thousand that
                ' yields 0.76 + 0.99 * 0.9998 = 1.749802, next to the 1.75 read at exactly 10000
                ' ft.
                ABFuelIndex = ABFITABLE_5(5) + (ABFITABLE_10(5) - ABFITABLE_5(5)) * dterp
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                ABFuelIndex = Me.Interpolate(26, 2, GrossWeight, ABFITABLE_5(5), ABFITABLE_10(5), ABFITABLE_5(6), ABFITABLE_10(6), dterp)
            ElseIf GrossWeight = 28 Then
                ' At 28 thousand and 7500 ft the result is 0.9 + (1.9 - 0.9) * 0.5 = 1.4.
                ABFuelIndex = ABFITABLE_5(6) + (ABFITABLE_10(6) - ABFITABLE_5(6)) * dterp
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                ABFuelIndex = Me.Interpolate(28, 2, GrossWeight, ABFITABLE_5(6), ABFITABLE_10(6), ABFITABLE_5(7), ABFITABLE_10(7), dterp)
            ElseIf GrossWeight = 30 Then
                ' At 30 thousand and 8000 ft, dterp is 0.6, so the result is 1 + (2.05 - 1) * 0.6
                ' = 1.63.
                ABFuelIndex = ABFITABLE_5(7) + (ABFITABLE_10(7) - ABFITABLE_5(7)) * dterp
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                ABFuelIndex = Me.Interpolate(30, 2, GrossWeight, ABFITABLE_5(7), ABFITABLE_10(7), ABFITABLE_5(8), ABFITABLE_10(8), dterp)
            ElseIf GrossWeight = 32 Then
                ' At 32 thousand and 7500 ft the result is 1.1 + (2.2 - 1.1) * 0.5 = 1.65.
                ABFuelIndex = ABFITABLE_5(8) + (ABFITABLE_10(8) - ABFITABLE_5(8)) * dterp
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                ABFuelIndex = Me.Interpolate(32, 2, GrossWeight, ABFITABLE_5(8), ABFITABLE_10(8), ABFITABLE_5(9), ABFITABLE_10(9), dterp)
            ElseIf GrossWeight = 34 Then
                ' At 34 thousand and 7500 ft the result is 1.19 + (2.3 - 1.19) * 0.5 = 1.745.
                ABFuelIndex = ABFITABLE_5(9) + (ABFITABLE_10(9) - ABFITABLE_5(9)) * dterp
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                ABFuelIndex = Me.Interpolate(34, 2, GrossWeight, ABFITABLE_5(9), ABFITABLE_10(9), ABFITABLE_5(10), ABFITABLE_10(10), dterp)
            ElseIf GrossWeight >= 36 Then
                ' At 36 thousand or more and 7500 ft the result is 1.27 + (2.48 - 1.27) * 0.5 =
                ' 1.875.
                ABFuelIndex = ABFITABLE_5(10) + (ABFITABLE_10(10) - ABFITABLE_5(10)) * dterp
            End If

        ElseIf CruiseAlt = 10000 Then
            'linearly get ABFI
            If GrossWeight = 16 Then
                ' CruiseAlt is an Integer matched by equality, so exactly 10000 reads this row
                ' directly: 0.9 at 16 thousand. That is the value the band below approaches as
                ' dterp nears 1.
                ABFuelIndex = ABFITABLE_10(0)
            ElseIf GrossWeight > 16 And GrossWeight < 18 Then
                ' Example: 10000 ft at 17 thousand gives 0.9 - (0.9 - 1.13) * 0.5 = 1.015.
                terp = (GrossWeight - 16) / 2
                ABFuelIndex = ABFITABLE_10(0) - (ABFITABLE_10(0) - ABFITABLE_10(1)) * terp
            ElseIf GrossWeight = 18 Then
                ' At 18 thousand the 10000-foot entry 1.13 is returned unchanged.
                ABFuelIndex = ABFITABLE_10(1)
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                terp = (GrossWeight - 18) / 2
                ' At 19 thousand the result is 1.13 + (1.27 - 1.13) * 0.5 = 1.2.
                ABFuelIndex = ABFITABLE_10(1) - (ABFITABLE_10(1) - ABFITABLE_10(2)) * terp
            ElseIf GrossWeight = 20 Then
                ABFuelIndex = ABFITABLE_10(2)
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                terp = (GrossWeight - 20) / 2
                ' At 21 thousand the result is 1.27 + 0.18 * 0.5 = 1.36.
                ABFuelIndex = ABFITABLE_10(2) - (ABFITABLE_10(2) - ABFITABLE_10(3)) * terp
            ElseIf GrossWeight = 22 Then
                ABFuelIndex = ABFITABLE_10(3)
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                terp = (GrossWeight - 22) / 2
                ABFuelIndex = ABFITABLE_10(3) - (ABFITABLE_10(3) - ABFITABLE_10(4)) * terp
            ElseIf GrossWeight = 24 Then
                ABFuelIndex = ABFITABLE_10(4)
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                terp = (GrossWeight - 24) / 2
                ' From index 3 to index 8 the 10000-foot row rises by 0.15 per column. Weights 23,
                ' 25, 27, 29 and 31 therefore each come out 0.075 above the lower column; 25
                ' thousand gives 1.6 + 0.075 = 1.675.
                ABFuelIndex = ABFITABLE_10(4) - (ABFITABLE_10(4) - ABFITABLE_10(5)) * terp
            ElseIf GrossWeight = 26 Then
                ABFuelIndex = ABFITABLE_10(5)
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                terp = (GrossWeight - 26) / 2
                ABFuelIndex = ABFITABLE_10(5) - (ABFITABLE_10(5) - ABFITABLE_10(6)) * terp
            ElseIf GrossWeight = 28 Then
                ABFuelIndex = ABFITABLE_10(6)
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                terp = (GrossWeight - 28) / 2
                ABFuelIndex = ABFITABLE_10(6) - (ABFITABLE_10(6) - ABFITABLE_10(7)) * terp
            ElseIf GrossWeight = 30 Then
                ABFuelIndex = ABFITABLE_10(7)
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                terp = (GrossWeight - 30) / 2
                ABFuelIndex = ABFITABLE_10(7) - (ABFITABLE_10(7) - ABFITABLE_10(8)) * terp
            ElseIf GrossWeight = 32 Then
                ABFuelIndex = ABFITABLE_10(8)
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                terp = (GrossWeight - 32) / 2
                ' At 33 thousand the step is only 0.1, so the result is 2.2 + 0.05 = 2.25.
                ABFuelIndex = ABFITABLE_10(8) - (ABFITABLE_10(8) - ABFITABLE_10(9)) * terp
            ElseIf GrossWeight = 34 Then
                ABFuelIndex = ABFITABLE_10(9)
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                terp = (GrossWeight - 34) / 2
                ' At 35 thousand the result is 2.3 + 0.18 * 0.5 = 2.39.
                ABFuelIndex = ABFITABLE_10(9) - (ABFITABLE_10(9) - ABFITABLE_10(10)) * terp
            ElseIf GrossWeight >= 36 Then
                ' Any rounded weight from 36 up returns 2.48 at 10000 ft.
                ABFuelIndex = ABFITABLE_10(10)
            End If

        ElseIf CruiseAlt > 10000 And CruiseAlt < 15000 Then
            'interpolate
            dterp = (CruiseAlt - 10000) / 5000

            ' 10000 to 15000 ft blends the 10000 and 15000 rows. Example: 12500 ft at 20 thousand
            ' gives 1.27 + (1.78 - 1.27) * 0.5 = 1.525.
            If GrossWeight = 16 Then
                ' At 16 thousand and 11000 ft, dterp is 0.2, so the result is 0.9 + (1.3 - 0.9) *
                ' 0.2 = 0.98.
                ABFuelIndex = ABFITABLE_10(0) + (ABFITABLE_15(0) - ABFITABLE_10(0)) * dterp
            ElseIf GrossWeight > 16 And GrossWeight < 18 Then
                ' For 17 thousand between 10000 and 15000 ft the corners passed are 0.9, 1.3, 1.13
                ' and 1.55.
                ABFuelIndex = Me.Interpolate(16, 2, GrossWeight, ABFITABLE_10(0), ABFITABLE_15(0), ABFITABLE_10(1), ABFITABLE_15(1), dterp)
            ElseIf GrossWeight = 18 Then
                ' At 18 thousand and 12500 ft the result is 1.13 + (1.55 - 1.13) * 0.5 = 1.34.
                ABFuelIndex = ABFITABLE_10(1) + (ABFITABLE_15(1) - ABFITABLE_10(1)) * dterp
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                ABFuelIndex = Me.Interpolate(18, 2, GrossWeight, ABFITABLE_10(1), ABFITABLE_15(1), ABFITABLE_10(2), ABFITABLE_15(2), dterp)
            ElseIf GrossWeight = 20 Then
                ABFuelIndex = ABFITABLE_10(2) + (ABFITABLE_15(2) - ABFITABLE_10(2)) * dterp
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                ABFuelIndex = Me.Interpolate(20, 2, GrossWeight, ABFITABLE_10(2), ABFITABLE_15(2), ABFITABLE_10(3), ABFITABLE_15(3), dterp)
            ElseIf GrossWeight = 22 Then
                ' At 22 thousand and 14000 ft, dterp is 0.8, so the result is 1.45 + (2 - 1.45) *
                ' 0.8 = 1.89.
                ABFuelIndex = ABFITABLE_10(3) + (ABFITABLE_15(3) - ABFITABLE_10(3)) * dterp
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                ABFuelIndex = Me.Interpolate(22, 2, GrossWeight, ABFITABLE_10(3), ABFITABLE_15(3), ABFITABLE_10(4), ABFITABLE_15(4), dterp)
            ElseIf GrossWeight = 24 Then
                ' At 24 thousand and 12500 ft the result is 1.6 + 0.65 * 0.5 = 1.925.
                ABFuelIndex = ABFITABLE_10(4) + (ABFITABLE_15(4) - ABFITABLE_10(4)) * dterp
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                ABFuelIndex = Me.Interpolate(24, 2, GrossWeight, ABFITABLE_10(4), ABFITABLE_15(4), ABFITABLE_10(5), ABFITABLE_15(5), dterp)
            ElseIf GrossWeight = 26 Then
                ' At 26 thousand and 12500 ft the result is 1.75 + 0.73 * 0.5 = 2.115.
                ABFuelIndex = ABFITABLE_10(5) + (ABFITABLE_15(5) - ABFITABLE_10(5)) * dterp
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                ABFuelIndex = Me.Interpolate(26, 2, GrossWeight, ABFITABLE_10(5), ABFITABLE_15(5), ABFITABLE_10(6), ABFITABLE_15(6), dterp)
            ElseIf GrossWeight = 28 Then
                ABFuelIndex = ABFITABLE_10(6) + (ABFITABLE_15(6) - ABFITABLE_10(6)) * dterp
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                ABFuelIndex = Me.Interpolate(28, 2, GrossWeight, ABFITABLE_10(6), ABFITABLE_15(6), ABFITABLE_10(7), ABFITABLE_15(7), dterp)
            ElseIf GrossWeight = 30 Then
                ' At 30 thousand and 12500 ft the result is 2.05 + 0.85 * 0.5 = 2.475.
                ABFuelIndex = ABFITABLE_10(7) + (ABFITABLE_15(7) - ABFITABLE_10(7)) * dterp
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                ABFuelIndex = Me.Interpolate(30, 2, GrossWeight, ABFITABLE_10(7), ABFITABLE_15(7), ABFITABLE_10(8), ABFITABLE_15(8), dterp)
            ElseIf GrossWeight = 32 Then
                ABFuelIndex = ABFITABLE_10(8) + (ABFITABLE_15(8) - ABFITABLE_10(8)) * dterp
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                ABFuelIndex = Me.Interpolate(32, 2, GrossWeight, ABFITABLE_10(8), ABFITABLE_15(8), ABFITABLE_10(9), ABFITABLE_15(9), dterp)
            ElseIf GrossWeight = 34 Then
                ' At 34 thousand the two rows differ by exactly 1 (2.3 and 3.3), so the result is
                ' 2.3 plus dterp. At 12500 ft that is 2.8.
                ABFuelIndex = ABFITABLE_10(9) + (ABFITABLE_15(9) - ABFITABLE_10(9)) * dterp
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                ABFuelIndex = Me.Interpolate(34, 2, GrossWeight, ABFITABLE_10(9), ABFITABLE_15(9), ABFITABLE_10(10), ABFITABLE_15(10), dterp)
            ElseIf GrossWeight >= 36 Then
                ' At 36 thousand or more and 12500 ft the result is 2.48 + 1.07 * 0.5 = 3.015.
                ABFuelIndex = ABFITABLE_10(10) + (ABFITABLE_15(10) - ABFITABLE_10(10)) * dterp
            End If

        ElseIf CruiseAlt = 15000 Then
            'linearly get ABFI
            If GrossWeight = 16 Then
                ' At exactly 15000 ft and 16 thousand the result is 1.3.
                ABFuelIndex = ABFITABLE_15(0)
            ElseIf GrossWeight > 16 And GrossWeight < 18 Then
                ' Example: 15000 ft at 17 thousand gives 1.3 - (1.3 - 1.55) * 0.5 = 1.425.
                terp = (GrossWeight - 16) / 2
                ABFuelIndex = ABFITABLE_15(0) - (ABFITABLE_15(0) - ABFITABLE_15(1)) * terp
            ElseIf GrossWeight = 18 Then
                ABFuelIndex = ABFITABLE_15(1)
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                terp = (GrossWeight - 18) / 2
                ' At 19 thousand the result is 1.55 + (1.78 - 1.55) * 0.5 = 1.665.
                ABFuelIndex = ABFITABLE_15(1) - (ABFITABLE_15(1) - ABFITABLE_15(2)) * terp
            ElseIf GrossWeight = 20 Then
                ABFuelIndex = ABFITABLE_15(2)
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                terp = (GrossWeight - 20) / 2
                ' At 21 thousand the result is 1.78 + 0.22 * 0.5 = 1.89.
                ABFuelIndex = ABFITABLE_15(2) - (ABFITABLE_15(2) - ABFITABLE_15(3)) * terp
            ElseIf GrossWeight = 22 Then
                ABFuelIndex = ABFITABLE_15(3)
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                terp = (GrossWeight - 22) / 2
                ' At 23 thousand the result is 2 + 0.25 * 0.5 = 2.125.
                ABFuelIndex = ABFITABLE_15(3) - (ABFITABLE_15(3) - ABFITABLE_15(4)) * terp
            ElseIf GrossWeight = 24 Then
                ABFuelIndex = ABFITABLE_15(4)
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                terp = (GrossWeight - 24) / 2
                ABFuelIndex = ABFITABLE_15(4) - (ABFITABLE_15(4) - ABFITABLE_15(5)) * terp
            ElseIf GrossWeight = 26 Then
                ABFuelIndex = ABFITABLE_15(5)
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                terp = (GrossWeight - 26) / 2
                ' At 27 thousand the result is 2.48 + 0.22 * 0.5 = 2.59.
                ABFuelIndex = ABFITABLE_15(5) - (ABFITABLE_15(5) - ABFITABLE_15(6)) * terp
            ElseIf GrossWeight = 28 Then
                ABFuelIndex = ABFITABLE_15(6)
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                terp = (GrossWeight - 28) / 2
                ABFuelIndex = ABFITABLE_15(6) - (ABFITABLE_15(6) - ABFITABLE_15(7)) * terp
            ElseIf GrossWeight = 30 Then
                ABFuelIndex = ABFITABLE_15(7)
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                terp = (GrossWeight - 30) / 2
                ' At 31 thousand the result is 2.9 + 0.22 * 0.5 = 3.01.
                ABFuelIndex = ABFITABLE_15(7) - (ABFITABLE_15(7) - ABFITABLE_15(8)) * terp
            ElseIf GrossWeight = 32 Then
                ABFuelIndex = ABFITABLE_15(8)
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                terp = (GrossWeight - 32) / 2
                ABFuelIndex = ABFITABLE_15(8) - (ABFITABLE_15(8) - ABFITABLE_15(9)) * terp
            ElseIf GrossWeight = 34 Then
                ABFuelIndex = ABFITABLE_15(9)
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                terp = (GrossWeight - 34) / 2
                ' At 35 thousand the result is 3.3 + 0.25 * 0.5 = 3.425.
                ABFuelIndex = ABFITABLE_15(9) - (ABFITABLE_15(9) - ABFITABLE_15(10)) * terp
            ElseIf GrossWeight >= 36 Then
                ' Any rounded weight from 36 up returns 3.55 at 15000 ft.
                ABFuelIndex = ABFITABLE_15(10)
            End If

        ElseIf CruiseAlt > 15000 And CruiseAlt < 20000 Then
            'interpolate
            dterp = (CruiseAlt - 15000) / 5000

            ' 15000 to 20000 ft blends the 15000 and 20000 rows. Example: 17500 ft at 24 thousand
            ' gives 2.25 + (2.9 - 2.25) * 0.5 = 2.575.
            If GrossWeight = 16 Then
                ' At 16 thousand and 16000 ft, dterp is 0.2, so the result is 1.3 + (1.8 - 1.3) *
                ' 0.2 = 1.4.
                ABFuelIndex = ABFITABLE_15(0) + (ABFITABLE_20(0) - ABFITABLE_15(0)) * dterp
            ElseIf GrossWeight > 16 And GrossWeight < 18 Then
                ABFuelIndex = Me.Interpolate(16, 2, GrossWeight, ABFITABLE_15(0), ABFITABLE_20(0), ABFITABLE_15(1), ABFITABLE_20(1), dterp)
            ElseIf GrossWeight = 18 Then
                ' At 18 thousand and 17500 ft the result is 1.55 + (2.13 - 1.55) * 0.5 = 1.84.
                ABFuelIndex = ABFITABLE_15(1) + (ABFITABLE_20(1) - ABFITABLE_15(1)) * dterp
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                ABFuelIndex = Me.Interpolate(18, 2, GrossWeight, ABFITABLE_15(1), ABFITABLE_20(1), ABFITABLE_15(2), ABFITABLE_20(2), dterp)
            ElseIf GrossWeight = 20 Then
                ' At 20 thousand and 17500 ft the result is 1.78 + 0.55 * 0.5 = 2.055.
                ABFuelIndex = ABFITABLE_15(2) + (ABFITABLE_20(2) - ABFITABLE_15(2)) * dterp
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                ABFuelIndex = Me.Interpolate(20, 2, GrossWeight, ABFITABLE_15(2), ABFITABLE_20(2), ABFITABLE_15(3), ABFITABLE_20(3), dterp)
            ElseIf GrossWeight = 22 Then
                ' At 22 thousand and 17500 ft the result is 2 + 0.68 * 0.5 = 2.34.
                ABFuelIndex = ABFITABLE_15(3) + (ABFITABLE_20(3) - ABFITABLE_15(3)) * dterp
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                ABFuelIndex = Me.Interpolate(22, 2, GrossWeight, ABFITABLE_15(3), ABFITABLE_20(3), ABFITABLE_15(4), ABFITABLE_20(4), dterp)
            ElseIf GrossWeight = 24 Then
                ABFuelIndex = ABFITABLE_15(4) + (ABFITABLE_20(4) - ABFITABLE_15(4)) * dterp
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                ABFuelIndex = Me.Interpolate(24, 2, GrossWeight, ABFITABLE_15(4), ABFITABLE_20(4), ABFITABLE_15(5), ABFITABLE_20(5), dterp)
            ElseIf GrossWeight = 26 Then
                ' At 26 thousand and 17500 ft the result is 2.48 + 0.72 * 0.5 = 2.84.
                ABFuelIndex = ABFITABLE_15(5) + (ABFITABLE_20(5) - ABFITABLE_15(5)) * dterp
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                ABFuelIndex = Me.Interpolate(26, 2, GrossWeight, ABFITABLE_15(5), ABFITABLE_20(5), ABFITABLE_15(6), ABFITABLE_20(6), dterp)
            ElseIf GrossWeight = 28 Then
                ' At 28 thousand and 17500 ft the result is 2.7 + 0.8 * 0.5 = 3.1.
                ABFuelIndex = ABFITABLE_15(6) + (ABFITABLE_20(6) - ABFITABLE_15(6)) * dterp
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                ABFuelIndex = Me.Interpolate(28, 2, GrossWeight, ABFITABLE_15(6), ABFITABLE_20(6), ABFITABLE_15(7), ABFITABLE_20(7), dterp)
            ElseIf GrossWeight = 30 Then
                ' At 30 thousand and 17500 ft the result is 2.9 + 0.85 * 0.5 = 3.325.
                ABFuelIndex = ABFITABLE_15(7) + (ABFITABLE_20(7) - ABFITABLE_15(7)) * dterp
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                ABFuelIndex = Me.Interpolate(30, 2, GrossWeight, ABFITABLE_15(7), ABFITABLE_20(7), ABFITABLE_15(8), ABFITABLE_20(8), dterp)
            ElseIf GrossWeight = 32 Then
                ' At 32 thousand and 17500 ft the result is 3.12 + 0.88 * 0.5 = 3.56.
                ABFuelIndex = ABFITABLE_15(8) + (ABFITABLE_20(8) - ABFITABLE_15(8)) * dterp
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                ABFuelIndex = Me.Interpolate(32, 2, GrossWeight, ABFITABLE_15(8), ABFITABLE_20(8), ABFITABLE_15(9), ABFITABLE_20(9), dterp)
            ElseIf GrossWeight = 34 Then
                ' At 34 thousand and 17500 ft the result is 3.3 + 0.96 * 0.5 = 3.78.
                ABFuelIndex = ABFITABLE_15(9) + (ABFITABLE_20(9) - ABFITABLE_15(9)) * dterp
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                ABFuelIndex = Me.Interpolate(34, 2, GrossWeight, ABFITABLE_15(9), ABFITABLE_20(9), ABFITABLE_15(10), ABFITABLE_20(10), dterp)
            ElseIf GrossWeight >= 36 Then
                ' At 36 thousand or more and 17500 ft the result is 3.55 + 1.05 * 0.5 = 4.075.
                ABFuelIndex = ABFITABLE_15(10) + (ABFITABLE_20(10) - ABFITABLE_15(10)) * dterp
            End If

        ElseIf CruiseAlt = 20000 Then
            'linearly get ABFI
            If GrossWeight = 16 Then
                ' At exactly 20000 ft and 16 thousand the first entry of the 20000-foot row, 1.8,
                ' is returned.
                ABFuelIndex = ABFITABLE_20(0)
            ElseIf GrossWeight > 16 And GrossWeight < 18 Then
                ' Example: 20000 ft at 17 thousand gives 2.13 - (2.13 - 2.33) * 0.5 = 2.23.
                terp = (GrossWeight - 16) / 2
                ABFuelIndex = ABFITABLE_20(0) - (ABFITABLE_20(0) - ABFITABLE_20(1)) * terp
            ElseIf GrossWeight = 18 Then
                ' At 18 thousand the result is the 20000-foot entry 2.13.
                ABFuelIndex = ABFITABLE_20(1)
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                terp = (GrossWeight - 18) / 2
                ' At 19 thousand the result is 2.13 + (2.33 - 2.13) * 0.5 = 2.23.
                ABFuelIndex = ABFITABLE_20(1) - (ABFITABLE_20(1) - ABFITABLE_20(2)) * terp
            ElseIf GrossWeight = 20 Then
                ABFuelIndex = ABFITABLE_20(2)
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                terp = (GrossWeight - 20) / 2
                ' At 21 thousand the result is 2.33 + 0.35 * 0.5 = 2.505, across the row's largest
                ' step.
                ABFuelIndex = ABFITABLE_20(2) - (ABFITABLE_20(2) - ABFITABLE_20(3)) * terp
            ElseIf GrossWeight = 22 Then
                ABFuelIndex = ABFITABLE_20(3)
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                terp = (GrossWeight - 22) / 2
                ' At 23 thousand the result is 2.68 + 0.22 * 0.5 = 2.79.
                ABFuelIndex = ABFITABLE_20(3) - (ABFITABLE_20(3) - ABFITABLE_20(4)) * terp
            ElseIf GrossWeight = 24 Then
                ABFuelIndex = ABFITABLE_20(4)
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                terp = (GrossWeight - 24) / 2
                ' At 25 thousand the result is 2.9 + 0.3 * 0.5 = 3.05.
                ABFuelIndex = ABFITABLE_20(4) - (ABFITABLE_20(4) - ABFITABLE_20(5)) * terp
            ElseIf GrossWeight = 26 Then
                ABFuelIndex = ABFITABLE_20(5)
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                terp = (GrossWeight - 26) / 2
                ABFuelIndex = ABFITABLE_20(5) - (ABFITABLE_20(5) - ABFITABLE_20(6)) * terp
            ElseIf GrossWeight = 28 Then
                ABFuelIndex = ABFITABLE_20(6)
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                terp = (GrossWeight - 28) / 2
                ' At 29 thousand the result is 3.5 + 0.25 * 0.5 = 3.625.
                ABFuelIndex = ABFITABLE_20(6) - (ABFITABLE_20(6) - ABFITABLE_20(7)) * terp
            ElseIf GrossWeight = 30 Then
                ABFuelIndex = ABFITABLE_20(7)
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                terp = (GrossWeight - 30) / 2
                ABFuelIndex = ABFITABLE_20(7) - (ABFITABLE_20(7) - ABFITABLE_20(8)) * terp
            ElseIf GrossWeight = 32 Then
                ABFuelIndex = ABFITABLE_20(8)
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                terp = (GrossWeight - 32) / 2
                ' At 33 thousand the result is 4 + 0.26 * 0.5 = 4.13.
                ABFuelIndex = ABFITABLE_20(8) - (ABFITABLE_20(8) - ABFITABLE_20(9)) * terp
            ElseIf GrossWeight = 34 Then
                ABFuelIndex = ABFITABLE_20(9)
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                terp = (GrossWeight - 34) / 2
                ' At 35 thousand the result is 4.26 + 0.34 * 0.5 = 4.43.
                ABFuelIndex = ABFITABLE_20(9) - (ABFITABLE_20(9) - ABFITABLE_20(10)) * terp
            ElseIf GrossWeight >= 36 Then
                ' Any rounded weight from 36 up returns 4.6 at 20000 ft.
                ABFuelIndex = ABFITABLE_20(10)
            End If

        ElseIf CruiseAlt > 20000 And CruiseAlt < 25000 Then
            'interpolate
            dterp = (CruiseAlt - 20000) / 5000

            ' 20000 to 25000 ft blends the 20000 and 25000 rows. Example: 21000 ft gives dterp
            ' 0.2, and at 28 thousand the result is 3.5 + (4.25 - 3.5) * 0.2 = 3.65.
            If GrossWeight = 16 Then
                ' At 16 thousand and 22500 ft the result is 1.8 + (2.25 - 1.8) * 0.5 = 2.025.
                ABFuelIndex = ABFITABLE_20(0) + (ABFITABLE_25(0) - ABFITABLE_20(0)) * dterp
            ElseIf GrossWeight > 16 And GrossWeight < 18 Then
                ABFuelIndex = Me.Interpolate(16, 2, GrossWeight, ABFITABLE_20(0), ABFITABLE_25(0), ABFITABLE_20(1), ABFITABLE_25(1), dterp)
            ElseIf GrossWeight = 18 Then
                ' At 18 thousand and 24000 ft, dterp is 0.8, so the result is 2.13 + (2.6 - 2.13)
                ' * 0.8 = 2.506.
                ABFuelIndex = ABFITABLE_20(1) + (ABFITABLE_25(1) - ABFITABLE_20(1)) * dterp
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                ABFuelIndex = Me.Interpolate(18, 2, GrossWeight, ABFITABLE_20(1), ABFITABLE_25(1), ABFITABLE_20(2), ABFITABLE_25(2), dterp)
            ElseIf GrossWeight = 20 Then
                ' At 20 thousand and 22500 ft the result is 2.33 + 0.57 * 0.5 = 2.615.
                ABFuelIndex = ABFITABLE_20(2) + (ABFITABLE_25(2) - ABFITABLE_20(2)) * dterp
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                ABFuelIndex = Me.Interpolate(20, 2, GrossWeight, ABFITABLE_20(2), ABFITABLE_25(2), ABFITABLE_20(3), ABFITABLE_25(3), dterp)
            ElseIf GrossWeight = 22 Then
                ' At 22 thousand and 22500 ft the result is 2.68 + 0.57 * 0.5 = 2.965.
                ABFuelIndex = ABFITABLE_20(3) + (ABFITABLE_25(3) - ABFITABLE_20(3)) * dterp
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                ABFuelIndex = Me.Interpolate(22, 2, GrossWeight, ABFITABLE_20(3), ABFITABLE_25(3), ABFITABLE_20(4), ABFITABLE_25(4), dterp)
            ElseIf GrossWeight = 24 Then
                ' At 24 thousand and 22500 ft the result is 2.9 + 0.7 * 0.5 = 3.25.
                ABFuelIndex = ABFITABLE_20(4) + (ABFITABLE_25(4) - ABFITABLE_20(4)) * dterp
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                ABFuelIndex = Me.Interpolate(24, 2, GrossWeight, ABFITABLE_20(4), ABFITABLE_25(4), ABFITABLE_20(5), ABFITABLE_25(5), dterp)
            ElseIf GrossWeight = 26 Then
                ' At 26 thousand and 22500 ft the result is 3.2 + 0.7 * 0.5 = 3.55.
                ABFuelIndex = ABFITABLE_20(5) + (ABFITABLE_25(5) - ABFITABLE_20(5)) * dterp
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                ABFuelIndex = Me.Interpolate(26, 2, GrossWeight, ABFITABLE_20(5), ABFITABLE_25(5), ABFITABLE_20(6), ABFITABLE_25(6), dterp)
            ElseIf GrossWeight = 28 Then
                ABFuelIndex = ABFITABLE_20(6) + (ABFITABLE_25(6) - ABFITABLE_20(6)) * dterp
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                ABFuelIndex = Me.Interpolate(28, 2, GrossWeight, ABFITABLE_20(6), ABFITABLE_25(6), ABFITABLE_20(7), ABFITABLE_25(7), dterp)
            ElseIf GrossWeight = 30 Then
                ' At 30 thousand and 22500 ft the result is 3.75 + 0.85 * 0.5 = 4.175.
                ABFuelIndex = ABFITABLE_20(7) + (ABFITABLE_25(7) - ABFITABLE_20(7)) * dterp
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                ABFuelIndex = Me.Interpolate(30, 2, GrossWeight, ABFITABLE_20(7), ABFITABLE_25(7), ABFITABLE_20(8), ABFITABLE_25(8), dterp)
            ElseIf GrossWeight = 32 Then
                ' At 32 thousand and 22500 ft the result is 4 + 0.95 * 0.5 = 4.475.
                ABFuelIndex = ABFITABLE_20(8) + (ABFITABLE_25(8) - ABFITABLE_20(8)) * dterp
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                ABFuelIndex = Me.Interpolate(32, 2, GrossWeight, ABFITABLE_20(8), ABFITABLE_25(8), ABFITABLE_20(9), ABFITABLE_25(9), dterp)
            ElseIf GrossWeight = 34 Then
                ' At 34 thousand and 22500 ft the result is 4.26 + 1.04 * 0.5 = 4.78.
                ABFuelIndex = ABFITABLE_20(9) + (ABFITABLE_25(9) - ABFITABLE_20(9)) * dterp
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                ABFuelIndex = Me.Interpolate(34, 2, GrossWeight, ABFITABLE_20(9), ABFITABLE_25(9), ABFITABLE_20(10), ABFITABLE_25(10), dterp)
            ElseIf GrossWeight >= 36 Then
                ' At 36 thousand or more and 22500 ft the result is 4.6 + 1.1 * 0.5 = 5.15.
                ABFuelIndex = ABFITABLE_20(10) + (ABFITABLE_25(10) - ABFITABLE_20(10)) * dterp
            End If

        ElseIf CruiseAlt = 25000 Then
            'linearly get ABFI
            If GrossWeight = 16 Then
                ' At exactly 25000 ft and 16 thousand the result is 2.25.
                ABFuelIndex = ABFITABLE_25(0)
            ElseIf GrossWeight > 16 And GrossWeight < 18 Then
                ' Example: 25000 ft at 17 thousand gives 2.25 - (2.25 - 2.6) * 0.5 = 2.425.
                terp = (GrossWeight - 16) / 2
                ABFuelIndex = ABFITABLE_25(0) - (ABFITABLE_25(0) - ABFITABLE_25(1)) * terp
            ElseIf GrossWeight = 18 Then
                ABFuelIndex = ABFITABLE_25(1)
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                terp = (GrossWeight - 18) / 2
                ' At 19 thousand the result is 2.6 + 0.3 * 0.5 = 2.75.
                ABFuelIndex = ABFITABLE_25(1) - (ABFITABLE_25(1) - ABFITABLE_25(2)) * terp
            ElseIf GrossWeight = 20 Then
                ABFuelIndex = ABFITABLE_25(2)
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                terp = (GrossWeight - 20) / 2
                ' At 21 thousand the result is 2.9 + 0.35 * 0.5 = 3.075.
                ABFuelIndex = ABFITABLE_25(2) - (ABFITABLE_25(2) - ABFITABLE_25(3)) * terp
            ElseIf GrossWeight = 22 Then
                ABFuelIndex = ABFITABLE_25(3)
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                terp = (GrossWeight - 22) / 2
                ' At 23 thousand the result is 3.25 + 0.35 * 0.5 = 3.425.
                ABFuelIndex = ABFITABLE_25(3) - (ABFITABLE_25(3) - ABFITABLE_25(4)) * terp
            ElseIf GrossWeight = 24 Then
                ABFuelIndex = ABFITABLE_25(4)
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                terp = (GrossWeight - 24) / 2
                ' At 25 thousand the result is 3.6 + 0.3 * 0.5 = 3.75.
                ABFuelIndex = ABFITABLE_25(4) - (ABFITABLE_25(4) - ABFITABLE_25(5)) * terp
            ElseIf GrossWeight = 26 Then
                ABFuelIndex = ABFITABLE_25(5)
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                terp = (GrossWeight - 26) / 2
                ABFuelIndex = ABFITABLE_25(5) - (ABFITABLE_25(5) - ABFITABLE_25(6)) * terp
            ElseIf GrossWeight = 28 Then
                ABFuelIndex = ABFITABLE_25(6)
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                terp = (GrossWeight - 28) / 2
                ' At 29 thousand the result is 4.25 + 0.35 * 0.5 = 4.425.
                ABFuelIndex = ABFITABLE_25(6) - (ABFITABLE_25(6) - ABFITABLE_25(7)) * terp
            ElseIf GrossWeight = 30 Then
                ABFuelIndex = ABFITABLE_25(7)
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                terp = (GrossWeight - 30) / 2
                ABFuelIndex = ABFITABLE_25(7) - (ABFITABLE_25(7) - ABFITABLE_25(8)) * terp
            ElseIf GrossWeight = 32 Then
                ABFuelIndex = ABFITABLE_25(8)
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                terp = (GrossWeight - 32) / 2
                ' At 33 thousand the result is 4.95 + 0.35 * 0.5 = 5.125.
                ABFuelIndex = ABFITABLE_25(8) - (ABFITABLE_25(8) - ABFITABLE_25(9)) * terp
            ElseIf GrossWeight = 34 Then
                ABFuelIndex = ABFITABLE_25(9)
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                terp = (GrossWeight - 34) / 2
                ' At 35 thousand the last step of 0.4 gives 5.3 + 0.2 = 5.5.
                ABFuelIndex = ABFITABLE_25(9) - (ABFITABLE_25(9) - ABFITABLE_25(10)) * terp
            ElseIf GrossWeight >= 36 Then
                ' Any rounded weight from 36 up returns 5.7 at 25000 ft.
                ABFuelIndex = ABFITABLE_25(10)
            End If

        ElseIf CruiseAlt > 25000 And CruiseAlt < 30000 Then
            'interpolate
            dterp = (CruiseAlt - 25000) / 5000

            ' 25000 to 30000 ft blends the 25000 and 30000 rows. Example: 27500 ft at 30 thousand
            ' gives 4.6 + (5.5 - 4.6) * 0.5 = 5.05.
            If GrossWeight = 16 Then
                ' At 16 thousand and 26000 ft, dterp is 0.2, so the result is 2.25 + (2.75 - 2.25)
                ' * 0.2 = 2.35.
                ABFuelIndex = ABFITABLE_25(0) + (ABFITABLE_30(0) - ABFITABLE_25(0)) * dterp
            ElseIf GrossWeight > 16 And GrossWeight < 18 Then
                ABFuelIndex = Me.Interpolate(16, 2, GrossWeight, ABFITABLE_25(0), ABFITABLE_30(0), ABFITABLE_25(1), ABFITABLE_30(1), dterp)
            ElseIf GrossWeight = 18 Then
                ' At 18 thousand and 27500 ft the result is 2.6 + 0.51 * 0.5 = 2.855.
                ABFuelIndex = ABFITABLE_25(1) + (ABFITABLE_30(1) - ABFITABLE_25(1)) * dterp
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                ABFuelIndex = Me.Interpolate(18, 2, GrossWeight, ABFITABLE_25(1), ABFITABLE_30(1), ABFITABLE_25(2), ABFITABLE_30(2), dterp)
            ElseIf GrossWeight = 20 Then
                ' At 20 thousand and 27500 ft the result is 2.9 + 0.6 * 0.5 = 3.2.
                ABFuelIndex = ABFITABLE_25(2) + (ABFITABLE_30(2) - ABFITABLE_25(2)) * dterp
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                ABFuelIndex = Me.Interpolate(20, 2, GrossWeight, ABFITABLE_25(2), ABFITABLE_30(2), ABFITABLE_25(3), ABFITABLE_30(3), dterp)
            ElseIf GrossWeight = 22 Then
                ' At 22 thousand and 27500 ft the result is 3.25 + 0.58 * 0.5 = 3.54.
                ABFuelIndex = ABFITABLE_25(3) + (ABFITABLE_30(3) - ABFITABLE_25(3)) * dterp
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                ABFuelIndex = Me.Interpolate(22, 2, GrossWeight, ABFITABLE_25(3), ABFITABLE_30(3), ABFITABLE_25(4), ABFITABLE_30(4), dterp)
            ElseIf GrossWeight = 24 Then
                ' At 24 thousand and 27500 ft the result is 3.6 + 0.68 * 0.5 = 3.94.
                ABFuelIndex = ABFITABLE_25(4) + (ABFITABLE_30(4) - ABFITABLE_25(4)) * dterp
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                ABFuelIndex = Me.Interpolate(24, 2, GrossWeight, ABFITABLE_25(4), ABFITABLE_30(4), ABFITABLE_25(5), ABFITABLE_30(5), dterp)
            ElseIf GrossWeight = 26 Then
                ' At 26 thousand and 27500 ft the result is 3.9 + 0.8 * 0.5 = 4.3.
                ABFuelIndex = ABFITABLE_25(5) + (ABFITABLE_30(5) - ABFITABLE_25(5)) * dterp
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                ABFuelIndex = Me.Interpolate(26, 2, GrossWeight, ABFITABLE_25(5), ABFITABLE_30(5), ABFITABLE_25(6), ABFITABLE_30(6), dterp)
            ElseIf GrossWeight = 28 Then
                ' At 28 thousand and 27500 ft the result is 4.25 + 0.85 * 0.5 = 4.675.
                ABFuelIndex = ABFITABLE_25(6) + (ABFITABLE_30(6) - ABFITABLE_25(6)) * dterp
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                ABFuelIndex = Me.Interpolate(28, 2, GrossWeight, ABFITABLE_25(6), ABFITABLE_30(6), ABFITABLE_25(7), ABFITABLE_30(7), dterp)
            ElseIf GrossWeight = 30 Then
                ABFuelIndex = ABFITABLE_25(7) + (ABFITABLE_30(7) - ABFITABLE_25(7)) * dterp
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                ABFuelIndex = Me.Interpolate(30, 2, GrossWeight, ABFITABLE_25(7), ABFITABLE_30(7), ABFITABLE_25(8), ABFITABLE_30(8), dterp)
            ElseIf GrossWeight = 32 Then
                ' At 32 thousand and 27500 ft the result is 4.95 + 0.95 * 0.5 = 5.425.
                ABFuelIndex = ABFITABLE_25(8) + (ABFITABLE_30(8) - ABFITABLE_25(8)) * dterp
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                ABFuelIndex = Me.Interpolate(32, 2, GrossWeight, ABFITABLE_25(8), ABFITABLE_30(8), ABFITABLE_25(9), ABFITABLE_30(9), dterp)
            ElseIf GrossWeight = 34 Then
                ' At 34 thousand the two rows differ by exactly 1, so 27500 ft gives 5.3 + 0.5 =
                ' 5.8.
                ABFuelIndex = ABFITABLE_25(9) + (ABFITABLE_30(9) - ABFITABLE_25(9)) * dterp
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                ABFuelIndex = Me.Interpolate(34, 2, GrossWeight, ABFITABLE_25(9), ABFITABLE_30(9), ABFITABLE_25(10), ABFITABLE_30(10), dterp)
            ElseIf GrossWeight >= 36 Then
                ' At 36 thousand or more and 27500 ft the result is 5.7 + 1.1 * 0.5 = 6.25.
                ABFuelIndex = ABFITABLE_25(10) + (ABFITABLE_30(10) - ABFITABLE_25(10)) * dterp
            End If

        ElseIf CruiseAlt = 30000 Then
            'linearly get ABFI
            If GrossWeight = 16 Then
                ' At exactly 30000 ft and 16 thousand the result is 2.75.
                ABFuelIndex = ABFITABLE_30(0)
            ElseIf GrossWeight > 16 And GrossWeight < 18 Then
                ' Example: 30000 ft at 17 thousand gives 2.75 - (2.75 - 3.11) * 0.5 = 2.93.
                terp = (GrossWeight - 16) / 2
                ABFuelIndex = ABFITABLE_30(0) - (ABFITABLE_30(0) - ABFITABLE_30(1)) * terp
            ElseIf GrossWeight = 18 Then
                ABFuelIndex = ABFITABLE_30(1)
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                terp = (GrossWeight - 18) / 2
                ' At 19 thousand the result is 3.11 + 0.39 * 0.5 = 3.305.
                ABFuelIndex = ABFITABLE_30(1) - (ABFITABLE_30(1) - ABFITABLE_30(2)) * terp
            ElseIf GrossWeight = 20 Then
                ABFuelIndex = ABFITABLE_30(2)
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                terp = (GrossWeight - 20) / 2
                ' At 21 thousand the result is 3.5 + 0.33 * 0.5 = 3.665.
                ABFuelIndex = ABFITABLE_30(2) - (ABFITABLE_30(2) - ABFITABLE_30(3)) * terp
            ElseIf GrossWeight = 22 Then
                ABFuelIndex = ABFITABLE_30(3)
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                terp = (GrossWeight - 22) / 2
                ' At 23 thousand the result is 3.83 + 0.45 * 0.5 = 4.055.
                ABFuelIndex = ABFITABLE_30(3) - (ABFITABLE_30(3) - ABFITABLE_30(4)) * terp
            ElseIf GrossWeight = 24 Then
                ABFuelIndex = ABFITABLE_30(4)
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                terp = (GrossWeight - 24) / 2
                ' At 25 thousand the result is 4.28 + 0.42 * 0.5 = 4.49.
                ABFuelIndex = ABFITABLE_30(4) - (ABFITABLE_30(4) - ABFITABLE_30(5)) * terp
            ElseIf GrossWeight = 26 Then
                ABFuelIndex = ABFITABLE_30(5)
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                terp = (GrossWeight - 26) / 2
                ABFuelIndex = ABFITABLE_30(5) - (ABFITABLE_30(5) - ABFITABLE_30(6)) * terp
            ElseIf GrossWeight = 28 Then
                ABFuelIndex = ABFITABLE_30(6)
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                terp = (GrossWeight - 28) / 2
                ' At 29 thousand the constant 0.4 step gives 5.1 + 0.2 = 5.3.
                ABFuelIndex = ABFITABLE_30(6) - (ABFITABLE_30(6) - ABFITABLE_30(7)) * terp
            ElseIf GrossWeight = 30 Then
                ABFuelIndex = ABFITABLE_30(7)
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                terp = (GrossWeight - 30) / 2
                ABFuelIndex = ABFITABLE_30(7) - (ABFITABLE_30(7) - ABFITABLE_30(8)) * terp
            ElseIf GrossWeight = 32 Then
                ABFuelIndex = ABFITABLE_30(8)
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                terp = (GrossWeight - 32) / 2
                ' At 33 thousand the result is 5.9 + 0.2 = 6.1.
                ABFuelIndex = ABFITABLE_30(8) - (ABFITABLE_30(8) - ABFITABLE_30(9)) * terp
            ElseIf GrossWeight = 34 Then
                ABFuelIndex = ABFITABLE_30(9)
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                terp = (GrossWeight - 34) / 2
                ' At 35 thousand the final step of 0.5 gives 6.3 + 0.25 = 6.55.
                ABFuelIndex = ABFITABLE_30(9) - (ABFITABLE_30(9) - ABFITABLE_30(10)) * terp
            ElseIf GrossWeight >= 36 Then
                ' Any rounded weight from 36 up returns 6.8 at 30000 ft.
                ABFuelIndex = ABFITABLE_30(10)
            End If

        ElseIf CruiseAlt > 30000 And CruiseAlt < 35000 Then
            'interpolate
            dterp = (CruiseAlt - 30000) / 5000

            ' 30000 to 35000 ft blends the 30000 and 35000 rows. Example: 31000 ft gives dterp
            ' 0.2, and at 32 thousand the result is 5.9 + (7 - 5.9) * 0.2 = 6.12.
            If GrossWeight = 16 Then
                ' At 16 thousand and 32500 ft the result is 2.75 + (3.1 - 2.75) * 0.5 = 2.925.
                ABFuelIndex = ABFITABLE_30(0) + (ABFITABLE_35(0) - ABFITABLE_30(0)) * dterp
            ElseIf GrossWeight > 16 And GrossWeight < 18 Then
                ABFuelIndex = Me.Interpolate(16, 2, GrossWeight, ABFITABLE_30(0), ABFITABLE_35(0), ABFITABLE_30(1), ABFITABLE_35(1), dterp)
            ElseIf GrossWeight = 18 Then
                ' At 18 thousand and 32500 ft the result is 3.11 + 0.44 * 0.5 = 3.33.
                ABFuelIndex = ABFITABLE_30(1) + (ABFITABLE_35(1) - ABFITABLE_30(1)) * dterp
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                ABFuelIndex = Me.Interpolate(18, 2, GrossWeight, ABFITABLE_30(1), ABFITABLE_35(1), ABFITABLE_30(2), ABFITABLE_35(2), dterp)
            ElseIf GrossWeight = 20 Then
                ' At 20 thousand and 32500 ft the result is 3.5 + 0.55 * 0.5 = 3.775.
                ABFuelIndex = ABFITABLE_30(2) + (ABFITABLE_35(2) - ABFITABLE_30(2)) * dterp
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                ABFuelIndex = Me.Interpolate(20, 2, GrossWeight, ABFITABLE_30(2), ABFITABLE_35(2), ABFITABLE_30(3), ABFITABLE_35(3), dterp)
            ElseIf GrossWeight = 22 Then
                ' At 22 thousand and 32500 ft the result is 3.83 + 0.72 * 0.5 = 4.19.
                ABFuelIndex = ABFITABLE_30(3) + (ABFITABLE_35(3) - ABFITABLE_30(3)) * dterp
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                ABFuelIndex = Me.Interpolate(22, 2, GrossWeight, ABFITABLE_30(3), ABFITABLE_35(3), ABFITABLE_30(4), ABFITABLE_35(4), dterp)
            ElseIf GrossWeight = 24 Then
                ' At 24 thousand and 32500 ft the result is 4.28 + 0.72 * 0.5 = 4.64.
                ABFuelIndex = ABFITABLE_30(4) + (ABFITABLE_35(4) - ABFITABLE_30(4)) * dterp
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                ABFuelIndex = Me.Interpolate(24, 2, GrossWeight, ABFITABLE_30(4), ABFITABLE_35(4), ABFITABLE_30(5), ABFITABLE_35(5), dterp)
            ElseIf GrossWeight = 26 Then
                ' At 26 thousand and 32500 ft the result is 4.7 + 0.8 * 0.5 = 5.1.
                ABFuelIndex = ABFITABLE_30(5) + (ABFITABLE_35(5) - ABFITABLE_30(5)) * dterp
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                ABFuelIndex = Me.Interpolate(26, 2, GrossWeight, ABFITABLE_30(5), ABFITABLE_35(5), ABFITABLE_30(6), ABFITABLE_35(6), dterp)
            ElseIf GrossWeight = 28 Then
                ' At 28 thousand and 32500 ft the result is 5.1 + 0.9 * 0.5 = 5.55.
                ABFuelIndex = ABFITABLE_30(6) + (ABFITABLE_35(6) - ABFITABLE_30(6)) * dterp
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                ABFuelIndex = Me.Interpolate(28, 2, GrossWeight, ABFITABLE_30(6), ABFITABLE_35(6), ABFITABLE_30(7), ABFITABLE_35(7), dterp)
            ElseIf GrossWeight = 30 Then
                ' At 30 thousand the rows differ by exactly 1, so 32500 ft gives 5.5 + 0.5 = 6.
                ABFuelIndex = ABFITABLE_30(7) + (ABFITABLE_35(7) - ABFITABLE_30(7)) * dterp
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                ABFuelIndex = Me.Interpolate(30, 2, GrossWeight, ABFITABLE_30(7), ABFITABLE_35(7), ABFITABLE_30(8), ABFITABLE_35(8), dterp)
            ElseIf GrossWeight = 32 Then
                ABFuelIndex = ABFITABLE_30(8) + (ABFITABLE_35(8) - ABFITABLE_30(8)) * dterp
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                ABFuelIndex = Me.Interpolate(32, 2, GrossWeight, ABFITABLE_30(8), ABFITABLE_35(8), ABFITABLE_30(9), ABFITABLE_35(9), dterp)
            ElseIf GrossWeight = 34 Then
                ' At 34 thousand and 32500 ft the result is 6.3 + 1.2 * 0.5 = 6.9.
                ABFuelIndex = ABFITABLE_30(9) + (ABFITABLE_35(9) - ABFITABLE_30(9)) * dterp
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                ABFuelIndex = Me.Interpolate(34, 2, GrossWeight, ABFITABLE_30(9), ABFITABLE_35(9), ABFITABLE_30(10), ABFITABLE_35(10), dterp)
            ElseIf GrossWeight >= 36 Then
                ' At 36 thousand or more and 32500 ft the result is 6.8 + 1.2 * 0.5 = 7.4.
                ABFuelIndex = ABFITABLE_30(10) + (ABFITABLE_35(10) - ABFITABLE_30(10)) * dterp
            End If

        ElseIf CruiseAlt = 35000 Then
            'linearly get ABFI
            If GrossWeight = 16 Then
                ' At exactly 35000 ft and 16 thousand the result is 3.1.
                ABFuelIndex = ABFITABLE_35(0)
            ElseIf GrossWeight > 16 And GrossWeight < 18 Then
                ' Example: 35000 ft at 17 thousand gives 3.1 - (3.1 - 3.55) * 0.5 = 3.325.
                terp = (GrossWeight - 16) / 2
                ABFuelIndex = ABFITABLE_35(0) - (ABFITABLE_35(0) - ABFITABLE_35(1)) * terp
            ElseIf GrossWeight = 18 Then
                ABFuelIndex = ABFITABLE_35(1)
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                terp = (GrossWeight - 18) / 2
                ' At 19 thousand the result is 3.55 + 0.5 * 0.5 = 3.8.
                ABFuelIndex = ABFITABLE_35(1) - (ABFITABLE_35(1) - ABFITABLE_35(2)) * terp
            ElseIf GrossWeight = 20 Then
                ABFuelIndex = ABFITABLE_35(2)
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                terp = (GrossWeight - 20) / 2
                ' At 21 thousand the result is 4.05 + 0.25 = 4.3.
                ABFuelIndex = ABFITABLE_35(2) - (ABFITABLE_35(2) - ABFITABLE_35(3)) * terp
            ElseIf GrossWeight = 22 Then
                ABFuelIndex = ABFITABLE_35(3)
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                terp = (GrossWeight - 22) / 2
                ' At 23 thousand the smaller 0.45 step gives 4.55 + 0.225 = 4.775.
                ABFuelIndex = ABFITABLE_35(3) - (ABFITABLE_35(3) - ABFITABLE_35(4)) * terp
            ElseIf GrossWeight = 24 Then
                ABFuelIndex = ABFITABLE_35(4)
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                terp = (GrossWeight - 24) / 2
                ABFuelIndex = ABFITABLE_35(4) - (ABFITABLE_35(4) - ABFITABLE_35(5)) * terp
            ElseIf GrossWeight = 26 Then
                ABFuelIndex = ABFITABLE_35(5)
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                terp = (GrossWeight - 26) / 2
                ' At 27 thousand the result is 5.5 + 0.25 = 5.75.
                ABFuelIndex = ABFITABLE_35(5) - (ABFITABLE_35(5) - ABFITABLE_35(6)) * terp
            ElseIf GrossWeight = 28 Then
                ABFuelIndex = ABFITABLE_35(6)
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                terp = (GrossWeight - 28) / 2
                ABFuelIndex = ABFITABLE_35(6) - (ABFITABLE_35(6) - ABFITABLE_35(7)) * terp
            ElseIf GrossWeight = 30 Then
                ABFuelIndex = ABFITABLE_35(7)
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                terp = (GrossWeight - 30) / 2
                ' At 31 thousand the result is 6.5 + 0.25 = 6.75.
                ABFuelIndex = ABFITABLE_35(7) - (ABFITABLE_35(7) - ABFITABLE_35(8)) * terp
            ElseIf GrossWeight = 32 Then
                ABFuelIndex = ABFITABLE_35(8)
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                terp = (GrossWeight - 32) / 2
                ABFuelIndex = ABFITABLE_35(8) - (ABFITABLE_35(8) - ABFITABLE_35(9)) * terp
            ElseIf GrossWeight = 34 Then
                ABFuelIndex = ABFITABLE_35(9)
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                terp = (GrossWeight - 34) / 2
                ' At 35 thousand the result is 7.5 + 0.25 = 7.75.
                ABFuelIndex = ABFITABLE_35(9) - (ABFITABLE_35(9) - ABFITABLE_35(10)) * terp
            ElseIf GrossWeight >= 36 Then
                ' Any rounded weight from 36 up returns 8 at 35000 ft.
                ABFuelIndex = ABFITABLE_35(10)
            End If

        ElseIf CruiseAlt > 35000 And CruiseAlt < 40000 Then
            'interpolate
            dterp = (CruiseAlt - 35000) / 5000

            ' 35000 to 40000 ft blends the 35000 and 40000 rows. Example: 37500 ft at 34 thousand
            ' gives 7.5 + (8.87 - 7.5) * 0.5 = 8.185.
            If GrossWeight = 16 Then
                ' At 16 thousand and 36000 ft, dterp is 0.2, so the result is 3.1 + (3.7 - 3.1) *
                ' 0.2 = 3.22.
                ABFuelIndex = ABFITABLE_35(0) + (ABFITABLE_40(0) - ABFITABLE_35(0)) * dterp
            ElseIf GrossWeight > 16 And GrossWeight < 18 Then
                ABFuelIndex = Me.Interpolate(16, 2, GrossWeight, ABFITABLE_35(0), ABFITABLE_40(0), ABFITABLE_35(1), ABFITABLE_40(1), dterp)
            ElseIf GrossWeight = 18 Then
                ' At 18 thousand and 37500 ft the result is 3.55 + 0.65 * 0.5 = 3.875.
                ABFuelIndex = ABFITABLE_35(1) + (ABFITABLE_40(1) - ABFITABLE_35(1)) * dterp
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                ABFuelIndex = Me.Interpolate(18, 2, GrossWeight, ABFITABLE_35(1), ABFITABLE_40(1), ABFITABLE_35(2), ABFITABLE_40(2), dterp)
            ElseIf GrossWeight = 20 Then
                ' At 20 thousand and 37500 ft the result is 4.05 + 0.68 * 0.5 = 4.39.
                ABFuelIndex = ABFITABLE_35(2) + (ABFITABLE_40(2) - ABFITABLE_35(2)) * dterp
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                ABFuelIndex = Me.Interpolate(20, 2, GrossWeight, ABFITABLE_35(2), ABFITABLE_40(2), ABFITABLE_35(3), ABFITABLE_40(3), dterp)
            ElseIf GrossWeight = 22 Then
                ' At 22 thousand and 37500 ft the result is 4.55 + 0.75 * 0.5 = 4.925.
                ABFuelIndex = ABFITABLE_35(3) + (ABFITABLE_40(3) - ABFITABLE_35(3)) * dterp
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                ABFuelIndex = Me.Interpolate(22, 2, GrossWeight, ABFITABLE_35(3), ABFITABLE_40(3), ABFITABLE_35(4), ABFITABLE_40(4), dterp)
            ElseIf GrossWeight = 24 Then
                ' At 24 thousand and 37500 ft the result is 5 + 0.8 * 0.5 = 5.4.
                ABFuelIndex = ABFITABLE_35(4) + (ABFITABLE_40(4) - ABFITABLE_35(4)) * dterp
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                ABFuelIndex = Me.Interpolate(24, 2, GrossWeight, ABFITABLE_35(4), ABFITABLE_40(4), ABFITABLE_35(5), ABFITABLE_40(5), dterp)
            ElseIf GrossWeight = 26 Then
                ' At 26 thousand and 37500 ft the result is 5.5 + 0.95 * 0.5 = 5.975.
                ABFuelIndex = ABFITABLE_35(5) + (ABFITABLE_40(5) - ABFITABLE_35(5)) * dterp
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                ABFuelIndex = Me.Interpolate(26, 2, GrossWeight, ABFITABLE_35(5), ABFITABLE_40(5), ABFITABLE_35(6), ABFITABLE_40(6), dterp)
            ElseIf GrossWeight = 28 Then
                ' At 28 thousand and 37500 ft the result is 6 + 1.02 * 0.5 = 6.51.
                ABFuelIndex = ABFITABLE_35(6) + (ABFITABLE_40(6) - ABFITABLE_35(6)) * dterp
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                ABFuelIndex = Me.Interpolate(28, 2, GrossWeight, ABFITABLE_35(6), ABFITABLE_40(6), ABFITABLE_35(7), ABFITABLE_40(7), dterp)
            ElseIf GrossWeight = 30 Then
                ' At 30 thousand and 37500 ft the result is 6.5 + 1.1 * 0.5 = 7.05.
                ABFuelIndex = ABFITABLE_35(7) + (ABFITABLE_40(7) - ABFITABLE_35(7)) * dterp
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                ABFuelIndex = Me.Interpolate(30, 2, GrossWeight, ABFITABLE_35(7), ABFITABLE_40(7), ABFITABLE_35(8), ABFITABLE_40(8), dterp)
            ElseIf GrossWeight = 32 Then
                ' At 32 thousand and 37500 ft the result is 7 + 1.25 * 0.5 = 7.625.
                ABFuelIndex = ABFITABLE_35(8) + (ABFITABLE_40(8) - ABFITABLE_35(8)) * dterp
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                ABFuelIndex = Me.Interpolate(32, 2, GrossWeight, ABFITABLE_35(8), ABFITABLE_40(8), ABFITABLE_35(9), ABFITABLE_40(9), dterp)
            ElseIf GrossWeight = 34 Then
                ABFuelIndex = ABFITABLE_35(9) + (ABFITABLE_40(9) - ABFITABLE_35(9)) * dterp
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                ABFuelIndex = Me.Interpolate(34, 2, GrossWeight, ABFITABLE_35(9), ABFITABLE_40(9), ABFITABLE_35(10), ABFITABLE_40(10), dterp)
            ElseIf GrossWeight >= 36 Then
                ' At 36 thousand or more and 37500 ft the result is 8 + 1.6 * 0.5 = 8.8.
                ABFuelIndex = ABFITABLE_35(10) + (ABFITABLE_40(10) - ABFITABLE_35(10)) * dterp
            End If

        ElseIf CruiseAlt = 40000 Then
            'linearly get ABFI
            If GrossWeight = 16 Then
                ' At exactly 40000 ft and 16 thousand the result is 3.7.
                ABFuelIndex = ABFITABLE_40(0)
            ElseIf GrossWeight > 16 And GrossWeight < 18 Then
                ' Example: 40000 ft at 17 thousand gives 3.7 - (3.7 - 4.2) * 0.5 = 3.95.
                terp = (GrossWeight - 16) / 2
                ABFuelIndex = ABFITABLE_40(0) - (ABFITABLE_40(0) - ABFITABLE_40(1)) * terp
            ElseIf GrossWeight = 18 Then
                ABFuelIndex = ABFITABLE_40(1)
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                terp = (GrossWeight - 18) / 2
                ' At 19 thousand the result is 4.2 + 0.53 * 0.5 = 4.465.
                ABFuelIndex = ABFITABLE_40(1) - (ABFITABLE_40(1) - ABFITABLE_40(2)) * terp
            ElseIf GrossWeight = 20 Then
                ABFuelIndex = ABFITABLE_40(2)
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                terp = (GrossWeight - 20) / 2
                ' At 21 thousand the result is 4.73 + 0.57 * 0.5 = 5.015.
                ABFuelIndex = ABFITABLE_40(2) - (ABFITABLE_40(2) - ABFITABLE_40(3)) * terp
            ElseIf GrossWeight = 22 Then
                ABFuelIndex = ABFITABLE_40(3)
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                terp = (GrossWeight - 22) / 2
                ' At 23 thousand the result is 5.3 + 0.5 * 0.5 = 5.55.
                ABFuelIndex = ABFITABLE_40(3) - (ABFITABLE_40(3) - ABFITABLE_40(4)) * terp
            ElseIf GrossWeight = 24 Then
                ABFuelIndex = ABFITABLE_40(4)
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                terp = (GrossWeight - 24) / 2
                ' At 25 thousand the result is 5.8 + 0.65 * 0.5 = 6.125.
                ABFuelIndex = ABFITABLE_40(4) - (ABFITABLE_40(4) - ABFITABLE_40(5)) * terp
            ElseIf GrossWeight = 26 Then
                ABFuelIndex = ABFITABLE_40(5)
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                terp = (GrossWeight - 26) / 2
                ABFuelIndex = ABFITABLE_40(5) - (ABFITABLE_40(5) - ABFITABLE_40(6)) * terp
            ElseIf GrossWeight = 28 Then
                ABFuelIndex = ABFITABLE_40(6)
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                terp = (GrossWeight - 28) / 2
                ' At 29 thousand the result is 7.02 + 0.58 * 0.5 = 7.31.
                ABFuelIndex = ABFITABLE_40(6) - (ABFITABLE_40(6) - ABFITABLE_40(7)) * terp
            ElseIf GrossWeight = 30 Then
                ABFuelIndex = ABFITABLE_40(7)
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                terp = (GrossWeight - 30) / 2
                ABFuelIndex = ABFITABLE_40(7) - (ABFITABLE_40(7) - ABFITABLE_40(8)) * terp
            ElseIf GrossWeight = 32 Then
                ABFuelIndex = ABFITABLE_40(8)
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                terp = (GrossWeight - 32) / 2
                ' At 33 thousand the result is 8.25 + 0.62 * 0.5 = 8.56.
                ABFuelIndex = ABFITABLE_40(8) - (ABFITABLE_40(8) - ABFITABLE_40(9)) * terp
            ElseIf GrossWeight = 34 Then
                ABFuelIndex = ABFITABLE_40(9)
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                terp = (GrossWeight - 34) / 2
                ' At 35 thousand the result is 8.87 + 0.73 * 0.5 = 9.235.
                ABFuelIndex = ABFITABLE_40(9) - (ABFITABLE_40(9) - ABFITABLE_40(10)) * terp
            ElseIf GrossWeight >= 36 Then
                ' Any rounded weight from 36 up returns 9.6 at 40000 ft.
                ABFuelIndex = ABFITABLE_40(10)
            End If

        ElseIf CruiseAlt > 40000 And CruiseAlt < 45000 Then
            'interpolate
            dterp = (CruiseAlt - 40000) / 5000

            ' 40000 to 45000 ft blends the 40000 and 45000 rows. Example: 42500 ft at 16 thousand
            ' gives 3.7 + (4.15 - 3.7) * 0.5 = 3.925.
            If GrossWeight = 16 Then
                ' At 16 thousand and 44000 ft, dterp is 0.8, so the result is 3.7 + (4.15 - 3.7) *
                ' 0.8 = 4.06.
                ABFuelIndex = ABFITABLE_40(0) + (ABFITABLE_45(0) - ABFITABLE_40(0)) * dterp
            ElseIf GrossWeight > 16 And GrossWeight < 18 Then
                ABFuelIndex = Me.Interpolate(16, 2, GrossWeight, ABFITABLE_40(0), ABFITABLE_45(0), ABFITABLE_40(1), ABFITABLE_45(1), dterp)
            ElseIf GrossWeight = 18 Then
                ' At 18 thousand and 42500 ft the result is 4.2 + 0.53 * 0.5 = 4.465.
                ABFuelIndex = ABFITABLE_40(1) + (ABFITABLE_45(1) - ABFITABLE_40(1)) * dterp
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                ABFuelIndex = Me.Interpolate(18, 2, GrossWeight, ABFITABLE_40(1), ABFITABLE_45(1), ABFITABLE_40(2), ABFITABLE_45(2), dterp)
            ElseIf GrossWeight = 20 Then
                ' At 20 thousand and 41000 ft, dterp is 0.2, so the result is 4.73 + 0.57 * 0.2 =
                ' 4.844.
                ABFuelIndex = ABFITABLE_40(2) + (ABFITABLE_45(2) - ABFITABLE_40(2)) * dterp
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                ABFuelIndex = Me.Interpolate(20, 2, GrossWeight, ABFITABLE_40(2), ABFITABLE_45(2), ABFITABLE_40(3), ABFITABLE_45(3), dterp)
            ElseIf GrossWeight = 22 Then
                ' At 22 thousand and 42500 ft the result is 5.3 + 0.7 * 0.5 = 5.65.
                ABFuelIndex = ABFITABLE_40(3) + (ABFITABLE_45(3) - ABFITABLE_40(3)) * dterp
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                ABFuelIndex = Me.Interpolate(22, 2, GrossWeight, ABFITABLE_40(3), ABFITABLE_45(3), ABFITABLE_40(4), ABFITABLE_45(4), dterp)
            ElseIf GrossWeight = 24 Then
                ' At 24 thousand and 42500 ft the result is 5.8 + 0.9 * 0.5 = 6.25.
                ABFuelIndex = ABFITABLE_40(4) + (ABFITABLE_45(4) - ABFITABLE_40(4)) * dterp
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                ABFuelIndex = Me.Interpolate(24, 2, GrossWeight, ABFITABLE_40(4), ABFITABLE_45(4), ABFITABLE_40(5), ABFITABLE_45(5), dterp)
            ElseIf GrossWeight = 26 Then
                ' At 26 thousand and 42500 ft the result is 6.45 + 0.93 * 0.5 = 6.915.
                ABFuelIndex = ABFITABLE_40(5) + (ABFITABLE_45(5) - ABFITABLE_40(5)) * dterp
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                ABFuelIndex = Me.Interpolate(26, 2, GrossWeight, ABFITABLE_40(5), ABFITABLE_45(5), ABFITABLE_40(6), ABFITABLE_45(6), dterp)
            ElseIf GrossWeight = 28 Then
                ' At 28 thousand and 42500 ft the result is 7.02 + 1.11 * 0.5 = 7.575.
                ABFuelIndex = ABFITABLE_40(6) + (ABFITABLE_45(6) - ABFITABLE_40(6)) * dterp
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                ABFuelIndex = Me.Interpolate(28, 2, GrossWeight, ABFITABLE_40(6), ABFITABLE_45(6), ABFITABLE_40(7), ABFITABLE_45(7), dterp)
            ElseIf GrossWeight = 30 Then
                ' At 30 thousand and 42500 ft the result is 7.6 + 1.28 * 0.5 = 8.24.
                ABFuelIndex = ABFITABLE_40(7) + (ABFITABLE_45(7) - ABFITABLE_40(7)) * dterp
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                ABFuelIndex = Me.Interpolate(30, 2, GrossWeight, ABFITABLE_40(7), ABFITABLE_45(7), ABFITABLE_40(8), ABFITABLE_45(8), dterp)
            ElseIf GrossWeight = 32 Then
                ' At 32 thousand and 42500 ft the result is 8.25 + 1.5 * 0.5 = 9.
                ABFuelIndex = ABFITABLE_40(8) + (ABFITABLE_45(8) - ABFITABLE_40(8)) * dterp
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                ABFuelIndex = Me.Interpolate(32, 2, GrossWeight, ABFITABLE_40(8), ABFITABLE_45(8), ABFITABLE_40(9), ABFITABLE_45(9), dterp)
            ElseIf GrossWeight = 34 Then
                ' At 34 thousand and 42500 ft the result is 8.87 + 1.85 * 0.5 = 9.795.
                ABFuelIndex = ABFITABLE_40(9) + (ABFITABLE_45(9) - ABFITABLE_40(9)) * dterp
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                ABFuelIndex = Me.Interpolate(34, 2, GrossWeight, ABFITABLE_40(9), ABFITABLE_45(9), ABFITABLE_40(10), ABFITABLE_45(10), dterp)
            ElseIf GrossWeight >= 36 Then
                ' At 36 thousand or more and 42500 ft the result is 9.6 + 2 * 0.5 = 10.6.
                ABFuelIndex = ABFITABLE_40(10) + (ABFITABLE_45(10) - ABFITABLE_40(10)) * dterp
            End If

        ElseIf CruiseAlt = 45000 Then
            'linearly get ABFI
            If GrossWeight = 16 Then
                ' At exactly 45000 ft and 16 thousand the result is 4.15.
                ABFuelIndex = ABFITABLE_45(0)
            ElseIf GrossWeight > 16 And GrossWeight < 18 Then
                ' Example: 45000 ft at 17 thousand gives 4.15 - (4.15 - 4.73) * 0.5 = 4.44.
                terp = (GrossWeight - 16) / 2
                ABFuelIndex = ABFITABLE_45(0) - (ABFITABLE_45(0) - ABFITABLE_45(1)) * terp
            ElseIf GrossWeight = 18 Then
                ABFuelIndex = ABFITABLE_45(1)
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                terp = (GrossWeight - 18) / 2
                ' At 19 thousand the result is 4.73 + 0.57 * 0.5 = 5.015.
                ABFuelIndex = ABFITABLE_45(1) - (ABFITABLE_45(1) - ABFITABLE_45(2)) * terp
            ElseIf GrossWeight = 20 Then
                ABFuelIndex = ABFITABLE_45(2)
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                terp = (GrossWeight - 20) / 2
                ' At 21 thousand the result is 5.3 + 0.7 * 0.5 = 5.65.
                ABFuelIndex = ABFITABLE_45(2) - (ABFITABLE_45(2) - ABFITABLE_45(3)) * terp
            ElseIf GrossWeight = 22 Then
                ABFuelIndex = ABFITABLE_45(3)
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                terp = (GrossWeight - 22) / 2
                ' At 23 thousand the result is 6 + 0.7 * 0.5 = 6.35.
                ABFuelIndex = ABFITABLE_45(3) - (ABFITABLE_45(3) - ABFITABLE_45(4)) * terp
            ElseIf GrossWeight = 24 Then
                ABFuelIndex = ABFITABLE_45(4)
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                terp = (GrossWeight - 24) / 2
                ' At 25 thousand the result is 6.7 + 0.68 * 0.5 = 7.04.
                ABFuelIndex = ABFITABLE_45(4) - (ABFITABLE_45(4) - ABFITABLE_45(5)) * terp
            ElseIf GrossWeight = 26 Then
                ABFuelIndex = ABFITABLE_45(5)
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                terp = (GrossWeight - 26) / 2
                ' At 27 thousand the result is 7.38 + 0.75 * 0.5 = 7.755.
                ABFuelIndex = ABFITABLE_45(5) - (ABFITABLE_45(5) - ABFITABLE_45(6)) * terp
            ElseIf GrossWeight = 28 Then
                ABFuelIndex = ABFITABLE_45(6)
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                terp = (GrossWeight - 28) / 2
                ABFuelIndex = ABFITABLE_45(6) - (ABFITABLE_45(6) - ABFITABLE_45(7)) * terp
            ElseIf GrossWeight = 30 Then
                ABFuelIndex = ABFITABLE_45(7)
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                terp = (GrossWeight - 30) / 2
                ' At 31 thousand the result is 8.88 + 0.87 * 0.5 = 9.315.
                ABFuelIndex = ABFITABLE_45(7) - (ABFITABLE_45(7) - ABFITABLE_45(8)) * terp
            ElseIf GrossWeight = 32 Then
                ABFuelIndex = ABFITABLE_45(8)
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                terp = (GrossWeight - 32) / 2
                ' At 33 thousand the result is 9.75 + 0.97 * 0.5 = 10.235.
                ABFuelIndex = ABFITABLE_45(8) - (ABFITABLE_45(8) - ABFITABLE_45(9)) * terp
            ElseIf GrossWeight = 34 Then
                ABFuelIndex = ABFITABLE_45(9)
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                terp = (GrossWeight - 34) / 2
                ' At 35 thousand the result is 10.72 + 0.88 * 0.5 = 11.16.
                ABFuelIndex = ABFITABLE_45(9) - (ABFITABLE_45(9) - ABFITABLE_45(10)) * terp
            ElseIf GrossWeight >= 36 Then
                ' Any rounded weight from 36 up returns 11.6 at 45000 ft.
                ABFuelIndex = ABFITABLE_45(10)
            End If

        ElseIf CruiseAlt > 45000 And CruiseAlt < 50000 Then
            'interpolate
            dterp = (CruiseAlt - 45000) / 5000

            ' 45000 to 50000 ft blends the 45000 and 50000 rows. Example: 47500 ft at 30 thousand
            ' gives 8.88 + (11.55 - 8.88) * 0.5 = 10.215.
            If GrossWeight = 16 Then
                ' At 16 thousand and 46000 ft, dterp is 0.2, so the result is 4.15 + (4.65 - 4.15)
                ' * 0.2 = 4.25.
                ABFuelIndex = ABFITABLE_45(0) + (ABFITABLE_50(0) - ABFITABLE_45(0)) * dterp
            ElseIf GrossWeight > 16 And GrossWeight < 18 Then
                ABFuelIndex = Me.Interpolate(16, 2, GrossWeight, ABFITABLE_45(0), ABFITABLE_50(0), ABFITABLE_45(1), ABFITABLE_50(1), dterp)
            ElseIf GrossWeight = 18 Then
                ' At 18 thousand and 47500 ft the result is 4.73 + 0.57 * 0.5 = 5.015.
                ABFuelIndex = ABFITABLE_45(1) + (ABFITABLE_50(1) - ABFITABLE_45(1)) * dterp
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                ABFuelIndex = Me.Interpolate(18, 2, GrossWeight, ABFITABLE_45(1), ABFITABLE_50(1), ABFITABLE_45(2), ABFITABLE_50(2), dterp)
            ElseIf GrossWeight = 20 Then
                ' At 20 thousand and 47500 ft the result is 5.3 + 0.8 * 0.5 = 5.7.
                ABFuelIndex = ABFITABLE_45(2) + (ABFITABLE_50(2) - ABFITABLE_45(2)) * dterp
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                ABFuelIndex = Me.Interpolate(20, 2, GrossWeight, ABFITABLE_45(2), ABFITABLE_50(2), ABFITABLE_45(3), ABFITABLE_50(3), dterp)
            ElseIf GrossWeight = 22 Then
                ' At 22 thousand and 47500 ft the result is 6 + 0.9 * 0.5 = 6.45.
                ABFuelIndex = ABFITABLE_45(3) + (ABFITABLE_50(3) - ABFITABLE_45(3)) * dterp
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                ABFuelIndex = Me.Interpolate(22, 2, GrossWeight, ABFITABLE_45(3), ABFITABLE_50(3), ABFITABLE_45(4), ABFITABLE_50(4), dterp)
            ElseIf GrossWeight = 24 Then
                ' At 24 thousand and 47500 ft the result is 6.7 + 1.1 * 0.5 = 7.25.
                ABFuelIndex = ABFITABLE_45(4) + (ABFITABLE_50(4) - ABFITABLE_45(4)) * dterp
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                ABFuelIndex = Me.Interpolate(24, 2, GrossWeight, ABFITABLE_45(4), ABFITABLE_50(4), ABFITABLE_45(5), ABFITABLE_50(5), dterp)
            ElseIf GrossWeight = 26 Then
                ' At 26 thousand and 47500 ft the result is 7.38 + 1.42 * 0.5 = 8.09.
                ABFuelIndex = ABFITABLE_45(5) + (ABFITABLE_50(5) - ABFITABLE_45(5)) * dterp
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                ABFuelIndex = Me.Interpolate(26, 2, GrossWeight, ABFITABLE_45(5), ABFITABLE_50(5), ABFITABLE_45(6), ABFITABLE_50(6), dterp)
            ElseIf GrossWeight = 28 Then
                ' At 28 thousand and 47500 ft the result is 8.13 + 1.92 * 0.5 = 9.09.
                ABFuelIndex = ABFITABLE_45(6) + (ABFITABLE_50(6) - ABFITABLE_45(6)) * dterp
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                ABFuelIndex = Me.Interpolate(28, 2, GrossWeight, ABFITABLE_45(6), ABFITABLE_50(6), ABFITABLE_45(7), ABFITABLE_50(7), dterp)
            ElseIf GrossWeight = 30 Then
                ABFuelIndex = ABFITABLE_45(7) + (ABFITABLE_50(7) - ABFITABLE_45(7)) * dterp
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                ABFuelIndex = Me.Interpolate(30, 2, GrossWeight, ABFITABLE_45(7), ABFITABLE_50(7), ABFITABLE_45(8), ABFITABLE_50(8), dterp)
            ElseIf GrossWeight = 32 Then
                ' At 32 thousand the band spans its widest gap, 13.4 - 9.75 = 3.65, so 47500 ft
                ' gives 11.575.
                ABFuelIndex = ABFITABLE_45(8) + (ABFITABLE_50(8) - ABFITABLE_45(8)) * dterp
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                ABFuelIndex = Me.Interpolate(32, 2, GrossWeight, ABFITABLE_45(8), ABFITABLE_50(8), ABFITABLE_45(9), ABFITABLE_50(9), dterp)
            ElseIf GrossWeight = 34 Then
                ' At 34 thousand and 47500 ft the result is 10.72 + 2.68 * 0.5 = 12.06.
                ABFuelIndex = ABFITABLE_45(9) + (ABFITABLE_50(9) - ABFITABLE_45(9)) * dterp
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                ' For 35 thousand both upper-altitude corners passed are 13.4, since entries 9 and
                ' 10 of the 50000-foot row are equal.
                ABFuelIndex = Me.Interpolate(34, 2, GrossWeight, ABFITABLE_45(9), ABFITABLE_50(9), ABFITABLE_45(10), ABFITABLE_50(10), dterp)
            ElseIf GrossWeight >= 36 Then
                ' At 36 thousand or more and 47500 ft the result is 11.6 + 1.8 * 0.5 = 12.5. At
                ' 49999 ft it is just under the flat 13.4 read at exactly 50000.
                ABFuelIndex = ABFITABLE_45(10) + (ABFITABLE_50(10) - ABFITABLE_45(10)) * dterp
            End If

        ElseIf CruiseAlt = 50000 Then
            'linearly get ABFI
            If GrossWeight = 16 Then
                ' At exactly 50000 ft and 16 thousand the result is 4.65.
                ABFuelIndex = ABFITABLE_50(0)
            ElseIf GrossWeight > 16 And GrossWeight < 18 Then
                ' Example: 50000 ft at 17 thousand gives 4.65 - (4.65 - 5.3) * 0.5 = 4.975.
                terp = (GrossWeight - 16) / 2
                ABFuelIndex = ABFITABLE_50(0) - (ABFITABLE_50(0) - ABFITABLE_50(1)) * terp
            ElseIf GrossWeight = 18 Then
                ABFuelIndex = ABFITABLE_50(1)
            ElseIf GrossWeight > 18 And GrossWeight < 20 Then
                terp = (GrossWeight - 18) / 2
                ' At 19 thousand the result is 5.3 + 0.8 * 0.5 = 5.7.
                ABFuelIndex = ABFITABLE_50(1) - (ABFITABLE_50(1) - ABFITABLE_50(2)) * terp
            ElseIf GrossWeight = 20 Then
                ABFuelIndex = ABFITABLE_50(2)
            ElseIf GrossWeight > 20 And GrossWeight < 22 Then
                terp = (GrossWeight - 20) / 2
                ' At 21 thousand the result is 6.1 + 0.8 * 0.5 = 6.5.
                ABFuelIndex = ABFITABLE_50(2) - (ABFITABLE_50(2) - ABFITABLE_50(3)) * terp
            ElseIf GrossWeight = 22 Then
                ABFuelIndex = ABFITABLE_50(3)
            ElseIf GrossWeight > 22 And GrossWeight < 24 Then
                terp = (GrossWeight - 22) / 2
                ' At 23 thousand the result is 6.9 + 0.9 * 0.5 = 7.35.
                ABFuelIndex = ABFITABLE_50(3) - (ABFITABLE_50(3) - ABFITABLE_50(4)) * terp
            ElseIf GrossWeight = 24 Then
                ABFuelIndex = ABFITABLE_50(4)
            ElseIf GrossWeight > 24 And GrossWeight < 26 Then
                terp = (GrossWeight - 24) / 2
                ' At 25 thousand the result is 7.8 + 1 * 0.5 = 8.3.
                ABFuelIndex = ABFITABLE_50(4) - (ABFITABLE_50(4) - ABFITABLE_50(5)) * terp
            ElseIf GrossWeight = 26 Then
                ABFuelIndex = ABFITABLE_50(5)
            ElseIf GrossWeight > 26 And GrossWeight < 28 Then
                terp = (GrossWeight - 26) / 2
                ' At 27 thousand the result is 8.8 + 1.25 * 0.5 = 9.425.
                ABFuelIndex = ABFITABLE_50(5) - (ABFITABLE_50(5) - ABFITABLE_50(6)) * terp
            ElseIf GrossWeight = 28 Then
                ABFuelIndex = ABFITABLE_50(6)
            ElseIf GrossWeight > 28 And GrossWeight < 30 Then
                terp = (GrossWeight - 28) / 2
                ' At 29 thousand the result is 10.05 + 1.5 * 0.5 = 10.8.
                ABFuelIndex = ABFITABLE_50(6) - (ABFITABLE_50(6) - ABFITABLE_50(7)) * terp
            ElseIf GrossWeight = 30 Then
                ABFuelIndex = ABFITABLE_50(7)
            ElseIf GrossWeight > 30 And GrossWeight < 32 Then
                terp = (GrossWeight - 30) / 2
                ' At 31 thousand the result is 11.55 + 1.85 * 0.5 = 12.475, the last weight at
                ' 50000 ft below the flat 13.4.
                ABFuelIndex = ABFITABLE_50(7) - (ABFITABLE_50(7) - ABFITABLE_50(8)) * terp
            ElseIf GrossWeight = 32 Then
                ' At 32 thousand the 50000-foot row reaches 13.4, its highest value.
                ABFuelIndex = ABFITABLE_50(8)
            ElseIf GrossWeight > 32 And GrossWeight < 34 Then
                terp = (GrossWeight - 32) / 2
                ' Entries 8 and 9 are both 13.4, so 33 thousand gives 13.4 - 0 * 0.5 = 13.4.
                ABFuelIndex = ABFITABLE_50(8) - (ABFITABLE_50(8) - ABFITABLE_50(9)) * terp
            ElseIf GrossWeight = 34 Then
                ' At 34 thousand the result is again 13.4.
                ABFuelIndex = ABFITABLE_50(9)
            ElseIf GrossWeight > 34 And GrossWeight < 36 Then
                ' Entries 9 and 10 of the 50000-foot row are both 13.4, so 35 thousand gives 13.4
                ' - 0 * 0.5 = 13.4.
                terp = (GrossWeight - 34) / 2
                ABFuelIndex = ABFITABLE_50(9) - (ABFITABLE_50(9) - ABFITABLE_50(10)) * terp
            ElseIf GrossWeight >= 36 Then
                ' Every rounded weight from 32 up therefore returns 13.4 at exactly 50000 ft. One
                ' foot higher, 50001 ft takes the final Else and returns 0.
                ABFuelIndex = ABFITABLE_50(10)
            End If

        Else
            ' Negative altitudes and altitudes above 50000 fall through to here and return 0
            ' rather than extrapolating.
            ABFuelIndex = 0
        End If

    End Function

End Class
