Partial Public Class clsPW220
    ''' <summary>
    ''' Returns the military-power fuel index for a gross weight in pounds and a cruise altitude in
    ''' feet, read from a table of weight columns and altitude rows. Weight is first rounded to
    ''' whole thousands of pounds. Altitudes of 0, below 0 or above 45,000 ft return 0. A rounded
    ''' weight under 18 (thousand pounds) matches no branch, so it also returns 0. A rounded weight
    ''' of 38 or more uses the 38,000 lb column, with no extrapolation.
    ''' </summary>
    Public Function SolderaFuelIndex(ByVal GrossWeight As Integer, ByVal CruiseAlt As Integer) As Double
        ' This starting 0.0 is also the result when an altitude band is entered but no weight
        ' branch matches. With the integer weight after rounding, that happens only for values
        ' under 18.
        Dim ReturnValue As Double = 0.0

        ' x holds the altitude fraction in the bands between two rows. In the exact-altitude
        ' branches it holds the weight fraction instead. No branch uses it for both, so reusing
        ' one variable is harmless as long as each branch sets it before reading it.
        Dim x As Double

        ' Each array has upper bound 10, so it holds 11 entries, indices 0 to 10. Index i is the
        ' column for 18 + 2*i thousand pounds: 0 is 18,000 lb, 5 is 28,000 lb, 10 is 38,000 lb.
        ' The number in the name is the altitude row in thousands of feet. The arrays are local,
        ' so every call rebuilds them and no values carry over between calls.
        Dim SolderaFuelTable0(10), SolderaFuelTable5(10), SolderaFuelTable10(10) As Double
        Dim SolderaFuelTable15(10), SolderaFuelTable20(10), SolderaFuelTable25(10) As Double
        Dim SolderaFuelTable30(10), SolderaFuelTable35(10), SolderaFuelTable40(10) As Double
        Dim SolderaFuelTable45(10) As Double

        ' The zero row lets the band from 0 to 5,000 ft use the same interpolation as every other
        ' band, starting from 0 at 0 ft. Altitude exactly 0 is answered directly further down and
        ' gives the same 0.
        SolderaFuelTable0(0) = 0.0
        SolderaFuelTable0(1) = 0.0
        SolderaFuelTable0(2) = 0.0
        SolderaFuelTable0(3) = 0.0
        SolderaFuelTable0(4) = 0.0
        SolderaFuelTable0(5) = 0.0
        SolderaFuelTable0(6) = 0.0
        SolderaFuelTable0(7) = 0.0
        SolderaFuelTable0(8) = 0.0
        SolderaFuelTable0(9) = 0.0
        SolderaFuelTable0(10) = 0.0

        ' Within each row the values rise with weight, and in every column the rows rise with
        ' altitude up to 40,000 ft. The bands below interpolate between adjacent entries, so any
        ' edit must keep the 11-entry layout and column order intact.
        SolderaFuelTable5(0) = 0.59
        SolderaFuelTable5(1) = 0.61
        SolderaFuelTable5(2) = 0.7
        SolderaFuelTable5(3) = 0.78
        SolderaFuelTable5(4) = 0.81
        SolderaFuelTable5(5) = 0.9
        SolderaFuelTable5(6) = 0.99
        SolderaFuelTable5(7) = 1.02
        SolderaFuelTable5(8) = 1.1
        SolderaFuelTable5(9) = 1.2
        SolderaFuelTable5(10) = 1.25

        SolderaFuelTable10(0) = 1.19
        SolderaFuelTable10(1) = 1.28
        SolderaFuelTable10(2) = 1.41
        SolderaFuelTable10(3) = 1.55
        SolderaFuelTable10(4) = 1.68
        SolderaFuelTable10(5) = 1.82
        SolderaFuelTable10(6) = 1.98
        SolderaFuelTable10(7) = 2.11
        SolderaFuelTable10(8) = 2.25
        SolderaFuelTable10(9) = 2.41
        SolderaFuelTable10(10) = 2.6

        SolderaFuelTable15(0) = 1.79
        SolderaFuelTable15(1) = 1.98
        SolderaFuelTable15(2) = 2.18
        SolderaFuelTable15(3) = 2.39
        SolderaFuelTable15(4) = 2.6
        SolderaFuelTable15(5) = 2.82
        SolderaFuelTable15(6) = 3.05
        SolderaFuelTable15(7) = 3.28
        SolderaFuelTable15(8) = 3.5
        SolderaFuelTable15(9) = 3.75
        SolderaFuelTable15(10) = 4.0

        SolderaFuelTable20(0) = 2.2
        SolderaFuelTable20(1) = 2.45
        SolderaFuelTable20(2) = 2.7
        SolderaFuelTable20(3) = 3.0
        SolderaFuelTable20(4) = 3.25
        SolderaFuelTable20(5) = 3.55
        SolderaFuelTable20(6) = 3.82
        SolderaFuelTable20(7) = 4.12
        SolderaFuelTable20(8) = 4.45
        SolderaFuelTable20(9) = 4.75
        SolderaFuelTable20(10) = 5.05

        SolderaFuelTable25(0) = 2.6
        SolderaFuelTable25(1) = 2.92
        SolderaFuelTable25(2) = 3.22
        SolderaFuelTable25(3) = 3.58
        SolderaFuelTable25(4) = 3.9
        SolderaFuelTable25(5) = 4.22
        SolderaFuelTable25(6) = 4.6
        SolderaFuelTable25(7) = 4.95
        SolderaFuelTable25(8) = 5.32
        SolderaFuelTable25(9) = 5.75
        SolderaFuelTable25(10) = 6.13

        SolderaFuelTable30(0) = 3.03
        SolderaFuelTable30(1) = 3.4
        SolderaFuelTable30(2) = 3.78
        SolderaFuelTable30(3) = 4.15
        SolderaFuelTable30(4) = 4.55
        SolderaFuelTable30(5) = 4.98
        SolderaFuelTable30(6) = 5.4
        SolderaFuelTable30(7) = 5.83
        SolderaFuelTable30(8) = 6.33
        SolderaFuelTable30(9) = 6.85
        SolderaFuelTable30(10) = 7.39

        SolderaFuelTable35(0) = 3.48
        SolderaFuelTable35(1) = 3.9
        SolderaFuelTable35(2) = 4.33
        SolderaFuelTable35(3) = 4.8
        SolderaFuelTable35(4) = 5.3
        SolderaFuelTable35(5) = 5.8
        SolderaFuelTable35(6) = 6.35
        SolderaFuelTable35(7) = 6.95
        SolderaFuelTable35(8) = 7.63
        SolderaFuelTable35(9) = 8.43
        SolderaFuelTable35(10) = 9.23

        ' At 40,000 ft columns 9 and 10 both hold 12.0, so every weight from 36,000 lb up gives
        ' 12.0 at this altitude. The odd weight 37 therefore also gives 12.0.
        SolderaFuelTable40(0) = 4.0
        SolderaFuelTable40(1) = 4.56
        SolderaFuelTable40(2) = 5.08
        SolderaFuelTable40(3) = 5.68
        SolderaFuelTable40(4) = 6.35
        SolderaFuelTable40(5) = 7.15
        SolderaFuelTable40(6) = 8.1
        SolderaFuelTable40(7) = 9.2
        SolderaFuelTable40(8) = 10.4
        SolderaFuelTable40(9) = 12.0
        SolderaFuelTable40(10) = 12.0

        ' At 45,000 ft the row is flat at 11.2 from column 5 (28,000 lb) through column 10. From
        ' 28,000 lb upward the 45,000 ft values are lower than the matching 40,000 ft values. In
        ' that region the index falls as altitude climbs from 40,000 to 45,000 ft.
        SolderaFuelTable45(0) = 4.63
        SolderaFuelTable45(1) = 5.33
        SolderaFuelTable45(2) = 6.2
        SolderaFuelTable45(3) = 7.33
        SolderaFuelTable45(4) = 9.0
        SolderaFuelTable45(5) = 11.2
        SolderaFuelTable45(6) = 11.2
        SolderaFuelTable45(7) = 11.2
        SolderaFuelTable45(8) = 11.2
        SolderaFuelTable45(9) = 11.2
        SolderaFuelTable45(10) = 11.2

        ' VB "/" divides in floating point, and CInt then rounds half to even. So 18,499 becomes
        ' 18 and 18,500 (18.5) also becomes 18. 18,501 becomes 19, 19,500 becomes 20, 17,500
        ' becomes 18 and 17,499 becomes 17. After this line GrossWeight is a whole number of
        ' thousands. The only value strictly between two even columns is therefore the odd number
        ' in the middle, and every weight fraction below works out to exactly 0.5. The parameter
        ' is ByVal, so overwriting it does not change the caller's value.
        GrossWeight = CInt(GrossWeight / 1000)

        ' Exactly 0 ft returns 0 without reaching the zero row. Negative altitudes fall through to
        ' the final Else, which also returns 0.
        If (CruiseAlt = 0) Then
            ReturnValue = 0
        ElseIf ((CruiseAlt > 0) And (CruiseAlt < 5000)) Then
            ' Fraction of the way from 0 ft to 5,000 ft, always strictly between 0 and 1 here. The
            ' "- 0" keeps the same form as the other bands. For example, 2,000 ft gives x = 0.4.
            ' Because the lower row is all zero, the result is the 5,000 ft value scaled by x:
            ' 18,000 lb gives 0 + 0.59 * 0.4 = 0.236, and 38,000 lb at 4,000 ft gives 1.25 * 0.8 =
            ' 1.0.
            x = (CruiseAlt - 0) / (5000 - 0)

            ' The weight tests run in ascending order: an equality test for each even column, then
            ' an open range to the next column. Since GrossWeight is an integer, each range holds
            ' only one odd value. Between-column branches pass Interpolate the lower weight of the
            ' bracket, the 2 (thousand pound) step and the rounded weight. They then pass the
            ' lower-row and upper-row values at the lower column, the same pair at the upper
            ' column, and x. The lower column index i must stay paired with i + 1 and with the
            ' bracket's lower weight 18 + 2*i.
            If (GrossWeight = 18) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable0(0) + (SolderaFuelTable5(0) - SolderaFuelTable0(0)) * x
            ElseIf ((GrossWeight > 18) And (GrossWeight < 20)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(18, 2, GrossWeight, SolderaFuelTable0(0), SolderaFuelTable5(0), SolderaFuelTable0(1), SolderaFuelTable5(1), x)
            ElseIf (GrossWeight = 20) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable0(1) + (SolderaFuelTable5(1) - SolderaFuelTable0(1)) * x
            ElseIf ((GrossWeight > 20) And (GrossWeight < 22)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(20, 2, GrossWeight, SolderaFuelTable0(1), SolderaFuelTable5(1), SolderaFuelTable0(2), SolderaFuelTable5(2), x)
            ElseIf (GrossWeight = 22) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable0(2) + (SolderaFuelTable5(2) - SolderaFuelTable0(2)) * x
            ElseIf ((GrossWeight > 22) And (GrossWeight < 24)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(22, 2, GrossWeight, SolderaFuelTable0(2), SolderaFuelTable5(2), SolderaFuelTable0(3), SolderaFuelTable5(3), x)
            ElseIf (GrossWeight = 24) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable0(3) + (SolderaFuelTable5(3) - SolderaFuelTable0(3)) * x
            ElseIf ((GrossWeight > 24) And (GrossWeight < 26)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(24, 2, GrossWeight, SolderaFuelTable0(3), SolderaFuelTable5(3), SolderaFuelTable0(4), SolderaFuelTable5(4), x)
            ElseIf (GrossWeight = 26) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable0(4) + (SolderaFuelTable5(4) - SolderaFuelTable0(4)) * x
            ElseIf ((GrossWeight > 26) And (GrossWeight < 28)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(26, 2, GrossWeight, SolderaFuelTable0(4), SolderaFuelTable5(4), SolderaFuelTable0(5), SolderaFuelTable5(5), x)
            ElseIf (GrossWeight = 28) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable0(5) + (SolderaFuelTable5(5) - SolderaFuelTable0(5)) * x
            ElseIf ((GrossWeight > 28) And (GrossWeight < 30)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(28, 2, GrossWeight, SolderaFuelTable0(5), SolderaFuelTable5(5), SolderaFuelTable0(6), SolderaFuelTable5(6), x)
            ElseIf (GrossWeight = 30) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable0(6) + (SolderaFuelTable5(6) - SolderaFuelTable0(6)) * x
            ElseIf ((GrossWeight > 30) And (GrossWeight < 32)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(30, 2, GrossWeight, SolderaFuelTable0(6), SolderaFuelTable5(6), SolderaFuelTable0(7), SolderaFuelTable5(7), x)
            ElseIf (GrossWeight = 32) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable0(7) + (SolderaFuelTable5(7) - SolderaFuelTable0(7)) * x
            ElseIf ((GrossWeight > 32) And (GrossWeight < 34)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(32, 2, GrossWeight, SolderaFuelTable0(7), SolderaFuelTable5(7), SolderaFuelTable0(8), SolderaFuelTable5(8), x)
            ElseIf (GrossWeight = 34) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable0(8) + (SolderaFuelTable5(8) - SolderaFuelTable0(8)) * x
            ElseIf ((GrossWeight > 34) And (GrossWeight < 36)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(34, 2, GrossWeight, SolderaFuelTable0(8), SolderaFuelTable5(8), SolderaFuelTable0(9), SolderaFuelTable5(9), x)
            ElseIf (GrossWeight = 36) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable0(9) + (SolderaFuelTable5(9) - SolderaFuelTable0(9)) * x
            ElseIf ((GrossWeight > 36) And (GrossWeight < 38)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(36, 2, GrossWeight, SolderaFuelTable0(9), SolderaFuelTable5(9), SolderaFuelTable0(10), SolderaFuelTable5(10), x)
            ElseIf (GrossWeight >= 38) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable0(10) + (SolderaFuelTable5(10) - SolderaFuelTable0(10)) * x
            End If
        ElseIf (CruiseAlt = 5000) Then
            ' Altitude sits exactly on the 5,000 ft row, so only weight is interpolated, within
            ' the SolderaFuelTable5 row. Even weights read a column directly. Odd weights take the
            ' midpoint of the two neighbouring columns.
            If (GrossWeight = 18) Then
                ' 18,000 lb at 5,000 ft gives 0.59.
                ReturnValue = SolderaFuelTable5(0)
            ElseIf ((GrossWeight > 18) And (GrossWeight < 20)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 18) / (20 - 18)
                ' A - (A - B) * x is the same as A + (B - A) * x. With weight 19, x = (19 - 18) /
                ' 2 = 0.5, so the result is 0.59 - (0.59 - 0.61) * 0.5 = 0.60.
                ReturnValue = SolderaFuelTable5(0) - (SolderaFuelTable5(0) - SolderaFuelTable5(1)) * x
            ElseIf (GrossWeight = 20) Then
                ReturnValue = SolderaFuelTable5(1)
            ElseIf ((GrossWeight > 20) And (GrossWeight < 22)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 20) / (22 - 20)
                ' Weight 21 gives 0.61 - (0.61 - 0.7) * 0.5 = 0.655.
                ReturnValue = SolderaFuelTable5(1) - (SolderaFuelTable5(1) - SolderaFuelTable5(2)) * x
            ElseIf (GrossWeight = 22) Then
                ReturnValue = SolderaFuelTable5(2)
            ElseIf ((GrossWeight > 22) And (GrossWeight < 24)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 22) / (24 - 22)
                ReturnValue = SolderaFuelTable5(2) - (SolderaFuelTable5(2) - SolderaFuelTable5(3)) * x
            ElseIf (GrossWeight = 24) Then
                ReturnValue = SolderaFuelTable5(3)
            ElseIf ((GrossWeight > 24) And (GrossWeight < 26)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 24) / (26 - 24)
                ReturnValue = SolderaFuelTable5(3) - (SolderaFuelTable5(3) - SolderaFuelTable5(4)) * x
            ElseIf (GrossWeight = 26) Then
                ReturnValue = SolderaFuelTable5(4)
            ElseIf ((GrossWeight > 26) And (GrossWeight < 28)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 26) / (28 - 26)
                ReturnValue = SolderaFuelTable5(4) - (SolderaFuelTable5(4) - SolderaFuelTable5(5)) * x
            ElseIf (GrossWeight = 28) Then
                ReturnValue = SolderaFuelTable5(5)
            ElseIf ((GrossWeight > 28) And (GrossWeight < 30)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 28) / (30 - 28)
                ReturnValue = SolderaFuelTable5(5) - (SolderaFuelTable5(5) - SolderaFuelTable5(6)) * x
            ElseIf (GrossWeight = 30) Then
                ReturnValue = SolderaFuelTable5(6)
            ElseIf ((GrossWeight > 30) And (GrossWeight < 32)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 30) / (32 - 30)
                ReturnValue = SolderaFuelTable5(6) - (SolderaFuelTable5(6) - SolderaFuelTable5(7)) * x
            ElseIf (GrossWeight = 32) Then
                ReturnValue = SolderaFuelTable5(7)
            ElseIf ((GrossWeight > 32) And (GrossWeight < 34)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 32) / (34 - 32)
                ReturnValue = SolderaFuelTable5(7) - (SolderaFuelTable5(7) - SolderaFuelTable5(8)) * x
            ElseIf (GrossWeight = 34) Then
                ReturnValue = SolderaFuelTable5(8)
            ElseIf ((GrossWeight > 34) And (GrossWeight < 36)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 34) / (36 - 34)
                ReturnValue = SolderaFuelTable5(8) - (SolderaFuelTable5(8) - SolderaFuelTable5(9)) * x
            ElseIf (GrossWeight = 36) Then
                ReturnValue = SolderaFuelTable5(9)
            ElseIf ((GrossWeight > 36) And (GrossWeight < 38)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 36) / (38 - 36)
                ReturnValue = SolderaFuelTable5(9) - (SolderaFuelTable5(9) - SolderaFuelTable5(10)) * x
            ElseIf (GrossWeight >= 38) Then
                ' Any rounded weight of 38 or more, i.e. any gross weight from 37,500 lb up, is
                ' held at the last column, 1.25 here. A 40,000 lb aircraft therefore gets the same
                ' value as a 38,000 lb one.
                ReturnValue = SolderaFuelTable5(10)
            End If
        ElseIf ((CruiseAlt > 5000) And (CruiseAlt < 10000)) Then
            ' Fraction of the way from 5,000 ft to 10,000 ft. Integer subtraction is done first,
            ' then "/" gives a Double. At 7,500 ft, x = 2,500 / 5,000 = 0.5. At 18,000 lb the
            ' result is then 0.59 + (1.19 - 0.59) * 0.5 = 0.89.
            x = (CruiseAlt - 5000) / (10000 - 5000)

            ' Same weight chain as the band below 5,000 ft; only the pair of rows changes, here
            ' SolderaFuelTable5 and SolderaFuelTable10. Weights under 18 again fall through and leave 0.
            If (GrossWeight = 18) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable5(0) + (SolderaFuelTable10(0) - SolderaFuelTable5(0)) * x
            ElseIf ((GrossWeight > 18) And (GrossWeight < 20)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(18, 2, GrossWeight, SolderaFuelTable5(0), SolderaFuelTable10(0), SolderaFuelTable5(1), SolderaFuelTable10(1), x)
            ElseIf (GrossWeight = 20) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable5(1) + (SolderaFuelTable10(1) - SolderaFuelTable5(1)) * x
            ElseIf ((GrossWeight > 20) And (GrossWeight < 22)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(20, 2, GrossWeight, SolderaFuelTable5(1), SolderaFuelTable10(1), SolderaFuelTable5(2), SolderaFuelTable10(2), x)
            ElseIf (GrossWeight = 22) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable5(2) + (SolderaFuelTable10(2) - SolderaFuelTable5(2)) * x
            ElseIf ((GrossWeight > 22) And (GrossWeight < 24)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(22, 2, GrossWeight, SolderaFuelTable5(2), SolderaFuelTable10(2), SolderaFuelTable5(3), SolderaFuelTable10(3), x)
            ElseIf (GrossWeight = 24) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable5(3) + (SolderaFuelTable10(3) - SolderaFuelTable5(3)) * x
            ElseIf ((GrossWeight > 24) And (GrossWeight < 26)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(24, 2, GrossWeight, SolderaFuelTable5(3), SolderaFuelTable10(3), SolderaFuelTable5(4), SolderaFuelTable10(4), x)
            ElseIf (GrossWeight = 26) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable5(4) + (SolderaFuelTable10(4) - SolderaFuelTable5(4)) * x
            ElseIf ((GrossWeight > 26) And (GrossWeight < 28)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(26, 2, GrossWeight, SolderaFuelTable5(4), SolderaFuelTable10(4), SolderaFuelTable5(5), SolderaFuelTable10(5), x)
            ElseIf (GrossWeight = 28) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable5(5) + (SolderaFuelTable10(5) - SolderaFuelTable5(5)) * x
            ElseIf ((GrossWeight > 28) And (GrossWeight < 30)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(28, 2, GrossWeight, SolderaFuelTable5(5), SolderaFuelTable10(5), SolderaFuelTable5(6), SolderaFuelTable10(6), x)
            ElseIf (GrossWeight = 30) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable5(6) + (SolderaFuelTable10(6) - SolderaFuelTable5(6)) * x
            ElseIf ((GrossWeight > 30) And (GrossWeight < 32)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(30, 2, GrossWeight, SolderaFuelTable5(6), SolderaFuelTable10(6), SolderaFuelTable5(7), SolderaFuelTable10(7), x)
            ElseIf (GrossWeight = 32) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable5(7) + (SolderaFuelTable10(7) - SolderaFuelTable5(7)) * x
            ElseIf ((GrossWeight > 32) And (GrossWeight < 34)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(32, 2, GrossWeight, SolderaFuelTable5(7), SolderaFuelTable10(7), SolderaFuelTable5(8), SolderaFuelTable10(8), x)
            ElseIf (GrossWeight = 34) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable5(8) + (SolderaFuelTable10(8) - SolderaFuelTable5(8)) * x
            ElseIf ((GrossWeight > 34) And (GrossWeight < 36)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(34, 2, GrossWeight, SolderaFuelTable5(8), SolderaFuelTable10(8), SolderaFuelTable5(9), SolderaFuelTable10(9), x)
            ElseIf (GrossWeight = 36) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable5(9) + (SolderaFuelTable10(9) - SolderaFuelTable5(9)) * x
            ElseIf ((GrossWeight > 36) And (GrossWeight < 38)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(36, 2, GrossWeight, SolderaFuelTable5(9), SolderaFuelTable10(9), SolderaFuelTable5(10), SolderaFuelTable10(10), x)
            ElseIf (GrossWeight >= 38) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable5(10) + (SolderaFuelTable10(10) - SolderaFuelTable5(10)) * x
            End If
        ElseIf (CruiseAlt = 10000) Then
            ' Exact 10,000 ft row. Weight 21 gives x = 0.5 and 1.28 - (1.28 - 1.41) * 0.5 = 1.345.
            If (GrossWeight = 18) Then
                ReturnValue = SolderaFuelTable10(0)
            ElseIf ((GrossWeight > 18) And (GrossWeight < 20)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 18) / (20 - 18)
                ' Weight 19 gives 1.19 - (1.19 - 1.28) * 0.5 = 1.235.
                ReturnValue = SolderaFuelTable10(0) - (SolderaFuelTable10(0) - SolderaFuelTable10(1)) * x
            ElseIf (GrossWeight = 20) Then
                ReturnValue = SolderaFuelTable10(1)
            ElseIf ((GrossWeight > 20) And (GrossWeight < 22)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 20) / (22 - 20)
                ReturnValue = SolderaFuelTable10(1) - (SolderaFuelTable10(1) - SolderaFuelTable10(2)) * x
            ElseIf (GrossWeight = 22) Then
                ReturnValue = SolderaFuelTable10(2)
            ElseIf ((GrossWeight > 22) And (GrossWeight < 24)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 22) / (24 - 22)
                ReturnValue = SolderaFuelTable10(2) - (SolderaFuelTable10(2) - SolderaFuelTable10(3)) * x
            ElseIf (GrossWeight = 24) Then
                ReturnValue = SolderaFuelTable10(3)
            ElseIf ((GrossWeight > 24) And (GrossWeight < 26)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 24) / (26 - 24)
                ReturnValue = SolderaFuelTable10(3) - (SolderaFuelTable10(3) - SolderaFuelTable10(4)) * x
            ElseIf (GrossWeight = 26) Then
                ReturnValue = SolderaFuelTable10(4)
            ElseIf ((GrossWeight > 26) And (GrossWeight < 28)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 26) / (28 - 26)
                ReturnValue = SolderaFuelTable10(4) - (SolderaFuelTable10(4) - SolderaFuelTable10(5)) * x
            ElseIf (GrossWeight = 28) Then
                ReturnValue = SolderaFuelTable10(5)
            ElseIf ((GrossWeight > 28) And (GrossWeight < 30)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 28) / (30 - 28)
                ReturnValue = SolderaFuelTable10(5) - (SolderaFuelTable10(5) - SolderaFuelTable10(6)) * x
            ElseIf (GrossWeight = 30) Then
                ReturnValue = SolderaFuelTable10(6)
            ElseIf ((GrossWeight > 30) And (GrossWeight < 32)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 30) / (32 - 30)
                ReturnValue = SolderaFuelTable10(6) - (SolderaFuelTable10(6) - SolderaFuelTable10(7)) * x
            ElseIf (GrossWeight = 32) Then
                ReturnValue = SolderaFuelTable10(7)
            ElseIf ((GrossWeight > 32) And (GrossWeight < 34)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 32) / (34 - 32)
                ReturnValue = SolderaFuelTable10(7) - (SolderaFuelTable10(7) - SolderaFuelTable10(8)) * x
            ElseIf (GrossWeight = 34) Then
                ReturnValue = SolderaFuelTable10(8)
            ElseIf ((GrossWeight > 34) And (GrossWeight < 36)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 34) / (36 - 34)
                ReturnValue = SolderaFuelTable10(8) - (SolderaFuelTable10(8) - SolderaFuelTable10(9)) * x
            ElseIf (GrossWeight = 36) Then
                ReturnValue = SolderaFuelTable10(9)
            ElseIf ((GrossWeight > 36) And (GrossWeight < 38)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 36) / (38 - 36)
                ReturnValue = SolderaFuelTable10(9) - (SolderaFuelTable10(9) - SolderaFuelTable10(10)) * x
            ElseIf (GrossWeight >= 38) Then
                ' Clamped to the 38,000 lb column, 2.6 at this altitude.
                ReturnValue = SolderaFuelTable10(10)
            End If
        ElseIf ((CruiseAlt > 10000) And (CruiseAlt < 15000)) Then
            ' Fraction of the way from 10,000 ft to 15,000 ft. At 12,500 ft, x = 0.5. At 24,000 lb
            ' (column 3) the result is 1.55 + (2.39 - 1.55) * 0.5 = 1.97.
            x = (CruiseAlt - 10000) / (15000 - 10000)

            ' Rows SolderaFuelTable10 and SolderaFuelTable15. The column pairing is identical to the
            ' earlier bands.
            If (GrossWeight = 18) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable10(0) + (SolderaFuelTable15(0) - SolderaFuelTable10(0)) * x
            ElseIf ((GrossWeight > 18) And (GrossWeight < 20)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(18, 2, GrossWeight, SolderaFuelTable10(0), SolderaFuelTable15(0), SolderaFuelTable10(1), SolderaFuelTable15(1), x)
            ElseIf (GrossWeight = 20) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable10(1) + (SolderaFuelTable15(1) - SolderaFuelTable10(1)) * x
            ElseIf ((GrossWeight > 20) And (GrossWeight < 22)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(20, 2, GrossWeight, SolderaFuelTable10(1), SolderaFuelTable15(1), SolderaFuelTable10(2), SolderaFuelTable15(2), x)
            ElseIf (GrossWeight = 22) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable10(2) + (SolderaFuelTable15(2) - SolderaFuelTable10(2)) * x
            ElseIf ((GrossWeight > 22) And (GrossWeight < 24)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(22, 2, GrossWeight, SolderaFuelTable10(2), SolderaFuelTable15(2), SolderaFuelTable10(3), SolderaFuelTable15(3), x)
            ElseIf (GrossWeight = 24) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable10(3) + (SolderaFuelTable15(3) - SolderaFuelTable10(3)) * x
            ElseIf ((GrossWeight > 24) And (GrossWeight < 26)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(24, 2, GrossWeight, SolderaFuelTable10(3), SolderaFuelTable15(3), SolderaFuelTable10(4), SolderaFuelTable15(4), x)
            ElseIf (GrossWeight = 26) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable10(4) + (SolderaFuelTable15(4) - SolderaFuelTable10(4)) * x
            ElseIf ((GrossWeight > 26) And (GrossWeight < 28)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(26, 2, GrossWeight, SolderaFuelTable10(4), SolderaFuelTable15(4), SolderaFuelTable10(5), SolderaFuelTable15(5), x)
            ElseIf (GrossWeight = 28) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable10(5) + (SolderaFuelTable15(5) - SolderaFuelTable10(5)) * x
            ElseIf ((GrossWeight > 28) And (GrossWeight < 30)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(28, 2, GrossWeight, SolderaFuelTable10(5), SolderaFuelTable15(5), SolderaFuelTable10(6), SolderaFuelTable15(6), x)
            ElseIf (GrossWeight = 30) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable10(6) + (SolderaFuelTable15(6) - SolderaFuelTable10(6)) * x
            ElseIf ((GrossWeight > 30) And (GrossWeight < 32)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(30, 2, GrossWeight, SolderaFuelTable10(6), SolderaFuelTable15(6), SolderaFuelTable10(7), SolderaFuelTable15(7), x)
            ElseIf (GrossWeight = 32) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable10(7) + (SolderaFuelTable15(7) - SolderaFuelTable10(7)) * x
            ElseIf ((GrossWeight > 32) And (GrossWeight < 34)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(32, 2, GrossWeight, SolderaFuelTable10(7), SolderaFuelTable15(7), SolderaFuelTable10(8), SolderaFuelTable15(8), x)
            ElseIf (GrossWeight = 34) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable10(8) + (SolderaFuelTable15(8) - SolderaFuelTable10(8)) * x
            ElseIf ((GrossWeight > 34) And (GrossWeight < 36)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(34, 2, GrossWeight, SolderaFuelTable10(8), SolderaFuelTable15(8), SolderaFuelTable10(9), SolderaFuelTable15(9), x)
            ElseIf (GrossWeight = 36) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable10(9) + (SolderaFuelTable15(9) - SolderaFuelTable10(9)) * x
            ElseIf ((GrossWeight > 36) And (GrossWeight < 38)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(36, 2, GrossWeight, SolderaFuelTable10(9), SolderaFuelTable15(9), SolderaFuelTable10(10), SolderaFuelTable15(10), x)
            ElseIf (GrossWeight >= 38) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable10(10) + (SolderaFuelTable15(10) - SolderaFuelTable10(10)) * x
            End If
        ElseIf (CruiseAlt = 15000) Then
            ' Exact 15,000 ft row. 18,000 lb gives 1.79 and any weight from 37,500 lb up gives
            ' 4.0.
            If (GrossWeight = 18) Then
                ReturnValue = SolderaFuelTable15(0)
            ElseIf ((GrossWeight > 18) And (GrossWeight < 20)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 18) / (20 - 18)
                ' Weight 19 gives 1.79 - (1.79 - 1.98) * 0.5 = 1.885.
                ReturnValue = SolderaFuelTable15(0) - (SolderaFuelTable15(0) - SolderaFuelTable15(1)) * x
            ElseIf (GrossWeight = 20) Then
                ReturnValue = SolderaFuelTable15(1)
            ElseIf ((GrossWeight > 20) And (GrossWeight < 22)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 20) / (22 - 20)
                ReturnValue = SolderaFuelTable15(1) - (SolderaFuelTable15(1) - SolderaFuelTable15(2)) * x
            ElseIf (GrossWeight = 22) Then
                ReturnValue = SolderaFuelTable15(2)
            ElseIf ((GrossWeight > 22) And (GrossWeight < 24)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 22) / (24 - 22)
                ReturnValue = SolderaFuelTable15(2) - (SolderaFuelTable15(2) - SolderaFuelTable15(3)) * x
            ElseIf (GrossWeight = 24) Then
                ReturnValue = SolderaFuelTable15(3)
            ElseIf ((GrossWeight > 24) And (GrossWeight < 26)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 24) / (26 - 24)
                ReturnValue = SolderaFuelTable15(3) - (SolderaFuelTable15(3) - SolderaFuelTable15(4)) * x
            ElseIf (GrossWeight = 26) Then
                ReturnValue = SolderaFuelTable15(4)
            ElseIf ((GrossWeight > 26) And (GrossWeight < 28)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 26) / (28 - 26)
                ReturnValue = SolderaFuelTable15(4) - (SolderaFuelTable15(4) - SolderaFuelTable15(5)) * x
            ElseIf (GrossWeight = 28) Then
                ReturnValue = SolderaFuelTable15(5)
            ElseIf ((GrossWeight > 28) And (GrossWeight < 30)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 28) / (30 - 28)
                ReturnValue = SolderaFuelTable15(5) - (SolderaFuelTable15(5) - SolderaFuelTable15(6)) * x
            ElseIf (GrossWeight = 30) Then
                ReturnValue = SolderaFuelTable15(6)
            ElseIf ((GrossWeight > 30) And (GrossWeight < 32)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 30) / (32 - 30)
                ReturnValue = SolderaFuelTable15(6) - (SolderaFuelTable15(6) - SolderaFuelTable15(7)) * x
            ElseIf (GrossWeight = 32) Then
                ReturnValue = SolderaFuelTable15(7)
            ElseIf ((GrossWeight > 32) And (GrossWeight < 34)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 32) / (34 - 32)
                ReturnValue = SolderaFuelTable15(7) - (SolderaFuelTable15(7) - SolderaFuelTable15(8)) * x
            ElseIf (GrossWeight = 34) Then
                ReturnValue = SolderaFuelTable15(8)
            ElseIf ((GrossWeight > 34) And (GrossWeight < 36)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 34) / (36 - 34)
                ReturnValue = SolderaFuelTable15(8) - (SolderaFuelTable15(8) - SolderaFuelTable15(9)) * x
            ElseIf (GrossWeight = 36) Then
                ReturnValue = SolderaFuelTable15(9)
            ElseIf ((GrossWeight > 36) And (GrossWeight < 38)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 36) / (38 - 36)
                ReturnValue = SolderaFuelTable15(9) - (SolderaFuelTable15(9) - SolderaFuelTable15(10)) * x
            ElseIf (GrossWeight >= 38) Then
                ' Clamped to the last column, 4.0.
                ReturnValue = SolderaFuelTable15(10)
            End If
        ElseIf ((CruiseAlt > 15000) And (CruiseAlt < 20000)) Then
            ' Fraction of the way from 15,000 ft to 20,000 ft. At 16,000 ft, x = 0.2. At 30,000 lb
            ' (column 6) the result is 3.05 + (3.82 - 3.05) * 0.2 = 3.204.
            x = (CruiseAlt - 15000) / (20000 - 15000)

            ' Rows SolderaFuelTable15 and SolderaFuelTable20. A weight that rounds to 17 or less still
            ' returns 0 here, even though the altitude is in range.
            If (GrossWeight = 18) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable15(0) + (SolderaFuelTable20(0) - SolderaFuelTable15(0)) * x
            ElseIf ((GrossWeight > 18) And (GrossWeight < 20)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(18, 2, GrossWeight, SolderaFuelTable15(0), SolderaFuelTable20(0), SolderaFuelTable15(1), SolderaFuelTable20(1), x)
            ElseIf (GrossWeight = 20) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable15(1) + (SolderaFuelTable20(1) - SolderaFuelTable15(1)) * x
            ElseIf ((GrossWeight > 20) And (GrossWeight < 22)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(20, 2, GrossWeight, SolderaFuelTable15(1), SolderaFuelTable20(1), SolderaFuelTable15(2), SolderaFuelTable20(2), x)
            ElseIf (GrossWeight = 22) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable15(2) + (SolderaFuelTable20(2) - SolderaFuelTable15(2)) * x
            ElseIf ((GrossWeight > 22) And (GrossWeight < 24)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(22, 2, GrossWeight, SolderaFuelTable15(2), SolderaFuelTable20(2), SolderaFuelTable15(3), SolderaFuelTable20(3), x)
            ElseIf (GrossWeight = 24) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable15(3) + (SolderaFuelTable20(3) - SolderaFuelTable15(3)) * x
            ElseIf ((GrossWeight > 24) And (GrossWeight < 26)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(24, 2, GrossWeight, SolderaFuelTable15(3), SolderaFuelTable20(3), SolderaFuelTable15(4), SolderaFuelTable20(4), x)
            ElseIf (GrossWeight = 26) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable15(4) + (SolderaFuelTable20(4) - SolderaFuelTable15(4)) * x
            ElseIf ((GrossWeight > 26) And (GrossWeight < 28)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(26, 2, GrossWeight, SolderaFuelTable15(4), SolderaFuelTable20(4), SolderaFuelTable15(5), SolderaFuelTable20(5), x)
            ElseIf (GrossWeight = 28) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable15(5) + (SolderaFuelTable20(5) - SolderaFuelTable15(5)) * x
            ElseIf ((GrossWeight > 28) And (GrossWeight < 30)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(28, 2, GrossWeight, SolderaFuelTable15(5), SolderaFuelTable20(5), SolderaFuelTable15(6), SolderaFuelTable20(6), x)
            ElseIf (GrossWeight = 30) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable15(6) + (SolderaFuelTable20(6) - SolderaFuelTable15(6)) * x
            ElseIf ((GrossWeight > 30) And (GrossWeight < 32)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(30, 2, GrossWeight, SolderaFuelTable15(6), SolderaFuelTable20(6), SolderaFuelTable15(7), SolderaFuelTable20(7), x)
            ElseIf (GrossWeight = 32) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable15(7) + (SolderaFuelTable20(7) - SolderaFuelTable15(7)) * x
            ElseIf ((GrossWeight > 32) And (GrossWeight < 34)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(32, 2, GrossWeight, SolderaFuelTable15(7), SolderaFuelTable20(7), SolderaFuelTable15(8), SolderaFuelTable20(8), x)
            ElseIf (GrossWeight = 34) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable15(8) + (SolderaFuelTable20(8) - SolderaFuelTable15(8)) * x
            ElseIf ((GrossWeight > 34) And (GrossWeight < 36)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(34, 2, GrossWeight, SolderaFuelTable15(8), SolderaFuelTable20(8), SolderaFuelTable15(9), SolderaFuelTable20(9), x)
            ElseIf (GrossWeight = 36) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable15(9) + (SolderaFuelTable20(9) - SolderaFuelTable15(9)) * x
            ElseIf ((GrossWeight > 36) And (GrossWeight < 38)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(36, 2, GrossWeight, SolderaFuelTable15(9), SolderaFuelTable20(9), SolderaFuelTable15(10), SolderaFuelTable20(10), x)
            ElseIf (GrossWeight >= 38) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable15(10) + (SolderaFuelTable20(10) - SolderaFuelTable15(10)) * x
            End If
        ElseIf (CruiseAlt = 20000) Then
            ' Exact 20,000 ft row. Weight 25 lies between columns 3 and 4: 3.0 - (3.0 - 3.25) *
            ' 0.5 = 3.125.
            If (GrossWeight = 18) Then
                ReturnValue = SolderaFuelTable20(0)
            ElseIf ((GrossWeight > 18) And (GrossWeight < 20)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 18) / (20 - 18)
                ' Weight 19 gives 2.2 - (2.2 - 2.45) * 0.5 = 2.325.
                ReturnValue = SolderaFuelTable20(0) - (SolderaFuelTable20(0) - SolderaFuelTable20(1)) * x
            ElseIf (GrossWeight = 20) Then
                ReturnValue = SolderaFuelTable20(1)
            ElseIf ((GrossWeight > 20) And (GrossWeight < 22)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 20) / (22 - 20)
                ReturnValue = SolderaFuelTable20(1) - (SolderaFuelTable20(1) - SolderaFuelTable20(2)) * x
            ElseIf (GrossWeight = 22) Then
                ReturnValue = SolderaFuelTable20(2)
            ElseIf ((GrossWeight > 22) And (GrossWeight < 24)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 22) / (24 - 22)
                ReturnValue = SolderaFuelTable20(2) - (SolderaFuelTable20(2) - SolderaFuelTable20(3)) * x
            ElseIf (GrossWeight = 24) Then
                ReturnValue = SolderaFuelTable20(3)
            ElseIf ((GrossWeight > 24) And (GrossWeight < 26)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 24) / (26 - 24)
                ReturnValue = SolderaFuelTable20(3) - (SolderaFuelTable20(3) - SolderaFuelTable20(4)) * x
            ElseIf (GrossWeight = 26) Then
                ReturnValue = SolderaFuelTable20(4)
            ElseIf ((GrossWeight > 26) And (GrossWeight < 28)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 26) / (28 - 26)
                ReturnValue = SolderaFuelTable20(4) - (SolderaFuelTable20(4) - SolderaFuelTable20(5)) * x
            ElseIf (GrossWeight = 28) Then
                ReturnValue = SolderaFuelTable20(5)
            ElseIf ((GrossWeight > 28) And (GrossWeight < 30)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 28) / (30 - 28)
                ReturnValue = SolderaFuelTable20(5) - (SolderaFuelTable20(5) - SolderaFuelTable20(6)) * x
            ElseIf (GrossWeight = 30) Then
                ReturnValue = SolderaFuelTable20(6)
            ElseIf ((GrossWeight > 30) And (GrossWeight < 32)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 30) / (32 - 30)
                ReturnValue = SolderaFuelTable20(6) - (SolderaFuelTable20(6) - SolderaFuelTable20(7)) * x
            ElseIf (GrossWeight = 32) Then
                ReturnValue = SolderaFuelTable20(7)
            ElseIf ((GrossWeight > 32) And (GrossWeight < 34)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 32) / (34 - 32)
                ReturnValue = SolderaFuelTable20(7) - (SolderaFuelTable20(7) - SolderaFuelTable20(8)) * x
            ElseIf (GrossWeight = 34) Then
                ReturnValue = SolderaFuelTable20(8)
            ElseIf ((GrossWeight > 34) And (GrossWeight < 36)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 34) / (36 - 34)
                ReturnValue = SolderaFuelTable20(8) - (SolderaFuelTable20(8) - SolderaFuelTable20(9)) * x
            ElseIf (GrossWeight = 36) Then
                ReturnValue = SolderaFuelTable20(9)
            ElseIf ((GrossWeight > 36) And (GrossWeight < 38)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 36) / (38 - 36)
                ReturnValue = SolderaFuelTable20(9) - (SolderaFuelTable20(9) - SolderaFuelTable20(10)) * x
            ElseIf (GrossWeight >= 38) Then
                ' Clamped to the last column, 5.05.
                ReturnValue = SolderaFuelTable20(10)
            End If
        ElseIf ((CruiseAlt > 20000) And (CruiseAlt < 25000)) Then
            ' Fraction of the way from 20,000 ft to 25,000 ft. At 21,000 ft, x = 0.2. At 20,000 lb
            ' (column 1) the result is 2.45 + (2.92 - 2.45) * 0.2 = 2.544.
            x = (CruiseAlt - 20000) / (25000 - 20000)

            ' Rows SolderaFuelTable20 and SolderaFuelTable25, with the same column pairing as before.
            If (GrossWeight = 18) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable20(0) + (SolderaFuelTable25(0) - SolderaFuelTable20(0)) * x
            ElseIf ((GrossWeight > 18) And (GrossWeight < 20)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(18, 2, GrossWeight, SolderaFuelTable20(0), SolderaFuelTable25(0), SolderaFuelTable20(1), SolderaFuelTable25(1), x)
            ElseIf (GrossWeight = 20) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable20(1) + (SolderaFuelTable25(1) - SolderaFuelTable20(1)) * x
            ElseIf ((GrossWeight > 20) And (GrossWeight < 22)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(20, 2, GrossWeight, SolderaFuelTable20(1), SolderaFuelTable25(1), SolderaFuelTable20(2), SolderaFuelTable25(2), x)
            ElseIf (GrossWeight = 22) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable20(2) + (SolderaFuelTable25(2) - SolderaFuelTable20(2)) * x
            ElseIf ((GrossWeight > 22) And (GrossWeight < 24)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(22, 2, GrossWeight, SolderaFuelTable20(2), SolderaFuelTable25(2), SolderaFuelTable20(3), SolderaFuelTable25(3), x)
            ElseIf (GrossWeight = 24) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable20(3) + (SolderaFuelTable25(3) - SolderaFuelTable20(3)) * x
            ElseIf ((GrossWeight > 24) And (GrossWeight < 26)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(24, 2, GrossWeight, SolderaFuelTable20(3), SolderaFuelTable25(3), SolderaFuelTable20(4), SolderaFuelTable25(4), x)
            ElseIf (GrossWeight = 26) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable20(4) + (SolderaFuelTable25(4) - SolderaFuelTable20(4)) * x
            ElseIf ((GrossWeight > 26) And (GrossWeight < 28)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(26, 2, GrossWeight, SolderaFuelTable20(4), SolderaFuelTable25(4), SolderaFuelTable20(5), SolderaFuelTable25(5), x)
            ElseIf (GrossWeight = 28) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable20(5) + (SolderaFuelTable25(5) - SolderaFuelTable20(5)) * x
            ElseIf ((GrossWeight > 28) And (GrossWeight < 30)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(28, 2, GrossWeight, SolderaFuelTable20(5), SolderaFuelTable25(5), SolderaFuelTable20(6), SolderaFuelTable25(6), x)
            ElseIf (GrossWeight = 30) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable20(6) + (SolderaFuelTable25(6) - SolderaFuelTable20(6)) * x
            ElseIf ((GrossWeight > 30) And (GrossWeight < 32)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(30, 2, GrossWeight, SolderaFuelTable20(6), SolderaFuelTable25(6), SolderaFuelTable20(7), SolderaFuelTable25(7), x)
            ElseIf (GrossWeight = 32) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable20(7) + (SolderaFuelTable25(7) - SolderaFuelTable20(7)) * x
            ElseIf ((GrossWeight > 32) And (GrossWeight < 34)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(32, 2, GrossWeight, SolderaFuelTable20(7), SolderaFuelTable25(7), SolderaFuelTable20(8), SolderaFuelTable25(8), x)
            ElseIf (GrossWeight = 34) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable20(8) + (SolderaFuelTable25(8) - SolderaFuelTable20(8)) * x
            ElseIf ((GrossWeight > 34) And (GrossWeight < 36)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(34, 2, GrossWeight, SolderaFuelTable20(8), SolderaFuelTable25(8), SolderaFuelTable20(9), SolderaFuelTable25(9), x)
            ElseIf (GrossWeight = 36) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable20(9) + (SolderaFuelTable25(9) - SolderaFuelTable20(9)) * x
            ElseIf ((GrossWeight > 36) And (GrossWeight < 38)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(36, 2, GrossWeight, SolderaFuelTable20(9), SolderaFuelTable25(9), SolderaFuelTable20(10), SolderaFuelTable25(10), x)
            ElseIf (GrossWeight >= 38) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable20(10) + (SolderaFuelTable25(10) - SolderaFuelTable20(10)) * x
            End If
        ElseIf (CruiseAlt = 25000) Then
            ' Exact 25,000 ft row. Weight 33 lies between columns 7 and 8: 4.95 - (4.95 - 5.32) *
            ' 0.5 = 5.135.
            If (GrossWeight = 18) Then
                ReturnValue = SolderaFuelTable25(0)
            ElseIf ((GrossWeight > 18) And (GrossWeight < 20)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 18) / (20 - 18)
                ' Weight 19 gives 2.6 - (2.6 - 2.92) * 0.5 = 2.76.
                ReturnValue = SolderaFuelTable25(0) - (SolderaFuelTable25(0) - SolderaFuelTable25(1)) * x
            ElseIf (GrossWeight = 20) Then
                ReturnValue = SolderaFuelTable25(1)
            ElseIf ((GrossWeight > 20) And (GrossWeight < 22)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 20) / (22 - 20)
                ReturnValue = SolderaFuelTable25(1) - (SolderaFuelTable25(1) - SolderaFuelTable25(2)) * x
            ElseIf (GrossWeight = 22) Then
                ReturnValue = SolderaFuelTable25(2)
            ElseIf ((GrossWeight > 22) And (GrossWeight < 24)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 22) / (24 - 22)
                ReturnValue = SolderaFuelTable25(2) - (SolderaFuelTable25(2) - SolderaFuelTable25(3)) * x
            ElseIf (GrossWeight = 24) Then
                ReturnValue = SolderaFuelTable25(3)
            ElseIf ((GrossWeight > 24) And (GrossWeight < 26)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 24) / (26 - 24)
                ReturnValue = SolderaFuelTable25(3) - (SolderaFuelTable25(3) - SolderaFuelTable25(4)) * x
            ElseIf (GrossWeight = 26) Then
                ReturnValue = SolderaFuelTable25(4)
            ElseIf ((GrossWeight > 26) And (GrossWeight < 28)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 26) / (28 - 26)
                ReturnValue = SolderaFuelTable25(4) - (SolderaFuelTable25(4) - SolderaFuelTable25(5)) * x
            ElseIf (GrossWeight = 28) Then
                ReturnValue = SolderaFuelTable25(5)
            ElseIf ((GrossWeight > 28) And (GrossWeight < 30)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 28) / (30 - 28)
                ReturnValue = SolderaFuelTable25(5) - (SolderaFuelTable25(5) - SolderaFuelTable25(6)) * x
            ElseIf (GrossWeight = 30) Then
                ReturnValue = SolderaFuelTable25(6)
            ElseIf ((GrossWeight > 30) And (GrossWeight < 32)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 30) / (32 - 30)
                ReturnValue = SolderaFuelTable25(6) - (SolderaFuelTable25(6) - SolderaFuelTable25(7)) * x
            ElseIf (GrossWeight = 32) Then
                ReturnValue = SolderaFuelTable25(7)
            ElseIf ((GrossWeight > 32) And (GrossWeight < 34)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 32) / (34 - 32)
                ReturnValue = SolderaFuelTable25(7) - (SolderaFuelTable25(7) - SolderaFuelTable25(8)) * x
            ElseIf (GrossWeight = 34) Then
                ReturnValue = SolderaFuelTable25(8)
            ElseIf ((GrossWeight > 34) And (GrossWeight < 36)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 34) / (36 - 34)
                ReturnValue = SolderaFuelTable25(8) - (SolderaFuelTable25(8) - SolderaFuelTable25(9)) * x
            ElseIf (GrossWeight = 36) Then
                ReturnValue = SolderaFuelTable25(9)
            ElseIf ((GrossWeight > 36) And (GrossWeight < 38)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 36) / (38 - 36)
                ReturnValue = SolderaFuelTable25(9) - (SolderaFuelTable25(9) - SolderaFuelTable25(10)) * x
            ElseIf (GrossWeight >= 38) Then
                ' Clamped to the last column, 6.13.
                ReturnValue = SolderaFuelTable25(10)
            End If
        ElseIf ((CruiseAlt > 25000) And (CruiseAlt < 30000)) Then
            ' Fraction of the way from 25,000 ft to 30,000 ft. At 27,500 ft, x = 0.5. At 38,000 lb
            ' or more the result is 6.13 + (7.39 - 6.13) * 0.5 = 6.76.
            x = (CruiseAlt - 25000) / (30000 - 25000)

            ' Rows SolderaFuelTable25 and SolderaFuelTable30.
            If (GrossWeight = 18) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable25(0) + (SolderaFuelTable30(0) - SolderaFuelTable25(0)) * x
            ElseIf ((GrossWeight > 18) And (GrossWeight < 20)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(18, 2, GrossWeight, SolderaFuelTable25(0), SolderaFuelTable30(0), SolderaFuelTable25(1), SolderaFuelTable30(1), x)
            ElseIf (GrossWeight = 20) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable25(1) + (SolderaFuelTable30(1) - SolderaFuelTable25(1)) * x
            ElseIf ((GrossWeight > 20) And (GrossWeight < 22)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(20, 2, GrossWeight, SolderaFuelTable25(1), SolderaFuelTable30(1), SolderaFuelTable25(2), SolderaFuelTable30(2), x)
            ElseIf (GrossWeight = 22) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable25(2) + (SolderaFuelTable30(2) - SolderaFuelTable25(2)) * x
            ElseIf ((GrossWeight > 22) And (GrossWeight < 24)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(22, 2, GrossWeight, SolderaFuelTable25(2), SolderaFuelTable30(2), SolderaFuelTable25(3), SolderaFuelTable30(3), x)
            ElseIf (GrossWeight = 24) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable25(3) + (SolderaFuelTable30(3) - SolderaFuelTable25(3)) * x
            ElseIf ((GrossWeight > 24) And (GrossWeight < 26)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(24, 2, GrossWeight, SolderaFuelTable25(3), SolderaFuelTable30(3), SolderaFuelTable25(4), SolderaFuelTable30(4), x)
            ElseIf (GrossWeight = 26) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable25(4) + (SolderaFuelTable30(4) - SolderaFuelTable25(4)) * x
            ElseIf ((GrossWeight > 26) And (GrossWeight < 28)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(26, 2, GrossWeight, SolderaFuelTable25(4), SolderaFuelTable30(4), SolderaFuelTable25(5), SolderaFuelTable30(5), x)
            ElseIf (GrossWeight = 28) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable25(5) + (SolderaFuelTable30(5) - SolderaFuelTable25(5)) * x
            ElseIf ((GrossWeight > 28) And (GrossWeight < 30)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(28, 2, GrossWeight, SolderaFuelTable25(5), SolderaFuelTable30(5), SolderaFuelTable25(6), SolderaFuelTable30(6), x)
            ElseIf (GrossWeight = 30) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable25(6) + (SolderaFuelTable30(6) - SolderaFuelTable25(6)) * x
            ElseIf ((GrossWeight > 30) And (GrossWeight < 32)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(30, 2, GrossWeight, SolderaFuelTable25(6), SolderaFuelTable30(6), SolderaFuelTable25(7), SolderaFuelTable30(7), x)
            ElseIf (GrossWeight = 32) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable25(7) + (SolderaFuelTable30(7) - SolderaFuelTable25(7)) * x
            ElseIf ((GrossWeight > 32) And (GrossWeight < 34)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(32, 2, GrossWeight, SolderaFuelTable25(7), SolderaFuelTable30(7), SolderaFuelTable25(8), SolderaFuelTable30(8), x)
            ElseIf (GrossWeight = 34) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable25(8) + (SolderaFuelTable30(8) - SolderaFuelTable25(8)) * x
            ElseIf ((GrossWeight > 34) And (GrossWeight < 36)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(34, 2, GrossWeight, SolderaFuelTable25(8), SolderaFuelTable30(8), SolderaFuelTable25(9), SolderaFuelTable30(9), x)
            ElseIf (GrossWeight = 36) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable25(9) + (SolderaFuelTable30(9) - SolderaFuelTable25(9)) * x
            ElseIf ((GrossWeight > 36) And (GrossWeight < 38)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(36, 2, GrossWeight, SolderaFuelTable25(9), SolderaFuelTable30(9), SolderaFuelTable25(10), SolderaFuelTable30(10), x)
            ElseIf (GrossWeight >= 38) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable25(10) + (SolderaFuelTable30(10) - SolderaFuelTable25(10)) * x
            End If
        ElseIf (CruiseAlt = 30000) Then
            ' Exact 30,000 ft row. 36,000 lb (column 9) gives 6.85.
            If (GrossWeight = 18) Then
                ReturnValue = SolderaFuelTable30(0)
            ElseIf ((GrossWeight > 18) And (GrossWeight < 20)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 18) / (20 - 18)
                ' Weight 19 gives 3.03 - (3.03 - 3.4) * 0.5 = 3.215.
                ReturnValue = SolderaFuelTable30(0) - (SolderaFuelTable30(0) - SolderaFuelTable30(1)) * x
            ElseIf (GrossWeight = 20) Then
                ReturnValue = SolderaFuelTable30(1)
            ElseIf ((GrossWeight > 20) And (GrossWeight < 22)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 20) / (22 - 20)
                ReturnValue = SolderaFuelTable30(1) - (SolderaFuelTable30(1) - SolderaFuelTable30(2)) * x
            ElseIf (GrossWeight = 22) Then
                ReturnValue = SolderaFuelTable30(2)
            ElseIf ((GrossWeight > 22) And (GrossWeight < 24)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 22) / (24 - 22)
                ReturnValue = SolderaFuelTable30(2) - (SolderaFuelTable30(2) - SolderaFuelTable30(3)) * x
            ElseIf (GrossWeight = 24) Then
                ReturnValue = SolderaFuelTable30(3)
            ElseIf ((GrossWeight > 24) And (GrossWeight < 26)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 24) / (26 - 24)
                ReturnValue = SolderaFuelTable30(3) - (SolderaFuelTable30(3) - SolderaFuelTable30(4)) * x
            ElseIf (GrossWeight = 26) Then
                ReturnValue = SolderaFuelTable30(4)
            ElseIf ((GrossWeight > 26) And (GrossWeight < 28)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 26) / (28 - 26)
                ReturnValue = SolderaFuelTable30(4) - (SolderaFuelTable30(4) - SolderaFuelTable30(5)) * x
            ElseIf (GrossWeight = 28) Then
                ReturnValue = SolderaFuelTable30(5)
            ElseIf ((GrossWeight > 28) And (GrossWeight < 30)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 28) / (30 - 28)
                ReturnValue = SolderaFuelTable30(5) - (SolderaFuelTable30(5) - SolderaFuelTable30(6)) * x
            ElseIf (GrossWeight = 30) Then
                ReturnValue = SolderaFuelTable30(6)
            ElseIf ((GrossWeight > 30) And (GrossWeight < 32)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 30) / (32 - 30)
                ReturnValue = SolderaFuelTable30(6) - (SolderaFuelTable30(6) - SolderaFuelTable30(7)) * x
            ElseIf (GrossWeight = 32) Then
                ReturnValue = SolderaFuelTable30(7)
            ElseIf ((GrossWeight > 32) And (GrossWeight < 34)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 32) / (34 - 32)
                ReturnValue = SolderaFuelTable30(7) - (SolderaFuelTable30(7) - SolderaFuelTable30(8)) * x
            ElseIf (GrossWeight = 34) Then
                ReturnValue = SolderaFuelTable30(8)
            ElseIf ((GrossWeight > 34) And (GrossWeight < 36)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 34) / (36 - 34)
                ReturnValue = SolderaFuelTable30(8) - (SolderaFuelTable30(8) - SolderaFuelTable30(9)) * x
            ElseIf (GrossWeight = 36) Then
                ReturnValue = SolderaFuelTable30(9)
            ElseIf ((GrossWeight > 36) And (GrossWeight < 38)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 36) / (38 - 36)
                ReturnValue = SolderaFuelTable30(9) - (SolderaFuelTable30(9) - SolderaFuelTable30(10)) * x
            ElseIf (GrossWeight >= 38) Then
                ' Clamped to the last column, 7.39.
                ReturnValue = SolderaFuelTable30(10)
            End If
        ElseIf ((CruiseAlt > 30000) And (CruiseAlt < 35000)) Then
            ' Fraction of the way from 30,000 ft to 35,000 ft. At 34,000 ft, x = 0.8. At 26,000 lb
            ' (column 4) the result is 4.55 + (5.3 - 4.55) * 0.8 = 5.15.
            x = (CruiseAlt - 30000) / (35000 - 30000)

            ' Rows SolderaFuelTable30 and SolderaFuelTable35.
            If (GrossWeight = 18) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable30(0) + (SolderaFuelTable35(0) - SolderaFuelTable30(0)) * x
            ElseIf ((GrossWeight > 18) And (GrossWeight < 20)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(18, 2, GrossWeight, SolderaFuelTable30(0), SolderaFuelTable35(0), SolderaFuelTable30(1), SolderaFuelTable35(1), x)
            ElseIf (GrossWeight = 20) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable30(1) + (SolderaFuelTable35(1) - SolderaFuelTable30(1)) * x
            ElseIf ((GrossWeight > 20) And (GrossWeight < 22)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(20, 2, GrossWeight, SolderaFuelTable30(1), SolderaFuelTable35(1), SolderaFuelTable30(2), SolderaFuelTable35(2), x)
            ElseIf (GrossWeight = 22) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable30(2) + (SolderaFuelTable35(2) - SolderaFuelTable30(2)) * x
            ElseIf ((GrossWeight > 22) And (GrossWeight < 24)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(22, 2, GrossWeight, SolderaFuelTable30(2), SolderaFuelTable35(2), SolderaFuelTable30(3), SolderaFuelTable35(3), x)
            ElseIf (GrossWeight = 24) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable30(3) + (SolderaFuelTable35(3) - SolderaFuelTable30(3)) * x
            ElseIf ((GrossWeight > 24) And (GrossWeight < 26)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(24, 2, GrossWeight, SolderaFuelTable30(3), SolderaFuelTable35(3), SolderaFuelTable30(4), SolderaFuelTable35(4), x)
            ElseIf (GrossWeight = 26) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable30(4) + (SolderaFuelTable35(4) - SolderaFuelTable30(4)) * x
            ElseIf ((GrossWeight > 26) And (GrossWeight < 28)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(26, 2, GrossWeight, SolderaFuelTable30(4), SolderaFuelTable35(4), SolderaFuelTable30(5), SolderaFuelTable35(5), x)
            ElseIf (GrossWeight = 28) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable30(5) + (SolderaFuelTable35(5) - SolderaFuelTable30(5)) * x
            ElseIf ((GrossWeight > 28) And (GrossWeight < 30)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(28, 2, GrossWeight, SolderaFuelTable30(5), SolderaFuelTable35(5), SolderaFuelTable30(6), SolderaFuelTable35(6), x)
            ElseIf (GrossWeight = 30) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable30(6) + (SolderaFuelTable35(6) - SolderaFuelTable30(6)) * x
            ElseIf ((GrossWeight > 30) And (GrossWeight < 32)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(30, 2, GrossWeight, SolderaFuelTable30(6), SolderaFuelTable35(6), SolderaFuelTable30(7), SolderaFuelTable35(7), x)
            ElseIf (GrossWeight = 32) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable30(7) + (SolderaFuelTable35(7) - SolderaFuelTable30(7)) * x
            ElseIf ((GrossWeight > 32) And (GrossWeight < 34)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(32, 2, GrossWeight, SolderaFuelTable30(7), SolderaFuelTable35(7), SolderaFuelTable30(8), SolderaFuelTable35(8), x)
            ElseIf (GrossWeight = 34) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable30(8) + (SolderaFuelTable35(8) - SolderaFuelTable30(8)) * x
            ElseIf ((GrossWeight > 34) And (GrossWeight < 36)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(34, 2, GrossWeight, SolderaFuelTable30(8), SolderaFuelTable35(8), SolderaFuelTable30(9), SolderaFuelTable35(9), x)
            ElseIf (GrossWeight = 36) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable30(9) + (SolderaFuelTable35(9) - SolderaFuelTable30(9)) * x
            ElseIf ((GrossWeight > 36) And (GrossWeight < 38)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(36, 2, GrossWeight, SolderaFuelTable30(9), SolderaFuelTable35(9), SolderaFuelTable30(10), SolderaFuelTable35(10), x)
            ElseIf (GrossWeight >= 38) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable30(10) + (SolderaFuelTable35(10) - SolderaFuelTable30(10)) * x
            End If
        ElseIf (CruiseAlt = 35000) Then
            ' Exact 35,000 ft row. Weight 37 lies between columns 9 and 10: 8.43 - (8.43 - 9.23) *
            ' 0.5 = 8.83.
            If (GrossWeight = 18) Then
                ReturnValue = SolderaFuelTable35(0)
            ElseIf ((GrossWeight > 18) And (GrossWeight < 20)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 18) / (20 - 18)
                ' Weight 19 gives 3.48 - (3.48 - 3.9) * 0.5 = 3.69.
                ReturnValue = SolderaFuelTable35(0) - (SolderaFuelTable35(0) - SolderaFuelTable35(1)) * x
            ElseIf (GrossWeight = 20) Then
                ReturnValue = SolderaFuelTable35(1)
            ElseIf ((GrossWeight > 20) And (GrossWeight < 22)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 20) / (22 - 20)
                ReturnValue = SolderaFuelTable35(1) - (SolderaFuelTable35(1) - SolderaFuelTable35(2)) * x
            ElseIf (GrossWeight = 22) Then
                ReturnValue = SolderaFuelTable35(2)
            ElseIf ((GrossWeight > 22) And (GrossWeight < 24)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 22) / (24 - 22)
                ReturnValue = SolderaFuelTable35(2) - (SolderaFuelTable35(2) - SolderaFuelTable35(3)) * x
            ElseIf (GrossWeight = 24) Then
                ReturnValue = SolderaFuelTable35(3)
            ElseIf ((GrossWeight > 24) And (GrossWeight < 26)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 24) / (26 - 24)
                ReturnValue = SolderaFuelTable35(3) - (SolderaFuelTable35(3) - SolderaFuelTable35(4)) * x
            ElseIf (GrossWeight = 26) Then
                ReturnValue = SolderaFuelTable35(4)
            ElseIf ((GrossWeight > 26) And (GrossWeight < 28)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 26) / (28 - 26)
                ReturnValue = SolderaFuelTable35(4) - (SolderaFuelTable35(4) - SolderaFuelTable35(5)) * x
            ElseIf (GrossWeight = 28) Then
                ReturnValue = SolderaFuelTable35(5)
            ElseIf ((GrossWeight > 28) And (GrossWeight < 30)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 28) / (30 - 28)
                ReturnValue = SolderaFuelTable35(5) - (SolderaFuelTable35(5) - SolderaFuelTable35(6)) * x
            ElseIf (GrossWeight = 30) Then
                ReturnValue = SolderaFuelTable35(6)
            ElseIf ((GrossWeight > 30) And (GrossWeight < 32)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 30) / (32 - 30)
                ReturnValue = SolderaFuelTable35(6) - (SolderaFuelTable35(6) - SolderaFuelTable35(7)) * x
            ElseIf (GrossWeight = 32) Then
                ReturnValue = SolderaFuelTable35(7)
            ElseIf ((GrossWeight > 32) And (GrossWeight < 34)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 32) / (34 - 32)
                ReturnValue = SolderaFuelTable35(7) - (SolderaFuelTable35(7) - SolderaFuelTable35(8)) * x
            ElseIf (GrossWeight = 34) Then
                ReturnValue = SolderaFuelTable35(8)
            ElseIf ((GrossWeight > 34) And (GrossWeight < 36)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 34) / (36 - 34)
                ReturnValue = SolderaFuelTable35(8) - (SolderaFuelTable35(8) - SolderaFuelTable35(9)) * x
            ElseIf (GrossWeight = 36) Then
                ReturnValue = SolderaFuelTable35(9)
            ElseIf ((GrossWeight > 36) And (GrossWeight < 38)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 36) / (38 - 36)
                ReturnValue = SolderaFuelTable35(9) - (SolderaFuelTable35(9) - SolderaFuelTable35(10)) * x
            ElseIf (GrossWeight >= 38) Then
                ' Clamped to the last column, 9.23.
                ReturnValue = SolderaFuelTable35(10)
            End If
        ElseIf ((CruiseAlt > 35000) And (CruiseAlt < 40000)) Then
            ' Fraction of the way from 35,000 ft to 40,000 ft. At 37,000 ft, x = 0.4. At 22,000 lb
            ' (column 2) the result is 4.33 + (5.08 - 4.33) * 0.4 = 4.63.
            x = (CruiseAlt - 35000) / (40000 - 35000)

            ' Rows SolderaFuelTable35 and SolderaFuelTable40. The 40,000 ft row is flat from column 9 to
            ' column 10. The upper row therefore adds the same 12.0 to both ends of the 36-38
            ' bracket.
            If (GrossWeight = 18) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable35(0) + (SolderaFuelTable40(0) - SolderaFuelTable35(0)) * x
            ElseIf ((GrossWeight > 18) And (GrossWeight < 20)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(18, 2, GrossWeight, SolderaFuelTable35(0), SolderaFuelTable40(0), SolderaFuelTable35(1), SolderaFuelTable40(1), x)
            ElseIf (GrossWeight = 20) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable35(1) + (SolderaFuelTable40(1) - SolderaFuelTable35(1)) * x
            ElseIf ((GrossWeight > 20) And (GrossWeight < 22)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(20, 2, GrossWeight, SolderaFuelTable35(1), SolderaFuelTable40(1), SolderaFuelTable35(2), SolderaFuelTable40(2), x)
            ElseIf (GrossWeight = 22) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable35(2) + (SolderaFuelTable40(2) - SolderaFuelTable35(2)) * x
            ElseIf ((GrossWeight > 22) And (GrossWeight < 24)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(22, 2, GrossWeight, SolderaFuelTable35(2), SolderaFuelTable40(2), SolderaFuelTable35(3), SolderaFuelTable40(3), x)
            ElseIf (GrossWeight = 24) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable35(3) + (SolderaFuelTable40(3) - SolderaFuelTable35(3)) * x
            ElseIf ((GrossWeight > 24) And (GrossWeight < 26)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(24, 2, GrossWeight, SolderaFuelTable35(3), SolderaFuelTable40(3), SolderaFuelTable35(4), SolderaFuelTable40(4), x)
            ElseIf (GrossWeight = 26) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable35(4) + (SolderaFuelTable40(4) - SolderaFuelTable35(4)) * x
            ElseIf ((GrossWeight > 26) And (GrossWeight < 28)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(26, 2, GrossWeight, SolderaFuelTable35(4), SolderaFuelTable40(4), SolderaFuelTable35(5), SolderaFuelTable40(5), x)
            ElseIf (GrossWeight = 28) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable35(5) + (SolderaFuelTable40(5) - SolderaFuelTable35(5)) * x
            ElseIf ((GrossWeight > 28) And (GrossWeight < 30)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(28, 2, GrossWeight, SolderaFuelTable35(5), SolderaFuelTable40(5), SolderaFuelTable35(6), SolderaFuelTable40(6), x)
            ElseIf (GrossWeight = 30) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable35(6) + (SolderaFuelTable40(6) - SolderaFuelTable35(6)) * x
            ElseIf ((GrossWeight > 30) And (GrossWeight < 32)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(30, 2, GrossWeight, SolderaFuelTable35(6), SolderaFuelTable40(6), SolderaFuelTable35(7), SolderaFuelTable40(7), x)
            ElseIf (GrossWeight = 32) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable35(7) + (SolderaFuelTable40(7) - SolderaFuelTable35(7)) * x
            ElseIf ((GrossWeight > 32) And (GrossWeight < 34)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(32, 2, GrossWeight, SolderaFuelTable35(7), SolderaFuelTable40(7), SolderaFuelTable35(8), SolderaFuelTable40(8), x)
            ElseIf (GrossWeight = 34) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable35(8) + (SolderaFuelTable40(8) - SolderaFuelTable35(8)) * x
            ElseIf ((GrossWeight > 34) And (GrossWeight < 36)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(34, 2, GrossWeight, SolderaFuelTable35(8), SolderaFuelTable40(8), SolderaFuelTable35(9), SolderaFuelTable40(9), x)
            ElseIf (GrossWeight = 36) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable35(9) + (SolderaFuelTable40(9) - SolderaFuelTable35(9)) * x
            ElseIf ((GrossWeight > 36) And (GrossWeight < 38)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(36, 2, GrossWeight, SolderaFuelTable35(9), SolderaFuelTable40(9), SolderaFuelTable35(10), SolderaFuelTable40(10), x)
            ElseIf (GrossWeight >= 38) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable35(10) + (SolderaFuelTable40(10) - SolderaFuelTable35(10)) * x
            End If
        ElseIf (CruiseAlt = 40000) Then
            ' Exact 40,000 ft row. 18,000 lb gives 4.0.
            If (GrossWeight = 18) Then
                ReturnValue = SolderaFuelTable40(0)
            ElseIf ((GrossWeight > 18) And (GrossWeight < 20)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 18) / (20 - 18)
                ' Weight 19 gives 4.0 - (4.0 - 4.56) * 0.5 = 4.28.
                ReturnValue = SolderaFuelTable40(0) - (SolderaFuelTable40(0) - SolderaFuelTable40(1)) * x
            ElseIf (GrossWeight = 20) Then
                ReturnValue = SolderaFuelTable40(1)
            ElseIf ((GrossWeight > 20) And (GrossWeight < 22)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 20) / (22 - 20)
                ReturnValue = SolderaFuelTable40(1) - (SolderaFuelTable40(1) - SolderaFuelTable40(2)) * x
            ElseIf (GrossWeight = 22) Then
                ReturnValue = SolderaFuelTable40(2)
            ElseIf ((GrossWeight > 22) And (GrossWeight < 24)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 22) / (24 - 22)
                ReturnValue = SolderaFuelTable40(2) - (SolderaFuelTable40(2) - SolderaFuelTable40(3)) * x
            ElseIf (GrossWeight = 24) Then
                ReturnValue = SolderaFuelTable40(3)
            ElseIf ((GrossWeight > 24) And (GrossWeight < 26)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 24) / (26 - 24)
                ReturnValue = SolderaFuelTable40(3) - (SolderaFuelTable40(3) - SolderaFuelTable40(4)) * x
            ElseIf (GrossWeight = 26) Then
                ReturnValue = SolderaFuelTable40(4)
            ElseIf ((GrossWeight > 26) And (GrossWeight < 28)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 26) / (28 - 26)
                ReturnValue = SolderaFuelTable40(4) - (SolderaFuelTable40(4) - SolderaFuelTable40(5)) * x
            ElseIf (GrossWeight = 28) Then
                ReturnValue = SolderaFuelTable40(5)
            ElseIf ((GrossWeight > 28) And (GrossWeight < 30)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 28) / (30 - 28)
                ReturnValue = SolderaFuelTable40(5) - (SolderaFuelTable40(5) - SolderaFuelTable40(6)) * x
            ElseIf (GrossWeight = 30) Then
                ReturnValue = SolderaFuelTable40(6)
            ElseIf ((GrossWeight > 30) And (GrossWeight < 32)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 30) / (32 - 30)
                ReturnValue = SolderaFuelTable40(6) - (SolderaFuelTable40(6) - SolderaFuelTable40(7)) * x
            ElseIf (GrossWeight = 32) Then
                ReturnValue = SolderaFuelTable40(7)
            ElseIf ((GrossWeight > 32) And (GrossWeight < 34)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 32) / (34 - 32)
                ReturnValue = SolderaFuelTable40(7) - (SolderaFuelTable40(7) - SolderaFuelTable40(8)) * x
            ElseIf (GrossWeight = 34) Then
                ReturnValue = SolderaFuelTable40(8)
            ElseIf ((GrossWeight > 34) And (GrossWeight < 36)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 34) / (36 - 34)
                ReturnValue = SolderaFuelTable40(8) - (SolderaFuelTable40(8) - SolderaFuelTable40(9)) * x
            ElseIf (GrossWeight = 36) Then
                ReturnValue = SolderaFuelTable40(9)
            ElseIf ((GrossWeight > 36) And (GrossWeight < 38)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 36) / (38 - 36)
                ' Columns 9 and 10 are equal here, so weight 37 gives 12.0 - (12.0 - 12.0) * 0.5 =
                ' 12.0.
                ReturnValue = SolderaFuelTable40(9) - (SolderaFuelTable40(9) - SolderaFuelTable40(10)) * x
            ElseIf (GrossWeight >= 38) Then
                ' Clamped to the last column, 12.0.
                ReturnValue = SolderaFuelTable40(10)
            End If
        ElseIf ((CruiseAlt > 40000) And (CruiseAlt < 45000)) Then
            ' Fraction of the way from 40,000 ft to 45,000 ft. At 42,000 ft, x = 0.4. At 38,000 lb
            ' or more the result is 12.0 + (11.2 - 12.0) * 0.4 = 11.68. This is lower than at
            ' 40,000 ft, because the 45,000 ft row is smaller in that column.
            x = (CruiseAlt - 40000) / (45000 - 40000)

            ' Rows SolderaFuelTable40 and SolderaFuelTable45. This is the last band with a row above it.
            ' Past 45,000 ft the final Else returns 0.
            If (GrossWeight = 18) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable40(0) + (SolderaFuelTable45(0) - SolderaFuelTable40(0)) * x
            ElseIf ((GrossWeight > 18) And (GrossWeight < 20)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(18, 2, GrossWeight, SolderaFuelTable40(0), SolderaFuelTable45(0), SolderaFuelTable40(1), SolderaFuelTable45(1), x)
            ElseIf (GrossWeight = 20) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable40(1) + (SolderaFuelTable45(1) - SolderaFuelTable40(1)) * x
            ElseIf ((GrossWeight > 20) And (GrossWeight < 22)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(20, 2, GrossWeight, SolderaFuelTable40(1), SolderaFuelTable45(1), SolderaFuelTable40(2), SolderaFuelTable45(2), x)
            ElseIf (GrossWeight = 22) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable40(2) + (SolderaFuelTable45(2) - SolderaFuelTable40(2)) * x
            ElseIf ((GrossWeight > 22) And (GrossWeight < 24)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(22, 2, GrossWeight, SolderaFuelTable40(2), SolderaFuelTable45(2), SolderaFuelTable40(3), SolderaFuelTable45(3), x)
            ElseIf (GrossWeight = 24) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable40(3) + (SolderaFuelTable45(3) - SolderaFuelTable40(3)) * x
            ElseIf ((GrossWeight > 24) And (GrossWeight < 26)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(24, 2, GrossWeight, SolderaFuelTable40(3), SolderaFuelTable45(3), SolderaFuelTable40(4), SolderaFuelTable45(4), x)
            ElseIf (GrossWeight = 26) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable40(4) + (SolderaFuelTable45(4) - SolderaFuelTable40(4)) * x
            ElseIf ((GrossWeight > 26) And (GrossWeight < 28)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(26, 2, GrossWeight, SolderaFuelTable40(4), SolderaFuelTable45(4), SolderaFuelTable40(5), SolderaFuelTable45(5), x)
            ElseIf (GrossWeight = 28) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable40(5) + (SolderaFuelTable45(5) - SolderaFuelTable40(5)) * x
            ElseIf ((GrossWeight > 28) And (GrossWeight < 30)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(28, 2, GrossWeight, SolderaFuelTable40(5), SolderaFuelTable45(5), SolderaFuelTable40(6), SolderaFuelTable45(6), x)
            ElseIf (GrossWeight = 30) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable40(6) + (SolderaFuelTable45(6) - SolderaFuelTable40(6)) * x
            ElseIf ((GrossWeight > 30) And (GrossWeight < 32)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(30, 2, GrossWeight, SolderaFuelTable40(6), SolderaFuelTable45(6), SolderaFuelTable40(7), SolderaFuelTable45(7), x)
            ElseIf (GrossWeight = 32) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable40(7) + (SolderaFuelTable45(7) - SolderaFuelTable40(7)) * x
            ElseIf ((GrossWeight > 32) And (GrossWeight < 34)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(32, 2, GrossWeight, SolderaFuelTable40(7), SolderaFuelTable45(7), SolderaFuelTable40(8), SolderaFuelTable45(8), x)
            ElseIf (GrossWeight = 34) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable40(8) + (SolderaFuelTable45(8) - SolderaFuelTable40(8)) * x
            ElseIf ((GrossWeight > 34) And (GrossWeight < 36)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(34, 2, GrossWeight, SolderaFuelTable40(8), SolderaFuelTable45(8), SolderaFuelTable40(9), SolderaFuelTable45(9), x)
            ElseIf (GrossWeight = 36) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable40(9) + (SolderaFuelTable45(9) - SolderaFuelTable40(9)) * x
            ElseIf ((GrossWeight > 36) And (GrossWeight < 38)) Then
                'Bilinear interpolation
                ReturnValue = Interpolate(36, 2, GrossWeight, SolderaFuelTable40(9), SolderaFuelTable45(9), SolderaFuelTable40(10), SolderaFuelTable45(10), x)
            ElseIf (GrossWeight >= 38) Then
                'Linear interpolation between points A and B
                ReturnValue = SolderaFuelTable40(10) + (SolderaFuelTable45(10) - SolderaFuelTable40(10)) * x
            End If
        ElseIf (CruiseAlt = 45000) Then
            ' Exact 45,000 ft row, the highest altitude that returns a table value. 18,000 lb
            ' gives 4.63, and every weight from 28,000 lb up gives 11.2.
            If (GrossWeight = 18) Then
                ReturnValue = SolderaFuelTable45(0)
            ElseIf ((GrossWeight > 18) And (GrossWeight < 20)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 18) / (20 - 18)
                ' Weight 19 gives 4.63 - (4.63 - 5.33) * 0.5 = 4.98.
                ReturnValue = SolderaFuelTable45(0) - (SolderaFuelTable45(0) - SolderaFuelTable45(1)) * x
            ElseIf (GrossWeight = 20) Then
                ReturnValue = SolderaFuelTable45(1)
            ElseIf ((GrossWeight > 20) And (GrossWeight < 22)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 20) / (22 - 20)
                ReturnValue = SolderaFuelTable45(1) - (SolderaFuelTable45(1) - SolderaFuelTable45(2)) * x
            ElseIf (GrossWeight = 22) Then
                ReturnValue = SolderaFuelTable45(2)
            ElseIf ((GrossWeight > 22) And (GrossWeight < 24)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 22) / (24 - 22)
                ReturnValue = SolderaFuelTable45(2) - (SolderaFuelTable45(2) - SolderaFuelTable45(3)) * x
            ElseIf (GrossWeight = 24) Then
                ReturnValue = SolderaFuelTable45(3)
            ElseIf ((GrossWeight > 24) And (GrossWeight < 26)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 24) / (26 - 24)
                ReturnValue = SolderaFuelTable45(3) - (SolderaFuelTable45(3) - SolderaFuelTable45(4)) * x
            ElseIf (GrossWeight = 26) Then
                ReturnValue = SolderaFuelTable45(4)
            ElseIf ((GrossWeight > 26) And (GrossWeight < 28)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 26) / (28 - 26)
                ' Weight 27 lies between columns 4 and 5: 9.0 - (9.0 - 11.2) * 0.5 = 10.1.
                ReturnValue = SolderaFuelTable45(4) - (SolderaFuelTable45(4) - SolderaFuelTable45(5)) * x
            ElseIf (GrossWeight = 28) Then
                ReturnValue = SolderaFuelTable45(5)
            ElseIf ((GrossWeight > 28) And (GrossWeight < 30)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 28) / (30 - 28)
                ReturnValue = SolderaFuelTable45(5) - (SolderaFuelTable45(5) - SolderaFuelTable45(6)) * x
            ElseIf (GrossWeight = 30) Then
                ReturnValue = SolderaFuelTable45(6)
            ElseIf ((GrossWeight > 30) And (GrossWeight < 32)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 30) / (32 - 30)
                ReturnValue = SolderaFuelTable45(6) - (SolderaFuelTable45(6) - SolderaFuelTable45(7)) * x
            ElseIf (GrossWeight = 32) Then
                ReturnValue = SolderaFuelTable45(7)
            ElseIf ((GrossWeight > 32) And (GrossWeight < 34)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 32) / (34 - 32)
                ReturnValue = SolderaFuelTable45(7) - (SolderaFuelTable45(7) - SolderaFuelTable45(8)) * x
            ElseIf (GrossWeight = 34) Then
                ReturnValue = SolderaFuelTable45(8)
            ElseIf ((GrossWeight > 34) And (GrossWeight < 36)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 34) / (36 - 34)
                ReturnValue = SolderaFuelTable45(8) - (SolderaFuelTable45(8) - SolderaFuelTable45(9)) * x
            ElseIf (GrossWeight = 36) Then
                ReturnValue = SolderaFuelTable45(9)
            ElseIf ((GrossWeight > 36) And (GrossWeight < 38)) Then
                'Linear interpolation between points A and B
                x = (GrossWeight - 36) / (38 - 36)
                ReturnValue = SolderaFuelTable45(9) - (SolderaFuelTable45(9) - SolderaFuelTable45(10)) * x
            ElseIf (GrossWeight >= 38) Then
                ' Clamped to the last column, 11.2.
                ReturnValue = SolderaFuelTable45(10)
            End If
        Else
            ' Reached for negative altitudes and for anything above 45,000 ft. At 18,000 lb,
            ' 45,000 ft returns 4.63 while 45,001 ft returns 0, so callers get 0 rather than a
            ' nearest-row value outside the table.
            ReturnValue = 0.0
        End If

        ' Single exit point. Every path above either assigned ReturnValue or left the initial 0.0.
        Return ReturnValue
    End Function
End Class
