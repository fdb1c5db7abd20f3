' Drives several parts of the data card control: a three-minute countdown run on a
' BackgroundWorker, picking a target building for a strike steerpoint, and filling the mission
' briefing. DoTimer runs on the worker thread and does not touch controls. It packs the remaining
' minutes and seconds into one integer and sends it through ReportProgress.
' bgwTimer_ProgressChanged unpacks that value, updates btnTimer and asks fclsMain to save at fixed
' seconds. ShowTarget reads the selected flight's waypoint target from fclsMain's tables, lets the
' user pick a building in fclsFed, and pushes the building's coordinates to the steerpoint and
' target panels. FillMissionBriefing reads the selected flight, its package and the selected team
' from fclsMain, and places threat lines into the first free intel box.
Imports BMSUtils
Imports Bms4Interface
Imports System.Threading
Imports dbwdp

Partial Public Class cntDataCard
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Returns the index of the first waypoint of flight FltNr whose action is HOLD and whose
    ''' Depart time is later than its Arrive time, so a hold with no duration is passed over; 0 when
    ''' no waypoint qualifies.
    ''' </summary>
    Private Function GetFlightHoldStpt(ByVal FltNr As Integer)
        Dim Stpt As Byte = 0

        For i As Integer = 0 To fclsMain.FlightTable(FltNr).waypoints.Length - 1
            With fclsMain.FlightTable(FltNr).waypoints(i)
                If .Action = F4Constants.Waypoint_Action.HOLD Then
                    If .Depart > .Arrive Then
                        Stpt = i
                        Exit For
                    End If
                End If
            End With
        Next i

        Return Stpt
    End Function

    ''' <summary>
    ''' Returns the index of the first waypoint whose action is PUSH; when the flight has none, the
    ''' default is 2 rather than the 0 used by GetFlightHoldStpt.
    ''' </summary>
    Private Function GetFlightPushStpt(ByVal FltNr As Integer)
        Dim Stpt As Byte = 2

        For i As Integer = 0 To fclsMain.FlightTable(FltNr).waypoints.Length - 1
            If fclsMain.FlightTable(FltNr).waypoints(i).Action = F4Constants.Waypoint_Action.PUSH Then
                Stpt = i
                Exit For
            End If
        Next i

        Return Stpt
    End Function

    ''' <summary>
    ''' Counts down three one-minute passes (i = 2, 1, 0) and reports each remaining time as the
    ''' minute digit followed by two seconds digits. For example, i = 2 with 5 seconds elapsed gives
    ''' "2" &amp; "54" = 254, which bgwTimer_ProgressChanged splits back into 2:54.
    ''' </summary>
    Public Sub DoTimer()
        Dim StartTime As Double
        Dim Minutes As Integer
        Dim Seconds As Integer
        Dim Sec As Integer
        Dim SecText As String
        Dim Timer As String = ""
        Dim SecondsElapsed As Integer
        Dim i As Integer = 2

        ' Fixes the worker thread's culture so that Format and number conversions on this thread
        ' use a period as the decimal separator, whatever the user's locale.
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        System.Threading.Thread.CurrentThread.CurrentCulture.NumberFormat.NumberDecimalSeparator = "."

        ' Time is tracked as seconds within the hour (minute * 60 + second), so StartTime ranges
        ' from 0 to 3599.
        Minutes = TimeOfDay.Minute : Seconds = TimeOfDay.Second
        StartTime = Minutes * 60 + Seconds
        Sec = Seconds

        Do
            Minutes = TimeOfDay.Minute : Sec = TimeOfDay.Second
            ' Adding 3600 before Mod keeps the result in 0..3599. For example, a start of 3590 and
            ' a current value of 10 give (10 - 3590 + 3600) Mod 3600 = 20, so the inner loop ends
            ' only once 60 seconds have really passed.
            SecondsElapsed = (Minutes * 60 + Sec - StartTime + 3600) Mod 3600
            ' The difference is taken within the hour, so passing the hour does not end the
            ' minute.
            Do Until SecondsElapsed >= 60 Or SecondsElapsed < 0
                Minutes = TimeOfDay.Minute : Sec = TimeOfDay.Second
                SecondsElapsed = (Minutes * 60 + Sec - StartTime + 3600) Mod 3600
                ' From 51 seconds elapsed, the remaining count 60 - x is a single digit (9 down to
                ' 1) and gets its leading zero by hand. Below that, 59 - x is padded to two digits
                ' by Format; for example, 0 elapsed shows 59.
                If SecondsElapsed >= 51 Then   '                REM This works
                    SecText = "0" & CStr(60 - SecondsElapsed)
                Else
                    SecText = Format(59 - SecondsElapsed, "00")
                End If
                ' Putting the minute digit in front of the two seconds digits packs the whole time
                ' into one integer, sent as the progress value.
                Timer = i & SecText
                bgwTimer.ReportProgress(CInt(Timer))
                ' The wait is shorter than a second, so each displayed second is normally reported
                ' at least once; the same second can be reported twice.
                Thread.Sleep(900)
                ' Exit Sub ends DoWork directly, so RunWorkerCompleted still follows and resets
                ' the button.
                If bgwTimer.CancellationPending Then Exit Sub
            Loop

            ' The next minute's start is read from the clock here, after the inner pass has ended.
            Minutes = TimeOfDay.Minute : Seconds = TimeOfDay.Second
            StartTime = Minutes * 60 + Seconds

            ' i holds the remaining whole minutes; the countdown stops after the pass with i = 0.
            i -= 1
            If i = -1 Then Exit Do
            Thread.Sleep(900)
        Loop
    End Sub

    ''' <summary>
    ''' Opens the building picker for waypoint STPT of the selected flight and, on OK, stores the
    ''' chosen building and recomputes the target position. It returns without showing a dialog when
    ''' the flight has one waypoint or fewer, when the target ID number is 0 or negative, or when
    ''' GetObjCt gives -1 or less.
    ''' </summary>
    Private Sub ShowTarget(ByVal STPT As Integer)
        Dim Objective As Integer

        If fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints.Length > 1 Then
            With fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints(STPT).TargetID
                If .num_ <> 0 Then
                    Dim ObjTypeCtr As Integer
                    Dim ObjectType As Integer = -1

                    If .num_ > -1 Then
                        ObjTypeCtr = fclsMain.GetObjCt(fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints(STPT).TargetID)
                        If ObjTypeCtr <= -1 Then          'if targetID is 0 then GetObjCt fails
                            Exit Sub
                        End If
                        Objective = fclsMain.GetObjNr(fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints(STPT).TargetID)
                        ' The class entry's dataType is used below as the index into
                        ' ObjectDataEntries; -1 remains the no-type marker checked next.
                        ObjectType = fclsMain.classTableEntries(ObjTypeCtr).dataType
                    Else
                        ObjectType = -1
                        Exit Sub
                    End If

                    If ObjectType <> -1 Then

                        Dim FrmFed As New fclsFed

                        With fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints(STPT)
                            ' Building selection in the dialog is switched on only for waypoint
                            ' action codes 14, 17 and 18.
                            Select Case .Action
                                Case 14, 17, 18     'BMString(4) = "18", "BMString(2) = "14"", "BMString(4) = "1a"
                                    FrmFed.SelectTgt = True
                                Case Else
                                    FrmFed.SelectTgt = False
                            End Select
                        End With

                        FrmFed.SelObj = ObjectType
                        FrmFed.SelObjective = Objective
                        FrmFed.TgtBld = fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints(STPT).TargetBuilding

                        ' The dialog hands back the picked building in TgtBld. On any other result
                        ' nothing is changed, but the form is still disposed afterwards.
                        If FrmFed.ShowDialog() = Windows.Forms.DialogResult.OK Then
                            fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints(STPT).TargetBuilding = FrmFed.TgtBld
                            ' The building number is an offset from the object type's first
                            ' feature entry. For example, FirstFeature 120 with TgtBld 3 reads
                            ' FeatureEntryDataTable(123).
                            Dim FirstFeatureNr As Integer = fclsMain.ObjectDataEntries(ObjectType).FirstFeature + FrmFed.TgtBld
                            Dim TgtObjNr As Integer, TgtBuildNr As Integer
                            Dim bmsObjX As Double, bmsObjY As Double

                            ' Newer data needs all three checks to pass: MinorPart 35 or more,
                            ' Build 20434 or more and file version 103 or more. Such data carries
                            ' a simulation position, which is used rounded. Otherwise the
                            ' objective's x and y are offset by half a unit and scaled by
                            ' P.KM_TO_FT; for example, x = 10 becomes 10.5 * KM_TO_FT.
                            If fclsMain.MinorPart >= 35 And fclsMain.Build >= 20434 And fclsMain.intFileVer >= 103 Then
                                bmsObjX = Math.Round(fclsMain.ObjectiveTable(Objective).simPostion.x)
                                bmsObjY = Math.Round(fclsMain.ObjectiveTable(Objective).simPostion.y)
                            Else
                                bmsObjX = (fclsMain.ObjectiveTable(Objective).x + 0.5F) * P.KM_TO_FT
                                bmsObjY = (fclsMain.ObjectiveTable(Objective).y + 0.5F) * P.KM_TO_FT
                            End If

                            ' Adding the feature's offset moves the point from the objective's
                            ' reference position to the chosen building.
                            Dim TgtX As Double = bmsObjX + fclsMain.FeatureEntryDataTable(FirstFeatureNr).Offset.x
                            Dim TgtY As Double = bmsObjY + fclsMain.FeatureEntryDataTable(FirstFeatureNr).Offset.y
                            Dim Coords As String

                            ' FeetToCoordsBoth takes Y before X. The combined string is then split
                            ' into north and east degree parts for SetTargetSTPTs.
                            Coords = objC.FeetToCoordsBoth(TgtY, TgtX)
                            Dim NorthDeg As String = objC.GetNorthDeg(Coords)
                            Dim EastDeg As String = objC.GetEastDeg(Coords)

                            SetTargetSTPTs(STPT, TgtX, TgtY, NorthDeg, EastDeg)

                            ' The objective number and the building just stored are read back from
                            ' the waypoint, so the target panels show what was saved.
                            TgtObjNr = fclsMain.GetObjNr(fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints(STPT).TargetID)
                            TgtBuildNr = fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints(STPT).TargetBuilding

                            ' A steerpoint that is both the primary and the secondary strike point
                            ' fills both panels.
                            If STPT = PriStrikeStpt Then
                                FillPriTarget(True, TgtObjNr, TgtBuildNr)
                            End If

                            If STPT = SecStrikeStpt Then
                                FillSecTarget(True, TgtObjNr, TgtBuildNr)
                            End If
                        End If

                        FrmFed.Dispose()
                    End If
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' DoWork runs off the UI thread; all control updates are left to the ProgressChanged and
    ''' RunWorkerCompleted handlers.
    ''' </summary>
    Private Sub bgwTimer_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwTimer.DoWork
        DoTimer()
    End Sub

    ''' <summary>
    ''' Unpacks DoTimer's value: 254 / 100 = 2.54 gives minutes 2 and seconds 54, shown as 2:54. At
    ''' 30 and 0 seconds the handler calls SaveCallsign_DTC(False) instead of updating the text.
    ''' Counting down, the five seconds after each save tick (29 to 25 and 59 to 55) show "Saving".
    ''' </summary>
    Private Sub bgwTimer_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bgwTimer.ProgressChanged
        Dim Number As Single
        Dim Timer As String
        Dim Int As Integer
        Dim Dec As Integer
        Dim Sec As String
        Dim PackedTime As Integer

        PackedTime = e.ProgressPercentage

        Number = PackedTime / 100
        Int = Math.Floor(Number)
        ' GetDecimal rounds with CInt, so a Single fraction that is slightly off, such as
        ' 0.2999999, still yields 30.
        Dec = GetDecimal(Number)

        ' Pads seconds below 10 to two digits; a packed 205 is shown as 2:05.
        If Dec < 10 Then
            Sec = "0" & Dec
        Else
            Sec = Dec
        End If

        Timer = Int & ":" & Sec

        If (Dec = 30) Then
            fclsMain.SaveCallsign_DTC(False)
        ElseIf (Dec = 0) Then
            fclsMain.SaveCallsign_DTC(False)
        ElseIf (Dec >= 25 And Dec < 30) Then
            btnTimer.Text = "Saving " & Timer
        ElseIf (Dec >= 55 And Dec < 60) Then
            btnTimer.Text = "Saving " & Timer
        Else
            btnTimer.Text = "Time to go " & Timer
        End If

        btnTimer.Refresh()
    End Sub

    ''' <summary>
    ''' Raised after DoTimer returns, whether the countdown finished or was cancelled. It closes the
    ''' main form when blnCloseProgram is set; otherwise it re-enables the button.
    ''' </summary>
    Private Sub bgwTimer_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwTimer.RunWorkerCompleted
        If blnCloseProgram Then fclsMain.Close()
        btnTimer.Text = "Start Timer"
        btnTimer.Enabled = True
    End Sub

    ''' <summary>
    ''' Int takes the floor and the fraction is scaled by 100 and rounded to the nearest whole
    ''' number by CInt; for example, 2.54 gives 54.
    ''' </summary>
    Private Function GetDecimal(ByVal Number As Single)
        Dim IntPart As Integer = Int(Number)
        Return CInt((Number - IntPart) * 100)
    End Function

    ''' <summary>
    ''' Hovering anywhere over page 2's panel hides both the route steerpoints and the taxi display.
    ''' </summary>
    Private Sub pnlPage_2_MouseHover(sender As System.Object, e As System.EventArgs) Handles pnlPage_2.MouseHover
        HideRouteStpts()
        HideTaxi()
    End Sub

#Region "Mission Briefing"
    ''' <summary>
    ''' Blanks every briefing label and text box, including the mission, package and callsign
    ''' labels, which FillMissionBriefing does not write.
    ''' </summary>
    Private Sub ClearMissionBriefing()
        lblBrfMission.Text = ""
        lblBrfPackage.Text = ""
        lblBrfCallsign.Text = ""
        lblBrfAirbase.Text = ""
        lblBrfAircraft.Text = ""
        lblBrfSquad.Text = ""
        txtBrfDescription.Text = ""
        txtBrfYourTask.Text = ""
        lblBrfTakeOff.Text = ""
        lblBrfTot.Text = ""
        txtBrfYourDescription.Text = ""
        txtBrfSituation1.Text = ""
        txtBrfSituation2.Text = ""
        txtBrfSituation3.Text = ""
        txtBrfSituation4.Text = ""
        txtBrfSituation5.Text = ""
        txtBrfIntel1.Text = ""
        txtBrfIntel2.Text = ""
        txtBrfIntel3.Text = ""
        txtBrfIntel4.Text = ""
        txtBrfIntel5.Text = ""
        txtBrfIntel6.Text = ""
        txtBrfIntel7.Text = ""
        txtBrfIntel8.Text = ""
        txtBrfIntel9.Text = ""
        txtBrfObjective1.Text = ""
        txtBrfObjective2.Text = ""
        txtBrfObjective3.Text = ""
        txtBrfObjective4.Text = ""
        txtBrfObjective5.Text = ""
        txtBrfObjective6.Text = ""
        txtBrfObjective7.Text = ""
        txtBrfObjective8.Text = ""
        txtBrfObjective9.Text = ""
        txtBrfObjective10.Text = ""
        txtBrfNotes1.Text = ""
        txtBrfNotes2.Text = ""
        txtBrfNotes3.Text = ""
        txtBrfNotes4.Text = ""
        txtBrfNotes5.Text = ""
        txtBrfNotes6.Text = ""
        txtBrfNotes7.Text = ""
        txtBrfNotes8.Text = ""
        txtBrfNotes9.Text = ""
    End Sub

    ''' <summary>
    ''' Builds the briefing for fclsMain.SelFlightNr. The target description comes from the
    ''' package's important flight rather than the selected one. Task, takeoff time, time on target
    ''' and the own description come from the selected flight. Situation lines come from the
    ''' selected team's motto, and intel lines come from the threat helpers for SelTeam.
    ''' </summary>
    Private Sub FillMissionBriefing()
        Dim PackageNr As Integer
        Dim ImportantFlightNr As Integer
        Dim TgtId As F4Structs.VU_ID
        Dim AirBaseId As F4Structs.VU_ID
        Dim VehicleType As Integer
        Dim VehicleNr As Integer
        Dim SquadType As Integer
        Dim SquadNr As Integer
        Dim SquadName As String

        Dim Situation1 As String = ""
        Dim Situation2 As String = ""
        Dim Situation3 As String = ""
        Dim Situation4 As String = ""
        Dim Situation5 As String = ""
        Dim Intel As String
        Dim Intel2 As String = ""
        Dim Intel3 As String = ""
        Dim Motto As String
        Dim CutPos As Integer


        ' The package ID is converted to a package index. The package's important flight then
        ' supplies the target used in the description.
        PackageNr = fclsMain.GetPackageNr(fclsMain.FlightTable(fclsMain.SelFlightNr).package)
        ImportantFlightNr = fclsMain.GetImportantFlight(PackageNr)
        TgtId = GetTgtId(ImportantFlightNr)
        ' Waypoint 0's TargetID is read as the airbase shown in the airbase label.
        AirBaseId = fclsMain.FlightTable(fclsMain.SelFlightNr).waypoints(0).TargetID
        ' entityType less 100 is passed to GetUnitNr, whose result indexes the aircraft name.
        SquadType = fclsMain.FlightTable(fclsMain.SelFlightNr).entityType - 100
        VehicleNr = fclsMain.GetUnitNr(SquadType)
        SquadNr = fclsMain.GetSquadNr(fclsMain.FlightTable(fclsMain.SelFlightNr).squadron)
        ' The squadron's nameId from campaign entry 0, followed by GetNumExt's suffix, forms the
        ' squadron label.
        VehicleType = CInt(fclsMain.CampaignTable(0).SquadInfo(SquadNr).nameId)
        SquadName = VehicleType & fclsMain.GetNumExt(VehicleType)

        lblBrfAirbase.Text = fclsMain.GetObjTName(AirBaseId)
        lblBrfAircraft.Text = fclsMain.GetVehName(VehicleNr)
        lblBrfSquad.Text = SquadName

        txtBrfDescription.Text = MissionDescription(ImportantFlightNr, TgtId)
        txtBrfYourTask.Text = MissionTask(fclsMain.SelFlightNr)

        lblBrfTakeOff.Text = TakeoffTime(fclsMain.SelFlightNr)
        lblBrfTot.Text = TimeOnTarget(fclsMain.SelFlightNr)

        txtBrfYourDescription.Text = MissionYourDescp(fclsMain.SelFlightNr)

        '------------Situation------------
        '//////////////////////////////////////////////////////////////////////////////////////////////////////
        '//////////////// Enemy Air Acivity: xxxx. Enemy Ground Activity: xxxxxx. Fighters in Area: x //////////
        '//////////////// Enemy Air Acivity: xxxx. Enemy Ground Activity: xxxxxx. Fighters in Area: x //////////
        '//////////////// Enemy Air Acivity: xxxx. Enemy Ground Activity: xxxxxx. Fighters in Area: x //////////
        '//////////////// Enemy Air Acivity: xxxx. Enemy Ground Activity: xxxxxx. Fighters in Area: x //////////
        '//////////////// Enemy Air Acivity: xxxx. Enemy Ground Activity: xxxxxx. Fighters in Area: x //////////
        '//////////////////////////////////////////////////////////////////////////////////////////////////////
        '////////// Teammotto: Enemy Air Acivity: xxxx. Enemy Ground Activity: xxxxxx. Fighters in Area: x //////
        '//////////////////////////////////////////////////////////////////////////////////////////////////////
        Motto = fclsMain.TeamTable(fclsMain.SelTeam).teamMotto
        ' A motto that is blank after trimming falls back to the team's basic-info motto.
        Motto = Trim(Motto)
        If Motto = "" Then
            Motto = fclsMain.TeamBasicInfoTable(fclsMain.SelTeam).teamMotto
            Motto = Trim(Motto)
        End If

        ' The motto is split into up to five situation lines. CutSituation gives a cut position,
        ' Mid takes characters 1..CutPos as the line, and the rest after CutPos is trimmed and cut
        ' again. For example, CutPos 40 on a 100-character motto yields a 40-character line and
        ' leaves the last 60. A cut of 0 or less leaves that line empty and the remainder
        ' unchanged.
        CutPos = CutSituation(Motto)
        If CutPos > 0 Then
            Situation1 = Mid(Motto, 1, CutPos)
            Motto = Mid(Motto, CutPos + 1, Motto.Length)
            Motto = Trim(Motto)
        End If
        CutPos = CutSituation(Motto)
        If CutPos > 0 Then
            Situation2 = Mid(Motto, 1, CutPos)
            Motto = Mid(Motto, CutPos + 1, Motto.Length)
            Motto = Trim(Motto)
        End If
        CutPos = CutSituation(Motto)
        If CutPos > 0 Then
            Situation3 = Mid(Motto, 1, CutPos)
            Motto = Mid(Motto, CutPos + 1, Motto.Length)
            Motto = Trim(Motto)
        End If
        CutPos = CutSituation(Motto)
        If CutPos > 0 Then
            Situation4 = Mid(Motto, 1, CutPos)
            Motto = Mid(Motto, CutPos + 1, Motto.Length)
            Motto = Trim(Motto)
        End If
        ' The fifth cut takes its line but keeps no remainder, so any text beyond it is not shown.
        CutPos = CutSituation(Motto)
        If CutPos > 0 Then
            Situation5 = Mid(Motto, 1, CutPos)
        End If

        Situation1 = Trim(Situation1)
        Situation2 = Trim(Situation2)
        Situation3 = Trim(Situation3)
        Situation4 = Trim(Situation4)
        Situation5 = Trim(Situation5)

        txtBrfSituation1.Text = Situation1
        txtBrfSituation2.Text = Situation2
        txtBrfSituation3.Text = Situation3
        txtBrfSituation4.Text = Situation4
        txtBrfSituation5.Text = Situation5

        '-------------Intel-------------
        '/////////////////////////////////////////////////////////////////////////////////
        '// Threats: 4xSA11 launchers   &   2xSA6 launchers, (5xShilka  &  4xZSU23)     //
        '// Air threats: 4 BLU-82's, JDAM-500x8  &  MK81x4                              //
        txtBrfIntel1.Text = ""
        ' The intel boxes are blanked first because the placement below fills the first empty box;
        ' stale text from an earlier flight would otherwise push lines down.
        txtBrfIntel2.Text = ""
        txtBrfIntel3.Text = ""
        txtBrfIntel4.Text = ""
        txtBrfIntel5.Text = ""
        txtBrfIntel6.Text = ""
        txtBrfIntel7.Text = ""
        txtBrfIntel8.Text = ""
        txtBrfIntel9.Text = ""

        'Enemy Ground Threats
        Intel = GndThreats(fclsMain.SelTeam)
        ' Ground threats take box 1 when present. Every later group checks box 1 first, so with no
        ' ground threats the air lines move up.
        If Intel <> "" Then
            txtBrfIntel1.Text = "Ground threats: " + Intel
        Else
            txtBrfIntel1.Text = ""
        End If

        'Enemy Air Threats
        Intel = AirThreats(fclsMain.SelTeam)
        ' More than seven comma-separated air threats are split over two boxes: first the Length \
        ' 2 leading items, then the rest, each followed by ", ". For example, 9 items put 4 on the
        ' first line and 5 on the second. The pair goes to boxes 1 and 2 when box 1 is empty,
        ' otherwise to boxes 2 and 3.
        Dim result() As String = Split(Intel, ",")
        If result.Length > 7 Then
            For i = 0 To result.Length \ 2 - 1
                Intel2 = Intel2 & result(i) + ", "
            Next
            For i = result.Length \ 2 To result.Length - 1
                Intel3 = Intel3 & result(i) + ", "
            Next
            If Intel2 <> "" Then
                If txtBrfIntel1.Text = "" Then
                    txtBrfIntel1.Text = "Air threats: " + Intel2
                    txtBrfIntel2.Text = "Air threats: " + Intel3
                Else
                    txtBrfIntel2.Text = "Air threats: " + Intel2
                    txtBrfIntel3.Text = "Air threats: " + Intel3
                End If
            End If
        Else
            ' Seven or fewer items stay on one line, in box 1 if it is free, otherwise in box 2.
            If Intel <> "" Then
                If txtBrfIntel1.Text = "" Then
                    txtBrfIntel1.Text = "Air threats: " + Intel
                Else
                    txtBrfIntel2.Text = "Air threats: " + Intel
                End If
            End If
        End If


        'Enemy Air Threats (by type)
        Dim FftrBmb As String = AirFighterBomberThreats(fclsMain.SelTeam)
        ' Each remaining group goes into the first empty box within a growing range: fighter
        ' bombers up to box 4, bombers up to 5, support up to 6 and helicopters up to 7. When all
        ' earlier boxes are taken, the last box of the range is written whether it is empty or
        ' not.
        If Not FftrBmb = "" Then
            If txtBrfIntel1.Text = "" Then
                txtBrfIntel1.Text = "Fighter Bomber: " + FftrBmb
            ElseIf txtBrfIntel2.Text = "" Then
                txtBrfIntel2.Text = "Fighter Bomber: " + FftrBmb
            ElseIf txtBrfIntel3.Text = "" Then
                txtBrfIntel3.Text = "Fighter Bomber: " + FftrBmb
            Else
                txtBrfIntel4.Text = "Fighter Bomber: " + FftrBmb
            End If
        End If
        Dim Bmbr As String = AirBomberThreats(fclsMain.SelTeam)
        If Not Bmbr = "" Then
            If txtBrfIntel1.Text = "" Then
                txtBrfIntel1.Text = "Bombers: " + Bmbr
            ElseIf txtBrfIntel2.Text = "" Then
                txtBrfIntel2.Text = "Bombers: " + Bmbr
            ElseIf txtBrfIntel3.Text = "" Then
                txtBrfIntel3.Text = "Bombers: " + Bmbr
            ElseIf txtBrfIntel4.Text = "" Then
                txtBrfIntel4.Text = "Bombers: " + Bmbr
            Else
                txtBrfIntel5.Text = "Bombers: " + Bmbr
            End If
        End If
        Dim Suprt As String = AirSupportThreats(fclsMain.SelTeam)
        If Not Suprt = "" Then
            If txtBrfIntel1.Text = "" Then
                txtBrfIntel1.Text = "Support: " + Suprt
            ElseIf txtBrfIntel2.Text = "" Then
                txtBrfIntel2.Text = "Support: " + Suprt
            ElseIf txtBrfIntel3.Text = "" Then
                txtBrfIntel3.Text = "Support: " + Suprt
            ElseIf txtBrfIntel4.Text = "" Then
                txtBrfIntel4.Text = "Support: " + Suprt
            ElseIf txtBrfIntel5.Text = "" Then
                txtBrfIntel5.Text = "Support: " + Suprt
            Else
                txtBrfIntel6.Text = "Support: " + Suprt
            End If
        End If

        ' Helicopter threats have the widest range, boxes 1 to 7; in this method, boxes 8 and 9
        ' are only ever cleared.
        Dim Heli As String = AirHeloThreats(fclsMain.SelTeam)
        If Not Heli = "" Then
            If txtBrfIntel1.Text = "" Then
                txtBrfIntel1.Text = "Heli: " + Heli
            ElseIf txtBrfIntel2.Text = "" Then
                txtBrfIntel2.Text = "Heli: " + Heli
            ElseIf txtBrfIntel3.Text = "" Then
                txtBrfIntel3.Text = "Heli: " + Heli
            ElseIf txtBrfIntel4.Text = "" Then
                txtBrfIntel4.Text = "Heli: " + Heli
            ElseIf txtBrfIntel5.Text = "" Then
                txtBrfIntel5.Text = "Heli: " + Heli
            ElseIf txtBrfIntel6.Text = "" Then
                txtBrfIntel6.Text = "Heli: " + Heli
            Else
                txtBrfIntel7.Text = "Heli: " + Heli
            End If
        End If
    End Sub

    ''' <summary>
    ''' Maps the important flight's mission to a one-sentence description. Only DCA/BarCAP, SEAD
    ''' strike, the strike group, AWACS/JSTAR and tanker produce text; every other listed case and
    ''' any unlisted value return an empty string.
    ''' </summary>
    Private Function MissionDescription(ByVal FltNr As Integer, ByVal Tgt As F4Structs.VU_ID) As String
        Dim Text As String = ""
        Dim TgtName As String

        With fclsMain.FlightTable(FltNr)
            Select Case .mission
                Case F4Constants.UnitDoctrine.NoMission
                Case F4Constants.UnitDoctrine.DCA, F4Constants.UnitDoctrine.BarCAP
                    Text = "Prevent hostile aircraft from entering your station area"
                Case F4Constants.UnitDoctrine.HAVCAP, F4Constants.UnitDoctrine.TARCAP, F4Constants.UnitDoctrine.ResCAP, _
                    F4Constants.UnitDoctrine.AMBUSHCAP, F4Constants.UnitDoctrine.Sweep, F4Constants.UnitDoctrine.Alert, _
                    F4Constants.UnitDoctrine.Intercept, F4Constants.UnitDoctrine.Escort

                Case F4Constants.UnitDoctrine.SEAD_Strike
                    Text = "Strike enemy air defence assets"
                Case F4Constants.UnitDoctrine.SEAD_Escort
                Case F4Constants.UnitDoctrine.OCA_Strike, F4Constants.UnitDoctrine.Interdiction, F4Constants.UnitDoctrine.Strike, _
                    F4Constants.UnitDoctrine.DeepStrike, F4Constants.UnitDoctrine.StealthStrike, F4Constants.UnitDoctrine.Bomb
                    ' Only the strike group needs the target name, so GetTgtName is called just
                    ' for these missions.
                    TgtName = GetTgtName(Tgt)
                    Text = "Strike " + TgtName
                Case F4Constants.UnitDoctrine.FAC, F4Constants.UnitDoctrine.CAS_CAP, F4Constants.UnitDoctrine.PreplannedCAS, _
                    F4Constants.UnitDoctrine.CAS, F4Constants.UnitDoctrine.SAD, F4Constants.UnitDoctrine.Intdictor, F4Constants.UnitDoctrine.Anti_ShipStrike

                Case F4Constants.UnitDoctrine.AWACS, F4Constants.UnitDoctrine.JSTAR
                    Text = "Perform airborne command and control functions"
                Case F4Constants.UnitDoctrine.Tanker
                    Text = "Refuel friendly aircraft"

                Case F4Constants.UnitDoctrine.Recon, F4Constants.UnitDoctrine.BDA, F4Constants.UnitDoctrine.JAM, F4Constants.UnitDoctrine.ELINT, _
                    F4Constants.UnitDoctrine.SpecOps, F4Constants.UnitDoctrine.Airlift, F4Constants.UnitDoctrine.SAR, F4Constants.UnitDoctrine.Training, _
                    F4Constants.UnitDoctrine.TASMO, F4Constants.UnitDoctrine.Patrol, F4Constants.UnitDoctrine.ReconPatrol, F4Constants.UnitDoctrine.Ferry, _
                    F4Constants.UnitDoctrine.Derelict
            End Select
        End With

        Return Text
    End Function

    ''' <summary>
    ''' Maps the selected flight's numeric mission code to a short task label. Code 11 depends on
    ''' fclsMain.Build: above 13300 it reads DEAD, otherwise SEAD Strike. Codes 0, 32, 35, 39 and
    ''' 41, and any code not listed, return an empty string.
    ''' </summary>
    Private Function MissionTask(ByVal FltNr As Integer) As String
        Dim Text As String = ""

        With fclsMain.FlightTable(FltNr)
            Select Case .mission
                Case 0 'F4Constants.UnitDoctrine.NoMission
                Case 1 'F4Constants.UnitDoctrine.DCA
                    Text = "DCA"
                Case 2 'F4Constants.UnitDoctrine.BarCAP
                    Text = "BARCAP"
                Case 3 'F4Constants.UnitDoctrine.HAVCAP
                    Text = "HAVCAP"
                Case 4 'F4Constants.UnitDoctrine.TARCAP
                    Text = "TARCAP"
                Case 5 'F4Constants.UnitDoctrine.ResCAP
                    Text = "RESCAP"
                Case 6 'F4Constants.UnitDoctrine.AMBUSHCAP
                    Text = "AMBUSHCAP"
                Case 7 'F4Constants.UnitDoctrine.Sweep
                    Text = "SWEEP"
                Case 8 'F4Constants.UnitDoctrine.Alert
                    Text = "Alert"
                Case 9 'F4Constants.UnitDoctrine.Intercept
                    Text = "Intercept"
                Case 10 'F4Constants.UnitDoctrine.Escort
                    Text = "Escort"
                Case 11 'F4Constants.UnitDoctrine.SEAD_Strike
                    If fclsMain.Build > 13300 Then
                        Text = "DEAD"
                    Else
                        Text = "SEAD Strike"
                    End If

                Case 12 'F4Constants.UnitDoctrine.SEAD_Escort
                    Text = "SEAD Escort"
                Case 13 'F4Constants.UnitDoctrine.OCA_Strike
                    Text = "OCA Strike"
                Case 14 'F4Constants.UnitDoctrine.Interdiction
                    Text = "Interdiction Strike"
                Case 15 'F4Constants.UnitDoctrine.Strike
                    Text = "Strike"
                Case 16 'F4Constants.UnitDoctrine.DeepStrike
                    Text = "Deep Strike"
                Case 17 'F4Constants.UnitDoctrine.StealthStrike
                    Text = "Stealth Strike"
                Case 18 'F4Constants.UnitDoctrine.Bomb
                    Text = "Bomb"
                Case 19 'F4Constants.UnitDoctrine.FAC
                    Text = "FAC"
                Case 20 'F4Constants.UnitDoctrine.CAS_CAP
                    Text = "On Call CAS"
                Case 21 'F4Constants.UnitDoctrine.PreplannedCAS
                    Text = "Pre-Planned CAS"
                Case 22 'F4Constants.UnitDoctrine.CAS
                    Text = "CAS"
                Case 23 'F4Constants.UnitDoctrine.SAD
                    Text = "SAD"
                Case 24 'F4Constants.UnitDoctrine.Intdictor
                    Text = "Interdict"
                Case 25 'F4Constants.UnitDoctrine.Anti_ShipStrike
                    Text = "BAI"
                Case 26 'F4Constants.UnitDoctrine.AWACS
                    Text = "AWACS"
                Case 27 'F4Constants.UnitDoctrine.JSTAR
                    Text = "JSTAR"
                Case 28 'F4Constants.UnitDoctrine.Tanker
                    Text = "Tanker"
                Case 29 'F4Constants.UnitDoctrine.Recon
                    Text = "RECON"
                Case 30 'F4Constants.UnitDoctrine.BDA
                    Text = "BDA"
                Case 31 'F4Constants.UnitDoctrine.JAM
                    Text = "JAM"
                Case 33
                    Text = "Airlift"
                Case 34
                    Text = "SAR"
                Case 36
                    Text = "TASMO"
                Case 37
                    Text = "Patol"
                Case 38
                    Text = "Recon Patol"
                Case 40
                    Text = "Training"
                Case 41
            End Select
        End With

        Return Text
    End Function

#End Region

End Class
