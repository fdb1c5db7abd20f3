Partial Public Class clsPW200


    ''' <summary>
    ''' Looks up climb time from seven tabulated drag curves (drag 0, 50, 100, 150, 200, 300 and
    ''' 400) on a ClimbIndex grid of 0.5 steps, then applies a temperature correction from ISA_Dev.
    ''' A DragIndex that equals a breakpoint reads that one curve. A DragIndex between two
    ''' breakpoints blends the two neighbouring curves. Every table is rebuilt on each call as a
    ''' local, so no state carries from one call to the next.
    ''' </summary>
    Public Function SolderaClimbTime(ByVal ClimbIndex As Double, ByVal DragIndex As Double, ByVal ISA_Dev As Integer) As Double

        ' r is the result and keeps the Double default of 0 whenever no branch below matches. rr
        ' is the ClimbIndex fraction used by the single-curve branches. rrr is the fraction of the
        ' way from the lower drag curve to the upper one.
        Dim r, rr, rrr As Double

        ' Drag breakpoints that choose the curves. The gaps are 50 up to 200 and 100 from 200 to
        ' 400, so the divisor used for rrr changes between bands.
        Dim A0, A50, A100, A150, A200, A300, A400 As Double
        ' Dim with an upper bound of 30 gives each array 31 Double slots, indices 0 through 30,
        ' one for each ClimbIndex grid point from 0.0 to 15.0 in steps of 0.5. The arrays are
        ' locals, so each slot holds 0 until the assignments below fill it. Extending the grid
        ' past 15.0 would need a larger bound here, new table entries, and new ElseIf steps in
        ' each of the thirteen drag branches, seven exact and six bands.
        Dim c(30), ct50(30), ct100(30), ct150(30), ct200(30), ct300(30), ct400(30) As Double 'declare arrays

        ' A0 does two jobs. It is the drag 0 breakpoint in the DragIndex chain, and it is the
        ' lowest ClimbIndex grid point in the first tests of every branch. Giving it any value
        ' other than 0 would move both grids at once, and the single-curve steps that subtract the
        ' literal 0 instead of A0 would then disagree with the tests above them.
        A0 = 0
        ' The breakpoint variables drive only the branch tests. Each band's rrr line repeats its
        ' bounds as literals, such as 50.0 and 100.0. Moving a breakpoint therefore means editing
        ' the matching rrr line too, or the fraction would no longer run from 0 to 1 across that
        ' band.
        A50 = 50
        A100 = 100
        A150 = 150
        A200 = 200
        A300 = 300
        A400 = 400

        ' Drag 0 curve. Index i holds the value at ClimbIndex i * 0.5, so index 30 is ClimbIndex
        ' 15.0. For example, c(10) = 4.2 is the value at ClimbIndex 5.0. Every table starts at 0
        ' at index 0.
        c(0) = 0
        ' The drag 0 curve climbs by 0.42 per grid step over most of its range, so a single-curve
        ' lookup in this table is close to a straight line in ClimbIndex. For example, ClimbIndex
        ' 3.0 reads c(6) = 2.52, which is 6 times 0.42.
        c(1) = 0.42
        c(2) = 0.84
        c(3) = 1.26
        c(4) = 1.68
        c(5) = 2.1
        c(6) = 2.52
        c(7) = 2.94
        c(8) = 3.36
        c(9) = 3.78
        c(10) = 4.2
        c(11) = 4.62
        c(12) = 5.04
        c(13) = 5.46
        c(14) = 5.88
        ' The step from c(14) to c(15) is 0.41 rather than 0.42. At drag 0, ClimbIndex 7.25 gives
        ' rr = 0.5 and r = 5.88 - (5.88 - 6.29) * 0.5 = 6.085.
        c(15) = 6.29
        c(16) = 6.71
        c(17) = 7.13
        c(18) = 7.55
        c(19) = 7.97
        c(20) = 8.39
        c(21) = 8.81
        c(22) = 9.23
        c(23) = 9.65
        c(24) = 10.07
        c(25) = 10.49
        c(26) = 10.91
        c(27) = 11.33
        ' From index 28 (ClimbIndex 14.0) the drag 0 curve holds at 11.75. Because both ends of
        ' each step are equal there, any ClimbIndex from 14.0 to 15.0 at zero drag returns 11.75.
        c(28) = 11.75
        c(29) = 11.75
        c(30) = 11.75

        ' Drag 50 curve, assigned through index 30. From index 21 (ClimbIndex 10.5) the value holds
        ' at 19.91.
        ct50(0) = 0
        ' The drag 50 curve starts close to the drag 0 curve, 0.48 against 0.42 at index 1. Its
        ' steps grow with ClimbIndex, so the gap between the two widens; at index 20 it is 18.2
        ' against 8.39. Blends in the 0 to 50 band therefore swing much more at high ClimbIndex
        ' than at low ClimbIndex.
        ct50(1) = 0.48
        ct50(2) = 0.97
        ct50(3) = 1.53
        ct50(4) = 2.09
        ct50(5) = 2.62
        ct50(6) = 3.16
        ct50(7) = 3.73
        ct50(8) = 4.3
        ct50(9) = 4.95
        ct50(10) = 5.6
        ct50(11) = 6.31
        ct50(12) = 7.02
        ' From ct50(12) to ct50(14) both steps are 0.96, so a drag 50 lookup between ClimbIndex
        ' 6.0 and 7.0 follows one straight line. ClimbIndex 6.5 reads 7.98, the midpoint of 7.02
        ' and 8.94.
        ct50(13) = 7.98
        ct50(14) = 8.94
        ct50(15) = 10.15
        ct50(16) = 11.36
        ' ct50(17) through ct50(21) rise by an equal 1.71 per step. At drag 50, ClimbIndex 9.25
        ' gives rr = 0.5 and r = 14.78 + 1.71 * 0.5 = 15.635.
        ct50(17) = 13.07
        ct50(18) = 14.78
        ct50(19) = 16.49
        ct50(20) = 18.2
        ct50(21) = 19.91
        ct50(22) = 19.91
        ct50(23) = 19.91
        ct50(24) = 19.91
        ct50(25) = 19.91
        ct50(26) = 19.91
        ct50(27) = 19.91
        ct50(28) = 19.91
        ct50(29) = 19.91
        ct50(30) = 19.91

        ' Drag 100 curve, assigned through index 30. From index 17 (ClimbIndex 8.5) the value
        ' holds at 19.0.
        ct100(0) = 0
        ' The drag 100 curve sits above the drag 50 curve at the early indices, for example 0.55
        ' against 0.48 at index 1 and 1.1 against 0.97 at index 2. In the 50 to 100 band, a result
        ' at low ClimbIndex therefore grows as DragIndex grows.
        ct100(1) = 0.55
        ct100(2) = 1.1
        ct100(3) = 1.8
        ct100(4) = 2.5
        ct100(5) = 3.15
        ct100(6) = 3.8
        ct100(7) = 4.53
        ct100(8) = 5.25
        ct100(9) = 6.13
        ct100(10) = 7.0
        ct100(11) = 8.0
        ct100(12) = 9.0
        ct100(13) = 10.5
        ct100(14) = 12.0
        ct100(15) = 14.0
        ct100(16) = 16.0
        ' The rise from ct100(16) = 16.0 to ct100(17) = 19.0 is 3.0, the largest step in this
        ' table. Every earlier step lies between 0.55 and 2.0.
        ct100(17) = 19.0
        ct100(18) = 19.0
        ct100(19) = 19.0
        ct100(20) = 19.0
        ct100(21) = 19.0
        ct100(22) = 19.0
        ct100(23) = 19.0
        ct100(24) = 19.0
        ct100(25) = 19.0
        ct100(26) = 19.0
        ct100(27) = 19.0
        ct100(28) = 19.0
        ct100(29) = 19.0
        ct100(30) = 19.0

        ' Drag 150 curve, assigned through index 30. From index 14 (ClimbIndex 7.0) the value
        ' holds at 18.2.
        ct150(0) = 0
        ct150(1) = 0.65
        ct150(2) = 1.3
        ct150(3) = 2.03
        ct150(4) = 2.75
        ct150(5) = 3.58
        ct150(6) = 4.4
        ct150(7) = 5.46
        ct150(8) = 6.53
        ct150(9) = 7.91
        ct150(10) = 9.3
        ct150(11) = 11.53
        ct150(12) = 13.75
        ct150(13) = 15.98
        ' Up to index 16 (ClimbIndex 8.0) each ct150 entry is above the ct100 entry at the same
        ' index. From index 17 on, ct150 holds 18.2 while ct100 holds 19.0, so ct150 is below. In
        ' the 100 to 150 band the blend step (ct150 - ct100) * rrr is therefore positive up to
        ' ClimbIndex 8.0 and negative from 8.5.
        ct150(14) = 18.2
        ct150(15) = 18.2
        ct150(16) = 18.2
        ct150(17) = 18.2
        ct150(18) = 18.2
        ct150(19) = 18.2
        ct150(20) = 18.2
        ct150(21) = 18.2
        ct150(22) = 18.2
        ct150(23) = 18.2
        ct150(24) = 18.2
        ct150(25) = 18.2
        ct150(26) = 18.2
        ct150(27) = 18.2
        ct150(28) = 18.2
        ct150(29) = 18.2
        ct150(30) = 18.2

        ' Drag 200 curve, assigned through index 30. From index 12 (ClimbIndex 6.0) the value
        ' holds at 18.5.
        ct200(0) = 0
        ' ct200 rises by 0.75 over each of its first four steps. It then rises in pairs of equal
        ' steps, 1.0, 1.4 and 1.9, and finally in single steps of 2.9 and 4.0 up to its plateau at
        ' index 12.
        ct200(1) = 0.75
        ct200(2) = 1.5
        ct200(3) = 2.25
        ct200(4) = 3.0
        ct200(5) = 4.0
        ct200(6) = 5.0
        ct200(7) = 6.4
        ct200(8) = 7.8
        ct200(9) = 9.7
        ct200(10) = 11.6
        ct200(11) = 14.5
        ct200(12) = 18.5
        ct200(13) = 18.5
        ct200(14) = 18.5
        ct200(15) = 18.5
        ct200(16) = 18.5
        ct200(17) = 18.5
        ct200(18) = 18.5
        ct200(19) = 18.5
        ct200(20) = 18.5
        ct200(21) = 18.5
        ct200(22) = 18.5
        ct200(23) = 18.5
        ct200(24) = 18.5
        ct200(25) = 18.5
        ct200(26) = 18.5
        ct200(27) = 18.5
        ct200(28) = 18.5
        ct200(29) = 18.5
        ct200(30) = 18.5

        ' Drag 300 curve, assigned through index 30.
        ct300(0) = 0
        ' At index 1 and 2 the drag 300 curve sits 0.1 and 0.2 above drag 200 (0.85 against 0.75,
        ' 1.7 against 1.5). At ClimbIndex 0.5 the 200 to 300 blend can therefore move the result
        ' by at most 0.1.
        ct300(1) = 0.85
        ct300(2) = 1.7
        ct300(3) = 2.4
        ct300(4) = 3.1
        ct300(5) = 4.3
        ct300(6) = 5.5
        ct300(7) = 7.55
        ct300(8) = 9.6
        ct300(9) = 13.5
        ct300(10) = 20.0
        ct300(11) = 20.0
        ct300(12) = 13.5
        ct300(13) = 13.5
        ct300(14) = 13.5
        ct300(15) = 13.5
        ct300(16) = 13.5
        ct300(17) = 13.5
        ct300(18) = 13.5
        ct300(19) = 13.5
        ct300(20) = 13.5
        ct300(21) = 13.5
        ct300(22) = 13.5
        ct300(23) = 13.5
        ct300(24) = 13.5
        ct300(25) = 13.5
        ct300(26) = 13.5
        ct300(27) = 13.5
        ct300(28) = 13.5
        ct300(29) = 13.5
        ct300(30) = 13.5

        ' Drag 400 curve, assigned through index 30. From index 8 (ClimbIndex 4.0) the value holds
        ' at 17.
        ct400(0) = 0
        ' At index 1 the seven curves read 0.42, 0.48, 0.55, 0.65, 0.75, 0.85 and 0.95. At
        ' ClimbIndex 0.5 the result therefore rises by 0.06 to 0.1 from one breakpoint to the next
        ' as DragIndex rises.
        ct400(1) = 0.95
        ct400(2) = 1.9
        ct400(3) = 2.85
        ct400(4) = 3.8
        ct400(5) = 5.4
        ct400(6) = 7
        ct400(7) = 10
        ' The rise from ct400(7) = 10 to ct400(8) = 17 is 7.0, the largest single rise in any of
        ' the seven tables. At drag 400 a small change of ClimbIndex between 3.5 and 4.0 moves the
        ' result a lot.
        ct400(8) = 17
        ct400(9) = 17
        ct400(10) = 17
        ct400(11) = 17
        ct400(12) = 17
        ct400(13) = 17
        ct400(14) = 17
        ct400(15) = 17
        ct400(16) = 17
        ct400(17) = 17
        ct400(18) = 17
        ct400(19) = 17
        ct400(20) = 17
        ct400(21) = 17
        ct400(22) = 17
        ct400(23) = 17
        ct400(24) = 17
        ct400(25) = 17
        ct400(26) = 17
        ct400(27) = 17
        ct400(28) = 17
        ct400(29) = 17
        ' This is the last table assignment. All 217 entries of the seven 31-slot tables are
        ' filled before the DragIndex chain reads any of them.
        ct400(30) = 17


        ' The DragIndex chain alternates between an exact-breakpoint branch and an open band
        ' branch, from 0 up to 400. A negative DragIndex, one above 400, or NaN matches no branch.
        ' In that case r stays 0 and the temperature correction leaves it at 0.
        If DragIndex = A0 Then
            ' Inside each drag branch, the grid points are tested with = and the gaps between them
            ' with open intervals, so a grid value always takes the equality branch. Multiples of
            ' 0.5 are exact in binary floating point, so a ClimbIndex of, say, 2.5 matches its
            ' equality test. A negative ClimbIndex, or one above the last tested grid point,
            ' matches nothing and leaves r at 0.
            If ClimbIndex = A0 Then
                ' Exact zero returns c(0) with no arithmetic. A ClimbIndex of -0.0 also compares
                ' equal to 0 under IEEE rules and lands here; every other negative value fails
                ' each test in this branch.
                r = c(0)
            ElseIf ClimbIndex > A0 And ClimbIndex < 0.5 Then
                ' rr is ClimbIndex minus the grid point below it, over the 0.5 step. The next line
                ' moves r from c(0) toward c(1) by rr times their difference. Every single-curve
                ' branch repeats this pattern with its own lower grid point and table.
                rr = (ClimbIndex - A0) / 0.5
                ' For ClimbIndex 0.25, rr = 0.25 / 0.5 = 0.5 and r = 0 - (0 - 0.42) * 0.5 = 0.21.
                ' Subtracting (lower - upper) * rr is the same as adding (upper - lower) * rr, so
                ' the form holds whether a table rises or falls across a step.
                r = c(0) - (c(0) - c(1)) * rr
            ElseIf ClimbIndex = 0.5 Then
                ' Without this equality test, 0.5 would fail both neighbouring intervals, because
                ' each excludes its ends, and r would stay 0. The same holds for each grid point
                ' in each branch: removing any single = test leaves a hole at exactly that
                ' ClimbIndex.
                r = c(1)
            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1.0 Then
                ' VB's And evaluates both comparisons even when the first is False. Both are plain
                ' Double comparisons with no side effects, so the outcome matches AndAlso, and
                ' only the order of the ElseIf tests decides which step runs.
                rr = (ClimbIndex - 0.5) / 0.5
                ' ClimbIndex 0.8 gives rr = (0.8 - 0.5) / 0.5 = 0.6, up to binary rounding, and r
                ' = 0.42 - (0.42 - 0.84) * 0.6 = 0.672.
                r = c(1) - (c(1) - c(2)) * rr
            ElseIf ClimbIndex = 1.0 Then
                ' A NaN ClimbIndex fails every = test and every open-interval test. In this
                ' branch, as in each of the others, it leaves r at its default of 0.
                r = c(2)
            ElseIf ClimbIndex > 1.0 And ClimbIndex < 1.5 Then
                rr = (ClimbIndex - 1.0) / 0.5
                r = c(2) - (c(2) - c(3)) * rr
            ElseIf ClimbIndex = 1.5 Then
                r = c(3)
            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2.0 Then
                rr = (ClimbIndex - 1.5) / 0.5
                r = c(3) - (c(3) - c(4)) * rr
            ElseIf ClimbIndex = 2.0 Then
                r = c(4)
            ElseIf ClimbIndex > 2.0 And ClimbIndex < 2.5 Then
                rr = (ClimbIndex - 2.0) / 0.5
                ' ClimbIndex 2.25 gives rr = 0.5 and r = 1.68 + (2.1 - 1.68) * 0.5 = 1.89.
                r = c(4) - (c(4) - c(5)) * rr
            ElseIf ClimbIndex = 2.5 Then
                r = c(5)
            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3.0 Then
                rr = (ClimbIndex - 2.5) / 0.5
                r = c(5) - (c(5) - c(6)) * rr
            ElseIf ClimbIndex = 3.0 Then
                r = c(6)
            ElseIf ClimbIndex > 3.0 And ClimbIndex < 3.5 Then
                rr = (ClimbIndex - 3.0) / 0.5
                r = c(6) - (c(6) - c(7)) * rr
            ElseIf ClimbIndex = 3.5 Then
                r = c(7)
            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4.0 Then
                rr = (ClimbIndex - 3.5) / 0.5
                r = c(7) - (c(7) - c(8)) * rr
            ElseIf ClimbIndex = 4.0 Then
                r = c(8)
            ElseIf ClimbIndex > 4.0 And ClimbIndex < 4.5 Then
                rr = (ClimbIndex - 4.0) / 0.5
                ' ClimbIndex 4.1 is not exact in binary, so rr = (4.1 - 4.0) / 0.5 comes out very
                ' close to 0.2 rather than exactly 0.2, and r is about 3.36 + 0.42 * 0.2 = 3.444.
                ' Only inputs on the 0.5 grid avoid this rounding.
                r = c(8) - (c(8) - c(9)) * rr
            ElseIf ClimbIndex = 4.5 Then
                r = c(9)
            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5.0 Then
                rr = (ClimbIndex - 4.5) / 0.5
                r = c(9) - (c(9) - c(10)) * rr
            ElseIf ClimbIndex = 5.0 Then
                r = c(10)
            ElseIf ClimbIndex > 5.0 And ClimbIndex < 5.5 Then
                rr = (ClimbIndex - 5.0) / 0.5
                ' ClimbIndex 5.25 gives rr = 0.5 and r = 4.2 + (4.62 - 4.2) * 0.5 = 4.41.
                r = c(10) - (c(10) - c(11)) * rr
            ElseIf ClimbIndex = 5.5 Then
                r = c(11)
            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6.0 Then
                rr = (ClimbIndex - 5.5) / 0.5
                r = c(11) - (c(11) - c(12)) * rr
            ElseIf ClimbIndex = 6.0 Then
                r = c(12)
            ElseIf ClimbIndex > 6.0 And ClimbIndex < 6.5 Then
                rr = (ClimbIndex - 6.0) / 0.5
                r = c(12) - (c(12) - c(13)) * rr
            ElseIf ClimbIndex = 6.5 Then
                r = c(13)
            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7.0 Then
                rr = (ClimbIndex - 6.5) / 0.5
                r = c(13) - (c(13) - c(14)) * rr
            ElseIf ClimbIndex = 7.0 Then
                r = c(14)
            ElseIf ClimbIndex > 7.0 And ClimbIndex < 7.5 Then
                rr = (ClimbIndex - 7.0) / 0.5
                r = c(14) - (c(14) - c(15)) * rr
            ElseIf ClimbIndex = 7.5 Then
                r = c(15)
            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8.0 Then
                rr = (ClimbIndex - 7.5) / 0.5
                r = c(15) - (c(15) - c(16)) * rr
            ElseIf ClimbIndex = 8.0 Then
                r = c(16)
            ElseIf ClimbIndex > 8.0 And ClimbIndex < 8.5 Then
                rr = (ClimbIndex - 8.0) / 0.5
                r = c(16) - (c(16) - c(17)) * rr
            ElseIf ClimbIndex = 8.5 Then
                r = c(17)
            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9.0 Then
                rr = (ClimbIndex - 8.5) / 0.5
                ' ClimbIndex 8.75 gives rr = 0.5 and r = 7.13 + (7.55 - 7.13) * 0.5 = 7.34.
                r = c(17) - (c(17) - c(18)) * rr
            ElseIf ClimbIndex = 9.0 Then
                r = c(18)
            ElseIf ClimbIndex > 9.0 And ClimbIndex < 9.5 Then
                rr = (ClimbIndex - 9.0) / 0.5
                r = c(18) - (c(18) - c(19)) * rr
            ElseIf ClimbIndex = 9.5 Then
                r = c(19)
            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10.0 Then
                rr = (ClimbIndex - 9.5) / 0.5
                r = c(19) - (c(19) - c(20)) * rr
            ElseIf ClimbIndex = 10.0 Then
                ' At ClimbIndex 10.0, drag 0 returns c(20) = 8.39 before the temperature step.
                ' With ISA_Dev 4 the correction turns it into 8.39 + 0.0839 * 10 = 9.229.
                r = c(20)
            ElseIf ClimbIndex > 10.0 And ClimbIndex < 10.5 Then
                rr = (ClimbIndex - 10.0) / 0.5
                r = c(20) - (c(20) - c(21)) * rr
            ElseIf ClimbIndex = 10.5 Then
                r = c(21)
            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11.0 Then
                rr = (ClimbIndex - 10.5) / 0.5
                r = c(21) - (c(21) - c(22)) * rr
            ElseIf ClimbIndex = 11.0 Then
                r = c(22)
            ElseIf ClimbIndex > 11.0 And ClimbIndex < 11.5 Then
                rr = (ClimbIndex - 11.0) / 0.5
                r = c(22) - (c(22) - c(23)) * rr
            ElseIf ClimbIndex = 11.5 Then
                r = c(23)
            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12 Then
                rr = (ClimbIndex - 11.5) / 0.5
                r = c(23) - (c(23) - c(24)) * rr
            ElseIf ClimbIndex = 12.0 Then
                r = c(24)
            ElseIf ClimbIndex > 12.0 And ClimbIndex < 12.5 Then
                rr = (ClimbIndex - 12.0) / 0.5
                r = c(24) - (c(24) - c(25)) * rr
            ElseIf ClimbIndex = 12.5 Then
                r = c(25)
            ElseIf ClimbIndex > 12.5 And ClimbIndex < 13.0 Then
                rr = (ClimbIndex - 12.5) / 0.5
                r = c(25) - (c(25) - c(26)) * rr
            ElseIf ClimbIndex = 13.0 Then
                r = c(26)
            ElseIf ClimbIndex > 13.0 And ClimbIndex < 13.5 Then
                rr = (ClimbIndex - 13.0) / 0.5
                r = c(26) - (c(26) - c(27)) * rr
            ElseIf ClimbIndex = 13.5 Then
                r = c(27)
            ElseIf ClimbIndex > 13.5 And ClimbIndex < 14.0 Then
                rr = (ClimbIndex - 13.5) / 0.5
                ' ClimbIndex 13.75 gives rr = 0.5 and r = 11.33 + (11.75 - 11.33) * 0.5 = 11.54.
                ' This is the last gap in which the drag 0 curve still rises.
                r = c(27) - (c(27) - c(28)) * rr
            ElseIf ClimbIndex = 14.0 Then
                r = c(28)
            ElseIf ClimbIndex > 14.0 And ClimbIndex < 14.5 Then
                rr = (ClimbIndex - 14.0) / 0.5
                r = c(28) - (c(28) - c(29)) * rr
            ElseIf ClimbIndex = 14.5 Then
                r = c(29)
            ElseIf ClimbIndex > 14.5 And ClimbIndex < 15.0 Then
                rr = (ClimbIndex - 14.5) / 0.5
                r = c(29) - (c(29) - c(30)) * rr
            ElseIf ClimbIndex = 15.0 Then
                r = c(30)
            End If
        ElseIf DragIndex > A0 And DragIndex < A50 Then
            ' Fraction between the drag 0 and drag 50 curves. For example, DragIndex 25 gives rrr
            ' = 0.5 and DragIndex 10 gives 0.2.
            rrr = (DragIndex - 0) / 50
            ' Every table is 0 at index 0, so no drag blend is needed at ClimbIndex 0.
            If ClimbIndex = A0 Then
                r = c(0)
            ElseIf ClimbIndex > A0 And ClimbIndex < 0.5 Then
                ' Passes the lower grid ClimbIndex and the 0.5 grid step, then the drag 0 and drag
                ' 50 values at the lower grid point, then the same pair at the upper grid point,
                ' then the drag fraction. The band branches below keep this argument order.
                r = Interpolate(A0, 0.5, ClimbIndex, c(0), ct50(0), c(1), ct50(1), rrr)
            ElseIf ClimbIndex = 0.5 Then
                ' At a grid point only the drag direction is blended. For example, with DragIndex
                ' 25, r = 0.42 + (0.48 - 0.42) * 0.5 = 0.45.
                r = c(1) + (ct50(1) - c(1)) * rrr
            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1.0 Then
                ' For the cell ClimbIndex 0.5 to 1.0, Interpolate receives 0.42 and 0.48 as the
                ' drag 0 and drag 50 values at the lower edge, 0.84 and 0.97 at the upper edge,
                ' and the band's rrr.
                r = Interpolate(0.5, 0.5, ClimbIndex, c(1), ct50(1), c(2), ct50(2), rrr)
            ElseIf ClimbIndex = 1.0 Then
                ' Example: with DragIndex 25 at ClimbIndex 1.0, r = 0.84 + (0.97 - 0.84) * 0.5 =
                ' 0.905.
                r = c(2) + (ct50(2) - c(2)) * rrr
            ElseIf ClimbIndex > 1.0 And ClimbIndex < 1.5 Then
                r = Interpolate(1.0, 0.5, ClimbIndex, c(2), ct50(2), c(3), ct50(3), rrr)
            ElseIf ClimbIndex = 1.5 Then
                ' With DragIndex 10, rrr = 0.2, and ClimbIndex 1.5 gives r = 1.26 + (1.53 - 1.26)
                ' * 0.2 = 1.314.
                r = c(3) + (ct50(3) - c(3)) * rrr
            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2.0 Then
                r = Interpolate(1.5, 0.5, ClimbIndex, c(3), ct50(3), c(4), ct50(4), rrr)
            ElseIf ClimbIndex = 2.0 Then
                ' With DragIndex 40, rrr = 0.8, and ClimbIndex 2.0 gives r = 1.68 + (2.09 - 1.68)
                ' * 0.8 = 2.008.
                r = c(4) + (ct50(4) - c(4)) * rrr
            ElseIf ClimbIndex > 2.0 And ClimbIndex < 2.5 Then
                r = Interpolate(2.0, 0.5, ClimbIndex, c(4), ct50(4), c(5), ct50(5), rrr)
            ElseIf ClimbIndex = 2.5 Then
                r = c(5) + (ct50(5) - c(5)) * rrr
            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3.0 Then
                r = Interpolate(2.5, 0.5, ClimbIndex, c(5), ct50(5), c(6), ct50(6), rrr)
            ElseIf ClimbIndex = 3.0 Then
                r = c(6) + (ct50(6) - c(6)) * rrr
            ElseIf ClimbIndex > 3.0 And ClimbIndex < 3.5 Then
                r = Interpolate(3.0, 0.5, ClimbIndex, c(6), ct50(6), c(7), ct50(7), rrr)
            ElseIf ClimbIndex = 3.5 Then
                r = c(7) + (ct50(7) - c(7)) * rrr
            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4.0 Then
                r = Interpolate(3.5, 0.5, ClimbIndex, c(7), ct50(7), c(8), ct50(8), rrr)
            ElseIf ClimbIndex = 4.0 Then
                r = c(8) + (ct50(8) - c(8)) * rrr
            ElseIf ClimbIndex > 4.0 And ClimbIndex < 4.5 Then
                r = Interpolate(4.0, 0.5, ClimbIndex, c(8), ct50(8), c(9), ct50(9), rrr)
            ElseIf ClimbIndex = 4.5 Then
                r = c(9) + (ct50(9) - c(9)) * rrr
            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5.0 Then
                r = Interpolate(4.5, 0.5, ClimbIndex, c(9), ct50(9), c(10), ct50(10), rrr)
            ElseIf ClimbIndex = 5.0 Then
                ' With DragIndex 25 at ClimbIndex 5.0, r = 4.2 + (5.6 - 4.2) * 0.5 = 4.9.
                r = c(10) + (ct50(10) - c(10)) * rrr
            ElseIf ClimbIndex > 5.0 And ClimbIndex < 5.5 Then
                r = Interpolate(5.0, 0.5, ClimbIndex, c(10), ct50(10), c(11), ct50(11), rrr)
            ElseIf ClimbIndex = 5.5 Then
                r = c(11) + (ct50(11) - c(11)) * rrr
            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6.0 Then
                r = Interpolate(5.5, 0.5, ClimbIndex, c(11), ct50(11), c(12), ct50(12), rrr)
            ElseIf ClimbIndex = 6.0 Then
                ' With DragIndex 25 at ClimbIndex 6.0, r = 5.04 + (7.02 - 5.04) * 0.5 = 6.03. The
                ' gap between the two curves here, 1.98, is more than seven times the 0.27 gap at
                ' ClimbIndex 1.5.
                r = c(12) + (ct50(12) - c(12)) * rrr
            ElseIf ClimbIndex > 6.0 And ClimbIndex < 6.5 Then
                r = Interpolate(6.0, 0.5, ClimbIndex, c(12), ct50(12), c(13), ct50(13), rrr)
            ElseIf ClimbIndex = 6.5 Then
                r = c(13) + (ct50(13) - c(13)) * rrr
            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7.0 Then
                r = Interpolate(6.5, 0.5, ClimbIndex, c(13), ct50(13), c(14), ct50(14), rrr)
            ElseIf ClimbIndex = 7.0 Then
                r = c(14) + (ct50(14) - c(14)) * rrr
            ElseIf ClimbIndex > 7.0 And ClimbIndex < 7.5 Then
                r = Interpolate(7.0, 0.5, ClimbIndex, c(14), ct50(14), c(15), ct50(15), rrr)
            ElseIf ClimbIndex = 7.5 Then
                r = c(15) + (ct50(15) - c(15)) * rrr
            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8.0 Then
                r = Interpolate(7.5, 0.5, ClimbIndex, c(15), ct50(15), c(16), ct50(16), rrr)
            ElseIf ClimbIndex = 8.0 Then
                r = c(16) + (ct50(16) - c(16)) * rrr
            ElseIf ClimbIndex > 8.0 And ClimbIndex < 8.5 Then
                r = Interpolate(8.0, 0.5, ClimbIndex, c(16), ct50(16), c(17), ct50(17), rrr)
            ElseIf ClimbIndex = 8.5 Then
                r = c(17) + (ct50(17) - c(17)) * rrr
            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9.0 Then
                r = Interpolate(8.5, 0.5, ClimbIndex, c(17), ct50(17), c(18), ct50(18), rrr)
            ElseIf ClimbIndex = 9.0 Then
                ' With DragIndex 25 at ClimbIndex 9.0, r = 7.55 + (14.78 - 7.55) * 0.5 = 11.165.
                r = c(18) + (ct50(18) - c(18)) * rrr
            ElseIf ClimbIndex > 9.0 And ClimbIndex < 9.5 Then
                r = Interpolate(9.0, 0.5, ClimbIndex, c(18), ct50(18), c(19), ct50(19), rrr)
            ElseIf ClimbIndex = 9.5 Then
                r = c(19) + (ct50(19) - c(19)) * rrr
            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10.0 Then
                r = Interpolate(9.5, 0.5, ClimbIndex, c(19), ct50(19), c(20), ct50(20), rrr)
            ElseIf ClimbIndex = 10.0 Then
                ' With DragIndex 25 at ClimbIndex 10.0, r = 8.39 + (18.2 - 8.39) * 0.5 = 13.295.
                r = c(20) + (ct50(20) - c(20)) * rrr
            ElseIf ClimbIndex > 10.0 And ClimbIndex < 10.5 Then
                r = Interpolate(10.0, 0.5, ClimbIndex, c(20), ct50(20), c(21), ct50(21), rrr)
            ElseIf ClimbIndex = 10.5 Then
                ' As DragIndex rises toward 50, rrr tends to 1 and this line tends to ct50(21) =
                ' 19.91, the value the exact drag 50 branch returns at ClimbIndex 10.5. As
                ' DragIndex falls toward 0, the line tends to c(21) = 8.81. At this grid point the
                ' band therefore meets both neighbouring breakpoints without a jump.
                r = c(21) + (ct50(21) - c(21)) * rrr
            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11.0 Then
                ' For the cell ClimbIndex 10.5 to 11.0, the corner values passed are 8.81 and
                ' 19.91 at the lower edge and 9.23 and 19.91 at the upper edge. The drag 50 side
                ' is already flat.
                r = Interpolate(10.5, 0.5, ClimbIndex, c(21), ct50(21), c(22), ct50(22), rrr)
            ElseIf ClimbIndex = 11 Then
                ' The literal 11 is widened to Double for the comparison, so this test behaves the
                ' same as 11.0 in the other branches.
                r = c(22) + (ct50(22) - c(22)) * rrr
            ElseIf ClimbIndex > 11.0 And ClimbIndex < 11.5 Then
                r = Interpolate(11, 0.5, ClimbIndex, c(22), ct50(22), c(23), ct50(23), rrr)
            ElseIf ClimbIndex = 11.5 Then
                r = c(23) + (ct50(23) - c(23)) * rrr
            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12 Then
                r = Interpolate(11.5, 0.5, ClimbIndex, c(23), ct50(23), c(24), ct50(24), rrr)
            ElseIf ClimbIndex = 12.0 Then
                ' With DragIndex 25 at ClimbIndex 12.0, r = 10.07 + (19.91 - 10.07) * 0.5 = 14.99.
                r = c(24) + (ct50(24) - c(24)) * rrr
            ElseIf ClimbIndex > 12.0 And ClimbIndex < 12.5 Then
                r = Interpolate(12.0, 0.5, ClimbIndex, c(24), ct50(24), c(25), ct50(25), rrr)
            ElseIf ClimbIndex = 12.5 Then
                r = c(25) + (ct50(25) - c(25)) * rrr
            ElseIf ClimbIndex > 12.5 And ClimbIndex < 13.0 Then
                r = Interpolate(12.5, 0.5, ClimbIndex, c(25), ct50(25), c(26), ct50(26), rrr)
            ElseIf ClimbIndex = 13.0 Then
                ' Every band branch ends at ClimbIndex 13.0, which is index 26 of the tables.
                ' Inside a band, a ClimbIndex above 13.0
                ' matches nothing and r stays 0.
                r = c(26) + (ct50(26) - c(26)) * rrr
            End If
        ElseIf DragIndex = A50 Then
            ' At exactly 50 the drag 50 table is read alone, without rrr. Exact-breakpoint
            ' branches test ClimbIndex up to 15.0, while band branches stop at 13.0.
            If ClimbIndex = A0 Then
                ' ct50(0) is 0, the same value that the drag 0 branch and both neighbouring bands
                ' give at ClimbIndex 0. At this grid point the result does not jump when DragIndex
                ' moves onto or off 50.
                r = ct50(0)
            ElseIf ClimbIndex > A0 And ClimbIndex < 0.5 Then
                rr = (ClimbIndex - 0) / 0.5
                ' Subtracting the literal 0 leaves ClimbIndex unchanged, so rr is just ClimbIndex
                ' / 0.5. ClimbIndex 0.3 gives rr close to 0.6 and r = 0 + 0.48 * 0.6 = 0.288.
                r = ct50(0) - (ct50(0) - ct50(1)) * rr
            ElseIf ClimbIndex = 0.5 Then
                r = ct50(1)
            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1.0 Then
                rr = (ClimbIndex - 0.5) / 0.5
                ' ClimbIndex 0.75 gives rr = 0.5 and r = 0.48 + (0.97 - 0.48) * 0.5 = 0.725.
                r = ct50(1) - (ct50(1) - ct50(2)) * rr
            ElseIf ClimbIndex = 1.0 Then
                r = ct50(2)
            ElseIf ClimbIndex > 1.0 And ClimbIndex < 1.5 Then
                rr = (ClimbIndex - 1.0) / 0.5
                r = ct50(2) - (ct50(2) - ct50(3)) * rr
            ElseIf ClimbIndex = 1.5 Then
                r = ct50(3)
            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2.0 Then
                rr = (ClimbIndex - 1.5) / 0.5
                r = ct50(3) - (ct50(3) - ct50(4)) * rr
            ElseIf ClimbIndex = 2.0 Then
                r = ct50(4)
            ElseIf ClimbIndex > 2.0 And ClimbIndex < 2.5 Then
                rr = (ClimbIndex - 2.0) / 0.5
                r = ct50(4) - (ct50(4) - ct50(5)) * rr
            ElseIf ClimbIndex = 2.5 Then
                r = ct50(5)
            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3.0 Then
                rr = (ClimbIndex - 2.5) / 0.5
                r = ct50(5) - (ct50(5) - ct50(6)) * rr
            ElseIf ClimbIndex = 3.0 Then
                r = ct50(6)
            ElseIf ClimbIndex > 3.0 And ClimbIndex < 3.5 Then
                rr = (ClimbIndex - 3.0) / 0.5
                r = ct50(6) - (ct50(6) - ct50(7)) * rr
            ElseIf ClimbIndex = 3.5 Then
                r = ct50(7)
            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4.0 Then
                rr = (ClimbIndex - 3.5) / 0.5
                r = ct50(7) - (ct50(7) - ct50(8)) * rr
            ElseIf ClimbIndex = 4.0 Then
                ' At drag 50, ClimbIndex 4.0 returns ct50(8) = 4.3. With ISA_Dev -5, the negative
                ' correction makes it 4.3 + 0.043 * (-2) = 4.214.
                r = ct50(8)
            ElseIf ClimbIndex > 4.0 And ClimbIndex < 4.5 Then
                rr = (ClimbIndex - 4.0) / 0.5
                r = ct50(8) - (ct50(8) - ct50(9)) * rr
            ElseIf ClimbIndex = 4.5 Then
                r = ct50(9)
            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5.0 Then
                rr = (ClimbIndex - 4.5) / 0.5
                r = ct50(9) - (ct50(9) - ct50(10)) * rr
            ElseIf ClimbIndex = 5.0 Then
                r = ct50(10)
            ElseIf ClimbIndex > 5.0 And ClimbIndex < 5.5 Then
                rr = (ClimbIndex - 5.0) / 0.5
                r = ct50(10) - (ct50(10) - ct50(11)) * rr
            ElseIf ClimbIndex = 5.5 Then
                r = ct50(11)
            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6.0 Then
                rr = (ClimbIndex - 5.5) / 0.5
                r = ct50(11) - (ct50(11) - ct50(12)) * rr
            ElseIf ClimbIndex = 6.0 Then
                r = ct50(12)
            ElseIf ClimbIndex > 6.0 And ClimbIndex < 6.5 Then
                rr = (ClimbIndex - 6.0) / 0.5
                r = ct50(12) - (ct50(12) - ct50(13)) * rr
            ElseIf ClimbIndex = 6.5 Then
                r = ct50(13)
            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7.0 Then
                rr = (ClimbIndex - 6.5) / 0.5
                r = ct50(13) - (ct50(13) - ct50(14)) * rr
            ElseIf ClimbIndex = 7.0 Then
                r = ct50(14)
            ElseIf ClimbIndex > 7.0 And ClimbIndex < 7.5 Then
                rr = (ClimbIndex - 7.0) / 0.5
                r = ct50(14) - (ct50(14) - ct50(15)) * rr
            ElseIf ClimbIndex = 7.5 Then
                r = ct50(15)
            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8.0 Then
                rr = (ClimbIndex - 7.5) / 0.5
                r = ct50(15) - (ct50(15) - ct50(16)) * rr
            ElseIf ClimbIndex = 8.0 Then
                r = ct50(16)
            ElseIf ClimbIndex > 8.0 And ClimbIndex < 8.5 Then
                rr = (ClimbIndex - 8.0) / 0.5
                r = ct50(16) - (ct50(16) - ct50(17)) * rr
            ElseIf ClimbIndex = 8.5 Then
                r = ct50(17)
            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9.0 Then
                rr = (ClimbIndex - 8.5) / 0.5
                ' ClimbIndex 8.75 gives rr = 0.5 and r = 13.07 + (14.78 - 13.07) * 0.5 = 13.925.
                r = ct50(17) - (ct50(17) - ct50(18)) * rr
            ElseIf ClimbIndex = 9.0 Then
                r = ct50(18)
            ElseIf ClimbIndex > 9.0 And ClimbIndex < 9.5 Then
                rr = (ClimbIndex - 9.0) / 0.5
                r = ct50(18) - (ct50(18) - ct50(19)) * rr
            ElseIf ClimbIndex = 9.5 Then
                r = ct50(19)
            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10.0 Then
                rr = (ClimbIndex - 9.5) / 0.5
                r = ct50(19) - (ct50(19) - ct50(20)) * rr
            ElseIf ClimbIndex = 10.0 Then
                r = ct50(20)
            ElseIf ClimbIndex > 10.0 And ClimbIndex < 10.5 Then
                rr = (ClimbIndex - 10.0) / 0.5
                r = ct50(20) - (ct50(20) - ct50(21)) * rr
            ElseIf ClimbIndex = 10.5 Then
                r = ct50(21)
            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11.0 Then
                rr = (ClimbIndex - 10.5) / 0.5
                r = ct50(21) - (ct50(21) - ct50(22)) * rr
            ElseIf ClimbIndex = 11 Then
                r = ct50(22)
            ElseIf ClimbIndex > 11.0 And ClimbIndex < 11.5 Then
                ' ct50(22) and ct50(23) are both 19.91, so (ct50(22) - ct50(23)) * rr is 0 and r
                ' is 19.91 whatever rr is. ClimbIndex 11.25 still computes rr = 0.5 first.
                rr = (ClimbIndex - 11) / 0.5
                r = ct50(22) - (ct50(22) - ct50(23)) * rr
            ElseIf ClimbIndex = 11.5 Then
                r = ct50(23)
            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12 Then
                rr = (ClimbIndex - 11.5) / 0.5
                r = ct50(23) - (ct50(23) - ct50(24)) * rr
            ElseIf ClimbIndex = 12.0 Then
                r = ct50(24)
            ElseIf ClimbIndex > 12.0 And ClimbIndex < 12.5 Then
                rr = (ClimbIndex - 12.0) / 0.5
                r = ct50(24) - (ct50(24) - ct50(25)) * rr
            ElseIf ClimbIndex = 12.5 Then
                r = ct50(25)
            ElseIf ClimbIndex > 12.5 And ClimbIndex < 13.0 Then
                rr = (ClimbIndex - 12.5) / 0.5
                r = ct50(25) - (ct50(25) - ct50(26)) * rr
            ElseIf ClimbIndex = 13.0 Then
                r = ct50(26)
            ElseIf ClimbIndex > 13.0 And ClimbIndex < 13.5 Then
                rr = (ClimbIndex - 13.0) / 0.5
                r = ct50(26) - (ct50(26) - ct50(27)) * rr
            ElseIf ClimbIndex = 13.5 Then
                r = ct50(27)
            ElseIf ClimbIndex > 13.5 And ClimbIndex < 14.0 Then
                rr = (ClimbIndex - 13.5) / 0.5
                r = ct50(27) - (ct50(27) - ct50(28)) * rr
            ElseIf ClimbIndex = 14.0 Then
                r = ct50(28)
            ElseIf ClimbIndex > 14.0 And ClimbIndex < 14.5 Then
                rr = (ClimbIndex - 14.0) / 0.5
                r = ct50(28) - (ct50(28) - ct50(29)) * rr
            ElseIf ClimbIndex = 14.5 Then
                r = ct50(29)
            ElseIf ClimbIndex > 14.5 And ClimbIndex < 15.0 Then
                rr = (ClimbIndex - 14.5) / 0.5
                r = ct50(29) - (ct50(29) - ct50(30)) * rr
            ElseIf ClimbIndex = 15.0 Then
                ' Index 30 is the last slot the arrays allocate, so 15.0 is the highest ClimbIndex
                ' any branch can read. A test for a higher grid point would need a larger array
                ' bound first.
                r = ct50(30)
            End If
        ElseIf DragIndex > A50 And DragIndex < A100 Then
            ' Fraction between the drag 50 and drag 100 curves. For example, DragIndex 75 gives
            ' (75 - 50) / 50 = 0.5.
            rrr = (DragIndex - 50.0) / 50.0
            If ClimbIndex = A0 Then
                r = ct50(0)
            ElseIf ClimbIndex > A0 And ClimbIndex < 0.5 Then
                ' For ClimbIndex 0.25 and DragIndex 75, the corner values passed are 0 and 0 at
                ' ClimbIndex 0 and 0.48 and 0.55 at ClimbIndex 0.5, with rrr = 0.5.
                r = Interpolate(A0, 0.5, ClimbIndex, ct50(0), ct100(0), ct50(1), ct100(1), rrr)
            ElseIf ClimbIndex = 0.5 Then
                ' Example: with DragIndex 75, r = 0.48 + (0.55 - 0.48) * 0.5 = 0.515.
                r = ct50(1) + (ct100(1) - ct50(1)) * rrr
            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1.0 Then
                r = Interpolate(0.5, 0.5, ClimbIndex, ct50(1), ct100(1), ct50(2), ct100(2), rrr)
            ElseIf ClimbIndex = 1.0 Then
                ' With DragIndex 75 at ClimbIndex 1.0, r = 0.97 + (1.1 - 0.97) * 0.5 = 1.035.
                r = ct50(2) + (ct100(2) - ct50(2)) * rrr
            ElseIf ClimbIndex > 1.0 And ClimbIndex < 1.5 Then
                r = Interpolate(1.0, 0.5, ClimbIndex, ct50(2), ct100(2), ct50(3), ct100(3), rrr)
            ElseIf ClimbIndex = 1.5 Then
                r = ct50(3) + (ct100(3) - ct50(3)) * rrr
            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2.0 Then
                r = Interpolate(1.5, 0.5, ClimbIndex, ct50(3), ct100(3), ct50(4), ct100(4), rrr)
            ElseIf ClimbIndex = 2.0 Then
                r = ct50(4) + (ct100(4) - ct50(4)) * rrr
            ElseIf ClimbIndex > 2.0 And ClimbIndex < 2.5 Then
                r = Interpolate(2.0, 0.5, ClimbIndex, ct50(4), ct100(4), ct50(5), ct100(5), rrr)
            ElseIf ClimbIndex = 2.5 Then
                r = ct50(5) + (ct100(5) - ct50(5)) * rrr
            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3.0 Then
                r = Interpolate(2.5, 0.5, ClimbIndex, ct50(5), ct100(5), ct50(6), ct100(6), rrr)
            ElseIf ClimbIndex = 3.0 Then
                r = ct50(6) + (ct100(6) - ct50(6)) * rrr
            ElseIf ClimbIndex > 3.0 And ClimbIndex < 3.5 Then
                r = Interpolate(3.0, 0.5, ClimbIndex, ct50(6), ct100(6), ct50(7), ct100(7), rrr)
            ElseIf ClimbIndex = 3.5 Then
                r = ct50(7) + (ct100(7) - ct50(7)) * rrr
            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4.0 Then
                r = Interpolate(3.5, 0.5, ClimbIndex, ct50(7), ct100(7), ct50(8), ct100(8), rrr)
            ElseIf ClimbIndex = 4.0 Then
                r = ct50(8) + (ct100(8) - ct50(8)) * rrr
            ElseIf ClimbIndex > 4.0 And ClimbIndex < 4.5 Then
                r = Interpolate(4.0, 0.5, ClimbIndex, ct50(8), ct100(8), ct50(9), ct100(9), rrr)
            ElseIf ClimbIndex = 4.5 Then
                r = ct50(9) + (ct100(9) - ct50(9)) * rrr
            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5.0 Then
                r = Interpolate(4.5, 0.5, ClimbIndex, ct50(9), ct100(9), ct50(10), ct100(10), rrr)
            ElseIf ClimbIndex = 5.0 Then
                ' With DragIndex 60, rrr = 0.2, and ClimbIndex 5.0 gives r = 5.6 + (7.0 - 5.6) *
                ' 0.2 = 5.88.
                r = ct50(10) + (ct100(10) - ct50(10)) * rrr
            ElseIf ClimbIndex > 5.0 And ClimbIndex < 5.5 Then
                r = Interpolate(5.0, 0.5, ClimbIndex, ct50(10), ct100(10), ct50(11), ct100(11), rrr)
            ElseIf ClimbIndex = 5.5 Then
                r = ct50(11) + (ct100(11) - ct50(11)) * rrr
            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6.0 Then
                r = Interpolate(5.5, 0.5, ClimbIndex, ct50(11), ct100(11), ct50(12), ct100(12), rrr)
            ElseIf ClimbIndex = 6.0 Then
                r = ct50(12) + (ct100(12) - ct50(12)) * rrr
            ElseIf ClimbIndex > 6.0 And ClimbIndex < 6.5 Then
                r = Interpolate(6.0, 0.5, ClimbIndex, ct50(12), ct100(12), ct50(13), ct100(13), rrr)
            ElseIf ClimbIndex = 6.5 Then
                r = ct50(13) + (ct100(13) - ct50(13)) * rrr
            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7.0 Then
                r = Interpolate(6.5, 0.5, ClimbIndex, ct50(13), ct100(13), ct50(14), ct100(14), rrr)
            ElseIf ClimbIndex = 7.0 Then
                r = ct50(14) + (ct100(14) - ct50(14)) * rrr
            ElseIf ClimbIndex > 7.0 And ClimbIndex < 7.5 Then
                r = Interpolate(7.0, 0.5, ClimbIndex, ct50(14), ct100(14), ct50(15), ct100(15), rrr)
            ElseIf ClimbIndex = 7.5 Then
                r = ct50(15) + (ct100(15) - ct50(15)) * rrr
            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8.0 Then
                r = Interpolate(7.5, 0.5, ClimbIndex, ct50(15), ct100(15), ct50(16), ct100(16), rrr)
            ElseIf ClimbIndex = 8.0 Then
                ' With DragIndex 75 at ClimbIndex 8.0, r = 11.36 + (16.0 - 11.36) * 0.5 = 13.68.
                r = ct50(16) + (ct100(16) - ct50(16)) * rrr
            ElseIf ClimbIndex > 8.0 And ClimbIndex < 8.5 Then
                r = Interpolate(8.0, 0.5, ClimbIndex, ct50(16), ct100(16), ct50(17), ct100(17), rrr)
            ElseIf ClimbIndex = 8.5 Then
                r = ct50(17) + (ct100(17) - ct50(17)) * rrr
            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9.0 Then
                r = Interpolate(8.5, 0.5, ClimbIndex, ct50(17), ct100(17), ct50(18), ct100(18), rrr)
            ElseIf ClimbIndex = 9.0 Then
                ' With DragIndex 90, rrr = 0.8, and ClimbIndex 9.0 gives r = 14.78 + (19.0 -
                ' 14.78) * 0.8 = 18.156.
                r = ct50(18) + (ct100(18) - ct50(18)) * rrr
            ElseIf ClimbIndex > 9.0 And ClimbIndex < 9.5 Then
                r = Interpolate(9.0, 0.5, ClimbIndex, ct50(18), ct100(18), ct50(19), ct100(19), rrr)
            ElseIf ClimbIndex = 9.5 Then
                r = ct50(19) + (ct100(19) - ct50(19)) * rrr
            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10.0 Then
                r = Interpolate(9.5, 0.5, ClimbIndex, ct50(19), ct100(19), ct50(20), ct100(20), rrr)
            ElseIf ClimbIndex = 10.0 Then
                r = ct50(20) + (ct100(20) - ct50(20)) * rrr
            ElseIf ClimbIndex > 10.0 And ClimbIndex < 10.5 Then
                r = Interpolate(10.0, 0.5, ClimbIndex, ct50(20), ct100(20), ct50(21), ct100(21), rrr)
            ElseIf ClimbIndex = 10.5 Then
                ' From ClimbIndex 10.5 to 13.0 both curves sit on their plateaus, 19.91 for drag
                ' 50 and 19.0 for drag 100. Each grid point in this stretch therefore returns
                ' 19.91 - 0.91 * rrr, and DragIndex 75 gives 19.455. Here a higher DragIndex gives
                ' a lower result, because the drag 100 plateau lies below the drag 50 one.
                r = ct50(21) + (ct100(21) - ct50(21)) * rrr
            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11.0 Then
                r = Interpolate(10.5, 0.5, ClimbIndex, ct50(21), ct100(21), ct50(22), ct100(22), rrr)
            ElseIf ClimbIndex = 11.0 Then
                r = ct50(22) + (ct100(22) - ct50(22)) * rrr
            ElseIf ClimbIndex > 11.0 And ClimbIndex < 11.5 Then
                r = Interpolate(11.0, 0.5, ClimbIndex, ct50(22), ct100(22), ct50(23), ct100(23), rrr)
            ElseIf ClimbIndex = 11.5 Then
                r = ct50(23) + (ct100(23) - ct50(23)) * rrr
            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12.0 Then
                r = Interpolate(11.5, 0.5, ClimbIndex, ct50(23), ct100(23), ct50(24), ct100(24), rrr)
            ElseIf ClimbIndex = 12.0 Then
                r = ct50(24) + (ct100(24) - ct50(24)) * rrr
            ElseIf ClimbIndex > 12.0 And ClimbIndex < 12.5 Then
                r = Interpolate(12.0, 0.5, ClimbIndex, ct50(24), ct100(24), ct50(25), ct100(25), rrr)
            ElseIf ClimbIndex = 12.5 Then
                r = ct50(25) + (ct100(25) - ct50(25)) * rrr
            ElseIf ClimbIndex > 12.5 And ClimbIndex < 13.0 Then
                r = Interpolate(12.5, 0.5, ClimbIndex, ct50(25), ct100(25), ct50(26), ct100(26), rrr)
            ElseIf ClimbIndex = 13.0 Then
                r = ct50(26) + (ct100(26) - ct50(26)) * rrr
            End If
        ElseIf DragIndex = A100 Then
            ' At exactly 100 the drag 100 table is read alone. The single-curve steps follow the
            ' same pattern as the drag 0 branch.
            If ClimbIndex = A0 Then
                r = ct100(0)
            ElseIf ClimbIndex > A0 And ClimbIndex < 0.5 Then
                rr = (ClimbIndex - 0) / 0.5
                ' ClimbIndex 0.4 gives rr close to 0.8 and r = 0 + 0.55 * 0.8 = 0.44.
                r = ct100(0) - (ct100(0) - ct100(1)) * rr
            ElseIf ClimbIndex = 0.5 Then
                r = ct100(1)
            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1.0 Then
                rr = (ClimbIndex - 0.5) / 0.5
                r = ct100(1) - (ct100(1) - ct100(2)) * rr
            ElseIf ClimbIndex = 1.0 Then
                r = ct100(2)
            ElseIf ClimbIndex > 1.0 And ClimbIndex < 1.5 Then
                rr = (ClimbIndex - 1.0) / 0.5
                r = ct100(2) - (ct100(2) - ct100(3)) * rr
            ElseIf ClimbIndex = 1.5 Then
                r = ct100(3)
            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2.0 Then
                rr = (ClimbIndex - 1.5) / 0.5
                r = ct100(3) - (ct100(3) - ct100(4)) * rr
            ElseIf ClimbIndex = 2.0 Then
                r = ct100(4)
            ElseIf ClimbIndex > 2.0 And ClimbIndex < 2.5 Then
                rr = (ClimbIndex - 2.0) / 0.5
                r = ct100(4) - (ct100(4) - ct100(5)) * rr
            ElseIf ClimbIndex = 2.5 Then
                r = ct100(5)
            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3.0 Then
                rr = (ClimbIndex - 2.5) / 0.5
                r = ct100(5) - (ct100(5) - ct100(6)) * rr
            ElseIf ClimbIndex = 3.0 Then
                r = ct100(6)
            ElseIf ClimbIndex > 3.0 And ClimbIndex < 3.5 Then
                rr = (ClimbIndex - 3.0) / 0.5
                r = ct100(6) - (ct100(6) - ct100(7)) * rr
            ElseIf ClimbIndex = 3.5 Then
                r = ct100(7)
            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4.0 Then
                rr = (ClimbIndex - 3.5) / 0.5
                ' ClimbIndex 3.75 gives rr = 0.5 and r = 4.53 + (5.25 - 4.53) * 0.5 = 4.89.
                r = ct100(7) - (ct100(7) - ct100(8)) * rr
            ElseIf ClimbIndex = 4.0 Then
                r = ct100(8)
            ElseIf ClimbIndex > 4.0 And ClimbIndex < 4.5 Then
                rr = (ClimbIndex - 4.0) / 0.5
                r = ct100(8) - (ct100(8) - ct100(9)) * rr
            ElseIf ClimbIndex = 4.5 Then
                r = ct100(9)
            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5.0 Then
                rr = (ClimbIndex - 4.5) / 0.5
                r = ct100(9) - (ct100(9) - ct100(10)) * rr
            ElseIf ClimbIndex = 5.0 Then
                r = ct100(10)
            ElseIf ClimbIndex > 5.0 And ClimbIndex < 5.5 Then
                rr = (ClimbIndex - 5.0) / 0.5
                r = ct100(10) - (ct100(10) - ct100(11)) * rr
            ElseIf ClimbIndex = 5.5 Then
                r = ct100(11)
            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6.0 Then
                rr = (ClimbIndex - 5.5) / 0.5
                r = ct100(11) - (ct100(11) - ct100(12)) * rr
            ElseIf ClimbIndex = 6.0 Then
                r = ct100(12)
            ElseIf ClimbIndex > 6.0 And ClimbIndex < 6.5 Then
                rr = (ClimbIndex - 6.0) / 0.5
                r = ct100(12) - (ct100(12) - ct100(13)) * rr
            ElseIf ClimbIndex = 6.5 Then
                r = ct100(13)
            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7.0 Then
                rr = (ClimbIndex - 6.5) / 0.5
                r = ct100(13) - (ct100(13) - ct100(14)) * rr
            ElseIf ClimbIndex = 7.0 Then
                r = ct100(14)
            ElseIf ClimbIndex > 7.0 And ClimbIndex < 7.5 Then
                rr = (ClimbIndex - 7.0) / 0.5
                r = ct100(14) - (ct100(14) - ct100(15)) * rr
            ElseIf ClimbIndex = 7.5 Then
                r = ct100(15)
            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8.0 Then
                rr = (ClimbIndex - 7.5) / 0.5
                r = ct100(15) - (ct100(15) - ct100(16)) * rr
            ElseIf ClimbIndex = 8.0 Then
                r = ct100(16)
            ElseIf ClimbIndex > 8.0 And ClimbIndex < 8.5 Then
                rr = (ClimbIndex - 8.0) / 0.5
                ' ClimbIndex 8.25 gives rr = 0.5 and r = 16.0 + (19.0 - 16.0) * 0.5 = 17.5,
                ' halfway up the largest step of the drag 100 curve.
                r = ct100(16) - (ct100(16) - ct100(17)) * rr
            ElseIf ClimbIndex = 8.5 Then
                r = ct100(17)
            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9.0 Then
                rr = (ClimbIndex - 8.5) / 0.5
                r = ct100(17) - (ct100(17) - ct100(18)) * rr
            ElseIf ClimbIndex = 9.0 Then
                ' ClimbIndex 9.0 returns ct100(18) = 19.0. With ISA_Dev 2 the positive correction
                ' gives 19.0 + 0.19 * 5 = 19.95.
                r = ct100(18)
            ElseIf ClimbIndex > 9.0 And ClimbIndex < 9.5 Then
                rr = (ClimbIndex - 9.0) / 0.5
                r = ct100(18) - (ct100(18) - ct100(19)) * rr
            ElseIf ClimbIndex = 9.5 Then
                r = ct100(19)
            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10.0 Then
                rr = (ClimbIndex - 9.5) / 0.5
                r = ct100(19) - (ct100(19) - ct100(20)) * rr
            ElseIf ClimbIndex = 10.0 Then
                r = ct100(20)
            ElseIf ClimbIndex > 10.0 And ClimbIndex < 10.5 Then
                rr = (ClimbIndex - 10.0) / 0.5
                r = ct100(20) - (ct100(20) - ct100(21)) * rr
            ElseIf ClimbIndex = 10.5 Then
                r = ct100(21)
            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11.0 Then
                rr = (ClimbIndex - 10.5) / 0.5
                r = ct100(21) - (ct100(21) - ct100(22)) * rr
            ElseIf ClimbIndex = 11 Then
                r = ct100(22)
            ElseIf ClimbIndex > 11.0 And ClimbIndex < 11.5 Then
                rr = (ClimbIndex - 11) / 0.5
                r = ct100(22) - (ct100(22) - ct100(23)) * rr
            ElseIf ClimbIndex = 11.5 Then
                r = ct100(23)
            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12 Then
                rr = (ClimbIndex - 11.5) / 0.5
                r = ct100(23) - (ct100(23) - ct100(24)) * rr
            ElseIf ClimbIndex = 12.0 Then
                r = ct100(24)
            ElseIf ClimbIndex > 12.0 And ClimbIndex < 12.5 Then
                rr = (ClimbIndex - 12.0) / 0.5
                r = ct100(24) - (ct100(24) - ct100(25)) * rr
            ElseIf ClimbIndex = 12.5 Then
                r = ct100(25)
            ElseIf ClimbIndex > 12.5 And ClimbIndex < 13.0 Then
                rr = (ClimbIndex - 12.5) / 0.5
                r = ct100(25) - (ct100(25) - ct100(26)) * rr
            ElseIf ClimbIndex = 13.0 Then
                r = ct100(26)
            ElseIf ClimbIndex > 13.0 And ClimbIndex < 13.5 Then
                rr = (ClimbIndex - 13.0) / 0.5
                r = ct100(26) - (ct100(26) - ct100(27)) * rr
            ElseIf ClimbIndex = 13.5 Then
                r = ct100(27)
            ElseIf ClimbIndex > 13.5 And ClimbIndex < 14.0 Then
                rr = (ClimbIndex - 13.5) / 0.5
                r = ct100(27) - (ct100(27) - ct100(28)) * rr
            ElseIf ClimbIndex = 14.0 Then
                r = ct100(28)
            ElseIf ClimbIndex > 14.0 And ClimbIndex < 14.5 Then
                rr = (ClimbIndex - 14.0) / 0.5
                r = ct100(28) - (ct100(28) - ct100(29)) * rr
            ElseIf ClimbIndex = 14.5 Then
                r = ct100(29)
            ElseIf ClimbIndex > 14.5 And ClimbIndex < 15.0 Then
                rr = (ClimbIndex - 14.5) / 0.5
                r = ct100(29) - (ct100(29) - ct100(30)) * rr
            ElseIf ClimbIndex = 15.0 Then
                r = ct100(30)
            End If
        ElseIf DragIndex > A100 And DragIndex < A150 Then
            ' Fraction between the drag 100 and drag 150 curves. For example, DragIndex 120 gives
            ' (120 - 100) / 50 = 0.4.
            rrr = (DragIndex - 100.0) / 50.0
            If ClimbIndex = A0 Then
                ' A DragIndex just above 100, such as 100.5, comes to this band rather than the
                ' exact drag 100 branch, with rrr = 0.01. At ClimbIndex 0.5 that gives 0.55 + 0.1
                ' * 0.01 = 0.551, almost the drag 100 value.
                r = ct100(0)
            ElseIf ClimbIndex > A0 And ClimbIndex < 0.5 Then
                ' For ClimbIndex below 0.5, the corner values passed are 0 and 0 at ClimbIndex 0
                ' and 0.55 and 0.65 at ClimbIndex 0.5.
                r = Interpolate(A0, 0.5, ClimbIndex, ct100(0), ct150(0), ct100(1), ct150(1), rrr)
            ElseIf ClimbIndex = 0.5 Then
                ' Example: with DragIndex 120, r = 0.55 + (0.65 - 0.55) * 0.4 = 0.59.
                r = ct100(1) + (ct150(1) - ct100(1)) * rrr
            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1.0 Then
                r = Interpolate(0.5, 0.5, ClimbIndex, ct100(1), ct150(1), ct100(2), ct150(2), rrr)
            ElseIf ClimbIndex = 1.0 Then
                ' With DragIndex 120 at ClimbIndex 1.0, r = 1.1 + (1.3 - 1.1) * 0.4 = 1.18.
                r = ct100(2) + (ct150(2) - ct100(2)) * rrr
            ElseIf ClimbIndex > 1.0 And ClimbIndex < 1.5 Then
                r = Interpolate(1.0, 0.5, ClimbIndex, ct100(2), ct150(2), ct100(3), ct150(3), rrr)
            ElseIf ClimbIndex = 1.5 Then
                r = ct100(3) + (ct150(3) - ct100(3)) * rrr
            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2.0 Then
                r = Interpolate(1.5, 0.5, ClimbIndex, ct100(3), ct150(3), ct100(4), ct150(4), rrr)
            ElseIf ClimbIndex = 2.0 Then
                r = ct100(4) + (ct150(4) - ct100(4)) * rrr
            ElseIf ClimbIndex > 2.0 And ClimbIndex < 2.5 Then
                r = Interpolate(2.0, 0.5, ClimbIndex, ct100(4), ct150(4), ct100(5), ct150(5), rrr)
            ElseIf ClimbIndex = 2.5 Then
                r = ct100(5) + (ct150(5) - ct100(5)) * rrr
            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3.0 Then
                r = Interpolate(2.5, 0.5, ClimbIndex, ct100(5), ct150(5), ct100(6), ct150(6), rrr)
            ElseIf ClimbIndex = 3.0 Then
                r = ct100(6) + (ct150(6) - ct100(6)) * rrr
            ElseIf ClimbIndex > 3.0 And ClimbIndex < 3.5 Then
                r = Interpolate(3.0, 0.5, ClimbIndex, ct100(6), ct150(6), ct100(7), ct150(7), rrr)
            ElseIf ClimbIndex = 3.5 Then
                r = ct100(7) + (ct150(7) - ct100(7)) * rrr
            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4.0 Then
                r = Interpolate(3.5, 0.5, ClimbIndex, ct100(7), ct150(7), ct100(8), ct150(8), rrr)
            ElseIf ClimbIndex = 4.0 Then
                ' With DragIndex 125, rrr = 0.5, and ClimbIndex 4.0 gives r = 5.25 + (6.53 - 5.25)
                ' * 0.5 = 5.89.
                r = ct100(8) + (ct150(8) - ct100(8)) * rrr
            ElseIf ClimbIndex > 4.0 And ClimbIndex < 4.5 Then
                r = Interpolate(4.0, 0.5, ClimbIndex, ct100(8), ct150(8), ct100(9), ct150(9), rrr)
            ElseIf ClimbIndex = 4.5 Then
                r = ct100(9) + (ct150(9) - ct100(9)) * rrr
            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5.0 Then
                r = Interpolate(4.5, 0.5, ClimbIndex, ct100(9), ct150(9), ct100(10), ct150(10), rrr)
            ElseIf ClimbIndex = 5.0 Then
                r = ct100(10) + (ct150(10) - ct100(10)) * rrr
            ElseIf ClimbIndex > 5.0 And ClimbIndex < 5.5 Then
                r = Interpolate(5.0, 0.5, ClimbIndex, ct100(10), ct150(10), ct100(11), ct150(11), rrr)
            ElseIf ClimbIndex = 5.5 Then
                r = ct100(11) + (ct150(11) - ct100(11)) * rrr
            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6.0 Then
                r = Interpolate(5.5, 0.5, ClimbIndex, ct100(11), ct150(11), ct100(12), ct150(12), rrr)
            ElseIf ClimbIndex = 6.0 Then
                r = ct100(12) + (ct150(12) - ct100(12)) * rrr
            ElseIf ClimbIndex > 6.0 And ClimbIndex < 6.5 Then
                r = Interpolate(6.0, 0.5, ClimbIndex, ct100(12), ct150(12), ct100(13), ct150(13), rrr)
            ElseIf ClimbIndex = 6.5 Then
                r = ct100(13) + (ct150(13) - ct100(13)) * rrr
            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7.0 Then
                r = Interpolate(6.5, 0.5, ClimbIndex, ct100(13), ct150(13), ct100(14), ct150(14), rrr)
            ElseIf ClimbIndex = 7.0 Then
                ' With DragIndex 120 at ClimbIndex 7.0, r = 12.0 + (18.2 - 12.0) * 0.4 = 14.48.
                r = ct100(14) + (ct150(14) - ct100(14)) * rrr
            ElseIf ClimbIndex > 7.0 And ClimbIndex < 7.5 Then
                r = Interpolate(7.0, 0.5, ClimbIndex, ct100(14), ct150(14), ct100(15), ct150(15), rrr)
            ElseIf ClimbIndex = 7.5 Then
                r = ct100(15) + (ct150(15) - ct100(15)) * rrr
            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8.0 Then
                r = Interpolate(7.5, 0.5, ClimbIndex, ct100(15), ct150(15), ct100(16), ct150(16), rrr)
            ElseIf ClimbIndex = 8.0 Then
                r = ct100(16) + (ct150(16) - ct100(16)) * rrr
            ElseIf ClimbIndex > 8.0 And ClimbIndex < 8.5 Then
                r = Interpolate(8.0, 0.5, ClimbIndex, ct100(16), ct150(16), ct100(17), ct150(17), rrr)
            ElseIf ClimbIndex = 8.5 Then
                ' From ClimbIndex 8.5 both curves are flat, at 19.0 and 18.2, so each grid point
                ' from here to 13.0 returns 19.0 - 0.8 * rrr. DragIndex 120 gives 18.68.
                r = ct100(17) + (ct150(17) - ct100(17)) * rrr
            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9.0 Then
                r = Interpolate(8.5, 0.5, ClimbIndex, ct100(17), ct150(17), ct100(18), ct150(18), rrr)
            ElseIf ClimbIndex = 9.0 Then
                r = ct100(18) + (ct150(18) - ct100(18)) * rrr
            ElseIf ClimbIndex > 9.0 And ClimbIndex < 9.5 Then
                r = Interpolate(9.0, 0.5, ClimbIndex, ct100(18), ct150(18), ct100(19), ct150(19), rrr)
            ElseIf ClimbIndex = 9.5 Then
                r = ct100(19) + (ct150(19) - ct100(19)) * rrr
            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10.0 Then
                r = Interpolate(9.5, 0.5, ClimbIndex, ct100(19), ct150(19), ct100(20), ct150(20), rrr)
            ElseIf ClimbIndex = 10.0 Then
                r = ct100(20) + (ct150(20) - ct100(20)) * rrr
            ElseIf ClimbIndex > 10.0 And ClimbIndex < 10.5 Then
                r = Interpolate(10.0, 0.5, ClimbIndex, ct100(20), ct150(20), ct100(21), ct150(21), rrr)
            ElseIf ClimbIndex = 10.5 Then
                r = ct100(21) + (ct150(21) - ct100(21)) * rrr
            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11.0 Then
                r = Interpolate(10.5, 0.5, ClimbIndex, ct100(21), ct150(21), ct100(22), ct150(22), rrr)
            ElseIf ClimbIndex = 11.0 Then
                r = ct100(22) + (ct150(22) - ct100(22)) * rrr
            ElseIf ClimbIndex > 11.0 And ClimbIndex < 11.5 Then
                r = Interpolate(11.0, 0.5, ClimbIndex, ct100(22), ct150(22), ct100(23), ct150(23), rrr)
            ElseIf ClimbIndex = 11.5 Then
                r = ct100(23) + (ct150(23) - ct100(23)) * rrr
            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12.0 Then
                r = Interpolate(11.5, 0.5, ClimbIndex, ct100(23), ct150(23), ct100(24), ct150(24), rrr)
            ElseIf ClimbIndex = 12.0 Then
                r = ct100(24) + (ct150(24) - ct100(24)) * rrr
            ElseIf ClimbIndex > 12.0 And ClimbIndex < 12.5 Then
                r = Interpolate(12.0, 0.5, ClimbIndex, ct100(24), ct150(24), ct100(25), ct150(25), rrr)
            ElseIf ClimbIndex = 12.5 Then
                r = ct100(25) + (ct150(25) - ct100(25)) * rrr
            ElseIf ClimbIndex > 12.5 And ClimbIndex < 13.0 Then
                r = Interpolate(12.5, 0.5, ClimbIndex, ct100(25), ct150(25), ct100(26), ct150(26), rrr)
            ElseIf ClimbIndex = 13.0 Then
                r = ct100(26) + (ct150(26) - ct100(26)) * rrr
            End If
        ElseIf DragIndex = A150 Then
            ' At exactly 150 the drag 150 table is read alone.
            If ClimbIndex = A0 Then
                r = ct150(0)
            ElseIf ClimbIndex > A0 And ClimbIndex < 0.5 Then
                rr = (ClimbIndex - 0) / 0.5
                ' ClimbIndex 0.1 gives rr close to 0.2 and r of about 0.65 * 0.2 = 0.13.
                r = ct150(0) - (ct150(0) - ct150(1)) * rr
            ElseIf ClimbIndex = 0.5 Then
                r = ct150(1)
            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1.0 Then
                rr = (ClimbIndex - 0.5) / 0.5
                r = ct150(1) - (ct150(1) - ct150(2)) * rr
            ElseIf ClimbIndex = 1.0 Then
                r = ct150(2)
            ElseIf ClimbIndex > 1.0 And ClimbIndex < 1.5 Then
                rr = (ClimbIndex - 1.0) / 0.5
                r = ct150(2) - (ct150(2) - ct150(3)) * rr
            ElseIf ClimbIndex = 1.5 Then
                r = ct150(3)
            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2.0 Then
                rr = (ClimbIndex - 1.5) / 0.5
                r = ct150(3) - (ct150(3) - ct150(4)) * rr
            ElseIf ClimbIndex = 2.0 Then
                r = ct150(4)
            ElseIf ClimbIndex > 2.0 And ClimbIndex < 2.5 Then
                rr = (ClimbIndex - 2.0) / 0.5
                r = ct150(4) - (ct150(4) - ct150(5)) * rr
            ElseIf ClimbIndex = 2.5 Then
                r = ct150(5)
            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3.0 Then
                rr = (ClimbIndex - 2.5) / 0.5
                r = ct150(5) - (ct150(5) - ct150(6)) * rr
            ElseIf ClimbIndex = 3.0 Then
                r = ct150(6)
            ElseIf ClimbIndex > 3.0 And ClimbIndex < 3.5 Then
                rr = (ClimbIndex - 3.0) / 0.5
                r = ct150(6) - (ct150(6) - ct150(7)) * rr
            ElseIf ClimbIndex = 3.5 Then
                r = ct150(7)
            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4.0 Then
                rr = (ClimbIndex - 3.5) / 0.5
                ' ClimbIndex 3.75 gives rr = 0.5 and r = 5.46 + (6.53 - 5.46) * 0.5 = 5.995.
                r = ct150(7) - (ct150(7) - ct150(8)) * rr
            ElseIf ClimbIndex = 4.0 Then
                r = ct150(8)
            ElseIf ClimbIndex > 4.0 And ClimbIndex < 4.5 Then
                rr = (ClimbIndex - 4.0) / 0.5
                r = ct150(8) - (ct150(8) - ct150(9)) * rr
            ElseIf ClimbIndex = 4.5 Then
                r = ct150(9)
            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5.0 Then
                rr = (ClimbIndex - 4.5) / 0.5
                r = ct150(9) - (ct150(9) - ct150(10)) * rr
            ElseIf ClimbIndex = 5.0 Then
                r = ct150(10)
            ElseIf ClimbIndex > 5.0 And ClimbIndex < 5.5 Then
                rr = (ClimbIndex - 5.0) / 0.5
                r = ct150(10) - (ct150(10) - ct150(11)) * rr
            ElseIf ClimbIndex = 5.5 Then
                r = ct150(11)
            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6.0 Then
                rr = (ClimbIndex - 5.5) / 0.5
                r = ct150(11) - (ct150(11) - ct150(12)) * rr
            ElseIf ClimbIndex = 6.0 Then
                r = ct150(12)
            ElseIf ClimbIndex > 6.0 And ClimbIndex < 6.5 Then
                rr = (ClimbIndex - 6.0) / 0.5
                r = ct150(12) - (ct150(12) - ct150(13)) * rr
            ElseIf ClimbIndex = 6.5 Then
                r = ct150(13)
            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7.0 Then
                rr = (ClimbIndex - 6.5) / 0.5
                ' ClimbIndex 6.75 gives rr = 0.5 and r = 15.98 + (18.2 - 15.98) * 0.5 = 17.09, on
                ' the last rising step of this curve.
                r = ct150(13) - (ct150(13) - ct150(14)) * rr
            ElseIf ClimbIndex = 7.0 Then
                ' ClimbIndex 7.0 returns 18.2. With ISA_Dev -10 the correction gives 18.2 + 0.182
                ' * (-4) = 17.472.
                r = ct150(14)
            ElseIf ClimbIndex > 7.0 And ClimbIndex < 7.5 Then
                rr = (ClimbIndex - 7.0) / 0.5
                r = ct150(14) - (ct150(14) - ct150(15)) * rr
            ElseIf ClimbIndex = 7.5 Then
                r = ct150(15)
            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8.0 Then
                rr = (ClimbIndex - 7.5) / 0.5
                r = ct150(15) - (ct150(15) - ct150(16)) * rr
            ElseIf ClimbIndex = 8.0 Then
                r = ct150(16)
            ElseIf ClimbIndex > 8.0 And ClimbIndex < 8.5 Then
                rr = (ClimbIndex - 8.0) / 0.5
                r = ct150(16) - (ct150(16) - ct150(17)) * rr
            ElseIf ClimbIndex = 8.5 Then
                r = ct150(17)
            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9.0 Then
                rr = (ClimbIndex - 8.5) / 0.5
                r = ct150(17) - (ct150(17) - ct150(18)) * rr
            ElseIf ClimbIndex = 9.0 Then
                r = ct150(18)
            ElseIf ClimbIndex > 9.0 And ClimbIndex < 9.5 Then
                rr = (ClimbIndex - 9.0) / 0.5
                r = ct150(18) - (ct150(18) - ct150(19)) * rr
            ElseIf ClimbIndex = 9.5 Then
                r = ct150(19)
            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10.0 Then
                rr = (ClimbIndex - 9.5) / 0.5
                r = ct150(19) - (ct150(19) - ct150(20)) * rr
            ElseIf ClimbIndex = 10.0 Then
                r = ct150(20)
            ElseIf ClimbIndex > 10.0 And ClimbIndex < 10.5 Then
                rr = (ClimbIndex - 10.0) / 0.5
                r = ct150(20) - (ct150(20) - ct150(21)) * rr
            ElseIf ClimbIndex = 10.5 Then
                r = ct150(21)
            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11.0 Then
                rr = (ClimbIndex - 10.5) / 0.5
                r = ct150(21) - (ct150(21) - ct150(22)) * rr
            ElseIf ClimbIndex = 11 Then
                r = ct150(22)
            ElseIf ClimbIndex > 11.0 And ClimbIndex < 11.5 Then
                rr = (ClimbIndex - 11) / 0.5
                r = ct150(22) - (ct150(22) - ct150(23)) * rr
            ElseIf ClimbIndex = 11.5 Then
                r = ct150(23)
            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12 Then
                rr = (ClimbIndex - 11.5) / 0.5
                r = ct150(23) - (ct150(23) - ct150(24)) * rr
            ElseIf ClimbIndex = 12.0 Then
                r = ct150(24)
            ElseIf ClimbIndex > 12.0 And ClimbIndex < 12.5 Then
                rr = (ClimbIndex - 12.0) / 0.5
                r = ct150(24) - (ct150(24) - ct150(25)) * rr
            ElseIf ClimbIndex = 12.5 Then
                r = ct150(25)
            ElseIf ClimbIndex > 12.5 And ClimbIndex < 13.0 Then
                rr = (ClimbIndex - 12.5) / 0.5
                r = ct150(25) - (ct150(25) - ct150(26)) * rr
            ElseIf ClimbIndex = 13.0 Then
                r = ct150(26)
            ElseIf ClimbIndex > 13.0 And ClimbIndex < 13.5 Then
                rr = (ClimbIndex - 13.0) / 0.5
                r = ct150(26) - (ct150(26) - ct150(27)) * rr
            ElseIf ClimbIndex = 13.5 Then
                r = ct150(27)
            ElseIf ClimbIndex > 13.5 And ClimbIndex < 14.0 Then
                rr = (ClimbIndex - 13.5) / 0.5
                r = ct150(27) - (ct150(27) - ct150(28)) * rr
            ElseIf ClimbIndex = 14.0 Then
                r = ct150(28)
            ElseIf ClimbIndex > 14.0 And ClimbIndex < 14.5 Then
                rr = (ClimbIndex - 14.0) / 0.5
                r = ct150(28) - (ct150(28) - ct150(29)) * rr
            ElseIf ClimbIndex = 14.5 Then
                r = ct150(29)
            ElseIf ClimbIndex > 14.5 And ClimbIndex < 15.0 Then
                rr = (ClimbIndex - 14.5) / 0.5
                r = ct150(29) - (ct150(29) - ct150(30)) * rr
            ElseIf ClimbIndex = 15.0 Then
                r = ct150(30)
            End If
        ElseIf DragIndex > A150 And DragIndex < A200 Then
            ' Fraction between the drag 150 and drag 200 curves. For example, DragIndex 180 gives
            ' (180 - 150) / 50 = 0.6.
            rrr = (DragIndex - 150.0) / 50.0
            ' A DragIndex just below 200, such as 199.5, gives rrr = 0.99. At ClimbIndex 6.0 that
            ' yields 13.75 + 4.75 * 0.99 = 18.4525, close to the 18.5 that the exact drag 200
            ' branch returns.
            If ClimbIndex = A0 Then
                r = ct150(0)
            ElseIf ClimbIndex > A0 And ClimbIndex < 0.5 Then
                ' For ClimbIndex below 0.5, the corner values passed are 0 and 0 at ClimbIndex 0
                ' and 0.65 and 0.75 at ClimbIndex 0.5.
                r = Interpolate(A0, 0.5, ClimbIndex, ct150(0), ct200(0), ct150(1), ct200(1), rrr)
            ElseIf ClimbIndex = 0.5 Then
                ' Example: with DragIndex 180, r = 0.65 + (0.75 - 0.65) * 0.6 = 0.71.
                r = ct150(1) + (ct200(1) - ct150(1)) * rrr
            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1.0 Then
                r = Interpolate(0.5, 0.5, ClimbIndex, ct150(1), ct200(1), ct150(2), ct200(2), rrr)
            ElseIf ClimbIndex = 1.0 Then
                ' With DragIndex 180 at ClimbIndex 1.0, r = 1.3 + (1.5 - 1.3) * 0.6 = 1.42.
                r = ct150(2) + (ct200(2) - ct150(2)) * rrr
            ElseIf ClimbIndex > 1.0 And ClimbIndex < 1.5 Then
                r = Interpolate(1.0, 0.5, ClimbIndex, ct150(2), ct200(2), ct150(3), ct200(3), rrr)
            ElseIf ClimbIndex = 1.5 Then
                r = ct150(3) + (ct200(3) - ct150(3)) * rrr
            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2.0 Then
                r = Interpolate(1.5, 0.5, ClimbIndex, ct150(3), ct200(3), ct150(4), ct200(4), rrr)
            ElseIf ClimbIndex = 2.0 Then
                r = ct150(4) + (ct200(4) - ct150(4)) * rrr
            ElseIf ClimbIndex > 2.0 And ClimbIndex < 2.5 Then
                r = Interpolate(2.0, 0.5, ClimbIndex, ct150(4), ct200(4), ct150(5), ct200(5), rrr)
            ElseIf ClimbIndex = 2.5 Then
                r = ct150(5) + (ct200(5) - ct150(5)) * rrr
            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3.0 Then
                r = Interpolate(2.5, 0.5, ClimbIndex, ct150(5), ct200(5), ct150(6), ct200(6), rrr)
            ElseIf ClimbIndex = 3.0 Then
                r = ct150(6) + (ct200(6) - ct150(6)) * rrr
            ElseIf ClimbIndex > 3.0 And ClimbIndex < 3.5 Then
                r = Interpolate(3.0, 0.5, ClimbIndex, ct150(6), ct200(6), ct150(7), ct200(7), rrr)
            ElseIf ClimbIndex = 3.5 Then
                r = ct150(7) + (ct200(7) - ct150(7)) * rrr
            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4.0 Then
                r = Interpolate(3.5, 0.5, ClimbIndex, ct150(7), ct200(7), ct150(8), ct200(8), rrr)
            ElseIf ClimbIndex = 4.0 Then
                ' With DragIndex 175, rrr = 0.5, and ClimbIndex 4.0 gives r = 6.53 + (7.8 - 6.53)
                ' * 0.5 = 7.165.
                r = ct150(8) + (ct200(8) - ct150(8)) * rrr
            ElseIf ClimbIndex > 4.0 And ClimbIndex < 4.5 Then
                r = Interpolate(4.0, 0.5, ClimbIndex, ct150(8), ct200(8), ct150(9), ct200(9), rrr)
            ElseIf ClimbIndex = 4.5 Then
                r = ct150(9) + (ct200(9) - ct150(9)) * rrr
            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5.0 Then
                r = Interpolate(4.5, 0.5, ClimbIndex, ct150(9), ct200(9), ct150(10), ct200(10), rrr)
            ElseIf ClimbIndex = 5.0 Then
                r = ct150(10) + (ct200(10) - ct150(10)) * rrr
            ElseIf ClimbIndex > 5.0 And ClimbIndex < 5.5 Then
                r = Interpolate(5.0, 0.5, ClimbIndex, ct150(10), ct200(10), ct150(11), ct200(11), rrr)
            ElseIf ClimbIndex = 5.5 Then
                r = ct150(11) + (ct200(11) - ct150(11)) * rrr
            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6.0 Then
                r = Interpolate(5.5, 0.5, ClimbIndex, ct150(11), ct200(11), ct150(12), ct200(12), rrr)
            ElseIf ClimbIndex = 6.0 Then
                ' With DragIndex 160, rrr = 0.2, and ClimbIndex 6.0 gives r = 13.75 + (18.5 -
                ' 13.75) * 0.2 = 14.7.
                r = ct150(12) + (ct200(12) - ct150(12)) * rrr
            ElseIf ClimbIndex > 6.0 And ClimbIndex < 6.5 Then
                r = Interpolate(6.0, 0.5, ClimbIndex, ct150(12), ct200(12), ct150(13), ct200(13), rrr)
            ElseIf ClimbIndex = 6.5 Then
                r = ct150(13) + (ct200(13) - ct150(13)) * rrr
            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7.0 Then
                r = Interpolate(6.5, 0.5, ClimbIndex, ct150(13), ct200(13), ct150(14), ct200(14), rrr)
            ElseIf ClimbIndex = 7.0 Then
                ' From ClimbIndex 7.0 both curves are flat, at 18.2 and 18.5, so each grid point
                ' from here to 13.0 returns 18.2 + 0.3 * rrr. DragIndex 180 gives 18.38.
                r = ct150(14) + (ct200(14) - ct150(14)) * rrr
            ElseIf ClimbIndex > 7.0 And ClimbIndex < 7.5 Then
                r = Interpolate(7.0, 0.5, ClimbIndex, ct150(14), ct200(14), ct150(15), ct200(15), rrr)
            ElseIf ClimbIndex = 7.5 Then
                r = ct150(15) + (ct200(15) - ct150(15)) * rrr
            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8.0 Then
                r = Interpolate(7.5, 0.5, ClimbIndex, ct150(15), ct200(15), ct150(16), ct200(16), rrr)
            ElseIf ClimbIndex = 8.0 Then
                r = ct150(16) + (ct200(16) - ct150(16)) * rrr
            ElseIf ClimbIndex > 8.0 And ClimbIndex < 8.5 Then
                r = Interpolate(8.0, 0.5, ClimbIndex, ct150(16), ct200(16), ct150(17), ct200(17), rrr)
            ElseIf ClimbIndex = 8.5 Then
                r = ct150(17) + (ct200(17) - ct150(17)) * rrr
            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9.0 Then
                r = Interpolate(8.5, 0.5, ClimbIndex, ct150(17), ct200(17), ct150(18), ct200(18), rrr)
            ElseIf ClimbIndex = 9.0 Then
                r = ct150(18) + (ct200(18) - ct150(18)) * rrr
            ElseIf ClimbIndex > 9.0 And ClimbIndex < 9.5 Then
                r = Interpolate(9.0, 0.5, ClimbIndex, ct150(18), ct200(18), ct150(19), ct200(19), rrr)
            ElseIf ClimbIndex = 9.5 Then
                r = ct150(19) + (ct200(19) - ct150(19)) * rrr
            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10.0 Then
                r = Interpolate(9.5, 0.5, ClimbIndex, ct150(19), ct200(19), ct150(20), ct200(20), rrr)
            ElseIf ClimbIndex = 10.0 Then
                r = ct150(20) + (ct200(20) - ct150(20)) * rrr
            ElseIf ClimbIndex > 10.0 And ClimbIndex < 10.5 Then
                r = Interpolate(10.0, 0.5, ClimbIndex, ct150(20), ct200(20), ct150(21), ct200(21), rrr)
            ElseIf ClimbIndex = 10.5 Then
                r = ct150(21) + (ct200(21) - ct150(21)) * rrr
            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11.0 Then
                r = Interpolate(10.5, 0.5, ClimbIndex, ct150(21), ct200(21), ct150(22), ct200(22), rrr)
            ElseIf ClimbIndex = 11.0 Then
                r = ct150(22) + (ct200(22) - ct150(22)) * rrr
            ElseIf ClimbIndex > 11.0 And ClimbIndex < 11.5 Then
                r = Interpolate(11.0, 0.5, ClimbIndex, ct150(22), ct200(22), ct150(23), ct200(23), rrr)
            ElseIf ClimbIndex = 11.5 Then
                r = ct150(23) + (ct200(23) - ct150(23)) * rrr
            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12.0 Then
                r = Interpolate(11.5, 0.5, ClimbIndex, ct150(23), ct200(23), ct150(24), ct200(24), rrr)
            ElseIf ClimbIndex = 12.0 Then
                r = ct150(24) + (ct200(24) - ct150(24)) * rrr
            ElseIf ClimbIndex > 12.0 And ClimbIndex < 12.5 Then
                r = Interpolate(12.0, 0.5, ClimbIndex, ct150(24), ct200(24), ct150(25), ct200(25), rrr)
            ElseIf ClimbIndex = 12.5 Then
                r = ct150(25) + (ct200(25) - ct150(25)) * rrr
            ElseIf ClimbIndex > 12.5 And ClimbIndex < 13.0 Then
                r = Interpolate(12.5, 0.5, ClimbIndex, ct150(25), ct200(25), ct150(26), ct200(26), rrr)
            ElseIf ClimbIndex = 13.0 Then
                r = ct150(26) + (ct200(26) - ct150(26)) * rrr
            End If
        ElseIf DragIndex = A200 Then
            ' At exactly 200 the drag 200 table is read alone.
            If ClimbIndex = A0 Then
                r = ct200(0)
            ElseIf ClimbIndex > A0 And ClimbIndex < 0.5 Then
                rr = (ClimbIndex - 0) / 0.5
                ' ClimbIndex 0.2 gives rr close to 0.4 and r of about 0.75 * 0.4 = 0.3.
                r = ct200(0) - (ct200(0) - ct200(1)) * rr
            ElseIf ClimbIndex = 0.5 Then
                r = ct200(1)
            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1.0 Then
                rr = (ClimbIndex - 0.5) / 0.5
                r = ct200(1) - (ct200(1) - ct200(2)) * rr
            ElseIf ClimbIndex = 1.0 Then
                r = ct200(2)
            ElseIf ClimbIndex > 1.0 And ClimbIndex < 1.5 Then
                rr = (ClimbIndex - 1.0) / 0.5
                r = ct200(2) - (ct200(2) - ct200(3)) * rr
            ElseIf ClimbIndex = 1.5 Then
                r = ct200(3)
            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2.0 Then
                rr = (ClimbIndex - 1.5) / 0.5
                r = ct200(3) - (ct200(3) - ct200(4)) * rr
            ElseIf ClimbIndex = 2.0 Then
                r = ct200(4)
            ElseIf ClimbIndex > 2.0 And ClimbIndex < 2.5 Then
                rr = (ClimbIndex - 2.0) / 0.5
                r = ct200(4) - (ct200(4) - ct200(5)) * rr
            ElseIf ClimbIndex = 2.5 Then
                r = ct200(5)
            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3.0 Then
                rr = (ClimbIndex - 2.5) / 0.5
                r = ct200(5) - (ct200(5) - ct200(6)) * rr
            ElseIf ClimbIndex = 3.0 Then
                r = ct200(6)
            ElseIf ClimbIndex > 3.0 And ClimbIndex < 3.5 Then
                rr = (ClimbIndex - 3.0) / 0.5
                r = ct200(6) - (ct200(6) - ct200(7)) * rr
            ElseIf ClimbIndex = 3.5 Then
                r = ct200(7)
            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4.0 Then
                rr = (ClimbIndex - 3.5) / 0.5
                ' ClimbIndex 3.75 gives rr = 0.5 and r = 6.4 + (7.8 - 6.4) * 0.5 = 7.1.
                r = ct200(7) - (ct200(7) - ct200(8)) * rr
            ElseIf ClimbIndex = 4.0 Then
                r = ct200(8)
            ElseIf ClimbIndex > 4.0 And ClimbIndex < 4.5 Then
                rr = (ClimbIndex - 4.0) / 0.5
                r = ct200(8) - (ct200(8) - ct200(9)) * rr
            ElseIf ClimbIndex = 4.5 Then
                r = ct200(9)
            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5.0 Then
                rr = (ClimbIndex - 4.5) / 0.5
                r = ct200(9) - (ct200(9) - ct200(10)) * rr
            ElseIf ClimbIndex = 5.0 Then
                r = ct200(10)
            ElseIf ClimbIndex > 5.0 And ClimbIndex < 5.5 Then
                rr = (ClimbIndex - 5.0) / 0.5
                r = ct200(10) - (ct200(10) - ct200(11)) * rr
            ElseIf ClimbIndex = 5.5 Then
                r = ct200(11)
            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6.0 Then
                rr = (ClimbIndex - 5.5) / 0.5
                ' ClimbIndex 5.75 gives rr = 0.5 and r = 14.5 + (18.5 - 14.5) * 0.5 = 16.5, across
                ' the 4.0 step that ends the rise of this curve.
                r = ct200(11) - (ct200(11) - ct200(12)) * rr
            ElseIf ClimbIndex = 6.0 Then
                ' ClimbIndex 6.0 returns 18.5. With ISA_Dev 1 the correction gives 18.5 + 0.185 *
                ' 2.5 = 18.9625.
                r = ct200(12)
            ElseIf ClimbIndex > 6.0 And ClimbIndex < 6.5 Then
                rr = (ClimbIndex - 6.0) / 0.5
                r = ct200(12) - (ct200(12) - ct200(13)) * rr
            ElseIf ClimbIndex = 6.5 Then
                r = ct200(13)
            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7.0 Then
                rr = (ClimbIndex - 6.5) / 0.5
                r = ct200(13) - (ct200(13) - ct200(14)) * rr
            ElseIf ClimbIndex = 7.0 Then
                r = ct200(14)
            ElseIf ClimbIndex > 7.0 And ClimbIndex < 7.5 Then
                rr = (ClimbIndex - 7.0) / 0.5
                r = ct200(14) - (ct200(14) - ct200(15)) * rr
            ElseIf ClimbIndex = 7.5 Then
                r = ct200(15)
            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8.0 Then
                rr = (ClimbIndex - 7.5) / 0.5
                r = ct200(15) - (ct200(15) - ct200(16)) * rr
            ElseIf ClimbIndex = 8.0 Then
                r = ct200(16)
            ElseIf ClimbIndex > 8.0 And ClimbIndex < 8.5 Then
                rr = (ClimbIndex - 8.0) / 0.5
                r = ct200(16) - (ct200(16) - ct200(17)) * rr
            ElseIf ClimbIndex = 8.5 Then
                r = ct200(17)
            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9.0 Then
                rr = (ClimbIndex - 8.5) / 0.5
                r = ct200(17) - (ct200(17) - ct200(18)) * rr
            ElseIf ClimbIndex = 9.0 Then
                r = ct200(18)
            ElseIf ClimbIndex > 9.0 And ClimbIndex < 9.5 Then
                rr = (ClimbIndex - 9.0) / 0.5
                r = ct200(18) - (ct200(18) - ct200(19)) * rr
            ElseIf ClimbIndex = 9.5 Then
                r = ct200(19)
            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10.0 Then
                rr = (ClimbIndex - 9.5) / 0.5
                r = ct200(19) - (ct200(19) - ct200(20)) * rr
            ElseIf ClimbIndex = 10.0 Then
                r = ct200(20)
            ElseIf ClimbIndex > 10.0 And ClimbIndex < 10.5 Then
                rr = (ClimbIndex - 10.0) / 0.5
                r = ct200(20) - (ct200(20) - ct200(21)) * rr
            ElseIf ClimbIndex = 10.5 Then
                r = ct200(21)
            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11.0 Then
                rr = (ClimbIndex - 10.5) / 0.5
                r = ct200(21) - (ct200(21) - ct200(22)) * rr
            ElseIf ClimbIndex = 11 Then
                r = ct200(22)
            ElseIf ClimbIndex > 11.0 And ClimbIndex < 11.5 Then
                rr = (ClimbIndex - 11) / 0.5
                r = ct200(22) - (ct200(22) - ct200(23)) * rr
            ElseIf ClimbIndex = 11.5 Then
                r = ct200(23)
            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12 Then
                rr = (ClimbIndex - 11.5) / 0.5
                r = ct200(23) - (ct200(23) - ct200(24)) * rr
            ElseIf ClimbIndex = 12.0 Then
                r = ct200(24)
            ElseIf ClimbIndex > 12.0 And ClimbIndex < 12.5 Then
                rr = (ClimbIndex - 12.0) / 0.5
                r = ct200(24) - (ct200(24) - ct200(25)) * rr
            ElseIf ClimbIndex = 12.5 Then
                r = ct200(25)
            ElseIf ClimbIndex > 12.5 And ClimbIndex < 13.0 Then
                rr = (ClimbIndex - 12.5) / 0.5
                r = ct200(25) - (ct200(25) - ct200(26)) * rr
            ElseIf ClimbIndex = 13.0 Then
                r = ct200(26)
            ElseIf ClimbIndex > 13.0 And ClimbIndex < 13.5 Then
                rr = (ClimbIndex - 13.0) / 0.5
                r = ct200(26) - (ct200(26) - ct200(27)) * rr
            ElseIf ClimbIndex = 13.5 Then
                r = ct200(27)
            ElseIf ClimbIndex > 13.5 And ClimbIndex < 14.0 Then
                rr = (ClimbIndex - 13.5) / 0.5
                r = ct200(27) - (ct200(27) - ct200(28)) * rr
            ElseIf ClimbIndex = 14.0 Then
                r = ct200(28)
            ElseIf ClimbIndex > 14.0 And ClimbIndex < 14.5 Then
                rr = (ClimbIndex - 14.0) / 0.5
                r = ct200(28) - (ct200(28) - ct200(29)) * rr
            ElseIf ClimbIndex = 14.5 Then
                r = ct200(29)
            ElseIf ClimbIndex > 14.5 And ClimbIndex < 15.0 Then
                rr = (ClimbIndex - 14.5) / 0.5
                r = ct200(29) - (ct200(29) - ct200(30)) * rr
            ElseIf ClimbIndex = 15.0 Then
                r = ct200(30)
            End If
        ElseIf DragIndex > A200 And DragIndex < A300 Then
            ' From here the drag breakpoints are 100 apart, so the divisor becomes 100. For
            ' example, DragIndex 250 gives (250 - 200) / 100 = 0.5. Dividing by 50 here would push
            ' rrr past 1 and carry the blend beyond the drag 300 curve.
            rrr = (DragIndex - 200.0) / 100.0
            ' In this band rrr runs from just above 0 to just below 1; DragIndex 299.9 gives
            ' 0.999. Exactly 300 skips this band and takes the exact branch below.
            If ClimbIndex = A0 Then
                r = ct200(0)
            ElseIf ClimbIndex > A0 And ClimbIndex < 0.5 Then
                ' For ClimbIndex below 0.5, the corner values passed are 0 and 0 at ClimbIndex 0
                ' and 0.75 and 0.85 at ClimbIndex 0.5.
                r = Interpolate(A0, 0.5, ClimbIndex, ct200(0), ct300(0), ct200(1), ct300(1), rrr)
            ElseIf ClimbIndex = 0.5 Then
                ' Example: with DragIndex 250, r = 0.75 + (0.85 - 0.75) * 0.5 = 0.80.
                r = ct200(1) + (ct300(1) - ct200(1)) * rrr
            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1.0 Then
                r = Interpolate(0.5, 0.5, ClimbIndex, ct200(1), ct300(1), ct200(2), ct300(2), rrr)
            ElseIf ClimbIndex = 1.0 Then
                ' With DragIndex 250 at ClimbIndex 1.0, r = 1.5 + (1.7 - 1.5) * 0.5 = 1.6.
                r = ct200(2) + (ct300(2) - ct200(2)) * rrr
            ElseIf ClimbIndex > 1.0 And ClimbIndex < 1.5 Then
                r = Interpolate(1.0, 0.5, ClimbIndex, ct200(2), ct300(2), ct200(3), ct300(3), rrr)
            ElseIf ClimbIndex = 1.5 Then
                r = ct200(3) + (ct300(3) - ct200(3)) * rrr
            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2.0 Then
                r = Interpolate(1.5, 0.5, ClimbIndex, ct200(3), ct300(3), ct200(4), ct300(4), rrr)
            ElseIf ClimbIndex = 2.0 Then
                ' With DragIndex 290, rrr = 0.9, and ClimbIndex 2.0 gives r = 3.0 + (3.1 - 3.0) *
                ' 0.9 = 3.09. The two curves differ by only 0.1 here.
                r = ct200(4) + (ct300(4) - ct200(4)) * rrr
            ElseIf ClimbIndex > 2.0 And ClimbIndex < 2.5 Then
                r = Interpolate(2.0, 0.5, ClimbIndex, ct200(4), ct300(4), ct200(5), ct300(5), rrr)
            ElseIf ClimbIndex = 2.5 Then
                r = ct200(5) + (ct300(5) - ct200(5)) * rrr
            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3.0 Then
                r = Interpolate(2.5, 0.5, ClimbIndex, ct200(5), ct300(5), ct200(6), ct300(6), rrr)
            ElseIf ClimbIndex = 3.0 Then
                r = ct200(6) + (ct300(6) - ct200(6)) * rrr
            ElseIf ClimbIndex > 3.0 And ClimbIndex < 3.5 Then
                r = Interpolate(3.0, 0.5, ClimbIndex, ct200(6), ct300(6), ct200(7), ct300(7), rrr)
            ElseIf ClimbIndex = 3.5 Then
                r = ct200(7) + (ct300(7) - ct200(7)) * rrr
            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4.0 Then
                r = Interpolate(3.5, 0.5, ClimbIndex, ct200(7), ct300(7), ct200(8), ct300(8), rrr)
            ElseIf ClimbIndex = 4.0 Then
                ' With DragIndex 220, rrr = 0.2, and ClimbIndex 4.0 gives r = 7.8 + (9.6 - 7.8) *
                ' 0.2 = 8.16.
                r = ct200(8) + (ct300(8) - ct200(8)) * rrr
            ElseIf ClimbIndex > 4.0 And ClimbIndex < 4.5 Then
                r = Interpolate(4.0, 0.5, ClimbIndex, ct200(8), ct300(8), ct200(9), ct300(9), rrr)
            ElseIf ClimbIndex = 4.5 Then
                r = ct200(9) + (ct300(9) - ct200(9)) * rrr
            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5.0 Then
                r = Interpolate(4.5, 0.5, ClimbIndex, ct200(9), ct300(9), ct200(10), ct300(10), rrr)
            ElseIf ClimbIndex = 5.0 Then
                r = ct200(10) + (ct300(10) - ct200(10)) * rrr
            ElseIf ClimbIndex > 5.0 And ClimbIndex < 5.5 Then
                r = Interpolate(5.0, 0.5, ClimbIndex, ct200(10), ct300(10), ct200(11), ct300(11), rrr)
            ElseIf ClimbIndex = 5.5 Then
                r = ct200(11) + (ct300(11) - ct200(11)) * rrr
            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6.0 Then
                r = Interpolate(5.5, 0.5, ClimbIndex, ct200(11), ct300(11), ct200(12), ct300(12), rrr)
            ElseIf ClimbIndex = 6.0 Then
                r = ct200(12) + (ct300(12) - ct200(12)) * rrr
            ElseIf ClimbIndex > 6.0 And ClimbIndex < 6.5 Then
                r = Interpolate(6.0, 0.5, ClimbIndex, ct200(12), ct300(12), ct200(13), ct300(13), rrr)
            ElseIf ClimbIndex = 6.5 Then
                r = ct200(13) + (ct300(13) - ct200(13)) * rrr
            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7.0 Then
                r = Interpolate(6.5, 0.5, ClimbIndex, ct200(13), ct300(13), ct200(14), ct300(14), rrr)
            ElseIf ClimbIndex = 7.0 Then
                r = ct200(14) + (ct300(14) - ct200(14)) * rrr
            ElseIf ClimbIndex > 7.0 And ClimbIndex < 7.5 Then
                r = Interpolate(7.0, 0.5, ClimbIndex, ct200(14), ct300(14), ct200(15), ct300(15), rrr)
            ElseIf ClimbIndex = 7.5 Then
                r = ct200(15) + (ct300(15) - ct200(15)) * rrr
            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8.0 Then
                r = Interpolate(7.5, 0.5, ClimbIndex, ct200(15), ct300(15), ct200(16), ct300(16), rrr)
            ElseIf ClimbIndex = 8.0 Then
                r = ct200(16) + (ct300(16) - ct200(16)) * rrr
            ElseIf ClimbIndex > 8.0 And ClimbIndex < 8.5 Then
                r = Interpolate(8.0, 0.5, ClimbIndex, ct200(16), ct300(16), ct200(17), ct300(17), rrr)
            ElseIf ClimbIndex = 8.5 Then
                r = ct200(17) + (ct300(17) - ct200(17)) * rrr
            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9.0 Then
                r = Interpolate(8.5, 0.5, ClimbIndex, ct200(17), ct300(17), ct200(18), ct300(18), rrr)
            ElseIf ClimbIndex = 9.0 Then
                ' At ClimbIndex 9.0 the two curves read 18.5 and 13.5, so r = 18.5 - 5.0 * rrr,
                ' and DragIndex 250 gives 16.0.
                r = ct200(18) + (ct300(18) - ct200(18)) * rrr
            ElseIf ClimbIndex > 9.0 And ClimbIndex < 9.5 Then
                r = Interpolate(9.0, 0.5, ClimbIndex, ct200(18), ct300(18), ct200(19), ct300(19), rrr)
            ElseIf ClimbIndex = 9.5 Then
                r = ct200(19) + (ct300(19) - ct200(19)) * rrr
            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10.0 Then
                r = Interpolate(9.5, 0.5, ClimbIndex, ct200(19), ct300(19), ct200(20), ct300(20), rrr)
            ElseIf ClimbIndex = 10.0 Then
                r = ct200(20) + (ct300(20) - ct200(20)) * rrr
            ElseIf ClimbIndex > 10.0 And ClimbIndex < 10.5 Then
                r = Interpolate(10.0, 0.5, ClimbIndex, ct200(20), ct300(20), ct200(21), ct300(21), rrr)
            ElseIf ClimbIndex = 10.5 Then
                r = ct200(21) + (ct300(21) - ct200(21)) * rrr
            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11.0 Then
                r = Interpolate(10.5, 0.5, ClimbIndex, ct200(21), ct300(21), ct200(22), ct300(22), rrr)
            ElseIf ClimbIndex = 11.0 Then
                r = ct200(22) + (ct300(22) - ct200(22)) * rrr
            ElseIf ClimbIndex > 11.0 And ClimbIndex < 11.5 Then
                r = Interpolate(11.0, 0.5, ClimbIndex, ct200(22), ct300(22), ct200(23), ct300(23), rrr)
            ElseIf ClimbIndex = 11.5 Then
                r = ct200(23) + (ct300(23) - ct200(23)) * rrr
            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12.0 Then
                r = Interpolate(11.5, 0.5, ClimbIndex, ct200(23), ct300(23), ct200(24), ct300(24), rrr)
            ElseIf ClimbIndex = 12.0 Then
                r = ct200(24) + (ct300(24) - ct200(24)) * rrr
            ElseIf ClimbIndex > 12.0 And ClimbIndex < 12.5 Then
                r = Interpolate(12.0, 0.5, ClimbIndex, ct200(24), ct300(24), ct200(25), ct300(25), rrr)
            ElseIf ClimbIndex = 12.5 Then
                r = ct200(25) + (ct300(25) - ct200(25)) * rrr
            ElseIf ClimbIndex > 12.5 And ClimbIndex < 13.0 Then
                r = Interpolate(12.5, 0.5, ClimbIndex, ct200(25), ct300(25), ct200(26), ct300(26), rrr)
            ElseIf ClimbIndex = 13.0 Then
                r = ct200(26) + (ct300(26) - ct200(26)) * rrr
            End If
        ElseIf DragIndex = A300 Then
            ' At exactly 300 the drag 300 table is read alone.
            If ClimbIndex = A0 Then
                r = ct300(0)
            ElseIf ClimbIndex > A0 And ClimbIndex < 0.5 Then
                rr = (ClimbIndex - 0) / 0.5
                r = ct300(0) - (ct300(0) - ct300(1)) * rr
            ElseIf ClimbIndex = 0.5 Then
                r = ct300(1)
            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1.0 Then
                rr = (ClimbIndex - 0.5) / 0.5
                ' ClimbIndex 0.75 gives rr = 0.5 and r = 0.85 + (1.7 - 0.85) * 0.5 = 1.275.
                r = ct300(1) - (ct300(1) - ct300(2)) * rr
            ElseIf ClimbIndex = 1.0 Then
                r = ct300(2)
            ElseIf ClimbIndex > 1.0 And ClimbIndex < 1.5 Then
                rr = (ClimbIndex - 1.0) / 0.5
                r = ct300(2) - (ct300(2) - ct300(3)) * rr
            ElseIf ClimbIndex = 1.5 Then
                r = ct300(3)
            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2.0 Then
                rr = (ClimbIndex - 1.5) / 0.5
                r = ct300(3) - (ct300(3) - ct300(4)) * rr
            ElseIf ClimbIndex = 2.0 Then
                r = ct300(4)
            ElseIf ClimbIndex > 2.0 And ClimbIndex < 2.5 Then
                rr = (ClimbIndex - 2.0) / 0.5
                r = ct300(4) - (ct300(4) - ct300(5)) * rr
            ElseIf ClimbIndex = 2.5 Then
                r = ct300(5)
            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3.0 Then
                rr = (ClimbIndex - 2.5) / 0.5
                r = ct300(5) - (ct300(5) - ct300(6)) * rr
            ElseIf ClimbIndex = 3.0 Then
                r = ct300(6)
            ElseIf ClimbIndex > 3.0 And ClimbIndex < 3.5 Then
                rr = (ClimbIndex - 3.0) / 0.5
                r = ct300(6) - (ct300(6) - ct300(7)) * rr
            ElseIf ClimbIndex = 3.5 Then
                r = ct300(7)
            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4.0 Then
                rr = (ClimbIndex - 3.5) / 0.5
                ' ClimbIndex 3.75 gives rr = 0.5 and r = 7.55 + (9.6 - 7.55) * 0.5 = 8.575.
                r = ct300(7) - (ct300(7) - ct300(8)) * rr
            ElseIf ClimbIndex = 4.0 Then
                r = ct300(8)
            ElseIf ClimbIndex > 4.0 And ClimbIndex < 4.5 Then
                rr = (ClimbIndex - 4.0) / 0.5
                r = ct300(8) - (ct300(8) - ct300(9)) * rr
            ElseIf ClimbIndex = 4.5 Then
                r = ct300(9)
            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5.0 Then
                rr = (ClimbIndex - 4.5) / 0.5
                r = ct300(9) - (ct300(9) - ct300(10)) * rr
            ElseIf ClimbIndex = 5.0 Then
                r = ct300(10)
            ElseIf ClimbIndex > 5.0 And ClimbIndex < 5.5 Then
                rr = (ClimbIndex - 5.0) / 0.5
                r = ct300(10) - (ct300(10) - ct300(11)) * rr
            ElseIf ClimbIndex = 5.5 Then
                r = ct300(11)
            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6.0 Then
                rr = (ClimbIndex - 5.5) / 0.5
                r = ct300(11) - (ct300(11) - ct300(12)) * rr
            ElseIf ClimbIndex = 6.0 Then
                r = ct300(12)
            ElseIf ClimbIndex > 6.0 And ClimbIndex < 6.5 Then
                rr = (ClimbIndex - 6.0) / 0.5
                r = ct300(12) - (ct300(12) - ct300(13)) * rr
            ElseIf ClimbIndex = 6.5 Then
                r = ct300(13)
            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7.0 Then
                rr = (ClimbIndex - 6.5) / 0.5
                r = ct300(13) - (ct300(13) - ct300(14)) * rr
            ElseIf ClimbIndex = 7.0 Then
                r = ct300(14)
            ElseIf ClimbIndex > 7.0 And ClimbIndex < 7.5 Then
                rr = (ClimbIndex - 7.0) / 0.5
                r = ct300(14) - (ct300(14) - ct300(15)) * rr
            ElseIf ClimbIndex = 7.5 Then
                r = ct300(15)
            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8.0 Then
                rr = (ClimbIndex - 7.5) / 0.5
                r = ct300(15) - (ct300(15) - ct300(16)) * rr
            ElseIf ClimbIndex = 8.0 Then
                r = ct300(16)
            ElseIf ClimbIndex > 8.0 And ClimbIndex < 8.5 Then
                rr = (ClimbIndex - 8.0) / 0.5
                r = ct300(16) - (ct300(16) - ct300(17)) * rr
            ElseIf ClimbIndex = 8.5 Then
                r = ct300(17)
            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9.0 Then
                rr = (ClimbIndex - 8.5) / 0.5
                r = ct300(17) - (ct300(17) - ct300(18)) * rr
            ElseIf ClimbIndex = 9.0 Then
                r = ct300(18)
            ElseIf ClimbIndex > 9.0 And ClimbIndex < 9.5 Then
                rr = (ClimbIndex - 9.0) / 0.5
                r = ct300(18) - (ct300(18) - ct300(19)) * rr
            ElseIf ClimbIndex = 9.5 Then
                r = ct300(19)
            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10.0 Then
                rr = (ClimbIndex - 9.5) / 0.5
                r = ct300(19) - (ct300(19) - ct300(20)) * rr
            ElseIf ClimbIndex = 10.0 Then
                ' ClimbIndex 10.0 returns ct300(20) = 13.5. With ISA_Dev 6 the correction gives
                ' 13.5 + 0.135 * 15 = 15.525.
                r = ct300(20)
            ElseIf ClimbIndex > 10.0 And ClimbIndex < 10.5 Then
                rr = (ClimbIndex - 10.0) / 0.5
                r = ct300(20) - (ct300(20) - ct300(21)) * rr
            ElseIf ClimbIndex = 10.5 Then
                r = ct300(21)
            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11.0 Then
                rr = (ClimbIndex - 10.5) / 0.5
                r = ct300(21) - (ct300(21) - ct300(22)) * rr
            ElseIf ClimbIndex = 11 Then
                r = ct300(22)
            ElseIf ClimbIndex > 11.0 And ClimbIndex < 11.5 Then
                rr = (ClimbIndex - 11) / 0.5
                r = ct300(22) - (ct300(22) - ct300(23)) * rr
            ElseIf ClimbIndex = 11.5 Then
                r = ct300(23)
            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12 Then
                rr = (ClimbIndex - 11.5) / 0.5
                r = ct300(23) - (ct300(23) - ct300(24)) * rr
            ElseIf ClimbIndex = 12.0 Then
                r = ct300(24)
            ElseIf ClimbIndex > 12.0 And ClimbIndex < 12.5 Then
                rr = (ClimbIndex - 12.0) / 0.5
                r = ct300(24) - (ct300(24) - ct300(25)) * rr
            ElseIf ClimbIndex = 12.5 Then
                r = ct300(25)
            ElseIf ClimbIndex > 12.5 And ClimbIndex < 13.0 Then
                rr = (ClimbIndex - 12.5) / 0.5
                r = ct300(25) - (ct300(25) - ct300(26)) * rr
            ElseIf ClimbIndex = 13.0 Then
                r = ct300(26)
            ElseIf ClimbIndex > 13.0 And ClimbIndex < 13.5 Then
                rr = (ClimbIndex - 13.0) / 0.5
                r = ct300(26) - (ct300(26) - ct300(27)) * rr
            ElseIf ClimbIndex = 13.5 Then
                r = ct300(27)
            ElseIf ClimbIndex > 13.5 And ClimbIndex < 14.0 Then
                rr = (ClimbIndex - 13.5) / 0.5
                r = ct300(27) - (ct300(27) - ct300(28)) * rr
            ElseIf ClimbIndex = 14.0 Then
                r = ct300(28)
            ElseIf ClimbIndex > 14.0 And ClimbIndex < 14.5 Then
                rr = (ClimbIndex - 14.0) / 0.5
                r = ct300(28) - (ct300(28) - ct300(29)) * rr
            ElseIf ClimbIndex = 14.5 Then
                r = ct300(29)
            ElseIf ClimbIndex > 14.5 And ClimbIndex < 15.0 Then
                rr = (ClimbIndex - 14.5) / 0.5
                r = ct300(29) - (ct300(29) - ct300(30)) * rr
            ElseIf ClimbIndex = 15.0 Then
                r = ct300(30)
            End If
        ElseIf DragIndex > A300 And DragIndex < A400 Then
            ' Fraction between the drag 300 and drag 400 curves. For example, DragIndex 350 gives
            ' (350 - 300) / 100 = 0.5.
            rrr = (DragIndex - 300.0) / 100.0
            ' DragIndex 399 gives rrr = 0.99. At exactly 400 the next branch reads the drag 400
            ' table on its own instead.
            If ClimbIndex = A0 Then
                r = ct300(0)
            ElseIf ClimbIndex > A0 And ClimbIndex < 0.5 Then
                ' For ClimbIndex below 0.5, the corner values passed are 0 and 0 at ClimbIndex 0
                ' and 0.85 and 0.95 at ClimbIndex 0.5.
                r = Interpolate(A0, 0.5, ClimbIndex, ct300(0), ct400(0), ct300(1), ct400(1), rrr)
            ElseIf ClimbIndex = 0.5 Then
                ' Example: with DragIndex 350, r = 0.85 + (0.95 - 0.85) * 0.5 = 0.90.
                r = ct300(1) + (ct400(1) - ct300(1)) * rrr
            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1.0 Then
                r = Interpolate(0.5, 0.5, ClimbIndex, ct300(1), ct400(1), ct300(2), ct400(2), rrr)
            ElseIf ClimbIndex = 1.0 Then
                ' With DragIndex 350 at ClimbIndex 1.0, r = 1.7 + (1.9 - 1.7) * 0.5 = 1.8.
                r = ct300(2) + (ct400(2) - ct300(2)) * rrr
            ElseIf ClimbIndex > 1.0 And ClimbIndex < 1.5 Then
                r = Interpolate(1.0, 0.5, ClimbIndex, ct300(2), ct400(2), ct300(3), ct400(3), rrr)
            ElseIf ClimbIndex = 1.5 Then
                r = ct300(3) + (ct400(3) - ct300(3)) * rrr
            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2.0 Then
                r = Interpolate(1.5, 0.5, ClimbIndex, ct300(3), ct400(3), ct300(4), ct400(4), rrr)
            ElseIf ClimbIndex = 2.0 Then
                ' With DragIndex 350 at ClimbIndex 2.0, r = 3.1 + (3.8 - 3.1) * 0.5 = 3.45.
                r = ct300(4) + (ct400(4) - ct300(4)) * rrr
            ElseIf ClimbIndex > 2.0 And ClimbIndex < 2.5 Then
                r = Interpolate(2.0, 0.5, ClimbIndex, ct300(4), ct400(4), ct300(5), ct400(5), rrr)
            ElseIf ClimbIndex = 2.5 Then
                r = ct300(5) + (ct400(5) - ct300(5)) * rrr
            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3.0 Then
                r = Interpolate(2.5, 0.5, ClimbIndex, ct300(5), ct400(5), ct300(6), ct400(6), rrr)
            ElseIf ClimbIndex = 3.0 Then
                r = ct300(6) + (ct400(6) - ct300(6)) * rrr
            ElseIf ClimbIndex > 3.0 And ClimbIndex < 3.5 Then
                r = Interpolate(3.0, 0.5, ClimbIndex, ct300(6), ct400(6), ct300(7), ct400(7), rrr)
            ElseIf ClimbIndex = 3.5 Then
                r = ct300(7) + (ct400(7) - ct300(7)) * rrr
            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4.0 Then
                r = Interpolate(3.5, 0.5, ClimbIndex, ct300(7), ct400(7), ct300(8), ct400(8), rrr)
            ElseIf ClimbIndex = 4.0 Then
                r = ct300(8) + (ct400(8) - ct300(8)) * rrr
            ElseIf ClimbIndex > 4.0 And ClimbIndex < 4.5 Then
                r = Interpolate(4.0, 0.5, ClimbIndex, ct300(8), ct400(8), ct300(9), ct400(9), rrr)
            ElseIf ClimbIndex = 4.5 Then
                r = ct300(9) + (ct400(9) - ct300(9)) * rrr
            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5.0 Then
                r = Interpolate(4.5, 0.5, ClimbIndex, ct300(9), ct400(9), ct300(10), ct400(10), rrr)
            ElseIf ClimbIndex = 5.0 Then
                r = ct300(10) + (ct400(10) - ct300(10)) * rrr
            ElseIf ClimbIndex > 5.0 And ClimbIndex < 5.5 Then
                r = Interpolate(5.0, 0.5, ClimbIndex, ct300(10), ct400(10), ct300(11), ct400(11), rrr)
            ElseIf ClimbIndex = 5.5 Then
                r = ct300(11) + (ct400(11) - ct300(11)) * rrr
            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6.0 Then
                r = Interpolate(5.5, 0.5, ClimbIndex, ct300(11), ct400(11), ct300(12), ct400(12), rrr)
            ElseIf ClimbIndex = 6.0 Then
                r = ct300(12) + (ct400(12) - ct300(12)) * rrr
            ElseIf ClimbIndex > 6.0 And ClimbIndex < 6.5 Then
                r = Interpolate(6.0, 0.5, ClimbIndex, ct300(12), ct400(12), ct300(13), ct400(13), rrr)
            ElseIf ClimbIndex = 6.5 Then
                r = ct300(13) + (ct400(13) - ct300(13)) * rrr
            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7.0 Then
                r = Interpolate(6.5, 0.5, ClimbIndex, ct300(13), ct400(13), ct300(14), ct400(14), rrr)
            ElseIf ClimbIndex = 7.0 Then
                r = ct300(14) + (ct400(14) - ct300(14)) * rrr
            ElseIf ClimbIndex > 7.0 And ClimbIndex < 7.5 Then
                r = Interpolate(7.0, 0.5, ClimbIndex, ct300(14), ct400(14), ct300(15), ct400(15), rrr)
            ElseIf ClimbIndex = 7.5 Then
                r = ct300(15) + (ct400(15) - ct300(15)) * rrr
            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8.0 Then
                r = Interpolate(7.5, 0.5, ClimbIndex, ct300(15), ct400(15), ct300(16), ct400(16), rrr)
            ElseIf ClimbIndex = 8.0 Then
                r = ct300(16) + (ct400(16) - ct300(16)) * rrr
            ElseIf ClimbIndex > 8.0 And ClimbIndex < 8.5 Then
                r = Interpolate(8.0, 0.5, ClimbIndex, ct300(16), ct400(16), ct300(17), ct400(17), rrr)
            ElseIf ClimbIndex = 8.5 Then
                r = ct300(17) + (ct400(17) - ct300(17)) * rrr
            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9.0 Then
                r = Interpolate(8.5, 0.5, ClimbIndex, ct300(17), ct400(17), ct300(18), ct400(18), rrr)
            ElseIf ClimbIndex = 9.0 Then
                r = ct300(18) + (ct400(18) - ct300(18)) * rrr
            ElseIf ClimbIndex > 9.0 And ClimbIndex < 9.5 Then
                r = Interpolate(9.0, 0.5, ClimbIndex, ct300(18), ct400(18), ct300(19), ct400(19), rrr)
            ElseIf ClimbIndex = 9.5 Then
                r = ct300(19) + (ct400(19) - ct300(19)) * rrr
            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10.0 Then
                r = Interpolate(9.5, 0.5, ClimbIndex, ct300(19), ct400(19), ct300(20), ct400(20), rrr)
            ElseIf ClimbIndex = 10.0 Then
                ' At ClimbIndex 10.0 the two curves read 13.5 and 17, so r = 13.5 + 3.5 * rrr.
                ' DragIndex 320 gives 14.2 and DragIndex 350 gives 15.25.
                r = ct300(20) + (ct400(20) - ct300(20)) * rrr
            ElseIf ClimbIndex > 10.0 And ClimbIndex < 10.5 Then
                r = Interpolate(10.0, 0.5, ClimbIndex, ct300(20), ct400(20), ct300(21), ct400(21), rrr)
            ElseIf ClimbIndex = 10.5 Then
                r = ct300(21) + (ct400(21) - ct300(21)) * rrr
            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11.0 Then
                r = Interpolate(10.5, 0.5, ClimbIndex, ct300(21), ct400(21), ct300(22), ct400(22), rrr)
            ElseIf ClimbIndex = 11.0 Then
                r = ct300(22) + (ct400(22) - ct300(22)) * rrr
            ElseIf ClimbIndex > 11.0 And ClimbIndex < 11.5 Then
                r = Interpolate(11.0, 0.5, ClimbIndex, ct300(22), ct400(22), ct300(23), ct400(23), rrr)
            ElseIf ClimbIndex = 11.5 Then
                r = ct300(23) + (ct400(23) - ct300(23)) * rrr
            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12.0 Then
                r = Interpolate(11.5, 0.5, ClimbIndex, ct300(23), ct400(23), ct300(24), ct400(24), rrr)
            ElseIf ClimbIndex = 12.0 Then
                r = ct300(24) + (ct400(24) - ct300(24)) * rrr
            ElseIf ClimbIndex > 12.0 And ClimbIndex < 12.5 Then
                r = Interpolate(12.0, 0.5, ClimbIndex, ct300(24), ct400(24), ct300(25), ct400(25), rrr)
            ElseIf ClimbIndex = 12.5 Then
                r = ct300(25) + (ct400(25) - ct300(25)) * rrr
            ElseIf ClimbIndex > 12.5 And ClimbIndex < 13.0 Then
                r = Interpolate(12.5, 0.5, ClimbIndex, ct300(25), ct400(25), ct300(26), ct400(26), rrr)
            ElseIf ClimbIndex = 13.0 Then
                r = ct300(26) + (ct400(26) - ct300(26)) * rrr
            End If
        ElseIf DragIndex = A400 Then
            ' 400 is the last breakpoint. No band exists above it, so a DragIndex over 400 matches
            ' no branch and returns 0.
            If ClimbIndex = A0 Then
                r = ct400(0)
            ElseIf ClimbIndex > A0 And ClimbIndex < 0.5 Then
                rr = (ClimbIndex - 0) / 0.5
                ' ClimbIndex 0.25 gives rr = 0.5 and r = 0 + 0.95 * 0.5 = 0.475.
                r = ct400(0) - (ct400(0) - ct400(1)) * rr
            ElseIf ClimbIndex = 0.5 Then
                r = ct400(1)
            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1.0 Then
                rr = (ClimbIndex - 0.5) / 0.5
                r = ct400(1) - (ct400(1) - ct400(2)) * rr
            ElseIf ClimbIndex = 1.0 Then
                r = ct400(2)
            ElseIf ClimbIndex > 1.0 And ClimbIndex < 1.5 Then
                rr = (ClimbIndex - 1.0) / 0.5
                r = ct400(2) - (ct400(2) - ct400(3)) * rr
            ElseIf ClimbIndex = 1.5 Then
                r = ct400(3)
            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2.0 Then
                rr = (ClimbIndex - 1.5) / 0.5
                r = ct400(3) - (ct400(3) - ct400(4)) * rr
            ElseIf ClimbIndex = 2.0 Then
                r = ct400(4)
            ElseIf ClimbIndex > 2.0 And ClimbIndex < 2.5 Then
                rr = (ClimbIndex - 2.0) / 0.5
                r = ct400(4) - (ct400(4) - ct400(5)) * rr
            ElseIf ClimbIndex = 2.5 Then
                r = ct400(5)
            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3.0 Then
                rr = (ClimbIndex - 2.5) / 0.5
                r = ct400(5) - (ct400(5) - ct400(6)) * rr
            ElseIf ClimbIndex = 3.0 Then
                r = ct400(6)
            ElseIf ClimbIndex > 3.0 And ClimbIndex < 3.5 Then
                rr = (ClimbIndex - 3.0) / 0.5
                r = ct400(6) - (ct400(6) - ct400(7)) * rr
            ElseIf ClimbIndex = 3.5 Then
                r = ct400(7)
            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4.0 Then
                rr = (ClimbIndex - 3.5) / 0.5
                ' ClimbIndex 3.75 gives rr = 0.5 and r = 10 + (17 - 10) * 0.5 = 13.5, midway up
                ' the 7.0 step.
                r = ct400(7) - (ct400(7) - ct400(8)) * rr
            ElseIf ClimbIndex = 4.0 Then
                r = ct400(8)
            ElseIf ClimbIndex > 4.0 And ClimbIndex < 4.5 Then
                rr = (ClimbIndex - 4.0) / 0.5
                r = ct400(8) - (ct400(8) - ct400(9)) * rr
            ElseIf ClimbIndex = 4.5 Then
                r = ct400(9)
            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5.0 Then
                rr = (ClimbIndex - 4.5) / 0.5
                r = ct400(9) - (ct400(9) - ct400(10)) * rr
            ElseIf ClimbIndex = 5.0 Then
                r = ct400(10)
            ElseIf ClimbIndex > 5.0 And ClimbIndex < 5.5 Then
                rr = (ClimbIndex - 5.0) / 0.5
                r = ct400(10) - (ct400(10) - ct400(11)) * rr
            ElseIf ClimbIndex = 5.5 Then
                r = ct400(11)
            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6.0 Then
                rr = (ClimbIndex - 5.5) / 0.5
                r = ct400(11) - (ct400(11) - ct400(12)) * rr
            ElseIf ClimbIndex = 6.0 Then
                r = ct400(12)
            ElseIf ClimbIndex > 6.0 And ClimbIndex < 6.5 Then
                rr = (ClimbIndex - 6.0) / 0.5
                r = ct400(12) - (ct400(12) - ct400(13)) * rr
            ElseIf ClimbIndex = 6.5 Then
                r = ct400(13)
            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7.0 Then
                rr = (ClimbIndex - 6.5) / 0.5
                r = ct400(13) - (ct400(13) - ct400(14)) * rr
            ElseIf ClimbIndex = 7.0 Then
                r = ct400(14)
            ElseIf ClimbIndex > 7.0 And ClimbIndex < 7.5 Then
                rr = (ClimbIndex - 7.0) / 0.5
                r = ct400(14) - (ct400(14) - ct400(15)) * rr
            ElseIf ClimbIndex = 7.5 Then
                r = ct400(15)
            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8.0 Then
                rr = (ClimbIndex - 7.5) / 0.5
                r = ct400(15) - (ct400(15) - ct400(16)) * rr
            ElseIf ClimbIndex = 8.0 Then
                r = ct400(16)
            ElseIf ClimbIndex > 8.0 And ClimbIndex < 8.5 Then
                rr = (ClimbIndex - 8.0) / 0.5
                r = ct400(16) - (ct400(16) - ct400(17)) * rr
            ElseIf ClimbIndex = 8.5 Then
                r = ct400(17)
            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9.0 Then
                rr = (ClimbIndex - 8.5) / 0.5
                r = ct400(17) - (ct400(17) - ct400(18)) * rr
            ElseIf ClimbIndex = 9.0 Then
                r = ct400(18)
            ElseIf ClimbIndex > 9.0 And ClimbIndex < 9.5 Then
                rr = (ClimbIndex - 9.0) / 0.5
                r = ct400(18) - (ct400(18) - ct400(19)) * rr
            ElseIf ClimbIndex = 9.5 Then
                r = ct400(19)
            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10.0 Then
                rr = (ClimbIndex - 9.5) / 0.5
                r = ct400(19) - (ct400(19) - ct400(20)) * rr
            ElseIf ClimbIndex = 10.0 Then
                ' ClimbIndex 10.0 returns 17. With ISA_Dev -3 the correction gives 17 + 0.17 *
                ' (-1.2) = 16.796.
                r = ct400(20)
            ElseIf ClimbIndex > 10.0 And ClimbIndex < 10.5 Then
                rr = (ClimbIndex - 10.0) / 0.5
                r = ct400(20) - (ct400(20) - ct400(21)) * rr
            ElseIf ClimbIndex = 10.5 Then
                r = ct400(21)
            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11.0 Then
                rr = (ClimbIndex - 10.5) / 0.5
                r = ct400(21) - (ct400(21) - ct400(22)) * rr
            ElseIf ClimbIndex = 11 Then
                r = ct400(22)
            ElseIf ClimbIndex > 11.0 And ClimbIndex < 11.5 Then
                rr = (ClimbIndex - 11) / 0.5
                r = ct400(22) - (ct400(22) - ct400(23)) * rr
            ElseIf ClimbIndex = 11.5 Then
                r = ct400(23)
            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12 Then
                rr = (ClimbIndex - 11.5) / 0.5
                r = ct400(23) - (ct400(23) - ct400(24)) * rr
            ElseIf ClimbIndex = 12.0 Then
                r = ct400(24)
            ElseIf ClimbIndex > 12.0 And ClimbIndex < 12.5 Then
                rr = (ClimbIndex - 12.0) / 0.5
                r = ct400(24) - (ct400(24) - ct400(25)) * rr
            ElseIf ClimbIndex = 12.5 Then
                r = ct400(25)
            ElseIf ClimbIndex > 12.5 And ClimbIndex < 13.0 Then
                rr = (ClimbIndex - 12.5) / 0.5
                r = ct400(25) - (ct400(25) - ct400(26)) * rr
            ElseIf ClimbIndex = 13.0 Then
                r = ct400(26)
            ElseIf ClimbIndex > 13.0 And ClimbIndex < 13.5 Then
                rr = (ClimbIndex - 13.0) / 0.5
                r = ct400(26) - (ct400(26) - ct400(27)) * rr
            ElseIf ClimbIndex = 13.5 Then
                r = ct400(27)
            ElseIf ClimbIndex > 13.5 And ClimbIndex < 14.0 Then
                rr = (ClimbIndex - 13.5) / 0.5
                r = ct400(27) - (ct400(27) - ct400(28)) * rr
            ElseIf ClimbIndex = 14.0 Then
                r = ct400(28)
            ElseIf ClimbIndex > 14.0 And ClimbIndex < 14.5 Then
                rr = (ClimbIndex - 14.0) / 0.5
                r = ct400(28) - (ct400(28) - ct400(29)) * rr
            ElseIf ClimbIndex = 14.5 Then
                r = ct400(29)
            ElseIf ClimbIndex > 14.5 And ClimbIndex < 15.0 Then
                rr = (ClimbIndex - 14.5) / 0.5
                r = ct400(29) - (ct400(29) - ct400(30)) * rr
            ElseIf ClimbIndex = 15.0 Then
                r = ct400(30)
            End If
        End If


        'Korrektur Temp.Abweichung
        If ISA_Dev < 0 Then
            ' Below zero the correction works out to r * (1 + 0.004 * ISA_Dev), a cut of 0.4
            ' percent per unit, against 2.5 percent per unit above zero. For example, r = 4.2 with
            ' ISA_Dev -10 gives 4.2 + 0.042 * (-4) = 4.032. At ISA_Dev -250 the factor is 0, so r
            ' becomes 0, and any lower ISA_Dev turns a positive r negative.
            r = r + ((r / 100.0) * (0.4 * ISA_Dev))
        ElseIf ISA_Dev > 0 Then
            ' An ISA_Dev of 0 matches neither branch and leaves r as looked up. Above zero, r
            ' grows by 2.5 percent per unit of ISA_Dev. For example, r = 4.2 with ISA_Dev = 10
            ' gives 4.2 + 0.042 * 25 = 5.25. The Integer ISA_Dev is widened to Double in the
            ' product. A looked-up r of 0 stays 0.
            r = r + ((r / 100.0) * (2.5 * ISA_Dev))
        End If

        ' The result is in the same units as the tables. It is 0 for any input combination that no
        ' branch above matched.
        Return r
    End Function

End Class
