' Shows and prepares the loadout of the selected pilot seat, one row of labels per hardpoint, and
' picks rack objects from shared tables on the main form. SetSeat is the entry point: it stores
' the chosen seat, sets the aircraft name, runs FillLoadout, and then has FillNames fill each
' hardpoint row from that seat's LoadoutTable. FillNames resolves weapon, pylon and rack names
' from m_WeaponDataEntries through GetPylon and GetRack. After the rows are filled, GetHptData
' copies the vehicle's hardpoint weapon entries into the shared fclsMain.Hardpoint, and then
' FillStores and FillDataGridView run, in that order. Weights and labels are recomputed only when
' blnLoading is False, and rack choice works on fclsMain.RackGroupTable and RackObjectTable.
Partial Public Class fclsLoadout
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the row for one hardpoint: Hpt 1 to 11 each have their own controls, and any other Hpt
    ''' changes nothing because the Select Case has no Case Else. The weapon, pylon and rack names
    ''' are resolved before Amount is checked, so WpnID, and any pylon or rack ID found for it, must
    ''' index m_WeaponDataEntries even when the row is about to be cleared.
    ''' </summary>
    Private Sub FillNames(ByVal WpnID As Integer, ByVal Amount As Integer, ByVal Hpt As Integer)
        Dim strWpn As String
        Dim strPylon As String
        Dim strRack As String
        Dim PylonID As Integer
        Dim RackID As Integer
        ' Name is a character array, so it is turned into a String before L.FixName is applied.
        strWpn = L.FixName(New String(m_WeaponDataEntries(WpnID).Name))
        ' GetPylon returns -1 when the hardpoint has no pylon; any other value is used as an index
        ' into m_WeaponDataEntries.
        PylonID = GetPylon(Hpt, WpnID, Amount)
        If PylonID <> -1 Then
            strPylon = L.FixName(New String(m_WeaponDataEntries(PylonID).Name))
            ' A leading "r " in any case is dropped by keeping everything from the second
            ' character onward, so the space stays. For example, "R Pylon" (length 7) becomes
            ' Mid$("R Pylon", 2, 7) = " Pylon", because Mid$ stops at the end of the string.
            If LCase$(Mid$(strPylon, 1, 2)) = "r " Then
                strPylon = Mid$(strPylon, 2, strPylon.Length)
            End If
        Else
            strPylon = ""
        End If
        ' An entry named "- no weapon" in any case counts as no pylon, so the pylon marker and its
        ' tooltip text stay empty.
        If LCase$(strPylon) = "- no weapon" Then strPylon = ""
        RackID = GetRack(Hpt, WpnID, Amount)
        ' A rack ID of -1 (no rack) leaves the rack name empty; any other value is used as an index
        ' into m_WeaponDataEntries.
        If RackID <> -1 Then
            strRack = L.FixName(New String(m_WeaponDataEntries(RackID).Name))
            ' The same "r " trimming as for the pylon name, with the leading space kept.
            If LCase$(Mid$(strRack, 1, 2)) = "r " Then
                strRack = Mid$(strRack, 2, strRack.Length)
            End If
        Else
            strRack = ""
        End If
        ' A rack entry named "- no weapon" also counts as no rack.
        If LCase$(strRack) = "- no weapon" Then strRack = ""
        ' Cases 1 to 11 are identical except for the number on the controls they write to, so any
        ' change to one branch has to be made in all eleven.
        Select Case Hpt
            Case 1 'Place the stuff for each Hardpoint 1...nplaces, e.g. Label(Hpt).text=strWpn
                ' A count of 0 blanks the whole row and removes all three tooltips (Nothing clears
                ' a ToolTip's text), even when names were found above.
                If Amount = 0 Then
                    lblWpn1.Text = ""
                    lblAmount1.Text = ""
                    tltWpnID.SetToolTip(lblWpn1, Nothing)
                    tltWpnID.SetToolTip(lblPylon1, Nothing)
                    tltWpnID.SetToolTip(lblRack1, Nothing)
                    lblPylon1.Text = ""
                    lblRack1.Text = ""
                Else
                    lblWpn1.Text = strWpn
                    lblAmount1.Text = CStr(Amount)
                    ' The weapon label shows the name and its tooltip shows the numeric ID. The
                    ' pylon and rack labels show only an "O" marker, while their full names go
                    ' into their tooltips.
                    tltWpnID.SetToolTip(lblWpn1, "WPN ID: " & WpnID)
                    tltWpnID.SetToolTip(lblPylon1, strPylon)
                    tltWpnID.SetToolTip(lblRack1, strRack)
                    ' The "O" marker appears only when a name is left after the "- no weapon"
                    ' check, so an empty name gives an empty label.
                    If strPylon <> "" Then
                        lblPylon1.Text = "O"
                    Else
                        lblPylon1.Text = ""
                    End If
                    If strRack <> "" Then
                        lblRack1.Text = "O"
                    Else
                        lblRack1.Text = ""
                    End If

                End If
            Case 2
                If Amount = 0 Then
                    lblWpn2.Text = ""
                    lblAmount2.Text = ""
                    tltWpnID.SetToolTip(lblWpn2, Nothing)
                    tltWpnID.SetToolTip(lblPylon2, Nothing)
                    tltWpnID.SetToolTip(lblRack2, Nothing)
                    lblPylon2.Text = ""
                    lblRack2.Text = ""
                Else
                    lblWpn2.Text = strWpn
                    lblAmount2.Text = CStr(Amount)
                    tltWpnID.SetToolTip(lblWpn2, "WPN ID: " & WpnID)
                    tltWpnID.SetToolTip(lblPylon2, strPylon)
                    tltWpnID.SetToolTip(lblRack2, strRack)
                    If strPylon <> "" Then
                        lblPylon2.Text = "O"
                    Else
                        lblPylon2.Text = ""
                    End If
                    If strRack <> "" Then
                        lblRack2.Text = "O"
                    Else
                        lblRack2.Text = ""
                    End If
                End If
            Case 3
                If Amount = 0 Then
                    lblWpn3.Text = ""
                    lblAmount3.Text = ""
                    tltWpnID.SetToolTip(lblWpn3, Nothing)
                    tltWpnID.SetToolTip(lblPylon3, Nothing)
                    tltWpnID.SetToolTip(lblRack3, Nothing)
                    lblPylon3.Text = ""
                    lblRack3.Text = ""
                Else
                    lblWpn3.Text = strWpn
                    lblAmount3.Text = CStr(Amount)
                    tltWpnID.SetToolTip(lblWpn3, "WPN ID: " & WpnID)
                    tltWpnID.SetToolTip(lblPylon3, strPylon)
                    tltWpnID.SetToolTip(lblRack3, strRack)
                    If strPylon <> "" Then
                        lblPylon3.Text = "O"
                    Else
                        lblPylon3.Text = ""
                    End If
                    If strRack <> "" Then
                        lblRack3.Text = "O"
                    Else
                        lblRack3.Text = ""
                    End If
                End If
            Case 4
                If Amount = 0 Then
                    lblWpn4.Text = ""
                    lblAmount4.Text = ""
                    tltWpnID.SetToolTip(lblWpn4, Nothing)
                    tltWpnID.SetToolTip(lblPylon4, Nothing)
                    tltWpnID.SetToolTip(lblRack4, Nothing)
                    lblPylon4.Text = ""
                    lblRack4.Text = ""
                Else
                    lblWpn4.Text = strWpn
                    lblAmount4.Text = CStr(Amount)
                    tltWpnID.SetToolTip(lblWpn4, "WPN ID: " & WpnID)
                    tltWpnID.SetToolTip(lblPylon4, strPylon)
                    tltWpnID.SetToolTip(lblRack4, strRack)
                    If strPylon <> "" Then
                        lblPylon4.Text = "O"
                    Else
                        lblPylon4.Text = ""
                    End If
                    If strRack <> "" Then
                        lblRack4.Text = "O"
                    Else
                        lblRack4.Text = ""
                    End If
                End If

            Case 5
                If Amount = 0 Then
                    lblWpn5.Text = ""
                    lblAmount5.Text = ""
                    tltWpnID.SetToolTip(lblWpn5, Nothing)
                    tltWpnID.SetToolTip(lblPylon5, Nothing)
                    tltWpnID.SetToolTip(lblRack5, Nothing)
                    lblPylon5.Text = ""
                    lblRack5.Text = ""
                Else
                    lblWpn5.Text = strWpn
                    lblAmount5.Text = CStr(Amount)
                    tltWpnID.SetToolTip(lblWpn5, "WPN ID: " & WpnID)
                    tltWpnID.SetToolTip(lblPylon5, strPylon)
                    tltWpnID.SetToolTip(lblRack5, strRack)
                    If strPylon <> "" Then
                        lblPylon5.Text = "O"
                    Else
                        lblPylon5.Text = ""
                    End If
                    If strRack <> "" Then
                        lblRack5.Text = "O"
                    Else
                        lblRack5.Text = ""
                    End If
                End If
            Case 6
                If Amount = 0 Then
                    lblWpn6.Text = ""
                    lblAmount6.Text = ""
                    tltWpnID.SetToolTip(lblWpn6, Nothing)
                    tltWpnID.SetToolTip(lblPylon6, Nothing)
                    tltWpnID.SetToolTip(lblRack6, Nothing)
                    lblPylon6.Text = ""
                    lblRack6.Text = ""
                Else
                    lblWpn6.Text = strWpn
                    lblAmount6.Text = CStr(Amount)
                    tltWpnID.SetToolTip(lblWpn6, "WPN ID: " & WpnID)
                    tltWpnID.SetToolTip(lblPylon6, strPylon)
                    tltWpnID.SetToolTip(lblRack6, strRack)
                    If strPylon <> "" Then
                        lblPylon6.Text = "O"
                    Else
                        lblPylon6.Text = ""
                    End If
                    If strRack <> "" Then
                        lblRack6.Text = "O"
                    Else
                        lblRack6.Text = ""
                    End If
                End If
            Case 7
                If Amount = 0 Then
                    lblWpn7.Text = ""
                    lblAmount7.Text = ""
                    tltWpnID.SetToolTip(lblWpn7, Nothing)
                    tltWpnID.SetToolTip(lblPylon7, Nothing)
                    tltWpnID.SetToolTip(lblRack7, Nothing)
                    lblPylon7.Text = ""
                    lblRack7.Text = ""
                Else
                    lblWpn7.Text = strWpn
                    lblAmount7.Text = CStr(Amount)
                    tltWpnID.SetToolTip(lblWpn7, "WPN ID: " & WpnID)
                    tltWpnID.SetToolTip(lblPylon7, strPylon)
                    tltWpnID.SetToolTip(lblRack7, strRack)
                    If strPylon <> "" Then
                        lblPylon7.Text = "O"
                    Else
                        lblPylon7.Text = ""
                    End If
                    If strRack <> "" Then
                        lblRack7.Text = "O"
                    Else
                        lblRack7.Text = ""
                    End If
                End If
            Case 8
                If Amount = 0 Then
                    lblWpn8.Text = ""
                    lblAmount8.Text = ""
                    tltWpnID.SetToolTip(lblWpn8, Nothing)
                    tltWpnID.SetToolTip(lblPylon8, Nothing)
                    tltWpnID.SetToolTip(lblRack8, Nothing)
                    lblPylon8.Text = ""
                    lblRack8.Text = ""
                Else
                    lblWpn8.Text = strWpn
                    lblAmount8.Text = CStr(Amount)
                    tltWpnID.SetToolTip(lblWpn8, "WPN ID: " & WpnID)
                    tltWpnID.SetToolTip(lblPylon8, strPylon)
                    tltWpnID.SetToolTip(lblRack8, strRack)
                    If strPylon <> "" Then
                        lblPylon8.Text = "O"
                    Else
                        lblPylon8.Text = ""
                    End If
                    If strRack <> "" Then
                        lblRack8.Text = "O"
                    Else
                        lblRack8.Text = ""
                    End If
                End If
            Case 9
                If Amount = 0 Then
                    lblWpn9.Text = ""
                    lblAmount9.Text = ""
                    tltWpnID.SetToolTip(lblWpn9, Nothing)
                    tltWpnID.SetToolTip(lblPylon9, Nothing)
                    tltWpnID.SetToolTip(lblRack9, Nothing)
                    lblPylon9.Text = ""
                    lblRack9.Text = ""
                Else
                    lblWpn9.Text = strWpn
                    lblAmount9.Text = CStr(Amount)
                    tltWpnID.SetToolTip(lblWpn9, "WPN ID: " & WpnID)
                    tltWpnID.SetToolTip(lblPylon9, strPylon)
                    tltWpnID.SetToolTip(lblRack9, strRack)
                    If strPylon <> "" Then
                        lblPylon9.Text = "O"
                    Else
                        lblPylon9.Text = ""
                    End If
                    If strRack <> "" Then
                        lblRack9.Text = "O"
                    Else
                        lblRack9.Text = ""
                    End If
                End If
            Case 10
                If Amount = 0 Then
                    lblWpn10.Text = ""
                    lblAmount10.Text = ""
                    tltWpnID.SetToolTip(lblWpn10, Nothing)
                    tltWpnID.SetToolTip(lblPylon10, Nothing)
                    tltWpnID.SetToolTip(lblRack10, Nothing)
                    lblPylon10.Text = ""
                    lblRack10.Text = ""
                Else
                    lblWpn10.Text = strWpn
                    lblAmount10.Text = CStr(Amount)
                    tltWpnID.SetToolTip(lblWpn10, "WPN ID: " & WpnID)
                    tltWpnID.SetToolTip(lblPylon10, strPylon)
                    tltWpnID.SetToolTip(lblRack10, strRack)
                    If strPylon <> "" Then
                        lblPylon10.Text = "O"
                    Else
                        lblPylon10.Text = ""
                    End If
                    If strRack <> "" Then
                        lblRack10.Text = "O"
                    Else
                        lblRack10.Text = ""
                    End If
                End If
            Case 11
                If Amount = 0 Then
                    lblWpn11.Text = ""
                    lblAmount11.Text = ""
                    tltWpnID.SetToolTip(lblWpn11, Nothing)
                    tltWpnID.SetToolTip(lblPylon11, Nothing)
                    tltWpnID.SetToolTip(lblRack11, Nothing)
                    lblPylon11.Text = ""
                    lblRack11.Text = ""
                Else
                    lblWpn11.Text = strWpn
                    lblAmount11.Text = CStr(Amount)
                    tltWpnID.SetToolTip(lblWpn11, "WPN ID: " & WpnID)
                    tltWpnID.SetToolTip(lblPylon11, strPylon)
                    tltWpnID.SetToolTip(lblRack11, strRack)
                    If strPylon <> "" Then
                        lblPylon11.Text = "O"
                    Else
                        lblPylon11.Text = ""
                    End If
                    If strRack <> "" Then
                        lblRack11.Text = "O"
                    Else
                        lblRack11.Text = ""
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Blanks the text of all 44 row labels. It removes tooltips from the weapon labels only, so
    ''' pylon and rack tooltips stay until FillNames is called for that hardpoint with a count of 0.
    ''' </summary>
    Private Sub ClearLabels()

        lblWpn1.Text = ""
        lblWpn2.Text = ""
        lblWpn3.Text = ""
        lblWpn4.Text = ""
        lblWpn5.Text = ""
        lblWpn6.Text = ""
        lblWpn7.Text = ""
        lblWpn8.Text = ""
        lblWpn9.Text = ""
        lblWpn10.Text = ""
        lblWpn11.Text = ""

        lblAmount1.Text = ""
        lblAmount2.Text = ""
        lblAmount3.Text = ""
        lblAmount4.Text = ""
        lblAmount5.Text = ""
        lblAmount6.Text = ""
        lblAmount7.Text = ""
        lblAmount8.Text = ""
        lblAmount9.Text = ""
        lblAmount10.Text = ""
        lblAmount11.Text = ""

        lblPylon1.Text = ""
        lblPylon2.Text = ""
        lblPylon3.Text = ""
        lblPylon4.Text = ""
        lblPylon5.Text = ""
        lblPylon6.Text = ""
        lblPylon7.Text = ""
        lblPylon8.Text = ""
        lblPylon9.Text = ""
        lblPylon10.Text = ""
        lblPylon11.Text = ""

        lblRack1.Text = ""
        lblRack2.Text = ""
        lblRack3.Text = ""
        lblRack4.Text = ""
        lblRack5.Text = ""
        lblRack6.Text = ""
        lblRack7.Text = ""
        lblRack8.Text = ""
        lblRack9.Text = ""
        lblRack10.Text = ""
        lblRack11.Text = ""

        tltWpnID.SetToolTip(lblWpn1, Nothing)
        tltWpnID.SetToolTip(lblWpn2, Nothing)
        tltWpnID.SetToolTip(lblWpn3, Nothing)
        tltWpnID.SetToolTip(lblWpn4, Nothing)
        tltWpnID.SetToolTip(lblWpn5, Nothing)
        tltWpnID.SetToolTip(lblWpn6, Nothing)
        tltWpnID.SetToolTip(lblWpn7, Nothing)
        tltWpnID.SetToolTip(lblWpn8, Nothing)
        tltWpnID.SetToolTip(lblWpn9, Nothing)
        tltWpnID.SetToolTip(lblWpn10, Nothing)
        tltWpnID.SetToolTip(lblWpn11, Nothing)

    End Sub

    ''' <summary>
    ''' Reads the seat radio buttons, refreshes the aircraft name, and rebuilds every loadout
    ''' display for that seat.
    ''' </summary>
    Private Sub SetSeat()
        ' Only a checked button changes m_PilotSeat. If none is checked, the previous seat is
        ' kept, while the four flags below are all set to False.
        If rbnLead.Checked = True Then
            m_PilotSeat = Seat.Lead
        ElseIf rbnWingman.Checked = True Then
            m_PilotSeat = Seat.Wing
        ElseIf rbnElemLead.Checked = True Then
            m_PilotSeat = Seat.ElemLead
        ElseIf rbnElemWingman.Checked = True Then
            m_PilotSeat = Seat.ElemWing
        End If
        blnLead = rbnLead.Checked
        blnWing = rbnWingman.Checked
        blnElmLead = rbnElemLead.Checked
        blnElmWing = rbnElemWingman.Checked
        ' Any exception while looking up the selected flight's vehicle name, for example when
        ' there is no valid selected flight, falls back to the type text shown in the performance
        ' control.
        Try
            lblAC.Text = fclsMain.GetFlightVehName(fclsMain.GetFlightNr(fclsMain.FlightTable(fclsMain.SelFlightNr).id))
        Catch ex As Exception
            lblAC.Text = fclsMain.cntPerformance.cboType.Text
        End Try
        ' FillLoadout runs first, before the loop below reads Aircraft(m_PilotSeat).LoadoutTable.
        FillLoadout()

        ' The seat value is used as an index into Aircraft. When it is out of range, none of the
        ' rows or stores are refreshed and the labels keep whatever they showed before.
        If m_PilotSeat < Me.Aircraft.Length Then

            Dim Hpt As Integer
            ' Element 0 of LoadoutTable is skipped and rows start at hardpoint 1. Because
            ' FillNames handles only 1 to 11, entries past 11 are shown nowhere.
            For Hpt = 1 To Me.Aircraft(m_PilotSeat).LoadoutTable.Length - 1
                FillNames(Aircraft(m_PilotSeat).LoadoutTable(Hpt).WeaponID, Me.Aircraft(m_PilotSeat).LoadoutTable(Hpt).WeaponCount, Hpt)
            Next
            ' The first cboType entry is selected as soon as any hardpoint from 1 upward has a
            ' nonzero count. If every hardpoint is empty, the current selection is left alone.
            Dim i As Int32 = 1
            Do Until i > Me.Aircraft(m_PilotSeat).LoadoutTable.Length - 1
                If Me.Aircraft(m_PilotSeat).LoadoutTable(i).WeaponCount <> 0 Then
                    cboType.SelectedIndex = 0
                    Exit Do
                End If
                i += 1
            Loop

            ' The shared hardpoint data is refreshed before FillStores and FillDataGridView run.
            GetHptData()
            FillStores()
            FillDataGridView()
            ' While blnLoading is True, weights, drags, fuel and the summary labels are not
            ' recalculated.
            If blnLoading = False Then
                WeightsDragsFuel()
                FillLabels()
            End If
        End If


    End Sub

    ''' <summary>
    ''' Maps a Type/sType pair to category 1, 2 or 3, or to -1 when the pair is not matched. For
    ''' example: Type 6 with sType 1 gives 1, and Type 6 with sType 3 gives 2. Type 2 with sType 1
    ''' to 5 gives 2. Type 3 with sType 1 to 13 gives 3, but Type 3 with sType 14 gives -1. Type 5
    ''' gives 2 only for sType 2. Any other Type, for example 7, gives 3 whatever sType is.
    ''' </summary>
    Private Function GetWpnCat(ByVal Type As Integer, ByVal sType As Integer) As Integer

        Dim intWpnCat As Integer = -1

        If Type = 2 Then
            ' For Type 2 only sType 1 to 5 are accepted; any other sType leaves the result at -1.
            If sType = 1 Or sType = 4 Or sType = 2 Or sType = 3 Or sType = 5 Then intWpnCat = 2
        ElseIf Type = 6 Then
            If sType = 1 Then intWpnCat = 1
            If sType = 2 Or sType = 3 Then intWpnCat = 2
        ElseIf Type = 3 Then
            If sType = 9 Or sType = 2 Or sType = 4 Or sType = 3 Or sType = 10 Or sType = 1 Or sType = 12 Or sType = 11 Or sType = 7 Or sType = 6 Or sType = 8 Or sType = 13 Or sType = 5 Then intWpnCat = 3
        ElseIf Type = 5 Then
            If sType = 2 Then intWpnCat = 2
        Else
            ' Any Type not listed above maps to category 3, whatever its sType.
            intWpnCat = 3
        End If

        Return intWpnCat

    End Function

    ''' <summary>
    ''' Maps a hardpoint number to the aircraft's rack group, mirrored around hardpoint 5. So 1 and
    ''' 9 give 1, 2 and 8 give 2, 3 and 7 give 3, and 4 and 6 give 4. Hardpoints 0 and 10 give 0,
    ''' hardpoint 5 gives 29, and any other value falls back to 0.
    ''' </summary>
    Private Function GetAC_RackGroup(ByVal Hpt As Integer) As Integer
        Select Case Hpt
            Case 0
                Return 0
            Case 1
                Return 1
            Case 2
                Return 2
            Case 3
                Return 3
            Case 4
                Return 4
            Case 5
                Return 29 'For static bomb drops
            Case 6
                Return 4
            Case 7
                Return 3
            Case 8
                Return 2
            Case 9
                Return 1
            Case 10
                Return 0
            Case Else
                Return 0
        End Select
    End Function

    ''' <summary>
    ''' Picks the vehicle entry whose hardpoint weapons are copied into the shared
    ''' fclsMain.Hardpoint structure.
    ''' </summary>
    Private Sub GetHptData()
        Dim vn As String
        Dim vcdID As Integer
        ' With a mission loaded, the entry is found from the selected flight's vehicle name.
        ' Otherwise the form's own m_AcNr is used directly as the index.
        If fclsMain.blnMissionLoaded = True Then
            vn = fclsMain.GetFlightVehName(fclsMain.SelFlightNr)
            vcdID = fclsMain.GetVCDIDfromName(vn)
        Else
            vcdID = m_AcNr
        End If
        ' The Weapon array of the chosen vehicle entry must have elements 1 to 15. Element 0 is
        ' not copied.
        fclsMain.Hardpoint.Hpt_1 = Me.m_VehicleDataEntries(vcdID).Weapon(1)
        fclsMain.Hardpoint.Hpt_2 = Me.m_VehicleDataEntries(vcdID).Weapon(2)
        fclsMain.Hardpoint.Hpt_3 = Me.m_VehicleDataEntries(vcdID).Weapon(3)
        fclsMain.Hardpoint.Hpt_4 = Me.m_VehicleDataEntries(vcdID).Weapon(4)
        fclsMain.Hardpoint.Hpt_5 = Me.m_VehicleDataEntries(vcdID).Weapon(5)
        fclsMain.Hardpoint.Hpt_6 = Me.m_VehicleDataEntries(vcdID).Weapon(6)
        fclsMain.Hardpoint.Hpt_7 = Me.m_VehicleDataEntries(vcdID).Weapon(7)
        fclsMain.Hardpoint.Hpt_8 = Me.m_VehicleDataEntries(vcdID).Weapon(8)
        fclsMain.Hardpoint.Hpt_9 = Me.m_VehicleDataEntries(vcdID).Weapon(9)
        fclsMain.Hardpoint.Hpt_10 = Me.m_VehicleDataEntries(vcdID).Weapon(10)
        fclsMain.Hardpoint.Hpt_11 = Me.m_VehicleDataEntries(vcdID).Weapon(11)
        fclsMain.Hardpoint.Hpt_12 = Me.m_VehicleDataEntries(vcdID).Weapon(12)
        fclsMain.Hardpoint.Hpt_13 = Me.m_VehicleDataEntries(vcdID).Weapon(13)
        fclsMain.Hardpoint.Hpt_14 = Me.m_VehicleDataEntries(vcdID).Weapon(14)
        fclsMain.Hardpoint.Hpt_15 = Me.m_VehicleDataEntries(vcdID).Weapon(15)
    End Sub

    ''' <summary>
    ''' Returns the first rack object ID that appears in both the plane's rack group and the
    ''' weapon's rack group, is between 1 and MaxRackObjects - 1, and has a maxoccupancy of at least
    ''' count. It returns -1 when either group is out of range or no rack qualifies.
    ''' </summary>
    Private Function FindBestRackIDByPlaneAndWeapon(ByVal planerg As Integer, ByVal weaponrg As Integer, ByVal count As Integer) As Integer
        ' Both group indexes must lie in 0 to MaxRackGroups - 1, because they index the first
        ' dimension of RackGroupTable.
        If planerg < 0 Or planerg >= fclsMain.MaxRackGroups Or weaponrg < 0 Or weaponrg >= fclsMain.MaxRackGroups Then Return (-1)
        ' Column 0 of each RackGroupTable row holds the number of entries in that group, and the
        ' entries themselves are in columns 1 to that number. A count of 0 skips the loop and
        ' gives -1.
        Dim j As Integer = fclsMain.RackGroupTable(planerg, 0)
        ' The plane group's order decides which rack wins. For example, the plane group holds 5
        ' then 8 and the weapon group holds 8 then 5, and count is 3. Rack 5, with maxoccupancy 2,
        ' matches but is too small. Rack 8, with maxoccupancy 4, matches and fits, so 8 is
        ' returned.
        For i As Integer = 1 To j
            Dim k As Integer = fclsMain.RackGroupTable(weaponrg, 0)
            For n As Integer = 1 To k
                Dim rackobjid As Integer = fclsMain.RackGroupTable(planerg, i)
                ' An entry must match, be greater than 0, and be below MaxRackObjects. Its
                ' maxoccupancy must also be at least count, so an entry of 0 is never returned.
                If rackobjid = fclsMain.RackGroupTable(weaponrg, n) And rackobjid > 0 And rackobjid < fclsMain.MaxRackObjects And fclsMain.RackObjectTable(rackobjid).maxoccupancy >= count Then
                    Return (rackobjid)
                End If
            Next
        Next
        Return (-1)
    End Function

End Class
