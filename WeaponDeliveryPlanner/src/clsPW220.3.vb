Option Strict Off
Option Explicit On

Partial Public Class clsPW220

    ' Cruise Ceiling
    Public Function CruiseCeiling(ByVal GrossWeight As Integer, ByVal DragIndex As Double) As Integer
        ' Reads the cruise ceiling from a 9 by 7 chart. Rows Array0 to Array400 are drag index 0
        ' to 400 in steps of 50. Elements 0 to 6 of each row are gross weight 16 to 40 thousand in
        ' steps of 4. Between tabulated drag indexes it first interpolates along drag at the two
        ' nearest tabulated weights, then between those results along weight. CC is still 0 at the
        ' end when no branch matched: a rounded weight below 16, or a drag index below 0, above
        ' 400 or NaN.
        Dim CC As Integer
        ' Temp1 and Temp2 hold the drag-step results unrounded, so they are Double rather than
        ' Integer.
        Dim PctA, PctB, Temp1, Temp2 As Double
        ' Each array has upper bound 6, which gives seven elements, 0 to 6, one per weight column.
        ' All nine are rebuilt on every call.
        Dim Array0(6), Array50(6), Array100(6), Array150(6), Array200(6), Array250(6), Array300(6), Array350(6), Array400(6) As Integer

        ' Initialize
        CC = 0

        ' This test uses the raw pounds, before the rounding below. So 40000 still goes through
        ' the chart, while 40001 returns early even though it would round to 40.
        If GrossWeight > 40000 Then
            ' DragIndex is not looked at on this path, so a clean aircraft and a heavily loaded
            ' one over 40000 lb get the same figure. 22500 is the same value as Array400(6), the
            ' lowest cell in the chart.
            Return 22500
        End If

        ' Row for drag index 0. Element i is the ceiling at (16 + 4 * i) thousand lb, so element 0
        ' is 16000 and element 6 is 40000. Every row falls from element 0 to element 6, and every
        ' column falls from Array0 to Array400.
        Array0(0) = 54000 : Array0(1) = 49600 : Array0(2) = 46000 : Array0(3) = 43100 : Array0(4) = 40500 : Array0(5) = 38200 : Array0(6) = 35600
        ' Row for drag index 50. It sits 2000 below Array0 in most columns, but 2050 below at
        ' element 3 and 1650 below at element 6. So a drag step from 0 to 50 does not lower every
        ' weight column by the same amount.
        Array50(0) = 52000 : Array50(1) = 47600 : Array50(2) = 44000 : Array50(3) = 41050 : Array50(4) = 38500 : Array50(5) = 36200 : Array50(6) = 33950
        ' Row for drag index 100. Its drops from Array50 are 2000 in most columns, 1950 at element
        ' 3 and 1650 at element 6. These match the Array0 to Array50 drops everywhere except
        ' element 3.
        Array100(0) = 50000 : Array100(1) = 45600 : Array100(2) = 42000 : Array100(3) = 39100 : Array100(4) = 36500 : Array100(5) = 34200 : Array100(6) = 32300
        ' Row for drag index 150. Its drops from Array100 are 2000, 1900, 1950, 1900, 1900, 1950
        ' and 2050. Array200 repeats these exact drops below Array150, so the 100 to 150 and 150
        ' to 200 bands share the same slope in every column.
        Array150(0) = 48000 : Array150(1) = 43700 : Array150(2) = 40050 : Array150(3) = 37200 : Array150(4) = 34600 : Array150(5) = 32250 : Array150(6) = 30250
        ' Row for drag index 200. Its gaps between neighbouring weight columns are 4200, 3700,
        ' 2800, 2600, 2400 and 2100. The weight-only steps in the DragIndex = 200 block use these
        ' gaps.
        Array200(0) = 46000 : Array200(1) = 41800 : Array200(2) = 38100 : Array200(3) = 35300 : Array200(4) = 32700 : Array200(5) = 30300 : Array200(6) = 28200
        ' Row for drag index 250. Its drops from Array200 are 2000, 1850, 1350, 1400, 1400, 1450
        ' and 1600, smaller in the middle columns than in the rows above. Array300 repeats these
        ' same drops below Array250.
        Array250(0) = 44000 : Array250(1) = 39950 : Array250(2) = 36750 : Array250(3) = 33900 : Array250(4) = 31300 : Array250(5) = 28850 : Array250(6) = 26600
        ' Row for drag index 300. It is the lower row of the 250 to 300 band and the upper row of
        ' the 300 to 350 band. A change to any cell here therefore alters results on both sides of
        ' drag 300, as well as the exact-300 block.
        Array300(0) = 42000 : Array300(1) = 38100 : Array300(2) = 35400 : Array300(3) = 32500 : Array300(4) = 29900 : Array300(5) = 27400 : Array300(6) = 25000
        ' Row for drag index 350. Each cell is 1000, 1000, 1150, 1150, 1250, 1250 and 1250 below
        ' Array300 in turn, and Array400 lies the same amounts below this row.
        Array350(0) = 41000 : Array350(1) = 37100 : Array350(2) = 34250 : Array350(3) = 31350 : Array350(4) = 28650 : Array350(5) = 26150 : Array350(6) = 23750
        ' Array400 is the last row, so a drag index above 400 has no row to move toward and
        ' returns 0. Its element 6 is the 22500 returned early for weights over 40000.
        Array400(0) = 40000 : Array400(1) = 36100 : Array400(2) = 33100 : Array400(3) = 30200 : Array400(4) = 27400 : Array400(5) = 24900 : Array400(6) = 22500

        ' The `/` gives a Double, and CInt rounds it half to even, so the weight becomes whole
        ' thousands before any lookup. For example, 17500 gives 18, 16500 gives 16, 15500 gives 16
        ' and 14500 gives 14. Every later test sees only this rounded value, so the "between"
        ' branches only ever get values like 17, 18 and 19, and PctA is always 0.25, 0.5 or 0.75.
        ' GrossWeight is ByVal, so the caller's value is not changed.
        GrossWeight = CInt(GrossWeight / 1000)

        ' The drag index is matched by exact equality at 0, 50, ..., 400 and by open ranges
        ' between them, so each value from 0 to 400 falls in exactly one branch. A negative value,
        ' a value over 400, or NaN fails every comparison and falls through with CC at 0.
        ' DragIndex is a Double, so a value computed as 49.9999 takes the interpolating branch
        ' below 50. There PctB is nearly 1, which gives essentially the Array50 result.
        If DragIndex = 0 Then
            ' Inner chain over the rounded weight, 16 through 40. A rounded weight below 16
            ' matches nothing and leaves CC at 0. At a tabulated weight the cell is read directly,
            ' with no interpolation.
            If GrossWeight = 16 Then
                ' Raw weights from 15500 through 16500 all round to 16 under half-to-even, so they
                ' read this cell, 54000. A raw 15499 rounds to 15, matches no branch and returns
                ' 0.
                CC = Array0(0)
            ElseIf GrossWeight > 16 And GrossWeight < 20 Then
                ' PctA is how far the rounded weight lies through the 4 thousand lb step between
                ' two columns. The Integer numerator divided with `/` yields a Double, so 18 gives
                ' 0.5 rather than 0.
                PctA = (GrossWeight - 16) / 4
                ' The form a - (a - b) * t moves from a toward b by the fraction t, so it gives a
                ' when t is 0 and b when t is 1. For example, 18000 lb at drag 0 gives 54000 -
                ' (54000 - 49600) * 0.5 = 51800.
                CC = CInt(Array0(0) - ((Array0(0) - Array0(1)) * PctA))
            ElseIf GrossWeight = 20 Then
                ' Both 19.5 and 20.5 round to the even 20, so raw weights from 19500 through 20500
                ' read this single cell, 49600.
                CC = Array0(1)
            ElseIf GrossWeight > 20 And GrossWeight < 24 Then
                ' Only rounded 21, 22 and 23 reach here, from raw 20501 through 23499. They give
                ' PctA of 0.25, 0.5 and 0.75.
                PctA = (GrossWeight - 20) / 4
                ' Columns 1 and 2 of Array0 differ by 3600. So 22000 lb gives 49600 - 3600 * 0.5 =
                ' 47800, and 21000 lb gives 49600 - 900 = 48700.
                CC = CInt(Array0(1) - ((Array0(1) - Array0(2)) * PctA))
            ElseIf GrossWeight = 24 Then
                ' Raw weights from 23500 through 24500 round to 24 and read 46000 with no
                ' arithmetic.
                CC = Array0(2)
            ElseIf GrossWeight > 24 And GrossWeight < 28 Then
                ' Rounded 25, 26 and 27 come from raw 24501 through 27499; 27500 already rounds to
                ' 28.
                PctA = (GrossWeight - 24) / 4
                ' The gap here is 2900. So 26000 lb gives 44550, and 25000 lb gives 46000 - 725 =
                ' 45275. Every quarter of a drag-0 gap is a whole number, so CInt never meets a .5
                ' in this block.
                CC = CInt(Array0(2) - ((Array0(2) - Array0(3)) * PctA))
            ElseIf GrossWeight = 28 Then
                ' Raw weights from 27500 through 28500 round to 28 and read 43100.
                CC = Array0(3)
            ElseIf GrossWeight > 28 And GrossWeight < 32 Then
                PctA = (GrossWeight - 28) / 4
                ' With a gap of 2600, 29000 lb gives 43100 - 2600 * 0.25 = 42450, and 31000 lb
                ' gives 43100 - 1950 = 41150.
                CC = CInt(Array0(3) - ((Array0(3) - Array0(4)) * PctA))
            ElseIf GrossWeight = 32 Then
                ' Raw weights from 31500 through 32500 read 40500.
                CC = Array0(4)
            ElseIf GrossWeight > 32 And GrossWeight < 36 Then
                PctA = (GrossWeight - 32) / 4
                ' With a gap of 2300, 35000 lb gives 40500 - 2300 * 0.75 = 38775, and 33000 lb
                ' gives 39925.
                CC = CInt(Array0(4) - ((Array0(4) - Array0(5)) * PctA))
            ElseIf GrossWeight = 36 Then
                ' Raw weights from 35500 through 36500 read 38200.
                CC = Array0(5)
            ElseIf GrossWeight > 36 And GrossWeight < 40 Then
                PctA = (GrossWeight - 36) / 4
                ' With a gap of 2600, 39000 lb gives 38200 - 2600 * 0.75 = 36250. A raw 39499
                ' still lands here, while 39500 rounds to 40 and reads the next cell.
                CC = CInt(Array0(5) - ((Array0(5) - Array0(6)) * PctA))
            ElseIf GrossWeight = 40 Then
                ' The heaviest column. Any raw weight from 39500 to 40000 rounds to 40 and lands
                ' here.
                CC = Array0(6)
            End If
        ElseIf DragIndex > 0 And DragIndex < 50 Then
            ' PctB is how far the drag index lies through the 50-unit step between two rows; 25
            ' gives 0.5. The "- 0" keeps the same form as the later bands.
            PctB = (DragIndex - 0) / 50
            ' DragIndex is strictly between 0 and 50 in this block, so PctB is strictly between 0
            ' and 1. Neither row is read unchanged here.
            If GrossWeight = 16 Then
                ' At a tabulated weight only the drag step is needed. For example, drag 25 at
                ' 16000 lb gives 54000 - (54000 - 52000) * 0.5 = 53000.
                CC = CInt(Array0(0) - ((Array0(0) - Array50(0)) * PctB))
            ElseIf GrossWeight > 16 And GrossWeight < 20 Then
                ' Drag step first. Temp1 and Temp2 are the ceilings at this drag index for the
                ' lower and upper bracketing weights. They stay Double so that rounding happens
                ' only once, in the CInt on the final value.
                Temp1 = Array0(0) - ((Array0(0) - Array50(0)) * PctB)
                ' Temp2 uses the next heavier column, index 1. For drag 25 at 18000 lb, Temp1 is
                ' 53000 and Temp2 is 49600 - 2000 * 0.5 = 48600.
                Temp2 = Array0(1) - ((Array0(1) - Array50(1)) * PctB)
                ' Continuing that example, PctA is 0.5, and the next line gives 53000 - 4400 * 0.5
                ' = 50800.
                PctA = (GrossWeight - 16) / 4
                ' Weight step second, between Temp1 and Temp2. Doing weight first and drag second
                ' would give the same value up to floating-point rounding. A final value ending in
                ' exactly .5 is rounded by CInt to the even integer.
                CC = CInt(Temp1 - ((Temp1 - Temp2) * PctA))
            ElseIf GrossWeight = 20 Then
                ' Drag 10 at 20000 lb gives a PctB of 0.2 and a result of 49600 - 2000 * 0.2 =
                ' 49200. Any tiny floating-point error in 0.2 disappears in the CInt.
                CC = CInt(Array0(1) - ((Array0(1) - Array50(1)) * PctB))
            ElseIf GrossWeight > 20 And GrossWeight < 24 Then
                Temp1 = Array0(1) - ((Array0(1) - Array50(1)) * PctB)
                Temp2 = Array0(2) - ((Array0(2) - Array50(2)) * PctB)
                PctA = (GrossWeight - 20) / 4
                CC = CInt(Temp1 - ((Temp1 - Temp2) * PctA))
            ElseIf GrossWeight = 24 Then
                ' Drag 40 at 24000 lb gives a PctB of 0.8 and a result of 46000 - 2000 * 0.8 =
                ' 44400.
                CC = CInt(Array0(2) - ((Array0(2) - Array50(2)) * PctB))
            ElseIf GrossWeight > 24 And GrossWeight < 28 Then
                Temp1 = Array0(2) - ((Array0(2) - Array50(2)) * PctB)
                Temp2 = Array0(3) - ((Array0(3) - Array50(3)) * PctB)
                PctA = (GrossWeight - 24) / 4
                CC = CInt(Temp1 - ((Temp1 - Temp2) * PctA))
            ElseIf GrossWeight = 28 Then
                ' Array0 and Array50 differ by 2050 in this column, so drag 25 at 28000 lb gives
                ' 43100 - 1025 = 42075.
                CC = CInt(Array0(3) - ((Array0(3) - Array50(3)) * PctB))
            ElseIf GrossWeight > 28 And GrossWeight < 32 Then
                Temp1 = Array0(3) - ((Array0(3) - Array50(3)) * PctB)
                Temp2 = Array0(4) - ((Array0(4) - Array50(4)) * PctB)
                PctA = (GrossWeight - 28) / 4
                CC = CInt(Temp1 - ((Temp1 - Temp2) * PctA))
            ElseIf GrossWeight = 32 Then
                ' Drag 25 at 32000 lb gives 40500 - 2000 * 0.5 = 39500.
                CC = CInt(Array0(4) - ((Array0(4) - Array50(4)) * PctB))
            ElseIf GrossWeight > 32 And GrossWeight < 36 Then
                Temp1 = Array0(4) - ((Array0(4) - Array50(4)) * PctB)
                Temp2 = Array0(5) - ((Array0(5) - Array50(5)) * PctB)
                PctA = (GrossWeight - 32) / 4
                CC = CInt(Temp1 - ((Temp1 - Temp2) * PctA))
            ElseIf GrossWeight = 36 Then
                ' Drag 25 at 36000 lb gives 38200 - 1000 = 37200.
                CC = CInt(Array0(5) - ((Array0(5) - Array50(5)) * PctB))
            ElseIf GrossWeight > 36 And GrossWeight < 40 Then
                Temp1 = Array0(5) - ((Array0(5) - Array50(5)) * PctB)
                ' In the 40000 lb column the two rows differ by only 1650, so Temp2 is 35600 -
                ' 1650 * PctB.
                Temp2 = Array0(6) - ((Array0(6) - Array50(6)) * PctB)
                PctA = (GrossWeight - 36) / 4
                ' For drag 25 at 38000 lb, Temp1 = 37200 and Temp2 = 34775. The result is 37200 -
                ' 2425 * 0.5 = 35987.5, which CInt rounds to the even 35988.
                CC = CInt(Temp1 - ((Temp1 - Temp2) * PctA))
            ElseIf GrossWeight = 40 Then
                ' There is no heavier column to interpolate toward, so only the drag step is done.
                CC = CInt(Array0(6) - ((Array0(6) - Array50(6)) * PctB))
            End If
        ElseIf DragIndex = 50 Then
            ' At drag index exactly 50 only the weight step is done, reading Array50 directly. The
            ' blocks for exactly 100 through 400 follow the same pattern, each on its own row.
            If GrossWeight = 16 Then
                ' At drag 50 and a rounded weight of 16 the cell 52000 is returned as is.
                CC = Array50(0)
            ElseIf GrossWeight > 16 And GrossWeight < 20 Then
                PctA = (GrossWeight - 16) / 4
                ' Array50 columns 0 and 1 differ by 4400, so 17000 lb gives 52000 - 1100 = 50900.
                CC = CInt(Array50(0) - ((Array50(0) - Array50(1)) * PctA))
            ElseIf GrossWeight = 20 Then
                CC = Array50(1)
            ElseIf GrossWeight > 20 And GrossWeight < 24 Then
                PctA = (GrossWeight - 20) / 4
                ' With a gap of 3600, 23000 lb gives 47600 - 2700 = 44900.
                CC = CInt(Array50(1) - ((Array50(1) - Array50(2)) * PctA))
            ElseIf GrossWeight = 24 Then
                CC = Array50(2)
            ElseIf GrossWeight > 24 And GrossWeight < 28 Then
                PctA = (GrossWeight - 24) / 4
                ' The Array50 gap here is 2950, whose quarter is not whole. So 25000 lb gives
                ' 43262.5, which CInt rounds to the even 43262, and 27000 lb gives 41787.5,
                ' rounded to 41788.
                CC = CInt(Array50(2) - ((Array50(2) - Array50(3)) * PctA))
            ElseIf GrossWeight = 28 Then
                CC = Array50(3)
            ElseIf GrossWeight > 28 And GrossWeight < 32 Then
                PctA = (GrossWeight - 28) / 4
                ' 29000 lb gives 41050 - 2550 * 0.25 = 40412.5, which CInt rounds to the even
                ' 40412.
                CC = CInt(Array50(3) - ((Array50(3) - Array50(4)) * PctA))
            ElseIf GrossWeight = 32 Then
                CC = Array50(4)
            ElseIf GrossWeight > 32 And GrossWeight < 36 Then
                PctA = (GrossWeight - 32) / 4
                CC = CInt(Array50(4) - ((Array50(4) - Array50(5)) * PctA))
            ElseIf GrossWeight = 36 Then
                CC = Array50(5)
            ElseIf GrossWeight > 36 And GrossWeight < 40 Then
                PctA = (GrossWeight - 36) / 4
                ' 38000 lb gives 36200 - 2250 * 0.5 = 35075.
                CC = CInt(Array50(5) - ((Array50(5) - Array50(6)) * PctA))
            ElseIf GrossWeight = 40 Then
                CC = Array50(6)
            End If
        ElseIf DragIndex > 50 And DragIndex < 100 Then
            ' Band 50 to 100 interpolates from Array50 toward Array100; PctB is 0 at 50 and
            ' approaches 1 near 100. Each later band repeats this with the next pair of rows. Each
            ' row is used as the upper row of one band and the lower row of the next.
            PctB = (DragIndex - 50) / 50
            If GrossWeight = 16 Then
                ' Drag 60 at 16000 lb gives a PctB of 0.2 and a result of 52000 - 2000 * 0.2 =
                ' 51600.
                CC = CInt(Array50(0) - ((Array50(0) - Array100(0)) * PctB))
            ElseIf GrossWeight > 16 And GrossWeight < 20 Then
                Temp1 = Array50(0) - ((Array50(0) - Array100(0)) * PctB)
                Temp2 = Array50(1) - ((Array50(1) - Array100(1)) * PctB)
                PctA = (GrossWeight - 16) / 4
                CC = CInt(Temp1 - ((Temp1 - Temp2) * PctA))
            ElseIf GrossWeight = 20 Then
                ' Drag 75 at 20000 lb gives 47600 - 2000 * 0.5 = 46600.
                CC = CInt(Array50(1) - ((Array50(1) - Array100(1)) * PctB))
            ElseIf GrossWeight > 20 And GrossWeight < 24 Then
                Temp1 = Array50(1) - ((Array50(1) - Array100(1)) * PctB)
                Temp2 = Array50(2) - ((Array50(2) - Array100(2)) * PctB)
                PctA = (GrossWeight - 20) / 4
                CC = CInt(Temp1 - ((Temp1 - Temp2) * PctA))
            ElseIf GrossWeight = 24 Then
                ' Drag 90 at 24000 lb gives a PctB of 0.8 and a result of 44000 - 1600 = 42400.
                CC = CInt(Array50(2) - ((Array50(2) - Array100(2)) * PctB))
            ElseIf GrossWeight > 24 And GrossWeight < 28 Then
                ' Worked example at 26000 lb and drag index 75: PctB is 0.5, Temp1 = 44000 - 2000
                ' * 0.5 = 43000, Temp2 = 41050 - 1950 * 0.5 = 40075, PctA = (26 - 24) / 4 = 0.5.
                ' Then CC = 43000 - 2925 * 0.5 = 41537.5, which CInt rounds half to even to 41538.
                Temp1 = Array50(2) - ((Array50(2) - Array100(2)) * PctB)
                Temp2 = Array50(3) - ((Array50(3) - Array100(3)) * PctB)
                PctA = (GrossWeight - 24) / 4
                CC = CInt(Temp1 - ((Temp1 - Temp2) * PctA))
            ElseIf GrossWeight = 28 Then
                ' Drag 75 at 28000 lb gives 41050 - 1950 * 0.5 = 40075. This is the same figure as
                ' Temp2 in the worked example above, since both are the 28000 lb column at drag
                ' 75.
                CC = CInt(Array50(3) - ((Array50(3) - Array100(3)) * PctB))
            ElseIf GrossWeight > 28 And GrossWeight < 32 Then
                Temp1 = Array50(3) - ((Array50(3) - Array100(3)) * PctB)
                Temp2 = Array50(4) - ((Array50(4) - Array100(4)) * PctB)
                PctA = (GrossWeight - 28) / 4
                CC = CInt(Temp1 - ((Temp1 - Temp2) * PctA))
            ElseIf GrossWeight = 32 Then
                ' The drop in this column is 2000, so drag 75 at 32000 lb gives 37500.
                CC = CInt(Array50(4) - ((Array50(4) - Array100(4)) * PctB))
            ElseIf GrossWeight > 32 And GrossWeight < 36 Then
                Temp1 = Array50(4) - ((Array50(4) - Array100(4)) * PctB)
                Temp2 = Array50(5) - ((Array50(5) - Array100(5)) * PctB)
                PctA = (GrossWeight - 32) / 4
                CC = CInt(Temp1 - ((Temp1 - Temp2) * PctA))
            ElseIf GrossWeight = 36 Then
                CC = CInt(Array50(5) - ((Array50(5) - Array100(5)) * PctB))
            ElseIf GrossWeight > 36 And GrossWeight < 40 Then
                Temp1 = Array50(5) - ((Array50(5) - Array100(5)) * PctB)
                Temp2 = Array50(6) - ((Array50(6) - Array100(6)) * PctB)
                PctA = (GrossWeight - 36) / 4
                CC = CInt(Temp1 - ((Temp1 - Temp2) * PctA))
            ElseIf GrossWeight = 40 Then
                ' Drag 75 at 40000 lb gives 33950 - 1650 * 0.5 = 33125.
                CC = CInt(Array50(6) - ((Array50(6) - Array100(6)) * PctB))
            End If
        ElseIf DragIndex = 100 Then
            If GrossWeight = 16 Then
                ' At drag 100 and 16000 lb the cell 50000 is read directly.
                CC = Array100(0)
            ElseIf GrossWeight > 16 And GrossWeight < 20 Then
                PctA = (GrossWeight - 16) / 4
                CC = CInt(Array100(0) - ((Array100(0) - Array100(1)) * PctA))
            ElseIf GrossWeight = 20 Then
                CC = Array100(1)
            ElseIf GrossWeight > 20 And GrossWeight < 24 Then
                PctA = (GrossWeight - 20) / 4
                CC = CInt(Array100(1) - ((Array100(1) - Array100(2)) * PctA))
            ElseIf GrossWeight = 24 Then
                CC = Array100(2)
            ElseIf GrossWeight > 24 And GrossWeight < 28 Then
                PctA = (GrossWeight - 24) / 4
                ' 25000 lb at drag 100 gives 42000 - 2900 * 0.25 = 41275.
                CC = CInt(Array100(2) - ((Array100(2) - Array100(3)) * PctA))
            ElseIf GrossWeight = 28 Then
                CC = Array100(3)
            ElseIf GrossWeight > 28 And GrossWeight < 32 Then
                PctA = (GrossWeight - 28) / 4
                CC = CInt(Array100(3) - ((Array100(3) - Array100(4)) * PctA))
            ElseIf GrossWeight = 32 Then
                CC = Array100(4)
            ElseIf GrossWeight > 32 And GrossWeight < 36 Then
                PctA = (GrossWeight - 32) / 4
                CC = CInt(Array100(4) - ((Array100(4) - Array100(5)) * PctA))
            ElseIf GrossWeight = 36 Then
                CC = Array100(5)
            ElseIf GrossWeight > 36 And GrossWeight < 40 Then
                PctA = (GrossWeight - 36) / 4
                ' The last gap along Array100 is 1900, against 2600 on Array0. So 38000 lb gives
                ' 34200 - 950 = 33250, and 39000 lb gives 32775.
                CC = CInt(Array100(5) - ((Array100(5) - Array100(6)) * PctA))
            ElseIf GrossWeight = 40 Then
                CC = Array100(6)
            End If
        ElseIf DragIndex > 100 And DragIndex < 150 Then
            ' Drag 125 gives a PctB of 0.5, and drag 112.5 gives 0.25.
            PctB = (DragIndex - 100) / 50
            If GrossWeight = 16 Then
                ' Drag 125 at 16000 lb gives 50000 - 1000 = 49000.
                CC = CInt(Array100(0) - ((Array100(0) - Array150(0)) * PctB))
            ElseIf GrossWeight > 16 And GrossWeight < 20 Then
                Temp1 = Array100(0) - ((Array100(0) - Array150(0)) * PctB)
                Temp2 = Array100(1) - ((Array100(1) - Array150(1)) * PctB)
                PctA = (GrossWeight - 16) / 4
                CC = CInt(Temp1 - ((Temp1 - Temp2) * PctA))
            ElseIf GrossWeight = 20 Then
                ' Drag 125 at 20000 lb gives 45600 - 1900 * 0.5 = 44650.
                CC = CInt(Array100(1) - ((Array100(1) - Array150(1)) * PctB))
            ElseIf GrossWeight > 20 And GrossWeight < 24 Then
                Temp1 = Array100(1) - ((Array100(1) - Array150(1)) * PctB)
                Temp2 = Array100(2) - ((Array100(2) - Array150(2)) * PctB)
                PctA = (GrossWeight - 20) / 4
                ' For 22000 lb at drag 125, Temp1 is 44650 and Temp2 is 42000 - 975 = 41025. The
                ' result is 44650 - 3625 * 0.5 = 42837.5, which CInt rounds to the even 42838.
                CC = CInt(Temp1 - ((Temp1 - Temp2) * PctA))
            ElseIf GrossWeight = 24 Then
                CC = CInt(Array100(2) - ((Array100(2) - Array150(2)) * PctB))
            ElseIf GrossWeight > 24 And GrossWeight < 28 Then
                Temp1 = Array100(2) - ((Array100(2) - Array150(2)) * PctB)
                Temp2 = Array100(3) - ((Array100(3) - Array150(3)) * PctB)
                PctA = (GrossWeight - 24) / 4
                CC = CInt(Temp1 - ((Temp1 - Temp2) * PctA))
            ElseIf GrossWeight = 28 Then
                ' Drag 125 at 28000 lb gives 39100 - 950 = 38150.
                CC = CInt(Array100(3) - ((Array100(3) - Array150(3)) * PctB))
            ElseIf GrossWeight > 28 And GrossWeight < 32 Then
                Temp1 = Array100(3) - ((Array100(3) - Array150(3)) * PctB)
                Temp2 = Array100(4) - ((Array100(4) - Array150(4)) * PctB)
                PctA = (GrossWeight - 28) / 4
                CC = CInt(Temp1 - ((Temp1 - Temp2) * PctA))
            ElseIf GrossWeight = 32 Then
                CC = CInt(Array100(4) - ((Array100(4) - Array150(4)) * PctB))
            ElseIf GrossWeight > 32 And GrossWeight < 36 Then
                Temp1 = Array100(4) - ((Array100(4) - Array150(4)) * PctB)
                Temp2 = Array100(5) - ((Array100(5) - Array150(5)) * PctB)
                PctA = (GrossWeight - 32) / 4
                CC = CInt(Temp1 - ((Temp1 - Temp2) * PctA))
            ElseIf GrossWeight = 36 Then
                CC = CInt(Array100(5) - ((Array100(5) - Array150(5)) * PctB))
            ElseIf GrossWeight > 36 And GrossWeight < 40 Then
                Temp1 = Array100(5) - ((Array100(5) - Array150(5)) * PctB)
                Temp2 = Array100(6) - ((Array100(6) - Array150(6)) * PctB)
                PctA = (GrossWeight - 36) / 4
                CC = CInt(Temp1 - ((Temp1 - Temp2) * PctA))
            ElseIf GrossWeight = 40 Then
                ' The drop in this column grows to 2050, so drag 125 at 40000 lb gives 32300 -
                ' 1025 = 31275.
                CC = CInt(Array100(6) - ((Array100(6) - Array150(6)) * PctB))
            End If
        ElseIf DragIndex = 150 Then
            If GrossWeight = 16 Then
                CC = Array150(0)
            ElseIf GrossWeight > 16 And GrossWeight < 20 Then
                PctA = (GrossWeight - 16) / 4
                ' Array150 columns 0 and 1 differ by 4300, so 17000 lb gives 48000 - 1075 = 46925.
                CC = CInt(Array150(0) - ((Array150(0) - Array150(1)) * PctA))
            ElseIf GrossWeight = 20 Then
                CC = Array150(1)
            ElseIf GrossWeight > 20 And GrossWeight < 24 Then
                PctA = (GrossWeight - 20) / 4
                ' With a gap of 3650, 21000 lb gives 43700 - 912.5 = 42787.5, which CInt rounds to
                ' the even 42788.
                CC = CInt(Array150(1) - ((Array150(1) - Array150(2)) * PctA))
            ElseIf GrossWeight = 24 Then
                CC = Array150(2)
            ElseIf GrossWeight > 24 And GrossWeight < 28 Then
                PctA = (GrossWeight - 24) / 4
                ' With a gap of 2850, 26000 lb gives 40050 - 1425 = 38625.
                CC = CInt(Array150(2) - ((Array150(2) - Array150(3)) * PctA))
            ElseIf GrossWeight = 28 Then
                CC = Array150(3)
            ElseIf GrossWeight > 28 And GrossWeight < 32 Then
                PctA = (GrossWeight - 28) / 4
                CC = CInt(Array150(3) - ((Array150(3) - Array150(4)) * PctA))
            ElseIf GrossWeight = 32 Then
                CC = Array150(4)
            ElseIf GrossWeight > 32 And GrossWeight < 36 Then
                PctA = (GrossWeight - 32) / 4
                CC = CInt(Array150(4) - ((Array150(4) - Array150(5)) * PctA))
            ElseIf GrossWeight = 36 Then
                CC = Array150(5)
            ElseIf GrossWeight > 36 And GrossWeight < 40 Then
                PctA = (GrossWeight - 36) / 4
                ' With a gap of 2000, 38000 lb gives 32250 - 1000 = 31250.
                CC = CInt(Array150(5) - ((Array150(5) - Array150(6)) * PctA))
            ElseIf GrossWeight = 40 Then
                CC = Array150(6)
            End If
        ElseIf DragIndex > 150 And DragIndex < 200 Then
            PctB = (DragIndex - 150) / 50
            If GrossWeight = 16 Then
                ' Drag 175 at 16000 lb gives 48000 - 1000 = 47000.
                CC = CInt(Array150(0) - ((Array150(0) - Array200(0)) * PctB))
            ElseIf GrossWeight > 16 And GrossWeight < 20 Then
                Temp1 = Array150(0) - ((Array150(0) - Array200(0)) * PctB)
                Temp2 = Array150(1) - ((Array150(1) - Array200(1)) * PctB)
                PctA = (GrossWeight - 16) / 4
                ' For 18000 lb at drag 175, Temp1 is 47000 and Temp2 is 43700 - 950 = 42750. The
                ' result is 47000 - 4250 * 0.5 = 44875.
                CC = CInt(Temp1 - ((Temp1 - Temp2) * PctA))
            ElseIf GrossWeight = 20 Then
                CC = CInt(Array150(1) - ((Array150(1) - Array200(1)) * PctB))
            ElseIf GrossWeight > 20 And GrossWeight < 24 Then
                Temp1 = Array150(1) - ((Array150(1) - Array200(1)) * PctB)
                Temp2 = Array150(2) - ((Array150(2) - Array200(2)) * PctB)
                PctA = (GrossWeight - 20) / 4
                CC = CInt(Temp1 - ((Temp1 - Temp2) * PctA))
            ElseIf GrossWeight = 24 Then
                CC = CInt(Array150(2) - ((Array150(2) - Array200(2)) * PctB))
            ElseIf GrossWeight > 24 And GrossWeight < 28 Then
                Temp1 = Array150(2) - ((Array150(2) - Array200(2)) * PctB)
                Temp2 = Array150(3) - ((Array150(3) - Array200(3)) * PctB)
                PctA = (GrossWeight - 24) / 4
                CC = CInt(Temp1 - ((Temp1 - Temp2) * PctA))
            ElseIf GrossWeight = 28 Then
                CC = CInt(Array150(3) - ((Array150(3) - Array200(3)) * PctB))
            ElseIf GrossWeight > 28 And GrossWeight < 32 Then
                Temp1 = Array150(3) - ((Array150(3) - Array200(3)) * PctB)
                Temp2 = Array150(4) - ((Array150(4) - Array200(4)) * PctB)
                PctA = (GrossWeight - 28) / 4
                CC = CInt(Temp1 - ((Temp1 - Temp2) * PctA))
            ElseIf GrossWeight = 32 Then
                CC = CInt(Array150(4) - ((Array150(4) - Array200(4)) * PctB))
            ElseIf GrossWeight > 32 And GrossWeight < 36 Then
                Temp1 = Array150(4) - ((Array150(4) - Array200(4)) * PctB)
                Temp2 = Array150(5) - ((Array150(5) - Array200(5)) * PctB)
                PctA = (GrossWeight - 32) / 4
                CC = CInt(Temp1 - ((Temp1 - Temp2) * PctA))
            ElseIf GrossWeight = 36 Then
                CC = CInt(Array150(5) - ((Array150(5) - Array200(5)) * PctB))
            ElseIf GrossWeight > 36 And GrossWeight < 40 Then
                Temp1 = Array150(5) - ((Array150(5) - Array200(5)) * PctB)
                Temp2 = Array150(6) - ((Array150(6) - Array200(6)) * PctB)
                PctA = (GrossWeight - 36) / 4
                CC = CInt(Temp1 - ((Temp1 - Temp2) * PctA))
            ElseIf GrossWeight = 40 Then
                ' Drag 175 at 40000 lb gives 30250 - 2050 * 0.5 = 29225.
                CC = CInt(Array150(6) - ((Array150(6) - Array200(6)) * PctB))
            End If
        ElseIf DragIndex = 200 Then
            If GrossWeight = 16 Then
                CC = Array200(0)
            ElseIf GrossWeight > 16 And GrossWeight < 20 Then
                PctA = (GrossWeight - 16) / 4
                ' With a gap of 4200, 19000 lb at drag 200 gives 46000 - 4200 * 0.75 = 42850.
                CC = CInt(Array200(0) - ((Array200(0) - Array200(1)) * PctA))
            ElseIf GrossWeight = 20 Then
                CC = Array200(1)
            ElseIf GrossWeight > 20 And GrossWeight < 24 Then
                PctA = (GrossWeight - 20) / 4
                CC = CInt(Array200(1) - ((Array200(1) - Array200(2)) * PctA))
            ElseIf GrossWeight = 24 Then
                CC = Array200(2)
            ElseIf GrossWeight > 24 And GrossWeight < 28 Then
                PctA = (GrossWeight - 24) / 4
                CC = CInt(Array200(2) - ((Array200(2) - Array200(3)) * PctA))
            ElseIf GrossWeight = 28 Then
                CC = Array200(3)
            ElseIf GrossWeight > 28 And GrossWeight < 32 Then
                PctA = (GrossWeight - 28) / 4
                ' With a gap of 2600, 30000 lb at drag 200 gives 35300 - 1300 = 34000.
                CC = CInt(Array200(3) - ((Array200(3) - Array200(4)) * PctA))
            ElseIf GrossWeight = 32 Then
                CC = Array200(4)
            ElseIf GrossWeight > 32 And GrossWeight < 36 Then
                PctA = (GrossWeight - 32) / 4
                CC = CInt(Array200(4) - ((Array200(4) - Array200(5)) * PctA))
            ElseIf GrossWeight = 36 Then
                CC = Array200(5)
            ElseIf GrossWeight > 36 And GrossWeight < 40 Then
                PctA = (GrossWeight - 36) / 4
                CC = CInt(Array200(5) - ((Array200(5) - Array200(6)) * PctA))
            ElseIf GrossWeight = 40 Then
                ' At drag 200 and the heaviest column the cell 28200 is read directly.
                CC = Array200(6)
            End If
        ElseIf DragIndex > 200 And DragIndex < 250 Then
            PctB = (DragIndex - 200) / 50
            If GrossWeight = 16 Then
                ' Drag 225 at 16000 lb gives 46000 - 1000 = 45000.
                CC = CInt(Array200(0) - ((Array200(0) - Array250(0)) * PctB))
            ElseIf GrossWeight > 16 And GrossWeight < 20 Then
                Temp1 = Array200(0) - ((Array200(0) - Array250(0)) * PctB)
                Temp2 = Array200(1) - ((Array200(1) - Array250(1)) * PctB)
                PctA = (GrossWeight - 16) / 4
                CC = CInt(Temp1 - ((Temp1 - Temp2) * PctA))
            ElseIf GrossWeight = 20 Then
                CC = CInt(Array200(1) - ((Array200(1) - Array250(1)) * PctB))
            ElseIf GrossWeight > 20 And GrossWeight < 24 Then
                Temp1 = Array200(1) - ((Array200(1) - Array250(1)) * PctB)
                Temp2 = Array200(2) - ((Array200(2) - Array250(2)) * PctB)
                PctA = (GrossWeight - 20) / 4
                CC = CInt(Temp1 - ((Temp1 - Temp2) * PctA))
            ElseIf GrossWeight = 24 Then
                ' The drop here is only 1350, so drag 225 at 24000 lb gives 38100 - 675 = 37425.
                CC = CInt(Array200(2) - ((Array200(2) - Array250(2)) * PctB))
            ElseIf GrossWeight > 24 And GrossWeight < 28 Then
                Temp1 = Array200(2) - ((Array200(2) - Array250(2)) * PctB)
                Temp2 = Array200(3) - ((Array200(3) - Array250(3)) * PctB)
                PctA = (GrossWeight - 24) / 4
                ' For 26000 lb at drag 225, Temp1 is 37425 and Temp2 is 35300 - 700 = 34600. The
                ' result is 37425 - 2825 * 0.5 = 36012.5, which CInt rounds to the even 36012.
                CC = CInt(Temp1 - ((Temp1 - Temp2) * PctA))
            ElseIf GrossWeight = 28 Then
                CC = CInt(Array200(3) - ((Array200(3) - Array250(3)) * PctB))
            ElseIf GrossWeight > 28 And GrossWeight < 32 Then
                Temp1 = Array200(3) - ((Array200(3) - Array250(3)) * PctB)
                Temp2 = Array200(4) - ((Array200(4) - Array250(4)) * PctB)
                PctA = (GrossWeight - 28) / 4
                CC = CInt(Temp1 - ((Temp1 - Temp2) * PctA))
            ElseIf GrossWeight = 32 Then
                CC = CInt(Array200(4) - ((Array200(4) - Array250(4)) * PctB))
            ElseIf GrossWeight > 32 And GrossWeight < 36 Then
                Temp1 = Array200(4) - ((Array200(4) - Array250(4)) * PctB)
                Temp2 = Array200(5) - ((Array200(5) - Array250(5)) * PctB)
                PctA = (GrossWeight - 32) / 4
                CC = CInt(Temp1 - ((Temp1 - Temp2) * PctA))
            ElseIf GrossWeight = 36 Then
                CC = CInt(Array200(5) - ((Array200(5) - Array250(5)) * PctB))
            ElseIf GrossWeight > 36 And GrossWeight < 40 Then
                Temp1 = Array200(5) - ((Array200(5) - Array250(5)) * PctB)
                Temp2 = Array200(6) - ((Array200(6) - Array250(6)) * PctB)
                PctA = (GrossWeight - 36) / 4
                CC = CInt(Temp1 - ((Temp1 - Temp2) * PctA))
            ElseIf GrossWeight = 40 Then
                ' Drag 225 at 40000 lb gives 28200 - 1600 * 0.5 = 27400.
                CC = CInt(Array200(6) - ((Array200(6) - Array250(6)) * PctB))
            End If
        ElseIf DragIndex = 250 Then
            If GrossWeight = 16 Then
                CC = Array250(0)
            ElseIf GrossWeight > 16 And GrossWeight < 20 Then
                PctA = (GrossWeight - 16) / 4
                ' Array250 columns 0 and 1 differ by 4050, so 17000 lb gives 44000 - 1012.5 =
                ' 42987.5, which CInt rounds to the even 42988.
                CC = CInt(Array250(0) - ((Array250(0) - Array250(1)) * PctA))
            ElseIf GrossWeight = 20 Then
                CC = Array250(1)
            ElseIf GrossWeight > 20 And GrossWeight < 24 Then
                PctA = (GrossWeight - 20) / 4
                CC = CInt(Array250(1) - ((Array250(1) - Array250(2)) * PctA))
            ElseIf GrossWeight = 24 Then
                CC = Array250(2)
            ElseIf GrossWeight > 24 And GrossWeight < 28 Then
                PctA = (GrossWeight - 24) / 4
                CC = CInt(Array250(2) - ((Array250(2) - Array250(3)) * PctA))
            ElseIf GrossWeight = 28 Then
                CC = Array250(3)
            ElseIf GrossWeight > 28 And GrossWeight < 32 Then
                PctA = (GrossWeight - 28) / 4
                CC = CInt(Array250(3) - ((Array250(3) - Array250(4)) * PctA))
            ElseIf GrossWeight = 32 Then
                CC = Array250(4)
            ElseIf GrossWeight > 32 And GrossWeight < 36 Then
                PctA = (GrossWeight - 32) / 4
                CC = CInt(Array250(4) - ((Array250(4) - Array250(5)) * PctA))
            ElseIf GrossWeight = 36 Then
                CC = Array250(5)
            ElseIf GrossWeight > 36 And GrossWeight < 40 Then
                PctA = (GrossWeight - 36) / 4
                ' With a gap of 2250, 39000 lb gives 28850 - 1687.5 = 27162.5, which CInt rounds
                ' to the even 27162.
                CC = CInt(Array250(5) - ((Array250(5) - Array250(6)) * PctA))
            ElseIf GrossWeight = 40 Then
                CC = Array250(6)
            End If
        ElseIf DragIndex > 250 And DragIndex < 300 Then
            PctB = (DragIndex - 250) / 50
            If GrossWeight = 16 Then
                ' Drag 275 at 16000 lb gives 44000 - 1000 = 43000.
                CC = CInt(Array250(0) - ((Array250(0) - Array300(0)) * PctB))
            ElseIf GrossWeight > 16 And GrossWeight < 20 Then
                Temp1 = Array250(0) - ((Array250(0) - Array300(0)) * PctB)
                Temp2 = Array250(1) - ((Array250(1) - Array300(1)) * PctB)
                PctA = (GrossWeight - 16) / 4
                CC = CInt(Temp1 - ((Temp1 - Temp2) * PctA))
            ElseIf GrossWeight = 20 Then
                CC = CInt(Array250(1) - ((Array250(1) - Array300(1)) * PctB))
            ElseIf GrossWeight > 20 And GrossWeight < 24 Then
                Temp1 = Array250(1) - ((Array250(1) - Array300(1)) * PctB)
                Temp2 = Array250(2) - ((Array250(2) - Array300(2)) * PctB)
                PctA = (GrossWeight - 20) / 4
                CC = CInt(Temp1 - ((Temp1 - Temp2) * PctA))
            ElseIf GrossWeight = 24 Then
                ' Drag 275 at 24000 lb gives 36750 - 1350 * 0.5 = 36075.
                CC = CInt(Array250(2) - ((Array250(2) - Array300(2)) * PctB))
            ElseIf GrossWeight > 24 And GrossWeight < 28 Then
                Temp1 = Array250(2) - ((Array250(2) - Array300(2)) * PctB)
                Temp2 = Array250(3) - ((Array250(3) - Array300(3)) * PctB)
                PctA = (GrossWeight - 24) / 4
                CC = CInt(Temp1 - ((Temp1 - Temp2) * PctA))
            ElseIf GrossWeight = 28 Then
                CC = CInt(Array250(3) - ((Array250(3) - Array300(3)) * PctB))
            ElseIf GrossWeight > 28 And GrossWeight < 32 Then
                Temp1 = Array250(3) - ((Array250(3) - Array300(3)) * PctB)
                Temp2 = Array250(4) - ((Array250(4) - Array300(4)) * PctB)
                PctA = (GrossWeight - 28) / 4
                CC = CInt(Temp1 - ((Temp1 - Temp2) * PctA))
            ElseIf GrossWeight = 32 Then
                CC = CInt(Array250(4) - ((Array250(4) - Array300(4)) * PctB))
            ElseIf GrossWeight > 32 And GrossWeight < 36 Then
                Temp1 = Array250(4) - ((Array250(4) - Array300(4)) * PctB)
                Temp2 = Array250(5) - ((Array250(5) - Array300(5)) * PctB)
                PctA = (GrossWeight - 32) / 4
                CC = CInt(Temp1 - ((Temp1 - Temp2) * PctA))
            ElseIf GrossWeight = 36 Then
                CC = CInt(Array250(5) - ((Array250(5) - Array300(5)) * PctB))
            ElseIf GrossWeight > 36 And GrossWeight < 40 Then
                Temp1 = Array250(5) - ((Array250(5) - Array300(5)) * PctB)
                Temp2 = Array250(6) - ((Array250(6) - Array300(6)) * PctB)
                PctA = (GrossWeight - 36) / 4
                CC = CInt(Temp1 - ((Temp1 - Temp2) * PctA))
            ElseIf GrossWeight = 40 Then
                ' Drag 275 at 40000 lb gives 26600 - 800 = 25800.
                CC = CInt(Array250(6) - ((Array250(6) - Array300(6)) * PctB))
            End If
        ElseIf DragIndex = 300 Then
            If GrossWeight = 16 Then
                CC = Array300(0)
            ElseIf GrossWeight > 16 And GrossWeight < 20 Then
                PctA = (GrossWeight - 16) / 4
                ' Array300 columns 0 and 1 differ by 3900, so 18000 lb gives 42000 - 1950 = 40050.
                CC = CInt(Array300(0) - ((Array300(0) - Array300(1)) * PctA))
            ElseIf GrossWeight = 20 Then
                CC = Array300(1)
            ElseIf GrossWeight > 20 And GrossWeight < 24 Then
                PctA = (GrossWeight - 20) / 4
                ' The gap here is 2700, less than the 2900 of the next column pair, so 22000 lb
                ' gives 38100 - 1350 = 36750.
                CC = CInt(Array300(1) - ((Array300(1) - Array300(2)) * PctA))
            ElseIf GrossWeight = 24 Then
                CC = Array300(2)
            ElseIf GrossWeight > 24 And GrossWeight < 28 Then
                PctA = (GrossWeight - 24) / 4
                CC = CInt(Array300(2) - ((Array300(2) - Array300(3)) * PctA))
            ElseIf GrossWeight = 28 Then
                CC = Array300(3)
            ElseIf GrossWeight > 28 And GrossWeight < 32 Then
                PctA = (GrossWeight - 28) / 4
                CC = CInt(Array300(3) - ((Array300(3) - Array300(4)) * PctA))
            ElseIf GrossWeight = 32 Then
                CC = Array300(4)
            ElseIf GrossWeight > 32 And GrossWeight < 36 Then
                PctA = (GrossWeight - 32) / 4
                CC = CInt(Array300(4) - ((Array300(4) - Array300(5)) * PctA))
            ElseIf GrossWeight = 36 Then
                CC = Array300(5)
            ElseIf GrossWeight > 36 And GrossWeight < 40 Then
                PctA = (GrossWeight - 36) / 4
                CC = CInt(Array300(5) - ((Array300(5) - Array300(6)) * PctA))
            ElseIf GrossWeight = 40 Then
                CC = Array300(6)
            End If
        ElseIf DragIndex > 300 And DragIndex < 350 Then
            ' Drag 325 gives a PctB of 0.5. Each 0.1 of PctB here moves the result by only 100 to
            ' 125, half or less of the 200-per-tenth shift in the bands up to 300.
            PctB = (DragIndex - 300) / 50
            If GrossWeight = 16 Then
                ' Drag 325 at 16000 lb gives 42000 - 500 = 41500.
                CC = CInt(Array300(0) - ((Array300(0) - Array350(0)) * PctB))
            ElseIf GrossWeight > 16 And GrossWeight < 20 Then
                Temp1 = Array300(0) - ((Array300(0) - Array350(0)) * PctB)
                Temp2 = Array300(1) - ((Array300(1) - Array350(1)) * PctB)
                PctA = (GrossWeight - 16) / 4
                CC = CInt(Temp1 - ((Temp1 - Temp2) * PctA))
            ElseIf GrossWeight = 20 Then
                CC = CInt(Array300(1) - ((Array300(1) - Array350(1)) * PctB))
            ElseIf GrossWeight > 20 And GrossWeight < 24 Then
                Temp1 = Array300(1) - ((Array300(1) - Array350(1)) * PctB)
                Temp2 = Array300(2) - ((Array300(2) - Array350(2)) * PctB)
                PctA = (GrossWeight - 20) / 4
                CC = CInt(Temp1 - ((Temp1 - Temp2) * PctA))
            ElseIf GrossWeight = 24 Then
                CC = CInt(Array300(2) - ((Array300(2) - Array350(2)) * PctB))
            ElseIf GrossWeight > 24 And GrossWeight < 28 Then
                Temp1 = Array300(2) - ((Array300(2) - Array350(2)) * PctB)
                Temp2 = Array300(3) - ((Array300(3) - Array350(3)) * PctB)
                PctA = (GrossWeight - 24) / 4
                CC = CInt(Temp1 - ((Temp1 - Temp2) * PctA))
            ElseIf GrossWeight = 28 Then
                CC = CInt(Array300(3) - ((Array300(3) - Array350(3)) * PctB))
            ElseIf GrossWeight > 28 And GrossWeight < 32 Then
                Temp1 = Array300(3) - ((Array300(3) - Array350(3)) * PctB)
                Temp2 = Array300(4) - ((Array300(4) - Array350(4)) * PctB)
                PctA = (GrossWeight - 28) / 4
                ' For 30000 lb at drag 325, Temp1 is 32500 - 575 = 31925 and Temp2 is 29900 - 625
                ' = 29275. The result is 31925 - 2650 * 0.5 = 30600.
                CC = CInt(Temp1 - ((Temp1 - Temp2) * PctA))
            ElseIf GrossWeight = 32 Then
                CC = CInt(Array300(4) - ((Array300(4) - Array350(4)) * PctB))
            ElseIf GrossWeight > 32 And GrossWeight < 36 Then
                Temp1 = Array300(4) - ((Array300(4) - Array350(4)) * PctB)
                Temp2 = Array300(5) - ((Array300(5) - Array350(5)) * PctB)
                PctA = (GrossWeight - 32) / 4
                CC = CInt(Temp1 - ((Temp1 - Temp2) * PctA))
            ElseIf GrossWeight = 36 Then
                CC = CInt(Array300(5) - ((Array300(5) - Array350(5)) * PctB))
            ElseIf GrossWeight > 36 And GrossWeight < 40 Then
                Temp1 = Array300(5) - ((Array300(5) - Array350(5)) * PctB)
                Temp2 = Array300(6) - ((Array300(6) - Array350(6)) * PctB)
                PctA = (GrossWeight - 36) / 4
                CC = CInt(Temp1 - ((Temp1 - Temp2) * PctA))
            ElseIf GrossWeight = 40 Then
                ' Drag 325 at 40000 lb gives 25000 - 625 = 24375.
                CC = CInt(Array300(6) - ((Array300(6) - Array350(6)) * PctB))
            End If
        ElseIf DragIndex = 350 Then
            If GrossWeight = 16 Then
                CC = Array350(0)
            ElseIf GrossWeight > 16 And GrossWeight < 20 Then
                PctA = (GrossWeight - 16) / 4
                CC = CInt(Array350(0) - ((Array350(0) - Array350(1)) * PctA))
            ElseIf GrossWeight = 20 Then
                CC = Array350(1)
            ElseIf GrossWeight > 20 And GrossWeight < 24 Then
                PctA = (GrossWeight - 20) / 4
                ' With a gap of 2850, 21000 lb at drag 350 gives 37100 - 712.5 = 36387.5, which
                ' CInt rounds to the even 36388.
                CC = CInt(Array350(1) - ((Array350(1) - Array350(2)) * PctA))
            ElseIf GrossWeight = 24 Then
                CC = Array350(2)
            ElseIf GrossWeight > 24 And GrossWeight < 28 Then
                PctA = (GrossWeight - 24) / 4
                CC = CInt(Array350(2) - ((Array350(2) - Array350(3)) * PctA))
            ElseIf GrossWeight = 28 Then
                CC = Array350(3)
            ElseIf GrossWeight > 28 And GrossWeight < 32 Then
                PctA = (GrossWeight - 28) / 4
                CC = CInt(Array350(3) - ((Array350(3) - Array350(4)) * PctA))
            ElseIf GrossWeight = 32 Then
                CC = Array350(4)
            ElseIf GrossWeight > 32 And GrossWeight < 36 Then
                PctA = (GrossWeight - 32) / 4
                CC = CInt(Array350(4) - ((Array350(4) - Array350(5)) * PctA))
            ElseIf GrossWeight = 36 Then
                CC = Array350(5)
            ElseIf GrossWeight > 36 And GrossWeight < 40 Then
                PctA = (GrossWeight - 36) / 4
                CC = CInt(Array350(5) - ((Array350(5) - Array350(6)) * PctA))
            ElseIf GrossWeight = 40 Then
                CC = Array350(6)
            End If
        ElseIf DragIndex > 350 And DragIndex < 400 Then
            ' Last band, 350 to 400. Here the rows differ by 1000 at element 0, half the 2000
            ' difference between rows up to Array300.
            PctB = (DragIndex - 350) / 50
            If GrossWeight = 16 Then
                ' Drag 375 at 16000 lb gives 41000 - 500 = 40500.
                CC = CInt(Array350(0) - ((Array350(0) - Array400(0)) * PctB))
            ElseIf GrossWeight > 16 And GrossWeight < 20 Then
                Temp1 = Array350(0) - ((Array350(0) - Array400(0)) * PctB)
                Temp2 = Array350(1) - ((Array350(1) - Array400(1)) * PctB)
                PctA = (GrossWeight - 16) / 4
                CC = CInt(Temp1 - ((Temp1 - Temp2) * PctA))
            ElseIf GrossWeight = 20 Then
                CC = CInt(Array350(1) - ((Array350(1) - Array400(1)) * PctB))
            ElseIf GrossWeight > 20 And GrossWeight < 24 Then
                Temp1 = Array350(1) - ((Array350(1) - Array400(1)) * PctB)
                Temp2 = Array350(2) - ((Array350(2) - Array400(2)) * PctB)
                PctA = (GrossWeight - 20) / 4
                CC = CInt(Temp1 - ((Temp1 - Temp2) * PctA))
            ElseIf GrossWeight = 24 Then
                CC = CInt(Array350(2) - ((Array350(2) - Array400(2)) * PctB))
            ElseIf GrossWeight > 24 And GrossWeight < 28 Then
                Temp1 = Array350(2) - ((Array350(2) - Array400(2)) * PctB)
                Temp2 = Array350(3) - ((Array350(3) - Array400(3)) * PctB)
                PctA = (GrossWeight - 24) / 4
                CC = CInt(Temp1 - ((Temp1 - Temp2) * PctA))
            ElseIf GrossWeight = 28 Then
                CC = CInt(Array350(3) - ((Array350(3) - Array400(3)) * PctB))
            ElseIf GrossWeight > 28 And GrossWeight < 32 Then
                Temp1 = Array350(3) - ((Array350(3) - Array400(3)) * PctB)
                Temp2 = Array350(4) - ((Array350(4) - Array400(4)) * PctB)
                PctA = (GrossWeight - 28) / 4
                CC = CInt(Temp1 - ((Temp1 - Temp2) * PctA))
            ElseIf GrossWeight = 32 Then
                CC = CInt(Array350(4) - ((Array350(4) - Array400(4)) * PctB))
            ElseIf GrossWeight > 32 And GrossWeight < 36 Then
                Temp1 = Array350(4) - ((Array350(4) - Array400(4)) * PctB)
                Temp2 = Array350(5) - ((Array350(5) - Array400(5)) * PctB)
                PctA = (GrossWeight - 32) / 4
                CC = CInt(Temp1 - ((Temp1 - Temp2) * PctA))
            ElseIf GrossWeight = 36 Then
                CC = CInt(Array350(5) - ((Array350(5) - Array400(5)) * PctB))
            ElseIf GrossWeight > 36 And GrossWeight < 40 Then
                Temp1 = Array350(5) - ((Array350(5) - Array400(5)) * PctB)
                Temp2 = Array350(6) - ((Array350(6) - Array400(6)) * PctB)
                PctA = (GrossWeight - 36) / 4
                ' For 38000 lb at drag 375, Temp1 is 26150 - 625 = 25525 and Temp2 is 23125. The
                ' result is 25525 - 2400 * 0.5 = 24325.
                CC = CInt(Temp1 - ((Temp1 - Temp2) * PctA))
            ElseIf GrossWeight = 40 Then
                ' Drag 375 at 40000 lb gives 23750 - 625 = 23125.
                CC = CInt(Array350(6) - ((Array350(6) - Array400(6)) * PctB))
            End If
        ElseIf DragIndex = 400 Then
            If GrossWeight = 16 Then
                ' Drag 400 is the last value that reaches any block. A drag of 400.5 fails every
                ' test and the function returns 0.
                CC = Array400(0)
            ElseIf GrossWeight > 16 And GrossWeight < 20 Then
                PctA = (GrossWeight - 16) / 4
                CC = CInt(Array400(0) - ((Array400(0) - Array400(1)) * PctA))
            ElseIf GrossWeight = 20 Then
                CC = Array400(1)
            ElseIf GrossWeight > 20 And GrossWeight < 24 Then
                PctA = (GrossWeight - 20) / 4
                CC = CInt(Array400(1) - ((Array400(1) - Array400(2)) * PctA))
            ElseIf GrossWeight = 24 Then
                CC = Array400(2)
            ElseIf GrossWeight > 24 And GrossWeight < 28 Then
                PctA = (GrossWeight - 24) / 4
                CC = CInt(Array400(2) - ((Array400(2) - Array400(3)) * PctA))
            ElseIf GrossWeight = 28 Then
                CC = Array400(3)
            ElseIf GrossWeight > 28 And GrossWeight < 32 Then
                PctA = (GrossWeight - 28) / 4
                CC = CInt(Array400(3) - ((Array400(3) - Array400(4)) * PctA))
            ElseIf GrossWeight = 32 Then
                CC = Array400(4)
            ElseIf GrossWeight > 32 And GrossWeight < 36 Then
                PctA = (GrossWeight - 32) / 4
                CC = CInt(Array400(4) - ((Array400(4) - Array400(5)) * PctA))
            ElseIf GrossWeight = 36 Then
                CC = Array400(5)
            ElseIf GrossWeight > 36 And GrossWeight < 40 Then
                PctA = (GrossWeight - 36) / 4
                ' With a gap of 2400, 38000 lb at drag 400 gives 24900 - 1200 = 23700.
                CC = CInt(Array400(5) - ((Array400(5) - Array400(6)) * PctA))
            ElseIf GrossWeight = 40 Then
                ' At drag 400 the result stays 22500 for every raw weight from 39500 upward,
                ' because the early return gives the same figure. At drag 0, by contrast, 40000 lb
                ' gives 35600 while 40001 lb gives 22500.
                CC = Array400(6)
            End If
        End If

        ' Assigning to the function name sets the return value. When no weight or drag branch
        ' matched, this returns 0.
        CruiseCeiling = CC

    End Function

End Class
