' Maintains the loadout on each hardpoint for up to four aircraft in a flight, and the list of
' stores that can be carried. FillStores builds StoresList from m_WeaponDataEntries and
' m_classTableEntries. It adds one entry per weapon that fits at least one hardpoint, holding the
' weapon's maximum count for each of hardpoints 1 to 15. FillLoadoutTable looks up a weapon's
' class in that list, writes the weapon, count, pylon and rack into one LoadoutTable slot of the
' m_PilotSeat aircraft, copies the slot to the other flagged seats and shows the count in
' dgvLoadOut. StoresList must be filled first, or every weapon's Type stays 0. While blnLoading is
' True, totals and labels are not recomputed after each change.
Option Strict Off
Option Explicit On

Imports BMSUtils
Imports dbwdp
Partial Public Class fclsLoadout
	Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Sets hardpoint Hpt of the m_PilotSeat aircraft to Amount of weapon WpnID, then mirrors that
    ''' slot into the other seats of the flight. WpnID is an index into m_WeaponDataEntries, and Hpt
    ''' is an index into LoadoutTable. Ac picks which seat index is left out of the mirroring. For
    ''' Ac = 1 with blnLead, blnElmLead and blnElmWing all True, seats 0, 2 and 3 get the slot and
    ''' seat 1 does not. ColumnIdex together with the form's ActiveRow addresses the grid cell that
    ''' shows the count.
    ''' </summary>
    Private Sub FillLoadoutTable(ByVal Ac As Integer, ByVal WpnID As Integer, ByVal Amount As Integer, ByVal Hpt As Integer, ByVal ColumnIdex As Integer)

        ' Class taken from the weapon's StoresList entry; it stays 0 when WpnID has no entry
        ' there.
        Dim Class3 As Integer
        Dim RG As Integer
        Dim Pylon As Integer
        Dim AmtX As Integer
        ' Position of WpnID in StoresList, or -1 until the search below finds a match.
        Dim StoreItem As Integer = -1
        Dim tmpMaxPwr As Integer

        ' A count of zero or less clears the hardpoint and returns early, so everything below this
        ' block runs only with a positive Amount. WeaponCount keeps Amount as given, so a negative
        ' value is stored as is, while WeaponID and Type become 0 and Pylon and Rack -1 (none).
        If Amount <= 0 Then
            Aircraft(m_PilotSeat).LoadoutTable(Hpt).WeaponID = 0
            Aircraft(m_PilotSeat).LoadoutTable(Hpt).WeaponCount = Amount
            Aircraft(m_PilotSeat).LoadoutTable(Hpt).Pylon = -1
            Aircraft(m_PilotSeat).LoadoutTable(Hpt).Rack = -1
            Aircraft(m_PilotSeat).LoadoutTable(Hpt).Type = 0

            ' Every copy reads from the m_PilotSeat slot just cleared; Ac only decides which of
            ' seats 0 to 3 is skipped. An Ac outside 0 to 3 copies nothing. Each other seat is
            ' written only when its own flag is True, so seats whose flags are False keep their
            ' previous loadout on this hardpoint.
            If Ac = 0 Then
                If blnWing = True Then
                    Aircraft(1).LoadoutTable(Hpt).WeaponID = Aircraft(m_PilotSeat).LoadoutTable(Hpt).WeaponID
                    Aircraft(1).LoadoutTable(Hpt).WeaponCount = Aircraft(m_PilotSeat).LoadoutTable(Hpt).WeaponCount
                    Aircraft(1).LoadoutTable(Hpt).Pylon = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Pylon
                    Aircraft(1).LoadoutTable(Hpt).Rack = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Rack
                    Aircraft(1).LoadoutTable(Hpt).Type = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Type
                End If
                If blnElmLead = True Then
                    Aircraft(2).LoadoutTable(Hpt).WeaponID = Aircraft(m_PilotSeat).LoadoutTable(Hpt).WeaponID
                    Aircraft(2).LoadoutTable(Hpt).WeaponCount = Aircraft(m_PilotSeat).LoadoutTable(Hpt).WeaponCount
                    Aircraft(2).LoadoutTable(Hpt).Pylon = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Pylon
                    Aircraft(2).LoadoutTable(Hpt).Rack = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Rack
                    Aircraft(2).LoadoutTable(Hpt).Type = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Type
                End If
                If blnElmWing = True Then
                    Aircraft(3).LoadoutTable(Hpt).WeaponID = Aircraft(m_PilotSeat).LoadoutTable(Hpt).WeaponID
                    Aircraft(3).LoadoutTable(Hpt).WeaponCount = Aircraft(m_PilotSeat).LoadoutTable(Hpt).WeaponCount
                    Aircraft(3).LoadoutTable(Hpt).Pylon = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Pylon
                    Aircraft(3).LoadoutTable(Hpt).Rack = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Rack
                    Aircraft(3).LoadoutTable(Hpt).Type = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Type
                End If
            ElseIf Ac = 1 Then
                If blnLead = True Then
                    Aircraft(0).LoadoutTable(Hpt).WeaponID = Aircraft(m_PilotSeat).LoadoutTable(Hpt).WeaponID
                    Aircraft(0).LoadoutTable(Hpt).WeaponCount = Aircraft(m_PilotSeat).LoadoutTable(Hpt).WeaponCount
                    Aircraft(0).LoadoutTable(Hpt).Pylon = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Pylon
                    Aircraft(0).LoadoutTable(Hpt).Rack = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Rack
                    Aircraft(0).LoadoutTable(Hpt).Type = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Type
                End If
                If blnElmLead = True Then
                    Aircraft(2).LoadoutTable(Hpt).WeaponID = Aircraft(m_PilotSeat).LoadoutTable(Hpt).WeaponID
                    Aircraft(2).LoadoutTable(Hpt).WeaponCount = Aircraft(m_PilotSeat).LoadoutTable(Hpt).WeaponCount
                    Aircraft(2).LoadoutTable(Hpt).Pylon = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Pylon
                    Aircraft(2).LoadoutTable(Hpt).Rack = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Rack
                    Aircraft(2).LoadoutTable(Hpt).Type = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Type
                End If
                If blnElmWing = True Then
                    Aircraft(3).LoadoutTable(Hpt).WeaponID = Aircraft(m_PilotSeat).LoadoutTable(Hpt).WeaponID
                    Aircraft(3).LoadoutTable(Hpt).WeaponCount = Aircraft(m_PilotSeat).LoadoutTable(Hpt).WeaponCount
                    Aircraft(3).LoadoutTable(Hpt).Pylon = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Pylon
                    Aircraft(3).LoadoutTable(Hpt).Rack = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Rack
                    Aircraft(3).LoadoutTable(Hpt).Type = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Type
                End If
            ElseIf Ac = 2 Then
                If blnLead = True Then
                    Aircraft(0).LoadoutTable(Hpt).WeaponID = Aircraft(m_PilotSeat).LoadoutTable(Hpt).WeaponID
                    Aircraft(0).LoadoutTable(Hpt).WeaponCount = Aircraft(m_PilotSeat).LoadoutTable(Hpt).WeaponCount
                    Aircraft(0).LoadoutTable(Hpt).Pylon = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Pylon
                    Aircraft(0).LoadoutTable(Hpt).Rack = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Rack
                    Aircraft(0).LoadoutTable(Hpt).Type = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Type
                End If
                If blnWing = True Then
                    Aircraft(1).LoadoutTable(Hpt).WeaponID = Aircraft(m_PilotSeat).LoadoutTable(Hpt).WeaponID
                    Aircraft(1).LoadoutTable(Hpt).WeaponCount = Aircraft(m_PilotSeat).LoadoutTable(Hpt).WeaponCount
                    Aircraft(1).LoadoutTable(Hpt).Pylon = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Pylon
                    Aircraft(1).LoadoutTable(Hpt).Rack = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Rack
                    Aircraft(1).LoadoutTable(Hpt).Type = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Type
                End If
                If blnElmWing = True Then
                    Aircraft(3).LoadoutTable(Hpt).WeaponID = Aircraft(m_PilotSeat).LoadoutTable(Hpt).WeaponID
                    Aircraft(3).LoadoutTable(Hpt).WeaponCount = Aircraft(m_PilotSeat).LoadoutTable(Hpt).WeaponCount
                    Aircraft(3).LoadoutTable(Hpt).Pylon = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Pylon
                    Aircraft(3).LoadoutTable(Hpt).Rack = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Rack
                    Aircraft(3).LoadoutTable(Hpt).Type = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Type
                End If
            ElseIf Ac = 3 Then
                If blnLead = True Then
                    Aircraft(0).LoadoutTable(Hpt).WeaponID = Aircraft(m_PilotSeat).LoadoutTable(Hpt).WeaponID
                    Aircraft(0).LoadoutTable(Hpt).WeaponCount = Aircraft(m_PilotSeat).LoadoutTable(Hpt).WeaponCount
                    Aircraft(0).LoadoutTable(Hpt).Pylon = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Pylon
                    Aircraft(0).LoadoutTable(Hpt).Rack = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Rack
                    Aircraft(0).LoadoutTable(Hpt).Type = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Type
                End If
                If blnWing = True Then
                    Aircraft(1).LoadoutTable(Hpt).WeaponID = Aircraft(m_PilotSeat).LoadoutTable(Hpt).WeaponID
                    Aircraft(1).LoadoutTable(Hpt).WeaponCount = Aircraft(m_PilotSeat).LoadoutTable(Hpt).WeaponCount
                    Aircraft(1).LoadoutTable(Hpt).Pylon = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Pylon
                    Aircraft(1).LoadoutTable(Hpt).Rack = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Rack
                    Aircraft(1).LoadoutTable(Hpt).Type = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Type
                End If
                If blnElmLead = True Then
                    Aircraft(2).LoadoutTable(Hpt).WeaponID = Aircraft(m_PilotSeat).LoadoutTable(Hpt).WeaponID
                    Aircraft(2).LoadoutTable(Hpt).WeaponCount = Aircraft(m_PilotSeat).LoadoutTable(Hpt).WeaponCount
                    Aircraft(2).LoadoutTable(Hpt).Pylon = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Pylon
                    Aircraft(2).LoadoutTable(Hpt).Rack = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Rack
                    Aircraft(2).LoadoutTable(Hpt).Type = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Type
                End If
            End If

            ' Both grid bounds are checked before the write, so clearing still works when the grid
            ' has no rows yet or ColumnIdex is past the last column.
            If dgvLoadOut.ColumnCount > ColumnIdex And dgvLoadOut.RowCount > ActiveRow Then
                dgvLoadOut.Item(ColumnIdex, ActiveRow).Value = "X"
            End If

            ' While blnLoading is True, the stores tally, weight, drag, fuel and label refresh are
            ' skipped, so a bulk load does not recompute once per hardpoint.
            If blnLoading = False Then
                TallyStores()
                WeightsDragsFuel()
                FillLabels()
            End If
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            Exit Sub
        End If

        L.FixName(m_WeaponDataEntries(WpnID).Name)
        tmpMaxPwr = m_WeaponDataEntries(WpnID).Rackgroup

        'Get Stores Class
        For j As Integer = 0 To StoresList.Length - 1
            ' Linear search where the first entry whose ID equals WpnID wins. FillStores sets ID
            ' to the weapon's index in m_WeaponDataEntries, so WpnID must be that same index for a
            ' match.
            If WpnID = StoresList(j).ID Then
                ' StoresList holds Type as a Short; it is widened here, and this value becomes the
                ' slot's Type below.
                Class3 = CType(StoresList(j).Type, Integer)
                StoreItem = j
                Exit For
            End If
        Next

        'get amount of stores
        If StoreItem <> -1 Then
            ' Only hardpoints 1 to 15 have a per-hardpoint maximum in StoresList, so any other
            ' Hpt, or a weapon not in the list, leaves AmtX at 0. Example: Hpt = 4 reads
            ' HardPoint4, which is the value GetMaxOcc(4, WpnID) returned when FillStores built
            ' the list.
            Select Case Hpt
                Case 1
                    AmtX = StoresList(StoreItem).HardPoint1
                Case 2
                    AmtX = StoresList(StoreItem).HardPoint2
                Case 3
                    AmtX = StoresList(StoreItem).HardPoint3
                Case 4
                    AmtX = StoresList(StoreItem).HardPoint4
                Case 5
                    AmtX = StoresList(StoreItem).HardPoint5
                Case 6
                    AmtX = StoresList(StoreItem).HardPoint6
                Case 7
                    AmtX = StoresList(StoreItem).HardPoint7
                Case 8
                    AmtX = StoresList(StoreItem).HardPoint8
                Case 9
                    AmtX = StoresList(StoreItem).HardPoint9
                Case 10
                    AmtX = StoresList(StoreItem).HardPoint10
                Case 11
                    AmtX = StoresList(StoreItem).HardPoint11
                Case 12
                    AmtX = StoresList(StoreItem).HardPoint12
                Case 13
                    AmtX = StoresList(StoreItem).HardPoint13
                Case 14
                    AmtX = StoresList(StoreItem).HardPoint14
                Case 15
                    AmtX = StoresList(StoreItem).HardPoint15
            End Select
        End If

        If Amount = 0 Then
            dgvLoadOut.Item(ColumnIdex, ActiveRow).Value = "X"
        Else
            'If RowCount = 0 then dont set the value ...  causes error if no rows have been added
            Try
                ' The surrounding Try swallows any exception from the cell write. A ColumnIdex or
                ' ActiveRow out of range therefore leaves the grid cell unchanged, while the
                ' loadout table below is still updated.
                If dgvLoadOut.RowCount <> 0 Then
                    dgvLoadOut.Item(ColumnIdex, ActiveRow).Value = Amount.ToString
                End If
            Catch ex As Exception
            End Try
        End If


        L.FixName(m_WeaponDataEntries(WpnID).Name)

        ' Both results are used as indexes into m_WeaponDataEntries unless they are -1. They are
        ' stored in the slot exactly as returned, so a slot can hold -1 for Pylon, Rack or both.
        Pylon = GetPylon(Hpt, WpnID, Amount)          'Get pylon
        'Find Rack
        If Pylon <> -1 Then
            L.FixName(m_WeaponDataEntries(Pylon).Name)        'Make it human readable
        End If

        RG = GetRack(Hpt, WpnID, Amount)   'Get Rack
        If RG <> -1 Then
            L.FixName(m_WeaponDataEntries(RG).Name)         'Make it human readable
        End If


        If Amount = 0 Then
            Aircraft(m_PilotSeat).LoadoutTable(Hpt).WeaponID = 0
            Aircraft(m_PilotSeat).LoadoutTable(Hpt).WeaponCount = Amount
            Aircraft(m_PilotSeat).LoadoutTable(Hpt).Pylon = 0
            Aircraft(m_PilotSeat).LoadoutTable(Hpt).Rack = 0
            Aircraft(m_PilotSeat).LoadoutTable(Hpt).Type = 0
        Else
            ' WpnID and Amount are stored as passed; Type takes Class3, which is 0 when WpnID was
            ' not found in StoresList.
            Aircraft(m_PilotSeat).LoadoutTable(Hpt).WeaponID = WpnID
            Aircraft(m_PilotSeat).LoadoutTable(Hpt).WeaponCount = Amount
            Aircraft(m_PilotSeat).LoadoutTable(Hpt).Pylon = Pylon
            Aircraft(m_PilotSeat).LoadoutTable(Hpt).Rack = RG
            Aircraft(m_PilotSeat).LoadoutTable(Hpt).Type = Class3
        End If

        ' Same mirroring as in the clearing branch. Copies go from the m_PilotSeat slot to each
        ' flagged seat other than Ac, so this block must follow the writes above or the other
        ' seats would receive the old values.
        If Ac = 0 Then
            If blnWing = True Then
                Aircraft(1).LoadoutTable(Hpt).WeaponID = Aircraft(m_PilotSeat).LoadoutTable(Hpt).WeaponID
                Aircraft(1).LoadoutTable(Hpt).WeaponCount = Aircraft(m_PilotSeat).LoadoutTable(Hpt).WeaponCount
                Aircraft(1).LoadoutTable(Hpt).Pylon = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Pylon
                Aircraft(1).LoadoutTable(Hpt).Rack = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Rack
                Aircraft(1).LoadoutTable(Hpt).Type = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Type
            End If
            If blnElmLead = True Then
                Aircraft(2).LoadoutTable(Hpt).WeaponID = Aircraft(m_PilotSeat).LoadoutTable(Hpt).WeaponID
                Aircraft(2).LoadoutTable(Hpt).WeaponCount = Aircraft(m_PilotSeat).LoadoutTable(Hpt).WeaponCount
                Aircraft(2).LoadoutTable(Hpt).Pylon = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Pylon
                Aircraft(2).LoadoutTable(Hpt).Rack = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Rack
                Aircraft(2).LoadoutTable(Hpt).Type = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Type
            End If
            If blnElmWing = True Then
                Aircraft(3).LoadoutTable(Hpt).WeaponID = Aircraft(m_PilotSeat).LoadoutTable(Hpt).WeaponID
                Aircraft(3).LoadoutTable(Hpt).WeaponCount = Aircraft(m_PilotSeat).LoadoutTable(Hpt).WeaponCount
                Aircraft(3).LoadoutTable(Hpt).Pylon = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Pylon
                Aircraft(3).LoadoutTable(Hpt).Rack = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Rack
                Aircraft(3).LoadoutTable(Hpt).Type = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Type
            End If
        ElseIf Ac = 1 Then
            If blnLead = True Then
                Aircraft(0).LoadoutTable(Hpt).WeaponID = Aircraft(m_PilotSeat).LoadoutTable(Hpt).WeaponID
                Aircraft(0).LoadoutTable(Hpt).WeaponCount = Aircraft(m_PilotSeat).LoadoutTable(Hpt).WeaponCount
                Aircraft(0).LoadoutTable(Hpt).Pylon = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Pylon
                Aircraft(0).LoadoutTable(Hpt).Rack = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Rack
                Aircraft(0).LoadoutTable(Hpt).Type = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Type
            End If
            If blnElmLead = True Then
                Aircraft(2).LoadoutTable(Hpt).WeaponID = Aircraft(m_PilotSeat).LoadoutTable(Hpt).WeaponID
                Aircraft(2).LoadoutTable(Hpt).WeaponCount = Aircraft(m_PilotSeat).LoadoutTable(Hpt).WeaponCount
                Aircraft(2).LoadoutTable(Hpt).Pylon = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Pylon
                Aircraft(2).LoadoutTable(Hpt).Rack = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Rack
                Aircraft(2).LoadoutTable(Hpt).Type = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Type
            End If
            If blnElmWing = True Then
                Aircraft(3).LoadoutTable(Hpt).WeaponID = Aircraft(m_PilotSeat).LoadoutTable(Hpt).WeaponID
                Aircraft(3).LoadoutTable(Hpt).WeaponCount = Aircraft(m_PilotSeat).LoadoutTable(Hpt).WeaponCount
                Aircraft(3).LoadoutTable(Hpt).Pylon = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Pylon
                Aircraft(3).LoadoutTable(Hpt).Rack = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Rack
                Aircraft(3).LoadoutTable(Hpt).Type = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Type
            End If
        ElseIf Ac = 2 Then
            If blnLead = True Then
                Aircraft(0).LoadoutTable(Hpt).WeaponID = Aircraft(m_PilotSeat).LoadoutTable(Hpt).WeaponID
                Aircraft(0).LoadoutTable(Hpt).WeaponCount = Aircraft(m_PilotSeat).LoadoutTable(Hpt).WeaponCount
                Aircraft(0).LoadoutTable(Hpt).Pylon = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Pylon
                Aircraft(0).LoadoutTable(Hpt).Rack = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Rack
                Aircraft(0).LoadoutTable(Hpt).Type = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Type
            End If
            If blnWing = True Then
                Aircraft(1).LoadoutTable(Hpt).WeaponID = Aircraft(m_PilotSeat).LoadoutTable(Hpt).WeaponID
                Aircraft(1).LoadoutTable(Hpt).WeaponCount = Aircraft(m_PilotSeat).LoadoutTable(Hpt).WeaponCount
                Aircraft(1).LoadoutTable(Hpt).Pylon = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Pylon
                Aircraft(1).LoadoutTable(Hpt).Rack = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Rack
                Aircraft(1).LoadoutTable(Hpt).Type = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Type
            End If
            If blnElmWing = True Then
                Aircraft(3).LoadoutTable(Hpt).WeaponID = Aircraft(m_PilotSeat).LoadoutTable(Hpt).WeaponID
                Aircraft(3).LoadoutTable(Hpt).WeaponCount = Aircraft(m_PilotSeat).LoadoutTable(Hpt).WeaponCount
                Aircraft(3).LoadoutTable(Hpt).Pylon = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Pylon
                Aircraft(3).LoadoutTable(Hpt).Rack = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Rack
                Aircraft(3).LoadoutTable(Hpt).Type = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Type
            End If
        ElseIf Ac = 3 Then
            If blnLead = True Then
                Aircraft(0).LoadoutTable(Hpt).WeaponID = Aircraft(m_PilotSeat).LoadoutTable(Hpt).WeaponID
                Aircraft(0).LoadoutTable(Hpt).WeaponCount = Aircraft(m_PilotSeat).LoadoutTable(Hpt).WeaponCount
                Aircraft(0).LoadoutTable(Hpt).Pylon = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Pylon
                Aircraft(0).LoadoutTable(Hpt).Rack = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Rack
                Aircraft(0).LoadoutTable(Hpt).Type = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Type
            End If
            If blnWing = True Then
                Aircraft(1).LoadoutTable(Hpt).WeaponID = Aircraft(m_PilotSeat).LoadoutTable(Hpt).WeaponID
                Aircraft(1).LoadoutTable(Hpt).WeaponCount = Aircraft(m_PilotSeat).LoadoutTable(Hpt).WeaponCount
                Aircraft(1).LoadoutTable(Hpt).Pylon = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Pylon
                Aircraft(1).LoadoutTable(Hpt).Rack = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Rack
                Aircraft(1).LoadoutTable(Hpt).Type = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Type
            End If
            If blnElmLead = True Then
                Aircraft(2).LoadoutTable(Hpt).WeaponID = Aircraft(m_PilotSeat).LoadoutTable(Hpt).WeaponID
                Aircraft(2).LoadoutTable(Hpt).WeaponCount = Aircraft(m_PilotSeat).LoadoutTable(Hpt).WeaponCount
                Aircraft(2).LoadoutTable(Hpt).Pylon = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Pylon
                Aircraft(2).LoadoutTable(Hpt).Rack = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Rack
                Aircraft(2).LoadoutTable(Hpt).Type = Aircraft(m_PilotSeat).LoadoutTable(Hpt).Type
            End If
        End If

        ' As in the clearing branch, the recalculation is skipped during loading, and it runs only
        ' after every flagged seat has been written.
        If blnLoading = False Then
            TallyStores()
            WeightsDragsFuel()
            FillLabels()
        End If

    End Sub


    ''' <summary>
    ''' Rebuilds StoresList from scratch. It adds one entry for each weapon in m_WeaponDataEntries
    ''' for which GetMaxOcc reports a positive count on some hardpoint. Each entry holds the
    ''' weapon's index, name, class, sub-class, weight, drag and maximum count on each of hardpoints
    ''' 1 to 15. FillLoadoutTable depends on this list for its class lookup.
    ''' </summary>
    Private Sub FillStores()

        Dim SLx As Integer
        Dim VCX As Integer
        ' ReDim Preserve with upper bound -1 leaves a zero-length array, so a repeat call starts
        ' from an empty list instead of appending to the old one.
        ReDim Preserve StoresList(-1)

        For i As Integer = 0 To m_WeaponDataEntries.Length - 1
            ' This scan only decides whether the weapon qualifies; it covers hardpoints 0 to
            ' HARDPOINT_MAX - 1. The first hardpoint with a positive count adds the entry and ends
            ' the scan. A weapon whose only positive count is on hardpoint 0 still gets an entry,
            ' although the stored columns start at hardpoint 1.
            For k As Integer = 0 To L.HARDPOINT_MAX - 1
                If GetMaxOcc(k, i) > 0 Then
                    ' Grows the array by one element. With 3 entries, ReDim to upper bound 3 gives
                    ' 4 elements, and SLx becomes 3. Each append copies the whole array, so build
                    ' time grows with the square of the number of entries.
                    ReDim Preserve StoresList(StoresList.Length)
                    SLx = StoresList.Length - 1
                    ' Index is the weapon's row in m_classTableEntries. When it is -1 or past the
                    ' end, the class lookup is skipped, and Type and sType keep their default of
                    ' 0.
                    VCX = m_WeaponDataEntries(i).Index
                    ' ID is the loop position i rather than any field of the weapon, which is why
                    ' lookups by ID expect an index into m_WeaponDataEntries.
                    StoresList(SLx).ID = i
                    StoresList(SLx).Name = m_WeaponDataEntries(i).Name
                    If VCX <> -1 And VCX < m_classTableEntries.Length Then
                        ' Elements 2 and 3 of classInfo_ are narrowed to Short. FillLoadoutTable
                        ' copies Type into each LoadoutTable slot it sets.
                        StoresList(SLx).Type = CType(m_classTableEntries(VCX).vuClassData.classInfo_(2), Short)
                        StoresList(SLx).sType = CType(m_classTableEntries(VCX).vuClassData.classInfo_(3), Short)
                    End If

                    StoresList(SLx).Weight = m_WeaponDataEntries(i).Weight
                    StoresList(SLx).DragFactor = m_WeaponDataEntries(i).DragIndex

                    ' GetMaxOcc is called again for each of hardpoints 1 to 15, even when the
                    ' qualifying scan stopped at an earlier hardpoint. FillLoadoutTable reads
                    ' these fields back by hardpoint number.
                    StoresList(SLx).HardPoint1 = GetMaxOcc(1, i)
                    StoresList(SLx).HardPoint2 = GetMaxOcc(2, i)
                    StoresList(SLx).HardPoint3 = GetMaxOcc(3, i)
                    StoresList(SLx).HardPoint4 = GetMaxOcc(4, i)
                    StoresList(SLx).HardPoint5 = GetMaxOcc(5, i)
                    StoresList(SLx).HardPoint6 = GetMaxOcc(6, i)
                    StoresList(SLx).HardPoint7 = GetMaxOcc(7, i)
                    StoresList(SLx).HardPoint8 = GetMaxOcc(8, i)
                    StoresList(SLx).HardPoint9 = GetMaxOcc(9, i)
                    StoresList(SLx).HardPoint10 = GetMaxOcc(10, i)
                    StoresList(SLx).HardPoint11 = GetMaxOcc(11, i)
                    StoresList(SLx).HardPoint12 = GetMaxOcc(12, i)
                    StoresList(SLx).HardPoint13 = GetMaxOcc(13, i)
                    StoresList(SLx).HardPoint14 = GetMaxOcc(14, i)
                    StoresList(SLx).HardPoint15 = GetMaxOcc(15, i)

                    Exit For                                                        'This prevents duplicate entries in stores list
                End If
            Next k
        Next i
    End Sub
End Class
