' Turns a drag index, and for one method a gross weight, into cruise figures by piecewise-linear
' interpolation over fixed tables. OptCruise divides the weight by 1000 and looks it up in a grid
' built from five drag-index rows (0, 100, 200, 300 and 400) and seven weight columns (16 to 40 in
' steps of 4). It blends along drag index first and along weight second, then rounds to the
' nearest 100. GetOptMach interpolates in drag index alone between fixed Mach anchors and rounds
' to two decimals. Neither method keeps state between calls, so they can be called in any order.
Partial Public Class clsPW200
    ''' <summary>
    ''' Returns 0 when the scaled weight is below 16 or the drag index is negative or above 400,
    ''' because no branch assigns Ret and it keeps its default of zero. Weights of 40000 and above
    ''' are clamped to the last column instead. Drag index is a Double here, so fractional values
    ''' such as 150.5 land in the between-row bands and are interpolated normally.
    ''' </summary>
    Public Function OptCruise(ByVal DragIndex As Double, ByVal GrossWeight As Double) As Double
        ' AGW and NextGW hold a row-blended value for the lower and upper weight columns of the
        ' current weight band; the second pass blends these two along weight.
        Dim AGW As Double
        Dim NextGW As Double
        ' DIFraction is the position between two drag-index rows, from 0 at the lower row to 1 at
        ' the upper; Interpolate is the position between two weight columns, in the same 0-to-1
        ' form.
        Dim DIFraction As Double
        Dim Interpolate As Double
        Dim Ret As Double
        ' Each array is one table row for a single drag index, and element k belongs to scaled
        ' weight 16 + 4k, so index 0 is 16 and index 6 is 40. Dim with an upper bound of 6 gives
        ' seven elements, one per weight column.
        Dim DI000(6) As Integer
        Dim DI100(6) As Integer
        Dim DI200(6) As Integer
        Dim DI300(6) As Integer
        Dim DI400(6) As Integer
        ' After this division the weight can be compared directly with the column breakpoints 16
        ' to 40; a whole-thousand weight such as 24000 becomes exactly 24 and hits the equality
        ' branch. The parameter is ByVal, so the caller's value is unchanged.
        GrossWeight = GrossWeight / 1000
        ' Within every row the values fall as weight rises, and each heavier drag-index row mostly
        ' sits lower than the one before; the interpolation formulas work whichever way the values
        ' move.
        DI000(0) = 50000
        DI000(1) = 45800
        DI000(2) = 42300
        DI000(3) = 38900
        DI000(4) = 35900
        DI000(5) = 33000
        DI000(6) = 30500
        DI100(0) = 49000
        DI100(1) = 44600
        DI100(2) = 40900
        DI100(3) = 37500
        DI100(4) = 34500
        DI100(5) = 31500
        DI100(6) = 29000
        DI200(0) = 47000
        DI200(1) = 42800
        DI200(2) = 38900
        DI200(3) = 35500
        DI200(4) = 32300
        DI200(5) = 29400
        DI200(6) = 26500
        DI300(0) = 47000
        DI300(1) = 39400
        DI300(2) = 35600
        DI300(3) = 32400
        DI300(4) = 29500
        DI300(5) = 26600
        DI300(6) = 24000
        DI400(0) = 41000
        DI400(1) = 36800
        DI400(2) = 33000
        DI400(3) = 29800
        DI400(4) = 26500
        DI400(5) = 23400
        DI400(6) = 20500
        ' At an exact drag-index row only one interpolation, along weight, is needed. Example:
        ' drag index 0 and weight 18000 give Interpolate = (18 - 16) / 4 = 0.5 and Ret = 50000 -
        ' (50000 - 45800) * 0.5 = 47900.
        If DragIndex = 0 Then
            If GrossWeight = 16 Then
                Ret = DI000(0)
            ElseIf ((GrossWeight > 16) And (GrossWeight < 20)) Then
                Interpolate = (GrossWeight - 16) / 4
                Ret = DI000(0) - ((DI000(0) - DI000(1)) * Interpolate)
            ElseIf GrossWeight = 20 Then
                Ret = DI000(1)
            ElseIf ((GrossWeight > 20) And (GrossWeight < 24)) Then
                Interpolate = (GrossWeight - 20) / 4
                Ret = DI000(1) - ((DI000(1) - DI000(2)) * Interpolate)
            ElseIf GrossWeight = 24 Then
                Ret = DI000(2)
            ElseIf ((GrossWeight > 24) And (GrossWeight < 28)) Then
                Interpolate = (GrossWeight - 24) / 4
                Ret = DI000(2) - ((DI000(2) - DI000(3)) * Interpolate)
            ElseIf GrossWeight = 28 Then
                Ret = DI000(3)
            ElseIf ((GrossWeight > 28) And (GrossWeight < 32)) Then
                Interpolate = (GrossWeight - 28) / 4
                Ret = DI000(3) - ((DI000(3) - DI000(4)) * Interpolate)
            ElseIf GrossWeight = 32 Then
                Ret = DI000(4)
            ElseIf ((GrossWeight > 32) And (GrossWeight < 36)) Then
                Interpolate = (GrossWeight - 32) / 4
                Ret = DI000(4) - ((DI000(4) - DI000(5)) * Interpolate)
            ElseIf GrossWeight = 36 Then
                Ret = DI000(5)
            ElseIf ((GrossWeight > 36) And (GrossWeight < 40)) Then
                Interpolate = (GrossWeight - 36) / 4
                Ret = DI000(5) - ((DI000(5) - DI000(6)) * Interpolate)
            ElseIf GrossWeight >= 40 Then
                Ret = DI000(6)
            End If
        ElseIf ((DragIndex > 0) And (DragIndex < 100)) Then
            ' Subtracting the lower row's drag index (0 here) turns the input into a distance into
            ' the band, and dividing by the row spacing of 100 turns that distance into a
            ' fraction.
            DIFraction = (DragIndex - 0) / 100

            ' When the weight is exactly on a column, only that column is blended between the two
            ' rows and no weight step is needed.
            If GrossWeight = 16 Then
                Ret = DI000(0) - ((DI000(0) - DI100(0)) * DIFraction)
            ElseIf ((GrossWeight > 16) And (GrossWeight < 20)) Then
                ' Both bracketing weight columns are blended to the same drag-index fraction
                ' first, so the weight step that follows interpolates between two values that
                ' already belong to this drag index.
                AGW = DI000(0) - ((DI000(0) - DI100(0)) * DIFraction)
                NextGW = DI000(1) - ((DI000(1) - DI100(1)) * DIFraction)
                Interpolate = (GrossWeight - 16) / 4
                ' The weight step uses the same a - (a - b) * t form, with the row-blended values
                ' standing in for table entries.
                Ret = AGW - ((AGW - NextGW) * Interpolate)
            ElseIf GrossWeight = 20 Then
                Ret = DI000(1) - ((DI000(1) - DI100(1)) * DIFraction)
            ElseIf ((GrossWeight > 20) And (GrossWeight < 24)) Then
                AGW = DI000(1) - ((DI000(1) - DI100(1)) * DIFraction)
                NextGW = DI000(2) - ((DI000(2) - DI100(2)) * DIFraction)
                Interpolate = (GrossWeight - 20) / 4
                Ret = AGW - ((AGW - NextGW) * Interpolate)
            ElseIf GrossWeight = 24 Then
                Ret = DI000(2) - ((DI000(2) - DI100(2)) * DIFraction)
            ElseIf ((GrossWeight > 24) And (GrossWeight < 28)) Then
                AGW = DI000(2) - ((DI000(2) - DI100(2)) * DIFraction)
                NextGW = DI000(3) - ((DI000(3) - DI100(3)) * DIFraction)
                Interpolate = (GrossWeight - 24) / 4
                Ret = AGW - ((AGW - NextGW) * Interpolate)
            ElseIf GrossWeight = 28 Then
                Ret = DI000(3) - ((DI000(3) - DI100(3)) * DIFraction)
            ElseIf ((GrossWeight > 28) And (GrossWeight < 32)) Then
                AGW = DI000(3) - ((DI000(3) - DI100(3)) * DIFraction)
                NextGW = DI000(4) - ((DI000(4) - DI100(4)) * DIFraction)
                Interpolate = (GrossWeight - 28) / 4
                Ret = AGW - ((AGW - NextGW) * Interpolate)
            ElseIf GrossWeight = 32 Then
                Ret = DI000(4) - ((DI000(4) - DI100(4)) * DIFraction)
            ElseIf ((GrossWeight > 32) And (GrossWeight < 36)) Then
                AGW = DI000(4) - ((DI000(4) - DI100(4)) * DIFraction)
                NextGW = DI000(5) - ((DI000(5) - DI100(5)) * DIFraction)
                Interpolate = (GrossWeight - 32) / 4
                Ret = AGW - ((AGW - NextGW) * Interpolate)
            ElseIf GrossWeight = 36 Then
                Ret = DI000(5) - ((DI000(5) - DI100(5)) * DIFraction)
            ElseIf ((GrossWeight > 36) And (GrossWeight < 40)) Then
                AGW = DI000(5) - ((DI000(5) - DI100(5)) * DIFraction)
                NextGW = DI000(6) - ((DI000(6) - DI100(6)) * DIFraction)
                Interpolate = (GrossWeight - 36) / 4
                Ret = AGW - ((AGW - NextGW) * Interpolate)
            ElseIf GrossWeight >= 40 Then
                ' At or above weight 40 only the last column is blended between the rows, which
                ' matches the clamp used on the exact-row branches.
                Ret = DI000(6) - ((DI000(6) - DI100(6)) * DIFraction)
            End If
        ElseIf DragIndex = 100 Then
            If GrossWeight = 16 Then
                Ret = DI100(0)
            ElseIf ((GrossWeight > 16) And (GrossWeight < 20)) Then
                Interpolate = (GrossWeight - 16) / 4
                Ret = DI100(0) - ((DI100(0) - DI100(1)) * Interpolate)
            ElseIf GrossWeight = 20 Then
                Ret = DI100(1)
            ElseIf ((GrossWeight > 20) And (GrossWeight < 24)) Then
                Interpolate = (GrossWeight - 20) / 4
                Ret = DI100(1) - ((DI100(1) - DI100(2)) * Interpolate)
            ElseIf GrossWeight = 24 Then
                Ret = DI100(2)
            ElseIf ((GrossWeight > 24) And (GrossWeight < 28)) Then
                Interpolate = (GrossWeight - 24) / 4
                Ret = DI100(2) - ((DI100(2) - DI100(3)) * Interpolate)
            ElseIf GrossWeight = 28 Then
                Ret = DI100(3)
            ElseIf ((GrossWeight > 28) And (GrossWeight < 32)) Then
                Interpolate = (GrossWeight - 28) / 4
                Ret = DI100(3) - ((DI100(3) - DI100(4)) * Interpolate)
            ElseIf GrossWeight = 32 Then
                Ret = DI100(4)
            ElseIf ((GrossWeight > 32) And (GrossWeight < 36)) Then
                Interpolate = (GrossWeight - 32) / 4
                Ret = DI100(4) - ((DI100(4) - DI100(5)) * Interpolate)
            ElseIf GrossWeight = 36 Then
                Ret = DI100(5)
            ElseIf ((GrossWeight > 36) And (GrossWeight < 40)) Then
                Interpolate = (GrossWeight - 36) / 4
                Ret = DI100(5) - ((DI100(5) - DI100(6)) * Interpolate)
            ElseIf GrossWeight >= 40 Then
                Ret = DI100(6)
            End If
        ElseIf ((DragIndex > 100) And (DragIndex < 200)) Then
            DIFraction = (DragIndex - 100) / 100

            If GrossWeight = 16 Then
                Ret = DI100(0) - ((DI100(0) - DI200(0)) * DIFraction)
            ElseIf ((GrossWeight > 16) And (GrossWeight < 20)) Then
                AGW = DI100(0) - ((DI100(0) - DI200(0)) * DIFraction)
                NextGW = DI100(1) - ((DI100(1) - DI200(1)) * DIFraction)
                Interpolate = (GrossWeight - 16) / 4
                Ret = AGW - ((AGW - NextGW) * Interpolate)
            ElseIf GrossWeight = 20 Then
                Ret = DI100(1) - ((DI100(1) - DI200(1)) * DIFraction)
            ElseIf ((GrossWeight > 20) And (GrossWeight < 24)) Then
                AGW = DI100(1) - ((DI100(1) - DI200(1)) * DIFraction)
                NextGW = DI100(2) - ((DI100(2) - DI200(2)) * DIFraction)
                Interpolate = (GrossWeight - 20) / 4
                Ret = AGW - ((AGW - NextGW) * Interpolate)
            ElseIf GrossWeight = 24 Then
                Ret = DI100(2) - ((DI100(2) - DI200(2)) * DIFraction)
            ElseIf ((GrossWeight > 24) And (GrossWeight < 28)) Then
                AGW = DI100(2) - ((DI100(2) - DI200(2)) * DIFraction)
                NextGW = DI100(3) - ((DI100(3) - DI200(3)) * DIFraction)
                Interpolate = (GrossWeight - 24) / 4
                Ret = AGW - ((AGW - NextGW) * Interpolate)
            ElseIf GrossWeight = 28 Then
                Ret = DI100(3) - ((DI100(3) - DI200(3)) * DIFraction)
            ElseIf ((GrossWeight > 28) And (GrossWeight < 32)) Then
                AGW = DI100(3) - ((DI100(3) - DI200(3)) * DIFraction)
                NextGW = DI100(4) - ((DI100(4) - DI200(4)) * DIFraction)
                Interpolate = (GrossWeight - 28) / 4
                Ret = AGW - ((AGW - NextGW) * Interpolate)
            ElseIf GrossWeight = 32 Then
                Ret = DI100(4) - ((DI100(4) - DI200(4)) * DIFraction)
            ElseIf ((GrossWeight > 32) And (GrossWeight < 36)) Then
                AGW = DI100(4) - ((DI100(4) - DI200(4)) * DIFraction)
                NextGW = DI100(5) - ((DI100(5) - DI200(5)) * DIFraction)
                Interpolate = (GrossWeight - 32) / 4
                Ret = AGW - ((AGW - NextGW) * Interpolate)
            ElseIf GrossWeight = 36 Then
                Ret = DI100(5) - ((DI100(5) - DI200(5)) * DIFraction)
            ElseIf ((GrossWeight > 36) And (GrossWeight < 40)) Then
                AGW = DI100(5) - ((DI100(5) - DI200(5)) * DIFraction)
                NextGW = DI100(6) - ((DI100(6) - DI200(6)) * DIFraction)
                Interpolate = (GrossWeight - 36) / 4
                Ret = AGW - ((AGW - NextGW) * Interpolate)
            ElseIf GrossWeight >= 40 Then
                Ret = DI100(6) - ((DI100(6) - DI200(6)) * DIFraction)
            End If
        ElseIf DragIndex = 200 Then
            If GrossWeight = 16 Then
                Ret = DI200(0)
            ElseIf ((GrossWeight > 16) And (GrossWeight < 20)) Then
                Interpolate = (GrossWeight - 16) / 4
                Ret = DI200(0) - ((DI200(0) - DI200(1)) * Interpolate)
            ElseIf GrossWeight = 20 Then
                Ret = DI200(1)
            ElseIf ((GrossWeight > 20) And (GrossWeight < 24)) Then
                Interpolate = (GrossWeight - 20) / 4
                Ret = DI200(1) - ((DI200(1) - DI200(2)) * Interpolate)
            ElseIf GrossWeight = 24 Then
                Ret = DI200(2)
            ElseIf ((GrossWeight > 24) And (GrossWeight < 28)) Then
                Interpolate = (GrossWeight - 24) / 4
                Ret = DI200(2) - ((DI200(2) - DI200(3)) * Interpolate)
            ElseIf GrossWeight = 28 Then
                Ret = DI200(3)
            ElseIf ((GrossWeight > 28) And (GrossWeight < 32)) Then
                Interpolate = (GrossWeight - 28) / 4
                Ret = DI200(3) - ((DI200(3) - DI200(4)) * Interpolate)
            ElseIf GrossWeight = 32 Then
                Ret = DI200(4)
            ElseIf ((GrossWeight > 32) And (GrossWeight < 36)) Then
                Interpolate = (GrossWeight - 32) / 4
                Ret = DI200(4) - ((DI200(4) - DI200(5)) * Interpolate)
            ElseIf GrossWeight = 36 Then
                Ret = DI200(5)
            ElseIf ((GrossWeight > 36) And (GrossWeight < 40)) Then
                Interpolate = (GrossWeight - 36) / 4
                Ret = DI200(5) - ((DI200(5) - DI200(6)) * Interpolate)
            ElseIf GrossWeight >= 40 Then
                Ret = DI200(6)
            End If
        ElseIf ((DragIndex > 200) And (DragIndex < 300)) Then
            DIFraction = (DragIndex - 200) / 100

            If GrossWeight = 16 Then
                Ret = DI200(0) - ((DI200(0) - DI300(0)) * DIFraction)
            ElseIf ((GrossWeight > 16) And (GrossWeight < 20)) Then
                AGW = DI200(0) - ((DI200(0) - DI300(0)) * DIFraction)
                NextGW = DI200(1) - ((DI200(1) - DI300(1)) * DIFraction)
                Interpolate = (GrossWeight - 16) / 4
                Ret = AGW - ((AGW - NextGW) * Interpolate)
            ElseIf GrossWeight = 20 Then
                Ret = DI200(1) - ((DI200(1) - DI300(1)) * DIFraction)
            ElseIf ((GrossWeight > 20) And (GrossWeight < 24)) Then
                AGW = DI200(1) - ((DI200(1) - DI300(1)) * DIFraction)
                NextGW = DI200(2) - ((DI200(2) - DI300(2)) * DIFraction)
                Interpolate = (GrossWeight - 20) / 4
                Ret = AGW - ((AGW - NextGW) * Interpolate)
            ElseIf GrossWeight = 24 Then
                Ret = DI200(2) - ((DI200(2) - DI300(2)) * DIFraction)
            ElseIf ((GrossWeight > 24) And (GrossWeight < 28)) Then
                AGW = DI200(2) - ((DI200(2) - DI300(2)) * DIFraction)
                NextGW = DI200(3) - ((DI200(3) - DI300(3)) * DIFraction)
                Interpolate = (GrossWeight - 24) / 4
                Ret = AGW - ((AGW - NextGW) * Interpolate)
            ElseIf GrossWeight = 28 Then
                Ret = DI200(3) - ((DI200(3) - DI300(3)) * DIFraction)
            ElseIf ((GrossWeight > 28) And (GrossWeight < 32)) Then
                AGW = DI200(3) - ((DI200(3) - DI300(3)) * DIFraction)
                NextGW = DI200(4) - ((DI200(4) - DI300(4)) * DIFraction)
                Interpolate = (GrossWeight - 28) / 4
                Ret = AGW - ((AGW - NextGW) * Interpolate)
            ElseIf GrossWeight = 32 Then
                Ret = DI200(4) - ((DI200(4) - DI300(4)) * DIFraction)
            ElseIf ((GrossWeight > 32) And (GrossWeight < 36)) Then
                AGW = DI200(4) - ((DI200(4) - DI300(4)) * DIFraction)
                NextGW = DI200(5) - ((DI200(5) - DI300(5)) * DIFraction)
                Interpolate = (GrossWeight - 32) / 4
                Ret = AGW - ((AGW - NextGW) * Interpolate)
            ElseIf GrossWeight = 36 Then
                Ret = DI200(5) - ((DI200(5) - DI300(5)) * DIFraction)
            ElseIf ((GrossWeight > 36) And (GrossWeight < 40)) Then
                AGW = DI200(5) - ((DI200(5) - DI300(5)) * DIFraction)
                NextGW = DI200(6) - ((DI200(6) - DI300(6)) * DIFraction)
                Interpolate = (GrossWeight - 36) / 4
                Ret = AGW - ((AGW - NextGW) * Interpolate)
            ElseIf GrossWeight >= 40 Then
                Ret = DI200(6) - ((DI200(6) - DI300(6)) * DIFraction)
            End If
        ElseIf DragIndex = 300 Then
            If GrossWeight = 16 Then
                Ret = DI300(0)
            ElseIf ((GrossWeight > 16) And (GrossWeight < 20)) Then
                Interpolate = (GrossWeight - 16) / 4
                Ret = DI300(0) - ((DI300(0) - DI300(1)) * Interpolate)
            ElseIf GrossWeight = 20 Then
                Ret = DI300(1)
            ElseIf ((GrossWeight > 20) And (GrossWeight < 24)) Then
                Interpolate = (GrossWeight - 20) / 4
                Ret = DI300(1) - ((DI300(1) - DI300(2)) * Interpolate)
            ElseIf GrossWeight = 24 Then
                Ret = DI300(2)
            ElseIf ((GrossWeight > 24) And (GrossWeight < 28)) Then
                Interpolate = (GrossWeight - 24) / 4
                Ret = DI300(2) - ((DI300(2) - DI300(3)) * Interpolate)
            ElseIf GrossWeight = 28 Then
                Ret = DI300(3)
            ElseIf ((GrossWeight > 28) And (GrossWeight < 32)) Then
                Interpolate = (GrossWeight - 28) / 4
                Ret = DI300(3) - ((DI300(3) - DI300(4)) * Interpolate)
            ElseIf GrossWeight = 32 Then
                Ret = DI300(4)
            ElseIf ((GrossWeight > 32) And (GrossWeight < 36)) Then
                Interpolate = (GrossWeight - 32) / 4
                Ret = DI300(4) - ((DI300(4) - DI300(5)) * Interpolate)
            ElseIf GrossWeight = 36 Then
                Ret = DI300(5)
            ElseIf ((GrossWeight > 36) And (GrossWeight < 40)) Then
                Interpolate = (GrossWeight - 36) / 4
                Ret = DI300(5) - ((DI300(5) - DI300(6)) * Interpolate)
            ElseIf GrossWeight >= 40 Then
                Ret = DI300(6)
            End If
        ElseIf ((DragIndex > 300) And (DragIndex < 400)) Then
            DIFraction = (DragIndex - 300) / 100

            If GrossWeight = 16 Then
                Ret = DI300(0) - ((DI300(0) - DI400(0)) * DIFraction)
            ElseIf ((GrossWeight > 16) And (GrossWeight < 20)) Then
                AGW = DI300(0) - ((DI300(0) - DI400(0)) * DIFraction)
                NextGW = DI300(1) - ((DI300(1) - DI400(1)) * DIFraction)
                Interpolate = (GrossWeight - 16) / 4
                Ret = AGW - ((AGW - NextGW) * Interpolate)
            ElseIf GrossWeight = 20 Then
                Ret = DI300(1) - ((DI300(1) - DI400(1)) * DIFraction)
            ElseIf ((GrossWeight > 20) And (GrossWeight < 24)) Then
                AGW = DI300(1) - ((DI300(1) - DI400(1)) * DIFraction)
                NextGW = DI300(2) - ((DI300(2) - DI400(2)) * DIFraction)
                Interpolate = (GrossWeight - 20) / 4
                Ret = AGW - ((AGW - NextGW) * Interpolate)
            ElseIf GrossWeight = 24 Then
                Ret = DI300(2) - ((DI300(2) - DI400(2)) * DIFraction)
            ElseIf ((GrossWeight > 24) And (GrossWeight < 28)) Then
                AGW = DI300(2) - ((DI300(2) - DI400(2)) * DIFraction)
                NextGW = DI300(3) - ((DI300(3) - DI400(3)) * DIFraction)
                Interpolate = (GrossWeight - 24) / 4
                Ret = AGW - ((AGW - NextGW) * Interpolate)
            ElseIf GrossWeight = 28 Then
                Ret = DI300(3) - ((DI300(3) - DI400(3)) * DIFraction)
            ElseIf ((GrossWeight > 28) And (GrossWeight < 32)) Then
                AGW = DI300(3) - ((DI300(3) - DI400(3)) * DIFraction)
                NextGW = DI300(4) - ((DI300(4) - DI400(4)) * DIFraction)
                Interpolate = (GrossWeight - 28) / 4
                Ret = AGW - ((AGW - NextGW) * Interpolate)
            ElseIf GrossWeight = 32 Then
                Ret = DI300(4) - ((DI300(4) - DI400(4)) * DIFraction)
            ElseIf ((GrossWeight > 32) And (GrossWeight < 36)) Then
                AGW = DI300(4) - ((DI300(4) - DI400(4)) * DIFraction)
                NextGW = DI300(5) - ((DI300(5) - DI400(5)) * DIFraction)
                Interpolate = (GrossWeight - 32) / 4
                Ret = AGW - ((AGW - NextGW) * Interpolate)
            ElseIf GrossWeight = 36 Then
                Ret = DI300(5) - ((DI300(5) - DI400(5)) * DIFraction)
            ElseIf ((GrossWeight > 36) And (GrossWeight < 40)) Then
                AGW = DI300(5) - ((DI300(5) - DI400(5)) * DIFraction)
                NextGW = DI300(6) - ((DI300(6) - DI400(6)) * DIFraction)
                Interpolate = (GrossWeight - 36) / 4
                Ret = AGW - ((AGW - NextGW) * Interpolate)
            ElseIf GrossWeight >= 40 Then
                Ret = DI300(6) - ((DI300(6) - DI400(6)) * DIFraction)
            End If
        ElseIf DragIndex = 400 Then
            If GrossWeight = 16 Then
                Ret = DI400(0)
            ElseIf ((GrossWeight > 16) And (GrossWeight < 20)) Then
                Interpolate = (GrossWeight - 16) / 4
                Ret = DI400(0) - ((DI400(0) - DI400(1)) * Interpolate)
            ElseIf GrossWeight = 20 Then
                Ret = DI400(1)
            ElseIf ((GrossWeight > 20) And (GrossWeight < 24)) Then
                Interpolate = (GrossWeight - 20) / 4
                Ret = DI400(1) - ((DI400(1) - DI400(2)) * Interpolate)
            ElseIf GrossWeight = 24 Then
                Ret = DI400(2)
            ElseIf ((GrossWeight > 24) And (GrossWeight < 28)) Then
                Interpolate = (GrossWeight - 24) / 4
                Ret = DI400(2) - ((DI400(2) - DI400(3)) * Interpolate)
            ElseIf GrossWeight = 28 Then
                Ret = DI400(3)
            ElseIf ((GrossWeight > 28) And (GrossWeight < 32)) Then
                Interpolate = (GrossWeight - 28) / 4
                Ret = DI400(3) - ((DI400(3) - DI400(4)) * Interpolate)
            ElseIf GrossWeight = 32 Then
                Ret = DI400(4)
            ElseIf ((GrossWeight > 32) And (GrossWeight < 36)) Then
                Interpolate = (GrossWeight - 32) / 4
                Ret = DI400(4) - ((DI400(4) - DI400(5)) * Interpolate)
            ElseIf GrossWeight = 36 Then
                Ret = DI400(5)
            ElseIf ((GrossWeight > 36) And (GrossWeight < 40)) Then
                Interpolate = (GrossWeight - 36) / 4
                Ret = DI400(5) - ((DI400(5) - DI400(6)) * Interpolate)
            ElseIf GrossWeight >= 40 Then
                Ret = DI400(6)
            End If
        End If

        ' Dividing by RoundTo, rounding to a whole number and multiplying back gives the nearest
        ' multiple of 100. Math.Round with no mode rounds halves to even, so 41850 becomes 418.5,
        ' then 418, then 41800, while 41950 goes to 42000.
        Dim RoundTo As Integer = 100
        Return System.Math.Round(Ret / RoundTo) * RoundTo
    End Function

    ''' <summary>
    ''' Returns a Mach value from drag index alone, with no weight input. Exact anchors at 0, 100,
    ''' 150, 200, 250, 300 and 350 return fixed numbers, and each open band between two anchors
    ''' interpolates linearly. Drag index is an Integer here, so only whole values reach the bands.
    ''' </summary>
    Public Function GetOptMach(ByVal DragIndex As Integer) As Double
        Dim Ret As Double

        ' This starting zero never reaches the return, because the final Else catches every value
        ' that the earlier branches miss.
        Ret = 0

        ' Each in-between band computes a per-unit slope, which is the Mach change over the band's
        ' width in drag-index units. It then subtracts slope times the distance from the band's
        ' lower edge. Worked case: drag index 220 gives a slope of 0.05 / 50 = 0.001, and
        ' 0.80 - 0.001*20 = 0.78.
        If DragIndex = 0 Then
            Ret = 0.88
        ElseIf ((DragIndex > 0) And (DragIndex < 100)) Then
            ' This band divides by 100 because it covers drag indices 1 to 99. At 40 the result is
            ' 0.88 - 0.0003*40 = 0.868.
            Ret = (0.88 - 0.85)
            Ret = Ret / 100
            Ret = 0.88 - (Ret * (DragIndex - 0))
        ElseIf DragIndex = 100 Then
            Ret = 0.85
        ElseIf ((DragIndex > 100) And (DragIndex < 150)) Then
            ' Over 101 to 149 the slope is (0.88 - 0.85) / 50 = 0.0006 per unit, measured down
            ' from 0.85. Drag index 120 gives 0.85 - 0.012 = 0.838, which rounds to 0.84. Drag
            ' index 149 gives 0.8206, which rounds to 0.82 and meets the value at 150.
            Ret = (0.88 - 0.85)
            Ret = Ret / 50
            Ret = 0.85 - (Ret * (DragIndex - 100))
        ElseIf DragIndex = 150 Then
            Ret = 0.82
        ElseIf ((DragIndex > 150) And (DragIndex < 200)) Then
            ' The slope here is (0.84 - 0.82) / 50 = 0.0004 per unit, measured down from 0.82.
            ' Drag index 175 gives 0.81, and 199 gives 0.8004, which rounds to the 0.80 used at
            ' 200.
            Ret = (0.84 - 0.82)
            Ret = Ret / 50
            Ret = 0.82 - (Ret * (DragIndex - 150))
        ElseIf DragIndex = 200 Then
            Ret = 0.8
        ElseIf ((DragIndex > 200) And (DragIndex < 250)) Then
            ' Drag index 249 gives 0.8 - 0.001 * 49 = 0.751, which rounds to 0.75 and meets the
            ' value at 250.
            Ret = (0.8 - 0.75)
            Ret = Ret / 50
            Ret = 0.8 - (Ret * (DragIndex - 200))
        ElseIf DragIndex = 250 Then
            Ret = 0.75
        ElseIf ((DragIndex > 250) And (DragIndex < 300)) Then
            ' The slope is 0.04 / 50 = 0.0008 per unit. Drag index 275 gives 0.75 - 0.02 = 0.73,
            ' and 299 gives 0.7108, which rounds to 0.71 at the next anchor.
            Ret = (0.75 - 0.71)
            Ret = Ret / 50
            Ret = 0.75 - (Ret * (DragIndex - 250))
        ElseIf DragIndex = 300 Then
            Ret = 0.71
        ElseIf ((DragIndex > 300) And (DragIndex < 350)) Then
            ' The slope is 0.03 / 50 = 0.0006 per unit. Drag index 310 gives 0.71 - 0.006 = 0.704,
            ' which rounds to 0.70.
            Ret = (0.71 - 0.68)
            Ret = Ret / 50
            Ret = 0.71 - (Ret * (DragIndex - 300))
        ElseIf DragIndex = 350 Then
            Ret = 0.68
        ElseIf ((DragIndex > 350) And (DragIndex < 400)) Then
            ' The slope is 0.03 / 50 = 0.0006 per unit. Drag index 380 gives 0.68 - 0.018 = 0.662,
            ' which rounds to 0.66, and 399 rounds to 0.65, the floor value.
            Ret = (0.68 - 0.65)
            Ret = Ret / 50
            Ret = 0.68 - (Ret * (DragIndex - 350))
        Else
            Ret = 0.65
        End If

        ' Rounding to two decimals uses Math.Round's default half-to-even rule. The band values
        ' carry fractional slopes, so a result such as 0.868 comes back as 0.87.
        Ret = System.Math.Round(Ret, 2)

        Return Ret
    End Function

End Class
