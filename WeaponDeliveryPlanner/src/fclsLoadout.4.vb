' Builds the loadout grid and the weight labels of the loadout form. FillDataGridView walks
' StoresList and works out one cell text per hardpoint for each store from the pilot-seat
' aircraft's LoadoutTable. It then filters the stores by the cboType choice, adds matching rows to
' dgvLoadOut, sorts them by name and calls SetColor and TallyStores. FillLabels copies weight,
' fuel and drag fields into labels, takes fuel burnt from the selected flight in fclsMain, and
' turns the gross weight red when it exceeds the maximum. Both methods read form-level state that
' must be filled in before they run, such as StoresList, Aircraft, m_PilotSeat and the weight
' fields.
Partial Public Class fclsLoadout
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds dgvLoadOut from scratch. The grid's current column count decides how many hardpoint
    ''' cells each row gets, so the columns must already match the current aircraft before this
    ''' runs.
    ''' </summary>
    Private Sub FillDataGridView()
        ' The wait cursor is set back to the arrow only at the very end of the method.
        Cursor = Cursors.WaitCursor
        ' first clear the rows
        dgvLoadOut.Rows.Clear()

        'fill the datagridview
        Dim I As Integer
        Dim blnSelected As Boolean
        ' HP1 to HP15 hold one cell text per hardpoint. Each is empty when the store cannot go on
        ' that hardpoint, and holds the loaded count when that hardpoint's LoadoutTable entry has
        ' this store's ID. Otherwise it holds "X".
        Dim HP1, HP2, HP3, HP4, HP5, HP6, HP7, HP8, HP9 As String
        Dim HP10, HP11, HP12, HP13, HP14, HP15 As String
        ' blnAdd decides for each store whether a row is added, and is reset to False for every
        ' store.
        Dim blnAdd As Boolean
        Dim WpnNameRow As String
        Dim idtaID As Integer


        'fill the datagridview with the loadout
        For I = 0 To StoresList.Length - 1
            ' A store whose name comes back empty is skipped entirely and produces no row.
            WpnNameRow = L.FixName(StoresList(I).Name)
            If WpnNameRow <> "" Then
                'check if weapon is part of loadout
                '1
                If StoresList(I).HardPoint1 = 0 Then
                    HP1 = ""
                Else
                    If StoresList(I).ID = Aircraft(m_PilotSeat).LoadoutTable(1).WeaponID Then
                        ' WeaponCount is assigned to a String variable, so the grid shows the
                        ' count as text.
                        HP1 = Aircraft(m_PilotSeat).LoadoutTable(1).WeaponCount
                    Else
                        ' "X" marks a hardpoint this store could use but whose LoadoutTable entry
                        ' holds a different weapon ID.
                        HP1 = "X"
                    End If
                End If
                '2
                If StoresList(I).HardPoint2 = 0 Then
                    HP2 = ""
                Else
                    If StoresList(I).ID = Aircraft(m_PilotSeat).LoadoutTable(2).WeaponID Then
                        HP2 = Aircraft(m_PilotSeat).LoadoutTable(2).WeaponCount
                    Else
                        HP2 = "X"
                    End If
                End If
                '3
                If StoresList(I).HardPoint3 = 0 Then
                    HP3 = ""
                Else
                    If StoresList(I).ID = Aircraft(m_PilotSeat).LoadoutTable(3).WeaponID Then
                        HP3 = Aircraft(m_PilotSeat).LoadoutTable(3).WeaponCount
                    Else
                        HP3 = "X"
                    End If
                End If
                '4
                If StoresList(I).HardPoint4 = 0 Then
                    HP4 = ""
                Else
                    If StoresList(I).ID = Aircraft(m_PilotSeat).LoadoutTable(4).WeaponID Then
                        HP4 = Aircraft(m_PilotSeat).LoadoutTable(4).WeaponCount
                    Else
                        HP4 = "X"
                    End If
                End If
                '5
                If StoresList(I).HardPoint5 = 0 Then
                    HP5 = ""
                Else
                    If StoresList(I).ID = Aircraft(m_PilotSeat).LoadoutTable(5).WeaponID Then
                        HP5 = Aircraft(m_PilotSeat).LoadoutTable(5).WeaponCount
                    Else
                        HP5 = "X"
                    End If
                End If
                '6
                If StoresList(I).HardPoint6 = 0 Then
                    HP6 = ""
                Else
                    If StoresList(I).ID = Aircraft(m_PilotSeat).LoadoutTable(6).WeaponID Then
                        HP6 = Aircraft(m_PilotSeat).LoadoutTable(6).WeaponCount
                    Else
                        HP6 = "X"
                    End If
                End If
                '7
                If StoresList(I).HardPoint7 = 0 Then
                    HP7 = ""
                Else
                    If StoresList(I).ID = Aircraft(m_PilotSeat).LoadoutTable(7).WeaponID Then
                        HP7 = Aircraft(m_PilotSeat).LoadoutTable(7).WeaponCount
                    Else
                        HP7 = "X"
                    End If
                End If
                '8
                If StoresList(I).HardPoint8 = 0 Then
                    HP8 = ""
                Else
                    If StoresList(I).ID = Aircraft(m_PilotSeat).LoadoutTable(8).WeaponID Then
                        HP8 = Aircraft(m_PilotSeat).LoadoutTable(8).WeaponCount
                    Else
                        HP8 = "X"
                    End If
                End If
                '9
                If StoresList(I).HardPoint9 = 0 Then
                    HP9 = ""
                Else
                    If StoresList(I).ID = Aircraft(m_PilotSeat).LoadoutTable(9).WeaponID Then
                        HP9 = Aircraft(m_PilotSeat).LoadoutTable(9).WeaponCount
                    Else
                        HP9 = "X"
                    End If
                End If
                '10
                If StoresList(I).HardPoint10 = 0 Then
                    HP10 = ""
                Else
                    If StoresList(I).ID = Aircraft(m_PilotSeat).LoadoutTable(10).WeaponID Then
                        HP10 = Aircraft(m_PilotSeat).LoadoutTable(10).WeaponCount
                    Else
                        HP10 = "X"
                    End If
                End If
                '11
                If StoresList(I).HardPoint11 = 0 Then
                    HP11 = ""
                Else
                    If StoresList(I).ID = Aircraft(m_PilotSeat).LoadoutTable(11).WeaponID Then
                        HP11 = Aircraft(m_PilotSeat).LoadoutTable(11).WeaponCount
                    Else
                        HP11 = "X"
                    End If
                End If
                '12
                If StoresList(I).HardPoint12 = 0 Then
                    HP12 = ""
                Else
                    If StoresList(I).ID = Aircraft(m_PilotSeat).LoadoutTable(12).WeaponID Then
                        HP12 = Aircraft(m_PilotSeat).LoadoutTable(12).WeaponCount
                    Else
                        HP12 = "X"
                    End If
                End If
                '13
                If StoresList(I).HardPoint13 = 0 Then
                    HP13 = ""
                Else
                    If StoresList(I).ID = Aircraft(m_PilotSeat).LoadoutTable(13).WeaponID Then
                        HP13 = Aircraft(m_PilotSeat).LoadoutTable(13).WeaponCount
                    Else
                        HP13 = "X"
                    End If
                End If
                '14
                If StoresList(I).HardPoint14 = 0 Then
                    HP14 = ""
                Else
                    If StoresList(I).ID = Aircraft(m_PilotSeat).LoadoutTable(14).WeaponID Then
                        HP14 = Aircraft(m_PilotSeat).LoadoutTable(14).WeaponCount
                    Else
                        HP14 = "X"
                    End If
                End If
                '15
                If StoresList(I).HardPoint15 = 0 Then
                    HP15 = ""
                Else
                    If StoresList(I).ID = Aircraft(m_PilotSeat).LoadoutTable(15).WeaponID Then
                        HP15 = Aircraft(m_PilotSeat).LoadoutTable(15).WeaponCount
                    Else
                        HP15 = "X"
                    End If
                End If
                'add value
                blnAdd = False

                '   combobox choice
                If cboType.SelectedIndex = 0 Then
                    '   All
                    'check if the weapon is part of the loadout
                    blnSelected = False
                    ' Under choice 0, only stores whose ID appears in some LoadoutTable entry are
                    ' candidates. This scan covers every index of the table, including 0, unlike
                    ' the hardpoint checks above.
                    For idx As Integer = 0 To Aircraft(m_PilotSeat).LoadoutTable.Length - 1
                        Dim idta As Integer = CInt(StoresList(I).ID)
                        idtaID = Aircraft(m_PilotSeat).LoadoutTable(idx).WeaponID
                        If idta = idtaID Then
                            blnSelected = True
                            Exit For
                        End If
                    Next

                    If blnSelected Then
                        'already added?
                        Dim id As Integer
                        Dim intCol As Integer
                        Dim blnDone As Boolean
                        blnDone = False
                        ' The duplicate check reads the second-to-last column, which arr below
                        ' fills with the store ID; the last column holds the StoresList index.
                        intCol = dgvLoadOut.Columns.Count - 2
                        ' On an empty grid the scan is skipped and the store is added directly. If
                        ' StoresList holds the same ID twice, only the first such entry gets a row
                        ' under choice 0.
                        If dgvLoadOut.Rows.Count > 0 Then    'check if rows have already been added
                            For ROW As Integer = 0 To dgvLoadOut.Rows.Count - 1
                                'check if id column is already added
                                id = CInt(dgvLoadOut(intCol, ROW).Value)
                                If StoresList(I).ID = id Then
                                    blnDone = True
                                    Exit For
                                End If
                            Next
                            If blnDone = False Then
                                blnAdd = True
                            End If
                        Else    ' no rows were added
                            blnAdd = True
                        End If
                    End If
                ElseIf cboType.SelectedIndex = 1 Then
                    '   Air to Air
                    If GetWpnCat(StoresList(I).Type, StoresList(I).sType) = 1 Then
                        blnAdd = True
                    End If
                ElseIf cboType.SelectedIndex = 2 Then
                    '   Bomb
                    If GetWpnCat(StoresList(I).Type, StoresList(I).sType) = 2 Then
                        blnAdd = True
                    End If
                ElseIf cboType.SelectedIndex = 3 Then
                    '   Class 3
                    If GetWpnCat(StoresList(I).Type, StoresList(I).sType) = 3 Then
                        blnAdd = True
                    End If
                ElseIf cboType.SelectedIndex = 4 Then
                    '   All
                    blnAdd = True
                End If
                If blnAdd Then
                    Dim arr() As String = {}

                    ' The array length must equal the column count. It holds the name, an empty
                    ' second cell, the hardpoints from highest to lowest, then the ID and the
                    ' StoresList index. For example, 8 columns leave 8 - 4 = 4 hardpoint cells,
                    ' filled with HP4, HP3, HP2 and HP1 in that order.
                    If dgvLoadOut.Columns.Count = 19 Then
                        arr = {WpnNameRow, "", HP15, HP14, HP13, HP12, HP11, HP10, HP9, HP8, HP7, HP6, HP5, HP4, HP3, HP2, HP1, CStr(StoresList(I).ID), CStr(I)}
                    ElseIf dgvLoadOut.Columns.Count = 18 Then
                        arr = {WpnNameRow, "", HP14, HP13, HP12, HP11, HP10, HP9, HP8, HP7, HP6, HP5, HP4, HP3, HP2, HP1, CStr(StoresList(I).ID), CStr(I)}
                    ElseIf dgvLoadOut.Columns.Count = 17 Then
                        arr = {WpnNameRow, "", HP13, HP12, HP11, HP10, HP9, HP8, HP7, HP6, HP5, HP4, HP3, HP2, HP1, CStr(StoresList(I).ID), CStr(I)}
                    ElseIf dgvLoadOut.Columns.Count = 16 Then
                        arr = {WpnNameRow, "", HP12, HP11, HP10, HP9, HP8, HP7, HP6, HP5, HP4, HP3, HP2, HP1, CStr(StoresList(I).ID), CStr(I)}
                    ElseIf dgvLoadOut.Columns.Count = 15 Then
                        arr = {WpnNameRow, "", HP11, HP10, HP9, HP8, HP7, HP6, HP5, HP4, HP3, HP2, HP1, CStr(StoresList(I).ID), CStr(I)}
                    ElseIf dgvLoadOut.Columns.Count = 14 Then
                        arr = {WpnNameRow, "", HP10, HP9, HP8, HP7, HP6, HP5, HP4, HP3, HP2, HP1, CStr(StoresList(I).ID), CStr(I)}
                    ElseIf dgvLoadOut.Columns.Count = 13 Then
                        arr = {WpnNameRow, "", HP9, HP8, HP7, HP6, HP5, HP4, HP3, HP2, HP1, CStr(StoresList(I).ID), CStr(I)}
                    ElseIf dgvLoadOut.Columns.Count = 12 Then
                        arr = {WpnNameRow, "", HP8, HP7, HP6, HP5, HP4, HP3, HP2, HP1, CStr(StoresList(I).ID), CStr(I)}
                    ElseIf dgvLoadOut.Columns.Count = 11 Then
                        arr = {WpnNameRow, "", HP7, HP6, HP5, HP4, HP3, HP2, HP1, CStr(StoresList(I).ID), CStr(I)}
                    ElseIf dgvLoadOut.Columns.Count = 10 Then
                        arr = {WpnNameRow, "", HP6, HP5, HP4, HP3, HP2, HP1, CStr(StoresList(I).ID), CStr(I)}
                    ElseIf dgvLoadOut.Columns.Count = 9 Then
                        arr = {WpnNameRow, "", HP5, HP4, HP3, HP2, HP1, CStr(StoresList(I).ID), CStr(I)}
                    ElseIf dgvLoadOut.Columns.Count = 8 Then
                        arr = {WpnNameRow, "", HP4, HP3, HP2, HP1, CStr(StoresList(I).ID), CStr(I)}
                    ElseIf dgvLoadOut.Columns.Count = 7 Then
                        arr = {WpnNameRow, "", HP3, HP2, HP1, CStr(StoresList(I).ID), CStr(I)}
                    ElseIf dgvLoadOut.Columns.Count = 6 Then
                        arr = {WpnNameRow, "", HP2, HP1, CStr(StoresList(I).ID), CStr(I)}
                    ElseIf dgvLoadOut.Columns.Count = 5 Then
                        arr = {WpnNameRow, "", HP1, CStr(StoresList(I).ID), CStr(I)}
                    ElseIf dgvLoadOut.Columns.Count = 4 Then
                        ' A column count outside 4 to 19 matches no branch, and arr stays the
                        ' empty array.
                        arr = {WpnNameRow, "", CStr(StoresList(I).ID), CStr(I)}
                    End If

                    Try
                        ' A failure to add a row is swallowed, and the loop moves on to the next
                        ' store.
                        dgvLoadOut.Rows.Add(arr)
                    Catch ex As Exception
                    End Try
                End If
            End If
        Next

        '   sort column will be name column certainly not X column
        Try
            ' Rows end up ordered by name, not in StoresList order, so the last column carries the
            ' StoresList index to map a row back.
            dgvLoadOut.Columns("Column0").SortMode = DataGridViewColumnSortMode.Programmatic
            Dim SortCol As DataGridViewColumn = dgvLoadOut.Columns("Column0")
            ' If Column0 is missing or the sort fails, the exception is ignored and the rows stay
            ' in the order they were added.
            dgvLoadOut.Sort(SortCol, System.ComponentModel.ListSortDirection.Ascending)
        Catch ex As Exception
        End Try

        ' After the refill, the active row goes back to the first row before SetColor and
        ' TallyStores run.
        ActiveRow = 0
        SetColor(1, 1)
        TallyStores()

        Try
            ' On an empty grid, cell (0, 0) does not exist. The exception is swallowed and no cell
            ' is selected.
            dgvLoadOut.CurrentCell = dgvLoadOut(0, 0)
        Catch ex As Exception
        End Try

        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Refreshes the weight, fuel and drag labels from the current form fields, so those fields
    ''' must be up to date before this is called.
    ''' </summary>
    Private Sub FillLabels()

        lblEmptyW.Text = CStr(EmptyWeight)
        lblMaxW.Text = CStr(MaxWeight)

        Dim fuelRemaining As Integer = FuelCap - TotalFuel

        lblFuelIntW.Text = CStr(IntFuel)
        lblFuelExtW.Text = CStr(ExtFuel)
        lblFuelW.Text = CStr(TotalFuel)
        lblLoadW.Text = CStr(LoadWeight)
        lblGrossW.Text = CStr(GrossWeight)
        lblDragVal.Text = CStr(TotalDrag)

        ' Fuel used shows 0 unless a selected flight supplies a value below.
        lblFuelUsedW.Text = CStr(0)

        '   fuel used
        If Not fclsMain.FlightTable Is Nothing Then
            ' FlightTable is read only when SelFlightNr is below its length; otherwise the 0 set
            ' above stays.
            If fclsMain.SelFlightNr < fclsMain.FlightTable.Length Then
                lblFuelUsedW.Text = CStr(fclsMain.FlightTable(fclsMain.SelFlightNr).fuel_burnt)
            End If
        End If

        '-    calculate takeoff weight
        'opstijggewicht = operationeel ledig wapeltuig + brandstof bij vertrek + wapenlast

        '   at takeoff gross weight must be lower than aircraft max takeoff weight
        '   color label red when gross > max
        If GrossWeight > MaxWeight Then
            lblGrossW.ForeColor = Drawing.Color.Red
        Else
            lblGrossW.ForeColor = Drawing.Color.Black
        End If
    End Sub

End Class
