Partial Public Class clsPW200

    ''' <summary>
    ''' TakeoffFactor reads a takeoff factor from a chart of 7 altitude rows by 14 temperature
    ''' columns. It interpolates linearly on both axes and then multiplies by SolderaFactor.
    ''' PressureAlt must lie in -2000..10000 and TempCelcius in -40..50, both ends included. If
    ''' either is outside its range, no branch assigns the result, so the function returns the
    ''' Double default of 0 multiplied by SolderaFactor, which is 0. Every chart entry is at least
    ''' 1.4, so a 0 result means either off-chart input or a SolderaFactor of 0. Both inputs are
    ''' Decimal, so the equality tests against step values are exact. Decimal equality ignores
    ''' trailing zeros, so 2000.0 takes the 2000 branch. A value like 1999.9999 falls into the
    ''' band below and is interpolated.
    ''' </summary>
    Public Function TakeoffFactor(ByVal PressureAlt As Decimal, ByVal TempCelcius As Decimal, ByVal SolderaFactor As Double) As Double

        ' VarA is the altitude fraction within a 2000-wide band. VarB has two roles. On an
        ' exact altitude row it is the temperature fraction. Inside an altitude band it holds
        ' the difference between the two altitude-interpolated column values, and VarC carries
        ' the temperature fraction. Every branch assigns these before reading them, so nothing
        ' carries over between branches or calls.
        Dim VarA, VarB, VarC As Double

        ' Each FragN(13) declares 14 elements, indices 0 to 13, one per temperature column.
        ' Index 0 is -40 C, index 1 is -10 C, and indices 2 to 13 run from -5 C to 50 C in
        ' 5-degree steps. The first column gap is 30 degrees and all the others are 5, which
        ' is why only the -40 to -10 branches divide by 30. The arrays are local and refilled
        ' on every call, so an edit here takes effect on the next call and no caller can
        ' change them.
        Dim Frag1(13), Frag2(13), Frag3(13), Frag4(13), Frag5(13), Frag6(13), Frag7(13) As Double
        ' Frag1 is the PressureAlt = -2000 row. Frag2 to Frag7 follow at 0, 2000, 4000, 6000,
        ' 8000 and 10000, so rows sit 2000 apart, matching the divisor in every band branch. A
        ' new row needs its own exact-altitude branch and new band branches on both sides.
        ' Values never fall from left to right along a row.
        Frag1(0) = 1.4
        ' Frag1(1) is the -10 C entry of the -2000 row. Together with Frag1(0) it bounds the
        ' single 30-degree cell. From -40 to -10 this row climbs only 0.08 in all, about 0.0027
        ' per degree, while the next 5-degree cell climbs 0.03, or 0.006 per degree. The
        ' per-degree slope can therefore jump at -10 even though the value itself stays continuous
        ' there.
        Frag1(1) = 1.48
        ' Entries are Double literals, so 1.51 is stored as the nearest binary value. Interpolated
        ' results can differ from hand arithmetic in the last few digits. This matters if a caller
        ' compares a result to a hand-worked figure with exact equality.
        Frag1(2) = 1.51
        ' Index 3 is the 0 C column, so on the -2000 row a TempCelcius of 0 returns 1.59 before
        ' scaling. The mapping index = 3 + TempCelcius / 5 holds for every column from -10 to 50.
        ' Only index 0, at -40, breaks it, which is why the first gap is 30 degrees.
        Frag1(3) = 1.59
        Frag1(4) = 1.62
        Frag1(5) = 1.67
        ' Index 6 is 15 C. Along this row the 5-degree steps vary from 0.03 to 0.19. The largest
        ' step is in the 45..50 cell, so the interpolation there moves 0.038 per degree.
        Frag1(6) = 1.74
        Frag1(7) = 1.84
        Frag1(8) = 1.96
        Frag1(9) = 2.09
        ' Index 10 is 35 C. Changing it moves results on the -2000 row between 30 and 40 C.
        ' Because Frag1 is also the lower edge of the -2000..0 band, it moves every result in that
        ' band for temperatures between 30 and 40 as well.
        Frag1(10) = 2.18
        Frag1(11) = 2.32
        Frag1(12) = 2.5
        ' The 50 C entry is the largest on this row. With Frag1(0) = 1.4, the -2000 row spans 1.4
        ' to 2.69, so across the full temperature range the factor nearly doubles.
        Frag1(13) = 2.69
        ' Frag2 is the PressureAlt = 0 row. It is the upper edge of the -2000..0 band and the
        ' lower edge of the 0..2000 band, so editing it shifts results in both bands.
        Frag2(0) = 1.68
        ' At altitude 0 and -10 C the unscaled value is 1.77, which is 0.29 above Frag1(1). In the
        ' -2000..0 band this column therefore rises 0.0145 for each 100 of altitude.
        Frag2(1) = 1.77
        Frag2(2) = 1.81
        Frag2(3) = 1.89
        ' Index 4 is 5 C. The 0..5 and 5..10 cells of every row that is interpolated at 0 altitude
        ' read it, and so does the altitude blend at exactly 5 C in both bands next to 0.
        Frag2(4) = 1.94
        Frag2(5) = 2.01
        Frag2(6) = 2.1
        ' Paired with Frag3(7) = 2.6, a call at PressureAlt 1000 and exactly 20 C takes the
        ' 0..2000 branch and returns 2.41 before scaling, the midpoint of the two rows.
        Frag2(7) = 2.22
        Frag2(8) = 2.35
        Frag2(9) = 2.5
        ' Index 10 is 35 C on the 0 row. At PressureAlt -1000 and 35 C, the -2000..0 branch blends
        ' Frag1(10) and this entry to 2.42.
        Frag2(10) = 2.66
        Frag2(11) = 2.85
        Frag2(12) = 3.09
        ' The 50 C entry of the 0 row is 3.37, against 1.68 at -40, a ratio just above 2. It is
        ' also the top corner for any 45..50 cell in the two bands next to 0.
        Frag2(13) = 3.37
        ' Frag3 is the PressureAlt = 2000 row, shared by the 0..2000 and 2000..4000 bands.
        Frag3(0) = 1.96
        ' Column 0 rises by 0.28 from -2000 to 0 and again from 0 to 2000 (1.4, 1.68, 1.96). On
        ' this column the altitude blend therefore traces one straight line across both bands. The
        ' next step, up to 2.26 at 4000, is 0.30.
        Frag3(1) = 2.06
        Frag3(2) = 2.11
        Frag3(3) = 2.19
        Frag3(4) = 2.26
        Frag3(5) = 2.35
        Frag3(6) = 2.46
        ' Index 7 is 20 C on the 2000 row. Both 20 C altitude blends next to 2000 end here, so the
        ' 0..2000 and 2000..4000 results at 20 C meet at 2.6.
        Frag3(7) = 2.6
        Frag3(8) = 2.74
        Frag3(9) = 2.91
        ' Index 10 is 35 C. At PressureAlt 1000 and 35 C the 0..2000 branch returns (2.66 + 3.14)
        ' / 2 = 2.9 before scaling.
        Frag3(10) = 3.14
        Frag3(11) = 3.38
        Frag3(12) = 3.68
        ' The 50 C entry at 2000 is 4.05. Together with Frag2(13) it makes the 50 C value at 1000
        ' equal 3.71.
        Frag3(13) = 4.05
        ' Frag4 is the PressureAlt = 4000 row, shared by the 2000..4000 and 4000..6000 bands.
        Frag4(0) = 2.26
        ' Index 1 is -10 C at 4000. It feeds the -10 C altitude blend in the 2000..4000 and
        ' 4000..6000 bands and both -10 cell edges on this row.
        Frag4(1) = 2.36
        Frag4(2) = 2.42
        Frag4(3) = 2.5
        Frag4(4) = 2.6
        Frag4(5) = 2.74
        ' Index 6 is 15 C at 4000. In the 2000..4000 band at 2500 the 15 C column blends to 2.565
        ' with VarA 0.25.
        Frag4(6) = 2.88
        Frag4(7) = 3.05
        Frag4(8) = 3.25
        ' Index 9 is 30 C. Paired with Frag5(9) = 4.17, a call at 5000 and exactly 30 C returns
        ' (3.47 + 4.17) / 2 = 3.82 before scaling.
        Frag4(9) = 3.47
        Frag4(10) = 3.73
        Frag4(11) = 4.02
        Frag4(12) = 4.37
        ' The 50 C entry at 4000. At PressureAlt 3000 and 50 C the 2000..4000 branch returns (4.05
        ' + 4.81) / 2 = 4.43.
        Frag4(13) = 4.81
        ' Frag5 is the PressureAlt = 6000 row, shared by the 4000..6000 and 6000..8000 bands.
        Frag5(0) = 2.69
        ' Index 1 is -10 C at 6000. The 4000..6000 band approaches it from below as VarA rises to
        ' 1, and the 6000..8000 band starts from it.
        Frag5(1) = 2.79
        Frag5(2) = 2.84
        Frag5(3) = 2.93
        Frag5(4) = 3.05
        Frag5(5) = 3.22
        Frag5(6) = 3.42
        ' Index 7 is 20 C at 6000. In the 6000..8000 band at 7500 the 20 C column blends to 3.65 +
        ' (4.39 - 3.65) * 0.75 = 4.205.
        Frag5(7) = 3.65
        Frag5(8) = 3.89
        Frag5(9) = 4.17
        Frag5(10) = 4.48
        Frag5(11) = 4.83
        Frag5(12) = 5.25
        ' The 50 C entry at 6000. Blended with Frag6(13) = 7.05 at PressureAlt 7000, it gives
        ' 6.425.
        Frag5(13) = 5.8
        ' Frag6 is the PressureAlt = 8000 row, shared by the 6000..8000 and 8000..10000 bands.
        Frag6(0) = 3.15
        ' Index 1 is -10 C at 8000. The 8000..10000 band blends it with Frag7(1) = 3.73, so at
        ' 9000 the -10 column is 3.495.
        Frag6(1) = 3.26
        Frag6(2) = 3.35
        Frag6(3) = 3.49
        Frag6(4) = 3.66
        Frag6(5) = 3.89
        Frag6(6) = 4.1
        ' Index 7 is 20 C at 8000. On the exact 8000 row, temperatures between 15 and 20
        ' interpolate from 4.1 up to this value.
        Frag6(7) = 4.39
        Frag6(8) = 4.66
        Frag6(9) = 5.01
        Frag6(10) = 5.4
        Frag6(11) = 5.85
        Frag6(12) = 6.38
        ' 7.05 is the largest entry in the chart, and 1.4 in Frag1(0) is the smallest. Since each
        ' result is a weighted blend of neighbouring entries, an in-range call with SolderaFactor
        ' 1 returns a value from 1.4 to 7.05.
        Frag6(13) = 7.05
        ' Frag7 is the PressureAlt = 10000 row, the top of the chart. Only the 8000..10000
        ' band and the exact 10000 branch read it. Indices 11 to 13 hold the same value, so on
        ' this row any temperature from 40 to 50 gives 6.87.
        Frag7(0) = 3.61
        Frag7(1) = 3.73
        Frag7(2) = 3.86
        Frag7(3) = 4.05
        Frag7(4) = 4.27
        Frag7(5) = 4.56
        Frag7(6) = 4.78
        ' Index 7 is 20 C at 10000. On the exact 10000 row, 15..20 interpolates from 4.78 up to
        ' 5.13, a step of 0.35.
        Frag7(7) = 5.13
        Frag7(8) = 5.43
        Frag7(9) = 5.85
        Frag7(10) = 6.32
        ' Index 11 is 40 C at 10000. Because the next two entries repeat 6.87, each difference the
        ' top-row temperature branches form between indices 11, 12 and 13 is 0.
        Frag7(11) = 6.87
        Frag7(12) = 6.87
        Frag7(13) = 6.87

        ' Altitude branches alternate between exact step values and the open bands between
        ' them, in ascending order. The band bounds are strict, so each in-range value matches
        ' exactly one branch. A band branch never sees a fraction of exactly 0 or 1, because
        ' those altitudes are taken by the exact branches.
        If (PressureAlt = -2000) Then

            ' On an exact altitude row only temperature is interpolated, using Frag1 alone.
            ' The temperature branches follow the same pattern: an exact branch per column and
            ' a strict open interval between neighbours.
            If (TempCelcius = -40) Then
                ' Assigning to the function name sets the return value but does not leave the
                ' function. Control skips the rest of the If chain and still reaches the
                ' SolderaFactor step. For -2000 and -40 the unscaled result is 1.4.
                TakeoffFactor = Frag1(0)
            ElseIf (TempCelcius > -40 And TempCelcius < -10) Then
                ' Subtracting -40 adds 40. The division runs in Decimal before the conversion
                ' to Double. Example: TempCelcius -25 gives VarB = (-25 + 40) / 30 = 0.5.
                VarB = Convert.ToDouble((TempCelcius - -40) / 30)
                ' a - (a - b) * t equals a + (b - a) * t, which moves from column 0 toward
                ' column 1 as t goes from 0 to 1. For -25 this gives 1.4 - (1.4 - 1.48) * 0.5
                ' = 1.44.
                TakeoffFactor = Frag1(0) - ((Frag1(0) - Frag1(1)) * VarB)
            ElseIf (TempCelcius = -10) Then
                ' -10 is the only column that closes a 30-degree cell and opens a 5-degree one.
                ' From the left, 1.4 + 0.08 * VarB reaches 1.48 as VarB nears 1. From the right,
                ' 1.48 + 0.03 * VarB starts at the same value, so the result is continuous here.
                TakeoffFactor = Frag1(1)
            ElseIf (TempCelcius > -10 And TempCelcius < -5) Then
                ' Example: -7 gives VarB = (-7 + 10) / 5 = 0.6.
                VarB = Convert.ToDouble((TempCelcius - -10) / 5)
                ' For -7: 1.48 - (1.48 - 1.51) * 0.6 = 1.498.
                TakeoffFactor = Frag1(1) - ((Frag1(1) - Frag1(2)) * VarB)
            ElseIf (TempCelcius = -5) Then
                TakeoffFactor = Frag1(2)
            ElseIf (TempCelcius > -5 And TempCelcius < 0) Then
                ' The literal -5 is widened to Decimal, so TempCelcius - -5 adds 5 exactly. For
                ' -2.5 the quotient is 2.5 / 5 = 0.5, which converts to Double exactly.
                VarB = Convert.ToDouble((TempCelcius - -5) / 5)
                ' For -2.5: 1.51 - (1.51 - 1.59) * 0.5 = 1.55, halfway between the -5 and 0
                ' entries.
                TakeoffFactor = Frag1(2) - ((Frag1(2) - Frag1(3)) * VarB)
            ElseIf (TempCelcius = 0) Then
                ' A TempCelcius of exactly 0 matches only this branch, because the intervals on
                ' both sides exclude it. The unscaled value is 1.59.
                TakeoffFactor = Frag1(3)
            ElseIf (TempCelcius > 0 And TempCelcius < 5) Then
                ' The "- 0" keeps the same form as the other branches. Example: 3 gives VarB =
                ' 0.6.
                VarB = Convert.ToDouble((TempCelcius - 0) / 5)
                ' For 3: 1.59 - (1.59 - 1.62) * 0.6 = 1.608.
                TakeoffFactor = Frag1(3) - ((Frag1(3) - Frag1(4)) * VarB)
            ElseIf (TempCelcius = 5) Then
                TakeoffFactor = Frag1(4)
            ElseIf (TempCelcius > 5 And TempCelcius < 10) Then
                ' For 7.5: (7.5 - 5) / 5 = 0.5. The And operator evaluates both comparisons in the
                ' test above; with Decimal operands neither can fail.
                VarB = Convert.ToDouble((TempCelcius - 5) / 5)
                ' For 7.5: 1.62 - (1.62 - 1.67) * 0.5 = 1.645.
                TakeoffFactor = Frag1(4) - ((Frag1(4) - Frag1(5)) * VarB)
            ElseIf (TempCelcius = 10) Then
                TakeoffFactor = Frag1(5)
            ElseIf (TempCelcius > 10 And TempCelcius < 15) Then
                ' The value stays exact in Decimal until the conversion. A temperature of 12 gives
                ' 2 / 5 = 0.4.
                VarB = Convert.ToDouble((TempCelcius - 10) / 5)
                ' For 12: 1.67 - (1.67 - 1.74) * 0.4 = 1.698.
                TakeoffFactor = Frag1(5) - ((Frag1(5) - Frag1(6)) * VarB)
            ElseIf (TempCelcius = 15) Then
                TakeoffFactor = Frag1(6)
            ElseIf (TempCelcius > 15 And TempCelcius < 20) Then
                VarB = Convert.ToDouble((TempCelcius - 15) / 5)
                ' For 17, VarB = 0.4 and the result is 1.74 - (1.74 - 1.84) * 0.4 = 1.78.
                TakeoffFactor = Frag1(6) - ((Frag1(6) - Frag1(7)) * VarB)
            ElseIf (TempCelcius = 20) Then
                TakeoffFactor = Frag1(7)
            ElseIf (TempCelcius > 20 And TempCelcius < 25) Then
                VarB = Convert.ToDouble((TempCelcius - 20) / 5)
                ' For 21, VarB = 0.2, giving 1.84 + 0.12 * 0.2 = 1.864.
                TakeoffFactor = Frag1(7) - ((Frag1(7) - Frag1(8)) * VarB)
            ElseIf (TempCelcius = 25) Then
                TakeoffFactor = Frag1(8)
            ElseIf (TempCelcius > 25 And TempCelcius < 30) Then
                VarB = Convert.ToDouble((TempCelcius - 25) / 5)
                ' For 28, VarB = 0.6, giving 1.96 + 0.13 * 0.6 = 2.038.
                TakeoffFactor = Frag1(8) - ((Frag1(8) - Frag1(9)) * VarB)
            ElseIf (TempCelcius = 30) Then
                TakeoffFactor = Frag1(9)
            ElseIf (TempCelcius > 30 And TempCelcius < 35) Then
                VarB = Convert.ToDouble((TempCelcius - 30) / 5)
                ' For 33, VarB = 0.6, giving 2.09 + 0.09 * 0.6 = 2.144. The step here is 0.09,
                ' smaller than the 0.13 of the 25..30 cell, so the slope falls back before rising
                ' again.
                TakeoffFactor = Frag1(9) - ((Frag1(9) - Frag1(10)) * VarB)
            ElseIf (TempCelcius = 35) Then
                TakeoffFactor = Frag1(10)
            ElseIf (TempCelcius > 35 And TempCelcius < 40) Then
                VarB = Convert.ToDouble((TempCelcius - 35) / 5)
                ' For 36, VarB = 0.2, giving 2.18 + 0.14 * 0.2 = 2.208.
                TakeoffFactor = Frag1(10) - ((Frag1(10) - Frag1(11)) * VarB)
            ElseIf (TempCelcius = 40) Then
                TakeoffFactor = Frag1(11)
            ElseIf (TempCelcius > 40 And TempCelcius < 45) Then
                VarB = Convert.ToDouble((TempCelcius - 40) / 5)
                ' For 42, VarB = 0.4, giving 2.32 + 0.18 * 0.4 = 2.392.
                TakeoffFactor = Frag1(11) - ((Frag1(11) - Frag1(12)) * VarB)
            ElseIf (TempCelcius = 45) Then
                TakeoffFactor = Frag1(12)
            ElseIf (TempCelcius > 45 And TempCelcius < 50) Then
                VarB = Convert.ToDouble((TempCelcius - 45) / 5)
                ' For 49, VarB = 0.8, giving 2.5 + 0.19 * 0.8 = 2.652, close to the 50 C entry of
                ' 2.69.
                TakeoffFactor = Frag1(12) - ((Frag1(12) - Frag1(13)) * VarB)
            ElseIf (TempCelcius = 50) Then
                ' 50 is the last column. A temperature above 50 matches no branch on this row,
                ' so the result stays 0.
                TakeoffFactor = Frag1(13)
            End If

        ElseIf (PressureAlt > -2000 And PressureAlt < 0) Then

            ' In the -2000..0 band, VarA = (PressureAlt + 2000) / 2000, strictly between 0 and
            ' 1. Example: -1000 gives 0.5.
            VarA = Convert.ToDouble((PressureAlt - -2000) / 2000)

            ' The exact-temperature branches in this band use VarA alone and set neither VarB nor
            ' VarC. At -1000 and -40, for example, no temperature weight is computed.
            If (TempCelcius = -40) Then
                ' At exactly -40 only altitude is interpolated, from Frag1(0) toward Frag2(0).
                ' For -1000: 1.4 - (1.4 - 1.68) * 0.5 = 1.54.
                TakeoffFactor = Frag1(0) - (((Frag1(0) - Frag2(0)) * VarA))
            ElseIf (TempCelcius > -40 And TempCelcius < -10) Then
                ' Both bracketing temperature columns are first interpolated in altitude with
                ' the same VarA. VarB is the first result minus the second, so it is negative
                ' or zero because the rows never fall with temperature. Example at -1000 and
                ' -25: the -40 column gives 1.54, the -10 column gives 1.48 - (1.48 - 1.77) *
                ' 0.5 = 1.625, and VarB = -0.085.
                VarB = (Frag1(0) - (((Frag1(0) - Frag2(0)) * VarA))) - (Frag1(1) - (((Frag1(1) - Frag2(1)) * VarA)))
                ' In the -25 example, VarC = (-25 + 40) / 30 = 0.5.
                VarC = Convert.ToDouble((TempCelcius - -40) / 30)
                ' For the example: 1.54 - (-0.085 * 0.5) = 1.5825. This is the mean of the
                ' four corners 1.4, 1.48, 1.68 and 1.77, as expected at the centre of a cell.
                ' The weights stay within 0..1, so the result always lies between the smallest
                ' and largest of the four surrounding entries. Interpolating altitude first
                ' and temperature second gives the same value as the reverse order, apart from
                ' floating-point rounding.
                TakeoffFactor = (Frag1(0) - (((Frag1(0) - Frag2(0)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = -10) Then
                ' At exactly -10 only altitude is interpolated. This branch and the interval
                ' branches on either side give matching values at the boundary, so the result
                ' is continuous in temperature.
                TakeoffFactor = Frag1(1) - (((Frag1(1) - Frag2(1)) * VarA))
            ElseIf (TempCelcius > -10 And TempCelcius < -5) Then
                ' At -1000 and -7 the -10 column blends to 1.625 and the -5 column to 1.51 + (1.81
                ' - 1.51) * 0.5 = 1.66. VarB is therefore -0.035.
                VarB = (Frag1(1) - (((Frag1(1) - Frag2(1)) * VarA))) - (Frag1(2) - (((Frag1(2) - Frag2(2)) * VarA)))
                ' For -7: (-7 + 10) / 5 = 0.6.
                VarC = Convert.ToDouble((TempCelcius - -10) / 5)
                ' For the example, 1.625 - (-0.035 * 0.6) = 1.646.
                TakeoffFactor = (Frag1(1) - (((Frag1(1) - Frag2(1)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = -5) Then
                ' At -1000 and -5 the result is 1.66. The interval branches on both sides reach
                ' this value at their shared edge.
                TakeoffFactor = Frag1(2) - (((Frag1(2) - Frag2(2)) * VarA))
            ElseIf (TempCelcius > -5 And TempCelcius < 0) Then
                VarB = (Frag1(2) - (((Frag1(2) - Frag2(2)) * VarA))) - (Frag1(3) - (((Frag1(3) - Frag2(3)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - -5) / 5)
                TakeoffFactor = (Frag1(2) - (((Frag1(2) - Frag2(2)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = 0) Then
                ' At -1000 and 0 the result is 1.59 - (1.59 - 1.89) * 0.5 = 1.74.
                TakeoffFactor = Frag1(3) - (((Frag1(3) - Frag2(3)) * VarA))
            ElseIf (TempCelcius > 0 And TempCelcius < 5) Then
                ' At -500 VarA is 0.75. The 0 column blends to 1.815 and the 5 column to 1.62 +
                ' 0.32 * 0.75 = 1.86, so VarB is -0.045.
                VarB = (Frag1(3) - (((Frag1(3) - Frag2(3)) * VarA))) - (Frag1(4) - (((Frag1(4) - Frag2(4)) * VarA)))
                ' For 2: 2 / 5 = 0.4.
                VarC = Convert.ToDouble((TempCelcius - 0) / 5)
                ' For -500 and 2, the result is 1.815 + 0.045 * 0.4 = 1.833.
                TakeoffFactor = (Frag1(3) - (((Frag1(3) - Frag2(3)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = 5) Then
                TakeoffFactor = Frag1(4) - (((Frag1(4) - Frag2(4)) * VarA))
            ElseIf (TempCelcius > 5 And TempCelcius < 10) Then
                ' At -1500 VarA is 0.25. The 5 column blends to 1.7 and the 10 column to 1.67 +
                ' 0.34 * 0.25 = 1.755, so VarB is -0.055.
                VarB = (Frag1(4) - (((Frag1(4) - Frag2(4)) * VarA))) - (Frag1(5) - (((Frag1(5) - Frag2(5)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - 5) / 5)
                ' For 8, VarC = 0.6 and the result is 1.7 + 0.055 * 0.6 = 1.733.
                TakeoffFactor = (Frag1(4) - (((Frag1(4) - Frag2(4)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = 10) Then
                TakeoffFactor = Frag1(5) - (((Frag1(5) - Frag2(5)) * VarA))
            ElseIf (TempCelcius > 10 And TempCelcius < 15) Then
                ' The altitude blend of the 10 C column appears here and again in the result line.
                ' If only one copy is edited, the result stops matching the exact 10 C branch at
                ' the cell edge. The same holds for every band interval branch.
                VarB = (Frag1(5) - (((Frag1(5) - Frag2(5)) * VarA))) - (Frag1(6) - (((Frag1(6) - Frag2(6)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - 10) / 5)
                TakeoffFactor = (Frag1(5) - (((Frag1(5) - Frag2(5)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = 15) Then
                TakeoffFactor = Frag1(6) - (((Frag1(6) - Frag2(6)) * VarA))
            ElseIf (TempCelcius > 15 And TempCelcius < 20) Then
                ' At -1000 and 16 the 15 column blends to 1.92 and the 20 column to 2.03, so VarB
                ' is -0.11.
                VarB = (Frag1(6) - (((Frag1(6) - Frag2(6)) * VarA))) - (Frag1(7) - (((Frag1(7) - Frag2(7)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - 15) / 5)
                ' For 16, VarC = 0.2 and the result is 1.92 + 0.11 * 0.2 = 1.942.
                TakeoffFactor = (Frag1(6) - (((Frag1(6) - Frag2(6)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = 20) Then
                TakeoffFactor = Frag1(7) - (((Frag1(7) - Frag2(7)) * VarA))
            ElseIf (TempCelcius > 20 And TempCelcius < 25) Then
                VarB = (Frag1(7) - (((Frag1(7) - Frag2(7)) * VarA))) - (Frag1(8) - (((Frag1(8) - Frag2(8)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - 20) / 5)
                TakeoffFactor = (Frag1(7) - (((Frag1(7) - Frag2(7)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = 25) Then
                TakeoffFactor = Frag1(8) - (((Frag1(8) - Frag2(8)) * VarA))
            ElseIf (TempCelcius > 25 And TempCelcius < 30) Then
                ' At -1000 and 27.5 the 25 column blends to 2.155 and the 30 column to 2.295, so
                ' VarB is -0.14.
                VarB = (Frag1(8) - (((Frag1(8) - Frag2(8)) * VarA))) - (Frag1(9) - (((Frag1(9) - Frag2(9)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - 25) / 5)
                ' For 27.5, VarC = 0.5 and the result is 2.155 + 0.07 = 2.225.
                TakeoffFactor = (Frag1(8) - (((Frag1(8) - Frag2(8)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = 30) Then
                TakeoffFactor = Frag1(9) - (((Frag1(9) - Frag2(9)) * VarA))
            ElseIf (TempCelcius > 30 And TempCelcius < 35) Then
                VarB = (Frag1(9) - (((Frag1(9) - Frag2(9)) * VarA))) - (Frag1(10) - (((Frag1(10) - Frag2(10)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - 30) / 5)
                TakeoffFactor = (Frag1(9) - (((Frag1(9) - Frag2(9)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = 35) Then
                ' At -1000 and 35 the result is 2.18 + (2.66 - 2.18) * 0.5 = 2.42.
                TakeoffFactor = Frag1(10) - (((Frag1(10) - Frag2(10)) * VarA))
            ElseIf (TempCelcius > 35 And TempCelcius < 40) Then
                VarB = (Frag1(10) - (((Frag1(10) - Frag2(10)) * VarA))) - (Frag1(11) - (((Frag1(11) - Frag2(11)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - 35) / 5)
                TakeoffFactor = (Frag1(10) - (((Frag1(10) - Frag2(10)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = 40) Then
                TakeoffFactor = Frag1(11) - (((Frag1(11) - Frag2(11)) * VarA))
            ElseIf (TempCelcius > 40 And TempCelcius < 45) Then
                ' At -1000 and 44 the 40 column blends to 2.585 and the 45 column to 2.795, so
                ' VarB is -0.21.
                VarB = (Frag1(11) - (((Frag1(11) - Frag2(11)) * VarA))) - (Frag1(12) - (((Frag1(12) - Frag2(12)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - 40) / 5)
                ' For 44, VarC = 0.8 and the result is 2.585 + 0.168 = 2.753.
                TakeoffFactor = (Frag1(11) - (((Frag1(11) - Frag2(11)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = 45) Then
                TakeoffFactor = Frag1(12) - (((Frag1(12) - Frag2(12)) * VarA))
            ElseIf (TempCelcius > 45 And TempCelcius < 50) Then
                ' At -1000 the 45 column is 2.795 and the 50 column is 2.69 + 0.68 * 0.5 = 3.03,
                ' so VarB is -0.235.
                VarB = (Frag1(12) - (((Frag1(12) - Frag2(12)) * VarA))) - (Frag1(13) - (((Frag1(13) - Frag2(13)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - 45) / 5)
                ' For 46, VarC = 0.2 and the result is 2.795 + 0.047 = 2.842.
                TakeoffFactor = (Frag1(12) - (((Frag1(12) - Frag2(12)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = 50) Then
                ' At 50 only altitude is interpolated. Temperatures above 50 leave the result
                ' at 0 in this band as well.
                TakeoffFactor = Frag1(13) - (((Frag1(13) - Frag2(13)) * VarA))
            End If

        ElseIf (PressureAlt = 0) Then
            ' On the exact 0 row only temperature is interpolated, within Frag2.
            If (TempCelcius = -40) Then
                ' At exactly 0 and -40 the unscaled value is 1.68. A Decimal PressureAlt of 0.0
                ' also equals 0 and lands here.
                TakeoffFactor = Frag2(0)
            ElseIf (TempCelcius > -40 And TempCelcius < -10) Then
                ' Example: -25 gives 0.5, so the next line returns 1.68 - (1.68 - 1.77) * 0.5
                ' = 1.725.
                VarB = Convert.ToDouble((TempCelcius - -40) / 30)
                TakeoffFactor = Frag2(0) - ((Frag2(0) - Frag2(1)) * VarB)
            ElseIf (TempCelcius = -10) Then
                TakeoffFactor = Frag2(1)
            ElseIf (TempCelcius > -10 And TempCelcius < -5) Then
                VarB = Convert.ToDouble((TempCelcius - -10) / 5)
                ' For -8, VarB = 0.4 and the result is 1.77 - (1.77 - 1.81) * 0.4 = 1.786.
                TakeoffFactor = Frag2(1) - ((Frag2(1) - Frag2(2)) * VarB)
            ElseIf (TempCelcius = -5) Then
                TakeoffFactor = Frag2(2)
            ElseIf (TempCelcius > -5 And TempCelcius < 0) Then
                VarB = Convert.ToDouble((TempCelcius - -5) / 5)
                TakeoffFactor = Frag2(2) - ((Frag2(2) - Frag2(3)) * VarB)
            ElseIf (TempCelcius = 0) Then
                TakeoffFactor = Frag2(3)
            ElseIf (TempCelcius > 0 And TempCelcius < 5) Then
                VarB = Convert.ToDouble((TempCelcius - 0) / 5)
                ' For 1, VarB = 0.2 and the result is 1.89 + 0.05 * 0.2 = 1.9.
                TakeoffFactor = Frag2(3) - ((Frag2(3) - Frag2(4)) * VarB)
            ElseIf (TempCelcius = 5) Then
                TakeoffFactor = Frag2(4)
            ElseIf (TempCelcius > 5 And TempCelcius < 10) Then
                VarB = Convert.ToDouble((TempCelcius - 5) / 5)
                TakeoffFactor = Frag2(4) - ((Frag2(4) - Frag2(5)) * VarB)
            ElseIf (TempCelcius = 10) Then
                TakeoffFactor = Frag2(5)
            ElseIf (TempCelcius > 10 And TempCelcius < 15) Then
                VarB = Convert.ToDouble((TempCelcius - 10) / 5)
                ' For 14, VarB = 0.8 and the result is 2.01 + 0.09 * 0.8 = 2.082.
                TakeoffFactor = Frag2(5) - ((Frag2(5) - Frag2(6)) * VarB)
            ElseIf (TempCelcius = 15) Then
                TakeoffFactor = Frag2(6)
            ElseIf (TempCelcius > 15 And TempCelcius < 20) Then
                VarB = Convert.ToDouble((TempCelcius - 15) / 5)
                TakeoffFactor = Frag2(6) - ((Frag2(6) - Frag2(7)) * VarB)
            ElseIf (TempCelcius = 20) Then
                TakeoffFactor = Frag2(7)
            ElseIf (TempCelcius > 20 And TempCelcius < 25) Then
                VarB = Convert.ToDouble((TempCelcius - 20) / 5)
                ' For 24, VarB = 0.8 and the result is 2.22 + 0.13 * 0.8 = 2.324.
                TakeoffFactor = Frag2(7) - ((Frag2(7) - Frag2(8)) * VarB)
            ElseIf (TempCelcius = 25) Then
                TakeoffFactor = Frag2(8)
            ElseIf (TempCelcius > 25 And TempCelcius < 30) Then
                VarB = Convert.ToDouble((TempCelcius - 25) / 5)
                TakeoffFactor = Frag2(8) - ((Frag2(8) - Frag2(9)) * VarB)
            ElseIf (TempCelcius = 30) Then
                TakeoffFactor = Frag2(9)
            ElseIf (TempCelcius > 30 And TempCelcius < 35) Then
                VarB = Convert.ToDouble((TempCelcius - 30) / 5)
                ' For 31, VarB = 0.2 and the result is 2.5 + 0.16 * 0.2 = 2.532.
                TakeoffFactor = Frag2(9) - ((Frag2(9) - Frag2(10)) * VarB)
            ElseIf (TempCelcius = 35) Then
                TakeoffFactor = Frag2(10)
            ElseIf (TempCelcius > 35 And TempCelcius < 40) Then
                VarB = Convert.ToDouble((TempCelcius - 35) / 5)
                TakeoffFactor = Frag2(10) - ((Frag2(10) - Frag2(11)) * VarB)
            ElseIf (TempCelcius = 40) Then
                TakeoffFactor = Frag2(11)
            ElseIf (TempCelcius > 40 And TempCelcius < 45) Then
                VarB = Convert.ToDouble((TempCelcius - 40) / 5)
                ' For 43, VarB = 0.6 and the result is 2.85 + 0.24 * 0.6 = 2.994.
                TakeoffFactor = Frag2(11) - ((Frag2(11) - Frag2(12)) * VarB)
            ElseIf (TempCelcius = 45) Then
                TakeoffFactor = Frag2(12)
            ElseIf (TempCelcius > 45 And TempCelcius < 50) Then
                VarB = Convert.ToDouble((TempCelcius - 45) / 5)
                ' For 46, VarB = 0.2 and the result is 3.09 + 0.28 * 0.2 = 3.146.
                TakeoffFactor = Frag2(12) - ((Frag2(12) - Frag2(13)) * VarB)
            ElseIf (TempCelcius = 50) Then
                ' At exactly 0 and 50 the unscaled value is 3.37. The same figure is where the
                ' -2000..0 band ends and the 0..2000 band begins at 50 C, so the result is
                ' continuous across 0.
                TakeoffFactor = Frag2(13)
            End If
        ElseIf (PressureAlt > 0 And PressureAlt < 2000) Then
            ' In the 0..2000 band, VarA = PressureAlt / 2000. Example: 500 gives 0.25.
            VarA = Convert.ToDouble((PressureAlt - 0) / 2000)
            ' At exactly -40 the result here is a straight line in altitude. It rises 0.28 over
            ' the band, or 0.014 per 100.
            If (TempCelcius = -40) Then
                ' At -40 and 500: 1.68 - (1.68 - 1.96) * 0.25 = 1.75.
                TakeoffFactor = Frag2(0) - (((Frag2(0) - Frag3(0)) * VarA))
            ElseIf (TempCelcius > -40 And TempCelcius < -10) Then
                ' At 500 and -20 the -40 column is 1.75 and the -10 column is 1.77 + 0.29 * 0.25 =
                ' 1.8425, so VarB is -0.0925.
                VarB = (Frag2(0) - (((Frag2(0) - Frag3(0)) * VarA))) - (Frag2(1) - (((Frag2(1) - Frag3(1)) * VarA)))
                ' For -20 the quotient is 20 / 30. Decimal division rounds it to about 28
                ' significant digits, and the conversion then rounds it to the nearest Double near
                ' 0.6667.
                VarC = Convert.ToDouble((TempCelcius - -40) / 30)
                ' For 500 and -20 the result is 1.75 + 0.0925 * 0.6667, about 1.8117.
                TakeoffFactor = (Frag2(0) - (((Frag2(0) - Frag3(0)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = -10) Then
                TakeoffFactor = Frag2(1) - (((Frag2(1) - Frag3(1)) * VarA))
            ElseIf (TempCelcius > -10 And TempCelcius < -5) Then
                ' At 1500 VarA is 0.75. The -10 column blends to 1.9875 and the -5 column to
                ' 2.035, so for -6 VarB is -0.0475.
                VarB = (Frag2(1) - (((Frag2(1) - Frag3(1)) * VarA))) - (Frag2(2) - (((Frag2(2) - Frag3(2)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - -10) / 5)
                ' For -6, VarC = 0.8 and the result is 1.9875 + 0.038 = 2.0255.
                TakeoffFactor = (Frag2(1) - (((Frag2(1) - Frag3(1)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = -5) Then
                ' At 1500 and -5 the result is 1.81 + (2.11 - 1.81) * 0.75 = 2.035.
                TakeoffFactor = Frag2(2) - (((Frag2(2) - Frag3(2)) * VarA))
            ElseIf (TempCelcius > -5 And TempCelcius < 0) Then
                VarB = (Frag2(2) - (((Frag2(2) - Frag3(2)) * VarA))) - (Frag2(3) - (((Frag2(3) - Frag3(3)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - -5) / 5)
                TakeoffFactor = (Frag2(2) - (((Frag2(2) - Frag3(2)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = 0) Then
                TakeoffFactor = Frag2(3) - (((Frag2(3) - Frag3(3)) * VarA))
            ElseIf (TempCelcius > 0 And TempCelcius < 5) Then
                ' At 1000 and 2.5 the 0 column is 2.04 and the 5 column is 2.1, so VarB is -0.06.
                VarB = (Frag2(3) - (((Frag2(3) - Frag3(3)) * VarA))) - (Frag2(4) - (((Frag2(4) - Frag3(4)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - 0) / 5)
                ' For 2.5, VarC = 0.5 and the result is 2.04 + 0.03 = 2.07.
                TakeoffFactor = (Frag2(3) - (((Frag2(3) - Frag3(3)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = 5) Then
                TakeoffFactor = Frag2(4) - (((Frag2(4) - Frag3(4)) * VarA))
            ElseIf (TempCelcius > 5 And TempCelcius < 10) Then
                VarB = (Frag2(4) - (((Frag2(4) - Frag3(4)) * VarA))) - (Frag2(5) - (((Frag2(5) - Frag3(5)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - 5) / 5)
                TakeoffFactor = (Frag2(4) - (((Frag2(4) - Frag3(4)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = 10) Then
                ' At exactly 10 C in this band the result is 2.01 + 0.34 * VarA. At 1000 that
                ' gives 2.18.
                TakeoffFactor = Frag2(5) - (((Frag2(5) - Frag3(5)) * VarA))
            ElseIf (TempCelcius > 10 And TempCelcius < 15) Then
                ' Example at 500 and 12: the 10 column gives 2.01 - (2.01 - 2.35) * 0.25 =
                ' 2.095 and the 15 column gives 2.1 - (2.1 - 2.46) * 0.25 = 2.19, so VarB =
                ' -0.095.
                VarB = (Frag2(5) - (((Frag2(5) - Frag3(5)) * VarA))) - (Frag2(6) - (((Frag2(6) - Frag3(6)) * VarA)))
                ' For 12: (12 - 10) / 5 = 0.4.
                VarC = Convert.ToDouble((TempCelcius - 10) / 5)
                ' 2.095 - (-0.095 * 0.4) = 2.133 for the example.
                TakeoffFactor = (Frag2(5) - (((Frag2(5) - Frag3(5)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = 15) Then
                TakeoffFactor = Frag2(6) - (((Frag2(6) - Frag3(6)) * VarA))
            ElseIf (TempCelcius > 15 And TempCelcius < 20) Then
                ' At 1000 and 18 the 15 column is 2.28 and the 20 column is 2.41, so VarB is
                ' -0.13.
                VarB = (Frag2(6) - (((Frag2(6) - Frag3(6)) * VarA))) - (Frag2(7) - (((Frag2(7) - Frag3(7)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - 15) / 5)
                ' For 18, VarC = 0.6 and the result is 2.28 + 0.078 = 2.358.
                TakeoffFactor = (Frag2(6) - (((Frag2(6) - Frag3(6)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = 20) Then
                TakeoffFactor = Frag2(7) - (((Frag2(7) - Frag3(7)) * VarA))
            ElseIf (TempCelcius > 20 And TempCelcius < 25) Then
                VarB = (Frag2(7) - (((Frag2(7) - Frag3(7)) * VarA))) - (Frag2(8) - (((Frag2(8) - Frag3(8)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - 20) / 5)
                TakeoffFactor = (Frag2(7) - (((Frag2(7) - Frag3(7)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = 25) Then
                TakeoffFactor = Frag2(8) - (((Frag2(8) - Frag3(8)) * VarA))
            ElseIf (TempCelcius > 25 And TempCelcius < 30) Then
                ' At 1200 VarA is 0.6. The 25 column blends to 2.584 and the 30 column to 2.746,
                ' so for 26 VarB is -0.162.
                VarB = (Frag2(8) - (((Frag2(8) - Frag3(8)) * VarA))) - (Frag2(9) - (((Frag2(9) - Frag3(9)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - 25) / 5)
                ' For 26, VarC = 0.2 and the result is 2.584 + 0.0324 = 2.6164.
                TakeoffFactor = (Frag2(8) - (((Frag2(8) - Frag3(8)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = 30) Then
                TakeoffFactor = Frag2(9) - (((Frag2(9) - Frag3(9)) * VarA))
            ElseIf (TempCelcius > 30 And TempCelcius < 35) Then
                VarB = (Frag2(9) - (((Frag2(9) - Frag3(9)) * VarA))) - (Frag2(10) - (((Frag2(10) - Frag3(10)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - 30) / 5)
                TakeoffFactor = (Frag2(9) - (((Frag2(9) - Frag3(9)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = 35) Then
                ' At 1000 and 35 the result is (2.66 + 3.14) / 2 = 2.9.
                TakeoffFactor = Frag2(10) - (((Frag2(10) - Frag3(10)) * VarA))
            ElseIf (TempCelcius > 35 And TempCelcius < 40) Then
                VarB = (Frag2(10) - (((Frag2(10) - Frag3(10)) * VarA))) - (Frag2(11) - (((Frag2(11) - Frag3(11)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - 35) / 5)
                TakeoffFactor = (Frag2(10) - (((Frag2(10) - Frag3(10)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = 40) Then
                ' At 1000 and 40 the result is (2.85 + 3.38) / 2 = 3.115.
                TakeoffFactor = Frag2(11) - (((Frag2(11) - Frag3(11)) * VarA))
            ElseIf (TempCelcius > 40 And TempCelcius < 45) Then
                VarB = (Frag2(11) - (((Frag2(11) - Frag3(11)) * VarA))) - (Frag2(12) - (((Frag2(12) - Frag3(12)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - 40) / 5)
                TakeoffFactor = (Frag2(11) - (((Frag2(11) - Frag3(11)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = 45) Then
                TakeoffFactor = Frag2(12) - (((Frag2(12) - Frag3(12)) * VarA))
            ElseIf (TempCelcius > 45 And TempCelcius < 50) Then
                ' At 1000 and 47 the 45 column is 3.385 and the 50 column is 3.71, so VarB is
                ' -0.325.
                VarB = (Frag2(12) - (((Frag2(12) - Frag3(12)) * VarA))) - (Frag2(13) - (((Frag2(13) - Frag3(13)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - 45) / 5)
                ' For 47, VarC = 0.4 and the result is 3.385 + 0.13 = 3.515.
                TakeoffFactor = (Frag2(12) - (((Frag2(12) - Frag3(12)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = 50) Then
                ' At 1000 and 50 the result is 3.37 + 0.68 * 0.5 = 3.71.
                TakeoffFactor = Frag2(13) - (((Frag2(13) - Frag3(13)) * VarA))
            End If
        ElseIf (PressureAlt = 2000) Then
            ' On the exact 2000 row only temperature is interpolated, within Frag3.
            If (TempCelcius = -40) Then
                ' At exactly 2000 and -40 the unscaled value is 1.96, the point where the two
                ' bands next to 2000 meet on column 0.
                TakeoffFactor = Frag3(0)
            ElseIf (TempCelcius > -40 And TempCelcius < -10) Then
                VarB = Convert.ToDouble((TempCelcius - -40) / 30)
                ' For -25, VarB = 0.5 and the result is 1.96 + 0.1 * 0.5 = 2.01.
                TakeoffFactor = Frag3(0) - ((Frag3(0) - Frag3(1)) * VarB)
            ElseIf (TempCelcius = -10) Then
                TakeoffFactor = Frag3(1)
            ElseIf (TempCelcius > -10 And TempCelcius < -5) Then
                VarB = Convert.ToDouble((TempCelcius - -10) / 5)
                ' For -6, VarB = 0.8 and the result is 2.06 + 0.05 * 0.8 = 2.1.
                TakeoffFactor = Frag3(1) - ((Frag3(1) - Frag3(2)) * VarB)
            ElseIf (TempCelcius = -5) Then
                TakeoffFactor = Frag3(2)
            ElseIf (TempCelcius > -5 And TempCelcius < 0) Then
                VarB = Convert.ToDouble((TempCelcius - -5) / 5)
                TakeoffFactor = Frag3(2) - ((Frag3(2) - Frag3(3)) * VarB)
            ElseIf (TempCelcius = 0) Then
                TakeoffFactor = Frag3(3)
            ElseIf (TempCelcius > 0 And TempCelcius < 5) Then
                VarB = Convert.ToDouble((TempCelcius - 0) / 5)
                ' For 1, VarB = 0.2 and the result is 2.19 + 0.07 * 0.2 = 2.204.
                TakeoffFactor = Frag3(3) - ((Frag3(3) - Frag3(4)) * VarB)
            ElseIf (TempCelcius = 5) Then
                TakeoffFactor = Frag3(4)
            ElseIf (TempCelcius > 5 And TempCelcius < 10) Then
                VarB = Convert.ToDouble((TempCelcius - 5) / 5)
                TakeoffFactor = Frag3(4) - ((Frag3(4) - Frag3(5)) * VarB)
            ElseIf (TempCelcius = 10) Then
                TakeoffFactor = Frag3(5)
            ElseIf (TempCelcius > 10 And TempCelcius < 15) Then
                VarB = Convert.ToDouble((TempCelcius - 10) / 5)
                TakeoffFactor = Frag3(5) - ((Frag3(5) - Frag3(6)) * VarB)
            ElseIf (TempCelcius = 15) Then
                TakeoffFactor = Frag3(6)
            ElseIf (TempCelcius > 15 And TempCelcius < 20) Then
                VarB = Convert.ToDouble((TempCelcius - 15) / 5)
                ' For 19, VarB = 0.8 and the result is 2.46 + 0.14 * 0.8 = 2.572.
                TakeoffFactor = Frag3(6) - ((Frag3(6) - Frag3(7)) * VarB)
            ElseIf (TempCelcius = 20) Then
                TakeoffFactor = Frag3(7)
            ElseIf (TempCelcius > 20 And TempCelcius < 25) Then
                VarB = Convert.ToDouble((TempCelcius - 20) / 5)
                TakeoffFactor = Frag3(7) - ((Frag3(7) - Frag3(8)) * VarB)
            ElseIf (TempCelcius = 25) Then
                TakeoffFactor = Frag3(8)
            ElseIf (TempCelcius > 25 And TempCelcius < 30) Then
                VarB = Convert.ToDouble((TempCelcius - 25) / 5)
                TakeoffFactor = Frag3(8) - ((Frag3(8) - Frag3(9)) * VarB)
            ElseIf (TempCelcius = 30) Then
                TakeoffFactor = Frag3(9)
            ElseIf (TempCelcius > 30 And TempCelcius < 35) Then
                VarB = Convert.ToDouble((TempCelcius - 30) / 5)
                ' For 32, VarB = 0.4 and the result is 2.91 + 0.23 * 0.4 = 3.002.
                TakeoffFactor = Frag3(9) - ((Frag3(9) - Frag3(10)) * VarB)
            ElseIf (TempCelcius = 35) Then
                TakeoffFactor = Frag3(10)
            ElseIf (TempCelcius > 35 And TempCelcius < 40) Then
                VarB = Convert.ToDouble((TempCelcius - 35) / 5)
                TakeoffFactor = Frag3(10) - ((Frag3(10) - Frag3(11)) * VarB)
            ElseIf (TempCelcius = 40) Then
                TakeoffFactor = Frag3(11)
            ElseIf (TempCelcius > 40 And TempCelcius < 45) Then
                VarB = Convert.ToDouble((TempCelcius - 40) / 5)
                ' For 41, VarB = 0.2 and the result is 3.38 + 0.3 * 0.2 = 3.44.
                TakeoffFactor = Frag3(11) - ((Frag3(11) - Frag3(12)) * VarB)
            ElseIf (TempCelcius = 45) Then
                TakeoffFactor = Frag3(12)
            ElseIf (TempCelcius > 45 And TempCelcius < 50) Then
                VarB = Convert.ToDouble((TempCelcius - 45) / 5)
                ' For 48, VarB = 0.6 and the result is 3.68 + 0.37 * 0.6 = 3.902.
                TakeoffFactor = Frag3(12) - ((Frag3(12) - Frag3(13)) * VarB)
            ElseIf (TempCelcius = 50) Then
                TakeoffFactor = Frag3(13)
            End If
        ElseIf (PressureAlt > 2000 And PressureAlt < 4000) Then
            ' In the 2000..4000 band, VarA = (PressureAlt - 2000) / 2000. Example: 3000 gives
            ' 0.5.
            VarA = Convert.ToDouble((PressureAlt - 2000) / 2000)
            If (TempCelcius = -40) Then
                ' At -40 and 3000: 1.96 - (1.96 - 2.26) * 0.5 = 2.11.
                TakeoffFactor = Frag3(0) - (((Frag3(0) - Frag4(0)) * VarA))
            ElseIf (TempCelcius > -40 And TempCelcius < -10) Then
                ' At 3000 the -40 column is 2.11 and the -10 column is (2.06 + 2.36) / 2 = 2.21,
                ' so for -25 VarB is -0.1.
                VarB = (Frag3(0) - (((Frag3(0) - Frag4(0)) * VarA))) - (Frag3(1) - (((Frag3(1) - Frag4(1)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - -40) / 30)
                ' For -25, VarC = 0.5 and the result is 2.11 + 0.05 = 2.16.
                TakeoffFactor = (Frag3(0) - (((Frag3(0) - Frag4(0)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = -10) Then
                TakeoffFactor = Frag3(1) - (((Frag3(1) - Frag4(1)) * VarA))
            ElseIf (TempCelcius > -10 And TempCelcius < -5) Then
                ' At 3000 the -10 column is 2.21 and the -5 column is (2.11 + 2.42) / 2 = 2.265,
                ' so VarB is -0.055.
                VarB = (Frag3(1) - (((Frag3(1) - Frag4(1)) * VarA))) - (Frag3(2) - (((Frag3(2) - Frag4(2)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - -10) / 5)
                ' For -7.5, VarC = 0.5 and the result is 2.21 + 0.0275 = 2.2375.
                TakeoffFactor = (Frag3(1) - (((Frag3(1) - Frag4(1)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = -5) Then
                TakeoffFactor = Frag3(2) - (((Frag3(2) - Frag4(2)) * VarA))
            ElseIf (TempCelcius > -5 And TempCelcius < 0) Then
                VarB = (Frag3(2) - (((Frag3(2) - Frag4(2)) * VarA))) - (Frag3(3) - (((Frag3(3) - Frag4(3)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - -5) / 5)
                TakeoffFactor = (Frag3(2) - (((Frag3(2) - Frag4(2)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = 0) Then
                TakeoffFactor = Frag3(3) - (((Frag3(3) - Frag4(3)) * VarA))
            ElseIf (TempCelcius > 0 And TempCelcius < 5) Then
                VarB = (Frag3(3) - (((Frag3(3) - Frag4(3)) * VarA))) - (Frag3(4) - (((Frag3(4) - Frag4(4)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - 0) / 5)
                TakeoffFactor = (Frag3(3) - (((Frag3(3) - Frag4(3)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = 5) Then
                TakeoffFactor = Frag3(4) - (((Frag3(4) - Frag4(4)) * VarA))
            ElseIf (TempCelcius > 5 And TempCelcius < 10) Then
                VarB = (Frag3(4) - (((Frag3(4) - Frag4(4)) * VarA))) - (Frag3(5) - (((Frag3(5) - Frag4(5)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - 5) / 5)
                TakeoffFactor = (Frag3(4) - (((Frag3(4) - Frag4(4)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = 10) Then
                TakeoffFactor = Frag3(5) - (((Frag3(5) - Frag4(5)) * VarA))
            ElseIf (TempCelcius > 10 And TempCelcius < 15) Then
                ' At 2500 VarA is 0.25. The 10 column blends to 2.4475 and the 15 column to 2.565,
                ' so VarB is -0.1175.
                VarB = (Frag3(5) - (((Frag3(5) - Frag4(5)) * VarA))) - (Frag3(6) - (((Frag3(6) - Frag4(6)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - 10) / 5)
                ' For 11, VarC = 0.2 and the result is 2.4475 + 0.0235 = 2.471.
                TakeoffFactor = (Frag3(5) - (((Frag3(5) - Frag4(5)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = 15) Then
                TakeoffFactor = Frag3(6) - (((Frag3(6) - Frag4(6)) * VarA))
            ElseIf (TempCelcius > 15 And TempCelcius < 20) Then
                VarB = (Frag3(6) - (((Frag3(6) - Frag4(6)) * VarA))) - (Frag3(7) - (((Frag3(7) - Frag4(7)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - 15) / 5)
                TakeoffFactor = (Frag3(6) - (((Frag3(6) - Frag4(6)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = 20) Then
                TakeoffFactor = Frag3(7) - (((Frag3(7) - Frag4(7)) * VarA))
            ElseIf (TempCelcius > 20 And TempCelcius < 25) Then
                VarB = (Frag3(7) - (((Frag3(7) - Frag4(7)) * VarA))) - (Frag3(8) - (((Frag3(8) - Frag4(8)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - 20) / 5)
                TakeoffFactor = (Frag3(7) - (((Frag3(7) - Frag4(7)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = 25) Then
                TakeoffFactor = Frag3(8) - (((Frag3(8) - Frag4(8)) * VarA))
            ElseIf (TempCelcius > 25 And TempCelcius < 30) Then
                ' At 3600 VarA is 0.8. The 25 column blends to 3.148 and the 30 column to 3.358,
                ' so VarB is -0.21.
                VarB = (Frag3(8) - (((Frag3(8) - Frag4(8)) * VarA))) - (Frag3(9) - (((Frag3(9) - Frag4(9)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - 25) / 5)
                ' For 29, VarC = 0.8 and the result is 3.148 + 0.168 = 3.316.
                TakeoffFactor = (Frag3(8) - (((Frag3(8) - Frag4(8)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = 30) Then
                TakeoffFactor = Frag3(9) - (((Frag3(9) - Frag4(9)) * VarA))
            ElseIf (TempCelcius > 30 And TempCelcius < 35) Then
                VarB = (Frag3(9) - (((Frag3(9) - Frag4(9)) * VarA))) - (Frag3(10) - (((Frag3(10) - Frag4(10)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - 30) / 5)
                TakeoffFactor = (Frag3(9) - (((Frag3(9) - Frag4(9)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = 35) Then
                TakeoffFactor = Frag3(10) - (((Frag3(10) - Frag4(10)) * VarA))
            ElseIf (TempCelcius > 35 And TempCelcius < 40) Then
                VarB = (Frag3(10) - (((Frag3(10) - Frag4(10)) * VarA))) - (Frag3(11) - (((Frag3(11) - Frag4(11)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - 35) / 5)
                TakeoffFactor = (Frag3(10) - (((Frag3(10) - Frag4(10)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = 40) Then
                ' At 3000 and 40 the result is (3.38 + 4.02) / 2 = 3.7.
                TakeoffFactor = Frag3(11) - (((Frag3(11) - Frag4(11)) * VarA))
            ElseIf (TempCelcius > 40 And TempCelcius < 45) Then
                VarB = (Frag3(11) - (((Frag3(11) - Frag4(11)) * VarA))) - (Frag3(12) - (((Frag3(12) - Frag4(12)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - 40) / 5)
                TakeoffFactor = (Frag3(11) - (((Frag3(11) - Frag4(11)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = 45) Then
                ' At 3000 and 45 the result is (3.68 + 4.37) / 2 = 4.025.
                TakeoffFactor = Frag3(12) - (((Frag3(12) - Frag4(12)) * VarA))
            ElseIf (TempCelcius > 45 And TempCelcius < 50) Then
                VarB = (Frag3(12) - (((Frag3(12) - Frag4(12)) * VarA))) - (Frag3(13) - (((Frag3(13) - Frag4(13)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - 45) / 5)
                TakeoffFactor = (Frag3(12) - (((Frag3(12) - Frag4(12)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = 50) Then
                ' At 3000 and 50 the result is 4.43, matching the midpoint of Frag3(13) and
                ' Frag4(13).
                TakeoffFactor = Frag3(13) - (((Frag3(13) - Frag4(13)) * VarA))
            End If
        ElseIf (PressureAlt = 4000) Then
            ' On the exact 4000 row only temperature is interpolated, within Frag4.
            If (TempCelcius = -40) Then
                ' At exactly 4000 and -40 the unscaled value is 2.26.
                TakeoffFactor = Frag4(0)
            ElseIf (TempCelcius > -40 And TempCelcius < -10) Then
                VarB = Convert.ToDouble((TempCelcius - -40) / 30)
                TakeoffFactor = Frag4(0) - ((Frag4(0) - Frag4(1)) * VarB)
            ElseIf (TempCelcius = -10) Then
                TakeoffFactor = Frag4(1)
            ElseIf (TempCelcius > -10 And TempCelcius < -5) Then
                VarB = Convert.ToDouble((TempCelcius - -10) / 5)
                ' For -9, VarB = 0.2 and the result is 2.36 + 0.06 * 0.2 = 2.372.
                TakeoffFactor = Frag4(1) - ((Frag4(1) - Frag4(2)) * VarB)
            ElseIf (TempCelcius = -5) Then
                TakeoffFactor = Frag4(2)
            ElseIf (TempCelcius > -5 And TempCelcius < 0) Then
                VarB = Convert.ToDouble((TempCelcius - -5) / 5)
                TakeoffFactor = Frag4(2) - ((Frag4(2) - Frag4(3)) * VarB)
            ElseIf (TempCelcius = 0) Then
                TakeoffFactor = Frag4(3)
            ElseIf (TempCelcius > 0 And TempCelcius < 5) Then
                VarB = Convert.ToDouble((TempCelcius - 0) / 5)
                ' For 3, VarB = 0.6 and the result is 2.5 + 0.1 * 0.6 = 2.56.
                TakeoffFactor = Frag4(3) - ((Frag4(3) - Frag4(4)) * VarB)
            ElseIf (TempCelcius = 5) Then
                TakeoffFactor = Frag4(4)
            ElseIf (TempCelcius > 5 And TempCelcius < 10) Then
                VarB = Convert.ToDouble((TempCelcius - 5) / 5)
                TakeoffFactor = Frag4(4) - ((Frag4(4) - Frag4(5)) * VarB)
            ElseIf (TempCelcius = 10) Then
                TakeoffFactor = Frag4(5)
            ElseIf (TempCelcius > 10 And TempCelcius < 15) Then
                VarB = Convert.ToDouble((TempCelcius - 10) / 5)
                ' For 13, VarB = 0.6 and the result is 2.74 + 0.14 * 0.6 = 2.824.
                TakeoffFactor = Frag4(5) - ((Frag4(5) - Frag4(6)) * VarB)
            ElseIf (TempCelcius = 15) Then
                TakeoffFactor = Frag4(6)
            ElseIf (TempCelcius > 15 And TempCelcius < 20) Then
                VarB = Convert.ToDouble((TempCelcius - 15) / 5)
                TakeoffFactor = Frag4(6) - ((Frag4(6) - Frag4(7)) * VarB)
            ElseIf (TempCelcius = 20) Then
                TakeoffFactor = Frag4(7)
            ElseIf (TempCelcius > 20 And TempCelcius < 25) Then
                VarB = Convert.ToDouble((TempCelcius - 20) / 5)
                ' For 22, VarB = 0.4 and the result is 3.05 + 0.2 * 0.4 = 3.13.
                TakeoffFactor = Frag4(7) - ((Frag4(7) - Frag4(8)) * VarB)
            ElseIf (TempCelcius = 25) Then
                TakeoffFactor = Frag4(8)
            ElseIf (TempCelcius > 25 And TempCelcius < 30) Then
                VarB = Convert.ToDouble((TempCelcius - 25) / 5)
                TakeoffFactor = Frag4(8) - ((Frag4(8) - Frag4(9)) * VarB)
            ElseIf (TempCelcius = 30) Then
                TakeoffFactor = Frag4(9)
            ElseIf (TempCelcius > 30 And TempCelcius < 35) Then
                VarB = Convert.ToDouble((TempCelcius - 30) / 5)
                ' For 34, VarB = 0.8 and the result is 3.47 + 0.26 * 0.8 = 3.678.
                TakeoffFactor = Frag4(9) - ((Frag4(9) - Frag4(10)) * VarB)
            ElseIf (TempCelcius = 35) Then
                TakeoffFactor = Frag4(10)
            ElseIf (TempCelcius > 35 And TempCelcius < 40) Then
                VarB = Convert.ToDouble((TempCelcius - 35) / 5)
                TakeoffFactor = Frag4(10) - ((Frag4(10) - Frag4(11)) * VarB)
            ElseIf (TempCelcius = 40) Then
                TakeoffFactor = Frag4(11)
            ElseIf (TempCelcius > 40 And TempCelcius < 45) Then
                VarB = Convert.ToDouble((TempCelcius - 40) / 5)
                TakeoffFactor = Frag4(11) - ((Frag4(11) - Frag4(12)) * VarB)
            ElseIf (TempCelcius = 45) Then
                TakeoffFactor = Frag4(12)
            ElseIf (TempCelcius > 45 And TempCelcius < 50) Then
                VarB = Convert.ToDouble((TempCelcius - 45) / 5)
                ' For 47.5, VarB = 0.5 and the result is 4.37 + 0.44 * 0.5 = 4.59.
                TakeoffFactor = Frag4(12) - ((Frag4(12) - Frag4(13)) * VarB)
            ElseIf (TempCelcius = 50) Then
                ' At exactly 4000 and 50 the unscaled value is 4.81.
                TakeoffFactor = Frag4(13)
            End If
        ElseIf (PressureAlt > 4000 And PressureAlt < 6000) Then
            ' In the 4000..6000 band, VarA = (PressureAlt - 4000) / 2000. Example: 5500 gives
            ' 0.75.
            VarA = Convert.ToDouble((PressureAlt - 4000) / 2000)
            ' In this band column 0 rises 0.43, from 2.26 to 2.69. That is more than the 0.30 of
            ' the band below, so the altitude slope steepens at 4000.
            If (TempCelcius = -40) Then
                ' At -40 and 5500: 2.26 - (2.26 - 2.69) * 0.75 = 2.5825.
                TakeoffFactor = Frag4(0) - (((Frag4(0) - Frag5(0)) * VarA))
            ElseIf (TempCelcius > -40 And TempCelcius < -10) Then
                ' At 5500 the -40 column is 2.5825 and the -10 column is 2.36 + 0.43 * 0.75 =
                ' 2.6825, so for -25 VarB is -0.1.
                VarB = (Frag4(0) - (((Frag4(0) - Frag5(0)) * VarA))) - (Frag4(1) - (((Frag4(1) - Frag5(1)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - -40) / 30)
                ' For -25, VarC = 0.5 and the result is 2.5825 + 0.05 = 2.6325.
                TakeoffFactor = (Frag4(0) - (((Frag4(0) - Frag5(0)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = -10) Then
                TakeoffFactor = Frag4(1) - (((Frag4(1) - Frag5(1)) * VarA))
            ElseIf (TempCelcius > -10 And TempCelcius < -5) Then
                VarB = (Frag4(1) - (((Frag4(1) - Frag5(1)) * VarA))) - (Frag4(2) - (((Frag4(2) - Frag5(2)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - -10) / 5)
                TakeoffFactor = (Frag4(1) - (((Frag4(1) - Frag5(1)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = -5) Then
                TakeoffFactor = Frag4(2) - (((Frag4(2) - Frag5(2)) * VarA))
            ElseIf (TempCelcius > -5 And TempCelcius < 0) Then
                VarB = (Frag4(2) - (((Frag4(2) - Frag5(2)) * VarA))) - (Frag4(3) - (((Frag4(3) - Frag5(3)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - -5) / 5)
                TakeoffFactor = (Frag4(2) - (((Frag4(2) - Frag5(2)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = 0) Then
                TakeoffFactor = Frag4(3) - (((Frag4(3) - Frag5(3)) * VarA))
            ElseIf (TempCelcius > 0 And TempCelcius < 5) Then
                VarB = (Frag4(3) - (((Frag4(3) - Frag5(3)) * VarA))) - (Frag4(4) - (((Frag4(4) - Frag5(4)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - 0) / 5)
                TakeoffFactor = (Frag4(3) - (((Frag4(3) - Frag5(3)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = 5) Then
                TakeoffFactor = Frag4(4) - (((Frag4(4) - Frag5(4)) * VarA))
            ElseIf (TempCelcius > 5 And TempCelcius < 10) Then
                VarB = (Frag4(4) - (((Frag4(4) - Frag5(4)) * VarA))) - (Frag4(5) - (((Frag4(5) - Frag5(5)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - 5) / 5)
                TakeoffFactor = (Frag4(4) - (((Frag4(4) - Frag5(4)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = 10) Then
                TakeoffFactor = Frag4(5) - (((Frag4(5) - Frag5(5)) * VarA))
            ElseIf (TempCelcius > 10 And TempCelcius < 15) Then
                ' At 5000 the 10 column is (2.74 + 3.22) / 2 = 2.98 and the 15 column is 3.15, so
                ' VarB is -0.17.
                VarB = (Frag4(5) - (((Frag4(5) - Frag5(5)) * VarA))) - (Frag4(6) - (((Frag4(6) - Frag5(6)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - 10) / 5)
                ' For 12.5, VarC = 0.5 and the result is 2.98 + 0.085 = 3.065.
                TakeoffFactor = (Frag4(5) - (((Frag4(5) - Frag5(5)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = 15) Then
                TakeoffFactor = Frag4(6) - (((Frag4(6) - Frag5(6)) * VarA))
            ElseIf (TempCelcius > 15 And TempCelcius < 20) Then
                VarB = (Frag4(6) - (((Frag4(6) - Frag5(6)) * VarA))) - (Frag4(7) - (((Frag4(7) - Frag5(7)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - 15) / 5)
                TakeoffFactor = (Frag4(6) - (((Frag4(6) - Frag5(6)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = 20) Then
                TakeoffFactor = Frag4(7) - (((Frag4(7) - Frag5(7)) * VarA))
            ElseIf (TempCelcius > 20 And TempCelcius < 25) Then
                VarB = (Frag4(7) - (((Frag4(7) - Frag5(7)) * VarA))) - (Frag4(8) - (((Frag4(8) - Frag5(8)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - 20) / 5)
                TakeoffFactor = (Frag4(7) - (((Frag4(7) - Frag5(7)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = 25) Then
                TakeoffFactor = Frag4(8) - (((Frag4(8) - Frag5(8)) * VarA))
            ElseIf (TempCelcius > 25 And TempCelcius < 30) Then
                VarB = (Frag4(8) - (((Frag4(8) - Frag5(8)) * VarA))) - (Frag4(9) - (((Frag4(9) - Frag5(9)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - 25) / 5)
                TakeoffFactor = (Frag4(8) - (((Frag4(8) - Frag5(8)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = 30) Then
                TakeoffFactor = Frag4(9) - (((Frag4(9) - Frag5(9)) * VarA))
            ElseIf (TempCelcius > 30 And TempCelcius < 35) Then
                ' At 4400 VarA is 0.2. The 30 column blends to 3.61 and the 35 column to 3.88, so
                ' VarB is -0.27.
                VarB = (Frag4(9) - (((Frag4(9) - Frag5(9)) * VarA))) - (Frag4(10) - (((Frag4(10) - Frag5(10)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - 30) / 5)
                ' For 31, VarC = 0.2 and the result is 3.61 + 0.054 = 3.664.
                TakeoffFactor = (Frag4(9) - (((Frag4(9) - Frag5(9)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = 35) Then
                TakeoffFactor = Frag4(10) - (((Frag4(10) - Frag5(10)) * VarA))
            ElseIf (TempCelcius > 35 And TempCelcius < 40) Then
                VarB = (Frag4(10) - (((Frag4(10) - Frag5(10)) * VarA))) - (Frag4(11) - (((Frag4(11) - Frag5(11)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - 35) / 5)
                TakeoffFactor = (Frag4(10) - (((Frag4(10) - Frag5(10)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = 40) Then
                TakeoffFactor = Frag4(11) - (((Frag4(11) - Frag5(11)) * VarA))
            ElseIf (TempCelcius > 40 And TempCelcius < 45) Then
                VarB = (Frag4(11) - (((Frag4(11) - Frag5(11)) * VarA))) - (Frag4(12) - (((Frag4(12) - Frag5(12)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - 40) / 5)
                TakeoffFactor = (Frag4(11) - (((Frag4(11) - Frag5(11)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = 45) Then
                TakeoffFactor = Frag4(12) - (((Frag4(12) - Frag5(12)) * VarA))
            ElseIf (TempCelcius > 45 And TempCelcius < 50) Then
                ' At 5000 the 45 column is 4.81 and the 50 column is 5.305, so VarB is -0.495.
                VarB = (Frag4(12) - (((Frag4(12) - Frag5(12)) * VarA))) - (Frag4(13) - (((Frag4(13) - Frag5(13)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - 45) / 5)
                ' For 45.5, VarC = 0.1 and the result is 4.81 + 0.0495 = 4.8595.
                TakeoffFactor = (Frag4(12) - (((Frag4(12) - Frag5(12)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = 50) Then
                ' At 5000 and 50 the result is (4.81 + 5.8) / 2 = 5.305.
                TakeoffFactor = Frag4(13) - (((Frag4(13) - Frag5(13)) * VarA))
            End If
        ElseIf (PressureAlt = 6000) Then
            ' On the exact 6000 row only temperature is interpolated, within Frag5.
            If (TempCelcius = -40) Then
                ' At exactly 6000 and -40 the unscaled value is 2.69.
                TakeoffFactor = Frag5(0)
            ElseIf (TempCelcius > -40 And TempCelcius < -10) Then
                VarB = Convert.ToDouble((TempCelcius - -40) / 30)
                ' For -30, VarB is 10 / 30, rounded in Decimal and again in Double, so the result
                ' is close to 2.69 + 0.1 / 3, or about 2.7233.
                TakeoffFactor = Frag5(0) - ((Frag5(0) - Frag5(1)) * VarB)
            ElseIf (TempCelcius = -10) Then
                TakeoffFactor = Frag5(1)
            ElseIf (TempCelcius > -10 And TempCelcius < -5) Then
                VarB = Convert.ToDouble((TempCelcius - -10) / 5)
                TakeoffFactor = Frag5(1) - ((Frag5(1) - Frag5(2)) * VarB)
            ElseIf (TempCelcius = -5) Then
                TakeoffFactor = Frag5(2)
            ElseIf (TempCelcius > -5 And TempCelcius < 0) Then
                VarB = Convert.ToDouble((TempCelcius - -5) / 5)
                TakeoffFactor = Frag5(2) - ((Frag5(2) - Frag5(3)) * VarB)
            ElseIf (TempCelcius = 0) Then
                TakeoffFactor = Frag5(3)
            ElseIf (TempCelcius > 0 And TempCelcius < 5) Then
                VarB = Convert.ToDouble((TempCelcius - 0) / 5)
                ' For 2, VarB = 0.4 and the result is 2.93 + 0.12 * 0.4 = 2.978.
                TakeoffFactor = Frag5(3) - ((Frag5(3) - Frag5(4)) * VarB)
            ElseIf (TempCelcius = 5) Then
                TakeoffFactor = Frag5(4)
            ElseIf (TempCelcius > 5 And TempCelcius < 10) Then
                VarB = Convert.ToDouble((TempCelcius - 5) / 5)
                TakeoffFactor = Frag5(4) - ((Frag5(4) - Frag5(5)) * VarB)
            ElseIf (TempCelcius = 10) Then
                TakeoffFactor = Frag5(5)
            ElseIf (TempCelcius > 10 And TempCelcius < 15) Then
                VarB = Convert.ToDouble((TempCelcius - 10) / 5)
                ' For 11, VarB = 0.2 and the result is 3.22 + 0.2 * 0.2 = 3.26.
                TakeoffFactor = Frag5(5) - ((Frag5(5) - Frag5(6)) * VarB)
            ElseIf (TempCelcius = 15) Then
                TakeoffFactor = Frag5(6)
            ElseIf (TempCelcius > 15 And TempCelcius < 20) Then
                VarB = Convert.ToDouble((TempCelcius - 15) / 5)
                TakeoffFactor = Frag5(6) - ((Frag5(6) - Frag5(7)) * VarB)
            ElseIf (TempCelcius = 20) Then
                TakeoffFactor = Frag5(7)
            ElseIf (TempCelcius > 20 And TempCelcius < 25) Then
                VarB = Convert.ToDouble((TempCelcius - 20) / 5)
                ' For 23, VarB = 0.6 and the result is 3.65 + 0.24 * 0.6 = 3.794.
                TakeoffFactor = Frag5(7) - ((Frag5(7) - Frag5(8)) * VarB)
            ElseIf (TempCelcius = 25) Then
                TakeoffFactor = Frag5(8)
            ElseIf (TempCelcius > 25 And TempCelcius < 30) Then
                VarB = Convert.ToDouble((TempCelcius - 25) / 5)
                TakeoffFactor = Frag5(8) - ((Frag5(8) - Frag5(9)) * VarB)
            ElseIf (TempCelcius = 30) Then
                TakeoffFactor = Frag5(9)
            ElseIf (TempCelcius > 30 And TempCelcius < 35) Then
                VarB = Convert.ToDouble((TempCelcius - 30) / 5)
                TakeoffFactor = Frag5(9) - ((Frag5(9) - Frag5(10)) * VarB)
            ElseIf (TempCelcius = 35) Then
                TakeoffFactor = Frag5(10)
            ElseIf (TempCelcius > 35 And TempCelcius < 40) Then
                VarB = Convert.ToDouble((TempCelcius - 35) / 5)
                ' For 37, VarB = 0.4 and the result is 4.48 + 0.35 * 0.4 = 4.62.
                TakeoffFactor = Frag5(10) - ((Frag5(10) - Frag5(11)) * VarB)
            ElseIf (TempCelcius = 40) Then
                TakeoffFactor = Frag5(11)
            ElseIf (TempCelcius > 40 And TempCelcius < 45) Then
                VarB = Convert.ToDouble((TempCelcius - 40) / 5)
                TakeoffFactor = Frag5(11) - ((Frag5(11) - Frag5(12)) * VarB)
            ElseIf (TempCelcius = 45) Then
                TakeoffFactor = Frag5(12)
            ElseIf (TempCelcius > 45 And TempCelcius < 50) Then
                VarB = Convert.ToDouble((TempCelcius - 45) / 5)
                ' For 49, VarB = 0.8 and the result is 5.25 + 0.55 * 0.8 = 5.69.
                TakeoffFactor = Frag5(12) - ((Frag5(12) - Frag5(13)) * VarB)
            ElseIf (TempCelcius = 50) Then
                ' At exactly 6000 and 50 the unscaled value is 5.8.
                TakeoffFactor = Frag5(13)
            End If
        ElseIf (PressureAlt > 6000 And PressureAlt < 8000) Then
            ' In the 6000..8000 band, VarA = (PressureAlt - 6000) / 2000. Example: 6400 gives
            ' 0.2.
            VarA = Convert.ToDouble((PressureAlt - 6000) / 2000)
            If (TempCelcius = -40) Then
                ' At -40 and 6400: 2.69 - (2.69 - 3.15) * 0.2 = 2.782.
                TakeoffFactor = Frag5(0) - (((Frag5(0) - Frag6(0)) * VarA))
            ElseIf (TempCelcius > -40 And TempCelcius < -10) Then
                ' At 6400 the -40 column is 2.782 and the -10 column is 2.79 + 0.47 * 0.2 = 2.884,
                ' so VarB is -0.102.
                VarB = (Frag5(0) - (((Frag5(0) - Frag6(0)) * VarA))) - (Frag5(1) - (((Frag5(1) - Frag6(1)) * VarA)))
                ' For -16: (-16 + 40) / 30 = 0.8, exact in Decimal.
                VarC = Convert.ToDouble((TempCelcius - -40) / 30)
                ' For 6400 and -16 the result is 2.782 + 0.0816 = 2.8636.
                TakeoffFactor = (Frag5(0) - (((Frag5(0) - Frag6(0)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = -10) Then
                TakeoffFactor = Frag5(1) - (((Frag5(1) - Frag6(1)) * VarA))
            ElseIf (TempCelcius > -10 And TempCelcius < -5) Then
                VarB = (Frag5(1) - (((Frag5(1) - Frag6(1)) * VarA))) - (Frag5(2) - (((Frag5(2) - Frag6(2)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - -10) / 5)
                TakeoffFactor = (Frag5(1) - (((Frag5(1) - Frag6(1)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = -5) Then
                TakeoffFactor = Frag5(2) - (((Frag5(2) - Frag6(2)) * VarA))
            ElseIf (TempCelcius > -5 And TempCelcius < 0) Then
                VarB = (Frag5(2) - (((Frag5(2) - Frag6(2)) * VarA))) - (Frag5(3) - (((Frag5(3) - Frag6(3)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - -5) / 5)
                TakeoffFactor = (Frag5(2) - (((Frag5(2) - Frag6(2)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = 0) Then
                TakeoffFactor = Frag5(3) - (((Frag5(3) - Frag6(3)) * VarA))
            ElseIf (TempCelcius > 0 And TempCelcius < 5) Then
                ' At 7000 the 0 column is 3.21 and the 5 column is 3.355, so VarB is -0.145.
                VarB = (Frag5(3) - (((Frag5(3) - Frag6(3)) * VarA))) - (Frag5(4) - (((Frag5(4) - Frag6(4)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - 0) / 5)
                ' For 4, VarC = 0.8 and the result is 3.21 + 0.116 = 3.326.
                TakeoffFactor = (Frag5(3) - (((Frag5(3) - Frag6(3)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = 5) Then
                TakeoffFactor = Frag5(4) - (((Frag5(4) - Frag6(4)) * VarA))
            ElseIf (TempCelcius > 5 And TempCelcius < 10) Then
                VarB = (Frag5(4) - (((Frag5(4) - Frag6(4)) * VarA))) - (Frag5(5) - (((Frag5(5) - Frag6(5)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - 5) / 5)
                TakeoffFactor = (Frag5(4) - (((Frag5(4) - Frag6(4)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = 10) Then
                TakeoffFactor = Frag5(5) - (((Frag5(5) - Frag6(5)) * VarA))
            ElseIf (TempCelcius > 10 And TempCelcius < 15) Then
                VarB = (Frag5(5) - (((Frag5(5) - Frag6(5)) * VarA))) - (Frag5(6) - (((Frag5(6) - Frag6(6)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - 10) / 5)
                TakeoffFactor = (Frag5(5) - (((Frag5(5) - Frag6(5)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = 15) Then
                TakeoffFactor = Frag5(6) - (((Frag5(6) - Frag6(6)) * VarA))
            ElseIf (TempCelcius > 15 And TempCelcius < 20) Then
                VarB = (Frag5(6) - (((Frag5(6) - Frag6(6)) * VarA))) - (Frag5(7) - (((Frag5(7) - Frag6(7)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - 15) / 5)
                TakeoffFactor = (Frag5(6) - (((Frag5(6) - Frag6(6)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = 20) Then
                TakeoffFactor = Frag5(7) - (((Frag5(7) - Frag6(7)) * VarA))
            ElseIf (TempCelcius > 20 And TempCelcius < 25) Then
                ' At 7500 the 20 column is 4.205 and the 25 column is 3.89 + 0.77 * 0.75 = 4.4675,
                ' so VarB is -0.2625.
                VarB = (Frag5(7) - (((Frag5(7) - Frag6(7)) * VarA))) - (Frag5(8) - (((Frag5(8) - Frag6(8)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - 20) / 5)
                ' For 22, VarC = 0.4 and the result is 4.205 + 0.105 = 4.31.
                TakeoffFactor = (Frag5(7) - (((Frag5(7) - Frag6(7)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = 25) Then
                TakeoffFactor = Frag5(8) - (((Frag5(8) - Frag6(8)) * VarA))
            ElseIf (TempCelcius > 25 And TempCelcius < 30) Then
                VarB = (Frag5(8) - (((Frag5(8) - Frag6(8)) * VarA))) - (Frag5(9) - (((Frag5(9) - Frag6(9)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - 25) / 5)
                TakeoffFactor = (Frag5(8) - (((Frag5(8) - Frag6(8)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = 30) Then
                TakeoffFactor = Frag5(9) - (((Frag5(9) - Frag6(9)) * VarA))
            ElseIf (TempCelcius > 30 And TempCelcius < 35) Then
                VarB = (Frag5(9) - (((Frag5(9) - Frag6(9)) * VarA))) - (Frag5(10) - (((Frag5(10) - Frag6(10)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - 30) / 5)
                TakeoffFactor = (Frag5(9) - (((Frag5(9) - Frag6(9)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = 35) Then
                TakeoffFactor = Frag5(10) - (((Frag5(10) - Frag6(10)) * VarA))
            ElseIf (TempCelcius > 35 And TempCelcius < 40) Then
                VarB = (Frag5(10) - (((Frag5(10) - Frag6(10)) * VarA))) - (Frag5(11) - (((Frag5(11) - Frag6(11)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - 35) / 5)
                TakeoffFactor = (Frag5(10) - (((Frag5(10) - Frag6(10)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = 40) Then
                ' At 7000 and 40 the result is (4.83 + 5.85) / 2 = 5.34.
                TakeoffFactor = Frag5(11) - (((Frag5(11) - Frag6(11)) * VarA))
            ElseIf (TempCelcius > 40 And TempCelcius < 45) Then
                VarB = (Frag5(11) - (((Frag5(11) - Frag6(11)) * VarA))) - (Frag5(12) - (((Frag5(12) - Frag6(12)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - 40) / 5)
                TakeoffFactor = (Frag5(11) - (((Frag5(11) - Frag6(11)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = 45) Then
                ' At 7000 and 45 the result is (5.25 + 6.38) / 2 = 5.815.
                TakeoffFactor = Frag5(12) - (((Frag5(12) - Frag6(12)) * VarA))
            ElseIf (TempCelcius > 45 And TempCelcius < 50) Then
                VarB = (Frag5(12) - (((Frag5(12) - Frag6(12)) * VarA))) - (Frag5(13) - (((Frag5(13) - Frag6(13)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - 45) / 5)
                TakeoffFactor = (Frag5(12) - (((Frag5(12) - Frag6(12)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = 50) Then
                ' At 7000 and 50 the result is 6.425, which uses the largest entry in the chart as
                ' its upper corner.
                TakeoffFactor = Frag5(13) - (((Frag5(13) - Frag6(13)) * VarA))
            End If
        ElseIf (PressureAlt = 8000) Then
            ' On the exact 8000 row only temperature is interpolated, within Frag6.
            If (TempCelcius = -40) Then
                ' At exactly 8000 and -40 the unscaled value is 3.15.
                TakeoffFactor = Frag6(0)
            ElseIf (TempCelcius > -40 And TempCelcius < -10) Then
                VarB = Convert.ToDouble((TempCelcius - -40) / 30)
                ' For -25, VarB = 0.5 and the result is 3.15 + 0.11 * 0.5 = 3.205.
                TakeoffFactor = Frag6(0) - ((Frag6(0) - Frag6(1)) * VarB)
            ElseIf (TempCelcius = -10) Then
                TakeoffFactor = Frag6(1)
            ElseIf (TempCelcius > -10 And TempCelcius < -5) Then
                VarB = Convert.ToDouble((TempCelcius - -10) / 5)
                TakeoffFactor = Frag6(1) - ((Frag6(1) - Frag6(2)) * VarB)
            ElseIf (TempCelcius = -5) Then
                TakeoffFactor = Frag6(2)
            ElseIf (TempCelcius > -5 And TempCelcius < 0) Then
                VarB = Convert.ToDouble((TempCelcius - -5) / 5)
                TakeoffFactor = Frag6(2) - ((Frag6(2) - Frag6(3)) * VarB)
            ElseIf (TempCelcius = 0) Then
                TakeoffFactor = Frag6(3)
            ElseIf (TempCelcius > 0 And TempCelcius < 5) Then
                VarB = Convert.ToDouble((TempCelcius - 0) / 5)
                ' For 4, VarB = 0.8 and the result is 3.49 + 0.17 * 0.8 = 3.626.
                TakeoffFactor = Frag6(3) - ((Frag6(3) - Frag6(4)) * VarB)
            ElseIf (TempCelcius = 5) Then
                TakeoffFactor = Frag6(4)
            ElseIf (TempCelcius > 5 And TempCelcius < 10) Then
                VarB = Convert.ToDouble((TempCelcius - 5) / 5)
                TakeoffFactor = Frag6(4) - ((Frag6(4) - Frag6(5)) * VarB)
            ElseIf (TempCelcius = 10) Then
                TakeoffFactor = Frag6(5)
            ElseIf (TempCelcius > 10 And TempCelcius < 15) Then
                VarB = Convert.ToDouble((TempCelcius - 10) / 5)
                TakeoffFactor = Frag6(5) - ((Frag6(5) - Frag6(6)) * VarB)
            ElseIf (TempCelcius = 15) Then
                TakeoffFactor = Frag6(6)
            ElseIf (TempCelcius > 15 And TempCelcius < 20) Then
                VarB = Convert.ToDouble((TempCelcius - 15) / 5)
                ' For 17, VarB = 0.4 and the result is 4.1 + 0.29 * 0.4 = 4.216.
                TakeoffFactor = Frag6(6) - ((Frag6(6) - Frag6(7)) * VarB)
            ElseIf (TempCelcius = 20) Then
                TakeoffFactor = Frag6(7)
            ElseIf (TempCelcius > 20 And TempCelcius < 25) Then
                VarB = Convert.ToDouble((TempCelcius - 20) / 5)
                TakeoffFactor = Frag6(7) - ((Frag6(7) - Frag6(8)) * VarB)
            ElseIf (TempCelcius = 25) Then
                TakeoffFactor = Frag6(8)
            ElseIf (TempCelcius > 25 And TempCelcius < 30) Then
                VarB = Convert.ToDouble((TempCelcius - 25) / 5)
                TakeoffFactor = Frag6(8) - ((Frag6(8) - Frag6(9)) * VarB)
            ElseIf (TempCelcius = 30) Then
                TakeoffFactor = Frag6(9)
            ElseIf (TempCelcius > 30 And TempCelcius < 35) Then
                VarB = Convert.ToDouble((TempCelcius - 30) / 5)
                ' For 30.5, VarB = 0.1 and the result is 5.01 + 0.39 * 0.1 = 5.049.
                TakeoffFactor = Frag6(9) - ((Frag6(9) - Frag6(10)) * VarB)
            ElseIf (TempCelcius = 35) Then
                TakeoffFactor = Frag6(10)
            ElseIf (TempCelcius > 35 And TempCelcius < 40) Then
                VarB = Convert.ToDouble((TempCelcius - 35) / 5)
                TakeoffFactor = Frag6(10) - ((Frag6(10) - Frag6(11)) * VarB)
            ElseIf (TempCelcius = 40) Then
                TakeoffFactor = Frag6(11)
            ElseIf (TempCelcius > 40 And TempCelcius < 45) Then
                VarB = Convert.ToDouble((TempCelcius - 40) / 5)
                TakeoffFactor = Frag6(11) - ((Frag6(11) - Frag6(12)) * VarB)
            ElseIf (TempCelcius = 45) Then
                TakeoffFactor = Frag6(12)
            ElseIf (TempCelcius > 45 And TempCelcius < 50) Then
                VarB = Convert.ToDouble((TempCelcius - 45) / 5)
                ' For 46, VarB = 0.2 and the result is 6.38 + 0.67 * 0.2 = 6.514.
                TakeoffFactor = Frag6(12) - ((Frag6(12) - Frag6(13)) * VarB)
            ElseIf (TempCelcius = 50) Then
                ' At exactly 8000 and 50 the unscaled value is 7.05, the highest value the
                ' function returns for SolderaFactor 1.
                TakeoffFactor = Frag6(13)
            End If
        ElseIf (PressureAlt > 8000 And PressureAlt < 10000) Then
            ' The 8000..10000 band is the top band, and its upper row is Frag7. VarA =
            ' (PressureAlt - 8000) / 2000. Example: 9000 gives 0.5.
            VarA = Convert.ToDouble((PressureAlt - 8000) / 2000)
            If (TempCelcius = -40) Then
                ' At 9000 and -40 the result is (3.15 + 3.61) / 2 = 3.38.
                TakeoffFactor = Frag6(0) - (((Frag6(0) - Frag7(0)) * VarA))
            ElseIf (TempCelcius > -40 And TempCelcius < -10) Then
                ' At 9000 the -40 column is 3.38 and the -10 column is (3.26 + 3.73) / 2 = 3.495,
                ' so VarB is -0.115.
                VarB = (Frag6(0) - (((Frag6(0) - Frag7(0)) * VarA))) - (Frag6(1) - (((Frag6(1) - Frag7(1)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - -40) / 30)
                ' For -25, VarC = 0.5 and the result is 3.38 + 0.0575 = 3.4375.
                TakeoffFactor = (Frag6(0) - (((Frag6(0) - Frag7(0)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = -10) Then
                TakeoffFactor = Frag6(1) - (((Frag6(1) - Frag7(1)) * VarA))
            ElseIf (TempCelcius > -10 And TempCelcius < -5) Then
                VarB = (Frag6(1) - (((Frag6(1) - Frag7(1)) * VarA))) - (Frag6(2) - (((Frag6(2) - Frag7(2)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - -10) / 5)
                TakeoffFactor = (Frag6(1) - (((Frag6(1) - Frag7(1)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = -5) Then
                TakeoffFactor = Frag6(2) - (((Frag6(2) - Frag7(2)) * VarA))
            ElseIf (TempCelcius > -5 And TempCelcius < 0) Then
                VarB = (Frag6(2) - (((Frag6(2) - Frag7(2)) * VarA))) - (Frag6(3) - (((Frag6(3) - Frag7(3)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - -5) / 5)
                TakeoffFactor = (Frag6(2) - (((Frag6(2) - Frag7(2)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = 0) Then
                TakeoffFactor = Frag6(3) - (((Frag6(3) - Frag7(3)) * VarA))
            ElseIf (TempCelcius > 0 And TempCelcius < 5) Then
                VarB = (Frag6(3) - (((Frag6(3) - Frag7(3)) * VarA))) - (Frag6(4) - (((Frag6(4) - Frag7(4)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - 0) / 5)
                TakeoffFactor = (Frag6(3) - (((Frag6(3) - Frag7(3)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = 5) Then
                TakeoffFactor = Frag6(4) - (((Frag6(4) - Frag7(4)) * VarA))
            ElseIf (TempCelcius > 5 And TempCelcius < 10) Then
                VarB = (Frag6(4) - (((Frag6(4) - Frag7(4)) * VarA))) - (Frag6(5) - (((Frag6(5) - Frag7(5)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - 5) / 5)
                TakeoffFactor = (Frag6(4) - (((Frag6(4) - Frag7(4)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = 10) Then
                TakeoffFactor = Frag6(5) - (((Frag6(5) - Frag7(5)) * VarA))
            ElseIf (TempCelcius > 10 And TempCelcius < 15) Then
                ' At 8500 VarA is 0.25. The 10 column blends to 4.0575 and the 15 column to 4.27,
                ' so VarB is -0.2125.
                VarB = (Frag6(5) - (((Frag6(5) - Frag7(5)) * VarA))) - (Frag6(6) - (((Frag6(6) - Frag7(6)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - 10) / 5)
                ' For 14, VarC = 0.8 and the result is 4.0575 + 0.17 = 4.2275.
                TakeoffFactor = (Frag6(5) - (((Frag6(5) - Frag7(5)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = 15) Then
                TakeoffFactor = Frag6(6) - (((Frag6(6) - Frag7(6)) * VarA))
            ElseIf (TempCelcius > 15 And TempCelcius < 20) Then
                VarB = (Frag6(6) - (((Frag6(6) - Frag7(6)) * VarA))) - (Frag6(7) - (((Frag6(7) - Frag7(7)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - 15) / 5)
                TakeoffFactor = (Frag6(6) - (((Frag6(6) - Frag7(6)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = 20) Then
                TakeoffFactor = Frag6(7) - (((Frag6(7) - Frag7(7)) * VarA))
            ElseIf (TempCelcius > 20 And TempCelcius < 25) Then
                VarB = (Frag6(7) - (((Frag6(7) - Frag7(7)) * VarA))) - (Frag6(8) - (((Frag6(8) - Frag7(8)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - 20) / 5)
                TakeoffFactor = (Frag6(7) - (((Frag6(7) - Frag7(7)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = 25) Then
                TakeoffFactor = Frag6(8) - (((Frag6(8) - Frag7(8)) * VarA))
            ElseIf (TempCelcius > 25 And TempCelcius < 30) Then
                VarB = (Frag6(8) - (((Frag6(8) - Frag7(8)) * VarA))) - (Frag6(9) - (((Frag6(9) - Frag7(9)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - 25) / 5)
                TakeoffFactor = (Frag6(8) - (((Frag6(8) - Frag7(8)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = 30) Then
                TakeoffFactor = Frag6(9) - (((Frag6(9) - Frag7(9)) * VarA))
            ElseIf (TempCelcius > 30 And TempCelcius < 35) Then
                VarB = (Frag6(9) - (((Frag6(9) - Frag7(9)) * VarA))) - (Frag6(10) - (((Frag6(10) - Frag7(10)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - 30) / 5)
                TakeoffFactor = (Frag6(9) - (((Frag6(9) - Frag7(9)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = 35) Then
                ' At 9000 and 35 the result is (5.4 + 6.32) / 2 = 5.86.
                TakeoffFactor = Frag6(10) - (((Frag6(10) - Frag7(10)) * VarA))
            ElseIf (TempCelcius > 35 And TempCelcius < 40) Then
                VarB = (Frag6(10) - (((Frag6(10) - Frag7(10)) * VarA))) - (Frag6(11) - (((Frag6(11) - Frag7(11)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - 35) / 5)
                TakeoffFactor = (Frag6(10) - (((Frag6(10) - Frag7(10)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = 40) Then
                ' At 9000 and 40 the result is (5.85 + 6.87) / 2 = 6.36.
                TakeoffFactor = Frag6(11) - (((Frag6(11) - Frag7(11)) * VarA))
            ElseIf (TempCelcius > 40 And TempCelcius < 45) Then
                ' At 9000 the 40 column is 6.36 and the 45 column is 6.625, so VarB is -0.265.
                VarB = (Frag6(11) - (((Frag6(11) - Frag7(11)) * VarA))) - (Frag6(12) - (((Frag6(12) - Frag7(12)) * VarA)))
                VarC = Convert.ToDouble((TempCelcius - 40) / 5)
                ' For 42, VarC = 0.4 and the result is 6.36 + 0.106 = 6.466.
                TakeoffFactor = (Frag6(11) - (((Frag6(11) - Frag7(11)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = 45) Then
                TakeoffFactor = Frag6(12) - (((Frag6(12) - Frag7(12)) * VarA))
            ElseIf (TempCelcius > 45 And TempCelcius < 50) Then
                ' Example at 9000 and 47.5: the 45 column gives 6.38 - (6.38 - 6.87) * 0.5 =
                ' 6.625 and the 50 column gives 7.05 - (7.05 - 6.87) * 0.5 = 6.96, so VarB =
                ' -0.335.
                VarB = (Frag6(12) - (((Frag6(12) - Frag7(12)) * VarA))) - (Frag6(13) - (((Frag6(13) - Frag7(13)) * VarA)))
                ' For 47.5: (47.5 - 45) / 5 = 0.5.
                VarC = Convert.ToDouble((TempCelcius - 45) / 5)
                ' 6.625 - (-0.335 * 0.5) = 6.7925 for the example.
                TakeoffFactor = (Frag6(12) - (((Frag6(12) - Frag7(12)) * VarA))) - ((VarB) * VarC)
            ElseIf (TempCelcius = 50) Then
                ' Here Frag6(13) - Frag7(13) is +0.18, so on this column the result falls as
                ' altitude rises. At 9500 it gives 7.05 - 0.18 * 0.75 = 6.915. On column 0 the
                ' difference is negative and the result rises instead.
                TakeoffFactor = Frag6(13) - (((Frag6(13) - Frag7(13)) * VarA))
            End If
        ElseIf (PressureAlt = 10000) Then
            ' On the exact 10000 row only temperature is interpolated, within Frag7. This is
            ' the last altitude branch, so anything above 10000 matches nothing and returns 0.
            If (TempCelcius = -40) Then
                ' At exactly 10000 and -40 the unscaled value is 3.61.
                TakeoffFactor = Frag7(0)
            ElseIf (TempCelcius > -40 And TempCelcius < -10) Then
                VarB = Convert.ToDouble((TempCelcius - -40) / 30)
                ' For -28, VarB = 12 / 30 = 0.4 and the result is 3.61 + 0.12 * 0.4 = 3.658.
                TakeoffFactor = Frag7(0) - ((Frag7(0) - Frag7(1)) * VarB)
            ElseIf (TempCelcius = -10) Then
                TakeoffFactor = Frag7(1)
            ElseIf (TempCelcius > -10 And TempCelcius < -5) Then
                VarB = Convert.ToDouble((TempCelcius - -10) / 5)
                TakeoffFactor = Frag7(1) - ((Frag7(1) - Frag7(2)) * VarB)
            ElseIf (TempCelcius = -5) Then
                TakeoffFactor = Frag7(2)
            ElseIf (TempCelcius > -5 And TempCelcius < 0) Then
                VarB = Convert.ToDouble((TempCelcius - -5) / 5)
                TakeoffFactor = Frag7(2) - ((Frag7(2) - Frag7(3)) * VarB)
            ElseIf (TempCelcius = 0) Then
                TakeoffFactor = Frag7(3)
            ElseIf (TempCelcius > 0 And TempCelcius < 5) Then
                VarB = Convert.ToDouble((TempCelcius - 0) / 5)
                ' For 1, VarB = 0.2 and the result is 4.05 + 0.22 * 0.2 = 4.094.
                TakeoffFactor = Frag7(3) - ((Frag7(3) - Frag7(4)) * VarB)
            ElseIf (TempCelcius = 5) Then
                TakeoffFactor = Frag7(4)
            ElseIf (TempCelcius > 5 And TempCelcius < 10) Then
                VarB = Convert.ToDouble((TempCelcius - 5) / 5)
                TakeoffFactor = Frag7(4) - ((Frag7(4) - Frag7(5)) * VarB)
            ElseIf (TempCelcius = 10) Then
                TakeoffFactor = Frag7(5)
            ElseIf (TempCelcius > 10 And TempCelcius < 15) Then
                VarB = Convert.ToDouble((TempCelcius - 10) / 5)
                ' For 12, VarB = 0.4 and the result is 4.56 + 0.22 * 0.4 = 4.648.
                TakeoffFactor = Frag7(5) - ((Frag7(5) - Frag7(6)) * VarB)
            ElseIf (TempCelcius = 15) Then
                TakeoffFactor = Frag7(6)
            ElseIf (TempCelcius > 15 And TempCelcius < 20) Then
                VarB = Convert.ToDouble((TempCelcius - 15) / 5)
                TakeoffFactor = Frag7(6) - ((Frag7(6) - Frag7(7)) * VarB)
            ElseIf (TempCelcius = 20) Then
                TakeoffFactor = Frag7(7)
            ElseIf (TempCelcius > 20 And TempCelcius < 25) Then
                VarB = Convert.ToDouble((TempCelcius - 20) / 5)
                TakeoffFactor = Frag7(7) - ((Frag7(7) - Frag7(8)) * VarB)
            ElseIf (TempCelcius = 25) Then
                TakeoffFactor = Frag7(8)
            ElseIf (TempCelcius > 25 And TempCelcius < 30) Then
                VarB = Convert.ToDouble((TempCelcius - 25) / 5)
                ' For 27, VarB = 0.4 and the result is 5.43 + 0.42 * 0.4 = 5.598.
                TakeoffFactor = Frag7(8) - ((Frag7(8) - Frag7(9)) * VarB)
            ElseIf (TempCelcius = 30) Then
                TakeoffFactor = Frag7(9)
            ElseIf (TempCelcius > 30 And TempCelcius < 35) Then
                VarB = Convert.ToDouble((TempCelcius - 30) / 5)
                TakeoffFactor = Frag7(9) - ((Frag7(9) - Frag7(10)) * VarB)
            ElseIf (TempCelcius = 35) Then
                TakeoffFactor = Frag7(10)
            ElseIf (TempCelcius > 35 And TempCelcius < 40) Then
                VarB = Convert.ToDouble((TempCelcius - 35) / 5)
                ' For 38, VarB = 0.6 and the result is 6.32 + 0.55 * 0.6 = 6.65.
                TakeoffFactor = Frag7(10) - ((Frag7(10) - Frag7(11)) * VarB)
            ElseIf (TempCelcius = 40) Then
                TakeoffFactor = Frag7(11)
            ElseIf (TempCelcius > 40 And TempCelcius < 45) Then
                VarB = Convert.ToDouble((TempCelcius - 40) / 5)
                ' Frag7(11) - Frag7(12) is 0, so any VarB here gives 6.87.
                TakeoffFactor = Frag7(11) - ((Frag7(11) - Frag7(12)) * VarB)
            ElseIf (TempCelcius = 45) Then
                TakeoffFactor = Frag7(12)
            ElseIf (TempCelcius > 45 And TempCelcius < 50) Then
                VarB = Convert.ToDouble((TempCelcius - 45) / 5)
                ' The difference of Frag7(12) and Frag7(13) is also 0, so 45..50 on the top row
                ' returns 6.87 for any VarB.
                TakeoffFactor = Frag7(12) - ((Frag7(12) - Frag7(13)) * VarB)
            ElseIf (TempCelcius = 50) Then
                ' At exactly 10000 and 50 the unscaled value is 6.87, the same as at 40 and 45 on
                ' this row.
                TakeoffFactor = Frag7(13)
            End If
        End If

        ' The chart value is scaled here by SolderaFactor. A factor of 1 leaves it unchanged, and
        ' 0.95 applied to 2.0 gives 1.9. An off-chart 0 stays 0 for any finite factor, and a
        ' NaN SolderaFactor gives NaN through Double arithmetic.
        If (SolderaFactor = 1) Then
            ' The multiplication comes after the whole branch chain, so exact, single-axis and
            ' bilinear results are all scaled in the same way. With a factor of 1, the 2.41 at
            ' 1000 and 20 C stays 2.41.
            TakeoffFactor = (TakeoffFactor * SolderaFactor)
        Else
            ' Any other factor scales the chart value in proportion. For example, 2.41 with 1.1
            ' gives 2.651, and a negative factor gives a negative result.
            TakeoffFactor = (TakeoffFactor * SolderaFactor)
        End If

        ' The result is the interpolated chart value times SolderaFactor. It is never written back
        ' into the tables, so repeated calls with the same inputs return the same value.
        Return TakeoffFactor

    End Function

End Class
