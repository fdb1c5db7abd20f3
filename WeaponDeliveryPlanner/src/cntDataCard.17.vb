Partial Public Class cntDataCard
    Inherits UserControl
#Region " Mission File "

    ''' <summary>
    ''' Writes the whole data card to fName with one INIWrite call per key, grouped into sections
    ''' such as [Mission], [Flight], [Package], [Flightplan], [Loadout], [Attack], [RouteStpt] and
    ''' [Briefing]. Values are taken straight from control Text or from fclsMain and cntPopUp state.
    ''' Only Spd, G and the RouteStpt entries are reshaped here. The section and key names are the
    ''' saved format, so renaming one changes what a card contains.
    ''' </summary>
    Private Sub SaveDataCard(ByVal fName As String)

        Dim objIni As New clsIni
        Dim intFlight As Int32
        ' The wait cursor is set on the main form, not on this control, and stays until the last
        ' write has returned.
        fclsMain.Cursor = Cursors.WaitCursor

        ' The checks run in order 1 to 5 with no Else. If more than one button reports Checked,
        ' the highest number wins. If none does, intFlight stays 0.
        If rbnCallsign1.Checked Then
            ' The number set here pairs with the CallSign1 key written from rbnCallsign1.Text, so
            ' a saved SelFlight of n points at the caption saved under CallSign n.
            intFlight = 1
        End If
        ' Each test reads Checked at the moment of saving and nothing caches an earlier selection,
        ' so the saved number reflects the buttons as they are when this method runs.
        If rbnCallsign2.Checked Then
            intFlight = 2
        End If
        If rbnCallsign3.Checked Then
            intFlight = 3
        End If
        If rbnCallsign4.Checked Then
            intFlight = 4
        End If
        If rbnCallsign5.Checked Then
            intFlight = 5
        End If

        'Mission
        'Theater, Campaign, MissionName, 
        objIni.INIWrite(fName, "Mission", "Theater", fclsMain.intTheaterID)
        ' blnCampaign is passed as it stands, with no conversion to text in this method, and is
        ' read unqualified here, unlike Theater, which comes through fclsMain.
        objIni.INIWrite(fName, "Mission", "Campaign", blnCampaign)
        ' This Name key holds lblMission, while the Briefing section further down saves
        ' lblBrfMission under MissionName; the two labels are separate, and each is saved under
        ' its own key.
        objIni.INIWrite(fName, "Mission", "Name", lblMission.Text)
        ' PackageNr is filled from fclsMain.SelPackageName.
        objIni.INIWrite(fName, "Mission", "PackageNr", fclsMain.SelPackageName)

        'Weather
        objIni.INIWrite(fName, "Weather", "Line1", lblAtis1.Text)
        ' The two weather lines are saved exactly as the labels show them, so any formatting the
        ' labels carry is stored with the value.
        objIni.INIWrite(fName, "Weather", "Line2", lblAtis2.Text)

        'Airports
        objIni.INIWrite(fName, "Airport", "Dep", lblDepName.Text)
        ' Departure, arrival and alternate each save a name and a runway from labels, giving six
        ' keys in the Airport section with no check that a runway belongs to its airport.
        objIni.INIWrite(fName, "Airport", "DepRwy", lblDepRWY.Text)
        objIni.INIWrite(fName, "Airport", "Arr", lblArrName.Text)
        objIni.INIWrite(fName, "Airport", "ArrRwy", lblArrRWY.Text)
        objIni.INIWrite(fName, "Airport", "Altn", lblAltnName.Text)
        objIni.INIWrite(fName, "Airport", "AltnRwy", lblAltnRWY.Text)

        'Flight
        objIni.INIWrite(fName, "Flight", "Pilot1", lblLead.Text)
        ' Key numbers follow flight position, not control names: Pilot2 comes from lblWing1,
        ' Pilot3 from lblElement and Pilot4 from lblWing4. The _IDM, _TCN, _TO, _LND, _Lsr and
        ' _Mode23 keys use the same four positions.
        objIni.INIWrite(fName, "Flight", "Pilot2", lblWing1.Text)
        objIni.INIWrite(fName, "Flight", "Pilot3", lblElement.Text)
        objIni.INIWrite(fName, "Flight", "Pilot4", lblWing4.Text)

        ' The IDM, TCN, TO, LND, Lsr and Mode23 groups each write four keys in the same Lead,
        ' Wing1, Element, Wing4 order, all taken from editable text boxes rather than labels.
        objIni.INIWrite(fName, "Flight", "Lead_IDM", txtLead_IDM.Text)
        objIni.INIWrite(fName, "Flight", "Wing1_IDM", txtWing1_IDM.Text)
        objIni.INIWrite(fName, "Flight", "Element_IDM", txtElement_IDM.Text)
        objIni.INIWrite(fName, "Flight", "Wing4_IDM", txtWing4_IDM.Text)

        objIni.INIWrite(fName, "Flight", "Lead_TCN", txtLead_TCN.Text)
        objIni.INIWrite(fName, "Flight", "Wing1_TCN", txtWing1_TCN.Text)
        objIni.INIWrite(fName, "Flight", "Element_TCN", txtElement_TCN.Text)
        objIni.INIWrite(fName, "Flight", "Wing4_TCN", txtWing4_TCN.Text)

        objIni.INIWrite(fName, "Flight", "Lead_TO", txtLead_TO.Text)
        objIni.INIWrite(fName, "Flight", "Wing1_TO", txtWing1_TO.Text)
        objIni.INIWrite(fName, "Flight", "Element_TO", txtElement_TO.Text)
        objIni.INIWrite(fName, "Flight", "Wing4_TO", txtWing4_TO.Text)

        ' The key is spelled LND in capitals while the controls end in _Lnd; only the key spelling
        ' is part of the saved format, so a change to the control names does not change the file.
        objIni.INIWrite(fName, "Flight", "Lead_LND", txtLead_Lnd.Text)
        objIni.INIWrite(fName, "Flight", "Wing1_LND", txtWing1_Lnd.Text)
        objIni.INIWrite(fName, "Flight", "Element_LND", txtElement_Lnd.Text)
        objIni.INIWrite(fName, "Flight", "Wing4_LND", txtWing4_Lnd.Text)

        objIni.INIWrite(fName, "Flight", "Lead_Lsr", txtLead_Lsr.Text)
        objIni.INIWrite(fName, "Flight", "Wing1_Lsr", txtWing1_Lsr.Text)
        ' Visual Basic names are not case sensitive, so txtElement_lsr is the same identifier
        ' whichever case is used; the key Element_Lsr is what fixes the spelling in the file.
        objIni.INIWrite(fName, "Flight", "Element_Lsr", txtElement_lsr.Text)
        objIni.INIWrite(fName, "Flight", "Wing4_Lsr", txtWing4_Lsr.Text)

        ' Mode23 is the last per-pilot group; the loop-free layout means a fifth pilot would need
        ' a new key in every one of these six groups.
        objIni.INIWrite(fName, "Flight", "Lead_Mode23", txtLead_Mode23.Text)
        objIni.INIWrite(fName, "Flight", "Wing1_Mode23", txtWing1_Mode23.Text)
        objIni.INIWrite(fName, "Flight", "Element_Mode23", txtElement_Mode23.Text)
        objIni.INIWrite(fName, "Flight", "Wing4_Mode23", txtWing4_Mode23.Text)

        'Package
        objIni.INIWrite(fName, "Package", "CallSign1", rbnCallsign1.Text)
        ' CallSign keys store the captions of the five radio buttons, not whether they are
        ' checked; the checked one is stored separately as SelFlight just below the captions.
        objIni.INIWrite(fName, "Package", "CallSign2", rbnCallsign2.Text)
        objIni.INIWrite(fName, "Package", "CallSign3", rbnCallsign3.Text)
        objIni.INIWrite(fName, "Package", "CallSign4", rbnCallsign4.Text)
        objIni.INIWrite(fName, "Package", "CallSign5", rbnCallsign5.Text)

        ' SelFlight is 1-based to match CallSign1..CallSign5 above; 0 means no callsign button was
        ' checked.
        objIni.INIWrite(fName, "Package", "SelFlight", intFlight)

        'aircraft
        objIni.INIWrite(fName, "Package", "AC1", lblAC1.Text)
        ' The AC, UHF, VHF, IDM, TCN and Task groups each use the same 1 to 5 numbering as
        ' CallSign1 to CallSign5, so entries with equal numbers form one package column.
        objIni.INIWrite(fName, "Package", "AC2", lblAC2.Text)
        objIni.INIWrite(fName, "Package", "AC3", lblAC3.Text)
        objIni.INIWrite(fName, "Package", "AC4", lblAC4.Text)
        objIni.INIWrite(fName, "Package", "AC5", lblAC5.Text)

        'UHF
        objIni.INIWrite(fName, "Package", "UHF1", txtC1_UHF.Text)
        ' UHF values come straight from text boxes, so a blank or malformed frequency is saved
        ' unchanged, with no check at this point.
        objIni.INIWrite(fName, "Package", "UHF2", txtC2_UHF.Text)
        objIni.INIWrite(fName, "Package", "UHF3", txtC3_UHF.Text)
        objIni.INIWrite(fName, "Package", "UHF4", txtC4_UHF.Text)
        objIni.INIWrite(fName, "Package", "UHF5", txtC5_UHF.Text)

        'VHF
        objIni.INIWrite(fName, "Package", "VHF1", txtC1_VHF.Text)
        objIni.INIWrite(fName, "Package", "VHF2", txtC2_VHF.Text)
        objIni.INIWrite(fName, "Package", "VHF3", txtC3_VHF.Text)
        objIni.INIWrite(fName, "Package", "VHF4", txtC4_VHF.Text)
        objIni.INIWrite(fName, "Package", "VHF5", txtC5_VHF.Text)

        'IDM
        objIni.INIWrite(fName, "Package", "IDM1", txtIDM_1.Text)
        ' These package-level IDM keys sit in the Package section and so do not clash with
        ' Lead_IDM and the other per-pilot IDM keys in the Flight section.
        objIni.INIWrite(fName, "Package", "IDM2", txtIDM_2.Text)
        objIni.INIWrite(fName, "Package", "IDM3", txtIDM_3.Text)
        objIni.INIWrite(fName, "Package", "IDM4", txtIDM_4.Text)
        objIni.INIWrite(fName, "Package", "IDM5", txtIDM_5.Text)

        'TCN 
        objIni.INIWrite(fName, "Package", "TCN1", txtTCN_1.Text)
        objIni.INIWrite(fName, "Package", "TCN2", txtTCN_2.Text)
        objIni.INIWrite(fName, "Package", "TCN3", txtTCN_3.Text)
        objIni.INIWrite(fName, "Package", "TCN4", txtTCN_4.Text)
        objIni.INIWrite(fName, "Package", "TCN5", txtTCN_5.Text)


        'Tasking
        objIni.INIWrite(fName, "Package", "Task1", lblP_Task1.Text)
        ' Task values come from labels, which the user cannot type into, so they save whatever
        ' text the code last placed in them.
        objIni.INIWrite(fName, "Package", "Task2", lblP_Task2.Text)
        objIni.INIWrite(fName, "Package", "Task3", lblP_Task3.Text)
        objIni.INIWrite(fName, "Package", "Task4", lblP_Task4.Text)
        objIni.INIWrite(fName, "Package", "Task5", lblP_Task5.Text)

        ' Packages is read at zero-based indexes 0..4 while the keys run 1..5. Packages needs at
        ' least five entries, or this line throws and nothing after it is written.
        objIni.INIWrite(fName, "Package", "ToTime1", Packages(0).TakeOffTime)
        objIni.INIWrite(fName, "Package", "ToTime2", Packages(1).TakeOffTime)
        objIni.INIWrite(fName, "Package", "ToTime3", Packages(2).TakeOffTime)
        objIni.INIWrite(fName, "Package", "ToTime4", Packages(3).TakeOffTime)
        objIni.INIWrite(fName, "Package", "ToTime5", Packages(4).TakeOffTime)

        ' The time and altitude values are written grouped by field rather than by package, so one
        ' package's four values are spread over the ToTime, PushTime, PushAlt and TOT runs with
        ' the same number.
        objIni.INIWrite(fName, "Package", "PushTime1", Packages(0).PushTime)
        objIni.INIWrite(fName, "Package", "PushTime2", Packages(1).PushTime)
        objIni.INIWrite(fName, "Package", "PushTime3", Packages(2).PushTime)
        objIni.INIWrite(fName, "Package", "PushTime4", Packages(3).PushTime)
        objIni.INIWrite(fName, "Package", "PushTime5", Packages(4).PushTime)

        ' PushAlt is taken from the Packages entry, not from any control on the card, so it saves
        ' the stored value even when a displayed copy differs.
        objIni.INIWrite(fName, "Package", "PushAlt1", Packages(0).PushAlt)
        objIni.INIWrite(fName, "Package", "PushAlt2", Packages(1).PushAlt)
        objIni.INIWrite(fName, "Package", "PushAlt3", Packages(2).PushAlt)
        objIni.INIWrite(fName, "Package", "PushAlt4", Packages(3).PushAlt)
        objIni.INIWrite(fName, "Package", "PushAlt5", Packages(4).PushAlt)

        ' This TOT key belongs to the Package section and is distinct from the TOT key in the
        ' Briefing section, which comes from lblBrfTot.
        objIni.INIWrite(fName, "Package", "TOT1", Packages(0).TargetTime)
        objIni.INIWrite(fName, "Package", "TOT2", Packages(1).TargetTime)
        objIni.INIWrite(fName, "Package", "TOT3", Packages(2).TargetTime)
        objIni.INIWrite(fName, "Package", "TOT4", Packages(3).TargetTime)
        objIni.INIWrite(fName, "Package", "TOT5", Packages(4).TargetTime)

        'Flightplan
        objIni.INIWrite(fName, "Flightplan", "Swing", blnSwingFlpn)

        'TOS
        objIni.INIWrite(fName, "Flightplan", "Action1", lblAction1.Text)
        ' The flight plan has 24 rows. Action, TOS, HDG, Dist, ALT, Kias, Fuel and Formation with
        ' the same number belong to the same row.
        objIni.INIWrite(fName, "Flightplan", "Action2", lblAction2.Text)
        objIni.INIWrite(fName, "Flightplan", "Action3", lblAction3.Text)
        objIni.INIWrite(fName, "Flightplan", "Action4", lblAction4.Text)
        objIni.INIWrite(fName, "Flightplan", "Action5", lblAction5.Text)
        objIni.INIWrite(fName, "Flightplan", "Action6", lblAction6.Text)
        objIni.INIWrite(fName, "Flightplan", "Action7", lblAction7.Text)
        objIni.INIWrite(fName, "Flightplan", "Action8", lblAction8.Text)
        objIni.INIWrite(fName, "Flightplan", "Action9", lblAction9.Text)
        objIni.INIWrite(fName, "Flightplan", "Action10", lblAction10.Text)
        objIni.INIWrite(fName, "Flightplan", "Action11", lblAction11.Text)
        objIni.INIWrite(fName, "Flightplan", "Action12", lblAction12.Text)
        objIni.INIWrite(fName, "Flightplan", "Action13", lblAction13.Text)
        objIni.INIWrite(fName, "Flightplan", "Action14", lblAction14.Text)
        objIni.INIWrite(fName, "Flightplan", "Action15", lblAction15.Text)
        objIni.INIWrite(fName, "Flightplan", "Action16", lblAction16.Text)
        objIni.INIWrite(fName, "Flightplan", "Action17", lblAction17.Text)
        objIni.INIWrite(fName, "Flightplan", "Action18", lblAction18.Text)
        objIni.INIWrite(fName, "Flightplan", "Action19", lblAction19.Text)
        objIni.INIWrite(fName, "Flightplan", "Action20", lblAction20.Text)
        objIni.INIWrite(fName, "Flightplan", "Action21", lblAction21.Text)
        objIni.INIWrite(fName, "Flightplan", "Action22", lblAction22.Text)
        objIni.INIWrite(fName, "Flightplan", "Action23", lblAction23.Text)
        objIni.INIWrite(fName, "Flightplan", "Action24", lblAction24.Text)

        ' Time-on-station values come from the lblTOS labels, so they save what the code last
        ' computed and displayed rather than anything the user typed.
        objIni.INIWrite(fName, "Flightplan", "TOS1", lblTOS1.Text)
        objIni.INIWrite(fName, "Flightplan", "TOS2", lblTOS2.Text)
        objIni.INIWrite(fName, "Flightplan", "TOS3", lblTOS3.Text)
        objIni.INIWrite(fName, "Flightplan", "TOS4", lblTOS4.Text)
        objIni.INIWrite(fName, "Flightplan", "TOS5", lblTOS5.Text)
        objIni.INIWrite(fName, "Flightplan", "TOS6", lblTOS6.Text)
        objIni.INIWrite(fName, "Flightplan", "TOS7", lblTOS7.Text)
        objIni.INIWrite(fName, "Flightplan", "TOS8", lblTOS8.Text)
        objIni.INIWrite(fName, "Flightplan", "TOS9", lblTOS9.Text)
        objIni.INIWrite(fName, "Flightplan", "TOS10", lblTOS10.Text)
        objIni.INIWrite(fName, "Flightplan", "TOS11", lblTOS11.Text)
        objIni.INIWrite(fName, "Flightplan", "TOS12", lblTOS12.Text)
        objIni.INIWrite(fName, "Flightplan", "TOS13", lblTOS13.Text)
        objIni.INIWrite(fName, "Flightplan", "TOS14", lblTOS14.Text)
        objIni.INIWrite(fName, "Flightplan", "TOS15", lblTOS15.Text)
        objIni.INIWrite(fName, "Flightplan", "TOS16", lblTOS16.Text)
        objIni.INIWrite(fName, "Flightplan", "TOS17", lblTOS17.Text)
        objIni.INIWrite(fName, "Flightplan", "TOS18", lblTOS18.Text)
        objIni.INIWrite(fName, "Flightplan", "TOS19", lblTOS19.Text)
        objIni.INIWrite(fName, "Flightplan", "TOS20", lblTOS20.Text)
        objIni.INIWrite(fName, "Flightplan", "TOS21", lblTOS21.Text)
        objIni.INIWrite(fName, "Flightplan", "TOS22", lblTOS22.Text)
        objIni.INIWrite(fName, "Flightplan", "TOS23", lblTOS23.Text)
        objIni.INIWrite(fName, "Flightplan", "TOS24", lblTOS24.Text)

        'Heading
        objIni.INIWrite(fName, "Flightplan", "HDG1", lblHdg1.Text)
        ' Heading, distance and altitude for each of the 24 rows also come from labels, so, like
        ' TOS, they are stored as displayed text with any units or padding the labels carry.
        objIni.INIWrite(fName, "Flightplan", "HDG2", lblHdg2.Text)
        objIni.INIWrite(fName, "Flightplan", "HDG3", lblHdg3.Text)
        objIni.INIWrite(fName, "Flightplan", "HDG4", lblHdg4.Text)
        objIni.INIWrite(fName, "Flightplan", "HDG5", lblHdg5.Text)
        objIni.INIWrite(fName, "Flightplan", "HDG6", lblHdg6.Text)
        objIni.INIWrite(fName, "Flightplan", "HDG7", lblHdg7.Text)
        objIni.INIWrite(fName, "Flightplan", "HDG8", lblHdg8.Text)
        objIni.INIWrite(fName, "Flightplan", "HDG9", lblHdg9.Text)
        objIni.INIWrite(fName, "Flightplan", "HDG10", lblHdg10.Text)
        objIni.INIWrite(fName, "Flightplan", "HDG11", lblHdg11.Text)
        objIni.INIWrite(fName, "Flightplan", "HDG12", lblHdg12.Text)
        objIni.INIWrite(fName, "Flightplan", "HDG13", lblHdg13.Text)
        objIni.INIWrite(fName, "Flightplan", "HDG14", lblHdg14.Text)
        objIni.INIWrite(fName, "Flightplan", "HDG15", lblHdg15.Text)
        objIni.INIWrite(fName, "Flightplan", "HDG16", lblHdg16.Text)
        objIni.INIWrite(fName, "Flightplan", "HDG17", lblHdg17.Text)
        objIni.INIWrite(fName, "Flightplan", "HDG18", lblHdg18.Text)
        objIni.INIWrite(fName, "Flightplan", "HDG19", lblHdg19.Text)
        objIni.INIWrite(fName, "Flightplan", "HDG20", lblHdg20.Text)
        objIni.INIWrite(fName, "Flightplan", "HDG21", lblHdg21.Text)
        objIni.INIWrite(fName, "Flightplan", "HDG22", lblHdg22.Text)
        objIni.INIWrite(fName, "Flightplan", "HDG23", lblHdg23.Text)
        objIni.INIWrite(fName, "Flightplan", "HDG24", lblHdg24.Text)

        'Distan
        objIni.INIWrite(fName, "Flightplan", "Dist1", lblDist1.Text)
        ' Distances are written as label text, not as numbers, so no rounding or unit conversion
        ' happens between the card and the file.
        objIni.INIWrite(fName, "Flightplan", "Dist2", lblDist2.Text)
        objIni.INIWrite(fName, "Flightplan", "Dist3", lblDist3.Text)
        objIni.INIWrite(fName, "Flightplan", "Dist4", lblDist4.Text)
        objIni.INIWrite(fName, "Flightplan", "Dist5", lblDist5.Text)
        objIni.INIWrite(fName, "Flightplan", "Dist6", lblDist6.Text)
        objIni.INIWrite(fName, "Flightplan", "Dist7", lblDist7.Text)
        objIni.INIWrite(fName, "Flightplan", "Dist8", lblDist8.Text)
        objIni.INIWrite(fName, "Flightplan", "Dist9", lblDist9.Text)
        objIni.INIWrite(fName, "Flightplan", "Dist10", lblDist10.Text)
        objIni.INIWrite(fName, "Flightplan", "Dist11", lblDist11.Text)
        objIni.INIWrite(fName, "Flightplan", "Dist12", lblDist12.Text)
        objIni.INIWrite(fName, "Flightplan", "Dist13", lblDist13.Text)
        objIni.INIWrite(fName, "Flightplan", "Dist14", lblDist14.Text)
        objIni.INIWrite(fName, "Flightplan", "Dist15", lblDist15.Text)
        objIni.INIWrite(fName, "Flightplan", "Dist16", lblDist16.Text)
        objIni.INIWrite(fName, "Flightplan", "Dist17", lblDist17.Text)
        objIni.INIWrite(fName, "Flightplan", "Dist18", lblDist18.Text)
        objIni.INIWrite(fName, "Flightplan", "Dist19", lblDist19.Text)
        objIni.INIWrite(fName, "Flightplan", "Dist20", lblDist20.Text)
        objIni.INIWrite(fName, "Flightplan", "Dist21", lblDist21.Text)
        objIni.INIWrite(fName, "Flightplan", "Dist22", lblDist22.Text)
        objIni.INIWrite(fName, "Flightplan", "Dist23", lblDist23.Text)
        objIni.INIWrite(fName, "Flightplan", "Dist24", lblDist24.Text)

        'Altitude
        objIni.INIWrite(fName, "Flightplan", "ALT1", lblAlt1.Text)
        ' ALT keys are written in capitals to match the saved format, while the labels are named
        ' lblAlt; renaming the labels does not affect the file.
        objIni.INIWrite(fName, "Flightplan", "ALT2", lblAlt2.Text)
        objIni.INIWrite(fName, "Flightplan", "ALT3", lblAlt3.Text)
        objIni.INIWrite(fName, "Flightplan", "ALT4", lblAlt4.Text)
        objIni.INIWrite(fName, "Flightplan", "ALT5", lblAlt5.Text)
        objIni.INIWrite(fName, "Flightplan", "ALT6", lblAlt6.Text)
        objIni.INIWrite(fName, "Flightplan", "ALT7", lblAlt7.Text)
        objIni.INIWrite(fName, "Flightplan", "ALT8", lblAlt8.Text)
        objIni.INIWrite(fName, "Flightplan", "ALT9", lblAlt9.Text)
        objIni.INIWrite(fName, "Flightplan", "ALT10", lblAlt10.Text)
        objIni.INIWrite(fName, "Flightplan", "ALT11", lblAlt11.Text)
        objIni.INIWrite(fName, "Flightplan", "ALT12", lblAlt12.Text)
        objIni.INIWrite(fName, "Flightplan", "ALT13", lblAlt13.Text)
        objIni.INIWrite(fName, "Flightplan", "ALT14", lblAlt14.Text)
        objIni.INIWrite(fName, "Flightplan", "ALT15", lblAlt15.Text)
        objIni.INIWrite(fName, "Flightplan", "ALT16", lblAlt16.Text)
        objIni.INIWrite(fName, "Flightplan", "ALT17", lblAlt17.Text)
        objIni.INIWrite(fName, "Flightplan", "ALT18", lblAlt18.Text)
        objIni.INIWrite(fName, "Flightplan", "ALT19", lblAlt19.Text)
        objIni.INIWrite(fName, "Flightplan", "ALT20", lblAlt20.Text)
        objIni.INIWrite(fName, "Flightplan", "ALT21", lblAlt21.Text)
        objIni.INIWrite(fName, "Flightplan", "ALT22", lblAlt22.Text)
        objIni.INIWrite(fName, "Flightplan", "ALT23", lblAlt23.Text)
        objIni.INIWrite(fName, "Flightplan", "ALT24", lblAlt24.Text)

        'KIAS
        objIni.INIWrite(fName, "Flightplan", "Kias1", txtKias1.Text)
        ' Kias, Fuel and Formation switch from labels to text boxes, so these three columns save
        ' what the user typed, including empty or non-numeric entries.
        objIni.INIWrite(fName, "Flightplan", "Kias2", txtKias2.Text)
        objIni.INIWrite(fName, "Flightplan", "Kias3", txtKias3.Text)
        objIni.INIWrite(fName, "Flightplan", "Kias4", txtKias4.Text)
        objIni.INIWrite(fName, "Flightplan", "Kias5", txtKias5.Text)
        objIni.INIWrite(fName, "Flightplan", "Kias6", txtKias6.Text)
        objIni.INIWrite(fName, "Flightplan", "Kias7", txtKias7.Text)
        objIni.INIWrite(fName, "Flightplan", "Kias8", txtKias8.Text)
        objIni.INIWrite(fName, "Flightplan", "Kias9", txtKias9.Text)
        objIni.INIWrite(fName, "Flightplan", "Kias10", txtKias10.Text)
        objIni.INIWrite(fName, "Flightplan", "Kias11", txtKias11.Text)
        objIni.INIWrite(fName, "Flightplan", "Kias12", txtKias12.Text)
        objIni.INIWrite(fName, "Flightplan", "Kias13", txtKias13.Text)
        objIni.INIWrite(fName, "Flightplan", "Kias14", txtKias14.Text)
        objIni.INIWrite(fName, "Flightplan", "Kias15", txtKias15.Text)
        objIni.INIWrite(fName, "Flightplan", "Kias16", txtKias16.Text)
        objIni.INIWrite(fName, "Flightplan", "Kias17", txtKias17.Text)
        objIni.INIWrite(fName, "Flightplan", "Kias18", txtKias18.Text)
        objIni.INIWrite(fName, "Flightplan", "Kias19", txtKias19.Text)
        objIni.INIWrite(fName, "Flightplan", "Kias20", txtKias20.Text)
        objIni.INIWrite(fName, "Flightplan", "Kias21", txtKias21.Text)
        objIni.INIWrite(fName, "Flightplan", "Kias22", txtKias22.Text)
        objIni.INIWrite(fName, "Flightplan", "Kias23", txtKias23.Text)
        objIni.INIWrite(fName, "Flightplan", "Kias24", txtKias24.Text)

        'Fuel
        objIni.INIWrite(fName, "Flightplan", "Fuel1", txtFuel1.Text)
        ' Fuel values per row are saved as typed and are not compared with SetFuel, Joker or Bingo
        ' from the Loadout section.
        objIni.INIWrite(fName, "Flightplan", "Fuel2", txtFuel2.Text)
        objIni.INIWrite(fName, "Flightplan", "Fuel3", txtFuel3.Text)
        objIni.INIWrite(fName, "Flightplan", "Fuel4", txtFuel4.Text)
        objIni.INIWrite(fName, "Flightplan", "Fuel5", txtFuel5.Text)
        objIni.INIWrite(fName, "Flightplan", "Fuel6", txtFuel6.Text)
        objIni.INIWrite(fName, "Flightplan", "Fuel7", txtFuel7.Text)
        objIni.INIWrite(fName, "Flightplan", "Fuel8", txtFuel8.Text)
        objIni.INIWrite(fName, "Flightplan", "Fuel9", txtFuel9.Text)
        objIni.INIWrite(fName, "Flightplan", "Fuel10", txtFuel10.Text)
        objIni.INIWrite(fName, "Flightplan", "Fuel11", txtFuel11.Text)
        objIni.INIWrite(fName, "Flightplan", "Fuel12", txtFuel12.Text)
        objIni.INIWrite(fName, "Flightplan", "Fuel13", txtFuel13.Text)
        objIni.INIWrite(fName, "Flightplan", "Fuel14", txtFuel14.Text)
        objIni.INIWrite(fName, "Flightplan", "Fuel15", txtFuel15.Text)
        objIni.INIWrite(fName, "Flightplan", "Fuel16", txtFuel16.Text)
        objIni.INIWrite(fName, "Flightplan", "Fuel17", txtFuel17.Text)
        objIni.INIWrite(fName, "Flightplan", "Fuel18", txtFuel18.Text)
        objIni.INIWrite(fName, "Flightplan", "Fuel19", txtFuel19.Text)
        objIni.INIWrite(fName, "Flightplan", "Fuel20", txtFuel20.Text)
        objIni.INIWrite(fName, "Flightplan", "Fuel21", txtFuel21.Text)
        objIni.INIWrite(fName, "Flightplan", "Fuel22", txtFuel22.Text)
        objIni.INIWrite(fName, "Flightplan", "Fuel23", txtFuel23.Text)
        objIni.INIWrite(fName, "Flightplan", "Fuel24", txtFuel24.Text)

        'Formation
        objIni.INIWrite(fName, "Flightplan", "Formation1", txtFormation1.Text)
        ' Formation is the last of the eight per-row columns; adding a 25th row would need one new
        ' key in each of the eight runs.
        objIni.INIWrite(fName, "Flightplan", "Formation2", txtFormation2.Text)
        objIni.INIWrite(fName, "Flightplan", "Formation3", txtFormation3.Text)
        objIni.INIWrite(fName, "Flightplan", "Formation4", txtFormation4.Text)
        objIni.INIWrite(fName, "Flightplan", "Formation5", txtFormation5.Text)
        objIni.INIWrite(fName, "Flightplan", "Formation6", txtFormation6.Text)
        objIni.INIWrite(fName, "Flightplan", "Formation7", txtFormation7.Text)
        objIni.INIWrite(fName, "Flightplan", "Formation8", txtFormation8.Text)
        objIni.INIWrite(fName, "Flightplan", "Formation9", txtFormation9.Text)
        objIni.INIWrite(fName, "Flightplan", "Formation10", txtFormation10.Text)
        objIni.INIWrite(fName, "Flightplan", "Formation11", txtFormation11.Text)
        objIni.INIWrite(fName, "Flightplan", "Formation12", txtFormation12.Text)
        objIni.INIWrite(fName, "Flightplan", "Formation13", txtFormation13.Text)
        objIni.INIWrite(fName, "Flightplan", "Formation14", txtFormation14.Text)
        objIni.INIWrite(fName, "Flightplan", "Formation15", txtFormation15.Text)
        objIni.INIWrite(fName, "Flightplan", "Formation16", txtFormation16.Text)
        objIni.INIWrite(fName, "Flightplan", "Formation17", txtFormation17.Text)
        objIni.INIWrite(fName, "Flightplan", "Formation18", txtFormation18.Text)
        objIni.INIWrite(fName, "Flightplan", "Formation19", txtFormation19.Text)
        objIni.INIWrite(fName, "Flightplan", "Formation20", txtFormation20.Text)
        objIni.INIWrite(fName, "Flightplan", "Formation21", txtFormation21.Text)
        objIni.INIWrite(fName, "Flightplan", "Formation22", txtFormation22.Text)
        objIni.INIWrite(fName, "Flightplan", "Formation23", txtFormation23.Text)
        objIni.INIWrite(fName, "Flightplan", "Formation24", txtFormation24.Text)

        'Load 
        objIni.INIWrite(fName, "Loadout", "Station1", fclsMain.LoadoutTable(0).WeaponID)
        ' Station keys run 1 to 16 while LoadoutTable is read at 0 to 15, so LoadoutTable needs at
        ' least 16 entries or the call throws partway through the Loadout section.
        objIni.INIWrite(fName, "Loadout", "Station2", fclsMain.LoadoutTable(1).WeaponID)
        objIni.INIWrite(fName, "Loadout", "Station3", fclsMain.LoadoutTable(2).WeaponID)
        objIni.INIWrite(fName, "Loadout", "Station4", fclsMain.LoadoutTable(3).WeaponID)
        objIni.INIWrite(fName, "Loadout", "Station5", fclsMain.LoadoutTable(4).WeaponID)
        objIni.INIWrite(fName, "Loadout", "Station6", fclsMain.LoadoutTable(5).WeaponID)
        objIni.INIWrite(fName, "Loadout", "Station7", fclsMain.LoadoutTable(6).WeaponID)
        objIni.INIWrite(fName, "Loadout", "Station8", fclsMain.LoadoutTable(7).WeaponID)
        objIni.INIWrite(fName, "Loadout", "Station9", fclsMain.LoadoutTable(8).WeaponID)
        objIni.INIWrite(fName, "Loadout", "Station10", fclsMain.LoadoutTable(9).WeaponID)
        objIni.INIWrite(fName, "Loadout", "Station11", fclsMain.LoadoutTable(10).WeaponID)
        objIni.INIWrite(fName, "Loadout", "Station12", fclsMain.LoadoutTable(11).WeaponID)
        objIni.INIWrite(fName, "Loadout", "Station13", fclsMain.LoadoutTable(12).WeaponID)
        objIni.INIWrite(fName, "Loadout", "Station14", fclsMain.LoadoutTable(13).WeaponID)
        objIni.INIWrite(fName, "Loadout", "Station15", fclsMain.LoadoutTable(14).WeaponID)
        ' When a call throws here or anywhere later, writes that have already returned are not
        ' undone by this method, and the strLastDataCardFile update and cursor reset at the end
        ' are skipped.
        objIni.INIWrite(fName, "Loadout", "Station16", fclsMain.LoadoutTable(15).WeaponID)

        ' Counts use the same 0-to-15 index shift as the Station keys, so Count n and Station n
        ' both describe LoadoutTable(n - 1).
        objIni.INIWrite(fName, "Loadout", "Count1", fclsMain.LoadoutTable(0).WeaponCount)
        objIni.INIWrite(fName, "Loadout", "Count2", fclsMain.LoadoutTable(1).WeaponCount)
        objIni.INIWrite(fName, "Loadout", "Count3", fclsMain.LoadoutTable(2).WeaponCount)
        objIni.INIWrite(fName, "Loadout", "Count4", fclsMain.LoadoutTable(3).WeaponCount)
        objIni.INIWrite(fName, "Loadout", "Count5", fclsMain.LoadoutTable(4).WeaponCount)
        objIni.INIWrite(fName, "Loadout", "Count6", fclsMain.LoadoutTable(5).WeaponCount)
        objIni.INIWrite(fName, "Loadout", "Count7", fclsMain.LoadoutTable(6).WeaponCount)
        objIni.INIWrite(fName, "Loadout", "Count8", fclsMain.LoadoutTable(7).WeaponCount)
        objIni.INIWrite(fName, "Loadout", "Count9", fclsMain.LoadoutTable(8).WeaponCount)
        objIni.INIWrite(fName, "Loadout", "Count10", fclsMain.LoadoutTable(9).WeaponCount)
        objIni.INIWrite(fName, "Loadout", "Count11", fclsMain.LoadoutTable(10).WeaponCount)
        objIni.INIWrite(fName, "Loadout", "Count12", fclsMain.LoadoutTable(11).WeaponCount)
        objIni.INIWrite(fName, "Loadout", "Count13", fclsMain.LoadoutTable(12).WeaponCount)
        objIni.INIWrite(fName, "Loadout", "Count14", fclsMain.LoadoutTable(13).WeaponCount)
        objIni.INIWrite(fName, "Loadout", "Count15", fclsMain.LoadoutTable(14).WeaponCount)
        objIni.INIWrite(fName, "Loadout", "Count16", fclsMain.LoadoutTable(15).WeaponCount)

        ' ALOW, MSL and the fuel values are saved as the typed text, with no parsing or range
        ' check here.
        objIni.INIWrite(fName, "Loadout", "ALOW", txtALOW.Text)
        objIni.INIWrite(fName, "Loadout", "MSL", txtMSL.Text)
        objIni.INIWrite(fName, "Loadout", "SetFuel", txtSetFuel.Text)
        objIni.INIWrite(fName, "Loadout", "Joker", txtJoker.Text)
        objIni.INIWrite(fName, "Loadout", "Bingo", txtBingo.Text)

        ' SelectedItem is the combo box item object, not its displayed text, and it is Nothing
        ' when no item is selected.
        objIni.INIWrite(fName, "Loadout", "Pitch", fclsMain.cntPerformance.cboPitch.SelectedItem)
        ' Both combo boxes belong to fclsMain.cntPerformance, so that control must exist when
        ' saving, or this line throws a NullReferenceException before the Target section is
        ' written.
        objIni.INIWrite(fName, "Loadout", "Power", fclsMain.cntPerformance.cboPower.SelectedItem)

        'Target
        objIni.INIWrite(fName, "TGT", "Primary", txtTGT_Pri.Text)
        ' Primary and secondary targets each save a name, a DMPI and a lat/long string, all taken
        ' as typed with no coordinate parsing.
        objIni.INIWrite(fName, "TGT", "Pri_DMPI", txtDMPI_Pri.Text)
        objIni.INIWrite(fName, "TGT", "Pri_LatLon", txtLatLong_Pri.Text)
        objIni.INIWrite(fName, "TGT", "Secondary", txtTGT_Sec.Text)
        objIni.INIWrite(fName, "TGT", "Sec_DMPI", txtDMPI_Sec.Text)
        objIni.INIWrite(fName, "TGT", "Sec_LatLon", txtLatLong_Sec.Text)

        ' intPos is shared by the Spd and G trimming below and is overwritten by the second
        ' LastIndexOf, so the speed result has to be taken before the climb label is measured.
        Dim intPos As Integer
        Dim strRelSpd As String
        Dim strClimb As String
        ' Keeps the text before the last space and drops the trailing unit word. LastIndexOf is
        ' 0-based and Mid$ is 1-based, so intPos is also the length to keep: "450 kts" gives
        ' intPos 3 and keeps "450". Only the last word is removed, so "1 200 kts" keeps "1 200".
        intPos = lblRelSpd.Text.LastIndexOf(" ")
        ' If the label has no space (-1) or its only space is at index 0, Spd is saved empty, so a
        ' bare "450" is not kept.
        If intPos > 0 Then
            ' Nothing checks what the dropped word is, so "450 kts" and "450 KIAS" both save
            ' "450", and a label such as "450 kts " with a trailing space saves "450 kts".
            strRelSpd = Mid$(lblRelSpd.Text, 1, intPos)
        Else
            ' The Spd key is still written further down with this empty value rather than being
            ' skipped.
            strRelSpd = ""
        End If
        ' Same rule as Spd: "4.5 G" gives intPos 3 and keeps "4.5". Text with no inner space saves
        ' an empty G value.
        intPos = lblClimb.Text.LastIndexOf(" ")
        If intPos > 0 Then
            ' With "4.5 G", LastIndexOf gives 3 and Mid$ takes characters 1 to 3, which gives
            ' "4.5".
            strClimb = Mid$(lblClimb.Text, 1, intPos)
        Else
            strClimb = ""
        End If

        'Attack
        objIni.INIWrite(fName, "Attack", "Type", fclsMain.cntPopUp.blnProfile)
        ' Type, Bomb and Ref are read from three Boolean fields of fclsMain.cntPopUp, so that
        ' control must exist, or the Attack section stops at its first key.
        objIni.INIWrite(fName, "Attack", "Bomb", fclsMain.cntPopUp.blnBomb)
        objIni.INIWrite(fName, "Attack", "Ref", fclsMain.cntPopUp.blnRef)
        objIni.INIWrite(fName, "Attack", "IngAlt", lblIngrHgt.Text)
        ' DA is saved as full label text, units included, unlike Spd and G, which have their last
        ' word removed.
        objIni.INIWrite(fName, "Attack", "DA", lblDA.Text)
        ' Spd and G are the only attack values with the trailing word removed. IngAlt, DA, RelHgt,
        ' Turn and Hdg keep the full label text.
        objIni.INIWrite(fName, "Attack", "Spd", strRelSpd)
        objIni.INIWrite(fName, "Attack", "RelHgt", lblRelHgt.Text)
        ' TrackTime and VrpToPup are integer fields of cntPopUp; the key VrpToPup is spelled
        ' differently from intVIPtoPUPswitch, and only the key spelling matters in the file.
        objIni.INIWrite(fName, "Attack", "TrackTime", fclsMain.cntPopUp.intTrackingTime)
        objIni.INIWrite(fName, "Attack", "G", strClimb)
        objIni.INIWrite(fName, "Attack", "Turn", lblTurn.Text)
        objIni.INIWrite(fName, "Attack", "Hdg", lblAttHed.Text)
        objIni.INIWrite(fName, "Attack", "VrpToPup", fclsMain.cntPopUp.intVIPtoPUPswitch)
        ' NumericUpDown.Value is a Decimal, not control text.
        objIni.INIWrite(fName, "Attack", "Stpt", fclsMain.cntPopUp.numWaypoint.Value)
        ' This Zoom is the trackbar in cntPopUp. [Map] Zoom below comes from fclsMain.MapZoom.
        ' They sit in different sections, so the shared key name does not clash.
        objIni.INIWrite(fName, "Attack", "Zoom", fclsMain.cntPopUp.trbZoom.Value)


        'EWS
        objIni.INIWrite(fName, "EWS", "Ews1", txtEws1.Text)
        ' The six EWS lines are saved as typed, in text box order, with no fixed meaning per index
        ' enforced in this method.
        objIni.INIWrite(fName, "EWS", "Ews2", txtEws2.Text)
        objIni.INIWrite(fName, "EWS", "Ews3", txtEws3.Text)
        objIni.INIWrite(fName, "EWS", "Ews4", txtEws4.Text)
        objIni.INIWrite(fName, "EWS", "Ews5", txtEws5.Text)
        objIni.INIWrite(fName, "EWS", "Ews6", txtEws6.Text)

        'Weapon
        objIni.INIWrite(fName, "Weapon", "Attack", txtWpn_AttackType.Text)
        ' The Attack key here belongs to the Weapon section and does not collide with the Attack
        ' section written above.
        objIni.INIWrite(fName, "Weapon", "WpnMode1", txtWpn_SubMode1.Text)
        objIni.INIWrite(fName, "Weapon", "WpnArmDly1", txtWpn_ArmDly1.Text)
        ' WpnBurstAlt keys come from the txtWpn_BA boxes, so the key and control names differ, and
        ' the key is what must stay stable.
        objIni.INIWrite(fName, "Weapon", "WpnBurstAlt1", txtWpn_BA1.Text)
        objIni.INIWrite(fName, "Weapon", "WpnFuse1", txtWpn_Fuse1.Text)
        objIni.INIWrite(fName, "Weapon", "WpnSGLPAIR1", txtWpn_SGLPAIR1.Text)
        objIni.INIWrite(fName, "Weapon", "WpnRipple1", txtWpn_Ripple1.Text)
        objIni.INIWrite(fName, "Weapon", "WpnSpace1", txtWpn_Space1.Text)
        objIni.INIWrite(fName, "Weapon", "WpnRelAngle1", txtWpn_RelAngle1.Text)

        ' The second weapon profile repeats the eight keys of the first with suffix 2, taken from
        ' the matching text boxes with suffix 2.
        objIni.INIWrite(fName, "Weapon", "WpnMode2", txtWpn_SubMode2.Text)
        objIni.INIWrite(fName, "Weapon", "WpnArmDly2", txtWpn_ArmDly2.Text)
        objIni.INIWrite(fName, "Weapon", "WpnBurstAlt2", txtWpn_BA2.Text)
        objIni.INIWrite(fName, "Weapon", "WpnFuse2", txtWpn_Fuse2.Text)
        objIni.INIWrite(fName, "Weapon", "WpnSGLPAIR2", txtWpn_SGLPAIR2.Text)
        objIni.INIWrite(fName, "Weapon", "WpnRipple2", txtWpn_Ripple2.Text)
        objIni.INIWrite(fName, "Weapon", "WpnSpace2", txtWpn_Space2.Text)
        objIni.INIWrite(fName, "Weapon", "WpnRelAngle2", txtWpn_RelAngle2.Text)

        'Support
        objIni.INIWrite(fName, "Support", "Tanker1", txtTanker1.Text)
        ' Each support asset writes five keys: its name, then _TCN, _UHF, _Loc and _Notes, in that
        ' order for both tankers, AWACS, JSTAR and FAC.
        objIni.INIWrite(fName, "Support", "Tanker1_TCN", txtTanker1_TCN.Text)
        objIni.INIWrite(fName, "Support", "Tanker1_UHF", txtTanker1_UHF.Text)
        objIni.INIWrite(fName, "Support", "Tanker1_Loc", txtTanker1_Loc.Text)
        objIni.INIWrite(fName, "Support", "Tanker1_Notes", txtTanker1_Notes.Text)

        objIni.INIWrite(fName, "Support", "Tanker2", txtTanker2.Text)
        objIni.INIWrite(fName, "Support", "Tanker2_TCN", txtTanker2_TCN.Text)
        objIni.INIWrite(fName, "Support", "Tanker2_UHF", txtTanker2_UHF.Text)
        objIni.INIWrite(fName, "Support", "Tanker2_Loc", txtTanker2_Loc.Text)
        objIni.INIWrite(fName, "Support", "Tanker2_Notes", txtTanker2_Notes.Text)

        ' The AWACS, JSTAR and FAC keys have no number, so the card holds exactly one of each,
        ' against two tankers.
        objIni.INIWrite(fName, "Support", "AWACS", txtAWACS.Text)
        objIni.INIWrite(fName, "Support", "AWACS_TCN", txtAWACS_TCN.Text)
        objIni.INIWrite(fName, "Support", "AWACS_UHF", txtAWACS_UHF.Text)
        objIni.INIWrite(fName, "Support", "AWACS_Loc", txtAWACS_Loc.Text)
        objIni.INIWrite(fName, "Support", "AWACS_Notes", txtAWACS_Notes.Text)

        objIni.INIWrite(fName, "Support", "JSTAR", txtJSTAR.Text)
        objIni.INIWrite(fName, "Support", "JSTAR_TCN", txtJSTAR_TCN.Text)
        objIni.INIWrite(fName, "Support", "JSTAR_UHF", txtJSTAR_UHF.Text)
        objIni.INIWrite(fName, "Support", "JSTAR_Loc", txtJSTAR_Loc.Text)
        objIni.INIWrite(fName, "Support", "JSTAR_Notes", txtJSTAR_Notes.Text)

        objIni.INIWrite(fName, "Support", "FAC", txtFAC.Text)
        objIni.INIWrite(fName, "Support", "FAC_TCN", txtFAC_TCN.Text)
        objIni.INIWrite(fName, "Support", "FAC_UHF", txtFAC_UHF.Text)
        objIni.INIWrite(fName, "Support", "FAC_Loc", txtFAC_Loc.Text)
        objIni.INIWrite(fName, "Support", "FAC_Notes", txtFAC_Notes.Text)

        'Class
        objIni.INIWrite(fName, "Class", "Class1", txtClass1.Text)
        ' The Class section is a 4-column grid: Class, Mtr, Fr, Mar, Dr and Dor each take columns
        ' 1 to 4, so keys with the same digit belong to the same column.
        objIni.INIWrite(fName, "Class", "Class2", txtClass2.Text)
        objIni.INIWrite(fName, "Class", "Class3", txtClass3.Text)
        objIni.INIWrite(fName, "Class", "Class4", txtClass4.Text)
        objIni.INIWrite(fName, "Class", "Mtr1", txtMtr1.Text)
        objIni.INIWrite(fName, "Class", "Mtr2", txtMtr2.Text)
        objIni.INIWrite(fName, "Class", "Mtr3", txtMtr3.Text)
        objIni.INIWrite(fName, "Class", "Mtr4", txtMtr4.Text)
        objIni.INIWrite(fName, "Class", "Fr1", txtFr1.Text)
        objIni.INIWrite(fName, "Class", "Fr2", txtFr2.Text)
        objIni.INIWrite(fName, "Class", "Fr3", txtFr3.Text)
        objIni.INIWrite(fName, "Class", "Fr4", txtFr4.Text)
        objIni.INIWrite(fName, "Class", "Mar1", txtMar1.Text)
        objIni.INIWrite(fName, "Class", "Mar2", txtMar2.Text)
        objIni.INIWrite(fName, "Class", "Mar3", txtMar3.Text)
        objIni.INIWrite(fName, "Class", "Mar4", txtMar4.Text)
        objIni.INIWrite(fName, "Class", "Dr1", txtDr1.Text)
        objIni.INIWrite(fName, "Class", "Dr2", txtDr2.Text)
        objIni.INIWrite(fName, "Class", "Dr3", txtDr3.Text)
        objIni.INIWrite(fName, "Class", "Dr4", txtDr4.Text)
        objIni.INIWrite(fName, "Class", "Dor1", txtDor1.Text)
        objIni.INIWrite(fName, "Class", "Dor2", txtDor2.Text)
        objIni.INIWrite(fName, "Class", "Dor3", txtDor3.Text)
        objIni.INIWrite(fName, "Class", "Dor4", txtDor4.Text)

        'Roe
        objIni.INIWrite(fName, "Roe", "Roe1", txtRoe1.Text)
        ' Five ROE lines are saved as typed; the Roe section stores no count, so readers work from
        ' the fixed key names.
        objIni.INIWrite(fName, "Roe", "Roe2", txtRoe2.Text)
        objIni.INIWrite(fName, "Roe", "Roe3", txtRoe3.Text)
        objIni.INIWrite(fName, "Roe", "Roe4", txtRoe4.Text)
        objIni.INIWrite(fName, "Roe", "Roe5", txtRoe5.Text)

        'Extra
        objIni.INIWrite(fName, "Extra", "Extra1", txtExtra1.Text)
        ' These Extra1 to Extra5 keys are in the Extra section, separate from Extra11 to Extra22
        ' in the Codes section further down.
        objIni.INIWrite(fName, "Extra", "Extra2", txtExtra2.Text)
        objIni.INIWrite(fName, "Extra", "Extra3", txtExtra3.Text)
        objIni.INIWrite(fName, "Extra", "Extra4", txtExtra4.Text)
        objIni.INIWrite(fName, "Extra", "Extra5", txtExtra5.Text)

        '- Map
        objIni.INIWrite(fName, "Map", "LocX", fclsMain.MapPoint.X)
        ' The map position is split into LocX and LocY from fclsMain.MapPoint, so the view is
        ' saved from the main form's state, not from this card.
        objIni.INIWrite(fName, "Map", "LocY", fclsMain.MapPoint.Y)
        ' MapZoom is saved next to the position, so the saved X, Y and zoom together describe the
        ' map view at save time.
        objIni.INIWrite(fName, "Map", "Zoom", fclsMain.MapZoom)
        ' CheckState is written rather than a Boolean, so the saved value can be any of Unchecked,
        ' Checked or Indeterminate.
        objIni.INIWrite(fName, "Map", "White", fclsMain.chbWhiteMap.CheckState)

        '            Begin CommPackage
        '- CommPackage
        objIni.INIWrite(fName, "CommPackage", "HoldPt1", txtCommHoldPt1.Text)
        ' The CommPackage rows use the same 1 to 5 numbering for hold point, hold altitude and
        ' transition altitude, so one number gives one row across the three groups.
        objIni.INIWrite(fName, "CommPackage", "HoldPt2", txtCommHoldPt2.Text)
        objIni.INIWrite(fName, "CommPackage", "HoldPt3", txtCommHoldPt3.Text)
        objIni.INIWrite(fName, "CommPackage", "HoldPt4", txtCommHoldPt4.Text)
        objIni.INIWrite(fName, "CommPackage", "HoldPt5", txtCommHoldPt5.Text)

        objIni.INIWrite(fName, "CommPackage", "HoldAlt1", txtCommHoldAlt1.Text)
        objIni.INIWrite(fName, "CommPackage", "HoldAlt2", txtCommHoldAlt2.Text)
        objIni.INIWrite(fName, "CommPackage", "HoldAlt3", txtCommHoldAlt3.Text)
        objIni.INIWrite(fName, "CommPackage", "HoldAlt4", txtCommHoldAlt4.Text)
        objIni.INIWrite(fName, "CommPackage", "HoldAlt5", txtCommHoldAlt5.Text)

        objIni.INIWrite(fName, "CommPackage", "TransAlt1", txtCommTransAlt1.Text)
        objIni.INIWrite(fName, "CommPackage", "TransAlt2", txtCommTransAlt2.Text)
        objIni.INIWrite(fName, "CommPackage", "TransAlt3", txtCommTransAlt3.Text)
        objIni.INIWrite(fName, "CommPackage", "TransAlt4", txtCommTransAlt4.Text)
        objIni.INIWrite(fName, "CommPackage", "TransAlt5", txtCommTransAlt5.Text)


        '- Taxi
        objIni.INIWrite(fName, "Taxi", "Rwy1", txtRwy1.Text)
        ' Runways 1 and 2 pair by number with taxi times 1 and 2 saved just below.
        objIni.INIWrite(fName, "Taxi", "Rwy2", txtRwy2.Text)
        ' Runways come from text boxes but taxi times come from labels, so Time1 and Time2 save
        ' whatever the labels show at save time.
        objIni.INIWrite(fName, "Taxi", "Time1", lblRwyTaxiTime1.Text)
        objIni.INIWrite(fName, "Taxi", "Time2", lblRwyTaxiTime2.Text)


        '- Pressure
        objIni.INIWrite(fName, "Pressure", "StdQnh", txtStdQnh.Text)
        ' The Pressure keys TL and MSAA are shorter than their control names: TL is taken from
        ' txtTransitLvl.
        objIni.INIWrite(fName, "Pressure", "ForceQnh", txtForceQnh.Text)
        objIni.INIWrite(fName, "Pressure", "TL", txtTransitLvl.Text)
        objIni.INIWrite(fName, "Pressure", "MSAA", txtMSAA.Text)

        ',Swing
        objIni.INIWrite(fName, "RouteStpt", "Swing", blnSwing)

        ',RouteStpt1,"EAR/2/33.61805555555555N/078.93277777777777W"

        Dim strStpt1 As String, strStpt2 As String, strStpt3 As String, strStpt4 As String, strStpt5 As String, strStpt6 As String, strStpt7 As String, strStpt8 As String, strStpt9 As String
        ' Each steerpoint is packed into one value: function, steerpoint number, latitude and
        ' longitude, joined by " / " with a space on each side, e.g. "EAR / 2 / lat / lon".
        ' Splitting on "/" leaves spaces to trim. A field whose own text contains "/" shifts every
        ' part after it.
        strStpt1 = lblCommFunc1.Text & " / " & numRouteStpt1.Value & " / " & lblCommLat1.Text & " / " & lblCommLon1.Text
        ' Empty labels and a zero counter give " / 0 /  / ", so a blank row still stores three
        ' separators and splits into four parts.
        strStpt2 = lblCommFunc2.Text & " / " & numRouteStpt2.Value & " / " & lblCommLat2.Text & " / " & lblCommLon2.Text
        strStpt3 = lblCommFunc3.Text & " / " & numRouteStpt3.Value & " / " & lblCommLat3.Text & " / " & lblCommLon3.Text
        strStpt4 = lblCommFunc4.Text & " / " & numRouteStpt4.Value & " / " & lblCommLat4.Text & " / " & lblCommLon4.Text
        strStpt5 = lblCommFunc5.Text & " / " & numRouteStpt5.Value & " / " & lblCommLat5.Text & " / " & lblCommLon5.Text
        strStpt6 = lblCommFunc6.Text & " / " & numRouteStpt6.Value & " / " & lblCommLat6.Text & " / " & lblCommLon6.Text
        strStpt7 = lblCommFunc7.Text & " / " & numRouteStpt7.Value & " / " & lblCommLat7.Text & " / " & lblCommLon7.Text
        strStpt8 = lblCommFunc8.Text & " / " & numRouteStpt8.Value & " / " & lblCommLat8.Text & " / " & lblCommLon8.Text
        strStpt9 = lblCommFunc9.Text & " / " & numRouteStpt9.Value & " / " & lblCommLat9.Text & " / " & lblCommLon9.Text

        ' All nine steerpoint strings are built before any is written, and the slots are fixed at
        ' nine, with no count key, so a row with blank labels is still saved.
        objIni.INIWrite(fName, "RouteStpt", "RouteStpt1", strStpt1)
        objIni.INIWrite(fName, "RouteStpt", "RouteStpt2", strStpt2)
        objIni.INIWrite(fName, "RouteStpt", "RouteStpt3", strStpt3)
        objIni.INIWrite(fName, "RouteStpt", "RouteStpt4", strStpt4)
        objIni.INIWrite(fName, "RouteStpt", "RouteStpt5", strStpt5)
        objIni.INIWrite(fName, "RouteStpt", "RouteStpt6", strStpt6)
        objIni.INIWrite(fName, "RouteStpt", "RouteStpt7", strStpt7)
        objIni.INIWrite(fName, "RouteStpt", "RouteStpt8", strStpt8)
        objIni.INIWrite(fName, "RouteStpt", "RouteStpt9", strStpt9)

        'Bullseye
        objIni.INIWrite(fName, "Bullseye", "Name", txtBullseye.Text)
        ' North and East take the latitude and longitude label text exactly as displayed.
        objIni.INIWrite(fName, "Bullseye", "North", lblCommBullLat.Text)
        ' East is taken from lblCommBullLon, so the Bullseye keys name directions while the labels
        ' name latitude and longitude.
        objIni.INIWrite(fName, "Bullseye", "East", lblCommBullLon.Text)

        'Speed
        objIni.INIWrite(fName, "Speed", "Med", txtSpdMedLvl.Text)
        ' Medium- and low-level speeds are saved as typed text in their own Speed section,
        ' separate from the per-row Kias values in the Flightplan section.
        objIni.INIWrite(fName, "Speed", "Low", txtSpdLowLvl.Text)

        'Package timing
        objIni.INIWrite(fName, "PackageTiming", "Ramrod_0", txtRamrod_0.Text)
        ' Ramrod keys run 0 to 9, zero-based, unlike most other numbered groups here, and each key
        ' keeps the same index as its text box.
        objIni.INIWrite(fName, "PackageTiming", "Ramrod_1", txtRamrod_1.Text)
        objIni.INIWrite(fName, "PackageTiming", "Ramrod_2", txtRamrod_2.Text)
        objIni.INIWrite(fName, "PackageTiming", "Ramrod_3", txtRamrod_3.Text)
        objIni.INIWrite(fName, "PackageTiming", "Ramrod_4", txtRamrod_4.Text)
        objIni.INIWrite(fName, "PackageTiming", "Ramrod_5", txtRamrod_5.Text)
        objIni.INIWrite(fName, "PackageTiming", "Ramrod_6", txtRamrod_6.Text)
        objIni.INIWrite(fName, "PackageTiming", "Ramrod_7", txtRamrod_7.Text)
        objIni.INIWrite(fName, "PackageTiming", "Ramrod_8", txtRamrod_8.Text)
        objIni.INIWrite(fName, "PackageTiming", "Ramrod_9", txtRamrod_9.Text)
        ' Balt, Bhead, Bnum and Bfuel are four single values saved as typed, with no numbering.
        objIni.INIWrite(fName, "PackageTiming", "Balt", txtBalt.Text)
        objIni.INIWrite(fName, "PackageTiming", "Bhead", txtBhead.Text)
        objIni.INIWrite(fName, "PackageTiming", "Bnum", txtBnum.Text)
        objIni.INIWrite(fName, "PackageTiming", "Bfuel", txtBfuel.Text)
        objIni.INIWrite(fName, "PackageTiming", "RollCall", txtRollCall.Text)
        objIni.INIWrite(fName, "PackageTiming", "EobUpdate", txtEobUpdate.Text)
        ' TakeOffToPush, TotWindow, ReAttackWindow and LastOut each write six keys: the base
        ' value, then Callsign, Pri, Sec, Ter and Hq, so a new item of this kind would need all
        ' six.
        objIni.INIWrite(fName, "PackageTiming", "TakeOffToPush", txtTakeOffToPush.Text)
        objIni.INIWrite(fName, "PackageTiming", "TakeOffToPushCallsign", txtTakeOffToPushCallsign.Text)
        objIni.INIWrite(fName, "PackageTiming", "TakeOffToPushPri", txtTakeOffToPushPri.Text)
        objIni.INIWrite(fName, "PackageTiming", "TakeOffToPushSec", txtTakeOffToPushSec.Text)
        objIni.INIWrite(fName, "PackageTiming", "TakeOffToPushTer", txtTakeOffToPushTer.Text)
        objIni.INIWrite(fName, "PackageTiming", "TakeOffToPushHq", txtTakeOffToPushHq.Text)
        ' TotWindow follows the same six-key layout as TakeOffToPush, each taken from the text box
        ' with the matching suffix.
        objIni.INIWrite(fName, "PackageTiming", "TotWindow", txtTotWindow.Text)
        objIni.INIWrite(fName, "PackageTiming", "TotWindowCallsign", txtTotWindowCallsign.Text)
        objIni.INIWrite(fName, "PackageTiming", "TotWindowPri", txtTotWindowPri.Text)
        objIni.INIWrite(fName, "PackageTiming", "TotWindowSec", txtTotWindowSec.Text)
        objIni.INIWrite(fName, "PackageTiming", "TotWindowTer", txtTotWindowTer.Text)
        objIni.INIWrite(fName, "PackageTiming", "TotWindowHq", txtTotWindowHq.Text)
        objIni.INIWrite(fName, "PackageTiming", "ReAttackWindow", txtReAttackWindow.Text)
        objIni.INIWrite(fName, "PackageTiming", "ReAttackWindowCallsign", txtReAttackWindowCallsign.Text)
        objIni.INIWrite(fName, "PackageTiming", "ReAttackWindowPri", txtReAttackWindowPri.Text)
        objIni.INIWrite(fName, "PackageTiming", "ReAttackWindowSec", txtReAttackWindowSec.Text)
        objIni.INIWrite(fName, "PackageTiming", "ReAttackWindowTer", txtReAttackWindowTer.Text)
        objIni.INIWrite(fName, "PackageTiming", "ReAttackWindowHq", txtReAttackWindowHq.Text)
        ' LastOut is the last six-key group; its Pri, Sec, Ter and Hq suffixes match those of the
        ' ChatterMark keys in the Codes section.
        objIni.INIWrite(fName, "PackageTiming", "LastOut", txtLastOut.Text)
        objIni.INIWrite(fName, "PackageTiming", "LastOutCallsign", txtLastOutCallsign.Text)
        objIni.INIWrite(fName, "PackageTiming", "LastOutPri", txtLastOutPri.Text)
        objIni.INIWrite(fName, "PackageTiming", "LastOutSec", txtLastOutSec.Text)
        objIni.INIWrite(fName, "PackageTiming", "LastOutTer", txtLastOutTer.Text)
        objIni.INIWrite(fName, "PackageTiming", "LastOutHq", txtLastOutHq.Text)

        'Codes
        objIni.INIWrite(fName, "Codes", "AsFragged", txtAsFragged.Text)
        ' Each Codes key stores one code word exactly as typed; an empty box writes an empty value
        ' rather than leaving the key out.
        objIni.INIWrite(fName, "Codes", "OnStation", txtOnStation.Text)
        objIni.INIWrite(fName, "Codes", "OffStation", txtOffStation.Text)
        objIni.INIWrite(fName, "Codes", "Pushing", txtPushing.Text)
        objIni.INIWrite(fName, "Codes", "ReqRolex", txtReqRolex.Text)
        objIni.INIWrite(fName, "Codes", "Rolex", txtRolex.Text)
        objIni.INIWrite(fName, "Codes", "MissionAbort", txtMissionAbort.Text)
        objIni.INIWrite(fName, "Codes", "PackageAbort", txtPackageAbort.Text)
        objIni.INIWrite(fName, "Codes", "MissionSucc", txtMissionSucc.Text)
        objIni.INIWrite(fName, "Codes", "MissionUnSucc", txtMissionUnSucc.Text)
        objIni.INIWrite(fName, "Codes", "BombJett", txtBombJett.Text)
        objIni.INIWrite(fName, "Codes", "AMR", txtAMR.Text)
        objIni.INIWrite(fName, "Codes", "WfZoneActive", txtWfZoneActive.Text)
        objIni.INIWrite(fName, "Codes", "WfZoneCancelled", txtWfZoneCancelled.Text)
        objIni.INIWrite(fName, "Codes", "AttPriTgt", txtAttPriTgt.Text)
        objIni.INIWrite(fName, "Codes", "AttSecTgt", txtAttSecTgt.Text)
        objIni.INIWrite(fName, "Codes", "AttSucc", txtAttSucc.Text)
        objIni.INIWrite(fName, "Codes", "AttUnSucc", txtAttUnSucc.Text)
        objIni.INIWrite(fName, "Codes", "TgtObs", txtTgtObs.Text)
        objIni.INIWrite(fName, "Codes", "Reattack", txtReattack.Text)
        objIni.INIWrite(fName, "Codes", "LastOfTgt", txtLastOfTgt.Text)
        objIni.INIWrite(fName, "Codes", "Rtb", txtRtb.Text)
        objIni.INIWrite(fName, "Codes", "Spoofing", txtSpoofing.Text)
        ' ChatterMark uses the same Pri, Sec, Ter and Hq suffixes as the package timing groups, in
        ' the same order.
        objIni.INIWrite(fName, "Codes", "ChatterMarkPri", txtChatterMarkPri.Text)
        objIni.INIWrite(fName, "Codes", "ChatterMarkSec", txtChatterMarkSec.Text)
        objIni.INIWrite(fName, "Codes", "ChatterMarkTer", txtChatterMarkTer.Text)
        objIni.INIWrite(fName, "Codes", "ChatterMarkHq", txtChatterMarkHq.Text)
        objIni.INIWrite(fName, "Codes", "LameDuck", txtLameDuck.Text)
        objIni.INIWrite(fName, "Codes", "WoundedBird", txtWoundedBird.Text)
        objIni.INIWrite(fName, "Codes", "Bailout", txtBailout.Text)
        objIni.INIWrite(fName, "Codes", "EscortRoll", txtEscortRoll.Text)
        ' Key names drop the underscore from the control names: txtExtra1_1 is saved as Extra11.
        objIni.INIWrite(fName, "Codes", "Extra11", txtExtra1_1.Text)
        objIni.INIWrite(fName, "Codes", "Extra12", txtExtra1_2.Text)
        objIni.INIWrite(fName, "Codes", "Extra21", txtExtra2_1.Text)
        objIni.INIWrite(fName, "Codes", "Extra22", txtExtra2_2.Text)

        'Briefing
        objIni.INIWrite(fName, "Briefing", "MissionName", lblBrfMission.Text)
        ' The Briefing keys written from here on are the same section and key names
        ' LoadBriefingCard reads, so saving and then loading brings back every briefing label and
        ' text box.
        objIni.INIWrite(fName, "Briefing", "Package", lblBrfPackage.Text)
        objIni.INIWrite(fName, "Briefing", "Callsign", lblBrfCallsign.Text)
        objIni.INIWrite(fName, "Briefing", "Airbase", lblBrfAirbase.Text)
        objIni.INIWrite(fName, "Briefing", "Aircraft", lblBrfAircraft.Text)
        objIni.INIWrite(fName, "Briefing", "Squadron", lblBrfSquad.Text)
        objIni.INIWrite(fName, "Briefing", "Description", txtBrfDescription.Text)
        objIni.INIWrite(fName, "Briefing", "Task", txtBrfYourTask.Text)
        ' TakeoffTime and TOT are saved from labels as displayed, matching LoadBriefingCard, which
        ' puts the stored text straight back into those labels.
        objIni.INIWrite(fName, "Briefing", "TakeoffTime", lblBrfTakeOff.Text)
        objIni.INIWrite(fName, "Briefing", "TOT", lblBrfTot.Text)
        objIni.INIWrite(fName, "Briefing", "YourDescp", txtBrfYourDescription.Text)
        ' The Situation, Intel, Objective and Notes runs keep their fixed counts of 5, 9, 10 and
        ' 12, which LoadBriefingCard reads back one key at a time.
        objIni.INIWrite(fName, "Briefing", "Situation1", txtBrfSituation1.Text)
        objIni.INIWrite(fName, "Briefing", "Situation2", txtBrfSituation2.Text)
        objIni.INIWrite(fName, "Briefing", "Situation3", txtBrfSituation3.Text)
        objIni.INIWrite(fName, "Briefing", "Situation4", txtBrfSituation4.Text)
        objIni.INIWrite(fName, "Briefing", "Situation5", txtBrfSituation5.Text)
        objIni.INIWrite(fName, "Briefing", "Intel1", txtBrfIntel1.Text)
        objIni.INIWrite(fName, "Briefing", "Intel2", txtBrfIntel2.Text)
        objIni.INIWrite(fName, "Briefing", "Intel3", txtBrfIntel3.Text)
        objIni.INIWrite(fName, "Briefing", "Intel4", txtBrfIntel4.Text)
        objIni.INIWrite(fName, "Briefing", "Intel5", txtBrfIntel5.Text)
        objIni.INIWrite(fName, "Briefing", "Intel6", txtBrfIntel6.Text)
        objIni.INIWrite(fName, "Briefing", "Intel7", txtBrfIntel7.Text)
        objIni.INIWrite(fName, "Briefing", "Intel8", txtBrfIntel8.Text)
        objIni.INIWrite(fName, "Briefing", "Intel9", txtBrfIntel9.Text)
        objIni.INIWrite(fName, "Briefing", "Objective1", txtBrfObjective1.Text)
        objIni.INIWrite(fName, "Briefing", "Objective2", txtBrfObjective2.Text)
        objIni.INIWrite(fName, "Briefing", "Objective3", txtBrfObjective3.Text)
        objIni.INIWrite(fName, "Briefing", "Objective4", txtBrfObjective4.Text)
        objIni.INIWrite(fName, "Briefing", "Objective5", txtBrfObjective5.Text)
        objIni.INIWrite(fName, "Briefing", "Objective6", txtBrfObjective6.Text)
        objIni.INIWrite(fName, "Briefing", "Objective7", txtBrfObjective7.Text)
        objIni.INIWrite(fName, "Briefing", "Objective8", txtBrfObjective8.Text)
        objIni.INIWrite(fName, "Briefing", "Objective9", txtBrfObjective9.Text)
        objIni.INIWrite(fName, "Briefing", "Objective10", txtBrfObjective10.Text)
        ' Notes are the page 2 fields and are saved last in the Briefing section, so a failure in
        ' any earlier section leaves them unwritten by this call.
        objIni.INIWrite(fName, "Briefing", "Notes1", txtBrfNotes1.Text)
        objIni.INIWrite(fName, "Briefing", "Notes2", txtBrfNotes2.Text)
        objIni.INIWrite(fName, "Briefing", "Notes3", txtBrfNotes3.Text)
        objIni.INIWrite(fName, "Briefing", "Notes4", txtBrfNotes4.Text)
        objIni.INIWrite(fName, "Briefing", "Notes5", txtBrfNotes5.Text)
        objIni.INIWrite(fName, "Briefing", "Notes6", txtBrfNotes6.Text)
        objIni.INIWrite(fName, "Briefing", "Notes7", txtBrfNotes7.Text)
        objIni.INIWrite(fName, "Briefing", "Notes8", txtBrfNotes8.Text)
        objIni.INIWrite(fName, "Briefing", "Notes9", txtBrfNotes9.Text)
        objIni.INIWrite(fName, "Briefing", "Notes10", txtBrfNotes10.Text)
        objIni.INIWrite(fName, "Briefing", "Notes11", txtBrfNotes11.Text)
        ' This is the final INIWrite; only after it returns does the method record fName as the
        ' last data card file and reset the cursor.
        objIni.INIWrite(fName, "Briefing", "Notes12", txtBrfNotes12.Text)

        ' This is set only after every write above has returned, so an exception in any earlier
        ' write leaves strLastDataCardFile naming the previous card.
        fclsMain.strLastDataCardFile = fName

        ' Resets to Arrow, not to whatever cursor the main form had before the save.
        fclsMain.Cursor = Cursors.Arrow
    End Sub

#End Region


End Class
