Imports System.Math
Partial Public Class clsPW220

    ''' <summary>
    ''' Returns the chart climb distance for a climb index and drag index, then scales it by the
    ''' temperature deviation. ClimbIndex is read on a grid from 0 to 12 in steps of 0.5, and
    ''' DragIndex on table breakpoints 0, 50, 100, 150, 200, 300 and 400. Values on a breakpoint
    ''' read one table directly, and values between breakpoints are blended. A ClimbIndex outside 0
    ''' to 12, a DragIndex outside 0 to 400, or a NaN in either matches no branch. In those cases
    ''' the function returns 0, whatever ISA_Dev is.
    ''' </summary>
    Function ABClimbDistance(ByVal ClimbIndex As Double, ByVal DragIndex As Double, ByVal ISA_Dev As Integer) As Double
        ' Holds its Double default of 0 until a branch assigns it. That is why unmatched inputs
        ' come out as 0, not as an error. The temperature step below multiplies this value, so a 0
        ' stays 0 through it.
        Dim ClimbDistance As Double
        ' Holds the fractional position of DragIndex between the two neighbouring tables, strictly
        ' between 0 and 1. Only the blend branches set it.
        Dim RefDistance As Double
        ' Holds the fractional position of ClimbIndex inside one 0.5 step, strictly between 0 and
        ' 1. Only the branches that read a single table set it.
        Dim X As Double
        ' Each table has 25 entries. Entry i belongs to ClimbIndex i * 0.5, so entry 1 is
        ' ClimbIndex 0.5 and entry 24 is ClimbIndex 12. DistanceB1 is the table read when
        ' DragIndex is exactly 0. Adding an entry would also need matching ElseIf pairs in every
        ' branch below, because the branches index the arrays by hand.
        Dim DistanceB1(0 To 24) As Double
        ' DistanceB2 is read at DragIndex 50.
        Dim DistanceB2(0 To 24) As Double
        ' DistanceB3 is read at DragIndex 100.
        Dim DistanceB3(0 To 24) As Double
        ' DistanceB4 is read at DragIndex 150.
        Dim DistanceB4(0 To 24) As Double
        ' DistanceB5 is read at DragIndex 200. From here the breakpoints are 100 apart rather than
        ' 50, which changes the divisor in the blend branches.
        Dim DistanceB5(0 To 24) As Double
        ' DistanceB6 is read at DragIndex 300.
        Dim DistanceB6(0 To 24) As Double
        ' DistanceB7 is read at DragIndex 400, the highest breakpoint. No table lies beyond it.
        Dim DistanceB7(0 To 24) As Double

        ' The tables are local, so all 175 entries are filled again on every call. Nothing outside
        ' this function can change them between calls. Every table starts at 0, so ClimbIndex 0
        ' yields 0 for any DragIndex.
        DistanceB1(0) = 0
        ' Entry 1 sits at ClimbIndex 0.5. At DragIndex 0, a ClimbIndex of 0.25 gives X = 0.5 and
        ' returns 0 + 1.3 * 0.5 = 0.65 before the temperature step, halfway between entries 0 and
        ' 1.
        DistanceB1(1) = 1.3
        ' The step from entry 1 to entry 2 is 1.2, smaller than the 1.3 before it. Slopes
        ' therefore change from one half step to the next, and the result is piecewise linear
        ' rather than smooth across ClimbIndex.
        DistanceB1(2) = 2.5
        ' Entries 2 to 4 rise by 1.8 and then 1.7, the steepest stretch of this table. A
        ' ClimbIndex between 1 and 2 therefore moves the result faster than anywhere else at zero
        ' drag.
        DistanceB1(3) = 4.3
        DistanceB1(4) = 6
        ' From entry 4 to entry 6 the table rises by only 1 per half step. At zero drag,
        ' ClimbIndex 2 to 3 adds just 2 to the distance.
        DistanceB1(5) = 7
        DistanceB1(6) = 8
        ' From entry 6 through entry 14, each half step adds exactly 1.5. This stretch is a single
        ' straight line, from 8 at ClimbIndex 3 to 20 at ClimbIndex 7, and it gives the same slope
        ' in every interval arm that covers it.
        DistanceB1(7) = 9.5
        DistanceB1(8) = 11
        DistanceB1(9) = 12.5
        DistanceB1(10) = 14
        DistanceB1(11) = 15.5
        DistanceB1(12) = 17
        DistanceB1(13) = 18.5
        DistanceB1(14) = 20
        ' Entries 14 to 24 repeat the increments of entries 0 to 10, shifted up by 20. For
        ' example, entry 15 is 1.3 above entry 14, just as entry 1 is 1.3 above entry 0, and entry
        ' 24 is 34 = 14 + 20.
        DistanceB1(15) = 21.3
        DistanceB1(16) = 22.5
        DistanceB1(17) = 24.3
        DistanceB1(18) = 26
        DistanceB1(19) = 27
        DistanceB1(20) = 28
        DistanceB1(21) = 29.5
        DistanceB1(22) = 31
        DistanceB1(23) = 32.5
        ' At 34, DistanceB1 ends lower than the other six tables at ClimbIndex 12. Every blend
        ' below DragIndex 50 therefore starts from the smallest top value.
        DistanceB1(24) = 34

        DistanceB2(0) = 0
        ' At ClimbIndex 0.5 this table is only 0.3 above DistanceB1(1). A drag change from 0 to 50
        ' barely moves the result at small climb indices.
        DistanceB2(1) = 1.6
        DistanceB2(2) = 3.3
        DistanceB2(3) = 4.9
        DistanceB2(4) = 6.5
        ' Entry 5 is 8, one more than DistanceB1(5). The gap between the two tables widens as
        ' ClimbIndex grows, so drag matters more at larger climb indices.
        DistanceB2(5) = 8
        DistanceB2(6) = 9.5
        DistanceB2(7) = 11.2
        DistanceB2(8) = 13
        DistanceB2(9) = 14.5
        DistanceB2(10) = 16
        DistanceB2(11) = 17.8
        DistanceB2(12) = 19.5
        DistanceB2(13) = 21.1
        ' At ClimbIndex 7 the gap to DistanceB1 has grown to 2.8 (22.8 against 20).
        DistanceB2(14) = 22.8
        DistanceB2(15) = 24.3
        DistanceB2(16) = 25.8
        DistanceB2(17) = 27.9
        DistanceB2(18) = 30
        DistanceB2(19) = 31.5
        DistanceB2(20) = 33
        DistanceB2(21) = 35
        DistanceB2(22) = 37
        DistanceB2(23) = 39
        ' The top entry is 7 above DistanceB1(24), the largest gap between these two tables.
        ' Blends at ClimbIndex 12 below DragIndex 50 therefore change fastest with drag.
        DistanceB2(24) = 41

        DistanceB3(0) = 0
        ' Entries 1 and 2 are 2 and 4, so the DragIndex 100 table is a straight line from
        ' ClimbIndex 0 to 1 with a slope of 4 per unit.
        DistanceB3(1) = 2
        DistanceB3(2) = 4
        DistanceB3(3) = 5.5
        DistanceB3(4) = 7
        DistanceB3(5) = 9
        ' Entries 4 to 7 each add 2. DistanceB3 therefore runs straight from 7 at ClimbIndex 2 to
        ' 13 at ClimbIndex 3.5.
        DistanceB3(6) = 11
        DistanceB3(7) = 13
        DistanceB3(8) = 14.9
        DistanceB3(9) = 16.5
        DistanceB3(10) = 18
        DistanceB3(11) = 20
        DistanceB3(12) = 22
        DistanceB3(13) = 23.8
        DistanceB3(14) = 25.5
        DistanceB3(15) = 27.3
        DistanceB3(16) = 29
        DistanceB3(17) = 31.5
        DistanceB3(18) = 34
        ' Entries 18 to 24 add 2 and then 2.5 in turn, ending at 48 at ClimbIndex 12.
        DistanceB3(19) = 36
        DistanceB3(20) = 38
        DistanceB3(21) = 40.5
        DistanceB3(22) = 43
        DistanceB3(23) = 45.5
        DistanceB3(24) = 48

        DistanceB4(0) = 0
        ' At DragIndex 150 the first half step gives 2.1, only 0.1 above DistanceB3(1). At small
        ' climb indices the blends between 100 and 150 barely depend on drag.
        DistanceB4(1) = 2.1
        DistanceB4(2) = 4.3
        DistanceB4(3) = 6.1
        DistanceB4(4) = 8
        DistanceB4(5) = 10
        DistanceB4(6) = 12
        DistanceB4(7) = 14.1
        DistanceB4(8) = 16.2
        DistanceB4(9) = 18.1
        DistanceB4(10) = 20
        DistanceB4(11) = 22.3
        DistanceB4(12) = 24.5
        DistanceB4(13) = 26.8
        DistanceB4(14) = 29
        DistanceB4(15) = 31.5
        ' Entry 16 is 34, the same value as DistanceB1(24). The DragIndex 150 table reaches at
        ' ClimbIndex 8 what the zero-drag table reaches only at 12.
        DistanceB4(16) = 34
        DistanceB4(17) = 37
        DistanceB4(18) = 40
        DistanceB4(19) = 43
        DistanceB4(20) = 46
        DistanceB4(21) = 49.3
        ' Entry 22 is 52, so the last rising step of this table, up to 55.3 at entry 23, adds 3.3.
        DistanceB4(22) = 52
        DistanceB4(23) = 55.3
        ' This entry repeats entry 23. The DragIndex 150 curve is therefore flat from ClimbIndex
        ' 11.5 to 12.
        DistanceB4(24) = 55.3

        DistanceB5(0) = 0
        ' Every non-zero entry of DistanceB5 is above the matching DistanceB4 entry. The
        ' grid-point blends between DragIndex 150 and 200 therefore never fall as DragIndex rises.
        DistanceB5(1) = 2.3
        DistanceB5(2) = 4.5
        DistanceB5(3) = 6.8
        DistanceB5(4) = 9
        DistanceB5(5) = 11
        DistanceB5(6) = 13
        DistanceB5(7) = 15.3
        DistanceB5(8) = 17.5
        DistanceB5(9) = 19.8
        DistanceB5(10) = 22
        DistanceB5(11) = 24.5
        DistanceB5(12) = 27
        DistanceB5(13) = 29.8
        DistanceB5(14) = 32.5
        DistanceB5(15) = 35.8
        DistanceB5(16) = 39
        DistanceB5(17) = 42.5
        DistanceB5(18) = 46
        ' Entry 19 is 50 at ClimbIndex 9.5. The last two rising steps add 4 each, reaching 58 at
        ' entry 21, where the table levels out.
        DistanceB5(19) = 50
        DistanceB5(20) = 54
        DistanceB5(21) = 58
        ' From entry 21 on, DistanceB5 holds 58. At DragIndex 200 the distance stops growing above
        ' ClimbIndex 10.5.
        DistanceB5(22) = 58
        DistanceB5(23) = 58
        DistanceB5(24) = 58

        DistanceB6(0) = 0
        ' At ClimbIndex 0.5 DistanceB6 gives 2.5, which is 0.2 above DistanceB5(1).
        DistanceB6(1) = 2.5
        DistanceB6(2) = 5
        DistanceB6(3) = 7.8
        DistanceB6(4) = 10.5
        DistanceB6(5) = 13.3
        DistanceB6(6) = 16
        DistanceB6(7) = 19
        DistanceB6(8) = 22
        DistanceB6(9) = 24.5
        DistanceB6(10) = 27
        DistanceB6(11) = 30
        ' Entries 10 to 12 add 3 each, so ClimbIndex 5 to 6 runs straight from 27 to 33 at
        ' DragIndex 300.
        DistanceB6(12) = 33
        DistanceB6(13) = 36.5
        DistanceB6(14) = 40
        DistanceB6(15) = 43.8
        DistanceB6(16) = 47.5
        DistanceB6(17) = 51.8
        DistanceB6(18) = 56
        ' At ClimbIndex 9.5 DistanceB6 reaches 60, which is 10 above DistanceB5(19). Entry 18
        ' shows the same gap of 10 (56 against 46), and no other entry of this pair differs by
        ' more.
        DistanceB6(19) = 60
        ' From entry 19 on, DistanceB6 holds 60. At DragIndex 300 the distance stops growing above
        ' ClimbIndex 9.5.
        DistanceB6(20) = 60
        DistanceB6(21) = 60
        DistanceB6(22) = 60
        DistanceB6(23) = 60
        DistanceB6(24) = 60

        DistanceB7(0) = 0
        ' DistanceB7 starts at 2.8, the largest first step of the seven tables, so even small
        ' climb indices give the longest distances at DragIndex 400.
        DistanceB7(1) = 2.8
        DistanceB7(2) = 5.5
        DistanceB7(3) = 8.3
        DistanceB7(4) = 11
        DistanceB7(5) = 14.3
        DistanceB7(6) = 17.5
        DistanceB7(7) = 21
        DistanceB7(8) = 24.5
        DistanceB7(9) = 28.3
        ' Entries 8 to 12 add 3.8, 3.7, 4 and 4. Over these entries the DragIndex 400 table climbs
        ' faster than the others; DistanceB6 adds 2.5 to 3 per step over the same range.
        DistanceB7(10) = 32
        DistanceB7(11) = 36
        DistanceB7(12) = 40
        DistanceB7(13) = 44.7
        DistanceB7(14) = 49.3
        DistanceB7(15) = 54.2
        ' Entry 16 reaches 59. From entry 19 on, DistanceB6 holds 60. At ClimbIndex 9.5 and above,
        ' the DragIndex 400 table therefore sits below the DragIndex 300 table, even though
        ' everywhere lower down a higher DragIndex gives a larger entry.
        DistanceB7(16) = 59
        ' From entry 16 on, DistanceB7 holds 59. At DragIndex 400 the distance stops growing above
        ' ClimbIndex 8.
        DistanceB7(17) = 59
        DistanceB7(18) = 59
        DistanceB7(19) = 59
        DistanceB7(20) = 59
        DistanceB7(21) = 59
        DistanceB7(22) = 59
        DistanceB7(23) = 59
        DistanceB7(24) = 59

        ' The drag chain tests each breakpoint for equality, then each open interval between
        ' breakpoints. The ranges do not overlap, so the order of the ElseIf arms does not change
        ' the result. Every DragIndex from 0 to 400 lands in exactly one arm.
        If DragIndex = 0 Then
            ' Each climb chain pairs an equality test on a half step with the open interval above
            ' it. Half steps such as 0.5 and 11.5 are exact in binary floating point, so the
            ' equality tests match inputs typed on the grid. A value a hair off the grid falls
            ' into the neighbouring interval, which gives almost the same result.
            If ClimbIndex = 0 Then
                ' The equality arm for 0 sits before the open interval above it. Zero fails the
                ' test ClimbIndex > 0, so swapping the two arms would not change which one runs.
                ClimbDistance = DistanceB1(0)
            ElseIf ClimbIndex > 0 And ClimbIndex < 0.5 Then
                ' For example, ClimbIndex 0.2 gives X = 0.4.
                X = (ClimbIndex - 0) / 0.5
                ' The form Dist(i) - (Dist(i) - Dist(i+1)) * X is ordinary linear interpolation
                ' from entry i toward entry i+1. With X = 0.4 this gives 0 + 1.3 * 0.4 = 0.52.
                ClimbDistance = DistanceB1(0) - (DistanceB1(0) - DistanceB1(1)) * X
            ElseIf ClimbIndex = 0.5 Then
                ' On a grid point X is never assigned and keeps its default of 0. The entry is
                ' copied as it stands, so ClimbIndex 0.5 gives 1.3.
                ClimbDistance = DistanceB1(1)
            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1 Then
                X = (ClimbIndex - 0.5) / 0.5
                ' For example, ClimbIndex 0.8 gives X = 0.6 and 1.3 + (2.5 - 1.3) * 0.6 = 2.02.
                ClimbDistance = DistanceB1(1) - (DistanceB1(1) - DistanceB1(2)) * X
            ElseIf ClimbIndex = 1 Then
                ClimbDistance = DistanceB1(2)
            ElseIf ClimbIndex > 1 And ClimbIndex < 1.5 Then
                X = (ClimbIndex - 1) / 0.5
                ' For example, ClimbIndex 1.2 gives X = 0.4 and 2.5 + (4.3 - 2.5) * 0.4 = 3.22.
                ClimbDistance = DistanceB1(2) - (DistanceB1(2) - DistanceB1(3)) * X
            ElseIf ClimbIndex = 1.5 Then
                ClimbDistance = DistanceB1(3)
            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2 Then
                X = (ClimbIndex - 1.5) / 0.5
                ' For example, ClimbIndex 1.75 gives X = 0.5 and 4.3 + (6 - 4.3) * 0.5 = 5.15. At
                ' ISA_Dev +10 the temperature step then turns this into 5.15 * 1.25 = 6.4375.
                ClimbDistance = DistanceB1(3) - (DistanceB1(3) - DistanceB1(4)) * X
            ElseIf ClimbIndex = 2 Then
                ClimbDistance = DistanceB1(4)
            ElseIf ClimbIndex > 2 And ClimbIndex < 2.5 Then
                X = (ClimbIndex - 2) / 0.5
                ' ClimbIndex 2.25 lies halfway between entries 4 and 5, so this gives 6 + (7 - 6)
                ' * 0.5 = 6.5.
                ClimbDistance = DistanceB1(4) - (DistanceB1(4) - DistanceB1(5)) * X
            ElseIf ClimbIndex = 2.5 Then
                ClimbDistance = DistanceB1(5)
            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3 Then
                X = (ClimbIndex - 2.5) / 0.5
                ' Entries 5 and 6 differ by 1, so each 0.1 of ClimbIndex in this interval adds 0.2
                ' to the result.
                ClimbDistance = DistanceB1(5) - (DistanceB1(5) - DistanceB1(6)) * X
            ElseIf ClimbIndex = 3 Then
                ClimbDistance = DistanceB1(6)
            ElseIf ClimbIndex > 3 And ClimbIndex < 3.5 Then
                X = (ClimbIndex - 3) / 0.5
                ' ClimbIndex 3.25 gives X = 0.5 and 8 + (9.5 - 8) * 0.5 = 8.75. At ISA_Dev -10 the
                ' temperature step scales this by 1 - 0.083 = 0.917, giving 8.02375.
                ClimbDistance = DistanceB1(6) - (DistanceB1(6) - DistanceB1(7)) * X
            ElseIf ClimbIndex = 3.5 Then
                ClimbDistance = DistanceB1(7)
            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4 Then
                X = (ClimbIndex - 3.5) / 0.5
                ClimbDistance = DistanceB1(7) - (DistanceB1(7) - DistanceB1(8)) * X
            ElseIf ClimbIndex = 4 Then
                ClimbDistance = DistanceB1(8)
            ElseIf ClimbIndex > 4 And ClimbIndex < 4.5 Then
                X = (ClimbIndex - 4) / 0.5
                ClimbDistance = DistanceB1(8) - (DistanceB1(8) - DistanceB1(9)) * X
            ElseIf ClimbIndex = 4.5 Then
                ClimbDistance = DistanceB1(9)
            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5 Then
                X = (ClimbIndex - 4.5) / 0.5
                ' ClimbIndex 4.75 gives X = 0.5 and 12.5 + (14 - 12.5) * 0.5 = 13.25.
                ClimbDistance = DistanceB1(9) - (DistanceB1(9) - DistanceB1(10)) * X
            ElseIf ClimbIndex = 5 Then
                ClimbDistance = DistanceB1(10)
            ElseIf ClimbIndex > 5 And ClimbIndex < 5.5 Then
                X = (ClimbIndex - 5) / 0.5
                ClimbDistance = DistanceB1(10) - (DistanceB1(10) - DistanceB1(11)) * X
            ElseIf ClimbIndex = 5.5 Then
                ClimbDistance = DistanceB1(11)
            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6 Then
                X = (ClimbIndex - 5.5) / 0.5
                ClimbDistance = DistanceB1(11) - (DistanceB1(11) - DistanceB1(12)) * X
            ElseIf ClimbIndex = 6 Then
                ClimbDistance = DistanceB1(12)
            ElseIf ClimbIndex > 6 And ClimbIndex < 6.5 Then
                X = (ClimbIndex - 6) / 0.5
                ' ClimbIndex 6.1 gives X = (6.1 - 6) / 0.5 = 0.2 and 17 + (18.5 - 17) * 0.2 =
                ' 17.3.
                ClimbDistance = DistanceB1(12) - (DistanceB1(12) - DistanceB1(13)) * X
            ElseIf ClimbIndex = 6.5 Then
                ClimbDistance = DistanceB1(13)
            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7 Then
                X = (ClimbIndex - 6.5) / 0.5
                ClimbDistance = DistanceB1(13) - (DistanceB1(13) - DistanceB1(14)) * X
            ElseIf ClimbIndex = 7 Then
                ClimbDistance = DistanceB1(14)
            ElseIf ClimbIndex > 7 And ClimbIndex < 7.5 Then
                X = (ClimbIndex - 7) / 0.5
                ' ClimbIndex 7.4 gives X = 0.8 and 20 + (21.3 - 20) * 0.8 = 21.04.
                ClimbDistance = DistanceB1(14) - (DistanceB1(14) - DistanceB1(15)) * X
            ElseIf ClimbIndex = 7.5 Then
                ClimbDistance = DistanceB1(15)
            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8 Then
                X = (ClimbIndex - 7.5) / 0.5
                ClimbDistance = DistanceB1(15) - (DistanceB1(15) - DistanceB1(16)) * X
            ElseIf ClimbIndex = 8 Then
                ClimbDistance = DistanceB1(16)
            ElseIf ClimbIndex > 8 And ClimbIndex < 8.5 Then
                X = (ClimbIndex - 8) / 0.5
                ' ClimbIndex 8.25 gives X = 0.5 and 22.5 + (24.3 - 22.5) * 0.5 = 23.4.
                ClimbDistance = DistanceB1(16) - (DistanceB1(16) - DistanceB1(17)) * X
            ElseIf ClimbIndex = 8.5 Then
                ClimbDistance = DistanceB1(17)
            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9 Then
                X = (ClimbIndex - 8.5) / 0.5
                ClimbDistance = DistanceB1(17) - (DistanceB1(17) - DistanceB1(18)) * X
            ElseIf ClimbIndex = 9 Then
                ClimbDistance = DistanceB1(18)
            ElseIf ClimbIndex > 9 And ClimbIndex < 9.5 Then
                X = (ClimbIndex - 9) / 0.5
                ' ClimbIndex 9.3 gives X = 0.6 and 26 + (27 - 26) * 0.6 = 26.6.
                ClimbDistance = DistanceB1(18) - (DistanceB1(18) - DistanceB1(19)) * X
            ElseIf ClimbIndex = 9.5 Then
                ClimbDistance = DistanceB1(19)
            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10 Then
                X = (ClimbIndex - 9.5) / 0.5
                ClimbDistance = DistanceB1(19) - (DistanceB1(19) - DistanceB1(20)) * X
            ElseIf ClimbIndex = 10 Then
                ClimbDistance = DistanceB1(20)
            ElseIf ClimbIndex > 10 And ClimbIndex < 10.5 Then
                X = (ClimbIndex - 10) / 0.5
                ' ClimbIndex 10.25 gives X = 0.5 and 28 + (29.5 - 28) * 0.5 = 28.75.
                ClimbDistance = DistanceB1(20) - (DistanceB1(20) - DistanceB1(21)) * X
            ElseIf ClimbIndex = 10.5 Then
                ClimbDistance = DistanceB1(21)
            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11 Then
                X = (ClimbIndex - 10.5) / 0.5
                ClimbDistance = DistanceB1(21) - (DistanceB1(21) - DistanceB1(22)) * X
            ElseIf ClimbIndex = 11 Then
                ClimbDistance = DistanceB1(22)
            ElseIf ClimbIndex > 11 And ClimbIndex < 11.5 Then
                X = (ClimbIndex - 11) / 0.5
                ' ClimbIndex 11.2 gives X = 0.4 and 31 + (32.5 - 31) * 0.4 = 31.6.
                ClimbDistance = DistanceB1(22) - (DistanceB1(22) - DistanceB1(23)) * X
            ElseIf ClimbIndex = 11.5 Then
                ClimbDistance = DistanceB1(23)
            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12 Then
                X = (ClimbIndex - 11.5) / 0.5
                ' ClimbIndex 11.9 gives X = 0.8 and 32.5 + (34 - 32.5) * 0.8 = 33.7, which is the
                ' largest value this branch reaches short of ClimbIndex 12 itself.
                ClimbDistance = DistanceB1(23) - (DistanceB1(23) - DistanceB1(24)) * X
            ElseIf ClimbIndex = 12 Then
                ' ClimbIndex 12 reads the last entry. Anything above 12 leaves the chain without a
                ' match, which is why the result falls back to 0.
                ClimbDistance = DistanceB1(24)
            End If
        ElseIf DragIndex > 0 And DragIndex < 50 Then
            ' Blends DistanceB1 at DragIndex 0 with DistanceB2 at 50. The "- 0" marks the lower
            ' breakpoint so the form matches the later ranges. DragIndex 20 gives a fraction of
            ' 0.4.
            RefDistance = (DragIndex - 0) / 50

            ' RefDistance is already set here but is not read. Both corner tables give 0 at
            ' ClimbIndex 0, so the lower table alone gives the blended value.
            If ClimbIndex = 0 Then
                ' The lower table's first entry is returned without blending. Both tables hold 0
                ' there, so a blend would give the same value.
                ClimbDistance = DistanceB1(0)
            ElseIf ClimbIndex > 0 And ClimbIndex < 0.5 Then
                ' The Interpolate arguments are, in order: the lower climb breakpoint, the climb
                ' step of 0.5, the climb index, the lower drag table at the lower breakpoint, the
                ' upper drag table at the lower breakpoint, the lower drag table at the next
                ' breakpoint, the upper drag table at the next breakpoint, and the drag fraction.
                ' Every call in this function keeps that order. Only the breakpoint, the table
                ' pair and the entry indices change from call to call.
                ClimbDistance = Interpolate(0, 0.5, ClimbIndex, DistanceB1(0), DistanceB2(0), DistanceB1(1), DistanceB2(1), RefDistance)
            ElseIf ClimbIndex = 0.5 Then
                ' On a climb grid point, only the drag direction needs blending. For example,
                ' DragIndex 20 at ClimbIndex 0.5 gives 1.3 + (1.6 - 1.3) * 0.4 = 1.42.
                ClimbDistance = DistanceB1(1) + (DistanceB2(1) - DistanceB1(1)) * RefDistance
            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1 Then
                ' Between ClimbIndex 0.5 and 1 the corners passed are 1.3 and 1.6 at the lower
                ' climb point and 2.5 and 3.3 at the upper one. The first argument, 0.5, is the
                ' climb point that ClimbIndex is measured from.
                ClimbDistance = Interpolate(0.5, 0.5, ClimbIndex, DistanceB1(1), DistanceB2(1), DistanceB1(2), DistanceB2(2), RefDistance)
            ElseIf ClimbIndex = 1 Then
                ' For example, DragIndex 25 at ClimbIndex 1 gives a fraction of 0.5 and 2.5 + (3.3
                ' - 2.5) * 0.5 = 2.9.
                ClimbDistance = DistanceB1(2) + (DistanceB2(2) - DistanceB1(2)) * RefDistance
            ElseIf ClimbIndex > 1 And ClimbIndex < 1.5 Then
                ' The corners here are 2.5, 3.3, 4.3 and 4.9, taken from entries 2 and 3 of both
                ' tables. The first argument 1 must match the lower climb point of this arm's
                ' test, or the climb position passed would be off by a half step.
                ClimbDistance = Interpolate(1, 0.5, ClimbIndex, DistanceB1(2), DistanceB2(2), DistanceB1(3), DistanceB2(3), RefDistance)
            ElseIf ClimbIndex = 1.5 Then
                ' For example, DragIndex 10 gives a fraction of 0.2, and ClimbIndex 1.5 then
                ' yields 4.3 + (4.9 - 4.3) * 0.2 = 4.42.
                ClimbDistance = DistanceB1(3) + (DistanceB2(3) - DistanceB1(3)) * RefDistance
            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2 Then
                ClimbDistance = Interpolate(1.5, 0.5, ClimbIndex, DistanceB1(3), DistanceB2(3), DistanceB1(4), DistanceB2(4), RefDistance)
            ElseIf ClimbIndex = 2 Then
                ClimbDistance = DistanceB1(4) + (DistanceB2(4) - DistanceB1(4)) * RefDistance
            ElseIf ClimbIndex > 2 And ClimbIndex < 2.5 Then
                ClimbDistance = Interpolate(2, 0.5, ClimbIndex, DistanceB1(4), DistanceB2(4), DistanceB1(5), DistanceB2(5), RefDistance)
            ElseIf ClimbIndex = 2.5 Then
                ' DragIndex 40 gives a fraction of 0.8, so ClimbIndex 2.5 yields 7 + (8 - 7) * 0.8
                ' = 7.8.
                ClimbDistance = DistanceB1(5) + (DistanceB2(5) - DistanceB1(5)) * RefDistance
            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3 Then
                ClimbDistance = Interpolate(2.5, 0.5, ClimbIndex, DistanceB1(5), DistanceB2(5), DistanceB1(6), DistanceB2(6), RefDistance)
            ElseIf ClimbIndex = 3 Then
                ClimbDistance = DistanceB1(6) + (DistanceB2(6) - DistanceB1(6)) * RefDistance
            ElseIf ClimbIndex > 3 And ClimbIndex < 3.5 Then
                ' The entry indices always equal twice the climb breakpoint: breakpoint 3 pairs
                ' entries 6 and 7. Keeping that pairing is what ties each interval arm to its own
                ' corners. Copying an arm without updating both the breakpoint and the indices
                ' would blend the wrong part of the table.
                ClimbDistance = Interpolate(3, 0.5, ClimbIndex, DistanceB1(6), DistanceB2(6), DistanceB1(7), DistanceB2(7), RefDistance)
            ElseIf ClimbIndex = 3.5 Then
                ' DragIndex 25 at ClimbIndex 3.5 gives 9.5 + (11.2 - 9.5) * 0.5 = 10.35.
                ClimbDistance = DistanceB1(7) + (DistanceB2(7) - DistanceB1(7)) * RefDistance
            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4 Then
                ClimbDistance = Interpolate(3.5, 0.5, ClimbIndex, DistanceB1(7), DistanceB2(7), DistanceB1(8), DistanceB2(8), RefDistance)
            ElseIf ClimbIndex = 4 Then
                ClimbDistance = DistanceB1(8) + (DistanceB2(8) - DistanceB1(8)) * RefDistance
            ElseIf ClimbIndex > 4 And ClimbIndex < 4.5 Then
                ClimbDistance = Interpolate(4, 0.5, ClimbIndex, DistanceB1(8), DistanceB2(8), DistanceB1(9), DistanceB2(9), RefDistance)
            ElseIf ClimbIndex = 4.5 Then
                ClimbDistance = DistanceB1(9) + (DistanceB2(9) - DistanceB1(9)) * RefDistance
            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5 Then
                ClimbDistance = Interpolate(4.5, 0.5, ClimbIndex, DistanceB1(9), DistanceB2(9), DistanceB1(10), DistanceB2(10), RefDistance)
            ElseIf ClimbIndex = 5 Then
                ' DragIndex 25 at ClimbIndex 5 gives 14 + (16 - 14) * 0.5 = 15.
                ClimbDistance = DistanceB1(10) + (DistanceB2(10) - DistanceB1(10)) * RefDistance
            ElseIf ClimbIndex > 5 And ClimbIndex < 5.5 Then
                ClimbDistance = Interpolate(5, 0.5, ClimbIndex, DistanceB1(10), DistanceB2(10), DistanceB1(11), DistanceB2(11), RefDistance)
            ElseIf ClimbIndex = 5.5 Then
                ClimbDistance = DistanceB1(11) + (DistanceB2(11) - DistanceB1(11)) * RefDistance
            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6 Then
                ClimbDistance = Interpolate(5.5, 0.5, ClimbIndex, DistanceB1(11), DistanceB2(11), DistanceB1(12), DistanceB2(12), RefDistance)
            ElseIf ClimbIndex = 6 Then
                ' DragIndex 20 at ClimbIndex 6 gives 17 + (19.5 - 17) * 0.4 = 18.
                ClimbDistance = DistanceB1(12) + (DistanceB2(12) - DistanceB1(12)) * RefDistance
            ElseIf ClimbIndex > 6 And ClimbIndex < 6.5 Then
                ClimbDistance = Interpolate(6, 0.5, ClimbIndex, DistanceB1(12), DistanceB2(12), DistanceB1(13), DistanceB2(13), RefDistance)
            ElseIf ClimbIndex = 6.5 Then
                ClimbDistance = DistanceB1(13) + (DistanceB2(13) - DistanceB1(13)) * RefDistance
            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7 Then
                ClimbDistance = Interpolate(6.5, 0.5, ClimbIndex, DistanceB1(13), DistanceB2(13), DistanceB1(14), DistanceB2(14), RefDistance)
            ElseIf ClimbIndex = 7 Then
                ' DragIndex 25 at ClimbIndex 7 gives 20 + (22.8 - 20) * 0.5 = 21.4.
                ClimbDistance = DistanceB1(14) + (DistanceB2(14) - DistanceB1(14)) * RefDistance
            ElseIf ClimbIndex > 7 And ClimbIndex < 7.5 Then
                ClimbDistance = Interpolate(7, 0.5, ClimbIndex, DistanceB1(14), DistanceB2(14), DistanceB1(15), DistanceB2(15), RefDistance)
            ElseIf ClimbIndex = 7.5 Then
                ClimbDistance = DistanceB1(15) + (DistanceB2(15) - DistanceB1(15)) * RefDistance
            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8 Then
                ClimbDistance = Interpolate(7.5, 0.5, ClimbIndex, DistanceB1(15), DistanceB2(15), DistanceB1(16), DistanceB2(16), RefDistance)
            ElseIf ClimbIndex = 8 Then
                ' DragIndex 25 at ClimbIndex 8 gives 22.5 + (25.8 - 22.5) * 0.5 = 24.15.
                ClimbDistance = DistanceB1(16) + (DistanceB2(16) - DistanceB1(16)) * RefDistance
            ElseIf ClimbIndex > 8 And ClimbIndex < 8.5 Then
                ClimbDistance = Interpolate(8, 0.5, ClimbIndex, DistanceB1(16), DistanceB2(16), DistanceB1(17), DistanceB2(17), RefDistance)
            ElseIf ClimbIndex = 8.5 Then
                ClimbDistance = DistanceB1(17) + (DistanceB2(17) - DistanceB1(17)) * RefDistance
            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9 Then
                ClimbDistance = Interpolate(8.5, 0.5, ClimbIndex, DistanceB1(17), DistanceB2(17), DistanceB1(18), DistanceB2(18), RefDistance)
            ElseIf ClimbIndex = 9 Then
                ' DragIndex 25 at ClimbIndex 9 gives 26 + (30 - 26) * 0.5 = 28.
                ClimbDistance = DistanceB1(18) + (DistanceB2(18) - DistanceB1(18)) * RefDistance
            ElseIf ClimbIndex > 9 And ClimbIndex < 9.5 Then
                ClimbDistance = Interpolate(9, 0.5, ClimbIndex, DistanceB1(18), DistanceB2(18), DistanceB1(19), DistanceB2(19), RefDistance)
            ElseIf ClimbIndex = 9.5 Then
                ClimbDistance = DistanceB1(19) + (DistanceB2(19) - DistanceB1(19)) * RefDistance
            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10 Then
                ClimbDistance = Interpolate(9.5, 0.5, ClimbIndex, DistanceB1(19), DistanceB2(19), DistanceB1(20), DistanceB2(20), RefDistance)
            ElseIf ClimbIndex = 10 Then
                ' DragIndex 25 at ClimbIndex 10 gives 28 + (33 - 28) * 0.5 = 30.5.
                ClimbDistance = DistanceB1(20) + (DistanceB2(20) - DistanceB1(20)) * RefDistance
            ElseIf ClimbIndex > 10 And ClimbIndex < 10.5 Then
                ClimbDistance = Interpolate(10, 0.5, ClimbIndex, DistanceB1(20), DistanceB2(20), DistanceB1(21), DistanceB2(21), RefDistance)
            ElseIf ClimbIndex = 10.5 Then
                ClimbDistance = DistanceB1(21) + (DistanceB2(21) - DistanceB1(21)) * RefDistance
            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11 Then
                ClimbDistance = Interpolate(10.5, 0.5, ClimbIndex, DistanceB1(21), DistanceB2(21), DistanceB1(22), DistanceB2(22), RefDistance)
            ElseIf ClimbIndex = 11 Then
                ' DragIndex 25 at ClimbIndex 11 gives 31 + (37 - 31) * 0.5 = 34.
                ClimbDistance = DistanceB1(22) + (DistanceB2(22) - DistanceB1(22)) * RefDistance
            ElseIf ClimbIndex > 11 And ClimbIndex < 11.5 Then
                ClimbDistance = Interpolate(11, 0.5, ClimbIndex, DistanceB1(22), DistanceB2(22), DistanceB1(23), DistanceB2(23), RefDistance)
            ElseIf ClimbIndex = 11.5 Then
                ClimbDistance = DistanceB1(23) + (DistanceB2(23) - DistanceB1(23)) * RefDistance
            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12 Then
                ' The last interval below DragIndex 50 uses entries 23 and 24 as corners: 32.5 and
                ' 34 from DistanceB1, and 39 and 41 from DistanceB2.
                ClimbDistance = Interpolate(11.5, 0.5, ClimbIndex, DistanceB1(23), DistanceB2(23), DistanceB1(24), DistanceB2(24), RefDistance)
            ElseIf ClimbIndex = 12 Then
                ' For example, DragIndex 25 at ClimbIndex 12 gives 34 + (41 - 34) * 0.5 = 37.5.
                ClimbDistance = DistanceB1(24) + (DistanceB2(24) - DistanceB1(24)) * RefDistance
            End If

        ElseIf DragIndex = 50 Then
            ' DragIndex exactly 50 reads DistanceB2 alone. Blending from either side would also
            ' land on DistanceB2, with a fraction of 1 from below or 0 from above. The equality
            ' arm is what keeps 50 out of both open ranges.
            If ClimbIndex = 0 Then
                ' The result is 0 here for any temperature deviation, since the temperature step
                ' only scales the value it receives.
                ClimbDistance = DistanceB2(0)
            ElseIf ClimbIndex > 0 And ClimbIndex < 0.5 Then
                X = (ClimbIndex - 0) / 0.5
                ' For example, ClimbIndex 3.25 lies between entries 6 and 7 with X = 0.5, giving
                ' 9.5 + (11.2 - 9.5) * 0.5 = 10.35.
                ClimbDistance = DistanceB2(0) - (DistanceB2(0) - DistanceB2(1)) * X
            ElseIf ClimbIndex = 0.5 Then
                ' ClimbIndex 0.5 returns 1.6 directly. This is the same value that both
                ' neighbouring blends approach as DragIndex moves towards 50.
                ClimbDistance = DistanceB2(1)
            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1 Then
                X = (ClimbIndex - 0.5) / 0.5
                ' ClimbIndex 0.75 gives X = 0.5 and 1.6 + (3.3 - 1.6) * 0.5 = 2.45.
                ClimbDistance = DistanceB2(1) - (DistanceB2(1) - DistanceB2(2)) * X
            ElseIf ClimbIndex = 1 Then
                ClimbDistance = DistanceB2(2)
            ElseIf ClimbIndex > 1 And ClimbIndex < 1.5 Then
                X = (ClimbIndex - 1) / 0.5
                ClimbDistance = DistanceB2(2) - (DistanceB2(2) - DistanceB2(3)) * X
            ElseIf ClimbIndex = 1.5 Then
                ClimbDistance = DistanceB2(3)
            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2 Then
                X = (ClimbIndex - 1.5) / 0.5
                ' ClimbIndex 1.75 gives X = 0.5 and 4.9 + (6.5 - 4.9) * 0.5 = 5.7.
                ClimbDistance = DistanceB2(3) - (DistanceB2(3) - DistanceB2(4)) * X
            ElseIf ClimbIndex = 2 Then
                ClimbDistance = DistanceB2(4)
            ElseIf ClimbIndex > 2 And ClimbIndex < 2.5 Then
                X = (ClimbIndex - 2) / 0.5
                ClimbDistance = DistanceB2(4) - (DistanceB2(4) - DistanceB2(5)) * X
            ElseIf ClimbIndex = 2.5 Then
                ClimbDistance = DistanceB2(5)
            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3 Then
                X = (ClimbIndex - 2.5) / 0.5
                ' Entries 5 and 6 are 8 and 9.5, so each 0.1 of ClimbIndex in this interval adds
                ' 0.3.
                ClimbDistance = DistanceB2(5) - (DistanceB2(5) - DistanceB2(6)) * X
            ElseIf ClimbIndex = 3 Then
                ClimbDistance = DistanceB2(6)
            ElseIf ClimbIndex > 3 And ClimbIndex < 3.5 Then
                X = (ClimbIndex - 3) / 0.5
                ClimbDistance = DistanceB2(6) - (DistanceB2(6) - DistanceB2(7)) * X
            ElseIf ClimbIndex = 3.5 Then
                ClimbDistance = DistanceB2(7)
            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4 Then
                X = (ClimbIndex - 3.5) / 0.5
                ClimbDistance = DistanceB2(7) - (DistanceB2(7) - DistanceB2(8)) * X
            ElseIf ClimbIndex = 4 Then
                ClimbDistance = DistanceB2(8)
            ElseIf ClimbIndex > 4 And ClimbIndex < 4.5 Then
                X = (ClimbIndex - 4) / 0.5
                ' ClimbIndex 4.25 gives 13 + (14.5 - 13) * 0.5 = 13.75.
                ClimbDistance = DistanceB2(8) - (DistanceB2(8) - DistanceB2(9)) * X
            ElseIf ClimbIndex = 4.5 Then
                ClimbDistance = DistanceB2(9)
            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5 Then
                X = (ClimbIndex - 4.5) / 0.5
                ClimbDistance = DistanceB2(9) - (DistanceB2(9) - DistanceB2(10)) * X
            ElseIf ClimbIndex = 5 Then
                ClimbDistance = DistanceB2(10)
            ElseIf ClimbIndex > 5 And ClimbIndex < 5.5 Then
                X = (ClimbIndex - 5) / 0.5
                ClimbDistance = DistanceB2(10) - (DistanceB2(10) - DistanceB2(11)) * X
            ElseIf ClimbIndex = 5.5 Then
                ClimbDistance = DistanceB2(11)
            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6 Then
                X = (ClimbIndex - 5.5) / 0.5
                ' ClimbIndex 5.75 gives 17.8 + (19.5 - 17.8) * 0.5 = 18.65.
                ClimbDistance = DistanceB2(11) - (DistanceB2(11) - DistanceB2(12)) * X
            ElseIf ClimbIndex = 6 Then
                ClimbDistance = DistanceB2(12)
            ElseIf ClimbIndex > 6 And ClimbIndex < 6.5 Then
                X = (ClimbIndex - 6) / 0.5
                ClimbDistance = DistanceB2(12) - (DistanceB2(12) - DistanceB2(13)) * X
            ElseIf ClimbIndex = 6.5 Then
                ClimbDistance = DistanceB2(13)
            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7 Then
                X = (ClimbIndex - 6.5) / 0.5
                ClimbDistance = DistanceB2(13) - (DistanceB2(13) - DistanceB2(14)) * X
            ElseIf ClimbIndex = 7 Then
                ClimbDistance = DistanceB2(14)
            ElseIf ClimbIndex > 7 And ClimbIndex < 7.5 Then
                X = (ClimbIndex - 7) / 0.5
                ' ClimbIndex 7.25 gives 22.8 + (24.3 - 22.8) * 0.5 = 23.55.
                ClimbDistance = DistanceB2(14) - (DistanceB2(14) - DistanceB2(15)) * X
            ElseIf ClimbIndex = 7.5 Then
                ClimbDistance = DistanceB2(15)
            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8 Then
                X = (ClimbIndex - 7.5) / 0.5
                ClimbDistance = DistanceB2(15) - (DistanceB2(15) - DistanceB2(16)) * X
            ElseIf ClimbIndex = 8 Then
                ClimbDistance = DistanceB2(16)
            ElseIf ClimbIndex > 8 And ClimbIndex < 8.5 Then
                X = (ClimbIndex - 8) / 0.5
                ClimbDistance = DistanceB2(16) - (DistanceB2(16) - DistanceB2(17)) * X
            ElseIf ClimbIndex = 8.5 Then
                ClimbDistance = DistanceB2(17)
            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9 Then
                X = (ClimbIndex - 8.5) / 0.5
                ' ClimbIndex 8.75 gives 27.9 + (30 - 27.9) * 0.5 = 28.95.
                ClimbDistance = DistanceB2(17) - (DistanceB2(17) - DistanceB2(18)) * X
            ElseIf ClimbIndex = 9 Then
                ClimbDistance = DistanceB2(18)
            ElseIf ClimbIndex > 9 And ClimbIndex < 9.5 Then
                X = (ClimbIndex - 9) / 0.5
                ClimbDistance = DistanceB2(18) - (DistanceB2(18) - DistanceB2(19)) * X
            ElseIf ClimbIndex = 9.5 Then
                ClimbDistance = DistanceB2(19)
            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10 Then
                X = (ClimbIndex - 9.5) / 0.5
                ClimbDistance = DistanceB2(19) - (DistanceB2(19) - DistanceB2(20)) * X
            ElseIf ClimbIndex = 10 Then
                ClimbDistance = DistanceB2(20)
            ElseIf ClimbIndex > 10 And ClimbIndex < 10.5 Then
                X = (ClimbIndex - 10) / 0.5
                ' ClimbIndex 10.25 gives 33 + (35 - 33) * 0.5 = 34.
                ClimbDistance = DistanceB2(20) - (DistanceB2(20) - DistanceB2(21)) * X
            ElseIf ClimbIndex = 10.5 Then
                ClimbDistance = DistanceB2(21)
            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11 Then
                X = (ClimbIndex - 10.5) / 0.5
                ClimbDistance = DistanceB2(21) - (DistanceB2(21) - DistanceB2(22)) * X
            ElseIf ClimbIndex = 11 Then
                ClimbDistance = DistanceB2(22)
            ElseIf ClimbIndex > 11 And ClimbIndex < 11.5 Then
                X = (ClimbIndex - 11) / 0.5
                ' ClimbIndex 11.25 gives 37 + (39 - 37) * 0.5 = 38.
                ClimbDistance = DistanceB2(22) - (DistanceB2(22) - DistanceB2(23)) * X
            ElseIf ClimbIndex = 11.5 Then
                ClimbDistance = DistanceB2(23)
            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12 Then
                X = (ClimbIndex - 11.5) / 0.5
                ClimbDistance = DistanceB2(23) - (DistanceB2(23) - DistanceB2(24)) * X
            ElseIf ClimbIndex = 12 Then
                ' ClimbIndex 12 at DragIndex 50 returns 41. The blend below gives 34 + (41 - 34) *
                ' 1 and the blend above gives 41 + (48 - 41) * 0 at this drag, so the curve stays
                ' continuous through 50.
                ClimbDistance = DistanceB2(24)
            End If
        ElseIf DragIndex > 50 And DragIndex < 100 Then

            ' Blends DistanceB2 at DragIndex 50 with DistanceB3 at 100. DragIndex 80 gives (80 -
            ' 50) / 50 = 0.6.
            RefDistance = (DragIndex - 50) / 50
            ' ClimbIndex 0 takes DistanceB2(0), the lower table of this pair. Its value of 0
            ' equals DistanceB3(0), so no blend is needed.
            If ClimbIndex = 0 Then
                ClimbDistance = DistanceB2(0)
            ElseIf ClimbIndex > 0 And ClimbIndex < 0.5 Then
                ' The corner values come from DistanceB2 and DistanceB3. Only the table pair
                ' differs from the range below 50.
                ClimbDistance = Interpolate(0, 0.5, ClimbIndex, DistanceB2(0), DistanceB3(0), DistanceB2(1), DistanceB3(1), RefDistance)
            ElseIf ClimbIndex = 0.5 Then
                ' For example, DragIndex 80 at ClimbIndex 0.5 gives 1.6 + (2 - 1.6) * 0.6 = 1.84.
                ClimbDistance = DistanceB2(1) + (DistanceB3(1) - DistanceB2(1)) * RefDistance
            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1 Then
                ' The corners here are 1.6 and 2 at ClimbIndex 0.5, and 3.3 and 4 at ClimbIndex 1,
                ' with the drag fraction measured from DragIndex 50.
                ClimbDistance = Interpolate(0.5, 0.5, ClimbIndex, DistanceB2(1), DistanceB3(1), DistanceB2(2), DistanceB3(2), RefDistance)
            ElseIf ClimbIndex = 1 Then
                ' DragIndex 80 at ClimbIndex 1 gives 3.3 + (4 - 3.3) * 0.6 = 3.72.
                ClimbDistance = DistanceB2(2) + (DistanceB3(2) - DistanceB2(2)) * RefDistance
            ElseIf ClimbIndex > 1 And ClimbIndex < 1.5 Then
                ClimbDistance = Interpolate(1, 0.5, ClimbIndex, DistanceB2(2), DistanceB3(2), DistanceB2(3), DistanceB3(3), RefDistance)
            ElseIf ClimbIndex = 1.5 Then
                ClimbDistance = DistanceB2(3) + (DistanceB3(3) - DistanceB2(3)) * RefDistance
            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2 Then
                ClimbDistance = Interpolate(1.5, 0.5, ClimbIndex, DistanceB2(3), DistanceB3(3), DistanceB2(4), DistanceB3(4), RefDistance)
            ElseIf ClimbIndex = 2 Then
                ' DragIndex 80 at ClimbIndex 2 gives 6.5 + (7 - 6.5) * 0.6 = 6.8.
                ClimbDistance = DistanceB2(4) + (DistanceB3(4) - DistanceB2(4)) * RefDistance
            ElseIf ClimbIndex > 2 And ClimbIndex < 2.5 Then
                ClimbDistance = Interpolate(2, 0.5, ClimbIndex, DistanceB2(4), DistanceB3(4), DistanceB2(5), DistanceB3(5), RefDistance)
            ElseIf ClimbIndex = 2.5 Then
                ClimbDistance = DistanceB2(5) + (DistanceB3(5) - DistanceB2(5)) * RefDistance
            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3 Then
                ClimbDistance = Interpolate(2.5, 0.5, ClimbIndex, DistanceB2(5), DistanceB3(5), DistanceB2(6), DistanceB3(6), RefDistance)
            ElseIf ClimbIndex = 3 Then
                ' DragIndex 80 at ClimbIndex 3 gives 9.5 + (11 - 9.5) * 0.6 = 10.4.
                ClimbDistance = DistanceB2(6) + (DistanceB3(6) - DistanceB2(6)) * RefDistance
            ElseIf ClimbIndex > 3 And ClimbIndex < 3.5 Then
                ClimbDistance = Interpolate(3, 0.5, ClimbIndex, DistanceB2(6), DistanceB3(6), DistanceB2(7), DistanceB3(7), RefDistance)
            ElseIf ClimbIndex = 3.5 Then
                ClimbDistance = DistanceB2(7) + (DistanceB3(7) - DistanceB2(7)) * RefDistance
            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4 Then
                ClimbDistance = Interpolate(3.5, 0.5, ClimbIndex, DistanceB2(7), DistanceB3(7), DistanceB2(8), DistanceB3(8), RefDistance)
            ElseIf ClimbIndex = 4 Then
                ' DragIndex 80 at ClimbIndex 4 gives 13 + (14.9 - 13) * 0.6 = 14.14.
                ClimbDistance = DistanceB2(8) + (DistanceB3(8) - DistanceB2(8)) * RefDistance
            ElseIf ClimbIndex > 4 And ClimbIndex < 4.5 Then
                ClimbDistance = Interpolate(4, 0.5, ClimbIndex, DistanceB2(8), DistanceB3(8), DistanceB2(9), DistanceB3(9), RefDistance)
            ElseIf ClimbIndex = 4.5 Then
                ClimbDistance = DistanceB2(9) + (DistanceB3(9) - DistanceB2(9)) * RefDistance
            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5 Then
                ClimbDistance = Interpolate(4.5, 0.5, ClimbIndex, DistanceB2(9), DistanceB3(9), DistanceB2(10), DistanceB3(10), RefDistance)
            ElseIf ClimbIndex = 5 Then
                ' DragIndex 80 at ClimbIndex 5 gives 16 + (18 - 16) * 0.6 = 17.2.
                ClimbDistance = DistanceB2(10) + (DistanceB3(10) - DistanceB2(10)) * RefDistance
            ElseIf ClimbIndex > 5 And ClimbIndex < 5.5 Then
                ClimbDistance = Interpolate(5, 0.5, ClimbIndex, DistanceB2(10), DistanceB3(10), DistanceB2(11), DistanceB3(11), RefDistance)
            ElseIf ClimbIndex = 5.5 Then
                ClimbDistance = DistanceB2(11) + (DistanceB3(11) - DistanceB2(11)) * RefDistance
            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6 Then
                ClimbDistance = Interpolate(5.5, 0.5, ClimbIndex, DistanceB2(11), DistanceB3(11), DistanceB2(12), DistanceB3(12), RefDistance)
            ElseIf ClimbIndex = 6 Then
                ' DragIndex 80 at ClimbIndex 6 gives 19.5 + (22 - 19.5) * 0.6 = 21.
                ClimbDistance = DistanceB2(12) + (DistanceB3(12) - DistanceB2(12)) * RefDistance
            ElseIf ClimbIndex > 6 And ClimbIndex < 6.5 Then
                ClimbDistance = Interpolate(6, 0.5, ClimbIndex, DistanceB2(12), DistanceB3(12), DistanceB2(13), DistanceB3(13), RefDistance)
            ElseIf ClimbIndex = 6.5 Then
                ClimbDistance = DistanceB2(13) + (DistanceB3(13) - DistanceB2(13)) * RefDistance
            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7 Then
                ClimbDistance = Interpolate(6.5, 0.5, ClimbIndex, DistanceB2(13), DistanceB3(13), DistanceB2(14), DistanceB3(14), RefDistance)
            ElseIf ClimbIndex = 7 Then
                ' DragIndex 80 at ClimbIndex 7 gives 22.8 + (25.5 - 22.8) * 0.6 = 24.42.
                ClimbDistance = DistanceB2(14) + (DistanceB3(14) - DistanceB2(14)) * RefDistance
            ElseIf ClimbIndex > 7 And ClimbIndex < 7.5 Then
                ClimbDistance = Interpolate(7, 0.5, ClimbIndex, DistanceB2(14), DistanceB3(14), DistanceB2(15), DistanceB3(15), RefDistance)
            ElseIf ClimbIndex = 7.5 Then
                ClimbDistance = DistanceB2(15) + (DistanceB3(15) - DistanceB2(15)) * RefDistance
            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8 Then
                ClimbDistance = Interpolate(7.5, 0.5, ClimbIndex, DistanceB2(15), DistanceB3(15), DistanceB2(16), DistanceB3(16), RefDistance)
            ElseIf ClimbIndex = 8 Then
                ' DragIndex 80 at ClimbIndex 8 gives 25.8 + (29 - 25.8) * 0.6 = 27.72.
                ClimbDistance = DistanceB2(16) + (DistanceB3(16) - DistanceB2(16)) * RefDistance
            ElseIf ClimbIndex > 8 And ClimbIndex < 8.5 Then
                ClimbDistance = Interpolate(8, 0.5, ClimbIndex, DistanceB2(16), DistanceB3(16), DistanceB2(17), DistanceB3(17), RefDistance)
            ElseIf ClimbIndex = 8.5 Then
                ClimbDistance = DistanceB2(17) + (DistanceB3(17) - DistanceB2(17)) * RefDistance
            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9 Then
                ClimbDistance = Interpolate(8.5, 0.5, ClimbIndex, DistanceB2(17), DistanceB3(17), DistanceB2(18), DistanceB3(18), RefDistance)
            ElseIf ClimbIndex = 9 Then
                ' DragIndex 80 at ClimbIndex 9 gives 30 + (34 - 30) * 0.6 = 32.4.
                ClimbDistance = DistanceB2(18) + (DistanceB3(18) - DistanceB2(18)) * RefDistance
            ElseIf ClimbIndex > 9 And ClimbIndex < 9.5 Then
                ClimbDistance = Interpolate(9, 0.5, ClimbIndex, DistanceB2(18), DistanceB3(18), DistanceB2(19), DistanceB3(19), RefDistance)
            ElseIf ClimbIndex = 9.5 Then
                ClimbDistance = DistanceB2(19) + (DistanceB3(19) - DistanceB2(19)) * RefDistance
            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10 Then
                ClimbDistance = Interpolate(9.5, 0.5, ClimbIndex, DistanceB2(19), DistanceB3(19), DistanceB2(20), DistanceB3(20), RefDistance)
            ElseIf ClimbIndex = 10 Then
                ' DragIndex 80 at ClimbIndex 10 gives 33 + (38 - 33) * 0.6 = 36.
                ClimbDistance = DistanceB2(20) + (DistanceB3(20) - DistanceB2(20)) * RefDistance
            ElseIf ClimbIndex > 10 And ClimbIndex < 10.5 Then
                ClimbDistance = Interpolate(10, 0.5, ClimbIndex, DistanceB2(20), DistanceB3(20), DistanceB2(21), DistanceB3(21), RefDistance)
            ElseIf ClimbIndex = 10.5 Then
                ClimbDistance = DistanceB2(21) + (DistanceB3(21) - DistanceB2(21)) * RefDistance
            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11 Then
                ClimbDistance = Interpolate(10.5, 0.5, ClimbIndex, DistanceB2(21), DistanceB3(21), DistanceB2(22), DistanceB3(22), RefDistance)
            ElseIf ClimbIndex = 11 Then
                ' DragIndex 80 at ClimbIndex 11 gives 37 + (43 - 37) * 0.6 = 40.6.
                ClimbDistance = DistanceB2(22) + (DistanceB3(22) - DistanceB2(22)) * RefDistance
            ElseIf ClimbIndex > 11 And ClimbIndex < 11.5 Then
                ClimbDistance = Interpolate(11, 0.5, ClimbIndex, DistanceB2(22), DistanceB3(22), DistanceB2(23), DistanceB3(23), RefDistance)
            ElseIf ClimbIndex = 11.5 Then
                ClimbDistance = DistanceB2(23) + (DistanceB3(23) - DistanceB2(23)) * RefDistance
            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12 Then
                ' The last interval of this pair passes 39 and 45.5 at ClimbIndex 11.5, and 41 and
                ' 48 at ClimbIndex 12, as corners.
                ClimbDistance = Interpolate(11.5, 0.5, ClimbIndex, DistanceB2(23), DistanceB3(23), DistanceB2(24), DistanceB3(24), RefDistance)
            ElseIf ClimbIndex = 12 Then
                ' For example, DragIndex 80 at ClimbIndex 12 gives 41 + (48 - 41) * 0.6 = 45.2.
                ClimbDistance = DistanceB2(24) + (DistanceB3(24) - DistanceB2(24)) * RefDistance
            End If
        ElseIf DragIndex = 100 Then
            ' DragIndex exactly 100 reads DistanceB3 alone, just as 50 reads DistanceB2.
            If ClimbIndex = 0 Then
                ' ClimbIndex 0 returns 0 here too. No table has a non-zero first entry.
                ClimbDistance = DistanceB3(0)
            ElseIf ClimbIndex > 0 And ClimbIndex < 0.5 Then
                X = (ClimbIndex - 0) / 0.5
                ClimbDistance = DistanceB3(0) - (DistanceB3(0) - DistanceB3(1)) * X
            ElseIf ClimbIndex = 0.5 Then
                ClimbDistance = DistanceB3(1)
            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1 Then
                X = (ClimbIndex - 0.5) / 0.5
                ' ClimbIndex 0.75 gives X = 0.5 and 2 + (4 - 2) * 0.5 = 3.
                ClimbDistance = DistanceB3(1) - (DistanceB3(1) - DistanceB3(2)) * X
            ElseIf ClimbIndex = 1 Then
                ClimbDistance = DistanceB3(2)
            ElseIf ClimbIndex > 1 And ClimbIndex < 1.5 Then
                X = (ClimbIndex - 1) / 0.5
                ClimbDistance = DistanceB3(2) - (DistanceB3(2) - DistanceB3(3)) * X
            ElseIf ClimbIndex = 1.5 Then
                ClimbDistance = DistanceB3(3)
            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2 Then
                X = (ClimbIndex - 1.5) / 0.5
                ' ClimbIndex 1.75 gives 5.5 + (7 - 5.5) * 0.5 = 6.25.
                ClimbDistance = DistanceB3(3) - (DistanceB3(3) - DistanceB3(4)) * X
            ElseIf ClimbIndex = 2 Then
                ClimbDistance = DistanceB3(4)
            ElseIf ClimbIndex > 2 And ClimbIndex < 2.5 Then
                X = (ClimbIndex - 2) / 0.5
                ClimbDistance = DistanceB3(4) - (DistanceB3(4) - DistanceB3(5)) * X
            ElseIf ClimbIndex = 2.5 Then
                ClimbDistance = DistanceB3(5)
            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3 Then
                X = (ClimbIndex - 2.5) / 0.5
                ' For example, ClimbIndex 2.75 gives X = 0.5 and 9 + (11 - 9) * 0.5 = 10.
                ClimbDistance = DistanceB3(5) - (DistanceB3(5) - DistanceB3(6)) * X
            ElseIf ClimbIndex = 3 Then
                ClimbDistance = DistanceB3(6)
            ElseIf ClimbIndex > 3 And ClimbIndex < 3.5 Then
                X = (ClimbIndex - 3) / 0.5
                ClimbDistance = DistanceB3(6) - (DistanceB3(6) - DistanceB3(7)) * X
            ElseIf ClimbIndex = 3.5 Then
                ClimbDistance = DistanceB3(7)
            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4 Then
                X = (ClimbIndex - 3.5) / 0.5
                ' ClimbIndex 3.75 gives 13 + (14.9 - 13) * 0.5 = 13.95.
                ClimbDistance = DistanceB3(7) - (DistanceB3(7) - DistanceB3(8)) * X
            ElseIf ClimbIndex = 4 Then
                ClimbDistance = DistanceB3(8)
            ElseIf ClimbIndex > 4 And ClimbIndex < 4.5 Then
                X = (ClimbIndex - 4) / 0.5
                ClimbDistance = DistanceB3(8) - (DistanceB3(8) - DistanceB3(9)) * X
            ElseIf ClimbIndex = 4.5 Then
                ClimbDistance = DistanceB3(9)
            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5 Then
                X = (ClimbIndex - 4.5) / 0.5
                ClimbDistance = DistanceB3(9) - (DistanceB3(9) - DistanceB3(10)) * X
            ElseIf ClimbIndex = 5 Then
                ClimbDistance = DistanceB3(10)
            ElseIf ClimbIndex > 5 And ClimbIndex < 5.5 Then
                X = (ClimbIndex - 5) / 0.5
                ' ClimbIndex 5.25 gives 18 + (20 - 18) * 0.5 = 19.
                ClimbDistance = DistanceB3(10) - (DistanceB3(10) - DistanceB3(11)) * X
            ElseIf ClimbIndex = 5.5 Then
                ClimbDistance = DistanceB3(11)
            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6 Then
                X = (ClimbIndex - 5.5) / 0.5
                ClimbDistance = DistanceB3(11) - (DistanceB3(11) - DistanceB3(12)) * X
            ElseIf ClimbIndex = 6 Then
                ClimbDistance = DistanceB3(12)
            ElseIf ClimbIndex > 6 And ClimbIndex < 6.5 Then
                X = (ClimbIndex - 6) / 0.5
                ' ClimbIndex 6.25 gives 22 + (23.8 - 22) * 0.5 = 22.9.
                ClimbDistance = DistanceB3(12) - (DistanceB3(12) - DistanceB3(13)) * X
            ElseIf ClimbIndex = 6.5 Then
                ClimbDistance = DistanceB3(13)
            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7 Then
                X = (ClimbIndex - 6.5) / 0.5
                ClimbDistance = DistanceB3(13) - (DistanceB3(13) - DistanceB3(14)) * X
            ElseIf ClimbIndex = 7 Then
                ClimbDistance = DistanceB3(14)
            ElseIf ClimbIndex > 7 And ClimbIndex < 7.5 Then
                X = (ClimbIndex - 7) / 0.5
                ' ClimbIndex 7.25 gives 25.5 + (27.3 - 25.5) * 0.5 = 26.4.
                ClimbDistance = DistanceB3(14) - (DistanceB3(14) - DistanceB3(15)) * X
            ElseIf ClimbIndex = 7.5 Then
                ClimbDistance = DistanceB3(15)
            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8 Then
                X = (ClimbIndex - 7.5) / 0.5
                ClimbDistance = DistanceB3(15) - (DistanceB3(15) - DistanceB3(16)) * X
            ElseIf ClimbIndex = 8 Then
                ClimbDistance = DistanceB3(16)
            ElseIf ClimbIndex > 8 And ClimbIndex < 8.5 Then
                X = (ClimbIndex - 8) / 0.5
                ' ClimbIndex 8.25 gives 29 + (31.5 - 29) * 0.5 = 30.25.
                ClimbDistance = DistanceB3(16) - (DistanceB3(16) - DistanceB3(17)) * X
            ElseIf ClimbIndex = 8.5 Then
                ClimbDistance = DistanceB3(17)
            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9 Then
                X = (ClimbIndex - 8.5) / 0.5
                ClimbDistance = DistanceB3(17) - (DistanceB3(17) - DistanceB3(18)) * X
            ElseIf ClimbIndex = 9 Then
                ClimbDistance = DistanceB3(18)
            ElseIf ClimbIndex > 9 And ClimbIndex < 9.5 Then
                X = (ClimbIndex - 9) / 0.5
                ' ClimbIndex 9.25 gives 34 + (36 - 34) * 0.5 = 35.
                ClimbDistance = DistanceB3(18) - (DistanceB3(18) - DistanceB3(19)) * X
            ElseIf ClimbIndex = 9.5 Then
                ClimbDistance = DistanceB3(19)
            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10 Then
                X = (ClimbIndex - 9.5) / 0.5
                ClimbDistance = DistanceB3(19) - (DistanceB3(19) - DistanceB3(20)) * X
            ElseIf ClimbIndex = 10 Then
                ClimbDistance = DistanceB3(20)
            ElseIf ClimbIndex > 10 And ClimbIndex < 10.5 Then
                X = (ClimbIndex - 10) / 0.5
                ' ClimbIndex 10.25 gives 38 + (40.5 - 38) * 0.5 = 39.25.
                ClimbDistance = DistanceB3(20) - (DistanceB3(20) - DistanceB3(21)) * X
            ElseIf ClimbIndex = 10.5 Then
                ClimbDistance = DistanceB3(21)
            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11 Then
                X = (ClimbIndex - 10.5) / 0.5
                ClimbDistance = DistanceB3(21) - (DistanceB3(21) - DistanceB3(22)) * X
            ElseIf ClimbIndex = 11 Then
                ClimbDistance = DistanceB3(22)
            ElseIf ClimbIndex > 11 And ClimbIndex < 11.5 Then
                X = (ClimbIndex - 11) / 0.5
                ' ClimbIndex 11.25 gives 43 + (45.5 - 43) * 0.5 = 44.25.
                ClimbDistance = DistanceB3(22) - (DistanceB3(22) - DistanceB3(23)) * X
            ElseIf ClimbIndex = 11.5 Then
                ClimbDistance = DistanceB3(23)
            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12 Then
                X = (ClimbIndex - 11.5) / 0.5
                ClimbDistance = DistanceB3(23) - (DistanceB3(23) - DistanceB3(24)) * X
            ElseIf ClimbIndex = 12 Then
                ' ClimbIndex 12 at DragIndex 100 returns 48, which both neighbouring blends also
                ' reach at this drag.
                ClimbDistance = DistanceB3(24)
            End If
        ElseIf DragIndex > 100 And DragIndex < 150 Then

            ' Blends DistanceB3 at DragIndex 100 with DistanceB4 at 150. DragIndex 130 gives (130
            ' - 100) / 50 = 0.6.
            RefDistance = (DragIndex - 100) / 50
            If ClimbIndex = 0 Then
                ' DistanceB3(0) is 0, the same as DistanceB4(0), so the lower table stands in for
                ' the blend.
                ClimbDistance = DistanceB3(0)
            ElseIf ClimbIndex > 0 And ClimbIndex < 0.5 Then
                ' The corner values come from DistanceB3 and DistanceB4.
                ClimbDistance = Interpolate(0, 0.5, ClimbIndex, DistanceB3(0), DistanceB4(0), DistanceB3(1), DistanceB4(1), RefDistance)
            ElseIf ClimbIndex = 0.5 Then
                ' DragIndex 130 at ClimbIndex 0.5 gives 2 + (2.1 - 2) * 0.6 = 2.06. The two tables
                ' lie close together at small climb indices.
                ClimbDistance = DistanceB3(1) + (DistanceB4(1) - DistanceB3(1)) * RefDistance
            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1 Then
                ' The corners here are 2 and 2.1 at ClimbIndex 0.5, and 4 and 4.3 at ClimbIndex 1.
                ClimbDistance = Interpolate(0.5, 0.5, ClimbIndex, DistanceB3(1), DistanceB4(1), DistanceB3(2), DistanceB4(2), RefDistance)
            ElseIf ClimbIndex = 1 Then
                ' DragIndex 130 at ClimbIndex 1 gives 4 + (4.3 - 4) * 0.6 = 4.18.
                ClimbDistance = DistanceB3(2) + (DistanceB4(2) - DistanceB3(2)) * RefDistance
            ElseIf ClimbIndex > 1 And ClimbIndex < 1.5 Then
                ClimbDistance = Interpolate(1, 0.5, ClimbIndex, DistanceB3(2), DistanceB4(2), DistanceB3(3), DistanceB4(3), RefDistance)
            ElseIf ClimbIndex = 1.5 Then
                ClimbDistance = DistanceB3(3) + (DistanceB4(3) - DistanceB3(3)) * RefDistance
            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2 Then
                ClimbDistance = Interpolate(1.5, 0.5, ClimbIndex, DistanceB3(3), DistanceB4(3), DistanceB3(4), DistanceB4(4), RefDistance)
            ElseIf ClimbIndex = 2 Then
                ' DragIndex 130 at ClimbIndex 2 gives 7 + (8 - 7) * 0.6 = 7.6.
                ClimbDistance = DistanceB3(4) + (DistanceB4(4) - DistanceB3(4)) * RefDistance
            ElseIf ClimbIndex > 2 And ClimbIndex < 2.5 Then
                ClimbDistance = Interpolate(2, 0.5, ClimbIndex, DistanceB3(4), DistanceB4(4), DistanceB3(5), DistanceB4(5), RefDistance)
            ElseIf ClimbIndex = 2.5 Then
                ClimbDistance = DistanceB3(5) + (DistanceB4(5) - DistanceB3(5)) * RefDistance
            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3 Then
                ClimbDistance = Interpolate(2.5, 0.5, ClimbIndex, DistanceB3(5), DistanceB4(5), DistanceB3(6), DistanceB4(6), RefDistance)
            ElseIf ClimbIndex = 3 Then
                ' For example, DragIndex 130 at ClimbIndex 3 gives 11 + (12 - 11) * 0.6 = 11.6.
                ClimbDistance = DistanceB3(6) + (DistanceB4(6) - DistanceB3(6)) * RefDistance
            ElseIf ClimbIndex > 3 And ClimbIndex < 3.5 Then
                ClimbDistance = Interpolate(3, 0.5, ClimbIndex, DistanceB3(6), DistanceB4(6), DistanceB3(7), DistanceB4(7), RefDistance)
            ElseIf ClimbIndex = 3.5 Then
                ClimbDistance = DistanceB3(7) + (DistanceB4(7) - DistanceB3(7)) * RefDistance
            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4 Then
                ClimbDistance = Interpolate(3.5, 0.5, ClimbIndex, DistanceB3(7), DistanceB4(7), DistanceB3(8), DistanceB4(8), RefDistance)
            ElseIf ClimbIndex = 4 Then
                ' DragIndex 130 at ClimbIndex 4 gives 14.9 + (16.2 - 14.9) * 0.6 = 15.68.
                ClimbDistance = DistanceB3(8) + (DistanceB4(8) - DistanceB3(8)) * RefDistance
            ElseIf ClimbIndex > 4 And ClimbIndex < 4.5 Then
                ClimbDistance = Interpolate(4, 0.5, ClimbIndex, DistanceB3(8), DistanceB4(8), DistanceB3(9), DistanceB4(9), RefDistance)
            ElseIf ClimbIndex = 4.5 Then
                ClimbDistance = DistanceB3(9) + (DistanceB4(9) - DistanceB3(9)) * RefDistance
            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5 Then
                ClimbDistance = Interpolate(4.5, 0.5, ClimbIndex, DistanceB3(9), DistanceB4(9), DistanceB3(10), DistanceB4(10), RefDistance)
            ElseIf ClimbIndex = 5 Then
                ' DragIndex 130 at ClimbIndex 5 gives 18 + (20 - 18) * 0.6 = 19.2.
                ClimbDistance = DistanceB3(10) + (DistanceB4(10) - DistanceB3(10)) * RefDistance
            ElseIf ClimbIndex > 5 And ClimbIndex < 5.5 Then
                ClimbDistance = Interpolate(5, 0.5, ClimbIndex, DistanceB3(10), DistanceB4(10), DistanceB3(11), DistanceB4(11), RefDistance)
            ElseIf ClimbIndex = 5.5 Then
                ClimbDistance = DistanceB3(11) + (DistanceB4(11) - DistanceB3(11)) * RefDistance
            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6 Then
                ClimbDistance = Interpolate(5.5, 0.5, ClimbIndex, DistanceB3(11), DistanceB4(11), DistanceB3(12), DistanceB4(12), RefDistance)
            ElseIf ClimbIndex = 6 Then
                ' DragIndex 130 at ClimbIndex 6 gives 22 + (24.5 - 22) * 0.6 = 23.5.
                ClimbDistance = DistanceB3(12) + (DistanceB4(12) - DistanceB3(12)) * RefDistance
            ElseIf ClimbIndex > 6 And ClimbIndex < 6.5 Then
                ClimbDistance = Interpolate(6, 0.5, ClimbIndex, DistanceB3(12), DistanceB4(12), DistanceB3(13), DistanceB4(13), RefDistance)
            ElseIf ClimbIndex = 6.5 Then
                ClimbDistance = DistanceB3(13) + (DistanceB4(13) - DistanceB3(13)) * RefDistance
            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7 Then
                ClimbDistance = Interpolate(6.5, 0.5, ClimbIndex, DistanceB3(13), DistanceB4(13), DistanceB3(14), DistanceB4(14), RefDistance)
            ElseIf ClimbIndex = 7 Then
                ' DragIndex 130 at ClimbIndex 7 gives 25.5 + (29 - 25.5) * 0.6 = 27.6.
                ClimbDistance = DistanceB3(14) + (DistanceB4(14) - DistanceB3(14)) * RefDistance
            ElseIf ClimbIndex > 7 And ClimbIndex < 7.5 Then
                ClimbDistance = Interpolate(7, 0.5, ClimbIndex, DistanceB3(14), DistanceB4(14), DistanceB3(15), DistanceB4(15), RefDistance)
            ElseIf ClimbIndex = 7.5 Then
                ClimbDistance = DistanceB3(15) + (DistanceB4(15) - DistanceB3(15)) * RefDistance
            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8 Then
                ClimbDistance = Interpolate(7.5, 0.5, ClimbIndex, DistanceB3(15), DistanceB4(15), DistanceB3(16), DistanceB4(16), RefDistance)
            ElseIf ClimbIndex = 8 Then
                ' DragIndex 130 at ClimbIndex 8 gives 29 + (34 - 29) * 0.6 = 32.
                ClimbDistance = DistanceB3(16) + (DistanceB4(16) - DistanceB3(16)) * RefDistance
            ElseIf ClimbIndex > 8 And ClimbIndex < 8.5 Then
                ClimbDistance = Interpolate(8, 0.5, ClimbIndex, DistanceB3(16), DistanceB4(16), DistanceB3(17), DistanceB4(17), RefDistance)
            ElseIf ClimbIndex = 8.5 Then
                ClimbDistance = DistanceB3(17) + (DistanceB4(17) - DistanceB3(17)) * RefDistance
            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9 Then
                ClimbDistance = Interpolate(8.5, 0.5, ClimbIndex, DistanceB3(17), DistanceB4(17), DistanceB3(18), DistanceB4(18), RefDistance)
            ElseIf ClimbIndex = 9 Then
                ' DragIndex 130 at ClimbIndex 9 gives 34 + (40 - 34) * 0.6 = 37.6.
                ClimbDistance = DistanceB3(18) + (DistanceB4(18) - DistanceB3(18)) * RefDistance
            ElseIf ClimbIndex > 9 And ClimbIndex < 9.5 Then
                ClimbDistance = Interpolate(9, 0.5, ClimbIndex, DistanceB3(18), DistanceB4(18), DistanceB3(19), DistanceB4(19), RefDistance)
            ElseIf ClimbIndex = 9.5 Then
                ClimbDistance = DistanceB3(19) + (DistanceB4(19) - DistanceB3(19)) * RefDistance
            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10 Then
                ClimbDistance = Interpolate(9.5, 0.5, ClimbIndex, DistanceB3(19), DistanceB4(19), DistanceB3(20), DistanceB4(20), RefDistance)
            ElseIf ClimbIndex = 10 Then
                ' DragIndex 130 at ClimbIndex 10 gives 38 + (46 - 38) * 0.6 = 42.8.
                ClimbDistance = DistanceB3(20) + (DistanceB4(20) - DistanceB3(20)) * RefDistance
            ElseIf ClimbIndex > 10 And ClimbIndex < 10.5 Then
                ClimbDistance = Interpolate(10, 0.5, ClimbIndex, DistanceB3(20), DistanceB4(20), DistanceB3(21), DistanceB4(21), RefDistance)
            ElseIf ClimbIndex = 10.5 Then
                ClimbDistance = DistanceB3(21) + (DistanceB4(21) - DistanceB3(21)) * RefDistance
            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11 Then
                ClimbDistance = Interpolate(10.5, 0.5, ClimbIndex, DistanceB3(21), DistanceB4(21), DistanceB3(22), DistanceB4(22), RefDistance)
            ElseIf ClimbIndex = 11 Then
                ' DragIndex 130 at ClimbIndex 11 gives 43 + (52 - 43) * 0.6 = 48.4.
                ClimbDistance = DistanceB3(22) + (DistanceB4(22) - DistanceB3(22)) * RefDistance
            ElseIf ClimbIndex > 11 And ClimbIndex < 11.5 Then
                ClimbDistance = Interpolate(11, 0.5, ClimbIndex, DistanceB3(22), DistanceB4(22), DistanceB3(23), DistanceB4(23), RefDistance)
            ElseIf ClimbIndex = 11.5 Then
                ' DragIndex 130 at ClimbIndex 11.5 gives 45.5 + (55.3 - 45.5) * 0.6 = 51.38.
                ClimbDistance = DistanceB3(23) + (DistanceB4(23) - DistanceB3(23)) * RefDistance
            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12 Then
                ' The corners are 45.5 and 55.3 at ClimbIndex 11.5, and 48 and 55.3 at ClimbIndex
                ' 12. DistanceB4 gives 55.3 at both climb points, so across this interval only the
                ' DistanceB3 side changes.
                ClimbDistance = Interpolate(11.5, 0.5, ClimbIndex, DistanceB3(23), DistanceB4(23), DistanceB3(24), DistanceB4(24), RefDistance)
            ElseIf ClimbIndex = 12 Then
                ' For example, DragIndex 130 at ClimbIndex 12 gives 48 + (55.3 - 48) * 0.6 =
                ' 52.38.
                ClimbDistance = DistanceB3(24) + (DistanceB4(24) - DistanceB3(24)) * RefDistance
            End If
        ElseIf DragIndex = 150 Then
            ' DragIndex exactly 150 reads DistanceB4 alone.
            If ClimbIndex = 0 Then
                ' ClimbIndex 0 returns 0, as at every other drag breakpoint.
                ClimbDistance = DistanceB4(0)
            ElseIf ClimbIndex > 0 And ClimbIndex < 0.5 Then
                X = (ClimbIndex - 0) / 0.5
                ClimbDistance = DistanceB4(0) - (DistanceB4(0) - DistanceB4(1)) * X
            ElseIf ClimbIndex = 0.5 Then
                ClimbDistance = DistanceB4(1)
            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1 Then
                X = (ClimbIndex - 0.5) / 0.5
                ' ClimbIndex 0.75 gives X = 0.5 and 2.1 + (4.3 - 2.1) * 0.5 = 3.2.
                ClimbDistance = DistanceB4(1) - (DistanceB4(1) - DistanceB4(2)) * X
            ElseIf ClimbIndex = 1 Then
                ClimbDistance = DistanceB4(2)
            ElseIf ClimbIndex > 1 And ClimbIndex < 1.5 Then
                X = (ClimbIndex - 1) / 0.5
                ClimbDistance = DistanceB4(2) - (DistanceB4(2) - DistanceB4(3)) * X
            ElseIf ClimbIndex = 1.5 Then
                ClimbDistance = DistanceB4(3)
            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2 Then
                X = (ClimbIndex - 1.5) / 0.5
                ClimbDistance = DistanceB4(3) - (DistanceB4(3) - DistanceB4(4)) * X
            ElseIf ClimbIndex = 2 Then
                ClimbDistance = DistanceB4(4)
            ElseIf ClimbIndex > 2 And ClimbIndex < 2.5 Then
                X = (ClimbIndex - 2) / 0.5
                ' ClimbIndex 2.25 gives 8 + (10 - 8) * 0.5 = 9.
                ClimbDistance = DistanceB4(4) - (DistanceB4(4) - DistanceB4(5)) * X
            ElseIf ClimbIndex = 2.5 Then
                ClimbDistance = DistanceB4(5)
            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3 Then
                X = (ClimbIndex - 2.5) / 0.5
                ClimbDistance = DistanceB4(5) - (DistanceB4(5) - DistanceB4(6)) * X
            ElseIf ClimbIndex = 3 Then
                ClimbDistance = DistanceB4(6)
            ElseIf ClimbIndex > 3 And ClimbIndex < 3.5 Then
                X = (ClimbIndex - 3) / 0.5
                ClimbDistance = DistanceB4(6) - (DistanceB4(6) - DistanceB4(7)) * X
            ElseIf ClimbIndex = 3.5 Then
                ClimbDistance = DistanceB4(7)
            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4 Then
                X = (ClimbIndex - 3.5) / 0.5
                ' ClimbIndex 3.75 gives 14.1 + (16.2 - 14.1) * 0.5 = 15.15.
                ClimbDistance = DistanceB4(7) - (DistanceB4(7) - DistanceB4(8)) * X
            ElseIf ClimbIndex = 4 Then
                ClimbDistance = DistanceB4(8)
            ElseIf ClimbIndex > 4 And ClimbIndex < 4.5 Then
                X = (ClimbIndex - 4) / 0.5
                ClimbDistance = DistanceB4(8) - (DistanceB4(8) - DistanceB4(9)) * X
            ElseIf ClimbIndex = 4.5 Then
                ClimbDistance = DistanceB4(9)
            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5 Then
                X = (ClimbIndex - 4.5) / 0.5
                ClimbDistance = DistanceB4(9) - (DistanceB4(9) - DistanceB4(10)) * X
            ElseIf ClimbIndex = 5 Then
                ClimbDistance = DistanceB4(10)
            ElseIf ClimbIndex > 5 And ClimbIndex < 5.5 Then
                X = (ClimbIndex - 5) / 0.5
                ' ClimbIndex 5.25 gives 20 + (22.3 - 20) * 0.5 = 21.15.
                ClimbDistance = DistanceB4(10) - (DistanceB4(10) - DistanceB4(11)) * X
            ElseIf ClimbIndex = 5.5 Then
                ClimbDistance = DistanceB4(11)
            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6 Then
                X = (ClimbIndex - 5.5) / 0.5
                ClimbDistance = DistanceB4(11) - (DistanceB4(11) - DistanceB4(12)) * X
            ElseIf ClimbIndex = 6 Then
                ClimbDistance = DistanceB4(12)
            ElseIf ClimbIndex > 6 And ClimbIndex < 6.5 Then
                X = (ClimbIndex - 6) / 0.5
                ClimbDistance = DistanceB4(12) - (DistanceB4(12) - DistanceB4(13)) * X
            ElseIf ClimbIndex = 6.5 Then
                ClimbDistance = DistanceB4(13)
            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7 Then
                X = (ClimbIndex - 6.5) / 0.5
                ' ClimbIndex 6.75 gives 26.8 + (29 - 26.8) * 0.5 = 27.9.
                ClimbDistance = DistanceB4(13) - (DistanceB4(13) - DistanceB4(14)) * X
            ElseIf ClimbIndex = 7 Then
                ClimbDistance = DistanceB4(14)
            ElseIf ClimbIndex > 7 And ClimbIndex < 7.5 Then
                X = (ClimbIndex - 7) / 0.5
                ClimbDistance = DistanceB4(14) - (DistanceB4(14) - DistanceB4(15)) * X
            ElseIf ClimbIndex = 7.5 Then
                ClimbDistance = DistanceB4(15)
            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8 Then
                X = (ClimbIndex - 7.5) / 0.5
                ClimbDistance = DistanceB4(15) - (DistanceB4(15) - DistanceB4(16)) * X
            ElseIf ClimbIndex = 8 Then
                ClimbDistance = DistanceB4(16)
            ElseIf ClimbIndex > 8 And ClimbIndex < 8.5 Then
                X = (ClimbIndex - 8) / 0.5
                ' ClimbIndex 8.25 gives 34 + (37 - 34) * 0.5 = 35.5.
                ClimbDistance = DistanceB4(16) - (DistanceB4(16) - DistanceB4(17)) * X
            ElseIf ClimbIndex = 8.5 Then
                ClimbDistance = DistanceB4(17)
            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9 Then
                X = (ClimbIndex - 8.5) / 0.5
                ClimbDistance = DistanceB4(17) - (DistanceB4(17) - DistanceB4(18)) * X
            ElseIf ClimbIndex = 9 Then
                ClimbDistance = DistanceB4(18)
            ElseIf ClimbIndex > 9 And ClimbIndex < 9.5 Then
                X = (ClimbIndex - 9) / 0.5
                ClimbDistance = DistanceB4(18) - (DistanceB4(18) - DistanceB4(19)) * X
            ElseIf ClimbIndex = 9.5 Then
                ClimbDistance = DistanceB4(19)
            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10 Then
                X = (ClimbIndex - 9.5) / 0.5
                ' ClimbIndex 9.75 gives 43 + (46 - 43) * 0.5 = 44.5.
                ClimbDistance = DistanceB4(19) - (DistanceB4(19) - DistanceB4(20)) * X
            ElseIf ClimbIndex = 10 Then
                ClimbDistance = DistanceB4(20)
            ElseIf ClimbIndex > 10 And ClimbIndex < 10.5 Then
                X = (ClimbIndex - 10) / 0.5
                ClimbDistance = DistanceB4(20) - (DistanceB4(20) - DistanceB4(21)) * X
            ElseIf ClimbIndex = 10.5 Then
                ClimbDistance = DistanceB4(21)
            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11 Then
                X = (ClimbIndex - 10.5) / 0.5
                ' ClimbIndex 10.75 gives 49.3 + (52 - 49.3) * 0.5 = 50.65.
                ClimbDistance = DistanceB4(21) - (DistanceB4(21) - DistanceB4(22)) * X
            ElseIf ClimbIndex = 11 Then
                ClimbDistance = DistanceB4(22)
            ElseIf ClimbIndex > 11 And ClimbIndex < 11.5 Then
                X = (ClimbIndex - 11) / 0.5
                ' ClimbIndex 11.25 gives 52 + (55.3 - 52) * 0.5 = 53.65. This is the last interval
                ' of DistanceB4 in which X changes the result.
                ClimbDistance = DistanceB4(22) - (DistanceB4(22) - DistanceB4(23)) * X
            ElseIf ClimbIndex = 11.5 Then
                ClimbDistance = DistanceB4(23)
            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12 Then
                X = (ClimbIndex - 11.5) / 0.5
                ' Entries 23 and 24 of DistanceB4 are equal, so any ClimbIndex from 11.5 to 12
                ' returns 55.3 whatever X is.
                ClimbDistance = DistanceB4(23) - (DistanceB4(23) - DistanceB4(24)) * X
            ElseIf ClimbIndex = 12 Then
                ' ClimbIndex 12 returns 55.3, the same value as at 11.5.
                ClimbDistance = DistanceB4(24)
            End If
        ElseIf DragIndex > 150 And DragIndex < 200 Then

            ' Blends DistanceB4 at DragIndex 150 with DistanceB5 at 200. DragIndex 160 gives (160
            ' - 150) / 50 = 0.2.
            RefDistance = (DragIndex - 150) / 50
            If ClimbIndex = 0 Then
                ' DistanceB4(0) is 0, equal to DistanceB5(0), so the lower table alone gives the
                ' value.
                ClimbDistance = DistanceB4(0)
            ElseIf ClimbIndex > 0 And ClimbIndex < 0.5 Then
                ' The corner values come from DistanceB4 and DistanceB5. This is the last pair
                ' spaced 50 apart.
                ClimbDistance = Interpolate(0, 0.5, ClimbIndex, DistanceB4(0), DistanceB5(0), DistanceB4(1), DistanceB5(1), RefDistance)
            ElseIf ClimbIndex = 0.5 Then
                ' DragIndex 175 gives a fraction of (175 - 150) / 50 = 0.5, and ClimbIndex 0.5
                ' then yields 2.1 + (2.3 - 2.1) * 0.5 = 2.2.
                ClimbDistance = DistanceB4(1) + (DistanceB5(1) - DistanceB4(1)) * RefDistance
            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1 Then
                ClimbDistance = Interpolate(0.5, 0.5, ClimbIndex, DistanceB4(1), DistanceB5(1), DistanceB4(2), DistanceB5(2), RefDistance)
            ElseIf ClimbIndex = 1 Then
                ' DragIndex 175 at ClimbIndex 1 gives 4.3 + (4.5 - 4.3) * 0.5 = 4.4.
                ClimbDistance = DistanceB4(2) + (DistanceB5(2) - DistanceB4(2)) * RefDistance
            ElseIf ClimbIndex > 1 And ClimbIndex < 1.5 Then
                ClimbDistance = Interpolate(1, 0.5, ClimbIndex, DistanceB4(2), DistanceB5(2), DistanceB4(3), DistanceB5(3), RefDistance)
            ElseIf ClimbIndex = 1.5 Then
                ClimbDistance = DistanceB4(3) + (DistanceB5(3) - DistanceB4(3)) * RefDistance
            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2 Then
                ClimbDistance = Interpolate(1.5, 0.5, ClimbIndex, DistanceB4(3), DistanceB5(3), DistanceB4(4), DistanceB5(4), RefDistance)
            ElseIf ClimbIndex = 2 Then
                ' DragIndex 175 at ClimbIndex 2 gives 8 + (9 - 8) * 0.5 = 8.5.
                ClimbDistance = DistanceB4(4) + (DistanceB5(4) - DistanceB4(4)) * RefDistance
            ElseIf ClimbIndex > 2 And ClimbIndex < 2.5 Then
                ClimbDistance = Interpolate(2, 0.5, ClimbIndex, DistanceB4(4), DistanceB5(4), DistanceB4(5), DistanceB5(5), RefDistance)
            ElseIf ClimbIndex = 2.5 Then
                ClimbDistance = DistanceB4(5) + (DistanceB5(5) - DistanceB4(5)) * RefDistance
            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3 Then
                ClimbDistance = Interpolate(2.5, 0.5, ClimbIndex, DistanceB4(5), DistanceB5(5), DistanceB4(6), DistanceB5(6), RefDistance)
            ElseIf ClimbIndex = 3 Then
                ' For example, DragIndex 160 at ClimbIndex 3 gives 12 + (13 - 12) * 0.2 = 12.2.
                ClimbDistance = DistanceB4(6) + (DistanceB5(6) - DistanceB4(6)) * RefDistance
            ElseIf ClimbIndex > 3 And ClimbIndex < 3.5 Then
                ClimbDistance = Interpolate(3, 0.5, ClimbIndex, DistanceB4(6), DistanceB5(6), DistanceB4(7), DistanceB5(7), RefDistance)
            ElseIf ClimbIndex = 3.5 Then
                ClimbDistance = DistanceB4(7) + (DistanceB5(7) - DistanceB4(7)) * RefDistance
            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4 Then
                ClimbDistance = Interpolate(3.5, 0.5, ClimbIndex, DistanceB4(7), DistanceB5(7), DistanceB4(8), DistanceB5(8), RefDistance)
            ElseIf ClimbIndex = 4 Then
                ' DragIndex 175 at ClimbIndex 4 gives 16.2 + (17.5 - 16.2) * 0.5 = 16.85.
                ClimbDistance = DistanceB4(8) + (DistanceB5(8) - DistanceB4(8)) * RefDistance
            ElseIf ClimbIndex > 4 And ClimbIndex < 4.5 Then
                ClimbDistance = Interpolate(4, 0.5, ClimbIndex, DistanceB4(8), DistanceB5(8), DistanceB4(9), DistanceB5(9), RefDistance)
            ElseIf ClimbIndex = 4.5 Then
                ClimbDistance = DistanceB4(9) + (DistanceB5(9) - DistanceB4(9)) * RefDistance
            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5 Then
                ClimbDistance = Interpolate(4.5, 0.5, ClimbIndex, DistanceB4(9), DistanceB5(9), DistanceB4(10), DistanceB5(10), RefDistance)
            ElseIf ClimbIndex = 5 Then
                ' DragIndex 175 at ClimbIndex 5 gives 20 + (22 - 20) * 0.5 = 21.
                ClimbDistance = DistanceB4(10) + (DistanceB5(10) - DistanceB4(10)) * RefDistance
            ElseIf ClimbIndex > 5 And ClimbIndex < 5.5 Then
                ClimbDistance = Interpolate(5, 0.5, ClimbIndex, DistanceB4(10), DistanceB5(10), DistanceB4(11), DistanceB5(11), RefDistance)
            ElseIf ClimbIndex = 5.5 Then
                ClimbDistance = DistanceB4(11) + (DistanceB5(11) - DistanceB4(11)) * RefDistance
            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6 Then
                ClimbDistance = Interpolate(5.5, 0.5, ClimbIndex, DistanceB4(11), DistanceB5(11), DistanceB4(12), DistanceB5(12), RefDistance)
            ElseIf ClimbIndex = 6 Then
                ' DragIndex 175 at ClimbIndex 6 gives 24.5 + (27 - 24.5) * 0.5 = 25.75.
                ClimbDistance = DistanceB4(12) + (DistanceB5(12) - DistanceB4(12)) * RefDistance
            ElseIf ClimbIndex > 6 And ClimbIndex < 6.5 Then
                ClimbDistance = Interpolate(6, 0.5, ClimbIndex, DistanceB4(12), DistanceB5(12), DistanceB4(13), DistanceB5(13), RefDistance)
            ElseIf ClimbIndex = 6.5 Then
                ClimbDistance = DistanceB4(13) + (DistanceB5(13) - DistanceB4(13)) * RefDistance
            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7 Then
                ClimbDistance = Interpolate(6.5, 0.5, ClimbIndex, DistanceB4(13), DistanceB5(13), DistanceB4(14), DistanceB5(14), RefDistance)
            ElseIf ClimbIndex = 7 Then
                ' DragIndex 175 at ClimbIndex 7 gives 29 + (32.5 - 29) * 0.5 = 30.75.
                ClimbDistance = DistanceB4(14) + (DistanceB5(14) - DistanceB4(14)) * RefDistance
            ElseIf ClimbIndex > 7 And ClimbIndex < 7.5 Then
                ClimbDistance = Interpolate(7, 0.5, ClimbIndex, DistanceB4(14), DistanceB5(14), DistanceB4(15), DistanceB5(15), RefDistance)
            ElseIf ClimbIndex = 7.5 Then
                ClimbDistance = DistanceB4(15) + (DistanceB5(15) - DistanceB4(15)) * RefDistance
            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8 Then
                ClimbDistance = Interpolate(7.5, 0.5, ClimbIndex, DistanceB4(15), DistanceB5(15), DistanceB4(16), DistanceB5(16), RefDistance)
            ElseIf ClimbIndex = 8 Then
                ' DragIndex 175 at ClimbIndex 8 gives 34 + (39 - 34) * 0.5 = 36.5.
                ClimbDistance = DistanceB4(16) + (DistanceB5(16) - DistanceB4(16)) * RefDistance
            ElseIf ClimbIndex > 8 And ClimbIndex < 8.5 Then
                ClimbDistance = Interpolate(8, 0.5, ClimbIndex, DistanceB4(16), DistanceB5(16), DistanceB4(17), DistanceB5(17), RefDistance)
            ElseIf ClimbIndex = 8.5 Then
                ClimbDistance = DistanceB4(17) + (DistanceB5(17) - DistanceB4(17)) * RefDistance
            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9 Then
                ClimbDistance = Interpolate(8.5, 0.5, ClimbIndex, DistanceB4(17), DistanceB5(17), DistanceB4(18), DistanceB5(18), RefDistance)
            ElseIf ClimbIndex = 9 Then
                ' DragIndex 175 at ClimbIndex 9 gives 40 + (46 - 40) * 0.5 = 43.
                ClimbDistance = DistanceB4(18) + (DistanceB5(18) - DistanceB4(18)) * RefDistance
            ElseIf ClimbIndex > 9 And ClimbIndex < 9.5 Then
                ClimbDistance = Interpolate(9, 0.5, ClimbIndex, DistanceB4(18), DistanceB5(18), DistanceB4(19), DistanceB5(19), RefDistance)
            ElseIf ClimbIndex = 9.5 Then
                ClimbDistance = DistanceB4(19) + (DistanceB5(19) - DistanceB4(19)) * RefDistance
            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10 Then
                ClimbDistance = Interpolate(9.5, 0.5, ClimbIndex, DistanceB4(19), DistanceB5(19), DistanceB4(20), DistanceB5(20), RefDistance)
            ElseIf ClimbIndex = 10 Then
                ' DragIndex 175 at ClimbIndex 10 gives 46 + (54 - 46) * 0.5 = 50.
                ClimbDistance = DistanceB4(20) + (DistanceB5(20) - DistanceB4(20)) * RefDistance
            ElseIf ClimbIndex > 10 And ClimbIndex < 10.5 Then
                ClimbDistance = Interpolate(10, 0.5, ClimbIndex, DistanceB4(20), DistanceB5(20), DistanceB4(21), DistanceB5(21), RefDistance)
            ElseIf ClimbIndex = 10.5 Then
                ClimbDistance = DistanceB4(21) + (DistanceB5(21) - DistanceB4(21)) * RefDistance
            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11 Then
                ClimbDistance = Interpolate(10.5, 0.5, ClimbIndex, DistanceB4(21), DistanceB5(21), DistanceB4(22), DistanceB5(22), RefDistance)
            ElseIf ClimbIndex = 11 Then
                ' DragIndex 175 at ClimbIndex 11 gives 52 + (58 - 52) * 0.5 = 55.
                ClimbDistance = DistanceB4(22) + (DistanceB5(22) - DistanceB4(22)) * RefDistance
            ElseIf ClimbIndex > 11 And ClimbIndex < 11.5 Then
                ClimbDistance = Interpolate(11, 0.5, ClimbIndex, DistanceB4(22), DistanceB5(22), DistanceB4(23), DistanceB5(23), RefDistance)
            ElseIf ClimbIndex = 11.5 Then
                ' DragIndex 175 at ClimbIndex 11.5 gives 55.3 + (58 - 55.3) * 0.5 = 56.65.
                ClimbDistance = DistanceB4(23) + (DistanceB5(23) - DistanceB4(23)) * RefDistance
            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12 Then
                ' The corners are 55.3 and 58 at both ClimbIndex 11.5 and 12, because both tables
                ' are flat over these entries. Only the drag fraction can change the value within
                ' this interval.
                ClimbDistance = Interpolate(11.5, 0.5, ClimbIndex, DistanceB4(23), DistanceB5(23), DistanceB4(24), DistanceB5(24), RefDistance)
            ElseIf ClimbIndex = 12 Then
                ' For example, DragIndex 160 at ClimbIndex 12 gives 55.3 + (58 - 55.3) * 0.2 =
                ' 55.84.
                ClimbDistance = DistanceB4(24) + (DistanceB5(24) - DistanceB4(24)) * RefDistance
            End If
        ElseIf DragIndex = 200 Then
            ' DragIndex exactly 200 reads DistanceB5 alone. It is also the lower end of the first
            ' range spaced 100 apart.
            If ClimbIndex = 0 Then
                ' ClimbIndex 0 returns 0 at DragIndex 200 as well.
                ClimbDistance = DistanceB5(0)
            ElseIf ClimbIndex > 0 And ClimbIndex < 0.5 Then
                X = (ClimbIndex - 0) / 0.5
                ClimbDistance = DistanceB5(0) - (DistanceB5(0) - DistanceB5(1)) * X
            ElseIf ClimbIndex = 0.5 Then
                ClimbDistance = DistanceB5(1)
            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1 Then
                X = (ClimbIndex - 0.5) / 0.5
                ' ClimbIndex 0.75 gives X = 0.5 and 2.3 + (4.5 - 2.3) * 0.5 = 3.4.
                ClimbDistance = DistanceB5(1) - (DistanceB5(1) - DistanceB5(2)) * X
            ElseIf ClimbIndex = 1 Then
                ClimbDistance = DistanceB5(2)
            ElseIf ClimbIndex > 1 And ClimbIndex < 1.5 Then
                X = (ClimbIndex - 1) / 0.5
                ClimbDistance = DistanceB5(2) - (DistanceB5(2) - DistanceB5(3)) * X
            ElseIf ClimbIndex = 1.5 Then
                ClimbDistance = DistanceB5(3)
            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2 Then
                X = (ClimbIndex - 1.5) / 0.5
                ClimbDistance = DistanceB5(3) - (DistanceB5(3) - DistanceB5(4)) * X
            ElseIf ClimbIndex = 2 Then
                ClimbDistance = DistanceB5(4)
            ElseIf ClimbIndex > 2 And ClimbIndex < 2.5 Then
                X = (ClimbIndex - 2) / 0.5
                ' ClimbIndex 2.25 gives 9 + (11 - 9) * 0.5 = 10.
                ClimbDistance = DistanceB5(4) - (DistanceB5(4) - DistanceB5(5)) * X
            ElseIf ClimbIndex = 2.5 Then
                ClimbDistance = DistanceB5(5)
            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3 Then
                X = (ClimbIndex - 2.5) / 0.5
                ClimbDistance = DistanceB5(5) - (DistanceB5(5) - DistanceB5(6)) * X
            ElseIf ClimbIndex = 3 Then
                ClimbDistance = DistanceB5(6)
            ElseIf ClimbIndex > 3 And ClimbIndex < 3.5 Then
                X = (ClimbIndex - 3) / 0.5
                ClimbDistance = DistanceB5(6) - (DistanceB5(6) - DistanceB5(7)) * X
            ElseIf ClimbIndex = 3.5 Then
                ClimbDistance = DistanceB5(7)
            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4 Then
                X = (ClimbIndex - 3.5) / 0.5
                ' ClimbIndex 3.75 gives 15.3 + (17.5 - 15.3) * 0.5 = 16.4.
                ClimbDistance = DistanceB5(7) - (DistanceB5(7) - DistanceB5(8)) * X
            ElseIf ClimbIndex = 4 Then
                ClimbDistance = DistanceB5(8)
            ElseIf ClimbIndex > 4 And ClimbIndex < 4.5 Then
                X = (ClimbIndex - 4) / 0.5
                ClimbDistance = DistanceB5(8) - (DistanceB5(8) - DistanceB5(9)) * X
            ElseIf ClimbIndex = 4.5 Then
                ClimbDistance = DistanceB5(9)
            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5 Then
                X = (ClimbIndex - 4.5) / 0.5
                ClimbDistance = DistanceB5(9) - (DistanceB5(9) - DistanceB5(10)) * X
            ElseIf ClimbIndex = 5 Then
                ClimbDistance = DistanceB5(10)
            ElseIf ClimbIndex > 5 And ClimbIndex < 5.5 Then
                X = (ClimbIndex - 5) / 0.5
                ' ClimbIndex 5.25 gives 22 + (24.5 - 22) * 0.5 = 23.25.
                ClimbDistance = DistanceB5(10) - (DistanceB5(10) - DistanceB5(11)) * X
            ElseIf ClimbIndex = 5.5 Then
                ClimbDistance = DistanceB5(11)
            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6 Then
                X = (ClimbIndex - 5.5) / 0.5
                ClimbDistance = DistanceB5(11) - (DistanceB5(11) - DistanceB5(12)) * X
            ElseIf ClimbIndex = 6 Then
                ClimbDistance = DistanceB5(12)
            ElseIf ClimbIndex > 6 And ClimbIndex < 6.5 Then
                X = (ClimbIndex - 6) / 0.5
                ClimbDistance = DistanceB5(12) - (DistanceB5(12) - DistanceB5(13)) * X
            ElseIf ClimbIndex = 6.5 Then
                ClimbDistance = DistanceB5(13)
            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7 Then
                X = (ClimbIndex - 6.5) / 0.5
                ' ClimbIndex 6.75 gives 29.8 + (32.5 - 29.8) * 0.5 = 31.15.
                ClimbDistance = DistanceB5(13) - (DistanceB5(13) - DistanceB5(14)) * X
            ElseIf ClimbIndex = 7 Then
                ClimbDistance = DistanceB5(14)
            ElseIf ClimbIndex > 7 And ClimbIndex < 7.5 Then
                X = (ClimbIndex - 7) / 0.5
                ClimbDistance = DistanceB5(14) - (DistanceB5(14) - DistanceB5(15)) * X
            ElseIf ClimbIndex = 7.5 Then
                ClimbDistance = DistanceB5(15)
            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8 Then
                X = (ClimbIndex - 7.5) / 0.5
                ClimbDistance = DistanceB5(15) - (DistanceB5(15) - DistanceB5(16)) * X
            ElseIf ClimbIndex = 8 Then
                ClimbDistance = DistanceB5(16)
            ElseIf ClimbIndex > 8 And ClimbIndex < 8.5 Then
                X = (ClimbIndex - 8) / 0.5
                ' ClimbIndex 8.25 gives 39 + (42.5 - 39) * 0.5 = 40.75.
                ClimbDistance = DistanceB5(16) - (DistanceB5(16) - DistanceB5(17)) * X
            ElseIf ClimbIndex = 8.5 Then
                ClimbDistance = DistanceB5(17)
            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9 Then
                X = (ClimbIndex - 8.5) / 0.5
                ClimbDistance = DistanceB5(17) - (DistanceB5(17) - DistanceB5(18)) * X
            ElseIf ClimbIndex = 9 Then
                ClimbDistance = DistanceB5(18)
            ElseIf ClimbIndex > 9 And ClimbIndex < 9.5 Then
                X = (ClimbIndex - 9) / 0.5
                ClimbDistance = DistanceB5(18) - (DistanceB5(18) - DistanceB5(19)) * X
            ElseIf ClimbIndex = 9.5 Then
                ClimbDistance = DistanceB5(19)
            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10 Then
                X = (ClimbIndex - 9.5) / 0.5
                ' ClimbIndex 9.75 gives 50 + (54 - 50) * 0.5 = 52.
                ClimbDistance = DistanceB5(19) - (DistanceB5(19) - DistanceB5(20)) * X
            ElseIf ClimbIndex = 10 Then
                ClimbDistance = DistanceB5(20)
            ElseIf ClimbIndex > 10 And ClimbIndex < 10.5 Then
                X = (ClimbIndex - 10) / 0.5
                ' ClimbIndex 10.25 gives 54 + (58 - 54) * 0.5 = 56. This is the last interval of
                ' DistanceB5 in which X changes the result.
                ClimbDistance = DistanceB5(20) - (DistanceB5(20) - DistanceB5(21)) * X
            ElseIf ClimbIndex = 10.5 Then
                ClimbDistance = DistanceB5(21)
            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11 Then
                X = (ClimbIndex - 10.5) / 0.5
                ' Entries 21 and 22 are both 58, so ClimbIndex 10.75 returns 58 whatever X is.
                ClimbDistance = DistanceB5(21) - (DistanceB5(21) - DistanceB5(22)) * X
            ElseIf ClimbIndex = 11 Then
                ClimbDistance = DistanceB5(22)
            ElseIf ClimbIndex > 11 And ClimbIndex < 11.5 Then
                X = (ClimbIndex - 11) / 0.5
                ' Entries 22 and 23 are both 58, so any ClimbIndex in this interval returns 58.
                ClimbDistance = DistanceB5(22) - (DistanceB5(22) - DistanceB5(23)) * X
            ElseIf ClimbIndex = 11.5 Then
                ClimbDistance = DistanceB5(23)
            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12 Then
                X = (ClimbIndex - 11.5) / 0.5
                ClimbDistance = DistanceB5(23) - (DistanceB5(23) - DistanceB5(24)) * X
            ElseIf ClimbIndex = 12 Then
                ' ClimbIndex 12 returns 58, the same value as every ClimbIndex from 10.5 up.
                ClimbDistance = DistanceB5(24)
            End If
        ElseIf DragIndex > 200 And DragIndex < 300 Then

            ' The divisor is 100 here, not 50, because the tables are spaced unevenly above 200:
            ' DistanceB5 is read at DragIndex 200 and DistanceB6 at 300. Dividing by 100 keeps the
            ' fraction between 0 and 1; DragIndex 250 gives 0.5. With 50 the fraction would climb
            ' to nearly 2 and overshoot DistanceB6.
            RefDistance = (DragIndex - 200) / 100
            If ClimbIndex = 0 Then
                ' DistanceB5(0) and DistanceB6(0) are both 0, so no blend is needed at ClimbIndex
                ' 0.
                ClimbDistance = DistanceB5(0)
            ElseIf ClimbIndex > 0 And ClimbIndex < 0.5 Then
                ' The corner values come from DistanceB5 and DistanceB6, with the fraction already
                ' scaled over a span of 100.
                ClimbDistance = Interpolate(0, 0.5, ClimbIndex, DistanceB5(0), DistanceB6(0), DistanceB5(1), DistanceB6(1), RefDistance)
            ElseIf ClimbIndex = 0.5 Then
                ' DragIndex 220 gives (220 - 200) / 100 = 0.2, and ClimbIndex 0.5 then yields 2.3
                ' + (2.5 - 2.3) * 0.2 = 2.34.
                ClimbDistance = DistanceB5(1) + (DistanceB6(1) - DistanceB5(1)) * RefDistance
            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1 Then
                ' The corners here are 2.3 and 2.5 at ClimbIndex 0.5, and 4.5 and 5 at ClimbIndex
                ' 1.
                ClimbDistance = Interpolate(0.5, 0.5, ClimbIndex, DistanceB5(1), DistanceB6(1), DistanceB5(2), DistanceB6(2), RefDistance)
            ElseIf ClimbIndex = 1 Then
                ' DragIndex 220 at ClimbIndex 1 gives 4.5 + (5 - 4.5) * 0.2 = 4.6.
                ClimbDistance = DistanceB5(2) + (DistanceB6(2) - DistanceB5(2)) * RefDistance
            ElseIf ClimbIndex > 1 And ClimbIndex < 1.5 Then
                ClimbDistance = Interpolate(1, 0.5, ClimbIndex, DistanceB5(2), DistanceB6(2), DistanceB5(3), DistanceB6(3), RefDistance)
            ElseIf ClimbIndex = 1.5 Then
                ClimbDistance = DistanceB5(3) + (DistanceB6(3) - DistanceB5(3)) * RefDistance
            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2 Then
                ClimbDistance = Interpolate(1.5, 0.5, ClimbIndex, DistanceB5(3), DistanceB6(3), DistanceB5(4), DistanceB6(4), RefDistance)
            ElseIf ClimbIndex = 2 Then
                ' DragIndex 220 at ClimbIndex 2 gives 9 + (10.5 - 9) * 0.2 = 9.3.
                ClimbDistance = DistanceB5(4) + (DistanceB6(4) - DistanceB5(4)) * RefDistance
            ElseIf ClimbIndex > 2 And ClimbIndex < 2.5 Then
                ClimbDistance = Interpolate(2, 0.5, ClimbIndex, DistanceB5(4), DistanceB6(4), DistanceB5(5), DistanceB6(5), RefDistance)
            ElseIf ClimbIndex = 2.5 Then
                ClimbDistance = DistanceB5(5) + (DistanceB6(5) - DistanceB5(5)) * RefDistance
            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3 Then
                ClimbDistance = Interpolate(2.5, 0.5, ClimbIndex, DistanceB5(5), DistanceB6(5), DistanceB5(6), DistanceB6(6), RefDistance)
            ElseIf ClimbIndex = 3 Then
                ' For example, DragIndex 250 at ClimbIndex 3 gives 13 + (16 - 13) * 0.5 = 14.5.
                ClimbDistance = DistanceB5(6) + (DistanceB6(6) - DistanceB5(6)) * RefDistance
            ElseIf ClimbIndex > 3 And ClimbIndex < 3.5 Then
                ClimbDistance = Interpolate(3, 0.5, ClimbIndex, DistanceB5(6), DistanceB6(6), DistanceB5(7), DistanceB6(7), RefDistance)
            ElseIf ClimbIndex = 3.5 Then
                ClimbDistance = DistanceB5(7) + (DistanceB6(7) - DistanceB5(7)) * RefDistance
            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4 Then
                ClimbDistance = Interpolate(3.5, 0.5, ClimbIndex, DistanceB5(7), DistanceB6(7), DistanceB5(8), DistanceB6(8), RefDistance)
            ElseIf ClimbIndex = 4 Then
                ' DragIndex 220 at ClimbIndex 4 gives 17.5 + (22 - 17.5) * 0.2 = 18.4.
                ClimbDistance = DistanceB5(8) + (DistanceB6(8) - DistanceB5(8)) * RefDistance
            ElseIf ClimbIndex > 4 And ClimbIndex < 4.5 Then
                ClimbDistance = Interpolate(4, 0.5, ClimbIndex, DistanceB5(8), DistanceB6(8), DistanceB5(9), DistanceB6(9), RefDistance)
            ElseIf ClimbIndex = 4.5 Then
                ClimbDistance = DistanceB5(9) + (DistanceB6(9) - DistanceB5(9)) * RefDistance
            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5 Then
                ClimbDistance = Interpolate(4.5, 0.5, ClimbIndex, DistanceB5(9), DistanceB6(9), DistanceB5(10), DistanceB6(10), RefDistance)
            ElseIf ClimbIndex = 5 Then
                ' DragIndex 220 at ClimbIndex 5 gives 22 + (27 - 22) * 0.2 = 23.
                ClimbDistance = DistanceB5(10) + (DistanceB6(10) - DistanceB5(10)) * RefDistance
            ElseIf ClimbIndex > 5 And ClimbIndex < 5.5 Then
                ClimbDistance = Interpolate(5, 0.5, ClimbIndex, DistanceB5(10), DistanceB6(10), DistanceB5(11), DistanceB6(11), RefDistance)
            ElseIf ClimbIndex = 5.5 Then
                ClimbDistance = DistanceB5(11) + (DistanceB6(11) - DistanceB5(11)) * RefDistance
            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6 Then
                ClimbDistance = Interpolate(5.5, 0.5, ClimbIndex, DistanceB5(11), DistanceB6(11), DistanceB5(12), DistanceB6(12), RefDistance)
            ElseIf ClimbIndex = 6 Then
                ' DragIndex 220 at ClimbIndex 6 gives 27 + (33 - 27) * 0.2 = 28.2.
                ClimbDistance = DistanceB5(12) + (DistanceB6(12) - DistanceB5(12)) * RefDistance
            ElseIf ClimbIndex > 6 And ClimbIndex < 6.5 Then
                ClimbDistance = Interpolate(6, 0.5, ClimbIndex, DistanceB5(12), DistanceB6(12), DistanceB5(13), DistanceB6(13), RefDistance)
            ElseIf ClimbIndex = 6.5 Then
                ClimbDistance = DistanceB5(13) + (DistanceB6(13) - DistanceB5(13)) * RefDistance
            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7 Then
                ClimbDistance = Interpolate(6.5, 0.5, ClimbIndex, DistanceB5(13), DistanceB6(13), DistanceB5(14), DistanceB6(14), RefDistance)
            ElseIf ClimbIndex = 7 Then
                ' DragIndex 220 at ClimbIndex 7 gives 32.5 + (40 - 32.5) * 0.2 = 34.
                ClimbDistance = DistanceB5(14) + (DistanceB6(14) - DistanceB5(14)) * RefDistance
            ElseIf ClimbIndex > 7 And ClimbIndex < 7.5 Then
                ClimbDistance = Interpolate(7, 0.5, ClimbIndex, DistanceB5(14), DistanceB6(14), DistanceB5(15), DistanceB6(15), RefDistance)
            ElseIf ClimbIndex = 7.5 Then
                ClimbDistance = DistanceB5(15) + (DistanceB6(15) - DistanceB5(15)) * RefDistance
            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8 Then
                ClimbDistance = Interpolate(7.5, 0.5, ClimbIndex, DistanceB5(15), DistanceB6(15), DistanceB5(16), DistanceB6(16), RefDistance)
            ElseIf ClimbIndex = 8 Then
                ' DragIndex 220 at ClimbIndex 8 gives 39 + (47.5 - 39) * 0.2 = 40.7.
                ClimbDistance = DistanceB5(16) + (DistanceB6(16) - DistanceB5(16)) * RefDistance
            ElseIf ClimbIndex > 8 And ClimbIndex < 8.5 Then
                ClimbDistance = Interpolate(8, 0.5, ClimbIndex, DistanceB5(16), DistanceB6(16), DistanceB5(17), DistanceB6(17), RefDistance)
            ElseIf ClimbIndex = 8.5 Then
                ClimbDistance = DistanceB5(17) + (DistanceB6(17) - DistanceB5(17)) * RefDistance
            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9 Then
                ClimbDistance = Interpolate(8.5, 0.5, ClimbIndex, DistanceB5(17), DistanceB6(17), DistanceB5(18), DistanceB6(18), RefDistance)
            ElseIf ClimbIndex = 9 Then
                ' DragIndex 220 at ClimbIndex 9 gives 46 + (56 - 46) * 0.2 = 48.
                ClimbDistance = DistanceB5(18) + (DistanceB6(18) - DistanceB5(18)) * RefDistance
            ElseIf ClimbIndex > 9 And ClimbIndex < 9.5 Then
                ClimbDistance = Interpolate(9, 0.5, ClimbIndex, DistanceB5(18), DistanceB6(18), DistanceB5(19), DistanceB6(19), RefDistance)
            ElseIf ClimbIndex = 9.5 Then
                ClimbDistance = DistanceB5(19) + (DistanceB6(19) - DistanceB5(19)) * RefDistance
            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10 Then
                ClimbDistance = Interpolate(9.5, 0.5, ClimbIndex, DistanceB5(19), DistanceB6(19), DistanceB5(20), DistanceB6(20), RefDistance)
            ElseIf ClimbIndex = 10 Then
                ' DragIndex 220 at ClimbIndex 10 gives 54 + (60 - 54) * 0.2 = 55.2.
                ClimbDistance = DistanceB5(20) + (DistanceB6(20) - DistanceB5(20)) * RefDistance
            ElseIf ClimbIndex > 10 And ClimbIndex < 10.5 Then
                ClimbDistance = Interpolate(10, 0.5, ClimbIndex, DistanceB5(20), DistanceB6(20), DistanceB5(21), DistanceB6(21), RefDistance)
            ElseIf ClimbIndex = 10.5 Then
                ClimbDistance = DistanceB5(21) + (DistanceB6(21) - DistanceB5(21)) * RefDistance
            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11 Then
                ClimbDistance = Interpolate(10.5, 0.5, ClimbIndex, DistanceB5(21), DistanceB6(21), DistanceB5(22), DistanceB6(22), RefDistance)
            ElseIf ClimbIndex = 11 Then
                ' DragIndex 220 at ClimbIndex 11 gives 58 + (60 - 58) * 0.2 = 58.4.
                ClimbDistance = DistanceB5(22) + (DistanceB6(22) - DistanceB5(22)) * RefDistance
            ElseIf ClimbIndex > 11 And ClimbIndex < 11.5 Then
                ClimbDistance = Interpolate(11, 0.5, ClimbIndex, DistanceB5(22), DistanceB6(22), DistanceB5(23), DistanceB6(23), RefDistance)
            ElseIf ClimbIndex = 11.5 Then
                ' Entry 23 holds the same pair of values as entries 21 and 22, so DragIndex 220
                ' gives 58.4 here as well. Every grid point from ClimbIndex 10.5 to 12 returns
                ' that value at this drag.
                ClimbDistance = DistanceB5(23) + (DistanceB6(23) - DistanceB5(23)) * RefDistance
            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12 Then
                ClimbDistance = Interpolate(11.5, 0.5, ClimbIndex, DistanceB5(23), DistanceB6(23), DistanceB5(24), DistanceB6(24), RefDistance)
            ElseIf ClimbIndex = 12 Then
                ' For example, DragIndex 250 at ClimbIndex 12 gives 58 + (60 - 58) * 0.5 = 59.
                ClimbDistance = DistanceB5(24) + (DistanceB6(24) - DistanceB5(24)) * RefDistance
            End If
        ElseIf DragIndex = 300 Then
            ' DragIndex exactly 300 reads DistanceB6 alone.
            If ClimbIndex = 0 Then
                ' ClimbIndex 0 returns 0 at DragIndex 300.
                ClimbDistance = DistanceB6(0)
            ElseIf ClimbIndex > 0 And ClimbIndex < 0.5 Then
                X = (ClimbIndex - 0) / 0.5
                ClimbDistance = DistanceB6(0) - (DistanceB6(0) - DistanceB6(1)) * X
            ElseIf ClimbIndex = 0.5 Then
                ClimbDistance = DistanceB6(1)
            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1 Then
                X = (ClimbIndex - 0.5) / 0.5
                ' ClimbIndex 0.75 gives X = 0.5 and 2.5 + (5 - 2.5) * 0.5 = 3.75.
                ClimbDistance = DistanceB6(1) - (DistanceB6(1) - DistanceB6(2)) * X
            ElseIf ClimbIndex = 1 Then
                ClimbDistance = DistanceB6(2)
            ElseIf ClimbIndex > 1 And ClimbIndex < 1.5 Then
                X = (ClimbIndex - 1) / 0.5
                ClimbDistance = DistanceB6(2) - (DistanceB6(2) - DistanceB6(3)) * X
            ElseIf ClimbIndex = 1.5 Then
                ClimbDistance = DistanceB6(3)
            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2 Then
                X = (ClimbIndex - 1.5) / 0.5
                ClimbDistance = DistanceB6(3) - (DistanceB6(3) - DistanceB6(4)) * X
            ElseIf ClimbIndex = 2 Then
                ClimbDistance = DistanceB6(4)
            ElseIf ClimbIndex > 2 And ClimbIndex < 2.5 Then
                X = (ClimbIndex - 2) / 0.5
                ' ClimbIndex 2.25 gives 10.5 + (13.3 - 10.5) * 0.5 = 11.9.
                ClimbDistance = DistanceB6(4) - (DistanceB6(4) - DistanceB6(5)) * X
            ElseIf ClimbIndex = 2.5 Then
                ClimbDistance = DistanceB6(5)
            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3 Then
                X = (ClimbIndex - 2.5) / 0.5
                ClimbDistance = DistanceB6(5) - (DistanceB6(5) - DistanceB6(6)) * X
            ElseIf ClimbIndex = 3 Then
                ClimbDistance = DistanceB6(6)
            ElseIf ClimbIndex > 3 And ClimbIndex < 3.5 Then
                X = (ClimbIndex - 3) / 0.5
                ClimbDistance = DistanceB6(6) - (DistanceB6(6) - DistanceB6(7)) * X
            ElseIf ClimbIndex = 3.5 Then
                ClimbDistance = DistanceB6(7)
            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4 Then
                X = (ClimbIndex - 3.5) / 0.5
                ' ClimbIndex 3.75 gives 19 + (22 - 19) * 0.5 = 20.5.
                ClimbDistance = DistanceB6(7) - (DistanceB6(7) - DistanceB6(8)) * X
            ElseIf ClimbIndex = 4 Then
                ClimbDistance = DistanceB6(8)
            ElseIf ClimbIndex > 4 And ClimbIndex < 4.5 Then
                X = (ClimbIndex - 4) / 0.5
                ClimbDistance = DistanceB6(8) - (DistanceB6(8) - DistanceB6(9)) * X
            ElseIf ClimbIndex = 4.5 Then
                ClimbDistance = DistanceB6(9)
            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5 Then
                X = (ClimbIndex - 4.5) / 0.5
                ClimbDistance = DistanceB6(9) - (DistanceB6(9) - DistanceB6(10)) * X
            ElseIf ClimbIndex = 5 Then
                ClimbDistance = DistanceB6(10)
            ElseIf ClimbIndex > 5 And ClimbIndex < 5.5 Then
                X = (ClimbIndex - 5) / 0.5
                ' ClimbIndex 5.25 gives 27 + (30 - 27) * 0.5 = 28.5.
                ClimbDistance = DistanceB6(10) - (DistanceB6(10) - DistanceB6(11)) * X
            ElseIf ClimbIndex = 5.5 Then
                ClimbDistance = DistanceB6(11)
            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6 Then
                X = (ClimbIndex - 5.5) / 0.5
                ClimbDistance = DistanceB6(11) - (DistanceB6(11) - DistanceB6(12)) * X
            ElseIf ClimbIndex = 6 Then
                ClimbDistance = DistanceB6(12)
            ElseIf ClimbIndex > 6 And ClimbIndex < 6.5 Then
                X = (ClimbIndex - 6) / 0.5
                ClimbDistance = DistanceB6(12) - (DistanceB6(12) - DistanceB6(13)) * X
            ElseIf ClimbIndex = 6.5 Then
                ClimbDistance = DistanceB6(13)
            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7 Then
                X = (ClimbIndex - 6.5) / 0.5
                ' ClimbIndex 6.75 gives 36.5 + (40 - 36.5) * 0.5 = 38.25.
                ClimbDistance = DistanceB6(13) - (DistanceB6(13) - DistanceB6(14)) * X
            ElseIf ClimbIndex = 7 Then
                ClimbDistance = DistanceB6(14)
            ElseIf ClimbIndex > 7 And ClimbIndex < 7.5 Then
                X = (ClimbIndex - 7) / 0.5
                ClimbDistance = DistanceB6(14) - (DistanceB6(14) - DistanceB6(15)) * X
            ElseIf ClimbIndex = 7.5 Then
                ClimbDistance = DistanceB6(15)
            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8 Then
                X = (ClimbIndex - 7.5) / 0.5
                ClimbDistance = DistanceB6(15) - (DistanceB6(15) - DistanceB6(16)) * X
            ElseIf ClimbIndex = 8 Then
                ClimbDistance = DistanceB6(16)
            ElseIf ClimbIndex > 8 And ClimbIndex < 8.5 Then
                X = (ClimbIndex - 8) / 0.5
                ' ClimbIndex 8.25 gives 47.5 + (51.8 - 47.5) * 0.5 = 49.65.
                ClimbDistance = DistanceB6(16) - (DistanceB6(16) - DistanceB6(17)) * X
            ElseIf ClimbIndex = 8.5 Then
                ClimbDistance = DistanceB6(17)
            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9 Then
                X = (ClimbIndex - 8.5) / 0.5
                ClimbDistance = DistanceB6(17) - (DistanceB6(17) - DistanceB6(18)) * X
            ElseIf ClimbIndex = 9 Then
                ClimbDistance = DistanceB6(18)
            ElseIf ClimbIndex > 9 And ClimbIndex < 9.5 Then
                X = (ClimbIndex - 9) / 0.5
                ' ClimbIndex 9.25 gives 56 + (60 - 56) * 0.5 = 58. This is the last interval of
                ' DistanceB6 in which X changes the result.
                ClimbDistance = DistanceB6(18) - (DistanceB6(18) - DistanceB6(19)) * X
            ElseIf ClimbIndex = 9.5 Then
                ClimbDistance = DistanceB6(19)
            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10 Then
                X = (ClimbIndex - 9.5) / 0.5
                ' Entries 19 and 20 are both 60, so ClimbIndex 9.75 returns 60.
                ClimbDistance = DistanceB6(19) - (DistanceB6(19) - DistanceB6(20)) * X
            ElseIf ClimbIndex = 10 Then
                ClimbDistance = DistanceB6(20)
            ElseIf ClimbIndex > 10 And ClimbIndex < 10.5 Then
                X = (ClimbIndex - 10) / 0.5
                ' Entries 20 and 21 are both 60, so ClimbIndex 10.25 returns 60 whatever X is.
                ClimbDistance = DistanceB6(20) - (DistanceB6(20) - DistanceB6(21)) * X
            ElseIf ClimbIndex = 10.5 Then
                ClimbDistance = DistanceB6(21)
            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11 Then
                X = (ClimbIndex - 10.5) / 0.5
                ClimbDistance = DistanceB6(21) - (DistanceB6(21) - DistanceB6(22)) * X
            ElseIf ClimbIndex = 11 Then
                ClimbDistance = DistanceB6(22)
            ElseIf ClimbIndex > 11 And ClimbIndex < 11.5 Then
                X = (ClimbIndex - 11) / 0.5
                ClimbDistance = DistanceB6(22) - (DistanceB6(22) - DistanceB6(23)) * X
            ElseIf ClimbIndex = 11.5 Then
                ClimbDistance = DistanceB6(23)
            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12 Then
                X = (ClimbIndex - 11.5) / 0.5
                ClimbDistance = DistanceB6(23) - (DistanceB6(23) - DistanceB6(24)) * X
            ElseIf ClimbIndex = 12 Then
                ' ClimbIndex 12 returns 60, the largest value any table holds.
                ClimbDistance = DistanceB6(24)
            End If
        ElseIf DragIndex > 300 And DragIndex < 400 Then

            ' The spacing is again 100, since DistanceB6 belongs to DragIndex 300 and DistanceB7
            ' to 400. DragIndex 375 gives a fraction of 0.75. DistanceB7 is the last table, so no
            ' blend runs above 400.
            RefDistance = (DragIndex - 300) / 100
            If ClimbIndex = 0 Then
                ' Both DistanceB6(0) and DistanceB7(0) are 0, so the lower table gives the blended
                ' value.
                ClimbDistance = DistanceB6(0)
            ElseIf ClimbIndex > 0 And ClimbIndex < 0.5 Then
                ' The corner values come from DistanceB6 and DistanceB7, the last pair of tables.
                ClimbDistance = Interpolate(0, 0.5, ClimbIndex, DistanceB6(0), DistanceB7(0), DistanceB6(1), DistanceB7(1), RefDistance)
            ElseIf ClimbIndex = 0.5 Then
                ' DragIndex 350 gives (350 - 300) / 100 = 0.5, and ClimbIndex 0.5 then yields 2.5
                ' + (2.8 - 2.5) * 0.5 = 2.65.
                ClimbDistance = DistanceB6(1) + (DistanceB7(1) - DistanceB6(1)) * RefDistance
            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1 Then
                ClimbDistance = Interpolate(0.5, 0.5, ClimbIndex, DistanceB6(1), DistanceB7(1), DistanceB6(2), DistanceB7(2), RefDistance)
            ElseIf ClimbIndex = 1 Then
                ' DragIndex 350 at ClimbIndex 1 gives 5 + (5.5 - 5) * 0.5 = 5.25.
                ClimbDistance = DistanceB6(2) + (DistanceB7(2) - DistanceB6(2)) * RefDistance
            ElseIf ClimbIndex > 1 And ClimbIndex < 1.5 Then
                ClimbDistance = Interpolate(1, 0.5, ClimbIndex, DistanceB6(2), DistanceB7(2), DistanceB6(3), DistanceB7(3), RefDistance)
            ElseIf ClimbIndex = 1.5 Then
                ClimbDistance = DistanceB6(3) + (DistanceB7(3) - DistanceB6(3)) * RefDistance
            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2 Then
                ClimbDistance = Interpolate(1.5, 0.5, ClimbIndex, DistanceB6(3), DistanceB7(3), DistanceB6(4), DistanceB7(4), RefDistance)
            ElseIf ClimbIndex = 2 Then
                ' DragIndex 350 at ClimbIndex 2 gives 10.5 + (11 - 10.5) * 0.5 = 10.75.
                ClimbDistance = DistanceB6(4) + (DistanceB7(4) - DistanceB6(4)) * RefDistance
            ElseIf ClimbIndex > 2 And ClimbIndex < 2.5 Then
                ClimbDistance = Interpolate(2, 0.5, ClimbIndex, DistanceB6(4), DistanceB7(4), DistanceB6(5), DistanceB7(5), RefDistance)
            ElseIf ClimbIndex = 2.5 Then
                ClimbDistance = DistanceB6(5) + (DistanceB7(5) - DistanceB6(5)) * RefDistance
            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3 Then
                ClimbDistance = Interpolate(2.5, 0.5, ClimbIndex, DistanceB6(5), DistanceB7(5), DistanceB6(6), DistanceB7(6), RefDistance)
            ElseIf ClimbIndex = 3 Then
                ' For example, DragIndex 375 at ClimbIndex 3 gives 16 + (17.5 - 16) * 0.75 =
                ' 17.125.
                ClimbDistance = DistanceB6(6) + (DistanceB7(6) - DistanceB6(6)) * RefDistance
            ElseIf ClimbIndex > 3 And ClimbIndex < 3.5 Then
                ClimbDistance = Interpolate(3, 0.5, ClimbIndex, DistanceB6(6), DistanceB7(6), DistanceB6(7), DistanceB7(7), RefDistance)
            ElseIf ClimbIndex = 3.5 Then
                ClimbDistance = DistanceB6(7) + (DistanceB7(7) - DistanceB6(7)) * RefDistance
            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4 Then
                ClimbDistance = Interpolate(3.5, 0.5, ClimbIndex, DistanceB6(7), DistanceB7(7), DistanceB6(8), DistanceB7(8), RefDistance)
            ElseIf ClimbIndex = 4 Then
                ' DragIndex 350 at ClimbIndex 4 gives 22 + (24.5 - 22) * 0.5 = 23.25.
                ClimbDistance = DistanceB6(8) + (DistanceB7(8) - DistanceB6(8)) * RefDistance
            ElseIf ClimbIndex > 4 And ClimbIndex < 4.5 Then
                ClimbDistance = Interpolate(4, 0.5, ClimbIndex, DistanceB6(8), DistanceB7(8), DistanceB6(9), DistanceB7(9), RefDistance)
            ElseIf ClimbIndex = 4.5 Then
                ClimbDistance = DistanceB6(9) + (DistanceB7(9) - DistanceB6(9)) * RefDistance
            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5 Then
                ClimbDistance = Interpolate(4.5, 0.5, ClimbIndex, DistanceB6(9), DistanceB7(9), DistanceB6(10), DistanceB7(10), RefDistance)
            ElseIf ClimbIndex = 5 Then
                ' DragIndex 350 at ClimbIndex 5 gives 27 + (32 - 27) * 0.5 = 29.5.
                ClimbDistance = DistanceB6(10) + (DistanceB7(10) - DistanceB6(10)) * RefDistance
            ElseIf ClimbIndex > 5 And ClimbIndex < 5.5 Then
                ClimbDistance = Interpolate(5, 0.5, ClimbIndex, DistanceB6(10), DistanceB7(10), DistanceB6(11), DistanceB7(11), RefDistance)
            ElseIf ClimbIndex = 5.5 Then
                ClimbDistance = DistanceB6(11) + (DistanceB7(11) - DistanceB6(11)) * RefDistance
            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6 Then
                ClimbDistance = Interpolate(5.5, 0.5, ClimbIndex, DistanceB6(11), DistanceB7(11), DistanceB6(12), DistanceB7(12), RefDistance)
            ElseIf ClimbIndex = 6 Then
                ' DragIndex 350 at ClimbIndex 6 gives 33 + (40 - 33) * 0.5 = 36.5.
                ClimbDistance = DistanceB6(12) + (DistanceB7(12) - DistanceB6(12)) * RefDistance
            ElseIf ClimbIndex > 6 And ClimbIndex < 6.5 Then
                ClimbDistance = Interpolate(6, 0.5, ClimbIndex, DistanceB6(12), DistanceB7(12), DistanceB6(13), DistanceB7(13), RefDistance)
            ElseIf ClimbIndex = 6.5 Then
                ClimbDistance = DistanceB6(13) + (DistanceB7(13) - DistanceB6(13)) * RefDistance
            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7 Then
                ClimbDistance = Interpolate(6.5, 0.5, ClimbIndex, DistanceB6(13), DistanceB7(13), DistanceB6(14), DistanceB7(14), RefDistance)
            ElseIf ClimbIndex = 7 Then
                ' DragIndex 350 at ClimbIndex 7 gives 40 + (49.3 - 40) * 0.5 = 44.65.
                ClimbDistance = DistanceB6(14) + (DistanceB7(14) - DistanceB6(14)) * RefDistance
            ElseIf ClimbIndex > 7 And ClimbIndex < 7.5 Then
                ClimbDistance = Interpolate(7, 0.5, ClimbIndex, DistanceB6(14), DistanceB7(14), DistanceB6(15), DistanceB7(15), RefDistance)
            ElseIf ClimbIndex = 7.5 Then
                ClimbDistance = DistanceB6(15) + (DistanceB7(15) - DistanceB6(15)) * RefDistance
            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8 Then
                ClimbDistance = Interpolate(7.5, 0.5, ClimbIndex, DistanceB6(15), DistanceB7(15), DistanceB6(16), DistanceB7(16), RefDistance)
            ElseIf ClimbIndex = 8 Then
                ' DragIndex 350 at ClimbIndex 8 gives 47.5 + (59 - 47.5) * 0.5 = 53.25.
                ClimbDistance = DistanceB6(16) + (DistanceB7(16) - DistanceB6(16)) * RefDistance
            ElseIf ClimbIndex > 8 And ClimbIndex < 8.5 Then
                ClimbDistance = Interpolate(8, 0.5, ClimbIndex, DistanceB6(16), DistanceB7(16), DistanceB6(17), DistanceB7(17), RefDistance)
            ElseIf ClimbIndex = 8.5 Then
                ClimbDistance = DistanceB6(17) + (DistanceB7(17) - DistanceB6(17)) * RefDistance
            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9 Then
                ClimbDistance = Interpolate(8.5, 0.5, ClimbIndex, DistanceB6(17), DistanceB7(17), DistanceB6(18), DistanceB7(18), RefDistance)
            ElseIf ClimbIndex = 9 Then
                ' DragIndex 350 at ClimbIndex 9 gives 56 + (59 - 56) * 0.5 = 57.5.
                ClimbDistance = DistanceB6(18) + (DistanceB7(18) - DistanceB6(18)) * RefDistance
            ElseIf ClimbIndex > 9 And ClimbIndex < 9.5 Then
                ClimbDistance = Interpolate(9, 0.5, ClimbIndex, DistanceB6(18), DistanceB7(18), DistanceB6(19), DistanceB7(19), RefDistance)
            ElseIf ClimbIndex = 9.5 Then
                ClimbDistance = DistanceB6(19) + (DistanceB7(19) - DistanceB6(19)) * RefDistance
            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10 Then
                ClimbDistance = Interpolate(9.5, 0.5, ClimbIndex, DistanceB6(19), DistanceB7(19), DistanceB6(20), DistanceB7(20), RefDistance)
            ElseIf ClimbIndex = 10 Then
                ' DragIndex 350 at ClimbIndex 10 gives 60 + (59 - 60) * 0.5 = 59.5. Here the upper
                ' table holds the smaller value, so the difference is negative and the result
                ' falls as DragIndex rises from 300 to 400.
                ClimbDistance = DistanceB6(20) + (DistanceB7(20) - DistanceB6(20)) * RefDistance
            ElseIf ClimbIndex > 10 And ClimbIndex < 10.5 Then
                ClimbDistance = Interpolate(10, 0.5, ClimbIndex, DistanceB6(20), DistanceB7(20), DistanceB6(21), DistanceB7(21), RefDistance)
            ElseIf ClimbIndex = 10.5 Then
                ClimbDistance = DistanceB6(21) + (DistanceB7(21) - DistanceB6(21)) * RefDistance
            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11 Then
                ClimbDistance = Interpolate(10.5, 0.5, ClimbIndex, DistanceB6(21), DistanceB7(21), DistanceB6(22), DistanceB7(22), RefDistance)
            ElseIf ClimbIndex = 11 Then
                ' DragIndex 350 at ClimbIndex 11 also gives 59.5, since entries 20 to 24 of both
                ' tables hold the same pair, 60 and 59.
                ClimbDistance = DistanceB6(22) + (DistanceB7(22) - DistanceB6(22)) * RefDistance
            ElseIf ClimbIndex > 11 And ClimbIndex < 11.5 Then
                ClimbDistance = Interpolate(11, 0.5, ClimbIndex, DistanceB6(22), DistanceB7(22), DistanceB6(23), DistanceB7(23), RefDistance)
            ElseIf ClimbIndex = 11.5 Then
                ClimbDistance = DistanceB6(23) + (DistanceB7(23) - DistanceB6(23)) * RefDistance
            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12 Then
                ' The corners are 60 and 59 at both ClimbIndex 11.5 and 12. Within this interval
                ' only the drag fraction moves the value, and it moves it down.
                ClimbDistance = Interpolate(11.5, 0.5, ClimbIndex, DistanceB6(23), DistanceB7(23), DistanceB6(24), DistanceB7(24), RefDistance)
            ElseIf ClimbIndex = 12 Then
                ' For example, DragIndex 375 at ClimbIndex 12 gives 60 + (59 - 60) * 0.75 = 59.25.
                ClimbDistance = DistanceB6(24) + (DistanceB7(24) - DistanceB6(24)) * RefDistance
            End If
        ElseIf DragIndex = 400 Then
            ' DragIndex exactly 400 reads DistanceB7 alone. Any DragIndex above 400 skips every
            ' arm and the result stays 0.
            If ClimbIndex = 0 Then
                ' ClimbIndex 0 returns 0 at DragIndex 400.
                ClimbDistance = DistanceB7(0)
            ElseIf ClimbIndex > 0 And ClimbIndex < 0.5 Then
                X = (ClimbIndex - 0) / 0.5
                ClimbDistance = DistanceB7(0) - (DistanceB7(0) - DistanceB7(1)) * X
            ElseIf ClimbIndex = 0.5 Then
                ClimbDistance = DistanceB7(1)
            ElseIf ClimbIndex > 0.5 And ClimbIndex < 1 Then
                X = (ClimbIndex - 0.5) / 0.5
                ' ClimbIndex 0.75 gives X = 0.5 and 2.8 + (5.5 - 2.8) * 0.5 = 4.15.
                ClimbDistance = DistanceB7(1) - (DistanceB7(1) - DistanceB7(2)) * X
            ElseIf ClimbIndex = 1 Then
                ClimbDistance = DistanceB7(2)
            ElseIf ClimbIndex > 1 And ClimbIndex < 1.5 Then
                X = (ClimbIndex - 1) / 0.5
                ClimbDistance = DistanceB7(2) - (DistanceB7(2) - DistanceB7(3)) * X
            ElseIf ClimbIndex = 1.5 Then
                ClimbDistance = DistanceB7(3)
            ElseIf ClimbIndex > 1.5 And ClimbIndex < 2 Then
                X = (ClimbIndex - 1.5) / 0.5
                ClimbDistance = DistanceB7(3) - (DistanceB7(3) - DistanceB7(4)) * X
            ElseIf ClimbIndex = 2 Then
                ClimbDistance = DistanceB7(4)
            ElseIf ClimbIndex > 2 And ClimbIndex < 2.5 Then
                X = (ClimbIndex - 2) / 0.5
                ' ClimbIndex 2.25 gives 11 + (14.3 - 11) * 0.5 = 12.65.
                ClimbDistance = DistanceB7(4) - (DistanceB7(4) - DistanceB7(5)) * X
            ElseIf ClimbIndex = 2.5 Then
                ClimbDistance = DistanceB7(5)
            ElseIf ClimbIndex > 2.5 And ClimbIndex < 3 Then
                X = (ClimbIndex - 2.5) / 0.5
                ClimbDistance = DistanceB7(5) - (DistanceB7(5) - DistanceB7(6)) * X
            ElseIf ClimbIndex = 3 Then
                ClimbDistance = DistanceB7(6)
            ElseIf ClimbIndex > 3 And ClimbIndex < 3.5 Then
                X = (ClimbIndex - 3) / 0.5
                ClimbDistance = DistanceB7(6) - (DistanceB7(6) - DistanceB7(7)) * X
            ElseIf ClimbIndex = 3.5 Then
                ClimbDistance = DistanceB7(7)
            ElseIf ClimbIndex > 3.5 And ClimbIndex < 4 Then
                X = (ClimbIndex - 3.5) / 0.5
                ' ClimbIndex 3.75 gives 21 + (24.5 - 21) * 0.5 = 22.75.
                ClimbDistance = DistanceB7(7) - (DistanceB7(7) - DistanceB7(8)) * X
            ElseIf ClimbIndex = 4 Then
                ClimbDistance = DistanceB7(8)
            ElseIf ClimbIndex > 4 And ClimbIndex < 4.5 Then
                X = (ClimbIndex - 4) / 0.5
                ClimbDistance = DistanceB7(8) - (DistanceB7(8) - DistanceB7(9)) * X
            ElseIf ClimbIndex = 4.5 Then
                ClimbDistance = DistanceB7(9)
            ElseIf ClimbIndex > 4.5 And ClimbIndex < 5 Then
                X = (ClimbIndex - 4.5) / 0.5
                ClimbDistance = DistanceB7(9) - (DistanceB7(9) - DistanceB7(10)) * X
            ElseIf ClimbIndex = 5 Then
                ClimbDistance = DistanceB7(10)
            ElseIf ClimbIndex > 5 And ClimbIndex < 5.5 Then
                X = (ClimbIndex - 5) / 0.5
                ' ClimbIndex 5.25 gives 32 + (36 - 32) * 0.5 = 34.
                ClimbDistance = DistanceB7(10) - (DistanceB7(10) - DistanceB7(11)) * X
            ElseIf ClimbIndex = 5.5 Then
                ClimbDistance = DistanceB7(11)
            ElseIf ClimbIndex > 5.5 And ClimbIndex < 6 Then
                X = (ClimbIndex - 5.5) / 0.5
                ClimbDistance = DistanceB7(11) - (DistanceB7(11) - DistanceB7(12)) * X
            ElseIf ClimbIndex = 6 Then
                ClimbDistance = DistanceB7(12)
            ElseIf ClimbIndex > 6 And ClimbIndex < 6.5 Then
                X = (ClimbIndex - 6) / 0.5
                ClimbDistance = DistanceB7(12) - (DistanceB7(12) - DistanceB7(13)) * X
            ElseIf ClimbIndex = 6.5 Then
                ClimbDistance = DistanceB7(13)
            ElseIf ClimbIndex > 6.5 And ClimbIndex < 7 Then
                X = (ClimbIndex - 6.5) / 0.5
                ' ClimbIndex 6.75 gives 44.7 + (49.3 - 44.7) * 0.5 = 47.
                ClimbDistance = DistanceB7(13) - (DistanceB7(13) - DistanceB7(14)) * X
            ElseIf ClimbIndex = 7 Then
                ClimbDistance = DistanceB7(14)
            ElseIf ClimbIndex > 7 And ClimbIndex < 7.5 Then
                X = (ClimbIndex - 7) / 0.5
                ClimbDistance = DistanceB7(14) - (DistanceB7(14) - DistanceB7(15)) * X
            ElseIf ClimbIndex = 7.5 Then
                ClimbDistance = DistanceB7(15)
            ElseIf ClimbIndex > 7.5 And ClimbIndex < 8 Then
                X = (ClimbIndex - 7.5) / 0.5
                ' For example, ClimbIndex 7.75 gives X = 0.5 and 54.2 + (59 - 54.2) * 0.5 = 56.6.
                ' Above ClimbIndex 8 this table is flat at 59.
                ClimbDistance = DistanceB7(15) - (DistanceB7(15) - DistanceB7(16)) * X
            ElseIf ClimbIndex = 8 Then
                ClimbDistance = DistanceB7(16)
            ElseIf ClimbIndex > 8 And ClimbIndex < 8.5 Then
                X = (ClimbIndex - 8) / 0.5
                ' Entries 16 and 17 are both 59, so ClimbIndex 8.25 returns 59.
                ClimbDistance = DistanceB7(16) - (DistanceB7(16) - DistanceB7(17)) * X
            ElseIf ClimbIndex = 8.5 Then
                ClimbDistance = DistanceB7(17)
            ElseIf ClimbIndex > 8.5 And ClimbIndex < 9 Then
                X = (ClimbIndex - 8.5) / 0.5
                ClimbDistance = DistanceB7(17) - (DistanceB7(17) - DistanceB7(18)) * X
            ElseIf ClimbIndex = 9 Then
                ClimbDistance = DistanceB7(18)
            ElseIf ClimbIndex > 9 And ClimbIndex < 9.5 Then
                X = (ClimbIndex - 9) / 0.5
                ClimbDistance = DistanceB7(18) - (DistanceB7(18) - DistanceB7(19)) * X
            ElseIf ClimbIndex = 9.5 Then
                ClimbDistance = DistanceB7(19)
            ElseIf ClimbIndex > 9.5 And ClimbIndex < 10 Then
                X = (ClimbIndex - 9.5) / 0.5
                ClimbDistance = DistanceB7(19) - (DistanceB7(19) - DistanceB7(20)) * X
            ElseIf ClimbIndex = 10 Then
                ClimbDistance = DistanceB7(20)
            ElseIf ClimbIndex > 10 And ClimbIndex < 10.5 Then
                X = (ClimbIndex - 10) / 0.5
                ClimbDistance = DistanceB7(20) - (DistanceB7(20) - DistanceB7(21)) * X
            ElseIf ClimbIndex = 10.5 Then
                ClimbDistance = DistanceB7(21)
            ElseIf ClimbIndex > 10.5 And ClimbIndex < 11 Then
                X = (ClimbIndex - 10.5) / 0.5
                ClimbDistance = DistanceB7(21) - (DistanceB7(21) - DistanceB7(22)) * X
            ElseIf ClimbIndex = 11 Then
                ClimbDistance = DistanceB7(22)
            ElseIf ClimbIndex > 11 And ClimbIndex < 11.5 Then
                X = (ClimbIndex - 11) / 0.5
                ClimbDistance = DistanceB7(22) - (DistanceB7(22) - DistanceB7(23)) * X
            ElseIf ClimbIndex = 11.5 Then
                ClimbDistance = DistanceB7(23)
            ElseIf ClimbIndex > 11.5 And ClimbIndex < 12 Then
                X = (ClimbIndex - 11.5) / 0.5
                ClimbDistance = DistanceB7(23) - (DistanceB7(23) - DistanceB7(24)) * X
            ElseIf ClimbIndex = 12 Then
                ' ClimbIndex 12 returns 59, which is 1 less than the 60 that DragIndex 300 returns
                ' at the same climb index.
                ClimbDistance = DistanceB7(24)
            End If
        End If

        ' The temperature correction runs once, after the table lookup, so it scales whichever
        ' value the branch produced. Below standard the rate is 0.83 percent per unit of ISA_Dev,
        ' and above standard it is 2.5 percent per unit. A cold deviation therefore shortens the
        ' distance less than a hot deviation of the same size lengthens it.
        If ISA_Dev < 0 Then
            ' ISA_Dev is negative here, so the added term is negative and the distance shrinks.
            ' The Integer is widened to Double when it is multiplied by 0.83. For example, 20 at
            ' ISA_Dev -10 becomes 20 + 0.2 * (-8.3) = 18.34. Nothing bounds ISA_Dev. At -121 the
            ' factor 1 + 0.0083 * ISA_Dev falls below zero and the result turns negative.
            ClimbDistance += ClimbDistance / 100 * (0.83 * ISA_Dev)
        ElseIf ISA_Dev > 0 Then
            ' For example, 20 at ISA_Dev +10 becomes 20 + 0.2 * 25 = 25, a 25 percent increase. A
            ' large deviation scales the value without limit, because there is no cap.
            ClimbDistance += ClimbDistance / 100 * (2.5 * ISA_Dev)
        End If
        ' When ISA_Dev is exactly 0 both tests fail and the raw table value is returned unchanged.
        Return ClimbDistance
    End Function

End Class
