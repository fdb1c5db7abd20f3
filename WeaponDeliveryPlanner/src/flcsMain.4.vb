' Loads saved user settings from an INI-style file into the main form, its child controls and its
' map checkboxes, then switches the interface between two display modes. Setup reads the Main,
' Datacard, CommCard and Map sections through clsIni.INIRead. Most numeric and Boolean values sit
' in their own Try block, so a bad entry only resets that one setting. SetVersion branches on
' blnVersion, which Setup assigns, so it reflects the file only when it runs after Setup.
' SetVersion also sets every SAM checkbox to checked, replacing whatever Setup loaded for them.
Option Strict Off
Option Explicit On
Imports System.IO
Partial Public Class flcsMain
    Inherits System.Windows.Forms.Form


#Region "Setup"
    ''' <summary>
    ''' Each converted value gets its own Try/Catch, so a missing or malformed entry falls back to a
    ''' default and the remaining settings still load. Plain string settings are read without a Try,
    ''' so an exception from those reads leaves Setup early.
    ''' </summary>
    Private Sub Setup()
        'this file holds configuration data concerning the application.  It loads automatically
        ' when the program executes.
        If File.Exists(filename) = True Then
            Dim objIniFile As New clsIni

            'check version
            Try
                ' CBool on a string accepts "True"/"False" and numeric text such as "1" or "0".
                ' Empty or other text throws, and the mode then defaults to True.
                blnVersion = CBool(objIniFile.INIRead(filename, "Main", "Version"))
            Catch ex As Exception
                blnVersion = True
            End Try

            'check screen
            Try
                ' The string is converted implicitly into Screen's type under Option Strict Off.
                ' If the conversion throws, the catch uses 1280.
                Screen = objIniFile.INIRead(filename, "Main", "Screen")
            Catch ex As Exception
                Screen = 1280
            End Try

            'save loc
            Dim SaveLoc As String
            Try
                intTheaterID = CInt(objIniFile.INIRead(filename, "Main", "Theater"))
            Catch ex As Exception
                intTheaterID = 0
            End Try

            'save loc
            Try
                SaveLoc = objIniFile.INIRead(filename, "Main", "SaveLoc")
            Catch ex As Exception
                ' Under Option Strict Off the Boolean False becomes the string "False". That fails
                ' the test below, so a failed read leaves blnSaveLoc False.
                SaveLoc = False
            End Try
            ' Only the exact text "True" or "1" counts. Lowercase "true" or padded text gives
            ' False, unlike the ATO and swing checks further down, which trim and also accept
            ' "true".
            If SaveLoc = "True" Or SaveLoc = "1" Then
                blnSaveLoc = True
            Else
                blnSaveLoc = False
            End If
            Try
                StartLoc.X = CInt(objIniFile.INIRead(filename, "Main", "StartLocX"))
            Catch ex As Exception
                StartLoc.X = 0
            End Try
            Try
                StartLoc.Y = CInt(objIniFile.INIRead(filename, "Main", "StartLocY"))
            Catch ex As Exception
                StartLoc.Y = 0
            End Try
            ' The window is moved to the stored point whatever blnSaveLoc says. When both
            ' coordinates fail to read, the form goes to (0,0).
            Location = New Point(StartLoc.X, StartLoc.Y)

            'save the path of the prev file used   
            strProgram = objIniFile.INIRead(filename, "Main", "Program")
            DataCardPath = objIniFile.INIRead(filename, "Main", "DatacardDir")
            strLastFalconDir = objIniFile.INIRead(filename, "Main", "FalconDir")
            ' An empty FalconDir entry falls back to the program's own folder, so later file
            ' dialogs have a starting directory.
            If strLastFalconDir = "" Then
                strLastFalconDir = ProgramPath
            End If
            prevObjectdir = objIniFile.INIRead(filename, "Main", "PrevObjDir")
            strTdfLoc = objIniFile.INIRead(filename, "Main", "TdfLoc")
            strMissionFile = objIniFile.INIRead(filename, "Main", "Mission")
            strLastTeFile = objIniFile.INIRead(filename, "Main", "TE")
            strLastDataCardFile = objIniFile.INIRead(filename, "Main", "DataCard")

            'save other data
            strUserName = objIniFile.INIRead(filename, "Main", "Username")
            ' The pilot name is pushed into the DTC control's label as soon as it is read, so it
            ' shows before any other DTC setup.
            cntDTC.lblPilotName.Text = strUserName
            Try
                intCountryID = CInt(objIniFile.INIRead(filename, "Main", "Country"))
            Catch ex As Exception
                intCountryID = 0
            End Try
            Try
                intAirportID = CInt(objIniFile.INIRead(filename, "Main", "Airport"))
            Catch ex As Exception
                intAirportID = 0
            End Try
            Try
                cntDataCard.blnAtis = CBool(objIniFile.INIRead(filename, "Main", "ATIS"))
            Catch ex As Exception
                cntDataCard.blnAtis = True
            End Try
            Try
                cntDataCard.blnKmSm = CBool(objIniFile.INIRead(filename, "Main", "KmSm"))
            Catch ex As Exception
                cntDataCard.blnKmSm = True
            End Try
            ' close after timer
            Try
                blnCloseAfterTimer = CBool(objIniFile.INIRead(filename, "Main", "Timer"))
            Catch ex As Exception
                blnCloseAfterTimer = False
            End Try
            'briefing file
            cntDataCard.BriefingFileName = objIniFile.INIRead(filename, "Main", "Briefing")

            'names 
            strNames = objIniFile.INIRead(filename, "Main", "Names")

            'side
            Try
                ' Side defaults to 1 when the entry is missing or not numeric. StartupSide keeps
                ' the value as loaded.
                Side = CInt(objIniFile.INIRead(filename, "Main", "Side"))
            Catch ex As Exception
                Side = 1
            End Try
            StartupSide = Side
            'save pic size
            Dim SavePicSize As String
            Try
                SavePicSize = objIniFile.INIRead(filename, "Main", "SavePicSize")
            Catch ex As Exception
                ' The Boolean True becomes the string "True" here, so a failed read turns
                ' blnSavePicSize on. This is the opposite default from SaveLoc above.
                SavePicSize = True
            End Try
            If SavePicSize = "True" Or SavePicSize = "1" Then
                blnSavePicSize = True
            Else
                blnSavePicSize = False
            End If

            'tooltip
            Dim strToolTips As String
            Try
                strToolTips = objIniFile.INIRead(filename, "Main", "ShowTooltips")
            Catch ex As Exception
                ' As with the picture size, a failed read becomes "True", so tooltips are on by
                ' default.
                strToolTips = True
            End Try
            If strToolTips = "True" Or strToolTips = "1" Then
                blnToolTips = True
            Else
                blnToolTips = False
            End If

            'recent list
            Try
                ' Five recent-file slots, Recent0 to Recent4, fill indexes 0 to 4 of
                ' arrRecentList. The array needs at least five elements.
                arrRecentList(0) = objIniFile.INIRead(filename, "Main", "Recent0")
            Catch ex As Exception
                arrRecentList(0) = ""
            End Try
            Try
                arrRecentList(1) = objIniFile.INIRead(filename, "Main", "Recent1")
            Catch ex As Exception
                arrRecentList(1) = ""
            End Try
            Try
                arrRecentList(2) = objIniFile.INIRead(filename, "Main", "Recent2")
            Catch ex As Exception
                arrRecentList(2) = ""
            End Try
            Try
                arrRecentList(3) = objIniFile.INIRead(filename, "Main", "Recent3")
            Catch ex As Exception
                arrRecentList(3) = ""
            End Try
            Try
                arrRecentList(4) = objIniFile.INIRead(filename, "Main", "Recent4")
            Catch ex As Exception
                arrRecentList(4) = ""
            End Try
            'ato
            Dim strAto As String
            ' This read has no Try. The value is trimmed, then "True", "true" or "1" enables
            ' AtoExp; anything else, including an empty entry, disables it.
            strAto = objIniFile.INIRead(filename, "Main", "ATOexp")
            strAto = Trim(strAto)
            If strAto = "True" Or strAto = "true" Or strAto = "1" Then
                AtoExp = True
            Else
                AtoExp = False
            End If

            ' read datacard
            ' set swings
            Dim strSwing As String
            strSwing = objIniFile.INIRead(filename, "Datacard", "Swing")
            strSwing = Trim(strSwing)
            ' The stored flag is written inverted: a saved True sets blnSwingFlpn to False, and
            ' any other value sets it to True. SetSwingFltpln runs right after, so the flag must
            ' be assigned first.
            If strSwing = "True" Or strSwing = "true" Or strSwing = "1" Then
                cntDataCard.blnSwingFlpn = False
            Else
                cntDataCard.blnSwingFlpn = True
            End If
            cntDataCard.SetSwingFltpln()
            'datacard
            cntDataCard.txtEws1.Text = objIniFile.INIRead(filename, "Datacard", "Ews1")
            cntDataCard.txtEws2.Text = objIniFile.INIRead(filename, "Datacard", "Ews2")
            cntDataCard.txtEws3.Text = objIniFile.INIRead(filename, "Datacard", "Ews3")
            cntDataCard.txtEws4.Text = objIniFile.INIRead(filename, "Datacard", "Ews4")
            cntDataCard.txtEws5.Text = objIniFile.INIRead(filename, "Datacard", "Ews5")
            cntDataCard.txtEws6.Text = objIniFile.INIRead(filename, "Datacard", "Ews6")
            cntDataCard.txtClass1.Text = objIniFile.INIRead(filename, "Datacard", "Class1")
            cntDataCard.txtClass2.Text = objIniFile.INIRead(filename, "Datacard", "Class2")
            cntDataCard.txtClass3.Text = objIniFile.INIRead(filename, "Datacard", "Class3")
            cntDataCard.txtClass4.Text = objIniFile.INIRead(filename, "Datacard", "Class4")
            cntDataCard.txtMtr1.Text = objIniFile.INIRead(filename, "Datacard", "Mtr1")
            cntDataCard.txtMtr2.Text = objIniFile.INIRead(filename, "Datacard", "Mtr2")
            cntDataCard.txtMtr3.Text = objIniFile.INIRead(filename, "Datacard", "Mtr3")
            cntDataCard.txtMtr4.Text = objIniFile.INIRead(filename, "Datacard", "Mtr4")
            cntDataCard.txtFr1.Text = objIniFile.INIRead(filename, "Datacard", "Fr1")
            cntDataCard.txtFr2.Text = objIniFile.INIRead(filename, "Datacard", "Fr2")
            cntDataCard.txtFr3.Text = objIniFile.INIRead(filename, "Datacard", "Fr3")
            cntDataCard.txtFr4.Text = objIniFile.INIRead(filename, "Datacard", "Fr4")
            cntDataCard.txtMar1.Text = objIniFile.INIRead(filename, "Datacard", "Mar1")
            cntDataCard.txtMar2.Text = objIniFile.INIRead(filename, "Datacard", "Mar2")
            cntDataCard.txtMar3.Text = objIniFile.INIRead(filename, "Datacard", "Mar3")
            cntDataCard.txtMar4.Text = objIniFile.INIRead(filename, "Datacard", "Mar4")
            cntDataCard.txtDr1.Text = objIniFile.INIRead(filename, "Datacard", "Dr1")
            cntDataCard.txtDr2.Text = objIniFile.INIRead(filename, "Datacard", "Dr2")
            cntDataCard.txtDr3.Text = objIniFile.INIRead(filename, "Datacard", "Dr3")
            cntDataCard.txtDr4.Text = objIniFile.INIRead(filename, "Datacard", "Dr4")
            cntDataCard.txtDor1.Text = objIniFile.INIRead(filename, "Datacard", "Dor1")
            cntDataCard.txtDor2.Text = objIniFile.INIRead(filename, "Datacard", "Dor2")
            cntDataCard.txtDor3.Text = objIniFile.INIRead(filename, "Datacard", "Dor3")
            cntDataCard.txtDor4.Text = objIniFile.INIRead(filename, "Datacard", "Dor4")

            ' for te display
            Dim strswingte As String
            ' The CommCard swing flag uses the same inverted mapping, so "1" gives blnSwing =
            ' False. SetSwing is called only after the flag is set.
            strswingte = objIniFile.INIRead(filename, "CommCard", "Swing")
            strswingte = Trim(strswingte)
            If strswingte = "True" Or strswingte = "true" Or strswingte = "1" Then
                cntDataCard.blnSwing = False
            Else
                cntDataCard.blnSwing = True
            End If
            cntDataCard.SetSwing()
            'map option     
            Try
                ' The integer is taken as a CheckState: 0 is Unchecked, 1 Checked, 2
                ' Indeterminate. A value outside that range makes the CheckBox setter throw, and
                ' the catch then clears the box. For example, "5" ends Unchecked.
                chbBullsEye.CheckState = CInt(objIniFile.INIRead(filename, "Map", "Bullseye"))
            Catch ex As Exception
                chbBullsEye.CheckState = CheckState.Unchecked
            End Try
            Try
                chbWhiteMap.CheckState = CInt(objIniFile.INIRead(filename, "Map", "WhiteMap"))
            Catch ex As Exception
                chbWhiteMap.CheckState = CheckState.Unchecked
            End Try
            Try
                ' A failed or empty read uses the large map by default.
                blnLargeMap = CBool(objIniFile.INIRead(filename, "Map", "UseLargeMap"))
            Catch ex As Exception
                blnLargeMap = True
            End Try
            Try
                chbApt.CheckState = CInt(objIniFile.INIRead(filename, "Map", "Airports"))
            Catch ex As Exception
                chbApt.CheckState = CheckState.Unchecked
            End Try
            Try
                chbApt.CheckState = CInt(objIniFile.INIRead(filename, "Map", "Strips"))
            Catch ex As Exception
                chbApt.CheckState = CheckState.Unchecked
            End Try
            Try
                chbAptName.CheckState = CInt(objIniFile.INIRead(filename, "Map", "AirportsName"))
            Catch ex As Exception
                chbAptName.CheckState = CheckState.Unchecked
            End Try
            Try
                chbShowVortac.CheckState = CInt(objIniFile.INIRead(filename, "Map", "Vortac"))
            Catch ex As Exception
                chbShowVortac.CheckState = CheckState.Unchecked
            End Try
            'opacity
            Try
                ' TrackBar.Value throws when the number is outside the bar's Minimum..Maximum, so
                ' an out-of-range opacity such as 500 is replaced by 50, like a non-numeric one.
                trbFill.Value = CInt(objIniFile.INIRead(filename, "Map", "Opacity"))
            Catch ex As Exception
                trbFill.Value = 50
            End Try
            Try
                ' Each SAM and radar checkbox follows the same CheckState pattern, defaulting to
                ' Unchecked. SetVersion later sets all of them, plus Chapparal, to checked anyway.
                chbSA2.CheckState = CInt(objIniFile.INIRead(filename, "Map", "SA2"))
            Catch ex As Exception
                chbSA2.CheckState = CheckState.Unchecked
            End Try
            Try
                chbSA3.CheckState = CInt(objIniFile.INIRead(filename, "Map", "SA3"))
            Catch ex As Exception
                chbSA3.CheckState = CheckState.Unchecked
            End Try
            Try
                chbSA4.CheckState = CInt(objIniFile.INIRead(filename, "Map", "SA4"))
            Catch ex As Exception
                chbSA4.CheckState = CheckState.Unchecked
            End Try
            Try
                chbSA5.CheckState = CInt(objIniFile.INIRead(filename, "Map", "SA5"))
            Catch ex As Exception
                chbSA5.CheckState = CheckState.Unchecked
            End Try
            Try
                chbSA6.CheckState = CInt(objIniFile.INIRead(filename, "Map", "SA6"))
            Catch ex As Exception
                chbSA6.CheckState = CheckState.Unchecked
            End Try
            Try
                chbSA8.CheckState = CInt(objIniFile.INIRead(filename, "Map", "SA8"))
            Catch ex As Exception
                chbSA8.CheckState = CheckState.Unchecked
            End Try
            Try
                chbSA10.CheckState = CInt(objIniFile.INIRead(filename, "Map", "SA10"))
            Catch ex As Exception
                chbSA10.CheckState = CheckState.Unchecked
            End Try
            Try
                chbSA11.CheckState = CInt(objIniFile.INIRead(filename, "Map", "SA11"))
            Catch ex As Exception
                chbSA11.CheckState = CheckState.Unchecked
            End Try
            Try
                chbSA13.CheckState = CInt(objIniFile.INIRead(filename, "Map", "SA13"))
            Catch ex As Exception
                chbSA13.CheckState = CheckState.Unchecked
            End Try
            Try
                chbSA15.CheckState = CInt(objIniFile.INIRead(filename, "Map", "SA15"))
            Catch ex As Exception
                chbSA15.CheckState = CheckState.Unchecked
            End Try
            Try
                chbSA17.CheckState = CInt(objIniFile.INIRead(filename, "Map", "SA17"))
            Catch ex As Exception
                chbSA17.CheckState = CheckState.Unchecked
            End Try
            Try
                chb2S6.CheckState = CInt(objIniFile.INIRead(filename, "Map", "2S6"))
            Catch ex As Exception
                chb2S6.CheckState = CheckState.Unchecked
            End Try
            Try
                chbSkyGuard.CheckState = CInt(objIniFile.INIRead(filename, "Map", "SkyGuard"))
            Catch ex As Exception
                chbSkyGuard.CheckState = CheckState.Unchecked
            End Try
            Try
                chbNike.CheckState = CInt(objIniFile.INIRead(filename, "Map", "Nike"))
            Catch ex As Exception
                chbNike.CheckState = CheckState.Unchecked
            End Try
            Try
                chbHawk.CheckState = CInt(objIniFile.INIRead(filename, "Map", "Hawk"))
            Catch ex As Exception
                chbHawk.CheckState = CheckState.Unchecked
            End Try
            Try
                chbPatriot.CheckState = CInt(objIniFile.INIRead(filename, "Map", "Patriot"))
            Catch ex As Exception
                chbPatriot.CheckState = CheckState.Unchecked
            End Try
            Try
                chbSearch.CheckState = CInt(objIniFile.INIRead(filename, "Map", "SearchRadar"))
            Catch ex As Exception
                chbSearch.CheckState = CheckState.Unchecked
            End Try
            ' blnCheatSam
            Try
                ' The CheatSam switch is read from Main, not Map, and defaults to False on a
                ' failed read.
                blnCheatSam = CBool(objIniFile.INIRead(filename, "Main", "CheatSam"))
            Catch ex As Exception
                blnCheatSam = False
            End Try
            ' Tooltips on the DTC control are set up last, after every setting in the file,
            ' including blnToolTips, has been assigned.
            cntDTC.SetToolTips()

        Else
            ' When the file is absent, nothing is assigned: every field and control keeps its
            ' current value, and only this critical message box is shown.
            MsgBox("File does not exists: " & filename, MsgBoxStyle.Critical)
        End If
    End Sub
#End Region
#Region "set version"
    ''' <summary>
    ''' Sets up the interface for the mode in blnVersion. True keeps the full tool set and a
    ''' five-entry selection list. False renames the DTC entries to STPT, hides the line, bullseye,
    ''' DTC-save and auto-PPT controls, and leaves only PPT in the list. It then passes the same
    ''' flag to each child control.
    ''' </summary>
    Private Sub SetVersion()
        'default vaules on start
        If blnVersion = True Then
            ' The full mode takes its version from the assembly's product version, while the
            ' reduced mode reads it from the start picture's label.
            Version = Application.ProductVersion
            TITLE = "Weapon Delivery Planner. " & Version & " created by Lorvalia"
            lsbSelect.Items.Clear()
            lsbSelect.Items.Add("PPT")
            lsbSelect.Items.Add("Line 1")
            lsbSelect.Items.Add("Line 2")
            lsbSelect.Items.Add("Line 3")
            lsbSelect.Items.Add("Line 4")
            ' The list box is sized to fit its entries: 70 by 100 for five items here, 68 by 26
            ' for the single PPT item in the other branch.
            lsbSelect.Width = 70
            lsbSelect.Height = 100
        ElseIf blnVersion = False Then
            tsbDTC.Text = "STPT"
            mnuDTC.Text = "STPT"
            lblMap.Text = "Viewing STPTs"
            btnMapBuilding.Visible = False
            grpLine.Visible = False
            ' Reading through My.Forms creates the start picture's default instance if it does not
            ' exist yet, so this line can construct that form.
            Version = My.Forms.fclsStartPicture.lblVersion.Text
            TITLE = "Weapon Delivery Planner for AF. " & Version & " created by Lorvalia"
            lsbSelect.Items.Clear()
            lsbSelect.Items.Add("PPT")
            lsbSelect.Width = 68
            lsbSelect.Height = 26
            chbPPT_Nr.Visible = False
            chbLine.Visible = False
            btnSaveBullseye.Visible = False
            btnSaveDTC.Visible = False
            btnAutoPPT.Visible = False
        End If

        ' Every SAM and radar filter is forced on here, replacing the states Setup read from the
        ' Map section. Chapparal has no saved setting and is only set here.
        chbSA2.Checked = True
        chbSA3.Checked = True
        chbSA4.Checked = True
        chbSA5.Checked = True
        chbSA6.Checked = True
        chbSA8.Checked = True
        chbSA10.Checked = True
        chbSA11.Checked = True
        chbSA13.Checked = True
        chbSA15.Checked = True
        chbSA17.Checked = True
        chb2S6.Checked = True
        chbSkyGuard.Checked = True
        chbChapparal.Checked = True
        chbNike.Checked = True
        chbHawk.Checked = True
        chbPatriot.Checked = True
        chbSearch.Checked = True

        ' The form caption becomes the title built in whichever branch ran.
        Text = TITLE

        ' Each child control and the change-STPT form receives the same mode flag, so they apply
        ' the mode together with the main form's own changes above.
        cntDTC.SetVersion(blnVersion)
        cntPopUp.SetVersion(blnVersion)
        cntHADB.SetVersion(blnVersion)
        cntTOSS.SetVersion(blnVersion)
        cntDataCard.SetVersion(blnVersion)
        My.Forms.fclsChangeSTPT.SetVersion(blnVersion)
    End Sub


#End Region

End Class
