' Sets up a dive-bomb planning control: it restores saved settings from the HADB section of
' Setup.ini into its trackbars and recalculates the attack whenever any setting changes. Every
' trackbar, shortcut label and panel click ends in a Change method that copies the trackbar value
' into a shared field and shows it in a label. Each Change method then calls ProgramFlow, which
' runs a fixed chain of calculation, label-filling and drawing steps over those shared fields.
' ProgramFlow does nothing until blnLoadedFlag is set, so the load handler clears it while Setup
' pushes values in and sets it before the single first calculation. Selections and Bombtype swap
' panel visibility to step between the selection, profile and DED views and to show the bomb-type
' panels.
Imports System.Math
Imports System.Threading
Imports System.Globalization
Imports System.IO
Imports System.Drawing.Imaging
Imports BMSUtils
Partial Public Class cntHADB
    Inherits System.Windows.Forms.UserControl


    ''' <summary>
    ''' objC holds the map origin, campaign size and terrain settings copied in by SetCoordData, and
    ''' CoordFlow uses it to turn coordinate strings into feet.
    ''' </summary>
    Dim C As New clsPhyconst, objC As New clsCoordinates
    Dim ProgramPath As String = My.Application.Info.DirectoryPath
    ''' <summary>
    ''' intPullingGs starts at 3, the same value Setup falls back to, and ChangePullingG replaces it
    ''' with trbG's value.
    ''' </summary>
    Public intPullingGs As Integer = 3, intZoomFactor As Integer = 40000
    Dim dblPUPtoPUPMANm As Double
    Dim dblDriftAngleDeg As Double
    Dim dblRollRadius As Double, dblPullRadius As Double, dblPushRadius As Double
    Dim dblPUPtoPUPMAfeet As Double, dblPUPtoPUPMMETERS As Double
    Dim dblINGRtoCMDprPUPMnm As Double
    Dim dblPullDeltaNM As Double, dblTotalPulloutNM As Double, dblTotalPulloutFeet As Double
    Public strDTC As String = "None", blnGettingCoords As Boolean = False
    ''' <summary>
    ''' VB array bounds are inclusive, so arrFile has 501 slots (0 to 500) and strHADBPrint is 29
    ''' rows by 2 columns.
    ''' </summary>
    Dim arrFile(500) As String, strHADBPrint(28, 1) As String
    ''' <summary>
    ''' blnMouseClick records the button used on a selection tab: True for left (step forward),
    ''' False for right (step back); a middle click keeps the previous value.
    ''' </summary>
    Dim blnMouseClick As Boolean = True, blnGotTGT As Boolean = False
    Dim blnDoVIP As Boolean = False, blnShowPPTnr As Boolean = False

    Public Sub New()
        InitializeComponent()
        ' All painting in WM_PAINT plus double buffering lets Draw repaint the map without visible
        ' flicker.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        Me.SetStyle(ControlStyles.DoubleBuffer, True)
    End Sub

    ''' <summary>
    ''' Copies the main form's map origin, campaign size and terrain settings into objC, the object
    ''' CoordFlow uses to convert coordinates to feet.
    ''' </summary>
    Public Sub SetCoordData()
        objC.FALCON_ORIGIN_LAT = fclsMain.FALCON_ORIGIN_LAT
        objC.FALCON_ORIGIN_LONG = fclsMain.FALCON_ORIGIN_LONG
        objC.CampW = fclsMain.CampW
        objC.CampH = fclsMain.CampH

        'Add for New Terrain System
        objC.EnableNewTerrain = fclsMain.g_bEnableNewTerrain
        objC.TransverseMercatorMeta = fclsMain.TransverseMercatorMeta
    End Sub

    Private Sub cntHADB_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If fclsMain.blnDebug Then MessageBox.Show("Start HADB")
        ' The splash bar is advanced by 10 but capped at Maximum - 10, so the further += 10 at the
        ' end of Load cannot exceed Maximum; with Maximum 100 and Value 95, 105 is capped to 90
        ' and later becomes 100.
        Dim intValue As Integer = fclsStartPicture.pgbProgress.Value + 10
        If intValue > fclsStartPicture.pgbProgress.Maximum - 10 Then intValue = fclsStartPicture.pgbProgress.Maximum - 10
        fclsStartPicture.pgbProgress.Value = intValue
        'branch local settings
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
        Thread.CurrentThread.CurrentCulture.NumberFormat.NumberDecimalSeparator = "."
        ' With the flag cleared, every ProgramFlow triggered by the Change calls inside Setup and
        ' Bombtype exits at once; the full calculation runs only once, at the ProgramFlow(False)
        ' below, after the flag is set.
        blnLoadedFlag = False
        Setup()
        Selections()
        Bombtype()
        decOrig_TGT.X = 1510000
        decOrig_TGT.Y = 1510000
        blnLoadedFlag = True
        ProgramFlow(False)
        ' The zoom trackbar is set and applied after the first calculation, so ZoomLevel works on
        ' a map that has already been drawn.
        trbZoom.Value = 30
        ZoomLevel()
        fclsStartPicture.pgbProgress.Value += 10
        If fclsMain.blnDebug Then MessageBox.Show("End HADB")
    End Sub

    ''' <summary>
    ''' Reads each HADB key from Setup.ini and checks it against the range of the matching trackbar.
    ''' A value that is not numeric or out of range falls back to a fixed default. Speeds are stored
    ''' in tens of knots and heights in hundreds of feet, so CAS "500" becomes 50 and ReleaseHeight
    ''' "3000" becomes 30. When the file is missing, nothing is changed and the trackbars keep their
    ''' designer values.
    ''' </summary>
    Private Sub Setup()
        Dim strIniFile As String = ProgramPath & "\Setup.ini"
        If System.IO.File.Exists(strIniFile) Then
            Dim objIni As New clsIni
            Dim strBomb As String, strDiveAngle As String, strCAS As String
            Dim strReleaseHeight As String, strTrackingTime As String
            Dim strIngressCAS As String, strPullingGs As String
            Dim strTurn As String, strVRPtoVRPPUP As String, strAngleOff As String
            Dim strAttackHdg As String, strWaypoiont As String
            Try
                strBomb = objIni.INIRead(strIniFile, "HADB", "Bomb")
                strDiveAngle = objIni.INIRead(strIniFile, "HADB", "DiveAngle")
                strCAS = objIni.INIRead(strIniFile, "HADB", "CAS")
                strReleaseHeight = objIni.INIRead(strIniFile, "HADB", "ReleaseHeight")
                strTrackingTime = objIni.INIRead(strIniFile, "HADB", "TrackingTime")
                strIngressCAS = objIni.INIRead(strIniFile, "HADB", "IngressCAS")
                strPullingGs = objIni.INIRead(strIniFile, "HADB", "PullingGs")
                strTurn = objIni.INIRead(strIniFile, "HADB", "Turn")
                strVRPtoVRPPUP = objIni.INIRead(strIniFile, "HADB", "VRPtoPUP")
                strAngleOff = objIni.INIRead(strIniFile, "HADB", "AngleOff")
                strAttackHdg = objIni.INIRead(strIniFile, "HADB", "AttackHdg")
                strHighLow = objIni.INIRead(strIniFile, "HADB", "HighLow")
                strWaypoiont = objIni.INIRead(strIniFile, "HADB", "Waypoint")
            Catch ex As Exception
                MessageBox.Show("An error has occurred with reading HADB setup! Error: " & ex.Message, "Setup", MessageBoxButtons.OK, MessageBoxIcon.Error)
                strBomb = ""
                strDiveAngle = "30"
                strCAS = "500"
                strReleaseHeight = "3000"
                strTrackingTime = "5"
                strIngressCAS = "300"
                strPullingGs = "3"
                strTurn = "Right"
                strVRPtoVRPPUP = "3"
                strAngleOff = "30"
                strAttackHdg = "0"
                strHighLow = "Low"
                strWaypoiont = CStr(4)
            End Try
            ' The string is converted to Boolean implicitly, so "True" and "False" work and any
            ' text that cannot be converted throws and selects False; an empty key leaves blnBomb
            ' unchanged.
            If strBomb <> "" Then
                Try
                    blnBomb = strBomb
                Catch ex As Exception
                    blnBomb = False
                End Try
            End If
            If IsNumeric(strDiveAngle) Then
                ' The range test uses CDbl but the assignment uses CInt, so a fractional value
                ' such as "22.5" passes the test and is stored as 22 because CInt rounds half to
                ' even.
                If CDbl(strDiveAngle) >= trbDiveAngle.Minimum And CDbl(strDiveAngle) <= trbDiveAngle.Maximum Then
                    trbDiveAngle.Value = CInt(strDiveAngle)
                Else
                    trbDiveAngle.Value = 30
                End If
            Else
                trbDiveAngle.Value = 30
            End If
            ChangeDiveAngle()
            If IsNumeric(strCAS) Then
                ' The scaled value can be fractional and is rounded when it is stored in the
                ' Integer Value: "455" gives 45.5, which becomes 46.
                If CDbl(strCAS) / 10 >= trbReleaseSpd.Minimum And CDbl(strCAS) / 10 <= trbReleaseSpd.Maximum Then
                    trbReleaseSpd.Value = CDbl(strCAS) / 10
                Else
                    trbReleaseSpd.Value = 50
                End If
            Else
                trbReleaseSpd.Value = 50
            End If
            ChangeReleaseSpd()
            If IsNumeric(strReleaseHeight) Then
                If CDbl(strReleaseHeight) / 100 >= trbReleaseHeight.Minimum And CDbl(strReleaseHeight) / 100 <= trbReleaseHeight.Maximum Then
                    trbReleaseHeight.Value = CDbl(strReleaseHeight) / 100
                Else
                    trbReleaseHeight.Value = 30
                End If
            Else
                trbReleaseHeight.Value = 30
            End If
            ChangeReleaseHeight()
            If IsNumeric(strTrackingTime) Then
                If CDbl(strTrackingTime) >= trbTrackingTime.Minimum And CDbl(strTrackingTime) <= trbTrackingTime.Maximum Then
                    trbTrackingTime.Value = CInt(strTrackingTime)
                Else
                    trbTrackingTime.Value = 3
                End If
            Else
                trbTrackingTime.Value = 3
            End If
            ChangeTrackingTime()
            If IsNumeric(strIngressCAS) Then
                If CDbl(strIngressCAS) / 10 >= trbIngrSpd.Minimum And CDbl(strIngressCAS) / 10 <= trbIngrSpd.Maximum Then
                    trbIngrSpd.Value = CDbl(strIngressCAS) / 10
                Else
                    trbIngrSpd.Value = 50
                End If
            Else
                trbIngrSpd.Value = 50
            End If
            ChangeIngressSpeed()
            If IsNumeric(strPullingGs) Then
                If CDbl(strPullingGs) >= trbG.Minimum And CDbl(strPullingGs) <= trbG.Maximum Then
                    trbG.Value = CInt(strPullingGs)
                Else
                    trbG.Value = 3
                End If
            Else
                trbG.Value = 3
            End If
            ChangePullingG()
            ' Only the exact text "Right" selects a right turn; anything else, including "right"
            ' or an empty value, selects Left.
            If strTurn = "Right" Then
                trbTurn.Value = 1
            Else
                trbTurn.Value = 0
            End If
            ChangeTurn()
            If IsNumeric(strVRPtoVRPPUP) Then
                If CDbl(strVRPtoVRPPUP) >= trbVrpToPup.Minimum And CDbl(strVRPtoVRPPUP) <= trbVrpToPup.Maximum Then
                    trbVrpToPup.Value = CInt(strVRPtoVRPPUP)
                Else
                    trbVrpToPup.Value = 3
                End If
            Else
                trbVrpToPup.Value = 3
            End If
            ChangeVrpToPup()
            If IsNumeric(strAngleOff) Then
                If CDbl(strAngleOff) >= trbAngleOff.Minimum And CDbl(strAngleOff) <= trbAngleOff.Maximum Then
                    trbAngleOff.Value = CInt(strAngleOff)
                Else
                    trbAngleOff.Value = 60
                End If
            Else
                trbAngleOff.Value = 60
            End If
            ChangeAngleOff()
            If IsNumeric(strAttackHdg) Then
                If CDbl(strAttackHdg) >= trbHeading.Minimum And CDbl(strAttackHdg) <= trbHeading.Maximum Then
                    trbHeading.Value = CInt(strAttackHdg)
                Else
                    trbHeading.Value = 0
                End If
            Else
                trbHeading.Value = 0
            End If
            ChangeHeading()
            If strHighLow = "" Then strHighLow = "Low"
            ' Setting numWaypoint.Value raises ValueChanged when the value differs, which runs
            ' STPTChange and reloads the coordinates.
            If IsNumeric(strWaypoiont) Then numWaypoint.Value = CDec(strWaypoiont)
        End If
    End Sub

    Private Sub btnCamp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCamp.Click
        ' blnCampTE selects which of the two sources CampTE works from: True for the Camp button,
        ' False for the TE button.
        blnCampTE = True
        CampTE()
    End Sub

    Private Sub btnTE_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTE.Click
        blnCampTE = False
        CampTE()
    End Sub

    ''' <summary>
    ''' With Version False, the Camp and TE buttons are disposed for the life of the control and the
    ''' save button is relabelled and resized; a later call with True does not bring them back.
    ''' blnVersion also decides which label filler ProgramFlow calls.
    ''' </summary>
    Public Sub SetVersion(ByVal Version As Boolean)
        blnVersion = Version
        If Not blnVersion Then
            btnCamp.Dispose()
            btnTE.Dispose()
            btnSaveDTC.Text = "Copy to DataCard"
            btnSaveDTC.Size = New System.Drawing.Size(108, 40)
        End If
    End Sub

    ''' <summary>
    ''' Saves the current picSatView image as a JPEG; cancelling the dialog writes nothing, and the
    ''' dialog is disposed in both cases.
    ''' </summary>
    Private Sub btnSaveMap_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveMap.Click
        Dim objSaveFile As New SaveFileDialog
        objSaveFile.Title = "Save HADB map"
        objSaveFile.DefaultExt = ".jpg"
        objSaveFile.Filter = "JPEG|*.jpg"
        objSaveFile.FileName = "HADB"
        objSaveFile.InitialDirectory = ProgramPath & "\SavedMaps"
        If objSaveFile.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim strFileName As String = objSaveFile.FileName
            CType(picSatView.Image, Bitmap).Save(strFileName, ImageFormat.Jpeg)
        End If
        objSaveFile.Dispose()
    End Sub

    ''' <summary>
    ''' Switches the DTC control to the HADB profile, then always saves the callsign data; TE data
    ''' is saved as "Both" only when a mission DTC is loaded.
    ''' </summary>
    Private Sub btnSaveDTC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveDTC.Click
        fclsMain.cntDTC.strProfile = "HADB"
        fclsMain.cntDTC.Profiles()
        If fclsMain.cntDTC.blnMissionDtcLoaded Then
            fclsMain.SaveCallsign_DTC(True)
            fclsMain.SaveTE_DTC("Both")
        Else
            fclsMain.SaveCallsign_DTC(True)
        End If
    End Sub

    Private Sub btnPPTnr_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPPTnr.Click
        ' The redraw right after the toggle makes the PPT numbers appear or disappear at once,
        ' without waiting for another setting to change.
        ShowPPTnr()
        Draw(False)
    End Sub

    Private Sub lbl0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl0.Click
        ' Setting Value in code does not raise the trackbar's Scroll event, so each shortcut label
        ' calls the Change method itself to update the label and recalculate.
        trbAngleOff.Value = 0
        ChangeAngleOff()
    End Sub

    Private Sub lbl30_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl30.Click
        trbAngleOff.Value = 30
        ChangeAngleOff()
    End Sub

    Private Sub lbl60_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl60.Click
        trbAngleOff.Value = 60
        ChangeAngleOff()
    End Sub

    Private Sub lbl90_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl90.Click
        trbAngleOff.Value = 90
        ChangeAngleOff()
    End Sub

    Private Sub lblN_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblN.Click
        trbHeading.Value = 0
        ChangeHeading()
    End Sub

    Private Sub lblE_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblE.Click
        trbHeading.Value = 90
        ChangeHeading()
    End Sub

    Private Sub lblS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblS.Click
        trbHeading.Value = 180
        ChangeHeading()
    End Sub

    Private Sub lblW_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblW.Click
        trbHeading.Value = 270
        ChangeHeading()
    End Sub

    Private Sub lblN360_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblN360.Click
        ' 360 and 0 both mean north; ChangeHeading turns either one into an attack bearing of 180.
        trbHeading.Value = 360
        ChangeHeading()
    End Sub

    Private Sub trbDiveAngle_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles trbDiveAngle.Scroll
        ' Scroll fires only on user movement; programmatic changes go through the Change methods
        ' directly.
        ChangeDiveAngle()
    End Sub

    Private Sub trbReleaseSpd_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles trbReleaseSpd.Scroll
        ChangeReleaseSpd()
    End Sub

    Private Sub trbReleaseHeight_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles trbReleaseHeight.Scroll
        ChangeReleaseHeight()
    End Sub

    Private Sub trbTrackingTime_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles trbTrackingTime.Scroll
        ChangeTrackingTime()
    End Sub

    Private Sub trbIngrSpd_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles trbIngrSpd.Scroll
        ChangeIngressSpeed()
    End Sub

    Private Sub trbG_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles trbG.Scroll
        ChangePullingG()
    End Sub

    Private Sub trbTurn_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles trbTurn.Scroll
        ChangeTurn()
    End Sub

    Private Sub trbVrpToPup_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles trbVrpToPup.Scroll
        ChangeVrpToPup()
    End Sub

    Private Sub trbAngleOff_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles trbAngleOff.Scroll
        ChangeAngleOff()
    End Sub

    Private Sub trbHeading_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles trbHeading.Scroll
        ChangeHeading()
    End Sub

    Private Sub numWaypoint_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numWaypoint.ValueChanged
        ' ValueChanged fires for both user edits and code changes, including the one made in
        ' Setup.
        STPTChange()
    End Sub

    Private Sub pnlSelections_Up_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlSelections_Up.MouseClick
        ' Each tab sets which step it stands for, and Selections combines that with the button:
        ' left moves forward, right moves back.
        strSelections = "Selections"
        Select Case e.Button
            Case Windows.Forms.MouseButtons.Left
                blnMouseClick = True
            Case Windows.Forms.MouseButtons.Right
                blnMouseClick = False
        End Select
        Selections()
    End Sub

    Private Sub pnlSelections_Middle_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlSelections_Middle.MouseClick
        strSelections = "Profile"
        Select Case e.Button
            Case Windows.Forms.MouseButtons.Left
                blnMouseClick = True
            Case Windows.Forms.MouseButtons.Right
                blnMouseClick = False
        End Select
        Selections()
    End Sub

    Private Sub pnlSelections_Down_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlSelections_Down.MouseClick
        strSelections = "DED Data"
        Select Case e.Button
            Case Windows.Forms.MouseButtons.Left
                blnMouseClick = True
            Case Windows.Forms.MouseButtons.Right
                blnMouseClick = False
        End Select
        Selections()
    End Sub

    Private Sub pnlBomb_Up_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlBomb_Up.Click
        ' Clicking the Up panel selects False and the Down panel selects True; Bombtype then shows
        ' the opposite panel and recalculates.
        blnBomb = False
        Bombtype()
    End Sub

    Private Sub pnlBomb_Down_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlBomb_Down.Click
        blnBomb = True
        Bombtype()
    End Sub

    Private Sub pnlExtraInfo_Up_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlExtraInfo_Up.Click
        ' The extra-info panel and the wheel panel share one place on screen, so showing one
        ' always hides the other and swaps the toggle arrows.
        pnlExtraInfo_Down.Visible = True
        pnlExtraInfo_Up.Visible = False
        pnlExtraInfo.Visible = True
        pnlTheWheel.Visible = False
    End Sub

    Private Sub pnlExtraInfo_Down_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlExtraInfo_Down.Click
        pnlExtraInfo_Up.Visible = True
        pnlExtraInfo_Down.Visible = False
        pnlTheWheel.Visible = True
        pnlExtraInfo.Visible = False
    End Sub

    Public Sub ChangeDiveAngle()
        lblDiveAngleVal.Text = trbDiveAngle.Value
        intDiveAngleDeg = trbDiveAngle.Value
        ' TrackBarReleaseHeight runs before ProgramFlow, so the recalculation sees any change it
        ' makes to the release height.
        TrackBarReleaseHeight()
        ProgramFlow(False)
    End Sub

    Public Sub ChangeReleaseSpd()
        ' The trackbar counts tens of knots: a value of 50 is shown and stored as 500.
        lblRelCasVal.Text = trbReleaseSpd.Value * 10
        intCAS = trbReleaseSpd.Value * 10
        ProgramFlow(False)
    End Sub

    Public Sub ChangeReleaseHeight()
        ' The trackbar counts hundreds of feet: a value of 30 is shown and stored as 3000.
        lblReleaseHeightVal.Text = trbReleaseHeight.Value * 100
        intReleaseHeight = trbReleaseHeight.Value * 100
        ProgramFlow(False)
    End Sub

    Public Sub ChangeTrackingTime()
        lblTrackingTimeVal.Text = trbTrackingTime.Value
        intTrackingTime = trbTrackingTime.Value
        ProgramFlow(False)
    End Sub

    Public Sub ChangeIngressSpeed()
        lblIngrCasVal.Text = trbIngrSpd.Value * 10
        intIngressCAS = trbIngrSpd.Value * 10
        ProgramFlow(False)
    End Sub

    Public Sub ChangePullingG()
        lblGVal.Text = trbG.Value
        intPullingGs = trbG.Value
        ProgramFlow(False)
    End Sub

    Public Sub ChangeTurn()
        If trbTurn.Value = 0 Then
            lblTurnVal.Text = "Left"
            strTurnDirection = "Left"
        Else
            lblTurnVal.Text = "Right"
            strTurnDirection = "Right"
        End If
        ' ApproachHed is called here even when ProgramFlow is about to exit early because the
        ' control is hidden or not loaded yet.
        ApproachHed()
        ProgramFlow(False)
    End Sub

    Public Sub ChangeVrpToPup()
        lblVrpToPupVal.Text = trbVrpToPup.Value
        intVRPtoVRPPUPnm = trbVrpToPup.Value
        ' The feet value is rounded to a whole number by CInt after multiplying the nautical miles
        ' by dblNMtoFeet.
        intVRPtoVRPPUPfeet = CInt(intVRPtoVRPPUPnm * dblNMtoFeet)
        ProgramFlow(False)
    End Sub

    Public Sub ChangeAngleOff()
        lblAngleOffVal.Text = trbAngleOff.Value
        intAngleOff = trbAngleOff.Value
        ProgramFlow(False)
    End Sub

    Public Sub ChangeHeading()
        lblAttackHdgVal.Text = trbHeading.Value
        intAttackHeadingDeg = trbHeading.Value
        ' The attack bearing is the reverse of the heading, wrapped into 0 to 359: heading 90
        ' gives -90 and then 270, heading 270 gives 90, and both 0 and 360 give 180.
        intAttackBearingDeg = intAttackHeadingDeg - 180
        If intAttackBearingDeg < 0 Then intAttackBearingDeg = intAttackBearingDeg + 360
        ProgramFlow(False)
    End Sub

    Public Sub STPTChange()
        strWaypoint = numWaypoint.Value
        ' The IP is taken as the steerpoint just before the target: waypoint 4 gives IP 3. The
        ' decimal value passes through strings by implicit conversion.
        strIPpoint = strWaypoint - 1
        Get_Coords()
    End Sub

    Private Sub ShowPPTnr()
        ' The button caption itself holds the toggle state, so the caption and blnShowPPTnr must
        ' always be changed together.
        If btnPPTnr.Text = "Show PPT Nr" Then
            btnPPTnr.Text = "Hide PPT Nr"
            blnShowPPTnr = True
        Else
            btnPPTnr.Text = "Show PPT Nr"
            blnShowPPTnr = False
        End If
    End Sub

    ''' <summary>
    ''' Force lets a caller recalculate while the control is hidden; a control that is not loaded
    ''' never recalculates, even when forced. The dive angle is converted to radians first, the
    ''' geometry steps run in a fixed order, the labels, sight depression and nav offsets follow,
    ''' and Draw runs last so the picture shows the new values. A full garbage collection is forced
    ''' after every recalculation.
    ''' </summary>
    Public Sub ProgramFlow(ByVal Force As Boolean)
        If Force = False And Me.Visible = False Then Exit Sub
        If Not blnLoadedFlag Then Exit Sub
        dblDiveAngleRad = C.DTR * intDiveAngleDeg
        Profile()
        ApproachHed()
        GetTAS()
        Bombrange()
        BasicValues()
        GetTurnRadius()
        VRPPUPCalculation()
        VRPCalculation()
        OA1()
        OA2()
        TheWheel()
        CoordFlow()
        If blnVersion Then
            FillLabelsBMS()
        Else
            FillLabelsAF()
        End If
        SightDepression()
        SaveNavOffsets()
        Draw(False)
        System.GC.Collect()
    End Sub

    ''' <summary>
    ''' Builds target and IP strings from the coordinate labels. A result of "/" means both halves
    ''' were empty, so it is replaced by all-zero coordinates. Zero coordinates skip conversion and
    ''' get a fixed zero feet string. Other coordinates are converted either with the new-terrain
    ''' method or relative to the main form's origin. The final strings add each hemisphere label in
    ''' front of its half.
    ''' </summary>
    Private Sub CoordFlow()
        If Not blnLoadedFlag Then Exit Sub
        Dim strTGTLat As String = "", strTGTLon As String = "", strIPLat As String = "", strIPLon As String = ""
        Dim strTGTNS As String = "", strTGTEW As String = "", strIPNS As String = "", strIPEW As String = ""
        Try
            strTGTNS = lblTGT_NS.Text
            strTGTEW = lblTGT_EW.Text
            strTGTLat = lblTGT_N.Text
            strTGTLon = lblTGT_E.Text
        Catch ex As Exception
            strTGTLat = "00,00.000"
            strTGTLon = "000,00.000"
        End Try
        Try
            strIPNS = lblIP_NS.Text
            strIPLat = lblIP_N.Text
            strIPEW = lblIP_EW.Text
            strIPLon = lblIP_E.Text
        Catch ex As Exception
            strIPLat = "00,00.000"
            strIPLon = "000,00.000"
        End Try
        strTargetCoords = strTGTLat & "/" & strTGTLon
        strIPcoords = strIPLat & "/" & strIPLon
        If strTargetCoords = "/" Then strTargetCoords = "00,00.000/000,00.000"
        If strIPcoords = "/" Then strIPcoords = "00,00.000/000,00.000"
        Dim strTargetFeet As String = "", strIPfeet As String = ""
        If strTargetCoords = "00,00.000/000,00.000" Then
            strTargetFeet = "0.000000, 0.000000"
        Else
            If fclsMain.g_bEnableNewTerrain Then
                objC.ConvertLatLonToFeet(strTargetCoords, strTargetFeet)
            Else
                strTargetFeet = objC.CoordsToFeet(strTargetCoords, fclsMain.FALCON_ORIGIN_LAT, fclsMain.FALCON_ORIGIN_LONG)
            End If
        End If
        If strIPcoords = "00,00.000/000,00.000" Then
            strIPfeet = "0.000000, 0.000000"
        Else
            If fclsMain.g_bEnableNewTerrain Then
                objC.ConvertLatLonToFeet(strIPcoords, strIPfeet)
            Else
                strIPfeet = objC.CoordsToFeet(strIPcoords, fclsMain.FALCON_ORIGIN_LAT, fclsMain.FALCON_ORIGIN_LONG)
            End If
        End If

        ' The hemisphere letters are added only after the feet conversion, so the conversion
        ' always receives the bare "lat/lon" form.
        strTargetCoords = lblTGT_NS.Text & " " & strTGTLat & "/" & lblTGT_EW.Text & " " & strTGTLon
        strIPcoords = lblIP_NS.Text & " " & strIPLat & "/" & lblIP_EW.Text & " " & strIPLon
    End Sub

    ''' <summary>
    ''' Works as a three-step tab cycle. On Selections, a left click opens Profile with drawing on,
    ''' and a right click does nothing. On Profile, a left click opens DED Data and a right click
    ''' returns to Selections, with drawing off in both cases. On DED Data, only a right click
    ''' works, and it returns to Profile with drawing on. Any other strSelections value shows the
    ''' starting selection panel. Focus goes back to trbHeading each time so the keyboard keeps
    ''' driving the heading.
    ''' </summary>
    Private Sub Selections()
        If strSelections = "Selections" Then
            If blnMouseClick = True Then
                Profile()
                pnlSelections_Up.Visible = False
                pnlSelections_Middle.Visible = True
                pnlSelections_Down.Visible = False
                pnlSelections.Visible = False
                pnlProfile.Visible = True
                pnlDEDData.Visible = False
                trbHeading.Select()
                blnDraw = True
                Draw(False)
            End If
        ElseIf strSelections = "Profile" Then
            If blnMouseClick = True Then
                pnlSelections_Up.Visible = False
                pnlSelections_Middle.Visible = False
                pnlSelections_Down.Visible = True
                pnlSelections.Visible = False
                pnlProfile.Visible = False
                pnlDEDData.Visible = True
                trbHeading.Select()
                blnDraw = False
            ElseIf blnMouseClick = False Then
                pnlSelections_Up.Visible = True
                pnlSelections_Middle.Visible = False
                pnlSelections_Down.Visible = False
                pnlSelections.Visible = True
                pnlProfile.Visible = False
                pnlDEDData.Visible = False
                trbHeading.Select()
                blnDraw = False
            End If
        ElseIf strSelections = "DED Data" Then
            If blnMouseClick = True Then Exit Sub
            Profile()
            pnlSelections_Up.Visible = False
            pnlSelections_Middle.Visible = True
            pnlSelections_Down.Visible = False
            pnlSelections.Visible = False
            pnlProfile.Visible = True
            pnlDEDData.Visible = False
            trbHeading.Select()
            blnDraw = True
            Draw(False)
        Else
            pnlSelections_Up.Visible = True
            pnlSelections_Middle.Visible = False
            pnlSelections_Down.Visible = False
            pnlSelections.Visible = True
            pnlProfile.Visible = False
            pnlDEDData.Visible = False
            trbHeading.Select()
        End If
    End Sub

    Private Sub Bombtype()
        ' False shows the Down panel, so the next click selects True, and True shows the Up panel;
        ' every branch ends in a recalculation.
        If blnBomb = False Then
            pnlBomb_Down.Visible = True
            pnlBomb_Up.Visible = False
        ElseIf blnBomb = True Then
            pnlBomb_Up.Visible = True
            pnlBomb_Down.Visible = False
        Else
            pnlBomb_Up.Visible = True
            pnlBomb_Down.Visible = False
            blnBomb = True
        End If
        ProgramFlow(False)
    End Sub

End Class
