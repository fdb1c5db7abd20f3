' Copies one flight slot of a package onto the card's controls, and fills radio, IDM and TCN
' strings for the package slots. FillAutoFlight reads the one-based slot number SelFltInPack (1 to
' 5) and uses the matching zero-based index into Packages and tblFlight. For that slot it checks
' the radio button and passes the aircraft type to fclsMain.cntPerformance. It then writes the
' four crew positions into the labels and text boxes, blanking the positions beyond the flight's
' aircraft count. FillAutoPackages works only on the Packages array and fills each slot whose
' AC_Nr is not zero. FillAutoFlight also overwrites laser codes in tblFlight when fclsMain's
' MinorPart and Build pass fixed thresholds.
Partial Public Class cntDataCard
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Fill the flight on the helper card
    ''' </summary>
    Public Sub FillAutoFlight()
        'It's to prevent the changed events of the text controls.
        'This is important because we fill just basic stuff in Slot Time control,
        ' and nothing with this control can be adjusted (in terms of Slot Time control).
        FillBasicFlight()
        ' The flag is raised only after FillBasicFlight returns and is lowered on the method's
        ' last line, so it reads True for every control write made below and for any handler those
        ' writes trigger.
        blnFillFlight = True

        ' Slot n reads index n - 1; for example SelFltInPack = 3 selects rbnCallsign3, Packages(2)
        ' and tblFlight(2). The five If blocks are independent, and a value outside 1 to 5 matches
        ' none of them, so only the basic fill is done.
        If SelFltInPack = 1 Then
            ' Setting Checked raises the button's CheckedChanged event when its state changes, and
            ' here that happens with blnFillFlight already True.
            rbnCallsign1.Checked = True
            ' In every slot block the header label copies the caption of the button just checked,
            ' so the card header follows the selected slot.
            lblCallsign1.Text = rbnCallsign1.Text
            ' Every slot calls TypeChange after setting the aircraft type, as this first slot does.
            If Packages(0).F16 Then
                'If it's a F-16, than fill the cntPerformance
                fclsMain.cntPerformance.cboType.Text = Packages(0).AC_Type
                ' cboType.Text is set before TypeChange is called, so TypeChange works on the new
                ' type. When the slot's F16 flag is False, the performance control keeps whatever
                ' type it already had.
                fclsMain.cntPerformance.TypeChange()
            End If 'End If Flight(0).F16 Then

            'ATO Info
            lblLead.Text = tblFlight(0).Lead_Name
            ' Names are shown for all four positions even when the flight has fewer aircraft,
            ' because the NrAc check further down blanks only the IDM, TCN and laser boxes, never
            ' these labels.
            lblWing1.Text = tblFlight(0).Wing1_Name
            lblElement.Text = tblFlight(0).Elem_Name
            lblWing4.Text = tblFlight(0).Wing4_Name


            txtLead_IDM.Text = tblFlight(0).Lead_IDM
            txtWing1_IDM.Text = tblFlight(0).Wing1_IDM
            txtElement_IDM.Text = tblFlight(0).Elem_IDM
            txtWing4_IDM.Text = tblFlight(0).Wing4_IDM

            txtLead_TCN.Text = tblFlight(0).Lead_TCN
            txtWing1_TCN.Text = tblFlight(0).Wing1_TCN
            txtElement_TCN.Text = tblFlight(0).Elem_TCN
            txtWing4_TCN.Text = tblFlight(0).Wing4_TCN

            ' Take-off, landing and Mode23 boxes are copied as stored and are not blanked by the
            ' aircraft-count check.
            txtLead_TO.Text = tblFlight(0).Lead_TO
            txtWing1_TO.Text = tblFlight(0).Wing1_TO
            txtElement_TO.Text = tblFlight(0).Elem_TO
            txtWing4_TO.Text = tblFlight(0).Wing4_TO

            txtLead_Lnd.Text = tblFlight(0).Lead_LND
            txtWing1_Lnd.Text = tblFlight(0).Wing1_LND
            txtElement_Lnd.Text = tblFlight(0).Elem_LND
            txtWing4_Lnd.Text = tblFlight(0).Wing4_LND

            ' VB's And evaluates both parts, and both must hold. For example, MinorPart 34 with
            ' Build 17000 fails, and the laser boxes then show whatever tblFlight(0) already held.
            If (fclsMain.MinorPart >= 34) And (fclsMain.Build >= 17837) Then
                ' The source row is chosen by fclsMain.SelFlightNr, not by the slot index, and
                ' laserCode entries 0 to 3 map to lead, wing 1, element and wing 4. The values are
                ' written into tblFlight itself, so they stay in the table after this fill, not
                ' only in the text boxes.
                tblFlight(0).Lead_Lsr = fclsMain.FlightTable(fclsMain.SelFlightNr).laserCode(0)
                tblFlight(0).Wing1_Lsr = fclsMain.FlightTable(fclsMain.SelFlightNr).laserCode(1)
                tblFlight(0).Elem_Lsr = fclsMain.FlightTable(fclsMain.SelFlightNr).laserCode(2)
                tblFlight(0).Wing4_Lsr = fclsMain.FlightTable(fclsMain.SelFlightNr).laserCode(3)
            End If

            ' The text boxes are filled after the optional overwrite. They therefore show the
            ' FlightTable codes when the build test passes and the previously stored codes
            ' otherwise.
            txtLead_Lsr.Text = tblFlight(0).Lead_Lsr
            txtWing1_Lsr.Text = tblFlight(0).Wing1_Lsr
            txtElement_lsr.Text = tblFlight(0).Elem_Lsr
            txtWing4_Lsr.Text = tblFlight(0).Wing4_Lsr

            txtLead_Mode23.Text = tblFlight(0).Lead_Mode23
            txtWing1_Mode23.Text = tblFlight(0).Wing1_Mode23
            txtElement_Mode23.Text = tblFlight(0).Elem_Mode23
            txtWing4_Mode23.Text = tblFlight(0).Wing4_Mode23

            'Check the acctype number
            If tblFlight(0).NrAc = 1 Then
                ' Blanking runs after every box has been filled, so it overrides those values. It
                ' changes only the controls; tblFlight(0) keeps its data. NrAc = 1 leaves only the
                ' lead's IDM, TCN and laser boxes filled.
                txtWing1_IDM.Text = ""
                txtWing1_TCN.Text = ""
                txtWing1_Lsr.Text = ""

                txtElement_IDM.Text = ""
                txtElement_TCN.Text = ""
                txtElement_lsr.Text = ""

                txtWing4_IDM.Text = ""
                txtWing4_TCN.Text = ""
                txtWing4_Lsr.Text = ""

            ElseIf tblFlight(0).NrAc = 2 Then

                ' With NrAc = 2, lead and wing 1 keep their values and the element and wing 4
                ' entries are cleared.
                txtElement_IDM.Text = ""
                txtElement_TCN.Text = ""
                txtElement_lsr.Text = ""

                txtWing4_IDM.Text = ""
                txtWing4_TCN.Text = ""
                txtWing4_Lsr.Text = ""

            ElseIf tblFlight(0).NrAc = 3 Then

                ' NrAc = 3 clears only wing 4. Any other value, such as 4 or 0, falls through and
                ' leaves all four positions filled.
                txtWing4_IDM.Text = ""
                txtWing4_TCN.Text = ""
                txtWing4_Lsr.Text = ""
            End If


        End If 'end if SelectedFlightInPackage_no = 1

        If SelFltInPack = 2 Then
            rbnCallsign2.Checked = True
            ' The steps repeat those of slot 1 with index 1. Only the radio button and the
            ' Packages and tblFlight index change; the laser source row is still
            ' fclsMain.SelFlightNr.
            lblCallsign1.Text = rbnCallsign2.Text
            If Packages(1).F16 Then
                'If it's a F-16, than fill the cntPerformance
                fclsMain.cntPerformance.cboType.Text = Packages(1).AC_Type
                ' TypeChange runs only when Packages(1).F16 is True, as in the other slots.
                fclsMain.cntPerformance.TypeChange()
            End If 'End If Flight(2).F16 Then

            'ATO Info
            lblLead.Text = tblFlight(1).Lead_Name
            lblWing1.Text = tblFlight(1).Wing1_Name
            lblElement.Text = tblFlight(1).Elem_Name
            lblWing4.Text = tblFlight(1).Wing4_Name


            txtLead_IDM.Text = tblFlight(1).Lead_IDM
            txtWing1_IDM.Text = tblFlight(1).Wing1_IDM
            txtElement_IDM.Text = tblFlight(1).Elem_IDM
            txtWing4_IDM.Text = tblFlight(1).Wing4_IDM

            txtLead_TCN.Text = tblFlight(1).Lead_TCN
            txtWing1_TCN.Text = tblFlight(1).Wing1_TCN
            txtElement_TCN.Text = tblFlight(1).Elem_TCN
            txtWing4_TCN.Text = tblFlight(1).Wing4_TCN


            txtLead_TO.Text = tblFlight(1).Lead_TO
            txtWing1_TO.Text = tblFlight(1).Wing1_TO
            txtElement_TO.Text = tblFlight(1).Elem_TO
            txtWing4_TO.Text = tblFlight(1).Wing4_TO

            txtLead_Lnd.Text = tblFlight(1).Lead_LND
            txtWing1_Lnd.Text = tblFlight(1).Wing1_LND
            txtElement_Lnd.Text = tblFlight(1).Elem_LND
            txtWing4_Lnd.Text = tblFlight(1).Wing4_LND

            ' On a qualifying build this writes into tblFlight(1). If several slots are selected
            ' in turn while SelFlightNr stays the same, each slot ends up holding the codes of
            ' that same FlightTable row.
            If (fclsMain.MinorPart >= 34) And (fclsMain.Build >= 17837) Then
                tblFlight(1).Lead_Lsr = fclsMain.FlightTable(fclsMain.SelFlightNr).laserCode(0)
                tblFlight(1).Wing1_Lsr = fclsMain.FlightTable(fclsMain.SelFlightNr).laserCode(1)
                tblFlight(1).Elem_Lsr = fclsMain.FlightTable(fclsMain.SelFlightNr).laserCode(2)
                tblFlight(1).Wing4_Lsr = fclsMain.FlightTable(fclsMain.SelFlightNr).laserCode(3)
            End If

            txtLead_Lsr.Text = tblFlight(1).Lead_Lsr
            txtWing1_Lsr.Text = tblFlight(1).Wing1_Lsr
            txtElement_lsr.Text = tblFlight(1).Elem_Lsr
            txtWing4_Lsr.Text = tblFlight(1).Wing4_Lsr

            txtLead_Mode23.Text = tblFlight(1).Lead_Mode23
            txtWing1_Mode23.Text = tblFlight(1).Wing1_Mode23
            txtElement_Mode23.Text = tblFlight(1).Elem_Mode23
            txtWing4_Mode23.Text = tblFlight(1).Wing4_Mode23
            'Check the acctype number
            If tblFlight(1).NrAc = 1 Then
                ' Blanking follows the same 1, 2, 3 pattern as slot 1, keyed on tblFlight(1).NrAc.
                txtWing1_IDM.Text = ""
                txtWing1_TCN.Text = ""
                txtWing1_Lsr.Text = ""

                txtElement_IDM.Text = ""
                txtElement_TCN.Text = ""
                txtElement_lsr.Text = ""

                txtWing4_IDM.Text = ""
                txtWing4_TCN.Text = ""
                txtWing4_Lsr.Text = ""

            ElseIf tblFlight(1).NrAc = 2 Then

                txtElement_IDM.Text = ""
                txtElement_TCN.Text = ""
                txtElement_lsr.Text = ""

                txtWing4_IDM.Text = ""
                txtWing4_TCN.Text = ""
                txtWing4_Lsr.Text = ""
            ElseIf tblFlight(1).NrAc = 3 Then
                txtWing4_IDM.Text = ""
                txtWing4_TCN.Text = ""
                txtWing4_Lsr.Text = ""
            End If
        End If 'end if SelectedFlightInPackage_no = 2

        ' Slot 3 uses index 2 throughout, for the radio button caption, Packages(2) and
        ' tblFlight(2).
        If SelFltInPack = 3 Then
            rbnCallsign3.Checked = True
            lblCallsign1.Text = rbnCallsign3.Text

            If Packages(2).F16 Then
                'If it's a F-16, than fill the cntPerformance
                fclsMain.cntPerformance.cboType.Text = Packages(2).AC_Type
                fclsMain.cntPerformance.TypeChange()
            End If 'End If Flight(2).F16 Then

            'ATO Info
            lblLead.Text = tblFlight(2).Lead_Name
            lblWing1.Text = tblFlight(2).Wing1_Name
            lblElement.Text = tblFlight(2).Elem_Name
            lblWing4.Text = tblFlight(2).Wing4_Name

            txtLead_IDM.Text = tblFlight(2).Lead_IDM
            txtWing1_IDM.Text = tblFlight(2).Wing1_IDM
            txtElement_IDM.Text = tblFlight(2).Elem_IDM
            txtWing4_IDM.Text = tblFlight(2).Wing4_IDM

            txtLead_TCN.Text = tblFlight(2).Lead_TCN
            txtWing1_TCN.Text = tblFlight(2).Wing1_TCN
            txtElement_TCN.Text = tblFlight(2).Elem_TCN
            txtWing4_TCN.Text = tblFlight(2).Wing4_TCN

            txtLead_TO.Text = tblFlight(2).Lead_TO
            txtWing1_TO.Text = tblFlight(2).Wing1_TO
            txtElement_TO.Text = tblFlight(2).Elem_TO
            txtWing4_TO.Text = tblFlight(2).Wing4_TO

            txtLead_Lnd.Text = tblFlight(2).Lead_LND
            txtWing1_Lnd.Text = tblFlight(2).Wing1_LND
            txtElement_Lnd.Text = tblFlight(2).Elem_LND
            txtWing4_Lnd.Text = tblFlight(2).Wing4_LND

            If (fclsMain.MinorPart >= 34) And (fclsMain.Build >= 17837) Then
                tblFlight(2).Lead_Lsr = fclsMain.FlightTable(fclsMain.SelFlightNr).laserCode(0)
                tblFlight(2).Wing1_Lsr = fclsMain.FlightTable(fclsMain.SelFlightNr).laserCode(1)
                tblFlight(2).Elem_Lsr = fclsMain.FlightTable(fclsMain.SelFlightNr).laserCode(2)
                tblFlight(2).Wing4_Lsr = fclsMain.FlightTable(fclsMain.SelFlightNr).laserCode(3)
            End If

            txtLead_Lsr.Text = tblFlight(2).Lead_Lsr
            txtWing1_Lsr.Text = tblFlight(2).Wing1_Lsr
            txtElement_lsr.Text = tblFlight(2).Elem_Lsr
            txtWing4_Lsr.Text = tblFlight(2).Wing4_Lsr

            txtLead_Mode23.Text = tblFlight(2).Lead_Mode23
            txtWing1_Mode23.Text = tblFlight(2).Wing1_Mode23
            txtElement_Mode23.Text = tblFlight(2).Elem_Mode23
            txtWing4_Mode23.Text = tblFlight(2).Wing4_Mode23
            'Check the acctype number
            If tblFlight(2).NrAc = 1 Then
                txtWing1_IDM.Text = ""
                txtWing1_TCN.Text = ""
                txtWing1_Lsr.Text = ""

                txtElement_IDM.Text = ""
                txtElement_TCN.Text = ""
                txtElement_lsr.Text = ""

                txtWing4_IDM.Text = ""
                txtWing4_TCN.Text = ""
                txtWing4_Lsr.Text = ""

            ElseIf tblFlight(2).NrAc = 2 Then

                txtElement_IDM.Text = ""
                txtElement_TCN.Text = ""
                txtElement_lsr.Text = ""

                txtWing4_IDM.Text = ""
                txtWing4_TCN.Text = ""
                txtWing4_Lsr.Text = ""
            ElseIf tblFlight(2).NrAc = 3 Then
                txtWing4_IDM.Text = ""
                txtWing4_TCN.Text = ""
                txtWing4_Lsr.Text = ""
            End If
        End If 'end if SelectedFlightInPackage_no = 3

        ' Slot 4 uses index 3 throughout and repeats the same fill, laser and blanking steps.
        If SelFltInPack = 4 Then
            rbnCallsign4.Checked = True
            lblCallsign1.Text = rbnCallsign4.Text
            If Packages(3).F16 Then
                'If it's a F-16, than fill the cntPerformance
                fclsMain.cntPerformance.cboType.Text = Packages(3).AC_Type
                fclsMain.cntPerformance.TypeChange()
            End If 'End If Flight(2).F16 Then

            'ATO Info
            lblLead.Text = tblFlight(3).Lead_Name
            lblWing1.Text = tblFlight(3).Wing1_Name
            lblElement.Text = tblFlight(3).Elem_Name
            lblWing4.Text = tblFlight(3).Wing4_Name

            txtLead_IDM.Text = tblFlight(3).Lead_IDM
            txtWing1_IDM.Text = tblFlight(3).Wing1_IDM
            txtElement_IDM.Text = tblFlight(3).Elem_IDM
            txtWing4_IDM.Text = tblFlight(3).Wing4_IDM

            txtLead_TCN.Text = tblFlight(3).Lead_TCN
            txtWing1_TCN.Text = tblFlight(3).Wing1_TCN
            txtElement_TCN.Text = tblFlight(3).Elem_TCN
            txtWing4_TCN.Text = tblFlight(3).Wing4_TCN

            txtLead_TO.Text = tblFlight(3).Lead_TO
            txtWing1_TO.Text = tblFlight(3).Wing1_TO
            txtElement_TO.Text = tblFlight(3).Elem_TO
            txtWing4_TO.Text = tblFlight(3).Wing4_TO

            txtLead_Lnd.Text = tblFlight(3).Lead_LND
            txtWing1_Lnd.Text = tblFlight(3).Wing1_LND
            txtElement_Lnd.Text = tblFlight(3).Elem_LND
            txtWing4_Lnd.Text = tblFlight(3).Wing4_LND

            If (fclsMain.MinorPart >= 34) And (fclsMain.Build >= 17837) Then
                tblFlight(3).Lead_Lsr = fclsMain.FlightTable(fclsMain.SelFlightNr).laserCode(0)
                tblFlight(3).Wing1_Lsr = fclsMain.FlightTable(fclsMain.SelFlightNr).laserCode(1)
                tblFlight(3).Elem_Lsr = fclsMain.FlightTable(fclsMain.SelFlightNr).laserCode(2)
                tblFlight(3).Wing4_Lsr = fclsMain.FlightTable(fclsMain.SelFlightNr).laserCode(3)
            End If

            txtLead_Lsr.Text = tblFlight(3).Lead_Lsr
            txtWing1_Lsr.Text = tblFlight(3).Wing1_Lsr
            txtElement_lsr.Text = tblFlight(3).Elem_Lsr
            txtWing4_Lsr.Text = tblFlight(3).Wing4_Lsr

            txtLead_Mode23.Text = tblFlight(3).Lead_Mode23
            txtWing1_Mode23.Text = tblFlight(3).Wing1_Mode23
            txtElement_Mode23.Text = tblFlight(3).Elem_Mode23
            txtWing4_Mode23.Text = tblFlight(3).Wing4_Mode23
            'Check the acctype number
            If tblFlight(3).NrAc = 1 Then
                txtWing1_IDM.Text = ""
                txtWing1_TCN.Text = ""
                txtWing1_Lsr.Text = ""

                txtElement_IDM.Text = ""
                txtElement_TCN.Text = ""
                txtElement_lsr.Text = ""

                txtWing4_IDM.Text = ""
                txtWing4_TCN.Text = ""
                txtWing4_Lsr.Text = ""

            ElseIf tblFlight(3).NrAc = 2 Then

                txtElement_IDM.Text = ""
                txtElement_TCN.Text = ""
                txtElement_lsr.Text = ""

                txtWing4_IDM.Text = ""
                txtWing4_TCN.Text = ""
                txtWing4_Lsr.Text = ""
            ElseIf tblFlight(3).NrAc = 3 Then
                txtWing4_IDM.Text = ""
                txtWing4_TCN.Text = ""
                txtWing4_Lsr.Text = ""
            End If

        End If 'end if SelectedFlightInPackage_no = 4

        ' Slot 5 reads index 4, the highest index this method uses, so Packages and tblFlight need
        ' at least five entries when SelFltInPack is 5.
        If SelFltInPack = 5 Then
            rbnCallsign5.Checked = True
            lblCallsign1.Text = rbnCallsign5.Text
            If Packages(4).F16 Then
                'If it's a F-16, than fill the cntPerformance
                fclsMain.cntPerformance.cboType.Text = Packages(4).AC_Type
                fclsMain.cntPerformance.TypeChange()
            End If 'End If Flight(2).F16 Then

            'ATO Info
            lblLead.Text = tblFlight(4).Lead_Name
            lblWing1.Text = tblFlight(4).Wing1_Name
            lblElement.Text = tblFlight(4).Elem_Name
            lblWing4.Text = tblFlight(4).Wing4_Name


            txtLead_IDM.Text = tblFlight(4).Lead_IDM
            txtWing1_IDM.Text = tblFlight(4).Wing1_IDM
            txtElement_IDM.Text = tblFlight(4).Elem_IDM
            txtWing4_IDM.Text = tblFlight(4).Wing4_IDM

            txtLead_TCN.Text = tblFlight(4).Lead_TCN
            txtWing1_TCN.Text = tblFlight(4).Wing1_TCN
            txtElement_TCN.Text = tblFlight(4).Elem_TCN
            txtWing4_TCN.Text = tblFlight(4).Wing4_TCN

            txtLead_TO.Text = tblFlight(4).Lead_TO
            txtWing1_TO.Text = tblFlight(4).Wing1_TO
            txtElement_TO.Text = tblFlight(4).Elem_TO
            txtWing4_TO.Text = tblFlight(4).Wing4_TO

            txtLead_Lnd.Text = tblFlight(4).Lead_LND
            txtWing1_Lnd.Text = tblFlight(4).Wing1_LND
            txtElement_Lnd.Text = tblFlight(4).Elem_LND
            txtWing4_Lnd.Text = tblFlight(4).Wing4_LND

            If (fclsMain.MinorPart >= 34) And (fclsMain.Build >= 17837) Then
                tblFlight(4).Lead_Lsr = fclsMain.FlightTable(fclsMain.SelFlightNr).laserCode(0)
                tblFlight(4).Wing1_Lsr = fclsMain.FlightTable(fclsMain.SelFlightNr).laserCode(1)
                tblFlight(4).Elem_Lsr = fclsMain.FlightTable(fclsMain.SelFlightNr).laserCode(2)
                tblFlight(4).Wing4_Lsr = fclsMain.FlightTable(fclsMain.SelFlightNr).laserCode(3)
            End If

            txtLead_Lsr.Text = tblFlight(4).Lead_Lsr
            txtWing1_Lsr.Text = tblFlight(4).Wing1_Lsr
            txtElement_lsr.Text = tblFlight(4).Elem_Lsr
            txtWing4_Lsr.Text = tblFlight(4).Wing4_Lsr

            txtLead_Mode23.Text = tblFlight(4).Lead_Mode23
            txtWing1_Mode23.Text = tblFlight(4).Wing1_Mode23
            txtElement_Mode23.Text = tblFlight(4).Elem_Mode23
            txtWing4_Mode23.Text = tblFlight(4).Wing4_Mode23
            'Check the acctype number
            If tblFlight(4).NrAc = 1 Then
                txtWing1_IDM.Text = ""
                txtWing1_TCN.Text = ""
                txtWing1_Lsr.Text = ""

                txtElement_IDM.Text = ""
                txtElement_TCN.Text = ""
                txtElement_lsr.Text = ""

                txtWing4_IDM.Text = ""
                txtWing4_TCN.Text = ""
                txtWing4_Lsr.Text = ""

            ElseIf tblFlight(4).NrAc = 2 Then

                txtElement_IDM.Text = ""
                txtElement_TCN.Text = ""
                txtElement_lsr.Text = ""

                txtWing4_IDM.Text = ""
                txtWing4_TCN.Text = ""
                txtWing4_Lsr.Text = ""
            ElseIf tblFlight(4).NrAc = 3 Then
                txtWing4_IDM.Text = ""
                txtWing4_TCN.Text = ""
                txtWing4_Lsr.Text = ""
            End If
        End If 'end if SelectedFlightInPackage_no = 5
        ' The flag is cleared whether or not a slot block ran, so it also ends False after an
        ' out-of-range SelFltInPack.
        blnFillFlight = False
    End Sub

    ''' <summary>
    ''' Fill the callsign, VHF and UHF of the packages
    ''' </summary>
    Public Sub FillAutoPackages()
        'vhf e uhf corrette
        Dim tmpfreq As Integer

        ' When FltRadio has at least one entry, frequencies are looked up by callsign. An empty
        ' table takes the Else branch, which writes fixed strings instead.
        If fclsMain.FltRadio.Length >= 1 Then
            ' A slot with AC_Nr = 0 counts as empty and keeps whatever VHF and UHF it held before.
            If Not Packages(0).AC_Nr = 0 Then
                'Cerca la frequenza nella tabella flightradio
                tmpfreq = fclsMain.GetFltComm(Packages(0).Callsign)

                ' The stored value is divided by 1000 and formatted with three decimals; for
                ' example, Vhf = 125500 becomes 125.5 and then the string "125.500". Because "#"
                ' drops a leading zero, a stored 500 becomes ".500". The index from GetFltComm is
                ' used directly, so it must lie within FltRadio's bounds.
                Packages(0).VHF = Format(fclsMain.FltRadio(tmpfreq).Vhf / 1000, "#.000")
                Packages(0).UHF = Format(fclsMain.FltRadio(tmpfreq).Uhf / 1000, "#.000")
            End If
            ' Each later slot repeats the lookup with its own callsign and reuses tmpfreq, so two
            ' slots with the same callsign get the same frequencies.
            If Not Packages(1).AC_Nr = 0 Then
                'Cerca la frequenza nella tabella flightradio
                tmpfreq = fclsMain.GetFltComm(Packages(1).Callsign)  'ricava indice 

                Packages(1).VHF = Format(fclsMain.FltRadio(tmpfreq).Vhf / 1000, "#.000")
                Packages(1).UHF = Format(fclsMain.FltRadio(tmpfreq).Uhf / 1000, "#.000")
            End If
            If Not Packages(2).AC_Nr = 0 Then
                'Cerca la frequenza nella tabella flightradio
                tmpfreq = fclsMain.GetFltComm(Packages(2).Callsign)  'ricava indice 

                Packages(2).VHF = Format(fclsMain.FltRadio(tmpfreq).Vhf / 1000, "#.000")
                Packages(2).UHF = Format(fclsMain.FltRadio(tmpfreq).Uhf / 1000, "#.000")
            End If
            If Not Packages(3).AC_Nr = 0 Then
                'Cerca la frequenza nella tabella flightradio
                tmpfreq = fclsMain.GetFltComm(Packages(3).Callsign)  'ricava indice 

                Packages(3).VHF = Format(fclsMain.FltRadio(tmpfreq).Vhf / 1000, "#.000")
                Packages(3).UHF = Format(fclsMain.FltRadio(tmpfreq).Uhf / 1000, "#.000")
            End If
            If Not Packages(4).AC_Nr = 0 Then
                'Cerca la frequenza nella tabella flightradio
                tmpfreq = fclsMain.GetFltComm(Packages(4).Callsign)  'ricava indice 

                Packages(4).VHF = Format(fclsMain.FltRadio(tmpfreq).Vhf / 1000, "#.000")
                Packages(4).UHF = Format(fclsMain.FltRadio(tmpfreq).Uhf / 1000, "#.000")
            End If

        Else
            ' Without radio data, each occupied slot gets fixed strings: VHF "#1" to "#5" by slot
            ' number, and UHF "6" for all of them.
            If Not Packages(0).AC_Nr = 0 Then
                Packages(0).VHF = "#1"
                Packages(0).UHF = "6"
            End If
            If Not Packages(1).AC_Nr = 0 Then
                Packages(1).VHF = "#2"
                Packages(1).UHF = "6"
            End If
            If Not Packages(2).AC_Nr = 0 Then
                Packages(2).VHF = "#3"
                Packages(2).UHF = "6"
            End If
            If Not Packages(3).AC_Nr = 0 Then
                Packages(3).VHF = "#4"
                Packages(3).UHF = "6"
            End If
            If Not Packages(4).AC_Nr = 0 Then
                Packages(4).VHF = "#5"
                Packages(4).UHF = "6"
            End If
        End If
        '##########################Pacchetto 1#################################

        If Not Packages(0).AC_Nr = 0 Then
            ' IDM and TCN are set after the radio branch and whichever way it went. The IDM number
            ' rises by 10 per slot and the TCN number by 1, from "XMT 10" and "12Y" for slot 1 up
            ' to "XMT 50" and "16Y" for slot 5.
            Packages(0).IDM = "XMT 10"
            Packages(0).TCN = "12Y"
        End If


        '##########################Pacchetto 2##################################


        If Not Packages(1).AC_Nr = 0 Then
            ' Slot 2 takes the next step in both sequences, again only when its AC_Nr is not zero.
            Packages(1).IDM = "XMT 20"
            Packages(1).TCN = "13Y"
        End If

        '##########################Pacchetto 3##################################

        If Not Packages(2).AC_Nr = 0 Then
            Packages(2).IDM = "XMT 30"
            Packages(2).TCN = "14Y"
        End If

        '##########################Pacchetto 4##################################


        If Not Packages(3).AC_Nr = 0 Then
            Packages(3).IDM = "XMT 40"
            Packages(3).TCN = "15Y"
        End If

        '##########################Pacchetto 5##################################
        If Not Packages(4).AC_Nr = 0 Then
            ' Slot 5 ends both sequences. An empty slot here, as in the others, keeps its previous
            ' IDM and TCN.
            Packages(4).IDM = "XMT 50"
            Packages(4).TCN = "16Y"
        End If

    End Sub

End Class
