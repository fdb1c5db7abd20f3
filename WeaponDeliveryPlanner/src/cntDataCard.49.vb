Partial Public Class cntDataCard
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Asks for a campaign (.cam) or TE (.tac) file in the game's campaign folder and opens it.
    ''' </summary>
    Public Sub OpenMission()
        ' The dialog starts in the folder of the last TE file whenever one is known.
        ' strLastCampFile is not consulted here, so if only campaign files have been opened the
        ' dialog starts in campaigndir.
        Dim Ofd As New OpenFileDialog
        If fclsMain.strLastTeFile <> "" Then
            Ofd.InitialDirectory = IO.Path.GetDirectoryName(fclsMain.strLastTeFile)
        Else
            Ofd.InitialDirectory = fclsMain.campaigndir
        End If
        Ofd.Title = "Open Mission File"
        ' Three filter entries, with the combined one first. The dialog shows the first entry by
        ' default, so .tac and .cam files are both listed until the user switches the filter.
        Ofd.Filter = "Mission (*.tac;*.cam)|*.tac;*.cam|TE (*.tac)|*.tac|Campaign (*.cam)|*.cam"
        ' Only OK leads to OpenFile. Cancel leaves every fclsMain field as it was, and the dialog
        ' is disposed on both paths.
        If Ofd.ShowDialog() = DialogResult.OK Then OpenFile(Ofd.FileName)
        Ofd.Dispose()
    End Sub

    ''' <summary>
    ''' Reads a .cam/.tac file, lets the user pick a flight (fclsSelection) and fills the cards for
    ''' it. The file goes to the recent list of its kind.
    ''' </summary>
    Public Sub OpenFile(ByVal fName As String)
        ' This check runs before any state is touched. A bad path shows a message and leaves
        ' TeFile, the loaded flag, the recent lists and the current cards exactly as they were.
        If fName = "" OrElse Not IO.File.Exists(fName) Then
            MessageBox.Show("Mission file not found: " & fName, "Caution")
            Exit Sub
        End If

        ' The wait cursor covers only the parse. The failure path sets the arrow back before its
        ' message box, so the box is not shown under a busy cursor.
        fclsMain.Cursor = Cursors.WaitCursor
        ' A False from OpenCampaignFile ends the method before TeFile, blnMissionLoaded or the
        ' recent lists change. A file that fails to read therefore never becomes the current
        ' mission.
        If Not fclsMain.OpenCampaignFile(fName) Then
            fclsMain.Cursor = Cursors.Arrow
            MessageBox.Show("Could not read the mission file: " & fName, "Caution")
            Exit Sub
        End If
        fclsMain.Cursor = Cursors.Arrow

        ' From here on the mission is taken as opened, even if the user later cancels the flight
        ' selection below.
        fclsMain.TeFile = fName
        ' The mission's DTC file (the DTC's mission file) sits beside it under the same name.
        fclsMain.strMissionFile = IO.Path.ChangeExtension(fName, ".ini")
        fclsMain.blnMissionLoaded = True
        ' strMission becomes the mission folder name used by btnSaveDataCard and the mission name
        ' handed to the airport schedule. For example, "...\TE_01.tac" gives "TE_01", and
        ' strMissionFile becomes "...\TE_01.ini".
        strMission = IO.Path.GetFileNameWithoutExtension(fName)
        ' LCase lets ".CAM" match as well. Every other extension, .tac included, takes the TE
        ' branch. CamTeTrn is 0 for a campaign and 1 for a TE.
        blnCampaign = (LCase(IO.Path.GetExtension(fName)) = ".cam")
        If blnCampaign Then
            fclsMain.CamTeTrn = 0
            fclsMain.strLastCampFile = fName
        Else
            fclsMain.CamTeTrn = 1
            fclsMain.strLastTeFile = fName
        End If
        ' This runs after the strLast...File field of the right kind has been set, so the recent
        ' list it rebuilds already holds this file.
        fclsMain.UpdateRecent()

        Dim Sel As New fclsSelection
        ' OK alone is not enough. A SelFlightNr of -1 means no flight was picked, and then the
        ' cards keep their previous contents even though the new mission counts as loaded.
        If Sel.ShowDialog() = DialogResult.OK AndAlso fclsMain.SelFlightNr <> -1 Then
            ' This passes False, where btnSelDiffFlight passes True for the same step. The card
            ' fills follow it in the same order both places use.
            SelectNewFlight(False)
            ' The fills skip while the flight is being selected, so the cards are filled now.
            FillDataCard()
            FillCommCardPackages()
            FillCommCard()
        End If
        ' The selection form is disposed whether or not a flight was chosen.
        Sel.Dispose()
    End Sub

    ''' <summary>
    ''' Loads the coordination card from a .bdc file: the sections SaveDataCard writes for it.
    ''' </summary>
    Public Sub LoadCommCard(ByVal fName As String)
        ' The wait cursor is set back to the arrow only at the very end, after every key has been
        ' read.
        fclsMain.Cursor = Cursors.WaitCursor
        Dim INI As New clsIni
        Dim Value As String

        ' [CommPackage]
        txtCommHoldPt1.Text = INI.INIRead(fName, "CommPackage", "HoldPt1")
        txtCommHoldPt2.Text = INI.INIRead(fName, "CommPackage", "HoldPt2")
        txtCommHoldPt3.Text = INI.INIRead(fName, "CommPackage", "HoldPt3")
        txtCommHoldPt4.Text = INI.INIRead(fName, "CommPackage", "HoldPt4")
        txtCommHoldPt5.Text = INI.INIRead(fName, "CommPackage", "HoldPt5")
        txtCommHoldAlt1.Text = INI.INIRead(fName, "CommPackage", "HoldAlt1")
        txtCommHoldAlt2.Text = INI.INIRead(fName, "CommPackage", "HoldAlt2")
        txtCommHoldAlt3.Text = INI.INIRead(fName, "CommPackage", "HoldAlt3")
        txtCommHoldAlt4.Text = INI.INIRead(fName, "CommPackage", "HoldAlt4")
        txtCommHoldAlt5.Text = INI.INIRead(fName, "CommPackage", "HoldAlt5")
        txtCommTransAlt1.Text = INI.INIRead(fName, "CommPackage", "TransAlt1")
        txtCommTransAlt2.Text = INI.INIRead(fName, "CommPackage", "TransAlt2")
        txtCommTransAlt3.Text = INI.INIRead(fName, "CommPackage", "TransAlt3")
        txtCommTransAlt4.Text = INI.INIRead(fName, "CommPackage", "TransAlt4")
        txtCommTransAlt5.Text = INI.INIRead(fName, "CommPackage", "TransAlt5")
        ' [Taxi]
        txtRwy1.Text = INI.INIRead(fName, "Taxi", "Rwy1")
        txtRwy2.Text = INI.INIRead(fName, "Taxi", "Rwy2")
        ' [Pressure]
        txtStdQnh.Text = INI.INIRead(fName, "Pressure", "StdQnh")
        txtForceQnh.Text = INI.INIRead(fName, "Pressure", "ForceQnh")
        ' The key names are the contract with SaveDataCard and need not match the box names: this
        ' one is "TL", not "TransitLvl". Renaming a key on one side only leaves the box empty or
        ' stale on load.
        txtTransitLvl.Text = INI.INIRead(fName, "Pressure", "TL")
        txtMSAA.Text = INI.INIRead(fName, "Pressure", "MSAA")
        ' [Bullseye]
        txtBullseye.Text = INI.INIRead(fName, "Bullseye", "Name")
        ' [Speed]
        txtSpdMedLvl.Text = INI.INIRead(fName, "Speed", "Med")
        txtSpdLowLvl.Text = INI.INIRead(fName, "Speed", "Low")
        ' [PackageTiming]
        txtRamrod_0.Text = INI.INIRead(fName, "PackageTiming", "Ramrod_0")
        txtRamrod_1.Text = INI.INIRead(fName, "PackageTiming", "Ramrod_1")
        txtRamrod_2.Text = INI.INIRead(fName, "PackageTiming", "Ramrod_2")
        txtRamrod_3.Text = INI.INIRead(fName, "PackageTiming", "Ramrod_3")
        txtRamrod_4.Text = INI.INIRead(fName, "PackageTiming", "Ramrod_4")
        txtRamrod_5.Text = INI.INIRead(fName, "PackageTiming", "Ramrod_5")
        txtRamrod_6.Text = INI.INIRead(fName, "PackageTiming", "Ramrod_6")
        txtRamrod_7.Text = INI.INIRead(fName, "PackageTiming", "Ramrod_7")
        txtRamrod_8.Text = INI.INIRead(fName, "PackageTiming", "Ramrod_8")
        txtRamrod_9.Text = INI.INIRead(fName, "PackageTiming", "Ramrod_9")
        txtBalt.Text = INI.INIRead(fName, "PackageTiming", "Balt")
        txtBhead.Text = INI.INIRead(fName, "PackageTiming", "Bhead")
        txtBnum.Text = INI.INIRead(fName, "PackageTiming", "Bnum")
        txtBfuel.Text = INI.INIRead(fName, "PackageTiming", "Bfuel")
        txtRollCall.Text = INI.INIRead(fName, "PackageTiming", "RollCall")
        txtEobUpdate.Text = INI.INIRead(fName, "PackageTiming", "EobUpdate")
        txtTakeOffToPush.Text = INI.INIRead(fName, "PackageTiming", "TakeOffToPush")
        txtTakeOffToPushCallsign.Text = INI.INIRead(fName, "PackageTiming", "TakeOffToPushCallsign")
        txtTakeOffToPushPri.Text = INI.INIRead(fName, "PackageTiming", "TakeOffToPushPri")
        txtTakeOffToPushSec.Text = INI.INIRead(fName, "PackageTiming", "TakeOffToPushSec")
        txtTakeOffToPushTer.Text = INI.INIRead(fName, "PackageTiming", "TakeOffToPushTer")
        txtTakeOffToPushHq.Text = INI.INIRead(fName, "PackageTiming", "TakeOffToPushHq")
        txtTotWindow.Text = INI.INIRead(fName, "PackageTiming", "TotWindow")
        txtTotWindowCallsign.Text = INI.INIRead(fName, "PackageTiming", "TotWindowCallsign")
        txtTotWindowPri.Text = INI.INIRead(fName, "PackageTiming", "TotWindowPri")
        txtTotWindowSec.Text = INI.INIRead(fName, "PackageTiming", "TotWindowSec")
        txtTotWindowTer.Text = INI.INIRead(fName, "PackageTiming", "TotWindowTer")
        txtTotWindowHq.Text = INI.INIRead(fName, "PackageTiming", "TotWindowHq")
        txtReAttackWindow.Text = INI.INIRead(fName, "PackageTiming", "ReAttackWindow")
        txtReAttackWindowCallsign.Text = INI.INIRead(fName, "PackageTiming", "ReAttackWindowCallsign")
        txtReAttackWindowPri.Text = INI.INIRead(fName, "PackageTiming", "ReAttackWindowPri")
        txtReAttackWindowSec.Text = INI.INIRead(fName, "PackageTiming", "ReAttackWindowSec")
        txtReAttackWindowTer.Text = INI.INIRead(fName, "PackageTiming", "ReAttackWindowTer")
        txtReAttackWindowHq.Text = INI.INIRead(fName, "PackageTiming", "ReAttackWindowHq")
        txtLastOut.Text = INI.INIRead(fName, "PackageTiming", "LastOut")
        txtLastOutCallsign.Text = INI.INIRead(fName, "PackageTiming", "LastOutCallsign")
        txtLastOutPri.Text = INI.INIRead(fName, "PackageTiming", "LastOutPri")
        txtLastOutSec.Text = INI.INIRead(fName, "PackageTiming", "LastOutSec")
        txtLastOutTer.Text = INI.INIRead(fName, "PackageTiming", "LastOutTer")
        txtLastOutHq.Text = INI.INIRead(fName, "PackageTiming", "LastOutHq")
        ' [Codes]
        txtAsFragged.Text = INI.INIRead(fName, "Codes", "AsFragged")
        txtOnStation.Text = INI.INIRead(fName, "Codes", "OnStation")
        txtOffStation.Text = INI.INIRead(fName, "Codes", "OffStation")
        txtPushing.Text = INI.INIRead(fName, "Codes", "Pushing")
        txtReqRolex.Text = INI.INIRead(fName, "Codes", "ReqRolex")
        txtRolex.Text = INI.INIRead(fName, "Codes", "Rolex")
        txtMissionAbort.Text = INI.INIRead(fName, "Codes", "MissionAbort")
        txtPackageAbort.Text = INI.INIRead(fName, "Codes", "PackageAbort")
        txtMissionSucc.Text = INI.INIRead(fName, "Codes", "MissionSucc")
        txtMissionUnSucc.Text = INI.INIRead(fName, "Codes", "MissionUnSucc")
        txtBombJett.Text = INI.INIRead(fName, "Codes", "BombJett")
        txtAMR.Text = INI.INIRead(fName, "Codes", "AMR")
        txtWfZoneActive.Text = INI.INIRead(fName, "Codes", "WfZoneActive")
        txtWfZoneCancelled.Text = INI.INIRead(fName, "Codes", "WfZoneCancelled")
        txtAttPriTgt.Text = INI.INIRead(fName, "Codes", "AttPriTgt")
        txtAttSecTgt.Text = INI.INIRead(fName, "Codes", "AttSecTgt")
        txtAttSucc.Text = INI.INIRead(fName, "Codes", "AttSucc")
        txtAttUnSucc.Text = INI.INIRead(fName, "Codes", "AttUnSucc")
        txtTgtObs.Text = INI.INIRead(fName, "Codes", "TgtObs")
        txtReattack.Text = INI.INIRead(fName, "Codes", "Reattack")
        txtLastOfTgt.Text = INI.INIRead(fName, "Codes", "LastOfTgt")
        txtRtb.Text = INI.INIRead(fName, "Codes", "Rtb")
        txtSpoofing.Text = INI.INIRead(fName, "Codes", "Spoofing")
        txtChatterMarkPri.Text = INI.INIRead(fName, "Codes", "ChatterMarkPri")
        txtChatterMarkSec.Text = INI.INIRead(fName, "Codes", "ChatterMarkSec")
        txtChatterMarkTer.Text = INI.INIRead(fName, "Codes", "ChatterMarkTer")
        txtChatterMarkHq.Text = INI.INIRead(fName, "Codes", "ChatterMarkHq")
        txtLameDuck.Text = INI.INIRead(fName, "Codes", "LameDuck")
        txtWoundedBird.Text = INI.INIRead(fName, "Codes", "WoundedBird")
        txtBailout.Text = INI.INIRead(fName, "Codes", "Bailout")
        txtEscortRoll.Text = INI.INIRead(fName, "Codes", "EscortRoll")
        ' Here the key drops the underscore: txtExtra1_1 is stored as "Extra11", and so on for the
        ' other three.
        txtExtra1_1.Text = INI.INIRead(fName, "Codes", "Extra11")
        txtExtra1_2.Text = INI.INIRead(fName, "Codes", "Extra12")
        txtExtra2_1.Text = INI.INIRead(fName, "Codes", "Extra21")
        txtExtra2_2.Text = INI.INIRead(fName, "Codes", "Extra22")
        ' [Taxi] times are the spinner values the labels show
        Value = INI.INIRead(fName, "Taxi", "Time1")
        If IsNumeric(Value) Then numTaxi1.Value = CDec(Value)
        Value = INI.INIRead(fName, "Taxi", "Time2")
        If IsNumeric(Value) Then numTaxi2.Value = CDec(Value)
        ' The labels are copied from the spinners, not from the file, so they always match what
        ' the spinners hold. For example, a Time1 of "12" gives "12", and a bad value shows the
        ' old spinner value.
        lblRwyTaxiTime1.Text = CStr(numTaxi1.Value)
        lblRwyTaxiTime2.Text = CStr(numTaxi2.Value)

        ' [RouteStpt] "function / steerpoint / latitude / longitude"
        Value = INI.INIRead(fName, "RouteStpt", "Swing")
        blnSwing = (LCase(Trim(Value)) = "true")
        ' Nine route rows, each sent with its own function label, steerpoint spinner and latitude
        ' and longitude labels.
        LoadRouteStpt(INI.INIRead(fName, "RouteStpt", "RouteStpt1"), lblCommFunc1, numRouteStpt1, lblCommLat1, lblCommLon1)
        LoadRouteStpt(INI.INIRead(fName, "RouteStpt", "RouteStpt2"), lblCommFunc2, numRouteStpt2, lblCommLat2, lblCommLon2)
        LoadRouteStpt(INI.INIRead(fName, "RouteStpt", "RouteStpt3"), lblCommFunc3, numRouteStpt3, lblCommLat3, lblCommLon3)
        LoadRouteStpt(INI.INIRead(fName, "RouteStpt", "RouteStpt4"), lblCommFunc4, numRouteStpt4, lblCommLat4, lblCommLon4)
        LoadRouteStpt(INI.INIRead(fName, "RouteStpt", "RouteStpt5"), lblCommFunc5, numRouteStpt5, lblCommLat5, lblCommLon5)
        LoadRouteStpt(INI.INIRead(fName, "RouteStpt", "RouteStpt6"), lblCommFunc6, numRouteStpt6, lblCommLat6, lblCommLon6)
        LoadRouteStpt(INI.INIRead(fName, "RouteStpt", "RouteStpt7"), lblCommFunc7, numRouteStpt7, lblCommLat7, lblCommLon7)
        LoadRouteStpt(INI.INIRead(fName, "RouteStpt", "RouteStpt8"), lblCommFunc8, numRouteStpt8, lblCommLat8, lblCommLon8)
        LoadRouteStpt(INI.INIRead(fName, "RouteStpt", "RouteStpt9"), lblCommFunc9, numRouteStpt9, lblCommLat9, lblCommLon9)

        ' [Bullseye] position as displayed
        lblCommBullLat.Text = INI.INIRead(fName, "Bullseye", "North")
        lblCommBullLon.Text = INI.INIRead(fName, "Bullseye", "East")

        ' The last data card file is recorded only after all reads have run.
        fclsMain.strLastDataCardFile = fName
        fclsMain.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' A row is applied only when its value splits on "/" into at least four parts; otherwise it is
    ''' left untouched, and an empty value gives just one part. For example, "IP / 5 / N 37 20.1 / E
    ''' 127 10.2" sets the function "IP", the spinner to 5 and the two coordinate labels. A fifth or
    ''' later part is ignored.
    ''' </summary>
    Private Sub LoadRouteStpt(ByVal Value As String, ByVal lblFunc As Label, ByVal numStpt As NumericUpDown, ByVal lblLat As Label, ByVal lblLon As Label)
        Dim Parts() As String = Split(Value, "/")
        If Parts.Length < 4 Then Exit Sub
        lblFunc.Text = Trim(Parts(0))
        ' The steerpoint is clamped into the spinner's range before it is assigned. With a Maximum
        ' of 99, "120" becomes 99. A non-numeric part keeps the current value.
        If IsNumeric(Parts(1)) Then numStpt.Value = Math.Max(numStpt.Minimum, Math.Min(numStpt.Maximum, CDec(Parts(1))))
        lblLat.Text = Trim(Parts(2))
        lblLon.Text = Trim(Parts(3))
    End Sub

End Class
