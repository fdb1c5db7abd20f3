' Prepares the main window while the start picture shows progress: it resets state flags, removes
' the weather menu and toolbar items, fills the selection lists and sets the data file paths under
' ProgramPath. It then reads the theater, country and airport tables from DatabasePath and warns
' about whichever failed to load. After that it applies settings and window size, finds the Falcon
' folder and theater list, and opens the start page. The DTC, performance, data card, PopUp, HADB
' and TOSS controls are set up last, with blnSelectingFlight raised, before the form is shown and
' the start picture closed.
Imports System.math
Imports System.IO
Imports Database.DatabaseStructs
Partial Public Class flcsMain
    Inherits System.Windows.Forms.Form

    Public WithEvents pdoc As System.Drawing.Printing.PrintDocument

    Private Sub flcsMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Debug.WriteLine("Start Main Load")
        If blnDebug = True Then MessageBox.Show("Start Main")

        'update progress bar
        With fclsStartPicture.pgbProgress
            ' The bar gains 10 here and is set to 180 near the end, whatever it reached in
            ' between.
            .Value += 10
        End With

        Dim blnValue As Boolean

        ' The form stays hidden until all setup below is done; blnLoaded stays False until the
        ' start page and controls exist.
        Me.Visible = False
        blnLoaded = False
        blnFalconDb = False
        blnMissionLoaded = False
        blnBackupIniLoaded = False
        ' Disposing these menu and toolbar items removes the weather entry from the window for the
        ' whole session.
        mnuWeather.Dispose()
        mnuSeperator2.Dispose()
        tsbWeather.Dispose()
        tsbSeperator3.Dispose()
        blnMapBuilding = False
        btnMapBuilding.Visible = False
        Call MapBuildingSelection()      'Fill selectionIndexMapBuilding
        Call GridSelection()             'Fill selectionIndexGrid
        Call MapBuildingSelection()      'Fill selectionIndexMapBuilding
        Call AptSelection()              'Fill selectionIndexAPT
        Call AptNameSelection("empty")         'Fill selectionIndexAPTName
        Call STPTSelection()             'Fill selectionIndexSTPTmenu
        Call showSTPTnr()                'Fill STPT 1 to 99 ComboBox for STPT routine
        Call ShowTrkDist()
        Call PPTSelection()              'Fill selectionIndexGSIconPPT
        Call ShowPPTnr()
        Call LineSelection()
        Call TankerSelection()
        Call MapAtStartup()
        blnPopUpFlag = False
        blnHADBFlag = False
        strPPT_file = ProgramPath & "\Files\PPT\PPT.pth"
        strLine_file = ProgramPath & "\Files\LINE\LINE.lns"
        strBoth_file = ProgramPath & "\Files\Both.plf"
        strEWS_file = ProgramPath & "\Files\EWS\EWS.ews"
        strMFD_file = ProgramPath & "\Files\MFD\MFD.mfd"
        strRadio_file = ProgramPath & "\Files\Radio\Radio.rad"
        strSystems_file = ProgramPath & "\Files\System\SYS.sts"
        strWeapons_file = ProgramPath & "\Files\Weapons\WPN.wpn"

        Dim thtr As Database.Theater = New Database.Theater
        Dim coun As Database.Country = New Database.Country
        Dim airp As Database.Airport = New Database.Airport
        Dim area As Database.Area = New Database.Area

        ' The reads are chained: Country.dat is read only if Theater.dat exists, and Airport.dat
        ' only if Country.dat also exists, so a missing theater file leaves the other two tables
        ' unread.
        If File.Exists(DatabasePath & "Theater.dat") Then
            TheaterTable = thtr.ReadTheater(DatabasePath & "Theater.dat")
            blnTheaters = True
            If File.Exists(DatabasePath & "Country.dat") Then
                CountryTable = coun.ReadCountry(DatabasePath & "Country.dat")
                blnCountry = True
                If File.Exists(DatabasePath & "Airport.dat") Then
                    AirportTable = airp.ReadAirport(DatabasePath & "Airport.dat")
                End If
            Else
            End If
        Else
        End If
        FillArea()

        ' Only the first table missing along the chain is reported, and FillTheater runs only when
        ' the theater table is present.
        If Not TheaterTable Is Nothing Then
            numTheaters = TheaterTable.Length
            blnTheaters = True
            If Not CountryTable Is Nothing Then
                numCountries = CountryTable.Length
                If Not AirportTable Is Nothing Then
                    numAirports = AirportTable.Length
                    blnAirports = True
                Else
                    MessageBox.Show("Airport.dat file did not load correctly", "Caution")
                    blnAirports = False
                End If
            Else
                MessageBox.Show("Country.dat file did not load correctly", "Caution")
                blnCountry = False
            End If
            FillTheater()
        Else
            MessageBox.Show("Theater.dat file did not load correctly", "Caution")
            blnTheaters = False
        End If
        If Not AreaTable Is Nothing Then
            ' numAreas holds the last index, not the count: 5 area rows give 4. With no area table
            ' it keeps its earlier value.
            numAreas = AreaTable.Length - 1
        Else

        End If

        Call ReadFedInfo()
        ' The version is fixed to BMS before SetVersion runs.
        FalconVersion = "BMS"
        SetVersion()
        Call Setup()

        Me.MaximumSize = New Size(1980, 1200)
        ' The requested width of 5000 is larger than the 1980 maximum set just above.
        blnValue = MoveWindow(Me.Handle, Me.Left, Me.Top, 5000, 500, True)
        Call SetScreen()

        If blnTheaters = True Then
            ' The theater and country rows are looked up only when their tables loaded, so a
            ' Nothing table is never indexed.
            intTheaterRow = GetTheaterRow(intTheaterID)
            tscTheater.SelectedItem = L.FixName(TheaterTable(intTheaterRow).name)
        Else
        End If

        If blnCountry = True Then
            intCountryRow = GetCountryRow(intCountryID)
        Else
        End If

        Call FalconLoc()
        Call FalconVer()
        ' With no last file stored, a default campaign file under campaigndir is used, and the
        ' mission folder comes from its directory part.
        If strLastTeFile = "" Then strLastTeFile = campaigndir & "-BMS5-001 Multinational War.tac"
        strLastMissionDir = Path.GetDirectoryName(strLastTeFile)
        ' If the stored theater list path does not exist, a path under strFalconDir is used;
        ' blnVersion chooses between the terrain data folder and the install root.
        If Not File.Exists(strTdfLoc) Then
            If blnVersion Then
                strTdfLoc = strFalconDir & "\Data\Terrdata\theaterdefinition\theater.lst"
            Else
                strTdfLoc = strFalconDir & "\theater.lst"
            End If
        Else
        End If
        Call ReadTdf(strTdfLoc)
        Call FalconCurTheater()
        Call SetRecentFile()
        ReadPilotCalligns()
        strLastMissionFile = strMissionFile

        ' strProgram is set to DataCard just before the Select, so this method always opens the
        ' data card page and selects its button.
        strProgram = "DataCard"
        Select Case strProgram
            Case "PopUp"
                Call PopUp()
                tsbPopUp.Select()
            Case "HADB"
                Call HADB()
                tsbHADB.Select()
            Case "TOSS"
                Call TOSS()
                tsbTOSS.Select()
            Case "DTC"
                If Not blnVersion Then
                    Call DataCard("DataCard")
                    tsbDataCard.Select()
                Else
                    Call DTC()
                    tsbDTC.Select()
                End If
            Case "Performance"
                Call Performance()
                tsbPerformance.Select()
            Case "DataCard"
                Call DataCard("DataCard")
                tsbDataCard.Select()
            Case "Threats"
                Call Threats()
                tsbThreats.Select()
            Case "Munition"
                Call Munition()
                tsbMunition.Select()
            Case Else
                Call DataCard("DataCard")
                tsbDataCard.Select()
        End Select
        blnLoaded = True
        cntDTC.blnLoaded = True

        ' blnSelectingFlight stays True while the controls below fill their data and is cleared
        ' once the TOSS control has run.
        blnSelectingFlight = True

        Call SetTheater()

        With cntDTC
            .GetCampFile()
            .Database(intAirportID)
            .Departure(intAirportID, 0)
        End With

        With Me.cntPerformance
            .Database(intAirportID, 0)
            .TypeChange()
        End With

        cntDataCard.FillAtisLabel()
        cntPopUp.ProgramFlow(True)
        cntHADB.ProgramFlow(True)
        cntTOSS.ProgramFlow(True)
        blnSelectingFlight = False

        cntDataCard.FillMap()
        fclsStartPicture.pgbProgress.Value = 180
        Side = StartupSide
        ' The form is shown before the start picture closes, so the user is never left without a
        ' visible window.
        Me.Visible = True
        fclsStartPicture.Close()
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
        Debug.WriteLine("Done Main Load")
        If blnDebug = True Then MessageBox.Show("Done Main")

    End Sub

End Class
