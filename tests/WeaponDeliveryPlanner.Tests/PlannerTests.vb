Imports System.IO
Imports System.Reflection
Imports Xunit
Imports WeaponDeliveryPlanner

''' <summary>
''' The attack planners (PopUp, HADB, TOSS), the threat and munition views and the small dialogs,
''' through the controls of the main form. Values are worked out here from the planners' own
''' formulas, with cntPerformance and clsBallistics for speed, turn radius and bomb range.
''' </summary>
Public Class PlannerTests

    Private ReadOnly Main As fclsMain = WeaponDeliveryPlanner.My.MyProject.Forms.fclsMain
    Private ReadOnly AppDir As String = Path.GetDirectoryName(GetType(fclsMain).Assembly.Location)
    Private Shared ReadOnly Loaded As New HashSet(Of Object)
    Private Const DTR As Double = Math.PI / 180.0

    Public Sub New()
        ' The profile pictures and Setup.ini the planners read on Load (a missing one stops them with a message box).
        Dim Pics As String = Path.Combine(AppDir, "Pictures")
        Directory.CreateDirectory(Pics)
        Dim Names As New List(Of String) From {"HADB_Left", "HADB_Right", "HADB_None"}
        For Each R As String In {"VIP", "VIPOA2", "VRP", "VRPOA2"}
            For Each T As String In {"Type1", "Type2"}
                For Each S As String In {"Left", "Right"}
                    Names.Add("PopUp_" & R & "_" & T & "_" & S)
                Next
            Next
        Next
        For Each R As String In {"VIP", "VRP"}
            Names.Add("TOSS_" & R & "_Left") : Names.Add("TOSS_" & R & "_Right")
        Next
        For Each N As String In Names
            Dim F As String = Path.Combine(Pics, N & ".jpg")
            If Not File.Exists(F) Then
                Using B As New Bitmap(4, 4)
                    B.Save(F, Imaging.ImageFormat.Jpeg)
                End Using
            End If
        Next
        Main.ProgramPath = AppDir
        Dim Ini As New clsIni
        Ini.INIWrite(AppDir & "\Setup.ini", "TOSS", "LAT", "True")
    End Sub

    Private Shared Sub RaiseLoad(ByVal C As Control)
        Dim M As MethodInfo = C.GetType().GetMethod("OnLoad", BindingFlags.NonPublic Or BindingFlags.Instance)
        M.Invoke(C, New Object() {EventArgs.Empty})
    End Sub

    Private Shared Sub LoadOnce(ByVal C As Control)
        SyncLock Loaded
            If Not Loaded.Add(C) Then Exit Sub
        End SyncLock
        RaiseLoad(C)
    End Sub

    ''' <summary>The Click a user's click raises (the views are not on screen here).</summary>
    Private Shared Sub Click(ByVal C As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(C, New Object() {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub HadbSolutionMatchesHandWorkedMapAndAimOff()
        Dim H As cntHADB = Main.cntHADB
        LoadOnce(H)
        H.trbDiveAngle.Value = 30 : H.ChangeDiveAngle()
        H.trbReleaseSpd.Value = 45 : H.ChangeReleaseSpd()
        H.trbReleaseHeight.Value = 50 : H.ChangeReleaseHeight()
        H.trbTrackingTime.Value = 5 : H.ChangeTrackingTime()
        H.blnBomb = True
        H.ProgramFlow(True)

        Dim TAS As Integer = New cntPerformance().TAS(450, 5000)
        Dim BR As Integer = New clsBallistics().Bombrange(-30, TAS, 5000, "Low")
        Dim GS As Integer = TAS * Math.Cos(30 * DTR)
        Dim Track As Integer = GS * 1.69 * 5
        Assert.Equal(CStr(BR + Track), H.lblMAPVal.Text)
        Dim AOD As Integer = 5000 / Math.Tan(30 * DTR) - BR
        Assert.Equal(CStr(AOD), H.lblAODval.Text)
    End Sub

    <Fact>
    Public Sub PopUpSolutionMatchesHandWorkedPullDownAltitude()
        Dim P As cntPopUp = Main.cntPopUp
        LoadOnce(P)
        P.trbDiveAngle.Value = 20 : P.ChangeDiveAngle()
        P.trbSpeed.Value = 450 : P.ChangeSpeed()
        P.trbReleaseHeight.Value = 40 : P.ChangeReleaseHeight()
        P.trbTrackingTime.Value = 5 : P.ChangeTrackingTime()
        P.trbG.Value = 30 : P.ChangeG()
        P.ProgramFlow(True)

        ' Climb = dive + 10 above 15 degrees, angle-off twice that; up to 4 G each degree is 50 ft.
        Dim TAS As Integer = New cntPerformance().TAS(450, 4000)
        Dim Tracking As Integer = TAS * Math.Sin(20 * DTR) * 1.69 * 5
        Assert.Equal("30", P.lblClimbAngleVal.Text)
        Assert.Equal("60.0", P.lblAngleOffVal.Text)
        Assert.Equal(CStr(4000 + Tracking + 20 * 50 - 30 * 50), P.lblPulldownAltVal.Text)
    End Sub

    <Fact>
    Public Sub PopUpPullUpTurnCountsAtEveryReleaseHeight()
        Dim P As cntPopUp = Main.cntPopUp
        LoadOnce(P)
        P.trbDiveAngle.Value = 25 : P.ChangeDiveAngle()
        P.trbReleaseHeight.Value = 35 : P.ChangeReleaseHeight()
        P.trbG.Value = 30 : P.ChangeG()
        P.ProgramFlow(True)

        ' PUP to PDP: the turn through the pull-up angle (29 degrees for a 25 degree dive at any
        ' release height), half a second's flight and the climb to the pull-down altitude.
        Dim F As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        Dim Field As Func(Of String, Integer) = Function(N) CInt(GetType(cntPopUp).GetField(N, F).GetValue(P))
        Dim Climb As Integer = CInt(P.lblClimbAngleVal.Text)
        Dim PullDownAlt As Integer = CInt(P.lblPulldownAltVal.Text) + Climb * 50
        Assert.Equal(CInt(Math.Atan(29 * DTR) * Field("intTurnRadius")) + CInt(Field("intTAS") * clsPhyconst.NM_TO_FT / 3600 * 0.5) +
                     CInt(Math.Tan(Climb * DTR) * (PullDownAlt - P.intIngressAlt)), Field("intPupToPDP"))
    End Sub

    <Fact>
    Public Sub TossSolutionCountsTheClimbFromPullUpToReleaseHeight()
        Dim T As cntTOSS = Main.cntTOSS
        LoadOnce(T)
        T.trbReleaseAngle.Value = 30 : T.ChangeRelAngle()
        T.trbIngrSpd.Value = 45 : T.ChangeIngressSpeed()
        T.trbIngrHeight.Value = 10 : T.ChangeIngressHeight()
        T.trbReleaseSpd.Value = 50 : T.ChangeRelSpd()
        T.trbG.Value = 4 : T.ChangePullingG()
        T.ProgramFlow(True)         ' turn radius, pull-up and release-height range for these inputs
        T.trbReleaseHeight.Value = T.trbReleaseHeight.Maximum : T.ChangeRelHeight()
        T.ProgramFlow(True)

        Dim Perf As New cntPerformance
        Dim R As Integer = CInt(Perf.TurnRadius(4, CInt(Perf.IngressTAS(450, 1000))))
        Dim PullX As Integer = CInt(Math.Cos(30 * DTR) * R)
        Dim PossibleRH As Integer = 1000 + CInt(Math.Sin(30 * DTR) * R)
        Dim RH As Integer = T.intReleaseHeight
        Assert.True(RH > PossibleRH)
        Dim Climb As Integer = CInt((RH - PossibleRH) / Math.Tan(30 * DTR))
        Dim BR As Integer = New clsBallistics().Bombrange(30, CInt(Perf.TAS(500, RH)), RH, "Low")
        Assert.Equal(CStr(BR + PullX + Climb), T.lblMAPVal.Text)
    End Sub

    <Fact>
    Public Sub TossPullUpFollowsASpeedChange()
        Dim T As cntTOSS = Main.cntTOSS
        LoadOnce(T)
        T.trbReleaseAngle.Value = 19 : T.ChangeRelAngle()
        T.trbIngrHeight.Value = 10 : T.ChangeIngressHeight()
        T.trbReleaseSpd.Value = 50 : T.ChangeRelSpd()
        T.trbG.Value = 4 : T.ChangePullingG()
        T.trbIngrSpd.Value = 40 : T.ChangeIngressSpeed() : T.ProgramFlow(True)
        T.trbIngrSpd.Value = 47 : T.ChangeIngressSpeed() : T.ProgramFlow(True)
        T.trbReleaseHeight.Value = T.trbReleaseHeight.Minimum : T.ChangeRelHeight()
        T.ProgramFlow(True)

        ' Release below the top of the pull-up: the bomb range plus the arc's ground run.
        Dim Perf As New cntPerformance
        Dim R As Integer = CInt(Perf.TurnRadius(4, CInt(Perf.IngressTAS(470, 1000))))
        Dim RH As Integer = T.intReleaseHeight
        Assert.True(RH <= 1000 + CInt(Math.Sin(19 * DTR) * R))
        Dim BR As Integer = New clsBallistics().Bombrange(19, CInt(Perf.TAS(500, RH)), RH, "Low")
        Assert.Equal(CStr(BR + CInt(Math.Cos(19 * DTR) * R)), T.lblMAPVal.Text)
    End Sub

    ''' <summary>
    ''' A level release of a bomb without drag (no drag table for its type) from 1000 ft at 500 kt
    ''' falls as in vacuum: t = sqrt(2h / g), range = speed * t.
    ''' </summary>
    <Fact>
    Public Sub LevelReleaseWithoutDragFallsAsInVacuum()
        Dim Ball As New clsBallistics
        Dim T As Double = Math.Sqrt(2 * 1000 / 32.177)
        Assert.Equal(Math.Round(500 * 1.687778 * T, 0), Ball.Bombrange(0, 500, 1000, "None"))
        Assert.Equal(Math.Round(T, 1), Ball.TOF)
    End Sub

    <Fact>
    Public Sub TossInputsWrittenToSetupIniAreReadBack()
        Dim T As cntTOSS = Main.cntTOSS
        LoadOnce(T)
        T.trbReleaseSpd.Value = 45 : T.ChangeRelSpd()
        T.trbTurn.Value = 1 : T.ChangeTurn()
        T.trbAngleOff.Value = 60 : T.ChangeAngleOff()
        Main.WriteSetup()

        T.trbReleaseSpd.Value = 30 : T.ChangeRelSpd()
        T.trbTurn.Value = 0 : T.ChangeTurn()
        T.trbAngleOff.Value = 0 : T.ChangeAngleOff()
        RaiseLoad(T)                ' Load reads Setup.ini again

        Assert.Equal(450, T.intReleaseCAS)
        Assert.Equal("Right", T.strTurn)
        Assert.Equal(60, T.intAngleOff)
    End Sub

    ''' <summary>A planner's profile view drawn on the shipped theater map as LoadMap reads it, with the
    ''' feet per map pixel SetTheater gives a 1024 km theater (the program's maps are GameWorldW pixels
    ''' wide) and the main form loaded; the main form's values are put back after.</summary>
    Private Function DrawOnTheaterMap(ByVal Draw As Func(Of Bitmap)) As Bitmap
        Dim Map As Bitmap = Main.bitThrMap, FPP As Double = Main.FeetPerPixel, Loaded As Boolean = Main.blnLoaded
        Main.bitThrMap = New Bitmap(New MemoryStream(File.ReadAllBytes(Path.Combine(AppDir, "Map", "KoreaMap.png"))))
        Main.FeetPerPixel = Main.CampH / Main.GameWorldW
        Main.blnLoaded = True
        Try
            Return Draw()
        Finally
            Main.bitThrMap = Map : Main.FeetPerPixel = FPP : Main.blnLoaded = Loaded
        End Try
    End Function

    <Fact>
    Public Sub HadbProfileDrawsItsViewOutOfTheTheaterMap()
        Dim H As cntHADB = Main.cntHADB
        LoadOnce(H)
        Assert.NotNull(DrawOnTheaterMap(Function() H.Draw(True)))
    End Sub

    <Fact>
    Public Sub TossProfileDrawsItsViewOutOfTheTheaterMap()
        Dim T As cntTOSS = Main.cntTOSS
        LoadOnce(T)
        T.ProgramFlow(True)         ' the target the view is centred on
        Assert.NotNull(DrawOnTheaterMap(Function() T.Draw(True)))
    End Sub

    ''' <summary>A view 50000 ft across of campaign steerpoints 2 to 4: the target (4, action 15) at
    ''' 1,000,000 ft north and east, the IP (3) 20000 ft north and 10000 ft east of it, and a threat
    ''' 10000 ft south and 20000 ft west. Drawn twice; gives the second picture's colours at the IP
    ''' square's top-left corner and at the threat's centre.</summary>
    Private Function IpAndThreatColours(ByVal View As UserControl, ByVal GetCoords As Action, ByVal Draw As Func(Of Bitmap)) As Color()
        Dim Stpt() As fclsMain.Camp_STPT = CType(Main.tblCampSTPT.Clone, fclsMain.Camp_STPT())
        Dim Ppt As fclsMain.Camp_PPT = Main.tblCampPPT(0), Precision As Boolean = Main.cntDataCard.Precision
        Dim Zoom As FieldInfo = View.GetType().GetField("intZoomFactor", BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim OldZoom As Object = Zoom.GetValue(View)
        Try
            Main.cntDataCard.Precision = True
            Main.tblCampSTPT(1) = New fclsMain.Camp_STPT With {.FalconX = 1020000, .FalconY = 1020000}
            Main.tblCampSTPT(2) = New fclsMain.Camp_STPT With {.FalconX = 1010000, .FalconY = 1020000}
            Main.tblCampSTPT(3) = New fclsMain.Camp_STPT With {.FalconX = 1000000, .FalconY = 1000000, .Action = 15}
            Main.tblCampSTPT(4) = New fclsMain.Camp_STPT
            Main.tblCampPPT(0) = New fclsMain.Camp_PPT With {.FalconX = 980000, .FalconY = 990000, .FalconRNG = 2000, .Code = "SA"}
            GetCoords()
            Zoom.SetValue(View, 50000)
            DrawOnTheaterMap(Draw)
            Dim B As Bitmap = DrawOnTheaterMap(Draw)
            Dim Half As Integer = CInt(B.Width / 2), PP As Double = B.Width / 50000
            Return {B.GetPixel(CInt(Half + 10000 * PP) - 8, CInt(Half - 20000 * PP) - 8), B.GetPixel(CInt(Half - 20000 * PP), CInt(Half + 10000 * PP))}
        Finally
            Array.Copy(Stpt, Main.tblCampSTPT, Stpt.Length) : Main.tblCampPPT(0) = Ppt : Main.cntDataCard.Precision = Precision
            Zoom.SetValue(View, OldZoom)
        End Try
    End Function

    <Fact>
    Public Sub PlannerViewsKeepTheIpSquareAndPutThreatsWhereTheyLie()
        Dim Pen As Integer = If(Main.chbWhiteMap.CheckState = CheckState.Checked, Color.Black, Color.White).ToArgb
        Dim H As cntHADB = Main.cntHADB
        LoadOnce(H)
        Dim Version As Boolean = H.blnVersion
        H.blnVersion = False                        ' the campaign steerpoints
        H.numWaypoint.Value = 4
        Try
            Dim C As Color() = IpAndThreatColours(H, AddressOf H.Get_Coords, Function() H.Draw(True))
            Assert.Equal(Pen, C(0).ToArgb)
            Assert.Equal(Color.Red.ToArgb, C(1).ToArgb)
        Finally
            H.blnVersion = Version
        End Try

        Dim T As cntTOSS = Main.cntTOSS
        LoadOnce(T)
        Version = T.blnVersion
        T.blnVersion = False
        T.numWaypoint.Value = 4
        Try
            Dim C As Color() = IpAndThreatColours(T, AddressOf T.Get_Coords, Function() T.Draw(True))
            Assert.Equal(Pen, C(0).ToArgb)
            Assert.Equal(Color.Red.ToArgb, C(1).ToArgb)
        Finally
            T.blnVersion = Version
        End Try
    End Sub

    <Fact>
    Public Sub PopUpIngressHeightSavedAsSetAboveTheTarget()
        Dim P As cntPopUp = Main.cntPopUp
        LoadOnce(P)
        Dim Elv As FieldInfo = GetType(cntPopUp).GetField("TargetElv", BindingFlags.NonPublic Or BindingFlags.Instance)
        Elv.SetValue(P, 172)
        P.trbIngressHeight.Value = 3 : P.ChangeIngressHeight()
        Main.WriteSetup()
        Elv.SetValue(P, 0)
        P.trbIngressHeight.Value = 5 : P.ChangeIngressHeight()
        RaiseLoad(P)                ' Load reads Setup.ini again
        Assert.Equal(3, P.trbIngressHeight.Value)
    End Sub

    ''' <summary>An OA1 bearing west of north with the attack bearing just east of it: the apex is
    ''' drawn halfway between them across north.</summary>
    <Theory>
    <InlineData(10, 30, 180)>   ' attack bearing 0, OA1 about 356
    <InlineData(45, 20, 190)>   ' attack bearing 10, OA1 about 334
    Public Sub PopUpApexLiesBetweenAttackAndOA1AcrossNorth(ByVal Dive As Integer, ByVal G As Integer, ByVal Heading As Integer)
        Dim P As cntPopUp = Main.cntPopUp
        LoadOnce(P)
        P.trbDiveAngle.Value = Dive : P.ChangeDiveAngle()
        P.trbG.Value = G : P.ChangeG()
        P.trbTurn.Value = 1 : P.ChangeTurn()
        P.trbHeading.Value = 90 : P.ChangeHeading() : P.ProgramFlow(True)
        P.trbHeading.Value = Heading : P.ChangeHeading() : P.ProgramFlow(True)

        Dim F As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        Dim OA1 As Double = CDbl(GetType(cntPopUp).GetField("dblOA1toTGTbrg", F).GetValue(P))
        Assert.True(OA1 > 300)
        Assert.Equal((Heading - 180 + OA1) / 2 + 180, CDbl(GetType(cntPopUp).GetField("dblApexbrgDeg", F).GetValue(P)), 3)
    End Sub

    <Fact>
    Public Sub HadbTurnLeftAddsAndRightSubtractsTheAngleOff()
        Dim H As cntHADB = Main.cntHADB
        LoadOnce(H)
        H.trbHeading.Value = 350 : H.ChangeHeading()
        H.trbAngleOff.Value = 30 : H.ChangeAngleOff()
        H.trbTurn.Value = 0 : H.ChangeTurn()
        Assert.Equal("20", H.lblApproachHedVal.Text)
        H.trbTurn.Value = 1 : H.ChangeTurn()
        Assert.Equal("320", H.lblApproachHedVal.Text)
    End Sub

    <Fact>
    Public Sub TossApproachHeadingFollowsTheAttackHeading()
        Dim T As cntTOSS = Main.cntTOSS
        LoadOnce(T)
        T.trbHeading.Value = 0 : T.ChangeHeading()
        T.trbTurn.Value = 1 : T.ChangeTurn()
        T.trbAngleOff.Value = 30 : T.ChangeAngleOff()
        T.trbHeading.Value = 90 : T.ChangeHeading()
        Assert.Equal("60", T.lblApproachHedVal.Text)
    End Sub

    <Fact>
    Public Sub TossVrpOffsetPointRowShowsItsOwnRange()
        Dim T As cntTOSS = Main.cntTOSS
        LoadOnce(T)
        Dim Version As Boolean = T.blnVersion, Ref As Boolean = T.blnRef
        T.blnVersion = True : T.blnRef = False      ' the BMS layout, ranges from the target (VRP)
        Try
            T.trbIngrSpd.Value = 45 : T.ChangeIngressSpeed()
            T.trbIngrHeight.Value = 10 : T.ChangeIngressHeight()
            T.trbG.Value = 4 : T.ChangePullingG()
            T.trbTurn.Value = 1 : T.ChangeTurn()
            T.trbAngleOff.Value = 30 : T.ChangeAngleOff()
            T.trbHeading.Value = 90 : T.ChangeHeading()
            T.ProgramFlow(True)

            ' OA1 is the turn point: the OA2 range plus the 6000 ft line-up, squared with the turn
            ' radius, plus Cos(Sin(angle-off)) of the radius.
            Dim Perf As New cntPerformance
            Dim R As Integer = CInt(Perf.TurnRadius(4, CInt(Perf.IngressTAS(450, 1000))))
            Dim Adj As Integer = CInt(T.lblOA2rng.Text) + 6000
            Dim OA1 As Integer = CInt(Math.Sqrt(Adj ^ 2 + R ^ 2))
            OA1 = CInt(OA1 + Math.Cos(Math.Sin(30 * DTR)) * R)
            Assert.Equal(CStr(OA1), T.lblOA1rng.Text)
            ' Its bearing turns off the attack bearing (270) by the angle the radius subtends at
            ' that leg, Atan(radius / leg), scaled by Sin(angle-off).
            Assert.Equal((270 - Math.Sin(30 * DTR) * Math.Atan(R / Adj) / DTR).ToString("##0.0"), T.lblOA1brg.Text)
        Finally
            T.blnVersion = Version : T.blnRef = Ref
        End Try
    End Sub

    <Fact>
    Public Sub HadbPullUpPointTurnsOffByTheAngleItsRadiusSubtends()
        Dim H As cntHADB = Main.cntHADB
        LoadOnce(H)
        Dim Version As Boolean = H.blnVersion
        H.blnVersion = True                         ' the BMS layout, the PUP's bearing from the target
        Try
            H.trbHeading.Value = 90 : H.ChangeHeading()
            H.trbAngleOff.Value = 30 : H.ChangeAngleOff()
            H.trbTurn.Value = 1 : H.ChangeTurn()
            H.ProgramFlow(True)

            ' The PUP lies a turn radius beyond the MAP; turning right takes Atan(radius / range),
            ' scaled by Sin(angle-off), off the attack bearing (270).
            Dim Rng As Integer = CInt(H.lblVRPPUPrng.Text)
            Dim R As Integer = Rng - CInt(H.lblMAPVal.Text)
            Assert.Equal((270 - Math.Sin(30 * DTR) * Math.Atan(R / Rng) / DTR).ToString("##0.0"), H.lblVRPPUPbrg.Text)
        Finally
            H.blnVersion = Version
        End Try
    End Sub

    ''' <summary>The VIP row's bearing is the course from the IP (steerpoint 3) to the target
    ''' (steerpoint 4), both read from the campaign steerpoints (FalconY north, FalconX east).</summary>
    <Theory>
    <InlineData(30000, -30000, 135)>    ' IP north-west of the target
    <InlineData(-17320, 30000, 300)>    ' IP east-south-east of the target
    Public Sub TossVipBearingIsTheCourseFromTheIpToTheTarget(ByVal North As Integer, ByVal East As Integer, ByVal Course As Double)
        Dim T As cntTOSS = Main.cntTOSS
        LoadOnce(T)
        Dim Version As Boolean = T.blnVersion, Ref As Boolean = T.blnRef
        Dim Precision As Boolean = Main.cntDataCard.Precision
        Dim IP As fclsMain.Camp_STPT = Main.tblCampSTPT(2), Tgt As fclsMain.Camp_STPT = Main.tblCampSTPT(3)
        Try
            T.blnVersion = False                    ' the campaign steerpoints
            Main.cntDataCard.Precision = True
            Main.tblCampSTPT(3).FalconX = 1000000 : Main.tblCampSTPT(3).FalconY = 1000000
            Main.tblCampSTPT(2).FalconX = 1000000 + East : Main.tblCampSTPT(2).FalconY = 1000000 + North
            T.SetCoordData()
            T.numWaypoint.Value = 4 : T.Get_Coords()
            Click(T.pnlRef_Down)                    ' VIP reference
            T.ProgramFlow(True)
            Assert.InRange(CDbl(T.lblVIPbrg.Text), Course - 0.5, Course + 0.5)
        Finally
            T.blnVersion = Version : T.blnRef = Ref
            Main.cntDataCard.Precision = Precision
            Main.tblCampSTPT(2) = IP : Main.tblCampSTPT(3) = Tgt
        End Try
    End Sub

    <Fact>
    Public Sub HadbZoomSliderSetsTheZoom()
        Dim H As cntHADB = Main.cntHADB
        LoadOnce(H)
        H.trbZoom.Value = 50
        GetType(TrackBar).GetMethod("OnScroll", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(H.trbZoom, New Object() {EventArgs.Empty})
        Assert.Equal(" 50%", H.lblZoom.Text)
    End Sub

    <Fact>
    Public Sub PopUpKeepsVipOnlyWithAnIp()
        Dim P As cntPopUp = Main.cntPopUp
        LoadOnce(P)
        Dim DoVIP As FieldInfo = GetType(cntPopUp).GetField("blnDoVIP", BindingFlags.NonPublic Or BindingFlags.Instance)
        DoVIP.SetValue(P, True)
        P.blnRef = True : P.Ref()
        Assert.True(P.blnRef)
        Assert.Equal("VIP-TO-TGT", P.lblDEDvip_1.Text)

        DoVIP.SetValue(P, False)
        P.Ref()
        Assert.False(P.blnRef)
        Assert.Equal("TGT-TO-VRP", P.lblDEDvip_1.Text)
    End Sub

    <Fact>
    Public Sub HadbEmptySetupValueFallsBackToTheDefault()
        Dim H As cntHADB = Main.cntHADB
        LoadOnce(H)
        Dim Ini As New clsIni
        Ini.INIWrite(AppDir & "\Setup.ini", "HADB", "DiveAngle", "")
        H.trbDiveAngle.Value = 45 : H.ChangeDiveAngle()
        RaiseLoad(H)
        Assert.Equal(30, H.intDiveAngleDeg)
    End Sub

    <Fact>
    Public Sub ThreatListFilledFromTheDatabaseBySideAndTypeAndItsSoundPlays()
        Dim Db As String = Path.Combine(AppDir, "Database") & Path.DirectorySeparatorChar
        Directory.CreateDirectory(Db)
        WriteDb(Db & "ThreatsAaa.xml", "Threats", "AAA", "NatoOpfor=0;Name=Gun B;InFalcon=No",
                "NatoOpfor=0;Name=Gun A;InFalcon=Yes;RwrFile=gun.wav", "NatoOpfor=1;Name=Gun C;InFalcon=Yes")
        Dim Snd As String = Path.Combine(Path.GetTempPath(), "wdp-planner-snd") & Path.DirectorySeparatorChar
        Directory.CreateDirectory(Snd)
        WriteWav(Snd & "gun.wav")
        Main.sounddir = Snd

        Dim T As cntThreats = Main.cntThreats
        RaiseLoad(T)
        Assert.Equal(2, T.lstName.Items.Count)          ' NATO AAA, by name
        Assert.Equal("Gun A", T.lblLineVal1.Text)
        Dim Stream As FieldInfo = GetType(cntThreats).GetField("Stream", BindingFlags.NonPublic Or BindingFlags.Instance)
        Click(T.btnPlay)
        Assert.NotEqual(0, CInt(Stream.GetValue(T)))   ' gun.wav opened and playing
        Click(T.btnPlay)                                ' the same button again stops it
        Assert.Equal(0, CInt(Stream.GetValue(T)))

        Click(T.pnlLeft)                                ' the side switch to OPFOR
        Assert.Equal(1, T.lstName.Items.Count)
        Assert.Equal("Gun C", T.lblLineVal1.Text)
        Click(T.pnlRight)
        T.chkInFalcon.Checked = True
        Assert.Equal(1, T.lstName.Items.Count)
    End Sub

    ''' <summary>A database file as dbwdp reads it: one element per record (attribute Num), one child per
    ''' field; each record is given as "Field=Value;Field=Value".</summary>
    Private Shared Sub WriteDb(ByVal FileName As String, ByVal Root As String, ByVal Tag As String, ByVal ParamArray Records() As String)
        Dim Doc As New XElement(Root)
        For i As Integer = 0 To Records.Length - 1
            Dim R As New XElement(Tag, New XAttribute("Num", i))
            For Each Field As String In Records(i).Split(";"c)
                R.Add(New XElement(Field.Split("="c)(0), Field.Split("="c)(1)))
            Next
            Doc.Add(R)
        Next
        Doc.Save(FileName)
    End Sub

    ''' <summary>One second of 8 kHz 8-bit mono silence.</summary>
    Private Shared Sub WriteWav(ByVal FileName As String)
        Using W As New BinaryWriter(File.Create(FileName))
            W.Write("RIFF".ToCharArray) : W.Write(36 + 8000) : W.Write("WAVE".ToCharArray)
            W.Write("fmt ".ToCharArray) : W.Write(16) : W.Write(CShort(1)) : W.Write(CShort(1))
            W.Write(8000) : W.Write(8000) : W.Write(CShort(1)) : W.Write(CShort(8))
            W.Write("data".ToCharArray) : W.Write(8000) : W.Write(New Byte(7999) {})
        End Using
    End Sub

    <Fact>
    Public Sub MunitionListShowsTheDatabaseRecords()
        Dim Db As String = Path.Combine(AppDir, "Database") & Path.DirectorySeparatorChar
        Directory.CreateDirectory(Db)
        WriteDb(Db & "Munition.xml", "Munitions", "Munition", "Name=Bomb 1;Weight=500", "Name=Bomb 2;Weight=2000")
        Dim C As cntMunition = Main.cntMunition
        RaiseLoad(C)
        Assert.Equal(New Object() {"Bomb 1", "Bomb 2"}, C.lstMunition.Items.Cast(Of Object).ToArray)
        C.lstMunition.SelectedIndex = 1
        Assert.Contains("Weight: 2000", C.txtInfo.Text)
    End Sub

    <Fact>
    Public Sub LinesDialogAddsThePointToBothTablesOfItsLine()
        Main.intLine = 2
        Main.CurFeet = New PointF(1000, 2000)
        Dim F As New fclsLines
        F.chbAdd_P3.Checked = True
        Click(F.btnAdd)
        Assert.Equal(1000.0, CDbl(Main.tblCampLine(8).FalconX))
        Assert.Equal(2000.0, CDbl(Main.tblMissionLine(8).FalconY))
        Assert.Equal(DialogResult.OK, F.DialogResult)

        ' Insert at P5 of line 2 (slots 6-11): the new point takes slot 10 and the old P5 moves to P6.
        Main.tblCampLine(10).FalconX = 5000 : Main.tblMissionLine(10).FalconX = 5000
        F.chbAdd_P3.Checked = False
        F.chbAdd_P5.Checked = True
        Click(F.btnInsert)
        Assert.Equal(1000.0, CDbl(Main.tblCampLine(10).FalconX))
        Assert.Equal(2000.0, CDbl(Main.tblMissionLine(10).FalconY))
        Assert.Equal(5000.0, CDbl(Main.tblCampLine(11).FalconX))
        Assert.Equal(5000.0, CDbl(Main.tblMissionLine(11).FalconX))
    End Sub

    <Fact>
    Public Sub SmallDialogsHandTheirChoiceBack()
        Dim Side As New fclsSide
        Click(Side.btnTeam3)
        Assert.Equal(3, Side.Side)

        Dim Apt As New fclsAptToStpt
        Apt.Nr = 1
        RaiseLoad(Apt)
        Apt.numStpt.Value = 5
        Assert.Equal(5, Apt.Nr)

        Dim Pack As New fclsPackageNr
        Pack.MissionName = "M1" : Pack.Package = "7"
        RaiseLoad(Pack)
        Pack.txtPackageNr.Text = "8"
        Click(Pack.btnOK)
        Assert.Equal("8", Pack.Package)
        Assert.Equal(DialogResult.OK, Pack.DialogResult)

        ' The target dialog opens on the coordinates the caller handed in.
        Dim Tgt As New fclsChangeTgt
        Tgt.SetCoordData()
        Tgt.UseNorth = "37,30.000" : Tgt.UseEast = "127,15.000"
        RaiseLoad(Tgt)
        Assert.Equal("37,30.000", Tgt.mxtSTPT_N.Text)
        Assert.Equal("127,15.000", Tgt.UseEast)

        File.WriteAllLines(Path.Combine(AppDir, "Names.ini"), {"/ pilots", "Alpha", "Bravo"})
        Main.ProgramPath = AppDir
        Dim Names As New fclsNames
        RaiseLoad(Names)
        Names.cboLead.SelectedIndex = 2
        Click(Names.btnOK)
        Assert.Equal("Bravo", Main.cntDataCard.strNames(1))
        Assert.Equal(2, Main.intLead)
    End Sub

End Class
