Partial Public Class clsPW200
    ''' <summary>
    ''' This returns a table value for the given ClimbIndex and DragIndex, blended between the
    ''' neighbouring climb rows and drag columns, then scaled by a percentage set by ISA_Dev.
    ''' ClimbIndex must lie in 0 to 15 and DragIndex in 0 to 400. Anything outside those ranges
    ''' returns 0. The result is an Integer, so every blended value is rounded before it is
    ''' returned.
    ''' </summary>
    Public Function ABClimbDistance(ByVal ClimbIndex As Double, ByVal DragIndex As Integer, ByVal ISA_Dev As Integer) As Integer

        'parameters for this procedure are 
        '1 - Climb Rate
        '2 - Drag Index 
        '3 - Temp in degrees Kelvin

        Dim ABTime As Integer, Fraction As Double

        ' The tables live only inside this call and are rebuilt on every call, so nothing is kept
        ' between calls. The Nothing initialisers are replaced at once by the ReDim statements
        ' below.
        Dim DI_0() As Integer = Nothing
        ' The seven arrays serve as the columns of one table, one column each for DragIndex 0, 50,
        ' 100, 150, 200, 300 and 400. Nothing indexes them by drag value. Each column is chosen by
        ' name inside its own DragIndex branch further down. Renaming a column or adding an eighth
        ' therefore means editing every branch that mentions it, not only this declaration and its
        ' ReDim.
        Dim DI_50() As Integer = Nothing
        Dim DI_100() As Integer = Nothing
        Dim DI_150() As Integer = Nothing
        Dim DI_200() As Integer = Nothing
        Dim DI_300() As Integer = Nothing
        Dim DI_400() As Integer = Nothing

        ' Each table has 31 entries, indexed 0 to 30. Row i belongs to ClimbIndex i * 0.5, so row
        ' = ClimbIndex * 2, and 15.0 maps to row 30. Adding a row needs a larger bound here and a
        ' new pair of branches in every drag block.
        ReDim DI_0(0 To 30)
        ' ReDim without Preserve gives each array a fresh set of 31 elements, all at the Integer
        ' default of 0. Every element from 0 to 30 is then assigned explicitly below, so no result
        ' depends on that default. If one assignment were dropped, the lookups would read that
        ' cell as 0 without raising any error, and a row would quietly collapse toward zero.
        ReDim DI_50(0 To 30)
        ReDim DI_100(0 To 30)
        ReDim DI_150(0 To 30)
        ReDim DI_200(0 To 30)
        ReDim DI_300(0 To 30)
        ReDim DI_400(0 To 30)

        ' Row 0 is 0 in every column. The between-column branches rely on this: at ClimbIndex 0
        ' they return the lower column's row 0 without blending. A non-zero entry in row 0 of any
        ' column would make those branches ignore it.
        DI_0(00) = 00            '0 feet/min ~ 0 m/sec at 100 CI
        ' Row 1 is ClimbIndex 0.5. With DragIndex 0 and ISA_Dev 0, a ClimbIndex of exactly 0.5
        ' returns this 4 unchanged. Any ClimbIndex between 0 and 0.5 returns a blend of 0 and 4,
        ' so every result in that range stays between 0 and 4.
        DI_0(01) = 04            '500 feet/min ~ 2.56 m/sec
        DI_0(02) = 07            '1000 feet/min ~5.12 m/sec
        DI_0(03) = 09            '1500 feet/min
        DI_0(04) = 11            '2000 feet/min 
        DI_0(05) = 13            '2500 feet/min
        DI_0(06) = 16            '3000 feet/min
        DI_0(07) = 18            '3500 feet/min
        DI_0(08) = 20            '4000 feet/min
        DI_0(09) = 21            '4500 feet/min
        ' Row 10 is ClimbIndex 5.0. The DragIndex 0 block returns this 23 unblended for a
        ' ClimbIndex of exactly 5.0. The worked DragIndex 20 example in the 0-to-50 block reads it
        ' together with DI_50(10), which holds 28.
        DI_0(10) = 23            '5000 feet/min
        DI_0(11) = 24            '5500 feet/min
        DI_0(12) = 26            '6000 feet/min
        DI_0(13) = 28            '6500 feet/min
        DI_0(14) = 30            '7000 feet/min
        DI_0(15) = 32            '7500 feet/min
        DI_0(16) = 33            '8000 feet/min ~40.96 m/sec
        DI_0(17) = 34            '8500 feet/min
        DI_0(18) = 36            '9000 feet/min
        DI_0(19) = 38            '9500 feet/min
        DI_0(20) = 40            '10000 feet/min
        DI_0(21) = 41            '10500 feet/min
        ' Rows 22 to 30 keep the same half-step spacing, so row 22 is ClimbIndex 11.0 and row 30
        ' is 15.0. The unit notes on the earlier rows stop here, but the rule that row equals
        ' ClimbIndex times 2 holds for every row.
        DI_0(22) = 42
        DI_0(23) = 44
        DI_0(24) = 45
        DI_0(25) = 46
        DI_0(26) = 47
        DI_0(27) = 48
        DI_0(28) = 50
        DI_0(29) = 52
        ' 54 is the largest DI_0 entry. The column never decreases from one row to the next, and
        ' each blend lands between two neighbouring entries. Before the ISA_Dev correction, every
        ' DragIndex 0 result therefore lies between 0 and 54.
        DI_0(30) = 54

        ' DI_50 rises faster than DI_0 and reaches 75 at row 30, against 54 in DI_0. At ClimbIndex
        ' 15.0, each unit of DragIndex between 0 and 50 therefore adds 21 / 50 = 0.42 to the
        ' blended value before rounding.
        DI_50(00) = 00
        ' At row 1 this column sits below DI_0, 3 against 4. At ClimbIndex 0.5 the result
        ' therefore falls slightly as DragIndex rises from 0 to 50. The blend formulas accept a
        ' falling pair of cells the same way they accept a rising one, so no branch has to test
        ' which cell is larger.
        DI_50(01) = 03
        DI_50(02) = 07
        DI_50(03) = 09
        DI_50(04) = 12
        DI_50(05) = 15
        DI_50(06) = 17
        DI_50(07) = 20
        DI_50(08) = 23
        DI_50(09) = 25
        DI_50(10) = 28
        DI_50(11) = 30
        DI_50(12) = 32
        DI_50(13) = 35
        DI_50(14) = 38
        DI_50(15) = 40
        DI_50(16) = 42
        DI_50(17) = 44
        DI_50(18) = 47
        DI_50(19) = 49
        DI_50(20) = 52
        DI_50(21) = 54
        DI_50(22) = 56
        DI_50(23) = 59
        DI_50(24) = 61
        DI_50(25) = 63
        DI_50(26) = 66
        DI_50(27) = 68
        DI_50(28) = 70
        DI_50(29) = 73
        DI_50(30) = 75

        ' DI_100 grows by about 3 per row, from 0 at row 0 to 77 at row 24. From row 3 up it sits
        ' above DI_50, so from ClimbIndex 1.5 upward the blends between DragIndex 50 and 100 rise
        ' with drag.
        DI_100(00) = 00
        DI_100(01) = 03
        ' Row 2 holds 6 here against 7 in DI_50. A heavier drag column gives a smaller value at
        ' this row, so blends between DragIndex 50 and 100 at ClimbIndex 1.0 fall as DragIndex
        ' rises.
        DI_100(02) = 06
        DI_100(03) = 10
        DI_100(04) = 13
        DI_100(05) = 16
        DI_100(06) = 19
        DI_100(07) = 22
        DI_100(08) = 26
        DI_100(09) = 29
        DI_100(10) = 32
        DI_100(11) = 35
        DI_100(12) = 38
        DI_100(13) = 42
        DI_100(14) = 45
        DI_100(15) = 48
        DI_100(16) = 51
        DI_100(17) = 54
        DI_100(18) = 58
        DI_100(19) = 61
        DI_100(20) = 64
        DI_100(21) = 67
        DI_100(22) = 71
        DI_100(23) = 74
        DI_100(24) = 77
        ' From row 24 (ClimbIndex 12.0) on, this column holds 77. Blends into that range stay
        ' linear from row 23 and then flat.
        DI_100(25) = 77
        DI_100(26) = 77
        DI_100(27) = 77
        DI_100(28) = 77
        DI_100(29) = 77
        DI_100(30) = 77


        ' DI_150 stays within a few units of DI_100 up to row 9, where it holds 34 against 29.
        ' After that it pulls away, with steps of 5, 6, 7, 9, 9 and 10 from row 9 to row 15, where
        ' it reaches its cap of 80. Climb blends in that stretch therefore change fastest near the
        ' top of the column.
        DI_150(00) = 00
        DI_150(01) = 04
        DI_150(02) = 08
        DI_150(03) = 12
        DI_150(04) = 15
        DI_150(05) = 19
        DI_150(06) = 23
        DI_150(07) = 26
        DI_150(08) = 30
        DI_150(09) = 34
        DI_150(10) = 39
        DI_150(11) = 45
        DI_150(12) = 52
        DI_150(13) = 61
        DI_150(14) = 70
        ' From row 15 (ClimbIndex 7.5) on, this column holds 80.
        DI_150(15) = 80
        DI_150(16) = 80
        DI_150(17) = 80
        DI_150(18) = 80
        DI_150(19) = 80
        DI_150(20) = 80
        DI_150(21) = 80
        DI_150(22) = 80
        DI_150(23) = 80
        DI_150(24) = 80
        DI_150(25) = 80
        DI_150(26) = 80
        DI_150(27) = 80
        DI_150(28) = 80
        DI_150(29) = 80
        DI_150(30) = 80


        ' DI_200 caps at row 13, two rows earlier than DI_150. At ClimbIndex 6.5 the two columns
        ' hold 61 and 80, a gap of 19. That is the widest gap between them and so the place where
        ' blends between DragIndex 150 and 200 depend most on drag.
        DI_200(00) = 00
        DI_200(01) = 04
        DI_200(02) = 09
        DI_200(03) = 14
        DI_200(04) = 18
        DI_200(05) = 22
        DI_200(06) = 26
        DI_200(07) = 30
        DI_200(08) = 34
        DI_200(09) = 39
        DI_200(10) = 46
        DI_200(11) = 54
        ' Row 12 (ClimbIndex 6.0) holds 66, the last value before this column caps. The interval
        ' from 6.0 to 6.5 at DragIndex 200 therefore has the largest single-row step in the
        ' column, 14.
        DI_200(12) = 66
        ' From row 13 (ClimbIndex 6.5) on, this column holds 80.
        DI_200(13) = 80
        DI_200(14) = 80
        DI_200(15) = 80
        DI_200(16) = 80
        DI_200(17) = 80
        DI_200(18) = 80
        DI_200(19) = 80
        DI_200(20) = 80
        DI_200(21) = 80
        DI_200(22) = 80
        DI_200(23) = 80
        DI_200(24) = 80
        DI_200(25) = 80
        DI_200(26) = 80
        DI_200(27) = 80
        DI_200(28) = 80
        DI_200(29) = 80
        DI_200(30) = 80


        ' The column spacing widens from 50 to 100 here. The blends between 200 and 300 and
        ' between 300 and 400 divide by 100 to match.
        DI_300(00) = 00
        ' DI_300 caps at 70, below the 80 that DI_200 and DI_400 reach. At high ClimbIndex the
        ' result therefore drops from 80 to 70 as DragIndex goes from 200 to 300, then climbs back
        ' to 80 by 400. Across the drag range the result does not move in one direction only.
        DI_300(01) = 06
        DI_300(02) = 12
        DI_300(03) = 17
        DI_300(04) = 22
        DI_300(05) = 27
        DI_300(06) = 32
        DI_300(07) = 36
        DI_300(08) = 42
        DI_300(09) = 50
        DI_300(10) = 58
        ' From row 11 (ClimbIndex 5.5) on, this column holds 70.
        DI_300(11) = 70
        DI_300(12) = 70
        DI_300(13) = 70
        DI_300(14) = 70
        DI_300(15) = 70
        DI_300(16) = 70
        DI_300(17) = 70
        DI_300(18) = 70
        DI_300(19) = 70
        DI_300(20) = 70
        DI_300(21) = 70
        DI_300(22) = 70
        DI_300(23) = 70
        DI_300(24) = 70
        DI_300(25) = 70
        DI_300(26) = 70
        DI_300(27) = 70
        DI_300(28) = 70
        DI_300(29) = 70
        DI_300(30) = 70

        ' DI_400 holds the largest entries of any column in the low rows, 7, 14 and 20 at rows 1
        ' to 3. It reaches its cap at row 10, the earliest of the seven columns, so above
        ' ClimbIndex 5.0 DragIndex 400 returns 80.
        DI_400(00) = 00
        DI_400(01) = 07
        DI_400(02) = 14
        DI_400(03) = 20
        DI_400(04) = 26
        DI_400(05) = 32
        DI_400(06) = 38
        DI_400(07) = 44
        DI_400(08) = 53
        DI_400(09) = 65
        ' From row 10 (ClimbIndex 5.0) on, this column holds 80.
        DI_400(10) = 80
        DI_400(11) = 80
        DI_400(12) = 80
        DI_400(13) = 80
        DI_400(14) = 80
        DI_400(15) = 80
        DI_400(16) = 80
        DI_400(17) = 80
        DI_400(18) = 80
        DI_400(19) = 80
        DI_400(20) = 80
        DI_400(21) = 80
        DI_400(22) = 80
        DI_400(23) = 80
        DI_400(24) = 80
        DI_400(25) = 80
        DI_400(26) = 80
        DI_400(27) = 80
        DI_400(28) = 80
        DI_400(29) = 80
        ' At row 30 the seven columns hold 54, 75, 77, 80, 80, 70 and 80. Before the ISA_Dev
        ' correction, every result at ClimbIndex 15.0, whether blended or not, therefore lies
        ' between 54 and 80.
        DI_400(30) = 80

        ' Each drag branch takes one of two forms. When DragIndex equals a column (0, 50, 100,
        ' 150, 200, 300, 400), only the climb direction is blended and Fraction holds the climb
        ' position. When DragIndex falls between two columns, Fraction is set once to the drag
        ' position and both directions are blended. The ranges do not overlap, so the order of
        ' these branches does not change the result.
        If DragIndex = 0 Then

            ' The blends below use only the DI_0 column. A ClimbIndex that is negative, above 15,
            ' or NaN passes every test here and leaves ABTime at 0.
            If ClimbIndex = 0 Then
                ' ClimbIndex 0 returns 0, and values just above 0 stay close to it. ClimbIndex
                ' 0.01 gives Fraction 0.02 and 0 + 4 * 0.02 = 0.08, which rounds to 0. The ISA_Dev
                ' step cannot move a 0, because any percentage of 0 is still 0.
                ABTime = DI_0(0)
            ElseIf ClimbIndex > 0 And ClimbIndex < 0.5 Then
                '0.5
                Fraction = ClimbIndex / 0.5
                ' a - (a - b) * f is the same as a + (b - a) * f: it moves from row 0 toward row 1
                ' as ClimbIndex rises from 0 to 0.5.
                ABTime = DI_0(0) - (DI_0(0) - DI_0(1)) * Fraction
            ElseIf ClimbIndex = 0.5 Then
                ' At an exact row value, the table entry is returned unblended. It equals the
                ' limit of the neighbouring open-interval formulas, so a ClimbIndex a hair off a
                ' row value lands in an adjacent interval and gives nearly the same result.
                ABTime = DI_0(1)
            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1.0 Then
                '1.0
                Fraction = (ClimbIndex - 0.5) / 0.5
                ' For example, ClimbIndex 0.75 gives Fraction 0.5 and 4 + (7 - 4) * 0.5 = 5.5,
                ' which rounds to 6 on assignment to the Integer.
                ABTime = DI_0(1) - (DI_0(1) - DI_0(2)) * Fraction
            ElseIf ClimbIndex = 1.0 Then
                ' Every row value is a multiple of 0.5, and binary floating point holds each of
                ' them exactly. A caller passing 1.0 or 7.5 therefore matches these equality
                ' tests. A value built up by arithmetic, such as the sum of ten steps of 0.1, may
                ' miss by the last bit. It then falls into an open interval next to the row
                ' instead.
                ABTime = DI_0(2)
            ElseIf ClimbIndex > 1.0 And ClimbIndex < 1.5 Then
                Fraction = (ClimbIndex - 1.0) / 0.5
                ' ClimbIndex 1.2 gives a Fraction of about 0.4. The result is 7 + (9 - 7) * 0.4 =
                ' 7.8, which becomes 8 on assignment to the Integer.
                ABTime = DI_0(2) - (DI_0(2) - DI_0(3)) * Fraction
            ElseIf ClimbIndex = 1.5 Then
                ABTime = DI_0(3)
            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2.0 Then
                Fraction = (ClimbIndex - 1.5) / 0.5
                ' ClimbIndex 1.75 gives a Fraction of exactly 0.5 and 9 + 2 * 0.5 = 10. The result
                ' is already a whole number, so no rounding takes place.
                ABTime = DI_0(3) - (DI_0(3) - DI_0(4)) * Fraction
            ElseIf ClimbIndex = 2.0 Then
                ABTime = DI_0(4)
            ElseIf ClimbIndex > 2.0 And ClimbIndex < 2.5 Then
                Fraction = (ClimbIndex - 2.0) / 0.5
                ' With a step of 2 from 11 to 13, ClimbIndex 2.1 gives a Fraction of about 0.2 and
                ' 11.4, which becomes 11. From Fraction 0.25 (ClimbIndex 2.125) the blended value
                ' reaches 11.5, which rounds to the even 12.
                ABTime = DI_0(4) - (DI_0(4) - DI_0(5)) * Fraction
            ElseIf ClimbIndex = 2.5 Then
                ABTime = DI_0(5)
            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3.0 Then
                Fraction = (ClimbIndex - 2.5) / 0.5
                ' ClimbIndex 2.9 gives a Fraction of about 0.8 and 13 + 3 * 0.8 = 15.4, which is
                ' returned as 15 before the ISA_Dev step.
                ABTime = DI_0(5) - (DI_0(5) - DI_0(6)) * Fraction
            ElseIf ClimbIndex = 3.0 Then
                ABTime = DI_0(6)
            ElseIf ClimbIndex > 3.0 And ClimbIndex < 3.5 Then
                Fraction = (ClimbIndex - 3.0) / 0.5
                ' Rows 6 and 7 are 16 and 18. ClimbIndex 3.3 gives a Fraction of about 0.6 and
                ' 17.2, which is returned as 17.
                ABTime = DI_0(6) - (DI_0(6) - DI_0(7)) * Fraction
            ElseIf ClimbIndex = 3.5 Then
                ABTime = DI_0(7)
            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4.0 Then
                Fraction = (ClimbIndex - 3.5) / 0.5
                ' The formula subtracts a negative difference when the next row is larger. Here
                ' DI_0(7) - DI_0(8) is 18 - 20 = -2, so ClimbIndex 3.75 gives 18 - (-2) * 0.5 =
                ' 19.
                ABTime = DI_0(7) - (DI_0(7) - DI_0(8)) * Fraction
            ElseIf ClimbIndex = 4.0 Then
                ABTime = DI_0(8)
            ElseIf ClimbIndex > 4.0 And ClimbIndex < 4.5 Then
                Fraction = (ClimbIndex - 4.0) / 0.5
                ' From row 8 to row 9 the column rises by only 1, from 20 to 21. Every ClimbIndex
                ' from 4.0 to 4.5 therefore returns 20 or 21. ClimbIndex 4.25 gives 20.5, which
                ' rounds to the even 20.
                ABTime = DI_0(8) - (DI_0(8) - DI_0(9)) * Fraction
            ElseIf ClimbIndex = 4.5 Then
                ABTime = DI_0(9)
            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5.0 Then
                Fraction = (ClimbIndex - 4.5) / 0.5
                ' ClimbIndex 4.6 gives a Fraction of about 0.2 and 21 + 2 * 0.2 = 21.4, which is
                ' returned as 21.
                ABTime = DI_0(9) - (DI_0(9) - DI_0(10)) * Fraction
            ElseIf ClimbIndex = 5.0 Then
                ABTime = DI_0(10)
            ElseIf ClimbIndex > 5.0 And ClimbIndex < 5.5 Then
                Fraction = (ClimbIndex - 5.0) / 0.5
                ' Rows 10 and 11 are 23 and 24. ClimbIndex 5.25 gives 23.5, which rounds to the
                ' even 24, while 4.25 two intervals earlier gave 20.5 and rounded down to 20.
                ' Which way a half goes depends on the parity of the neighbours, not on the
                ' direction of the blend.
                ABTime = DI_0(10) - (DI_0(10) - DI_0(11)) * Fraction
            ElseIf ClimbIndex = 5.5 Then
                ABTime = DI_0(11)
            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6.0 Then
                Fraction = (ClimbIndex - 5.5) / 0.5
                ' ClimbIndex 5.9 gives a Fraction of about 0.8 and 24 + 2 * 0.8 = 25.6. That
                ' rounds to 26, the same as the exact row value at 6.0.
                ABTime = DI_0(11) - (DI_0(11) - DI_0(12)) * Fraction
            ElseIf ClimbIndex = 6.0 Then
                ABTime = DI_0(12)
            ElseIf ClimbIndex > 6.0 And ClimbIndex < 6.5 Then
                Fraction = (ClimbIndex - 6.0) / 0.5
                ' Rows 12 and 13 are 26 and 28. ClimbIndex 6.4 gives a Fraction of about 0.8 and
                ' 27.6, which is returned as 28.
                ABTime = DI_0(12) - (DI_0(12) - DI_0(13)) * Fraction
            ElseIf ClimbIndex = 6.5 Then
                ABTime = DI_0(13)
            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7 Then
                ' The literal 7 is an Integer and is widened to Double for the comparison. This
                ' test therefore behaves exactly like ClimbIndex < 7.0, and the same holds for the
                ' "< 7" tests in the other blocks.
                Fraction = (ClimbIndex - 6.5) / 0.5
                ' ClimbIndex 6.75 gives a Fraction of 0.5 and 28 + 2 * 0.5 = 29.
                ABTime = DI_0(13) - (DI_0(13) - DI_0(14)) * Fraction
            ElseIf ClimbIndex = 7.0 Then
                ABTime = DI_0(14)
            ElseIf ClimbIndex > 7.0 And ClimbIndex < 7.5 Then
                Fraction = (ClimbIndex - 7.0) / 0.5
                ' Rows 14 and 15 hold 30 and 32. ClimbIndex 7.1 gives a Fraction of about 0.2 and
                ' 30.4, which is returned as 30.
                ABTime = DI_0(14) - (DI_0(14) - DI_0(15)) * Fraction
            ElseIf ClimbIndex = 7.5 Then
                ABTime = DI_0(15)
            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8.0 Then
                Fraction = (ClimbIndex - 7.5) / 0.5
                ' The step from 32 to 33 is 1. ClimbIndex 7.75 gives 32.5, which rounds to the
                ' even 32, so the result becomes 33 only for ClimbIndex above 7.75.
                ABTime = DI_0(15) - (DI_0(15) - DI_0(16)) * Fraction
            ElseIf ClimbIndex = 8.0 Then
                ABTime = DI_0(16)
            ElseIf ClimbIndex > 8.0 And ClimbIndex < 8.5 Then
                Fraction = (ClimbIndex - 8.0) / 0.5
                ' Here the step runs from 33 to 34. ClimbIndex 8.25 gives 33.5, which rounds to
                ' the even 34, the opposite direction from 7.75 in the interval before.
                ABTime = DI_0(16) - (DI_0(16) - DI_0(17)) * Fraction
            ElseIf ClimbIndex = 8.5 Then
                ABTime = DI_0(17)
            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9.0 Then
                Fraction = (ClimbIndex - 8.5) / 0.5
                ' Rows 17 and 18 are 34 and 36. ClimbIndex 8.9 gives a Fraction of about 0.8 and
                ' 35.6, which is returned as 36.
                ABTime = DI_0(17) - (DI_0(17) - DI_0(18)) * Fraction
            ElseIf ClimbIndex = 9.0 Then
                ABTime = DI_0(18)
            ElseIf ClimbIndex > 9.0 And ClimbIndex < 9.5 Then
                Fraction = (ClimbIndex - 9.0) / 0.5
                ' Rows 18 and 19 are 36 and 38. ClimbIndex 9.25 gives exactly 37, the midpoint.
                ABTime = DI_0(18) - (DI_0(18) - DI_0(19)) * Fraction
            ElseIf ClimbIndex = 9.5 Then
                ABTime = DI_0(19)
            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10.0 Then
                Fraction = (ClimbIndex - 9.5) / 0.5
                ' Rows 19 and 20 are 38 and 40. ClimbIndex 9.6 gives a Fraction of about 0.2 and
                ' 38.4, which is returned as 38.
                ABTime = DI_0(19) - (DI_0(19) - DI_0(20)) * Fraction
            ElseIf ClimbIndex = 10.0 Then
                ABTime = DI_0(20)
            ElseIf ClimbIndex > 10.0 And ClimbIndex < 10.5 Then
                Fraction = (ClimbIndex - 10.0) / 0.5
                ' Rows 20 and 21 are 40 and 41. ClimbIndex 10.4 gives a Fraction of about 0.8 and
                ' 40.8, which is returned as 41.
                ABTime = DI_0(20) - (DI_0(20) - DI_0(21)) * Fraction
            ElseIf ClimbIndex = 10.5 Then
                ABTime = DI_0(21)
            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11.0 Then
                Fraction = (ClimbIndex - 10.5) / 0.5
                ' Rows 21 and 22 are 41 and 42. ClimbIndex 10.75 gives 41.5, which rounds to the
                ' even 42.
                ABTime = DI_0(21) - (DI_0(21) - DI_0(22)) * Fraction
            ElseIf ClimbIndex = 11.0 Then
                ABTime = DI_0(22)
            ElseIf ClimbIndex > 11.0 And ClimbIndex < 11.5 Then
                Fraction = (ClimbIndex - 11.0) / 0.5
                ' Rows 22 and 23 are 42 and 44. ClimbIndex 11.25 gives exactly 43.
                ABTime = DI_0(22) - (DI_0(22) - DI_0(23)) * Fraction
            ElseIf ClimbIndex = 11.5 Then
                ABTime = DI_0(23)
            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12.0 Then
                Fraction = (ClimbIndex - 11.5) / 0.5
                ' Rows 23 and 24 are 44 and 45. ClimbIndex 11.75 gives 44.5, which rounds to the
                ' even 44.
                ABTime = DI_0(23) - (DI_0(23) - DI_0(24)) * Fraction
            ElseIf ClimbIndex = 12.0 Then
                ABTime = DI_0(24)
            ElseIf ClimbIndex > 12.0 And ClimbIndex < 12.5 Then
                Fraction = (ClimbIndex - 12.0) / 0.5
                ' Rows 24 and 25 are 45 and 46. ClimbIndex 12.25 gives 45.5, which rounds to the
                ' even 46.
                ABTime = DI_0(24) - (DI_0(24) - DI_0(25)) * Fraction
            ElseIf ClimbIndex = 12.5 Then
                ABTime = DI_0(25)
            ElseIf ClimbIndex > 12.5 And ClimbIndex < 13.0 Then
                Fraction = (ClimbIndex - 12.5) / 0.5
                ' Rows 25 and 26 are 46 and 47. ClimbIndex 12.75 gives 46.5, which rounds to the
                ' even 46.
                ABTime = DI_0(25) - (DI_0(25) - DI_0(26)) * Fraction
            ElseIf ClimbIndex = 13.0 Then
                ABTime = DI_0(26)
            ElseIf ClimbIndex > 13.0 And ClimbIndex < 13.5 Then
                Fraction = (ClimbIndex - 13.0) / 0.5
                ' Rows 26 and 27 are 47 and 48. ClimbIndex 13.25 gives 47.5, which rounds to the
                ' even 48.
                ABTime = DI_0(26) - (DI_0(26) - DI_0(27)) * Fraction
            ElseIf ClimbIndex = 13.5 Then
                ABTime = DI_0(27)
            ElseIf ClimbIndex > 13.5 And ClimbIndex < 14.0 Then
                Fraction = (ClimbIndex - 13.5) / 0.5
                ' Rows 27 and 28 are 48 and 50. ClimbIndex 13.75 gives exactly 49.
                ABTime = DI_0(27) - (DI_0(27) - DI_0(28)) * Fraction
            ElseIf ClimbIndex = 14.0 Then
                ABTime = DI_0(28)
            ElseIf ClimbIndex > 14.0 And ClimbIndex < 14.5 Then
                Fraction = (ClimbIndex - 14.0) / 0.5
                ' Rows 28 and 29 are 50 and 52. ClimbIndex 14.25 gives exactly 51.
                ABTime = DI_0(28) - (DI_0(28) - DI_0(29)) * Fraction
            ElseIf ClimbIndex = 14.5 Then
                ABTime = DI_0(29)
            ElseIf ClimbIndex > 14.5 And ClimbIndex < 15.0 Then
                Fraction = (ClimbIndex - 14.5) / 0.5
                ' Rows 29 and 30 are 52 and 54. ClimbIndex 14.9 gives a Fraction of about 0.8 and
                ' 53.6, which is returned as 54.
                ABTime = DI_0(29) - (DI_0(29) - DI_0(30)) * Fraction
            ElseIf ClimbIndex = 15.0 Then
                ABTime = DI_0(30)
            End If

        ElseIf DragIndex > 0 And DragIndex < 50 Then
            ' DragIndex is an Integer, but "/" returns a Double, so the fraction keeps its
            ' decimals. For example, DragIndex 20 gives 0.4. Fraction keeps this drag meaning for
            ' the whole branch and is not overwritten by a climb position.
            Fraction = (DragIndex - 0) / 50

            ' Row 0 is zero in both columns, so no drag blend is needed here.
            If ClimbIndex = 0 Then
                ABTime = DI_0(0)
            ElseIf ClimbIndex > 0 And ClimbIndex < 0.5 Then
                ' The arguments are the lower row's ClimbIndex, the 0.5 row step, and the
                ' ClimbIndex itself. Then come the four surrounding cells: lower row in the lower
                ' and upper columns, then upper row in the lower and upper columns. The drag
                ' fraction comes last.
                ABTime = Interpolate(0.0, 0.5, ClimbIndex, DI_0(0), DI_50(0), DI_0(1), DI_50(1), Fraction)
            ElseIf ClimbIndex = 0.5 Then
                ' On an exact climb row, only the drag direction is blended between the two
                ' columns.
                ABTime = DI_0(1) + (DI_50(1) - DI_0(1)) * Fraction
            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1.0 Then
                ' Fraction still holds the drag position set before this If chain, for example 0.4
                ' for DragIndex 20. This block never stores a climb position. The call passes the
                ' lower row's ClimbIndex 0.5, the 0.5 row step and ClimbIndex itself instead, and
                ' the lower and upper row cells follow in the order that every interpolating call
                ' uses.
                ABTime = Interpolate(0.5, 0.5, ClimbIndex, DI_0(1), DI_50(1), DI_0(2), DI_50(2), Fraction)
            ElseIf ClimbIndex = 1.0 Then
                ' Row 2 is 7 in both DI_0 and DI_50. The difference is 0, so at ClimbIndex 1.0 the
                ' drag blend returns 7 for every DragIndex from 1 to 49.
                ABTime = DI_0(2) + (DI_50(2) - DI_0(2)) * Fraction
            ElseIf ClimbIndex > 1.0 And ClimbIndex < 1.5 Then
                ' Rows 2 and 3 hold the same values in both columns, 7 and 9. The four cells
                ' passed here therefore differ only between rows, never between the two columns.
                ABTime = Interpolate(1.0, 0.5, ClimbIndex, DI_0(2), DI_50(2), DI_0(3), DI_50(3), Fraction)
            ElseIf ClimbIndex = 1.5 Then
                ' Row 3 is 9 in both columns, so ClimbIndex 1.5 returns 9 for every DragIndex from
                ' 1 to 49.
                ABTime = DI_0(3) + (DI_50(3) - DI_0(3)) * Fraction
            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2.0 Then
                ABTime = Interpolate(1.5, 0.5, ClimbIndex, DI_0(3), DI_50(3), DI_0(4), DI_50(4), Fraction)
            ElseIf ClimbIndex = 2.0 Then
                ' DragIndex 10 gives Fraction 0.2, and 11 + (12 - 11) * 0.2 = 11.2 is returned as
                ' 11. A column step of 1 only shows once Fraction passes 0.5.
                ABTime = DI_0(4) + (DI_50(4) - DI_0(4)) * Fraction
            ElseIf ClimbIndex > 2.0 And ClimbIndex < 2.5 Then
                ABTime = Interpolate(2.0, 0.5, ClimbIndex, DI_0(4), DI_50(4), DI_0(5), DI_50(5), Fraction)
            ElseIf ClimbIndex = 2.5 Then
                ' DragIndex 25 gives Fraction 0.5, and 13 + (15 - 13) * 0.5 = 14, exactly halfway
                ' between the two columns.
                ABTime = DI_0(5) + (DI_50(5) - DI_0(5)) * Fraction
            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3.0 Then
                ABTime = Interpolate(2.5, 0.5, ClimbIndex, DI_0(5), DI_50(5), DI_0(6), DI_50(6), Fraction)
            ElseIf ClimbIndex = 3.0 Then
                ' DragIndex 40 gives Fraction 0.8, and 16 + 1 * 0.8 = 16.8 is returned as 17.
                ABTime = DI_0(6) + (DI_50(6) - DI_0(6)) * Fraction
            ElseIf ClimbIndex > 3.0 And ClimbIndex < 3.5 Then
                ABTime = Interpolate(3.0, 0.5, ClimbIndex, DI_0(6), DI_50(6), DI_0(7), DI_50(7), Fraction)
            ElseIf ClimbIndex = 3.5 Then
                ' DragIndex 25 gives 18 + (20 - 18) * 0.5 = 19.
                ABTime = DI_0(7) + (DI_50(7) - DI_0(7)) * Fraction
            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4.0 Then
                ABTime = Interpolate(3.5, 0.5, ClimbIndex, DI_0(7), DI_50(7), DI_0(8), DI_50(8), Fraction)
            ElseIf ClimbIndex = 4.0 Then
                ' DragIndex 30 gives Fraction 0.6, and 20 + 3 * 0.6 = 21.8 is returned as 22.
                ABTime = DI_0(8) + (DI_50(8) - DI_0(8)) * Fraction
            ElseIf ClimbIndex > 4.0 And ClimbIndex < 4.5 Then
                ABTime = Interpolate(4.0, 0.5, ClimbIndex, DI_0(8), DI_50(8), DI_0(9), DI_50(9), Fraction)
            ElseIf ClimbIndex = 4.5 Then
                ' DragIndex 45 gives Fraction 0.9, and 21 + 4 * 0.9 = 24.6 is returned as 25, the
                ' same as DI_50(9).
                ABTime = DI_0(9) + (DI_50(9) - DI_0(9)) * Fraction
            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5.0 Then
                ABTime = Interpolate(4.5, 0.5, ClimbIndex, DI_0(9), DI_50(9), DI_0(10), DI_50(10), Fraction)
            ElseIf ClimbIndex = 5.0 Then
                ' For example, DragIndex 20 at ClimbIndex 5.0 gives 23 + (28 - 23) * 0.4 = 25.
                ABTime = DI_0(10) + (DI_50(10) - DI_0(10)) * Fraction
            ElseIf ClimbIndex > 5.0 And ClimbIndex < 5.5 Then
                ABTime = Interpolate(5.0, 0.5, ClimbIndex, DI_0(10), DI_50(10), DI_0(11), DI_50(11), Fraction)
            ElseIf ClimbIndex = 5.5 Then
                ' DragIndex 1 gives Fraction 0.02, and 24 + 6 * 0.02 = 24.12 is returned as 24.
                ' The smallest step away from a column often leaves the rounded result unchanged.
                ABTime = DI_0(11) + (DI_50(11) - DI_0(11)) * Fraction
            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6.0 Then
                ABTime = Interpolate(5.5, 0.5, ClimbIndex, DI_0(11), DI_50(11), DI_0(12), DI_50(12), Fraction)
            ElseIf ClimbIndex = 6.0 Then
                ' DragIndex 49 gives Fraction 0.98, and 26 + 6 * 0.98 = 31.88 is returned as 32.
                ' That equals DI_50(12), so the blend meets the DragIndex 50 result without a
                ' jump.
                ABTime = DI_0(12) + (DI_50(12) - DI_0(12)) * Fraction
            ElseIf ClimbIndex > 6.0 And ClimbIndex < 6.5 Then
                ABTime = Interpolate(6.0, 0.5, ClimbIndex, DI_0(12), DI_50(12), DI_0(13), DI_50(13), Fraction)
            ElseIf ClimbIndex = 6.5 Then
                ABTime = DI_0(13) + (DI_50(13) - DI_0(13)) * Fraction
            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7 Then
                ABTime = Interpolate(6.5, 0.5, ClimbIndex, DI_0(13), DI_50(13), DI_0(14), DI_50(14), Fraction)
            ElseIf ClimbIndex = 7.0 Then
                ABTime = DI_0(14) + (DI_50(14) - DI_0(14)) * Fraction
            ElseIf ClimbIndex > 7.0 And ClimbIndex < 7.5 Then
                ABTime = Interpolate(7.0, 0.5, ClimbIndex, DI_0(14), DI_50(14), DI_0(15), DI_50(15), Fraction)
            ElseIf ClimbIndex = 7.5 Then
                ABTime = DI_0(15) + (DI_50(15) - DI_0(15)) * Fraction
            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8.0 Then
                ABTime = Interpolate(7.5, 0.5, ClimbIndex, DI_0(15), DI_50(15), DI_0(16), DI_50(16), Fraction)
            ElseIf ClimbIndex = 8.0 Then
                ABTime = DI_0(16) + (DI_50(16) - DI_0(16)) * Fraction
            ElseIf ClimbIndex > 8.0 And ClimbIndex < 8.5 Then
                ABTime = Interpolate(8.0, 0.5, ClimbIndex, DI_0(16), DI_50(16), DI_0(17), DI_50(17), Fraction)
            ElseIf ClimbIndex = 8.5 Then
                ABTime = DI_0(17) + (DI_50(17) - DI_0(17)) * Fraction
            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9.0 Then
                ABTime = Interpolate(8.5, 0.5, ClimbIndex, DI_0(17), DI_50(17), DI_0(18), DI_50(18), Fraction)
            ElseIf ClimbIndex = 9.0 Then
                ABTime = DI_0(18) + (DI_50(18) - DI_0(18)) * Fraction
            ElseIf ClimbIndex > 9.0 And ClimbIndex < 9.5 Then
                ABTime = Interpolate(9.0, 0.5, ClimbIndex, DI_0(18), DI_50(18), DI_0(19), DI_50(19), Fraction)
            ElseIf ClimbIndex = 9.5 Then
                ABTime = DI_0(19) + (DI_50(19) - DI_0(19)) * Fraction
            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10.0 Then
                ABTime = Interpolate(9.5, 0.5, ClimbIndex, DI_0(19), DI_50(19), DI_0(20), DI_50(20), Fraction)
            ElseIf ClimbIndex = 10.0 Then
                ' DragIndex 25 gives 40 + (52 - 40) * 0.5 = 46 at ClimbIndex 10.0.
                ABTime = DI_0(20) + (DI_50(20) - DI_0(20)) * Fraction
            ElseIf ClimbIndex > 10.0 And ClimbIndex < 10.5 Then
                ABTime = Interpolate(10.0, 0.5, ClimbIndex, DI_0(20), DI_50(20), DI_0(21), DI_50(21), Fraction)
            ElseIf ClimbIndex = 10.5 Then
                ABTime = DI_0(21) + (DI_50(21) - DI_0(21)) * Fraction
            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11.0 Then
                ABTime = Interpolate(10.5, 0.5, ClimbIndex, DI_0(21), DI_50(21), DI_0(22), DI_50(22), Fraction)
            ElseIf ClimbIndex = 11.0 Then
                ABTime = DI_0(22) + (DI_50(22) - DI_0(22)) * Fraction
            ElseIf ClimbIndex > 11.0 And ClimbIndex < 11.5 Then
                ABTime = Interpolate(11.0, 0.5, ClimbIndex, DI_0(22), DI_50(22), DI_0(23), DI_50(23), Fraction)
            ElseIf ClimbIndex = 11.5 Then
                ABTime = DI_0(23) + (DI_50(23) - DI_0(23)) * Fraction
            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12.0 Then
                ABTime = Interpolate(11.5, 0.5, ClimbIndex, DI_0(23), DI_50(23), DI_0(24), DI_50(24), Fraction)
            ElseIf ClimbIndex = 12.0 Then
                ' DragIndex 10 gives Fraction 0.2, and 45 + (61 - 45) * 0.2 = 48.2 is returned as
                ' 48.
                ABTime = DI_0(24) + (DI_50(24) - DI_0(24)) * Fraction
            ElseIf ClimbIndex > 12.0 And ClimbIndex < 12.5 Then
                ABTime = Interpolate(12.0, 0.5, ClimbIndex, DI_0(24), DI_50(24), DI_0(25), DI_50(25), Fraction)
            ElseIf ClimbIndex = 12.5 Then
                ABTime = DI_0(25) + (DI_50(25) - DI_0(25)) * Fraction
            ElseIf ClimbIndex > 12.5 And ClimbIndex < 13.0 Then
                ABTime = Interpolate(12.5, 0.5, ClimbIndex, DI_0(25), DI_50(25), DI_0(26), DI_50(26), Fraction)
            ElseIf ClimbIndex = 13.0 Then
                ABTime = DI_0(26) + (DI_50(26) - DI_0(26)) * Fraction
            ElseIf ClimbIndex > 13.0 And ClimbIndex < 13.5 Then
                ABTime = Interpolate(13.0, 0.5, ClimbIndex, DI_0(26), DI_50(26), DI_0(27), DI_50(27), Fraction)
            ElseIf ClimbIndex = 13.5 Then
                ABTime = DI_0(27) + (DI_50(27) - DI_0(27)) * Fraction
            ElseIf ClimbIndex > 13.5 And ClimbIndex < 14.0 Then
                ABTime = Interpolate(13.5, 0.5, ClimbIndex, DI_0(27), DI_50(27), DI_0(28), DI_50(28), Fraction)
            ElseIf ClimbIndex = 14.0 Then
                ABTime = DI_0(28) + (DI_50(28) - DI_0(28)) * Fraction
            ElseIf ClimbIndex > 14.0 And ClimbIndex < 14.5 Then
                ABTime = Interpolate(14.0, 0.5, ClimbIndex, DI_0(28), DI_50(28), DI_0(29), DI_50(29), Fraction)
            ElseIf ClimbIndex = 14.5 Then
                ABTime = DI_0(29) + (DI_50(29) - DI_0(29)) * Fraction
            ElseIf ClimbIndex > 14.5 And ClimbIndex < 15.0 Then
                ' This is the last interpolating call in the block and uses rows 29 and 30. A
                ' ClimbIndex above 15.0 reaches no call, so no row past 30 is ever read.
                ABTime = Interpolate(14.5, 0.5, ClimbIndex, DI_0(29), DI_50(29), DI_0(30), DI_50(30), Fraction)
            ElseIf ClimbIndex = 15.0 Then
                ' DragIndex 30 gives Fraction 0.6, and 54 + (75 - 54) * 0.6 = 66.6 is returned as
                ' 67.
                ABTime = DI_0(30) + (DI_50(30) - DI_0(30)) * Fraction
            End If

        ElseIf DragIndex = 50 Then

            ' DragIndex exactly 50: the blend runs along DI_50 only, with Fraction reused as the
            ' climb position.
            If ClimbIndex = 0 Then
                ' DragIndex is an Integer, so the open ranges cover 1 to 49, 51 to 99, and so on
                ' up to 301 to 399. Every whole number from 0 to 400 therefore reaches exactly one
                ' branch, and no value between two columns is left without a blend.
                ABTime = DI_50(0)
            ElseIf ClimbIndex > 0 And ClimbIndex < 0.5 Then
                ' 0.5
                Fraction = ClimbIndex / 0.5
                ' ClimbIndex 0.2 gives Fraction 0.4, and 0 - (0 - 3) * 0.4 = 1.2 is returned as 1.
                ABTime = DI_50(0) - (DI_50(0) - DI_50(1)) * Fraction
            ElseIf ClimbIndex = 0.5 Then
                ABTime = DI_50(1)
            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1.0 Then
                Fraction = (ClimbIndex - 0.5) / 0.5
                ABTime = DI_50(1) - (DI_50(1) - DI_50(2)) * Fraction
            ElseIf ClimbIndex = 1.0 Then
                ABTime = DI_50(2)
            ElseIf ClimbIndex > 1.0 And ClimbIndex < 1.5 Then
                Fraction = (ClimbIndex - 1.0) / 0.5
                ' ClimbIndex 1.25 gives Fraction 0.5, and 7 + (9 - 7) * 0.5 = 8.
                ABTime = DI_50(2) - (DI_50(2) - DI_50(3)) * Fraction
            ElseIf ClimbIndex = 1.5 Then
                ABTime = DI_50(3)
            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2.0 Then
                Fraction = (ClimbIndex - 1.5) / 0.5
                ' ClimbIndex 1.75 gives 9 + (12 - 9) * 0.5 = 10.5, which rounds to the even 10.
                ABTime = DI_50(3) - (DI_50(3) - DI_50(4)) * Fraction
            ElseIf ClimbIndex = 2.0 Then
                ABTime = DI_50(4)
            ElseIf ClimbIndex > 2.0 And ClimbIndex < 2.5 Then
                Fraction = (ClimbIndex - 2.0) / 0.5
                ABTime = DI_50(4) - (DI_50(4) - DI_50(5)) * Fraction
            ElseIf ClimbIndex = 2.5 Then
                ABTime = DI_50(5)
            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3.0 Then
                Fraction = (ClimbIndex - 2.5) / 0.5
                ABTime = DI_50(5) - (DI_50(5) - DI_50(6)) * Fraction
            ElseIf ClimbIndex = 3.0 Then
                ABTime = DI_50(6)
            ElseIf ClimbIndex > 3.0 And ClimbIndex < 3.5 Then
                Fraction = (ClimbIndex - 3.0) / 0.5
                ABTime = DI_50(6) - (DI_50(6) - DI_50(7)) * Fraction
            ElseIf ClimbIndex = 3.5 Then
                ABTime = DI_50(7)
            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4.0 Then
                Fraction = (ClimbIndex - 3.5) / 0.5
                ABTime = DI_50(7) - (DI_50(7) - DI_50(8)) * Fraction
            ElseIf ClimbIndex = 4.0 Then
                ABTime = DI_50(8)
            ElseIf ClimbIndex > 4.0 And ClimbIndex < 4.5 Then
                Fraction = (ClimbIndex - 4.0) / 0.5
                ABTime = DI_50(8) - (DI_50(8) - DI_50(9)) * Fraction
            ElseIf ClimbIndex = 4.5 Then
                ABTime = DI_50(9)
            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5.0 Then
                Fraction = (ClimbIndex - 4.5) / 0.5
                ' ClimbIndex 4.75 gives 25 + (28 - 25) * 0.5 = 26.5, which rounds to the even 26.
                ABTime = DI_50(9) - (DI_50(9) - DI_50(10)) * Fraction
            ElseIf ClimbIndex = 5.0 Then
                ABTime = DI_50(10)
            ElseIf ClimbIndex > 5.0 And ClimbIndex < 5.5 Then
                Fraction = (ClimbIndex - 5.0) / 0.5
                ABTime = DI_50(10) - (DI_50(10) - DI_50(11)) * Fraction
            ElseIf ClimbIndex = 5.5 Then
                ABTime = DI_50(11)
            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6.0 Then
                Fraction = (ClimbIndex - 5.5) / 0.5
                ABTime = DI_50(11) - (DI_50(11) - DI_50(12)) * Fraction
            ElseIf ClimbIndex = 6.0 Then
                ABTime = DI_50(12)
            ElseIf ClimbIndex > 6.0 And ClimbIndex < 6.5 Then
                Fraction = (ClimbIndex - 6.0) / 0.5
                ABTime = DI_50(12) - (DI_50(12) - DI_50(13)) * Fraction
            ElseIf ClimbIndex = 6.5 Then
                ABTime = DI_50(13)
            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7 Then
                Fraction = (ClimbIndex - 6.5) / 0.5
                ABTime = DI_50(13) - (DI_50(13) - DI_50(14)) * Fraction
            ElseIf ClimbIndex = 7.0 Then
                ABTime = DI_50(14)
            ElseIf ClimbIndex > 7.0 And ClimbIndex < 7.5 Then
                Fraction = (ClimbIndex - 7.0) / 0.5
                ' ClimbIndex 7.25 gives 38 + (40 - 38) * 0.5 = 39.
                ABTime = DI_50(14) - (DI_50(14) - DI_50(15)) * Fraction
            ElseIf ClimbIndex = 7.5 Then
                ABTime = DI_50(15)
            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8.0 Then
                Fraction = (ClimbIndex - 7.5) / 0.5
                ABTime = DI_50(15) - (DI_50(15) - DI_50(16)) * Fraction
            ElseIf ClimbIndex = 8.0 Then
                ABTime = DI_50(16)
            ElseIf ClimbIndex > 8.0 And ClimbIndex < 8.5 Then
                Fraction = (ClimbIndex - 8.0) / 0.5
                ABTime = DI_50(16) - (DI_50(16) - DI_50(17)) * Fraction
            ElseIf ClimbIndex = 8.5 Then
                ABTime = DI_50(17)
            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9.0 Then
                Fraction = (ClimbIndex - 8.5) / 0.5
                ABTime = DI_50(17) - (DI_50(17) - DI_50(18)) * Fraction
            ElseIf ClimbIndex = 9.0 Then
                ABTime = DI_50(18)
            ElseIf ClimbIndex > 9.0 And ClimbIndex < 9.5 Then
                Fraction = (ClimbIndex - 9.0) / 0.5
                ABTime = DI_50(18) - (DI_50(18) - DI_50(19)) * Fraction
            ElseIf ClimbIndex = 9.5 Then
                ABTime = DI_50(19)
            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10.0 Then
                Fraction = (ClimbIndex - 9.5) / 0.5
                ABTime = DI_50(19) - (DI_50(19) - DI_50(20)) * Fraction
            ElseIf ClimbIndex = 10.0 Then
                ABTime = DI_50(20)
            ElseIf ClimbIndex > 10.0 And ClimbIndex < 10.5 Then
                Fraction = (ClimbIndex - 10.0) / 0.5
                ' ClimbIndex 10.25 gives 52 + (54 - 52) * 0.5 = 53.
                ABTime = DI_50(20) - (DI_50(20) - DI_50(21)) * Fraction
            ElseIf ClimbIndex = 10.5 Then
                ABTime = DI_50(21)
            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11.0 Then
                Fraction = (ClimbIndex - 10.5) / 0.5
                ABTime = DI_50(21) - (DI_50(21) - DI_50(22)) * Fraction
            ElseIf ClimbIndex = 11.0 Then
                ABTime = DI_50(22)
            ElseIf ClimbIndex > 11.0 And ClimbIndex < 11.5 Then
                Fraction = (ClimbIndex - 11.0) / 0.5
                ABTime = DI_50(22) - (DI_50(22) - DI_50(23)) * Fraction
            ElseIf ClimbIndex = 11.5 Then
                ABTime = DI_50(23)
            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12.0 Then
                Fraction = (ClimbIndex - 11.5) / 0.5
                ABTime = DI_50(23) - (DI_50(23) - DI_50(24)) * Fraction
            ElseIf ClimbIndex = 12.0 Then
                ABTime = DI_50(24)
            ElseIf ClimbIndex > 12.0 And ClimbIndex < 12.5 Then
                Fraction = (ClimbIndex - 12.0) / 0.5
                ABTime = DI_50(24) - (DI_50(24) - DI_50(25)) * Fraction
            ElseIf ClimbIndex = 12.5 Then
                ABTime = DI_50(25)
            ElseIf ClimbIndex > 12.5 And ClimbIndex < 13.0 Then
                Fraction = (ClimbIndex - 12.5) / 0.5
                ABTime = DI_50(25) - (DI_50(25) - DI_50(26)) * Fraction
            ElseIf ClimbIndex = 13.0 Then
                ABTime = DI_50(26)
            ElseIf ClimbIndex > 13.0 And ClimbIndex < 13.5 Then
                Fraction = (ClimbIndex - 13.0) / 0.5
                ABTime = DI_50(26) - (DI_50(26) - DI_50(27)) * Fraction
            ElseIf ClimbIndex = 13.5 Then
                ABTime = DI_50(27)
            ElseIf ClimbIndex > 13.5 And ClimbIndex < 14.0 Then
                Fraction = (ClimbIndex - 13.5) / 0.5
                ABTime = DI_50(27) - (DI_50(27) - DI_50(28)) * Fraction
            ElseIf ClimbIndex = 14.0 Then
                ABTime = DI_50(28)
            ElseIf ClimbIndex > 14.0 And ClimbIndex < 14.5 Then
                Fraction = (ClimbIndex - 14.0) / 0.5
                ABTime = DI_50(28) - (DI_50(28) - DI_50(29)) * Fraction
            ElseIf ClimbIndex = 14.5 Then
                ABTime = DI_50(29)
            ElseIf ClimbIndex > 14.5 And ClimbIndex < 15.0 Then
                Fraction = (ClimbIndex - 14.5) / 0.5
                ABTime = DI_50(29) - (DI_50(29) - DI_50(30)) * Fraction
            ElseIf ClimbIndex = 15.0 Then
                ' 75 is the largest value this column can return. The 0-to-50 blend at DragIndex
                ' 49 gives 74.58 and the 50-to-100 blend at 51 gives 75.04, and both round to this
                ' 75, so the three branches agree at ClimbIndex 15.0.
                ABTime = DI_50(30)
            End If
        ElseIf DragIndex > 50 And DragIndex < 100 Then
            ' The columns are 50 apart here. For example, DragIndex 75 gives (75 - 50) / 50 = 0.5.
            Fraction = (DragIndex - 50) / 50

            ' Row 0 is zero in both DI_50 and DI_100.
            If ClimbIndex = 0 Then
                ABTime = DI_50(0)
            ElseIf ClimbIndex > 0 And ClimbIndex < 0.5 Then
                ' This uses the same argument order as the other interpolating calls, with DI_50
                ' as the lower column and DI_100 as the upper.
                ABTime = Interpolate(0.0, 0.5, ClimbIndex, DI_50(0), DI_100(0), DI_50(1), DI_100(1), Fraction)
            ElseIf ClimbIndex = 0.5 Then
                ' Row 1 is 3 in both DI_50 and DI_100, so ClimbIndex 0.5 returns 3 for every
                ' DragIndex from 51 to 99.
                ABTime = DI_50(1) + (DI_100(1) - DI_50(1)) * Fraction
            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1.0 Then
                ABTime = Interpolate(0.5, 0.5, ClimbIndex, DI_50(1), DI_100(1), DI_50(2), DI_100(2), Fraction)
            ElseIf ClimbIndex = 1.0 Then
                ' DI_100(2) is below DI_50(2), so the result falls as drag rises. DragIndex 60
                ' gives Fraction 0.2 and 7 + (6 - 7) * 0.2 = 6.8, returned as 7. DragIndex 90
                ' gives 6.2, returned as 6.
                ABTime = DI_50(2) + (DI_100(2) - DI_50(2)) * Fraction
            ElseIf ClimbIndex > 1.0 And ClimbIndex < 1.5 Then
                ABTime = Interpolate(1.0, 0.5, ClimbIndex, DI_50(2), DI_100(2), DI_50(3), DI_100(3), Fraction)
            ElseIf ClimbIndex = 1.5 Then
                ' DragIndex 75 gives 9 + (10 - 9) * 0.5 = 9.5, which rounds to the even 10.
                ABTime = DI_50(3) + (DI_100(3) - DI_50(3)) * Fraction
            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2.0 Then
                ABTime = Interpolate(1.5, 0.5, ClimbIndex, DI_50(3), DI_100(3), DI_50(4), DI_100(4), Fraction)
            ElseIf ClimbIndex = 2.0 Then
                ABTime = DI_50(4) + (DI_100(4) - DI_50(4)) * Fraction
            ElseIf ClimbIndex > 2.0 And ClimbIndex < 2.5 Then
                ABTime = Interpolate(2.0, 0.5, ClimbIndex, DI_50(4), DI_100(4), DI_50(5), DI_100(5), Fraction)
            ElseIf ClimbIndex = 2.5 Then
                ABTime = DI_50(5) + (DI_100(5) - DI_50(5)) * Fraction
            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3.0 Then
                ABTime = Interpolate(2.5, 0.5, ClimbIndex, DI_50(5), DI_100(5), DI_50(6), DI_100(6), Fraction)
            ElseIf ClimbIndex = 3.0 Then
                ABTime = DI_50(6) + (DI_100(6) - DI_50(6)) * Fraction
            ElseIf ClimbIndex > 3.0 And ClimbIndex < 3.5 Then
                ABTime = Interpolate(3.0, 0.5, ClimbIndex, DI_50(6), DI_100(6), DI_50(7), DI_100(7), Fraction)
            ElseIf ClimbIndex = 3.5 Then
                ABTime = DI_50(7) + (DI_100(7) - DI_50(7)) * Fraction
            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4.0 Then
                ABTime = Interpolate(3.5, 0.5, ClimbIndex, DI_50(7), DI_100(7), DI_50(8), DI_100(8), Fraction)
            ElseIf ClimbIndex = 4.0 Then
                ABTime = DI_50(8) + (DI_100(8) - DI_50(8)) * Fraction
            ElseIf ClimbIndex > 4.0 And ClimbIndex < 4.5 Then
                ABTime = Interpolate(4.0, 0.5, ClimbIndex, DI_50(8), DI_100(8), DI_50(9), DI_100(9), Fraction)
            ElseIf ClimbIndex = 4.5 Then
                ABTime = DI_50(9) + (DI_100(9) - DI_50(9)) * Fraction
            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5.0 Then
                ABTime = Interpolate(4.5, 0.5, ClimbIndex, DI_50(9), DI_100(9), DI_50(10), DI_100(10), Fraction)
            ElseIf ClimbIndex = 5.0 Then
                ' DragIndex 75 gives 28 + (32 - 28) * 0.5 = 30.
                ABTime = DI_50(10) + (DI_100(10) - DI_50(10)) * Fraction
            ElseIf ClimbIndex > 5.0 And ClimbIndex < 5.5 Then
                ABTime = Interpolate(5.0, 0.5, ClimbIndex, DI_50(10), DI_100(10), DI_50(11), DI_100(11), Fraction)
            ElseIf ClimbIndex = 5.5 Then
                ABTime = DI_50(11) + (DI_100(11) - DI_50(11)) * Fraction
            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6.0 Then
                ABTime = Interpolate(5.5, 0.5, ClimbIndex, DI_50(11), DI_100(11), DI_50(12), DI_100(12), Fraction)
            ElseIf ClimbIndex = 6.0 Then
                ABTime = DI_50(12) + (DI_100(12) - DI_50(12)) * Fraction
            ElseIf ClimbIndex > 6.0 And ClimbIndex < 6.5 Then
                ABTime = Interpolate(6.0, 0.5, ClimbIndex, DI_50(12), DI_100(12), DI_50(13), DI_100(13), Fraction)
            ElseIf ClimbIndex = 6.5 Then
                ABTime = DI_50(13) + (DI_100(13) - DI_50(13)) * Fraction
            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7 Then
                ABTime = Interpolate(6.5, 0.5, ClimbIndex, DI_50(13), DI_100(13), DI_50(14), DI_100(14), Fraction)
            ElseIf ClimbIndex = 7.0 Then
                ABTime = DI_50(14) + (DI_100(14) - DI_50(14)) * Fraction
            ElseIf ClimbIndex > 7.0 And ClimbIndex < 7.5 Then
                ABTime = Interpolate(7.0, 0.5, ClimbIndex, DI_50(14), DI_100(14), DI_50(15), DI_100(15), Fraction)
            ElseIf ClimbIndex = 7.5 Then
                ABTime = DI_50(15) + (DI_100(15) - DI_50(15)) * Fraction
            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8.0 Then
                ABTime = Interpolate(7.5, 0.5, ClimbIndex, DI_50(15), DI_100(15), DI_50(16), DI_100(16), Fraction)
            ElseIf ClimbIndex = 8.0 Then
                ABTime = DI_50(16) + (DI_100(16) - DI_50(16)) * Fraction
            ElseIf ClimbIndex > 8.0 And ClimbIndex < 8.5 Then
                ABTime = Interpolate(8.0, 0.5, ClimbIndex, DI_50(16), DI_100(16), DI_50(17), DI_100(17), Fraction)
            ElseIf ClimbIndex = 8.5 Then
                ABTime = DI_50(17) + (DI_100(17) - DI_50(17)) * Fraction
            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9.0 Then
                ABTime = Interpolate(8.5, 0.5, ClimbIndex, DI_50(17), DI_100(17), DI_50(18), DI_100(18), Fraction)
            ElseIf ClimbIndex = 9.0 Then
                ABTime = DI_50(18) + (DI_100(18) - DI_50(18)) * Fraction
            ElseIf ClimbIndex > 9.0 And ClimbIndex < 9.5 Then
                ABTime = Interpolate(9.0, 0.5, ClimbIndex, DI_50(18), DI_100(18), DI_50(19), DI_100(19), Fraction)
            ElseIf ClimbIndex = 9.5 Then
                ABTime = DI_50(19) + (DI_100(19) - DI_50(19)) * Fraction
            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10.0 Then
                ABTime = Interpolate(9.5, 0.5, ClimbIndex, DI_50(19), DI_100(19), DI_50(20), DI_100(20), Fraction)
            ElseIf ClimbIndex = 10.0 Then
                ' DragIndex 90 gives Fraction 0.8, and 52 + (64 - 52) * 0.8 = 61.6 is returned as
                ' 62.
                ABTime = DI_50(20) + (DI_100(20) - DI_50(20)) * Fraction
            ElseIf ClimbIndex > 10.0 And ClimbIndex < 10.5 Then
                ABTime = Interpolate(10.0, 0.5, ClimbIndex, DI_50(20), DI_100(20), DI_50(21), DI_100(21), Fraction)
            ElseIf ClimbIndex = 10.5 Then
                ABTime = DI_50(21) + (DI_100(21) - DI_50(21)) * Fraction
            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11.0 Then
                ABTime = Interpolate(10.5, 0.5, ClimbIndex, DI_50(21), DI_100(21), DI_50(22), DI_100(22), Fraction)
            ElseIf ClimbIndex = 11.0 Then
                ABTime = DI_50(22) + (DI_100(22) - DI_50(22)) * Fraction
            ElseIf ClimbIndex > 11.0 And ClimbIndex < 11.5 Then
                ABTime = Interpolate(11.0, 0.5, ClimbIndex, DI_50(22), DI_100(22), DI_50(23), DI_100(23), Fraction)
            ElseIf ClimbIndex = 11.5 Then
                ABTime = DI_50(23) + (DI_100(23) - DI_50(23)) * Fraction
            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12.0 Then
                ABTime = Interpolate(11.5, 0.5, ClimbIndex, DI_50(23), DI_100(23), DI_50(24), DI_100(24), Fraction)
            ElseIf ClimbIndex = 12.0 Then
                ' DragIndex 75 gives 61 + (77 - 61) * 0.5 = 69. From this row on the upper column
                ' is flat at 77, so the drag blend takes the whole rise of this branch.
                ABTime = DI_50(24) + (DI_100(24) - DI_50(24)) * Fraction
            ElseIf ClimbIndex > 12.0 And ClimbIndex < 12.5 Then
                ' From row 24 on, both upper-column cells passed here are 77, while the DI_50
                ' cells still rise from 61 to 63. Only the lower column changes between the two
                ' rows of this interval.
                ABTime = Interpolate(12.0, 0.5, ClimbIndex, DI_50(24), DI_100(24), DI_50(25), DI_100(25), Fraction)
            ElseIf ClimbIndex = 12.5 Then
                ABTime = DI_50(25) + (DI_100(25) - DI_50(25)) * Fraction
            ElseIf ClimbIndex > 12.5 And ClimbIndex < 13.0 Then
                ABTime = Interpolate(12.5, 0.5, ClimbIndex, DI_50(25), DI_100(25), DI_50(26), DI_100(26), Fraction)
            ElseIf ClimbIndex = 13.0 Then
                ABTime = DI_50(26) + (DI_100(26) - DI_50(26)) * Fraction
            ElseIf ClimbIndex > 13.0 And ClimbIndex < 13.5 Then
                ABTime = Interpolate(13.0, 0.5, ClimbIndex, DI_50(26), DI_100(26), DI_50(27), DI_100(27), Fraction)
            ElseIf ClimbIndex = 13.5 Then
                ABTime = DI_50(27) + (DI_100(27) - DI_50(27)) * Fraction
            ElseIf ClimbIndex > 13.5 And ClimbIndex < 14.0 Then
                ABTime = Interpolate(13.5, 0.5, ClimbIndex, DI_50(27), DI_100(27), DI_50(28), DI_100(28), Fraction)
            ElseIf ClimbIndex = 14.0 Then
                ABTime = DI_50(28) + (DI_100(28) - DI_50(28)) * Fraction
            ElseIf ClimbIndex > 14.0 And ClimbIndex < 14.5 Then
                ABTime = Interpolate(14.0, 0.5, ClimbIndex, DI_50(28), DI_100(28), DI_50(29), DI_100(29), Fraction)
            ElseIf ClimbIndex = 14.5 Then
                ABTime = DI_50(29) + (DI_100(29) - DI_50(29)) * Fraction
            ElseIf ClimbIndex > 14.5 And ClimbIndex < 15.0 Then
                ABTime = Interpolate(14.5, 0.5, ClimbIndex, DI_50(29), DI_100(29), DI_50(30), DI_100(30), Fraction)
            ElseIf ClimbIndex = 15.0 Then
                ' DragIndex 75 gives 75 + (77 - 75) * 0.5 = 76, the narrowest column gap at the
                ' top row among the 50-wide steps.
                ABTime = DI_50(30) + (DI_100(30) - DI_50(30)) * Fraction
            End If
        ElseIf DragIndex = 100 Then

            ' DragIndex exactly 100: the blend runs along DI_100 only. From ClimbIndex 12.0
            ' upward, every result is 77.
            If ClimbIndex = 0 Then
                ABTime = DI_100(0)
            ElseIf ClimbIndex > 0 And ClimbIndex < 0.5 Then
                ' 0.5
                Fraction = ClimbIndex / 0.5
                ABTime = DI_100(0) - (DI_100(0) - DI_100(1)) * Fraction
            ElseIf ClimbIndex = 0.5 Then
                ABTime = DI_100(1)
            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1.0 Then
                Fraction = (ClimbIndex - 0.5) / 0.5
                ' ClimbIndex 0.75 gives 3 + (6 - 3) * 0.5 = 4.5, which rounds to the even 4.
                ABTime = DI_100(1) - (DI_100(1) - DI_100(2)) * Fraction
            ElseIf ClimbIndex = 1.0 Then
                ABTime = DI_100(2)
            ElseIf ClimbIndex > 1.0 And ClimbIndex < 1.5 Then
                Fraction = (ClimbIndex - 1.0) / 0.5
                ABTime = DI_100(2) - (DI_100(2) - DI_100(3)) * Fraction
            ElseIf ClimbIndex = 1.5 Then
                ABTime = DI_100(3)
            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2.0 Then
                Fraction = (ClimbIndex - 1.5) / 0.5
                ABTime = DI_100(3) - (DI_100(3) - DI_100(4)) * Fraction
            ElseIf ClimbIndex = 2.0 Then
                ABTime = DI_100(4)
            ElseIf ClimbIndex > 2.0 And ClimbIndex < 2.5 Then
                Fraction = (ClimbIndex - 2.0) / 0.5
                ' For example, ClimbIndex 2.25 gives Fraction 0.5 and 13 + 3 * 0.5 = 14.5. That
                ' rounds to the even neighbour 14, not 15.
                ABTime = DI_100(4) - (DI_100(4) - DI_100(5)) * Fraction
            ElseIf ClimbIndex = 2.5 Then
                ABTime = DI_100(5)
            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3.0 Then
                Fraction = (ClimbIndex - 2.5) / 0.5
                ABTime = DI_100(5) - (DI_100(5) - DI_100(6)) * Fraction
            ElseIf ClimbIndex = 3.0 Then
                ABTime = DI_100(6)
            ElseIf ClimbIndex > 3.0 And ClimbIndex < 3.5 Then
                Fraction = (ClimbIndex - 3.0) / 0.5
                ABTime = DI_100(6) - (DI_100(6) - DI_100(7)) * Fraction
            ElseIf ClimbIndex = 3.5 Then
                ABTime = DI_100(7)
            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4.0 Then
                Fraction = (ClimbIndex - 3.5) / 0.5
                ABTime = DI_100(7) - (DI_100(7) - DI_100(8)) * Fraction
            ElseIf ClimbIndex = 4.0 Then
                ABTime = DI_100(8)
            ElseIf ClimbIndex > 4.0 And ClimbIndex < 4.5 Then
                Fraction = (ClimbIndex - 4.0) / 0.5
                ABTime = DI_100(8) - (DI_100(8) - DI_100(9)) * Fraction
            ElseIf ClimbIndex = 4.5 Then
                ABTime = DI_100(9)
            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5.0 Then
                Fraction = (ClimbIndex - 4.5) / 0.5
                ' ClimbIndex 4.75 gives 29 + (32 - 29) * 0.5 = 30.5, which rounds to the even 30.
                ABTime = DI_100(9) - (DI_100(9) - DI_100(10)) * Fraction
            ElseIf ClimbIndex = 5.0 Then
                ABTime = DI_100(10)
            ElseIf ClimbIndex > 5.0 And ClimbIndex < 5.5 Then
                Fraction = (ClimbIndex - 5.0) / 0.5
                ABTime = DI_100(10) - (DI_100(10) - DI_100(11)) * Fraction
            ElseIf ClimbIndex = 5.5 Then
                ABTime = DI_100(11)
            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6.0 Then
                Fraction = (ClimbIndex - 5.5) / 0.5
                ABTime = DI_100(11) - (DI_100(11) - DI_100(12)) * Fraction
            ElseIf ClimbIndex = 6.0 Then
                ABTime = DI_100(12)
            ElseIf ClimbIndex > 6.0 And ClimbIndex < 6.5 Then
                Fraction = (ClimbIndex - 6.0) / 0.5
                ABTime = DI_100(12) - (DI_100(12) - DI_100(13)) * Fraction
            ElseIf ClimbIndex = 6.5 Then
                ABTime = DI_100(13)
            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7 Then
                Fraction = (ClimbIndex - 6.5) / 0.5
                ABTime = DI_100(13) - (DI_100(13) - DI_100(14)) * Fraction
            ElseIf ClimbIndex = 7.0 Then
                ABTime = DI_100(14)
            ElseIf ClimbIndex > 7.0 And ClimbIndex < 7.5 Then
                Fraction = (ClimbIndex - 7.0) / 0.5
                ABTime = DI_100(14) - (DI_100(14) - DI_100(15)) * Fraction
            ElseIf ClimbIndex = 7.5 Then
                ABTime = DI_100(15)
            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8.0 Then
                Fraction = (ClimbIndex - 7.5) / 0.5
                ABTime = DI_100(15) - (DI_100(15) - DI_100(16)) * Fraction
            ElseIf ClimbIndex = 8.0 Then
                ABTime = DI_100(16)
            ElseIf ClimbIndex > 8.0 And ClimbIndex < 8.5 Then
                Fraction = (ClimbIndex - 8.0) / 0.5
                ABTime = DI_100(16) - (DI_100(16) - DI_100(17)) * Fraction
            ElseIf ClimbIndex = 8.5 Then
                ABTime = DI_100(17)
            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9.0 Then
                Fraction = (ClimbIndex - 8.5) / 0.5
                ABTime = DI_100(17) - (DI_100(17) - DI_100(18)) * Fraction
            ElseIf ClimbIndex = 9.0 Then
                ABTime = DI_100(18)
            ElseIf ClimbIndex > 9.0 And ClimbIndex < 9.5 Then
                Fraction = (ClimbIndex - 9.0) / 0.5
                ABTime = DI_100(18) - (DI_100(18) - DI_100(19)) * Fraction
            ElseIf ClimbIndex = 9.5 Then
                ABTime = DI_100(19)
            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10.0 Then
                Fraction = (ClimbIndex - 9.5) / 0.5
                ABTime = DI_100(19) - (DI_100(19) - DI_100(20)) * Fraction
            ElseIf ClimbIndex = 10.0 Then
                ABTime = DI_100(20)
            ElseIf ClimbIndex > 10.0 And ClimbIndex < 10.5 Then
                Fraction = (ClimbIndex - 10.0) / 0.5
                ABTime = DI_100(20) - (DI_100(20) - DI_100(21)) * Fraction
            ElseIf ClimbIndex = 10.5 Then
                ABTime = DI_100(21)
            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11.0 Then
                Fraction = (ClimbIndex - 10.5) / 0.5
                ABTime = DI_100(21) - (DI_100(21) - DI_100(22)) * Fraction
            ElseIf ClimbIndex = 11.0 Then
                ABTime = DI_100(22)
            ElseIf ClimbIndex > 11.0 And ClimbIndex < 11.5 Then
                Fraction = (ClimbIndex - 11.0) / 0.5
                ABTime = DI_100(22) - (DI_100(22) - DI_100(23)) * Fraction
            ElseIf ClimbIndex = 11.5 Then
                ABTime = DI_100(23)
            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12.0 Then
                Fraction = (ClimbIndex - 11.5) / 0.5
                ' ClimbIndex 11.75 gives 74 + (77 - 74) * 0.5 = 75.5, which rounds to the even 76.
                ' This is the last interval in the column where the climb position changes the
                ' result.
                ABTime = DI_100(23) - (DI_100(23) - DI_100(24)) * Fraction
            ElseIf ClimbIndex = 12.0 Then
                ABTime = DI_100(24)
            ElseIf ClimbIndex > 12.0 And ClimbIndex < 12.5 Then
                Fraction = (ClimbIndex - 12.0) / 0.5
                ' DI_100(24) - DI_100(25) is 0, so Fraction drops out of the formula here and in
                ' each later interval of this block.
                ABTime = DI_100(24) - (DI_100(24) - DI_100(25)) * Fraction
            ElseIf ClimbIndex = 12.5 Then
                ABTime = DI_100(25)
            ElseIf ClimbIndex > 12.5 And ClimbIndex < 13.0 Then
                Fraction = (ClimbIndex - 12.5) / 0.5
                ABTime = DI_100(25) - (DI_100(25) - DI_100(26)) * Fraction
            ElseIf ClimbIndex = 13.0 Then
                ABTime = DI_100(26)
            ElseIf ClimbIndex > 13.0 And ClimbIndex < 13.5 Then
                Fraction = (ClimbIndex - 13.0) / 0.5
                ABTime = DI_100(26) - (DI_100(26) - DI_100(27)) * Fraction
            ElseIf ClimbIndex = 13.5 Then
                ABTime = DI_100(27)
            ElseIf ClimbIndex > 13.5 And ClimbIndex < 14.0 Then
                Fraction = (ClimbIndex - 13.5) / 0.5
                ABTime = DI_100(27) - (DI_100(27) - DI_100(28)) * Fraction
            ElseIf ClimbIndex = 14.0 Then
                ABTime = DI_100(28)
            ElseIf ClimbIndex > 14.0 And ClimbIndex < 14.5 Then
                Fraction = (ClimbIndex - 14.0) / 0.5
                ABTime = DI_100(28) - (DI_100(28) - DI_100(29)) * Fraction
            ElseIf ClimbIndex = 14.5 Then
                ABTime = DI_100(29)
            ElseIf ClimbIndex > 14.5 And ClimbIndex < 15.0 Then
                Fraction = (ClimbIndex - 14.5) / 0.5
                ABTime = DI_100(29) - (DI_100(29) - DI_100(30)) * Fraction
            ElseIf ClimbIndex = 15.0 Then
                ABTime = DI_100(30)
            End If
        ElseIf DragIndex > 100 And DragIndex < 150 Then
            ' The columns are 50 apart. For example, DragIndex 125 gives 0.5.
            Fraction = (DragIndex - 100) / 50

            If ClimbIndex = 0 Then
                ABTime = DI_100(0)
            ElseIf ClimbIndex > 0 And ClimbIndex < 0.5 Then
                ' Row 0 is 0 in both columns, so only the row 1 cells, 3 in DI_100 and 4 in
                ' DI_150, carry a nonzero value into this call.
                ABTime = Interpolate(0.0, 0.5, ClimbIndex, DI_100(0), DI_150(0), DI_100(1), DI_150(1), Fraction)
            ElseIf ClimbIndex = 0.5 Then
                ' DragIndex 125 gives 3 + (4 - 3) * 0.5 = 3.5, which rounds to the even 4.
                ABTime = DI_100(1) + (DI_150(1) - DI_100(1)) * Fraction
            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1.0 Then
                ABTime = Interpolate(0.5, 0.5, ClimbIndex, DI_100(1), DI_150(1), DI_100(2), DI_150(2), Fraction)
            ElseIf ClimbIndex = 1.0 Then
                ABTime = DI_100(2) + (DI_150(2) - DI_100(2)) * Fraction
            ElseIf ClimbIndex > 1.0 And ClimbIndex < 1.5 Then
                ABTime = Interpolate(1.0, 0.5, ClimbIndex, DI_100(2), DI_150(2), DI_100(3), DI_150(3), Fraction)
            ElseIf ClimbIndex = 1.5 Then
                ABTime = DI_100(3) + (DI_150(3) - DI_100(3)) * Fraction
            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2.0 Then
                ABTime = Interpolate(1.5, 0.5, ClimbIndex, DI_100(3), DI_150(3), DI_100(4), DI_150(4), Fraction)
            ElseIf ClimbIndex = 2.0 Then
                ABTime = DI_100(4) + (DI_150(4) - DI_100(4)) * Fraction
            ElseIf ClimbIndex > 2.0 And ClimbIndex < 2.5 Then
                ABTime = Interpolate(2.0, 0.5, ClimbIndex, DI_100(4), DI_150(4), DI_100(5), DI_150(5), Fraction)
            ElseIf ClimbIndex = 2.5 Then
                ABTime = DI_100(5) + (DI_150(5) - DI_100(5)) * Fraction
            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3.0 Then
                ABTime = Interpolate(2.5, 0.5, ClimbIndex, DI_100(5), DI_150(5), DI_100(6), DI_150(6), Fraction)
            ElseIf ClimbIndex = 3.0 Then
                ABTime = DI_100(6) + (DI_150(6) - DI_100(6)) * Fraction
            ElseIf ClimbIndex > 3.0 And ClimbIndex < 3.5 Then
                ABTime = Interpolate(3.0, 0.5, ClimbIndex, DI_100(6), DI_150(6), DI_100(7), DI_150(7), Fraction)
            ElseIf ClimbIndex = 3.5 Then
                ABTime = DI_100(7) + (DI_150(7) - DI_100(7)) * Fraction
            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4.0 Then
                ABTime = Interpolate(3.5, 0.5, ClimbIndex, DI_100(7), DI_150(7), DI_100(8), DI_150(8), Fraction)
            ElseIf ClimbIndex = 4.0 Then
                ABTime = DI_100(8) + (DI_150(8) - DI_100(8)) * Fraction
            ElseIf ClimbIndex > 4.0 And ClimbIndex < 4.5 Then
                ABTime = Interpolate(4.0, 0.5, ClimbIndex, DI_100(8), DI_150(8), DI_100(9), DI_150(9), Fraction)
            ElseIf ClimbIndex = 4.5 Then
                ABTime = DI_100(9) + (DI_150(9) - DI_100(9)) * Fraction
            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5.0 Then
                ABTime = Interpolate(4.5, 0.5, ClimbIndex, DI_100(9), DI_150(9), DI_100(10), DI_150(10), Fraction)
            ElseIf ClimbIndex = 5.0 Then
                ' DragIndex 120 gives Fraction 0.4, and 32 + (39 - 32) * 0.4 = 34.8 is returned as
                ' 35.
                ABTime = DI_100(10) + (DI_150(10) - DI_100(10)) * Fraction
            ElseIf ClimbIndex > 5.0 And ClimbIndex < 5.5 Then
                ABTime = Interpolate(5.0, 0.5, ClimbIndex, DI_100(10), DI_150(10), DI_100(11), DI_150(11), Fraction)
            ElseIf ClimbIndex = 5.5 Then
                ABTime = DI_100(11) + (DI_150(11) - DI_100(11)) * Fraction
            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6.0 Then
                ABTime = Interpolate(5.5, 0.5, ClimbIndex, DI_100(11), DI_150(11), DI_100(12), DI_150(12), Fraction)
            ElseIf ClimbIndex = 6.0 Then
                ABTime = DI_100(12) + (DI_150(12) - DI_100(12)) * Fraction
            ElseIf ClimbIndex > 6.0 And ClimbIndex < 6.5 Then
                ABTime = Interpolate(6.0, 0.5, ClimbIndex, DI_100(12), DI_150(12), DI_100(13), DI_150(13), Fraction)
            ElseIf ClimbIndex = 6.5 Then
                ABTime = DI_100(13) + (DI_150(13) - DI_100(13)) * Fraction
            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7 Then
                ABTime = Interpolate(6.5, 0.5, ClimbIndex, DI_100(13), DI_150(13), DI_100(14), DI_150(14), Fraction)
            ElseIf ClimbIndex = 7.0 Then
                ABTime = DI_100(14) + (DI_150(14) - DI_100(14)) * Fraction
            ElseIf ClimbIndex > 7.0 And ClimbIndex < 7.5 Then
                ABTime = Interpolate(7.0, 0.5, ClimbIndex, DI_100(14), DI_150(14), DI_100(15), DI_150(15), Fraction)
            ElseIf ClimbIndex = 7.5 Then
                ' DragIndex 125 gives 48 + (80 - 48) * 0.5 = 64. The gap is large because DI_150
                ' has already capped at 80 while DI_100 still holds 48, so at ClimbIndex 7.5 each
                ' unit of drag here adds 0.64.
                ABTime = DI_100(15) + (DI_150(15) - DI_100(15)) * Fraction
            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8.0 Then
                ABTime = Interpolate(7.5, 0.5, ClimbIndex, DI_100(15), DI_150(15), DI_100(16), DI_150(16), Fraction)
            ElseIf ClimbIndex = 8.0 Then
                ABTime = DI_100(16) + (DI_150(16) - DI_100(16)) * Fraction
            ElseIf ClimbIndex > 8.0 And ClimbIndex < 8.5 Then
                ABTime = Interpolate(8.0, 0.5, ClimbIndex, DI_100(16), DI_150(16), DI_100(17), DI_150(17), Fraction)
            ElseIf ClimbIndex = 8.5 Then
                ABTime = DI_100(17) + (DI_150(17) - DI_100(17)) * Fraction
            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9.0 Then
                ABTime = Interpolate(8.5, 0.5, ClimbIndex, DI_100(17), DI_150(17), DI_100(18), DI_150(18), Fraction)
            ElseIf ClimbIndex = 9.0 Then
                ABTime = DI_100(18) + (DI_150(18) - DI_100(18)) * Fraction
            ElseIf ClimbIndex > 9.0 And ClimbIndex < 9.5 Then
                ABTime = Interpolate(9.0, 0.5, ClimbIndex, DI_100(18), DI_150(18), DI_100(19), DI_150(19), Fraction)
            ElseIf ClimbIndex = 9.5 Then
                ABTime = DI_100(19) + (DI_150(19) - DI_100(19)) * Fraction
            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10.0 Then
                ABTime = Interpolate(9.5, 0.5, ClimbIndex, DI_100(19), DI_150(19), DI_100(20), DI_150(20), Fraction)
            ElseIf ClimbIndex = 10.0 Then
                ' DragIndex 140 gives Fraction 0.8, and 64 + (80 - 64) * 0.8 = 76.8 is returned as
                ' 77.
                ABTime = DI_100(20) + (DI_150(20) - DI_100(20)) * Fraction
            ElseIf ClimbIndex > 10.0 And ClimbIndex < 10.5 Then
                ABTime = Interpolate(10.0, 0.5, ClimbIndex, DI_100(20), DI_150(20), DI_100(21), DI_150(21), Fraction)
            ElseIf ClimbIndex = 10.5 Then
                ABTime = DI_100(21) + (DI_150(21) - DI_100(21)) * Fraction
            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11.0 Then
                ABTime = Interpolate(10.5, 0.5, ClimbIndex, DI_100(21), DI_150(21), DI_100(22), DI_150(22), Fraction)
            ElseIf ClimbIndex = 11.0 Then
                ABTime = DI_100(22) + (DI_150(22) - DI_100(22)) * Fraction
            ElseIf ClimbIndex > 11.0 And ClimbIndex < 11.5 Then
                ABTime = Interpolate(11.0, 0.5, ClimbIndex, DI_100(22), DI_150(22), DI_100(23), DI_150(23), Fraction)
            ElseIf ClimbIndex = 11.5 Then
                ABTime = DI_100(23) + (DI_150(23) - DI_100(23)) * Fraction
            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12.0 Then
                ABTime = Interpolate(11.5, 0.5, ClimbIndex, DI_100(23), DI_150(23), DI_100(24), DI_150(24), Fraction)
            ElseIf ClimbIndex = 12.0 Then
                ' DragIndex 125 gives 77 + (80 - 77) * 0.5 = 78.5, which rounds to the even 78.
                ABTime = DI_100(24) + (DI_150(24) - DI_100(24)) * Fraction
            ElseIf ClimbIndex > 12.0 And ClimbIndex < 12.5 Then
                ABTime = Interpolate(12.0, 0.5, ClimbIndex, DI_100(24), DI_150(24), DI_100(25), DI_150(25), Fraction)
            ElseIf ClimbIndex = 12.5 Then
                ABTime = DI_100(25) + (DI_150(25) - DI_100(25)) * Fraction
            ElseIf ClimbIndex > 12.5 And ClimbIndex < 13.0 Then
                ABTime = Interpolate(12.5, 0.5, ClimbIndex, DI_100(25), DI_150(25), DI_100(26), DI_150(26), Fraction)
            ElseIf ClimbIndex = 13.0 Then
                ABTime = DI_100(26) + (DI_150(26) - DI_100(26)) * Fraction
            ElseIf ClimbIndex > 13.0 And ClimbIndex < 13.5 Then
                ABTime = Interpolate(13.0, 0.5, ClimbIndex, DI_100(26), DI_150(26), DI_100(27), DI_150(27), Fraction)
            ElseIf ClimbIndex = 13.5 Then
                ABTime = DI_100(27) + (DI_150(27) - DI_100(27)) * Fraction
            ElseIf ClimbIndex > 13.5 And ClimbIndex < 14.0 Then
                ABTime = Interpolate(13.5, 0.5, ClimbIndex, DI_100(27), DI_150(27), DI_100(28), DI_150(28), Fraction)
            ElseIf ClimbIndex = 14.0 Then
                ABTime = DI_100(28) + (DI_150(28) - DI_100(28)) * Fraction
            ElseIf ClimbIndex > 14.0 And ClimbIndex < 14.5 Then
                ABTime = Interpolate(14.0, 0.5, ClimbIndex, DI_100(28), DI_150(28), DI_100(29), DI_150(29), Fraction)
            ElseIf ClimbIndex = 14.5 Then
                ABTime = DI_100(29) + (DI_150(29) - DI_100(29)) * Fraction
            ElseIf ClimbIndex > 14.5 And ClimbIndex < 15.0 Then
                ABTime = Interpolate(14.5, 0.5, ClimbIndex, DI_100(29), DI_150(29), DI_100(30), DI_150(30), Fraction)
            ElseIf ClimbIndex = 15.0 Then
                ' DragIndex 110 gives Fraction 0.2, and 77 + (80 - 77) * 0.2 = 77.6 is returned as
                ' 78.
                ABTime = DI_100(30) + (DI_150(30) - DI_100(30)) * Fraction
            End If
        ElseIf DragIndex = 150 Then

            ' DragIndex exactly 150: the blend runs along DI_150 only. From ClimbIndex 7.5 upward,
            ' every result is 80.
            If ClimbIndex = 0 Then
                ABTime = DI_150(0)
            ElseIf ClimbIndex > 0 And ClimbIndex < 0.5 Then
                ' 0.5
                Fraction = ClimbIndex / 0.5
                ' ClimbIndex 0.2 gives Fraction 0.4, and 0 + 4 * 0.4 = 1.6 is returned as 2, one
                ' more than DI_50 gives at the same ClimbIndex.
                ABTime = DI_150(0) - (DI_150(0) - DI_150(1)) * Fraction
            ElseIf ClimbIndex = 0.5 Then
                ABTime = DI_150(1)
            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1.0 Then
                Fraction = (ClimbIndex - 0.5) / 0.5
                ABTime = DI_150(1) - (DI_150(1) - DI_150(2)) * Fraction
            ElseIf ClimbIndex = 1.0 Then
                ABTime = DI_150(2)
            ElseIf ClimbIndex > 1.0 And ClimbIndex < 1.5 Then
                Fraction = (ClimbIndex - 1.0) / 0.5
                ABTime = DI_150(2) - (DI_150(2) - DI_150(3)) * Fraction
            ElseIf ClimbIndex = 1.5 Then
                ABTime = DI_150(3)
            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2.0 Then
                Fraction = (ClimbIndex - 1.5) / 0.5
                ABTime = DI_150(3) - (DI_150(3) - DI_150(4)) * Fraction
            ElseIf ClimbIndex = 2.0 Then
                ABTime = DI_150(4)
            ElseIf ClimbIndex > 2.0 And ClimbIndex < 2.5 Then
                Fraction = (ClimbIndex - 2.0) / 0.5
                ABTime = DI_150(4) - (DI_150(4) - DI_150(5)) * Fraction
            ElseIf ClimbIndex = 2.5 Then
                ABTime = DI_150(5)
            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3.0 Then
                Fraction = (ClimbIndex - 2.5) / 0.5
                ABTime = DI_150(5) - (DI_150(5) - DI_150(6)) * Fraction
            ElseIf ClimbIndex = 3.0 Then
                ABTime = DI_150(6)
            ElseIf ClimbIndex > 3.0 And ClimbIndex < 3.5 Then
                Fraction = (ClimbIndex - 3.0) / 0.5
                ABTime = DI_150(6) - (DI_150(6) - DI_150(7)) * Fraction
            ElseIf ClimbIndex = 3.5 Then
                ABTime = DI_150(7)
            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4.0 Then
                Fraction = (ClimbIndex - 3.5) / 0.5
                ' ClimbIndex 3.9 gives a Fraction of about 0.8, and 26 + (30 - 26) * 0.8 = 29.2 is
                ' returned as 29.
                ABTime = DI_150(7) - (DI_150(7) - DI_150(8)) * Fraction
            ElseIf ClimbIndex = 4.0 Then
                ABTime = DI_150(8)
            ElseIf ClimbIndex > 4.0 And ClimbIndex < 4.5 Then
                Fraction = (ClimbIndex - 4.0) / 0.5
                ABTime = DI_150(8) - (DI_150(8) - DI_150(9)) * Fraction
            ElseIf ClimbIndex = 4.5 Then
                ABTime = DI_150(9)
            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5.0 Then
                Fraction = (ClimbIndex - 4.5) / 0.5
                ABTime = DI_150(9) - (DI_150(9) - DI_150(10)) * Fraction
            ElseIf ClimbIndex = 5.0 Then
                ABTime = DI_150(10)
            ElseIf ClimbIndex > 5.0 And ClimbIndex < 5.5 Then
                Fraction = (ClimbIndex - 5.0) / 0.5
                ABTime = DI_150(10) - (DI_150(10) - DI_150(11)) * Fraction
            ElseIf ClimbIndex = 5.5 Then
                ABTime = DI_150(11)
            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6.0 Then
                Fraction = (ClimbIndex - 5.5) / 0.5
                ' ClimbIndex 5.6 gives a Fraction of about 0.2, and 45 + (52 - 45) * 0.2 = 46.4 is
                ' returned as 46.
                ABTime = DI_150(11) - (DI_150(11) - DI_150(12)) * Fraction
            ElseIf ClimbIndex = 6.0 Then
                ABTime = DI_150(12)
            ElseIf ClimbIndex > 6.0 And ClimbIndex < 6.5 Then
                Fraction = (ClimbIndex - 6.0) / 0.5
                ABTime = DI_150(12) - (DI_150(12) - DI_150(13)) * Fraction
            ElseIf ClimbIndex = 6.5 Then
                ABTime = DI_150(13)
            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7 Then
                Fraction = (ClimbIndex - 6.5) / 0.5
                ABTime = DI_150(13) - (DI_150(13) - DI_150(14)) * Fraction
            ElseIf ClimbIndex = 7.0 Then
                ABTime = DI_150(14)
            ElseIf ClimbIndex > 7.0 And ClimbIndex < 7.5 Then
                Fraction = (ClimbIndex - 7.0) / 0.5
                ' ClimbIndex 7.25 gives 70 + (80 - 70) * 0.5 = 75. This is the last interval in
                ' the column where the climb position matters.
                ABTime = DI_150(14) - (DI_150(14) - DI_150(15)) * Fraction
            ElseIf ClimbIndex = 7.5 Then
                ABTime = DI_150(15)
            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8.0 Then
                Fraction = (ClimbIndex - 7.5) / 0.5
                ABTime = DI_150(15) - (DI_150(15) - DI_150(16)) * Fraction
            ElseIf ClimbIndex = 8.0 Then
                ABTime = DI_150(16)
            ElseIf ClimbIndex > 8.0 And ClimbIndex < 8.5 Then
                Fraction = (ClimbIndex - 8.0) / 0.5
                ABTime = DI_150(16) - (DI_150(16) - DI_150(17)) * Fraction
            ElseIf ClimbIndex = 8.5 Then
                ABTime = DI_150(17)
            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9.0 Then
                Fraction = (ClimbIndex - 8.5) / 0.5
                ABTime = DI_150(17) - (DI_150(17) - DI_150(18)) * Fraction
            ElseIf ClimbIndex = 9.0 Then
                ABTime = DI_150(18)
            ElseIf ClimbIndex > 9.0 And ClimbIndex < 9.5 Then
                Fraction = (ClimbIndex - 9.0) / 0.5
                ABTime = DI_150(18) - (DI_150(18) - DI_150(19)) * Fraction
            ElseIf ClimbIndex = 9.5 Then
                ABTime = DI_150(19)
            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10.0 Then
                Fraction = (ClimbIndex - 9.5) / 0.5
                ABTime = DI_150(19) - (DI_150(19) - DI_150(20)) * Fraction
            ElseIf ClimbIndex = 10.0 Then
                ABTime = DI_150(20)
            ElseIf ClimbIndex > 10.0 And ClimbIndex < 10.5 Then
                Fraction = (ClimbIndex - 10.0) / 0.5
                ABTime = DI_150(20) - (DI_150(20) - DI_150(21)) * Fraction
            ElseIf ClimbIndex = 10.5 Then
                ABTime = DI_150(21)
            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11.0 Then
                Fraction = (ClimbIndex - 10.5) / 0.5
                ABTime = DI_150(21) - (DI_150(21) - DI_150(22)) * Fraction
            ElseIf ClimbIndex = 11.0 Then
                ABTime = DI_150(22)
            ElseIf ClimbIndex > 11.0 And ClimbIndex < 11.5 Then
                Fraction = (ClimbIndex - 11.0) / 0.5
                ABTime = DI_150(22) - (DI_150(22) - DI_150(23)) * Fraction
            ElseIf ClimbIndex = 11.5 Then
                ABTime = DI_150(23)
            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12.0 Then
                Fraction = (ClimbIndex - 11.5) / 0.5
                ABTime = DI_150(23) - (DI_150(23) - DI_150(24)) * Fraction
            ElseIf ClimbIndex = 12.0 Then
                ABTime = DI_150(24)
            ElseIf ClimbIndex > 12.0 And ClimbIndex < 12.5 Then
                Fraction = (ClimbIndex - 12.0) / 0.5
                ABTime = DI_150(24) - (DI_150(24) - DI_150(25)) * Fraction
            ElseIf ClimbIndex = 12.5 Then
                ABTime = DI_150(25)
            ElseIf ClimbIndex > 12.5 And ClimbIndex < 13.0 Then
                Fraction = (ClimbIndex - 12.5) / 0.5
                ABTime = DI_150(25) - (DI_150(25) - DI_150(26)) * Fraction
            ElseIf ClimbIndex = 13.0 Then
                ABTime = DI_150(26)
            ElseIf ClimbIndex > 13.0 And ClimbIndex < 13.5 Then
                Fraction = (ClimbIndex - 13.0) / 0.5
                ABTime = DI_150(27) - (DI_150(27) - DI_150(28)) * Fraction
            ElseIf ClimbIndex = 13.5 Then
                ABTime = DI_150(28)
            ElseIf ClimbIndex > 13.0 And ClimbIndex < 13.5 Then
                Fraction = (ClimbIndex - 13.0) / 0.5
                ABTime = DI_150(26) - (DI_150(26) - DI_150(27)) * Fraction
            ElseIf ClimbIndex = 13.5 Then
                ABTime = DI_150(27)
            ElseIf ClimbIndex > 13.5 And ClimbIndex < 14.0 Then
                Fraction = (ClimbIndex - 13.5) / 0.5
                ABTime = DI_150(27) - (DI_150(27) - DI_150(28)) * Fraction
            ElseIf ClimbIndex = 14.0 Then
                ABTime = DI_150(28)
            ElseIf ClimbIndex > 14.0 And ClimbIndex < 14.5 Then
                Fraction = (ClimbIndex - 14.0) / 0.5
                ABTime = DI_150(28) - (DI_150(28) - DI_150(29)) * Fraction
            ElseIf ClimbIndex = 14.5 Then
                ABTime = DI_150(29)
            ElseIf ClimbIndex > 14.5 And ClimbIndex < 15.0 Then
                Fraction = (ClimbIndex - 14.5) / 0.5
                ABTime = DI_150(29) - (DI_150(29) - DI_150(30)) * Fraction
            ElseIf ClimbIndex = 15.0 Then
                ABTime = DI_150(30)
            End If
        ElseIf DragIndex > 150 And DragIndex < 200 Then
            ' The columns are 50 apart. For example, DragIndex 175 gives 0.5.
            Fraction = (DragIndex - 150) / 50

            If ClimbIndex = 0 Then
                ABTime = DI_150(0)
            ElseIf ClimbIndex > 0 And ClimbIndex < 0.5 Then
                ABTime = Interpolate(0.0, 0.5, ClimbIndex, DI_150(0), DI_200(0), DI_150(1), DI_200(1), Fraction)
            ElseIf ClimbIndex = 0.5 Then
                ' Row 1 is 4 in both DI_150 and DI_200, so ClimbIndex 0.5 returns 4 for every
                ' DragIndex from 151 to 199.
                ABTime = DI_150(1) + (DI_200(1) - DI_150(1)) * Fraction
            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1.0 Then
                ABTime = Interpolate(0.5, 0.5, ClimbIndex, DI_150(1), DI_200(1), DI_150(2), DI_200(2), Fraction)
            ElseIf ClimbIndex = 1.0 Then
                ' DragIndex 160 gives Fraction 0.2, and 8 + (9 - 8) * 0.2 = 8.2 is returned as 8.
                ABTime = DI_150(2) + (DI_200(2) - DI_150(2)) * Fraction
            ElseIf ClimbIndex > 1.0 And ClimbIndex < 1.5 Then
                ABTime = Interpolate(1.0, 0.5, ClimbIndex, DI_150(2), DI_200(2), DI_150(3), DI_200(3), Fraction)
            ElseIf ClimbIndex = 1.5 Then
                ABTime = DI_150(3) + (DI_200(3) - DI_150(3)) * Fraction
            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2.0 Then
                ABTime = Interpolate(1.5, 0.5, ClimbIndex, DI_150(3), DI_200(3), DI_150(4), DI_200(4), Fraction)
            ElseIf ClimbIndex = 2.0 Then
                ABTime = DI_150(4) + (DI_200(4) - DI_150(4)) * Fraction
            ElseIf ClimbIndex > 2.0 And ClimbIndex < 2.5 Then
                ABTime = Interpolate(2.0, 0.5, ClimbIndex, DI_150(4), DI_200(4), DI_150(5), DI_200(5), Fraction)
            ElseIf ClimbIndex = 2.5 Then
                ABTime = DI_150(5) + (DI_200(5) - DI_150(5)) * Fraction
            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3.0 Then
                ABTime = Interpolate(2.5, 0.5, ClimbIndex, DI_150(5), DI_200(5), DI_150(6), DI_200(6), Fraction)
            ElseIf ClimbIndex = 3.0 Then
                ABTime = DI_150(6) + (DI_200(6) - DI_150(6)) * Fraction
            ElseIf ClimbIndex > 3.0 And ClimbIndex < 3.5 Then
                ABTime = Interpolate(3.0, 0.5, ClimbIndex, DI_150(6), DI_200(6), DI_150(7), DI_200(7), Fraction)
            ElseIf ClimbIndex = 3.5 Then
                ABTime = DI_150(7) + (DI_200(7) - DI_150(7)) * Fraction
            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4.0 Then
                ABTime = Interpolate(3.5, 0.5, ClimbIndex, DI_150(7), DI_200(7), DI_150(8), DI_200(8), Fraction)
            ElseIf ClimbIndex = 4.0 Then
                ABTime = DI_150(8) + (DI_200(8) - DI_150(8)) * Fraction
            ElseIf ClimbIndex > 4.0 And ClimbIndex < 4.5 Then
                ABTime = Interpolate(4.0, 0.5, ClimbIndex, DI_150(8), DI_200(8), DI_150(9), DI_200(9), Fraction)
            ElseIf ClimbIndex = 4.5 Then
                ABTime = DI_150(9) + (DI_200(9) - DI_150(9)) * Fraction
            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5.0 Then
                ABTime = Interpolate(4.5, 0.5, ClimbIndex, DI_150(9), DI_200(9), DI_150(10), DI_200(10), Fraction)
            ElseIf ClimbIndex = 5.0 Then
                ' DragIndex 175 gives 39 + (46 - 39) * 0.5 = 42.5, which rounds to the even 42.
                ABTime = DI_150(10) + (DI_200(10) - DI_150(10)) * Fraction
            ElseIf ClimbIndex > 5.0 And ClimbIndex < 5.5 Then
                ABTime = Interpolate(5.0, 0.5, ClimbIndex, DI_150(10), DI_200(10), DI_150(11), DI_200(11), Fraction)
            ElseIf ClimbIndex = 5.5 Then
                ABTime = DI_150(11) + (DI_200(11) - DI_150(11)) * Fraction
            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6.0 Then
                ABTime = Interpolate(5.5, 0.5, ClimbIndex, DI_150(11), DI_200(11), DI_150(12), DI_200(12), Fraction)
            ElseIf ClimbIndex = 6.0 Then
                ABTime = DI_150(12) + (DI_200(12) - DI_150(12)) * Fraction
            ElseIf ClimbIndex > 6.0 And ClimbIndex < 6.5 Then
                ABTime = Interpolate(6.0, 0.5, ClimbIndex, DI_150(12), DI_200(12), DI_150(13), DI_200(13), Fraction)
            ElseIf ClimbIndex = 6.5 Then
                ' DragIndex 175 gives 61 + (80 - 61) * 0.5 = 70.5, which rounds to the even 70. At
                ' this row the two columns are 19 apart, the widest gap in this block.
                ABTime = DI_150(13) + (DI_200(13) - DI_150(13)) * Fraction
            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7 Then
                ABTime = Interpolate(6.5, 0.5, ClimbIndex, DI_150(13), DI_200(13), DI_150(14), DI_200(14), Fraction)
            ElseIf ClimbIndex = 7.0 Then
                ABTime = DI_150(14) + (DI_200(14) - DI_150(14)) * Fraction
            ElseIf ClimbIndex > 7.0 And ClimbIndex < 7.5 Then
                ABTime = Interpolate(7.0, 0.5, ClimbIndex, DI_150(14), DI_200(14), DI_150(15), DI_200(15), Fraction)
            ElseIf ClimbIndex = 7.5 Then
                ' From row 15 on, both columns hold 80, so every result in this block from
                ' ClimbIndex 7.5 upward is 80 before the ISA_Dev correction, whatever the drag
                ' position.
                ABTime = DI_150(15) + (DI_200(15) - DI_150(15)) * Fraction
            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8.0 Then
                ' From this interval to 15.0, all four cells passed to Interpolate are 80.
                ABTime = Interpolate(7.5, 0.5, ClimbIndex, DI_150(15), DI_200(15), DI_150(16), DI_200(16), Fraction)
            ElseIf ClimbIndex = 8.0 Then
                ABTime = DI_150(16) + (DI_200(16) - DI_150(16)) * Fraction
            ElseIf ClimbIndex > 8.0 And ClimbIndex < 8.5 Then
                ABTime = Interpolate(8.0, 0.5, ClimbIndex, DI_150(16), DI_200(16), DI_150(17), DI_200(17), Fraction)
            ElseIf ClimbIndex = 8.5 Then
                ABTime = DI_150(17) + (DI_200(17) - DI_150(17)) * Fraction
            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9.0 Then
                ABTime = Interpolate(8.5, 0.5, ClimbIndex, DI_150(17), DI_200(17), DI_150(18), DI_200(18), Fraction)
            ElseIf ClimbIndex = 9.0 Then
                ABTime = DI_150(18) + (DI_200(18) - DI_150(18)) * Fraction
            ElseIf ClimbIndex > 9.0 And ClimbIndex < 9.5 Then
                ABTime = Interpolate(9.0, 0.5, ClimbIndex, DI_150(18), DI_200(18), DI_150(19), DI_200(19), Fraction)
            ElseIf ClimbIndex = 9.5 Then
                ABTime = DI_150(19) + (DI_200(19) - DI_150(19)) * Fraction
            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10.0 Then
                ABTime = Interpolate(9.5, 0.5, ClimbIndex, DI_150(19), DI_200(19), DI_150(20), DI_200(20), Fraction)
            ElseIf ClimbIndex = 10.0 Then
                ABTime = DI_150(20) + (DI_200(20) - DI_150(20)) * Fraction
            ElseIf ClimbIndex > 10.0 And ClimbIndex < 10.5 Then
                ABTime = Interpolate(10.0, 0.5, ClimbIndex, DI_150(20), DI_200(20), DI_150(21), DI_200(21), Fraction)
            ElseIf ClimbIndex = 10.5 Then
                ABTime = DI_150(21) + (DI_200(21) - DI_150(21)) * Fraction
            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11.0 Then
                ABTime = Interpolate(10.5, 0.5, ClimbIndex, DI_150(21), DI_200(21), DI_150(22), DI_200(22), Fraction)
            ElseIf ClimbIndex = 11.0 Then
                ABTime = DI_150(22) + (DI_200(22) - DI_150(22)) * Fraction
            ElseIf ClimbIndex > 11.0 And ClimbIndex < 11.5 Then
                ABTime = Interpolate(11.0, 0.5, ClimbIndex, DI_150(22), DI_200(22), DI_150(23), DI_200(23), Fraction)
            ElseIf ClimbIndex = 11.5 Then
                ABTime = DI_150(23) + (DI_200(23) - DI_150(23)) * Fraction
            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12.0 Then
                ABTime = Interpolate(11.5, 0.5, ClimbIndex, DI_150(23), DI_200(23), DI_150(24), DI_200(24), Fraction)
            ElseIf ClimbIndex = 12.0 Then
                ABTime = DI_150(24) + (DI_200(24) - DI_150(24)) * Fraction
            ElseIf ClimbIndex > 12.0 And ClimbIndex < 12.5 Then
                ABTime = Interpolate(12.0, 0.5, ClimbIndex, DI_150(24), DI_200(24), DI_150(25), DI_200(25), Fraction)
            ElseIf ClimbIndex = 12.5 Then
                ABTime = DI_150(25) + (DI_200(25) - DI_150(25)) * Fraction
            ElseIf ClimbIndex > 12.5 And ClimbIndex < 13.0 Then
                ABTime = Interpolate(12.5, 0.5, ClimbIndex, DI_150(25), DI_200(25), DI_150(26), DI_200(26), Fraction)
            ElseIf ClimbIndex = 13.0 Then
                ABTime = DI_150(26) + (DI_200(26) - DI_150(26)) * Fraction
            ElseIf ClimbIndex > 13.0 And ClimbIndex < 13.5 Then
                ABTime = Interpolate(13.0, 0.5, ClimbIndex, DI_150(26), DI_200(26), DI_150(27), DI_200(27), Fraction)
            ElseIf ClimbIndex = 13.5 Then
                ABTime = DI_150(27) + (DI_200(27) - DI_150(27)) * Fraction
            ElseIf ClimbIndex > 13.5 And ClimbIndex < 14.0 Then
                ABTime = Interpolate(13.5, 0.5, ClimbIndex, DI_150(27), DI_200(27), DI_150(28), DI_200(28), Fraction)
            ElseIf ClimbIndex = 14.0 Then
                ABTime = DI_150(28) + (DI_200(28) - DI_150(28)) * Fraction
            ElseIf ClimbIndex > 14.0 And ClimbIndex < 14.5 Then
                ABTime = Interpolate(14.0, 0.5, ClimbIndex, DI_150(28), DI_200(28), DI_150(29), DI_200(29), Fraction)
            ElseIf ClimbIndex = 14.5 Then
                ABTime = DI_150(29) + (DI_200(29) - DI_150(29)) * Fraction
            ElseIf ClimbIndex > 14.5 And ClimbIndex < 15.0 Then
                ABTime = Interpolate(14.5, 0.5, ClimbIndex, DI_150(29), DI_200(29), DI_150(30), DI_200(30), Fraction)
            ElseIf ClimbIndex = 15.0 Then
                ABTime = DI_150(30) + (DI_200(30) - DI_150(30)) * Fraction
            End If
            ' 200
        ElseIf DragIndex = 200 Then

            ' DragIndex exactly 200: the blend runs along DI_200 only. From ClimbIndex 6.5 upward,
            ' every result is 80.
            If ClimbIndex = 0 Then
                ABTime = DI_200(0)
            ElseIf ClimbIndex > 0 And ClimbIndex < 0.5 Then
                ' 0.5
                Fraction = ClimbIndex / 0.5
                ABTime = DI_200(0) - (DI_200(0) - DI_200(1)) * Fraction
            ElseIf ClimbIndex = 0.5 Then
                ABTime = DI_200(1)
            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1.0 Then
                Fraction = (ClimbIndex - 0.5) / 0.5
                ABTime = DI_200(1) - (DI_200(1) - DI_200(2)) * Fraction
            ElseIf ClimbIndex = 1.0 Then
                ABTime = DI_200(2)
            ElseIf ClimbIndex > 1.0 And ClimbIndex < 1.5 Then
                Fraction = (ClimbIndex - 1.0) / 0.5
                ABTime = DI_200(2) - (DI_200(2) - DI_200(3)) * Fraction
            ElseIf ClimbIndex = 1.5 Then
                ABTime = DI_200(3)
            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2.0 Then
                Fraction = (ClimbIndex - 1.5) / 0.5
                ABTime = DI_200(3) - (DI_200(3) - DI_200(4)) * Fraction
            ElseIf ClimbIndex = 2.0 Then
                ABTime = DI_200(4)
            ElseIf ClimbIndex > 2.0 And ClimbIndex < 2.5 Then
                Fraction = (ClimbIndex - 2.0) / 0.5
                ABTime = DI_200(4) - (DI_200(4) - DI_200(5)) * Fraction
            ElseIf ClimbIndex = 2.5 Then
                ABTime = DI_200(5)
            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3.0 Then
                Fraction = (ClimbIndex - 2.5) / 0.5
                ABTime = DI_200(5) - (DI_200(5) - DI_200(6)) * Fraction
            ElseIf ClimbIndex = 3.0 Then
                ABTime = DI_200(6)
            ElseIf ClimbIndex > 3.0 And ClimbIndex < 3.5 Then
                Fraction = (ClimbIndex - 3.0) / 0.5
                ABTime = DI_200(6) - (DI_200(6) - DI_200(7)) * Fraction
            ElseIf ClimbIndex = 3.5 Then
                ABTime = DI_200(7)
            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4.0 Then
                Fraction = (ClimbIndex - 3.5) / 0.5
                ABTime = DI_200(7) - (DI_200(7) - DI_200(8)) * Fraction
            ElseIf ClimbIndex = 4.0 Then
                ABTime = DI_200(8)
            ElseIf ClimbIndex > 4.0 And ClimbIndex < 4.5 Then
                Fraction = (ClimbIndex - 4.0) / 0.5
                ABTime = DI_200(8) - (DI_200(8) - DI_200(9)) * Fraction
            ElseIf ClimbIndex = 4.5 Then
                ABTime = DI_200(9)
            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5.0 Then
                Fraction = (ClimbIndex - 4.5) / 0.5
                ABTime = DI_200(9) - (DI_200(9) - DI_200(10)) * Fraction
            ElseIf ClimbIndex = 5.0 Then
                ABTime = DI_200(10)
            ElseIf ClimbIndex > 5.0 And ClimbIndex < 5.5 Then
                Fraction = (ClimbIndex - 5.0) / 0.5
                ABTime = DI_200(10) - (DI_200(10) - DI_200(11)) * Fraction
            ElseIf ClimbIndex = 5.5 Then
                ABTime = DI_200(11)
            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6.0 Then
                Fraction = (ClimbIndex - 5.5) / 0.5
                ' ClimbIndex 5.75 gives 54 + (66 - 54) * 0.5 = 60.
                ABTime = DI_200(11) - (DI_200(11) - DI_200(12)) * Fraction
            ElseIf ClimbIndex = 6.0 Then
                ABTime = DI_200(12)
            ElseIf ClimbIndex > 6.0 And ClimbIndex < 6.5 Then
                Fraction = (ClimbIndex - 6.0) / 0.5
                ' ClimbIndex 6.25 gives 66 + (80 - 66) * 0.5 = 73. A step of 14 means each 0.1 of
                ' ClimbIndex here moves the result by about 2.8.
                ABTime = DI_200(12) - (DI_200(12) - DI_200(13)) * Fraction
            ElseIf ClimbIndex = 6.5 Then
                ABTime = DI_200(13)
            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7 Then
                Fraction = (ClimbIndex - 6.5) / 0.5
                ABTime = DI_200(13) - (DI_200(13) - DI_200(14)) * Fraction
            ElseIf ClimbIndex = 7.0 Then
                ABTime = DI_200(14)
            ElseIf ClimbIndex > 7.0 And ClimbIndex < 7.5 Then
                Fraction = (ClimbIndex - 7.0) / 0.5
                ABTime = DI_200(14) - (DI_200(14) - DI_200(15)) * Fraction
            ElseIf ClimbIndex = 7.5 Then
                ABTime = DI_200(15)
            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8.0 Then
                Fraction = (ClimbIndex - 7.5) / 0.5
                ABTime = DI_200(15) - (DI_200(15) - DI_200(16)) * Fraction
            ElseIf ClimbIndex = 8.0 Then
                ABTime = DI_200(16)
            ElseIf ClimbIndex > 8.0 And ClimbIndex < 8.5 Then
                Fraction = (ClimbIndex - 8.0) / 0.5
                ABTime = DI_200(16) - (DI_200(16) - DI_200(17)) * Fraction
            ElseIf ClimbIndex = 8.5 Then
                ABTime = DI_200(17)
            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9.0 Then
                Fraction = (ClimbIndex - 8.5) / 0.5
                ABTime = DI_200(17) - (DI_200(17) - DI_200(18)) * Fraction
            ElseIf ClimbIndex = 9.0 Then
                ABTime = DI_200(18)
            ElseIf ClimbIndex > 9.0 And ClimbIndex < 9.5 Then
                Fraction = (ClimbIndex - 9.0) / 0.5
                ABTime = DI_200(18) - (DI_200(18) - DI_200(19)) * Fraction
            ElseIf ClimbIndex = 9.5 Then
                ABTime = DI_200(19)
            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10.0 Then
                Fraction = (ClimbIndex - 9.5) / 0.5
                ABTime = DI_200(19) - (DI_200(19) - DI_200(20)) * Fraction
            ElseIf ClimbIndex = 10.0 Then
                ABTime = DI_200(20)
            ElseIf ClimbIndex > 10.0 And ClimbIndex < 10.5 Then
                Fraction = (ClimbIndex - 10.0) / 0.5
                ABTime = DI_200(20) - (DI_200(20) - DI_200(21)) * Fraction
            ElseIf ClimbIndex = 10.5 Then
                ABTime = DI_200(21)
            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11.0 Then
                Fraction = (ClimbIndex - 10.5) / 0.5
                ABTime = DI_200(21) - (DI_200(21) - DI_200(22)) * Fraction
            ElseIf ClimbIndex = 11.0 Then
                ABTime = DI_200(22)
            ElseIf ClimbIndex > 11.0 And ClimbIndex < 11.5 Then
                Fraction = (ClimbIndex - 11.0) / 0.5
                ABTime = DI_200(22) - (DI_200(22) - DI_200(23)) * Fraction
            ElseIf ClimbIndex = 11.5 Then
                ABTime = DI_200(23)
            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12.0 Then
                Fraction = (ClimbIndex - 11.5) / 0.5
                ABTime = DI_200(23) - (DI_200(23) - DI_200(24)) * Fraction
            ElseIf ClimbIndex = 12.0 Then
                ABTime = DI_200(24)
            ElseIf ClimbIndex > 12.0 And ClimbIndex < 12.5 Then
                Fraction = (ClimbIndex - 12.0) / 0.5
                ABTime = DI_200(24) - (DI_200(24) - DI_200(25)) * Fraction
            ElseIf ClimbIndex = 12.5 Then
                ABTime = DI_200(25)
            ElseIf ClimbIndex > 12.5 And ClimbIndex < 13.0 Then
                Fraction = (ClimbIndex - 12.5) / 0.5
                ABTime = DI_200(25) - (DI_200(25) - DI_200(26)) * Fraction
            ElseIf ClimbIndex = 13.0 Then
                ABTime = DI_200(26)
            ElseIf ClimbIndex > 13.0 And ClimbIndex < 13.5 Then
                Fraction = (ClimbIndex - 13.0) / 0.5
                ABTime = DI_200(26) - (DI_200(26) - DI_200(27)) * Fraction
            ElseIf ClimbIndex = 13.5 Then
                ABTime = DI_200(27)
            ElseIf ClimbIndex > 13.5 And ClimbIndex < 14.0 Then
                Fraction = (ClimbIndex - 13.5) / 0.5
                ABTime = DI_200(27) - (DI_200(27) - DI_200(28)) * Fraction
            ElseIf ClimbIndex = 14.0 Then
                ABTime = DI_200(28)
            ElseIf ClimbIndex > 14.0 And ClimbIndex < 14.5 Then
                Fraction = (ClimbIndex - 14.0) / 0.5
                ABTime = DI_200(28) - (DI_200(28) - DI_200(29)) * Fraction
            ElseIf ClimbIndex = 14.5 Then
                ABTime = DI_200(29)
            ElseIf ClimbIndex > 14.5 And ClimbIndex < 15.0 Then
                Fraction = (ClimbIndex - 14.5) / 0.5
                ABTime = DI_200(29) - (DI_200(29) - DI_200(30)) * Fraction
            ElseIf ClimbIndex = 15.0 Then
                ABTime = DI_200(30)
            End If
        ElseIf DragIndex > 200 And DragIndex < 300 Then
            ' The divisor is 100, not 50, because DI_200 and DI_300 are 100 apart. Keeping 50 here
            ' would let Fraction reach nearly 2 and overshoot DI_300.
            Fraction = (DragIndex - 200) / 100

            If ClimbIndex = 0 Then
                ABTime = DI_200(0)
            ElseIf ClimbIndex > 0 And ClimbIndex < 0.5 Then
                ' Row 0 is 0 in both columns, so only the row 1 cells, 4 in DI_200 and 6 in
                ' DI_300, bring a nonzero value into this call.
                ABTime = Interpolate(0.0, 0.5, ClimbIndex, DI_200(0), DI_300(0), DI_200(1), DI_300(1), Fraction)
            ElseIf ClimbIndex = 0.5 Then
                ' DragIndex 250 gives Fraction 0.5, and 4 + (6 - 4) * 0.5 = 5.
                ABTime = DI_200(1) + (DI_300(1) - DI_200(1)) * Fraction
            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1.0 Then
                ABTime = Interpolate(0.5, 0.5, ClimbIndex, DI_200(1), DI_300(1), DI_200(2), DI_300(2), Fraction)
            ElseIf ClimbIndex = 1.0 Then
                ABTime = DI_200(2) + (DI_300(2) - DI_200(2)) * Fraction
            ElseIf ClimbIndex > 1.0 And ClimbIndex < 1.5 Then
                ABTime = Interpolate(1.0, 0.5, ClimbIndex, DI_200(2), DI_300(2), DI_200(3), DI_300(3), Fraction)
            ElseIf ClimbIndex = 1.5 Then
                ABTime = DI_200(3) + (DI_300(3) - DI_200(3)) * Fraction
            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2.0 Then
                ABTime = Interpolate(1.5, 0.5, ClimbIndex, DI_200(3), DI_300(3), DI_200(4), DI_300(4), Fraction)
            ElseIf ClimbIndex = 2.0 Then
                ABTime = DI_200(4) + (DI_300(4) - DI_200(4)) * Fraction
            ElseIf ClimbIndex > 2.0 And ClimbIndex < 2.5 Then
                ABTime = Interpolate(2.0, 0.5, ClimbIndex, DI_200(4), DI_300(4), DI_200(5), DI_300(5), Fraction)
            ElseIf ClimbIndex = 2.5 Then
                ABTime = DI_200(5) + (DI_300(5) - DI_200(5)) * Fraction
            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3.0 Then
                ABTime = Interpolate(2.5, 0.5, ClimbIndex, DI_200(5), DI_300(5), DI_200(6), DI_300(6), Fraction)
            ElseIf ClimbIndex = 3.0 Then
                ' DragIndex 280 gives Fraction 0.8, and 26 + (32 - 26) * 0.8 = 30.8 is returned as
                ' 31.
                ABTime = DI_200(6) + (DI_300(6) - DI_200(6)) * Fraction
            ElseIf ClimbIndex > 3.0 And ClimbIndex < 3.5 Then
                ABTime = Interpolate(3.0, 0.5, ClimbIndex, DI_200(6), DI_300(6), DI_200(7), DI_300(7), Fraction)
            ElseIf ClimbIndex = 3.5 Then
                ABTime = DI_200(7) + (DI_300(7) - DI_200(7)) * Fraction
            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4.0 Then
                ABTime = Interpolate(3.5, 0.5, ClimbIndex, DI_200(7), DI_300(7), DI_200(8), DI_300(8), Fraction)
            ElseIf ClimbIndex = 4.0 Then
                ABTime = DI_200(8) + (DI_300(8) - DI_200(8)) * Fraction
            ElseIf ClimbIndex > 4.0 And ClimbIndex < 4.5 Then
                ABTime = Interpolate(4.0, 0.5, ClimbIndex, DI_200(8), DI_300(8), DI_200(9), DI_300(9), Fraction)
            ElseIf ClimbIndex = 4.5 Then
                ABTime = DI_200(9) + (DI_300(9) - DI_200(9)) * Fraction
            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5.0 Then
                ABTime = Interpolate(4.5, 0.5, ClimbIndex, DI_200(9), DI_300(9), DI_200(10), DI_300(10), Fraction)
            ElseIf ClimbIndex = 5.0 Then
                ' For example, DragIndex 250 at ClimbIndex 5.0 gives 46 + (58 - 46) * 0.5 = 52.
                ABTime = DI_200(10) + (DI_300(10) - DI_200(10)) * Fraction
            ElseIf ClimbIndex > 5.0 And ClimbIndex < 5.5 Then
                ABTime = Interpolate(5.0, 0.5, ClimbIndex, DI_200(10), DI_300(10), DI_200(11), DI_300(11), Fraction)
            ElseIf ClimbIndex = 5.5 Then
                ' DragIndex 250 gives 54 + (70 - 54) * 0.5 = 62.
                ABTime = DI_200(11) + (DI_300(11) - DI_200(11)) * Fraction
            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6.0 Then
                ABTime = Interpolate(5.5, 0.5, ClimbIndex, DI_200(11), DI_300(11), DI_200(12), DI_300(12), Fraction)
            ElseIf ClimbIndex = 6.0 Then
                ABTime = DI_200(12) + (DI_300(12) - DI_200(12)) * Fraction
            ElseIf ClimbIndex > 6.0 And ClimbIndex < 6.5 Then
                ABTime = Interpolate(6.0, 0.5, ClimbIndex, DI_200(12), DI_300(12), DI_200(13), DI_300(13), Fraction)
            ElseIf ClimbIndex = 6.5 Then
                ' At row 13, DI_200 has capped at 80 while DI_300 holds 70, so the result falls
                ' with drag. DragIndex 250 gives 80 + (70 - 80) * 0.5 = 75.
                ABTime = DI_200(13) + (DI_300(13) - DI_200(13)) * Fraction
            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7 Then
                ABTime = Interpolate(6.5, 0.5, ClimbIndex, DI_200(13), DI_300(13), DI_200(14), DI_300(14), Fraction)
            ElseIf ClimbIndex = 7.0 Then
                ABTime = DI_200(14) + (DI_300(14) - DI_200(14)) * Fraction
            ElseIf ClimbIndex > 7.0 And ClimbIndex < 7.5 Then
                ABTime = Interpolate(7.0, 0.5, ClimbIndex, DI_200(14), DI_300(14), DI_200(15), DI_300(15), Fraction)
            ElseIf ClimbIndex = 7.5 Then
                ' DragIndex 220 gives Fraction 0.2, and 80 + (70 - 80) * 0.2 = 78. From here to
                ' 15.0 the cells are 80 and 70 in every row.
                ABTime = DI_200(15) + (DI_300(15) - DI_200(15)) * Fraction
            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8.0 Then
                ABTime = Interpolate(7.5, 0.5, ClimbIndex, DI_200(15), DI_300(15), DI_200(16), DI_300(16), Fraction)
            ElseIf ClimbIndex = 8.0 Then
                ABTime = DI_200(16) + (DI_300(16) - DI_200(16)) * Fraction
            ElseIf ClimbIndex > 8.0 And ClimbIndex < 8.5 Then
                ABTime = Interpolate(8.0, 0.5, ClimbIndex, DI_200(16), DI_300(16), DI_200(17), DI_300(17), Fraction)
            ElseIf ClimbIndex = 8.5 Then
                ABTime = DI_200(17) + (DI_300(17) - DI_200(17)) * Fraction
            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9.0 Then
                ABTime = Interpolate(8.5, 0.5, ClimbIndex, DI_200(17), DI_300(17), DI_200(18), DI_300(18), Fraction)
            ElseIf ClimbIndex = 9.0 Then
                ABTime = DI_200(18) + (DI_300(18) - DI_200(18)) * Fraction
            ElseIf ClimbIndex > 9.0 And ClimbIndex < 9.5 Then
                ABTime = Interpolate(9.0, 0.5, ClimbIndex, DI_200(18), DI_300(18), DI_200(19), DI_300(19), Fraction)
            ElseIf ClimbIndex = 9.5 Then
                ABTime = DI_200(19) + (DI_300(19) - DI_200(19)) * Fraction
            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10.0 Then
                ABTime = Interpolate(9.5, 0.5, ClimbIndex, DI_200(19), DI_300(19), DI_200(20), DI_300(20), Fraction)
            ElseIf ClimbIndex = 10.0 Then
                ABTime = DI_200(20) + (DI_300(20) - DI_200(20)) * Fraction
            ElseIf ClimbIndex > 10.0 And ClimbIndex < 10.5 Then
                ABTime = Interpolate(10.0, 0.5, ClimbIndex, DI_200(20), DI_300(20), DI_200(21), DI_300(21), Fraction)
            ElseIf ClimbIndex = 10.5 Then
                ABTime = DI_200(21) + (DI_300(21) - DI_200(21)) * Fraction
            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11.0 Then
                ABTime = Interpolate(10.5, 0.5, ClimbIndex, DI_200(21), DI_300(21), DI_200(22), DI_300(22), Fraction)
            ElseIf ClimbIndex = 11.0 Then
                ABTime = DI_200(22) + (DI_300(22) - DI_200(22)) * Fraction
            ElseIf ClimbIndex > 11.0 And ClimbIndex < 11.5 Then
                ABTime = Interpolate(11.0, 0.5, ClimbIndex, DI_200(22), DI_300(22), DI_200(23), DI_300(23), Fraction)
            ElseIf ClimbIndex = 11.5 Then
                ABTime = DI_200(23) + (DI_300(23) - DI_200(23)) * Fraction
            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12.0 Then
                ABTime = Interpolate(11.5, 0.5, ClimbIndex, DI_200(23), DI_300(23), DI_200(24), DI_300(24), Fraction)
            ElseIf ClimbIndex = 12.0 Then
                ABTime = DI_200(24) + (DI_300(24) - DI_200(24)) * Fraction
            ElseIf ClimbIndex > 12.0 And ClimbIndex < 12.5 Then
                ABTime = Interpolate(12.0, 0.5, ClimbIndex, DI_200(24), DI_300(24), DI_200(25), DI_300(25), Fraction)
            ElseIf ClimbIndex = 12.5 Then
                ABTime = DI_200(25) + (DI_300(25) - DI_200(25)) * Fraction
            ElseIf ClimbIndex > 12.5 And ClimbIndex < 13.0 Then
                ABTime = Interpolate(12.5, 0.5, ClimbIndex, DI_200(25), DI_300(25), DI_200(26), DI_300(26), Fraction)
            ElseIf ClimbIndex = 13.0 Then
                ABTime = DI_200(26) + (DI_300(26) - DI_200(26)) * Fraction
            ElseIf ClimbIndex > 13.0 And ClimbIndex < 13.5 Then
                ABTime = Interpolate(13.0, 0.5, ClimbIndex, DI_200(26), DI_300(26), DI_200(27), DI_300(27), Fraction)
            ElseIf ClimbIndex = 13.5 Then
                ABTime = DI_200(27) + (DI_300(27) - DI_200(27)) * Fraction
            ElseIf ClimbIndex > 13.5 And ClimbIndex < 14.0 Then
                ABTime = Interpolate(13.5, 0.5, ClimbIndex, DI_200(27), DI_300(27), DI_200(28), DI_300(28), Fraction)
            ElseIf ClimbIndex = 14.0 Then
                ABTime = DI_200(28) + (DI_300(28) - DI_200(28)) * Fraction
            ElseIf ClimbIndex > 14.0 And ClimbIndex < 14.5 Then
                ABTime = Interpolate(14.0, 0.5, ClimbIndex, DI_200(28), DI_300(28), DI_200(29), DI_300(29), Fraction)
            ElseIf ClimbIndex = 14.5 Then
                ABTime = DI_200(29) + (DI_300(29) - DI_200(29)) * Fraction
            ElseIf ClimbIndex > 14.5 And ClimbIndex < 15.0 Then
                ABTime = Interpolate(14.5, 0.5, ClimbIndex, DI_200(29), DI_300(29), DI_200(30), DI_300(30), Fraction)
            ElseIf ClimbIndex = 15.0 Then
                ' DragIndex 290 gives Fraction 0.9, and 80 - 10 * 0.9 = 71. The DragIndex 300
                ' block returns 70 here, so the blend approaches it from above.
                ABTime = DI_200(30) + (DI_300(30) - DI_200(30)) * Fraction

            End If

            '300
        ElseIf DragIndex = 300 Then

            ' DragIndex exactly 300: the blend runs along DI_300 only. From ClimbIndex 5.5 upward,
            ' every result is 70.
            If ClimbIndex = 0 Then
                ABTime = DI_300(0)
            ElseIf ClimbIndex > 0 And ClimbIndex < 0.5 Then
                ' 0.5
                Fraction = ClimbIndex / 0.5
                ' ClimbIndex 0.25 gives Fraction 0.5, and 0 + 6 * 0.5 = 3.
                ABTime = DI_300(0) - (DI_300(0) - DI_300(1)) * Fraction
            ElseIf ClimbIndex = 0.5 Then
                ABTime = DI_300(1)
            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1.0 Then
                Fraction = (ClimbIndex - 0.5) / 0.5
                ABTime = DI_300(1) - (DI_300(1) - DI_300(2)) * Fraction
            ElseIf ClimbIndex = 1.0 Then
                ABTime = DI_300(2)
            ElseIf ClimbIndex > 1.0 And ClimbIndex < 1.5 Then
                Fraction = (ClimbIndex - 1.0) / 0.5
                ABTime = DI_300(2) - (DI_300(2) - DI_300(3)) * Fraction
            ElseIf ClimbIndex = 1.5 Then
                ABTime = DI_300(3)
            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2.0 Then
                Fraction = (ClimbIndex - 1.5) / 0.5
                ABTime = DI_300(3) - (DI_300(3) - DI_300(4)) * Fraction
            ElseIf ClimbIndex = 2.0 Then
                ABTime = DI_300(4)
            ElseIf ClimbIndex > 2.0 And ClimbIndex < 2.5 Then
                Fraction = (ClimbIndex - 2.0) / 0.5
                ABTime = DI_300(4) - (DI_300(4) - DI_300(5)) * Fraction
            ElseIf ClimbIndex = 2.5 Then
                ABTime = DI_300(5)
            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3.0 Then
                Fraction = (ClimbIndex - 2.5) / 0.5
                ABTime = DI_300(5) - (DI_300(5) - DI_300(6)) * Fraction
            ElseIf ClimbIndex = 3.0 Then
                ABTime = DI_300(6)
            ElseIf ClimbIndex > 3.0 And ClimbIndex < 3.5 Then
                Fraction = (ClimbIndex - 3.0) / 0.5
                ABTime = DI_300(6) - (DI_300(6) - DI_300(7)) * Fraction
            ElseIf ClimbIndex = 3.5 Then
                ABTime = DI_300(7)
            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4.0 Then
                Fraction = (ClimbIndex - 3.5) / 0.5
                ABTime = DI_300(7) - (DI_300(7) - DI_300(8)) * Fraction
            ElseIf ClimbIndex = 4.0 Then
                ABTime = DI_300(8)
            ElseIf ClimbIndex > 4.0 And ClimbIndex < 4.5 Then
                Fraction = (ClimbIndex - 4.0) / 0.5
                ABTime = DI_300(8) - (DI_300(8) - DI_300(9)) * Fraction
            ElseIf ClimbIndex = 4.5 Then
                ABTime = DI_300(9)
            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5.0 Then
                Fraction = (ClimbIndex - 4.5) / 0.5
                ' ClimbIndex 4.75 gives 50 + (58 - 50) * 0.5 = 54.
                ABTime = DI_300(9) - (DI_300(9) - DI_300(10)) * Fraction
            ElseIf ClimbIndex = 5.0 Then
                ABTime = DI_300(10)
            ElseIf ClimbIndex > 5.0 And ClimbIndex < 5.5 Then
                Fraction = (ClimbIndex - 5.0) / 0.5
                ' ClimbIndex 5.25 gives 58 + (70 - 58) * 0.5 = 64. This is the last interval in
                ' the column where the climb position matters.
                ABTime = DI_300(10) - (DI_300(10) - DI_300(11)) * Fraction
            ElseIf ClimbIndex = 5.5 Then
                ABTime = DI_300(11)
            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6.0 Then
                Fraction = (ClimbIndex - 5.5) / 0.5
                ABTime = DI_300(11) - (DI_300(11) - DI_300(12)) * Fraction
            ElseIf ClimbIndex = 6.0 Then
                ABTime = DI_300(12)
            ElseIf ClimbIndex > 6.0 And ClimbIndex < 6.5 Then
                Fraction = (ClimbIndex - 6.0) / 0.5
                ABTime = DI_300(12) - (DI_300(12) - DI_300(13)) * Fraction
            ElseIf ClimbIndex = 6.5 Then
                ABTime = DI_300(13)
            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7 Then
                Fraction = (ClimbIndex - 6.5) / 0.5
                ABTime = DI_300(13) - (DI_300(13) - DI_300(14)) * Fraction
            ElseIf ClimbIndex = 7.0 Then
                ABTime = DI_300(14)
            ElseIf ClimbIndex > 7.0 And ClimbIndex < 7.5 Then
                Fraction = (ClimbIndex - 7.0) / 0.5
                ABTime = DI_300(14) - (DI_300(14) - DI_300(15)) * Fraction
            ElseIf ClimbIndex = 7.5 Then
                ABTime = DI_300(15)
            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8.0 Then
                Fraction = (ClimbIndex - 7.5) / 0.5
                ABTime = DI_300(15) - (DI_300(15) - DI_300(16)) * Fraction
            ElseIf ClimbIndex = 8.0 Then
                ABTime = DI_300(16)
            ElseIf ClimbIndex > 8.0 And ClimbIndex < 8.5 Then
                Fraction = (ClimbIndex - 8.0) / 0.5
                ABTime = DI_300(16) - (DI_300(16) - DI_300(17)) * Fraction
            ElseIf ClimbIndex = 8.5 Then
                ABTime = DI_300(17)
            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9.0 Then
                Fraction = (ClimbIndex - 8.5) / 0.5
                ABTime = DI_300(17) - (DI_300(17) - DI_300(18)) * Fraction
            ElseIf ClimbIndex = 9.0 Then
                ABTime = DI_300(18)
            ElseIf ClimbIndex > 9.0 And ClimbIndex < 9.5 Then
                Fraction = (ClimbIndex - 9.0) / 0.5
                ABTime = DI_300(18) - (DI_300(18) - DI_300(19)) * Fraction
            ElseIf ClimbIndex = 9.5 Then
                ABTime = DI_300(19)
            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10.0 Then
                Fraction = (ClimbIndex - 9.5) / 0.5
                ABTime = DI_300(19) - (DI_300(19) - DI_300(20)) * Fraction
            ElseIf ClimbIndex = 10.0 Then
                ABTime = DI_300(20)
            ElseIf ClimbIndex > 10.0 And ClimbIndex < 10.5 Then
                Fraction = (ClimbIndex - 10.0) / 0.5
                ABTime = DI_300(20) - (DI_300(20) - DI_300(21)) * Fraction
            ElseIf ClimbIndex = 10.5 Then
                ABTime = DI_300(21)
            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11.0 Then
                Fraction = (ClimbIndex - 10.5) / 0.5
                ABTime = DI_300(21) - (DI_300(21) - DI_300(22)) * Fraction
            ElseIf ClimbIndex = 11.0 Then
                ABTime = DI_300(22)
            ElseIf ClimbIndex > 11.0 And ClimbIndex < 11.5 Then
                Fraction = (ClimbIndex - 11.0) / 0.5
                ABTime = DI_300(22) - (DI_300(22) - DI_300(23)) * Fraction
            ElseIf ClimbIndex = 11.5 Then
                ABTime = DI_300(23)
            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12.0 Then
                Fraction = (ClimbIndex - 11.5) / 0.5
                ABTime = DI_300(23) - (DI_300(23) - DI_300(24)) * Fraction
            ElseIf ClimbIndex = 12.0 Then
                ABTime = DI_300(24)
            ElseIf ClimbIndex > 12.0 And ClimbIndex < 12.5 Then
                Fraction = (ClimbIndex - 12.0) / 0.5
                ABTime = DI_300(24) - (DI_300(24) - DI_300(25)) * Fraction
            ElseIf ClimbIndex = 12.5 Then
                ABTime = DI_300(25)
            ElseIf ClimbIndex > 12.5 And ClimbIndex < 13.0 Then
                Fraction = (ClimbIndex - 12.5) / 0.5
                ABTime = DI_300(25) - (DI_300(25) - DI_300(26)) * Fraction
            ElseIf ClimbIndex = 13.0 Then
                ABTime = DI_300(26)
            ElseIf ClimbIndex > 13.0 And ClimbIndex < 13.5 Then
                Fraction = (ClimbIndex - 13.0) / 0.5
                ABTime = DI_300(26) - (DI_300(26) - DI_300(27)) * Fraction
            ElseIf ClimbIndex = 13.5 Then
                ABTime = DI_300(27)
            ElseIf ClimbIndex > 13.5 And ClimbIndex < 14.0 Then
                Fraction = (ClimbIndex - 13.5) / 0.5
                ABTime = DI_300(27) - (DI_300(27) - DI_300(28)) * Fraction
            ElseIf ClimbIndex = 14.0 Then
                ABTime = DI_300(28)
            ElseIf ClimbIndex > 14.0 And ClimbIndex < 14.5 Then
                Fraction = (ClimbIndex - 14.0) / 0.5
                ABTime = DI_300(28) - (DI_300(28) - DI_300(29)) * Fraction
            ElseIf ClimbIndex = 14.5 Then
                ABTime = DI_300(29)
            ElseIf ClimbIndex > 14.5 And ClimbIndex < 15.0 Then
                Fraction = (ClimbIndex - 14.5) / 0.5
                ABTime = DI_300(29) - (DI_300(29) - DI_300(30)) * Fraction
            ElseIf ClimbIndex = 15.0 Then
                ABTime = DI_300(30)
            End If

        ElseIf DragIndex > 300 And DragIndex < 400 Then
            ' The divisor is 100 because DI_300 and DI_400 are 100 apart. For example, DragIndex
            ' 350 gives 0.5.
            Fraction = (DragIndex - 300) / 100

            If ClimbIndex = 0 Then
                ABTime = DI_300(0)
            ElseIf ClimbIndex > 0 And ClimbIndex < 0.5 Then
                ' Row 0 is 0 in both columns, so only the row 1 cells, 6 and 7, bring a nonzero
                ' value into this call.
                ABTime = Interpolate(0.0, 0.5, ClimbIndex, DI_300(0), DI_400(0), DI_300(1), DI_400(1), Fraction)
            ElseIf ClimbIndex = 0.5 Then
                ' DragIndex 350 gives 6 + (7 - 6) * 0.5 = 6.5, which rounds to the even 6.
                ABTime = DI_300(1) + (DI_400(1) - DI_300(1)) * Fraction
            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1.0 Then
                ABTime = Interpolate(0.5, 0.5, ClimbIndex, DI_300(1), DI_400(1), DI_300(2), DI_400(2), Fraction)
            ElseIf ClimbIndex = 1.0 Then
                ABTime = DI_300(2) + (DI_400(2) - DI_300(2)) * Fraction
            ElseIf ClimbIndex > 1.0 And ClimbIndex < 1.5 Then
                ABTime = Interpolate(1.0, 0.5, ClimbIndex, DI_300(2), DI_400(2), DI_300(3), DI_400(3), Fraction)
            ElseIf ClimbIndex = 1.5 Then
                ABTime = DI_300(3) + (DI_400(3) - DI_300(3)) * Fraction
            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2.0 Then
                ABTime = Interpolate(1.5, 0.5, ClimbIndex, DI_300(3), DI_400(3), DI_300(4), DI_400(4), Fraction)
            ElseIf ClimbIndex = 2.0 Then
                ABTime = DI_300(4) + (DI_400(4) - DI_300(4)) * Fraction
            ElseIf ClimbIndex > 2.0 And ClimbIndex < 2.5 Then
                ABTime = Interpolate(2.0, 0.5, ClimbIndex, DI_300(4), DI_400(4), DI_300(5), DI_400(5), Fraction)
            ElseIf ClimbIndex = 2.5 Then
                ABTime = DI_300(5) + (DI_400(5) - DI_300(5)) * Fraction
            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3.0 Then
                ABTime = Interpolate(2.5, 0.5, ClimbIndex, DI_300(5), DI_400(5), DI_300(6), DI_400(6), Fraction)
            ElseIf ClimbIndex = 3.0 Then
                ABTime = DI_300(6) + (DI_400(6) - DI_300(6)) * Fraction
            ElseIf ClimbIndex > 3.0 And ClimbIndex < 3.5 Then
                ABTime = Interpolate(3.0, 0.5, ClimbIndex, DI_300(6), DI_400(6), DI_300(7), DI_400(7), Fraction)
            ElseIf ClimbIndex = 3.5 Then
                ABTime = DI_300(7) + (DI_400(7) - DI_300(7)) * Fraction
            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4.0 Then
                ABTime = Interpolate(3.5, 0.5, ClimbIndex, DI_300(7), DI_400(7), DI_300(8), DI_400(8), Fraction)
            ElseIf ClimbIndex = 4.0 Then
                ' For example, DragIndex 350 at ClimbIndex 4.0 gives 42 + (53 - 42) * 0.5 = 47.5,
                ' which rounds to the even neighbour 48.
                ABTime = DI_300(8) + (DI_400(8) - DI_300(8)) * Fraction
            ElseIf ClimbIndex > 4.0 And ClimbIndex < 4.5 Then
                ABTime = Interpolate(4.0, 0.5, ClimbIndex, DI_300(8), DI_400(8), DI_300(9), DI_400(9), Fraction)
            ElseIf ClimbIndex = 4.5 Then
                ABTime = DI_300(9) + (DI_400(9) - DI_300(9)) * Fraction
            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5.0 Then
                ABTime = Interpolate(4.5, 0.5, ClimbIndex, DI_300(9), DI_400(9), DI_300(10), DI_400(10), Fraction)
            ElseIf ClimbIndex = 5.0 Then
                ' DragIndex 330 gives Fraction 0.3, and 58 + (80 - 58) * 0.3 = 64.6 is returned as
                ' 65.
                ABTime = DI_300(10) + (DI_400(10) - DI_300(10)) * Fraction
            ElseIf ClimbIndex > 5.0 And ClimbIndex < 5.5 Then
                ABTime = Interpolate(5.0, 0.5, ClimbIndex, DI_300(10), DI_400(10), DI_300(11), DI_400(11), Fraction)
            ElseIf ClimbIndex = 5.5 Then
                ' DragIndex 350 gives 70 + (80 - 70) * 0.5 = 75. From this row on the cells are 70
                ' and 80, so the result rises with drag again.
                ABTime = DI_300(11) + (DI_400(11) - DI_300(11)) * Fraction
            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6.0 Then
                ABTime = Interpolate(5.5, 0.5, ClimbIndex, DI_300(11), DI_400(11), DI_300(12), DI_400(12), Fraction)
            ElseIf ClimbIndex = 6.0 Then
                ABTime = DI_300(12) + (DI_400(12) - DI_300(12)) * Fraction
            ElseIf ClimbIndex > 6.0 And ClimbIndex < 6.5 Then
                ABTime = Interpolate(6.0, 0.5, ClimbIndex, DI_300(12), DI_400(12), DI_300(13), DI_400(13), Fraction)
            ElseIf ClimbIndex = 6.5 Then
                ABTime = DI_300(13) + (DI_400(13) - DI_300(13)) * Fraction
            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7 Then
                ABTime = Interpolate(6.5, 0.5, ClimbIndex, DI_300(13), DI_400(13), DI_300(14), DI_400(14), Fraction)
            ElseIf ClimbIndex = 7.0 Then
                ABTime = DI_300(14) + (DI_400(14) - DI_300(14)) * Fraction
            ElseIf ClimbIndex > 7.0 And ClimbIndex < 7.5 Then
                ABTime = Interpolate(7.0, 0.5, ClimbIndex, DI_300(14), DI_400(14), DI_300(15), DI_400(15), Fraction)
            ElseIf ClimbIndex = 7.5 Then
                ABTime = DI_300(15) + (DI_400(15) - DI_300(15)) * Fraction
            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8.0 Then
                ABTime = Interpolate(7.5, 0.5, ClimbIndex, DI_300(15), DI_400(15), DI_300(16), DI_400(16), Fraction)
            ElseIf ClimbIndex = 8.0 Then
                ABTime = DI_300(16) + (DI_400(16) - DI_300(16)) * Fraction
            ElseIf ClimbIndex > 8.0 And ClimbIndex < 8.5 Then
                ABTime = Interpolate(8.0, 0.5, ClimbIndex, DI_300(16), DI_400(16), DI_300(17), DI_400(17), Fraction)
            ElseIf ClimbIndex = 8.5 Then
                ABTime = DI_300(17) + (DI_400(17) - DI_300(17)) * Fraction
            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9.0 Then
                ABTime = Interpolate(8.5, 0.5, ClimbIndex, DI_300(17), DI_400(17), DI_300(18), DI_400(18), Fraction)
            ElseIf ClimbIndex = 9.0 Then
                ABTime = DI_300(18) + (DI_400(18) - DI_300(18)) * Fraction
            ElseIf ClimbIndex > 9.0 And ClimbIndex < 9.5 Then
                ABTime = Interpolate(9.0, 0.5, ClimbIndex, DI_300(18), DI_400(18), DI_300(19), DI_400(19), Fraction)
            ElseIf ClimbIndex = 9.5 Then
                ABTime = DI_300(19) + (DI_400(19) - DI_300(19)) * Fraction
            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10.0 Then
                ABTime = Interpolate(9.5, 0.5, ClimbIndex, DI_300(19), DI_400(19), DI_300(20), DI_400(20), Fraction)
            ElseIf ClimbIndex = 10.0 Then
                ABTime = DI_300(20) + (DI_400(20) - DI_300(20)) * Fraction
            ElseIf ClimbIndex > 10.0 And ClimbIndex < 10.5 Then
                ABTime = Interpolate(10.0, 0.5, ClimbIndex, DI_300(20), DI_400(20), DI_300(21), DI_400(21), Fraction)
            ElseIf ClimbIndex = 10.5 Then
                ABTime = DI_300(21) + (DI_400(21) - DI_300(21)) * Fraction
            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11.0 Then
                ABTime = Interpolate(10.5, 0.5, ClimbIndex, DI_300(21), DI_400(21), DI_300(22), DI_400(22), Fraction)
            ElseIf ClimbIndex = 11.0 Then
                ABTime = DI_300(22) + (DI_400(22) - DI_300(22)) * Fraction
            ElseIf ClimbIndex > 11.0 And ClimbIndex < 11.5 Then
                ABTime = Interpolate(11.0, 0.5, ClimbIndex, DI_300(22), DI_400(22), DI_300(23), DI_400(23), Fraction)
            ElseIf ClimbIndex = 11.5 Then
                ABTime = DI_300(23) + (DI_400(23) - DI_300(23)) * Fraction
            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12.0 Then
                ABTime = Interpolate(11.5, 0.5, ClimbIndex, DI_300(23), DI_400(23), DI_300(24), DI_400(24), Fraction)
            ElseIf ClimbIndex = 12.0 Then
                ABTime = DI_300(24) + (DI_400(24) - DI_300(24)) * Fraction
            ElseIf ClimbIndex > 12.0 And ClimbIndex < 12.5 Then
                ABTime = Interpolate(12.0, 0.5, ClimbIndex, DI_300(24), DI_400(24), DI_300(25), DI_400(25), Fraction)
            ElseIf ClimbIndex = 12.5 Then
                ABTime = DI_300(25) + (DI_400(25) - DI_300(25)) * Fraction
            ElseIf ClimbIndex > 12.5 And ClimbIndex < 13.0 Then
                ABTime = Interpolate(12.5, 0.5, ClimbIndex, DI_300(25), DI_400(25), DI_300(26), DI_400(26), Fraction)
            ElseIf ClimbIndex = 13.0 Then
                ABTime = DI_300(26) + (DI_400(26) - DI_300(26)) * Fraction
            ElseIf ClimbIndex > 13.0 And ClimbIndex < 13.5 Then
                ABTime = Interpolate(13.0, 0.5, ClimbIndex, DI_300(26), DI_400(26), DI_300(27), DI_400(27), Fraction)
            ElseIf ClimbIndex = 13.5 Then
                ABTime = DI_300(27) + (DI_400(27) - DI_300(27)) * Fraction
            ElseIf ClimbIndex > 13.5 And ClimbIndex < 14.0 Then
                ABTime = Interpolate(13.5, 0.5, ClimbIndex, DI_300(27), DI_400(27), DI_300(28), DI_400(28), Fraction)
            ElseIf ClimbIndex = 14.0 Then
                ABTime = DI_300(28) + (DI_400(28) - DI_300(28)) * Fraction
            ElseIf ClimbIndex > 14.0 And ClimbIndex < 14.5 Then
                ABTime = Interpolate(14.0, 0.5, ClimbIndex, DI_300(28), DI_400(28), DI_300(29), DI_400(29), Fraction)
            ElseIf ClimbIndex = 14.5 Then
                ABTime = DI_300(29) + (DI_400(29) - DI_300(29)) * Fraction
            ElseIf ClimbIndex > 14.5 And ClimbIndex < 15.0 Then
                ABTime = Interpolate(14.5, 0.5, ClimbIndex, DI_300(29), DI_400(29), DI_300(30), DI_400(30), Fraction)
            ElseIf ClimbIndex = 15.0 Then
                ' DragIndex 399 gives Fraction 0.99, and 70 + 10 * 0.99 = 79.9 is returned as 80,
                ' which matches the DragIndex 400 result with no jump.
                ABTime = DI_300(30) + (DI_400(30) - DI_300(30)) * Fraction
            End If
            ' 400
        ElseIf DragIndex = 400 Then

            ' DragIndex exactly 400 is the last column, so 401 and above return 0. From ClimbIndex
            ' 5.0 upward, every result is 80.
            If ClimbIndex = 0 Then
                ABTime = DI_400(0)
            ElseIf ClimbIndex > 0 And ClimbIndex < 0.5 Then
                ' 0.5
                Fraction = ClimbIndex / 0.5
                ' ClimbIndex 0.25 gives 0 + 7 * 0.5 = 3.5, which rounds to the even 4.
                ABTime = DI_400(0) - (DI_400(0) - DI_400(1)) * Fraction
            ElseIf ClimbIndex = 0.5 Then
                ABTime = DI_400(1)
            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1.0 Then
                Fraction = (ClimbIndex - 0.5) / 0.5
                ABTime = DI_400(1) - (DI_400(1) - DI_400(2)) * Fraction
            ElseIf ClimbIndex = 1.0 Then
                ABTime = DI_400(2)
            ElseIf ClimbIndex > 1.0 And ClimbIndex < 1.5 Then
                Fraction = (ClimbIndex - 1.0) / 0.5
                ABTime = DI_400(2) - (DI_400(2) - DI_400(3)) * Fraction
            ElseIf ClimbIndex = 1.5 Then
                ABTime = DI_400(3)
            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2.0 Then
                Fraction = (ClimbIndex - 1.5) / 0.5
                ABTime = DI_400(3) - (DI_400(3) - DI_400(4)) * Fraction
            ElseIf ClimbIndex = 2.0 Then
                ABTime = DI_400(4)
            ElseIf ClimbIndex > 2.0 And ClimbIndex < 2.5 Then
                Fraction = (ClimbIndex - 2.0) / 0.5
                ABTime = DI_400(4) - (DI_400(4) - DI_400(5)) * Fraction
            ElseIf ClimbIndex = 2.5 Then
                ABTime = DI_400(5)
            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3.0 Then
                Fraction = (ClimbIndex - 2.5) / 0.5
                ABTime = DI_400(5) - (DI_400(5) - DI_400(6)) * Fraction
            ElseIf ClimbIndex = 3.0 Then
                ABTime = DI_400(6)
            ElseIf ClimbIndex > 3.0 And ClimbIndex < 3.5 Then
                Fraction = (ClimbIndex - 3.0) / 0.5
                ABTime = DI_400(6) - (DI_400(6) - DI_400(7)) * Fraction
            ElseIf ClimbIndex = 3.5 Then
                ABTime = DI_400(7)
            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4.0 Then
                Fraction = (ClimbIndex - 3.5) / 0.5
                ABTime = DI_400(7) - (DI_400(7) - DI_400(8)) * Fraction
            ElseIf ClimbIndex = 4.0 Then
                ABTime = DI_400(8)
            ElseIf ClimbIndex > 4.0 And ClimbIndex < 4.5 Then
                Fraction = (ClimbIndex - 4.0) / 0.5
                ' ClimbIndex 4.25 gives 53 + (65 - 53) * 0.5 = 59.
                ABTime = DI_400(8) - (DI_400(8) - DI_400(9)) * Fraction
            ElseIf ClimbIndex = 4.5 Then
                ABTime = DI_400(9)
            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5.0 Then
                Fraction = (ClimbIndex - 4.5) / 0.5
                ' ClimbIndex 4.75 gives 65 + (80 - 65) * 0.5 = 72.5, which rounds to the even 72.
                ' The step of 15 is the last climb change in this column.
                ABTime = DI_400(9) - (DI_400(9) - DI_400(10)) * Fraction
            ElseIf ClimbIndex = 5.0 Then
                ABTime = DI_400(10)
            ElseIf ClimbIndex > 5.0 And ClimbIndex < 5.5 Then
                Fraction = (ClimbIndex - 5.0) / 0.5
                ABTime = DI_400(10) - (DI_400(10) - DI_400(11)) * Fraction
            ElseIf ClimbIndex = 5.5 Then
                ABTime = DI_400(11)
            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6.0 Then
                Fraction = (ClimbIndex - 5.5) / 0.5
                ABTime = DI_400(11) - (DI_400(11) - DI_400(12)) * Fraction
            ElseIf ClimbIndex = 6.0 Then
                ABTime = DI_400(12)
            ElseIf ClimbIndex > 6.0 And ClimbIndex < 6.5 Then
                Fraction = (ClimbIndex - 6.0) / 0.5
                ABTime = DI_400(12) - (DI_400(12) - DI_400(13)) * Fraction
            ElseIf ClimbIndex = 6.5 Then
                ABTime = DI_400(13)
            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7 Then
                Fraction = (ClimbIndex - 6.5) / 0.5
                ABTime = DI_400(13) - (DI_400(13) - DI_400(14)) * Fraction
            ElseIf ClimbIndex = 7.0 Then
                ABTime = DI_400(14)
            ElseIf ClimbIndex > 7.0 And ClimbIndex < 7.5 Then
                Fraction = (ClimbIndex - 7.0) / 0.5
                ABTime = DI_400(14) - (DI_400(14) - DI_400(15)) * Fraction
            ElseIf ClimbIndex = 7.5 Then
                ABTime = DI_400(15)
            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8.0 Then
                Fraction = (ClimbIndex - 7.5) / 0.5
                ABTime = DI_400(15) - (DI_400(15) - DI_400(16)) * Fraction
            ElseIf ClimbIndex = 8.0 Then
                ABTime = DI_400(16)
            ElseIf ClimbIndex > 8.0 And ClimbIndex < 8.5 Then
                Fraction = (ClimbIndex - 8.0) / 0.5
                ABTime = DI_400(16) - (DI_400(16) - DI_400(17)) * Fraction
            ElseIf ClimbIndex = 8.5 Then
                ABTime = DI_400(17)
            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9.0 Then
                Fraction = (ClimbIndex - 8.5) / 0.5
                ABTime = DI_400(17) - (DI_400(17) - DI_400(18)) * Fraction
            ElseIf ClimbIndex = 9.0 Then
                ABTime = DI_400(18)
            ElseIf ClimbIndex > 9.0 And ClimbIndex < 9.5 Then
                Fraction = (ClimbIndex - 9.0) / 0.5
                ABTime = DI_400(18) - (DI_400(18) - DI_400(19)) * Fraction
            ElseIf ClimbIndex = 9.5 Then
                ABTime = DI_400(19)
            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10.0 Then
                Fraction = (ClimbIndex - 9.5) / 0.5
                ABTime = DI_400(19) - (DI_400(19) - DI_400(20)) * Fraction
            ElseIf ClimbIndex = 10.0 Then
                ABTime = DI_400(20)
            ElseIf ClimbIndex > 10.0 And ClimbIndex < 10.5 Then
                Fraction = (ClimbIndex - 10.0) / 0.5
                ABTime = DI_400(20) - (DI_400(20) - DI_400(21)) * Fraction
            ElseIf ClimbIndex = 10.5 Then
                ABTime = DI_400(21)
            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11.0 Then
                Fraction = (ClimbIndex - 10.5) / 0.5
                ABTime = DI_400(21) - (DI_400(21) - DI_400(22)) * Fraction
            ElseIf ClimbIndex = 11.0 Then
                ABTime = DI_400(22)
            ElseIf ClimbIndex > 11.0 And ClimbIndex < 11.5 Then
                Fraction = (ClimbIndex - 11.0) / 0.5
                ABTime = DI_400(22) - (DI_400(22) - DI_400(23)) * Fraction
            ElseIf ClimbIndex = 11.5 Then
                ABTime = DI_400(23)
            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12.0 Then
                Fraction = (ClimbIndex - 11.5) / 0.5
                ABTime = DI_400(23) - (DI_400(23) - DI_400(24)) * Fraction
            ElseIf ClimbIndex = 12.0 Then
                ABTime = DI_400(24)
            ElseIf ClimbIndex > 12.0 And ClimbIndex < 12.5 Then
                Fraction = (ClimbIndex - 12.0) / 0.5
                ABTime = DI_400(24) - (DI_400(24) - DI_400(25)) * Fraction
            ElseIf ClimbIndex = 12.5 Then
                ABTime = DI_400(25)
            ElseIf ClimbIndex > 12.5 And ClimbIndex < 13.0 Then
                Fraction = (ClimbIndex - 12.5) / 0.5
                ABTime = DI_400(25) - (DI_400(25) - DI_400(26)) * Fraction
            ElseIf ClimbIndex = 13.0 Then
                ABTime = DI_400(26)
            ElseIf ClimbIndex > 13.0 And ClimbIndex < 13.5 Then
                Fraction = (ClimbIndex - 13.0) / 0.5
                ABTime = DI_400(26) - (DI_400(26) - DI_400(27)) * Fraction
            ElseIf ClimbIndex = 13.5 Then
                ABTime = DI_400(27)
            ElseIf ClimbIndex > 13.5 And ClimbIndex < 14.0 Then
                Fraction = (ClimbIndex - 13.5) / 0.5
                ABTime = DI_400(27) - (DI_400(27) - DI_400(28)) * Fraction
            ElseIf ClimbIndex = 14.0 Then
                ABTime = DI_400(28)
            ElseIf ClimbIndex > 14.0 And ClimbIndex < 14.5 Then
                Fraction = (ClimbIndex - 14.0) / 0.5
                ABTime = DI_400(28) - (DI_400(28) - DI_400(29)) * Fraction
            ElseIf ClimbIndex = 14.5 Then
                ABTime = DI_400(29)
            ElseIf ClimbIndex > 14.5 And ClimbIndex < 15.0 Then
                Fraction = (ClimbIndex - 14.5) / 0.5
                ABTime = DI_400(29) - (DI_400(29) - DI_400(30)) * Fraction
            ElseIf ClimbIndex = 15.0 Then
                ' Row 30 is the last row, so any ClimbIndex above 15.0 falls through every test in
                ' this block.
                ABTime = DI_400(30)
            End If
        End If
        ' This is the temperature correction, applied as a percentage of the looked-up value. The
        ' "/" in ABTime / 100 is floating division in Visual Basic, so values under 100 are not
        ' truncated to zero first. Integer division "\" would wipe out the correction for every
        ' table value. An ISA_Dev of exactly 0 matches neither branch and leaves ABTime as looked
        ' up.
        If ISA_Dev < 0 Then

            ' Below standard, the rate is half a percentage point per degree. An ISA_Dev of -10
            ' gives a Fraction of -5.
            Fraction = 0.5 * ISA_Dev
            ' Assigning the Double result back to the Integer ABTime rounds it to the nearest
            ' whole number, with halves going to the even neighbour. The correction therefore
            ' works on a value that was already rounded once during the table lookup.
            ABTime = ABTime + ABTime / 100 * Fraction

        ElseIf ISA_Dev > 0 Then
            ' Above standard, the rate is two and a half percentage points per degree. For
            ' example, ISA_Dev +10 gives a Fraction of 25, so ABTime 40 becomes 40 + 0.4 * 25 =
            ' 50.
            Fraction = 2.5 * ISA_Dev
            ' This is rounded again on assignment, so a small correction on a small value can
            ' vanish. For example, ABTime 6 with ISA_Dev +3 gives Fraction 7.5 and 6 + 0.06 * 7.5
            ' = 6.45, which becomes 6. An ISA_Dev above roughly 1.07 billion with ABTime 80 takes
            ' the result past Integer range, and the conversion then throws OverflowException.
            ABTime = ABTime + ABTime / 100 * Fraction

        End If

        ' A ClimbIndex outside 0 to 15, or a DragIndex below 0 or above 400, matches no branch.
        ' ABTime then keeps its default of 0, the percentage correction of 0 is still 0, and the
        ' caller receives 0 rather than an error.
        Return ABTime
    End Function


End Class
