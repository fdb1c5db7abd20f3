Partial Public Class clsPW200

    ''' <summary>
    ''' Looks up the chart value for a takeoff factor and a gross weight. AB picks the chart. Rows
    ''' are keyed by gross weight in thousands: All2=16, AllE=20, FourE=24, SixE=28, EightE=32,
    ''' TenE=36, and TwelveE for 38 and up. Columns are keyed by TOFactor. Weights between two rows
    ''' and factors between two columns are interpolated linearly. Any input that matches no branch
    ''' returns 0.
    ''' </summary>
    Public Function AccRefusal(ByVal AB As Boolean, ByVal TOFactor As Double, ByVal GrossWt As Integer) As Double
        ' The chart lives in seven local row arrays, one per weight row. A call reads at most two
        ' of them: two adjacent rows when the rounded weight falls in a gap, one row at an exact
        ' weight. The lookup blocks name the arrays directly, so renaming or reordering a row
        ' means changing both the fill code and every block that reads it. GrossWt is passed
        ' ByVal, so the rounding to thousands further down changes only the local copy and never
        ' the caller's variable.
        Dim All2 As Double()
        ' New Double(8) makes nine slots, indices 0 to 8. The AB chart fills only 0 to 7 and never
        ' reads index 8. The arrays are local, so each call rebuilds the chart and calls share no
        ' state.
        All2 = New Double(8) {}
        ' AllE is the 20-thousand row. It is the upper row when the rounded weight is 17, 18 or
        ' 19, the lower row when it is 21, 22 or 23, and the only row read at exactly 20. Editing
        ' one of its values therefore moves results in two weight bands as well as at 20.
        Dim AllE As Double()
        AllE = New Double(8) {}
        ' FourE is the 24-thousand row. It is the upper row for rounded weights 21 to 23, the
        ' lower row for 25 to 27, and the only row read at exactly 24.
        Dim FourE As Double()
        FourE = New Double(8) {}
        ' SixE is the 28-thousand row. It is the upper row for rounded weights 25 to 27, the lower
        ' row for 29 to 31, and the only row read at exactly 28.
        Dim SixE As Double()
        SixE = New Double(8) {}
        ' EightE is the 32-thousand row. It is the upper row for rounded weights 29 to 31, the
        ' lower row for 33 to 35, and the only row read at exactly 32.
        Dim EightE As Double()
        EightE = New Double(8) {}
        ' TenE is the 36-thousand row. It is the upper row for 33 to 35 and the lower row for 37.
        ' Its gap to the next row is 2 thousand rather than 4, which is why the block for 37
        ' divides by 2.0 and the other gap blocks divide by 4.0.
        Dim TenE As Double()
        TenE = New Double(8) {}
        ' TwelveE is the 38-thousand row. It is the upper row for a rounded weight of 37 and the
        ' only row read for any weight of 38 or more, in both charts.
        Dim TwelveE As Double()
        TwelveE = New Double(8) {}

        ' Each array is one weight row, and each index is one TOFactor column. AB columns are 1.0,
        ' 1.25, 1.5, 1.75, 2.0, 3.0, 3.5, 4.0. The other chart's columns are 1.5, 2.0, 2.5, 3.0,
        ' 3.5, 4.0, 5.0, 6.0, 7.0. Values fall along each row, and every interpolation below
        ' relies on index order matching column order.
        If AB Then
            '!************* AB table *****************************
            All2(0) = 64.5
            ' Indices 6 and 7 of each AB row hold the same value, so factors from 3.5 to 4.0 give
            ' a flat result.
            All2(1) = 54.0
            ' Indices 0 to 4 of each AB row are a quarter apart (1.0 to 2.0), index 4 to 5 is a
            ' whole unit (2.0 to 3.0), and indices 5 to 7 are half a unit apart. The divisors
            ' 0.25, 1.0 and 0.5 in the lookup blocks mirror these gaps. Inserting a column would
            ' mean shifting the fill indices and changing every divisor and index after it.
            All2(2) = 46.5
            All2(3) = 42.0
            All2(4) = 37.5
            All2(5) = 26.2
            All2(6) = 20.5
            All2(7) = 20.5
            ' Down each column the AB values fall from one weight row to the next, from All2
            ' through TenE. A blend between two of those rows therefore lands between the two
            ' entries and below the lighter row. Between TenE and TwelveE this holds for columns
            ' 1.0 to 3.0, but at 3.5 and 4.0 TenE is 0 and TwelveE is 1, so that pair rises with
            ' weight.
            AllE(0) = 58.0
            AllE(1) = 48.5
            AllE(2) = 41.3
            AllE(3) = 36.5
            AllE(4) = 32.5
            AllE(5) = 20.5
            AllE(6) = 16.0
            AllE(7) = 16.0
            FourE(0) = 53.0
            FourE(1) = 44.5
            FourE(2) = 37.5
            FourE(3) = 32.1
            FourE(4) = 28.5
            FourE(5) = 16.0
            FourE(6) = 12.0
            FourE(7) = 12.0
            SixE(0) = 48.0
            SixE(1) = 39.2
            SixE(2) = 32.5
            SixE(3) = 27.9
            SixE(4) = 24.0
            SixE(5) = 12.2
            SixE(6) = 8.0
            SixE(7) = 8.0
            EightE(0) = 41.0
            EightE(1) = 32.2
            EightE(2) = 26.5
            EightE(3) = 22.0
            EightE(4) = 18.1
            EightE(5) = 7.5
            EightE(6) = 3.0
            EightE(7) = 3.0
            TenE(0) = 35.0
            TenE(1) = 26.0
            TenE(2) = 20.5
            TenE(3) = 16.5
            TenE(4) = 13.3
            TenE(5) = 3.3
            ' Zero here is a real chart value. At 36 thousand with a factor from 3.5 to 4.0, the
            ' result is 0, which a caller cannot tell apart from the 0 of an out-of-range input.
            TenE(6) = 0.0
            TenE(7) = 0.0
            TwelveE(0) = 31.8
            TwelveE(1) = 23.8
            TwelveE(2) = 18.3
            TwelveE(3) = 14.5
            TwelveE(4) = 11.3
            ' From factor 3.0 up, the heaviest AB row is constant at 1. The integer literal widens
            ' to Double.
            TwelveE(5) = 1
            TwelveE(6) = 1
            TwelveE(7) = 1
        Else
            '!************* A or B table *******************************
            All2(0) = 97.5
            ' The last two columns of every row in this chart are equal, so factors from 6.0 to
            ' 7.0 on an exact weight row give a flat result.
            All2(1) = 79.0
            ' The C columns are half a unit apart from 1.5 to 4.0 (indices 0 to 5) and one unit
            ' apart from 4.0 to 7.0 (indices 5 to 8). The lookup blocks divide by 0.5 for the
            ' first group and use the plain difference for the second, matching these gaps.
            All2(2) = 68.2
            All2(3) = 61.0
            All2(4) = 55.0
            All2(5) = 49.0
            All2(6) = 41
            All2(7) = 34.0
            All2(8) = 34.0
            ' In this chart each column falls strictly from one weight row to the next, from All2
            ' down to TwelveE, and each row is non-increasing from left to right. Any blended
            ' result therefore lies between the smallest and largest of the chart entries it was
            ' built from.
            AllE(0) = 90
            AllE(1) = 71
            AllE(2) = 60
            AllE(3) = 52.5
            AllE(4) = 47
            AllE(5) = 42
            AllE(6) = 33.5
            AllE(7) = 27.5
            AllE(8) = 27.5
            FourE(0) = 82
            FourE(1) = 63
            FourE(2) = 54
            FourE(3) = 47
            FourE(4) = 42
            FourE(5) = 37
            FourE(6) = 28.5
            FourE(7) = 22.0
            FourE(8) = 22.0
            SixE(0) = 70
            SixE(1) = 56.5
            SixE(2) = 47
            SixE(3) = 41
            SixE(4) = 35.5
            SixE(5) = 31
            SixE(6) = 23
            SixE(7) = 17.0
            SixE(8) = 17.0
            EightE(0) = 62.5
            EightE(1) = 50
            EightE(2) = 41.5
            EightE(3) = 34
            EightE(4) = 29
            EightE(5) = 24.5
            EightE(6) = 18
            EightE(7) = 12.0
            EightE(8) = 12.0
            TenE(0) = 57.5
            TenE(1) = 44
            TenE(2) = 36
            TenE(3) = 29
            TenE(4) = 24.5
            TenE(5) = 20.5
            TenE(6) = 13
            TenE(7) = 8.0
            TenE(8) = 8.0
            TwelveE(0) = 53
            TwelveE(1) = 40
            TwelveE(2) = 32
            TwelveE(3) = 26
            TwelveE(4) = 22
            TwelveE(5) = 18
            TwelveE(6) = 11.5
            TwelveE(7) = 6.0
            TwelveE(8) = 6.0
        End If

        ' Result is only set inside a matching branch. With no match it keeps the Double default
        ' of 0, and that value is returned.
        Dim result As Double
        ' Temp is reused with two meanings. In the between-weight blocks it holds the weight
        ' fraction and must not change there, because the factor fraction goes in d3. In the
        ' exact-weight blocks it holds the factor fraction.
        Dim Temp As Double

        ' Converts to thousands. CInt rounds to nearest with ties to even: 21300 becomes 21, 17500
        ' becomes 18, and 18500 also becomes 18. Only whole thousands reach the row tests below,
        ' so 17, 18 and 19 are the only values in the 16-to-20 band.
        GrossWt = CInt(GrossWt / 1000.0)
        ' The AB chart covers TOFactor 1.0 to 4.0. Below 1.0, above 4.0, or NaN matches no branch,
        ' and the result is 0.
        If AB Then
            ' A weight under 16 thousand, after rounding, matches no block in either chart and
            ' returns 0.
            If GrossWt = 16 Then
                ' Equality on Double is used for column values. 1.0, 1.25, 1.5, 1.75 and the other
                ' keys are exact in binary, so a caller passing those literals lands here.
                ' Anything between two keys falls into the open interval next to it, so the whole
                ' 1.0-to-4.0 range is covered.
                If TOFactor = 1.0 Then
                    ' At weight 16 and factor 1.0 the result is the stored 64.5 with no
                    ' arithmetic. An exact key returns the chart entry unchanged instead of
                    ' passing it through the interpolation formula with a fraction of 0.
                    result = All2(0)
                ElseIf TOFactor > 1.0 And TOFactor < 1.25 Then
                    ' Fraction of the way from column 1.0 to 1.25. With TOFactor 1.1, Temp = 0.4,
                    ' and the result is 64.5 - (64.5 - 54.0) * 0.4 = 60.3.
                    Temp = (TOFactor - 1.0) / 0.25
                    ' a - (a - b) * t runs from a at t = 0 to b at t = 1. Every interpolation in
                    ' this method uses this form.
                    result = All2(0) - (All2(0) - All2(1)) * Temp
                ElseIf TOFactor = 1.25 Then
                    result = All2(1)
                ElseIf TOFactor > 1.25 And TOFactor < 1.5 Then
                    ' With TOFactor 1.4, Temp = 0.6 and the result is 54.0 - (54.0 - 46.5) * 0.6 =
                    ' 49.5. Fractions such as (1.4 - 1.25) / 0.25 carry binary rounding, so
                    ' computed results match worked numbers like this one only to within the last
                    ' few digits.
                    Temp = (TOFactor - 1.25) / 0.25
                    result = All2(1) - (All2(1) - All2(2)) * Temp
                ElseIf TOFactor = 1.5 Then
                    result = All2(2)
                ElseIf TOFactor > 1.5 And TOFactor < 1.75 Then
                    ' With TOFactor 1.6, Temp = 0.4 and the result is 46.5 - (46.5 - 42.0) * 0.4 =
                    ' 44.7.
                    Temp = (TOFactor - 1.5) / 0.25
                    result = All2(2) - (All2(2) - All2(3)) * Temp
                ElseIf TOFactor = 1.75 Then
                    result = All2(3)
                ElseIf TOFactor > 1.75 And TOFactor < 2.0 Then
                    ' With TOFactor 1.9, Temp = 0.6 and the result is 42.0 - 4.5 * 0.6 = 39.3. As
                    ' TOFactor rises toward 2.0, Temp approaches 1 and the result approaches
                    ' All2(4), the value the exact 2.0 branch returns. The curve therefore has no
                    ' jump at the key.
                    Temp = (TOFactor - 1.75) / 0.25
                    result = All2(3) - (All2(3) - All2(4)) * Temp
                ElseIf TOFactor = 2.0 Then
                    result = All2(4)
                ElseIf TOFactor > 2.0 And TOFactor < 3.0 Then
                    ' Dividing by 1.0, the gap from column 2.0 to column 3.0, leaves the
                    ' difference unchanged. With TOFactor 2.5, Temp = 0.5 and the result is 37.5 -
                    ' (37.5 - 26.2) * 0.5 = 31.85.
                    Temp = (TOFactor - 2.0) / 1.0
                    result = All2(4) - (All2(4) - All2(5)) * Temp
                ElseIf TOFactor = 3.0 Then
                    result = All2(5)
                ElseIf TOFactor > 3.0 And TOFactor < 3.5 Then
                    ' Columns 3.0 and 3.5 are 0.5 apart, which matches the divisor.
                    Temp = (TOFactor - 3.0) / 0.5
                    ' With TOFactor 3.25, Temp = 0.5 and the result is 26.2 - (26.2 - 20.5) * 0.5
                    ' = 23.35.
                    result = All2(5) - (All2(5) - All2(6)) * Temp
                ElseIf TOFactor = 3.5 Then
                    result = All2(6)
                ElseIf TOFactor > 3.5 And TOFactor < 4.0 Then
                    Temp = (TOFactor - 3.5) / 0.5
                    ' All2(6) and All2(7) are both 20.5, so this span always returns 20.5.
                    result = All2(6) - (All2(6) - All2(7)) * Temp
                ElseIf TOFactor = 4.0 Then
                    result = All2(7)
                End If
            ElseIf GrossWt > 16 And GrossWt < 20 Then
                ' Weight fraction between the 16 row (All2) and the 20 row (AllE). 17 gives 0.25,
                ' 18 gives 0.5, and 19 gives 0.75.
                Temp = (GrossWt - 16) / 4.0
                ' The factor branches test exact keys and open spans in ascending order. Each span
                ' excludes its ends, so at most one branch matches a given TOFactor. A factor
                ' outside 1.0 to 4.0 leaves result at 0 even though the weight band matched.
                If TOFactor = 1.0 Then
                    ' At factor 1.0 and weight 18, the result is 64.5 - (64.5 - 58.0) * 0.5 =
                    ' 61.25.
                    result = (All2(0) - (All2(0) - AllE(0)) * Temp)
                ElseIf TOFactor > 1.0 And TOFactor < 1.25 Then
                    ' The weight is blended first, at both the lower and the upper factor column.
                    ' d1 and d2 must use the same Temp so the two points lie on one weight line.
                    Dim d1 = (All2(0) - (All2(0) - AllE(0)) * Temp)
                    Dim d2 = (All2(1) - (All2(1) - AllE(1)) * Temp)
                    Dim d3 = (TOFactor - 1.0) / 0.25
                    ' At weight 18 and factor 1.1: d1 = 61.25, d2 = 54.0 - (54.0 - 48.5) * 0.5 =
                    ' 51.25, d3 = 0.4. The result is 61.25 - 10.0 * 0.4 = 57.25.
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 1.25 Then
                    ' At weight 17 and factor 1.25, Temp = 0.25 and the result is 54.0 - (54.0 -
                    ' 48.5) * 0.25 = 52.625. This equals d2 of the span just below at the same
                    ' weight, so the result is continuous as TOFactor passes 1.25.
                    result = (All2(1)) - ((All2(1) - AllE(1)) * Temp)
                ElseIf TOFactor > 1.25 And TOFactor < 1.5 Then
                    ' At weight 19 and TOFactor 1.375, Temp = 0.75, d1 = 54.0 - 5.5 * 0.75 =
                    ' 49.875, d2 = 46.5 - 5.2 * 0.75 = 42.6 and d3 = 0.5. The result is 49.875 -
                    ' 7.275 * 0.5 = 46.2375.
                    Dim d1 = (All2(1) - (All2(1) - AllE(1)) * Temp)
                    Dim d2 = (All2(2) - (All2(2) - AllE(2)) * Temp)
                    Dim d3 = (TOFactor - 1.25) / 0.25
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 1.5 Then
                    ' At weight 18 and factor 1.5 the result is 46.5 - (46.5 - 41.3) * 0.5 = 43.9.
                    result = (All2(2) - (All2(2) - AllE(2)) * Temp)
                ElseIf TOFactor > 1.5 And TOFactor < 1.75 Then
                    Dim d1 = (All2(2) - (All2(2) - AllE(2)) * Temp)
                    Dim d2 = (All2(3) - (All2(3) - AllE(3)) * Temp)
                    Dim d3 = (TOFactor - 1.5) / 0.25
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 1.75 Then
                    result = (All2(3) - (All2(3) - AllE(3)) * Temp)
                ElseIf TOFactor > 1.75 And TOFactor < 2.0 Then
                    Dim d1 = (All2(3) - (All2(3) - AllE(3)) * Temp)
                    Dim d2 = (All2(4) - (All2(4) - AllE(4)) * Temp)
                    Dim d3 = (TOFactor - 1.75) / 0.25
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 2.0 Then
                    result = (All2(4) - (All2(4) - AllE(4)) * Temp)
                ElseIf TOFactor > 2.0 And TOFactor < 3.0 Then
                    ' Blending weight first and then factor gives the same bilinear value as
                    ' blending factor first and then weight, so the order inside these blocks can
                    ' change without moving results. At weight 18 and TOFactor 2.5, d1 = 37.5 -
                    ' 5.0 * 0.5 = 35.0, d2 = 26.2 - 5.7 * 0.5 = 23.35 and d3 = 0.5. The result is
                    ' 35.0 - 11.65 * 0.5 = 29.175.
                    Dim d1 = (All2(4) - (All2(4) - AllE(4)) * Temp)
                    Dim d2 = (All2(5) - (All2(5) - AllE(5)) * Temp)
                    Dim d3 = (TOFactor - 2.0) / 1.0
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 3.0 Then
                    result = (All2(5) - (All2(5) - AllE(5)) * Temp)
                ElseIf TOFactor > 3.0 And TOFactor < 3.5 Then
                    Dim d1 = (All2(5) - (All2(5) - AllE(5)) * Temp)
                    Dim d2 = (All2(6) - (All2(6) - AllE(6)) * Temp)
                    Dim d3 = (TOFactor - 3.0) / 0.5
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 3.5 Then
                    result = (All2(6) - (All2(6) - AllE(6)) * Temp)
                ElseIf TOFactor > 3.5 And TOFactor < 4.0 Then
                    ' Both rows hold equal values at indices 6 and 7, so d1 equals d2 and d3 has
                    ' no effect. At weight 17, d1 = d2 = 20.5 - 4.5 * 0.25 = 19.375, and that is
                    ' the result for any factor in this span.
                    Dim d1 = (All2(6) - (All2(6) - AllE(6)) * Temp)
                    Dim d2 = (All2(7) - (All2(7) - AllE(7)) * Temp)
                    Dim d3 = (TOFactor - 3.5) / 0.5
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 4.0 Then
                    ' At weight 19 and factor 4.0 the result is 20.5 - (20.5 - 16.0) * 0.75 =
                    ' 17.125.
                    result = (All2(7) - (All2(7) - AllE(7)) * Temp)
                End If
            ElseIf GrossWt = 20 Then
                ' At exactly 20 thousand, only the AllE row is read. No weight blending takes
                ' place.
                If TOFactor = 1.0 Then
                    ' In the exact-weight blocks Temp is written only inside a factor span, so no
                    ' weight fraction from a gap block carries over. The ElseIf chain lets each
                    ' call enter just one weight block.
                    result = AllE(0)
                ElseIf TOFactor > 1.0 And TOFactor < 1.25 Then
                    ' With TOFactor 1.2, Temp = 0.8, and the result is 58.0 - (58.0 - 48.5) * 0.8
                    ' = 50.4.
                    Temp = (TOFactor - 1.0) / 0.25
                    result = AllE(0) - (AllE(0) - AllE(1)) * Temp
                ElseIf TOFactor = 1.25 Then
                    result = AllE(1)
                ElseIf TOFactor > 1.25 And TOFactor < 1.5 Then
                    Temp = (TOFactor - 1.25) / 0.25
                    ' With TOFactor 1.3, Temp = 0.2 and the result is 48.5 - (48.5 - 41.3) * 0.2 =
                    ' 47.06.
                    result = AllE(1) - (AllE(1) - AllE(2)) * Temp
                ElseIf TOFactor = 1.5 Then
                    result = AllE(2)
                ElseIf TOFactor > 1.5 And TOFactor < 1.75 Then
                    Temp = (TOFactor - 1.5) / 0.25
                    result = AllE(2) - (AllE(2) - AllE(3)) * Temp
                ElseIf TOFactor = 1.75 Then
                    result = AllE(3)
                ElseIf TOFactor > 1.75 And TOFactor < 2.0 Then
                    Temp = (TOFactor - 1.75) / 0.25
                    result = AllE(3) - (AllE(3) - AllE(4)) * Temp
                ElseIf TOFactor = 2.0 Then
                    result = AllE(4)
                ElseIf TOFactor > 2.0 And TOFactor < 3.0 Then
                    Temp = (TOFactor - 2.0) / 1.0
                    ' With TOFactor 2.75, Temp = 0.75 and the result is 32.5 - (32.5 - 20.5) *
                    ' 0.75 = 23.5.
                    result = AllE(4) - (AllE(4) - AllE(5)) * Temp
                ElseIf TOFactor = 3.0 Then
                    result = AllE(5)
                ElseIf TOFactor > 3.0 And TOFactor < 3.5 Then
                    Temp = (TOFactor - 3.0) / 0.5
                    ' With TOFactor 3.4, Temp = 0.8 and the result is 20.5 - (20.5 - 16.0) * 0.8 =
                    ' 16.9.
                    result = AllE(5) - (AllE(5) - AllE(6)) * Temp
                ElseIf TOFactor = 3.5 Then
                    result = AllE(6)
                ElseIf TOFactor > 3.5 And TOFactor < 4.0 Then
                    Temp = (TOFactor - 3.5) / 0.5
                    ' AllE(6) and AllE(7) are both 16.0, so any factor in this span returns 16.0.
                    result = AllE(6) - (AllE(6) - AllE(7)) * Temp
                ElseIf TOFactor = 4.0 Then
                    result = AllE(7)
                End If
            ElseIf GrossWt > 20 And GrossWt < 24 Then
                ' Weight fraction between the 20 row (AllE) and the 24 row (FourE). 21, 22 and 23
                ' give 0.25, 0.5 and 0.75.
                Temp = (GrossWt - 20) / 4.0
                ' A rounded weight of 21 covers raw gross weights 20501 to 21499. Under
                ' ties-to-even, 20500 rounds to 20 and 21500 rounds to 22. The result is therefore
                ' constant across each such range and steps between ranges instead of following
                ' the raw weight smoothly.
                If TOFactor = 1.0 Then
                    ' At weight 22 and factor 1.0, the result is 58.0 - (58.0 - 53.0) * 0.5 =
                    ' 55.5.
                    result = AllE(0) - (AllE(0) - FourE(0)) * Temp
                ElseIf TOFactor > 1.0 And TOFactor < 1.25 Then
                    ' At weight 21 and TOFactor 1.125, Temp = 0.25, d1 = 58.0 - 5.0 * 0.25 =
                    ' 56.75, d2 = 48.5 - 4.0 * 0.25 = 47.5 and d3 = 0.5. The result is 56.75 -
                    ' 9.25 * 0.5 = 52.125.
                    Dim d1 = (AllE(0) - (AllE(0) - FourE(0)) * Temp)
                    Dim d2 = (AllE(1) - (AllE(1) - FourE(1)) * Temp)
                    Dim d3 = (TOFactor - 1.0) / 0.25
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 1.25 Then
                    ' At weight 22 and factor 1.25 the result is 48.5 - (48.5 - 44.5) * 0.5 =
                    ' 46.5.
                    result = (AllE(1) - (AllE(1) - FourE(1)) * Temp)
                ElseIf TOFactor > 1.25 And TOFactor < 1.5 Then
                    Dim d1 = (AllE(1) - (AllE(1) - FourE(1)) * Temp)
                    Dim d2 = (AllE(2) - (AllE(2) - FourE(2)) * Temp)
                    Dim d3 = (TOFactor - 1.25) / 0.25
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 1.5 Then
                    result = (AllE(2) - (AllE(2) - FourE(2)) * Temp)
                ElseIf TOFactor > 1.5 And TOFactor < 1.75 Then
                    Dim d1 = (AllE(2) - (AllE(2) - FourE(2)) * Temp)
                    Dim d2 = (AllE(3) - (AllE(3) - FourE(3)) * Temp)
                    Dim d3 = (TOFactor - 1.5) / 0.25
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 1.75 Then
                    result = (AllE(3) - (AllE(3) - FourE(3)) * Temp)
                ElseIf TOFactor > 1.75 And TOFactor < 2.0 Then
                    Dim d1 = (AllE(3) - (AllE(3) - FourE(3)) * Temp)
                    Dim d2 = (AllE(4) - (AllE(4) - FourE(4)) * Temp)
                    Dim d3 = (TOFactor - 1.75) / 0.25
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 2.0 Then
                    result = (AllE(4) - (AllE(4) - FourE(4)) * Temp)
                ElseIf TOFactor > 2.0 And TOFactor < 3.0 Then
                    ' At weight 23 and TOFactor 2.4, Temp = 0.75, d1 = 32.5 - 4.0 * 0.75 = 29.5,
                    ' d2 = 20.5 - 4.5 * 0.75 = 17.125 and d3 = 0.4. The result is 29.5 - 12.375 *
                    ' 0.4 = 24.55.
                    Dim d1 = (AllE(4) - (AllE(4) - FourE(4)) * Temp)
                    Dim d2 = (AllE(5) - (AllE(5) - FourE(5)) * Temp)
                    Dim d3 = (TOFactor - 2.0) / 1.0
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 3.0 Then
                    result = (AllE(5) - (AllE(5) - FourE(5)) * Temp)
                ElseIf TOFactor > 3.0 And TOFactor < 3.5 Then
                    Dim d1 = (AllE(5) - (AllE(5) - FourE(5)) * Temp)
                    Dim d2 = (AllE(6) - (AllE(6) - FourE(6)) * Temp)
                    Dim d3 = (TOFactor - 3.0) / 0.5
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 3.5 Then
                    result = (AllE(6) - (AllE(6) - FourE(6)) * Temp)
                ElseIf TOFactor > 3.5 And TOFactor < 4.0 Then
                    ' AllE and FourE each repeat their value at indices 6 and 7, so d1 equals d2
                    ' and the result here depends only on weight. At weight 22 it is 16.0 - 4.0 *
                    ' 0.5 = 14.0 for any factor in the span.
                    Dim d1 = (AllE(6) - (AllE(6) - FourE(6)) * Temp)
                    Dim d2 = (AllE(7) - (AllE(7) - FourE(7)) * Temp)
                    Dim d3 = (TOFactor - 3.5) / 0.5
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 4.0 Then
                    result = (AllE(7) - (AllE(7) - FourE(7)) * Temp)
                End If
            ElseIf GrossWt = 24 Then
                ' At exactly 24 thousand, only the FourE row is read.
                If TOFactor = 1.0 Then
                    result = FourE(0)
                ElseIf TOFactor > 1.0 And TOFactor < 1.25 Then
                    Temp = (TOFactor - 1.0) / 0.25
                    ' With TOFactor 1.15, Temp = 0.6 and the result is 53.0 - (53.0 - 44.5) * 0.6
                    ' = 47.9.
                    result = FourE(0) - (FourE(0) - FourE(1)) * Temp
                ElseIf TOFactor = 1.25 Then
                    result = FourE(1)
                ElseIf TOFactor > 1.25 And TOFactor < 1.5 Then
                    Temp = (TOFactor - 1.25) / 0.25
                    result = FourE(1) - (FourE(1) - FourE(2)) * Temp
                ElseIf TOFactor = 1.5 Then
                    result = FourE(2)
                ElseIf TOFactor > 1.5 And TOFactor < 1.75 Then
                    Temp = (TOFactor - 1.5) / 0.25
                    result = FourE(2) - (FourE(2) - FourE(3)) * Temp
                ElseIf TOFactor = 1.75 Then
                    result = FourE(3)
                ElseIf TOFactor > 1.75 And TOFactor < 2.0 Then
                    Temp = (TOFactor - 1.75) / 0.25
                    result = FourE(3) - (FourE(3) - FourE(4)) * Temp
                ElseIf TOFactor = 2.0 Then
                    result = FourE(4)
                ElseIf TOFactor > 2.0 And TOFactor < 3.0 Then
                    ' Columns 2.0 and 3.0 are a full unit apart. With TOFactor 2.5, Temp = 0.5,
                    ' and the result is 28.5 - (28.5 - 16.0) * 0.5 = 22.25.
                    Temp = (TOFactor - 2.0) / 1.0
                    result = FourE(4) - (FourE(4) - FourE(5)) * Temp
                ElseIf TOFactor = 3.0 Then
                    result = FourE(5)
                ElseIf TOFactor > 3.0 And TOFactor < 3.5 Then
                    Temp = (TOFactor - 3.0) / 0.5
                    ' With TOFactor 3.1, Temp = 0.2 and the result is 16.0 - (16.0 - 12.0) * 0.2 =
                    ' 15.2.
                    result = FourE(5) - (FourE(5) - FourE(6)) * Temp
                ElseIf TOFactor = 3.5 Then
                    result = FourE(6)
                ElseIf TOFactor > 3.5 And TOFactor < 4.0 Then
                    Temp = (TOFactor - 3.5) / 0.5
                    ' FourE(6) and FourE(7) are both 12.0, so this span returns 12.0.
                    result = FourE(6) - (FourE(6) - FourE(7)) * Temp
                ElseIf TOFactor = 4.0 Then
                    result = FourE(7)
                End If
            ElseIf GrossWt > 24 And GrossWt < 28 Then
                ' Weight fraction between the 24 row (FourE) and the 28 row (SixE).
                Temp = (GrossWt - 24) / 4.0
                ' At weight 27, Temp = 0.75 and the factor-1.0 result is 53.0 - (53.0 - 48.0) *
                ' 0.75 = 49.25.
                If TOFactor = 1.0 Then
                    result = FourE(0) - (FourE(0) - SixE(0)) * Temp
                ElseIf TOFactor > 1.0 And TOFactor < 1.25 Then
                    ' d1 and d2 are written here without the outer parentheses used in other
                    ' blocks. Multiplication binds before subtraction, so the value is the same.
                    Dim d1 = FourE(0) - (FourE(0) - SixE(0)) * Temp
                    Dim d2 = FourE(1) - (FourE(1) - SixE(1)) * Temp
                    Dim d3 = (TOFactor - 1.0) / 0.25
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 1.25 Then
                    ' At weight 26 and factor 1.25 the result is 44.5 - (44.5 - 39.2) * 0.5 =
                    ' 41.85.
                    result = (FourE(1) - (FourE(1) - SixE(1)) * Temp)
                ElseIf TOFactor > 1.25 And TOFactor < 1.5 Then
                    Dim d1 = (FourE(1) - (FourE(1) - SixE(1)) * Temp)
                    Dim d2 = (FourE(2) - (FourE(2) - SixE(2)) * Temp)
                    Dim d3 = (TOFactor - 1.25) / 0.25
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 1.5 Then
                    result = (FourE(2) - (FourE(2) - SixE(2)) * Temp)
                ElseIf TOFactor > 1.5 And TOFactor < 1.75 Then
                    Dim d1 = (FourE(2) - (FourE(2) - SixE(2)) * Temp)
                    Dim d2 = (FourE(3) - (FourE(3) - SixE(3)) * Temp)
                    Dim d3 = (TOFactor - 1.5) / 0.25
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 1.75 Then
                    result = (FourE(3) - (FourE(3) - SixE(3)) * Temp)
                ElseIf TOFactor > 1.75 And TOFactor < 2.0 Then
                    Dim d1 = (FourE(3) - (FourE(3) - SixE(3)) * Temp)
                    Dim d2 = (FourE(4) - (FourE(4) - SixE(4)) * Temp)
                    Dim d3 = (TOFactor - 1.75) / 0.25
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 2.0 Then
                    ' At weight 25, Temp = 0.25, and the result is 28.5 - (28.5 - 24.0) * 0.25 =
                    ' 27.375.
                    result = (FourE(4) - (FourE(4) - SixE(4)) * Temp)
                ElseIf TOFactor > 2.0 And TOFactor < 3.0 Then
                    Dim d1 = (FourE(4) - (FourE(4) - SixE(4)) * Temp)
                    Dim d2 = (FourE(5) - (FourE(5) - SixE(5)) * Temp)
                    Dim d3 = (TOFactor - 2.0) / 1.0
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 3.0 Then
                    result = (FourE(5) - (FourE(5) - SixE(5)) * Temp)
                ElseIf TOFactor > 3.0 And TOFactor < 3.5 Then
                    ' At weight 26 and TOFactor 3.25, Temp = 0.5, d1 = 16.0 - 3.8 * 0.5 = 14.1, d2
                    ' = 12.0 - 4.0 * 0.5 = 10.0 and d3 = 0.5. The result is 14.1 - 4.1 * 0.5 =
                    ' 12.05.
                    Dim d1 = (FourE(5) - (FourE(5) - SixE(5)) * Temp)
                    Dim d2 = (FourE(6) - (FourE(6) - SixE(6)) * Temp)
                    Dim d3 = (TOFactor - 3.0) / 0.5
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 3.5 Then
                    result = (FourE(6) - (FourE(6) - SixE(6)) * Temp)
                ElseIf TOFactor > 3.5 And TOFactor < 4.0 Then
                    Dim d1 = (FourE(6) - (FourE(6) - SixE(6)) * Temp)
                    Dim d2 = (FourE(7) - (FourE(7) - SixE(7)) * Temp)
                    Dim d3 = (TOFactor - 3.5) / 0.5
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 4.0 Then
                    result = (FourE(7) - (FourE(7) - SixE(7)) * Temp)
                End If
            ElseIf GrossWt = 28 Then
                ' At exactly 28 thousand, only the SixE row is read.
                If TOFactor = 1.0 Then
                    result = SixE(0)
                ElseIf TOFactor > 1.0 And TOFactor < 1.25 Then
                    ' With TOFactor 1.05, Temp = 0.2, and the result is 48.0 - (48.0 - 39.2) * 0.2
                    ' = 46.24.
                    Temp = (TOFactor - 1.0) / 0.25
                    result = SixE(0) - (SixE(0) - SixE(1)) * Temp
                ElseIf TOFactor = 1.25 Then
                    result = SixE(1)
                ElseIf TOFactor > 1.25 And TOFactor < 1.5 Then
                    Temp = (TOFactor - 1.25) / 0.25
                    ' With TOFactor 1.45, Temp = 0.8 and the result is 39.2 - (39.2 - 32.5) * 0.8
                    ' = 33.84.
                    result = SixE(1) - (SixE(1) - SixE(2)) * Temp
                ElseIf TOFactor = 1.5 Then
                    result = SixE(2)
                ElseIf TOFactor > 1.5 And TOFactor < 1.75 Then
                    Temp = (TOFactor - 1.5) / 0.25
                    result = SixE(2) - (SixE(2) - SixE(3)) * Temp
                ElseIf TOFactor = 1.75 Then
                    result = SixE(3)
                ElseIf TOFactor > 1.75 And TOFactor < 2.0 Then
                    Temp = (TOFactor - 1.75) / 0.25
                    result = SixE(3) - (SixE(3) - SixE(4)) * Temp
                ElseIf TOFactor = 2.0 Then
                    result = SixE(4)
                ElseIf TOFactor > 2.0 And TOFactor < 3.0 Then
                    Temp = (TOFactor - 2.0) / 1.0
                    ' With TOFactor 2.6, Temp = 0.6 and the result is 24.0 - (24.0 - 12.2) * 0.6 =
                    ' 16.92.
                    result = SixE(4) - (SixE(4) - SixE(5)) * Temp
                ElseIf TOFactor = 3.0 Then
                    result = SixE(5)
                ElseIf TOFactor > 3.0 And TOFactor < 3.5 Then
                    Temp = (TOFactor - 3.0) / 0.5
                    result = SixE(5) - (SixE(5) - SixE(6)) * Temp
                ElseIf TOFactor = 3.5 Then
                    result = SixE(6)
                ElseIf TOFactor > 3.5 And TOFactor < 4.0 Then
                    Temp = (TOFactor - 3.5) / 0.5
                    ' SixE(6) and SixE(7) are both 8.0, so this span returns 8.0.
                    result = SixE(6) - (SixE(6) - SixE(7)) * Temp

                ElseIf TOFactor = 4.0 Then
                    result = SixE(7)
                End If
            ElseIf GrossWt > 28 And GrossWt < 32 Then
                ' Weight fraction between the 28 row (SixE) and the 32 row (EightE). 30 gives 0.5.
                Temp = (GrossWt - 28) / 4.0
                If TOFactor = 1.0 Then
                    ' At weight 30 and factor 1.0, the result is 48.0 - (48.0 - 41.0) * 0.5 =
                    ' 44.5.
                    result = SixE(0) - (SixE(0) - EightE(0)) * Temp
                ElseIf TOFactor > 1.0 And TOFactor < 1.25 Then
                    ' At weight 29 and TOFactor 1.2, Temp = 0.25, d1 = 48.0 - 7.0 * 0.25 = 46.25,
                    ' d2 = 39.2 - 7.0 * 0.25 = 37.45 and d3 = 0.8. The result is 46.25 - 8.8 * 0.8
                    ' = 39.21.
                    Dim d1 = SixE(0) - (SixE(0) - EightE(0)) * Temp
                    Dim d2 = SixE(1) - (SixE(1) - EightE(1)) * Temp
                    Dim d3 = (TOFactor - 1.0) / 0.25
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 1.25 Then
                    ' At weight 30 and factor 1.25 the result is 39.2 - (39.2 - 32.2) * 0.5 =
                    ' 35.7.
                    result = (SixE(1) - (SixE(1) - EightE(1)) * Temp)
                ElseIf TOFactor > 1.25 And TOFactor < 1.5 Then
                    Dim d1 = (SixE(1) - (SixE(1) - EightE(1)) * Temp)
                    Dim d2 = (SixE(2) - (SixE(2) - EightE(2)) * Temp)
                    Dim d3 = (TOFactor - 1.25) / 0.25
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 1.5 Then
                    result = (SixE(2) - (SixE(2) - EightE(2)) * Temp)
                ElseIf TOFactor > 1.5 And TOFactor < 1.75 Then
                    Dim d1 = (SixE(2) - (SixE(2) - EightE(2)) * Temp)
                    Dim d2 = (SixE(3) - (SixE(3) - EightE(3)) * Temp)
                    Dim d3 = (TOFactor - 1.5) / 0.25
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 1.75 Then
                    result = (SixE(3) - (SixE(3) - EightE(3)) * Temp)
                ElseIf TOFactor > 1.75 And TOFactor < 2.0 Then
                    Dim d1 = (SixE(3) - (SixE(3) - EightE(3)) * Temp)
                    Dim d2 = (SixE(4) - (SixE(4) - EightE(4)) * Temp)
                    Dim d3 = (TOFactor - 1.75) / 0.25
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 2.0 Then
                    result = (SixE(4) - (SixE(4) - EightE(4)) * Temp)
                ElseIf TOFactor > 2.0 And TOFactor < 3.0 Then
                    ' At weight 31 and TOFactor 2.5, Temp = 0.75, d1 = 24.0 - 5.9 * 0.75 = 19.575,
                    ' d2 = 12.2 - 4.7 * 0.75 = 8.675 and d3 = 0.5. The result is 19.575 - 10.9 *
                    ' 0.5 = 14.125.
                    Dim d1 = (SixE(4) - (SixE(4) - EightE(4)) * Temp)
                    Dim d2 = (SixE(5) - (SixE(5) - EightE(5)) * Temp)
                    Dim d3 = (TOFactor - 2.0) / 1.0
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 3.0 Then
                    result = (SixE(5) - (SixE(5) - EightE(5)) * Temp)
                ElseIf TOFactor > 3.0 And TOFactor < 3.5 Then
                    Dim d1 = (SixE(5) - (SixE(5) - EightE(5)) * Temp)
                    Dim d2 = (SixE(6) - (SixE(6) - EightE(6)) * Temp)
                    Dim d3 = (TOFactor - 3.0) / 0.5
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 3.5 Then
                    result = (SixE(6) - (SixE(6) - EightE(6)) * Temp)
                ElseIf TOFactor > 3.5 And TOFactor < 4.0 Then
                    Dim d1 = (SixE(6) - (SixE(6) - EightE(6)) * Temp)
                    Dim d2 = (SixE(7) - (SixE(7) - EightE(7)) * Temp)
                    Dim d3 = (TOFactor - 3.5) / 0.5
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 4.0 Then
                    ' At weight 30 and factor 4.0 the result is 8.0 - (8.0 - 3.0) * 0.5 = 5.5.
                    result = (SixE(7) - (SixE(7) - EightE(7)) * Temp)
                End If
            ElseIf GrossWt = 32 Then
                ' At exactly 32 thousand, only the EightE row is read.
                If TOFactor = 1.0 Then
                    result = EightE(0)
                ElseIf TOFactor > 1.0 And TOFactor < 1.25 Then
                    Temp = (TOFactor - 1.0) / 0.25
                    ' With TOFactor 1.1, Temp = 0.4 and the result is 41.0 - (41.0 - 32.2) * 0.4 =
                    ' 37.48.
                    result = EightE(0) - (EightE(0) - EightE(1)) * Temp
                ElseIf TOFactor = 1.25 Then
                    result = EightE(1)
                ElseIf TOFactor > 1.25 And TOFactor < 1.5 Then
                    Temp = (TOFactor - 1.25) / 0.25
                    result = EightE(1) - (EightE(1) - EightE(2)) * Temp
                ElseIf TOFactor = 1.5 Then
                    result = EightE(2)
                ElseIf TOFactor > 1.5 And TOFactor < 1.75 Then
                    Temp = (TOFactor - 1.5) / 0.25
                    result = EightE(2) - (EightE(2) - EightE(3)) * Temp
                ElseIf TOFactor = 1.75 Then
                    result = EightE(3)
                ElseIf TOFactor > 1.75 And TOFactor < 2.0 Then
                    Temp = (TOFactor - 1.75) / 0.25
                    result = EightE(3) - (EightE(3) - EightE(4)) * Temp
                ElseIf TOFactor = 2.0 Then
                    result = EightE(4)
                ElseIf TOFactor > 2.0 And TOFactor < 3.0 Then
                    ' With TOFactor 2.2, Temp = 0.2, and the result is 18.1 - (18.1 - 7.5) * 0.2 =
                    ' 15.98.
                    Temp = (TOFactor - 2.0) / 1.0
                    result = EightE(4) - (EightE(4) - EightE(5)) * Temp
                ElseIf TOFactor = 3.0 Then
                    result = EightE(5)
                ElseIf TOFactor > 3.0 And TOFactor < 3.5 Then
                    Temp = (TOFactor - 3.0) / 0.5
                    ' With TOFactor 3.3, Temp = 0.6 and the result is 7.5 - (7.5 - 3.0) * 0.6 =
                    ' 4.8.
                    result = EightE(5) - (EightE(5) - EightE(6)) * Temp
                ElseIf TOFactor = 3.5 Then
                    result = EightE(6)
                ElseIf TOFactor > 3.5 And TOFactor < 4.0 Then
                    Temp = (TOFactor - 3.5) / 0.5
                    ' EightE(6) and EightE(7) are both 3.0, so this span returns 3.0.
                    result = EightE(6) - (EightE(6) - EightE(7)) * Temp

                ElseIf TOFactor = 4.0 Then
                    result = EightE(7)
                End If
            ElseIf GrossWt > 32 And GrossWt < 36 Then
                ' Weight fraction between the 32 row (EightE) and the 36 row (TenE). At weight 34,
                ' Temp = 0.5 and the factor-1.0 result is 41.0 - (41.0 - 35.0) * 0.5 = 38.0.
                Temp = (GrossWt - 32) / 4.0
                If TOFactor = 1.0 Then
                    result = EightE(0) - (EightE(0) - TenE(0)) * Temp
                ElseIf TOFactor > 1.0 And TOFactor < 1.25 Then
                    Dim d1 = EightE(0) - (EightE(0) - TenE(0)) * Temp
                    Dim d2 = EightE(1) - (EightE(1) - TenE(1)) * Temp
                    Dim d3 = (TOFactor - 1.0) / 0.25
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 1.25 Then
                    ' At weight 34 and factor 1.25 the result is 32.2 - (32.2 - 26.0) * 0.5 =
                    ' 29.1.
                    result = (EightE(1) - (EightE(1) - TenE(1)) * Temp)
                ElseIf TOFactor > 1.25 And TOFactor < 1.5 Then
                    Dim d1 = (EightE(1) - (EightE(1) - TenE(1)) * Temp)
                    Dim d2 = (EightE(2) - (EightE(2) - TenE(2)) * Temp)
                    Dim d3 = (TOFactor - 1.25) / 0.25
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 1.5 Then
                    result = (EightE(2) - (EightE(2) - TenE(2)) * Temp)
                ElseIf TOFactor > 1.5 And TOFactor < 1.75 Then
                    Dim d1 = (EightE(2) - (EightE(2) - TenE(2)) * Temp)
                    Dim d2 = (EightE(3) - (EightE(3) - TenE(3)) * Temp)
                    Dim d3 = (TOFactor - 1.5) / 0.25
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 1.75 Then
                    result = (EightE(3) - (EightE(3) - TenE(3)) * Temp)
                ElseIf TOFactor > 1.75 And TOFactor < 2.0 Then
                    Dim d1 = (EightE(3) - (EightE(3) - TenE(3)) * Temp)
                    Dim d2 = (EightE(4) - (EightE(4) - TenE(4)) * Temp)
                    Dim d3 = (TOFactor - 1.75) / 0.25
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 2.0 Then
                    result = (EightE(4) - (EightE(4) - TenE(4)) * Temp)
                ElseIf TOFactor > 2.0 And TOFactor < 3.0 Then
                    Dim d1 = (EightE(4) - (EightE(4) - TenE(4)) * Temp)
                    Dim d2 = (EightE(5) - (EightE(5) - TenE(5)) * Temp)
                    Dim d3 = (TOFactor - 2.0) / 1.0
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 3.0 Then
                    result = (EightE(5) - (EightE(5) - TenE(5)) * Temp)
                ElseIf TOFactor > 3.0 And TOFactor < 3.5 Then
                    ' At weight 35 and TOFactor 3.25, Temp = 0.75, d1 = 7.5 - 4.2 * 0.75 = 4.35,
                    ' d2 = 3.0 - 3.0 * 0.75 = 0.75 and d3 = 0.5. The result is 4.35 - 3.6 * 0.5 =
                    ' 2.55.
                    Dim d1 = (EightE(5) - (EightE(5) - TenE(5)) * Temp)
                    Dim d2 = (EightE(6) - (EightE(6) - TenE(6)) * Temp)
                    Dim d3 = (TOFactor - 3.0) / 0.5
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 3.5 Then
                    result = (EightE(6) - (EightE(6) - TenE(6)) * Temp)
                ElseIf TOFactor > 3.5 And TOFactor < 4.0 Then
                    Dim d1 = (EightE(6) - (EightE(6) - TenE(6)) * Temp)
                    Dim d2 = (EightE(7) - (EightE(7) - TenE(7)) * Temp)
                    Dim d3 = (TOFactor - 3.5) / 0.5
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 4.0 Then
                    ' At weight 33 and factor 4.0 the result is 3.0 - (3.0 - 0.0) * 0.25 = 2.25.
                    ' The TenE zero enters only as one end of the blend, so the result stays above
                    ' 0 for every weight in this band.
                    result = (EightE(7) - (EightE(7) - TenE(7)) * Temp)
                End If
            ElseIf GrossWt = 36 Then
                ' At exactly 36 thousand, only the TenE row is read.
                If TOFactor = 1.0 Then
                    result = TenE(0)
                ElseIf TOFactor > 1.0 And TOFactor < 1.25 Then
                    Temp = (TOFactor - 1.0) / 0.25
                    result = TenE(0) - (TenE(0) - TenE(1)) * Temp
                ElseIf TOFactor = 1.25 Then
                    result = TenE(1)
                ElseIf TOFactor > 1.25 And TOFactor < 1.5 Then
                    Temp = (TOFactor - 1.25) / 0.25
                    result = TenE(1) - (TenE(1) - TenE(2)) * Temp
                ElseIf TOFactor = 1.5 Then
                    result = TenE(2)
                ElseIf TOFactor > 1.5 And TOFactor < 1.75 Then
                    Temp = (TOFactor - 1.5) / 0.25
                    result = TenE(2) - (TenE(2) - TenE(3)) * Temp
                ElseIf TOFactor = 1.75 Then
                    result = TenE(3)
                ElseIf TOFactor > 1.75 And TOFactor < 2.0 Then
                    Temp = (TOFactor - 1.75) / 0.25
                    result = TenE(3) - (TenE(3) - TenE(4)) * Temp
                ElseIf TOFactor = 2.0 Then
                    result = TenE(4)
                ElseIf TOFactor > 2.0 And TOFactor < 3.0 Then
                    Temp = (TOFactor - 2.0) / 1.0
                    ' With TOFactor 2.5, Temp = 0.5 and the result is 13.3 - (13.3 - 3.3) * 0.5 =
                    ' 8.3.
                    result = TenE(4) - (TenE(4) - TenE(5)) * Temp
                ElseIf TOFactor = 3.0 Then
                    result = TenE(5)
                ElseIf TOFactor > 3.0 And TOFactor < 3.5 Then
                    Temp = (TOFactor - 3.0) / 0.5
                    ' With TOFactor 3.25, Temp = 0.5 and the result is 3.3 - 3.3 * 0.5 = 1.65. It
                    ' falls toward 0 as the factor nears 3.5.
                    result = TenE(5) - (TenE(5) - TenE(6)) * Temp
                ElseIf TOFactor = 3.5 Then
                    result = TenE(6)
                ElseIf TOFactor > 3.5 And TOFactor < 4.0 Then
                    Temp = (TOFactor - 3.5) / 0.5
                    ' TenE(6) and TenE(7) are both 0, so this span returns 0.
                    result = TenE(6) - (TenE(6) - TenE(7)) * Temp

                ElseIf TOFactor = 4.0 Then
                    result = TenE(7)
                End If
            ElseIf GrossWt > 36 And GrossWt < 38 Then
                ' Rows 36 and 38 are 2 thousand apart, so the divisor is 2.0. After rounding, 37
                ' is the only weight in this band, so Temp is 0.5 whenever this block runs.
                Temp = (GrossWt - 36) / 2.0
                If TOFactor = 1.0 Then
                    ' At weight 37 and factor 1.0 the result is 35.0 - (35.0 - 31.8) * 0.5 = 33.4.
                    result = TenE(0) - (TenE(0) - TwelveE(0)) * Temp
                ElseIf TOFactor > 1.0 And TOFactor < 1.25 Then
                    Dim d1 = TenE(0) - (TenE(0) - TwelveE(0)) * Temp
                    Dim d2 = TenE(1) - (TenE(1) - TwelveE(1)) * Temp
                    Dim d3 = (TOFactor - 1.0) / 0.25
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 1.25 Then
                    ' At weight 37 and factor 1.25 the result is 26.0 - (26.0 - 23.8) * 0.5 =
                    ' 24.9.
                    result = (TenE(1) - (TenE(1) - TwelveE(1)) * Temp)
                ElseIf TOFactor > 1.25 And TOFactor < 1.5 Then
                    Dim d1 = (TenE(1) - (TenE(1) - TwelveE(1)) * Temp)
                    Dim d2 = (TenE(2) - (TenE(2) - TwelveE(2)) * Temp)
                    Dim d3 = (TOFactor - 1.25) / 0.25
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 1.5 Then
                    result = (TenE(2) - (TenE(2) - TwelveE(2)) * Temp)
                ElseIf TOFactor > 1.5 And TOFactor < 1.75 Then
                    Dim d1 = (TenE(2) - (TenE(2) - TwelveE(2)) * Temp)
                    Dim d2 = (TenE(3) - (TenE(3) - TwelveE(3)) * Temp)
                    Dim d3 = (TOFactor - 1.5) / 0.25
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 1.75 Then
                    result = (TenE(3) - (TenE(3) - TwelveE(3)) * Temp)
                ElseIf TOFactor > 1.75 And TOFactor < 2.0 Then
                    Dim d1 = (TenE(3) - (TenE(3) - TwelveE(3)) * Temp)
                    Dim d2 = (TenE(4) - (TenE(4) - TwelveE(4)) * Temp)
                    Dim d3 = (TOFactor - 1.75) / 0.25
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 2.0 Then
                    result = (TenE(4) - (TenE(4) - TwelveE(4)) * Temp)
                ElseIf TOFactor > 2.0 And TOFactor < 3.0 Then
                    Dim d1 = (TenE(4) - (TenE(4) - TwelveE(4)) * Temp)
                    Dim d2 = (TenE(5) - (TenE(5) - TwelveE(5)) * Temp)
                    Dim d3 = (TOFactor - 2.0) / 1.0
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 3.0 Then
                    result = (TenE(5) - (TenE(5) - TwelveE(5)) * Temp)
                ElseIf TOFactor > 3.0 And TOFactor < 3.5 Then
                    Dim d1 = (TenE(5) - (TenE(5) - TwelveE(5)) * Temp)
                    Dim d2 = (TenE(6) - (TenE(6) - TwelveE(6)) * Temp)
                    Dim d3 = (TOFactor - 3.0) / 0.5
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 3.5 Then
                    ' At this column the heavier row is higher: TenE(6) is 0 and TwelveE(6) is 1.
                    ' At weight 37 the result is 0 - (0 - 1) * 0.5 = 0.5, above the value at 36
                    ' and below the value at 38 and up. The span that follows gives 0.5 for every
                    ' factor, because columns 6 and 7 match in both rows.
                    result = (TenE(6) - (TenE(6) - TwelveE(6)) * Temp)
                ElseIf TOFactor > 3.5 And TOFactor < 4.0 Then
                    Dim d1 = (TenE(6) - (TenE(6) - TwelveE(6)) * Temp)
                    Dim d2 = (TenE(7) - (TenE(7) - TwelveE(7)) * Temp)
                    Dim d3 = (TOFactor - 3.5) / 0.5
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 4.0 Then
                    result = (TenE(7) - (TenE(7) - TwelveE(7)) * Temp)
                End If
            ElseIf GrossWt >= 38 Then
                ' Every weight of 38 thousand or more uses the TwelveE row unchanged. Heavier
                ' weights are not extrapolated.
                If TOFactor = 1.0 Then
                    result = TwelveE(0)
                ElseIf TOFactor > 1.0 And TOFactor < 1.25 Then
                    Temp = (TOFactor - 1.0) / 0.25
                    result = TwelveE(0) - (TwelveE(0) - TwelveE(1)) * Temp
                ElseIf TOFactor = 1.25 Then
                    result = TwelveE(1)
                ElseIf TOFactor > 1.25 And TOFactor < 1.5 Then
                    Temp = (TOFactor - 1.25) / 0.25
                    result = TwelveE(1) - (TwelveE(1) - TwelveE(2)) * Temp
                ElseIf TOFactor = 1.5 Then
                    result = TwelveE(2)
                ElseIf TOFactor > 1.5 And TOFactor < 1.75 Then
                    Temp = (TOFactor - 1.5) / 0.25
                    result = TwelveE(2) - (TwelveE(2) - TwelveE(3)) * Temp
                ElseIf TOFactor = 1.75 Then
                    result = TwelveE(3)
                ElseIf TOFactor > 1.75 And TOFactor < 2.0 Then
                    Temp = (TOFactor - 1.75) / 0.25
                    result = TwelveE(3) - (TwelveE(3) - TwelveE(4)) * Temp
                ElseIf TOFactor = 2.0 Then
                    result = TwelveE(4)
                ElseIf TOFactor > 2.0 And TOFactor < 3.0 Then
                    Temp = (TOFactor - 2.0) / 1.0
                    ' With TOFactor 2.5, Temp = 0.5 and the result is 11.3 - (11.3 - 1) * 0.5 =
                    ' 6.15.
                    result = TwelveE(4) - (TwelveE(4) - TwelveE(5)) * Temp
                ElseIf TOFactor = 3.0 Then
                    result = TwelveE(5)
                ElseIf TOFactor > 3.0 And TOFactor < 3.5 Then
                    Temp = (TOFactor - 3.0) / 0.5
                    ' TwelveE(5) and TwelveE(6) are both 1, so this span returns 1. The span from
                    ' 3.5 to 4.0 returns 1 as well.
                    result = TwelveE(5) - (TwelveE(5) - TwelveE(6)) * Temp
                ElseIf TOFactor = 3.5 Then
                    result = TwelveE(6)
                ElseIf TOFactor > 3.5 And TOFactor < 4.0 Then
                    Temp = (TOFactor - 3.5) / 0.5
                    result = TwelveE(6) - (TwelveE(6) - TwelveE(7)) * Temp

                ElseIf TOFactor = 4.0 Then
                    result = TwelveE(7)
                End If
            End If
        ElseIf (AB = False) Then
            ' !******* C table *********************************
            If GrossWt = 16 Then
                ' This chart covers TOFactor 1.5 to 7.0 and uses all nine columns. A factor below
                ' 1.5, above 7.0, or NaN returns 0 for every weight.
                If TOFactor = 1.5 Then
                    ' Exact keys in this chart run from 1.5 to 7.0. A factor of 1.0 or 1.25, which
                    ' has a column in the AB chart, matches no branch here and returns 0.
                    result = All2(0)
                ElseIf TOFactor > 1.5 And TOFactor < 2.0 Then
                    ' With TOFactor 1.75, Temp = 0.5, and the result is 97.5 - (97.5 - 79.0) * 0.5
                    ' = 88.25.
                    Temp = (TOFactor - 1.5) / 0.5
                    result = All2(0) - (All2(0) - All2(1)) * Temp
                ElseIf TOFactor = 2.0 Then
                    result = All2(1)
                ElseIf TOFactor > 2.0 And TOFactor < 2.5 Then
                    ' With TOFactor 2.25, Temp = 0.5, and the result is 79.0 - (79.0 - 68.2) * 0.5
                    ' = 73.6.
                    Temp = (TOFactor - 2.0) / 0.5
                    result = All2(1) - (All2(1) - All2(2)) * Temp
                ElseIf TOFactor = 2.5 Then
                    result = All2(2)
                ElseIf TOFactor > 2.5 And TOFactor < 3.0 Then
                    Temp = (TOFactor - 2.5) / 0.5
                    ' With TOFactor 2.75, Temp = 0.5 and the result is 68.2 - (68.2 - 61.0) * 0.5
                    ' = 64.6.
                    result = All2(2) - (All2(2) - All2(3)) * Temp
                ElseIf TOFactor = 3.0 Then
                    result = All2(3)
                ElseIf TOFactor > 3.0 And TOFactor < 3.5 Then
                    Temp = (TOFactor - 3.0) / 0.5
                    ' With TOFactor 3.2, Temp = 0.4 and the result is 61.0 - (61.0 - 55.0) * 0.4 =
                    ' 58.6.
                    result = All2(3) - (All2(3) - All2(4)) * Temp
                ElseIf TOFactor = 3.5 Then
                    result = All2(4)
                ElseIf TOFactor > 3.5 And TOFactor < 4.0 Then
                    Temp = (TOFactor - 3.5) / 0.5
                    ' This is the last half-unit span. From 4.0 on the spans are one unit wide and
                    ' the fraction is taken without a divisor.
                    result = All2(4) - (All2(4) - All2(5)) * Temp
                ElseIf TOFactor = 4.0 Then
                    result = All2(5)
                ElseIf TOFactor > 4.0 And TOFactor < 5.0 Then
                    ' Columns 4.0 and 5.0 are one unit apart, so the plain difference is already
                    ' the fraction.
                    Temp = TOFactor - 4.0
                    ' With TOFactor 4.5, Temp = 0.5 and the result is 49.0 - (49.0 - 41) * 0.5 =
                    ' 45.
                    result = All2(5) - (All2(5) - All2(6)) * Temp
                ElseIf TOFactor = 5.0 Then
                    result = All2(6)
                ElseIf TOFactor > 5.0 And TOFactor < 6.0 Then
                    Temp = TOFactor - 5.0
                    ' With TOFactor 5.5, Temp = 0.5 and the result is 41 - (41 - 34.0) * 0.5 =
                    ' 37.5.
                    result = All2(6) - (All2(6) - All2(7)) * Temp
                ElseIf TOFactor = 6.0 Then
                    result = All2(7)
                ElseIf TOFactor > 6.0 And TOFactor < 7.0 Then
                    Temp = TOFactor - 6.0
                    ' All2(7) and All2(8) are both 34.0, so this span always returns 34.0.
                    result = All2(7) - (All2(7) - All2(8)) * Temp
                ElseIf TOFactor = 7.0 Then
                    result = All2(8)
                End If
            ElseIf GrossWt > 16 And GrossWt < 20 Then
                ' Weight fraction between the 16 row (All2) and the 20 row (AllE).
                Temp = (GrossWt - 16) / 4.0
                If TOFactor = 1.5 Then
                    ' At weight 19, Temp = 0.75, and the result is 97.5 - (97.5 - 90.0) * 0.75 =
                    ' 91.875.
                    result = All2(0) - (All2(0) - AllE(0)) * Temp
                ElseIf TOFactor > 1.5 And TOFactor < 2.0 Then
                    Dim d1 = All2(0) - (All2(0) - AllE(0)) * Temp
                    Dim d2 = All2(1) - (All2(1) - AllE(1)) * Temp
                    Dim d3 = (TOFactor - 1.5) / 0.5
                    ' At weight 18 and TOFactor 1.75: d1 = 97.5 - 7.5 * 0.5 = 93.75, d2 = 79.0 -
                    ' 8.0 * 0.5 = 75.0, d3 = 0.5. The result is 93.75 - 18.75 * 0.5 = 84.375.
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 2.0 Then
                    ' At weight 18 and factor 2.0 the result is 79.0 - (79.0 - 71) * 0.5 = 75.
                    result = All2(1) - (All2(1) - AllE(1)) * Temp
                ElseIf TOFactor > 2.0 And TOFactor < 2.5 Then
                    ' At weight 17 and TOFactor 2.25, Temp = 0.25, d1 = 79.0 - 8.0 * 0.25 = 77.0,
                    ' d2 = 68.2 - 8.2 * 0.25 = 66.15 and d3 = 0.5. The result is 77.0 - 10.85 *
                    ' 0.5 = 71.575.
                    Dim d1 = All2(1) - (All2(1) - AllE(1)) * Temp
                    Dim d2 = All2(2) - (All2(2) - AllE(2)) * Temp
                    Dim d3 = (TOFactor - 2.0) / 0.5
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 2.5 Then
                    result = All2(2) - (All2(2) - AllE(2)) * Temp
                ElseIf TOFactor > 2.5 And TOFactor < 3.0 Then
                    Dim d1 = All2(2) - (All2(2) - AllE(2)) * Temp
                    Dim d2 = All2(3) - (All2(3) - AllE(3)) * Temp
                    Dim d3 = (TOFactor - 2.5) / 0.5
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 3.0 Then
                    result = All2(3) - (All2(3) - AllE(3)) * Temp
                ElseIf TOFactor > 3.0 And TOFactor < 3.5 Then
                    Dim d1 = All2(3) - (All2(3) - AllE(3)) * Temp
                    Dim d2 = All2(4) - (All2(4) - AllE(4)) * Temp
                    Dim d3 = (TOFactor - 3.0) / 0.5
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 3.5 Then
                    result = All2(4) - (All2(4) - AllE(4)) * Temp
                ElseIf TOFactor > 3.5 And TOFactor < 4.0 Then
                    Dim d1 = All2(4) - (All2(4) - AllE(4)) * Temp
                    Dim d2 = All2(5) - (All2(5) - AllE(5)) * Temp
                    Dim d3 = (TOFactor - 3.5) / 0.5
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 4.0 Then
                    result = All2(5) - (All2(5) - AllE(5)) * Temp
                ElseIf TOFactor > 4.0 And TOFactor < 5.0 Then
                    ' Here d3 is the plain difference because columns 4.0 and 5.0 are one unit
                    ' apart. At weight 18 and TOFactor 4.5, d1 = 49.0 - 7.0 * 0.5 = 45.5, d2 = 41
                    ' - 7.5 * 0.5 = 37.25 and d3 = 0.5. The result is 45.5 - 8.25 * 0.5 = 41.375.
                    Dim d1 = All2(5) - (All2(5) - AllE(5)) * Temp
                    Dim d2 = All2(6) - (All2(6) - AllE(6)) * Temp
                    Dim d3 = TOFactor - 4.0
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 5.0 Then
                    result = All2(6) - (All2(6) - AllE(6)) * Temp
                ElseIf TOFactor > 5.0 And TOFactor < 6.0 Then
                    Dim d1 = All2(6) - (All2(6) - AllE(6)) * Temp
                    Dim d2 = All2(7) - (All2(7) - AllE(7)) * Temp
                    Dim d3 = TOFactor - 5.0
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 6.0 Then
                    result = All2(7) - (All2(7) - AllE(7)) * Temp
                ElseIf TOFactor > 6.0 And TOFactor < 7.0 Then
                    ' All2 and AllE each repeat their value at indices 7 and 8, so d1 equals d2
                    ' and the result here depends only on weight. At weight 18 it is 34.0 - 6.5 *
                    ' 0.5 = 30.75.
                    Dim d1 = All2(7) - (All2(7) - AllE(7)) * Temp
                    Dim d2 = All2(8) - (All2(8) - AllE(8)) * Temp
                    Dim d3 = TOFactor - 6.0
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 7.0 Then
                    result = All2(7) - (All2(7) - AllE(7)) * Temp
                End If
            ElseIf GrossWt = 20 Then
                ' At exactly 20 thousand, only the AllE row is read, across all nine columns.
                If TOFactor = 1.5 Then
                    result = AllE(0)
                ElseIf TOFactor > 1.5 And TOFactor < 2.0 Then
                    ' With TOFactor 1.75, Temp = 0.5, and the result is 90 - (90 - 71) * 0.5 =
                    ' 80.5.
                    Temp = (TOFactor - 1.5) / 0.5
                    result = AllE(0) - (AllE(0) - AllE(1)) * Temp
                ElseIf TOFactor = 2.0 Then
                    result = AllE(1)
                ElseIf TOFactor > 2.0 And TOFactor < 2.5 Then
                    Temp = (TOFactor - 2.0) / 0.5
                    ' With TOFactor 2.1, Temp = 0.2 and the result is 71 - (71 - 60) * 0.2 = 68.8.
                    result = AllE(1) - (AllE(1) - AllE(2)) * Temp
                ElseIf TOFactor = 2.5 Then
                    result = AllE(2)
                ElseIf TOFactor > 2.5 And TOFactor < 3.0 Then
                    Temp = (TOFactor - 2.5) / 0.5
                    result = AllE(2) - (AllE(2) - AllE(3)) * Temp
                ElseIf TOFactor = 3.0 Then
                    result = AllE(3)
                ElseIf TOFactor > 3.0 And TOFactor < 3.5 Then
                    Temp = (TOFactor - 3.0) / 0.5
                    result = AllE(3) - (AllE(3) - AllE(4)) * Temp
                ElseIf TOFactor = 3.5 Then
                    result = AllE(4)
                ElseIf TOFactor > 3.5 And TOFactor < 4.0 Then
                    Temp = (TOFactor - 3.5) / 0.5
                    result = AllE(4) - (AllE(4) - AllE(5)) * Temp
                ElseIf TOFactor = 4.0 Then
                    result = AllE(5)
                ElseIf TOFactor > 4.0 And TOFactor < 5.0 Then
                    Temp = TOFactor - 4.0
                    ' With TOFactor 4.75, Temp = 0.75 and the result is 42 - (42 - 33.5) * 0.75 =
                    ' 35.625.
                    result = AllE(5) - (AllE(5) - AllE(6)) * Temp
                ElseIf TOFactor = 5.0 Then
                    result = AllE(6)
                ElseIf TOFactor > 5.0 And TOFactor < 6.0 Then
                    Temp = TOFactor - 5.0
                    ' With TOFactor 5.2, Temp = 0.2 and the result is 33.5 - (33.5 - 27.5) * 0.2 =
                    ' 32.3.
                    result = AllE(6) - (AllE(6) - AllE(7)) * Temp
                ElseIf TOFactor = 6.0 Then
                    result = AllE(7)
                ElseIf TOFactor > 6.0 And TOFactor < 7.0 Then
                    Temp = TOFactor - 6.0
                    ' AllE(7) and AllE(8) are both 27.5, so this span is flat.
                    result = AllE(7) - (AllE(7) - AllE(8)) * Temp
                ElseIf TOFactor = 7.0 Then
                    result = AllE(8)
                End If
            ElseIf GrossWt > 20 And GrossWt < 24 Then
                ' Weight fraction between the 20 row (AllE) and the 24 row (FourE).
                Temp = (GrossWt - 20) / 4.0
                If TOFactor = 1.5 Then
                    ' At weight 22 and factor 1.5, the result is 90 - (90 - 82) * 0.5 = 86.
                    result = AllE(0) - (AllE(0) - FourE(0)) * Temp
                ElseIf TOFactor > 1.5 And TOFactor < 2.0 Then
                    ' At weight 23 and TOFactor 1.6, Temp = 0.75, d1 = 90 - 8 * 0.75 = 84, d2 = 71
                    ' - 8 * 0.75 = 65 and d3 = 0.2. The result is 84 - 19 * 0.2 = 80.2.
                    Dim d1 = AllE(0) - (AllE(0) - FourE(0)) * Temp
                    Dim d2 = AllE(1) - (AllE(1) - FourE(1)) * Temp
                    Dim d3 = (TOFactor - 1.5) / 0.5
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 2.0 Then
                    ' At weight 22 and factor 2.0 the result is 71 - (71 - 63) * 0.5 = 67.
                    result = AllE(1) - (AllE(1) - FourE(1)) * Temp
                ElseIf TOFactor > 2.0 And TOFactor < 2.5 Then
                    Dim d1 = AllE(1) - (AllE(1) - FourE(1)) * Temp
                    Dim d2 = AllE(2) - (AllE(2) - FourE(2)) * Temp
                    Dim d3 = (TOFactor - 2.0) / 0.5
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 2.5 Then
                    result = AllE(2) - (AllE(2) - FourE(2)) * Temp
                ElseIf TOFactor > 2.5 And TOFactor < 3.0 Then
                    Dim d1 = AllE(2) - (AllE(2) - FourE(2)) * Temp
                    Dim d2 = AllE(3) - (AllE(3) - FourE(3)) * Temp
                    Dim d3 = (TOFactor - 2.5) / 0.5
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 3.0 Then
                    result = AllE(3) - (AllE(3) - FourE(3)) * Temp
                ElseIf TOFactor > 3.0 And TOFactor < 3.5 Then
                    Dim d1 = AllE(3) - (AllE(3) - FourE(3)) * Temp
                    Dim d2 = AllE(4) - (AllE(4) - FourE(4)) * Temp
                    Dim d3 = (TOFactor - 3.0) / 0.5
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 3.5 Then
                    result = AllE(4) - (AllE(4) - FourE(4)) * Temp
                ElseIf TOFactor > 3.5 And TOFactor < 4.0 Then
                    Dim d1 = AllE(4) - (AllE(4) - FourE(4)) * Temp
                    Dim d2 = AllE(5) - (AllE(5) - FourE(5)) * Temp
                    Dim d3 = (TOFactor - 3.5) / 0.5
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 4.0 Then
                    result = AllE(5) - (AllE(5) - FourE(5)) * Temp
                ElseIf TOFactor > 4.0 And TOFactor < 5.0 Then
                    ' At weight 21 and TOFactor 4.8, Temp = 0.25, d1 = 42 - 5 * 0.25 = 40.75, d2 =
                    ' 33.5 - 5 * 0.25 = 32.25 and d3 = 0.8. The result is 40.75 - 8.5 * 0.8 =
                    ' 33.95.
                    Dim d1 = AllE(5) - (AllE(5) - FourE(5)) * Temp
                    Dim d2 = AllE(6) - (AllE(6) - FourE(6)) * Temp
                    Dim d3 = TOFactor - 4.0
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 5.0 Then
                    result = AllE(6) - (AllE(6) - FourE(6)) * Temp
                ElseIf TOFactor > 5.0 And TOFactor < 6.0 Then
                    Dim d1 = AllE(6) - (AllE(6) - FourE(6)) * Temp
                    Dim d2 = AllE(7) - (AllE(7) - FourE(7)) * Temp
                    Dim d3 = TOFactor - 5.0
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 6.0 Then
                    result = AllE(7) - (AllE(7) - FourE(7)) * Temp
                ElseIf TOFactor > 6.0 And TOFactor < 7.0 Then
                    ' Indices 7 and 8 are equal in both rows, so d1 equals d2 and the span is flat
                    ' in factor. At weight 22 it returns 27.5 - 5.5 * 0.5 = 24.75.
                    Dim d1 = AllE(7) - (AllE(7) - FourE(7)) * Temp
                    Dim d2 = AllE(8) - (AllE(8) - FourE(8)) * Temp
                    Dim d3 = TOFactor - 6.0
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 7.0 Then
                    result = AllE(7) - (AllE(7) - FourE(7)) * Temp
                End If
            ElseIf GrossWt = 24 Then
                ' At exactly 24 thousand, only the FourE row is read.
                If TOFactor = 1.5 Then
                    result = FourE(0)
                ElseIf TOFactor > 1.5 And TOFactor < 2.0 Then
                    Temp = (TOFactor - 1.5) / 0.5
                    result = FourE(0) - (FourE(0) - FourE(1)) * Temp
                ElseIf TOFactor = 2.0 Then
                    result = FourE(1)
                ElseIf TOFactor > 2.0 And TOFactor < 2.5 Then
                    Temp = (TOFactor - 2.0) / 0.5
                    ' With TOFactor 2.4, Temp = 0.8 and the result is 63 - (63 - 54) * 0.8 = 55.8.
                    result = FourE(1) - (FourE(1) - FourE(2)) * Temp
                ElseIf TOFactor = 2.5 Then
                    result = FourE(2)
                ElseIf TOFactor > 2.5 And TOFactor < 3.0 Then
                    Temp = (TOFactor - 2.5) / 0.5
                    result = FourE(2) - (FourE(2) - FourE(3)) * Temp
                ElseIf TOFactor = 3.0 Then
                    result = FourE(3)
                ElseIf TOFactor > 3.0 And TOFactor < 3.5 Then
                    Temp = (TOFactor - 3.0) / 0.5
                    result = FourE(3) - (FourE(3) - FourE(4)) * Temp
                ElseIf TOFactor = 3.5 Then
                    result = FourE(4)
                ElseIf TOFactor > 3.5 And TOFactor < 4.0 Then
                    Temp = (TOFactor - 3.5) / 0.5
                    result = FourE(4) - (FourE(4) - FourE(5)) * Temp
                ElseIf TOFactor = 4.0 Then
                    result = FourE(5)
                ElseIf TOFactor > 4.0 And TOFactor < 5.0 Then
                    ' With TOFactor 4.5, Temp = 0.5, and the result is 37 - (37 - 28.5) * 0.5 =
                    ' 32.75.
                    Temp = TOFactor - 4.0
                    result = FourE(5) - (FourE(5) - FourE(6)) * Temp
                ElseIf TOFactor = 5.0 Then
                    result = FourE(6)
                ElseIf TOFactor > 5.0 And TOFactor < 6.0 Then
                    Temp = TOFactor - 5.0
                    ' With TOFactor 5.5, Temp = 0.5 and the result is 28.5 - (28.5 - 22.0) * 0.5 =
                    ' 25.25.
                    result = FourE(6) - (FourE(6) - FourE(7)) * Temp
                ElseIf TOFactor = 6.0 Then
                    result = FourE(7)
                ElseIf TOFactor > 6.0 And TOFactor < 7.0 Then
                    Temp = TOFactor - 6.0
                    ' FourE(7) and FourE(8) are both 22.0, so this span returns 22.0.
                    result = FourE(7) - (FourE(7) - FourE(8)) * Temp
                ElseIf TOFactor = 7.0 Then
                    result = FourE(8)
                End If
            ElseIf GrossWt > 24 And GrossWt < 28 Then
                ' Weight fraction between the 24 row (FourE) and the 28 row (SixE).
                Temp = (GrossWt - 24) / 4.0
                If TOFactor = 1.5 Then
                    ' At weight 26 and factor 1.5, the result is 82 - (82 - 70) * 0.5 = 76.
                    result = FourE(0) - (FourE(0) - SixE(0)) * Temp
                ElseIf TOFactor > 1.5 And TOFactor < 2.0 Then
                    Dim d1 = FourE(0) - (FourE(0) - SixE(0)) * Temp
                    Dim d2 = FourE(1) - (FourE(1) - SixE(1)) * Temp
                    Dim d3 = (TOFactor - 1.5) / 0.5
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 2.0 Then
                    ' At weight 26 and factor 2.0 the result is 63 - (63 - 56.5) * 0.5 = 59.75.
                    result = FourE(1) - (FourE(1) - SixE(1)) * Temp
                ElseIf TOFactor > 2.0 And TOFactor < 2.5 Then
                    ' At weight 25 and TOFactor 2.2, Temp = 0.25, d1 = 63 - 6.5 * 0.25 = 61.375,
                    ' d2 = 54 - 7 * 0.25 = 52.25 and d3 = 0.4. The result is 61.375 - 9.125 * 0.4
                    ' = 57.725.
                    Dim d1 = FourE(1) - (FourE(1) - SixE(1)) * Temp
                    Dim d2 = FourE(2) - (FourE(2) - SixE(2)) * Temp
                    Dim d3 = (TOFactor - 2.0) / 0.5
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 2.5 Then
                    result = FourE(2) - (FourE(2) - SixE(2)) * Temp
                ElseIf TOFactor > 2.5 And TOFactor < 3.0 Then
                    Dim d1 = FourE(2) - (FourE(2) - SixE(2)) * Temp
                    Dim d2 = FourE(3) - (FourE(3) - SixE(3)) * Temp
                    Dim d3 = (TOFactor - 2.5) / 0.5
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 3.0 Then
                    result = FourE(3) - (FourE(3) - SixE(3)) * Temp
                ElseIf TOFactor > 3.0 And TOFactor < 3.5 Then
                    Dim d1 = FourE(3) - (FourE(3) - SixE(3)) * Temp
                    Dim d2 = FourE(4) - (FourE(4) - SixE(4)) * Temp
                    Dim d3 = (TOFactor - 3.0) / 0.5
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 3.5 Then
                    result = FourE(4) - (FourE(4) - SixE(4)) * Temp
                ElseIf TOFactor > 3.5 And TOFactor < 4.0 Then
                    Dim d1 = FourE(4) - (FourE(4) - SixE(4)) * Temp
                    Dim d2 = FourE(5) - (FourE(5) - SixE(5)) * Temp
                    Dim d3 = (TOFactor - 3.5) / 0.5
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 4.0 Then
                    result = FourE(5) - (FourE(5) - SixE(5)) * Temp
                ElseIf TOFactor > 4.0 And TOFactor < 5.0 Then
                    Dim d1 = FourE(5) - (FourE(5) - SixE(5)) * Temp
                    Dim d2 = FourE(6) - (FourE(6) - SixE(6)) * Temp
                    Dim d3 = TOFactor - 4.0
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 5.0 Then
                    result = FourE(6) - (FourE(6) - SixE(6)) * Temp
                ElseIf TOFactor > 5.0 And TOFactor < 6.0 Then
                    ' At weight 27 and TOFactor 5.5, Temp = 0.75, d1 = 28.5 - 5.5 * 0.75 = 24.375,
                    ' d2 = 22.0 - 5.0 * 0.75 = 18.25 and d3 = 0.5. The result is 24.375 - 6.125 *
                    ' 0.5 = 21.3125.
                    Dim d1 = FourE(6) - (FourE(6) - SixE(6)) * Temp
                    Dim d2 = FourE(7) - (FourE(7) - SixE(7)) * Temp
                    Dim d3 = TOFactor - 5.0
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 6.0 Then
                    result = FourE(7) - (FourE(7) - SixE(7)) * Temp
                ElseIf TOFactor > 6.0 And TOFactor < 7.0 Then
                    Dim d1 = FourE(7) - (FourE(7) - SixE(7)) * Temp
                    Dim d2 = FourE(8) - (FourE(8) - SixE(8)) * Temp
                    Dim d3 = TOFactor - 6.0
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 7.0 Then
                    result = FourE(7) - (FourE(7) - SixE(7)) * Temp
                End If
            ElseIf GrossWt = 28 Then
                ' At exactly 28 thousand, only the SixE row is read.
                If TOFactor = 1.5 Then
                    result = SixE(0)
                ElseIf TOFactor > 1.5 And TOFactor < 2.0 Then
                    Temp = (TOFactor - 1.5) / 0.5
                    result = SixE(0) - (SixE(0) - SixE(1)) * Temp
                ElseIf TOFactor = 2.0 Then
                    result = SixE(1)
                ElseIf TOFactor > 2.0 And TOFactor < 2.5 Then
                    Temp = (TOFactor - 2.0) / 0.5
                    result = SixE(1) - (SixE(1) - SixE(2)) * Temp
                ElseIf TOFactor = 2.5 Then
                    result = SixE(2)
                ElseIf TOFactor > 2.5 And TOFactor < 3.0 Then
                    Temp = (TOFactor - 2.5) / 0.5
                    ' With TOFactor 2.9, Temp = 0.8 and the result is 47 - (47 - 41) * 0.8 = 42.2.
                    result = SixE(2) - (SixE(2) - SixE(3)) * Temp
                ElseIf TOFactor = 3.0 Then
                    result = SixE(3)
                ElseIf TOFactor > 3.0 And TOFactor < 3.5 Then
                    Temp = (TOFactor - 3.0) / 0.5
                    result = SixE(3) - (SixE(3) - SixE(4)) * Temp
                ElseIf TOFactor = 3.5 Then
                    result = SixE(4)
                ElseIf TOFactor > 3.5 And TOFactor < 4.0 Then
                    Temp = (TOFactor - 3.5) / 0.5
                    result = SixE(4) - (SixE(4) - SixE(5)) * Temp
                ElseIf TOFactor = 4.0 Then
                    result = SixE(5)
                ElseIf TOFactor > 4.0 And TOFactor < 5.0 Then
                    Temp = TOFactor - 4.0
                    ' With TOFactor 4.4, Temp = 0.4 and the result is 31 - (31 - 23) * 0.4 = 27.8.
                    result = SixE(5) - (SixE(5) - SixE(6)) * Temp
                ElseIf TOFactor = 5.0 Then
                    result = SixE(6)
                ElseIf TOFactor > 5.0 And TOFactor < 6.0 Then
                    Temp = TOFactor - 5.0
                    result = SixE(6) - (SixE(6) - SixE(7)) * Temp
                ElseIf TOFactor = 6.0 Then
                    result = SixE(7)
                ElseIf TOFactor > 6.0 And TOFactor < 7.0 Then
                    Temp = TOFactor - 6.0
                    ' SixE(7) and SixE(8) are both 17.0, so this span returns 17.0.
                    result = SixE(7) - (SixE(7) - SixE(8)) * Temp
                ElseIf TOFactor = 7.0 Then
                    result = SixE(8)
                End If
            ElseIf GrossWt > 28 And GrossWt < 32 Then
                ' Weight fraction between the 28 row (SixE) and the 32 row (EightE).
                Temp = (GrossWt - 28) / 4.0
                If TOFactor = 1.5 Then
                    ' At weight 29, Temp = 0.25, and the result is 70 - (70 - 62.5) * 0.25 =
                    ' 68.125.
                    result = SixE(0) - (SixE(0) - EightE(0)) * Temp
                ElseIf TOFactor > 1.5 And TOFactor < 2.0 Then
                    Dim d1 = SixE(0) - (SixE(0) - EightE(0)) * Temp
                    Dim d2 = SixE(1) - (SixE(1) - EightE(1)) * Temp
                    Dim d3 = (TOFactor - 1.5) / 0.5
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 2.0 Then
                    ' At weight 30 and factor 2.0 the result is 56.5 - (56.5 - 50) * 0.5 = 53.25.
                    result = SixE(1) - (SixE(1) - EightE(1)) * Temp
                ElseIf TOFactor > 2.0 And TOFactor < 2.5 Then
                    Dim d1 = SixE(1) - (SixE(1) - EightE(1)) * Temp
                    Dim d2 = SixE(2) - (SixE(2) - EightE(2)) * Temp
                    Dim d3 = (TOFactor - 2.0) / 0.5
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 2.5 Then
                    result = SixE(2) - (SixE(2) - EightE(2)) * Temp
                ElseIf TOFactor > 2.5 And TOFactor < 3.0 Then
                    Dim d1 = SixE(2) - (SixE(2) - EightE(2)) * Temp
                    Dim d2 = SixE(3) - (SixE(3) - EightE(3)) * Temp
                    Dim d3 = (TOFactor - 2.5) / 0.5
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 3.0 Then
                    result = SixE(3) - (SixE(3) - EightE(3)) * Temp
                ElseIf TOFactor > 3.0 And TOFactor < 3.5 Then
                    ' At weight 30 and TOFactor 3.25, Temp = 0.5, d1 = 41 - 7 * 0.5 = 37.5, d2 =
                    ' 35.5 - 6.5 * 0.5 = 32.25 and d3 = 0.5. The result is 37.5 - 5.25 * 0.5 =
                    ' 34.875.
                    Dim d1 = SixE(3) - (SixE(3) - EightE(3)) * Temp
                    Dim d2 = SixE(4) - (SixE(4) - EightE(4)) * Temp
                    Dim d3 = (TOFactor - 3.0) / 0.5
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 3.5 Then
                    result = SixE(4) - (SixE(4) - EightE(4)) * Temp
                ElseIf TOFactor > 3.5 And TOFactor < 4.0 Then
                    Dim d1 = SixE(4) - (SixE(4) - EightE(4)) * Temp
                    Dim d2 = SixE(5) - (SixE(5) - EightE(5)) * Temp
                    Dim d3 = (TOFactor - 3.5) / 0.5
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 4.0 Then
                    result = SixE(5) - (SixE(5) - EightE(5)) * Temp
                ElseIf TOFactor > 4.0 And TOFactor < 5.0 Then
                    Dim d1 = SixE(5) - (SixE(5) - EightE(5)) * Temp
                    Dim d2 = SixE(6) - (SixE(6) - EightE(6)) * Temp
                    Dim d3 = TOFactor - 4.0
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 5.0 Then
                    result = SixE(6) - (SixE(6) - EightE(6)) * Temp
                ElseIf TOFactor > 5.0 And TOFactor < 6.0 Then
                    ' At weight 31 and TOFactor 5.25, Temp = 0.75, d1 = 23 - 5 * 0.75 = 19.25, d2
                    ' = 17.0 - 5.0 * 0.75 = 13.25 and d3 = 0.25. The result is 19.25 - 6.0 * 0.25
                    ' = 17.75.
                    Dim d1 = SixE(6) - (SixE(6) - EightE(6)) * Temp
                    Dim d2 = SixE(7) - (SixE(7) - EightE(7)) * Temp
                    Dim d3 = TOFactor - 5.0
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 6.0 Then
                    result = SixE(7) - (SixE(7) - EightE(7)) * Temp
                ElseIf TOFactor > 6.0 And TOFactor < 7.0 Then
                    Dim d1 = SixE(7) - (SixE(7) - EightE(7)) * Temp
                    Dim d2 = SixE(8) - (SixE(8) - EightE(8)) * Temp
                    Dim d3 = TOFactor - 6.0
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 7.0 Then
                    result = SixE(7) - (SixE(7) - EightE(7)) * Temp
                End If
            ElseIf GrossWt = 32 Then
                ' At exactly 32 thousand, only the EightE row is read.
                If TOFactor = 1.5 Then
                    result = EightE(0)
                ElseIf TOFactor > 1.5 And TOFactor < 2.0 Then
                    Temp = (TOFactor - 1.5) / 0.5
                    result = EightE(0) - (EightE(0) - EightE(1)) * Temp
                ElseIf TOFactor = 2.0 Then
                    result = EightE(1)
                ElseIf TOFactor > 2.0 And TOFactor < 2.5 Then
                    Temp = (TOFactor - 2.0) / 0.5
                    result = EightE(1) - (EightE(1) - EightE(2)) * Temp
                ElseIf TOFactor = 2.5 Then
                    result = EightE(2)
                ElseIf TOFactor > 2.5 And TOFactor < 3.0 Then
                    Temp = (TOFactor - 2.5) / 0.5
                    ' With TOFactor 2.75, Temp = 0.5 and the result is 41.5 - (41.5 - 34) * 0.5 =
                    ' 37.75.
                    result = EightE(2) - (EightE(2) - EightE(3)) * Temp
                ElseIf TOFactor = 3.0 Then
                    result = EightE(3)
                ElseIf TOFactor > 3.0 And TOFactor < 3.5 Then
                    Temp = (TOFactor - 3.0) / 0.5
                    result = EightE(3) - (EightE(3) - EightE(4)) * Temp
                ElseIf TOFactor = 3.5 Then
                    result = EightE(4)
                ElseIf TOFactor > 3.5 And TOFactor < 4.0 Then
                    Temp = (TOFactor - 3.5) / 0.5
                    result = EightE(4) - (EightE(4) - EightE(5)) * Temp
                ElseIf TOFactor = 4.0 Then
                    result = EightE(5)
                ElseIf TOFactor > 4.0 And TOFactor < 5.0 Then
                    ' With TOFactor 4.25, Temp = 0.25, and the result is 24.5 - (24.5 - 18) * 0.25
                    ' = 22.875.
                    Temp = TOFactor - 4.0
                    result = EightE(5) - (EightE(5) - EightE(6)) * Temp
                ElseIf TOFactor = 5.0 Then
                    result = EightE(6)
                ElseIf TOFactor > 5.0 And TOFactor < 6.0 Then
                    Temp = TOFactor - 5.0
                    ' With TOFactor 5.5, Temp = 0.5 and the result is 18 - (18 - 12.0) * 0.5 = 15.
                    result = EightE(6) - (EightE(6) - EightE(7)) * Temp
                ElseIf TOFactor = 6.0 Then
                    result = EightE(7)
                ElseIf TOFactor > 6.0 And TOFactor < 7.0 Then
                    Temp = TOFactor - 6.0
                    ' EightE(7) and EightE(8) are both 12.0, so this span returns 12.0.
                    result = EightE(7) - (EightE(7) - EightE(8)) * Temp
                ElseIf TOFactor = 7.0 Then
                    result = EightE(8)
                End If
            ElseIf GrossWt > 32 And GrossWt < 36 Then
                ' Weight fraction between the 32 row (EightE) and the 36 row (TenE). At weight 33,
                ' Temp = 0.25 and the factor-1.5 result is 62.5 - (62.5 - 57.5) * 0.25 = 61.25.
                Temp = (GrossWt - 32) / 4.0
                If TOFactor = 1.5 Then
                    result = EightE(0) - (EightE(0) - TenE(0)) * Temp
                ElseIf TOFactor > 1.5 And TOFactor < 2.0 Then
                    Dim d1 = EightE(0) - (EightE(0) - TenE(0)) * Temp
                    Dim d2 = EightE(1) - (EightE(1) - TenE(1)) * Temp
                    Dim d3 = (TOFactor - 1.5) / 0.5
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 2.0 Then
                    ' At weight 34 and factor 2.0 the result is 50 - (50 - 44) * 0.5 = 47.
                    result = EightE(1) - (EightE(1) - TenE(1)) * Temp
                ElseIf TOFactor > 2.0 And TOFactor < 2.5 Then
                    Dim d1 = EightE(1) - (EightE(1) - TenE(1)) * Temp
                    Dim d2 = EightE(2) - (EightE(2) - TenE(2)) * Temp
                    Dim d3 = (TOFactor - 2.0) / 0.5
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 2.5 Then
                    result = EightE(2) - (EightE(2) - TenE(2)) * Temp
                ElseIf TOFactor > 2.5 And TOFactor < 3.0 Then
                    Dim d1 = EightE(2) - (EightE(2) - TenE(2)) * Temp
                    Dim d2 = EightE(3) - (EightE(3) - TenE(3)) * Temp
                    Dim d3 = (TOFactor - 2.5) / 0.5
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 3.0 Then
                    result = EightE(3) - (EightE(3) - TenE(3)) * Temp
                ElseIf TOFactor > 3.0 And TOFactor < 3.5 Then
                    Dim d1 = EightE(3) - (EightE(3) - TenE(3)) * Temp
                    Dim d2 = EightE(4) - (EightE(4) - TenE(4)) * Temp
                    Dim d3 = (TOFactor - 3.0) / 0.5
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 3.5 Then
                    result = EightE(4) - (EightE(4) - TenE(4)) * Temp
                ElseIf TOFactor > 3.5 And TOFactor < 4.0 Then
                    ' At weight 34 and TOFactor 3.75, Temp = 0.5, d1 = 29 - 4.5 * 0.5 = 26.75, d2
                    ' = 24.5 - 4.0 * 0.5 = 22.5 and d3 = 0.5. The result is 26.75 - 4.25 * 0.5 =
                    ' 24.625.
                    Dim d1 = EightE(4) - (EightE(4) - TenE(4)) * Temp
                    Dim d2 = EightE(5) - (EightE(5) - TenE(5)) * Temp
                    Dim d3 = (TOFactor - 3.5) / 0.5
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 4.0 Then
                    result = EightE(5) - (EightE(5) - TenE(5)) * Temp
                ElseIf TOFactor > 4.0 And TOFactor < 5.0 Then
                    Dim d1 = EightE(5) - (EightE(5) - TenE(5)) * Temp
                    Dim d2 = EightE(6) - (EightE(6) - TenE(6)) * Temp
                    Dim d3 = TOFactor - 4.0
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 5.0 Then
                    result = EightE(6) - (EightE(6) - TenE(6)) * Temp
                ElseIf TOFactor > 5.0 And TOFactor < 6.0 Then
                    Dim d1 = EightE(6) - (EightE(6) - TenE(6)) * Temp
                    Dim d2 = EightE(7) - (EightE(7) - TenE(7)) * Temp
                    Dim d3 = TOFactor - 5.0
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 6.0 Then
                    result = EightE(7) - (EightE(7) - TenE(7)) * Temp
                ElseIf TOFactor > 6.0 And TOFactor < 7.0 Then
                    Dim d1 = EightE(7) - (EightE(7) - TenE(7)) * Temp
                    Dim d2 = EightE(8) - (EightE(8) - TenE(8)) * Temp
                    Dim d3 = TOFactor - 6.0
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 7.0 Then
                    result = EightE(7) - (EightE(7) - TenE(7)) * Temp
                End If
            ElseIf GrossWt = 36 Then
                ' At exactly 36 thousand, only the TenE row is read.
                If TOFactor = 1.5 Then
                    result = TenE(0)
                ElseIf TOFactor > 1.5 And TOFactor < 2.0 Then
                    Temp = (TOFactor - 1.5) / 0.5
                    result = TenE(0) - (TenE(0) - TenE(1)) * Temp
                ElseIf TOFactor = 2.0 Then
                    result = TenE(1)
                ElseIf TOFactor > 2.0 And TOFactor < 2.5 Then
                    Temp = (TOFactor - 2.0) / 0.5
                    result = TenE(1) - (TenE(1) - TenE(2)) * Temp
                ElseIf TOFactor = 2.5 Then
                    result = TenE(2)
                ElseIf TOFactor > 2.5 And TOFactor < 3.0 Then
                    Temp = (TOFactor - 2.5) / 0.5
                    result = TenE(2) - (TenE(2) - TenE(3)) * Temp
                ElseIf TOFactor = 3.0 Then
                    result = TenE(3)
                ElseIf TOFactor > 3.0 And TOFactor < 3.5 Then
                    Temp = (TOFactor - 3.0) / 0.5
                    ' With TOFactor 3.1, Temp = 0.2 and the result is 29 - (29 - 24.5) * 0.2 =
                    ' 28.1.
                    result = TenE(3) - (TenE(3) - TenE(4)) * Temp
                ElseIf TOFactor = 3.5 Then
                    result = TenE(4)
                ElseIf TOFactor > 3.5 And TOFactor < 4.0 Then
                    Temp = (TOFactor - 3.5) / 0.5
                    result = TenE(4) - (TenE(4) - TenE(5)) * Temp
                ElseIf TOFactor = 4.0 Then
                    result = TenE(5)
                ElseIf TOFactor > 4.0 And TOFactor < 5.0 Then
                    Temp = TOFactor - 4.0
                    result = TenE(5) - (TenE(5) - TenE(6)) * Temp
                ElseIf TOFactor = 5.0 Then
                    result = TenE(6)
                ElseIf TOFactor > 5.0 And TOFactor < 6.0 Then
                    Temp = TOFactor - 5.0
                    ' With TOFactor 5.75, Temp = 0.75 and the result is 13 - (13 - 8.0) * 0.75 =
                    ' 9.25.
                    result = TenE(6) - (TenE(6) - TenE(7)) * Temp
                ElseIf TOFactor = 6.0 Then
                    result = TenE(7)
                ElseIf TOFactor > 6.0 And TOFactor < 7.0 Then
                    Temp = TOFactor - 6.0
                    ' TenE(7) and TenE(8) are both 8.0, so this span returns 8.0.
                    result = TenE(7) - (TenE(7) - TenE(8)) * Temp
                ElseIf TOFactor = 7.0 Then
                    result = TenE(8)
                End If
            ElseIf GrossWt > 36 And GrossWt < 38 Then
                ' Rows 36 and 38 are 2 thousand apart, hence the divisor 2.0, and 37 is the only
                ' rounded weight that lands here, so Temp is 0.5. At factor 1.5 the result is 57.5
                ' - (57.5 - 53) * 0.5 = 55.25.
                Temp = (GrossWt - 36) / 2.0
                If TOFactor = 1.5 Then
                    result = TenE(0) - (TenE(0) - TwelveE(0)) * Temp
                ElseIf TOFactor > 1.5 And TOFactor < 2.0 Then
                    Dim d1 = TenE(0) - (TenE(0) - TwelveE(0)) * Temp
                    Dim d2 = TenE(1) - (TenE(1) - TwelveE(1)) * Temp
                    Dim d3 = (TOFactor - 1.5) / 0.5
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 2.0 Then
                    ' At weight 37 and factor 2.0 the result is 44 - (44 - 40) * 0.5 = 42.
                    result = TenE(1) - (TenE(1) - TwelveE(1)) * Temp
                ElseIf TOFactor > 2.0 And TOFactor < 2.5 Then
                    Dim d1 = TenE(1) - (TenE(1) - TwelveE(1)) * Temp
                    Dim d2 = TenE(2) - (TenE(2) - TwelveE(2)) * Temp
                    Dim d3 = (TOFactor - 2.0) / 0.5
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 2.5 Then
                    result = TenE(2) - (TenE(2) - TwelveE(2)) * Temp
                ElseIf TOFactor > 2.5 And TOFactor < 3.0 Then
                    Dim d1 = TenE(2) - (TenE(2) - TwelveE(2)) * Temp
                    Dim d2 = TenE(3) - (TenE(3) - TwelveE(3)) * Temp
                    Dim d3 = (TOFactor - 2.5) / 0.5
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 3.0 Then
                    result = TenE(3) - (TenE(3) - TwelveE(3)) * Temp
                ElseIf TOFactor > 3.0 And TOFactor < 3.5 Then
                    Dim d1 = TenE(3) - (TenE(3) - TwelveE(3)) * Temp
                    Dim d2 = TenE(4) - (TenE(4) - TwelveE(4)) * Temp
                    Dim d3 = (TOFactor - 3.0) / 0.5
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 3.5 Then
                    result = TenE(4) - (TenE(4) - TwelveE(4)) * Temp
                ElseIf TOFactor > 3.5 And TOFactor < 4.0 Then
                    Dim d1 = TenE(4) - (TenE(4) - TwelveE(4)) * Temp
                    Dim d2 = TenE(5) - (TenE(5) - TwelveE(5)) * Temp
                    Dim d3 = (TOFactor - 3.5) / 0.5
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 4.0 Then
                    result = TenE(5) - (TenE(5) - TwelveE(5)) * Temp
                ElseIf TOFactor > 4.0 And TOFactor < 5.0 Then
                    ' At weight 37 and TOFactor 4.5, Temp = 0.5, d1 = 20.5 - 2.5 * 0.5 = 19.25, d2
                    ' = 13 - 1.5 * 0.5 = 12.25 and d3 = 0.5. The result is 19.25 - 7.0 * 0.5 =
                    ' 15.75.
                    Dim d1 = TenE(5) - (TenE(5) - TwelveE(5)) * Temp
                    Dim d2 = TenE(6) - (TenE(6) - TwelveE(6)) * Temp
                    Dim d3 = TOFactor - 4.0
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 5.0 Then
                    result = TenE(6) - (TenE(6) - TwelveE(6)) * Temp
                ElseIf TOFactor > 5.0 And TOFactor < 6.0 Then
                    Dim d1 = TenE(6) - (TenE(6) - TwelveE(6)) * Temp
                    Dim d2 = TenE(7) - (TenE(7) - TwelveE(7)) * Temp
                    Dim d3 = TOFactor - 5.0
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 6.0 Then
                    result = TenE(7) - (TenE(7) - TwelveE(7)) * Temp
                ElseIf TOFactor > 6.0 And TOFactor < 7.0 Then
                    Dim d1 = TenE(7) - (TenE(7) - TwelveE(7)) * Temp
                    Dim d2 = TenE(8) - (TenE(8) - TwelveE(8)) * Temp
                    Dim d3 = TOFactor - 6.0
                    result = d1 - (d1 - d2) * d3
                ElseIf TOFactor = 7.0 Then
                    result = TenE(7) - (TenE(7) - TwelveE(7)) * Temp
                End If
            ElseIf GrossWt >= 38 Then
                ' Every weight of 38 thousand or more uses the TwelveE row unchanged. It is not
                ' extrapolated.
                If TOFactor = 1.5 Then
                    result = TwelveE(0)
                ElseIf TOFactor > 1.5 And TOFactor < 2.0 Then
                    Temp = (TOFactor - 1.5) / 0.5
                    result = TwelveE(0) - (TwelveE(0) - TwelveE(1)) * Temp
                ElseIf TOFactor = 2.0 Then
                    result = TwelveE(1)
                ElseIf TOFactor > 2.0 And TOFactor < 2.5 Then
                    Temp = (TOFactor - 2.0) / 0.5
                    ' With TOFactor 2.3, Temp = 0.6 and the result is 40 - (40 - 32) * 0.6 = 35.2.
                    result = TwelveE(1) - (TwelveE(1) - TwelveE(2)) * Temp
                ElseIf TOFactor = 2.5 Then
                    result = TwelveE(2)
                ElseIf TOFactor > 2.5 And TOFactor < 3.0 Then
                    Temp = (TOFactor - 2.5) / 0.5
                    result = TwelveE(2) - (TwelveE(2) - TwelveE(3)) * Temp
                ElseIf TOFactor = 3.0 Then
                    result = TwelveE(3)
                ElseIf TOFactor > 3.0 And TOFactor < 3.5 Then
                    Temp = (TOFactor - 3.0) / 0.5
                    result = TwelveE(3) - (TwelveE(3) - TwelveE(4)) * Temp
                ElseIf TOFactor = 3.5 Then
                    result = TwelveE(4)
                ElseIf TOFactor > 3.5 And TOFactor < 4.0 Then
                    Temp = (TOFactor - 3.5) / 0.5
                    result = TwelveE(4) - (TwelveE(4) - TwelveE(5)) * Temp
                ElseIf TOFactor = 4.0 Then
                    result = TwelveE(5)
                ElseIf TOFactor > 4.0 And TOFactor < 5.0 Then
                    Temp = TOFactor - 4.0
                    ' With TOFactor 4.2, Temp = 0.2 and the result is 18 - (18 - 11.5) * 0.2 =
                    ' 16.7.
                    result = TwelveE(5) - (TwelveE(5) - TwelveE(6)) * Temp
                ElseIf TOFactor = 5.0 Then
                    result = TwelveE(6)
                ElseIf TOFactor > 5.0 And TOFactor < 6.0 Then
                    Temp = TOFactor - 5.0
                    result = TwelveE(6) - (TwelveE(6) - TwelveE(7)) * Temp
                ElseIf TOFactor = 6.0 Then
                    result = TwelveE(7)
                ElseIf TOFactor > 6.0 And TOFactor < 7.0 Then
                    Temp = TOFactor - 6.0
                    ' TwelveE(7) and TwelveE(8) are both 6.0, so this span returns 6.0.
                    result = TwelveE(7) - (TwelveE(7) - TwelveE(8)) * Temp
                ElseIf TOFactor = 7.0 Then
                    result = TwelveE(8)
                End If
            End If
        End If
        ' A return of 0 can mean the inputs matched no row or column. In the AB chart it can also
        ' be a real chart value.
        Return result
    End Function

End Class
