Partial Public Class clsPW200

    ''' <summary>
    ''' ABClimbTime reads a value from seven tables, one per drag level. It blends between the two
    ''' nearest climb points and, when DragIndex lies between two levels, between the two nearest
    ''' drag levels as well. ClimbIndex runs on a 0.5 grid, so table slot i stands for ClimbIndex i
    ''' * 0.5 and slot 30 for ClimbIndex 15. The drag levels are 0, 50, 100, 150, 200, 300 and 400.
    ''' The blended value is then scaled by ISA_Dev. Input that no branch matches, including
    ''' negative values, returns 0.
    ''' </summary>
    Public Function ABClimbTime(ByVal ClimbIndex As Double, ByVal DragIndex As Double, ByVal ISA_Dev As Integer) As Double

        ' Holds how far ClimbIndex sits above the climb grid point just below it, as a share of
        ' the 0.5 step, so it is at least 0 and less than 1. Only the exact drag level branches set
        ' it, and it is used as the weight toward the next slot.
        Dim lDragCorrFac As Double
        ' Starts at 0, as every Double local does, and stays 0 when no branch matches; that 0 is
        ' what out-of-range input returns.
        Dim lExcessPower As Double

        ' Each table has an upper bound of 30, so it has 31 slots, and slot i holds the value for
        ' ClimbIndex i * 0.5. Adding a drag level means adding a table here, filling it, and
        ' adding an exact branch for it plus a blending branch on each side of it below.
        Dim lExcessPower_At_0 As Double() = New Double(30) {}
        ' The drag 50 table is read by three branches: as the upper level of the 0 to 50 band,
        ' alone by the exact 50 branch, and as the lower level of the 50 to 100 band. Changing one
        ' of its slots therefore moves results on both sides of DragIndex 50, not only at 50
        ' itself.
        Dim lExcessPower_At_50 As Double() = New Double(30) {}
        ' The drag 100 table is the upper level of the 50 to 100 band, the only table of the exact
        ' 100 branch, and the lower level of the 100 to 150 band. Its slots bound the result for
        ' every DragIndex from just above 50 to just below 150.
        Dim lExcessPower_At_100 As Double() = New Double(30) {}
        ' The drag 150 table is the upper level of the 100 to 150 band and the lower level of the
        ' 150 to 200 band, and the exact 150 branch reads it alone. Its slots bound the result for
        ' DragIndex from just above 100 to just below 200.
        Dim lExcessPower_At_150 As Double() = New Double(30) {}
        ' The drag 200 table is the last level reached by a band 50 wide. The band above it, to
        ' 300, is 100 wide, so a DragIndex step of 10 gives a fraction step of 0.1 on that side
        ' and 0.2 on the 150 to 200 side.
        Dim lExcessPower_At_200 As Double() = New Double(30) {}
        ' The drag 300 table is the upper level of the 200 to 300 band and the lower level of the
        ' 300 to 400 band. Both of those bands divide by 100 when they compute the drag fraction.
        Dim lExcessPower_At_300 As Double() = New Double(30) {}
        ' The drag 400 table is the highest level. Only the 300 to 400 band and the exact 400
        ' branch read it, and a DragIndex above 400 reaches no branch at all, so no table sits
        ' above this one.
        Dim lExcessPower_At_400 As Double() = New Double(30) {}
        ' Position of DragIndex inside its band, above 0 and below 1, where 0 is the lower drag
        ' level and 1 the upper. Only the blending branches set it.
        Dim lInterpolationFraction As Double

        ' Array.SetValue takes the value first and the index second, so SetValue(0.3, 1) stores
        ' 0.3 in slot 1, which is ClimbIndex 0.5. This is the only table that rises through all 31
        ' slots, to 6.1 at ClimbIndex 15. Every table holds 0 in slot 0.
        lExcessPower_At_0.SetValue(0, 0)
        ' Slot 1 holds 0.3 here and in the drag 50 and drag 100 tables. So at ClimbIndex 0.5 the
        ' exact branches for 0, 50 and 100 and both bands between them all give 0.3 before ISA
        ' scaling.
        lExcessPower_At_0.SetValue(0.3, 1)
        lExcessPower_At_0.SetValue(0.6, 2)
        lExcessPower_At_0.SetValue(0.95, 3)
        ' Slots 2 to 4 rise by 0.35 per step, more than the 0.3 steps before them. With a weight
        ' of 0.5 between slots 3 and 4 the exact 0 branch gives 0.95 + 0.35 * 0.5 = 1.125.
        lExcessPower_At_0.SetValue(1.3, 4)
        lExcessPower_At_0.SetValue(1.55, 5)
        lExcessPower_At_0.SetValue(1.8, 6)
        lExcessPower_At_0.SetValue(2.05, 7)
        lExcessPower_At_0.SetValue(2.3, 8)
        ' Slots 8 to 10 rise by only 0.2 per step, the smallest rise this table has below
        ' ClimbIndex 6. Values between ClimbIndex 4 and 5 therefore grow more slowly than those on
        ' either side.
        lExcessPower_At_0.SetValue(2.5, 9)
        lExcessPower_At_0.SetValue(2.7, 10)
        lExcessPower_At_0.SetValue(2.95, 11)
        lExcessPower_At_0.SetValue(3.2, 12)
        ' Slots 12 to 14 rise by 0.15 per step, flatter than the 0.25 steps just before them. The
        ' exact 0 branch moves only 0.3 across the whole stretch from ClimbIndex 6 to 7.
        lExcessPower_At_0.SetValue(3.35, 13)
        lExcessPower_At_0.SetValue(3.5, 14)
        lExcessPower_At_0.SetValue(3.68, 15)
        lExcessPower_At_0.SetValue(3.85, 16)
        lExcessPower_At_0.SetValue(4.03, 17)
        lExcessPower_At_0.SetValue(4.2, 18)
        ' Slot 18 (ClimbIndex 9) holds 4.2 here and 5.45 in the drag 50 table. The gap between the
        ' two levels widens from this slot, because the drag 50 table starts rising 0.5 per slot
        ' while this one rises about 0.2.
        lExcessPower_At_0.SetValue(4.4, 19)
        lExcessPower_At_0.SetValue(4.6, 20)
        lExcessPower_At_0.SetValue(4.78, 21)
        lExcessPower_At_0.SetValue(4.95, 22)
        ' Slot 22 (ClimbIndex 11) holds 4.95 here against 7.45 at drag 50. In the 0 to 50 band at
        ' this point each 10 units of DragIndex therefore add 0.5 to the result: (7.45 - 4.95) /
        ' 50 * 10 = 0.5.
        lExcessPower_At_0.SetValue(5.13, 23)
        lExcessPower_At_0.SetValue(5.3, 24)
        ' Slots 24 to 26 step by 0.13 and then 0.12. ClimbIndex 12.25 in the exact 0 branch takes
        ' weight 0.5 and gives 5.3 + 0.13 * 0.5 = 5.365.
        lExcessPower_At_0.SetValue(5.43, 25)
        lExcessPower_At_0.SetValue(5.55, 26)
        lExcessPower_At_0.SetValue(5.73, 27)
        lExcessPower_At_0.SetValue(5.9, 28)
        ' Slots 28 to 30 rise by only 0.1 each, the smallest steps in this table. The whole span
        ' from ClimbIndex 14 to 15 moves the drag 0 result by just 0.2.
        lExcessPower_At_0.SetValue(6, 29)
        ' Slot 30 is the highest index the declaration allows. The exact 0 branch reads it only
        ' when ClimbIndex is exactly 15 or is blended toward it from above 14.5. The 0 to 50 band
        ' never reads past slot 26.
        lExcessPower_At_0.SetValue(6.1, 30)

        ' This table and the five after it are filled through slot 30 (ClimbIndex 15), each
        ' holding its top value from where it levels off. Here the values reach 7.95 at slot 23
        ' (ClimbIndex 11.5) and stay there through slot 30, so any lookup from ClimbIndex 11.5 to
        ' 15 at this level gives 7.95.
        lExcessPower_At_50.SetValue(0, 0)
        ' Slot 0 is the value at ClimbIndex 0. The 50 to 100 band returns it directly at that
        ' point, with no drag blend, because it equals slot 0 of the drag 100 table.
        lExcessPower_At_50.SetValue(0.3, 1)
        lExcessPower_At_50.SetValue(0.6, 2)
        ' Slots 1 and 2 match the drag 0 table, but from slot 3 (0.98 against 0.95) this table is
        ' above it at every later slot. From ClimbIndex 1.5 upward the 0 to 50 band therefore
        ' rises as DragIndex rises.
        lExcessPower_At_50.SetValue(0.98, 3)
        lExcessPower_At_50.SetValue(1.35, 4)
        lExcessPower_At_50.SetValue(1.63, 5)
        lExcessPower_At_50.SetValue(1.9, 6)
        lExcessPower_At_50.SetValue(2.21, 7)
        lExcessPower_At_50.SetValue(2.53, 8)
        lExcessPower_At_50.SetValue(2.8, 9)
        lExcessPower_At_50.SetValue(3.08, 10)
        lExcessPower_At_50.SetValue(3.36, 11)
        lExcessPower_At_50.SetValue(3.65, 12)
        lExcessPower_At_50.SetValue(3.93, 13)
        lExcessPower_At_50.SetValue(4.2, 14)
        lExcessPower_At_50.SetValue(4.5, 15)
        lExcessPower_At_50.SetValue(4.8, 16)
        lExcessPower_At_50.SetValue(5.13, 17)
        ' From slot 18 (ClimbIndex 9) to slot 23 each step is 0.5, against at most 0.38 in earlier
        ' slots. The exact 50 branch therefore climbs fastest between ClimbIndex 9 and 11.5.
        lExcessPower_At_50.SetValue(5.45, 18)
        lExcessPower_At_50.SetValue(5.95, 19)
        lExcessPower_At_50.SetValue(6.45, 20)
        lExcessPower_At_50.SetValue(6.95, 21)
        lExcessPower_At_50.SetValue(7.45, 22)
        ' Slot 23 (ClimbIndex 11.5) is where this table stops rising. Above it the exact 50 branch
        ' returns 7.95 whatever the climb weight, because both neighbouring slots hold 7.95.
        lExcessPower_At_50.SetValue(7.95, 23)
        lExcessPower_At_50.SetValue(7.95, 24)
        lExcessPower_At_50.SetValue(7.95, 25)
        lExcessPower_At_50.SetValue(7.95, 26)
        lExcessPower_At_50.SetValue(7.95, 27)
        lExcessPower_At_50.SetValue(7.95, 28)
        lExcessPower_At_50.SetValue(7.95, 29)
        ' Slot 30 holds 7.95 here and 6.1 at drag 0. That 1.85 gap is the widest at the top end
        ' between any two neighbouring drag levels; the others are 0.45, 0.39, 0.89, 0.9 and 0.
        lExcessPower_At_50.SetValue(7.95, 30)

        ' Rises to 7.5 at slot 19 (ClimbIndex 9.5) and holds 7.5 through slot 30. Slots 1 and 2
        ' match the drag 0 and drag 50 tables (0.3 and 0.6), so blends at ClimbIndex 0.5 and 1
        ' anywhere from drag 0 to 100 give those same values.
        lExcessPower_At_100.SetValue(0, 0)
        lExcessPower_At_100.SetValue(0.3, 1)
        lExcessPower_At_100.SetValue(0.6, 2)
        ' Slot 3 holds 1, just above 0.98 at drag 50. Every slot from 3 to 22 stays above the drag
        ' 50 value, so for ClimbIndex 1.5 to 11 the 50 to 100 band rises with DragIndex.
        lExcessPower_At_100.SetValue(1, 3)
        lExcessPower_At_100.SetValue(1.4, 4)
        lExcessPower_At_100.SetValue(1.7, 5)
        lExcessPower_At_100.SetValue(2, 6)
        lExcessPower_At_100.SetValue(2.38, 7)
        lExcessPower_At_100.SetValue(2.75, 8)
        lExcessPower_At_100.SetValue(3.1, 9)
        lExcessPower_At_100.SetValue(3.45, 10)
        lExcessPower_At_100.SetValue(3.78, 11)
        lExcessPower_At_100.SetValue(4.1, 12)
        lExcessPower_At_100.SetValue(4.5, 13)
        lExcessPower_At_100.SetValue(4.9, 14)
        lExcessPower_At_100.SetValue(5.33, 15)
        lExcessPower_At_100.SetValue(5.75, 16)
        lExcessPower_At_100.SetValue(6.23, 17)
        ' Slot 18 (ClimbIndex 9) holds 6.7, and the step to slot 19 is 0.8, the largest in this
        ' table. The exact 100 branch at ClimbIndex 9.25 gives 6.7 + 0.8 * 0.5 = 7.1.
        lExcessPower_At_100.SetValue(6.7, 18)
        lExcessPower_At_100.SetValue(7.5, 19)
        lExcessPower_At_100.SetValue(7.5, 20)
        lExcessPower_At_100.SetValue(7.5, 21)
        lExcessPower_At_100.SetValue(7.5, 22)
        lExcessPower_At_100.SetValue(7.5, 23)
        lExcessPower_At_100.SetValue(7.5, 24)
        lExcessPower_At_100.SetValue(7.5, 25)
        lExcessPower_At_100.SetValue(7.5, 26)
        lExcessPower_At_100.SetValue(7.5, 27)
        lExcessPower_At_100.SetValue(7.5, 28)
        lExcessPower_At_100.SetValue(7.5, 29)
        lExcessPower_At_100.SetValue(7.5, 30)

        ' Rises to 7.11 at slot 13 (ClimbIndex 6.5) and holds it through slot 30. This plateau is
        ' below the 7.5 plateau of the drag 100 table, so at high ClimbIndex the blend between 100
        ' and 150 falls as DragIndex grows.
        lExcessPower_At_150.SetValue(0, 0)
        ' Slot 1 is 0.4. This is the first table whose slot 1 differs from 0.3, so 100 to 150 is
        ' the lowest band where the value at ClimbIndex 0.5 depends on DragIndex: 0.3 + 0.1 *
        ' fraction.
        lExcessPower_At_150.SetValue(0.4, 1)
        lExcessPower_At_150.SetValue(0.8, 2)
        lExcessPower_At_150.SetValue(1.24, 3)
        lExcessPower_At_150.SetValue(1.68, 4)
        lExcessPower_At_150.SetValue(2.08, 5)
        lExcessPower_At_150.SetValue(2.48, 6)
        lExcessPower_At_150.SetValue(2.9, 7)
        lExcessPower_At_150.SetValue(3.33, 8)
        lExcessPower_At_150.SetValue(3.79, 9)
        ' Steps grow quickly from slot 9: 0.56 to slot 10, 0.64 to slot 11, then 1.06 twice. The
        ' exact 150 branch climbs from 3.79 at ClimbIndex 4.5 to 7.11 at ClimbIndex 6.5.
        lExcessPower_At_150.SetValue(4.35, 10)
        lExcessPower_At_150.SetValue(4.99, 11)
        lExcessPower_At_150.SetValue(6.05, 12)
        ' Slot 13 reaches the 7.11 plateau. This is above the drag 100 value at this slot (4.5)
        ' but below the drag 100 plateau of 7.5, so the two curves cross between ClimbIndex 9 (6.7
        ' against 7.11) and 9.5 (7.5 against 7.11).
        lExcessPower_At_150.SetValue(7.11, 13)
        lExcessPower_At_150.SetValue(7.11, 14)
        lExcessPower_At_150.SetValue(7.11, 15)
        lExcessPower_At_150.SetValue(7.11, 16)
        lExcessPower_At_150.SetValue(7.11, 17)
        lExcessPower_At_150.SetValue(7.11, 18)
        lExcessPower_At_150.SetValue(7.11, 19)
        lExcessPower_At_150.SetValue(7.11, 20)
        lExcessPower_At_150.SetValue(7.11, 21)
        lExcessPower_At_150.SetValue(7.11, 22)
        lExcessPower_At_150.SetValue(7.11, 23)
        lExcessPower_At_150.SetValue(7.11, 24)
        lExcessPower_At_150.SetValue(7.11, 25)
        lExcessPower_At_150.SetValue(7.11, 26)
        lExcessPower_At_150.SetValue(7.11, 27)
        lExcessPower_At_150.SetValue(7.11, 28)
        lExcessPower_At_150.SetValue(7.11, 29)
        lExcessPower_At_150.SetValue(7.11, 30)

        ' Rises to 8 at slot 12 (ClimbIndex 6) and holds it through slot 30. That is the highest
        ' plateau of any table, so between 150 and 300 the blended value at high ClimbIndex peaks
        ' at exactly 200.
        lExcessPower_At_200.SetValue(0, 0)
        ' Slot 1 is 0.5, and slots 1 and 2 each step by 0.5. These are the largest opening steps
        ' of the tables below drag 300: 0.3 at drag 0, 50 and 100, and 0.4 at drag 150.
        lExcessPower_At_200.SetValue(0.5, 1)
        lExcessPower_At_200.SetValue(1, 2)
        lExcessPower_At_200.SetValue(1.48, 3)
        lExcessPower_At_200.SetValue(1.95, 4)
        lExcessPower_At_200.SetValue(2.45, 5)
        lExcessPower_At_200.SetValue(2.95, 6)
        lExcessPower_At_200.SetValue(3.43, 7)
        lExcessPower_At_200.SetValue(3.9, 8)
        lExcessPower_At_200.SetValue(4.48, 9)
        lExcessPower_At_200.SetValue(5.25, 10)
        ' Slot 11 (ClimbIndex 5.5) is 6.2, and slot 12 jumps by 1.8 to 8. That is the largest
        ' single step in any of the seven tables; the next largest is 1.55 in the drag 400 table.
        lExcessPower_At_200.SetValue(6.2, 11)
        lExcessPower_At_200.SetValue(8, 12)
        lExcessPower_At_200.SetValue(8, 13)
        lExcessPower_At_200.SetValue(8, 14)
        lExcessPower_At_200.SetValue(8, 15)
        lExcessPower_At_200.SetValue(8, 16)
        lExcessPower_At_200.SetValue(8, 17)
        lExcessPower_At_200.SetValue(8, 18)
        lExcessPower_At_200.SetValue(8, 19)
        lExcessPower_At_200.SetValue(8, 20)
        lExcessPower_At_200.SetValue(8, 21)
        lExcessPower_At_200.SetValue(8, 22)
        lExcessPower_At_200.SetValue(8, 23)
        lExcessPower_At_200.SetValue(8, 24)
        lExcessPower_At_200.SetValue(8, 25)
        lExcessPower_At_200.SetValue(8, 26)
        lExcessPower_At_200.SetValue(8, 27)
        lExcessPower_At_200.SetValue(8, 28)
        lExcessPower_At_200.SetValue(8, 29)
        lExcessPower_At_200.SetValue(8, 30)

        ' Rises to 7.1 at slot 10 (ClimbIndex 5) and holds it through slot 30.
        lExcessPower_At_300.SetValue(0, 0)
        ' Slot 1 is 0.63, and the steps alternate between 0.63 and 0.62 up to slot 6. Up to
        ' ClimbIndex 3 the drag 300 values therefore run close to a straight line of 1.25 per unit
        ' of ClimbIndex.
        lExcessPower_At_300.SetValue(0.63, 1)
        lExcessPower_At_300.SetValue(1.25, 2)
        lExcessPower_At_300.SetValue(1.88, 3)
        lExcessPower_At_300.SetValue(2.5, 4)
        lExcessPower_At_300.SetValue(3.13, 5)
        lExcessPower_At_300.SetValue(3.75, 6)
        lExcessPower_At_300.SetValue(4.4, 7)
        lExcessPower_At_300.SetValue(5.05, 8)
        ' Slot 9 (ClimbIndex 4.5) holds 6. The next slot adds 1.1 and reaches the plateau, so the
        ' exact 300 branch covers the whole rise from 6 to 7.1 between ClimbIndex 4.5 and 5.
        lExcessPower_At_300.SetValue(6, 9)
        ' Slot 10 holds 7.1, the same plateau value as the drag 400 table, which reaches it two
        ' slots earlier at slot 8.
        lExcessPower_At_300.SetValue(7.1, 10)
        lExcessPower_At_300.SetValue(7.1, 11)
        lExcessPower_At_300.SetValue(7.1, 12)
        lExcessPower_At_300.SetValue(7.1, 13)
        lExcessPower_At_300.SetValue(7.1, 14)
        lExcessPower_At_300.SetValue(7.1, 15)
        lExcessPower_At_300.SetValue(7.1, 16)
        lExcessPower_At_300.SetValue(7.1, 17)
        lExcessPower_At_300.SetValue(7.1, 18)
        lExcessPower_At_300.SetValue(7.1, 19)
        lExcessPower_At_300.SetValue(7.1, 20)
        lExcessPower_At_300.SetValue(7.1, 21)
        lExcessPower_At_300.SetValue(7.1, 22)
        lExcessPower_At_300.SetValue(7.1, 23)
        lExcessPower_At_300.SetValue(7.1, 24)
        lExcessPower_At_300.SetValue(7.1, 25)
        lExcessPower_At_300.SetValue(7.1, 26)
        lExcessPower_At_300.SetValue(7.1, 27)
        lExcessPower_At_300.SetValue(7.1, 28)
        lExcessPower_At_300.SetValue(7.1, 29)
        lExcessPower_At_300.SetValue(7.1, 30)

        ' Rises to 7.1 at slot 8 (ClimbIndex 4) and holds it through slot 30. This matches the
        ' drag 300 plateau, so from ClimbIndex 5 upward every DragIndex from 300 to 400 gives 7.1.
        lExcessPower_At_400.SetValue(0, 0)
        ' Slot 1 is 0.75, and slots 1 to 4 step by 0.75 each, the steepest opening of any table.
        ' At ClimbIndex 0.5 the values rise across the drag levels from 0.3 at drag 0 to 0.75
        ' here.
        lExcessPower_At_400.SetValue(0.75, 1)
        lExcessPower_At_400.SetValue(1.5, 2)
        lExcessPower_At_400.SetValue(2.25, 3)
        lExcessPower_At_400.SetValue(3, 4)
        lExcessPower_At_400.SetValue(3.78, 5)
        lExcessPower_At_400.SetValue(4.55, 6)
        ' Slot 7 (ClimbIndex 3.5) is 5.55. The next slot adds 1.55 to reach the 7.1 plateau at
        ' ClimbIndex 4, so the exact 400 branch climbs steeply between those two points.
        lExcessPower_At_400.SetValue(5.55, 7)
        lExcessPower_At_400.SetValue(7.1, 8)
        lExcessPower_At_400.SetValue(7.1, 9)
        lExcessPower_At_400.SetValue(7.1, 10)
        lExcessPower_At_400.SetValue(7.1, 11)
        lExcessPower_At_400.SetValue(7.1, 12)
        lExcessPower_At_400.SetValue(7.1, 13)
        lExcessPower_At_400.SetValue(7.1, 14)
        lExcessPower_At_400.SetValue(7.1, 15)
        lExcessPower_At_400.SetValue(7.1, 16)
        lExcessPower_At_400.SetValue(7.1, 17)
        lExcessPower_At_400.SetValue(7.1, 18)
        lExcessPower_At_400.SetValue(7.1, 19)
        lExcessPower_At_400.SetValue(7.1, 20)
        lExcessPower_At_400.SetValue(7.1, 21)
        lExcessPower_At_400.SetValue(7.1, 22)
        lExcessPower_At_400.SetValue(7.1, 23)
        lExcessPower_At_400.SetValue(7.1, 24)
        lExcessPower_At_400.SetValue(7.1, 25)
        lExcessPower_At_400.SetValue(7.1, 26)
        lExcessPower_At_400.SetValue(7.1, 27)
        lExcessPower_At_400.SetValue(7.1, 28)
        lExcessPower_At_400.SetValue(7.1, 29)
        ' Slot 30 holds 7.1, as in the drag 300 table, so at ClimbIndex 15 the exact 300 and exact
        ' 400 branches both return 7.1. The 300 to 400 band reads no slot above 26.
        lExcessPower_At_400.SetValue(7.1, 30)

        ' The ElseIf chain picks exactly one branch: either an exact drag level or the open band
        ' between two neighbouring levels. Bands are 50 wide up to 200 and 100 wide from 200 to
        ' 400. A DragIndex below 0, above 400 or NaN matches nothing, so lExcessPower stays 0 and
        ' the function returns 0.
        If DragIndex = 0 Then
            ' The exact drag level branches cover ClimbIndex 0 to 15 in steps of 0.5. The checks
            ' are separate If statements rather than ElseIf, but their ranges do not overlap, so
            ' at most one assignment runs. Any value from 0 to 15 lands in exactly one check,
            ' because it either equals a grid point or lies strictly between two, so no Double
            ' falls through a gap.
            If ClimbIndex = 0 Then lExcessPower = lExcessPower_At_0(0)
            ' Below 0.5 the weight is ClimbIndex / 0.5, since the lower grid point is 0.
            If ClimbIndex > 0 And ClimbIndex < 0.5 Then
                ' Subtracting 0 follows the same pattern as every later check, with the lower grid
                ' point first. ClimbIndex 0.25 gives a weight of 0.5, which moves the result
                ' halfway from slot 0 toward slot 1.
                lDragCorrFac = (ClimbIndex - 0) / 0.5
                ' Moves from slot 0 toward slot 1 by lDragCorrFac. For ClimbIndex 0.3: 0 - (0 -
                ' 0.3) * 0.6 = 0.18.
                lExcessPower = lExcessPower_At_0(0) - (lExcessPower_At_0(0) - lExcessPower_At_0(1)) * lDragCorrFac
            End If
            ' ClimbIndex exactly 0.5 skips the weight and reads slot 1, 0.3, directly. Every grid
            ' point is a multiple of 0.5, which a Double holds exactly, so a caller passing 0.5
            ' lands in this check and not in a range on either side.
            If ClimbIndex = 0.5 Then lExcessPower = lExcessPower_At_0(1)
            ' A NaN ClimbIndex fails every equality and range test in whichever branch runs, so it
            ' leaves lExcessPower at 0, just as out-of-range input does.
            If ClimbIndex > 0.5 And ClimbIndex < 1 Then
                lDragCorrFac = (ClimbIndex - 0.5) / 0.5
                ' For ClimbIndex 0.75 the weight is 0.5: 0.3 - (0.3 - 0.6) * 0.5 = 0.45. The form
                ' a - (a - b) * w equals a + (b - a) * w, the form the bands use for their drag
                ' blend, so both kinds of branch blend the same way.
                lExcessPower = lExcessPower_At_0(1) - (lExcessPower_At_0(1) - lExcessPower_At_0(2)) * lDragCorrFac
            End If
            ' ClimbIndex 1 reads slot 2, 0.6. A value that falls a tiny amount short of 1 through
            ' rounding lands in the range below instead, with a weight just under 1, and gives a
            ' result just short of 0.6, so nothing jumps at the grid point.
            If ClimbIndex = 1 Then lExcessPower = lExcessPower_At_0(2)
            If ClimbIndex > 1 And ClimbIndex < 1.5 Then
                ' The weight is always measured from the grid point just below, never from 0. For
                ' ClimbIndex 1.2 it is (1.2 - 1) / 0.5 = 0.4, not 2.4, which keeps it between 0
                ' and 1.
                lDragCorrFac = (ClimbIndex - 1) / 0.5
                ' For ClimbIndex 1.2 the weight is 0.4: 0.6 - (0.6 - 0.95) * 0.4 = 0.74.
                lExcessPower = lExcessPower_At_0(2) - (lExcessPower_At_0(2) - lExcessPower_At_0(3)) * lDragCorrFac
            End If
            If ClimbIndex = 1.5 Then lExcessPower = lExcessPower_At_0(3)
            If ClimbIndex > 1.5 And ClimbIndex < 2 Then
                ' Dividing by 0.5 doubles the offset. ClimbIndex 1.6 gives (1.6 - 1.5) * 2 = 0.2,
                ' so the result moves a fifth of the way from slot 3 to slot 4.
                lDragCorrFac = (ClimbIndex - 1.5) / 0.5
                ' For ClimbIndex 1.75 the weight is 0.5: 0.95 - (0.95 - 1.3) * 0.5 = 1.125.
                lExcessPower = lExcessPower_At_0(3) - (lExcessPower_At_0(3) - lExcessPower_At_0(4)) * lDragCorrFac
            End If
            ' ClimbIndex 2 reads slot 4, because the slot is ClimbIndex * 2. Slot 4 holds 1.3,
            ' 1.35, 1.4, 1.68, 1.95, 2.5 and 3 across the seven levels, so at this climb point the
            ' value rises at every drag step.
            If ClimbIndex = 2 Then lExcessPower = lExcessPower_At_0(4)
            If ClimbIndex > 2 And ClimbIndex < 2.5 Then
                lDragCorrFac = (ClimbIndex - 2) / 0.5
                ' For ClimbIndex 2.1 the weight is 0.2: 1.3 - (1.3 - 1.55) * 0.2 = 1.35.
                lExcessPower = lExcessPower_At_0(4) - (lExcessPower_At_0(4) - lExcessPower_At_0(5)) * lDragCorrFac
            End If
            If ClimbIndex = 2.5 Then lExcessPower = lExcessPower_At_0(5)
            If ClimbIndex > 2.5 And ClimbIndex < 3 Then
                lDragCorrFac = (ClimbIndex - 2.5) / 0.5
                ' For ClimbIndex 2.9 the weight is 0.8: 1.55 - (1.55 - 1.8) * 0.8 = 1.75.
                lExcessPower = lExcessPower_At_0(5) - (lExcessPower_At_0(5) - lExcessPower_At_0(6)) * lDragCorrFac
            End If
            If ClimbIndex = 3 Then lExcessPower = lExcessPower_At_0(6)
            If ClimbIndex > 3 And ClimbIndex < 3.5 Then
                lDragCorrFac = (ClimbIndex - 3) / 0.5
                ' For ClimbIndex 3.25 the weight is 0.5: 1.8 - (1.8 - 2.05) * 0.5 = 1.925.
                lExcessPower = lExcessPower_At_0(6) - (lExcessPower_At_0(6) - lExcessPower_At_0(7)) * lDragCorrFac
            End If
            If ClimbIndex = 3.5 Then lExcessPower = lExcessPower_At_0(7)
            If ClimbIndex > 3.5 And ClimbIndex < 4 Then
                lDragCorrFac = (ClimbIndex - 3.5) / 0.5
                ' For ClimbIndex 3.9 the weight is 0.8: 2.05 - (2.05 - 2.3) * 0.8 = 2.25.
                lExcessPower = lExcessPower_At_0(7) - (lExcessPower_At_0(7) - lExcessPower_At_0(8)) * lDragCorrFac
            End If
            If ClimbIndex = 4 Then lExcessPower = lExcessPower_At_0(8)
            If ClimbIndex > 4 And ClimbIndex < 4.5 Then
                lDragCorrFac = (ClimbIndex - 4) / 0.5
                ' For ClimbIndex 4.2 the weight is 0.4: 2.3 - (2.3 - 2.5) * 0.4 = 2.38.
                lExcessPower = lExcessPower_At_0(8) - (lExcessPower_At_0(8) - lExcessPower_At_0(9)) * lDragCorrFac
            End If
            If ClimbIndex = 4.5 Then lExcessPower = lExcessPower_At_0(9)
            If ClimbIndex > 4.5 And ClimbIndex < 5 Then
                lDragCorrFac = (ClimbIndex - 4.5) / 0.5
                ' For ClimbIndex 4.75 the weight is 0.5: 2.5 - (2.5 - 2.7) * 0.5 = 2.6.
                lExcessPower = lExcessPower_At_0(9) - (lExcessPower_At_0(9) - lExcessPower_At_0(10)) * lDragCorrFac
            End If
            ' ClimbIndex 5 reads slot 10, 2.7. Across the seven levels slot 10 holds 2.7, 3.08,
            ' 3.45, 4.35, 5.25, 7.1 and 7.1, so at this climb point the value rises with DragIndex
            ' up to 300 and then stays flat.
            If ClimbIndex = 5 Then lExcessPower = lExcessPower_At_0(10)
            If ClimbIndex > 5 And ClimbIndex < 5.5 Then
                lDragCorrFac = (ClimbIndex - 5) / 0.5
                ' For ClimbIndex 5.1 the weight is 0.2: 2.7 - (2.7 - 2.95) * 0.2 = 2.75.
                lExcessPower = lExcessPower_At_0(10) - (lExcessPower_At_0(10) - lExcessPower_At_0(11)) * lDragCorrFac
            End If
            If ClimbIndex = 5.5 Then lExcessPower = lExcessPower_At_0(11)
            If ClimbIndex > 5.5 And ClimbIndex < 6 Then
                lDragCorrFac = (ClimbIndex - 5.5) / 0.5
                lExcessPower = lExcessPower_At_0(11) - (lExcessPower_At_0(11) - lExcessPower_At_0(12)) * lDragCorrFac
            End If
            If ClimbIndex = 6 Then lExcessPower = lExcessPower_At_0(12)
            If ClimbIndex > 6 And ClimbIndex < 6.5 Then
                lDragCorrFac = (ClimbIndex - 6) / 0.5
                ' For ClimbIndex 6.4 the weight is 0.8: 3.2 - (3.2 - 3.35) * 0.8 = 3.32.
                lExcessPower = lExcessPower_At_0(12) - (lExcessPower_At_0(12) - lExcessPower_At_0(13)) * lDragCorrFac
            End If
            If ClimbIndex = 6.5 Then lExcessPower = lExcessPower_At_0(13)
            If ClimbIndex > 6.5 And ClimbIndex < 7 Then
                lDragCorrFac = (ClimbIndex - 6.5) / 0.5
                ' For ClimbIndex 6.6 the weight is 0.2: 3.35 - (3.35 - 3.5) * 0.2 = 3.38.
                lExcessPower = lExcessPower_At_0(13) - (lExcessPower_At_0(13) - lExcessPower_At_0(14)) * lDragCorrFac
            End If
            If ClimbIndex = 7 Then lExcessPower = lExcessPower_At_0(14)
            If ClimbIndex > 7 And ClimbIndex < 7.5 Then
                lDragCorrFac = (ClimbIndex - 7) / 0.5
                ' For ClimbIndex 7.4 the weight is 0.8: 3.5 - (3.5 - 3.68) * 0.8 = 3.644.
                lExcessPower = lExcessPower_At_0(14) - (lExcessPower_At_0(14) - lExcessPower_At_0(15)) * lDragCorrFac
            End If
            If ClimbIndex = 7.5 Then lExcessPower = lExcessPower_At_0(15)
            If ClimbIndex > 7.5 And ClimbIndex < 8 Then
                lDragCorrFac = (ClimbIndex - 7.5) / 0.5
                ' For ClimbIndex 7.6 the weight is 0.2: 3.68 - (3.68 - 3.85) * 0.2 = 3.714.
                lExcessPower = lExcessPower_At_0(15) - (lExcessPower_At_0(15) - lExcessPower_At_0(16)) * lDragCorrFac
            End If
            If ClimbIndex = 8 Then lExcessPower = lExcessPower_At_0(16)
            If ClimbIndex > 8 And ClimbIndex < 8.5 Then
                lDragCorrFac = (ClimbIndex - 8) / 0.5
                ' For ClimbIndex 8.3 the weight is 0.6: 3.85 - (3.85 - 4.03) * 0.6 = 3.958.
                lExcessPower = lExcessPower_At_0(16) - (lExcessPower_At_0(16) - lExcessPower_At_0(17)) * lDragCorrFac
            End If
            If ClimbIndex = 8.5 Then lExcessPower = lExcessPower_At_0(17)
            If ClimbIndex > 8.5 And ClimbIndex < 9 Then
                lDragCorrFac = (ClimbIndex - 8.5) / 0.5
                ' For ClimbIndex 8.75 the weight is 0.5: 4.03 - (4.03 - 4.2) * 0.5 = 4.115.
                lExcessPower = lExcessPower_At_0(17) - (lExcessPower_At_0(17) - lExcessPower_At_0(18)) * lDragCorrFac
            End If
            If ClimbIndex = 9 Then lExcessPower = lExcessPower_At_0(18)
            If ClimbIndex > 9 And ClimbIndex < 9.5 Then
                lDragCorrFac = (ClimbIndex - 9) / 0.5
                ' For ClimbIndex 9.4 the weight is 0.8: 4.2 - (4.2 - 4.4) * 0.8 = 4.36.
                lExcessPower = lExcessPower_At_0(18) - (lExcessPower_At_0(18) - lExcessPower_At_0(19)) * lDragCorrFac
            End If
            If ClimbIndex = 9.5 Then lExcessPower = lExcessPower_At_0(19)
            If ClimbIndex > 9.5 And ClimbIndex < 10 Then
                lDragCorrFac = (ClimbIndex - 9.5) / 0.5
                ' For ClimbIndex 9.6 the weight is 0.2: 4.4 - (4.4 - 4.6) * 0.2 = 4.44.
                lExcessPower = lExcessPower_At_0(19) - (lExcessPower_At_0(19) - lExcessPower_At_0(20)) * lDragCorrFac
            End If
            ' ClimbIndex 10 reads slot 20, 4.6. Across the levels slot 20 holds 4.6, 6.45, 7.5,
            ' 7.11, 8, 7.1 and 7.1, so here the value does not rise steadily with DragIndex: it
            ' dips at 150 and peaks at 200.
            If ClimbIndex = 10 Then lExcessPower = lExcessPower_At_0(20)
            If ClimbIndex > 10 And ClimbIndex < 10.5 Then
                lDragCorrFac = (ClimbIndex - 10) / 0.5
                ' For ClimbIndex 10.3 the weight is 0.6: 4.6 - (4.6 - 4.78) * 0.6 = 4.708.
                lExcessPower = lExcessPower_At_0(20) - (lExcessPower_At_0(20) - lExcessPower_At_0(21)) * lDragCorrFac
            End If
            If ClimbIndex = 10.5 Then lExcessPower = lExcessPower_At_0(21)
            If ClimbIndex > 10.5 And ClimbIndex < 11 Then
                lDragCorrFac = (ClimbIndex - 10.5) / 0.5
                ' For ClimbIndex 10.9 the weight is 0.8: 4.78 - (4.78 - 4.95) * 0.8 = 4.916.
                lExcessPower = lExcessPower_At_0(21) - (lExcessPower_At_0(21) - lExcessPower_At_0(22)) * lDragCorrFac
            End If
            If ClimbIndex = 11 Then lExcessPower = lExcessPower_At_0(22)
            If ClimbIndex > 11 And ClimbIndex < 11.5 Then
                lDragCorrFac = (ClimbIndex - 11) / 0.5
                ' For ClimbIndex 11.2 the weight is 0.4: 4.95 - (4.95 - 5.13) * 0.4 = 5.022.
                lExcessPower = lExcessPower_At_0(22) - (lExcessPower_At_0(22) - lExcessPower_At_0(23)) * lDragCorrFac
            End If
            If ClimbIndex = 11.5 Then lExcessPower = lExcessPower_At_0(23)
            If ClimbIndex > 11.5 And ClimbIndex < 12 Then
                lDragCorrFac = (ClimbIndex - 11.5) / 0.5
                ' For ClimbIndex 11.75 the weight is 0.5: 5.13 - (5.13 - 5.3) * 0.5 = 5.215.
                lExcessPower = lExcessPower_At_0(23) - (lExcessPower_At_0(23) - lExcessPower_At_0(24)) * lDragCorrFac
            End If
            If ClimbIndex = 12 Then lExcessPower = lExcessPower_At_0(24)
            If ClimbIndex > 12 And ClimbIndex < 12.5 Then
                lDragCorrFac = (ClimbIndex - 12) / 0.5
                ' For ClimbIndex 12.1 the weight is 0.2: 5.3 - (5.3 - 5.43) * 0.2 = 5.326.
                lExcessPower = lExcessPower_At_0(24) - (lExcessPower_At_0(24) - lExcessPower_At_0(25)) * lDragCorrFac
            End If
            If ClimbIndex = 12.5 Then lExcessPower = lExcessPower_At_0(25)
            If ClimbIndex > 12.5 And ClimbIndex < 13 Then
                lDragCorrFac = (ClimbIndex - 12.5) / 0.5
                ' For ClimbIndex 12.7 the weight is 0.4: 5.43 - (5.43 - 5.55) * 0.4 = 5.478.
                lExcessPower = lExcessPower_At_0(25) - (lExcessPower_At_0(25) - lExcessPower_At_0(26)) * lDragCorrFac
            End If
            If ClimbIndex = 13 Then lExcessPower = lExcessPower_At_0(26)
            If ClimbIndex > 13 And ClimbIndex < 13.5 Then
                lDragCorrFac = (ClimbIndex - 13) / 0.5
                ' For ClimbIndex 13.2 the weight is 0.4: 5.55 - (5.55 - 5.73) * 0.4 = 5.622. Only
                ' the exact drag level branches have checks above ClimbIndex 13.
                lExcessPower = lExcessPower_At_0(26) - (lExcessPower_At_0(26) - lExcessPower_At_0(27)) * lDragCorrFac
            End If
            If ClimbIndex = 13.5 Then lExcessPower = lExcessPower_At_0(27)
            If ClimbIndex > 13.5 And ClimbIndex < 14 Then
                lDragCorrFac = (ClimbIndex - 13.5) / 0.5
                ' For ClimbIndex 13.6 the weight is 0.2: 5.73 - (5.73 - 5.9) * 0.2 = 5.764.
                lExcessPower = lExcessPower_At_0(27) - (lExcessPower_At_0(27) - lExcessPower_At_0(28)) * lDragCorrFac
            End If
            If ClimbIndex = 14 Then lExcessPower = lExcessPower_At_0(28)
            If ClimbIndex > 14 And ClimbIndex < 14.5 Then
                lDragCorrFac = (ClimbIndex - 14) / 0.5
                ' For ClimbIndex 14.25 the weight is 0.5: 5.9 - (5.9 - 6) * 0.5 = 5.95.
                lExcessPower = lExcessPower_At_0(28) - (lExcessPower_At_0(28) - lExcessPower_At_0(29)) * lDragCorrFac
            End If
            ' ClimbIndex 14.5 reads slot 29, 6, which is 0.1 below the last slot. At drag 0 the
            ' whole top step from ClimbIndex 14.5 to 15 is worth only 0.1.
            If ClimbIndex = 14.5 Then lExcessPower = lExcessPower_At_0(29)
            If ClimbIndex > 14.5 And ClimbIndex < 15 Then
                lDragCorrFac = (ClimbIndex - 14.5) / 0.5
                ' For ClimbIndex 14.9 the weight is 0.8: 6 - (6 - 6.1) * 0.8 = 6.08.
                lExcessPower = lExcessPower_At_0(29) - (lExcessPower_At_0(29) - lExcessPower_At_0(30)) * lDragCorrFac
            End If
            ' ClimbIndex 15 reads slot 30, the last slot. Anything above 15 matches no check and
            ' leaves lExcessPower at 0.
            If ClimbIndex = 15 Then lExcessPower = lExcessPower_At_0(30)
        ElseIf DragIndex > 0 And DragIndex < 50 Then
            ' This band is 50 wide, so DragIndex 20 gives a fraction of 0.4.
            lInterpolationFraction = (DragIndex - 0) / 50
            ' Slot 0 is 0 in every table, so at ClimbIndex 0 no drag blend is needed; the lower
            ' level's value is already the answer.
            If ClimbIndex = 0 Then lExcessPower = lExcessPower_At_0(0)
            ' Interpolate receives, in this order: the climb grid point below ClimbIndex, the 0.5
            ' step, ClimbIndex, the lower-drag and upper-drag values at the slot below, the same
            ' pair at the slot above, and the drag fraction last. Keep this order when adding
            ' bands.
            If ClimbIndex > 0 And ClimbIndex < 0.5 Then lExcessPower = Interpolate(0, 0.5, ClimbIndex, lExcessPower_At_0(0), lExcessPower_At_50(0), lExcessPower_At_0(1), lExcessPower_At_50(1), lInterpolationFraction)
            ' Both tables hold 0.3 in slot 1, so the drag blend here is 0.3 + 0 * fraction, and
            ' ClimbIndex 0.5 gives 0.3 for any DragIndex in this band.
            If ClimbIndex = 0.5 Then lExcessPower = lExcessPower_At_0(1) + (lExcessPower_At_50(1) - lExcessPower_At_0(1)) * lInterpolationFraction
            ' Between ClimbIndex 0.5 and 1 the four corner values passed are 0.3, 0.3, 0.6 and
            ' 0.6, because the drag 0 and drag 50 tables agree at slots 1 and 2. The drag fraction
            ' still goes in last, as in every call.
            If ClimbIndex > 0.5 And ClimbIndex < 1 Then lExcessPower = Interpolate(0.5, 0.5, ClimbIndex, lExcessPower_At_0(1), lExcessPower_At_50(1), lExcessPower_At_0(2), lExcessPower_At_50(2), lInterpolationFraction)
            ' Slot 2 is 0.6 in both tables, so ClimbIndex 1 gives 0.6 for any DragIndex in this
            ' band.
            If ClimbIndex = 1 Then lExcessPower = lExcessPower_At_0(2) + (lExcessPower_At_50(2) - lExcessPower_At_0(2)) * lInterpolationFraction
            ' From this range upward the two tables differ at the upper slot (0.95 against 0.98 at
            ' slot 3), so the drag fraction starts to affect the corner values passed on.
            If ClimbIndex > 1 And ClimbIndex < 1.5 Then lExcessPower = Interpolate(1, 0.5, ClimbIndex, lExcessPower_At_0(2), lExcessPower_At_50(2), lExcessPower_At_0(3), lExcessPower_At_50(3), lInterpolationFraction)
            ' On a climb grid point only the drag blend is needed. ClimbIndex 1.5 with DragIndex
            ' 20 gives 0.95 + (0.98 - 0.95) * 0.4 = 0.962.
            If ClimbIndex = 1.5 Then lExcessPower = lExcessPower_At_0(3) + (lExcessPower_At_50(3) - lExcessPower_At_0(3)) * lInterpolationFraction
            ' The first argument is the climb grid point below ClimbIndex, 1.5, not the slot
            ' number 3. The slots themselves are named by the table indexes that follow, and both
            ' must be moved together when a line is copied.
            If ClimbIndex > 1.5 And ClimbIndex < 2 Then lExcessPower = Interpolate(1.5, 0.5, ClimbIndex, lExcessPower_At_0(3), lExcessPower_At_50(3), lExcessPower_At_0(4), lExcessPower_At_50(4), lInterpolationFraction)
            ' ClimbIndex 2 with DragIndex 20 (fraction 0.4) gives 1.3 + (1.35 - 1.3) * 0.4 = 1.32.
            If ClimbIndex = 2 Then lExcessPower = lExcessPower_At_0(4) + (lExcessPower_At_50(4) - lExcessPower_At_0(4)) * lInterpolationFraction
            If ClimbIndex > 2 And ClimbIndex < 2.5 Then lExcessPower = Interpolate(2, 0.5, ClimbIndex, lExcessPower_At_0(4), lExcessPower_At_50(4), lExcessPower_At_0(5), lExcessPower_At_50(5), lInterpolationFraction)
            ' ClimbIndex 2.5 with DragIndex 40 (fraction 0.8) gives 1.55 + (1.63 - 1.55) * 0.8 =
            ' 1.614.
            If ClimbIndex = 2.5 Then lExcessPower = lExcessPower_At_0(5) + (lExcessPower_At_50(5) - lExcessPower_At_0(5)) * lInterpolationFraction
            If ClimbIndex > 2.5 And ClimbIndex < 3 Then lExcessPower = Interpolate(2.5, 0.5, ClimbIndex, lExcessPower_At_0(5), lExcessPower_At_50(5), lExcessPower_At_0(6), lExcessPower_At_50(6), lInterpolationFraction)
            If ClimbIndex = 3 Then lExcessPower = lExcessPower_At_0(6) + (lExcessPower_At_50(6) - lExcessPower_At_0(6)) * lInterpolationFraction
            ' Each range check passes the slot below and the slot above for both levels. The call
            ' for 3 to 3.5 takes slots 6 and 7, whose index is twice the grid point passed first.
            If ClimbIndex > 3 And ClimbIndex < 3.5 Then lExcessPower = Interpolate(3, 0.5, ClimbIndex, lExcessPower_At_0(6), lExcessPower_At_50(6), lExcessPower_At_0(7), lExcessPower_At_50(7), lInterpolationFraction)
            ' ClimbIndex 3.5 with DragIndex 25 (fraction 0.5) gives 2.05 + (2.21 - 2.05) * 0.5 =
            ' 2.13.
            If ClimbIndex = 3.5 Then lExcessPower = lExcessPower_At_0(7) + (lExcessPower_At_50(7) - lExcessPower_At_0(7)) * lInterpolationFraction
            If ClimbIndex > 3.5 And ClimbIndex < 4 Then lExcessPower = Interpolate(3.5, 0.5, ClimbIndex, lExcessPower_At_0(7), lExcessPower_At_50(7), lExcessPower_At_0(8), lExcessPower_At_50(8), lInterpolationFraction)
            If ClimbIndex = 4 Then lExcessPower = lExcessPower_At_0(8) + (lExcessPower_At_50(8) - lExcessPower_At_0(8)) * lInterpolationFraction
            If ClimbIndex > 4 And ClimbIndex < 4.5 Then lExcessPower = Interpolate(4, 0.5, ClimbIndex, lExcessPower_At_0(8), lExcessPower_At_50(8), lExcessPower_At_0(9), lExcessPower_At_50(9), lInterpolationFraction)
            ' ClimbIndex 4.5 with DragIndex 30 (fraction 0.6) gives 2.5 + (2.8 - 2.5) * 0.6 =
            ' 2.68.
            If ClimbIndex = 4.5 Then lExcessPower = lExcessPower_At_0(9) + (lExcessPower_At_50(9) - lExcessPower_At_0(9)) * lInterpolationFraction
            If ClimbIndex > 4.5 And ClimbIndex < 5 Then lExcessPower = Interpolate(4.5, 0.5, ClimbIndex, lExcessPower_At_0(9), lExcessPower_At_50(9), lExcessPower_At_0(10), lExcessPower_At_50(10), lInterpolationFraction)
            If ClimbIndex = 5 Then lExcessPower = lExcessPower_At_0(10) + (lExcessPower_At_50(10) - lExcessPower_At_0(10)) * lInterpolationFraction
            If ClimbIndex > 5 And ClimbIndex < 5.5 Then lExcessPower = Interpolate(5, 0.5, ClimbIndex, lExcessPower_At_0(10), lExcessPower_At_50(10), lExcessPower_At_0(11), lExcessPower_At_50(11), lInterpolationFraction)
            ' ClimbIndex 5.5 with DragIndex 10 (fraction 0.2) gives 2.95 + (3.36 - 2.95) * 0.2 =
            ' 3.032.
            If ClimbIndex = 5.5 Then lExcessPower = lExcessPower_At_0(11) + (lExcessPower_At_50(11) - lExcessPower_At_0(11)) * lInterpolationFraction
            If ClimbIndex > 5.5 And ClimbIndex < 6 Then lExcessPower = Interpolate(5.5, 0.5, ClimbIndex, lExcessPower_At_0(11), lExcessPower_At_50(11), lExcessPower_At_0(12), lExcessPower_At_50(12), lInterpolationFraction)
            If ClimbIndex = 6 Then lExcessPower = lExcessPower_At_0(12) + (lExcessPower_At_50(12) - lExcessPower_At_0(12)) * lInterpolationFraction
            If ClimbIndex > 6 And ClimbIndex < 6.5 Then lExcessPower = Interpolate(6, 0.5, ClimbIndex, lExcessPower_At_0(12), lExcessPower_At_50(12), lExcessPower_At_0(13), lExcessPower_At_50(13), lInterpolationFraction)
            If ClimbIndex = 6.5 Then lExcessPower = lExcessPower_At_0(13) + (lExcessPower_At_50(13) - lExcessPower_At_0(13)) * lInterpolationFraction
            If ClimbIndex > 6.5 And ClimbIndex < 7 Then lExcessPower = Interpolate(6.5, 0.5, ClimbIndex, lExcessPower_At_0(13), lExcessPower_At_50(13), lExcessPower_At_0(14), lExcessPower_At_50(14), lInterpolationFraction)
            If ClimbIndex = 7 Then lExcessPower = lExcessPower_At_0(14) + (lExcessPower_At_50(14) - lExcessPower_At_0(14)) * lInterpolationFraction
            If ClimbIndex > 7 And ClimbIndex < 7.5 Then lExcessPower = Interpolate(7, 0.5, ClimbIndex, lExcessPower_At_0(14), lExcessPower_At_50(14), lExcessPower_At_0(15), lExcessPower_At_50(15), lInterpolationFraction)
            ' ClimbIndex 7.5 with DragIndex 45 (fraction 0.9) gives 3.68 + (4.5 - 3.68) * 0.9 =
            ' 4.418.
            If ClimbIndex = 7.5 Then lExcessPower = lExcessPower_At_0(15) + (lExcessPower_At_50(15) - lExcessPower_At_0(15)) * lInterpolationFraction
            If ClimbIndex > 7.5 And ClimbIndex < 8 Then lExcessPower = Interpolate(7.5, 0.5, ClimbIndex, lExcessPower_At_0(15), lExcessPower_At_50(15), lExcessPower_At_0(16), lExcessPower_At_50(16), lInterpolationFraction)
            If ClimbIndex = 8 Then lExcessPower = lExcessPower_At_0(16) + (lExcessPower_At_50(16) - lExcessPower_At_0(16)) * lInterpolationFraction
            If ClimbIndex > 8 And ClimbIndex < 8.5 Then lExcessPower = Interpolate(8, 0.5, ClimbIndex, lExcessPower_At_0(16), lExcessPower_At_50(16), lExcessPower_At_0(17), lExcessPower_At_50(17), lInterpolationFraction)
            ' ClimbIndex 8.5 with DragIndex 20 (fraction 0.4) gives 4.03 + (5.13 - 4.03) * 0.4 =
            ' 4.47.
            If ClimbIndex = 8.5 Then lExcessPower = lExcessPower_At_0(17) + (lExcessPower_At_50(17) - lExcessPower_At_0(17)) * lInterpolationFraction
            If ClimbIndex > 8.5 And ClimbIndex < 9 Then lExcessPower = Interpolate(8.5, 0.5, ClimbIndex, lExcessPower_At_0(17), lExcessPower_At_50(17), lExcessPower_At_0(18), lExcessPower_At_50(18), lInterpolationFraction)
            If ClimbIndex = 9 Then lExcessPower = lExcessPower_At_0(18) + (lExcessPower_At_50(18) - lExcessPower_At_0(18)) * lInterpolationFraction
            ' Between ClimbIndex 9 and 9.5 the corner values are 4.2, 5.45, 4.4 and 5.95. The drag
            ' 50 side already differs from the drag 0 side by more than 1 at this point.
            If ClimbIndex > 9 And ClimbIndex < 9.5 Then lExcessPower = Interpolate(9, 0.5, ClimbIndex, lExcessPower_At_0(18), lExcessPower_At_50(18), lExcessPower_At_0(19), lExcessPower_At_50(19), lInterpolationFraction)
            If ClimbIndex = 9.5 Then lExcessPower = lExcessPower_At_0(19) + (lExcessPower_At_50(19) - lExcessPower_At_0(19)) * lInterpolationFraction
            If ClimbIndex > 9.5 And ClimbIndex < 10 Then lExcessPower = Interpolate(9.5, 0.5, ClimbIndex, lExcessPower_At_0(19), lExcessPower_At_50(19), lExcessPower_At_0(20), lExcessPower_At_50(20), lInterpolationFraction)
            ' ClimbIndex 10 with DragIndex 10 (fraction 0.2) gives 4.6 + (6.45 - 4.6) * 0.2 =
            ' 4.97.
            If ClimbIndex = 10 Then lExcessPower = lExcessPower_At_0(20) + (lExcessPower_At_50(20) - lExcessPower_At_0(20)) * lInterpolationFraction
            If ClimbIndex > 10 And ClimbIndex < 10.5 Then lExcessPower = Interpolate(10, 0.5, ClimbIndex, lExcessPower_At_0(20), lExcessPower_At_50(20), lExcessPower_At_0(21), lExcessPower_At_50(21), lInterpolationFraction)
            If ClimbIndex = 10.5 Then lExcessPower = lExcessPower_At_0(21) + (lExcessPower_At_50(21) - lExcessPower_At_0(21)) * lInterpolationFraction
            If ClimbIndex > 10.5 And ClimbIndex < 11 Then lExcessPower = Interpolate(10.5, 0.5, ClimbIndex, lExcessPower_At_0(21), lExcessPower_At_50(21), lExcessPower_At_0(22), lExcessPower_At_50(22), lInterpolationFraction)
            If ClimbIndex = 11 Then lExcessPower = lExcessPower_At_0(22) + (lExcessPower_At_50(22) - lExcessPower_At_0(22)) * lInterpolationFraction
            If ClimbIndex > 11 And ClimbIndex < 11.5 Then lExcessPower = Interpolate(11, 0.5, ClimbIndex, lExcessPower_At_0(22), lExcessPower_At_50(22), lExcessPower_At_0(23), lExcessPower_At_50(23), lInterpolationFraction)
            ' ClimbIndex 11.5 with DragIndex 25 (fraction 0.5) gives 5.13 + (7.95 - 5.13) * 0.5 =
            ' 6.54.
            If ClimbIndex = 11.5 Then lExcessPower = lExcessPower_At_0(23) + (lExcessPower_At_50(23) - lExcessPower_At_0(23)) * lInterpolationFraction
            If ClimbIndex > 11.5 And ClimbIndex < 12 Then lExcessPower = Interpolate(11.5, 0.5, ClimbIndex, lExcessPower_At_0(23), lExcessPower_At_50(23), lExcessPower_At_0(24), lExcessPower_At_50(24), lInterpolationFraction)
            If ClimbIndex = 12 Then lExcessPower = lExcessPower_At_0(24) + (lExcessPower_At_50(24) - lExcessPower_At_0(24)) * lInterpolationFraction
            If ClimbIndex > 12 And ClimbIndex < 12.5 Then lExcessPower = Interpolate(12, 0.5, ClimbIndex, lExcessPower_At_0(24), lExcessPower_At_50(24), lExcessPower_At_0(25), lExcessPower_At_50(25), lInterpolationFraction)
            ' ClimbIndex 12.5 with DragIndex 40 (fraction 0.8) gives 5.43 + (7.95 - 5.43) * 0.8 =
            ' 7.446.
            If ClimbIndex = 12.5 Then lExcessPower = lExcessPower_At_0(25) + (lExcessPower_At_50(25) - lExcessPower_At_0(25)) * lInterpolationFraction
            ' This is the last Interpolate call in the band. It takes slots 25 and 26 of both
            ' tables, and no call in any band reads slot 27 or above.
            If ClimbIndex > 12.5 And ClimbIndex < 13 Then lExcessPower = Interpolate(12.5, 0.5, ClimbIndex, lExcessPower_At_0(25), lExcessPower_At_50(25), lExcessPower_At_0(26), lExcessPower_At_50(26), lInterpolationFraction)
            ' The blending bands stop at ClimbIndex 13, which is slot 26 of the drag 50 table. A
            ' ClimbIndex above 13 with a DragIndex strictly between two
            ' levels matches no check and returns 0. ClimbIndex 13 with DragIndex 25 gives 5.55 +
            ' (7.95 - 5.55) * 0.5 = 6.75.
            If ClimbIndex = 13 Then lExcessPower = lExcessPower_At_0(26) + (lExcessPower_At_50(26) - lExcessPower_At_0(26)) * lInterpolationFraction
        ElseIf DragIndex = 50 Then
            ' ClimbIndex 0 reads slot 0, which is 0 here as in every table. So ClimbIndex 0 gives
            ' 0 at every drag level, and the proportional ISA scaling keeps it 0.
            If ClimbIndex = 0 Then lExcessPower = lExcessPower_At_50(0)
            If ClimbIndex > 0 And ClimbIndex < 0.5 Then
                ' lDragCorrFac is assigned right before each use in the exact branches, so no
                ' weight from another check reaches a formula.
                lDragCorrFac = (ClimbIndex - 0) / 0.5
                ' For ClimbIndex 0.1 the weight is 0.2: 0 - (0 - 0.3) * 0.2 = 0.06.
                lExcessPower = lExcessPower_At_50(0) - (lExcessPower_At_50(0) - lExcessPower_At_50(1)) * lDragCorrFac
            End If
            ' ClimbIndex 0.5 reads 0.3, the same value the drag 0 and drag 100 branches give at
            ' this point.
            If ClimbIndex = 0.5 Then lExcessPower = lExcessPower_At_50(1)
            If ClimbIndex > 0.5 And ClimbIndex < 1 Then
                lDragCorrFac = (ClimbIndex - 0.5) / 0.5
                ' For ClimbIndex 0.7 the weight is 0.4: 0.3 - (0.3 - 0.6) * 0.4 = 0.42.
                lExcessPower = lExcessPower_At_50(1) - (lExcessPower_At_50(1) - lExcessPower_At_50(2)) * lDragCorrFac
            End If
            If ClimbIndex = 1 Then lExcessPower = lExcessPower_At_50(2)
            If ClimbIndex > 1 And ClimbIndex < 1.5 Then
                lDragCorrFac = (ClimbIndex - 1) / 0.5
                ' For ClimbIndex 1.25 the weight is 0.5: 0.6 - (0.6 - 0.98) * 0.5 = 0.79.
                lExcessPower = lExcessPower_At_50(2) - (lExcessPower_At_50(2) - lExcessPower_At_50(3)) * lDragCorrFac
            End If
            If ClimbIndex = 1.5 Then lExcessPower = lExcessPower_At_50(3)
            If ClimbIndex > 1.5 And ClimbIndex < 2 Then
                lDragCorrFac = (ClimbIndex - 1.5) / 0.5
                ' For ClimbIndex 1.6 the weight is 0.2: 0.98 - (0.98 - 1.35) * 0.2 = 1.054.
                lExcessPower = lExcessPower_At_50(3) - (lExcessPower_At_50(3) - lExcessPower_At_50(4)) * lDragCorrFac
            End If
            If ClimbIndex = 2 Then lExcessPower = lExcessPower_At_50(4)
            If ClimbIndex > 2 And ClimbIndex < 2.5 Then
                lDragCorrFac = (ClimbIndex - 2) / 0.5
                ' For ClimbIndex 2.4 the weight is 0.8: 1.35 - (1.35 - 1.63) * 0.8 = 1.574.
                lExcessPower = lExcessPower_At_50(4) - (lExcessPower_At_50(4) - lExcessPower_At_50(5)) * lDragCorrFac
            End If
            If ClimbIndex = 2.5 Then lExcessPower = lExcessPower_At_50(5)
            If ClimbIndex > 2.5 And ClimbIndex < 3 Then
                lDragCorrFac = (ClimbIndex - 2.5) / 0.5
                ' For ClimbIndex 2.75 the weight is 0.5: 1.63 - (1.63 - 1.9) * 0.5 = 1.765.
                lExcessPower = lExcessPower_At_50(5) - (lExcessPower_At_50(5) - lExcessPower_At_50(6)) * lDragCorrFac
            End If
            If ClimbIndex = 3 Then lExcessPower = lExcessPower_At_50(6)
            If ClimbIndex > 3 And ClimbIndex < 3.5 Then
                lDragCorrFac = (ClimbIndex - 3) / 0.5
                ' For ClimbIndex 3.1 the weight is 0.2: 1.9 - (1.9 - 2.21) * 0.2 = 1.962.
                lExcessPower = lExcessPower_At_50(6) - (lExcessPower_At_50(6) - lExcessPower_At_50(7)) * lDragCorrFac
            End If
            If ClimbIndex = 3.5 Then lExcessPower = lExcessPower_At_50(7)
            If ClimbIndex > 3.5 And ClimbIndex < 4 Then
                lDragCorrFac = (ClimbIndex - 3.5) / 0.5
                ' For ClimbIndex 3.75 the weight is 0.5: 2.21 - (2.21 - 2.53) * 0.5 = 2.37.
                lExcessPower = lExcessPower_At_50(7) - (lExcessPower_At_50(7) - lExcessPower_At_50(8)) * lDragCorrFac
            End If
            If ClimbIndex = 4 Then lExcessPower = lExcessPower_At_50(8)
            If ClimbIndex > 4 And ClimbIndex < 4.5 Then
                lDragCorrFac = (ClimbIndex - 4) / 0.5
                ' For ClimbIndex 4.3 the weight is 0.6: 2.53 - (2.53 - 2.8) * 0.6 = 2.692.
                lExcessPower = lExcessPower_At_50(8) - (lExcessPower_At_50(8) - lExcessPower_At_50(9)) * lDragCorrFac
            End If
            If ClimbIndex = 4.5 Then lExcessPower = lExcessPower_At_50(9)
            If ClimbIndex > 4.5 And ClimbIndex < 5 Then
                lDragCorrFac = (ClimbIndex - 4.5) / 0.5
                ' For ClimbIndex 4.9 the weight is 0.8: 2.8 - (2.8 - 3.08) * 0.8 = 3.024.
                lExcessPower = lExcessPower_At_50(9) - (lExcessPower_At_50(9) - lExcessPower_At_50(10)) * lDragCorrFac
            End If
            If ClimbIndex = 5 Then lExcessPower = lExcessPower_At_50(10)
            If ClimbIndex > 5 And ClimbIndex < 5.5 Then
                lDragCorrFac = (ClimbIndex - 5) / 0.5
                ' For ClimbIndex 5.2 the weight is 0.4: 3.08 - (3.08 - 3.36) * 0.4 = 3.192.
                lExcessPower = lExcessPower_At_50(10) - (lExcessPower_At_50(10) - lExcessPower_At_50(11)) * lDragCorrFac
            End If
            If ClimbIndex = 5.5 Then lExcessPower = lExcessPower_At_50(11)
            If ClimbIndex > 5.5 And ClimbIndex < 6 Then
                lDragCorrFac = (ClimbIndex - 5.5) / 0.5
                ' For ClimbIndex 5.8 the weight is 0.6: 3.36 - (3.36 - 3.65) * 0.6 = 3.534.
                lExcessPower = lExcessPower_At_50(11) - (lExcessPower_At_50(11) - lExcessPower_At_50(12)) * lDragCorrFac
            End If
            If ClimbIndex = 6 Then lExcessPower = lExcessPower_At_50(12)
            If ClimbIndex > 6 And ClimbIndex < 6.5 Then
                lDragCorrFac = (ClimbIndex - 6) / 0.5
                ' For ClimbIndex 6.25 the weight is 0.5: 3.65 - (3.65 - 3.93) * 0.5 = 3.79.
                lExcessPower = lExcessPower_At_50(12) - (lExcessPower_At_50(12) - lExcessPower_At_50(13)) * lDragCorrFac
            End If
            If ClimbIndex = 6.5 Then lExcessPower = lExcessPower_At_50(13)
            If ClimbIndex > 6.5 And ClimbIndex < 7 Then
                lDragCorrFac = (ClimbIndex - 6.5) / 0.5
                ' For ClimbIndex 6.9 the weight is 0.8: 3.93 - (3.93 - 4.2) * 0.8 = 4.146.
                lExcessPower = lExcessPower_At_50(13) - (lExcessPower_At_50(13) - lExcessPower_At_50(14)) * lDragCorrFac
            End If
            If ClimbIndex = 7 Then lExcessPower = lExcessPower_At_50(14)
            If ClimbIndex > 7 And ClimbIndex < 7.5 Then
                lDragCorrFac = (ClimbIndex - 7) / 0.5
                ' For ClimbIndex 7.3 the weight is 0.6: 4.2 - (4.2 - 4.5) * 0.6 = 4.38.
                lExcessPower = lExcessPower_At_50(14) - (lExcessPower_At_50(14) - lExcessPower_At_50(15)) * lDragCorrFac
            End If
            If ClimbIndex = 7.5 Then lExcessPower = lExcessPower_At_50(15)
            If ClimbIndex > 7.5 And ClimbIndex < 8 Then
                lDragCorrFac = (ClimbIndex - 7.5) / 0.5
                ' For ClimbIndex 7.75 the weight is 0.5: 4.5 - (4.5 - 4.8) * 0.5 = 4.65.
                lExcessPower = lExcessPower_At_50(15) - (lExcessPower_At_50(15) - lExcessPower_At_50(16)) * lDragCorrFac
            End If
            If ClimbIndex = 8 Then lExcessPower = lExcessPower_At_50(16)
            If ClimbIndex > 8 And ClimbIndex < 8.5 Then
                lDragCorrFac = (ClimbIndex - 8) / 0.5
                ' For ClimbIndex 8.1 the weight is 0.2: 4.8 - (4.8 - 5.13) * 0.2 = 4.866.
                lExcessPower = lExcessPower_At_50(16) - (lExcessPower_At_50(16) - lExcessPower_At_50(17)) * lDragCorrFac
            End If
            If ClimbIndex = 8.5 Then lExcessPower = lExcessPower_At_50(17)
            If ClimbIndex > 8.5 And ClimbIndex < 9 Then
                lDragCorrFac = (ClimbIndex - 8.5) / 0.5
                ' For ClimbIndex 8.6 the weight is 0.2: 5.13 - (5.13 - 5.45) * 0.2 = 5.194.
                lExcessPower = lExcessPower_At_50(17) - (lExcessPower_At_50(17) - lExcessPower_At_50(18)) * lDragCorrFac
            End If
            If ClimbIndex = 9 Then lExcessPower = lExcessPower_At_50(18)
            If ClimbIndex > 9 And ClimbIndex < 9.5 Then
                lDragCorrFac = (ClimbIndex - 9) / 0.5
                ' For ClimbIndex 9.2 the weight is 0.4: 5.45 - (5.45 - 5.95) * 0.4 = 5.65.
                lExcessPower = lExcessPower_At_50(18) - (lExcessPower_At_50(18) - lExcessPower_At_50(19)) * lDragCorrFac
            End If
            If ClimbIndex = 9.5 Then lExcessPower = lExcessPower_At_50(19)
            If ClimbIndex > 9.5 And ClimbIndex < 10 Then
                lDragCorrFac = (ClimbIndex - 9.5) / 0.5
                ' For ClimbIndex 9.75 the weight is 0.5: 5.95 - (5.95 - 6.45) * 0.5 = 6.2.
                lExcessPower = lExcessPower_At_50(19) - (lExcessPower_At_50(19) - lExcessPower_At_50(20)) * lDragCorrFac
            End If
            If ClimbIndex = 10 Then lExcessPower = lExcessPower_At_50(20)
            If ClimbIndex > 10 And ClimbIndex < 10.5 Then
                lDragCorrFac = (ClimbIndex - 10) / 0.5
                ' For ClimbIndex 10.4 the weight is 0.8: 6.45 - (6.45 - 6.95) * 0.8 = 6.85.
                lExcessPower = lExcessPower_At_50(20) - (lExcessPower_At_50(20) - lExcessPower_At_50(21)) * lDragCorrFac
            End If
            If ClimbIndex = 10.5 Then lExcessPower = lExcessPower_At_50(21)
            If ClimbIndex > 10.5 And ClimbIndex < 11 Then
                lDragCorrFac = (ClimbIndex - 10.5) / 0.5
                ' For ClimbIndex 10.6 the weight is 0.2: 6.95 - (6.95 - 7.45) * 0.2 = 7.05.
                lExcessPower = lExcessPower_At_50(21) - (lExcessPower_At_50(21) - lExcessPower_At_50(22)) * lDragCorrFac
            End If
            If ClimbIndex = 11 Then lExcessPower = lExcessPower_At_50(22)
            If ClimbIndex > 11 And ClimbIndex < 11.5 Then
                lDragCorrFac = (ClimbIndex - 11) / 0.5
                ' For ClimbIndex 11.3 the weight is 0.6: 7.45 - (7.45 - 7.95) * 0.6 = 7.75.
                lExcessPower = lExcessPower_At_50(22) - (lExcessPower_At_50(22) - lExcessPower_At_50(23)) * lDragCorrFac
            End If
            If ClimbIndex = 11.5 Then lExcessPower = lExcessPower_At_50(23)
            ' Slots 23 and 24 both hold 7.95, so the result here is 7.95 whatever the weight.
            If ClimbIndex > 11.5 And ClimbIndex < 12 Then
                lDragCorrFac = (ClimbIndex - 11.5) / 0.5
                lExcessPower = lExcessPower_At_50(23) - (lExcessPower_At_50(23) - lExcessPower_At_50(24)) * lDragCorrFac
            End If
            If ClimbIndex = 12 Then lExcessPower = lExcessPower_At_50(24)
            If ClimbIndex > 12 And ClimbIndex < 12.5 Then
                lDragCorrFac = (ClimbIndex - 12) / 0.5
                lExcessPower = lExcessPower_At_50(24) - (lExcessPower_At_50(24) - lExcessPower_At_50(25)) * lDragCorrFac
            End If
            If ClimbIndex = 12.5 Then lExcessPower = lExcessPower_At_50(25)
            If ClimbIndex > 12.5 And ClimbIndex < 13 Then
                lDragCorrFac = (ClimbIndex - 12.5) / 0.5
                lExcessPower = lExcessPower_At_50(25) - (lExcessPower_At_50(25) - lExcessPower_At_50(26)) * lDragCorrFac
            End If
            If ClimbIndex = 13 Then lExcessPower = lExcessPower_At_50(26)
            If ClimbIndex > 13 And ClimbIndex < 13.5 Then
                lDragCorrFac = (ClimbIndex - 13) / 0.5
                lExcessPower = lExcessPower_At_50(26) - (lExcessPower_At_50(26) - lExcessPower_At_50(27)) * lDragCorrFac
            End If
            If ClimbIndex = 13.5 Then lExcessPower = lExcessPower_At_50(27)
            If ClimbIndex > 13.5 And ClimbIndex < 14 Then
                lDragCorrFac = (ClimbIndex - 13.5) / 0.5
                lExcessPower = lExcessPower_At_50(27) - (lExcessPower_At_50(27) - lExcessPower_At_50(28)) * lDragCorrFac
            End If
            If ClimbIndex = 14 Then lExcessPower = lExcessPower_At_50(28)
            If ClimbIndex > 14 And ClimbIndex < 14.5 Then
                lDragCorrFac = (ClimbIndex - 14) / 0.5
                lExcessPower = lExcessPower_At_50(28) - (lExcessPower_At_50(28) - lExcessPower_At_50(29)) * lDragCorrFac
            End If
            If ClimbIndex = 14.5 Then lExcessPower = lExcessPower_At_50(29)
            If ClimbIndex > 14.5 And ClimbIndex < 15 Then
                lDragCorrFac = (ClimbIndex - 14.5) / 0.5
                lExcessPower = lExcessPower_At_50(29) - (lExcessPower_At_50(29) - lExcessPower_At_50(30)) * lDragCorrFac
            End If
            ' This is the last check of the exact 50 branch. DragIndex 50 with ClimbIndex 15.5
            ' matches nothing here and leaves lExcessPower at 0.
            If ClimbIndex = 15 Then lExcessPower = lExcessPower_At_50(30)
        ElseIf DragIndex > 50 And DragIndex < 100 Then
            ' This band is 50 wide, so DragIndex 80 gives (80 - 50) / 50 = 0.6.
            lInterpolationFraction = (DragIndex - 50) / 50
            ' At ClimbIndex 0 the lower level's slot 0 is used with no drag blend; both tables
            ' hold 0 there, so the fraction computed above does not matter on this path.
            If ClimbIndex = 0 Then lExcessPower = lExcessPower_At_50(0)
            If ClimbIndex > 0 And ClimbIndex < 0.5 Then lExcessPower = Interpolate(0, 0.5, ClimbIndex, lExcessPower_At_50(0), lExcessPower_At_100(0), lExcessPower_At_50(1), lExcessPower_At_100(1), lInterpolationFraction)
            ' Both levels hold 0.3 at slot 1, so ClimbIndex 0.5 gives 0.3 across the whole band.
            If ClimbIndex = 0.5 Then lExcessPower = lExcessPower_At_50(1) + (lExcessPower_At_100(1) - lExcessPower_At_50(1)) * lInterpolationFraction
            If ClimbIndex > 0.5 And ClimbIndex < 1 Then lExcessPower = Interpolate(0.5, 0.5, ClimbIndex, lExcessPower_At_50(1), lExcessPower_At_100(1), lExcessPower_At_50(2), lExcessPower_At_100(2), lInterpolationFraction)
            ' Slot 2 is 0.6 in both tables, so ClimbIndex 1 gives 0.6 for any DragIndex from 50 to
            ' 100.
            If ClimbIndex = 1 Then lExcessPower = lExcessPower_At_50(2) + (lExcessPower_At_100(2) - lExcessPower_At_50(2)) * lInterpolationFraction
            If ClimbIndex > 1 And ClimbIndex < 1.5 Then lExcessPower = Interpolate(1, 0.5, ClimbIndex, lExcessPower_At_50(2), lExcessPower_At_100(2), lExcessPower_At_50(3), lExcessPower_At_100(3), lInterpolationFraction)
            ' ClimbIndex 1.5 with DragIndex 60 (fraction 0.2) gives 0.98 + (1 - 0.98) * 0.2 =
            ' 0.984; the two levels differ by only 0.02 at this point.
            If ClimbIndex = 1.5 Then lExcessPower = lExcessPower_At_50(3) + (lExcessPower_At_100(3) - lExcessPower_At_50(3)) * lInterpolationFraction
            If ClimbIndex > 1.5 And ClimbIndex < 2 Then lExcessPower = Interpolate(1.5, 0.5, ClimbIndex, lExcessPower_At_50(3), lExcessPower_At_100(3), lExcessPower_At_50(4), lExcessPower_At_100(4), lInterpolationFraction)
            ' ClimbIndex 2 with DragIndex 75 (fraction 0.5) gives 1.35 + (1.4 - 1.35) * 0.5 =
            ' 1.375.
            If ClimbIndex = 2 Then lExcessPower = lExcessPower_At_50(4) + (lExcessPower_At_100(4) - lExcessPower_At_50(4)) * lInterpolationFraction
            If ClimbIndex > 2 And ClimbIndex < 2.5 Then lExcessPower = Interpolate(2, 0.5, ClimbIndex, lExcessPower_At_50(4), lExcessPower_At_100(4), lExcessPower_At_50(5), lExcessPower_At_100(5), lInterpolationFraction)
            ' ClimbIndex 2.5 with DragIndex 80 gives 1.63 + (1.7 - 1.63) * 0.6 = 1.672.
            If ClimbIndex = 2.5 Then lExcessPower = lExcessPower_At_50(5) + (lExcessPower_At_100(5) - lExcessPower_At_50(5)) * lInterpolationFraction
            If ClimbIndex > 2.5 And ClimbIndex < 3 Then lExcessPower = Interpolate(2.5, 0.5, ClimbIndex, lExcessPower_At_50(5), lExcessPower_At_100(5), lExcessPower_At_50(6), lExcessPower_At_100(6), lInterpolationFraction)
            ' ClimbIndex 3 with DragIndex 90 (fraction 0.8) gives 1.9 + (2 - 1.9) * 0.8 = 1.98.
            If ClimbIndex = 3 Then lExcessPower = lExcessPower_At_50(6) + (lExcessPower_At_100(6) - lExcessPower_At_50(6)) * lInterpolationFraction
            If ClimbIndex > 3 And ClimbIndex < 3.5 Then lExcessPower = Interpolate(3, 0.5, ClimbIndex, lExcessPower_At_50(6), lExcessPower_At_100(6), lExcessPower_At_50(7), lExcessPower_At_100(7), lInterpolationFraction)
            If ClimbIndex = 3.5 Then lExcessPower = lExcessPower_At_50(7) + (lExcessPower_At_100(7) - lExcessPower_At_50(7)) * lInterpolationFraction
            If ClimbIndex > 3.5 And ClimbIndex < 4 Then lExcessPower = Interpolate(3.5, 0.5, ClimbIndex, lExcessPower_At_50(7), lExcessPower_At_100(7), lExcessPower_At_50(8), lExcessPower_At_100(8), lInterpolationFraction)
            ' ClimbIndex 4 with DragIndex 70 (fraction 0.4) gives 2.53 + (2.75 - 2.53) * 0.4 =
            ' 2.618.
            If ClimbIndex = 4 Then lExcessPower = lExcessPower_At_50(8) + (lExcessPower_At_100(8) - lExcessPower_At_50(8)) * lInterpolationFraction
            If ClimbIndex > 4 And ClimbIndex < 4.5 Then lExcessPower = Interpolate(4, 0.5, ClimbIndex, lExcessPower_At_50(8), lExcessPower_At_100(8), lExcessPower_At_50(9), lExcessPower_At_100(9), lInterpolationFraction)
            If ClimbIndex = 4.5 Then lExcessPower = lExcessPower_At_50(9) + (lExcessPower_At_100(9) - lExcessPower_At_50(9)) * lInterpolationFraction
            If ClimbIndex > 4.5 And ClimbIndex < 5 Then lExcessPower = Interpolate(4.5, 0.5, ClimbIndex, lExcessPower_At_50(9), lExcessPower_At_100(9), lExcessPower_At_50(10), lExcessPower_At_100(10), lInterpolationFraction)
            ' ClimbIndex 5 with DragIndex 75 (fraction 0.5) gives 3.08 + (3.45 - 3.08) * 0.5 =
            ' 3.265.
            If ClimbIndex = 5 Then lExcessPower = lExcessPower_At_50(10) + (lExcessPower_At_100(10) - lExcessPower_At_50(10)) * lInterpolationFraction
            If ClimbIndex > 5 And ClimbIndex < 5.5 Then lExcessPower = Interpolate(5, 0.5, ClimbIndex, lExcessPower_At_50(10), lExcessPower_At_100(10), lExcessPower_At_50(11), lExcessPower_At_100(11), lInterpolationFraction)
            If ClimbIndex = 5.5 Then lExcessPower = lExcessPower_At_50(11) + (lExcessPower_At_100(11) - lExcessPower_At_50(11)) * lInterpolationFraction
            If ClimbIndex > 5.5 And ClimbIndex < 6 Then lExcessPower = Interpolate(5.5, 0.5, ClimbIndex, lExcessPower_At_50(11), lExcessPower_At_100(11), lExcessPower_At_50(12), lExcessPower_At_100(12), lInterpolationFraction)
            ' ClimbIndex 6 with DragIndex 80 (fraction 0.6) gives 3.65 + (4.1 - 3.65) * 0.6 =
            ' 3.92.
            If ClimbIndex = 6 Then lExcessPower = lExcessPower_At_50(12) + (lExcessPower_At_100(12) - lExcessPower_At_50(12)) * lInterpolationFraction
            If ClimbIndex > 6 And ClimbIndex < 6.5 Then lExcessPower = Interpolate(6, 0.5, ClimbIndex, lExcessPower_At_50(12), lExcessPower_At_100(12), lExcessPower_At_50(13), lExcessPower_At_100(13), lInterpolationFraction)
            If ClimbIndex = 6.5 Then lExcessPower = lExcessPower_At_50(13) + (lExcessPower_At_100(13) - lExcessPower_At_50(13)) * lInterpolationFraction
            If ClimbIndex > 6.5 And ClimbIndex < 7 Then lExcessPower = Interpolate(6.5, 0.5, ClimbIndex, lExcessPower_At_50(13), lExcessPower_At_100(13), lExcessPower_At_50(14), lExcessPower_At_100(14), lInterpolationFraction)
            ' ClimbIndex 7 with DragIndex 55 (fraction 0.1) gives 4.2 + (4.9 - 4.2) * 0.1 = 4.27.
            If ClimbIndex = 7 Then lExcessPower = lExcessPower_At_50(14) + (lExcessPower_At_100(14) - lExcessPower_At_50(14)) * lInterpolationFraction
            If ClimbIndex > 7 And ClimbIndex < 7.5 Then lExcessPower = Interpolate(7, 0.5, ClimbIndex, lExcessPower_At_50(14), lExcessPower_At_100(14), lExcessPower_At_50(15), lExcessPower_At_100(15), lInterpolationFraction)
            If ClimbIndex = 7.5 Then lExcessPower = lExcessPower_At_50(15) + (lExcessPower_At_100(15) - lExcessPower_At_50(15)) * lInterpolationFraction
            If ClimbIndex > 7.5 And ClimbIndex < 8 Then lExcessPower = Interpolate(7.5, 0.5, ClimbIndex, lExcessPower_At_50(15), lExcessPower_At_100(15), lExcessPower_At_50(16), lExcessPower_At_100(16), lInterpolationFraction)
            ' ClimbIndex 8 with DragIndex 60 (fraction 0.2) gives 4.8 + (5.75 - 4.8) * 0.2 = 4.99.
            If ClimbIndex = 8 Then lExcessPower = lExcessPower_At_50(16) + (lExcessPower_At_100(16) - lExcessPower_At_50(16)) * lInterpolationFraction
            If ClimbIndex > 8 And ClimbIndex < 8.5 Then lExcessPower = Interpolate(8, 0.5, ClimbIndex, lExcessPower_At_50(16), lExcessPower_At_100(16), lExcessPower_At_50(17), lExcessPower_At_100(17), lInterpolationFraction)
            If ClimbIndex = 8.5 Then lExcessPower = lExcessPower_At_50(17) + (lExcessPower_At_100(17) - lExcessPower_At_50(17)) * lInterpolationFraction
            If ClimbIndex > 8.5 And ClimbIndex < 9 Then lExcessPower = Interpolate(8.5, 0.5, ClimbIndex, lExcessPower_At_50(17), lExcessPower_At_100(17), lExcessPower_At_50(18), lExcessPower_At_100(18), lInterpolationFraction)
            ' ClimbIndex 9 with DragIndex 75 (fraction 0.5) gives 5.45 + (6.7 - 5.45) * 0.5 =
            ' 6.075.
            If ClimbIndex = 9 Then lExcessPower = lExcessPower_At_50(18) + (lExcessPower_At_100(18) - lExcessPower_At_50(18)) * lInterpolationFraction
            If ClimbIndex > 9 And ClimbIndex < 9.5 Then lExcessPower = Interpolate(9, 0.5, ClimbIndex, lExcessPower_At_50(18), lExcessPower_At_100(18), lExcessPower_At_50(19), lExcessPower_At_100(19), lInterpolationFraction)
            ' ClimbIndex 9.5 with DragIndex 60 (fraction 0.2) gives 5.95 + (7.5 - 5.95) * 0.2 =
            ' 6.26.
            If ClimbIndex = 9.5 Then lExcessPower = lExcessPower_At_50(19) + (lExcessPower_At_100(19) - lExcessPower_At_50(19)) * lInterpolationFraction
            If ClimbIndex > 9.5 And ClimbIndex < 10 Then lExcessPower = Interpolate(9.5, 0.5, ClimbIndex, lExcessPower_At_50(19), lExcessPower_At_100(19), lExcessPower_At_50(20), lExcessPower_At_100(20), lInterpolationFraction)
            ' ClimbIndex 10 with DragIndex 75 (fraction 0.5) gives 6.45 + (7.5 - 6.45) * 0.5 =
            ' 6.975.
            If ClimbIndex = 10 Then lExcessPower = lExcessPower_At_50(20) + (lExcessPower_At_100(20) - lExcessPower_At_50(20)) * lInterpolationFraction
            If ClimbIndex > 10 And ClimbIndex < 10.5 Then lExcessPower = Interpolate(10, 0.5, ClimbIndex, lExcessPower_At_50(20), lExcessPower_At_100(20), lExcessPower_At_50(21), lExcessPower_At_100(21), lInterpolationFraction)
            If ClimbIndex = 10.5 Then lExcessPower = lExcessPower_At_50(21) + (lExcessPower_At_100(21) - lExcessPower_At_50(21)) * lInterpolationFraction
            If ClimbIndex > 10.5 And ClimbIndex < 11 Then lExcessPower = Interpolate(10.5, 0.5, ClimbIndex, lExcessPower_At_50(21), lExcessPower_At_100(21), lExcessPower_At_50(22), lExcessPower_At_100(22), lInterpolationFraction)
            ' ClimbIndex 11 with DragIndex 90 (fraction 0.8) gives 7.45 + (7.5 - 7.45) * 0.8 =
            ' 7.49. The two levels differ by only 0.05 here, the last grid point where drag 100 is
            ' the higher one.
            If ClimbIndex = 11 Then lExcessPower = lExcessPower_At_50(22) + (lExcessPower_At_100(22) - lExcessPower_At_50(22)) * lInterpolationFraction
            If ClimbIndex > 11 And ClimbIndex < 11.5 Then lExcessPower = Interpolate(11, 0.5, ClimbIndex, lExcessPower_At_50(22), lExcessPower_At_100(22), lExcessPower_At_50(23), lExcessPower_At_100(23), lInterpolationFraction)
            ' ClimbIndex 11.5 with DragIndex 60 (fraction 0.2) gives 7.95 + (7.5 - 7.95) * 0.2 =
            ' 7.86.
            If ClimbIndex = 11.5 Then lExcessPower = lExcessPower_At_50(23) + (lExcessPower_At_100(23) - lExcessPower_At_50(23)) * lInterpolationFraction
            If ClimbIndex > 11.5 And ClimbIndex < 12 Then lExcessPower = Interpolate(11.5, 0.5, ClimbIndex, lExcessPower_At_50(23), lExcessPower_At_100(23), lExcessPower_At_50(24), lExcessPower_At_100(24), lInterpolationFraction)
            ' From slot 23 (ClimbIndex 11.5) the drag 100 value is below the drag 50 value, so the
            ' blend falls as drag rises. ClimbIndex 12 with DragIndex 75 gives 7.95 + (7.5 - 7.95)
            ' * 0.5 = 7.725.
            If ClimbIndex = 12 Then lExcessPower = lExcessPower_At_50(24) + (lExcessPower_At_100(24) - lExcessPower_At_50(24)) * lInterpolationFraction
            If ClimbIndex > 12 And ClimbIndex < 12.5 Then lExcessPower = Interpolate(12, 0.5, ClimbIndex, lExcessPower_At_50(24), lExcessPower_At_100(24), lExcessPower_At_50(25), lExcessPower_At_100(25), lInterpolationFraction)
            ' ClimbIndex 12.5 with DragIndex 95 (fraction 0.9) gives 7.95 + (7.5 - 7.95) * 0.9 =
            ' 7.545.
            If ClimbIndex = 12.5 Then lExcessPower = lExcessPower_At_50(25) + (lExcessPower_At_100(25) - lExcessPower_At_50(25)) * lInterpolationFraction
            ' Between ClimbIndex 12.5 and 13 the corner values are 7.95, 7.5, 7.95 and 7.5, the
            ' same pair at both slots, because both tables are on their plateaus.
            If ClimbIndex > 12.5 And ClimbIndex < 13 Then lExcessPower = Interpolate(12.5, 0.5, ClimbIndex, lExcessPower_At_50(25), lExcessPower_At_100(25), lExcessPower_At_50(26), lExcessPower_At_100(26), lInterpolationFraction)
            ' ClimbIndex 13, slot 26, is the last climb point this band handles.
            If ClimbIndex = 13 Then lExcessPower = lExcessPower_At_50(26) + (lExcessPower_At_100(26) - lExcessPower_At_50(26)) * lInterpolationFraction

        ElseIf DragIndex = 100 Then
            ' ClimbIndex 0 reads slot 0, 0, as every exact branch does.
            If ClimbIndex = 0 Then lExcessPower = lExcessPower_At_100(0)
            If ClimbIndex > 0 And ClimbIndex < 0.5 Then
                lDragCorrFac = (ClimbIndex - 0) / 0.5
                ' For ClimbIndex 0.4 the weight is 0.8: 0 - (0 - 0.3) * 0.8 = 0.24.
                lExcessPower = lExcessPower_At_100(0) - (lExcessPower_At_100(0) - lExcessPower_At_100(1)) * lDragCorrFac
            End If
            If ClimbIndex = 0.5 Then lExcessPower = lExcessPower_At_100(1)
            If ClimbIndex > 0.5 And ClimbIndex < 1 Then
                lDragCorrFac = (ClimbIndex - 0.5) / 0.5
                ' For ClimbIndex 0.9 the weight is 0.8: 0.3 - (0.3 - 0.6) * 0.8 = 0.54.
                lExcessPower = lExcessPower_At_100(1) - (lExcessPower_At_100(1) - lExcessPower_At_100(2)) * lDragCorrFac
            End If
            If ClimbIndex = 1 Then lExcessPower = lExcessPower_At_100(2)
            If ClimbIndex > 1 And ClimbIndex < 1.5 Then
                lDragCorrFac = (ClimbIndex - 1) / 0.5
                ' For ClimbIndex 1.2 the weight is 0.4: 0.6 - (0.6 - 1) * 0.4 = 0.76.
                lExcessPower = lExcessPower_At_100(2) - (lExcessPower_At_100(2) - lExcessPower_At_100(3)) * lDragCorrFac
            End If
            If ClimbIndex = 1.5 Then lExcessPower = lExcessPower_At_100(3)
            If ClimbIndex > 1.5 And ClimbIndex < 2 Then
                lDragCorrFac = (ClimbIndex - 1.5) / 0.5
                ' For ClimbIndex 1.75 the weight is 0.5: 1 - (1 - 1.4) * 0.5 = 1.2.
                lExcessPower = lExcessPower_At_100(3) - (lExcessPower_At_100(3) - lExcessPower_At_100(4)) * lDragCorrFac
            End If
            If ClimbIndex = 2 Then lExcessPower = lExcessPower_At_100(4)
            If ClimbIndex > 2 And ClimbIndex < 2.5 Then
                lDragCorrFac = (ClimbIndex - 2) / 0.5
                ' For ClimbIndex 2.3 the weight is 0.6: 1.4 - (1.4 - 1.7) * 0.6 = 1.58.
                lExcessPower = lExcessPower_At_100(4) - (lExcessPower_At_100(4) - lExcessPower_At_100(5)) * lDragCorrFac
            End If
            If ClimbIndex = 2.5 Then lExcessPower = lExcessPower_At_100(5)
            If ClimbIndex > 2.5 And ClimbIndex < 3 Then
                lDragCorrFac = (ClimbIndex - 2.5) / 0.5
                ' For ClimbIndex 2.6 the weight is 0.2: 1.7 - (1.7 - 2) * 0.2 = 1.76.
                lExcessPower = lExcessPower_At_100(5) - (lExcessPower_At_100(5) - lExcessPower_At_100(6)) * lDragCorrFac
            End If
            If ClimbIndex = 3 Then lExcessPower = lExcessPower_At_100(6)
            If ClimbIndex > 3 And ClimbIndex < 3.5 Then
                lDragCorrFac = (ClimbIndex - 3) / 0.5
                ' For ClimbIndex 3.4 the weight is 0.8: 2 - (2 - 2.38) * 0.8 = 2.304.
                lExcessPower = lExcessPower_At_100(6) - (lExcessPower_At_100(6) - lExcessPower_At_100(7)) * lDragCorrFac
            End If
            If ClimbIndex = 3.5 Then lExcessPower = lExcessPower_At_100(7)
            If ClimbIndex > 3.5 And ClimbIndex < 4 Then
                lDragCorrFac = (ClimbIndex - 3.5) / 0.5
                ' For ClimbIndex 3.75 the weight is 0.5: 2.38 - (2.38 - 2.75) * 0.5 = 2.565.
                lExcessPower = lExcessPower_At_100(7) - (lExcessPower_At_100(7) - lExcessPower_At_100(8)) * lDragCorrFac
            End If
            If ClimbIndex = 4 Then lExcessPower = lExcessPower_At_100(8)
            If ClimbIndex > 4 And ClimbIndex < 4.5 Then
                lDragCorrFac = (ClimbIndex - 4) / 0.5
                ' For ClimbIndex 4.1 the weight is 0.2: 2.75 - (2.75 - 3.1) * 0.2 = 2.82.
                lExcessPower = lExcessPower_At_100(8) - (lExcessPower_At_100(8) - lExcessPower_At_100(9)) * lDragCorrFac
            End If
            If ClimbIndex = 4.5 Then lExcessPower = lExcessPower_At_100(9)
            If ClimbIndex > 4.5 And ClimbIndex < 5 Then
                lDragCorrFac = (ClimbIndex - 4.5) / 0.5
                ' For ClimbIndex 4.6 the weight is 0.2: 3.1 - (3.1 - 3.45) * 0.2 = 3.17.
                lExcessPower = lExcessPower_At_100(9) - (lExcessPower_At_100(9) - lExcessPower_At_100(10)) * lDragCorrFac
            End If
            If ClimbIndex = 5 Then lExcessPower = lExcessPower_At_100(10)
            If ClimbIndex > 5 And ClimbIndex < 5.5 Then
                lDragCorrFac = (ClimbIndex - 5) / 0.5
                ' For ClimbIndex 5.25 the weight is 0.5: 3.45 - (3.45 - 3.78) * 0.5 = 3.615.
                lExcessPower = lExcessPower_At_100(10) - (lExcessPower_At_100(10) - lExcessPower_At_100(11)) * lDragCorrFac
            End If
            If ClimbIndex = 5.5 Then lExcessPower = lExcessPower_At_100(11)
            If ClimbIndex > 5.5 And ClimbIndex < 6 Then
                lDragCorrFac = (ClimbIndex - 5.5) / 0.5
                ' For ClimbIndex 5.9 the weight is 0.8: 3.78 - (3.78 - 4.1) * 0.8 = 4.036.
                lExcessPower = lExcessPower_At_100(11) - (lExcessPower_At_100(11) - lExcessPower_At_100(12)) * lDragCorrFac
            End If
            If ClimbIndex = 6 Then lExcessPower = lExcessPower_At_100(12)
            If ClimbIndex > 6 And ClimbIndex < 6.5 Then
                lDragCorrFac = (ClimbIndex - 6) / 0.5
                ' For ClimbIndex 6.3 the weight is 0.6: 4.1 - (4.1 - 4.5) * 0.6 = 4.34.
                lExcessPower = lExcessPower_At_100(12) - (lExcessPower_At_100(12) - lExcessPower_At_100(13)) * lDragCorrFac
            End If
            If ClimbIndex = 6.5 Then lExcessPower = lExcessPower_At_100(13)
            If ClimbIndex > 6.5 And ClimbIndex < 7 Then
                lDragCorrFac = (ClimbIndex - 6.5) / 0.5
                ' For ClimbIndex 6.75 the weight is 0.5: 4.5 - (4.5 - 4.9) * 0.5 = 4.7.
                lExcessPower = lExcessPower_At_100(13) - (lExcessPower_At_100(13) - lExcessPower_At_100(14)) * lDragCorrFac
            End If
            If ClimbIndex = 7 Then lExcessPower = lExcessPower_At_100(14)
            If ClimbIndex > 7 And ClimbIndex < 7.5 Then
                lDragCorrFac = (ClimbIndex - 7) / 0.5
                ' For ClimbIndex 7.25 the weight is 0.5: 4.9 - (4.9 - 5.33) * 0.5 = 5.115.
                lExcessPower = lExcessPower_At_100(14) - (lExcessPower_At_100(14) - lExcessPower_At_100(15)) * lDragCorrFac
            End If
            If ClimbIndex = 7.5 Then lExcessPower = lExcessPower_At_100(15)
            If ClimbIndex > 7.5 And ClimbIndex < 8 Then
                lDragCorrFac = (ClimbIndex - 7.5) / 0.5
                ' For ClimbIndex 7.6 the weight is 0.2: 5.33 - (5.33 - 5.75) * 0.2 = 5.414.
                lExcessPower = lExcessPower_At_100(15) - (lExcessPower_At_100(15) - lExcessPower_At_100(16)) * lDragCorrFac
            End If
            If ClimbIndex = 8 Then lExcessPower = lExcessPower_At_100(16)
            If ClimbIndex > 8 And ClimbIndex < 8.5 Then
                lDragCorrFac = (ClimbIndex - 8) / 0.5
                ' For ClimbIndex 8.4 the weight is 0.8: 5.75 - (5.75 - 6.23) * 0.8 = 6.134.
                lExcessPower = lExcessPower_At_100(16) - (lExcessPower_At_100(16) - lExcessPower_At_100(17)) * lDragCorrFac
            End If
            If ClimbIndex = 8.5 Then lExcessPower = lExcessPower_At_100(17)
            If ClimbIndex > 8.5 And ClimbIndex < 9 Then
                lDragCorrFac = (ClimbIndex - 8.5) / 0.5
                ' For ClimbIndex 8.75 the weight is 0.5: 6.23 - (6.23 - 6.7) * 0.5 = 6.465.
                lExcessPower = lExcessPower_At_100(17) - (lExcessPower_At_100(17) - lExcessPower_At_100(18)) * lDragCorrFac
            End If
            If ClimbIndex = 9 Then lExcessPower = lExcessPower_At_100(18)
            If ClimbIndex > 9 And ClimbIndex < 9.5 Then
                lDragCorrFac = (ClimbIndex - 9) / 0.5
                ' For ClimbIndex 9.1 the weight is 0.2: 6.7 - (6.7 - 7.5) * 0.2 = 6.86.
                lExcessPower = lExcessPower_At_100(18) - (lExcessPower_At_100(18) - lExcessPower_At_100(19)) * lDragCorrFac
            End If
            ' From ClimbIndex 9.5 this table holds 7.5 through slot 30.
            If ClimbIndex = 9.5 Then lExcessPower = lExcessPower_At_100(19)
            If ClimbIndex > 9.5 And ClimbIndex < 10 Then
                lDragCorrFac = (ClimbIndex - 9.5) / 0.5
                ' Slots 19 and 20 both hold 7.5, so (7.5 - 7.5) * weight is 0 and the result is
                ' 7.5 here and in every range check above it in this branch.
                lExcessPower = lExcessPower_At_100(19) - (lExcessPower_At_100(19) - lExcessPower_At_100(20)) * lDragCorrFac
            End If
            If ClimbIndex = 10 Then lExcessPower = lExcessPower_At_100(20)
            If ClimbIndex > 10 And ClimbIndex < 10.5 Then
                lDragCorrFac = (ClimbIndex - 10) / 0.5
                lExcessPower = lExcessPower_At_100(20) - (lExcessPower_At_100(20) - lExcessPower_At_100(21)) * lDragCorrFac
            End If
            If ClimbIndex = 10.5 Then lExcessPower = lExcessPower_At_100(21)
            If ClimbIndex > 10.5 And ClimbIndex < 11 Then
                lDragCorrFac = (ClimbIndex - 10.5) / 0.5
                lExcessPower = lExcessPower_At_100(21) - (lExcessPower_At_100(21) - lExcessPower_At_100(22)) * lDragCorrFac
            End If
            If ClimbIndex = 11 Then lExcessPower = lExcessPower_At_100(22)
            If ClimbIndex > 11 And ClimbIndex < 11.5 Then
                lDragCorrFac = (ClimbIndex - 11) / 0.5
                lExcessPower = lExcessPower_At_100(22) - (lExcessPower_At_100(22) - lExcessPower_At_100(23)) * lDragCorrFac
            End If
            If ClimbIndex = 11.5 Then lExcessPower = lExcessPower_At_100(23)
            If ClimbIndex > 11.5 And ClimbIndex < 12 Then
                lDragCorrFac = (ClimbIndex - 11.5) / 0.5
                lExcessPower = lExcessPower_At_100(23) - (lExcessPower_At_100(23) - lExcessPower_At_100(24)) * lDragCorrFac
            End If
            If ClimbIndex = 12 Then lExcessPower = lExcessPower_At_100(24)
            If ClimbIndex > 12 And ClimbIndex < 12.5 Then
                lDragCorrFac = (ClimbIndex - 12) / 0.5
                lExcessPower = lExcessPower_At_100(24) - (lExcessPower_At_100(24) - lExcessPower_At_100(25)) * lDragCorrFac
            End If
            If ClimbIndex = 12.5 Then lExcessPower = lExcessPower_At_100(25)
            If ClimbIndex > 12.5 And ClimbIndex < 13 Then
                lDragCorrFac = (ClimbIndex - 12.5) / 0.5
                lExcessPower = lExcessPower_At_100(25) - (lExcessPower_At_100(25) - lExcessPower_At_100(26)) * lDragCorrFac
            End If
            If ClimbIndex = 13 Then lExcessPower = lExcessPower_At_100(26)
            If ClimbIndex > 13 And ClimbIndex < 13.5 Then
                lDragCorrFac = (ClimbIndex - 13) / 0.5
                lExcessPower = lExcessPower_At_100(26) - (lExcessPower_At_100(26) - lExcessPower_At_100(27)) * lDragCorrFac
            End If
            If ClimbIndex = 13.5 Then lExcessPower = lExcessPower_At_100(27)
            If ClimbIndex > 13.5 And ClimbIndex < 14 Then
                lDragCorrFac = (ClimbIndex - 13.5) / 0.5
                lExcessPower = lExcessPower_At_100(27) - (lExcessPower_At_100(27) - lExcessPower_At_100(28)) * lDragCorrFac
            End If
            If ClimbIndex = 14 Then lExcessPower = lExcessPower_At_100(28)
            If ClimbIndex > 14 And ClimbIndex < 14.5 Then
                lDragCorrFac = (ClimbIndex - 14) / 0.5
                lExcessPower = lExcessPower_At_100(28) - (lExcessPower_At_100(28) - lExcessPower_At_100(29)) * lDragCorrFac
            End If
            If ClimbIndex = 14.5 Then lExcessPower = lExcessPower_At_100(29)
            If ClimbIndex > 14.5 And ClimbIndex < 15 Then
                lDragCorrFac = (ClimbIndex - 14.5) / 0.5
                lExcessPower = lExcessPower_At_100(29) - (lExcessPower_At_100(29) - lExcessPower_At_100(30)) * lDragCorrFac
            End If
            ' ClimbIndex 15 reads slot 30, 7.5; a larger ClimbIndex at DragIndex 100 matches
            ' nothing and returns 0.
            If ClimbIndex = 15 Then lExcessPower = lExcessPower_At_100(30)
        ElseIf DragIndex > 100 And DragIndex < 150 Then
            ' This band is 50 wide, so DragIndex 130 gives (130 - 100) / 50 = 0.6.
            lInterpolationFraction = (DragIndex - 100) / 50
            ' Returns the drag 100 slot 0, which is 0, for ClimbIndex 0. The drag fraction
            ' computed above is not used on this path.
            If ClimbIndex = 0 Then lExcessPower = lExcessPower_At_100(0)
            If ClimbIndex > 0 And ClimbIndex < 0.5 Then lExcessPower = Interpolate(0, 0.5, ClimbIndex, lExcessPower_At_100(0), lExcessPower_At_150(0), lExcessPower_At_100(1), lExcessPower_At_150(1), lInterpolationFraction)
            ' ClimbIndex 0.5 with DragIndex 125 (fraction 0.5) gives 0.3 + (0.4 - 0.3) * 0.5 =
            ' 0.35.
            If ClimbIndex = 0.5 Then lExcessPower = lExcessPower_At_100(1) + (lExcessPower_At_150(1) - lExcessPower_At_100(1)) * lInterpolationFraction
            If ClimbIndex > 0.5 And ClimbIndex < 1 Then lExcessPower = Interpolate(0.5, 0.5, ClimbIndex, lExcessPower_At_100(1), lExcessPower_At_150(1), lExcessPower_At_100(2), lExcessPower_At_150(2), lInterpolationFraction)
            ' ClimbIndex 1 with DragIndex 110 (fraction 0.2) gives 0.6 + (0.8 - 0.6) * 0.2 = 0.64.
            If ClimbIndex = 1 Then lExcessPower = lExcessPower_At_100(2) + (lExcessPower_At_150(2) - lExcessPower_At_100(2)) * lInterpolationFraction
            If ClimbIndex > 1 And ClimbIndex < 1.5 Then lExcessPower = Interpolate(1, 0.5, ClimbIndex, lExcessPower_At_100(2), lExcessPower_At_150(2), lExcessPower_At_100(3), lExcessPower_At_150(3), lInterpolationFraction)
            ' ClimbIndex 1.5 with DragIndex 140 (fraction 0.8) gives 1 + (1.24 - 1) * 0.8 = 1.192.
            If ClimbIndex = 1.5 Then lExcessPower = lExcessPower_At_100(3) + (lExcessPower_At_150(3) - lExcessPower_At_100(3)) * lInterpolationFraction
            If ClimbIndex > 1.5 And ClimbIndex < 2 Then lExcessPower = Interpolate(1.5, 0.5, ClimbIndex, lExcessPower_At_100(3), lExcessPower_At_150(3), lExcessPower_At_100(4), lExcessPower_At_150(4), lInterpolationFraction)
            ' ClimbIndex 2 with DragIndex 125 (fraction 0.5) gives 1.4 + (1.68 - 1.4) * 0.5 =
            ' 1.54.
            If ClimbIndex = 2 Then lExcessPower = lExcessPower_At_100(4) + (lExcessPower_At_150(4) - lExcessPower_At_100(4)) * lInterpolationFraction
            If ClimbIndex > 2 And ClimbIndex < 2.5 Then lExcessPower = Interpolate(2, 0.5, ClimbIndex, lExcessPower_At_100(4), lExcessPower_At_150(4), lExcessPower_At_100(5), lExcessPower_At_150(5), lInterpolationFraction)
            ' ClimbIndex 2.5 with DragIndex 130 (fraction 0.6) gives 1.7 + (2.08 - 1.7) * 0.6 =
            ' 1.928.
            If ClimbIndex = 2.5 Then lExcessPower = lExcessPower_At_100(5) + (lExcessPower_At_150(5) - lExcessPower_At_100(5)) * lInterpolationFraction
            If ClimbIndex > 2.5 And ClimbIndex < 3 Then lExcessPower = Interpolate(2.5, 0.5, ClimbIndex, lExcessPower_At_100(5), lExcessPower_At_150(5), lExcessPower_At_100(6), lExcessPower_At_150(6), lInterpolationFraction)
            ' ClimbIndex 3 with DragIndex 130 gives 2 + (2.48 - 2) * 0.6 = 2.288.
            If ClimbIndex = 3 Then lExcessPower = lExcessPower_At_100(6) + (lExcessPower_At_150(6) - lExcessPower_At_100(6)) * lInterpolationFraction
            If ClimbIndex > 3 And ClimbIndex < 3.5 Then lExcessPower = Interpolate(3, 0.5, ClimbIndex, lExcessPower_At_100(6), lExcessPower_At_150(6), lExcessPower_At_100(7), lExcessPower_At_150(7), lInterpolationFraction)
            ' ClimbIndex 3.5 with DragIndex 120 (fraction 0.4) gives 2.38 + (2.9 - 2.38) * 0.4 =
            ' 2.588.
            If ClimbIndex = 3.5 Then lExcessPower = lExcessPower_At_100(7) + (lExcessPower_At_150(7) - lExcessPower_At_100(7)) * lInterpolationFraction
            If ClimbIndex > 3.5 And ClimbIndex < 4 Then lExcessPower = Interpolate(3.5, 0.5, ClimbIndex, lExcessPower_At_100(7), lExcessPower_At_150(7), lExcessPower_At_100(8), lExcessPower_At_150(8), lInterpolationFraction)
            ' ClimbIndex 4 with DragIndex 125 (fraction 0.5) gives 2.75 + (3.33 - 2.75) * 0.5 =
            ' 3.04.
            If ClimbIndex = 4 Then lExcessPower = lExcessPower_At_100(8) + (lExcessPower_At_150(8) - lExcessPower_At_100(8)) * lInterpolationFraction
            If ClimbIndex > 4 And ClimbIndex < 4.5 Then lExcessPower = Interpolate(4, 0.5, ClimbIndex, lExcessPower_At_100(8), lExcessPower_At_150(8), lExcessPower_At_100(9), lExcessPower_At_150(9), lInterpolationFraction)
            ' ClimbIndex 4.5 with DragIndex 110 (fraction 0.2) gives 3.1 + (3.79 - 3.1) * 0.2 =
            ' 3.238.
            If ClimbIndex = 4.5 Then lExcessPower = lExcessPower_At_100(9) + (lExcessPower_At_150(9) - lExcessPower_At_100(9)) * lInterpolationFraction
            If ClimbIndex > 4.5 And ClimbIndex < 5 Then lExcessPower = Interpolate(4.5, 0.5, ClimbIndex, lExcessPower_At_100(9), lExcessPower_At_150(9), lExcessPower_At_100(10), lExcessPower_At_150(10), lInterpolationFraction)
            ' ClimbIndex 5 with DragIndex 125 (fraction 0.5) gives 3.45 + (4.35 - 3.45) * 0.5 =
            ' 3.9.
            If ClimbIndex = 5 Then lExcessPower = lExcessPower_At_100(10) + (lExcessPower_At_150(10) - lExcessPower_At_100(10)) * lInterpolationFraction
            If ClimbIndex > 5 And ClimbIndex < 5.5 Then lExcessPower = Interpolate(5, 0.5, ClimbIndex, lExcessPower_At_100(10), lExcessPower_At_150(10), lExcessPower_At_100(11), lExcessPower_At_150(11), lInterpolationFraction)
            ' ClimbIndex 5.5 with DragIndex 140 (fraction 0.8) gives 3.78 + (4.99 - 3.78) * 0.8 =
            ' 4.748.
            If ClimbIndex = 5.5 Then lExcessPower = lExcessPower_At_100(11) + (lExcessPower_At_150(11) - lExcessPower_At_100(11)) * lInterpolationFraction
            If ClimbIndex > 5.5 And ClimbIndex < 6 Then lExcessPower = Interpolate(5.5, 0.5, ClimbIndex, lExcessPower_At_100(11), lExcessPower_At_150(11), lExcessPower_At_100(12), lExcessPower_At_150(12), lInterpolationFraction)
            ' ClimbIndex 6 with DragIndex 125 (fraction 0.5) gives 4.1 + (6.05 - 4.1) * 0.5 =
            ' 5.075.
            If ClimbIndex = 6 Then lExcessPower = lExcessPower_At_100(12) + (lExcessPower_At_150(12) - lExcessPower_At_100(12)) * lInterpolationFraction
            If ClimbIndex > 6 And ClimbIndex < 6.5 Then lExcessPower = Interpolate(6, 0.5, ClimbIndex, lExcessPower_At_100(12), lExcessPower_At_150(12), lExcessPower_At_100(13), lExcessPower_At_150(13), lInterpolationFraction)
            ' ClimbIndex 6.5 with DragIndex 120 (fraction 0.4) gives 4.5 + (7.11 - 4.5) * 0.4 =
            ' 5.544.
            If ClimbIndex = 6.5 Then lExcessPower = lExcessPower_At_100(13) + (lExcessPower_At_150(13) - lExcessPower_At_100(13)) * lInterpolationFraction
            If ClimbIndex > 6.5 And ClimbIndex < 7 Then lExcessPower = Interpolate(6.5, 0.5, ClimbIndex, lExcessPower_At_100(13), lExcessPower_At_150(13), lExcessPower_At_100(14), lExcessPower_At_150(14), lInterpolationFraction)
            ' ClimbIndex 7 with DragIndex 130 (fraction 0.6) gives 4.9 + (7.11 - 4.9) * 0.6 =
            ' 6.226.
            If ClimbIndex = 7 Then lExcessPower = lExcessPower_At_100(14) + (lExcessPower_At_150(14) - lExcessPower_At_100(14)) * lInterpolationFraction
            If ClimbIndex > 7 And ClimbIndex < 7.5 Then lExcessPower = Interpolate(7, 0.5, ClimbIndex, lExcessPower_At_100(14), lExcessPower_At_150(14), lExcessPower_At_100(15), lExcessPower_At_150(15), lInterpolationFraction)
            ' ClimbIndex 7.5 with DragIndex 125 (fraction 0.5) gives 5.33 + (7.11 - 5.33) * 0.5 =
            ' 6.22.
            If ClimbIndex = 7.5 Then lExcessPower = lExcessPower_At_100(15) + (lExcessPower_At_150(15) - lExcessPower_At_100(15)) * lInterpolationFraction
            If ClimbIndex > 7.5 And ClimbIndex < 8 Then lExcessPower = Interpolate(7.5, 0.5, ClimbIndex, lExcessPower_At_100(15), lExcessPower_At_150(15), lExcessPower_At_100(16), lExcessPower_At_150(16), lInterpolationFraction)
            ' ClimbIndex 8 with DragIndex 110 (fraction 0.2) gives 5.75 + (7.11 - 5.75) * 0.2 =
            ' 6.022.
            If ClimbIndex = 8 Then lExcessPower = lExcessPower_At_100(16) + (lExcessPower_At_150(16) - lExcessPower_At_100(16)) * lInterpolationFraction
            If ClimbIndex > 8 And ClimbIndex < 8.5 Then lExcessPower = Interpolate(8, 0.5, ClimbIndex, lExcessPower_At_100(16), lExcessPower_At_150(16), lExcessPower_At_100(17), lExcessPower_At_150(17), lInterpolationFraction)
            ' ClimbIndex 8.5 with DragIndex 125 (fraction 0.5) gives 6.23 + (7.11 - 6.23) * 0.5 =
            ' 6.67.
            If ClimbIndex = 8.5 Then lExcessPower = lExcessPower_At_100(17) + (lExcessPower_At_150(17) - lExcessPower_At_100(17)) * lInterpolationFraction
            If ClimbIndex > 8.5 And ClimbIndex < 9 Then lExcessPower = Interpolate(8.5, 0.5, ClimbIndex, lExcessPower_At_100(17), lExcessPower_At_150(17), lExcessPower_At_100(18), lExcessPower_At_150(18), lInterpolationFraction)
            ' ClimbIndex 9 with DragIndex 140 (fraction 0.8) gives 6.7 + (7.11 - 6.7) * 0.8 =
            ' 7.028. This is the last grid point in this band where drag 150 is the higher level.
            If ClimbIndex = 9 Then lExcessPower = lExcessPower_At_100(18) + (lExcessPower_At_150(18) - lExcessPower_At_100(18)) * lInterpolationFraction
            If ClimbIndex > 9 And ClimbIndex < 9.5 Then lExcessPower = Interpolate(9, 0.5, ClimbIndex, lExcessPower_At_100(18), lExcessPower_At_150(18), lExcessPower_At_100(19), lExcessPower_At_150(19), lInterpolationFraction)
            ' ClimbIndex 9.5 with DragIndex 125 (fraction 0.5) gives 7.5 + (7.11 - 7.5) * 0.5 =
            ' 7.305. From here to ClimbIndex 13 both tables sit on their plateaus, 7.5 and 7.11.
            If ClimbIndex = 9.5 Then lExcessPower = lExcessPower_At_100(19) + (lExcessPower_At_150(19) - lExcessPower_At_100(19)) * lInterpolationFraction
            If ClimbIndex > 9.5 And ClimbIndex < 10 Then lExcessPower = Interpolate(9.5, 0.5, ClimbIndex, lExcessPower_At_100(19), lExcessPower_At_150(19), lExcessPower_At_100(20), lExcessPower_At_150(20), lInterpolationFraction)
            If ClimbIndex = 10 Then lExcessPower = lExcessPower_At_100(20) + (lExcessPower_At_150(20) - lExcessPower_At_100(20)) * lInterpolationFraction
            If ClimbIndex > 10 And ClimbIndex < 10.5 Then lExcessPower = Interpolate(10, 0.5, ClimbIndex, lExcessPower_At_100(20), lExcessPower_At_150(20), lExcessPower_At_100(21), lExcessPower_At_150(21), lInterpolationFraction)
            If ClimbIndex = 10.5 Then lExcessPower = lExcessPower_At_100(21) + (lExcessPower_At_150(21) - lExcessPower_At_100(21)) * lInterpolationFraction
            If ClimbIndex > 10.5 And ClimbIndex < 11 Then lExcessPower = Interpolate(10.5, 0.5, ClimbIndex, lExcessPower_At_100(21), lExcessPower_At_150(21), lExcessPower_At_100(22), lExcessPower_At_150(22), lInterpolationFraction)
            If ClimbIndex = 11 Then lExcessPower = lExcessPower_At_100(22) + (lExcessPower_At_150(22) - lExcessPower_At_100(22)) * lInterpolationFraction
            If ClimbIndex > 11 And ClimbIndex < 11.5 Then lExcessPower = Interpolate(11, 0.5, ClimbIndex, lExcessPower_At_100(22), lExcessPower_At_150(22), lExcessPower_At_100(23), lExcessPower_At_150(23), lInterpolationFraction)
            If ClimbIndex = 11.5 Then lExcessPower = lExcessPower_At_100(23) + (lExcessPower_At_150(23) - lExcessPower_At_100(23)) * lInterpolationFraction
            If ClimbIndex > 11.5 And ClimbIndex < 12 Then lExcessPower = Interpolate(11.5, 0.5, ClimbIndex, lExcessPower_At_100(23), lExcessPower_At_150(23), lExcessPower_At_100(24), lExcessPower_At_150(24), lInterpolationFraction)
            If ClimbIndex = 12 Then lExcessPower = lExcessPower_At_100(24) + (lExcessPower_At_150(24) - lExcessPower_At_100(24)) * lInterpolationFraction
            If ClimbIndex > 12 And ClimbIndex < 12.5 Then lExcessPower = Interpolate(12, 0.5, ClimbIndex, lExcessPower_At_100(24), lExcessPower_At_150(24), lExcessPower_At_100(25), lExcessPower_At_150(25), lInterpolationFraction)
            If ClimbIndex = 12.5 Then lExcessPower = lExcessPower_At_100(25) + (lExcessPower_At_150(25) - lExcessPower_At_100(25)) * lInterpolationFraction
            If ClimbIndex > 12.5 And ClimbIndex < 13 Then lExcessPower = Interpolate(12.5, 0.5, ClimbIndex, lExcessPower_At_100(25), lExcessPower_At_150(25), lExcessPower_At_100(26), lExcessPower_At_150(26), lInterpolationFraction)
            ' At ClimbIndex 13 the drag 150 value is below the drag 100 value. DragIndex 140
            ' (fraction 0.8) gives 7.5 + (7.11 - 7.5) * 0.8 = 7.188.
            If ClimbIndex = 13 Then lExcessPower = lExcessPower_At_100(26) + (lExcessPower_At_150(26) - lExcessPower_At_100(26)) * lInterpolationFraction
        ElseIf DragIndex = 150 Then
            ' ClimbIndex 0 reads slot 0, 0, as in every exact branch.
            If ClimbIndex = 0 Then lExcessPower = lExcessPower_At_150(0)
            If ClimbIndex > 0 And ClimbIndex < 0.5 Then
                lDragCorrFac = (ClimbIndex - 0) / 0.5
                ' For ClimbIndex 0.2 the weight is 0.4: 0 - (0 - 0.4) * 0.4 = 0.16.
                lExcessPower = lExcessPower_At_150(0) - (lExcessPower_At_150(0) - lExcessPower_At_150(1)) * lDragCorrFac
            End If
            If ClimbIndex = 0.5 Then lExcessPower = lExcessPower_At_150(1)
            If ClimbIndex > 0.5 And ClimbIndex < 1 Then
                lDragCorrFac = (ClimbIndex - 0.5) / 0.5
                ' For ClimbIndex 0.75 the weight is 0.5: 0.4 - (0.4 - 0.8) * 0.5 = 0.6.
                lExcessPower = lExcessPower_At_150(1) - (lExcessPower_At_150(1) - lExcessPower_At_150(2)) * lDragCorrFac
            End If
            If ClimbIndex = 1 Then lExcessPower = lExcessPower_At_150(2)
            If ClimbIndex > 1 And ClimbIndex < 1.5 Then
                lDragCorrFac = (ClimbIndex - 1) / 0.5
                ' For ClimbIndex 1.3 the weight is 0.6: 0.8 - (0.8 - 1.24) * 0.6 = 1.064.
                lExcessPower = lExcessPower_At_150(2) - (lExcessPower_At_150(2) - lExcessPower_At_150(3)) * lDragCorrFac
            End If
            If ClimbIndex = 1.5 Then lExcessPower = lExcessPower_At_150(3)
            If ClimbIndex > 1.5 And ClimbIndex < 2 Then
                lDragCorrFac = (ClimbIndex - 1.5) / 0.5
                ' For ClimbIndex 1.9 the weight is 0.8: 1.24 - (1.24 - 1.68) * 0.8 = 1.592.
                lExcessPower = lExcessPower_At_150(3) - (lExcessPower_At_150(3) - lExcessPower_At_150(4)) * lDragCorrFac
            End If
            If ClimbIndex = 2 Then lExcessPower = lExcessPower_At_150(4)
            If ClimbIndex > 2 And ClimbIndex < 2.5 Then
                lDragCorrFac = (ClimbIndex - 2) / 0.5
                ' For ClimbIndex 2.25 the weight is 0.5: 1.68 - (1.68 - 2.08) * 0.5 = 1.88.
                lExcessPower = lExcessPower_At_150(4) - (lExcessPower_At_150(4) - lExcessPower_At_150(5)) * lDragCorrFac
            End If
            If ClimbIndex = 2.5 Then lExcessPower = lExcessPower_At_150(5)
            If ClimbIndex > 2.5 And ClimbIndex < 3 Then
                lDragCorrFac = (ClimbIndex - 2.5) / 0.5
                ' For ClimbIndex 2.6 the weight is 0.2: 2.08 - (2.08 - 2.48) * 0.2 = 2.16.
                lExcessPower = lExcessPower_At_150(5) - (lExcessPower_At_150(5) - lExcessPower_At_150(6)) * lDragCorrFac
            End If
            If ClimbIndex = 3 Then lExcessPower = lExcessPower_At_150(6)
            If ClimbIndex > 3 And ClimbIndex < 3.5 Then
                lDragCorrFac = (ClimbIndex - 3) / 0.5
                ' For ClimbIndex 3.4 the weight is 0.8: 2.48 - (2.48 - 2.9) * 0.8 = 2.816.
                lExcessPower = lExcessPower_At_150(6) - (lExcessPower_At_150(6) - lExcessPower_At_150(7)) * lDragCorrFac
            End If
            If ClimbIndex = 3.5 Then lExcessPower = lExcessPower_At_150(7)
            If ClimbIndex > 3.5 And ClimbIndex < 4 Then
                lDragCorrFac = (ClimbIndex - 3.5) / 0.5
                ' For ClimbIndex 3.75 the weight is 0.5: 2.9 - (2.9 - 3.33) * 0.5 = 3.115.
                lExcessPower = lExcessPower_At_150(7) - (lExcessPower_At_150(7) - lExcessPower_At_150(8)) * lDragCorrFac
            End If
            If ClimbIndex = 4 Then lExcessPower = lExcessPower_At_150(8)
            If ClimbIndex > 4 And ClimbIndex < 4.5 Then
                lDragCorrFac = (ClimbIndex - 4) / 0.5
                ' For ClimbIndex 4.2 the weight is 0.4: 3.33 - (3.33 - 3.79) * 0.4 = 3.514.
                lExcessPower = lExcessPower_At_150(8) - (lExcessPower_At_150(8) - lExcessPower_At_150(9)) * lDragCorrFac
            End If
            If ClimbIndex = 4.5 Then lExcessPower = lExcessPower_At_150(9)
            If ClimbIndex > 4.5 And ClimbIndex < 5 Then
                lDragCorrFac = (ClimbIndex - 4.5) / 0.5
                ' For ClimbIndex 4.75 the weight is 0.5: 3.79 - (3.79 - 4.35) * 0.5 = 4.07.
                lExcessPower = lExcessPower_At_150(9) - (lExcessPower_At_150(9) - lExcessPower_At_150(10)) * lDragCorrFac
            End If
            If ClimbIndex = 5 Then lExcessPower = lExcessPower_At_150(10)
            If ClimbIndex > 5 And ClimbIndex < 5.5 Then
                lDragCorrFac = (ClimbIndex - 5) / 0.5
                ' For ClimbIndex 5.4 the weight is 0.8: 4.35 - (4.35 - 4.99) * 0.8 = 4.862.
                lExcessPower = lExcessPower_At_150(10) - (lExcessPower_At_150(10) - lExcessPower_At_150(11)) * lDragCorrFac
            End If
            If ClimbIndex = 5.5 Then lExcessPower = lExcessPower_At_150(11)
            If ClimbIndex > 5.5 And ClimbIndex < 6 Then
                lDragCorrFac = (ClimbIndex - 5.5) / 0.5
                ' For ClimbIndex 5.9 the weight is 0.8: 4.99 - (4.99 - 6.05) * 0.8 = 5.838.
                lExcessPower = lExcessPower_At_150(11) - (lExcessPower_At_150(11) - lExcessPower_At_150(12)) * lDragCorrFac
            End If
            If ClimbIndex = 6 Then lExcessPower = lExcessPower_At_150(12)
            If ClimbIndex > 6 And ClimbIndex < 6.5 Then
                lDragCorrFac = (ClimbIndex - 6) / 0.5
                ' For ClimbIndex 6.25 the weight is 0.5: 6.05 - (6.05 - 7.11) * 0.5 = 6.58.
                lExcessPower = lExcessPower_At_150(12) - (lExcessPower_At_150(12) - lExcessPower_At_150(13)) * lDragCorrFac
            End If
            ' From ClimbIndex 6.5 this table holds 7.11 through slot 30.
            If ClimbIndex = 6.5 Then lExcessPower = lExcessPower_At_150(13)
            If ClimbIndex > 6.5 And ClimbIndex < 7 Then
                lDragCorrFac = (ClimbIndex - 6.5) / 0.5
                ' Slots 13 and 14 both hold 7.11, so this and every later range check in the
                ' branch gives 7.11 whatever the weight.
                lExcessPower = lExcessPower_At_150(13) - (lExcessPower_At_150(13) - lExcessPower_At_150(14)) * lDragCorrFac
            End If
            If ClimbIndex = 7 Then lExcessPower = lExcessPower_At_150(14)
            If ClimbIndex > 7 And ClimbIndex < 7.5 Then
                lDragCorrFac = (ClimbIndex - 7) / 0.5
                lExcessPower = lExcessPower_At_150(14) - (lExcessPower_At_150(14) - lExcessPower_At_150(15)) * lDragCorrFac
            End If
            If ClimbIndex = 7.5 Then lExcessPower = lExcessPower_At_150(15)
            If ClimbIndex > 7.5 And ClimbIndex < 8 Then
                lDragCorrFac = (ClimbIndex - 7.5) / 0.5
                lExcessPower = lExcessPower_At_150(15) - (lExcessPower_At_150(15) - lExcessPower_At_150(16)) * lDragCorrFac
            End If
            If ClimbIndex = 8 Then lExcessPower = lExcessPower_At_150(16)
            If ClimbIndex > 8 And ClimbIndex < 8.5 Then
                lDragCorrFac = (ClimbIndex - 8) / 0.5
                lExcessPower = lExcessPower_At_150(16) - (lExcessPower_At_150(16) - lExcessPower_At_150(17)) * lDragCorrFac
            End If
            If ClimbIndex = 8.5 Then lExcessPower = lExcessPower_At_150(17)
            If ClimbIndex > 8.5 And ClimbIndex < 9 Then
                lDragCorrFac = (ClimbIndex - 8.5) / 0.5
                lExcessPower = lExcessPower_At_150(17) - (lExcessPower_At_150(17) - lExcessPower_At_150(18)) * lDragCorrFac
            End If
            If ClimbIndex = 9 Then lExcessPower = lExcessPower_At_150(18)
            If ClimbIndex > 9 And ClimbIndex < 9.5 Then
                lDragCorrFac = (ClimbIndex - 9) / 0.5
                lExcessPower = lExcessPower_At_150(18) - (lExcessPower_At_150(18) - lExcessPower_At_150(19)) * lDragCorrFac
            End If
            If ClimbIndex = 9.5 Then lExcessPower = lExcessPower_At_150(19)
            If ClimbIndex > 9.5 And ClimbIndex < 10 Then
                lDragCorrFac = (ClimbIndex - 9.5) / 0.5
                lExcessPower = lExcessPower_At_150(19) - (lExcessPower_At_150(19) - lExcessPower_At_150(20)) * lDragCorrFac
            End If
            If ClimbIndex = 10 Then lExcessPower = lExcessPower_At_150(20)
            If ClimbIndex > 10 And ClimbIndex < 10.5 Then
                lDragCorrFac = (ClimbIndex - 10) / 0.5
                lExcessPower = lExcessPower_At_150(20) - (lExcessPower_At_150(20) - lExcessPower_At_150(21)) * lDragCorrFac
            End If
            If ClimbIndex = 10.5 Then lExcessPower = lExcessPower_At_150(21)
            If ClimbIndex > 10.5 And ClimbIndex < 11 Then
                lDragCorrFac = (ClimbIndex - 10.5) / 0.5
                lExcessPower = lExcessPower_At_150(21) - (lExcessPower_At_150(21) - lExcessPower_At_150(22)) * lDragCorrFac
            End If
            If ClimbIndex = 11 Then lExcessPower = lExcessPower_At_150(22)
            If ClimbIndex > 11 And ClimbIndex < 11.5 Then
                lDragCorrFac = (ClimbIndex - 11) / 0.5
                lExcessPower = lExcessPower_At_150(22) - (lExcessPower_At_150(22) - lExcessPower_At_150(23)) * lDragCorrFac
            End If
            If ClimbIndex = 11.5 Then lExcessPower = lExcessPower_At_150(23)
            If ClimbIndex > 11.5 And ClimbIndex < 12 Then
                lDragCorrFac = (ClimbIndex - 11.5) / 0.5
                lExcessPower = lExcessPower_At_150(23) - (lExcessPower_At_150(23) - lExcessPower_At_150(24)) * lDragCorrFac
            End If
            If ClimbIndex = 12 Then lExcessPower = lExcessPower_At_150(24)
            If ClimbIndex > 12 And ClimbIndex < 12.5 Then
                lDragCorrFac = (ClimbIndex - 12) / 0.5
                lExcessPower = lExcessPower_At_150(24) - (lExcessPower_At_150(24) - lExcessPower_At_150(25)) * lDragCorrFac
            End If
            If ClimbIndex = 12.5 Then lExcessPower = lExcessPower_At_150(25)
            If ClimbIndex > 12.5 And ClimbIndex < 13 Then
                lDragCorrFac = (ClimbIndex - 12.5) / 0.5
                lExcessPower = lExcessPower_At_150(25) - (lExcessPower_At_150(25) - lExcessPower_At_150(26)) * lDragCorrFac
            End If
            If ClimbIndex = 13 Then lExcessPower = lExcessPower_At_150(26)
            If ClimbIndex > 13 And ClimbIndex < 13.5 Then
                lDragCorrFac = (ClimbIndex - 13) / 0.5
                lExcessPower = lExcessPower_At_150(26) - (lExcessPower_At_150(26) - lExcessPower_At_150(27)) * lDragCorrFac
            End If
            If ClimbIndex = 13.5 Then lExcessPower = lExcessPower_At_150(27)
            If ClimbIndex > 13.5 And ClimbIndex < 14 Then
                lDragCorrFac = (ClimbIndex - 13.5) / 0.5
                lExcessPower = lExcessPower_At_150(27) - (lExcessPower_At_150(27) - lExcessPower_At_150(28)) * lDragCorrFac
            End If
            If ClimbIndex = 14 Then lExcessPower = lExcessPower_At_150(28)
            If ClimbIndex > 14 And ClimbIndex < 14.5 Then
                lDragCorrFac = (ClimbIndex - 14) / 0.5
                lExcessPower = lExcessPower_At_150(28) - (lExcessPower_At_150(28) - lExcessPower_At_150(29)) * lDragCorrFac
            End If
            If ClimbIndex = 14.5 Then lExcessPower = lExcessPower_At_150(29)
            If ClimbIndex > 14.5 And ClimbIndex < 15 Then
                lDragCorrFac = (ClimbIndex - 14.5) / 0.5
                lExcessPower = lExcessPower_At_150(29) - (lExcessPower_At_150(29) - lExcessPower_At_150(30)) * lDragCorrFac
            End If
            ' ClimbIndex 15 reads slot 30, 7.11; this closes the exact 150 branch, and anything
            ' above 15 returns 0.
            If ClimbIndex = 15 Then lExcessPower = lExcessPower_At_150(30)
        ElseIf DragIndex > 150 And DragIndex < 200 Then
            ' This band is 50 wide, so DragIndex 175 gives (175 - 150) / 50 = 0.5.
            lInterpolationFraction = (DragIndex - 150) / 50
            ' ClimbIndex 0 returns the drag 150 slot 0, 0, without a drag blend, as in the other
            ' bands.
            If ClimbIndex = 0 Then lExcessPower = lExcessPower_At_150(0)
            If ClimbIndex > 0 And ClimbIndex < 0.5 Then lExcessPower = Interpolate(0, 0.5, ClimbIndex, lExcessPower_At_150(0), lExcessPower_At_200(0), lExcessPower_At_150(1), lExcessPower_At_200(1), lInterpolationFraction)
            ' ClimbIndex 0.5 with DragIndex 175 (fraction 0.5) gives 0.4 + (0.5 - 0.4) * 0.5 =
            ' 0.45.
            If ClimbIndex = 0.5 Then lExcessPower = lExcessPower_At_150(1) + (lExcessPower_At_200(1) - lExcessPower_At_150(1)) * lInterpolationFraction
            If ClimbIndex > 0.5 And ClimbIndex < 1 Then lExcessPower = Interpolate(0.5, 0.5, ClimbIndex, lExcessPower_At_150(1), lExcessPower_At_200(1), lExcessPower_At_150(2), lExcessPower_At_200(2), lInterpolationFraction)
            ' ClimbIndex 1 with DragIndex 160 (fraction 0.2) gives 0.8 + (1 - 0.8) * 0.2 = 0.84.
            If ClimbIndex = 1 Then lExcessPower = lExcessPower_At_150(2) + (lExcessPower_At_200(2) - lExcessPower_At_150(2)) * lInterpolationFraction
            If ClimbIndex > 1 And ClimbIndex < 1.5 Then lExcessPower = Interpolate(1, 0.5, ClimbIndex, lExcessPower_At_150(2), lExcessPower_At_200(2), lExcessPower_At_150(3), lExcessPower_At_200(3), lInterpolationFraction)
            ' ClimbIndex 1.5 with DragIndex 190 (fraction 0.8) gives 1.24 + (1.48 - 1.24) * 0.8 =
            ' 1.432.
            If ClimbIndex = 1.5 Then lExcessPower = lExcessPower_At_150(3) + (lExcessPower_At_200(3) - lExcessPower_At_150(3)) * lInterpolationFraction
            If ClimbIndex > 1.5 And ClimbIndex < 2 Then lExcessPower = Interpolate(1.5, 0.5, ClimbIndex, lExcessPower_At_150(3), lExcessPower_At_200(3), lExcessPower_At_150(4), lExcessPower_At_200(4), lInterpolationFraction)
            ' ClimbIndex 2 with DragIndex 175 gives 1.68 + (1.95 - 1.68) * 0.5 = 1.815.
            If ClimbIndex = 2 Then lExcessPower = lExcessPower_At_150(4) + (lExcessPower_At_200(4) - lExcessPower_At_150(4)) * lInterpolationFraction
            If ClimbIndex > 2 And ClimbIndex < 2.5 Then lExcessPower = Interpolate(2, 0.5, ClimbIndex, lExcessPower_At_150(4), lExcessPower_At_200(4), lExcessPower_At_150(5), lExcessPower_At_200(5), lInterpolationFraction)
            ' ClimbIndex 2.5 with DragIndex 175 (fraction 0.5) gives 2.08 + (2.45 - 2.08) * 0.5 =
            ' 2.265.
            If ClimbIndex = 2.5 Then lExcessPower = lExcessPower_At_150(5) + (lExcessPower_At_200(5) - lExcessPower_At_150(5)) * lInterpolationFraction
            If ClimbIndex > 2.5 And ClimbIndex < 3 Then lExcessPower = Interpolate(2.5, 0.5, ClimbIndex, lExcessPower_At_150(5), lExcessPower_At_200(5), lExcessPower_At_150(6), lExcessPower_At_200(6), lInterpolationFraction)
            ' ClimbIndex 3 with DragIndex 170 (fraction 0.4) gives 2.48 + (2.95 - 2.48) * 0.4 =
            ' 2.668.
            If ClimbIndex = 3 Then lExcessPower = lExcessPower_At_150(6) + (lExcessPower_At_200(6) - lExcessPower_At_150(6)) * lInterpolationFraction
            If ClimbIndex > 3 And ClimbIndex < 3.5 Then lExcessPower = Interpolate(3, 0.5, ClimbIndex, lExcessPower_At_150(6), lExcessPower_At_200(6), lExcessPower_At_150(7), lExcessPower_At_200(7), lInterpolationFraction)
            ' ClimbIndex 3.5 with DragIndex 175 (fraction 0.5) gives 2.9 + (3.43 - 2.9) * 0.5 =
            ' 3.165.
            If ClimbIndex = 3.5 Then lExcessPower = lExcessPower_At_150(7) + (lExcessPower_At_200(7) - lExcessPower_At_150(7)) * lInterpolationFraction
            If ClimbIndex > 3.5 And ClimbIndex < 4 Then lExcessPower = Interpolate(3.5, 0.5, ClimbIndex, lExcessPower_At_150(7), lExcessPower_At_200(7), lExcessPower_At_150(8), lExcessPower_At_200(8), lInterpolationFraction)
            ' ClimbIndex 4 with DragIndex 180 (fraction 0.6) gives 3.33 + (3.9 - 3.33) * 0.6 =
            ' 3.672.
            If ClimbIndex = 4 Then lExcessPower = lExcessPower_At_150(8) + (lExcessPower_At_200(8) - lExcessPower_At_150(8)) * lInterpolationFraction
            If ClimbIndex > 4 And ClimbIndex < 4.5 Then lExcessPower = Interpolate(4, 0.5, ClimbIndex, lExcessPower_At_150(8), lExcessPower_At_200(8), lExcessPower_At_150(9), lExcessPower_At_200(9), lInterpolationFraction)
            ' ClimbIndex 4.5 with DragIndex 175 (fraction 0.5) gives 3.79 + (4.48 - 3.79) * 0.5 =
            ' 4.135.
            If ClimbIndex = 4.5 Then lExcessPower = lExcessPower_At_150(9) + (lExcessPower_At_200(9) - lExcessPower_At_150(9)) * lInterpolationFraction
            If ClimbIndex > 4.5 And ClimbIndex < 5 Then lExcessPower = Interpolate(4.5, 0.5, ClimbIndex, lExcessPower_At_150(9), lExcessPower_At_200(9), lExcessPower_At_150(10), lExcessPower_At_200(10), lInterpolationFraction)
            ' ClimbIndex 5 with DragIndex 160 (fraction 0.2) gives 4.35 + (5.25 - 4.35) * 0.2 =
            ' 4.53.
            If ClimbIndex = 5 Then lExcessPower = lExcessPower_At_150(10) + (lExcessPower_At_200(10) - lExcessPower_At_150(10)) * lInterpolationFraction
            If ClimbIndex > 5 And ClimbIndex < 5.5 Then lExcessPower = Interpolate(5, 0.5, ClimbIndex, lExcessPower_At_150(10), lExcessPower_At_200(10), lExcessPower_At_150(11), lExcessPower_At_200(11), lInterpolationFraction)
            ' ClimbIndex 5.5 with DragIndex 175 (fraction 0.5) gives 4.99 + (6.2 - 4.99) * 0.5 =
            ' 5.595.
            If ClimbIndex = 5.5 Then lExcessPower = lExcessPower_At_150(11) + (lExcessPower_At_200(11) - lExcessPower_At_150(11)) * lInterpolationFraction
            If ClimbIndex > 5.5 And ClimbIndex < 6 Then lExcessPower = Interpolate(5.5, 0.5, ClimbIndex, lExcessPower_At_150(11), lExcessPower_At_200(11), lExcessPower_At_150(12), lExcessPower_At_200(12), lInterpolationFraction)
            ' ClimbIndex 6 with DragIndex 160 (fraction 0.2) gives 6.05 + (8 - 6.05) * 0.2 = 6.44.
            If ClimbIndex = 6 Then lExcessPower = lExcessPower_At_150(12) + (lExcessPower_At_200(12) - lExcessPower_At_150(12)) * lInterpolationFraction
            If ClimbIndex > 6 And ClimbIndex < 6.5 Then lExcessPower = Interpolate(6, 0.5, ClimbIndex, lExcessPower_At_150(12), lExcessPower_At_200(12), lExcessPower_At_150(13), lExcessPower_At_200(13), lInterpolationFraction)
            ' ClimbIndex 6.5 with DragIndex 175 gives 7.11 + (8 - 7.11) * 0.5 = 7.555. The drag
            ' 200 table is above the drag 150 table at every slot after slot 0, so this band
            ' always rises with DragIndex.
            If ClimbIndex = 6.5 Then lExcessPower = lExcessPower_At_150(13) + (lExcessPower_At_200(13) - lExcessPower_At_150(13)) * lInterpolationFraction
            If ClimbIndex > 6.5 And ClimbIndex < 7 Then lExcessPower = Interpolate(6.5, 0.5, ClimbIndex, lExcessPower_At_150(13), lExcessPower_At_200(13), lExcessPower_At_150(14), lExcessPower_At_200(14), lInterpolationFraction)
            If ClimbIndex = 7 Then lExcessPower = lExcessPower_At_150(14) + (lExcessPower_At_200(14) - lExcessPower_At_150(14)) * lInterpolationFraction
            If ClimbIndex > 7 And ClimbIndex < 7.5 Then lExcessPower = Interpolate(7, 0.5, ClimbIndex, lExcessPower_At_150(14), lExcessPower_At_200(14), lExcessPower_At_150(15), lExcessPower_At_200(15), lInterpolationFraction)
            If ClimbIndex = 7.5 Then lExcessPower = lExcessPower_At_150(15) + (lExcessPower_At_200(15) - lExcessPower_At_150(15)) * lInterpolationFraction
            If ClimbIndex > 7.5 And ClimbIndex < 8 Then lExcessPower = Interpolate(7.5, 0.5, ClimbIndex, lExcessPower_At_150(15), lExcessPower_At_200(15), lExcessPower_At_150(16), lExcessPower_At_200(16), lInterpolationFraction)
            If ClimbIndex = 8 Then lExcessPower = lExcessPower_At_150(16) + (lExcessPower_At_200(16) - lExcessPower_At_150(16)) * lInterpolationFraction
            If ClimbIndex > 8 And ClimbIndex < 8.5 Then lExcessPower = Interpolate(8, 0.5, ClimbIndex, lExcessPower_At_150(16), lExcessPower_At_200(16), lExcessPower_At_150(17), lExcessPower_At_200(17), lInterpolationFraction)
            If ClimbIndex = 8.5 Then lExcessPower = lExcessPower_At_150(17) + (lExcessPower_At_200(17) - lExcessPower_At_150(17)) * lInterpolationFraction
            If ClimbIndex > 8.5 And ClimbIndex < 9 Then lExcessPower = Interpolate(8.5, 0.5, ClimbIndex, lExcessPower_At_150(17), lExcessPower_At_200(17), lExcessPower_At_150(18), lExcessPower_At_200(18), lInterpolationFraction)
            If ClimbIndex = 9 Then lExcessPower = lExcessPower_At_150(18) + (lExcessPower_At_200(18) - lExcessPower_At_150(18)) * lInterpolationFraction
            If ClimbIndex > 9 And ClimbIndex < 9.5 Then lExcessPower = Interpolate(9, 0.5, ClimbIndex, lExcessPower_At_150(18), lExcessPower_At_200(18), lExcessPower_At_150(19), lExcessPower_At_200(19), lInterpolationFraction)
            If ClimbIndex = 9.5 Then lExcessPower = lExcessPower_At_150(19) + (lExcessPower_At_200(19) - lExcessPower_At_150(19)) * lInterpolationFraction
            If ClimbIndex > 9.5 And ClimbIndex < 10 Then lExcessPower = Interpolate(9.5, 0.5, ClimbIndex, lExcessPower_At_150(19), lExcessPower_At_200(19), lExcessPower_At_150(20), lExcessPower_At_200(20), lInterpolationFraction)
            ' ClimbIndex 10 with DragIndex 160 (fraction 0.2) gives 7.11 + (8 - 7.11) * 0.2 =
            ' 7.288; both tables are on their plateaus here.
            If ClimbIndex = 10 Then lExcessPower = lExcessPower_At_150(20) + (lExcessPower_At_200(20) - lExcessPower_At_150(20)) * lInterpolationFraction
            If ClimbIndex > 10 And ClimbIndex < 10.5 Then lExcessPower = Interpolate(10, 0.5, ClimbIndex, lExcessPower_At_150(20), lExcessPower_At_200(20), lExcessPower_At_150(21), lExcessPower_At_200(21), lInterpolationFraction)
            If ClimbIndex = 10.5 Then lExcessPower = lExcessPower_At_150(21) + (lExcessPower_At_200(21) - lExcessPower_At_150(21)) * lInterpolationFraction
            If ClimbIndex > 10.5 And ClimbIndex < 11 Then lExcessPower = Interpolate(10.5, 0.5, ClimbIndex, lExcessPower_At_150(21), lExcessPower_At_200(21), lExcessPower_At_150(22), lExcessPower_At_200(22), lInterpolationFraction)
            If ClimbIndex = 11 Then lExcessPower = lExcessPower_At_150(22) + (lExcessPower_At_200(22) - lExcessPower_At_150(22)) * lInterpolationFraction
            If ClimbIndex > 11 And ClimbIndex < 11.5 Then lExcessPower = Interpolate(11, 0.5, ClimbIndex, lExcessPower_At_150(22), lExcessPower_At_200(22), lExcessPower_At_150(23), lExcessPower_At_200(23), lInterpolationFraction)
            If ClimbIndex = 11.5 Then lExcessPower = lExcessPower_At_150(23) + (lExcessPower_At_200(23) - lExcessPower_At_150(23)) * lInterpolationFraction
            If ClimbIndex > 11.5 And ClimbIndex < 12 Then lExcessPower = Interpolate(11.5, 0.5, ClimbIndex, lExcessPower_At_150(23), lExcessPower_At_200(23), lExcessPower_At_150(24), lExcessPower_At_200(24), lInterpolationFraction)
            If ClimbIndex = 12 Then lExcessPower = lExcessPower_At_150(24) + (lExcessPower_At_200(24) - lExcessPower_At_150(24)) * lInterpolationFraction
            If ClimbIndex > 12 And ClimbIndex < 12.5 Then lExcessPower = Interpolate(12, 0.5, ClimbIndex, lExcessPower_At_150(24), lExcessPower_At_200(24), lExcessPower_At_150(25), lExcessPower_At_200(25), lInterpolationFraction)
            If ClimbIndex = 12.5 Then lExcessPower = lExcessPower_At_150(25) + (lExcessPower_At_200(25) - lExcessPower_At_150(25)) * lInterpolationFraction
            ' The last Interpolate call of this band takes slots 25 and 26, where the corners are
            ' 7.11, 8, 7.11 and 8.
            If ClimbIndex > 12.5 And ClimbIndex < 13 Then lExcessPower = Interpolate(12.5, 0.5, ClimbIndex, lExcessPower_At_150(25), lExcessPower_At_200(25), lExcessPower_At_150(26), lExcessPower_At_200(26), lInterpolationFraction)
            ' ClimbIndex 13 with DragIndex 190 (fraction 0.8) gives 7.11 + (8 - 7.11) * 0.8 =
            ' 7.822.
            If ClimbIndex = 13 Then lExcessPower = lExcessPower_At_150(26) + (lExcessPower_At_200(26) - lExcessPower_At_150(26)) * lInterpolationFraction
        ElseIf DragIndex = 200 Then
            ' ClimbIndex 0 reads slot 0, 0.
            If ClimbIndex = 0 Then lExcessPower = lExcessPower_At_200(0)
            If ClimbIndex > 0 And ClimbIndex < 0.5 Then
                lDragCorrFac = (ClimbIndex - 0) / 0.5
                ' For ClimbIndex 0.1 the weight is 0.2: 0 - (0 - 0.5) * 0.2 = 0.1.
                lExcessPower = lExcessPower_At_200(0) - (lExcessPower_At_200(0) - lExcessPower_At_200(1)) * lDragCorrFac
            End If
            If ClimbIndex = 0.5 Then lExcessPower = lExcessPower_At_200(1)
            If ClimbIndex > 0.5 And ClimbIndex < 1 Then
                lDragCorrFac = (ClimbIndex - 0.5) / 0.5
                ' For ClimbIndex 0.9 the weight is 0.8: 0.5 - (0.5 - 1) * 0.8 = 0.9.
                lExcessPower = lExcessPower_At_200(1) - (lExcessPower_At_200(1) - lExcessPower_At_200(2)) * lDragCorrFac
            End If
            If ClimbIndex = 1 Then lExcessPower = lExcessPower_At_200(2)
            If ClimbIndex > 1 And ClimbIndex < 1.5 Then
                lDragCorrFac = (ClimbIndex - 1) / 0.5
                ' For ClimbIndex 1.2 the weight is 0.4: 1 - (1 - 1.48) * 0.4 = 1.192.
                lExcessPower = lExcessPower_At_200(2) - (lExcessPower_At_200(2) - lExcessPower_At_200(3)) * lDragCorrFac
            End If
            If ClimbIndex = 1.5 Then lExcessPower = lExcessPower_At_200(3)
            If ClimbIndex > 1.5 And ClimbIndex < 2 Then
                lDragCorrFac = (ClimbIndex - 1.5) / 0.5
                ' For ClimbIndex 1.6 the weight is 0.2: 1.48 - (1.48 - 1.95) * 0.2 = 1.574.
                lExcessPower = lExcessPower_At_200(3) - (lExcessPower_At_200(3) - lExcessPower_At_200(4)) * lDragCorrFac
            End If
            If ClimbIndex = 2 Then lExcessPower = lExcessPower_At_200(4)
            If ClimbIndex > 2 And ClimbIndex < 2.5 Then
                lDragCorrFac = (ClimbIndex - 2) / 0.5
                ' For ClimbIndex 2.25 the weight is 0.5: 1.95 - (1.95 - 2.45) * 0.5 = 2.2.
                lExcessPower = lExcessPower_At_200(4) - (lExcessPower_At_200(4) - lExcessPower_At_200(5)) * lDragCorrFac
            End If
            If ClimbIndex = 2.5 Then lExcessPower = lExcessPower_At_200(5)
            If ClimbIndex > 2.5 And ClimbIndex < 3 Then
                lDragCorrFac = (ClimbIndex - 2.5) / 0.5
                ' For ClimbIndex 2.75 the weight is 0.5: 2.45 - (2.45 - 2.95) * 0.5 = 2.7.
                lExcessPower = lExcessPower_At_200(5) - (lExcessPower_At_200(5) - lExcessPower_At_200(6)) * lDragCorrFac
            End If
            If ClimbIndex = 3 Then lExcessPower = lExcessPower_At_200(6)
            If ClimbIndex > 3 And ClimbIndex < 3.5 Then
                lDragCorrFac = (ClimbIndex - 3) / 0.5
                ' For ClimbIndex 3.3 the weight is 0.6: 2.95 - (2.95 - 3.43) * 0.6 = 3.238.
                lExcessPower = lExcessPower_At_200(6) - (lExcessPower_At_200(6) - lExcessPower_At_200(7)) * lDragCorrFac
            End If
            If ClimbIndex = 3.5 Then lExcessPower = lExcessPower_At_200(7)
            If ClimbIndex > 3.5 And ClimbIndex < 4 Then
                lDragCorrFac = (ClimbIndex - 3.5) / 0.5
                ' For ClimbIndex 3.9 the weight is 0.8: 3.43 - (3.43 - 3.9) * 0.8 = 3.806.
                lExcessPower = lExcessPower_At_200(7) - (lExcessPower_At_200(7) - lExcessPower_At_200(8)) * lDragCorrFac
            End If
            If ClimbIndex = 4 Then lExcessPower = lExcessPower_At_200(8)
            If ClimbIndex > 4 And ClimbIndex < 4.5 Then
                lDragCorrFac = (ClimbIndex - 4) / 0.5
                ' For ClimbIndex 4.25 the weight is 0.5: 3.9 - (3.9 - 4.48) * 0.5 = 4.19.
                lExcessPower = lExcessPower_At_200(8) - (lExcessPower_At_200(8) - lExcessPower_At_200(9)) * lDragCorrFac
            End If
            If ClimbIndex = 4.5 Then lExcessPower = lExcessPower_At_200(9)
            If ClimbIndex > 4.5 And ClimbIndex < 5 Then
                lDragCorrFac = (ClimbIndex - 4.5) / 0.5
                ' For ClimbIndex 4.6 the weight is 0.2: 4.48 - (4.48 - 5.25) * 0.2 = 4.634.
                lExcessPower = lExcessPower_At_200(9) - (lExcessPower_At_200(9) - lExcessPower_At_200(10)) * lDragCorrFac
            End If
            If ClimbIndex = 5 Then lExcessPower = lExcessPower_At_200(10)
            If ClimbIndex > 5 And ClimbIndex < 5.5 Then
                lDragCorrFac = (ClimbIndex - 5) / 0.5
                ' For ClimbIndex 5.25 the weight is 0.5: 5.25 - (5.25 - 6.2) * 0.5 = 5.725.
                lExcessPower = lExcessPower_At_200(10) - (lExcessPower_At_200(10) - lExcessPower_At_200(11)) * lDragCorrFac
            End If
            ' ClimbIndex 5.5 reads 6.2, the last slot before this table reaches its plateau of 8.
            If ClimbIndex = 5.5 Then lExcessPower = lExcessPower_At_200(11)
            If ClimbIndex > 5.5 And ClimbIndex < 6 Then
                lDragCorrFac = (ClimbIndex - 5.5) / 0.5
                ' For ClimbIndex 5.7 the weight is 0.4: 6.2 - (6.2 - 8) * 0.4 = 6.92.
                lExcessPower = lExcessPower_At_200(11) - (lExcessPower_At_200(11) - lExcessPower_At_200(12)) * lDragCorrFac
            End If
            If ClimbIndex = 6 Then lExcessPower = lExcessPower_At_200(12)
            If ClimbIndex > 6 And ClimbIndex < 6.5 Then
                lDragCorrFac = (ClimbIndex - 6) / 0.5
                ' Slots 12 and 13 both hold 8, so from ClimbIndex 6 upward the exact 200 branch
                ' gives 8 at every check.
                lExcessPower = lExcessPower_At_200(12) - (lExcessPower_At_200(12) - lExcessPower_At_200(13)) * lDragCorrFac
            End If
            If ClimbIndex = 6.5 Then lExcessPower = lExcessPower_At_200(13)
            If ClimbIndex > 6.5 And ClimbIndex < 7 Then
                lDragCorrFac = (ClimbIndex - 6.5) / 0.5
                lExcessPower = lExcessPower_At_200(13) - (lExcessPower_At_200(13) - lExcessPower_At_200(14)) * lDragCorrFac
            End If
            If ClimbIndex = 7 Then lExcessPower = lExcessPower_At_200(14)
            If ClimbIndex > 7 And ClimbIndex < 7.5 Then
                lDragCorrFac = (ClimbIndex - 7) / 0.5
                lExcessPower = lExcessPower_At_200(14) - (lExcessPower_At_200(14) - lExcessPower_At_200(15)) * lDragCorrFac
            End If
            If ClimbIndex = 7.5 Then lExcessPower = lExcessPower_At_200(15)
            If ClimbIndex > 7.5 And ClimbIndex < 8 Then
                lDragCorrFac = (ClimbIndex - 7.5) / 0.5
                lExcessPower = lExcessPower_At_200(15) - (lExcessPower_At_200(15) - lExcessPower_At_200(16)) * lDragCorrFac
            End If
            If ClimbIndex = 8 Then lExcessPower = lExcessPower_At_200(16)
            If ClimbIndex > 8 And ClimbIndex < 8.5 Then
                lDragCorrFac = (ClimbIndex - 8) / 0.5
                lExcessPower = lExcessPower_At_200(16) - (lExcessPower_At_200(16) - lExcessPower_At_200(17)) * lDragCorrFac
            End If
            If ClimbIndex = 8.5 Then lExcessPower = lExcessPower_At_200(17)
            If ClimbIndex > 8.5 And ClimbIndex < 9 Then
                lDragCorrFac = (ClimbIndex - 8.5) / 0.5
                lExcessPower = lExcessPower_At_200(17) - (lExcessPower_At_200(17) - lExcessPower_At_200(18)) * lDragCorrFac
            End If
            If ClimbIndex = 9 Then lExcessPower = lExcessPower_At_200(18)
            If ClimbIndex > 9 And ClimbIndex < 9.5 Then
                lDragCorrFac = (ClimbIndex - 9) / 0.5
                lExcessPower = lExcessPower_At_200(18) - (lExcessPower_At_200(18) - lExcessPower_At_200(19)) * lDragCorrFac
            End If
            If ClimbIndex = 9.5 Then lExcessPower = lExcessPower_At_200(19)
            If ClimbIndex > 9.5 And ClimbIndex < 10 Then
                lDragCorrFac = (ClimbIndex - 9.5) / 0.5
                lExcessPower = lExcessPower_At_200(19) - (lExcessPower_At_200(19) - lExcessPower_At_200(20)) * lDragCorrFac
            End If
            If ClimbIndex = 10 Then lExcessPower = lExcessPower_At_200(20)
            If ClimbIndex > 10 And ClimbIndex < 10.5 Then
                lDragCorrFac = (ClimbIndex - 10) / 0.5
                lExcessPower = lExcessPower_At_200(20) - (lExcessPower_At_200(20) - lExcessPower_At_200(21)) * lDragCorrFac
            End If
            If ClimbIndex = 10.5 Then lExcessPower = lExcessPower_At_200(21)
            If ClimbIndex > 10.5 And ClimbIndex < 11 Then
                lDragCorrFac = (ClimbIndex - 10.5) / 0.5
                lExcessPower = lExcessPower_At_200(21) - (lExcessPower_At_200(21) - lExcessPower_At_200(22)) * lDragCorrFac
            End If
            If ClimbIndex = 11 Then lExcessPower = lExcessPower_At_200(22)
            If ClimbIndex > 11 And ClimbIndex < 11.5 Then
                lDragCorrFac = (ClimbIndex - 11) / 0.5
                lExcessPower = lExcessPower_At_200(22) - (lExcessPower_At_200(22) - lExcessPower_At_200(23)) * lDragCorrFac
            End If
            If ClimbIndex = 11.5 Then lExcessPower = lExcessPower_At_200(23)
            If ClimbIndex > 11.5 And ClimbIndex < 12 Then
                lDragCorrFac = (ClimbIndex - 11.5) / 0.5
                lExcessPower = lExcessPower_At_200(23) - (lExcessPower_At_200(23) - lExcessPower_At_200(24)) * lDragCorrFac
            End If
            If ClimbIndex = 12 Then lExcessPower = lExcessPower_At_200(24)
            If ClimbIndex > 12 And ClimbIndex < 12.5 Then
                lDragCorrFac = (ClimbIndex - 12) / 0.5
                lExcessPower = lExcessPower_At_200(24) - (lExcessPower_At_200(24) - lExcessPower_At_200(25)) * lDragCorrFac
            End If
            If ClimbIndex = 12.5 Then lExcessPower = lExcessPower_At_200(25)
            If ClimbIndex > 12.5 And ClimbIndex < 13 Then
                lDragCorrFac = (ClimbIndex - 12.5) / 0.5
                lExcessPower = lExcessPower_At_200(25) - (lExcessPower_At_200(25) - lExcessPower_At_200(26)) * lDragCorrFac
            End If
            If ClimbIndex = 13 Then lExcessPower = lExcessPower_At_200(26)
            If ClimbIndex > 13 And ClimbIndex < 13.5 Then
                lDragCorrFac = (ClimbIndex - 13) / 0.5
                lExcessPower = lExcessPower_At_200(26) - (lExcessPower_At_200(26) - lExcessPower_At_200(27)) * lDragCorrFac
            End If
            If ClimbIndex = 13.5 Then lExcessPower = lExcessPower_At_200(27)
            If ClimbIndex > 13.5 And ClimbIndex < 14 Then
                lDragCorrFac = (ClimbIndex - 13.5) / 0.5
                lExcessPower = lExcessPower_At_200(27) - (lExcessPower_At_200(27) - lExcessPower_At_200(28)) * lDragCorrFac
            End If
            If ClimbIndex = 14 Then lExcessPower = lExcessPower_At_200(28)
            If ClimbIndex > 14 And ClimbIndex < 14.5 Then
                lDragCorrFac = (ClimbIndex - 14) / 0.5
                lExcessPower = lExcessPower_At_200(28) - (lExcessPower_At_200(28) - lExcessPower_At_200(29)) * lDragCorrFac
            End If
            If ClimbIndex = 14.5 Then lExcessPower = lExcessPower_At_200(29)
            If ClimbIndex > 14.5 And ClimbIndex < 15 Then
                lDragCorrFac = (ClimbIndex - 14.5) / 0.5
                lExcessPower = lExcessPower_At_200(29) - (lExcessPower_At_200(29) - lExcessPower_At_200(30)) * lDragCorrFac
            End If
            ' ClimbIndex 15 reads slot 30, 8, the highest value any check in the function returns
            ' before ISA scaling.
            If ClimbIndex = 15 Then lExcessPower = lExcessPower_At_200(30)
        ElseIf DragIndex > 200 And DragIndex < 300 Then
            ' The band from 200 to 300 is 100 wide, so the divisor is 100, not 50; DragIndex 260
            ' gives 0.6. If the spacing of drag levels changes, the divisor must change with it,
            ' or the fraction will run past 1 or stop short of it.
            lInterpolationFraction = (DragIndex - 200) / 100
            ' ClimbIndex 0 returns the drag 200 slot 0, 0, without a drag blend.
            If ClimbIndex = 0 Then lExcessPower = lExcessPower_At_200(0)
            If ClimbIndex > 0 And ClimbIndex < 0.5 Then lExcessPower = Interpolate(0, 0.5, ClimbIndex, lExcessPower_At_200(0), lExcessPower_At_300(0), lExcessPower_At_200(1), lExcessPower_At_300(1), lInterpolationFraction)
            ' ClimbIndex 0.5 with DragIndex 250 (fraction 0.5) gives 0.5 + (0.63 - 0.5) * 0.5 =
            ' 0.565.
            If ClimbIndex = 0.5 Then lExcessPower = lExcessPower_At_200(1) + (lExcessPower_At_300(1) - lExcessPower_At_200(1)) * lInterpolationFraction
            If ClimbIndex > 0.5 And ClimbIndex < 1 Then lExcessPower = Interpolate(0.5, 0.5, ClimbIndex, lExcessPower_At_200(1), lExcessPower_At_300(1), lExcessPower_At_200(2), lExcessPower_At_300(2), lInterpolationFraction)
            ' ClimbIndex 1 with DragIndex 220 (fraction 0.2) gives 1 + (1.25 - 1) * 0.2 = 1.05.
            If ClimbIndex = 1 Then lExcessPower = lExcessPower_At_200(2) + (lExcessPower_At_300(2) - lExcessPower_At_200(2)) * lInterpolationFraction
            If ClimbIndex > 1 And ClimbIndex < 1.5 Then lExcessPower = Interpolate(1, 0.5, ClimbIndex, lExcessPower_At_200(2), lExcessPower_At_300(2), lExcessPower_At_200(3), lExcessPower_At_300(3), lInterpolationFraction)
            ' ClimbIndex 1.5 with DragIndex 280 (fraction 0.8) gives 1.48 + (1.88 - 1.48) * 0.8 =
            ' 1.8.
            If ClimbIndex = 1.5 Then lExcessPower = lExcessPower_At_200(3) + (lExcessPower_At_300(3) - lExcessPower_At_200(3)) * lInterpolationFraction
            If ClimbIndex > 1.5 And ClimbIndex < 2 Then lExcessPower = Interpolate(1.5, 0.5, ClimbIndex, lExcessPower_At_200(3), lExcessPower_At_300(3), lExcessPower_At_200(4), lExcessPower_At_300(4), lInterpolationFraction)
            ' ClimbIndex 2 with DragIndex 260 gives 1.95 + (2.5 - 1.95) * 0.6 = 2.28.
            If ClimbIndex = 2 Then lExcessPower = lExcessPower_At_200(4) + (lExcessPower_At_300(4) - lExcessPower_At_200(4)) * lInterpolationFraction
            If ClimbIndex > 2 And ClimbIndex < 2.5 Then lExcessPower = Interpolate(2, 0.5, ClimbIndex, lExcessPower_At_200(4), lExcessPower_At_300(4), lExcessPower_At_200(5), lExcessPower_At_300(5), lInterpolationFraction)
            ' ClimbIndex 2.5 with DragIndex 250 (fraction 0.5) gives 2.45 + (3.13 - 2.45) * 0.5 =
            ' 2.79.
            If ClimbIndex = 2.5 Then lExcessPower = lExcessPower_At_200(5) + (lExcessPower_At_300(5) - lExcessPower_At_200(5)) * lInterpolationFraction
            If ClimbIndex > 2.5 And ClimbIndex < 3 Then lExcessPower = Interpolate(2.5, 0.5, ClimbIndex, lExcessPower_At_200(5), lExcessPower_At_300(5), lExcessPower_At_200(6), lExcessPower_At_300(6), lInterpolationFraction)
            ' ClimbIndex 3 with DragIndex 230 (fraction 0.3) gives 2.95 + (3.75 - 2.95) * 0.3 =
            ' 3.19.
            If ClimbIndex = 3 Then lExcessPower = lExcessPower_At_200(6) + (lExcessPower_At_300(6) - lExcessPower_At_200(6)) * lInterpolationFraction
            If ClimbIndex > 3 And ClimbIndex < 3.5 Then lExcessPower = Interpolate(3, 0.5, ClimbIndex, lExcessPower_At_200(6), lExcessPower_At_300(6), lExcessPower_At_200(7), lExcessPower_At_300(7), lInterpolationFraction)
            ' ClimbIndex 3.5 with DragIndex 250 (fraction 0.5) gives 3.43 + (4.4 - 3.43) * 0.5 =
            ' 3.915.
            If ClimbIndex = 3.5 Then lExcessPower = lExcessPower_At_200(7) + (lExcessPower_At_300(7) - lExcessPower_At_200(7)) * lInterpolationFraction
            If ClimbIndex > 3.5 And ClimbIndex < 4 Then lExcessPower = Interpolate(3.5, 0.5, ClimbIndex, lExcessPower_At_200(7), lExcessPower_At_300(7), lExcessPower_At_200(8), lExcessPower_At_300(8), lInterpolationFraction)
            ' ClimbIndex 4 with DragIndex 240 (fraction 0.4) gives 3.9 + (5.05 - 3.9) * 0.4 =
            ' 4.36.
            If ClimbIndex = 4 Then lExcessPower = lExcessPower_At_200(8) + (lExcessPower_At_300(8) - lExcessPower_At_200(8)) * lInterpolationFraction
            If ClimbIndex > 4 And ClimbIndex < 4.5 Then lExcessPower = Interpolate(4, 0.5, ClimbIndex, lExcessPower_At_200(8), lExcessPower_At_300(8), lExcessPower_At_200(9), lExcessPower_At_300(9), lInterpolationFraction)
            ' ClimbIndex 4.5 with DragIndex 250 (fraction 0.5) gives 4.48 + (6 - 4.48) * 0.5 =
            ' 5.24.
            If ClimbIndex = 4.5 Then lExcessPower = lExcessPower_At_200(9) + (lExcessPower_At_300(9) - lExcessPower_At_200(9)) * lInterpolationFraction
            If ClimbIndex > 4.5 And ClimbIndex < 5 Then lExcessPower = Interpolate(4.5, 0.5, ClimbIndex, lExcessPower_At_200(9), lExcessPower_At_300(9), lExcessPower_At_200(10), lExcessPower_At_300(10), lInterpolationFraction)
            ' ClimbIndex 5 with DragIndex 210 (fraction 0.1) gives 5.25 + (7.1 - 5.25) * 0.1 =
            ' 5.435.
            If ClimbIndex = 5 Then lExcessPower = lExcessPower_At_200(10) + (lExcessPower_At_300(10) - lExcessPower_At_200(10)) * lInterpolationFraction
            If ClimbIndex > 5 And ClimbIndex < 5.5 Then lExcessPower = Interpolate(5, 0.5, ClimbIndex, lExcessPower_At_200(10), lExcessPower_At_300(10), lExcessPower_At_200(11), lExcessPower_At_300(11), lInterpolationFraction)
            ' ClimbIndex 5.5 with DragIndex 250 gives 6.2 + (7.1 - 6.2) * 0.5 = 6.65. This is the
            ' last grid point in this band where drag 300 is the higher level.
            If ClimbIndex = 5.5 Then lExcessPower = lExcessPower_At_200(11) + (lExcessPower_At_300(11) - lExcessPower_At_200(11)) * lInterpolationFraction
            If ClimbIndex > 5.5 And ClimbIndex < 6 Then lExcessPower = Interpolate(5.5, 0.5, ClimbIndex, lExcessPower_At_200(11), lExcessPower_At_300(11), lExcessPower_At_200(12), lExcessPower_At_300(12), lInterpolationFraction)
            ' ClimbIndex 6 with DragIndex 220 (fraction 0.2) gives 8 + (7.1 - 8) * 0.2 = 7.82.
            ' From slot 12 onward both tables are on their plateaus, 8 and 7.1.
            If ClimbIndex = 6 Then lExcessPower = lExcessPower_At_200(12) + (lExcessPower_At_300(12) - lExcessPower_At_200(12)) * lInterpolationFraction
            If ClimbIndex > 6 And ClimbIndex < 6.5 Then lExcessPower = Interpolate(6, 0.5, ClimbIndex, lExcessPower_At_200(12), lExcessPower_At_300(12), lExcessPower_At_200(13), lExcessPower_At_300(13), lInterpolationFraction)
            If ClimbIndex = 6.5 Then lExcessPower = lExcessPower_At_200(13) + (lExcessPower_At_300(13) - lExcessPower_At_200(13)) * lInterpolationFraction
            If ClimbIndex > 6.5 And ClimbIndex < 7 Then lExcessPower = Interpolate(6.5, 0.5, ClimbIndex, lExcessPower_At_200(13), lExcessPower_At_300(13), lExcessPower_At_200(14), lExcessPower_At_300(14), lInterpolationFraction)
            If ClimbIndex = 7 Then lExcessPower = lExcessPower_At_200(14) + (lExcessPower_At_300(14) - lExcessPower_At_200(14)) * lInterpolationFraction
            If ClimbIndex > 7 And ClimbIndex < 7.5 Then lExcessPower = Interpolate(7, 0.5, ClimbIndex, lExcessPower_At_200(14), lExcessPower_At_300(14), lExcessPower_At_200(15), lExcessPower_At_300(15), lInterpolationFraction)
            If ClimbIndex = 7.5 Then lExcessPower = lExcessPower_At_200(15) + (lExcessPower_At_300(15) - lExcessPower_At_200(15)) * lInterpolationFraction
            If ClimbIndex > 7.5 And ClimbIndex < 8 Then lExcessPower = Interpolate(7.5, 0.5, ClimbIndex, lExcessPower_At_200(15), lExcessPower_At_300(15), lExcessPower_At_200(16), lExcessPower_At_300(16), lInterpolationFraction)
            ' At ClimbIndex 8 the lower drag level holds the higher value. DragIndex 250 gives 8 +
            ' (7.1 - 8) * 0.5 = 7.55.
            If ClimbIndex = 8 Then lExcessPower = lExcessPower_At_200(16) + (lExcessPower_At_300(16) - lExcessPower_At_200(16)) * lInterpolationFraction
            If ClimbIndex > 8 And ClimbIndex < 8.5 Then lExcessPower = Interpolate(8, 0.5, ClimbIndex, lExcessPower_At_200(16), lExcessPower_At_300(16), lExcessPower_At_200(17), lExcessPower_At_300(17), lInterpolationFraction)
            If ClimbIndex = 8.5 Then lExcessPower = lExcessPower_At_200(17) + (lExcessPower_At_300(17) - lExcessPower_At_200(17)) * lInterpolationFraction
            If ClimbIndex > 8.5 And ClimbIndex < 9 Then lExcessPower = Interpolate(8.5, 0.5, ClimbIndex, lExcessPower_At_200(17), lExcessPower_At_300(17), lExcessPower_At_200(18), lExcessPower_At_300(18), lInterpolationFraction)
            If ClimbIndex = 9 Then lExcessPower = lExcessPower_At_200(18) + (lExcessPower_At_300(18) - lExcessPower_At_200(18)) * lInterpolationFraction
            If ClimbIndex > 9 And ClimbIndex < 9.5 Then lExcessPower = Interpolate(9, 0.5, ClimbIndex, lExcessPower_At_200(18), lExcessPower_At_300(18), lExcessPower_At_200(19), lExcessPower_At_300(19), lInterpolationFraction)
            If ClimbIndex = 9.5 Then lExcessPower = lExcessPower_At_200(19) + (lExcessPower_At_300(19) - lExcessPower_At_200(19)) * lInterpolationFraction
            If ClimbIndex > 9.5 And ClimbIndex < 10 Then lExcessPower = Interpolate(9.5, 0.5, ClimbIndex, lExcessPower_At_200(19), lExcessPower_At_300(19), lExcessPower_At_200(20), lExcessPower_At_300(20), lInterpolationFraction)
            If ClimbIndex = 10 Then lExcessPower = lExcessPower_At_200(20) + (lExcessPower_At_300(20) - lExcessPower_At_200(20)) * lInterpolationFraction
            If ClimbIndex > 10 And ClimbIndex < 10.5 Then lExcessPower = Interpolate(10, 0.5, ClimbIndex, lExcessPower_At_200(20), lExcessPower_At_300(20), lExcessPower_At_200(21), lExcessPower_At_300(21), lInterpolationFraction)
            If ClimbIndex = 10.5 Then lExcessPower = lExcessPower_At_200(21) + (lExcessPower_At_300(21) - lExcessPower_At_200(21)) * lInterpolationFraction
            If ClimbIndex > 10.5 And ClimbIndex < 11 Then lExcessPower = Interpolate(10.5, 0.5, ClimbIndex, lExcessPower_At_200(21), lExcessPower_At_300(21), lExcessPower_At_200(22), lExcessPower_At_300(22), lInterpolationFraction)
            If ClimbIndex = 11 Then lExcessPower = lExcessPower_At_200(22) + (lExcessPower_At_300(22) - lExcessPower_At_200(22)) * lInterpolationFraction
            If ClimbIndex > 11 And ClimbIndex < 11.5 Then lExcessPower = Interpolate(11, 0.5, ClimbIndex, lExcessPower_At_200(22), lExcessPower_At_300(22), lExcessPower_At_200(23), lExcessPower_At_300(23), lInterpolationFraction)
            If ClimbIndex = 11.5 Then lExcessPower = lExcessPower_At_200(23) + (lExcessPower_At_300(23) - lExcessPower_At_200(23)) * lInterpolationFraction
            If ClimbIndex > 11.5 And ClimbIndex < 12 Then lExcessPower = Interpolate(11.5, 0.5, ClimbIndex, lExcessPower_At_200(23), lExcessPower_At_300(23), lExcessPower_At_200(24), lExcessPower_At_300(24), lInterpolationFraction)
            If ClimbIndex = 12 Then lExcessPower = lExcessPower_At_200(24) + (lExcessPower_At_300(24) - lExcessPower_At_200(24)) * lInterpolationFraction
            If ClimbIndex > 12 And ClimbIndex < 12.5 Then lExcessPower = Interpolate(12, 0.5, ClimbIndex, lExcessPower_At_200(24), lExcessPower_At_300(24), lExcessPower_At_200(25), lExcessPower_At_300(25), lInterpolationFraction)
            If ClimbIndex = 12.5 Then lExcessPower = lExcessPower_At_200(25) + (lExcessPower_At_300(25) - lExcessPower_At_200(25)) * lInterpolationFraction
            If ClimbIndex > 12.5 And ClimbIndex < 13 Then lExcessPower = Interpolate(12.5, 0.5, ClimbIndex, lExcessPower_At_200(25), lExcessPower_At_300(25), lExcessPower_At_200(26), lExcessPower_At_300(26), lInterpolationFraction)
            ' ClimbIndex 13 with DragIndex 280 (fraction 0.8) gives 8 + (7.1 - 8) * 0.8 = 7.28.
            If ClimbIndex = 13 Then lExcessPower = lExcessPower_At_200(26) + (lExcessPower_At_300(26) - lExcessPower_At_200(26)) * lInterpolationFraction
        ElseIf DragIndex = 300 Then
            ' ClimbIndex 0 reads slot 0, 0.
            If ClimbIndex = 0 Then lExcessPower = lExcessPower_At_300(0)
            If ClimbIndex > 0 And ClimbIndex < 0.5 Then
                lDragCorrFac = (ClimbIndex - 0) / 0.5
                ' For ClimbIndex 0.2 the weight is 0.4: 0 - (0 - 0.63) * 0.4 = 0.252.
                lExcessPower = lExcessPower_At_300(0) - (lExcessPower_At_300(0) - lExcessPower_At_300(1)) * lDragCorrFac
            End If
            ' ClimbIndex 0.5 reads 0.63 from slot 1.
            If ClimbIndex = 0.5 Then lExcessPower = lExcessPower_At_300(1)
            If ClimbIndex > 0.5 And ClimbIndex < 1 Then
                lDragCorrFac = (ClimbIndex - 0.5) / 0.5
                ' For ClimbIndex 0.75 the weight is 0.5: 0.63 - (0.63 - 1.25) * 0.5 = 0.94.
                lExcessPower = lExcessPower_At_300(1) - (lExcessPower_At_300(1) - lExcessPower_At_300(2)) * lDragCorrFac
            End If
            If ClimbIndex = 1 Then lExcessPower = lExcessPower_At_300(2)
            If ClimbIndex > 1 And ClimbIndex < 1.5 Then
                lDragCorrFac = (ClimbIndex - 1) / 0.5
                ' For ClimbIndex 1.1 the weight is 0.2: 1.25 - (1.25 - 1.88) * 0.2 = 1.376.
                lExcessPower = lExcessPower_At_300(2) - (lExcessPower_At_300(2) - lExcessPower_At_300(3)) * lDragCorrFac
            End If
            If ClimbIndex = 1.5 Then lExcessPower = lExcessPower_At_300(3)
            If ClimbIndex > 1.5 And ClimbIndex < 2 Then
                lDragCorrFac = (ClimbIndex - 1.5) / 0.5
                ' For ClimbIndex 1.8 the weight is 0.6: 1.88 - (1.88 - 2.5) * 0.6 = 2.252.
                lExcessPower = lExcessPower_At_300(3) - (lExcessPower_At_300(3) - lExcessPower_At_300(4)) * lDragCorrFac
            End If
            If ClimbIndex = 2 Then lExcessPower = lExcessPower_At_300(4)
            If ClimbIndex > 2 And ClimbIndex < 2.5 Then
                lDragCorrFac = (ClimbIndex - 2) / 0.5
                ' For ClimbIndex 2.4 the weight is 0.8: 2.5 - (2.5 - 3.13) * 0.8 = 3.004.
                lExcessPower = lExcessPower_At_300(4) - (lExcessPower_At_300(4) - lExcessPower_At_300(5)) * lDragCorrFac
            End If
            If ClimbIndex = 2.5 Then lExcessPower = lExcessPower_At_300(5)
            If ClimbIndex > 2.5 And ClimbIndex < 3 Then
                lDragCorrFac = (ClimbIndex - 2.5) / 0.5
                ' For ClimbIndex 2.75 the weight is 0.5: 3.13 - (3.13 - 3.75) * 0.5 = 3.44.
                lExcessPower = lExcessPower_At_300(5) - (lExcessPower_At_300(5) - lExcessPower_At_300(6)) * lDragCorrFac
            End If
            If ClimbIndex = 3 Then lExcessPower = lExcessPower_At_300(6)
            If ClimbIndex > 3 And ClimbIndex < 3.5 Then
                lDragCorrFac = (ClimbIndex - 3) / 0.5
                ' For ClimbIndex 3.25 the weight is 0.5: 3.75 - (3.75 - 4.4) * 0.5 = 4.075.
                lExcessPower = lExcessPower_At_300(6) - (lExcessPower_At_300(6) - lExcessPower_At_300(7)) * lDragCorrFac
            End If
            If ClimbIndex = 3.5 Then lExcessPower = lExcessPower_At_300(7)
            If ClimbIndex > 3.5 And ClimbIndex < 4 Then
                lDragCorrFac = (ClimbIndex - 3.5) / 0.5
                ' For ClimbIndex 3.6 the weight is 0.2: 4.4 - (4.4 - 5.05) * 0.2 = 4.53.
                lExcessPower = lExcessPower_At_300(7) - (lExcessPower_At_300(7) - lExcessPower_At_300(8)) * lDragCorrFac
            End If
            If ClimbIndex = 4 Then lExcessPower = lExcessPower_At_300(8)
            If ClimbIndex > 4 And ClimbIndex < 4.5 Then
                lDragCorrFac = (ClimbIndex - 4) / 0.5
                ' For ClimbIndex 4.25 the weight is 0.5: 5.05 - (5.05 - 6) * 0.5 = 5.525.
                lExcessPower = lExcessPower_At_300(8) - (lExcessPower_At_300(8) - lExcessPower_At_300(9)) * lDragCorrFac
            End If
            If ClimbIndex = 4.5 Then lExcessPower = lExcessPower_At_300(9)
            If ClimbIndex > 4.5 And ClimbIndex < 5 Then
                lDragCorrFac = (ClimbIndex - 4.5) / 0.5
                ' For ClimbIndex 4.6 the weight is 0.2: 6 - (6 - 7.1) * 0.2 = 6.22.
                lExcessPower = lExcessPower_At_300(9) - (lExcessPower_At_300(9) - lExcessPower_At_300(10)) * lDragCorrFac
            End If
            ' From ClimbIndex 5 this table holds 7.1 through slot 30.
            If ClimbIndex = 5 Then lExcessPower = lExcessPower_At_300(10)
            If ClimbIndex > 5 And ClimbIndex < 5.5 Then
                lDragCorrFac = (ClimbIndex - 5) / 0.5
                ' Slots 10 and 11 both hold 7.1, so this and every later range check in the branch
                ' gives 7.1.
                lExcessPower = lExcessPower_At_300(10) - (lExcessPower_At_300(10) - lExcessPower_At_300(11)) * lDragCorrFac
            End If
            If ClimbIndex = 5.5 Then lExcessPower = lExcessPower_At_300(11)
            If ClimbIndex > 5.5 And ClimbIndex < 6 Then
                lDragCorrFac = (ClimbIndex - 5.5) / 0.5
                lExcessPower = lExcessPower_At_300(11) - (lExcessPower_At_300(11) - lExcessPower_At_300(12)) * lDragCorrFac
            End If
            If ClimbIndex = 6 Then lExcessPower = lExcessPower_At_300(12)
            If ClimbIndex > 6 And ClimbIndex < 6.5 Then
                lDragCorrFac = (ClimbIndex - 6) / 0.5
                lExcessPower = lExcessPower_At_300(12) - (lExcessPower_At_300(12) - lExcessPower_At_300(13)) * lDragCorrFac
            End If
            If ClimbIndex = 6.5 Then lExcessPower = lExcessPower_At_300(13)
            If ClimbIndex > 6.5 And ClimbIndex < 7 Then
                lDragCorrFac = (ClimbIndex - 6.5) / 0.5
                lExcessPower = lExcessPower_At_300(13) - (lExcessPower_At_300(13) - lExcessPower_At_300(14)) * lDragCorrFac
            End If
            If ClimbIndex = 7 Then lExcessPower = lExcessPower_At_300(14)
            If ClimbIndex > 7 And ClimbIndex < 7.5 Then
                lDragCorrFac = (ClimbIndex - 7) / 0.5
                lExcessPower = lExcessPower_At_300(14) - (lExcessPower_At_300(14) - lExcessPower_At_300(15)) * lDragCorrFac
            End If
            If ClimbIndex = 7.5 Then lExcessPower = lExcessPower_At_300(15)
            If ClimbIndex > 7.5 And ClimbIndex < 8 Then
                lDragCorrFac = (ClimbIndex - 7.5) / 0.5
                lExcessPower = lExcessPower_At_300(15) - (lExcessPower_At_300(15) - lExcessPower_At_300(16)) * lDragCorrFac
            End If
            If ClimbIndex = 8 Then lExcessPower = lExcessPower_At_300(16)
            If ClimbIndex > 8 And ClimbIndex < 8.5 Then
                lDragCorrFac = (ClimbIndex - 8) / 0.5
                lExcessPower = lExcessPower_At_300(16) - (lExcessPower_At_300(16) - lExcessPower_At_300(17)) * lDragCorrFac
            End If
            If ClimbIndex = 8.5 Then lExcessPower = lExcessPower_At_300(17)
            If ClimbIndex > 8.5 And ClimbIndex < 9 Then
                lDragCorrFac = (ClimbIndex - 8.5) / 0.5
                lExcessPower = lExcessPower_At_300(17) - (lExcessPower_At_300(17) - lExcessPower_At_300(18)) * lDragCorrFac
            End If
            If ClimbIndex = 9 Then lExcessPower = lExcessPower_At_300(18)
            If ClimbIndex > 9 And ClimbIndex < 9.5 Then
                lDragCorrFac = (ClimbIndex - 9) / 0.5
                lExcessPower = lExcessPower_At_300(18) - (lExcessPower_At_300(18) - lExcessPower_At_300(19)) * lDragCorrFac
            End If
            If ClimbIndex = 9.5 Then lExcessPower = lExcessPower_At_300(19)
            If ClimbIndex > 9.5 And ClimbIndex < 10 Then
                lDragCorrFac = (ClimbIndex - 9.5) / 0.5
                lExcessPower = lExcessPower_At_300(19) - (lExcessPower_At_300(19) - lExcessPower_At_300(20)) * lDragCorrFac
            End If
            If ClimbIndex = 10 Then lExcessPower = lExcessPower_At_300(20)
            If ClimbIndex > 10 And ClimbIndex < 10.5 Then
                lDragCorrFac = (ClimbIndex - 10) / 0.5
                lExcessPower = lExcessPower_At_300(20) - (lExcessPower_At_300(20) - lExcessPower_At_300(21)) * lDragCorrFac
            End If
            If ClimbIndex = 10.5 Then lExcessPower = lExcessPower_At_300(21)
            If ClimbIndex > 10.5 And ClimbIndex < 11 Then
                lDragCorrFac = (ClimbIndex - 10.5) / 0.5
                lExcessPower = lExcessPower_At_300(21) - (lExcessPower_At_300(21) - lExcessPower_At_300(22)) * lDragCorrFac
            End If
            If ClimbIndex = 11 Then lExcessPower = lExcessPower_At_300(22)
            If ClimbIndex > 11 And ClimbIndex < 11.5 Then
                lDragCorrFac = (ClimbIndex - 11) / 0.5
                lExcessPower = lExcessPower_At_300(22) - (lExcessPower_At_300(22) - lExcessPower_At_300(23)) * lDragCorrFac
            End If
            If ClimbIndex = 11.5 Then lExcessPower = lExcessPower_At_300(23)
            If ClimbIndex > 11.5 And ClimbIndex < 12 Then
                lDragCorrFac = (ClimbIndex - 11.5) / 0.5
                lExcessPower = lExcessPower_At_300(23) - (lExcessPower_At_300(23) - lExcessPower_At_300(24)) * lDragCorrFac
            End If
            If ClimbIndex = 12 Then lExcessPower = lExcessPower_At_300(24)
            If ClimbIndex > 12 And ClimbIndex < 12.5 Then
                lDragCorrFac = (ClimbIndex - 12) / 0.5
                lExcessPower = lExcessPower_At_300(24) - (lExcessPower_At_300(24) - lExcessPower_At_300(25)) * lDragCorrFac
            End If
            If ClimbIndex = 12.5 Then lExcessPower = lExcessPower_At_300(25)
            If ClimbIndex > 12.5 And ClimbIndex < 13 Then
                lDragCorrFac = (ClimbIndex - 12.5) / 0.5
                lExcessPower = lExcessPower_At_300(25) - (lExcessPower_At_300(25) - lExcessPower_At_300(26)) * lDragCorrFac
            End If
            If ClimbIndex = 13 Then lExcessPower = lExcessPower_At_300(26)
            If ClimbIndex > 13 And ClimbIndex < 13.5 Then
                lDragCorrFac = (ClimbIndex - 13) / 0.5
                lExcessPower = lExcessPower_At_300(26) - (lExcessPower_At_300(26) - lExcessPower_At_300(27)) * lDragCorrFac
            End If
            If ClimbIndex = 13.5 Then lExcessPower = lExcessPower_At_300(27)
            If ClimbIndex > 13.5 And ClimbIndex < 14 Then
                lDragCorrFac = (ClimbIndex - 13.5) / 0.5
                lExcessPower = lExcessPower_At_300(27) - (lExcessPower_At_300(27) - lExcessPower_At_300(28)) * lDragCorrFac
            End If
            If ClimbIndex = 14 Then lExcessPower = lExcessPower_At_300(28)
            If ClimbIndex > 14 And ClimbIndex < 14.5 Then
                lDragCorrFac = (ClimbIndex - 14) / 0.5
                lExcessPower = lExcessPower_At_300(28) - (lExcessPower_At_300(28) - lExcessPower_At_300(29)) * lDragCorrFac
            End If
            If ClimbIndex = 14.5 Then lExcessPower = lExcessPower_At_300(29)
            If ClimbIndex > 14.5 And ClimbIndex < 15 Then
                lDragCorrFac = (ClimbIndex - 14.5) / 0.5
                lExcessPower = lExcessPower_At_300(29) - (lExcessPower_At_300(29) - lExcessPower_At_300(30)) * lDragCorrFac
            End If
            ' ClimbIndex 15 reads slot 30, 7.1; a larger ClimbIndex at DragIndex 300 leaves the
            ' result at 0.
            If ClimbIndex = 15 Then lExcessPower = lExcessPower_At_300(30)
        ElseIf DragIndex > 300 And DragIndex < 400 Then
            ' This band is also 100 wide, so DragIndex 350 gives (350 - 300) / 100 = 0.5.
            lInterpolationFraction = (DragIndex - 300) / 100
            ' ClimbIndex 0 returns the drag 300 slot 0, 0, without a drag blend.
            If ClimbIndex = 0 Then lExcessPower = lExcessPower_At_300(0)
            If ClimbIndex > 0 And ClimbIndex < 0.5 Then lExcessPower = Interpolate(0, 0.5, ClimbIndex, lExcessPower_At_300(0), lExcessPower_At_400(0), lExcessPower_At_300(1), lExcessPower_At_400(1), lInterpolationFraction)
            ' ClimbIndex 0.5 with DragIndex 350 (fraction 0.5) gives 0.63 + (0.75 - 0.63) * 0.5 =
            ' 0.69.
            If ClimbIndex = 0.5 Then lExcessPower = lExcessPower_At_300(1) + (lExcessPower_At_400(1) - lExcessPower_At_300(1)) * lInterpolationFraction
            If ClimbIndex > 0.5 And ClimbIndex < 1 Then lExcessPower = Interpolate(0.5, 0.5, ClimbIndex, lExcessPower_At_300(1), lExcessPower_At_400(1), lExcessPower_At_300(2), lExcessPower_At_400(2), lInterpolationFraction)
            ' ClimbIndex 1 with DragIndex 320 (fraction 0.2) gives 1.25 + (1.5 - 1.25) * 0.2 =
            ' 1.3.
            If ClimbIndex = 1 Then lExcessPower = lExcessPower_At_300(2) + (lExcessPower_At_400(2) - lExcessPower_At_300(2)) * lInterpolationFraction
            If ClimbIndex > 1 And ClimbIndex < 1.5 Then lExcessPower = Interpolate(1, 0.5, ClimbIndex, lExcessPower_At_300(2), lExcessPower_At_400(2), lExcessPower_At_300(3), lExcessPower_At_400(3), lInterpolationFraction)
            ' ClimbIndex 1.5 with DragIndex 380 (fraction 0.8) gives 1.88 + (2.25 - 1.88) * 0.8 =
            ' 2.176.
            If ClimbIndex = 1.5 Then lExcessPower = lExcessPower_At_300(3) + (lExcessPower_At_400(3) - lExcessPower_At_300(3)) * lInterpolationFraction
            If ClimbIndex > 1.5 And ClimbIndex < 2 Then lExcessPower = Interpolate(1.5, 0.5, ClimbIndex, lExcessPower_At_300(3), lExcessPower_At_400(3), lExcessPower_At_300(4), lExcessPower_At_400(4), lInterpolationFraction)
            ' ClimbIndex 2 with DragIndex 350 (fraction 0.5) gives 2.5 + (3 - 2.5) * 0.5 = 2.75.
            If ClimbIndex = 2 Then lExcessPower = lExcessPower_At_300(4) + (lExcessPower_At_400(4) - lExcessPower_At_300(4)) * lInterpolationFraction
            If ClimbIndex > 2 And ClimbIndex < 2.5 Then lExcessPower = Interpolate(2, 0.5, ClimbIndex, lExcessPower_At_300(4), lExcessPower_At_400(4), lExcessPower_At_300(5), lExcessPower_At_400(5), lInterpolationFraction)
            ' ClimbIndex 2.5 with DragIndex 340 (fraction 0.4) gives 3.13 + (3.78 - 3.13) * 0.4 =
            ' 3.39.
            If ClimbIndex = 2.5 Then lExcessPower = lExcessPower_At_300(5) + (lExcessPower_At_400(5) - lExcessPower_At_300(5)) * lInterpolationFraction
            If ClimbIndex > 2.5 And ClimbIndex < 3 Then lExcessPower = Interpolate(2.5, 0.5, ClimbIndex, lExcessPower_At_300(5), lExcessPower_At_400(5), lExcessPower_At_300(6), lExcessPower_At_400(6), lInterpolationFraction)
            ' ClimbIndex 3 with DragIndex 350 (fraction 0.5) gives 3.75 + (4.55 - 3.75) * 0.5 =
            ' 4.15.
            If ClimbIndex = 3 Then lExcessPower = lExcessPower_At_300(6) + (lExcessPower_At_400(6) - lExcessPower_At_300(6)) * lInterpolationFraction
            If ClimbIndex > 3 And ClimbIndex < 3.5 Then lExcessPower = Interpolate(3, 0.5, ClimbIndex, lExcessPower_At_300(6), lExcessPower_At_400(6), lExcessPower_At_300(7), lExcessPower_At_400(7), lInterpolationFraction)
            ' ClimbIndex 3.5 with DragIndex 340 (fraction 0.4) gives 4.4 + (5.55 - 4.4) * 0.4 =
            ' 4.86.
            If ClimbIndex = 3.5 Then lExcessPower = lExcessPower_At_300(7) + (lExcessPower_At_400(7) - lExcessPower_At_300(7)) * lInterpolationFraction
            If ClimbIndex > 3.5 And ClimbIndex < 4 Then lExcessPower = Interpolate(3.5, 0.5, ClimbIndex, lExcessPower_At_300(7), lExcessPower_At_400(7), lExcessPower_At_300(8), lExcessPower_At_400(8), lInterpolationFraction)
            ' ClimbIndex 4 with DragIndex 320 (fraction 0.2) gives 5.05 + (7.1 - 5.05) * 0.2 =
            ' 5.46, since the drag 400 table is already on its plateau here and the drag 300 table
            ' is not.
            If ClimbIndex = 4 Then lExcessPower = lExcessPower_At_300(8) + (lExcessPower_At_400(8) - lExcessPower_At_300(8)) * lInterpolationFraction
            If ClimbIndex > 4 And ClimbIndex < 4.5 Then lExcessPower = Interpolate(4, 0.5, ClimbIndex, lExcessPower_At_300(8), lExcessPower_At_400(8), lExcessPower_At_300(9), lExcessPower_At_400(9), lInterpolationFraction)
            ' ClimbIndex 4.5 with DragIndex 350 gives 6 + (7.1 - 6) * 0.5 = 6.55.
            If ClimbIndex = 4.5 Then lExcessPower = lExcessPower_At_300(9) + (lExcessPower_At_400(9) - lExcessPower_At_300(9)) * lInterpolationFraction
            If ClimbIndex > 4.5 And ClimbIndex < 5 Then lExcessPower = Interpolate(4.5, 0.5, ClimbIndex, lExcessPower_At_300(9), lExcessPower_At_400(9), lExcessPower_At_300(10), lExcessPower_At_400(10), lInterpolationFraction)
            ' From slot 10 (ClimbIndex 5) both tables hold 7.1, so every DragIndex in this band
            ' gives 7.1.
            If ClimbIndex = 5 Then lExcessPower = lExcessPower_At_300(10) + (lExcessPower_At_400(10) - lExcessPower_At_300(10)) * lInterpolationFraction
            ' Between ClimbIndex 5 and 5.5 all four corner values are 7.1, and so are the corners
            ' of every call above this one in the band.
            If ClimbIndex > 5 And ClimbIndex < 5.5 Then lExcessPower = Interpolate(5, 0.5, ClimbIndex, lExcessPower_At_300(10), lExcessPower_At_400(10), lExcessPower_At_300(11), lExcessPower_At_400(11), lInterpolationFraction)
            If ClimbIndex = 5.5 Then lExcessPower = lExcessPower_At_300(11) + (lExcessPower_At_400(11) - lExcessPower_At_300(11)) * lInterpolationFraction
            If ClimbIndex > 5.5 And ClimbIndex < 6 Then lExcessPower = Interpolate(5.5, 0.5, ClimbIndex, lExcessPower_At_300(11), lExcessPower_At_400(11), lExcessPower_At_300(12), lExcessPower_At_400(12), lInterpolationFraction)
            If ClimbIndex = 6 Then lExcessPower = lExcessPower_At_300(12) + (lExcessPower_At_400(12) - lExcessPower_At_300(12)) * lInterpolationFraction
            If ClimbIndex > 6 And ClimbIndex < 6.5 Then lExcessPower = Interpolate(6, 0.5, ClimbIndex, lExcessPower_At_300(12), lExcessPower_At_400(12), lExcessPower_At_300(13), lExcessPower_At_400(13), lInterpolationFraction)
            If ClimbIndex = 6.5 Then lExcessPower = lExcessPower_At_300(13) + (lExcessPower_At_400(13) - lExcessPower_At_300(13)) * lInterpolationFraction
            If ClimbIndex > 6.5 And ClimbIndex < 7 Then lExcessPower = Interpolate(6.5, 0.5, ClimbIndex, lExcessPower_At_300(13), lExcessPower_At_400(13), lExcessPower_At_300(14), lExcessPower_At_400(14), lInterpolationFraction)
            If ClimbIndex = 7 Then lExcessPower = lExcessPower_At_300(14) + (lExcessPower_At_400(14) - lExcessPower_At_300(14)) * lInterpolationFraction
            If ClimbIndex > 7 And ClimbIndex < 7.5 Then lExcessPower = Interpolate(7, 0.5, ClimbIndex, lExcessPower_At_300(14), lExcessPower_At_400(14), lExcessPower_At_300(15), lExcessPower_At_400(15), lInterpolationFraction)
            If ClimbIndex = 7.5 Then lExcessPower = lExcessPower_At_300(15) + (lExcessPower_At_400(15) - lExcessPower_At_300(15)) * lInterpolationFraction
            If ClimbIndex > 7.5 And ClimbIndex < 8 Then lExcessPower = Interpolate(7.5, 0.5, ClimbIndex, lExcessPower_At_300(15), lExcessPower_At_400(15), lExcessPower_At_300(16), lExcessPower_At_400(16), lInterpolationFraction)
            If ClimbIndex = 8 Then lExcessPower = lExcessPower_At_300(16) + (lExcessPower_At_400(16) - lExcessPower_At_300(16)) * lInterpolationFraction
            If ClimbIndex > 8 And ClimbIndex < 8.5 Then lExcessPower = Interpolate(8, 0.5, ClimbIndex, lExcessPower_At_300(16), lExcessPower_At_400(16), lExcessPower_At_300(17), lExcessPower_At_400(17), lInterpolationFraction)
            If ClimbIndex = 8.5 Then lExcessPower = lExcessPower_At_300(17) + (lExcessPower_At_400(17) - lExcessPower_At_300(17)) * lInterpolationFraction
            If ClimbIndex > 8.5 And ClimbIndex < 9 Then lExcessPower = Interpolate(8.5, 0.5, ClimbIndex, lExcessPower_At_300(17), lExcessPower_At_400(17), lExcessPower_At_300(18), lExcessPower_At_400(18), lInterpolationFraction)
            If ClimbIndex = 9 Then lExcessPower = lExcessPower_At_300(18) + (lExcessPower_At_400(18) - lExcessPower_At_300(18)) * lInterpolationFraction
            If ClimbIndex > 9 And ClimbIndex < 9.5 Then lExcessPower = Interpolate(9, 0.5, ClimbIndex, lExcessPower_At_300(18), lExcessPower_At_400(18), lExcessPower_At_300(19), lExcessPower_At_400(19), lInterpolationFraction)
            If ClimbIndex = 9.5 Then lExcessPower = lExcessPower_At_300(19) + (lExcessPower_At_400(19) - lExcessPower_At_300(19)) * lInterpolationFraction
            If ClimbIndex > 9.5 And ClimbIndex < 10 Then lExcessPower = Interpolate(9.5, 0.5, ClimbIndex, lExcessPower_At_300(19), lExcessPower_At_400(19), lExcessPower_At_300(20), lExcessPower_At_400(20), lInterpolationFraction)
            If ClimbIndex = 10 Then lExcessPower = lExcessPower_At_300(20) + (lExcessPower_At_400(20) - lExcessPower_At_300(20)) * lInterpolationFraction
            If ClimbIndex > 10 And ClimbIndex < 10.5 Then lExcessPower = Interpolate(10, 0.5, ClimbIndex, lExcessPower_At_300(20), lExcessPower_At_400(20), lExcessPower_At_300(21), lExcessPower_At_400(21), lInterpolationFraction)
            If ClimbIndex = 10.5 Then lExcessPower = lExcessPower_At_300(21) + (lExcessPower_At_400(21) - lExcessPower_At_300(21)) * lInterpolationFraction
            If ClimbIndex > 10.5 And ClimbIndex < 11 Then lExcessPower = Interpolate(10.5, 0.5, ClimbIndex, lExcessPower_At_300(21), lExcessPower_At_400(21), lExcessPower_At_300(22), lExcessPower_At_400(22), lInterpolationFraction)
            If ClimbIndex = 11 Then lExcessPower = lExcessPower_At_300(22) + (lExcessPower_At_400(22) - lExcessPower_At_300(22)) * lInterpolationFraction
            If ClimbIndex > 11 And ClimbIndex < 11.5 Then lExcessPower = Interpolate(11, 0.5, ClimbIndex, lExcessPower_At_300(22), lExcessPower_At_400(22), lExcessPower_At_300(23), lExcessPower_At_400(23), lInterpolationFraction)
            If ClimbIndex = 11.5 Then lExcessPower = lExcessPower_At_300(23) + (lExcessPower_At_400(23) - lExcessPower_At_300(23)) * lInterpolationFraction
            If ClimbIndex > 11.5 And ClimbIndex < 12 Then lExcessPower = Interpolate(11.5, 0.5, ClimbIndex, lExcessPower_At_300(23), lExcessPower_At_400(23), lExcessPower_At_300(24), lExcessPower_At_400(24), lInterpolationFraction)
            If ClimbIndex = 12 Then lExcessPower = lExcessPower_At_300(24) + (lExcessPower_At_400(24) - lExcessPower_At_300(24)) * lInterpolationFraction
            If ClimbIndex > 12 And ClimbIndex < 12.5 Then lExcessPower = Interpolate(12, 0.5, ClimbIndex, lExcessPower_At_300(24), lExcessPower_At_400(24), lExcessPower_At_300(25), lExcessPower_At_400(25), lInterpolationFraction)
            If ClimbIndex = 12.5 Then lExcessPower = lExcessPower_At_300(25) + (lExcessPower_At_400(25) - lExcessPower_At_300(25)) * lInterpolationFraction
            If ClimbIndex > 12.5 And ClimbIndex < 13 Then lExcessPower = Interpolate(12.5, 0.5, ClimbIndex, lExcessPower_At_300(25), lExcessPower_At_400(25), lExcessPower_At_300(26), lExcessPower_At_400(26), lInterpolationFraction)
            ' ClimbIndex 13 gives 7.1 for any DragIndex in this band, because both slot 26 values
            ' are 7.1.
            If ClimbIndex = 13 Then lExcessPower = lExcessPower_At_300(26) + (lExcessPower_At_400(26) - lExcessPower_At_300(26)) * lInterpolationFraction
        ElseIf DragIndex = 400 Then
            ' ClimbIndex 0 reads slot 0, 0.
            If ClimbIndex = 0 Then lExcessPower = lExcessPower_At_400(0)
            If ClimbIndex > 0 And ClimbIndex < 0.5 Then
                lDragCorrFac = (ClimbIndex - 0) / 0.5
                ' For ClimbIndex 0.4 the weight is 0.8: 0 - (0 - 0.75) * 0.8 = 0.6.
                lExcessPower = lExcessPower_At_400(0) - (lExcessPower_At_400(0) - lExcessPower_At_400(1)) * lDragCorrFac
            End If
            If ClimbIndex = 0.5 Then lExcessPower = lExcessPower_At_400(1)
            If ClimbIndex > 0.5 And ClimbIndex < 1 Then
                lDragCorrFac = (ClimbIndex - 0.5) / 0.5
                ' For ClimbIndex 0.75 the weight is 0.5: 0.75 - (0.75 - 1.5) * 0.5 = 1.125.
                lExcessPower = lExcessPower_At_400(1) - (lExcessPower_At_400(1) - lExcessPower_At_400(2)) * lDragCorrFac
            End If
            If ClimbIndex = 1 Then lExcessPower = lExcessPower_At_400(2)
            If ClimbIndex > 1 And ClimbIndex < 1.5 Then
                lDragCorrFac = (ClimbIndex - 1) / 0.5
                ' For ClimbIndex 1.1 the weight is 0.2: 1.5 - (1.5 - 2.25) * 0.2 = 1.65.
                lExcessPower = lExcessPower_At_400(2) - (lExcessPower_At_400(2) - lExcessPower_At_400(3)) * lDragCorrFac
            End If
            If ClimbIndex = 1.5 Then lExcessPower = lExcessPower_At_400(3)
            If ClimbIndex > 1.5 And ClimbIndex < 2 Then
                lDragCorrFac = (ClimbIndex - 1.5) / 0.5
                ' For ClimbIndex 1.75 the weight is 0.5: 2.25 - (2.25 - 3) * 0.5 = 2.625.
                lExcessPower = lExcessPower_At_400(3) - (lExcessPower_At_400(3) - lExcessPower_At_400(4)) * lDragCorrFac
            End If
            If ClimbIndex = 2 Then lExcessPower = lExcessPower_At_400(4)
            If ClimbIndex > 2 And ClimbIndex < 2.5 Then
                lDragCorrFac = (ClimbIndex - 2) / 0.5
                ' For ClimbIndex 2.2 the weight is 0.4: 3 - (3 - 3.78) * 0.4 = 3.312.
                lExcessPower = lExcessPower_At_400(4) - (lExcessPower_At_400(4) - lExcessPower_At_400(5)) * lDragCorrFac
            End If
            If ClimbIndex = 2.5 Then lExcessPower = lExcessPower_At_400(5)
            If ClimbIndex > 2.5 And ClimbIndex < 3 Then
                lDragCorrFac = (ClimbIndex - 2.5) / 0.5
                ' For ClimbIndex 2.9 the weight is 0.8: 3.78 - (3.78 - 4.55) * 0.8 = 4.396.
                lExcessPower = lExcessPower_At_400(5) - (lExcessPower_At_400(5) - lExcessPower_At_400(6)) * lDragCorrFac
            End If
            If ClimbIndex = 3 Then lExcessPower = lExcessPower_At_400(6)
            If ClimbIndex > 3 And ClimbIndex < 3.5 Then
                lDragCorrFac = (ClimbIndex - 3) / 0.5
                ' For ClimbIndex 3.25 the weight is 0.5: 4.55 - (4.55 - 5.55) * 0.5 = 5.05.
                lExcessPower = lExcessPower_At_400(6) - (lExcessPower_At_400(6) - lExcessPower_At_400(7)) * lDragCorrFac
            End If
            If ClimbIndex = 3.5 Then lExcessPower = lExcessPower_At_400(7)
            If ClimbIndex > 3.5 And ClimbIndex < 4 Then
                lDragCorrFac = (ClimbIndex - 3.5) / 0.5
                ' For ClimbIndex 3.7 the weight is 0.4: 5.55 - (5.55 - 7.1) * 0.4 = 6.17.
                lExcessPower = lExcessPower_At_400(7) - (lExcessPower_At_400(7) - lExcessPower_At_400(8)) * lDragCorrFac
            End If
            ' From ClimbIndex 4 this table holds 7.1 through slot 30.
            If ClimbIndex = 4 Then lExcessPower = lExcessPower_At_400(8)
            If ClimbIndex > 4 And ClimbIndex < 4.5 Then
                lDragCorrFac = (ClimbIndex - 4) / 0.5
                ' Slots 8 and 9 both hold 7.1, so this and every later range check in the branch
                ' gives 7.1.
                lExcessPower = lExcessPower_At_400(8) - (lExcessPower_At_400(8) - lExcessPower_At_400(9)) * lDragCorrFac
            End If
            If ClimbIndex = 4.5 Then lExcessPower = lExcessPower_At_400(9)
            If ClimbIndex > 4.5 And ClimbIndex < 5 Then
                lDragCorrFac = (ClimbIndex - 4.5) / 0.5
                lExcessPower = lExcessPower_At_400(9) - (lExcessPower_At_400(9) - lExcessPower_At_400(10)) * lDragCorrFac
            End If
            If ClimbIndex = 5 Then lExcessPower = lExcessPower_At_400(10)
            If ClimbIndex > 5 And ClimbIndex < 5.5 Then
                lDragCorrFac = (ClimbIndex - 5) / 0.5
                lExcessPower = lExcessPower_At_400(10) - (lExcessPower_At_400(10) - lExcessPower_At_400(11)) * lDragCorrFac
            End If
            If ClimbIndex = 5.5 Then lExcessPower = lExcessPower_At_400(11)
            If ClimbIndex > 5.5 And ClimbIndex < 6 Then
                lDragCorrFac = (ClimbIndex - 5.5) / 0.5
                lExcessPower = lExcessPower_At_400(11) - (lExcessPower_At_400(11) - lExcessPower_At_400(12)) * lDragCorrFac
            End If
            If ClimbIndex = 6 Then lExcessPower = lExcessPower_At_400(12)
            If ClimbIndex > 6 And ClimbIndex < 6.5 Then
                lDragCorrFac = (ClimbIndex - 6) / 0.5
                lExcessPower = lExcessPower_At_400(12) - (lExcessPower_At_400(12) - lExcessPower_At_400(13)) * lDragCorrFac
            End If
            If ClimbIndex = 6.5 Then lExcessPower = lExcessPower_At_400(13)
            If ClimbIndex > 6.5 And ClimbIndex < 7 Then
                lDragCorrFac = (ClimbIndex - 6.5) / 0.5
                lExcessPower = lExcessPower_At_400(13) - (lExcessPower_At_400(13) - lExcessPower_At_400(14)) * lDragCorrFac
            End If
            If ClimbIndex = 7 Then lExcessPower = lExcessPower_At_400(14)
            If ClimbIndex > 7 And ClimbIndex < 7.5 Then
                lDragCorrFac = (ClimbIndex - 7) / 0.5
                lExcessPower = lExcessPower_At_400(14) - (lExcessPower_At_400(14) - lExcessPower_At_400(15)) * lDragCorrFac
            End If
            If ClimbIndex = 7.5 Then lExcessPower = lExcessPower_At_400(15)
            If ClimbIndex > 7.5 And ClimbIndex < 8 Then
                lDragCorrFac = (ClimbIndex - 7.5) / 0.5
                lExcessPower = lExcessPower_At_400(15) - (lExcessPower_At_400(15) - lExcessPower_At_400(16)) * lDragCorrFac
            End If
            If ClimbIndex = 8 Then lExcessPower = lExcessPower_At_400(16)
            If ClimbIndex > 8 And ClimbIndex < 8.5 Then
                lDragCorrFac = (ClimbIndex - 8) / 0.5
                lExcessPower = lExcessPower_At_400(16) - (lExcessPower_At_400(16) - lExcessPower_At_400(17)) * lDragCorrFac
            End If
            If ClimbIndex = 8.5 Then lExcessPower = lExcessPower_At_400(17)
            If ClimbIndex > 8.5 And ClimbIndex < 9 Then
                lDragCorrFac = (ClimbIndex - 8.5) / 0.5
                lExcessPower = lExcessPower_At_400(17) - (lExcessPower_At_400(17) - lExcessPower_At_400(18)) * lDragCorrFac
            End If
            If ClimbIndex = 9 Then lExcessPower = lExcessPower_At_400(18)
            If ClimbIndex > 9 And ClimbIndex < 9.5 Then
                lDragCorrFac = (ClimbIndex - 9) / 0.5
                lExcessPower = lExcessPower_At_400(18) - (lExcessPower_At_400(18) - lExcessPower_At_400(19)) * lDragCorrFac
            End If
            If ClimbIndex = 9.5 Then lExcessPower = lExcessPower_At_400(19)
            If ClimbIndex > 9.5 And ClimbIndex < 10 Then
                lDragCorrFac = (ClimbIndex - 9.5) / 0.5
                lExcessPower = lExcessPower_At_400(19) - (lExcessPower_At_400(19) - lExcessPower_At_400(20)) * lDragCorrFac
            End If
            If ClimbIndex = 10 Then lExcessPower = lExcessPower_At_400(20)
            If ClimbIndex > 10 And ClimbIndex < 10.5 Then
                lDragCorrFac = (ClimbIndex - 10) / 0.5
                lExcessPower = lExcessPower_At_400(20) - (lExcessPower_At_400(20) - lExcessPower_At_400(21)) * lDragCorrFac
            End If
            If ClimbIndex = 10.5 Then lExcessPower = lExcessPower_At_400(21)
            If ClimbIndex > 10.5 And ClimbIndex < 11 Then
                lDragCorrFac = (ClimbIndex - 10.5) / 0.5
                lExcessPower = lExcessPower_At_400(21) - (lExcessPower_At_400(21) - lExcessPower_At_400(22)) * lDragCorrFac
            End If
            If ClimbIndex = 11 Then lExcessPower = lExcessPower_At_400(22)
            If ClimbIndex > 11 And ClimbIndex < 11.5 Then
                lDragCorrFac = (ClimbIndex - 11) / 0.5
                lExcessPower = lExcessPower_At_400(22) - (lExcessPower_At_400(22) - lExcessPower_At_400(23)) * lDragCorrFac
            End If
            If ClimbIndex = 11.5 Then lExcessPower = lExcessPower_At_400(23)
            If ClimbIndex > 11.5 And ClimbIndex < 12 Then
                lDragCorrFac = (ClimbIndex - 11.5) / 0.5
                lExcessPower = lExcessPower_At_400(23) - (lExcessPower_At_400(23) - lExcessPower_At_400(24)) * lDragCorrFac
            End If
            If ClimbIndex = 12 Then lExcessPower = lExcessPower_At_400(24)
            If ClimbIndex > 12 And ClimbIndex < 12.5 Then
                lDragCorrFac = (ClimbIndex - 12) / 0.5
                lExcessPower = lExcessPower_At_400(24) - (lExcessPower_At_400(24) - lExcessPower_At_400(25)) * lDragCorrFac
            End If
            If ClimbIndex = 12.5 Then lExcessPower = lExcessPower_At_400(25)
            If ClimbIndex > 12.5 And ClimbIndex < 13 Then
                lDragCorrFac = (ClimbIndex - 12.5) / 0.5
                lExcessPower = lExcessPower_At_400(25) - (lExcessPower_At_400(25) - lExcessPower_At_400(26)) * lDragCorrFac
            End If
            If ClimbIndex = 13 Then lExcessPower = lExcessPower_At_400(26)
            If ClimbIndex > 13 And ClimbIndex < 13.5 Then
                lDragCorrFac = (ClimbIndex - 13) / 0.5
                lExcessPower = lExcessPower_At_400(26) - (lExcessPower_At_400(26) - lExcessPower_At_400(27)) * lDragCorrFac
            End If
            If ClimbIndex = 13.5 Then lExcessPower = lExcessPower_At_400(27)
            If ClimbIndex > 13.5 And ClimbIndex < 14 Then
                lDragCorrFac = (ClimbIndex - 13.5) / 0.5
                lExcessPower = lExcessPower_At_400(27) - (lExcessPower_At_400(27) - lExcessPower_At_400(28)) * lDragCorrFac
            End If
            If ClimbIndex = 14 Then lExcessPower = lExcessPower_At_400(28)
            If ClimbIndex > 14 And ClimbIndex < 14.5 Then
                lDragCorrFac = (ClimbIndex - 14) / 0.5
                lExcessPower = lExcessPower_At_400(28) - (lExcessPower_At_400(28) - lExcessPower_At_400(29)) * lDragCorrFac
            End If
            If ClimbIndex = 14.5 Then lExcessPower = lExcessPower_At_400(29)
            If ClimbIndex > 14.5 And ClimbIndex < 15 Then
                lDragCorrFac = (ClimbIndex - 14.5) / 0.5
                lExcessPower = lExcessPower_At_400(29) - (lExcessPower_At_400(29) - lExcessPower_At_400(30)) * lDragCorrFac
            End If
            ' This is the last check of the whole chain. ClimbIndex 15 at DragIndex 400 gives 7.1,
            ' and the ISA adjustment below then scales whatever value was set here or elsewhere.
            If ClimbIndex = 15 Then lExcessPower = lExcessPower_At_400(30)
        End If

        ' Apply Deviation From ISA
        If ISA_Dev < 0 Then
            ' ISA_Dev is negative here, so adding its share lowers the value by 0.5 percent per
            ' unit. A value of 4.0 with ISA_Dev -10 gives 4.0 + 0.04 * (-5) = 3.8.
            lExcessPower = lExcessPower + lExcessPower / 100 * (0.5 * ISA_Dev)
        ElseIf ISA_Dev > 0 Then
            ' Raises the value by 2.5 percent per unit, five times the cold rate. A value of 4.0
            ' with ISA_Dev 10 gives 4.0 + 0.04 * 25 = 5.0, and ISA_Dev 40 doubles it. ISA_Dev 0
            ' skips both adjustments. The scaling is proportional, so a 0 from unmatched input
            ' stays 0 either way.
            lExcessPower = lExcessPower + lExcessPower / 100 * (2.5 * ISA_Dev)
        End If
        ' The result is the table value after any ISA scaling; no clamping or rounding is applied.
        ABClimbTime = lExcessPower
        ' Exit Function returns the value just assigned to the function name.
        Exit Function

    End Function

End Class
