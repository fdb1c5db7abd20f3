Partial Public Class fclsLines
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Inserts the current map position (fclsMain.CurFeet) into the flight line chosen by
    ''' fclsMain.intLine. The slot is chosen by whichever chbAdd_P boxes are ticked. Each line has
    ''' five slots. An insert moves the points from the chosen slot onward one slot later, so the
    ''' point in the line's last slot is overwritten and lost. Both tblCampLine and tblMissionLine
    ''' get the same shift, so one index names the same point in each table.
    ''' </summary>
    Private Sub Insert()

        ' If intLine is outside 1 to 4, no case matches and neither table changes, but the
        ' cartridge refresh and OK below still run. The same happens when no box is ticked.
        Select Case fclsMain.intLine
            Case 1
                ' The boxes are tested with separate Ifs, not ElseIf. Each ticked box does its own
                ' shift and insert, in P2, P3, P4, P5 order, and each works on the result of the
                ' one before. Example with A to E in slots 1 to 5 and new point N: P2 alone gives
                ' N, A, B, C, D, while P2 and P3 together give N, N, A, B, C.
                If chbAdd_P2.CheckState = CheckState.Checked Then
                    ' The shift runs from the last slot downward: slot 5 takes slot 4 before slot
                    ' 4 takes slot 3, and so on. Copying upward would overwrite each source before
                    ' it is read and fill every later slot with the same point.
                    fclsMain.tblCampLine(5).FalconX = fclsMain.tblCampLine(4).FalconX
                    ' A point moves as three separate field copies. X, Y and Z of one index must
                    ' all be copied before the next step overwrites that source index. Otherwise
                    ' the target slot would mix fields from two different points.
                    fclsMain.tblCampLine(5).FalconY = fclsMain.tblCampLine(4).FalconY
                    fclsMain.tblCampLine(5).FalconZ = fclsMain.tblCampLine(4).FalconZ
                    ' At each step the mission table gets the same move as the campaign table.
                    ' Leaving out either half would make the two tables hold different points at
                    ' the same index.
                    fclsMain.tblMissionLine(5).FalconX = fclsMain.tblMissionLine(4).FalconX
                    ' The mission copy reads tblMissionLine(4), not tblCampLine(4). Any difference
                    ' the two tables already hold at an index therefore travels with the point
                    ' instead of being levelled out.
                    fclsMain.tblMissionLine(5).FalconY = fclsMain.tblMissionLine(4).FalconY
                    fclsMain.tblMissionLine(5).FalconZ = fclsMain.tblMissionLine(4).FalconZ

                    ' Slot 4 can take slot 3 only now, because its old point was saved into slot 5
                    ' in the step above. Tracing A to E in slots 1 to 5: after this step slot 5
                    ' holds D and slot 4 holds C, while slot 3 still holds C as well.
                    fclsMain.tblCampLine(4).FalconX = fclsMain.tblCampLine(3).FalconX
                    fclsMain.tblCampLine(4).FalconY = fclsMain.tblCampLine(3).FalconY
                    fclsMain.tblCampLine(4).FalconZ = fclsMain.tblCampLine(3).FalconZ
                    fclsMain.tblMissionLine(4).FalconX = fclsMain.tblMissionLine(3).FalconX
                    fclsMain.tblMissionLine(4).FalconY = fclsMain.tblMissionLine(3).FalconY
                    fclsMain.tblMissionLine(4).FalconZ = fclsMain.tblMissionLine(3).FalconZ

                    ' Slot 3 takes slot 2. Continuing the trace, the line now reads A, B, B, C, D,
                    ' and the duplicate B at slots 2 and 3 is resolved by the next step.
                    fclsMain.tblCampLine(3).FalconX = fclsMain.tblCampLine(2).FalconX
                    fclsMain.tblCampLine(3).FalconY = fclsMain.tblCampLine(2).FalconY
                    fclsMain.tblCampLine(3).FalconZ = fclsMain.tblCampLine(2).FalconZ
                    fclsMain.tblMissionLine(3).FalconX = fclsMain.tblMissionLine(2).FalconX
                    fclsMain.tblMissionLine(3).FalconY = fclsMain.tblMissionLine(2).FalconY
                    fclsMain.tblMissionLine(3).FalconZ = fclsMain.tblMissionLine(2).FalconZ

                    ' This is the last shift step. Slot 2 takes A, so A sits in both slot 1 and
                    ' slot 2 until the position is written. The old E from slot 5 is already gone
                    ' at this point.
                    fclsMain.tblCampLine(2).FalconX = fclsMain.tblCampLine(1).FalconX
                    fclsMain.tblCampLine(2).FalconY = fclsMain.tblCampLine(1).FalconY
                    fclsMain.tblCampLine(2).FalconZ = fclsMain.tblCampLine(1).FalconZ
                    fclsMain.tblMissionLine(2).FalconX = fclsMain.tblMissionLine(1).FalconX
                    fclsMain.tblMissionLine(2).FalconY = fclsMain.tblMissionLine(1).FalconY
                    fclsMain.tblMissionLine(2).FalconZ = fclsMain.tblMissionLine(1).FalconZ

                    ' Slot 1 may only be overwritten after slot 2 has taken the old slot 1.
                    fclsMain.tblCampLine(1).FalconX = fclsMain.CurFeet.X
                    ' CurFeet is read again in every block, and Insert does not change it. Every
                    ' box ticked in one call therefore inserts the same map position.
                    fclsMain.tblCampLine(1).FalconY = fclsMain.CurFeet.Y
                    ' CurFeet supplies only X and Y, so the inserted point gets a Z of 0 instead
                    ' of the altitude of a neighbouring point.
                    fclsMain.tblCampLine(1).FalconZ = 0
                    ' Both tables get the same X and Y here, whatever they held at this index
                    ' before. After the insert the two tables agree on the new point even where
                    ' they differed on the point that was shifted out of this slot.
                    fclsMain.tblMissionLine(1).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblMissionLine(1).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblMissionLine(1).FalconZ = 0
                End If
                ' P3 keeps slot 1 and inserts at slot 2. The shift therefore stops at slot 3, the
                ' first slot that receives a moved point.
                If chbAdd_P3.CheckState = CheckState.Checked Then
                    ' When P2 was also ticked, this block works on the already shifted line.
                    ' Tracing from N, A, B, C, D: slot 5 takes C, slot 4 takes B, slot 3 takes A,
                    ' and slot 2 receives N again. The result is N, N, A, B, C, and D is dropped
                    ' in this block.
                    fclsMain.tblCampLine(5).FalconX = fclsMain.tblCampLine(4).FalconX
                    fclsMain.tblCampLine(5).FalconY = fclsMain.tblCampLine(4).FalconY
                    fclsMain.tblCampLine(5).FalconZ = fclsMain.tblCampLine(4).FalconZ
                    fclsMain.tblMissionLine(5).FalconX = fclsMain.tblMissionLine(4).FalconX
                    fclsMain.tblMissionLine(5).FalconY = fclsMain.tblMissionLine(4).FalconY
                    fclsMain.tblMissionLine(5).FalconZ = fclsMain.tblMissionLine(4).FalconZ

                    ' Slot 4 takes slot 3 only after slot 5 has saved slot 4. This is the same
                    ' downward order as the P2 block, one step shorter.
                    fclsMain.tblCampLine(4).FalconX = fclsMain.tblCampLine(3).FalconX
                    fclsMain.tblCampLine(4).FalconY = fclsMain.tblCampLine(3).FalconY
                    fclsMain.tblCampLine(4).FalconZ = fclsMain.tblCampLine(3).FalconZ
                    fclsMain.tblMissionLine(4).FalconX = fclsMain.tblMissionLine(3).FalconX
                    fclsMain.tblMissionLine(4).FalconY = fclsMain.tblMissionLine(3).FalconY
                    fclsMain.tblMissionLine(4).FalconZ = fclsMain.tblMissionLine(3).FalconZ

                    ' This is the last shift step of P3. Slot 3 takes slot 2's point, which frees
                    ' slot 2 for the new position. Slot 1 is neither read nor written in this
                    ' block.
                    fclsMain.tblCampLine(3).FalconX = fclsMain.tblCampLine(2).FalconX
                    fclsMain.tblCampLine(3).FalconY = fclsMain.tblCampLine(2).FalconY
                    fclsMain.tblCampLine(3).FalconZ = fclsMain.tblCampLine(2).FalconZ
                    fclsMain.tblMissionLine(3).FalconX = fclsMain.tblMissionLine(2).FalconX
                    fclsMain.tblMissionLine(3).FalconY = fclsMain.tblMissionLine(2).FalconY
                    fclsMain.tblMissionLine(3).FalconZ = fclsMain.tblMissionLine(2).FalconZ

                    ' Box P3 writes the position into slot 2. With A to E in the line and only P3
                    ' ticked, the line becomes A, N, B, C, D.
                    fclsMain.tblCampLine(2).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblCampLine(2).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblCampLine(2).FalconZ = 0
                    fclsMain.tblMissionLine(2).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblMissionLine(2).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblMissionLine(2).FalconZ = 0
                End If
                ' P4 keeps slots 1 and 2. Only slots 3 and 4 move later before slot 3 takes the
                ' position.
                If chbAdd_P4.CheckState = CheckState.Checked Then
                    ' P4 moves only slots 3 and 4 up. With A to E and only P4 ticked, the result
                    ' is A, B, N, C, D, and the old E in slot 5 is overwritten by D.
                    fclsMain.tblCampLine(5).FalconX = fclsMain.tblCampLine(4).FalconX
                    fclsMain.tblCampLine(5).FalconY = fclsMain.tblCampLine(4).FalconY
                    fclsMain.tblCampLine(5).FalconZ = fclsMain.tblCampLine(4).FalconZ
                    fclsMain.tblMissionLine(5).FalconX = fclsMain.tblMissionLine(4).FalconX
                    fclsMain.tblMissionLine(5).FalconY = fclsMain.tblMissionLine(4).FalconY
                    fclsMain.tblMissionLine(5).FalconZ = fclsMain.tblMissionLine(4).FalconZ

                    fclsMain.tblCampLine(4).FalconX = fclsMain.tblCampLine(3).FalconX
                    fclsMain.tblCampLine(4).FalconY = fclsMain.tblCampLine(3).FalconY
                    fclsMain.tblCampLine(4).FalconZ = fclsMain.tblCampLine(3).FalconZ
                    fclsMain.tblMissionLine(4).FalconX = fclsMain.tblMissionLine(3).FalconX
                    fclsMain.tblMissionLine(4).FalconY = fclsMain.tblMissionLine(3).FalconY
                    fclsMain.tblMissionLine(4).FalconZ = fclsMain.tblMissionLine(3).FalconZ

                    ' Slot 3 takes the position. Slots 1 and 2 are left as they were, including
                    ' any points that P2 or P3 wrote there earlier in the same call.
                    fclsMain.tblCampLine(3).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblCampLine(3).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblCampLine(3).FalconZ = 0
                    fclsMain.tblMissionLine(3).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblMissionLine(3).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblMissionLine(3).FalconZ = 0
                End If
                ' P5 needs only one shift step: slot 4 moves to slot 5 and the position goes into
                ' slot 4. With A to E alone, the line becomes A, B, C, N, D and E is lost. Slots 1
                ' to 3 are not touched.
                If chbAdd_P5.CheckState = CheckState.Checked Then
                    fclsMain.tblCampLine(5).FalconX = fclsMain.tblCampLine(4).FalconX
                    fclsMain.tblCampLine(5).FalconY = fclsMain.tblCampLine(4).FalconY
                    fclsMain.tblCampLine(5).FalconZ = fclsMain.tblCampLine(4).FalconZ
                    fclsMain.tblMissionLine(5).FalconX = fclsMain.tblMissionLine(4).FalconX
                    fclsMain.tblMissionLine(5).FalconY = fclsMain.tblMissionLine(4).FalconY
                    fclsMain.tblMissionLine(5).FalconZ = fclsMain.tblMissionLine(4).FalconZ

                    ' Slot 4 is written only after its old point has been copied into slot 5
                    ' above. Swapping these two steps would put the new position into both slots
                    ' and lose D.
                    fclsMain.tblCampLine(4).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblCampLine(4).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblCampLine(4).FalconZ = 0
                    fclsMain.tblMissionLine(4).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblMissionLine(4).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblMissionLine(4).FalconZ = 0
                End If
            Case 2
                If chbAdd_P2.CheckState = CheckState.Checked Then
                    fclsMain.tblCampLine(13).FalconX = fclsMain.tblCampLine(12).FalconX
                    fclsMain.tblCampLine(13).FalconY = fclsMain.tblCampLine(12).FalconY
                    fclsMain.tblCampLine(13).FalconZ = fclsMain.tblCampLine(12).FalconZ
                    fclsMain.tblMissionLine(13).FalconX = fclsMain.tblMissionLine(12).FalconX
                    fclsMain.tblMissionLine(13).FalconY = fclsMain.tblMissionLine(12).FalconY
                    fclsMain.tblMissionLine(13).FalconZ = fclsMain.tblMissionLine(12).FalconZ

                    fclsMain.tblCampLine(12).FalconX = fclsMain.tblCampLine(11).FalconX
                    fclsMain.tblCampLine(12).FalconY = fclsMain.tblCampLine(11).FalconY
                    fclsMain.tblCampLine(12).FalconZ = fclsMain.tblCampLine(11).FalconZ
                    fclsMain.tblMissionLine(12).FalconX = fclsMain.tblMissionLine(11).FalconX
                    fclsMain.tblMissionLine(12).FalconY = fclsMain.tblMissionLine(11).FalconY
                    fclsMain.tblMissionLine(12).FalconZ = fclsMain.tblMissionLine(11).FalconZ

                    ' Because of the gap, slot 11 takes its value from slot 7, not slot 10.
                    fclsMain.tblCampLine(11).FalconX = fclsMain.tblCampLine(7).FalconX
                    fclsMain.tblCampLine(11).FalconY = fclsMain.tblCampLine(7).FalconY
                    fclsMain.tblCampLine(11).FalconZ = fclsMain.tblCampLine(7).FalconZ
                    fclsMain.tblMissionLine(11).FalconX = fclsMain.tblMissionLine(7).FalconX
                    fclsMain.tblMissionLine(11).FalconY = fclsMain.tblMissionLine(7).FalconY
                    fclsMain.tblMissionLine(11).FalconZ = fclsMain.tblMissionLine(7).FalconZ

                    ' Index 7 takes index 6 only after index 11 has saved the old point from index
                    ' 7 in the step above.
                    fclsMain.tblCampLine(7).FalconX = fclsMain.tblCampLine(6).FalconX
                    fclsMain.tblCampLine(7).FalconY = fclsMain.tblCampLine(6).FalconY
                    fclsMain.tblCampLine(7).FalconZ = fclsMain.tblCampLine(6).FalconZ
                    fclsMain.tblMissionLine(7).FalconX = fclsMain.tblMissionLine(6).FalconX
                    fclsMain.tblMissionLine(7).FalconY = fclsMain.tblMissionLine(6).FalconY
                    fclsMain.tblMissionLine(7).FalconZ = fclsMain.tblMissionLine(6).FalconZ

                    ' Index 6 receives the position last, once the shifted chain has moved its old
                    ' point to index 7.
                    fclsMain.tblCampLine(6).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblCampLine(6).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblCampLine(6).FalconZ = 0
                    fclsMain.tblMissionLine(6).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblMissionLine(6).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblMissionLine(6).FalconZ = 0
                End If
                ' P3 keeps index 6 and inserts at index 7. The chain runs 12 to 13, then 11 to 12,
                ' then 7 to 11 across the gap. The point at index 7 therefore lands at index 11,
                ' the next slot of this line.
                If chbAdd_P3.CheckState = CheckState.Checked Then
                    fclsMain.tblCampLine(13).FalconX = fclsMain.tblCampLine(12).FalconX
                    fclsMain.tblCampLine(13).FalconY = fclsMain.tblCampLine(12).FalconY
                    fclsMain.tblCampLine(13).FalconZ = fclsMain.tblCampLine(12).FalconZ
                    fclsMain.tblMissionLine(13).FalconX = fclsMain.tblMissionLine(12).FalconX
                    fclsMain.tblMissionLine(13).FalconY = fclsMain.tblMissionLine(12).FalconY
                    fclsMain.tblMissionLine(13).FalconZ = fclsMain.tblMissionLine(12).FalconZ

                    fclsMain.tblCampLine(12).FalconX = fclsMain.tblCampLine(11).FalconX
                    fclsMain.tblCampLine(12).FalconY = fclsMain.tblCampLine(11).FalconY
                    fclsMain.tblCampLine(12).FalconZ = fclsMain.tblCampLine(11).FalconZ
                    fclsMain.tblMissionLine(12).FalconX = fclsMain.tblMissionLine(11).FalconX
                    fclsMain.tblMissionLine(12).FalconY = fclsMain.tblMissionLine(11).FalconY
                    fclsMain.tblMissionLine(12).FalconZ = fclsMain.tblMissionLine(11).FalconZ

                    ' After this step index 7 and index 11 hold the same point. The duplicate
                    ' lasts until index 7 is overwritten just below.
                    fclsMain.tblCampLine(11).FalconX = fclsMain.tblCampLine(7).FalconX
                    fclsMain.tblCampLine(11).FalconY = fclsMain.tblCampLine(7).FalconY
                    fclsMain.tblCampLine(11).FalconZ = fclsMain.tblCampLine(7).FalconZ
                    fclsMain.tblMissionLine(11).FalconX = fclsMain.tblMissionLine(7).FalconX
                    fclsMain.tblMissionLine(11).FalconY = fclsMain.tblMissionLine(7).FalconY
                    fclsMain.tblMissionLine(11).FalconZ = fclsMain.tblMissionLine(7).FalconZ

                    fclsMain.tblCampLine(7).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblCampLine(7).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblCampLine(7).FalconZ = 0
                    fclsMain.tblMissionLine(7).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblMissionLine(7).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblMissionLine(7).FalconZ = 0
                End If
                ' P4 keeps indices 6 and 7. It moves 12 to 13 and 11 to 12, then writes the
                ' position at index 11. Index 7 is not read in this block, because the slot being
                ' filled lies after the gap.
                If chbAdd_P4.CheckState = CheckState.Checked Then
                    fclsMain.tblCampLine(13).FalconX = fclsMain.tblCampLine(12).FalconX
                    fclsMain.tblCampLine(13).FalconY = fclsMain.tblCampLine(12).FalconY
                    fclsMain.tblCampLine(13).FalconZ = fclsMain.tblCampLine(12).FalconZ
                    fclsMain.tblMissionLine(13).FalconX = fclsMain.tblMissionLine(12).FalconX
                    fclsMain.tblMissionLine(13).FalconY = fclsMain.tblMissionLine(12).FalconY
                    fclsMain.tblMissionLine(13).FalconZ = fclsMain.tblMissionLine(12).FalconZ

                    fclsMain.tblCampLine(12).FalconX = fclsMain.tblCampLine(11).FalconX
                    fclsMain.tblCampLine(12).FalconY = fclsMain.tblCampLine(11).FalconY
                    fclsMain.tblCampLine(12).FalconZ = fclsMain.tblCampLine(11).FalconZ
                    fclsMain.tblMissionLine(12).FalconX = fclsMain.tblMissionLine(11).FalconX
                    fclsMain.tblMissionLine(12).FalconY = fclsMain.tblMissionLine(11).FalconY
                    fclsMain.tblMissionLine(12).FalconZ = fclsMain.tblMissionLine(11).FalconZ

                    fclsMain.tblCampLine(11).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblCampLine(11).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblCampLine(11).FalconZ = 0
                    fclsMain.tblMissionLine(11).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblMissionLine(11).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblMissionLine(11).FalconZ = 0
                End If
                If chbAdd_P5.CheckState = CheckState.Checked Then
                    fclsMain.tblCampLine(11).FalconX = fclsMain.tblCampLine(10).FalconX
                    fclsMain.tblCampLine(11).FalconY = fclsMain.tblCampLine(10).FalconY
                    fclsMain.tblCampLine(11).FalconZ = fclsMain.tblCampLine(10).FalconZ
                    fclsMain.tblMissionLine(11).FalconX = fclsMain.tblMissionLine(10).FalconX
                    fclsMain.tblMissionLine(11).FalconY = fclsMain.tblMissionLine(10).FalconY
                    fclsMain.tblMissionLine(11).FalconZ = fclsMain.tblMissionLine(10).FalconZ

                    fclsMain.tblCampLine(10).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblCampLine(10).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblCampLine(10).FalconZ = 0
                    fclsMain.tblMissionLine(10).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblMissionLine(10).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblMissionLine(10).FalconZ = 0
                End If
            Case 3
                ' P2 shifts four points, from 17 to 18 down to 14 to 15, before index 14 takes the
                ' position. With A to E at indices 14 to 18, the result is N, A, B, C, D.
                If chbAdd_P2.CheckState = CheckState.Checked Then
                    fclsMain.tblCampLine(18).FalconX = fclsMain.tblCampLine(17).FalconX
                    fclsMain.tblCampLine(18).FalconY = fclsMain.tblCampLine(17).FalconY
                    fclsMain.tblCampLine(18).FalconZ = fclsMain.tblCampLine(17).FalconZ
                    fclsMain.tblMissionLine(18).FalconX = fclsMain.tblMissionLine(17).FalconX
                    fclsMain.tblMissionLine(18).FalconY = fclsMain.tblMissionLine(17).FalconY
                    fclsMain.tblMissionLine(18).FalconZ = fclsMain.tblMissionLine(17).FalconZ

                    fclsMain.tblCampLine(17).FalconX = fclsMain.tblCampLine(16).FalconX
                    fclsMain.tblCampLine(17).FalconY = fclsMain.tblCampLine(16).FalconY
                    fclsMain.tblCampLine(17).FalconZ = fclsMain.tblCampLine(16).FalconZ
                    fclsMain.tblMissionLine(17).FalconX = fclsMain.tblMissionLine(16).FalconX
                    fclsMain.tblMissionLine(17).FalconY = fclsMain.tblMissionLine(16).FalconY
                    fclsMain.tblMissionLine(17).FalconZ = fclsMain.tblMissionLine(16).FalconZ

                    fclsMain.tblCampLine(16).FalconX = fclsMain.tblCampLine(15).FalconX
                    fclsMain.tblCampLine(16).FalconY = fclsMain.tblCampLine(15).FalconY
                    fclsMain.tblCampLine(16).FalconZ = fclsMain.tblCampLine(15).FalconZ
                    fclsMain.tblMissionLine(16).FalconX = fclsMain.tblMissionLine(15).FalconX
                    fclsMain.tblMissionLine(16).FalconY = fclsMain.tblMissionLine(15).FalconY
                    fclsMain.tblMissionLine(16).FalconZ = fclsMain.tblMissionLine(15).FalconZ

                    ' The last shift step copies index 14 into index 15. Index 14 still holds that
                    ' same point until the position overwrites it below.
                    fclsMain.tblCampLine(15).FalconX = fclsMain.tblCampLine(14).FalconX
                    fclsMain.tblCampLine(15).FalconY = fclsMain.tblCampLine(14).FalconY
                    fclsMain.tblCampLine(15).FalconZ = fclsMain.tblCampLine(14).FalconZ
                    fclsMain.tblMissionLine(15).FalconX = fclsMain.tblMissionLine(14).FalconX
                    fclsMain.tblMissionLine(15).FalconY = fclsMain.tblMissionLine(14).FalconY
                    fclsMain.tblMissionLine(15).FalconZ = fclsMain.tblMissionLine(14).FalconZ

                    ' Only the new point at index 14 starts with a Z of 0. The four moved points
                    ' keep the Z values they carried from their old slots.
                    fclsMain.tblCampLine(14).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblCampLine(14).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblCampLine(14).FalconZ = 0
                    fclsMain.tblMissionLine(14).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblMissionLine(14).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblMissionLine(14).FalconZ = 0
                End If
                If chbAdd_P3.CheckState = CheckState.Checked Then
                    fclsMain.tblCampLine(18).FalconX = fclsMain.tblCampLine(17).FalconX
                    fclsMain.tblCampLine(18).FalconY = fclsMain.tblCampLine(17).FalconY
                    fclsMain.tblCampLine(18).FalconZ = fclsMain.tblCampLine(17).FalconZ
                    fclsMain.tblMissionLine(18).FalconX = fclsMain.tblMissionLine(17).FalconX
                    fclsMain.tblMissionLine(18).FalconY = fclsMain.tblMissionLine(17).FalconY
                    fclsMain.tblMissionLine(18).FalconZ = fclsMain.tblMissionLine(17).FalconZ

                    fclsMain.tblCampLine(17).FalconX = fclsMain.tblCampLine(16).FalconX
                    fclsMain.tblCampLine(17).FalconY = fclsMain.tblCampLine(16).FalconY
                    fclsMain.tblCampLine(17).FalconZ = fclsMain.tblCampLine(16).FalconZ
                    fclsMain.tblMissionLine(17).FalconX = fclsMain.tblMissionLine(16).FalconX
                    fclsMain.tblMissionLine(17).FalconY = fclsMain.tblMissionLine(16).FalconY
                    fclsMain.tblMissionLine(17).FalconZ = fclsMain.tblMissionLine(16).FalconZ

                    fclsMain.tblCampLine(16).FalconX = fclsMain.tblCampLine(15).FalconX
                    fclsMain.tblCampLine(16).FalconY = fclsMain.tblCampLine(15).FalconY
                    fclsMain.tblCampLine(16).FalconZ = fclsMain.tblCampLine(15).FalconZ
                    fclsMain.tblMissionLine(16).FalconX = fclsMain.tblMissionLine(15).FalconX
                    fclsMain.tblMissionLine(16).FalconY = fclsMain.tblMissionLine(15).FalconY
                    fclsMain.tblMissionLine(16).FalconZ = fclsMain.tblMissionLine(15).FalconZ

                    fclsMain.tblCampLine(15).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblCampLine(15).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblCampLine(15).FalconZ = 0
                    fclsMain.tblMissionLine(15).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblMissionLine(15).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblMissionLine(15).FalconZ = 0
                End If
                ' P4 keeps indices 14 and 15 and shifts only 17 to 18 and 16 to 17. With A to E
                ' alone, the result is A, B, N, C, D.
                If chbAdd_P4.CheckState = CheckState.Checked Then
                    fclsMain.tblCampLine(18).FalconX = fclsMain.tblCampLine(17).FalconX
                    fclsMain.tblCampLine(18).FalconY = fclsMain.tblCampLine(17).FalconY
                    fclsMain.tblCampLine(18).FalconZ = fclsMain.tblCampLine(17).FalconZ
                    fclsMain.tblMissionLine(18).FalconX = fclsMain.tblMissionLine(17).FalconX
                    fclsMain.tblMissionLine(18).FalconY = fclsMain.tblMissionLine(17).FalconY
                    fclsMain.tblMissionLine(18).FalconZ = fclsMain.tblMissionLine(17).FalconZ

                    fclsMain.tblCampLine(17).FalconX = fclsMain.tblCampLine(16).FalconX
                    fclsMain.tblCampLine(17).FalconY = fclsMain.tblCampLine(16).FalconY
                    fclsMain.tblCampLine(17).FalconZ = fclsMain.tblCampLine(16).FalconZ
                    fclsMain.tblMissionLine(17).FalconX = fclsMain.tblMissionLine(16).FalconX
                    fclsMain.tblMissionLine(17).FalconY = fclsMain.tblMissionLine(16).FalconY
                    fclsMain.tblMissionLine(17).FalconZ = fclsMain.tblMissionLine(16).FalconZ

                    ' Index 16 is written after its old point has moved to index 17 above.
                    ' Reversing the two steps would place the position in both 16 and 17.
                    fclsMain.tblCampLine(16).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblCampLine(16).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblCampLine(16).FalconZ = 0
                    fclsMain.tblMissionLine(16).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblMissionLine(16).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblMissionLine(16).FalconZ = 0
                End If
                If chbAdd_P5.CheckState = CheckState.Checked Then
                    fclsMain.tblCampLine(17).FalconX = fclsMain.tblCampLine(16).FalconX
                    fclsMain.tblCampLine(17).FalconY = fclsMain.tblCampLine(16).FalconY
                    fclsMain.tblCampLine(17).FalconZ = fclsMain.tblCampLine(16).FalconZ
                    fclsMain.tblMissionLine(17).FalconX = fclsMain.tblMissionLine(16).FalconX
                    fclsMain.tblMissionLine(17).FalconY = fclsMain.tblMissionLine(16).FalconY
                    fclsMain.tblMissionLine(17).FalconZ = fclsMain.tblMissionLine(16).FalconZ

                    fclsMain.tblCampLine(16).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblCampLine(16).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblCampLine(16).FalconZ = 0
                    fclsMain.tblMissionLine(16).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblMissionLine(16).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblMissionLine(16).FalconZ = 0
                End If
            Case 4
                ' P2 moves all four points at indices 19 to 22 up by one. It starts with 22 to 23
                ' so that no source is overwritten before it is read.
                If chbAdd_P2.CheckState = CheckState.Checked Then
                    fclsMain.tblCampLine(23).FalconX = fclsMain.tblCampLine(22).FalconX
                    fclsMain.tblCampLine(23).FalconY = fclsMain.tblCampLine(22).FalconY
                    fclsMain.tblCampLine(23).FalconZ = fclsMain.tblCampLine(22).FalconZ
                    fclsMain.tblMissionLine(23).FalconX = fclsMain.tblMissionLine(22).FalconX
                    fclsMain.tblMissionLine(23).FalconY = fclsMain.tblMissionLine(22).FalconY
                    fclsMain.tblMissionLine(23).FalconZ = fclsMain.tblMissionLine(22).FalconZ

                    fclsMain.tblCampLine(22).FalconX = fclsMain.tblCampLine(21).FalconX
                    fclsMain.tblCampLine(22).FalconY = fclsMain.tblCampLine(21).FalconY
                    fclsMain.tblCampLine(22).FalconZ = fclsMain.tblCampLine(21).FalconZ
                    fclsMain.tblMissionLine(22).FalconX = fclsMain.tblMissionLine(21).FalconX
                    fclsMain.tblMissionLine(22).FalconY = fclsMain.tblMissionLine(21).FalconY
                    fclsMain.tblMissionLine(22).FalconZ = fclsMain.tblMissionLine(21).FalconZ

                    fclsMain.tblCampLine(21).FalconX = fclsMain.tblCampLine(20).FalconX
                    fclsMain.tblCampLine(21).FalconY = fclsMain.tblCampLine(20).FalconY
                    fclsMain.tblCampLine(21).FalconZ = fclsMain.tblCampLine(20).FalconZ
                    fclsMain.tblMissionLine(21).FalconX = fclsMain.tblMissionLine(20).FalconX
                    fclsMain.tblMissionLine(21).FalconY = fclsMain.tblMissionLine(20).FalconY
                    fclsMain.tblMissionLine(21).FalconZ = fclsMain.tblMissionLine(20).FalconZ

                    ' Index 20 takes index 19 as the last shift step, and only then may index 19
                    ' be overwritten.
                    fclsMain.tblCampLine(20).FalconX = fclsMain.tblCampLine(19).FalconX
                    fclsMain.tblCampLine(20).FalconY = fclsMain.tblCampLine(19).FalconY
                    fclsMain.tblCampLine(20).FalconZ = fclsMain.tblCampLine(19).FalconZ
                    fclsMain.tblMissionLine(20).FalconX = fclsMain.tblMissionLine(19).FalconX
                    fclsMain.tblMissionLine(20).FalconY = fclsMain.tblMissionLine(19).FalconY
                    fclsMain.tblMissionLine(20).FalconZ = fclsMain.tblMissionLine(19).FalconZ

                    fclsMain.tblCampLine(19).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblCampLine(19).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblCampLine(19).FalconZ = 0
                    fclsMain.tblMissionLine(19).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblMissionLine(19).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblMissionLine(19).FalconZ = 0
                End If
                ' P3 keeps index 19. Its three shift steps end with index 20 copied into 21, and
                ' then index 20 takes the position.
                If chbAdd_P3.CheckState = CheckState.Checked Then
                    fclsMain.tblCampLine(23).FalconX = fclsMain.tblCampLine(22).FalconX
                    fclsMain.tblCampLine(23).FalconY = fclsMain.tblCampLine(22).FalconY
                    fclsMain.tblCampLine(23).FalconZ = fclsMain.tblCampLine(22).FalconZ
                    fclsMain.tblMissionLine(23).FalconX = fclsMain.tblMissionLine(22).FalconX
                    fclsMain.tblMissionLine(23).FalconY = fclsMain.tblMissionLine(22).FalconY
                    fclsMain.tblMissionLine(23).FalconZ = fclsMain.tblMissionLine(22).FalconZ

                    fclsMain.tblCampLine(22).FalconX = fclsMain.tblCampLine(21).FalconX
                    fclsMain.tblCampLine(22).FalconY = fclsMain.tblCampLine(21).FalconY
                    fclsMain.tblCampLine(22).FalconZ = fclsMain.tblCampLine(21).FalconZ
                    fclsMain.tblMissionLine(22).FalconX = fclsMain.tblMissionLine(21).FalconX
                    fclsMain.tblMissionLine(22).FalconY = fclsMain.tblMissionLine(21).FalconY
                    fclsMain.tblMissionLine(22).FalconZ = fclsMain.tblMissionLine(21).FalconZ

                    fclsMain.tblCampLine(21).FalconX = fclsMain.tblCampLine(20).FalconX
                    fclsMain.tblCampLine(21).FalconY = fclsMain.tblCampLine(20).FalconY
                    fclsMain.tblCampLine(21).FalconZ = fclsMain.tblCampLine(20).FalconZ
                    fclsMain.tblMissionLine(21).FalconX = fclsMain.tblMissionLine(20).FalconX
                    fclsMain.tblMissionLine(21).FalconY = fclsMain.tblMissionLine(20).FalconY
                    fclsMain.tblMissionLine(21).FalconZ = fclsMain.tblMissionLine(20).FalconZ

                    fclsMain.tblCampLine(20).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblCampLine(20).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblCampLine(20).FalconZ = 0
                    fclsMain.tblMissionLine(20).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblMissionLine(20).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblMissionLine(20).FalconZ = 0
                End If
                ' P4 keeps indices 19 and 20 and moves only 22 to 23 and 21 to 22 before writing
                ' index 21. With A to E alone, the result is A, B, N, C, D.
                If chbAdd_P4.CheckState = CheckState.Checked Then
                    fclsMain.tblCampLine(23).FalconX = fclsMain.tblCampLine(22).FalconX
                    fclsMain.tblCampLine(23).FalconY = fclsMain.tblCampLine(22).FalconY
                    fclsMain.tblCampLine(23).FalconZ = fclsMain.tblCampLine(22).FalconZ
                    fclsMain.tblMissionLine(23).FalconX = fclsMain.tblMissionLine(22).FalconX
                    fclsMain.tblMissionLine(23).FalconY = fclsMain.tblMissionLine(22).FalconY
                    fclsMain.tblMissionLine(23).FalconZ = fclsMain.tblMissionLine(22).FalconZ

                    fclsMain.tblCampLine(22).FalconX = fclsMain.tblCampLine(21).FalconX
                    fclsMain.tblCampLine(22).FalconY = fclsMain.tblCampLine(21).FalconY
                    fclsMain.tblCampLine(22).FalconZ = fclsMain.tblCampLine(21).FalconZ
                    fclsMain.tblMissionLine(22).FalconX = fclsMain.tblMissionLine(21).FalconX
                    fclsMain.tblMissionLine(22).FalconY = fclsMain.tblMissionLine(21).FalconY
                    fclsMain.tblMissionLine(22).FalconZ = fclsMain.tblMissionLine(21).FalconZ

                    fclsMain.tblCampLine(21).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblCampLine(21).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblCampLine(21).FalconZ = 0
                    fclsMain.tblMissionLine(21).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblMissionLine(21).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblMissionLine(21).FalconZ = 0
                End If
                ' P5 needs one shift step, 22 to 23, and then writes index 22. With A to E alone,
                ' the result is A, B, C, N, D, and indices 19 to 21 are untouched.
                If chbAdd_P5.CheckState = CheckState.Checked Then
                    fclsMain.tblCampLine(23).FalconX = fclsMain.tblCampLine(22).FalconX
                    fclsMain.tblCampLine(23).FalconY = fclsMain.tblCampLine(22).FalconY
                    fclsMain.tblCampLine(23).FalconZ = fclsMain.tblCampLine(22).FalconZ
                    fclsMain.tblMissionLine(23).FalconX = fclsMain.tblMissionLine(22).FalconX
                    fclsMain.tblMissionLine(23).FalconY = fclsMain.tblMissionLine(22).FalconY
                    fclsMain.tblMissionLine(23).FalconZ = fclsMain.tblMissionLine(22).FalconZ

                    ' When every box is ticked, the blocks run in turn on each other's output. A
                    ' to E becomes N, A, B, C, D, then N, N, A, B, C, then N, N, N, A, B, and
                    ' finally N, N, N, N, A.
                    fclsMain.tblCampLine(22).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblCampLine(22).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblCampLine(22).FalconZ = 0
                    fclsMain.tblMissionLine(22).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblMissionLine(22).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblMissionLine(22).FalconZ = 0
                End If
        End Select
        ' These calls come after the Select, so the cartridge coordinates are refreshed only once
        ' both tables hold their final order. Calling them earlier would leave the old order in
        ' the cartridge data.
        fclsMain.cntDTC.GetCallsignCoords()
        fclsMain.cntDTC.GetMissionCoords()
        ' Setting DialogResult on a form shown with ShowDialog closes it and returns OK to the
        ' caller. This happens even when nothing was inserted.
        DialogResult = DialogResult.OK
    End Sub

End Class
