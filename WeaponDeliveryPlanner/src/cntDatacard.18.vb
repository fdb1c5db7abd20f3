' Handlers for a data card screen that toggle saved-status indicator panels and reload mission
' files. They also react to runway selections, load weather files to rebuild the ATIS and weather
' panel, run or cancel a background countdown, save DTC data, and load backup datacard files into
' whichever card is showing. Most handlers read and write shared state on fclsMain and its cntDTC
' and cntDataCard members. Whenever weather is loaded (blnWth), the display refresh calls
' CreateAtis before CreateWeatherList.
Imports System.ComponentModel

Partial Public Class cntDataCard
    Inherits System.Windows.Forms.UserControl



    ''' <summary>
    ''' When OnOff is False both panels are hidden whatever the saved flag says; otherwise exactly
    ''' one of green or red is shown, so (False, True) shows only the red panel.
    ''' </summary>
    Public Sub CheckCallsignSaved(blnCallsignSaved As Boolean, OnOff As Boolean)
        If OnOff = False Then
            pnlCallsignGreen.Visible = False
            pnlCallsignRed.Visible = False
        Else
            If blnCallsignSaved = True Then
                pnlCallsignGreen.Visible = True
                pnlCallsignRed.Visible = False
            Else
                pnlCallsignRed.Visible = True
                pnlCallsignGreen.Visible = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same show/hide rule as the callsign indicator, applied to the mission panels.
    ''' </summary>
    Public Sub CheckMissionSaved(blnMissionSaved As Boolean, OnOff As Boolean)
        If OnOff = False Then
            pnlMissionGreen.Visible = False
            pnlMissionRed.Visible = False
        Else
            If blnMissionSaved = True Then 'show/hide DataCard Green Background
                pnlMissionGreen.Visible = True
                pnlMissionRed.Visible = False
            Else
                pnlMissionRed.Visible = True
                pnlMissionGreen.Visible = False
            End If
        End If

    End Sub

#Region "Load Files"

    ''' <summary>
    ''' Does nothing when the file is missing; after loading it marks the mission unsaved and
    ''' refreshes the indicators, so the mission panel turns red.
    ''' </summary>
    Private Sub GetIni(fName As String)
        If IO.File.Exists(fName) Then
            fclsMain.cntDTC.GetTEFile(fName, True)
            fclsMain.cntDTC.blnMissionSaved = False
            fclsMain.cntDTC.Check_Saved_Status()
        End If
    End Sub

#End Region

#Region "Departure Runways"
    Private Sub cboDepRWY_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboDepRWY.SelectedIndexChanged
        SetDepApt()
    End Sub

    Private Sub cboArrRWY_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboArrRWY.SelectedIndexChanged
        SetArrApt()
    End Sub

    Private Sub cboAltnRWY_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboAltnRWY.SelectedIndexChanged
        SetAltnApt()
    End Sub

    ''' <summary>
    ''' One handler serves the MouseLeave of all three runway combo boxes.
    ''' </summary>
    Private Sub cboDepRWY_MouseLeave(sender As Object, e As EventArgs) Handles cboAltnRWY.MouseLeave, cboArrRWY.MouseLeave, cboDepRWY.MouseLeave
        HideRwySel()
    End Sub
#End Region

#Region "Buttons"
    ''' <summary>
    ''' On success both saved flags are set True before Check_Saved_Status, so both indicators show
    ''' green after a fresh open.
    ''' </summary>
    Private Sub btnOpenTE_Click(sender As Object, e As EventArgs)
        If fclsMain.blnFalconFound Then
            OpenMission()
            FillMap()
            fclsMain.cntDTC.blnCallsignSaved = True
            fclsMain.cntDTC.blnMissionSaved = True
            fclsMain.cntDTC.Check_Saved_Status()
        Else 'Could not find _current.ini
            MessageBox.Show("No Falcon install found by WDP, show WDP where Falcon is installed", "Caution")
            ' Clicking the toolbar button switches to the DTC view; the first tab is then selected
            ' so the user lands where the install location can be set.
            fclsMain.tsbDTC.PerformClick()
            fclsMain.cntDTC.tabDTC.SelectedIndex = 0
        End If
    End Sub
    ''' <summary>
    ''' A .twx pick only stores WeatherFile and falls through to the reading steps below, while a
    ''' .fmap pick is read here and exits early, skipping those steps.
    ''' </summary>
    Private Sub btnWeather_Click(sender As Object, e As EventArgs) Handles btnWeather.Click
        Using f As New OpenFileDialog
            f.Title = "Load WX FMAP File"
            f.InitialDirectory = IO.Path.GetDirectoryName(fclsMain.WeatherFile)
            f.FileName = IO.Path.GetFileName(fclsMain.WeatherFile)
            f.DefaultExt = ".fmap"
            f.Filter = "FMAP(*.fmap)|*.fmap|TWX(*.twx)|*.twx"
            Dim Result As Integer
            If f.ShowDialog() = DialogResult.OK Then
                Select Case LCase(IO.Path.GetExtension(f.FileName))
                    Case ".twx"
                        fclsMain.WeatherFile = f.FileName
                    Case ".fmap"
                        fclsMain.WxFmapFile = f.FileName
                        ' Both conditions must hold for the newer reader: MinorPart 34 with Build
                        ' 17666 uses ReadFMapDataNew, but Build 17665 uses ReadFMapData.
                        If fclsMain.MinorPart >= 34 And fclsMain.Build > 17665 Then
                            Result = fclsMain.ReadFMapDataNew(fclsMain.WxFmapFile, True)
                        Else
                            Result = fclsMain.ReadFMapData(fclsMain.WxFmapFile, True)
                        End If
                        ' Only a negative result rebuilds the ATIS and weather panel; zero or
                        ' positive leaves the display as it was.
                        If Result < 0 Then
                            CreateAtis()
                            pnlWx.BackgroundImage = CreateWeatherList()
                        End If
                        Exit Sub
                End Select
                ' When blnVersion is False, blnWth keeps its earlier value, so the refresh below
                ' reflects whatever weather was loaded before; a model of 3 is changed to 1 only
                ' when GetFmap returns a positive value.
                If blnVersion Then 'UpDate weather file and environment file
                    blnWth = fclsMain.ReadWeather(fclsMain.WeatherFile)
                    If blnWth Then 'Get wx variables only if a weather file
                        If BasicWeather.Model = 3 Then
                            Result = fclsMain.GetFmap()
                            If Result > 0 Then
                                BasicWeather.Model = 1
                            End If
                        End If
                    End If
                End If
                If blnWth Then 'Get wx variables only if a weather file
                    CreateAtis()
                    pnlWx.BackgroundImage = CreateWeatherList()
                End If
            End If
        End Using
    End Sub


    ''' <summary>
    ''' Toggles the ATIS flag; with no weather loaded both ATIS strings are cleared so the label
    ''' shows nothing.
    ''' </summary>
    Private Sub btnATIS_Click(sender As Object, e As EventArgs) Handles btnATIS.Click
        If blnAtis = True Then
            blnAtis = False
        Else
            blnAtis = True
        End If
        If blnWth = True Then
            CreateAtis()
            pnlWx.BackgroundImage = CreateWeatherList()
        Else
            Atis1 = ""
            Atis2 = ""
            FillAtisLabel()
        End If
    End Sub
    ''' <summary>
    ''' Toggles the distance-unit flag; the comm card is always refilled, the weather panel only
    ''' when weather is loaded.
    ''' </summary>
    Private Sub btnKmSm_Click(sender As Object, e As EventArgs) Handles btnKmSm.Click

        If blnKmSm = True Then
            blnKmSm = False
        Else
            blnKmSm = True
        End If
        If blnWth = True Then
            CreateAtis()
            pnlWx.BackgroundImage = CreateWeatherList()
        End If
        FillCommCard()
    End Sub
    Private Sub btnViewSolderaCodes_Click(sender As Object, e As EventArgs) Handles btnViewSolderaCodes.Click
        Dim SolderaCodes As New fclsSolderaCodes
        SolderaCodes.ShowDialog()
    End Sub
    ''' <summary>
    ''' While the worker runs, a click cancels it and resets the caption and close flag; otherwise
    ''' the timer dialog decides whether to start.
    ''' </summary>
    Private Sub btnTimer_Click(sender As Object, e As EventArgs) Handles btnTimer.Click

        If bgwTimer.IsBusy Then
            btnTimer.Text = "Start Timer"
            blnCloseProgram = False
            bgwTimer.CancelAsync()
        Else
            Dim Timer As New fclsTimer
            If Timer.ShowDialog = Windows.Forms.DialogResult.Yes Then
                blnCloseProgram = Timer.blnClose
                btnTimer.Text = "Time to go 3:00"
                ' Repaints now so the new caption appears before the save below runs on the UI
                ' thread.
                Me.Refresh()
                'Save files instantly
                fclsMain.SaveCallsign_DTC(False)
                'START timer
                bgwTimer.WorkerSupportsCancellation = True
                ' Cancellation is enabled just above because CancelAsync in the other branch
                ' throws InvalidOperationException when WorkerSupportsCancellation is False.
                bgwTimer.RunWorkerAsync()
            End If
            ' The dialog is disposed whichever button closed it.
            Timer.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' With CamTeTrn at 0, the callsign save gets True and the TE save happens only for a loaded
    ''' backup ini; any other value saves the TE as "Both".
    ''' </summary>
    Private Sub btnSaveDTC_Click(sender As Object, e As EventArgs) Handles btnSaveDTC.Click
        If fclsMain.CamTeTrn = 0 Then
            fclsMain.SaveCallsign_DTC(True)
            fclsMain.cntDTC.blnCamp_TE = True
            If fclsMain.blnBackupIniLoaded Then
                fclsMain.SaveTE_DTC("Backup")
            End If
        Else
            fclsMain.SaveCallsign_DTC(False)
            fclsMain.SaveTE_DTC("Both")
            fclsMain.cntDTC.blnCamp_TE = True
        End If
    End Sub
    Private Sub btnGetDTC_Click(sender As Object, e As EventArgs) Handles btnGetDTC.Click
        fclsMain.cntDTC.OpenTEFile()
    End Sub
    ''' <summary>
    ''' Only Yes proceeds; rows 0 to 4 of strPackage map to rbnCallsign1 to rbnCallsign5, and a
    ''' button is enabled when column 6 of its row is "1", while the others are left as they were.
    ''' </summary>
    Private Sub btnChangeToFlight_Click(sender As Object, e As EventArgs) Handles btnChangeToFlight.Click
        If MessageBox.Show("Selecting a different Flight, flightplan might not match!" & ControlChars.CrLf & "Do you want to continue?", "Caution", MessageBoxButtons.YesNoCancel) = Windows.Forms.DialogResult.Yes Then

            If fclsMain.cntDataCard.strPackage(0, 6) = "1" Then
                rbnCallsign1.Enabled = True
            End If
            If fclsMain.cntDataCard.strPackage(1, 6) = "1" Then
                rbnCallsign2.Enabled = True
            End If
            If fclsMain.cntDataCard.strPackage(2, 6) = "1" Then
                rbnCallsign3.Enabled = True
            End If
            If fclsMain.cntDataCard.strPackage(3, 6) = "1" Then
                rbnCallsign4.Enabled = True
            End If
            If fclsMain.cntDataCard.strPackage(4, 6) = "1" Then
                rbnCallsign5.Enabled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds DataCards\Mission\Package\Flight, skipping any level whose name is empty; for
    ''' example, mission "M1", no package and callsign "Viper1" give
    ''' ProgramPath\DataCards\M1\Viper1.
    ''' </summary>
    Private Sub btnLoadDataCard_Click(sender As Object, e As EventArgs) Handles btnLoadDataCard.Click
        Dim fName As String 'Temp string
        Dim Dir As String 'Temp string

        Dim Ofd As New OpenFileDialog 'Create the Dialog
        'Set the Directory to the Mission Directory
        If strMission = "" Then
            MissionDir = fclsMain.ProgramPath & "\DataCards"
        Else
            MissionDir = fclsMain.ProgramPath & "\DataCards" & "\" & strMission
        End If
        If fclsMain.SelPackageName = "" Then
            PackageDir = MissionDir
        Else
            PackageDir = MissionDir & "\" & fclsMain.SelPackageName
        End If

        If lblCallsign1.Text = "" Then
            FlightDir = PackageDir
        Else
            FlightDir = PackageDir & "\" & lblCallsign1.Text
        End If

        ' The dialog opens in the flight folder only if it exists, otherwise in the root DataCards
        ' folder; fName only supplies the "*.bdc" file name pattern.
        If IO.Directory.Exists(FlightDir) Then
            fName = PackageDir & "\*.bdc"
            Dir = FlightDir
        Else
            fName = fclsMain.ProgramPath & "\DataCards\*.bdc"
            Dir = fclsMain.ProgramPath & "\DataCards"
        End If


        With Ofd 'control Ofd object
            .Title = "Load backup DataCard File" 'Set the Title
            .InitialDirectory = Dir 'Set the initial Directory
            .FileName = IO.Path.GetFileName(fName) 'Set the FileName
            .DefaultExt = ".bdc" 'Set the default file extension
            .Filter = "Backup DataCard (*.bdc)|*.bdc" 'Set the filter to only Backup Datacards
        End With
        If Ofd.ShowDialog = DialogResult.OK Then
            fName = Ofd.FileName 'Set the return file 
            DatacardFile = fName
            ' CurrentCard 3, 1 and 2 pick the briefing, data and comm loaders; any other value
            ' only records DatacardFile and redraws the map.
            If fclsMain.CurrentCard = 3 Then 'IF the BriefingCard is showing then Load the Briefing Card
                LoadBriefingCard(fName)
            ElseIf fclsMain.CurrentCard = 1 Then 'Else if the data card is current showing then Load the Data Card
                LoadDataCard(fName)
                FillDataCard()
            ElseIf fclsMain.CurrentCard = 2 Then 'Else Load the Comm Card
                ' The mission's values first, so the card's loaded values stand over them.
                FillCommCard()
                LoadCommCard(fName)
            End If
            ' The map is redrawn after every confirmed pick, whichever card was loaded.
            FillMap()
        End If
        Ofd.Dispose()
    End Sub
#End Region
End Class
