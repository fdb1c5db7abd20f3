Partial Public Class clsPW220

    ''' <summary>
    ''' Returns a climb time looked up from seven chart columns, one for each drag index 0, 50, 100,
    ''' 150, 200, 300 and 400. Each column holds 25 points for climb index 0 to 12 in steps of 0.5.
    ''' The looked-up time is then scaled by a temperature factor taken from ISA_Dev. ClimbIndex
    ''' must lie in 0 to 12 and DragIndex in 0 to 400; outside those ranges the result is 0. The
    ''' result is in the time unit the tables use.
    ''' </summary>
    Public Function SolderaClimbTime(ByVal ClimbIndex As Double, ByVal DragIndex As Double, ByVal ISA_Dev As Int32) As Double

        ' T0 starts at the Double default of 0, and only a matching branch assigns it. An input
        ' outside the chart leaves it at 0: ClimbIndex below 0 or above 12, DragIndex below 0 or
        ' above 400, or NaN in either. That is the same value a climb index of 0 produces, so the
        ' return value alone does not tell the two cases apart.
        Dim T0 As Double

        ' VB array bounds are upper indexes, so each table has 25 entries, 0 to 24. Entry i is the
        ' time at climb index i * 0.5; entry 7 is climb index 3.5 and entry 24 is climb index 12.
        ' Adding a breakpoint means resizing all seven arrays and extending every branch chain
        ' below. The arrays are local and refilled on every call, so calls share no table state.
        Dim M0(24) As Double
        ' M50 to M400 use the same 0 to 24 layout as M0, and the code relies on that: every
        ' between-column branch reads the same entry index from two columns, and every
        ' single-column branch reads entries i and i + 1. If one array were declared shorter, the
        ' branches that reach past its end would throw IndexOutOfRangeException at run time rather
        ' than fail to compile. All seven bounds therefore have to change together.
        Dim M50(24) As Double
        Dim M100(24) As Double
        Dim M150(24) As Double
        Dim M200(24) As Double
        Dim M300(24) As Double
        Dim M400(24) As Double

        ' Int1 is the fraction of the way from the lower to the upper climb breakpoint. It is used
        ' only where DragIndex sits exactly on a column. It is always strictly between 0 and 1,
        ' because those branches test open intervals.
        Dim Int1 As Double
        ' Int2 is the fraction of the way from the lower to the upper drag column. It is set once
        ' at the top of each between-column segment and reused by every climb branch in that
        ' segment. Each segment carries its own divisor, 50 up to drag 200 and 100 above it.
        Dim Int2 As Double

        ' Drag index 0 column. It rises through all 25 points without levelling off, so every
        ' climb index up to 12 changes the result. Entry 0 is 0 here and in every other column.
        M0(0) = 0.0R
        ' Neighbouring M0 entries differ by 0.5 to 0.7, so within this column the time grows
        ' almost evenly with climb index. Worked example: entries 4 and 5 hold 2.2 and 2.9, a rise
        ' of 0.7, and a ClimbIndex of 2.25 splits that half-step in half to give 2.55.
        M0(1) = 0.6R
        M0(2) = 1.1R
        M0(3) = 1.7R
        M0(4) = 2.2R
        M0(5) = 2.9R
        M0(6) = 3.5R
        M0(7) = 4.2R
        M0(8) = 4.9R
        M0(9) = 5.5R
        M0(10) = 6.0R
        M0(11) = 6.6R
        M0(12) = 7.1R
        M0(13) = 7.7R
        M0(14) = 8.2R
        M0(15) = 8.9R
        M0(16) = 9.5R
        M0(17) = 10.1R
        M0(18) = 10.6R
        M0(19) = 11.3R
        M0(20) = 11.9R
        M0(21) = 12.5R
        M0(22) = 13.1R
        M0(23) = 13.8R
        M0(24) = 14.5R

        ' Drag index 50 column. Entries 19 to 24, climb index 9.5 to 12, all hold 19.6, so
        ' climbing past 9.5 no longer changes the time at this drag.
        M50(0) = 0.0R
        ' Every column is non-decreasing from entry 0 to entry 24. A single-column result
        ' therefore always lies between its two neighbouring entries and never falls as ClimbIndex
        ' rises. M50 climbs faster than M0: at entry 12, climb index 6.0, it holds 10.5 against
        ' 7.1 in M0.
        M50(1) = 0.7R
        M50(2) = 1.3R
        M50(3) = 2.0R
        M50(4) = 2.7R
        M50(5) = 3.5R
        M50(6) = 4.4R
        M50(7) = 5.3R
        M50(8) = 6.2R
        M50(9) = 7.2R
        M50(10) = 8.2R
        M50(11) = 9.3R
        M50(12) = 10.5R
        M50(13) = 11.8R
        M50(14) = 13.1R
        M50(15) = 14.4R
        M50(16) = 15.7R
        M50(17) = 17.0R
        M50(18) = 18.3R
        M50(19) = 19.6R
        M50(20) = 19.6R
        M50(21) = 19.6R
        M50(22) = 19.6R
        M50(23) = 19.6R
        M50(24) = 19.6R


        ' Drag index 100 column. It is flat at 18.8 from entry 14, climb index 7.0, to entry 24.
        M100(0) = 0.0R
        ' Across the columns the order changes with climb index. At entry 1 the times rise with
        ' drag, reading 0.6, 0.7, 0.8, 0.9, 0.9, 1.0 and 1.0 from M0 to M400. At entry 24 they
        ' read 14.5, 19.6, 18.8, 18.6, 20.0, 16.5 and 17.0. So at a high climb index a larger
        ' DragIndex can give a smaller time, and the drag blends below can fall as well as rise.
        M100(1) = 0.8R
        M100(2) = 1.5R
        M100(3) = 2.3R
        M100(4) = 3.2R
        M100(5) = 4.1R
        M100(6) = 5.2R
        M100(7) = 6.3R
        M100(8) = 7.5R
        M100(9) = 8.9R
        M100(10) = 10.4R
        M100(11) = 12.0R
        M100(12) = 13.8R
        M100(13) = 16.0R
        M100(14) = 18.8R
        M100(15) = 18.8R
        M100(16) = 18.8R
        M100(17) = 18.8R
        M100(18) = 18.8R
        M100(19) = 18.8R
        M100(20) = 18.8R
        M100(21) = 18.8R
        M100(22) = 18.8R
        M100(23) = 18.8R
        M100(24) = 18.8R

        ' Drag index 150 column. It is flat at 18.6 from entry 12, climb index 6.0, to entry 24.
        M150(0) = 0.0R
        ' M150 reaches its flat value two entries earlier than M100, and that value, 18.6, is just
        ' under M100's 18.8. Between climb index 6.0 and 7.0 the order of the two columns
        ' therefore flips. At 6.0 M150 holds 18.6 against 13.8 in M100, while at 7.0 M100 holds
        ' 18.8 against 18.6.
        M150(1) = 0.9R
        M150(2) = 1.6R
        M150(3) = 2.5R
        M150(4) = 3.6R
        M150(5) = 4.6R
        M150(6) = 6.1R
        M150(7) = 7.6R
        M150(8) = 9.3R
        M150(9) = 11.4R
        M150(10) = 13.7R
        M150(11) = 16.0R
        M150(12) = 18.6R
        M150(13) = 18.6R
        M150(14) = 18.6R
        M150(15) = 18.6R
        M150(16) = 18.6R
        M150(17) = 18.6R
        M150(18) = 18.6R
        M150(19) = 18.6R
        M150(20) = 18.6R
        M150(21) = 18.6R
        M150(22) = 18.6R
        M150(23) = 18.6R
        M150(24) = 18.6R

        ' Drag index 200 column. It is flat at 20.0 from entry 11, climb index 5.5, to entry 24.
        M200(0) = 0.0R
        ' M200 rises slowly at first and steeply just before it levels off. Entries 0 to 4 step by
        ' 0.8 to 1.2, while entry 9 to entry 10 adds 3.2 and entry 10 to entry 11 adds 3.0. Across
        ' those steep half-steps a small change of ClimbIndex moves the result by up to 6.4 per
        ' unit of climb index.
        M200(1) = 0.9R
        M200(2) = 1.7R
        M200(3) = 2.7R
        M200(4) = 3.9R
        M200(5) = 5.1R
        M200(6) = 6.9R
        M200(7) = 8.8R
        M200(8) = 11.1R
        M200(9) = 13.8R
        M200(10) = 17.0R
        M200(11) = 20.0R
        M200(12) = 20.0R
        M200(13) = 20.0R
        M200(14) = 20.0R
        M200(15) = 20.0R
        M200(16) = 20.0R
        M200(17) = 20.0R
        M200(18) = 20.0R
        M200(19) = 20.0R
        M200(20) = 20.0R
        M200(21) = 20.0R
        M200(22) = 20.0R
        M200(23) = 20.0R
        M200(24) = 20.0R

        ' Drag index 300 column. It is flat at 16.5 from entry 8, climb index 4.0, to entry 24.
        M300(0) = 0.0R
        ' M300 is the first column after the change to a drag spacing of 100, so the blend between
        ' M200 and M300 covers twice the drag range of the earlier segments. The last rising
        ' half-step of M300, from entry 7 to entry 8, goes from 12.0 to 16.5, a change of 4.5.
        M300(1) = 1.0R
        M300(2) = 2.0R
        M300(3) = 3.0R
        M300(4) = 4.4R
        M300(5) = 6.0R
        M300(6) = 8.4R
        M300(7) = 12.0R
        M300(8) = 16.5R
        M300(9) = 16.5R
        M300(10) = 16.5R
        M300(11) = 16.5R
        M300(12) = 16.5R
        M300(13) = 16.5R
        M300(14) = 16.5R
        M300(15) = 16.5R
        M300(16) = 16.5R
        M300(17) = 16.5R
        M300(18) = 16.5R
        M300(19) = 16.5R
        M300(20) = 16.5R
        M300(21) = 16.5R
        M300(22) = 16.5R
        M300(23) = 16.5R
        M300(24) = 16.5R

        ' Drag index 400 column, the last one. It is flat at 17.0 from entry 7, climb index 3.5,
        ' to entry 24.
        M400(0) = 0.0R
        ' The half-step of M400 from entry 6 to entry 7 goes from 11.2 to 17.0, a rise of 5.8, the
        ' largest single step in any column. The flat value of M400, 17.0, sits above the 16.5 of
        ' M300, so in the 300 to 400 segment the result rises with drag once the climb index
        ' reaches 4.0.
        M400(1) = 1.0R
        M400(2) = 2.1R
        M400(3) = 3.3R
        M400(4) = 5.0R
        M400(5) = 7.2R
        M400(6) = 11.2R
        M400(7) = 17.0R
        M400(8) = 17.0R
        M400(9) = 17.0R
        M400(10) = 17.0R
        M400(11) = 17.0R
        M400(12) = 17.0R
        M400(13) = 17.0R
        M400(14) = 17.0R
        M400(15) = 17.0R
        M400(16) = 17.0R
        M400(17) = 17.0R
        M400(18) = 17.0R
        M400(19) = 17.0R
        M400(20) = 17.0R
        M400(21) = 17.0R
        M400(22) = 17.0R
        M400(23) = 17.0R
        M400(24) = 17.0R

        ' DragIndex exactly 0 uses only the M0 column. The exact Double tests are paired with open
        ' intervals between them, so each climb index from 0 to 12 hits exactly one branch. A
        ' value a hair off a breakpoint, such as 0.5000001, lands in the neighbouring interval
        ' with a fraction near 0 and gives practically the same time.
        If DragIndex = 0.0R Then
            ' The breakpoints 0, 0.5, up to 12 are multiples of one half and are held exactly as
            ' Doubles, so the equality tests match an input that lands on one. Negative zero also
            ' equals 0.0R and takes this branch. Each range test uses And, which evaluates both
            ' comparisons. With plain Double comparisons that has no side effect, so the results
            ' are the same as they would be with AndAlso.
            If ClimbIndex = 0.0R Then
                T0 = M0(0)
            ElseIf ClimbIndex > 0.0R And ClimbIndex < 0.5R Then
                ' Worked example: ClimbIndex 0.2 gives Int1 = 0.2 / 0.5 = 0.4 and T0 = 0 - (0 -
                ' 0.6) * 0.4 = 0.24.
                Int1 = (ClimbIndex - 0.0R) / (0.5R - 0.0R)
                ' M(i) - (M(i) - M(i+1)) * Int1 equals the straight-line blend M(i) + (M(i+1) -
                ' M(i)) * Int1 with the subtraction reversed. Every single-column branch uses this
                ' same form.
                T0 = M0(0) - (((M0(0)) - (M0(1))) * (Int1))
            ElseIf ClimbIndex = 0.5R Then
                ' At a breakpoint the entry is returned directly, and the interval formulas on
                ' either side meet it. As ClimbIndex rises toward 0.5, Int1 approaches 1 and T0
                ' approaches 0 - (0 - 0.6) * 1 = 0.6. Just above 0.5, Int1 is near 0 and T0 is
                ' near M0(1) = 0.6 again. So the result has no jump where one branch hands over to
                ' the next.
                T0 = M0(1)
            ElseIf ClimbIndex > 0.5R And ClimbIndex < 1.0R Then
                ' Worked example: ClimbIndex 0.75 gives Int1 = 0.25 / 0.5 = 0.5 and T0 = 0.6 -
                ' (0.6 - 1.1) * 0.5 = 0.85, halfway between the two entries. The denominator is
                ' written as the difference of the two breakpoints, which is 0.5 in every branch
                ' of every chain.
                Int1 = (ClimbIndex - 0.5R) / (1.0R - 0.5R)
                T0 = M0(1) - (((M0(1)) - (M0(2))) * (Int1))
            ElseIf ClimbIndex = 1.0R Then
                T0 = M0(2)
            ElseIf ClimbIndex > 1.0R And ClimbIndex < 1.5R Then
                Int1 = (ClimbIndex - 1.0R) / (1.5R - 1.0R)
                T0 = M0(2) - (((M0(2)) - (M0(3))) * (Int1))
            ElseIf ClimbIndex = 1.5R Then
                T0 = M0(3)
            ElseIf ClimbIndex > 1.5R And ClimbIndex < 2.0R Then
                ' Worked example: ClimbIndex 1.9 gives Int1 = 0.4 / 0.5 = 0.8 and T0 = 1.7 - (1.7
                ' - 2.2) * 0.8 = 2.1. The lower breakpoint subtracted in Int1 must equal the lower
                ' entry index times 0.5, here 1.5 for entry 3. A mismatch would push Int1 outside
                ' 0 to 1 and read the wrong part of the curve.
                Int1 = (ClimbIndex - 1.5R) / (2.0R - 1.5R)
                T0 = M0(3) - (((M0(3)) - (M0(4))) * (Int1))
            ElseIf ClimbIndex = 2.0R Then
                T0 = M0(4)
            ElseIf ClimbIndex > 2.0R And ClimbIndex < 2.5R Then
                ' Worked example: ClimbIndex 2.1 gives Int1 = 0.1 / 0.5 = 0.2 and T0 = 2.2 - (2.2
                ' - 2.9) * 0.2 = 2.34.
                Int1 = (ClimbIndex - 2.0R) / (2.5R - 2.0R)
                T0 = M0(4) - (((M0(4)) - (M0(5))) * (Int1))
            ElseIf ClimbIndex = 2.5R Then
                T0 = M0(5)
            ElseIf ClimbIndex > 2.5R And ClimbIndex < 3.0R Then
                Int1 = (ClimbIndex - 2.5R) / (3.0R - 2.5R)
                T0 = M0(5) - (((M0(5)) - (M0(6))) * (Int1))
            ElseIf ClimbIndex = 3.0R Then
                T0 = M0(6)
            ElseIf ClimbIndex > 3.0R And ClimbIndex < 3.5R Then
                ' Worked example: ClimbIndex 3.2 gives Int1 = (3.2 - 3.0) / 0.5 = 0.4 and T0 = 3.5
                ' - (3.5 - 4.2) * 0.4 = 3.78.
                Int1 = (ClimbIndex - 3.0R) / (3.5R - 3.0R)
                T0 = M0(6) - (((M0(6)) - (M0(7))) * (Int1))
            ElseIf ClimbIndex = 3.5R Then
                T0 = M0(7)
            ElseIf ClimbIndex > 3.5R And ClimbIndex < 4.0R Then
                Int1 = (ClimbIndex - 3.5R) / (4.0R - 3.5R)
                ' Worked example: ClimbIndex 3.75 gives Int1 = 0.5 and T0 = 4.2 - (4.2 - 4.9) *
                ' 0.5 = 4.55.
                T0 = M0(7) - (((M0(7)) - (M0(8))) * (Int1))
            ElseIf ClimbIndex = 4.0R Then
                T0 = M0(8)
            ElseIf ClimbIndex > 4.0R And ClimbIndex < 4.5R Then
                Int1 = (ClimbIndex - 4.0R) / (4.5R - 4.0R)
                ' Worked example: ClimbIndex 4.4 gives Int1 = 0.4 / 0.5 = 0.8 and T0 = 4.9 - (4.9
                ' - 5.5) * 0.8 = 5.38.
                T0 = M0(8) - (((M0(8)) - (M0(9))) * (Int1))
            ElseIf ClimbIndex = 4.5R Then
                T0 = M0(9)
            ElseIf ClimbIndex > 4.5R And ClimbIndex < 5.0R Then
                Int1 = (ClimbIndex - 4.5R) / (5.0R - 4.5R)
                T0 = M0(9) - (((M0(9)) - (M0(10))) * (Int1))
            ElseIf ClimbIndex = 5.0R Then
                T0 = M0(10)
            ElseIf ClimbIndex > 5.0R And ClimbIndex < 5.5R Then
                Int1 = (ClimbIndex - 5.0R) / (5.5R - 5.0R)
                T0 = M0(10) - (((M0(10)) - (M0(11))) * (Int1))
            ElseIf ClimbIndex = 5.5R Then
                T0 = M0(11)
            ElseIf ClimbIndex > 5.5R And ClimbIndex < 6.0R Then
                Int1 = (ClimbIndex - 5.5R) / (6.0R - 5.5R)
                ' Worked example: ClimbIndex 5.75 gives Int1 = 0.5 and T0 = 6.6 - (6.6 - 7.1) *
                ' 0.5 = 6.85.
                T0 = M0(11) - (((M0(11)) - (M0(12))) * (Int1))
            ElseIf ClimbIndex = 6.0R Then
                T0 = M0(12)
            ElseIf ClimbIndex > 6.0R And ClimbIndex < 6.5R Then
                Int1 = (ClimbIndex - 6.0R) / (6.5R - 6.0R)
                T0 = M0(12) - (((M0(12)) - (M0(13))) * (Int1))
            ElseIf ClimbIndex = 6.5R Then
                T0 = M0(13)
            ElseIf ClimbIndex > 6.5R And ClimbIndex < 7.0R Then
                Int1 = (ClimbIndex - 6.5R) / (7.0R - 6.5R)
                T0 = M0(13) - (((M0(13)) - (M0(14))) * (Int1))
            ElseIf ClimbIndex = 7.0R Then
                T0 = M0(14)
            ElseIf ClimbIndex > 7.0R And ClimbIndex < 7.5R Then
                Int1 = (ClimbIndex - 7.0R) / (7.5R - 7.0R)
                ' Worked example: ClimbIndex 7.3 gives Int1 = 0.6 and T0 = 8.2 - (8.2 - 8.9) * 0.6
                ' = 8.62. Unlike every other column, M0 is still rising at this climb index, so
                ' this branch still depends on the climb fraction.
                T0 = M0(14) - (((M0(14)) - (M0(15))) * (Int1))
            ElseIf ClimbIndex = 7.5R Then
                T0 = M0(15)
            ElseIf ClimbIndex > 7.5R And ClimbIndex < 8.0R Then
                Int1 = (ClimbIndex - 7.5R) / (8.0R - 7.5R)
                T0 = M0(15) - (((M0(15)) - (M0(16))) * (Int1))
            ElseIf ClimbIndex = 8.0R Then
                T0 = M0(16)
            ElseIf ClimbIndex > 8.0R And ClimbIndex < 8.5R Then
                Int1 = (ClimbIndex - 8.0R) / (8.5R - 8.0R)
                ' Worked example: ClimbIndex 8.1 gives Int1 = 0.2 and T0 = 9.5 - (9.5 - 10.1) *
                ' 0.2 = 9.62.
                T0 = M0(16) - (((M0(16)) - (M0(17))) * (Int1))
            ElseIf ClimbIndex = 8.5R Then
                T0 = M0(17)
            ElseIf ClimbIndex > 8.5R And ClimbIndex < 9.0R Then
                Int1 = (ClimbIndex - 8.5R) / (9.0R - 8.5R)
                T0 = M0(17) - (((M0(17)) - (M0(18))) * (Int1))
            ElseIf ClimbIndex = 9.0R Then
                T0 = M0(18)
            ElseIf ClimbIndex > 9.0R And ClimbIndex < 9.5R Then
                Int1 = (ClimbIndex - 9.0R) / (9.5R - 9.0R)
                ' Worked example: ClimbIndex 9.4 gives Int1 = 0.8 and T0 = 10.6 - (10.6 - 11.3) *
                ' 0.8 = 11.16.
                T0 = M0(18) - (((M0(18)) - (M0(19))) * (Int1))
            ElseIf ClimbIndex = 9.5R Then
                T0 = M0(19)
            ElseIf ClimbIndex > 9.5R And ClimbIndex < 10.0R Then
                Int1 = (ClimbIndex - 9.5R) / (10.0R - 9.5R)
                T0 = M0(19) - (((M0(19)) - (M0(20))) * (Int1))
            ElseIf ClimbIndex = 10.0R Then
                T0 = M0(20)
            ElseIf ClimbIndex > 10.0R And ClimbIndex < 10.5R Then
                Int1 = (ClimbIndex - 10.0R) / (10.5R - 10.0R)
                T0 = M0(20) - (((M0(20)) - (M0(21))) * (Int1))
            ElseIf ClimbIndex = 10.5R Then
                T0 = M0(21)
            ElseIf ClimbIndex > 10.5R And ClimbIndex < 11.0R Then
                Int1 = (ClimbIndex - 10.5R) / (11.0R - 10.5R)
                ' Worked example: ClimbIndex 10.9 gives Int1 = 0.8 and T0 = 12.5 - (12.5 - 13.1) *
                ' 0.8 = 12.98.
                T0 = M0(21) - (((M0(21)) - (M0(22))) * (Int1))
            ElseIf ClimbIndex = 11.0R Then
                T0 = M0(22)
            ElseIf ClimbIndex > 11.0R And ClimbIndex < 11.5R Then
                Int1 = (ClimbIndex - 11.0R) / (11.5R - 11.0R)
                T0 = M0(22) - (((M0(22)) - (M0(23))) * (Int1))
            ElseIf ClimbIndex = 11.5R Then
                T0 = M0(23)
            ElseIf ClimbIndex > 11.5R And ClimbIndex < 12.0R Then
                Int1 = (ClimbIndex - 11.5R) / (12.0R - 11.5R)
                ' Worked example: ClimbIndex 11.9 gives Int1 = 0.8 and T0 = 13.8 - (13.8 - 14.5) *
                ' 0.8 = 14.36. This is the last interval. As ClimbIndex approaches 12, the result
                ' approaches M0(24) = 14.5, which is the value the next branch returns exactly.
                T0 = M0(23) - (((M0(23)) - (M0(24))) * (Int1))
            ElseIf ClimbIndex = 12.0R Then
                ' Climb index 12 is the last breakpoint. A ClimbIndex above 12 matches nothing in
                ' this chain and T0 stays 0.
                T0 = M0(24)
            End If

        ElseIf DragIndex > 0.0R And DragIndex < 50.0R Then
            ' DragIndex strictly between 0 and 50 blends columns M0 and M50. Worked example:
            ' DragIndex 20 gives Int2 = 20 / 50 = 0.4.
            Int2 = (DragIndex - 0.0R) / (50.0R - 0.0R)

            ' Int2 lies strictly between 0 and 1 here, because DragIndex 0 and DragIndex 50 are
            ' caught by their own exact branches. Worked example: DragIndex 49.9 gives Int2 =
            ' 0.998, so the blends in this segment sit almost on M50 and meet the exact-50 results
            ' without a jump.
            If ClimbIndex = 0.0R Then
                ' No drag blend is needed at climb index 0, because entry 0 is 0 in both columns.
                ' The same shortcut opens every between-column segment below.
                T0 = M0(0)
            ElseIf ClimbIndex > 0.0R And ClimbIndex < 0.5R Then
                ' Here both climb index and drag index lie between breakpoints, so four chart
                ' values are passed in a fixed order. That order is lower drag at the lower climb
                ' point, upper drag at the lower climb point, lower drag at the upper climb point,
                ' then upper drag at the upper climb point. The first argument is the lower climb
                ' breakpoint, and the second is 0.5 in every call, equal to the breakpoint
                ' spacing. In this first call that 0.5 also happens to equal the upper breakpoint.
                ' Int2 carries the drag fraction computed for this segment.
                T0 = Interpolate(0.0R, 0.5R, ClimbIndex, M0(0), M50(0), M0(1), M50(1), Int2)
            ElseIf ClimbIndex = 0.5R Then
                ' With the climb index on a breakpoint, only the drag blend is needed. Worked
                ' example: DragIndex 20 at ClimbIndex 0.5 gives 0.6 + (0.7 - 0.6) * 0.4 = 0.64.
                T0 = M0(1) + (((M50(1)) - (M0(1))) * (Int2))
            ElseIf ClimbIndex > 0.5R And ClimbIndex < 1.0R Then
                ' Worked example of the arguments: ClimbIndex 0.75 passes lower breakpoint 0.5,
                ' spacing 0.5 and the corners M0(1) = 0.6, M50(1) = 0.7, M0(2) = 1.1 and M50(2) =
                ' 1.3. In every call the first argument equals the index of the first corner pair
                ' times 0.5. The corner indexes move up by one per branch, and the first argument
                ' must move up by 0.5 with them.
                T0 = Interpolate(0.5R, 0.5R, ClimbIndex, M0(1), M50(1), M0(2), M50(2), Int2)
            ElseIf ClimbIndex = 1.0R Then
                ' Worked example: DragIndex 20 at ClimbIndex 1.0 gives 1.1 + (1.3 - 1.1) * 0.4 =
                ' 1.18. This is the forward form, lower column + (upper column - lower column) *
                ' Int2, which starts from the lower-drag column.
                T0 = M0(2) + (((M50(2)) - (M0(2))) * (Int2))
            ElseIf ClimbIndex > 1.0R And ClimbIndex < 1.5R Then
                T0 = Interpolate(1.0R, 0.5R, ClimbIndex, M0(2), M50(2), M0(3), M50(3), Int2)
            ElseIf ClimbIndex = 1.5R Then
                T0 = M0(3) + (((M50(3)) - (M0(3))) * (Int2))
            ElseIf ClimbIndex > 1.5R And ClimbIndex < 2R Then
                ' The bound written 2R is the same Double as 2.0R. The R suffix, not the decimal
                ' point, makes the literal a Double, so this interval is the same as the one in
                ' the single-column chains.
                T0 = Interpolate(1.5R, 0.5R, ClimbIndex, M0(3), M50(3), M0(4), M50(4), Int2)
            ElseIf ClimbIndex = 2.0R Then
                T0 = M0(4) + (((M50(4)) - (M0(4))) * (Int2))
            ElseIf ClimbIndex > 2R And ClimbIndex < 2.5R Then
                T0 = Interpolate(2.0R, 0.5R, ClimbIndex, M0(4), M50(4), M0(5), M50(5), Int2)
            ElseIf ClimbIndex = 2.5R Then
                T0 = M0(5) + (((M50(5)) - (M0(5))) * (Int2))
            ElseIf ClimbIndex > 2.5R And ClimbIndex < 3R Then
                T0 = Interpolate(2.5R, 0.5R, ClimbIndex, M0(5), M50(5), M0(6), M50(6), Int2)
            ElseIf ClimbIndex = 3.0R Then
                ' Worked example: DragIndex 20 at ClimbIndex 3.0 gives 3.5 + (4.4 - 3.5) * 0.4 =
                ' 3.86.
                T0 = M0(6) + (((M50(6)) - (M0(6))) * (Int2))
            ElseIf ClimbIndex > 3R And ClimbIndex < 3.5R Then
                T0 = Interpolate(3.0R, 0.5R, ClimbIndex, M0(6), M50(6), M0(7), M50(7), Int2)
            ElseIf ClimbIndex = 3.5R Then
                T0 = M0(7) + (((M50(7)) - (M0(7))) * (Int2))
            ElseIf ClimbIndex > 3.5R And ClimbIndex < 4R Then
                T0 = Interpolate(3.5R, 0.5R, ClimbIndex, M0(7), M50(7), M0(8), M50(8), Int2)
            ElseIf ClimbIndex = 4.0R Then
                ' Worked example: DragIndex 20 at ClimbIndex 4.0 gives 4.9 + (6.2 - 4.9) * 0.4 =
                ' 5.42.
                T0 = M0(8) + (((M50(8)) - (M0(8))) * (Int2))
            ElseIf ClimbIndex > 4R And ClimbIndex < 4.5R Then
                ' The corners for this call are M0(8) = 4.9, M50(8) = 6.2, M0(9) = 5.5 and M50(9)
                ' = 7.2. For DragIndex 20 the neighbouring equality branches give 5.42 at climb
                ' index 4.0 and 5.5 + (7.2 - 5.5) * 0.4 = 6.18 at 4.5.
                T0 = Interpolate(4.0R, 0.5R, ClimbIndex, M0(8), M50(8), M0(9), M50(9), Int2)
            ElseIf ClimbIndex = 4.5R Then
                T0 = M0(9) + (((M50(9)) - (M0(9))) * (Int2))
            ElseIf ClimbIndex > 4.5R And ClimbIndex < 5R Then
                T0 = Interpolate(4.5R, 0.5R, ClimbIndex, M0(9), M50(9), M0(10), M50(10), Int2)
            ElseIf ClimbIndex = 5.0R Then
                T0 = M0(10) + (((M50(10)) - (M0(10))) * (Int2))
            ElseIf ClimbIndex > 5.0R And ClimbIndex < 5.5R Then
                T0 = Interpolate(5.0R, 0.5R, ClimbIndex, M0(10), M50(10), M0(11), M50(11), Int2)
            ElseIf ClimbIndex = 5.5R Then
                T0 = M0(11) + (((M50(11)) - (M0(11))) * (Int2))
            ElseIf ClimbIndex > 5.5R And ClimbIndex < 6.0R Then
                T0 = Interpolate(5.5R, 0.5R, ClimbIndex, M0(11), M50(11), M0(12), M50(12), Int2)
            ElseIf ClimbIndex = 6.0R Then
                ' Worked example: DragIndex 20 at ClimbIndex 6.0 gives 7.1 + (10.5 - 7.1) * 0.4 =
                ' 8.46. The gap between the two columns widens with climb index, so the same Int2
                ' adds more time here than it does at a low climb index.
                T0 = M0(12) + (((M50(12)) - (M0(12))) * (Int2))
            ElseIf ClimbIndex > 6.0R And ClimbIndex < 6.5R Then
                T0 = Interpolate(6.0R, 0.5R, ClimbIndex, M0(12), M50(12), M0(13), M50(13), Int2)
            ElseIf ClimbIndex = 6.5R Then
                T0 = M0(13) + (((M50(13)) - (M0(13))) * (Int2))
            ElseIf ClimbIndex > 6.5R And ClimbIndex < 7.0R Then
                T0 = Interpolate(6.5R, 0.5R, ClimbIndex, M0(13), M50(13), M0(14), M50(14), Int2)
            ElseIf ClimbIndex = 7.0R Then
                T0 = M0(14) + (((M50(14)) - (M0(14))) * (Int2))
            ElseIf ClimbIndex > 7.0R And ClimbIndex < 7.5R Then
                T0 = Interpolate(7.0R, 0.5R, ClimbIndex, M0(14), M50(14), M0(15), M50(15), Int2)
            ElseIf ClimbIndex = 7.5R Then
                T0 = M0(15) + (((M50(15)) - (M0(15))) * (Int2))
            ElseIf ClimbIndex > 7.5R And ClimbIndex < 8.0R Then
                T0 = Interpolate(7.5R, 0.5R, ClimbIndex, M0(15), M50(15), M0(16), M50(16), Int2)
            ElseIf ClimbIndex = 8.0R Then
                T0 = M0(16) + (((M50(16)) - (M0(16))) * (Int2))
            ElseIf ClimbIndex > 8.0R And ClimbIndex < 8.5R Then
                T0 = Interpolate(8.0R, 0.5R, ClimbIndex, M0(16), M50(16), M0(17), M50(17), Int2)
            ElseIf ClimbIndex = 8.5R Then
                T0 = M0(17) + (((M50(17)) - (M0(17))) * (Int2))
            ElseIf ClimbIndex > 8.5R And ClimbIndex < 9.0R Then
                T0 = Interpolate(8.5R, 0.5R, ClimbIndex, M0(17), M50(17), M0(18), M50(18), Int2)
            ElseIf ClimbIndex = 9.0R Then
                T0 = M0(18) + (((M50(18)) - (M0(18))) * (Int2))
            ElseIf ClimbIndex > 9.0R And ClimbIndex < 9.5R Then
                T0 = Interpolate(9.0R, 0.5R, ClimbIndex, M0(18), M50(18), M0(19), M50(19), Int2)
            ElseIf ClimbIndex = 9.5R Then
                ' Worked example: DragIndex 20 at ClimbIndex 9.5 gives 11.3 + (19.6 - 11.3) * 0.4
                ' = 14.62. From here M50 stays at 19.6 while M0 keeps rising, so the drag term
                ' shrinks with climb index. At climb index 12 it adds only 5.1 * 0.4 = 2.04.
                T0 = M0(19) + (((M50(19)) - (M0(19))) * (Int2))
            ElseIf ClimbIndex > 9.5R And ClimbIndex < 10.0R Then
                T0 = Interpolate(9.5R, 0.5R, ClimbIndex, M0(19), M50(19), M0(20), M50(20), Int2)
            ElseIf ClimbIndex = 10.0R Then
                T0 = M0(20) + (((M50(20)) - (M0(20))) * (Int2))
            ElseIf ClimbIndex > 10.0R And ClimbIndex < 10.5R Then
                T0 = Interpolate(10.0R, 0.5R, ClimbIndex, M0(20), M50(20), M0(21), M50(21), Int2)
            ElseIf ClimbIndex = 10.5R Then
                T0 = M0(21) + (((M50(21)) - (M0(21))) * (Int2))
            ElseIf ClimbIndex > 10.5R And ClimbIndex < 11.0R Then
                T0 = Interpolate(10.5R, 0.5R, ClimbIndex, M0(21), M50(21), M0(22), M50(22), Int2)
            ElseIf ClimbIndex = 11.0R Then
                ' Worked example: DragIndex 20 at ClimbIndex 11.0 gives 13.1 + (19.6 - 13.1) * 0.4
                ' = 15.7.
                T0 = M0(22) + (((M50(22)) - (M0(22))) * (Int2))
            ElseIf ClimbIndex > 11.0R And ClimbIndex < 11.5R Then
                T0 = Interpolate(11.0R, 0.5R, ClimbIndex, M0(22), M50(22), M0(23), M50(23), Int2)
            ElseIf ClimbIndex = 11.5R Then
                T0 = M0(23) + (((M50(23)) - (M0(23))) * (Int2))
            ElseIf ClimbIndex > 11.5R And ClimbIndex < 12.0R Then
                ' The upper-drag corners here are both 19.6, while the lower-drag corners are 13.8
                ' and 14.5. Only the M0 side of this call therefore varies with climb index.
                T0 = Interpolate(11.5R, 0.5R, ClimbIndex, M0(23), M50(23), M0(24), M50(24), Int2)
            ElseIf ClimbIndex = 12.0R Then
                ' Worked example: DragIndex 20 at ClimbIndex 12 gives 14.5 + (19.6 - 14.5) * 0.4 =
                ' 16.54.
                T0 = M0(24) + (((M50(24)) - (M0(24))) * (Int2))
            End If
        ElseIf DragIndex = 50.0R Then
            ' DragIndex exactly 50 reads column M50 alone. The strict comparisons on either side
            ' keep 50 out of both neighbouring blends.
            If ClimbIndex = 0.0R Then
                T0 = M50(0)
            ElseIf ClimbIndex > 0.0R And ClimbIndex < 0.5R Then
                Int1 = (ClimbIndex - 0.0R) / (0.5R - 0.0R)
                ' Worked example: ClimbIndex 0.3 gives Int1 = 0.6 and T0 = 0 - (0 - 0.7) * 0.6 =
                ' 0.42.
                T0 = M50(0) - (((M50(0)) - (M50(1))) * (Int1))
            ElseIf ClimbIndex = 0.5R Then
                T0 = M50(1)
            ElseIf ClimbIndex > 0.5R And ClimbIndex < 1.0R Then
                ' Worked example: ClimbIndex 0.9 gives Int1 = 0.8 and T0 = 0.7 - (0.7 - 1.3) * 0.8
                ' = 1.18.
                Int1 = (ClimbIndex - 0.5R) / (1.0R - 0.5R)
                T0 = M50(1) - (((M50(1)) - (M50(2))) * (Int1))
            ElseIf ClimbIndex = 1.0R Then
                T0 = M50(2)
            ElseIf ClimbIndex > 1.0R And ClimbIndex < 1.5R Then
                Int1 = (ClimbIndex - 1.0R) / (1.5R - 1.0R)
                T0 = M50(2) - (((M50(2)) - (M50(3))) * (Int1))
            ElseIf ClimbIndex = 1.5R Then
                T0 = M50(3)
            ElseIf ClimbIndex > 1.5R And ClimbIndex < 2.0R Then
                Int1 = (ClimbIndex - 1.5R) / (2.0R - 1.5R)
                T0 = M50(3) - (((M50(3)) - (M50(4))) * (Int1))
            ElseIf ClimbIndex = 2.0R Then
                T0 = M50(4)
            ElseIf ClimbIndex > 2.0R And ClimbIndex < 2.5R Then
                ' Worked example: ClimbIndex 2.4 gives Int1 = 0.8 and T0 = 2.7 - (2.7 - 3.5) * 0.8
                ' = 3.34.
                Int1 = (ClimbIndex - 2.0R) / (2.5R - 2.0R)
                T0 = M50(4) - (((M50(4)) - (M50(5))) * (Int1))
            ElseIf ClimbIndex = 2.5R Then
                T0 = M50(5)
            ElseIf ClimbIndex > 2.5R And ClimbIndex < 3.0R Then
                Int1 = (ClimbIndex - 2.5R) / (3.0R - 2.5R)
                T0 = M50(5) - (((M50(5)) - (M50(6))) * (Int1))
            ElseIf ClimbIndex = 3.0R Then
                T0 = M50(6)
            ElseIf ClimbIndex > 3.0R And ClimbIndex < 3.5R Then
                Int1 = (ClimbIndex - 3.0R) / (3.5R - 3.0R)
                T0 = M50(6) - (((M50(6)) - (M50(7))) * (Int1))
            ElseIf ClimbIndex = 3.5R Then
                T0 = M50(7)
            ElseIf ClimbIndex > 3.5R And ClimbIndex < 4.0R Then
                Int1 = (ClimbIndex - 3.5R) / (4.0R - 3.5R)
                T0 = M50(7) - (((M50(7)) - (M50(8))) * (Int1))
            ElseIf ClimbIndex = 4.0R Then
                T0 = M50(8)
            ElseIf ClimbIndex > 4.0R And ClimbIndex < 4.5R Then
                Int1 = (ClimbIndex - 4.0R) / (4.5R - 4.0R)
                T0 = M50(8) - (((M50(8)) - (M50(9))) * (Int1))
            ElseIf ClimbIndex = 4.5R Then
                T0 = M50(9)
            ElseIf ClimbIndex > 4.5R And ClimbIndex < 5.0R Then
                ' Worked example: ClimbIndex 4.6 gives Int1 = 0.2 and T0 = 7.2 - (7.2 - 8.2) * 0.2
                ' = 7.4.
                Int1 = (ClimbIndex - 4.5R) / (5.0R - 4.5R)
                T0 = M50(9) - (((M50(9)) - (M50(10))) * (Int1))
            ElseIf ClimbIndex = 5.0R Then
                T0 = M50(10)
            ElseIf ClimbIndex > 5.0R And ClimbIndex < 5.5R Then
                Int1 = (ClimbIndex - 5.0R) / (5.5R - 5.0R)
                T0 = M50(10) - (((M50(10)) - (M50(11))) * (Int1))
            ElseIf ClimbIndex = 5.5R Then
                T0 = M50(11)
            ElseIf ClimbIndex > 5.5R And ClimbIndex < 6.0R Then
                Int1 = (ClimbIndex - 5.5R) / (6.0R - 5.5R)
                T0 = M50(11) - (((M50(11)) - (M50(12))) * (Int1))
            ElseIf ClimbIndex = 6.0R Then
                T0 = M50(12)
            ElseIf ClimbIndex > 6.0R And ClimbIndex < 6.5R Then
                ' Worked example: ClimbIndex 6.2 gives Int1 = 0.4 and T0 = 10.5 - (10.5 - 11.8) *
                ' 0.4 = 11.02.
                Int1 = (ClimbIndex - 6.0R) / (6.5R - 6.0R)
                T0 = M50(12) - (((M50(12)) - (M50(13))) * (Int1))
            ElseIf ClimbIndex = 6.5R Then
                T0 = M50(13)
            ElseIf ClimbIndex > 6.5R And ClimbIndex < 7.0R Then
                Int1 = (ClimbIndex - 6.5R) / (7.0R - 6.5R)
                T0 = M50(13) - (((M50(13)) - (M50(14))) * (Int1))
            ElseIf ClimbIndex = 7.0R Then
                T0 = M50(14)
            ElseIf ClimbIndex > 7.0R And ClimbIndex < 7.5R Then
                Int1 = (ClimbIndex - 7.0R) / (7.5R - 7.0R)
                T0 = M50(14) - (((M50(14)) - (M50(15))) * (Int1))
            ElseIf ClimbIndex = 7.5R Then
                T0 = M50(15)
            ElseIf ClimbIndex > 7.5R And ClimbIndex < 8.0R Then
                ' Worked example: ClimbIndex 7.9 gives Int1 = 0.8 and T0 = 14.4 - (14.4 - 15.7) *
                ' 0.8 = 15.44.
                Int1 = (ClimbIndex - 7.5R) / (8.0R - 7.5R)
                T0 = M50(15) - (((M50(15)) - (M50(16))) * (Int1))
            ElseIf ClimbIndex = 8.0R Then
                T0 = M50(16)
            ElseIf ClimbIndex > 8.0R And ClimbIndex < 8.5R Then
                Int1 = (ClimbIndex - 8.0R) / (8.5R - 8.0R)
                T0 = M50(16) - (((M50(16)) - (M50(17))) * (Int1))
            ElseIf ClimbIndex = 8.5R Then
                T0 = M50(17)
            ElseIf ClimbIndex > 8.5R And ClimbIndex < 9.0R Then
                Int1 = (ClimbIndex - 8.5R) / (9.0R - 8.5R)
                T0 = M50(17) - (((M50(17)) - (M50(18))) * (Int1))
            ElseIf ClimbIndex = 9.0R Then
                T0 = M50(18)
            ElseIf ClimbIndex > 9.0R And ClimbIndex < 9.5R Then
                Int1 = (ClimbIndex - 9.0R) / (9.5R - 9.0R)
                ' Worked example: ClimbIndex 9.2 gives Int1 = 0.4 and T0 = 18.3 - (18.3 - 19.6) *
                ' 0.4 = 18.82.
                T0 = M50(18) - (((M50(18)) - (M50(19))) * (Int1))
            ElseIf ClimbIndex = 9.5R Then
                T0 = M50(19)
            ElseIf ClimbIndex > 9.5R And ClimbIndex < 10.0R Then
                Int1 = (ClimbIndex - 9.5R) / (10.0R - 9.5R)
                ' From here on entries 19 to 24 are all 19.6, so M50(19) - M50(20) is 0 and Int1
                ' has no effect. Every climb index from 9.5 to 12 returns 19.6 at this drag.
                T0 = M50(19) - (((M50(19)) - (M50(20))) * (Int1))
            ElseIf ClimbIndex = 10.0R Then
                T0 = M50(20)
            ElseIf ClimbIndex > 10.0R And ClimbIndex < 10.5R Then
                Int1 = (ClimbIndex - 10.0R) / (10.5R - 10.0R)
                T0 = M50(20) - (((M50(20)) - (M50(21))) * (Int1))
            ElseIf ClimbIndex = 10.5R Then
                T0 = M50(21)
            ElseIf ClimbIndex > 10.5R And ClimbIndex < 11.0R Then
                Int1 = (ClimbIndex - 10.5R) / (11.0R - 10.5R)
                T0 = M50(21) - (((M50(21)) - (M50(22))) * (Int1))
            ElseIf ClimbIndex = 11.0R Then
                T0 = M50(22)
            ElseIf ClimbIndex > 11.0R And ClimbIndex < 11.5R Then
                Int1 = (ClimbIndex - 11.0R) / (11.5R - 11.0R)
                T0 = M50(22) - (((M50(22)) - (M50(23))) * (Int1))
            ElseIf ClimbIndex = 11.5R Then
                T0 = M50(23)
            ElseIf ClimbIndex > 11.5R And ClimbIndex < 12.0R Then
                Int1 = (ClimbIndex - 11.5R) / (12.0R - 11.5R)
                T0 = M50(23) - (((M50(23)) - (M50(24))) * (Int1))
            ElseIf ClimbIndex = 12.0R Then
                T0 = M50(24)
            End If

        ElseIf DragIndex > 50.0R And DragIndex < 100.0R Then
            ' DragIndex strictly between 50 and 100 blends M50 and M100. Worked example: DragIndex
            ' 75 gives Int2 = 25 / 50 = 0.5.
            Int2 = (DragIndex - 50.0R) / (100.0R - 50.0R)

            ' Int2 again lies strictly between 0 and 1. DragIndex 60 gives Int2 = 10 / 50 = 0.2,
            ' so the blends below take one fifth of the step from M50 toward M100.
            If ClimbIndex = 0.0R Then
                T0 = M50(0)
            ElseIf ClimbIndex > 0.0R And ClimbIndex < 0.5R Then
                T0 = Interpolate(0.0R, 0.5R, ClimbIndex, M50(0), M100(0), M50(1), M100(1), Int2)
            ElseIf ClimbIndex = 0.5R Then
                ' Worked example: DragIndex 75 at ClimbIndex 0.5 gives 0.7 + (0.8 - 0.7) * 0.5 =
                ' 0.75.
                T0 = M50(1) + (((M100(1)) - (M50(1))) * (Int2))
            ElseIf ClimbIndex > 0.5R And ClimbIndex < 1.0R Then
                T0 = Interpolate(0.5R, 0.5R, ClimbIndex, M50(1), M100(1), M50(2), M100(2), Int2)
            ElseIf ClimbIndex = 1.0R Then
                T0 = M50(2) + (((M100(2)) - (M50(2))) * (Int2))
            ElseIf ClimbIndex > 1.0R And ClimbIndex < 1.5R Then
                T0 = Interpolate(1.0R, 0.5R, ClimbIndex, M50(2), M100(2), M50(3), M100(3), Int2)
            ElseIf ClimbIndex = 1.5R Then
                T0 = M50(3) + (((M100(3)) - (M50(3))) * (Int2))
            ElseIf ClimbIndex > 1.5R And ClimbIndex < 2R Then
                T0 = Interpolate(1.5R, 0.5R, ClimbIndex, M50(3), M100(3), M50(4), M100(4), Int2)
            ElseIf ClimbIndex = 2.0R Then
                ' Worked example: DragIndex 75 at ClimbIndex 2.0 gives 2.7 + (3.2 - 2.7) * 0.5 =
                ' 2.95.
                T0 = M50(4) + (((M100(4)) - (M50(4))) * (Int2))
            ElseIf ClimbIndex > 2R And ClimbIndex < 2.5R Then
                T0 = Interpolate(2.0R, 0.5R, ClimbIndex, M50(4), M100(4), M50(5), M100(5), Int2)
            ElseIf ClimbIndex = 2.5R Then
                T0 = M50(5) + (((M100(5)) - (M50(5))) * (Int2))
            ElseIf ClimbIndex > 2.5R And ClimbIndex < 3R Then
                T0 = Interpolate(2.5R, 0.5R, ClimbIndex, M50(5), M100(5), M50(6), M100(6), Int2)
            ElseIf ClimbIndex = 3.0R Then
                ' Worked example: DragIndex 75 at ClimbIndex 3.0 gives 4.4 + (5.2 - 4.4) * 0.5 =
                ' 4.8.
                T0 = M50(6) + (((M100(6)) - (M50(6))) * (Int2))
            ElseIf ClimbIndex > 3R And ClimbIndex < 3.5R Then
                T0 = Interpolate(3.0R, 0.5R, ClimbIndex, M50(6), M100(6), M50(7), M100(7), Int2)
            ElseIf ClimbIndex = 3.5R Then
                T0 = M50(7) + (((M100(7)) - (M50(7))) * (Int2))
            ElseIf ClimbIndex > 3.5R And ClimbIndex < 4R Then
                T0 = Interpolate(3.5R, 0.5R, ClimbIndex, M50(7), M100(7), M50(8), M100(8), Int2)
            ElseIf ClimbIndex = 4.0R Then
                T0 = M50(8) + (((M100(8)) - (M50(8))) * (Int2))
            ElseIf ClimbIndex > 4R And ClimbIndex < 4.5R Then
                T0 = Interpolate(4.0R, 0.5R, ClimbIndex, M50(8), M100(8), M50(9), M100(9), Int2)
            ElseIf ClimbIndex = 4.5R Then
                T0 = M50(9) + (((M100(9)) - (M50(9))) * (Int2))
            ElseIf ClimbIndex > 4.5R And ClimbIndex < 5R Then
                T0 = Interpolate(4.5R, 0.5R, ClimbIndex, M50(9), M100(9), M50(10), M100(10), Int2)
            ElseIf ClimbIndex = 5.0R Then
                ' Worked example: DragIndex 75 at ClimbIndex 5.0 gives 8.2 + (10.4 - 8.2) * 0.5 =
                ' 9.3.
                T0 = M50(10) + (((M100(10)) - (M50(10))) * (Int2))
            ElseIf ClimbIndex > 5.0R And ClimbIndex < 5.5R Then
                T0 = Interpolate(5.0R, 0.5R, ClimbIndex, M50(10), M100(10), M50(11), M100(11), Int2)
            ElseIf ClimbIndex = 5.5R Then
                T0 = M50(11) + (((M100(11)) - (M50(11))) * (Int2))
            ElseIf ClimbIndex > 5.5R And ClimbIndex < 6.0R Then
                T0 = Interpolate(5.5R, 0.5R, ClimbIndex, M50(11), M100(11), M50(12), M100(12), Int2)
            ElseIf ClimbIndex = 6.0R Then
                T0 = M50(12) + (((M100(12)) - (M50(12))) * (Int2))
            ElseIf ClimbIndex > 6.0R And ClimbIndex < 6.5R Then
                T0 = Interpolate(6.0R, 0.5R, ClimbIndex, M50(12), M100(12), M50(13), M100(13), Int2)
            ElseIf ClimbIndex = 6.5R Then
                T0 = M50(13) + (((M100(13)) - (M50(13))) * (Int2))
            ElseIf ClimbIndex > 6.5R And ClimbIndex < 7.0R Then
                T0 = Interpolate(6.5R, 0.5R, ClimbIndex, M50(13), M100(13), M50(14), M100(14), Int2)
            ElseIf ClimbIndex = 7.0R Then
                ' Worked example: DragIndex 75 at ClimbIndex 7.0 gives 13.1 + (18.8 - 13.1) * 0.5
                ' = 15.95. M100 has just reached its flat value, but M50 is still rising, so the
                ' result keeps changing with climb index until 9.5.
                T0 = M50(14) + (((M100(14)) - (M50(14))) * (Int2))
            ElseIf ClimbIndex > 7.0R And ClimbIndex < 7.5R Then
                T0 = Interpolate(7.0R, 0.5R, ClimbIndex, M50(14), M100(14), M50(15), M100(15), Int2)
            ElseIf ClimbIndex = 7.5R Then
                T0 = M50(15) + (((M100(15)) - (M50(15))) * (Int2))
            ElseIf ClimbIndex > 7.5R And ClimbIndex < 8.0R Then
                T0 = Interpolate(7.5R, 0.5R, ClimbIndex, M50(15), M100(15), M50(16), M100(16), Int2)
            ElseIf ClimbIndex = 8.0R Then
                T0 = M50(16) + (((M100(16)) - (M50(16))) * (Int2))
            ElseIf ClimbIndex > 8.0R And ClimbIndex < 8.5R Then
                T0 = Interpolate(8.0R, 0.5R, ClimbIndex, M50(16), M100(16), M50(17), M100(17), Int2)
            ElseIf ClimbIndex = 8.5R Then
                T0 = M50(17) + (((M100(17)) - (M50(17))) * (Int2))
            ElseIf ClimbIndex > 8.5R And ClimbIndex < 9.0R Then
                T0 = Interpolate(8.5R, 0.5R, ClimbIndex, M50(17), M100(17), M50(18), M100(18), Int2)
            ElseIf ClimbIndex = 9.0R Then
                ' Worked example: DragIndex 75 at ClimbIndex 9.0 gives 18.3 + (18.8 - 18.3) * 0.5
                ' = 18.55. Up to 9.0, M100 is above M50 and the result grows with DragIndex. At
                ' 9.5, M50 holds 19.6 against 18.8, so from there on the result falls as DragIndex
                ' grows.
                T0 = M50(18) + (((M100(18)) - (M50(18))) * (Int2))
            ElseIf ClimbIndex > 9.0R And ClimbIndex < 9.5R Then
                T0 = Interpolate(9.0R, 0.5R, ClimbIndex, M50(18), M100(18), M50(19), M100(19), Int2)
            ElseIf ClimbIndex = 9.5R Then
                ' From climb index 9.5 on, both columns are flat, at 19.6 and 18.8. Every
                ' remaining branch in this segment therefore yields 19.6 - 0.8 * Int2 whatever the
                ' climb index; DragIndex 75 gives 19.2.
                T0 = M50(19) + (((M100(19)) - (M50(19))) * (Int2))
            ElseIf ClimbIndex > 9.5R And ClimbIndex < 10.0R Then
                T0 = Interpolate(9.5R, 0.5R, ClimbIndex, M50(19), M100(19), M50(20), M100(20), Int2)
            ElseIf ClimbIndex = 10.0R Then
                T0 = M50(20) + (((M100(20)) - (M50(20))) * (Int2))
            ElseIf ClimbIndex > 10.0R And ClimbIndex < 10.5R Then
                T0 = Interpolate(10.0R, 0.5R, ClimbIndex, M50(20), M100(20), M50(21), M100(21), Int2)
            ElseIf ClimbIndex = 10.5R Then
                T0 = M50(21) + (((M100(21)) - (M50(21))) * (Int2))
            ElseIf ClimbIndex > 10.5R And ClimbIndex < 11.0R Then
                T0 = Interpolate(10.5R, 0.5R, ClimbIndex, M50(21), M100(21), M50(22), M100(22), Int2)
            ElseIf ClimbIndex = 11.0R Then
                T0 = M50(22) + (((M100(22)) - (M50(22))) * (Int2))
            ElseIf ClimbIndex > 11.0R And ClimbIndex < 11.5R Then
                T0 = Interpolate(11.0R, 0.5R, ClimbIndex, M50(22), M100(22), M50(23), M100(23), Int2)
            ElseIf ClimbIndex = 11.5R Then
                T0 = M50(23) + (((M100(23)) - (M50(23))) * (Int2))
            ElseIf ClimbIndex > 11.5R And ClimbIndex < 12.0R Then
                T0 = Interpolate(11.5R, 0.5R, ClimbIndex, M50(23), M100(23), M50(24), M100(24), Int2)
            ElseIf ClimbIndex = 12.0R Then
                T0 = M50(24) + (((M100(24)) - (M50(24))) * (Int2))
            End If
        ElseIf DragIndex = 100.0R Then
            ' DragIndex exactly 100 reads column M100 alone.
            If ClimbIndex = 0.0R Then
                T0 = M100(0)
            ElseIf ClimbIndex > 0.0R And ClimbIndex < 0.5R Then
                ' Worked example: ClimbIndex 0.25 gives Int1 = 0.5 and T0 = 0 - (0 - 0.8) * 0.5 =
                ' 0.4.
                Int1 = (ClimbIndex - 0.0R) / (0.5R - 0.0R)
                T0 = M100(0) - (((M100(0)) - (M100(1))) * (Int1))
            ElseIf ClimbIndex = 0.5R Then
                T0 = M100(1)
            ElseIf ClimbIndex > 0.5R And ClimbIndex < 1.0R Then
                ' Worked example: ClimbIndex 0.7 gives Int1 = 0.4 and T0 = 0.8 - (0.8 - 1.5) * 0.4
                ' = 1.08.
                Int1 = (ClimbIndex - 0.5R) / (1.0R - 0.5R)
                T0 = M100(1) - (((M100(1)) - (M100(2))) * (Int1))
            ElseIf ClimbIndex = 1.0R Then
                T0 = M100(2)
            ElseIf ClimbIndex > 1.0R And ClimbIndex < 1.5R Then
                Int1 = (ClimbIndex - 1.0R) / (1.5R - 1.0R)
                T0 = M100(2) - (((M100(2)) - (M100(3))) * (Int1))
            ElseIf ClimbIndex = 1.5R Then
                T0 = M100(3)
            ElseIf ClimbIndex > 1.5R And ClimbIndex < 2.0R Then
                Int1 = (ClimbIndex - 1.5R) / (2.0R - 1.5R)
                T0 = M100(3) - (((M100(3)) - (M100(4))) * (Int1))
            ElseIf ClimbIndex = 2.0R Then
                T0 = M100(4)
            ElseIf ClimbIndex > 2.0R And ClimbIndex < 2.5R Then
                Int1 = (ClimbIndex - 2.0R) / (2.5R - 2.0R)
                T0 = M100(4) - (((M100(4)) - (M100(5))) * (Int1))
            ElseIf ClimbIndex = 2.5R Then
                T0 = M100(5)
            ElseIf ClimbIndex > 2.5R And ClimbIndex < 3.0R Then
                Int1 = (ClimbIndex - 2.5R) / (3.0R - 2.5R)
                T0 = M100(5) - (((M100(5)) - (M100(6))) * (Int1))
            ElseIf ClimbIndex = 3.0R Then
                T0 = M100(6)
            ElseIf ClimbIndex > 3.0R And ClimbIndex < 3.5R Then
                Int1 = (ClimbIndex - 3.0R) / (3.5R - 3.0R)
                T0 = M100(6) - (((M100(6)) - (M100(7))) * (Int1))
            ElseIf ClimbIndex = 3.5R Then
                T0 = M100(7)
            ElseIf ClimbIndex > 3.5R And ClimbIndex < 4.0R Then
                Int1 = (ClimbIndex - 3.5R) / (4.0R - 3.5R)
                ' Worked example: ClimbIndex 3.8 gives Int1 = 0.3 / 0.5 = 0.6 and T0 = 6.3 - (6.3
                ' - 7.5) * 0.6 = 7.02.
                T0 = M100(7) - (((M100(7)) - (M100(8))) * (Int1))
            ElseIf ClimbIndex = 4.0R Then
                T0 = M100(8)
            ElseIf ClimbIndex > 4.0R And ClimbIndex < 4.5R Then
                Int1 = (ClimbIndex - 4.0R) / (4.5R - 4.0R)
                T0 = M100(8) - (((M100(8)) - (M100(9))) * (Int1))
            ElseIf ClimbIndex = 4.5R Then
                T0 = M100(9)
            ElseIf ClimbIndex > 4.5R And ClimbIndex < 5.0R Then
                Int1 = (ClimbIndex - 4.5R) / (5.0R - 4.5R)
                ' Worked example: ClimbIndex 4.7 gives Int1 = 0.4 and T0 = 8.9 - (8.9 - 10.4) *
                ' 0.4 = 9.5.
                T0 = M100(9) - (((M100(9)) - (M100(10))) * (Int1))
            ElseIf ClimbIndex = 5.0R Then
                T0 = M100(10)
            ElseIf ClimbIndex > 5.0R And ClimbIndex < 5.5R Then
                Int1 = (ClimbIndex - 5.0R) / (5.5R - 5.0R)
                T0 = M100(10) - (((M100(10)) - (M100(11))) * (Int1))
            ElseIf ClimbIndex = 5.5R Then
                T0 = M100(11)
            ElseIf ClimbIndex > 5.5R And ClimbIndex < 6.0R Then
                Int1 = (ClimbIndex - 5.5R) / (6.0R - 5.5R)
                T0 = M100(11) - (((M100(11)) - (M100(12))) * (Int1))
            ElseIf ClimbIndex = 6.0R Then
                T0 = M100(12)
            ElseIf ClimbIndex > 6.0R And ClimbIndex < 6.5R Then
                Int1 = (ClimbIndex - 6.0R) / (6.5R - 6.0R)
                ' Worked example: ClimbIndex 6.3 gives Int1 = 0.6 and T0 = 13.8 - (13.8 - 16.0) *
                ' 0.6 = 15.12.
                T0 = M100(12) - (((M100(12)) - (M100(13))) * (Int1))
            ElseIf ClimbIndex = 6.5R Then
                T0 = M100(13)
            ElseIf ClimbIndex > 6.5R And ClimbIndex < 7.0R Then
                Int1 = (ClimbIndex - 6.5R) / (7.0R - 6.5R)
                ' Worked example: ClimbIndex 6.9 gives Int1 = 0.8 and T0 = 16.0 - (16.0 - 18.8) *
                ' 0.8 = 18.24. This is the last rising half-step of M100.
                T0 = M100(13) - (((M100(13)) - (M100(14))) * (Int1))
            ElseIf ClimbIndex = 7.0R Then
                T0 = M100(14)
            ElseIf ClimbIndex > 7.0R And ClimbIndex < 7.5R Then
                Int1 = (ClimbIndex - 7.0R) / (7.5R - 7.0R)
                ' Entries 14 to 24 of M100 are all 18.8, so from climb index 7.0 upward this
                ' branch and the ones after it return 18.8.
                T0 = M100(14) - (((M100(14)) - (M100(15))) * (Int1))
            ElseIf ClimbIndex = 7.5R Then
                T0 = M100(15)
            ElseIf ClimbIndex > 7.5R And ClimbIndex < 8.0R Then
                Int1 = (ClimbIndex - 7.5R) / (8.0R - 7.5R)
                T0 = M100(15) - (((M100(15)) - (M100(16))) * (Int1))
            ElseIf ClimbIndex = 8.0R Then
                T0 = M100(16)
            ElseIf ClimbIndex > 8.0R And ClimbIndex < 8.5R Then
                Int1 = (ClimbIndex - 8.0R) / (8.5R - 8.0R)
                T0 = M100(16) - (((M100(16)) - (M100(17))) * (Int1))
            ElseIf ClimbIndex = 8.5R Then
                T0 = M100(17)
            ElseIf ClimbIndex > 8.5R And ClimbIndex < 9.0R Then
                Int1 = (ClimbIndex - 8.5R) / (9.0R - 8.5R)
                T0 = M100(17) - (((M100(17)) - (M100(18))) * (Int1))
            ElseIf ClimbIndex = 9.0R Then
                T0 = M100(18)
            ElseIf ClimbIndex > 9.0R And ClimbIndex < 9.5R Then
                Int1 = (ClimbIndex - 9.0R) / (9.5R - 9.0R)
                T0 = M100(18) - (((M100(18)) - (M100(19))) * (Int1))
            ElseIf ClimbIndex = 9.5R Then
                T0 = M100(19)
            ElseIf ClimbIndex > 9.5R And ClimbIndex < 10.0R Then
                Int1 = (ClimbIndex - 9.5R) / (10.0R - 9.5R)
                T0 = M100(19) - (((M100(19)) - (M100(20))) * (Int1))
            ElseIf ClimbIndex = 10.0R Then
                T0 = M100(20)
            ElseIf ClimbIndex > 10.0R And ClimbIndex < 10.5R Then
                Int1 = (ClimbIndex - 10.0R) / (10.5R - 10.0R)
                T0 = M100(20) - (((M100(20)) - (M100(21))) * (Int1))
            ElseIf ClimbIndex = 10.5R Then
                T0 = M100(21)
            ElseIf ClimbIndex > 10.5R And ClimbIndex < 11.0R Then
                Int1 = (ClimbIndex - 10.5R) / (11.0R - 10.5R)
                T0 = M100(21) - (((M100(21)) - (M100(22))) * (Int1))
            ElseIf ClimbIndex = 11.0R Then
                T0 = M100(22)
            ElseIf ClimbIndex > 11.0R And ClimbIndex < 11.5R Then
                Int1 = (ClimbIndex - 11.0R) / (11.5R - 11.0R)
                T0 = M100(22) - (((M100(22)) - (M100(23))) * (Int1))
            ElseIf ClimbIndex = 11.5R Then
                T0 = M100(23)
            ElseIf ClimbIndex > 11.5R And ClimbIndex < 12.0R Then
                Int1 = (ClimbIndex - 11.5R) / (12.0R - 11.5R)
                T0 = M100(23) - (((M100(23)) - (M100(24))) * (Int1))
            ElseIf ClimbIndex = 12.0R Then
                ' ClimbIndex 12 at DragIndex 100 returns 18.8. That is below the 19.6 that
                ' DragIndex 50 returns at the same climb index.
                T0 = M100(24)
            End If

        ElseIf DragIndex > 100.0R And DragIndex < 150.0R Then
            ' DragIndex strictly between 100 and 150 blends M100 and M150. Worked example:
            ' DragIndex 120 gives Int2 = 20 / 50 = 0.4.
            Int2 = (DragIndex - 100.0R) / (150.0R - 100.0R)

            ' DragIndex 130 gives Int2 = 30 / 50 = 0.6 here. The exact-100 and exact-150 branches
            ' keep Int2 off 0 and 1.
            If ClimbIndex = 0.0R Then
                T0 = M100(0)
            ElseIf ClimbIndex > 0.0R And ClimbIndex < 0.5R Then
                ' The corners passed are M100(0), M150(0), M100(1) and M150(1), which hold 0, 0,
                ' 0.8 and 0.9. In each pair the lower-drag column comes first, which matches Int2
                ' being measured up from the lower drag column.
                T0 = Interpolate(0.0R, 0.5R, ClimbIndex, M100(0), M150(0), M100(1), M150(1), Int2)
            ElseIf ClimbIndex = 0.5R Then
                ' Worked example: DragIndex 120 at ClimbIndex 0.5 gives 0.8 + (0.9 - 0.8) * 0.4 =
                ' 0.84.
                T0 = M100(1) + (((M150(1)) - (M100(1))) * (Int2))
            ElseIf ClimbIndex > 0.5R And ClimbIndex < 1.0R Then
                T0 = Interpolate(0.5R, 0.5R, ClimbIndex, M100(1), M150(1), M100(2), M150(2), Int2)
            ElseIf ClimbIndex = 1.0R Then
                T0 = M100(2) + (((M150(2)) - (M100(2))) * (Int2))
            ElseIf ClimbIndex > 1.0R And ClimbIndex < 1.5R Then
                T0 = Interpolate(1.0R, 0.5R, ClimbIndex, M100(2), M150(2), M100(3), M150(3), Int2)
            ElseIf ClimbIndex = 1.5R Then
                T0 = M100(3) + (((M150(3)) - (M100(3))) * (Int2))
            ElseIf ClimbIndex > 1.5R And ClimbIndex < 2R Then
                T0 = Interpolate(1.5R, 0.5R, ClimbIndex, M100(3), M150(3), M100(4), M150(4), Int2)
            ElseIf ClimbIndex = 2.0R Then
                T0 = M100(4) + (((M150(4)) - (M100(4))) * (Int2))
            ElseIf ClimbIndex > 2R And ClimbIndex < 2.5R Then
                T0 = Interpolate(2.0R, 0.5R, ClimbIndex, M100(4), M150(4), M100(5), M150(5), Int2)
            ElseIf ClimbIndex = 2.5R Then
                T0 = M100(5) + (((M150(5)) - (M100(5))) * (Int2))
            ElseIf ClimbIndex > 2.5R And ClimbIndex < 3R Then
                T0 = Interpolate(2.5R, 0.5R, ClimbIndex, M100(5), M150(5), M100(6), M150(6), Int2)
            ElseIf ClimbIndex = 3.0R Then
                ' Worked example: DragIndex 120 at ClimbIndex 3.0 gives 5.2 + (6.1 - 5.2) * 0.4 =
                ' 5.56.
                T0 = M100(6) + (((M150(6)) - (M100(6))) * (Int2))
            ElseIf ClimbIndex > 3R And ClimbIndex < 3.5R Then
                T0 = Interpolate(3.0R, 0.5R, ClimbIndex, M100(6), M150(6), M100(7), M150(7), Int2)
            ElseIf ClimbIndex = 3.5R Then
                T0 = M100(7) + (((M150(7)) - (M100(7))) * (Int2))
            ElseIf ClimbIndex > 3.5R And ClimbIndex < 4R Then
                T0 = Interpolate(3.5R, 0.5R, ClimbIndex, M100(7), M150(7), M100(8), M150(8), Int2)
            ElseIf ClimbIndex = 4.0R Then
                T0 = M100(8) + (((M150(8)) - (M100(8))) * (Int2))
            ElseIf ClimbIndex > 4R And ClimbIndex < 4.5R Then
                T0 = Interpolate(4.0R, 0.5R, ClimbIndex, M100(8), M150(8), M100(9), M150(9), Int2)
            ElseIf ClimbIndex = 4.5R Then
                T0 = M100(9) + (((M150(9)) - (M100(9))) * (Int2))
            ElseIf ClimbIndex > 4.5R And ClimbIndex < 5R Then
                T0 = Interpolate(4.5R, 0.5R, ClimbIndex, M100(9), M150(9), M100(10), M150(10), Int2)
            ElseIf ClimbIndex = 5.0R Then
                ' Worked example: DragIndex 120 at ClimbIndex 5.0 gives 10.4 + (13.7 - 10.4) * 0.4
                ' = 11.72.
                T0 = M100(10) + (((M150(10)) - (M100(10))) * (Int2))
            ElseIf ClimbIndex > 5.0R And ClimbIndex < 5.5R Then
                T0 = Interpolate(5.0R, 0.5R, ClimbIndex, M100(10), M150(10), M100(11), M150(11), Int2)
            ElseIf ClimbIndex = 5.5R Then
                T0 = M100(11) + (((M150(11)) - (M100(11))) * (Int2))
            ElseIf ClimbIndex > 5.5R And ClimbIndex < 6.0R Then
                T0 = Interpolate(5.5R, 0.5R, ClimbIndex, M100(11), M150(11), M100(12), M150(12), Int2)
            ElseIf ClimbIndex = 6.0R Then
                ' Worked example: DragIndex 120 at ClimbIndex 6.0 gives 13.8 + (18.6 - 13.8) * 0.4
                ' = 15.72. M150 is already flat here while M100 is still rising. The drag term is
                ' therefore 4.8 * Int2 at 6.0, shrinks to 2.6 * Int2 at 6.5 and becomes -0.2 *
                ' Int2 at 7.0.
                T0 = M100(12) + (((M150(12)) - (M100(12))) * (Int2))
            ElseIf ClimbIndex > 6.0R And ClimbIndex < 6.5R Then
                T0 = Interpolate(6.0R, 0.5R, ClimbIndex, M100(12), M150(12), M100(13), M150(13), Int2)
            ElseIf ClimbIndex = 6.5R Then
                T0 = M100(13) + (((M150(13)) - (M100(13))) * (Int2))
            ElseIf ClimbIndex > 6.5R And ClimbIndex < 7.0R Then
                T0 = Interpolate(6.5R, 0.5R, ClimbIndex, M100(13), M150(13), M100(14), M150(14), Int2)
            ElseIf ClimbIndex = 7.0R Then
                ' From climb index 7.0 on, both columns are flat, at 18.8 and 18.6. The rest of
                ' this segment therefore yields 18.8 - 0.2 * Int2; DragIndex 120 gives 18.72.
                T0 = M100(14) + (((M150(14)) - (M100(14))) * (Int2))
            ElseIf ClimbIndex > 7.0R And ClimbIndex < 7.5R Then
                T0 = Interpolate(7.0R, 0.5R, ClimbIndex, M100(14), M150(14), M100(15), M150(15), Int2)
            ElseIf ClimbIndex = 7.5R Then
                T0 = M100(15) + (((M150(15)) - (M100(15))) * (Int2))
            ElseIf ClimbIndex > 7.5R And ClimbIndex < 8.0R Then
                T0 = Interpolate(7.5R, 0.5R, ClimbIndex, M100(15), M150(15), M100(16), M150(16), Int2)
            ElseIf ClimbIndex = 8.0R Then
                T0 = M100(16) + (((M150(16)) - (M100(16))) * (Int2))
            ElseIf ClimbIndex > 8.0R And ClimbIndex < 8.5R Then
                T0 = Interpolate(8.0R, 0.5R, ClimbIndex, M100(16), M150(16), M100(17), M150(17), Int2)
            ElseIf ClimbIndex = 8.5R Then
                T0 = M100(17) + (((M150(17)) - (M100(17))) * (Int2))
            ElseIf ClimbIndex > 8.5R And ClimbIndex < 9.0R Then
                T0 = Interpolate(8.5R, 0.5R, ClimbIndex, M100(17), M150(17), M100(18), M150(18), Int2)
            ElseIf ClimbIndex = 9.0R Then
                T0 = M100(18) + (((M150(18)) - (M100(18))) * (Int2))
            ElseIf ClimbIndex > 9.0R And ClimbIndex < 9.5R Then
                T0 = Interpolate(9.0R, 0.5R, ClimbIndex, M100(18), M150(18), M100(19), M150(19), Int2)
            ElseIf ClimbIndex = 9.5R Then
                T0 = M100(19) + (((M150(19)) - (M100(19))) * (Int2))
            ElseIf ClimbIndex > 9.5R And ClimbIndex < 10.0R Then
                T0 = Interpolate(9.5R, 0.5R, ClimbIndex, M100(19), M150(19), M100(20), M150(20), Int2)
            ElseIf ClimbIndex = 10.0R Then
                T0 = M100(20) + (((M150(20)) - (M100(20))) * (Int2))
            ElseIf ClimbIndex > 10.0R And ClimbIndex < 10.5R Then
                T0 = Interpolate(10.0R, 0.5R, ClimbIndex, M100(20), M150(20), M100(21), M150(21), Int2)
            ElseIf ClimbIndex = 10.5R Then
                T0 = M100(21) + (((M150(21)) - (M100(21))) * (Int2))
            ElseIf ClimbIndex > 10.5R And ClimbIndex < 11.0R Then
                T0 = Interpolate(10.5R, 0.5R, ClimbIndex, M100(21), M150(21), M100(22), M150(22), Int2)
            ElseIf ClimbIndex = 11.0R Then
                T0 = M100(22) + (((M150(22)) - (M100(22))) * (Int2))
            ElseIf ClimbIndex > 11.0R And ClimbIndex < 11.5R Then
                T0 = Interpolate(11.0R, 0.5R, ClimbIndex, M100(22), M150(22), M100(23), M150(23), Int2)
            ElseIf ClimbIndex = 11.5R Then
                T0 = M100(23) + (((M150(23)) - (M100(23))) * (Int2))
            ElseIf ClimbIndex > 11.5R And ClimbIndex < 12.0R Then
                T0 = Interpolate(11.5R, 0.5R, ClimbIndex, M100(23), M150(23), M100(24), M150(24), Int2)
            ElseIf ClimbIndex = 12.0R Then
                ' Worked example: DragIndex 140 at ClimbIndex 12 gives Int2 = 0.8 and 18.8 + (18.6
                ' - 18.8) * 0.8 = 18.64.
                T0 = M100(24) + (((M150(24)) - (M100(24))) * (Int2))
            End If
        ElseIf DragIndex = 150.0R Then
            ' DragIndex exactly 150 reads column M150 alone.
            If ClimbIndex = 0.0R Then
                T0 = M150(0)
            ElseIf ClimbIndex > 0.0R And ClimbIndex < 0.5R Then
                ' Worked example: ClimbIndex 0.4 gives Int1 = 0.8 and T0 = 0 - (0 - 0.9) * 0.8 =
                ' 0.72.
                Int1 = (ClimbIndex - 0.0R) / (0.5R - 0.0R)
                T0 = M150(0) - (((M150(0)) - (M150(1))) * (Int1))
            ElseIf ClimbIndex = 0.5R Then
                T0 = M150(1)
            ElseIf ClimbIndex > 0.5R And ClimbIndex < 1.0R Then
                Int1 = (ClimbIndex - 0.5R) / (1.0R - 0.5R)
                T0 = M150(1) - (((M150(1)) - (M150(2))) * (Int1))
            ElseIf ClimbIndex = 1.0R Then
                T0 = M150(2)
            ElseIf ClimbIndex > 1.0R And ClimbIndex < 1.5R Then
                Int1 = (ClimbIndex - 1.0R) / (1.5R - 1.0R)
                ' Worked example: ClimbIndex 1.1 gives Int1 = 0.2 and T0 = 1.6 - (1.6 - 2.5) * 0.2
                ' = 1.78.
                T0 = M150(2) - (((M150(2)) - (M150(3))) * (Int1))
            ElseIf ClimbIndex = 1.5R Then
                T0 = M150(3)
            ElseIf ClimbIndex > 1.5R And ClimbIndex < 2.0R Then
                Int1 = (ClimbIndex - 1.5R) / (2.0R - 1.5R)
                T0 = M150(3) - (((M150(3)) - (M150(4))) * (Int1))
            ElseIf ClimbIndex = 2.0R Then
                T0 = M150(4)
            ElseIf ClimbIndex > 2.0R And ClimbIndex < 2.5R Then
                Int1 = (ClimbIndex - 2.0R) / (2.5R - 2.0R)
                T0 = M150(4) - (((M150(4)) - (M150(5))) * (Int1))
            ElseIf ClimbIndex = 2.5R Then
                T0 = M150(5)
            ElseIf ClimbIndex > 2.5R And ClimbIndex < 3.0R Then
                Int1 = (ClimbIndex - 2.5R) / (3.0R - 2.5R)
                ' Worked example: ClimbIndex 2.8 gives Int1 = 0.6 and T0 = 4.6 - (4.6 - 6.1) * 0.6
                ' = 5.5.
                T0 = M150(5) - (((M150(5)) - (M150(6))) * (Int1))
            ElseIf ClimbIndex = 3.0R Then
                T0 = M150(6)
            ElseIf ClimbIndex > 3.0R And ClimbIndex < 3.5R Then
                Int1 = (ClimbIndex - 3.0R) / (3.5R - 3.0R)
                T0 = M150(6) - (((M150(6)) - (M150(7))) * (Int1))
            ElseIf ClimbIndex = 3.5R Then
                T0 = M150(7)
            ElseIf ClimbIndex > 3.5R And ClimbIndex < 4.0R Then
                Int1 = (ClimbIndex - 3.5R) / (4.0R - 3.5R)
                T0 = M150(7) - (((M150(7)) - (M150(8))) * (Int1))
            ElseIf ClimbIndex = 4.0R Then
                T0 = M150(8)
            ElseIf ClimbIndex > 4.0R And ClimbIndex < 4.5R Then
                Int1 = (ClimbIndex - 4.0R) / (4.5R - 4.0R)
                T0 = M150(8) - (((M150(8)) - (M150(9))) * (Int1))
            ElseIf ClimbIndex = 4.5R Then
                T0 = M150(9)
            ElseIf ClimbIndex > 4.5R And ClimbIndex < 5.0R Then
                Int1 = (ClimbIndex - 4.5R) / (5.0R - 4.5R)
                ' Worked example: ClimbIndex 4.9 gives Int1 = 0.8 and T0 = 11.4 - (11.4 - 13.7) *
                ' 0.8 = 13.24.
                T0 = M150(9) - (((M150(9)) - (M150(10))) * (Int1))
            ElseIf ClimbIndex = 5.0R Then
                T0 = M150(10)
            ElseIf ClimbIndex > 5.0R And ClimbIndex < 5.5R Then
                Int1 = (ClimbIndex - 5.0R) / (5.5R - 5.0R)
                T0 = M150(10) - (((M150(10)) - (M150(11))) * (Int1))
            ElseIf ClimbIndex = 5.5R Then
                T0 = M150(11)
            ElseIf ClimbIndex > 5.5R And ClimbIndex < 6.0R Then
                Int1 = (ClimbIndex - 5.5R) / (6.0R - 5.5R)
                ' Worked example: ClimbIndex 5.6 gives Int1 = 0.2 and T0 = 16.0 - (16.0 - 18.6) *
                ' 0.2 = 16.52. This is the last rising half-step of M150.
                T0 = M150(11) - (((M150(11)) - (M150(12))) * (Int1))
            ElseIf ClimbIndex = 6.0R Then
                ' From climb index 6.0 on, every M150 entry is 18.6, so each later branch in this
                ' chain returns 18.6.
                T0 = M150(12)
            ElseIf ClimbIndex > 6.0R And ClimbIndex < 6.5R Then
                Int1 = (ClimbIndex - 6.0R) / (6.5R - 6.0R)
                T0 = M150(12) - (((M150(12)) - (M150(13))) * (Int1))
            ElseIf ClimbIndex = 6.5R Then
                T0 = M150(13)
            ElseIf ClimbIndex > 6.5R And ClimbIndex < 7.0R Then
                Int1 = (ClimbIndex - 6.5R) / (7.0R - 6.5R)
                T0 = M150(13) - (((M150(13)) - (M150(14))) * (Int1))
            ElseIf ClimbIndex = 7.0R Then
                T0 = M150(14)
            ElseIf ClimbIndex > 7.0R And ClimbIndex < 7.5R Then
                Int1 = (ClimbIndex - 7.0R) / (7.5R - 7.0R)
                T0 = M150(14) - (((M150(14)) - (M150(15))) * (Int1))
            ElseIf ClimbIndex = 7.5R Then
                T0 = M150(15)
            ElseIf ClimbIndex > 7.5R And ClimbIndex < 8.0R Then
                Int1 = (ClimbIndex - 7.5R) / (8.0R - 7.5R)
                T0 = M150(15) - (((M150(15)) - (M150(16))) * (Int1))
            ElseIf ClimbIndex = 8.0R Then
                T0 = M150(16)
            ElseIf ClimbIndex > 8.0R And ClimbIndex < 8.5R Then
                Int1 = (ClimbIndex - 8.0R) / (8.5R - 8.0R)
                T0 = M150(16) - (((M150(16)) - (M150(17))) * (Int1))
            ElseIf ClimbIndex = 8.5R Then
                T0 = M150(17)
            ElseIf ClimbIndex > 8.5R And ClimbIndex < 9.0R Then
                Int1 = (ClimbIndex - 8.5R) / (9.0R - 8.5R)
                T0 = M150(17) - (((M150(17)) - (M150(18))) * (Int1))
            ElseIf ClimbIndex = 9.0R Then
                T0 = M150(18)
            ElseIf ClimbIndex > 9.0R And ClimbIndex < 9.5R Then
                Int1 = (ClimbIndex - 9.0R) / (9.5R - 9.0R)
                T0 = M150(18) - (((M150(18)) - (M150(19))) * (Int1))
            ElseIf ClimbIndex = 9.5R Then
                T0 = M150(19)
            ElseIf ClimbIndex > 9.5R And ClimbIndex < 10.0R Then
                Int1 = (ClimbIndex - 9.5R) / (10.0R - 9.5R)
                T0 = M150(19) - (((M150(19)) - (M150(20))) * (Int1))
            ElseIf ClimbIndex = 10.0R Then
                T0 = M150(20)
            ElseIf ClimbIndex > 10.0R And ClimbIndex < 10.5R Then
                Int1 = (ClimbIndex - 10.0R) / (10.5R - 10.0R)
                T0 = M150(20) - (((M150(20)) - (M150(21))) * (Int1))
            ElseIf ClimbIndex = 10.5R Then
                T0 = M150(21)
            ElseIf ClimbIndex > 10.5R And ClimbIndex < 11.0R Then
                Int1 = (ClimbIndex - 10.5R) / (11.0R - 10.5R)
                T0 = M150(21) - (((M150(21)) - (M150(22))) * (Int1))
            ElseIf ClimbIndex = 11.0R Then
                T0 = M150(22)
            ElseIf ClimbIndex > 11.0R And ClimbIndex < 11.5R Then
                Int1 = (ClimbIndex - 11.0R) / (11.5R - 11.0R)
                T0 = M150(22) - (((M150(22)) - (M150(23))) * (Int1))
            ElseIf ClimbIndex = 11.5R Then
                T0 = M150(23)
            ElseIf ClimbIndex > 11.5R And ClimbIndex < 12.0R Then
                Int1 = (ClimbIndex - 11.5R) / (12.0R - 11.5R)
                T0 = M150(23) - (((M150(23)) - (M150(24))) * (Int1))
            ElseIf ClimbIndex = 12.0R Then
                T0 = M150(24)
            End If

        Else
            ' Drag indexes from 150 upward are handled in this nested block. A DragIndex above
            ' 400, below 0 or NaN fails every test in the outer chain and reaches here. It then
            ' fails every test here as well, so T0 keeps its default of 0.
            If DragIndex > 150.0R And DragIndex < 200.0R Then
                ' DragIndex strictly between 150 and 200 blends M150 and M200. Worked example:
                ' DragIndex 180 gives Int2 = 30 / 50 = 0.6.
                Int2 = (DragIndex - 150.0R) / (200.0R - 150.0R)

                ' Int2 again lies strictly between 0 and 1, using the same divisor of 50 as the
                ' segments below drag 150. DragIndex 160 gives Int2 = 10 / 50 = 0.2.
                If ClimbIndex = 0.0R Then
                    T0 = M150(0)
                ElseIf ClimbIndex > 0.0R And ClimbIndex < 0.5R Then
                    ' Both entry 0 corners are 0 here, as in every segment. Only the upper pair,
                    ' M150(1) = 0.9 and M200(1) = 0.9, carries a nonzero value into this call.
                    T0 = Interpolate(0.0R, 0.5R, ClimbIndex, M150(0), M200(0), M150(1), M200(1), Int2)
                ElseIf ClimbIndex = 0.5R Then
                    T0 = M150(1) + (((M200(1)) - (M150(1))) * (Int2))
                ElseIf ClimbIndex > 0.5R And ClimbIndex < 1.0R Then
                    T0 = Interpolate(0.5R, 0.5R, ClimbIndex, M150(1), M200(1), M150(2), M200(2), Int2)
                ElseIf ClimbIndex = 1.0R Then
                    ' Worked example: DragIndex 180 at ClimbIndex 1.0 gives 1.6 + (1.7 - 1.6) *
                    ' 0.6 = 1.66.
                    T0 = M150(2) + (((M200(2)) - (M150(2))) * (Int2))
                ElseIf ClimbIndex > 1.0R And ClimbIndex < 1.5R Then
                    T0 = Interpolate(1.0R, 0.5R, ClimbIndex, M150(2), M200(2), M150(3), M200(3), Int2)
                ElseIf ClimbIndex = 1.5R Then
                    T0 = M150(3) + (((M200(3)) - (M150(3))) * (Int2))
                ElseIf ClimbIndex > 1.5R And ClimbIndex < 2R Then
                    T0 = Interpolate(1.5R, 0.5R, ClimbIndex, M150(3), M200(3), M150(4), M200(4), Int2)
                ElseIf ClimbIndex = 2.0R Then
                    T0 = M150(4) + (((M200(4)) - (M150(4))) * (Int2))
                ElseIf ClimbIndex > 2R And ClimbIndex < 2.5R Then
                    T0 = Interpolate(2.0R, 0.5R, ClimbIndex, M150(4), M200(4), M150(5), M200(5), Int2)
                ElseIf ClimbIndex = 2.5R Then
                    T0 = M150(5) + (((M200(5)) - (M150(5))) * (Int2))
                ElseIf ClimbIndex > 2.5R And ClimbIndex < 3R Then
                    T0 = Interpolate(2.5R, 0.5R, ClimbIndex, M150(5), M200(5), M150(6), M200(6), Int2)
                ElseIf ClimbIndex = 3.0R Then
                    ' Worked example: DragIndex 180 at ClimbIndex 3.0 gives 6.1 + (6.9 - 6.1) *
                    ' 0.6 = 6.58.
                    T0 = M150(6) + (((M200(6)) - (M150(6))) * (Int2))
                ElseIf ClimbIndex > 3R And ClimbIndex < 3.5R Then
                    T0 = Interpolate(3.0R, 0.5R, ClimbIndex, M150(6), M200(6), M150(7), M200(7), Int2)
                ElseIf ClimbIndex = 3.5R Then
                    T0 = M150(7) + (((M200(7)) - (M150(7))) * (Int2))
                ElseIf ClimbIndex > 3.5R And ClimbIndex < 4R Then
                    T0 = Interpolate(3.5R, 0.5R, ClimbIndex, M150(7), M200(7), M150(8), M200(8), Int2)
                ElseIf ClimbIndex = 4.0R Then
                    T0 = M150(8) + (((M200(8)) - (M150(8))) * (Int2))
                ElseIf ClimbIndex > 4R And ClimbIndex < 4.5R Then
                    T0 = Interpolate(4.0R, 0.5R, ClimbIndex, M150(8), M200(8), M150(9), M200(9), Int2)
                ElseIf ClimbIndex = 4.5R Then
                    T0 = M150(9) + (((M200(9)) - (M150(9))) * (Int2))
                ElseIf ClimbIndex > 4.5R And ClimbIndex < 5R Then
                    T0 = Interpolate(4.5R, 0.5R, ClimbIndex, M150(9), M200(9), M150(10), M200(10), Int2)
                ElseIf ClimbIndex = 5.0R Then
                    ' Worked example: DragIndex 180 at ClimbIndex 5.0 gives 13.7 + (17.0 - 13.7) *
                    ' 0.6 = 15.68.
                    T0 = M150(10) + (((M200(10)) - (M150(10))) * (Int2))
                ElseIf ClimbIndex > 5.0R And ClimbIndex < 5.5R Then
                    T0 = Interpolate(5.0R, 0.5R, ClimbIndex, M150(10), M200(10), M150(11), M200(11), Int2)
                ElseIf ClimbIndex = 5.5R Then
                    ' Worked example: DragIndex 180 at ClimbIndex 5.5 gives 16.0 + (20.0 - 16.0) *
                    ' 0.6 = 18.4.
                    T0 = M150(11) + (((M200(11)) - (M150(11))) * (Int2))
                ElseIf ClimbIndex > 5.5R And ClimbIndex < 6.0R Then
                    T0 = Interpolate(5.5R, 0.5R, ClimbIndex, M150(11), M200(11), M150(12), M200(12), Int2)
                ElseIf ClimbIndex = 6.0R Then
                    ' From climb index 6.0 on, both columns are flat, at 18.6 and 20.0. Every
                    ' later branch in this segment therefore gives 18.6 + 1.4 * Int2 whatever the
                    ' climb index; DragIndex 180 gives 18.6 + 1.4 * 0.6 = 19.44.
                    T0 = M150(12) + (((M200(12)) - (M150(12))) * (Int2))
                ElseIf ClimbIndex > 6.0R And ClimbIndex < 6.5R Then
                    T0 = Interpolate(6.0R, 0.5R, ClimbIndex, M150(12), M200(12), M150(13), M200(13), Int2)
                ElseIf ClimbIndex = 6.5R Then
                    T0 = M150(13) + (((M200(13)) - (M150(13))) * (Int2))
                ElseIf ClimbIndex > 6.5R And ClimbIndex < 7.0R Then
                    T0 = Interpolate(6.5R, 0.5R, ClimbIndex, M150(13), M200(13), M150(14), M200(14), Int2)
                ElseIf ClimbIndex = 7.0R Then
                    T0 = M150(14) + (((M200(14)) - (M150(14))) * (Int2))
                ElseIf ClimbIndex > 7.0R And ClimbIndex < 7.5R Then
                    T0 = Interpolate(7.0R, 0.5R, ClimbIndex, M150(14), M200(14), M150(15), M200(15), Int2)
                ElseIf ClimbIndex = 7.5R Then
                    T0 = M150(15) + (((M200(15)) - (M150(15))) * (Int2))
                ElseIf ClimbIndex > 7.5R And ClimbIndex < 8.0R Then
                    T0 = Interpolate(7.5R, 0.5R, ClimbIndex, M150(15), M200(15), M150(16), M200(16), Int2)
                ElseIf ClimbIndex = 8.0R Then
                    T0 = M150(16) + (((M200(16)) - (M150(16))) * (Int2))
                ElseIf ClimbIndex > 8.0R And ClimbIndex < 8.5R Then
                    T0 = Interpolate(8.0R, 0.5R, ClimbIndex, M150(16), M200(16), M150(17), M200(17), Int2)
                ElseIf ClimbIndex = 8.5R Then
                    T0 = M150(17) + (((M200(17)) - (M150(17))) * (Int2))
                ElseIf ClimbIndex > 8.5R And ClimbIndex < 9.0R Then
                    T0 = Interpolate(8.5R, 0.5R, ClimbIndex, M150(17), M200(17), M150(18), M200(18), Int2)
                ElseIf ClimbIndex = 9.0R Then
                    T0 = M150(18) + (((M200(18)) - (M150(18))) * (Int2))
                ElseIf ClimbIndex > 9.0R And ClimbIndex < 9.5R Then
                    T0 = Interpolate(9.0R, 0.5R, ClimbIndex, M150(18), M200(18), M150(19), M200(19), Int2)
                ElseIf ClimbIndex = 9.5R Then
                    T0 = M150(19) + (((M200(19)) - (M150(19))) * (Int2))
                ElseIf ClimbIndex > 9.5R And ClimbIndex < 10.0R Then
                    T0 = Interpolate(9.5R, 0.5R, ClimbIndex, M150(19), M200(19), M150(20), M200(20), Int2)
                ElseIf ClimbIndex = 10.0R Then
                    T0 = M150(20) + (((M200(20)) - (M150(20))) * (Int2))
                ElseIf ClimbIndex > 10.0R And ClimbIndex < 10.5R Then
                    T0 = Interpolate(10.0R, 0.5R, ClimbIndex, M150(20), M200(20), M150(21), M200(21), Int2)
                ElseIf ClimbIndex = 10.5R Then
                    T0 = M150(21) + (((M200(21)) - (M150(21))) * (Int2))
                ElseIf ClimbIndex > 10.5R And ClimbIndex < 11.0R Then
                    T0 = Interpolate(10.5R, 0.5R, ClimbIndex, M150(21), M200(21), M150(22), M200(22), Int2)
                ElseIf ClimbIndex = 11.0R Then
                    T0 = M150(22) + (((M200(22)) - (M150(22))) * (Int2))
                ElseIf ClimbIndex > 11.0R And ClimbIndex < 11.5R Then
                    T0 = Interpolate(11.0R, 0.5R, ClimbIndex, M150(22), M200(22), M150(23), M200(23), Int2)
                ElseIf ClimbIndex = 11.5R Then
                    T0 = M150(23) + (((M200(23)) - (M150(23))) * (Int2))
                ElseIf ClimbIndex > 11.5R And ClimbIndex < 12.0R Then
                    T0 = Interpolate(11.5R, 0.5R, ClimbIndex, M150(23), M200(23), M150(24), M200(24), Int2)
                ElseIf ClimbIndex = 12.0R Then
                    ' Worked example: DragIndex 190 at ClimbIndex 12 gives Int2 = 0.8 and 18.6 +
                    ' (20.0 - 18.6) * 0.8 = 19.72.
                    T0 = M150(24) + (((M200(24)) - (M150(24))) * (Int2))
                End If
            ElseIf DragIndex = 200.0R Then
                ' DragIndex exactly 200 reads column M200 alone.
                If ClimbIndex = 0.0R Then
                    T0 = M200(0)
                ElseIf ClimbIndex > 0.0R And ClimbIndex < 0.5R Then
                    ' Worked example: ClimbIndex 0.1 gives Int1 = 0.2 and T0 = 0 - (0 - 0.9) * 0.2
                    ' = 0.18.
                    Int1 = (ClimbIndex - 0.0R) / (0.5R - 0.0R)
                    T0 = M200(0) - (((M200(0)) - (M200(1))) * (Int1))
                ElseIf ClimbIndex = 0.5R Then
                    T0 = M200(1)
                ElseIf ClimbIndex > 0.5R And ClimbIndex < 1.0R Then
                    Int1 = (ClimbIndex - 0.5R) / (1.0R - 0.5R)
                    T0 = M200(1) - (((M200(1)) - (M200(2))) * (Int1))
                ElseIf ClimbIndex = 1.0R Then
                    T0 = M200(2)
                ElseIf ClimbIndex > 1.0R And ClimbIndex < 1.5R Then
                    Int1 = (ClimbIndex - 1.0R) / (1.5R - 1.0R)
                    T0 = M200(2) - (((M200(2)) - (M200(3))) * (Int1))
                ElseIf ClimbIndex = 1.5R Then
                    T0 = M200(3)
                ElseIf ClimbIndex > 1.5R And ClimbIndex < 2.0R Then
                    Int1 = (ClimbIndex - 1.5R) / (2.0R - 1.5R)
                    T0 = M200(3) - (((M200(3)) - (M200(4))) * (Int1))
                ElseIf ClimbIndex = 2.0R Then
                    T0 = M200(4)
                ElseIf ClimbIndex > 2.0R And ClimbIndex < 2.5R Then
                    Int1 = (ClimbIndex - 2.0R) / (2.5R - 2.0R)
                    ' Worked example: ClimbIndex 2.2 gives Int1 = 0.4 and T0 = 3.9 - (3.9 - 5.1) *
                    ' 0.4 = 4.38.
                    T0 = M200(4) - (((M200(4)) - (M200(5))) * (Int1))
                ElseIf ClimbIndex = 2.5R Then
                    T0 = M200(5)
                ElseIf ClimbIndex > 2.5R And ClimbIndex < 3.0R Then
                    Int1 = (ClimbIndex - 2.5R) / (3.0R - 2.5R)
                    T0 = M200(5) - (((M200(5)) - (M200(6))) * (Int1))
                ElseIf ClimbIndex = 3.0R Then
                    T0 = M200(6)
                ElseIf ClimbIndex > 3.0R And ClimbIndex < 3.5R Then
                    Int1 = (ClimbIndex - 3.0R) / (3.5R - 3.0R)
                    T0 = M200(6) - (((M200(6)) - (M200(7))) * (Int1))
                ElseIf ClimbIndex = 3.5R Then
                    T0 = M200(7)
                ElseIf ClimbIndex > 3.5R And ClimbIndex < 4.0R Then
                    Int1 = (ClimbIndex - 3.5R) / (4.0R - 3.5R)
                    T0 = M200(7) - (((M200(7)) - (M200(8))) * (Int1))
                ElseIf ClimbIndex = 4.0R Then
                    T0 = M200(8)
                ElseIf ClimbIndex > 4.0R And ClimbIndex < 4.5R Then
                    Int1 = (ClimbIndex - 4.0R) / (4.5R - 4.0R)
                    ' Worked example: ClimbIndex 4.25 gives Int1 = 0.5 and T0 = 11.1 - (11.1 -
                    ' 13.8) * 0.5 = 12.45.
                    T0 = M200(8) - (((M200(8)) - (M200(9))) * (Int1))
                ElseIf ClimbIndex = 4.5R Then
                    T0 = M200(9)
                ElseIf ClimbIndex > 4.5R And ClimbIndex < 5.0R Then
                    Int1 = (ClimbIndex - 4.5R) / (5.0R - 4.5R)
                    ' Worked example: ClimbIndex 4.8 gives Int1 = 0.6 and T0 = 13.8 - (13.8 -
                    ' 17.0) * 0.6 = 15.72.
                    T0 = M200(9) - (((M200(9)) - (M200(10))) * (Int1))
                ElseIf ClimbIndex = 5.0R Then
                    T0 = M200(10)
                ElseIf ClimbIndex > 5.0R And ClimbIndex < 5.5R Then
                    Int1 = (ClimbIndex - 5.0R) / (5.5R - 5.0R)
                    ' Worked example: ClimbIndex 5.3 gives Int1 = 0.6 and T0 = 17.0 - (17.0 -
                    ' 20.0) * 0.6 = 18.8.
                    T0 = M200(10) - (((M200(10)) - (M200(11))) * (Int1))
                ElseIf ClimbIndex = 5.5R Then
                    ' From climb index 5.5 on, every M200 entry is 20.0, so each later branch in
                    ' this chain returns 20.0.
                    T0 = M200(11)
                ElseIf ClimbIndex > 5.5R And ClimbIndex < 6.0R Then
                    Int1 = (ClimbIndex - 5.5R) / (6.0R - 5.5R)
                    T0 = M200(11) - (((M200(11)) - (M200(12))) * (Int1))
                ElseIf ClimbIndex = 6.0R Then
                    T0 = M200(12)
                ElseIf ClimbIndex > 6.0R And ClimbIndex < 6.5R Then
                    Int1 = (ClimbIndex - 6.0R) / (6.5R - 6.0R)
                    T0 = M200(12) - (((M200(12)) - (M200(13))) * (Int1))
                ElseIf ClimbIndex = 6.5R Then
                    T0 = M200(13)
                ElseIf ClimbIndex > 6.5R And ClimbIndex < 7.0R Then
                    Int1 = (ClimbIndex - 6.5R) / (7.0R - 6.5R)
                    T0 = M200(13) - (((M200(13)) - (M200(14))) * (Int1))
                ElseIf ClimbIndex = 7.0R Then
                    T0 = M200(14)
                ElseIf ClimbIndex > 7.0R And ClimbIndex < 7.5R Then
                    Int1 = (ClimbIndex - 7.0R) / (7.5R - 7.0R)
                    T0 = M200(14) - (((M200(14)) - (M200(15))) * (Int1))
                ElseIf ClimbIndex = 7.5R Then
                    T0 = M200(15)
                ElseIf ClimbIndex > 7.5R And ClimbIndex < 8.0R Then
                    Int1 = (ClimbIndex - 7.5R) / (8.0R - 7.5R)
                    T0 = M200(15) - (((M200(15)) - (M200(16))) * (Int1))
                ElseIf ClimbIndex = 8.0R Then
                    T0 = M200(16)
                ElseIf ClimbIndex > 8.0R And ClimbIndex < 8.5R Then
                    Int1 = (ClimbIndex - 8.0R) / (8.5R - 8.0R)
                    T0 = M200(16) - (((M200(16)) - (M200(17))) * (Int1))
                ElseIf ClimbIndex = 8.5R Then
                    T0 = M200(17)
                ElseIf ClimbIndex > 8.5R And ClimbIndex < 9.0R Then
                    Int1 = (ClimbIndex - 8.5R) / (9.0R - 8.5R)
                    T0 = M200(17) - (((M200(17)) - (M200(18))) * (Int1))
                ElseIf ClimbIndex = 9.0R Then
                    T0 = M200(18)
                ElseIf ClimbIndex > 9.0R And ClimbIndex < 9.5R Then
                    Int1 = (ClimbIndex - 9.0R) / (9.5R - 9.0R)
                    T0 = M200(18) - (((M200(18)) - (M200(19))) * (Int1))
                ElseIf ClimbIndex = 9.5R Then
                    T0 = M200(19)
                ElseIf ClimbIndex > 9.5R And ClimbIndex < 10.0R Then
                    Int1 = (ClimbIndex - 9.5R) / (10.0R - 9.5R)
                    T0 = M200(19) - (((M200(19)) - (M200(20))) * (Int1))
                ElseIf ClimbIndex = 10.0R Then
                    T0 = M200(20)
                ElseIf ClimbIndex > 10.0R And ClimbIndex < 10.5R Then
                    Int1 = (ClimbIndex - 10.0R) / (10.5R - 10.0R)
                    T0 = M200(20) - (((M200(20)) - (M200(21))) * (Int1))
                ElseIf ClimbIndex = 10.5R Then
                    T0 = M200(21)
                ElseIf ClimbIndex > 10.5R And ClimbIndex < 11.0R Then
                    Int1 = (ClimbIndex - 10.5R) / (11.0R - 10.5R)
                    T0 = M200(21) - (((M200(21)) - (M200(22))) * (Int1))
                ElseIf ClimbIndex = 11.0R Then
                    T0 = M200(22)
                ElseIf ClimbIndex > 11.0R And ClimbIndex < 11.5R Then
                    Int1 = (ClimbIndex - 11.0R) / (11.5R - 11.0R)
                    T0 = M200(22) - (((M200(22)) - (M200(23))) * (Int1))
                ElseIf ClimbIndex = 11.5R Then
                    T0 = M200(23)
                ElseIf ClimbIndex > 11.5R And ClimbIndex < 12.0R Then
                    Int1 = (ClimbIndex - 11.5R) / (12.0R - 11.5R)
                    T0 = M200(23) - (((M200(23)) - (M200(24))) * (Int1))
                ElseIf ClimbIndex = 12.0R Then
                    T0 = M200(24)
                End If

            ElseIf DragIndex > 200.0R And DragIndex < 300.0R Then
                ' Above drag 200 the columns are 100 apart, so the divisor here is 100, not 50.
                ' Worked example: DragIndex 250 gives Int2 = 50 / 100 = 0.5. With a divisor of 50,
                ' any DragIndex over 250 would push Int2 past 1.
                Int2 = (DragIndex - 200.0R) / (300.0R - 200.0R)

                ' The DragIndex = 200 branch takes 200 itself, so Int2 lies strictly between 0 and
                ' 1 here as well. DragIndex 280 gives Int2 = 80 / 100 = 0.8.
                If ClimbIndex = 0.0R Then
                    T0 = M200(0)
                ElseIf ClimbIndex > 0.0R And ClimbIndex < 0.5R Then
                    ' The call gets the drag position only through Int2, which here was computed
                    ' with the divisor of 100. The argument list otherwise has the same shape as
                    ' in the segments below drag 200.
                    T0 = Interpolate(0.0R, 0.5R, ClimbIndex, M200(0), M300(0), M200(1), M300(1), Int2)
                ElseIf ClimbIndex = 0.5R Then
                    ' Worked example: DragIndex 250 at ClimbIndex 0.5 gives 0.9 + (1.0 - 0.9) *
                    ' 0.5 = 0.95.
                    T0 = M200(1) + (((M300(1)) - (M200(1))) * (Int2))
                ElseIf ClimbIndex > 0.5R And ClimbIndex < 1.0R Then
                    T0 = Interpolate(0.5R, 0.5R, ClimbIndex, M200(1), M300(1), M200(2), M300(2), Int2)
                ElseIf ClimbIndex = 1.0R Then
                    T0 = M200(2) + (((M300(2)) - (M200(2))) * (Int2))
                ElseIf ClimbIndex > 1.0R And ClimbIndex < 1.5R Then
                    T0 = Interpolate(1.0R, 0.5R, ClimbIndex, M200(2), M300(2), M200(3), M300(3), Int2)
                ElseIf ClimbIndex = 1.5R Then
                    T0 = M200(3) + (((M300(3)) - (M200(3))) * (Int2))
                ElseIf ClimbIndex > 1.5R And ClimbIndex < 2R Then
                    T0 = Interpolate(1.5R, 0.5R, ClimbIndex, M200(3), M300(3), M200(4), M300(4), Int2)
                ElseIf ClimbIndex = 2.0R Then
                    T0 = M200(4) + (((M300(4)) - (M200(4))) * (Int2))
                ElseIf ClimbIndex > 2R And ClimbIndex < 2.5R Then
                    T0 = Interpolate(2.0R, 0.5R, ClimbIndex, M200(4), M300(4), M200(5), M300(5), Int2)
                ElseIf ClimbIndex = 2.5R Then
                    T0 = M200(5) + (((M300(5)) - (M200(5))) * (Int2))
                ElseIf ClimbIndex > 2.5R And ClimbIndex < 3R Then
                    T0 = Interpolate(2.5R, 0.5R, ClimbIndex, M200(5), M300(5), M200(6), M300(6), Int2)
                ElseIf ClimbIndex = 3.0R Then
                    T0 = M200(6) + (((M300(6)) - (M200(6))) * (Int2))
                ElseIf ClimbIndex > 3R And ClimbIndex < 3.5R Then
                    T0 = Interpolate(3.0R, 0.5R, ClimbIndex, M200(6), M300(6), M200(7), M300(7), Int2)
                ElseIf ClimbIndex = 3.5R Then
                    ' Worked example: DragIndex 250 at ClimbIndex 3.5 gives 8.8 + (12.0 - 8.8) *
                    ' 0.5 = 10.4.
                    T0 = M200(7) + (((M300(7)) - (M200(7))) * (Int2))
                ElseIf ClimbIndex > 3.5R And ClimbIndex < 4R Then
                    T0 = Interpolate(3.5R, 0.5R, ClimbIndex, M200(7), M300(7), M200(8), M300(8), Int2)
                ElseIf ClimbIndex = 4.0R Then
                    ' Worked example: DragIndex 250 at ClimbIndex 4.0 gives 11.1 + (16.5 - 11.1) *
                    ' 0.5 = 13.8.
                    T0 = M200(8) + (((M300(8)) - (M200(8))) * (Int2))
                ElseIf ClimbIndex > 4R And ClimbIndex < 4.5R Then
                    T0 = Interpolate(4.0R, 0.5R, ClimbIndex, M200(8), M300(8), M200(9), M300(9), Int2)
                ElseIf ClimbIndex = 4.5R Then
                    T0 = M200(9) + (((M300(9)) - (M200(9))) * (Int2))
                ElseIf ClimbIndex > 4.5R And ClimbIndex < 5R Then
                    T0 = Interpolate(4.5R, 0.5R, ClimbIndex, M200(9), M300(9), M200(10), M300(10), Int2)
                ElseIf ClimbIndex = 5.0R Then
                    ' Worked example: DragIndex 250 at ClimbIndex 5.0 gives 17.0 + (16.5 - 17.0) *
                    ' 0.5 = 16.75. From climb index 5.0 on, M300 is below M200, so from there the
                    ' forward form subtracts time as DragIndex rises.
                    T0 = M200(10) + (((M300(10)) - (M200(10))) * (Int2))
                ElseIf ClimbIndex > 5.0R And ClimbIndex < 5.5R Then
                    T0 = Interpolate(5.0R, 0.5R, ClimbIndex, M200(10), M300(10), M200(11), M300(11), Int2)
                ElseIf ClimbIndex = 5.5R Then
                    ' From climb index 5.5 on, both columns are flat, at 20.0 and 16.5. The rest
                    ' of this segment therefore yields 20.0 - 3.5 * Int2; DragIndex 250 gives
                    ' 18.25.
                    T0 = M200(11) + (((M300(11)) - (M200(11))) * (Int2))
                ElseIf ClimbIndex > 5.5R And ClimbIndex < 6.0R Then
                    ' All four corners here are 20.0, 16.5, 20.0 and 16.5. The two climb rows
                    ' passed are identical, so only Int2 separates the two columns.
                    T0 = Interpolate(5.5R, 0.5R, ClimbIndex, M200(11), M300(11), M200(12), M300(12), Int2)
                ElseIf ClimbIndex = 6.0R Then
                    T0 = M200(12) + (((M300(12)) - (M200(12))) * (Int2))
                ElseIf ClimbIndex > 6.0R And ClimbIndex < 6.5R Then
                    T0 = Interpolate(6.0R, 0.5R, ClimbIndex, M200(12), M300(12), M200(13), M300(13), Int2)
                ElseIf ClimbIndex = 6.5R Then
                    T0 = M200(13) + (((M300(13)) - (M200(13))) * (Int2))
                ElseIf ClimbIndex > 6.5R And ClimbIndex < 7.0R Then
                    T0 = Interpolate(6.5R, 0.5R, ClimbIndex, M200(13), M300(13), M200(14), M300(14), Int2)
                ElseIf ClimbIndex = 7.0R Then
                    T0 = M200(14) + (((M300(14)) - (M200(14))) * (Int2))
                ElseIf ClimbIndex > 7.0R And ClimbIndex < 7.5R Then
                    T0 = Interpolate(7.0R, 0.5R, ClimbIndex, M200(14), M300(14), M200(15), M300(15), Int2)
                ElseIf ClimbIndex = 7.5R Then
                    T0 = M200(15) + (((M300(15)) - (M200(15))) * (Int2))
                ElseIf ClimbIndex > 7.5R And ClimbIndex < 8.0R Then
                    T0 = Interpolate(7.5R, 0.5R, ClimbIndex, M200(15), M300(15), M200(16), M300(16), Int2)
                ElseIf ClimbIndex = 8.0R Then
                    T0 = M200(16) + (((M300(16)) - (M200(16))) * (Int2))
                ElseIf ClimbIndex > 8.0R And ClimbIndex < 8.5R Then
                    T0 = Interpolate(8.0R, 0.5R, ClimbIndex, M200(16), M300(16), M200(17), M300(17), Int2)
                ElseIf ClimbIndex = 8.5R Then
                    T0 = M200(17) + (((M300(17)) - (M200(17))) * (Int2))
                ElseIf ClimbIndex > 8.5R And ClimbIndex < 9.0R Then
                    T0 = Interpolate(8.5R, 0.5R, ClimbIndex, M200(17), M300(17), M200(18), M300(18), Int2)
                ElseIf ClimbIndex = 9.0R Then
                    T0 = M200(18) + (((M300(18)) - (M200(18))) * (Int2))
                ElseIf ClimbIndex > 9.0R And ClimbIndex < 9.5R Then
                    T0 = Interpolate(9.0R, 0.5R, ClimbIndex, M200(18), M300(18), M200(19), M300(19), Int2)
                ElseIf ClimbIndex = 9.5R Then
                    T0 = M200(19) + (((M300(19)) - (M200(19))) * (Int2))
                ElseIf ClimbIndex > 9.5R And ClimbIndex < 10.0R Then
                    T0 = Interpolate(9.5R, 0.5R, ClimbIndex, M200(19), M300(19), M200(20), M300(20), Int2)
                ElseIf ClimbIndex = 10.0R Then
                    T0 = M200(20) + (((M300(20)) - (M200(20))) * (Int2))
                ElseIf ClimbIndex > 10.0R And ClimbIndex < 10.5R Then
                    T0 = Interpolate(10.0R, 0.5R, ClimbIndex, M200(20), M300(20), M200(21), M300(21), Int2)
                ElseIf ClimbIndex = 10.5R Then
                    T0 = M200(21) + (((M300(21)) - (M200(21))) * (Int2))
                ElseIf ClimbIndex > 10.5R And ClimbIndex < 11.0R Then
                    T0 = Interpolate(10.5R, 0.5R, ClimbIndex, M200(21), M300(21), M200(22), M300(22), Int2)
                ElseIf ClimbIndex = 11.0R Then
                    T0 = M200(22) + (((M300(22)) - (M200(22))) * (Int2))
                ElseIf ClimbIndex > 11.0R And ClimbIndex < 11.5R Then
                    T0 = Interpolate(11.0R, 0.5R, ClimbIndex, M200(22), M300(22), M200(23), M300(23), Int2)
                ElseIf ClimbIndex = 11.5R Then
                    T0 = M200(23) + (((M300(23)) - (M200(23))) * (Int2))
                ElseIf ClimbIndex > 11.5R And ClimbIndex < 12.0R Then
                    T0 = Interpolate(11.5R, 0.5R, ClimbIndex, M200(23), M300(23), M200(24), M300(24), Int2)
                ElseIf ClimbIndex = 12.0R Then
                    ' Worked example: DragIndex 220 at ClimbIndex 12 gives Int2 = 0.2 and 20.0 +
                    ' (16.5 - 20.0) * 0.2 = 19.3.
                    T0 = M200(24) + (((M300(24)) - (M200(24))) * (Int2))
                End If
            ElseIf DragIndex = 300.0R Then
                ' DragIndex exactly 300 reads column M300 alone.
                If ClimbIndex = 0.0R Then
                    T0 = M300(0)
                ElseIf ClimbIndex > 0.0R And ClimbIndex < 0.5R Then
                    ' Worked example: ClimbIndex 0.25 gives Int1 = 0.5 and T0 = 0 - (0 - 1.0) *
                    ' 0.5 = 0.5.
                    Int1 = (ClimbIndex - 0.0R) / (0.5R - 0.0R)
                    T0 = M300(0) - (((M300(0)) - (M300(1))) * (Int1))
                ElseIf ClimbIndex = 0.5R Then
                    T0 = M300(1)
                ElseIf ClimbIndex > 0.5R And ClimbIndex < 1.0R Then
                    Int1 = (ClimbIndex - 0.5R) / (1.0R - 0.5R)
                    T0 = M300(1) - (((M300(1)) - (M300(2))) * (Int1))
                ElseIf ClimbIndex = 1.0R Then
                    T0 = M300(2)
                ElseIf ClimbIndex > 1.0R And ClimbIndex < 1.5R Then
                    Int1 = (ClimbIndex - 1.0R) / (1.5R - 1.0R)
                    ' Worked example: ClimbIndex 1.2 gives Int1 = 0.4 and T0 = 2.0 - (2.0 - 3.0) *
                    ' 0.4 = 2.4.
                    T0 = M300(2) - (((M300(2)) - (M300(3))) * (Int1))
                ElseIf ClimbIndex = 1.5R Then
                    T0 = M300(3)
                ElseIf ClimbIndex > 1.5R And ClimbIndex < 2.0R Then
                    Int1 = (ClimbIndex - 1.5R) / (2.0R - 1.5R)
                    T0 = M300(3) - (((M300(3)) - (M300(4))) * (Int1))
                ElseIf ClimbIndex = 2.0R Then
                    T0 = M300(4)
                ElseIf ClimbIndex > 2.0R And ClimbIndex < 2.5R Then
                    Int1 = (ClimbIndex - 2.0R) / (2.5R - 2.0R)
                    T0 = M300(4) - (((M300(4)) - (M300(5))) * (Int1))
                ElseIf ClimbIndex = 2.5R Then
                    T0 = M300(5)
                ElseIf ClimbIndex > 2.5R And ClimbIndex < 3.0R Then
                    Int1 = (ClimbIndex - 2.5R) / (3.0R - 2.5R)
                    ' Worked example: ClimbIndex 2.7 gives Int1 = 0.4 and T0 = 6.0 - (6.0 - 8.4) *
                    ' 0.4 = 6.96.
                    T0 = M300(5) - (((M300(5)) - (M300(6))) * (Int1))
                ElseIf ClimbIndex = 3.0R Then
                    T0 = M300(6)
                ElseIf ClimbIndex > 3.0R And ClimbIndex < 3.5R Then
                    Int1 = (ClimbIndex - 3.0R) / (3.5R - 3.0R)
                    ' Worked example: ClimbIndex 3.4 gives Int1 = 0.8 and T0 = 8.4 - (8.4 - 12.0)
                    ' * 0.8 = 11.28.
                    T0 = M300(6) - (((M300(6)) - (M300(7))) * (Int1))
                ElseIf ClimbIndex = 3.5R Then
                    T0 = M300(7)
                ElseIf ClimbIndex > 3.5R And ClimbIndex < 4.0R Then
                    Int1 = (ClimbIndex - 3.5R) / (4.0R - 3.5R)
                    ' Worked example: ClimbIndex 3.9 gives Int1 = 0.8 and T0 = 12.0 - (12.0 -
                    ' 16.5) * 0.8 = 15.6. This is the last rising half-step of M300.
                    T0 = M300(7) - (((M300(7)) - (M300(8))) * (Int1))
                ElseIf ClimbIndex = 4.0R Then
                    ' From climb index 4.0 on, every M300 entry is 16.5, so each later branch in
                    ' this chain returns 16.5.
                    T0 = M300(8)
                ElseIf ClimbIndex > 4.0R And ClimbIndex < 4.5R Then
                    Int1 = (ClimbIndex - 4.0R) / (4.5R - 4.0R)
                    T0 = M300(8) - (((M300(8)) - (M300(9))) * (Int1))
                ElseIf ClimbIndex = 4.5R Then
                    T0 = M300(9)
                ElseIf ClimbIndex > 4.5R And ClimbIndex < 5.0R Then
                    Int1 = (ClimbIndex - 4.5R) / (5.0R - 4.5R)
                    T0 = M300(9) - (((M300(9)) - (M300(10))) * (Int1))
                ElseIf ClimbIndex = 5.0R Then
                    T0 = M300(10)
                ElseIf ClimbIndex > 5.0R And ClimbIndex < 5.5R Then
                    Int1 = (ClimbIndex - 5.0R) / (5.5R - 5.0R)
                    T0 = M300(10) - (((M300(10)) - (M300(11))) * (Int1))
                ElseIf ClimbIndex = 5.5R Then
                    T0 = M300(11)
                ElseIf ClimbIndex > 5.5R And ClimbIndex < 6.0R Then
                    Int1 = (ClimbIndex - 5.5R) / (6.0R - 5.5R)
                    T0 = M300(11) - (((M300(11)) - (M300(12))) * (Int1))
                ElseIf ClimbIndex = 6.0R Then
                    T0 = M300(12)
                ElseIf ClimbIndex > 6.0R And ClimbIndex < 6.5R Then
                    Int1 = (ClimbIndex - 6.0R) / (6.5R - 6.0R)
                    T0 = M300(12) - (((M300(12)) - (M300(13))) * (Int1))
                ElseIf ClimbIndex = 6.5R Then
                    T0 = M300(13)
                ElseIf ClimbIndex > 6.5R And ClimbIndex < 7.0R Then
                    Int1 = (ClimbIndex - 6.5R) / (7.0R - 6.5R)
                    T0 = M300(13) - (((M300(13)) - (M300(14))) * (Int1))
                ElseIf ClimbIndex = 7.0R Then
                    T0 = M300(14)
                ElseIf ClimbIndex > 7.0R And ClimbIndex < 7.5R Then
                    Int1 = (ClimbIndex - 7.0R) / (7.5R - 7.0R)
                    T0 = M300(14) - (((M300(14)) - (M300(15))) * (Int1))
                ElseIf ClimbIndex = 7.5R Then
                    T0 = M300(15)
                ElseIf ClimbIndex > 7.5R And ClimbIndex < 8.0R Then
                    Int1 = (ClimbIndex - 7.5R) / (8.0R - 7.5R)
                    T0 = M300(15) - (((M300(15)) - (M300(16))) * (Int1))
                ElseIf ClimbIndex = 8.0R Then
                    T0 = M300(16)
                ElseIf ClimbIndex > 8.0R And ClimbIndex < 8.5R Then
                    Int1 = (ClimbIndex - 8.0R) / (8.5R - 8.0R)
                    T0 = M300(16) - (((M300(16)) - (M300(17))) * (Int1))
                ElseIf ClimbIndex = 8.5R Then
                    T0 = M300(17)
                ElseIf ClimbIndex > 8.5R And ClimbIndex < 9.0R Then
                    Int1 = (ClimbIndex - 8.5R) / (9.0R - 8.5R)
                    T0 = M300(17) - (((M300(17)) - (M300(18))) * (Int1))
                ElseIf ClimbIndex = 9.0R Then
                    T0 = M300(18)
                ElseIf ClimbIndex > 9.0R And ClimbIndex < 9.5R Then
                    Int1 = (ClimbIndex - 9.0R) / (9.5R - 9.0R)
                    T0 = M300(18) - (((M300(18)) - (M300(19))) * (Int1))
                ElseIf ClimbIndex = 9.5R Then
                    T0 = M300(19)
                ElseIf ClimbIndex > 9.5R And ClimbIndex < 10.0R Then
                    Int1 = (ClimbIndex - 9.5R) / (10.0R - 9.5R)
                    T0 = M300(19) - (((M300(19)) - (M300(20))) * (Int1))
                ElseIf ClimbIndex = 10.0R Then
                    T0 = M300(20)
                ElseIf ClimbIndex > 10.0R And ClimbIndex < 10.5R Then
                    Int1 = (ClimbIndex - 10.0R) / (10.5R - 10.0R)
                    T0 = M300(20) - (((M300(20)) - (M300(21))) * (Int1))
                ElseIf ClimbIndex = 10.5R Then
                    T0 = M300(21)
                ElseIf ClimbIndex > 10.5R And ClimbIndex < 11.0R Then
                    Int1 = (ClimbIndex - 10.5R) / (11.0R - 10.5R)
                    T0 = M300(21) - (((M300(21)) - (M300(22))) * (Int1))
                ElseIf ClimbIndex = 11.0R Then
                    T0 = M300(22)
                ElseIf ClimbIndex > 11.0R And ClimbIndex < 11.5R Then
                    Int1 = (ClimbIndex - 11.0R) / (11.5R - 11.0R)
                    T0 = M300(22) - (((M300(22)) - (M300(23))) * (Int1))
                ElseIf ClimbIndex = 11.5R Then
                    T0 = M300(23)
                ElseIf ClimbIndex > 11.5R And ClimbIndex < 12.0R Then
                    Int1 = (ClimbIndex - 11.5R) / (12.0R - 11.5R)
                    T0 = M300(23) - (((M300(23)) - (M300(24))) * (Int1))
                ElseIf ClimbIndex = 12.0R Then
                    T0 = M300(24)
                End If
            ElseIf DragIndex > 300.0R And DragIndex < 400.0R Then
                ' DragIndex strictly between 300 and 400 blends M300 and M400, again over a span
                ' of 100. Worked example: DragIndex 350 gives Int2 = 50 / 100 = 0.5.
                Int2 = (DragIndex - 300.0R) / (400.0R - 300.0R)

                ' DragIndex 320 gives Int2 = 20 / 100 = 0.2. Exact 300 and exact 400 are caught by
                ' their own branches, so Int2 stays strictly between 0 and 1.
                If ClimbIndex = 0.0R Then
                    T0 = M300(0)
                ElseIf ClimbIndex > 0.0R And ClimbIndex < 0.5R Then
                    T0 = Interpolate(0.0R, 0.5R, ClimbIndex, M300(0), M400(0), M300(1), M400(1), Int2)
                ElseIf ClimbIndex = 0.5R Then
                    ' Worked example: at ClimbIndex 0.5 both columns hold 1.0, so 1.0 + (1.0 -
                    ' 1.0) * Int2 = 1.0 for any DragIndex in this segment.
                    T0 = M300(1) + (((M400(1)) - (M300(1))) * (Int2))
                ElseIf ClimbIndex > 0.5R And ClimbIndex < 1.0R Then
                    T0 = Interpolate(0.5R, 0.5R, ClimbIndex, M300(1), M400(1), M300(2), M400(2), Int2)
                ElseIf ClimbIndex = 1.0R Then
                    T0 = M300(2) + (((M400(2)) - (M300(2))) * (Int2))
                ElseIf ClimbIndex > 1.0R And ClimbIndex < 1.5R Then
                    T0 = Interpolate(1.0R, 0.5R, ClimbIndex, M300(2), M400(2), M300(3), M400(3), Int2)
                ElseIf ClimbIndex = 1.5R Then
                    T0 = M300(3) + (((M400(3)) - (M300(3))) * (Int2))
                ElseIf ClimbIndex > 1.5R And ClimbIndex < 2R Then
                    T0 = Interpolate(1.5R, 0.5R, ClimbIndex, M300(3), M400(3), M300(4), M400(4), Int2)
                ElseIf ClimbIndex = 2.0R Then
                    ' Worked example: DragIndex 350 at ClimbIndex 2.0 gives 4.4 + (5.0 - 4.4) *
                    ' 0.5 = 4.7.
                    T0 = M300(4) + (((M400(4)) - (M300(4))) * (Int2))
                ElseIf ClimbIndex > 2R And ClimbIndex < 2.5R Then
                    T0 = Interpolate(2.0R, 0.5R, ClimbIndex, M300(4), M400(4), M300(5), M400(5), Int2)
                ElseIf ClimbIndex = 2.5R Then
                    T0 = M300(5) + (((M400(5)) - (M300(5))) * (Int2))
                ElseIf ClimbIndex > 2.5R And ClimbIndex < 3R Then
                    T0 = Interpolate(2.5R, 0.5R, ClimbIndex, M300(5), M400(5), M300(6), M400(6), Int2)
                ElseIf ClimbIndex = 3.0R Then
                    ' Worked example: DragIndex 350 at ClimbIndex 3.0 gives 8.4 + (11.2 - 8.4) *
                    ' 0.5 = 9.8.
                    T0 = M300(6) + (((M400(6)) - (M300(6))) * (Int2))
                ElseIf ClimbIndex > 3R And ClimbIndex < 3.5R Then
                    T0 = Interpolate(3.0R, 0.5R, ClimbIndex, M300(6), M400(6), M300(7), M400(7), Int2)
                ElseIf ClimbIndex = 3.5R Then
                    ' Worked example: DragIndex 350 at ClimbIndex 3.5 gives 12.0 + (17.0 - 12.0) *
                    ' 0.5 = 14.5. M400 has levelled off at this point, while M300 still rises for
                    ' one more half-step.
                    T0 = M300(7) + (((M400(7)) - (M300(7))) * (Int2))
                ElseIf ClimbIndex > 3.5R And ClimbIndex < 4R Then
                    T0 = Interpolate(3.5R, 0.5R, ClimbIndex, M300(7), M400(7), M300(8), M400(8), Int2)
                ElseIf ClimbIndex = 4.0R Then
                    ' From climb index 4.0 on, both columns are flat, at 16.5 and 17.0. The rest
                    ' of this segment therefore yields 16.5 + 0.5 * Int2; DragIndex 350 gives
                    ' 16.75.
                    T0 = M300(8) + (((M400(8)) - (M300(8))) * (Int2))
                ElseIf ClimbIndex > 4R And ClimbIndex < 4.5R Then
                    ' The corners here are 16.5, 17.0, 16.5 and 17.0. The two climb rows passed
                    ' are identical, so only Int2 separates the two columns from this interval
                    ' upward.
                    T0 = Interpolate(4.0R, 0.5R, ClimbIndex, M300(8), M400(8), M300(9), M400(9), Int2)
                ElseIf ClimbIndex = 4.5R Then
                    T0 = M300(9) + (((M400(9)) - (M300(9))) * (Int2))
                ElseIf ClimbIndex > 4.5R And ClimbIndex < 5R Then
                    T0 = Interpolate(4.5R, 0.5R, ClimbIndex, M300(9), M400(9), M300(10), M400(10), Int2)
                ElseIf ClimbIndex = 5.0R Then
                    T0 = M300(10) + (((M400(10)) - (M300(10))) * (Int2))
                ElseIf ClimbIndex > 5.0R And ClimbIndex < 5.5R Then
                    T0 = Interpolate(5.0R, 0.5R, ClimbIndex, M300(10), M400(10), M300(11), M400(11), Int2)
                ElseIf ClimbIndex = 5.5R Then
                    T0 = M300(11) + (((M400(11)) - (M300(11))) * (Int2))
                ElseIf ClimbIndex > 5.5R And ClimbIndex < 6.0R Then
                    T0 = Interpolate(5.5R, 0.5R, ClimbIndex, M300(11), M400(11), M300(12), M400(12), Int2)
                ElseIf ClimbIndex = 6.0R Then
                    T0 = M300(12) + (((M400(12)) - (M300(12))) * (Int2))
                ElseIf ClimbIndex > 6.0R And ClimbIndex < 6.5R Then
                    T0 = Interpolate(6.0R, 0.5R, ClimbIndex, M300(12), M400(12), M300(13), M400(13), Int2)
                ElseIf ClimbIndex = 6.5R Then
                    T0 = M300(13) + (((M400(13)) - (M300(13))) * (Int2))
                ElseIf ClimbIndex > 6.5R And ClimbIndex < 7.0R Then
                    T0 = Interpolate(6.5R, 0.5R, ClimbIndex, M300(13), M400(13), M300(14), M400(14), Int2)
                ElseIf ClimbIndex = 7.0R Then
                    T0 = M300(14) + (((M400(14)) - (M300(14))) * (Int2))
                ElseIf ClimbIndex > 7.0R And ClimbIndex < 7.5R Then
                    T0 = Interpolate(7.0R, 0.5R, ClimbIndex, M300(14), M400(14), M300(15), M400(15), Int2)
                ElseIf ClimbIndex = 7.5R Then
                    T0 = M300(15) + (((M400(15)) - (M300(15))) * (Int2))
                ElseIf ClimbIndex > 7.5R And ClimbIndex < 8.0R Then
                    T0 = Interpolate(7.5R, 0.5R, ClimbIndex, M300(15), M400(15), M300(16), M400(16), Int2)
                ElseIf ClimbIndex = 8.0R Then
                    T0 = M300(16) + (((M400(16)) - (M300(16))) * (Int2))
                ElseIf ClimbIndex > 8.0R And ClimbIndex < 8.5R Then
                    T0 = Interpolate(8.0R, 0.5R, ClimbIndex, M300(16), M400(16), M300(17), M400(17), Int2)
                ElseIf ClimbIndex = 8.5R Then
                    T0 = M300(17) + (((M400(17)) - (M300(17))) * (Int2))
                ElseIf ClimbIndex > 8.5R And ClimbIndex < 9.0R Then
                    T0 = Interpolate(8.5R, 0.5R, ClimbIndex, M300(17), M400(17), M300(18), M400(18), Int2)
                ElseIf ClimbIndex = 9.0R Then
                    T0 = M300(18) + (((M400(18)) - (M300(18))) * (Int2))
                ElseIf ClimbIndex > 9.0R And ClimbIndex < 9.5R Then
                    T0 = Interpolate(9.0R, 0.5R, ClimbIndex, M300(18), M400(18), M300(19), M400(19), Int2)
                ElseIf ClimbIndex = 9.5R Then
                    T0 = M300(19) + (((M400(19)) - (M300(19))) * (Int2))
                ElseIf ClimbIndex > 9.5R And ClimbIndex < 10.0R Then
                    T0 = Interpolate(9.5R, 0.5R, ClimbIndex, M300(19), M400(19), M300(20), M400(20), Int2)
                ElseIf ClimbIndex = 10.0R Then
                    T0 = M300(20) + (((M400(20)) - (M300(20))) * (Int2))
                ElseIf ClimbIndex > 10.0R And ClimbIndex < 10.5R Then
                    T0 = Interpolate(10.0R, 0.5R, ClimbIndex, M300(20), M400(20), M300(21), M400(21), Int2)
                ElseIf ClimbIndex = 10.5R Then
                    T0 = M300(21) + (((M400(21)) - (M300(21))) * (Int2))
                ElseIf ClimbIndex > 10.5R And ClimbIndex < 11.0R Then
                    T0 = Interpolate(10.5R, 0.5R, ClimbIndex, M300(21), M400(21), M300(22), M400(22), Int2)
                ElseIf ClimbIndex = 11.0R Then
                    T0 = M300(22) + (((M400(22)) - (M300(22))) * (Int2))
                ElseIf ClimbIndex > 11.0R And ClimbIndex < 11.5R Then
                    T0 = Interpolate(11.0R, 0.5R, ClimbIndex, M300(22), M400(22), M300(23), M400(23), Int2)
                ElseIf ClimbIndex = 11.5R Then
                    T0 = M300(23) + (((M400(23)) - (M300(23))) * (Int2))
                ElseIf ClimbIndex > 11.5R And ClimbIndex < 12.0R Then
                    T0 = Interpolate(11.5R, 0.5R, ClimbIndex, M300(23), M400(23), M300(24), M400(24), Int2)
                ElseIf ClimbIndex = 12.0R Then
                    ' Worked example: DragIndex 390 at ClimbIndex 12 gives Int2 = 0.9 and 16.5 +
                    ' (17.0 - 16.5) * 0.9 = 16.95.
                    T0 = M300(24) + (((M400(24)) - (M300(24))) * (Int2))
                End If
            ElseIf DragIndex = 400.0R Then
                ' DragIndex exactly 400 is the last column and the upper end of the chart; any
                ' larger value falls through every test.
                If ClimbIndex = 0.0R Then
                    T0 = M400(0)
                ElseIf ClimbIndex > 0.0R And ClimbIndex < 0.5R Then
                    ' Worked example: ClimbIndex 0.45 gives Int1 = 0.9 and T0 = 0 - (0 - 1.0) *
                    ' 0.9 = 0.9.
                    Int1 = (ClimbIndex - 0.0R) / (0.5R - 0.0R)
                    T0 = M400(0) - (((M400(0)) - (M400(1))) * (Int1))
                ElseIf ClimbIndex = 0.5R Then
                    T0 = M400(1)
                ElseIf ClimbIndex > 0.5R And ClimbIndex < 1.0R Then
                    Int1 = (ClimbIndex - 0.5R) / (1.0R - 0.5R)
                    ' Worked example: ClimbIndex 0.6 gives Int1 = 0.2 and T0 = 1.0 - (1.0 - 2.1) *
                    ' 0.2 = 1.22.
                    T0 = M400(1) - (((M400(1)) - (M400(2))) * (Int1))
                ElseIf ClimbIndex = 1.0R Then
                    T0 = M400(2)
                ElseIf ClimbIndex > 1.0R And ClimbIndex < 1.5R Then
                    Int1 = (ClimbIndex - 1.0R) / (1.5R - 1.0R)
                    T0 = M400(2) - (((M400(2)) - (M400(3))) * (Int1))
                ElseIf ClimbIndex = 1.5R Then
                    T0 = M400(3)
                ElseIf ClimbIndex > 1.5R And ClimbIndex < 2.0R Then
                    Int1 = (ClimbIndex - 1.5R) / (2.0R - 1.5R)
                    T0 = M400(3) - (((M400(3)) - (M400(4))) * (Int1))
                ElseIf ClimbIndex = 2.0R Then
                    T0 = M400(4)
                ElseIf ClimbIndex > 2.0R And ClimbIndex < 2.5R Then
                    Int1 = (ClimbIndex - 2.0R) / (2.5R - 2.0R)
                    ' Worked example: ClimbIndex 2.3 gives Int1 = 0.6 and T0 = 5.0 - (5.0 - 7.2) *
                    ' 0.6 = 6.32.
                    T0 = M400(4) - (((M400(4)) - (M400(5))) * (Int1))
                ElseIf ClimbIndex = 2.5R Then
                    T0 = M400(5)
                ElseIf ClimbIndex > 2.5R And ClimbIndex < 3.0R Then
                    Int1 = (ClimbIndex - 2.5R) / (3.0R - 2.5R)
                    ' Worked example: ClimbIndex 2.6 gives Int1 = 0.2 and T0 = 7.2 - (7.2 - 11.2)
                    ' * 0.2 = 8.0.
                    T0 = M400(5) - (((M400(5)) - (M400(6))) * (Int1))
                ElseIf ClimbIndex = 3.0R Then
                    T0 = M400(6)
                ElseIf ClimbIndex > 3.0R And ClimbIndex < 3.5R Then
                    Int1 = (ClimbIndex - 3.0R) / (3.5R - 3.0R)
                    ' Worked example: ClimbIndex 3.1 gives Int1 = 0.2 and T0 = 11.2 - (11.2 -
                    ' 17.0) * 0.2 = 12.36.
                    T0 = M400(6) - (((M400(6)) - (M400(7))) * (Int1))
                ElseIf ClimbIndex = 3.5R Then
                    ' From climb index 3.5 on, every M400 entry is 17.0, so each later branch in
                    ' this chain returns 17.0.
                    T0 = M400(7)
                ElseIf ClimbIndex > 3.5R And ClimbIndex < 4.0R Then
                    Int1 = (ClimbIndex - 3.5R) / (4.0R - 3.5R)
                    T0 = M400(7) - (((M400(7)) - (M400(8))) * (Int1))
                ElseIf ClimbIndex = 4.0R Then
                    T0 = M400(8)
                ElseIf ClimbIndex > 4.0R And ClimbIndex < 4.5R Then
                    Int1 = (ClimbIndex - 4.0R) / (4.5R - 4.0R)
                    T0 = M400(8) - (((M400(8)) - (M400(9))) * (Int1))
                ElseIf ClimbIndex = 4.5R Then
                    T0 = M400(9)
                ElseIf ClimbIndex > 4.5R And ClimbIndex < 5.0R Then
                    Int1 = (ClimbIndex - 4.5R) / (5.0R - 4.5R)
                    T0 = M400(9) - (((M400(9)) - (M400(10))) * (Int1))
                ElseIf ClimbIndex = 5.0R Then
                    T0 = M400(10)
                ElseIf ClimbIndex > 5.0R And ClimbIndex < 5.5R Then
                    Int1 = (ClimbIndex - 5.0R) / (5.5R - 5.0R)
                    T0 = M400(10) - (((M400(10)) - (M400(11))) * (Int1))
                ElseIf ClimbIndex = 5.5R Then
                    T0 = M400(11)
                ElseIf ClimbIndex > 5.5R And ClimbIndex < 6.0R Then
                    Int1 = (ClimbIndex - 5.5R) / (6.0R - 5.5R)
                    T0 = M400(11) - (((M400(11)) - (M400(12))) * (Int1))
                ElseIf ClimbIndex = 6.0R Then
                    T0 = M400(12)
                ElseIf ClimbIndex > 6.0R And ClimbIndex < 6.5R Then
                    Int1 = (ClimbIndex - 6.0R) / (6.5R - 6.0R)
                    T0 = M400(12) - (((M400(12)) - (M400(13))) * (Int1))
                ElseIf ClimbIndex = 6.5R Then
                    T0 = M400(13)
                ElseIf ClimbIndex > 6.5R And ClimbIndex < 7.0R Then
                    Int1 = (ClimbIndex - 6.5R) / (7.0R - 6.5R)
                    T0 = M400(13) - (((M400(13)) - (M400(14))) * (Int1))
                ElseIf ClimbIndex = 7.0R Then
                    T0 = M400(14)
                ElseIf ClimbIndex > 7.0R And ClimbIndex < 7.5R Then
                    Int1 = (ClimbIndex - 7.0R) / (7.5R - 7.0R)
                    T0 = M400(14) - (((M400(14)) - (M400(15))) * (Int1))
                ElseIf ClimbIndex = 7.5R Then
                    T0 = M400(15)
                ElseIf ClimbIndex > 7.5R And ClimbIndex < 8.0R Then
                    Int1 = (ClimbIndex - 7.5R) / (8.0R - 7.5R)
                    T0 = M400(15) - (((M400(15)) - (M400(16))) * (Int1))
                ElseIf ClimbIndex = 8.0R Then
                    T0 = M400(16)
                ElseIf ClimbIndex > 8.0R And ClimbIndex < 8.5R Then
                    Int1 = (ClimbIndex - 8.0R) / (8.5R - 8.0R)
                    T0 = M400(16) - (((M400(16)) - (M400(17))) * (Int1))
                ElseIf ClimbIndex = 8.5R Then
                    T0 = M400(17)
                ElseIf ClimbIndex > 8.5R And ClimbIndex < 9.0R Then
                    Int1 = (ClimbIndex - 8.5R) / (9.0R - 8.5R)
                    T0 = M400(17) - (((M400(17)) - (M400(18))) * (Int1))
                ElseIf ClimbIndex = 9.0R Then
                    T0 = M400(18)
                ElseIf ClimbIndex > 9.0R And ClimbIndex < 9.5R Then
                    Int1 = (ClimbIndex - 9.0R) / (9.5R - 9.0R)
                    T0 = M400(18) - (((M400(18)) - (M400(19))) * (Int1))
                ElseIf ClimbIndex = 9.5R Then
                    T0 = M400(19)
                ElseIf ClimbIndex > 9.5R And ClimbIndex < 10.0R Then
                    Int1 = (ClimbIndex - 9.5R) / (10.0R - 9.5R)
                    T0 = M400(19) - (((M400(19)) - (M400(20))) * (Int1))
                ElseIf ClimbIndex = 10.0R Then
                    T0 = M400(20)
                ElseIf ClimbIndex > 10.0R And ClimbIndex < 10.5R Then
                    Int1 = (ClimbIndex - 10.0R) / (10.5R - 10.0R)
                    T0 = M400(20) - (((M400(20)) - (M400(21))) * (Int1))
                ElseIf ClimbIndex = 10.5R Then
                    T0 = M400(21)
                ElseIf ClimbIndex > 10.5R And ClimbIndex < 11.0R Then
                    Int1 = (ClimbIndex - 10.5R) / (11.0R - 10.5R)
                    T0 = M400(21) - (((M400(21)) - (M400(22))) * (Int1))
                ElseIf ClimbIndex = 11.0R Then
                    T0 = M400(22)
                ElseIf ClimbIndex > 11.0R And ClimbIndex < 11.5R Then
                    Int1 = (ClimbIndex - 11.0R) / (11.5R - 11.0R)
                    T0 = M400(22) - (((M400(22)) - (M400(23))) * (Int1))
                ElseIf ClimbIndex = 11.5R Then
                    T0 = M400(23)
                ElseIf ClimbIndex > 11.5R And ClimbIndex < 12.0R Then
                    Int1 = (ClimbIndex - 11.5R) / (12.0R - 11.5R)
                    T0 = M400(23) - (((M400(23)) - (M400(24))) * (Int1))
                ElseIf ClimbIndex = 12.0R Then
                    ' ClimbIndex 12 at DragIndex 400 returns 17.0. This is the last assignment of
                    ' T0 in the lookup, and any path that skips every branch leaves T0 at 0 for
                    ' the temperature step.
                    T0 = M400(24)
                End If
            End If
        End If

        ' The temperature correction is a percentage of the chart time: 0.33 percent per unit of
        ' ISA_Dev below standard, 2.9 percent per unit above, and nothing at exactly 0. Worked
        ' example: T0 10.0 with ISA_Dev -10 gives 10 + 0.1 * (-3.3) = 9.67. The overall factor is
        ' 1 + 0.0033 * ISA_Dev, which reaches 0 near ISA_Dev -303 and is negative below that.
        ' Multiplying by the Double 0.33R widens the Int32 first, so the product cannot overflow
        ' as an integer.
        If ISA_Dev < 0 Then
            ' Because T0 is divided by 100 before the multiply, the correction is proportional to
            ' T0. Worked example: T0 18.8 with ISA_Dev -20 gives 0.33 * -20 = -6.6, and then 18.8
            ' + 0.188 * (-6.6) = 18.8 - 1.2408 = 17.5592.
            T0 = ((T0) + (((T0) / 100.0R) * (0.33R * ISA_Dev)))
        ElseIf ISA_Dev > 0 Then
            ' Worked example: T0 10.0 with ISA_Dev +5 gives 10 + 0.1 * 14.5 = 11.45. No upper
            ' limit is applied, so the time keeps growing by 2.9 percent of the chart value for
            ' each further unit.
            T0 = ((T0) + (((T0) / 100.0R) * (2.9R * ISA_Dev)))
        End If


        ' The temperature correction only scales T0. A result of 0, whether from climb index 0 or
        ' from an input outside the chart, therefore stays 0 at any ISA_Dev.
        Return T0

    End Function


End Class
