Partial Public Class clsPW220
    ''' <summary>
    ''' Estimates the optimum cruise altitude in feet. It uses bilinear interpolation on a chart
    ''' indexed by drag index and gross weight in pounds. The drag-index rows are at 0, 100, 200,
    ''' 300 and 400, and the weight columns run every 4,000 from 16,000 to 40,000. Weights at or
    ''' above 40,000 use the 40,000 column. A weight under 16,000, or a drag index below 0 or above
    ''' 400, matches no branch, so the result stays at the default 0.
    ''' </summary>
    Function OptCruise(ByVal DragIndex As Double, ByVal GrossWeight As Double) As Double
        ' Holds how far the weight lies across its 4-thousand-pound column pair, from 0 at the
        ' lighter column to just under 1 at the heavier one. Only the between-column branches set
        ' it.
        Dim GrossWeightSlope As Double
        ' Holds how far the drag index lies across its 100-unit band between two chart rows. Only
        ' the band branches set it, and the exact-row branches never read it.
        Dim DragIndexSlope As Double

        ' These seven locals each hold one weight column after it has been blended along drag
        ' index. Kts49000 always takes entry 0, Kts45000 entry 1, and so on to Kts32300 for entry
        ' 6. The numbers in their names are labels only: the stored value is whatever the blend
        ' yields, such as 49100 in the example further down.
        Dim Kts49000 As Double
        Dim Kts45000 As Double
        Dim Kts42000 As Double
        Dim Kts39000 As Double
        Dim Kts36500 As Double
        Dim Kts34900 As Double
        Dim Kts32300 As Double

        ' Each array is one chart row in feet. The entries are whole hundreds, so Integer holds
        ' them exactly, and each blend widens them to Double before multiplying by a fraction.
        Dim Kts0() As Integer
        Dim Kts100() As Integer
        Dim Kts200() As Integer
        Dim Kts300() As Integer
        Dim Kts400() As Integer

        ' Divisor for the final rounding step, set just before it is used.
        Dim p As Integer

        ' From here on the weight is in thousands, so every column test compares against 16, 20,
        ' 24, 28, 32, 36 or 40. For example, 18,000 becomes 18.
        GrossWeight /= 1000

        ' There are five chart rows, one each for drag index 0, 100, 200, 300 and 400. In each
        ' row, entries 0 to 6 hold the altitude at 16, 20, 24, 28, 32, 36 and 40 thousand pounds.
        ' The branches below read entries k and k+1 for a column pair, so every row needs all
        ' seven entries.
        ReDim Kts0(6)
        ReDim Kts100(6)
        ReDim Kts200(6)
        ReDim Kts300(6)
        ReDim Kts400(6)

        ' The drag-index-0 row. Every row falls from entry 0 to entry 6, so each weight blend
        ' lowers the altitude as the weight rises. Every entry is a whole hundred, so an exact
        ' chart point passes the final rounding unchanged.
        Kts0(0) = 49300
        Kts0(1) = 44500
        Kts0(2) = 40900
        Kts0(3) = 37600
        Kts0(4) = 34900
        Kts0(5) = 32300
        Kts0(6) = 30400

        ' Each entry in this row is exactly 400 below the matching entry in Kts0, so across the 0
        ' to 100 band the drag index lowers the result by 4 ft per unit at every weight.
        Kts100(0) = 48900
        Kts100(1) = 44100
        Kts100(2) = 40500
        Kts100(3) = 37200
        Kts100(4) = 34500
        Kts100(5) = 31900
        Kts100(6) = 30000

        ' This row drops much further from Kts100, for example 48900 to 45000 at 16,000 lb, so in
        ' the 100 to 200 band that column loses 39 ft per drag-index unit.
        Kts200(0) = 45000
        Kts200(1) = 40500
        Kts200(2) = 36800
        Kts200(3) = 33500
        Kts200(4) = 30800
        Kts200(5) = 28000
        Kts200(6) = 25500

        ' Row for drag index 300, read both by the 200 to 300 band and by the 300 to 400 band.
        Kts300(0) = 42000
        Kts300(1) = 38500
        Kts300(2) = 34900
        Kts300(3) = 31700
        Kts300(4) = 27300
        Kts300(5) = 26000
        Kts300(6) = 24500

        ' Row for drag index 400 is the last one. No branch blends beyond it, so a drag index
        ' above 400 gets no value.
        Kts400(0) = 40000
        Kts400(1) = 36500
        Kts400(2) = 33200
        Kts400(3) = 30200
        Kts400(4) = 27400
        Kts400(5) = 24800
        Kts400(6) = 22000

        ' A drag index exactly on a chart row needs only interpolation along weight within that
        ' row. The band branches use strict < and >, so only these exact-row branches handle 0,
        ' 100, 200, 300 and 400.
        If DragIndex = 0 Then

            ' Exact weight columns are matched with equality. The between-column branches use
            ' strict < and >, so without these branches a weight of exactly 16, 20 and so on would
            ' get no value.
            If GrossWeight = 16 Then

                ' An exact chart point returns the stored entry directly. Because it is a whole
                ' hundred, the rounding at the end leaves it as it is, 49300 here.
                OptCruise = Kts0(0)

            ElseIf GrossWeight > 16 And GrossWeight < 20 Then
                ' This is the fraction of the way from 16 to 20 thousand. For example, 18 gives
                ' 0.5, and 49300 - (49300 - 44500) * 0.5 = 46900 ft. Each blend of the form a - (a
                ' - b) * t stays between a and b for t from 0 to 1.
                GrossWeightSlope = ((GrossWeight - 16) / 4)
                OptCruise = Kts0(0) - ((Kts0(0) - Kts0(1)) * GrossWeightSlope)

            ElseIf GrossWeight = 20 Then

                OptCruise = Kts0(1)

            ElseIf GrossWeight > 20 And GrossWeight < 24 Then
                GrossWeightSlope = ((GrossWeight - 20) / 4)
                ' For example, 22,000 lb gives a fraction of 0.5 and 44500 - 3600 * 0.5 = 42700
                ' ft.
                OptCruise = Kts0(1) - ((Kts0(1) - Kts0(2)) * GrossWeightSlope)

            ElseIf GrossWeight = 24 Then

                OptCruise = Kts0(2)

            ElseIf GrossWeight > 24 And GrossWeight < 28 Then
                GrossWeightSlope = ((GrossWeight - 24) / 4)
                ' For example, 26,000 lb gives 40900 - 3300 * 0.5 = 39250, and the final rounding
                ' turns 392.5 into 392, so the result is 39200 ft.
                OptCruise = Kts0(2) - ((Kts0(2) - Kts0(3)) * GrossWeightSlope)

            ElseIf GrossWeight = 28 Then
                OptCruise = Kts0(3)

            ElseIf GrossWeight > 28 And GrossWeight < 32 Then
                GrossWeightSlope = ((GrossWeight - 28) / 4)
                ' Each column pair spans 4 thousand pounds, which is why every weight fraction
                ' divides by 4. For example, 29,000 lb gives (29 - 28) / 4 = 0.25 here.
                OptCruise = Kts0(3) - ((Kts0(3) - Kts0(4)) * GrossWeightSlope)

            ElseIf GrossWeight = 32 Then
                OptCruise = Kts0(4)

            ElseIf GrossWeight > 32 And GrossWeight < 36 Then
                GrossWeightSlope = ((GrossWeight - 32) / 4)
                ' For example, 34,000 lb gives 34900 - 2600 * 0.5 = 33600 ft.
                OptCruise = Kts0(4) - ((Kts0(4) - Kts0(5)) * GrossWeightSlope)

            ElseIf GrossWeight = 36 Then
                OptCruise = Kts0(5)

            ElseIf GrossWeight > 36 And GrossWeight < 40 Then
                GrossWeightSlope = ((GrossWeight - 36) / 4)
                ' As the weight nears 40 thousand the fraction nears 1 and the result approaches
                ' Kts0(6), so the value meets the at-or-above-40 branch without a jump.
                OptCruise = Kts0(5) - ((Kts0(5) - Kts0(6)) * GrossWeightSlope)

            ElseIf GrossWeight >= 40 Then
                ' At or above 40 thousand, the 40,000 column is used as it stands, with no
                ' extrapolation.
                OptCruise = Kts0(6)

            End If

        ElseIf DragIndex > 0 And DragIndex < 100 Then
            ' This is the fraction of the way from the drag-index-0 row to the 100 row. For
            ' example, a drag index of 50 gives 0.5.
            DragIndexSlope = ((DragIndex - 0) / 100)


            ' On an exact weight column only the drag-index blend is needed.
            If GrossWeight = 16 Then
                ' For example, a drag index of 25 at 16,000 lb gives 49300 - 400 * 0.25 = 49200
                ' ft.
                OptCruise = Kts0(0) - ((Kts0(0) - Kts100(0)) * DragIndexSlope)

            ElseIf GrossWeight > 16 And GrossWeight < 20 Then

                ' First each of the two bracketing weight columns is blended along drag index,
                ' then the two results are blended along weight. For example, with a drag index of
                ' 50 and 18,000 lb: 49300 - 400 * 0.5 = 49100 and 44500 - 400 * 0.5 = 44300.
                Kts49000 = Kts0(0) - ((Kts0(0) - Kts100(0)) * DragIndexSlope)
                Kts45000 = Kts0(1) - ((Kts0(1) - Kts100(1)) * DragIndexSlope)

                ' Continuing the example, a weight fraction of 0.5 gives 49100 - (49100 - 44300) *
                ' 0.5 = 46700 ft.
                GrossWeightSlope = (GrossWeight - 16) / 4
                ' Blending along drag index first and then along weight gives the same number as
                ' the reverse order, because each step is linear in its own fraction.
                OptCruise = Kts49000 - ((Kts49000 - Kts45000) * GrossWeightSlope)

            ElseIf GrossWeight = 20 Then
                OptCruise = Kts0(1) - ((Kts0(1) - Kts100(1)) * DragIndexSlope)

            ElseIf GrossWeight > 20 And GrossWeight < 24 Then

                ' Both bracketing columns are recomputed inside each branch, so these locals carry
                ' nothing between branches or between calls.
                Kts45000 = Kts0(1) - ((Kts0(1) - Kts100(1)) * DragIndexSlope)
                Kts42000 = Kts0(2) - ((Kts0(2) - Kts100(2)) * DragIndexSlope)

                GrossWeightSlope = (GrossWeight - 20) / 4
                ' For example, a drag index of 50 at 22,000 lb blends the columns 44300 and 40700
                ' half way, giving 42500 ft.
                OptCruise = Kts45000 - ((Kts45000 - Kts42000) * GrossWeightSlope)

            ElseIf GrossWeight = 24 Then
                OptCruise = Kts0(2) - ((Kts0(2) - Kts100(2)) * DragIndexSlope)

            ElseIf GrossWeight > 24 And GrossWeight < 28 Then

                Kts42000 = Kts0(2) - ((Kts0(2) - Kts100(2)) * DragIndexSlope)
                Kts39000 = Kts0(3) - ((Kts0(3) - Kts100(3)) * DragIndexSlope)

                GrossWeightSlope = (GrossWeight - 24) / 4
                OptCruise = Kts42000 - ((Kts42000 - Kts39000) * GrossWeightSlope)

            ElseIf GrossWeight = 28 Then
                OptCruise = Kts0(3) - ((Kts0(3) - Kts100(3)) * DragIndexSlope)

            ElseIf GrossWeight > 28 And GrossWeight < 32 Then

                Kts39000 = Kts0(3) - ((Kts0(3) - Kts100(3)) * DragIndexSlope)
                Kts36500 = Kts0(4) - ((Kts0(4) - Kts100(4)) * DragIndexSlope)

                GrossWeightSlope = (GrossWeight - 28) / 4
                OptCruise = Kts39000 - ((Kts39000 - Kts36500) * GrossWeightSlope)

            ElseIf GrossWeight = 32 Then

                OptCruise = Kts0(4) - ((Kts0(4) - Kts100(4)) * DragIndexSlope)

            ElseIf GrossWeight > 32 And GrossWeight < 36 Then

                Kts36500 = Kts0(4) - ((Kts0(4) - Kts100(4)) * DragIndexSlope)
                Kts34900 = Kts0(5) - ((Kts0(5) - Kts100(5)) * DragIndexSlope)

                GrossWeightSlope = (GrossWeight - 32) / 4
                ' For example, a drag index of 50 at 34,000 lb blends 34700 and 32100 half way,
                ' giving 33400 ft.
                OptCruise = Kts36500 - ((Kts36500 - Kts34900) * GrossWeightSlope)

            ElseIf GrossWeight = 36 Then
                OptCruise = Kts0(5) - ((Kts0(5) - Kts100(5)) * DragIndexSlope)

            ElseIf GrossWeight > 36 And GrossWeight < 40 Then

                Kts34900 = Kts0(5) - ((Kts0(5) - Kts100(5)) * DragIndexSlope)
                ' As the drag index nears 100, DragIndexSlope nears 1 and each blended column
                ' approaches its Kts100 entry, so results meet the exact-row branch for 100
                ' smoothly.
                Kts32300 = Kts0(6) - ((Kts0(6) - Kts100(6)) * DragIndexSlope)

                GrossWeightSlope = (GrossWeight - 36) / 4
                OptCruise = Kts34900 - ((Kts34900 - Kts32300) * GrossWeightSlope)

            ElseIf GrossWeight >= 40 Then
                ' For heavy weights the 40,000 column is blended only along drag index.
                OptCruise = Kts0(6) - ((Kts0(6) - Kts100(6)) * DragIndexSlope)
            End If

        ElseIf DragIndex = 100 Then

            ' DragIndex is a Double, so this branch fires only on an exact 100. A value such as
            ' 99.99 goes to the 0 to 100 band instead and lands a fraction of a foot from the same
            ' result.
            If GrossWeight = 16 Then

                OptCruise = Kts100(0)

            ElseIf GrossWeight > 16 And GrossWeight < 20 Then
                GrossWeightSlope = ((GrossWeight - 16) / 4)
                ' For example, 18,000 lb on this row gives 48900 - 4800 * 0.5 = 46500 ft.
                OptCruise = Kts100(0) - ((Kts100(0) - Kts100(1)) * GrossWeightSlope)

            ElseIf GrossWeight = 20 Then

                OptCruise = Kts100(1)

            ElseIf GrossWeight > 20 And GrossWeight < 24 Then
                GrossWeightSlope = ((GrossWeight - 20) / 4)
                OptCruise = Kts100(1) - ((Kts100(1) - Kts100(2)) * GrossWeightSlope)

            ElseIf GrossWeight = 24 Then

                OptCruise = Kts100(2)

            ElseIf GrossWeight > 24 And GrossWeight < 28 Then
                GrossWeightSlope = ((GrossWeight - 24) / 4)
                OptCruise = Kts100(2) - ((Kts100(2) - Kts100(3)) * GrossWeightSlope)

            ElseIf GrossWeight = 28 Then
                OptCruise = Kts100(3)

            ElseIf GrossWeight > 28 And GrossWeight < 32 Then
                GrossWeightSlope = ((GrossWeight - 28) / 4)
                ' For example, 30,000 lb gives 37200 - 2700 * 0.5 = 35850, and the final rounding
                ' turns 358.5 into 358, so the result is 35800 ft.
                OptCruise = Kts100(3) - ((Kts100(3) - Kts100(4)) * GrossWeightSlope)

            ElseIf GrossWeight = 32 Then
                OptCruise = Kts100(4)

            ElseIf GrossWeight > 32 And GrossWeight < 36 Then
                GrossWeightSlope = ((GrossWeight - 32) / 4)
                OptCruise = Kts100(4) - ((Kts100(4) - Kts100(5)) * GrossWeightSlope)

            ElseIf GrossWeight = 36 Then
                OptCruise = Kts100(5)

            ElseIf GrossWeight > 36 And GrossWeight < 40 Then
                GrossWeightSlope = ((GrossWeight - 36) / 4)
                OptCruise = Kts100(5) - ((Kts100(5) - Kts100(6)) * GrossWeightSlope)

            ElseIf GrossWeight >= 40 Then
                OptCruise = Kts100(6)

            End If
        ElseIf DragIndex > 100 And DragIndex < 200 Then
            ' This band uses the same two-step blend as the 0 to 100 band, between rows 100 and
            ' 200. For example, a drag index of 150 gives 0.5.
            DragIndexSlope = ((DragIndex - 100) / 100)


            If GrossWeight = 16 Then
                ' For example, a drag index of 150 gives 48900 - 3900 * 0.5 = 46950, which the
                ' final rounding turns into 47000 ft.
                OptCruise = Kts100(0) - ((Kts100(0) - Kts200(0)) * DragIndexSlope)

            ElseIf GrossWeight > 16 And GrossWeight < 20 Then

                Kts49000 = Kts100(0) - ((Kts100(0) - Kts200(0)) * DragIndexSlope)
                Kts45000 = Kts100(1) - ((Kts100(1) - Kts200(1)) * DragIndexSlope)

                GrossWeightSlope = (GrossWeight - 16) / 4
                ' Here the two blended columns come from rows 100 and 200 instead of 0 and 100.
                ' The weight step is the same as in the first band.
                OptCruise = Kts49000 - ((Kts49000 - Kts45000) * GrossWeightSlope)

            ElseIf GrossWeight = 20 Then
                OptCruise = Kts100(1) - ((Kts100(1) - Kts200(1)) * DragIndexSlope)

            ElseIf GrossWeight > 20 And GrossWeight < 24 Then

                Kts45000 = Kts100(1) - ((Kts100(1) - Kts200(1)) * DragIndexSlope)
                Kts42000 = Kts100(2) - ((Kts100(2) - Kts200(2)) * DragIndexSlope)

                GrossWeightSlope = (GrossWeight - 20) / 4
                ' For example, a drag index of 150 at 22,000 lb gives the columns 44100 - 3600 *
                ' 0.5 = 42300 and 40500 - 3700 * 0.5 = 38650. The weight blend then gives 42300 -
                ' 3650 * 0.5 = 40475, which rounds to 40500 ft.
                OptCruise = Kts45000 - ((Kts45000 - Kts42000) * GrossWeightSlope)

            ElseIf GrossWeight = 24 Then
                OptCruise = Kts100(2) - ((Kts100(2) - Kts200(2)) * DragIndexSlope)

            ElseIf GrossWeight > 24 And GrossWeight < 28 Then

                Kts42000 = Kts100(2) - ((Kts100(2) - Kts200(2)) * DragIndexSlope)
                Kts39000 = Kts100(3) - ((Kts100(3) - Kts200(3)) * DragIndexSlope)

                GrossWeightSlope = (GrossWeight - 24) / 4
                OptCruise = Kts42000 - ((Kts42000 - Kts39000) * GrossWeightSlope)

            ElseIf GrossWeight = 28 Then
                OptCruise = Kts100(3) - ((Kts100(3) - Kts200(3)) * DragIndexSlope)

            ElseIf GrossWeight > 28 And GrossWeight < 32 Then

                Kts39000 = Kts100(3) - ((Kts100(3) - Kts200(3)) * DragIndexSlope)
                Kts36500 = Kts100(4) - ((Kts100(4) - Kts200(4)) * DragIndexSlope)

                GrossWeightSlope = (GrossWeight - 28) / 4
                OptCruise = Kts39000 - ((Kts39000 - Kts36500) * GrossWeightSlope)

            ElseIf GrossWeight = 32 Then

                OptCruise = Kts100(4) - ((Kts100(4) - Kts200(4)) * DragIndexSlope)

            ElseIf GrossWeight > 32 And GrossWeight < 36 Then

                Kts36500 = Kts100(4) - ((Kts100(4) - Kts200(4)) * DragIndexSlope)
                Kts34900 = Kts100(5) - ((Kts100(5) - Kts200(5)) * DragIndexSlope)

                GrossWeightSlope = (GrossWeight - 32) / 4
                OptCruise = Kts36500 - ((Kts36500 - Kts34900) * GrossWeightSlope)

            ElseIf GrossWeight = 36 Then
                OptCruise = Kts100(5) - ((Kts100(5) - Kts200(5)) * DragIndexSlope)

            ElseIf GrossWeight > 36 And GrossWeight < 40 Then

                Kts34900 = Kts100(5) - ((Kts100(5) - Kts200(5)) * DragIndexSlope)
                Kts32300 = Kts100(6) - ((Kts100(6) - Kts200(6)) * DragIndexSlope)

                GrossWeightSlope = (GrossWeight - 36) / 4
                OptCruise = Kts34900 - ((Kts34900 - Kts32300) * GrossWeightSlope)

            ElseIf GrossWeight >= 40 Then
                ' At or above 40 thousand, only the last entries of rows 100 and 200 are blended.
                ' A drag index of 150 gives 30000 - 4500 * 0.5 = 27750, which rounds to 27800 ft
                ' because 277.5 goes to the even 278.
                OptCruise = Kts100(6) - ((Kts100(6) - Kts200(6)) * DragIndexSlope)
            End If

        ElseIf DragIndex = 200 Then

            ' Exact row 200 uses the same column-by-column structure as the exact rows for 0 and
            ' 100.
            If GrossWeight = 16 Then

                OptCruise = Kts200(0)

            ElseIf GrossWeight > 16 And GrossWeight < 20 Then
                GrossWeightSlope = ((GrossWeight - 16) / 4)
                ' For example, 18,000 lb gives 45000 - 4500 * 0.5 = 42750, and 427.5 rounds to
                ' 428, so the result is 42800 ft.
                OptCruise = Kts200(0) - ((Kts200(0) - Kts200(1)) * GrossWeightSlope)

            ElseIf GrossWeight = 20 Then

                OptCruise = Kts200(1)

            ElseIf GrossWeight > 20 And GrossWeight < 24 Then
                GrossWeightSlope = ((GrossWeight - 20) / 4)
                OptCruise = Kts200(1) - ((Kts200(1) - Kts200(2)) * GrossWeightSlope)

            ElseIf GrossWeight = 24 Then

                OptCruise = Kts200(2)

            ElseIf GrossWeight > 24 And GrossWeight < 28 Then
                GrossWeightSlope = ((GrossWeight - 24) / 4)
                OptCruise = Kts200(2) - ((Kts200(2) - Kts200(3)) * GrossWeightSlope)

            ElseIf GrossWeight = 28 Then
                OptCruise = Kts200(3)

            ElseIf GrossWeight > 28 And GrossWeight < 32 Then
                GrossWeightSlope = ((GrossWeight - 28) / 4)
                OptCruise = Kts200(3) - ((Kts200(3) - Kts200(4)) * GrossWeightSlope)

            ElseIf GrossWeight = 32 Then
                OptCruise = Kts200(4)

            ElseIf GrossWeight > 32 And GrossWeight < 36 Then
                GrossWeightSlope = ((GrossWeight - 32) / 4)
                ' For example, 34,000 lb gives 30800 - 2800 * 0.5 = 29400 ft.
                OptCruise = Kts200(4) - ((Kts200(4) - Kts200(5)) * GrossWeightSlope)

            ElseIf GrossWeight = 36 Then
                OptCruise = Kts200(5)

            ElseIf GrossWeight > 36 And GrossWeight < 40 Then
                GrossWeightSlope = ((GrossWeight - 36) / 4)
                OptCruise = Kts200(5) - ((Kts200(5) - Kts200(6)) * GrossWeightSlope)

            ElseIf GrossWeight >= 40 Then
                OptCruise = Kts200(6)

            End If
        ElseIf DragIndex > 200 And DragIndex < 300 Then
            ' This band blends between rows 200 and 300.
            DragIndexSlope = ((DragIndex - 200) / 100)


            If GrossWeight = 16 Then
                ' For example, a drag index of 250 gives 45000 - 3000 * 0.5 = 43500 ft.
                OptCruise = Kts200(0) - ((Kts200(0) - Kts300(0)) * DragIndexSlope)

            ElseIf GrossWeight > 16 And GrossWeight < 20 Then

                Kts49000 = Kts200(0) - ((Kts200(0) - Kts300(0)) * DragIndexSlope)
                Kts45000 = Kts200(1) - ((Kts200(1) - Kts300(1)) * DragIndexSlope)

                GrossWeightSlope = (GrossWeight - 16) / 4
                OptCruise = Kts49000 - ((Kts49000 - Kts45000) * GrossWeightSlope)

            ElseIf GrossWeight = 20 Then
                OptCruise = Kts200(1) - ((Kts200(1) - Kts300(1)) * DragIndexSlope)

            ElseIf GrossWeight > 20 And GrossWeight < 24 Then

                Kts45000 = Kts200(1) - ((Kts200(1) - Kts300(1)) * DragIndexSlope)
                Kts42000 = Kts200(2) - ((Kts200(2) - Kts300(2)) * DragIndexSlope)

                GrossWeightSlope = (GrossWeight - 20) / 4
                OptCruise = Kts45000 - ((Kts45000 - Kts42000) * GrossWeightSlope)

            ElseIf GrossWeight = 24 Then
                OptCruise = Kts200(2) - ((Kts200(2) - Kts300(2)) * DragIndexSlope)

            ElseIf GrossWeight > 24 And GrossWeight < 28 Then

                Kts42000 = Kts200(2) - ((Kts200(2) - Kts300(2)) * DragIndexSlope)
                Kts39000 = Kts200(3) - ((Kts200(3) - Kts300(3)) * DragIndexSlope)

                GrossWeightSlope = (GrossWeight - 24) / 4
                ' For example, a drag index of 250 at 26,000 lb gives the columns 35850 and 32600.
                ' The weight blend then gives 35850 - 3250 * 0.5 = 34225, which rounds to 34200
                ' ft.
                OptCruise = Kts42000 - ((Kts42000 - Kts39000) * GrossWeightSlope)

            ElseIf GrossWeight = 28 Then
                OptCruise = Kts200(3) - ((Kts200(3) - Kts300(3)) * DragIndexSlope)

            ElseIf GrossWeight > 28 And GrossWeight < 32 Then

                Kts39000 = Kts200(3) - ((Kts200(3) - Kts300(3)) * DragIndexSlope)
                Kts36500 = Kts200(4) - ((Kts200(4) - Kts300(4)) * DragIndexSlope)

                GrossWeightSlope = (GrossWeight - 28) / 4
                OptCruise = Kts39000 - ((Kts39000 - Kts36500) * GrossWeightSlope)

            ElseIf GrossWeight = 32 Then

                OptCruise = Kts200(4) - ((Kts200(4) - Kts300(4)) * DragIndexSlope)

            ElseIf GrossWeight > 32 And GrossWeight < 36 Then

                Kts36500 = Kts200(4) - ((Kts200(4) - Kts300(4)) * DragIndexSlope)
                Kts34900 = Kts200(5) - ((Kts200(5) - Kts300(5)) * DragIndexSlope)

                GrossWeightSlope = (GrossWeight - 32) / 4
                OptCruise = Kts36500 - ((Kts36500 - Kts34900) * GrossWeightSlope)

            ElseIf GrossWeight = 36 Then
                OptCruise = Kts200(5) - ((Kts200(5) - Kts300(5)) * DragIndexSlope)

            ElseIf GrossWeight > 36 And GrossWeight < 40 Then

                Kts34900 = Kts200(5) - ((Kts200(5) - Kts300(5)) * DragIndexSlope)
                Kts32300 = Kts200(6) - ((Kts200(6) - Kts300(6)) * DragIndexSlope)

                GrossWeightSlope = (GrossWeight - 36) / 4
                OptCruise = Kts34900 - ((Kts34900 - Kts32300) * GrossWeightSlope)

            ElseIf GrossWeight >= 40 Then
                OptCruise = Kts200(6) - ((Kts200(6) - Kts300(6)) * DragIndexSlope)
            End If

        ElseIf DragIndex = 300 Then

            ' Exact row 300, read entry by entry from Kts300 alone.
            If GrossWeight = 16 Then

                OptCruise = Kts300(0)

            ElseIf GrossWeight > 16 And GrossWeight < 20 Then
                GrossWeightSlope = ((GrossWeight - 16) / 4)
                ' For example, 18,000 lb gives 42000 - 3500 * 0.5 = 40250, and 402.5 rounds down
                ' to the even 402, so the result is 40200 ft.
                OptCruise = Kts300(0) - ((Kts300(0) - Kts300(1)) * GrossWeightSlope)

            ElseIf GrossWeight = 20 Then

                OptCruise = Kts300(1)

            ElseIf GrossWeight > 20 And GrossWeight < 24 Then
                GrossWeightSlope = ((GrossWeight - 20) / 4)
                OptCruise = Kts300(1) - ((Kts300(1) - Kts300(2)) * GrossWeightSlope)

            ElseIf GrossWeight = 24 Then

                OptCruise = Kts300(2)

            ElseIf GrossWeight > 24 And GrossWeight < 28 Then
                GrossWeightSlope = ((GrossWeight - 24) / 4)
                OptCruise = Kts300(2) - ((Kts300(2) - Kts300(3)) * GrossWeightSlope)

            ElseIf GrossWeight = 28 Then
                OptCruise = Kts300(3)

            ElseIf GrossWeight > 28 And GrossWeight < 32 Then
                GrossWeightSlope = ((GrossWeight - 28) / 4)
                OptCruise = Kts300(3) - ((Kts300(3) - Kts300(4)) * GrossWeightSlope)

            ElseIf GrossWeight = 32 Then
                OptCruise = Kts300(4)

            ElseIf GrossWeight > 32 And GrossWeight < 36 Then
                GrossWeightSlope = ((GrossWeight - 32) / 4)
                ' For example, 34,000 lb gives 27300 - 1300 * 0.5 = 26650, which rounds to 26600
                ' ft.
                OptCruise = Kts300(4) - ((Kts300(4) - Kts300(5)) * GrossWeightSlope)

            ElseIf GrossWeight = 36 Then
                OptCruise = Kts300(5)

            ElseIf GrossWeight > 36 And GrossWeight < 40 Then
                GrossWeightSlope = ((GrossWeight - 36) / 4)
                OptCruise = Kts300(5) - ((Kts300(5) - Kts300(6)) * GrossWeightSlope)

            ElseIf GrossWeight >= 40 Then
                OptCruise = Kts300(6)

            End If
        ElseIf DragIndex > 300 And DragIndex < 400 Then
            ' This band blends between rows 300 and 400, the last chart row.
            DragIndexSlope = ((DragIndex - 300) / 100)


            If GrossWeight = 16 Then
                ' For example, a drag index of 350 gives 42000 - 2000 * 0.5 = 41000 ft.
                OptCruise = Kts300(0) - ((Kts300(0) - Kts400(0)) * DragIndexSlope)

            ElseIf GrossWeight > 16 And GrossWeight < 20 Then

                Kts49000 = Kts300(0) - ((Kts300(0) - Kts400(0)) * DragIndexSlope)
                Kts45000 = Kts300(1) - ((Kts300(1) - Kts400(1)) * DragIndexSlope)

                GrossWeightSlope = (GrossWeight - 16) / 4
                ' For example, a drag index of 350 at 18,000 lb gives the columns 41000 and 37500.
                ' The weight blend then gives 41000 - 3500 * 0.5 = 39250, which rounds to 39200
                ' ft.
                OptCruise = Kts49000 - ((Kts49000 - Kts45000) * GrossWeightSlope)

            ElseIf GrossWeight = 20 Then
                OptCruise = Kts300(1) - ((Kts300(1) - Kts400(1)) * DragIndexSlope)

            ElseIf GrossWeight > 20 And GrossWeight < 24 Then

                Kts45000 = Kts300(1) - ((Kts300(1) - Kts400(1)) * DragIndexSlope)
                Kts42000 = Kts300(2) - ((Kts300(2) - Kts400(2)) * DragIndexSlope)

                GrossWeightSlope = (GrossWeight - 20) / 4
                OptCruise = Kts45000 - ((Kts45000 - Kts42000) * GrossWeightSlope)

            ElseIf GrossWeight = 24 Then
                OptCruise = Kts300(2) - ((Kts300(2) - Kts400(2)) * DragIndexSlope)

            ElseIf GrossWeight > 24 And GrossWeight < 28 Then

                Kts42000 = Kts300(2) - ((Kts300(2) - Kts400(2)) * DragIndexSlope)
                Kts39000 = Kts300(3) - ((Kts300(3) - Kts400(3)) * DragIndexSlope)

                GrossWeightSlope = (GrossWeight - 24) / 4
                OptCruise = Kts42000 - ((Kts42000 - Kts39000) * GrossWeightSlope)

            ElseIf GrossWeight = 28 Then
                OptCruise = Kts300(3) - ((Kts300(3) - Kts400(3)) * DragIndexSlope)

            ElseIf GrossWeight > 28 And GrossWeight < 32 Then

                Kts39000 = Kts300(3) - ((Kts300(3) - Kts400(3)) * DragIndexSlope)
                Kts36500 = Kts300(4) - ((Kts300(4) - Kts400(4)) * DragIndexSlope)

                GrossWeightSlope = (GrossWeight - 28) / 4
                OptCruise = Kts39000 - ((Kts39000 - Kts36500) * GrossWeightSlope)

            ElseIf GrossWeight = 32 Then

                OptCruise = Kts300(4) - ((Kts300(4) - Kts400(4)) * DragIndexSlope)

            ElseIf GrossWeight > 32 And GrossWeight < 36 Then

                Kts36500 = Kts300(4) - ((Kts300(4) - Kts400(4)) * DragIndexSlope)
                Kts34900 = Kts300(5) - ((Kts300(5) - Kts400(5)) * DragIndexSlope)

                GrossWeightSlope = (GrossWeight - 32) / 4
                OptCruise = Kts36500 - ((Kts36500 - Kts34900) * GrossWeightSlope)

            ElseIf GrossWeight = 36 Then
                OptCruise = Kts300(5) - ((Kts300(5) - Kts400(5)) * DragIndexSlope)

            ElseIf GrossWeight > 36 And GrossWeight < 40 Then

                Kts34900 = Kts300(5) - ((Kts300(5) - Kts400(5)) * DragIndexSlope)
                Kts32300 = Kts300(6) - ((Kts300(6) - Kts400(6)) * DragIndexSlope)

                GrossWeightSlope = (GrossWeight - 36) / 4
                OptCruise = Kts34900 - ((Kts34900 - Kts32300) * GrossWeightSlope)

            ElseIf GrossWeight >= 40 Then
                ' For example, a drag index of 350 at or above 40,000 lb gives 24500 - 2500 * 0.5
                ' = 23250, which rounds to 23200 ft.
                OptCruise = Kts300(6) - ((Kts300(6) - Kts400(6)) * DragIndexSlope)
            End If

        ElseIf DragIndex = 400 Then

            ' Exact row 400 is the last branch, so a drag index above 400 falls through every
            ' test.
            If GrossWeight = 16 Then

                OptCruise = Kts400(0)

            ElseIf GrossWeight > 16 And GrossWeight < 20 Then
                GrossWeightSlope = ((GrossWeight - 16) / 4)
                OptCruise = Kts400(0) - ((Kts400(0) - Kts400(1)) * GrossWeightSlope)

            ElseIf GrossWeight = 20 Then

                OptCruise = Kts400(1)

            ElseIf GrossWeight > 20 And GrossWeight < 24 Then
                GrossWeightSlope = ((GrossWeight - 20) / 4)
                OptCruise = Kts400(1) - ((Kts400(1) - Kts400(2)) * GrossWeightSlope)

            ElseIf GrossWeight = 24 Then

                OptCruise = Kts400(2)

            ElseIf GrossWeight > 24 And GrossWeight < 28 Then
                GrossWeightSlope = ((GrossWeight - 24) / 4)
                OptCruise = Kts400(2) - ((Kts400(2) - Kts400(3)) * GrossWeightSlope)

            ElseIf GrossWeight = 28 Then
                OptCruise = Kts400(3)

            ElseIf GrossWeight > 28 And GrossWeight < 32 Then
                GrossWeightSlope = ((GrossWeight - 28) / 4)
                OptCruise = Kts400(3) - ((Kts400(3) - Kts400(4)) * GrossWeightSlope)

            ElseIf GrossWeight = 32 Then
                OptCruise = Kts400(4)

            ElseIf GrossWeight > 32 And GrossWeight < 36 Then
                GrossWeightSlope = ((GrossWeight - 32) / 4)
                ' For example, 34,000 lb gives 27400 - 2600 * 0.5 = 26100 ft.
                OptCruise = Kts400(4) - ((Kts400(4) - Kts400(5)) * GrossWeightSlope)

            ElseIf GrossWeight = 36 Then
                OptCruise = Kts400(5)

            ElseIf GrossWeight > 36 And GrossWeight < 40 Then
                GrossWeightSlope = ((GrossWeight - 36) / 4)
                OptCruise = Kts400(5) - ((Kts400(5) - Kts400(6)) * GrossWeightSlope)

            ElseIf GrossWeight >= 40 Then
                ' The heaviest point on the highest-drag row, 22000 ft, is the lowest entry in the
                ' chart. Every blend stays between two entries, so no in-range result falls below
                ' it.
                OptCruise = Kts400(6)

            End If
        End If

        ' The result is rounded to the nearest hundred feet.
        p = 100

        ' Math.Round without a mode rounds halves to even. So 46950 becomes 47000 (469.5 rounds to
        ' 470), but 46850 becomes 46800 (468.5 rounds to 468).
        OptCruise = System.Math.Round(OptCruise / p) * p
    End Function
    ''' <summary>
    ''' Returns the optimum cruise Mach, rounded to two decimals. It interpolates linearly between
    ''' 0.88, 0.85, 0.75, 0.68 and 0.64 at drag indexes 0, 100, 200, 300 and 400. Only the drag
    ''' index enters, not weight. A drag index below 0 or above 400 matches no branch and leaves the
    ''' value at its default 0.
    ''' </summary>
    Function GetOptMach(ByVal DragIndex As Integer) As Double
        ' Stays 0 when no branch matches. Every in-range result is at least 0.64 after rounding,
        ' so 0 can only come from a drag index outside 0 to 400.
        Dim dblCruiseMach As Double

        ' DragIndex is an Integer here, so the exact-row tests match reliably, and each band
        ' covers only whole numbers, such as 1 to 99.
        If DragIndex = 0 Then
            dblCruiseMach = 0.88
        ElseIf DragIndex > 0 And DragIndex < 100 Then
            ' Each band declares its own DragIndexSlope, which is allowed in separate blocks. The
            ' variable first holds the Mach lost per unit and is then overwritten with the Mach
            ' itself.
            Dim DragIndexSlope As Double
            ' Mach lost per unit of drag index in this band is (0.88 - 0.85) / 100 = 0.0003.
            DragIndexSlope = 0.88 - 0.85
            DragIndexSlope /= 100
            ' For example, a drag index of 40 gives 0.88 - 0.0003 * 40 = 0.868, which rounds to
            ' 0.87.
            DragIndexSlope = 0.88 - DragIndexSlope * (DragIndex - 0)
            dblCruiseMach = DragIndexSlope
        ElseIf DragIndex = 100 Then
            dblCruiseMach = 0.85
        ElseIf DragIndex > 100 And DragIndex < 200 Then
            Dim DragIndexSlope As Double

            ' This band loses (0.85 - 0.75) / 100 = 0.001 per unit. For example, a drag index of
            ' 120 gives 0.85 - 0.001 * 20 = 0.83.
            DragIndexSlope = 0.85 - 0.75
            DragIndexSlope /= 100

            ' At 199 this gives 0.85 - 0.001 * 99 = 0.751, which rounds to 0.75 and so meets the
            ' exact row for 200.
            DragIndexSlope = 0.85 - DragIndexSlope * (DragIndex - 100)
            dblCruiseMach = DragIndexSlope
        ElseIf DragIndex = 200 Then
            dblCruiseMach = 0.75
        ElseIf DragIndex > 200 And DragIndex < 300 Then
            Dim DragIndexSlope As Double

            ' This band loses (0.75 - 0.68) / 100 = 0.0007 per unit.
            DragIndexSlope = 0.75 - 0.68
            DragIndexSlope /= 100

            ' For example, a drag index of 210 gives 0.75 - 0.0007 * 10 = 0.743, which rounds to
            ' 0.74.
            DragIndexSlope = 0.75 - DragIndexSlope * (DragIndex - 200)
            dblCruiseMach = DragIndexSlope
        ElseIf DragIndex = 300 Then
            dblCruiseMach = 0.68
        ElseIf DragIndex > 300 And DragIndex < 400 Then
            Dim DragIndexSlope As Double

            ' This band loses (0.68 - 0.64) / 100 = 0.0004 per unit.
            DragIndexSlope = 0.68 - 0.64
            DragIndexSlope /= 100

            ' For example, 350 gives 0.68 - 0.0004 * 50 = 0.66. A drag index of 399 gives 0.6404,
            ' which rounds to the 0.64 of the last row.
            DragIndexSlope = 0.68 - DragIndexSlope * (DragIndex - 300)
            dblCruiseMach = DragIndexSlope
        ElseIf DragIndex = 400 Then
            dblCruiseMach = 0.64
        End If

        ' Two-decimal rounding also rounds halves to even. Some in-band results, such as those
        ' near 0.865, may not be exact in Double, so a value near a midpoint can round either way.
        dblCruiseMach = System.Math.Round(dblCruiseMach, 2)

        Return dblCruiseMach
    End Function
End Class
