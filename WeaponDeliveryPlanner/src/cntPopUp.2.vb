' Provides the pop-up attack planning panel: flight parameters are set on trackbars, and every
' change triggers a full recompute and redraw. On load it sets the thread culture and reads the
' "PopUp" section of Setup.ini, falling back to built-in defaults. Each value is checked against
' its trackbar's range before the matching Change* routine stores it in a field. Every Change*
' routine ends in ProgramFlow, which only computes once blnLoadedFlag is True. ProgramFlow then
' runs the calculation chain, fills the labels, saves the nav offsets, updates the DTC and draws.
' Selections switches between three panels (Selections, Profile, DED Data) depending on which
' panel tab was clicked and with which mouse button.
Imports System
Imports System.IO

Partial Public Class cntPopUp
    Inherits System.Windows.Forms.UserControl

#Region "Dim's"
    Public C As New clsPhyconst
    ''' <summary>
    ''' Coordinate helper whose origin, campaign size and terrain settings are filled in from
    ''' fclsMain by SetCoordData.
    ''' </summary>
    Dim objC As New clsCoordinates
    Dim ProgramPath As String = My.Application.Info.DirectoryPath
    Dim strPopUpPrint(26, 1) As String
    Dim strTGTdeg_NE(2) As String, strIPdeg_NE(2) As String
    Dim strTGT_STPT_deg As String = "", strIP_STPT_deg As String = ""
    ''' <summary>
    ''' Loaded from the slider as hundreds of feet, plus TargetElv; the value set here is replaced
    ''' as soon as Setup runs.
    ''' </summary>
    Public intIngressAlt As Integer = 100
    Public intDiveAngleDeg As Integer = 30
    Public intCAS As Integer = 500
    Dim intTAS As Integer = 550
    ''' <summary>
    ''' Release height in feet, taken from trbReleaseHeight times 100.
    ''' </summary>
    Public intReleaseHeight As Integer = 3000
    Public intTrackingTime As Integer = 5
    ''' <summary>
    ''' Pulling G, taken from trbG divided by 10, so slider position 35 means 3.5 G.
    ''' </summary>
    Public dblPullingGs As Double = 3
    ''' <summary>
    ''' Attack heading in whole degrees (0 to 360); ProgramFlow derives the radian heading and the
    ''' reverse bearing from it.
    ''' </summary>
    Public intAttackHeadingDeg As Integer = 0
    Dim dblAttackHeadingRad As Double = 0
    Dim intAttackBrgDeg As Integer = 0
    Dim dblAttackBrgRad As Double = 0
    Dim intApproachHeadingDeg As Integer = 0
    Dim intGroundSpeed As Integer = 500
    Dim intZoomFactor As Integer = 40000
    ' -------------------------------------------------------------------
    '    dbNAV TRANSLATE
    ' -------------------------------------------------------------------
    ' oRwy Data for OA 2 and 4 (as passed by the WriteDBnav call)
    Dim FACtype As String, FACid As String, FACcatIdx As String, FACvariant As String
    Dim FACN As String, FACE As String, FACelv As String
    Dim FACheading As String, OA4X As String, OA4Y As String, FACdescr As String
    Dim NavPointTypeVipVrp As String
    Dim NavPointTypeSTPT As String
    Dim g_strPreviousFacId As String
    Dim g_sSqlString As String
    Dim g_intMissionId As Integer
    ' -------------------------------------------------------------------
    '    POPUP MATH
    ' -------------------------------------------------------------------
    Dim dblVIP(2), dblVRP(2), dblPUP(2) As Double ' structure for these guys: N, E, ELV
    Dim dblT1_VIP(1), dblT1_VIPPUP(1), dblT1_VRP(1), dblT1_VRPPUP(1) As Double
    ' structure for these guys: N, E (Elv implied)
    Dim dblT2_VIP(1), dblT2_VIPPUP(1), dblT2_VRP(1), dblT2_VRPPUP(1) As Double
    Public strDTC As String = "None"
    Dim blnGettingCoords As Boolean = False
    Dim arrFile(500) As String
    ''' <summary>
    ''' True when the last click on a selection tab was the left button and False for the right
    ''' button; Selections reads it to choose forward or back.
    ''' </summary>
    Dim blnMouseClick As Boolean = True
    ''' <summary>
    ''' blnDoVIP decides whether ProgramFlow runs the VIP_Type1 or VIP_Type2 step.
    ''' </summary>
    Dim blnGotTGT As Boolean = False, blnDoVIP As Boolean = False
#End Region

#Region "Setup"
    ''' <summary>
    ''' AllPaintingInWmPaint together with DoubleBuffer makes the control paint off-screen in a
    ''' single pass, which cuts flicker when Draw repaints often.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        Me.SetStyle(ControlStyles.DoubleBuffer, True)
    End Sub

    ''' <summary>
    ''' The order matters: blnLoadedFlag is cleared first, so the many Change* calls made inside
    ''' Setup return from ProgramFlow without computing. Only after Setup, Profile, Ref and
    ''' Selections have run is the flag set and one ProgramFlow pass made.
    ''' </summary>
    Private Sub cntPopUp_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        blnLoadedFlag = False
        If fclsMain.blnDebug Then
            MessageBox.Show("Start PopUp")
        End If
        ' Adds 10 to the splash progress bar but stops at Maximum-10, which leaves room for the
        ' final +10 below. Example with Maximum 100 and Value 85: 95 is capped to 90, and the
        ' later step reaches exactly 100.
        Dim intTemp As Integer = fclsStartPicture.pgbProgress.Value + 10
        If intTemp > fclsStartPicture.pgbProgress.Maximum - 10 Then intTemp = fclsStartPicture.pgbProgress.Maximum - 10
        fclsStartPicture.pgbProgress.Value = intTemp
        ' Forcing en-US with a "." decimal separator makes CDbl and IsNumeric read ini values such
        ' as "3.5" the same way whatever the system locale, and makes Format write a dot.
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        System.Threading.Thread.CurrentThread.CurrentCulture.NumberFormat.NumberDecimalSeparator = "."

        Setup()
        Profile()
        Ref()
        Selections()
        blnLoadedFlag = True
        ProgramFlow(False)

        ' Sets the starting zoom slider position, then applies it through ZoomLevel.
        trbZoom.Value = 30
        ZoomLevel()
        With fclsStartPicture
            .pgbProgress.Value += 10
        End With
        If fclsMain.blnDebug Then
            MessageBox.Show("Done PopUp")
        End If
    End Sub
    ''' <summary>
    ''' Reads the 14 PopUp keys as strings, or uses hard-coded strings if Setup.ini is absent. Each
    ''' value is then validated on its own and applied to its control. Heights are stored in the ini
    ''' in feet while the trackbars hold hundreds of feet, and G is stored in G while trbG holds
    ''' tenths.
    ''' </summary>
    Private Sub Setup()
        Dim strTemp As String = ProgramPath & "\Setup.ini"
        Dim strRef, strProfile, strBomb, strIngAlt, strDive, strCAS, strReleaseHgt, strTrack As String
        Dim strG, strTurn, strAtkHdg, strVrpToPup, strOA2atAO, strWP As String
        If File.Exists(strTemp) Then
            Dim objIniFile As New clsIni
            strRef = objIniFile.INIRead(strTemp, "PopUp", "Ref")
            strProfile = objIniFile.INIRead(strTemp, "PopUp", "Profile")
            strBomb = objIniFile.INIRead(strTemp, "PopUp", "Bomb")
            strIngAlt = objIniFile.INIRead(strTemp, "PopUp", "IngressAlt")
            strDive = objIniFile.INIRead(strTemp, "PopUp", "DiveAngle")
            strCAS = objIniFile.INIRead(strTemp, "PopUp", "CAS")
            strReleaseHgt = objIniFile.INIRead(strTemp, "PopUp", "ReleaseHeight")
            strTrack = objIniFile.INIRead(strTemp, "PopUp", "TrackingTime")
            strG = objIniFile.INIRead(strTemp, "PopUp", "PullingGs")
            strTurn = objIniFile.INIRead(strTemp, "PopUp", "Turn")
            strAtkHdg = objIniFile.INIRead(strTemp, "PopUp", "AttackHdg")
            strVrpToPup = objIniFile.INIRead(strTemp, "PopUp", "VIPtoPUP")
            strOA2atAO = objIniFile.INIRead(strTemp, "PopUp", "OA2atAO")
            strWP = objIniFile.INIRead(strTemp, "PopUp", "Waypoint")
        Else
            MsgBox("File does not exists: " & strTemp, MsgBoxStyle.Critical)
            strRef = "False"
            strProfile = "True"
            strBomb = "True"
            strIngAlt = "100"
            strDive = "30"
            strCAS = "500"
            strReleaseHgt = "5000"
            strTrack = "5"
            strG = "3"
            strTurn = "True"
            strAtkHdg = "0"
            strVrpToPup = "3"
            strOA2atAO = "0"
            strWP = "5"
        End If

        ' CBool accepts "True"/"False" or a number; anything it cannot convert turns the option
        ' off.
        Try
            blnRef = CBool(strRef)
        Catch ex As Exception
            blnRef = False
        End Try
        Try
            blnProfile = CBool(strProfile)
        Catch ex As Exception
            blnProfile = False
        End Try
        Try
            blnBomb = CBool(strBomb)
        Catch ex As Exception
            blnBomb = False
        End Try
        ' Applies the bomb type only after blnBomb has its final value.
        Bombtype()
        If (IsNumeric(strIngAlt)) Then
            ' Example: IngressAlt=1500 gives 15, which is set only if it is within the slider's
            ' range; out-of-range or non-numeric input uses the slider Maximum.
            If (CDbl(strIngAlt) / 100 >= trbIngressHeight.Minimum) And (CDbl(strIngAlt) / 100 <= trbIngressHeight.Maximum) Then
                trbIngressHeight.Value = CInt(CDbl(strIngAlt) / 100)
            Else
                trbIngressHeight.Value = trbIngressHeight.Maximum
            End If
        Else
            trbIngressHeight.Value = trbIngressHeight.Maximum
        End If
        ' Setting a trackbar's Value from code does not raise its Scroll event, so each Change*
        ' routine is called explicitly to update the label and field.
        ChangeIngressHeight()
        If (IsNumeric(strDive)) Then
            If (CDbl(strDive) >= trbDiveAngle.Minimum) And (CDbl(strDive) <= trbDiveAngle.Maximum) Then
                trbDiveAngle.Value = CInt(strDive)
            Else
                trbDiveAngle.Value = 30
            End If
        Else
            trbDiveAngle.Value = 30
        End If
        ChangeDiveAngle()
        ' Runs again after the dive angle is applied and before the release height is checked
        ' against trbReleaseHeight's Minimum and Maximum.
        TrackBarReleaseHeight()
        If (IsNumeric(strCAS)) Then
            If (CDbl(strCAS) >= trbSpeed.Minimum) And (CDbl(strCAS) <= trbSpeed.Maximum) Then
                trbSpeed.Value = CInt(strCAS)
            Else
                trbSpeed.Value = 450
            End If
        Else
            trbSpeed.Value = 450
        End If
        ' ChangeSpeed may raise the slider value by one before storing it, so the stored CAS can
        ' differ from the ini value.
        ChangeSpeed()
        If (IsNumeric(strReleaseHgt)) Then
            ' Unlike ingress height, an invalid release height falls back to the slider Minimum.
            If (CDbl(strReleaseHgt) / 100 >= trbReleaseHeight.Minimum) And (CDbl(strReleaseHgt) / 100 <= trbReleaseHeight.Maximum) Then
                trbReleaseHeight.Value = CInt(CDbl(strReleaseHgt) / 100)
            Else
                trbReleaseHeight.Value = trbReleaseHeight.Minimum
            End If
        Else
            trbReleaseHeight.Value = trbReleaseHeight.Minimum
        End If
        ChangeReleaseHeight()
        If (IsNumeric(strTrack)) Then
            If (CDbl(strTrack) >= trbTrackingTime.Minimum) And (CDbl(strTrack) <= trbTrackingTime.Maximum) Then
                trbTrackingTime.Value = CInt(strTrack)
            Else
                trbTrackingTime.Value = 5
            End If
        Else
            trbTrackingTime.Value = 5
        End If
        ChangeTrackingTime()
        If (IsNumeric(strG)) Then
            ' Example: PullingGs=3.5 becomes 35 on trbG; anything outside the range becomes 30,
            ' that is 3.0 G.
            If (CDbl(strG) * 10 >= trbG.Minimum) And (CDbl(strG) * 10 <= trbG.Maximum) Then
                trbG.Value = CInt(CDbl(strG) * 10)
            Else
                trbG.Value = 30
            End If
        Else
            trbG.Value = 30
        End If
        ChangeG()
        ' A non-numeric Turn value selects position 1, which ChangeTurn displays as Right.
        If (IsNumeric(strTurn)) Then
            trbTurn.Value = CInt(strTurn)
        Else
            trbTurn.Value = 1
            blnTurn = True
        End If
        ChangeTurn()
        If (IsNumeric(strAtkHdg)) Then
            ' The heading fallback is 1, not 0.
            If (CDbl(strAtkHdg) >= trbHeading.Minimum) And (CDbl(strAtkHdg) <= trbHeading.Maximum) Then
                trbHeading.Value = CInt(strAtkHdg)
            Else
                trbHeading.Value = 1
            End If
        Else
            trbHeading.Value = 1
        End If
        ChangeHeading()
        If (IsNumeric(strVrpToPup)) Then
            If (CDbl(strVrpToPup) >= trbVrpToPup.Minimum) And (CDbl(strVrpToPup) <= trbVrpToPup.Maximum) Then
                trbVrpToPup.Value = CInt(strVrpToPup)
            Else
                trbVrpToPup.Value = 3
            End If
        Else
            trbVrpToPup.Value = 3
        End If
        ChangeVrpToPup()

        Try
            ' OA2atAO holds the integer CheckState (0 Unchecked, 1 Checked, 2 Indeterminate); text
            ' that CInt cannot convert leaves the box unchecked.
            chbOA2.CheckState = CType(CInt(strOA2atAO), CheckState)
        Catch ex As Exception
            chbOA2.CheckState = CheckState.Unchecked
        End Try
        Try
            ' Accepts waypoints 1 to 23 (strictly between 0 and 24); a value outside that range,
            ' or a CDbl failure caught below, gives 3, even though the no-file default string is
            ' "5".
            If (CDbl(strWP) > 0) And (CDbl(strWP) < 24) Then
                numWaypoint.Value = CDec(strWP)
            Else
                numWaypoint.Value = 3
            End If
        Catch ex As Exception
            numWaypoint.Value = 3
        End Try
    End Sub

    ''' <summary>
    ''' Copies the map origin, campaign width and height, terrain flag and Transverse Mercator
    ''' settings from fclsMain into objC.
    ''' </summary>
    Sub SetCoordData()
        objC.FALCON_ORIGIN_LAT = fclsMain.FALCON_ORIGIN_LAT
        objC.FALCON_ORIGIN_LONG = fclsMain.FALCON_ORIGIN_LONG
        objC.CampW = fclsMain.CampW
        objC.CampH = fclsMain.CampH
        objC.EnableNewTerrain = fclsMain.g_bEnableNewTerrain
        objC.TransverseMercatorMeta = fclsMain.TransverseMercatorMeta
    End Sub
#End Region

#Region "Heading Buttons"
    ''' <summary>
    ''' Each compass label moves the heading slider and calls ChangeHeading, since a Value set from
    ''' code raises no Scroll event.
    ''' </summary>
    Private Sub lblN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblN.Click
        trbHeading.Value = 0
        ChangeHeading()
    End Sub
    Private Sub lblE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblE.Click
        trbHeading.Value = 90
        ChangeHeading()
    End Sub
    Private Sub lblS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblS.Click
        trbHeading.Value = 180
        ChangeHeading()
    End Sub
    Private Sub lblW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblW.Click
        trbHeading.Value = 270
        ChangeHeading()
    End Sub
    Private Sub lblN360_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblN360.Click
        ' 360 is kept apart from 0 on the slider, but both give the same attack bearing of 180 in
        ' ProgramFlow.
        trbHeading.Value = 360
        ChangeHeading()
    End Sub
#End Region

#Region "CampTE Buttons"
    ''' <summary>
    ''' Camp and TE buttons set blnCampTE and let CampTE act on it.
    ''' </summary>
    Private Sub btnCamp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCamp.Click
        blnCampTE = True
        CampTE()
    End Sub
    Private Sub btnTE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTE.Click
        blnCampTE = False
        CampTE()
    End Sub
#End Region

    ''' <summary>
    ''' Switches the DTC control to the "PopUp" profile first. With a mission DTC loaded it saves
    ''' the callsign data with False and the TE data as "Both"; otherwise it saves only the callsign
    ''' data, with True.
    ''' </summary>
    Private Sub btnSaveDTC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveDTC.Click
        fclsMain.cntDTC.strProfile = "PopUp"
        fclsMain.cntDTC.Profiles()
        If fclsMain.cntDTC.blnMissionDtcLoaded Then
            fclsMain.SaveCallsign_DTC(False)
            fclsMain.SaveTE_DTC("Both")
        Else
            fclsMain.SaveCallsign_DTC(True)
        End If
    End Sub
    ''' <summary>
    ''' Writes the current picSatView image to the chosen file as a JPEG, starting the dialog in the
    ''' SavedMaps folder under the program directory.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveMap.Click
        Dim sfdSaveMap As New SaveFileDialog
        sfdSaveMap.Title = "Save PopUp map"
        sfdSaveMap.DefaultExt = ".jpg"
        sfdSaveMap.Filter = "JPEG|*.jpg"
        sfdSaveMap.FileName = "PopUp"
        sfdSaveMap.InitialDirectory = ProgramPath & "\SavedMaps"
        If (sfdSaveMap.ShowDialog = Windows.Forms.DialogResult.OK) Then
            Dim strFileName As String = sfdSaveMap.FileName
            CType(picSatView.Image, Bitmap).Save(strFileName, System.Drawing.Imaging.ImageFormat.Jpeg)
        End If
        sfdSaveMap.Dispose()
    End Sub

#Region "TrackBars"
    ''' <summary>
    ''' The Scroll handlers fire only on user moves of a slider and forward to the matching Change*
    ''' routine.
    ''' </summary>
    Private Sub trbIngressHeight_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles trbIngressHeight.Scroll
        ChangeIngressHeight()
    End Sub
    Private Sub trbDiveAngle_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles trbDiveAngle.Scroll
        ChangeDiveAngle()
    End Sub
    Private Sub trbSpeed_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles trbSpeed.Scroll
        ChangeSpeed()
    End Sub
    Private Sub trbReleaseHeight_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles trbReleaseHeight.Scroll
        ChangeReleaseHeight()
    End Sub
    Private Sub trbTrackingTime_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles trbTrackingTime.Scroll
        ChangeTrackingTime()
    End Sub
    Private Sub trbG_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles trbG.Scroll
        ChangeG()
    End Sub
    Private Sub trbTurn_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles trbTurn.Scroll
        ChangeTurn()
    End Sub
    Private Sub trbHeading_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles trbHeading.Scroll
        ChangeHeading()
    End Sub
    Private Sub trbVrpToPup_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles trbVrpToPup.Scroll
        ChangeVrpToPup()
    End Sub
    ''' <summary>
    ''' The label shows the height above target (slider x 100), while intIngressAlt also adds
    ''' TargetElv. Example: slider 15 and TargetElv 200 show "1500" and store 1700.
    ''' </summary>
    Public Sub ChangeIngressHeight()
        lblIngressHeightVal.Text = CStr(trbIngressHeight.Value * 100)
        intIngressAlt = trbIngressHeight.Value * 100
        intIngressAlt += TargetElv
        ProgramFlow(False)
    End Sub
    ''' <summary>
    ''' TrackBarReleaseHeight runs before the recompute, so the release height used depends on the
    ''' new dive angle.
    ''' </summary>
    Public Sub ChangeDiveAngle()
        lblDiveAngleVal.Text = CStr(trbDiveAngle.Value)
        intDiveAngleDeg = trbDiveAngle.Value
        TrackBarReleaseHeight()
        ProgramFlow(False)
    End Sub
    ''' <summary>
    ''' Speeds ending in 0 or 5 are kept; any other value is raised by exactly one, so 457 becomes
    ''' 458 and 452 becomes 453.
    ''' </summary>
    Public Sub ChangeSpeed()
        Dim Speed As Integer = trbSpeed.Value Mod 10
        If (Speed <> 5) And (Speed <> 0) Then
            trbSpeed.Value += 1
        End If
        intCAS = trbSpeed.Value
        lblCasVal.Text = CStr(trbSpeed.Value)
        ProgramFlow(False)
    End Sub
    ''' <summary>
    ''' TrackingTimeBox is updated before the recompute whenever the release height changes.
    ''' </summary>
    Public Sub ChangeReleaseHeight()
        lblReleaseHeightVal.Text = CStr(trbReleaseHeight.Value * 100)
        intReleaseHeight = trbReleaseHeight.Value * 100

        TrackingTimeBox()
        ProgramFlow(False)
    End Sub
    Public Sub ChangeTrackingTime()
        lblTrackingTimeVal.Text = CStr(trbTrackingTime.Value)
        intTrackingTime = trbTrackingTime.Value
        ProgramFlow(False)
    End Sub
    ''' <summary>
    ''' Example: slider 35 shows "3.5"; with the "#.0" format, slider 5 shows ".5".
    ''' </summary>
    Public Sub ChangeG()
        lblGVal.Text = Format(trbG.Value / 10, "#.0")
        dblPullingGs = trbG.Value / 10
        ProgramFlow(False)
    End Sub
    Public Sub ChangeTurn()
        ' Position 1 means a right turn; any other position means a left turn.
        If trbTurn.Value = 1 Then
            lblTurnVal.Text = "Right"
            blnTurn = True
        Else
            lblTurnVal.Text = "Left"
            blnTurn = False
        End If
        ProgramFlow(False)
    End Sub
    Public Sub ChangeHeading()
        lblAttackHdgVal.Text = CStr(trbHeading.Value)
        intAttackHeadingDeg = trbHeading.Value
        ProgramFlow(False)
    End Sub
    ''' <summary>
    ''' Stores the slider value in intVIPtoPUPswitch and makes its value and nm labels visible
    ''' before recomputing.
    ''' </summary>
    Public Sub ChangeVrpToPup()
        lblVrpToPupVal.Text = CStr(trbVrpToPup.Value)
        intVIPtoPUPswitch = trbVrpToPup.Value
        lblVrpToPupVal.Visible = True
        lblVIPtoPUPnm.Visible = True
        ProgramFlow(False)
    End Sub
#End Region

    ''' <summary>
    ''' Each tab records which page was clicked and the button used; a middle click keeps the
    ''' previous blnMouseClick value.
    ''' </summary>
    Private Sub pnlSelections_Up_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlSelections_Up.MouseClick
        strSelections = "Selections"
        Select Case e.Button
            Case MouseButtons.Left
                blnMouseClick = True
            Case MouseButtons.Right
                blnMouseClick = False
        End Select
        Selections()
    End Sub
    Private Sub pnlSelections_Middle_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlSelections_Middle.MouseClick
        strSelections = "Profile"
        Select Case e.Button
            Case MouseButtons.Left
                blnMouseClick = True
            Case MouseButtons.Right
                blnMouseClick = False
        End Select
        Selections()
    End Sub
    Private Sub pnlSelections_Down_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlSelections_Down.MouseClick
        strSelections = "DED Data"
        Select Case e.Button
            Case MouseButtons.Left
                blnMouseClick = True
            Case MouseButtons.Right
                blnMouseClick = False
        End Select
        Selections()
    End Sub
    ''' <summary>
    ''' The Ref, Profile and Bomb panels come in up/down pairs that set the flag to False or True
    ''' and apply it at once.
    ''' </summary>
    Private Sub pnlRefUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pnlRefUp.Click
        blnRef = False
        Ref()
    End Sub

    Private Sub pnlRefDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pnlRefDown.Click
        blnRef = True
        Ref()
    End Sub
    Private Sub pnlDED_Ref_Up_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pnlDED_Ref_Up.Click
        blnRef = False
        Ref()
    End Sub
    Private Sub pnlDED_Ref_Down_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pnlDED_Ref_Down.Click
        blnRef = True
        Ref()
    End Sub
    Private Sub pnlProfile_Up_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pnlProfile_Up.Click
        blnProfile = False
        Profile()
    End Sub
    Private Sub pnlProfile_Down_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pnlProfile_Down.Click
        blnProfile = True
        Profile()
    End Sub
    Private Sub pnlProfile2_Up_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pnlProfile2_Up.Click
        blnProfile = False
        Profile()
    End Sub
    Private Sub pnlProfile2_Down_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pnlProfile2_Down.Click
        blnProfile = True
        Profile()
    End Sub
    Private Sub pnlBomb_Up_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pnlBomb_Up.Click
        blnBomb = False
        Bombtype()
    End Sub
    Private Sub pnlBomb_Down_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pnlBomb_Down.Click
        blnBomb = True
        Bombtype()
    End Sub
    ''' <summary>
    ''' A waypoint change goes through STPTChange, not straight to ProgramFlow.
    ''' </summary>
    Private Sub numWaypoint_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numWaypoint.ValueChanged
        STPTChange()
    End Sub
    Private Sub chbOA2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbOA2.CheckedChanged
        ProgramFlow(False)
    End Sub
    ''' <summary>
    ''' The steerpoint display options only redraw the map; they do not recompute.
    ''' </summary>
    Private Sub chbShowPPT_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chbShowPPT.Click
        Draw(False)
    End Sub
    Private Sub chbShowPPTNr_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chbShowPPTNr.Click
        Draw(False)
    End Sub

    ''' <summary>
    ''' With Version False, the Camp and TE buttons are disposed, so they cannot be shown again in
    ''' this control, and the DTC button is relabelled. blnVersion also makes ProgramFlow choose
    ''' FillLabelsBMS or FillLabelsAF.
    ''' </summary>
    Public Sub SetVersion(ByVal Version As Boolean)
        blnVersion = Version
        If Not blnVersion Then
            btnCamp.Dispose()
            btnTE.Dispose()
            btnSaveDTC.Text = "Copy to DataCard"
            btnSaveDTC.Size = New Size(108, 40)
        End If
    End Sub

#Region "Subroutines"
    ''' <summary>
    ''' Force skips the visibility check, and blnLoadedFlag blocks any work during loading. The
    ''' radian values and the attack bearing are set before any calculation step runs.
    ''' </summary>
    Public Sub ProgramFlow(ByVal Force As Boolean)
        If (Not Force And Not Me.Visible) Then Exit Sub
        If blnLoadedFlag Then
            dblDiveAngleRad = intDiveAngleDeg * C.DTR
            dblAttackHeadingRad = intAttackHeadingDeg * C.DTR
            ' The bearing is the reverse of the attack heading: heading 30 gives -150, wrapped to
            ' 210; heading 270 gives 90.
            intAttackBrgDeg = intAttackHeadingDeg - 180
            If intAttackBrgDeg < 0 Then
                intAttackBrgDeg += 360
            End If
            dblAttackBrgRad = intAttackBrgDeg * C.DTR
            ProfileSwitch()
            GetTAS()
            Bombrange()
            BasicValues()
            SightDepression()
            Extrapoint()
            OA_Points()
            ' blnProfile chooses between the Type1 and Type2 VRP calculation, and the same choice
            ' is made later for VIP.
            If blnProfile Then
                VRP_Type1()
            Else : VRP_Type2()
            End If
            FixedPoints()
            If blnDoVIP Then
                If blnProfile Then
                    VIP_Type1()
                Else : VIP_Type2()
                End If
            End If
            If blnVersion Then
                FillLabelsBMS()
            Else
                FillLabelsAF()
            End If
            SaveNavOffsets()
            DTC()
            Draw(False)
            ' A forced collection runs after every full recompute and redraw.
            GC.Collect()
        End If
    End Sub
    ''' <summary>
    ''' The three panels form a sequence, Selections, Profile, DED Data. A left click on a tab moves
    ''' forward and a right click moves back. A left click on DED Data and a right click on
    ''' Selections change nothing. Any other strSelections value shows the Selections page.
    ''' </summary>
    Private Sub Selections()
        Dim blnLeftClick As Boolean = True
        Me.Cursor = Cursors.WaitCursor
        Select Case strSelections
            Case Is = "Selections"
                Select Case blnMouseClick
                    ' This case matches when blnMouseClick equals blnLeftClick (True), meaning a
                    ' left click.
                    Case blnLeftClick
                        pnlSelections_Up.Visible = False
                        pnlSelections_Middle.Visible = True
                        pnlSelections_Down.Visible = False
                        pnlSelections.Visible = False
                        pnlProfile.Visible = True
                        pnlDEDData.Visible = False
                        trbHeading.Select()
                        Draw(False)
                    Case Else
                End Select
            Case Is = "Profile"
                Select Case blnMouseClick
                    Case Is = blnLeftClick
                        pnlSelections_Up.Visible = False
                        pnlSelections_Middle.Visible = False
                        pnlSelections_Down.Visible = True
                        pnlSelections.Visible = False
                        pnlProfile.Visible = False
                        pnlDEDData.Visible = True
                        trbHeading.Select()
                    Case Else
                        pnlSelections_Up.Visible = True
                        pnlSelections_Middle.Visible = False
                        pnlSelections_Down.Visible = False
                        pnlSelections.Visible = True
                        pnlProfile.Visible = False
                        pnlDEDData.Visible = False
                        trbHeading.Select()
                End Select
            Case Is = "DED Data"
                Select Case blnMouseClick
                    Case Is = blnLeftClick
                    Case Else
                        pnlSelections_Up.Visible = False
                        pnlSelections_Middle.Visible = True
                        pnlSelections_Down.Visible = False
                        pnlSelections.Visible = False
                        pnlProfile.Visible = True
                        pnlDEDData.Visible = False
                        trbHeading.Select()
                End Select
            Case Else
                pnlSelections_Up.Visible = True
                pnlSelections_Middle.Visible = False
                pnlSelections_Down.Visible = False
                pnlSelections.Visible = True
                pnlProfile.Visible = False
                pnlDEDData.Visible = False
                trbHeading.Select()
        End Select
        ' The wait cursor set at the start is reset to the arrow once the panels have been
        ' switched.
        GC.Collect()
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region
End Class
