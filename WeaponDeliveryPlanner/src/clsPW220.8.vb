Partial Public Class clsPW220

    ''' <summary>
    ''' Reads the military-power climb distance chart by ClimbIndex (0 to 12, rows every 0.5) and
    ''' DragIndex (0 to 400, columns at 0, 50, 100, 150, 200, 300, 400). It interpolates linearly
    ''' along whichever axes fall between chart points, then adjusts the result by ISA_Dev. The
    ''' tables are rebuilt on every call, and no state is kept between calls.
    ''' </summary>
    Public Function SolderaClimbDistance(ClimbIndex As Double, DragIndex As Double, ISA_Dev As Integer) As Double

        ' A Visual Basic local Double starts at 0, so this stays 0 whenever no branch matches. No
        ' branch matches when DragIndex is outside 0 to 400, when ClimbIndex is outside 0 to 12,
        ' or when either input is NaN. In those cases the function returns 0 rather than raising
        ' an error, and callers cannot tell that result from a real zero-climb reading.
        Dim SolderaClimbDistanceValue As Double
        ' F is the fraction of the way DragIndex lies between two chart columns, and is set only
        ' in the between-column branches. G is the fraction between two climb breakpoints, and is
        ' set only in the exact-column branches. Neither value carries over between calls.
        Dim F As Double
        ' G is reassigned right before each use, so a value left from an earlier branch never
        ' reaches a result within one call. The blend blocks never touch G and hand the climb axis
        ' to Interpolate instead.
        Dim G As Double

        ' Each array is declared with upper bound 24, which gives 25 entries, indices 0 to 24.
        ' Index i belongs to ClimbIndex i * 0.5, so index 24 is ClimbIndex 12. The arrays are
        ' columns of the chart at DragIndex 0, 50, 100, 150, 200, 300 and 400. Adding a row or
        ' column means extending every array and every branch chain below, because the breakpoints
        ' are written out by hand.
        Dim Time00(24) As Double
        ' Time50 is read by three blocks: the blend with Time00 for DragIndex between 0 and 50,
        ' the exact-50 block, and the blend with Time100 between 50 and 100. Editing one of its
        ' entries therefore shifts results for every DragIndex from just above 0 to just below
        ' 100.
        Dim Time50(24) As Double
        ' Time100 feeds the blend from 50 to 100, the exact-100 block and the blend from 100 to
        ' 150. Its entries shape every DragIndex strictly between 50 and 150.
        Dim Time100(24) As Double
        ' Time150 feeds the blend from 100 to 150, the exact-150 block and the blend from 150 to
        ' 200. Its entries affect every DragIndex strictly between 100 and 200.
        Dim Time150(24) As Double
        ' Time200 feeds the blend from 150 to 200, the exact-200 block and the blend from 200 to
        ' 300. Because its upper neighbour sits 100 away rather than 50, it reaches a wider
        ' stretch of DragIndex than the lighter columns.
        Dim Time200(24) As Double
        ' Time300 feeds the blend from 200 to 300, the exact-300 block and the blend from 300 to
        ' 400. Both of those blends divide by a span of 100.
        Dim Time300(24) As Double
        ' Time400 is the last column and is read only by the blend from 300 to 400 and by the
        ' exact-400 block. With no column above it, it is never the lower corner of a blend.
        Dim Time400(24) As Double

        ' In this column each entry is exactly 10 times its ClimbIndex, so interpolation here
        ' reduces to 10 * ClimbIndex. Example: ClimbIndex 3.2 gives 32.
        Time00(0) = 0
        ' At index 1 the first five columns all hold 5, and only Time300 and Time400 hold 6. A
        ' drag blend at ClimbIndex 0.5 therefore returns 5 for any DragIndex up to 200 and only
        ' starts to move between 200 and 300.
        Time00(1) = 5
        ' Index 2 holds 10 in the first three columns and 11 from Time150 onward. At ClimbIndex 1
        ' the drag blend changes the result only between DragIndex 100 and 150, where it climbs
        ' from 10 toward 11.
        Time00(2) = 10
        ' Index 3 is 15 here, 16 in every column from Time50 to Time300, and 17 in Time400. At
        ' ClimbIndex 1.5 the value therefore moves with drag only in the first interval (0 to 50)
        ' and the last (300 to 400).
        Time00(3) = 15
        ' Index 4 reads 20, 22, 23, 24, 24, 25 and 27 across the seven columns. Time150 and
        ' Time200 agree at this row, so a DragIndex between 150 and 200 gives 24 at ClimbIndex 2
        ' whatever F is.
        Time00(4) = 20
        Time00(5) = 25
        ' Index 6 (ClimbIndex 3) reads 30, 35, 40, 44, 47, 55 and 70 across the columns. None of
        ' the columns has flattened yet, so at this row the result rises steadily with DragIndex.
        Time00(6) = 30
        Time00(7) = 35
        ' Index 8 (ClimbIndex 4) reads 40, 50, 60, 71, 81, 105 and 100. Time300 reaches its peak
        ' here while Time400 has already flattened, so this is the lowest row where the heavier
        ' drag column reads less than its neighbour.
        Time00(8) = 40
        Time00(9) = 45
        Time00(10) = 50
        Time00(11) = 55
        ' At index 12 (ClimbIndex 6) the columns read 60, 86, 112, 120, 120, 105 and 100. The row
        ' rises to a maximum at drag 150 and 200 and then falls, so a reading across DragIndex at
        ' this row goes up and then down.
        Time00(12) = 60
        Time00(13) = 65
        Time00(14) = 70
        Time00(15) = 75
        ' Index 16 (ClimbIndex 8) reads 80, 116, 112, 120, 120, 105 and 100. Apart from Time00,
        ' every column is flat by this row, so the results here depend on drag but barely on
        ' climb.
        Time00(16) = 80
        Time00(17) = 85
        Time00(18) = 90
        Time00(19) = 95
        ' At index 20 (ClimbIndex 10) this column reaches 100, equal to Time400's flat value. From
        ' index 21 onward Time00 exceeds Time400, so at high ClimbIndex the zero-drag column reads
        ' more than the heaviest-drag one.
        Time00(20) = 100
        Time00(21) = 105
        Time00(22) = 110
        Time00(23) = 115
        ' The top entry, 120, equals the flat values of Time150 and Time200. At ClimbIndex 12 the
        ' reading is therefore 120 at DragIndex 0, 150 and 200, and lower at the other columns.
        Time00(24) = 120

        ' This column stops rising at index 15 (ClimbIndex 7.5) and repeats 116 after that. Any
        ' ClimbIndex from 7.5 to 12 therefore reads the same value.
        Time50(0) = 0
        ' Time50 rises by 5, 5, 6, 6, 6, 7, 7, 8, 8, 9, 9, 10, 10, 10 and 10 per half unit up to
        ' index 15. Its step never shrinks before the flat part, and the steps add up to the top
        ' value of 116.
        Time50(1) = 5
        Time50(2) = 10
        ' Index 3 is the first row where Time50 differs from Time00 (16 against 15). Below it, the
        ' exact-breakpoint rows of the 0-to-50 blend return the same number at any F.
        Time50(3) = 16
        Time50(4) = 22
        Time50(5) = 28
        Time50(6) = 35
        Time50(7) = 42
        Time50(8) = 50
        Time50(9) = 58
        Time50(10) = 67
        Time50(11) = 76
        ' Index 12 holds 86, which the DragIndex 50 example reaches at ClimbIndex 6.25 together
        ' with the next entry, 96. Ten units per half step means each 0.1 of ClimbIndex adds 2 in
        ' that interval.
        Time50(12) = 86
        Time50(13) = 96
        Time50(14) = 106
        ' Index 15 holds the peak of 116, reached by a final step of 10. At DragIndex 50, a
        ' ClimbIndex of 7.25 gives G = 0.5, and 106 + (116 - 106) * 0.5 = 111.
        Time50(15) = 116
        ' When both neighbours are equal, the form a - (a - b) * G gives a whatever G is. So every
        ' ClimbIndex above 7.5 at DragIndex 50 returns 116 before the temperature correction.
        Time50(16) = 116
        Time50(17) = 116
        Time50(18) = 116
        Time50(19) = 116
        Time50(20) = 116
        Time50(21) = 116
        Time50(22) = 116
        Time50(23) = 116
        ' Time50(24) = 116 is less than Time00(24) = 120. At ClimbIndex 12 the result therefore
        ' falls slightly as DragIndex moves from 0 toward 50.
        Time50(24) = 116

        ' This column stops rising at index 12 (ClimbIndex 6) and repeats 112 through index 24.
        Time100(0) = 0
        ' Time100 steps by 5, 5, 6, 7, 8, 9, 9, 11, 11, 13, 13 and 15 up to its peak. Its rises
        ' grow faster than Time50's, and it peaks three rows earlier.
        Time100(1) = 5
        Time100(2) = 10
        Time100(3) = 16
        ' Index 4 holds 23 here against 22 in Time50, which is why the DragIndex 75 example at
        ' ClimbIndex 2 lands halfway, on 22.5.
        Time100(4) = 23
        Time100(5) = 31
        Time100(6) = 40
        Time100(7) = 49
        Time100(8) = 60
        Time100(9) = 71
        Time100(10) = 84
        Time100(11) = 97
        ' The peak of 112 is four below Time50's peak of 116 but is reached at ClimbIndex 6 rather
        ' than 7.5. Blending across 50 to 100 at high ClimbIndex therefore mixes two flat values,
        ' 116 and 112.
        Time100(12) = 112
        ' From index 13 on, the column holds 112, so at DragIndex 100 every ClimbIndex from 6 to
        ' 12 reads 112.
        Time100(13) = 112
        Time100(14) = 112
        Time100(15) = 112
        Time100(16) = 112
        Time100(17) = 112
        Time100(18) = 112
        Time100(19) = 112
        Time100(20) = 112
        Time100(21) = 112
        Time100(22) = 112
        Time100(23) = 112
        Time100(24) = 112

        ' This column stops rising at index 11 (ClimbIndex 5.5) and repeats 120 through index 24.
        Time150(0) = 0
        ' Time150 steps by 5, 6, 5, 8, 8, 12, 12, 15, 14, 17 and 18. Unlike the lighter columns,
        ' its steps do not always grow: the step from index 8 to 9 is one smaller than the step
        ' before it.
        Time150(1) = 5
        ' Index 2 holds 11 here, where Time00, Time50 and Time100 hold 10. Time200, Time300 and
        ' Time400 repeat the 11.
        Time150(2) = 11
        Time150(3) = 16
        Time150(4) = 24
        Time150(5) = 32
        Time150(6) = 44
        Time150(7) = 56
        Time150(8) = 71
        Time150(9) = 85
        Time150(10) = 102
        ' The peak of 120 arrives at index 11 (ClimbIndex 5.5), above Time100's peak of 112.
        ' Between DragIndex 100 and 150 the high-climb result therefore rises with drag.
        Time150(11) = 120
        ' From index 12 on the column holds 120, so DragIndex 150 with any ClimbIndex from 5.5 to
        ' 12 gives 120.
        Time150(12) = 120
        Time150(13) = 120
        Time150(14) = 120
        Time150(15) = 120
        Time150(16) = 120
        Time150(17) = 120
        Time150(18) = 120
        Time150(19) = 120
        Time150(20) = 120
        Time150(21) = 120
        Time150(22) = 120
        Time150(23) = 120
        Time150(24) = 120

        ' This column stops rising at index 10 (ClimbIndex 5) and repeats 120 through index 24.
        Time200(0) = 0
        ' Indexes 0 to 4 of Time200 hold 0, 5, 11, 16 and 24, the same numbers as Time150. On
        ' those exact-breakpoint rows the blend between these two columns cannot move the result
        ' away from the Time150 value.
        Time200(1) = 5
        Time200(2) = 11
        Time200(3) = 16
        Time200(4) = 24
        ' Index 5 is where Time200 first departs from Time150 (33 against 32). From here up to
        ' index 10, Time200 stays ahead of Time150: 47 against 44, 63 against 56, 81 against 71,
        ' 98 against 85, and 120 against 102.
        Time200(5) = 33
        Time200(6) = 47
        Time200(7) = 63
        Time200(8) = 81
        Time200(9) = 98
        ' The peak of 120 matches Time150's peak but arrives one row earlier, at ClimbIndex 5.
        ' From index 11 onward the two columns hold identical values.
        Time200(10) = 120
        ' From index 11 on the column holds 120, so DragIndex 200 returns 120 for every ClimbIndex
        ' from 5 to 12.
        Time200(11) = 120
        Time200(12) = 120
        Time200(13) = 120
        Time200(14) = 120
        Time200(15) = 120
        Time200(16) = 120
        Time200(17) = 120
        Time200(18) = 120
        Time200(19) = 120
        Time200(20) = 120
        Time200(21) = 120
        Time200(22) = 120
        Time200(23) = 120
        Time200(24) = 120

        ' This column stops rising at index 8 (ClimbIndex 4) and repeats 105 through index 24.
        Time300(0) = 0
        ' Time300 is the first column whose index 1 is 6 rather than 5. Its index 2 falls back in
        ' line at 11, so its first two steps are 6 and then 5.
        Time300(1) = 6
        Time300(2) = 11
        Time300(3) = 16
        Time300(4) = 25
        Time300(5) = 36
        ' Index 6 jumps to 55 from 36, and the next two steps are 25 each, the largest rises in
        ' this column. Within those intervals each 0.1 of ClimbIndex adds 5 to the value at
        ' DragIndex 300.
        Time300(6) = 55
        Time300(7) = 80
        ' The peak is 105 at ClimbIndex 4, well below Time200's 120. Past ClimbIndex 5, the blend
        ' from 200 to 300 therefore falls as drag rises.
        Time300(8) = 105
        ' From index 9 on the column holds 105, so DragIndex 300 with ClimbIndex from 4 to 12
        ' returns 105.
        Time300(9) = 105
        Time300(10) = 105
        Time300(11) = 105
        Time300(12) = 105
        Time300(13) = 105
        Time300(14) = 105
        Time300(15) = 105
        Time300(16) = 105
        Time300(17) = 105
        Time300(18) = 105
        Time300(19) = 105
        Time300(20) = 105
        Time300(21) = 105
        Time300(22) = 105
        Time300(23) = 105
        Time300(24) = 105

        ' This column stops rising at index 7 (ClimbIndex 3.5) and repeats 100 through index 24.
        ' Past their flat points the higher drag columns hold lower values than their neighbours,
        ' so blending across drag there can decrease as DragIndex rises.
        Time400(0) = 0
        ' Time400(1) = 6 matches Time300(1), so at ClimbIndex 0.5 the blend from 300 to 400
        ' returns 6 at any DragIndex in that range.
        Time400(1) = 6
        Time400(2) = 11
        ' Index 3 holds 17, one more than every column from Time50 to Time300. This makes the
        ' 300-to-400 interval the only one that moves at ClimbIndex 1.5 besides the 0-to-50
        ' interval.
        Time400(3) = 17
        Time400(4) = 27
        Time400(5) = 43
        ' Index 6 is 70 and index 7 is 100, a step of 30 over half a unit. In that interval each
        ' 0.1 of ClimbIndex adds 6 at DragIndex 400.
        Time400(6) = 70
        ' The peak of 100 at ClimbIndex 3.5 is both the lowest and the earliest peak of all seven
        ' columns.
        Time400(7) = 100
        ' From index 8 on the column holds 100, so every ClimbIndex from 3.5 to 12 reads 100 at
        ' DragIndex 400.
        Time400(8) = 100
        Time400(9) = 100
        Time400(10) = 100
        Time400(11) = 100
        Time400(12) = 100
        Time400(13) = 100
        Time400(14) = 100
        Time400(15) = 100
        Time400(16) = 100
        Time400(17) = 100
        Time400(18) = 100
        Time400(19) = 100
        Time400(20) = 100
        Time400(21) = 100
        Time400(22) = 100
        Time400(23) = 100
        Time400(24) = 100

        ' DragIndex exactly on a chart column uses that one table, with interpolation along
        ' ClimbIndex only. F is neither set nor read on these paths.
        If DragIndex = 0 Then
            ' Each chain pairs an equality test on every 0.5 breakpoint with an open interval test
            ' between breakpoints. Together they cover 0 to 12 with no gaps or overlaps. A
            ' ClimbIndex that misses a breakpoint by a rounding error falls into the neighbouring
            ' open interval instead. That interval returns almost the same value, because the
            ' interpolation meets the table value at each breakpoint.
            If ClimbIndex = 0 Then
                ' Every column's index 0 is 0, and both temperature formulas add a multiple of the
                ' value itself. A ClimbIndex of 0 therefore ends as 0 whatever ISA_Dev is.
                SolderaClimbDistanceValue = Time00(0)
            ElseIf ClimbIndex > 0 And ClimbIndex < 0.5 Then
                ' G is the position of ClimbIndex inside its half-unit interval, from 0 at the
                ' lower breakpoint toward 1 at the upper one. The form a - (a - b) * G equals a +
                ' (b - a) * G, a straight line between the two table entries. Example: ClimbIndex
                ' 0.2 gives G = 0.4, and 0 - (0 - 5) * 0.4 = 2.
                G = (ClimbIndex - 0) / (0.5 - 0)
                SolderaClimbDistanceValue = Time00(0) - ((Time00(0) - Time00(1)) * G)
            ElseIf ClimbIndex = 0.5 Then
                SolderaClimbDistanceValue = Time00(1)
            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1 Then
                ' Every divisor in these chains is the half-unit step 0.5, so G is just twice the
                ' distance above the lower breakpoint. ClimbIndex 0.8 gives G = 0.6, and 5 - (5 -
                ' 10) * 0.6 = 8.
                G = (ClimbIndex - 0.5) / (1 - 0.5)
                SolderaClimbDistanceValue = Time00(1) - ((Time00(1) - Time00(2)) * G)
            ElseIf ClimbIndex = 1 Then
                SolderaClimbDistanceValue = Time00(2)
            ElseIf ClimbIndex > 1 And ClimbIndex < 1.5 Then
                G = (ClimbIndex - 1) / (1.5 - 1)
                ' ClimbIndex 1.2 gives G of about 0.4, and 10 - (10 - 15) * 0.4 = 12. This agrees
                ' with reading 10 times ClimbIndex directly from this column.
                SolderaClimbDistanceValue = Time00(2) - ((Time00(2) - Time00(3)) * G)
            ElseIf ClimbIndex = 1.5 Then
                SolderaClimbDistanceValue = Time00(3)
            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2 Then
                G = (ClimbIndex - 1.5) / (2 - 1.5)
                SolderaClimbDistanceValue = Time00(3) - ((Time00(3) - Time00(4)) * G)
            ElseIf ClimbIndex = 2 Then
                SolderaClimbDistanceValue = Time00(4)
            ElseIf ClimbIndex > 2 And ClimbIndex < 2.5 Then
                G = (ClimbIndex - 2) / (2.5 - 2)
                SolderaClimbDistanceValue = Time00(4) - ((Time00(4) - Time00(5)) * G)
            ElseIf ClimbIndex = 2.5 Then
                SolderaClimbDistanceValue = Time00(5)
            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3 Then
                G = (ClimbIndex - 2.5) / (3 - 2.5)
                SolderaClimbDistanceValue = Time00(5) - ((Time00(5) - Time00(6)) * G)
            ElseIf ClimbIndex = 3 Then
                SolderaClimbDistanceValue = Time00(6)
            ElseIf ClimbIndex > 3 And ClimbIndex < 3.5 Then
                G = (ClimbIndex - 3) / (3.5 - 3)
                SolderaClimbDistanceValue = Time00(6) - ((Time00(6) - Time00(7)) * G)
            ElseIf ClimbIndex = 3.5 Then
                SolderaClimbDistanceValue = Time00(7)
            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4 Then
                G = (ClimbIndex - 3.5) / (4 - 3.5)
                ' ClimbIndex 3.9 gives G of about 0.8, and 35 - (35 - 40) * 0.8 = 39.
                SolderaClimbDistanceValue = Time00(7) - ((Time00(7) - Time00(8)) * G)
            ElseIf ClimbIndex = 4 Then
                SolderaClimbDistanceValue = Time00(8)
            ElseIf ClimbIndex > 4 And ClimbIndex < 4.5 Then
                G = (ClimbIndex - 4) / (4.5 - 4)
                SolderaClimbDistanceValue = Time00(8) - ((Time00(8) - Time00(9)) * G)
            ElseIf ClimbIndex = 4.5 Then
                SolderaClimbDistanceValue = Time00(9)
            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5 Then
                G = (ClimbIndex - 4.5) / (5 - 4.5)
                SolderaClimbDistanceValue = Time00(9) - ((Time00(9) - Time00(10)) * G)
            ElseIf ClimbIndex = 5 Then
                SolderaClimbDistanceValue = Time00(10)
            ElseIf ClimbIndex > 5 And ClimbIndex < 5.5 Then
                G = (ClimbIndex - 5) / (5.5 - 5)
                SolderaClimbDistanceValue = Time00(10) - ((Time00(10) - Time00(11)) * G)
            ElseIf ClimbIndex = 5.5 Then
                SolderaClimbDistanceValue = Time00(11)
            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6 Then
                G = (ClimbIndex - 5.5) / (6 - 5.5)
                ' Because Time00 rises by a constant 5 per half unit, every open interval in this
                ' block has the same slope of 10 per unit of ClimbIndex. No other column behaves
                ' that way.
                SolderaClimbDistanceValue = Time00(11) - ((Time00(11) - Time00(12)) * G)
            ElseIf ClimbIndex = 6 Then
                SolderaClimbDistanceValue = Time00(12)
            ElseIf ClimbIndex > 6 And ClimbIndex < 6.5 Then
                G = (ClimbIndex - 6) / (6.5 - 6)
                SolderaClimbDistanceValue = Time00(12) - ((Time00(12) - Time00(13)) * G)
            ElseIf ClimbIndex = 6.5 Then
                SolderaClimbDistanceValue = Time00(13)
            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7 Then
                G = (ClimbIndex - 6.5) / (7 - 6.5)
                SolderaClimbDistanceValue = Time00(13) - ((Time00(13) - Time00(14)) * G)
            ElseIf ClimbIndex = 7 Then
                SolderaClimbDistanceValue = Time00(14)
            ElseIf ClimbIndex > 7 And ClimbIndex < 7.5 Then
                G = (ClimbIndex - 7) / (7.5 - 7)
                SolderaClimbDistanceValue = Time00(14) - ((Time00(14) - Time00(15)) * G)
            ElseIf ClimbIndex = 7.5 Then
                SolderaClimbDistanceValue = Time00(15)
            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8 Then
                G = (ClimbIndex - 7.5) / (8 - 7.5)
                ' ClimbIndex 7.6 gives G of about 0.2, since 7.6 is not exact in binary, so the
                ' result is close to 76 rather than exactly 76.
                SolderaClimbDistanceValue = Time00(15) - ((Time00(15) - Time00(16)) * G)
            ElseIf ClimbIndex = 8 Then
                SolderaClimbDistanceValue = Time00(16)
            ElseIf ClimbIndex > 8 And ClimbIndex < 8.5 Then
                G = (ClimbIndex - 8) / (8.5 - 8)
                SolderaClimbDistanceValue = Time00(16) - ((Time00(16) - Time00(17)) * G)
            ElseIf ClimbIndex = 8.5 Then
                SolderaClimbDistanceValue = Time00(17)
            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9 Then
                G = (ClimbIndex - 8.5) / (9 - 8.5)
                SolderaClimbDistanceValue = Time00(17) - ((Time00(17) - Time00(18)) * G)
            ElseIf ClimbIndex = 9 Then
                SolderaClimbDistanceValue = Time00(18)
            ElseIf ClimbIndex > 9 And ClimbIndex < 9.5 Then
                G = (ClimbIndex - 9) / (9.5 - 9)
                SolderaClimbDistanceValue = Time00(18) - ((Time00(18) - Time00(19)) * G)
            ElseIf ClimbIndex = 9.5 Then
                SolderaClimbDistanceValue = Time00(19)
            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10 Then
                G = (ClimbIndex - 9.5) / (10 - 9.5)
                SolderaClimbDistanceValue = Time00(19) - ((Time00(19) - Time00(20)) * G)
            ElseIf ClimbIndex = 10 Then
                SolderaClimbDistanceValue = Time00(20)
            ElseIf ClimbIndex > 10 And ClimbIndex < 10.5 Then
                G = (ClimbIndex - 10) / (10.5 - 10)
                SolderaClimbDistanceValue = Time00(20) - ((Time00(20) - Time00(21)) * G)
            ElseIf ClimbIndex = 10.5 Then
                SolderaClimbDistanceValue = Time00(21)
            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11 Then
                G = (ClimbIndex - 10.5) / (11 - 10.5)
                SolderaClimbDistanceValue = Time00(21) - ((Time00(21) - Time00(22)) * G)
            ElseIf ClimbIndex = 11 Then
                SolderaClimbDistanceValue = Time00(22)
            ElseIf ClimbIndex > 11 And ClimbIndex < 11.5 Then
                G = (ClimbIndex - 11) / (11.5 - 11)
                SolderaClimbDistanceValue = Time00(22) - ((Time00(22) - Time00(23)) * G)
            ElseIf ClimbIndex = 11.5 Then
                SolderaClimbDistanceValue = Time00(23)
            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12 Then
                G = (ClimbIndex - 11.5) / (12 - 11.5)
                ' ClimbIndex 11.9 gives G of about 0.8, and 115 + 5 * 0.8 = 119.
                SolderaClimbDistanceValue = Time00(23) - ((Time00(23) - Time00(24)) * G)
            ElseIf ClimbIndex = 12 Then
                ' 12 is the highest row. A ClimbIndex even slightly above 12, such as 12.0001,
                ' fails every test in this chain and leaves the result at 0.
                SolderaClimbDistanceValue = Time00(24)
            End If
        ElseIf DragIndex > 0 And DragIndex < 50 Then
            ' DragIndex strictly between 0 and 50 blends the Time00 and Time50 columns. Example:
            ' DragIndex 10 gives F = 0.2. At ClimbIndex 4 that yields 40 + (50 - 40) * 0.2 = 42.
            F = (DragIndex - 0) / (50 - 0)
            ' The tests in each chain are disjoint, so reordering the ElseIf arms would not change
            ' which one runs. Visual Basic's And evaluates both comparisons, which is harmless
            ' here because they have no side effects.
            If ClimbIndex = 0 Then
                ' At ClimbIndex 0, the lower column is used and F is ignored. This is only correct
                ' because every table holds 0 at index 0. Giving any table a nonzero first entry
                ' would require blending this case with F like the other breakpoints.
                SolderaClimbDistanceValue = Time00(0)
            ElseIf ClimbIndex > 0 And ClimbIndex < 0.5 Then
                ' Interpolate receives, in order: the lower climb breakpoint, the fixed climb step
                ' of 0.5, the actual ClimbIndex, then four corner values, then F. The corners are
                ' lower drag column at the lower row, upper drag column at the lower row, lower
                ' drag column at the upper row, and upper drag column at the upper row. Every call
                ' in the between-column blocks keeps this argument order. Swapping two corners
                ' would silently skew results without any error.
                SolderaClimbDistanceValue = Interpolate(0, 0.5, ClimbIndex, Time00(0), Time50(0), Time00(1), Time50(1), F)
            ElseIf ClimbIndex = 0.5 Then
                ' On an exact climb breakpoint, only the drag axis needs blending, so this reads
                ' the two columns at the same row and mixes them by F. Interpolate is skipped
                ' here.
                SolderaClimbDistanceValue = Time00(1) + ((Time50(1) - Time00(1)) * F)
            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1 Then
                ' The corners here are Time00(1) = 5, Time50(1) = 5, Time00(2) = 10 and Time50(2)
                ' = 10. The two drag columns agree on both rows of this cell.
                SolderaClimbDistanceValue = Interpolate(0.5, 0.5, ClimbIndex, Time00(1), Time50(1), Time00(2), Time50(2), F)
            ElseIf ClimbIndex = 1 Then
                SolderaClimbDistanceValue = Time00(2) + ((Time50(2) - Time00(2)) * F)
            ElseIf ClimbIndex > 1 And ClimbIndex < 1.5 Then
                ' The corners are 10, 10, 15 and 16, so the two columns differ only on the upper
                ' row of this cell.
                SolderaClimbDistanceValue = Interpolate(1, 0.5, ClimbIndex, Time00(2), Time50(2), Time00(3), Time50(3), F)
            ElseIf ClimbIndex = 1.5 Then
                ' DragIndex 25 gives F = 0.5, and 15 + (16 - 15) * 0.5 = 15.5.
                SolderaClimbDistanceValue = Time00(3) + ((Time50(3) - Time00(3)) * F)
            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2 Then
                SolderaClimbDistanceValue = Interpolate(1.5, 0.5, ClimbIndex, Time00(3), Time50(3), Time00(4), Time50(4), F)
            ElseIf ClimbIndex = 2 Then
                SolderaClimbDistanceValue = Time00(4) + ((Time50(4) - Time00(4)) * F)
            ElseIf ClimbIndex > 2 And ClimbIndex < 2.5 Then
                SolderaClimbDistanceValue = Interpolate(2, 0.5, ClimbIndex, Time00(4), Time50(4), Time00(5), Time50(5), F)
            ElseIf ClimbIndex = 2.5 Then
                SolderaClimbDistanceValue = Time00(5) + ((Time50(5) - Time00(5)) * F)
            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3 Then
                SolderaClimbDistanceValue = Interpolate(2.5, 0.5, ClimbIndex, Time00(5), Time50(5), Time00(6), Time50(6), F)
            ElseIf ClimbIndex = 3 Then
                SolderaClimbDistanceValue = Time00(6) + ((Time50(6) - Time00(6)) * F)
            ElseIf ClimbIndex > 3 And ClimbIndex < 3.5 Then
                SolderaClimbDistanceValue = Interpolate(3, 0.5, ClimbIndex, Time00(6), Time50(6), Time00(7), Time50(7), F)
            ElseIf ClimbIndex = 3.5 Then
                SolderaClimbDistanceValue = Time00(7) + ((Time50(7) - Time00(7)) * F)
            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4 Then
                SolderaClimbDistanceValue = Interpolate(3.5, 0.5, ClimbIndex, Time00(7), Time50(7), Time00(8), Time50(8), F)
            ElseIf ClimbIndex = 4 Then
                SolderaClimbDistanceValue = Time00(8) + ((Time50(8) - Time00(8)) * F)
            ElseIf ClimbIndex > 4 And ClimbIndex < 4.5 Then
                SolderaClimbDistanceValue = Interpolate(4, 0.5, ClimbIndex, Time00(8), Time50(8), Time00(9), Time50(9), F)
            ElseIf ClimbIndex = 4.5 Then
                SolderaClimbDistanceValue = Time00(9) + ((Time50(9) - Time00(9)) * F)
            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5 Then
                SolderaClimbDistanceValue = Interpolate(4.5, 0.5, ClimbIndex, Time00(9), Time50(9), Time00(10), Time50(10), F)
            ElseIf ClimbIndex = 5 Then
                SolderaClimbDistanceValue = Time00(10) + ((Time50(10) - Time00(10)) * F)
            ElseIf ClimbIndex > 5 And ClimbIndex < 5.5 Then
                SolderaClimbDistanceValue = Interpolate(5, 0.5, ClimbIndex, Time00(10), Time50(10), Time00(11), Time50(11), F)
            ElseIf ClimbIndex = 5.5 Then
                SolderaClimbDistanceValue = Time00(11) + ((Time50(11) - Time00(11)) * F)
            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6 Then
                SolderaClimbDistanceValue = Interpolate(5.5, 0.5, ClimbIndex, Time00(11), Time50(11), Time00(12), Time50(12), F)
            ElseIf ClimbIndex = 6 Then
                SolderaClimbDistanceValue = Time00(12) + ((Time50(12) - Time00(12)) * F)
            ElseIf ClimbIndex > 6 And ClimbIndex < 6.5 Then
                SolderaClimbDistanceValue = Interpolate(6, 0.5, ClimbIndex, Time00(12), Time50(12), Time00(13), Time50(13), F)
            ElseIf ClimbIndex = 6.5 Then
                SolderaClimbDistanceValue = Time00(13) + ((Time50(13) - Time00(13)) * F)
            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7 Then
                SolderaClimbDistanceValue = Interpolate(6.5, 0.5, ClimbIndex, Time00(13), Time50(13), Time00(14), Time50(14), F)
            ElseIf ClimbIndex = 7 Then
                SolderaClimbDistanceValue = Time00(14) + ((Time50(14) - Time00(14)) * F)
            ElseIf ClimbIndex > 7 And ClimbIndex < 7.5 Then
                SolderaClimbDistanceValue = Interpolate(7, 0.5, ClimbIndex, Time00(14), Time50(14), Time00(15), Time50(15), F)
            ElseIf ClimbIndex = 7.5 Then
                ' At ClimbIndex 7.5 the columns hold 75 and 116. DragIndex 40 gives F = 0.8, and
                ' 75 + (116 - 75) * 0.8 = 107.8, which shows how steeply this interval climbs with
                ' drag at high rows.
                SolderaClimbDistanceValue = Time00(15) + ((Time50(15) - Time00(15)) * F)
            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8 Then
                SolderaClimbDistanceValue = Interpolate(7.5, 0.5, ClimbIndex, Time00(15), Time50(15), Time00(16), Time50(16), F)
            ElseIf ClimbIndex = 8 Then
                SolderaClimbDistanceValue = Time00(16) + ((Time50(16) - Time00(16)) * F)
            ElseIf ClimbIndex > 8 And ClimbIndex < 8.5 Then
                SolderaClimbDistanceValue = Interpolate(8, 0.5, ClimbIndex, Time00(16), Time50(16), Time00(17), Time50(17), F)
            ElseIf ClimbIndex = 8.5 Then
                SolderaClimbDistanceValue = Time00(17) + ((Time50(17) - Time00(17)) * F)
            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9 Then
                SolderaClimbDistanceValue = Interpolate(8.5, 0.5, ClimbIndex, Time00(17), Time50(17), Time00(18), Time50(18), F)
            ElseIf ClimbIndex = 9 Then
                ' ClimbIndex 9 reads 90 and 116. DragIndex 25 gives F = 0.5, and 90 + 26 * 0.5 =
                ' 103.
                SolderaClimbDistanceValue = Time00(18) + ((Time50(18) - Time00(18)) * F)
            ElseIf ClimbIndex > 9 And ClimbIndex < 9.5 Then
                SolderaClimbDistanceValue = Interpolate(9, 0.5, ClimbIndex, Time00(18), Time50(18), Time00(19), Time50(19), F)
            ElseIf ClimbIndex = 9.5 Then
                SolderaClimbDistanceValue = Time00(19) + ((Time50(19) - Time00(19)) * F)
            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10 Then
                SolderaClimbDistanceValue = Interpolate(9.5, 0.5, ClimbIndex, Time00(19), Time50(19), Time00(20), Time50(20), F)
            ElseIf ClimbIndex = 10 Then
                SolderaClimbDistanceValue = Time00(20) + ((Time50(20) - Time00(20)) * F)
            ElseIf ClimbIndex > 10 And ClimbIndex < 10.5 Then
                SolderaClimbDistanceValue = Interpolate(10, 0.5, ClimbIndex, Time00(20), Time50(20), Time00(21), Time50(21), F)
            ElseIf ClimbIndex = 10.5 Then
                SolderaClimbDistanceValue = Time00(21) + ((Time50(21) - Time00(21)) * F)
            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11 Then
                SolderaClimbDistanceValue = Interpolate(10.5, 0.5, ClimbIndex, Time00(21), Time50(21), Time00(22), Time50(22), F)
            ElseIf ClimbIndex = 11 Then
                SolderaClimbDistanceValue = Time00(22) + ((Time50(22) - Time00(22)) * F)
            ElseIf ClimbIndex > 11 And ClimbIndex < 11.5 Then
                SolderaClimbDistanceValue = Interpolate(11, 0.5, ClimbIndex, Time00(22), Time50(22), Time00(23), Time50(23), F)
            ElseIf ClimbIndex = 11.5 Then
                SolderaClimbDistanceValue = Time00(23) + ((Time50(23) - Time00(23)) * F)
            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12 Then
                SolderaClimbDistanceValue = Interpolate(11.5, 0.5, ClimbIndex, Time00(23), Time50(23), Time00(24), Time50(24), F)
            ElseIf ClimbIndex = 12 Then
                ' At ClimbIndex 12 the upper column is the lower of the two (116 against 120), so
                ' the term (Time50 - Time00) * F is negative. DragIndex 25 gives 120 - 4 * 0.5 =
                ' 118.
                SolderaClimbDistanceValue = Time00(24) + ((Time50(24) - Time00(24)) * F)
            End If
        ElseIf DragIndex = 50 Then
            ' DragIndex exactly 50 reads Time50 alone. Example: ClimbIndex 6.25 gives G = 0.5, and
            ' 86 + (96 - 86) * 0.5 = 91.
            If ClimbIndex = 0 Then
                ' On the exact-breakpoint rows, the 0-to-50 blend tends toward Time50's values as
                ' F nears 1. Those are the same values this block returns, so the two paths meet
                ' at DragIndex 50.
                SolderaClimbDistanceValue = Time50(0)
            ElseIf ClimbIndex > 0 And ClimbIndex < 0.5 Then
                G = (ClimbIndex - 0) / (0.5 - 0)
                SolderaClimbDistanceValue = Time50(0) - ((Time50(0) - Time50(1)) * G)
            ElseIf ClimbIndex = 0.5 Then
                SolderaClimbDistanceValue = Time50(1)
            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1 Then
                G = (ClimbIndex - 0.5) / (1 - 0.5)
                SolderaClimbDistanceValue = Time50(1) - ((Time50(1) - Time50(2)) * G)
            ElseIf ClimbIndex = 1 Then
                SolderaClimbDistanceValue = Time50(2)
            ElseIf ClimbIndex > 1 And ClimbIndex < 1.5 Then
                G = (ClimbIndex - 1) / (1.5 - 1)
                SolderaClimbDistanceValue = Time50(2) - ((Time50(2) - Time50(3)) * G)
            ElseIf ClimbIndex = 1.5 Then
                SolderaClimbDistanceValue = Time50(3)
            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2 Then
                G = (ClimbIndex - 1.5) / (2 - 1.5)
                SolderaClimbDistanceValue = Time50(3) - ((Time50(3) - Time50(4)) * G)
            ElseIf ClimbIndex = 2 Then
                SolderaClimbDistanceValue = Time50(4)
            ElseIf ClimbIndex > 2 And ClimbIndex < 2.5 Then
                G = (ClimbIndex - 2) / (2.5 - 2)
                SolderaClimbDistanceValue = Time50(4) - ((Time50(4) - Time50(5)) * G)
            ElseIf ClimbIndex = 2.5 Then
                SolderaClimbDistanceValue = Time50(5)
            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3 Then
                G = (ClimbIndex - 2.5) / (3 - 2.5)
                SolderaClimbDistanceValue = Time50(5) - ((Time50(5) - Time50(6)) * G)
            ElseIf ClimbIndex = 3 Then
                SolderaClimbDistanceValue = Time50(6)
            ElseIf ClimbIndex > 3 And ClimbIndex < 3.5 Then
                G = (ClimbIndex - 3) / (3.5 - 3)
                SolderaClimbDistanceValue = Time50(6) - ((Time50(6) - Time50(7)) * G)
            ElseIf ClimbIndex = 3.5 Then
                SolderaClimbDistanceValue = Time50(7)
            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4 Then
                G = (ClimbIndex - 3.5) / (4 - 3.5)
                SolderaClimbDistanceValue = Time50(7) - ((Time50(7) - Time50(8)) * G)
            ElseIf ClimbIndex = 4 Then
                SolderaClimbDistanceValue = Time50(8)
            ElseIf ClimbIndex > 4 And ClimbIndex < 4.5 Then
                G = (ClimbIndex - 4) / (4.5 - 4)
                SolderaClimbDistanceValue = Time50(8) - ((Time50(8) - Time50(9)) * G)
            ElseIf ClimbIndex = 4.5 Then
                SolderaClimbDistanceValue = Time50(9)
            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5 Then
                G = (ClimbIndex - 4.5) / (5 - 4.5)
                SolderaClimbDistanceValue = Time50(9) - ((Time50(9) - Time50(10)) * G)
            ElseIf ClimbIndex = 5 Then
                SolderaClimbDistanceValue = Time50(10)
            ElseIf ClimbIndex > 5 And ClimbIndex < 5.5 Then
                G = (ClimbIndex - 5) / (5.5 - 5)
                SolderaClimbDistanceValue = Time50(10) - ((Time50(10) - Time50(11)) * G)
            ElseIf ClimbIndex = 5.5 Then
                SolderaClimbDistanceValue = Time50(11)
            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6 Then
                G = (ClimbIndex - 5.5) / (6 - 5.5)
                ' ClimbIndex 5.8 gives G of about 0.6, and 76 + (86 - 76) * 0.6 = 82.
                SolderaClimbDistanceValue = Time50(11) - ((Time50(11) - Time50(12)) * G)
            ElseIf ClimbIndex = 6 Then
                SolderaClimbDistanceValue = Time50(12)
            ElseIf ClimbIndex > 6 And ClimbIndex < 6.5 Then
                G = (ClimbIndex - 6) / (6.5 - 6)
                SolderaClimbDistanceValue = Time50(12) - ((Time50(12) - Time50(13)) * G)
            ElseIf ClimbIndex = 6.5 Then
                SolderaClimbDistanceValue = Time50(13)
            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7 Then
                G = (ClimbIndex - 6.5) / (7 - 6.5)
                SolderaClimbDistanceValue = Time50(13) - ((Time50(13) - Time50(14)) * G)
            ElseIf ClimbIndex = 7 Then
                SolderaClimbDistanceValue = Time50(14)
            ElseIf ClimbIndex > 7 And ClimbIndex < 7.5 Then
                G = (ClimbIndex - 7) / (7.5 - 7)
                SolderaClimbDistanceValue = Time50(14) - ((Time50(14) - Time50(15)) * G)
            ElseIf ClimbIndex = 7.5 Then
                SolderaClimbDistanceValue = Time50(15)
            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8 Then
                G = (ClimbIndex - 7.5) / (8 - 7.5)
                ' In the flat part both table entries are 116, so (116 - 116) * G is 0 and G has
                ' no effect.
                SolderaClimbDistanceValue = Time50(15) - ((Time50(15) - Time50(16)) * G)
            ElseIf ClimbIndex = 8 Then
                SolderaClimbDistanceValue = Time50(16)
            ElseIf ClimbIndex > 8 And ClimbIndex < 8.5 Then
                G = (ClimbIndex - 8) / (8.5 - 8)
                SolderaClimbDistanceValue = Time50(16) - ((Time50(16) - Time50(17)) * G)
            ElseIf ClimbIndex = 8.5 Then
                SolderaClimbDistanceValue = Time50(17)
            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9 Then
                G = (ClimbIndex - 8.5) / (9 - 8.5)
                SolderaClimbDistanceValue = Time50(17) - ((Time50(17) - Time50(18)) * G)
            ElseIf ClimbIndex = 9 Then
                SolderaClimbDistanceValue = Time50(18)
            ElseIf ClimbIndex > 9 And ClimbIndex < 9.5 Then
                G = (ClimbIndex - 9) / (9.5 - 9)
                SolderaClimbDistanceValue = Time50(18) - ((Time50(18) - Time50(19)) * G)
            ElseIf ClimbIndex = 9.5 Then
                SolderaClimbDistanceValue = Time50(19)
            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10 Then
                G = (ClimbIndex - 9.5) / (10 - 9.5)
                SolderaClimbDistanceValue = Time50(19) - ((Time50(19) - Time50(20)) * G)
            ElseIf ClimbIndex = 10 Then
                SolderaClimbDistanceValue = Time50(20)
            ElseIf ClimbIndex > 10 And ClimbIndex < 10.5 Then
                G = (ClimbIndex - 10) / (10.5 - 10)
                SolderaClimbDistanceValue = Time50(20) - ((Time50(20) - Time50(21)) * G)
            ElseIf ClimbIndex = 10.5 Then
                SolderaClimbDistanceValue = Time50(21)
            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11 Then
                G = (ClimbIndex - 10.5) / (11 - 10.5)
                SolderaClimbDistanceValue = Time50(21) - ((Time50(21) - Time50(22)) * G)
            ElseIf ClimbIndex = 11 Then
                SolderaClimbDistanceValue = Time50(22)
            ElseIf ClimbIndex > 11 And ClimbIndex < 11.5 Then
                G = (ClimbIndex - 11) / (11.5 - 11)
                SolderaClimbDistanceValue = Time50(22) - ((Time50(22) - Time50(23)) * G)
            ElseIf ClimbIndex = 11.5 Then
                SolderaClimbDistanceValue = Time50(23)
            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12 Then
                G = (ClimbIndex - 11.5) / (12 - 11.5)
                SolderaClimbDistanceValue = Time50(23) - ((Time50(23) - Time50(24)) * G)
            ElseIf ClimbIndex = 12 Then
                ' The last row returns 116. A positive ISA_Dev of 1 raises that to 116 + 1.16 *
                ' 4.33, about 121.02.
                SolderaClimbDistanceValue = Time50(24)
            End If


        ElseIf DragIndex > 50 And DragIndex < 100 Then
            ' DragIndex strictly between 50 and 100 blends Time50 and Time100. Example: DragIndex
            ' 75 gives F = 0.5. At ClimbIndex 2 that yields 22 + (23 - 22) * 0.5 = 22.5.
            F = (DragIndex - 50) / (100 - 50)
            If ClimbIndex = 0 Then
                ' As in every blend block, ClimbIndex 0 reads the lower column, here Time50 rather
                ' than Time00. Both hold 0.
                SolderaClimbDistanceValue = Time50(0)
            ElseIf ClimbIndex > 0 And ClimbIndex < 0.5 Then
                SolderaClimbDistanceValue = Interpolate(0, 0.5, ClimbIndex, Time50(0), Time100(0), Time50(1), Time100(1), F)
            ElseIf ClimbIndex = 0.5 Then
                SolderaClimbDistanceValue = Time50(1) + ((Time100(1) - Time50(1)) * F)
            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1 Then
                ' The corners are 5, 5, 10 and 10, so Time50 and Time100 agree on both rows of
                ' this cell.
                SolderaClimbDistanceValue = Interpolate(0.5, 0.5, ClimbIndex, Time50(1), Time100(1), Time50(2), Time100(2), F)
            ElseIf ClimbIndex = 1 Then
                SolderaClimbDistanceValue = Time50(2) + ((Time100(2) - Time50(2)) * F)
            ElseIf ClimbIndex > 1 And ClimbIndex < 1.5 Then
                ' The corners are 10, 10, 16 and 16, so the two columns again agree on both rows.
                SolderaClimbDistanceValue = Interpolate(1, 0.5, ClimbIndex, Time50(2), Time100(2), Time50(3), Time100(3), F)
            ElseIf ClimbIndex = 1.5 Then
                SolderaClimbDistanceValue = Time50(3) + ((Time100(3) - Time50(3)) * F)
            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2 Then
                ' The corners are 16, 16, 22 and 23. This is the first cell in this block where
                ' the columns differ, and only on the upper row.
                SolderaClimbDistanceValue = Interpolate(1.5, 0.5, ClimbIndex, Time50(3), Time100(3), Time50(4), Time100(4), F)
            ElseIf ClimbIndex = 2 Then
                SolderaClimbDistanceValue = Time50(4) + ((Time100(4) - Time50(4)) * F)
            ElseIf ClimbIndex > 2 And ClimbIndex < 2.5 Then
                SolderaClimbDistanceValue = Interpolate(2, 0.5, ClimbIndex, Time50(4), Time100(4), Time50(5), Time100(5), F)
            ElseIf ClimbIndex = 2.5 Then
                SolderaClimbDistanceValue = Time50(5) + ((Time100(5) - Time50(5)) * F)
            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3 Then
                SolderaClimbDistanceValue = Interpolate(2.5, 0.5, ClimbIndex, Time50(5), Time100(5), Time50(6), Time100(6), F)
            ElseIf ClimbIndex = 3 Then
                SolderaClimbDistanceValue = Time50(6) + ((Time100(6) - Time50(6)) * F)
            ElseIf ClimbIndex > 3 And ClimbIndex < 3.5 Then
                SolderaClimbDistanceValue = Interpolate(3, 0.5, ClimbIndex, Time50(6), Time100(6), Time50(7), Time100(7), F)
            ElseIf ClimbIndex = 3.5 Then
                SolderaClimbDistanceValue = Time50(7) + ((Time100(7) - Time50(7)) * F)
            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4 Then
                SolderaClimbDistanceValue = Interpolate(3.5, 0.5, ClimbIndex, Time50(7), Time100(7), Time50(8), Time100(8), F)
            ElseIf ClimbIndex = 4 Then
                SolderaClimbDistanceValue = Time50(8) + ((Time100(8) - Time50(8)) * F)
            ElseIf ClimbIndex > 4 And ClimbIndex < 4.5 Then
                SolderaClimbDistanceValue = Interpolate(4, 0.5, ClimbIndex, Time50(8), Time100(8), Time50(9), Time100(9), F)
            ElseIf ClimbIndex = 4.5 Then
                SolderaClimbDistanceValue = Time50(9) + ((Time100(9) - Time50(9)) * F)
            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5 Then
                SolderaClimbDistanceValue = Interpolate(4.5, 0.5, ClimbIndex, Time50(9), Time100(9), Time50(10), Time100(10), F)
            ElseIf ClimbIndex = 5 Then
                SolderaClimbDistanceValue = Time50(10) + ((Time100(10) - Time50(10)) * F)
            ElseIf ClimbIndex > 5 And ClimbIndex < 5.5 Then
                SolderaClimbDistanceValue = Interpolate(5, 0.5, ClimbIndex, Time50(10), Time100(10), Time50(11), Time100(11), F)
            ElseIf ClimbIndex = 5.5 Then
                SolderaClimbDistanceValue = Time50(11) + ((Time100(11) - Time50(11)) * F)
            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6 Then
                SolderaClimbDistanceValue = Interpolate(5.5, 0.5, ClimbIndex, Time50(11), Time100(11), Time50(12), Time100(12), F)
            ElseIf ClimbIndex = 6 Then
                ' DragIndex 60 gives F = 0.2, and 86 + (112 - 86) * 0.2 = 91.2.
                SolderaClimbDistanceValue = Time50(12) + ((Time100(12) - Time50(12)) * F)
            ElseIf ClimbIndex > 6 And ClimbIndex < 6.5 Then
                SolderaClimbDistanceValue = Interpolate(6, 0.5, ClimbIndex, Time50(12), Time100(12), Time50(13), Time100(13), F)
            ElseIf ClimbIndex = 6.5 Then
                SolderaClimbDistanceValue = Time50(13) + ((Time100(13) - Time50(13)) * F)
            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7 Then
                SolderaClimbDistanceValue = Interpolate(6.5, 0.5, ClimbIndex, Time50(13), Time100(13), Time50(14), Time100(14), F)
            ElseIf ClimbIndex = 7 Then
                SolderaClimbDistanceValue = Time50(14) + ((Time100(14) - Time50(14)) * F)
            ElseIf ClimbIndex > 7 And ClimbIndex < 7.5 Then
                SolderaClimbDistanceValue = Interpolate(7, 0.5, ClimbIndex, Time50(14), Time100(14), Time50(15), Time100(15), F)
            ElseIf ClimbIndex = 7.5 Then
                ' At ClimbIndex 7.5 Time50 is 116 and Time100 is 112, so the result falls as drag
                ' rises. DragIndex 75 gives 116 - 4 * 0.5 = 114.
                SolderaClimbDistanceValue = Time50(15) + ((Time100(15) - Time50(15)) * F)
            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8 Then
                SolderaClimbDistanceValue = Interpolate(7.5, 0.5, ClimbIndex, Time50(15), Time100(15), Time50(16), Time100(16), F)
            ElseIf ClimbIndex = 8 Then
                SolderaClimbDistanceValue = Time50(16) + ((Time100(16) - Time50(16)) * F)
            ElseIf ClimbIndex > 8 And ClimbIndex < 8.5 Then
                SolderaClimbDistanceValue = Interpolate(8, 0.5, ClimbIndex, Time50(16), Time100(16), Time50(17), Time100(17), F)
            ElseIf ClimbIndex = 8.5 Then
                SolderaClimbDistanceValue = Time50(17) + ((Time100(17) - Time50(17)) * F)
            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9 Then
                SolderaClimbDistanceValue = Interpolate(8.5, 0.5, ClimbIndex, Time50(17), Time100(17), Time50(18), Time100(18), F)
            ElseIf ClimbIndex = 9 Then
                SolderaClimbDistanceValue = Time50(18) + ((Time100(18) - Time50(18)) * F)
            ElseIf ClimbIndex > 9 And ClimbIndex < 9.5 Then
                SolderaClimbDistanceValue = Interpolate(9, 0.5, ClimbIndex, Time50(18), Time100(18), Time50(19), Time100(19), F)
            ElseIf ClimbIndex = 9.5 Then
                SolderaClimbDistanceValue = Time50(19) + ((Time100(19) - Time50(19)) * F)
            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10 Then
                SolderaClimbDistanceValue = Interpolate(9.5, 0.5, ClimbIndex, Time50(19), Time100(19), Time50(20), Time100(20), F)
            ElseIf ClimbIndex = 10 Then
                SolderaClimbDistanceValue = Time50(20) + ((Time100(20) - Time50(20)) * F)
            ElseIf ClimbIndex > 10 And ClimbIndex < 10.5 Then
                SolderaClimbDistanceValue = Interpolate(10, 0.5, ClimbIndex, Time50(20), Time100(20), Time50(21), Time100(21), F)
            ElseIf ClimbIndex = 10.5 Then
                SolderaClimbDistanceValue = Time50(21) + ((Time100(21) - Time50(21)) * F)
            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11 Then
                SolderaClimbDistanceValue = Interpolate(10.5, 0.5, ClimbIndex, Time50(21), Time100(21), Time50(22), Time100(22), F)
            ElseIf ClimbIndex = 11 Then
                SolderaClimbDistanceValue = Time50(22) + ((Time100(22) - Time50(22)) * F)
            ElseIf ClimbIndex > 11 And ClimbIndex < 11.5 Then
                SolderaClimbDistanceValue = Interpolate(11, 0.5, ClimbIndex, Time50(22), Time100(22), Time50(23), Time100(23), F)
            ElseIf ClimbIndex = 11.5 Then
                SolderaClimbDistanceValue = Time50(23) + ((Time100(23) - Time50(23)) * F)
            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12 Then
                SolderaClimbDistanceValue = Interpolate(11.5, 0.5, ClimbIndex, Time50(23), Time100(23), Time50(24), Time100(24), F)
            ElseIf ClimbIndex = 12 Then
                ' DragIndex 90 gives F = 0.8, and 116 - 4 * 0.8 = 112.8.
                SolderaClimbDistanceValue = Time50(24) + ((Time100(24) - Time50(24)) * F)
            End If

        ElseIf DragIndex = 100 Then
            ' DragIndex exactly 100 reads Time100 alone. Example: ClimbIndex 5.25 gives G = 0.5,
            ' and 84 + (97 - 84) * 0.5 = 90.5.
            If ClimbIndex = 0 Then
                ' F is not computed in this block. Time100 is read directly, and only G varies
                ' with ClimbIndex.
                SolderaClimbDistanceValue = Time100(0)
            ElseIf ClimbIndex > 0 And ClimbIndex < 0.5 Then
                G = (ClimbIndex - 0) / (0.5 - 0)
                SolderaClimbDistanceValue = Time100(0) - ((Time100(0) - Time100(1)) * G)
            ElseIf ClimbIndex = 0.5 Then
                SolderaClimbDistanceValue = Time100(1)
            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1 Then
                G = (ClimbIndex - 0.5) / (1 - 0.5)
                SolderaClimbDistanceValue = Time100(1) - ((Time100(1) - Time100(2)) * G)
            ElseIf ClimbIndex = 1 Then
                SolderaClimbDistanceValue = Time100(2)
            ElseIf ClimbIndex > 1 And ClimbIndex < 1.5 Then
                G = (ClimbIndex - 1) / (1.5 - 1)
                SolderaClimbDistanceValue = Time100(2) - ((Time100(2) - Time100(3)) * G)
            ElseIf ClimbIndex = 1.5 Then
                SolderaClimbDistanceValue = Time100(3)
            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2 Then
                G = (ClimbIndex - 1.5) / (2 - 1.5)
                ' ClimbIndex 1.6 gives G of about 0.2, and 16 + (23 - 16) * 0.2 = 17.4.
                SolderaClimbDistanceValue = Time100(3) - ((Time100(3) - Time100(4)) * G)
            ElseIf ClimbIndex = 2 Then
                SolderaClimbDistanceValue = Time100(4)
            ElseIf ClimbIndex > 2 And ClimbIndex < 2.5 Then
                G = (ClimbIndex - 2) / (2.5 - 2)
                SolderaClimbDistanceValue = Time100(4) - ((Time100(4) - Time100(5)) * G)
            ElseIf ClimbIndex = 2.5 Then
                SolderaClimbDistanceValue = Time100(5)
            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3 Then
                G = (ClimbIndex - 2.5) / (3 - 2.5)
                SolderaClimbDistanceValue = Time100(5) - ((Time100(5) - Time100(6)) * G)
            ElseIf ClimbIndex = 3 Then
                SolderaClimbDistanceValue = Time100(6)
            ElseIf ClimbIndex > 3 And ClimbIndex < 3.5 Then
                G = (ClimbIndex - 3) / (3.5 - 3)
                SolderaClimbDistanceValue = Time100(6) - ((Time100(6) - Time100(7)) * G)
            ElseIf ClimbIndex = 3.5 Then
                SolderaClimbDistanceValue = Time100(7)
            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4 Then
                G = (ClimbIndex - 3.5) / (4 - 3.5)
                SolderaClimbDistanceValue = Time100(7) - ((Time100(7) - Time100(8)) * G)
            ElseIf ClimbIndex = 4 Then
                SolderaClimbDistanceValue = Time100(8)
            ElseIf ClimbIndex > 4 And ClimbIndex < 4.5 Then
                G = (ClimbIndex - 4) / (4.5 - 4)
                SolderaClimbDistanceValue = Time100(8) - ((Time100(8) - Time100(9)) * G)
            ElseIf ClimbIndex = 4.5 Then
                SolderaClimbDistanceValue = Time100(9)
            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5 Then
                G = (ClimbIndex - 4.5) / (5 - 4.5)
                SolderaClimbDistanceValue = Time100(9) - ((Time100(9) - Time100(10)) * G)
            ElseIf ClimbIndex = 5 Then
                SolderaClimbDistanceValue = Time100(10)
            ElseIf ClimbIndex > 5 And ClimbIndex < 5.5 Then
                G = (ClimbIndex - 5) / (5.5 - 5)
                SolderaClimbDistanceValue = Time100(10) - ((Time100(10) - Time100(11)) * G)
            ElseIf ClimbIndex = 5.5 Then
                SolderaClimbDistanceValue = Time100(11)
            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6 Then
                G = (ClimbIndex - 5.5) / (6 - 5.5)
                ' The interval from 5.5 to 6 covers this column's final rise, 97 to 112. A step of
                ' 15 means each 0.1 of ClimbIndex adds 3.
                SolderaClimbDistanceValue = Time100(11) - ((Time100(11) - Time100(12)) * G)
            ElseIf ClimbIndex = 6 Then
                SolderaClimbDistanceValue = Time100(12)
            ElseIf ClimbIndex > 6 And ClimbIndex < 6.5 Then
                G = (ClimbIndex - 6) / (6.5 - 6)
                ' Past index 12 both entries are 112, so this interval and every later one in this
                ' block return 112.
                SolderaClimbDistanceValue = Time100(12) - ((Time100(12) - Time100(13)) * G)
            ElseIf ClimbIndex = 6.5 Then
                SolderaClimbDistanceValue = Time100(13)
            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7 Then
                G = (ClimbIndex - 6.5) / (7 - 6.5)
                SolderaClimbDistanceValue = Time100(13) - ((Time100(13) - Time100(14)) * G)
            ElseIf ClimbIndex = 7 Then
                SolderaClimbDistanceValue = Time100(14)
            ElseIf ClimbIndex > 7 And ClimbIndex < 7.5 Then
                G = (ClimbIndex - 7) / (7.5 - 7)
                SolderaClimbDistanceValue = Time100(14) - ((Time100(14) - Time100(15)) * G)
            ElseIf ClimbIndex = 7.5 Then
                SolderaClimbDistanceValue = Time100(15)
            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8 Then
                G = (ClimbIndex - 7.5) / (8 - 7.5)
                SolderaClimbDistanceValue = Time100(15) - ((Time100(15) - Time100(16)) * G)
            ElseIf ClimbIndex = 8 Then
                SolderaClimbDistanceValue = Time100(16)
            ElseIf ClimbIndex > 8 And ClimbIndex < 8.5 Then
                G = (ClimbIndex - 8) / (8.5 - 8)
                SolderaClimbDistanceValue = Time100(16) - ((Time100(16) - Time100(17)) * G)
            ElseIf ClimbIndex = 8.5 Then
                SolderaClimbDistanceValue = Time100(17)
            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9 Then
                G = (ClimbIndex - 8.5) / (9 - 8.5)
                SolderaClimbDistanceValue = Time100(17) - ((Time100(17) - Time100(18)) * G)
            ElseIf ClimbIndex = 9 Then
                SolderaClimbDistanceValue = Time100(18)
            ElseIf ClimbIndex > 9 And ClimbIndex < 9.5 Then
                G = (ClimbIndex - 9) / (9.5 - 9)
                SolderaClimbDistanceValue = Time100(18) - ((Time100(18) - Time100(19)) * G)
            ElseIf ClimbIndex = 9.5 Then
                SolderaClimbDistanceValue = Time100(19)
            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10 Then
                G = (ClimbIndex - 9.5) / (10 - 9.5)
                SolderaClimbDistanceValue = Time100(19) - ((Time100(19) - Time100(20)) * G)
            ElseIf ClimbIndex = 10 Then
                SolderaClimbDistanceValue = Time100(20)
            ElseIf ClimbIndex > 10 And ClimbIndex < 10.5 Then
                G = (ClimbIndex - 10) / (10.5 - 10)
                SolderaClimbDistanceValue = Time100(20) - ((Time100(20) - Time100(21)) * G)
            ElseIf ClimbIndex = 10.5 Then
                SolderaClimbDistanceValue = Time100(21)
            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11 Then
                G = (ClimbIndex - 10.5) / (11 - 10.5)
                SolderaClimbDistanceValue = Time100(21) - ((Time100(21) - Time100(22)) * G)
            ElseIf ClimbIndex = 11 Then
                SolderaClimbDistanceValue = Time100(22)
            ElseIf ClimbIndex > 11 And ClimbIndex < 11.5 Then
                G = (ClimbIndex - 11) / (11.5 - 11)
                SolderaClimbDistanceValue = Time100(22) - ((Time100(22) - Time100(23)) * G)
            ElseIf ClimbIndex = 11.5 Then
                SolderaClimbDistanceValue = Time100(23)
            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12 Then
                G = (ClimbIndex - 11.5) / (12 - 11.5)
                SolderaClimbDistanceValue = Time100(23) - ((Time100(23) - Time100(24)) * G)
            ElseIf ClimbIndex = 12 Then
                ' The top row gives 112. An ISA_Dev of -10 turns that into 112 + 1.12 * -6.3,
                ' about 104.94.
                SolderaClimbDistanceValue = Time100(24)
            End If

        ElseIf DragIndex > 100 And DragIndex < 150 Then
            ' DragIndex strictly between 100 and 150 blends Time100 and Time150. Example:
            ' DragIndex 120 gives F = 0.4. At ClimbIndex 5 that yields 84 + (102 - 84) * 0.4 =
            ' 91.2.
            F = (DragIndex - 100) / (150 - 100)
            If ClimbIndex = 0 Then
                ' ClimbIndex 0 reads Time100(0), which is 0.
                SolderaClimbDistanceValue = Time100(0)
            ElseIf ClimbIndex > 0 And ClimbIndex < 0.5 Then
                ' The corners are 0, 0, 5 and 5, so Time100 and Time150 agree on both rows of this
                ' first cell.
                SolderaClimbDistanceValue = Interpolate(0, 0.5, ClimbIndex, Time100(0), Time150(0), Time100(1), Time150(1), F)
            ElseIf ClimbIndex = 0.5 Then
                ' Both columns hold 5 at index 1, so this line returns 5 for every DragIndex
                ' between 100 and 150.
                SolderaClimbDistanceValue = Time100(1) + ((Time150(1) - Time100(1)) * F)
            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1 Then
                SolderaClimbDistanceValue = Interpolate(0.5, 0.5, ClimbIndex, Time100(1), Time150(1), Time100(2), Time150(2), F)
            ElseIf ClimbIndex = 1 Then
                ' ClimbIndex 1 reads 10 and 11. DragIndex 125 gives F = 0.5 and a result of 10.5.
                SolderaClimbDistanceValue = Time100(2) + ((Time150(2) - Time100(2)) * F)
            ElseIf ClimbIndex > 1 And ClimbIndex < 1.5 Then
                SolderaClimbDistanceValue = Interpolate(1, 0.5, ClimbIndex, Time100(2), Time150(2), Time100(3), Time150(3), F)
            ElseIf ClimbIndex = 1.5 Then
                SolderaClimbDistanceValue = Time100(3) + ((Time150(3) - Time100(3)) * F)
            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2 Then
                SolderaClimbDistanceValue = Interpolate(1.5, 0.5, ClimbIndex, Time100(3), Time150(3), Time100(4), Time150(4), F)
            ElseIf ClimbIndex = 2 Then
                SolderaClimbDistanceValue = Time100(4) + ((Time150(4) - Time100(4)) * F)
            ElseIf ClimbIndex > 2 And ClimbIndex < 2.5 Then
                SolderaClimbDistanceValue = Interpolate(2, 0.5, ClimbIndex, Time100(4), Time150(4), Time100(5), Time150(5), F)
            ElseIf ClimbIndex = 2.5 Then
                SolderaClimbDistanceValue = Time100(5) + ((Time150(5) - Time100(5)) * F)
            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3 Then
                SolderaClimbDistanceValue = Interpolate(2.5, 0.5, ClimbIndex, Time100(5), Time150(5), Time100(6), Time150(6), F)
            ElseIf ClimbIndex = 3 Then
                SolderaClimbDistanceValue = Time100(6) + ((Time150(6) - Time100(6)) * F)
            ElseIf ClimbIndex > 3 And ClimbIndex < 3.5 Then
                SolderaClimbDistanceValue = Interpolate(3, 0.5, ClimbIndex, Time100(6), Time150(6), Time100(7), Time150(7), F)
            ElseIf ClimbIndex = 3.5 Then
                SolderaClimbDistanceValue = Time100(7) + ((Time150(7) - Time100(7)) * F)
            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4 Then
                SolderaClimbDistanceValue = Interpolate(3.5, 0.5, ClimbIndex, Time100(7), Time150(7), Time100(8), Time150(8), F)
            ElseIf ClimbIndex = 4 Then
                SolderaClimbDistanceValue = Time100(8) + ((Time150(8) - Time100(8)) * F)
            ElseIf ClimbIndex > 4 And ClimbIndex < 4.5 Then
                SolderaClimbDistanceValue = Interpolate(4, 0.5, ClimbIndex, Time100(8), Time150(8), Time100(9), Time150(9), F)
            ElseIf ClimbIndex = 4.5 Then
                SolderaClimbDistanceValue = Time100(9) + ((Time150(9) - Time100(9)) * F)
            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5 Then
                SolderaClimbDistanceValue = Interpolate(4.5, 0.5, ClimbIndex, Time100(9), Time150(9), Time100(10), Time150(10), F)
            ElseIf ClimbIndex = 5 Then
                SolderaClimbDistanceValue = Time100(10) + ((Time150(10) - Time100(10)) * F)
            ElseIf ClimbIndex > 5 And ClimbIndex < 5.5 Then
                SolderaClimbDistanceValue = Interpolate(5, 0.5, ClimbIndex, Time100(10), Time150(10), Time100(11), Time150(11), F)
            ElseIf ClimbIndex = 5.5 Then
                SolderaClimbDistanceValue = Time100(11) + ((Time150(11) - Time100(11)) * F)
            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6 Then
                SolderaClimbDistanceValue = Interpolate(5.5, 0.5, ClimbIndex, Time100(11), Time150(11), Time100(12), Time150(12), F)
            ElseIf ClimbIndex = 6 Then
                ' At ClimbIndex 6 the columns hold 112 and 120. DragIndex 130 gives F = 0.6, and
                ' 112 + 8 * 0.6 = 116.8.
                SolderaClimbDistanceValue = Time100(12) + ((Time150(12) - Time100(12)) * F)
            ElseIf ClimbIndex > 6 And ClimbIndex < 6.5 Then
                SolderaClimbDistanceValue = Interpolate(6, 0.5, ClimbIndex, Time100(12), Time150(12), Time100(13), Time150(13), F)
            ElseIf ClimbIndex = 6.5 Then
                SolderaClimbDistanceValue = Time100(13) + ((Time150(13) - Time100(13)) * F)
            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7 Then
                SolderaClimbDistanceValue = Interpolate(6.5, 0.5, ClimbIndex, Time100(13), Time150(13), Time100(14), Time150(14), F)
            ElseIf ClimbIndex = 7 Then
                SolderaClimbDistanceValue = Time100(14) + ((Time150(14) - Time100(14)) * F)
            ElseIf ClimbIndex > 7 And ClimbIndex < 7.5 Then
                SolderaClimbDistanceValue = Interpolate(7, 0.5, ClimbIndex, Time100(14), Time150(14), Time100(15), Time150(15), F)
            ElseIf ClimbIndex = 7.5 Then
                SolderaClimbDistanceValue = Time100(15) + ((Time150(15) - Time100(15)) * F)
            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8 Then
                SolderaClimbDistanceValue = Interpolate(7.5, 0.5, ClimbIndex, Time100(15), Time150(15), Time100(16), Time150(16), F)
            ElseIf ClimbIndex = 8 Then
                SolderaClimbDistanceValue = Time100(16) + ((Time150(16) - Time100(16)) * F)
            ElseIf ClimbIndex > 8 And ClimbIndex < 8.5 Then
                SolderaClimbDistanceValue = Interpolate(8, 0.5, ClimbIndex, Time100(16), Time150(16), Time100(17), Time150(17), F)
            ElseIf ClimbIndex = 8.5 Then
                SolderaClimbDistanceValue = Time100(17) + ((Time150(17) - Time100(17)) * F)
            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9 Then
                SolderaClimbDistanceValue = Interpolate(8.5, 0.5, ClimbIndex, Time100(17), Time150(17), Time100(18), Time150(18), F)
            ElseIf ClimbIndex = 9 Then
                SolderaClimbDistanceValue = Time100(18) + ((Time150(18) - Time100(18)) * F)
            ElseIf ClimbIndex > 9 And ClimbIndex < 9.5 Then
                SolderaClimbDistanceValue = Interpolate(9, 0.5, ClimbIndex, Time100(18), Time150(18), Time100(19), Time150(19), F)
            ElseIf ClimbIndex = 9.5 Then
                SolderaClimbDistanceValue = Time100(19) + ((Time150(19) - Time100(19)) * F)
            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10 Then
                SolderaClimbDistanceValue = Interpolate(9.5, 0.5, ClimbIndex, Time100(19), Time150(19), Time100(20), Time150(20), F)
            ElseIf ClimbIndex = 10 Then
                SolderaClimbDistanceValue = Time100(20) + ((Time150(20) - Time100(20)) * F)
            ElseIf ClimbIndex > 10 And ClimbIndex < 10.5 Then
                SolderaClimbDistanceValue = Interpolate(10, 0.5, ClimbIndex, Time100(20), Time150(20), Time100(21), Time150(21), F)
            ElseIf ClimbIndex = 10.5 Then
                SolderaClimbDistanceValue = Time100(21) + ((Time150(21) - Time100(21)) * F)
            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11 Then
                SolderaClimbDistanceValue = Interpolate(10.5, 0.5, ClimbIndex, Time100(21), Time150(21), Time100(22), Time150(22), F)
            ElseIf ClimbIndex = 11 Then
                SolderaClimbDistanceValue = Time100(22) + ((Time150(22) - Time100(22)) * F)
            ElseIf ClimbIndex > 11 And ClimbIndex < 11.5 Then
                SolderaClimbDistanceValue = Interpolate(11, 0.5, ClimbIndex, Time100(22), Time150(22), Time100(23), Time150(23), F)
            ElseIf ClimbIndex = 11.5 Then
                SolderaClimbDistanceValue = Time100(23) + ((Time150(23) - Time100(23)) * F)
            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12 Then
                SolderaClimbDistanceValue = Interpolate(11.5, 0.5, ClimbIndex, Time100(23), Time150(23), Time100(24), Time150(24), F)
            ElseIf ClimbIndex = 12 Then
                ' At ClimbIndex 12 the blend is 112 + 8 * F, so here it rises with drag. In the
                ' 0-to-50 and 50-to-100 intervals it falls.
                SolderaClimbDistanceValue = Time100(24) + ((Time150(24) - Time100(24)) * F)
            End If

        ElseIf DragIndex = 150 Then
            ' DragIndex exactly 150 reads Time150 alone. Example: ClimbIndex 4.75 gives G = 0.5,
            ' and 85 + (102 - 85) * 0.5 = 93.5.
            If ClimbIndex = 0 Then
                ' Time150(0) is 0, which again fixes ClimbIndex 0 at 0.
                SolderaClimbDistanceValue = Time150(0)
            ElseIf ClimbIndex > 0 And ClimbIndex < 0.5 Then
                G = (ClimbIndex - 0) / (0.5 - 0)
                ' ClimbIndex 0.25 gives G = 0.5, and 0 + 5 * 0.5 = 2.5.
                SolderaClimbDistanceValue = Time150(0) - ((Time150(0) - Time150(1)) * G)
            ElseIf ClimbIndex = 0.5 Then
                SolderaClimbDistanceValue = Time150(1)
            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1 Then
                G = (ClimbIndex - 0.5) / (1 - 0.5)
                SolderaClimbDistanceValue = Time150(1) - ((Time150(1) - Time150(2)) * G)
            ElseIf ClimbIndex = 1 Then
                SolderaClimbDistanceValue = Time150(2)
            ElseIf ClimbIndex > 1 And ClimbIndex < 1.5 Then
                G = (ClimbIndex - 1) / (1.5 - 1)
                ' From index 2 to 3 this column rises only 5 (11 to 16), less than the step before
                ' it. ClimbIndex 1.25 gives G = 0.5 and 13.5.
                SolderaClimbDistanceValue = Time150(2) - ((Time150(2) - Time150(3)) * G)
            ElseIf ClimbIndex = 1.5 Then
                SolderaClimbDistanceValue = Time150(3)
            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2 Then
                G = (ClimbIndex - 1.5) / (2 - 1.5)
                SolderaClimbDistanceValue = Time150(3) - ((Time150(3) - Time150(4)) * G)
            ElseIf ClimbIndex = 2 Then
                SolderaClimbDistanceValue = Time150(4)
            ElseIf ClimbIndex > 2 And ClimbIndex < 2.5 Then
                G = (ClimbIndex - 2) / (2.5 - 2)
                SolderaClimbDistanceValue = Time150(4) - ((Time150(4) - Time150(5)) * G)
            ElseIf ClimbIndex = 2.5 Then
                SolderaClimbDistanceValue = Time150(5)
            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3 Then
                G = (ClimbIndex - 2.5) / (3 - 2.5)
                SolderaClimbDistanceValue = Time150(5) - ((Time150(5) - Time150(6)) * G)
            ElseIf ClimbIndex = 3 Then
                SolderaClimbDistanceValue = Time150(6)
            ElseIf ClimbIndex > 3 And ClimbIndex < 3.5 Then
                G = (ClimbIndex - 3) / (3.5 - 3)
                SolderaClimbDistanceValue = Time150(6) - ((Time150(6) - Time150(7)) * G)
            ElseIf ClimbIndex = 3.5 Then
                SolderaClimbDistanceValue = Time150(7)
            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4 Then
                G = (ClimbIndex - 3.5) / (4 - 3.5)
                SolderaClimbDistanceValue = Time150(7) - ((Time150(7) - Time150(8)) * G)
            ElseIf ClimbIndex = 4 Then
                SolderaClimbDistanceValue = Time150(8)
            ElseIf ClimbIndex > 4 And ClimbIndex < 4.5 Then
                G = (ClimbIndex - 4) / (4.5 - 4)
                SolderaClimbDistanceValue = Time150(8) - ((Time150(8) - Time150(9)) * G)
            ElseIf ClimbIndex = 4.5 Then
                SolderaClimbDistanceValue = Time150(9)
            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5 Then
                G = (ClimbIndex - 4.5) / (5 - 4.5)
                SolderaClimbDistanceValue = Time150(9) - ((Time150(9) - Time150(10)) * G)
            ElseIf ClimbIndex = 5 Then
                SolderaClimbDistanceValue = Time150(10)
            ElseIf ClimbIndex > 5 And ClimbIndex < 5.5 Then
                G = (ClimbIndex - 5) / (5.5 - 5)
                ' ClimbIndex 5.2 gives G of about 0.4, and 102 + 18 * 0.4 = 109.2.
                SolderaClimbDistanceValue = Time150(10) - ((Time150(10) - Time150(11)) * G)
            ElseIf ClimbIndex = 5.5 Then
                SolderaClimbDistanceValue = Time150(11)
            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6 Then
                G = (ClimbIndex - 5.5) / (6 - 5.5)
                ' From ClimbIndex 5.5 on, both entries are 120, so G no longer matters and the
                ' result is 120.
                SolderaClimbDistanceValue = Time150(11) - ((Time150(11) - Time150(12)) * G)
            ElseIf ClimbIndex = 6 Then
                SolderaClimbDistanceValue = Time150(12)
            ElseIf ClimbIndex > 6 And ClimbIndex < 6.5 Then
                G = (ClimbIndex - 6) / (6.5 - 6)
                SolderaClimbDistanceValue = Time150(12) - ((Time150(12) - Time150(13)) * G)
            ElseIf ClimbIndex = 6.5 Then
                SolderaClimbDistanceValue = Time150(13)
            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7 Then
                G = (ClimbIndex - 6.5) / (7 - 6.5)
                SolderaClimbDistanceValue = Time150(13) - ((Time150(13) - Time150(14)) * G)
            ElseIf ClimbIndex = 7 Then
                SolderaClimbDistanceValue = Time150(14)
            ElseIf ClimbIndex > 7 And ClimbIndex < 7.5 Then
                G = (ClimbIndex - 7) / (7.5 - 7)
                SolderaClimbDistanceValue = Time150(14) - ((Time150(14) - Time150(15)) * G)
            ElseIf ClimbIndex = 7.5 Then
                SolderaClimbDistanceValue = Time150(15)
            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8 Then
                G = (ClimbIndex - 7.5) / (8 - 7.5)
                SolderaClimbDistanceValue = Time150(15) - ((Time150(15) - Time150(16)) * G)
            ElseIf ClimbIndex = 8 Then
                SolderaClimbDistanceValue = Time150(16)
            ElseIf ClimbIndex > 8 And ClimbIndex < 8.5 Then
                G = (ClimbIndex - 8) / (8.5 - 8)
                SolderaClimbDistanceValue = Time150(16) - ((Time150(16) - Time150(17)) * G)
            ElseIf ClimbIndex = 8.5 Then
                SolderaClimbDistanceValue = Time150(17)
            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9 Then
                G = (ClimbIndex - 8.5) / (9 - 8.5)
                SolderaClimbDistanceValue = Time150(17) - ((Time150(17) - Time150(18)) * G)
            ElseIf ClimbIndex = 9 Then
                SolderaClimbDistanceValue = Time150(18)
            ElseIf ClimbIndex > 9 And ClimbIndex < 9.5 Then
                G = (ClimbIndex - 9) / (9.5 - 9)
                SolderaClimbDistanceValue = Time150(18) - ((Time150(18) - Time150(19)) * G)
            ElseIf ClimbIndex = 9.5 Then
                SolderaClimbDistanceValue = Time150(19)
            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10 Then
                G = (ClimbIndex - 9.5) / (10 - 9.5)
                SolderaClimbDistanceValue = Time150(19) - ((Time150(19) - Time150(20)) * G)
            ElseIf ClimbIndex = 10 Then
                SolderaClimbDistanceValue = Time150(20)
            ElseIf ClimbIndex > 10 And ClimbIndex < 10.5 Then
                G = (ClimbIndex - 10) / (10.5 - 10)
                SolderaClimbDistanceValue = Time150(20) - ((Time150(20) - Time150(21)) * G)
            ElseIf ClimbIndex = 10.5 Then
                SolderaClimbDistanceValue = Time150(21)
            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11 Then
                G = (ClimbIndex - 10.5) / (11 - 10.5)
                SolderaClimbDistanceValue = Time150(21) - ((Time150(21) - Time150(22)) * G)
            ElseIf ClimbIndex = 11 Then
                SolderaClimbDistanceValue = Time150(22)
            ElseIf ClimbIndex > 11 And ClimbIndex < 11.5 Then
                G = (ClimbIndex - 11) / (11.5 - 11)
                SolderaClimbDistanceValue = Time150(22) - ((Time150(22) - Time150(23)) * G)
            ElseIf ClimbIndex = 11.5 Then
                SolderaClimbDistanceValue = Time150(23)
            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12 Then
                G = (ClimbIndex - 11.5) / (12 - 11.5)
                SolderaClimbDistanceValue = Time150(23) - ((Time150(23) - Time150(24)) * G)
            ElseIf ClimbIndex = 12 Then
                ' The top row of Time150 is 120, the same as at every breakpoint from 5.5 upward.
                SolderaClimbDistanceValue = Time150(24)
            End If

        ElseIf DragIndex > 150 And DragIndex < 200 Then
            ' DragIndex strictly between 150 and 200 blends Time150 and Time200. Example:
            ' DragIndex 175 gives F = 0.5. At ClimbIndex 4 that yields 71 + (81 - 71) * 0.5 = 76.
            F = (DragIndex - 150) / (200 - 150)
            If ClimbIndex = 0 Then
                ' ClimbIndex 0 reads Time150(0), which is 0.
                SolderaClimbDistanceValue = Time150(0)
            ElseIf ClimbIndex > 0 And ClimbIndex < 0.5 Then
                SolderaClimbDistanceValue = Interpolate(0, 0.5, ClimbIndex, Time150(0), Time200(0), Time150(1), Time200(1), F)
            ElseIf ClimbIndex = 0.5 Then
                ' Both columns hold 5 at index 1, so F has no effect at ClimbIndex 0.5.
                SolderaClimbDistanceValue = Time150(1) + ((Time200(1) - Time150(1)) * F)
            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1 Then
                SolderaClimbDistanceValue = Interpolate(0.5, 0.5, ClimbIndex, Time150(1), Time200(1), Time150(2), Time200(2), F)
            ElseIf ClimbIndex = 1 Then
                ' Both columns hold 11 at index 2, so F has no effect at ClimbIndex 1.
                SolderaClimbDistanceValue = Time150(2) + ((Time200(2) - Time150(2)) * F)
            ElseIf ClimbIndex > 1 And ClimbIndex < 1.5 Then
                SolderaClimbDistanceValue = Interpolate(1, 0.5, ClimbIndex, Time150(2), Time200(2), Time150(3), Time200(3), F)
            ElseIf ClimbIndex = 1.5 Then
                ' Both columns hold 16 at index 3, so the result is 16 for any DragIndex in this
                ' interval.
                SolderaClimbDistanceValue = Time150(3) + ((Time200(3) - Time150(3)) * F)
            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2 Then
                SolderaClimbDistanceValue = Interpolate(1.5, 0.5, ClimbIndex, Time150(3), Time200(3), Time150(4), Time200(4), F)
            ElseIf ClimbIndex = 2 Then
                ' Both hold 24 at index 4. Together with the rows above, the 150-to-200 blend
                ' matches Time150 exactly on every breakpoint from 0 to 2.
                SolderaClimbDistanceValue = Time150(4) + ((Time200(4) - Time150(4)) * F)
            ElseIf ClimbIndex > 2 And ClimbIndex < 2.5 Then
                SolderaClimbDistanceValue = Interpolate(2, 0.5, ClimbIndex, Time150(4), Time200(4), Time150(5), Time200(5), F)
            ElseIf ClimbIndex = 2.5 Then
                ' At ClimbIndex 2.5 the columns hold 32 and 33. DragIndex 160 gives F = 0.2 and
                ' 32.2.
                SolderaClimbDistanceValue = Time150(5) + ((Time200(5) - Time150(5)) * F)
            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3 Then
                SolderaClimbDistanceValue = Interpolate(2.5, 0.5, ClimbIndex, Time150(5), Time200(5), Time150(6), Time200(6), F)
            ElseIf ClimbIndex = 3 Then
                SolderaClimbDistanceValue = Time150(6) + ((Time200(6) - Time150(6)) * F)
            ElseIf ClimbIndex > 3 And ClimbIndex < 3.5 Then
                SolderaClimbDistanceValue = Interpolate(3, 0.5, ClimbIndex, Time150(6), Time200(6), Time150(7), Time200(7), F)
            ElseIf ClimbIndex = 3.5 Then
                SolderaClimbDistanceValue = Time150(7) + ((Time200(7) - Time150(7)) * F)
            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4 Then
                SolderaClimbDistanceValue = Interpolate(3.5, 0.5, ClimbIndex, Time150(7), Time200(7), Time150(8), Time200(8), F)
            ElseIf ClimbIndex = 4 Then
                SolderaClimbDistanceValue = Time150(8) + ((Time200(8) - Time150(8)) * F)
            ElseIf ClimbIndex > 4 And ClimbIndex < 4.5 Then
                SolderaClimbDistanceValue = Interpolate(4, 0.5, ClimbIndex, Time150(8), Time200(8), Time150(9), Time200(9), F)
            ElseIf ClimbIndex = 4.5 Then
                SolderaClimbDistanceValue = Time150(9) + ((Time200(9) - Time150(9)) * F)
            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5 Then
                SolderaClimbDistanceValue = Interpolate(4.5, 0.5, ClimbIndex, Time150(9), Time200(9), Time150(10), Time200(10), F)
            ElseIf ClimbIndex = 5 Then
                ' ClimbIndex 5 reads 102 and 120. DragIndex 190 gives F = 0.8, and 102 + 18 * 0.8
                ' = 116.4.
                SolderaClimbDistanceValue = Time150(10) + ((Time200(10) - Time150(10)) * F)
            ElseIf ClimbIndex > 5 And ClimbIndex < 5.5 Then
                SolderaClimbDistanceValue = Interpolate(5, 0.5, ClimbIndex, Time150(10), Time200(10), Time150(11), Time200(11), F)
            ElseIf ClimbIndex = 5.5 Then
                ' Both columns hold 120 at index 11 and above, so every breakpoint from 5.5 to 12
                ' returns 120 regardless of F.
                SolderaClimbDistanceValue = Time150(11) + ((Time200(11) - Time150(11)) * F)
            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6 Then
                SolderaClimbDistanceValue = Interpolate(5.5, 0.5, ClimbIndex, Time150(11), Time200(11), Time150(12), Time200(12), F)
            ElseIf ClimbIndex = 6 Then
                SolderaClimbDistanceValue = Time150(12) + ((Time200(12) - Time150(12)) * F)
            ElseIf ClimbIndex > 6 And ClimbIndex < 6.5 Then
                SolderaClimbDistanceValue = Interpolate(6, 0.5, ClimbIndex, Time150(12), Time200(12), Time150(13), Time200(13), F)
            ElseIf ClimbIndex = 6.5 Then
                SolderaClimbDistanceValue = Time150(13) + ((Time200(13) - Time150(13)) * F)
            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7 Then
                SolderaClimbDistanceValue = Interpolate(6.5, 0.5, ClimbIndex, Time150(13), Time200(13), Time150(14), Time200(14), F)
            ElseIf ClimbIndex = 7 Then
                SolderaClimbDistanceValue = Time150(14) + ((Time200(14) - Time150(14)) * F)
            ElseIf ClimbIndex > 7 And ClimbIndex < 7.5 Then
                SolderaClimbDistanceValue = Interpolate(7, 0.5, ClimbIndex, Time150(14), Time200(14), Time150(15), Time200(15), F)
            ElseIf ClimbIndex = 7.5 Then
                SolderaClimbDistanceValue = Time150(15) + ((Time200(15) - Time150(15)) * F)
            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8 Then
                SolderaClimbDistanceValue = Interpolate(7.5, 0.5, ClimbIndex, Time150(15), Time200(15), Time150(16), Time200(16), F)
            ElseIf ClimbIndex = 8 Then
                SolderaClimbDistanceValue = Time150(16) + ((Time200(16) - Time150(16)) * F)
            ElseIf ClimbIndex > 8 And ClimbIndex < 8.5 Then
                SolderaClimbDistanceValue = Interpolate(8, 0.5, ClimbIndex, Time150(16), Time200(16), Time150(17), Time200(17), F)
            ElseIf ClimbIndex = 8.5 Then
                SolderaClimbDistanceValue = Time150(17) + ((Time200(17) - Time150(17)) * F)
            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9 Then
                SolderaClimbDistanceValue = Interpolate(8.5, 0.5, ClimbIndex, Time150(17), Time200(17), Time150(18), Time200(18), F)
            ElseIf ClimbIndex = 9 Then
                SolderaClimbDistanceValue = Time150(18) + ((Time200(18) - Time150(18)) * F)
            ElseIf ClimbIndex > 9 And ClimbIndex < 9.5 Then
                SolderaClimbDistanceValue = Interpolate(9, 0.5, ClimbIndex, Time150(18), Time200(18), Time150(19), Time200(19), F)
            ElseIf ClimbIndex = 9.5 Then
                SolderaClimbDistanceValue = Time150(19) + ((Time200(19) - Time150(19)) * F)
            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10 Then
                SolderaClimbDistanceValue = Interpolate(9.5, 0.5, ClimbIndex, Time150(19), Time200(19), Time150(20), Time200(20), F)
            ElseIf ClimbIndex = 10 Then
                SolderaClimbDistanceValue = Time150(20) + ((Time200(20) - Time150(20)) * F)
            ElseIf ClimbIndex > 10 And ClimbIndex < 10.5 Then
                SolderaClimbDistanceValue = Interpolate(10, 0.5, ClimbIndex, Time150(20), Time200(20), Time150(21), Time200(21), F)
            ElseIf ClimbIndex = 10.5 Then
                SolderaClimbDistanceValue = Time150(21) + ((Time200(21) - Time150(21)) * F)
            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11 Then
                SolderaClimbDistanceValue = Interpolate(10.5, 0.5, ClimbIndex, Time150(21), Time200(21), Time150(22), Time200(22), F)
            ElseIf ClimbIndex = 11 Then
                SolderaClimbDistanceValue = Time150(22) + ((Time200(22) - Time150(22)) * F)
            ElseIf ClimbIndex > 11 And ClimbIndex < 11.5 Then
                SolderaClimbDistanceValue = Interpolate(11, 0.5, ClimbIndex, Time150(22), Time200(22), Time150(23), Time200(23), F)
            ElseIf ClimbIndex = 11.5 Then
                SolderaClimbDistanceValue = Time150(23) + ((Time200(23) - Time150(23)) * F)
            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12 Then
                SolderaClimbDistanceValue = Interpolate(11.5, 0.5, ClimbIndex, Time150(23), Time200(23), Time150(24), Time200(24), F)
            ElseIf ClimbIndex = 12 Then
                ' The top row blends 120 with 120 and so returns 120.
                SolderaClimbDistanceValue = Time150(24) + ((Time200(24) - Time150(24)) * F)
            End If

        ElseIf DragIndex = 200 Then
            ' DragIndex exactly 200 reads Time200 alone. Example: ClimbIndex 3.75 gives G = 0.5,
            ' and 63 + (81 - 63) * 0.5 = 72.
            If ClimbIndex = 0 Then
                ' Time200(0) is 0.
                SolderaClimbDistanceValue = Time200(0)
            ElseIf ClimbIndex > 0 And ClimbIndex < 0.5 Then
                G = (ClimbIndex - 0) / (0.5 - 0)
                SolderaClimbDistanceValue = Time200(0) - ((Time200(0) - Time200(1)) * G)
            ElseIf ClimbIndex = 0.5 Then
                SolderaClimbDistanceValue = Time200(1)
            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1 Then
                G = (ClimbIndex - 0.5) / (1 - 0.5)
                SolderaClimbDistanceValue = Time200(1) - ((Time200(1) - Time200(2)) * G)
            ElseIf ClimbIndex = 1 Then
                SolderaClimbDistanceValue = Time200(2)
            ElseIf ClimbIndex > 1 And ClimbIndex < 1.5 Then
                G = (ClimbIndex - 1) / (1.5 - 1)
                SolderaClimbDistanceValue = Time200(2) - ((Time200(2) - Time200(3)) * G)
            ElseIf ClimbIndex = 1.5 Then
                SolderaClimbDistanceValue = Time200(3)
            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2 Then
                G = (ClimbIndex - 1.5) / (2 - 1.5)
                SolderaClimbDistanceValue = Time200(3) - ((Time200(3) - Time200(4)) * G)
            ElseIf ClimbIndex = 2 Then
                SolderaClimbDistanceValue = Time200(4)
            ElseIf ClimbIndex > 2 And ClimbIndex < 2.5 Then
                G = (ClimbIndex - 2) / (2.5 - 2)
                SolderaClimbDistanceValue = Time200(4) - ((Time200(4) - Time200(5)) * G)
            ElseIf ClimbIndex = 2.5 Then
                SolderaClimbDistanceValue = Time200(5)
            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3 Then
                G = (ClimbIndex - 2.5) / (3 - 2.5)
                SolderaClimbDistanceValue = Time200(5) - ((Time200(5) - Time200(6)) * G)
            ElseIf ClimbIndex = 3 Then
                SolderaClimbDistanceValue = Time200(6)
            ElseIf ClimbIndex > 3 And ClimbIndex < 3.5 Then
                G = (ClimbIndex - 3) / (3.5 - 3)
                SolderaClimbDistanceValue = Time200(6) - ((Time200(6) - Time200(7)) * G)
            ElseIf ClimbIndex = 3.5 Then
                SolderaClimbDistanceValue = Time200(7)
            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4 Then
                G = (ClimbIndex - 3.5) / (4 - 3.5)
                SolderaClimbDistanceValue = Time200(7) - ((Time200(7) - Time200(8)) * G)
            ElseIf ClimbIndex = 4 Then
                SolderaClimbDistanceValue = Time200(8)
            ElseIf ClimbIndex > 4 And ClimbIndex < 4.5 Then
                G = (ClimbIndex - 4) / (4.5 - 4)
                ' ClimbIndex 4.1 gives G of about 0.2, and 81 + 17 * 0.2 = 84.4.
                SolderaClimbDistanceValue = Time200(8) - ((Time200(8) - Time200(9)) * G)
            ElseIf ClimbIndex = 4.5 Then
                SolderaClimbDistanceValue = Time200(9)
            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5 Then
                G = (ClimbIndex - 4.5) / (5 - 4.5)
                ' This is the column's largest step, 98 to 120. ClimbIndex 4.9 gives G of about
                ' 0.8, and 98 + 22 * 0.8 = 115.6.
                SolderaClimbDistanceValue = Time200(9) - ((Time200(9) - Time200(10)) * G)
            ElseIf ClimbIndex = 5 Then
                SolderaClimbDistanceValue = Time200(10)
            ElseIf ClimbIndex > 5 And ClimbIndex < 5.5 Then
                G = (ClimbIndex - 5) / (5.5 - 5)
                ' From index 10 on both entries are 120, so this interval returns 120.
                SolderaClimbDistanceValue = Time200(10) - ((Time200(10) - Time200(11)) * G)
            ElseIf ClimbIndex = 5.5 Then
                SolderaClimbDistanceValue = Time200(11)
            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6 Then
                G = (ClimbIndex - 5.5) / (6 - 5.5)
                SolderaClimbDistanceValue = Time200(11) - ((Time200(11) - Time200(12)) * G)
            ElseIf ClimbIndex = 6 Then
                SolderaClimbDistanceValue = Time200(12)
            ElseIf ClimbIndex > 6 And ClimbIndex < 6.5 Then
                G = (ClimbIndex - 6) / (6.5 - 6)
                SolderaClimbDistanceValue = Time200(12) - ((Time200(12) - Time200(13)) * G)
            ElseIf ClimbIndex = 6.5 Then
                SolderaClimbDistanceValue = Time200(13)
            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7 Then
                G = (ClimbIndex - 6.5) / (7 - 6.5)
                SolderaClimbDistanceValue = Time200(13) - ((Time200(13) - Time200(14)) * G)
            ElseIf ClimbIndex = 7 Then
                SolderaClimbDistanceValue = Time200(14)
            ElseIf ClimbIndex > 7 And ClimbIndex < 7.5 Then
                G = (ClimbIndex - 7) / (7.5 - 7)
                SolderaClimbDistanceValue = Time200(14) - ((Time200(14) - Time200(15)) * G)
            ElseIf ClimbIndex = 7.5 Then
                SolderaClimbDistanceValue = Time200(15)
            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8 Then
                G = (ClimbIndex - 7.5) / (8 - 7.5)
                SolderaClimbDistanceValue = Time200(15) - ((Time200(15) - Time200(16)) * G)
            ElseIf ClimbIndex = 8 Then
                SolderaClimbDistanceValue = Time200(16)
            ElseIf ClimbIndex > 8 And ClimbIndex < 8.5 Then
                G = (ClimbIndex - 8) / (8.5 - 8)
                SolderaClimbDistanceValue = Time200(16) - ((Time200(16) - Time200(17)) * G)
            ElseIf ClimbIndex = 8.5 Then
                SolderaClimbDistanceValue = Time200(17)
            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9 Then
                G = (ClimbIndex - 8.5) / (9 - 8.5)
                SolderaClimbDistanceValue = Time200(17) - ((Time200(17) - Time200(18)) * G)
            ElseIf ClimbIndex = 9 Then
                SolderaClimbDistanceValue = Time200(18)
            ElseIf ClimbIndex > 9 And ClimbIndex < 9.5 Then
                G = (ClimbIndex - 9) / (9.5 - 9)
                SolderaClimbDistanceValue = Time200(18) - ((Time200(18) - Time200(19)) * G)
            ElseIf ClimbIndex = 9.5 Then
                SolderaClimbDistanceValue = Time200(19)
            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10 Then
                G = (ClimbIndex - 9.5) / (10 - 9.5)
                SolderaClimbDistanceValue = Time200(19) - ((Time200(19) - Time200(20)) * G)
            ElseIf ClimbIndex = 10 Then
                SolderaClimbDistanceValue = Time200(20)
            ElseIf ClimbIndex > 10 And ClimbIndex < 10.5 Then
                G = (ClimbIndex - 10) / (10.5 - 10)
                SolderaClimbDistanceValue = Time200(20) - ((Time200(20) - Time200(21)) * G)
            ElseIf ClimbIndex = 10.5 Then
                SolderaClimbDistanceValue = Time200(21)
            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11 Then
                G = (ClimbIndex - 10.5) / (11 - 10.5)
                SolderaClimbDistanceValue = Time200(21) - ((Time200(21) - Time200(22)) * G)
            ElseIf ClimbIndex = 11 Then
                SolderaClimbDistanceValue = Time200(22)
            ElseIf ClimbIndex > 11 And ClimbIndex < 11.5 Then
                G = (ClimbIndex - 11) / (11.5 - 11)
                SolderaClimbDistanceValue = Time200(22) - ((Time200(22) - Time200(23)) * G)
            ElseIf ClimbIndex = 11.5 Then
                SolderaClimbDistanceValue = Time200(23)
            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12 Then
                G = (ClimbIndex - 11.5) / (12 - 11.5)
                SolderaClimbDistanceValue = Time200(23) - ((Time200(23) - Time200(24)) * G)
            ElseIf ClimbIndex = 12 Then
                ' The top row of Time200 is 120.
                SolderaClimbDistanceValue = Time200(24)
            End If

        ElseIf DragIndex > 200 And DragIndex < 300 Then
            ' From here the columns are 100 apart instead of 50, so the divisor changes to 100.
            ' Example: DragIndex 250 gives F = 0.5. At ClimbIndex 3 that yields 47 + (55 - 47) *
            ' 0.5 = 51.
            F = (DragIndex - 200) / (300 - 200)
            If ClimbIndex = 0 Then
                ' ClimbIndex 0 reads the lower column, Time200, which holds 0.
                SolderaClimbDistanceValue = Time200(0)
            ElseIf ClimbIndex > 0 And ClimbIndex < 0.5 Then
                SolderaClimbDistanceValue = Interpolate(0, 0.5, ClimbIndex, Time200(0), Time300(0), Time200(1), Time300(1), F)
            ElseIf ClimbIndex = 0.5 Then
                ' Index 1 is 5 in Time200 and 6 in Time300. DragIndex 250 gives F = 0.5 and 5.5.
                SolderaClimbDistanceValue = Time200(1) + ((Time300(1) - Time200(1)) * F)
            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1 Then
                SolderaClimbDistanceValue = Interpolate(0.5, 0.5, ClimbIndex, Time200(1), Time300(1), Time200(2), Time300(2), F)
            ElseIf ClimbIndex = 1 Then
                SolderaClimbDistanceValue = Time200(2) + ((Time300(2) - Time200(2)) * F)
            ElseIf ClimbIndex > 1 And ClimbIndex < 1.5 Then
                SolderaClimbDistanceValue = Interpolate(1, 0.5, ClimbIndex, Time200(2), Time300(2), Time200(3), Time300(3), F)
            ElseIf ClimbIndex = 1.5 Then
                SolderaClimbDistanceValue = Time200(3) + ((Time300(3) - Time200(3)) * F)
            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2 Then
                SolderaClimbDistanceValue = Interpolate(1.5, 0.5, ClimbIndex, Time200(3), Time300(3), Time200(4), Time300(4), F)
            ElseIf ClimbIndex = 2 Then
                SolderaClimbDistanceValue = Time200(4) + ((Time300(4) - Time200(4)) * F)
            ElseIf ClimbIndex > 2 And ClimbIndex < 2.5 Then
                SolderaClimbDistanceValue = Interpolate(2, 0.5, ClimbIndex, Time200(4), Time300(4), Time200(5), Time300(5), F)
            ElseIf ClimbIndex = 2.5 Then
                SolderaClimbDistanceValue = Time200(5) + ((Time300(5) - Time200(5)) * F)
            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3 Then
                SolderaClimbDistanceValue = Interpolate(2.5, 0.5, ClimbIndex, Time200(5), Time300(5), Time200(6), Time300(6), F)
            ElseIf ClimbIndex = 3 Then
                SolderaClimbDistanceValue = Time200(6) + ((Time300(6) - Time200(6)) * F)
            ElseIf ClimbIndex > 3 And ClimbIndex < 3.5 Then
                SolderaClimbDistanceValue = Interpolate(3, 0.5, ClimbIndex, Time200(6), Time300(6), Time200(7), Time300(7), F)
            ElseIf ClimbIndex = 3.5 Then
                SolderaClimbDistanceValue = Time200(7) + ((Time300(7) - Time200(7)) * F)
            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4 Then
                SolderaClimbDistanceValue = Interpolate(3.5, 0.5, ClimbIndex, Time200(7), Time300(7), Time200(8), Time300(8), F)
            ElseIf ClimbIndex = 4 Then
                ' ClimbIndex 4 reads 81 and 105. DragIndex 280 gives F = 0.8, and 81 + 24 * 0.8 =
                ' 100.2.
                SolderaClimbDistanceValue = Time200(8) + ((Time300(8) - Time200(8)) * F)
            ElseIf ClimbIndex > 4 And ClimbIndex < 4.5 Then
                SolderaClimbDistanceValue = Interpolate(4, 0.5, ClimbIndex, Time200(8), Time300(8), Time200(9), Time300(9), F)
            ElseIf ClimbIndex = 4.5 Then
                SolderaClimbDistanceValue = Time200(9) + ((Time300(9) - Time200(9)) * F)
            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5 Then
                SolderaClimbDistanceValue = Interpolate(4.5, 0.5, ClimbIndex, Time200(9), Time300(9), Time200(10), Time300(10), F)
            ElseIf ClimbIndex = 5 Then
                ' At ClimbIndex 5 Time200 is 120 and Time300 is 105, so the result falls with
                ' drag. DragIndex 220 gives F = 0.2, and 120 - 15 * 0.2 = 117.
                SolderaClimbDistanceValue = Time200(10) + ((Time300(10) - Time200(10)) * F)
            ElseIf ClimbIndex > 5 And ClimbIndex < 5.5 Then
                SolderaClimbDistanceValue = Interpolate(5, 0.5, ClimbIndex, Time200(10), Time300(10), Time200(11), Time300(11), F)
            ElseIf ClimbIndex = 5.5 Then
                SolderaClimbDistanceValue = Time200(11) + ((Time300(11) - Time200(11)) * F)
            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6 Then
                SolderaClimbDistanceValue = Interpolate(5.5, 0.5, ClimbIndex, Time200(11), Time300(11), Time200(12), Time300(12), F)
            ElseIf ClimbIndex = 6 Then
                SolderaClimbDistanceValue = Time200(12) + ((Time300(12) - Time200(12)) * F)
            ElseIf ClimbIndex > 6 And ClimbIndex < 6.5 Then
                SolderaClimbDistanceValue = Interpolate(6, 0.5, ClimbIndex, Time200(12), Time300(12), Time200(13), Time300(13), F)
            ElseIf ClimbIndex = 6.5 Then
                SolderaClimbDistanceValue = Time200(13) + ((Time300(13) - Time200(13)) * F)
            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7 Then
                SolderaClimbDistanceValue = Interpolate(6.5, 0.5, ClimbIndex, Time200(13), Time300(13), Time200(14), Time300(14), F)
            ElseIf ClimbIndex = 7 Then
                SolderaClimbDistanceValue = Time200(14) + ((Time300(14) - Time200(14)) * F)
            ElseIf ClimbIndex > 7 And ClimbIndex < 7.5 Then
                SolderaClimbDistanceValue = Interpolate(7, 0.5, ClimbIndex, Time200(14), Time300(14), Time200(15), Time300(15), F)
            ElseIf ClimbIndex = 7.5 Then
                SolderaClimbDistanceValue = Time200(15) + ((Time300(15) - Time200(15)) * F)
            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8 Then
                SolderaClimbDistanceValue = Interpolate(7.5, 0.5, ClimbIndex, Time200(15), Time300(15), Time200(16), Time300(16), F)
            ElseIf ClimbIndex = 8 Then
                SolderaClimbDistanceValue = Time200(16) + ((Time300(16) - Time200(16)) * F)
            ElseIf ClimbIndex > 8 And ClimbIndex < 8.5 Then
                SolderaClimbDistanceValue = Interpolate(8, 0.5, ClimbIndex, Time200(16), Time300(16), Time200(17), Time300(17), F)
            ElseIf ClimbIndex = 8.5 Then
                SolderaClimbDistanceValue = Time200(17) + ((Time300(17) - Time200(17)) * F)
            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9 Then
                SolderaClimbDistanceValue = Interpolate(8.5, 0.5, ClimbIndex, Time200(17), Time300(17), Time200(18), Time300(18), F)
            ElseIf ClimbIndex = 9 Then
                SolderaClimbDistanceValue = Time200(18) + ((Time300(18) - Time200(18)) * F)
            ElseIf ClimbIndex > 9 And ClimbIndex < 9.5 Then
                SolderaClimbDistanceValue = Interpolate(9, 0.5, ClimbIndex, Time200(18), Time300(18), Time200(19), Time300(19), F)
            ElseIf ClimbIndex = 9.5 Then
                SolderaClimbDistanceValue = Time200(19) + ((Time300(19) - Time200(19)) * F)
            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10 Then
                SolderaClimbDistanceValue = Interpolate(9.5, 0.5, ClimbIndex, Time200(19), Time300(19), Time200(20), Time300(20), F)
            ElseIf ClimbIndex = 10 Then
                SolderaClimbDistanceValue = Time200(20) + ((Time300(20) - Time200(20)) * F)
            ElseIf ClimbIndex > 10 And ClimbIndex < 10.5 Then
                SolderaClimbDistanceValue = Interpolate(10, 0.5, ClimbIndex, Time200(20), Time300(20), Time200(21), Time300(21), F)
            ElseIf ClimbIndex = 10.5 Then
                SolderaClimbDistanceValue = Time200(21) + ((Time300(21) - Time200(21)) * F)
            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11 Then
                SolderaClimbDistanceValue = Interpolate(10.5, 0.5, ClimbIndex, Time200(21), Time300(21), Time200(22), Time300(22), F)
            ElseIf ClimbIndex = 11 Then
                SolderaClimbDistanceValue = Time200(22) + ((Time300(22) - Time200(22)) * F)
            ElseIf ClimbIndex > 11 And ClimbIndex < 11.5 Then
                SolderaClimbDistanceValue = Interpolate(11, 0.5, ClimbIndex, Time200(22), Time300(22), Time200(23), Time300(23), F)
            ElseIf ClimbIndex = 11.5 Then
                SolderaClimbDistanceValue = Time200(23) + ((Time300(23) - Time200(23)) * F)
            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12 Then
                SolderaClimbDistanceValue = Interpolate(11.5, 0.5, ClimbIndex, Time200(23), Time300(23), Time200(24), Time300(24), F)
            ElseIf ClimbIndex = 12 Then
                ' The top row is 120 - 15 * F. DragIndex 299 gives F = 0.99 and about 105.15, just
                ' above the 105 read at exactly 300.
                SolderaClimbDistanceValue = Time200(24) + ((Time300(24) - Time200(24)) * F)
            End If

        ElseIf DragIndex = 300 Then
            ' DragIndex exactly 300 reads Time300 alone. Example: ClimbIndex 3.25 gives G = 0.5,
            ' and 55 + (80 - 55) * 0.5 = 67.5.
            If ClimbIndex = 0 Then
                ' Time300(0) is 0.
                SolderaClimbDistanceValue = Time300(0)
            ElseIf ClimbIndex > 0 And ClimbIndex < 0.5 Then
                G = (ClimbIndex - 0) / (0.5 - 0)
                SolderaClimbDistanceValue = Time300(0) - ((Time300(0) - Time300(1)) * G)
            ElseIf ClimbIndex = 0.5 Then
                SolderaClimbDistanceValue = Time300(1)
            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1 Then
                G = (ClimbIndex - 0.5) / (1 - 0.5)
                SolderaClimbDistanceValue = Time300(1) - ((Time300(1) - Time300(2)) * G)
            ElseIf ClimbIndex = 1 Then
                SolderaClimbDistanceValue = Time300(2)
            ElseIf ClimbIndex > 1 And ClimbIndex < 1.5 Then
                G = (ClimbIndex - 1) / (1.5 - 1)
                SolderaClimbDistanceValue = Time300(2) - ((Time300(2) - Time300(3)) * G)
            ElseIf ClimbIndex = 1.5 Then
                SolderaClimbDistanceValue = Time300(3)
            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2 Then
                G = (ClimbIndex - 1.5) / (2 - 1.5)
                SolderaClimbDistanceValue = Time300(3) - ((Time300(3) - Time300(4)) * G)
            ElseIf ClimbIndex = 2 Then
                SolderaClimbDistanceValue = Time300(4)
            ElseIf ClimbIndex > 2 And ClimbIndex < 2.5 Then
                G = (ClimbIndex - 2) / (2.5 - 2)
                SolderaClimbDistanceValue = Time300(4) - ((Time300(4) - Time300(5)) * G)
            ElseIf ClimbIndex = 2.5 Then
                SolderaClimbDistanceValue = Time300(5)
            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3 Then
                G = (ClimbIndex - 2.5) / (3 - 2.5)
                SolderaClimbDistanceValue = Time300(5) - ((Time300(5) - Time300(6)) * G)
            ElseIf ClimbIndex = 3 Then
                SolderaClimbDistanceValue = Time300(6)
            ElseIf ClimbIndex > 3 And ClimbIndex < 3.5 Then
                G = (ClimbIndex - 3) / (3.5 - 3)
                ' ClimbIndex 3.1 gives G of about 0.2, and 55 + 25 * 0.2 = 60.
                SolderaClimbDistanceValue = Time300(6) - ((Time300(6) - Time300(7)) * G)
            ElseIf ClimbIndex = 3.5 Then
                SolderaClimbDistanceValue = Time300(7)
            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4 Then
                G = (ClimbIndex - 3.5) / (4 - 3.5)
                ' ClimbIndex 3.7 gives G of about 0.4, and 80 + 25 * 0.4 = 90.
                SolderaClimbDistanceValue = Time300(7) - ((Time300(7) - Time300(8)) * G)
            ElseIf ClimbIndex = 4 Then
                SolderaClimbDistanceValue = Time300(8)
            ElseIf ClimbIndex > 4 And ClimbIndex < 4.5 Then
                G = (ClimbIndex - 4) / (4.5 - 4)
                ' From index 8 both entries are 105, so this interval and all later ones return
                ' 105.
                SolderaClimbDistanceValue = Time300(8) - ((Time300(8) - Time300(9)) * G)
            ElseIf ClimbIndex = 4.5 Then
                SolderaClimbDistanceValue = Time300(9)
            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5 Then
                G = (ClimbIndex - 4.5) / (5 - 4.5)
                SolderaClimbDistanceValue = Time300(9) - ((Time300(9) - Time300(10)) * G)
            ElseIf ClimbIndex = 5 Then
                SolderaClimbDistanceValue = Time300(10)
            ElseIf ClimbIndex > 5 And ClimbIndex < 5.5 Then
                G = (ClimbIndex - 5) / (5.5 - 5)
                SolderaClimbDistanceValue = Time300(10) - ((Time300(10) - Time300(11)) * G)
            ElseIf ClimbIndex = 5.5 Then
                SolderaClimbDistanceValue = Time300(11)
            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6 Then
                G = (ClimbIndex - 5.5) / (6 - 5.5)
                SolderaClimbDistanceValue = Time300(11) - ((Time300(11) - Time300(12)) * G)
            ElseIf ClimbIndex = 6 Then
                SolderaClimbDistanceValue = Time300(12)
            ElseIf ClimbIndex > 6 And ClimbIndex < 6.5 Then
                G = (ClimbIndex - 6) / (6.5 - 6)
                SolderaClimbDistanceValue = Time300(12) - ((Time300(12) - Time300(13)) * G)
            ElseIf ClimbIndex = 6.5 Then
                SolderaClimbDistanceValue = Time300(13)
            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7 Then
                G = (ClimbIndex - 6.5) / (7 - 6.5)
                SolderaClimbDistanceValue = Time300(13) - ((Time300(13) - Time300(14)) * G)
            ElseIf ClimbIndex = 7 Then
                SolderaClimbDistanceValue = Time300(14)
            ElseIf ClimbIndex > 7 And ClimbIndex < 7.5 Then
                G = (ClimbIndex - 7) / (7.5 - 7)
                SolderaClimbDistanceValue = Time300(14) - ((Time300(14) - Time300(15)) * G)
            ElseIf ClimbIndex = 7.5 Then
                SolderaClimbDistanceValue = Time300(15)
            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8 Then
                G = (ClimbIndex - 7.5) / (8 - 7.5)
                SolderaClimbDistanceValue = Time300(15) - ((Time300(15) - Time300(16)) * G)
            ElseIf ClimbIndex = 8 Then
                SolderaClimbDistanceValue = Time300(16)
            ElseIf ClimbIndex > 8 And ClimbIndex < 8.5 Then
                G = (ClimbIndex - 8) / (8.5 - 8)
                SolderaClimbDistanceValue = Time300(16) - ((Time300(16) - Time300(17)) * G)
            ElseIf ClimbIndex = 8.5 Then
                SolderaClimbDistanceValue = Time300(17)
            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9 Then
                G = (ClimbIndex - 8.5) / (9 - 8.5)
                SolderaClimbDistanceValue = Time300(17) - ((Time300(17) - Time300(18)) * G)
            ElseIf ClimbIndex = 9 Then
                SolderaClimbDistanceValue = Time300(18)
            ElseIf ClimbIndex > 9 And ClimbIndex < 9.5 Then
                G = (ClimbIndex - 9) / (9.5 - 9)
                SolderaClimbDistanceValue = Time300(18) - ((Time300(18) - Time300(19)) * G)
            ElseIf ClimbIndex = 9.5 Then
                SolderaClimbDistanceValue = Time300(19)
            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10 Then
                G = (ClimbIndex - 9.5) / (10 - 9.5)
                SolderaClimbDistanceValue = Time300(19) - ((Time300(19) - Time300(20)) * G)
            ElseIf ClimbIndex = 10 Then
                SolderaClimbDistanceValue = Time300(20)
            ElseIf ClimbIndex > 10 And ClimbIndex < 10.5 Then
                G = (ClimbIndex - 10) / (10.5 - 10)
                SolderaClimbDistanceValue = Time300(20) - ((Time300(20) - Time300(21)) * G)
            ElseIf ClimbIndex = 10.5 Then
                SolderaClimbDistanceValue = Time300(21)
            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11 Then
                G = (ClimbIndex - 10.5) / (11 - 10.5)
                SolderaClimbDistanceValue = Time300(21) - ((Time300(21) - Time300(22)) * G)
            ElseIf ClimbIndex = 11 Then
                SolderaClimbDistanceValue = Time300(22)
            ElseIf ClimbIndex > 11 And ClimbIndex < 11.5 Then
                G = (ClimbIndex - 11) / (11.5 - 11)
                SolderaClimbDistanceValue = Time300(22) - ((Time300(22) - Time300(23)) * G)
            ElseIf ClimbIndex = 11.5 Then
                SolderaClimbDistanceValue = Time300(23)
            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12 Then
                G = (ClimbIndex - 11.5) / (12 - 11.5)
                SolderaClimbDistanceValue = Time300(23) - ((Time300(23) - Time300(24)) * G)
            ElseIf ClimbIndex = 12 Then
                ' The top row of Time300 is 105.
                SolderaClimbDistanceValue = Time300(24)
            End If

        ElseIf DragIndex > 300 And DragIndex < 400 Then
            ' DragIndex strictly between 300 and 400 blends Time300 and Time400, again with a span
            ' of 100. Example: DragIndex 330 gives F = 0.3. At ClimbIndex 3 that yields 55 + (70 -
            ' 55) * 0.3 = 59.5.
            F = (DragIndex - 300) / (400 - 300)
            ' DragIndex 400 itself fails the strict test above, so F stays below 1 and the
            ' exact-400 block alone reads the last column.
            If ClimbIndex = 0 Then
                SolderaClimbDistanceValue = Time300(0)
            ElseIf ClimbIndex > 0 And ClimbIndex < 0.5 Then
                SolderaClimbDistanceValue = Interpolate(0, 0.5, ClimbIndex, Time300(0), Time400(0), Time300(1), Time400(1), F)
            ElseIf ClimbIndex = 0.5 Then
                ' Both columns hold 6 at index 1, so the result is 6 for any DragIndex in this
                ' interval.
                SolderaClimbDistanceValue = Time300(1) + ((Time400(1) - Time300(1)) * F)
            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1 Then
                SolderaClimbDistanceValue = Interpolate(0.5, 0.5, ClimbIndex, Time300(1), Time400(1), Time300(2), Time400(2), F)
            ElseIf ClimbIndex = 1 Then
                SolderaClimbDistanceValue = Time300(2) + ((Time400(2) - Time300(2)) * F)
            ElseIf ClimbIndex > 1 And ClimbIndex < 1.5 Then
                SolderaClimbDistanceValue = Interpolate(1, 0.5, ClimbIndex, Time300(2), Time400(2), Time300(3), Time400(3), F)
            ElseIf ClimbIndex = 1.5 Then
                ' At ClimbIndex 1.5 the columns hold 16 and 17. DragIndex 350 gives F = 0.5 and
                ' 16.5.
                SolderaClimbDistanceValue = Time300(3) + ((Time400(3) - Time300(3)) * F)
            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2 Then
                SolderaClimbDistanceValue = Interpolate(1.5, 0.5, ClimbIndex, Time300(3), Time400(3), Time300(4), Time400(4), F)
            ElseIf ClimbIndex = 2 Then
                SolderaClimbDistanceValue = Time300(4) + ((Time400(4) - Time300(4)) * F)
            ElseIf ClimbIndex > 2 And ClimbIndex < 2.5 Then
                SolderaClimbDistanceValue = Interpolate(2, 0.5, ClimbIndex, Time300(4), Time400(4), Time300(5), Time400(5), F)
            ElseIf ClimbIndex = 2.5 Then
                SolderaClimbDistanceValue = Time300(5) + ((Time400(5) - Time300(5)) * F)
            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3 Then
                SolderaClimbDistanceValue = Interpolate(2.5, 0.5, ClimbIndex, Time300(5), Time400(5), Time300(6), Time400(6), F)
            ElseIf ClimbIndex = 3 Then
                SolderaClimbDistanceValue = Time300(6) + ((Time400(6) - Time300(6)) * F)
            ElseIf ClimbIndex > 3 And ClimbIndex < 3.5 Then
                SolderaClimbDistanceValue = Interpolate(3, 0.5, ClimbIndex, Time300(6), Time400(6), Time300(7), Time400(7), F)
            ElseIf ClimbIndex = 3.5 Then
                ' ClimbIndex 3.5 reads 80 and 100. DragIndex 340 gives F = 0.4, and 80 + 20 * 0.4
                ' = 88.
                SolderaClimbDistanceValue = Time300(7) + ((Time400(7) - Time300(7)) * F)
            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4 Then
                SolderaClimbDistanceValue = Interpolate(3.5, 0.5, ClimbIndex, Time300(7), Time400(7), Time300(8), Time400(8), F)
            ElseIf ClimbIndex = 4 Then
                ' At ClimbIndex 4 Time300 holds 105 and Time400 holds 100, so the value falls with
                ' drag. DragIndex 360 gives F = 0.6 and 102.
                SolderaClimbDistanceValue = Time300(8) + ((Time400(8) - Time300(8)) * F)
            ElseIf ClimbIndex > 4 And ClimbIndex < 4.5 Then
                SolderaClimbDistanceValue = Interpolate(4, 0.5, ClimbIndex, Time300(8), Time400(8), Time300(9), Time400(9), F)
            ElseIf ClimbIndex = 4.5 Then
                SolderaClimbDistanceValue = Time300(9) + ((Time400(9) - Time300(9)) * F)
            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5 Then
                SolderaClimbDistanceValue = Interpolate(4.5, 0.5, ClimbIndex, Time300(9), Time400(9), Time300(10), Time400(10), F)
            ElseIf ClimbIndex = 5 Then
                SolderaClimbDistanceValue = Time300(10) + ((Time400(10) - Time300(10)) * F)
            ElseIf ClimbIndex > 5 And ClimbIndex < 5.5 Then
                SolderaClimbDistanceValue = Interpolate(5, 0.5, ClimbIndex, Time300(10), Time400(10), Time300(11), Time400(11), F)
            ElseIf ClimbIndex = 5.5 Then
                SolderaClimbDistanceValue = Time300(11) + ((Time400(11) - Time300(11)) * F)
            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6 Then
                SolderaClimbDistanceValue = Interpolate(5.5, 0.5, ClimbIndex, Time300(11), Time400(11), Time300(12), Time400(12), F)
            ElseIf ClimbIndex = 6 Then
                SolderaClimbDistanceValue = Time300(12) + ((Time400(12) - Time300(12)) * F)
            ElseIf ClimbIndex > 6 And ClimbIndex < 6.5 Then
                SolderaClimbDistanceValue = Interpolate(6, 0.5, ClimbIndex, Time300(12), Time400(12), Time300(13), Time400(13), F)
            ElseIf ClimbIndex = 6.5 Then
                SolderaClimbDistanceValue = Time300(13) + ((Time400(13) - Time300(13)) * F)
            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7 Then
                SolderaClimbDistanceValue = Interpolate(6.5, 0.5, ClimbIndex, Time300(13), Time400(13), Time300(14), Time400(14), F)
            ElseIf ClimbIndex = 7 Then
                SolderaClimbDistanceValue = Time300(14) + ((Time400(14) - Time300(14)) * F)
            ElseIf ClimbIndex > 7 And ClimbIndex < 7.5 Then
                SolderaClimbDistanceValue = Interpolate(7, 0.5, ClimbIndex, Time300(14), Time400(14), Time300(15), Time400(15), F)
            ElseIf ClimbIndex = 7.5 Then
                SolderaClimbDistanceValue = Time300(15) + ((Time400(15) - Time300(15)) * F)
            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8 Then
                SolderaClimbDistanceValue = Interpolate(7.5, 0.5, ClimbIndex, Time300(15), Time400(15), Time300(16), Time400(16), F)
            ElseIf ClimbIndex = 8 Then
                SolderaClimbDistanceValue = Time300(16) + ((Time400(16) - Time300(16)) * F)
            ElseIf ClimbIndex > 8 And ClimbIndex < 8.5 Then
                SolderaClimbDistanceValue = Interpolate(8, 0.5, ClimbIndex, Time300(16), Time400(16), Time300(17), Time400(17), F)
            ElseIf ClimbIndex = 8.5 Then
                SolderaClimbDistanceValue = Time300(17) + ((Time400(17) - Time300(17)) * F)
            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9 Then
                SolderaClimbDistanceValue = Interpolate(8.5, 0.5, ClimbIndex, Time300(17), Time400(17), Time300(18), Time400(18), F)
            ElseIf ClimbIndex = 9 Then
                SolderaClimbDistanceValue = Time300(18) + ((Time400(18) - Time300(18)) * F)
            ElseIf ClimbIndex > 9 And ClimbIndex < 9.5 Then
                SolderaClimbDistanceValue = Interpolate(9, 0.5, ClimbIndex, Time300(18), Time400(18), Time300(19), Time400(19), F)
            ElseIf ClimbIndex = 9.5 Then
                SolderaClimbDistanceValue = Time300(19) + ((Time400(19) - Time300(19)) * F)
            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10 Then
                SolderaClimbDistanceValue = Interpolate(9.5, 0.5, ClimbIndex, Time300(19), Time400(19), Time300(20), Time400(20), F)
            ElseIf ClimbIndex = 10 Then
                SolderaClimbDistanceValue = Time300(20) + ((Time400(20) - Time300(20)) * F)
            ElseIf ClimbIndex > 10 And ClimbIndex < 10.5 Then
                SolderaClimbDistanceValue = Interpolate(10, 0.5, ClimbIndex, Time300(20), Time400(20), Time300(21), Time400(21), F)
            ElseIf ClimbIndex = 10.5 Then
                SolderaClimbDistanceValue = Time300(21) + ((Time400(21) - Time300(21)) * F)
            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11 Then
                SolderaClimbDistanceValue = Interpolate(10.5, 0.5, ClimbIndex, Time300(21), Time400(21), Time300(22), Time400(22), F)
            ElseIf ClimbIndex = 11 Then
                SolderaClimbDistanceValue = Time300(22) + ((Time400(22) - Time300(22)) * F)
            ElseIf ClimbIndex > 11 And ClimbIndex < 11.5 Then
                SolderaClimbDistanceValue = Interpolate(11, 0.5, ClimbIndex, Time300(22), Time400(22), Time300(23), Time400(23), F)
            ElseIf ClimbIndex = 11.5 Then
                SolderaClimbDistanceValue = Time300(23) + ((Time400(23) - Time300(23)) * F)
            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12 Then
                SolderaClimbDistanceValue = Interpolate(11.5, 0.5, ClimbIndex, Time300(23), Time400(23), Time300(24), Time400(24), F)
            ElseIf ClimbIndex = 12 Then
                ' The top row is 105 - 5 * F, falling from 105 toward 100 as DragIndex nears 400.
                SolderaClimbDistanceValue = Time300(24) + ((Time400(24) - Time300(24)) * F)
            End If

        ElseIf DragIndex = 400 Then
            ' DragIndex exactly 400 is the last column. Anything above 400 matches no branch and
            ' returns 0. Example: ClimbIndex 2.75 gives G = 0.5, and 43 + (70 - 43) * 0.5 = 56.5.
            If ClimbIndex = 0 Then
                ' Time400(0) is 0.
                SolderaClimbDistanceValue = Time400(0)
            ElseIf ClimbIndex > 0 And ClimbIndex < 0.5 Then
                G = (ClimbIndex - 0) / (0.5 - 0)
                SolderaClimbDistanceValue = Time400(0) - ((Time400(0) - Time400(1)) * G)
            ElseIf ClimbIndex = 0.5 Then
                SolderaClimbDistanceValue = Time400(1)
            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1 Then
                G = (ClimbIndex - 0.5) / (1 - 0.5)
                SolderaClimbDistanceValue = Time400(1) - ((Time400(1) - Time400(2)) * G)
            ElseIf ClimbIndex = 1 Then
                SolderaClimbDistanceValue = Time400(2)
            ElseIf ClimbIndex > 1 And ClimbIndex < 1.5 Then
                G = (ClimbIndex - 1) / (1.5 - 1)
                SolderaClimbDistanceValue = Time400(2) - ((Time400(2) - Time400(3)) * G)
            ElseIf ClimbIndex = 1.5 Then
                SolderaClimbDistanceValue = Time400(3)
            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2 Then
                G = (ClimbIndex - 1.5) / (2 - 1.5)
                SolderaClimbDistanceValue = Time400(3) - ((Time400(3) - Time400(4)) * G)
            ElseIf ClimbIndex = 2 Then
                SolderaClimbDistanceValue = Time400(4)
            ElseIf ClimbIndex > 2 And ClimbIndex < 2.5 Then
                G = (ClimbIndex - 2) / (2.5 - 2)
                SolderaClimbDistanceValue = Time400(4) - ((Time400(4) - Time400(5)) * G)
            ElseIf ClimbIndex = 2.5 Then
                SolderaClimbDistanceValue = Time400(5)
            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3 Then
                G = (ClimbIndex - 2.5) / (3 - 2.5)
                SolderaClimbDistanceValue = Time400(5) - ((Time400(5) - Time400(6)) * G)
            ElseIf ClimbIndex = 3 Then
                SolderaClimbDistanceValue = Time400(6)
            ElseIf ClimbIndex > 3 And ClimbIndex < 3.5 Then
                G = (ClimbIndex - 3) / (3.5 - 3)
                ' ClimbIndex 3.1 gives G of about 0.2, and 70 + 30 * 0.2 = 76.
                SolderaClimbDistanceValue = Time400(6) - ((Time400(6) - Time400(7)) * G)
            ElseIf ClimbIndex = 3.5 Then
                SolderaClimbDistanceValue = Time400(7)
            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4 Then
                G = (ClimbIndex - 3.5) / (4 - 3.5)
                ' From index 7 on both entries are 100, so this interval returns 100.
                SolderaClimbDistanceValue = Time400(7) - ((Time400(7) - Time400(8)) * G)
            ElseIf ClimbIndex = 4 Then
                SolderaClimbDistanceValue = Time400(8)
            ElseIf ClimbIndex > 4 And ClimbIndex < 4.5 Then
                G = (ClimbIndex - 4) / (4.5 - 4)
                SolderaClimbDistanceValue = Time400(8) - ((Time400(8) - Time400(9)) * G)
            ElseIf ClimbIndex = 4.5 Then
                SolderaClimbDistanceValue = Time400(9)
            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5 Then
                G = (ClimbIndex - 4.5) / (5 - 4.5)
                SolderaClimbDistanceValue = Time400(9) - ((Time400(9) - Time400(10)) * G)
            ElseIf ClimbIndex = 5 Then
                SolderaClimbDistanceValue = Time400(10)
            ElseIf ClimbIndex > 5 And ClimbIndex < 5.5 Then
                G = (ClimbIndex - 5) / (5.5 - 5)
                SolderaClimbDistanceValue = Time400(10) - ((Time400(10) - Time400(11)) * G)
            ElseIf ClimbIndex = 5.5 Then
                SolderaClimbDistanceValue = Time400(11)
            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6 Then
                G = (ClimbIndex - 5.5) / (6 - 5.5)
                SolderaClimbDistanceValue = Time400(11) - ((Time400(11) - Time400(12)) * G)
            ElseIf ClimbIndex = 6 Then
                SolderaClimbDistanceValue = Time400(12)
            ElseIf ClimbIndex > 6 And ClimbIndex < 6.5 Then
                G = (ClimbIndex - 6) / (6.5 - 6)
                SolderaClimbDistanceValue = Time400(12) - ((Time400(12) - Time400(13)) * G)
            ElseIf ClimbIndex = 6.5 Then
                SolderaClimbDistanceValue = Time400(13)
            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7 Then
                G = (ClimbIndex - 6.5) / (7 - 6.5)
                SolderaClimbDistanceValue = Time400(13) - ((Time400(13) - Time400(14)) * G)
            ElseIf ClimbIndex = 7 Then
                SolderaClimbDistanceValue = Time400(14)
            ElseIf ClimbIndex > 7 And ClimbIndex < 7.5 Then
                G = (ClimbIndex - 7) / (7.5 - 7)
                SolderaClimbDistanceValue = Time400(14) - ((Time400(14) - Time400(15)) * G)
            ElseIf ClimbIndex = 7.5 Then
                SolderaClimbDistanceValue = Time400(15)
            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8 Then
                G = (ClimbIndex - 7.5) / (8 - 7.5)
                SolderaClimbDistanceValue = Time400(15) - ((Time400(15) - Time400(16)) * G)
            ElseIf ClimbIndex = 8 Then
                SolderaClimbDistanceValue = Time400(16)
            ElseIf ClimbIndex > 8 And ClimbIndex < 8.5 Then
                G = (ClimbIndex - 8) / (8.5 - 8)
                SolderaClimbDistanceValue = Time400(16) - ((Time400(16) - Time400(17)) * G)
            ElseIf ClimbIndex = 8.5 Then
                SolderaClimbDistanceValue = Time400(17)
            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9 Then
                G = (ClimbIndex - 8.5) / (9 - 8.5)
                SolderaClimbDistanceValue = Time400(17) - ((Time400(17) - Time400(18)) * G)
            ElseIf ClimbIndex = 9 Then
                SolderaClimbDistanceValue = Time400(18)
            ElseIf ClimbIndex > 9 And ClimbIndex < 9.5 Then
                G = (ClimbIndex - 9) / (9.5 - 9)
                SolderaClimbDistanceValue = Time400(18) - ((Time400(18) - Time400(19)) * G)
            ElseIf ClimbIndex = 9.5 Then
                SolderaClimbDistanceValue = Time400(19)
            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10 Then
                G = (ClimbIndex - 9.5) / (10 - 9.5)
                SolderaClimbDistanceValue = Time400(19) - ((Time400(19) - Time400(20)) * G)
            ElseIf ClimbIndex = 10 Then
                SolderaClimbDistanceValue = Time400(20)
            ElseIf ClimbIndex > 10 And ClimbIndex < 10.5 Then
                G = (ClimbIndex - 10) / (10.5 - 10)
                SolderaClimbDistanceValue = Time400(20) - ((Time400(20) - Time400(21)) * G)
            ElseIf ClimbIndex = 10.5 Then
                SolderaClimbDistanceValue = Time400(21)
            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11 Then
                G = (ClimbIndex - 10.5) / (11 - 10.5)
                SolderaClimbDistanceValue = Time400(21) - ((Time400(21) - Time400(22)) * G)
            ElseIf ClimbIndex = 11 Then
                SolderaClimbDistanceValue = Time400(22)
            ElseIf ClimbIndex > 11 And ClimbIndex < 11.5 Then
                G = (ClimbIndex - 11) / (11.5 - 11)
                SolderaClimbDistanceValue = Time400(22) - ((Time400(22) - Time400(23)) * G)
            ElseIf ClimbIndex = 11.5 Then
                SolderaClimbDistanceValue = Time400(23)
            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12 Then
                G = (ClimbIndex - 11.5) / (12 - 11.5)
                SolderaClimbDistanceValue = Time400(23) - ((Time400(23) - Time400(24)) * G)
            ElseIf ClimbIndex = 12 Then
                ' The top row gives 100. With ISA_Dev -10, the correction below turns that into
                ' 100 + 1 * -6.3 = 93.7.
                SolderaClimbDistanceValue = Time400(24)
            End If

        End If

        ' The temperature correction runs after the chart read, so it scales whatever value the
        ' branches above produced, including an interpolated one. A zero result from an
        ' out-of-range input stays zero here. When ISA_Dev is exactly 0, neither branch runs and
        ' the chart value is returned unchanged.
        If ISA_Dev < 0 Then
            ' Below standard temperature, the value drops by 0.63 percent per unit of ISA_Dev.
            ' Example: 60 with ISA_Dev -10 gives 60 + (0.6 * -6.3) = 56.22. Nothing bounds
            ' ISA_Dev, so from -159 down the factor 1 + 0.0063 * ISA_Dev is below zero and the
            ' result turns negative.
            SolderaClimbDistanceValue = SolderaClimbDistanceValue + (((SolderaClimbDistanceValue / 100) * (0.63 * ISA_Dev)))
        ElseIf ISA_Dev > 0 Then
            ' Above standard temperature, the value grows by 4.33 percent per unit of ISA_Dev,
            ' which is a much steeper rate than the negative side. Example: 60 with ISA_Dev 5
            ' gives 60 + (0.6 * 21.65) = 72.99. The two rates make the correction asymmetric about
            ' zero, so one formula cannot replace both branches.
            SolderaClimbDistanceValue = SolderaClimbDistanceValue + (((SolderaClimbDistanceValue / 100) * (4.33 * ISA_Dev)))
        End If

        ' The value is returned without rounding, so callers receive fractional results from both
        ' the interpolation and the temperature correction.
        Return SolderaClimbDistanceValue

    End Function

End Class
