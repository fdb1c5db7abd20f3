' Lets the user build an aircraft's weapon loadout in the dgvLoadOut grid and keeps the loadout's
' weight, drag, fuel and datacard text up to date. A click goes to ChangeLoadout, which works out
' the new store count for the active hardpoint and records it through FillLoadoutTable. It then
' marks the other rows in that column, recolours the grid, sums each row (TallyStores, which also
' refreshes the datacard labels), recomputes weight, drag and fuel (WeightsDragsFuel) and
' refreshes the labels. GetPylon and GetRack turn a hardpoint's rack group name into pylon and
' rack rows of m_WeaponDataEntries. They match the weapon by ID or class name against the rack
' tables and require enough stations for the amount asked. Aircraft(m_PilotSeat).LoadoutTable and
' the shared totals (LoadWeight, TotalDrag, IntFuel, ExtFuel) hold the state, and CloseForm pushes
' them to the performance control and fclsMain.LoadoutTable.
Partial Public Class fclsLoadout
    Inherits System.Windows.Forms.Form

#Region "DeclaredVarsEtc"

#End Region

#Region "Structures&Enums"

    ''' <summary>
    ''' Flight positions numbered 0 to 3, the same numbers ChangeLoadout derives from the blnLead,
    ''' blnWing, blnElmLead and blnElmWing flags.
    ''' </summary>
    Private Enum Seat As Integer
        Lead = 0
        Wing = 1
        ElemLead = 2
        ElemWing = 3
    End Enum

    ''' <summary>
    ''' One aircraft of the flight; WeightsDragsFuel and DatacardLabels read its loadout by
    ''' hardpoint number through Aircraft(m_PilotSeat).
    ''' </summary>
    Private Structure AC
        Dim LoadoutTable() As fclsMain.Loadout
    End Structure

    ''' <summary>
    ''' One store row that the grid's last column points to by index through StoresList.
    ''' </summary>
    Private Structure StoresStr
        Dim ID As Int64
        Dim Name() As Char
        Dim Type As Int64
        Dim sType As Int64
        Dim Weight As Int64
        Dim Fuel As Int64
        Dim Stock As Int16
        Dim DragFactor As Double
        ''' <summary>
        ''' Each HardPointN field holds the largest count of this store that hardpoint N may carry;
        ''' ChangeLoadout picks one by ActiveHpt.
        ''' </summary>
        Dim HardPoint1 As Int16
        Dim HardPoint2 As Int16
        Dim HardPoint3 As Int16
        Dim HardPoint4 As Int16
        Dim HardPoint5 As Int16
        Dim HardPoint6 As Int16
        Dim HardPoint7 As Int16
        Dim HardPoint8 As Int16
        Dim HardPoint9 As Int16
        Dim HardPoint10 As Int16
        Dim HardPoint11 As Int16
        Dim HardPoint12 As Int16
        Dim HardPoint13 As Int16
        Dim HardPoint14 As Int16
        Dim HardPoint15 As Int16
    End Structure

#End Region

#Region "Procedures&Functions"

    ''' <summary>
    ''' Returns how many of weapon WpnID the vehicle's weapon list allows on hardpoint Hpt, or 0
    ''' when the hardpoint has no &amp;HFF marker or the weapon is not in that list.
    ''' </summary>
    Private Function GetMaxOcc(ByVal Hpt As Integer, ByVal WpnID As Integer) As Integer
        Dim rtnAmount As Integer

        Dim idxWl As Integer = m_VehicleDataEntries(m_AcNr).Weapon(Hpt)
        ' Only the &HFF marker makes Weapon(Hpt) count as an index into m_WeaponListDataTable; any
        ' other value gives 0 at once.
        If m_VehicleDataEntries(m_AcNr).Weapons(Hpt) = &HFF Then
            If idxWl <= m_WeaponListDataTable.Length Then
                ' The first matching WeaponID wins; if none matches, rtnAmount keeps its default
                ' of 0.
                For wlId As Integer = 0 To m_WeaponListDataTable(idxWl).WeaponID.Length - 1
                    If WpnID = m_WeaponListDataTable(idxWl).WeaponID(wlId) Then
                        rtnAmount = m_WeaponListDataTable(idxWl).Quantity(wlId)
                        Exit For
                    End If
                Next
            End If
        Else
            rtnAmount = 0
        End If

        Return rtnAmount
    End Function

    ''' <summary>
    ''' Finds the pylon that can carry Amount of weapon WpnId on hardpoint Hpt and returns that
    ''' pylon's row in m_WeaponDataEntries, or -1 when the rack tables are empty or nothing matches.
    ''' </summary>
    Private Function GetPylon(ByVal Hpt As Integer, ByVal WpnId As Integer, ByVal Amount As Integer) As Integer
        Dim rtnPylonCT As Integer
        ' -1 means "no pylon" to WeightsDragsFuel, which then adds no pylon weight or drag.
        Dim rtnPylonDT As Integer = -1

        'empty group name ?
        If m_BmsRackDataTable.RackGroups Is Nothing Then
            Return rtnPylonDT
        End If

        'empty rack list ?
        If m_BmsRackDataTable.Racks Is Nothing Then
            Return rtnPylonDT
        End If

        Dim gNr As Integer
        Dim rNr As Integer
        Dim wClass As Integer = GetWpnClass(WpnId)
        ' Class 5 becomes -1, so GetWpnClassName gives "nowpn" and a class 5 weapon matches a rack
        ' by class name only if the rack lists "nowpn".
        If wClass = 5 Then wClass = -1
        Dim wClassName As String = GetWpnClassName(wClass)


        'rack group exists in rack group datatabel ?
        gNr = GetGroupNr(m_AcRackGroup(Hpt))
        If gNr <> -1 AndAlso m_BmsRackDataTable.RackGroups IsNot Nothing AndAlso m_BmsRackDataTable.RackGroups(gNr).pylonList IsNot Nothing Then

            For pyID As Integer = 0 To m_BmsRackDataTable.RackGroups(gNr).pylonList.Length - 1
                ' A pylon with pylonCT 0 has no entry to return, so its racks are not searched.
                If m_BmsRackDataTable.RackGroups(gNr).pylonList(pyID).pylonCT = 0 Then Continue For
                For pyrID As Integer = 0 To m_BmsRackDataTable.RackGroups(gNr).pylonList(pyID).rackNameList.Length - 1
                    rNr = GetRackNr(m_BmsRackDataTable.RackGroups(gNr).pylonList(pyID).rackNameList(pyrID))
                    If rNr <> -1 Then
                        'weapon ID found in rack datatabel ? -> if pylon should be used
                        If m_BmsRackDataTable.Racks(rNr).wId IsNot Nothing Then
                            For wID As Integer = 0 To m_BmsRackDataTable.Racks(rNr).wId.Length - 1
                                ' A rack qualifies by exact weapon ID or, below, by class name,
                                ' and only if it has at least Amount stations; e.g. Amount 3 skips
                                ' a rack with 2 stations.
                                If m_BmsRackDataTable.Racks(rNr).wId(wID) = WpnId AndAlso m_BmsRackDataTable.Racks(rNr).stations >= Amount Then
                                    rtnPylonCT = m_BmsRackDataTable.RackGroups(gNr).pylonList(pyID).pylonCT
                                    GoTo RackFound
                                End If
                            Next
                        End If

                        'weapon class found in rack datatabel ? -> if pylon should be used
                        If m_BmsRackDataTable.Racks(rNr).wClass IsNot Nothing Then
                            For wCTs As Integer = 0 To m_BmsRackDataTable.Racks(rNr).wClass.Length - 1
                                If m_BmsRackDataTable.Racks(rNr).wClass(wCTs) = wClassName AndAlso m_BmsRackDataTable.Racks(rNr).stations >= Amount Then
                                    rtnPylonCT = m_BmsRackDataTable.RackGroups(gNr).pylonList(pyID).pylonCT
                                    GoTo RackFound
                                End If
                            Next
                        End If

                    End If
                Next
            Next
        End If

' Reached by GoTo on the first match, or by falling through with rtnPylonCT still 0, which leaves
' the result at -1.
RackFound:

        If rtnPylonCT >= 1 Then
            ' The pylon's class table number is turned into the first m_WeaponDataEntries row
            ' whose Index equals it.
            For iWpnDT As Integer = 0 To m_WeaponDataEntries.Length - 1
                If m_WeaponDataEntries(iWpnDT).Index = rtnPylonCT Then
                    rtnPylonDT = iWpnDT
                    Exit For
                End If
            Next
        End If

        Return rtnPylonDT

    End Function

    ''' <summary>
    ''' Runs the same search as GetPylon but returns the rack's own rackCT row, or -1 when nothing
    ''' matches. Pylons with pylonCT 0 are not skipped, and class 5 keeps the name
    ''' "tank".
    ''' </summary>
    Private Function GetRack(ByVal Hpt As Integer, ByVal WpnId As Integer, ByVal Amount As Integer) As Integer
        ' As in GetPylon, -1 stays the result when no group, pylon or rack matches.
        Dim rtnRackDT As Integer = -1
        Dim rtnRackCT As Integer


        Dim gNr As Integer
        Dim rNr As Integer
        Dim wClass As Integer = GetWpnClass(WpnId)
        ' Unlike GetPylon, class 5 is not remapped, so a class 5 weapon is matched against racks
        ' listing "tank".
        Dim wClassName As String = GetWpnClassName(wClass)


        'rack group exists in rack group datatabel ?
        gNr = GetGroupNr(m_AcRackGroup(Hpt))
        If gNr <> -1 Then

            If m_BmsRackDataTable.RackGroups Is Nothing Then Return rtnRackDT
            If m_BmsRackDataTable.RackGroups(gNr).pylonList Is Nothing Then Return rtnRackDT

            For pyID As Integer = 0 To m_BmsRackDataTable.RackGroups(gNr).pylonList.Length - 1
                For pyrID As Integer = 0 To m_BmsRackDataTable.RackGroups(gNr).pylonList(pyID).rackNameList.Length - 1
                    rNr = GetRackNr(m_BmsRackDataTable.RackGroups(gNr).pylonList(pyID).rackNameList(pyrID))
                    If rNr <> -1 Then
                        'weapon ID found in rack datatabel ?
                        If m_BmsRackDataTable.Racks(rNr).wId IsNot Nothing Then
                            For wID As Integer = 0 To m_BmsRackDataTable.Racks(rNr).wId.Length - 1
                                If m_BmsRackDataTable.Racks(rNr).wId(wID) = WpnId AndAlso m_BmsRackDataTable.Racks(rNr).stations >= Amount Then
                                    ' The rack's own rackCT is returned, not its pylon's pylonCT.
                                    rtnRackCT = m_BmsRackDataTable.Racks(rNr).rackCT
                                    GoTo RackFound
                                End If
                            Next
                        End If

                        'weapon class found in rack datatabel ?
                        If m_BmsRackDataTable.Racks(rNr).wClass IsNot Nothing Then
                            For wCTs As Integer = 0 To m_BmsRackDataTable.Racks(rNr).wClass.Length - 1
                                If m_BmsRackDataTable.Racks(rNr).wClass(wCTs) = wClassName AndAlso m_BmsRackDataTable.Racks(rNr).stations >= Amount Then
                                    rtnRackCT = m_BmsRackDataTable.Racks(rNr).rackCT
                                    GoTo RackFound
                                End If
                            Next
                        End If

                    End If
                Next
            Next
        End If

RackFound:

        ' As in GetPylon, rackCT is mapped to the first m_WeaponDataEntries row whose Index equals
        ' it.
        If rtnRackCT >= 1 Then
            For irtnRackDT As Integer = 0 To m_WeaponDataEntries.Length - 1
                If m_WeaponDataEntries(irtnRackDT).Index = rtnRackCT Then
                    rtnRackDT = irtnRackDT
                    Exit For
                End If
            Next
        End If

        Return rtnRackDT

    End Function

    ''' <summary>
    ''' Linear search by exact group name; returns the first match, or -1 when there is no match or
    ''' no group table.
    ''' </summary>
    Private Function GetGroupNr(ByVal GrpName As String) As Integer
        Dim GroupNr As Integer = -1

        If m_BmsRackDataTable.RackGroups Is Nothing Then
            Return GroupNr
        End If

        For i As Integer = 0 To m_BmsRackDataTable.RackGroups.Length - 1
            If m_BmsRackDataTable.RackGroups(i).groupname = GrpName Then
                GroupNr = i
                Exit For
            End If
        Next

        Return GroupNr
    End Function

    ''' <summary>
    ''' Linear search by exact rack name; returns the first match or -1.
    ''' </summary>
    Private Function GetRackNr(ByVal RackName As String) As Integer
        Dim RackNr As Integer = -1
        For rackid As Integer = 0 To m_BmsRackDataTable.Racks.Length - 1
            If m_BmsRackDataTable.Racks(rackid).rackName = RackName Then
                RackNr = rackid
                Exit For
            End If
        Next

        Return RackNr

    End Function

    ''' <summary>
    ''' Resolves a weapon data row to its weaponClass by going from m_WeaponDataEntries to the class
    ''' table entry and then to m_SimWeaponDataEntries through vehicleDataIndex.
    ''' </summary>
    Private Function GetWpnClass(ByVal wpnNr As Integer) As Integer
        Dim wClass As Integer
        ' Row 0, negative rows, rows past the end and non-positive class indexes all leave the
        ' result at 0.
        If wpnNr > 0 And wpnNr < m_WeaponDataEntries.Length Then
            Dim CtIdx As Integer = m_WeaponDataEntries(wpnNr).Index
            If CtIdx > 0 Then
                Dim DtIdx As Integer = m_classTableEntries(CtIdx).vehicleDataIndex
                wClass = m_SimWeaponDataEntries(DtIdx).weaponClass
            End If
        End If

        Return wClass
    End Function

    ''' <summary>
    ''' Maps a weaponClass number to the name used in the racks' wClass lists, e.g. 9 gives "gbu";
    ''' numbers outside 0 to 10 give "nowpn".
    ''' </summary>
    Private Function GetWpnClassName(ByVal wClass As Integer) As String
        Dim sClassName As String = ""
        Select Case wClass
            Case 0 : sClassName = "aim"
            Case 1 : sClassName = "rocket"
            Case 2 : sClassName = "bomb"
            Case 3 : sClassName = "gun"
            Case 4 : sClassName = "ecm"
            Case 5 : sClassName = "tank"
            Case 6 : sClassName = "agm"
            Case 7 : sClassName = "harm"
            Case 8 : sClassName = "sam"
            Case 9 : sClassName = "gbu"
            Case 10 : sClassName = "camera"
            Case Else : sClassName = "nowpn"
        End Select

        Return sClassName
    End Function

    ''' <summary>
    ''' Handles a click on the cell at RowIndex, ColumnIndex: it sets the active hardpoint's count
    ''' of the row's store, then refreshes the marks, colours, totals, fuel and labels.
    ''' </summary>
    Private Sub ChangeLoadout(ByVal RowIndex As Integer, ByVal ColumnIndex As Integer)
        Dim selWeaponName As String
        Dim selWeaponNr As Integer
        Dim Wpn_Count As Integer
        Dim AcSeat As Integer
        Dim ColumnQty As Integer
        Dim SelStores As Integer
        Dim MaxAllowed As Integer
        Dim NewValue As Integer

        ' The first flag that is set gives the seat; if none is set, AcSeat stays 0.
        If blnLead Then
            AcSeat = 0
        ElseIf blnWing Then
            AcSeat = 1
        ElseIf blnElmLead Then
            AcSeat = 2
        ElseIf blnElmWing Then
            AcSeat = 3
        End If

        ' Column 0 holds the store's name, which fclsMain turns into its weapon ID.
        selWeaponName = CStr(dgvLoadOut.Item(0, RowIndex).Value)
        selWeaponNr = fclsMain.GetWpnIdName(selWeaponName)

        ColumnQty = dgvLoadOut.Columns.Count
        ' The last column holds the row's index into StoresList.
        SelStores = CInt(dgvLoadOut.Item(ColumnQty - 1, RowIndex).Value)

        ' For an ActiveHpt outside 1 to 15, MaxAllowed stays 0.
        Select Case ActiveHpt
            Case 1
                MaxAllowed = StoresList(SelStores).HardPoint1
            Case 2
                MaxAllowed = StoresList(SelStores).HardPoint2
            Case 3
                MaxAllowed = StoresList(SelStores).HardPoint3
            Case 4
                MaxAllowed = StoresList(SelStores).HardPoint4
            Case 5
                MaxAllowed = StoresList(SelStores).HardPoint5
            Case 6
                MaxAllowed = StoresList(SelStores).HardPoint6
            Case 7
                MaxAllowed = StoresList(SelStores).HardPoint7
            Case 8
                MaxAllowed = StoresList(SelStores).HardPoint8
            Case 9
                MaxAllowed = StoresList(SelStores).HardPoint9
            Case 10
                MaxAllowed = StoresList(SelStores).HardPoint10
            Case 11
                MaxAllowed = StoresList(SelStores).HardPoint11
            Case 12
                MaxAllowed = StoresList(SelStores).HardPoint12
            Case 13
                MaxAllowed = StoresList(SelStores).HardPoint13
            Case 14
                MaxAllowed = StoresList(SelStores).HardPoint14
            Case 15
                MaxAllowed = StoresList(SelStores).HardPoint15
        End Select

        ' The count is read from Aircraft(m_PilotSeat), not from the AcSeat worked out above.
        Wpn_Count = Aircraft(m_PilotSeat).LoadoutTable(ActiveHpt).WeaponCount

        ' Clicking the same row again cycles the count: with MaxAllowed 3 the counts run 1, 2, 3,
        ' then 0; a click on a different row starts at 1.
        If OldRow = ActiveRow Then
            If MaxAllowed = Wpn_Count Then
                NewValue = 0
            Else
                NewValue = Wpn_Count + 1
            End If
        Else
            NewValue = 1
        End If

        ' Wraps any count above the limit back to 1; with MaxAllowed 0, a click on a different row
        ' still gives 1.
        If NewValue > MaxAllowed Then NewValue = 1

        ' FillLoadoutTable stores the new count for the seat, weapon, hardpoint and column.
        FillLoadoutTable(AcSeat, selWeaponNr, NewValue, ActiveHpt, ColumnIndex)

        ' Every other row with a non-empty value in this column is marked "X", which SetColor
        ' shows in light blue.
        For aRow As Integer = 0 To dgvLoadOut.Rows.Count - 1
            If aRow <> RowIndex AndAlso dgvLoadOut.Item(ColumnIndex, aRow).Value <> "" Then
                dgvLoadOut.Item(ColumnIndex, aRow).Value = "X"
            End If
        Next

        ' The order below matters: TallyStores needs the new cell values, and FillLabels runs
        ' after WeightsDragsFuel has updated the totals.
        SetColor(RowIndex, ColumnIndex)

        TallyStores()
        WeightsDragsFuel()
        FillLabels()
        ' Restoring the scroll position may throw, for example when DispRow is out of range; any
        ' exception is ignored.
        Try
            dgvLoadOut.FirstDisplayedScrollingRowIndex = DispRow
        Catch ex As Exception

        End Try
        ' Remembering the row makes the next click on the same row count as a repeat click.
        OldRow = ActiveRow

    End Sub

    ''' <summary>
    ''' Recolours every hardpoint cell by its text: "X" gives light blue, a number gives light green
    ''' and anything else gives white.
    ''' </summary>
    Private Sub SetColor(ByVal SelRow As Integer, ByVal SelColumn As Integer)

        ' The grid is hidden while the cells are restyled and shown again at the end.
        dgvLoadOut.Visible = False

        Dim ColumnQty As Integer = dgvLoadOut.Columns.Count
        Dim RowsQty As Integer = dgvLoadOut.Rows.Count
        Dim actualCellValue As String

        Dim wpnZero As New DataGridViewCellStyle
        Dim wpnSum As New DataGridViewCellStyle
        Dim wpnOrWeap As New DataGridViewCellStyle


        wpnZero.BackColor = Color.White
        wpnSum.BackColor = Color.LightBlue
        wpnOrWeap.BackColor = Color.LightGreen

        ' Columns 0 and 1 (name and row total) and the last two columns are not coloured.
        For sCol As Integer = 2 To ColumnQty - 3
            For sRow As Integer = 0 To RowsQty - 1
                ' Each visited cell is also set to Selected.
                dgvLoadOut.Item(sCol, sRow).Selected = True
                actualCellValue = dgvLoadOut.Item(sCol, sRow).Value
                If actualCellValue = "X" Then
                    dgvLoadOut.Item(sCol, sRow).Style = wpnSum
                Else
                    If IsNumeric(actualCellValue) Then
                        dgvLoadOut.Item(sCol, sRow).Style = wpnOrWeap
                    Else
                        dgvLoadOut.Item(sCol, sRow).Style = wpnZero
                    End If
                End If

            Next
        Next
        ' A zero X or Y of ActiveCell is raised to 1.
        If ActiveCell.X = 0 Then ActiveCell.X = 1
        If ActiveCell.Y = 0 Then ActiveCell.Y = 1

        dgvLoadOut.Visible = True

    End Sub

    ''' <summary>
    ''' Recomputes load weight, drag and fuel for Aircraft(m_PilotSeat) from the vehicle data and
    ''' the loadout table, and stores them in the shared totals.
    ''' </summary>
    Private Sub WeightsDragsFuel()
        Dim AcFlight As Integer
        Dim WpId As Integer
        Dim Count As Integer
        Dim iWeight As Integer
        Dim iDrag As Integer
        Dim k As Integer
        Dim m As Integer
        Dim aList As Integer

        EmptyWeight = CInt(m_VehicleDataEntries(m_AcNr).EmptyWt)
        MaxWeight = CInt(m_VehicleDataEntries(m_AcNr).MaxWt)
        IntFuel = CInt(m_VehicleDataEntries(m_AcNr).FuelWt)

        LoadWeight = 0
        LoadDrag = 0

        ' Hardpoints 1 to 15 add count × weight and count × drag, e.g. 2 stores of weight 500 add
        ' 1000.
        For k = 1 To 15
            Count = Aircraft(m_PilotSeat).LoadoutTable(k).WeaponCount
            WpId = Aircraft(m_PilotSeat).LoadoutTable(k).WeaponID

            iWeight = m_WeaponDataEntries(WpId).Weight
            iDrag = m_WeaponDataEntries(WpId).DragIndex

            LoadWeight += Count * iWeight
            LoadDrag += Count * iDrag

            ' Pylon and Rack are m_WeaponDataEntries rows from GetPylon and GetRack; -1 means
            ' there is none, and each one found is added once, whatever the count.
            If Aircraft(m_PilotSeat).LoadoutTable(k).Pylon <> -1 Then
                LoadWeight += m_WeaponDataEntries(Aircraft(m_PilotSeat).LoadoutTable(k).Pylon).Weight
                LoadDrag += m_WeaponDataEntries(Aircraft(m_PilotSeat).LoadoutTable(k).Pylon).DragIndex
            End If

            If Aircraft(m_PilotSeat).LoadoutTable(k).Rack <> -1 Then
                LoadWeight += m_WeaponDataEntries(Aircraft(m_PilotSeat).LoadoutTable(k).Rack).Weight
                LoadDrag += m_WeaponDataEntries(Aircraft(m_PilotSeat).LoadoutTable(k).Rack).DragIndex
            End If

        Next k

        ' The two check boxes add fixed weight and drag: 440 and 6, and 85 and 4.
        If chbTgp.Checked Then LoadWeight += 440 : LoadDrag += 6
        If chbHTS.Checked Then LoadWeight += 85 : LoadDrag += 4

        ExtFuel = 0

        ' This loop covers the whole table from index 0, and each entry whose ID is in range adds
        ' its fuel once, whatever its WeaponCount.
        For m = 0 To Aircraft(m_PilotSeat).LoadoutTable.Length - 1
            WpId = Aircraft(m_PilotSeat).LoadoutTable(m).WeaponID
            If WpId >= 0 And WpId < fclsMain.WeaponDataEntries.Length Then
                ExtFuel += GetExtFuel(WpId)
            End If
        Next

        TotalFuel = IntFuel + ExtFuel
        FuelCap = IntFuel + ExtFuel
        UsedFuel = 0


        ' With a flight selected whose vehicle is the aircraft on the performance control, fuel
        ' starts from that seat's initial fuel less the fuel burnt.
        If fclsMain.FlightNR > 0 Then
            AcFlight = fclsMain.GetFlightVehId(fclsMain.SelFlightNr)
            If fclsMain.cntPerformance.intAC = AcFlight Then
                ' E.g. initial 7000, external 2000 and burnt 500 give TotalFuel 8500, while
                ' FuelCap stays IntFuel + ExtFuel.
                aList = fclsMain.FlightTable(fclsMain.SelFlightNr).fuel_initial(m_PilotSeat)
                UsedFuel = fclsMain.FlightTable(fclsMain.SelFlightNr).fuel_burnt
                TotalFuel = aList + ExtFuel - UsedFuel
            End If
        End If

        ' Gross weight uses TotalFuel, so fuel already burnt is left out of it.
        GrossWeight = EmptyWeight + LoadWeight + TotalFuel

        TotalDrag = PlaneDrag + LoadDrag

    End Sub

    ''' <summary>
    ''' Returns the Strength of weapon row WpnID as its fuel amount when its class table entry has
    ''' classInfo_ bytes 1 and 2 equal to 7 and 4, and 0 otherwise.
    ''' </summary>
    Private Function GetExtFuel(ByVal WpnID As Integer) As Integer
        Dim idxCt As Integer = m_WeaponDataEntries(WpnID).Index
        Dim retExtFuel As Integer
        ' A class index of 0 or below, or past the table, gives 0.
        If idxCt > 0 And idxCt <= m_classTableEntries.Length Then
            Dim typ As Byte = m_classTableEntries(idxCt).vuClassData.classInfo_(1)
            Dim sType As Integer = m_classTableEntries(idxCt).vuClassData.classInfo_(2)
            If typ = 7 And sType = 4 Then
                retExtFuel = m_WeaponDataEntries(WpnID).Strength
            End If
        End If
        Return retExtFuel
    End Function

    ''' <summary>
    ''' Writes each grid row's total across the hardpoint columns into column 1 and keeps the
    ''' running sums in Tally.
    ''' </summary>
    Private Sub TallyStores()
        ' Only the first 64 elements of Tally are cleared before the sums are rebuilt.
        Array.Clear(Tally, 0, 64)

        Dim Val As Int32
        Dim Val2 As String
        For StoreRow As Integer = 0 To dgvLoadOut.Rows.Count - 1
            Val = 0
            ' Columns 2 to 12 are summed, and cells that are not numbers are skipped.
            For Column As Integer = 2 To 2 + 10
                Val2 = dgvLoadOut.Item(Column, StoreRow).Value.ToString
                If IsNumeric(Val2) Then
                    Val += CDbl(Val2)
                    ' Tally holds the running sum up to each column, e.g. "2", "", "1" in columns
                    ' 2 to 4 give Tally(1) = 2 and Tally(3) = 3, and column 1 shows 3.
                    Tally(Column - 1, StoreRow) = Val
                    dgvLoadOut.Item(1, StoreRow).Value = Tally(Column - 1, StoreRow)
                End If
            Next
            ' A row with a total of 0 shows an empty total.
            If Val = 0 Then dgvLoadOut.Item(1, StoreRow).Value = ""
        Next

        ' The datacard text is rebuilt here, before ChangeLoadout runs WeightsDragsFuel.
        DatacardLabels()

    End Sub

    ''' <summary>
    ''' Groups the seat's loadout by weapon ID, adds up the counts, and writes AA, AG, ECM and fuel
    ''' summaries to this form and to the main datacard.
    ''' </summary>
    Private Sub DatacardLabels()
        ' Slots 1 to 16 hold pairs of (weapon ID, total count), and ID 0 marks a free slot.
        Dim WList(20, 1) As Integer
        Dim Exist As Boolean
        Dim ExistLoc As Integer
        Dim ITEM As Integer

        For list As Integer = 0 To 20
            WList(list, 0) = 0
            WList(list, 1) = 0
        Next

        ' A seat index past the Aircraft array leaves all labels unchanged.
        If Not m_PilotSeat >= Aircraft.Length Then

            For Page As Integer = 1 To Aircraft(m_PilotSeat).LoadoutTable.Length - 1
                For Wpn As Integer = 1 To 16
                    ' Weapon ID 0 matches a free slot, so its count joins that slot and is never
                    ' printed, because the output loop stops at the first slot with ID 0.
                    If WList(Wpn, 0) = Aircraft(m_PilotSeat).LoadoutTable(Page).WeaponID Then
                        Exist = True
                        ExistLoc = Wpn
                        Exit For
                    Else
                        Exist = False
                    End If
                Next

                If Exist Then
                    WList(ExistLoc, 1) += Aircraft(m_PilotSeat).LoadoutTable(Page).WeaponCount
                Else
                    ' A new weapon ID goes into the first free slot, so filled slots stay
                    ' contiguous.
                    For Wpn As Integer = 1 To 16
                        If WList(Wpn, 0) = 0 Then
                            ITEM = Wpn
                            Exit For
                        End If
                    Next
                    WList(ITEM, 0) = Aircraft(m_PilotSeat).LoadoutTable(Page).WeaponID
                    WList(ITEM, 1) = Aircraft(m_PilotSeat).LoadoutTable(Page).WeaponCount
                End If
            Next

            Dim AA As String = ""
            Dim AG As String = ""
            Dim ECM As String = ""
            Dim FLL As String = ""

            For cnt As Integer = 1 To 16
                ' The first free slot ends the list, and weapons whose total is 0 are left out.
                If WList(cnt, 0) = 0 Then Exit For
                If WList(cnt, 1) = 0 Then Continue For

                Dim CtIdx As Integer = m_WeaponDataEntries(WList(cnt, 0)).Index
                ' The mnemonic, class and type come from the row that fclsMain.GetAltnOffset
                ' returns, not from vehicleDataIndex as in GetWpnClass.
                Dim DtIdx As Integer = fclsMain.GetAltnOffset(CtIdx)
                Dim wmnemonic As String = L.FixName(m_SimWeaponDataEntries(DtIdx).mnemonic)
                Dim WClass As Integer = m_SimWeaponDataEntries(DtIdx).weaponClass
                Dim WType As Integer = m_SimWeaponDataEntries(DtIdx).weaponType

                ' When m_Version is False, the mnemonic "A-9LM" is shown as "A-9M".
                If Not m_Version AndAlso wmnemonic = "A-9LM" Then wmnemonic = "A-9M"


                ' Class 0 always goes to AA; classes 1, 2, 3, 6, 7, 9, 10 and 11 go to AG only for
                ' the listed types; class 4 goes to ECM only for type 9; class 5 goes to fuel.
                ' Each item reads like "2x NAME", separated by single spaces.
                If WClass = 0 Then
                    AA &= " " & CStr(WList(cnt, 1)) & "x " & wmnemonic
                    AA = Trim(AA)
                ElseIf WClass = 1 Or WClass = 2 Or WClass = 3 Or WClass = 6 Or WClass = 7 Or WClass = 9 Or WClass = 10 Or WClass = 11 Then
                    If WType = 3 Or WType = 4 Or WType = 5 Or WType = 6 Or WType = 7 Or WType = 9 Or WType = 11 Or WType = 12 Or WType = 13 Or WType = 14 Or WType = 15 Or WType = 16 Then
                        AG &= " " & CStr(WList(cnt, 1)) & "x " & wmnemonic
                        AG = Trim(AG)
                    End If
                ElseIf WClass = 4 Then
                    If WType = 9 Then
                        ECM &= " " & CStr(WList(cnt, 1)) & "x " & wmnemonic
                        ECM = Trim(ECM)
                    End If
                ElseIf WClass = 5 Then
                    FLL &= " " & CStr(WList(cnt, 1)) & "x " & wmnemonic
                    FLL = Trim(FLL)
                End If
            Next

            lblAA.Text = "AA: " & AA
            lblAG.Text = "AG: " & AG
            lblECM.Text = "ECM: " & ECM
            lblFLL.Text = "FUEL: " & FLL
            fclsMain.cntDataCard.lblAA.Text = AA
            fclsMain.cntDataCard.tltOrdnance.SetToolTip(fclsMain.cntDataCard.lblAA, AA)
            fclsMain.cntDataCard.lblAG.Text = AG
            fclsMain.cntDataCard.tltOrdnance.SetToolTip(fclsMain.cntDataCard.lblAG, AG)
            fclsMain.cntDataCard.lblECM.Text = ECM
            fclsMain.cntDataCard.lblTanks.Text = FLL
            ' The drag label shows whatever TotalDrag holds at the time of the call.
            fclsMain.cntDataCard.lblDrag.Text = CStr(TotalDrag)
        End If

    End Sub

    ''' <summary>
    ''' Applies the loadout to the main form unless the user declines: totals go to the performance
    ''' control and the loadout table goes to fclsMain.
    ''' </summary>
    Private Sub CloseForm()
        Dim Proceed As Boolean = False
        Dim Result As DialogResult
        If m_Close Then
            Proceed = True
        Else
            If fclsMain.blnMissionLoaded Then
                ' Only Yes applies the loadout; No and Cancel both leave the main form unchanged.
                Result = MessageBox.Show("Loadout will not be changed for your mission, only on the datacard." & ControlChars.CrLf & "Do you want to continue?", "Question", MessageBoxButtons.YesNoCancel)
                If Result = DialogResult.Yes Then
                    Proceed = True
                End If
            Else
                Proceed = True
            End If
        End If

        If Proceed Then
            fclsMain.cntPerformance.intLoadout = LoadWeight
            fclsMain.cntPerformance.intDrag = TotalDrag
            fclsMain.cntPerformance.intIntFuel = IntFuel
            fclsMain.cntPerformance.intExtFuel = ExtFuel
            fclsMain.cntPerformance.SetFuel()
            fclsMain.cntPerformance.FillLoadoutDrag()
            DatacardLabels()
            ' When fclsMain's table is shorter than m_PilotSeat - 1, Aircraft(0)'s table is used
            ' instead.
            If fclsMain.LoadoutTable.Length < m_PilotSeat - 1 Then
                fclsMain.LoadoutTable = Aircraft(0).LoadoutTable
            Else
                ' Assigning an array copies the reference, so fclsMain.LoadoutTable and this
                ' aircraft's table are then the same array.
                fclsMain.LoadoutTable = Aircraft(m_PilotSeat).LoadoutTable
            End If

        End If

    End Sub

#End Region

End Class
