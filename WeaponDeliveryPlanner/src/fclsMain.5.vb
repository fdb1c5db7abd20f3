' Saves the main form's current settings to a Setup.ini file in the program folder. WriteSetup
' reads values from the form's own fields and controls and from the child panels cntDataCard,
' cntPopUp, cntHADB, cntTOSS and cntPerformance. It writes each value as a key in the sections
' Main, Map, Datacard, CommCard, PopUp, HADB, TOSS and Performance, and in Kneeboard only when a
' version check passes. Every write goes through one clsIni instance and the same path, so the
' section and key names used here set the file layout that any reader must follow.
Imports System.IO

Imports WeaponDeliveryPlanner.WorldMapLib

Imports WeaponDeliveryPlanner.My.Resources
Imports WeaponDeliveryPlanner.Extensions

Partial Public Class fclsMain
    Inherits System.Windows.Forms.Form

    ' Declare variable for saving window location

#Region " Write setup "

    ''' <summary>
    ''' Writes every setting in a fixed order with one INIWrite call per key. Most values go through
    ''' CStr first, so numbers, Booleans and enum states are stored as text. The method has no
    ''' return value and does not catch errors, so any exception thrown by INIWrite passes to the
    ''' caller.
    ''' </summary>
    Public Sub WriteSetup()
        Dim clsIniFile As New clsIni

        ' The backslash and file name are appended here, so ProgramPath is expected to have no
        ' trailing separator.
        Dim INIfile As String = ProgramPath & "\Setup.ini"

        clsIniFile.INIWrite(INIfile, "Main", "Version", blnVersion)
        clsIniFile.INIWrite(INIfile, "Main", "Screen", Screen)
        clsIniFile.INIWrite(INIfile, "Main", "SaveLoc", CStr(blnSaveLoc))

        ' The window position is written only when saving the location is enabled. When it is
        ' False, this method does not touch StartLocX or StartLocY.
        If blnSaveLoc = True Then
            clsIniFile.INIWrite(INIfile, "Main", "StartLocX", CStr(Me.Location.X))
            clsIniFile.INIWrite(INIfile, "Main", "StartLocY", CStr(Me.Location.Y))
        End If

        ' The theater is stored twice: as its numeric ID and as the selected database name.
        clsIniFile.INIWrite(INIfile, "Main", "Theater", CStr(intTheaterID))
        clsIniFile.INIWrite(INIfile, "Main", "SelTheater", ThrDatabaseName)
        clsIniFile.INIWrite(INIfile, "Main", "Program", strSelectionFlag)
        clsIniFile.INIWrite(INIfile, "Main", "DatacardDir", DataCardPath)
        clsIniFile.INIWrite(INIfile, "Main", "FalconDir", strFalconDir)
        clsIniFile.INIWrite(INIfile, "Main", "FalconKey", FoundKeyName)
        clsIniFile.INIWrite(INIfile, "Main", "PrevObjDir", prevObjectdir)
        clsIniFile.INIWrite(INIfile, "Main", "TdfLoc", strTdfLoc)
        clsIniFile.INIWrite(INIfile, "Main", "Mission", strMissionFile)
        clsIniFile.INIWrite(INIfile, "Main", "TE", strLastTeFile)
        clsIniFile.INIWrite(INIfile, "Main", "Camp", strLastCampFile)
        clsIniFile.INIWrite(INIfile, "Main", "CamTeTrn", CamTeTrn)
        clsIniFile.INIWrite(INIfile, "Main", "Username", strUserName)
        clsIniFile.INIWrite(INIfile, "Main", "CallsignFile", strCallsignFile)
        clsIniFile.INIWrite(INIfile, "Main", "Country", CStr(intCountryID))
        clsIniFile.INIWrite(INIfile, "Main", "Airport", CStr(intAirportID))
        clsIniFile.INIWrite(INIfile, "Main", "Briefing", cntDataCard.BriefingfName)
        clsIniFile.INIWrite(INIfile, "Main", "DataCard", strLastDataCardFile)
        ' Four flight member values are packed into one comma-separated key in the order lead,
        ' wing 1, element, wing 4. For example, 3, 7, 12 and 0 give "3,7,12,0". A reader must
        ' split on commas and keep that order.
        clsIniFile.INIWrite(INIfile, "Main", "Names", CStr(intLead) & "," & CStr(intWing1) & "," & CStr(intElement) & "," & CStr(intWing4))

        clsIniFile.INIWrite(INIfile, "Main", "ATIS", cntDataCard.blnAtis)
        clsIniFile.INIWrite(INIfile, "Main", "KmSm", cntDataCard.blnKmSm)

        clsIniFile.INIWrite(INIfile, "Main", "Timer", CStr(blnCloseAfterTimer))

        clsIniFile.INIWrite(INIfile, "Main", "Side", CStr(Side))
        clsIniFile.INIWrite(INIfile, "Main", "SavePicSize", CStr(blnSavePicSize))
        clsIniFile.INIWrite(INIfile, "Main", "ShowTooltips", CStr(blnToolTips))
        ' The five recent TE files go to Recent0 through Recent4, and the five recent campaign
        ' files follow at Recent5 through Recent9. Campaign index 0 becomes Recent5. Both arrays
        ' need at least five elements, because index 4 is read directly.
        clsIniFile.INIWrite(INIfile, "Main", "Recent0", arrRecentTeList(0))
        clsIniFile.INIWrite(INIfile, "Main", "Recent1", arrRecentTeList(1))
        clsIniFile.INIWrite(INIfile, "Main", "Recent2", arrRecentTeList(2))
        clsIniFile.INIWrite(INIfile, "Main", "Recent3", arrRecentTeList(3))
        clsIniFile.INIWrite(INIfile, "Main", "Recent4", arrRecentTeList(4))

        clsIniFile.INIWrite(INIfile, "Main", "Recent5", arrRecentCampList(0))
        clsIniFile.INIWrite(INIfile, "Main", "Recent6", arrRecentCampList(1))
        clsIniFile.INIWrite(INIfile, "Main", "Recent7", arrRecentCampList(2))
        clsIniFile.INIWrite(INIfile, "Main", "Recent8", arrRecentCampList(3))
        clsIniFile.INIWrite(INIfile, "Main", "Recent9", arrRecentCampList(4))

        clsIniFile.INIWrite(INIfile, "Main", "ATOexp", CStr(AtoExp))
        clsIniFile.INIWrite(INIfile, "Main", "AutoLoadLastMission", CStr(AutoLoadLastMission))

        clsIniFile.INIWrite(INIfile, "Main", "KneeUpdater", CStr(blnKneeUpdater))
        clsIniFile.INIWrite(INIfile, "Main", "HeliosNaming", CStr(blnHelios))

        ' The Map section stores the colour list's SelectedIndex rather than its text, so the
        ' value is -1 when nothing is selected.
        clsIniFile.INIWrite(INIfile, "Map", "TextColor", CStr(cboTextColor.SelectedIndex))
        ' Each map checkbox is saved as CStr of its CheckState. VB converts the enum to its
        ' number, so Unchecked, Checked and Indeterminate become "0", "1" and "2".
        clsIniFile.INIWrite(INIfile, "Map", "Bullseye", CStr(chbBullsEye.CheckState))
        clsIniFile.INIWrite(INIfile, "Map", "WhiteMap", CStr(chbWhiteMap.CheckState))
        clsIniFile.INIWrite(INIfile, "Map", "UseLargeMap", CStr(blnLargeMap))
        clsIniFile.INIWrite(INIfile, "Map", "Airports", CStr(chbApt.CheckState))
        clsIniFile.INIWrite(INIfile, "Map", "Strips", CStr(chbAirstrips.CheckState))
        clsIniFile.INIWrite(INIfile, "Map", "AirportsName", CStr(chbAptName.CheckState))
        clsIniFile.INIWrite(INIfile, "Map", "Vortac", CStr(chbShowVortac.CheckState))
        ' The fill opacity is the trackbar's raw Value, with no scaling.
        clsIniFile.INIWrite(INIfile, "Map", "Opacity", CStr(trbFill.Value))
        clsIniFile.INIWrite(INIfile, "Map", "SA2", CStr(chbSA2.CheckState))
        clsIniFile.INIWrite(INIfile, "Map", "SA3", CStr(chbSA3.CheckState))
        clsIniFile.INIWrite(INIfile, "Map", "SA4", CStr(chbSA4.CheckState))
        clsIniFile.INIWrite(INIfile, "Map", "SA5", CStr(chbSA5.CheckState))
        clsIniFile.INIWrite(INIfile, "Map", "SA6", CStr(chbSA6.CheckState))
        clsIniFile.INIWrite(INIfile, "Map", "SA8", CStr(chbSA8.CheckState))
        clsIniFile.INIWrite(INIfile, "Map", "SA10", CStr(chbSA10.CheckState))
        clsIniFile.INIWrite(INIfile, "Map", "SA11", CStr(chbSA11.CheckState))
        clsIniFile.INIWrite(INIfile, "Map", "SA12", CStr(chbSA12.CheckState))
        clsIniFile.INIWrite(INIfile, "Map", "SA13", CStr(chbSA13.CheckState))
        clsIniFile.INIWrite(INIfile, "Map", "SA15", CStr(chbSA15.CheckState))
        clsIniFile.INIWrite(INIfile, "Map", "SA17", CStr(chbSA17.CheckState))
        ' This key is named "2S6" but its value comes from chbSA19, so code that loads the setting
        ' must pair that key with that checkbox.
        clsIniFile.INIWrite(INIfile, "Map", "2S6", CStr(chbSA19.CheckState))
        clsIniFile.INIWrite(INIfile, "Map", "Chapparal", CStr(chbChapparal.CheckState))
        clsIniFile.INIWrite(INIfile, "Map", "Crotale", CStr(chbCrotale.CheckState))
        clsIniFile.INIWrite(INIfile, "Map", "Roland", CStr(chbRoland.CheckState))
        clsIniFile.INIWrite(INIfile, "Map", "SkyGuard", CStr(chbSkyGuard.CheckState))
        clsIniFile.INIWrite(INIfile, "Map", "Nike", CStr(chbNike.CheckState))
        clsIniFile.INIWrite(INIfile, "Map", "Hawk", CStr(chbHawk.CheckState))
        clsIniFile.INIWrite(INIfile, "Map", "Patriot", CStr(chbPatriot.CheckState))


        ' The two search radar options are separate keys, one for each checkbox.
        clsIniFile.INIWrite(INIfile, "Map", "SearchRadar", CStr(chbSearch.CheckState))
        clsIniFile.INIWrite(INIfile, "Map", "SearchRadarLarge", CStr(chbSearchLarge.CheckState))


        ' Datacard values are taken from the text boxes exactly as typed, so an empty box is
        ' written as an empty value.
        clsIniFile.INIWrite(INIfile, "Datacard", "Swing", cntDataCard.blnSwingFlpn)
        clsIniFile.INIWrite(INIfile, "Datacard", "SetRange", cntDataCard.intSetRange)
        clsIniFile.INIWrite(INIfile, "Datacard", "Ews1", cntDataCard.txtEws1.Text)
        clsIniFile.INIWrite(INIfile, "Datacard", "Ews2", cntDataCard.txtEws2.Text)
        clsIniFile.INIWrite(INIfile, "Datacard", "Ews3", cntDataCard.txtEws3.Text)
        clsIniFile.INIWrite(INIfile, "Datacard", "Ews4", cntDataCard.txtEws4.Text)
        clsIniFile.INIWrite(INIfile, "Datacard", "Ews5", cntDataCard.txtEws5.Text)
        clsIniFile.INIWrite(INIfile, "Datacard", "Ews6", cntDataCard.txtEws6.Text)
        clsIniFile.INIWrite(INIfile, "Datacard", "Class1", cntDataCard.txtClass1.Text)
        clsIniFile.INIWrite(INIfile, "Datacard", "Class2", cntDataCard.txtClass2.Text)
        clsIniFile.INIWrite(INIfile, "Datacard", "Class3", cntDataCard.txtClass3.Text)
        clsIniFile.INIWrite(INIfile, "Datacard", "Class4", cntDataCard.txtClass4.Text)
        clsIniFile.INIWrite(INIfile, "Datacard", "Mtr1", cntDataCard.txtMtr1.Text)
        clsIniFile.INIWrite(INIfile, "Datacard", "Mtr2", cntDataCard.txtMtr2.Text)
        clsIniFile.INIWrite(INIfile, "Datacard", "Mtr3", cntDataCard.txtMtr3.Text)
        clsIniFile.INIWrite(INIfile, "Datacard", "Mtr4", cntDataCard.txtMtr4.Text)
        clsIniFile.INIWrite(INIfile, "Datacard", "Fr1", cntDataCard.txtFr1.Text)
        clsIniFile.INIWrite(INIfile, "Datacard", "Fr2", cntDataCard.txtFr2.Text)
        clsIniFile.INIWrite(INIfile, "Datacard", "Fr3", cntDataCard.txtFr3.Text)
        clsIniFile.INIWrite(INIfile, "Datacard", "Fr4", cntDataCard.txtFr4.Text)
        clsIniFile.INIWrite(INIfile, "Datacard", "Mar1", cntDataCard.txtMar1.Text)
        clsIniFile.INIWrite(INIfile, "Datacard", "Mar2", cntDataCard.txtMar2.Text)
        clsIniFile.INIWrite(INIfile, "Datacard", "Mar3", cntDataCard.txtMar3.Text)
        clsIniFile.INIWrite(INIfile, "Datacard", "Mar4", cntDataCard.txtMar4.Text)
        clsIniFile.INIWrite(INIfile, "Datacard", "Dr1", cntDataCard.txtDr1.Text)
        clsIniFile.INIWrite(INIfile, "Datacard", "Dr2", cntDataCard.txtDr2.Text)
        clsIniFile.INIWrite(INIfile, "Datacard", "Dr3", cntDataCard.txtDr3.Text)
        clsIniFile.INIWrite(INIfile, "Datacard", "Dr4", cntDataCard.txtDr4.Text)
        clsIniFile.INIWrite(INIfile, "Datacard", "Dor1", cntDataCard.txtDor1.Text)
        clsIniFile.INIWrite(INIfile, "Datacard", "Dor2", cntDataCard.txtDor2.Text)
        clsIniFile.INIWrite(INIfile, "Datacard", "Dor3", cntDataCard.txtDor3.Text)
        clsIniFile.INIWrite(INIfile, "Datacard", "Dor4", cntDataCard.txtDor4.Text)

        ' CommCard Swing comes from blnSwing, which is a different field from blnSwingFlpn used
        ' for the Datacard Swing key.
        clsIniFile.INIWrite(INIfile, "CommCard", "Swing", CStr(cntDataCard.blnSwing))

        clsIniFile.INIWrite(INIfile, "PopUp", "Ref", CStr(cntPopUp.blnRef))
        clsIniFile.INIWrite(INIfile, "PopUp", "Profile", CStr(cntPopUp.blnProfile))
        clsIniFile.INIWrite(INIfile, "PopUp", "Bomb", CStr(cntPopUp.blnBomb))
        ' IngressAlt stores the trackbar position times 100. A position of 25 is written as
        ' "2500", so restoring it means dividing by 100 before setting the trackbar.
        clsIniFile.INIWrite(INIfile, "PopUp", "IngressAlt", CStr(cntPopUp.trbIngressHeight.Value * 100))
        clsIniFile.INIWrite(INIfile, "PopUp", "DiveAngle", CStr(cntPopUp.intDiveAngleDeg))
        clsIniFile.INIWrite(INIfile, "PopUp", "CAS", CStr(cntPopUp.intCAS))
        clsIniFile.INIWrite(INIfile, "PopUp", "ReleaseHeight", CStr(cntPopUp.intReleaseHeight))
        clsIniFile.INIWrite(INIfile, "PopUp", "TrackingTime", CStr(cntPopUp.intTrackingTime))
        ' PullingGs is a Double here, and CStr formats it with the current culture. A value of 4.5
        ' can be written as "4,5" where the comma is the decimal separator.
        clsIniFile.INIWrite(INIfile, "PopUp", "PullingGs", CStr(cntPopUp.dblPullingGs))
        clsIniFile.INIWrite(INIfile, "PopUp", "Turn", CStr(cntPopUp.trbTurn.Value))
        clsIniFile.INIWrite(INIfile, "PopUp", "AttackHdg", CStr(cntPopUp.intAttackHeadingDeg))
        clsIniFile.INIWrite(INIfile, "PopUp", "VIPtoPUP", cntPopUp.intVIPtoPUPswitch)
        clsIniFile.INIWrite(INIfile, "PopUp", "OA2atAO", CStr(cntPopUp.chbOA2.CheckState))
        ' The waypoint is the NumericUpDown's Decimal Value converted to text.
        clsIniFile.INIWrite(INIfile, "PopUp", "Waypoint", CStr(cntPopUp.numWaypoint.Value))

        ' HADB mostly mirrors the PopUp keys and adds IngressCAS, VRPtoPUP, AngleOff and HighLow.
        ' Its turn direction and high/low choice are stored as strings, not as numbers.
        clsIniFile.INIWrite(INIfile, "HADB", "Bomb", CStr(cntHADB.blnBomb))
        clsIniFile.INIWrite(INIfile, "HADB", "DiveAngle", CStr(cntHADB.intDiveAngleDeg))
        clsIniFile.INIWrite(INIfile, "HADB", "CAS", CStr(cntHADB.intCAS))
        clsIniFile.INIWrite(INIfile, "HADB", "ReleaseHeight", CStr(cntHADB.intReleaseHeight))
        clsIniFile.INIWrite(INIfile, "HADB", "TrackingTime", CStr(cntHADB.intTrackingTime))
        clsIniFile.INIWrite(INIfile, "HADB", "IngressCAS", CStr(cntHADB.intIngressCAS))
        clsIniFile.INIWrite(INIfile, "HADB", "PullingGs", CStr(cntHADB.intPullingGs))
        clsIniFile.INIWrite(INIfile, "HADB", "Turn", cntHADB.strTurnDirection)
        clsIniFile.INIWrite(INIfile, "HADB", "VRPtoPUP", CStr(cntHADB.intVRPtoVRPPUPnm))
        clsIniFile.INIWrite(INIfile, "HADB", "AngleOff", CStr(cntHADB.intAngleOff))
        clsIniFile.INIWrite(INIfile, "HADB", "AttackHdg", CStr(cntHADB.intAttackHeadingDeg))
        clsIniFile.INIWrite(INIfile, "HADB", "HighLow", cntHADB.strHighLow)
        clsIniFile.INIWrite(INIfile, "HADB", "Waypoint", CStr(cntHADB.numWaypoint.Value))

        ' TOSS stores three Boolean flags, Ref, Delivery and LAT, followed by the ingress, release
        ' and attack geometry values.
        clsIniFile.INIWrite(INIfile, "TOSS", "Ref", CStr(cntTOSS.blnRef))
        clsIniFile.INIWrite(INIfile, "TOSS", "Delivery", CStr(cntTOSS.blnDelivery))
        clsIniFile.INIWrite(INIfile, "TOSS", "LAT", CStr(cntTOSS.blnLAT))
        clsIniFile.INIWrite(INIfile, "TOSS", "DiveAngle", CStr(cntTOSS.intDiveAngleDeg))
        clsIniFile.INIWrite(INIfile, "TOSS", "IngressCAS", CStr(cntTOSS.intIngressCAS))
        clsIniFile.INIWrite(INIfile, "TOSS", "IngressHeight", CStr(cntTOSS.intIngressHeight))
        clsIniFile.INIWrite(INIfile, "TOSS", "PullingGs", CStr(cntTOSS.intPullingGs))
        clsIniFile.INIWrite(INIfile, "TOSS", "Turn", cntTOSS.strTurn)
        clsIniFile.INIWrite(INIfile, "TOSS", "OA2toPUP", CStr(cntTOSS.intOA2toVRPPUPnm))
        clsIniFile.INIWrite(INIfile, "TOSS", "ReleaseAngle", CStr(cntTOSS.intReleaseAngleDeg))
        clsIniFile.INIWrite(INIfile, "TOSS", "ReleaseCAS", CStr(cntTOSS.intReleaseCAS))
        clsIniFile.INIWrite(INIfile, "TOSS", "ReleaseHeight", CStr(cntTOSS.intReleaseHeight))
        clsIniFile.INIWrite(INIfile, "TOSS", "AngleOff", CStr(cntTOSS.intAngleOff))
        clsIniFile.INIWrite(INIfile, "TOSS", "AttackHdg", CStr(cntTOSS.intAttackHeadingDeg))
        clsIniFile.INIWrite(INIfile, "TOSS", "Waypoint", CStr(cntTOSS.numWaypoint.Value))

        ' The airport comes from a label's displayed text and the runway from the combo box's
        ' text, so both are saved exactly as shown on screen.
        clsIniFile.INIWrite(INIfile, "Performance", "Apt", cntPerformance.lblAPT_VAL.Text)
        clsIniFile.INIWrite(INIfile, "Performance", "Rwy", cntPerformance.cboRWY.Text)
        clsIniFile.INIWrite(INIfile, "Performance", "Temp", cntPerformance.txtTemp.Text)
        clsIniFile.INIWrite(INIfile, "Performance", "Type", CStr(cntPerformance.cboType.SelectedIndex))
        ' Pitch saves the selected item converted to text, while Type and Power save indexes. With
        ' no selection, CStr of Nothing gives an empty string.
        clsIniFile.INIWrite(INIfile, "Performance", "Pitch", CStr(cntPerformance.cboPitch.SelectedItem))
        clsIniFile.INIWrite(INIfile, "Performance", "Power", CStr(cntPerformance.cboPower.SelectedIndex))
        clsIniFile.INIWrite(INIfile, "Performance", "TaxiFuel", CStr(cntPerformance.numTaxiFuel.Value))
        clsIniFile.INIWrite(INIfile, "Performance", "CruiseAlt", cntPerformance.txtCruiseAlt.Text)

        ' The Kneeboard section is written only when both conditions hold. MinorPart 36 with Build
        ' 21000 writes it, but MinorPart 40 with Build 20000 skips it. When it is skipped, no
        ' Kneeboard key is written by this method.
        If MinorPart >= 35 And Build >= 20777 Then
            clsIniFile.INIWrite(INIfile, "Kneeboard", "KneeboardLastFile", cntDataCard.KneeboardLastFile)

            ' Sixteen left slots use indexes 0 to 15 and are saved under keys numbered 1 to 16, so
            ' slot 0 becomes Left1. Slot numbers are written first and file names in a second
            ' loop. KneeboardLeft must hold at least 16 entries.
            For Left As Integer = 0 To 15
                clsIniFile.INIWrite(INIfile, "Kneeboard", "Left" & CStr(Left + 1), CStr(cntDataCard.KneeboardLeft(Left).Nr))
            Next
            For Left As Integer = 0 To 15
                clsIniFile.INIWrite(INIfile, "Kneeboard", "LeftFile" & CStr(Left + 1), cntDataCard.KneeboardLeft(Left).File)
            Next
            ' The right kneeboard follows the same pattern, with indexes 0 to 15 saved as Right1
            ' to Right16 and RightFile1 to RightFile16. KneeboardRight also needs at least 16
            ' entries.
            For Right As Integer = 0 To 15
                clsIniFile.INIWrite(INIfile, "Kneeboard", "Right" & CStr(Right + 1), CStr(cntDataCard.KneeboardRight(Right).Nr))
            Next
            For Right As Integer = 0 To 15
                clsIniFile.INIWrite(INIfile, "Kneeboard", "RightFile" & CStr(Right + 1), cntDataCard.KneeboardRight(Right).File)
            Next


        End If

    End Sub
#End Region



End Class
