' Reads a saved data card, an INI-style file read section by section through clsIni, and spreads
' its values over this control, the main form and the controls fclsMain exposes as cntDTC,
' cntPerformance, cntPopUp, cntHADB and cntTOSS. LoadDataCard follows a fixed order: theater
' first, then mission folders, campaign flag, selected flight, airports, crew and package data,
' flight plan columns, loadout, targets, weapon release mode, the pop-up attack settings, support
' assets, map and finally the two weapon profiles. Most groups of reads sit in their own Try
' block, many with empty handlers, so a value that fails to convert ends only its own group and
' leaves that group's later targets with whatever they held before. Several class fields, such as
' the weapon profile strings and the briefing file name, keep values from an earlier load when
' this card leaves them empty. The method runs with a wait cursor and stores the card's path as
' the last data card once it reaches its end.
Partial Public Class cntDataCard
    Inherits System.Windows.Forms.UserControl

#Region "Load Datacard"

    ' ********************************************
    ' * Load Datacard
    ' ********************************************
    Public Sub LoadDataCard(ByVal fName As String) ' datacard filename

        ' The wait cursor is set on the main form before any file access; only the final statement
        ' of the method sets it back to the arrow.
        fclsMain.Cursor = Cursors.WaitCursor

        ' One reader object serves every read below; each INIRead call names the card path, a
        ' section and a key on its own, so the sections can be visited in any order the method
        ' needs.
        Dim INI As New clsIni ' ini file key/read class

        ' Flight number within the package, 1 to 5 for a well-formed card; it chooses the callsign
        ' key, the tblFlight slot for the crew data and the radio button that is checked.
        Dim SelFltNr As Integer
        Dim Callsign As String
        Dim TryFileName1 As String
        Dim TryFileName2 As String
        ' Value of the card's Campaign key; it is copied to blnCampaign only while no mission is
        ' loaded.
        Dim Campaign As Boolean
        ' Airport IDs found by name in the theater database; each ID is handed on together with
        ' its runway string to the DTC and the runway lists.
        Dim AirportID_DEP As Integer
        Dim AirportID_ARR As Integer
        Dim AirportID_ALT As Integer

        ' Runway strings are passed on exactly as read; nothing here checks that a runway belongs
        ' to its airport.
        Dim strDepRwy As String
        Dim strArrRwy As String
        Dim strAltRwy As String
        ' Aircraft type texts taken from the lblAC1 to lblAC5 labels, not from the Packages
        ' entries parsed from the card; the one for the selected flight is offered to the
        ' performance control's type list.
        Dim AC1 As String
        Dim AC2 As String
        Dim AC3 As String
        Dim AC4 As String
        Dim AC5 As String

        ' Scratch text reused for Swing and for the attack keys IngAlt, DA, Spd, RelHgt,
        ' TrackTime, G, Turn, Hdg, VrpToPup, Stpt and Zoom; each use starts with a fresh read, so
        ' no value carries over between keys.
        Dim Text As String
        ' Zero-based index of the last slash in the Turn value, or -1 when the value has no slash.
        Dim intText As Integer

        ' Trimmed part of the Turn value before its slash; only the exact text Right gives a right
        ' turn.
        Dim strPush As String
        ' Pitch and Power hold the raw texts of the Loadout keys; intPitch is Pitch converted with
        ' CInt.
        Dim Pitch As String
        Dim Power As String
        Dim intPitch As Integer

        ' Attack value of the form profile, slash, mode, for example PopUp / VRP.
        Dim strAttack As String
        ' Zero-based position of the last slash in strAttack, which is also the number of
        ' characters in front of it.
        Dim LastChar As Integer
        ' Scratch for the weapon profile keys; a value is copied into its profile field only when
        ' it is not empty.
        Dim strValue As String

        ' ****************************
        ' Theater needs to be loaded first
        ' ****************************
        Try
            ' CInt throws on empty or non-numeric text; the handler then uses theater ID 0, and
            ' the card is loaded into whichever row GetTheaterRow returns for that ID.
            fclsMain.intTheaterID = CInt(INI.INIRead(fName, "Mission", "Theater"))
        Catch ex As Exception
            fclsMain.intTheaterID = 0
        End Try

        ' TheaterTable is addressed by row, not by ID, so the ID is turned into a row first; the
        ' row's base goes to intTheaterBase.
        fclsMain.intTheaterRow = fclsMain.GetTheaterRow(fclsMain.intTheaterID)
        fclsMain.intTheaterBase = fclsMain.TheaterTable(fclsMain.intTheaterRow).base
        ' The theater name, passed through L.FixName, becomes both this control's Name and the
        ' selected item of tscTheater, so the two show the same text.
        Me.Name = L.FixName(fclsMain.TheaterTable(fclsMain.intTheaterRow).name)
        fclsMain.tscTheater.SelectedItem = L.FixName(fclsMain.TheaterTable(fclsMain.intTheaterRow).name)

        ' ****************************
        ' Mission Name
        ' ****************************
        Try

            ' Mission and package names build the folders searched for the briefing. For mission
            ' Strike and package 2 the package folder is ProgramPath\DataCards\Strike\2. If a read
            ' throws, the empty handler leaves the remaining folder fields as an earlier load set
            ' them.
            strMission = INI.INIRead(fName, "Mission", "Name") 'MissionName
            fclsMain.SelPackageName = INI.INIRead(fName, "Mission", "PackageNr")
            MissionDir = fclsMain.ProgramPath & "\DataCards\" + strMission
            PackageDir = MissionDir + "\" + fclsMain.SelPackageName

        Catch ex As Exception
        End Try

        '*************************
        'Campaign Mode
        '*************************
        Try
            ' CBool accepts True or False and numeric text, with any non-zero number giving True;
            ' empty or other text throws and goes to the handler.
            Campaign = CBool(INI.INIRead(fName, "Mission", "Campaign"))
            ' Once fclsMain.blnMissionLoaded is True, the card's campaign flag is read but not
            ' applied, and blnCampaign keeps its current value.
            If fclsMain.blnMissionLoaded = False Then blnCampaign = Campaign
        Catch
            ' For an unreadable Campaign value, campaign mode is switched off and the Action, TOS,
            ' HDG, Dist and Alt checkboxes are cleared, so those five flight plan columns are not
            ' read from this card further down. The KIAS, Fuel and Formation checkboxes are left
            ' as they are.
            blnCampaign = False
            chbAction.CheckState = CheckState.Unchecked
            chbTos.CheckState = CheckState.Unchecked
            chbHdg.CheckState = CheckState.Unchecked
            chbDist.CheckState = CheckState.Unchecked
            chbAlt.CheckState = CheckState.Unchecked
        End Try

        '*************************
        'Get the flightnr and mark the flightnr button
        '*************************
        Try
            ' CInt of an empty or non-numeric SelFlight throws and the handler picks flight 1; a
            ' numeric value outside 1 to 5, such as 7, is kept as it is and handled by the Case
            ' Else branches below.
            SelFltNr = CInt(INI.INIRead(fName, "Package", "SelFlight"))
        Catch
            SelFltNr = 1
        End Try

        ' SelFltInPack is the class-level copy of the flight number; it decides which tblFlight
        ' slot receives the crew data.
        SelFltInPack = SelFltNr


        '*************************
        'Here i try to load the Mission Briefing File
        '*************************
        Try

            ' Keys Callsign1 to Callsign5 belong to flights 1 to 5; every other flight number,
            ' such as 0 or 6, reads Callsign1.
            Select Case SelFltNr

                Case 1 '#Callsign
                    Callsign = INI.INIRead(fName, "Package", "Callsign1")
                Case 2 '#Callsign()
                    Callsign = INI.INIRead(fName, "Package", "Callsign2")
                Case 3 '#Callsign()
                    Callsign = INI.INIRead(fName, "Package", "Callsign3")
                Case 4 '#Callsign()
                    Callsign = INI.INIRead(fName, "Package", "Callsign4")
                Case 5 '#Callsign()
                    Callsign = INI.INIRead(fName, "Package", "Callsign5")
                Case Else '#Callsign()
                    Callsign = INI.INIRead(fName, "Package", "Callsign1")
            End Select

            ' The selected flight's callsign is kept in strCallsign and also forms part of the
            ' briefing file name.
            strCallsign = Callsign

            ' The HTML briefing is tried first and the text briefing second. Example: mission
            ' Strike and callsign Viper1 give PackageDir\Strike_Viper1.html, then
            ' PackageDir\Strike_Viper1.txt.
            TryFileName1 = PackageDir & "\" & strMission & "_" & Callsign & ".html"

            ' When neither file exists BriefingfName is not assigned, so it keeps whatever value
            ' it held before this load.
            If System.IO.File.Exists(TryFileName1) Then
                BriefingfName = TryFileName1
            Else
                TryFileName2 = PackageDir & "\" & strMission & "_" & Callsign & ".txt"
                If System.IO.File.Exists(TryFileName2) Then
                    BriefingfName = TryFileName2
                End If
            End If

        Catch

        End Try

        ' ****************************
        ' Weather ATIS
        ' ****************************
        lblAtis1.Text = INI.INIRead(fName, "Weather", "Line1") ' Wetter ATIS Zeile 1
        ' Both ATIS lines are shown on labels exactly as read, empty text included, with no Try
        ' around them.
        lblAtis2.Text = INI.INIRead(fName, "Weather", "Line2") ' Wetter ATIS Zeile 2

        ' ****************************
        ' Departure Airport Departure Runway
        ' ****************************
        AptName = INI.INIRead(fName, "Airport", "Dep")
        ' The departure airport name is resolved to an ID in the database named by
        ' fclsMain.ThrDatabaseName. AptName is reused for arrival and alternate, so after the load
        ' it holds the alternate name.
        strDepRwy = INI.INIRead(fName, "Airport", "DepRwy") ' RWY=
        AirportID_DEP = fclsMain.GetAirportID(AptName, fclsMain.ThrDatabaseName)
        ' The departure ID and runway go to the DTC first; the DTC's Database call and the
        ' performance control then receive the same ID, and the performance control also gets the
        ' runway.
        fclsMain.cntDTC.Departure(AirportID_DEP, strDepRwy)

        fclsMain.cntDTC.Database(AirportID_DEP)

        fclsMain.cntPerformance.Database(AirportID_DEP, strDepRwy)

        ' ****************************
        ' Arrival Airport Arrival Runway
        ' ****************************
        AptName = INI.INIRead(fName, "Airport", "Arr")
        ' Arrival follows the departure pattern, but besides the DTC it fills this control's
        ' arrival runway list through FillArrRWY with the same ID and runway.
        strArrRwy = INI.INIRead(fName, "Airport", "ArrRwy")
        AirportID_ARR = fclsMain.GetAirportID(AptName, fclsMain.ThrDatabaseName)
        fclsMain.cntDTC.Arrival(AirportID_ARR, strArrRwy)

        FillArrRWY(AirportID_ARR, strArrRwy)

        ' ****************************
        ' Alternate Airport Alternate Runway
        ' ****************************
        AptName = INI.INIRead(fName, "Airport", "Altn")
        ' The alternate airport is handled like the arrival: DTC first, then FillAltnRWY on this
        ' control.
        strAltRwy = INI.INIRead(fName, "Airport", "AltnRwy")
        AirportID_ALT = fclsMain.GetAirportID(AptName, fclsMain.ThrDatabaseName)
        fclsMain.cntDTC.Alternate(AirportID_ALT, strAltRwy)

        FillAltnRWY(AirportID_ALT, strAltRwy)

        ' ****************************
        ' Flight Pilot Names
        ' ****************************
        Try

            ' strNames slots 1 to 4 are filled from Pilot1 to Pilot4 whatever flight is selected;
            ' slot 0 is not written here.
            strNames(1) = INI.INIRead(fName, "Flight", "Pilot1") '#Lead
            strNames(2) = INI.INIRead(fName, "Flight", "Pilot2") '#Wing1
            strNames(3) = INI.INIRead(fName, "Flight", "Pilot3") '#Element
            strNames(4) = INI.INIRead(fName, "Flight", "Pilot4") '#Wing4

            ' Only the selected flight's slot, tblFlight(SelFltInPack - 1), is overwritten; the
            ' other slots keep their previous contents. Each branch reads the same [Flight] keys
            ' into seven groups of four values (names, IDM, TCN, take-off, landing, laser code,
            ' Mode23) and copies each group to the crew controls. A flight number outside 1 to 5
            ' matches no branch, so neither the table nor the crew controls change.
            If SelFltInPack = 1 Then

                ' ****************************
                ' Flight 1 Names
                ' ****************************
                tblFlight(0).Lead_Name = INI.INIRead(fName, "Flight", "Pilot1") '#Lead
                ' Pilot1 to Pilot4 map to lead, wing 1, element and wing 4, in that order.
                tblFlight(0).Wing1_Name = INI.INIRead(fName, "Flight", "Pilot2") '#Wing1
                tblFlight(0).Elem_Name = INI.INIRead(fName, "Flight", "Pilot3") '#Element
                tblFlight(0).Wing4_Name = INI.INIRead(fName, "Flight", "Pilot4") '#Wing4

                ' The labels are set right after the table, so the screen shows the values that
                ' were just stored.
                lblLead.Text = tblFlight(0).Lead_Name
                lblWing1.Text = tblFlight(0).Wing1_Name
                lblElement.Text = tblFlight(0).Elem_Name
                lblWing4.Text = tblFlight(0).Wing4_Name

                ' ****************************
                ' Flight 1 IDMs
                ' ****************************
                tblFlight(0).Lead_IDM = INI.INIRead(fName, "Flight", "Lead_IDM")   '#IDM
                ' Element values use the key prefix Element_ while the table fields use Elem_.
                tblFlight(0).Wing1_IDM = INI.INIRead(fName, "Flight", "Wing1_IDM") '#IDM
                tblFlight(0).Elem_IDM = INI.INIRead(fName, "Flight", "Element_IDM") '#IDM
                tblFlight(0).Wing4_IDM = INI.INIRead(fName, "Flight", "Wing4_IDM") '#IDM

                ' The textboxes receive copies of the table values; this method writes nothing
                ' back from them into tblFlight.
                txtLead_IDM.Text = tblFlight(0).Lead_IDM
                txtWing1_IDM.Text = tblFlight(0).Wing1_IDM
                txtElement_IDM.Text = tblFlight(0).Elem_IDM
                txtWing4_IDM.Text = tblFlight(0).Wing4_IDM

                ' ****************************
                ' Flight 1 TCNs
                ' ****************************
                tblFlight(0).Lead_TCN = INI.INIRead(fName, "Flight", "Lead_TCN") '#TCN
                ' TCN values are stored as the text read, with no format or channel check.
                tblFlight(0).Wing1_TCN = INI.INIRead(fName, "Flight", "Wing1_TCN") '#TCN
                tblFlight(0).Elem_TCN = INI.INIRead(fName, "Flight", "Element_TCN") '#TCN
                tblFlight(0).Wing4_TCN = INI.INIRead(fName, "Flight", "Wing4_TCN") '#TCN

                txtLead_TCN.Text = tblFlight(0).Lead_TCN
                txtWing1_TCN.Text = tblFlight(0).Wing1_TCN
                txtElement_TCN.Text = tblFlight(0).Elem_TCN
                txtWing4_TCN.Text = tblFlight(0).Wing4_TCN

                ' ****************************
                ' Flight 1 Take Off Times
                ' ****************************
                tblFlight(0).Lead_TO = INI.INIRead(fName, "Flight", "Lead_TO") '#To
                ' Take-off times are kept as text; nothing here parses, validates or orders them.
                tblFlight(0).Wing1_TO = INI.INIRead(fName, "Flight", "Wing1_TO") '#To
                tblFlight(0).Elem_TO = INI.INIRead(fName, "Flight", "Element_TO") '#To
                tblFlight(0).Wing4_TO = INI.INIRead(fName, "Flight", "Wing4_TO") '#To

                txtLead_TO.Text = tblFlight(0).Lead_TO
                txtWing1_TO.Text = tblFlight(0).Wing1_TO
                txtElement_TO.Text = tblFlight(0).Elem_TO
                txtWing4_TO.Text = tblFlight(0).Wing4_TO

                ' ****************************
                ' Flight 1 LND
                ' ****************************
                tblFlight(0).Lead_LND = INI.INIRead(fName, "Flight", "Lead_LND") '#LND
                ' Landing entries follow the same pattern: four keys into the table, then into the
                ' four landing textboxes.
                tblFlight(0).Wing1_LND = INI.INIRead(fName, "Flight", "Wing1_LND") '#LND
                tblFlight(0).Elem_LND = INI.INIRead(fName, "Flight", "Element_LND") '#LND
                tblFlight(0).Wing4_LND = INI.INIRead(fName, "Flight", "Wing4_LND") '#LND

                txtLead_Lnd.Text = tblFlight(0).Lead_LND
                txtWing1_Lnd.Text = tblFlight(0).Wing1_LND
                txtElement_Lnd.Text = tblFlight(0).Elem_LND
                txtWing4_Lnd.Text = tblFlight(0).Wing4_LND

                ' ****************************
                ' Flight 1 Lasercode
                ' ****************************
                tblFlight(0).Lead_Lsr = INI.INIRead(fName, "Flight", "Lead_Lsr") '#Lsr
                ' Laser codes are copied as text with no check on length or digits.
                tblFlight(0).Wing1_Lsr = INI.INIRead(fName, "Flight", "Wing1_Lsr") '#Lsr
                tblFlight(0).Elem_Lsr = INI.INIRead(fName, "Flight", "Element_Lsr") '#Lsr
                tblFlight(0).Wing4_Lsr = INI.INIRead(fName, "Flight", "Wing4_Lsr") '#Lsr

                txtLead_Lsr.Text = tblFlight(0).Lead_Lsr
                txtWing1_Lsr.Text = tblFlight(0).Wing1_Lsr
                txtElement_lsr.Text = tblFlight(0).Elem_Lsr
                txtWing4_Lsr.Text = tblFlight(0).Wing4_Lsr

                ' ****************************
                ' Flight 1 Mode23
                ' ****************************
                tblFlight(0).Lead_Mode23 = INI.INIRead(fName, "Flight", "Lead_Mode23") '#Mode23
                ' Mode23 values complete the seven groups; like the others they are plain text.
                tblFlight(0).Wing1_Mode23 = INI.INIRead(fName, "Flight", "Wing1_Mode23") '#Mode23
                tblFlight(0).Elem_Mode23 = INI.INIRead(fName, "Flight", "Element_Mode23") '#Mode23
                tblFlight(0).Wing4_Mode23 = INI.INIRead(fName, "Flight", "Wing4_Mode23") '#Mode23

                txtLead_Mode23.Text = tblFlight(0).Lead_Mode23
                txtWing1_Mode23.Text = tblFlight(0).Wing1_Mode23
                txtElement_Mode23.Text = tblFlight(0).Elem_Mode23
                txtWing4_Mode23.Text = tblFlight(0).Wing4_Mode23


            ElseIf SelFltInPack = 2 Then

                ' ****************************
                ' Flight 2 Names
                ' ****************************
                tblFlight(1).Lead_Name = INI.INIRead(fName, "Flight", "Pilot1") '#Lead
                ' Flight 2 fills tblFlight(1) from exactly the same keys as flight 1; only the
                ' slot index differs.
                tblFlight(1).Wing1_Name = INI.INIRead(fName, "Flight", "Pilot2") '#Wing1
                tblFlight(1).Elem_Name = INI.INIRead(fName, "Flight", "Pilot3") '#Element
                tblFlight(1).Wing4_Name = INI.INIRead(fName, "Flight", "Pilot4") '#Wing4

                lblLead.Text = tblFlight(1).Lead_Name
                lblWing1.Text = tblFlight(1).Wing1_Name
                lblElement.Text = tblFlight(1).Elem_Name
                lblWing4.Text = tblFlight(1).Wing4_Name

                ' ****************************
                ' Flight 2 IDMs
                ' ****************************
                tblFlight(1).Lead_IDM = INI.INIRead(fName, "Flight", "Lead_IDM")   '#IDM
                tblFlight(1).Wing1_IDM = INI.INIRead(fName, "Flight", "Wing1_IDM") '#IDM
                tblFlight(1).Elem_IDM = INI.INIRead(fName, "Flight", "Element_IDM") '#IDM
                tblFlight(1).Wing4_IDM = INI.INIRead(fName, "Flight", "Wing4_IDM") '#IDM

                txtLead_IDM.Text = tblFlight(1).Lead_IDM
                txtWing1_IDM.Text = tblFlight(1).Wing1_IDM
                txtElement_IDM.Text = tblFlight(1).Elem_IDM
                txtWing4_IDM.Text = tblFlight(1).Wing4_IDM

                ' ****************************
                ' Flight 2 TCNs
                ' ****************************
                tblFlight(1).Lead_TCN = INI.INIRead(fName, "Flight", "Lead_TCN") '#TCN
                tblFlight(1).Wing1_TCN = INI.INIRead(fName, "Flight", "Wing1_TCN") '#TCN
                tblFlight(1).Elem_TCN = INI.INIRead(fName, "Flight", "Element_TCN") '#TCN
                tblFlight(1).Wing4_TCN = INI.INIRead(fName, "Flight", "Wing4_TCN") '#TCN

                txtLead_TCN.Text = tblFlight(1).Lead_TCN
                txtWing1_TCN.Text = tblFlight(1).Wing1_TCN
                txtElement_TCN.Text = tblFlight(1).Elem_TCN
                txtWing4_TCN.Text = tblFlight(1).Wing4_TCN

                ' ****************************
                ' Flight 2 Take Off Times
                ' ****************************
                tblFlight(1).Lead_TO = INI.INIRead(fName, "Flight", "Lead_TO") '#To
                tblFlight(1).Wing1_TO = INI.INIRead(fName, "Flight", "Wing1_TO") '#To
                tblFlight(1).Elem_TO = INI.INIRead(fName, "Flight", "Element_TO") '#To
                tblFlight(1).Wing4_TO = INI.INIRead(fName, "Flight", "Wing4_TO") '#To

                txtLead_TO.Text = tblFlight(1).Lead_TO
                txtWing1_TO.Text = tblFlight(1).Wing1_TO
                txtElement_TO.Text = tblFlight(1).Elem_TO
                txtWing4_TO.Text = tblFlight(1).Wing4_TO

                ' ****************************
                ' Flight 2 LND
                ' ****************************
                tblFlight(1).Lead_LND = INI.INIRead(fName, "Flight", "Lead_LND") '#LND
                tblFlight(1).Wing1_LND = INI.INIRead(fName, "Flight", "Wing1_LND") '#LND
                tblFlight(1).Elem_LND = INI.INIRead(fName, "Flight", "Element_LND") '#LND
                tblFlight(1).Wing4_LND = INI.INIRead(fName, "Flight", "Wing4_LND") '#LND

                txtLead_Lnd.Text = tblFlight(1).Lead_LND
                txtWing1_Lnd.Text = tblFlight(1).Wing1_LND
                txtElement_Lnd.Text = tblFlight(1).Elem_LND
                txtWing4_Lnd.Text = tblFlight(1).Wing4_LND

                ' ****************************
                ' Flight 2 Lasercode
                ' ****************************
                tblFlight(1).Lead_Lsr = INI.INIRead(fName, "Flight", "Lead_Lsr") '#Lsr
                tblFlight(1).Wing1_Lsr = INI.INIRead(fName, "Flight", "Wing1_Lsr") '#Lsr
                tblFlight(1).Elem_Lsr = INI.INIRead(fName, "Flight", "Element_Lsr") '#Lsr
                tblFlight(1).Wing4_Lsr = INI.INIRead(fName, "Flight", "Wing4_Lsr") '#Lsr

                txtLead_Lsr.Text = tblFlight(1).Lead_Lsr
                txtWing1_Lsr.Text = tblFlight(1).Wing1_Lsr
                txtElement_lsr.Text = tblFlight(1).Elem_Lsr
                txtWing4_Lsr.Text = tblFlight(1).Wing4_Lsr

                ' ****************************
                ' Flight 2 Mode23
                ' ****************************
                tblFlight(1).Lead_Mode23 = INI.INIRead(fName, "Flight", "Lead_Mode23") '#Mode23
                tblFlight(1).Wing1_Mode23 = INI.INIRead(fName, "Flight", "Wing1_Mode23") '#Mode23
                tblFlight(1).Elem_Mode23 = INI.INIRead(fName, "Flight", "Element_Mode23") '#Mode23
                tblFlight(1).Wing4_Mode23 = INI.INIRead(fName, "Flight", "Wing4_Mode23") '#Mode23

                txtLead_Mode23.Text = tblFlight(1).Lead_Mode23
                txtWing1_Mode23.Text = tblFlight(1).Wing1_Mode23
                txtElement_Mode23.Text = tblFlight(1).Elem_Mode23
                txtWing4_Mode23.Text = tblFlight(1).Wing4_Mode23

            ElseIf SelFltInPack = 3 Then

                ' ****************************
                ' Flight 3 Names
                ' ****************************
                tblFlight(2).Lead_Name = INI.INIRead(fName, "Flight", "Pilot1") '#Lead
                ' Flight 3 uses slot 2, keeping the rule slot = flight number - 1.
                tblFlight(2).Wing1_Name = INI.INIRead(fName, "Flight", "Pilot2") '#Wing1
                tblFlight(2).Elem_Name = INI.INIRead(fName, "Flight", "Pilot3") '#Element
                tblFlight(2).Wing4_Name = INI.INIRead(fName, "Flight", "Pilot4") '#Wing4

                lblLead.Text = tblFlight(2).Lead_Name
                lblWing1.Text = tblFlight(2).Wing1_Name
                lblElement.Text = tblFlight(2).Elem_Name
                lblWing4.Text = tblFlight(2).Wing4_Name

                ' ****************************
                ' Flight 3 IDMs
                ' ****************************
                tblFlight(2).Lead_IDM = INI.INIRead(fName, "Flight", "Lead_IDM")   '#IDM
                tblFlight(2).Wing1_IDM = INI.INIRead(fName, "Flight", "Wing1_IDM") '#IDM
                tblFlight(2).Elem_IDM = INI.INIRead(fName, "Flight", "Element_IDM") '#IDM
                tblFlight(2).Wing4_IDM = INI.INIRead(fName, "Flight", "Wing4_IDM") '#IDM

                txtLead_IDM.Text = tblFlight(2).Lead_IDM
                txtWing1_IDM.Text = tblFlight(2).Wing1_IDM
                txtElement_IDM.Text = tblFlight(2).Elem_IDM
                txtWing4_IDM.Text = tblFlight(2).Wing4_IDM

                ' ****************************
                ' Flight 3 TCNs
                ' ****************************
                tblFlight(2).Lead_TCN = INI.INIRead(fName, "Flight", "Lead_TCN") '#TCN
                tblFlight(2).Wing1_TCN = INI.INIRead(fName, "Flight", "Wing1_TCN") '#TCN
                tblFlight(2).Elem_TCN = INI.INIRead(fName, "Flight", "Element_TCN") '#TCN
                tblFlight(2).Wing4_TCN = INI.INIRead(fName, "Flight", "Wing4_TCN") '#TCN

                txtLead_TCN.Text = tblFlight(2).Lead_TCN
                txtWing1_TCN.Text = tblFlight(2).Wing1_TCN
                txtElement_TCN.Text = tblFlight(2).Elem_TCN
                txtWing4_TCN.Text = tblFlight(2).Wing4_TCN

                ' ****************************
                ' Flight 3 Take Off Times
                ' ****************************
                tblFlight(2).Lead_TO = INI.INIRead(fName, "Flight", "Lead_TO") '#To
                tblFlight(2).Wing1_TO = INI.INIRead(fName, "Flight", "Wing1_TO") '#To
                tblFlight(2).Elem_TO = INI.INIRead(fName, "Flight", "Element_TO") '#To
                tblFlight(2).Wing4_TO = INI.INIRead(fName, "Flight", "Wing4_TO") '#To

                txtLead_TO.Text = tblFlight(2).Lead_TO
                txtWing1_TO.Text = tblFlight(2).Wing1_TO
                txtElement_TO.Text = tblFlight(2).Elem_TO
                txtWing4_TO.Text = tblFlight(2).Wing4_TO

                ' ****************************
                ' Flight 3 LND
                ' ****************************
                tblFlight(2).Lead_LND = INI.INIRead(fName, "Flight", "Lead_LND") '#LND
                tblFlight(2).Wing1_LND = INI.INIRead(fName, "Flight", "Wing1_LND") '#LND
                tblFlight(2).Elem_LND = INI.INIRead(fName, "Flight", "Element_LND") '#LND
                tblFlight(2).Wing4_LND = INI.INIRead(fName, "Flight", "Wing4_LND") '#LND

                txtLead_Lnd.Text = tblFlight(2).Lead_LND
                txtWing1_Lnd.Text = tblFlight(2).Wing1_LND
                txtElement_Lnd.Text = tblFlight(2).Elem_LND
                txtWing4_Lnd.Text = tblFlight(2).Wing4_LND

                ' ****************************
                ' Flight 3 Lasercode
                ' ****************************
                tblFlight(2).Lead_Lsr = INI.INIRead(fName, "Flight", "Lead_Lsr") '#Lsr
                tblFlight(2).Wing1_Lsr = INI.INIRead(fName, "Flight", "Wing1_Lsr") '#Lsr
                tblFlight(2).Elem_Lsr = INI.INIRead(fName, "Flight", "Element_Lsr") '#Lsr
                tblFlight(2).Wing4_Lsr = INI.INIRead(fName, "Flight", "Wing4_Lsr") '#Lsr

                txtLead_Lsr.Text = tblFlight(2).Lead_Lsr
                txtWing1_Lsr.Text = tblFlight(2).Wing1_Lsr
                txtElement_lsr.Text = tblFlight(2).Elem_Lsr
                txtWing4_Lsr.Text = tblFlight(2).Wing4_Lsr

                ' ****************************
                ' Flight 3 Mode23
                ' ****************************
                tblFlight(2).Lead_Mode23 = INI.INIRead(fName, "Flight", "Lead_Mode23") '#Mode23
                tblFlight(2).Wing1_Mode23 = INI.INIRead(fName, "Flight", "Wing1_Mode23") '#Mode23
                tblFlight(2).Elem_Mode23 = INI.INIRead(fName, "Flight", "Element_Mode23") '#Mode23
                tblFlight(2).Wing4_Mode23 = INI.INIRead(fName, "Flight", "Wing4_Mode23") '#Mode23

                txtLead_Mode23.Text = tblFlight(2).Lead_Mode23
                txtWing1_Mode23.Text = tblFlight(2).Wing1_Mode23
                txtElement_Mode23.Text = tblFlight(2).Elem_Mode23
                txtWing4_Mode23.Text = tblFlight(2).Wing4_Mode23

            ElseIf SelFltInPack = 4 Then


                ' ****************************
                ' Flight 4 Names
                ' ****************************
                tblFlight(3).Lead_Name = INI.INIRead(fName, "Flight", "Pilot1") '#Lead
                ' Flight 4 maps to slot 3.
                tblFlight(3).Wing1_Name = INI.INIRead(fName, "Flight", "Pilot2") '#Wing1
                tblFlight(3).Elem_Name = INI.INIRead(fName, "Flight", "Pilot3") '#Element
                tblFlight(3).Wing4_Name = INI.INIRead(fName, "Flight", "Pilot4") '#Wing4

                lblLead.Text = tblFlight(3).Lead_Name
                lblWing1.Text = tblFlight(3).Wing1_Name
                lblElement.Text = tblFlight(3).Elem_Name
                lblWing4.Text = tblFlight(3).Wing4_Name

                ' ****************************
                ' Flight 4 IDMs
                ' ****************************
                tblFlight(3).Lead_IDM = INI.INIRead(fName, "Flight", "Lead_IDM")   '#IDM
                tblFlight(3).Wing1_IDM = INI.INIRead(fName, "Flight", "Wing1_IDM") '#IDM
                tblFlight(3).Elem_IDM = INI.INIRead(fName, "Flight", "Element_IDM") '#IDM
                tblFlight(3).Wing4_IDM = INI.INIRead(fName, "Flight", "Wing4_IDM") '#IDM

                txtLead_IDM.Text = tblFlight(3).Lead_IDM
                txtWing1_IDM.Text = tblFlight(3).Wing1_IDM
                txtElement_IDM.Text = tblFlight(3).Elem_IDM
                txtWing4_IDM.Text = tblFlight(3).Wing4_IDM

                ' ****************************
                ' Flight 4 TCNs
                ' ****************************
                tblFlight(3).Lead_TCN = INI.INIRead(fName, "Flight", "Lead_TCN") '#TCN
                tblFlight(3).Wing1_TCN = INI.INIRead(fName, "Flight", "Wing1_TCN") '#TCN
                tblFlight(3).Elem_TCN = INI.INIRead(fName, "Flight", "Element_TCN") '#TCN
                tblFlight(3).Wing4_TCN = INI.INIRead(fName, "Flight", "Wing4_TCN") '#TCN

                txtLead_TCN.Text = tblFlight(3).Lead_TCN
                txtWing1_TCN.Text = tblFlight(3).Wing1_TCN
                txtElement_TCN.Text = tblFlight(3).Elem_TCN
                txtWing4_TCN.Text = tblFlight(3).Wing4_TCN

                ' ****************************
                ' Flight 4 Take Off Times
                ' ****************************
                tblFlight(3).Lead_TO = INI.INIRead(fName, "Flight", "Lead_TO") '#To
                tblFlight(3).Wing1_TO = INI.INIRead(fName, "Flight", "Wing1_TO") '#To
                tblFlight(3).Elem_TO = INI.INIRead(fName, "Flight", "Element_TO") '#To
                tblFlight(3).Wing4_TO = INI.INIRead(fName, "Flight", "Wing4_TO") '#To

                txtLead_TO.Text = tblFlight(3).Lead_TO
                txtWing1_TO.Text = tblFlight(3).Wing1_TO
                txtElement_TO.Text = tblFlight(3).Elem_TO
                txtWing4_TO.Text = tblFlight(3).Wing4_TO

                ' ****************************
                ' Flight 4 LND
                ' ****************************
                tblFlight(3).Lead_LND = INI.INIRead(fName, "Flight", "Lead_LND") '#LND
                tblFlight(3).Wing1_LND = INI.INIRead(fName, "Flight", "Wing1_LND") '#LND
                tblFlight(3).Elem_LND = INI.INIRead(fName, "Flight", "Element_LND") '#LND
                tblFlight(3).Wing4_LND = INI.INIRead(fName, "Flight", "Wing4_LND") '#LND

                txtLead_Lnd.Text = tblFlight(3).Lead_LND
                txtWing1_Lnd.Text = tblFlight(3).Wing1_LND
                txtElement_Lnd.Text = tblFlight(3).Elem_LND
                txtWing4_Lnd.Text = tblFlight(3).Wing4_LND

                ' ****************************
                ' Flight 4 Lasercode
                ' ****************************
                tblFlight(3).Lead_Lsr = INI.INIRead(fName, "Flight", "Lead_Lsr") '#Lsr
                tblFlight(3).Wing1_Lsr = INI.INIRead(fName, "Flight", "Wing1_Lsr") '#Lsr
                tblFlight(3).Elem_Lsr = INI.INIRead(fName, "Flight", "Element_Lsr") '#Lsr
                tblFlight(3).Wing4_Lsr = INI.INIRead(fName, "Flight", "Wing4_Lsr") '#Lsr

                txtLead_Lsr.Text = tblFlight(3).Lead_Lsr
                txtWing1_Lsr.Text = tblFlight(3).Wing1_Lsr
                txtElement_lsr.Text = tblFlight(3).Elem_Lsr
                txtWing4_Lsr.Text = tblFlight(3).Wing4_Lsr

                ' ****************************
                ' Flight 4 Mode23
                ' ****************************
                tblFlight(3).Lead_Mode23 = INI.INIRead(fName, "Flight", "Lead_Mode23") '#Mode23
                tblFlight(3).Wing1_Mode23 = INI.INIRead(fName, "Flight", "Wing1_Mode23") '#Mode23
                tblFlight(3).Elem_Mode23 = INI.INIRead(fName, "Flight", "Element_Mode23") '#Mode23
                tblFlight(3).Wing4_Mode23 = INI.INIRead(fName, "Flight", "Wing4_Mode23") '#Mode23

                txtLead_Mode23.Text = tblFlight(3).Lead_Mode23
                txtWing1_Mode23.Text = tblFlight(3).Wing1_Mode23
                txtElement_Mode23.Text = tblFlight(3).Elem_Mode23
                txtWing4_Mode23.Text = tblFlight(3).Wing4_Mode23

            ElseIf SelFltInPack = 5 Then


                ' ****************************
                ' Flight 5 Names
                ' ****************************
                tblFlight(4).Lead_Name = INI.INIRead(fName, "Flight", "Pilot1") '#Lead
                ' Flight 5 maps to slot 4, the highest slot this method writes, so tblFlight needs
                ' at least five entries.
                tblFlight(4).Wing1_Name = INI.INIRead(fName, "Flight", "Pilot2") '#Wing1
                tblFlight(4).Elem_Name = INI.INIRead(fName, "Flight", "Pilot3") '#Element
                tblFlight(4).Wing4_Name = INI.INIRead(fName, "Flight", "Pilot4") '#Wing4

                lblLead.Text = tblFlight(4).Lead_Name
                lblWing1.Text = tblFlight(4).Wing1_Name
                lblElement.Text = tblFlight(4).Elem_Name
                lblWing4.Text = tblFlight(4).Wing4_Name

                ' ****************************
                ' Flight 5 IDMs
                ' ****************************
                tblFlight(4).Lead_IDM = INI.INIRead(fName, "Flight", "Lead_IDM")   '#IDM
                tblFlight(4).Wing1_IDM = INI.INIRead(fName, "Flight", "Wing1_IDM") '#IDM
                tblFlight(4).Elem_IDM = INI.INIRead(fName, "Flight", "Element_IDM") '#IDM
                tblFlight(4).Wing4_IDM = INI.INIRead(fName, "Flight", "Wing4_IDM") '#IDM

                txtLead_IDM.Text = tblFlight(4).Lead_IDM
                txtWing1_IDM.Text = tblFlight(4).Wing1_IDM
                txtElement_IDM.Text = tblFlight(4).Elem_IDM
                txtWing4_IDM.Text = tblFlight(4).Wing4_IDM

                ' ****************************
                ' Flight 5 TCNs
                ' ****************************
                tblFlight(4).Lead_TCN = INI.INIRead(fName, "Flight", "Lead_TCN") '#TCN
                tblFlight(4).Wing1_TCN = INI.INIRead(fName, "Flight", "Wing1_TCN") '#TCN
                tblFlight(4).Elem_TCN = INI.INIRead(fName, "Flight", "Element_TCN") '#TCN
                tblFlight(4).Wing4_TCN = INI.INIRead(fName, "Flight", "Wing4_TCN") '#TCN

                txtLead_TCN.Text = tblFlight(4).Lead_TCN
                txtWing1_TCN.Text = tblFlight(4).Wing1_TCN
                txtElement_TCN.Text = tblFlight(4).Elem_TCN
                txtWing4_TCN.Text = tblFlight(4).Wing4_TCN

                ' ****************************
                ' Flight 5 Take Off Times
                ' ****************************
                tblFlight(4).Lead_TO = INI.INIRead(fName, "Flight", "Lead_TO") '#To
                tblFlight(4).Wing1_TO = INI.INIRead(fName, "Flight", "Wing1_TO") '#To
                tblFlight(4).Elem_TO = INI.INIRead(fName, "Flight", "Element_TO") '#To
                tblFlight(4).Wing4_TO = INI.INIRead(fName, "Flight", "Wing4_TO") '#To

                txtLead_TO.Text = tblFlight(4).Lead_TO
                txtWing1_TO.Text = tblFlight(4).Wing1_TO
                txtElement_TO.Text = tblFlight(4).Elem_TO
                txtWing4_TO.Text = tblFlight(4).Wing4_TO

                ' ****************************
                ' Flight 5 LND
                ' ****************************
                tblFlight(4).Lead_LND = INI.INIRead(fName, "Flight", "Lead_LND") '#LND
                tblFlight(4).Wing1_LND = INI.INIRead(fName, "Flight", "Wing1_LND") '#LND
                tblFlight(4).Elem_LND = INI.INIRead(fName, "Flight", "Element_LND") '#LND
                tblFlight(4).Wing4_LND = INI.INIRead(fName, "Flight", "Wing4_LND") '#LND

                txtLead_Lnd.Text = tblFlight(4).Lead_LND
                txtWing1_Lnd.Text = tblFlight(4).Wing1_LND
                txtElement_Lnd.Text = tblFlight(4).Elem_LND
                txtWing4_Lnd.Text = tblFlight(4).Wing4_LND

                ' ****************************
                ' Flight 5 Lasercode
                ' ****************************
                tblFlight(4).Lead_Lsr = INI.INIRead(fName, "Flight", "Lead_Lsr") '#Lsr
                tblFlight(4).Wing1_Lsr = INI.INIRead(fName, "Flight", "Wing1_Lsr") '#Lsr
                tblFlight(4).Elem_Lsr = INI.INIRead(fName, "Flight", "Element_Lsr") '#Lsr
                tblFlight(4).Wing4_Lsr = INI.INIRead(fName, "Flight", "Wing4_Lsr") '#Lsr

                txtLead_Lsr.Text = tblFlight(4).Lead_Lsr
                txtWing1_Lsr.Text = tblFlight(4).Wing1_Lsr
                txtElement_lsr.Text = tblFlight(4).Elem_Lsr
                txtWing4_Lsr.Text = tblFlight(4).Wing4_Lsr

                ' ****************************
                ' Flight 5 Mode23
                ' ****************************
                tblFlight(4).Lead_Mode23 = INI.INIRead(fName, "Flight", "Lead_Mode23") '#Mode23
                tblFlight(4).Wing1_Mode23 = INI.INIRead(fName, "Flight", "Wing1_Mode23") '#Mode23
                tblFlight(4).Elem_Mode23 = INI.INIRead(fName, "Flight", "Element_Mode23") '#Mode23
                tblFlight(4).Wing4_Mode23 = INI.INIRead(fName, "Flight", "Wing4_Mode23") '#Mode23

                txtLead_Mode23.Text = tblFlight(4).Lead_Mode23
                txtWing1_Mode23.Text = tblFlight(4).Wing1_Mode23
                txtElement_Mode23.Text = tblFlight(4).Elem_Mode23
                txtWing4_Mode23.Text = tblFlight(4).Wing4_Mode23

            End If

        Catch

        End Try

        ' *********************************
        ' * Package Callsigns
        ' *********************************
        Try
            ' Callsigns of all five package flights go to Packages(0) to Packages(4), independent
            ' of the selected flight; Packages therefore needs five entries.
            Packages(0).Callsign = INI.INIRead(fName, "Package", "Callsign1") ' #Callsign1
            Packages(1).Callsign = INI.INIRead(fName, "Package", "Callsign2") '#Callsign2
            Packages(2).Callsign = INI.INIRead(fName, "Package", "Callsign3") '#Callsign3
            Packages(3).Callsign = INI.INIRead(fName, "Package", "Callsign4") '#Callsign4
            Packages(4).Callsign = INI.INIRead(fName, "Package", "Callsign5") '#Callsign5
        Catch

        End Try

        ' *********************************
        ' Package AircraftType Number
        ' *********************************

        Try
            ' Each AC key holds a count digit followed by the aircraft type: "1F-16C/E/G" gives
            ' AC_Nr 1 and AC_Type "F-16C/E/G". Only a first character from 0 to 4 is taken as the
            ' count; 5 to 9 or a non-digit gives 0.
            Dim strAC As String = INI.INIRead(fName, "Package", "AC1") '#AC1 = 1F-16C/E/G
            strAC = Trim(strAC)
            Dim strACNr As String = Mid(strAC, 1, 1)
            If IsNumeric(strACNr) Then
                ' The one-character string is compared with numbers, which Visual Basic does by
                ' converting it to a number, so "3" passes and "7" fails.
                If strACNr >= 0 And strACNr < 5 Then
                    Packages(0).AC_Nr = CInt(strACNr)
                Else
                    Packages(0).AC_Nr = 0
                End If
            Else
                Packages(0).AC_Nr = 0
            End If
            ' Mid from position 2 with the whole length as count returns everything after the
            ' first character. The first character is removed even when it is not a digit, so
            ' "F-16" gives AC_Nr 0 and type "-16".
            Dim strACType As String = Mid(strAC, 2, strAC.Length)
            Packages(0).AC_Type = Trim(strACType)

            ' AC2 to AC5 repeat the same parse into Packages(1) to Packages(4). One Try covers all
            ' five, so a throw part way leaves the later entries as they were.
            strAC = INI.INIRead(fName, "Package", "AC2") '#AC2 = 4F-4C/D/E/G|F/A-18A
            strAC = Trim(strAC)
            strACNr = Mid(strAC, 1, 1)
            If IsNumeric(strACNr) Then
                If strACNr >= 0 And strACNr < 5 Then
                    Packages(1).AC_Nr = CInt(strACNr)
                Else
                    Packages(1).AC_Nr = 0
                End If
            Else
                Packages(1).AC_Nr = 0
            End If
            strACType = Mid(strAC, 2, strAC.Length)
            Packages(1).AC_Type = Trim(strACType)

            strAC = INI.INIRead(fName, "Package", "AC3") '#AC3
            strAC = Trim(strAC)
            strACNr = Mid(strAC, 1, 1)
            If IsNumeric(strACNr) Then
                If strACNr >= 0 And strACNr < 5 Then
                    Packages(2).AC_Nr = CInt(strACNr)
                Else
                    Packages(2).AC_Nr = 0
                End If
            Else
                Packages(2).AC_Nr = 0
            End If
            strACType = Mid(strAC, 2, strAC.Length)
            Packages(2).AC_Type = Trim(strACType)

            strAC = INI.INIRead(fName, "Package", "AC4") '#AC4
            strAC = Trim(strAC)
            strACNr = Mid(strAC, 1, 1)
            If IsNumeric(strACNr) Then
                If strACNr >= 0 And strACNr < 5 Then
                    Packages(3).AC_Nr = CInt(strACNr)
                Else
                    Packages(3).AC_Nr = 0
                End If
            Else
                Packages(3).AC_Nr = 0
            End If
            strACType = Mid(strAC, 2, strAC.Length)
            Packages(3).AC_Type = Trim(strACType)

            strAC = INI.INIRead(fName, "Package", "AC5") '#AC5
            strAC = Trim(strAC)
            strACNr = Mid(strAC, 1, 1)
            If IsNumeric(strACNr) Then
                If strACNr >= 0 And strACNr < 5 Then
                    Packages(4).AC_Nr = CInt(strACNr)
                Else
                    Packages(4).AC_Nr = 0
                End If
            Else
                Packages(4).AC_Nr = 0
            End If
            strACType = Mid(strAC, 2, strAC.Length)
            Packages(4).AC_Type = Trim(strACType)

        Catch

        End Try

        ' *********************************
        ' * Package UHF Frequencies
        ' *********************************
        Try
            ' UHF values of the five package flights are stored as text under index n - 1 for key
            ' suffix n.
            Packages(0).UHF = INI.INIRead(fName, "Package", "UHF1") ' -- UHF -- UHF1
            Packages(1).UHF = INI.INIRead(fName, "Package", "UHF2") ' -- UHF -- UHF2
            Packages(2).UHF = INI.INIRead(fName, "Package", "UHF3") ' -- UHF -- UHF3
            Packages(3).UHF = INI.INIRead(fName, "Package", "UHF4") ' -- UHF -- UHF4
            Packages(4).UHF = INI.INIRead(fName, "Package", "UHF5") ' -- UHF -- UHF5
        Catch

        End Try

        ' *********************************
        ' * Package VHF Frequencies
        ' *********************************
        Try
            ' VHF follows the same pattern in its own Try, so a failure here does not stop the
            ' UHF, IDM, TCN or Task groups.
            Packages(0).VHF = INI.INIRead(fName, "Package", "VHF1") ' -- VHF -- VHF1
            Packages(1).VHF = INI.INIRead(fName, "Package", "VHF2") ' -- VHF -- VHF2
            Packages(2).VHF = INI.INIRead(fName, "Package", "VHF3") ' -- VHF -- VHF3
            Packages(3).VHF = INI.INIRead(fName, "Package", "VHF4") ' -- VHF -- VHF4
            Packages(4).VHF = INI.INIRead(fName, "Package", "VHF5") ' -- VHF -- VHF5
        Catch

        End Try

        ' *********************************
        ' * Package IDMs
        ' *********************************
        Try
            ' Package IDM values, one per flight, stored as read.
            Packages(0).IDM = INI.INIRead(fName, "Package", "IDM1") ' -- IDM -- IDM1
            Packages(1).IDM = INI.INIRead(fName, "Package", "IDM2") ' -- IDM -- IDM2
            Packages(2).IDM = INI.INIRead(fName, "Package", "IDM3") ' -- IDM -- IDM3
            Packages(3).IDM = INI.INIRead(fName, "Package", "IDM4") ' -- IDM -- IDM4
            Packages(4).IDM = INI.INIRead(fName, "Package", "IDM5") ' -- IDM -- IDM5
        Catch

        End Try

        ' *********************************
        ' * Package TCNs
        ' *********************************
        Try
            ' Package TACAN values, again one per flight and stored as read.
            Packages(0).TCN = INI.INIRead(fName, "Package", "TCN1") ' -- TCN -- TCN1
            Packages(1).TCN = INI.INIRead(fName, "Package", "TCN2") ' -- TCN -- TCN2
            Packages(2).TCN = INI.INIRead(fName, "Package", "TCN3") ' -- TCN -- TCN3
            Packages(3).TCN = INI.INIRead(fName, "Package", "TCN4") ' -- TCN -- TCN4
            Packages(4).TCN = INI.INIRead(fName, "Package", "TCN5") ' -- TCN -- TCN5
        Catch

        End Try

        ' *********************************
        ' * Package Tasks
        ' *********************************
        Try
            ' Tasks are free text per flight; nothing here interprets them.
            Packages(0).Task = INI.INIRead(fName, "Package", "Task1") ' -- Task -- Task1
            Packages(1).Task = INI.INIRead(fName, "Package", "Task2") ' -- Task -- Task2
            Packages(2).Task = INI.INIRead(fName, "Package", "Task3") ' -- Task -- Task3
            Packages(3).Task = INI.INIRead(fName, "Package", "Task4") ' -- Task -- Task4
            Packages(4).Task = INI.INIRead(fName, "Package", "Task5") ' -- Task -- Task5
        Catch

        End Try


        ' *********************************
        ' * Package Type
        ' *********************************
        AC1 = lblAC1.Text
        ' The labels, not the Packages entries just parsed, supply the type names. A label longer
        ' than four characters loses its first character and surrounding spaces: "2 F-16C" becomes
        ' "F-16C". A label of four characters or fewer is used unchanged.
        AC2 = lblAC2.Text
        AC3 = lblAC3.Text
        AC4 = lblAC4.Text
        AC5 = lblAC5.Text
        If AC1.Length > 4 Then
            AC1 = Mid(AC1, 2, AC1.Length - 1)
            AC1 = Trim(AC1)
        End If
        If AC2.Length > 4 Then
            AC2 = Mid(AC2, 2, AC2.Length - 1)
            AC2 = Trim(AC2)
        End If
        If AC3.Length > 4 Then
            AC3 = Mid(AC3, 2, AC3.Length - 1)
            AC3 = Trim(AC3)
        End If
        If AC4.Length > 4 Then
            AC4 = Mid(AC4, 2, AC4.Length - 1)
            AC4 = Trim(AC4)
        End If
        If AC5.Length > 4 Then
            AC5 = Mid(AC5, 2, AC5.Length - 1)
            AC5 = Trim(AC5)
        End If

        ' The selected flight's radio button is checked and its type text is set as the
        ' performance control's selected type; flight numbers outside 1 to 5 fall back to flight
        ' 1, as for the callsign.
        Select Case SelFltNr

            Case 1
                rbnCallsign1.Checked = True
                fclsMain.cntPerformance.cboType.SelectedItem = AC1
            Case 2
                rbnCallsign2.Checked = True
                fclsMain.cntPerformance.cboType.SelectedItem = AC2
            Case 3
                rbnCallsign3.Checked = True
                fclsMain.cntPerformance.cboType.SelectedItem = AC3
            Case 4
                rbnCallsign4.Checked = True
                fclsMain.cntPerformance.cboType.SelectedItem = AC4
            Case 5
                rbnCallsign5.Checked = True
                fclsMain.cntPerformance.cboType.SelectedItem = AC5
            Case Else
                rbnCallsign1.Checked = True
                fclsMain.cntPerformance.cboType.SelectedItem = AC1
        End Select

        ' *********************************
        ' * Package Take Off Times
        ' *********************************
        Try
            ' Take-off times of the five flights, stored as text in Packages by index n - 1.
            Packages(0).TakeOffTime = INI.INIRead(fName, "Package", "ToTime1") '#ToTime1
            Packages(1).TakeOffTime = INI.INIRead(fName, "Package", "ToTime2") '#ToTime2
            Packages(2).TakeOffTime = INI.INIRead(fName, "Package", "ToTime3") '#ToTime3
            Packages(3).TakeOffTime = INI.INIRead(fName, "Package", "ToTime4") '#ToTime4
            Packages(4).TakeOffTime = INI.INIRead(fName, "Package", "ToTime5") '#ToTime5
        Catch

        End Try

        ' *********************************
        ' * Package Push Times
        ' *********************************
        Try
            ' Push times, same layout and same handling.
            Packages(0).PushTime = INI.INIRead(fName, "Package", "PushTime1") '#PushTime1
            Packages(1).PushTime = INI.INIRead(fName, "Package", "PushTime2") '#PushTime2
            Packages(2).PushTime = INI.INIRead(fName, "Package", "PushTime3") '#PushTime3
            Packages(3).PushTime = INI.INIRead(fName, "Package", "PushTime4") '#PushTime4
            Packages(4).PushTime = INI.INIRead(fName, "Package", "PushTime5") '#PushTime5
        Catch

        End Try

        ' *********************************
        ' * Package Push Altitudes
        ' *********************************
        Try
            ' Push altitudes are kept as text, not converted to numbers.
            Packages(0).PushAlt = INI.INIRead(fName, "Package", "PushAlt1") '#PushAlt1
            Packages(1).PushAlt = INI.INIRead(fName, "Package", "PushAlt2") '#PushAlt2
            Packages(2).PushAlt = INI.INIRead(fName, "Package", "PushAlt3") '#PushAlt3
            Packages(3).PushAlt = INI.INIRead(fName, "Package", "PushAlt4") '#PushAlt4
            Packages(4).PushAlt = INI.INIRead(fName, "Package", "PushAlt5") '#PushAlt5
        Catch

        End Try

        ' *********************************
        ' * Package Target Times
        ' *********************************
        Try
            ' Target times come from the TOT1 to TOT5 keys.
            Packages(0).TargetTime = INI.INIRead(fName, "Package", "TOT1") '#TOT1
            Packages(1).TargetTime = INI.INIRead(fName, "Package", "TOT2") '#TOT2
            Packages(2).TargetTime = INI.INIRead(fName, "Package", "TOT3") '#TOT3
            Packages(3).TargetTime = INI.INIRead(fName, "Package", "TOT4") '#TOT4
            Packages(4).TargetTime = INI.INIRead(fName, "Package", "TOT5") '#TOT5
        Catch

        End Try

        ' *********************************
        ' * Flightplan read
        ' *********************************
        Text = INI.INIRead(fName, "Flightplan", "Swing") '#Swing
        ' The value is trimmed before it is compared, so " 1 " counts as 1.
        Text = Trim(Text)
        ' Only "True", "true" and "1" leave blnSwingFlpn False; anything else, including "TRUE"
        ' and empty text, leaves it True.
        If Text = "True" Or Text = "true" Or Text = "1" Then
            blnSwingFlpn = False
        Else
            blnSwingFlpn = True
        End If

        ' SetSwingFltpln runs right after the flag is set and before any flight plan column is
        ' read.
        SetSwingFltpln()

        ' -------------------------------
        ' -- Action ---------------------
        ' -------------------------------
        If chbAction.Checked = True Then
            ' Each column is read only while its checkbox is ticked; an unticked column keeps the
            ' text its controls already had. One Try covers all 24 rows of a column, so a throw
            ' part way leaves the later rows unchanged.
            Try
                lblAction1.Text = INI.INIRead(fName, "Flightplan", "Action1") '#Action
                lblAction2.Text = INI.INIRead(fName, "Flightplan", "Action2") '#Action
                lblAction3.Text = INI.INIRead(fName, "Flightplan", "Action3") '#Action
                lblAction4.Text = INI.INIRead(fName, "Flightplan", "Action4") '#Action
                lblAction5.Text = INI.INIRead(fName, "Flightplan", "Action5") '#Action
                lblAction6.Text = INI.INIRead(fName, "Flightplan", "Action6") '#Action
                lblAction7.Text = INI.INIRead(fName, "Flightplan", "Action7") '#Action
                lblAction8.Text = INI.INIRead(fName, "Flightplan", "Action8") '#Action
                lblAction9.Text = INI.INIRead(fName, "Flightplan", "Action9") '#Action
                lblAction10.Text = INI.INIRead(fName, "Flightplan", "Action10") '#Action
                lblAction11.Text = INI.INIRead(fName, "Flightplan", "Action11") '#Action
                lblAction12.Text = INI.INIRead(fName, "Flightplan", "Action12") '#Action
                lblAction13.Text = INI.INIRead(fName, "Flightplan", "Action13") '#Action
                lblAction14.Text = INI.INIRead(fName, "Flightplan", "Action14") '#Action
                lblAction15.Text = INI.INIRead(fName, "Flightplan", "Action15") '#Action
                lblAction16.Text = INI.INIRead(fName, "Flightplan", "Action16") '#Action
                lblAction17.Text = INI.INIRead(fName, "Flightplan", "Action17") '#Action
                lblAction18.Text = INI.INIRead(fName, "Flightplan", "Action18") '#Action
                lblAction19.Text = INI.INIRead(fName, "Flightplan", "Action19") '#Action
                lblAction20.Text = INI.INIRead(fName, "Flightplan", "Action20") '#Action
                lblAction21.Text = INI.INIRead(fName, "Flightplan", "Action21") '#Action
                lblAction22.Text = INI.INIRead(fName, "Flightplan", "Action22") '#Action
                lblAction23.Text = INI.INIRead(fName, "Flightplan", "Action23") '#Action
                lblAction24.Text = INI.INIRead(fName, "Flightplan", "Action24") '#Action
            Catch

            End Try
        End If

        ' -------------------------------
        ' -- TOS ------------------------
        ' -------------------------------
        If chbTos.Checked = True Then
            ' TOS1 to TOS24 fill the 24 time labels of the flight plan rows in order.
            Try
                lblTOS1.Text = INI.INIRead(fName, "Flightplan", "TOS1") ' Time on Station
                lblTOS2.Text = INI.INIRead(fName, "Flightplan", "TOS2") '#TOS
                lblTOS3.Text = INI.INIRead(fName, "Flightplan", "TOS3") '#TOS
                lblTOS4.Text = INI.INIRead(fName, "Flightplan", "TOS4") '#TOS
                lblTOS5.Text = INI.INIRead(fName, "Flightplan", "TOS5") '#TOS
                lblTOS6.Text = INI.INIRead(fName, "Flightplan", "TOS6") '#TOS
                lblTOS7.Text = INI.INIRead(fName, "Flightplan", "TOS7") '#TOS
                lblTOS8.Text = INI.INIRead(fName, "Flightplan", "TOS8") '#TOS
                lblTOS9.Text = INI.INIRead(fName, "Flightplan", "TOS9") '#TOS
                lblTOS10.Text = INI.INIRead(fName, "Flightplan", "TOS10") '#TOS
                lblTOS11.Text = INI.INIRead(fName, "Flightplan", "TOS11") '#TOS
                lblTOS12.Text = INI.INIRead(fName, "Flightplan", "TOS12") '#TOS
                lblTOS13.Text = INI.INIRead(fName, "Flightplan", "TOS13") '#TOS
                lblTOS14.Text = INI.INIRead(fName, "Flightplan", "TOS14") '#TOS
                lblTOS15.Text = INI.INIRead(fName, "Flightplan", "TOS15") '#TOS
                lblTOS16.Text = INI.INIRead(fName, "Flightplan", "TOS16") '#TOS
                lblTOS17.Text = INI.INIRead(fName, "Flightplan", "TOS17") '#TOS
                lblTOS18.Text = INI.INIRead(fName, "Flightplan", "TOS18") '#TOS
                lblTOS19.Text = INI.INIRead(fName, "Flightplan", "TOS19") '#TOS
                lblTOS20.Text = INI.INIRead(fName, "Flightplan", "TOS20") '#TOS
                lblTOS21.Text = INI.INIRead(fName, "Flightplan", "TOS21") '#TOS
                lblTOS22.Text = INI.INIRead(fName, "Flightplan", "TOS22") '#TOS
                lblTOS23.Text = INI.INIRead(fName, "Flightplan", "TOS23") '#TOS
                lblTOS24.Text = INI.INIRead(fName, "Flightplan", "TOS24") '#TOS

            Catch
            End Try
        End If

        ' -------------------------------
        ' -- HDG ------------------------
        ' -------------------------------
        If chbHdg.Checked = True Then
            ' Headings are shown as label text exactly as stored.
            Try
                lblHdg1.Text = INI.INIRead(fName, "Flightplan", "HDG1") '#HDG
                lblHdg2.Text = INI.INIRead(fName, "Flightplan", "HDG2") '#HDG
                lblHdg3.Text = INI.INIRead(fName, "Flightplan", "HDG3") '#HDG
                lblHdg4.Text = INI.INIRead(fName, "Flightplan", "HDG4") '#HDG
                lblHdg5.Text = INI.INIRead(fName, "Flightplan", "HDG5") '#HDG
                lblHdg6.Text = INI.INIRead(fName, "Flightplan", "HDG6") '#HDG
                lblHdg7.Text = INI.INIRead(fName, "Flightplan", "HDG7") '#HDG
                lblHdg8.Text = INI.INIRead(fName, "Flightplan", "HDG8") '#HDG
                lblHdg9.Text = INI.INIRead(fName, "Flightplan", "HDG9") '#HDG
                lblHdg10.Text = INI.INIRead(fName, "Flightplan", "HDG10") '#HDG
                lblHdg11.Text = INI.INIRead(fName, "Flightplan", "HDG11") '#HDG
                lblHdg12.Text = INI.INIRead(fName, "Flightplan", "HDG12") '#HDG
                lblHdg13.Text = INI.INIRead(fName, "Flightplan", "HDG13") '#HDG
                lblHdg14.Text = INI.INIRead(fName, "Flightplan", "HDG14") '#HDG
                lblHdg15.Text = INI.INIRead(fName, "Flightplan", "HDG15") '#HDG
                lblHdg16.Text = INI.INIRead(fName, "Flightplan", "HDG16") '#HDG
                lblHdg17.Text = INI.INIRead(fName, "Flightplan", "HDG17") '#HDG
                lblHdg18.Text = INI.INIRead(fName, "Flightplan", "HDG18") '#HDG
                lblHdg19.Text = INI.INIRead(fName, "Flightplan", "HDG19") '#HDG
                lblHdg20.Text = INI.INIRead(fName, "Flightplan", "HDG20") '#HDG
                lblHdg21.Text = INI.INIRead(fName, "Flightplan", "HDG21") '#HDG
                lblHdg22.Text = INI.INIRead(fName, "Flightplan", "HDG22") '#HDG
                lblHdg23.Text = INI.INIRead(fName, "Flightplan", "HDG23") '#HDG
                lblHdg24.Text = INI.INIRead(fName, "Flightplan", "HDG24") '#HDG
            Catch

            End Try
        End If

        ' -------------------------------
        ' -- Distance -------------------
        ' -------------------------------
        If chbDist.Checked = True Then
            ' Distances follow the same row order, keys Dist1 to Dist24.
            Try
                lblDist1.Text = INI.INIRead(fName, "Flightplan", "Dist1") '#Dist
                lblDist2.Text = INI.INIRead(fName, "Flightplan", "Dist2") '#Dist
                lblDist3.Text = INI.INIRead(fName, "Flightplan", "Dist3") '#Dist
                lblDist4.Text = INI.INIRead(fName, "Flightplan", "Dist4") '#Dist
                lblDist5.Text = INI.INIRead(fName, "Flightplan", "Dist5") '#Dist
                lblDist6.Text = INI.INIRead(fName, "Flightplan", "Dist6") '#Dist
                lblDist7.Text = INI.INIRead(fName, "Flightplan", "Dist7") '#Dist
                lblDist8.Text = INI.INIRead(fName, "Flightplan", "Dist8") '#Dist
                lblDist9.Text = INI.INIRead(fName, "Flightplan", "Dist9") '#Dist
                lblDist10.Text = INI.INIRead(fName, "Flightplan", "Dist10") '#Dist
                lblDist11.Text = INI.INIRead(fName, "Flightplan", "Dist11") '#Dist
                lblDist12.Text = INI.INIRead(fName, "Flightplan", "Dist12") '#Dist
                lblDist13.Text = INI.INIRead(fName, "Flightplan", "Dist13") '#Dist
                lblDist14.Text = INI.INIRead(fName, "Flightplan", "Dist14") '#Dist
                lblDist15.Text = INI.INIRead(fName, "Flightplan", "Dist15") '#Dist
                lblDist16.Text = INI.INIRead(fName, "Flightplan", "Dist16") '#Dist
                lblDist17.Text = INI.INIRead(fName, "Flightplan", "Dist17") '#Dist
                lblDist18.Text = INI.INIRead(fName, "Flightplan", "Dist18") '#Dist
                lblDist19.Text = INI.INIRead(fName, "Flightplan", "Dist19") '#Dist
                lblDist20.Text = INI.INIRead(fName, "Flightplan", "Dist20") '#Dist
                lblDist21.Text = INI.INIRead(fName, "Flightplan", "Dist21") '#Dist
                lblDist22.Text = INI.INIRead(fName, "Flightplan", "Dist22") '#Dist
                lblDist23.Text = INI.INIRead(fName, "Flightplan", "Dist23") '#Dist
                lblDist24.Text = INI.INIRead(fName, "Flightplan", "Dist24") '#Dist
            Catch

            End Try
        End If

        ' -------------------------------
        ' -- Altitude -------------------
        ' -------------------------------
        If chbAlt.Checked = True Then
            ' Altitudes fill lblAlt1 to lblAlt24.
            Try
                lblAlt1.Text = INI.INIRead(fName, "Flightplan", "Alt1") '#Alt
                lblAlt2.Text = INI.INIRead(fName, "Flightplan", "Alt2") '#Alt
                lblAlt3.Text = INI.INIRead(fName, "Flightplan", "Alt3") '#Alt
                lblAlt4.Text = INI.INIRead(fName, "Flightplan", "Alt4") '#Alt
                lblAlt5.Text = INI.INIRead(fName, "Flightplan", "Alt5") '#Alt
                lblAlt6.Text = INI.INIRead(fName, "Flightplan", "Alt6") '#Alt
                lblAlt7.Text = INI.INIRead(fName, "Flightplan", "Alt7") '#Alt
                lblAlt8.Text = INI.INIRead(fName, "Flightplan", "Alt8") '#Alt
                lblAlt9.Text = INI.INIRead(fName, "Flightplan", "Alt9") '#Alt
                lblAlt10.Text = INI.INIRead(fName, "Flightplan", "Alt10") '#Alt
                lblAlt11.Text = INI.INIRead(fName, "Flightplan", "Alt11") '#Alt
                lblAlt12.Text = INI.INIRead(fName, "Flightplan", "Alt12") '#Alt
                lblAlt13.Text = INI.INIRead(fName, "Flightplan", "Alt13") '#Alt
                lblAlt14.Text = INI.INIRead(fName, "Flightplan", "Alt14") '#Alt
                lblAlt15.Text = INI.INIRead(fName, "Flightplan", "Alt15") '#Alt
                lblAlt16.Text = INI.INIRead(fName, "Flightplan", "Alt16") '#Alt
                lblAlt17.Text = INI.INIRead(fName, "Flightplan", "Alt17") '#Alt
                lblAlt18.Text = INI.INIRead(fName, "Flightplan", "Alt18") '#Alt
                lblAlt19.Text = INI.INIRead(fName, "Flightplan", "Alt19") '#Alt
                lblAlt20.Text = INI.INIRead(fName, "Flightplan", "Alt20") '#Alt
                lblAlt21.Text = INI.INIRead(fName, "Flightplan", "Alt21") '#Alt
                lblAlt22.Text = INI.INIRead(fName, "Flightplan", "Alt22") '#Alt
                lblAlt23.Text = INI.INIRead(fName, "Flightplan", "Alt23") '#Alt
                lblAlt24.Text = INI.INIRead(fName, "Flightplan", "Alt24") '#Alt
            Catch

            End Try
        End If


        ' -------------------------------
        ' * KIAS ------------------------
        ' -------------------------------
        If chbKias.Checked = True Then
            ' KIAS values go into textboxes rather than labels, so they stay editable after
            ' loading.
            Try
                txtKias1.Text = INI.INIRead(fName, "Flightplan", "Kias1") '#Kias
                txtKias2.Text = INI.INIRead(fName, "Flightplan", "Kias2") '#Kias
                txtKias3.Text = INI.INIRead(fName, "Flightplan", "Kias3") '#Kias
                txtKias4.Text = INI.INIRead(fName, "Flightplan", "Kias4") '#Kias
                txtKias5.Text = INI.INIRead(fName, "Flightplan", "Kias5") '#Kias
                txtKias6.Text = INI.INIRead(fName, "Flightplan", "Kias6") '#Kias
                txtKias7.Text = INI.INIRead(fName, "Flightplan", "Kias7") '#Kias
                txtKias8.Text = INI.INIRead(fName, "Flightplan", "Kias8") '#Kias
                txtKias9.Text = INI.INIRead(fName, "Flightplan", "Kias9") '#Kias
                txtKias10.Text = INI.INIRead(fName, "Flightplan", "Kias10") '#Kias
                txtKias11.Text = INI.INIRead(fName, "Flightplan", "Kias11") '#Kias
                txtKias12.Text = INI.INIRead(fName, "Flightplan", "Kias12") '#Kias
                txtKias13.Text = INI.INIRead(fName, "Flightplan", "Kias13") '#Kias
                txtKias14.Text = INI.INIRead(fName, "Flightplan", "Kias14") '#Kias
                txtKias15.Text = INI.INIRead(fName, "Flightplan", "Kias15") '#Kias
                txtKias16.Text = INI.INIRead(fName, "Flightplan", "Kias16") '#Kias
                txtKias17.Text = INI.INIRead(fName, "Flightplan", "Kias17") '#Kias
                txtKias18.Text = INI.INIRead(fName, "Flightplan", "Kias18") '#Kias
                txtKias19.Text = INI.INIRead(fName, "Flightplan", "Kias19") '#Kias
                txtKias20.Text = INI.INIRead(fName, "Flightplan", "Kias20") '#Kias
                txtKias21.Text = INI.INIRead(fName, "Flightplan", "Kias21") '#Kias
                txtKias22.Text = INI.INIRead(fName, "Flightplan", "Kias22") '#Kias
                txtKias23.Text = INI.INIRead(fName, "Flightplan", "Kias23") '#Kias
                txtKias24.Text = INI.INIRead(fName, "Flightplan", "Kias24") '#Kias
            Catch

            End Try
        End If

        ' EnableSpeed is called whether or not the KIAS column was read from the card.
        EnableSpeed()

        ' -------------------------------
        ' -- Fuel -----------------------
        ' -------------------------------
        If chbFuel.Checked = True Then
            ' Fuel values per row also go into editable textboxes, keys Fuel1 to Fuel24.
            Try
                txtFuel1.Text = INI.INIRead(fName, "Flightplan", "Fuel1") '#Fuel Wert
                txtFuel2.Text = INI.INIRead(fName, "Flightplan", "Fuel2") '#Fuel Wert
                txtFuel3.Text = INI.INIRead(fName, "Flightplan", "Fuel3") '#Fuel Wert
                txtFuel4.Text = INI.INIRead(fName, "Flightplan", "Fuel4") '#Fuel Wert
                txtFuel5.Text = INI.INIRead(fName, "Flightplan", "Fuel5") '#Fuel Wert
                txtFuel6.Text = INI.INIRead(fName, "Flightplan", "Fuel6") '#Fuel Wert
                txtFuel7.Text = INI.INIRead(fName, "Flightplan", "Fuel7") '#Fuel Wert
                txtFuel8.Text = INI.INIRead(fName, "Flightplan", "Fuel8") '#Fuel Wert
                txtFuel9.Text = INI.INIRead(fName, "Flightplan", "Fuel9") '#Fuel Wert
                txtFuel10.Text = INI.INIRead(fName, "Flightplan", "Fuel10") '#Fuel Wert
                txtFuel11.Text = INI.INIRead(fName, "Flightplan", "Fuel11") '#Fuel Wert
                txtFuel12.Text = INI.INIRead(fName, "Flightplan", "Fuel12") '#Fuel Wert
                txtFuel13.Text = INI.INIRead(fName, "Flightplan", "Fuel13") '#Fuel Wert
                txtFuel14.Text = INI.INIRead(fName, "Flightplan", "Fuel14") '#Fuel Wert
                txtFuel15.Text = INI.INIRead(fName, "Flightplan", "Fuel15") '#Fuel Wert
                txtFuel16.Text = INI.INIRead(fName, "Flightplan", "Fuel16") '#Fuel Wert
                txtFuel17.Text = INI.INIRead(fName, "Flightplan", "Fuel17") '#Fuel Wert
                txtFuel18.Text = INI.INIRead(fName, "Flightplan", "Fuel18") '#Fuel Wert
                txtFuel19.Text = INI.INIRead(fName, "Flightplan", "Fuel19") '#Fuel Wert
                txtFuel20.Text = INI.INIRead(fName, "Flightplan", "Fuel20") '#Fuel Wert
                txtFuel21.Text = INI.INIRead(fName, "Flightplan", "Fuel21") '#Fuel Wert
                txtFuel22.Text = INI.INIRead(fName, "Flightplan", "Fuel22") '#Fuel Wert
                txtFuel23.Text = INI.INIRead(fName, "Flightplan", "Fuel23") '#Fuel Wert
                txtFuel24.Text = INI.INIRead(fName, "Flightplan", "Fuel24") '#Fuel Wert
            Catch

            End Try
        End If

        ' -------------------------------
        ' -- Formation ------------------
        ' -------------------------------
        If chbFormation.Checked = True Then
            ' Formation texts, keys Formation1 to Formation24, into textboxes.
            Try
                txtFormation1.Text = INI.INIRead(fName, "Flightplan", "Formation1") '#Formation
                txtFormation2.Text = INI.INIRead(fName, "Flightplan", "Formation2") '#Formation
                txtFormation3.Text = INI.INIRead(fName, "Flightplan", "Formation3") '#Formation
                txtFormation4.Text = INI.INIRead(fName, "Flightplan", "Formation4") '#Formation
                txtFormation5.Text = INI.INIRead(fName, "Flightplan", "Formation5") '#Formation
                txtFormation6.Text = INI.INIRead(fName, "Flightplan", "Formation6") '#Formation
                txtFormation7.Text = INI.INIRead(fName, "Flightplan", "Formation7") '#Formation
                txtFormation8.Text = INI.INIRead(fName, "Flightplan", "Formation8") '#Formation
                txtFormation9.Text = INI.INIRead(fName, "Flightplan", "Formation9") '#Formation
                txtFormation10.Text = INI.INIRead(fName, "Flightplan", "Formation10") '#Formation
                txtFormation11.Text = INI.INIRead(fName, "Flightplan", "Formation11") '#Formation
                txtFormation12.Text = INI.INIRead(fName, "Flightplan", "Formation12") '#Formation
                txtFormation13.Text = INI.INIRead(fName, "Flightplan", "Formation13") '#Formation
                txtFormation14.Text = INI.INIRead(fName, "Flightplan", "Formation14") '#Formation
                txtFormation15.Text = INI.INIRead(fName, "Flightplan", "Formation15") '#Formation
                txtFormation16.Text = INI.INIRead(fName, "Flightplan", "Formation16") '#Formation
                txtFormation17.Text = INI.INIRead(fName, "Flightplan", "Formation17") '#Formation
                txtFormation18.Text = INI.INIRead(fName, "Flightplan", "Formation18") '#Formation
                txtFormation19.Text = INI.INIRead(fName, "Flightplan", "Formation19") '#Formation
                txtFormation20.Text = INI.INIRead(fName, "Flightplan", "Formation20") '#Formation
                txtFormation21.Text = INI.INIRead(fName, "Flightplan", "Formation21") '#Formation
                txtFormation22.Text = INI.INIRead(fName, "Flightplan", "Formation22") '#Formation
                txtFormation23.Text = INI.INIRead(fName, "Flightplan", "Formation23") '#Formation
                txtFormation24.Text = INI.INIRead(fName, "Flightplan", "Formation24") '#Formation
            Catch

            End Try
        End If

        ' EnableFuel runs after both the Fuel and the Formation columns, again whatever their
        ' checkboxes show.
        EnableFuel()

        ' -------------------------------
        ' Loadout
        ' -------------------------------
        Try
            ' All 16 station IDs and counts share one Try. CInt throws on empty or non-numeric
            ' text; then the stations already read hold the card's IDs, every later station keeps
            ' its previous ID, and none of the 16 counts is read. LoadoutTable needs 16 entries.
            fclsMain.LoadoutTable(0).WeaponID = CInt(INI.INIRead(fName, "Loadout", "Station1")) '#Station1
            fclsMain.LoadoutTable(1).WeaponID = CInt(INI.INIRead(fName, "Loadout", "Station2")) '#Station2
            fclsMain.LoadoutTable(2).WeaponID = CInt(INI.INIRead(fName, "Loadout", "Station3")) '#Station3
            fclsMain.LoadoutTable(3).WeaponID = CInt(INI.INIRead(fName, "Loadout", "Station4")) '#Station4
            fclsMain.LoadoutTable(4).WeaponID = CInt(INI.INIRead(fName, "Loadout", "Station5")) '#Station5
            fclsMain.LoadoutTable(5).WeaponID = CInt(INI.INIRead(fName, "Loadout", "Station6")) '#Station6
            fclsMain.LoadoutTable(6).WeaponID = CInt(INI.INIRead(fName, "Loadout", "Station7")) '#Station7
            fclsMain.LoadoutTable(7).WeaponID = CInt(INI.INIRead(fName, "Loadout", "Station8")) '#Station8
            fclsMain.LoadoutTable(8).WeaponID = CInt(INI.INIRead(fName, "Loadout", "Station9")) '#Station9
            fclsMain.LoadoutTable(9).WeaponID = CInt(INI.INIRead(fName, "Loadout", "Station10")) '#Station10
            fclsMain.LoadoutTable(10).WeaponID = CInt(INI.INIRead(fName, "Loadout", "Station11")) '#Station11
            fclsMain.LoadoutTable(11).WeaponID = CInt(INI.INIRead(fName, "Loadout", "Station12")) '#Station12
            fclsMain.LoadoutTable(12).WeaponID = CInt(INI.INIRead(fName, "Loadout", "Station13")) '#Station13
            fclsMain.LoadoutTable(13).WeaponID = CInt(INI.INIRead(fName, "Loadout", "Station14")) '#Station14
            fclsMain.LoadoutTable(14).WeaponID = CInt(INI.INIRead(fName, "Loadout", "Station15")) '#Station15
            fclsMain.LoadoutTable(15).WeaponID = CInt(INI.INIRead(fName, "Loadout", "Station16")) '#Station16

            ' Counts are read only after all 16 IDs converted; each pairs with its station by
            ' index, Count1 with LoadoutTable(0).
            fclsMain.LoadoutTable(0).WeaponCount = CInt(INI.INIRead(fName, "Loadout", "Count1")) '#Station1 Count
            fclsMain.LoadoutTable(1).WeaponCount = CInt(INI.INIRead(fName, "Loadout", "Count2")) '#Station2 Count
            fclsMain.LoadoutTable(2).WeaponCount = CInt(INI.INIRead(fName, "Loadout", "Count3")) '#Station3 Count
            fclsMain.LoadoutTable(3).WeaponCount = CInt(INI.INIRead(fName, "Loadout", "Count4")) '#Station4 Count
            fclsMain.LoadoutTable(4).WeaponCount = CInt(INI.INIRead(fName, "Loadout", "Count5")) '#Station5 Count
            fclsMain.LoadoutTable(5).WeaponCount = CInt(INI.INIRead(fName, "Loadout", "Count6")) '#Station6 Count
            fclsMain.LoadoutTable(6).WeaponCount = CInt(INI.INIRead(fName, "Loadout", "Count7")) '#Station7 Count
            fclsMain.LoadoutTable(7).WeaponCount = CInt(INI.INIRead(fName, "Loadout", "Count8")) '#Station8 Count
            fclsMain.LoadoutTable(8).WeaponCount = CInt(INI.INIRead(fName, "Loadout", "Count9")) '#Station9 Count
            fclsMain.LoadoutTable(9).WeaponCount = CInt(INI.INIRead(fName, "Loadout", "Count10")) '#Station10 Count
            fclsMain.LoadoutTable(10).WeaponCount = CInt(INI.INIRead(fName, "Loadout", "Count11")) '#Station11 Count
            fclsMain.LoadoutTable(11).WeaponCount = CInt(INI.INIRead(fName, "Loadout", "Count12")) '#Station12 Count
            fclsMain.LoadoutTable(12).WeaponCount = CInt(INI.INIRead(fName, "Loadout", "Count13")) '#Station13 Count
            fclsMain.LoadoutTable(13).WeaponCount = CInt(INI.INIRead(fName, "Loadout", "Count14")) '#Station14 Count
            fclsMain.LoadoutTable(14).WeaponCount = CInt(INI.INIRead(fName, "Loadout", "Count15")) '#Station15 Count
            fclsMain.LoadoutTable(15).WeaponCount = CInt(INI.INIRead(fName, "Loadout", "Count16")) '#Station16 Count
        Catch
        End Try

        ' ALOW, MSL and Bingo are each followed by a direct call to their Leave handler once the
        ' text is set; SetFuel and Joker get no such call.
        txtALOW.Text = INI.INIRead(fName, "Loadout", "ALOW") '#Alow
        ALOWLeave()
        txtMSL.Text = INI.INIRead(fName, "Loadout", "MSL") '#MSL
        MSLLeave()
        txtSetFuel.Text = INI.INIRead(fName, "Loadout", "SetFuel") '#SetFuel
        txtJoker.Text = INI.INIRead(fName, "Loadout", "Joker") '#Joker
        txtBingo.Text = INI.INIRead(fName, "Loadout", "Bingo") '#Bingo
        BingoLeave()

        Pitch = INI.INIRead(fName, "Loadout", "Pitch") '#ReleasePitch
        ' IsNumeric guards CInt. The range test uses the original text, so "10.6" passes 8 to 13
        ' and CInt rounds it to 11, which is then selected. "7", "14" or non-numeric text leaves
        ' the pitch selection unchanged.
        If IsNumeric(Pitch) Then
            intPitch = CInt(Pitch)
            If Pitch >= 8 And Pitch <= 13 Then
                ' cboPitch holds the pitches as text ("8" to "13").
                fclsMain.cntPerformance.cboPitch.SelectedItem = CStr(intPitch)
            End If
        End If

        Power = INI.INIRead(fName, "Loadout", "Power") '#Power
        ' Anything other than exactly "SOLDERA", including an empty or missing value, selects "Full
        ' AB".
        If Power = "SOLDERA" Then
            fclsMain.cntPerformance.cboPower.SelectedItem = "SOLDERA"
        ElseIf Power = "Full AB" Then
            fclsMain.cntPerformance.cboPower.SelectedItem = "Full AB"
        Else
            fclsMain.cntPerformance.cboPower.SelectedItem = "Full AB"
        End If

        ' -------------------------------
        ' -- Targets Lat Lon ------------
        ' -------------------------------
        txtTGT_Pri.Text = INI.INIRead(fName, "TGT", "Primary") '#Primary
        ' Primary and secondary targets each give a name, a DMPI text and a lat/lon text.
        txtDMPI_Pri.Text = INI.INIRead(fName, "TGT", "Pri_DMPI") '#Pri_DMPI
        ' The lat/lon strings are also kept in strPriLatLon and strSecLatLon, not only in the
        ' textboxes.
        strPriLatLon = INI.INIRead(fName, "TGT", "Pri_LatLon") '#Pri_LatLon
        txtLatLong_Pri.Text = strPriLatLon
        txtTGT_Sec.Text = INI.INIRead(fName, "TGT", "Secondary") '#Secondary
        txtDMPI_Sec.Text = INI.INIRead(fName, "TGT", "Sec_DMPI") '#Sec_DMPI
        strSecLatLon = INI.INIRead(fName, "TGT", "Sec_LatLon") '#Sec_LatLon
        txtLatLong_Sec.Text = strSecLatLon
        ' The six EWS values are copied to textboxes as read.
        txtEws1.Text = INI.INIRead(fName, "EWS", "Ews1") '#Ews1
        txtEws2.Text = INI.INIRead(fName, "EWS", "Ews2") '#Ews2
        txtEws3.Text = INI.INIRead(fName, "EWS", "Ews3") '#Ews3
        txtEws4.Text = INI.INIRead(fName, "EWS", "Ews4") '#Ews4
        txtEws5.Text = INI.INIRead(fName, "EWS", "Ews5") '#Ews5
        txtEws6.Text = INI.INIRead(fName, "EWS", "Ews6") '#Ews6

        ' *******************************************************************************
        ' * Weapon Release Mode
        ' *******************************************************************************
        strAttack = INI.INIRead(fName, "Weapon", "Attack") ' #Attack
        ' LastIndexOf is zero-based, so its result equals the number of characters before the
        ' slash. For "PopUp / VRP" it is 6: Mid from 1 for 6 characters gives "PopUp ", trimmed to
        ' the profile "PopUp"; Mid from position 8 gives " VRP", trimmed to the mode "VRP".
        LastChar = strAttack.LastIndexOf("/")
        ' No slash (-1) and a slash as the very first character (0) are treated alike.
        If LastChar > 0 Then
            fclsMain.cntDTC.strProfile = Trim(Mid(strAttack, 1, LastChar)) ' = Profile
            strMode = Trim(Mid(strAttack, LastChar + 2, strAttack.Length)) ' = Mode
        Else
            ' "None" never matches the "PopUp" tests below, so the pop-up settings are skipped for
            ' such a card.
            fclsMain.cntDTC.strProfile = "None"
            strMode = ""
        End If

        ' Modesel becomes 1 for VIP, 2 for VRP and 0 for an empty or any other mode.
        If strMode = "" Then
            fclsMain.CampNavOffsets.Modesel = 0
        ElseIf strMode = "VIP" Then
            fclsMain.CampNavOffsets.Modesel = 1
        ElseIf strMode = "VRP" Then
            fclsMain.CampNavOffsets.Modesel = 2
        Else
            fclsMain.CampNavOffsets.Modesel = 0
        End If

        ' *******************************************************************************
        ' * Weapon Profiles
        ' *******************************************************************************
        Try
            ' *****************************
            ' Profile 1
            ' *****************************
            strValue = INI.INIRead(fName, "Weapon", "WpnMode1") '#WpnMode1
            ' Each profile 1 value replaces its class field only when it is not empty, so an empty
            ' key keeps the value the field already had, possibly from an earlier card.
            If strValue <> "" Then
                strSubMode1 = strValue
            End If

            strValue = INI.INIRead(fName, "Weapon", "WpnArmDly1") '#WpnArmDly1
            If strValue <> "" Then
                strArmDelay1 = strValue
            End If

            strValue = INI.INIRead(fName, "Weapon", "WpnBurstAlt1") '#WpnBurstAlt1
            If strValue <> "" Then
                strBurstAlt1 = strValue
            End If

            strValue = INI.INIRead(fName, "Weapon", "WpnFuse1") '#WpnFuse1
            If strValue <> "" Then
                strFuse1 = strValue
            End If

            strValue = INI.INIRead(fName, "Weapon", "WpnSGLPAIR1") '#WpnSglPair1
            If strValue <> "" Then
                strSglPair1 = strValue
            End If

            strValue = INI.INIRead(fName, "Weapon", "WpnRipple1") '#WpnRipple1
            If strValue <> "" Then
                strRipple1 = strValue
            End If

            strValue = INI.INIRead(fName, "Weapon", "WpnSpace1") '#WpnSpace1
            If strValue <> "" Then
                strSpacing1 = strValue
            End If

            strValue = INI.INIRead(fName, "Weapon", "WpnRelAngle1") '#WpnRelAngle1
            If strValue <> "" Then
                strRelAngle1 = strValue
            End If
        Catch
            ' A throw shows a message box and skips the remaining profile 1 keys; profile 2 is
            ' still read in its own Try.
            MessageBox.Show("Crash...Wpn Profile 1")
        End Try

        Try
            ' *****************************
            ' Profile 2
            ' *****************************
            strValue = INI.INIRead(fName, "Weapon", "WpnMode2") '#WpnMode2
            ' Profile 2 reads the same eight settings from keys ending in 2 into the matching
            ' fields, with the same empty-value rule.
            If strValue <> "" Then
                strSubMode2 = strValue
            End If

            strValue = INI.INIRead(fName, "Weapon", "WpnArmDly2") '#WpnArmDly2
            If strValue <> "" Then
                strArmDelay2 = strValue
            End If

            strValue = INI.INIRead(fName, "Weapon", "WpnBurstAlt2") '#WpnBurstAlt2
            If strValue <> "" Then
                strBurstAlt2 = strValue
            End If

            strValue = INI.INIRead(fName, "Weapon", "WpnFuse2") '#WpnFuse2
            If strValue <> "" Then
                strFuse2 = strValue
            End If

            strValue = INI.INIRead(fName, "Weapon", "WpnSGLPAIR2") '#WpnSglPair2
            If strValue <> "" Then
                strSglPair2 = strValue
            End If

            strValue = INI.INIRead(fName, "Weapon", "WpnRipple2") '#WpnRipple2
            If strValue <> "" Then
                strRipple2 = strValue
            End If

            strValue = INI.INIRead(fName, "Weapon", "WpnSpace2") '#WpnSpace2
            If strValue <> "" Then
                strSpacing2 = strValue
            End If

            strValue = INI.INIRead(fName, "Weapon", "WpnRelAngle2") '#WpnRelAngle2
            If strValue <> "" Then
                strRelAngle2 = strValue
            End If
        Catch
            MessageBox.Show("Crash...Wpn Profile 2")
        End Try

        ' Everything to the end of this If runs only for the "PopUp" profile; other profiles leave
        ' the cntPopUp settings as they are.
        If fclsMain.cntDTC.strProfile = "PopUp" Then

            Try
                ' *****************************
                ' Type
                ' *****************************
                fclsMain.cntPopUp.blnProfile = CBool(INI.INIRead(fName, "Attack", "Type")) '#Type
            Catch ex As Exception
                ' CBool throws on empty or non-boolean text, and True is then used, so a card
                ' without the key selects Type 1.
                fclsMain.cntPopUp.blnProfile = True
            End Try

            ' True shows the Up panel and names the profile "Type 1"; False shows the Down panel
            ' and "Type 2". Exactly one of the two panels is visible afterwards.
            If fclsMain.cntPopUp.blnProfile Then
                fclsMain.cntPopUp.pnlProfile_Up.Visible = True
                fclsMain.cntPopUp.pnlProfile_Down.Visible = False
                fclsMain.cntPopUp.strProfile = "Type 1"
            Else
                fclsMain.cntPopUp.pnlProfile_Up.Visible = False
                fclsMain.cntPopUp.pnlProfile_Down.Visible = True
                fclsMain.cntPopUp.strProfile = "Type 2"
            End If

            Try
                ' *****************************
                ' Bomb
                ' *****************************
                fclsMain.cntPopUp.blnBomb = CBool(INI.INIRead(fName, "Attack", "Bomb")) '#Bomb
            Catch ex As Exception
                ' A missing or unreadable Bomb value also defaults to True.
                fclsMain.cntPopUp.blnBomb = True
            End Try

            ' True means "Low Drag" and False "High Drag", with the matching bomb panel made
            ' visible.
            If fclsMain.cntPopUp.blnBomb Then
                fclsMain.cntPopUp.pnlBomb_Up.Visible = True
                fclsMain.cntPopUp.pnlBomb_Down.Visible = False
                fclsMain.cntPopUp.strBomb = "Low Drag"
            Else
                fclsMain.cntPopUp.pnlBomb_Up.Visible = False
                fclsMain.cntPopUp.pnlBomb_Down.Visible = True
                fclsMain.cntPopUp.strBomb = "High Drag"
            End If

            Try
                ' *****************************
                ' Ref
                ' *****************************
                fclsMain.cntPopUp.blnRef = CBool(INI.INIRead(fName, "Attack", "Ref")) '#Ref
            Catch ex As Exception
                ' Ref defaults to True on an unreadable value, like Type and Bomb.
                fclsMain.cntPopUp.blnRef = True
            End Try


            ' True shows pnlProfile2_Up, False pnlProfile2_Down.
            If fclsMain.cntPopUp.blnRef Then
                ' Profile 2
                fclsMain.cntPopUp.pnlProfile2_Up.Visible = True
                fclsMain.cntPopUp.pnlProfile2_Down.Visible = False
            Else
                ' Profile 1
                fclsMain.cntPopUp.pnlProfile2_Up.Visible = False
                fclsMain.cntPopUp.pnlProfile2_Down.Visible = True

            End If
            ' Ref is called after blnRef and both Profile2 panels are set.
            fclsMain.cntPopUp.Ref()

            ' *****************************
            ' Ingress Altitude
            ' *****************************
            Text = INI.INIRead(fName, "Attack", "IngAlt") '#IngAlt
            If IsNumeric(Text) Then
                ' The stored altitude is divided by 100 for the track bar: "15000" gives 150. CInt
                ' rounds halves to the even number, so "3050" gives 30, not 31.
                fclsMain.cntPopUp.trbIngressHeight.Value = CInt(Text / 100)
            Else
                ' Non-numeric or empty text sets the track bar to 30, which is 3000 at the same
                ' scale.
                fclsMain.cntPopUp.trbIngressHeight.Value = 30
            End If
            ' ChangeIngressHeight is called in every case, also when the default was used.
            fclsMain.cntPopUp.ChangeIngressHeight()

            ' *****************************
            ' Dive Angle
            ' *****************************
            Text = INI.INIRead(fName, "Attack", "DA") '#DA
            ' Only the last two characters are kept; for example "045" gives "45". Shorter text
            ' is taken as it is, because Mid requires a start of 1 or more.
            Text = Mid(Text, Math.Max(Text.Length - 1, 1), 2)
            ' When the two remaining characters are not numeric, the dive angle track bar keeps
            ' its value; ChangeDiveAngle still runs.
            If IsNumeric(Text) Then
                fclsMain.cntPopUp.trbDiveAngle.Value = CInt(Text)
            End If
            fclsMain.cntPopUp.ChangeDiveAngle()

            ' *****************************
            ' Attack Speed
            ' *****************************
            Text = INI.INIRead(fName, "Attack", "Spd") '#Spd
            ' Attack speed is taken as the raw number, with no scaling, and ChangeSpeed runs
            ' either way.
            If IsNumeric(Text) Then
                fclsMain.cntPopUp.trbSpeed.Value = CInt(Text)
            End If
            fclsMain.cntPopUp.ChangeSpeed()

            ' *****************************
            ' Release Height
            ' *****************************
            Text = INI.INIRead(fName, "Attack", "RelHgt") '#RelHgt

            ' Release height uses the same divide-by-100 scale, but is checked against the track
            ' bar's range. If the range were 5 to 50, "1500" would set 15 and "9000" would fall
            ' back to the minimum, 5. Non-numeric text changes nothing.
            If IsNumeric(Text) Then
                If Text / 100 >= fclsMain.cntPopUp.trbReleaseHeight.Minimum And _
                        Text / 100 <= fclsMain.cntPopUp.trbReleaseHeight.Maximum Then
                    fclsMain.cntPopUp.trbReleaseHeight.Value = CInt(Text / 100)
                Else
                    fclsMain.cntPopUp.trbReleaseHeight.Value = fclsMain.cntPopUp.trbReleaseHeight.Minimum
                End If

            End If
            fclsMain.cntPopUp.ChangeReleaseHeight()

            ' *****************************
            ' Tracking Time
            ' *****************************
            Text = INI.INIRead(fName, "Attack", "TrackTime") '#TrackTime
            ' Tracking time is taken unscaled; ChangeTrackingTime runs even if the value was
            ' skipped.
            If IsNumeric(Text) Then
                fclsMain.cntPopUp.trbTrackingTime.Value = CInt(Text)
            End If
            fclsMain.cntPopUp.ChangeTrackingTime()

            ' *****************************
            ' G-Level
            ' *****************************
            Text = INI.INIRead(fName, "Attack", "G") '#G
            ' Only the last character is used, multiplied by 10. So a stored 6 gives 60 and a
            ' stored 12 gives 20. Empty text stays empty, since Mid rejects a start of 0.
            Text = Mid(Text, Math.Max(Text.Length, 1), 1)
            If IsNumeric(Text) Then
                fclsMain.cntPopUp.trbG.Value = CInt(Text * 10)
            End If
            ' ChangeG runs whether or not a new G value was set.
            fclsMain.cntPopUp.ChangeG()

            ' *****************************
            ' Turn
            ' *****************************
            Text = INI.INIRead(fName, "Attack", "Turn") '#Turn
            ' LastIndexOf returns -1 when there is no slash, and Mid rejects a negative count, so
            ' a Turn value without a slash gives empty text. Only the trimmed part before the
            ' slash is compared.
            intText = Text.LastIndexOf("/")
            strPush = Trim(Mid(Text, 1, Math.Max(intText, 0)))
            ' Only exactly "Right" sets 1; "Left", empty text or anything else sets 0.
            If strPush = "Right" Then
                fclsMain.cntPopUp.trbTurn.Value = 1
            Else
                fclsMain.cntPopUp.trbTurn.Value = 0
            End If
            fclsMain.cntPopUp.ChangeTurn()

            ' *****************************
            ' HDG
            ' *****************************
            Text = INI.INIRead(fName, "Attack", "Hdg") '#Hdg
            ' Heading is applied unscaled when numeric, followed by ChangeHeading in every case.
            If IsNumeric(Text) Then
                fclsMain.cntPopUp.trbHeading.Value = CInt(Text)
            End If
            fclsMain.cntPopUp.ChangeHeading()

            ' *****************************
            ' Variable Sep Start
            ' *****************************
            Text = INI.INIRead(fName, "Attack", "VrpToPup") '#VrpToPup
            ' The value for trbVrpToPup is applied unscaled as well, then ChangeVrpToPup runs.
            If IsNumeric(Text) Then
                fclsMain.cntPopUp.trbVrpToPup.Value = CInt(Text)
            End If
            fclsMain.cntPopUp.ChangeVrpToPup()


            ' *****************************
            ' Steerpoint Waypoint
            ' *****************************
            Text = INI.INIRead(fName, "Attack", "Stpt") '#Stpt
            If IsNumeric(Text) Then
                ' Only steerpoints greater than 0 and less than 25 are used, so whole numbers 1 to
                ' 24. The same number goes to the PopUp, HADB and TOSS waypoint selectors, so all
                ' three point at one steerpoint; other values leave all three unchanged.
                If Text > 0 And Text < 25 Then
                    fclsMain.cntPopUp.numWaypoint.Value = CDec(Text)
                    fclsMain.cntHADB.numWaypoint.Value = CDec(Text)
                    fclsMain.cntTOSS.numWaypoint.Value = CDec(Text)
                End If

            End If

            ' *****************************
            ' Zoom Level
            ' *****************************
            Text = INI.INIRead(fName, "Attack", "Zoom") '#Zoom
            ' This Zoom belongs to the attack section and is separate from the map zoom read
            ' later. Values from 0 to 100 set the track bar and call ZoomLevel; anything else does
            ' neither.
            If IsNumeric(Text) Then
                If Text >= 0 And Text <= 100 Then
                    fclsMain.cntPopUp.trbZoom.Value = CInt(Text)
                    fclsMain.cntPopUp.ZoomLevel()
                End If
            End If

        End If

        ' -------------------------------
        ' Tankers
        ' -------------------------------
        txtTanker1.Text = INI.INIRead(fName, "Support", "Tanker1") '#Tanker1
        ' Tanker, AWACS, JSTAR and FAC all follow one pattern: name, TACAN, UHF, location and
        ' notes copied as text into textboxes.
        txtTanker1_TCN.Text = INI.INIRead(fName, "Support", "Tanker1_TCN") '#Tanker1_TCN
        txtTanker1_UHF.Text = INI.INIRead(fName, "Support", "Tanker1_UHF") '#Tanker1_UHF
        txtTanker1_Loc.Text = INI.INIRead(fName, "Support", "Tanker1_Loc") '#Tanker1_Loc
        txtTanker1_Notes.Text = INI.INIRead(fName, "Support", "Tanker1_Notes") '#Tanker1_Notes
        txtTanker2.Text = INI.INIRead(fName, "Support", "Tanker2") '#Tanker2
        txtTanker2_TCN.Text = INI.INIRead(fName, "Support", "Tanker2_TCN") '#Tanker2_TCN
        txtTanker2_UHF.Text = INI.INIRead(fName, "Support", "Tanker2_UHF") '#Tanker2_UHF
        txtTanker2_Loc.Text = INI.INIRead(fName, "Support", "Tanker2_Loc") '#Tanker2_Loc
        txtTanker2_Notes.Text = INI.INIRead(fName, "Support", "Tanker2_Notes") '#Tanker2_Notes

        ' -------------------------------
        ' AWACS
        ' -------------------------------
        txtAWACS.Text = INI.INIRead(fName, "Support", "AWACS") '#AWACS
        ' AWACS uses the same five keys with the AWACS_ prefix.
        txtAWACS_TCN.Text = INI.INIRead(fName, "Support", "AWACS_TCN") '#AWACS_TCN
        txtAWACS_UHF.Text = INI.INIRead(fName, "Support", "AWACS_UHF") '#AWACS_UHF
        txtAWACS_Loc.Text = INI.INIRead(fName, "Support", "AWACS_Loc") '#AWACS_Loc
        txtAWACS_Notes.Text = INI.INIRead(fName, "Support", "AWACS_Notes") '#AWACS_Notes

        ' -------------------------------
        ' JSTAR
        ' -------------------------------
        txtJSTAR.Text = INI.INIRead(fName, "Support", "JSTAR") '#JSTAR
        ' JSTAR values, same five fields.
        txtJSTAR_TCN.Text = INI.INIRead(fName, "Support", "JSTAR_TCN") '#JSTAR_TCN
        txtJSTAR_UHF.Text = INI.INIRead(fName, "Support", "JSTAR_UHF") '#JSTAR_UHF
        txtJSTAR_Loc.Text = INI.INIRead(fName, "Support", "JSTAR_Loc") '#JSTAR_Loc
        txtJSTAR_Notes.Text = INI.INIRead(fName, "Support", "JSTAR_Notes") '#JSTAR_Notes


        ' -------------------------------
        ' FAC
        ' -------------------------------
        txtFAC.Text = INI.INIRead(fName, "Support", "FAC") '#FAC
        ' FAC values, same five fields.
        txtFAC_TCN.Text = INI.INIRead(fName, "Support", "FAC_TCN") '#FAC_TCN
        txtFAC_UHF.Text = INI.INIRead(fName, "Support", "FAC_UHF") '#FAC_UHF
        txtFAC_Loc.Text = INI.INIRead(fName, "Support", "FAC_Loc") '#FAC_Loc
        txtFAC_Notes.Text = INI.INIRead(fName, "Support", "FAC_Notes") '#FAC_Notes

        ' -------------------------------
        ' Class
        ' -------------------------------
        txtClass1.Text = INI.INIRead(fName, "Class", "Class1") '#Class1

        ' Class values come in sets of four, all from the Class section and copied as text.
        txtClass2.Text = INI.INIRead(fName, "Class", "Class2") '#Class2

        txtClass3.Text = INI.INIRead(fName, "Class", "Class3") '#Class3

        txtClass4.Text = INI.INIRead(fName, "Class", "Class4") '#Class4


        ' The Mtr, Fr, Mar, Dr and Dor sets follow the same four-field layout.
        txtMtr1.Text = INI.INIRead(fName, "Class", "Mtr1")
        txtMtr2.Text = INI.INIRead(fName, "Class", "Mtr2")
        txtMtr3.Text = INI.INIRead(fName, "Class", "Mtr3")
        txtMtr4.Text = INI.INIRead(fName, "Class", "Mtr4")

        txtFr1.Text = INI.INIRead(fName, "Class", "Fr1") '#Fr1

        txtFr2.Text = INI.INIRead(fName, "Class", "Fr2") '#Fr2

        txtFr3.Text = INI.INIRead(fName, "Class", "Fr3") '#Fr3

        txtFr4.Text = INI.INIRead(fName, "Class", "Fr4") '#Fr4

        txtMar1.Text = INI.INIRead(fName, "Class", "Mar1") '#Mar1

        txtMar2.Text = INI.INIRead(fName, "Class", "Mar2") '#Mar2

        txtMar3.Text = INI.INIRead(fName, "Class", "Mar3") '#Mar3

        txtMar4.Text = INI.INIRead(fName, "Class", "Mar4") '#Mar4

        txtDr1.Text = INI.INIRead(fName, "Class", "Dr1") '#Dr1

        txtDr2.Text = INI.INIRead(fName, "Class", "Dr2") '#Dr2

        txtDr3.Text = INI.INIRead(fName, "Class", "Dr3") '#Dr3

        txtDr4.Text = INI.INIRead(fName, "Class", "Dr4") '#Dr4

        txtDor1.Text = INI.INIRead(fName, "Class", "Dor1") '#Dor1

        txtDor2.Text = INI.INIRead(fName, "Class", "Dor2") '#Dor2

        txtDor3.Text = INI.INIRead(fName, "Class", "Dor3") '#Dor3

        txtDor4.Text = INI.INIRead(fName, "Class", "Dor4") '#Dor4


        ' -------------------------------
        ' RoE 1
        ' -------------------------------
        txtRoe1.Text = INI.INIRead(fName, "Roe", "Roe1") '#RoE1
        ' Five rules-of-engagement lines, copied as text.
        txtRoe2.Text = INI.INIRead(fName, "Roe", "Roe2") '#RoE2
        txtRoe3.Text = INI.INIRead(fName, "Roe", "Roe3") '#RoE3
        txtRoe4.Text = INI.INIRead(fName, "Roe", "Roe4") '#RoE4
        txtRoe5.Text = INI.INIRead(fName, "Roe", "Roe5") '#RoE5

        ' -------------------------------
        ' Extra Notes
        ' -------------------------------
        txtExtra1.Text = INI.INIRead(fName, "Extra", "Extra1") '#Extra1
        ' Five free-text extra notes.
        txtExtra2.Text = INI.INIRead(fName, "Extra", "Extra2") '#Extra2
        txtExtra3.Text = INI.INIRead(fName, "Extra", "Extra3") '#Extra3
        txtExtra4.Text = INI.INIRead(fName, "Extra", "Extra4") '#Extra4
        txtExtra5.Text = INI.INIRead(fName, "Extra", "Extra5") '#Extra5

        ' -------------------------------
        ' Map
        ' -------------------------------
        Dim LocX As String = INI.INIRead(fName, "Map", "LocX") '#LocX
        ' Map position and zoom are read as text and applied only when numeric; otherwise
        ' fclsMain's current MapPoint coordinate or MapZoom stays.
        Dim LocY As String = INI.INIRead(fName, "Map", "LocY") '#LocY
        Dim Zoom As String = INI.INIRead(fName, "Map", "Zoom") '#Zoom
        Dim White As String = INI.INIRead(fName, "Map", "White") '#White
        ' Only "True" or "1" tick the white map option; unlike the Swing key, "true" in lower case
        ' unticks it.
        If White = "True" Or White = "1" Then
            fclsMain.chbWhiteMap.CheckState = CheckState.Checked
        Else
            fclsMain.chbWhiteMap.CheckState = CheckState.Unchecked
        End If

        ' X and Y are set separately, so a card with only LocX changes only the horizontal
        ' position.
        If IsNumeric(LocX) Then fclsMain.MapPoint.X = CInt(LocX)
        If IsNumeric(LocY) Then fclsMain.MapPoint.Y = CInt(LocY)
        ' CDbl keeps decimals, so a map zoom of "1.5" stays 1.5 while LocX and LocY are rounded by
        ' CInt.
        If IsNumeric(Zoom) Then fclsMain.MapZoom = CDbl(Zoom)


        ' *******************************************************************************
        ' * Finish the PopUp Profile
        ' *******************************************************************************

        If fclsMain.cntDTC.strProfile = "PopUp" Then

            ' *****************************
            ' Main
            fclsMain.cntPopUp.ProgramFlow(False)
            ' *****************************

        End If

        ' *******************************************************************************
        ' Loadout
        ' *******************************************************************************
        ' Weaponnames from Loadoutname from DTC
        If fclsMain.blnMissionLoaded = False Then

            ' The loadout dialog opens only while no mission is loaded. It gets the flight's
            ' loadout and rack data when a flight is selected and has a loadout, and the weapon,
            ' class and vehicle tables in every case.
            Dim Loadout As New fclsLoadout
            Loadout.Version = blnVersion
            ' Each check guards the next access: a negative SelFlightNr, a missing FlightTable or
            ' a flight without loadout skips the flight-specific setup, and the dialog opens
            ' without Loadout, NrOfAc and rack data.
            If (fclsMain.SelFlightNr >= 0) Then
                If (Not (fclsMain.FlightTable Is Nothing)) Then
                    If (Not (fclsMain.FlightTable(fclsMain.SelFlightNr).loadout Is Nothing)) Then
                        Loadout.Loadout = fclsMain.FlightTable(fclsMain.SelFlightNr).loadout
                        Loadout.NrOfAc = fclsMain.GetNrOfAc(fclsMain.SelFlightNr)
                        ' ReadAcRackGroup runs for fclsMain.SelVeh before AcRackGroup is copied,
                        ' so the dialog receives that vehicle's rack group.
                        fclsMain.ReadAcRackGroup(fclsMain.SelVeh)
                        Loadout.AcRackGroup = fclsMain.AcRackGroup
                        Loadout.BmsRackDataTable = fclsMain.BmsRackDataTable
                    End If
                End If
            End If
            ' These tables are handed over in both cases, with the selected vehicle number as
            ' AcNr.
            Loadout.classTableEntries = fclsMain.classTableEntries
            Loadout.WeaponDataEntries = fclsMain.WeaponDataEntries
            Loadout.WeaponListDataTable = fclsMain.WeaponListDataTable
            Loadout.SimWeaponDataEntries = fclsMain.SimWeaponDataEntries
            Loadout.VehicleDataEntries = fclsMain.VehicleDataEntries
            Loadout.AcNr = fclsMain.SelVeh
            ' ShowDialog is modal, so the rest of the load, including the weapon profile settings
            ' below, waits until the dialog closes.
            Loadout.ShowDialog()

        End If

        ' The profile 1 fields may hold values from an earlier card when this card left them
        ' empty. Sub-mode and SGL/PAIR are set through Text, the fuze through SelectedItem.
        fclsMain.cntDTC.cboP1_SubMode.Text = strSubMode1
        fclsMain.cntDTC.cboP1_Fuze.SelectedItem = strFuse1

        fclsMain.cntDTC.cboP1_SGL_PAIR.Text = strSglPair1

        ' *******************************************************************************
        ' * Set Profile 1
        ' *******************************************************************************
        If IsNumeric(strArmDelay1) Then
            ' Arm delay is stored times 100 in CampAGB while the textbox keeps the original text:
            ' "1.5" becomes 150. Non-numeric values leave both unchanged.
            fclsMain.CampAGB.Profile1.C1_AD1 = CSng(strArmDelay1 * 100)
            fclsMain.cntDTC.mxtP1_C1_AD1.Text = strArmDelay1
        End If

        If IsNumeric(strBurstAlt1) Then
            ' Burst altitude is stored as an integer and shown as read.
            fclsMain.CampAGB.Profile1.C2_BA = CInt(strBurstAlt1)
            fclsMain.cntDTC.mxtP1_C2_BA.Text = strBurstAlt1
        End If

        If IsNumeric(strRelAngle1) Then
            ' Release angle, same rule: numeric text only, converted with CInt.
            fclsMain.CampAGB.Profile1.Release_Angle = CInt(strRelAngle1)
            fclsMain.cntDTC.mxtP1_Angle.Text = strRelAngle1
        End If

        If IsNumeric(strRipple1) Then
            ' The ripple value is stored as Release_Pulse.
            fclsMain.CampAGB.Profile1.Release_Pulse = CInt(strRipple1)
            fclsMain.cntDTC.mxtP1_Pulse.Text = strRipple1
        End If

        If IsNumeric(strSpacing1) Then
            ' Spacing is stored as Release_Spacing.
            fclsMain.CampAGB.Profile1.Release_Spacing = CInt(strSpacing1)
            fclsMain.cntDTC.mxtP1_Spacing.Text = strSpacing1
        End If

        ' *******************************************************************************
        ' * Set Profile 2
        ' *******************************************************************************

        fclsMain.cntDTC.cboP2_SubMode.Text = strSubMode2
        ' Profile 2 mirrors profile 1, writing into CampAGB.Profile2 and the P2 controls.
        fclsMain.cntDTC.cboP2_Fuze.SelectedItem = strFuse2

        fclsMain.cntDTC.cboP2_SGL_PAIR.Text = strSglPair2

        If IsNumeric(strArmDelay2) Then
            ' Same scale as profile 1: "0.75" gives 75. Here the textbox is mxtP2_C1_AD2.
            fclsMain.CampAGB.Profile2.C1_AD1 = CSng(strArmDelay2 * 100)
            fclsMain.cntDTC.mxtP2_C1_AD2.Text = strArmDelay2
        End If

        If IsNumeric(strBurstAlt2) Then
            fclsMain.CampAGB.Profile2.C2_BA = CInt(strBurstAlt2)
            fclsMain.cntDTC.mxtP2_C2_BA.Text = strBurstAlt2
        End If

        If IsNumeric(strRelAngle2) Then
            fclsMain.CampAGB.Profile2.Release_Angle = CInt(strRelAngle2)
            fclsMain.cntDTC.mxtP2_Angle.Text = strRelAngle2
        End If

        If IsNumeric(strRipple2) Then
            fclsMain.CampAGB.Profile2.Release_Pulse = CInt(strRipple2)
            fclsMain.cntDTC.mxtP2_Pulse.Text = strRipple2
        End If

        If IsNumeric(strSpacing2) Then
            fclsMain.CampAGB.Profile2.Release_Spacing = CInt(strSpacing2)
            fclsMain.cntDTC.mxtP2_Spacing.Text = strSpacing2
        End If


        ' *******************************************************************************
        ' Platzhalter
        ' *******************************************************************************
        fclsMain.strLastDataCardFile = fName

        ' Reached only when nothing above throws out of the method; strLastDataCardFile is
        ' assigned just before, so it names this card only after a complete load.
        fclsMain.Cursor = Cursors.Arrow
    End Sub

#End Region

End Class
