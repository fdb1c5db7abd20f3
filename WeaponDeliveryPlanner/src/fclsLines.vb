Partial Public Class fclsLines
    Inherits System.Windows.Forms.Form

#Region "Adding"
    ''' <summary>
    ''' Add stores the cursor position, fclsMain.CurFeet, as one point of one of four lines in both
    ''' fclsMain.tblCampLine and fclsMain.tblMissionLine. Each line owns six rows in a row, so the
    ''' row is (intLine - 1) * 6 + (box number - 1). For example, intLine 3 with box P4 checked
    ''' gives 2 * 6 + 3 = row 15. Rows 0 to 23 are the only ones touched, so both tables must hold
    ''' at least 24 rows or the indexing fails. After the write, both coordinate readers on cntDTC
    ''' run and the dialog result is set.
    ''' </summary>
    Private Sub Add()
        ' Only intLine values 1 to 4 match a case. Any other value writes nothing, yet the refresh
        ' and the OK result below still run.
        Select Case fclsMain.intLine

            Case 1
                ' The checks form an ElseIf chain, so only the lowest checked point box is used;
                ' with P2 and P5 both checked, only P2 is written. With none checked, no point is
                ' stored, but the link copy and the refresh still run.
                If chbAdd_P1.CheckState = CheckState.Checked Then
                    ' X and Y come straight from CurFeet. Height is always stored as 0, so any
                    ' earlier Z on the row is dropped.
                    fclsMain.tblCampLine(0).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblCampLine(0).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblCampLine(0).FalconZ = 0
                    ' The mission row gets the same values as the campaign row with the same
                    ' index. Both tables must be written together to stay matched, since the link
                    ' copy below reads each table on its own.
                    fclsMain.tblMissionLine(0).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblMissionLine(0).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblMissionLine(0).FalconZ = 0
                ElseIf chbAdd_P2.CheckState = CheckState.Checked Then
                    ' P2 maps to row 1. The same six assignments are repeated for every point of
                    ' every line, so a change to how a point is stored, such as keeping a height,
                    ' has to be made in all 24 blocks and in both tables.
                    fclsMain.tblCampLine(1).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblCampLine(1).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblCampLine(1).FalconZ = 0
                    fclsMain.tblMissionLine(1).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblMissionLine(1).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblMissionLine(1).FalconZ = 0
                ElseIf chbAdd_P3.CheckState = CheckState.Checked Then
                    fclsMain.tblCampLine(2).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblCampLine(2).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblCampLine(2).FalconZ = 0
                    fclsMain.tblMissionLine(2).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblMissionLine(2).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblMissionLine(2).FalconZ = 0
                ElseIf chbAdd_P4.CheckState = CheckState.Checked Then
                    fclsMain.tblCampLine(3).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblCampLine(3).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblCampLine(3).FalconZ = 0
                    fclsMain.tblMissionLine(3).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblMissionLine(3).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblMissionLine(3).FalconZ = 0
                ElseIf chbAdd_P5.CheckState = CheckState.Checked Then
                    ' P5 is row 4. Each branch fills both tables from the one CurFeet value, so a
                    ' point placed here is equal in the two tables right after this call.
                    fclsMain.tblCampLine(4).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblCampLine(4).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblCampLine(4).FalconZ = 0
                    fclsMain.tblMissionLine(4).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblMissionLine(4).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblMissionLine(4).FalconZ = 0
                ElseIf chbAdd_P6.CheckState = CheckState.Checked Then
                    fclsMain.tblCampLine(5).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblCampLine(5).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblCampLine(5).FalconZ = 0
                    fclsMain.tblMissionLine(5).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblMissionLine(5).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblMissionLine(5).FalconZ = 0
                End If
                ' This runs after the point write, so a new point 1 is copied onto point 6 at
                ' once. If point 6 itself was just placed, point 1 overwrites it here. Each table
                ' copies from its own row 0, so the two tables agree on point 6 only if their
                ' first points already did.
                If chbLink.CheckState = CheckState.Checked Then
                    fclsMain.tblCampLine(5).FalconX = fclsMain.tblCampLine(0).FalconX
                    fclsMain.tblCampLine(5).FalconY = fclsMain.tblCampLine(0).FalconY
                    fclsMain.tblCampLine(5).FalconZ = fclsMain.tblCampLine(0).FalconZ
                    fclsMain.tblMissionLine(5).FalconX = fclsMain.tblMissionLine(0).FalconX
                    fclsMain.tblMissionLine(5).FalconY = fclsMain.tblMissionLine(0).FalconY
                    fclsMain.tblMissionLine(5).FalconZ = fclsMain.tblMissionLine(0).FalconZ
                End If


            Case 2
                ' The boxes are read afresh on each call, and nothing in this method clears them.
                ' A box left checked therefore selects the same point again the next time Add
                ' runs.
                If chbAdd_P1.CheckState = CheckState.Checked Then
                    fclsMain.tblCampLine(6).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblCampLine(6).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblCampLine(6).FalconZ = 0
                    fclsMain.tblMissionLine(6).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblMissionLine(6).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblMissionLine(6).FalconZ = 0
                ElseIf chbAdd_P2.CheckState = CheckState.Checked Then
                    fclsMain.tblCampLine(7).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblCampLine(7).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblCampLine(7).FalconZ = 0
                    fclsMain.tblMissionLine(7).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblMissionLine(7).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblMissionLine(7).FalconZ = 0
                ElseIf chbAdd_P3.CheckState = CheckState.Checked Then
                    fclsMain.tblCampLine(8).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblCampLine(8).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblCampLine(8).FalconZ = 0
                    fclsMain.tblMissionLine(8).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblMissionLine(8).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblMissionLine(8).FalconZ = 0
                ElseIf chbAdd_P4.CheckState = CheckState.Checked Then
                    fclsMain.tblCampLine(9).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblCampLine(9).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblCampLine(9).FalconZ = 0
                    fclsMain.tblMissionLine(9).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblMissionLine(9).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblMissionLine(9).FalconZ = 0
                ElseIf chbAdd_P5.CheckState = CheckState.Checked Then
                    fclsMain.tblCampLine(10).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblCampLine(10).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblCampLine(10).FalconZ = 0
                    fclsMain.tblMissionLine(10).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblMissionLine(10).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblMissionLine(10).FalconZ = 0
                ElseIf chbAdd_P6.CheckState = CheckState.Checked Then
                    fclsMain.tblCampLine(11).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblCampLine(11).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblCampLine(11).FalconZ = 0
                    fclsMain.tblMissionLine(11).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblMissionLine(11).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblMissionLine(11).FalconZ = 0
                End If
                If chbLink.CheckState = CheckState.Checked Then
                    fclsMain.tblCampLine(11).FalconX = fclsMain.tblCampLine(6).FalconX
                    fclsMain.tblCampLine(11).FalconY = fclsMain.tblCampLine(6).FalconY
                    fclsMain.tblCampLine(11).FalconZ = fclsMain.tblCampLine(6).FalconZ
                    fclsMain.tblMissionLine(11).FalconX = fclsMain.tblMissionLine(6).FalconX
                    fclsMain.tblMissionLine(11).FalconY = fclsMain.tblMissionLine(6).FalconY
                    fclsMain.tblMissionLine(11).FalconZ = fclsMain.tblMissionLine(6).FalconZ
                End If


            Case 3
                If chbAdd_P1.CheckState = CheckState.Checked Then
                    fclsMain.tblCampLine(12).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblCampLine(12).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblCampLine(12).FalconZ = 0
                    fclsMain.tblMissionLine(12).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblMissionLine(12).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblMissionLine(12).FalconZ = 0
                ElseIf chbAdd_P2.CheckState = CheckState.Checked Then
                    fclsMain.tblCampLine(13).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblCampLine(13).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblCampLine(13).FalconZ = 0
                    fclsMain.tblMissionLine(13).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblMissionLine(13).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblMissionLine(13).FalconZ = 0
                ElseIf chbAdd_P3.CheckState = CheckState.Checked Then
                    fclsMain.tblCampLine(14).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblCampLine(14).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblCampLine(14).FalconZ = 0
                    fclsMain.tblMissionLine(14).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblMissionLine(14).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblMissionLine(14).FalconZ = 0
                ElseIf chbAdd_P4.CheckState = CheckState.Checked Then
                    fclsMain.tblCampLine(15).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblCampLine(15).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblCampLine(15).FalconZ = 0
                    fclsMain.tblMissionLine(15).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblMissionLine(15).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblMissionLine(15).FalconZ = 0
                ElseIf chbAdd_P5.CheckState = CheckState.Checked Then
                    fclsMain.tblCampLine(16).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblCampLine(16).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblCampLine(16).FalconZ = 0
                    fclsMain.tblMissionLine(16).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblMissionLine(16).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblMissionLine(16).FalconZ = 0
                ElseIf chbAdd_P6.CheckState = CheckState.Checked Then
                    fclsMain.tblCampLine(17).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblCampLine(17).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblCampLine(17).FalconZ = 0
                    fclsMain.tblMissionLine(17).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblMissionLine(17).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblMissionLine(17).FalconZ = 0
                End If
                If chbLink.CheckState = CheckState.Checked Then
                    fclsMain.tblCampLine(17).FalconX = fclsMain.tblCampLine(12).FalconX
                    fclsMain.tblCampLine(17).FalconY = fclsMain.tblCampLine(12).FalconY
                    fclsMain.tblCampLine(17).FalconZ = fclsMain.tblCampLine(12).FalconZ
                    fclsMain.tblMissionLine(17).FalconX = fclsMain.tblMissionLine(12).FalconX
                    fclsMain.tblMissionLine(17).FalconY = fclsMain.tblMissionLine(12).FalconY
                    fclsMain.tblMissionLine(17).FalconZ = fclsMain.tblMissionLine(12).FalconZ
                End If


            Case 4
                If chbAdd_P1.CheckState = CheckState.Checked Then
                    fclsMain.tblCampLine(18).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblCampLine(18).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblCampLine(18).FalconZ = 0
                    fclsMain.tblMissionLine(18).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblMissionLine(18).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblMissionLine(18).FalconZ = 0
                ElseIf chbAdd_P2.CheckState = CheckState.Checked Then
                    ' For example, intLine 4 with P2 checked and CurFeet at X 40000, Y 52000
                    ' writes 40000, 52000, 0 into row 19 of both tables before the link step, and
                    ' nothing else.
                    fclsMain.tblCampLine(19).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblCampLine(19).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblCampLine(19).FalconZ = 0
                    fclsMain.tblMissionLine(19).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblMissionLine(19).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblMissionLine(19).FalconZ = 0
                ElseIf chbAdd_P3.CheckState = CheckState.Checked Then
                    fclsMain.tblCampLine(20).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblCampLine(20).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblCampLine(20).FalconZ = 0
                    fclsMain.tblMissionLine(20).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblMissionLine(20).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblMissionLine(20).FalconZ = 0
                ElseIf chbAdd_P4.CheckState = CheckState.Checked Then
                    fclsMain.tblCampLine(21).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblCampLine(21).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblCampLine(21).FalconZ = 0
                    fclsMain.tblMissionLine(21).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblMissionLine(21).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblMissionLine(21).FalconZ = 0
                ElseIf chbAdd_P5.CheckState = CheckState.Checked Then
                    fclsMain.tblCampLine(22).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblCampLine(22).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblCampLine(22).FalconZ = 0
                    fclsMain.tblMissionLine(22).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblMissionLine(22).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblMissionLine(22).FalconZ = 0
                ElseIf chbAdd_P6.CheckState = CheckState.Checked Then
                    ' Row 23 is the last row of either table that this method writes.
                    fclsMain.tblCampLine(23).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblCampLine(23).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblCampLine(23).FalconZ = 0
                    fclsMain.tblMissionLine(23).FalconX = fclsMain.CurFeet.X
                    fclsMain.tblMissionLine(23).FalconY = fclsMain.CurFeet.Y
                    fclsMain.tblMissionLine(23).FalconZ = 0
                End If
                ' Row 18 is copied onto row 23. This keeps the same order as the other lines: the
                ' copy runs after placement, so a point 1 placed on this call reaches point 6 on
                ' the same call.
                If chbLink.CheckState = CheckState.Checked Then
                    fclsMain.tblCampLine(23).FalconX = fclsMain.tblCampLine(18).FalconX
                    fclsMain.tblCampLine(23).FalconY = fclsMain.tblCampLine(18).FalconY
                    fclsMain.tblCampLine(23).FalconZ = fclsMain.tblCampLine(18).FalconZ
                    fclsMain.tblMissionLine(23).FalconX = fclsMain.tblMissionLine(18).FalconX
                    fclsMain.tblMissionLine(23).FalconY = fclsMain.tblMissionLine(18).FalconY
                    fclsMain.tblMissionLine(23).FalconZ = fclsMain.tblMissionLine(18).FalconZ
                End If


        End Select

        ' This is called after both tables and the link copy are done, so the cartridge reads the
        ' final values. It runs on every call, including when nothing was stored.
        fclsMain.cntDTC.GetCallsignCoords()
        ' The mission reader runs after the callsign reader. Every point write above updates both
        ' tables before either reader runs, so neither sees one table changed without the other.
        fclsMain.cntDTC.GetMissionCoords()

        ' Setting DialogResult on a form shown with ShowDialog closes it and hands OK to the
        ' caller. OK is returned even when no point was written.
        DialogResult = DialogResult.OK

    End Sub
#End Region

End Class
