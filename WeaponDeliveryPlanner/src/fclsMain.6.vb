' Loads the user's saved settings from Setup.ini in the program folder into this form's fields,
' its map controls and the cntDataCard and cntDTC panels. Setup reads each key with clsIni.INIRead
' and assigns it straight to a Boolean, Integer, string, CheckState or control property, relying
' on Option Strict Off for the implicit conversion. Most reads sit in their own Try, so a value
' that fails to convert gets a fixed default while the remaining settings still load. Flags are
' assigned before the panel methods called after them, and the Falcon key lookup runs last with
' the resolved Falcon folder.
Option Strict Off
Option Explicit On

Imports BMS.clsIni
Imports System.IO
Imports System.Math
Imports BMS.Location
Imports dcsbios
Imports IL.DevIL
Imports WeaponDeliveryPlanner.VB6_Support
Partial Public Class fclsMain
    Inherits System.Windows.Forms.Form

#Region " Setup "

    ''' <summary>
    ''' Reads every setting in a fixed order. Most text flags count as on when they equal "true" in
    ''' any case or "1". Anything else, including an empty value, counts as off unless a specific
    ''' default says otherwise.
    ''' </summary>
    Private Sub Setup()
        Dim strIniFile As String = ProgramPath & "\Setup.ini"
        ' Without the file nothing is read, so every field keeps the value it had before Setup ran
        ' and the form stays where it was.
        If Not File.Exists(strIniFile) Then
            MsgBox("File does Not exists:  " & strIniFile, MsgBoxStyle.Critical)
            Return
        End If

        Dim iniSetup As clsIni = New clsIni()
        Dim strModerator As String
        Dim strSaveLoc As String
        Dim strCamTeTrn As String
        Dim strTooltips As String
        Dim strATOexp As String
        Dim strKneebord As String
        Dim strHelios As String
        Dim strSwingFP As String
        Dim strSetRG As String
        Dim strSwing As String

        Try
            ' Under Option Strict Off the text is converted to the field's type on assignment.
            ' Text that cannot convert throws, and the Catch supplies the default; every Try in
            ' this method follows this pattern.
            blnVersion = iniSetup.INIRead(strIniFile, "Main", "Version")
        Catch ex As Exception
            blnVersion = True
        End Try

        Try
            Screen = iniSetup.INIRead(strIniFile, "Main", "Screen")
        Catch ex As Exception
            Screen = 1280
        End Try

        Try
            intTheaterID = iniSetup.INIRead(strIniFile, "Main", "Theater")
        Catch ex As Exception
            intTheaterID = 0
        End Try

        Try
            strModerator = iniSetup.INIRead(strIniFile, "Main", "Moderator")
            strModerator = Trim(strModerator)
            ' Trimming first lets " TRUE " count as on. Any other text, such as "yes", gives
            ' False.
            If LCase(strModerator) = "true" Or strModerator = "1" Then
                Moderator = True
            Else
                Moderator = False
            End If
        Catch ex As Exception
            Moderator = False
        End Try

        ' No Try and no default here; the theater name is used exactly as INIRead returns it.
        ThrDatabaseName = iniSetup.INIRead(strIniFile, "Main", "SelTheater")

        Try
            strSaveLoc = iniSetup.INIRead(strIniFile, "Main", "SaveLoc")
        Catch ex As Exception
            strSaveLoc = "True"
        End Try

        ' Unlike the other flags, this test is case-sensitive and untrimmed: "True" or "1" turn it
        ' on, while "true" leaves it off. A failed read defaults to "True", so the flag is on.
        If strSaveLoc = "True" Or strSaveLoc = "1" Then
            blnSaveLoc = True
        Else
            blnSaveLoc = False
        End If

        Try
            StartLoc.X = iniSetup.INIRead(strIniFile, "Main", "StartLocX")
        Catch ex As Exception
            StartLoc.X = 0
        End Try

        Try
            StartLoc.Y = iniSetup.INIRead(strIniFile, "Main", "StartLocY")
        Catch ex As Exception
            StartLoc.Y = 0
        End Try

        ' A coordinate below -10000 on either axis discards both, so X = -32000 with Y = 200 puts
        ' the window at (0, 0).
        If StartLoc.X < -10000 Or StartLoc.Y < -10000 Then
            StartLoc.X = 0
            StartLoc.Y = 0
        End If

        ' The position is applied whether blnSaveLoc is on or off; the flag is only set above, not
        ' tested before moving the window.
        Me.Location = New System.Drawing.Point(StartLoc.X, StartLoc.Y)

        strProgram = iniSetup.INIRead(strIniFile, "Main", "Program")

        DataCardPath = iniSetup.INIRead(strIniFile, "Main", "DatacardDir")

        ' An empty entry falls back to the DataCards folder under the program path, and that
        ' default ends with a backslash.
        If DataCardPath = "" Then
            DataCardPath = ProgramPath & "\DataCards\"
        End If
        ' The card's Load ran before this read, so its backgrounds come from this folder now.
        cntDataCard.LoadBackgroundPics()

        strLastFalconDir = iniSetup.INIRead(strIniFile, "Main", "FalconDir")

        ' An empty Falcon folder falls back to the program folder, and this resolved folder is
        ' what FalconKey receives at the end of Setup.
        If strLastFalconDir = "" Then
            strLastFalconDir = ProgramPath
        End If
        Dim strFalconExe As String = strLastFalconDir & "\Launcher.exe"

        Try
            FoundKeyName = iniSetup.INIRead(strIniFile, "Main", "FalconKey")
        Catch ex As Exception
            FoundKeyName = ""
        End Try

        prevObjectdir = iniSetup.INIRead(strIniFile, "Main", "PrevObjDir")

        ' These paths and file names are stored as raw text with no default, so an empty entry
        ' stays empty.
        strTdfLoc = iniSetup.INIRead(strIniFile, "Main", "TdfLoc")
        strMissionFile = iniSetup.INIRead(strIniFile, "Main", "Mission")
        strLastTeFile = iniSetup.INIRead(strIniFile, "Main", "TE")
        strLastCampFile = iniSetup.INIRead(strIniFile, "Main", "Camp")
        strCamTeTrn = iniSetup.INIRead(strIniFile, "Main", "CamTeTrn")
        ' Only a numeric CamTeTrn is assigned; other text sets it to 0.
        If IsNumeric(strCamTeTrn) Then
            CamTeTrn = strCamTeTrn
        Else
            CamTeTrn = 0
        End If

        strLastDataCardFile = iniSetup.INIRead(strIniFile, "Main", "DataCard")
        strUserName = iniSetup.INIRead(strIniFile, "Main", "Username")
        ' The pilot name on the DTC panel is filled straight from the username entry.
        cntDTC.lblPilotName.Text = strUserName
        strCallsignFile = iniSetup.INIRead(strIniFile, "Main", "CallsignFile")

        Try
            ' Country and airport ids fall back to 0 when their entries fail to convert.
            intCountryID = iniSetup.INIRead(strIniFile, "Main", "Country")
        Catch ex As Exception
            intCountryID = 0
        End Try

        Try
            intAirportID = iniSetup.INIRead(strIniFile, "Main", "Airport")
        Catch ex As Exception
            intAirportID = 0
        End Try

        Try
            ' On a failed read, the ATIS and KmSm flags on the data card default to True and the
            ' close-after-timer flag to False.
            cntDataCard.blnAtis = iniSetup.INIRead(strIniFile, "Main", "ATIS")
        Catch ex As Exception
            cntDataCard.blnAtis = True
        End Try

        Try
            cntDataCard.blnKmSm = iniSetup.INIRead(strIniFile, "Main", "KmSm")
        Catch ex As Exception
            cntDataCard.blnKmSm = True
        End Try

        Try
            blnCloseAfterTimer = iniSetup.INIRead(strIniFile, "Main", "Timer")
        Catch ex As Exception
            blnCloseAfterTimer = False
        End Try

        cntDataCard.BriefingfName = iniSetup.INIRead(strIniFile, "Main", "Briefing")
        strNames = iniSetup.INIRead(strIniFile, "Main", "Names")

        Try
            Side = iniSetup.INIRead(strIniFile, "Main", "Side")
        Catch ex As Exception
            Side = 1
        End Try
        ' StartupSide records the side as loaded, so it equals the default 1 when the Side entry
        ' fails to convert.
        StartupSide = Side

        ''''''''''''''''''''''Pic size '''''''''''''''''''''

        Dim strPicSize As String

        Try
            strPicSize = iniSetup.INIRead(strIniFile, "Main", "SavePicSize")
        Catch
            ' Assigning the Boolean True to a string stores "True", which LCase turns into "true",
            ' so a failed read turns the setting on. The same conversion of False further down
            ' keeps the kneeboard and Helios flags off on failure.
            strPicSize = True
        End Try

        If LCase(strPicSize) = "true" Or strPicSize = "1" Then
            blnSavePicSize = True
        Else
            blnSavePicSize = False
        End If

        ''''''''''''''''toolTips''''''''''''''''

        Try
            strToolTips = iniSetup.INIRead(strIniFile, "Main", "ShowTooltips")
        Catch
            ' Tooltips default to shown, and this flag is set before cntDTC.SetToolTips runs at
            ' the end.
            strToolTips = "1"
        End Try


        If LCase(strToolTips) = "true" Or strToolTips = "1" Then
            blnToolTips = True
        Else
            blnToolTips = False

        End If

        ''''''''''''''''''''''''''''Recent TE's''''''''''''''''''''''''''''''''
        Try
            ' Keys Recent0 to Recent4 fill the recent TE list in index order, and each slot is
            ' reset to an empty string if its read throws.
            arrRecentTeList(0) = iniSetup.INIRead(strIniFile, "Main", "Recent0")
        Catch
            arrRecentTeList(0) = ""
        End Try
        Try
            arrRecentTeList(1) = iniSetup.INIRead(strIniFile, "Main", "Recent1")
        Catch
            arrRecentTeList(1) = ""
        End Try
        Try
            arrRecentTeList(2) = iniSetup.INIRead(strIniFile, "Main", "Recent2")
        Catch
            arrRecentTeList(2) = ""
        End Try
        Try
            arrRecentTeList(3) = iniSetup.INIRead(strIniFile, "Main", "Recent3")
        Catch
            arrRecentTeList(3) = ""
        End Try
        Try
            arrRecentTeList(4) = iniSetup.INIRead(strIniFile, "Main", "Recent4")
        Catch
            arrRecentTeList(4) = ""
        End Try
        '''''''''''''''Recent Campaigns''''''''''''''''''''''''''

        Try
            ' The campaign list continues the same key numbering: Recent5 lands in index 0 and
            ' Recent9 in index 4, so the two lists share one run of ten keys.
            arrRecentCampList(0) = iniSetup.INIRead(strIniFile, "Main", "Recent5")
        Catch
            arrRecentCampList(0) = ""
        End Try
        Try
            arrRecentCampList(1) = iniSetup.INIRead(strIniFile, "Main", "Recent6")
        Catch
            arrRecentCampList(1) = ""
        End Try
        Try
            arrRecentCampList(2) = iniSetup.INIRead(strIniFile, "Main", "Recent7")
        Catch
            arrRecentCampList(2) = ""
        End Try
        Try
            arrRecentCampList(3) = iniSetup.INIRead(strIniFile, "Main", "Recent8")
        Catch
            arrRecentCampList(3) = ""
        End Try
        Try
            arrRecentCampList(4) = iniSetup.INIRead(strIniFile, "Main", "Recent9")
        Catch
            arrRecentCampList(4) = ""
        End Try


        '''''''''''''''ATOexp''''''''''''''''''''''''''''

        strATOexp = iniSetup.INIRead(strIniFile, "Main", "ATOexp")
        ' ATOexp and AutoLoadLastMission have no Try, so they rely on the read itself not
        ' throwing. After trimming, only "true" in any case or "1" turns them on.
        strATOexp = Trim(strATOexp)

        If LCase(strATOexp) = "true" Or strATOexp = "1" Then
            AtoExp = True
        Else
            AtoExp = False
        End If

        '''''''''''''''auto load last mission '''''''''''''
        Dim strAutoLoadLastMission As String
        strAutoLoadLastMission = iniSetup.INIRead(strIniFile, "Main", "AutoLoadLastMission")
        strAutoLoadLastMission = Trim(strAutoLoadLastMission)
        ' Starting from False means any other text, including an empty value, leaves auto-loading
        ' off.
        AutoLoadLastMission = False
        If LCase(strAutoLoadLastMission) = "true" Or strAutoLoadLastMission = "1" Then
            AutoLoadLastMission = True
        End If

        ''''''''''''''''''''''''''kneedboard''''''''''''''''''''

        Try
            strKneebord = iniSetup.INIRead(strIniFile, "Main", "KneeUpdater")
        Catch
            strKneebord = False
        End Try

        If LCase(strKneebord) = "true" Or strKneebord = "1" Then
            blnKneeUpdater = True
        Else
            blnKneeUpdater = False
        End If

        '''''''''''''''''''''''''' Helios''''''''''''''''''''''
        Try
            strHelios = iniSetup.INIRead(strIniFile, "Main", "HeliosNaming")
        Catch
            strHelios = False
        End Try

        If LCase(strHelios) = "true" Or strHelios = "1" Then
            blnHelios = True
        Else
            blnHelios = False
        End If


        '''''''''''''''''''''''''''''''''''''''Datacard Swing FP'''''''''''''''''''''''''
        strSwingFP = iniSetup.INIRead(strIniFile, "Datacard", "Swing")
        strSwingFP = Trim(strSwingFP)
        ' The mapping is inverted: a stored "true" or "1" sets blnSwingFlpn to False and anything
        ' else sets it True. SetSwingFltpln is called only after the flag is assigned.
        If LCase(strSwingFP) = "true" Or strSwingFP = "1" Then
            cntDataCard.blnSwingFlpn = False
        Else
            cntDataCard.blnSwingFlpn = True
        End If
        cntDataCard.SetSwingFltpln()
        '''''''''''''''''''''''''''''''''''''''Datacard ResetRange'''''''''''''''''''''''''

        strSetRG = iniSetup.INIRead(strIniFile, "Datacard", "SetRange")
        ' Stored numbers map to a different internal order: 0 gives 2, 1 gives 0 and 2 gives 1.
        ' Non-numeric text gives 2. A numeric value outside 0 to 2, such as 5, matches no branch
        ' and leaves intSetRange as it was.
        If IsNumeric(strSetRG) Then
            If strSetRG = 0 Then
                cntDataCard.intSetRange = 2
            ElseIf strSetRG = 1 Then
                cntDataCard.intSetRange = 0
            ElseIf strSetRG = 2 Then
                cntDataCard.intSetRange = 1
            End If
        Else
            cntDataCard.intSetRange = 2
        End If

        ' These data card text boxes take the stored text unchanged, with no validation and no
        ' default.
        cntDataCard.txtEws1.Text = iniSetup.INIRead(strIniFile, "Datacard", "Ews1")
        cntDataCard.txtEws2.Text = iniSetup.INIRead(strIniFile, "Datacard", "Ews2")
        cntDataCard.txtEws3.Text = iniSetup.INIRead(strIniFile, "Datacard", "Ews3")
        cntDataCard.txtEws4.Text = iniSetup.INIRead(strIniFile, "Datacard", "Ews4")
        cntDataCard.txtEws5.Text = iniSetup.INIRead(strIniFile, "Datacard", "Ews5")
        cntDataCard.txtEws6.Text = iniSetup.INIRead(strIniFile, "Datacard", "Ews6")
        cntDataCard.txtClass1.Text = iniSetup.INIRead(strIniFile, "Datacard", "Class1")
        cntDataCard.txtClass2.Text = iniSetup.INIRead(strIniFile, "Datacard", "Class2")
        cntDataCard.txtClass3.Text = iniSetup.INIRead(strIniFile, "Datacard", "Class3")
        cntDataCard.txtClass4.Text = iniSetup.INIRead(strIniFile, "Datacard", "Class4")
        cntDataCard.txtMtr1.Text = iniSetup.INIRead(strIniFile, "Datacard", "Mtr1")
        cntDataCard.txtMtr2.Text = iniSetup.INIRead(strIniFile, "Datacard", "Mtr2")
        cntDataCard.txtMtr3.Text = iniSetup.INIRead(strIniFile, "Datacard", "Mtr3")
        cntDataCard.txtMtr4.Text = iniSetup.INIRead(strIniFile, "Datacard", "Mtr4")
        cntDataCard.txtFr1.Text = iniSetup.INIRead(strIniFile, "Datacard", "Fr1")
        cntDataCard.txtFr2.Text = iniSetup.INIRead(strIniFile, "Datacard", "Fr2")
        cntDataCard.txtFr3.Text = iniSetup.INIRead(strIniFile, "Datacard", "Fr3")
        cntDataCard.txtFr4.Text = iniSetup.INIRead(strIniFile, "Datacard", "Fr4")
        cntDataCard.txtMar1.Text = iniSetup.INIRead(strIniFile, "Datacard", "Mar1")
        cntDataCard.txtMar2.Text = iniSetup.INIRead(strIniFile, "Datacard", "Mar2")
        cntDataCard.txtMar3.Text = iniSetup.INIRead(strIniFile, "Datacard", "Mar3")
        cntDataCard.txtMar4.Text = iniSetup.INIRead(strIniFile, "Datacard", "Mar4")
        cntDataCard.txtDr1.Text = iniSetup.INIRead(strIniFile, "Datacard", "Dr1")
        cntDataCard.txtDr2.Text = iniSetup.INIRead(strIniFile, "Datacard", "Dr2")
        cntDataCard.txtDr3.Text = iniSetup.INIRead(strIniFile, "Datacard", "Dr3")
        cntDataCard.txtDr4.Text = iniSetup.INIRead(strIniFile, "Datacard", "Dr4")
        cntDataCard.txtDor1.Text = iniSetup.INIRead(strIniFile, "Datacard", "Dor1")
        cntDataCard.txtDor2.Text = iniSetup.INIRead(strIniFile, "Datacard", "Dor2")
        cntDataCard.txtDor3.Text = iniSetup.INIRead(strIniFile, "Datacard", "Dor3")
        cntDataCard.txtDor4.Text = iniSetup.INIRead(strIniFile, "Datacard", "Dor4")

        '''''''''''''''''''Commscard swing''''''''''''''''''''''

        strSwing = iniSetup.INIRead(strIniFile, "CommCard", "Swing")
        strSwing = Trim(strSwing)
        ' This uses the same inverted mapping as the flight plan swing: "true" or "1" sets
        ' blnSwing to False, and SetSwing runs after the flag is set.
        If LCase(strSwing) = "true" Or strSwing = "1" Then
            cntDataCard.blnSwing = False
        Else
            cntDataCard.blnSwing = True
        End If
        cntDataCard.SetSwing()

        '''''''''''''''Map settings''''''''''''''''''''''''''''''''

        Dim intTextColor As Integer

        Try
            intTextColor = iniSetup.INIRead(strIniFile, "Map", "TextColor")
            ' The saved index is used only if it names an existing item. With five items, a stored
            ' 7 or -1 selects index 0, and text that fails to convert also lands on 0.
            If intTextColor >= 0 And intTextColor < cboTextColor.Items.Count Then
                cboTextColor.SelectedIndex = intTextColor
            Else
                cboTextColor.SelectedIndex = 0
            End If
        Catch
            cboTextColor.SelectedIndex = 0
        End Try

        Try
            ' The stored number converts to the CheckState enum, where 0 is Unchecked, 1 Checked
            ' and 2 Indeterminate. Text that does not convert throws and leaves the box Unchecked.
            chbBullsEye.CheckState = iniSetup.INIRead(strIniFile, "Map", "Bullseye")
        Catch
            chbBullsEye.CheckState = System.Windows.Forms.CheckState.Unchecked
        End Try

        Try
            chbWhiteMap.CheckState = iniSetup.INIRead(strIniFile, "Map", "WhiteMap")
        Catch
            chbWhiteMap.CheckState = System.Windows.Forms.CheckState.Unchecked
        End Try

        Try
            ' The large map defaults to on when the entry fails to convert.
            blnLargeMap = iniSetup.INIRead(strIniFile, "Map", "UseLargeMap")
        Catch
            blnLargeMap = True
        End Try


        Try
            chbApt.CheckState = iniSetup.INIRead(strIniFile, "Map", "Airports")
        Catch
            chbApt.CheckState = System.Windows.Forms.CheckState.Unchecked
        End Try

        Try
            chbAirstrips.CheckState = iniSetup.INIRead(strIniFile, "Map", "Strips")
        Catch
            chbAirstrips.CheckState = System.Windows.Forms.CheckState.Unchecked
        End Try

        Try
            chbAptName.CheckState = iniSetup.INIRead(strIniFile, "Map", "AirportsName")
        Catch
            chbAptName.CheckState = System.Windows.Forms.CheckState.Unchecked
        End Try

        Try
            chbShowVortac.CheckState = iniSetup.INIRead(strIniFile, "Map", "Vortac")
        Catch
            chbShowVortac.CheckState = System.Windows.Forms.CheckState.Unchecked
        End Try

        Try
            ' TrackBar.Value throws when the number lies outside Minimum to Maximum, so an
            ' out-of-range entry also falls back to 50. The fallback assignment is itself
            ' unguarded, so 50 has to stay inside that range.
            trbFill.Value = iniSetup.INIRead(strIniFile, "Map", "Opacity")
        Catch
            trbFill.Value = 50
        End Try


        Try
            ' Each SAM and radar box follows the CheckState pattern above, and a failed read
            ' leaves it Unchecked.
            chbSA2.CheckState = iniSetup.INIRead(strIniFile, "Map", "SA2")
        Catch
            chbSA2.CheckState = System.Windows.Forms.CheckState.Unchecked
        End Try

        Try
            chbSA3.CheckState = iniSetup.INIRead(strIniFile, "Map", "SA3")
        Catch
            chbSA3.CheckState = System.Windows.Forms.CheckState.Unchecked
        End Try

        Try
            chbSA4.CheckState = iniSetup.INIRead(strIniFile, "Map", "SA4")
        Catch
            chbSA4.CheckState = System.Windows.Forms.CheckState.Unchecked
        End Try

        Try
            chbSA5.CheckState = iniSetup.INIRead(strIniFile, "Map", "SA5")
        Catch
            chbSA5.CheckState = System.Windows.Forms.CheckState.Unchecked
        End Try

        Try
            chbSA6.CheckState = iniSetup.INIRead(strIniFile, "Map", "SA6")
        Catch
            chbSA6.CheckState = System.Windows.Forms.CheckState.Unchecked
        End Try

        Try
            chbSA8.CheckState = iniSetup.INIRead(strIniFile, "Map", "SA8")
        Catch
            chbSA8.CheckState = System.Windows.Forms.CheckState.Unchecked
        End Try

        Try
            chbSA10.CheckState = iniSetup.INIRead(strIniFile, "Map", "SA10")
        Catch
            chbSA10.CheckState = System.Windows.Forms.CheckState.Unchecked
        End Try

        Try
            chbSA11.CheckState = iniSetup.INIRead(strIniFile, "Map", "SA11")
        Catch
            chbSA11.CheckState = System.Windows.Forms.CheckState.Unchecked
        End Try

        Try
            chbSA12.CheckState = iniSetup.INIRead(strIniFile, "Map", "SA12")
        Catch
            chbSA12.CheckState = System.Windows.Forms.CheckState.Unchecked
        End Try

        Try
            chbSA13.CheckState = iniSetup.INIRead(strIniFile, "Map", "SA13")
        Catch
            chbSA13.CheckState = System.Windows.Forms.CheckState.Unchecked
        End Try

        Try
            chbSA15.CheckState = iniSetup.INIRead(strIniFile, "Map", "SA15")
        Catch
            chbSA15.CheckState = System.Windows.Forms.CheckState.Unchecked
        End Try

        Try
            chbSA17.CheckState = iniSetup.INIRead(strIniFile, "Map", "SA17")
        Catch
            chbSA17.CheckState = System.Windows.Forms.CheckState.Unchecked
        End Try

        Try
            ' This box reads the key 2S6 rather than SA19, so existing files only load into it
            ' while the stored key stays 2S6.
            chbSA19.CheckState = iniSetup.INIRead(strIniFile, "Map", "2S6")
        Catch
            chbSA19.CheckState = System.Windows.Forms.CheckState.Unchecked
        End Try

        Try
            chbChapparal.CheckState = iniSetup.INIRead(strIniFile, "Map", "Chapparal")
        Catch
            chbChapparal.CheckState = System.Windows.Forms.CheckState.Unchecked
        End Try

        Try
            chbCrotale.CheckState = iniSetup.INIRead(strIniFile, "Map", "Crotale")
        Catch
            chbCrotale.CheckState = System.Windows.Forms.CheckState.Unchecked
        End Try

        Try
            chbRoland.CheckState = iniSetup.INIRead(strIniFile, "Map", "Roland")
        Catch
            chbRoland.CheckState = System.Windows.Forms.CheckState.Unchecked
        End Try

        Try
            chbSkyGuard.CheckState = iniSetup.INIRead(strIniFile, "Map", "SkyGuard")
        Catch
            chbSkyGuard.CheckState = System.Windows.Forms.CheckState.Unchecked
        End Try

        Try
            chbNike.CheckState = iniSetup.INIRead(strIniFile, "Map", "Nike")
        Catch
            chbNike.CheckState = System.Windows.Forms.CheckState.Unchecked
        End Try

        Try
            chbHawk.CheckState = iniSetup.INIRead(strIniFile, "Map", "Hawk")
        Catch
            chbHawk.CheckState = System.Windows.Forms.CheckState.Unchecked
        End Try

        Try
            chbPatriot.CheckState = iniSetup.INIRead(strIniFile, "Map", "Patriot")
        Catch
            chbPatriot.CheckState = System.Windows.Forms.CheckState.Unchecked
        End Try

        Try
            chbSearch.CheckState = iniSetup.INIRead(strIniFile, "Map", "SearchRadar")
        Catch
            chbSearch.CheckState = System.Windows.Forms.CheckState.Unchecked
        End Try

        Try
            chbSearchLarge.CheckState = iniSetup.INIRead(strIniFile, "Map", "SearchRadarLarge")
        Catch
            chbSearchLarge.CheckState = System.Windows.Forms.CheckState.Unchecked
        End Try

        Try
            ' blnCheatSam is a field rather than a check box and defaults to False.
            blnCheatSam = iniSetup.INIRead(strIniFile, "Map", "CheatSam")
        Catch
            blnCheatSam = False
        End Try

        Try
            cntDataCard.KneeboardLastFile = iniSetup.INIRead(strIniFile, "Kneeboard", "KneeboardLastFile")
        Catch
            cntDataCard.KneeboardLastFile = ""
        End Try

        ' Both kneeboard arrays are cleared for indexes 0 to 15 before any reads, so entries start
        ' with Nr 0 and an empty file name. The arrays must already hold at least 16 elements.
        For intRunVar As Integer = 1 To 16
            cntDataCard.KneeboardLeft(intRunVar - 1).Nr = 0
            cntDataCard.KneeboardLeft(intRunVar - 1).File = ""
            cntDataCard.KneeboardRight(intRunVar - 1).Nr = 0
            cntDataCard.KneeboardRight(intRunVar - 1).File = ""
        Next

        For intRunVar As Integer = 1 To 16
            Try
                ' Keys are numbered from 1 while the arrays start at 0, so Left3 fills
                ' KneeboardLeft(2). A number that fails to convert leaves 0.
                cntDataCard.KneeboardLeft(intRunVar - 1).Nr = iniSetup.INIRead(strIniFile, "Kneeboard", "Left" & intRunVar)
            Catch
                cntDataCard.KneeboardLeft(intRunVar - 1).Nr = 0
            End Try
        Next


        For intRunVar As Integer = 1 To 16
            Try
                ' The file names use the LeftFile keys with the same offset, so LeftFile1 pairs
                ' with Left1 in element 0.
                cntDataCard.KneeboardLeft(intRunVar - 1).File = iniSetup.INIRead(strIniFile, "Kneeboard", "LeftFile" & intRunVar)
            Catch
                cntDataCard.KneeboardLeft(intRunVar - 1).File = ""
            End Try
        Next

        For intRunVar As Integer = 1 To 16
            Try
                ' The right-hand kneeboard repeats the same two passes with the Right and
                ' RightFile keys.
                cntDataCard.KneeboardRight(intRunVar - 1).Nr = iniSetup.INIRead(strIniFile, "Kneeboard", "Right" & intRunVar)
            Catch
                cntDataCard.KneeboardRight(intRunVar - 1).Nr = 0
            End Try
        Next

        For intRunVar As Integer = 1 To 16
            Try
                cntDataCard.KneeboardRight(intRunVar - 1).File = iniSetup.INIRead(strIniFile, "Kneeboard", "RightFile" & intRunVar)
            Catch
                cntDataCard.KneeboardRight(intRunVar - 1).File = ""
            End Try
        Next

        ' Runs after blnToolTips is set above. FalconKey then gets the Falcon folder resolved
        ' earlier, which is the program folder when the FalconDir entry was empty.
        Call cntDTC.SetToolTips()
        Call FalconKey(strLastFalconDir)


    End Sub

#End Region
End Class
