' Sets up the main form at startup and loads the data that depends on the local Falcon install.
' SetScreen sizes the form and its containers to one of three layouts and resets the map zoom.
' FalconLoc finds the executable from the registry and the last used folder, and sets the shared
' strFalconDir and blnFalconFound. FalconVer reads the version from strFalconDir, and
' FalconCurTheater builds its registry lookup from that version, so the three must run in that
' order. ReadTdf fills arrTheaters from the theater files listed in a list file, and
' ReadStationsIls fills arrStatIls from the campaign folder before building navaids.
Imports System.IO
Imports System.Math
Imports System.Threading
Imports WeaponDeliveryPlanner.modCoordinateConversions
Imports MGRS_UTM
Imports NM.Radar.DataConversions
Imports BMSUtils
Imports Database
Imports Microsoft.Win32

Partial Public Class flcsMain
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Maps the Screen string to one of three supported layouts: 1280x960, 1600x1200 or 1920x1080.
    ''' Any other value is rewritten in Screen itself and re-run through the Select. For example,
    ''' "1920x1200" becomes "1920x1080", and an unknown value becomes "1280x720" and then
    ''' "1280x960", so at most two jumps are made before a layout applies.
    ''' </summary>
    Private Sub SetScreen()
Restart:
        Select Case Screen
            Case Is = "1280x720"
                Screen = "1280x960"
                GoTo Restart
            Case Is = "1280x960"
                Me.Size = New System.Drawing.Size(1280, 960) 'set size of the form
                cntDTC.Size = New Size(1260, 870)
                cntPopUp.Size = New Size(1260, 870)
                cntHADB.Size = New Size(1260, 870)
                cntTOSS.Size = New Size(1260, 870)
                cntPerformance.Size = New Size(1260, 870)
                cntDataCard.Size = New Size(1260, 870)
                cntThreats.Size = New Size(1260, 870)
                cntMunition.Size = New Size(1260, 870)
                grpMap.Location = New Point(0, 26)
                grpMap.Width = 1260
                grpMap.Height = 710
                lblPos.Location = New Point(443, 680)
                lblCoordinates.Location = New Point(536, 680)
                grpControl.Location = New Point(710, 7)
                ScreenWidth = 690
                cntMap.Width = 690
                cntMap.Height = 690
                ' In each layout ZoomLimit equals the map width divided by 2048. Here that is
                ' 690/2048 = 0.3369140625, and the other cases give 1000/2048 and 970/2048.
                ZoomLimit = 0.3369140625
            Case Is = "1600x900"
                Screen = "1600x1200"
                GoTo Restart
            Case Is = "1600x1200"
                Me.Size = New System.Drawing.Size(1600, 1200) 'set size of the form
                cntDTC.Size = New Size(1580, 1110)
                cntPopUp.Size = New Size(1580, 1110)
                cntHADB.Size = New Size(1580, 1110)
                cntTOSS.Size = New Size(1580, 1110)
                cntPerformance.Size = New Size(1580, 1110)
                cntDataCard.Size = New Size(1580, 1110)
                cntThreats.Size = New Size(1580, 1110)
                cntMunition.Size = New Size(1580, 1110)
                grpMap.Location = New Point(0, 26)
                grpMap.Width = 1580
                grpMap.Height = 1110
                lblPos.Location = New Point(756, 990)
                lblCoordinates.Location = New Point(846, 990)
                grpControl.Location = New Point(1020, 7)
                ScreenWidth = 1000
                cntMap.Width = 1000
                cntMap.Height = 1000
                ZoomLimit = 0.48828125
            Case Is = "1920x1080"
                Me.Size = New System.Drawing.Size(1920, 1080) 'set size of the form
                cntDTC.Size = New Size(1900, 1048)
                cntPopUp.Size = New Size(1900, 1048)
                cntHADB.Size = New Size(1900, 1048)
                cntTOSS.Size = New Size(1900, 1048)
                cntPerformance.Size = New Size(1900, 1048)
                cntDataCard.Size = New Size(1900, 1048)
                cntThreats.Size = New Size(1900, 1048)
                cntMunition.Size = New Size(1900, 1048)
                grpMap.Location = New Point(0, 26)
                grpMap.Width = 1900
                grpMap.Height = 990
                lblPos.Location = New Point(730, 960)
                lblCoordinates.Location = New Point(820, 960)
                grpControl.Location = New Point(990, 7)
                ScreenWidth = 970
                cntMap.Width = 970
                cntMap.Height = 970
                ZoomLimit = 0.4736328125
            Case Is = "1920x1200"
                Screen = "1920x1080"
                GoTo Restart
            Case Else
                Screen = "1280x720"
                GoTo Restart
        End Select
        ' These datacard layout calls run only after the containers have been resized by the
        ' Select above.
        cntDataCard.SetBriefingScreen()
        cntDataCard.SetDatacardScreen()
        cntDataCard.SetCommcardScreen()
        ' Every layout change resets the zoom state: ZoomNr starts at the layout's ZoomLimit and
        ' the map origin goes back to 0,0.
        ZoomNr = ZoomLimit     'default value zoom nr
        MapZoom = 1.01         'default value mapzoom
        MapPoint.X = 0
        MapPoint.Y = 0
        ' Must follow the Select, because it divides the cntMap.Width just set by GameWorldW to
        ' scale world units to map pixels.
        ZoomCorrection = cntMap.Width / GameWorldW
        ' Display the image.
        cntDataCard.FillMap()
    End Sub

    ''' <summary>
    ''' Lists every TheaterTable entry in the toolbar combo after passing its name through
    ''' L.FixName. Sorted is set after the items are added, so a combo index does not match the
    ''' TheaterTable index. If an error occurs, the combo may be left partly filled and a message
    ''' box is shown.
    ''' </summary>
    Private Sub FillTheater() 'fills combo when program starts up
        Dim i As Integer
        Dim theater As String
        Try
            tscTheater.Items.Clear()            'clear combo
            For i = 0 To numTheaters - 1
                theater = L.FixName(TheaterTable(i).name)
                tscTheater.Items.Add(theater)
            Next i
            tscTheater.Sorted = True
        Catch ex As Exception                        'in case of an error 
            MessageBox.Show("An error has occurred! (Country) Error: " & ex.Message(), "Database", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Replaces AreaTable with the contents of Area.dat in DatabasePath, which must already end
    ''' with a path separator because the file name is appended directly. TankerAdded is reset
    ''' because the table was just reloaded. If the file is missing, AreaTable keeps its previous
    ''' contents.
    ''' </summary>
    Public Sub FillArea()

        Dim dbA As Database.Area = New Database.Area
        If System.IO.File.Exists(DatabasePath & "Area.dat") = True Then
            AreaTable = dbA.ReadArea(DatabasePath & "Area.dat")
            TankerAdded = False
        Else
            MessageBox.Show("Aera.dat file not found")
        End If
    End Sub

    ''' <summary>
    ''' Works out strFalconLoc, the executable to launch, and from it strFalconDir and sounddir. The
    ''' registry path is tried first, using the BMS or Lead Pursuit keys depending on blnVersion.
    ''' The folder in strLastFalconDir then overrides it when the expected executable exists there.
    ''' The status label on fclsStartPicture reports each outcome.
    ''' </summary>
    Public Sub FalconLoc() 'gets the last fly path from the registry
        Dim intPos As Integer
        Dim KeyName As String
        Dim SubName As String
        Dim SubVer As String
        Dim TempStr As String
        Dim strLauncher As String = "baseDir"
        Dim Launcher As String = ""


        fclsStartPicture.lblFalconInstall.Visible = True

        If blnVersion = True Then 'BMS check
            Dim inti As Integer = 0
            strLauncher = "baseDir"
            KeyName = "Benchmark Sims"
            SubName = "Falcon BMS "
            SubVer = "4.32"
Restart:
            Try
                Using Key As New clsRegistryHelper

                    ' Reads baseDir for the current version key. An empty result moves on to the
                    ' next version string. The counter inti limits this to three attempts: "4.32",
                    ' "4.33 (Internal)", then "4.33 ".
                    Launcher = CStr(Key.GetValue(clsRegistryHelper.RegistryHive.LocalMachine, KeyName, SubName, SubVer, strLauncher))
                End Using
                If Launcher = "" Then
                    If inti = 0 Then
                        SubVer = "4.33 (Internal)"
                        inti = inti + 1
                        GoTo Restart
                    ElseIf inti = 1 Then
                        SubVer = "4.33 "
                        inti = inti + 1
                        GoTo Restart
                    Else
                        fclsStartPicture.lblFalconInstall.ForeColor = Color.Red
                        fclsStartPicture.lblFalconInstall.Text = "No local Falcon install found"
                        fclsStartPicture.Update()
                        blnFalconInstalled = False
                    End If
                Else
                    ' A registry hit only counts as found when Launcher.exe actually exists in
                    ' that folder.
                    Launcher = Launcher & "\Launcher.exe"
                    If System.IO.File.Exists(Launcher) Then
                        fclsStartPicture.lblFalconInstall.ForeColor = Color.Blue
                        fclsStartPicture.lblFalconInstall.Text = "Local Falcon install: " & Launcher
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
                End If
            Catch
                ' Any exception in the BMS lookup, including one thrown while updating the label,
                ' falls back to the MicroProse key with F4-BMS.exe. SubVer here begins with a
                ' backslash.
                KeyName = "MicroProse"
                SubName = "Falcon"
                SubVer = "\4.0" 'must start with
                Try
                    Using Key As New clsRegistryHelper
                        Launcher = CStr(Key.GetValue(clsRegistryHelper.RegistryHive.LocalMachine, KeyName, SubName, SubVer, strLauncher))
                        Launcher = Launcher & "\F4-BMS.exe"
                        fclsStartPicture.lblFalconInstall.ForeColor = Color.Blue
                        fclsStartPicture.lblFalconInstall.Text = "Local Falcon install: " & Launcher
                    End Using
                    ' In this branch the flags are set to true whenever the registry read does not
                    ' throw. The executable's existence is not checked.
                    blnFalconInstalled = True
                    blnFalconFound = True
                Catch
                    fclsStartPicture.lblFalconInstall.ForeColor = Color.Red
                    fclsStartPicture.lblFalconInstall.Text = "No local Falcon install found"
                    blnFalconInstalled = False
                End Try
            End Try
            fclsStartPicture.lblFalconInstall.Visible = True 'Now displaying Looking for a local Falcon install...
        Else 'Lead Pursuit check
            strLauncher = "baseDir"
            KeyName = "Lead Pursuit"
            SubName = "Battlefield Operations"
            SubVer = "\Falcon"  'must start with
            Try
                Using Key As New clsRegistryHelper
                    Launcher = CStr(Key.GetValue(clsRegistryHelper.RegistryHive.LocalMachine, KeyName, SubName, SubVer, strLauncher))
                    Launcher = Launcher & "\FalconAF.exe"
                    fclsStartPicture.lblFalconInstall.ForeColor = Color.Blue
                    fclsStartPicture.lblFalconInstall.Text = "Local Falcon install: " & Launcher   'found a local falcon install
                End Using
                blnFalconInstalled = True
                blnFalconFound = True
            Catch
                fclsStartPicture.lblFalconInstall.ForeColor = Color.Red
                fclsStartPicture.lblFalconInstall.Text = "No local Falcon install found"
                blnFalconInstalled = False
            End Try
            fclsStartPicture.lblFalconInstall.Visible = True 'Now displaying Looking for a local Falcon install...
        End If

        ' Start from the registry result. The checks below may replace it with the last used
        ' folder.
        strFalconLoc = Launcher

        If blnVersion = True Then
            ' The last used folder wins when Launcher.exe is there. Otherwise a registry path that
            ' was already confirmed is kept, because strFalconLoc still holds Launcher. Only when
            ' neither succeeds is F4-BMS.exe looked for in the last folder.
            TempStr = strLastFalconDir & "\Launcher.exe"

            If System.IO.File.Exists(TempStr) = True Then
                strFalconLoc = TempStr
                blnFalconFound = True
            Else 'check the standard location
                If blnFalconFound = True Then
                    TempStr = Launcher
                Else
                    TempStr = strLastFalconDir & "\F4-BMS.exe"

                    If System.IO.File.Exists(TempStr) = True Then
                        strFalconLoc = TempStr
                        blnFalconFound = True
                    Else
                        strFalconLoc = Launcher
                        blnFalconFound = False
                    End If
                End If
            End If
        Else 'Lead Pursuit
            ' Lead Pursuit uses the last folder only if FalconAF.exe exists there. Otherwise it
            ' keeps the registry path, but still clears blnFalconFound.
            TempStr = strLastFalconDir & "\FalconAF.exe"
            If System.IO.File.Exists(TempStr) = True Then
                strFalconLoc = TempStr
                blnFalconFound = True
            Else 'check the standard location
                strFalconLoc = Launcher
                blnFalconFound = False
            End If
        End If

        ' Cuts the path at its last backslash, so "C:\BMS\Launcher.exe" gives intPos 6 and
        ' strFalconDir "C:\BMS". With no backslash, intPos is -1, Mid throws on the negative
        ' length, and ProgramPath is used instead.
        intPos = strFalconLoc.LastIndexOf("\")
        Try
            strFalconDir = Mid(strFalconLoc, 1, intPos)
        Catch
            strFalconDir = ProgramPath
        End Try
        ' InStr returns 0 when "4.33" is absent, which equals Nothing for an Integer. So
        ' blnTargetStpt is true whenever "4.33" appears anywhere in the folder path.
        If InStr(strFalconDir, "4.33") <> Nothing Then
            blnTargetStpt = True
        Else
            blnTargetStpt = False
        End If

        sounddir = strFalconDir & "\Data\Sounds\"

    End Sub

    ''' <summary>
    ''' Reads the product version of Bin\x86\Falcon BMS.exe under strFalconDir, so FalconLoc must
    ''' have run first. If the file is missing, Ver and MinorPart fall back to "4.32.x" and "4.32",
    ''' and MajorPart and Build keep whatever values they had.
    ''' </summary>
    Private Sub FalconVer()
        Dim IuchQueueName As String = strFalconDir & "\Bin\x86\Falcon BMS.exe"
        Ver = "4.32.x"
        MinorPart = "4.32"

        If System.IO.File.Exists(IuchQueueName) = True Then
            Ver = FileVersionInfo.GetVersionInfo(IuchQueueName).ProductVersion
            MajorPart = FileVersionInfo.GetVersionInfo(IuchQueueName).ProductMajorPart
            MinorPart = FileVersionInfo.GetVersionInfo(IuchQueueName).ProductMinorPart
            Build = FileVersionInfo.GetVersionInfo(IuchQueueName).PrivateBuild
        Else
            'do nothing
        End If

    End Sub

    ''' <summary>
    ''' Reads curTheater from the BMS registry key for the version found by FalconVer. For example,
    ''' MajorPart 4 and MinorPart 33 with a Build of 12391 or below give the key "4.33", and a
    ''' higher Build adds " (Internal)". The local Ver hides the form-level Ver set by FalconVer.
    ''' </summary>
    Public Sub FalconCurTheater()
        Dim inti As Integer = 0
        Dim SubName As String
        Dim KeyName As String
        Dim strCurTheater As String
        Dim Ver As String

        CurTheater = ""

        strCurTheater = "curTheater"
        KeyName = "Benchmark Sims"
        SubName = "Falcon BMS "

        If Build > 12391 Then
            Ver = MajorPart & "." & MinorPart & " (Internal)"
        Else
            Ver = MajorPart & "." & MinorPart
        End If

Restart:
        Try
            Using Key As New clsRegistryHelper
                CurTheater = CStr(Key.GetValue(clsRegistryHelper.RegistryHive.LocalMachine, KeyName, SubName, Ver, strCurTheater))
            End Using
        Catch
            ' This message appears on every failed attempt, so a missing install can show it up to
            ' four times before the final message.
            MessageBox.Show("Current selected theater in BMS not found!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' An empty result retries with "4.33 (Internal)", then "4.33", then "4.32". Together with
        ' the first attempt, that makes four lookups in all, tracked by inti.
        If CurTheater = "" Then
            If inti = 0 Then
                Ver = "4.33 (Internal)"
                inti = 1
                GoTo Restart
            ElseIf inti = 1 Then
                Ver = "4.33"
                inti = 2
                GoTo Restart
            ElseIf inti = 2 Then
                Ver = "4.32"
                inti = 3
                GoTo Restart
            Else
                MessageBox.Show("No theater found in the BMS install!") 'Or no BMS install found in the registry
            End If
        End If
    End Sub

    ''' <summary>
    ''' TDF is a list file in which each line names a theater file relative to strFalconDir\data.
    ''' Its lines are loaded into arrTdf. Each listed file that exists becomes one arrTheaters
    ''' entry, filled from its name, campaigndir, objectdir, terraindir and artdir lines. Nothing is
    ''' read when blnFalconFound is false, and strTdfLoc is then cleared.
    ''' </summary>
    Public Sub ReadTdf(ByVal TDF As String)

        Dim Newfile As Boolean = False
        Dim TdfInt As Integer = 0
        Dim Line As String
        Dim LineInt As Integer

        'get tdf file into an array

        If blnFalconFound = False Then
            strTdfLoc = ""
            Exit Sub
        End If

        If File.Exists(TDF) = True Then
Reload:
            Try
                Dim fstr As FileStream
                Dim fsr As StreamReader
                fstr = New System.IO.FileStream(TDF, FileMode.Open)
                fsr = New System.IO.StreamReader(fstr)
                ' The array is grown by one after each line, so it always ends with one empty
                ' slot. That slot joins to the data folder path itself, File.Exists returns false
                ' for a folder, and the slot is skipped in the loop below.
                ReDim Preserve arrTdf(0)

                Do While fsr.EndOfStream = False
                    arrTdf(TdfInt) = fsr.ReadLine()
                    TdfInt = TdfInt + 1
                    ReDim Preserve arrTdf(arrTdf.Length)
                Loop

                fstr.Flush()
                fstr.Close()
            Catch ex As Exception
                If Newfile = True Then
                    MessageBox.Show("An error has occurred with reading the TDF file! Error: " & ex.Message(), "Open System", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                    ' A failed read is retried once after a one-second pause. Only the second
                    ' failure is reported.
                    Newfile = True
                    System.Threading.Thread.Sleep(1000)
                    GoTo Reload
                End If
            End Try
        Else
            MessageBox.Show("Couldn't find file: " & TDF)
        End If

        Dim intcat As Integer
        Dim strname As String
        Dim strCat As String
        Dim strCon As String
        Dim intPos As Integer

        intcat = -1
        strname = ""
        strCat = ""
        strCon = ""

        ' Empties arrTheaters. Each theater file that exists then adds one slot, and intcat tracks
        ' that slot's index.
        ReDim Preserve arrTheaters(-1)
        For LineInt = 0 To arrTdf.Length - 1
            strname = strFalconDir & "\data\" & arrTdf(LineInt)
            If File.Exists(strname) = True Then
                ReDim Preserve arrTheaters(arrTheaters.Length)
                intcat = intcat + 1

                Dim fstr As FileStream
                Dim fsr As StreamReader

                fstr = New System.IO.FileStream(strname, FileMode.Open, FileAccess.Read)
                fsr = New System.IO.StreamReader(fstr)

                'Cycle through lines for requested info
                Try
                    Do While fsr.EndOfStream = False

                        Line = fsr.ReadLine

                        ' Lines of one character or less clear strCat, so they match no key.
                        ' Otherwise the first word is the key and everything after the first space
                        ' is the value.
                        If Line.Length > 1 Then
                            strCat = FirstWordSpace(Line)
                            intPos = FirstSpace(Line)
                            If intPos <> -1 Then
                                strCon = Mid(Line, intPos + 1, Line.Length)
                            Else 'no spaces
                                strCon = ""
                            End If
                        Else
                            strCat = ""
                        End If

                        If strCat = "name" Then
                            arrTheaters(intcat).Name = strCon
                        End If

                        If strCat = "campaigndir" Then
                            strCon = Replace(strCon, "/", "\")
                            ' Each directory value gets backslashes and a trailing backslash
                            ' before being rooted at data. For example, "campaign/save" becomes
                            ' "data\campaign\save\".
                            If Mid(strCon, strCon.Length, 1) <> "\" Then strCon = strCon & "\"
                            arrTheaters(intcat).campaigndir = strFalconDir & "\data\" & strCon
                        End If

                        If strCat = "objectdir" Then
                            strCon = Replace(strCon, "/", "\")
                            If Mid(strCon, strCon.Length, 1) <> "\" Then strCon = strCon & "\"
                            arrTheaters(intcat).objectdir = strFalconDir & "\data\" & strCon
                        End If

                        If strCat = "terraindir" Then
                            strCon = Replace(strCon, "/", "\")
                            If Mid(strCon, strCon.Length, 1) <> "\" Then strCon = strCon & "\"
                            arrTheaters(intcat).terraindir = strFalconDir & "\data\" & strCon
                        End If

                        If strCat = "artdir" Then
                            strCon = Replace(strCon, "/", "\")
                            If Mid(strCon, strCon.Length, 1) <> "\" Then strCon = strCon & "\"

                            ' Korea always uses data\art\. Other theaters rebuild the path from
                            ' the raw line text after the first space, not from the
                            ' slash-converted strCon, and then add a backslash.
                            If arrTheaters(intcat).Name = "Korea" Then
                                strCon = strFalconDir & "\data\art\"
                            Else
                                strCon = strFalconDir & "\data\" & Mid(Line, intPos + 1, Line.Length) & "\"
                            End If

                            arrTheaters(intcat).artdir = strCon

                            Dim p, tst As String
                            ' When resource\campmap.idx is not under artdir and artdir does not
                            ' already end in "art\", "art\" is appended. For example,
                            ' "...\data\Balkans\" becomes "...\data\Balkans\art\".
                            p = arrTheaters(intcat).artdir & "resource\campmap.idx"
                            tst = ""
                            If arrTheaters(intcat).artdir.Length > 4 Then tst = Mid(arrTheaters(intcat).artdir, arrTheaters(intcat).artdir.Length - 3, 4)
                            If arrTheaters(intcat).artdir.Length <= 4 Then tst = Mid(arrTheaters(intcat).artdir, arrTheaters(intcat).artdir.Length - 3, 3)

                            If File.Exists(p) = False Then
                                If arrTheaters(intcat).artdir.Length > 4 Then
                                    If tst <> "art\" Then
                                        arrTheaters(intcat).artdir &= "art\"
                                    End If
                                End If
                            End If
                        End If

                    Loop

                    ' Set after each theater file that parses without error. An error clears it,
                    ' but a later file in the list can set it again.
                    strTdfLoc = TDF
                Catch ex As Exception
                    MessageBox.Show("An error has occurred with reading the TDF file! Error: " & ex.Message(), "Open System", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    strTdfLoc = ""
                End Try

                fstr.Flush()
                fstr.Close()

            End If
        Next LineInt
    End Sub

    ''' <summary>
    ''' Parses stations+ils.dat from campaigndir into arrStatIls, one entry per data line, and then
    ''' calls PopulateNavaids. Each line holds eight whitespace-separated fields: ID, TACAN channel,
    ''' band, callsign, range, TACAN type, UHF and VHF. Every field except the band is stored only
    ''' when it is numeric, so a non-numeric field leaves that member at its default value.
    ''' </summary>
    Private Sub ReadStationsIls()
        Dim filename As String = campaigndir & "stations+ils.dat"
        Dim line As String
        Dim strFC As String
        Dim strID, strTcnChl, strTcnBand, strCallsign, strRange, strTcnType, strUhf, strVhf As String
        Dim intArray As Integer
        Dim sr As System.IO.StreamReader
        Dim fs As System.IO.FileStream

        If System.IO.File.Exists(filename) Then
            fs = New System.IO.FileStream(filename, System.IO.FileMode.Open, System.IO.FileAccess.Read)
            sr = New System.IO.StreamReader(fs)
            intArray = 0
            ReDim Preserve arrStatIls(0)

            Try
                Do While sr.EndOfStream = False
                    line = sr.ReadLine

                    strFC = Mid(line, 1, 1)
                    ' Mid returns "" for an empty line, so blank lines are skipped along with
                    ' lines starting with "#".
                    If strFC <> "#" And strFC <> "" Then

                        ' Each field is read with FirstWordSpace and then removed with
                        ' CutFirstWordSpace, so the fields must appear in this fixed order.
                        strID = FirstWordSpace(line)
                        If IsNumeric(strID) = True Then arrStatIls(intArray).ID = CInt(strID)
                        line = CutFirstWordSpace(line)

                        strTcnChl = FirstWordSpace(line)
                        If IsNumeric(strTcnChl) = True Then arrStatIls(intArray).TcnChl = CInt(strTcnChl)
                        line = CutFirstWordSpace(line)

                        strTcnBand = FirstWordSpace(line)
                        arrStatIls(intArray).TcnBand = strTcnBand
                        line = CutFirstWordSpace(line)

                        strCallsign = FirstWordSpace(line)
                        If IsNumeric(strCallsign) = True Then arrStatIls(intArray).Callsign = strCallsign
                        line = CutFirstWordSpace(line)

                        strRange = FirstWordSpace(line)
                        If IsNumeric(strRange) = True Then arrStatIls(intArray).Range = CInt(strRange)
                        line = CutFirstWordSpace(line)

                        strTcnType = FirstWordSpace(line)
                        If IsNumeric(strTcnType) = True Then arrStatIls(intArray).TcnType = CInt(strTcnType)
                        line = CutFirstWordSpace(line)

                        strUhf = FirstWordSpace(line)
                        If IsNumeric(strUhf) = True Then arrStatIls(intArray).Uhf = CInt(strUhf)
                        line = CutFirstWordSpace(line)

                        strVhf = FirstWordSpace(line)
                        If IsNumeric(strVhf) = True Then arrStatIls(intArray).Vhf = CInt(strVhf)
                        line = CutFirstWordSpace(line)

                        intArray = intArray + 1
                        ' The array grows after every stored line, so it ends with one spare
                        ' default entry beyond the last station.
                        ReDim Preserve arrStatIls(arrStatIls.Length)
                    End If

                Loop

            Catch ex As Exception
                MessageBox.Show("An error has occurred with reading the Stations+Ils.dat file! Error: " & ex.Message(), "Open System", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            fs.Flush()
            fs.Close()
        Else
            MessageBox.Show("Couldn't find file: " & filename)
        End If
        ' Runs whether or not the file was found, so navaids are built from whatever arrStatIls
        ' holds at that point.
        PopulateNavaids()

    End Sub
End Class 'End of Form1
