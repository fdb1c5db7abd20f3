Partial Public Class clsPW220

    ''' <summary>
    ''' Looks up a chart factor by linear interpolation over pressure altitude and temperature, then
    ''' multiplies it by SolderaFactor. Exact chart altitudes use one row of the table. Altitudes
    ''' strictly between two chart altitudes blend the two rows at both neighbouring temperature
    ''' columns, then blend across temperature (bilinear). Fractional Decimal inputs such as 1234.5
    ''' ft or 12.5 °C are handled. Inputs off the chart return 0.
    ''' </summary>
    Public Function TakeoffFactor(ByVal PressureAlt As Decimal, ByVal TempCelcius As Decimal, ByVal SolderaFactor As Double) As Double

        ' Val starts at 0. It stays 0 when PressureAlt is outside -2000 to 10000 or TempCelcius is
        ' outside -40 to 50, because no branch matches. The function then returns 0 instead of
        ' clamping to the chart edge.
        Dim Val As Double
        ' Percentage holds a fraction from 0 to 1, not a value out of 100. In the bands between
        ' two chart altitudes it first holds the altitude fraction and is then reused for the
        ' temperature fraction, so the order of steps in those branches matters.
        Dim Percentage As Double
        ' Seven rows of 14 entries each, indexed 0 to 13 by temperature column. Index 0 is -40 °C,
        ' index 1 is -10 °C, and from there each index adds 5 °C (index k is -15 + 5k for k from 1
        ' to 13). The arrays are locals filled on every call, so nothing is shared or kept between
        ' calls.
        Dim NegVal(0 To 13), NegCold(0 To 13), ZeroVal(0 To 13), PosColdVal(0 To 13), PosVal(0 To 13), PosHotVal(0 To 13), PosHotterVal(0 To 13) As Double

        ' NegVal is the row read when PressureAlt is -2000, the lowest chart altitude. Every row
        ' must keep the same 14-column temperature order, because all branches index the rows by
        ' position.
        NegVal(0) = 1.23  '-40 Degrees
        ' Index 1 sits 30 degrees above index 0, while every later pair of neighbours is 5 degrees
        ' apart. Inserting a column such as -20 °C would therefore need new branches and new
        ' divisors in every temperature chain, not just a new entry here.
        NegVal(1) = 1.39  '-10 Degrees
        NegVal(2) = 1.41  '-5  Degrees
        NegVal(3) = 1.45  '0   Degrees
        NegVal(4) = 1.5   '5   Degrees
        NegVal(5) = 1.58  '10  Degrees
        ' Values rise along every row and down every column of the seven tables. Because of that,
        ' the blended result never falls as altitude or temperature rises inside the chart. An
        ' edited entry that breaks this order makes the returned factor dip between neighbouring
        ' chart points.
        NegVal(6) = 1.64  '15  Degrees
        NegVal(7) = 1.72  '20  Degrees
        NegVal(8) = 1.81  '25  Degrees
        NegVal(9) = 1.9   '30  Degrees
        NegVal(10) = 2.0  '35  Degrees
        NegVal(11) = 2.1  '40  Degrees
        NegVal(12) = 2.22 '45  Degrees
        ' The 45 to 50 °C interval reads indexes 12 and 13 of whichever rows apply, so the last
        ' entry of every row must be the 50 °C value and the upper bound of 13 must not shrink.
        NegVal(13) = 2.35 '50  Degrees

        ' NegCold is the row read at exactly 0 ft. It is the upper row for the band below 0 ft and
        ' the lower row for the band above.
        NegCold(0) = 1.43  '-40 Degrees
        ' In the band below 0 ft the -10 °C column blends NegVal(1) toward this entry. At -1000 ft
        ' that is 1.39 + (1.61 - 1.39) * 0.5 = 1.5.
        NegCold(1) = 1.61  '-10 Degrees
        NegCold(2) = 1.64  '-5  Degrees
        NegCold(3) = 1.69  '0   Degrees
        NegCold(4) = 1.75  '5   Degrees
        NegCold(5) = 1.82  '10  Degrees
        NegCold(6) = 1.91  '15  Degrees
        NegCold(7) = 2.01  '20  Degrees
        NegCold(8) = 2.12  '25  Degrees
        NegCold(9) = 2.23  '30  Degrees
        NegCold(10) = 2.34 '35  Degrees
        NegCold(11) = 2.45 '40  Degrees
        NegCold(12) = 2.61 '45  Degrees
        ' This is the top-right corner of the band below 0 ft. At -1000 ft and 50 °C the blend is
        ' 2.35 + (2.78 - 2.35) * 0.5 = 2.565.
        NegCold(13) = 2.78 '50  Degrees

        ' ZeroVal is the row read at exactly 2000 ft.
        ZeroVal(0) = 1.68  '-40 Degrees
        ' The band above 0 ft pairs each NegCold entry with the ZeroVal entry at the same index.
        ' At 2500 ft this row is no longer used; at 1000 ft and -10 °C the pair gives 1.61 + (1.87
        ' - 1.61) * 0.5 = 1.74.
        ZeroVal(1) = 1.87  '-10 Degrees
        ZeroVal(2) = 1.9   '-5  Degrees
        ZeroVal(3) = 1.95  '0   Degrees
        ZeroVal(4) = 2.04  '5   Degrees
        ZeroVal(5) = 2.12  '10  Degrees
        ZeroVal(6) = 2.23  '15  Degrees
        ZeroVal(7) = 2.35  '20  Degrees
        ZeroVal(8) = 2.48  '25  Degrees
        ZeroVal(9) = 2.61  '30  Degrees
        ZeroVal(10) = 2.74 '35  Degrees
        ZeroVal(11) = 2.89 '40  Degrees
        ZeroVal(12) = 3.09 '45  Degrees
        ' At 1000 ft and 50 °C this entry and NegCold(13) give 2.78 + (3.29 - 2.78) * 0.5 = 3.035.
        ZeroVal(13) = 3.29 '50  Degrees

        ' PosColdVal is the row read at exactly 4000 ft.
        PosColdVal(0) = 1.93  '-40 Degrees
        ' ZeroVal and PosColdVal meet in the 2000 to 4000 ft band. At 2500 ft and -10 °C this
        ' entry contributes 1.87 + (2.18 - 1.87) * 0.25 = 1.9475.
        PosColdVal(1) = 2.18  '-10 Degrees
        PosColdVal(2) = 2.2   '-5  Degrees
        PosColdVal(3) = 2.26  '0   Degrees
        PosColdVal(4) = 2.36  '5   Degrees
        PosColdVal(5) = 2.49  '10  Degrees
        PosColdVal(6) = 2.61  '15  Degrees
        PosColdVal(7) = 2.75  '20  Degrees
        PosColdVal(8) = 2.9   '25  Degrees
        PosColdVal(9) = 3.09  '30  Degrees
        PosColdVal(10) = 3.21 '35  Degrees
        PosColdVal(11) = 3.4  '40  Degrees
        PosColdVal(12) = 3.64 '45  Degrees
        ' At 3000 ft and 50 °C: 3.29 + (3.9 - 3.29) * 0.5 = 3.595.
        PosColdVal(13) = 3.9  '50  Degrees

        ' PosVal is the row read at exactly 6000 ft.
        PosVal(0) = 2.26  '-40 Degrees
        ' In the 4000 to 6000 ft band this entry is the upper row at -10 °C. At 5000 ft that gives
        ' 2.18 + (2.53 - 2.18) * 0.5 = 2.355.
        PosVal(1) = 2.53  '-10 Degrees
        PosVal(2) = 2.58  '-5  Degrees
        PosVal(3) = 2.64  '0   Degrees
        PosVal(4) = 2.77  '5   Degrees
        PosVal(5) = 2.91  '10  Degrees
        PosVal(6) = 3.07  '15  Degrees
        PosVal(7) = 3.22  '20  Degrees
        PosVal(8) = 3.41  '25  Degrees
        PosVal(9) = 3.6   '30  Degrees
        PosVal(10) = 3.8  '35  Degrees
        PosVal(11) = 4.04 '40  Degrees
        PosVal(12) = 4.34 '45  Degrees
        ' At 5000 ft and 50 °C: 3.9 + (4.65 - 3.9) * 0.5 = 4.275.
        PosVal(13) = 4.65 '50  Degrees

        ' PosHotVal is the row read at exactly 8000 ft.
        PosHotVal(0) = 2.64  '-40 Degrees
        ' At 7000 ft and -10 °C: 2.53 + (2.96 - 2.53) * 0.5 = 2.745.
        PosHotVal(1) = 2.96  '-10 Degrees
        PosHotVal(2) = 3.01  '-5  Degrees
        PosHotVal(3) = 3.09  '0   Degrees
        PosHotVal(4) = 3.24  '5   Degrees
        PosHotVal(5) = 3.42  '10  Degrees
        PosHotVal(6) = 3.61  '15  Degrees
        PosHotVal(7) = 3.8   '20  Degrees
        PosHotVal(8) = 4.03  '25  Degrees
        PosHotVal(9) = 4.25  '30  Degrees
        PosHotVal(10) = 4.5  '35  Degrees
        PosHotVal(11) = 4.8  '40  Degrees
        PosHotVal(12) = 5.18 '45  Degrees
        ' This entry is the upper row of the 6000 to 8000 ft band, the whole row at 8000 ft and
        ' the lower row of the highest band. An edit here therefore changes results at 50 °C and
        ' in the 45 to 50 °C interval everywhere from 6000 to 10000 ft.
        PosHotVal(13) = 5.57 '50  Degrees

        ' PosHotterVal is the row read at exactly 10000 ft, the highest chart altitude.
        PosHotterVal(0) = 3.1  '-40 Degrees
        ' At 9000 ft and -10 °C: 2.96 + (3.48 - 2.96) * 0.5 = 3.22.
        PosHotterVal(1) = 3.48  '-10 Degrees
        PosHotterVal(2) = 3.53  '-5 Degrees
        PosHotterVal(3) = 3.63  '0 Degrees
        PosHotterVal(4) = 3.82  '5 Degrees
        PosHotterVal(5) = 4.05  '10 Degrees
        PosHotterVal(6) = 4.28  '15 Degrees
        PosHotterVal(7) = 4.5  '20 Degrees
        PosHotterVal(8) = 4.77  '25 Degrees
        PosHotterVal(9) = 5.05  '30 Degrees
        PosHotterVal(10) = 5.36  '35 Degrees
        PosHotterVal(11) = 5.74  '40 Degrees
        PosHotterVal(12) = 6.2  '45 Degrees
        ' At 9000 ft and 50 °C: 5.57 + (6.8 - 5.57) * 0.5 = 6.185. No band reads a row above this
        ' one.
        PosHotterVal(13) = 6.8  '50 Degrees

        ' Each exact chart altitude (-2000, 0, 2000 ... 10000) has its own equality branch, and
        ' each 2000 ft band between them is tested with strict < and >. Without the equality
        ' branches, altitudes exactly on a chart line would match nothing and return 0. The result
        ' is continuous across band edges: as the altitude fraction reaches 1, the blend equals
        ' the next row exactly.
        If PressureAlt = -2000 Then
            ' The same temperature pattern repeats in every altitude branch. An equality test for
            ' each chart column is followed by a strict open interval up to the next column, so
            ' every value from -40 to 50 matches exactly one branch.
            If TempCelcius = -40 Then
                ' Decimal comparison is exact, so -40.0 lands here and returns 1.23 with no
                ' arithmetic. A value such as -39.99 goes to the open interval that follows
                ' instead, where the fraction is 0.01 / 30 and the result is just above 1.23,
                ' about 1.23005.
                Val = NegVal(0)
            ElseIf TempCelcius > -40 And TempCelcius < -10 Then
                ' The first interval spans 30 degrees, not 5, so its divisor is 30. For example,
                ' -25 °C gives (-25 + 40) / 30 = 0.5. Using 5 here would push the fraction far
                ' above 1 and extrapolate.
                Percentage = (TempCelcius - -40) / 30
                ' A - (A - B) * p equals A + (B - A) * p. It gives A at p = 0 and B at p = 1, so
                ' the result always lies between the two chart points. At -2000 ft and -25 °C:
                ' 1.23 + (1.39 - 1.23) * 0.5 = 1.31.
                Val = NegVal(0) - ((NegVal(0) - NegVal(1)) * Percentage)
            ElseIf TempCelcius = -10 Then
                ' The 30-degree interval and the 5-degree interval meet at -10 °C. Both would give
                ' 1.39 here, so the result does not jump at this column.
                Val = NegVal(1)
            ElseIf TempCelcius > -10 And TempCelcius < -5 Then
                ' From -10 °C upward every column is 5 degrees apart, so each fraction divides by
                ' 5. For -8 °C, (-8 + 10) / 5 = 0.4.
                Percentage = (TempCelcius - -10) / 5
                ' At -2000 ft and -8 °C: 1.39 + (1.41 - 1.39) * 0.4 = 1.398.
                Val = NegVal(1) - ((NegVal(1) - NegVal(2)) * Percentage)
            ElseIf TempCelcius = -5 Then
                ' Each exact-column branch returns the stored entry untouched, so a lookup at a
                ' chart point carries no rounding from the fraction arithmetic.
                Val = NegVal(2)
            ElseIf TempCelcius > -5 And TempCelcius < 0 Then
                Percentage = (TempCelcius - -5) / 5
                ' At -2 °C the fraction is (-2 + 5) / 5 = 0.6, giving 1.41 + 0.04 * 0.6 = 1.434.
                Val = NegVal(2) - ((NegVal(2) - NegVal(3)) * Percentage)
            ElseIf TempCelcius = 0 Then
                Val = NegVal(3)
            ElseIf TempCelcius > 0 And TempCelcius < 5 Then
                Percentage = (TempCelcius - 0) / 5
                ' Subtracting 0 keeps the same shape as the other intervals. At 2.5 °C the
                ' fraction is 0.5 and the result is 1.45 + 0.05 * 0.5 = 1.475.
                Val = NegVal(3) - ((NegVal(3) - NegVal(4)) * Percentage)
            ElseIf TempCelcius = 5 Then
                Val = NegVal(4)
            ElseIf TempCelcius > 5 And TempCelcius < 10 Then
                Percentage = (TempCelcius - 5) / 5
                ' At 7 °C the fraction is 0.4, so the result is 1.5 + 0.08 * 0.4 = 1.532.
                Val = NegVal(4) - ((NegVal(4) - NegVal(5)) * Percentage)
            ElseIf TempCelcius = 10 Then
                Val = NegVal(5)
            ElseIf TempCelcius > 10 And TempCelcius < 15 Then
                Percentage = (TempCelcius - 10) / 5
                ' A fractional input such as 12.5 °C gives a fraction of 0.5 and a result of 1.58
                ' + 0.06 * 0.5 = 1.61.
                Val = NegVal(5) - ((NegVal(5) - NegVal(6)) * Percentage)
            ElseIf TempCelcius = 15 Then
                Val = NegVal(6)
            ElseIf TempCelcius > 15 And TempCelcius < 20 Then
                Percentage = (TempCelcius - 15) / 5
                ' At 17 °C: 1.64 + 0.08 * 0.4 = 1.672.
                Val = NegVal(6) - ((NegVal(6) - NegVal(7)) * Percentage)
            ElseIf TempCelcius = 20 Then
                Val = NegVal(7)
            ElseIf TempCelcius > 20 And TempCelcius < 25 Then
                Percentage = (TempCelcius - 20) / 5
                ' At 22 °C: 1.72 + 0.09 * 0.4 = 1.756.
                Val = NegVal(7) - ((NegVal(7) - NegVal(8)) * Percentage)
            ElseIf TempCelcius = 25 Then
                Val = NegVal(8)
            ElseIf TempCelcius > 25 And TempCelcius < 30 Then
                Percentage = (TempCelcius - 25) / 5
                ' At 27.5 °C: 1.81 + 0.09 * 0.5 = 1.855.
                Val = NegVal(8) - ((NegVal(8) - NegVal(9)) * Percentage)
            ElseIf TempCelcius = 30 Then
                Val = NegVal(9)
            ElseIf TempCelcius > 30 And TempCelcius < 35 Then
                Percentage = (TempCelcius - 30) / 5
                ' At 33 °C the fraction is 0.6, so 1.9 + 0.1 * 0.6 = 1.96.
                Val = NegVal(9) - ((NegVal(9) - NegVal(10)) * Percentage)
            ElseIf TempCelcius = 35 Then
                Val = NegVal(10)
            ElseIf TempCelcius > 35 And TempCelcius < 40 Then
                Percentage = (TempCelcius - 35) / 5
                ' At 36 °C the fraction is 0.2, so 2.0 + 0.1 * 0.2 = 2.02.
                Val = NegVal(10) - ((NegVal(10) - NegVal(11)) * Percentage)
            ElseIf TempCelcius = 40 Then
                Val = NegVal(11)
            ElseIf TempCelcius > 40 And TempCelcius < 45 Then
                Percentage = (TempCelcius - 40) / 5
                ' At 41 °C: 2.1 + 0.12 * 0.2 = 2.124.
                Val = NegVal(11) - ((NegVal(11) - NegVal(12)) * Percentage)
            ElseIf TempCelcius = 45 Then
                Val = NegVal(12)
            ElseIf TempCelcius > 45 And TempCelcius < 50 Then
                Percentage = (TempCelcius - 45) / 5
                ' At 49 °C the fraction is 0.8, giving 2.22 + 0.13 * 0.8 = 2.324. Just below 50 °C
                ' the fraction nears 1 and the result nears NegVal(13).
                Val = NegVal(12) - ((NegVal(12) - NegVal(13)) * Percentage)
            ElseIf TempCelcius = 50 Then
                ' 50 °C is the last temperature that matches. At -2000 ft, 50.01 °C finds no
                ' branch and the function returns 0.
                Val = NegVal(13)
            End If
        ElseIf PressureAlt > -2000 And PressureAlt < 0 Then
            ' Val2 holds the altitude-blended value at the upper temperature column of the
            ' interval. It is only assigned in the open temperature intervals; at an exact chart
            ' temperature only Val is needed.
            Dim Val2 As Double
            ' Altitude fraction within the -2000 to 0 band. The band is 2000 ft wide, so -1000 ft
            ' gives (-1000 + 2000) / 2000 = 0.5 and -1500 ft gives 0.25.
            Percentage = (PressureAlt - -2000) / 2000
            ' The altitude fraction is set before the temperature test so every branch below can
            ' use it. If TempCelcius is off the chart, the fraction is computed but never used,
            ' and Val stays 0.
            If TempCelcius = -40 Then
                ' At an exact chart temperature only the altitude blend is needed. At -1000 ft and
                ' 0 °C: 1.45 + (1.69 - 1.45) * 0.5 = 1.57.
                Val = NegVal(0) - ((NegVal(0) - NegCold(0)) * Percentage)
            ElseIf TempCelcius > -40 And TempCelcius < -10 Then
                ' Step one blends the two altitude rows at the lower temperature column, using the
                ' altitude fraction still held in Percentage.
                Val = NegVal(0) - ((NegVal(0) - NegCold(0)) * Percentage)
                ' Step two does the same at the upper temperature column. It must also run before
                ' Percentage changes.
                Val2 = NegVal(1) - ((NegVal(1) - NegCold(1)) * Percentage)
                ' Percentage is overwritten with the temperature fraction only after both Val and
                ' Val2 have used the altitude fraction. If this line moved above either of them,
                ' the altitude blend would use the temperature fraction and give a wrong value
                ' with no error.
                Percentage = (TempCelcius - -40) / 30
                ' Final blend across temperature between the two altitude-blended values. The
                ' result lies within the range of the four surrounding chart points.
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = -10 Then
                ' At -1000 ft and -10 °C: 1.39 + (1.61 - 1.39) * 0.5 = 1.5.
                Val = NegVal(1) - ((NegVal(1) - NegCold(1)) * Percentage)
            ElseIf TempCelcius > -10 And TempCelcius < -5 Then
                ' Example at -1000 ft and -7 °C: Val = 1.5 and Val2 = 1.41 + (1.64 - 1.41) * 0.5 =
                ' 1.525.
                Val = NegVal(1) - ((NegVal(1) - NegCold(1)) * Percentage)
                Val2 = NegVal(2) - ((NegVal(2) - NegCold(2)) * Percentage)
                Percentage = (TempCelcius - -10) / 5
                ' In that example the temperature fraction is (-7 + 10) / 5 = 0.6, so the result
                ' is 1.5 + 0.025 * 0.6 = 1.515.
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = -5 Then
                ' At -500 ft the altitude fraction is 0.75, so -5 °C gives 1.41 + 0.23 * 0.75 =
                ' 1.5825.
                Val = NegVal(2) - ((NegVal(2) - NegCold(2)) * Percentage)
            ElseIf TempCelcius > -5 And TempCelcius < 0 Then
                ' Example at -500 ft and -1 °C: Val = 1.5825 and Val2 = 1.45 + 0.24 * 0.75 = 1.63.
                Val = NegVal(2) - ((NegVal(2) - NegCold(2)) * Percentage)
                Val2 = NegVal(3) - ((NegVal(3) - NegCold(3)) * Percentage)
                Percentage = (TempCelcius - -5) / 5
                ' Here the temperature fraction is 0.8, so the result is 1.5825 + 0.0475 * 0.8 =
                ' 1.6205.
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = 0 Then
                Val = NegVal(3) - ((NegVal(3) - NegCold(3)) * Percentage)
            ElseIf TempCelcius > 0 And TempCelcius < 5 Then
                ' Example at -1500 ft and 2 °C. The altitude fraction is 0.25, so Val = 1.45 +
                ' 0.24 * 0.25 = 1.51 and Val2 = 1.5 + 0.25 * 0.25 = 1.5625. The temperature
                ' fraction is 0.4, giving 1.51 + 0.0525 * 0.4 = 1.531.
                Val = NegVal(3) - ((NegVal(3) - NegCold(3)) * Percentage)
                Val2 = NegVal(4) - ((NegVal(4) - NegCold(4)) * Percentage)
                Percentage = (TempCelcius - 0) / 5
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = 5 Then
                ' At -500 ft and 5 °C: 1.5 + 0.25 * 0.75 = 1.6875. At -1000 ft the value is 1.625,
                ' the same value the interval below reaches as its temperature fraction nears 1.
                Val = NegVal(4) - ((NegVal(4) - NegCold(4)) * Percentage)
            ElseIf TempCelcius > 5 And TempCelcius < 10 Then
                ' Example at -1000 ft and 7.5 °C: Val = 1.625 and Val2 = 1.58 + 0.24 * 0.5 = 1.7.
                Val = NegVal(4) - ((NegVal(4) - NegCold(4)) * Percentage)
                Val2 = NegVal(5) - ((NegVal(5) - NegCold(5)) * Percentage)
                Percentage = (TempCelcius - 5) / 5
                ' A temperature fraction of 0.5 gives 1.625 + 0.075 * 0.5 = 1.6625.
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = 10 Then
                ' At -1000 ft and 10 °C the result is 1.7. This matches Val2 of the interval just
                ' below, so there is no step at this column.
                Val = NegVal(5) - ((NegVal(5) - NegCold(5)) * Percentage)
            ElseIf TempCelcius > 10 And TempCelcius < 15 Then
                Val = NegVal(5) - ((NegVal(5) - NegCold(5)) * Percentage)
                Val2 = NegVal(6) - ((NegVal(6) - NegCold(6)) * Percentage)
                Percentage = (TempCelcius - 10) / 5
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = 15 Then
                ' At -1000 ft and 15 °C: 1.64 + (1.91 - 1.64) * 0.5 = 1.775.
                Val = NegVal(6) - ((NegVal(6) - NegCold(6)) * Percentage)
            ElseIf TempCelcius > 15 And TempCelcius < 20 Then
                ' Example at -1000 ft and 18 °C: Val = 1.775 and Val2 = 1.72 + (2.01 - 1.72) * 0.5
                ' = 1.865.
                Val = NegVal(6) - ((NegVal(6) - NegCold(6)) * Percentage)
                Val2 = NegVal(7) - ((NegVal(7) - NegCold(7)) * Percentage)
                Percentage = (TempCelcius - 15) / 5
                ' A temperature fraction of 0.6 gives 1.775 + 0.09 * 0.6 = 1.829.
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = 20 Then
                ' At -1000 ft and 20 °C the result is 1.865, equal to Val2 in the interval just
                ' below.
                Val = NegVal(7) - ((NegVal(7) - NegCold(7)) * Percentage)
            ElseIf TempCelcius > 20 And TempCelcius < 25 Then
                Val = NegVal(7) - ((NegVal(7) - NegCold(7)) * Percentage)
                Val2 = NegVal(8) - ((NegVal(8) - NegCold(8)) * Percentage)
                Percentage = (TempCelcius - 20) / 5
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = 25 Then
                ' At -1000 ft and 25 °C: 1.81 + (2.12 - 1.81) * 0.5 = 1.965.
                Val = NegVal(8) - ((NegVal(8) - NegCold(8)) * Percentage)
            ElseIf TempCelcius > 25 And TempCelcius < 30 Then
                Val = NegVal(8) - ((NegVal(8) - NegCold(8)) * Percentage)
                Val2 = NegVal(9) - ((NegVal(9) - NegCold(9)) * Percentage)
                Percentage = (TempCelcius - 25) / 5
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = 30 Then
                ' At -1000 ft and 30 °C: 1.9 + (2.23 - 1.9) * 0.5 = 2.065.
                Val = NegVal(9) - ((NegVal(9) - NegCold(9)) * Percentage)
            ElseIf TempCelcius > 30 And TempCelcius < 35 Then
                ' Example at -1000 ft and 32 °C: Val = 2.065 and Val2 = 2.0 + (2.34 - 2.0) * 0.5 =
                ' 2.17.
                Val = NegVal(9) - ((NegVal(9) - NegCold(9)) * Percentage)
                Val2 = NegVal(10) - ((NegVal(10) - NegCold(10)) * Percentage)
                Percentage = (TempCelcius - 30) / 5
                ' A temperature fraction of 0.4 gives 2.065 + 0.105 * 0.4 = 2.107.
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = 35 Then
                ' At -1000 ft and 35 °C the result is 2.17.
                Val = NegVal(10) - ((NegVal(10) - NegCold(10)) * Percentage)
            ElseIf TempCelcius > 35 And TempCelcius < 40 Then
                Val = NegVal(10) - ((NegVal(10) - NegCold(10)) * Percentage)
                Val2 = NegVal(11) - ((NegVal(11) - NegCold(11)) * Percentage)
                Percentage = (TempCelcius - 35) / 5
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = 40 Then
                ' At -1000 ft and 40 °C: 2.1 + (2.45 - 2.1) * 0.5 = 2.275.
                Val = NegVal(11) - ((NegVal(11) - NegCold(11)) * Percentage)
            ElseIf TempCelcius > 40 And TempCelcius < 45 Then
                Val = NegVal(11) - ((NegVal(11) - NegCold(11)) * Percentage)
                Val2 = NegVal(12) - ((NegVal(12) - NegCold(12)) * Percentage)
                Percentage = (TempCelcius - 40) / 5
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = 45 Then
                ' At -1000 ft and 45 °C: 2.22 + (2.61 - 2.22) * 0.5 = 2.415.
                Val = NegVal(12) - ((NegVal(12) - NegCold(12)) * Percentage)
            ElseIf TempCelcius > 45 And TempCelcius < 50 Then
                ' Example at -1000 ft and 46 °C: Val = 2.415 and Val2 = 2.35 + (2.78 - 2.35) * 0.5
                ' = 2.565.
                Val = NegVal(12) - ((NegVal(12) - NegCold(12)) * Percentage)
                Val2 = NegVal(13) - ((NegVal(13) - NegCold(13)) * Percentage)
                Percentage = (TempCelcius - 45) / 5
                ' A temperature fraction of 0.2 gives 2.415 + 0.15 * 0.2 = 2.445.
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = 50 Then
                ' At -1000 ft and 50 °C the result is 2.565. At -0.5 ft the altitude fraction is
                ' 0.99975, so the result is almost the 0 ft value of 2.78.
                Val = NegVal(13) - ((NegVal(13) - NegCold(13)) * Percentage)
            End If
        ElseIf PressureAlt = 0 Then
            ' At exactly 0 ft the NegCold row is used on its own, with interpolation only across
            ' temperature.
            If TempCelcius = -40 Then
                ' No altitude fraction is needed at this altitude, so Percentage is only set in
                ' the open temperature intervals of this branch.
                Val = NegCold(0)
            ElseIf TempCelcius > -40 And TempCelcius < -10 Then
                ' At 0 ft and -25 °C: 1.43 + (1.61 - 1.43) * 0.5 = 1.52.
                Percentage = (TempCelcius - -40) / 30
                Val = NegCold(0) - ((NegCold(0) - NegCold(1)) * Percentage)
            ElseIf TempCelcius = -10 Then
                Val = NegCold(1)
            ElseIf TempCelcius > -10 And TempCelcius < -5 Then
                Percentage = (TempCelcius - -10) / 5
                ' At 0 ft and -8 °C: 1.61 + (1.64 - 1.61) * 0.4 = 1.622.
                Val = NegCold(1) - ((NegCold(1) - NegCold(2)) * Percentage)
            ElseIf TempCelcius = -5 Then
                Val = NegCold(2)
            ElseIf TempCelcius > -5 And TempCelcius < 0 Then
                Percentage = (TempCelcius - -5) / 5
                ' At -3 °C the fraction is 0.4, so 1.64 + 0.05 * 0.4 = 1.66.
                Val = NegCold(2) - ((NegCold(2) - NegCold(3)) * Percentage)
            ElseIf TempCelcius = 0 Then
                Val = NegCold(3)
            ElseIf TempCelcius > 0 And TempCelcius < 5 Then
                Percentage = (TempCelcius - 0) / 5
                ' At 1 °C the fraction is 0.2, so 1.69 + 0.06 * 0.2 = 1.702.
                Val = NegCold(3) - ((NegCold(3) - NegCold(4)) * Percentage)
            ElseIf TempCelcius = 5 Then
                Val = NegCold(4)
            ElseIf TempCelcius > 5 And TempCelcius < 10 Then
                Percentage = (TempCelcius - 5) / 5
                ' At 9 °C the fraction is 0.8, so 1.75 + 0.07 * 0.8 = 1.806.
                Val = NegCold(4) - ((NegCold(4) - NegCold(5)) * Percentage)
            ElseIf TempCelcius = 10 Then
                Val = NegCold(5)
            ElseIf TempCelcius > 10 And TempCelcius < 15 Then
                ' At 0 ft and 12 °C the fraction is (12 - 10) / 5 = 0.4, so 1.82 + (1.91 - 1.82) *
                ' 0.4 = 1.856.
                Percentage = (TempCelcius - 10) / 5
                Val = NegCold(5) - ((NegCold(5) - NegCold(6)) * Percentage)
            ElseIf TempCelcius = 15 Then
                Val = NegCold(6)
            ElseIf TempCelcius > 15 And TempCelcius < 20 Then
                Percentage = (TempCelcius - 15) / 5
                ' At 16 °C: 1.91 + 0.1 * 0.2 = 1.93.
                Val = NegCold(6) - ((NegCold(6) - NegCold(7)) * Percentage)
            ElseIf TempCelcius = 20 Then
                Val = NegCold(7)
            ElseIf TempCelcius > 20 And TempCelcius < 25 Then
                Percentage = (TempCelcius - 20) / 5
                ' At 23 °C: 2.01 + 0.11 * 0.6 = 2.076.
                Val = NegCold(7) - ((NegCold(7) - NegCold(8)) * Percentage)
            ElseIf TempCelcius = 25 Then
                Val = NegCold(8)
            ElseIf TempCelcius > 25 And TempCelcius < 30 Then
                Percentage = (TempCelcius - 25) / 5
                ' At 28 °C: 2.12 + 0.11 * 0.6 = 2.186.
                Val = NegCold(8) - ((NegCold(8) - NegCold(9)) * Percentage)
            ElseIf TempCelcius = 30 Then
                Val = NegCold(9)
            ElseIf TempCelcius > 30 And TempCelcius < 35 Then
                Percentage = (TempCelcius - 30) / 5
                ' At 31 °C: 2.23 + 0.11 * 0.2 = 2.252.
                Val = NegCold(9) - ((NegCold(9) - NegCold(10)) * Percentage)
            ElseIf TempCelcius = 35 Then
                Val = NegCold(10)
            ElseIf TempCelcius > 35 And TempCelcius < 40 Then
                Percentage = (TempCelcius - 35) / 5
                ' At 38 °C: 2.34 + 0.11 * 0.6 = 2.406.
                Val = NegCold(10) - ((NegCold(10) - NegCold(11)) * Percentage)
            ElseIf TempCelcius = 40 Then
                Val = NegCold(11)
            ElseIf TempCelcius > 40 And TempCelcius < 45 Then
                Percentage = (TempCelcius - 40) / 5
                ' At 43 °C: 2.45 + 0.16 * 0.6 = 2.546.
                Val = NegCold(11) - ((NegCold(11) - NegCold(12)) * Percentage)
            ElseIf TempCelcius = 45 Then
                Val = NegCold(12)
            ElseIf TempCelcius > 45 And TempCelcius < 50 Then
                Percentage = (TempCelcius - 45) / 5
                ' At 48 °C: 2.61 + 0.17 * 0.6 = 2.712.
                Val = NegCold(12) - ((NegCold(12) - NegCold(13)) * Percentage)
            ElseIf TempCelcius = 50 Then
                ' At 0 ft and 50 °C the result is 2.78. The bands on both sides approach this
                ' entry as their altitude fraction nears this edge: 1 from below and 0 from above.
                Val = NegCold(13)
            End If
        ElseIf PressureAlt > 0 And PressureAlt < 2000 Then
            ' Same two-step pattern as the band below 0 ft, blending the NegCold row toward the
            ' ZeroVal row.
            Dim Val2 As Double
            ' Altitude fraction within 0 to 2000 ft. For example, 1000 ft gives 0.5 and 500 ft
            ' gives 0.25.
            Percentage = (PressureAlt - 0) / 2000
            ' The fraction is 0 at 0 ft and reaches 1 only at 2000 ft, which has its own branch.
            ' Inside this band it therefore stays strictly between 0 and 1.
            If TempCelcius = -40 Then
                ' At 500 ft and -40 °C: 1.43 + (1.68 - 1.43) * 0.25 = 1.4925.
                Val = NegCold(0) - ((NegCold(0) - ZeroVal(0)) * Percentage)
            ElseIf TempCelcius > -40 And TempCelcius < -10 Then
                ' Example at 1000 ft and -25 °C: Val = 1.43 + 0.25 * 0.5 = 1.555 and Val2 = 1.61 +
                ' 0.26 * 0.5 = 1.74.
                Val = NegCold(0) - ((NegCold(0) - ZeroVal(0)) * Percentage)
                Val2 = NegCold(1) - ((NegCold(1) - ZeroVal(1)) * Percentage)
                Percentage = (TempCelcius - -40) / 30
                ' In that example the temperature fraction is (-25 + 40) / 30 = 0.5, so the result
                ' is 1.555 + 0.185 * 0.5 = 1.6475.
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = -10 Then
                ' At 1000 ft and -10 °C the result is 1.74, equal to Val2 in the interval just
                ' below.
                Val = NegCold(1) - ((NegCold(1) - ZeroVal(1)) * Percentage)
            ElseIf TempCelcius > -10 And TempCelcius < -5 Then
                ' Example at 1500 ft and -6 °C: the altitude fraction is 0.75, so Val = 1.61 +
                ' 0.26 * 0.75 = 1.805 and Val2 = 1.64 + 0.26 * 0.75 = 1.835.
                Val = NegCold(1) - ((NegCold(1) - ZeroVal(1)) * Percentage)
                Val2 = NegCold(2) - ((NegCold(2) - ZeroVal(2)) * Percentage)
                Percentage = (TempCelcius - -10) / 5
                ' A temperature fraction of 0.8 gives 1.805 + 0.03 * 0.8 = 1.829.
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = -5 Then
                ' At 1500 ft and -5 °C the result is 1.835.
                Val = NegCold(2) - ((NegCold(2) - ZeroVal(2)) * Percentage)
            ElseIf TempCelcius > -5 And TempCelcius < 0 Then
                Val = NegCold(2) - ((NegCold(2) - ZeroVal(2)) * Percentage)
                Val2 = NegCold(3) - ((NegCold(3) - ZeroVal(3)) * Percentage)
                Percentage = (TempCelcius - -5) / 5
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = 0 Then
                ' At 1000 ft and 0 °C: 1.69 + (1.95 - 1.69) * 0.5 = 1.82.
                Val = NegCold(3) - ((NegCold(3) - ZeroVal(3)) * Percentage)
            ElseIf TempCelcius > 0 And TempCelcius < 5 Then
                ' Example at 1000 ft and 3 °C: Val = 1.82 and Val2 = 1.75 + (2.04 - 1.75) * 0.5 =
                ' 1.895.
                Val = NegCold(3) - ((NegCold(3) - ZeroVal(3)) * Percentage)
                Val2 = NegCold(4) - ((NegCold(4) - ZeroVal(4)) * Percentage)
                Percentage = (TempCelcius - 0) / 5
                ' A temperature fraction of 0.6 gives 1.82 + 0.075 * 0.6 = 1.865.
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = 5 Then
                ' At 1000 ft and 5 °C the result is 1.895.
                Val = NegCold(4) - ((NegCold(4) - ZeroVal(4)) * Percentage)
            ElseIf TempCelcius > 5 And TempCelcius < 10 Then
                Val = NegCold(4) - ((NegCold(4) - ZeroVal(4)) * Percentage)
                Val2 = NegCold(5) - ((NegCold(5) - ZeroVal(5)) * Percentage)
                Percentage = (TempCelcius - 5) / 5
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = 10 Then
                ' The 10 °C result of this band equals the Val computed by the 10 to 15 °C
                ' interval, because both use the same row pair and altitude fraction. Editing one
                ' formula without the other would open a step at 10 °C.
                Val = NegCold(5) - ((NegCold(5) - ZeroVal(5)) * Percentage)
            ElseIf TempCelcius > 10 And TempCelcius < 15 Then
                ' Example at 1000 ft and 12 °C. With an altitude fraction of 0.5: Val = 1.82 +
                ' (2.12 - 1.82) * 0.5 = 1.97 and Val2 = 1.91 + (2.23 - 1.91) * 0.5 = 2.07.
                Val = NegCold(5) - ((NegCold(5) - ZeroVal(5)) * Percentage)
                Val2 = NegCold(6) - ((NegCold(6) - ZeroVal(6)) * Percentage)
                Percentage = (TempCelcius - 10) / 5
                ' Continuing that example with a temperature fraction of 0.4: 1.97 + (2.07 - 1.97)
                ' * 0.4 = 2.01.
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = 15 Then
                ' In the same way, this 15 °C result equals the Val2 of the interval just below
                ' and the Val of the interval above.
                Val = NegCold(6) - ((NegCold(6) - ZeroVal(6)) * Percentage)
            ElseIf TempCelcius > 15 And TempCelcius < 20 Then
                Val = NegCold(6) - ((NegCold(6) - ZeroVal(6)) * Percentage)
                Val2 = NegCold(7) - ((NegCold(7) - ZeroVal(7)) * Percentage)
                Percentage = (TempCelcius - 15) / 5
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = 20 Then
                ' At 1000 ft and 20 °C: 2.01 + (2.35 - 2.01) * 0.5 = 2.18.
                Val = NegCold(7) - ((NegCold(7) - ZeroVal(7)) * Percentage)
            ElseIf TempCelcius > 20 And TempCelcius < 25 Then
                ' Example at 500 ft and 21 °C: Val = 2.01 + 0.34 * 0.25 = 2.095 and Val2 = 2.12 +
                ' 0.36 * 0.25 = 2.21.
                Val = NegCold(7) - ((NegCold(7) - ZeroVal(7)) * Percentage)
                Val2 = NegCold(8) - ((NegCold(8) - ZeroVal(8)) * Percentage)
                Percentage = (TempCelcius - 20) / 5
                ' A temperature fraction of 0.2 gives 2.095 + 0.115 * 0.2 = 2.118.
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = 25 Then
                ' At 1000 ft and 25 °C: 2.12 + (2.48 - 2.12) * 0.5 = 2.3.
                Val = NegCold(8) - ((NegCold(8) - ZeroVal(8)) * Percentage)
            ElseIf TempCelcius > 25 And TempCelcius < 30 Then
                Val = NegCold(8) - ((NegCold(8) - ZeroVal(8)) * Percentage)
                Val2 = NegCold(9) - ((NegCold(9) - ZeroVal(9)) * Percentage)
                Percentage = (TempCelcius - 25) / 5
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = 30 Then
                ' At 1000 ft and 30 °C: 2.23 + (2.61 - 2.23) * 0.5 = 2.42.
                Val = NegCold(9) - ((NegCold(9) - ZeroVal(9)) * Percentage)
            ElseIf TempCelcius > 30 And TempCelcius < 35 Then
                Val = NegCold(9) - ((NegCold(9) - ZeroVal(9)) * Percentage)
                Val2 = NegCold(10) - ((NegCold(10) - ZeroVal(10)) * Percentage)
                Percentage = (TempCelcius - 30) / 5
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = 35 Then
                ' At 1000 ft and 35 °C: 2.34 + (2.74 - 2.34) * 0.5 = 2.54.
                Val = NegCold(10) - ((NegCold(10) - ZeroVal(10)) * Percentage)
            ElseIf TempCelcius > 35 And TempCelcius < 40 Then
                Val = NegCold(10) - ((NegCold(10) - ZeroVal(10)) * Percentage)
                Val2 = NegCold(11) - ((NegCold(11) - ZeroVal(11)) * Percentage)
                Percentage = (TempCelcius - 35) / 5
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = 40 Then
                ' At 1000 ft and 40 °C: 2.45 + (2.89 - 2.45) * 0.5 = 2.67.
                Val = NegCold(11) - ((NegCold(11) - ZeroVal(11)) * Percentage)
            ElseIf TempCelcius > 40 And TempCelcius < 45 Then
                Val = NegCold(11) - ((NegCold(11) - ZeroVal(11)) * Percentage)
                Val2 = NegCold(12) - ((NegCold(12) - ZeroVal(12)) * Percentage)
                Percentage = (TempCelcius - 40) / 5
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = 45 Then
                ' At 1000 ft and 45 °C: 2.61 + (3.09 - 2.61) * 0.5 = 2.85.
                Val = NegCold(12) - ((NegCold(12) - ZeroVal(12)) * Percentage)
            ElseIf TempCelcius > 45 And TempCelcius < 50 Then
                ' Example at 1000 ft and 47.5 °C: Val = 2.85 and Val2 = 2.78 + (3.29 - 2.78) * 0.5
                ' = 3.035.
                Val = NegCold(12) - ((NegCold(12) - ZeroVal(12)) * Percentage)
                Val2 = NegCold(13) - ((NegCold(13) - ZeroVal(13)) * Percentage)
                Percentage = (TempCelcius - 45) / 5
                ' A temperature fraction of 0.5 gives 2.85 + 0.185 * 0.5 = 2.9425.
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = 50 Then
                ' At 1000 ft and 50 °C the result is 3.035.
                Val = NegCold(13) - ((NegCold(13) - ZeroVal(13)) * Percentage)
            End If
        ElseIf PressureAlt = 2000 Then
            ' At exactly 2000 ft the ZeroVal row is used on its own.
            If TempCelcius = -40 Then
                ' At 2000 ft and -40 °C the result is 1.68. The bands on both sides give the same
                ' value at this shared edge.
                Val = ZeroVal(0)
            ElseIf TempCelcius > -40 And TempCelcius < -10 Then
                Percentage = (TempCelcius - -40) / 30
                ' At 2000 ft and -25 °C: 1.68 + (1.87 - 1.68) * 0.5 = 1.775.
                Val = ZeroVal(0) - ((ZeroVal(0) - ZeroVal(1)) * Percentage)
            ElseIf TempCelcius = -10 Then
                Val = ZeroVal(1)
            ElseIf TempCelcius > -10 And TempCelcius < -5 Then
                Percentage = (TempCelcius - -10) / 5
                ' At -9 °C the fraction is 0.2, so 1.87 + 0.03 * 0.2 = 1.876.
                Val = ZeroVal(1) - ((ZeroVal(1) - ZeroVal(2)) * Percentage)
            ElseIf TempCelcius = -5 Then
                Val = ZeroVal(2)
            ElseIf TempCelcius > -5 And TempCelcius < 0 Then
                Percentage = (TempCelcius - -5) / 5
                Val = ZeroVal(2) - ((ZeroVal(2) - ZeroVal(3)) * Percentage)
            ElseIf TempCelcius = 0 Then
                Val = ZeroVal(3)
            ElseIf TempCelcius > 0 And TempCelcius < 5 Then
                Percentage = (TempCelcius - 0) / 5
                ' At 4 °C the fraction is 0.8, so 1.95 + 0.09 * 0.8 = 2.022.
                Val = ZeroVal(3) - ((ZeroVal(3) - ZeroVal(4)) * Percentage)
            ElseIf TempCelcius = 5 Then
                Val = ZeroVal(4)
            ElseIf TempCelcius > 5 And TempCelcius < 10 Then
                Percentage = (TempCelcius - 5) / 5
                Val = ZeroVal(4) - ((ZeroVal(4) - ZeroVal(5)) * Percentage)
            ElseIf TempCelcius = 10 Then
                Val = ZeroVal(5)
            ElseIf TempCelcius > 10 And TempCelcius < 15 Then
                Percentage = (TempCelcius - 10) / 5
                ' At 11 °C: 2.12 + 0.11 * 0.2 = 2.142.
                Val = ZeroVal(5) - ((ZeroVal(5) - ZeroVal(6)) * Percentage)
            ElseIf TempCelcius = 15 Then
                Val = ZeroVal(6)
            ElseIf TempCelcius > 15 And TempCelcius < 20 Then
                Percentage = (TempCelcius - 15) / 5
                Val = ZeroVal(6) - ((ZeroVal(6) - ZeroVal(7)) * Percentage)
            ElseIf TempCelcius = 20 Then
                Val = ZeroVal(7)
            ElseIf TempCelcius > 20 And TempCelcius < 25 Then
                Percentage = (TempCelcius - 20) / 5
                ' At 24 °C: 2.35 + 0.13 * 0.8 = 2.454.
                Val = ZeroVal(7) - ((ZeroVal(7) - ZeroVal(8)) * Percentage)
            ElseIf TempCelcius = 25 Then
                Val = ZeroVal(8)
            ElseIf TempCelcius > 25 And TempCelcius < 30 Then
                Percentage = (TempCelcius - 25) / 5
                Val = ZeroVal(8) - ((ZeroVal(8) - ZeroVal(9)) * Percentage)
            ElseIf TempCelcius = 30 Then
                Val = ZeroVal(9)
            ElseIf TempCelcius > 30 And TempCelcius < 35 Then
                Percentage = (TempCelcius - 30) / 5
                ' At 32.5 °C: 2.61 + 0.13 * 0.5 = 2.675.
                Val = ZeroVal(9) - ((ZeroVal(9) - ZeroVal(10)) * Percentage)
            ElseIf TempCelcius = 35 Then
                Val = ZeroVal(10)
            ElseIf TempCelcius > 35 And TempCelcius < 40 Then
                Percentage = (TempCelcius - 35) / 5
                Val = ZeroVal(10) - ((ZeroVal(10) - ZeroVal(11)) * Percentage)
            ElseIf TempCelcius = 40 Then
                Val = ZeroVal(11)
            ElseIf TempCelcius > 40 And TempCelcius < 45 Then
                Percentage = (TempCelcius - 40) / 5
                ' At 42 °C: 2.89 + 0.2 * 0.4 = 2.97.
                Val = ZeroVal(11) - ((ZeroVal(11) - ZeroVal(12)) * Percentage)
            ElseIf TempCelcius = 45 Then
                Val = ZeroVal(12)
            ElseIf TempCelcius > 45 And TempCelcius < 50 Then
                Percentage = (TempCelcius - 45) / 5
                ' At 46 °C: 3.09 + 0.2 * 0.2 = 3.13.
                Val = ZeroVal(12) - ((ZeroVal(12) - ZeroVal(13)) * Percentage)
            ElseIf TempCelcius = 50 Then
                Val = ZeroVal(13)
            End If
        ElseIf PressureAlt > 2000 And PressureAlt < 4000 Then
            ' Same two-step pattern, blending the ZeroVal row toward the PosColdVal row.
            Dim Val2 As Double
            ' Altitude fraction within 2000 to 4000 ft. For example, 3000 ft gives (3000 - 2000) /
            ' 2000 = 0.5.
            Percentage = (PressureAlt - 2000) / 2000
            ' An altitude such as 2000.5 ft lands here with a fraction of 0.00025. Its result
            ' differs from the 2000 ft row by only a tiny amount instead of jumping.
            If TempCelcius = -40 Then
                ' At 2500 ft the fraction is 0.25, so -40 °C gives 1.68 + (1.93 - 1.68) * 0.25 =
                ' 1.7425.
                Val = ZeroVal(0) - ((ZeroVal(0) - PosColdVal(0)) * Percentage)
            ElseIf TempCelcius > -40 And TempCelcius < -10 Then
                ' Example at 3000 ft and -25 °C: Val = 1.68 + (1.93 - 1.68) * 0.5 = 1.805 and Val2
                ' = 1.87 + (2.18 - 1.87) * 0.5 = 2.025.
                Val = ZeroVal(0) - ((ZeroVal(0) - PosColdVal(0)) * Percentage)
                Val2 = ZeroVal(1) - ((ZeroVal(1) - PosColdVal(1)) * Percentage)
                Percentage = (TempCelcius - -40) / 30
                ' Continuing that example with a temperature fraction of (-25 + 40) / 30 = 0.5:
                ' 1.805 + 0.22 * 0.5 = 1.915.
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = -10 Then
                ' At 3500 ft and -10 °C the fraction is 0.75, giving 1.87 + 0.31 * 0.75 = 2.1025.
                Val = ZeroVal(1) - ((ZeroVal(1) - PosColdVal(1)) * Percentage)
            ElseIf TempCelcius > -10 And TempCelcius < -5 Then
                ' Example at 3000 ft and -7 °C: Val = 2.025 and Val2 = 1.9 + (2.2 - 1.9) * 0.5 =
                ' 2.05.
                Val = ZeroVal(1) - ((ZeroVal(1) - PosColdVal(1)) * Percentage)
                Val2 = ZeroVal(2) - ((ZeroVal(2) - PosColdVal(2)) * Percentage)
                Percentage = (TempCelcius - -10) / 5
                ' A temperature fraction of 0.6 gives 2.025 + 0.025 * 0.6 = 2.04.
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = -5 Then
                Val = ZeroVal(2) - ((ZeroVal(2) - PosColdVal(2)) * Percentage)
            ElseIf TempCelcius > -5 And TempCelcius < 0 Then
                Val = ZeroVal(2) - ((ZeroVal(2) - PosColdVal(2)) * Percentage)
                Val2 = ZeroVal(3) - ((ZeroVal(3) - PosColdVal(3)) * Percentage)
                Percentage = (TempCelcius - -5) / 5
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = 0 Then
                ' At 3000 ft and 0 °C: 1.95 + (2.26 - 1.95) * 0.5 = 2.105.
                Val = ZeroVal(3) - ((ZeroVal(3) - PosColdVal(3)) * Percentage)
            ElseIf TempCelcius > 0 And TempCelcius < 5 Then
                ' Example at 3000 ft and 2 °C: Val = 2.105 and Val2 = 2.04 + (2.36 - 2.04) * 0.5 =
                ' 2.2.
                Val = ZeroVal(3) - ((ZeroVal(3) - PosColdVal(3)) * Percentage)
                Val2 = ZeroVal(4) - ((ZeroVal(4) - PosColdVal(4)) * Percentage)
                Percentage = (TempCelcius - 0) / 5
                ' A temperature fraction of 0.4 gives 2.105 + 0.095 * 0.4 = 2.143.
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = 5 Then
                Val = ZeroVal(4) - ((ZeroVal(4) - PosColdVal(4)) * Percentage)
            ElseIf TempCelcius > 5 And TempCelcius < 10 Then
                Val = ZeroVal(4) - ((ZeroVal(4) - PosColdVal(4)) * Percentage)
                Val2 = ZeroVal(5) - ((ZeroVal(5) - PosColdVal(5)) * Percentage)
                Percentage = (TempCelcius - 5) / 5
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = 10 Then
                ' At 3000 ft and 10 °C: 2.12 + (2.49 - 2.12) * 0.5 = 2.305.
                Val = ZeroVal(5) - ((ZeroVal(5) - PosColdVal(5)) * Percentage)
            ElseIf TempCelcius > 10 And TempCelcius < 15 Then
                Val = ZeroVal(5) - ((ZeroVal(5) - PosColdVal(5)) * Percentage)
                Val2 = ZeroVal(6) - ((ZeroVal(6) - PosColdVal(6)) * Percentage)
                Percentage = (TempCelcius - 10) / 5
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = 15 Then
                ' At 3000 ft and 15 °C: 2.23 + (2.61 - 2.23) * 0.5 = 2.42.
                Val = ZeroVal(6) - ((ZeroVal(6) - PosColdVal(6)) * Percentage)
            ElseIf TempCelcius > 15 And TempCelcius < 20 Then
                ' Example at 3000 ft and 17.5 °C: Val = 2.42 and Val2 = 2.35 + (2.75 - 2.35) * 0.5
                ' = 2.55.
                Val = ZeroVal(6) - ((ZeroVal(6) - PosColdVal(6)) * Percentage)
                Val2 = ZeroVal(7) - ((ZeroVal(7) - PosColdVal(7)) * Percentage)
                Percentage = (TempCelcius - 15) / 5
                ' A temperature fraction of 0.5 gives 2.42 + 0.13 * 0.5 = 2.485.
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = 20 Then
                Val = ZeroVal(7) - ((ZeroVal(7) - PosColdVal(7)) * Percentage)
            ElseIf TempCelcius > 20 And TempCelcius < 25 Then
                Val = ZeroVal(7) - ((ZeroVal(7) - PosColdVal(7)) * Percentage)
                Val2 = ZeroVal(8) - ((ZeroVal(8) - PosColdVal(8)) * Percentage)
                Percentage = (TempCelcius - 20) / 5
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = 25 Then
                ' At 3000 ft and 25 °C: 2.48 + (2.9 - 2.48) * 0.5 = 2.69.
                Val = ZeroVal(8) - ((ZeroVal(8) - PosColdVal(8)) * Percentage)
            ElseIf TempCelcius > 25 And TempCelcius < 30 Then
                Val = ZeroVal(8) - ((ZeroVal(8) - PosColdVal(8)) * Percentage)
                Val2 = ZeroVal(9) - ((ZeroVal(9) - PosColdVal(9)) * Percentage)
                Percentage = (TempCelcius - 25) / 5
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = 30 Then
                ' At 3000 ft and 30 °C: 2.61 + (3.09 - 2.61) * 0.5 = 2.85.
                Val = ZeroVal(9) - ((ZeroVal(9) - PosColdVal(9)) * Percentage)
            ElseIf TempCelcius > 30 And TempCelcius < 35 Then
                ' Example at 3000 ft and 34 °C: Val = 2.85 and Val2 = 2.74 + (3.21 - 2.74) * 0.5 =
                ' 2.975.
                Val = ZeroVal(9) - ((ZeroVal(9) - PosColdVal(9)) * Percentage)
                Val2 = ZeroVal(10) - ((ZeroVal(10) - PosColdVal(10)) * Percentage)
                Percentage = (TempCelcius - 30) / 5
                ' A temperature fraction of 0.8 gives 2.85 + 0.125 * 0.8 = 2.95.
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = 35 Then
                Val = ZeroVal(10) - ((ZeroVal(10) - PosColdVal(10)) * Percentage)
            ElseIf TempCelcius > 35 And TempCelcius < 40 Then
                Val = ZeroVal(10) - ((ZeroVal(10) - PosColdVal(10)) * Percentage)
                Val2 = ZeroVal(11) - ((ZeroVal(11) - PosColdVal(11)) * Percentage)
                Percentage = (TempCelcius - 35) / 5
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = 40 Then
                ' At 3000 ft and 40 °C: 2.89 + (3.4 - 2.89) * 0.5 = 3.145.
                Val = ZeroVal(11) - ((ZeroVal(11) - PosColdVal(11)) * Percentage)
            ElseIf TempCelcius > 40 And TempCelcius < 45 Then
                Val = ZeroVal(11) - ((ZeroVal(11) - PosColdVal(11)) * Percentage)
                Val2 = ZeroVal(12) - ((ZeroVal(12) - PosColdVal(12)) * Percentage)
                Percentage = (TempCelcius - 40) / 5
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = 45 Then
                Val = ZeroVal(12) - ((ZeroVal(12) - PosColdVal(12)) * Percentage)
            ElseIf TempCelcius > 45 And TempCelcius < 50 Then
                ' Example at 3000 ft and 48 °C: Val = 3.09 + (3.64 - 3.09) * 0.5 = 3.365 and Val2
                ' = 3.595.
                Val = ZeroVal(12) - ((ZeroVal(12) - PosColdVal(12)) * Percentage)
                Val2 = ZeroVal(13) - ((ZeroVal(13) - PosColdVal(13)) * Percentage)
                Percentage = (TempCelcius - 45) / 5
                ' A temperature fraction of 0.6 gives 3.365 + 0.23 * 0.6 = 3.503.
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = 50 Then
                Val = ZeroVal(13) - ((ZeroVal(13) - PosColdVal(13)) * Percentage)
            End If
        ElseIf PressureAlt = 4000 Then
            ' At exactly 4000 ft the PosColdVal row is used on its own.
            If TempCelcius = -40 Then
                ' The altitude tests run in rising order, but no two of them overlap. Reordering
                ' these ElseIf arms would therefore not change which branch runs for any input.
                Val = PosColdVal(0)
            ElseIf TempCelcius > -40 And TempCelcius < -10 Then
                Percentage = (TempCelcius - -40) / 30
                ' At 4000 ft and -25 °C: 1.93 + (2.18 - 1.93) * 0.5 = 2.055.
                Val = PosColdVal(0) - ((PosColdVal(0) - PosColdVal(1)) * Percentage)
            ElseIf TempCelcius = -10 Then
                Val = PosColdVal(1)
            ElseIf TempCelcius > -10 And TempCelcius < -5 Then
                Percentage = (TempCelcius - -10) / 5
                ' At -8 °C: 2.18 + 0.02 * 0.4 = 2.188.
                Val = PosColdVal(1) - ((PosColdVal(1) - PosColdVal(2)) * Percentage)
            ElseIf TempCelcius = -5 Then
                Val = PosColdVal(2)
            ElseIf TempCelcius > -5 And TempCelcius < 0 Then
                Percentage = (TempCelcius - -5) / 5
                Val = PosColdVal(2) - ((PosColdVal(2) - PosColdVal(3)) * Percentage)
            ElseIf TempCelcius = 0 Then
                Val = PosColdVal(3)
            ElseIf TempCelcius > 0 And TempCelcius < 5 Then
                Percentage = (TempCelcius - 0) / 5
                ' At 3 °C: 2.26 + 0.1 * 0.6 = 2.32.
                Val = PosColdVal(3) - ((PosColdVal(3) - PosColdVal(4)) * Percentage)
            ElseIf TempCelcius = 5 Then
                Val = PosColdVal(4)
            ElseIf TempCelcius > 5 And TempCelcius < 10 Then
                Percentage = (TempCelcius - 5) / 5
                Val = PosColdVal(4) - ((PosColdVal(4) - PosColdVal(5)) * Percentage)
            ElseIf TempCelcius = 10 Then
                Val = PosColdVal(5)
            ElseIf TempCelcius > 10 And TempCelcius < 15 Then
                Percentage = (TempCelcius - 10) / 5
                ' At 13 °C: 2.49 + 0.12 * 0.6 = 2.562.
                Val = PosColdVal(5) - ((PosColdVal(5) - PosColdVal(6)) * Percentage)
            ElseIf TempCelcius = 15 Then
                Val = PosColdVal(6)
            ElseIf TempCelcius > 15 And TempCelcius < 20 Then
                Percentage = (TempCelcius - 15) / 5
                Val = PosColdVal(6) - ((PosColdVal(6) - PosColdVal(7)) * Percentage)
            ElseIf TempCelcius = 20 Then
                Val = PosColdVal(7)
            ElseIf TempCelcius > 20 And TempCelcius < 25 Then
                Percentage = (TempCelcius - 20) / 5
                Val = PosColdVal(7) - ((PosColdVal(7) - PosColdVal(8)) * Percentage)
            ElseIf TempCelcius = 25 Then
                Val = PosColdVal(8)
            ElseIf TempCelcius > 25 And TempCelcius < 30 Then
                Percentage = (TempCelcius - 25) / 5
                Val = PosColdVal(8) - ((PosColdVal(8) - PosColdVal(9)) * Percentage)
            ElseIf TempCelcius = 30 Then
                Val = PosColdVal(9)
            ElseIf TempCelcius > 30 And TempCelcius < 35 Then
                Percentage = (TempCelcius - 30) / 5
                ' At 33 °C: 3.09 + 0.12 * 0.6 = 3.162.
                Val = PosColdVal(9) - ((PosColdVal(9) - PosColdVal(10)) * Percentage)
            ElseIf TempCelcius = 35 Then
                Val = PosColdVal(10)
            ElseIf TempCelcius > 35 And TempCelcius < 40 Then
                Percentage = (TempCelcius - 35) / 5
                ' At 37 °C: 3.21 + 0.19 * 0.4 = 3.286.
                Val = PosColdVal(10) - ((PosColdVal(10) - PosColdVal(11)) * Percentage)
            ElseIf TempCelcius = 40 Then
                Val = PosColdVal(11)
            ElseIf TempCelcius > 40 And TempCelcius < 45 Then
                Percentage = (TempCelcius - 40) / 5
                Val = PosColdVal(11) - ((PosColdVal(11) - PosColdVal(12)) * Percentage)
            ElseIf TempCelcius = 45 Then
                Val = PosColdVal(12)
            ElseIf TempCelcius > 45 And TempCelcius < 50 Then
                Percentage = (TempCelcius - 45) / 5
                ' At 49 °C: 3.64 + 0.26 * 0.8 = 3.848.
                Val = PosColdVal(12) - ((PosColdVal(12) - PosColdVal(13)) * Percentage)
            ElseIf TempCelcius = 50 Then
                Val = PosColdVal(13)
            End If
        ElseIf PressureAlt > 4000 And PressureAlt < 6000 Then
            ' Same two-step pattern, blending the PosColdVal row toward the PosVal row.
            Dim Val2 As Double
            ' Altitude fraction within 4000 to 6000 ft. For example, 5000 ft gives 0.5.
            Percentage = (PressureAlt - 4000) / 2000
            ' The fraction is 0.25 at 4500 ft and 0.75 at 5500 ft.
            If TempCelcius = -40 Then
                ' At 5000 ft and -40 °C: 1.93 + (2.26 - 1.93) * 0.5 = 2.095.
                Val = PosColdVal(0) - ((PosColdVal(0) - PosVal(0)) * Percentage)
            ElseIf TempCelcius > -40 And TempCelcius < -10 Then
                ' Example at 5000 ft and -25 °C: Val = 2.095 and Val2 = 2.18 + (2.53 - 2.18) * 0.5
                ' = 2.355.
                Val = PosColdVal(0) - ((PosColdVal(0) - PosVal(0)) * Percentage)
                Val2 = PosColdVal(1) - ((PosColdVal(1) - PosVal(1)) * Percentage)
                Percentage = (TempCelcius - -40) / 30
                ' A temperature fraction of 0.5 gives 2.095 + 0.26 * 0.5 = 2.225.
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = -10 Then
                ' At 4500 ft and -10 °C: 2.18 + 0.35 * 0.25 = 2.2675.
                Val = PosColdVal(1) - ((PosColdVal(1) - PosVal(1)) * Percentage)
            ElseIf TempCelcius > -10 And TempCelcius < -5 Then
                Val = PosColdVal(1) - ((PosColdVal(1) - PosVal(1)) * Percentage)
                Val2 = PosColdVal(2) - ((PosColdVal(2) - PosVal(2)) * Percentage)
                Percentage = (TempCelcius - -10) / 5
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = -5 Then
                Val = PosColdVal(2) - ((PosColdVal(2) - PosVal(2)) * Percentage)
            ElseIf TempCelcius > -5 And TempCelcius < 0 Then
                Val = PosColdVal(2) - ((PosColdVal(2) - PosVal(2)) * Percentage)
                Val2 = PosColdVal(3) - ((PosColdVal(3) - PosVal(3)) * Percentage)
                Percentage = (TempCelcius - -5) / 5
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = 0 Then
                ' At 5000 ft and 0 °C: 2.26 + (2.64 - 2.26) * 0.5 = 2.45.
                Val = PosColdVal(3) - ((PosColdVal(3) - PosVal(3)) * Percentage)
            ElseIf TempCelcius > 0 And TempCelcius < 5 Then
                ' Example at 5000 ft and 4 °C: Val = 2.45 and Val2 = 2.36 + (2.77 - 2.36) * 0.5 =
                ' 2.565.
                Val = PosColdVal(3) - ((PosColdVal(3) - PosVal(3)) * Percentage)
                Val2 = PosColdVal(4) - ((PosColdVal(4) - PosVal(4)) * Percentage)
                Percentage = (TempCelcius - 0) / 5
                ' A temperature fraction of 0.8 gives 2.45 + 0.115 * 0.8 = 2.542.
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = 5 Then
                Val = PosColdVal(4) - ((PosColdVal(4) - PosVal(4)) * Percentage)
            ElseIf TempCelcius > 5 And TempCelcius < 10 Then
                Val = PosColdVal(4) - ((PosColdVal(4) - PosVal(4)) * Percentage)
                Val2 = PosColdVal(5) - ((PosColdVal(5) - PosVal(5)) * Percentage)
                Percentage = (TempCelcius - 5) / 5
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = 10 Then
                ' At 5000 ft and 10 °C: 2.49 + (2.91 - 2.49) * 0.5 = 2.7.
                Val = PosColdVal(5) - ((PosColdVal(5) - PosVal(5)) * Percentage)
            ElseIf TempCelcius > 10 And TempCelcius < 15 Then
                ' Example at 5500 ft and 12 °C: Val = 2.49 + 0.42 * 0.75 = 2.805 and Val2 = 2.61 +
                ' 0.46 * 0.75 = 2.955.
                Val = PosColdVal(5) - ((PosColdVal(5) - PosVal(5)) * Percentage)
                Val2 = PosColdVal(6) - ((PosColdVal(6) - PosVal(6)) * Percentage)
                Percentage = (TempCelcius - 10) / 5
                ' A temperature fraction of 0.4 gives 2.805 + 0.15 * 0.4 = 2.865.
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = 15 Then
                Val = PosColdVal(6) - ((PosColdVal(6) - PosVal(6)) * Percentage)
            ElseIf TempCelcius > 15 And TempCelcius < 20 Then
                Val = PosColdVal(6) - ((PosColdVal(6) - PosVal(6)) * Percentage)
                Val2 = PosColdVal(7) - ((PosColdVal(7) - PosVal(7)) * Percentage)
                Percentage = (TempCelcius - 15) / 5
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = 20 Then
                ' At 5000 ft and 20 °C: 2.75 + (3.22 - 2.75) * 0.5 = 2.985.
                Val = PosColdVal(7) - ((PosColdVal(7) - PosVal(7)) * Percentage)
            ElseIf TempCelcius > 20 And TempCelcius < 25 Then
                Val = PosColdVal(7) - ((PosColdVal(7) - PosVal(7)) * Percentage)
                Val2 = PosColdVal(8) - ((PosColdVal(8) - PosVal(8)) * Percentage)
                Percentage = (TempCelcius - 20) / 5
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = 25 Then
                ' At 5000 ft and 25 °C: 2.9 + (3.41 - 2.9) * 0.5 = 3.155.
                Val = PosColdVal(8) - ((PosColdVal(8) - PosVal(8)) * Percentage)
            ElseIf TempCelcius > 25 And TempCelcius < 30 Then
                Val = PosColdVal(8) - ((PosColdVal(8) - PosVal(8)) * Percentage)
                Val2 = PosColdVal(9) - ((PosColdVal(9) - PosVal(9)) * Percentage)
                Percentage = (TempCelcius - 25) / 5
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = 30 Then
                ' At 5000 ft and exactly 30 °C only the altitude blend applies: 3.09 + (3.6 -
                ' 3.09) * 0.5 = 3.345.
                Val = PosColdVal(9) - ((PosColdVal(9) - PosVal(9)) * Percentage)
            ElseIf TempCelcius > 30 And TempCelcius < 35 Then
                ' Example at 5000 ft and 31 °C: Val is the same 3.345 as in the 30 °C branch, and
                ' Val2 = 3.21 + (3.8 - 3.21) * 0.5 = 3.505.
                Val = PosColdVal(9) - ((PosColdVal(9) - PosVal(9)) * Percentage)
                Val2 = PosColdVal(10) - ((PosColdVal(10) - PosVal(10)) * Percentage)
                Percentage = (TempCelcius - 30) / 5
                ' A temperature fraction of 0.2 gives 3.345 + 0.16 * 0.2 = 3.377.
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = 35 Then
                Val = PosColdVal(10) - ((PosColdVal(10) - PosVal(10)) * Percentage)
            ElseIf TempCelcius > 35 And TempCelcius < 40 Then
                Val = PosColdVal(10) - ((PosColdVal(10) - PosVal(10)) * Percentage)
                Val2 = PosColdVal(11) - ((PosColdVal(11) - PosVal(11)) * Percentage)
                Percentage = (TempCelcius - 35) / 5
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = 40 Then
                ' At 5000 ft and 40 °C: 3.4 + (4.04 - 3.4) * 0.5 = 3.72.
                Val = PosColdVal(11) - ((PosColdVal(11) - PosVal(11)) * Percentage)
            ElseIf TempCelcius > 40 And TempCelcius < 45 Then
                Val = PosColdVal(11) - ((PosColdVal(11) - PosVal(11)) * Percentage)
                Val2 = PosColdVal(12) - ((PosColdVal(12) - PosVal(12)) * Percentage)
                Percentage = (TempCelcius - 40) / 5
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = 45 Then
                Val = PosColdVal(12) - ((PosColdVal(12) - PosVal(12)) * Percentage)
            ElseIf TempCelcius > 45 And TempCelcius < 50 Then
                ' Example at 5000 ft and 46 °C: Val = 3.64 + (4.34 - 3.64) * 0.5 = 3.99 and Val2 =
                ' 4.275.
                Val = PosColdVal(12) - ((PosColdVal(12) - PosVal(12)) * Percentage)
                Val2 = PosColdVal(13) - ((PosColdVal(13) - PosVal(13)) * Percentage)
                Percentage = (TempCelcius - 45) / 5
                ' A temperature fraction of 0.2 gives 3.99 + 0.285 * 0.2 = 4.047.
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = 50 Then
                ' At 5000 ft and 50 °C the result is 4.275.
                Val = PosColdVal(13) - ((PosColdVal(13) - PosVal(13)) * Percentage)
            End If
        ElseIf PressureAlt = 6000 Then
            ' At exactly 6000 ft the PosVal row is used on its own.
            If TempCelcius = -40 Then
                Val = PosVal(0)
            ElseIf TempCelcius > -40 And TempCelcius < -10 Then
                Percentage = (TempCelcius - -40) / 30
                ' At 6000 ft and -25 °C: 2.26 + (2.53 - 2.26) * 0.5 = 2.395.
                Val = PosVal(0) - ((PosVal(0) - PosVal(1)) * Percentage)
            ElseIf TempCelcius = -10 Then
                Val = PosVal(1)
            ElseIf TempCelcius > -10 And TempCelcius < -5 Then
                Percentage = (TempCelcius - -10) / 5
                ' At -6 °C: 2.53 + 0.05 * 0.8 = 2.57.
                Val = PosVal(1) - ((PosVal(1) - PosVal(2)) * Percentage)
            ElseIf TempCelcius = -5 Then
                Val = PosVal(2)
            ElseIf TempCelcius > -5 And TempCelcius < 0 Then
                Percentage = (TempCelcius - -5) / 5
                Val = PosVal(2) - ((PosVal(2) - PosVal(3)) * Percentage)
            ElseIf TempCelcius = 0 Then
                Val = PosVal(3)
            ElseIf TempCelcius > 0 And TempCelcius < 5 Then
                Percentage = (TempCelcius - 0) / 5
                ' At 1 °C: 2.64 + 0.13 * 0.2 = 2.666.
                Val = PosVal(3) - ((PosVal(3) - PosVal(4)) * Percentage)
            ElseIf TempCelcius = 5 Then
                Val = PosVal(4)
            ElseIf TempCelcius > 5 And TempCelcius < 10 Then
                Percentage = (TempCelcius - 5) / 5
                Val = PosVal(4) - ((PosVal(4) - PosVal(5)) * Percentage)
            ElseIf TempCelcius = 10 Then
                Val = PosVal(5)
            ElseIf TempCelcius > 10 And TempCelcius < 15 Then
                Percentage = (TempCelcius - 10) / 5
                ' At 14 °C: 2.91 + 0.16 * 0.8 = 3.038.
                Val = PosVal(5) - ((PosVal(5) - PosVal(6)) * Percentage)
            ElseIf TempCelcius = 15 Then
                Val = PosVal(6)
            ElseIf TempCelcius > 15 And TempCelcius < 20 Then
                Percentage = (TempCelcius - 15) / 5
                Val = PosVal(6) - ((PosVal(6) - PosVal(7)) * Percentage)
            ElseIf TempCelcius = 20 Then
                Val = PosVal(7)
            ElseIf TempCelcius > 20 And TempCelcius < 25 Then
                ' At 6000 ft and 22 °C the fraction is 0.4, so 3.22 + (3.41 - 3.22) * 0.4 = 3.296.
                Percentage = (TempCelcius - 20) / 5
                Val = PosVal(7) - ((PosVal(7) - PosVal(8)) * Percentage)
            ElseIf TempCelcius = 25 Then
                Val = PosVal(8)
            ElseIf TempCelcius > 25 And TempCelcius < 30 Then
                Percentage = (TempCelcius - 25) / 5
                ' At 26 °C: 3.41 + 0.19 * 0.2 = 3.448.
                Val = PosVal(8) - ((PosVal(8) - PosVal(9)) * Percentage)
            ElseIf TempCelcius = 30 Then
                Val = PosVal(9)
            ElseIf TempCelcius > 30 And TempCelcius < 35 Then
                Percentage = (TempCelcius - 30) / 5
                Val = PosVal(9) - ((PosVal(9) - PosVal(10)) * Percentage)
            ElseIf TempCelcius = 35 Then
                Val = PosVal(10)
            ElseIf TempCelcius > 35 And TempCelcius < 40 Then
                Percentage = (TempCelcius - 35) / 5
                ' At 39 °C: 3.8 + 0.24 * 0.8 = 3.992.
                Val = PosVal(10) - ((PosVal(10) - PosVal(11)) * Percentage)
            ElseIf TempCelcius = 40 Then
                Val = PosVal(11)
            ElseIf TempCelcius > 40 And TempCelcius < 45 Then
                Percentage = (TempCelcius - 40) / 5
                Val = PosVal(11) - ((PosVal(11) - PosVal(12)) * Percentage)
            ElseIf TempCelcius = 45 Then
                Val = PosVal(12)
            ElseIf TempCelcius > 45 And TempCelcius < 50 Then
                Percentage = (TempCelcius - 45) / 5
                ' At 47.5 °C: 4.34 + 0.31 * 0.5 = 4.495.
                Val = PosVal(12) - ((PosVal(12) - PosVal(13)) * Percentage)
            ElseIf TempCelcius = 50 Then
                Val = PosVal(13)
            End If
        ElseIf PressureAlt > 6000 And PressureAlt < 8000 Then
            ' Same two-step pattern, blending the PosVal row toward the PosHotVal row.
            Dim Val2 As Double
            ' Altitude fraction within 6000 to 8000 ft. For example, 7000 ft gives 0.5.
            Percentage = (PressureAlt - 6000) / 2000
            ' The fraction runs from just above 0 near 6000 ft to just below 1 near 8000 ft. Both
            ' ends are handled by the exact-altitude branches.
            If TempCelcius = -40 Then
                ' At 7000 ft and -40 °C: 2.26 + (2.64 - 2.26) * 0.5 = 2.45.
                Val = PosVal(0) - ((PosVal(0) - PosHotVal(0)) * Percentage)
            ElseIf TempCelcius > -40 And TempCelcius < -10 Then
                ' Example at 6500 ft and -16 °C: Val = 2.26 + 0.38 * 0.25 = 2.355 and Val2 = 2.53
                ' + 0.43 * 0.25 = 2.6375.
                Val = PosVal(0) - ((PosVal(0) - PosHotVal(0)) * Percentage)
                Val2 = PosVal(1) - ((PosVal(1) - PosHotVal(1)) * Percentage)
                Percentage = (TempCelcius - -40) / 30
                ' In that example the temperature fraction is (-16 + 40) / 30 = 0.8, so the result
                ' is 2.355 + 0.2825 * 0.8 = 2.581.
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = -10 Then
                Val = PosVal(1) - ((PosVal(1) - PosHotVal(1)) * Percentage)
            ElseIf TempCelcius > -10 And TempCelcius < -5 Then
                Val = PosVal(1) - ((PosVal(1) - PosHotVal(1)) * Percentage)
                Val2 = PosVal(2) - ((PosVal(2) - PosHotVal(2)) * Percentage)
                Percentage = (TempCelcius - -10) / 5
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = -5 Then
                Val = PosVal(2) - ((PosVal(2) - PosHotVal(2)) * Percentage)
            ElseIf TempCelcius > -5 And TempCelcius < 0 Then
                Val = PosVal(2) - ((PosVal(2) - PosHotVal(2)) * Percentage)
                Val2 = PosVal(3) - ((PosVal(3) - PosHotVal(3)) * Percentage)
                Percentage = (TempCelcius - -5) / 5
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = 0 Then
                ' At 7000 ft and 0 °C: 2.64 + (3.09 - 2.64) * 0.5 = 2.865.
                Val = PosVal(3) - ((PosVal(3) - PosHotVal(3)) * Percentage)
            ElseIf TempCelcius > 0 And TempCelcius < 5 Then
                ' Example at 7000 ft and 2.5 °C: Val = 2.865 and Val2 = 2.77 + (3.24 - 2.77) * 0.5
                ' = 3.005.
                Val = PosVal(3) - ((PosVal(3) - PosHotVal(3)) * Percentage)
                Val2 = PosVal(4) - ((PosVal(4) - PosHotVal(4)) * Percentage)
                Percentage = (TempCelcius - 0) / 5
                ' A temperature fraction of 0.5 gives 2.865 + 0.14 * 0.5 = 2.935.
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = 5 Then
                Val = PosVal(4) - ((PosVal(4) - PosHotVal(4)) * Percentage)
            ElseIf TempCelcius > 5 And TempCelcius < 10 Then
                Val = PosVal(4) - ((PosVal(4) - PosHotVal(4)) * Percentage)
                Val2 = PosVal(5) - ((PosVal(5) - PosHotVal(5)) * Percentage)
                Percentage = (TempCelcius - 5) / 5
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = 10 Then
                ' At 7000 ft and 10 °C: 2.91 + (3.42 - 2.91) * 0.5 = 3.165.
                Val = PosVal(5) - ((PosVal(5) - PosHotVal(5)) * Percentage)
            ElseIf TempCelcius > 10 And TempCelcius < 15 Then
                Val = PosVal(5) - ((PosVal(5) - PosHotVal(5)) * Percentage)
                Val2 = PosVal(6) - ((PosVal(6) - PosHotVal(6)) * Percentage)
                Percentage = (TempCelcius - 10) / 5
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = 15 Then
                Val = PosVal(6) - ((PosVal(6) - PosHotVal(6)) * Percentage)
            ElseIf TempCelcius > 15 And TempCelcius < 20 Then
                Val = PosVal(6) - ((PosVal(6) - PosHotVal(6)) * Percentage)
                Val2 = PosVal(7) - ((PosVal(7) - PosHotVal(7)) * Percentage)
                Percentage = (TempCelcius - 15) / 5
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = 20 Then
                ' At 7000 ft and 20 °C: 3.22 + (3.8 - 3.22) * 0.5 = 3.51.
                Val = PosVal(7) - ((PosVal(7) - PosHotVal(7)) * Percentage)
            ElseIf TempCelcius > 20 And TempCelcius < 25 Then
                Val = PosVal(7) - ((PosVal(7) - PosHotVal(7)) * Percentage)
                Val2 = PosVal(8) - ((PosVal(8) - PosHotVal(8)) * Percentage)
                Percentage = (TempCelcius - 20) / 5
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = 25 Then
                Val = PosVal(8) - ((PosVal(8) - PosHotVal(8)) * Percentage)
            ElseIf TempCelcius > 25 And TempCelcius < 30 Then
                Val = PosVal(8) - ((PosVal(8) - PosHotVal(8)) * Percentage)
                Val2 = PosVal(9) - ((PosVal(9) - PosHotVal(9)) * Percentage)
                Percentage = (TempCelcius - 25) / 5
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = 30 Then
                ' At 7000 ft and 30 °C: 3.6 + (4.25 - 3.6) * 0.5 = 3.925.
                Val = PosVal(9) - ((PosVal(9) - PosHotVal(9)) * Percentage)
            ElseIf TempCelcius > 30 And TempCelcius < 35 Then
                ' Example at 7000 ft and 33 °C: Val = 3.925 and Val2 = 3.8 + (4.5 - 3.8) * 0.5 =
                ' 4.15.
                Val = PosVal(9) - ((PosVal(9) - PosHotVal(9)) * Percentage)
                Val2 = PosVal(10) - ((PosVal(10) - PosHotVal(10)) * Percentage)
                Percentage = (TempCelcius - 30) / 5
                ' A temperature fraction of 0.6 gives 3.925 + 0.225 * 0.6 = 4.06.
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = 35 Then
                Val = PosVal(10) - ((PosVal(10) - PosHotVal(10)) * Percentage)
            ElseIf TempCelcius > 35 And TempCelcius < 40 Then
                Val = PosVal(10) - ((PosVal(10) - PosHotVal(10)) * Percentage)
                Val2 = PosVal(11) - ((PosVal(11) - PosHotVal(11)) * Percentage)
                Percentage = (TempCelcius - 35) / 5
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = 40 Then
                Val = PosVal(11) - ((PosVal(11) - PosHotVal(11)) * Percentage)
            ElseIf TempCelcius > 40 And TempCelcius < 45 Then
                Val = PosVal(11) - ((PosVal(11) - PosHotVal(11)) * Percentage)
                Val2 = PosVal(12) - ((PosVal(12) - PosHotVal(12)) * Percentage)
                Percentage = (TempCelcius - 40) / 5
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = 45 Then
                ' At 7500 ft and 45 °C the fraction is 0.75, giving 4.34 + 0.84 * 0.75 = 4.97.
                Val = PosVal(12) - ((PosVal(12) - PosHotVal(12)) * Percentage)
            ElseIf TempCelcius > 45 And TempCelcius < 50 Then
                ' Example at 7000 ft and 47 °C: Val = 4.34 + (5.18 - 4.34) * 0.5 = 4.76 and Val2 =
                ' 4.65 + (5.57 - 4.65) * 0.5 = 5.11.
                Val = PosVal(12) - ((PosVal(12) - PosHotVal(12)) * Percentage)
                Val2 = PosVal(13) - ((PosVal(13) - PosHotVal(13)) * Percentage)
                Percentage = (TempCelcius - 45) / 5
                ' Continuing that example with a temperature fraction of (47 - 45) / 5 = 0.4: 4.76
                ' + 0.35 * 0.4 = 4.9.
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = 50 Then
                ' At 6500 ft and 50 °C: 4.65 + 0.92 * 0.25 = 4.88.
                Val = PosVal(13) - ((PosVal(13) - PosHotVal(13)) * Percentage)
            End If
        ElseIf PressureAlt = 8000 Then
            ' At exactly 8000 ft the PosHotVal row is used on its own.
            If TempCelcius = -40 Then
                Val = PosHotVal(0)
            ElseIf TempCelcius > -40 And TempCelcius < -10 Then
                Percentage = (TempCelcius - -40) / 30
                ' At 8000 ft and -25 °C: 2.64 + (2.96 - 2.64) * 0.5 = 2.8.
                Val = PosHotVal(0) - ((PosHotVal(0) - PosHotVal(1)) * Percentage)
            ElseIf TempCelcius = -10 Then
                Val = PosHotVal(1)
            ElseIf TempCelcius > -10 And TempCelcius < -5 Then
                Percentage = (TempCelcius - -10) / 5
                ' At -7 °C: 2.96 + 0.05 * 0.6 = 2.99.
                Val = PosHotVal(1) - ((PosHotVal(1) - PosHotVal(2)) * Percentage)
            ElseIf TempCelcius = -5 Then
                Val = PosHotVal(2)
            ElseIf TempCelcius > -5 And TempCelcius < 0 Then
                Percentage = (TempCelcius - -5) / 5
                Val = PosHotVal(2) - ((PosHotVal(2) - PosHotVal(3)) * Percentage)
            ElseIf TempCelcius = 0 Then
                Val = PosHotVal(3)
            ElseIf TempCelcius > 0 And TempCelcius < 5 Then
                Percentage = (TempCelcius - 0) / 5
                ' At 4 °C: 3.09 + 0.15 * 0.8 = 3.21.
                Val = PosHotVal(3) - ((PosHotVal(3) - PosHotVal(4)) * Percentage)
            ElseIf TempCelcius = 5 Then
                Val = PosHotVal(4)
            ElseIf TempCelcius > 5 And TempCelcius < 10 Then
                Percentage = (TempCelcius - 5) / 5
                Val = PosHotVal(4) - ((PosHotVal(4) - PosHotVal(5)) * Percentage)
            ElseIf TempCelcius = 10 Then
                Val = PosHotVal(5)
            ElseIf TempCelcius > 10 And TempCelcius < 15 Then
                Percentage = (TempCelcius - 10) / 5
                ' At 11 °C: 3.42 + 0.19 * 0.2 = 3.458.
                Val = PosHotVal(5) - ((PosHotVal(5) - PosHotVal(6)) * Percentage)
            ElseIf TempCelcius = 15 Then
                Val = PosHotVal(6)
            ElseIf TempCelcius > 15 And TempCelcius < 20 Then
                Percentage = (TempCelcius - 15) / 5
                Val = PosHotVal(6) - ((PosHotVal(6) - PosHotVal(7)) * Percentage)
            ElseIf TempCelcius = 20 Then
                Val = PosHotVal(7)
            ElseIf TempCelcius > 20 And TempCelcius < 25 Then
                Percentage = (TempCelcius - 20) / 5
                Val = PosHotVal(7) - ((PosHotVal(7) - PosHotVal(8)) * Percentage)
            ElseIf TempCelcius = 25 Then
                Val = PosHotVal(8)
            ElseIf TempCelcius > 25 And TempCelcius < 30 Then
                Percentage = (TempCelcius - 25) / 5
                ' At 28 °C: 4.03 + 0.22 * 0.6 = 4.162.
                Val = PosHotVal(8) - ((PosHotVal(8) - PosHotVal(9)) * Percentage)
            ElseIf TempCelcius = 30 Then
                Val = PosHotVal(9)
            ElseIf TempCelcius > 30 And TempCelcius < 35 Then
                Percentage = (TempCelcius - 30) / 5
                Val = PosHotVal(9) - ((PosHotVal(9) - PosHotVal(10)) * Percentage)
            ElseIf TempCelcius = 35 Then
                Val = PosHotVal(10)
            ElseIf TempCelcius > 35 And TempCelcius < 40 Then
                ' At 8000 ft and 37 °C the fraction is 0.4, so 4.5 + (4.8 - 4.5) * 0.4 = 4.62.
                Percentage = (TempCelcius - 35) / 5
                Val = PosHotVal(10) - ((PosHotVal(10) - PosHotVal(11)) * Percentage)
            ElseIf TempCelcius = 40 Then
                Val = PosHotVal(11)
            ElseIf TempCelcius > 40 And TempCelcius < 45 Then
                Percentage = (TempCelcius - 40) / 5
                ' At 42 °C: 4.8 + 0.38 * 0.4 = 4.952.
                Val = PosHotVal(11) - ((PosHotVal(11) - PosHotVal(12)) * Percentage)
            ElseIf TempCelcius = 45 Then
                Val = PosHotVal(12)
            ElseIf TempCelcius > 45 And TempCelcius < 50 Then
                Percentage = (TempCelcius - 45) / 5
                ' At 46 °C: 5.18 + 0.39 * 0.2 = 5.258.
                Val = PosHotVal(12) - ((PosHotVal(12) - PosHotVal(13)) * Percentage)
            ElseIf TempCelcius = 50 Then
                Val = PosHotVal(13)
            End If
        ElseIf PressureAlt > 8000 And PressureAlt < 10000 Then
            ' Same two-step pattern, blending the PosHotVal row toward the PosHotterVal row. This
            ' is the highest band; above 10000 ft nothing matches.
            Dim Val2 As Double
            ' Altitude fraction within 8000 to 10000 ft. For example, 9000 ft gives 0.5.
            Percentage = (PressureAlt - 8000) / 2000
            ' The fraction is 0.25 at 8500 ft and 0.75 at 9500 ft. At 9999.99 ft it is 0.999995,
            ' giving a value just below the PosHotterVal entry.
            If TempCelcius = -40 Then
                ' At 9000 ft and -40 °C: 2.64 + (3.1 - 2.64) * 0.5 = 2.87.
                Val = PosHotVal(0) - ((PosHotVal(0) - PosHotterVal(0)) * Percentage)
            ElseIf TempCelcius > -40 And TempCelcius < -10 Then
                ' Example at 9000 ft and -25 °C: Val = 2.87 and Val2 = 2.96 + (3.48 - 2.96) * 0.5
                ' = 3.22.
                Val = PosHotVal(0) - ((PosHotVal(0) - PosHotterVal(0)) * Percentage)
                Val2 = PosHotVal(1) - ((PosHotVal(1) - PosHotterVal(1)) * Percentage)
                Percentage = (TempCelcius - -40) / 30
                ' A temperature fraction of 0.5 gives 2.87 + 0.35 * 0.5 = 3.045.
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = -10 Then
                Val = PosHotVal(1) - ((PosHotVal(1) - PosHotterVal(1)) * Percentage)
            ElseIf TempCelcius > -10 And TempCelcius < -5 Then
                Val = PosHotVal(1) - ((PosHotVal(1) - PosHotterVal(1)) * Percentage)
                Val2 = PosHotVal(2) - ((PosHotVal(2) - PosHotterVal(2)) * Percentage)
                Percentage = (TempCelcius - -10) / 5
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = -5 Then
                Val = PosHotVal(2) - ((PosHotVal(2) - PosHotterVal(2)) * Percentage)
            ElseIf TempCelcius > -5 And TempCelcius < 0 Then
                Val = PosHotVal(2) - ((PosHotVal(2) - PosHotterVal(2)) * Percentage)
                Val2 = PosHotVal(3) - ((PosHotVal(3) - PosHotterVal(3)) * Percentage)
                Percentage = (TempCelcius - -5) / 5
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = 0 Then
                ' At 9000 ft and 0 °C: 3.09 + (3.63 - 3.09) * 0.5 = 3.36.
                Val = PosHotVal(3) - ((PosHotVal(3) - PosHotterVal(3)) * Percentage)
            ElseIf TempCelcius > 0 And TempCelcius < 5 Then
                ' Example at 9000 ft and 1 °C: Val = 3.36 and Val2 = 3.24 + (3.82 - 3.24) * 0.5 =
                ' 3.53.
                Val = PosHotVal(3) - ((PosHotVal(3) - PosHotterVal(3)) * Percentage)
                Val2 = PosHotVal(4) - ((PosHotVal(4) - PosHotterVal(4)) * Percentage)
                Percentage = (TempCelcius - 0) / 5
                ' A temperature fraction of 0.2 gives 3.36 + 0.17 * 0.2 = 3.394.
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = 5 Then
                Val = PosHotVal(4) - ((PosHotVal(4) - PosHotterVal(4)) * Percentage)
            ElseIf TempCelcius > 5 And TempCelcius < 10 Then
                Val = PosHotVal(4) - ((PosHotVal(4) - PosHotterVal(4)) * Percentage)
                Val2 = PosHotVal(5) - ((PosHotVal(5) - PosHotterVal(5)) * Percentage)
                Percentage = (TempCelcius - 5) / 5
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = 10 Then
                ' At 9500 ft and 10 °C: 3.42 + 0.63 * 0.75 = 3.8925.
                Val = PosHotVal(5) - ((PosHotVal(5) - PosHotterVal(5)) * Percentage)
            ElseIf TempCelcius > 10 And TempCelcius < 15 Then
                Val = PosHotVal(5) - ((PosHotVal(5) - PosHotterVal(5)) * Percentage)
                Val2 = PosHotVal(6) - ((PosHotVal(6) - PosHotterVal(6)) * Percentage)
                Percentage = (TempCelcius - 10) / 5
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = 15 Then
                Val = PosHotVal(6) - ((PosHotVal(6) - PosHotterVal(6)) * Percentage)
            ElseIf TempCelcius > 15 And TempCelcius < 20 Then
                Val = PosHotVal(6) - ((PosHotVal(6) - PosHotterVal(6)) * Percentage)
                Val2 = PosHotVal(7) - ((PosHotVal(7) - PosHotterVal(7)) * Percentage)
                Percentage = (TempCelcius - 15) / 5
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = 20 Then
                ' At 9000 ft and 20 °C: 3.8 + (4.5 - 3.8) * 0.5 = 4.15.
                Val = PosHotVal(7) - ((PosHotVal(7) - PosHotterVal(7)) * Percentage)
            ElseIf TempCelcius > 20 And TempCelcius < 25 Then
                ' Example at 9000 ft and 23 °C: Val = 4.15 and Val2 = 4.03 + (4.77 - 4.03) * 0.5 =
                ' 4.4.
                Val = PosHotVal(7) - ((PosHotVal(7) - PosHotterVal(7)) * Percentage)
                Val2 = PosHotVal(8) - ((PosHotVal(8) - PosHotterVal(8)) * Percentage)
                Percentage = (TempCelcius - 20) / 5
                ' A temperature fraction of 0.6 gives 4.15 + 0.25 * 0.6 = 4.3.
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = 25 Then
                Val = PosHotVal(8) - ((PosHotVal(8) - PosHotterVal(8)) * Percentage)
            ElseIf TempCelcius > 25 And TempCelcius < 30 Then
                Val = PosHotVal(8) - ((PosHotVal(8) - PosHotterVal(8)) * Percentage)
                Val2 = PosHotVal(9) - ((PosHotVal(9) - PosHotterVal(9)) * Percentage)
                Percentage = (TempCelcius - 25) / 5
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = 30 Then
                Val = PosHotVal(9) - ((PosHotVal(9) - PosHotterVal(9)) * Percentage)
            ElseIf TempCelcius > 30 And TempCelcius < 35 Then
                Val = PosHotVal(9) - ((PosHotVal(9) - PosHotterVal(9)) * Percentage)
                Val2 = PosHotVal(10) - ((PosHotVal(10) - PosHotterVal(10)) * Percentage)
                Percentage = (TempCelcius - 30) / 5
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = 35 Then
                Val = PosHotVal(10) - ((PosHotVal(10) - PosHotterVal(10)) * Percentage)
            ElseIf TempCelcius > 35 And TempCelcius < 40 Then
                Val = PosHotVal(10) - ((PosHotVal(10) - PosHotterVal(10)) * Percentage)
                Val2 = PosHotVal(11) - ((PosHotVal(11) - PosHotterVal(11)) * Percentage)
                Percentage = (TempCelcius - 35) / 5
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = 40 Then
                ' At 9000 ft and 40 °C: 4.8 + (5.74 - 4.8) * 0.5 = 5.27.
                Val = PosHotVal(11) - ((PosHotVal(11) - PosHotterVal(11)) * Percentage)
            ElseIf TempCelcius > 40 And TempCelcius < 45 Then
                Val = PosHotVal(11) - ((PosHotVal(11) - PosHotterVal(11)) * Percentage)
                Val2 = PosHotVal(12) - ((PosHotVal(12) - PosHotterVal(12)) * Percentage)
                Percentage = (TempCelcius - 40) / 5
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = 45 Then
                Val = PosHotVal(12) - ((PosHotVal(12) - PosHotterVal(12)) * Percentage)
            ElseIf TempCelcius > 45 And TempCelcius < 50 Then
                ' Example at 9000 ft and 48 °C: Val = 5.18 + (6.2 - 5.18) * 0.5 = 5.69 and Val2 =
                ' 6.185.
                Val = PosHotVal(12) - ((PosHotVal(12) - PosHotterVal(12)) * Percentage)
                Val2 = PosHotVal(13) - ((PosHotVal(13) - PosHotterVal(13)) * Percentage)
                Percentage = (TempCelcius - 45) / 5
                ' A temperature fraction of 0.6 gives 5.69 + 0.495 * 0.6 = 5.987.
                Val = (Val) - ((Val) - (Val2)) * Percentage
            ElseIf TempCelcius = 50 Then
                ' At 9000 ft and 50 °C the result is 6.185.
                Val = PosHotVal(13) - ((PosHotVal(13) - PosHotterVal(13)) * Percentage)
            End If
        ElseIf PressureAlt = 10000 Then
            ' At exactly 10000 ft the PosHotterVal row is used on its own. This is the top edge of
            ' the chart; for example, 50 °C here returns 6.8.
            If TempCelcius = -40 Then
                ' A PressureAlt of 10000.0 still matches this branch, because Decimal equality
                ' ignores trailing zeros. By contrast, 10000.01 matches nothing and returns 0.
                Val = PosHotterVal(0)
            ElseIf TempCelcius > -40 And TempCelcius < -10 Then
                Percentage = (TempCelcius - -40) / 30
                ' At 10000 ft and -25 °C: 3.1 + (3.48 - 3.1) * 0.5 = 3.29.
                Val = PosHotterVal(0) - ((PosHotterVal(0) - PosHotterVal(1)) * Percentage)
            ElseIf TempCelcius = -10 Then
                Val = PosHotterVal(1)
            ElseIf TempCelcius > -10 And TempCelcius < -5 Then
                Percentage = (TempCelcius - -10) / 5
                ' At -9 °C: 3.48 + 0.05 * 0.2 = 3.49.
                Val = PosHotterVal(1) - ((PosHotterVal(1) - PosHotterVal(2)) * Percentage)
            ElseIf TempCelcius = -5 Then
                Val = PosHotterVal(2)
            ElseIf TempCelcius > -5 And TempCelcius < 0 Then
                Percentage = (TempCelcius - -5) / 5
                Val = PosHotterVal(2) - ((PosHotterVal(2) - PosHotterVal(3)) * Percentage)
            ElseIf TempCelcius = 0 Then
                Val = PosHotterVal(3)
            ElseIf TempCelcius > 0 And TempCelcius < 5 Then
                Percentage = (TempCelcius - 0) / 5
                ' At 3 °C: 3.63 + 0.19 * 0.6 = 3.744.
                Val = PosHotterVal(3) - ((PosHotterVal(3) - PosHotterVal(4)) * Percentage)
            ElseIf TempCelcius = 5 Then
                Val = PosHotterVal(4)
            ElseIf TempCelcius > 5 And TempCelcius < 10 Then
                Percentage = (TempCelcius - 5) / 5
                Val = PosHotterVal(4) - ((PosHotterVal(4) - PosHotterVal(5)) * Percentage)
            ElseIf TempCelcius = 10 Then
                Val = PosHotterVal(5)
            ElseIf TempCelcius > 10 And TempCelcius < 15 Then
                Percentage = (TempCelcius - 10) / 5
                ' At 12 °C: 4.05 + 0.23 * 0.4 = 4.142.
                Val = PosHotterVal(5) - ((PosHotterVal(5) - PosHotterVal(6)) * Percentage)
            ElseIf TempCelcius = 15 Then
                Val = PosHotterVal(6)
            ElseIf TempCelcius > 15 And TempCelcius < 20 Then
                Percentage = (TempCelcius - 15) / 5
                Val = PosHotterVal(6) - ((PosHotterVal(6) - PosHotterVal(7)) * Percentage)
            ElseIf TempCelcius = 20 Then
                Val = PosHotterVal(7)
            ElseIf TempCelcius > 20 And TempCelcius < 25 Then
                Percentage = (TempCelcius - 20) / 5
                Val = PosHotterVal(7) - ((PosHotterVal(7) - PosHotterVal(8)) * Percentage)
            ElseIf TempCelcius = 25 Then
                Val = PosHotterVal(8)
            ElseIf TempCelcius > 25 And TempCelcius < 30 Then
                Percentage = (TempCelcius - 25) / 5
                ' At 27 °C: 4.77 + 0.28 * 0.4 = 4.882.
                Val = PosHotterVal(8) - ((PosHotterVal(8) - PosHotterVal(9)) * Percentage)
            ElseIf TempCelcius = 30 Then
                Val = PosHotterVal(9)
            ElseIf TempCelcius > 30 And TempCelcius < 35 Then
                Percentage = (TempCelcius - 30) / 5
                Val = PosHotterVal(9) - ((PosHotterVal(9) - PosHotterVal(10)) * Percentage)
            ElseIf TempCelcius = 35 Then
                Val = PosHotterVal(10)
            ElseIf TempCelcius > 35 And TempCelcius < 40 Then
                Percentage = (TempCelcius - 35) / 5
                ' At 38 °C: 5.36 + 0.38 * 0.6 = 5.588.
                Val = PosHotterVal(10) - ((PosHotterVal(10) - PosHotterVal(11)) * Percentage)
            ElseIf TempCelcius = 40 Then
                Val = PosHotterVal(11)
            ElseIf TempCelcius > 40 And TempCelcius < 45 Then
                Percentage = (TempCelcius - 40) / 5
                Val = PosHotterVal(11) - ((PosHotterVal(11) - PosHotterVal(12)) * Percentage)
            ElseIf TempCelcius = 45 Then
                Val = PosHotterVal(12)
            ElseIf TempCelcius > 45 And TempCelcius < 50 Then
                Percentage = (TempCelcius - 45) / 5
                ' At 48 °C: 6.2 + 0.6 * 0.6 = 6.56.
                Val = PosHotterVal(12) - ((PosHotterVal(12) - PosHotterVal(13)) * Percentage)
            ElseIf TempCelcius = 50 Then
                Val = PosHotterVal(13)
            End If
        End If
        ' The chart value is scaled by SolderaFactor. For example, 2.01 with a SolderaFactor of 0.9 gives
        ' 1.809. When the inputs were off the chart, Val is 0 and the result is 0 whatever
        ' SolderaFactor is.
        If SolderaFactor = 1 Then
            ' With a SolderaFactor of exactly 1 the chart value passes through unchanged. For
            ' example, 6.56 at 10000 ft and 48 °C is returned as 6.56.
            Return Val * SolderaFactor
        Else
            ' Any other factor scales the result in proportion: values below 1 shrink it and
            ' values above 1 enlarge it. At 9000 ft and 0 °C, 3.36 * 1.1 = 3.696.
            Return Val * SolderaFactor
        End If

    End Function

End Class
