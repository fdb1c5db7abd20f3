' Runs at application startup to show the splash form, make sure Setup.ini exists and decide which
' local Falcon install to use. If Setup.ini is missing it is first written with a full set of
' default sections, so the reads that follow always have a file to read. The Main/Version flag
' picks the branch: True looks for a BMS install, while False or an unreadable value looks for an
' AF install. LastInstall checks the folder saved in FalconDir first. Only when that check fails
' does FindFalconInstall search through clsBmsLocation, and the startup handler then stores the
' found folder and key back into Setup.ini.
Imports System.IO

Namespace My
    
    Partial Friend Class MyApplication
        
        ''' <summary>
        ''' Order matters here: the splash is shown first, Setup.ini is created before any INIRead,
        ''' and the greeting labels are set before the install search updates the install label.
        ''' </summary>
        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup

            Dim strSetupFile As String
            Dim strUserName As String
            ' Starts as False, so a Version value that cannot be read sends startup down the AF
            ' branch rather than the BMS one.
            Dim blnVersion As Boolean = False
            Dim strFileLocation As String
            Dim strKeyName As String

            ' The splash is reset and shown before any file work, so its labels are visible while
            ' the checks below run.
            fclsStartPicture.pgbProgress.Value = 0
            fclsStartPicture.Show()
            ' Setup.ini lives in the program folder, where fclsMain's Setup and WriteSetup read and
            ' write it, so a first start and the next agree.
            strSetupFile = My.Application.Info.DirectoryPath & "\Setup.ini"

            ' The setup panel is shown only on a first run, when no Setup.ini exists yet.
            If File.Exists(strSetupFile) = False Then
                fclsStartPicture.pnlSetup.Visible = True
            Else
                fclsStartPicture.pnlSetup.Visible = False
            End If


            ''''''''''''''''''create ini'''''''''''''''''''''''''''''''''''''''''''''''''''''''''

            If File.Exists(strSetupFile) = False Then
                fclsStartPicture.pnlSetup.Visible = True

                ' Version=True makes a first run take the BMS branch. FalconDir is left empty, so
                ' LastInstall finds no launcher under "\Launcher.exe" and the install search below
                ' always runs once.
                Dim strContents As String = "[Main]" & vbCrLf _
                                          & "Version=True" & vbCrLf _
                                          & "Theater=0" & vbCrLf _
                                          & "Program=DTC" & vbCrLf _
                                          & "FalconDir=" & vbCrLf _
                                          & "FalconKey=" & vbCrLf _
                                          & "Mission=" & vbCrLf _
                                          & "CamTeTrn=" & vbCrLf _
                                          & "TE=" & vbCrLf _
                                          & "Camp=" & vbCrLf _
                                          & "UserName=" & vbCrLf _
                                          & "Country=0" & vbCrLf _
                                          & "Airport=0" & vbCrLf _
                                          & "Briefing=" & vbCrLf _
                                          & "DataCard=" & vbCrLf _
                                          & "Names=0,0,0,0" & vbCrLf _
                                          & "SaveLoc=True" & vbCrLf _
                                          & "ShowTooltips=True" & vbCrLf & vbCrLf _
                                          & "[DTC]" & vbCrLf _
                                          & "CMDS = 0" & vbCrLf _
                                          & "HUD = 0" & vbCrLf _
                                          & "MasterArm = 0" & vbCrLf _
                                          & "Views = 0" & vbCrLf & vbCrLf _
                                          & "[PopUp]" & vbCrLf _
                                          & "Input=False" & vbCrLf _
                                          & "Ref=False" & vbCrLf _
                                          & "Profile=True" & vbCrLf _
                                          & "Bomb=True" & vbCrLf _
                                          & "IngressAlt=100" & vbCrLf _
                                          & "DiveAngle=30" & vbCrLf _
                                          & "Cas=500" & vbCrLf _
                                          & "ReleaseHeight=5000" & vbCrLf _
                                          & "TrackingTime=5" & vbCrLf _
                                          & "PullingGs=3" & vbCrLf _
                                          & "Turn=True" & vbCrLf _
                                          & "AttackHdg=0" & vbCrLf _
                                          & "VIPtoPUP=3" & vbCrLf _
                                          & "OA2atAO=0" & vbCrLf _
                                          & "HighLow=Low" & vbCrLf _
                                          & "Direction=North" & vbCrLf _
                                          & "Waypoint=5" & vbCrLf & vbCrLf _
                                          & "[HADB]" & vbCrLf _
                                          & "Input=False" & vbCrLf _
                                          & "Version=True" & vbCrLf _
                                          & "Bomb=True" & vbCrLf _
                                          & "CAS=450" & vbCrLf _
                                          & "ReleaseHeight=12000" & vbCrLf _
                                          & "TrackingTime=5" & vbCrLf _
                                          & "DiveAngle=30" & vbCrLf _
                                          & "IngressCAS=350" & vbCrLf _
                                          & "PullingGs=3" & vbCrLf _
                                          & "Turn=Right" & vbCrLf _
                                          & "VRPtoPUP=3" & vbCrLf _
                                          & "AngleOff=60" & vbCrLf _
                                          & "AttackHdg=0" & vbCrLf _
                                          & "HighLow=60" & vbCrLf _
                                          & "Direction=North" & vbCrLf _
                                          & "Waypoint=5" & vbCrLf & vbCrLf _
                                          & "[TOSS]" & vbCrLf _
                                          & "Input=False" & vbCrLf _
                                          & "Ref=False" & vbCrLf _
                                          & "Delivery=False" & vbCrLf _
                                          & "LAT=True" & vbCrLf _
                                          & "DiveAngle=0" & vbCrLf _
                                          & "IngressCAS=500" & vbCrLf _
                                          & "IngressHeight=900" & vbCrLf _
                                          & "PullingGs=3" & vbCrLf _
                                          & "Turn=Right" & vbCrLf _
                                          & "OA2toPUP=3" & vbCrLf _
                                          & "ReleaseAngle=30" & vbCrLf _
                                          & "ReleaseCAS=450" & vbCrLf _
                                          & "ReleaseHeight=300" & vbCrLf _
                                          & "AngleOff=30" & vbCrLf _
                                          & "AttackHdg=0" & vbCrLf _
                                          & "Waypoint=5" & vbCrLf & vbCrLf _
                                          & "[Performance]" & vbCrLf _
                                          & "Apt=" & vbCrLf _
                                          & "Rwy=" & vbCrLf _
                                          & "Temp=25" & vbCrLf _
                                          & "Type=9" & vbCrLf _
                                          & "Fuel=No Tank" & vbCrLf _
                                          & "Loadout=0" & vbCrLf _
                                          & "Drag =1.0" & vbCrLf _
                                          & "Pitch=5" & vbCrLf _
                                          & "Power=0" & vbCrLf _
                                          & "CruiseAlt=25000"
                ' If the write fails, the user only gets a message and startup carries on with the
                ' reads below.
                Try
                    Dim objSWCreate As StreamWriter = File.CreateText(strSetupFile)
                    objSWCreate.Write(strContents)
                    objSWCreate.Flush()
                    objSWCreate.Close()
                Catch ex As Exception
                    MessageBox.Show("An error has occurred while making the Setup.ini! (ApplicationEvents) Error: " & ex.Message, "Write", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

            End If

            '''''''''''''''''''''''''''''''''''  INI ''''''''''''''''''''''''''''''''''''''

            Dim inifileSetup As New clsIni
           
            Try
                ' CBool turns the stored text "True" or "False" into the flag. Any value it cannot
                ' convert throws, and the catch treats that as False.
                blnVersion = CBool(inifileSetup.INIRead(strSetupFile, "Main", "Version"))

            Catch ex As Exception
                blnVersion = False
            End Try

            strUserName = inifileSetup.INIRead(strSetupFile, "Main", "Username")
            strFileLocation = inifileSetup.INIRead(strSetupFile, "Main", "FalconDir")

            ' In the BMS branch the database label is cleared. The greeting appears only when a
            ' user name has been saved.
            If blnVersion = True Then

                fclsStartPicture.lblDatabase.Text = ""
                fclsStartPicture.Update()

                If strUserName = "" Then
                    fclsStartPicture.lblHello.Visible = False
                Else
                    fclsStartPicture.lblHello.Visible = True
                    fclsStartPicture.lblHello.Text = "Hello " & strUserName
                    fclsStartPicture.Update()
                End If
            Else
                ' In the AF branch the database label is shown with fixed text instead of a
                ' greeting.
                fclsStartPicture.lblDatabase.Visible = True
                fclsStartPicture.lblDatabase.Text = "AF Database"
                fclsStartPicture.Update()
            End If

            'get the last install dir
            If Not LastInstall(strFileLocation, blnVersion) Then
                ' The key is cleared before being passed ByRef. FindFalconInstall then fills both
                ' the key and the folder, and writing them back lets LastInstall succeed on the
                ' next start without searching again.
                strKeyName = ""
                FindFalconInstall(blnVersion, strKeyName, strFileLocation)
                'load the ini per install type 
                inifileSetup.INIWrite(strSetupFile, "Main", "FalconDir", strFileLocation)
                inifileSetup.INIWrite(strSetupFile, "Main", "FalconKey", strKeyName)
            End If
            ' The progress bar goes back to zero once the install check is done.
            fclsStartPicture.pgbProgress.Value = 0
            fclsStartPicture.Update()
            GC.Collect()
        End Sub

        ''' <summary>
        ''' Returns its results through the two ByRef parameters. In the BMS branch both the folder
        ''' and the key are replaced. In the AF branch only the folder is set, so KeyName keeps
        ''' whatever the caller passed in.
        ''' </summary>
        Private Sub FindFalconInstall(ByVal blnVersion As Boolean, ByRef KeyName As String, ByRef strLocalFalconLoc As String)

            Dim strLancherExe As String
            'now find it

            Dim loc As New BMSLocation.clsBmsLocation

            'check bms
            If blnVersion = True Then
                ' The folder is looked up first, and the key is then taken from that folder. This
                ' way the folder and key that get saved belong to the same install.
                strLocalFalconLoc = loc.FalconLoc(KeyName)
                KeyName = loc.FalconKey(strLocalFalconLoc)

                strLancherExe = strLocalFalconLoc & "\Launcher.exe"
                If File.Exists(strLancherExe) = True Then
                    Dim str3 As String
                    ' Long paths are shortened to the first 40 characters, then "... ", then the
                    ' tail from position length-20 to the end. Mid simply stops at the end of the
                    ' string when asked for more characters than remain.
                    If strLocalFalconLoc.Length > 60 Then
                        str3 = Mid(strLancherExe, 1, 40) & "... " & Mid(strLancherExe, strLancherExe.Length - 20, strLancherExe.Length)
                    Else
                        str3 = strLancherExe
                    End If
                    fclsStartPicture.lblFalconInstall.Text = "Local Falcon install: " & str3
                    fclsStartPicture.lblFalconInstall.ForeColor = Color.Blue
                Else
                    fclsStartPicture.lblFalconInstall.ForeColor = Color.Red
                    fclsStartPicture.lblFalconInstall.Text = "Local Falcon install: could not find Launcher.exe"
                End If
                fclsStartPicture.lblFalconInstall.Visible = True
            Else
                ' An empty string from FalconAFLoc is treated as "no install found". The label
                ' turns red, and the empty folder is what the caller then saves.
                strLocalFalconLoc = loc.FalconAFLoc
                Dim strFalconAFExe As String
                If strLocalFalconLoc = "" Then
                    fclsStartPicture.lblFalconInstall.ForeColor = Color.Red
                    fclsStartPicture.lblFalconInstall.Text = "No local Falcon install found"
                    fclsStartPicture.Update()
                Else
                    strFalconAFExe = strLocalFalconLoc & "\FalconAF.exe"
                    fclsStartPicture.lblFalconInstall.ForeColor = Color.Blue
                    fclsStartPicture.lblFalconInstall.Text = "Local Falcon install: " & strLocalFalconLoc
                    fclsStartPicture.Update()
                End If
                fclsStartPicture.lblFalconInstall.Visible = True
                fclsStartPicture.Update()
            End If
        End Sub

        ''' <summary>
        ''' Returns True when the saved folder holds the launcher expected for the current branch.
        ''' In that case it also writes that folder to the splash label. On False the label is left
        ''' alone, so FindFalconInstall can set it.
        ''' </summary>
        Private Function LastInstall(ByVal Dir As String, ByVal blnVersion As Boolean)
            ' do we have a previous install lets check by file dir
            Dim blnFalcDir As Boolean = False
            Dim strFalconFile As String
            If blnVersion = True Then
                ' For BMS, either Launcher.exe or F4-BMS.exe counts as a valid install.
                ' Launcher.exe is checked first, and the F4-BMS.exe path is used only when it is
                ' missing.
                strFalconFile = Dir & "\Launcher.exe"
                If File.Exists(strFalconFile) Then
                    blnFalcDir = True
                Else
                    strFalconFile = Dir & "\F4-BMS.exe"
                    If File.Exists(strFalconFile) Then
                        blnFalcDir = True
                    End If
                End If
            Else
                ' For AF, only FalconAFExe in the saved folder is accepted.
                strFalconFile = Dir & "\FalconAF.exe"
                If File.Exists(strFalconFile) Then
                    blnFalcDir = True
                End If
            End If

            If blnFalcDir = True Then
                Dim str2 As String
                If strFalconFile.Length > 60 Then
                    ' For a 70-character path, this keeps characters 1 to 40, adds "... ", and
                    ' then keeps characters 50 to 70. That gives a 65-character string that still
                    ' ends with the file name.
                    str2 = Mid(strFalconFile, 1, 40) & "... " & Mid(strFalconFile, strFalconFile.Length - 20, strFalconFile.Length)
                Else
                    str2 = strFalconFile
                End If
                ' LastIndexOf returns a zero-based index, so Mid(str2, 1, i3) keeps everything
                ' before the last backslash. This drops the exe name and leaves only the folder.
                Dim i3 As Integer = str2.LastIndexOf("\")
                Try
                    ' With no backslash i3 is -1, Mid throws on the negative length, and the catch
                    ' keeps the text unchanged.
                    str2 = Mid(str2, 1, i3)
                Catch
                    str2 = str2
                End Try

                fclsStartPicture.lblFalconInstall.Text = "Local Falcon install: " & str2
                fclsStartPicture.lblFalconInstall.ForeColor = Color.Blue
                fclsStartPicture.lblFalconInstall.Visible = True
                ' Refresh repaints the splash right away, since no message loop is running yet
                ' during startup.
                fclsStartPicture.Refresh()
            End If
            Return blnFalcDir
        End Function

    End Class


End Namespace
