Partial Public Class fclsLines
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Removes the ticked points from one six-slot line in both fclsMain tables. For each removal,
    ''' every later slot moves down one index and the line's last slot is zeroed; then cntDTC is
    ''' asked to refresh and the dialog closes. intLine picks the block: 1 uses slots 0 to 5, 2 uses
    ''' 6 to 11, 3 uses 12 to 17 and 4 uses 18 to 23. So P1 of a line is slot 6 times (intLine minus
    ''' 1), and Pk is that plus k minus 1.
    ''' </summary>
    Private Sub Delete()
        ' The tables, intLine and cntDTC are all reached through fclsMain. This dialog keeps no
        ' copy of the points, so every assignment below changes that data directly and cannot be
        ' undone from here.
        With fclsMain
            ' Only the values 1 to 4 match a case. Any other value changes no slot, yet the
            ' refresh calls and the OK result after the Select still run.
            Select Case .intLine
                ' The checkboxes are tested from P6 down to P1, and this order is required.
                ' Removing a point moves only the points after it, so handling the highest ticked
                ' box first leaves every lower ticked box pointing at the slot the user saw.
                ' Example with points A B C D E F and P2 and P4 ticked: P4 first gives A B C E F
                ' 0, then P2 gives A C E F 0 0, which drops B and D. Testing P2 first would give A
                ' C D E F 0, and P4 would then remove E instead of D.
                Case 1 'Delete IP line
                    ' Only CheckState.Checked counts; an Indeterminate box is treated like an
                    ' unchecked one. P6 is the last slot of the line, so nothing moves up and the
                    ' slot is only cleared.
                    If chbDel_P6.CheckState = CheckState.Checked Then
                        ' The campaign and mission tables are always changed together at the same
                        ' index, so each slot stays in step between them. Each table copies only
                        ' from itself, never from the other.
                        .tblCampLine(5).FalconX = 0
                        ' Y and Z are cleared along with X, so a removed point leaves all three
                        ' coordinates at 0 rather than a mix of old values and zeros.
                        .tblCampLine(5).FalconY = 0
                        .tblCampLine(5).FalconZ = 0
                        ' Removal works on the slot index, not on the values. Slot 5 of the
                        ' mission table is cleared here even if it held different coordinates from
                        ' the campaign table's slot 5.
                        .tblMissionLine(5).FalconX = 0
                        .tblMissionLine(5).FalconY = 0
                        .tblMissionLine(5).FalconZ = 0
                    End If
                    ' Removing P5 moves slot 5 into slot 4, then clears slot 5.
                    If chbDel_P5.CheckState = CheckState.Checked Then
                        ' If P6 was ticked too, its branch above has already cleared slot 5, so
                        ' this copy moves zeros into slot 4 and both points end up removed.
                        ' Example with A B C D E F: P6 gives A B C D E 0, then P5 gives A B C D 0
                        ' 0.
                        .tblCampLine(4).FalconX = .tblCampLine(5).FalconX
                        .tblCampLine(4).FalconY = .tblCampLine(5).FalconY
                        .tblCampLine(4).FalconZ = .tblCampLine(5).FalconZ
                        ' The mission table is read at slot 5 after the campaign copies. The
                        ' campaign lines above wrote only into the campaign table, so the mission
                        ' slot still holds its value from before this branch.
                        .tblMissionLine(4).FalconX = .tblMissionLine(5).FalconX
                        .tblMissionLine(4).FalconY = .tblMissionLine(5).FalconY
                        .tblMissionLine(4).FalconZ = .tblMissionLine(5).FalconZ
                        ' The last slot is cleared after the shift because its point now also sits
                        ' one slot lower. Leaving it would show the same point twice. If slot 5
                        ' already held 0, the shift simply carries the 0 up.
                        .tblCampLine(5).FalconX = 0
                        ' These zeros must come after both copies out of slot 5. Clearing first
                        ' would give slot 4 a 0, and the point from P6 would be lost instead of
                        ' moved up. With only P5 ticked, A B C D E F becomes A B C D F 0.
                        .tblCampLine(5).FalconY = 0
                        .tblCampLine(5).FalconZ = 0
                        .tblMissionLine(5).FalconX = 0
                        .tblMissionLine(5).FalconY = 0
                        .tblMissionLine(5).FalconZ = 0
                    End If
                    ' Shifts copy in ascending slot order, so each source slot is read before it
                    ' is itself overwritten. Reversing the order would make slot 3 read the value
                    ' slot 4 had just received from slot 5. That would duplicate the last point
                    ' and lose slot 4's point.
                    If chbDel_P4.CheckState = CheckState.Checked Then
                        ' Removing P4 (slot 3) takes two copies per table. With A B C D E F and
                        ' only P4 ticked, slot 3 takes E, slot 4 takes F and slot 5 is cleared,
                        ' giving A B C E F 0.
                        .tblCampLine(3).FalconX = .tblCampLine(4).FalconX
                        .tblCampLine(3).FalconY = .tblCampLine(4).FalconY
                        .tblCampLine(3).FalconZ = .tblCampLine(4).FalconZ
                        ' Within each step, the mission copies for a slot follow the campaign
                        ' copies for that same slot. Both tables are written in the same slot
                        ' order in every branch, so after any branch they have been shifted
                        ' identically.
                        .tblMissionLine(3).FalconX = .tblMissionLine(4).FalconX
                        .tblMissionLine(3).FalconY = .tblMissionLine(4).FalconY
                        .tblMissionLine(3).FalconZ = .tblMissionLine(4).FalconZ
                        ' Slot 4 now takes slot 5. Its old value was already copied into slot 3
                        ' just above.
                        .tblCampLine(4).FalconX = .tblCampLine(5).FalconX
                        ' If P5 was ticked too, its branch already moved the old slot 5 into slot
                        ' 4 and cleared slot 5. Here slot 3 then takes that point and slot 4 takes
                        ' 0; with A B C D E F and both boxes ticked, the line ends A B C F 0 0.
                        .tblCampLine(4).FalconY = .tblCampLine(5).FalconY
                        .tblCampLine(4).FalconZ = .tblCampLine(5).FalconZ
                        .tblMissionLine(4).FalconX = .tblMissionLine(5).FalconX
                        .tblMissionLine(4).FalconY = .tblMissionLine(5).FalconY
                        .tblMissionLine(4).FalconZ = .tblMissionLine(5).FalconZ
                        ' The last slot of the line is the only one zeroed; every other slot
                        ' receives its new value from the next one.
                        .tblCampLine(5).FalconX = 0
                        ' Slot 5 may already be 0 when this runs; writing 0 again gives the same
                        ' result, so a branch does not need to know which higher boxes were
                        ' ticked.
                        .tblCampLine(5).FalconY = 0
                        .tblCampLine(5).FalconZ = 0
                        .tblMissionLine(5).FalconX = 0
                        .tblMissionLine(5).FalconY = 0
                        .tblMissionLine(5).FalconZ = 0
                    End If
                    ' Removing P3 (slot 2) takes three copies per table: 3 into 2, 4 into 3, 5
                    ' into 4. With A B C D E F and only P3 ticked, the line becomes A B D E F 0.
                    If chbDel_P3.CheckState = CheckState.Checked Then
                        .tblCampLine(2).FalconX = .tblCampLine(3).FalconX
                        .tblCampLine(2).FalconY = .tblCampLine(3).FalconY
                        .tblCampLine(2).FalconZ = .tblCampLine(3).FalconZ
                        .tblMissionLine(2).FalconX = .tblMissionLine(3).FalconX
                        .tblMissionLine(2).FalconY = .tblMissionLine(3).FalconY
                        .tblMissionLine(2).FalconZ = .tblMissionLine(3).FalconZ
                        ' If P4 or P5 was ticked, its branch ran before this one. Slots 3 to 5
                        ' then already hold the line with that point removed, and this shift works
                        ' on the shortened line.
                        .tblCampLine(3).FalconX = .tblCampLine(4).FalconX
                        .tblCampLine(3).FalconY = .tblCampLine(4).FalconY
                        .tblCampLine(3).FalconZ = .tblCampLine(4).FalconZ
                        .tblMissionLine(3).FalconX = .tblMissionLine(4).FalconX
                        .tblMissionLine(3).FalconY = .tblMissionLine(4).FalconY
                        .tblMissionLine(3).FalconZ = .tblMissionLine(4).FalconZ
                        ' A 0 slot is shifted like any other. If the line had fewer than six
                        ' points, slot 5 is already 0 here and this copy just moves an empty slot
                        ' down.
                        .tblCampLine(4).FalconX = .tblCampLine(5).FalconX
                        .tblCampLine(4).FalconY = .tblCampLine(5).FalconY
                        .tblCampLine(4).FalconZ = .tblCampLine(5).FalconZ
                        .tblMissionLine(4).FalconX = .tblMissionLine(5).FalconX
                        .tblMissionLine(4).FalconY = .tblMissionLine(5).FalconY
                        .tblMissionLine(4).FalconZ = .tblMissionLine(5).FalconZ
                        ' After this clear the line holds one point fewer, with the freed slot at
                        ' its end. Slots 0 and 1 are neither read nor written in this branch.
                        .tblCampLine(5).FalconX = 0
                        .tblCampLine(5).FalconY = 0
                        .tblCampLine(5).FalconZ = 0
                        .tblMissionLine(5).FalconX = 0
                        .tblMissionLine(5).FalconY = 0
                        .tblMissionLine(5).FalconZ = 0
                    End If
                    ' Removing P2 (slot 1) takes four copies per table. A line with only three
                    ' points, A B C 0 0 0, becomes A C 0 0 0 0, because the zeros in the empty
                    ' slots move down like points.
                    If chbDel_P2.CheckState = CheckState.Checked Then
                        .tblCampLine(1).FalconX = .tblCampLine(2).FalconX
                        .tblCampLine(1).FalconY = .tblCampLine(2).FalconY
                        .tblCampLine(1).FalconZ = .tblCampLine(2).FalconZ
                        .tblMissionLine(1).FalconX = .tblMissionLine(2).FalconX
                        .tblMissionLine(1).FalconY = .tblMissionLine(2).FalconY
                        .tblMissionLine(1).FalconZ = .tblMissionLine(2).FalconZ
                        .tblCampLine(2).FalconX = .tblCampLine(3).FalconX
                        .tblCampLine(2).FalconY = .tblCampLine(3).FalconY
                        .tblCampLine(2).FalconZ = .tblCampLine(3).FalconZ
                        .tblMissionLine(2).FalconX = .tblMissionLine(3).FalconX
                        .tblMissionLine(2).FalconY = .tblMissionLine(3).FalconY
                        .tblMissionLine(2).FalconZ = .tblMissionLine(3).FalconZ
                        .tblCampLine(3).FalconX = .tblCampLine(4).FalconX
                        .tblCampLine(3).FalconY = .tblCampLine(4).FalconY
                        .tblCampLine(3).FalconZ = .tblCampLine(4).FalconZ
                        .tblMissionLine(3).FalconX = .tblMissionLine(4).FalconX
                        .tblMissionLine(3).FalconY = .tblMissionLine(4).FalconY
                        .tblMissionLine(3).FalconZ = .tblMissionLine(4).FalconZ
                        ' Ticking a box for an empty slot still runs its shift. With A B C 0 0 0
                        ' and only P5 ticked, slot 4 takes 0 from slot 5, slot 5 is cleared, and
                        ' nothing visible changes.
                        .tblCampLine(4).FalconX = .tblCampLine(5).FalconX
                        .tblCampLine(4).FalconY = .tblCampLine(5).FalconY
                        .tblCampLine(4).FalconZ = .tblCampLine(5).FalconZ
                        .tblMissionLine(4).FalconX = .tblMissionLine(5).FalconX
                        .tblMissionLine(4).FalconY = .tblMissionLine(5).FalconY
                        .tblMissionLine(4).FalconZ = .tblMissionLine(5).FalconZ
                        .tblCampLine(5).FalconX = 0
                        .tblCampLine(5).FalconY = 0
                        .tblCampLine(5).FalconZ = 0
                        .tblMissionLine(5).FalconX = 0
                        .tblMissionLine(5).FalconY = 0
                        .tblMissionLine(5).FalconZ = 0
                    End If
                    ' Removing P1 moves all five later slots up by one: 1 to 0, 2 to 1, 3 to 2, 4
                    ' to 3, 5 to 4, then clears 5. Removing Pk always takes 6-k copies per table
                    ' plus the clear of the last slot, for example 5 copies for P1 and none for
                    ' P6.
                    If chbDel_P1.CheckState = CheckState.Checked Then
                        ' With A B C D E F and only P1 ticked, the line becomes B C D E F 0. Slot
                        ' 0 is written but never read, so its old point is simply overwritten.
                        .tblCampLine(0).FalconX = .tblCampLine(1).FalconX
                        .tblCampLine(0).FalconY = .tblCampLine(1).FalconY
                        .tblCampLine(0).FalconZ = .tblCampLine(1).FalconZ
                        ' If P2 was also ticked, its branch already removed the old slot 1, so
                        ' slot 0 takes the point that started in slot 2. With P1 and P2 ticked, A
                        ' B C D E F ends as C D E F 0 0.
                        .tblMissionLine(0).FalconX = .tblMissionLine(1).FalconX
                        .tblMissionLine(0).FalconY = .tblMissionLine(1).FalconY
                        .tblMissionLine(0).FalconZ = .tblMissionLine(1).FalconZ
                        ' With P1 to P5 ticked and P6 not, the earlier branches leave A F 0 0 0 0
                        ' at this point. This branch then gives F 0 0 0 0 0, so the one kept point
                        ' ends up in slot 0.
                        .tblCampLine(1).FalconX = .tblCampLine(2).FalconX
                        .tblCampLine(1).FalconY = .tblCampLine(2).FalconY
                        .tblCampLine(1).FalconZ = .tblCampLine(2).FalconZ
                        .tblMissionLine(1).FalconX = .tblMissionLine(2).FalconX
                        .tblMissionLine(1).FalconY = .tblMissionLine(2).FalconY
                        .tblMissionLine(1).FalconZ = .tblMissionLine(2).FalconZ
                        .tblCampLine(2).FalconX = .tblCampLine(3).FalconX
                        .tblCampLine(2).FalconY = .tblCampLine(3).FalconY
                        .tblCampLine(2).FalconZ = .tblCampLine(3).FalconZ
                        .tblMissionLine(2).FalconX = .tblMissionLine(3).FalconX
                        .tblMissionLine(2).FalconY = .tblMissionLine(3).FalconY
                        .tblMissionLine(2).FalconZ = .tblMissionLine(3).FalconZ
                        .tblCampLine(3).FalconX = .tblCampLine(4).FalconX
                        .tblCampLine(3).FalconY = .tblCampLine(4).FalconY
                        .tblCampLine(3).FalconZ = .tblCampLine(4).FalconZ
                        .tblMissionLine(3).FalconX = .tblMissionLine(4).FalconX
                        .tblMissionLine(3).FalconY = .tblMissionLine(4).FalconY
                        .tblMissionLine(3).FalconZ = .tblMissionLine(4).FalconZ
                        .tblCampLine(4).FalconX = .tblCampLine(5).FalconX
                        .tblCampLine(4).FalconY = .tblCampLine(5).FalconY
                        .tblCampLine(4).FalconZ = .tblCampLine(5).FalconZ
                        .tblMissionLine(4).FalconX = .tblMissionLine(5).FalconX
                        .tblMissionLine(4).FalconY = .tblMissionLine(5).FalconY
                        .tblMissionLine(4).FalconZ = .tblMissionLine(5).FalconZ
                        ' When all six boxes are ticked, each step carries only zeros upward, so
                        ' every slot of the line ends at 0 in both tables.
                        .tblCampLine(5).FalconX = 0
                        .tblCampLine(5).FalconY = 0
                        .tblCampLine(5).FalconZ = 0
                        .tblMissionLine(5).FalconX = 0
                        .tblMissionLine(5).FalconY = 0
                        .tblMissionLine(5).FalconZ = 0
                    End If
                ' Case 2 repeats case 1 on slots 6 to 11: every index is the case 1 index plus 6.
                ' Slots 0 to 5 and 12 to 23 are neither read nor written here.
                Case 2 'Delete HUD line
                    ' P6 of this line is slot 11, the last slot of the block, so it is only
                    ' cleared and nothing moves.
                    If chbDel_P6.CheckState = CheckState.Checked Then
                        .tblCampLine(11).FalconX = 0
                        .tblCampLine(11).FalconY = 0
                        .tblCampLine(11).FalconZ = 0
                        .tblMissionLine(11).FalconX = 0
                        .tblMissionLine(11).FalconY = 0
                        .tblMissionLine(11).FalconZ = 0
                    End If
                    ' Removing P5 of this line moves slot 11 into slot 10, then clears slot 11.
                    If chbDel_P5.CheckState = CheckState.Checked Then
                        .tblCampLine(10).FalconX = .tblCampLine(11).FalconX
                        .tblCampLine(10).FalconY = .tblCampLine(11).FalconY
                        .tblCampLine(10).FalconZ = .tblCampLine(11).FalconZ
                        ' Slot 11 of the mission table is read here before it is zeroed below, so
                        ' its point moves into slot 10 instead of being lost.
                        .tblMissionLine(10).FalconX = .tblMissionLine(11).FalconX
                        .tblMissionLine(10).FalconY = .tblMissionLine(11).FalconY
                        .tblMissionLine(10).FalconZ = .tblMissionLine(11).FalconZ
                        .tblCampLine(11).FalconX = 0
                        .tblCampLine(11).FalconY = 0
                        .tblCampLine(11).FalconZ = 0
                        .tblMissionLine(11).FalconX = 0
                        .tblMissionLine(11).FalconY = 0
                        .tblMissionLine(11).FalconZ = 0
                    End If
                    ' P4 of this line is slot 9. With A B C D E F in the block and only P4 ticked,
                    ' slot 9 takes E, slot 10 takes F and slot 11 is cleared, giving A B C E F 0.
                    If chbDel_P4.CheckState = CheckState.Checked Then
                        .tblCampLine(9).FalconX = .tblCampLine(10).FalconX
                        .tblCampLine(9).FalconY = .tblCampLine(10).FalconY
                        .tblCampLine(9).FalconZ = .tblCampLine(10).FalconZ
                        .tblMissionLine(9).FalconX = .tblMissionLine(10).FalconX
                        .tblMissionLine(9).FalconY = .tblMissionLine(10).FalconY
                        .tblMissionLine(9).FalconZ = .tblMissionLine(10).FalconZ
                        .tblCampLine(10).FalconX = .tblCampLine(11).FalconX
                        .tblCampLine(10).FalconY = .tblCampLine(11).FalconY
                        .tblCampLine(10).FalconZ = .tblCampLine(11).FalconZ
                        .tblMissionLine(10).FalconX = .tblMissionLine(11).FalconX
                        .tblMissionLine(10).FalconY = .tblMissionLine(11).FalconY
                        .tblMissionLine(10).FalconZ = .tblMissionLine(11).FalconZ
                        ' Slot 11 is cleared at the end of every branch in this case, so ticking
                        ' P4 alone still leaves slot 11 at 0 even when P6 is left unticked.
                        .tblCampLine(11).FalconX = 0
                        .tblCampLine(11).FalconY = 0
                        .tblCampLine(11).FalconZ = 0
                        .tblMissionLine(11).FalconX = 0
                        .tblMissionLine(11).FalconY = 0
                        .tblMissionLine(11).FalconZ = 0
                    End If
                    ' P3 of this line is slot 8. Its shift copies 9 into 8, 10 into 9 and 11 into
                    ' 10 in each table before clearing 11.
                    If chbDel_P3.CheckState = CheckState.Checked Then
                        .tblCampLine(8).FalconX = .tblCampLine(9).FalconX
                        .tblCampLine(8).FalconY = .tblCampLine(9).FalconY
                        .tblCampLine(8).FalconZ = .tblCampLine(9).FalconZ
                        .tblMissionLine(8).FalconX = .tblMissionLine(9).FalconX
                        .tblMissionLine(8).FalconY = .tblMissionLine(9).FalconY
                        .tblMissionLine(8).FalconZ = .tblMissionLine(9).FalconZ
                        .tblCampLine(9).FalconX = .tblCampLine(10).FalconX
                        .tblCampLine(9).FalconY = .tblCampLine(10).FalconY
                        .tblCampLine(9).FalconZ = .tblCampLine(10).FalconZ
                        .tblMissionLine(9).FalconX = .tblMissionLine(10).FalconX
                        .tblMissionLine(9).FalconY = .tblMissionLine(10).FalconY
                        .tblMissionLine(9).FalconZ = .tblMissionLine(10).FalconZ
                        .tblCampLine(10).FalconX = .tblCampLine(11).FalconX
                        .tblCampLine(10).FalconY = .tblCampLine(11).FalconY
                        .tblCampLine(10).FalconZ = .tblCampLine(11).FalconZ
                        .tblMissionLine(10).FalconX = .tblMissionLine(11).FalconX
                        .tblMissionLine(10).FalconY = .tblMissionLine(11).FalconY
                        .tblMissionLine(10).FalconZ = .tblMissionLine(11).FalconZ
                        .tblCampLine(11).FalconX = 0
                        .tblCampLine(11).FalconY = 0
                        .tblCampLine(11).FalconZ = 0
                        .tblMissionLine(11).FalconX = 0
                        .tblMissionLine(11).FalconY = 0
                        .tblMissionLine(11).FalconZ = 0
                    End If
                    ' P2 of this line is slot 7. If P3 was ticked as well, its branch already ran,
                    ' so slot 8 here holds the point that started in slot 9.
                    If chbDel_P2.CheckState = CheckState.Checked Then
                        .tblCampLine(7).FalconX = .tblCampLine(8).FalconX
                        .tblCampLine(7).FalconY = .tblCampLine(8).FalconY
                        .tblCampLine(7).FalconZ = .tblCampLine(8).FalconZ
                        .tblMissionLine(7).FalconX = .tblMissionLine(8).FalconX
                        .tblMissionLine(7).FalconY = .tblMissionLine(8).FalconY
                        .tblMissionLine(7).FalconZ = .tblMissionLine(8).FalconZ
                        .tblCampLine(8).FalconX = .tblCampLine(9).FalconX
                        .tblCampLine(8).FalconY = .tblCampLine(9).FalconY
                        .tblCampLine(8).FalconZ = .tblCampLine(9).FalconZ
                        .tblMissionLine(8).FalconX = .tblMissionLine(9).FalconX
                        .tblMissionLine(8).FalconY = .tblMissionLine(9).FalconY
                        .tblMissionLine(8).FalconZ = .tblMissionLine(9).FalconZ
                        .tblCampLine(9).FalconX = .tblCampLine(10).FalconX
                        .tblCampLine(9).FalconY = .tblCampLine(10).FalconY
                        .tblCampLine(9).FalconZ = .tblCampLine(10).FalconZ
                        .tblMissionLine(9).FalconX = .tblMissionLine(10).FalconX
                        .tblMissionLine(9).FalconY = .tblMissionLine(10).FalconY
                        .tblMissionLine(9).FalconZ = .tblMissionLine(10).FalconZ
                        .tblCampLine(10).FalconX = .tblCampLine(11).FalconX
                        .tblCampLine(10).FalconY = .tblCampLine(11).FalconY
                        .tblCampLine(10).FalconZ = .tblCampLine(11).FalconZ
                        .tblMissionLine(10).FalconX = .tblMissionLine(11).FalconX
                        .tblMissionLine(10).FalconY = .tblMissionLine(11).FalconY
                        .tblMissionLine(10).FalconZ = .tblMissionLine(11).FalconZ
                        ' In this case slot 11 never receives a copy; it is only a source or
                        ' cleared. Once any branch here has run, slot 11 ends at 0.
                        .tblCampLine(11).FalconX = 0
                        .tblCampLine(11).FalconY = 0
                        .tblCampLine(11).FalconZ = 0
                        .tblMissionLine(11).FalconX = 0
                        .tblMissionLine(11).FalconY = 0
                        .tblMissionLine(11).FalconZ = 0
                    End If
                    ' P1 of this line is slot 6. The shift stops at slot 11 and never touches slot
                    ' 12, the first slot of the Target line.
                    If chbDel_P1.CheckState = CheckState.Checked Then
                        .tblCampLine(6).FalconX = .tblCampLine(7).FalconX
                        .tblCampLine(6).FalconY = .tblCampLine(7).FalconY
                        .tblCampLine(6).FalconZ = .tblCampLine(7).FalconZ
                        .tblMissionLine(6).FalconX = .tblMissionLine(7).FalconX
                        .tblMissionLine(6).FalconY = .tblMissionLine(7).FalconY
                        .tblMissionLine(6).FalconZ = .tblMissionLine(7).FalconZ
                        ' Removing P1 here (slot 6) with A B C D E F in slots 6 to 11 gives B C D
                        ' E F 0, the same result case 1 gives for slots 0 to 5.
                        .tblCampLine(7).FalconX = .tblCampLine(8).FalconX
                        .tblCampLine(7).FalconY = .tblCampLine(8).FalconY
                        .tblCampLine(7).FalconZ = .tblCampLine(8).FalconZ
                        .tblMissionLine(7).FalconX = .tblMissionLine(8).FalconX
                        .tblMissionLine(7).FalconY = .tblMissionLine(8).FalconY
                        .tblMissionLine(7).FalconZ = .tblMissionLine(8).FalconZ
                        .tblCampLine(8).FalconX = .tblCampLine(9).FalconX
                        .tblCampLine(8).FalconY = .tblCampLine(9).FalconY
                        .tblCampLine(8).FalconZ = .tblCampLine(9).FalconZ
                        .tblMissionLine(8).FalconX = .tblMissionLine(9).FalconX
                        .tblMissionLine(8).FalconY = .tblMissionLine(9).FalconY
                        .tblMissionLine(8).FalconZ = .tblMissionLine(9).FalconZ
                        .tblCampLine(9).FalconX = .tblCampLine(10).FalconX
                        .tblCampLine(9).FalconY = .tblCampLine(10).FalconY
                        .tblCampLine(9).FalconZ = .tblCampLine(10).FalconZ
                        .tblMissionLine(9).FalconX = .tblMissionLine(10).FalconX
                        .tblMissionLine(9).FalconY = .tblMissionLine(10).FalconY
                        .tblMissionLine(9).FalconZ = .tblMissionLine(10).FalconZ
                        .tblCampLine(10).FalconX = .tblCampLine(11).FalconX
                        .tblCampLine(10).FalconY = .tblCampLine(11).FalconY
                        .tblCampLine(10).FalconZ = .tblCampLine(11).FalconZ
                        .tblMissionLine(10).FalconX = .tblMissionLine(11).FalconX
                        .tblMissionLine(10).FalconY = .tblMissionLine(11).FalconY
                        .tblMissionLine(10).FalconZ = .tblMissionLine(11).FalconZ
                        .tblCampLine(11).FalconX = 0
                        .tblCampLine(11).FalconY = 0
                        .tblCampLine(11).FalconZ = 0
                        .tblMissionLine(11).FalconX = 0
                        .tblMissionLine(11).FalconY = 0
                        .tblMissionLine(11).FalconZ = 0
                    End If
                ' This case raises every index by 12, covering slots 12 to 17. For example, P4
                ' here is slot 15: removing it copies 16 into 15 and 17 into 16, then clears 17.
                Case 3 'Delete Target line
                    ' P6 of the Target line is slot 17, which is cleared in both tables with
                    ' nothing moved.
                    If chbDel_P6.CheckState = CheckState.Checked Then
                        .tblCampLine(17).FalconX = 0
                        .tblCampLine(17).FalconY = 0
                        .tblCampLine(17).FalconZ = 0
                        .tblMissionLine(17).FalconX = 0
                        .tblMissionLine(17).FalconY = 0
                        .tblMissionLine(17).FalconZ = 0
                    End If
                    ' Removing P5 of this line moves slot 17 into slot 16, then clears slot 17.
                    If chbDel_P5.CheckState = CheckState.Checked Then
                        ' Slot 17 feeds slot 16 before it is zeroed. This case never reads slot
                        ' 18, the first slot of the Final line.
                        .tblCampLine(16).FalconX = .tblCampLine(17).FalconX
                        .tblCampLine(16).FalconY = .tblCampLine(17).FalconY
                        .tblCampLine(16).FalconZ = .tblCampLine(17).FalconZ
                        .tblMissionLine(16).FalconX = .tblMissionLine(17).FalconX
                        .tblMissionLine(16).FalconY = .tblMissionLine(17).FalconY
                        .tblMissionLine(16).FalconZ = .tblMissionLine(17).FalconZ
                        .tblCampLine(17).FalconX = 0
                        .tblCampLine(17).FalconY = 0
                        .tblCampLine(17).FalconZ = 0
                        .tblMissionLine(17).FalconX = 0
                        .tblMissionLine(17).FalconY = 0
                        .tblMissionLine(17).FalconZ = 0
                    End If
                    If chbDel_P4.CheckState = CheckState.Checked Then
                        .tblCampLine(15).FalconX = .tblCampLine(16).FalconX
                        .tblCampLine(15).FalconY = .tblCampLine(16).FalconY
                        .tblCampLine(15).FalconZ = .tblCampLine(16).FalconZ
                        .tblMissionLine(15).FalconX = .tblMissionLine(16).FalconX
                        .tblMissionLine(15).FalconY = .tblMissionLine(16).FalconY
                        .tblMissionLine(15).FalconZ = .tblMissionLine(16).FalconZ
                        .tblCampLine(16).FalconX = .tblCampLine(17).FalconX
                        .tblCampLine(16).FalconY = .tblCampLine(17).FalconY
                        .tblCampLine(16).FalconZ = .tblCampLine(17).FalconZ
                        .tblMissionLine(16).FalconX = .tblMissionLine(17).FalconX
                        .tblMissionLine(16).FalconY = .tblMissionLine(17).FalconY
                        .tblMissionLine(16).FalconZ = .tblMissionLine(17).FalconZ
                        .tblCampLine(17).FalconX = 0
                        .tblCampLine(17).FalconY = 0
                        .tblCampLine(17).FalconZ = 0
                        .tblMissionLine(17).FalconX = 0
                        .tblMissionLine(17).FalconY = 0
                        .tblMissionLine(17).FalconZ = 0
                    End If
                    ' P3 of this line is slot 14. Three copies per table (15 into 14, 16 into 15,
                    ' 17 into 16) come before the clear of 17.
                    If chbDel_P3.CheckState = CheckState.Checked Then
                        .tblCampLine(14).FalconX = .tblCampLine(15).FalconX
                        .tblCampLine(14).FalconY = .tblCampLine(15).FalconY
                        .tblCampLine(14).FalconZ = .tblCampLine(15).FalconZ
                        .tblMissionLine(14).FalconX = .tblMissionLine(15).FalconX
                        .tblMissionLine(14).FalconY = .tblMissionLine(15).FalconY
                        .tblMissionLine(14).FalconZ = .tblMissionLine(15).FalconZ
                        .tblCampLine(15).FalconX = .tblCampLine(16).FalconX
                        .tblCampLine(15).FalconY = .tblCampLine(16).FalconY
                        .tblCampLine(15).FalconZ = .tblCampLine(16).FalconZ
                        .tblMissionLine(15).FalconX = .tblMissionLine(16).FalconX
                        .tblMissionLine(15).FalconY = .tblMissionLine(16).FalconY
                        .tblMissionLine(15).FalconZ = .tblMissionLine(16).FalconZ
                        .tblCampLine(16).FalconX = .tblCampLine(17).FalconX
                        .tblCampLine(16).FalconY = .tblCampLine(17).FalconY
                        .tblCampLine(16).FalconZ = .tblCampLine(17).FalconZ
                        .tblMissionLine(16).FalconX = .tblMissionLine(17).FalconX
                        .tblMissionLine(16).FalconY = .tblMissionLine(17).FalconY
                        .tblMissionLine(16).FalconZ = .tblMissionLine(17).FalconZ
                        .tblCampLine(17).FalconX = 0
                        .tblCampLine(17).FalconY = 0
                        .tblCampLine(17).FalconZ = 0
                        .tblMissionLine(17).FalconX = 0
                        .tblMissionLine(17).FalconY = 0
                        .tblMissionLine(17).FalconZ = 0
                    End If
                    ' P2 of this line is slot 13. If every box from P3 to P6 was ticked first,
                    ' slots 14 to 17 are already 0 and A B C D E F stands at A B 0 0 0 0. This
                    ' branch then leaves A 0 0 0 0 0.
                    If chbDel_P2.CheckState = CheckState.Checked Then
                        .tblCampLine(13).FalconX = .tblCampLine(14).FalconX
                        .tblCampLine(13).FalconY = .tblCampLine(14).FalconY
                        .tblCampLine(13).FalconZ = .tblCampLine(14).FalconZ
                        .tblMissionLine(13).FalconX = .tblMissionLine(14).FalconX
                        .tblMissionLine(13).FalconY = .tblMissionLine(14).FalconY
                        .tblMissionLine(13).FalconZ = .tblMissionLine(14).FalconZ
                        .tblCampLine(14).FalconX = .tblCampLine(15).FalconX
                        .tblCampLine(14).FalconY = .tblCampLine(15).FalconY
                        .tblCampLine(14).FalconZ = .tblCampLine(15).FalconZ
                        .tblMissionLine(14).FalconX = .tblMissionLine(15).FalconX
                        .tblMissionLine(14).FalconY = .tblMissionLine(15).FalconY
                        .tblMissionLine(14).FalconZ = .tblMissionLine(15).FalconZ
                        .tblCampLine(15).FalconX = .tblCampLine(16).FalconX
                        .tblCampLine(15).FalconY = .tblCampLine(16).FalconY
                        .tblCampLine(15).FalconZ = .tblCampLine(16).FalconZ
                        .tblMissionLine(15).FalconX = .tblMissionLine(16).FalconX
                        .tblMissionLine(15).FalconY = .tblMissionLine(16).FalconY
                        .tblMissionLine(15).FalconZ = .tblMissionLine(16).FalconZ
                        .tblCampLine(16).FalconX = .tblCampLine(17).FalconX
                        .tblCampLine(16).FalconY = .tblCampLine(17).FalconY
                        .tblCampLine(16).FalconZ = .tblCampLine(17).FalconZ
                        .tblMissionLine(16).FalconX = .tblMissionLine(17).FalconX
                        .tblMissionLine(16).FalconY = .tblMissionLine(17).FalconY
                        .tblMissionLine(16).FalconZ = .tblMissionLine(17).FalconZ
                        .tblCampLine(17).FalconX = 0
                        .tblCampLine(17).FalconY = 0
                        .tblCampLine(17).FalconZ = 0
                        .tblMissionLine(17).FalconX = 0
                        .tblMissionLine(17).FalconY = 0
                        .tblMissionLine(17).FalconZ = 0
                    End If
                    ' P1 of this line is slot 12. Five copies per table move slots 13 to 17 up,
                    ' then slot 17 is cleared; slot 11 of the previous line is never read.
                    If chbDel_P1.CheckState = CheckState.Checked Then
                        .tblCampLine(12).FalconX = .tblCampLine(13).FalconX
                        .tblCampLine(12).FalconY = .tblCampLine(13).FalconY
                        .tblCampLine(12).FalconZ = .tblCampLine(13).FalconZ
                        .tblMissionLine(12).FalconX = .tblMissionLine(13).FalconX
                        .tblMissionLine(12).FalconY = .tblMissionLine(13).FalconY
                        .tblMissionLine(12).FalconZ = .tblMissionLine(13).FalconZ
                        .tblCampLine(13).FalconX = .tblCampLine(14).FalconX
                        .tblCampLine(13).FalconY = .tblCampLine(14).FalconY
                        .tblCampLine(13).FalconZ = .tblCampLine(14).FalconZ
                        .tblMissionLine(13).FalconX = .tblMissionLine(14).FalconX
                        .tblMissionLine(13).FalconY = .tblMissionLine(14).FalconY
                        .tblMissionLine(13).FalconZ = .tblMissionLine(14).FalconZ
                        .tblCampLine(14).FalconX = .tblCampLine(15).FalconX
                        .tblCampLine(14).FalconY = .tblCampLine(15).FalconY
                        .tblCampLine(14).FalconZ = .tblCampLine(15).FalconZ
                        .tblMissionLine(14).FalconX = .tblMissionLine(15).FalconX
                        .tblMissionLine(14).FalconY = .tblMissionLine(15).FalconY
                        .tblMissionLine(14).FalconZ = .tblMissionLine(15).FalconZ
                        .tblCampLine(15).FalconX = .tblCampLine(16).FalconX
                        .tblCampLine(15).FalconY = .tblCampLine(16).FalconY
                        .tblCampLine(15).FalconZ = .tblCampLine(16).FalconZ
                        .tblMissionLine(15).FalconX = .tblMissionLine(16).FalconX
                        .tblMissionLine(15).FalconY = .tblMissionLine(16).FalconY
                        .tblMissionLine(15).FalconZ = .tblMissionLine(16).FalconZ
                        ' Slot 16 is the last slot to receive a copy. Slot 17 only gives its point
                        ' away and is then cleared, so after this branch slot 17 is 0.
                        .tblCampLine(16).FalconX = .tblCampLine(17).FalconX
                        .tblCampLine(16).FalconY = .tblCampLine(17).FalconY
                        .tblCampLine(16).FalconZ = .tblCampLine(17).FalconZ
                        .tblMissionLine(16).FalconX = .tblMissionLine(17).FalconX
                        .tblMissionLine(16).FalconY = .tblMissionLine(17).FalconY
                        .tblMissionLine(16).FalconZ = .tblMissionLine(17).FalconZ
                        .tblCampLine(17).FalconX = 0
                        .tblCampLine(17).FalconY = 0
                        .tblCampLine(17).FalconZ = 0
                        .tblMissionLine(17).FalconX = 0
                        .tblMissionLine(17).FalconY = 0
                        .tblMissionLine(17).FalconZ = 0
                    End If
                ' This case raises every index by 18, covering slots 18 to 23. Slot 23 is the
                ' highest index this method touches, so both tables must hold at least 24 entries
                ' or these assignments fail.
                Case 4 'Delete Final line
                    ' P6 of the Final line is slot 23, the highest index this method uses.
                    ' Clearing it needs no shift.
                    If chbDel_P6.CheckState = CheckState.Checked Then
                        .tblCampLine(23).FalconX = 0
                        .tblCampLine(23).FalconY = 0
                        .tblCampLine(23).FalconZ = 0
                        .tblMissionLine(23).FalconX = 0
                        .tblMissionLine(23).FalconY = 0
                        .tblMissionLine(23).FalconZ = 0
                    End If
                    ' Removing P5 of this line moves slot 23 into slot 22, then clears slot 23.
                    If chbDel_P5.CheckState = CheckState.Checked Then
                        ' With A B C D E F in slots 18 to 23 and only P5 ticked, slot 22 takes F
                        ' and slot 23 is cleared, giving A B C D F 0.
                        .tblCampLine(22).FalconX = .tblCampLine(23).FalconX
                        .tblCampLine(22).FalconY = .tblCampLine(23).FalconY
                        .tblCampLine(22).FalconZ = .tblCampLine(23).FalconZ
                        .tblMissionLine(22).FalconX = .tblMissionLine(23).FalconX
                        .tblMissionLine(22).FalconY = .tblMissionLine(23).FalconY
                        .tblMissionLine(22).FalconZ = .tblMissionLine(23).FalconZ
                        .tblCampLine(23).FalconX = 0
                        .tblCampLine(23).FalconY = 0
                        .tblCampLine(23).FalconZ = 0
                        .tblMissionLine(23).FalconX = 0
                        .tblMissionLine(23).FalconY = 0
                        .tblMissionLine(23).FalconZ = 0
                    End If
                    ' P4 of this line is slot 21. Slots 22 and 23 each move down one index before
                    ' slot 23 is cleared.
                    If chbDel_P4.CheckState = CheckState.Checked Then
                        .tblCampLine(21).FalconX = .tblCampLine(22).FalconX
                        .tblCampLine(21).FalconY = .tblCampLine(22).FalconY
                        .tblCampLine(21).FalconZ = .tblCampLine(22).FalconZ
                        .tblMissionLine(21).FalconX = .tblMissionLine(22).FalconX
                        .tblMissionLine(21).FalconY = .tblMissionLine(22).FalconY
                        .tblMissionLine(21).FalconZ = .tblMissionLine(22).FalconZ
                        .tblCampLine(22).FalconX = .tblCampLine(23).FalconX
                        .tblCampLine(22).FalconY = .tblCampLine(23).FalconY
                        .tblCampLine(22).FalconZ = .tblCampLine(23).FalconZ
                        .tblMissionLine(22).FalconX = .tblMissionLine(23).FalconX
                        .tblMissionLine(22).FalconY = .tblMissionLine(23).FalconY
                        .tblMissionLine(22).FalconZ = .tblMissionLine(23).FalconZ
                        .tblCampLine(23).FalconX = 0
                        .tblCampLine(23).FalconY = 0
                        .tblCampLine(23).FalconZ = 0
                        .tblMissionLine(23).FalconX = 0
                        .tblMissionLine(23).FalconY = 0
                        .tblMissionLine(23).FalconZ = 0
                    End If
                    ' P3 of this line is slot 20. With P3 and P5 ticked on A B C D E F, P5 runs
                    ' first and gives A B C D F 0; then P3 gives A B D F 0 0, dropping C and E.
                    If chbDel_P3.CheckState = CheckState.Checked Then
                        .tblCampLine(20).FalconX = .tblCampLine(21).FalconX
                        .tblCampLine(20).FalconY = .tblCampLine(21).FalconY
                        .tblCampLine(20).FalconZ = .tblCampLine(21).FalconZ
                        .tblMissionLine(20).FalconX = .tblMissionLine(21).FalconX
                        .tblMissionLine(20).FalconY = .tblMissionLine(21).FalconY
                        .tblMissionLine(20).FalconZ = .tblMissionLine(21).FalconZ
                        .tblCampLine(21).FalconX = .tblCampLine(22).FalconX
                        .tblCampLine(21).FalconY = .tblCampLine(22).FalconY
                        .tblCampLine(21).FalconZ = .tblCampLine(22).FalconZ
                        .tblMissionLine(21).FalconX = .tblMissionLine(22).FalconX
                        .tblMissionLine(21).FalconY = .tblMissionLine(22).FalconY
                        .tblMissionLine(21).FalconZ = .tblMissionLine(22).FalconZ
                        .tblCampLine(22).FalconX = .tblCampLine(23).FalconX
                        .tblCampLine(22).FalconY = .tblCampLine(23).FalconY
                        .tblCampLine(22).FalconZ = .tblCampLine(23).FalconZ
                        .tblMissionLine(22).FalconX = .tblMissionLine(23).FalconX
                        .tblMissionLine(22).FalconY = .tblMissionLine(23).FalconY
                        .tblMissionLine(22).FalconZ = .tblMissionLine(23).FalconZ
                        .tblCampLine(23).FalconX = 0
                        .tblCampLine(23).FalconY = 0
                        .tblCampLine(23).FalconZ = 0
                        .tblMissionLine(23).FalconX = 0
                        .tblMissionLine(23).FalconY = 0
                        .tblMissionLine(23).FalconZ = 0
                    End If
                    ' P2 of this line is slot 19. Four copies per table run from slot 20 up to
                    ' slot 23, and then slot 23 is cleared.
                    If chbDel_P2.CheckState = CheckState.Checked Then
                        .tblCampLine(19).FalconX = .tblCampLine(20).FalconX
                        .tblCampLine(19).FalconY = .tblCampLine(20).FalconY
                        .tblCampLine(19).FalconZ = .tblCampLine(20).FalconZ
                        .tblMissionLine(19).FalconX = .tblMissionLine(20).FalconX
                        .tblMissionLine(19).FalconY = .tblMissionLine(20).FalconY
                        .tblMissionLine(19).FalconZ = .tblMissionLine(20).FalconZ
                        .tblCampLine(20).FalconX = .tblCampLine(21).FalconX
                        .tblCampLine(20).FalconY = .tblCampLine(21).FalconY
                        .tblCampLine(20).FalconZ = .tblCampLine(21).FalconZ
                        .tblMissionLine(20).FalconX = .tblMissionLine(21).FalconX
                        .tblMissionLine(20).FalconY = .tblMissionLine(21).FalconY
                        .tblMissionLine(20).FalconZ = .tblMissionLine(21).FalconZ
                        .tblCampLine(21).FalconX = .tblCampLine(22).FalconX
                        .tblCampLine(21).FalconY = .tblCampLine(22).FalconY
                        .tblCampLine(21).FalconZ = .tblCampLine(22).FalconZ
                        .tblMissionLine(21).FalconX = .tblMissionLine(22).FalconX
                        .tblMissionLine(21).FalconY = .tblMissionLine(22).FalconY
                        .tblMissionLine(21).FalconZ = .tblMissionLine(22).FalconZ
                        .tblCampLine(22).FalconX = .tblCampLine(23).FalconX
                        .tblCampLine(22).FalconY = .tblCampLine(23).FalconY
                        .tblCampLine(22).FalconZ = .tblCampLine(23).FalconZ
                        .tblMissionLine(22).FalconX = .tblMissionLine(23).FalconX
                        .tblMissionLine(22).FalconY = .tblMissionLine(23).FalconY
                        .tblMissionLine(22).FalconZ = .tblMissionLine(23).FalconZ
                        .tblCampLine(23).FalconX = 0
                        .tblCampLine(23).FalconY = 0
                        .tblCampLine(23).FalconZ = 0
                        .tblMissionLine(23).FalconX = 0
                        .tblMissionLine(23).FalconY = 0
                        .tblMissionLine(23).FalconZ = 0
                    End If
                    ' P1 of this line is slot 18. Five copies per table reach slot 23, which is
                    ' then cleared.
                    If chbDel_P1.CheckState = CheckState.Checked Then
                        .tblCampLine(18).FalconX = .tblCampLine(19).FalconX
                        .tblCampLine(18).FalconY = .tblCampLine(19).FalconY
                        .tblCampLine(18).FalconZ = .tblCampLine(19).FalconZ
                        ' The mission table's slot 18 is overwritten just as the campaign table's
                        ' was, so the point that was P1 is gone from both once this pair of copies
                        ' runs.
                        .tblMissionLine(18).FalconX = .tblMissionLine(19).FalconX
                        .tblMissionLine(18).FalconY = .tblMissionLine(19).FalconY
                        .tblMissionLine(18).FalconZ = .tblMissionLine(19).FalconZ
                        .tblCampLine(19).FalconX = .tblCampLine(20).FalconX
                        .tblCampLine(19).FalconY = .tblCampLine(20).FalconY
                        .tblCampLine(19).FalconZ = .tblCampLine(20).FalconZ
                        .tblMissionLine(19).FalconX = .tblMissionLine(20).FalconX
                        .tblMissionLine(19).FalconY = .tblMissionLine(20).FalconY
                        .tblMissionLine(19).FalconZ = .tblMissionLine(20).FalconZ
                        .tblCampLine(20).FalconX = .tblCampLine(21).FalconX
                        .tblCampLine(20).FalconY = .tblCampLine(21).FalconY
                        .tblCampLine(20).FalconZ = .tblCampLine(21).FalconZ
                        .tblMissionLine(20).FalconX = .tblMissionLine(21).FalconX
                        .tblMissionLine(20).FalconY = .tblMissionLine(21).FalconY
                        .tblMissionLine(20).FalconZ = .tblMissionLine(21).FalconZ
                        .tblCampLine(21).FalconX = .tblCampLine(22).FalconX
                        .tblCampLine(21).FalconY = .tblCampLine(22).FalconY
                        .tblCampLine(21).FalconZ = .tblCampLine(22).FalconZ
                        .tblMissionLine(21).FalconX = .tblMissionLine(22).FalconX
                        .tblMissionLine(21).FalconY = .tblMissionLine(22).FalconY
                        .tblMissionLine(21).FalconZ = .tblMissionLine(22).FalconZ
                        .tblCampLine(22).FalconX = .tblCampLine(23).FalconX
                        .tblCampLine(22).FalconY = .tblCampLine(23).FalconY
                        .tblCampLine(22).FalconZ = .tblCampLine(23).FalconZ
                        .tblMissionLine(22).FalconX = .tblMissionLine(23).FalconX
                        .tblMissionLine(22).FalconY = .tblMissionLine(23).FalconY
                        .tblMissionLine(22).FalconZ = .tblMissionLine(23).FalconZ
                        ' Each removal brings in one 0 at the block's end, so removing k points
                        ' always leaves the last k slots of the block at 0. For example, ticking
                        ' P2 and P4 leaves slots 22 and 23 at 0.
                        .tblCampLine(23).FalconX = 0
                        .tblCampLine(23).FalconY = 0
                        .tblCampLine(23).FalconZ = 0
                        .tblMissionLine(23).FalconX = 0
                        .tblMissionLine(23).FalconY = 0
                        .tblMissionLine(23).FalconZ = 0
                    End If
            End Select

            ' The coordinate refresh runs once, after the Select, so it works from the final
            ' tables after all ticked removals rather than a half-shifted line. It also runs when
            ' no box was ticked or intLine matched no case.
            .cntDTC.GetCallsignCoords()
            ' GetMissionCoords follows GetCallsignCoords on every path. These two calls are the
            ' only ones this method makes after changing the tables, so the removals reach cntDTC
            ' only through them.
            .cntDTC.GetMissionCoords()
            ' Setting DialogResult to OK closes a form shown with ShowDialog and reports OK to the
            ' caller. It is set on every path through this method, so OK alone does not mean that
            ' any point was removed.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End With
    End Sub
End Class
