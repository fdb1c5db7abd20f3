Option Strict Off
Option Explicit On
Imports BMSUtils.Constants
Imports System.Math
Partial Public Class clsPW220
    ''' <summary>
    ''' Returns the chart value for a take-off factor and gross weight, with or without afterburner.
    ''' Rows A to F are the chart lines for gross weights of 16, 20, 24, 28, 32 and 38 thousand. The
    ''' index within a row is the TOFactor column. With afterburner the columns run from 0.5 to 4 in
    ''' steps of 0.5 (indices 0 to 7). Without it they run from 1 to 3 in steps of 0.5 and then from
    ''' 3 to 7 in steps of 1 (indices 0 to 8). Between rows and columns the value is interpolated
    ''' bilinearly. A VB function's return value starts at 0, so any input that no branch matches
    ''' returns 0: a TOFactor below the first column or above the last, or a weight that rounds
    ''' below 16 thousand. Zero, negative and NaN TOFactor values fall into that case too.
    ''' </summary>
    Public Function AccRefusal(AB As Boolean, TOFactor As Double, GrossWt As Integer) As Double
        ' Holds where TOFactor sits between the two chart columns around it. It runs from 0 at the
        ' lower column toward 1 at the upper one. Only the interpolation branches set it, and
        ' their strict < and > tests keep it strictly between 0 and 1. Example: with afterburner,
        ' TOFactor 2.2 lies between 2 and 2.5, so Factor is (2.2 - 2) / 0.5 = 0.4. Without
        ' afterburner, 4.3 lies between 4 and 5 and gives 0.3.
        Dim Factor As Double
        ' In the weight bands, this holds the value already blended between the lighter and the
        ' heavier row at the lower TOFactor column. It is assigned just before its one use, so no
        ' value carries over from another branch within a call.
        Dim Factor1 As Double
        ' Holds where the weight sits between the lighter and heavier row of a band. It is set
        ' once on entering the band, and every TOFactor branch inside that band shares it. The
        ' exact-row branches and the open-ended heaviest branch never read it.
        Dim Factor2 As Double
        ' Counterpart of Factor1 at the upper TOFactor column. Blending Factor1 toward Factor3 by
        ' Factor gives the final two-way result in every weight band.
        Dim Factor3 As Double
        ' Each row has nine slots, 0 to 8, and all start at 0. The afterburner tables fill only
        ' slots 0 to 7, and that path never reads slot 8, so the unused zero is never picked up.
        ' The tables are rebuilt on every call and nothing is kept between calls. Adding a column
        ' means raising the bound and adding the matching equality and interpolation branches in
        ' every weight band of the affected mode.
        Dim A(8) As Double, B(8) As Double, C(8) As Double, D(8) As Double, E(8) As Double, F(8) As Double ' Init to 0
        ' These rows cover TOFactor 0.5 to 4 only. The first entry of A, B and C is the same 80,
        ' so at TOFactor 0.5 the result stays flat from 16 to 24 thousand.
        If AB = True Then
            ' Row A is the 16 thousand line. Only the GrossWt = 16 branch and the 16 to 20 band,
            ' as its lighter row, read it. In this mode slot i stands for TOFactor 0.5 + 0.5 * i.
            ' So A(3) = 42.5 is the value at TOFactor 2, and A(7) = 29 is the value at TOFactor 4.
            A(0) = 80
            A(1) = 56.3
            A(2) = 48
            A(3) = 42.5
            A(4) = 38
            A(5) = 34.5
            A(6) = 32
            A(7) = 29
            ' Row B is the 20 thousand line, and three branches read it. It is the heavier row of
            ' the 16 to 20 band, it stands alone for weights that round to 20, and it is the
            ' lighter row of the 20 to 24 band. Changing one entry therefore moves results near
            ' that column for every weight from 16501 to 23499.
            B(0) = 80
            B(1) = 55.8
            B(2) = 45.8
            B(3) = 39
            B(4) = 34.5
            B(5) = 31
            B(6) = 28.3
            B(7) = 26
            ' Row C is read as the heavier row of the 20 to 24 band, alone for weights that round
            ' to 24, and as the lighter row of the 24 to 28 band. Its entries therefore reach
            ' every weight from 20501 to 27499.
            C(0) = 80
            C(1) = 53
            C(2) = 43
            C(3) = 36.3
            C(4) = 32
            C(5) = 28.3
            C(6) = 25.8
            C(7) = 23.5
            ' Row D serves the 24 to 28 band, the exact 28 branch and the 28 to 32 band. It covers
            ' weights from 24501 to 31499. D(0) = 75 is the first entry below 80 in slot 0.
            D(0) = 75
            D(1) = 48
            D(2) = 39
            D(3) = 33
            D(4) = 28.5
            D(5) = 25.3
            D(6) = 23
            D(7) = 21
            ' Row E serves the 28 to 32 band, the exact 32 branch and the six-wide 32 to 38 band.
            ' It covers weights from 28501 to 37499.
            E(0) = 68
            E(1) = 43.3
            E(2) = 35
            E(3) = 29
            E(4) = 25.3
            E(5) = 22
            E(6) = 19.8
            E(7) = 18
            ' Row F is the heavier row of the 32 to 38 band and the only row for weights that
            ' round to 38 or more. Its entries therefore decide the result for every weight from
            ' 32501 upward, with no upper limit.
            F(0) = 58
            F(1) = 37
            F(2) = 29.5
            F(3) = 24.3
            F(4) = 21
            F(5) = 18
            F(6) = 15.8
            ' F(7) = 14 is the smallest afterburner entry and 80 the largest. Every result is a
            ' blend of up to four entries with weights between 0 and 1. So any matched afterburner
            ' input returns a value from 14 to 80, and an exact 0 can only mean that no branch
            ' matched.
            F(7) = 14
        Else
            ' In these tables slot 0 stands for TOFactor 1, not 0.5. The same slot therefore means
            ' a different TOFactor than in the afterburner tables. For example, slot 4 is TOFactor
            ' 3 here but 2.5 with afterburner. Edit the values only with that column map in mind.
            A(0) = 70
            ' Here slot i stands for TOFactor 1 + 0.5 * i for i from 0 to 4, and for i - 1 for i
            ' from 4 to 8. Both rules give 3 at slot 4. So A(1) = 61 is the value at TOFactor 1.5,
            ' A(4) = 41 the value at 3 and A(8) = 24 the value at 7.
            A(1) = 61
            A(2) = 51.5
            A(3) = 45.5
            A(4) = 41
            A(5) = 35
            A(6) = 30.3
            A(7) = 26.5
            A(8) = 24
            ' Rows A and B both start at 70. So at TOFactor 1 without afterburner, every weight
            ' that rounds from 16 to 20 thousand gets 70. The two rows first differ at slot 1,
            ' where 61 and 58 stand for TOFactor 1.5.
            B(0) = 70
            B(1) = 58
            B(2) = 47.5
            B(3) = 41.5
            B(4) = 37
            B(5) = 31
            B(6) = 26.3
            B(7) = 23
            B(8) = 20.5
            ' C(0) = 66.3 is the first slot-0 value below 70. So in this mode the TOFactor 1
            ' result starts to fall only above 20 thousand. For example, 22000 gives 70 - (70 -
            ' 66.3) * 0.5 = 68.15.
            C(0) = 66.3
            C(1) = 54.1
            C(2) = 43.5
            C(3) = 37.8
            C(4) = 33.8
            C(5) = 28
            C(6) = 23.5
            C(7) = 20
            C(8) = 18
            ' As with afterburner, row D reaches weights from 24501 to 31499: the 24 to 28 band,
            ' the exact 28 branch and the 28 to 32 band.
            D(0) = 60.3
            D(1) = 49.9
            D(2) = 39.3
            D(3) = 34
            D(4) = 30.3
            D(5) = 24.5
            D(6) = 20.5
            D(7) = 17.5
            D(8) = 15.5
            ' Row E reaches weights from 28501 to 37499. The 32 to 38 band blends it with row F in
            ' sixths, not quarters.
            E(0) = 54.3
            E(1) = 45
            E(2) = 35.5
            E(3) = 30.3
            E(4) = 26.5
            E(5) = 21.5
            E(6) = 17.8
            E(7) = 14.5
            E(8) = 12.5
            ' Row F is read for the heavy end of the 32 to 38 band and for every weight that
            ' rounds to 38 or more.
            F(0) = 48
            F(1) = 39
            F(2) = 30.5
            F(3) = 25.3
            F(4) = 22
            F(5) = 17.5
            F(6) = 14
            F(7) = 11
            ' F(8) = 9 is the smallest entry in either table, and 70 is the largest in this one,
            ' so a matched input without afterburner returns a value from 9 to 70. In both tables
            ' each row falls as the slot rises, and each column falls or stays level from A to F.
            ' So within the covered range, a larger TOFactor or a heavier weight never raises the
            ' result.
            F(8) = 9
        End If
        ' The weight arrives in whole units, and this step turns it into thousands. The / operator
        ' gives a Double, but GrossWt is an Integer, so under Option Strict Off the result is
        ' rounded back to a whole number, with halves going to the even neighbour. So 17500
        ' becomes 18, 18500 also becomes 18, 15500 becomes 16, 16500 also becomes 16, and 37500
        ' becomes 38. Every weight branch below compares against whole thousands, and this
        ' rounding is what makes those comparisons line up. Because the weight is always whole,
        ' the weight fraction only moves in quarters inside a 4-wide band and in sixths inside the
        ' 32 to 38 band. The parameter is ByVal, so the caller's weight is left unchanged.
        GrossWt = GrossWt / 1000
        ' The weight tests run from light to heavy, alternating an exact chart line with the open
        ' band above it. So every whole weight of 16 or more meets exactly one branch. The same
        ' chain repeats below for the mode without afterburner, with different TOFactor columns.
        If AB = True Then
            ' A weight exactly on a chart line needs only the TOFactor interpolation. Example:
            ' TOFactor 1.25 gives Factor = 0.25 / 0.5 = 0.5, so the result is 56.3 - (56.3 - 48) *
            ' 0.5 = 52.15.
            If GrossWt = 16 Then
                ' The exact comparisons on a Double match here because 0.5, 1, 1.5 and the other
                ' column values are exact in binary. Inside the range, a value a hair away from a
                ' column falls into the neighbouring interpolation branch and gives almost the
                ' same number. At the two ends there is no neighbour: a computed 0.4999999 or
                ' 4.0000001 matches nothing and returns 0.
                If TOFactor = 0.5 Then
                    ' Exact columns need their own branches because every interpolation test is
                    ' strict on both sides and skips the column values themselves. The entry read
                    ' here equals what the neighbouring interpolation reaches at either end, so
                    ' the result has no jump at a column.
                    AccRefusal = A(0)
                ElseIf TOFactor > 0.5 And TOFactor < 1 Then
                    ' Example at 16 thousand with TOFactor 0.75: Factor = 0.25 / 0.5 = 0.5, and
                    ' the result is 80 - (80 - 56.3) * 0.5 = 68.15.
                    Factor = (TOFactor - 0.5) / 0.5
                    AccRefusal = A(0) - (A(0) - A(1)) * Factor
                ElseIf TOFactor = 1 Then
                    AccRefusal = A(1)
                ElseIf TOFactor > 1 And TOFactor < 1.5 Then
                    Factor = (TOFactor - 1) / 0.5
                    AccRefusal = A(1) - (A(1) - A(2)) * Factor
                ElseIf TOFactor = 1.5 Then
                    AccRefusal = A(2)
                ElseIf TOFactor > 1.5 And TOFactor < 2 Then
                    Factor = (TOFactor - 1.5) / 0.5
                    AccRefusal = A(2) - (A(2) - A(3)) * Factor
                ElseIf TOFactor = 2 Then
                    AccRefusal = A(3)
                ElseIf TOFactor > 2 And TOFactor < 2.5 Then
                    ' Example at 16 thousand with TOFactor 2.25: Factor = 0.5, and the result is
                    ' 42.5 - (42.5 - 38) * 0.5 = 40.25.
                    Factor = (TOFactor - 2) / 0.5
                    AccRefusal = A(3) - (A(3) - A(4)) * Factor
                ElseIf TOFactor = 2.5 Then
                    AccRefusal = A(4)
                ElseIf TOFactor > 2.5 And TOFactor < 3 Then
                    Factor = (TOFactor - 2.5) / 0.5
                    AccRefusal = A(4) - (A(4) - A(5)) * Factor
                ElseIf TOFactor = 3 Then
                    AccRefusal = A(5)
                ElseIf TOFactor > 3 And TOFactor < 3.5 Then
                    Factor = (TOFactor - 3) / 0.5
                    AccRefusal = A(5) - (A(5) - A(6)) * Factor
                ElseIf TOFactor = 3.5 Then
                    AccRefusal = A(6)
                ElseIf TOFactor > 3.5 And TOFactor < 4 Then
                    ' Example with TOFactor 3.75: Factor = 0.5, and the result is 32 - (32 - 29) *
                    ' 0.5 = 30.5. It is the last interval before the top column.
                    Factor = (TOFactor - 3.5) / 0.5
                    AccRefusal = A(6) - (A(6) - A(7)) * Factor
                ElseIf TOFactor = 4 Then
                    ' TOFactor 4 is the last afterburner column. Anything above it matches no
                    ' branch and returns 0, not the value at 4.
                    AccRefusal = A(7)
                End If
            ElseIf GrossWt > 16 And GrossWt < 20 Then
                ' Factor2 is the weight's position between row A (16) and row B (20). Since the
                ' weight is whole, it can only be 0.25, 0.5 or 0.75. Both operands are Integer,
                ' but / divides as Double, so the fraction is not cut to 0.
                Factor2 = (GrossWt - 16) / 4
                ' Rows A and B both hold 80 in slot 0, so the weight blend has no effect at
                ' TOFactor 0.5. Every weight in this band returns 80 there.
                If TOFactor = 0.5 Then
                    ' On an exact TOFactor column only the weight direction is interpolated.
                    AccRefusal = A(0) - (A(0) - B(0)) * Factor2
                ElseIf TOFactor > 0.5 And TOFactor < 1 Then
                    ' Factor1 is the weight-interpolated value at the lower TOFactor column, and
                    ' Factor3 is the value at the upper column. Both must use the same Factor2
                    ' before the TOFactor blend below. Bilinear interpolation gives the same
                    ' result whichever direction is done first.
                    Factor1 = A(0) - (A(0) - B(0)) * Factor2
                    Factor3 = A(1) - (A(1) - B(1)) * Factor2
                    Factor = (TOFactor - 0.5) / 0.5
                    ' Writing x0 - (x0 - x1) * t is the same as x0 + (x1 - x0) * t. It works
                    ' whether the chart values rise or fall. At t = 0 it returns the lower column
                    ' and at t = 1 the upper one, so it meets the exact-column branches without a
                    ' jump.
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 1 Then
                    AccRefusal = A(1) - (A(1) - B(1)) * Factor2
                ElseIf TOFactor > 1 And TOFactor < 1.5 Then
                    ' Worked example with afterburner, 18000 and TOFactor 1.25. Factor2 = 0.5, so
                    ' Factor1 = 56.3 - (56.3 - 55.8) * 0.5 = 56.05 and Factor3 = 48 - (48 - 45.8)
                    ' * 0.5 = 46.9. Then Factor = 0.5, and the result is 56.05 - (56.05 - 46.9) *
                    ' 0.5 = 51.475.
                    Factor1 = A(1) - (A(1) - B(1)) * Factor2
                    Factor3 = A(2) - (A(2) - B(2)) * Factor2
                    Factor = (TOFactor - 1) / 0.5
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 1.5 Then
                    AccRefusal = A(2) - (A(2) - B(2)) * Factor2
                ElseIf TOFactor > 1.5 And TOFactor < 2 Then
                    ' Example at 19000 with TOFactor 1.75. Factor2 = 0.75, so Factor1 = 48 - (48 -
                    ' 45.8) * 0.75 = 46.35 and Factor3 = 42.5 - (42.5 - 39) * 0.75 = 39.875.
                    ' Factor = 0.5, so the result is 46.35 - 6.475 * 0.5 = 43.1125.
                    Factor1 = A(2) - (A(2) - B(2)) * Factor2
                    Factor3 = A(3) - (A(3) - B(3)) * Factor2
                    Factor = (TOFactor - 1.5) / 0.5
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 2 Then
                    AccRefusal = A(3) - (A(3) - B(3)) * Factor2
                ElseIf TOFactor > 2 And TOFactor < 2.5 Then
                    Factor1 = A(3) - (A(3) - B(3)) * Factor2
                    Factor3 = A(4) - (A(4) - B(4)) * Factor2
                    Factor = (TOFactor - 2) / 0.5
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 2.5 Then
                    AccRefusal = A(4) - (A(4) - B(4)) * Factor2
                ElseIf TOFactor > 2.5 And TOFactor < 3 Then
                    Factor1 = A(4) - (A(4) - B(4)) * Factor2
                    Factor3 = A(5) - (A(5) - B(5)) * Factor2
                    Factor = (TOFactor - 2.5) / 0.5
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 3 Then
                    AccRefusal = A(5) - (A(5) - B(5)) * Factor2
                ElseIf TOFactor > 3 And TOFactor < 3.5 Then
                    Factor1 = A(5) - (A(5) - B(5)) * Factor2
                    Factor3 = A(6) - (A(6) - B(6)) * Factor2
                    Factor = (TOFactor - 3) / 0.5
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 3.5 Then
                    AccRefusal = A(6) - (A(6) - B(6)) * Factor2
                ElseIf TOFactor > 3.5 And TOFactor < 4 Then
                    Factor1 = A(6) - (A(6) - B(6)) * Factor2
                    Factor3 = A(7) - (A(7) - B(7)) * Factor2
                    Factor = (TOFactor - 3.5) / 0.5
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 4 Then
                    ' Example at 17000 on the top column: Factor2 = 0.25, and the result is 29 -
                    ' (29 - 26) * 0.25 = 28.25.
                    AccRefusal = A(7) - (A(7) - B(7)) * Factor2
                End If
            ElseIf GrossWt = 20 Then
                ' Because of the rounding above, every weight from 19500 to 20500 lands exactly on
                ' row B and skips weight interpolation. For example, 20500 becomes 20.5, which
                ' rounds to the even 20.
                If TOFactor = 0.5 Then
                    AccRefusal = B(0)
                ElseIf TOFactor > 0.5 And TOFactor < 1 Then
                    ' Example for weights that round to 20, with TOFactor 0.75: Factor = 0.5, and
                    ' the result is 80 - (80 - 55.8) * 0.5 = 67.9.
                    Factor = (TOFactor - 0.5) / 0.5
                    AccRefusal = B(0) - (B(0) - B(1)) * Factor
                ElseIf TOFactor = 1 Then
                    AccRefusal = B(1)
                ElseIf TOFactor > 1 And TOFactor < 1.5 Then
                    Factor = (TOFactor - 1) / 0.5
                    AccRefusal = B(1) - (B(1) - B(2)) * Factor
                ElseIf TOFactor = 1.5 Then
                    AccRefusal = B(2)
                ElseIf TOFactor > 1.5 And TOFactor < 2 Then
                    Factor = (TOFactor - 1.5) / 0.5
                    AccRefusal = B(2) - (B(2) - B(3)) * Factor
                ElseIf TOFactor = 2 Then
                    AccRefusal = B(3)
                ElseIf TOFactor > 2 And TOFactor < 2.5 Then
                    Factor = (TOFactor - 2) / 0.5
                    AccRefusal = B(3) - (B(3) - B(4)) * Factor
                ElseIf TOFactor = 2.5 Then
                    AccRefusal = B(4)
                ElseIf TOFactor > 2.5 And TOFactor < 3 Then
                    Factor = (TOFactor - 2.5) / 0.5
                    AccRefusal = B(4) - (B(4) - B(5)) * Factor
                ElseIf TOFactor = 3 Then
                    AccRefusal = B(5)
                ElseIf TOFactor > 3 And TOFactor < 3.5 Then
                    Factor = (TOFactor - 3) / 0.5
                    AccRefusal = B(5) - (B(5) - B(6)) * Factor
                ElseIf TOFactor = 3.5 Then
                    AccRefusal = B(6)
                ElseIf TOFactor > 3.5 And TOFactor < 4 Then
                    Factor = (TOFactor - 3.5) / 0.5
                    AccRefusal = B(6) - (B(6) - B(7)) * Factor
                ElseIf TOFactor = 4 Then
                    AccRefusal = B(7)
                End If
            ElseIf GrossWt > 20 And GrossWt < 24 Then
                ' Weights from 20501 to 23499 land here. They round to 21, 22 or 23, so Factor2 is
                ' 0.25, 0.5 or 0.75. 20500 rounds to the even 20 and 23500 to the even 24, so both
                ' ends go to the exact rows instead.
                Factor2 = (GrossWt - 20) / 4
                If TOFactor = 0.5 Then
                    ' B(0) and C(0) are both 80, so this band also returns a flat 80 at TOFactor
                    ' 0.5 whatever the weight.
                    AccRefusal = B(0) - (B(0) - C(0)) * Factor2
                ElseIf TOFactor > 0.5 And TOFactor < 1 Then
                    Factor1 = B(0) - (B(0) - C(0)) * Factor2
                    Factor3 = B(1) - (B(1) - C(1)) * Factor2
                    Factor = (TOFactor - 0.5) / 0.5
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 1 Then
                    AccRefusal = B(1) - (B(1) - C(1)) * Factor2
                ElseIf TOFactor > 1 And TOFactor < 1.5 Then
                    ' Example at 22000 with TOFactor 1.25. Factor2 = 0.5, so Factor1 = 55.8 - 2.8
                    ' * 0.5 = 54.4 and Factor3 = 45.8 - 2.8 * 0.5 = 44.4. With Factor 0.5 the
                    ' result is 54.4 - 10 * 0.5 = 49.4.
                    Factor1 = B(1) - (B(1) - C(1)) * Factor2
                    Factor3 = B(2) - (B(2) - C(2)) * Factor2
                    Factor = (TOFactor - 1) / 0.5
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 1.5 Then
                    AccRefusal = B(2) - (B(2) - C(2)) * Factor2
                ElseIf TOFactor > 1.5 And TOFactor < 2 Then
                    Factor1 = B(2) - (B(2) - C(2)) * Factor2
                    Factor3 = B(3) - (B(3) - C(3)) * Factor2
                    Factor = (TOFactor - 1.5) / 0.5
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 2 Then
                    AccRefusal = B(3) - (B(3) - C(3)) * Factor2
                ElseIf TOFactor > 2 And TOFactor < 2.5 Then
                    Factor1 = B(3) - (B(3) - C(3)) * Factor2
                    Factor3 = B(4) - (B(4) - C(4)) * Factor2
                    Factor = (TOFactor - 2) / 0.5
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 2.5 Then
                    AccRefusal = B(4) - (B(4) - C(4)) * Factor2
                ElseIf TOFactor > 2.5 And TOFactor < 3 Then
                    Factor1 = B(4) - (B(4) - C(4)) * Factor2
                    Factor3 = B(5) - (B(5) - C(5)) * Factor2
                    Factor = (TOFactor - 2.5) / 0.5
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 3 Then
                    AccRefusal = B(5) - (B(5) - C(5)) * Factor2
                ElseIf TOFactor > 3 And TOFactor < 3.5 Then
                    Factor1 = B(5) - (B(5) - C(5)) * Factor2
                    Factor3 = B(6) - (B(6) - C(6)) * Factor2
                    Factor = (TOFactor - 3) / 0.5
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 3.5 Then
                    AccRefusal = B(6) - (B(6) - C(6)) * Factor2
                ElseIf TOFactor > 3.5 And TOFactor < 4 Then
                    Factor1 = B(6) - (B(6) - C(6)) * Factor2
                    Factor3 = B(7) - (B(7) - C(7)) * Factor2
                    Factor = (TOFactor - 3.5) / 0.5
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 4 Then
                    ' Example at 23000 on the top column: Factor2 = 0.75, and the result is 26 -
                    ' (26 - 23.5) * 0.75 = 24.125.
                    AccRefusal = B(7) - (B(7) - C(7)) * Factor2
                End If
            ElseIf GrossWt = 24 Then
                ' 23500 and 24500 both round to the even 24, so every weight from 23500 to 24500
                ' reads row C unchanged.
                If TOFactor = 0.5 Then
                    AccRefusal = C(0)
                ElseIf TOFactor > 0.5 And TOFactor < 1 Then
                    Factor = (TOFactor - 0.5) / 0.5
                    ' Example at 24 thousand with TOFactor 0.75: Factor = 0.5, and the result is
                    ' 80 - (80 - 53) * 0.5 = 66.5.
                    AccRefusal = C(0) - (C(0) - C(1)) * Factor
                ElseIf TOFactor = 1 Then
                    AccRefusal = C(1)
                ElseIf TOFactor > 1 And TOFactor < 1.5 Then
                    Factor = (TOFactor - 1) / 0.5
                    AccRefusal = C(1) - (C(1) - C(2)) * Factor
                ElseIf TOFactor = 1.5 Then
                    AccRefusal = C(2)
                ElseIf TOFactor > 1.5 And TOFactor < 2 Then
                    Factor = (TOFactor - 1.5) / 0.5
                    AccRefusal = C(2) - (C(2) - C(3)) * Factor
                ElseIf TOFactor = 2 Then
                    AccRefusal = C(3)
                ElseIf TOFactor > 2 And TOFactor < 2.5 Then
                    Factor = (TOFactor - 2) / 0.5
                    ' Example with TOFactor 2.25: Factor = 0.5, and the result is 36.3 - (36.3 -
                    ' 32) * 0.5 = 34.15.
                    AccRefusal = C(3) - (C(3) - C(4)) * Factor
                ElseIf TOFactor = 2.5 Then
                    AccRefusal = C(4)
                ElseIf TOFactor > 2.5 And TOFactor < 3 Then
                    Factor = (TOFactor - 2.5) / 0.5
                    AccRefusal = C(4) - (C(4) - C(5)) * Factor
                ElseIf TOFactor = 3 Then
                    AccRefusal = C(5)
                ElseIf TOFactor > 3 And TOFactor < 3.5 Then
                    Factor = (TOFactor - 3) / 0.5
                    AccRefusal = C(5) - (C(5) - C(6)) * Factor
                ElseIf TOFactor = 3.5 Then
                    AccRefusal = C(6)
                ElseIf TOFactor > 3.5 And TOFactor < 4 Then
                    Factor = (TOFactor - 3.5) / 0.5
                    AccRefusal = C(6) - (C(6) - C(7)) * Factor
                ElseIf TOFactor = 4 Then
                    AccRefusal = C(7)
                End If
            ElseIf GrossWt > 24 And GrossWt < 28 Then
                ' Weights from 24501 to 27499 land here as 25, 26 or 27. Factor2 is therefore
                ' 0.25, 0.5 or 0.75.
                Factor2 = (GrossWt - 24) / 4
                If TOFactor = 0.5 Then
                    ' This is the first band where slot 0 changes with weight, because D(0) is 75.
                    ' Example at 26000: Factor2 = 0.5, and the result is 80 - (80 - 75) * 0.5 =
                    ' 77.5.
                    AccRefusal = C(0) - (C(0) - D(0)) * Factor2
                ElseIf TOFactor > 0.5 And TOFactor < 1 Then
                    Factor1 = C(0) - (C(0) - D(0)) * Factor2
                    Factor3 = C(1) - (C(1) - D(1)) * Factor2
                    Factor = (TOFactor - 0.5) / 0.5
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 1 Then
                    AccRefusal = C(1) - (C(1) - D(1)) * Factor2
                ElseIf TOFactor > 1 And TOFactor < 1.5 Then
                    Factor1 = C(1) - (C(1) - D(1)) * Factor2
                    Factor3 = C(2) - (C(2) - D(2)) * Factor2
                    Factor = (TOFactor - 1) / 0.5
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 1.5 Then
                    AccRefusal = C(2) - (C(2) - D(2)) * Factor2
                ElseIf TOFactor > 1.5 And TOFactor < 2 Then
                    Factor1 = C(2) - (C(2) - D(2)) * Factor2
                    Factor3 = C(3) - (C(3) - D(3)) * Factor2
                    Factor = (TOFactor - 1.5) / 0.5
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 2 Then
                    AccRefusal = C(3) - (C(3) - D(3)) * Factor2
                ElseIf TOFactor > 2 And TOFactor < 2.5 Then
                    ' Example at 27000 with TOFactor 2.25. Factor2 = 0.75, so Factor1 = 36.3 - 3.3
                    ' * 0.75 = 33.825 and Factor3 = 32 - 3.5 * 0.75 = 29.375. With Factor 0.5 the
                    ' result is 33.825 - 4.45 * 0.5 = 31.6.
                    Factor1 = C(3) - (C(3) - D(3)) * Factor2
                    Factor3 = C(4) - (C(4) - D(4)) * Factor2
                    Factor = (TOFactor - 2) / 0.5
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 2.5 Then
                    AccRefusal = C(4) - (C(4) - D(4)) * Factor2
                ElseIf TOFactor > 2.5 And TOFactor < 3 Then
                    Factor1 = C(4) - (C(4) - D(4)) * Factor2
                    Factor3 = C(5) - (C(5) - D(5)) * Factor2
                    Factor = (TOFactor - 2.5) / 0.5
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 3 Then
                    AccRefusal = C(5) - (C(5) - D(5)) * Factor2
                ElseIf TOFactor > 3 And TOFactor < 3.5 Then
                    Factor1 = C(5) - (C(5) - D(5)) * Factor2
                    Factor3 = C(6) - (C(6) - D(6)) * Factor2
                    Factor = (TOFactor - 3) / 0.5
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 3.5 Then
                    AccRefusal = C(6) - (C(6) - D(6)) * Factor2
                ElseIf TOFactor > 3.5 And TOFactor < 4 Then
                    Factor1 = C(6) - (C(6) - D(6)) * Factor2
                    Factor3 = C(7) - (C(7) - D(7)) * Factor2
                    Factor = (TOFactor - 3.5) / 0.5
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 4 Then
                    AccRefusal = C(7) - (C(7) - D(7)) * Factor2
                End If
            ElseIf GrossWt = 28 Then
                If TOFactor = 0.5 Then
                    AccRefusal = D(0)
                ElseIf TOFactor > 0.5 And TOFactor < 1 Then
                    Factor = (TOFactor - 0.5) / 0.5
                    ' Example at 28 thousand with TOFactor 0.75: Factor = 0.5, and the result is
                    ' 75 - (75 - 48) * 0.5 = 61.5.
                    AccRefusal = D(0) - (D(0) - D(1)) * Factor
                ElseIf TOFactor = 1 Then
                    AccRefusal = D(1)
                ElseIf TOFactor > 1 And TOFactor < 1.5 Then
                    Factor = (TOFactor - 1) / 0.5
                    AccRefusal = D(1) - (D(1) - D(2)) * Factor
                ElseIf TOFactor = 1.5 Then
                    AccRefusal = D(2)
                ElseIf TOFactor > 1.5 And TOFactor < 2 Then
                    Factor = (TOFactor - 1.5) / 0.5
                    AccRefusal = D(2) - (D(2) - D(3)) * Factor
                ElseIf TOFactor = 2 Then
                    AccRefusal = D(3)
                ElseIf TOFactor > 2 And TOFactor < 2.5 Then
                    Factor = (TOFactor - 2) / 0.5
                    AccRefusal = D(3) - (D(3) - D(4)) * Factor
                ElseIf TOFactor = 2.5 Then
                    AccRefusal = D(4)
                ElseIf TOFactor > 2.5 And TOFactor < 3 Then
                    Factor = (TOFactor - 2.5) / 0.5
                    AccRefusal = D(4) - (D(4) - D(5)) * Factor
                ElseIf TOFactor = 3 Then
                    AccRefusal = D(5)
                ElseIf TOFactor > 3 And TOFactor < 3.5 Then
                    Factor = (TOFactor - 3) / 0.5
                    ' Example with TOFactor 3.25: Factor = 0.5, and the result is 25.3 - (25.3 -
                    ' 23) * 0.5 = 24.15.
                    AccRefusal = D(5) - (D(5) - D(6)) * Factor
                ElseIf TOFactor = 3.5 Then
                    AccRefusal = D(6)
                ElseIf TOFactor > 3.5 And TOFactor < 4 Then
                    Factor = (TOFactor - 3.5) / 0.5
                    AccRefusal = D(6) - (D(6) - D(7)) * Factor
                ElseIf TOFactor = 4 Then
                    AccRefusal = D(7)
                End If
            ElseIf GrossWt > 28 And GrossWt < 32 Then
                ' Weights from 28501 to 31499 land here as 29, 30 or 31. 28500 and 31500 round to
                ' the even 28 and 32 and use the exact rows.
                Factor2 = (GrossWt - 28) / 4
                If TOFactor = 0.5 Then
                    AccRefusal = D(0) - (D(0) - E(0)) * Factor2
                ElseIf TOFactor > 0.5 And TOFactor < 1 Then
                    Factor1 = D(0) - (D(0) - E(0)) * Factor2
                    Factor3 = D(1) - (D(1) - E(1)) * Factor2
                    Factor = (TOFactor - 0.5) / 0.5
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 1 Then
                    AccRefusal = D(1) - (D(1) - E(1)) * Factor2
                ElseIf TOFactor > 1 And TOFactor < 1.5 Then
                    Factor1 = D(1) - (D(1) - E(1)) * Factor2
                    Factor3 = D(2) - (D(2) - E(2)) * Factor2
                    Factor = (TOFactor - 1) / 0.5
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 1.5 Then
                    AccRefusal = D(2) - (D(2) - E(2)) * Factor2
                ElseIf TOFactor > 1.5 And TOFactor < 2 Then
                    ' Example at 30000 with TOFactor 1.75. Factor2 = 0.5, so Factor1 = 39 - 4 *
                    ' 0.5 = 37 and Factor3 = 33 - 4 * 0.5 = 31. With Factor 0.5 the result is 37 -
                    ' 6 * 0.5 = 34.
                    Factor1 = D(2) - (D(2) - E(2)) * Factor2
                    Factor3 = D(3) - (D(3) - E(3)) * Factor2
                    Factor = (TOFactor - 1.5) / 0.5
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 2 Then
                    AccRefusal = D(3) - (D(3) - E(3)) * Factor2
                ElseIf TOFactor > 2 And TOFactor < 2.5 Then
                    Factor1 = D(3) - (D(3) - E(3)) * Factor2
                    Factor3 = D(4) - (D(4) - E(4)) * Factor2
                    Factor = (TOFactor - 2) / 0.5
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 2.5 Then
                    AccRefusal = D(4) - (D(4) - E(4)) * Factor2
                ElseIf TOFactor > 2.5 And TOFactor < 3 Then
                    Factor1 = D(4) - (D(4) - E(4)) * Factor2
                    Factor3 = D(5) - (D(5) - E(5)) * Factor2
                    Factor = (TOFactor - 2.5) / 0.5
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 3 Then
                    AccRefusal = D(5) - (D(5) - E(5)) * Factor2
                ElseIf TOFactor > 3 And TOFactor < 3.5 Then
                    Factor1 = D(5) - (D(5) - E(5)) * Factor2
                    Factor3 = D(6) - (D(6) - E(6)) * Factor2
                    Factor = (TOFactor - 3) / 0.5
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 3.5 Then
                    AccRefusal = D(6) - (D(6) - E(6)) * Factor2
                ElseIf TOFactor > 3.5 And TOFactor < 4 Then
                    Factor1 = D(6) - (D(6) - E(6)) * Factor2
                    Factor3 = D(7) - (D(7) - E(7)) * Factor2
                    Factor = (TOFactor - 3.5) / 0.5
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 4 Then
                    ' Example at 31000 on the top column: Factor2 = 0.75, and the result is 21 -
                    ' (21 - 18) * 0.75 = 18.75.
                    AccRefusal = D(7) - (D(7) - E(7)) * Factor2
                End If
            ElseIf GrossWt = 32 Then
                If TOFactor = 0.5 Then
                    AccRefusal = E(0)
                ElseIf TOFactor > 0.5 And TOFactor < 1 Then
                    Factor = (TOFactor - 0.5) / 0.5
                    ' Example at 32 thousand with TOFactor 0.75: Factor = 0.5, and the result is
                    ' 68 - (68 - 43.3) * 0.5 = 55.65.
                    AccRefusal = E(0) - (E(0) - E(1)) * Factor
                ElseIf TOFactor = 1 Then
                    AccRefusal = E(1)
                ElseIf TOFactor > 1 And TOFactor < 1.5 Then
                    Factor = (TOFactor - 1) / 0.5
                    AccRefusal = E(1) - (E(1) - E(2)) * Factor
                ElseIf TOFactor = 1.5 Then
                    AccRefusal = E(2)
                ElseIf TOFactor > 1.5 And TOFactor < 2 Then
                    Factor = (TOFactor - 1.5) / 0.5
                    AccRefusal = E(2) - (E(2) - E(3)) * Factor
                ElseIf TOFactor = 2 Then
                    AccRefusal = E(3)
                ElseIf TOFactor > 2 And TOFactor < 2.5 Then
                    Factor = (TOFactor - 2) / 0.5
                    AccRefusal = E(3) - (E(3) - E(4)) * Factor
                ElseIf TOFactor = 2.5 Then
                    AccRefusal = E(4)
                ElseIf TOFactor > 2.5 And TOFactor < 3 Then
                    Factor = (TOFactor - 2.5) / 0.5
                    AccRefusal = E(4) - (E(4) - E(5)) * Factor
                ElseIf TOFactor = 3 Then
                    AccRefusal = E(5)
                ElseIf TOFactor > 3 And TOFactor < 3.5 Then
                    Factor = (TOFactor - 3) / 0.5
                    ' Example with TOFactor 3.25: Factor = 0.5, and the result is 22 - (22 - 19.8)
                    ' * 0.5 = 20.9.
                    AccRefusal = E(5) - (E(5) - E(6)) * Factor
                ElseIf TOFactor = 3.5 Then
                    AccRefusal = E(6)
                ElseIf TOFactor > 3.5 And TOFactor < 4 Then
                    Factor = (TOFactor - 3.5) / 0.5
                    AccRefusal = E(6) - (E(6) - E(7)) * Factor
                ElseIf TOFactor = 4 Then
                    AccRefusal = E(7)
                End If
            ElseIf GrossWt > 32 And GrossWt < 38 Then
                ' The last weight band runs from 32 to 38 thousand. It is 6 wide, not 4 like the
                ' others, so the fraction is divided by 6. Example: 35000 rounds to 35, so Factor2
                ' = 3 / 6 = 0.5. With afterburner at TOFactor 2 the result is 29 - (29 - 24.3) *
                ' 0.5 = 26.65. Each whole thousand moves Factor2 by one sixth here.
                Factor2 = (GrossWt - 32) / 6
                If TOFactor = 0.5 Then
                    AccRefusal = E(0) - (E(0) - F(0)) * Factor2
                ElseIf TOFactor > 0.5 And TOFactor < 1 Then
                    ' This band takes weights from 32501 to 37499, because 37500 rounds to the
                    ' even 38. Example at 36000 with TOFactor 0.75: Factor2 = 4 / 6, so Factor1 =
                    ' 68 - 10 * 4 / 6, about 61.33, and Factor3 = 43.3 - 6.3 * 4 / 6 = 39.1. With
                    ' Factor 0.5 the result is about 50.22.
                    Factor1 = E(0) - (E(0) - F(0)) * Factor2
                    Factor3 = E(1) - (E(1) - F(1)) * Factor2
                    Factor = (TOFactor - 0.5) / 0.5
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 1 Then
                    AccRefusal = E(1) - (E(1) - F(1)) * Factor2
                ElseIf TOFactor > 1 And TOFactor < 1.5 Then
                    Factor1 = E(1) - (E(1) - F(1)) * Factor2
                    Factor3 = E(2) - (E(2) - F(2)) * Factor2
                    Factor = (TOFactor - 1) / 0.5
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 1.5 Then
                    AccRefusal = E(2) - (E(2) - F(2)) * Factor2
                ElseIf TOFactor > 1.5 And TOFactor < 2 Then
                    Factor1 = E(2) - (E(2) - F(2)) * Factor2
                    Factor3 = E(3) - (E(3) - F(3)) * Factor2
                    Factor = (TOFactor - 1.5) / 0.5
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 2 Then
                    AccRefusal = E(3) - (E(3) - F(3)) * Factor2
                ElseIf TOFactor > 2 And TOFactor < 2.5 Then
                    Factor1 = E(3) - (E(3) - F(3)) * Factor2
                    Factor3 = E(4) - (E(4) - F(4)) * Factor2
                    Factor = (TOFactor - 2) / 0.5
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 2.5 Then
                    AccRefusal = E(4) - (E(4) - F(4)) * Factor2
                ElseIf TOFactor > 2.5 And TOFactor < 3 Then
                    Factor1 = E(4) - (E(4) - F(4)) * Factor2
                    Factor3 = E(5) - (E(5) - F(5)) * Factor2
                    Factor = (TOFactor - 2.5) / 0.5
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 3 Then
                    AccRefusal = E(5) - (E(5) - F(5)) * Factor2
                ElseIf TOFactor > 3 And TOFactor < 3.5 Then
                    Factor1 = E(5) - (E(5) - F(5)) * Factor2
                    Factor3 = E(6) - (E(6) - F(6)) * Factor2
                    Factor = (TOFactor - 3) / 0.5
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 3.5 Then
                    AccRefusal = E(6) - (E(6) - F(6)) * Factor2
                ElseIf TOFactor > 3.5 And TOFactor < 4 Then
                    Factor1 = E(6) - (E(6) - F(6)) * Factor2
                    Factor3 = E(7) - (E(7) - F(7)) * Factor2
                    Factor = (TOFactor - 3.5) / 0.5
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 4 Then
                    ' Example at 37000 on the top column: Factor2 = 5 / 6, and the result is 18 -
                    ' (18 - 14) * 5 / 6, about 14.67. That is the closest this band comes to row F
                    ' at this column.
                    AccRefusal = E(7) - (E(7) - F(7)) * Factor2
                End If
            ElseIf GrossWt >= 38 Then
                ' This branch has no upper bound. Every weight that rounds to 38 thousand or more
                ' reads row F unchanged, so heavier aircraft get the 38 thousand values instead of
                ' 0. Only a weight that rounds below 16, or a TOFactor outside the column range,
                ' leaves the result at 0.
                If TOFactor = 0.5 Then
                    ' At TOFactor 0.5, every weight of 37500 or more returns 58, however heavy.
                    AccRefusal = F(0)
                ElseIf TOFactor > 0.5 And TOFactor < 1 Then
                    Factor = (TOFactor - 0.5) / 0.5
                    AccRefusal = F(0) - (F(0) - F(1)) * Factor
                ElseIf TOFactor = 1 Then
                    AccRefusal = F(1)
                ElseIf TOFactor > 1 And TOFactor < 1.5 Then
                    Factor = (TOFactor - 1) / 0.5
                    AccRefusal = F(1) - (F(1) - F(2)) * Factor
                ElseIf TOFactor = 1.5 Then
                    AccRefusal = F(2)
                ElseIf TOFactor > 1.5 And TOFactor < 2 Then
                    Factor = (TOFactor - 1.5) / 0.5
                    ' Example for heavy weights with TOFactor 1.75: Factor = 0.5, and the result
                    ' is 29.5 - (29.5 - 24.3) * 0.5 = 26.9.
                    AccRefusal = F(2) - (F(2) - F(3)) * Factor
                ElseIf TOFactor = 2 Then
                    AccRefusal = F(3)
                ElseIf TOFactor > 2 And TOFactor < 2.5 Then
                    Factor = (TOFactor - 2) / 0.5
                    AccRefusal = F(3) - (F(3) - F(4)) * Factor
                ElseIf TOFactor = 2.5 Then
                    AccRefusal = F(4)
                ElseIf TOFactor > 2.5 And TOFactor < 3 Then
                    Factor = (TOFactor - 2.5) / 0.5
                    AccRefusal = F(4) - (F(4) - F(5)) * Factor
                ElseIf TOFactor = 3 Then
                    AccRefusal = F(5)
                ElseIf TOFactor > 3 And TOFactor < 3.5 Then
                    Factor = (TOFactor - 3) / 0.5
                    AccRefusal = F(5) - (F(5) - F(6)) * Factor
                ElseIf TOFactor = 3.5 Then
                    AccRefusal = F(6)
                ElseIf TOFactor > 3.5 And TOFactor < 4 Then
                    Factor = (TOFactor - 3.5) / 0.5
                    AccRefusal = F(6) - (F(6) - F(7)) * Factor
                ElseIf TOFactor = 4 Then
                    AccRefusal = F(7)
                End If
            End If
        ElseIf AB = False Then
            ' This test is always true once the afterburner test has failed. The tables filled
            ' above for this mode have nine columns, so every branch here reaches up to index 8.
            If GrossWt = 16 Then
                ' Without afterburner the first column is TOFactor 1. Values from 0.5 up to just
                ' under 1 match no branch here and return 0, even though the afterburner path
                ' accepts them.
                If TOFactor = 1 Then
                    ' Slot 0 is TOFactor 1 here. So at 16 thousand and TOFactor 1 this path
                    ' returns 70, while the afterburner path returns A(1) = 56.3 for the same
                    ' TOFactor and weight. The AB flag changes the result even where both modes
                    ' cover the TOFactor.
                    AccRefusal = A(0)
                ElseIf TOFactor > 1 And TOFactor < 1.5 Then
                    Factor = (TOFactor - 1) / 0.5
                    ' Example at 16 thousand with TOFactor 1.25: Factor = 0.5, and the result is
                    ' 70 - (70 - 61) * 0.5 = 65.5.
                    AccRefusal = A(0) - (A(0) - A(1)) * Factor
                ElseIf TOFactor = 1.5 Then
                    AccRefusal = A(1)
                ElseIf TOFactor > 1.5 And TOFactor < 2 Then
                    Factor = (TOFactor - 1.5) / 0.5
                    AccRefusal = A(1) - (A(1) - A(2)) * Factor
                ElseIf TOFactor = 2 Then
                    AccRefusal = A(2)
                ElseIf TOFactor > 2 And TOFactor < 2.5 Then
                    Factor = (TOFactor - 2) / 0.5
                    AccRefusal = A(2) - (A(2) - A(3)) * Factor
                ElseIf TOFactor = 2.5 Then
                    AccRefusal = A(3)
                ElseIf TOFactor > 2.5 And TOFactor < 3 Then
                    Factor = (TOFactor - 2.5) / 0.5
                    ' Example with TOFactor 2.75: Factor = 0.5, and the result is 45.5 - (45.5 -
                    ' 41) * 0.5 = 43.25. It is the last interval that still divides by 0.5.
                    AccRefusal = A(3) - (A(3) - A(4)) * Factor
                ElseIf TOFactor = 3 Then
                    ' Both formulas next to the change of spacing reach A(4) = 41. Just below 3,
                    ' Factor nears 1 on the A(3) to A(4) interval. Just above 3, Factor nears 0
                    ' starting from A(4). So the result stays continuous across TOFactor 3.
                    AccRefusal = A(4)
                ElseIf TOFactor > 3 And TOFactor < 4 Then
                    ' Without afterburner the chart columns change spacing at TOFactor 3. Below 3
                    ' they sit 0.5 apart, so the fraction is divided by 0.5. From 3 to 7 they sit
                    ' 1.0 apart (3, 4, 5, 6, 7), so the plain difference is already the 0 to 1
                    ' fraction. Dividing by 0.5 here would double the fraction and push the result
                    ' past the next column. Example at this weight: TOFactor 3.5 gives Factor 0.5,
                    ' so the result is 41 - (41 - 35) * 0.5 = 38.
                    Factor = (TOFactor - 3)
                    AccRefusal = A(4) - (A(4) - A(5)) * Factor
                ElseIf TOFactor = 4 Then
                    AccRefusal = A(5)
                ElseIf TOFactor > 4 And TOFactor < 5 Then
                    ' Example with TOFactor 4.5: Factor = 0.5, and the result is 35 - (35 - 30.3)
                    ' * 0.5 = 32.65.
                    Factor = (TOFactor - 4)
                    AccRefusal = A(5) - (A(5) - A(6)) * Factor
                ElseIf TOFactor = 5 Then
                    AccRefusal = A(6)
                ElseIf TOFactor > 5 And TOFactor < 6 Then
                    Factor = (TOFactor - 5)
                    AccRefusal = A(6) - (A(6) - A(7)) * Factor
                ElseIf TOFactor = 6 Then
                    AccRefusal = A(7)
                ElseIf TOFactor > 6 And TOFactor < 7 Then
                    ' Example with TOFactor 6.5: Factor = 0.5, and the result is 26.5 - (26.5 -
                    ' 24) * 0.5 = 25.25.
                    Factor = (TOFactor - 6)
                    AccRefusal = A(7) - (A(7) - A(8)) * Factor
                ElseIf TOFactor = 7 Then
                    AccRefusal = A(8)
                End If
            ElseIf GrossWt > 16 And GrossWt < 20 Then
                ' Same weight fraction as in the afterburner path: the weight is whole, so this is
                ' a quarter step from 16 toward 20.
                Factor2 = (GrossWt - 16) / 4
                If TOFactor = 1 Then
                    AccRefusal = A(0) - (A(0) - B(0)) * Factor2
                ElseIf TOFactor > 1 And TOFactor < 1.5 Then
                    Factor1 = A(0) - (A(0) - B(0)) * Factor2
                    Factor3 = A(1) - (A(1) - B(1)) * Factor2
                    ' Example at 18000 with TOFactor 1.25. Factor2 = 0.5, so Factor1 = 70 and
                    ' Factor3 = 61 - 3 * 0.5 = 59.5. With Factor 0.5 the result is 70 - 10.5 * 0.5
                    ' = 64.75.
                    Factor = (TOFactor - 1) / 0.5
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 1.5 Then
                    AccRefusal = A(1) - (A(1) - B(1)) * Factor2
                ElseIf TOFactor > 1.5 And TOFactor < 2 Then
                    Factor1 = A(1) - (A(1) - B(1)) * Factor2
                    Factor3 = A(2) - (A(2) - B(2)) * Factor2
                    Factor = (TOFactor - 1.5) / 0.5
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 2 Then
                    AccRefusal = A(2) - (A(2) - B(2)) * Factor2
                ElseIf TOFactor > 2 And TOFactor < 2.5 Then
                    Factor1 = A(2) - (A(2) - B(2)) * Factor2
                    Factor3 = A(3) - (A(3) - B(3)) * Factor2
                    Factor = (TOFactor - 2) / 0.5
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 2.5 Then
                    AccRefusal = A(3) - (A(3) - B(3)) * Factor2
                ElseIf TOFactor > 2.5 And TOFactor < 3 Then
                    Factor1 = A(3) - (A(3) - B(3)) * Factor2
                    Factor3 = A(4) - (A(4) - B(4)) * Factor2
                    Factor = (TOFactor - 2.5) / 0.5
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 3 Then
                    AccRefusal = A(4) - (A(4) - B(4)) * Factor2
                ElseIf TOFactor > 3 And TOFactor < 4 Then
                    Factor1 = A(4) - (A(4) - B(4)) * Factor2
                    Factor3 = A(5) - (A(5) - B(5)) * Factor2
                    ' Both steps combined, with unit column spacing. Example: 22000 gives Factor2
                    ' = 0.5 between rows B and C, and TOFactor 3.5 sits between B(4) and B(5).
                    ' Factor1 = 37 - (37 - 33.8) * 0.5 = 35.4 and Factor3 = 31 - (31 - 28) * 0.5 =
                    ' 29.5. With Factor = 0.5 the result is 35.4 - (35.4 - 29.5) * 0.5 = 32.45.
                    Factor = (TOFactor - 3)
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 4 Then
                    AccRefusal = A(5) - (A(5) - B(5)) * Factor2
                ElseIf TOFactor > 4 And TOFactor < 5 Then
                    Factor1 = A(5) - (A(5) - B(5)) * Factor2
                    Factor3 = A(6) - (A(6) - B(6)) * Factor2
                    ' Example at 17000 with TOFactor 4.5. Factor2 = 0.25, so Factor1 = 35 - 4 *
                    ' 0.25 = 34 and Factor3 = 30.3 - 4 * 0.25 = 29.3. With Factor 0.5 the result
                    ' is 34 - 4.7 * 0.5 = 31.65.
                    Factor = (TOFactor - 4)
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 5 Then
                    AccRefusal = A(6) - (A(6) - B(6)) * Factor2
                ElseIf TOFactor > 5 And TOFactor < 6 Then
                    Factor1 = A(6) - (A(6) - B(6)) * Factor2
                    Factor3 = A(7) - (A(7) - B(7)) * Factor2
                    Factor = (TOFactor - 5)
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 6 Then
                    AccRefusal = A(7) - (A(7) - B(7)) * Factor2
                ElseIf TOFactor > 6 And TOFactor < 7 Then
                    Factor1 = A(7) - (A(7) - B(7)) * Factor2
                    Factor3 = A(8) - (A(8) - B(8)) * Factor2
                    ' Example at 19000 with TOFactor 6.5. Factor2 = 0.75, so Factor1 = 26.5 - 3.5
                    ' * 0.75 = 23.875 and Factor3 = 24 - 3.5 * 0.75 = 21.375. The result is 23.875
                    ' - 2.5 * 0.5 = 22.625.
                    Factor = (TOFactor - 6)
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 7 Then
                    AccRefusal = A(8) - (A(8) - B(8)) * Factor2
                End If
            ElseIf GrossWt = 20 Then
                If TOFactor = 1 Then
                    AccRefusal = B(0)
                ElseIf TOFactor > 1 And TOFactor < 1.5 Then
                    ' Example at 20 thousand with TOFactor 1.25: Factor = 0.5, and the result is
                    ' 70 - (70 - 58) * 0.5 = 64.
                    Factor = (TOFactor - 1) / 0.5
                    AccRefusal = B(0) - (B(0) - B(1)) * Factor
                ElseIf TOFactor = 1.5 Then
                    AccRefusal = B(1)
                ElseIf TOFactor > 1.5 And TOFactor < 2 Then
                    Factor = (TOFactor - 1.5) / 0.5
                    AccRefusal = B(1) - (B(1) - B(2)) * Factor
                ElseIf TOFactor = 2 Then
                    AccRefusal = B(2)
                ElseIf TOFactor > 2 And TOFactor < 2.5 Then
                    Factor = (TOFactor - 2) / 0.5
                    AccRefusal = B(2) - (B(2) - B(3)) * Factor
                ElseIf TOFactor = 2.5 Then
                    AccRefusal = B(3)
                ElseIf TOFactor > 2.5 And TOFactor < 3 Then
                    Factor = (TOFactor - 2.5) / 0.5
                    AccRefusal = B(3) - (B(3) - B(4)) * Factor
                ElseIf TOFactor = 3 Then
                    AccRefusal = B(4)
                ElseIf TOFactor > 3 And TOFactor < 4 Then
                    ' Unit spacing again. At 20000 with TOFactor 3.5 the result is 37 - (37 - 31)
                    ' * 0.5 = 34.
                    Factor = (TOFactor - 3)
                    AccRefusal = B(4) - (B(4) - B(5)) * Factor
                ElseIf TOFactor = 4 Then
                    AccRefusal = B(5)
                ElseIf TOFactor > 4 And TOFactor < 5 Then
                    Factor = (TOFactor - 4)
                    ' Example with TOFactor 4.5: Factor = 0.5, and the result is 31 - (31 - 26.3)
                    ' * 0.5 = 28.65.
                    AccRefusal = B(5) - (B(5) - B(6)) * Factor
                ElseIf TOFactor = 5 Then
                    AccRefusal = B(6)
                ElseIf TOFactor > 5 And TOFactor < 6 Then
                    Factor = (TOFactor - 5)
                    AccRefusal = B(6) - (B(6) - B(7)) * Factor
                ElseIf TOFactor = 6 Then
                    AccRefusal = B(7)
                ElseIf TOFactor > 6 And TOFactor < 7 Then
                    Factor = (TOFactor - 6)
                    AccRefusal = B(7) - (B(7) - B(8)) * Factor
                ElseIf TOFactor = 7 Then
                    AccRefusal = B(8)
                End If
            ElseIf GrossWt > 20 And GrossWt < 24 Then
                Factor2 = (GrossWt - 20) / 4
                If TOFactor = 1 Then
                    ' Example at 23000 and TOFactor 1: Factor2 = 0.75, and the result is 70 - (70
                    ' - 66.3) * 0.75 = 67.225.
                    AccRefusal = B(0) - (B(0) - C(0)) * Factor2
                ElseIf TOFactor > 1 And TOFactor < 1.5 Then
                    Factor1 = B(0) - (B(0) - C(0)) * Factor2
                    Factor3 = B(1) - (B(1) - C(1)) * Factor2
                    Factor = (TOFactor - 1) / 0.5
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 1.5 Then
                    AccRefusal = B(1) - (B(1) - C(1)) * Factor2
                ElseIf TOFactor > 1.5 And TOFactor < 2 Then
                    Factor1 = B(1) - (B(1) - C(1)) * Factor2
                    Factor3 = B(2) - (B(2) - C(2)) * Factor2
                    Factor = (TOFactor - 1.5) / 0.5
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 2 Then
                    AccRefusal = B(2) - (B(2) - C(2)) * Factor2
                ElseIf TOFactor > 2 And TOFactor < 2.5 Then
                    Factor1 = B(2) - (B(2) - C(2)) * Factor2
                    Factor3 = B(3) - (B(3) - C(3)) * Factor2
                    Factor = (TOFactor - 2) / 0.5
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 2.5 Then
                    AccRefusal = B(3) - (B(3) - C(3)) * Factor2
                ElseIf TOFactor > 2.5 And TOFactor < 3 Then
                    Factor1 = B(3) - (B(3) - C(3)) * Factor2
                    Factor3 = B(4) - (B(4) - C(4)) * Factor2
                    Factor = (TOFactor - 2.5) / 0.5
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 3 Then
                    AccRefusal = B(4) - (B(4) - C(4)) * Factor2
                ElseIf TOFactor > 3 And TOFactor < 4 Then
                    Factor1 = B(4) - (B(4) - C(4)) * Factor2
                    Factor3 = B(5) - (B(5) - C(5)) * Factor2
                    Factor = (TOFactor - 3)
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 4 Then
                    AccRefusal = B(5) - (B(5) - C(5)) * Factor2
                ElseIf TOFactor > 4 And TOFactor < 5 Then
                    Factor1 = B(5) - (B(5) - C(5)) * Factor2
                    Factor3 = B(6) - (B(6) - C(6)) * Factor2
                    Factor = (TOFactor - 4)
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 5 Then
                    AccRefusal = B(6) - (B(6) - C(6)) * Factor2
                ElseIf TOFactor > 5 And TOFactor < 6 Then
                    Factor1 = B(6) - (B(6) - C(6)) * Factor2
                    Factor3 = B(7) - (B(7) - C(7)) * Factor2
                    ' Example at 21000 with TOFactor 5.5. Factor2 = 0.25, so Factor1 = 26.3 - 2.8
                    ' * 0.25 = 25.6 and Factor3 = 23 - 3 * 0.25 = 22.25. With Factor 0.5 the
                    ' result is 25.6 - 3.35 * 0.5 = 23.925.
                    Factor = (TOFactor - 5)
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 6 Then
                    AccRefusal = B(7) - (B(7) - C(7)) * Factor2
                ElseIf TOFactor > 6 And TOFactor < 7 Then
                    Factor1 = B(7) - (B(7) - C(7)) * Factor2
                    Factor3 = B(8) - (B(8) - C(8)) * Factor2
                    Factor = (TOFactor - 6)
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 7 Then
                    AccRefusal = B(8) - (B(8) - C(8)) * Factor2
                End If
            ElseIf GrossWt = 24 Then
                If TOFactor = 1 Then
                    AccRefusal = C(0)
                ElseIf TOFactor > 1 And TOFactor < 1.5 Then
                    Factor = (TOFactor - 1) / 0.5
                    ' Example at 24 thousand with TOFactor 1.25: Factor = 0.5, and the result is
                    ' 66.3 - (66.3 - 54.1) * 0.5 = 60.2.
                    AccRefusal = C(0) - (C(0) - C(1)) * Factor
                ElseIf TOFactor = 1.5 Then
                    AccRefusal = C(1)
                ElseIf TOFactor > 1.5 And TOFactor < 2 Then
                    Factor = (TOFactor - 1.5) / 0.5
                    AccRefusal = C(1) - (C(1) - C(2)) * Factor
                ElseIf TOFactor = 2 Then
                    AccRefusal = C(2)
                ElseIf TOFactor > 2 And TOFactor < 2.5 Then
                    Factor = (TOFactor - 2) / 0.5
                    AccRefusal = C(2) - (C(2) - C(3)) * Factor
                ElseIf TOFactor = 2.5 Then
                    AccRefusal = C(3)
                ElseIf TOFactor > 2.5 And TOFactor < 3 Then
                    Factor = (TOFactor - 2.5) / 0.5
                    AccRefusal = C(3) - (C(3) - C(4)) * Factor
                ElseIf TOFactor = 3 Then
                    AccRefusal = C(4)
                ElseIf TOFactor > 3 And TOFactor < 4 Then
                    Factor = (TOFactor - 3)
                    AccRefusal = C(4) - (C(4) - C(5)) * Factor
                ElseIf TOFactor = 4 Then
                    AccRefusal = C(5)
                ElseIf TOFactor > 4 And TOFactor < 5 Then
                    Factor = (TOFactor - 4)
                    ' Example with TOFactor 4.25: Factor is the plain difference 0.25, and the
                    ' result is 28 - (28 - 23.5) * 0.25 = 26.875.
                    AccRefusal = C(5) - (C(5) - C(6)) * Factor
                ElseIf TOFactor = 5 Then
                    AccRefusal = C(6)
                ElseIf TOFactor > 5 And TOFactor < 6 Then
                    Factor = (TOFactor - 5)
                    AccRefusal = C(6) - (C(6) - C(7)) * Factor
                ElseIf TOFactor = 6 Then
                    AccRefusal = C(7)
                ElseIf TOFactor > 6 And TOFactor < 7 Then
                    Factor = (TOFactor - 6)
                    AccRefusal = C(7) - (C(7) - C(8)) * Factor
                ElseIf TOFactor = 7 Then
                    AccRefusal = C(8)
                End If
            ElseIf GrossWt > 24 And GrossWt < 28 Then
                Factor2 = (GrossWt - 24) / 4
                If TOFactor = 1 Then
                    ' Example at 26000 and TOFactor 1: Factor2 = 0.5, and the result is 66.3 -
                    ' (66.3 - 60.3) * 0.5 = 63.3.
                    AccRefusal = C(0) - (C(0) - D(0)) * Factor2
                ElseIf TOFactor > 1 And TOFactor < 1.5 Then
                    Factor1 = C(0) - (C(0) - D(0)) * Factor2
                    Factor3 = C(1) - (C(1) - D(1)) * Factor2
                    Factor = (TOFactor - 1) / 0.5
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 1.5 Then
                    AccRefusal = C(1) - (C(1) - D(1)) * Factor2
                ElseIf TOFactor > 1.5 And TOFactor < 2 Then
                    Factor1 = C(1) - (C(1) - D(1)) * Factor2
                    Factor3 = C(2) - (C(2) - D(2)) * Factor2
                    Factor = (TOFactor - 1.5) / 0.5
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 2 Then
                    AccRefusal = C(2) - (C(2) - D(2)) * Factor2
                ElseIf TOFactor > 2 And TOFactor < 2.5 Then
                    Factor1 = C(2) - (C(2) - D(2)) * Factor2
                    Factor3 = C(3) - (C(3) - D(3)) * Factor2
                    Factor = (TOFactor - 2) / 0.5
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 2.5 Then
                    AccRefusal = C(3) - (C(3) - D(3)) * Factor2
                ElseIf TOFactor > 2.5 And TOFactor < 3 Then
                    Factor1 = C(3) - (C(3) - D(3)) * Factor2
                    Factor3 = C(4) - (C(4) - D(4)) * Factor2
                    Factor = (TOFactor - 2.5) / 0.5
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 3 Then
                    AccRefusal = C(4) - (C(4) - D(4)) * Factor2
                ElseIf TOFactor > 3 And TOFactor < 4 Then
                    Factor1 = C(4) - (C(4) - D(4)) * Factor2
                    Factor3 = C(5) - (C(5) - D(5)) * Factor2
                    Factor = (TOFactor - 3)
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 4 Then
                    AccRefusal = C(5) - (C(5) - D(5)) * Factor2
                ElseIf TOFactor > 4 And TOFactor < 5 Then
                    Factor1 = C(5) - (C(5) - D(5)) * Factor2
                    Factor3 = C(6) - (C(6) - D(6)) * Factor2
                    ' Example at 25000 with TOFactor 4.5. Factor2 = 0.25, so Factor1 = 28 - 3.5 *
                    ' 0.25 = 27.125 and Factor3 = 23.5 - 3 * 0.25 = 22.75. With Factor 0.5 the
                    ' result is 27.125 - 4.375 * 0.5 = 24.9375.
                    Factor = (TOFactor - 4)
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 5 Then
                    AccRefusal = C(6) - (C(6) - D(6)) * Factor2
                ElseIf TOFactor > 5 And TOFactor < 6 Then
                    Factor1 = C(6) - (C(6) - D(6)) * Factor2
                    Factor3 = C(7) - (C(7) - D(7)) * Factor2
                    Factor = (TOFactor - 5)
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 6 Then
                    AccRefusal = C(7) - (C(7) - D(7)) * Factor2
                ElseIf TOFactor > 6 And TOFactor < 7 Then
                    Factor1 = C(7) - (C(7) - D(7)) * Factor2
                    Factor3 = C(8) - (C(8) - D(8)) * Factor2
                    Factor = (TOFactor - 6)
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 7 Then
                    AccRefusal = C(8) - (C(8) - D(8)) * Factor2
                End If
            ElseIf GrossWt = 28 Then
                If TOFactor = 1 Then
                    AccRefusal = D(0)
                ElseIf TOFactor > 1 And TOFactor < 1.5 Then
                    Factor = (TOFactor - 1) / 0.5
                    ' Example at 28 thousand with TOFactor 1.25: Factor = 0.5, and the result is
                    ' 60.3 - (60.3 - 49.9) * 0.5 = 55.1.
                    AccRefusal = D(0) - (D(0) - D(1)) * Factor
                ElseIf TOFactor = 1.5 Then
                    AccRefusal = D(1)
                ElseIf TOFactor > 1.5 And TOFactor < 2 Then
                    Factor = (TOFactor - 1.5) / 0.5
                    AccRefusal = D(1) - (D(1) - D(2)) * Factor
                ElseIf TOFactor = 2 Then
                    AccRefusal = D(2)
                ElseIf TOFactor > 2 And TOFactor < 2.5 Then
                    Factor = (TOFactor - 2) / 0.5
                    AccRefusal = D(2) - (D(2) - D(3)) * Factor
                ElseIf TOFactor = 2.5 Then
                    AccRefusal = D(3)
                ElseIf TOFactor > 2.5 And TOFactor < 3 Then
                    Factor = (TOFactor - 2.5) / 0.5
                    AccRefusal = D(3) - (D(3) - D(4)) * Factor
                ElseIf TOFactor = 3 Then
                    AccRefusal = D(4)
                ElseIf TOFactor > 3 And TOFactor < 4 Then
                    Factor = (TOFactor - 3)
                    AccRefusal = D(4) - (D(4) - D(5)) * Factor
                ElseIf TOFactor = 4 Then
                    AccRefusal = D(5)
                ElseIf TOFactor > 4 And TOFactor < 5 Then
                    Factor = (TOFactor - 4)
                    AccRefusal = D(5) - (D(5) - D(6)) * Factor
                ElseIf TOFactor = 5 Then
                    AccRefusal = D(6)
                ElseIf TOFactor > 5 And TOFactor < 6 Then
                    Factor = (TOFactor - 5)
                    ' Example with TOFactor 5.5: Factor = 0.5, and the result is 20.5 - (20.5 -
                    ' 17.5) * 0.5 = 19.
                    AccRefusal = D(6) - (D(6) - D(7)) * Factor
                ElseIf TOFactor = 6 Then
                    AccRefusal = D(7)
                ElseIf TOFactor > 6 And TOFactor < 7 Then
                    Factor = (TOFactor - 6)
                    AccRefusal = D(7) - (D(7) - D(8)) * Factor
                ElseIf TOFactor = 7 Then
                    AccRefusal = D(8)
                End If
            ElseIf GrossWt > 28 And GrossWt < 32 Then
                Factor2 = (GrossWt - 28) / 4
                If TOFactor = 1 Then
                    AccRefusal = D(0) - (D(0) - E(0)) * Factor2
                ElseIf TOFactor > 1 And TOFactor < 1.5 Then
                    Factor1 = D(0) - (D(0) - E(0)) * Factor2
                    Factor3 = D(1) - (D(1) - E(1)) * Factor2
                    Factor = (TOFactor - 1) / 0.5
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 1.5 Then
                    AccRefusal = D(1) - (D(1) - E(1)) * Factor2
                ElseIf TOFactor > 1.5 And TOFactor < 2 Then
                    Factor1 = D(1) - (D(1) - E(1)) * Factor2
                    Factor3 = D(2) - (D(2) - E(2)) * Factor2
                    Factor = (TOFactor - 1.5) / 0.5
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 2 Then
                    AccRefusal = D(2) - (D(2) - E(2)) * Factor2
                ElseIf TOFactor > 2 And TOFactor < 2.5 Then
                    Factor1 = D(2) - (D(2) - E(2)) * Factor2
                    Factor3 = D(3) - (D(3) - E(3)) * Factor2
                    ' Example at 30000 with TOFactor 2.25. Factor2 = 0.5, so Factor1 = 39.3 - 3.8
                    ' * 0.5 = 37.4 and Factor3 = 34 - 3.7 * 0.5 = 32.15. With Factor 0.5 the
                    ' result is 37.4 - 5.25 * 0.5 = 34.775.
                    Factor = (TOFactor - 2) / 0.5
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 2.5 Then
                    AccRefusal = D(3) - (D(3) - E(3)) * Factor2
                ElseIf TOFactor > 2.5 And TOFactor < 3 Then
                    Factor1 = D(3) - (D(3) - E(3)) * Factor2
                    Factor3 = D(4) - (D(4) - E(4)) * Factor2
                    Factor = (TOFactor - 2.5) / 0.5
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 3 Then
                    AccRefusal = D(4) - (D(4) - E(4)) * Factor2
                ElseIf TOFactor > 3 And TOFactor < 4 Then
                    Factor1 = D(4) - (D(4) - E(4)) * Factor2
                    Factor3 = D(5) - (D(5) - E(5)) * Factor2
                    Factor = (TOFactor - 3)
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 4 Then
                    AccRefusal = D(5) - (D(5) - E(5)) * Factor2
                ElseIf TOFactor > 4 And TOFactor < 5 Then
                    Factor1 = D(5) - (D(5) - E(5)) * Factor2
                    Factor3 = D(6) - (D(6) - E(6)) * Factor2
                    Factor = (TOFactor - 4)
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 5 Then
                    AccRefusal = D(6) - (D(6) - E(6)) * Factor2
                ElseIf TOFactor > 5 And TOFactor < 6 Then
                    Factor1 = D(6) - (D(6) - E(6)) * Factor2
                    Factor3 = D(7) - (D(7) - E(7)) * Factor2
                    Factor = (TOFactor - 5)
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 6 Then
                    AccRefusal = D(7) - (D(7) - E(7)) * Factor2
                ElseIf TOFactor > 6 And TOFactor < 7 Then
                    Factor1 = D(7) - (D(7) - E(7)) * Factor2
                    Factor3 = D(8) - (D(8) - E(8)) * Factor2
                    ' Example at 31000 with TOFactor 6.5. Factor2 = 0.75, so Factor1 = 17.5 - 3 *
                    ' 0.75 = 15.25 and Factor3 = 15.5 - 3 * 0.75 = 13.25. The result is 15.25 - 2
                    ' * 0.5 = 14.25.
                    Factor = (TOFactor - 6)
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 7 Then
                    AccRefusal = D(8) - (D(8) - E(8)) * Factor2
                End If
            ElseIf GrossWt = 32 Then
                If TOFactor = 1 Then
                    AccRefusal = E(0)
                ElseIf TOFactor > 1 And TOFactor < 1.5 Then
                    Factor = (TOFactor - 1) / 0.5
                    ' Example at 32 thousand with TOFactor 1.25: Factor = 0.5, and the result is
                    ' 54.3 - (54.3 - 45) * 0.5 = 49.65.
                    AccRefusal = E(0) - (E(0) - E(1)) * Factor
                ElseIf TOFactor = 1.5 Then
                    AccRefusal = E(1)
                ElseIf TOFactor > 1.5 And TOFactor < 2 Then
                    Factor = (TOFactor - 1.5) / 0.5
                    AccRefusal = E(1) - (E(1) - E(2)) * Factor
                ElseIf TOFactor = 2 Then
                    AccRefusal = E(2)
                ElseIf TOFactor > 2 And TOFactor < 2.5 Then
                    Factor = (TOFactor - 2) / 0.5
                    AccRefusal = E(2) - (E(2) - E(3)) * Factor
                ElseIf TOFactor = 2.5 Then
                    AccRefusal = E(3)
                ElseIf TOFactor > 2.5 And TOFactor < 3 Then
                    Factor = (TOFactor - 2.5) / 0.5
                    AccRefusal = E(3) - (E(3) - E(4)) * Factor
                ElseIf TOFactor = 3 Then
                    AccRefusal = E(4)
                ElseIf TOFactor > 3 And TOFactor < 4 Then
                    Factor = (TOFactor - 3)
                    AccRefusal = E(4) - (E(4) - E(5)) * Factor
                ElseIf TOFactor = 4 Then
                    AccRefusal = E(5)
                ElseIf TOFactor > 4 And TOFactor < 5 Then
                    Factor = (TOFactor - 4)
                    AccRefusal = E(5) - (E(5) - E(6)) * Factor
                ElseIf TOFactor = 5 Then
                    AccRefusal = E(6)
                ElseIf TOFactor > 5 And TOFactor < 6 Then
                    Factor = (TOFactor - 5)
                    ' Example with TOFactor 5.5: Factor = 0.5, and the result is 17.8 - (17.8 -
                    ' 14.5) * 0.5 = 16.15.
                    AccRefusal = E(6) - (E(6) - E(7)) * Factor
                ElseIf TOFactor = 6 Then
                    AccRefusal = E(7)
                ElseIf TOFactor > 6 And TOFactor < 7 Then
                    Factor = (TOFactor - 6)
                    AccRefusal = E(7) - (E(7) - E(8)) * Factor
                ElseIf TOFactor = 7 Then
                    AccRefusal = E(8)
                End If
            ElseIf GrossWt > 32 And GrossWt < 38 Then
                ' Six-wide band, as in the afterburner path. 33000 rounds to 33, so Factor2 = 1 /
                ' 6. At TOFactor 1 that gives 54.3 - (54.3 - 48) / 6 = 53.25.
                Factor2 = (GrossWt - 32) / 6
                If TOFactor = 1 Then
                    AccRefusal = E(0) - (E(0) - F(0)) * Factor2
                ElseIf TOFactor > 1 And TOFactor < 1.5 Then
                    Factor1 = E(0) - (E(0) - F(0)) * Factor2
                    Factor3 = E(1) - (E(1) - F(1)) * Factor2
                    Factor = (TOFactor - 1) / 0.5
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 1.5 Then
                    AccRefusal = E(1) - (E(1) - F(1)) * Factor2
                ElseIf TOFactor > 1.5 And TOFactor < 2 Then
                    Factor1 = E(1) - (E(1) - F(1)) * Factor2
                    Factor3 = E(2) - (E(2) - F(2)) * Factor2
                    Factor = (TOFactor - 1.5) / 0.5
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 2 Then
                    AccRefusal = E(2) - (E(2) - F(2)) * Factor2
                ElseIf TOFactor > 2 And TOFactor < 2.5 Then
                    Factor1 = E(2) - (E(2) - F(2)) * Factor2
                    Factor3 = E(3) - (E(3) - F(3)) * Factor2
                    Factor = (TOFactor - 2) / 0.5
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 2.5 Then
                    AccRefusal = E(3) - (E(3) - F(3)) * Factor2
                ElseIf TOFactor > 2.5 And TOFactor < 3 Then
                    Factor1 = E(3) - (E(3) - F(3)) * Factor2
                    Factor3 = E(4) - (E(4) - F(4)) * Factor2
                    Factor = (TOFactor - 2.5) / 0.5
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 3 Then
                    AccRefusal = E(4) - (E(4) - F(4)) * Factor2
                ElseIf TOFactor > 3 And TOFactor < 4 Then
                    Factor1 = E(4) - (E(4) - F(4)) * Factor2
                    Factor3 = E(5) - (E(5) - F(5)) * Factor2
                    Factor = (TOFactor - 3)
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 4 Then
                    AccRefusal = E(5) - (E(5) - F(5)) * Factor2
                ElseIf TOFactor > 4 And TOFactor < 5 Then
                    Factor1 = E(5) - (E(5) - F(5)) * Factor2
                    Factor3 = E(6) - (E(6) - F(6)) * Factor2
                    ' Example at 35000 with TOFactor 4.5. Factor2 = 3 / 6 = 0.5, so Factor1 = 21.5
                    ' - 4 * 0.5 = 19.5 and Factor3 = 17.8 - 3.8 * 0.5 = 15.9. With Factor 0.5 the
                    ' result is 19.5 - 3.6 * 0.5 = 17.7.
                    Factor = (TOFactor - 4)
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 5 Then
                    AccRefusal = E(6) - (E(6) - F(6)) * Factor2
                ElseIf TOFactor > 5 And TOFactor < 6 Then
                    Factor1 = E(6) - (E(6) - F(6)) * Factor2
                    Factor3 = E(7) - (E(7) - F(7)) * Factor2
                    Factor = (TOFactor - 5)
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 6 Then
                    AccRefusal = E(7) - (E(7) - F(7)) * Factor2
                ElseIf TOFactor > 6 And TOFactor < 7 Then
                    Factor1 = E(7) - (E(7) - F(7)) * Factor2
                    Factor3 = E(8) - (E(8) - F(8)) * Factor2
                    Factor = (TOFactor - 6)
                    AccRefusal = Factor1 - (Factor1 - Factor3) * Factor
                ElseIf TOFactor = 7 Then
                    ' Example at 37000 on the last column: Factor2 = 5 / 6, and the result is 12.5
                    ' - (12.5 - 9) * 5 / 6, about 9.58, close to the table floor of 9.
                    AccRefusal = E(8) - (E(8) - F(8)) * Factor2
                End If
            ElseIf GrossWt >= 38 Then
                ' The clamp to row F applies here too. Weights rounding to 38 thousand or more all
                ' read the 38 thousand line.
                If TOFactor = 1 Then
                    AccRefusal = F(0)
                ElseIf TOFactor > 1 And TOFactor < 1.5 Then
                    Factor = (TOFactor - 1) / 0.5
                    ' Example for heavy weights with TOFactor 1.25: Factor = 0.5, and the result
                    ' is 48 - (48 - 39) * 0.5 = 43.5.
                    AccRefusal = F(0) - (F(0) - F(1)) * Factor
                ElseIf TOFactor = 1.5 Then
                    AccRefusal = F(1)
                ElseIf TOFactor > 1.5 And TOFactor < 2 Then
                    Factor = (TOFactor - 1.5) / 0.5
                    AccRefusal = F(1) - (F(1) - F(2)) * Factor
                ElseIf TOFactor = 2 Then
                    AccRefusal = F(2)
                ElseIf TOFactor > 2 And TOFactor < 2.5 Then
                    Factor = (TOFactor - 2) / 0.5
                    AccRefusal = F(2) - (F(2) - F(3)) * Factor
                ElseIf TOFactor = 2.5 Then
                    AccRefusal = F(3)
                ElseIf TOFactor > 2.5 And TOFactor < 3 Then
                    Factor = (TOFactor - 2.5) / 0.5
                    AccRefusal = F(3) - (F(3) - F(4)) * Factor
                ElseIf TOFactor = 3 Then
                    AccRefusal = F(4)
                ElseIf TOFactor > 3 And TOFactor < 4 Then
                    Factor = (TOFactor - 3)
                    AccRefusal = F(4) - (F(4) - F(5)) * Factor
                ElseIf TOFactor = 4 Then
                    AccRefusal = F(5)
                ElseIf TOFactor > 4 And TOFactor < 5 Then
                    Factor = (TOFactor - 4)
                    ' Example with TOFactor 4.5: Factor = 0.5, and the result is 17.5 - (17.5 -
                    ' 14) * 0.5 = 15.75.
                    AccRefusal = F(5) - (F(5) - F(6)) * Factor
                ElseIf TOFactor = 5 Then
                    AccRefusal = F(6)
                ElseIf TOFactor > 5 And TOFactor < 6 Then
                    Factor = (TOFactor - 5)
                    AccRefusal = F(6) - (F(6) - F(7)) * Factor
                ElseIf TOFactor = 6 Then
                    AccRefusal = F(7)
                ElseIf TOFactor > 6 And TOFactor < 7 Then
                    ' Last interval, 6 to 7, which reads slot 8. That slot is filled only in the
                    ' tables for this mode.
                    Factor = (TOFactor - 6)
                    AccRefusal = F(7) - (F(7) - F(8)) * Factor
                ElseIf TOFactor = 7 Then
                    ' TOFactor 7 is the last column without afterburner. Anything above 7 matches
                    ' no branch and returns 0.
                    AccRefusal = F(8)
                End If
            End If
        End If
    End Function

End Class
