Partial Public Class clsPW220
#Region "Military Performance"
    ''' <summary>
    ''' Looks up the military-power fuel value for a FuelIndex from 0 to 12 in 0.5 steps and a
    ''' DragIndex from 0 to 400. It interpolates between table points in both directions and then
    ''' scales the result by the temperature deviation ISA_Dev. Inputs outside those ranges return
    ''' 0.
    ''' </summary>
    Public Function SolderaFuelUsed(ByVal FuelIndex As Double, ByVal DragIndex As Integer, ByVal ISA_Dev As Integer) As Integer
        ' Each Dim of 24 gives 25 elements, indexes 0 to 24, and index i holds the value for
        ' FuelIndex i × 0.5. The number in an array's name is the drag index that row belongs to.
        ' The branches below read up to index 24 of every row, so each row must keep all 25
        ' entries.
        Dim W0(24), W50(24), W100(24), W150(24), W200(24), W300(24), W400(24) As Integer

        ' The drag-0 row climbs exactly 50 per half step, so at DragIndex 0 the result is 100 ×
        ' FuelIndex. For example, FuelIndex 3.25 gives 325.
        W0(0) = 0
        ' Cell 1 is read by three branches on the drag-0 row: as the top of the 0 to 0.5 interval,
        ' alone at FuelIndex 0.5, and as the bottom of the 0.5 to 1.0 interval. The 0 to 50 drag
        ' band also reads it as its lower-row cell. A change here therefore moves results for
        ' FuelIndex between 0 and 1.0 at every DragIndex from 0 to 49.
        W0(1) = 50
        W0(2) = 100
        W0(3) = 150
        W0(4) = 200
        ' FuelIndex 2.25 on the drag-0 row falls between cells 4 and 5. ratioH is (2.25 - 2.0) /
        ' 0.5 = 0.5, which gives 200 + (250 - 200) × 0.5 = 225.
        W0(5) = 250
        W0(6) = 300
        W0(7) = 350
        W0(8) = 400
        W0(9) = 450
        W0(10) = 500
        W0(11) = 550
        W0(12) = 600
        ' From this cell up, the other rows rise faster than 50 per step. For example, W50 gains
        ' 85 from cell 12 to cell 13, against 50 here. So in the 0 to 50 drag band the blended
        ' value pulls further above the drag-0 row as FuelIndex grows.
        W0(13) = 650
        W0(14) = 700
        W0(15) = 750
        W0(16) = 800
        W0(17) = 850
        W0(18) = 900
        W0(19) = 950
        W0(20) = 1000
        W0(21) = 1050
        W0(22) = 1100
        W0(23) = 1150
        ' Index 24 stands for FuelIndex 12.0. Only two kinds of branch reach it: the 11.5 to 12.0
        ' interval and the FuelIndex 12.0 branch, in both the drag-0 branch and the 0 to 50 band.
        W0(24) = 1200

        ' The drag-50 row rises at every step up to index 24, with no repeated values at the top.
        W50(0) = 0
        ' These assignments run on every call, because the arrays are locals of the function and
        ' nothing is kept between calls. The W50 row is shared by three drag branches: the 0 to 50
        ' band reads it as its upper row, DragIndex 50 reads it alone, and the 50 to 100 band
        ' reads it as its lower row. Each cell here therefore affects DragIndex 1 through 99.
        W50(1) = 53
        W50(2) = 110
        W50(3) = 163
        W50(4) = 220
        W50(5) = 275
        ' At DragIndex 50, FuelIndex 2.75 sits halfway between cells 5 and 6 and gives 275 + (335
        ' - 275) × 0.5 = 305.
        W50(6) = 335
        W50(7) = 398
        W50(8) = 460
        W50(9) = 523
        W50(10) = 590
        ' Below this cell the row rises 53 to 67 per half step. From cell 10 upward the steps are
        ' 75 or more, so interpolated values change faster with FuelIndex above 5.0.
        W50(11) = 665
        W50(12) = 740
        W50(13) = 825
        W50(14) = 910
        W50(15) = 988
        ' DragIndex 25 at FuelIndex 8.0 blends this cell with W0(16): 800 + (1070 - 800) × 0.5 =
        ' 935.
        W50(16) = 1070
        W50(17) = 1150
        W50(18) = 1230
        W50(19) = 1313
        W50(20) = 1388
        W50(21) = 1475
        W50(22) = 1563
        W50(23) = 1650
        ' DragIndex 25 at FuelIndex 12.0 blends this last cell with W0(24): 1200 + (1738 - 1200) ×
        ' 0.5 = 1469. The row rises at every step, so this is the largest value DragIndex 50 can
        ' return before the temperature step.
        W50(24) = 1738

        ' From index 21 (FuelIndex 10.5) onward every drag-100 entry is 1900, so the drag-100
        ' value stops growing there.
        W100(0) = 0
        ' The W100 row has three roles: the upper row of the 50 to 100 band, the only row read at
        ' DragIndex 100, and the lower row of the 100 to 150 band. A change to any cell here
        ' therefore affects DragIndex 51 through 149.
        W100(1) = 55
        W100(2) = 120
        W100(3) = 175
        W100(4) = 240
        W100(5) = 300
        W100(6) = 370
        W100(7) = 445
        W100(8) = 520
        W100(9) = 595
        ' Steps on this row grow from 55 to 85 below this cell and reach 100 to 125 above it.
        ' Above this cell is where the interpolation slopes get steepest at DragIndex 100.
        W100(10) = 680
        W100(11) = 780
        W100(12) = 880
        W100(13) = 1000
        W100(14) = 1120
        W100(15) = 1225
        W100(16) = 1340
        W100(17) = 1450
        W100(18) = 1560
        W100(19) = 1675
        ' FuelIndex 10.25 at DragIndex 100 lies halfway between this cell and the first 1900. It
        ' gives 1775 + (1900 - 1775) × 0.5 = 1837.5, which the assignment rounds to the even 1838.
        W100(20) = 1775
        W100(21) = 1900
        ' The 50 to 100 band still changes with FuelIndex here, because its lower row W50 keeps
        ' rising. For example, DragIndex 75 at FuelIndex 11.0 gives 1563 + (1900 - 1563) × 0.5 =
        ' 1731.5, which rounds to the even 1732.
        W100(22) = 1900
        W100(23) = 1900
        W100(24) = 1900

        ' From index 19 (FuelIndex 9.5) onward every drag-150 entry is 1935.
        W150(0) = 0
        ' The W150 row has three roles: the upper row of the 100 to 150 band, the only row read at
        ' DragIndex 150, and the lower row of the 150 to 200 band. Each cell here therefore
        ' affects DragIndex 101 through 199.
        W150(1) = 58
        W150(2) = 125
        W150(3) = 188
        W150(4) = 250
        W150(5) = 320
        W150(6) = 390
        W150(7) = 463
        W150(8) = 545
        ' The step into this cell is 88, the step out of it is 107, and the step into cell 11 is
        ' 130. FuelIndex between 4.0 and 5.5 is where this row's slope rises most.
        W150(9) = 633
        W150(10) = 740
        W150(11) = 870
        W150(12) = 998
        W150(13) = 1138
        W150(14) = 1283
        W150(15) = 1413
        W150(16) = 1545
        W150(17) = 1675
        W150(18) = 1805
        ' FuelIndex 9.25 at DragIndex 150 lies halfway up the last rising step: 1805 + (1935 -
        ' 1805) × 0.5 = 1870.
        W150(19) = 1935
        W150(20) = 1935
        W150(21) = 1935
        W150(22) = 1935
        W150(23) = 1935
        W150(24) = 1935

        ' From index 17 (FuelIndex 8.5) onward every drag-200 entry is 1900.
        W200(0) = 0
        ' The W200 row has three roles: the upper row of the 150 to 200 band, the only row at
        ' DragIndex 200, and the lower row of the 200 to 300 band. Each cell therefore affects
        ' DragIndex 151 through 299. Its upper neighbour row sits 100 drag units away, not 50.
        W200(1) = 60
        W200(2) = 130
        W200(3) = 200
        W200(4) = 260
        W200(5) = 340
        W200(6) = 410
        W200(7) = 480
        W200(8) = 570
        W200(9) = 670
        ' DragIndex 250 at FuelIndex 5.0 blends this cell with W300(10): 800 + (905 - 800) × 0.5 =
        ' 852.5, which rounds to the even 852.
        W200(10) = 800
        W200(11) = 960
        W200(12) = 1115
        W200(13) = 1275
        W200(14) = 1445
        W200(15) = 1600
        W200(16) = 1750
        ' This is the first 1900 on the row. FuelIndex 8.5 at DragIndex 175 blends it with
        ' W150(17): 1675 + (1900 - 1675) × 0.5 = 1787.5, which rounds to the even 1788.
        W200(17) = 1900
        W200(18) = 1900
        W200(19) = 1900
        W200(20) = 1900
        W200(21) = 1900
        W200(22) = 1900
        W200(23) = 1900
        W200(24) = 1900

        ' From index 14 (FuelIndex 7.0) onward every drag-300 entry is 1900. This row and the
        ' drag-400 row are spaced 100 apart, which the bands above 200 account for by dividing by
        ' 100.0.
        W300(0) = 0
        ' The W300 row has three roles: the upper row of the 200 to 300 band, the only row at
        ' DragIndex 300, and the lower row of the 300 to 400 band. Its cells therefore reach
        ' DragIndex 201 through 399.
        W300(1) = 70
        W300(2) = 140
        W300(3) = 210
        W300(4) = 280
        W300(5) = 355
        W300(6) = 445
        W300(7) = 535
        W300(8) = 640
        W300(9) = 750
        ' The steps out of this cell are 220, 245, 230 and 300 before the row flattens at cell 14.
        ' These are much larger than the 70 to 155 steps below it, so the value climbs fastest
        ' between FuelIndex 5.0 and 7.0.
        W300(10) = 905
        W300(11) = 1125
        W300(12) = 1370
        W300(13) = 1600
        ' From this index on, W300 exceeds W400 at the same index. So in the 300 to 400 band the
        ' drag blend lowers the value as DragIndex rises. For example, DragIndex 350 at FuelIndex
        ' 7.0 gives 1900 + (1725 - 1900) × 0.5 = 1812.5, rounded to the even 1812.
        W300(14) = 1900
        W300(15) = 1900
        W300(16) = 1900
        W300(17) = 1900
        W300(18) = 1900
        W300(19) = 1900
        W300(20) = 1900
        W300(21) = 1900
        W300(22) = 1900
        W300(23) = 1900
        W300(24) = 1900

        ' Every row starts at 0, so FuelIndex 0 gives 0 at any drag, and the temperature scaling
        ' leaves it at 0. From index 12 (FuelIndex 6.0) onward every drag-400 entry is 1725.
        W400(0) = 0
        ' Only two branches read W400: the 300 to 400 band as its upper row, and the exact
        ' DragIndex 400 branch. Its cells therefore reach DragIndex 301 through 400.
        W400(1) = 75
        W400(2) = 160
        W400(3) = 225
        W400(4) = 310
        W400(5) = 390
        W400(6) = 490
        W400(7) = 595
        W400(8) = 700
        W400(9) = 860
        ' The steps out of this cell are 315 and 300, the largest on any row, before the row
        ' flattens at cell 12.
        W400(10) = 1110
        W400(11) = 1425
        ' DragIndex 320 at FuelIndex 6.0 blends this cell with W300(12): 1370 + (1725 - 1370) ×
        ' 0.2 = 1441.
        W400(12) = 1725
        W400(13) = 1725
        W400(14) = 1725
        W400(15) = 1725
        W400(16) = 1725
        W400(17) = 1725
        W400(18) = 1725
        W400(19) = 1725
        W400(20) = 1725
        W400(21) = 1725
        W400(22) = 1725
        W400(23) = 1725
        W400(24) = 1725

        ' Each exact drag index of 0, 50, 100, 150, 200, 300 or 400 reads a single row. Any whole
        ' drag index strictly between two of those blends the two neighbouring rows. A DragIndex
        ' below 0 or above 400 matches no branch, so the function returns the Integer default of
        ' 0, and the temperature scaling keeps it 0. The same happens for a FuelIndex below 0,
        ' above 12, or NaN, because every comparison on it fails.
        If DragIndex = 0 Then
            ' Only the half steps 0, 0.5, ..., 12.0 match the equality branches, and every other
            ' value in range falls into the open interval between two of them. The half steps are
            ' exact in Double, so literal inputs such as 2.5 always hit their own branch.
            If FuelIndex = 0 Then
                ' FuelIndex 0 reads the first cell, which is 0 in every row.
                SolderaFuelUsed = W0(0)
            ElseIf FuelIndex > 0 And FuelIndex < 0.5 Then
                ' This is the fraction of the way through the 0.5 step. For example, FuelIndex 0.2
                ' gives 0.4, and on the drag-0 row that yields 0 + 50 × 0.4 = 20.
                Dim ratioH As Double = (FuelIndex - 0.0) / 0.5
                ' Subtracting (W(i) - W(i+1)) × ratioH is the same as adding (W(i+1) - W(i)) ×
                ' ratioH, which is plain linear interpolation. At ratioH 0 it gives W(i), and as
                ' ratioH nears 1 it nears W(i+1), so a FuelIndex a hair off a grid point lands
                ' next to that point's exact value. The Double result is rounded to the nearest
                ' Integer when it is stored in the return value, with halves going to the even
                ' number.
                SolderaFuelUsed = W0(0) - ((W0(0) - W0(1)) * ratioH)
            ElseIf FuelIndex = 0.5 Then
                ' An exact half step returns the stored cell with no arithmetic. The interval
                ' formulas on either side tend to this same value, so the result has no jump at
                ' the grid point.
                SolderaFuelUsed = W0(1)
            ElseIf FuelIndex > 0.5 And FuelIndex < 1.0 Then
                ' Subtracting the lower bound 0.5 before dividing by the step width keeps ratioH
                ' inside the open range 0 to 1 for this interval. FuelIndex 0.6 gives about 0.2,
                ' because 0.6 is not exact in Double. The tiny error disappears in the final
                ' rounding.
                Dim ratioH As Double = (FuelIndex - 0.5) / 0.5
                ' W0(1) - W0(2) is an Integer, -50. Multiplying it by the Double ratioH makes the
                ' whole expression Double, so no fraction is lost before the rounding on
                ' assignment. FuelIndex 0.6 yields 50 + 50 × 0.2 = 60.
                SolderaFuelUsed = W0(1) - ((W0(1) - W0(2)) * ratioH)
            ElseIf FuelIndex = 1.0 Then
                SolderaFuelUsed = W0(2)
            ElseIf FuelIndex > 1.0 And FuelIndex < 1.5 Then
                ' Each interval branch declares its own ratioH. The Dim lives only inside its
                ' ElseIf block, so the same name can be reused in every branch without clashing.
                Dim ratioH As Double = (FuelIndex - 1.0) / 0.5
                SolderaFuelUsed = W0(2) - ((W0(2) - W0(3)) * ratioH)
            ElseIf FuelIndex = 1.5 Then
                SolderaFuelUsed = W0(3)
            ElseIf FuelIndex > 1.5 And FuelIndex < 2.0 Then
                Dim ratioH As Double = (FuelIndex - 1.5) / 0.5
                ' For example, FuelIndex 1.75 gives ratioH 0.5 and 150 + (200 - 150) × 0.5 = 175.
                SolderaFuelUsed = W0(3) - ((W0(3) - W0(4)) * ratioH)
            ElseIf FuelIndex = 2.0 Then
                SolderaFuelUsed = W0(4)
            ElseIf FuelIndex > 2.0 And FuelIndex < 2.5 Then
                Dim ratioH As Double = (FuelIndex - 2.0) / 0.5
                ' FuelIndex 2.4 gives ratioH 0.8 and 200 + (250 - 200) × 0.8 = 240.
                SolderaFuelUsed = W0(4) - ((W0(4) - W0(5)) * ratioH)
            ElseIf FuelIndex = 2.5 Then
                SolderaFuelUsed = W0(5)
            ElseIf FuelIndex > 2.5 And FuelIndex < 3.0 Then
                Dim ratioH As Double = (FuelIndex - 2.5) / 0.5
                SolderaFuelUsed = W0(5) - ((W0(5) - W0(6)) * ratioH)
            ElseIf FuelIndex = 3.0 Then
                ' The equality tests and the open intervals never overlap. Each in-range FuelIndex
                ' satisfies exactly one condition, so the order of the ElseIf tests does not
                ' change which branch a value reaches.
                SolderaFuelUsed = W0(6)
            ElseIf FuelIndex > 3.0 And FuelIndex < 3.5 Then
                Dim ratioH As Double = (FuelIndex - 3.0) / 0.5
                SolderaFuelUsed = W0(6) - ((W0(6) - W0(7)) * ratioH)
            ElseIf FuelIndex = 3.5 Then
                SolderaFuelUsed = W0(7)
            ElseIf FuelIndex > 3.5 And FuelIndex < 4.0 Then
                Dim ratioH As Double = (FuelIndex - 3.5) / 0.5
                SolderaFuelUsed = W0(7) - ((W0(7) - W0(8)) * ratioH)
            ElseIf FuelIndex = 4.0 Then
                SolderaFuelUsed = W0(8)
            ElseIf FuelIndex > 4.0 And FuelIndex < 4.5 Then
                Dim ratioH As Double = (FuelIndex - 4.0) / 0.5
                ' FuelIndex 4.1 gives ratioH about 0.2 and 400 + 50 × 0.2 = 410.
                SolderaFuelUsed = W0(8) - ((W0(8) - W0(9)) * ratioH)
            ElseIf FuelIndex = 4.5 Then
                SolderaFuelUsed = W0(9)
            ElseIf FuelIndex > 4.5 And FuelIndex < 5.0 Then
                Dim ratioH As Double = (FuelIndex - 4.5) / 0.5
                SolderaFuelUsed = W0(9) - ((W0(9) - W0(10)) * ratioH)
            ElseIf FuelIndex = 5.0 Then
                SolderaFuelUsed = W0(10)
            ElseIf FuelIndex > 5.0 And FuelIndex < 5.5 Then
                ' FuelIndex 5.1 gives ratioH about 0.2 and 500 + (550 - 500) × 0.2 = 510.
                Dim ratioH As Double = (FuelIndex - 5.0) / 0.5
                SolderaFuelUsed = W0(10) - ((W0(10) - W0(11)) * ratioH)
            ElseIf FuelIndex = 5.5 Then
                SolderaFuelUsed = W0(11)
            ElseIf FuelIndex > 5.5 And FuelIndex < 6.0 Then
                Dim ratioH As Double = (FuelIndex - 5.5) / 0.5
                SolderaFuelUsed = W0(11) - ((W0(11) - W0(12)) * ratioH)
            ElseIf FuelIndex = 6.0 Then
                ' FuelIndex 6.0 is grid index 12, the middle of the 25 cells.
                SolderaFuelUsed = W0(12)
            ElseIf FuelIndex > 6.0 And FuelIndex < 6.5 Then
                Dim ratioH As Double = (FuelIndex - 6.0) / 0.5
                SolderaFuelUsed = W0(12) - ((W0(12) - W0(13)) * ratioH)
            ElseIf FuelIndex = 6.5 Then
                SolderaFuelUsed = W0(13)
            ElseIf FuelIndex > 6.5 And FuelIndex < 7.0 Then
                Dim ratioH As Double = (FuelIndex - 6.5) / 0.5
                SolderaFuelUsed = W0(13) - ((W0(13) - W0(14)) * ratioH)
            ElseIf FuelIndex = 7.0 Then
                SolderaFuelUsed = W0(14)
            ElseIf FuelIndex > 7.0 And FuelIndex < 7.5 Then
                Dim ratioH As Double = (FuelIndex - 7.0) / 0.5
                ' FuelIndex 7.3 gives ratioH about 0.6 and 700 + 50 × 0.6 = 730.
                SolderaFuelUsed = W0(14) - ((W0(14) - W0(15)) * ratioH)
            ElseIf FuelIndex = 7.5 Then
                SolderaFuelUsed = W0(15)
            ElseIf FuelIndex > 7.5 And FuelIndex < 8.0 Then
                Dim ratioH As Double = (FuelIndex - 7.5) / 0.5
                SolderaFuelUsed = W0(15) - ((W0(15) - W0(16)) * ratioH)
            ElseIf FuelIndex = 8.0 Then
                SolderaFuelUsed = W0(16)
            ElseIf FuelIndex > 8.0 And FuelIndex < 8.5 Then
                Dim ratioH As Double = (FuelIndex - 8.0) / 0.5
                SolderaFuelUsed = W0(16) - ((W0(16) - W0(17)) * ratioH)
            ElseIf FuelIndex = 8.5 Then
                SolderaFuelUsed = W0(17)
            ElseIf FuelIndex > 8.5 And FuelIndex < 9.0 Then
                Dim ratioH As Double = (FuelIndex - 8.5) / 0.5
                SolderaFuelUsed = W0(17) - ((W0(17) - W0(18)) * ratioH)
            ElseIf FuelIndex = 9.0 Then
                ' FuelIndex 9.0 maps to index 18 because each index is one half step: 9.0 / 0.5 =
                ' 18.
                SolderaFuelUsed = W0(18)
            ElseIf FuelIndex > 9.0 And FuelIndex < 9.5 Then
                Dim ratioH As Double = (FuelIndex - 9.0) / 0.5
                SolderaFuelUsed = W0(18) - ((W0(18) - W0(19)) * ratioH)
            ElseIf FuelIndex = 9.5 Then
                SolderaFuelUsed = W0(19)
            ElseIf FuelIndex > 9.5 And FuelIndex < 10.0 Then
                Dim ratioH As Double = (FuelIndex - 9.5) / 0.5
                SolderaFuelUsed = W0(19) - ((W0(19) - W0(20)) * ratioH)
            ElseIf FuelIndex = 10.0 Then
                SolderaFuelUsed = W0(20)
            ElseIf FuelIndex > 10.0 And FuelIndex < 10.5 Then
                Dim ratioH As Double = (FuelIndex - 10.0) / 0.5
                ' FuelIndex 10.45 gives ratioH about 0.9 and 1000 + 50 × 0.9 = 1045.
                SolderaFuelUsed = W0(20) - ((W0(20) - W0(21)) * ratioH)
            ElseIf FuelIndex = 10.5 Then
                SolderaFuelUsed = W0(21)
            ElseIf FuelIndex > 10.5 And FuelIndex < 11.0 Then
                Dim ratioH As Double = (FuelIndex - 10.5) / 0.5
                SolderaFuelUsed = W0(21) - ((W0(21) - W0(22)) * ratioH)
            ElseIf FuelIndex = 11.0 Then
                SolderaFuelUsed = W0(22)
            ElseIf FuelIndex > 11.0 And FuelIndex < 11.5 Then
                Dim ratioH As Double = (FuelIndex - 11.0) / 0.5
                ' FuelIndex 11.2 gives ratioH about 0.4 and 1100 + 50 × 0.4 = 1120.
                SolderaFuelUsed = W0(22) - ((W0(22) - W0(23)) * ratioH)
            ElseIf FuelIndex = 11.5 Then
                SolderaFuelUsed = W0(23)
            ElseIf FuelIndex > 11.5 And FuelIndex < 12.0 Then
                Dim ratioH As Double = (FuelIndex - 11.5) / 0.5
                ' FuelIndex 11.99 gives ratioH about 0.98 and 1150 + 50 × 0.98 = 1199. The next
                ' grid point, 12.0, reads W0(24) exactly.
                SolderaFuelUsed = W0(23) - ((W0(23) - W0(24)) * ratioH)
            ElseIf FuelIndex = 12.0 Then
                ' 12.0 is the last grid point, and a larger FuelIndex has no branch.
                SolderaFuelUsed = W0(24)
            End If

        ElseIf DragIndex > 0 And DragIndex < 50 Then
            ' This is the fraction of the way from the drag-0 row to the drag-50 row. DragIndex is
            ' an Integer, so the blend moves in steps of 1/50, and for example DragIndex 20 gives
            ' 0.4.
            Dim ratioW As Double = (DragIndex - 0) / 50.0
            ' Both neighbouring rows are 0 at FuelIndex 0, so no drag blend is needed here.
            If FuelIndex = 0 Then
                ' Returning the drag-0 cell skips ratioW entirely. W50(0) is also 0, so a blend
                ' would give the same 0.
                SolderaFuelUsed = W0(0)
            ElseIf FuelIndex > 0 And FuelIndex < 0.5 Then
                ' The arguments passed are the lower fuel grid value, the 0.5 step, FuelIndex, and
                ' then the four surrounding cells: lower row at i, upper row at i, lower row at
                ' i+1, upper row at i+1. The drag fraction comes last. Every call in the
                ' between-row bands passes them in this same order.
                SolderaFuelUsed = Interpolate(0.0, 0.5, FuelIndex, W0(0), W50(0), W0(1), W50(1), ratioW)
            ElseIf FuelIndex = 0.5 Then
                ' On an exact fuel grid point only the drag direction needs blending. For example,
                ' DragIndex 25 with FuelIndex 0.5 gives 50 + (53 - 50) × 0.5 = 51.5, which rounds
                ' to the even 52. With a drag fraction of 1 this formula would give the upper
                ' row's value, matching the exact-row branch that follows.
                SolderaFuelUsed = W0(1) + ((W50(1) - W0(1)) * ratioW)
            ElseIf FuelIndex > 0.5 And FuelIndex < 1.0 Then
                ' This interval passes cells 1 and 2 of both rows, the values 50, 53, 100 and 110,
                ' with 0.5 as the lower fuel grid value.
                SolderaFuelUsed = Interpolate(0.5, 0.5, FuelIndex, W0(1), W50(1), W0(2), W50(2), ratioW)
            ElseIf FuelIndex = 1.0 Then
                ' DragIndex 40 at FuelIndex 1.0 gives ratioW 0.8 and 100 + (110 - 100) × 0.8 =
                ' 108.
                SolderaFuelUsed = W0(2) + ((W50(2) - W0(2)) * ratioW)
            ElseIf FuelIndex > 1.0 And FuelIndex < 1.5 Then
                SolderaFuelUsed = Interpolate(1.0, 0.5, FuelIndex, W0(2), W50(2), W0(3), W50(3), ratioW)
            ElseIf FuelIndex = 1.5 Then
                SolderaFuelUsed = W0(3) + ((W50(3) - W0(3)) * ratioW)
            ElseIf FuelIndex > 1.5 And FuelIndex < 2.0 Then
                SolderaFuelUsed = Interpolate(1.5, 0.5, FuelIndex, W0(3), W50(3), W0(4), W50(4), ratioW)
            ElseIf FuelIndex = 2.0 Then
                SolderaFuelUsed = W0(4) + ((W50(4) - W0(4)) * ratioW)
            ElseIf FuelIndex > 2.0 And FuelIndex < 2.5 Then
                SolderaFuelUsed = Interpolate(2.0, 0.5, FuelIndex, W0(4), W50(4), W0(5), W50(5), ratioW)
            ElseIf FuelIndex = 2.5 Then
                SolderaFuelUsed = W0(5) + ((W50(5) - W0(5)) * ratioW)
            ElseIf FuelIndex > 2.5 And FuelIndex < 3.0 Then
                ' The first argument, 2.5, is this interval's own lower bound, and the four cells
                ' come from indexes 5 and 6. Every Interpolate call in these bands follows the
                ' same pattern: the first argument equals the lower bound of its ElseIf test, and
                ' the cells come from that bound's index and the next.
                SolderaFuelUsed = Interpolate(2.5, 0.5, FuelIndex, W0(5), W50(5), W0(6), W50(6), ratioW)
            ElseIf FuelIndex = 3.0 Then
                SolderaFuelUsed = W0(6) + ((W50(6) - W0(6)) * ratioW)
            ElseIf FuelIndex > 3.0 And FuelIndex < 3.5 Then
                SolderaFuelUsed = Interpolate(3.0, 0.5, FuelIndex, W0(6), W50(6), W0(7), W50(7), ratioW)
            ElseIf FuelIndex = 3.5 Then
                SolderaFuelUsed = W0(7) + ((W50(7) - W0(7)) * ratioW)
            ElseIf FuelIndex > 3.5 And FuelIndex < 4.0 Then
                SolderaFuelUsed = Interpolate(3.5, 0.5, FuelIndex, W0(7), W50(7), W0(8), W50(8), ratioW)
            ElseIf FuelIndex = 4.0 Then
                ' DragIndex 30 at FuelIndex 4.0 gives ratioW 0.6 and 400 + (460 - 400) × 0.6 =
                ' 436.
                SolderaFuelUsed = W0(8) + ((W50(8) - W0(8)) * ratioW)
            ElseIf FuelIndex > 4.0 And FuelIndex < 4.5 Then
                SolderaFuelUsed = Interpolate(4.0, 0.5, FuelIndex, W0(8), W50(8), W0(9), W50(9), ratioW)
            ElseIf FuelIndex = 4.5 Then
                SolderaFuelUsed = W0(9) + ((W50(9) - W0(9)) * ratioW)
            ElseIf FuelIndex > 4.5 And FuelIndex < 5.0 Then
                SolderaFuelUsed = Interpolate(4.5, 0.5, FuelIndex, W0(9), W50(9), W0(10), W50(10), ratioW)
            ElseIf FuelIndex = 5.0 Then
                ' DragIndex 45 at FuelIndex 5.0 gives ratioW 0.9 and 500 + (590 - 500) × 0.9 =
                ' 581.
                SolderaFuelUsed = W0(10) + ((W50(10) - W0(10)) * ratioW)
            ElseIf FuelIndex > 5.0 And FuelIndex < 5.5 Then
                SolderaFuelUsed = Interpolate(5.0, 0.5, FuelIndex, W0(10), W50(10), W0(11), W50(11), ratioW)
            ElseIf FuelIndex = 5.5 Then
                SolderaFuelUsed = W0(11) + ((W50(11) - W0(11)) * ratioW)
            ElseIf FuelIndex > 5.5 And FuelIndex < 6.0 Then
                ' The cells passed here are 550, 665, 600 and 740, from indexes 11 and 12 of the
                ' drag-0 and drag-50 rows.
                SolderaFuelUsed = Interpolate(5.5, 0.5, FuelIndex, W0(11), W50(11), W0(12), W50(12), ratioW)
            ElseIf FuelIndex = 6.0 Then
                ' For example, DragIndex 10 with FuelIndex 6.0 gives a drag fraction of 0.2 and
                ' 600 + (740 - 600) × 0.2 = 628.
                SolderaFuelUsed = W0(12) + ((W50(12) - W0(12)) * ratioW)
            ElseIf FuelIndex > 6.0 And FuelIndex < 6.5 Then
                SolderaFuelUsed = Interpolate(6.0, 0.5, FuelIndex, W0(12), W50(12), W0(13), W50(13), ratioW)
            ElseIf FuelIndex = 6.5 Then
                SolderaFuelUsed = W0(13) + ((W50(13) - W0(13)) * ratioW)
            ElseIf FuelIndex > 6.5 And FuelIndex < 7.0 Then
                SolderaFuelUsed = Interpolate(6.5, 0.5, FuelIndex, W0(13), W50(13), W0(14), W50(14), ratioW)
            ElseIf FuelIndex = 7.0 Then
                SolderaFuelUsed = W0(14) + ((W50(14) - W0(14)) * ratioW)
            ElseIf FuelIndex > 7.0 And FuelIndex < 7.5 Then
                ' Indexes 14 and 15 are passed, the values 700, 910, 750 and 988.
                SolderaFuelUsed = Interpolate(7.0, 0.5, FuelIndex, W0(14), W50(14), W0(15), W50(15), ratioW)
            ElseIf FuelIndex = 7.5 Then
                SolderaFuelUsed = W0(15) + ((W50(15) - W0(15)) * ratioW)
            ElseIf FuelIndex > 7.5 And FuelIndex < 8.0 Then
                SolderaFuelUsed = Interpolate(7.5, 0.5, FuelIndex, W0(15), W50(15), W0(16), W50(16), ratioW)
            ElseIf FuelIndex = 8.0 Then
                SolderaFuelUsed = W0(16) + ((W50(16) - W0(16)) * ratioW)
            ElseIf FuelIndex > 8.0 And FuelIndex < 8.5 Then
                SolderaFuelUsed = Interpolate(8.0, 0.5, FuelIndex, W0(16), W50(16), W0(17), W50(17), ratioW)
            ElseIf FuelIndex = 8.5 Then
                SolderaFuelUsed = W0(17) + ((W50(17) - W0(17)) * ratioW)
            ElseIf FuelIndex > 8.5 And FuelIndex < 9.0 Then
                SolderaFuelUsed = Interpolate(8.5, 0.5, FuelIndex, W0(17), W50(17), W0(18), W50(18), ratioW)
            ElseIf FuelIndex = 9.0 Then
                SolderaFuelUsed = W0(18) + ((W50(18) - W0(18)) * ratioW)
            ElseIf FuelIndex > 9.0 And FuelIndex < 9.5 Then
                ' Indexes 18 and 19 are passed, the values 900, 1230, 950 and 1313.
                SolderaFuelUsed = Interpolate(9.0, 0.5, FuelIndex, W0(18), W50(18), W0(19), W50(19), ratioW)
            ElseIf FuelIndex = 9.5 Then
                SolderaFuelUsed = W0(19) + ((W50(19) - W0(19)) * ratioW)
            ElseIf FuelIndex > 9.5 And FuelIndex < 10.0 Then
                SolderaFuelUsed = Interpolate(9.5, 0.5, FuelIndex, W0(19), W50(19), W0(20), W50(20), ratioW)
            ElseIf FuelIndex = 10.0 Then
                ' DragIndex 20 at FuelIndex 10.0 gives ratioW 0.4 and 1000 + (1388 - 1000) × 0.4 =
                ' 1155.2, which rounds to 1155.
                SolderaFuelUsed = W0(20) + ((W50(20) - W0(20)) * ratioW)
            ElseIf FuelIndex > 10.0 And FuelIndex < 10.5 Then
                SolderaFuelUsed = Interpolate(10.0, 0.5, FuelIndex, W0(20), W50(20), W0(21), W50(21), ratioW)
            ElseIf FuelIndex = 10.5 Then
                SolderaFuelUsed = W0(21) + ((W50(21) - W0(21)) * ratioW)
            ElseIf FuelIndex > 10.5 And FuelIndex < 11.0 Then
                SolderaFuelUsed = Interpolate(10.5, 0.5, FuelIndex, W0(21), W50(21), W0(22), W50(22), ratioW)
            ElseIf FuelIndex = 11.0 Then
                ' DragIndex 1 gives ratioW 0.02 and 1100 + (1563 - 1100) × 0.02 = 1109.26, rounded
                ' to 1109. DragIndex 49 gives 0.98 and 1553.74, rounded to 1554, close to the 1563
                ' returned at DragIndex 50.
                SolderaFuelUsed = W0(22) + ((W50(22) - W0(22)) * ratioW)
            ElseIf FuelIndex > 11.0 And FuelIndex < 11.5 Then
                SolderaFuelUsed = Interpolate(11.0, 0.5, FuelIndex, W0(22), W50(22), W0(23), W50(23), ratioW)
            ElseIf FuelIndex = 11.5 Then
                SolderaFuelUsed = W0(23) + ((W50(23) - W0(23)) * ratioW)
            ElseIf FuelIndex > 11.5 And FuelIndex < 12.0 Then
                ' Indexes 23 and 24 are the last pair passed in this band, the values 1150, 1650,
                ' 1200 and 1738.
                SolderaFuelUsed = Interpolate(11.5, 0.5, FuelIndex, W0(23), W50(23), W0(24), W50(24), ratioW)
            ElseIf FuelIndex = 12.0 Then
                ' With the drag fraction at 1 this would equal W50(24), the value the exact-50
                ' branch returns.
                SolderaFuelUsed = W0(24) + ((W50(24) - W0(24)) * ratioW)
            End If

        ElseIf DragIndex = 50 Then
            ' At DragIndex exactly 50 only the W50 row is read, and the fuel direction uses the
            ' same ratioH blend as the drag-0 branch.
            If FuelIndex = 0 Then
                ' W50(0) is 0, like the first cell of every row.
                SolderaFuelUsed = W50(0)
            ElseIf FuelIndex > 0 And FuelIndex < 0.5 Then
                Dim ratioH As Double = (FuelIndex - 0.0) / 0.5
                ' FuelIndex 0.25 gives ratioH 0.5 and 0 + 53 × 0.5 = 26.5, which rounds to the
                ' even 26.
                SolderaFuelUsed = W50(0) - ((W50(0) - W50(1)) * ratioH)
            ElseIf FuelIndex = 0.5 Then
                ' FuelIndex 0.5 returns 53. The 0 to 50 band approaches this value at the same
                ' FuelIndex as DragIndex nears 50.
                SolderaFuelUsed = W50(1)
            ElseIf FuelIndex > 0.5 And FuelIndex < 1.0 Then
                Dim ratioH As Double = (FuelIndex - 0.5) / 0.5
                ' For example, FuelIndex 0.75 gives ratioH 0.5 and 53 + (110 - 53) × 0.5 = 81.5,
                ' which rounds to the even 82.
                SolderaFuelUsed = W50(1) - ((W50(1) - W50(2)) * ratioH)
            ElseIf FuelIndex = 1.0 Then
                SolderaFuelUsed = W50(2)
            ElseIf FuelIndex > 1.0 And FuelIndex < 1.5 Then
                Dim ratioH As Double = (FuelIndex - 1.0) / 0.5
                SolderaFuelUsed = W50(2) - ((W50(2) - W50(3)) * ratioH)
            ElseIf FuelIndex = 1.5 Then
                SolderaFuelUsed = W50(3)
            ElseIf FuelIndex > 1.5 And FuelIndex < 2.0 Then
                Dim ratioH As Double = (FuelIndex - 1.5) / 0.5
                SolderaFuelUsed = W50(3) - ((W50(3) - W50(4)) * ratioH)
            ElseIf FuelIndex = 2.0 Then
                ' FuelIndex 2.0 is index 4 and returns 220.
                SolderaFuelUsed = W50(4)
            ElseIf FuelIndex > 2.0 And FuelIndex < 2.5 Then
                Dim ratioH As Double = (FuelIndex - 2.0) / 0.5
                SolderaFuelUsed = W50(4) - ((W50(4) - W50(5)) * ratioH)
            ElseIf FuelIndex = 2.5 Then
                SolderaFuelUsed = W50(5)
            ElseIf FuelIndex > 2.5 And FuelIndex < 3.0 Then
                Dim ratioH As Double = (FuelIndex - 2.5) / 0.5
                SolderaFuelUsed = W50(5) - ((W50(5) - W50(6)) * ratioH)
            ElseIf FuelIndex = 3.0 Then
                SolderaFuelUsed = W50(6)
            ElseIf FuelIndex > 3.0 And FuelIndex < 3.5 Then
                Dim ratioH As Double = (FuelIndex - 3.0) / 0.5
                SolderaFuelUsed = W50(6) - ((W50(6) - W50(7)) * ratioH)
            ElseIf FuelIndex = 3.5 Then
                SolderaFuelUsed = W50(7)
            ElseIf FuelIndex > 3.5 And FuelIndex < 4.0 Then
                Dim ratioH As Double = (FuelIndex - 3.5) / 0.5
                SolderaFuelUsed = W50(7) - ((W50(7) - W50(8)) * ratioH)
            ElseIf FuelIndex = 4.0 Then
                SolderaFuelUsed = W50(8)
            ElseIf FuelIndex > 4.0 And FuelIndex < 4.5 Then
                Dim ratioH As Double = (FuelIndex - 4.0) / 0.5
                ' FuelIndex 4.2 gives ratioH about 0.4 and 460 + (523 - 460) × 0.4 = 485.2, which
                ' rounds to 485.
                SolderaFuelUsed = W50(8) - ((W50(8) - W50(9)) * ratioH)
            ElseIf FuelIndex = 4.5 Then
                SolderaFuelUsed = W50(9)
            ElseIf FuelIndex > 4.5 And FuelIndex < 5.0 Then
                Dim ratioH As Double = (FuelIndex - 4.5) / 0.5
                SolderaFuelUsed = W50(9) - ((W50(9) - W50(10)) * ratioH)
            ElseIf FuelIndex = 5.0 Then
                SolderaFuelUsed = W50(10)
            ElseIf FuelIndex > 5.0 And FuelIndex < 5.5 Then
                Dim ratioH As Double = (FuelIndex - 5.0) / 0.5
                SolderaFuelUsed = W50(10) - ((W50(10) - W50(11)) * ratioH)
            ElseIf FuelIndex = 5.5 Then
                SolderaFuelUsed = W50(11)
            ElseIf FuelIndex > 5.5 And FuelIndex < 6.0 Then
                Dim ratioH As Double = (FuelIndex - 5.5) / 0.5
                SolderaFuelUsed = W50(11) - ((W50(11) - W50(12)) * ratioH)
            ElseIf FuelIndex = 6.0 Then
                ' FuelIndex 6.0 returns 740. In the band below, DragIndex 49 at the same FuelIndex
                ' gives 600 + 140 × 0.98 = 737.2, rounded to 737, so results climb smoothly into
                ' this exact row.
                SolderaFuelUsed = W50(12)
            ElseIf FuelIndex > 6.0 And FuelIndex < 6.5 Then
                Dim ratioH As Double = (FuelIndex - 6.0) / 0.5
                SolderaFuelUsed = W50(12) - ((W50(12) - W50(13)) * ratioH)
            ElseIf FuelIndex = 6.5 Then
                SolderaFuelUsed = W50(13)
            ElseIf FuelIndex > 6.5 And FuelIndex < 7.0 Then
                Dim ratioH As Double = (FuelIndex - 6.5) / 0.5
                SolderaFuelUsed = W50(13) - ((W50(13) - W50(14)) * ratioH)
            ElseIf FuelIndex = 7.0 Then
                SolderaFuelUsed = W50(14)
            ElseIf FuelIndex > 7.0 And FuelIndex < 7.5 Then
                Dim ratioH As Double = (FuelIndex - 7.0) / 0.5
                SolderaFuelUsed = W50(14) - ((W50(14) - W50(15)) * ratioH)
            ElseIf FuelIndex = 7.5 Then
                SolderaFuelUsed = W50(15)
            ElseIf FuelIndex > 7.5 And FuelIndex < 8.0 Then
                Dim ratioH As Double = (FuelIndex - 7.5) / 0.5
                SolderaFuelUsed = W50(15) - ((W50(15) - W50(16)) * ratioH)
            ElseIf FuelIndex = 8.0 Then
                ' FuelIndex 8.0 is index 16 and returns 1070.
                SolderaFuelUsed = W50(16)
            ElseIf FuelIndex > 8.0 And FuelIndex < 8.5 Then
                Dim ratioH As Double = (FuelIndex - 8.0) / 0.5
                SolderaFuelUsed = W50(16) - ((W50(16) - W50(17)) * ratioH)
            ElseIf FuelIndex = 8.5 Then
                SolderaFuelUsed = W50(17)
            ElseIf FuelIndex > 8.5 And FuelIndex < 9.0 Then
                Dim ratioH As Double = (FuelIndex - 8.5) / 0.5
                SolderaFuelUsed = W50(17) - ((W50(17) - W50(18)) * ratioH)
            ElseIf FuelIndex = 9.0 Then
                SolderaFuelUsed = W50(18)
            ElseIf FuelIndex > 9.0 And FuelIndex < 9.5 Then
                Dim ratioH As Double = (FuelIndex - 9.0) / 0.5
                SolderaFuelUsed = W50(18) - ((W50(18) - W50(19)) * ratioH)
            ElseIf FuelIndex = 9.5 Then
                SolderaFuelUsed = W50(19)
            ElseIf FuelIndex > 9.5 And FuelIndex < 10.0 Then
                Dim ratioH As Double = (FuelIndex - 9.5) / 0.5
                SolderaFuelUsed = W50(19) - ((W50(19) - W50(20)) * ratioH)
            ElseIf FuelIndex = 10.0 Then
                SolderaFuelUsed = W50(20)
            ElseIf FuelIndex > 10.0 And FuelIndex < 10.5 Then
                Dim ratioH As Double = (FuelIndex - 10.0) / 0.5
                ' FuelIndex 10.4 gives ratioH about 0.8 and 1388 + (1475 - 1388) × 0.8 = 1457.6,
                ' which rounds to 1458.
                SolderaFuelUsed = W50(20) - ((W50(20) - W50(21)) * ratioH)
            ElseIf FuelIndex = 10.5 Then
                SolderaFuelUsed = W50(21)
            ElseIf FuelIndex > 10.5 And FuelIndex < 11.0 Then
                Dim ratioH As Double = (FuelIndex - 10.5) / 0.5
                SolderaFuelUsed = W50(21) - ((W50(21) - W50(22)) * ratioH)
            ElseIf FuelIndex = 11.0 Then
                SolderaFuelUsed = W50(22)
            ElseIf FuelIndex > 11.0 And FuelIndex < 11.5 Then
                Dim ratioH As Double = (FuelIndex - 11.0) / 0.5
                SolderaFuelUsed = W50(22) - ((W50(22) - W50(23)) * ratioH)
            ElseIf FuelIndex = 11.5 Then
                SolderaFuelUsed = W50(23)
            ElseIf FuelIndex > 11.5 And FuelIndex < 12.0 Then
                Dim ratioH As Double = (FuelIndex - 11.5) / 0.5
                ' FuelIndex 11.9 gives ratioH about 0.8 and 1650 + (1738 - 1650) × 0.8 = 1720.4,
                ' which rounds to 1720.
                SolderaFuelUsed = W50(23) - ((W50(23) - W50(24)) * ratioH)
            ElseIf FuelIndex = 12.0 Then
                ' FuelIndex 12.0 is index 24, the last cell of the drag-50 row.
                SolderaFuelUsed = W50(24)
            End If

        ElseIf DragIndex > 50 And DragIndex < 100 Then
            ' For example, DragIndex 60 gives (60 - 50) / 50.0 = 0.2.
            Dim ratioW As Double = (DragIndex - 50) / 50.0
            ' ratioW above comes from the Visual Basic / operator, which yields a Double even when
            ' DragIndex - 50 is an Integer. So DragIndex 51 gives 0.02 instead of being truncated
            ' to 0.
            If FuelIndex = 0 Then
                ' W50(0) and W100(0) are both 0, so the lower-row cell alone is also the blended
                ' value.
                SolderaFuelUsed = W50(0)
            ElseIf FuelIndex > 0 And FuelIndex < 0.5 Then
                ' Indexes 0 and 1 of rows 50 and 100 are passed, the values 0, 0, 53 and 55.
                SolderaFuelUsed = Interpolate(0.0, 0.5, FuelIndex, W50(0), W100(0), W50(1), W100(1), ratioW)
            ElseIf FuelIndex = 0.5 Then
                ' For example, DragIndex 60 with FuelIndex 0.5 gives 53 + (55 - 53) × 0.2 = 53.4,
                ' which rounds to 53.
                SolderaFuelUsed = W50(1) + ((W100(1) - W50(1)) * ratioW)
            ElseIf FuelIndex > 0.5 And FuelIndex < 1.0 Then
                SolderaFuelUsed = Interpolate(0.5, 0.5, FuelIndex, W50(1), W100(1), W50(2), W100(2), ratioW)
            ElseIf FuelIndex = 1.0 Then
                ' DragIndex 90 at FuelIndex 1.0 gives ratioW 0.8 and 110 + (120 - 110) × 0.8 =
                ' 118.
                SolderaFuelUsed = W50(2) + ((W100(2) - W50(2)) * ratioW)
            ElseIf FuelIndex > 1.0 And FuelIndex < 1.5 Then
                SolderaFuelUsed = Interpolate(1.0, 0.5, FuelIndex, W50(2), W100(2), W50(3), W100(3), ratioW)
            ElseIf FuelIndex = 1.5 Then
                SolderaFuelUsed = W50(3) + ((W100(3) - W50(3)) * ratioW)
            ElseIf FuelIndex > 1.5 And FuelIndex < 2.0 Then
                SolderaFuelUsed = Interpolate(1.5, 0.5, FuelIndex, W50(3), W100(3), W50(4), W100(4), ratioW)
            ElseIf FuelIndex = 2.0 Then
                ' DragIndex 70 at FuelIndex 2.0 gives ratioW 0.4 and 220 + (240 - 220) × 0.4 =
                ' 228.
                SolderaFuelUsed = W50(4) + ((W100(4) - W50(4)) * ratioW)
            ElseIf FuelIndex > 2.0 And FuelIndex < 2.5 Then
                SolderaFuelUsed = Interpolate(2.0, 0.5, FuelIndex, W50(4), W100(4), W50(5), W100(5), ratioW)
            ElseIf FuelIndex = 2.5 Then
                SolderaFuelUsed = W50(5) + ((W100(5) - W50(5)) * ratioW)
            ElseIf FuelIndex > 2.5 And FuelIndex < 3.0 Then
                ' Indexes 5 and 6 are passed, the values 275, 300, 335 and 370.
                SolderaFuelUsed = Interpolate(2.5, 0.5, FuelIndex, W50(5), W100(5), W50(6), W100(6), ratioW)
            ElseIf FuelIndex = 3.0 Then
                SolderaFuelUsed = W50(6) + ((W100(6) - W50(6)) * ratioW)
            ElseIf FuelIndex > 3.0 And FuelIndex < 3.5 Then
                SolderaFuelUsed = Interpolate(3.0, 0.5, FuelIndex, W50(6), W100(6), W50(7), W100(7), ratioW)
            ElseIf FuelIndex = 3.5 Then
                SolderaFuelUsed = W50(7) + ((W100(7) - W50(7)) * ratioW)
            ElseIf FuelIndex > 3.5 And FuelIndex < 4.0 Then
                SolderaFuelUsed = Interpolate(3.5, 0.5, FuelIndex, W50(7), W100(7), W50(8), W100(8), ratioW)
            ElseIf FuelIndex = 4.0 Then
                SolderaFuelUsed = W50(8) + ((W100(8) - W50(8)) * ratioW)
            ElseIf FuelIndex > 4.0 And FuelIndex < 4.5 Then
                SolderaFuelUsed = Interpolate(4.0, 0.5, FuelIndex, W50(8), W100(8), W50(9), W100(9), ratioW)
            ElseIf FuelIndex = 4.5 Then
                SolderaFuelUsed = W50(9) + ((W100(9) - W50(9)) * ratioW)
            ElseIf FuelIndex > 4.5 And FuelIndex < 5.0 Then
                SolderaFuelUsed = Interpolate(4.5, 0.5, FuelIndex, W50(9), W100(9), W50(10), W100(10), ratioW)
            ElseIf FuelIndex = 5.0 Then
                ' DragIndex 75 at FuelIndex 5.0 gives ratioW 0.5 and 590 + (680 - 590) × 0.5 =
                ' 635.
                SolderaFuelUsed = W50(10) + ((W100(10) - W50(10)) * ratioW)
            ElseIf FuelIndex > 5.0 And FuelIndex < 5.5 Then
                SolderaFuelUsed = Interpolate(5.0, 0.5, FuelIndex, W50(10), W100(10), W50(11), W100(11), ratioW)
            ElseIf FuelIndex = 5.5 Then
                SolderaFuelUsed = W50(11) + ((W100(11) - W50(11)) * ratioW)
            ElseIf FuelIndex > 5.5 And FuelIndex < 6.0 Then
                SolderaFuelUsed = Interpolate(5.5, 0.5, FuelIndex, W50(11), W100(11), W50(12), W100(12), ratioW)
            ElseIf FuelIndex = 6.0 Then
                SolderaFuelUsed = W50(12) + ((W100(12) - W50(12)) * ratioW)
            ElseIf FuelIndex > 6.0 And FuelIndex < 6.5 Then
                SolderaFuelUsed = Interpolate(6.0, 0.5, FuelIndex, W50(12), W100(12), W50(13), W100(13), ratioW)
            ElseIf FuelIndex = 6.5 Then
                SolderaFuelUsed = W50(13) + ((W100(13) - W50(13)) * ratioW)
            ElseIf FuelIndex > 6.5 And FuelIndex < 7.0 Then
                SolderaFuelUsed = Interpolate(6.5, 0.5, FuelIndex, W50(13), W100(13), W50(14), W100(14), ratioW)
            ElseIf FuelIndex = 7.0 Then
                SolderaFuelUsed = W50(14) + ((W100(14) - W50(14)) * ratioW)
            ElseIf FuelIndex > 7.0 And FuelIndex < 7.5 Then
                SolderaFuelUsed = Interpolate(7.0, 0.5, FuelIndex, W50(14), W100(14), W50(15), W100(15), ratioW)
            ElseIf FuelIndex = 7.5 Then
                SolderaFuelUsed = W50(15) + ((W100(15) - W50(15)) * ratioW)
            ElseIf FuelIndex > 7.5 And FuelIndex < 8.0 Then
                ' Indexes 15 and 16 are passed, the values 988, 1225, 1070 and 1340.
                SolderaFuelUsed = Interpolate(7.5, 0.5, FuelIndex, W50(15), W100(15), W50(16), W100(16), ratioW)
            ElseIf FuelIndex = 8.0 Then
                SolderaFuelUsed = W50(16) + ((W100(16) - W50(16)) * ratioW)
            ElseIf FuelIndex > 8.0 And FuelIndex < 8.5 Then
                SolderaFuelUsed = Interpolate(8.0, 0.5, FuelIndex, W50(16), W100(16), W50(17), W100(17), ratioW)
            ElseIf FuelIndex = 8.5 Then
                SolderaFuelUsed = W50(17) + ((W100(17) - W50(17)) * ratioW)
            ElseIf FuelIndex > 8.5 And FuelIndex < 9.0 Then
                SolderaFuelUsed = Interpolate(8.5, 0.5, FuelIndex, W50(17), W100(17), W50(18), W100(18), ratioW)
            ElseIf FuelIndex = 9.0 Then
                SolderaFuelUsed = W50(18) + ((W100(18) - W50(18)) * ratioW)
            ElseIf FuelIndex > 9.0 And FuelIndex < 9.5 Then
                SolderaFuelUsed = Interpolate(9.0, 0.5, FuelIndex, W50(18), W100(18), W50(19), W100(19), ratioW)
            ElseIf FuelIndex = 9.5 Then
                SolderaFuelUsed = W50(19) + ((W100(19) - W50(19)) * ratioW)
            ElseIf FuelIndex > 9.5 And FuelIndex < 10.0 Then
                SolderaFuelUsed = Interpolate(9.5, 0.5, FuelIndex, W50(19), W100(19), W50(20), W100(20), ratioW)
            ElseIf FuelIndex = 10.0 Then
                SolderaFuelUsed = W50(20) + ((W100(20) - W50(20)) * ratioW)
            ElseIf FuelIndex > 10.0 And FuelIndex < 10.5 Then
                SolderaFuelUsed = Interpolate(10.0, 0.5, FuelIndex, W50(20), W100(20), W50(21), W100(21), ratioW)
            ElseIf FuelIndex = 10.5 Then
                ' DragIndex 80 at FuelIndex 10.5 gives ratioW 0.6 and 1475 + (1900 - 1475) × 0.6 =
                ' 1730.
                SolderaFuelUsed = W50(21) + ((W100(21) - W50(21)) * ratioW)
            ElseIf FuelIndex > 10.5 And FuelIndex < 11.0 Then
                SolderaFuelUsed = Interpolate(10.5, 0.5, FuelIndex, W50(21), W100(21), W50(22), W100(22), ratioW)
            ElseIf FuelIndex = 11.0 Then
                SolderaFuelUsed = W50(22) + ((W100(22) - W50(22)) * ratioW)
            ElseIf FuelIndex > 11.0 And FuelIndex < 11.5 Then
                SolderaFuelUsed = Interpolate(11.0, 0.5, FuelIndex, W50(22), W100(22), W50(23), W100(23), ratioW)
            ElseIf FuelIndex = 11.5 Then
                SolderaFuelUsed = W50(23) + ((W100(23) - W50(23)) * ratioW)
            ElseIf FuelIndex > 11.5 And FuelIndex < 12.0 Then
                ' The upper-row cells W100(23) and W100(24) are both 1900, so across this fuel
                ' step only the lower row changes, from 1650 to 1738.
                SolderaFuelUsed = Interpolate(11.5, 0.5, FuelIndex, W50(23), W100(23), W50(24), W100(24), ratioW)
            ElseIf FuelIndex = 12.0 Then
                ' DragIndex 99 gives ratioW 0.98 and 1738 + (1900 - 1738) × 0.98 = 1896.76,
                ' rounded to 1897. That is just under the 1900 returned at DragIndex 100.
                SolderaFuelUsed = W50(24) + ((W100(24) - W50(24)) * ratioW)
            End If

        ElseIf DragIndex = 100 Then
            ' At DragIndex exactly 100 only the W100 row is read. From FuelIndex 10.5 up, both
            ' cells of each step are 1900, so the result stays 1900.
            If FuelIndex = 0 Then
                ' W100(0) is 0.
                SolderaFuelUsed = W100(0)
            ElseIf FuelIndex > 0 And FuelIndex < 0.5 Then
                Dim ratioH As Double = (FuelIndex - 0.0) / 0.5
                ' FuelIndex 0.1 gives ratioH about 0.2 and 0 + 55 × 0.2 = 11.
                SolderaFuelUsed = W100(0) - ((W100(0) - W100(1)) * ratioH)
            ElseIf FuelIndex = 0.5 Then
                SolderaFuelUsed = W100(1)
            ElseIf FuelIndex > 0.5 And FuelIndex < 1.0 Then
                Dim ratioH As Double = (FuelIndex - 0.5) / 0.5
                SolderaFuelUsed = W100(1) - ((W100(1) - W100(2)) * ratioH)
            ElseIf FuelIndex = 1.0 Then
                SolderaFuelUsed = W100(2)
            ElseIf FuelIndex > 1.0 And FuelIndex < 1.5 Then
                Dim ratioH As Double = (FuelIndex - 1.0) / 0.5
                SolderaFuelUsed = W100(2) - ((W100(2) - W100(3)) * ratioH)
            ElseIf FuelIndex = 1.5 Then
                SolderaFuelUsed = W100(3)
            ElseIf FuelIndex > 1.5 And FuelIndex < 2.0 Then
                Dim ratioH As Double = (FuelIndex - 1.5) / 0.5
                SolderaFuelUsed = W100(3) - ((W100(3) - W100(4)) * ratioH)
            ElseIf FuelIndex = 2.0 Then
                SolderaFuelUsed = W100(4)
            ElseIf FuelIndex > 2.0 And FuelIndex < 2.5 Then
                Dim ratioH As Double = (FuelIndex - 2.0) / 0.5
                SolderaFuelUsed = W100(4) - ((W100(4) - W100(5)) * ratioH)
            ElseIf FuelIndex = 2.5 Then
                SolderaFuelUsed = W100(5)
            ElseIf FuelIndex > 2.5 And FuelIndex < 3.0 Then
                Dim ratioH As Double = (FuelIndex - 2.5) / 0.5
                SolderaFuelUsed = W100(5) - ((W100(5) - W100(6)) * ratioH)
            ElseIf FuelIndex = 3.0 Then
                ' FuelIndex 3.0 is index 6 and returns 370.
                SolderaFuelUsed = W100(6)
            ElseIf FuelIndex > 3.0 And FuelIndex < 3.5 Then
                Dim ratioH As Double = (FuelIndex - 3.0) / 0.5
                SolderaFuelUsed = W100(6) - ((W100(6) - W100(7)) * ratioH)
            ElseIf FuelIndex = 3.5 Then
                SolderaFuelUsed = W100(7)
            ElseIf FuelIndex > 3.5 And FuelIndex < 4.0 Then
                Dim ratioH As Double = (FuelIndex - 3.5) / 0.5
                SolderaFuelUsed = W100(7) - ((W100(7) - W100(8)) * ratioH)
            ElseIf FuelIndex = 4.0 Then
                SolderaFuelUsed = W100(8)
            ElseIf FuelIndex > 4.0 And FuelIndex < 4.5 Then
                Dim ratioH As Double = (FuelIndex - 4.0) / 0.5
                SolderaFuelUsed = W100(8) - ((W100(8) - W100(9)) * ratioH)
            ElseIf FuelIndex = 4.5 Then
                SolderaFuelUsed = W100(9)
            ElseIf FuelIndex > 4.5 And FuelIndex < 5.0 Then
                Dim ratioH As Double = (FuelIndex - 4.5) / 0.5
                SolderaFuelUsed = W100(9) - ((W100(9) - W100(10)) * ratioH)
            ElseIf FuelIndex = 5.0 Then
                SolderaFuelUsed = W100(10)
            ElseIf FuelIndex > 5.0 And FuelIndex < 5.5 Then
                Dim ratioH As Double = (FuelIndex - 5.0) / 0.5
                ' For example, FuelIndex 5.25 gives ratioH 0.5 and 680 + (780 - 680) × 0.5 = 730.
                SolderaFuelUsed = W100(10) - ((W100(10) - W100(11)) * ratioH)
            ElseIf FuelIndex = 5.5 Then
                SolderaFuelUsed = W100(11)
            ElseIf FuelIndex > 5.5 And FuelIndex < 6.0 Then
                Dim ratioH As Double = (FuelIndex - 5.5) / 0.5
                ' FuelIndex 5.6 gives ratioH about 0.2 and 780 + (880 - 780) × 0.2 = 800.
                SolderaFuelUsed = W100(11) - ((W100(11) - W100(12)) * ratioH)
            ElseIf FuelIndex = 6.0 Then
                SolderaFuelUsed = W100(12)
            ElseIf FuelIndex > 6.0 And FuelIndex < 6.5 Then
                Dim ratioH As Double = (FuelIndex - 6.0) / 0.5
                SolderaFuelUsed = W100(12) - ((W100(12) - W100(13)) * ratioH)
            ElseIf FuelIndex = 6.5 Then
                SolderaFuelUsed = W100(13)
            ElseIf FuelIndex > 6.5 And FuelIndex < 7.0 Then
                Dim ratioH As Double = (FuelIndex - 6.5) / 0.5
                SolderaFuelUsed = W100(13) - ((W100(13) - W100(14)) * ratioH)
            ElseIf FuelIndex = 7.0 Then
                SolderaFuelUsed = W100(14)
            ElseIf FuelIndex > 7.0 And FuelIndex < 7.5 Then
                Dim ratioH As Double = (FuelIndex - 7.0) / 0.5
                SolderaFuelUsed = W100(14) - ((W100(14) - W100(15)) * ratioH)
            ElseIf FuelIndex = 7.5 Then
                SolderaFuelUsed = W100(15)
            ElseIf FuelIndex > 7.5 And FuelIndex < 8.0 Then
                Dim ratioH As Double = (FuelIndex - 7.5) / 0.5
                SolderaFuelUsed = W100(15) - ((W100(15) - W100(16)) * ratioH)
            ElseIf FuelIndex = 8.0 Then
                ' FuelIndex 8.0 is index 16 and returns 1340.
                SolderaFuelUsed = W100(16)
            ElseIf FuelIndex > 8.0 And FuelIndex < 8.5 Then
                Dim ratioH As Double = (FuelIndex - 8.0) / 0.5
                SolderaFuelUsed = W100(16) - ((W100(16) - W100(17)) * ratioH)
            ElseIf FuelIndex = 8.5 Then
                SolderaFuelUsed = W100(17)
            ElseIf FuelIndex > 8.5 And FuelIndex < 9.0 Then
                Dim ratioH As Double = (FuelIndex - 8.5) / 0.5
                SolderaFuelUsed = W100(17) - ((W100(17) - W100(18)) * ratioH)
            ElseIf FuelIndex = 9.0 Then
                SolderaFuelUsed = W100(18)
            ElseIf FuelIndex > 9.0 And FuelIndex < 9.5 Then
                Dim ratioH As Double = (FuelIndex - 9.0) / 0.5
                SolderaFuelUsed = W100(18) - ((W100(18) - W100(19)) * ratioH)
            ElseIf FuelIndex = 9.5 Then
                SolderaFuelUsed = W100(19)
            ElseIf FuelIndex > 9.5 And FuelIndex < 10.0 Then
                Dim ratioH As Double = (FuelIndex - 9.5) / 0.5
                SolderaFuelUsed = W100(19) - ((W100(19) - W100(20)) * ratioH)
            ElseIf FuelIndex = 10.0 Then
                SolderaFuelUsed = W100(20)
            ElseIf FuelIndex > 10.0 And FuelIndex < 10.5 Then
                Dim ratioH As Double = (FuelIndex - 10.0) / 0.5
                ' FuelIndex 10.3 gives ratioH about 0.6 and 1775 + (1900 - 1775) × 0.6 = 1850.
                SolderaFuelUsed = W100(20) - ((W100(20) - W100(21)) * ratioH)
            ElseIf FuelIndex = 10.5 Then
                ' FuelIndex 10.5 is index 21, the first cell of the flat stretch on this row.
                SolderaFuelUsed = W100(21)
            ElseIf FuelIndex > 10.5 And FuelIndex < 11.0 Then
                Dim ratioH As Double = (FuelIndex - 10.5) / 0.5
                SolderaFuelUsed = W100(21) - ((W100(21) - W100(22)) * ratioH)
            ElseIf FuelIndex = 11.0 Then
                SolderaFuelUsed = W100(22)
            ElseIf FuelIndex > 11.0 And FuelIndex < 11.5 Then
                Dim ratioH As Double = (FuelIndex - 11.0) / 0.5
                ' W100(22) - W100(23) is 0, so the product is 0 for any ratioH and the result
                ' stays exactly 1900.
                SolderaFuelUsed = W100(22) - ((W100(22) - W100(23)) * ratioH)
            ElseIf FuelIndex = 11.5 Then
                SolderaFuelUsed = W100(23)
            ElseIf FuelIndex > 11.5 And FuelIndex < 12.0 Then
                Dim ratioH As Double = (FuelIndex - 11.5) / 0.5
                SolderaFuelUsed = W100(23) - ((W100(23) - W100(24)) * ratioH)
            ElseIf FuelIndex = 12.0 Then
                ' This is the plateau value of 1900, the same as every drag-100 point from
                ' FuelIndex 10.5 up.
                SolderaFuelUsed = W100(24)
            End If

        ElseIf DragIndex > 100 And DragIndex < 150 Then
            ' This is the fraction of the way from row 100 to row 150. For example, DragIndex 120
            ' gives 0.4.
            Dim ratioW As Double = (DragIndex - 100) / 50.0
            ' On the exact fuel grid points of this band, the result lies between the two cells it
            ' blends. This holds because ratioW stays strictly between 0 and 1 for DragIndex 101
            ' to 149.
            If FuelIndex = 0 Then
                SolderaFuelUsed = W100(0)
            ElseIf FuelIndex > 0 And FuelIndex < 0.5 Then
                SolderaFuelUsed = Interpolate(0.0, 0.5, FuelIndex, W100(0), W150(0), W100(1), W150(1), ratioW)
            ElseIf FuelIndex = 0.5 Then
                ' DragIndex 110 at FuelIndex 0.5 gives ratioW 0.2 and 55 + (58 - 55) × 0.2 = 55.6,
                ' which rounds to 56.
                SolderaFuelUsed = W100(1) + ((W150(1) - W100(1)) * ratioW)
            ElseIf FuelIndex > 0.5 And FuelIndex < 1.0 Then
                SolderaFuelUsed = Interpolate(0.5, 0.5, FuelIndex, W100(1), W150(1), W100(2), W150(2), ratioW)
            ElseIf FuelIndex = 1.0 Then
                SolderaFuelUsed = W100(2) + ((W150(2) - W100(2)) * ratioW)
            ElseIf FuelIndex > 1.0 And FuelIndex < 1.5 Then
                SolderaFuelUsed = Interpolate(1.0, 0.5, FuelIndex, W100(2), W150(2), W100(3), W150(3), ratioW)
            ElseIf FuelIndex = 1.5 Then
                SolderaFuelUsed = W100(3) + ((W150(3) - W100(3)) * ratioW)
            ElseIf FuelIndex > 1.5 And FuelIndex < 2.0 Then
                SolderaFuelUsed = Interpolate(1.5, 0.5, FuelIndex, W100(3), W150(3), W100(4), W150(4), ratioW)
            ElseIf FuelIndex = 2.0 Then
                ' For example, DragIndex 120 with FuelIndex 2.0 gives 240 + (250 - 240) × 0.4 =
                ' 244.
                SolderaFuelUsed = W100(4) + ((W150(4) - W100(4)) * ratioW)
            ElseIf FuelIndex > 2.0 And FuelIndex < 2.5 Then
                SolderaFuelUsed = Interpolate(2.0, 0.5, FuelIndex, W100(4), W150(4), W100(5), W150(5), ratioW)
            ElseIf FuelIndex = 2.5 Then
                SolderaFuelUsed = W100(5) + ((W150(5) - W100(5)) * ratioW)
            ElseIf FuelIndex > 2.5 And FuelIndex < 3.0 Then
                SolderaFuelUsed = Interpolate(2.5, 0.5, FuelIndex, W100(5), W150(5), W100(6), W150(6), ratioW)
            ElseIf FuelIndex = 3.0 Then
                SolderaFuelUsed = W100(6) + ((W150(6) - W100(6)) * ratioW)
            ElseIf FuelIndex > 3.0 And FuelIndex < 3.5 Then
                SolderaFuelUsed = Interpolate(3.0, 0.5, FuelIndex, W100(6), W150(6), W100(7), W150(7), ratioW)
            ElseIf FuelIndex = 3.5 Then
                ' DragIndex 125 at FuelIndex 3.5 gives ratioW 0.5 and 445 + (463 - 445) × 0.5 =
                ' 454.
                SolderaFuelUsed = W100(7) + ((W150(7) - W100(7)) * ratioW)
            ElseIf FuelIndex > 3.5 And FuelIndex < 4.0 Then
                SolderaFuelUsed = Interpolate(3.5, 0.5, FuelIndex, W100(7), W150(7), W100(8), W150(8), ratioW)
            ElseIf FuelIndex = 4.0 Then
                SolderaFuelUsed = W100(8) + ((W150(8) - W100(8)) * ratioW)
            ElseIf FuelIndex > 4.0 And FuelIndex < 4.5 Then
                SolderaFuelUsed = Interpolate(4.0, 0.5, FuelIndex, W100(8), W150(8), W100(9), W150(9), ratioW)
            ElseIf FuelIndex = 4.5 Then
                SolderaFuelUsed = W100(9) + ((W150(9) - W100(9)) * ratioW)
            ElseIf FuelIndex > 4.5 And FuelIndex < 5.0 Then
                SolderaFuelUsed = Interpolate(4.5, 0.5, FuelIndex, W100(9), W150(9), W100(10), W150(10), ratioW)
            ElseIf FuelIndex = 5.0 Then
                ' DragIndex 140 at FuelIndex 5.0 gives ratioW 0.8 and 680 + (740 - 680) × 0.8 =
                ' 728.
                SolderaFuelUsed = W100(10) + ((W150(10) - W100(10)) * ratioW)
            ElseIf FuelIndex > 5.0 And FuelIndex < 5.5 Then
                SolderaFuelUsed = Interpolate(5.0, 0.5, FuelIndex, W100(10), W150(10), W100(11), W150(11), ratioW)
            ElseIf FuelIndex = 5.5 Then
                SolderaFuelUsed = W100(11) + ((W150(11) - W100(11)) * ratioW)
            ElseIf FuelIndex > 5.5 And FuelIndex < 6.0 Then
                SolderaFuelUsed = Interpolate(5.5, 0.5, FuelIndex, W100(11), W150(11), W100(12), W150(12), ratioW)
            ElseIf FuelIndex = 6.0 Then
                SolderaFuelUsed = W100(12) + ((W150(12) - W100(12)) * ratioW)
            ElseIf FuelIndex > 6.0 And FuelIndex < 6.5 Then
                SolderaFuelUsed = Interpolate(6.0, 0.5, FuelIndex, W100(12), W150(12), W100(13), W150(13), ratioW)
            ElseIf FuelIndex = 6.5 Then
                SolderaFuelUsed = W100(13) + ((W150(13) - W100(13)) * ratioW)
            ElseIf FuelIndex > 6.5 And FuelIndex < 7.0 Then
                SolderaFuelUsed = Interpolate(6.5, 0.5, FuelIndex, W100(13), W150(13), W100(14), W150(14), ratioW)
            ElseIf FuelIndex = 7.0 Then
                ' DragIndex 130 at FuelIndex 7.0 gives ratioW 0.6 and 1120 + (1283 - 1120) × 0.6 =
                ' 1217.8, which rounds to 1218.
                SolderaFuelUsed = W100(14) + ((W150(14) - W100(14)) * ratioW)
            ElseIf FuelIndex > 7.0 And FuelIndex < 7.5 Then
                SolderaFuelUsed = Interpolate(7.0, 0.5, FuelIndex, W100(14), W150(14), W100(15), W150(15), ratioW)
            ElseIf FuelIndex = 7.5 Then
                SolderaFuelUsed = W100(15) + ((W150(15) - W100(15)) * ratioW)
            ElseIf FuelIndex > 7.5 And FuelIndex < 8.0 Then
                SolderaFuelUsed = Interpolate(7.5, 0.5, FuelIndex, W100(15), W150(15), W100(16), W150(16), ratioW)
            ElseIf FuelIndex = 8.0 Then
                SolderaFuelUsed = W100(16) + ((W150(16) - W100(16)) * ratioW)
            ElseIf FuelIndex > 8.0 And FuelIndex < 8.5 Then
                SolderaFuelUsed = Interpolate(8.0, 0.5, FuelIndex, W100(16), W150(16), W100(17), W150(17), ratioW)
            ElseIf FuelIndex = 8.5 Then
                SolderaFuelUsed = W100(17) + ((W150(17) - W100(17)) * ratioW)
            ElseIf FuelIndex > 8.5 And FuelIndex < 9.0 Then
                SolderaFuelUsed = Interpolate(8.5, 0.5, FuelIndex, W100(17), W150(17), W100(18), W150(18), ratioW)
            ElseIf FuelIndex = 9.0 Then
                SolderaFuelUsed = W100(18) + ((W150(18) - W100(18)) * ratioW)
            ElseIf FuelIndex > 9.0 And FuelIndex < 9.5 Then
                SolderaFuelUsed = Interpolate(9.0, 0.5, FuelIndex, W100(18), W150(18), W100(19), W150(19), ratioW)
            ElseIf FuelIndex = 9.5 Then
                SolderaFuelUsed = W100(19) + ((W150(19) - W100(19)) * ratioW)
            ElseIf FuelIndex > 9.5 And FuelIndex < 10.0 Then
                SolderaFuelUsed = Interpolate(9.5, 0.5, FuelIndex, W100(19), W150(19), W100(20), W150(20), ratioW)
            ElseIf FuelIndex = 10.0 Then
                ' DragIndex 149 at FuelIndex 10.0 gives ratioW 0.98 and 1775 + (1935 - 1775) ×
                ' 0.98 = 1931.8, rounded to 1932. That sits next to the 1935 returned at DragIndex
                ' 150.
                SolderaFuelUsed = W100(20) + ((W150(20) - W100(20)) * ratioW)
            ElseIf FuelIndex > 10.0 And FuelIndex < 10.5 Then
                SolderaFuelUsed = Interpolate(10.0, 0.5, FuelIndex, W100(20), W150(20), W100(21), W150(21), ratioW)
            ElseIf FuelIndex = 10.5 Then
                ' DragIndex 101 at FuelIndex 10.5 gives ratioW 0.02 and 1900 + (1935 - 1900) ×
                ' 0.02 = 1900.7, which rounds to 1901.
                SolderaFuelUsed = W100(21) + ((W150(21) - W100(21)) * ratioW)
            ElseIf FuelIndex > 10.5 And FuelIndex < 11.0 Then
                SolderaFuelUsed = Interpolate(10.5, 0.5, FuelIndex, W100(21), W150(21), W100(22), W150(22), ratioW)
            ElseIf FuelIndex = 11.0 Then
                SolderaFuelUsed = W100(22) + ((W150(22) - W100(22)) * ratioW)
            ElseIf FuelIndex > 11.0 And FuelIndex < 11.5 Then
                SolderaFuelUsed = Interpolate(11.0, 0.5, FuelIndex, W100(22), W150(22), W100(23), W150(23), ratioW)
            ElseIf FuelIndex = 11.5 Then
                SolderaFuelUsed = W100(23) + ((W150(23) - W100(23)) * ratioW)
            ElseIf FuelIndex > 11.5 And FuelIndex < 12.0 Then
                ' Here each row has the same value on both fuel points (1900 for drag 100 and 1935
                ' for drag 150), so only the drag fraction separates the cells.
                SolderaFuelUsed = Interpolate(11.5, 0.5, FuelIndex, W100(23), W150(23), W100(24), W150(24), ratioW)
            ElseIf FuelIndex = 12.0 Then
                ' For example, DragIndex 140 gives a fraction of 0.8 and 1900 + (1935 - 1900) ×
                ' 0.8 = 1928.
                SolderaFuelUsed = W100(24) + ((W150(24) - W100(24)) * ratioW)
            End If

        ElseIf DragIndex = 150 Then
            ' At DragIndex exactly 150 only the W150 row is read, and it holds 1935 from FuelIndex
            ' 9.5 up.
            If FuelIndex = 0 Then
                ' W150(0) is 0.
                SolderaFuelUsed = W150(0)
            ElseIf FuelIndex > 0 And FuelIndex < 0.5 Then
                Dim ratioH As Double = (FuelIndex - 0.0) / 0.5
                SolderaFuelUsed = W150(0) - ((W150(0) - W150(1)) * ratioH)
            ElseIf FuelIndex = 0.5 Then
                SolderaFuelUsed = W150(1)
            ElseIf FuelIndex > 0.5 And FuelIndex < 1.0 Then
                Dim ratioH As Double = (FuelIndex - 0.5) / 0.5
                SolderaFuelUsed = W150(1) - ((W150(1) - W150(2)) * ratioH)
            ElseIf FuelIndex = 1.0 Then
                SolderaFuelUsed = W150(2)
            ElseIf FuelIndex > 1.0 And FuelIndex < 1.5 Then
                Dim ratioH As Double = (FuelIndex - 1.0) / 0.5
                SolderaFuelUsed = W150(2) - ((W150(2) - W150(3)) * ratioH)
            ElseIf FuelIndex = 1.5 Then
                SolderaFuelUsed = W150(3)
            ElseIf FuelIndex > 1.5 And FuelIndex < 2.0 Then
                Dim ratioH As Double = (FuelIndex - 1.5) / 0.5
                SolderaFuelUsed = W150(3) - ((W150(3) - W150(4)) * ratioH)
            ElseIf FuelIndex = 2.0 Then
                SolderaFuelUsed = W150(4)
            ElseIf FuelIndex > 2.0 And FuelIndex < 2.5 Then
                Dim ratioH As Double = (FuelIndex - 2.0) / 0.5
                ' FuelIndex 2.2 gives ratioH about 0.4 and 250 + (320 - 250) × 0.4 = 278.
                SolderaFuelUsed = W150(4) - ((W150(4) - W150(5)) * ratioH)
            ElseIf FuelIndex = 2.5 Then
                SolderaFuelUsed = W150(5)
            ElseIf FuelIndex > 2.5 And FuelIndex < 3.0 Then
                Dim ratioH As Double = (FuelIndex - 2.5) / 0.5
                SolderaFuelUsed = W150(5) - ((W150(5) - W150(6)) * ratioH)
            ElseIf FuelIndex = 3.0 Then
                SolderaFuelUsed = W150(6)
            ElseIf FuelIndex > 3.0 And FuelIndex < 3.5 Then
                Dim ratioH As Double = (FuelIndex - 3.0) / 0.5
                SolderaFuelUsed = W150(6) - ((W150(6) - W150(7)) * ratioH)
            ElseIf FuelIndex = 3.5 Then
                SolderaFuelUsed = W150(7)
            ElseIf FuelIndex > 3.5 And FuelIndex < 4.0 Then
                Dim ratioH As Double = (FuelIndex - 3.5) / 0.5
                SolderaFuelUsed = W150(7) - ((W150(7) - W150(8)) * ratioH)
            ElseIf FuelIndex = 4.0 Then
                SolderaFuelUsed = W150(8)
            ElseIf FuelIndex > 4.0 And FuelIndex < 4.5 Then
                Dim ratioH As Double = (FuelIndex - 4.0) / 0.5
                SolderaFuelUsed = W150(8) - ((W150(8) - W150(9)) * ratioH)
            ElseIf FuelIndex = 4.5 Then
                SolderaFuelUsed = W150(9)
            ElseIf FuelIndex > 4.5 And FuelIndex < 5.0 Then
                Dim ratioH As Double = (FuelIndex - 4.5) / 0.5
                SolderaFuelUsed = W150(9) - ((W150(9) - W150(10)) * ratioH)
            ElseIf FuelIndex = 5.0 Then
                SolderaFuelUsed = W150(10)
            ElseIf FuelIndex > 5.0 And FuelIndex < 5.5 Then
                Dim ratioH As Double = (FuelIndex - 5.0) / 0.5
                SolderaFuelUsed = W150(10) - ((W150(10) - W150(11)) * ratioH)
            ElseIf FuelIndex = 5.5 Then
                SolderaFuelUsed = W150(11)
            ElseIf FuelIndex > 5.5 And FuelIndex < 6.0 Then
                Dim ratioH As Double = (FuelIndex - 5.5) / 0.5
                SolderaFuelUsed = W150(11) - ((W150(11) - W150(12)) * ratioH)
            ElseIf FuelIndex = 6.0 Then
                ' FuelIndex 6.0 is index 12 and returns 998.
                SolderaFuelUsed = W150(12)
            ElseIf FuelIndex > 6.0 And FuelIndex < 6.5 Then
                Dim ratioH As Double = (FuelIndex - 6.0) / 0.5
                SolderaFuelUsed = W150(12) - ((W150(12) - W150(13)) * ratioH)
            ElseIf FuelIndex = 6.5 Then
                SolderaFuelUsed = W150(13)
            ElseIf FuelIndex > 6.5 And FuelIndex < 7.0 Then
                Dim ratioH As Double = (FuelIndex - 6.5) / 0.5
                SolderaFuelUsed = W150(13) - ((W150(13) - W150(14)) * ratioH)
            ElseIf FuelIndex = 7.0 Then
                SolderaFuelUsed = W150(14)
            ElseIf FuelIndex > 7.0 And FuelIndex < 7.5 Then
                Dim ratioH As Double = (FuelIndex - 7.0) / 0.5
                SolderaFuelUsed = W150(14) - ((W150(14) - W150(15)) * ratioH)
            ElseIf FuelIndex = 7.5 Then
                SolderaFuelUsed = W150(15)
            ElseIf FuelIndex > 7.5 And FuelIndex < 8.0 Then
                Dim ratioH As Double = (FuelIndex - 7.5) / 0.5
                SolderaFuelUsed = W150(15) - ((W150(15) - W150(16)) * ratioH)
            ElseIf FuelIndex = 8.0 Then
                SolderaFuelUsed = W150(16)
            ElseIf FuelIndex > 8.0 And FuelIndex < 8.5 Then
                Dim ratioH As Double = (FuelIndex - 8.0) / 0.5
                SolderaFuelUsed = W150(16) - ((W150(16) - W150(17)) * ratioH)
            ElseIf FuelIndex = 8.5 Then
                SolderaFuelUsed = W150(17)
            ElseIf FuelIndex > 8.5 And FuelIndex < 9.0 Then
                Dim ratioH As Double = (FuelIndex - 8.5) / 0.5
                SolderaFuelUsed = W150(17) - ((W150(17) - W150(18)) * ratioH)
            ElseIf FuelIndex = 9.0 Then
                ' FuelIndex 9.0 is index 18 and returns 1805, the last value before the row
                ' reaches 1935.
                SolderaFuelUsed = W150(18)
            ElseIf FuelIndex > 9.0 And FuelIndex < 9.5 Then
                Dim ratioH As Double = (FuelIndex - 9.0) / 0.5
                ' FuelIndex 9.4 gives ratioH about 0.8 and 1805 + (1935 - 1805) × 0.8 = 1909.
                SolderaFuelUsed = W150(18) - ((W150(18) - W150(19)) * ratioH)
            ElseIf FuelIndex = 9.5 Then
                SolderaFuelUsed = W150(19)
            ElseIf FuelIndex > 9.5 And FuelIndex < 10.0 Then
                Dim ratioH As Double = (FuelIndex - 9.5) / 0.5
                ' Both cells here are 1935, so every FuelIndex between 9.5 and 10.0 returns 1935.
                SolderaFuelUsed = W150(19) - ((W150(19) - W150(20)) * ratioH)
            ElseIf FuelIndex = 10.0 Then
                ' FuelIndex 10.0 is index 20 of the drag-150 row.
                SolderaFuelUsed = W150(20)
            ElseIf FuelIndex > 10.0 And FuelIndex < 10.5 Then
                Dim ratioH As Double = (FuelIndex - 10.0) / 0.5
                SolderaFuelUsed = W150(20) - ((W150(20) - W150(21)) * ratioH)
            ElseIf FuelIndex = 10.5 Then
                SolderaFuelUsed = W150(21)
            ElseIf FuelIndex > 10.5 And FuelIndex < 11.0 Then
                Dim ratioH As Double = (FuelIndex - 10.5) / 0.5
                SolderaFuelUsed = W150(21) - ((W150(21) - W150(22)) * ratioH)
            ElseIf FuelIndex = 11.0 Then
                SolderaFuelUsed = W150(22)
            ElseIf FuelIndex > 11.0 And FuelIndex < 11.5 Then
                Dim ratioH As Double = (FuelIndex - 11.0) / 0.5
                SolderaFuelUsed = W150(22) - ((W150(22) - W150(23)) * ratioH)
            ElseIf FuelIndex = 11.5 Then
                SolderaFuelUsed = W150(23)
            ElseIf FuelIndex > 11.5 And FuelIndex < 12.0 Then
                Dim ratioH As Double = (FuelIndex - 11.5) / 0.5
                SolderaFuelUsed = W150(23) - ((W150(23) - W150(24)) * ratioH)
            ElseIf FuelIndex = 12.0 Then
                SolderaFuelUsed = W150(24)
            End If

        ElseIf DragIndex > 150 And DragIndex < 200 Then
            ' This is the fraction of the way from row 150 to row 200. For example, DragIndex 175
            ' gives 0.5.
            Dim ratioW As Double = (DragIndex - 150) / 50.0
            If FuelIndex = 0 Then
                ' W150(0) and W200(0) are both 0, so the lower-row cell alone equals the blend.
                SolderaFuelUsed = W150(0)
            ElseIf FuelIndex > 0 And FuelIndex < 0.5 Then
                SolderaFuelUsed = Interpolate(0.0, 0.5, FuelIndex, W150(0), W200(0), W150(1), W200(1), ratioW)
            ElseIf FuelIndex = 0.5 Then
                ' DragIndex 160 at FuelIndex 0.5 gives ratioW 0.2 and 58 + (60 - 58) × 0.2 = 58.4,
                ' which rounds to 58.
                SolderaFuelUsed = W150(1) + ((W200(1) - W150(1)) * ratioW)
            ElseIf FuelIndex > 0.5 And FuelIndex < 1.0 Then
                SolderaFuelUsed = Interpolate(0.5, 0.5, FuelIndex, W150(1), W200(1), W150(2), W200(2), ratioW)
            ElseIf FuelIndex = 1.0 Then
                SolderaFuelUsed = W150(2) + ((W200(2) - W150(2)) * ratioW)
            ElseIf FuelIndex > 1.0 And FuelIndex < 1.5 Then
                SolderaFuelUsed = Interpolate(1.0, 0.5, FuelIndex, W150(2), W200(2), W150(3), W200(3), ratioW)
            ElseIf FuelIndex = 1.5 Then
                SolderaFuelUsed = W150(3) + ((W200(3) - W150(3)) * ratioW)
            ElseIf FuelIndex > 1.5 And FuelIndex < 2.0 Then
                SolderaFuelUsed = Interpolate(1.5, 0.5, FuelIndex, W150(3), W200(3), W150(4), W200(4), ratioW)
            ElseIf FuelIndex = 2.0 Then
                SolderaFuelUsed = W150(4) + ((W200(4) - W150(4)) * ratioW)
            ElseIf FuelIndex > 2.0 And FuelIndex < 2.5 Then
                SolderaFuelUsed = Interpolate(2.0, 0.5, FuelIndex, W150(4), W200(4), W150(5), W200(5), ratioW)
            ElseIf FuelIndex = 2.5 Then
                SolderaFuelUsed = W150(5) + ((W200(5) - W150(5)) * ratioW)
            ElseIf FuelIndex > 2.5 And FuelIndex < 3.0 Then
                SolderaFuelUsed = Interpolate(2.5, 0.5, FuelIndex, W150(5), W200(5), W150(6), W200(6), ratioW)
            ElseIf FuelIndex = 3.0 Then
                ' For example, DragIndex 175 with FuelIndex 3.0 gives 390 + (410 - 390) × 0.5 =
                ' 400.
                SolderaFuelUsed = W150(6) + ((W200(6) - W150(6)) * ratioW)
            ElseIf FuelIndex > 3.0 And FuelIndex < 3.5 Then
                SolderaFuelUsed = Interpolate(3.0, 0.5, FuelIndex, W150(6), W200(6), W150(7), W200(7), ratioW)
            ElseIf FuelIndex = 3.5 Then
                ' DragIndex 175 at FuelIndex 3.5 gives ratioW 0.5 and 463 + (480 - 463) × 0.5 =
                ' 471.5, which rounds to the even 472.
                SolderaFuelUsed = W150(7) + ((W200(7) - W150(7)) * ratioW)
            ElseIf FuelIndex > 3.5 And FuelIndex < 4.0 Then
                SolderaFuelUsed = Interpolate(3.5, 0.5, FuelIndex, W150(7), W200(7), W150(8), W200(8), ratioW)
            ElseIf FuelIndex = 4.0 Then
                SolderaFuelUsed = W150(8) + ((W200(8) - W150(8)) * ratioW)
            ElseIf FuelIndex > 4.0 And FuelIndex < 4.5 Then
                SolderaFuelUsed = Interpolate(4.0, 0.5, FuelIndex, W150(8), W200(8), W150(9), W200(9), ratioW)
            ElseIf FuelIndex = 4.5 Then
                SolderaFuelUsed = W150(9) + ((W200(9) - W150(9)) * ratioW)
            ElseIf FuelIndex > 4.5 And FuelIndex < 5.0 Then
                SolderaFuelUsed = Interpolate(4.5, 0.5, FuelIndex, W150(9), W200(9), W150(10), W200(10), ratioW)
            ElseIf FuelIndex = 5.0 Then
                ' DragIndex 170 at FuelIndex 5.0 gives ratioW 0.4 and 740 + (800 - 740) × 0.4 =
                ' 764.
                SolderaFuelUsed = W150(10) + ((W200(10) - W150(10)) * ratioW)
            ElseIf FuelIndex > 5.0 And FuelIndex < 5.5 Then
                SolderaFuelUsed = Interpolate(5.0, 0.5, FuelIndex, W150(10), W200(10), W150(11), W200(11), ratioW)
            ElseIf FuelIndex = 5.5 Then
                SolderaFuelUsed = W150(11) + ((W200(11) - W150(11)) * ratioW)
            ElseIf FuelIndex > 5.5 And FuelIndex < 6.0 Then
                SolderaFuelUsed = Interpolate(5.5, 0.5, FuelIndex, W150(11), W200(11), W150(12), W200(12), ratioW)
            ElseIf FuelIndex = 6.0 Then
                SolderaFuelUsed = W150(12) + ((W200(12) - W150(12)) * ratioW)
            ElseIf FuelIndex > 6.0 And FuelIndex < 6.5 Then
                SolderaFuelUsed = Interpolate(6.0, 0.5, FuelIndex, W150(12), W200(12), W150(13), W200(13), ratioW)
            ElseIf FuelIndex = 6.5 Then
                SolderaFuelUsed = W150(13) + ((W200(13) - W150(13)) * ratioW)
            ElseIf FuelIndex > 6.5 And FuelIndex < 7.0 Then
                SolderaFuelUsed = Interpolate(6.5, 0.5, FuelIndex, W150(13), W200(13), W150(14), W200(14), ratioW)
            ElseIf FuelIndex = 7.0 Then
                ' DragIndex 190 at FuelIndex 7.0 gives ratioW 0.8 and 1283 + (1445 - 1283) × 0.8 =
                ' 1412.6, which rounds to 1413.
                SolderaFuelUsed = W150(14) + ((W200(14) - W150(14)) * ratioW)
            ElseIf FuelIndex > 7.0 And FuelIndex < 7.5 Then
                SolderaFuelUsed = Interpolate(7.0, 0.5, FuelIndex, W150(14), W200(14), W150(15), W200(15), ratioW)
            ElseIf FuelIndex = 7.5 Then
                SolderaFuelUsed = W150(15) + ((W200(15) - W150(15)) * ratioW)
            ElseIf FuelIndex > 7.5 And FuelIndex < 8.0 Then
                SolderaFuelUsed = Interpolate(7.5, 0.5, FuelIndex, W150(15), W200(15), W150(16), W200(16), ratioW)
            ElseIf FuelIndex = 8.0 Then
                SolderaFuelUsed = W150(16) + ((W200(16) - W150(16)) * ratioW)
            ElseIf FuelIndex > 8.0 And FuelIndex < 8.5 Then
                SolderaFuelUsed = Interpolate(8.0, 0.5, FuelIndex, W150(16), W200(16), W150(17), W200(17), ratioW)
            ElseIf FuelIndex = 8.5 Then
                SolderaFuelUsed = W150(17) + ((W200(17) - W150(17)) * ratioW)
            ElseIf FuelIndex > 8.5 And FuelIndex < 9.0 Then
                SolderaFuelUsed = Interpolate(8.5, 0.5, FuelIndex, W150(17), W200(17), W150(18), W200(18), ratioW)
            ElseIf FuelIndex = 9.0 Then
                ' DragIndex 175 at FuelIndex 9.0 gives 1805 + (1900 - 1805) × 0.5 = 1852.5, which
                ' rounds to the even 1852.
                SolderaFuelUsed = W150(18) + ((W200(18) - W150(18)) * ratioW)
            ElseIf FuelIndex > 9.0 And FuelIndex < 9.5 Then
                SolderaFuelUsed = Interpolate(9.0, 0.5, FuelIndex, W150(18), W200(18), W150(19), W200(19), ratioW)
            ElseIf FuelIndex = 9.5 Then
                SolderaFuelUsed = W150(19) + ((W200(19) - W150(19)) * ratioW)
            ElseIf FuelIndex > 9.5 And FuelIndex < 10.0 Then
                SolderaFuelUsed = Interpolate(9.5, 0.5, FuelIndex, W150(19), W200(19), W150(20), W200(20), ratioW)
            ElseIf FuelIndex = 10.0 Then
                SolderaFuelUsed = W150(20) + ((W200(20) - W150(20)) * ratioW)
            ElseIf FuelIndex > 10.0 And FuelIndex < 10.5 Then
                SolderaFuelUsed = Interpolate(10.0, 0.5, FuelIndex, W150(20), W200(20), W150(21), W200(21), ratioW)
            ElseIf FuelIndex = 10.5 Then
                ' At FuelIndex 10.5 the upper row, 1900, is below the lower row, 1935. So W200(21)
                ' - W150(21) is negative and the result falls as DragIndex rises. For example,
                ' DragIndex 180 gives 1935 - 35 × 0.6 = 1914.
                SolderaFuelUsed = W150(21) + ((W200(21) - W150(21)) * ratioW)
            ElseIf FuelIndex > 10.5 And FuelIndex < 11.0 Then
                SolderaFuelUsed = Interpolate(10.5, 0.5, FuelIndex, W150(21), W200(21), W150(22), W200(22), ratioW)
            ElseIf FuelIndex = 11.0 Then
                SolderaFuelUsed = W150(22) + ((W200(22) - W150(22)) * ratioW)
            ElseIf FuelIndex > 11.0 And FuelIndex < 11.5 Then
                SolderaFuelUsed = Interpolate(11.0, 0.5, FuelIndex, W150(22), W200(22), W150(23), W200(23), ratioW)
            ElseIf FuelIndex = 11.5 Then
                SolderaFuelUsed = W150(23) + ((W200(23) - W150(23)) * ratioW)
            ElseIf FuelIndex > 11.5 And FuelIndex < 12.0 Then
                SolderaFuelUsed = Interpolate(11.5, 0.5, FuelIndex, W150(23), W200(23), W150(24), W200(24), ratioW)
            ElseIf FuelIndex = 12.0 Then
                ' DragIndex 199 at FuelIndex 12.0 gives 1935 - 35 × 0.98 = 1900.7, which rounds to
                ' 1901. That sits next to the 1900 returned at DragIndex 200.
                SolderaFuelUsed = W150(24) + ((W200(24) - W150(24)) * ratioW)
            End If

        ElseIf DragIndex = 200 Then
            ' At DragIndex exactly 200 only the W200 row is read, and it holds 1900 from FuelIndex
            ' 8.5 up.
            If FuelIndex = 0 Then
                ' W200(0) is 0.
                SolderaFuelUsed = W200(0)
            ElseIf FuelIndex > 0 And FuelIndex < 0.5 Then
                Dim ratioH As Double = (FuelIndex - 0.0) / 0.5
                SolderaFuelUsed = W200(0) - ((W200(0) - W200(1)) * ratioH)
            ElseIf FuelIndex = 0.5 Then
                SolderaFuelUsed = W200(1)
            ElseIf FuelIndex > 0.5 And FuelIndex < 1.0 Then
                Dim ratioH As Double = (FuelIndex - 0.5) / 0.5
                SolderaFuelUsed = W200(1) - ((W200(1) - W200(2)) * ratioH)
            ElseIf FuelIndex = 1.0 Then
                SolderaFuelUsed = W200(2)
            ElseIf FuelIndex > 1.0 And FuelIndex < 1.5 Then
                Dim ratioH As Double = (FuelIndex - 1.0) / 0.5
                SolderaFuelUsed = W200(2) - ((W200(2) - W200(3)) * ratioH)
            ElseIf FuelIndex = 1.5 Then
                SolderaFuelUsed = W200(3)
            ElseIf FuelIndex > 1.5 And FuelIndex < 2.0 Then
                Dim ratioH As Double = (FuelIndex - 1.5) / 0.5
                SolderaFuelUsed = W200(3) - ((W200(3) - W200(4)) * ratioH)
            ElseIf FuelIndex = 2.0 Then
                SolderaFuelUsed = W200(4)
            ElseIf FuelIndex > 2.0 And FuelIndex < 2.5 Then
                Dim ratioH As Double = (FuelIndex - 2.0) / 0.5
                SolderaFuelUsed = W200(4) - ((W200(4) - W200(5)) * ratioH)
            ElseIf FuelIndex = 2.5 Then
                SolderaFuelUsed = W200(5)
            ElseIf FuelIndex > 2.5 And FuelIndex < 3.0 Then
                Dim ratioH As Double = (FuelIndex - 2.5) / 0.5
                SolderaFuelUsed = W200(5) - ((W200(5) - W200(6)) * ratioH)
            ElseIf FuelIndex = 3.0 Then
                ' FuelIndex 3.0 is index 6 and returns 410.
                SolderaFuelUsed = W200(6)
            ElseIf FuelIndex > 3.0 And FuelIndex < 3.5 Then
                Dim ratioH As Double = (FuelIndex - 3.0) / 0.5
                SolderaFuelUsed = W200(6) - ((W200(6) - W200(7)) * ratioH)
            ElseIf FuelIndex = 3.5 Then
                SolderaFuelUsed = W200(7)
            ElseIf FuelIndex > 3.5 And FuelIndex < 4.0 Then
                Dim ratioH As Double = (FuelIndex - 3.5) / 0.5
                SolderaFuelUsed = W200(7) - ((W200(7) - W200(8)) * ratioH)
            ElseIf FuelIndex = 4.0 Then
                SolderaFuelUsed = W200(8)
            ElseIf FuelIndex > 4.0 And FuelIndex < 4.5 Then
                Dim ratioH As Double = (FuelIndex - 4.0) / 0.5
                SolderaFuelUsed = W200(8) - ((W200(8) - W200(9)) * ratioH)
            ElseIf FuelIndex = 4.5 Then
                SolderaFuelUsed = W200(9)
            ElseIf FuelIndex > 4.5 And FuelIndex < 5.0 Then
                Dim ratioH As Double = (FuelIndex - 4.5) / 0.5
                SolderaFuelUsed = W200(9) - ((W200(9) - W200(10)) * ratioH)
            ElseIf FuelIndex = 5.0 Then
                SolderaFuelUsed = W200(10)
            ElseIf FuelIndex > 5.0 And FuelIndex < 5.5 Then
                Dim ratioH As Double = (FuelIndex - 5.0) / 0.5
                SolderaFuelUsed = W200(10) - ((W200(10) - W200(11)) * ratioH)
            ElseIf FuelIndex = 5.5 Then
                SolderaFuelUsed = W200(11)
            ElseIf FuelIndex > 5.5 And FuelIndex < 6.0 Then
                Dim ratioH As Double = (FuelIndex - 5.5) / 0.5
                SolderaFuelUsed = W200(11) - ((W200(11) - W200(12)) * ratioH)
            ElseIf FuelIndex = 6.0 Then
                SolderaFuelUsed = W200(12)
            ElseIf FuelIndex > 6.0 And FuelIndex < 6.5 Then
                Dim ratioH As Double = (FuelIndex - 6.0) / 0.5
                SolderaFuelUsed = W200(12) - ((W200(12) - W200(13)) * ratioH)
            ElseIf FuelIndex = 6.5 Then
                SolderaFuelUsed = W200(13)
            ElseIf FuelIndex > 6.5 And FuelIndex < 7.0 Then
                Dim ratioH As Double = (FuelIndex - 6.5) / 0.5
                SolderaFuelUsed = W200(13) - ((W200(13) - W200(14)) * ratioH)
            ElseIf FuelIndex = 7.0 Then
                ' FuelIndex 7.0 is index 14 and returns 1445.
                SolderaFuelUsed = W200(14)
            ElseIf FuelIndex > 7.0 And FuelIndex < 7.5 Then
                Dim ratioH As Double = (FuelIndex - 7.0) / 0.5
                SolderaFuelUsed = W200(14) - ((W200(14) - W200(15)) * ratioH)
            ElseIf FuelIndex = 7.5 Then
                SolderaFuelUsed = W200(15)
            ElseIf FuelIndex > 7.5 And FuelIndex < 8.0 Then
                Dim ratioH As Double = (FuelIndex - 7.5) / 0.5
                ' FuelIndex 7.6 gives ratioH about 0.2 and 1600 + (1750 - 1600) × 0.2 = 1630.
                SolderaFuelUsed = W200(15) - ((W200(15) - W200(16)) * ratioH)
            ElseIf FuelIndex = 8.0 Then
                SolderaFuelUsed = W200(16)
            ElseIf FuelIndex > 8.0 And FuelIndex < 8.5 Then
                Dim ratioH As Double = (FuelIndex - 8.0) / 0.5
                ' For example, FuelIndex 8.25 gives ratioH 0.5 and 1750 + (1900 - 1750) × 0.5 =
                ' 1825.
                SolderaFuelUsed = W200(16) - ((W200(16) - W200(17)) * ratioH)
            ElseIf FuelIndex = 8.5 Then
                SolderaFuelUsed = W200(17)
            ElseIf FuelIndex > 8.5 And FuelIndex < 9.0 Then
                Dim ratioH As Double = (FuelIndex - 8.5) / 0.5
                ' Cells 17 and 18 are both 1900, so the difference is 0 and every FuelIndex in
                ' this interval returns 1900.
                SolderaFuelUsed = W200(17) - ((W200(17) - W200(18)) * ratioH)
            ElseIf FuelIndex = 9.0 Then
                SolderaFuelUsed = W200(18)
            ElseIf FuelIndex > 9.0 And FuelIndex < 9.5 Then
                Dim ratioH As Double = (FuelIndex - 9.0) / 0.5
                SolderaFuelUsed = W200(18) - ((W200(18) - W200(19)) * ratioH)
            ElseIf FuelIndex = 9.5 Then
                SolderaFuelUsed = W200(19)
            ElseIf FuelIndex > 9.5 And FuelIndex < 10.0 Then
                Dim ratioH As Double = (FuelIndex - 9.5) / 0.5
                SolderaFuelUsed = W200(19) - ((W200(19) - W200(20)) * ratioH)
            ElseIf FuelIndex = 10.0 Then
                SolderaFuelUsed = W200(20)
            ElseIf FuelIndex > 10.0 And FuelIndex < 10.5 Then
                Dim ratioH As Double = (FuelIndex - 10.0) / 0.5
                SolderaFuelUsed = W200(20) - ((W200(20) - W200(21)) * ratioH)
            ElseIf FuelIndex = 10.5 Then
                SolderaFuelUsed = W200(21)
            ElseIf FuelIndex > 10.5 And FuelIndex < 11.0 Then
                Dim ratioH As Double = (FuelIndex - 10.5) / 0.5
                SolderaFuelUsed = W200(21) - ((W200(21) - W200(22)) * ratioH)
            ElseIf FuelIndex = 11.0 Then
                SolderaFuelUsed = W200(22)
            ElseIf FuelIndex > 11.0 And FuelIndex < 11.5 Then
                Dim ratioH As Double = (FuelIndex - 11.0) / 0.5
                SolderaFuelUsed = W200(22) - ((W200(22) - W200(23)) * ratioH)
            ElseIf FuelIndex = 11.5 Then
                SolderaFuelUsed = W200(23)
            ElseIf FuelIndex > 11.5 And FuelIndex < 12.0 Then
                Dim ratioH As Double = (FuelIndex - 11.5) / 0.5
                SolderaFuelUsed = W200(23) - ((W200(23) - W200(24)) * ratioH)
            ElseIf FuelIndex = 12.0 Then
                ' FuelIndex 12.0 is index 24, the last cell of the drag-200 row.
                SolderaFuelUsed = W200(24)
            End If

        ElseIf DragIndex > 200 And DragIndex < 300 Then
            ' Rows 200 and 300 are 100 drag units apart, unlike the 50-unit spacing below 200, so
            ' the fraction divides by 100.0. For example, DragIndex 250 gives 0.5.
            Dim ratioW As Double = (DragIndex - 200) / 100.0
            ' ratioW in this band moves in steps of 1/100, half the step size of the bands below
            ' 200. Each DragIndex unit therefore shifts the blend by 1 percent of the gap between
            ' the rows.
            If FuelIndex = 0 Then
                ' W200(0) and W300(0) are both 0.
                SolderaFuelUsed = W200(0)
            ElseIf FuelIndex > 0 And FuelIndex < 0.5 Then
                SolderaFuelUsed = Interpolate(0.0, 0.5, FuelIndex, W200(0), W300(0), W200(1), W300(1), ratioW)
            ElseIf FuelIndex = 0.5 Then
                ' DragIndex 220 at FuelIndex 0.5 gives ratioW 0.2 and 60 + (70 - 60) × 0.2 = 62.
                SolderaFuelUsed = W200(1) + ((W300(1) - W200(1)) * ratioW)
            ElseIf FuelIndex > 0.5 And FuelIndex < 1.0 Then
                SolderaFuelUsed = Interpolate(0.5, 0.5, FuelIndex, W200(1), W300(1), W200(2), W300(2), ratioW)
            ElseIf FuelIndex = 1.0 Then
                ' For example, DragIndex 250 with FuelIndex 1.0 gives 130 + (140 - 130) × 0.5 =
                ' 135.
                SolderaFuelUsed = W200(2) + ((W300(2) - W200(2)) * ratioW)
            ElseIf FuelIndex > 1.0 And FuelIndex < 1.5 Then
                SolderaFuelUsed = Interpolate(1.0, 0.5, FuelIndex, W200(2), W300(2), W200(3), W300(3), ratioW)
            ElseIf FuelIndex = 1.5 Then
                SolderaFuelUsed = W200(3) + ((W300(3) - W200(3)) * ratioW)
            ElseIf FuelIndex > 1.5 And FuelIndex < 2.0 Then
                SolderaFuelUsed = Interpolate(1.5, 0.5, FuelIndex, W200(3), W300(3), W200(4), W300(4), ratioW)
            ElseIf FuelIndex = 2.0 Then
                SolderaFuelUsed = W200(4) + ((W300(4) - W200(4)) * ratioW)
            ElseIf FuelIndex > 2.0 And FuelIndex < 2.5 Then
                SolderaFuelUsed = Interpolate(2.0, 0.5, FuelIndex, W200(4), W300(4), W200(5), W300(5), ratioW)
            ElseIf FuelIndex = 2.5 Then
                SolderaFuelUsed = W200(5) + ((W300(5) - W200(5)) * ratioW)
            ElseIf FuelIndex > 2.5 And FuelIndex < 3.0 Then
                SolderaFuelUsed = Interpolate(2.5, 0.5, FuelIndex, W200(5), W300(5), W200(6), W300(6), ratioW)
            ElseIf FuelIndex = 3.0 Then
                SolderaFuelUsed = W200(6) + ((W300(6) - W200(6)) * ratioW)
            ElseIf FuelIndex > 3.0 And FuelIndex < 3.5 Then
                SolderaFuelUsed = Interpolate(3.0, 0.5, FuelIndex, W200(6), W300(6), W200(7), W300(7), ratioW)
            ElseIf FuelIndex = 3.5 Then
                SolderaFuelUsed = W200(7) + ((W300(7) - W200(7)) * ratioW)
            ElseIf FuelIndex > 3.5 And FuelIndex < 4.0 Then
                SolderaFuelUsed = Interpolate(3.5, 0.5, FuelIndex, W200(7), W300(7), W200(8), W300(8), ratioW)
            ElseIf FuelIndex = 4.0 Then
                ' DragIndex 280 at FuelIndex 4.0 gives ratioW 0.8 and 570 + (640 - 570) × 0.8 =
                ' 626.
                SolderaFuelUsed = W200(8) + ((W300(8) - W200(8)) * ratioW)
            ElseIf FuelIndex > 4.0 And FuelIndex < 4.5 Then
                SolderaFuelUsed = Interpolate(4.0, 0.5, FuelIndex, W200(8), W300(8), W200(9), W300(9), ratioW)
            ElseIf FuelIndex = 4.5 Then
                SolderaFuelUsed = W200(9) + ((W300(9) - W200(9)) * ratioW)
            ElseIf FuelIndex > 4.5 And FuelIndex < 5.0 Then
                SolderaFuelUsed = Interpolate(4.5, 0.5, FuelIndex, W200(9), W300(9), W200(10), W300(10), ratioW)
            ElseIf FuelIndex = 5.0 Then
                SolderaFuelUsed = W200(10) + ((W300(10) - W200(10)) * ratioW)
            ElseIf FuelIndex > 5.0 And FuelIndex < 5.5 Then
                SolderaFuelUsed = Interpolate(5.0, 0.5, FuelIndex, W200(10), W300(10), W200(11), W300(11), ratioW)
            ElseIf FuelIndex = 5.5 Then
                SolderaFuelUsed = W200(11) + ((W300(11) - W200(11)) * ratioW)
            ElseIf FuelIndex > 5.5 And FuelIndex < 6.0 Then
                SolderaFuelUsed = Interpolate(5.5, 0.5, FuelIndex, W200(11), W300(11), W200(12), W300(12), ratioW)
            ElseIf FuelIndex = 6.0 Then
                ' DragIndex 240 at FuelIndex 6.0 gives ratioW 0.4 and 1115 + (1370 - 1115) × 0.4 =
                ' 1217.
                SolderaFuelUsed = W200(12) + ((W300(12) - W200(12)) * ratioW)
            ElseIf FuelIndex > 6.0 And FuelIndex < 6.5 Then
                SolderaFuelUsed = Interpolate(6.0, 0.5, FuelIndex, W200(12), W300(12), W200(13), W300(13), ratioW)
            ElseIf FuelIndex = 6.5 Then
                SolderaFuelUsed = W200(13) + ((W300(13) - W200(13)) * ratioW)
            ElseIf FuelIndex > 6.5 And FuelIndex < 7.0 Then
                SolderaFuelUsed = Interpolate(6.5, 0.5, FuelIndex, W200(13), W300(13), W200(14), W300(14), ratioW)
            ElseIf FuelIndex = 7.0 Then
                ' DragIndex 250 at FuelIndex 7.0 gives 1445 + (1900 - 1445) × 0.5 = 1672.5, which
                ' rounds to the even 1672.
                SolderaFuelUsed = W200(14) + ((W300(14) - W200(14)) * ratioW)
            ElseIf FuelIndex > 7.0 And FuelIndex < 7.5 Then
                SolderaFuelUsed = Interpolate(7.0, 0.5, FuelIndex, W200(14), W300(14), W200(15), W300(15), ratioW)
            ElseIf FuelIndex = 7.5 Then
                SolderaFuelUsed = W200(15) + ((W300(15) - W200(15)) * ratioW)
            ElseIf FuelIndex > 7.5 And FuelIndex < 8.0 Then
                SolderaFuelUsed = Interpolate(7.5, 0.5, FuelIndex, W200(15), W300(15), W200(16), W300(16), ratioW)
            ElseIf FuelIndex = 8.0 Then
                ' DragIndex 230 at FuelIndex 8.0 gives ratioW 0.3 and 1750 + (1900 - 1750) × 0.3 =
                ' 1795.
                SolderaFuelUsed = W200(16) + ((W300(16) - W200(16)) * ratioW)
            ElseIf FuelIndex > 8.0 And FuelIndex < 8.5 Then
                SolderaFuelUsed = Interpolate(8.0, 0.5, FuelIndex, W200(16), W300(16), W200(17), W300(17), ratioW)
            ElseIf FuelIndex = 8.5 Then
                SolderaFuelUsed = W200(17) + ((W300(17) - W200(17)) * ratioW)
            ElseIf FuelIndex > 8.5 And FuelIndex < 9.0 Then
                SolderaFuelUsed = Interpolate(8.5, 0.5, FuelIndex, W200(17), W300(17), W200(18), W300(18), ratioW)
            ElseIf FuelIndex = 9.0 Then
                SolderaFuelUsed = W200(18) + ((W300(18) - W200(18)) * ratioW)
            ElseIf FuelIndex > 9.0 And FuelIndex < 9.5 Then
                SolderaFuelUsed = Interpolate(9.0, 0.5, FuelIndex, W200(18), W300(18), W200(19), W300(19), ratioW)
            ElseIf FuelIndex = 9.5 Then
                SolderaFuelUsed = W200(19) + ((W300(19) - W200(19)) * ratioW)
            ElseIf FuelIndex > 9.5 And FuelIndex < 10.0 Then
                SolderaFuelUsed = Interpolate(9.5, 0.5, FuelIndex, W200(19), W300(19), W200(20), W300(20), ratioW)
            ElseIf FuelIndex = 10.0 Then
                SolderaFuelUsed = W200(20) + ((W300(20) - W200(20)) * ratioW)
            ElseIf FuelIndex > 10.0 And FuelIndex < 10.5 Then
                SolderaFuelUsed = Interpolate(10.0, 0.5, FuelIndex, W200(20), W300(20), W200(21), W300(21), ratioW)
            ElseIf FuelIndex = 10.5 Then
                ' W200(21) and W300(21) are both 1900, so the drag difference is 0 and DragIndex
                ' has no effect here.
                SolderaFuelUsed = W200(21) + ((W300(21) - W200(21)) * ratioW)
            ElseIf FuelIndex > 10.5 And FuelIndex < 11.0 Then
                SolderaFuelUsed = Interpolate(10.5, 0.5, FuelIndex, W200(21), W300(21), W200(22), W300(22), ratioW)
            ElseIf FuelIndex = 11.0 Then
                SolderaFuelUsed = W200(22) + ((W300(22) - W200(22)) * ratioW)
            ElseIf FuelIndex > 11.0 And FuelIndex < 11.5 Then
                SolderaFuelUsed = Interpolate(11.0, 0.5, FuelIndex, W200(22), W300(22), W200(23), W300(23), ratioW)
            ElseIf FuelIndex = 11.5 Then
                SolderaFuelUsed = W200(23) + ((W300(23) - W200(23)) * ratioW)
            ElseIf FuelIndex > 11.5 And FuelIndex < 12.0 Then
                SolderaFuelUsed = Interpolate(11.5, 0.5, FuelIndex, W200(23), W300(23), W200(24), W300(24), ratioW)
            ElseIf FuelIndex = 12.0 Then
                ' Both rows hold 1900 at index 24, so every DragIndex from 201 to 299 returns 1900
                ' at FuelIndex 12.0.
                SolderaFuelUsed = W200(24) + ((W300(24) - W200(24)) * ratioW)
            End If

        ElseIf DragIndex = 300 Then
            ' At DragIndex exactly 300 only the W300 row is read, and it holds 1900 from FuelIndex
            ' 7.0 up.
            If FuelIndex = 0 Then
                ' W300(0) is 0.
                SolderaFuelUsed = W300(0)
            ElseIf FuelIndex > 0 And FuelIndex < 0.5 Then
                Dim ratioH As Double = (FuelIndex - 0.0) / 0.5
                SolderaFuelUsed = W300(0) - ((W300(0) - W300(1)) * ratioH)
            ElseIf FuelIndex = 0.5 Then
                SolderaFuelUsed = W300(1)
            ElseIf FuelIndex > 0.5 And FuelIndex < 1.0 Then
                Dim ratioH As Double = (FuelIndex - 0.5) / 0.5
                SolderaFuelUsed = W300(1) - ((W300(1) - W300(2)) * ratioH)
            ElseIf FuelIndex = 1.0 Then
                SolderaFuelUsed = W300(2)
            ElseIf FuelIndex > 1.0 And FuelIndex < 1.5 Then
                Dim ratioH As Double = (FuelIndex - 1.0) / 0.5
                SolderaFuelUsed = W300(2) - ((W300(2) - W300(3)) * ratioH)
            ElseIf FuelIndex = 1.5 Then
                SolderaFuelUsed = W300(3)
            ElseIf FuelIndex > 1.5 And FuelIndex < 2.0 Then
                Dim ratioH As Double = (FuelIndex - 1.5) / 0.5
                SolderaFuelUsed = W300(3) - ((W300(3) - W300(4)) * ratioH)
            ElseIf FuelIndex = 2.0 Then
                SolderaFuelUsed = W300(4)
            ElseIf FuelIndex > 2.0 And FuelIndex < 2.5 Then
                Dim ratioH As Double = (FuelIndex - 2.0) / 0.5
                SolderaFuelUsed = W300(4) - ((W300(4) - W300(5)) * ratioH)
            ElseIf FuelIndex = 2.5 Then
                SolderaFuelUsed = W300(5)
            ElseIf FuelIndex > 2.5 And FuelIndex < 3.0 Then
                Dim ratioH As Double = (FuelIndex - 2.5) / 0.5
                SolderaFuelUsed = W300(5) - ((W300(5) - W300(6)) * ratioH)
            ElseIf FuelIndex = 3.0 Then
                SolderaFuelUsed = W300(6)
            ElseIf FuelIndex > 3.0 And FuelIndex < 3.5 Then
                Dim ratioH As Double = (FuelIndex - 3.0) / 0.5
                SolderaFuelUsed = W300(6) - ((W300(6) - W300(7)) * ratioH)
            ElseIf FuelIndex = 3.5 Then
                SolderaFuelUsed = W300(7)
            ElseIf FuelIndex > 3.5 And FuelIndex < 4.0 Then
                Dim ratioH As Double = (FuelIndex - 3.5) / 0.5
                SolderaFuelUsed = W300(7) - ((W300(7) - W300(8)) * ratioH)
            ElseIf FuelIndex = 4.0 Then
                SolderaFuelUsed = W300(8)
            ElseIf FuelIndex > 4.0 And FuelIndex < 4.5 Then
                Dim ratioH As Double = (FuelIndex - 4.0) / 0.5
                SolderaFuelUsed = W300(8) - ((W300(8) - W300(9)) * ratioH)
            ElseIf FuelIndex = 4.5 Then
                SolderaFuelUsed = W300(9)
            ElseIf FuelIndex > 4.5 And FuelIndex < 5.0 Then
                Dim ratioH As Double = (FuelIndex - 4.5) / 0.5
                SolderaFuelUsed = W300(9) - ((W300(9) - W300(10)) * ratioH)
            ElseIf FuelIndex = 5.0 Then
                ' FuelIndex 5.0 is index 10 and returns 905.
                SolderaFuelUsed = W300(10)
            ElseIf FuelIndex > 5.0 And FuelIndex < 5.5 Then
                Dim ratioH As Double = (FuelIndex - 5.0) / 0.5
                SolderaFuelUsed = W300(10) - ((W300(10) - W300(11)) * ratioH)
            ElseIf FuelIndex = 5.5 Then
                SolderaFuelUsed = W300(11)
            ElseIf FuelIndex > 5.5 And FuelIndex < 6.0 Then
                Dim ratioH As Double = (FuelIndex - 5.5) / 0.5
                ' FuelIndex 5.9 gives ratioH about 0.8 and 1125 + (1370 - 1125) × 0.8 = 1321.
                SolderaFuelUsed = W300(11) - ((W300(11) - W300(12)) * ratioH)
            ElseIf FuelIndex = 6.0 Then
                SolderaFuelUsed = W300(12)
            ElseIf FuelIndex > 6.0 And FuelIndex < 6.5 Then
                Dim ratioH As Double = (FuelIndex - 6.0) / 0.5
                SolderaFuelUsed = W300(12) - ((W300(12) - W300(13)) * ratioH)
            ElseIf FuelIndex = 6.5 Then
                SolderaFuelUsed = W300(13)
            ElseIf FuelIndex > 6.5 And FuelIndex < 7.0 Then
                Dim ratioH As Double = (FuelIndex - 6.5) / 0.5
                ' For example, FuelIndex 6.75 gives ratioH 0.5 and 1600 + (1900 - 1600) × 0.5 =
                ' 1750.
                SolderaFuelUsed = W300(13) - ((W300(13) - W300(14)) * ratioH)
            ElseIf FuelIndex = 7.0 Then
                SolderaFuelUsed = W300(14)
            ElseIf FuelIndex > 7.0 And FuelIndex < 7.5 Then
                Dim ratioH As Double = (FuelIndex - 7.0) / 0.5
                SolderaFuelUsed = W300(14) - ((W300(14) - W300(15)) * ratioH)
            ElseIf FuelIndex = 7.5 Then
                SolderaFuelUsed = W300(15)
            ElseIf FuelIndex > 7.5 And FuelIndex < 8.0 Then
                Dim ratioH As Double = (FuelIndex - 7.5) / 0.5
                SolderaFuelUsed = W300(15) - ((W300(15) - W300(16)) * ratioH)
            ElseIf FuelIndex = 8.0 Then
                SolderaFuelUsed = W300(16)
            ElseIf FuelIndex > 8.0 And FuelIndex < 8.5 Then
                Dim ratioH As Double = (FuelIndex - 8.0) / 0.5
                SolderaFuelUsed = W300(16) - ((W300(16) - W300(17)) * ratioH)
            ElseIf FuelIndex = 8.5 Then
                SolderaFuelUsed = W300(17)
            ElseIf FuelIndex > 8.5 And FuelIndex < 9.0 Then
                Dim ratioH As Double = (FuelIndex - 8.5) / 0.5
                SolderaFuelUsed = W300(17) - ((W300(17) - W300(18)) * ratioH)
            ElseIf FuelIndex = 9.0 Then
                SolderaFuelUsed = W300(18)
            ElseIf FuelIndex > 9.0 And FuelIndex < 9.5 Then
                Dim ratioH As Double = (FuelIndex - 9.0) / 0.5
                SolderaFuelUsed = W300(18) - ((W300(18) - W300(19)) * ratioH)
            ElseIf FuelIndex = 9.5 Then
                SolderaFuelUsed = W300(19)
            ElseIf FuelIndex > 9.5 And FuelIndex < 10.0 Then
                Dim ratioH As Double = (FuelIndex - 9.5) / 0.5
                SolderaFuelUsed = W300(19) - ((W300(19) - W300(20)) * ratioH)
            ElseIf FuelIndex = 10.0 Then
                SolderaFuelUsed = W300(20)
            ElseIf FuelIndex > 10.0 And FuelIndex < 10.5 Then
                Dim ratioH As Double = (FuelIndex - 10.0) / 0.5
                SolderaFuelUsed = W300(20) - ((W300(20) - W300(21)) * ratioH)
            ElseIf FuelIndex = 10.5 Then
                SolderaFuelUsed = W300(21)
            ElseIf FuelIndex > 10.5 And FuelIndex < 11.0 Then
                Dim ratioH As Double = (FuelIndex - 10.5) / 0.5
                SolderaFuelUsed = W300(21) - ((W300(21) - W300(22)) * ratioH)
            ElseIf FuelIndex = 11.0 Then
                SolderaFuelUsed = W300(22)
            ElseIf FuelIndex > 11.0 And FuelIndex < 11.5 Then
                Dim ratioH As Double = (FuelIndex - 11.0) / 0.5
                SolderaFuelUsed = W300(22) - ((W300(22) - W300(23)) * ratioH)
            ElseIf FuelIndex = 11.5 Then
                SolderaFuelUsed = W300(23)
            ElseIf FuelIndex > 11.5 And FuelIndex < 12.0 Then
                Dim ratioH As Double = (FuelIndex - 11.5) / 0.5
                SolderaFuelUsed = W300(23) - ((W300(23) - W300(24)) * ratioH)
            ElseIf FuelIndex = 12.0 Then
                ' FuelIndex 12.0 is index 24, the last cell read at DragIndex 300.
                SolderaFuelUsed = W300(24)
            End If

        ElseIf DragIndex > 300 And DragIndex < 400 Then
            ' The last band is also 100 units wide. For example, DragIndex 399 gives 0.99, which
            ' sits just below the exact-400 branch.
            Dim ratioW As Double = (DragIndex - 300) / 100.0
            ' DragIndex 301 gives ratioW 0.01 here. That is the smallest fraction any band
            ' produces, shared with DragIndex 201 in the band below.
            If FuelIndex = 0 Then
                ' W300(0) and W400(0) are both 0.
                SolderaFuelUsed = W300(0)
            ElseIf FuelIndex > 0 And FuelIndex < 0.5 Then
                SolderaFuelUsed = Interpolate(0.0, 0.5, FuelIndex, W300(0), W400(0), W300(1), W400(1), ratioW)
            ElseIf FuelIndex = 0.5 Then
                ' DragIndex 340 at FuelIndex 0.5 gives ratioW 0.4 and 70 + (75 - 70) × 0.4 = 72.
                SolderaFuelUsed = W300(1) + ((W400(1) - W300(1)) * ratioW)
            ElseIf FuelIndex > 0.5 And FuelIndex < 1.0 Then
                SolderaFuelUsed = Interpolate(0.5, 0.5, FuelIndex, W300(1), W400(1), W300(2), W400(2), ratioW)
            ElseIf FuelIndex = 1.0 Then
                SolderaFuelUsed = W300(2) + ((W400(2) - W300(2)) * ratioW)
            ElseIf FuelIndex > 1.0 And FuelIndex < 1.5 Then
                SolderaFuelUsed = Interpolate(1.0, 0.5, FuelIndex, W300(2), W400(2), W300(3), W400(3), ratioW)
            ElseIf FuelIndex = 1.5 Then
                SolderaFuelUsed = W300(3) + ((W400(3) - W300(3)) * ratioW)
            ElseIf FuelIndex > 1.5 And FuelIndex < 2.0 Then
                SolderaFuelUsed = Interpolate(1.5, 0.5, FuelIndex, W300(3), W400(3), W300(4), W400(4), ratioW)
            ElseIf FuelIndex = 2.0 Then
                SolderaFuelUsed = W300(4) + ((W400(4) - W300(4)) * ratioW)
            ElseIf FuelIndex > 2.0 And FuelIndex < 2.5 Then
                SolderaFuelUsed = Interpolate(2.0, 0.5, FuelIndex, W300(4), W400(4), W300(5), W400(5), ratioW)
            ElseIf FuelIndex = 2.5 Then
                SolderaFuelUsed = W300(5) + ((W400(5) - W300(5)) * ratioW)
            ElseIf FuelIndex > 2.5 And FuelIndex < 3.0 Then
                SolderaFuelUsed = Interpolate(2.5, 0.5, FuelIndex, W300(5), W400(5), W300(6), W400(6), ratioW)
            ElseIf FuelIndex = 3.0 Then
                SolderaFuelUsed = W300(6) + ((W400(6) - W300(6)) * ratioW)
            ElseIf FuelIndex > 3.0 And FuelIndex < 3.5 Then
                SolderaFuelUsed = Interpolate(3.0, 0.5, FuelIndex, W300(6), W400(6), W300(7), W400(7), ratioW)
            ElseIf FuelIndex = 3.5 Then
                SolderaFuelUsed = W300(7) + ((W400(7) - W300(7)) * ratioW)
            ElseIf FuelIndex > 3.5 And FuelIndex < 4.0 Then
                SolderaFuelUsed = Interpolate(3.5, 0.5, FuelIndex, W300(7), W400(7), W300(8), W400(8), ratioW)
            ElseIf FuelIndex = 4.0 Then
                ' For example, DragIndex 350 with FuelIndex 4.0 gives a fraction of 0.5 and 640 +
                ' (700 - 640) × 0.5 = 670.
                SolderaFuelUsed = W300(8) + ((W400(8) - W300(8)) * ratioW)
            ElseIf FuelIndex > 4.0 And FuelIndex < 4.5 Then
                SolderaFuelUsed = Interpolate(4.0, 0.5, FuelIndex, W300(8), W400(8), W300(9), W400(9), ratioW)
            ElseIf FuelIndex = 4.5 Then
                SolderaFuelUsed = W300(9) + ((W400(9) - W300(9)) * ratioW)
            ElseIf FuelIndex > 4.5 And FuelIndex < 5.0 Then
                SolderaFuelUsed = Interpolate(4.5, 0.5, FuelIndex, W300(9), W400(9), W300(10), W400(10), ratioW)
            ElseIf FuelIndex = 5.0 Then
                ' DragIndex 370 at FuelIndex 5.0 gives ratioW 0.7 and 905 + (1110 - 905) × 0.7 =
                ' 1048.5, which rounds to the even 1048.
                SolderaFuelUsed = W300(10) + ((W400(10) - W300(10)) * ratioW)
            ElseIf FuelIndex > 5.0 And FuelIndex < 5.5 Then
                SolderaFuelUsed = Interpolate(5.0, 0.5, FuelIndex, W300(10), W400(10), W300(11), W400(11), ratioW)
            ElseIf FuelIndex = 5.5 Then
                SolderaFuelUsed = W300(11) + ((W400(11) - W300(11)) * ratioW)
            ElseIf FuelIndex > 5.5 And FuelIndex < 6.0 Then
                SolderaFuelUsed = Interpolate(5.5, 0.5, FuelIndex, W300(11), W400(11), W300(12), W400(12), ratioW)
            ElseIf FuelIndex = 6.0 Then
                ' DragIndex 380 at FuelIndex 6.0 gives ratioW 0.8 and 1370 + (1725 - 1370) × 0.8 =
                ' 1654.
                SolderaFuelUsed = W300(12) + ((W400(12) - W300(12)) * ratioW)
            ElseIf FuelIndex > 6.0 And FuelIndex < 6.5 Then
                SolderaFuelUsed = Interpolate(6.0, 0.5, FuelIndex, W300(12), W400(12), W300(13), W400(13), ratioW)
            ElseIf FuelIndex = 6.5 Then
                SolderaFuelUsed = W300(13) + ((W400(13) - W300(13)) * ratioW)
            ElseIf FuelIndex > 6.5 And FuelIndex < 7.0 Then
                SolderaFuelUsed = Interpolate(6.5, 0.5, FuelIndex, W300(13), W400(13), W300(14), W400(14), ratioW)
            ElseIf FuelIndex = 7.0 Then
                ' DragIndex 310 at FuelIndex 7.0 gives ratioW 0.1 and 1900 - 175 × 0.1 = 1882.5,
                ' which rounds to the even 1882.
                SolderaFuelUsed = W300(14) + ((W400(14) - W300(14)) * ratioW)
            ElseIf FuelIndex > 7.0 And FuelIndex < 7.5 Then
                SolderaFuelUsed = Interpolate(7.0, 0.5, FuelIndex, W300(14), W400(14), W300(15), W400(15), ratioW)
            ElseIf FuelIndex = 7.5 Then
                SolderaFuelUsed = W300(15) + ((W400(15) - W300(15)) * ratioW)
            ElseIf FuelIndex > 7.5 And FuelIndex < 8.0 Then
                SolderaFuelUsed = Interpolate(7.5, 0.5, FuelIndex, W300(15), W400(15), W300(16), W400(16), ratioW)
            ElseIf FuelIndex = 8.0 Then
                SolderaFuelUsed = W300(16) + ((W400(16) - W300(16)) * ratioW)
            ElseIf FuelIndex > 8.0 And FuelIndex < 8.5 Then
                SolderaFuelUsed = Interpolate(8.0, 0.5, FuelIndex, W300(16), W400(16), W300(17), W400(17), ratioW)
            ElseIf FuelIndex = 8.5 Then
                SolderaFuelUsed = W300(17) + ((W400(17) - W300(17)) * ratioW)
            ElseIf FuelIndex > 8.5 And FuelIndex < 9.0 Then
                SolderaFuelUsed = Interpolate(8.5, 0.5, FuelIndex, W300(17), W400(17), W300(18), W400(18), ratioW)
            ElseIf FuelIndex = 9.0 Then
                ' DragIndex 301 at FuelIndex 9.0 gives 1900 - 175 × 0.01 = 1898.25, rounded to
                ' 1898. DragIndex 399 gives 1726.75, rounded to 1727, next to the 1725 returned at
                ' DragIndex 400.
                SolderaFuelUsed = W300(18) + ((W400(18) - W300(18)) * ratioW)
            ElseIf FuelIndex > 9.0 And FuelIndex < 9.5 Then
                SolderaFuelUsed = Interpolate(9.0, 0.5, FuelIndex, W300(18), W400(18), W300(19), W400(19), ratioW)
            ElseIf FuelIndex = 9.5 Then
                SolderaFuelUsed = W300(19) + ((W400(19) - W300(19)) * ratioW)
            ElseIf FuelIndex > 9.5 And FuelIndex < 10.0 Then
                SolderaFuelUsed = Interpolate(9.5, 0.5, FuelIndex, W300(19), W400(19), W300(20), W400(20), ratioW)
            ElseIf FuelIndex = 10.0 Then
                SolderaFuelUsed = W300(20) + ((W400(20) - W300(20)) * ratioW)
            ElseIf FuelIndex > 10.0 And FuelIndex < 10.5 Then
                SolderaFuelUsed = Interpolate(10.0, 0.5, FuelIndex, W300(20), W400(20), W300(21), W400(21), ratioW)
            ElseIf FuelIndex = 10.5 Then
                SolderaFuelUsed = W300(21) + ((W400(21) - W300(21)) * ratioW)
            ElseIf FuelIndex > 10.5 And FuelIndex < 11.0 Then
                SolderaFuelUsed = Interpolate(10.5, 0.5, FuelIndex, W300(21), W400(21), W300(22), W400(22), ratioW)
            ElseIf FuelIndex = 11.0 Then
                SolderaFuelUsed = W300(22) + ((W400(22) - W300(22)) * ratioW)
            ElseIf FuelIndex > 11.0 And FuelIndex < 11.5 Then
                SolderaFuelUsed = Interpolate(11.0, 0.5, FuelIndex, W300(22), W400(22), W300(23), W400(23), ratioW)
            ElseIf FuelIndex = 11.5 Then
                SolderaFuelUsed = W300(23) + ((W400(23) - W300(23)) * ratioW)
            ElseIf FuelIndex > 11.5 And FuelIndex < 12.0 Then
                SolderaFuelUsed = Interpolate(11.5, 0.5, FuelIndex, W300(23), W400(23), W300(24), W400(24), ratioW)
            ElseIf FuelIndex = 12.0 Then
                ' Both rows are flat from index 14 on, W300 at 1900 and W400 at 1725. So at every
                ' grid point from FuelIndex 7.0 to 12.0, this band's result depends only on
                ' DragIndex.
                SolderaFuelUsed = W300(24) + ((W400(24) - W300(24)) * ratioW)
            End If

        ElseIf DragIndex = 400 Then
            ' 400 is the top row, and no branch covers a larger DragIndex. This row holds 1725
            ' from FuelIndex 6.0 up.
            If FuelIndex = 0 Then
                ' W400(0) is 0.
                SolderaFuelUsed = W400(0)
            ElseIf FuelIndex > 0 And FuelIndex < 0.5 Then
                Dim ratioH As Double = (FuelIndex - 0.0) / 0.5
                SolderaFuelUsed = W400(0) - ((W400(0) - W400(1)) * ratioH)
            ElseIf FuelIndex = 0.5 Then
                SolderaFuelUsed = W400(1)
            ElseIf FuelIndex > 0.5 And FuelIndex < 1.0 Then
                Dim ratioH As Double = (FuelIndex - 0.5) / 0.5
                SolderaFuelUsed = W400(1) - ((W400(1) - W400(2)) * ratioH)
            ElseIf FuelIndex = 1.0 Then
                SolderaFuelUsed = W400(2)
            ElseIf FuelIndex > 1.0 And FuelIndex < 1.5 Then
                Dim ratioH As Double = (FuelIndex - 1.0) / 0.5
                SolderaFuelUsed = W400(2) - ((W400(2) - W400(3)) * ratioH)
            ElseIf FuelIndex = 1.5 Then
                SolderaFuelUsed = W400(3)
            ElseIf FuelIndex > 1.5 And FuelIndex < 2.0 Then
                Dim ratioH As Double = (FuelIndex - 1.5) / 0.5
                SolderaFuelUsed = W400(3) - ((W400(3) - W400(4)) * ratioH)
            ElseIf FuelIndex = 2.0 Then
                SolderaFuelUsed = W400(4)
            ElseIf FuelIndex > 2.0 And FuelIndex < 2.5 Then
                Dim ratioH As Double = (FuelIndex - 2.0) / 0.5
                SolderaFuelUsed = W400(4) - ((W400(4) - W400(5)) * ratioH)
            ElseIf FuelIndex = 2.5 Then
                SolderaFuelUsed = W400(5)
            ElseIf FuelIndex > 2.5 And FuelIndex < 3.0 Then
                Dim ratioH As Double = (FuelIndex - 2.5) / 0.5
                SolderaFuelUsed = W400(5) - ((W400(5) - W400(6)) * ratioH)
            ElseIf FuelIndex = 3.0 Then
                SolderaFuelUsed = W400(6)
            ElseIf FuelIndex > 3.0 And FuelIndex < 3.5 Then
                Dim ratioH As Double = (FuelIndex - 3.0) / 0.5
                SolderaFuelUsed = W400(6) - ((W400(6) - W400(7)) * ratioH)
            ElseIf FuelIndex = 3.5 Then
                SolderaFuelUsed = W400(7)
            ElseIf FuelIndex > 3.5 And FuelIndex < 4.0 Then
                Dim ratioH As Double = (FuelIndex - 3.5) / 0.5
                SolderaFuelUsed = W400(7) - ((W400(7) - W400(8)) * ratioH)
            ElseIf FuelIndex = 4.0 Then
                ' FuelIndex 4.0 is index 8 and returns 700.
                SolderaFuelUsed = W400(8)
            ElseIf FuelIndex > 4.0 And FuelIndex < 4.5 Then
                Dim ratioH As Double = (FuelIndex - 4.0) / 0.5
                SolderaFuelUsed = W400(8) - ((W400(8) - W400(9)) * ratioH)
            ElseIf FuelIndex = 4.5 Then
                SolderaFuelUsed = W400(9)
            ElseIf FuelIndex > 4.5 And FuelIndex < 5.0 Then
                Dim ratioH As Double = (FuelIndex - 4.5) / 0.5
                SolderaFuelUsed = W400(9) - ((W400(9) - W400(10)) * ratioH)
            ElseIf FuelIndex = 5.0 Then
                ' FuelIndex 5.0 is index 10 and returns 1110.
                SolderaFuelUsed = W400(10)
            ElseIf FuelIndex > 5.0 And FuelIndex < 5.5 Then
                Dim ratioH As Double = (FuelIndex - 5.0) / 0.5
                SolderaFuelUsed = W400(10) - ((W400(10) - W400(11)) * ratioH)
            ElseIf FuelIndex = 5.5 Then
                SolderaFuelUsed = W400(11)
            ElseIf FuelIndex > 5.5 And FuelIndex < 6.0 Then
                Dim ratioH As Double = (FuelIndex - 5.5) / 0.5
                ' For example, FuelIndex 5.75 gives ratioH 0.5 and 1425 + (1725 - 1425) × 0.5 =
                ' 1575.
                SolderaFuelUsed = W400(11) - ((W400(11) - W400(12)) * ratioH)
            ElseIf FuelIndex = 6.0 Then
                ' FuelIndex 6.0 reaches this row's top value. At DragIndex 400 no larger FuelIndex
                ' returns more.
                SolderaFuelUsed = W400(12)
            ElseIf FuelIndex > 6.0 And FuelIndex < 6.5 Then
                Dim ratioH As Double = (FuelIndex - 6.0) / 0.5
                SolderaFuelUsed = W400(12) - ((W400(12) - W400(13)) * ratioH)
            ElseIf FuelIndex = 6.5 Then
                SolderaFuelUsed = W400(13)
            ElseIf FuelIndex > 6.5 And FuelIndex < 7.0 Then
                Dim ratioH As Double = (FuelIndex - 6.5) / 0.5
                SolderaFuelUsed = W400(13) - ((W400(13) - W400(14)) * ratioH)
            ElseIf FuelIndex = 7.0 Then
                SolderaFuelUsed = W400(14)
            ElseIf FuelIndex > 7.0 And FuelIndex < 7.5 Then
                Dim ratioH As Double = (FuelIndex - 7.0) / 0.5
                ' Cells 14 and 15 are both 1725, so the difference is 0 and every FuelIndex from
                ' 7.0 to 7.5 returns 1725.
                SolderaFuelUsed = W400(14) - ((W400(14) - W400(15)) * ratioH)
            ElseIf FuelIndex = 7.5 Then
                SolderaFuelUsed = W400(15)
            ElseIf FuelIndex > 7.5 And FuelIndex < 8.0 Then
                Dim ratioH As Double = (FuelIndex - 7.5) / 0.5
                SolderaFuelUsed = W400(15) - ((W400(15) - W400(16)) * ratioH)
            ElseIf FuelIndex = 8.0 Then
                SolderaFuelUsed = W400(16)
            ElseIf FuelIndex > 8.0 And FuelIndex < 8.5 Then
                Dim ratioH As Double = (FuelIndex - 8.0) / 0.5
                SolderaFuelUsed = W400(16) - ((W400(16) - W400(17)) * ratioH)
            ElseIf FuelIndex = 8.5 Then
                SolderaFuelUsed = W400(17)
            ElseIf FuelIndex > 8.5 And FuelIndex < 9.0 Then
                Dim ratioH As Double = (FuelIndex - 8.5) / 0.5
                SolderaFuelUsed = W400(17) - ((W400(17) - W400(18)) * ratioH)
            ElseIf FuelIndex = 9.0 Then
                SolderaFuelUsed = W400(18)
            ElseIf FuelIndex > 9.0 And FuelIndex < 9.5 Then
                Dim ratioH As Double = (FuelIndex - 9.0) / 0.5
                SolderaFuelUsed = W400(18) - ((W400(18) - W400(19)) * ratioH)
            ElseIf FuelIndex = 9.5 Then
                SolderaFuelUsed = W400(19)
            ElseIf FuelIndex > 9.5 And FuelIndex < 10.0 Then
                Dim ratioH As Double = (FuelIndex - 9.5) / 0.5
                SolderaFuelUsed = W400(19) - ((W400(19) - W400(20)) * ratioH)
            ElseIf FuelIndex = 10.0 Then
                SolderaFuelUsed = W400(20)
            ElseIf FuelIndex > 10.0 And FuelIndex < 10.5 Then
                Dim ratioH As Double = (FuelIndex - 10.0) / 0.5
                SolderaFuelUsed = W400(20) - ((W400(20) - W400(21)) * ratioH)
            ElseIf FuelIndex = 10.5 Then
                SolderaFuelUsed = W400(21)
            ElseIf FuelIndex > 10.5 And FuelIndex < 11.0 Then
                Dim ratioH As Double = (FuelIndex - 10.5) / 0.5
                SolderaFuelUsed = W400(21) - ((W400(21) - W400(22)) * ratioH)
            ElseIf FuelIndex = 11.0 Then
                SolderaFuelUsed = W400(22)
            ElseIf FuelIndex > 11.0 And FuelIndex < 11.5 Then
                Dim ratioH As Double = (FuelIndex - 11.0) / 0.5
                SolderaFuelUsed = W400(22) - ((W400(22) - W400(23)) * ratioH)
            ElseIf FuelIndex = 11.5 Then
                SolderaFuelUsed = W400(23)
            ElseIf FuelIndex > 11.5 And FuelIndex < 12.0 Then
                Dim ratioH As Double = (FuelIndex - 11.5) / 0.5
                ' Whatever this chain stores then goes through the ISA_Dev scaling below. For
                ' example, 1725 with ISA_Dev 5 becomes 1725 + 17.25 × 12.1 = 1933.725, which
                ' rounds to 1934. With ISA_Dev -4 it becomes 1725 - 17.25 × 2 = 1690.5, which CInt
                ' rounds to the even 1690.
                SolderaFuelUsed = W400(23) - ((W400(23) - W400(24)) * ratioH)
            ElseIf FuelIndex = 12.0 Then
                ' This is the last table cell read in the function.
                SolderaFuelUsed = W400(24)
            End If
        End If

        ' ISA Deviation
        If ISA_Dev < 0 Then
            ' Below standard temperature the value drops by 0.5 percent per unit of ISA_Dev. For
            ' example, 1000 with ISA_Dev -10 becomes 1000 + 10 × (0.5 × -10) = 950. The factor
            ' reaches zero at ISA_Dev = -200, and anything colder gives a negative result.
            ' SolderaFuelUsed is already a rounded Integer at this point, so the value is rounded once
            ' after the table step and again here.
            SolderaFuelUsed = CInt(SolderaFuelUsed + (SolderaFuelUsed / 100.0 * (0.5 * ISA_Dev)))
        ElseIf ISA_Dev > 0 Then
            ' Above standard temperature the value rises by 2.42 percent per unit of ISA_Dev. For
            ' example, 1000 with ISA_Dev 10 becomes 1000 + 10 × 24.2 = 1242, and a table value of
            ' 82 with ISA_Dev 1 becomes 83.98, which CInt rounds to 84. ISA_Dev = 0 matches
            ' neither branch and leaves the table value unchanged. CInt throws OverflowException
            ' only if the product leaves Integer range, which at the largest table value of 1935
            ' needs an ISA_Dev in the tens of millions.
            SolderaFuelUsed = CInt(SolderaFuelUsed + (SolderaFuelUsed / 100.0 * (2.42 * ISA_Dev)))
        End If
    End Function
#End Region
End Class
