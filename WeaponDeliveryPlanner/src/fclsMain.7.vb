' Handles the form's start-up and environment setup: it tailors the UI and title to the edition
' flag, sizes the layout to a fixed screen preset, fills the theater list and builds the tray icon
' menu. It also locates the simulator install and its registry key, then reads version, pilot and
' theater data. FalconLoc and SelFalconLoc settle strFalconDir and FoundKeyName first. Only then
' does each run SetDefaultDir, GetPilotName, GetFalconVer, cntDTC.FillMfdBoxes and SetTheater,
' since all of these read those shared fields.
Imports System.io
Imports BMSLocation
Imports BMSLocation.clsBmsLocation
Imports dbwdp.clsDBPPT
Imports dbwdp.DatabaseStructs
Imports System.Data.OleDb


Partial Public Class fclsMain
    Inherits System.Windows.Forms.Form

    Private Sub SetVersion()
        Dim w As Integer
        Dim Str, strVer, Ver As String

        Str = Application.ProductVersion
        w = Str.LastIndexOf(".")
        strVer = Mid(Str, w + 2, Str.Length)
        Ver = Mid(Str, 1, w)

        WdpVersion = Application.ProductVersion
        WdpVerShort = Ver
        If blnVersion Then
            TITLE = "Weapon Delivery Planner. " & WdpVersion & " created by Lorvalia"
            lsbSelect.Items.Clear()
            lsbSelect.Items.Add("PPT")
            lsbSelect.Items.Add("Line 1")
            lsbSelect.Items.Add("Line 2")
            lsbSelect.Items.Add("Line 3")
            lsbSelect.Items.Add("Line 4")
            lsbSelect.Width = 70
            lsbSelect.Height = 100
            btnSaveBullseye.Visible = True
        Else
            tsbDTC.Text = "STPT"
            mnuDTC.Text = "STPT"
            lblMap.Text = "Viewing STPTs"
            btnMapBuilding.Visible = False
            grpLine.Visible = False
            TITLE = "Weapon Delivery Planner for AF. " & WdpVersion & " created by Lorvalia"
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
        ' Every threat filter checkbox starts checked in both UI sets, so all listed threat types
        ' are shown by default.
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
        chbSA19.Checked = True
        chbSkyGuard.Checked = True
        chbChapparal.Checked = True
        chbNike.Checked = True
        chbHawk.Checked = True
        chbPatriot.Checked = True
        chbSearch.Checked = True

        Me.Text = TITLE
        ' cntDTC gets the version here only when the build number is above 16000. GetFalconVer
        ' later passes it again unconditionally.
        If Me.Build > 16000 Then
            cntDTC.SetVersion(blnVersion, Build)
        End If
        cntPopUp.SetVersion(blnVersion)
        cntHADB.SetVersion(blnVersion)
        cntTOSS.SetVersion(blnVersion)
        cntDataCard.SetVersion(blnVersion)
    End Sub


    ''' <summary>
    ''' Builds the AssemblyInfo path from ProgramPath by swapping the release output folder for the
    ''' project folder, with spaces written as %20. It passes that path to VersionBuild.exe in the
    ''' program folder. Nothing happens if that exe is absent, and the started process is not waited
    ''' on.
    ''' </summary>
    Private Sub IncreaseVersion()
        Dim Version As String = ProgramPath
        Dim strExePath As String = Version & "\VersionBuild.exe"
        Dim strAssemblyInfo As String = Version.Replace("bin\x86\Release", "My%20Project\AssemblyInfo.vb")
        strAssemblyInfo = strAssemblyInfo.Replace(" ", "%20")

        If System.IO.File.Exists(strExePath) Then

            Dim myprocessstartinfo As New ProcessStartInfo
            myprocessstartinfo.FileName = strExePath
            myprocessstartinfo.Arguments = strAssemblyInfo
            myprocessstartinfo.UseShellExecute = True
            myprocessstartinfo.WindowStyle = ProcessWindowStyle.Normal

            Dim myprocess As Process
            myprocess = Process.Start(myprocessstartinfo)

        End If
    End Sub

    ''' <summary>
    ''' The loop maps the saved Screen value onto one of three layouts and rewrites Screen on the
    ''' way. "1280x720" and any unknown value end at "1280x960", "1600x900" ends at "1600x1200", and
    ''' "1920x1200" ends at "1920x1080". Only the three full layouts leave the loop with Exit Do.
    ''' </summary>
    Private Sub SetScreen()
        Do
            Select Case Screen
                Case "1280x720"
                    Screen = "1280x960"
                Case "1280x960"
                    Me.Size = New System.Drawing.Size(1280, 960)
                    cntDTC.Size = New System.Drawing.Size(1260, 870)
                    cntPopUp.Size = New System.Drawing.Size(1260, 870)
                    cntHADB.Size = New System.Drawing.Size(1260, 870)
                    cntTOSS.Size = New System.Drawing.Size(1260, 870)
                    cntPerformance.Size = New System.Drawing.Size(1260, 870)
                    cntDataCard.Size = New System.Drawing.Size(1260, 870)
                    cntThreats.Size = New System.Drawing.Size(1260, 870)
                    cntMunition.Size = New System.Drawing.Size(1260, 870)
                    grpMap.Location = New System.Drawing.Point(0, 26)
                    grpMap.Width = 1260
                    grpMap.Height = 710
                    grpControl.Location = New System.Drawing.Point(710, 7)
                    ScreenWidth = 690
                    cntMap.Width = 690
                    cntMap.Height = 690
                    ' Each ZoomLimit equals that layout's map width divided by 2048: 690/2048 =
                    ' 0.3369140625, 1000/2048 = 0.48828125 and 970/2048 = 0.4736328125.
                    ZoomLimit = 0.3369140625
                    Exit Do
                Case "1600x900"
                    Screen = "1600x1200"
                Case "1600x1200"
                    Me.Size = New System.Drawing.Size(1600, 1200)
                    cntDTC.Size = New System.Drawing.Size(1580, 1110)
                    cntPopUp.Size = New System.Drawing.Size(1580, 1110)
                    cntHADB.Size = New System.Drawing.Size(1580, 1110)
                    cntTOSS.Size = New System.Drawing.Size(1580, 1110)
                    cntPerformance.Size = New System.Drawing.Size(1580, 1110)
                    cntDataCard.Size = New System.Drawing.Size(1580, 1110)
                    cntThreats.Size = New System.Drawing.Size(1580, 1110)
                    cntMunition.Size = New System.Drawing.Size(1580, 1110)
                    grpMap.Location = New System.Drawing.Point(0, 26)
                    grpMap.Width = 1580
                    grpMap.Height = 1110
                    grpControl.Location = New System.Drawing.Point(1020, 7)
                    ScreenWidth = 1000
                    cntMap.Width = 1000
                    cntMap.Height = 1000
                    ZoomLimit = 0.48828125
                    Exit Do
                Case "1920x1080"
                    Me.Size = New System.Drawing.Size(1920, 1080)
                    cntDTC.Size = New System.Drawing.Size(1900, 1048)
                    cntPopUp.Size = New System.Drawing.Size(1900, 1048)
                    cntHADB.Size = New System.Drawing.Size(1900, 1048)
                    cntTOSS.Size = New System.Drawing.Size(1900, 1048)
                    cntPerformance.Size = New System.Drawing.Size(1900, 1048)
                    cntDataCard.Size = New System.Drawing.Size(1900, 1048)
                    cntThreats.Size = New System.Drawing.Size(1900, 1048)
                    cntMunition.Size = New System.Drawing.Size(1900, 1048)
                    grpMap.Location = New System.Drawing.Point(0, 26)
                    grpMap.Width = 1900
                    grpMap.Height = 990
                    grpControl.Location = New System.Drawing.Point(990, 7)
                    ScreenWidth = 970
                    cntMap.Width = 970
                    cntMap.Height = 970
                    ZoomLimit = 0.4736328125
                    Exit Do
                Case "1920x1200"
                    Screen = "1920x1080"
                Case Else
                    Screen = "1280x720"
            End Select
        Loop
        ' The status labels are chained left to right, each starting 3 px after the previous
        ' label's width. A wider coordinate text therefore pushes the elevation and variation
        ' labels along.
        lblPos.Location = New Point(9, 16)
        lblCoordinates.Location = New Point(lblPos.Location.X + lblPos.Width + 3, 16)
        lblElv.Location = New Point(lblCoordinates.Location.X + lblCoordinates.Width + 3, 16)
        lblVar.Location = New Point(lblElv.Location.X + lblElv.Width + 3, 16)

        cntDataCard.SetBriefingScreen()
        cntDataCard.SetDatacardScreen()
        cntDataCard.SetCommcardScreen()

        ' The map view resets to the layout's zoom limit at the origin. ZoomCorrection is computed
        ' only after cntMap.Width has been set above, so it matches the chosen layout.
        ZoomNr = ZoomLimit
        MapZoom = 1.01
        MapPoint.X = 0
        MapPoint.Y = 0
        ZoomCorrection = CDbl(cntMap.Width) / CDbl(GameWorldW)

        cntDataCard.FillMap()

    End Sub

    ''' <summary>
    ''' Rebuilds the theater drop-down from the first numTheaters entries of TheaterTable, cleaning
    ''' each name with L.FixName. Sorting is switched on only after the items are added. Any failure
    ''' is reported in a message box and leaves the list partly filled.
    ''' </summary>
    Private Sub FillTheater()
        Dim str1 As String
        Try

            Dim i As Integer
            tscTheater.Items.Clear()
            For i = 0 To numTheaters - 1

                str1 = L.FixName(TheaterTable(i).name)

                tscTheater.Items.Add(str1)
            Next i
            tscTheater.Sorted = True
        Catch ex As Exception
            MessageBox.Show("An error has occurred! (Country) Error: " & ex.Message, "Database", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the tray context menu in the order Show, Reset, separator, Exit and makes the tray
    ''' icon visible. The Click handlers below are wired to these menu fields.
    ''' </summary>
    Private Sub MakeTrayIcon()
        ' LOAD THE CONTEXT MENU...
        mnuTrayDisplayForm = New ToolStripMenuItem("Show")
        mnuTrayLoc = New ToolStripMenuItem("Reset")
        mnuTraySep1 = New ToolStripSeparator
        mnuTrayExit = New ToolStripMenuItem("Exit")

        ' Add menu items to the footer of the menu...
        m_TrayMenu.Items.AddRange( _
          New ToolStripItem() _
              {mnuTrayDisplayForm, mnuTrayLoc, mnuTraySep1, mnuTrayExit})

        ' ASSIGN THE MENU OBJECT TO THE TRAY ICON
        trayicon.ContextMenuStrip = m_TrayMenu

        ' Enable the tray icon
        trayicon.Visible = True
    End Sub

    ''' <summary>
    ''' Double-clicking acts as a toggle. A normal window is hidden and minimized, and any other
    ''' state, including maximized, is shown and restored to normal.
    ''' </summary>
    Private Sub trayIcon_DoubleClick(ByVal sender As Object, _
    ByVal e As EventArgs) Handles trayicon.DoubleClick

        With Me
            If .WindowState = FormWindowState.Normal Then
                .Hide()
                .WindowState = FormWindowState.Minimized
            Else
                .Show()
                .WindowState = FormWindowState.Normal
                .BringToFront()
            End If
        End With

    End Sub

    Protected Sub Exit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTrayExit.Click
        Me.Close()
    End Sub

    Protected Sub Show_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTrayDisplayForm.Click
        Me.WindowState = FormWindowState.Maximized
        Me.Show()
        Me.BringToFront()
    End Sub

    ''' <summary>
    ''' Works like Show, but also moves the window to the screen origin, so a form left off-screen
    ''' can be brought back.
    ''' </summary>
    Protected Sub Loc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTrayLoc.Click
        Me.WindowState = FormWindowState.Maximized
        Me.Show()
        Me.Location = New Point(0, 0)
        Me.BringToFront()
    End Sub

    ''' <summary>
    ''' Lets the user pick the install's executable, starting in the current directory when
    ''' Launcher.exe exists there. The install type is then guessed by file presence in the order
    ''' Launcher.exe, FalconAf.exe, FFViper.exe, with FalconType.BMS as the fallback. The key name
    ''' is rebuilt as MajorPart.MinorPart from the detected version.
    ''' </summary>
    Private Sub SelFalconLoc()
        Dim cBMS As New clsBmsLocation
        Dim ofdlg As New OpenFileDialog
        Dim strDirectory, strFile As String
        Dim Loc As String


        ofdlg.Title = "Point to Falcon Location"
        ofdlg.DefaultExt = ".exe"
        ofdlg.Filter = "*.exe|*.exe"
        ofdlg.Multiselect = False
        ofdlg.ValidateNames = True

        Dim LauncherLoc As String = strFalconDir + "\Launcher.exe"

        If File.Exists(LauncherLoc) Then
            ofdlg.InitialDirectory = strFalconDir
            ofdlg.FileName = "Launcher.exe"
        Else
            ofdlg.InitialDirectory = "C:\"
            ofdlg.FileName = "Launcher.exe"
        End If

        If ofdlg.ShowDialog() = DialogResult.OK Then
            Me.strFalconLoc = ofdlg.FileName

            Me.Cursor = Cursors.WaitCursor

            If File.Exists(strFalconLoc) Then
                Try
                    ' The directory without its trailing separator, and the file name.
                    strFalconDir = Path.GetDirectoryName(strFalconLoc)
                    strFile = Path.GetFileName(strFalconLoc)
                Catch
                    strFalconDir = ""
                    strFile = ""
                End Try
                If File.Exists(strFalconDir + "\Launcher.exe") Then
                    Me.FalconVer = FalconType.BMS
                ElseIf File.Exists(strFalconDir + "\FalconAf.exe") Then
                    Me.FalconVer = FalconType.AF
                ElseIf File.Exists(strFalconDir + "\FFViper.exe") Then
                    Me.FalconVer = FalconType.FreeFalcon
                Else
                    Me.FalconVer = FalconType.BMS
                End If
            End If
            Me.GetFalconVer()
            Me.cntDTC.FillMfdBoxes()
            Me.FoundKeyName = Me.MajorPart & "." & Me.MinorPart
        End If
        Me.Cursor = Cursors.WaitCursor

        ' The registry lookup must point back to the chosen directory. If it returns empty or a
        ' different path, the user is asked for the key. Cancelling that dialog exits before the
        ' pilot, version and theater data are refreshed.
        Loc = cBMS.FalconDirectory(strFalconDir, Me.FoundKeyName)

        If (Loc = "") Or (Not (Loc = strFalconDir)) Then
            Dim frmRegistryKey As New fclsRegistryKey

            frmRegistryKey.RegKey = Me.FoundKeyName
            If frmRegistryKey.ShowDialog = DialogResult.OK Then
                Me.Cursor = Cursors.WaitCursor
                Me.FoundKeyName = frmRegistryKey.RegKey
                Loc = cBMS.FalconLoc(Me.FoundKeyName)
                strFalconDir = Loc
            Else
                Me.Cursor = Cursors.Arrow
                Exit Sub
            End If
        End If
        SetDefaultDir()
        GetPilotName()
        GetFalconVer()
        cntDTC.FillMfdBoxes()
        FalconCurTheater()
        SetTheater()
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Asks clsBmsLocation for the key that belongs to FalconDir. If none is found, the user's
    ''' entry is kept only when that key resolves back to the same directory; otherwise FoundKeyName
    ''' becomes empty, which the callers test.
    ''' </summary>
    Public Sub FalconKey(ByVal FalconDir As String)
        Dim cBMS As New clsBmsLocation
        Dim strloc As String

        strloc = cBMS.FalconKey(FalconDir)

        If strloc = "" Then
            Dim frmRegistryKey As New fclsRegistryKey

            frmRegistryKey.RegKey = Me.FoundKeyName
            If frmRegistryKey.ShowDialog = DialogResult.OK Then
                strloc = frmRegistryKey.RegKey
                If cBMS.FalconDirectory(FalconDir, strloc) = FalconDir Then
                    Me.FoundKeyName = strloc
                Else
                    Me.FoundKeyName = ""
                End If
            Else
                Me.FoundKeyName = ""
            End If
        Else
            Me.FoundKeyName = strloc
        End If
    End Sub

    ''' <summary>
    ''' Resolves the install from the stored key, filling in the key first when it is empty. It
    ''' falls back to the file dialog when no Launcher.exe is in the resolved directory. It then
    ''' records whether Launcher.exe or F4-BMS.exe exists and updates the splash label before
    ''' loading the pilot, version and theater data.
    ''' </summary>
    Private Sub FalconLoc()
        Dim cBMS As New clsBmsLocation
        Dim Loc, LauncherLoc As String

        Loc = cBMS.FalconLoc(Me.FoundKeyName)
        strFalconDir = Loc


        If FoundKeyName = "" Then
            FalconKey(strFalconDir)
        End If

        If Not File.Exists(strFalconDir + "\Launcher.exe") Then
            SelFalconLoc()
        Else
            If File.Exists(strFalconDir + "\Launcher.exe") Then
                Me.FalconVer = FalconType.BMS
            ElseIf File.Exists(strFalconDir + "\FalconAf.exe") Then
                Me.FalconVer = FalconType.AF
            ElseIf File.Exists(strFalconDir + "\FFViper.exe") Then
                Me.FalconVer = FalconType.FreeFalcon
            Else
                Me.FalconVer = FalconType.BMS
            End If
        End If

        LauncherLoc = strFalconDir + "\Launcher.exe"

        If File.Exists(LauncherLoc) Then
            strFalconLoc = LauncherLoc
            blnFalconFound = True
            fclsStartPicture.lblFalconInstall.Visible = True
        Else
            LauncherLoc = strFalconDir + "\F4-BMS.exe"
            If File.Exists(LauncherLoc) Then
                strFalconLoc = LauncherLoc
                blnFalconFound = True
                fclsStartPicture.lblFalconInstall.Visible = True
            Else
                strFalconLoc = Loc
                blnFalconFound = False
                Me.FoundKeyName = ""
            End If
        End If

        ' When an executable was found, strFalconDir is taken again from its path. Otherwise the
        ' raw registry location is kept as the directory.
        If blnFalconFound Then
            strFalconDir = Path.GetDirectoryName(strFalconLoc)
        Else
            strFalconDir = strFalconLoc
        End If

        Dim Launcher As String = strFalconDir + "\Launcher.exe"
        Dim strFL As String
        If File.Exists(Launcher) Then
            ' Long paths are shortened to the first 40 characters, "... " and the tail. For an
            ' 80-character path, Mid from position 60 keeps the last 21 characters, giving 65
            ' characters in all.
            If Launcher.Length > 60 Then
                strFL = Mid(Launcher, 1, 40) & "... " & Mid(Launcher, Launcher.Length - 20, Launcher.Length)
            Else
                strFL = Launcher
            End If
            fclsStartPicture.lblFalconInstall.ForeColor = Color.Blue
            fclsStartPicture.lblFalconInstall.Text = "Local Falcon install: " & strFL
            fclsStartPicture.Update()
            blnFalconInstalled = True
            blnFalconFound = True
        Else
            fclsStartPicture.lblFalconInstall.ForeColor = Color.Red
            fclsStartPicture.lblFalconInstall.Text = "Local Falcon install: could not find Launcher.exe"
            fclsStartPicture.Update()
            blnFalconInstalled = False
            blnFalconFound = False
        End If


        GetPilotName()
        GetFalconVer()
        cntDTC.FillMfdBoxes()
        SetTheater()
    End Sub
    ''' <summary>
    ''' FName is used only in the messages below; the version itself is read by
    ''' clsBmsLocation.GetFalconVer from the install directory. Ver starts as "4.???" and MinorNr as
    ''' "4.32", so those values stand if the call leaves them unchanged.
    ''' </summary>
    Public Sub GetFalconVer()
        Dim cBMS As New clsBmsLocation
        Dim ok As Boolean
        Dim Numbr As String = ""
        Dim MinorNr As String = "4.32"
        Ver = "4.???"
        Dim FName As String
        Dim Str As String = "Testing"
        WriteBuild = ""
        If Me.FalconVer = FalconType.BMS Then
            FName = Me.strFalconDir & "\Bin\x64\Falcon BMS.exe"

        ElseIf Me.FalconVer = FalconType.AF Then
            FName = Me.strFalconDir & "\FalconAF.exe"

        ElseIf Me.FalconVer = FalconType.FreeFalcon Then
            FName = Me.strFalconDir & "\FFViper.exe"

        Else
            FName = Me.strFalconDir & "\Bin\x64\Falcon BMS.exe"

        End If

        ok = cBMS.GetFalconVer(Me.FalconVer, Me.strFalconDir, Ver, Numbr, MinorNr, Build, WriteBuild, Str)

        blnFalconFound = ok

        ' Build and WriteBuild are made to fill each other. A zero Build takes a numeric
        ' WriteBuild, and an empty WriteBuild takes the text of a nonzero Build. Each of these
        ' cases also shows an information box naming the file.
        If ok = False Then
            MessageBox.Show("Unable to determine the Version of your install." & vbCrLf & "File: " & FName & vbCrLf & "FalconVer: " & Me.FalconVer, "Info", MessageBoxButtons.OK)
        ElseIf Build = 0 Then
            If WriteBuild = "" Then
                MessageBox.Show("Build and WriteBuild is zero" & vbCrLf & "File: " & FName & vbCrLf & "BuildString: " & Str, "Info", MessageBoxButtons.OK)
            Else
                MessageBox.Show("Build is zero" & vbCrLf & "File: " & FName & vbCrLf & "BuildString: " & Str, "Info", MessageBoxButtons.OK)
                If IsNumeric(WriteBuild) Then
                    Build = CInt(WriteBuild)
                End If
            End If
        Else
            If WriteBuild = "" Then
                MessageBox.Show("WriteBuild is zero" & vbCrLf & "File: " & FName & vbCrLf & "BuildString: " & Str, "Info", MessageBoxButtons.OK)
                WriteBuild = CStr(Build)
            End If
        End If
        ' MajorPart and MinorPart change only for numeric strings, so otherwise their earlier
        ' values remain. SelFalconLoc builds FoundKeyName from them.
        If IsNumeric(Numbr) Then MajorPart = CInt(Numbr)
        If IsNumeric(MinorNr) Then MinorPart = CInt(MinorNr)

        Me.cntDTC.SetVersion(blnVersion, Me.Build)
    End Sub

    ''' <summary>
    ''' An empty theater is reported only when an install was confirmed. Without an install,
    ''' CurTheater stays empty silently.
    ''' </summary>
    Public Sub FalconCurTheater()
        Dim cBMS As New clsBmsLocation
        CurTheater = cBMS.FalconCurTheater(Me.FoundKeyName)
        If CurTheater = "" Then
            If blnFalconInstalled Then
                MessageBox.Show("Unable to determine the theater of your install.", "Caution", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub

    ''' <summary>
    ''' strFalconDir has no trailing separator, so the literal supplies the backslash. Call this
    ''' only after the install directory is settled.
    ''' </summary>
    Public Sub SetDefaultDir()
        DefaultObjectdir = strFalconDir + "\data\terrdata\objects\"
    End Sub

    ''' <summary>
    ''' Reads the pilot name and callsign through the current key. A lookup exception is treated as
    ''' an empty result, and each value passes through L.FixName before the empty check that shows
    ''' the warning.
    ''' </summary>
    Private Sub GetPilotName()
        Dim cBMS As New clsBmsLocation

        Try
            PilotName = cBMS.FalconPilot(FoundKeyName)
        Catch ex As Exception
            PilotName = ""
        End Try

        PilotName = L.FixName(PilotName)
        If PilotName = "" Then
            MessageBox.Show("Unable to determine the PilotName of your install.", "Caution", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        Try
            PilotCallsign = cBMS.FalconCallsign(FoundKeyName)
        Catch ex As Exception
            PilotCallsign = ""
        End Try

        PilotCallsign = L.FixName(PilotCallsign)
        If PilotCallsign = "" Then
            MessageBox.Show("Unable to determine the PilotCallsign of your install.", "Caution", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub


    ''' <summary>
    ''' Checks for an install in Dir. With blnVersion true it looks for Launcher.exe, then
    ''' F4-BMS.exe; otherwise it looks for FalconAF.exe. The splash label is updated only when one
    ''' is found and is otherwise left as it was, and the result is returned as a Boolean.
    ''' </summary>
    Private Function LastInstall(ByVal Dir As String, ByVal blnVersion As Boolean)
        Dim blnInstalled As Boolean
        Dim launcher As String

        blnInstalled = False
        If blnVersion Then
            launcher = Dir + "\Launcher.exe"
            If File.Exists(launcher) Then
                blnInstalled = True
            Else
                launcher = Dir + "\F4-BMS.exe"
                If File.Exists(launcher) Then
                    blnInstalled = True
                End If
            End If
        Else
            launcher = Dir + "\FalconAF.exe"
            If File.Exists(launcher) Then
                blnInstalled = True
            End If
        End If
        If blnInstalled Then
            Dim strFL As String
            If launcher.Length > 60 Then
                strFL = Mid(launcher, 1, 40) & "... " & Mid(launcher, launcher.Length - 20, launcher.Length)
            Else
                strFL = launcher
            End If
            fclsStartPicture.lblFalconInstall.Text = "Local Falcon install: " & strFL
            fclsStartPicture.lblFalconInstall.ForeColor = Color.Blue
        End If
        Return blnInstalled
    End Function

End Class
