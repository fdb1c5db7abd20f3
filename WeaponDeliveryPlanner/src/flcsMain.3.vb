' The form's closing handler saves user preferences, the window position, last-used files and the
' state of each planning panel to Setup.ini in the program folder. Every value is passed to
' clsIni.INIWrite as a string under a section and key name. Booleans, numbers and check states are
' converted with CStr first. The sections are Main, Map, Datacard, CommCard, PopUp, HADB, TOSS and
' Performance, written in that order. The handler only reads values from the form and from the
' cntDataCard, cntPopUp, cntHADB, cntTOSS and cntPerformance panels, so those must still be
' reachable when it runs.
Partial Public Class flcsMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every key is written on each close except StartLocX and StartLocY. If any write or property
    ''' read throws, the keys after it in this sequence are not written on that close.
    ''' </summary>
    Private Sub fclsMain_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)
        'save preferences and locations
        Dim INI As New clsIni
        ' The path is built from ProgramPath alone, so the settings file sits next to the program
        ' and not in a per-user folder.
        Dim INIPath As String = ProgramPath & "\Setup.ini"

        ' CStr on a Boolean gives "True" or "False", so code that reads these keys back must parse
        ' those words and not 0 or 1.
        INI.INIWrite(INIPath, "Main", "Version", CStr(blnVersion))
        INI.INIWrite(INIPath, "Main", "Screen", Screen)
        INI.INIWrite(INIPath, "Main", "SaveLoc", CStr(blnSaveLoc))
        ' When blnSaveLoc is off, this handler leaves StartLocX and StartLocY as they are, so any
        ' values already in the file remain.
        If blnSaveLoc Then
            ' Location is the form's top-left corner in screen pixels; a window at (120, 80)
            ' writes "120" and "80".
            INI.INIWrite(INIPath, "Main", "StartLocX", CStr(Location.X))
            INI.INIWrite(INIPath, "Main", "StartLocY", CStr(Location.Y))
        End If
        INI.INIWrite(INIPath, "Main", "Theater", CStr(intTheaterID))

        INI.INIWrite(INIPath, "Main", "Program", strSelectionFlag)
        INI.INIWrite(INIPath, "Main", "DatacardDir", DataCardPath)
        INI.INIWrite(INIPath, "Main", "FalconDir", strFalconDir)
        INI.INIWrite(INIPath, "Main", "PrevObjDir", prevObjectdir)
        INI.INIWrite(INIPath, "Main", "TdfLoc", strTdfLoc)
        INI.INIWrite(INIPath, "Main", "Mission", strMissionFile)
        INI.INIWrite(INIPath, "Main", "TE", strLastTeFile)
        INI.INIWrite(INIPath, "Main", "Username", strUserName)
        INI.INIWrite(INIPath, "Main", "Country", CStr(intCountryID))
        INI.INIWrite(INIPath, "Main", "Airport", CStr(intAirportID))
        INI.INIWrite(INIPath, "Main", "Briefing", cntDataCard.BriefingFileName)
        INI.INIWrite(INIPath, "Main", "DataCard", strLastDataCardFile)
        ' Four crew values are packed into one key in the fixed order lead, wing1, element, wing4;
        ' 3, 7, 12 and 5 become "3,7,12,5". A reader must split on commas and keep that order.
        INI.INIWrite(INIPath, "Main", "Names", CStr(intLead) & "," & CStr(intWing1) & "," & CStr(intElement) & "," & CStr(intWing4))
        INI.INIWrite(INIPath, "Main", "ATIS", CStr(cntDataCard.blnAtis))
        INI.INIWrite(INIPath, "Main", "KmSm", CStr(cntDataCard.blnKmSm))
        INI.INIWrite(INIPath, "Main", "Timer", CStr(blnCloseAfterTimer))
        INI.INIWrite(INIPath, "Main", "Side", CStr(Side))
        INI.INIWrite(INIPath, "Main", "SavePicSize", CStr(blnSavePicSize))
        INI.INIWrite(INIPath, "Main", "ShowTooltips", CStr(blnToolTips))
        ' Indexes 0 to 4 are read directly, so arrRecentList must hold at least five entries or
        ' this line throws before the rest of the settings are written.
        INI.INIWrite(INIPath, "Main", "Recent0", arrRecentList(0))
        INI.INIWrite(INIPath, "Main", "Recent1", arrRecentList(1))
        INI.INIWrite(INIPath, "Main", "Recent2", arrRecentList(2))
        INI.INIWrite(INIPath, "Main", "Recent3", arrRecentList(3))
        INI.INIWrite(INIPath, "Main", "Recent4", arrRecentList(4))
        INI.INIWrite(INIPath, "Main", "ATOexp", CStr(AtoExp))

        ' CStr on a CheckState enum gives its numeric value: Unchecked is "0", Checked is "1" and
        ' Indeterminate is "2".
        INI.INIWrite(INIPath, "Map", "Bullseye", CStr(chbBullsEye.CheckState))
        INI.INIWrite(INIPath, "Map", "WhiteMap", CStr(chbWhiteMap.CheckState))
        INI.INIWrite(INIPath, "Map", "UseLargeMap", CStr(blnLargeMap))
        INI.INIWrite(INIPath, "Map", "Airports", CStr(chbApt.CheckState))
        INI.INIWrite(INIPath, "Map", "Strips", CStr(chbApt.CheckState))
        INI.INIWrite(INIPath, "Map", "AirportsName", CStr(chbAptName.CheckState))
        INI.INIWrite(INIPath, "Map", "Vortac", CStr(chbShowVortac.CheckState))
        ' The trackbar value is stored as a plain integer within the control's Minimum to Maximum
        ' range.
        INI.INIWrite(INIPath, "Map", "Opacity", CStr(trbFill.Value))
        INI.INIWrite(INIPath, "Map", "SA2", CStr(chbSA2.CheckState))
        INI.INIWrite(INIPath, "Map", "SA3", CStr(chbSA3.CheckState))
        INI.INIWrite(INIPath, "Map", "SA4", CStr(chbSA4.CheckState))
        INI.INIWrite(INIPath, "Map", "SA5", CStr(chbSA5.CheckState))
        INI.INIWrite(INIPath, "Map", "SA6", CStr(chbSA6.CheckState))
        INI.INIWrite(INIPath, "Map", "SA8", CStr(chbSA8.CheckState))
        INI.INIWrite(INIPath, "Map", "SA10", CStr(chbSA10.CheckState))
        INI.INIWrite(INIPath, "Map", "SA11", CStr(chbSA11.CheckState))
        INI.INIWrite(INIPath, "Map", "SA13", CStr(chbSA13.CheckState))
        INI.INIWrite(INIPath, "Map", "SA15", CStr(chbSA15.CheckState))
        INI.INIWrite(INIPath, "Map", "SA17", CStr(chbSA17.CheckState))
        INI.INIWrite(INIPath, "Map", "2S6", CStr(chb2S6.CheckState))
        INI.INIWrite(INIPath, "Map", "SkyGuard", CStr(chbSkyGuard.CheckState))
        INI.INIWrite(INIPath, "Map", "Nike", CStr(chbNike.CheckState))
        INI.INIWrite(INIPath, "Map", "Hawk", CStr(chbHawk.CheckState))
        INI.INIWrite(INIPath, "Map", "Patriot", CStr(chbPatriot.CheckState))
        INI.INIWrite(INIPath, "Map", "SearchRadar", CStr(chbSearch.CheckState))

        'datacard
        INI.INIWrite(INIPath, "Datacard", "Swing", CStr(cntDataCard.blnSwingFlpn))
        ' The raw text of the data card boxes is stored as typed, six Ews fields and then groups
        ' of four for each row, so an empty box stores an empty value.
        INI.INIWrite(INIPath, "Datacard", "Ews1", cntDataCard.txtEws1.Text)
        INI.INIWrite(INIPath, "Datacard", "Ews2", cntDataCard.txtEws2.Text)
        INI.INIWrite(INIPath, "Datacard", "Ews3", cntDataCard.txtEws3.Text)
        INI.INIWrite(INIPath, "Datacard", "Ews4", cntDataCard.txtEws4.Text)
        INI.INIWrite(INIPath, "Datacard", "Ews5", cntDataCard.txtEws5.Text)
        INI.INIWrite(INIPath, "Datacard", "Ews6", cntDataCard.txtEws6.Text)
        INI.INIWrite(INIPath, "Datacard", "Class1", cntDataCard.txtClass1.Text)
        INI.INIWrite(INIPath, "Datacard", "Class2", cntDataCard.txtClass2.Text)
        INI.INIWrite(INIPath, "Datacard", "Class3", cntDataCard.txtClass3.Text)
        INI.INIWrite(INIPath, "Datacard", "Class4", cntDataCard.txtClass4.Text)
        INI.INIWrite(INIPath, "Datacard", "Mtr1", cntDataCard.txtMtr1.Text)
        INI.INIWrite(INIPath, "Datacard", "Mtr2", cntDataCard.txtMtr2.Text)
        INI.INIWrite(INIPath, "Datacard", "Mtr3", cntDataCard.txtMtr3.Text)
        INI.INIWrite(INIPath, "Datacard", "Mtr4", cntDataCard.txtMtr4.Text)
        INI.INIWrite(INIPath, "Datacard", "Fr1", cntDataCard.txtFr1.Text)
        INI.INIWrite(INIPath, "Datacard", "Fr2", cntDataCard.txtFr2.Text)
        INI.INIWrite(INIPath, "Datacard", "Fr3", cntDataCard.txtFr3.Text)
        INI.INIWrite(INIPath, "Datacard", "Fr4", cntDataCard.txtFr4.Text)
        INI.INIWrite(INIPath, "Datacard", "Mar1", cntDataCard.txtMar1.Text)
        INI.INIWrite(INIPath, "Datacard", "Mar2", cntDataCard.txtMar2.Text)
        INI.INIWrite(INIPath, "Datacard", "Mar3", cntDataCard.txtMar3.Text)
        INI.INIWrite(INIPath, "Datacard", "Mar4", cntDataCard.txtMar4.Text)
        INI.INIWrite(INIPath, "Datacard", "Dr1", cntDataCard.txtDr1.Text)
        INI.INIWrite(INIPath, "Datacard", "Dr2", cntDataCard.txtDr2.Text)
        INI.INIWrite(INIPath, "Datacard", "Dr3", cntDataCard.txtDr3.Text)
        INI.INIWrite(INIPath, "Datacard", "Dr4", cntDataCard.txtDr4.Text)
        INI.INIWrite(INIPath, "Datacard", "Dor1", cntDataCard.txtDor1.Text)
        INI.INIWrite(INIPath, "Datacard", "Dor2", cntDataCard.txtDor2.Text)
        INI.INIWrite(INIPath, "Datacard", "Dor3", cntDataCard.txtDor3.Text)
        INI.INIWrite(INIPath, "Datacard", "Dor4", cntDataCard.txtDor4.Text)
        ' CommCard gets its own Swing key from blnSwing, separate from the blnSwingFlpn value
        ' stored under Datacard's Swing.
        INI.INIWrite(INIPath, "CommCard", "Swing", CStr(cntDataCard.blnSwing))

        'popup
        INI.INIWrite(INIPath, "PopUp", "Ref", CStr(cntPopUp.blnRef))
        INI.INIWrite(INIPath, "PopUp", "Profile", CStr(cntPopUp.blnProfile))
        INI.INIWrite(INIPath, "PopUp", "Bomb", CStr(cntPopUp.blnBomb))
        INI.INIWrite(INIPath, "PopUp", "IngressAlt", CStr(cntPopUp.intIngressAlt))
        INI.INIWrite(INIPath, "PopUp", "DiveAngle", CStr(cntPopUp.intDiveAngleDeg))
        INI.INIWrite(INIPath, "PopUp", "CAS", CStr(cntPopUp.intCAS))
        INI.INIWrite(INIPath, "PopUp", "ReleaseHeight", CStr(cntPopUp.intReleaseHeight))
        INI.INIWrite(INIPath, "PopUp", "TrackingTime", CStr(cntPopUp.intTrackingTime))
        ' dblPullingGs is a Double, and CStr formats it with the current culture, so 4.5 can be
        ' written as "4,5" on a comma-decimal system. Whatever reads the key back must use the
        ' same culture.
        INI.INIWrite(INIPath, "PopUp", "PullingGs", CStr(cntPopUp.dblPullingGs))
        ' Turn is stored here as a trackbar position, while the HADB section stores its turn as a
        ' direction string.
        INI.INIWrite(INIPath, "PopUp", "Turn", CStr(cntPopUp.trbTurn.Value))
        INI.INIWrite(INIPath, "PopUp", "AttackHdg", CStr(cntPopUp.intAttackHeadingDeg))
        INI.INIWrite(INIPath, "PopUp", "VIPtoPUP", CStr(cntPopUp.intVIPtoPUPswitch))
        ' CInt turns the check state into 0, 1 or 2 before CStr, which gives the same digits as
        ' the direct CStr used in the Map section.
        INI.INIWrite(INIPath, "PopUp", "OA2atAO", CStr(CInt(cntPopUp.chbOA2.CheckState)))
        ' NumericUpDown.Value is a Decimal, so a whole-number waypoint such as 3 is written as
        ' "3".
        INI.INIWrite(INIPath, "PopUp", "Waypoint", CStr(cntPopUp.numWaypoint.Value))
        'hadb
        INI.INIWrite(INIPath, "HADB", "Bomb", CStr(cntHADB.blnBomb))
        INI.INIWrite(INIPath, "HADB", "DiveAngle", CStr(cntHADB.intDiveAngleDeg))
        INI.INIWrite(INIPath, "HADB", "CAS", CStr(cntHADB.intCAS))
        INI.INIWrite(INIPath, "HADB", "ReleaseHeight", CStr(cntHADB.intReleaseHeight))
        INI.INIWrite(INIPath, "HADB", "TrackingTime", CStr(cntHADB.intTrackingTime))
        INI.INIWrite(INIPath, "HADB", "IngressCAS", CStr(cntHADB.intIngressCAS))
        INI.INIWrite(INIPath, "HADB", "PullingGs", CStr(cntHADB.intPullingGs))
        ' strTurnDirection and strHighLow are written as stored strings with no conversion, so
        ' their exact spelling is what gets saved.
        INI.INIWrite(INIPath, "HADB", "Turn", cntHADB.strTurnDirection)
        INI.INIWrite(INIPath, "HADB", "VRPtoPUP", CStr(cntHADB.intVRPtoVRPPUPnm))
        INI.INIWrite(INIPath, "HADB", "AngleOff", CStr(cntHADB.intAngleOff))
        INI.INIWrite(INIPath, "HADB", "AttackHdg", CStr(cntHADB.intAttackHeadingDeg))
        INI.INIWrite(INIPath, "HADB", "HighLow", cntHADB.strHighLow)
        INI.INIWrite(INIPath, "HADB", "Waypoint", CStr(cntHADB.numWaypoint.Value))

        'toss
        INI.INIWrite(INIPath, "TOSS", "Ref", CStr(cntTOSS.blnRef))
        ' The three TOSS flags, blnRef, blnDelivery and blnLAT, are saved side by side as "True"
        ' or "False".
        INI.INIWrite(INIPath, "TOSS", "Delivery", CStr(cntTOSS.blnDelivery))
        INI.INIWrite(INIPath, "TOSS", "LAT", CStr(cntTOSS.blnLAT))
        INI.INIWrite(INIPath, "TOSS", "DiveAngle", CStr(cntTOSS.intDiveAngleDeg))
        INI.INIWrite(INIPath, "TOSS", "IngressCAS", CStr(cntTOSS.intIngressCAS))
        INI.INIWrite(INIPath, "TOSS", "IngressHeight", CStr(cntTOSS.intIngressHeight))
        INI.INIWrite(INIPath, "TOSS", "PullingGs", CStr(cntTOSS.intPullingGs))
        INI.INIWrite(INIPath, "TOSS", "Turn", CStr(cntTOSS.trbTurn.Value))
        ' The distance to the pull-up point is saved under the key OA2toPUP from intOA2toVRPPUPnm,
        ' so the key name and the field name differ.
        INI.INIWrite(INIPath, "TOSS", "OA2toPUP", CStr(cntTOSS.intOA2toVRPPUPnm))
        INI.INIWrite(INIPath, "TOSS", "ReleaseAngle", CStr(cntTOSS.intReleaseAngleDeg))
        INI.INIWrite(INIPath, "TOSS", "ReleaseCAS", CStr(cntTOSS.intReleaseCAS))
        INI.INIWrite(INIPath, "TOSS", "ReleaseHeight", CStr(cntTOSS.intReleaseHeight))
        INI.INIWrite(INIPath, "TOSS", "AngleOff", CStr(cntTOSS.intAngleOff))
        INI.INIWrite(INIPath, "TOSS", "AttackHdg", CStr(cntTOSS.intAttackHeadingDeg))
        INI.INIWrite(INIPath, "TOSS", "Waypoint", CStr(cntTOSS.numWaypoint.Value))

        'performance
        INI.INIWrite(INIPath, "Performance", "Apt", cntPerformance.lblAPT_VAL.Text)
        INI.INIWrite(INIPath, "Performance", "Rwy", cntPerformance.cboRWY.Text)
        INI.INIWrite(INIPath, "Performance", "Temp", cntPerformance.txtTemp.Text)
        INI.INIWrite(INIPath, "Performance", "Type", CStr(cntPerformance.cboType.SelectedIndex))
        ' Pitch stores the selected item converted by CStr, not its index, so it depends on the
        ' item text and not its position in the list.
        INI.INIWrite(INIPath, "Performance", "Pitch", CStr(cntPerformance.cboPitch.SelectedItem))
        INI.INIWrite(INIPath, "Performance", "Power", CStr(cntPerformance.cboPower.SelectedIndex))
        INI.INIWrite(INIPath, "Performance", "CruiseAlt", cntPerformance.txtCruiseAlt.Text)

    End Sub
End Class
