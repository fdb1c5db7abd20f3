Partial Public Class clsPW220
#Region "ABClimb"
    ''' <summary>
    ''' Returns a time to climb read from a grid with seven columns and 25 rows. The columns are
    ''' keyed by DragIndex at 0, 50, 100, 150, 200, 300 and 400. The rows are keyed by ClimbIndex
    ''' from 0 to 12 in steps of 0.5. The result is then scaled by ISA_Dev. Row i of every table
    ''' belongs to ClimbIndex i × 0.5, so ClimbIndex 3.5 reads element 7. ClimbTime starts at 0 and
    ''' is only set inside a matching branch. So a DragIndex outside 0 to 400, a ClimbIndex outside
    ''' 0 to 12, or a NaN in either one matches nothing, and the method returns 0.
    ''' </summary>
    Public Function ABClimbTime(ClimbIndex As Double, DragIndex As Double, ISA_Dev As Integer) As Double
        '
        '"Time to climb" Tables for 230, 350, 600 and 1000 miles
        '

        '---Time to climb----------------------------------------------------------------------------------
        '230 miles
        Dim ABClimb230(24), ABClimb350(24), ABClimb600(24), ABClimb1000(24) As Double
        '350 miles
        '600 miles
        '1000 miles
        '---End Of Time to climb--------------------------------------------------------------------------------------

        Dim ClimbTime, Frac, Var As Double

        ' Each array declared with (24) holds elements 0 to 24, because the bound is inclusive.
        ' That gives exactly one element per half step of ClimbIndex from 0 to 12. This table is
        ' the column for DragIndex 0. Every table starts at 0, which is why the ClimbIndex = 0
        ' branches below take the lower column's value without blending in the upper one.
        ABClimb230(0) = 0
        ' The values grow down the column, from 0.15 at row 1 to 4.1 at row 24, and each element
        ' is larger than the one before it. So any straight-line blend between two neighbouring
        ' rows of this column lies between them, and the time at DragIndex 0 never drops as
        ' ClimbIndex rises. An edit that broke this order would let a higher ClimbIndex return a
        ' shorter time in every section that reads this column.
        ABClimb230(1) = 0.15
        ABClimb230(2) = 0.3
        ABClimb230(3) = 0.5
        ABClimb230(4) = 0.7
        ABClimb230(5) = 0.88
        ABClimb230(6) = 1.05
        ABClimb230(7) = 1.23
        ABClimb230(8) = 1.4
        ABClimb230(9) = 1.58
        ABClimb230(10) = 1.75
        ABClimb230(11) = 1.93
        ' Element 12 belongs to ClimbIndex 6. Each section that reads this column reads it three
        ' times: directly at ClimbIndex 6, as the upper end of the 5.5 to 6 span, and as the lower
        ' end of the 6 to 6.5 span. The same holds for every element except the first and last, so
        ' changing one interior value moves the result over a full unit of ClimbIndex.
        ABClimb230(12) = 2.1
        ABClimb230(13) = 2.25
        ABClimb230(14) = 2.4
        ABClimb230(15) = 2.55
        ABClimb230(16) = 2.7
        ABClimb230(17) = 2.9
        ABClimb230(18) = 3.1
        ABClimb230(19) = 3.28
        ABClimb230(20) = 3.45
        ABClimb230(21) = 3.6
        ABClimb230(22) = 3.75
        ABClimb230(23) = 3.93
        ' Element 24 is the last row, ClimbIndex 12, and the largest value in this column. No
        ' branch reads past index 24. The highest span, 11.5 to 12, pairs 23 with 24, and the
        ' exact-12 branch reads 24 alone. So the bound of 24 in the declaration is exactly what
        ' the lookups use, and adding a row would mean adding branches in every section as well.
        ABClimb230(24) = 4.1

        ' Column for DragIndex 50. It is read alone when DragIndex is exactly 50. It is the upper
        ' column for DragIndex between 0 and 50, and the lower column between 50 and 100.
        ABClimb350(0) = 0
        ' ABClimb350 is read by three DragIndex sections: as the upper column for 0 to 50, alone
        ' at exactly 50, and as the lower column for 50 to 100. Editing one element here therefore
        ' changes results in all three. On an exact row it also sets the value that the spans just
        ' below and just above 50 both approach.
        ABClimb350(1) = 0.2
        ABClimb350(2) = 0.4
        ABClimb350(3) = 0.6
        ABClimb350(4) = 0.8
        ABClimb350(5) = 0.99
        ABClimb350(6) = 1.2
        ABClimb350(7) = 1.36
        ABClimb350(8) = 1.6
        ABClimb350(9) = 1.74
        ABClimb350(10) = 1.9
        ABClimb350(11) = 2.11
        ' Element 12 here is 2.3, which is 0.2 above the DragIndex 0 column at the same row. That
        ' difference is what the exact-row drag blend spreads across the 0 to 50 span. Each unit
        ' of DragIndex adds 0.2 / 50 = 0.004 at ClimbIndex 6.
        ABClimb350(12) = 2.3
        ABClimb350(13) = 2.49
        ABClimb350(14) = 2.7
        ABClimb350(15) = 2.86
        ABClimb350(16) = 3.1
        ABClimb350(17) = 3.29
        ABClimb350(18) = 3.5
        ABClimb350(19) = 3.75
        ABClimb350(20) = 4
        ABClimb350(21) = 4.2
        ABClimb350(22) = 4.4
        ABClimb350(23) = 4.64
        ' The top row of this column is 4.9. In the 0 to 50 span, DragIndex 40 gives Frac 0.8, so
        ' ClimbIndex 12 gives 4.1 + (4.9 - 4.1) × 0.8 = 4.74. In the 50 to 100 span the same 4.9
        ' is the starting value at Frac 0.
        ABClimb350(24) = 4.9

        ' Column for DragIndex 100. It is read alone at exactly 100. It is the upper column
        ' between 50 and 100, and the lower column between 100 and 150.
        ABClimb600(0) = 0
        ' ABClimb600 is the upper column for the 50 to 100 span, the only column read at DragIndex
        ' 100, and the lower column for the 100 to 150 span. Like the first two tables, every
        ' element is larger than the one before it, so each of those sections rises with
        ' ClimbIndex on its exact rows.
        ABClimb600(1) = 0.25
        ABClimb600(2) = 0.5
        ABClimb600(3) = 0.7
        ABClimb600(4) = 0.9
        ABClimb600(5) = 1.1
        ABClimb600(6) = 1.3
        ABClimb600(7) = 1.5
        ABClimb600(8) = 1.7
        ABClimb600(9) = 1.9
        ABClimb600(10) = 2.1
        ABClimb600(11) = 2.3
        ABClimb600(12) = 2.5
        ABClimb600(13) = 2.73
        ABClimb600(14) = 2.95
        ABClimb600(15) = 3.18
        ABClimb600(16) = 3.4
        ABClimb600(17) = 3.68
        ABClimb600(18) = 3.95
        ABClimb600(19) = 4.23
        ' Element 20 belongs to ClimbIndex 10. In the 50 to 100 span, DragIndex 75 gives Frac 0.5,
        ' and the exact-row blend gives 4 + (4.5 - 4) × 0.5 = 4.25.
        ABClimb600(20) = 4.5
        ABClimb600(21) = 4.8
        ABClimb600(22) = 5.1
        ABClimb600(23) = 5.35
        ' Element 24, 5.6, is read at ClimbIndex 12 in three DragIndex sections and is the upper
        ' end of the 11.5 to 12 span in each. Changing it shifts the top of the grid for every
        ' DragIndex from just above 50 to just below 150.
        ABClimb600(24) = 5.6

        ' Column for DragIndex 150. It is read alone at exactly 150. It is the upper column
        ' between 100 and 150, and the lower column between 150 and 200.
        ABClimb1000(0) = 0
        ' ABClimb1000 is the last of the columns spaced 50 apart. It is the upper column for 100
        ' to 150, the only column read at exactly 150, and the lower column for 150 to 200, where
        ' the partner column is ABClimbTo300_230.
        ABClimb1000(1) = 0.28
        ABClimb1000(2) = 0.6
        ABClimb1000(3) = 0.8
        ABClimb1000(4) = 1.1
        ABClimb1000(5) = 1.28
        ABClimb1000(6) = 1.5
        ABClimb1000(7) = 1.73
        ABClimb1000(8) = 2
        ABClimb1000(9) = 2.18
        ABClimb1000(10) = 2.4
        ABClimb1000(11) = 2.63
        ABClimb1000(12) = 2.9
        ABClimb1000(13) = 3.11
        ABClimb1000(14) = 3.4
        ABClimb1000(15) = 3.66
        ABClimb1000(16) = 4
        ABClimb1000(17) = 4.33
        ABClimb1000(18) = 4.7
        ABClimb1000(19) = 5.1
        ABClimb1000(20) = 5.5
        ABClimb1000(21) = 5.9
        ABClimb1000(22) = 6.4
        ABClimb1000(23) = 6.9
        ' At 7.5 this is the top of the four 50-spaced columns. The steps between rows grow toward
        ' the bottom of this column, from 0.28 between rows 0 and 1 to 0.6 between rows 23 and 24.
        ' So at DragIndex 150 a half-step change in ClimbIndex moves the time about twice as much
        ' near 12 as near 0.
        ABClimb1000(24) = 7.5

        ' These three tables continue the drag axis past 150. ABClimbTo300_230 is the column for
        ' DragIndex 200, ABClimbTo300_350 for 300 and ABClimbTo300_600 for 400. The column spacing
        ' doubles here from 50 to 100, which is why the Frac divisors above 200 are 100 instead of
        ' 50.
        Dim ABClimbTo300_230(24), ABClimbTo300_350(24), ABClimbTo300_600(24) As Double

        ' Elements 22 to 24 all hold 7.7, so every ClimbIndex from 11 to 12 at DragIndex 200 gives
        ' 7.7 before the temperature step.
        ABClimbTo300_230(0) = 0
        ' Like the four tables above, this column rises row by row, up to element 22. At row 24
        ' the columns read so far give 4.1, 4.9, 5.6, 7.5 and now 7.7, so on that row the time
        ' still grows with DragIndex through the column for 200.
        ABClimbTo300_230(1) = 0.3
        ABClimbTo300_230(2) = 0.6
        ABClimbTo300_230(3) = 0.9
        ABClimbTo300_230(4) = 1.2
        ABClimbTo300_230(5) = 1.45
        ABClimbTo300_230(6) = 1.7
        ABClimbTo300_230(7) = 1.95
        ABClimbTo300_230(8) = 2.2
        ABClimbTo300_230(9) = 2.45
        ABClimbTo300_230(10) = 2.7
        ABClimbTo300_230(11) = 2.95
        ABClimbTo300_230(12) = 3.2
        ABClimbTo300_230(13) = 3.5
        ABClimbTo300_230(14) = 3.8
        ABClimbTo300_230(15) = 4.15
        ABClimbTo300_230(16) = 4.5
        ABClimbTo300_230(17) = 4.98
        ABClimbTo300_230(18) = 5.45
        ABClimbTo300_230(19) = 5.98
        ABClimbTo300_230(20) = 6.5
        ' Element 21 is 7.1, and the step to element 22 is 0.6, the last rise in this column. At
        ' DragIndex 200, ClimbIndex 10.75 gives Var 0.5 and 7.1 + (7.7 - 7.1) × 0.5 = 7.4.
        ABClimbTo300_230(21) = 7.1
        ABClimbTo300_230(22) = 7.7
        ABClimbTo300_230(23) = 7.7
        ABClimbTo300_230(24) = 7.7

        ' Elements 19 to 24 all hold 7.6, so every ClimbIndex from 9.5 to 12 at DragIndex 300
        ' gives 7.6 before the temperature step.
        ABClimbTo300_350(0) = 0
        ' At row 24 the DragIndex 300 value, 7.6, is slightly below the 7.7 of the DragIndex 200
        ' column. On the top rows a blend between 200 and 300 therefore eases down a little as
        ' DragIndex rises. DragIndex 250 at ClimbIndex 12 gives 7.7 + (7.6 - 7.7) × 0.5 = 7.65.
        ABClimbTo300_350(1) = 0.38
        ABClimbTo300_350(2) = 0.75
        ABClimbTo300_350(3) = 1.13
        ABClimbTo300_350(4) = 1.5
        ABClimbTo300_350(5) = 1.85
        ABClimbTo300_350(6) = 2.2
        ABClimbTo300_350(7) = 2.48
        ABClimbTo300_350(8) = 2.75
        ABClimbTo300_350(9) = 3.1
        ABClimbTo300_350(10) = 3.45
        ABClimbTo300_350(11) = 3.8
        ABClimbTo300_350(12) = 4.15
        ABClimbTo300_350(13) = 4.55
        ABClimbTo300_350(14) = 4.95
        ABClimbTo300_350(15) = 5.43
        ABClimbTo300_350(16) = 5.9
        ABClimbTo300_350(17) = 6.45
        ABClimbTo300_350(18) = 7
        ' The step from element 18, 7, to element 19, 7.6, is 0.6. That is the largest step in
        ' this column. Its other steps range from 0.27 to 0.55, so at DragIndex 300 a ClimbIndex
        ' between 9 and 9.5 moves the time faster than anywhere else in the column.
        ABClimbTo300_350(19) = 7.6
        ABClimbTo300_350(20) = 7.6
        ABClimbTo300_350(21) = 7.6
        ABClimbTo300_350(22) = 7.6
        ABClimbTo300_350(23) = 7.6
        ABClimbTo300_350(24) = 7.6

        ' Elements 16 to 24 all hold 7.5, so every ClimbIndex from 8 to 12 at DragIndex 400 gives
        ' 7.5 before the temperature step.
        ABClimbTo300_600(0) = 0
        ' ABClimbTo300_600 is the DragIndex 400 column, the last one on the drag axis. It is read
        ' only by two sections: as the upper column of the 300 to 400 span, and alone in the exact
        ' 400 branch.
        ABClimbTo300_600(1) = 0.4
        ABClimbTo300_600(2) = 0.8
        ABClimbTo300_600(3) = 1.25
        ABClimbTo300_600(4) = 1.7
        ABClimbTo300_600(5) = 2.13
        ABClimbTo300_600(6) = 2.55
        ABClimbTo300_600(7) = 2.98
        ABClimbTo300_600(8) = 3.4
        ABClimbTo300_600(9) = 3.8
        ABClimbTo300_600(10) = 4.2
        ABClimbTo300_600(11) = 4.7
        ABClimbTo300_600(12) = 5.2
        ABClimbTo300_600(13) = 5.8
        ABClimbTo300_600(14) = 6.4
        ABClimbTo300_600(15) = 6.9
        ' At row 16, which is ClimbIndex 8, this column holds 7.5 while the DragIndex 300 column
        ' holds 5.9. That is a wide gap for one 100-wide span. DragIndex 350 gives Frac 0.5, and
        ' that exact row blends to 5.9 + (7.5 - 5.9) × 0.5 = 6.7.
        ABClimbTo300_600(16) = 7.5
        ABClimbTo300_600(17) = 7.5
        ABClimbTo300_600(18) = 7.5
        ABClimbTo300_600(19) = 7.5
        ABClimbTo300_600(20) = 7.5
        ABClimbTo300_600(21) = 7.5
        ABClimbTo300_600(22) = 7.5
        ABClimbTo300_600(23) = 7.5
        ABClimbTo300_600(24) = 7.5

        ' DragIndex is tested with exact equality on each column and with strict inequalities
        ' between columns. So every value from 0 to 400 lands in exactly one branch, and a grid
        ' value is never handed to the two-way interpolation. The sections alternate between an
        ' exact column, which only blends rows, and a span between two columns, which also blends
        ' by Frac.
        If DragIndex = 0 Then
            ' Exact column 0. Only ClimbIndex needs interpolating, and only within ABClimb230.
            ' Rows are tested the same way as columns: exact equality on each half step, strict
            ' inequality between them.
            If ClimbIndex = 0 Then
                ' Element 0 is 0, the same value ClimbTime starts with. So at ClimbIndex 0 this
                ' section returns 0 both before and after the temperature step: both percentage
                ' branches scale 0 to 0 whatever ISA_Dev is.
                ClimbTime = ABClimb230(0)
            ElseIf ClimbIndex > 0 And ClimbIndex < 0.5 Then
                ' Var is the position between the two bracketing rows, from 0 up to but not
                ' including 1. Each divisor is written as upper minus lower and always equals 0.5.
                ' Changing the row spacing therefore means changing every divisor as well as the
                ' tables.
                Var = (ClimbIndex - 0) / (0.5)
                ' A - (A - B) × Var is the same as A + (B - A) × Var, a straight-line step from
                ' the lower row toward the upper one. As Var nears 1 the result nears the upper
                ' row. So a ClimbIndex computed a hair below a grid point gives almost the same
                ' time as the exact-row branch.
                ClimbTime = ABClimb230(0) - ((ABClimb230(0) - ABClimb230(1)) * Var)
            ElseIf ClimbIndex = 0.5 Then
                ' Reading the row directly gives the same value the formula would give at Var 0.
                ClimbTime = ABClimb230(1)
            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1.0 Then
                ' Example: ClimbIndex 0.75 gives Var = 0.25 / 0.5 = 0.5, and 0.15 + (0.3 - 0.15) ×
                ' 0.5 = 0.225. As ClimbIndex nears 1 from below, the result nears 0.3, which the
                ' next branch reads directly. So the two branches agree where they meet.
                Var = (ClimbIndex - 0.5) / (1 - 0.5)
                ClimbTime = ABClimb230(1) - ((ABClimb230(1) - ABClimb230(2)) * Var)
            ElseIf ClimbIndex = 1.0 Then
                ClimbTime = ABClimb230(2)
            ElseIf ClimbIndex > 1 And ClimbIndex < 1.5 Then
                ' The row bounds 1 and 1.5 are exact binary fractions, like every half step used
                ' in these tests. A ClimbIndex that really is 1.5 compares equal and takes the
                ' exact-row branch. A value such as 1.3 has no exact Double form, but it falls
                ' strictly inside this span, so the rounding only nudges Var by a tiny amount.
                Var = (ClimbIndex - 1) / (1.5 - 1)
                ClimbTime = ABClimb230(2) - ((ABClimb230(2) - ABClimb230(3)) * Var)
            ElseIf ClimbIndex = 1.5 Then
                ClimbTime = ABClimb230(3)
            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2.0 Then
                Var = (ClimbIndex - 1.5) / (2 - 1.5)
                ClimbTime = ABClimb230(3) - ((ABClimb230(3) - ABClimb230(4)) * Var)
            ElseIf ClimbIndex = 2 Then
                ' ClimbIndex is a Double and the literal 2 is an Integer, which is widened to 2.0
                ' for the comparison. This test is therefore the same as the ClimbIndex = 2.0 form
                ' used elsewhere, and mixing the two spellings changes nothing.
                ClimbTime = ABClimb230(4)
            ElseIf ClimbIndex > 2 And ClimbIndex < 2.5 Then
                Var = (ClimbIndex - 2) / (2.5 - 2)
                ClimbTime = ABClimb230(4) - ((ABClimb230(4) - ABClimb230(5)) * Var)
            ElseIf ClimbIndex = 2.5 Then
                ClimbTime = ABClimb230(5)
            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3 Then
                ' Example: ClimbIndex 2.75 gives Var 0.5, and 0.88 + (1.05 - 0.88) × 0.5 = 0.965.
                Var = (ClimbIndex - 2.5) / (3 - 2.5)
                ClimbTime = ABClimb230(5) - ((ABClimb230(5) - ABClimb230(6)) * Var)
            ElseIf ClimbIndex = 3 Then
                ClimbTime = ABClimb230(6)
            ElseIf ClimbIndex > 3 And ClimbIndex < 3.5 Then
                ' Example: ClimbIndex 3.2 gives Var = 0.2 / 0.5 = 0.4, and 1.05 + (1.23 - 1.05) ×
                ' 0.4 = 1.122.
                Var = (ClimbIndex - 3) / (3.5 - 3)
                ClimbTime = ABClimb230(6) - ((ABClimb230(6) - ABClimb230(7)) * Var)
            ElseIf ClimbIndex = 3.5 Then
                ClimbTime = ABClimb230(7)
            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4 Then
                Var = (ClimbIndex - 3.5) / (4 - 3.5)
                ' Example: ClimbIndex 3.9 gives Var = 0.4 / 0.5 = 0.8, and 1.23 + (1.4 - 1.23) ×
                ' 0.8 = 1.366.
                ClimbTime = ABClimb230(7) - ((ABClimb230(7) - ABClimb230(8)) * Var)
            ElseIf ClimbIndex = 4 Then
                ClimbTime = ABClimb230(8)
            ElseIf ClimbIndex > 4 And ClimbIndex < 4.5 Then
                Var = (ClimbIndex - 4) / (4.5 - 4)
                ' Example: ClimbIndex 4.2 gives Var 0.4, and 1.4 + (1.58 - 1.4) × 0.4 = 1.472.
                ClimbTime = ABClimb230(8) - ((ABClimb230(8) - ABClimb230(9)) * Var)
            ElseIf ClimbIndex = 4.5 Then
                ClimbTime = ABClimb230(9)
            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5 Then
                Var = (ClimbIndex - 4.5) / (5.0 - 4.5)
                ClimbTime = ABClimb230(9) - ((ABClimb230(9) - ABClimb230(10)) * Var)
            ElseIf ClimbIndex = 5 Then
                ClimbTime = ABClimb230(10)
            ElseIf ClimbIndex > 5 And ClimbIndex < 5.5 Then
                Var = (ClimbIndex - 5) / (5.5 - 5)
                ' In each span branch the lower element index is twice the span's lower bound, and
                ' the upper index is one more. Here 5 × 2 = 10, so the branch reads elements 10
                ' and 11. An edited branch that broke this doubling would blend the wrong rows
                ' without any error.
                ClimbTime = ABClimb230(10) - ((ABClimb230(10) - ABClimb230(11)) * Var)
            ElseIf ClimbIndex = 5.5 Then
                ClimbTime = ABClimb230(11)
            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6 Then
                Var = (ClimbIndex - 5.5) / (6 - 5.5)
                ClimbTime = ABClimb230(11) - ((ABClimb230(11) - ABClimb230(12)) * Var)
            ElseIf ClimbIndex = 6 Then
                ClimbTime = ABClimb230(12)
            ElseIf ClimbIndex > 6 And ClimbIndex < 6.5 Then
                Var = (ClimbIndex - 6) / (6.5 - 6)
                ClimbTime = ABClimb230(12) - ((ABClimb230(12) - ABClimb230(13)) * Var)
            ElseIf ClimbIndex = 6.5 Then
                ClimbTime = ABClimb230(13)
            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7 Then
                Var = (ClimbIndex - 6.5) / (7 - 6.5)
                ' Elements 13 and 14 differ by 0.15, so across this span the time rises 0.3 per
                ' unit of ClimbIndex. ClimbIndex 6.8 gives Var 0.6 and 2.25 + 0.15 × 0.6 = 2.34.
                ClimbTime = ABClimb230(13) - ((ABClimb230(13) - ABClimb230(14)) * Var)
            ElseIf ClimbIndex = 7 Then
                ClimbTime = ABClimb230(14)
            ElseIf ClimbIndex > 7 And ClimbIndex < 7.5 Then
                Var = (ClimbIndex - 7) / (7.5 - 7)
                ClimbTime = ABClimb230(14) - ((ABClimb230(14) - ABClimb230(15)) * Var)
            ElseIf ClimbIndex = 7.5 Then
                ClimbTime = ABClimb230(15)
            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8 Then
                Var = (ClimbIndex - 7.5) / (8 - 7.5)
                ' Example: ClimbIndex 7.6 gives Var = 0.1 / 0.5 = 0.2, and 2.55 + (2.7 - 2.55) ×
                ' 0.2 = 2.58.
                ClimbTime = ABClimb230(15) - ((ABClimb230(15) - ABClimb230(16)) * Var)
            ElseIf ClimbIndex = 8 Then
                ClimbTime = ABClimb230(16)
            ElseIf ClimbIndex > 8 And ClimbIndex < 8.5 Then
                Var = (ClimbIndex - 8) / (8.5 - 8)
                ClimbTime = ABClimb230(16) - ((ABClimb230(16) - ABClimb230(17)) * Var)
            ElseIf ClimbIndex = 8.5 Then
                ClimbTime = ABClimb230(17)
            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9 Then
                Var = (ClimbIndex - 8.5) / (9 - 8.5)
                ' Example: ClimbIndex 8.6 gives Var 0.2, and 2.9 + (3.1 - 2.9) × 0.2 = 2.94.
                ClimbTime = ABClimb230(17) - ((ABClimb230(17) - ABClimb230(18)) * Var)
            ElseIf ClimbIndex = 9 Then
                ClimbTime = ABClimb230(18)
            ElseIf ClimbIndex > 9 And ClimbIndex < 9.5 Then
                Var = (ClimbIndex - 9) / (9.5 - 9)
                ' Example: ClimbIndex 9.1 gives Var 0.2, and 3.1 + (3.28 - 3.1) × 0.2 = 3.136.
                ClimbTime = ABClimb230(18) - ((ABClimb230(18) - ABClimb230(19)) * Var)
            ElseIf ClimbIndex = 9.5 Then
                ClimbTime = ABClimb230(19)
            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10 Then
                Var = (ClimbIndex - 9.5) / (10 - 9.5)
                ' Example: ClimbIndex 9.75 gives Var 0.5, and 3.28 + (3.45 - 3.28) × 0.5 = 3.365.
                ClimbTime = ABClimb230(19) - ((ABClimb230(19) - ABClimb230(20)) * Var)
            ElseIf ClimbIndex = 10 Then
                ClimbTime = ABClimb230(20)
            ElseIf ClimbIndex > 10 And ClimbIndex < 10.5 Then
                Var = (ClimbIndex - 10) / (10.5 - 10)
                ' Example: ClimbIndex 10.4 gives Var = 0.4 / 0.5 = 0.8, and 3.45 + (3.6 - 3.45) ×
                ' 0.8 = 3.57.
                ClimbTime = ABClimb230(20) - ((ABClimb230(20) - ABClimb230(21)) * Var)
            ElseIf ClimbIndex = 10.5 Then
                ClimbTime = ABClimb230(21)
            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11 Then
                Var = (ClimbIndex - 10.5) / (11 - 10.5)
                ClimbTime = ABClimb230(21) - ((ABClimb230(21) - ABClimb230(22)) * Var)
            ElseIf ClimbIndex = 11 Then
                ' Element 22 is 3.75. A ClimbIndex of exactly 11 returns it without any Var
                ' arithmetic, and the spans on either side reach it only as ClimbIndex approaches
                ' 11.
                ClimbTime = ABClimb230(22)
            ElseIf ClimbIndex > 11 And ClimbIndex < 11.5 Then
                Var = (ClimbIndex - 11) / (11.5 - 11)
                ' Example: ClimbIndex 11.25 gives Var 0.5, and 3.75 + (3.93 - 3.75) × 0.5 = 3.84.
                ClimbTime = ABClimb230(22) - ((ABClimb230(22) - ABClimb230(23)) * Var)
            ElseIf ClimbIndex = 11.5 Then
                ClimbTime = ABClimb230(23)
            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12 Then
                Var = (ClimbIndex - 11.5) / (12 - 11.5)
                ' This last span ends at element 24. ClimbIndex 11.9 gives Var 0.8, and 3.93 +
                ' (4.1 - 3.93) × 0.8 = 4.066.
                ClimbTime = ABClimb230(23) - ((ABClimb230(23) - ABClimb230(24)) * Var)
            ElseIf ClimbIndex = 12 Then
                ' Row 12 is the last one. A ClimbIndex above 12 matches no branch here and leaves
                ' ClimbTime at 0.
                ClimbTime = ABClimb230(24)
            End If

        ElseIf DragIndex > 0 And DragIndex < 50 Then
            ' Frac is how far DragIndex lies from column 0 toward column 50, strictly between 0
            ' and 1 in this span. Example: DragIndex 20 gives Frac = 20 / 50 = 0.4.
            Frac = (DragIndex - 0) / 50

            ' Both columns hold 0 in row 0, so taking the lower column alone gives the same value
            ' as blending the two.
            If ClimbIndex = 0 Then
                ' Frac is set before the row tests but only the blend and Interpolate branches use
                ' it. This ClimbIndex = 0 branch ignores it, and Var is never touched anywhere in
                ' this span.
                ClimbTime = ABClimb230(0)
            ElseIf ClimbIndex > 0 And ClimbIndex < 0.5 Then
                ' This is the only case that needs blending both ways: ClimbIndex lies between
                ' rows and DragIndex lies between columns. Interpolate receives these arguments in
                ' order: the lower row's ClimbIndex, the row step 0.5, and ClimbIndex itself. Next
                ' come the lower-column and upper-column values for the row below, then the same
                ' pair for the row above, and finally Frac. Every call below keeps that pairing
                ' order, so the lower column always comes before the upper one.
                ClimbTime = Interpolate(0, 0.5, ClimbIndex, ABClimb230(0), ABClimb350(0), ABClimb230(1), ABClimb350(1), Frac)
            ElseIf ClimbIndex = 0.5 Then
                ' On an exact row only the drag direction is blended. Example: DragIndex 25 gives
                ' Frac 0.5, and at ClimbIndex 0.5 that gives 0.15 + (0.2 - 0.15) × 0.5 = 0.175.
                ClimbTime = ABClimb230(1) + ((ABClimb350(1) - ABClimb230(1)) * Frac)
            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1 Then
                ' The first argument, 0.5, is the lower row's ClimbIndex, not an array index. It
                ' only describes the rows that the four values come from, so the element pairs
                ' passed must be 1 and 2 to match it. Here the corners are 0.15 and 0.2 for row 1,
                ' and 0.3 and 0.4 for row 2.
                ClimbTime = Interpolate(0.5, 0.5, ClimbIndex, ABClimb230(1), ABClimb350(1), ABClimb230(2), ABClimb350(2), Frac)
            ElseIf ClimbIndex = 1 Then
                ClimbTime = ABClimb230(2) + ((ABClimb350(2) - ABClimb230(2)) * Frac)
            ElseIf ClimbIndex > 1 And ClimbIndex < 1.5 Then
                ' The first argument, 1, must agree with the element indices 2 and 3 by the same
                ' doubling rule as the single-column sections. Passing 1 with indices 3 and 4
                ' would describe one pair of rows while handing over the values of another.
                ClimbTime = Interpolate(1, 0.5, ClimbIndex, ABClimb230(2), ABClimb350(2), ABClimb230(3), ABClimb350(3), Frac)
            ElseIf ClimbIndex = 1.5 Then
                ClimbTime = ABClimb230(3) + ((ABClimb350(3) - ABClimb230(3)) * Frac)
            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2 Then
                ClimbTime = Interpolate(1.5, 0.5, ClimbIndex, ABClimb230(3), ABClimb350(3), ABClimb230(4), ABClimb350(4), Frac)
            ElseIf ClimbIndex = 2 Then
                ' Example: DragIndex 10 (Frac 0.2) at ClimbIndex 2 gives 0.7 + (0.8 - 0.7) × 0.2 =
                ' 0.72.
                ClimbTime = ABClimb230(4) + ((ABClimb350(4) - ABClimb230(4)) * Frac)
            ElseIf ClimbIndex > 2 And ClimbIndex < 2.5 Then
                ClimbTime = Interpolate(2, 0.5, ClimbIndex, ABClimb230(4), ABClimb350(4), ABClimb230(5), ABClimb350(5), Frac)
            ElseIf ClimbIndex = 2.5 Then
                ClimbTime = ABClimb230(5) + ((ABClimb350(5) - ABClimb230(5)) * Frac)
            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3 Then
                ' For ClimbIndex 2.6 and DragIndex 40, this call receives row 5's pair 0.88 and
                ' 0.99, row 6's pair 1.05 and 1.2, and Frac 0.8.
                ClimbTime = Interpolate(2.5, 0.5, ClimbIndex, ABClimb230(5), ABClimb350(5), ABClimb230(6), ABClimb350(6), Frac)
            ElseIf ClimbIndex = 3 Then
                ClimbTime = ABClimb230(6) + ((ABClimb350(6) - ABClimb230(6)) * Frac)
            ElseIf ClimbIndex > 3 And ClimbIndex < 3.5 Then
                ' For ClimbIndex 3.25 and DragIndex 20, the corners passed are 1.05 and 1.2 for
                ' row 6 and 1.23 and 1.36 for row 7, with Frac 0.4.
                ClimbTime = Interpolate(3, 0.5, ClimbIndex, ABClimb230(6), ABClimb350(6), ABClimb230(7), ABClimb350(7), Frac)
            ElseIf ClimbIndex = 3.5 Then
                ClimbTime = ABClimb230(7) + ((ABClimb350(7) - ABClimb230(7)) * Frac)
            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4 Then
                ClimbTime = Interpolate(3.5, 0.5, ClimbIndex, ABClimb230(7), ABClimb350(7), ABClimb230(8), ABClimb350(8), Frac)
            ElseIf ClimbIndex = 4 Then
                ClimbTime = ABClimb230(8) + ((ABClimb350(8) - ABClimb230(8)) * Frac)
            ElseIf ClimbIndex > 4 And ClimbIndex < 4.5 Then
                ' For ClimbIndex 4.3 and DragIndex 5, the call receives 1.4 and 1.6 for row 8,
                ' 1.58 and 1.74 for row 9, and Frac 0.1.
                ClimbTime = Interpolate(4, 0.5, ClimbIndex, ABClimb230(8), ABClimb350(8), ABClimb230(9), ABClimb350(9), Frac)
            ElseIf ClimbIndex = 4.5 Then
                ClimbTime = ABClimb230(9) + ((ABClimb350(9) - ABClimb230(9)) * Frac)
            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5 Then
                ClimbTime = Interpolate(4.5, 0.5, ClimbIndex, ABClimb230(9), ABClimb350(9), ABClimb230(10), ABClimb350(10), Frac)
            ElseIf ClimbIndex = 5 Then
                ' The exact-row drag blends are written as lower + (upper - lower) × Frac. That is
                ' the mirror of the A - (A - B) × Var form used in the single-column sections.
                ' Both forms give the lower column at Frac 0 and the upper column at Frac 1.
                ClimbTime = ABClimb230(10) + ((ABClimb350(10) - ABClimb230(10)) * Frac)
            ElseIf ClimbIndex > 5 And ClimbIndex < 5.5 Then
                ClimbTime = Interpolate(5, 0.5, ClimbIndex, ABClimb230(10), ABClimb350(10), ABClimb230(11), ABClimb350(11), Frac)
            ElseIf ClimbIndex = 5.5 Then
                ClimbTime = ABClimb230(11) + ((ABClimb350(11) - ABClimb230(11)) * Frac)
            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6 Then
                ClimbTime = Interpolate(5.5, 0.5, ClimbIndex, ABClimb230(11), ABClimb350(11), ABClimb230(12), ABClimb350(12), Frac)
            ElseIf ClimbIndex = 6 Then
                ' Example: DragIndex 10 (Frac 0.2) at ClimbIndex 6 gives 2.1 + (2.3 - 2.1) × 0.2 =
                ' 2.14.
                ClimbTime = ABClimb230(12) + ((ABClimb350(12) - ABClimb230(12)) * Frac)
            ElseIf ClimbIndex > 6 And ClimbIndex < 6.5 Then
                ClimbTime = Interpolate(6, 0.5, ClimbIndex, ABClimb230(12), ABClimb350(12), ABClimb230(13), ABClimb350(13), Frac)
            ElseIf ClimbIndex = 6.5 Then
                ClimbTime = ABClimb230(13) + ((ABClimb350(13) - ABClimb230(13)) * Frac)
            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7 Then
                ClimbTime = Interpolate(6.5, 0.5, ClimbIndex, ABClimb230(13), ABClimb350(13), ABClimb230(14), ABClimb350(14), Frac)
            ElseIf ClimbIndex = 7 Then
                ' Example: DragIndex 25 (Frac 0.5) at ClimbIndex 7 gives 2.4 + (2.7 - 2.4) × 0.5 =
                ' 2.55.
                ClimbTime = ABClimb230(14) + ((ABClimb350(14) - ABClimb230(14)) * Frac)
            ElseIf ClimbIndex > 7 And ClimbIndex < 7.5 Then
                ClimbTime = Interpolate(7, 0.5, ClimbIndex, ABClimb230(14), ABClimb350(14), ABClimb230(15), ABClimb350(15), Frac)
            ElseIf ClimbIndex = 7.5 Then
                ClimbTime = ABClimb230(15) + ((ABClimb350(15) - ABClimb230(15)) * Frac)
            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8 Then
                ClimbTime = Interpolate(7.5, 0.5, ClimbIndex, ABClimb230(15), ABClimb350(15), ABClimb230(16), ABClimb350(16), Frac)
            ElseIf ClimbIndex = 8 Then
                ' Example: DragIndex 30 (Frac 0.6) at ClimbIndex 8 gives 2.7 + (3.1 - 2.7) × 0.6 =
                ' 2.94.
                ClimbTime = ABClimb230(16) + ((ABClimb350(16) - ABClimb230(16)) * Frac)
            ElseIf ClimbIndex > 8 And ClimbIndex < 8.5 Then
                ClimbTime = Interpolate(8, 0.5, ClimbIndex, ABClimb230(16), ABClimb350(16), ABClimb230(17), ABClimb350(17), Frac)
            ElseIf ClimbIndex = 8.5 Then
                ClimbTime = ABClimb230(17) + ((ABClimb350(17) - ABClimb230(17)) * Frac)
            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9 Then
                ClimbTime = Interpolate(8.5, 0.5, ClimbIndex, ABClimb230(17), ABClimb350(17), ABClimb230(18), ABClimb350(18), Frac)
            ElseIf ClimbIndex = 9 Then
                ' As DragIndex rises toward 50, Frac nears 1 and this value nears ABClimb350(18),
                ' which is 3.5. The DragIndex = 50 section returns that same 3.5 at ClimbIndex 9,
                ' so on this exact row the two sections meet without a jump.
                ClimbTime = ABClimb230(18) + ((ABClimb350(18) - ABClimb230(18)) * Frac)
            ElseIf ClimbIndex > 9 And ClimbIndex < 9.5 Then
                ClimbTime = Interpolate(9, 0.5, ClimbIndex, ABClimb230(18), ABClimb350(18), ABClimb230(19), ABClimb350(19), Frac)
            ElseIf ClimbIndex = 9.5 Then
                ClimbTime = ABClimb230(19) + ((ABClimb350(19) - ABClimb230(19)) * Frac)
            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10.0 Then
                ClimbTime = Interpolate(9.5, 0.5, ClimbIndex, ABClimb230(19), ABClimb350(19), ABClimb230(20), ABClimb350(20), Frac)
            ElseIf ClimbIndex = 10 Then
                ' Example: DragIndex 45 (Frac 0.9) at ClimbIndex 10 gives 3.45 + (4 - 3.45) × 0.9
                ' = 3.945.
                ClimbTime = ABClimb230(20) + ((ABClimb350(20) - ABClimb230(20)) * Frac)
            ElseIf ClimbIndex > 10 And ClimbIndex < 10.5 Then
                ClimbTime = Interpolate(10, 0.5, ClimbIndex, ABClimb230(20), ABClimb350(20), ABClimb230(21), ABClimb350(21), Frac)
            ElseIf ClimbIndex = 10.5 Then
                ClimbTime = ABClimb230(21) + ((ABClimb350(21) - ABClimb230(21)) * Frac)
            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11.0 Then
                ' For ClimbIndex 10.8 and DragIndex 35, the corners passed are 3.6 and 4.2 for row
                ' 21, 3.75 and 4.4 for row 22, and Frac is 0.7.
                ClimbTime = Interpolate(10.5, 0.5, ClimbIndex, ABClimb230(21), ABClimb350(21), ABClimb230(22), ABClimb350(22), Frac)
            ElseIf ClimbIndex = 11 Then
                ClimbTime = ABClimb230(22) + ((ABClimb350(22) - ABClimb230(22)) * Frac)
            ElseIf ClimbIndex > 11 And ClimbIndex < 11.5 Then
                ClimbTime = Interpolate(11, 0.5, ClimbIndex, ABClimb230(22), ABClimb350(22), ABClimb230(23), ABClimb350(23), Frac)
            ElseIf ClimbIndex = 11.5 Then
                ClimbTime = ABClimb230(23) + ((ABClimb350(23) - ABClimb230(23)) * Frac)
            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12.0 Then
                ClimbTime = Interpolate(11.5, 0.5, ClimbIndex, ABClimb230(23), ABClimb350(23), ABClimb230(24), ABClimb350(24), Frac)
            ElseIf ClimbIndex = 12 Then
                ' Row 12 is the last one. A ClimbIndex above 12 leaves ClimbTime at 0 even though
                ' DragIndex is in range.
                ClimbTime = ABClimb230(24) + ((ABClimb350(24) - ABClimb230(24)) * Frac)
            End If

        ElseIf DragIndex = 50 Then
            ' Exact column 50. The row interpolation is the same as in the DragIndex 0 section,
            ' but it reads ABClimb350.
            If ClimbIndex = 0 Then
                ' Only ABClimb350 is read in this section, so DragIndex 50 needs no Frac. Frac
                ' keeps its starting value of 0 and is never consulted here.
                ClimbTime = ABClimb350(0)
            ElseIf ClimbIndex > 0 And ClimbIndex < 0.5 Then
                Var = (ClimbIndex - 0) / (0.5)
                ClimbTime = ABClimb350(0) - ((ABClimb350(0) - ABClimb350(1)) * Var)
            ElseIf ClimbIndex = 0.5 Then
                ClimbTime = ABClimb350(1)
            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1.0 Then
                Var = (ClimbIndex - 0.5) / (1 - 0.5)
                ' Example: ClimbIndex 0.6 gives Var 0.2, and 0.2 + (0.4 - 0.2) × 0.2 = 0.24.
                ClimbTime = ABClimb350(1) - ((ABClimb350(1) - ABClimb350(2)) * Var)
            ElseIf ClimbIndex = 1.0 Then
                ClimbTime = ABClimb350(2)
            ElseIf ClimbIndex > 1 And ClimbIndex < 1.5 Then
                Var = (ClimbIndex - 1) / (1.5 - 1)
                ' Example: ClimbIndex 1.1 gives Var = 0.1 / 0.5 = 0.2, and 0.4 + (0.6 - 0.4) × 0.2
                ' = 0.44.
                ClimbTime = ABClimb350(2) - ((ABClimb350(2) - ABClimb350(3)) * Var)
            ElseIf ClimbIndex = 1.5 Then
                ClimbTime = ABClimb350(3)
            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2.0 Then
                Var = (ClimbIndex - 1.5) / (2 - 1.5)
                ' Example: ClimbIndex 1.9 gives Var 0.8, and 0.6 + (0.8 - 0.6) × 0.8 = 0.76.
                ClimbTime = ABClimb350(3) - ((ABClimb350(3) - ABClimb350(4)) * Var)
            ElseIf ClimbIndex = 2 Then
                ClimbTime = ABClimb350(4)
            ElseIf ClimbIndex > 2 And ClimbIndex < 2.5 Then
                Var = (ClimbIndex - 2) / (2.5 - 2)
                ClimbTime = ABClimb350(4) - ((ABClimb350(4) - ABClimb350(5)) * Var)
            ElseIf ClimbIndex = 2.5 Then
                ClimbTime = ABClimb350(5)
            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3 Then
                Var = (ClimbIndex - 2.5) / (3 - 2.5)
                ClimbTime = ABClimb350(5) - ((ABClimb350(5) - ABClimb350(6)) * Var)
            ElseIf ClimbIndex = 3 Then
                ClimbTime = ABClimb350(6)
            ElseIf ClimbIndex > 3 And ClimbIndex < 3.5 Then
                Var = (ClimbIndex - 3) / (3.5 - 3)
                ClimbTime = ABClimb350(6) - ((ABClimb350(6) - ABClimb350(7)) * Var)
            ElseIf ClimbIndex = 3.5 Then
                ClimbTime = ABClimb350(7)
            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4 Then
                Var = (ClimbIndex - 3.5) / (4 - 3.5)
                ClimbTime = ABClimb350(7) - ((ABClimb350(7) - ABClimb350(8)) * Var)
            ElseIf ClimbIndex = 4 Then
                ClimbTime = ABClimb350(8)
            ElseIf ClimbIndex > 4 And ClimbIndex < 4.5 Then
                Var = (ClimbIndex - 4) / (4.5 - 4)
                ' Elements 8 and 9 differ by only 0.14, while elements 7 and 8 differ by 0.24. The
                ' rise per half step in this column is uneven, and the interpolation follows each
                ' neighbouring pair as given, with no smoothing across rows.
                ClimbTime = ABClimb350(8) - ((ABClimb350(8) - ABClimb350(9)) * Var)
            ElseIf ClimbIndex = 4.5 Then
                ClimbTime = ABClimb350(9)
            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5 Then
                Var = (ClimbIndex - 4.5) / (5.0 - 4.5)
                ' Example: ClimbIndex 4.7 gives Var 0.4, and 1.74 + (1.9 - 1.74) × 0.4 = 1.804.
                ClimbTime = ABClimb350(9) - ((ABClimb350(9) - ABClimb350(10)) * Var)
            ElseIf ClimbIndex = 5.0 Then
                ClimbTime = ABClimb350(10)
            ElseIf ClimbIndex > 5 And ClimbIndex < 5.5 Then
                Var = (ClimbIndex - 5) / (5.5 - 5)
                ClimbTime = ABClimb350(10) - ((ABClimb350(10) - ABClimb350(11)) * Var)
            ElseIf ClimbIndex = 5.5 Then
                ClimbTime = ABClimb350(11)
            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6 Then
                Var = (ClimbIndex - 5.5) / (6 - 5.5)
                ClimbTime = ABClimb350(11) - ((ABClimb350(11) - ABClimb350(12)) * Var)
            ElseIf ClimbIndex = 6 Then
                ClimbTime = ABClimb350(12)
            ElseIf ClimbIndex > 6 And ClimbIndex < 6.5 Then
                Var = (ClimbIndex - 6) / (6.5 - 6)
                ClimbTime = ABClimb350(12) - ((ABClimb350(12) - ABClimb350(13)) * Var)
            ElseIf ClimbIndex = 6.5 Then
                ClimbTime = ABClimb350(13)
            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7 Then
                Var = (ClimbIndex - 6.5) / (7 - 6.5)
                ' Example: ClimbIndex 6.9 gives Var 0.8, and 2.49 + (2.7 - 2.49) × 0.8 = 2.658.
                ClimbTime = ABClimb350(13) - ((ABClimb350(13) - ABClimb350(14)) * Var)
            ElseIf ClimbIndex = 7 Then
                ClimbTime = ABClimb350(14)
            ElseIf ClimbIndex > 7 And ClimbIndex < 7.5 Then
                ' Example: ClimbIndex 7.25 gives Var = 0.25 / 0.5 = 0.5, and 2.7 + (2.86 - 2.7) ×
                ' 0.5 = 2.78.
                Var = (ClimbIndex - 7) / (7.5 - 7)
                ClimbTime = ABClimb350(14) - ((ABClimb350(14) - ABClimb350(15)) * Var)
            ElseIf ClimbIndex = 7.5 Then
                ClimbTime = ABClimb350(15)
            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8 Then
                Var = (ClimbIndex - 7.5) / (8 - 7.5)
                ' Example: ClimbIndex 7.8 gives Var 0.6, and 2.86 + (3.1 - 2.86) × 0.6 = 3.004.
                ClimbTime = ABClimb350(15) - ((ABClimb350(15) - ABClimb350(16)) * Var)
            ElseIf ClimbIndex = 8 Then
                ClimbTime = ABClimb350(16)
            ElseIf ClimbIndex > 8 And ClimbIndex < 8.5 Then
                Var = (ClimbIndex - 8) / (8.5 - 8)
                ClimbTime = ABClimb350(16) - ((ABClimb350(16) - ABClimb350(17)) * Var)
            ElseIf ClimbIndex = 8.5 Then
                ClimbTime = ABClimb350(17)
            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9 Then
                Var = (ClimbIndex - 8.5) / (9 - 8.5)
                ' Example: ClimbIndex 8.8 gives Var 0.6, and 3.29 + (3.5 - 3.29) × 0.6 = 3.416.
                ClimbTime = ABClimb350(17) - ((ABClimb350(17) - ABClimb350(18)) * Var)
            ElseIf ClimbIndex = 9 Then
                ClimbTime = ABClimb350(18)
            ElseIf ClimbIndex > 9 And ClimbIndex < 9.5 Then
                Var = (ClimbIndex - 9) / (9.5 - 9)
                ClimbTime = ABClimb350(18) - ((ABClimb350(18) - ABClimb350(19)) * Var)
            ElseIf ClimbIndex = 9.5 Then
                ClimbTime = ABClimb350(19)
            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10 Then
                Var = (ClimbIndex - 9.5) / (10 - 9.5)
                ' Example: ClimbIndex 9.6 gives Var 0.2, and 3.75 + (4 - 3.75) × 0.2 = 3.8.
                ClimbTime = ABClimb350(19) - ((ABClimb350(19) - ABClimb350(20)) * Var)
            ElseIf ClimbIndex = 10 Then
                ClimbTime = ABClimb350(20)
            ElseIf ClimbIndex > 10 And ClimbIndex < 10.5 Then
                Var = (ClimbIndex - 10) / (10.5 - 10)
                ' Example: ClimbIndex 10.25 gives Var 0.5, and 4 + (4.2 - 4) × 0.5 = 4.1.
                ClimbTime = ABClimb350(20) - ((ABClimb350(20) - ABClimb350(21)) * Var)
            ElseIf ClimbIndex = 10.5 Then
                ClimbTime = ABClimb350(21)
            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11 Then
                Var = (ClimbIndex - 10.5) / (11 - 10.5)
                ClimbTime = ABClimb350(21) - ((ABClimb350(21) - ABClimb350(22)) * Var)
            ElseIf ClimbIndex = 11 Then
                ClimbTime = ABClimb350(22)
            ElseIf ClimbIndex > 11 And ClimbIndex < 11.5 Then
                Var = (ClimbIndex - 11) / (11.5 - 11)
                ClimbTime = ABClimb350(22) - ((ABClimb350(22) - ABClimb350(23)) * Var)
            ElseIf ClimbIndex = 11.5 Then
                ClimbTime = ABClimb350(23)
            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12 Then
                Var = (ClimbIndex - 11.5) / (12 - 11.5)
                ClimbTime = ABClimb350(23) - ((ABClimb350(23) - ABClimb350(24)) * Var)
            ElseIf ClimbIndex = 12 Then
                ' ClimbIndex 12 reads 4.9 here. On that exact row, the 0 to 50 span approaches 4.9
                ' as DragIndex nears 50, and the 50 to 100 span starts from it just above 50.
                ClimbTime = ABClimb350(24)
            End If

        ElseIf DragIndex > 50 And DragIndex < 100 Then
            ' Frac measures from column 50 toward column 100. Example: DragIndex 70 gives Frac =
            ' 20 / 50 = 0.4.
            Frac = (DragIndex - 50) / 50

            ' Row 0 is 0 in both ABClimb350 and ABClimb600, so no drag blending is needed.
            If ClimbIndex = 0 Then
                ClimbTime = ABClimb350(0)
            ElseIf ClimbIndex > 0 And ClimbIndex < 0.5 Then
                ' For DragIndex 60 (Frac 0.2), this call receives 0 and 0 for row 0, 0.2 and 0.25
                ' for row 1, with 0 as the lower row's ClimbIndex.
                ClimbTime = Interpolate(0, 0.5, ClimbIndex, ABClimb350(0), ABClimb600(0), ABClimb350(1), ABClimb600(1), Frac)
            ElseIf ClimbIndex = 0.5 Then
                ClimbTime = ABClimb350(1) + ((ABClimb600(1) - ABClimb350(1)) * Frac)
            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1 Then
                ClimbTime = Interpolate(0.5, 0.5, ClimbIndex, ABClimb350(1), ABClimb600(1), ABClimb350(2), ABClimb600(2), Frac)
            ElseIf ClimbIndex = 1 Then
                ClimbTime = ABClimb350(2) + ((ABClimb600(2) - ABClimb350(2)) * Frac)
            ElseIf ClimbIndex > 1 And ClimbIndex < 1.5 Then
                ClimbTime = Interpolate(1, 0.5, ClimbIndex, ABClimb350(2), ABClimb600(2), ABClimb350(3), ABClimb600(3), Frac)
            ElseIf ClimbIndex = 1.5 Then
                ClimbTime = ABClimb350(3) + ((ABClimb600(3) - ABClimb350(3)) * Frac)
            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2 Then
                ' For ClimbIndex 1.75 and DragIndex 80, the corners passed are 0.6 and 0.7 for row
                ' 3, 0.8 and 0.9 for row 4, with Frac 0.6.
                ClimbTime = Interpolate(1.5, 0.5, ClimbIndex, ABClimb350(3), ABClimb600(3), ABClimb350(4), ABClimb600(4), Frac)
            ElseIf ClimbIndex = 2 Then
                ' Example: DragIndex 70 (Frac 0.4) at ClimbIndex 2 gives 0.8 + (0.9 - 0.8) × 0.4 =
                ' 0.84.
                ClimbTime = ABClimb350(4) + ((ABClimb600(4) - ABClimb350(4)) * Frac)
            ElseIf ClimbIndex > 2 And ClimbIndex < 2.5 Then
                ClimbTime = Interpolate(2, 0.5, ClimbIndex, ABClimb350(4), ABClimb600(4), ABClimb350(5), ABClimb600(5), Frac)
            ElseIf ClimbIndex = 2.5 Then
                ClimbTime = ABClimb350(5) + ((ABClimb600(5) - ABClimb350(5)) * Frac)
            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3 Then
                ClimbTime = Interpolate(2.5, 0.5, ClimbIndex, ABClimb350(5), ABClimb600(5), ABClimb350(6), ABClimb600(6), Frac)
            ElseIf ClimbIndex = 3 Then
                ' Example: DragIndex 90 (Frac 0.8) at ClimbIndex 3 gives 1.2 + (1.3 - 1.2) × 0.8 =
                ' 1.28.
                ClimbTime = ABClimb350(6) + ((ABClimb600(6) - ABClimb350(6)) * Frac)
            ElseIf ClimbIndex > 3 And ClimbIndex < 3.5 Then
                ClimbTime = Interpolate(3, 0.5, ClimbIndex, ABClimb350(6), ABClimb600(6), ABClimb350(7), ABClimb600(7), Frac)
            ElseIf ClimbIndex = 3.5 Then
                ClimbTime = ABClimb350(7) + ((ABClimb600(7) - ABClimb350(7)) * Frac)
            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4 Then
                ClimbTime = Interpolate(3.5, 0.5, ClimbIndex, ABClimb350(7), ABClimb600(7), ABClimb350(8), ABClimb600(8), Frac)
            ElseIf ClimbIndex = 4 Then
                ' Example: DragIndex 60 (Frac 0.2) at ClimbIndex 4 gives 1.6 + (1.7 - 1.6) × 0.2 =
                ' 1.62.
                ClimbTime = ABClimb350(8) + ((ABClimb600(8) - ABClimb350(8)) * Frac)
            ElseIf ClimbIndex > 4 And ClimbIndex < 4.5 Then
                ClimbTime = Interpolate(4, 0.5, ClimbIndex, ABClimb350(8), ABClimb600(8), ABClimb350(9), ABClimb600(9), Frac)
            ElseIf ClimbIndex = 4.5 Then
                ClimbTime = ABClimb350(9) + ((ABClimb600(9) - ABClimb350(9)) * Frac)
            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5 Then
                ClimbTime = Interpolate(4.5, 0.5, ClimbIndex, ABClimb350(9), ABClimb600(9), ABClimb350(10), ABClimb600(10), Frac)
            ElseIf ClimbIndex = 5 Then
                ' Example: DragIndex 75 (Frac 0.5) at ClimbIndex 5 gives 1.9 + (2.1 - 1.9) × 0.5 =
                ' 2.0.
                ClimbTime = ABClimb350(10) + ((ABClimb600(10) - ABClimb350(10)) * Frac)
            ElseIf ClimbIndex > 5 And ClimbIndex < 5.5 Then
                ClimbTime = Interpolate(5, 0.5, ClimbIndex, ABClimb350(10), ABClimb600(10), ABClimb350(11), ABClimb600(11), Frac)
            ElseIf ClimbIndex = 5.5 Then
                ClimbTime = ABClimb350(11) + ((ABClimb600(11) - ABClimb350(11)) * Frac)
            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6 Then
                ClimbTime = Interpolate(5.5, 0.5, ClimbIndex, ABClimb350(11), ABClimb600(11), ABClimb350(12), ABClimb600(12), Frac)
            ElseIf ClimbIndex = 6 Then
                ' Example: DragIndex 85 (Frac 0.7) at ClimbIndex 6 gives 2.3 + (2.5 - 2.3) × 0.7 =
                ' 2.44.
                ClimbTime = ABClimb350(12) + ((ABClimb600(12) - ABClimb350(12)) * Frac)
            ElseIf ClimbIndex > 6 And ClimbIndex < 6.5 Then
                ClimbTime = Interpolate(6, 0.5, ClimbIndex, ABClimb350(12), ABClimb600(12), ABClimb350(13), ABClimb600(13), Frac)
            ElseIf ClimbIndex = 6.5 Then
                ClimbTime = ABClimb350(13) + ((ABClimb600(13) - ABClimb350(13)) * Frac)
            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7 Then
                ClimbTime = Interpolate(6.5, 0.5, ClimbIndex, ABClimb350(13), ABClimb600(13), ABClimb350(14), ABClimb600(14), Frac)
            ElseIf ClimbIndex = 7 Then
                ClimbTime = ABClimb350(14) + ((ABClimb600(14) - ABClimb350(14)) * Frac)
            ElseIf ClimbIndex > 7 And ClimbIndex < 7.5 Then
                ' For ClimbIndex 7.2 and DragIndex 60, this call receives 2.7 and 2.95 for row 14,
                ' 2.86 and 3.18 for row 15, and Frac 0.2.
                ClimbTime = Interpolate(7, 0.5, ClimbIndex, ABClimb350(14), ABClimb600(14), ABClimb350(15), ABClimb600(15), Frac)
            ElseIf ClimbIndex = 7.5 Then
                ClimbTime = ABClimb350(15) + ((ABClimb600(15) - ABClimb350(15)) * Frac)
            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8 Then
                ClimbTime = Interpolate(7.5, 0.5, ClimbIndex, ABClimb350(15), ABClimb600(15), ABClimb350(16), ABClimb600(16), Frac)
            ElseIf ClimbIndex = 8 Then
                ClimbTime = ABClimb350(16) + ((ABClimb600(16) - ABClimb350(16)) * Frac)
            ElseIf ClimbIndex > 8 And ClimbIndex < 8.5 Then
                ClimbTime = Interpolate(8, 0.5, ClimbIndex, ABClimb350(16), ABClimb600(16), ABClimb350(17), ABClimb600(17), Frac)
            ElseIf ClimbIndex = 8.5 Then
                ' Example: DragIndex 65 (Frac 0.3) at ClimbIndex 8.5 gives 3.29 + (3.68 - 3.29) ×
                ' 0.3 = 3.407.
                ClimbTime = ABClimb350(17) + ((ABClimb600(17) - ABClimb350(17)) * Frac)
            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9 Then
                ClimbTime = Interpolate(8.5, 0.5, ClimbIndex, ABClimb350(17), ABClimb600(17), ABClimb350(18), ABClimb600(18), Frac)
            ElseIf ClimbIndex = 9 Then
                ClimbTime = ABClimb350(18) + ((ABClimb600(18) - ABClimb350(18)) * Frac)
            ElseIf ClimbIndex > 9 And ClimbIndex < 9.5 Then
                ClimbTime = Interpolate(9, 0.5, ClimbIndex, ABClimb350(18), ABClimb600(18), ABClimb350(19), ABClimb600(19), Frac)
            ElseIf ClimbIndex = 9.5 Then
                ClimbTime = ABClimb350(19) + ((ABClimb600(19) - ABClimb350(19)) * Frac)
            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10 Then
                ClimbTime = Interpolate(9.5, 0.5, ClimbIndex, ABClimb350(19), ABClimb600(19), ABClimb350(20), ABClimb600(20), Frac)
            ElseIf ClimbIndex = 10 Then
                ' Example: DragIndex 75 (Frac 0.5) at ClimbIndex 10 gives 4 + (4.5 - 4) × 0.5 =
                ' 4.25, the same midway value the table note for element 20 of ABClimb600 traces.
                ClimbTime = ABClimb350(20) + ((ABClimb600(20) - ABClimb350(20)) * Frac)
            ElseIf ClimbIndex > 10 And ClimbIndex < 10.5 Then
                ClimbTime = Interpolate(10, 0.5, ClimbIndex, ABClimb350(20), ABClimb600(20), ABClimb350(21), ABClimb600(21), Frac)
            ElseIf ClimbIndex = 10.5 Then
                ClimbTime = ABClimb350(21) + ((ABClimb600(21) - ABClimb350(21)) * Frac)
            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11 Then
                ClimbTime = Interpolate(10.5, 0.5, ClimbIndex, ABClimb350(21), ABClimb600(21), ABClimb350(22), ABClimb600(22), Frac)
            ElseIf ClimbIndex = 11 Then
                ' Example: DragIndex 95 (Frac 0.9) at ClimbIndex 11 gives 4.4 + (5.1 - 4.4) × 0.9
                ' = 5.03.
                ClimbTime = ABClimb350(22) + ((ABClimb600(22) - ABClimb350(22)) * Frac)
            ElseIf ClimbIndex > 11 And ClimbIndex < 11.5 Then
                ClimbTime = Interpolate(11, 0.5, ClimbIndex, ABClimb350(22), ABClimb600(22), ABClimb350(23), ABClimb600(23), Frac)
            ElseIf ClimbIndex = 11.5 Then
                ClimbTime = ABClimb350(23) + ((ABClimb600(23) - ABClimb350(23)) * Frac)
            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12 Then
                ClimbTime = Interpolate(11.5, 0.5, ClimbIndex, ABClimb350(23), ABClimb600(23), ABClimb350(24), ABClimb600(24), Frac)
            ElseIf ClimbIndex = 12 Then
                ' Example: DragIndex 55 (Frac 0.1) at ClimbIndex 12 gives 4.9 + (5.6 - 4.9) × 0.1
                ' = 4.97.
                ClimbTime = ABClimb350(24) + ((ABClimb600(24) - ABClimb350(24)) * Frac)
            End If

        ElseIf DragIndex = 100 Then
            ' Exact column 100. Only rows are interpolated, within ABClimb600.
            If ClimbIndex = 0 Then
                ' Only ABClimb600 is read here. A DragIndex that only rounds to 100, such as
                ' 99.99999, falls into the 50 to 100 span instead. There its Frac is just under 1,
                ' and on exact rows that gives almost the value this section returns.
                ClimbTime = ABClimb600(0)
            ElseIf ClimbIndex > 0 And ClimbIndex < 0.5 Then
                Var = (ClimbIndex - 0) / (0.5)
                ClimbTime = ABClimb600(0) - ((ABClimb600(0) - ABClimb600(1)) * Var)
            ElseIf ClimbIndex = 0.5 Then
                ClimbTime = ABClimb600(1)
            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1.0 Then
                Var = (ClimbIndex - 0.5) / (1 - 0.5)
                ClimbTime = ABClimb600(1) - ((ABClimb600(1) - ABClimb600(2)) * Var)
            ElseIf ClimbIndex = 1 Then
                ClimbTime = ABClimb600(2)
            ElseIf ClimbIndex > 1 And ClimbIndex < 1.5 Then
                Var = (ClimbIndex - 1) / (1.5 - 1)
                ' Example: ClimbIndex 1.25 gives Var 0.5, and 0.5 + (0.7 - 0.5) × 0.5 = 0.6.
                ClimbTime = ABClimb600(2) - ((ABClimb600(2) - ABClimb600(3)) * Var)
            ElseIf ClimbIndex = 1.5 Then
                ClimbTime = ABClimb600(3)
            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2 Then
                Var = (ClimbIndex - 1.5) / (2 - 1.5)
                ClimbTime = ABClimb600(3) - ((ABClimb600(3) - ABClimb600(4)) * Var)
            ElseIf ClimbIndex = 2 Then
                ClimbTime = ABClimb600(4)
            ElseIf ClimbIndex > 2 And ClimbIndex < 2.5 Then
                Var = (ClimbIndex - 2) / (2.5 - 2)
                ' Example: ClimbIndex 2.4 gives Var 0.8, and 0.9 + (1.1 - 0.9) × 0.8 = 1.06.
                ClimbTime = ABClimb600(4) - ((ABClimb600(4) - ABClimb600(5)) * Var)
            ElseIf ClimbIndex = 2.5 Then
                ClimbTime = ABClimb600(5)
            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3 Then
                Var = (ClimbIndex - 2.5) / (3 - 2.5)
                ClimbTime = ABClimb600(5) - ((ABClimb600(5) - ABClimb600(6)) * Var)
            ElseIf ClimbIndex = 3 Then
                ClimbTime = ABClimb600(6)
            ElseIf ClimbIndex > 3 And ClimbIndex < 3.5 Then
                Var = (ClimbIndex - 3) / (3.5 - 3)
                ClimbTime = ABClimb600(6) - ((ABClimb600(6) - ABClimb600(7)) * Var)
            ElseIf ClimbIndex = 3.5 Then
                ClimbTime = ABClimb600(7)
            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4 Then
                Var = (ClimbIndex - 3.5) / (4 - 3.5)
                ClimbTime = ABClimb600(7) - ((ABClimb600(7) - ABClimb600(8)) * Var)
            ElseIf ClimbIndex = 4 Then
                ClimbTime = ABClimb600(8)
            ElseIf ClimbIndex > 4 And ClimbIndex < 4.5 Then
                Var = (ClimbIndex - 4) / (4.5 - 4)
                ClimbTime = ABClimb600(8) - ((ABClimb600(8) - ABClimb600(9)) * Var)
            ElseIf ClimbIndex = 4.5 Then
                ClimbTime = ABClimb600(9)
            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5 Then
                Var = (ClimbIndex - 4.5) / (5 - 4.5)
                ' Example: ClimbIndex 4.6 gives Var = 0.1 / 0.5 = 0.2, and 1.9 + (2.1 - 1.9) × 0.2
                ' = 1.94.
                ClimbTime = ABClimb600(9) - ((ABClimb600(9) - ABClimb600(10)) * Var)
            ElseIf ClimbIndex = 5 Then
                ClimbTime = ABClimb600(10)
            ElseIf ClimbIndex > 5 And ClimbIndex < 5.5 Then
                Var = (ClimbIndex - 5) / (5.5 - 5)
                ClimbTime = ABClimb600(10) - ((ABClimb600(10) - ABClimb600(11)) * Var)
            ElseIf ClimbIndex = 5.5 Then
                ClimbTime = ABClimb600(11)
            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6 Then
                Var = (ClimbIndex - 5.5) / (6 - 5.5)
                ClimbTime = ABClimb600(11) - ((ABClimb600(11) - ABClimb600(12)) * Var)
            ElseIf ClimbIndex = 6 Then
                ClimbTime = ABClimb600(12)
            ElseIf ClimbIndex > 6 And ClimbIndex < 6.5 Then
                Var = (ClimbIndex - 6) / (6.5 - 6)
                ' Example: ClimbIndex 6.1 gives Var 0.2, and 2.5 + (2.73 - 2.5) × 0.2 = 2.546.
                ClimbTime = ABClimb600(12) - ((ABClimb600(12) - ABClimb600(13)) * Var)
            ElseIf ClimbIndex = 6.5 Then
                ClimbTime = ABClimb600(13)
            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7 Then
                Var = (ClimbIndex - 6.5) / (7 - 6.5)
                ClimbTime = ABClimb600(13) - ((ABClimb600(13) - ABClimb600(14)) * Var)
            ElseIf ClimbIndex = 7 Then
                ClimbTime = ABClimb600(14)
            ElseIf ClimbIndex > 7 And ClimbIndex < 7.5 Then
                Var = (ClimbIndex - 7) / (7.5 - 7)
                ClimbTime = ABClimb600(14) - ((ABClimb600(14) - ABClimb600(15)) * Var)
            ElseIf ClimbIndex = 7.5 Then
                ClimbTime = ABClimb600(15)
            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8 Then
                Var = (ClimbIndex - 7.5) / (8 - 7.5)
                ' Example: ClimbIndex 7.7 gives Var 0.4, and 3.18 + (3.4 - 3.18) × 0.4 = 3.268.
                ClimbTime = ABClimb600(15) - ((ABClimb600(15) - ABClimb600(16)) * Var)
            ElseIf ClimbIndex = 8 Then
                ClimbTime = ABClimb600(16)
            ElseIf ClimbIndex > 8 And ClimbIndex < 8.5 Then
                Var = (ClimbIndex - 8) / (8.5 - 8)
                ClimbTime = ABClimb600(16) - ((ABClimb600(16) - ABClimb600(17)) * Var)
            ElseIf ClimbIndex = 8.5 Then
                ClimbTime = ABClimb600(17)
            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9 Then
                Var = (ClimbIndex - 8.5) / (9 - 8.5)
                ClimbTime = ABClimb600(17) - ((ABClimb600(17) - ABClimb600(18)) * Var)
            ElseIf ClimbIndex = 9 Then
                ClimbTime = ABClimb600(18)
            ElseIf ClimbIndex > 9 And ClimbIndex < 9.5 Then
                Var = (ClimbIndex - 9) / (9.5 - 9)
                ' Example: ClimbIndex 9.4 gives Var = 0.4 / 0.5 = 0.8, and 3.95 + (4.23 - 3.95) ×
                ' 0.8 = 4.174.
                ClimbTime = ABClimb600(18) - ((ABClimb600(18) - ABClimb600(19)) * Var)
            ElseIf ClimbIndex = 9.5 Then
                ClimbTime = ABClimb600(19)
            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10 Then
                Var = (ClimbIndex - 9.5) / (10 - 9.5)
                ClimbTime = ABClimb600(19) - ((ABClimb600(19) - ABClimb600(20)) * Var)
            ElseIf ClimbIndex = 10 Then
                ClimbTime = ABClimb600(20)
            ElseIf ClimbIndex > 10 And ClimbIndex < 10.5 Then
                Var = (ClimbIndex - 10) / (10.5 - 10)
                ClimbTime = ABClimb600(20) - ((ABClimb600(20) - ABClimb600(21)) * Var)
            ElseIf ClimbIndex = 10.5 Then
                ClimbTime = ABClimb600(21)
            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11 Then
                Var = (ClimbIndex - 10.5) / (11 - 10.5)
                ' Example: ClimbIndex 10.9 gives Var 0.8, and 4.8 + (5.1 - 4.8) × 0.8 = 5.04.
                ClimbTime = ABClimb600(21) - ((ABClimb600(21) - ABClimb600(22)) * Var)
            ElseIf ClimbIndex = 11 Then
                ClimbTime = ABClimb600(22)
            ElseIf ClimbIndex > 11 And ClimbIndex < 11.5 Then
                Var = (ClimbIndex - 11) / (11.5 - 11)
                ClimbTime = ABClimb600(22) - ((ABClimb600(22) - ABClimb600(23)) * Var)
            ElseIf ClimbIndex = 11.5 Then
                ClimbTime = ABClimb600(23)
            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12 Then
                Var = (ClimbIndex - 11.5) / (12 - 11.5)
                ' Example: ClimbIndex 11.75 gives Var 0.5, and 5.35 + (5.6 - 5.35) × 0.5 = 5.475.
                ClimbTime = ABClimb600(23) - ((ABClimb600(23) - ABClimb600(24)) * Var)
            ElseIf ClimbIndex = 12 Then
                ClimbTime = ABClimb600(24)
            End If

        ElseIf DragIndex > 100 And DragIndex < 150 Then
            ' Frac measures from column 100 toward column 150. Example: DragIndex 130 gives Frac =
            ' 30 / 50 = 0.6.
            Frac = (DragIndex - 100) / 50

            ' Row 0 is 0 in both ABClimb600 and ABClimb1000, so the lower column's value stands.
            If ClimbIndex = 0 Then
                ClimbTime = ABClimb600(0)
            ElseIf ClimbIndex > 0 And ClimbIndex < 0.5 Then
                ClimbTime = Interpolate(0, 0.5, ClimbIndex, ABClimb600(0), ABClimb1000(0), ABClimb600(1), ABClimb1000(1), Frac)
            ElseIf ClimbIndex = 0.5 Then
                ' Example: DragIndex 120 (Frac 0.4) at ClimbIndex 0.5 gives 0.25 + (0.28 - 0.25) ×
                ' 0.4 = 0.262.
                ClimbTime = ABClimb600(1) + ((ABClimb1000(1) - ABClimb600(1)) * Frac)
            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1 Then
                ClimbTime = Interpolate(0.5, 0.5, ClimbIndex, ABClimb600(1), ABClimb1000(1), ABClimb600(2), ABClimb1000(2), Frac)
            ElseIf ClimbIndex = 1 Then
                ClimbTime = ABClimb600(2) + ((ABClimb1000(2) - ABClimb600(2)) * Frac)
            ElseIf ClimbIndex > 1 And ClimbIndex < 1.5 Then
                ClimbTime = Interpolate(1, 0.5, ClimbIndex, ABClimb600(2), ABClimb1000(2), ABClimb600(3), ABClimb1000(3), Frac)
            ElseIf ClimbIndex = 1.5 Then
                ClimbTime = ABClimb600(3) + ((ABClimb1000(3) - ABClimb600(3)) * Frac)
            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2 Then
                ClimbTime = Interpolate(1.5, 0.5, ClimbIndex, ABClimb600(3), ABClimb1000(3), ABClimb600(4), ABClimb1000(4), Frac)
            ElseIf ClimbIndex = 2 Then
                ' Example: DragIndex 105 (Frac 0.1) at ClimbIndex 2 gives 0.9 + (1.1 - 0.9) × 0.1
                ' = 0.92.
                ClimbTime = ABClimb600(4) + ((ABClimb1000(4) - ABClimb600(4)) * Frac)
            ElseIf ClimbIndex > 2 And ClimbIndex < 2.5 Then
                ClimbTime = Interpolate(2, 0.5, ClimbIndex, ABClimb600(4), ABClimb1000(4), ABClimb600(5), ABClimb1000(5), Frac)
            ElseIf ClimbIndex = 2.5 Then
                ClimbTime = ABClimb600(5) + ((ABClimb1000(5) - ABClimb600(5)) * Frac)
            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3 Then
                ClimbTime = Interpolate(2.5, 0.5, ClimbIndex, ABClimb600(5), ABClimb1000(5), ABClimb600(6), ABClimb1000(6), Frac)
            ElseIf ClimbIndex = 3 Then
                ' Example: DragIndex 140 (Frac 0.8) at ClimbIndex 3 gives 1.3 + (1.5 - 1.3) × 0.8
                ' = 1.46.
                ClimbTime = ABClimb600(6) + ((ABClimb1000(6) - ABClimb600(6)) * Frac)
            ElseIf ClimbIndex > 3 And ClimbIndex < 3.5 Then
                ClimbTime = Interpolate(3, 0.5, ClimbIndex, ABClimb600(6), ABClimb1000(6), ABClimb600(7), ABClimb1000(7), Frac)
            ElseIf ClimbIndex = 3.5 Then
                ClimbTime = ABClimb600(7) + ((ABClimb1000(7) - ABClimb600(7)) * Frac)
            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4 Then
                ClimbTime = Interpolate(3.5, 0.5, ClimbIndex, ABClimb600(7), ABClimb1000(7), ABClimb600(8), ABClimb1000(8), Frac)
            ElseIf ClimbIndex = 4 Then
                ClimbTime = ABClimb600(8) + ((ABClimb1000(8) - ABClimb600(8)) * Frac)
            ElseIf ClimbIndex > 4 And ClimbIndex < 4.5 Then
                ClimbTime = Interpolate(4, 0.5, ClimbIndex, ABClimb600(8), ABClimb1000(8), ABClimb600(9), ABClimb1000(9), Frac)
            ElseIf ClimbIndex = 4.5 Then
                ' Example: DragIndex 145 (Frac 0.9) at ClimbIndex 4.5 gives 1.9 + (2.18 - 1.9) ×
                ' 0.9 = 2.152.
                ClimbTime = ABClimb600(9) + ((ABClimb1000(9) - ABClimb600(9)) * Frac)
            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5 Then
                ClimbTime = Interpolate(4.5, 0.5, ClimbIndex, ABClimb600(9), ABClimb1000(9), ABClimb600(10), ABClimb1000(10), Frac)
            ElseIf ClimbIndex = 5 Then
                ' Example: DragIndex 130 (Frac 0.6) at ClimbIndex 5 gives 2.1 + (2.4 - 2.1) × 0.6
                ' = 2.28.
                ClimbTime = ABClimb600(10) + ((ABClimb1000(10) - ABClimb600(10)) * Frac)
            ElseIf ClimbIndex > 5 And ClimbIndex < 5.5 Then
                ClimbTime = Interpolate(5, 0.5, ClimbIndex, ABClimb600(10), ABClimb1000(10), ABClimb600(11), ABClimb1000(11), Frac)
            ElseIf ClimbIndex = 5.5 Then
                ClimbTime = ABClimb600(11) + ((ABClimb1000(11) - ABClimb600(11)) * Frac)
            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6 Then
                ClimbTime = Interpolate(5.5, 0.5, ClimbIndex, ABClimb600(11), ABClimb1000(11), ABClimb600(12), ABClimb1000(12), Frac)
            ElseIf ClimbIndex = 6 Then
                ClimbTime = ABClimb600(12) + ((ABClimb1000(12) - ABClimb600(12)) * Frac)
            ElseIf ClimbIndex > 6 And ClimbIndex < 6.5 Then
                ClimbTime = Interpolate(6, 0.5, ClimbIndex, ABClimb600(12), ABClimb1000(12), ABClimb600(13), ABClimb1000(13), Frac)
            ElseIf ClimbIndex = 6.5 Then
                ClimbTime = ABClimb600(13) + ((ABClimb1000(13) - ABClimb600(13)) * Frac)
            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7 Then
                ClimbTime = Interpolate(6.5, 0.5, ClimbIndex, ABClimb600(13), ABClimb1000(13), ABClimb600(14), ABClimb1000(14), Frac)
            ElseIf ClimbIndex = 7 Then
                ClimbTime = ABClimb600(14) + ((ABClimb1000(14) - ABClimb600(14)) * Frac)
            ElseIf ClimbIndex > 7 And ClimbIndex < 7.5 Then
                ' For ClimbIndex 7.3 and DragIndex 125, the corners passed are 2.95 and 3.4 for
                ' row 14, 3.18 and 3.66 for row 15, with Frac 0.5.
                ClimbTime = Interpolate(7, 0.5, ClimbIndex, ABClimb600(14), ABClimb1000(14), ABClimb600(15), ABClimb1000(15), Frac)
            ElseIf ClimbIndex = 7.5 Then
                ClimbTime = ABClimb600(15) + ((ABClimb1000(15) - ABClimb600(15)) * Frac)
            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8 Then
                ClimbTime = Interpolate(7.5, 0.5, ClimbIndex, ABClimb600(15), ABClimb1000(15), ABClimb600(16), ABClimb1000(16), Frac)
            ElseIf ClimbIndex = 8 Then
                ' Example: DragIndex 125 (Frac 0.5) at ClimbIndex 8 gives 3.4 + (4 - 3.4) × 0.5 =
                ' 3.7.
                ClimbTime = ABClimb600(16) + ((ABClimb1000(16) - ABClimb600(16)) * Frac)
            ElseIf ClimbIndex > 8 And ClimbIndex < 8.5 Then
                ClimbTime = Interpolate(8, 0.5, ClimbIndex, ABClimb600(16), ABClimb1000(16), ABClimb600(17), ABClimb1000(17), Frac)
            ElseIf ClimbIndex = 8.5 Then
                ClimbTime = ABClimb600(17) + ((ABClimb1000(17) - ABClimb600(17)) * Frac)
            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9 Then
                ClimbTime = Interpolate(8.5, 0.5, ClimbIndex, ABClimb600(17), ABClimb1000(17), ABClimb600(18), ABClimb1000(18), Frac)
            ElseIf ClimbIndex = 9 Then
                ClimbTime = ABClimb600(18) + ((ABClimb1000(18) - ABClimb600(18)) * Frac)
            ElseIf ClimbIndex > 9 And ClimbIndex < 9.5 Then
                ClimbTime = Interpolate(9, 0.5, ClimbIndex, ABClimb600(18), ABClimb1000(18), ABClimb600(19), ABClimb1000(19), Frac)
            ElseIf ClimbIndex = 9.5 Then
                ClimbTime = ABClimb600(19) + ((ABClimb1000(19) - ABClimb600(19)) * Frac)
            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10.0 Then
                ClimbTime = Interpolate(9.5, 0.5, ClimbIndex, ABClimb600(19), ABClimb1000(19), ABClimb600(20), ABClimb1000(20), Frac)
            ElseIf ClimbIndex = 10 Then
                ' Example: DragIndex 110 (Frac 0.2) at ClimbIndex 10 gives 4.5 + (5.5 - 4.5) × 0.2
                ' = 4.7.
                ClimbTime = ABClimb600(20) + ((ABClimb1000(20) - ABClimb600(20)) * Frac)
            ElseIf ClimbIndex > 10 And ClimbIndex < 10.5 Then
                ClimbTime = Interpolate(10, 0.5, ClimbIndex, ABClimb600(20), ABClimb1000(20), ABClimb600(21), ABClimb1000(21), Frac)
            ElseIf ClimbIndex = 10.5 Then
                ClimbTime = ABClimb600(21) + ((ABClimb1000(21) - ABClimb600(21)) * Frac)
            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11.0 Then
                ' For ClimbIndex 10.6 and DragIndex 115, this call receives 4.8 and 5.9 for row
                ' 21, 5.1 and 6.4 for row 22, and Frac 0.3.
                ClimbTime = Interpolate(10.5, 0.5, ClimbIndex, ABClimb600(21), ABClimb1000(21), ABClimb600(22), ABClimb1000(22), Frac)
            ElseIf ClimbIndex = 11 Then
                ClimbTime = ABClimb600(22) + ((ABClimb1000(22) - ABClimb600(22)) * Frac)
            ElseIf ClimbIndex > 11 And ClimbIndex < 11.5 Then
                ClimbTime = Interpolate(11, 0.5, ClimbIndex, ABClimb600(22), ABClimb1000(22), ABClimb600(23), ABClimb1000(23), Frac)
            ElseIf ClimbIndex = 11.5 Then
                ClimbTime = ABClimb600(23) + ((ABClimb1000(23) - ABClimb600(23)) * Frac)
            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12.0 Then
                ClimbTime = Interpolate(11.5, 0.5, ClimbIndex, ABClimb600(23), ABClimb1000(23), ABClimb600(24), ABClimb1000(24), Frac)
            ElseIf ClimbIndex = 12 Then
                ' Example: DragIndex 110 (Frac 0.2) at ClimbIndex 12 gives 5.6 + (7.5 - 5.6) × 0.2
                ' = 5.98. The gap of 1.9 between these two columns is the widest on this row among
                ' the 50-wide spans.
                ClimbTime = ABClimb600(24) + ((ABClimb1000(24) - ABClimb600(24)) * Frac)
            End If
        ElseIf DragIndex = 150 Then
            ' Exact column 150. Only rows are interpolated, within ABClimb1000.
            If ClimbIndex = 0 Then
                ' Frac plays no part at DragIndex 150; only ABClimb1000 is read. Just below and
                ' just above 150, Frac nears 1 and 0 respectively, so on exact rows both
                ' neighbouring spans approach the values read here.
                ClimbTime = ABClimb1000(0)
            ElseIf ClimbIndex > 0 And ClimbIndex < 0.5 Then
                Var = (ClimbIndex - 0) / (0.5)
                ClimbTime = ABClimb1000(0) - ((ABClimb1000(0) - ABClimb1000(1)) * Var)
            ElseIf ClimbIndex = 0.5 Then
                ClimbTime = ABClimb1000(1)
            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1.0 Then
                Var = (ClimbIndex - 0.5) / (1 - 0.5)
                ClimbTime = ABClimb1000(1) - ((ABClimb1000(1) - ABClimb1000(2)) * Var)
            ElseIf ClimbIndex = 1 Then
                ClimbTime = ABClimb1000(2)
            ElseIf ClimbIndex > 1 And ClimbIndex < 1.5 Then
                Var = (ClimbIndex - 1) / (1.5 - 1)
                ' Example: ClimbIndex 1.2 gives Var 0.4, and 0.6 + (0.8 - 0.6) × 0.4 = 0.68.
                ClimbTime = ABClimb1000(2) - ((ABClimb1000(2) - ABClimb1000(3)) * Var)
            ElseIf ClimbIndex = 1.5 Then
                ClimbTime = ABClimb1000(3)
            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2 Then
                Var = (ClimbIndex - 1.5) / (2 - 1.5)
                ClimbTime = ABClimb1000(3) - ((ABClimb1000(3) - ABClimb1000(4)) * Var)
            ElseIf ClimbIndex = 2 Then
                ClimbTime = ABClimb1000(4)
            ElseIf ClimbIndex > 2 And ClimbIndex < 2.5 Then
                Var = (ClimbIndex - 2) / (2.5 - 2)
                ClimbTime = ABClimb1000(4) - ((ABClimb1000(4) - ABClimb1000(5)) * Var)
            ElseIf ClimbIndex = 2.5 Then
                ClimbTime = ABClimb1000(5)
            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3 Then
                Var = (ClimbIndex - 2.5) / (3 - 2.5)
                ' Example: ClimbIndex 2.7 gives Var 0.4, and 1.28 + (1.5 - 1.28) × 0.4 = 1.368.
                ClimbTime = ABClimb1000(5) - ((ABClimb1000(5) - ABClimb1000(6)) * Var)
            ElseIf ClimbIndex = 3 Then
                ClimbTime = ABClimb1000(6)
            ElseIf ClimbIndex > 3 And ClimbIndex < 3.5 Then
                Var = (ClimbIndex - 3) / (3.5 - 3)
                ClimbTime = ABClimb1000(6) - ((ABClimb1000(6) - ABClimb1000(7)) * Var)
            ElseIf ClimbIndex = 3.5 Then
                ClimbTime = ABClimb1000(7)
            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4 Then
                Var = (ClimbIndex - 3.5) / (4 - 3.5)
                ClimbTime = ABClimb1000(7) - ((ABClimb1000(7) - ABClimb1000(8)) * Var)
            ElseIf ClimbIndex = 4 Then
                ClimbTime = ABClimb1000(8)
            ElseIf ClimbIndex > 4 And ClimbIndex < 4.5 Then
                Var = (ClimbIndex - 4) / (4.5 - 4)
                ' Example: ClimbIndex 4.25 gives Var 0.5, and 2 + (2.18 - 2) × 0.5 = 2.09.
                ClimbTime = ABClimb1000(8) - ((ABClimb1000(8) - ABClimb1000(9)) * Var)
            ElseIf ClimbIndex = 4.5 Then
                ClimbTime = ABClimb1000(9)
            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5 Then
                Var = (ClimbIndex - 4.5) / (5 - 4.5)
                ClimbTime = ABClimb1000(9) - ((ABClimb1000(9) - ABClimb1000(10)) * Var)
            ElseIf ClimbIndex = 5.0 Then
                ClimbTime = ABClimb1000(10)
            ElseIf ClimbIndex > 5 And ClimbIndex < 5.5 Then
                Var = (ClimbIndex - 5) / (5.5 - 5)
                ClimbTime = ABClimb1000(10) - ((ABClimb1000(10) - ABClimb1000(11)) * Var)
            ElseIf ClimbIndex = 5.5 Then
                ClimbTime = ABClimb1000(11)
            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6 Then
                Var = (ClimbIndex - 5.5) / (6 - 5.5)
                ' Example: ClimbIndex 5.9 gives Var 0.8, and 2.63 + (2.9 - 2.63) × 0.8 = 2.846.
                ClimbTime = ABClimb1000(11) - ((ABClimb1000(11) - ABClimb1000(12)) * Var)
            ElseIf ClimbIndex = 6 Then
                ClimbTime = ABClimb1000(12)
            ElseIf ClimbIndex > 6 And ClimbIndex < 6.5 Then
                Var = (ClimbIndex - 6) / (6.5 - 6)
                ClimbTime = ABClimb1000(12) - ((ABClimb1000(12) - ABClimb1000(13)) * Var)
            ElseIf ClimbIndex = 6.5 Then
                ClimbTime = ABClimb1000(13)
            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7 Then
                Var = (ClimbIndex - 6.5) / (7 - 6.5)
                ClimbTime = ABClimb1000(13) - ((ABClimb1000(13) - ABClimb1000(14)) * Var)
            ElseIf ClimbIndex = 7 Then
                ClimbTime = ABClimb1000(14)
            ElseIf ClimbIndex > 7 And ClimbIndex < 7.5 Then
                Var = (ClimbIndex - 7) / (7.5 - 7)
                ' Example: ClimbIndex 7.1 gives Var 0.2, and 3.4 + (3.66 - 3.4) × 0.2 = 3.452.
                ClimbTime = ABClimb1000(14) - ((ABClimb1000(14) - ABClimb1000(15)) * Var)
            ElseIf ClimbIndex = 7.5 Then
                ClimbTime = ABClimb1000(15)
            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8 Then
                Var = (ClimbIndex - 7.5) / (8 - 7.5)
                ClimbTime = ABClimb1000(15) - ((ABClimb1000(15) - ABClimb1000(16)) * Var)
            ElseIf ClimbIndex = 8 Then
                ClimbTime = ABClimb1000(16)
            ElseIf ClimbIndex > 8 And ClimbIndex < 8.5 Then
                Var = (ClimbIndex - 8) / (8.5 - 8)
                ClimbTime = ABClimb1000(16) - ((ABClimb1000(16) - ABClimb1000(17)) * Var)
            ElseIf ClimbIndex = 8.5 Then
                ClimbTime = ABClimb1000(17)
            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9 Then
                Var = (ClimbIndex - 8.5) / (9 - 8.5)
                ClimbTime = ABClimb1000(17) - ((ABClimb1000(17) - ABClimb1000(18)) * Var)
            ElseIf ClimbIndex = 9 Then
                ClimbTime = ABClimb1000(18)
            ElseIf ClimbIndex > 9 And ClimbIndex < 9.5 Then
                Var = (ClimbIndex - 9) / (9.5 - 9)
                ' Example: ClimbIndex 9.25 gives Var 0.5, and 4.7 + (5.1 - 4.7) × 0.5 = 4.9.
                ClimbTime = ABClimb1000(18) - ((ABClimb1000(18) - ABClimb1000(19)) * Var)
            ElseIf ClimbIndex = 9.5 Then
                ClimbTime = ABClimb1000(19)
            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10 Then
                Var = (ClimbIndex - 9.5) / (10 - 9.5)
                ClimbTime = ABClimb1000(19) - ((ABClimb1000(19) - ABClimb1000(20)) * Var)
            ElseIf ClimbIndex = 10 Then
                ClimbTime = ABClimb1000(20)
            ElseIf ClimbIndex > 10 And ClimbIndex < 10.5 Then
                Var = (ClimbIndex - 10) / (10.5 - 10)
                ' Example: ClimbIndex 10.3 gives Var 0.6, and 5.5 + (5.9 - 5.5) × 0.6 = 5.74.
                ClimbTime = ABClimb1000(20) - ((ABClimb1000(20) - ABClimb1000(21)) * Var)
            ElseIf ClimbIndex = 10.5 Then
                ClimbTime = ABClimb1000(21)
            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11 Then
                Var = (ClimbIndex - 10.5) / (11 - 10.5)
                ClimbTime = ABClimb1000(21) - ((ABClimb1000(21) - ABClimb1000(22)) * Var)
            ElseIf ClimbIndex = 11 Then
                ClimbTime = ABClimb1000(22)
            ElseIf ClimbIndex > 11 And ClimbIndex < 11.5 Then
                Var = (ClimbIndex - 11) / (11.5 - 11)
                ClimbTime = ABClimb1000(22) - ((ABClimb1000(22) - ABClimb1000(23)) * Var)
            ElseIf ClimbIndex = 11.5 Then
                ClimbTime = ABClimb1000(23)
            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12 Then
                ' Example: ClimbIndex 11.8 gives Var = 0.3 / 0.5 = 0.6, and 6.9 + (7.5 - 6.9) ×
                ' 0.6 = 7.26.
                Var = (ClimbIndex - 11.5) / (12 - 11.5)
                ClimbTime = ABClimb1000(23) - ((ABClimb1000(23) - ABClimb1000(24)) * Var)
            ElseIf ClimbIndex = 12 Then
                ClimbTime = ABClimb1000(24)
            End If

        ElseIf DragIndex > 150 And DragIndex < 200 Then
            ' Frac measures from column 150 (ABClimb1000) toward column 200 (ABClimbTo300_230).
            ' This is the last span that is 50 wide. Example: DragIndex 180 gives Frac = 30 / 50 =
            ' 0.6.
            Frac = (DragIndex - 150) / 50

            ' Row 0 is 0 in both ABClimb1000 and ABClimbTo300_230, so no drag blending is needed.
            If ClimbIndex = 0 Then
                ClimbTime = ABClimb1000(0)
            ElseIf ClimbIndex > 0 And ClimbIndex < 0.5 Then
                ClimbTime = Interpolate(0, 0.5, ClimbIndex, ABClimb1000(0), ABClimbTo300_230(0), ABClimb1000(1), ABClimbTo300_230(1), Frac)
            ElseIf ClimbIndex = 0.5 Then
                ' Example: DragIndex 160 (Frac 0.2) at ClimbIndex 0.5 gives 0.28 + (0.3 - 0.28) ×
                ' 0.2 = 0.284.
                ClimbTime = ABClimb1000(1) + ((ABClimbTo300_230(1) - ABClimb1000(1)) * Frac)
            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1 Then
                ClimbTime = Interpolate(0.5, 0.5, ClimbIndex, ABClimb1000(1), ABClimbTo300_230(1), ABClimb1000(2), ABClimbTo300_230(2), Frac)
            ElseIf ClimbIndex = 1 Then
                ClimbTime = ABClimb1000(2) + ((ABClimbTo300_230(2) - ABClimb1000(2)) * Frac)
            ElseIf ClimbIndex > 1 And ClimbIndex < 1.5 Then
                ClimbTime = Interpolate(1, 0.5, ClimbIndex, ABClimb1000(2), ABClimbTo300_230(2), ABClimb1000(3), ABClimbTo300_230(3), Frac)
            ElseIf ClimbIndex = 1.5 Then
                ClimbTime = ABClimb1000(3) + ((ABClimbTo300_230(3) - ABClimb1000(3)) * Frac)
            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2 Then
                ClimbTime = Interpolate(1.5, 0.5, ClimbIndex, ABClimb1000(3), ABClimbTo300_230(3), ABClimb1000(4), ABClimbTo300_230(4), Frac)
            ElseIf ClimbIndex = 2 Then
                ClimbTime = ABClimb1000(4) + ((ABClimbTo300_230(4) - ABClimb1000(4)) * Frac)
            ElseIf ClimbIndex > 2 And ClimbIndex < 2.5 Then
                ClimbTime = Interpolate(2, 0.5, ClimbIndex, ABClimb1000(4), ABClimbTo300_230(4), ABClimb1000(5), ABClimbTo300_230(5), Frac)
            ElseIf ClimbIndex = 2.5 Then
                ' Example: DragIndex 190 (Frac 0.8) at ClimbIndex 2.5 gives 1.28 + (1.45 - 1.28) ×
                ' 0.8 = 1.416.
                ClimbTime = ABClimb1000(5) + ((ABClimbTo300_230(5) - ABClimb1000(5)) * Frac)
            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3 Then
                ClimbTime = Interpolate(2.5, 0.5, ClimbIndex, ABClimb1000(5), ABClimbTo300_230(5), ABClimb1000(6), ABClimbTo300_230(6), Frac)
            ElseIf ClimbIndex = 3 Then
                ' Example: DragIndex 180 (Frac 0.6) at ClimbIndex 3 gives 1.5 + (1.7 - 1.5) × 0.6
                ' = 1.62.
                ClimbTime = ABClimb1000(6) + ((ABClimbTo300_230(6) - ABClimb1000(6)) * Frac)
            ElseIf ClimbIndex > 3 And ClimbIndex < 3.5 Then
                ClimbTime = Interpolate(3, 0.5, ClimbIndex, ABClimb1000(6), ABClimbTo300_230(6), ABClimb1000(7), ABClimbTo300_230(7), Frac)
            ElseIf ClimbIndex = 3.5 Then
                ClimbTime = ABClimb1000(7) + ((ABClimbTo300_230(7) - ABClimb1000(7)) * Frac)
            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4 Then
                ClimbTime = Interpolate(3.5, 0.5, ClimbIndex, ABClimb1000(7), ABClimbTo300_230(7), ABClimb1000(8), ABClimbTo300_230(8), Frac)
            ElseIf ClimbIndex = 4 Then
                ClimbTime = ABClimb1000(8) + ((ABClimbTo300_230(8) - ABClimb1000(8)) * Frac)
            ElseIf ClimbIndex > 4 And ClimbIndex < 4.5 Then
                ClimbTime = Interpolate(4, 0.5, ClimbIndex, ABClimb1000(8), ABClimbTo300_230(8), ABClimb1000(9), ABClimbTo300_230(9), Frac)
            ElseIf ClimbIndex = 4.5 Then
                ClimbTime = ABClimb1000(9) + ((ABClimbTo300_230(9) - ABClimb1000(9)) * Frac)
            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5 Then
                ClimbTime = Interpolate(4.5, 0.5, ClimbIndex, ABClimb1000(9), ABClimbTo300_230(9), ABClimb1000(10), ABClimbTo300_230(10), Frac)
            ElseIf ClimbIndex = 5 Then
                ' Example: DragIndex 175 (Frac 0.5) at ClimbIndex 5 gives 2.4 + (2.7 - 2.4) × 0.5
                ' = 2.55.
                ClimbTime = ABClimb1000(10) + ((ABClimbTo300_230(10) - ABClimb1000(10)) * Frac)
            ElseIf ClimbIndex > 5 And ClimbIndex < 5.5 Then
                ClimbTime = Interpolate(5, 0.5, ClimbIndex, ABClimb1000(10), ABClimbTo300_230(10), ABClimb1000(11), ABClimbTo300_230(11), Frac)
            ElseIf ClimbIndex = 5.5 Then
                ClimbTime = ABClimb1000(11) + ((ABClimbTo300_230(11) - ABClimb1000(11)) * Frac)
            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6 Then
                ClimbTime = Interpolate(5.5, 0.5, ClimbIndex, ABClimb1000(11), ABClimbTo300_230(11), ABClimb1000(12), ABClimbTo300_230(12), Frac)
            ElseIf ClimbIndex = 6 Then
                ClimbTime = ABClimb1000(12) + ((ABClimbTo300_230(12) - ABClimb1000(12)) * Frac)
            ElseIf ClimbIndex > 6 And ClimbIndex < 6.5 Then
                ClimbTime = Interpolate(6, 0.5, ClimbIndex, ABClimb1000(12), ABClimbTo300_230(12), ABClimb1000(13), ABClimbTo300_230(13), Frac)
            ElseIf ClimbIndex = 6.5 Then
                ClimbTime = ABClimb1000(13) + ((ABClimbTo300_230(13) - ABClimb1000(13)) * Frac)
            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7 Then
                ClimbTime = Interpolate(6.5, 0.5, ClimbIndex, ABClimb1000(13), ABClimbTo300_230(13), ABClimb1000(14), ABClimbTo300_230(14), Frac)
            ElseIf ClimbIndex = 7 Then
                ' Example: DragIndex 165 (Frac 0.3) at ClimbIndex 7 gives 3.4 + (3.8 - 3.4) × 0.3
                ' = 3.52.
                ClimbTime = ABClimb1000(14) + ((ABClimbTo300_230(14) - ABClimb1000(14)) * Frac)
            ElseIf ClimbIndex > 7 And ClimbIndex < 7.5 Then
                ClimbTime = Interpolate(7, 0.5, ClimbIndex, ABClimb1000(14), ABClimbTo300_230(14), ABClimb1000(15), ABClimbTo300_230(15), Frac)
            ElseIf ClimbIndex = 7.5 Then
                ClimbTime = ABClimb1000(15) + ((ABClimbTo300_230(15) - ABClimb1000(15)) * Frac)
            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8 Then
                ClimbTime = Interpolate(7.5, 0.5, ClimbIndex, ABClimb1000(15), ABClimbTo300_230(15), ABClimb1000(16), ABClimbTo300_230(16), Frac)
            ElseIf ClimbIndex = 8 Then
                ClimbTime = ABClimb1000(16) + ((ABClimbTo300_230(16) - ABClimb1000(16)) * Frac)
            ElseIf ClimbIndex > 8 And ClimbIndex < 8.5 Then
                ClimbTime = Interpolate(8, 0.5, ClimbIndex, ABClimb1000(16), ABClimbTo300_230(16), ABClimb1000(17), ABClimbTo300_230(17), Frac)
            ElseIf ClimbIndex = 8.5 Then
                ClimbTime = ABClimb1000(17) + ((ABClimbTo300_230(17) - ABClimb1000(17)) * Frac)
            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9 Then
                ClimbTime = Interpolate(8.5, 0.5, ClimbIndex, ABClimb1000(17), ABClimbTo300_230(17), ABClimb1000(18), ABClimbTo300_230(18), Frac)
            ElseIf ClimbIndex = 9 Then
                ClimbTime = ABClimb1000(18) + ((ABClimbTo300_230(18) - ABClimb1000(18)) * Frac)
            ElseIf ClimbIndex > 9 And ClimbIndex < 9.5 Then
                ' For ClimbIndex 9.2 and DragIndex 190, the corners passed are 4.7 and 5.45 for
                ' row 18, 5.1 and 5.98 for row 19, with Frac 0.8.
                ClimbTime = Interpolate(9, 0.5, ClimbIndex, ABClimb1000(18), ABClimbTo300_230(18), ABClimb1000(19), ABClimbTo300_230(19), Frac)
            ElseIf ClimbIndex = 9.5 Then
                ClimbTime = ABClimb1000(19) + ((ABClimbTo300_230(19) - ABClimb1000(19)) * Frac)
            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10.0 Then
                ClimbTime = Interpolate(9.5, 0.5, ClimbIndex, ABClimb1000(19), ABClimbTo300_230(19), ABClimb1000(20), ABClimbTo300_230(20), Frac)
            ElseIf ClimbIndex = 10 Then
                ClimbTime = ABClimb1000(20) + ((ABClimbTo300_230(20) - ABClimb1000(20)) * Frac)
            ElseIf ClimbIndex > 10 And ClimbIndex < 10.5 Then
                ClimbTime = Interpolate(10, 0.5, ClimbIndex, ABClimb1000(20), ABClimbTo300_230(20), ABClimb1000(21), ABClimbTo300_230(21), Frac)
            ElseIf ClimbIndex = 10.5 Then
                ClimbTime = ABClimb1000(21) + ((ABClimbTo300_230(21) - ABClimb1000(21)) * Frac)
            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11.0 Then
                ClimbTime = Interpolate(10.5, 0.5, ClimbIndex, ABClimb1000(21), ABClimbTo300_230(21), ABClimb1000(22), ABClimbTo300_230(22), Frac)
            ElseIf ClimbIndex = 11 Then
                ' Example: DragIndex 175 (Frac 0.5) at ClimbIndex 11 gives 6.4 + (7.7 - 6.4) × 0.5
                ' = 7.05. The upper column has already reached its 7.7 ceiling on this row.
                ClimbTime = ABClimb1000(22) + ((ABClimbTo300_230(22) - ABClimb1000(22)) * Frac)
            ElseIf ClimbIndex > 11 And ClimbIndex < 11.5 Then
                ClimbTime = Interpolate(11, 0.5, ClimbIndex, ABClimb1000(22), ABClimbTo300_230(22), ABClimb1000(23), ABClimbTo300_230(23), Frac)
            ElseIf ClimbIndex = 11.5 Then
                ClimbTime = ABClimb1000(23) + ((ABClimbTo300_230(23) - ABClimb1000(23)) * Frac)
            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12.0 Then
                ClimbTime = Interpolate(11.5, 0.5, ClimbIndex, ABClimb1000(23), ABClimbTo300_230(23), ABClimb1000(24), ABClimbTo300_230(24), Frac)
            ElseIf ClimbIndex = 12 Then
                ' Example: DragIndex 180 (Frac 0.6) at ClimbIndex 12 gives 7.5 + (7.7 - 7.5) × 0.6
                ' = 7.62.
                ClimbTime = ABClimb1000(24) + ((ABClimbTo300_230(24) - ABClimb1000(24)) * Frac)
            End If

        ElseIf DragIndex = 200 Then
            ' Exact column 200. Only rows are interpolated, within ABClimbTo300_230.
            If ClimbIndex = 0 Then
                ' Only ABClimbTo300_230 is read here. Just below 200, Frac of the 150 to 200 span
                ' nears 1. Just above 200, Frac of the 200 to 300 span nears 0, even though that
                ' span divides by 100. So on exact rows both spans approach the values this
                ' section returns.
                ClimbTime = ABClimbTo300_230(0)
            ElseIf ClimbIndex > 0 And ClimbIndex < 0.5 Then
                Var = (ClimbIndex - 0) / (0.5)
                ClimbTime = ABClimbTo300_230(0) - ((ABClimbTo300_230(0) - ABClimbTo300_230(1)) * Var)
            ElseIf ClimbIndex = 0.5 Then
                ClimbTime = ABClimbTo300_230(1)
            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1 Then
                Var = (ClimbIndex - 0.5) / (1 - 0.5)
                ClimbTime = ABClimbTo300_230(1) - ((ABClimbTo300_230(1) - ABClimbTo300_230(2)) * Var)
            ElseIf ClimbIndex = 1 Then
                ClimbTime = ABClimbTo300_230(2)
            ElseIf ClimbIndex > 1 And ClimbIndex < 1.5 Then
                Var = (ClimbIndex - 1) / (1.5 - 1)
                ClimbTime = ABClimbTo300_230(2) - ((ABClimbTo300_230(2) - ABClimbTo300_230(3)) * Var)
            ElseIf ClimbIndex = 1.5 Then
                ClimbTime = ABClimbTo300_230(3)
            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2 Then
                Var = (ClimbIndex - 1.5) / (2 - 1.5)
                ClimbTime = ABClimbTo300_230(3) - ((ABClimbTo300_230(3) - ABClimbTo300_230(4)) * Var)
            ElseIf ClimbIndex = 2 Then
                ClimbTime = ABClimbTo300_230(4)
            ElseIf ClimbIndex > 2 And ClimbIndex < 2.5 Then
                Var = (ClimbIndex - 2) / (2.5 - 2)
                ' Example: ClimbIndex 2.3 gives Var 0.6, and 1.2 + (1.45 - 1.2) × 0.6 = 1.35.
                ClimbTime = ABClimbTo300_230(4) - ((ABClimbTo300_230(4) - ABClimbTo300_230(5)) * Var)
            ElseIf ClimbIndex = 2.5 Then
                ClimbTime = ABClimbTo300_230(5)
            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3 Then
                Var = (ClimbIndex - 2.5) / (3 - 2.5)
                ClimbTime = ABClimbTo300_230(5) - ((ABClimbTo300_230(5) - ABClimbTo300_230(6)) * Var)
            ElseIf ClimbIndex = 3 Then
                ClimbTime = ABClimbTo300_230(6)
            ElseIf ClimbIndex > 3 And ClimbIndex < 3.5 Then
                Var = (ClimbIndex - 3) / (3.5 - 3)
                ClimbTime = ABClimbTo300_230(6) - ((ABClimbTo300_230(6) - ABClimbTo300_230(7)) * Var)
            ElseIf ClimbIndex = 3.5 Then
                ClimbTime = ABClimbTo300_230(7)
            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4 Then
                Var = (ClimbIndex - 3.5) / (4 - 3.5)
                ' Example: ClimbIndex 3.9 gives Var 0.8, and 1.95 + (2.2 - 1.95) × 0.8 = 2.15.
                ClimbTime = ABClimbTo300_230(7) - ((ABClimbTo300_230(7) - ABClimbTo300_230(8)) * Var)
            ElseIf ClimbIndex = 4 Then
                ClimbTime = ABClimbTo300_230(8)
            ElseIf ClimbIndex > 4 And ClimbIndex < 4.5 Then
                Var = (ClimbIndex - 4) / (4.5 - 4)
                ClimbTime = ABClimbTo300_230(8) - ((ABClimbTo300_230(8) - ABClimbTo300_230(9)) * Var)
            ElseIf ClimbIndex = 4.5 Then
                ClimbTime = ABClimbTo300_230(9)
            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5 Then
                Var = (ClimbIndex - 4.5) / (5.0 - 4.5)
                ClimbTime = ABClimbTo300_230(9) - ((ABClimbTo300_230(9) - ABClimbTo300_230(10)) * Var)
            ElseIf ClimbIndex = 5 Then
                ClimbTime = ABClimbTo300_230(10)
            ElseIf ClimbIndex > 5 And ClimbIndex < 5.5 Then
                Var = (ClimbIndex - 5) / (5.5 - 5)
                ' Example: ClimbIndex 5.2 gives Var 0.4, and 2.7 + (2.95 - 2.7) × 0.4 = 2.8.
                ClimbTime = ABClimbTo300_230(10) - ((ABClimbTo300_230(10) - ABClimbTo300_230(11)) * Var)
            ElseIf ClimbIndex = 5.5 Then
                ClimbTime = ABClimbTo300_230(11)
            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6 Then
                Var = (ClimbIndex - 5.5) / (6 - 5.5)
                ClimbTime = ABClimbTo300_230(11) - ((ABClimbTo300_230(11) - ABClimbTo300_230(12)) * Var)
            ElseIf ClimbIndex = 6 Then
                ClimbTime = ABClimbTo300_230(12)
            ElseIf ClimbIndex > 6 And ClimbIndex < 6.5 Then
                Var = (ClimbIndex - 6) / (6.5 - 6)
                ClimbTime = ABClimbTo300_230(12) - ((ABClimbTo300_230(12) - ABClimbTo300_230(13)) * Var)
            ElseIf ClimbIndex = 6.5 Then
                ClimbTime = ABClimbTo300_230(13)
            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7 Then
                Var = (ClimbIndex - 6.5) / (7 - 6.5)
                ClimbTime = ABClimbTo300_230(13) - ((ABClimbTo300_230(13) - ABClimbTo300_230(14)) * Var)
            ElseIf ClimbIndex = 7 Then
                ClimbTime = ABClimbTo300_230(14)
            ElseIf ClimbIndex > 7 And ClimbIndex < 7.5 Then
                Var = (ClimbIndex - 7) / (7.5 - 7)
                ClimbTime = ABClimbTo300_230(14) - ((ABClimbTo300_230(14) - ABClimbTo300_230(15)) * Var)
            ElseIf ClimbIndex = 7.5 Then
                ClimbTime = ABClimbTo300_230(15)
            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8 Then
                Var = (ClimbIndex - 7.5) / (8 - 7.5)
                ClimbTime = ABClimbTo300_230(15) - ((ABClimbTo300_230(15) - ABClimbTo300_230(16)) * Var)
            ElseIf ClimbIndex = 8 Then
                ClimbTime = ABClimbTo300_230(16)
            ElseIf ClimbIndex > 8 And ClimbIndex < 8.5 Then
                Var = (ClimbIndex - 8) / (8.5 - 8)
                ' Example: ClimbIndex 8.4 gives Var 0.8, and 4.5 + (4.98 - 4.5) × 0.8 = 4.884.
                ClimbTime = ABClimbTo300_230(16) - ((ABClimbTo300_230(16) - ABClimbTo300_230(17)) * Var)
            ElseIf ClimbIndex = 8.5 Then
                ClimbTime = ABClimbTo300_230(17)
            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9 Then
                Var = (ClimbIndex - 8.5) / (9 - 8.5)
                ClimbTime = ABClimbTo300_230(17) - ((ABClimbTo300_230(17) - ABClimbTo300_230(18)) * Var)
            ElseIf ClimbIndex = 9 Then
                ClimbTime = ABClimbTo300_230(18)
            ElseIf ClimbIndex > 9 And ClimbIndex < 9.5 Then
                Var = (ClimbIndex - 9) / (9.5 - 9)
                ClimbTime = ABClimbTo300_230(18) - ((ABClimbTo300_230(18) - ABClimbTo300_230(19)) * Var)
            ElseIf ClimbIndex = 9.5 Then
                ClimbTime = ABClimbTo300_230(19)
            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10 Then
                Var = (ClimbIndex - 9.5) / (10 - 9.5)
                ' Example: ClimbIndex 9.8 gives Var 0.6, and 5.98 + (6.5 - 5.98) × 0.6 = 6.292.
                ClimbTime = ABClimbTo300_230(19) - ((ABClimbTo300_230(19) - ABClimbTo300_230(20)) * Var)
            ElseIf ClimbIndex = 10 Then
                ClimbTime = ABClimbTo300_230(20)
            ElseIf ClimbIndex > 10 And ClimbIndex < 10.5 Then
                Var = (ClimbIndex - 10) / (10.5 - 10)
                ClimbTime = ABClimbTo300_230(20) - ((ABClimbTo300_230(20) - ABClimbTo300_230(21)) * Var)
            ElseIf ClimbIndex = 10.5 Then
                ClimbTime = ABClimbTo300_230(21)
            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11 Then
                Var = (ClimbIndex - 10.5) / (11 - 10.5)
                ' Example: ClimbIndex 10.75 gives Var 0.5, and 7.1 + (7.7 - 7.1) × 0.5 = 7.4. This
                ' is the last span in the column where the time still rises.
                ClimbTime = ABClimbTo300_230(21) - ((ABClimbTo300_230(21) - ABClimbTo300_230(22)) * Var)
            ElseIf ClimbIndex = 11 Then
                ClimbTime = ABClimbTo300_230(22)
            ElseIf ClimbIndex > 11 And ClimbIndex < 11.5 Then
                Var = (ClimbIndex - 11) / (11.5 - 11)
                ' Elements 22 and 23 are both 7.7, so this branch and the rows above it give 7.7
                ' whatever Var is.
                ClimbTime = ABClimbTo300_230(22) - ((ABClimbTo300_230(22) - ABClimbTo300_230(23)) * Var)
            ElseIf ClimbIndex = 11.5 Then
                ClimbTime = ABClimbTo300_230(23)
            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12.0 Then
                Var = (ClimbIndex - 11.5) / (12 - 11.5)
                ClimbTime = ABClimbTo300_230(23) - ((ABClimbTo300_230(23) - ABClimbTo300_230(24)) * Var)
            ElseIf ClimbIndex = 12 Then
                ClimbTime = ABClimbTo300_230(24)
            End If

        ElseIf DragIndex > 200 And DragIndex < 300 Then
            ' Above 200 the columns are 100 apart, so Frac divides by 100. Example: DragIndex 250
            ' gives Frac = 50 / 100 = 0.5. Dividing by 50 would give Frac 1 at 250 and values
            ' beyond column 300 for the rest of the span.
            Frac = (DragIndex - 200) / 100

            ' Row 0 is 0 in both ABClimbTo300_230 and ABClimbTo300_350, so the lower column's
            ' value stands.
            If ClimbIndex = 0 Then
                ClimbTime = ABClimbTo300_230(0)
            ElseIf ClimbIndex > 0 And ClimbIndex < 0.5 Then
                ClimbTime = Interpolate(0, 0.5, ClimbIndex, ABClimbTo300_230(0), ABClimbTo300_350(0), ABClimbTo300_230(1), ABClimbTo300_350(1), Frac)
            ElseIf ClimbIndex = 0.5 Then
                ' Example: DragIndex 220 (Frac 0.2) at ClimbIndex 0.5 gives 0.3 + (0.38 - 0.3) ×
                ' 0.2 = 0.316.
                ClimbTime = ABClimbTo300_230(1) + ((ABClimbTo300_350(1) - ABClimbTo300_230(1)) * Frac)
            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1 Then
                ClimbTime = Interpolate(0.5, 0.5, ClimbIndex, ABClimbTo300_230(1), ABClimbTo300_350(1), ABClimbTo300_230(2), ABClimbTo300_350(2), Frac)
            ElseIf ClimbIndex = 1 Then
                ClimbTime = ABClimbTo300_230(2) + ((ABClimbTo300_350(2) - ABClimbTo300_230(2)) * Frac)
            ElseIf ClimbIndex > 1 And ClimbIndex < 1.5 Then
                ClimbTime = Interpolate(1, 0.5, ClimbIndex, ABClimbTo300_230(2), ABClimbTo300_350(2), ABClimbTo300_230(3), ABClimbTo300_350(3), Frac)
            ElseIf ClimbIndex = 1.5 Then
                ClimbTime = ABClimbTo300_230(3) + ((ABClimbTo300_350(3) - ABClimbTo300_230(3)) * Frac)
            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2 Then
                ClimbTime = Interpolate(1.5, 0.5, ClimbIndex, ABClimbTo300_230(3), ABClimbTo300_350(3), ABClimbTo300_230(4), ABClimbTo300_350(4), Frac)
            ElseIf ClimbIndex = 2 Then
                ClimbTime = ABClimbTo300_230(4) + ((ABClimbTo300_350(4) - ABClimbTo300_230(4)) * Frac)
            ElseIf ClimbIndex > 2 And ClimbIndex < 2.5 Then
                ClimbTime = Interpolate(2, 0.5, ClimbIndex, ABClimbTo300_230(4), ABClimbTo300_350(4), ABClimbTo300_230(5), ABClimbTo300_350(5), Frac)
            ElseIf ClimbIndex = 2.5 Then
                ClimbTime = ABClimbTo300_230(5) + ((ABClimbTo300_350(5) - ABClimbTo300_230(5)) * Frac)
            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3 Then
                ClimbTime = Interpolate(2.5, 0.5, ClimbIndex, ABClimbTo300_230(5), ABClimbTo300_350(5), ABClimbTo300_230(6), ABClimbTo300_350(6), Frac)
            ElseIf ClimbIndex = 3 Then
                ' Example: DragIndex 250 (Frac 0.5) at ClimbIndex 3 gives 1.7 + (2.2 - 1.7) × 0.5
                ' = 1.95.
                ClimbTime = ABClimbTo300_230(6) + ((ABClimbTo300_350(6) - ABClimbTo300_230(6)) * Frac)
            ElseIf ClimbIndex > 3 And ClimbIndex < 3.5 Then
                ClimbTime = Interpolate(3, 0.5, ClimbIndex, ABClimbTo300_230(6), ABClimbTo300_350(6), ABClimbTo300_230(7), ABClimbTo300_350(7), Frac)
            ElseIf ClimbIndex = 3.5 Then
                ClimbTime = ABClimbTo300_230(7) + ((ABClimbTo300_350(7) - ABClimbTo300_230(7)) * Frac)
            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4 Then
                ClimbTime = Interpolate(3.5, 0.5, ClimbIndex, ABClimbTo300_230(7), ABClimbTo300_350(7), ABClimbTo300_230(8), ABClimbTo300_350(8), Frac)
            ElseIf ClimbIndex = 4 Then
                ClimbTime = ABClimbTo300_230(8) + ((ABClimbTo300_350(8) - ABClimbTo300_230(8)) * Frac)
            ElseIf ClimbIndex > 4 And ClimbIndex < 4.5 Then
                ClimbTime = Interpolate(4, 0.5, ClimbIndex, ABClimbTo300_230(8), ABClimbTo300_350(8), ABClimbTo300_230(9), ABClimbTo300_350(9), Frac)
            ElseIf ClimbIndex = 4.5 Then
                ClimbTime = ABClimbTo300_230(9) + ((ABClimbTo300_350(9) - ABClimbTo300_230(9)) * Frac)
            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5 Then
                ClimbTime = Interpolate(4.5, 0.5, ClimbIndex, ABClimbTo300_230(9), ABClimbTo300_350(9), ABClimbTo300_230(10), ABClimbTo300_350(10), Frac)
            ElseIf ClimbIndex = 5 Then
                ' Example: DragIndex 280 (Frac 0.8) at ClimbIndex 5 gives 2.7 + (3.45 - 2.7) × 0.8
                ' = 3.3.
                ClimbTime = ABClimbTo300_230(10) + ((ABClimbTo300_350(10) - ABClimbTo300_230(10)) * Frac)
            ElseIf ClimbIndex > 5 And ClimbIndex < 5.5 Then
                ClimbTime = Interpolate(5, 0.5, ClimbIndex, ABClimbTo300_230(10), ABClimbTo300_350(10), ABClimbTo300_230(11), ABClimbTo300_350(11), Frac)
            ElseIf ClimbIndex = 5.5 Then
                ClimbTime = ABClimbTo300_230(11) + ((ABClimbTo300_350(11) - ABClimbTo300_230(11)) * Frac)
            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6 Then
                ClimbTime = Interpolate(5.5, 0.5, ClimbIndex, ABClimbTo300_230(11), ABClimbTo300_350(11), ABClimbTo300_230(12), ABClimbTo300_350(12), Frac)
            ElseIf ClimbIndex = 6 Then
                ClimbTime = ABClimbTo300_230(12) + ((ABClimbTo300_350(12) - ABClimbTo300_230(12)) * Frac)
            ElseIf ClimbIndex > 6 And ClimbIndex < 6.5 Then
                ClimbTime = Interpolate(6, 0.5, ClimbIndex, ABClimbTo300_230(12), ABClimbTo300_350(12), ABClimbTo300_230(13), ABClimbTo300_350(13), Frac)
            ElseIf ClimbIndex = 6.5 Then
                ClimbTime = ABClimbTo300_230(13) + ((ABClimbTo300_350(13) - ABClimbTo300_230(13)) * Frac)
            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7 Then
                ClimbTime = Interpolate(6.5, 0.5, ClimbIndex, ABClimbTo300_230(13), ABClimbTo300_350(13), ABClimbTo300_230(14), ABClimbTo300_350(14), Frac)
            ElseIf ClimbIndex = 7 Then
                ' Example: DragIndex 230 (Frac 0.3) at ClimbIndex 7 gives 3.8 + (4.95 - 3.8) × 0.3
                ' = 4.145.
                ClimbTime = ABClimbTo300_230(14) + ((ABClimbTo300_350(14) - ABClimbTo300_230(14)) * Frac)
            ElseIf ClimbIndex > 7 And ClimbIndex < 7.5 Then
                ClimbTime = Interpolate(7, 0.5, ClimbIndex, ABClimbTo300_230(14), ABClimbTo300_350(14), ABClimbTo300_230(15), ABClimbTo300_350(15), Frac)
            ElseIf ClimbIndex = 7.5 Then
                ClimbTime = ABClimbTo300_230(15) + ((ABClimbTo300_350(15) - ABClimbTo300_230(15)) * Frac)
            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8 Then
                ClimbTime = Interpolate(7.5, 0.5, ClimbIndex, ABClimbTo300_230(15), ABClimbTo300_350(15), ABClimbTo300_230(16), ABClimbTo300_350(16), Frac)
            ElseIf ClimbIndex = 8 Then
                ClimbTime = ABClimbTo300_230(16) + ((ABClimbTo300_350(16) - ABClimbTo300_230(16)) * Frac)
            ElseIf ClimbIndex > 8 And ClimbIndex < 8.5 Then
                ClimbTime = Interpolate(8, 0.5, ClimbIndex, ABClimbTo300_230(16), ABClimbTo300_350(16), ABClimbTo300_230(17), ABClimbTo300_350(17), Frac)
            ElseIf ClimbIndex = 8.5 Then
                ClimbTime = ABClimbTo300_230(17) + ((ABClimbTo300_350(17) - ABClimbTo300_230(17)) * Frac)
            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9 Then
                ClimbTime = Interpolate(8.5, 0.5, ClimbIndex, ABClimbTo300_230(17), ABClimbTo300_350(17), ABClimbTo300_230(18), ABClimbTo300_350(18), Frac)
            ElseIf ClimbIndex = 9 Then
                ' Example: DragIndex 250 (Frac 0.5) at ClimbIndex 9 gives 5.45 + (7 - 5.45) × 0.5
                ' = 6.225.
                ClimbTime = ABClimbTo300_230(18) + ((ABClimbTo300_350(18) - ABClimbTo300_230(18)) * Frac)
            ElseIf ClimbIndex > 9 And ClimbIndex < 9.5 Then
                ClimbTime = Interpolate(9, 0.5, ClimbIndex, ABClimbTo300_230(18), ABClimbTo300_350(18), ABClimbTo300_230(19), ABClimbTo300_350(19), Frac)
            ElseIf ClimbIndex = 9.5 Then
                ClimbTime = ABClimbTo300_230(19) + ((ABClimbTo300_350(19) - ABClimbTo300_230(19)) * Frac)
            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10.0 Then
                ClimbTime = Interpolate(9.5, 0.5, ClimbIndex, ABClimbTo300_230(19), ABClimbTo300_350(19), ABClimbTo300_230(20), ABClimbTo300_350(20), Frac)
            ElseIf ClimbIndex = 10 Then
                ClimbTime = ABClimbTo300_230(20) + ((ABClimbTo300_350(20) - ABClimbTo300_230(20)) * Frac)
            ElseIf ClimbIndex > 10 And ClimbIndex < 10.5 Then
                ClimbTime = Interpolate(10, 0.5, ClimbIndex, ABClimbTo300_230(20), ABClimbTo300_350(20), ABClimbTo300_230(21), ABClimbTo300_350(21), Frac)
            ElseIf ClimbIndex = 10.5 Then
                ClimbTime = ABClimbTo300_230(21) + ((ABClimbTo300_350(21) - ABClimbTo300_230(21)) * Frac)
            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11.0 Then
                ClimbTime = Interpolate(10.5, 0.5, ClimbIndex, ABClimbTo300_230(21), ABClimbTo300_350(21), ABClimbTo300_230(22), ABClimbTo300_350(22), Frac)
            ElseIf ClimbIndex = 11 Then
                ' On this row the lower column holds 7.7 and the upper holds 7.6, so the blend
                ' eases down slightly across the span. DragIndex 290 (Frac 0.9) gives 7.7 + (7.6 -
                ' 7.7) × 0.9 = 7.61.
                ClimbTime = ABClimbTo300_230(22) + ((ABClimbTo300_350(22) - ABClimbTo300_230(22)) * Frac)
            ElseIf ClimbIndex > 11 And ClimbIndex < 11.5 Then
                ClimbTime = Interpolate(11, 0.5, ClimbIndex, ABClimbTo300_230(22), ABClimbTo300_350(22), ABClimbTo300_230(23), ABClimbTo300_350(23), Frac)
            ElseIf ClimbIndex = 11.5 Then
                ClimbTime = ABClimbTo300_230(23) + ((ABClimbTo300_350(23) - ABClimbTo300_230(23)) * Frac)
            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12.0 Then
                ClimbTime = Interpolate(11.5, 0.5, ClimbIndex, ABClimbTo300_230(23), ABClimbTo300_350(23), ABClimbTo300_230(24), ABClimbTo300_350(24), Frac)
            ElseIf ClimbIndex = 12 Then
                ' Example: DragIndex 250 (Frac 0.5) at ClimbIndex 12 gives 7.7 + (7.6 - 7.7) × 0.5
                ' = 7.65.
                ClimbTime = ABClimbTo300_230(24) + ((ABClimbTo300_350(24) - ABClimbTo300_230(24)) * Frac)
            End If

        ElseIf DragIndex = 300 Then
            ' Exact column 300. Only rows are interpolated, within ABClimbTo300_350.
            If ClimbIndex = 0 Then
                ClimbTime = ABClimbTo300_350(0)
            ElseIf ClimbIndex > 0 And ClimbIndex < 0.5 Then
                Var = (ClimbIndex - 0) / (0.5)
                ClimbTime = ABClimbTo300_350(0) - ((ABClimbTo300_350(0) - ABClimbTo300_350(1)) * Var)
            ElseIf ClimbIndex = 0.5 Then
                ClimbTime = ABClimbTo300_350(1)
            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1 Then
                Var = (ClimbIndex - 0.5) / (1 - 0.5)
                ClimbTime = ABClimbTo300_350(1) - ((ABClimbTo300_350(1) - ABClimbTo300_350(2)) * Var)
            ElseIf ClimbIndex = 1 Then
                ClimbTime = ABClimbTo300_350(2)
            ElseIf ClimbIndex > 1 And ClimbIndex < 1.5 Then
                Var = (ClimbIndex - 1) / (1.5 - 1)
                ' Example: ClimbIndex 1.4 gives Var 0.8, and 0.75 + (1.13 - 0.75) × 0.8 = 1.054.
                ClimbTime = ABClimbTo300_350(2) - ((ABClimbTo300_350(2) - ABClimbTo300_350(3)) * Var)
            ElseIf ClimbIndex = 1.5 Then
                ClimbTime = ABClimbTo300_350(3)
            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2 Then
                Var = (ClimbIndex - 1.5) / (2 - 1.5)
                ClimbTime = ABClimbTo300_350(3) - ((ABClimbTo300_350(3) - ABClimbTo300_350(4)) * Var)
            ElseIf ClimbIndex = 2 Then
                ClimbTime = ABClimbTo300_350(4)
            ElseIf ClimbIndex > 2 And ClimbIndex < 2.5 Then
                Var = (ClimbIndex - 2) / (2.5 - 2)
                ClimbTime = ABClimbTo300_350(4) - ((ABClimbTo300_350(4) - ABClimbTo300_350(5)) * Var)
            ElseIf ClimbIndex = 2.5 Then
                ClimbTime = ABClimbTo300_350(5)
            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3 Then
                Var = (ClimbIndex - 2.5) / (3 - 2.5)
                ClimbTime = ABClimbTo300_350(5) - ((ABClimbTo300_350(5) - ABClimbTo300_350(6)) * Var)
            ElseIf ClimbIndex = 3 Then
                ClimbTime = ABClimbTo300_350(6)
            ElseIf ClimbIndex > 3 And ClimbIndex < 3.5 Then
                Var = (ClimbIndex - 3) / (3.5 - 3)
                ' Example: ClimbIndex 3.7 gives Var 0.4, and 2.48 + (2.75 - 2.48) × 0.4 = 2.588.
                ClimbTime = ABClimbTo300_350(6) - ((ABClimbTo300_350(6) - ABClimbTo300_350(7)) * Var)
            ElseIf ClimbIndex = 3.5 Then
                ClimbTime = ABClimbTo300_350(7)
            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4 Then
                Var = (ClimbIndex - 3.5) / (4 - 3.5)
                ClimbTime = ABClimbTo300_350(7) - ((ABClimbTo300_350(7) - ABClimbTo300_350(8)) * Var)
            ElseIf ClimbIndex = 4 Then
                ClimbTime = ABClimbTo300_350(8)
            ElseIf ClimbIndex > 4 And ClimbIndex < 4.5 Then
                Var = (ClimbIndex - 4) / (4.5 - 4)
                ClimbTime = ABClimbTo300_350(8) - ((ABClimbTo300_350(8) - ABClimbTo300_350(9)) * Var)
            ElseIf ClimbIndex = 4.5 Then
                ClimbTime = ABClimbTo300_350(9)
            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5 Then
                Var = (ClimbIndex - 4.5) / (5.0 - 4.5)
                ' Example: ClimbIndex 4.8 gives Var 0.6, and 3.1 + (3.45 - 3.1) × 0.6 = 3.31.
                ClimbTime = ABClimbTo300_350(9) - ((ABClimbTo300_350(9) - ABClimbTo300_350(10)) * Var)
            ElseIf ClimbIndex = 5 Then
                ClimbTime = ABClimbTo300_350(10)
            ElseIf ClimbIndex > 5 And ClimbIndex < 5.5 Then
                Var = (ClimbIndex - 5) / (5.5 - 5)
                ClimbTime = ABClimbTo300_350(10) - ((ABClimbTo300_350(10) - ABClimbTo300_350(11)) * Var)
            ElseIf ClimbIndex = 5.5 Then
                ClimbTime = ABClimbTo300_350(11)
            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6 Then
                Var = (ClimbIndex - 5.5) / (6 - 5.5)
                ClimbTime = ABClimbTo300_350(11) - ((ABClimbTo300_350(11) - ABClimbTo300_350(12)) * Var)
            ElseIf ClimbIndex = 6 Then
                ClimbTime = ABClimbTo300_350(12)
            ElseIf ClimbIndex > 6 And ClimbIndex < 6.5 Then
                Var = (ClimbIndex - 6) / (6.5 - 6)
                ClimbTime = ABClimbTo300_350(12) - ((ABClimbTo300_350(12) - ABClimbTo300_350(13)) * Var)
            ElseIf ClimbIndex = 6.5 Then
                ClimbTime = ABClimbTo300_350(13)
            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7 Then
                Var = (ClimbIndex - 6.5) / (7 - 6.5)
                ' Example: ClimbIndex 6.6 gives Var 0.2, and 4.55 + (4.95 - 4.55) × 0.2 = 4.63.
                ClimbTime = ABClimbTo300_350(13) - ((ABClimbTo300_350(13) - ABClimbTo300_350(14)) * Var)
            ElseIf ClimbIndex = 7 Then
                ClimbTime = ABClimbTo300_350(14)
            ElseIf ClimbIndex > 7 And ClimbIndex < 7.5 Then
                Var = (ClimbIndex - 7) / (7.5 - 7)
                ClimbTime = ABClimbTo300_350(14) - ((ABClimbTo300_350(14) - ABClimbTo300_350(15)) * Var)
            ElseIf ClimbIndex = 7.5 Then
                ClimbTime = ABClimbTo300_350(15)
            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8 Then
                Var = (ClimbIndex - 7.5) / (8 - 7.5)
                ClimbTime = ABClimbTo300_350(15) - ((ABClimbTo300_350(15) - ABClimbTo300_350(16)) * Var)
            ElseIf ClimbIndex = 8 Then
                ClimbTime = ABClimbTo300_350(16)
            ElseIf ClimbIndex > 8 And ClimbIndex < 8.5 Then
                Var = (ClimbIndex - 8) / (8.5 - 8)
                ClimbTime = ABClimbTo300_350(16) - ((ABClimbTo300_350(16) - ABClimbTo300_350(17)) * Var)
            ElseIf ClimbIndex = 8.5 Then
                ClimbTime = ABClimbTo300_350(17)
            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9 Then
                Var = (ClimbIndex - 8.5) / (9 - 8.5)
                ClimbTime = ABClimbTo300_350(17) - ((ABClimbTo300_350(17) - ABClimbTo300_350(18)) * Var)
            ElseIf ClimbIndex = 9 Then
                ClimbTime = ABClimbTo300_350(18)
            ElseIf ClimbIndex > 9 And ClimbIndex < 9.5 Then
                Var = (ClimbIndex - 9) / (9.5 - 9)
                ' Example: ClimbIndex 9.2 gives Var 0.4, and 7 + (7.6 - 7) × 0.4 = 7.24. This is
                ' the last span in this column where the time rises.
                ClimbTime = ABClimbTo300_350(18) - ((ABClimbTo300_350(18) - ABClimbTo300_350(19)) * Var)
            ElseIf ClimbIndex = 9.5 Then
                ClimbTime = ABClimbTo300_350(19)
            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10 Then
                Var = (ClimbIndex - 9.5) / (10 - 9.5)
                ' Elements 19 and 20 are both 7.6, so from ClimbIndex 9.5 upward this column stays
                ' at 7.6.
                ClimbTime = ABClimbTo300_350(19) - ((ABClimbTo300_350(19) - ABClimbTo300_350(20)) * Var)
            ElseIf ClimbIndex = 10 Then
                ClimbTime = ABClimbTo300_350(20)
            ElseIf ClimbIndex > 10 And ClimbIndex < 10.5 Then
                Var = (ClimbIndex - 10) / (10.5 - 10)
                ClimbTime = ABClimbTo300_350(20) - ((ABClimbTo300_350(20) - ABClimbTo300_350(21)) * Var)
            ElseIf ClimbIndex = 10.5 Then
                ClimbTime = ABClimbTo300_350(21)
            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11 Then
                Var = (ClimbIndex - 10.5) / (11 - 10.5)
                ClimbTime = ABClimbTo300_350(21) - ((ABClimbTo300_350(21) - ABClimbTo300_350(22)) * Var)
            ElseIf ClimbIndex = 11 Then
                ClimbTime = ABClimbTo300_350(22)
            ElseIf ClimbIndex > 11 And ClimbIndex < 11.5 Then
                Var = (ClimbIndex - 11) / (11.5 - 11)
                ClimbTime = ABClimbTo300_350(22) - ((ABClimbTo300_350(22) - ABClimbTo300_350(23)) * Var)
            ElseIf ClimbIndex = 11.5 Then
                ClimbTime = ABClimbTo300_350(23)
            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12.0 Then
                Var = (ClimbIndex - 11.5) / (12 - 11.5)
                ClimbTime = ABClimbTo300_350(23) - ((ABClimbTo300_350(23) - ABClimbTo300_350(24)) * Var)
            ElseIf ClimbIndex = 12 Then
                ClimbTime = ABClimbTo300_350(24)
            End If

        ElseIf DragIndex > 300 And DragIndex < 400 Then
            ' Frac measures from column 300 toward column 400 over a span of 100. Example:
            ' DragIndex 340 gives Frac = 40 / 100 = 0.4.
            Frac = (DragIndex - 300) / 100

            ' Row 0 is 0 in both ABClimbTo300_350 and ABClimbTo300_600, so no drag blending is
            ' needed.
            If ClimbIndex = 0 Then
                ClimbTime = ABClimbTo300_350(0)
            ElseIf ClimbIndex > 0 And ClimbIndex < 0.5 Then
                ClimbTime = Interpolate(0, 0.5, ClimbIndex, ABClimbTo300_350(0), ABClimbTo300_600(0), ABClimbTo300_350(1), ABClimbTo300_600(1), Frac)
            ElseIf ClimbIndex = 0.5 Then
                ' Example: DragIndex 320 (Frac 0.2) at ClimbIndex 0.5 gives 0.38 + (0.4 - 0.38) ×
                ' 0.2 = 0.384.
                ClimbTime = ABClimbTo300_350(1) + ((ABClimbTo300_600(1) - ABClimbTo300_350(1)) * Frac)
            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1 Then
                ClimbTime = Interpolate(0.5, 0.5, ClimbIndex, ABClimbTo300_350(1), ABClimbTo300_600(1), ABClimbTo300_350(2), ABClimbTo300_600(2), Frac)
            ElseIf ClimbIndex = 1 Then
                ClimbTime = ABClimbTo300_350(2) + ((ABClimbTo300_600(2) - ABClimbTo300_350(2)) * Frac)
            ElseIf ClimbIndex > 1 And ClimbIndex < 1.5 Then
                ClimbTime = Interpolate(1, 0.5, ClimbIndex, ABClimbTo300_350(2), ABClimbTo300_600(2), ABClimbTo300_350(3), ABClimbTo300_600(3), Frac)
            ElseIf ClimbIndex = 1.5 Then
                ClimbTime = ABClimbTo300_350(3) + ((ABClimbTo300_600(3) - ABClimbTo300_350(3)) * Frac)
            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2 Then
                ClimbTime = Interpolate(1.5, 0.5, ClimbIndex, ABClimbTo300_350(3), ABClimbTo300_600(3), ABClimbTo300_350(4), ABClimbTo300_600(4), Frac)
            ElseIf ClimbIndex = 2 Then
                ClimbTime = ABClimbTo300_350(4) + ((ABClimbTo300_600(4) - ABClimbTo300_350(4)) * Frac)
            ElseIf ClimbIndex > 2 And ClimbIndex < 2.5 Then
                ClimbTime = Interpolate(2, 0.5, ClimbIndex, ABClimbTo300_350(4), ABClimbTo300_600(4), ABClimbTo300_350(5), ABClimbTo300_600(5), Frac)
            ElseIf ClimbIndex = 2.5 Then
                ' Example: DragIndex 310 (Frac 0.1) at ClimbIndex 2.5 gives 1.85 + (2.13 - 1.85) ×
                ' 0.1 = 1.878.
                ClimbTime = ABClimbTo300_350(5) + ((ABClimbTo300_600(5) - ABClimbTo300_350(5)) * Frac)
            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3 Then
                ClimbTime = Interpolate(2.5, 0.5, ClimbIndex, ABClimbTo300_350(5), ABClimbTo300_600(5), ABClimbTo300_350(6), ABClimbTo300_600(6), Frac)
            ElseIf ClimbIndex = 3 Then
                ' Example: DragIndex 340 (Frac 0.4) at ClimbIndex 3 gives 2.2 + (2.55 - 2.2) × 0.4
                ' = 2.34.
                ClimbTime = ABClimbTo300_350(6) + ((ABClimbTo300_600(6) - ABClimbTo300_350(6)) * Frac)
            ElseIf ClimbIndex > 3 And ClimbIndex < 3.5 Then
                ClimbTime = Interpolate(3, 0.5, ClimbIndex, ABClimbTo300_350(6), ABClimbTo300_600(6), ABClimbTo300_350(7), ABClimbTo300_600(7), Frac)
            ElseIf ClimbIndex = 3.5 Then
                ClimbTime = ABClimbTo300_350(7) + ((ABClimbTo300_600(7) - ABClimbTo300_350(7)) * Frac)
            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4 Then
                ClimbTime = Interpolate(3.5, 0.5, ClimbIndex, ABClimbTo300_350(7), ABClimbTo300_600(7), ABClimbTo300_350(8), ABClimbTo300_600(8), Frac)
            ElseIf ClimbIndex = 4 Then
                ClimbTime = ABClimbTo300_350(8) + ((ABClimbTo300_600(8) - ABClimbTo300_350(8)) * Frac)
            ElseIf ClimbIndex > 4 And ClimbIndex < 4.5 Then
                ClimbTime = Interpolate(4, 0.5, ClimbIndex, ABClimbTo300_350(8), ABClimbTo300_600(8), ABClimbTo300_350(9), ABClimbTo300_600(9), Frac)
            ElseIf ClimbIndex = 4.5 Then
                ClimbTime = ABClimbTo300_350(9) + ((ABClimbTo300_600(9) - ABClimbTo300_350(9)) * Frac)
            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5 Then
                ClimbTime = Interpolate(4.5, 0.5, ClimbIndex, ABClimbTo300_350(9), ABClimbTo300_600(9), ABClimbTo300_350(10), ABClimbTo300_600(10), Frac)
            ElseIf ClimbIndex = 5 Then
                ClimbTime = ABClimbTo300_350(10) + ((ABClimbTo300_600(10) - ABClimbTo300_350(10)) * Frac)
            ElseIf ClimbIndex > 5 And ClimbIndex < 5.5 Then
                ClimbTime = Interpolate(5, 0.5, ClimbIndex, ABClimbTo300_350(10), ABClimbTo300_600(10), ABClimbTo300_350(11), ABClimbTo300_600(11), Frac)
            ElseIf ClimbIndex = 5.5 Then
                ClimbTime = ABClimbTo300_350(11) + ((ABClimbTo300_600(11) - ABClimbTo300_350(11)) * Frac)
            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6 Then
                ClimbTime = Interpolate(5.5, 0.5, ClimbIndex, ABClimbTo300_350(11), ABClimbTo300_600(11), ABClimbTo300_350(12), ABClimbTo300_600(12), Frac)
            ElseIf ClimbIndex = 6 Then
                ' Example: DragIndex 370 (Frac 0.7) at ClimbIndex 6 gives 4.15 + (5.2 - 4.15) ×
                ' 0.7 = 4.885.
                ClimbTime = ABClimbTo300_350(12) + ((ABClimbTo300_600(12) - ABClimbTo300_350(12)) * Frac)
            ElseIf ClimbIndex > 6 And ClimbIndex < 6.5 Then
                ClimbTime = Interpolate(6, 0.5, ClimbIndex, ABClimbTo300_350(12), ABClimbTo300_600(12), ABClimbTo300_350(13), ABClimbTo300_600(13), Frac)
            ElseIf ClimbIndex = 6.5 Then
                ClimbTime = ABClimbTo300_350(13) + ((ABClimbTo300_600(13) - ABClimbTo300_350(13)) * Frac)
            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7 Then
                ClimbTime = Interpolate(6.5, 0.5, ClimbIndex, ABClimbTo300_350(13), ABClimbTo300_600(13), ABClimbTo300_350(14), ABClimbTo300_600(14), Frac)
            ElseIf ClimbIndex = 7 Then
                ClimbTime = ABClimbTo300_350(14) + ((ABClimbTo300_600(14) - ABClimbTo300_350(14)) * Frac)
            ElseIf ClimbIndex > 7 And ClimbIndex < 7.5 Then
                ClimbTime = Interpolate(7, 0.5, ClimbIndex, ABClimbTo300_350(14), ABClimbTo300_600(14), ABClimbTo300_350(15), ABClimbTo300_600(15), Frac)
            ElseIf ClimbIndex = 7.5 Then
                ClimbTime = ABClimbTo300_350(15) + ((ABClimbTo300_600(15) - ABClimbTo300_350(15)) * Frac)
            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8 Then
                ClimbTime = Interpolate(7.5, 0.5, ClimbIndex, ABClimbTo300_350(15), ABClimbTo300_600(15), ABClimbTo300_350(16), ABClimbTo300_600(16), Frac)
            ElseIf ClimbIndex = 8 Then
                ' Example: DragIndex 350 (Frac 0.5) at ClimbIndex 8 gives 5.9 + (7.5 - 5.9) × 0.5
                ' = 6.7. At this row the upper column has already reached its 7.5 ceiling while
                ' the lower is still rising.
                ClimbTime = ABClimbTo300_350(16) + ((ABClimbTo300_600(16) - ABClimbTo300_350(16)) * Frac)
            ElseIf ClimbIndex > 8 And ClimbIndex < 8.5 Then
                ClimbTime = Interpolate(8, 0.5, ClimbIndex, ABClimbTo300_350(16), ABClimbTo300_600(16), ABClimbTo300_350(17), ABClimbTo300_600(17), Frac)
            ElseIf ClimbIndex = 8.5 Then
                ClimbTime = ABClimbTo300_350(17) + ((ABClimbTo300_600(17) - ABClimbTo300_350(17)) * Frac)
            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9 Then
                ClimbTime = Interpolate(8.5, 0.5, ClimbIndex, ABClimbTo300_350(17), ABClimbTo300_600(17), ABClimbTo300_350(18), ABClimbTo300_600(18), Frac)
            ElseIf ClimbIndex = 9 Then
                ClimbTime = ABClimbTo300_350(18) + ((ABClimbTo300_600(18) - ABClimbTo300_350(18)) * Frac)
            ElseIf ClimbIndex > 9 And ClimbIndex < 9.5 Then
                ClimbTime = Interpolate(9, 0.5, ClimbIndex, ABClimbTo300_350(18), ABClimbTo300_600(18), ABClimbTo300_350(19), ABClimbTo300_600(19), Frac)
            ElseIf ClimbIndex = 9.5 Then
                ClimbTime = ABClimbTo300_350(19) + ((ABClimbTo300_600(19) - ABClimbTo300_350(19)) * Frac)
            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10 Then
                ClimbTime = Interpolate(9.5, 0.5, ClimbIndex, ABClimbTo300_350(19), ABClimbTo300_600(19), ABClimbTo300_350(20), ABClimbTo300_600(20), Frac)
            ElseIf ClimbIndex = 10 Then
                ' From ClimbIndex 9.5 upward both columns sit on their ceilings, 7.6 and 7.5. So
                ' every exact row from 9.5 to 12 in this span gives 7.6 - 0.1 × Frac. DragIndex
                ' 350 gives 7.55 on each of them.
                ClimbTime = ABClimbTo300_350(20) + ((ABClimbTo300_600(20) - ABClimbTo300_350(20)) * Frac)
            ElseIf ClimbIndex > 10 And ClimbIndex < 10.5 Then
                ClimbTime = Interpolate(10, 0.5, ClimbIndex, ABClimbTo300_350(20), ABClimbTo300_600(20), ABClimbTo300_350(21), ABClimbTo300_600(21), Frac)
            ElseIf ClimbIndex = 10.5 Then
                ClimbTime = ABClimbTo300_350(21) + ((ABClimbTo300_600(21) - ABClimbTo300_350(21)) * Frac)
            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11 Then
                ClimbTime = Interpolate(10.5, 0.5, ClimbIndex, ABClimbTo300_350(21), ABClimbTo300_600(21), ABClimbTo300_350(22), ABClimbTo300_600(22), Frac)
            ElseIf ClimbIndex = 11 Then
                ClimbTime = ABClimbTo300_350(22) + ((ABClimbTo300_600(22) - ABClimbTo300_350(22)) * Frac)
            ElseIf ClimbIndex > 11 And ClimbIndex < 11.5 Then
                ClimbTime = Interpolate(11, 0.5, ClimbIndex, ABClimbTo300_350(22), ABClimbTo300_600(22), ABClimbTo300_350(23), ABClimbTo300_600(23), Frac)
            ElseIf ClimbIndex = 11.5 Then
                ClimbTime = ABClimbTo300_350(23) + ((ABClimbTo300_600(23) - ABClimbTo300_350(23)) * Frac)
            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12.0 Then
                ClimbTime = Interpolate(11.5, 0.5, ClimbIndex, ABClimbTo300_350(23), ABClimbTo300_600(23), ABClimbTo300_350(24), ABClimbTo300_600(24), Frac)
            ElseIf ClimbIndex = 12 Then
                ClimbTime = ABClimbTo300_350(24) + ((ABClimbTo300_600(24) - ABClimbTo300_350(24)) * Frac)
            End If
        ElseIf DragIndex = 400 Then
            ' Exact column 400, the last one. A DragIndex above 400 matches no branch, and the
            ' method returns 0.
            If ClimbIndex = 0 Then
                ' Frac plays no part at DragIndex 400; only ABClimbTo300_600 is read. Just below
                ' 400, Frac nears 1, so on exact rows the 300 to 400 span approaches these same
                ' values.
                ClimbTime = ABClimbTo300_600(0)
            ElseIf ClimbIndex > 0 And ClimbIndex < 0.5 Then
                Var = (ClimbIndex - 0) / (0.5)
                ClimbTime = ABClimbTo300_600(0) - ((ABClimbTo300_600(0) - ABClimbTo300_600(1)) * Var)
            ElseIf ClimbIndex = 0.5 Then
                ClimbTime = ABClimbTo300_600(1)
            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1 Then
                Var = (ClimbIndex - 0.5) / (1 - 0.5)
                ' Example: ClimbIndex 0.75 gives Var 0.5, and 0.4 + (0.8 - 0.4) × 0.5 = 0.6.
                ClimbTime = ABClimbTo300_600(1) - ((ABClimbTo300_600(1) - ABClimbTo300_600(2)) * Var)
            ElseIf ClimbIndex = 1 Then
                ClimbTime = ABClimbTo300_600(2)
            ElseIf ClimbIndex > 1 And ClimbIndex < 1.5 Then
                Var = (ClimbIndex - 1) / (1.5 - 1)
                ClimbTime = ABClimbTo300_600(2) - ((ABClimbTo300_600(2) - ABClimbTo300_600(3)) * Var)
            ElseIf ClimbIndex = 1.5 Then
                ClimbTime = ABClimbTo300_600(3)
            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2 Then
                Var = (ClimbIndex - 1.5) / (2 - 1.5)
                ClimbTime = ABClimbTo300_600(3) - ((ABClimbTo300_600(3) - ABClimbTo300_600(4)) * Var)
            ElseIf ClimbIndex = 2 Then
                ClimbTime = ABClimbTo300_600(4)
            ElseIf ClimbIndex > 2 And ClimbIndex < 2.5 Then
                Var = (ClimbIndex - 2) / (2.5 - 2)
                ClimbTime = ABClimbTo300_600(4) - ((ABClimbTo300_600(4) - ABClimbTo300_600(5)) * Var)
            ElseIf ClimbIndex = 2.5 Then
                ClimbTime = ABClimbTo300_600(5)
            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3 Then
                Var = (ClimbIndex - 2.5) / (3 - 2.5)
                ' Example: ClimbIndex 2.9 gives Var 0.8, and 2.13 + (2.55 - 2.13) × 0.8 = 2.466.
                ClimbTime = ABClimbTo300_600(5) - ((ABClimbTo300_600(5) - ABClimbTo300_600(6)) * Var)
            ElseIf ClimbIndex = 3 Then
                ClimbTime = ABClimbTo300_600(6)
            ElseIf ClimbIndex > 3 And ClimbIndex < 3.5 Then
                Var = (ClimbIndex - 3) / (3.5 - 3)
                ClimbTime = ABClimbTo300_600(6) - ((ABClimbTo300_600(6) - ABClimbTo300_600(7)) * Var)
            ElseIf ClimbIndex = 3.5 Then
                ClimbTime = ABClimbTo300_600(7)
            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4 Then
                Var = (ClimbIndex - 3.5) / (4 - 3.5)
                ' Example: ClimbIndex 3.8 gives Var 0.6, and 2.98 + (3.4 - 2.98) × 0.6 = 3.232.
                ClimbTime = ABClimbTo300_600(7) - ((ABClimbTo300_600(7) - ABClimbTo300_600(8)) * Var)
            ElseIf ClimbIndex = 4 Then
                ClimbTime = ABClimbTo300_600(8)
            ElseIf ClimbIndex > 4 And ClimbIndex < 4.5 Then
                Var = (ClimbIndex - 4) / (4.5 - 4)
                ClimbTime = ABClimbTo300_600(8) - ((ABClimbTo300_600(8) - ABClimbTo300_600(9)) * Var)
            ElseIf ClimbIndex = 4.5 Then
                ClimbTime = ABClimbTo300_600(9)
            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5 Then
                Var = (ClimbIndex - 4.5) / (5.0 - 4.5)
                ClimbTime = ABClimbTo300_600(9) - ((ABClimbTo300_600(9) - ABClimbTo300_600(10)) * Var)
            ElseIf ClimbIndex = 5 Then
                ClimbTime = ABClimbTo300_600(10)
            ElseIf ClimbIndex > 5 And ClimbIndex < 5.5 Then
                Var = (ClimbIndex - 5) / (5.5 - 5)
                ClimbTime = ABClimbTo300_600(10) - ((ABClimbTo300_600(10) - ABClimbTo300_600(11)) * Var)
            ElseIf ClimbIndex = 5.5 Then
                ClimbTime = ABClimbTo300_600(11)
            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6 Then
                Var = (ClimbIndex - 5.5) / (6 - 5.5)
                ' Example: ClimbIndex 5.75 gives Var 0.5, and 4.7 + (5.2 - 4.7) × 0.5 = 4.95.
                ClimbTime = ABClimbTo300_600(11) - ((ABClimbTo300_600(11) - ABClimbTo300_600(12)) * Var)
            ElseIf ClimbIndex = 6 Then
                ClimbTime = ABClimbTo300_600(12)
            ElseIf ClimbIndex > 6 And ClimbIndex < 6.5 Then
                Var = (ClimbIndex - 6) / (6.5 - 6)
                ClimbTime = ABClimbTo300_600(12) - ((ABClimbTo300_600(12) - ABClimbTo300_600(13)) * Var)
            ElseIf ClimbIndex = 6.5 Then
                ClimbTime = ABClimbTo300_600(13)
            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7 Then
                Var = (ClimbIndex - 6.5) / (7 - 6.5)
                ClimbTime = ABClimbTo300_600(13) - ((ABClimbTo300_600(13) - ABClimbTo300_600(14)) * Var)
            ElseIf ClimbIndex = 7 Then
                ClimbTime = ABClimbTo300_600(14)
            ElseIf ClimbIndex > 7 And ClimbIndex < 7.5 Then
                Var = (ClimbIndex - 7) / (7.5 - 7)
                ClimbTime = ABClimbTo300_600(14) - ((ABClimbTo300_600(14) - ABClimbTo300_600(15)) * Var)
            ElseIf ClimbIndex = 7.5 Then
                ClimbTime = ABClimbTo300_600(15)
            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8 Then
                Var = (ClimbIndex - 7.5) / (8 - 7.5)
                ' Example: ClimbIndex 7.9 gives Var 0.8, and 6.9 + (7.5 - 6.9) × 0.8 = 7.38. This
                ' is the last span in this column where the time still rises.
                ClimbTime = ABClimbTo300_600(15) - ((ABClimbTo300_600(15) - ABClimbTo300_600(16)) * Var)
            ElseIf ClimbIndex = 8 Then
                ClimbTime = ABClimbTo300_600(16)
            ElseIf ClimbIndex > 8 And ClimbIndex < 8.5 Then
                Var = (ClimbIndex - 8) / (8.5 - 8)
                ' Elements 16 and 17 are both 7.5, so from ClimbIndex 8 upward this column stays
                ' at 7.5.
                ClimbTime = ABClimbTo300_600(16) - ((ABClimbTo300_600(16) - ABClimbTo300_600(17)) * Var)
            ElseIf ClimbIndex = 8.5 Then
                ClimbTime = ABClimbTo300_600(17)
            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9 Then
                Var = (ClimbIndex - 8.5) / (9 - 8.5)
                ClimbTime = ABClimbTo300_600(17) - ((ABClimbTo300_600(17) - ABClimbTo300_600(18)) * Var)
            ElseIf ClimbIndex = 9 Then
                ClimbTime = ABClimbTo300_600(18)
            ElseIf ClimbIndex > 9 And ClimbIndex < 9.5 Then
                Var = (ClimbIndex - 9) / (9.5 - 9)
                ClimbTime = ABClimbTo300_600(18) - ((ABClimbTo300_600(18) - ABClimbTo300_600(19)) * Var)
            ElseIf ClimbIndex = 9.5 Then
                ClimbTime = ABClimbTo300_600(19)
            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10 Then
                Var = (ClimbIndex - 9.5) / (10 - 9.5)
                ClimbTime = ABClimbTo300_600(19) - ((ABClimbTo300_600(19) - ABClimbTo300_600(20)) * Var)
            ElseIf ClimbIndex = 10 Then
                ClimbTime = ABClimbTo300_600(20)
            ElseIf ClimbIndex > 10 And ClimbIndex < 10.5 Then
                Var = (ClimbIndex - 10) / (10.5 - 10)
                ClimbTime = ABClimbTo300_600(20) - ((ABClimbTo300_600(20) - ABClimbTo300_600(21)) * Var)
            ElseIf ClimbIndex = 10.5 Then
                ClimbTime = ABClimbTo300_600(21)
            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11 Then
                Var = (ClimbIndex - 10.5) / (11 - 10.5)
                ClimbTime = ABClimbTo300_600(21) - ((ABClimbTo300_600(21) - ABClimbTo300_600(22)) * Var)
            ElseIf ClimbIndex = 11 Then
                ClimbTime = ABClimbTo300_600(22)
            ElseIf ClimbIndex > 11 And ClimbIndex < 11.5 Then
                Var = (ClimbIndex - 11) / (11.5 - 11)
                ClimbTime = ABClimbTo300_600(22) - ((ABClimbTo300_600(22) - ABClimbTo300_600(23)) * Var)
            ElseIf ClimbIndex = 11.5 Then
                ' Element 23 is 7.5. With ISA_Dev -20, the temperature step gives 7.5 + 7.5 / 100
                ' × (0.67 × -20) = 7.5 - 1.005 = 6.495. The cold-side scale is 1 + 0.0067 ×
                ' ISA_Dev, so it stays above zero down to ISA_Dev -149 and crosses zero between
                ' -149 and -150.
                ClimbTime = ABClimbTo300_600(23)
            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12.0 Then
                Var = (ClimbIndex - 11.5) / (12 - 11.5)
                ClimbTime = ABClimbTo300_600(23) - ((ABClimbTo300_600(23) - ABClimbTo300_600(24)) * Var)
            ElseIf ClimbIndex = 12 Then
                ' This reads 7.5, the top of the last column. With ISA_Dev +10 the temperature
                ' step turns it into 7.5 + 7.5 / 100 × 21.3 = 9.0975. The warm side has no cap, so
                ' the scale grows without limit as ISA_Dev rises.
                ClimbTime = ABClimbTo300_600(24)
            End If
        End If

        ' The temperature correction scales the table time by a percentage for each unit of
        ' ISA_Dev. Below standard the rate is 0.67 percent per unit, and above standard it is 2.13
        ' percent per unit, so cold shortens the time and heat lengthens it at different rates. It
        ' runs after all interpolation, so it acts on the blended time. A ClimbTime of 0 from an
        ' unmatched input stays 0.
        If ISA_Dev < 0 Then
            ' Example: ClimbTime 4.0 with ISA_Dev -10 gives 4.0 / 100 × (0.67 × -10) = -0.268, so
            ' the result is 3.732.
            ClimbTime += (ClimbTime / 100) * (0.67 * ISA_Dev)
        ElseIf ISA_Dev > 0 Then
            ' Example: ClimbTime 4.0 with ISA_Dev +10 gives 4.0 / 100 × (2.13 × 10) = 0.852, so
            ' the result is 4.852.
            ClimbTime += (ClimbTime / 100) * (2.13 * ISA_Dev)
        End If

        ' When ISA_Dev is 0, both branches are skipped and the table value is returned unchanged.
        Return ClimbTime
    End Function
#End Region
End Class
